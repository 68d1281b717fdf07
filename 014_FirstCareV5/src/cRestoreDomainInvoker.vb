Imports FCLib

''' <summary>
''' What FcBackup's restore needs from this program (FcBackup.IRestoreDomainInvoker): schema and
''' maintenance after the database is restored, the cache reload, and the edition/licence facts
''' shown in the restore form and written to the backup name.
''' </summary>
Public Class cRestoreDomainInvoker
    Implements FcBackup.IRestoreDomainInvoker

    Public ReadOnly Property FirstCareVersion As Version Implements FcBackup.IRestoreDomainInvoker.FirstCareVersion
        Get
            Return Reflection.Assembly.GetExecutingAssembly().GetName().Version
        End Get
    End Property

    Public Property Is強制DBカラム更新チェック As Boolean Implements FcBackup.IRestoreDomainInvoker.Is強制DBカラム更新チェック
        Get
            Return mMaintenance.Is強制DBカラム更新チェック
        End Get
        Set(value As Boolean)
            mMaintenance.Is強制DBカラム更新チェック = value
        End Set
    End Property

    Public Function ReCreateTable(iTableName As String) As Boolean Implements FcBackup.IRestoreDomainInvoker.ReCreateTable
        Return mMaintenance.ReCreateTable(iTableName)
    End Function

    Public Sub DoMaintenance(Optional lblMsg As Label = Nothing, Optional pbar As ProgressBar = Nothing) Implements FcBackup.IRestoreDomainInvoker.DoMaintenance
        mMaintenance.DoMaintenance(lblMsg, pbar, True)
    End Sub

    Public Sub Patch_平成26年度4月報酬改定_請求再計算(Optional lblMsg As Label = Nothing, Optional pbar As ProgressBar = Nothing) Implements FcBackup.IRestoreDomainInvoker.Patch_平成26年度4月報酬改定_請求再計算
        mMaintenance.Patch_平成26年度4月報酬改定_請求再計算(lblMsg, pbar)
    End Sub

    Public Sub ReloadCashData(Optional isRefresh As Boolean = False) Implements FcBackup.IRestoreDomainInvoker.ReloadCashData
        mCashManager.ReloadCashData(isRefresh)
    End Sub

    Public ReadOnly Property Is居宅版Free版 As Boolean Implements FcBackup.IRestoreDomainInvoker.Is居宅版Free版
        Get
            Return m認証.Is居宅版Free版
        End Get
    End Property

    ''' <summary>
    ''' A restored database may hold a licence number that is valid for its office: then the
    ''' trial mode chosen with the trial button ends. Returns whether the number is valid.
    ''' </summary>
    Public Function Clear体験版IfCheck認証番号妥当() As Boolean Implements FcBackup.IRestoreDomainInvoker.Clear体験版IfCheck認証番号妥当
        If Not m認証.Check認証番号の妥当性(PropDB.FC_認証時の事業所番号(False), PropDB.FC_認証番号) Then Return False
        fc.Is体験版ボタン押下による体験版モード = False
        Return True
    End Function

    ''' <summary>
    ''' Forgets the user selected in the side list, whose record may not exist after a restore.
    ''' </summary>
    Public Sub Clear共通情報() Implements FcBackup.IRestoreDomainInvoker.Clear共通情報
        mFirstCare_共通情報.Selected利用者Key = ""
    End Sub

    ''' <summary>
    ''' Brings the restored database's tables and columns up to the schema this program ships.
    ''' </summary>
    Public Function MakeSchemaList(Optional isDataRecovery As Boolean = False) As Boolean Implements FcBackup.IRestoreDomainInvoker.MakeSchemaList
        mSchema.UpdateSqlSchema(My.Resources.CreateTable_SQL_V6_居宅版, Nothing, Nothing)
        Return True
    End Function

    Public ReadOnly Property Is体験版モード As Boolean Implements FcBackup.IRestoreDomainInvoker.Is体験版モード
        Get
            Return fc_.Is体験版モード
        End Get
    End Property

    Public ReadOnly Property __Edition文字列 As String Implements FcBackup.IRestoreDomainInvoker.__Edition文字列
        Get
            Return fc_.__Edition文字列()
        End Get
    End Property

    Public Sub _AdoObj_CloseAll() Implements FcBackup.IRestoreDomainInvoker._AdoObj_CloseAll
        fc._AdoObj_CloseAll()
    End Sub

    Public Function _IsDebug() As Boolean Implements FcBackup.IRestoreDomainInvoker._IsDebug
        Return fc._IsDebug()
    End Function

    Public ReadOnly Property FC_認証時の事業所番号 As String Implements FcBackup.IRestoreDomainInvoker.FC_認証時の事業所番号
        Get
            Return PropDB.FC_認証時の事業所番号(False)
        End Get
    End Property
End Class
