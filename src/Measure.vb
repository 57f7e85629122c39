' Holds the latest displacement sample and its running highest and lowest values, and turns them
' into display text or limit flags. Initialize must run first, since formatting and limit checks
' read SE and MT. NewSample updates the current value and both peaks, and PeakReset sets all three
' back to zero.
Imports System.Math
Public Class Measure
    Private SE As Settings
    Private MT As MTest
    Public Sub Initialize(SE0 As Settings, MT0 As MTest)
        SE = SE0
        MT = MT0
    End Sub
    Private DIS As Single = 0
    Private MaxN As Single = 0
    Private MaxS As Single = 0
    Public Sub NewSample(DIS0 As Single)
        DIS = DIS0
        ' Peaks start at zero, so MaxN stays at least zero and MaxS at most zero.
        If DIS > MaxN Then MaxN = DIS
        If DIS < MaxS Then MaxS = DIS
    End Sub
    ''' <summary>
    ''' The range check uses the raw value before unit conversion, and at or beyond MT.OVLA the text
    ''' is "O/R".
    ''' </summary>
    Private Function GetVAR(VAR As Single)
        If Abs(VAR) < MT.OVLA Then
            Return (VAR * SE.UnitConversion).ToString(SE.DisplayFormat)
        Else
            Return "O/R"
        End If
    End Function
    Public Sub PeakReset()
        DIS = 0
        MaxN = 0
        MaxS = 0
    End Sub
    Public Function GetDIS() As String
        Return GetVAR(DIS)
    End Function
    Public Function GetDISRAW() As Single
        Return DIS
    End Function
    Public Function GetMaxN() As String
        Return GetVAR(MaxN)
    End Function
    Public Function GetMaxAC() As String
        Return GetVAR(MaxN)
    End Function
    Public Function GetMaxS() As String
        Return GetVAR(MaxS)
    End Function
    Public Function GetLimitN() As Boolean
        If DIS * SE.UnitConversion > SE.LIMIT Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function GetLimitAC() As Boolean
        If DIS * SE.UnitConversion > SE.LIMIT Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function GetLimitS() As Boolean
        If DIS * SE.UnitConversion < -SE.LIMIT Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
