Option Strict On
Option Explicit On


Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "12.0.0.0"), _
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

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:18080/assignpro/")> _
        Public ReadOnly Property AssignPro_BaseUri() As String
            Get
                Return CType(Me("AssignPro_BaseUri"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("30000")> _
        Public ReadOnly Property AssignPro_Timeout() As Integer
            Get
                Return CType(Me("AssignPro_Timeout"), Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public ReadOnly Property AssignPro_log() As Boolean
            Get
                Return CType(Me("AssignPro_log"), Boolean)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:18080/community/")> _
        Public ReadOnly Property BeesCommunityURL() As String
            Get
                Return CType(Me("BeesCommunityURL"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("api/ConfirmCloudCode")> _
        Public ReadOnly Property ConfirmCloudCode() As String
            Get
                Return CType(Me("ConfirmCloudCode"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("api/DownloadMRecordSettingSelectItem")> _
        Public ReadOnly Property DownloadMRecordSettingSelectItem() As String
            Get
                Return CType(Me("DownloadMRecordSettingSelectItem"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("api/DownloadPhoto")> _
        Public ReadOnly Property DownloadPhoto() As String
            Get
                Return CType(Me("DownloadPhoto"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("api/DownloadRCBathRecords")> _
        Public ReadOnly Property DownloadRCBathRecords() As String
            Get
                Return CType(Me("DownloadRCBathRecords"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("api/DownloadRCElapsedRecords")> _
        Public ReadOnly Property DownloadRCElapsedRecords() As String
            Get
                Return CType(Me("DownloadRCElapsedRecords"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("api/DownloadRCExcretionRecords")> _
        Public ReadOnly Property DownloadRCExcretionRecords() As String
            Get
                Return CType(Me("DownloadRCExcretionRecords"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("api/DownloadRCMealMoistureRecords")> _
        Public ReadOnly Property DownloadRCMealMoistureRecords() As String
            Get
                Return CType(Me("DownloadRCMealMoistureRecords"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("api/DownloadRCStaffTimelines")> _
        Public ReadOnly Property DownloadRCStaffTimelines() As String
            Get
                Return CType(Me("DownloadRCStaffTimelines"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("api/DownloadRCVitalRecords")> _
        Public ReadOnly Property DownloadRCVitalRecords() As String
            Get
                Return CType(Me("DownloadRCVitalRecords"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public ReadOnly Property FcFaxProvider_faximoAPIFS_Password() As String
            Get
                Return CType(Me("FcFaxProvider_faximoAPIFS_Password"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public ReadOnly Property FcFaxProvider_faximoAPIFS_UserId() As String
            Get
                Return CType(Me("FcFaxProvider_faximoAPIFS_UserId"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:18080/filestream/migration")> _
        Public ReadOnly Property FilestreamMigrationUrl() As String
            Get
                Return CType(Me("FilestreamMigrationUrl"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:18080/notice/news.json?max=")> _
        Public ReadOnly Property GetJSonDataURL() As String
            Get
                Return CType(Me("GetJSonDataURL"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("20")> _
        Public ReadOnly Property GetJsonDataMax() As String
            Get
                Return CType(Me("GetJsonDataMax"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("api/GetTokenKeyFromFC")> _
        Public ReadOnly Property GetTokenKeyFromFC() As String
            Get
                Return CType(Me("GetTokenKeyFromFC"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:18080/serviceinfo/")> _
        Public ReadOnly Property ServiceInfoURL() As String
            Get
                Return CType(Me("ServiceInfoURL"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("api/SyncDataMHolidayDays")> _
        Public ReadOnly Property SyncDataMHolidayDays() As String
            Get
                Return CType(Me("SyncDataMHolidayDays"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("api/SyncDataMInitialValueInfo")> _
        Public ReadOnly Property SyncDataMInitialValueInfo() As String
            Get
                Return CType(Me("SyncDataMInitialValueInfo"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("api/SyncDataMOtherServices")> _
        Public ReadOnly Property SyncDataMOtherServices() As String
            Get
                Return CType(Me("SyncDataMOtherServices"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("api/SyncDataMRecordSettingElapsedRecord")> _
        Public ReadOnly Property SyncDataMRecordSettingElapsedRecord() As String
            Get
                Return CType(Me("SyncDataMRecordSettingElapsedRecord"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("api/SyncDataMRecordSettingExcretionIcon")> _
        Public ReadOnly Property SyncDataMRecordSettingExcretionIcon() As String
            Get
                Return CType(Me("SyncDataMRecordSettingExcretionIcon"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("api/SyncDataMRecordSettingSelectItem")> _
        Public ReadOnly Property SyncDataMRecordSettingSelectItem() As String
            Get
                Return CType(Me("SyncDataMRecordSettingSelectItem"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("api/SyncDataMRegisteredInfoOwnCompany")> _
        Public ReadOnly Property SyncDataMRegisteredInfoOwnCompany() As String
            Get
                Return CType(Me("SyncDataMRegisteredInfoOwnCompany"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("api/SyncDataMRegisteredInfoServiceProvider")> _
        Public ReadOnly Property SyncDataMRegisteredInfoServiceProvider() As String
            Get
                Return CType(Me("SyncDataMRegisteredInfoServiceProvider"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("api/SyncDataMStaffs")> _
        Public ReadOnly Property SyncDataMStaffs() As String
            Get
                Return CType(Me("SyncDataMStaffs"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("api/SyncDataMUserPatients")> _
        Public ReadOnly Property SyncDataMUserPatients() As String
            Get
                Return CType(Me("SyncDataMUserPatients"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("api/SyncDataTBinary")> _
        Public ReadOnly Property SyncDataTBinary() As String
            Get
                Return CType(Me("SyncDataTBinary"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("api/SyncDataTDailyBusinessSimpleMailGroup")> _
        Public ReadOnly Property SyncDataTDailyBusinessSimpleMailGroup() As String
            Get
                Return CType(Me("SyncDataTDailyBusinessSimpleMailGroup"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("api/SyncDataTScheduleManagementInHouseMonthly")> _
        Public ReadOnly Property SyncDataTScheduleManagementInHouseMonthly() As String
            Get
                Return CType(Me("SyncDataTScheduleManagementInHouseMonthly"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("api/SyncDataTScheduleManagementInHouseWeekly")> _
        Public ReadOnly Property SyncDataTScheduleManagementInHouseWeekly() As String
            Get
                Return CType(Me("SyncDataTScheduleManagementInHouseWeekly"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("api/SyncDataTUserInfoNotice")> _
        Public ReadOnly Property SyncDataTUserInfoNotice() As String
            Get
                Return CType(Me("SyncDataTUserInfoNotice"), String)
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
        Friend ReadOnly Property Settings() As Global.FirstCareV5.My.MySettings
            Get
                Return Global.FirstCareV5.My.MySettings.Default
            End Get
        End Property
    End Module

End Namespace
