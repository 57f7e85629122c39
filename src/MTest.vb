''' <summary>
''' Reads the instrument's digital inputs through a Labjack, works out whether the unit is the
''' second version and which mode it is in, and sets the matching OVLA and PSA values. Initialize
''' must run first: it connects, calls DINRead, asks a first-version unit's user for a display unit,
''' then calls SetGain. DINRead, ConnectV1 and SetGain share the Version2, ACMode, RMSMode and Unit
''' fields, so SetGain gives current values only after those have been set.
''' </summary>
Public Class MTest
    Public frm As frmChooseUnit
    Public LJ As Labjack
    Public Const CVAT As Single = 0.12566
    Public Const PS1A As Single = 200
    Public Const PS2A As Single = 160
    Public Const SQRT2 As Single = 1.4142
    Public Const OVLA1 As Single = 200
    Public Const OVLA2 As Single = 160
    Public OVLA As Single = 0
    Public PSA As Single = 0
    Public Const UnitA As String = "A/cm"
    Public Const UnitG As String = "Gauss"
    Public Const UnitT As String = "mT"
    Public Const ACPEAK As String = "PEAK"
    Public Const ACRMS As String = "RMS"
    Public Const DC As String = "DC"
    Public Const OVTX As String = "O/R"
    Public Const NA As String = "NA"
    Public Unit As String = ""
    Dim DI(Labjack.NCD) As Double
    Public DeviceON As Boolean = False,
        ACMode As Boolean = False,
        RMSMode As Boolean = False,
        Version2 As Boolean = False,
        ModeChanged As Boolean = False
    Public MODE As String = Nothing
    Public Const MODEDC As String = "DC"
    Public Const MODERMS As String = "AC RMS"
    Public Const MODEPEAK As String = "AC PEAK"
    Dim i As Integer
    Public Function Initialize(LJ0 As Labjack) As Boolean
        LJ = LJ0
        LJ.Initialize()
        If Not LJ.Connected Then Return False
        DINRead()
        If Not Version2 Then
            ' First-version units report no mode, so the display unit comes from the user; an
            ' unrecognised choice marks the device disconnected.
            If Not ConnectV1() Then
                LJ.Connected = False
                Return False
            End If
        End If
        SetGain()
        Return True

    End Function
    Public Function ConnectV1() As Boolean
        frm = New frmChooseUnit
        frm.ShowDialog()
        Unit = frm.Unit
        Select Case Unit
            Case UnitA
                Return True
            Case UnitG
                Return True
            Case UnitT
                Return True
            Case Else
        End Select
        ' Any other string, such as from a dialog closed without a choice, fails the connection.
        Return False
    End Function

    Public Sub DINRead()
        DI = LJ.ReadDIN()
        ' DI(0), DI(1) and DI(3) read as active when zero, while DI(2) reads as active when
        ' nonzero.
        Version2 = Not Convert.ToBoolean(DI(1))
        If Version2 Then
            DeviceON = Not Convert.ToBoolean(DI(0))

            ' The old flags are compared before they are overwritten, so ModeChanged shows a mode
            ' switch since the previous read.
            If ACMode <> (Not Convert.ToBoolean(DI(3))) Or RMSMode <> Convert.ToBoolean(DI(2)) Then
                ModeChanged = True
            Else
                ModeChanged = False
            End If
            ACMode = Not Convert.ToBoolean(DI(3))
            RMSMode = Convert.ToBoolean(DI(2))
        Else
            DeviceON = True
            ACMode = False
            RMSMode = False
        End If
        If Not ACMode Then
            MODE = MODEDC
        ElseIf RMSMode Then
            MODE = MODERMS
        Else
            MODE = MODEPEAK
        End If

    End Sub
    Public Sub SetGain()

        If Not Version2 Then
            OVLA = OVLA1
            ' Only A/cm uses 200; Gauss and mT use 160.
            If Unit = UnitA Then
                PSA = PS1A
            Else
                PSA = PS2A
            End If
        Else
            If Not ACMode Then
                OVLA = OVLA2
                PSA = PS2A
            Else
                If Not RMSMode Then
                    ' Peak mode scales both values by SQRT2, so 160 × 1.4142 gives about 226.27.
                    OVLA = OVLA2 * SQRT2
                    PSA = PS2A * SQRT2
                Else
                    OVLA = OVLA2
                    PSA = PS2A
                End If

            End If
        End If
    End Sub
End Class
