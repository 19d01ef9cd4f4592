Option Strict On
Option Explicit On

Namespace My

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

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

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property cbo_autostart() As Boolean
            Get
                Return CType(Me("cbo_autostart"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("cbo_autostart") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property cbo_overlayicon() As Integer
            Get
                Return CType(Me("cbo_overlayicon"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("cbo_overlayicon") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Transparent")> _
        Public Property color_bg() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_bg"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_bg") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Black")> _
        Public Property color_fg() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_fg"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_fg") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property chb_trans_bg() As Boolean
            Get
                Return CType(Me("chb_trans_bg"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("chb_trans_bg") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property chb_trans_fg() As Boolean
            Get
                Return CType(Me("chb_trans_fg"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("chb_trans_fg") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("90")> _
        Public Property udbcriticalcpu() As Decimal
            Get
                Return CType(Me("udbcriticalcpu"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("udbcriticalcpu") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("75")> _
        Public Property udbhighcpu() As Decimal
            Get
                Return CType(Me("udbhighcpu"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("udbhighcpu") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("4")> _
        Public Property tbinterval() As String
            Get
                Return CType(Me("tbinterval"), String)
            End Get
            Set(ByVal value As String)
                Me("tbinterval") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property cbo_drive() As Integer
            Get
                Return CType(Me("cbo_drive"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("cbo_drive") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.My.MySettings
            Get
                Return Global.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
