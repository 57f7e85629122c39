''' <summary>
''' Averages analog channel readings into scaled samples and keeps a zero offset. Initialize must
''' run first to set the collaborators and REF. GetSample leaves its last channel average in AIM,
''' which setzero checks before updating ZRO.
''' </summary>
Public Class Sampling
    Dim M As Measure
    Dim SE As Settings
    Dim LJ As Labjack
    Dim MT As MTest
    Dim COUNTER1 As Integer = 0
    Public COUNTER2 As Integer = 0
    Public Const REFD As Single = 1
    Public VAL As Single = 0
    Public REF As Single = 0
    Public ZRO As Single = 0
    Public UnitConversion As Single = 1
    Dim AI(Labjack.NCA) As Double
    Dim AIM As Double
    Public Sub Initialize(LJ0 As Labjack, MT0 As MTest, M0 As Measure, SE0 As Settings)
        LJ = LJ0
        MT = MT0
        M = M0
        SE = SE0
        REF = REFD
    End Sub
    Public Function GetSample() As Boolean
        VAL = 0
        For COUNTER1 = 1 To SE.WINDOW
            ' A failed read returns False at once, and no sample reaches M.
            If LJ.ReadWriteLJ = False Then Return False
            AI = LJ.ReadAIN
            AIM = 0
            For COUNTER2 = 0 To Labjack.NCA - 1
                AIM = AI(COUNTER2) + AIM
            Next COUNTER2
            AIM = AIM / Labjack.NCA
            ' Each read adds PSA times (channel average minus REF) minus ZRO. For example, PSA 2,
            ' average 1.5, REF 1 and ZRO 0 add 1.
            VAL = MT.PSA * (Convert.ToSingle(AIM) - REF) - ZRO + VAL
        Next COUNTER1
        M.NewSample(VAL / SE.WINDOW)

        Return True
    End Function

    Public Sub setzero()
        Do While Math.Abs(AIM - 1) > 0.025
            If MsgBox("Magnetic field too high, check probe environment", MsgBoxStyle.RetryCancel, "Error") = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        Loop
        ' Adds to the existing ZRO, so earlier zeroing carries forward.
        ZRO = M.GetDISRAW + ZRO
        M.PeakReset()
    End Sub
End Class
