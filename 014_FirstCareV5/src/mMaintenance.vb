#Const DEBUG = True

Imports FCLib

Partial Module mMaintenance

    Private Const 定義取得用のSQL As String = "select  Col.name as 'レコード名' ,(Select top 1 name From systypes Where systypes.xtype = Col.xtype) as '型' ,Col.length as '桁数' ,case  Col.isnullable  when 0 then '1'  else '0'  end 'NotNull' ,isnull((select case colid when 0 then '0' else '1' end  from sysindexkeys as keys where col.id = keys.id  and col.colid = keys.colid and keys.indid = 1),' ') as 'PK'From syscolumns as col inner join sysobjects as obj on col.id = obj.id "
    Private Const Field_利用者_モニタリング最終更新日 As String = "サービス計画書_モニタリング_最終更新日"
    Private Const Field_モニタリング_FK_利用者 As String = "FK_利用者"
    Private Const Field_モニタリング_作成年月日 As String = "作成年月日"
    Private Const Field_利用者_PK_利用者 As String = "PK_利用者"

    Public IsCalledMaintenance As Boolean = False

    ''' <summary>
    ''' 再度カラムの条件一致をチェックする場合はTrueに
    ''' </summary>
    ''' <remarks></remarks>
    Public Is強制DBカラム更新チェック As Boolean = False

    ''' <summary>
    ''' 平成30年4月介護保険で行う一括の請求再計算処理の実行確認用
    ''' '済,2018/04/01 12:00:00' 
    ''' </summary>
    ''' <remarks></remarks>
    Public TBL管理情報_フィールド名_平成30年4月_一括請求計算 As String = "データ更新情報_平成30年度4月_介護保険分_請求再計算_更新日"

    ''' <summary>
    ''' 平成31年4月サービス提供責任者体制減算で行う一括の請求再計算処理の実行確認用
    ''' '済, FirstCare V6.0.269' 
    ''' </summary>
    ''' <remarks></remarks>
    Public TBL管理情報_フィールド名_平成31年4月_一括請求計算 As String = "データ更新情報_H31年4月_訪問介護_サービス提供責任者体制減算_更新日"
    Private m平成31年4月請求再計算用_FK_利用者List As New cSqlString
    Private m平成31年4月請求再計算用_対象年月List As New cSqlString
    Private m平成31年4月プラン_メインList As New cSqlString
    Private m平成31年4月サービス提供責任者減算_文字列 As String = String.Empty

    '***
    'マスタ削除メンテナンス処理用のリスト
    '***
    Public m新保険外切替通知_料金設定リスト_保険外単独サービス As New List(Of String)
    Public m新保険外切替通知_料金設定リスト_付帯サービス As New List(Of String)
    Public m新保険外切替通知_料金設定リスト_有料サービス As New List(Of String)
    Public m新保険外切替通知_料金設定リスト_居住サービス As New List(Of String)
    '新マスタが1個も見つからなかったもの
    Public m新保険外切替通知_新マスタなしリスト_保険外単独サービス As New List(Of String)
    Public m新保険外切替通知_新マスタなしリスト_付帯サービス As New List(Of String)
    Public m新保険外切替通知_新マスタなしリスト_有料サービス As New List(Of String)
    Public m新保険外切替通知_新マスタなしリスト_居住サービス As New List(Of String)


    ''' <summary>
    ''' 総合事業独自定率 単位数管理 IDsのフラグ用
    ''' </summary>
    Public TBL管理情報_フィールド名_総合事業独自定率_単位数管理更新 As String = "データ更新情報_総合事業独自定率_単位数管理_更新日"

    ''' <summary>
    ''' 飲食品グループチェックの初回通知日時のフィールド名
    ''' </summary>
    ''' <remarks></remarks>
    Public TBL管理情報_フィールド名_飲食品グループ複数チェック_更新日 As String = "データ更新情報_飲食品グループ複数チェック_更新日"

    ''' <summary>
    ''' 飲食品グループチェックの通知終了日時のフィールド名
    ''' </summary>
    ''' <remarks></remarks>
    Public TBL管理情報_フィールド名_飲食品グループ複数チェック_通知終了日 As String = "データ更新情報_飲食品グループ複数チェック_通知終了日"

    ''' <summary>
    ''' 初期値設定から呼ばれる（リストア後にも）
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub MaintenanceDB()
        If IsCalledMaintenance Then
            Return
        End If
        IsCalledMaintenance = True

    End Sub

    Public Delegate Function execメンテナンス処理(ByVal iAdoObject As cAdo, ByVal lblMsg As Label, ByVal pbar As ProgressBar) As Boolean

    ''' <summary>
    ''' DBのロックを考慮したメンテナンス処理
    ''' </summary>
    ''' <param name="iメンテナンス_ロジック">メンテナンス処理の関数保持変数</param>
    ''' <remarks></remarks>
    Private Sub execMaintenaceWithロックあり(ByVal iメンテナンス_ロジック As execメンテナンス処理, ByVal 管理情報TBL_更新フィールド名 As String, Optional ByVal lblMsg As Label = Nothing, Optional ByVal pbar As ProgressBar = Nothing)

        If Get処理済フラグ(fc.AdoObj_Seq, 管理情報TBL_更新フィールド名) Then
            Return
        End If

        Dim IsSavedDB As Boolean = True
        'メンテナンス前のロックをかける
        Dim wOjb As cAdo = LockDB()
        Try
            'メンテナンス
            IsSavedDB = iメンテナンス_ロジック(wOjb, lblMsg, pbar)

            If IsSavedDB Then
                Set処理済フラグ(wOjb, 管理情報TBL_更新フィールド名)
            End If

        Catch ex As Exception
            PropLog.ErrCatchMsg = "エラーにより、DBの更新に失敗しました - " & ex.Message & vbCr & ex.StackTrace
        Finally
            If IsSavedDB Then
                UnLockDB(wOjb, "", Nothing)
            Else
                CancelLockDB(wOjb)
                PropLog.ExceptionLog("mMaintenanceの更新処理：")
            End If
        End Try

    End Sub

    Public Function execMaintenace(ByVal adoObj As cAdo, ByVal iメンテナンス_ロジック As execメンテナンス処理, ByVal 管理情報TBL_更新フィールド名 As String, Optional ByVal lblMsg As Label = Nothing, Optional ByVal pbar As ProgressBar = Nothing) As Boolean

        If Get処理済フラグ(adoObj, 管理情報TBL_更新フィールド名) Then
            Return False
        End If

        'メンテナンス
        Dim IsSavedDB As Boolean = iメンテナンス_ロジック(adoObj, lblMsg, pbar)

        If IsSavedDB Then
            Set処理済フラグ(adoObj, 管理情報TBL_更新フィールド名)
        End If
        Return IsSavedDB

    End Function

    Private Function Get処理済フラグ(ByVal adoObj As cAdo, ByVal 管理情報TBL_更新フィールド名 As String) As Boolean
        If "" = 管理情報TBL_更新フィールド名 Then Return False ' no flag (Patch_スケジュール論理削除To物理削除 runs each start)
        Dim sql As String = String.Format("Select [{0}] From [{1}]", 管理情報TBL_更新フィールド名, "K_管理情報")
        adoObj.GetRs(sql)
        If Mid(adoObj.GetString(管理情報TBL_更新フィールド名), 1, 1) = "済" Then
            Return True
        End If
        Return False
    End Function

    Private Sub Set処理済フラグ(ByVal adoObj As cAdo, ByVal 管理情報TBL_更新フィールド名 As String)
        If "" = 管理情報TBL_更新フィールド名 Then Exit Sub
        Dim sql As String
        sql = String.Format("update [{0}] Set [{1}] = '{2}'", "K_管理情報", 管理情報TBL_更新フィールド名, "済," & fc.d日付関係.西暦YMDHMS(adoObj.GetObjDate(True)))
        adoObj.ExecCmd(sql, False)
    End Sub

    ''' <summary>
    ''' 起動時に自動で行う機能
    ''' </summary>
    ''' <remarks>
    ''' DBのロックはメンテナンス系の各関数がDB更新時にLockしている
    ''' </remarks>
    Public Sub DoMaintenance(Optional ByVal lblMsg As Label = Nothing, Optional ByVal pbar As ProgressBar = Nothing, Optional fromRestoration As Boolean = False)

        IsCalledMaintenance = True

        '================================================================================
        ' メンテナンスバッチを行うかどうかの判定
        '================================================================================
        Dim okknバージョン As String = ""
        Dim iniバージョン As Double = 0

        ' おきな情報を取得
        Dim adoObj As cAdo = fc.AdoObj_Seq
        adoObj.GetRs(String.Format("Select [版数管理],[居宅版_最新バージョン番号] From [{0}] Where [レコード削除情報] Is NULL", "K_管理情報"))
        If adoObj.EOF = False Then
            ' おきなのみのバージョン
            If DateJpModule.IsDate(adoObj.GetString("版数管理")) Then
                okknバージョン = fc.d日付関係.西暦YMDHMS(adoObj.GetDate("版数管理"))
            End If
            ' 居宅用のバージョン
            iniバージョン = Val(Mid(adoObj.GetString("居宅版_最新バージョン番号"), 3))
        End If

        ' exeの日付を取得
        Dim wEXEDate As String = fc.d日付関係.西暦YMDHMS(fc.fファイル関係.ファイルの更新日を取得(fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成(fc.aシステム関係.実行時のEXE名() & ".EXE")))
        Dim wEXEバージョン As Double = Val(Mid(fc.aシステム関係.バージョン番号(), 3))
        '================================================================================


        '================================================================================
        ' DB再構築
        '================================================================================
        If (Is強制DBカラム更新チェック) OrElse (wEXEDate > okknバージョン) OrElse (wEXEバージョン > iniバージョン) Then
            ' テーブルの条件を更新
            UpdateSqlSchema(My.Resources.CreateTable_SQL_V6_居宅版, Nothing, Nothing)
            ' バージョン番号を更新
            adoObj = fc.AdoObj_Upd
            adoObj.GetRs_Update("K_管理情報", "")
            If adoObj.EOF Then
                adoObj.Append()
                adoObj.SetInt("登録番号", 0)
                adoObj.Update()
                If mAdo.DatabaseSupportsFilestream() = True Then
                    mAdo.SetFilestreamMigrationFlag()
                End If
            End If
            '================================================================================


            '================================================================================
            ' 更新前に一度登録処理を行う項目
            ' （他項目の更新条件に必要だったり、不整合のないものの初期処理）
            '================================================================================
            ' 管理情報の一括請求計算を済みに
            adoObj.GetRs_Update("K_管理情報", "")
            If Not adoObj.EOF Then

                ' 登録番号が0で一括請求計算が未設定の場合
                If (0 = Null2Int(adoObj.GetInt("登録番号"))) AndAlso "" = adoObj.GetString(TBL管理情報_フィールド名_平成30年4月_一括請求計算) Then

                    adoObj.SetString(TBL管理情報_フィールド名_平成30年4月_一括請求計算, "済")
                    adoObj.Update()
                End If

            End If

            ' 自社のインデックスがばらばらだと処理が不安定になる為
            adoObj.GetRs_Update("M_登録情報_自社", "")
            If adoObj.EOF Then
                adoObj.Append()
                adoObj.Update()
            End If


            ' M_初期値情報にレコードが無い場合はレコード生成
            adoObj.GetRs_Update("M_初期値情報", "")
            If adoObj.EOF Then
                adoObj.Append()
                adoObj.SetInt("居宅介護支援_週当たりの常勤換算時間数", 40)
                adoObj.Update()

                Dim init_更新日 As Date = adoObj.GetObjDate(False)

                adoObj.GetRs_Update("K_管理情報", "")
                If Not adoObj.EOF Then
                    adoObj.SetDate("初期値情報_更新日", init_更新日)
                    adoObj.Update()
                End If
            End If


            '======================================================================
            ' 祝祭日関連
            '======================================================================
            adoObj.GetRs_Update("M_登録情報_祝祭日", "[年月日] = '2019/1/1'")
            If Not adoObj.EOF Then

                adoObj.GetRs_Update("M_登録情報_祝祭日", "[年月日] = '2019/04/30'")
                If (adoObj.EOF) Then
                    adoObj.Append()
                    adoObj.SetDate("年月日", DateJp.CDate("2019/04/30"))
                    adoObj.SetString("コメント", "振替休日")
                    adoObj.Update()
                End If

                adoObj.GetRs_Update("M_登録情報_祝祭日", "[年月日] = '2019/05/01'")
                If (adoObj.EOF) Then
                    adoObj.Append()
                    adoObj.SetDate("年月日", DateJp.CDate("2019/05/01"))
                    adoObj.SetString("コメント", "天皇の即位の日")
                    adoObj.Update()
                End If
                adoObj.GetRs_Update("M_登録情報_祝祭日", "[年月日] = '2019/05/02'")
                If (adoObj.EOF) Then
                    adoObj.Append()
                    adoObj.SetDate("年月日", DateJp.CDate("2019/05/02"))
                    adoObj.SetString("コメント", "振替休日")
                    adoObj.Update()
                End If
                adoObj.GetRs_Update("M_登録情報_祝祭日", "[年月日] = '2019/10/22'")
                If (adoObj.EOF) Then
                    adoObj.Append()
                    adoObj.SetDate("年月日", DateJp.CDate("2019/10/22"))
                    adoObj.SetString("コメント", "即位礼正殿の儀")
                    adoObj.Update()
                End If
            End If
            '======================================================================
        End If
        '================================================================================


        Try
            ' V7データ移行
            execMaintenaceWithロックあり(AddressOf Patch_V7データ移行, "データ更新情報_V7データ移行_更新日", lblMsg, pbar)


            ' 祝祭日情報追加
            execMaintenaceWithロックあり(AddressOf Patch_祝祭日情報追加, "データ更新情報_祝祭日追加", lblMsg, pbar)

            ' 保険者地域区分自動セット
            execMaintenaceWithロックあり(AddressOf Patch_保険者地域区分自動セット, "データ更新情報_保険者地域区分自動セット", lblMsg, pbar)

            '===========================================================================
            ' 総合事業独自 定率定額の公費情報の自動セット
            '===========================================================================
            execMaintenaceWithロックあり(AddressOf Patch_総合事業独自定率定額_公費情報_自動セット, "データ更新情報_独自定率定額_公費情報", lblMsg, pbar)
            execMaintenaceWithロックあり(AddressOf Patch_総合事業独自定率定額_公費情報_自動セット, "データ更新情報_独自定率定額_公費情報_修正後", lblMsg, pbar)


            ' [公費情報]他サービス種類も自動チェックされている不具合の対応
            execMaintenaceWithロックあり(AddressOf Patch_公費情報_データ修正, "データ更新情報_公費情報_データ修正", lblMsg, pbar)


            Patch_fennezo_利用者情報サービス種類セット(lblMsg, pbar)   ' fennezo　利用者情報のサービス種類セット

            Patch_初期値設定_医療訪問看護_レセプト訪問日記号デフォルトセット(lblMsg, pbar)

            Patch_初期値設定_日誌_基本フォーマットセット(lblMsg, pbar)

            Patch_初期値設定_ヒストリーコンボ項目セット(lblMsg, pbar)

            Patch_食事時間_初期値登録()

            Patch_売掛入金_未収金平成23年以前を削除(lblMsg, pbar)

            '排泄記録の排泄項目　初期値登録
            Patch_排泄記録_排泄項目_初期値登録()

            Patch_居宅サービス計画_モニタリング_リストに表示する更新日修正(lblMsg, pbar)

            Patch_通所系計画書_プログラムに昼食セット(lblMsg, pbar)

            If PropIni.Is開発中EXE Then
                ' 主キー重複チェック
                Patch_更新キー重複チェック(lblMsg, pbar)
            End If

            If wEXEDate > okknバージョン Then
                adoObj.GetRs_Update("K_管理情報", "")
                adoObj.SetDate("版数管理", DateJp.CDate(wEXEDate))
                adoObj.Update()
            End If


            Patch_M_履歴_Seq番号修正(lblMsg, pbar)

            ' ケア記録　デフォルト値設定
            Patch_ケア記録_初期値登録()

            Patch_日勤夜勤_初期値登録()

            Patch_記録設定_選択項目()

            Patch_不正な職員レコード削除()

            Patch_計画書2新形式_表示順補填()


            ' 事業所体制値の初期値
            execMaintenaceWithロックあり(AddressOf Patch_H30年10月事業所体制値_初期値登録, "データ更新情報_H30年10月_事業所体制値_初期値_登録日", Nothing, Nothing)


            execMaintenaceWithロックあり(AddressOf Patch_R01年10月_介護職員等特定処遇改善加算_初期値設定, "データ更新情報_R01年10月_介護職員等特定処遇改善加算_初期値設定", lblMsg, pbar)

            execMaintenaceWithロックあり(AddressOf Patch_R01年10月_保険外サービス_初期値設定, "データ更新情報_R01年10月_保険外サービス_初期値設定", lblMsg, pbar)

            Patch_R02年01月_上限価格一覧基準年月()

            '==============================================================================
            ' 一括登録ツールで行うバッチ処理はDoMentenanceの最後にまとまる
            '==============================================================================
            Dim MentenancIflist As List(Of AbstractMentenanceBatch) = New List(Of AbstractMentenanceBatch)

            Dim mentenance1 As MentenanceBatch訪問看護指示書_最新の開始日を再セット = New MentenanceBatch訪問看護指示書_最新の開始日を再セット()
            Dim mentenance2 As MentenanceBatch文例_V4以前のTBL名からV5移行のTBL名に変換 = New MentenanceBatch文例_V4以前のTBL名からV5移行のTBL名に変換()
            Dim mentenance3 As MentenanceBatch医療スケジュール_療養費区分再設定_201510 = New MentenanceBatch医療スケジュール_療養費区分再設定_201510()
            Dim mentenance4 As MentenanceBatch78初期値情報_以上未満更新 = New MentenanceBatch78初期値情報_以上未満更新()
            Dim mentenance5 As MentenanceBatch78利用者情報_利用サービス更新 = New MentenanceBatch78利用者情報_利用サービス更新()
            Dim mentenance6 As MentenanceBatch78利用者情報_公費_利用サービス更新 = New MentenanceBatch78利用者情報_公費_利用サービス更新()
            Dim mentenance7 As MentenanceBatch78利用者情報_負担額_利用サービス更新 = New MentenanceBatch78利用者情報_負担額_利用サービス更新()
            Dim mentenance8 As MentenanceBatch居宅サービス計画書_利用者リスト作成日の不一致修正 = New MentenanceBatch居宅サービス計画書_利用者リスト作成日の不一致修正()
            Dim mentenance9 As MentenanceBatch公費情報_16原爆_小規模多機能を有効 = New MentenanceBatch公費情報_16原爆_小規模多機能を有効()
            Dim mentenance10 As MentenanceBatch日常業務_業務日誌_作成年月日の値を設定_更新日 = New MentenanceBatch日常業務_業務日誌_作成年月日の値を設定_更新日()
            Dim mentenance11 As MentenanceBatch福祉用具貸与品情報_税区分設定 = New MentenanceBatch福祉用具貸与品情報_税区分設定()
            Dim mentenance12 As MentenanceBatch平成29年4月_処遇改善加算設定値_更新 = New MentenanceBatch平成29年4月_処遇改善加算設定値_更新()
            Dim mentenance13 As MentenanceBatchA2_初回加算_パターン値未設定_修正 = New MentenanceBatchA2_初回加算_パターン値未設定_修正()
            Dim mentenance14 As MentenanceBatch履歴レコード作成_基本調査票_午前午後 = New MentenanceBatch履歴レコード作成_基本調査票_午前午後()
            Dim mentenance15 As MentenanceBatchH27機能訓練計画書評価_評価データ移行 = New MentenanceBatchH27機能訓練計画書評価_評価データ移行()
            Dim mentenance16 As MentenanceBatch通所日付別_本日のおたより_サービス種類設定 = New MentenanceBatch通所日付別_本日のおたより_サービス種類設定()
            Dim mentenance17 As MentenanceBatchデータ更新情報_連携システム記録初期設定_gcommココヘルパ = New MentenanceBatchデータ更新情報_連携システム記録初期設定_gcommココヘルパ()
            Dim mentenance18 As MentenanceBatchデータ更新情報_連携システム記録初期設定_asdまもるーの = New MentenanceBatchデータ更新情報_連携システム記録初期設定_asdまもるーの()
            Dim mentenance19 As MentenanceBatchデータ更新情報_V7_医療訪問看護_データ移行 = New MentenanceBatchデータ更新情報_V7_医療訪問看護_データ移行()
            Dim mentenance20 As MentenanceBatchデータ更新情報_予防通リハ_個別項目_修正 = New MentenanceBatchデータ更新情報_予防通リハ_個別項目_修正()
            Dim mentenance21 As MentenanceBatchアセスメント_精神状態_複数選択化 = New MentenanceBatchアセスメント_精神状態_複数選択化()
            Dim mentenance22 As MentenanceBatch月単位情報_自費優先数拡張 = New MentenanceBatch月単位情報_自費優先数拡張()
            Dim mentenance23 As MentenanceBatch職員情報_訪問介護資格_H25年4月改正対応 = New MentenanceBatch職員情報_訪問介護資格_H25年4月改正対応()
            Dim mentenance24 As MentenanceBatch13初期値情報_医療保険_情報提供書_敬称 = New MentenanceBatch13初期値情報_医療保険_情報提供書_敬称()
            Dim mentenance25 As MentenanceBatch課題整理総括表_状況事実_表示順補正 = New MentenanceBatch課題整理総括表_状況事実_表示順補正()
            Dim mentenance26 As MentenanceBatch委託手数料_201910 = New MentenanceBatch委託手数料_201910()
            Dim mentenance27 As MentenanceBatch賃金計算基礎情報 = New MentenanceBatch賃金計算基礎情報()


            MentenancIflist.Add(mentenance1)
            MentenancIflist.Add(mentenance2)
            MentenancIflist.Add(mentenance3)
            MentenancIflist.Add(mentenance4)
            MentenancIflist.Add(mentenance5)
            MentenancIflist.Add(mentenance6)
            MentenancIflist.Add(mentenance7)
            MentenancIflist.Add(mentenance8)
            MentenancIflist.Add(mentenance9)
            MentenancIflist.Add(mentenance10)
            MentenancIflist.Add(mentenance11)
            MentenancIflist.Add(mentenance12)
            MentenancIflist.Add(mentenance13)
            MentenancIflist.Add(mentenance14)
            MentenancIflist.Add(mentenance15)
            MentenancIflist.Add(mentenance16)
            MentenancIflist.Add(mentenance17)
            MentenancIflist.Add(mentenance18)
            MentenancIflist.Add(mentenance19)
            MentenancIflist.Add(mentenance20)
            MentenancIflist.Add(mentenance21)
            MentenancIflist.Add(mentenance22)
            MentenancIflist.Add(mentenance23)
            MentenancIflist.Add(mentenance24)
            MentenancIflist.Add(mentenance25)
            MentenancIflist.Add(mentenance26)
            MentenancIflist.Add(mentenance27)

            For Each item In MentenancIflist
                item.doMentenance(lblMsg, pbar)
            Next

            ' 残骸のスケジュール情報の物理削除 
            ' リストア時には行わない
            If fromRestoration = False Then
                Patch_スケジュール論理削除To物理削除("", pbar)
            End If


        Catch ex As Exception
            MsgBox("データベース関連のエラーです。" & ex.Message & vbCr & vbCr & ex.StackTrace)
            ' 例外がでたら開発中に限りバッチ途中で気づけるように
            If fc._IsDebug Then Debugger.Break()
        End Try

        ' 一括処理中フラグをトルツメ
        IsCalledMaintenance = False

    End Sub

    ''' <summary>
    ''' FormのControlを検索するWalkTree
    ''' </summary>
    ''' <param name="parent"></param>
    ''' <returns>ArrayList</returns>
    ''' <remarks></remarks>
    Public Function f_GetChildControlsList(ByVal parent As Control) As ArrayList
        Dim r As New ArrayList
        For Each child As Control In parent.Controls
            If TypeOf child Is Panel Then
                ' 検索対象が入れ子に入っているかもしれないので
                r.AddRange(f_GetChildControlsList(child))
                Continue For

            ElseIf TypeOf child Is TabControl Then
                ' 検索対象が入れ子に入っているかもしれないので
                r.AddRange(f_GetChildControlsList(child))
                Continue For

            ElseIf TypeOf child Is TabPage Then
                ' 検索対象が入れ子に入っているかもしれないので
                r.AddRange(f_GetChildControlsList(child))
                Continue For

            ElseIf TypeOf child Is TableLayoutPanel Then
                ' 検索対象が入れ子に入っているかもしれないので
                r.AddRange(f_GetChildControlsList(child))
                Continue For

            ElseIf TypeOf child Is ListView Then
                ' ListViewは検索しない
                Continue For
            Else
                r.Add(child)
            End If
        Next
        Return r
    End Function

    Public Function ReCreateTable(ByVal iTableName As String) As Boolean

        Dim adoObj As cAdo = fc.AdoObj_Upd

        Dim sqlST As String = ""
        Dim 既存テーブル一覧() As String = adoObj.GetTableList()
        Dim 存在すrなら As Boolean = False

        For Each tbl As mSchema.SCHEMA_TBLS In SchemaAllTables

            If tbl.TableName Is Nothing Then
                Continue For
            End If

            If tbl.TableName.ToUpper <> iTableName.ToUpper Then Continue For

            ' 既存テーブルが存在する場合はDrop
            存在すrなら = False
            For Each wExistTBL As String In 既存テーブル一覧
                If wExistTBL Is Nothing Then Continue For
                If wExistTBL.ToUpper = iTableName.ToUpper Then
                    存在すrなら = True
                    Exit For
                End If
            Next



            If 存在すrなら Then
                sqlST = String.Format("Drop Table [dbo].[{0}]", iTableName)
                adoObj.ExecCmd(sqlST, False)
            End If

            '旧バージョンのみに存在するテーブル定義はスキップ
            If tbl.isOnlyExistOldVersion Then
                Debug.Print("-------------------- 旧バージョンのみ存在するテーブル[" & iTableName & "]なのでスキップ")
                Return False
            End If



            Dim sb As New Text.StringBuilder

            For Each col As mSchema.SCHEMA_COLS In tbl.cols

                If col.colName Is Nothing Then
                    Continue For
                End If

                If sb.Length > 0 Then
                    sb.Append(",")
                End If
                sb.Append(String.Format(" [{0}]", col.colName))

                If col.colType.ToLower = "varchar" Then
                    sb.Append(String.Format(" [{0}] ({1}) COLLATE Japanese_CI_AS NULL ", "varchar", CStr(IIf(0 > col.colLen, "max", col.colLen))))
                ElseIf col.colType.ToLower = "int" Then
                    sb.Append(String.Format(" [{0}] NULL ", "int"))
                ElseIf col.colType.ToLower = "datetime" Then
                    sb.Append(String.Format(" [{0}] NULL ", "datetime"))
                ElseIf col.colType.ToLower = "varbinary" Then
                    sb.Append(String.Format(" [{0}] {1} ", "varbinary", BuildFilestreamColumnOption(tbl.TableName)))
                ElseIf col.colType.ToLower = "uniqueidentifier" Then
                    sb.Append(String.Format(" [{0}] Default(NewID()) NOT NULL ", "uniqueidentifier"))
                End If

                fc._DoEvents()
            Next

            sqlST = String.Format("CREATE TABLE [dbo].[{0}] ({1}) ON [PRIMARY]", iTableName, sb.ToString)
            adoObj.ExecCmd(sqlST, False)
            If 0 < InStr(sqlST, "送信_") Then
                sqlST = sqlST
            End If

            ReCreateTable = True
            Exit For

        Next

    End Function

    ''' <summary>
    ''' The size and storage of a varbinary column: a FILESTREAM copy of a binary table (*_FS) keeps its
    ''' data in the database's FILESTREAM file group when the database has one.
    ''' </summary>
    Private Function BuildFilestreamColumnOption(ByVal iTableName As String) As String
        If iTableName.ToUpper.EndsWith("_FS") AndAlso mAdo.DatabaseSupportsFilestream() Then
            Return "(max) FILESTREAM NULL"
        End If
        Return "(max) NULL"
    End Function

    Friend Sub SetProgressBarProp(Optional ByVal lblMsg As Label = Nothing, Optional ByVal pbar As ProgressBar = Nothing, Optional ByVal c As Integer = 0, Optional ByVal rc As Integer = 0, Optional ByVal Tytle As String = "")

        If pbar IsNot Nothing Then
            With pbar
                .Minimum = 0
                .Maximum = rc
                If c > .Maximum Then
                    .Maximum = c + 1
                End If
                .Value = c
                .Refresh()
            End With
        End If

        If lblMsg IsNot Nothing Then
            With lblMsg
                .Text = Tytle & "...(" & c & "/" & rc & ")"
                .Refresh()
                fc._DoEvents()
            End With
        End If

    End Sub

    ''' <summary>
    ''' 居宅版FC5.6.1 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Patch_初期値設定_医療訪問看護_レセプト訪問日記号デフォルトセット(Optional ByVal lblMsg As Label = Nothing, Optional ByVal pbar As ProgressBar = Nothing)

        Dim adoObj As cAdo = fc.AdoObj_Upd

        If Mid(PropDB.Patch_医療訪問看護_レセプト訪問日記号デフォルトセット, 1, 1) = "済" Then
            Return
        End If

        Dim adoObjInit As cAdo
        adoObjInit = LockDB()

        ' 初期値情報
        If Not (lblMsg Is Nothing) Then
            lblMsg.Text = "初期値情報を読み込んでいます..."
            lblMsg.Refresh()
        End If

        Dim キー As String = ""
        Dim init_医療看護_訪問日記号_ルール As String = ""
        Dim init_医療看護_訪問日記号_一 As String = ""
        Dim init_医療看護_訪問日記号_二 As String = ""
        Dim init_医療看護_訪問日記号_三 As String = ""
        Dim init_医療看護_訪問日記号_四 As String = ""
        Dim init_医療看護_訪問日記号_五 As String = ""
        Dim init_医療看護_訪問日記号_六 As String = ""
        Dim init_医療看護_請求先_様式二 As String = ""
        Dim init_医療看護_請求先_様式三 As String = ""
        Dim init_医療看護_公費_山梨ルール_様式二 As String = ""
        Dim init_医療看護_訪問開始年月日 As String = ""

        ' 初期値
        For Each itemAdoObj In New SelectAll("M_初期値情報", "", "", adoObjInit)

            キー = itemAdoObj.GetString("更新キー")
            init_医療看護_訪問日記号_ルール = itemAdoObj.GetString("医療看護_訪問日記号_ルール")
            init_医療看護_請求先_様式二 = itemAdoObj.GetString("医療看護_請求先_様式二")

            init_医療看護_請求先_様式三 = itemAdoObj.GetString("医療看護_請求先_様式三")

            init_医療看護_公費_山梨ルール_様式二 = itemAdoObj.GetString("医療看護_公費_山梨ルール_様式二")

            init_医療看護_訪問開始年月日 = itemAdoObj.GetString("医療看護_訪問開始年月日")


            init_医療看護_訪問日記号_一 = itemAdoObj.GetString("医療看護_訪問日記号_一")
            init_医療看護_訪問日記号_二 = itemAdoObj.GetString("医療看護_訪問日記号_二")
            init_医療看護_訪問日記号_三 = itemAdoObj.GetString("医療看護_訪問日記号_三")
            init_医療看護_訪問日記号_四 = itemAdoObj.GetString("医療看護_訪問日記号_四")
            init_医療看護_訪問日記号_五 = itemAdoObj.GetString("医療看護_訪問日記号_五")
            init_医療看護_訪問日記号_六 = itemAdoObj.GetString("医療看護_訪問日記号_六")

            ' １件のみ 
            Exit For
        Next

        If "" = init_医療看護_訪問日記号_ルール Then
            init_医療看護_訪問日記号_ルール = "重"
        End If

        If "" = init_医療看護_訪問日記号_一 Then
            init_医療看護_訪問日記号_一 = "05.□"
        End If

        If "" = init_医療看護_訪問日記号_二 Then
            init_医療看護_訪問日記号_二 = "06.▽"
        End If

        If "" = init_医療看護_訪問日記号_三 Then
            init_医療看護_訪問日記号_三 = "04.◇"
        End If

        If "" = init_医療看護_訪問日記号_四 Then
            init_医療看護_訪問日記号_四 = "03.◎"
        End If

        If "" = init_医療看護_訪問日記号_五 Then
            init_医療看護_訪問日記号_五 = "02.△"
        End If

        If "" = init_医療看護_訪問日記号_六 Then
            init_医療看護_訪問日記号_六 = "01.○"
        End If

        If "" = init_医療看護_請求先_様式二 Then
            init_医療看護_請求先_様式二 = "両方"
        End If

        If "" = init_医療看護_請求先_様式三 Then
            init_医療看護_請求先_様式三 = "保険者名"
        End If

        If "" = init_医療看護_公費_山梨ルール_様式二 Then
            init_医療看護_公費_山梨ルール_様式二 = "1.なし"
        End If

        If "" = init_医療看護_訪問開始年月日 Then
            init_医療看護_訪問開始年月日 = "訪問日"
        End If
        For Each itemAdoObj2 In New SelectUpdate("M_初期値情報", "", adoObjInit)
            itemAdoObj2.SetString("医療看護_訪問日記号_ルール", init_医療看護_訪問日記号_ルール)
            itemAdoObj2.SetString("医療看護_訪問日記号_一", init_医療看護_訪問日記号_一)
            itemAdoObj2.SetString("医療看護_訪問日記号_二", init_医療看護_訪問日記号_二)
            itemAdoObj2.SetString("医療看護_訪問日記号_三", init_医療看護_訪問日記号_三)
            itemAdoObj2.SetString("医療看護_訪問日記号_四", init_医療看護_訪問日記号_四)
            itemAdoObj2.SetString("医療看護_訪問日記号_五", init_医療看護_訪問日記号_五)
            itemAdoObj2.SetString("医療看護_訪問日記号_六", init_医療看護_訪問日記号_六)
            itemAdoObj2.SetString("医療看護_請求先_様式二", init_医療看護_請求先_様式二)
            itemAdoObj2.SetString("医療看護_請求先_様式三", init_医療看護_請求先_様式三)
            itemAdoObj2.SetString("医療看護_公費_山梨ルール_様式二", init_医療看護_公費_山梨ルール_様式二)
            itemAdoObj2.SetString("医療看護_訪問開始年月日", init_医療看護_訪問開始年月日)
            itemAdoObj2.Update()
            Exit For
        Next
        UnLockDB(adoObjInit, "", Nothing)

        PropDB.Patch_医療訪問看護_レセプト訪問日記号デフォルトセット = "済," & fc.d日付関係.西暦YMDHMS(fc.d日付関係.当日(False))

        If Not (pbar Is Nothing) Then
            pbar.Value = 0
        End If

    End Sub

End Module
