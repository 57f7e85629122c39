Imports Fieldindicator

''' <summary>The settings window, the settings saved on exit, Shortcuts and About.</summary>
Public Class SettingsTests

    ''' <summary>
    ''' Three rounds through the settings window: OK applies the edits, Cancel discards them, and a
    ''' second OK shows that a size typed with a trailing dot is still taken.
    ''' </summary>
    <Fact>
    Public Sub OkAppliesTheSettingsAndCancelLeavesThem()
        Dim Main As frmMTestRFComputerDisplay = Program.Connected(1.0125)
        Try
            Main.SettingsWindowToolStripMenuItem.PerformClick()
            Main.SE.ComboBoxUnit.SelectedItem = "mT"
            Main.SE.NumericUpDownLimit.Value = 0.3D
            Main.SE.txtLowPassSize.Text = "25"
            Main.SE.CheckBoxSound.Checked = True
            Main.SE.CheckBoxIdPart.Checked = True
            Main.SE.btnOK.PerformClick()
            ' Pump(150) is called before the labels are read, so the display can update after OK
            ' before the asserts check it.
            Dialogs.Pump(150)
            Assert.False(Main.SE.Visible)
            Assert.Equal({"0.25", "mT"}, {Main.lblActual.Text, Main.lblDim.Text})
            ' 0.3! is a Single literal, so LIMIT is compared as a Single even though the spinner
            ' was set with the Decimal 0.3D.
            Assert.Equal(0.3!, Main.SE.LIMIT)
            Assert.Equal(25, Main.SE.WINDOW)
            Assert.True(Main.SE.PlaySound And Main.SE.IdPartTX)
            Main.SettingsWindowToolStripMenuItem.PerformClick()
            Main.SE.ComboBoxUnit.SelectedItem = "Gauss"
            Main.SE.txtLowPassSize.Text = "10"
            Main.SE.btnCancel.PerformClick()
            ' After Cancel, the unit and window still hold "mT" and 25 from the first OK, not the
            ' "Gauss" and "10" typed into the reopened window.
            Assert.Equal({"mT", "25"}, {Main.SE.UNIT, CStr(Main.SE.WINDOW)})
            Main.SettingsWindowToolStripMenuItem.PerformClick()
            ' "9." ends in a dot, and the expected WINDOW of 9 shows that OK parses it as a number
            ' rather than refusing it.
            Main.SE.txtLowPassSize.Text = "9."
            Main.SE.btnOK.PerformClick()
            Assert.Equal(9, Main.SE.WINDOW)
        Finally
            ' Finally closes the form even when an assert fails, so a failing test does not leave
            ' it open.
            Main.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Values edited before any connection must show the saved ones first, and the unit picked
    ''' there must be the one used once Connect is clicked.
    ''' </summary>
    <Fact>
    Public Sub SettingsBeforeConnectHoldTheSavedValues()
        Probe.Write(1.0125)
        Dim Main As frmMTestRFComputerDisplay = Program.Start(Sub(Saved)
                                                                  Saved.Unit = "Gauss"
                                                                  Saved.LimitValue = 3
                                                                  Saved.LowPassWindow = 30
                                                              End Sub)
        Try
            Main.SettingsWindowToolStripMenuItem.PerformClick()
            ' The Decimal spinner value goes through CStr, so the saved 3 must come back as "3",
            ' not "3.0".
            Assert.Equal({"Gauss", "3", "30"}, {CStr(Main.SE.ComboBoxUnit.SelectedItem), CStr(Main.SE.NumericUpDownLimit.Value), Main.SE.txtLowPassSize.Text})
            Main.SE.ComboBoxUnit.SelectedItem = "mT"
            Main.SE.btnOK.PerformClick()
            Main.ConnectToolStripMenuItem.PerformClick()
            Dialogs.Pump(150)
            ' The saved unit was Gauss, but the "mT" chosen before connecting is the one that
            ' appears.
            Assert.Equal({"0.25", "mT"}, {Main.lblActual.Text, Main.lblDim.Text})
        Finally
            Main.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The sizes 41, empty and non-numeric must each raise the same single box, put the text back
    ''' to the previous "20", and leave the window open.
    ''' </summary>
    <Fact>
    Public Sub WindowSizeOutside1To40IsRefusedAndSoundNeeds20()
        ' The window starts at 20 so that the sound box can be checked first; typing 19 later must
        ' then clear it and disable it.
        Dim Main As frmMTestRFComputerDisplay = Program.Connected(1.0125, Sub(Saved) Saved.LowPassWindow = 20)
        Try
            Main.SettingsWindowToolStripMenuItem.PerformClick()
            Main.SE.CheckBoxSound.Checked = True
            For Each Size As String In {"41", "", "x"}
                Main.SE.txtLowPassSize.Text = Size
                ' Boxes.Texts.Single fails if no box or more than one box appears, so each bad
                ' size must raise exactly one.
                Using Boxes As New Dialogs(DialogResult.OK)
                    Main.SE.btnOK.PerformClick()
                    Assert.Equal("Window size is not a number in between 1 and 40", Boxes.Texts.Single)
                End Using
                Assert.Equal("20", Main.SE.txtLowPassSize.Text)
                Assert.True(Main.SE.Visible)
            Next
            Main.SE.txtLowPassSize.Text = "19"
            ' Only typing "19" happens here, with no OK, and Or makes the assert fail if the box
            ' is still checked or still enabled.
            Assert.False(Main.SE.CheckBoxSound.Checked Or Main.SE.CheckBoxSound.Enabled)
            Main.SE.btnCancel.PerformClick()
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ClosingSavesTheSettingsThatTheNextStartRestores()
        Dim Main As frmMTestRFComputerDisplay = Program.Connected(1.0125)
        ' These values are set directly on SE, without the settings window, so Close must save
        ' what is set in code as well.
        Main.SE.LIMIT = 4.5
        Main.SE.UNIT = "Gauss"
        Main.SE.WINDOW = 30
        Main.SE.PlaySound = True
        Main.SE.IdPartTX = True
        Main.Location = New Point(40, 50)
        Main.J.Location = New Point(600, 60)
        Main.JournalToolStripMenuItem.PerformClick()
        Main.LimitFlashToolStripMenuItem.PerformClick()
        Main.VL.Location = New Point(70, 80)
        Main.VL.ClientSize = New Size(210, 120)
        Main.Close()
        ' Close must also leave LJ.Connected false before a second form is built.
        Assert.False(Main.LJ.Connected)
        ' A plain New form with no setup lambda, so the asserted values must come from what the
        ' first form's Close left behind.
        Dim Restarted As New frmMTestRFComputerDisplay
        Restarted.Show()
        Try
            ' WINDOW is converted with CSng so both values fit one Single array; 30 compares as
            ' 30.0!.
            Assert.Equal({4.5!, 30.0!}, {Restarted.SE.LIMIT, CSng(Restarted.SE.WINDOW)})
            Assert.Equal("Gauss", Restarted.SE.UNIT)
            Assert.True(Restarted.SE.PlaySound And Restarted.SE.IdPartTX)
            Assert.Equal(New Point(40, 50), Restarted.Location)
            Assert.Equal(New Point(600, 60), Restarted.J.Location)
            Assert.Equal(New Point(70, 80), Restarted.VL.Location)
            Assert.Equal(New Size(210, 120), Restarted.VL.ClientSize)
            Assert.True(Restarted.J.Visible And Restarted.VL.Visible)
        Finally
            Restarted.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ShortcutsListTheKeys()
        Dim Main As frmMTestRFComputerDisplay = Program.Start()
        Try
            Using Boxes As New Dialogs(DialogResult.OK)
                Main.ShortcutsToolStripMenuItem.PerformClick()
                ' The vbCrLf after the last line is part of the expected text, so each of the five
                ' lines ends with one.
                Assert.Equal("CTRL + N:  New Connection" & vbCrLf & "CTRL + Z:  Zero Probe" & vbCrLf & "CTRL + Q:  Quit" & vbCrLf &
                             "Space:  Record and reset" & vbCrLf & "Backspace:  Clear last" & vbCrLf, Boxes.Texts.Single)
            End Using
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AboutTellsTheVersionAndTheDevice()
        Probe.Write(1.0125, Version:=1)
        Dim Main As frmMTestRFComputerDisplay = Program.Start()
        Try
            ' Any form handed to the lambda is cast to frmChooseUnit and answered with BtnG.
            Using Boxes As New Dialogs(DialogResult.OK, Sub(f) CType(f, frmChooseUnit).BtnG.PerformClick())
                Main.AboutToolStripMenuItem.PerformClick()
                Main.ConnectToolStripMenuItem.PerformClick()
                Main.AboutToolStripMenuItem.PerformClick()
                Main.DisconnectToolStripMenuItem.PerformClick()
                ' The probe is rewritten without Version, so the reconnect yields the "Version
                ' 2.0" text checked in the third box.
                Probe.Write(1.0125)
                Main.ConnectToolStripMenuItem.PerformClick()
                Main.AboutToolStripMenuItem.PerformClick()
                ' The indexes assume that the three About clicks alone add to Texts, in order:
                ' before connecting, after the first connect, after the reconnect.
                Assert.StartsWith("Fieldindicator Version: DEBUG" & vbCrLf & vbCrLf & "No device connected!", Boxes.Texts(0))
                Assert.Contains("M-Test LL (T-00012)" & vbCrLf & "- Version 1.0" & vbCrLf & "- Direct field" & vbCrLf & "- Single unitGauss", Boxes.Texts(1))
                Assert.Contains("Connected Device:" & vbCrLf & "M-Test LL (T-00001)" & vbCrLf & "- Version 2.0", Boxes.Texts(2))
            End Using
        Finally
            Main.Close()
        End Try
    End Sub

End Class
