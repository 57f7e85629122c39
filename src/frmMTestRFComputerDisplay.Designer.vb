<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMTestRFComputerDisplay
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMTestRFComputerDisplay))
        Me.lblActual = New System.Windows.Forms.Label()
        Me.lblDAC0 = New System.Windows.Forms.Label()
        Me.lblDAC1 = New System.Windows.Forms.Label()
        Me.hsbDAC0 = New System.Windows.Forms.HScrollBar()
        Me.hsbDAC1 = New System.Windows.Forms.HScrollBar()
        Me.lblDim = New System.Windows.Forms.Label()
        Me.lblPeakN = New System.Windows.Forms.Label()
        Me.lblPeakS = New System.Windows.Forms.Label()
        Me.SFD = New System.Windows.Forms.SaveFileDialog()
        Me.lblDimN = New System.Windows.Forms.Label()
        Me.lblDimS = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisconnectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CsvToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JournalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LimitFlashToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZeroProbeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PeakResetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShortcutsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArrowS = New System.Windows.Forms.PictureBox()
        Me.ArrowN = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ArrowAC = New System.Windows.Forms.PictureBox()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnResetMax = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.ArrowS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArrowN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArrowAC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblActual
        '
        Me.lblActual.BackColor = System.Drawing.Color.Black
        Me.lblActual.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblActual.Font = New System.Drawing.Font("Verdana", 72.0!, System.Drawing.FontStyle.Bold)
        Me.lblActual.ForeColor = System.Drawing.Color.White
        Me.lblActual.Location = New System.Drawing.Point(13, 54)
        Me.lblActual.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblActual.Name = "lblActual"
        Me.lblActual.Size = New System.Drawing.Size(414, 121)
        Me.lblActual.TabIndex = 60
        Me.lblActual.Text = "-200.0"
        Me.lblActual.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDAC0
        '
        Me.lblDAC0.BackColor = System.Drawing.Color.LightPink
        Me.lblDAC0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDAC0.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDAC0.Location = New System.Drawing.Point(1189, 39)
        Me.lblDAC0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDAC0.Name = "lblDAC0"
        Me.lblDAC0.Size = New System.Drawing.Size(159, 24)
        Me.lblDAC0.TabIndex = 64
        Me.lblDAC0.Text = "DAC0"
        '
        'lblDAC1
        '
        Me.lblDAC1.BackColor = System.Drawing.Color.LightGreen
        Me.lblDAC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDAC1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDAC1.Location = New System.Drawing.Point(1189, 80)
        Me.lblDAC1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDAC1.Name = "lblDAC1"
        Me.lblDAC1.Size = New System.Drawing.Size(159, 24)
        Me.lblDAC1.TabIndex = 65
        Me.lblDAC1.Text = "DAC1"
        '
        'hsbDAC0
        '
        Me.hsbDAC0.Location = New System.Drawing.Point(1189, 64)
        Me.hsbDAC0.Maximum = 109
        Me.hsbDAC0.Name = "hsbDAC0"
        Me.hsbDAC0.Size = New System.Drawing.Size(160, 16)
        Me.hsbDAC0.TabIndex = 66
        '
        'hsbDAC1
        '
        Me.hsbDAC1.Location = New System.Drawing.Point(1189, 104)
        Me.hsbDAC1.Maximum = 109
        Me.hsbDAC1.Name = "hsbDAC1"
        Me.hsbDAC1.Size = New System.Drawing.Size(160, 16)
        Me.hsbDAC1.TabIndex = 67
        '
        'lblDim
        '
        Me.lblDim.AutoSize = True
        Me.lblDim.BackColor = System.Drawing.Color.Black
        Me.lblDim.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblDim.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Bold)
        Me.lblDim.ForeColor = System.Drawing.Color.White
        Me.lblDim.Location = New System.Drawing.Point(412, 125)
        Me.lblDim.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDim.Name = "lblDim"
        Me.lblDim.Size = New System.Drawing.Size(106, 32)
        Me.lblDim.TabIndex = 94
        Me.lblDim.Text = "Gauss"
        '
        'lblPeakN
        '
        Me.lblPeakN.BackColor = System.Drawing.Color.Black
        Me.lblPeakN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPeakN.Font = New System.Drawing.Font("Verdana", 40.0!, System.Drawing.FontStyle.Bold)
        Me.lblPeakN.ForeColor = System.Drawing.Color.Red
        Me.lblPeakN.Location = New System.Drawing.Point(132, 194)
        Me.lblPeakN.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPeakN.Name = "lblPeakN"
        Me.lblPeakN.Size = New System.Drawing.Size(266, 87)
        Me.lblPeakN.TabIndex = 98
        Me.lblPeakN.Text = "-200.0"
        Me.lblPeakN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPeakS
        '
        Me.lblPeakS.BackColor = System.Drawing.Color.Black
        Me.lblPeakS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPeakS.Font = New System.Drawing.Font("Verdana", 40.0!, System.Drawing.FontStyle.Bold)
        Me.lblPeakS.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblPeakS.Location = New System.Drawing.Point(132, 261)
        Me.lblPeakS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPeakS.Name = "lblPeakS"
        Me.lblPeakS.Size = New System.Drawing.Size(266, 87)
        Me.lblPeakS.TabIndex = 99
        Me.lblPeakS.Text = "-200.0"
        Me.lblPeakS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDimN
        '
        Me.lblDimN.AutoSize = True
        Me.lblDimN.BackColor = System.Drawing.Color.Black
        Me.lblDimN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblDimN.Font = New System.Drawing.Font("Verdana", 16.0!, System.Drawing.FontStyle.Bold)
        Me.lblDimN.ForeColor = System.Drawing.Color.Red
        Me.lblDimN.Location = New System.Drawing.Point(386, 237)
        Me.lblDimN.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDimN.Name = "lblDimN"
        Me.lblDimN.Size = New System.Drawing.Size(87, 26)
        Me.lblDimN.TabIndex = 118
        Me.lblDimN.Text = "Gauss"
        '
        'lblDimS
        '
        Me.lblDimS.AutoSize = True
        Me.lblDimS.BackColor = System.Drawing.Color.Black
        Me.lblDimS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblDimS.Font = New System.Drawing.Font("Verdana", 16.0!, System.Drawing.FontStyle.Bold)
        Me.lblDimS.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblDimS.Location = New System.Drawing.Point(386, 304)
        Me.lblDimS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDimS.Name = "lblDimS"
        Me.lblDimS.Size = New System.Drawing.Size(87, 26)
        Me.lblDimS.TabIndex = 118
        Me.lblDimS.Text = "Gauss"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ViewToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(534, 24)
        Me.MenuStrip1.TabIndex = 304
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectToolStripMenuItem, Me.DisconnectToolStripMenuItem, Me.SaveToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ConnectToolStripMenuItem
        '
        Me.ConnectToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.ConnectToolStripMenuItem.Name = "ConnectToolStripMenuItem"
        Me.ConnectToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.ConnectToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.ConnectToolStripMenuItem.Text = "Connect"
        '
        'DisconnectToolStripMenuItem
        '
        Me.DisconnectToolStripMenuItem.Name = "DisconnectToolStripMenuItem"
        Me.DisconnectToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.DisconnectToolStripMenuItem.Text = "Disconnect"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExcelToolStripMenuItem, Me.CsvToolStripMenuItem})
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.SaveToolStripMenuItem.Text = "Export"
        '
        'ExcelToolStripMenuItem
        '
        Me.ExcelToolStripMenuItem.Name = "ExcelToolStripMenuItem"
        Me.ExcelToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.ExcelToolStripMenuItem.Text = "Open in Excel"
        '
        'CsvToolStripMenuItem
        '
        Me.CsvToolStripMenuItem.Name = "CsvToolStripMenuItem"
        Me.CsvToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.CsvToolStripMenuItem.Text = "Save as *.csv"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JournalToolStripMenuItem, Me.LimitFlashToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.J), System.Windows.Forms.Keys)
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ViewToolStripMenuItem.Text = "View"
        '
        'JournalToolStripMenuItem
        '
        Me.JournalToolStripMenuItem.Name = "JournalToolStripMenuItem"
        Me.JournalToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.JournalToolStripMenuItem.Text = "Journal"
        '
        'LimitFlashToolStripMenuItem
        '
        Me.LimitFlashToolStripMenuItem.Name = "LimitFlashToolStripMenuItem"
        Me.LimitFlashToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.LimitFlashToolStripMenuItem.Text = "Limit Indicator"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZeroProbeToolStripMenuItem, Me.PeakResetToolStripMenuItem, Me.SettingsWindowToolStripMenuItem})
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'ZeroProbeToolStripMenuItem
        '
        Me.ZeroProbeToolStripMenuItem.Name = "ZeroProbeToolStripMenuItem"
        Me.ZeroProbeToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.ZeroProbeToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ZeroProbeToolStripMenuItem.Text = "Zero Probe"
        '
        'PeakResetToolStripMenuItem
        '
        Me.PeakResetToolStripMenuItem.Name = "PeakResetToolStripMenuItem"
        Me.PeakResetToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.PeakResetToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.PeakResetToolStripMenuItem.Text = "Peak Reset"
        '
        'SettingsWindowToolStripMenuItem
        '
        Me.SettingsWindowToolStripMenuItem.Name = "SettingsWindowToolStripMenuItem"
        Me.SettingsWindowToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.SettingsWindowToolStripMenuItem.Text = "Settings"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShortcutsToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem1.Text = "?"
        '
        'ShortcutsToolStripMenuItem
        '
        Me.ShortcutsToolStripMenuItem.Name = "ShortcutsToolStripMenuItem"
        Me.ShortcutsToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ShortcutsToolStripMenuItem.Text = "Shortcuts"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ArrowS
        '
        Me.ArrowS.BackColor = System.Drawing.Color.Black
        Me.ArrowS.Cursor = System.Windows.Forms.Cursors.Default
        Me.ArrowS.Image = CType(resources.GetObject("ArrowS.Image"), System.Drawing.Image)
        Me.ArrowS.Location = New System.Drawing.Point(480, 304)
        Me.ArrowS.Name = "ArrowS"
        Me.ArrowS.Size = New System.Drawing.Size(38, 27)
        Me.ArrowS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ArrowS.TabIndex = 122
        Me.ArrowS.TabStop = False
        '
        'ArrowN
        '
        Me.ArrowN.BackColor = System.Drawing.Color.Black
        Me.ArrowN.Cursor = System.Windows.Forms.Cursors.Default
        Me.ArrowN.Image = CType(resources.GetObject("ArrowN.Image"), System.Drawing.Image)
        Me.ArrowN.Location = New System.Drawing.Point(480, 237)
        Me.ArrowN.Name = "ArrowN"
        Me.ArrowN.Size = New System.Drawing.Size(38, 27)
        Me.ArrowN.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ArrowN.TabIndex = 121
        Me.ArrowN.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Black
        Me.PictureBox2.Location = New System.Drawing.Point(-2, 23)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(548, 395)
        Me.PictureBox2.TabIndex = 120
        Me.PictureBox2.TabStop = False
        '
        'ArrowAC
        '
        Me.ArrowAC.BackColor = System.Drawing.Color.Black
        Me.ArrowAC.Cursor = System.Windows.Forms.Cursors.Default
        Me.ArrowAC.Image = My.Resources.ArrowAC
        Me.ArrowAC.Location = New System.Drawing.Point(480, 237)
        Me.ArrowAC.Name = "ArrowAC"
        Me.ArrowAC.Size = New System.Drawing.Size(38, 27)
        Me.ArrowAC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ArrowAC.TabIndex = 312
        Me.ArrowAC.TabStop = False
        Me.ArrowAC.Visible = False
        '
        'lblMode
        '
        Me.lblMode.AutoSize = True
        Me.lblMode.BackColor = System.Drawing.Color.Black
        Me.lblMode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMode.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Bold)
        Me.lblMode.ForeColor = System.Drawing.Color.Yellow
        Me.lblMode.Location = New System.Drawing.Point(412, 93)
        Me.lblMode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(95, 32)
        Me.lblMode.TabIndex = 94
        Me.lblMode.Text = "PEAK"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Black
        Me.PictureBox1.Image = My.Resources.Logo_Velsatia_Magnetic_jpg_druck
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(353, 366)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(181, 34)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 309
        Me.PictureBox1.TabStop = False
        '
        'btnResetMax
        '
        Me.btnResetMax.AutoSize = True
        Me.btnResetMax.BackColor = System.Drawing.Color.Black
        Me.btnResetMax.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnResetMax.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnResetMax.FlatAppearance.BorderSize = 0
        Me.btnResetMax.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnResetMax.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.btnResetMax.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnResetMax.Image = My.Resources.reset_mm
        Me.btnResetMax.Location = New System.Drawing.Point(22, 207)
        Me.btnResetMax.Name = "btnResetMax"
        Me.btnResetMax.Size = New System.Drawing.Size(131, 131)
        Me.btnResetMax.TabIndex = 308
        Me.btnResetMax.UseVisualStyleBackColor = False
        '
        'frmMTestRFComputerDisplay
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(534, 402)
        Me.Controls.Add(Me.ArrowAC)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnResetMax)
        Me.Controls.Add(Me.ArrowS)
        Me.Controls.Add(Me.ArrowN)
        Me.Controls.Add(Me.lblMode)
        Me.Controls.Add(Me.lblDim)
        Me.Controls.Add(Me.lblActual)
        Me.Controls.Add(Me.lblDimS)
        Me.Controls.Add(Me.lblDimN)
        Me.Controls.Add(Me.lblPeakS)
        Me.Controls.Add(Me.lblPeakN)
        Me.Controls.Add(Me.hsbDAC1)
        Me.Controls.Add(Me.hsbDAC0)
        Me.Controls.Add(Me.lblDAC1)
        Me.Controls.Add(Me.lblDAC0)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMTestRFComputerDisplay"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Field indicator"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.ArrowS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArrowN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArrowAC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblActual As System.Windows.Forms.Label
    Friend WithEvents lblDAC0 As System.Windows.Forms.Label
    Friend WithEvents lblDAC1 As System.Windows.Forms.Label
    Friend WithEvents hsbDAC0 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbDAC1 As System.Windows.Forms.HScrollBar
    Friend WithEvents lblDim As System.Windows.Forms.Label
    Friend WithEvents lblPeakN As System.Windows.Forms.Label
    Friend WithEvents lblPeakS As System.Windows.Forms.Label
    Friend WithEvents SFD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblDimN As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblDimS As System.Windows.Forms.Label
    Friend WithEvents ArrowN As System.Windows.Forms.PictureBox
    Friend WithEvents ArrowS As System.Windows.Forms.PictureBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShortcutsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsWindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisconnectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JournalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CsvToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZeroProbeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LimitFlashToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArrowAC As System.Windows.Forms.PictureBox
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents PeakResetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnResetMax As System.Windows.Forms.Button
End Class
