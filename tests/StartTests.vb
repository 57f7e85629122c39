Imports Fieldindicator

Public Class StartTests

    ''' <summary>
    ''' Every saved value is set through the setup lambda and then checked before any menu click, so
    ''' loading alone must apply each of them.
    ''' </summary>
    <Fact>
    Public Sub MainFormLoadsTheSavedSettings()
        Dim Main As frmMTestRFComputerDisplay = Program.Start(
            Sub(Saved)
                Saved.LimitValue = 3.5D
                Saved.Unit = "mT"
                Saved.LowPassWindow = 25
                Saved.PlaySound = True
                Saved.IdPart = True
                Saved.MainLocation = New Point(10, 20)
                Saved.JournalLocation = New Point(700, 30)
                Saved.LimitLocation = New Point(300, 400)
                Saved.LimitSize = New Size(250, 150)
                Saved.ShowJournal = True
                ' ShowJournal True with ShowLimit False covers both states: each window's
                ' visibility and its menu check mark must follow its own flag.
                Saved.ShowLimit = False
            End Sub)
        Try
            ' The Decimal 3.5D saved here is expected back as the Single 3.5!.
            Assert.Equal(3.5!, Main.SE.LIMIT)
            Assert.Equal("mT", Main.SE.UNIT)
            Assert.Equal(25, Main.SE.WINDOW)
            Assert.True(Main.SE.PlaySound)
            Assert.True(Main.SE.IdPartTX)
            Assert.Equal(New Point(10, 20), Main.Location)
            Assert.Equal(New Point(700, 30), Main.J.Location)
            Assert.Equal(New Point(300, 400), Main.VL.Location)
            Assert.Equal(New Size(250, 150), Main.VL.ClientSize)
            Assert.True(Main.J.Visible)
            Assert.True(Main.JournalToolStripMenuItem.Checked)
            Assert.False(Main.VL.Visible)
            Assert.False(Main.LimitFlashToolStripMenuItem.Checked)
        Finally
            Main.Close()
        End Try
    End Sub

End Class
