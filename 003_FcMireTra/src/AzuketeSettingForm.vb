' Partial form code holding a command status, a shared log4net logger and a BaseSetting property.
' Its constructor builds the designer controls, then passes the form to _Setform.
Imports FCLib.fc
Imports log4net
Imports FCLib
Imports FcBackup
Imports System.Media
Imports FCWebAccess

Public Partial Class AzuketeSettingForm
    Friend cmdStatus As EdogawaCommandFacade.ExecuteStatus
    Private Shared ReadOnly Logger As log4net.ILog = LogManager.GetLogger("AzuketeSettingForm.vb")
    Friend Property _form As BaseSetting

#Region "HandlerBase"

    Friend Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        _Setform(Me)

    End Sub

#End Region


End Class
