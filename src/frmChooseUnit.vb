''' <summary>
''' Lets the user pick a unit with one of three buttons. The choice is stored in Unit and the form
''' closes, and Unit stays empty if the form is closed any other way.
''' </summary>
Public Class frmChooseUnit
    Public Unit As String = ""

    Private Sub BtnA_Click(sender As Object, e As EventArgs) Handles BtnA.Click
        Unit = "A/cm"
        Close()
    End Sub

    Private Sub BtnG_Click(sender As Object, e As EventArgs) Handles BtnG.Click
        Unit = "Gauss"
        Close()
    End Sub

    Private Sub BtnT_Click(sender As Object, e As EventArgs) Handles BtnT.Click
        Unit = "mT"
        Close()
    End Sub

    Private Sub frmChooseUnit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        InitializeComponent()
        BtnA.Select()
    End Sub
End Class
