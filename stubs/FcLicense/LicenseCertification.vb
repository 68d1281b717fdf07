' Stand-in for the licence library FcLicense (outside code, in no part of the suite).
' It holds only the members that 013 FCWebAccess and 014 FirstCareV5 call, and it refuses every licence:
' no licence number certifies a service, an option or an edition, no check passes, no client is counted,
' no activation file is named. The programs then run unlicensed or as a trial, as their code handles it.

''' <summary>Certifies a licence number for an office: always refused, so no service is licensed.</summary>
Public Class LicenseCertification
    ''' <summary>Highest service-type number the callers read from serviceList.</summary>
    Public Const MaxServiceNumber As Integer = 99

    Public Function certify(事業所番号 As String, 認証番号 As String, demoParameter As Object) As LicenseParamater
        Return New LicenseParamater With {.serviceList = New Boolean(MaxServiceNumber) {}}
    End Function
End Class

''' <summary>Result of a certification: licensed service types (index = service-type number) and flags.</summary>
Public Class LicenseParamater
    Public serviceList As Boolean()
    Public Property 契約オプション_Isトータルマネジメント As Boolean
    Public Property 契約タイプ_Is一般ユーザ As Boolean
    Public Property 契約タイプ_Is月額契約ユーザ As Boolean
    Public Property 契約タイプ_Is特別顧客ユーザ As Boolean
    Public Property 製品タイプ_居宅_IsFree版 As Boolean
    Public Property 製品タイプ_居宅_Is包括支援版 As Boolean
    Public Property 製品タイプ_居宅_Is小規模多機能版 As Boolean
    Public Property 製品タイプ_居宅_Is複合型サービス版 As Boolean
    Public Property 製品タイプ_居宅_Is高齢者住宅版 As Boolean
    Public Property 製品タイプ_Is記録パッケージ版 As Boolean
    Public Property オプション_Is医療訪問看護 As Boolean
    Public Property オプション_Is売掛金入金管理 As Boolean
    Public Property オプション_Is自動引落し認証 As Boolean
    Public Property オプション_Isヘルパーアサイン認証 As Boolean
    Public Property オプション_IsFax送信サービス As Boolean
End Class

''' <summary>The caller's trial/expiry state handed to certify.</summary>
Public Class LicenseDemoParamater
    Public Property モード_Is体験版 As Boolean
    Public Property モード_Is認証番号不整合による体験版 As Boolean
    Public Property モード_Is認証期限切れ_機能制限中 As Boolean
    Public Property 認証適用後のサービス種類別自社FK_事業所List As Object
End Class

''' <summary>Reads the certification date out of licence segments: none is certified.</summary>
Public Class LicenseExpirationDate
    Public Function s_Get認証番号2番目と3番目から認証日付取得(認証番号2番目 As String, 認証番号3番目 As String) As Date
        Return Date.MinValue
    End Function
End Class

''' <summary>Counts the client machines a licence allows: none.</summary>
Public Class LicenseClientCounter
    Public Function countClientNumber(認証第n番目6ケタ As String, 事業所番号 As String) As Integer
        Return 0
    End Function
End Class

''' <summary>Checks a licence number against an office number: never right.</summary>
Public Class LicenseChecker
    Public Function isRightLicense(jigyosyoNo As String, license0 As String, license1 As String, license2 As String, license3 As String,
                                   license4 As String, license5 As String, license6 As String, license7 As String) As Boolean
        Return False
    End Function

    Public Function isRightLicense(jigyosyoNo As String, ninsyoNoStr As String) As Boolean
        Return False
    End Function
End Class

''' <summary>Checks a cloud code pair and gives its cloud ID: never valid, no ID.</summary>
Public Class LicenseCheckCloudCode
    Public Function Checkクラウドコードの妥当性(クラウドコード1 As String, クラウドコード2 As String, ByRef outクラウドID As String) As Boolean
        outクラウドID = ""
        Return False
    End Function
End Class

''' <summary>Names the monthly activation file on the server: none is issued.</summary>
Public Class LicenseGenerater
    Public Function generateMonthlyActivationFileName(事業所番号 As String, 申請系1 As String, 申請系2 As String) As String
        Return ""
    End Function
End Class
