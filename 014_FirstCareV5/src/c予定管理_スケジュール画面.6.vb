' Builds and drives the schedule screen's target-month selector and reloads the billing
' calculation state for the chosen month. make対象年月コンボ reads the user's plan or actual monthly
' records into mCmb対象年月リスト, newest month first, and dispコンボ_対象年月 copies that list into the combo
' in the same order, so a combo index and a list index name the same record. A month click
' detaches its own handler, runs calcInit請求計算 to rebuild the care and medical billing objects,
' redraws the view and then calls initボタン to reset the buttons and the staff combo before
' reattaching. Flags kept on the instance carry one-shot state between these calls: the
' once-per-month message flags and the flag that makes the next initボタン call set IsUpdate.
Option Strict Off
Option Explicit On

Imports FCLib

Partial Public Class c予定管理_スケジュール画面
    Inherits c画面_基本
#Region " メンバー変数"
    ''' <summary>
    ''' Filled by initボタン; its SelectedIndexChanged handler is detached while the items are rebuilt.
    ''' </summary>
    Private m担当者コンボ As ComboBox

    '----------- 各コントロール関連---------------------
    Public Const DB_TBL_NAME As String = "T_予定管理_月単位情報"

    '============ プランメイン関連 ============

    Private mIs前月からの複写直後でUpdateをTrueにする As Boolean

    ''' <summary>
    ''' Last month item accepted by the click handler; a cancelled change uses its first display
    ''' text to find and reselect that month.
    ''' </summary>
    Private mOldSelected_Cmb対象年月 As cComboData
    '実行間で保持されるのはプラン・実績での対象となる利用者の請求計算情報
    ''' <summary>
    ''' Once-per-month message flags, reset whenever a new month is selected.
    ''' </summary>
    Private mIsターミナルケア算定メッセージ表示済み As Boolean
    Private mIs日割警告メッセージ表示済み As Boolean

    ''' <summary>
    ''' Can be Nothing; initボタン clears its selection only when it exists and is visible.
    ''' </summary>
    Private m利用者負担額トグル_ボタン As MyComboButton

#End Region


#Region "クライアントForm関連"

#Region "クライアントForm媒介関連"
    ''' <summary>
    ''' Reloads everything for the newly picked month; on every path past the cancel check the
    ''' handler is reattached before returning.
    ''' </summary>
    Private Sub クライアントForm_cmb対象年月_Click(sender As Object, e As EventArgs)
        Dim cancel As Boolean

        With クライアントForm
            ' Returns while the combo is hidden, which the cancel branch below relies on when it
            ' changes SelectedIndex.
            If Not .cmb対象年月.Visible Then Exit Sub
            If Me.propSelected_Cmb対象年月 Is Nothing Then Exit Sub
            クライアントForm_cmb対象年月_Clicking(Nothing, cancel)

            Dim combo As ComboBox = CType(sender, ComboBox)
            ' The combo is hidden while its index is restored, so a re-entrant Click on it returns
            ' at the visibility check instead of reloading.
            If cancel Then
                ' 処理を抜ける
                With combo.Items
                    For idx As Integer = 0 To .Count - 1
                        Dim w_list As cComboData = CType(combo.Items.Item(idx), cComboData)
                        If w_list.表示テキスト情報(0).表示テキスト = mOldSelected_Cmb対象年月.表示テキスト情報(0).表示テキスト Then
                            combo.Visible = False
                            combo.SelectedIndex = idx
                            combo.Visible = True
                        End If
                    Next
                End With
                Exit Sub
            End If

            ' Detached because the reload below can replace combo items and change the selection;
            ' it is added back on the early exit and at the end.
            Me.RemoveHanlder_cmb対象年月()
            Dim key As String = CType(combo.SelectedItem, cComboData).内部キー

            Dim data As c請求_月単位情報 = c請求_月単位情報.Find(mCmb対象年月リスト, key)
            ' An empty key or empty state means the picked entry has no stored record; the plan
            ' record for the selected date is used instead, unless that date is null.
            If "" = key OrElse "" = data.XX_状態 Then
                ' 実績作成されていない場合
                If mAdo.isNullDate(Me.propSelected_対象年月_年月日) Then
                    ' 最新データ抽出中に該当データなしと異なる場合は終了する
                    Me.AddHandler_cmb対象年月()
                    Exit Sub
                End If
                ' 最新データを持ってきている
                data = c請求_月単位情報.Find(mCmb対象年月リスト, Me.propSelected_対象年月_年月日, FCLib.en.プラン_状態.プラン)
            End If

            ' Remembered before the reload so a later cancel can return to this month.
            mOldSelected_Cmb対象年月 = Me.propSelected_Cmb対象年月

            ' False keeps the previous object's week and month plan lists from being carried into
            ' the new billing object.
            calcInit請求計算(False)

            ' 利用者リストが更新されすぎないように
            Me.calc請求計算(True)

            Me.dispボタン_プラン状態()

            'データ再表示
            mIsNeedRefreshView = True
            ' The refresh flag is set first so dispViewMain redraws for the new month.
            Me.dispViewMain()
            Me.initボタン(data)
            Me.AddHandler_cmb対象年月()
            ' For an insured number starting with "H", looks for a public-expense entry whose 制度
            ' starts with "12" and whose validity covers the billing month's last day, bounds
            ' inclusive; a period ending one day before month end does not count.
            If "H" = Mid(m請求計算情報.保険証情報.被保険者番号, 1, 1) Then
                '生活保護は生保の公費が必要であることの説明
                If m請求計算情報.公費リスト IsNot Nothing Then
                    Dim fHogo As Boolean = False
                    For Each o As c請求_公費情報 In m請求計算情報.公費リスト
                        If "12" = Mid(o.制度, 1, 2) _
                        AndAlso o.有効期間_開始 <= m請求計算情報.請求年月_月末 _
                        AndAlso m請求計算情報.請求年月_月末 <= o.有効期間_終了 Then
                            fHogo = True
                            Exit For
                        End If
                    Next
                    If Not fHogo Then
                        MsgBox("生保単独の利用者には、生保の公費を登録してください")
                    End If

                End If
            End If
            ' Cleared after the reload, so the terminal-care message shown inside calcInit請求計算
            ' above can appear again on its next call.
            mIsターミナルケア算定メッセージ表示済み = False
            mIs日割警告メッセージ表示済み = False
            Me.InitBtn締め一括削除()
        End With

    End Sub


    ''' <summary>
    ''' Enables bulk delete (always in plan mode, in actual mode only when the care or medical
    ''' actual record has a state), consumes the copy flag into IsUpdate and rebuilds the staff
    ''' combo for mainData.
    ''' </summary>
    Private Sub initボタン(mainData As c請求_月単位情報, Optional isBtnクリアからの呼び出し As Boolean = False)

        '削除ボタン初期化
        With クライアントForm
            Dim can一括削除 As Boolean = False

            Dim w情報 As c請求_利用者情報
            Dim w請求計算情報_医療 As c医療_請求_利用者情報
            If Me.Is実績 Then
                If m請求計算情報 IsNot Nothing Then
                    w情報 = Me.m請求計算情報
                    If "" <> w情報.DB月単位情報_実績.XX_状態 Then can一括削除 = True
                End If
                If Me.m請求計算情報_医療 IsNot Nothing Then
                    w請求計算情報_医療 = Me.m請求計算情報_医療
                    If "" <> w請求計算情報_医療.DB月単位情報_実績.状態 Then can一括削除 = True
                End If
            Else
                can一括削除 = True
            End If
            .btnプランの一括削除.Enabled = can一括削除

            ' One-shot: IsUpdate becomes True only on the first call after the copy flag was set.
            Me.IsUpdate = mIs前月からの複写直後でUpdateをTrueにする
            mIs前月からの複写直後でUpdateをTrueにする = False

            '================ プランボタン関連初期化 ==================
            '------------- 担当者コンボの内容変更 -------------------
            With Me.m担当者コンボ
                RemoveHandler m担当者コンボ.SelectedIndexChanged, AddressOf クライアントForm_担当者コンボClick
                ' With no record given, the plan or actual record of m請求計算情報 is used, so that
                ' object must already be loaded.
                If mainData Is Nothing Then
                    If Me.Isプラン Then
                        mainData = m請求計算情報.DB月単位情報_プラン
                    Else
                        mainData = m請求計算情報.DB月単位情報_実績
                    End If
                End If
                .BeginUpdate()
                .Items.Clear()
                ' Index 0 is the blank entry, so any found staff has an index above 0; the checks
                ' at the end depend on this.
                .Items.Add(New cComboData("", ""))  '-------------- 空白による未選択状態を用意
                Dim okTantosya As Boolean = False
                Dim o利用者 As cCashRiyosya = mCashManager.Get利用者情報(m請求計算情報.FK_利用者) '-------- 20120830 ケアマネデフォルトに使用
                Dim idxMainTantousya As Integer = 0
                Dim idx対象利用者デフォルト担当者 As Integer = 0
                If mCashManager.mSyokuinJoho IsNot Nothing Then
                    For Each o As cデータ_ログイン In mCashManager.mSyokuinJoho
                        ' Only valid staff are listed, and of those only outsourced care managers
                        ' or staff whose GetTantoService(43) is not empty.
                        If o Is Nothing OrElse Not o.IsYuko Then Continue For
                        If Not o.委託先_介護支援専門員 AndAlso "" = o.GetTantoService(43) Then Continue For

                        Dim t_str As String = ""
                        If o.委託先_介護支援専門員 Then
                            t_str = "【委託】"
                        End If
                        If mainData.ケアプラン_担当者コード = o.SyokuinCode Then
                            okTantosya = True
                        End If
                        ' The text is the optional outsourced prefix and the name, padded with
                        ' spaces and cut to 23 by Mid_半角文字数指定, followed by SenmonCode in
                        ' parentheses; the key is SyokuinCode.
                        .Items.Add(New cComboData(fc.s文字関係.Mid_半角文字数指定(t_str & o.Sei & " " & o.Mei & "                    ", 23, False) & "(" & o.SenmonCode & ")", o.SyokuinCode))

                        If mainData IsNot Nothing _
                        AndAlso mainData.ケアプラン_担当者コード = o.SyokuinCode Then
                            idxMainTantousya = .Items.Count - 1
                        End If
                        '-------------- 20120830 ケアマネデフォルトに使用
                        If o利用者.TantosyaId = o.SyokuinCode Then idx対象利用者デフォルト担当者 = .Items.Count - 1
                    Next
                End If
                ' When the record's staff code was filtered out above, that staff is looked up and
                ' appended with an *無効* mark and a width of 17, and becomes the entry to select.
                If Not okTantosya _
                AndAlso "" <> mainData.ケアプラン_担当者コード Then
                    Dim o職員 As cデータ_ログイン = mCashManager.Get職員情報(mainData.ケアプラン_担当者コード)

                    If "" <> o職員.SyokuinCode Then
                        .Items.Add(New cComboData(fc.s文字関係.Mid_半角文字数指定((o職員.Sei & " " & o職員.Mei) & "*無効*              ", 17, False) & "(" & o職員.SenmonCode & ")", o職員.SyokuinCode))
                        idxMainTantousya = .Items.Count - 1
                    End If
                End If
                ' The record's staff wins over the user's default staff; if neither was found,
                ' nothing is selected because Clear left the index at -1.
                If 0 < idxMainTantousya Then
                    .SelectedIndex = idxMainTantousya
                ElseIf 0 < idx対象利用者デフォルト担当者 Then
                    .SelectedIndex = idx対象利用者デフォルト担当者
                End If
                .EndUpdate()
                AddHandler m担当者コンボ.SelectedIndexChanged, AddressOf クライアントForm_担当者コンボClick
            End With

            ' Hidden when no user is loaded.
            m担当者コンボ.Visible = "" <> m請求計算情報.FK_利用者

            '=============== 利用者負担額トグルボタン ================
            If Me.m利用者負担額トグル_ボタン IsNot Nothing _
            AndAlso Me.m利用者負担額トグル_ボタン.Visible Then
                Me.m利用者負担額トグル_ボタン.SelectedIndex = -1
                Me.m利用者負担額トグル_ボタン.Refresh()
            End If
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Finds, among up to 10 non-試算 rows of the current month, the first whose user still exists in
    ''' the user master and builds a full plan billing object for it; it stops without loading when
    ''' no such row exists.
    ''' </summary>
    Private Sub initキャッシュのための空読み()
        Dim str対象利用者key As String = ""
        Dim data月単位情報 As c請求_月単位情報 = Nothing
        Dim ado As cAdo = fc.AdoObj_Seq
        ' テーブル内に1件も無ければ、キャッシュ対象が無いので処理終了
        Dim int対象年月 As Integer = fc.d日付関係.西暦YM_Int(fc.d日付関係.当日(False))
        ' The month is never earlier than a fixed earliest month; earlier current dates are raised
        ' to it.
        If fc.d日付関係.当日(False) < New Date(2018, 4, 1) Then int対象年月 = fc.d日付関係.西暦YM_Int(New Date(2018, 4, 1))

        ado.GetRs(String.Format("Select Top 10 * From [{0}] {1} [ケアプラン_対象年月] = '{2}' And [ケアプラン_状態] <> '試算'", DB_TBL_NAME, mAdo.AdoMakeSqlWhere("", False), int対象年月))

        ' Starts True and turns False only when a row with an existing user is found; an empty
        ' result keeps it True and ends the method.
        Dim has請求対象者指定な利用者 As Boolean = True
        '「請求対象者であるが利用者マスタを削除した利用者」のデータのみの場合の対応
        '上で10件あるとしても、全てが請求対象者でなく、ケアプラン状態:取込の物であれば、そのデータは表示されない。
        Do While Not ado.EOF
            Dim o利用者 As cCashRiyosya = mCashManager.Get利用者情報(ado.GetString("FK_利用者"))
            ' 利用者マスタが存在するデータが10件のうち1件でもあれば、空読み処理は必要
            If o利用者.PK_Key <> "" Then
                has請求対象者指定な利用者 = False
                Exit Do
            End If
            ado.MoveNext()
        Loop
        If has請求対象者指定な利用者 Then
            Exit Sub
        End If

        ' Exit Do left the recordset on the row with an existing user, so that row is the one
        ' loaded here.
        data月単位情報 = New c請求_月単位情報(mSelected利用者Key, 0)
        data月単位情報.LoadData_Ado(ado, FCLib.en.プランまたは実績.プラン)
        str対象利用者key = data月単位情報.FK_利用者
        Dim dateA対象年月_ As Date = data月単位情報.XX_対象年月_Date
        Dim xx_状態_ As String = data月単位情報.XX_状態

        If data月単位情報.FK_利用者 <> "" Then
            mIsNeed請求計算_プラン = True
            m請求計算情報 = New c請求_利用者情報(en.請求計算方式.利用提供票別表_方式)
            Dim sel初期Option As FCLib.en.請求_初期DB読込み_オプション = FCLib.en.請求_初期DB読込み_オプション.対象年月指定
            ' Load, public expense and reductions are prepared before the plan record is attached
            ' and the previous-month figures are computed from it.
            m請求計算情報.InitLoad(data月単位情報.FK_利用者, dateA対象年月_, sel初期Option, True)
            m請求計算情報.Make公費情報(dateA対象年月_, Nothing)

            ' 負担額減額で読込む年月を毎回とるようにする
            m請求計算情報.Make負担額減額(dateA対象年月_, Nothing)

            Dim w_plan As FCLib.en.プランまたは実績 = FCLib.en.プランまたは実績.プラン
            m請求計算情報.DB月単位情報_プラン = data月単位情報
            ' 選択された月単位情報を利用者情報に含める
            m請求計算情報.Calc前月までの短期利用日数情報(w_plan, dateA対象年月_)
            m請求計算情報.Set前月までのサービス種類別利用事業所情報(dateA対象年月_, w_plan)

            ' 実績情報
            mIsNeed請求計算_実績 = True
            mIsNeedRefreshView = True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds m請求計算情報 and m請求計算情報_医療 for the selected month and user, creating a plan record when
    ''' none exists in plan mode or stopping in actual mode, then shows the month's warnings.
    ''' </summary>
    Private Sub calcInit請求計算(isプランメイン初期化直後 As Boolean)
        With クライアントForm
            Myビュー_提供票.s_Resetビュー各表示ライン() 'ビュー情報初期化
            With .cmb対象年月
                If .SelectedItem Is Nothing Then Exit Sub
                Dim str対象利用者key As String = CType(.SelectedItem, cComboData).内部キー
                ' When the key finds nothing, the same index in mCmb対象年月リスト is used, which works
                ' because the combo items are added in that list's order.
                Dim data月単位情報 As c請求_月単位情報 = c請求_月単位情報.Find(mCmb対象年月リスト, str対象利用者key)
                If data月単位情報 Is Nothing Then
                    data月単位情報 = mCmb対象年月リスト(.SelectedIndex)
                End If
                Dim dateA対象年月_ As Date = Me.propSelected_対象年月_年月日
                Dim xx_状態_ As String = data月単位情報.XX_状態
                ' With no record for the month, the state is blank; in plan mode non-試算 rows are
                ' reread and the last row read sets the state.
                If Me.propSelected_対象年月_なし Then
                    xx_状態_ = ""

                    If Me.Is実績 Then
                    Else


                        ' 「試算」が有ったとしても、「存在せず」とする
                        ' 「試算」は当月において存在する場合は、作成を禁止済みであり、
                        ' これによって「試算」が作成されることは無い。
                        ' 例：
                        '     ３月の試算を作成 → 確定 → 解除 → 「試算」は存在・・・
                        '     ４月を作成 →「３月：確定」「４月：存在せず」
                        For Each ado As cAdo In New SelectAll(DB_TBL_NAME _
                                                                , String.Format("[FK_利用者] = '{0}' And [ケアプラン_対象年月] = '{1}' And [ケアプラン_状態] <> '試算'", Replace(Me.mSelected利用者Key, "'", "''"), fc.d日付関係.西暦YM_Int(dateA対象年月_)), "", Nothing)
                            ' Each row loads into the same object, so with several rows the last
                            ' one wins.
                            data月単位情報.LoadData_Ado(ado, FCLib.en.プランまたは実績.プラン)
                            xx_状態_ = data月単位情報.XX_状態
                        Next

                    End If

                End If

                ' The shared selected date is set before any loading.
                mFirstCare_共通情報.Selected対象年月日 = dateA対象年月_
                If Me.mSelected利用者Key <> "" Then
                    mIsNeed請求計算_プラン = True
                    ' プランメイン初期化直後に移動
                    Dim w週間プラン_リスト As List(Of c週間DB_データ) = m請求計算情報.初期化直後_週間プラン_リスト
                    Dim w月間プラン_リスト As List(Of c月間DB_データ) = m請求計算情報.初期化直後_月間プラン_リスト
                    m請求計算情報 = New c請求_利用者情報(en.請求計算方式.利用提供票別表_方式)
                    If isプランメイン初期化直後 Then
                        m請求計算情報.初期化直後_週間プラン_リスト = w週間プラン_リスト
                        m請求計算情報.初期化直後_月間プラン_リスト = w月間プラン_リスト
                    End If


                    ' Load option: default 対象年月指定, 試算 gives 試算_旧データ作成, right after initialisation
                    ' 新規作成 wins, otherwise an empty item key gives 対象者のみ, so a 試算 state with an
                    ' empty key also ends as 対象者のみ.
                    Dim sel初期Option As FCLib.en.請求_初期DB読込み_オプション = FCLib.en.請求_初期DB読込み_オプション.対象年月指定
                    If "試算" = xx_状態_ Then
                        sel初期Option = FCLib.en.請求_初期DB読込み_オプション.試算_旧データ作成
                    End If
                    If isプランメイン初期化直後 Then ' 実績から作成するタイミングで発生する
                        sel初期Option = FCLib.en.請求_初期DB読込み_オプション.新規作成
                    Else
                        If "" = Me.propSelected_Cmb対象年月.内部キー Then
                            sel初期Option = FCLib.en.請求_初期DB読込み_オプション.対象者のみ
                        End If

                    End If

                    m請求計算情報.InitLoad(mSelected利用者Key, dateA対象年月_, sel初期Option, True)
                    m請求計算情報.Make公費情報(dateA対象年月_, Nothing)

                    ' 負担額減額で読込む年月を毎回とるようにする
                    m請求計算情報.Make負担額減額(dateA対象年月_, Nothing)

                    ' 医療 追加機能
                    '------------------------------------------------------------
                    m請求計算情報_医療 = New c医療_請求_利用者情報()
                    ' Uses the primary keys of the plan and actual records just loaded, so it must
                    ' follow the care InitLoad.
                    m請求計算情報_医療.InitLoad(mSelected利用者Key, dateA対象年月_, sel初期Option, m請求計算情報.DB月単位情報_プラン.PK_XXメイン, m請求計算情報.DB月単位情報_実績.PK_XXメイン, False)

                    ' 週間・月間サービス計画データへ医療で使用するプランデータを追加
                    c医療_週間DB_データ.ReadDB_介護スケジュールリストへ追加(m請求計算情報_医療.DB週間予定_リスト, m請求計算情報.DB週間プラン_リスト)
                    c医療_月間DB_データ.ReadDB_介護スケジュールリストへ追加(m請求計算情報_医療.DB月間予定_リスト, m請求計算情報.DB月間プラン_リスト)
                    c医療_月間DB_データ.ReadDB_介護スケジュールリストへ追加(m請求計算情報_医療.DB月間実績_リスト, m請求計算情報.DB月間実績_リスト)

                    m請求計算情報_医療.kouhiTyouseigakuCollector.load公費負担額調整()

                    ' 介護度変更月の場合
                    Myビュー_提供票._My要介護度変更日 = m請求計算情報.保険証情報.月途中_変更日
                    ' The care change day wins; the medical switch day is used only when the care
                    ' day is 0 and the switch day is above 0.
                    If 0 = Myビュー_提供票._My要介護度変更日 AndAlso 0 < m請求計算情報_医療._医療保険切替日 Then Myビュー_提供票._My要介護度変更日 = m請求計算情報_医療._医療保険切替日

                    '210年度施行対応にて追加機能
                    Call Me.s_set日割開始_線()

                    bcShow利用者パネル(Me.mSelected利用者Key)
                    If Me.Is実績 Then
                        Dim msg As String = ""
                        Dim msgColor As Color
                        c請求_月単位情報.Make加算減算_文字列(m請求計算情報.DB月単位情報_実績.居宅介護支援_初回加算, m請求計算情報.DB月単位情報_実績.H15_43_運営基準減算, msg, msgColor)
                        クライアントForm.lbl請求対象外.Visible = "暫定" = data月単位情報.XX_状態
                    End If
                    ' Blank state means no record: plan mode creates one, updates the list entry
                    ' and combo item at the same index and reloads with 新規作成; actual mode warns
                    ' and disables the screen.
                    If "" = xx_状態_ Then
                        '未作成 
                        If Me.Isプラン Then
                            Dim combo As cComboData = Nothing
                            data月単位情報 = createプラン_メイン()
                            combo = pEdit_Selected_Cmb対象年月(data月単位情報, "")
                            If combo IsNot Nothing Then
                                ' When pEdit_Selected_Cmb対象年月 returns Nothing, the list and combo
                                ' keep their old entries.
                                mCmb対象年月リスト(.SelectedIndex) = data月単位情報
                                .Items.Item(.SelectedIndex) = combo
                            End If

                            m請求計算情報.FK_利用者 = ""
                            sel初期Option = FCLib.en.請求_初期DB読込み_オプション.新規作成
                            m請求計算情報.InitLoad(mSelected利用者Key, dateA対象年月_, sel初期Option, True)
                        Else
                            MsgBox(fc.d日付関係.和暦YM(m請求計算情報.請求年月_月初, False) & "分の実績は存在しません。")
                            Me.enabledControls(False)
                            ' Only the month combo stays enabled, so another month can still be
                            ' picked; the terminal-care and notification checks below are skipped
                            ' on this path.
                            .Enabled = True
                            クライアントForm.btnプランの一括削除.Enabled = False
                            Exit Sub
                        End If
                    End If
                    クライアントForm.btnプランの一括削除.Enabled = True
                    ' Re-enables controls an earlier missing-actual path may have disabled.
                    If Is実績 Then Me.enabledControls(True)
                    Dim プランまたは実績_ As FCLib.en.プランまたは実績 = FCLib.en.プランまたは実績.プラン
                    If Isプラン Then
                        ' The freshly loaded record's display and per-day fields are copied into
                        ' the selected record, which then replaces it.
                        copy月単位情報の項目値(m請求計算情報.DB月単位情報_プラン, data月単位情報)
                        m請求計算情報.DB月単位情報_プラン = data月単位情報
                    Else
                        copy月単位情報の項目値(m請求計算情報.DB月単位情報_実績, data月単位情報)
                        m請求計算情報.DB月単位情報_実績 = data月単位情報
                        プランまたは実績_ = FCLib.en.プランまたは実績.実績
                    End If
                    ' 前月データを参照して作成する場合の対処
                    m請求計算情報.Calc前月までの短期利用日数情報(プランまたは実績_, dateA対象年月_)
                    ' The office list month is set before the previous-month office information is
                    ' built.
                    m事業所リスト.JigyosyoListOptionNengetu = dateA対象年月_
                    m請求計算情報.Set前月までのサービス種類別利用事業所情報(dateA対象年月_, プランまたは実績_)

                    ' 実績情報
                    mIsNeed請求計算_実績 = True
                    mIsNeedRefreshView = True


                    '220年度対応新たな制約）JOINT-2
                    Dim msg検証 As String = Me.createMsg保険外サービス(m請求計算情報, data月単位情報.XX_対象年月)
                    ' Shown only when the check returns text.
                    If msg検証 <> "" Then MsgBox(msg検証)

                End If

            End With
        End With

        ' Shown at most once until the flag is cleared; the service name defaults to 訪問看護, becomes
        ' 看護小規模多機能 when the authenticated composite flag is set, or else 定期巡回 when the service
        ' kind converts to 76.
        If mIsターミナルケア算定メッセージ表示済み = False _
        AndAlso "" <> m請求計算情報.DB月単位情報_実績.ターミナルケア算定_FK_事業所 Then

            mIsターミナルケア算定メッセージ表示済み = True     '二度表示は無し

            ' 介護報酬算定出来る
            Dim Selectサービス種類名 As String = "訪問看護"
            If fc_.Is複合型サービス版_認証済み Then
                Selectサービス種類名 = "看護小規模多機能"
            Else
                If 76 = fc.ToInt(m請求計算情報.DB月単位情報_実績.ターミナルケア算定_サービス種類, False) Then
                    Selectサービス種類名 = "定期巡回"
                End If
            End If
            MsgBox("当月に" & Selectサービス種類名 & "の「ターミナルケア加算」を算定しています。")
        End If

        ' Runs after every load that did not exit early.
        check居宅介護支援事業者_届出年月日()
    End Sub

    ''' <summary>
    ''' Uses the user's insurance card valid at the billing month's first day; with a null
    ''' notification date nothing is shown, and otherwise a warning appears when
    ''' SiteiJigyosyoNo43_Jno is empty.
    ''' </summary>
    Private Sub check居宅介護支援事業者_届出年月日()
        Dim o利用者 As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
        Dim o保険証 As cCashHokensyo = o利用者.GetHokensyoInf(Me.m請求計算情報.請求年月_月初, False, "")

        Dim d届出 As Date = o保険証.get居宅介護支援事業者_届出年月日()

        If (mAdo.isNullDate(d届出)) Then
            ' 日付無 処理を終わる
            Exit Sub
        End If

        If String.IsNullOrEmpty(o保険証.SiteiJigyosyoNo43_Jno) Then
            MsgBox("被保険者証の居宅支援事業所の届出年月日(" & fc.d日付関係.和暦YMD(d届出, False) & ")が当月でない" & vbCr & "ため、スケジュールを作成できません。")
        End If
    End Sub

    ''' <summary>
    ''' Copies the two reduction flags plus every public field whose name matches the per-day or 77
    ''' reduction patterns; # in Like matches one digit and * any text, so a name such as
    ''' 対象_11_給付単位_日割1_開始日 would be copied.
    ''' </summary>
    Private Sub copy月単位情報の項目値(ByRef iFrom As c請求_月単位情報, ByRef iTo As c請求_月単位情報)
        '計画書　表示設定をコピーする
        iTo.対象_65_減算指定 = iFrom.対象_65_減算指定
        iTo.対象_66_減算指定 = iFrom.対象_66_減算指定

        For Each f As Reflection.FieldInfo In GetType(c請求_月単位情報).GetFields
            If f.Name Like "対象_##_給付単位_日割有無" OrElse f.Name Like "対象_##_給付単位_日割#*_開始日" OrElse f.Name Like "対象_##_給付単位_日割#*_終了日" Then
                '210年度施行対応にて追加機能 連続する日割項目
                '220年度対応新たな制約）JOINT-2 両項目追加
            ElseIf f.Name Like "対象_77_医療訪問看護減算*" Then
            Else
                ' Fields matching no pattern are left unchanged on iTo.
                Continue For
            End If

            Dim vw値 As Object = f.GetValue(iFrom)
            f.SetValue(iTo, vw値)
        Next
    End Sub


    ''' <summary>
    ''' Only combos whose Tag contains 認定申請 are filled, with six fixed entries whose key equals
    ''' their text; other tags leave the combo as is.
    ''' </summary>
    Public Overrides Sub bcInitCombo(combo As ComboBox)
        If combo Is Nothing OrElse combo.Tag Is Nothing Then
            Exit Sub
        End If

        Dim pCtrl As String = CStr(combo.Tag)
        Select Case True
            Case InStr(pCtrl, "認定申請") > 0
                With combo
                    .Items.Clear()
                    .Items.Add(New cComboData("1.新規申請中", "1.新規申請中"))
                    .Items.Add(New cComboData("2.変更申請中", "2.変更申請中"))
                    .Items.Add(New cComboData("3.更新申請中", "3.更新申請中"))
                    .Items.Add(New cComboData("4.認定済（新規）", "4.認定済（新規）"))
                    .Items.Add(New cComboData("5.認定済（継続）", "5.認定済（継続）"))
                    .Items.Add(New cComboData("N.その他", "N.その他"))
                End With
        End Select
    End Sub

#End Region


#Region " 画面表示・初期化系処理 "

    Public Overrides Function InvokeClearData() As Boolean
        With クライアントForm
            ' Bounds of 14 and 7 give 15 and 8 labels, all set to empty text.
            Dim d1(14) As Label
            d1(0) = .lbl単位数_11
            d1(1) = .lbl単位数_12
            d1(2) = .lbl単位数_13
            d1(3) = .lbl単位数_14
            d1(4) = .lbl単位数_15
            d1(5) = .lbl単位数_16
            d1(6) = .lbl単位数_72
            d1(7) = .lbl単位数_17
            d1(8) = .lbl単位数_21
            d1(9) = .lbl単位数_22
            d1(10) = .lbl単位数_23
            d1(11) = .lbl単位数_31
            d1(12) = .lbl単位数_71
            d1(13) = .lbl単位数_73
            d1(14) = .lbl単位数_99
            For Each l1 As Label In d1
                l1.Text = ""
            Next
            Dim d2(7) As Label
            d2(0) = .単位数_利用分
            d2(1) = .単位数_限度額
            d2(2) = .金額_保険分
            d2(3) = .金額_公費分
            d2(4) = .金額_利用者負担分
            d2(5) = .日数_前月末までの連続利用分
            d2(6) = .日数_当月初からの連続利用分
            d2(7) = .日数_継続利用分
            For Each l2 As Label In d2
                l2.Text = ""
            Next
            .lbl月間スケジュール_件数.Text = " 件"
            .lbl月間スケジュール_単位数.Text = " 単位"

        End With
        ' Clearing the display also clears the unsaved-change flag.
        Me.IsUpdate = False
    End Function

    ''' <summary>
    ''' Every argument is ignored; only the month list is rebuilt.
    ''' </summary>
    Public Overrides Sub InvokeMakeList(Optional findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")
        make対象年月コンボ()
    End Sub

    ''' <summary>
    ''' Loads all of the user's monthly rows, oldest first, then builds mCmb対象年月リスト from the last
    ''' selectable month backwards, adding per month the plan record or a placeholder, then the
    ''' actual record if found.
    ''' </summary>
    Private Sub make対象年月コンボ()
        Dim m2009 As c請求_月単位情報() = New c請求_月単位情報() {}

        ' 対象となる利用者の全てを読み込む
        Dim 状態_ As FCLib.en.プランまたは実績
        Dim str日付項目 As String
        Dim str検索表_ As String = DB_TBL_NAME
        str日付項目 = "ケアプラン_対象年月"
        状態_ = FCLib.en.プランまたは実績.プラン
        If Is実績 Then
            str検索表_ = "T_実績管理_月単位情報"
            str日付項目 = "実績_対象年月"
            状態_ = FCLib.en.プランまたは実績.実績
        End If

        ' and [ケアプラン_状態] <> '試算' ... 前月試算してから今月作成する可能性が・・・スケジュールでも操作できる物に限定してはいる
        Dim strWhere As String = String.Format("[FK_利用者] = '{0}' Order By [{1}]", Replace(mSelected利用者Key, "'", "''"), str日付項目)
        Dim listSeq As cAdo = fc.AdoObj_Seq
        listSeq.GetRs_SelectAll(str検索表_, strWhere, "")

        Dim index As Integer = -1
        Do While Not listSeq.EOF
            index += 1
            ReDim Preserve m2009(index)
            m2009(index) = New c請求_月単位情報(mSelected利用者Key, 0)
            m2009(index).LoadData_Ado(listSeq, 状態_)
            listSeq.MoveNext()
        Loop

        mCmb対象年月リスト.Clear()
        ' One month before a fixed start month is the lowest month listed, unless the debug
        ' setting moves it earlier.
        Dim dateCounter As Date = New Date(2018, 4, 1).AddMonths(-1)
        If PropIni.IsDebug_平成24年1月から表示 Then
            dateCounter = New Date(2011, 1, 1)
        End If

        Dim plus_month As Integer = 12
        ' DateSerial carries the month overflow, so month 5 plus 12 gives month 5 of the next
        ' year.
        Dim dateEnd確定作成以外の最終選択可能年月 As Date = DateSerial(fc.d日付関係.西暦Y_Int(fc.d日付関係.当日(False)), fc.d日付関係.西暦M_Int(fc.d日付関係.当日(False)) + plus_month, 1)
        ' With expired authentication the end becomes the expiry date moved by 1 month, replacing
        ' the 12-month range.
        If m認証.Is認証期限切れ_機能制限中 Then
            dateEnd確定作成以外の最終選択可能年月 = fc.d日付関係.翌月または前月(PropDB.FC_認証期限日付, 1)
        End If

        If PropIni.IsDebug_各種年月コンボ延長月数 <> 0 Then
            dateEnd確定作成以外の最終選択可能年月 = fc.d日付関係.翌月または前月(dateEnd確定作成以外の最終選択可能年月, PropIni.IsDebug_各種年月コンボ延長月数)
        End If
        ' The end date doubles as the cursor and is lowered one month per pass.
        Do While dateCounter <= dateEnd確定作成以外の最終選択可能年月

            Dim c As c請求_月単位情報 = Nothing
            c = c請求_月単位情報.Find(m2009, dateEnd確定作成以外の最終選択可能年月, FCLib.en.プラン_状態.プラン)
            If c IsNot Nothing Then
                mCmb対象年月リスト.Add(c)
            Else
                ' ★ プランが存在しない利用者の場合を考慮する
                c = New c請求_月単位情報(mSelected利用者Key, fc.d日付関係.西暦YM_Int(dateEnd確定作成以外の最終選択可能年月))
                c.XX_対象年月 = fc.d日付関係.西暦YM_Int(dateEnd確定作成以外の最終選択可能年月)
                c.更新キー = ""
                mCmb対象年月リスト.Add(c)
            End If
            c = c請求_月単位情報.Find(m2009, dateEnd確定作成以外の最終選択可能年月, FCLib.en.プラン_状態.実績)
            If c IsNot Nothing Then
                mCmb対象年月リスト.Add(c)
            End If
            ' DateSerial with month 0 gives December of the previous year, so the step crosses
            ' year boundaries.
            dateEnd確定作成以外の最終選択可能年月 = DateSerial(fc.d日付関係.西暦Y_Int(dateEnd確定作成以外の最終選択可能年月), fc.d日付関係.西暦M_Int(dateEnd確定作成以外の最終選択可能年月) - 1, 1)
        Loop


        ' With no daily-life items, the list gets 48 blank rows while its top row index is kept
        ' across the clear.
        If mList日常生活.Count = 0 Then

            With クライアントForm.lst週間活動_提供回数
                .BeginUpdate()
                Dim startRow As Integer = ._My行頭Index
                .ListClear()
                For idx As Integer = 0 To 47
                    .ListAdd(New cComboData(" ", ""))
                Next
                ._My行表示_無変化 = True
                ._My行頭Index = startRow
                .Refresh()
                .EndUpadte()
            End With

        End If
    End Sub

#Region " 表示コントロール更新系処理 "
    ''' <summary>
    ''' Falls back to the user list's month when no date is selected.
    ''' </summary>
    Private Function f_get画面_基準_対象年月() As Date
        If mAdo.isNullDate(mFirstCare_共通情報.Selected対象年月日) Then
            Return m利用者リスト.RiyosyaListOptionNengetu
        End If
        Return mFirstCare_共通情報.Selected対象年月日
    End Function
    ''' <summary>
    ''' Refills the combo from mCmb対象年月リスト and selects by priority: same index as before, then a
    ''' non-試算 item of the base month, then a 試算 item of it, then the last item added.
    ''' </summary>
    Private Sub dispコンボ_対象年月()

        Dim strSelect対象年月_text As String = ""
        Dim sel対象年月_planUtisanAlt As cComboData = Nothing
        Dim sel対象年月_DefaultPlan As cComboData = Nothing
        Dim sel対象年月_DefaultJissekiAlt As cComboData = Nothing
        Dim sel対象年月_plan As cComboData = Nothing
        With クライアントForm.cmb対象年月
            ' Read before Clear resets it; it restores the position, not the month, when the list
            ' changed.
            Dim idxCombo As Integer = .SelectedIndex
            .BeginUpdate()
            With .Items
                .Clear()
                ' プランメインから実績メインへの切り替えの場合のセット

                ' 「実績」作成されていない場合
                strSelect対象年月_text = fc.d日付関係.和暦YM(Me.f_get画面_基準_対象年月(), False)
                For index As Integer = 0 To mCmb対象年月リスト.Count - 1
                    '年月を和暦年月文字列に今回毎回掛けずに、まとめて処理する仕組みに変えれば
                    '処理速度を大幅に短くなる筈です。
                    Dim dateWork As String = fc.d日付関係.和暦YM(mCmb対象年月リスト(index).XX_対象年月_Date, False)
                    Dim cW As cComboData = mCmb対象年月リスト(index).MakeCombo行情報()
                    .Add(cW)
                    ' Overwritten each pass, so it ends as the last item, the oldest month.
                    sel対象年月_DefaultPlan = cW
                    If idxCombo = index Then
                        sel対象年月_plan = cW
                    End If
                    ' Months are matched by their era year-month text, not by date value.
                    If strSelect対象年月_text = dateWork Then
                        ' 状態値定数変更に伴う修正
                        If "試算" = mCmb対象年月リスト(index).XX_状態 Then
                            sel対象年月_planUtisanAlt = cW
                        Else
                            sel対象年月_DefaultJissekiAlt = cW
                        End If
                    End If
                Next

            End With
            .EndUpdate()
            If sel対象年月_plan IsNot Nothing Then
                .SelectedItem = sel対象年月_plan
            ElseIf sel対象年月_DefaultJissekiAlt IsNot Nothing Then
                .SelectedItem = sel対象年月_DefaultJissekiAlt
            ElseIf sel対象年月_planUtisanAlt IsNot Nothing Then
                .SelectedItem = sel対象年月_planUtisanAlt
            End If
            ' With an empty list this stays Nothing and the combo has no selection.
            If .SelectedItem Is Nothing Then
                .SelectedItem = sel対象年月_DefaultPlan
            End If
        End With
    End Sub

    Private Sub dispボタン_View表示形式()
        With クライアントForm
            ' The array order is what maps each integer value of mView表示形式 to a button; only the
            ' matching one is marked selected.
            Dim buttons As MyButton() = New MyButton() {.btn表示形式_週間, .btn表示形式_月間, .btn表示形式_カレンダー, .btn表示形式_提供票}
            For idx As Integer = 0 To 3
                buttons(idx)._MyIs選択状態 = (idx = CInt(Me.mView表示形式))
                buttons(idx).Refresh()
            Next
        End With
    End Sub

#End Region

#End Region

End Class
