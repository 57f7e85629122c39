Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Class de
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Fieldindicator.de", GetType(de).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Connect ähnelt.
        '''</summary>
        Friend Shared ReadOnly Property ConnectToolStripMenuItem_Name() As String
            Get
                Return ResourceManager.GetString("ConnectToolStripMenuItem.Name", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die CSV-Export ähnelt.
        '''</summary>
        Friend Shared ReadOnly Property CsvExportToolStripMenuItem_Name() As String
            Get
                Return ResourceManager.GetString("CsvExportToolStripMenuItem.Name", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Disconnect ähnelt.
        '''</summary>
        Friend Shared ReadOnly Property DisconnectToolStripMenuItem_Name() As String
            Get
                Return ResourceManager.GetString("DisconnectToolStripMenuItem.Name", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Excel-Export ähnelt.
        '''</summary>
        Friend Shared ReadOnly Property ExcelExportToolStripMenuItem_Name() As String
            Get
                Return ResourceManager.GetString("ExcelExportToolStripMenuItem.Name", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Exit ähnelt.
        '''</summary>
        Friend Shared ReadOnly Property ExitToolStripMenuItem_Name() As String
            Get
                Return ResourceManager.GetString("ExitToolStripMenuItem.Name", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die File ähnelt.
        '''</summary>
        Friend Shared ReadOnly Property FileToolStripMenuItem_Name() As String
            Get
                Return ResourceManager.GetString("FileToolStripMenuItem.Name", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Help ähnelt.
        '''</summary>
        Friend Shared ReadOnly Property HelpToolStripMenuItem_Name() As String
            Get
                Return ResourceManager.GetString("HelpToolStripMenuItem.Name", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Journal ähnelt.
        '''</summary>
        Friend Shared ReadOnly Property JournalToolStripMenuItem_Name() As String
            Get
                Return ResourceManager.GetString("JournalToolStripMenuItem.Name", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Limit Indicator ähnelt.
        '''</summary>
        Friend Shared ReadOnly Property LimitIndicatorToolStripMenuItem_Name() As String
            Get
                Return ResourceManager.GetString("LimitIndicatorToolStripMenuItem.Name", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die PeakReset ähnelt.
        '''</summary>
        Friend Shared ReadOnly Property PeakResetToolStripMenuItem_Name() As String
            Get
                Return ResourceManager.GetString("PeakResetToolStripMenuItem.Name", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Save ähnelt.
        '''</summary>
        Friend Shared ReadOnly Property SaveToolStripMenuItem_Name() As String
            Get
                Return ResourceManager.GetString("SaveToolStripMenuItem.Name", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Settings ähnelt.
        '''</summary>
        Friend Shared ReadOnly Property SettingsToolStripMenuItem_Name() As String
            Get
                Return ResourceManager.GetString("SettingsToolStripMenuItem.Name", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Settings Window ähnelt.
        '''</summary>
        Friend Shared ReadOnly Property SettingsWindowToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("SettingsWindowToolStripMenuItem", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die View ähnelt.
        '''</summary>
        Friend Shared ReadOnly Property ViewToolStripMenuItem_Name() As String
            Get
                Return ResourceManager.GetString("ViewToolStripMenuItem.Name", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Zero Probe ähnelt.
        '''</summary>
        Friend Shared ReadOnly Property ZeroProbeToolStripMenuItem_Name() As String
            Get
                Return ResourceManager.GetString("ZeroProbeToolStripMenuItem.Name", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
