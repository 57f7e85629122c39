''' <summary>
''' Form that clears and focuses the part-number box when it loads and, on OK, copies the box's text
''' into the journal's PartNrTX, which needs Initialize to have run first.
''' </summary>
Public Class PartIdent
    Private J As Journal
    Public Sub Initialize(J0 As Journal)
        J = J0
    End Sub
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        SetNr()
    End Sub
    Private Sub SetNr()
        J.PartNrTX = txtPartNr.Text
    End Sub
    Private Sub PartIdent_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtPartNr.Clear()
        txtPartNr.Select()
    End Sub
End Class
