Option Strict On
Option Explicit On


Namespace My.Resources
	
	<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
	 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
	 Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
	 Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
	Friend Module Resources
		
		Private resourceMan As Global.System.Resources.ResourceManager
		
		Private resourceCulture As Global.System.Globalization.CultureInfo
		
		'<summary>
		'  Returns the cached ResourceManager instance used by this class.
		'</summary>
		<Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
			Get
				If Object.ReferenceEquals(resourceMan, Nothing) Then
					Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("SuperbarMonitorBattery.Resources", GetType(Resources).Assembly)
					resourceMan = temp
				End If
				Return resourceMan
			End Get
		End Property
		
		'<summary>
		'  Overrides the current thread's CurrentUICulture property for all
		'  resource lookups using this strongly typed resource class.
		'</summary>
		<Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Friend Property Culture() As Global.System.Globalization.CultureInfo
			Get
				Return resourceCulture
			End Get
			Set
				resourceCulture = value
			End Set
		End Property
		
		Friend ReadOnly Property _04B_03__() As Byte()
			Get
				Dim obj As Object = ResourceManager.GetObject("_04B_03__", resourceCulture)
				Return CType(obj,Byte())
			End Get
		End Property
		
		Friend ReadOnly Property _80x15() As System.Drawing.Bitmap
			Get
				Dim obj As Object = ResourceManager.GetObject("_80x15", resourceCulture)
				Return CType(obj,System.Drawing.Bitmap)
			End Get
		End Property
		
		Friend ReadOnly Property ac() As System.Drawing.Icon
			Get
				Dim obj As Object = ResourceManager.GetObject("ac", resourceCulture)
				Return CType(obj,System.Drawing.Icon)
			End Get
		End Property
		
		Friend ReadOnly Property batt100() As System.Drawing.Icon
			Get
				Dim obj As Object = ResourceManager.GetObject("batt100", resourceCulture)
				Return CType(obj,System.Drawing.Icon)
			End Get
		End Property
		
		Friend ReadOnly Property battac() As System.Drawing.Icon
			Get
				Dim obj As Object = ResourceManager.GetObject("battac", resourceCulture)
				Return CType(obj,System.Drawing.Icon)
			End Get
		End Property
		
		Friend ReadOnly Property cclizenz() As System.Drawing.Bitmap
			Get
				Dim obj As Object = ResourceManager.GetObject("cclizenz", resourceCulture)
				Return CType(obj,System.Drawing.Bitmap)
			End Get
		End Property
		
		Friend ReadOnly Property netz() As System.Drawing.Icon
			Get
				Dim obj As Object = ResourceManager.GetObject("netz", resourceCulture)
				Return CType(obj,System.Drawing.Icon)
			End Get
		End Property
		
		Friend ReadOnly Property ohneakku() As System.Drawing.Icon
			Get
				Dim obj As Object = ResourceManager.GetObject("ohneakku", resourceCulture)
				Return CType(obj,System.Drawing.Icon)
			End Get
		End Property
		
		Friend ReadOnly Property programm() As System.Drawing.Icon
			Get
				Dim obj As Object = ResourceManager.GetObject("programm", resourceCulture)
				Return CType(obj,System.Drawing.Icon)
			End Get
		End Property
		
		Friend ReadOnly Property unbekannt() As System.Drawing.Icon
			Get
				Dim obj As Object = ResourceManager.GetObject("unbekannt", resourceCulture)
				Return CType(obj,System.Drawing.Icon)
			End Get
		End Property
	End Module
End Namespace
