'------------------------------------------------------------------------------
' The project's user settings (My.Settings), as Settings.settings lists them.
'------------------------------------------------------------------------------

Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        ' Mono writes a setting that was never set as empty, so each one is set to its value first.
        Public Overrides Sub Save()
            For Each Setting As Global.System.Configuration.SettingsProperty In Me.Properties
                Me(Setting.Name) = Me(Setting.Name)
            Next
            MyBase.Save()
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
#If _MyType = "WindowsForms" Then
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property


        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("100")> _
        Public Property DesignLife() As String
            Get
                Return CType(Me("DesignLife"), String)
            End Get
            Set(ByVal value As String)
                Me("DesignLife") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property Mannings12() As Boolean
            Get
                Return CType(Me("Mannings12"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Mannings12") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property Mannings20() As Boolean
            Get
                Return CType(Me("Mannings20"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Mannings20") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("7")> _
        Public Property pH() As String
            Get
                Return CType(Me("pH"), String)
            End Get
            Set(ByVal value As String)
                Me("pH") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("2500")> _
        Public Property Resistivity() As String
            Get
                Return CType(Me("Resistivity"), String)
            End Get
            Set(ByVal value As String)
                Me("Resistivity") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("2000")> _
        Public Property Chlorides() As String
            Get
                Return CType(Me("Chlorides"), String)
            End Get
            Set(ByVal value As String)
                Me("Chlorides") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("1500")> _
        Public Property Sulfates() As String
            Get
                Return CType(Me("Sulfates"), String)
            End Get
            Set(ByVal value As String)
                Me("Sulfates") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("36")> _
        Public Property Diameter() As String
            Get
                Return CType(Me("Diameter"), String)
            End Get
            Set(ByVal value As String)
                Me("Diameter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property StructuralCheck() As Boolean
            Get
                Return CType(Me("StructuralCheck"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("StructuralCheck") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("Rigid Pavement")> _
        Public Property CoverType() As String
            Get
                Return CType(Me("CoverType"), String)
            End Get
            Set(ByVal value As String)
                Me("CoverType") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property CoverMin() As String
            Get
                Return CType(Me("CoverMin"), String)
            End Get
            Set(ByVal value As String)
                Me("CoverMin") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property CoverMax() As String
            Get
                Return CType(Me("CoverMax"), String)
            End Get
            Set(ByVal value As String)
                Me("CoverMax") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ProjectName() As String
            Get
                Return CType(Me("ProjectName"), String)
            End Get
            Set(ByVal value As String)
                Me("ProjectName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FMNumber() As String
            Get
                Return CType(Me("FMNumber"), String)
            End Get
            Set(ByVal value As String)
                Me("FMNumber") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SectionNumber() As String
            Get
                Return CType(Me("SectionNumber"), String)
            End Get
            Set(ByVal value As String)
                Me("SectionNumber") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property StructureNumber() As String
            Get
                Return CType(Me("StructureNumber"), String)
            End Get
            Set(ByVal value As String)
                Me("StructureNumber") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property County() As String
            Get
                Return CType(Me("County"), String)
            End Get
            Set(ByVal value As String)
                Me("County") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Station() As String
            Get
                Return CType(Me("Station"), String)
            End Get
            Set(ByVal value As String)
                Me("Station") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Designer() As String
            Get
                Return CType(Me("Designer"), String)
            End Get
            Set(ByVal value As String)
                Me("Designer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property BoringNumberLocation() As String
            Get
                Return CType(Me("BoringNumberLocation"), String)
            End Get
            Set(ByVal value As String)
                Me("BoringNumberLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        Public Property ReportDate() As Date
            Get
                Return CType(Me("ReportDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("ReportDate") = value
            End Set
        End Property

        ' Printer and Page last for the session and are not saved: Mono serializes neither
        ' PrinterSettings nor PageSettings into user.config.
        Private _Printer As Global.System.Drawing.Printing.PrinterSettings
        Private _Page As Global.System.Drawing.Printing.PageSettings

        Public Property Printer() As Global.System.Drawing.Printing.PrinterSettings
            Get
                If _Printer Is Nothing Then _Printer = New Global.System.Drawing.Printing.PrinterSettings()
                Return _Printer
            End Get
            Set(ByVal value As Global.System.Drawing.Printing.PrinterSettings)
                _Printer = value
            End Set
        End Property

        Public Property Page() As Global.System.Drawing.Printing.PageSettings
            Get
                If _Page Is Nothing Then _Page = New Global.System.Drawing.Printing.PageSettings()
                Return _Page
            End Get
            Set(ByVal value As Global.System.Drawing.Printing.PageSettings)
                _Page = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("6")> _
        Public Property SacksofCement() As String
            Get
                Return CType(Me("SacksofCement"), String)
            End Get
            Set(ByVal value As String)
                Me("SacksofCement") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("15")> _
        Public Property WaterRatio() As String
            Get
                Return CType(Me("WaterRatio"), String)
            End Get
            Set(ByVal value As String)
                Me("WaterRatio") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.CSLE.My.MySettings
            Get
                Return Global.CSLE.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
