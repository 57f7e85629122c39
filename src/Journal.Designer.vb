<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Journal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Journal))
        Me.DataList = New System.Windows.Forms.ListView()
        Me.Nr = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ClientNr = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.MaxN = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.MaxS = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.MaxAC = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Current = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Unit = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Mode = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Date_Time = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.btnClearAll = New System.Windows.Forms.Button()
        Me.btnClearOne = New System.Windows.Forms.Button()
        Me.BtnNote = New System.Windows.Forms.Button()
        Me.BtnClearLast = New System.Windows.Forms.Button()
        Me.BTN_OpenInXLS = New System.Windows.Forms.Button()
        Me.BTN_Save2CSV = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'DataList
        '
        Me.DataList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Nr, Me.ClientNr, Me.MaxN, Me.MaxS, Me.MaxAC, Me.Current, Me.Unit, Me.Mode, Me.Date_Time})
        Me.DataList.FullRowSelect = True
        Me.DataList.GridLines = True
        Me.DataList.HideSelection = False
        resources.ApplyResources(Me.DataList, "DataList")
        Me.DataList.MultiSelect = False
        Me.DataList.Name = "DataList"
        Me.DataList.TabStop = False
        Me.DataList.UseCompatibleStateImageBehavior = False
        Me.DataList.View = System.Windows.Forms.View.Details
        '
        'Nr
        '
        resources.ApplyResources(Me.Nr, "Nr")
        '
        'ClientNr
        '
        resources.ApplyResources(Me.ClientNr, "ClientNr")
        '
        'MaxN
        '
        resources.ApplyResources(Me.MaxN, "MaxN")
        '
        'MaxS
        '
        resources.ApplyResources(Me.MaxS, "MaxS")
        '
        'MaxAC
        '
        resources.ApplyResources(Me.MaxAC, "MaxAC")
        '
        'Current
        '
        resources.ApplyResources(Me.Current, "Current")
        '
        'Unit
        '
        Me.Unit.Tag = ""
        resources.ApplyResources(Me.Unit, "Unit")
        '
        'Mode
        '
        resources.ApplyResources(Me.Mode, "Mode")
        '
        'Date_Time
        '
        resources.ApplyResources(Me.Date_Time, "Date_Time")
        '
        'btnClearAll
        '
        resources.ApplyResources(Me.btnClearAll, "btnClearAll")
        Me.btnClearAll.Name = "btnClearAll"
        Me.btnClearAll.TabStop = False
        Me.btnClearAll.UseVisualStyleBackColor = True
        '
        'btnClearOne
        '
        resources.ApplyResources(Me.btnClearOne, "btnClearOne")
        Me.btnClearOne.Name = "btnClearOne"
        Me.btnClearOne.TabStop = False
        Me.btnClearOne.UseVisualStyleBackColor = True
        '
        'BtnNote
        '
        Me.BtnNote.CausesValidation = False
        resources.ApplyResources(Me.BtnNote, "BtnNote")
        Me.BtnNote.Name = "BtnNote"
        Me.BtnNote.TabStop = False
        Me.BtnNote.UseVisualStyleBackColor = True
        '
        'BtnClearLast
        '
        resources.ApplyResources(Me.BtnClearLast, "BtnClearLast")
        Me.BtnClearLast.Name = "BtnClearLast"
        Me.BtnClearLast.TabStop = False
        Me.BtnClearLast.UseVisualStyleBackColor = True
        '
        'BTN_OpenInXLS
        '
        resources.ApplyResources(Me.BTN_OpenInXLS, "BTN_OpenInXLS")
        Me.BTN_OpenInXLS.CausesValidation = False
        Me.BTN_OpenInXLS.Name = "BTN_OpenInXLS"
        Me.BTN_OpenInXLS.TabStop = False
        Me.BTN_OpenInXLS.UseVisualStyleBackColor = True
        '
        'BTN_Save2CSV
        '
        resources.ApplyResources(Me.BTN_Save2CSV, "BTN_Save2CSV")
        Me.BTN_Save2CSV.CausesValidation = False
        Me.BTN_Save2CSV.Name = "BTN_Save2CSV"
        Me.BTN_Save2CSV.TabStop = False
        Me.BTN_Save2CSV.UseVisualStyleBackColor = True
        '
        'Journal
        '
        Me.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.CausesValidation = False
        Me.ControlBox = False
        Me.Controls.Add(Me.BTN_Save2CSV)
        Me.Controls.Add(Me.BTN_OpenInXLS)
        Me.Controls.Add(Me.BtnNote)
        Me.Controls.Add(Me.BtnClearLast)
        Me.Controls.Add(Me.btnClearOne)
        Me.Controls.Add(Me.btnClearAll)
        Me.Controls.Add(Me.DataList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = Global.Fieldindicator.My.MySettings.Default.JournalLocation
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Journal"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DataList As ListView
    Friend WithEvents Nr As ColumnHeader
    Friend WithEvents MaxN As ColumnHeader
    Friend WithEvents MaxS As ColumnHeader
    Friend WithEvents Current As ColumnHeader
    Friend WithEvents Date_Time As ColumnHeader
    Friend WithEvents btnClearAll As Button
    Friend WithEvents btnClearOne As Button
    Friend WithEvents Unit As ColumnHeader
    Friend WithEvents ClientNr As ColumnHeader
    Friend WithEvents MaxAC As ColumnHeader
    Friend WithEvents Mode As ColumnHeader
    Friend WithEvents BtnNote As Button
    Friend WithEvents BtnClearLast As Button
    Friend WithEvents BTN_OpenInXLS As Button
    Friend WithEvents BTN_Save2CSV As Button
End Class
