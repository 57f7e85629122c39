Imports Fieldindicator

''' <summary>Connect, live reading, disconnect, zero, peak reset and the limit alarm, run from the main form.</summary>
Public Class SamplingTests

    <Fact>
    Public Sub ConnectShowsTheLiveFieldAndItsPeaks()
        Dim Main As frmMTestRFComputerDisplay = Program.Connected(1.0125)
        Try
            Assert.True(Main.LJ.Connected)
            ' 1.0125 V is 2.0, a positive DC reading, so the north arrow shows and the AC arrow
            ' does not.
            Assert.Equal("2.0", Main.lblActual.Text)
            Assert.Equal("DC", Main.lblMode.Text)
            Assert.Equal("A/cm", Main.lblDim.Text)
            Assert.True(Main.ArrowN.Visible)
            Assert.False(Main.ArrowAC.Visible)
            Program.Change(0.99375)
            ' 0.99375 V reads -1.0. The north peak keeps 2.0 and the south peak takes -1.0.
            Assert.Equal("-1.0", Main.lblActual.Text)
            Assert.Equal("2.0", Main.lblPeakN.Text)
            Assert.Equal("-1.0", Main.lblPeakS.Text)
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AcModesShowTheAcPeakAndAModeSwitchResetsIt()
        Dim Main As frmMTestRFComputerDisplay = Program.Connected(1.0)
        Try
            ' RMS uses the gain 160: 1.025 V reads 160 * 0.025 = 4.0, shown as the peak in
            ' lblPeakN.
            Program.Change(1.025, Rms:=1, Dc:=0)
            Assert.Equal("RMS", Main.lblMode.Text)
            Assert.Equal("4.0", Main.lblPeakN.Text)
            Assert.True(Main.ArrowAC.Visible)
            Assert.Equal(Color.Black, Main.lblPeakS.ForeColor)
            ' PEAK takes the gain times 1.4142: 160 * 1.4142 * 0.0125 = 2.83; the RMS peak of 4.0 is gone.
            Program.Change(1.0125, Rms:=0, Dc:=0)
            Assert.Equal("PEAK", Main.lblMode.Text)
            Assert.Equal("2.8", Main.lblActual.Text)
            Assert.Equal("2.8", Main.lblPeakN.Text)
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Version1AsksTheUnitAndRefusesWithoutOne()
        ' Input 9 at level 1 makes the probe version 1, which has no unit of its own, so
        ' connecting opens the unit dialog.
        Probe.Write(1.0125, Version:=1)
        Dim Main As frmMTestRFComputerDisplay = Program.Start()
        Try
            ' Closing the unit dialog without a choice leaves the program unconnected.
            Using Boxes As New Dialogs(DialogResult.OK, Sub(f) f.Close())
                Main.ConnectToolStripMenuItem.PerformClick()
            End Using
            Assert.False(Main.LJ.Connected)
            ' Choosing A/cm lets the second attempt connect.
            Using Boxes As New Dialogs(DialogResult.OK, Sub(f) CType(f, frmChooseUnit).BtnA.PerformClick())
                Main.ConnectToolStripMenuItem.PerformClick()
            End Using
            Dialogs.Pump(150)
            Assert.True(Main.LJ.Connected)
            Assert.Equal("A/cm", Main.MT.Unit)
            ' Version 1 in A/cm has the gain 200: 200 * 0.0125 = 2.5.
            Assert.Equal("2.5", Main.lblActual.Text)
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub NoDeviceRetriesUntilTheProbeIsThere()
        Probe.Remove()
        Dim Main As frmMTestRFComputerDisplay = Program.Start()
        Try
            ' The answer writes the probe file before choosing Retry, so the retried open finds
            ' the device and connects.
            Using Boxes As New Dialogs(Function(Text)
                                           Probe.Write(1.0125)
                                           Return DialogResult.Retry
                                       End Function)
                Main.ConnectToolStripMenuItem.PerformClick()
                Assert.Contains("No Device found", Boxes.Texts.Single)
            End Using
            Assert.True(Main.LJ.Connected)
            Using Boxes As New Dialogs(DialogResult.OK)
                ' Connecting a second time only shows a box and does not connect again.
                Main.ConnectToolStripMenuItem.PerformClick()
                Assert.Equal("Already connected!", Boxes.Texts.Single)
            End Using
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LostLinkAndDeviceOffAskToReconnect()
        Dim Main As frmMTestRFComputerDisplay = Program.Connected(1.0125)
        Try
            ' Each Retry answer rewrites the file at 1.00625 V (1.0) with power on, since Write
            ' defaults Power to 0. This rewrite ends both the lost link and the device-off state.
            Using Boxes As New Dialogs(Function(Text)
                                           Probe.Write(1.00625)
                                           Return DialogResult.Retry
                                       End Function)
                Probe.Remove()
                Dialogs.Pump(400)
                Assert.Contains("Connection Lost", Boxes.Texts.Single)
                Assert.True(Main.LJ.Connected)
                Assert.Equal("1.0", Main.lblActual.Text)
                ' Power level 1 reports the device as off. The Retry answer then turns it back on
                ' at 1.0, so the 2.0 from this change is never shown.
                Program.Change(1.0125, Power:=1)
                Dialogs.Pump(250)
                Assert.Contains("Device off", Boxes.Texts(1))
                Assert.True(Main.LJ.Connected)
                Assert.Equal("1.0", Main.lblActual.Text)
            End Using
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DisconnectStopsTheSampling()
        Dim Main As frmMTestRFComputerDisplay = Program.Connected(1.0125)
        Try
            Main.DisconnectToolStripMenuItem.PerformClick()
            Program.Change(1.025)
            Assert.False(Main.LJ.Connected)
            ' After disconnecting, the new 4.0 from 1.025 V is not shown; the reading and both
            ' peaks show NA.
            Assert.Equal("NA", Main.lblActual.Text)
            Assert.Equal("NA", Main.lblPeakN.Text)
            Assert.Equal("NA", Main.lblPeakS.Text)
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ZeroProbeTakesThePresentValueUnlessTheFieldIsTooHigh()
        Dim Main As frmMTestRFComputerDisplay = Program.Connected(1.0125)
        Try
            ' The zero is taken at 2.0, so 1.025 V shows 4.0 - 2.0 = 2.0.
            Main.ZeroProbeToolStripMenuItem.PerformClick()
            Program.Change(1.025)
            Assert.Equal("2.0", Main.lblActual.Text)
            ' 1.1 V reads 160 * 0.1 = 16.0, which is refused as a zero.
            Program.Change(1.1)
            Using Boxes As New Dialogs(DialogResult.Cancel)
                Main.ZeroProbeToolStripMenuItem.PerformClick()
                Assert.Contains("Magnetic field too high", Boxes.Texts.Single)
            End Using
            Program.Change(1.0125)
            ' The refused zero left the old zero of 2.0 in place, so 1.0125 V now reads 0.0.
            Assert.Equal("0.0", Main.lblActual.Text)
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub PeakResetByMenuAndButton()
        Dim Main As frmMTestRFComputerDisplay = Program.Connected(1.0125)
        Try
            Program.Change(1.00625)
            Assert.Equal("2.0", Main.lblPeakN.Text)
            Main.PeakResetToolStripMenuItem.PerformClick()
            ' The menu reset restarts the north peak from the present 1.0 once sampling has run
            ' again.
            Dialogs.Pump(150)
            Assert.Equal("1.0", Main.lblPeakN.Text)
            Program.Change(0.99375)
            Assert.Equal("-1.0", Main.lblPeakS.Text)
            Main.btnResetMax.PerformClick()
            Program.Change(1.00625)
            ' After the button reset, only the positive 1.0 is read, so the south peak stays 0.0.
            Assert.Equal("0.0", Main.lblPeakS.Text)
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LimitIndicatorShowsTheOrderedChecks()
        Dim Main As frmMTestRFComputerDisplay = Program.Connected(1.0)
        Try
            Main.LimitFlashToolStripMenuItem.PerformClick()
            Assert.True(Main.VL.Visible)
            Assert.True(Main.LimitFlashToolStripMenuItem.Checked)
            ' 2.5 is past the limit of 2 for the north and the AC check alike: red comes first.
            Program.Change(1.015625)
            Assert.Equal(Color.Red, Main.VL.BackColor)
            Program.Change(0.984375)
            ' 0.984375 V reads -2.5, past the limit on the south side, which shows green.
            Assert.Equal(Color.LimeGreen, Main.VL.BackColor)
            Program.Change(1.00625)
            ' 1.00625 V reads 1.0, within the limit, so the window returns to its plain colour.
            Assert.Equal(SystemColors.ControlLightLight, Main.VL.BackColor)
            Main.LimitFlashToolStripMenuItem.PerformClick()
            Program.Change(1.015625)
            ' With the option off, the window is hidden and keeps its plain colour even at 2.5,
            ' past the limit.
            Assert.False(Main.VL.Visible)
            Assert.False(Main.LimitFlashToolStripMenuItem.Checked)
            Assert.Equal(SystemColors.ControlLightLight, Main.VL.BackColor)
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LimitSoundPlaysAndSamplingGoesOn()
        Dim Main As frmMTestRFComputerDisplay = Program.Connected(1.015625, Sub(Saved)
                                                                                Saved.LowPassWindow = 20
                                                                                Saved.PlaySound = True
                                                                            End Sub)
        Try
            ' The reading is 2.5, past the limit of 2, so the sound plays, with the window widened
            ' to 20 reads.
            Assert.Equal("2.5", Main.lblActual.Text)
            Program.Change(1.01875)
            ' 1.01875 V reads 3.0, which shows that sampling goes on while the sound is on.
            Assert.Equal("3.0", Main.lblActual.Text)
        Finally
            Main.Close()
        End Try
    End Sub

End Class
