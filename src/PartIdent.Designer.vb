<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PartIdent
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BxPartIdent = New System.Windows.Forms.GroupBox()
        Me.lblPartNr = New System.Windows.Forms.Label()
        Me.txtPartNr = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.BxPartIdent.SuspendLayout()
        Me.SuspendLayout()
        '
        'BxPartIdent
        '
        Me.BxPartIdent.Controls.Add(Me.lblPartNr)
        Me.BxPartIdent.Controls.Add(Me.txtPartNr)
        Me.BxPartIdent.Location = New System.Drawing.Point(9, 12)
        Me.BxPartIdent.Name = "BxPartIdent"
        Me.BxPartIdent.Size = New System.Drawing.Size(202, 62)
        Me.BxPartIdent.TabIndex = 5
        Me.BxPartIdent.TabStop = False
        Me.BxPartIdent.Text = "Part Identification"
        '
        'lblPartNr
        '
        Me.lblPartNr.AutoSize = True
        Me.lblPartNr.Location = New System.Drawing.Point(16, 31)
        Me.lblPartNr.Name = "lblPartNr"
        Me.lblPartNr.Size = New System.Drawing.Size(36, 13)
        Me.lblPartNr.TabIndex = 1
        Me.lblPartNr.Text = "Part #"
        '
        'txtPartNr
        '
        Me.txtPartNr.Location = New System.Drawing.Point(58, 28)
        Me.txtPartNr.MaxLength = 30
        Me.txtPartNr.Name = "txtPartNr"
        Me.txtPartNr.Size = New System.Drawing.Size(128, 20)
        Me.txtPartNr.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(82, 84)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(54, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'PartIdent
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(222, 119)
        Me.ControlBox = False
        Me.Controls.Add(Me.BxPartIdent)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "PartIdent"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Part Identification"
        Me.BxPartIdent.ResumeLayout(False)
        Me.BxPartIdent.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BxPartIdent As System.Windows.Forms.GroupBox
    Friend WithEvents lblPartNr As System.Windows.Forms.Label
    Friend WithEvents txtPartNr As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
