' Saves this screen's medical-insurance billing data and handles its screen events. The save
' method writes the monthly billing record, the monthly and weekly schedule rows and the
' public-expense adjustments. It reads and updates the shared calculation state in m請求計算情報_医療. For
' plans that are provisional or confirmed, it also copies the plan record into the actual-results
' tables. The other handlers refresh the user list after a delete and attach or detach focus
' handlers around list clicks. They also paint the blue divider lines and clear the view selection
' when a service-type drag starts.
Option Strict Off
Option Explicit On

Imports FCLib
Imports FC2V7施設IF
Imports FCLib.en介護保険_訪問看護_請求書.en交換情報_最大数
Imports FCLib.fc

Partial Public Class c予定管理_スケジュール画面
    Inherits c画面_基本

#Region "フィールド"


#End Region


    ''' <summary>
    ''' is医療データあり is passed ByVal, so the values assigned to it inside only steer this method and
    ''' never reach the caller.
    ''' </summary>
    Private Sub InvokeSaveDataExtractedFor医療(ByVal mainData As c請求_月単位情報,
                                         ByVal jissekiMain As c請求_月単位情報,
                                         ByVal adoObj As FCLib.cAdo,
                                         ByVal is医療データあり As Boolean,
                                         ByVal w医療スケジュールのみの週間_リスト As List(Of c週間DB_データ),
                                         ByVal w医療スケジュールのみの月間_予定リスト As List(Of c月間DB_データ),
                                         ByVal w医療スケジュールのみの月間_実績リスト As List(Of c月間DB_データ))

        ' Runs only for a provisional or confirmed plan. It saves either the plan or the actual
        ' record, chosen by Is実績. In plan mode the Isプラン block below then writes the plan record
        ' again.
        If mプランの確定方法 = en.プランの確定方法.暫定 OrElse mプランの確定方法 = en.プランの確定方法.確定 Then
            Dim 医療_請求_月単位情報 = Me.m請求計算情報_医療.DB月単位情報_予定
            ' In plan mode the record is keyed to the current main record's PK.
            Dim jissekimain_fk = mainData.PK_XXメイン

            Dim 医療_月間DB_データ_リスト = Me.m請求計算情報_医療.DB月間予定_リスト

            Dim plan_or_jisseki = en.プランまたは実績.プラン

            If Is実績 Then
                医療_請求_月単位情報 = Me.m請求計算情報_医療.DB月単位情報_実績
                ' In actual mode the record keeps its own FK_メイン. Only when that is empty does it
                ' fall back to the actual main record's PK.
                jissekimain_fk = 医療_請求_月単位情報.FK_メイン
                If "" = jissekimain_fk Then
                    jissekimain_fk = jissekiMain.PK_XXメイン
                End If

                医療_月間DB_データ_リスト = Me.m請求計算情報_医療.DB月間実績_リスト

                plan_or_jisseki = en.プランまたは実績.実績
            End If

            ' Data counts as present when any of three tests passes: the input flag, a non-empty
            ' monthly list, or a pending 療養費明細 update. Later tests run only while the earlier ones
            ' fail.
            is医療データあり = 医療_請求_月単位情報._Isデータ入力あり

            If Not is医療データあり Then

                is医療データあり = 医療_月間DB_データ_リスト.Count > 0
            End If

            If Not is医療データあり Then

                is医療データあり = 医療_請求_月単位情報.Is療養費明細Update
            End If


            If is医療データあり Then
                医療_請求_月単位情報.FK_メイン = jissekimain_fk
                医療_請求_月単位情報.FK_利用者 = mainData.FK_利用者
                医療_請求_月単位情報.状態 = mainData.XX_状態
                医療_請求_月単位情報.対象年月 = mainData.XX_対象年月

                医療_請求_月単位情報.請求金額 = Me.m請求計算情報_医療._合計_請求金額
                医療_請求_月単位情報.保険給付額 = Me.m請求計算情報_医療._合計_保険分
                医療_請求_月単位情報.公費請求額 = Me.m請求計算情報_医療._合計_公費分
                医療_請求_月単位情報.利用者負担額 = Me.m請求計算情報_医療._合計_利用者負担分

                ' A record without an update key gets a new GUID before it is saved.
                If "" = 医療_請求_月単位情報.更新キー Then
                    医療_請求_月単位情報.更新キー = System.Guid.NewGuid().ToString()
                End If

                Dim isUpdateOk = False
                ' Update-or-append: each existing row with this FK_メイン is loaded as the
                ' before-state. The field differences are appended to the log, and then the row is
                ' overwritten. isUpdateOk stays False only when no row matched.
                For Each ado As cAdo In New FCLib.SelectUpdate(c医療_請求_月単位情報._TBL名(plan_or_jisseki), String.Format("[FK_メイン] = '{0}'", 医療_請求_月単位情報.FK_メイン), adoObj)
                    Dim 更新前 = New c医療_請求_月単位情報("", 0)
                    更新前.LoadData_Ado(ado)
                    Dim 更新情報Addtion = cデータ_基本.IsUpdate_フィールド新旧値リスト作成(更新前, 医療_請求_月単位情報)

                    医療_請求_月単位情報.ログ更新情報 = cデータ_基本.f_Appendログ更新情報(医療_請求_月単位情報.ログ更新情報, 更新情報Addtion)

                    isUpdateOk = True
                    医療_請求_月単位情報.SaveData_Ado(ado, False)
                Next
                If Not isUpdateOk Then
                    For Each ado As cAdo In New FCLib.SelectAppend(c医療_請求_月単位情報._TBL名(plan_or_jisseki), adoObj)
                        ado.Append()
                        医療_請求_月単位情報.FK_メイン = jissekimain_fk
                        医療_請求_月単位情報.更新キー = System.Guid.NewGuid().ToString()
                        医療_請求_月単位情報.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<新規追加>")
                        医療_請求_月単位情報.SaveData_Ado(ado, False)
                    Next
                End If

                ' The monthly schedule rows go to the plan or actual table matching
                ' plan_or_jisseki, under the same main key as the billing record.
                c医療_月間DB_データ.WriteDB_介護スケジュールリストから保存(adoObj, plan_or_jisseki, jissekimain_fk, 医療_月間DB_データ_リスト)

            End If

        End If

        ' Plan mode. This block runs for every plan save, whatever the confirmation method.
        If Isプラン Then
            is医療データあり = Me.m請求計算情報_医療.DB月単位情報_予定._Isデータ入力あり

            If Not is医療データあり Then
                is医療データあり = w医療スケジュールのみの月間_予定リスト.Count > 0
            End If

            ' The count test uses the passed-in weekly list, but the rows written come from
            ' DB週間予定_リスト. When the list is empty, the stored weekly rows for this main record are
            ' removed instead.
            If w医療スケジュールのみの週間_リスト.Count > 0 Then
                c医療_週間DB_データ.WriteDB_介護スケジュールリストから保存(adoObj, mainData.PK_XXメイン, Me.m請求計算情報_医療.DB週間予定_リスト)
            Else '外部データ取り込み後、画面を閉じた場合、このタイミングでは週間データは作成不能である。
                '古いデータの削除処理を行う。
                cデータ_基本.DeleteRowsPhysically(adoObj, c医療_週間DB_データ._TBL名, String.Format("[FK_メイン] = '{0}'", mainData.PK_XXメイン))
            End If


            If is医療データあり Then
                If "" = Me.m請求計算情報_医療.DB月単位情報_予定.更新キー Then
                    Me.m請求計算情報_医療.DB月単位情報_予定.更新キー = System.Guid.NewGuid().ToString()
                End If

                ' Debug-only path for a plan moved back to trial. If no other non-trial plan
                ' exists for the same user and month, the actual billing rows, the adjustments and
                ' the actual monthly rows for this main key are deleted.
                If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 = True Then
                    'プラン試算を解除されてしまった場合
                    If mainData.XX_状態 = "試算" Then

                        '暫定・確定してプランが存在する場合、削除を行わない
                        Dim is暫定HasPlan = False
                        For Each ado As cAdo In New FCLib.SelectUpdate(DB_TBL_NAME, String.Format("[PK_プラン_メイン] <> '{0}' And [FK_利用者] = '{1}' And [ケアプラン_対象年月] = '{2}' And [ケアプラン_状態] <> '試算'", mainData.PK_XXメイン, mainData.FK_利用者, mainData.XX_対象年月), adoObj)
                            is暫定HasPlan = True
                        Next
                        If Not is暫定HasPlan Then
                            cデータ_基本.DeleteRowsPhysically(adoObj, c医療_請求_月単位情報._TBL名(en.プランまたは実績.実績), String.Format("[FK_メイン] = '{0}'", mainData.PK_XXメイン))

                            Me.m請求計算情報_医療.kouhiTyouseigakuCollector.delete公費負担額調整(adoObj, String.Format("[FK_メイン] = '{0}'", mainData.PK_XXメイン), "<プラン「試算」への変更による削除>")

                            cデータ_基本.DeleteRowsPhysically(adoObj, c医療_月間DB_データ._TBL名(en.プランまたは実績.実績), String.Format("[FK_メイン] = '{0}'", mainData.PK_XXメイン))

                            ' The LIKE pattern is the main PK with its last two characters
                            ' removed, e.g. "ABC01" gives 'ABC_%'. The PK must have at least two
                            ' characters, or Mid gets a negative length.
                            cデータ_基本.DeleteRowsPhysically(adoObj, "T_実績管理_月単位情報", String.Format("[PK_実績_メイン] Like '{0}_%'", Mid(mainData.PK_XXメイン, 1, Len(mainData.PK_XXメイン) - 2)))
                        End If

                    End If
                End If
                '-------------------------------------

                If mプランの確定方法 = en.プランの確定方法.確定 OrElse mプランの確定方法 = en.プランの確定方法.暫定 Then

                    ' Identity fields and the four totals are copied from the main record and the
                    ' calculation result before the plan record is saved.
                    Me.m請求計算情報_医療.DB月単位情報_予定.FK_メイン = mainData.PK_XXメイン
                    Me.m請求計算情報_医療.DB月単位情報_予定.FK_利用者 = mainData.FK_利用者

                    Me.m請求計算情報_医療.DB月単位情報_予定.状態 = mainData.XX_状態
                    Me.m請求計算情報_医療.DB月単位情報_予定.対象年月 = mainData.XX_対象年月

                    Me.m請求計算情報_医療.DB月単位情報_予定.請求金額 = Me.m請求計算情報_医療._合計_請求金額
                    Me.m請求計算情報_医療.DB月単位情報_予定.保険給付額 = Me.m請求計算情報_医療._合計_保険分
                    Me.m請求計算情報_医療.DB月単位情報_予定.公費請求額 = Me.m請求計算情報_医療._合計_公費分
                    Me.m請求計算情報_医療.DB月単位情報_予定.利用者負担額 = Me.m請求計算情報_医療._合計_利用者負担分

                    Dim isUpdateOk = False
                    ' The same update-or-append pattern for the plan record. Log entries are
                    ' prefixed with the confirmation method's name.
                    For Each ado As cAdo In New FCLib.SelectUpdate(c医療_請求_月単位情報._TBL名(en.プランまたは実績.プラン), String.Format("[FK_メイン] = '{0}'", Me.m請求計算情報_医療.DB月単位情報_予定.FK_メイン), adoObj)
                        Dim 更新前 = New c医療_請求_月単位情報("", 0)
                        更新前.LoadData_Ado(ado)
                        Dim 更新情報Addtion = cデータ_基本.IsUpdate_フィールド新旧値リスト作成(更新前, Me.m請求計算情報_医療.DB月単位情報_予定)

                        更新情報Addtion.Insert(0, "<更新>(" & mプランの確定方法.ToString & ")")

                        Me.m請求計算情報_医療.DB月単位情報_予定.ログ更新情報 = cデータ_基本.f_Appendログ更新情報(Me.m請求計算情報_医療.DB月単位情報_予定.ログ更新情報, 更新情報Addtion)

                        isUpdateOk = True
                        Me.m請求計算情報_医療.DB月単位情報_予定.SaveData_Ado(ado, False)
                    Next

                    If Not isUpdateOk Then
                        For Each ado As cAdo In New FCLib.SelectAppend(c医療_請求_月単位情報._TBL名(en.プランまたは実績.プラン), adoObj)
                            ado.Append()
                            Me.m請求計算情報_医療.DB月単位情報_予定.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<新規追加>(" & mプランの確定方法.ToString & ")")
                            Me.m請求計算情報_医療.DB月単位情報_予定.SaveData_Ado(ado, False)
                        Next
                    End If

                    ' The actual record keeps its existing update key; a new GUID is made only
                    ' when it has none.
                    Dim 確定時に更新キーが存在しない場合に生成する_暫定時に更新キー_実績メインのキーを取得する = m請求計算情報_医療.DB月単位情報_実績.更新キー
                    Dim fk_実績メインキー As String = jissekiMain.PK_XXメイン

                    If "" = 確定時に更新キーが存在しない場合に生成する_暫定時に更新キー_実績メインのキーを取得する Then
                        確定時に更新キーが存在しない場合に生成する_暫定時に更新キー_実績メインのキーを取得する = System.Guid.NewGuid().ToString()
                    End If

                    ' The value from jissekiMain is overwritten at once, so the actual record
                    ' always shares the plan record's main key.
                    fk_実績メインキー = Me.m請求計算情報_医療.DB月単位情報_予定.FK_メイン

                    ' プランの確定方法　.置き換わったタイミング で その直前の実績の請求データは削除する
                    cデータ_基本.DeleteRowsPhysically(adoObj, c医療_請求_月単位情報._TBL名(en.プランまたは実績.実績), String.Format("[FK_利用者] = '{0}' And [対象年月] = '{1}' And [FK_メイン] <> '{2}'", mainData.FK_利用者, mainData.XX_対象年月, Me.m請求計算情報_医療.DB月単位情報_予定.FK_メイン))


                    ' Adjustment rows are removed with the same filter as the rows above: same
                    ' user and month, any other main key.
                    Me.m請求計算情報_医療.kouhiTyouseigakuCollector.delete公費負担額調整(adoObj, String.Format("[FK_利用者] = '{0}' And [対象年月] = '{1}' And [FK_メイン] <> '{2}'", mainData.FK_利用者, mainData.XX_対象年月, Me.m請求計算情報_医療.DB月単位情報_予定.FK_メイン), "<[試算→暫定→確定]時の既存の実績メインの削除>")

                    ' The actual record starts as a copy of the plan record, then takes the actual
                    ' main key, update key and month.
                    Dim w実績 = New c医療_請求_月単位情報("", 0)
                    w実績.Clone(Me.m請求計算情報_医療.DB月単位情報_予定)

                    w実績.FK_メイン = fk_実績メインキー
                    w実績.更新キー = 確定時に更新キーが存在しない場合に生成する_暫定時に更新キー_実績メインのキーを取得する

                    w実績.対象年月 = mainData.XX_対象年月

                    ' An empty update key on the actual main record is treated as meaning that no
                    ' actual data exists yet.
                    Dim is実績メインデータが存在しないので新規 As Boolean = String.IsNullOrEmpty(jissekiMain.更新キー)

                    ' A new record, or any confirmed plan, takes its billing-exclusion flag from
                    ' the defaults. Otherwise it keeps the flag already on the actual main record,
                    ' with True stored as "1".
                    If is実績メインデータが存在しないので新規 OrElse mプランの確定方法 = en.プランの確定方法.確定 Then
                        'nullなら新規（次頁実行時は値をセットして不要）

                        If fc_.Is居宅介護支援のみ Then
                            ' With only home-care-support service the flag is always cleared,
                            ' whatever the default setting.
                            w実績.請求外フラグ = ""
                        Else
                            If mCashManager.m初期値情報.実績_初期値_請求対象外 Then
                                w実績.請求外フラグ = "1"
                            Else
                                w実績.請求外フラグ = ""
                            End If
                        End If

                    Else
                        ' IIf returns Object, and Option Strict Off lets it be assigned to the
                        ' string field.
                        w実績.請求外フラグ = IIf(jissekiMain.請求外フラグ = True, "1", "")
                    End If

                    isUpdateOk = False
                    ' Update path for the actual record. Unlike the plan saves, SaveData_Ado is
                    ' called with True here.
                    For Each ado As cAdo In New FCLib.SelectUpdate(c医療_請求_月単位情報._TBL名(en.プランまたは実績.実績), String.Format("[FK_メイン] = '{0}'", w実績.FK_メイン), adoObj)
                        isUpdateOk = True
                        Dim 更新前 = New c医療_請求_月単位情報("", 0)
                        更新前.LoadData_Ado(ado)
                        Dim 更新情報Addtion = cデータ_基本.IsUpdate_フィールド新旧値リスト作成(更新前, w実績)

                        更新情報Addtion.Insert(0, "<新規>(" & mプランの確定方法.ToString & ")")

                        w実績.ログ更新情報 = cデータ_基本.f_Appendログ更新情報(w実績.ログ更新情報, 更新情報Addtion)

                        w実績.SaveData_Ado(ado, True)
                    Next

                    If Not isUpdateOk Then
                        For Each ado As cAdo In New FCLib.SelectAppend(c医療_請求_月単位情報._TBL名(en.プランまたは実績.実績), adoObj)
                            ado.Append()

                            w実績.FK_メイン = mainData.PK_XXメイン
                            w実績.更新キー = System.Guid.NewGuid().ToString()
                            w実績.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<追加A>")
                            w実績.SaveData_Ado(ado, True)

                        Next
                    End If

                    ' The plan's monthly rows are also saved to the plan table under the actual
                    ' record's main key.
                    c医療_月間DB_データ.WriteDB_介護スケジュールリストから保存(adoObj, en.プランまたは実績.プラン, w実績.FK_メイン, Me.m請求計算情報_医療.DB月間予定_リスト)

                    ' Actual monthly rows under the actual main record's PK are cleared first, so
                    ' the copy below fully replaces them.
                    cデータ_基本.DeleteRowsPhysically(adoObj, c医療_月間DB_データ._TBL名(en.プランまたは実績.実績), String.Format("[FK_メイン] = '{0}'", jissekiMain.PK_XXメイン))
                    '暫定の月間の削除(実績時間による情報は保持していくるため、暫定DBの予定項目の空番号も削除している)
                    Dim w暫定 As New List(Of c医療_月間DB_データ)
                    ' Each schedule-only row is cloned, and its medical part gets a new GUID. A
                    ' row without a medical part adds Nothing to the list.
                    For Each wTmp As c月間DB_データ In w医療スケジュールのみの月間_予定リスト
                        Dim w2 As New c月間DB_データ
                        w2.Clone(wTmp)
                        If w2._医療_月間DB_データ IsNot Nothing Then
                            w2._医療_月間DB_データ.更新キー = System.Guid.NewGuid().ToString()
                        End If
                        w暫定.Add(w2._医療_月間DB_データ)
                    Next
                    c医療_月間DB_データ.WriteDB_介護スケジュールリストから保存(adoObj, en.プランまたは実績.実績, w実績.FK_メイン, w暫定)

                End If
            Else
                ' No medical data in the plan: its plan monthly rows are deleted. For a
                ' provisional or confirmed plan, the actual monthly rows under the same key are
                ' deleted too.
                cデータ_基本.DeleteRowsPhysically(adoObj, c医療_月間DB_データ._TBL名(en.プランまたは実績.プラン), String.Format("[FK_メイン] = '{0}'", mainData.PK_XXメイン))
                If mプランの確定方法 = en.プランの確定方法.確定 OrElse mプランの確定方法 = en.プランの確定方法.暫定 Then
                    cデータ_基本.DeleteRowsPhysically(adoObj, c医療_月間DB_データ._TBL名(en.プランまたは実績.実績), String.Format("[FK_メイン] = '{0}'", mainData.PK_XXメイン))
                End If
            End If


        ElseIf Is実績 Then

            ' Actual-results mode. Nothing is done when no actual record has been loaded.
            If Me.m請求計算情報_医療.DB月単位情報_実績 IsNot Nothing Then

                is医療データあり = Me.m請求計算情報_医療.DB月単位情報_実績._Isデータ入力あり

                If Not is医療データあり Then
                    is医療データあり = w医療スケジュールのみの月間_実績リスト.Count > 0
                End If

                If Not is医療データあり Then
                    ' With no input and no schedule rows, only the monthly actual rows are
                    ' deleted; the billing row itself is left as is.
                    cデータ_基本.DeleteRowsPhysically(adoObj, c医療_月間DB_データ._TBL名(en.プランまたは実績.実績), String.Format("[FK_メイン] = '{0}'", Me.m請求計算情報_医療.DB月単位情報_実績.FK_メイン))
                Else

                    If "" = Me.m請求計算情報_医療.DB月単位情報_実績.更新キー Then
                        Me.m請求計算情報_医療.DB月単位情報_実績.更新キー = System.Guid.NewGuid().ToString()
                    End If

                    ' Update only: no append follows. If no billing row exists for this key, the
                    ' record is not written, but the adjustments below are still saved.
                    For Each ado As cAdo In New FCLib.SelectUpdate(c医療_請求_月単位情報._TBL名(en.プランまたは実績.実績), String.Format("[FK_メイン] = '{0}'", Me.m請求計算情報_医療.DB月単位情報_実績.FK_メイン), adoObj)
                        Me.m請求計算情報_医療.DB月単位情報_実績.SaveData_Ado(ado, True)
                    Next

                    Me.m請求計算情報_医療.kouhiTyouseigakuCollector.save公費負担額調整(adoObj)

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' 20180116
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Function InvokeDeleteData() As Boolean
        ' The user list and its cache are rebuilt only after the base delete reports success.
        Dim result = MyBase.InvokeDeleteData()


        If result Then

            m利用者リスト.RenewCashAndRiyosyaList(False)

        End If
        Return result

    End Function

    Public Overrides Sub bc画面遷移がキャンセルされた()

        ' Restores the focus handlers that カテゴリ別共通リスト_Clicking detaches when a switch goes ahead.
        AddHandler_Focusイベント()

    End Sub

    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        MyBase.bcカテゴリ別共通リスト_Refresh()

        Notifyカテゴリ別共通リスト_Refresh()
    End Sub


    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)

        ' The flag is True only while the base handler runs, so code it calls can tell that a
        ' screen switch is about to happen.
        mIs画面切替え直前 = True
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        mIs画面切替え直前 = False

        ' Focus handlers are detached only when the switch was not cancelled and no base-month
        ' click is in progress.
        If isCancel = False Then
            ' 利用者の選択チェックと同時にフォーカスイベントがトリガされるのを回避する処理===================================
            If m利用者リスト.Is基準年月Click中 = False Then   '■/*iconPrevDate_Click...やボタンから呼ばれた場合*/では、Clicking処理自体をキャンセルしている。ここに到達するのは画面遷移直前の呼び出しのため、判定①と②の２つが必要。
                RemoveHandler_Focusイベント()   '判定①：登録期間変更中の場合は、ハンドル削除を行わない
            End If
            ' =================================================================================================
        End If

    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Riyosya As String)

        ' An empty user key does nothing.
        If PK_Riyosya = "" Then
        Else
            ' Nothing is done while a move to another screen is underway.
            If Is他の画面へ移ろうとしているとき Then
                Exit Sub
            End If

            ' Clearing these flags lets the terminal-care and daily-proration warnings show again
            ' for the newly clicked user.
            mIsターミナルケア算定メッセージ表示済み = False
            mIs日割警告メッセージ表示済み = False

            AddHandler_Focusイベント()

            ' A different user clears the selected date and the month combo, then restarts the
            ' screen. The same user only re-syncs the selected date from the combo, if one is
            ' chosen.
            If mSelected利用者Key <> PK_Riyosya Then
                mFirstCare_共通情報.Selected対象年月日 = Nothing
                クライアントForm.cmb対象年月.SelectedIndex = -1
                クライアントForm_Myプログラム開始()
            Else
                If propSelected_Cmb対象年月 IsNot Nothing Then
                    mFirstCare_共通情報.Selected対象年月日 = propSelected_対象年月_年月日
                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' One paint handler is shared by all four blue-line picture boxes. Each box is first filled
    ''' with solid blue and then gets white or tinted single-pixel marks.
    ''' </summary>
    Private Sub pic青い線_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pic月間ビュー_青い横線_上段.Paint,
                                                                                                  pic月間ビュー_青い横線_下段.Paint,
                                                                                                  pic月間ビュー_青い横線_短期系と福祉用具の境界.Paint,
                                                                                                  pic月間ビュー_青い縦線.Paint

        Dim pic As PictureBox = DirectCast(sender, PictureBox)
        Dim g As Graphics = e.Graphics

        Dim colorBlue As System.Drawing.Color = System.Drawing.Color.FromArgb(38, 161, 242)

        '明るいほうのブルーを塗りつぶし
        fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, 0, pic.Width, pic.Height, colorBlue, colorBlue, 1)

        Dim Left As Integer = 0

        ' Marks are drawn only when the repaint area is wider than 100 pixels.
        If e.ClipRectangle.Width > 100 Then '微調整時は不要だが、範囲指定.Visible=True 等を行った時に再描画範囲が小さすぎる値が渡ってくることがあるため。

            With Me.クライアントForm
                '■フォームのpicContainer.OnPaintを抜けないで、上部に表示されている一本の横線を表示　一本のままだと長すぎるため、月間ビューによって点線のズームアップ程度が異なる。ここを変更したら、予定管理.HScrollChanged も見直しを行う。
                Select Case Me.mView表示形式
                    ' Invoice mode gets only the plain fill.
                    Case en.View表示形式.日ごとのメモリ無し_請求書モード
                    Case en.View表示形式.スケジュール月間_小さめ

                        ' In the small monthly view, white dots go at fixed x positions 232 and
                        ' 884 on the top row.
                        fc.gグラフィック関係.draw点(g, 232, 0, System.Drawing.Color.White)
                        fc.gグラフィック関係.draw点(g, 884, 0, System.Drawing.Color.White)

                    Case Else
                        '　月間ビューの上段　下段
                        If Not sender.Equals(Me.pic月間ビュー_青い横線_短期系と福祉用具の境界) Then

                            Left = .pic曜日_日付ゲージ.Left - 1

                            fc.gグラフィック関係.draw点(g, Left, 0, System.Drawing.Color.FromArgb(209, 210, 179))
                            fc.gグラフィック関係.draw点(g, Left + 1, 0, System.Drawing.Color.White)

                            Left = .pic計画活動_提供回数.Left + 1

                            fc.gグラフィック関係.draw点(g, Left, 0, System.Drawing.Color.White)
                        End If
                End Select
            End With

        End If

    End Sub

    Private Sub btnドラッグ中サービス種類_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnドラッグ中サービス種類.MouseDown

        ' Invoice mode shows only the list view, so the drag start point is not recorded.
        If mView表示形式 = en.View表示形式.日ごとのメモリ無し_請求書モード Then

            Exit Sub '請求書モードでは、一覧ビューだけの画面なので、以下の処理は不要

        End If

        ' The drag start point is stored for use by later drag handling.
        mDragSyuruiStartXY = e.Location


        With Me.クライアントForm
            ' Only the weekly and standard monthly views clear their selected schedule and
            ' repaint; other views keep their selection.
            Select Case mView表示形式
                Case en.View表示形式.スケジュール週間
                    .My週間ビュー1._My表示ViewManager.Reset選択中解除_表示スケジュール()
                    .My週間ビュー1.Refresh()
                Case en.View表示形式.スケジュール月間_標準
                    .My月間_スケジュールビュー1._My表示ViewManager.Reset選択中解除_表示スケジュール()
                    .My月間_スケジュールビュー1.Refresh()
            End Select
        End With
    End Sub

End Class
