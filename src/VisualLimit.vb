''' <summary>
''' A form that colours its background by limit state and records readings from the keyboard.
''' Initialize must supply J and M before any key press or SHOWLIMIT call.
''' </summary>
Public Class VisualLimit
    Public ACTIVE As Boolean = False
    Dim J As Journal
    Dim M As Measure
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Space records the current reading and then resets the peak. Backspace removes the last
    ''' entry.
    ''' </summary>
    Private Sub frmVL_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode

            Case Keys.Space
                J.AddCurrent()
                M.PeakReset()
            Case Keys.Back
                J.DeleteLast()
        End Select

    End Sub
    Public Sub Initialize(J0 As Journal, M0 As Measure)

        J = J0
        M = M0
    End Sub
    Public Sub SHOWLIMIT()
        ' The checks run in order, so red for N outranks green for S, and S outranks yellow for
        ' AC.
        If M.GetLimitN Then
            Me.BackColor = System.Drawing.Color.Red
        ElseIf M.GetLimitS Then
            Me.BackColor = System.Drawing.Color.LimeGreen
        ElseIf M.GetLimitAC Then
            Me.BackColor = System.Drawing.Color.Yellow
        Else
            Me.BackColor = SystemColors.ControlLightLight
        End If

    End Sub


End Class
