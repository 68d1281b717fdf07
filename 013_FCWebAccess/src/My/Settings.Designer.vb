Option Strict On
Option Explicit On

Namespace My

	<Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
	 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "12.0.0.0"), _
	 Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
	Partial Friend NotInheritable Class MySettings
		Inherits Global.System.Configuration.ApplicationSettingsBase

		Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

#Region "My.Settings 自動保存機能"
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

		<Global.System.Configuration.UserScopedSettingAttribute(), _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.Configuration.DefaultSettingValueAttribute("False")> _
		Public Property isS3() As Boolean
			Get
				Return CType(Me("isS3"), Boolean)
			End Get
			Set(ByVal value As Boolean)
				Me("isS3") = value
			End Set
		End Property

		''' <summary>Base URL of the vendor server (MainAction.ReadUploadURL); blank: the vendor's host.</summary>
		<Global.System.Configuration.ApplicationScopedSettingAttribute(), _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.Configuration.DefaultSettingValueAttribute("")> _
		Public ReadOnly Property WebUrl() As String
			Get
				Return CType(Me("WebUrl"), String)
			End Get
		End Property

		''' <summary>Another S3 endpoint for S3Upload (blank: AWS).</summary>
		<Global.System.Configuration.ApplicationScopedSettingAttribute(), _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.Configuration.DefaultSettingValueAttribute("")> _
		Public ReadOnly Property S3ServiceURL() As String
			Get
				Return CType(Me("S3ServiceURL"), String)
			End Get
		End Property

		''' <summary>Path-style bucket addressing at the S3ServiceURL endpoint.</summary>
		<Global.System.Configuration.ApplicationScopedSettingAttribute(), _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.Configuration.DefaultSettingValueAttribute("False")> _
		Public ReadOnly Property S3ForcePathStyle() As Boolean
			Get
				Return CType(Me("S3ForcePathStyle"), Boolean)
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
		Friend ReadOnly Property Settings() As Global.FCWebAccess.My.MySettings
			Get
				Return Global.FCWebAccess.My.MySettings.Default
			End Get
		End Property
	End Module
End Namespace
