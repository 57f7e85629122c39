' Stand-in for the LabJack U3's .NET driver (LabJack.LabJackUD.LJUD), a device that is not here.
' It simulates the probe on the U3 from a text file named by the environment variable
' LABJACK_PROBE_FILE, one "channel value" pair a line: channels 0-7 are the analog inputs in volts,
' 8-11 the digital input levels; a channel not in the file reads 0. The file is read again on every
' eAddGoGet, so editing it changes the field while the program runs. With no variable or no file
' no device is found; a file removed while connected fails the request as a lost USB link does.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO

Namespace LabJack.LabJackUD

    Public Class LJUD

        Public Enum LJUDERROR
            NOERROR = 0
            DEVICE_NOT_OPEN = 1
            LJ_NOT_FOUND = 2
        End Enum

        Public Enum DEVICE
            U3 = 3
        End Enum

        Public Enum CONNECTION
            USB = 1
        End Enum

        ' GET_AIN, GET_DIGITAL_BIT and PUT_DIGITAL_BIT are the request codes of Labjack.vb's M_IN.
        Public Enum IO
            GET_AIN = 10
            GET_DIGITAL_BIT = 30
            PUT_DIGITAL_BIT = 40
            PIN_CONFIGURATION_RESET = 1001
            PUT_CONFIG = 1002
            PUT_ANALOG_ENABLE_PORT = 1003
        End Enum

        Public Enum CHANNEL
            AIN_RESOLUTION = 1
            AIN_SETTLING_TIME = 2
        End Enum

        Private Shared OpenHandle As Integer = 0
        Private Shared LastHandle As Integer = 0
        ''' <summary>The levels last written by PUT_DIGITAL_BIT, by channel.</summary>
        Public Shared ReadOnly Outputs As New Dictionary(Of Integer, Double)

        Private Shared Function ProbeFile() As String
            Return Environment.GetEnvironmentVariable("LABJACK_PROBE_FILE")
        End Function

        Private Shared Function ReadProbe() As Dictionary(Of Integer, Double)
            Dim Levels As New Dictionary(Of Integer, Double)
            For Each Line As String In File.ReadAllLines(ProbeFile())
                Dim Parts() As String = Line.Split({" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                If Parts.Length >= 2 Then
                    Levels(Integer.Parse(Parts(0), CultureInfo.InvariantCulture)) = Double.Parse(Parts(1), CultureInfo.InvariantCulture)
                End If
            Next
            Return Levels
        End Function

        Private Shared Sub CheckOpen(Handle As Integer)
            If OpenHandle = 0 OrElse Handle <> OpenHandle Then
                Throw New IOException("LabJack: device not open (" & LJUDERROR.DEVICE_NOT_OPEN.ToString & ")")
            End If
        End Sub

        Public Shared Function OpenLabJack(DeviceType As DEVICE, ConnectionType As CONNECTION, Address As String, FirstFound As Boolean, ByRef Handle As Integer) As LJUDERROR
            If Not File.Exists(ProbeFile()) Then
                Throw New IOException("LabJack: no " & DeviceType.ToString & " found on " & ConnectionType.ToString & " (" & LJUDERROR.LJ_NOT_FOUND.ToString & ")")
            End If
            LastHandle += 1
            OpenHandle = LastHandle
            Handle = OpenHandle
            Return LJUDERROR.NOERROR
        End Function

        Public Shared Function ePut(Handle As Integer, IOType As IO, Channel As CHANNEL, Value As Double, x1 As Integer) As LJUDERROR
            CheckOpen(Handle)
            Return LJUDERROR.NOERROR
        End Function

        ''' <summary>
        ''' Runs NumRequests requests: entry i asks for IOTypes(i) on Channels(i). Readings land in
        ''' Values(i); a digital write takes its level from Values(i).
        ''' </summary>
        Public Shared Function eAddGoGet(Handle As Integer, NumRequests As Integer, IOTypes() As Integer, Channels() As Integer, Values() As Double,
                                         x1s() As Integer, RequestErrors() As Integer, ByRef GoError As Integer, ResultErrors() As Integer) As LJUDERROR
            CheckOpen(Handle)
            If Not File.Exists(ProbeFile()) Then
                Throw New IOException("LabJack: USB link lost")
            End If
            Dim Levels As Dictionary(Of Integer, Double) = ReadProbe()
            For i As Integer = 0 To NumRequests - 1
                Select Case IOTypes(i)
                    Case IO.GET_AIN, IO.GET_DIGITAL_BIT
                        Dim Level As Double = 0
                        Levels.TryGetValue(Channels(i), Level)
                        Values(i) = Level
                    Case IO.PUT_DIGITAL_BIT
                        Outputs(Channels(i)) = Values(i)
                End Select
            Next
            Return LJUDERROR.NOERROR
        End Function

        Public Shared Sub Close()
            OpenHandle = 0
        End Sub

    End Class

End Namespace
