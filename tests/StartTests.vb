Imports Fieldindicator

Public Class StartTests

    <Fact>
    Public Sub MainFormLoadsTheSavedSettings()
        With Global.Fieldindicator.My.MySettings.Default
        End With
        Dim f As New frmMTestRFComputerDisplay
        f.Show()
        Application.DoEvents()
        Assert.Equal("A/cm", f.SE.UNIT)
        f.Close()
    End Sub

End Class
