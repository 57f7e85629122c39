' Wraps a LabJack U3 on USB. Initialize opens and configures the device, retrying until it
' connects or the user cancels, then takes a first reading. ReadWriteLJ sends one combined request
' that samples eight analog and four digital lines and writes one output line, storing results in
' AIN and DIN for ReadAIN and ReadDIN. Disconnect clears the output line and closes the device.
Imports LabJack.LabJackUD

Public Class Labjack

    Public lngHandle As Integer = 0
    Public Const LS As Double = 0
    Public QS As Double = 1
    Public VC As Double = 0

    Public Const NC As Integer = 13
    Public Const NCD As Integer = 4
    Public Const NCA As Integer = 8
    Public Const OC As Integer = 12

    Dim err As LJUD.LJUDERROR
    ''' <summary>
    ''' Channel numbers in request order. They pair index by index with M_IN, so the last entry,
    ''' channel 15, is the line that gets written.
    ''' </summary>
    Dim IOC() As Integer = {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 15}
    Dim AR12(NC - 1) As Integer
    Dim M_IN() As Integer = {LJUD.IO.GET_AIN, LJUD.IO.GET_AIN, LJUD.IO.GET_AIN, LJUD.IO.GET_AIN, LJUD.IO.GET_AIN, LJUD.IO.GET_AIN, LJUD.IO.GET_AIN, LJUD.IO.GET_AIN,
                             LJUD.IO.GET_DIGITAL_BIT, LJUD.IO.GET_DIGITAL_BIT, LJUD.IO.GET_DIGITAL_BIT, LJUD.IO.GET_DIGITAL_BIT, LJUD.IO.PUT_DIGITAL_BIT}
    ''' <summary>
    ''' Holds the value written by the request at index OC and, after each call, every reading at
    ''' its request index.
    ''' </summary>
    Dim IO0(NC) As Double
    Dim AIN(NCA) As Double
    Dim DIN(NCD) As Double
    Public Connected As Boolean = False

    Sub Initialize()

        'open handle
        Do Until Connected
            ' Any driver exception drops to the retry prompt, so the loop ends only when the
            ' device connects or the user picks Cancel.
            Try
                'open
                err = LJUD.OpenLabJack(LJUD.DEVICE.U3, LJUD.CONNECTION.USB, "0", True, lngHandle)

                LJUD.ePut(lngHandle, LJUD.IO.PIN_CONFIGURATION_RESET, 0, 0, 0)
                LJUD.ePut(lngHandle, LJUD.IO.PUT_CONFIG, LJUD.CHANNEL.AIN_RESOLUTION, QS, 0)
                LJUD.ePut(lngHandle, LJUD.IO.PUT_CONFIG, LJUD.CHANNEL.AIN_SETTLING_TIME, 0, 0)

                ' 2^8-1 = 255 sets the low eight bits, matching the eight GET_AIN requests.
                VC = (2 ^ 8) - 1
                LJUD.ePut(lngHandle, LJUD.IO.PUT_ANALOG_ENABLE_PORT, 0, VC, NC)

                Connected = True
            Catch ex As Exception
                Connected = False
                Debug.Write(err)
            End Try
            If Not Connected Then
                ' On Cancel the sub returns with Connected still False and no reading taken.
                If MsgBox("No Device found. Please connect M-Test LL with USB.", MsgBoxStyle.RetryCancel) = MsgBoxResult.Cancel Then
                    Exit Sub
                End If
            End If
        Loop

        'start measurement
        ' A failed first read would leave DIN at zero, which reads as a version 2 probe in AC PEAK,
        ' so it refuses the connection.
        If Not ReadWriteLJ() Then Connected = False
    End Sub

    Function ReadWriteLJ() As Boolean
        Dim a0 As Integer = 0
        Dim d0 As Integer = 0
        Dim i0 As Integer = 0

        ' The output line mirrors the connection state: 1 while connected, 0 once Disconnect has
        ' cleared Connected.
        IO0(OC) = Convert.ToUInt16(Connected)
        Try
            LJUD.eAddGoGet(lngHandle, NC, M_IN, IOC, IO0, AR12, AR12, 0, AR12)
        Catch ex As Exception
            Return False
        End Try

        ' With the order in M_IN, indices 0 to 7 fill AIN(0..7) and indices 8 to 11 fill
        ' DIN(0..3). The PUT request at index 12 is skipped.
        For i0 = 0 To OC
            If M_IN(i0) = LJUD.IO.GET_AIN Then
                AIN(a0) = IO0(i0)
                a0 += 1
            ElseIf M_IN(i0) = LJUD.IO.GET_DIGITAL_BIT Then
                DIN(d0) = IO0(i0)
                d0 += 1
            End If
        Next
        Return True
    End Function

    Function ReadAIN() As Double()
        ' Each call returns the same array object, so a caller keeping it sees values from later
        ' reads.
        Return AIN
    End Function

    Function ReadDIN() As Double()
        Return DIN
    End Function

    Sub Disconnect()

        'stop measurement
        Connected = False
        IO0(OC) = Convert.ToUInt16(Connected)
        ' Errors are swallowed here so the pin reset and close still run.
        Try
            LJUD.eAddGoGet(lngHandle, NC, M_IN, IOC, IO0, AR12, AR12, 0, AR12)
        Catch ex As Exception
        End Try

        'close handle
        LJUD.ePut(lngHandle, LJUD.IO.PIN_CONFIGURATION_RESET, 0, 0, 0)
        LJUD.Close()
    End Sub

End Class
