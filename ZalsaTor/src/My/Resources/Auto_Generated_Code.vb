' Gives typed access to four bitmap resources and to one stored connection-string setting. A
' shared ResourceManager is created on first use and reused for every bitmap lookup, using an
' optional culture that callers can set. Settings are reached through one synchronized shared
' instance. In a Windows Forms build, the first read of that instance also hooks application
' shutdown so settings can be saved on exit.
Namespace My.Resources

	''' <summary>
	'''  A strongly-typed resource class, for looking up localized strings, etc.
	''' </summary>
	<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"), _
	 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
	 Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
	 Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
	Friend Module Resources

		''' <summary>
		''' Stays Nothing until the ResourceManager property is first read, then holds the single
		''' manager that every bitmap property uses.
		''' </summary>
		Private resourceMan As Global.System.Resources.ResourceManager

		''' <summary>
		''' While Nothing, lookups fall back to the current thread's UI culture.
		''' </summary>
		Private resourceCulture As Global.System.Globalization.CultureInfo

		''' <summary>
		'''  Returns the cached ResourceManager instance used by this class.
		''' </summary>
		<Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
		Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
			Get
				If Object.ReferenceEquals(resourceMan, Nothing) Then
					' The base name must match the embedded resource name in this assembly, or
					' GetObject will throw a missing-resource exception.
					Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZalsaTor.Resources", GetType(Resources).Assembly)
					resourceMan = temp
				End If

				Return resourceMan
			End Get

		End Property

		''' <summary>
		'''  Overrides the current thread's CurrentUICulture property for all
		'''  resource lookups using this strongly typed resource class.
		''' </summary>
		<Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
		Friend Property Culture() As Global.System.Globalization.CultureInfo
			Get
				Return resourceCulture
			End Get
			Set(ByVal value As Global.System.Globalization.CultureInfo)
				' The value is shared module-wide, so it affects every later lookup from any
				' caller.
				resourceCulture = value
			End Set

		End Property

		''' <summary>
		'''  Looks up a localized resource of type System.Drawing.Bitmap.
		''' </summary>
		Friend ReadOnly Property Up() As System.Drawing.Bitmap
			Get
				' A missing key yields Nothing, which the cast passes through as Nothing; a stored
				' object that is not a Bitmap makes the cast throw.
				Dim obj As Object = ResourceManager.GetObject("Up", resourceCulture)
				Return CType(obj, System.Drawing.Bitmap)
			End Get
		End Property

		''' <summary>
		'''  Looks up a localized resource of type System.Drawing.Bitmap.
		''' </summary>
		Friend ReadOnly Property Up2() As System.Drawing.Bitmap
			Get
				' Same lookup pattern; the key string must match the resource name exactly.
				Dim obj As Object = ResourceManager.GetObject("Up2", resourceCulture)
				Return CType(obj, System.Drawing.Bitmap)
			End Get
		End Property

		''' <summary>
		'''  Looks up a localized resource of type System.Drawing.Bitmap.
		''' </summary>
		Friend ReadOnly Property Up3() As System.Drawing.Bitmap
			Get
				Dim obj As Object = ResourceManager.GetObject("Up3", resourceCulture)
				Return CType(obj, System.Drawing.Bitmap)
			End Get
		End Property

		''' <summary>
		'''  Looks up a localized resource of type System.Drawing.Bitmap.
		''' </summary>
		Friend ReadOnly Property Up4() As System.Drawing.Bitmap
			Get
				Dim obj As Object = ResourceManager.GetObject("Up4", resourceCulture)
				Return CType(obj, System.Drawing.Bitmap)
			End Get
		End Property
	End Module
End Namespace

Namespace My

	<Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
	 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "11.0.0.0"), _
	 Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
	Partial Friend NotInheritable Class MySettings
		Inherits Global.System.Configuration.ApplicationSettingsBase

		''' <summary>
		''' Built once, when the class is first used; the Synchronized wrapper serializes access to
		''' the settings from multiple threads.
		''' </summary>
		Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
		''' <summary>
		''' Together with the lock object below, ensures the shutdown handler is attached at most
		''' once.
		''' </summary>
		Private Shared addedHandler As Boolean

		Private Shared addedHandlerLockObject As New Object

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
		Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
			' The application-level flag decides whether anything is written at shutdown.
			If My.Application.SaveMySettingsOnExit Then
				My.Settings.Save()
			End If
		End Sub
#End If
#End Region

		Public Shared ReadOnly Property [Default]() As MySettings
			Get

#If _MyType = "WindowsForms" Then
				   ' The outer check skips the lock after the first call. The inner check stops a
				   ' second registration when two threads both pass the outer check.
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

		''' <summary>
		''' Application-scoped, so it has no setter here; the default value applies when
		''' configuration supplies none.
		''' </summary>
		<Global.System.Configuration.ApplicationScopedSettingAttribute(), _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString), _
		 Global.System.Configuration.DefaultSettingValueAttribute("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=C:\BradeRo\Archive1.mdb")> _
		Public ReadOnly Property Archive1ConnectionString() As String
			Get
				' The base indexer looks the value up by name, so this string must stay identical
				' to the property name.
				Return CType(Me("Archive1ConnectionString"), String)
			End Get
		End Property
	End Class
End Namespace

Namespace My
	<Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
	 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
	 Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
	Friend Module MySettingsProperty

		<Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
		Friend ReadOnly Property Settings() As Global.ZalsaTor.My.MySettings
			Get
				' Going through Default means the first My.Settings access also performs the
				' shutdown-handler registration.
				Return Global.ZalsaTor.My.MySettings.Default
			End Get
		End Property
	End Module
End Namespace
