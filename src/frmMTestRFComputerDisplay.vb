' Main window of a field-strength display that reads an M-Test device through a LabJack and shows
' live and peak values. Load restores persisted settings, opens the journal and limit windows, and
' starts one worker thread that idles until RunTRD is set. Connect initializes MT, S, SE and M in
' turn, and StartSample takes a first sample before setting RunTRD. Each worker pass then reads
' the device state, takes a sample and pushes labels, colours and arrows to the UI thread through
' Invoke. StopSample and LostConnection clear RunTRD, and closing the form disconnects, aborts the
' thread and saves settings.
Option Explicit On
Imports System.Threading
Imports System.IO.Ports
Imports System.Deployment.Application

Public Class frmMTestRFComputerDisplay
    ''' <summary>
    ''' These helper objects are created with the form and shared by the UI thread and the worker
    ''' thread; Load and Connect wire them to each other through their Initialize calls.
    ''' </summary>
    Public MT As New MTest      ' instance of M-Test
    Public LJ As New Labjack    ' instance of labjack
    Public S As New Sampling    ' instance of sampling
    Public SE As New Settings   ' instance of settings
    Public M As New Measure     ' instance of measurement
    Public VL As New VisualLimit
    Public J As New Journal
    Dim TRD As Threading.Thread
    ''' <summary>
    ''' Gate for the worker loop. StartSample sets it only after a successful first sample;
    ''' StopSample and RestartSample clear it.
    ''' </summary>
    Dim RunTRD As Boolean = False
    ''' <summary>
    ''' While False, every DBG* method returns without doing anything, so the timing fields stay
    ''' unused.
    ''' </summary>
    Dim dbg_time As Boolean = False
    Dim dbg_start_time As Date
    Dim dbg_stop0_time As Date
    Dim dbg_stop1_time As Date
    Dim dbg_sample_time As TimeSpan
    Dim dbg_display_time As TimeSpan
    Dim dbg_counter As Integer = 0

    '############################# Save / load ############################
    Private Sub LoadSettings()
        ' Copies persisted values into the helper objects and windows before they are initialized.
        ' SaveSettings mirrors this list field for field, so a new setting has to be added to
        ' both.
        SE.LIMIT = My.Settings.LimitValue
        J.Location = My.Settings.JournalLocation
        Me.Location = My.Settings.MainLocation
        VL.Location = My.Settings.LimitLocation
        VL.ClientSize = My.Settings.LimitSize
        SE.UNIT = My.Settings.Unit
        J.ACTIVE = My.Settings.ShowJournal
        VL.ACTIVE = My.Settings.ShowLimit
        SE.WINDOW = My.Settings.LowPassWindow
        SE.IdPartTX = My.Settings.IdPart
        SE.PlaySound = My.Settings.PlaySound
    End Sub
    ''' <summary>
    ''' Writes only to the in-memory settings; the Close handler calls My.Settings.Save afterwards
    ''' to persist them.
    ''' </summary>
    Private Sub SaveSettings()
        My.Settings.LimitValue = SE.LIMIT
        My.Settings.JournalLocation = J.Location
        My.Settings.MainLocation = Me.Location
        My.Settings.LimitLocation = VL.Location
        My.Settings.LimitSize = VL.ClientSize
        My.Settings.Unit = SE.UNIT
        My.Settings.ShowJournal = J.ACTIVE
        My.Settings.ShowLimit = VL.ACTIVE
        My.Settings.LowPassWindow = SE.WINDOW
        My.Settings.IdPart = SE.IdPartTX
        My.Settings.PlaySound = SE.PlaySound
    End Sub
    Private Sub frmMTestRFComputerDisplay_Close(sender As Object, e As EventArgs) Handles MyBase.FormClosing
        ' Disconnect runs StopSample first, so no sampling pass is left working against the
        ' LabJack when the thread is aborted.
        Disconnect()
        Try
            TRD.Abort()
        Catch ex As ThreadAbortException
        End Try
        SaveSettings()
        My.Settings.Save()
    End Sub 'CLOSE-Program
    Private Sub frmMTestRFComputerDisplay_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        ' Reload drops any unsaved in-memory values, so LoadSettings reads what was last saved.
        My.Settings.Reload()
        LoadSettings()
        UpdateWindow()
        ' J is initialized before VL because VL receives J. S is bound to the LabJack only later,
        ' in Connect, which also initializes SE again with the bound S.
        J.Initialize(SE, M, MT, SFD)
        VL.Initialize(J, M)
        SE.Initialize(S, J)

        ' The thread starts even with no device connected. It spins with a 1 ms sleep until
        ' StartSample sets RunTRD.
        TRD = New Threading.Thread(AddressOf trdtask)
        TRD.Start()
    End Sub    ' start trhread
    ''' <summary>
    ''' Each active pass runs UpdateMT first, because it can block in the DeviceOff prompt or
    ''' disconnect. Only then is a sample taken. A failed sample goes to LostConnection, which
    ''' clears RunTRD, so later passes idle until a reconnect succeeds.
    ''' </summary>
    Public Sub trdtask()
        While True
            If RunTRD Then
                DBGstart()
                UpdateMT()          ' update settings for device and peak reset
                DBGcount()
                If Not (S.GetSample) Then
                    LostConnection()
                Else
                    DBGstop1()
                    UpdateDisplay()
                    PlaySound()
                    UpdateVisualLimit()
                    DBGstop0()
                    DBGprint()
                End If

            End If
            ' Keeps the idle loop from occupying a full core. The sampling pace itself comes from
            ' S.GetSample.
            System.Threading.Thread.Sleep(1)
        End While


    End Sub

    ''' <summary>
    ''' KeyPreview, set in Load, lets the form see these keys before the focused control does.
    ''' Backspace removes the last journal entry and refreshes the windows.
    ''' </summary>
    Private Sub frmMTestRFComputerDisplay_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Is = Keys.Space
                NoteReset()
            Case Keys.Back
                J.DeleteLast()
                Call UpdateWindow()
        End Select

    End Sub
    Public Sub UpdateMT()
        ' Order matters: DINRead refreshes the MT state, DeviceOff and SetMode read that state,
        ' and SetGain sits between them.
        MT.DINRead()                    ' only function that affects the M-Test but can disconnect the labjack
        DeviceOff()                     ' turns off system and reconnect if device is switched on. Requires button push to reconnect
        MT.SetGain()                    ' set gain
        SetMode()                       ' set operating mode according settings of M-Test
    End Sub

    Private Sub ConnectToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConnectToolStripMenuItem.Click
        ' The debug start time is reset here so the first timing print after a connect measures
        ' from the connect.
        Connect()
        If dbg_time Then dbg_start_time = Now
    End Sub
    Private Sub DisconnectToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DisconnectToolStripMenuItem.Click
        Disconnect()
    End Sub
    Private Sub ExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExcelToolStripMenuItem.Click
        J.Save2xls()
    End Sub
    Private Sub CsvToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CsvToolStripMenuItem.Click
        J.Save2csv()
    End Sub
    Private Sub JournalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JournalToolStripMenuItem.Click
        ' Toggles the flag; UpdateWindow then applies it to both the window's visibility and the
        ' menu check mark.
        Select Case J.ACTIVE
            Case Is = False
                J.ACTIVE = True
            Case Is = True
                J.ACTIVE = False
        End Select
        Call UpdateWindow()
    End Sub
    Private Sub LimitFlashToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LimitFlashToolStripMenuItem.Click
        Select Case VL.ACTIVE
            Case Is = False
                VL.ACTIVE = True
            Case Is = True
                VL.ACTIVE = False
        End Select
        Call UpdateWindow()
    End Sub
    Private Sub SettingsWindowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SettingsWindowToolStripMenuItem.Click
        SE.Show()
    End Sub
    Private Sub ZeroProbeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZeroProbeToolStripMenuItem.Click
        S.setzero()
    End Sub
    Private Sub PeakResetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PeakResetToolStripMenuItem.Click
        M.PeakReset()
    End Sub
    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
    Private Sub ShortcutsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShortcutsToolStripMenuItem.Click
        ' Space and Backspace are handled in the KeyDown handler below.
        Dim Shortcuts As String = "CTRL + N:  New Connection" & vbCrLf &
                                  "CTRL + Z:  Zero Probe" & vbCrLf &
                                  "CTRL + Q:  Quit" & vbCrLf &
                                  "Space:  Record and reset" & vbCrLf &
                                  "Backspace:  Clear last" & vbCrLf
        MsgBox(Shortcuts, MsgBoxStyle.Information)
    End Sub
    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        Dim AboutTX As String = "Fieldindicator Version: "
        ' The version text comes from the deployment only when the app was network deployed;
        ' otherwise it reads "DEBUG".
        If (ApplicationDeployment.IsNetworkDeployed) Then
            With ApplicationDeployment.CurrentDeployment
                AboutTX &= .CurrentVersion.ToString
            End With
        Else
            AboutTX &= "DEBUG"
        End If
        AboutTX &= vbCrLf & vbCrLf
        If LJ.Connected Then
            AboutTX &= "Connected Device:" & vbCrLf
            ' Version2 devices get one fixed description. Otherwise the text is chosen by MT.Unit,
            ' and a unit other than the three listed adds nothing after the heading.
            If MT.Version2 Then
                AboutTX &= "M-Test LL (T-00001)" & vbCrLf &
                            "- Version 2.0" & vbCrLf &
                            "- Direct and alternating field" & vbCrLf &
                            "- Multi unit"
            Else
                Select Case MT.Unit
                    Case Is = "A/cm"
                        AboutTX &= "M-Test LL (T-00010)" & vbCrLf &
                                    "- Version 1.0" & vbCrLf &
                                    "- Direct field" & vbCrLf &
                                    "- Single unit" & MT.Unit
                    Case Is = "Gauss"
                        AboutTX &= "M-Test LL (T-00012)" & vbCrLf &
                                    "- Version 1.0" & vbCrLf &
                                    "- Direct field" & vbCrLf &
                                    "- Single unit" & MT.Unit
                    Case Is = "mT"
                        AboutTX &= "M-Test LL (T-00014)" & vbCrLf &
                                    "- Version 1.0" & vbCrLf &
                                    "- Direct field" & vbCrLf &
                                    "- Single unit" & MT.Unit
                End Select
            End If
        Else
            AboutTX &= "No device connected!"
        End If
        AboutTX &= vbCrLf & vbCrLf &
                "Sample Instruments Ltd Switzerland " & "2017" & vbCrLf &
                "All rights reserved."
        AboutTX &= vbCrLf & vbCrLf &
                "Sample Instruments Ltd" & vbCrLf &
                "Example Street 1" & vbCrLf &
                "0000 Sampletown" & vbCrLf &
                "Switzerland" & vbCrLf &
                "www.sample-instruments.example"
        MsgBox(AboutTX, MsgBoxStyle.Information)
    End Sub
    Private Sub btnResetMax_Click(sender As Object, e As EventArgs) Handles btnResetMax.Click
        ' Peaks are cleared before UpdateDisplay so the peak labels show the reset state at once.
        M.PeakReset()   ' Clea peaks
        UpdateDisplay() ' change peak display to NA
    End Sub

    ' ######################### LabjackU6 connection Task ###########################
    Private Sub Connect()
        ' Does nothing but warn when already connected. In both cases M.PeakReset still runs at
        ' the end.
        If LJ.Connected = False Then
            If MT.Initialize(LJ) Then   ' initilaizes except LJ.INIT (included in initilaize according flag)
                ' MT.Initialize = false if a power loss happens during initilization
                ' second try to initilaize. If power is still off MessageBox requesting response is shown
                S.Initialize(LJ, MT, M, SE)
                ' Order is required: S needs LJ, MT, M and SE; SE is then re-bound to the
                ' initialized S, and M to SE and MT. UpdateMT then sets gain and display mode
                ' before StartSample takes the first sample.
                SE.Initialize(S, J)
                M.Initialize(SE, MT)
                UpdateMT()      ' initialize device
                MT.SetGain()
                StartSample()   ' start sampling

            Else
                ' A failed MT.Initialize tears down whatever part of the connection was opened.
                Disconnect()
            End If
        Else
            MsgBox("Already connected!", MsgBoxStyle.Information)
        End If
        M.PeakReset()   ' Clea peaks
    End Sub
    Private Sub Disconnect()
        ' The whole body runs only while LJ reports a connection, so a second call is a no-op.
        ' StopSample must precede LJ.Disconnect so a running pass can end first.
        If LJ.Connected Then
            StopSample()
            LJ.Disconnect() ' check if really disconnected. Last resort to close all handle if the reboot was before
            Try
                SetText(lblActual, "NA")
                SetText(lblPeakN, "NA")
                SetText(lblPeakS, "NA")
            Catch ex As Exception
                Debug.Write(ex)
            End Try
        End If

    End Sub
    Private Sub LostConnection()
        ' Connected is cleared directly, without LJ.Disconnect, so Connect's "already connected"
        ' check lets the Retry below reconnect.
        LJ.Connected = False
        StopSample()
        Try
            SetText(lblActual, "NA")
            SetText(lblPeakN, "NA")
            SetText(lblPeakS, "NA")
        Catch ex As Exception
            Debug.Write(ex)
        End Try
        If MsgBox("Connection Lost. Reconnect device and click retry to reconnect", MsgBoxStyle.RetryCancel) = MsgBoxResult.Retry Then
            Connect()
        End If
    End Sub
    Private Sub DeviceOff()
        ' Loops while the device reads as off. Cancel does not leave the loop, because DeviceON is
        ' refreshed only on Retry, so the prompt repeats until the device is on and Retry is
        ' chosen.
        While MT.DeviceON = False
            ' check if device is on. If off stops sampling and asks for reconnection with retry and turn on device
            Disconnect()
            If MsgBox("Device off. Turn on device and click retry to reconnect", MsgBoxStyle.RetryCancel) = MsgBoxResult.Retry Then
                MT.DINRead() ' required to read update if device was off
                M.PeakReset()   ' Clea peaks
                Connect()
            End If
        End While
    End Sub

    Public Sub StartSample()
        ' Waits two low-pass windows before the first sample; with WINDOW 50 that is 100 ms.
        Thread.Sleep(SE.WINDOW * 2)
        ' A failed first sample leaves the loop to LostConnection: its Retry starts the sampling
        ' again through Connect, and Cancel leaves it stopped.
        If Not (S.GetSample) Then
            LostConnection()
            Exit Sub
        End If
        ' Display formatting is updated before RunTRD lets the worker loop start its passes.
        SE.FormatUpdate()
        RunTRD = True
    End Sub
    Public Sub StopSample()
        ' Cleared first so the loop stops taking new passes. The wait then gives a pass already
        ' running time to end before the caller disconnects the LabJack. It serves the pass's
        ' Invoke calls meanwhile: a pass waiting on this thread could not end while it only slept.
        RunTRD = False
        ' With WINDOW 50 the pumping lasts 100 ms.
        Dim WaitUntil As Date = Now.AddMilliseconds(SE.WINDOW * 2)
        Do While Now < WaitUntil
            Application.DoEvents()
        Loop
    End Sub
    Public Sub RestartSample()
        ' Only stops the loop's passes, without the wait in StopSample; sampling resumes only when
        ' StartSample runs again.
        RunTRD = False
    End Sub
    '###################### Sub updates ########################
    Delegate Sub SetlblTextDelegate(ByVal Target As Label, ByVal [Text] As String)
    ''' <summary>
    ''' Runs on the UI thread through Invoke from SetText.
    ''' </summary>
    Public Sub SetlblText(ByVal Target As Label, ByVal [Text] As String)
        Target.Text = Text
    End Sub
    Public Sub SetText(ByVal lbl As Label, ByVal TX As String)
        ' Invoke blocks the caller until the label is updated on the UI thread. Any exception, for
        ' example once the form's handle is gone during closing, is written to debug output and
        ' ignored.
        Dim Arglist() As Object = {lbl, TX}
        Try
            Invoke(New SetlblTextDelegate(AddressOf SetlblText), Arglist)
        Catch ex As Exception
            Debug.Write(ex)
        End Try
    End Sub
    Delegate Sub SetlblColorDelegate(ByVal Target As Label, ByVal Color0 As Color)
    Public Sub SetlblColor(ByVal Target As Label, ByVal Color0 As Color)
        Target.ForeColor = Color0
    End Sub
    Public Sub SetColor(ByVal lbl As Label, ByVal Color0 As Color)
        ' Same marshalling pattern as SetText, for the label foreground colour.
        Dim Arglist() As Object = {lbl, Color0}
        Try
            Invoke(New SetlblColorDelegate(AddressOf SetlblColor), Arglist)
        Catch ex As Exception
            Debug.Write(ex)
        End Try
    End Sub
    Delegate Sub SetlblVisibilityDelegate(ByVal Target As PictureBox, ByVal Visible0 As Boolean)
    Public Sub SetlblVisibility(ByVal Target As PictureBox, ByVal Visible0 As Boolean)
        Target.Visible = Visible0
    End Sub
    Public Sub SetVisibility(ByVal pic As PictureBox, ByVal Visible0 As Boolean)
        ' Same pattern for the arrow PictureBoxes; despite the delegate's name, it targets
        ' PictureBox.
        Dim Arglist() As Object = {pic, Visible0}
        Try
            Invoke(New SetlblVisibilityDelegate(AddressOf SetlblVisibility), Arglist)
        Catch ex As Exception
            Debug.Write(ex)
        End Try
    End Sub

    Public Sub UpdateDisplay()
        Try
            ' In AC mode only the N peak label is refreshed; the S label keeps its last text and
            ' is blacked out by SetACMode. Unit labels are rewritten every pass from SE.UNIT, and
            ' any error here is swallowed so the pass continues.
            SetText(lblActual, M.GetDIS)
            If MT.ACMode Then
                SetText(lblPeakN, M.GetMaxAC)
            Else
                SetText(lblPeakN, M.GetMaxN)
                SetText(lblPeakS, M.GetMaxS)
            End If
            SetText(lblDim, SE.UNIT)
            SetText(lblDimS, SE.UNIT)
            SetText(lblDimN, SE.UNIT)
        Catch ex As Exception
        End Try
    End Sub
    Public Sub UpdateVisualLimit()
        ' The limit window is refreshed on every pass, but only while it is active.
        If VL.ACTIVE Then VL.SHOWLIMIT()
    End Sub
    Public Sub PlaySound()
        If SE.PlaySound Then
            ' The beep is started on every pass where any of the three limit flags is set, as long
            ' as sound is enabled.
            If M.GetLimitN Or M.GetLimitS Or M.GetLimitAC Then
                My.Computer.Audio.Play(My.Resources.beep_07, AudioPlayMode.Background)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Calls Show and Hide directly, so it must run on the UI thread. Its callers here are Load,
    ''' the menu and key handlers, and NoteReset.
    ''' </summary>
    Private Sub UpdateWindow()
        Select Case VL.ACTIVE
            Case Is = True
                VL.Show()
            Case Is = False
                VL.Hide()
        End Select
        Me.LimitFlashToolStripMenuItem.Checked = VL.ACTIVE

        Select Case J.ACTIVE
            Case Is = True
                J.Show()
            Case Is = False
                J.Hide()
        End Select
        Me.JournalToolStripMenuItem.Checked = J.ACTIVE
    End Sub

    Private Sub SetMode()
        ' Peaks are cleared when the device switches mode, so DC peaks never show as AC peaks or
        ' the reverse. Colours and arrows are then reapplied on every pass, changed or not.
        If MT.ModeChanged Then M.PeakReset()
        Select Case MT.ACMode
            Case Is = True
                SetACMode()
            Case Is = False
                SetDCMode()
        End Select
    End Sub
    Private Sub SetACMode()
        ' In AC mode the N peak label carries the AC peak in yellow. The S label is painted black
        ' and its arrow hidden.
        SetColor(lblActual, Color.Yellow)
        SetColor(lblDim, Color.Yellow)
        SetColor(lblMode, Color.Yellow)
        SetColor(lblPeakN, Color.Yellow)
        SetColor(lblDimN, Color.Yellow)
        SetVisibility(ArrowN, False)
        SetVisibility(ArrowAC, True)
        SetColor(lblPeakS, Color.Black)
        SetColor(lblDimS, Color.Black)
        SetVisibility(ArrowS, False)
        Select Case MT.RMSMode
            Case Is = True
                SetText(lblMode, "RMS")
            Case Is = False
                SetText(lblMode, "PEAK")
        End Select
    End Sub
    Private Sub SetDCMode()
        ' In DC mode north peaks are red and south peaks green, each with its arrow. The mode
        ' label is transparent while showing "DC".
        SetColor(lblActual, Color.White)
        SetColor(lblDim, Color.White)
        SetColor(lblMode, Color.Transparent)
        SetColor(lblPeakN, Color.Red)
        SetColor(lblDimN, Color.Red)
        SetVisibility(ArrowN, True)
        SetVisibility(ArrowAC, False)
        SetColor(lblPeakS, Color.LimeGreen)
        SetColor(lblDimS, Color.LimeGreen)
        SetVisibility(ArrowS, True)
        SetText(lblMode, "DC")
    End Sub
    Public Sub NoteReset()
        ' Journal entries are only added while connected. The windows are refreshed either way.
        If LJ.Connected Then
            J.AddCurrent()  ' add to journal
        Else
            MsgBox("No Connection", MsgBoxStyle.Critical)
        End If
        UpdateWindow()
    End Sub

    Private Sub DBGstart()
        ' The DBG methods timestamp points in a worker pass and only act while dbg_time is True.
        If dbg_time Then dbg_start_time = Now
    End Sub
    Private Sub DBGstop0()
        If dbg_time Then dbg_stop0_time = Now
    End Sub
    Private Sub DBGstop1()
        If dbg_time Then dbg_stop1_time = Now
    End Sub
    Private Sub DBGcount()
        If dbg_time Then dbg_counter += 1
    End Sub
    Private Sub DBGprint()
        If dbg_time Then
            ' Sample time spans from DBGstart to DBGstop0; display time is the stop1-to-stop0
            ' difference. The counter counts every pass that reached DBGcount since launch.
            dbg_sample_time = dbg_stop0_time.Subtract(dbg_start_time)
            dbg_display_time = dbg_stop1_time.Subtract(dbg_stop0_time)
            Debug.Write("Samples: " & dbg_counter & " | " & dbg_sample_time.TotalMilliseconds.ToString("0") & _
                        " ms / display: " & dbg_display_time.TotalMilliseconds.ToString("0") & " ms" & vbNewLine)
        End If

    End Sub

End Class
