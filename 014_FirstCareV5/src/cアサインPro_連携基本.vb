' Holds the shared settings and bookkeeping for the AssignPro link. The constructor builds the
' cloud code and reads the last download time and the merge marker from K_管理情報. It also fixes
' アップロード日時 at the moment the object is created. The Get/Update pairs read and write single columns
' of K_管理情報. SetResponse and SetDownloadResponse fill a response object and write the request and
' the error to the AssignPro log. Is権限_アサインPro連携 decides from the login user and the staff table
' whether the link may be used.
Imports FCLib

Public Class cアサインPro_連携基本
    ''' <summary>
    ''' アサインProのログを出力する場合、AssignPro_logをTrueにする。
    ''' </summary>
    Dim AssignProLog As Boolean

    ''' <summary>
    ''' Every error written by the two Set…Response methods goes to this one named log4net logger.
    ''' </summary>
    Private Shared ReadOnly log As log4net.ILog = log4net.LogManager.GetLogger("Logger_AssignPro")

    ''' <summary>One HTTP client shared by the link classes (HttpClient is meant to be reused).</summary>
    Protected Shared ReadOnly hc As New System.Net.Http.HttpClient()

    ''' <summary>
    ''' アップロード日時(共通)
    ''' </summary>
    Public アップロード日時 As Date

    ''' <summary>認証キー、クラウドコード</summary>
    Public クラウドコード As String

    ''' <summary>ダウンロード日時(共通)</summary>
    Public アサインPro_ダウンロード日時 As String

    ''' <summary>アサイン情報、管理情報の最後のダウンロード日時を記憶</summary>
    Public アサインPro_M_記録設定選択項目マージ As String

    ''' <summary>
    ''' 選択項目_初回
    ''' </summary>
    Public Const 選択項目_初回 As String = ""

    ''' <summary>
    ''' 選択項目_ダウンロード成功
    ''' </summary>
    Public Const 選択項目_ダウンロード成功 As String = "0"

    ''' <summary>
    ''' 選択項目_アップロード成功
    ''' </summary>
    Public Const 選択項目_アップロード成功 As String = "1"

    ''' <summary>
    ''' クラウドをアップロードした件数
    ''' </summary>
    Public UploadDataCnt_選択項目 As Integer



    ''' <summary>
    ''' Each new instance queries K_管理情報 twice, so the values it holds are a snapshot taken at
    ''' construction.
    ''' </summary>
    Public Sub New()
        AssignProLog = My.Settings.AssignPro_log
        アップロード日時 = DateTime.Now
        クラウドコード = String.Format("{0}{1}",
                                       PropDB.FC_クラウドコード1.PadLeft(4, "0"c),
                                       PropDB.FC_クラウドコード2.PadLeft(4, "0"c)
                                       )

        アサインPro_ダウンロード日時 = GetアサインPro_ダウンロード日時()
        アサインPro_M_記録設定選択項目マージ = GetアサインPro_M_記録設定選択項目マージ()
        UploadDataCnt_選択項目 = 0
    End Sub

    ''' <summary>
    ''' Returns the stored date formatted as yyyy-MM-dd HH:mm:ss. Unlike GetアサインPro_ダウンロード日時, it
    ''' puts no substitute in place of an unset date.
    ''' </summary>
    Public Function GetアサインPro_アップロード日時() As String
        Dim Adoobj As cAdo = fc.AdoObj_Seq
        Adoobj.GetRs("select [アサインPro_最新アップロード日時] from K_管理情報")
        Return Adoobj.GetDate("アサインPro_最新アップロード日時").ToString("yyyy-MM-dd HH:mm:ss")
    End Function

    Public Sub UpdateアサインPro_アップロード日時()
        Dim Adoobj As cAdo = fc.AdoObj_Upd
        ' The empty condition opens K_管理情報 for update without a filter.
        Adoobj.GetRs_Update("K_管理情報", "")
        ' This writes the time captured in the constructor, not the current time, so an upload
        ' records the moment its object was created.
        Adoobj.SetDate("アサインPro_最新アップロード日時", アップロード日時)
        Adoobj.Update()
    End Sub

    Public Sub SetResponse(errorCode As Integer, errorMsg As String, res As cデータ_アサインPro_レスポンス, Optional apiName As String = Nothing, Optional output As String = Nothing)
        res.errorCode = CType(errorCode, resultEnum)
        res.errorMsg = errorMsg
        log.Error("[" & apiName & "]")
        ' In VB an empty string also compares equal to Nothing, so output = "" falls back to
        ' logging the cloud code as the request.
        log.Error("request: " & If(output = Nothing, "cloudCode=" & クラウドコード, output))
        log.Error("response: (" & errorCode.ToString() & ")" & errorMsg)
    End Sub

    Public Function GetアサインPro_ダウンロード日時() As String
        Dim Adoobj As cAdo = fc.AdoObj_Seq
        Adoobj.GetRs("select [アサインPro_最新ダウンロード日時] from K_管理情報")
        ' Date.MinValue is treated as "never downloaded", and a fixed early date is returned in
        ' its place.
        If Date.MinValue = Adoobj.GetDate("アサインPro_最新ダウンロード日時") Then
            Return "1950-01-01 00:00:00"
        Else
            Return Adoobj.GetDate("アサインPro_最新ダウンロード日時").ToString("yyyy-MM-dd HH:mm:ss")
        End If
    End Function

    Public Sub UpdateアサインPro_ダウンロード日時()
        Dim Adoobj As cAdo = fc.AdoObj_Upd
        Adoobj.GetRs_Update("K_管理情報", "")
        ' Unlike the upload time, this stamps the current time at the moment of the call.
        Adoobj.SetDate("アサインPro_最新ダウンロード日時", Now)
        Adoobj.Update()
    End Sub

    ''' <summary>
    ''' Same as SetResponse, except that the logged request is the query text passed in.
    ''' </summary>
    Public Sub SetDownloadResponse(errorCode As Integer, errorMsg As String, res As cデータ_アサインPro_レスポンスDL, query As String, Optional apiName As String = Nothing)
        res.errorCode = CType(errorCode, resultEnum)
        res.errorMsg = errorMsg
        log.Error("[" & apiName & "]")
        log.Error("request: " & query)
        log.Error("response: (" & errorCode.ToString() & ")" & errorMsg)
    End Sub

    Public Function GetアサインPro_M_記録設定選択項目マージ() As String
        Dim Adoobj As cAdo = fc.AdoObj_Seq
        Adoobj.GetRs("select [アサインPro_M_記録設定選択項目マージ] from K_管理情報")
        Return Adoobj.GetString("アサインPro_M_記録設定選択項目マージ")
    End Function

    Public Sub UpdateアサインPro_M_記録設定選択項目マージ(value As String)
        Dim Adoobj As cAdo = fc.AdoObj_Upd
        Adoobj.GetRs_Update("K_管理情報", "")
        Adoobj.SetString("アサインPro_M_記録設定選択項目マージ", value)
        Adoobj.Update()
    End Sub

    ''' <summary>
    ''' The user id "admin" always passes. Any other user passes only when the first matching staff
    ''' row has 権限_Admin or 権限_アサインPro equal to "1". If no row matches, the result is False.
    ''' </summary>
    Public Function Is権限_アサインPro連携() As Boolean
        Dim flg As Boolean = False

        '管理者はAssignPro権限がないことも考慮
        If PropRes.LoginUserId.Equals("admin") Then
            flg = True
        Else
            For Each Adoobj As cAdo In (New SelectAll("M_登録情報_職員",
                                                     $"[職員コード] = '{PropRes.LoginUserId.Replace("'", "''")}'",
                                                     "",
                                                     Nothing))
                If (Adoobj.GetString("権限_Admin").Equals("1")) OrElse
                    (Adoobj.GetString("権限_アサインPro").Equals("1")) Then
                    flg = True
                End If
                ' Only the first matching staff row is examined.
                Exit For
            Next
        End If
        Return flg
    End Function

End Class
