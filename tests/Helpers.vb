Imports System.Collections.Generic
Imports System.Reflection
Imports Fieldindicator

' The forms share one message queue and the saved settings, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Writes the probe file that the U3 stand-in reads, and points LABJACK_PROBE_FILE at it.</summary>
Public Module Probe
    Public ReadOnly FileName As String = Path.Combine(Path.GetTempPath(), "fieldindicator-tests-probe.txt")

    ''' <summary>All eight analog inputs at Volts; the digital inputs 8-11 as given (on, version 2, DC by default).</summary>
    Public Sub Write(Volts As Double, Optional Power As Integer = 0, Optional Version As Integer = 0, Optional Rms As Integer = 0, Optional Dc As Integer = 1)
        Dim Lines As New List(Of String)
        For Channel As Integer = 0 To 7
            Lines.Add(Channel & " " & Volts.ToString(Globalization.CultureInfo.InvariantCulture))
        Next
        Lines.Add("8 " & Power)
        Lines.Add("9 " & Version)
        Lines.Add("10 " & Rms)
        Lines.Add("11 " & Dc)
        File.WriteAllLines(FileName, Lines)
        Environment.SetEnvironmentVariable("LABJACK_PROBE_FILE", FileName)
    End Sub

    Public Sub Remove()
        File.Delete(FileName)
    End Sub
End Module

''' <summary>Answers the dialogs that the program shows, from a timer on the test's thread.</summary>
Public Class Dialogs
    Implements IDisposable
    Private WithEvents Clock As New Timer With {.Interval = 50}
    Private ReadOnly Answer As Action(Of Form)
    ''' <summary>The texts of the message boxes answered.</summary>
    Public ReadOnly Texts As New List(Of String)

    Public Sub New(BoxAnswer As DialogResult, Optional Other As Action(Of Form) = Nothing)
        Me.New(Function(Text) BoxAnswer, Other)
    End Sub

    ''' <summary>A message box is answered by BoxAnswer from its text; any other dialog goes to Other, which closes it.</summary>
    Public Sub New(BoxAnswer As Func(Of String, DialogResult), Optional Other As Action(Of Form) = Nothing)
        Answer = Sub(f)
                     If f.GetType.Name <> "MessageBoxForm" Then
                         If Other IsNot Nothing Then Other(f)
                         Return
                     End If
                     Dim Text As String = CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                     Texts.Add(Text)
                     f.DialogResult = BoxAnswer(Text)
                 End Sub
        Clock.Start()
    End Sub

    Private Sub Clock_Tick(sender As Object, e As EventArgs) Handles Clock.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If f.Modal AndAlso f.Visible AndAlso f.DialogResult = DialogResult.None Then Answer(f)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clock.Dispose()
    End Sub

    ''' <summary>Lets the forms and the sampling thread work for the given time.</summary>
    Public Shared Sub Pump(Milliseconds As Integer)
        Dim Until As Date = Now.AddMilliseconds(Milliseconds)
        Do While Now < Until
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
    End Sub
End Class

''' <summary>Starts the main form as the program does, from saved settings, and connects it.</summary>
Friend Module Program
    Public Function Start(Optional Setup As Action(Of Global.Fieldindicator.My.MySettings) = Nothing) As frmMTestRFComputerDisplay
        Dim Saved As Global.Fieldindicator.My.MySettings = Global.Fieldindicator.My.MySettings.Default
        Saved.LimitValue = 2
        Saved.Unit = "A/cm"
        Saved.LowPassWindow = 4
        Saved.PlaySound = False
        Saved.IdPart = False
        Saved.ShowJournal = False
        Saved.ShowLimit = False
        If Setup IsNot Nothing Then Setup(Saved)
        Saved.Save()
        Dim Main As New frmMTestRFComputerDisplay
        Main.Show()
        Dialogs.Pump(50)
        Return Main
    End Function

    Public Function Connected(Volts As Double, Optional Setup As Action(Of Global.Fieldindicator.My.MySettings) = Nothing) As frmMTestRFComputerDisplay
        Probe.Write(Volts)
        Dim Main As frmMTestRFComputerDisplay = Start(Setup)
        Main.ConnectToolStripMenuItem.PerformClick()
        Dialogs.Pump(150)
        Return Main
    End Function

    ''' <summary>Writes the probe file and gives the sampling thread time to show it.</summary>
    Public Sub Change(Volts As Double, Optional Power As Integer = 0, Optional Rms As Integer = 0, Optional Dc As Integer = 1)
        Probe.Write(Volts, Power, 0, Rms, Dc)
        Dialogs.Pump(150)
    End Sub
End Module
