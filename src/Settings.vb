''' <summary>
''' Settings dialog that keeps the display and measurement options in public fields. Initialize
''' copies the fields into the controls. OK checks the window size, writes each control back to its
''' field, and recomputes the unit factor and number format before hiding. Cancel hides without
''' writing anything back, so the fields keep their previous values.
''' </summary>
Public Class Settings

    Public Const Sleep As Integer = 10

    Public DisplayFormat As String = DisplayFormat2
    Public Const DisplayFormat1 As String = "#0.0"
    Public Const DisplayFormat2 As String = "#0.00"
    Public Const DisplayFormat3 As String = "#0.000"

    Public Const WINDOWMIN As Integer = 1
    Public Const WINDOWMAX As Integer = 40
    Public Const WINDOW0 As Integer = 40
    Public Const WINDOWS As Integer = 20
    Public WINDOW As Integer = 1

    Public PlaySound As Boolean
    Public UNIT As String = "A/cm"
    Public UnitConversion As Single
    Public LIMIT As Single = 0
    Public IdPartTX As Boolean

    Public Sub Initialize(ByVal S0 As Sampling, ByVal J0 As Journal)

        txtLowPassSize.Text = WINDOW.ToString
        NumericUpDownLimit.Value = Convert.ToDecimal(LIMIT)
        lblUnit.Text = UNIT
        CheckBoxSound.Checked = PlaySound
        CheckBoxIdPart.Checked = IdPartTX

        ComboBoxUnit.Items.Clear()
        ComboBoxUnit.Items.Add("A/cm")
        ComboBoxUnit.Items.Add("Gauss")
        ComboBoxUnit.Items.Add("mT")
        ComboBoxUnit.SelectedItem = UNIT

    End Sub

    Private Function CheckWindowSize() As Boolean
        ' IsNumeric is checked first so CInt never sees non-numeric text. For example, "0" or "41"
        ' fails, and the box is reset to the last accepted WINDOW.
        If IsNumeric(txtLowPassSize.Text) AndAlso CInt(txtLowPassSize.Text) >= WINDOWMIN AndAlso CInt(txtLowPassSize.Text) <= WINDOWMAX Then
            Return True
        Else
            MsgBox("Window size is not a number in between " & WINDOWMIN & " and " & WINDOWMAX, MsgBoxStyle.Information)
            txtLowPassSize.Text = WINDOW
            Return False
        End If
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Nothing is stored unless the window size passes. FormatUpdate runs last because it reads
        ' the newly stored UNIT and WINDOW.
        If CheckWindowSize() Then
            SetWindow()
            SetSound()
            SetLimit()
            SetUnit()
            SetIdPart()
            FormatUpdate()
            Me.Hide()
        End If
    End Sub

    Sub FormatUpdate()
        ' A/cm uses a factor of 1, mT uses MTest.CVAT, and any other unit, which here means Gauss,
        ' uses 1.2566. Each unit gets one more decimal place when WINDOW exceeds WINDOWMAX, so mT
        ' with WINDOW 20 gives #0.00.
        Select Case UNIT
            Case "A/cm"
                UnitConversion = 1
                If WINDOW > WINDOWMAX Then
                    DisplayFormat = DisplayFormat2
                Else
                    DisplayFormat = DisplayFormat1
                End If
            Case "mT"
                UnitConversion = MTest.CVAT
                If WINDOW > WINDOWMAX Then
                    DisplayFormat = DisplayFormat3
                Else
                    DisplayFormat = DisplayFormat2
                End If
            Case Else
                UnitConversion = 1.2566
                If WINDOW > WINDOWMAX Then
                    DisplayFormat = DisplayFormat2
                Else
                    DisplayFormat = DisplayFormat1
                End If
        End Select
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub

    Private Sub SetLimit()
        ' The Decimal from the control is narrowed to Single.
        LIMIT = NumericUpDownLimit.Value
    End Sub

    Private Sub SetIdPart()
        IdPartTX = CheckBoxIdPart.Checked
    End Sub

    Private Sub SetWindow()
        WINDOW = CInt(txtLowPassSize.Text)
    End Sub

    Private Sub SetSound()
        PlaySound = CheckBoxSound.Checked
    End Sub

    Private Sub SetUnit()
        UNIT = ComboBoxUnit.SelectedItem.ToString
    End Sub

    Private Sub ComboBoxUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxUnit.SelectedIndexChanged
        ' Only the label changes while the user browses units. UNIT itself waits for OK.
        lblUnit.Text = ComboBoxUnit.SelectedItem.ToString
    End Sub

    Private Sub txtLowPassSize_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLowPassSize.TextChanged

        ' Val gives 0 for text with no leading digits, so an empty or non-numeric box disables
        ' sound. A value of 19 disables it and 20 enables it. A disabled box is also unchecked, so
        ' PlaySound is saved as False.
        If Val(txtLowPassSize.Text) < WINDOWS Then
            CheckBoxSound.Checked = False
            CheckBoxSound.Enabled = False
            CheckBoxSound.Text = "Sound (active if Window > 20)"
        Else
            CheckBoxSound.Enabled = True
            CheckBoxSound.Text = "Sound"
        End If

    End Sub


End Class
