Imports Fieldindicator

''' <summary>The rules that the sampling rests on, through the classes joined as the main form joins them.</summary>
Public Class RulesTests

    <Fact>
    Public Sub GetSampleAveragesTheInputsOverTheWindowLessTheZero()
        Probe.Write(1.0)
        ' Overwrites the file that Write just pointed the variable at. Six inputs at 1.0 and two
        ' at 1.05 sum to 8.1, which averages 8.1 / 8 = 1.0125.
        File.WriteAllLines(Probe.FileName, {"0 1.0", "1 1.0", "2 1.0", "3 1.0", "4 1.0", "5 1.0", "6 1.05", "7 1.05", "8 0", "9 0", "10 0", "11 1"})
        Dim LJ As New Labjack, MT As New MTest, M As New Measure, SE As New Settings, S As New Sampling
        Assert.True(MT.Initialize(LJ))
        S.Initialize(LJ, MT, M, SE)
        M.Initialize(SE, MT)
        ' The window is set after Initialize so that GetSample averages four reads.
        SE.WINDOW = 4
        ' The eight inputs average 1.0125 V: 160 * 0.0125 = 2.0 on each of the four reads.
        Assert.True(S.GetSample())
        Assert.Equal(2.0!, M.GetDISRAW, 3)
        ' The zero is subtracted from the averaged value: 2.0 - 0.5 = 1.5.
        S.ZRO = 0.5
        Assert.True(S.GetSample())
        Assert.Equal(1.5!, M.GetDISRAW, 3)
        Probe.Remove()
        Assert.False(S.GetSample())
        LJ.Disconnect()
    End Sub

    <Fact>
    Public Sub SetGainByVersionModeAndUnit()
        Dim MT As New MTest With {.Version2 = False, .Unit = MTest.UnitA}
        MT.SetGain()
        ' Version 1 in A/cm uses 200 for both the display gain and the overrange gain.
        Assert.Equal({200.0!, 200.0!}, {MT.PSA, MT.OVLA})
        MT.Unit = MTest.UnitG
        MT.SetGain()
        ' Version 1 in G or T keeps the overrange gain at 200 but displays with 160.
        Assert.Equal({160.0!, 200.0!}, {MT.PSA, MT.OVLA})
        MT.Unit = MTest.UnitT
        MT.SetGain()
        Assert.Equal({160.0!, 200.0!}, {MT.PSA, MT.OVLA})
        MT.Version2 = True
        MT.SetGain()
        ' Version 2 uses 160 for both, whatever the unit.
        Assert.Equal({160.0!, 160.0!}, {MT.PSA, MT.OVLA})
        MT.ACMode = True
        MT.RMSMode = True
        MT.SetGain()
        Assert.Equal({160.0!, 160.0!}, {MT.PSA, MT.OVLA})
        MT.RMSMode = False
        MT.SetGain()
        ' AC PEAK multiplies the gain by 1.4142: 160 * 1.4142 = 226.272.
        Assert.Equal(226.272!, MT.PSA, 3)
        Assert.Equal(226.272!, MT.OVLA, 3)
    End Sub

    <Fact>
    Public Sub DINReadTellsVersionPowerModeAndAModeChange()
        Probe.Write(1.0)
        Dim LJ As New Labjack, MT As New MTest
        Assert.True(MT.Initialize(LJ))
        ' Inputs 8 and 9 at level 0 mean the device is on and is version 2.
        Assert.True(MT.Version2 And MT.DeviceON)
        Assert.Equal(MTest.MODEDC, MT.MODE)
        Probe.Write(1.0, Rms:=1, Dc:=0)
        ' The probe file is read only by a device read, so ReadWriteLJ must come before DINRead
        ' for DINRead to see the new levels.
        LJ.ReadWriteLJ()
        MT.DINRead()
        Assert.Equal(MTest.MODERMS, MT.MODE)
        Assert.True(MT.ModeChanged)
        ' ModeChanged is set only by the read that finds a new mode. A second read with the same
        ' levels clears it.
        MT.DINRead()
        Assert.False(MT.ModeChanged)
        ' Power level 1 means off, and Rms 0 with Dc 0 means PEAK.
        Probe.Write(1.0, Power:=1, Rms:=0, Dc:=0)
        LJ.ReadWriteLJ()
        MT.DINRead()
        Assert.Equal(MTest.MODEPEAK, MT.MODE)
        Assert.True(MT.ModeChanged)
        Assert.False(MT.DeviceON)
        ' Version 1 has no power or mode inputs: always on, always DC.
        Probe.Write(1.0, Power:=1, Version:=1, Dc:=0)
        LJ.ReadWriteLJ()
        MT.DINRead()
        Assert.False(MT.Version2)
        Assert.True(MT.DeviceON)
        Assert.Equal(MTest.MODEDC, MT.MODE)
        LJ.Disconnect()
    End Sub

    <Fact>
    Public Sub MeasureConvertsMarksTheOverrangeAndTestsTheLimits()
        Dim SE As New Settings With {.UNIT = "mT", .WINDOW = 20, .LIMIT = 0.2}
        SE.FormatUpdate()
        Dim MT As New MTest With {.OVLA = 160}
        Dim M As New Measure
        M.Initialize(SE, MT)
        M.NewSample(2)
        ' In mT the raw 2 displays as 0.25 with two decimals, which passes the limit of 0.2 for
        ' north and AC.
        Assert.Equal("0.25", M.GetDIS)
        Assert.True(M.GetLimitN And M.GetLimitAC)
        Assert.False(M.GetLimitS)
        M.NewSample(-2)
        Assert.True(M.GetLimitS)
        Assert.False(M.GetLimitN Or M.GetLimitAC)
        ' The north peak keeps 0.25 from the earlier sample after the south reading.
        Assert.Equal("0.25", M.GetMaxN)
        Assert.Equal("-0.25", M.GetMaxS)
        ' 1 displays as 0.125, below the limit on both sides, so all three checks clear.
        M.NewSample(1)
        Assert.False(M.GetLimitN Or M.GetLimitS Or M.GetLimitAC)
        ' The overrange is tested on the raw value, for both polarities.
        M.NewSample(160)
        Assert.Equal("O/R", M.GetDIS)
        M.NewSample(-170)
        ' -170 sets both the south peak and the AC peak to overrange.
        Assert.Equal("O/R", M.GetMaxS)
        Assert.Equal("O/R", M.GetMaxAC)
        M.PeakReset()
        ' After a reset the north peak displays as zero in the unit's two-decimal format.
        Assert.Equal("0.00", M.GetMaxN)
    End Sub

End Class
