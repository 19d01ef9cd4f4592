Option Strict On
Option Explicit On


Namespace My
	
	<Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
	 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"),  _
	 Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
	Partial Friend NotInheritable Class MySettings
		Inherits Global.System.Configuration.ApplicationSettingsBase
		
		Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings),MySettings)
		
#Region "Automatische Speicherfunktion My.Settings"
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
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
		Public Property chbDisableSidebar() As Boolean
			Get
				Return CType(Me("chbDisableSidebar"),Boolean)
			End Get
			Set
				Me("chbDisableSidebar") = value
			End Set
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
		Public Property chbDisableAero() As Boolean
			Get
				Return CType(Me("chbDisableAero"),Boolean)
			End Get
			Set
				Me("chbDisableAero") = value
			End Set
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
		Public Property rbDefaultbatterylevels() As Boolean
			Get
				Return CType(Me("rbDefaultbatterylevels"),Boolean)
			End Get
			Set
				Me("rbDefaultbatterylevels") = value
			End Set
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
		Public Property udbCriticalbatterylevel() As Decimal
			Get
				Return CType(Me("udbCriticalbatterylevel"),Decimal)
			End Get
			Set
				Me("udbCriticalbatterylevel") = value
			End Set
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("30")>  _
		Public Property udbLowbatterylevel() As Decimal
			Get
				Return CType(Me("udbLowbatterylevel"),Decimal)
			End Get
			Set
				Me("udbLowbatterylevel") = value
			End Set
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
		Public Property cbo_overlayicon_ac() As Integer
			Get
				Return CType(Me("cbo_overlayicon_ac"),Integer)
			End Get
			Set
				Me("cbo_overlayicon_ac") = value
			End Set
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
		Public Property cbo_overlayicon_ba() As Integer
			Get
				Return CType(Me("cbo_overlayicon_ba"),Integer)
			End Get
			Set
				Me("cbo_overlayicon_ba") = value
			End Set
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
		Public Property color_fg() As Global.System.Drawing.Color
			Get
				Return CType(Me("color_fg"),Global.System.Drawing.Color)
			End Get
			Set
				Me("color_fg") = value
			End Set
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("Transparent")>  _
		Public Property color_bg() As Global.System.Drawing.Color
			Get
				Return CType(Me("color_bg"),Global.System.Drawing.Color)
			End Get
			Set
				Me("color_bg") = value
			End Set
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
		Public Property chb_trans_bg() As Boolean
			Get
				Return CType(Me("chb_trans_bg"),Boolean)
			End Get
			Set
				Me("chb_trans_bg") = value
			End Set
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
		Public Property chb_trans_fg() As Boolean
			Get
				Return CType(Me("chb_trans_fg"),Boolean)
			End Get
			Set
				Me("chb_trans_fg") = value
			End Set
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
		Public Property rbCustombatterylevels() As Boolean
			Get
				Return CType(Me("rbCustombatterylevels"),Boolean)
			End Get
			Set
				Me("rbCustombatterylevels") = value
			End Set
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
		Public Property cbo_mini() As Boolean
			Get
				Return CType(Me("cbo_mini"),Boolean)
			End Get
			Set
				Me("cbo_mini") = value
			End Set
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
		Public Property cbo_autostart() As Boolean
			Get
				Return CType(Me("cbo_autostart"),Boolean)
			End Get
			Set
				Me("cbo_autostart") = value
			End Set
		End Property
	End Class
End Namespace

Namespace My
	
	<Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
	 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
	 Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
	Friend Module MySettingsProperty
		
		<Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
		Friend ReadOnly Property Settings() As Global.SuperbarMonitorBattery.My.MySettings
			Get
				Return Global.SuperbarMonitorBattery.My.MySettings.Default
			End Get
		End Property
	End Module
End Namespace
