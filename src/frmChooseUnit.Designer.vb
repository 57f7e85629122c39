Partial Class frmChooseUnit
    Inherits System.Windows.Forms.Form

    Friend WithEvents BtnA As Button
    Friend WithEvents BtnG As Button
    Friend WithEvents BtnT As Button

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChooseUnit))
        Me.BtnA = New System.Windows.Forms.Button()
        Me.BtnG = New System.Windows.Forms.Button()
        Me.BtnT = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'BtnA
        '
        resources.ApplyResources(Me.BtnA, "BtnA")
        Me.BtnA.Name = "BtnA"
        Me.BtnA.UseVisualStyleBackColor = True
        '
        'BtnG
        '
        resources.ApplyResources(Me.BtnG, "BtnG")
        Me.BtnG.Name = "BtnG"
        Me.BtnG.UseMnemonic = False
        Me.BtnG.UseVisualStyleBackColor = True
        '
        'BtnT
        '
        resources.ApplyResources(Me.BtnT, "BtnT")
        Me.BtnT.Name = "BtnT"
        Me.BtnT.UseMnemonic = False
        Me.BtnT.UseVisualStyleBackColor = True
        '
        'frmChooseUnit
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.BtnT)
        Me.Controls.Add(Me.BtnG)
        Me.Controls.Add(Me.BtnA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChooseUnit"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
