' Three routines of the schedule screen work on the database and the screen state held in fields
' such as m請求計算情報. One overwrites the medical-insurance plan month record and its daily detail
' rows with copies of the 実績 record and of the schedule rows passed in, keeping the plan's FK_メイン
' so the copies attach to the existing plan. The clear-button handler validates the selection and
' collects the month's 居住利用 charges for an optional delete. After confirmation it takes LockDB and
' physically deletes plan and/or 実績 rows across several tables, then unlocks or cancels the lock.
' After a successful clear it rewrites the 対象年月 combo entry and reruns the billing calculation and
' view refresh.
Imports FirstCareV5
Imports FCLib

    Partial Public Class c予定管理_スケジュール画面
        Inherits c画面_基本

#Region "CONST"
#End Region

#Region "Member"
#End Region

        '2019/04/23
        Private Sub ロック中のDB更新処理_実績からプランExtractedFor医療スケジュール(ByVal adoObj As cAdo, ByVal list表示中の医療スケジュール As List(Of c月間DB_データ))
            '医療保険の場合、月間スケジュールもコピー（上書き）する必要がある
            '   .List表示中の月間データも全削除して、あたらしいデータで更新する
            With adoObj
                '----- メイン
                .GetRs_Update(c医療_請求_月単位情報._TBL名(en.プランまたは実績.プラン), "[FK_メイン] = '" & m請求計算情報_医療.DB月単位情報_予定.FK_メイン & "'")
                ' EOF means no plan month row exists for the plan's FK_メイン, so a new record is
                ' built from the 実績 record and appended; otherwise the stored row is overwritten
                ' in place. In both branches the SaveData_Ado call after End If fills the current
                ' row of adoObj.
                If .EOF Then
                    Dim temp As New c医療_請求_月単位情報(m請求計算情報_医療.DB月単位情報_実績.FK_利用者, m請求計算情報_医療.DB月単位情報_実績.対象年月)
                    temp.Clone(m請求計算情報_医療.DB月単位情報_実績)
                    ' The clone carries the 実績 key values, so FK_メイン is replaced by the plan's key
                    ' and a fresh GUID becomes the row's 更新キー.
                    temp.FK_メイン = m請求計算情報_医療.DB月単位情報_予定.FK_メイン
                    temp.更新キー = System.Guid.NewGuid.ToString
                    m請求計算情報_医療.DB月単位情報_予定 = temp '後の処理で使うため
                    ' Append is called before the fields are set so that SaveData_Ado below fills
                    ' the newly appended row.
                    .Append()
                    m請求計算情報_医療.DB月単位情報_予定.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<追加>(実績=プラン)")
                Else
                    ' The stored row is read into tempOLD before the in-memory plan record is
                    ' overwritten, so the old/new field list for the change log can be built.
                    Dim tempOLD As New c医療_請求_月単位情報("", 0)
                    tempOLD.LoadData_Ado(adoObj)

                    ' Clone copies the 実績 values over the plan record; FK_メイン and 更新キー are saved
                    ' first and restored afterwards, so the row keeps its own identity.
                    Dim fk_メイン As String = m請求計算情報_医療.DB月単位情報_予定.FK_メイン
                    Dim 更新キー As String = m請求計算情報_医療.DB月単位情報_予定.更新キー
                    m請求計算情報_医療.DB月単位情報_予定.Clone(m請求計算情報_医療.DB月単位情報_実績)
                    m請求計算情報_医療.DB月単位情報_予定.FK_メイン = fk_メイン
                    m請求計算情報_医療.DB月単位情報_予定.更新キー = 更新キー
                    Dim list_update_fnvalue = cデータ_基本.IsUpdate_フィールド新旧値リスト作成(tempOLD, m請求計算情報_医療.DB月単位情報_予定)
                    ' The marker goes at index 0 so the log text starts with it, before the
                    ' per-field differences.
                    list_update_fnvalue.Insert(0, "<変更>(実績=プラン)")
                    m請求計算情報_医療.DB月単位情報_予定.ログ更新情報 = cデータ_基本.f_Appendログ更新情報("" _
                                                                              , list_update_fnvalue
                                                                             )

                End If
                Call m請求計算情報_医療.DB月単位情報_予定.SaveData_Ado(adoObj, False)
            End With
            '----- 明細
            '全削除→追加
            Dim listプランの医療スケジュール_毎 As New List(Of c医療_月間DB_データ)
            ' Each displayed row is copied rather than changed, pointed at the plan's FK_メイン and
            ' given a new GUID.
            For Each day月間データ_医療_old In list表示中の医療スケジュール
                Dim dbデータTemp_月間_医療 = New c医療_月間DB_データ
                dbデータTemp_月間_医療.Clone(day月間データ_医療_old._医療_月間DB_データ)
                dbデータTemp_月間_医療.FK_メイン = m請求計算情報_医療.DB月単位情報_予定.FK_メイン
                dbデータTemp_月間_医療.更新キー = System.Guid.NewGuid.ToString
                listプランの医療スケジュール_毎.Add(dbデータTemp_月間_医療)
            Next

            ' Keeps the last row visited by the loop so that one Update can be issued after it;
            ' stays Nothing when the plan has no detail rows.
            Dim objListAdoForDelete As cAdo = Nothing
            ' Existing plan detail rows are matched against the copies by 外部キー_請求明細 plus
            ' 外部キー_請求明細_毎__日付. Unmatched rows are physically deleted. A matched row is overwritten
            ' from its copy and removed from the to-add list, so only the remaining copies are appended
            ' below.
            For Each objAdo In New SelectUpdate(c医療_月間DB_データ._TBL名(en.プランまたは実績.プラン), "[FK_メイン] = '" & m請求計算情報_医療.DB月単位情報_予定.FK_メイン & "'", adoObj)
                objListAdoForDelete = objAdo
                Dim db = New c医療_月間DB_データ
                db.LoadData_Ado(objAdo)
                ' A copy matches on both the billing detail key and the per-day date;
                ' FirstOrDefault takes only the first match, so duplicate copies beyond it stay in
                ' the list and are appended as new rows.
                Dim delitem = listプランの医療スケジュール_毎.FirstOrDefault(Function(item) item.外部キー_請求明細 = db.外部キー_請求明細 _
                                                          AndAlso item.外部キー_請求明細_毎__日付 = db.外部キー_請求明細_毎__日付)
                If delitem Is Nothing Then
                    objListAdoForDelete.PhysicalDelete()
                Else
                    delitem.SaveData_Ado(objAdo)
                    objAdo.Update()
                    listプランの医療スケジュール_毎.Remove(delitem)
                End If
            Next
            ' This single Update on the last cursor comes in addition to the per-row Update of
            ' matched rows; it is skipped when no plan rows existed.
            If Not objListAdoForDelete Is Nothing Then objListAdoForDelete.Update()
            '追加
            Dim objAdoAppend = New SelectAppend(c医療_月間DB_データ._TBL名(en.プランまたは実績.プラン), adoObj).First
            For Each item In listプランの医療スケジュール_毎
                objAdoAppend.Append()
                item.FK_メイン = m請求計算情報_医療.DB月単位情報_予定.FK_メイン '見ての通り
                ' Appended rows get an addition log entry, while overwritten rows keep the log
                ' text carried by their copy.
                item.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<追加>(実績=プラン)")
                item.SaveData_Ado(objAdoAppend)
                objAdoAppend.Update()
            Next

        End Sub

        '2016/11/15 確定のロックは「介護保険かつ居宅介護支援のみ」の場合があるため、
        '           「saveImpl」のケースから「btn確定のロック_Click」処理を外出し
        '          （一覧から月単位画面に引き継いだ場合、同じ処理が２回動くため、デグレになっていた 22:11 2016/11/15 現在発生中）
        Private Sub クライアントForm_btn確定のロックClick(sender As Object, e As EventArgs)
            ' Only the in-memory flag, IsUpdate and the indicator button change here; this handler
            ' makes no database call, and answering No leaves everything as it was.
            If MsgBox("確定のロックを解除しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.m請求計算情報.DB月単位情報_プラン.確定済フラグ = False
                Me.IsUpdate = True
                クライアントForm.btn確定ロック中.Visible = False
            End If
        End Sub

        Private Sub クライアントForm_btnプランのクリア_Click(sender As Object, e As EventArgs)
            ' A user must be selected before any other check runs.
            If "" = Me.mSelected利用者Key Then
                MsgBox("利用者を選択してください。")
                Exit Sub
            End If

            Dim err As String = ""
            Dim update As Date
            ' Stops when the data was changed elsewhere after loading; err receives the other PC
            ' name and update the time, both shown with message 1811.
            If Me.Is他のユーザにすでに更新されているかのチェック(err, update) Then
                Call PropMsg.Show("1811", MsgBoxStyle.OkOnly, String.Format("更新したPC[ {0} ], 更新時間：{1}", err, fc.d日付関係.和暦YMDHM(update)))
                Exit Sub
            End If
            Dim isSuccess As Boolean = False
            Dim strName As String = "月間スケジュール"
            Dim strNameMainTbl As String = DB_TBL_NAME
            ' The name used in messages and the main table follow the mode: plan uses DB_TBL_NAME,
            ' 実績 uses T_実績管理_月単位情報.
            If Me.Is実績 Then
                strName = "スケジュール実績"
                strNameMainTbl = "T_実績管理_月単位情報"
            End If

            ' A month whose combo text contains 確定 cannot be cleared in either mode; only the
            ' first display text of the selected entry is checked.
            If 0 < InStr(Me.propSelected_Cmb対象年月.表示テキスト情報(0).表示テキスト, "確定") Then
                MsgBox(strName & "が「確定」のため、クリアできません")
                Exit Sub
            End If

            ' In plan mode the 確定のロック flag also blocks clearing; it is released through the lock
            ' button handler above.
            If Me.Isプラン AndAlso Me.m請求計算情報.DB月単位情報_プラン.確定済フラグ Then
                MsgBox("「確定のロック」により、スケジュールをクリアできません。")
                Exit Sub
            End If

            '041 予定管理(プラン)のロック解除やその他諸々 11:31 2017/07/18
            Dim adoObj As cAdo = fc.AdoObj_Seq
            Dim 実績メインCond As String = ""
            Dim pk_plan_main As String = ""
            Dim ケアプラン_対象年月 As Integer = 0
            Dim ケアプラン_状態 As String = "暫定"
            fc._Assert(propSelected_Cmb対象年月 IsNot Nothing, "対象年月データ が Nothing")
            fc._Assert(propSelected_Cmb対象年月.内部キー <> "", strName & "メインの内部キーが 未設定")
            ' A missing user key or a billing month that converts to 0 would make the delete
            ' conditions below meaningless, so the clear stops here.
            If "" = m請求計算情報.FK_利用者 OrElse 0 = fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初) Then
                MsgBox("内部キー情報が不正のため、クリアができません。- [" & m請求計算情報.FK_利用者 & "] <" & m請求計算情報.請求年月_月初 & ">")
                Exit Sub
            End If
            Dim 実績メイン表示データ情報Cond As String
            Dim Is表示データ情報削除 As Boolean
            Dim Is表示データ情報削除OK = False
            Dim Is削除強行 As Boolean = False
            実績メイン表示データ情報Cond = String.Format("{0}_{1}_%", m請求計算情報.FK_利用者, fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
            Is表示データ情報削除 = True
            ' Each 通所系 schedule row is checked with is通所系サービス削除可. At the first row that may not be
            ' deleted the loop ends, and the clear goes on only if Shift was held and the user
            ' confirmed forcing it.
            For Each objDb月間実績データ_毎 In Me.m請求計算情報.DB月間実績_リスト
                If objDb月間実績データ_毎.Is通所系スケジュール Then
                    Dim msgキャプション As String = IIf(Me.Is実績, "【実績のクリア】", "【プランのクリア】")
                    Dim is通所系サービス削除可_temp = is通所系サービス削除可(objDb月間実績データ_毎.サービス開始日時, Is表示データ情報削除, msgキャプション)
                    If Not is通所系サービス削除可_temp Then
                        Is削除強行 = True
                        If My.Computer.Keyboard.ShiftKeyDown Then
                            If MsgBox(msgキャプション & "を強行しますか？", MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                Is表示データ情報削除OK = True
                            End If
                        End If
                        Exit For        'ループの途中で抜ける
                    End If
                End If

            Next
            ' Example: a blocked row without Shift leaves Is削除強行 True and Is表示データ情報削除OK False, so
            ' the handler returns before anything is deleted.
            If Is削除強行 = True AndAlso Is表示データ情報削除OK = False Then Exit Sub

            ' The default prompt is the 実績 text; in plan mode it is replaced below with text that
            ' includes the plan's ケアプラン_状態.
            Dim meg As String = fc.d日付関係.和暦YM(Me.m請求計算情報.請求年月_月初, False) & "分のスケジュール実績情報をクリアします。よろしいですか？"
            Dim is予定削除 = False
            If Me.Is実績 Then
            Else
                実績メインCond = String.Format("[更新キー] = '{0}'", Me.propSelected_Cmb対象年月.内部キー)
                ' The plan main row is found by the selected combo entry's 内部キー. Its primary key,
                ' state and 対象年月 drive the deletes and the combo update later; with no row,
                ' pk_plan_main stays empty and the state stays 暫定.
                adoObj.GetRs_SelectAll(DB_TBL_NAME, 実績メインCond, "")
                If adoObj.EOF = False Then
                    pk_plan_main = adoObj.GetString("PK_プラン_メイン")
                    ケアプラン_状態 = adoObj.GetString("ケアプラン_状態")
                    ケアプラン_対象年月 = adoObj.GetInt("ケアプラン_対象年月")
                End If
                meg = fc.d日付関係.和暦YM(Me.m請求計算情報.請求年月_月初, False) & "分" & "【" & ケアプラン_状態 & "】" & "の月間スケジュール情報をクリアします。よろしいですか？"
            End If
            Dim sMsg = ""
            Dim dic居住サービスの種類 As New Dictionary(Of String, c予定管理_スケジュール画面.c居住サービス_Data)
            Dim councel1 As Integer = 0
            ' Collects the user's 居住利用 rows for the month, grouped by 課金コード, for the optional
            ' delete offered in the dialog.
            For Each dbデータ_毎 In New SelectAll(cデータ_居住利用._TBL名, String.Format(" [FK_利用者] = '{0}' And [対象年月] = '{1}'", Me.m請求計算情報.FK_利用者, fc.d日付関係.西暦YM_Int(Me.m請求計算情報.請求年月_月初)), "", adoObj)
                Dim db = New cデータ_居住利用()
                dbデータ_毎.Load_1レコード(db, Nothing)
                Dim dbサービス As cデータ_登録_有料サービスBase = Nothing
                Dim is家賃 As String = ""

                ' Months before 201910 look the charge code up in cデータ_登録_有料サービス and later months
                ' in cデータ_登録_有料サービス_201910; the rent code is the same constant in both branches.
                If fc.d日付関係.西暦YM_Int(Me.m請求計算情報.請求年月_月初) < 201910 Then
                    '201910(中) 以前
                    dbサービス = cデータ_登録_有料サービス.Find(db.課金コード)
                    is家賃 = cデータ_登録_有料サービスBase.家賃コード
                Else
                    '201910(中) 以降
                    dbサービス = cデータ_登録_有料サービス_201910.Find(db.課金コード)
                    is家賃 = cデータ_登録_有料サービスBase.家賃コード
                End If

                ' Rows of service type 給食 and rows with the rent code are neither counted nor
                ' offered for deletion.
                If CType(fc.ToInt(dbサービス.対象_サービス種類, False), E_サービス等の種類) = E_サービス等の種類.給食 OrElse is家賃 = db.課金コード Then
                    '給食 は 集計対象外
                    '家賃コードは月単位の為、ここでは集計無し
                Else
                    Dim data = New c予定管理_スケジュール画面.c居住サービス_Data
                    ' A repeated code only adds its 更新キー and raises 回数; name, unit and 単価 come
                    ' from the first row with that code. Example: three rows of code A at 500 give
                    ' one entry A with 単価 500 and 回数 3.
                    If dic居住サービスの種類.TryGetValue(db.課金コード, data) Then
                        data.更新キーList.Add(db.更新キー, "'", ",", "")
                        data.回数 += 1
                    Else
                        data = New c予定管理_スケジュール画面.c居住サービス_Data
                        With data
                            .更新キーList.Add(db.更新キー, "'", ",", "")
                            .課金コード = db.課金コード
                            .名称 = db.課金名称
                            ._課金単位 = dbサービス._p課金単位
                            .回数 = 1
                            .単価 = db._金額
                        End With
                        dic居住サービスの種類.Add(db.課金コード, data)
                    End If
                End If
            Next
            ' Builds the tooltip text, one line per charge kind, separated by carriage returns.
            For Each temp In dic居住サービスの種類
                Dim data = temp.Value
                If "" <> sMsg Then
                    sMsg &= Chr(13)
                End If
                If " " = data.課金コード Then
                    '>2019/02
                    '月単位課金（※起こりえないケース）
                    If 0 = data.単価 Then
                        Continue For '金額が 0の場合は表示しない
                    End If
                    sMsg &= "【月単位】部屋家賃 \" & Format(data.単価, "#,##0")
                Else
                    ' Example: code A, name N, 単価 1500 and 回数 3 give a line such as 【unit】A N
                    ' \1,500 3回.
                    sMsg &= "【" & data._課金単位.ToString & "】" & data.課金コード & " " & data.名称 & " \" & Format(data.単価, "#,##0") & " " & data.回数 & "回"
                End If
            Next
            Dim form As dlgプランまたは実績のクリア確認 = New dlgプランまたは実績のクリア確認
            With form
                .Label1.Text = meg
                ' The delete-charges check box is hidden when fc_.Is居宅介護支援のみ is True or the plan
                ' is 試算; otherwise its text gains the number of charge kinds found.
                If fc_.Is居宅介護支援のみ OrElse ケアプラン_状態 = "試算" Then
                    .CheckBox1.Visible = False
                Else
                    .CheckBox1.Text &= "(「" & dic居住サービスの種類.Count & " 種類」割当済み)"
                End If
                .ToolTip1.SetToolTip(.CheckBox1, sMsg)

                Dim ret = .ShowDialog(クライアントForm)
                ' Charges are deleted only when the box was ticked and at least one kind was
                ' collected, and never for a 試算 plan. Cancel ends the handler before any lock is
                ' taken.
                If ret = DialogResult.OK Then
                    If ケアプラン_状態 = "試算" Then
                    Else
                        'クリアしたときは同時に削除
                        is予定削除 = .CheckBox1.Checked = True AndAlso 0 < dic居住サービスの種類.Count
                    End If
                Else
                    Exit Sub
                End If
            End With
            Me.IsUpdate = False '先に行う必要がある ハードロックでDBを更新するため

            実績メインCond = String.Format("[FK_利用者] = '{0}' And [実績_対象年月] = '{1}'" _
                                        , Me.m請求計算情報.FK_利用者, fc.d日付関係.西暦YM_Int(Me.m請求計算情報.請求年月_月初))
            ' The 実績 main row of the same user and month is read in both modes, because clearing a
            ' non-試算 plan deletes that month's 実績 data as well.
            adoObj.GetRs_SelectAll("T_実績管理_月単位情報", 実績メインCond, "")
            Dim pk_実績_メイン As String = ""
            Dim 実績_状態 As String = ""
            Dim 更新キー As String = ""
            If adoObj.EOF = False Then
                pk_実績_メイン = adoObj.GetString("PK_実績_メイン")
                実績_状態 = adoObj.GetString("実績_状態")
                更新キー = adoObj.GetString("更新キー")
            End If

            Dim fk_plan_main_exのクリア用 As String = ""
            If Me.Isプラン Then
                ' Only plan mode sets this key; it selects the plan main row to delete and appears
                ' after P= in the failure log.
                fk_plan_main_exのクリア用 = Me.propSelected_Cmb対象年月.内部キー '表示日付決定のため
            End If

            If DateJpModule.IsDate(fk_plan_main_exのクリア用) Then
                '正常
            End If

            'ロック
            adoObj = LockDB()
            Dim proc予定管理削除_Temp As String = ""
            ' Every delete below uses the connection returned by LockDB; Finally calls UnLockDB
            ' after success and CancelLockDB after any exception.
            Try
                '1
                proc予定管理削除_Temp = "<プランのクリアによる削除>"

                If ケアプラン_状態 = "試算" Then
                Else
                    If is予定削除 Then

                        ' The 更新キー values of all kinds are joined into one quoted list, so a
                        ' single physical delete removes them; councel1 keeps the count for the
                        ' success message.
                        Dim sqlWhere居住サービス_スケ As New cSqlString
                        For Each dic_data_毎 In dic居住サービスの種類
                            Dim data = dic_data_毎.Value
                            For Each 更新キー_temp In data.更新キーList.List
                                sqlWhere居住サービス_スケ.Add(更新キー_temp, "'", ",", "")
                            Next
                        Next
                        cデータ_基本.DeleteRowsPhysically(adoObj, cデータ_居住利用._TBL名, sqlWhere居住サービス_スケ.Text("更新キー", False, False))
                        councel1 = sqlWhere居住サービス_スケ.Count
                    End If
                End If

                ' The medical-insurance tables are cleared only when IsDebug_訪問看護_医療保険 is set.
                If IsDebug_訪問看護_医療保険 Then
                    '医療保険用

                    If Me.Isプラン Then
                        If "" = pk_plan_main Then
                        Else
                            ' The plan's medical month info, weekly rows and monthly rows all hang
                            ' on the plan main key through FK_メイン.
                            Dim fk_メイン_Cond As String = "[FK_メイン] = '" & pk_plan_main & "'"
                            '1
                            cデータ_基本.DeleteRowsPhysically(adoObj, c医療_請求_月単位情報._TBL名(en.プランまたは実績.プラン), fk_メイン_Cond)
                            '2
                            cデータ_基本.DeleteRowsPhysically(adoObj, c医療_週間DB_データ._TBL名, fk_メイン_Cond)

                            '3
                            cデータ_基本.DeleteRowsPhysically(adoObj, c医療_月間DB_データ._TBL名(en.プランまたは実績.プラン), fk_メイン_Cond)
                        End If
                    End If

                    If ケアプラン_状態 = "試算" Then
                    Else
                        Dim fk_請求明細Cond As String = pk_plan_main
                        ' Everything after the last underscore of the 実績 key becomes % for a LIKE
                        ' match. Example: A_B_C becomes A_B_%. Without an underscore the pattern
                        ' stays pk_plan_main unchanged.
                        If 0 < InStrRev(pk_実績_メイン, "_") Then
                            '実績有かつ、対象年月が異なる可能性があるため、実績からFK_メインを抽出 Like でを作成
                            fk_請求明細Cond = Mid(pk_実績_メイン, 1, InStrRev(pk_実績_メイン, "_")) & "%"
                        End If
                        If pk_実績_メイン <> "" Then
                            fk_請求明細Cond = String.Format("[FK_メイン] Like '{0}'", fk_請求明細Cond)
                            '1
                            cデータ_基本.DeleteRowsPhysically(adoObj, c医療_請求_月単位情報._TBL名(en.プランまたは実績.実績), fk_請求明細Cond)
                            ' The 公費負担額調整 rows are removed with the same LIKE condition, and the
                            ' process tag is passed along.
                            Me.m請求計算情報_医療.kouhiTyouseigakuCollector.delete公費負担額調整(adoObj, fk_請求明細Cond, proc予定管理削除_Temp)

                            '2
                            cデータ_基本.DeleteRowsPhysically(adoObj, c医療_月間DB_データ._TBL名(en.プランまたは実績.実績), fk_請求明細Cond)
                        End If
                    End If

                End If


                Dim fk_メイン As String

                ' Plan tables are deleted only in plan mode and only when a plan main row was
                ' found: the main row by 更新キー, then 単位数管理, 居宅週間 and 居宅月間 by the plan key.
                If Me.Isプラン Then
                    If "" = pk_plan_main Then
                    Else
                        'プラン・月単位情報　削除
                        fk_メイン = "[更新キー] = '" & fk_plan_main_exのクリア用 & "'"
                        '1
                        cデータ_基本.DeleteRowsPhysically(adoObj, DB_TBL_NAME, fk_メイン)

                        fk_メイン = "[FK_プラン_メイン] = '" & pk_plan_main & "'"
                        '2
                        cデータ_基本.DeleteRowsPhysically(adoObj, "T_予定管理_単位数管理", "[FK_メイン] = '" & pk_plan_main & "'")

                        '3
                        cデータ_基本.DeleteRowsPhysically(adoObj, "T_予定管理_居宅週間", fk_メイン)

                        '4
                        cデータ_基本.DeleteRowsPhysically(adoObj, "T_予定管理_居宅月間", fk_メイン)
                    End If
                End If

                ' Not tied to Is実績: clearing a non-試算 plan also deletes the month's 実績 main row
                ' and its dependent rows when one exists.
                If ケアプラン_状態 = "試算" Then
                Else
                    If pk_実績_メイン <> "" Then

                        If Me.Is実績 Then
                            ' In 実績 mode the main row is opened for update by its 更新キー, asserted
                            ' to exist, and then physically deleted through that cursor.
                            adoObj.GetRs_Update("T_実績管理_月単位情報", String.Format("[更新キー] = '{0}'", 更新キー))
                            fc._Assert(adoObj.EOF = False, "実績メインが存在しない！！")

                            Dim m_実績 As New c請求_月単位情報(mSelected利用者Key, fc.d日付関係.西暦YM_Int(Me.m請求計算情報.請求年月_月初))
                            With m_実績
                                .更新キー = 更新キー
                                .XX_対象年月 = fc.d日付関係.西暦YM_Int(Me.m請求計算情報.請求年月_月初)
                                .XX_状態 = 実績_状態
                                .PK_XXメイン = pk_実績_メイン
                                .FK_利用者 = Me.mSelected利用者Key
                                If .XX_状態 = "確定" Then
                                    .最終確定日時 = fc.d日付関係.当日(False)
                                End If
                                adoObj.PhysicalDelete() '実績は完全にクリア DBへの書き込み
                                adoObj.Update()
                            End With
                        Else
                            ' In plan mode the 実績 main row is deleted directly by its primary key.
                            cデータ_基本.DeleteRowsPhysically(adoObj, "T_実績管理_月単位情報", String.Format("[PK_実績_メイン] = '{0}'", pk_実績_メイン))
                        End If
                        '2
                        cデータ_基本.DeleteRowsPhysically(adoObj, c介護予防ケアマネジメント費_DBデータ.TBL, "[FK_実績_メイン] = '" & pk_実績_メイン & "'")

                        '3
                        cデータ_基本.DeleteRowsPhysically(adoObj, "T_実績管理_単位数管理", String.Format("[FK_メイン] = '{0}'", pk_実績_メイン))

                        '実績管理_スケジュール単位情報
                        '4
                        cデータ_基本.DeleteRowsPhysically(adoObj, "T_実績管理_居宅_月間", String.Format("[FK_実績_メイン] = '{0}'", pk_実績_メイン))
                    End If

                End If
                ' The user's management info is refreshed inside the lock, after all deletes.
                mCashManager.Update管理情報_利用者基本(adoObj, m請求計算情報.FK_利用者, False)

                isSuccess = True

            Catch ex As Exception
                '2016/09/25 ユーザーメッセージ追加
                PropLog.ErrCatchMsg = "エラーにより、" & strName & "情報のクリアに失敗しました - " & ex.Message & vbCr & ex.StackTrace

            Finally
                If isSuccess Then
                    UnLockDB(adoObj, "", Date.MinValue)
                    Dim msg_成功 As String = strName & "情報をクリアしました。"
                    ' The success message and the log mention the charge kinds and the row count
                    ' only when charges were deleted.
                    If is予定削除 Then
                        msg_成功 &= vbCr & vbCr & "　同時に、" & xConst.Get居住サービス_名称() & "も「" & dic居住サービスの種類.Count & "種類" & String.Format("(全 {0:D} 件)", councel1) & "」削除しました。"
                    End If
                    MsgBox(msg_成功)
                    PropLog.PutLog("I", "スケジュールの削除", _
                                    Me.m請求計算情報.氏名 & "(" & Me.m請求計算情報.FK_利用者 & ")さん の" & fc.d日付関係.和暦YM(Me.m請求計算情報.請求年月_月初, False) & "分【" & IIf(Me.Is実績, "実績", "予定") & "】クリア成功 " _
                                     & IIf(is予定削除, "(" & xConst.Get居住サービス_名称() & "「" & dic居住サービスの種類.Count & "」件 削除)", "") _
                                      & "User:" & PropRes.LoginUserName & "", "")
                Else
                    ' The failure log names the cleared record: P= with the plan key in plan mode,
                    ' J= with the 実績 更新キー in 実績 mode.
                    CancelLockDB(adoObj)
                    Dim msgキー名 = "P=" & fk_plan_main_exのクリア用
                    If Me.Is実績 Then
                        msgキー名 = "J=" & 更新キー
                    End If
                    PropLog.ExceptionLog("プランのクリア()：" & msgキー名)
                End If

            End Try
            ' After a failed clear nothing on screen changes.
            If Not isSuccess Then Exit Sub
            ' The combo's handler is detached while Items and SelectedIndex are edited and is
            ' reattached at the end.
            RemoveHanlder_cmb対象年月()
            Dim isCmb対象年月を新規にするか As Boolean = False
            Dim m_old As c請求_月単位情報 = Nothing
            With クライアントForm.cmb対象年月
                Dim i = .SelectedIndex
                ' In 実績 mode the current entry stays in place but loses its state and 更新キー and is
                ' redisplayed as new.
                If Me.Is実績 Then
                    m_old = mCmb対象年月リスト(.SelectedIndex)
                    m_old.XX_状態 = ""
                    isCmb対象年月を新規にするか = True
                    Me.propSelected_Cmb対象年月.内部キー = ""
                    m_old.更新キー = ""
                Else
                    ' A cleared 試算 entry is removed when it is neither the last nor the first and
                    ' the entry before it has the same 対象年月; the selection then moves to that
                    ' earlier entry, shown with its own state. Every other plan case redisplays
                    ' the current entry as new.
                    If ケアプラン_状態 = "試算" Then
                        m_old = Nothing
                        If mCmb対象年月リスト.Count - 1 <> .SelectedIndex AndAlso 0 < .SelectedIndex Then  '最後ではない限り
                            m_old = mCmb対象年月リスト(.SelectedIndex - 1)
                            If m_old.XX_対象年月 <> ケアプラン_対象年月 Then
                                m_old = Nothing
                            Else
                                mCmb対象年月リスト.RemoveAt(i)
                                .Items.RemoveAt(i)
                                If 0 < .Items.Count Then
                                    i = i - 1
                                End If
                                .SelectedIndex = i
                            End If
                        End If
                    End If

                    If m_old Is Nothing Then
                        isCmb対象年月を新規にするか = True
                        m_old = mCmb対象年月リスト(.SelectedIndex)
                    End If

                End If

                If m_old IsNot Nothing Then
                    ' When the entry is reset, its text is rebuilt with an empty state; a Nothing
                    ' result leaves the combo item untouched.
                    Dim clist = pEdit_Selected_Cmb対象年月(m_old, m_old.XX_状態)
                    If isCmb対象年月を新規にするか Then
                        clist = pEdit_Selected_Cmb対象年月(m_old, "")
                    End If
                    If clist IsNot Nothing Then
                        .Items(i) = clist
                        .SelectedIndex = i
                        mCmb対象年月リスト(i) = m_old
                    End If
                End If
            End With
            dispボタン_プラン状態()
            ' The billing data is reinitialised (as new when the entry was reset) and recalculated
            ' before the view is redrawn and the buttons are set for the entry.
            calcInit請求計算(isCmb対象年月を新規にするか)
            calc請求計算(True)
            mIsNeedRefreshView = True
            dispViewMain()
            initボタン(m_old, True)
            ' The selection is stored as the previous one before the handler is reattached.
            mOldSelected_Cmb対象年月 = CType(クライアントForm.cmb対象年月.SelectedItem, FCLib.cComboData)
            AddHandler_cmb対象年月()
        End Sub
    End Class
