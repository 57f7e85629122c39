<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lblWindowSize = New System.Windows.Forms.Label()
        Me.txtLowPassSize = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblSamples = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxIdPart = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxUnit = New System.Windows.Forms.ComboBox()
        Me.CheckBoxSound = New System.Windows.Forms.CheckBox()
        Me.lblUnit = New System.Windows.Forms.Label()
        Me.NumericUpDownLimit = New System.Windows.Forms.NumericUpDown()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NumericUpDownLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(61, 288)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(54, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblWindowSize
        '
        Me.lblWindowSize.AutoSize = True
        Me.lblWindowSize.Location = New System.Drawing.Point(16, 31)
        Me.lblWindowSize.Name = "lblWindowSize"
        Me.lblWindowSize.Size = New System.Drawing.Size(69, 13)
        Me.lblWindowSize.TabIndex = 1
        Me.lblWindowSize.Text = "Window Size"
        '
        'txtLowPassSize
        '
        Me.txtLowPassSize.Location = New System.Drawing.Point(90, 28)
        Me.txtLowPassSize.MaxLength = 2
        Me.txtLowPassSize.Name = "txtLowPassSize"
        Me.txtLowPassSize.Size = New System.Drawing.Size(59, 20)
        Me.txtLowPassSize.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblSamples)
        Me.GroupBox1.Controls.Add(Me.lblWindowSize)
        Me.GroupBox1.Controls.Add(Me.txtLowPassSize)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 204)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(214, 62)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Low Pass Filter"
        '
        'lblSamples
        '
        Me.lblSamples.AutoSize = True
        Me.lblSamples.Location = New System.Drawing.Point(151, 31)
        Me.lblSamples.Name = "lblSamples"
        Me.lblSamples.Size = New System.Drawing.Size(47, 13)
        Me.lblSamples.TabIndex = 305
        Me.lblSamples.Text = "Samples"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBoxIdPart)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.ComboBoxUnit)
        Me.GroupBox2.Controls.Add(Me.CheckBoxSound)
        Me.GroupBox2.Controls.Add(Me.lblUnit)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownLimit)
        Me.GroupBox2.Location = New System.Drawing.Point(14, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(214, 186)
        Me.GroupBox2.TabIndex = 305
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "General"
        '
        'CheckBoxIdPart
        '
        Me.CheckBoxIdPart.AutoSize = True
        Me.CheckBoxIdPart.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBoxIdPart.Location = New System.Drawing.Point(19, 146)
        Me.CheckBoxIdPart.Name = "CheckBoxIdPart"
        Me.CheckBoxIdPart.Size = New System.Drawing.Size(184, 17)
        Me.CheckBoxIdPart.TabIndex = 309
        Me.CheckBoxIdPart.Text = "Use Client Part Number in Journal"
        Me.CheckBoxIdPart.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 13)
        Me.Label2.TabIndex = 308
        Me.Label2.Text = "Limit"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 13)
        Me.Label1.TabIndex = 308
        Me.Label1.Text = "Unit"
        '
        'ComboBoxUnit
        '
        Me.ComboBoxUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxUnit.Location = New System.Drawing.Point(77, 29)
        Me.ComboBoxUnit.Name = "ComboBoxUnit"
        Me.ComboBoxUnit.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxUnit.TabIndex = 307
        '
        'CheckBoxSound
        '
        Me.CheckBoxSound.AutoSize = True
        Me.CheckBoxSound.Location = New System.Drawing.Point(19, 107)
        Me.CheckBoxSound.Name = "CheckBoxSound"
        Me.CheckBoxSound.Size = New System.Drawing.Size(57, 17)
        Me.CheckBoxSound.TabIndex = 306
        Me.CheckBoxSound.Text = "Sound"
        Me.CheckBoxSound.UseVisualStyleBackColor = True
        '
        'lblUnit
        '
        Me.lblUnit.AutoSize = True
        Me.lblUnit.Location = New System.Drawing.Point(142, 68)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Size = New System.Drawing.Size(33, 13)
        Me.lblUnit.TabIndex = 305
        Me.lblUnit.Text = "A/cm"
        '
        'NumericUpDownLimit
        '
        Me.NumericUpDownLimit.DecimalPlaces = 1
        Me.NumericUpDownLimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NumericUpDownLimit.Location = New System.Drawing.Point(77, 66)
        Me.NumericUpDownLimit.Name = "NumericUpDownLimit"
        Me.NumericUpDownLimit.Size = New System.Drawing.Size(59, 20)
        Me.NumericUpDownLimit.TabIndex = 304
        Me.NumericUpDownLimit.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(121, 288)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(59, 23)
        Me.btnCancel.TabIndex = 306
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Settings
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(240, 346)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Settings"
        Me.Text = "Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.NumericUpDownLimit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblWindowSize As System.Windows.Forms.Label
    Friend WithEvents txtLowPassSize As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDownLimit As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblSamples As System.Windows.Forms.Label
    Friend WithEvents lblUnit As System.Windows.Forms.Label
    Friend WithEvents CheckBoxSound As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxUnit As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxIdPart As System.Windows.Forms.CheckBox
End Class
