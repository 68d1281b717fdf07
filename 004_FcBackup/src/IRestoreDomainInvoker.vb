''' <summary>
''' Contract that restore code can call without knowing the concrete class. It exposes a version, a
''' settable flag for forcing a column update check, and table re-creation by name. It also has
''' maintenance and patch routines that take an optional Label and ProgressBar for progress display,
''' cache reloading, schema list building, closing of ADO objects, and several read-only edition,
''' mode and office-number queries.
''' </summary>
Public Interface IRestoreDomainInvoker

    ReadOnly Property FirstCareVersion() As Version
    ''' <summary>
    ''' FC 39 強制的に DBテーブルのカラム更新チェックを行う
    ''' </summary>
    Property Is強制DBカラム更新チェック() As Boolean
    Function ReCreateTable(iTableName As String) As Boolean
    Sub DoMaintenance(Optional lblMsg As Windows.Forms.Label = Nothing,
               Optional pbar As Windows.Forms.ProgressBar = Nothing)
    Sub Patch_平成26年度4月報酬改定_請求再計算(Optional lblMsg As Windows.Forms.Label = Nothing,
               Optional pbar As Windows.Forms.ProgressBar = Nothing)
    Sub ReloadCashData(Optional isRefresh As Boolean = False)

    ReadOnly Property Is居宅版Free版() As Boolean
    Function Clear体験版IfCheck認証番号妥当() As Boolean
    Sub Clear共通情報()
    Function MakeSchemaList(Optional isDataRecovery As Boolean = False) As Boolean
    ReadOnly Property Is体験版モード() As Boolean
    ReadOnly Property __Edition文字列() As String
    Sub _AdoObj_CloseAll()
    Function _IsDebug() As Boolean
    ReadOnly Property FC_認証時の事業所番号() As String

End Interface
