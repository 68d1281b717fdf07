Imports System.Data.Common

''' <summary>
''' Settings kept in the database: the columns of the one row of K_管理情報 (licence data, cloud codes, patch
''' done-flags, install dates). Reading gives ""/Date.MinValue when the row or database is missing; writing
''' adds the row when needed.
''' </summary>
Public Module PropDB

  Private Const TBL As String = "K_管理情報"

  ''' <summary>The object on the K_管理情報 row, or Nothing when there is no row (or no database).</summary>
  Private Function Row(ByVal col As String) As cAdo
    Try
      Dim ado As cAdo = fc.__キャッシュ読込み専用_AdoObj
      ado.GetRs_SelectAll(TBL, "", "")
      If ado.EOF Then Return Nothing
      Return ado
    Catch ex As Exception
      Debug.Print("PropDB: " & col & " - " & ex.Message)
      Return Nothing
    End Try
  End Function

  Private Function GetStr(ByVal col As String) As String
    Dim ado As cAdo = Row(col)
    Return If(ado Is Nothing, "", ado.GetString(col))
  End Function

  Private Function GetDt(ByVal col As String) As Date
    Dim ado As cAdo = Row(col)
    Return If(ado Is Nothing, Date.MinValue, ado.GetDate(col))
  End Function

  Private Sub Put(ByVal col As String, ByVal v As Object)
    Dim ado As cAdo = fc.AdoObj_Upd
    ado.GetRs_Update(TBL, "")
    If ado.EOF Then ado.Append()
    If TypeOf v Is Date Then
      ado.SetDate(col, CDate(v))
    ElseIf TypeOf v Is Boolean Then
      ado.SetBoolean(col, CBool(v))
    Else
      ado.SetString(col, CStr(v))
    End If
    ado.Update()
  End Sub

  Public Property FC_認証番号 As String
    Get
      Return GetStr("FC_認証番号")
    End Get
    Set(value As String)
      Put("FC_認証番号", value)
    End Set
  End Property

  Public Property FC_認証期限日付 As Date
    Get
      Return GetDt("FC_認証期限日付")
    End Get
    Set(value As Date)
      Put("FC_認証期限日付", value)
    End Set
  End Property

  Public Property FC_基準年月作成期限日付 As Date
    Get
      Return GetDt("FC_基準年月作成期限日付")
    End Get
    Set(value As Date)
      Put("FC_基準年月作成期限日付", value)
    End Set
  End Property

  ''' <summary>The office number the licence was issued for.</summary>
  Public Function FC_認証時の事業所番号(Optional ByVal isMsg As Boolean = False) As String
    Return get_FC_認証時の事業所番号(isMsg)
  End Function

  Public Function get_FC_認証時の事業所番号(ByVal isMsg As Boolean) As String
    Dim r As String = GetStr("FC_認証時の事業所番号")
    If isMsg AndAlso "" = r Then MsgBox("認証時の事業所番号が登録されていません。")
    Return r
  End Function

  Public Property FC_クラウドコード1 As String
    Get
      Return GetStr("FC_クラウドコード1")
    End Get
    Set(value As String)
      Put("FC_クラウドコード1", value)
    End Set
  End Property

  Public Property FC_クラウドコード2 As String
    Get
      Return GetStr("FC_クラウドコード2")
    End Get
    Set(value As String)
      Put("FC_クラウドコード2", value)
    End Set
  End Property

  Public Property FC_クラウドID As String
    Get
      Return GetStr("FC_クラウドID")
    End Get
    Set(value As String)
      Put("FC_クラウドID", value)
    End Set
  End Property

  Public Property FC_解約コード As String
    Get
      Return GetStr("FC_解約コード")
    End Get
    Set(value As String)
      Put("FC_解約コード", value)
    End Set
  End Property

  Public Property FC_ヘルパーアサイン認証番号 As String
    Get
      Return GetStr("FC_ヘルパーアサイン認証番号")
    End Get
    Set(value As String)
      Put("FC_ヘルパーアサイン認証番号", value)
    End Set
  End Property

  Public Property FC_体験版用インストール日時 As Date
    Get
      Return GetDt("FC_体験版用インストール日時")
    End Get
    Set(value As Date)
      Put("FC_体験版用インストール日時", value)
    End Set
  End Property

  Public Property FC_初期インストール日時 As Date
    Get
      Return GetDt("FC_初期インストール日時")
    End Get
    Set(value As Date)
      Put("FC_初期インストール日時", value)
    End Set
  End Property

  Public Property FC_解約用インストール日時 As Date
    Get
      Return GetDt("FC_解約用インストール日時")
    End Get
    Set(value As Date)
      Put("FC_解約用インストール日時", value)
    End Set
  End Property

  Public Property FC_前回標準バックアップ日時 As Date
    Get
      Return GetDt("FC_前回標準バックアップ日時")
    End Get
    Set(value As Date)
      Put("FC_前回標準バックアップ日時", value)
    End Set
  End Property

  Public Property FC_プログラムアップロード日付 As Date
    Get
      Return GetDt("FC_プログラムアップロード日付")
    End Get
    Set(value As Date)
      Put("FC_プログラムアップロード日付", value)
    End Set
  End Property

  Public Property FC_プログラムバージョン As String
    Get
      Return GetStr("FC_プログラムバージョン")
    End Get
    Set(value As String)
      Put("FC_プログラムバージョン", value)
    End Set
  End Property

  Public Property 自動WEBバックアップサービスフラグ As String
    Get
      Return GetStr("自動WEBバックアップサービスフラグ")
    End Get
    Set(value As String)
      Put("自動WEBバックアップサービスフラグ", value)
    End Set
  End Property

  Public Property Isバージョンアップ確認メッセージ出力日付 As Date
    Get
      Return GetDt("バージョンアップ確認メッセージ出力日付")
    End Get
    Set(value As Date)
      Put("バージョンアップ確認メッセージ出力日付", value)
    End Set
  End Property

  Public Property Isクルーさま As Boolean
    Get
      Dim ado As cAdo = Row("クルーさま")
      Return ado IsNot Nothing AndAlso ado.GetBoolean("クルーさま")
    End Get
    Set(value As Boolean)
      Put("クルーさま", value)
    End Set
  End Property

  Public Property 更新履歴内容 As String
    Get
      Return GetStr("更新履歴内容")
    End Get
    Set(value As String)
      Put("更新履歴内容", value)
    End Set
  End Property

  Public Function FC_更新履歴内容() As String
    Return 更新履歴内容
  End Function

  ''' <summary>The folder where the server keeps its database files ("" when the server does not say).</summary>
  Public ReadOnly Property MSEE_インストールフォルダ As String
    Get
      Try
        Using con As DbConnection = cAdo.Factory().CreateConnection()
          con.ConnectionString = cAdo.makeConnectionString("", "master", False)
          con.Open()
          Using cmd As DbCommand = con.CreateCommand()
            cmd.CommandText = "Select ServerProperty('InstanceDefaultDataPath')"
            Return Convert.ToString(cmd.ExecuteScalar())
          End Using
        End Using
      Catch ex As Exception
        Debug.Print("MSEE_インストールフォルダ: " & ex.Message)
        Return ""
      End Try
    End Get
  End Property

#Region "patch done-flags (""済,date"" once a start-up maintenance batch has run)"
  Public Property Patch_ケア記録_初期値登録 As String
    Get
      Return GetStr("Patch_ケア記録_初期値登録")
    End Get
    Set(value As String)
      Put("Patch_ケア記録_初期値登録", value)
    End Set
  End Property

  Public Property Patch_通所系計画書_プログラムに昼食セット As String
    Get
      Return GetStr("Patch_通所系計画書_プログラムに昼食セット")
    End Get
    Set(value As String)
      Put("Patch_通所系計画書_プログラムに昼食セット", value)
    End Set
  End Property

  Public Property Patch_日勤夜勤_初期値登録 As String
    Get
      Return GetStr("Patch_日勤夜勤_初期値登録")
    End Get
    Set(value As String)
      Put("Patch_日勤夜勤_初期値登録", value)
    End Set
  End Property

  Public Property Patch_記録設定_選択項目 As String
    Get
      Return GetStr("Patch_記録設定_選択項目")
    End Get
    Set(value As String)
      Put("Patch_記録設定_選択項目", value)
    End Set
  End Property

  Public Property Patch_医療訪問看護_レセプト訪問日記号デフォルトセット As String
    Get
      Return GetStr("Patch_医療訪問看護_レセプト訪問日記号デフォルトセット")
    End Get
    Set(value As String)
      Put("Patch_医療訪問看護_レセプト訪問日記号デフォルトセット", value)
    End Set
  End Property

  Public Property Patch_利用者情報サービス種類セット As String
    Get
      Return GetStr("Patch_利用者情報サービス種類セット")
    End Get
    Set(value As String)
      Put("Patch_利用者情報サービス種類セット", value)
    End Set
  End Property

  Public Property patch_初期値設定_日誌_基本フォーマットセット As String
    Get
      Return GetStr("patch_初期値設定_日誌_基本フォーマットセット")
    End Get
    Set(value As String)
      Put("patch_初期値設定_日誌_基本フォーマットセット", value)
    End Set
  End Property

  Public Property Patch_初期値設定_ヒストリーコンボ項目セット As String
    Get
      Return GetStr("Patch_初期値設定_ヒストリーコンボ項目セット")
    End Get
    Set(value As String)
      Put("Patch_初期値設定_ヒストリーコンボ項目セット", value)
    End Set
  End Property

  Public Property Patch_売掛入金_未収金平成23年以前を削除 As String
    Get
      Return GetStr("Patch_売掛入金_未収金平成23年以前を削除")
    End Get
    Set(value As String)
      Put("Patch_売掛入金_未収金平成23年以前を削除", value)
    End Set
  End Property

  Public Property Patch_食事時間_初期値登録 As String
    Get
      Return GetStr("Patch_食事時間_初期値登録")
    End Get
    Set(value As String)
      Put("Patch_食事時間_初期値登録", value)
    End Set
  End Property

  Public Property Patch_排泄記録_排泄項目_初期値登録 As String
    Get
      Return GetStr("Patch_排泄記録_排泄項目_初期値登録")
    End Get
    Set(value As String)
      Put("Patch_排泄記録_排泄項目_初期値登録", value)
    End Set
  End Property

  Public Property Patch_居宅サービス計画_モニタリング_リストに表示する更新日修正 As String
    Get
      Return GetStr("Patch_居宅サービス計画_モニタリング_リストに表示する更新日修正")
    End Get
    Set(value As String)
      Put("Patch_居宅サービス計画_モニタリング_リストに表示する更新日修正", value)
    End Set
  End Property
#End Region

End Module
