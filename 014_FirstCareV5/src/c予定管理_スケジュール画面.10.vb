' Handles the schedule screen's save and copy actions for the user's selected month. Each action
' works on either the plan set or the actual set in m請求計算情報, chosen by Isプラン/Is実績. Before writing,
' the override compares the time the data was loaded with the newest stored update time in each
' related table, so a save or copy stops or asks when another PC wrote first. The self-pay
' priority buttons change data in memory, then raise the matching recalculation flag and call
' calc請求計算. Copying actuals to plan runs ロック中のDB更新処理_実績からプラン under a DB lock, which aligns the
' plan month row and child rows with the actual ones.
Imports FCLib
Imports FCLib.fc

Partial Public Class c予定管理_スケジュール画面

    Inherits c画面_基本

#Region " フォーム独自クラス "

#End Region

    ''' <summary>
    ''' Load time of the in-memory data, captured by the concurrency check and shown in the conflict
    ''' message; reset to Nothing once that message is shown.
    ''' </summary>
    Private m更新日_チェック用Mem日付 As DateTime
    ''' <summary>
    ''' Database server time read by the concurrency check and shown beside the load time so a clock
    ''' gap between PC and server is visible; reset together with the field above.
    ''' </summary>
    Private m更新日_チェック用DB日付 As DateTime

    ''' <summary>
    ''' Connection held only while createプラン_試算 runs; its Finally sets it back to Nothing.
    ''' </summary>
    Private mAdoObj As cAdo

    ''' <summary>
    ''' Marks the plan month info as 試算 and saves the screen inside a DB lock; returns True only
    ''' when InvokeSaveData succeeded, in which case the lock is released, otherwise it is cancelled
    ''' and logged.
    ''' </summary>
    Private Function createプラン_試算() As Boolean

        Dim isOK As Boolean = False
        Dim sqlWhere As String
        Dim xPlan_Pk As String
        Dim ado As cAdo

        mAdoObj = AdoObj_Upd
        ado = mAdoObj

        ' Works on the month entry selected in the combo; both the user key and the update key
        ' must already be set, or the asserts fire.
        With mCmb対象年月リスト(クライアントForm.cmb対象年月.SelectedIndex)
            _Assert(.FK_利用者 <> "", "FK_利用者が未設定")
            _Assert(.更新キー <> "", "更新キーが未設定")

            ' 該当の実績メインが存在するなら作成する
            sqlWhere = ""
            xPlan_Pk = ""

            ' The user key has single quotes doubled so it stays inside the SQL literal, e.g. ab'c
            ' becomes ab''c; the month value is inserted as it is.
            sqlWhere = String.Format("[FK_利用者] = '{0}' And [実績_対象年月] = '{1}'", Replace(.FK_利用者, "'", "''"), .XX_対象年月)

            ado.GetRs_SelectAll("T_実績管理_月単位情報", sqlWhere, "")
            If ado.EOF = False Then
                xPlan_Pk = ado.GetString("PK_実績_メイン")
                _Assert(xPlan_Pk <> "", "実績メインキーが未設定")
            End If

            ' From here ado is the locked connection returned by LockDB, not AdoObj_Upd, and the
            ' Finally releases or cancels exactly this object.
            ado = mLock.LockDB()
            Try
                m請求計算情報.DB月単位情報_プラン.XX_状態 = "試算"

                ' An exception leaves isOK False, so the Finally below cancels the lock instead of
                ' releasing it.
                isOK = InvokeSaveData(False)

            Catch ex As Exception
                PropLog.ErrCatchMsg = "試算データの作成時にエラーが発生 - " & ex.Message & vbCr & ex.StackTrace
            Finally
                If (isOK = True) Then
                    mLock.UnLockDB(ado, "", Nothing)
                Else
                    mLock.CancelLockDB(ado)
                    PropLog.ExceptionLog("create試算()")
                End If

                mAdoObj = Nothing
            End Try
        End With

        Return isOK

    End Function


    ''' <summary>
    ''' Opens the self-pay limit dialog for the mode on screen and, unless it is cancelled,
    ''' recalculates billing and redraws the three views.
    ''' </summary>
    Private Sub クライアントForm_btn自費優先設定_Click(sender As Object, e As EventArgs)

        Dim oList As List(Of c月間DB_データ) = m請求計算情報.DB月間プラン_リスト
        ' Uses the actual monthly list in actual mode and the plan list otherwise; with no
        ' schedule rows there is nothing for the dialog to set.
        If Me.Is実績 Then oList = m請求計算情報.DB月間実績_リスト

        If oList.Count = 0 Then
            MsgBox("スケジュールが存在しないので、設定できません。")
            Exit Sub
        End If

        ' The dialog caption is copied from the clear button's text, and the dialog receives
        ' m請求計算情報 itself, so its changes are in memory before any save.
        Dim dlg As New dlg支援モード_制限給付値の設定() With
        {
            .Text = クライアントForm.btn自費優先順位のクリア.Text,
            ._予定または実績 = en.プランまたは実績.プラン,
            ._請求計算_利用者情報 = m請求計算情報
        }
        If Me.Is実績 Then dlg._予定または実績 = en.プランまたは実績.実績

        Dim w結果 As DialogResult = dlg.ShowDialog(クライアントForm)
        dlg.Dispose()
        If w結果 = DialogResult.Cancel Then
            Exit Sub
        End If

        ' Only the flag for the current mode is raised so calc請求計算 recalculates that side;
        ' IsUpdate then marks the screen as unsaved.
        If Me.Isプラン Then
            Me.mIsNeed請求計算_プラン = True
        Else
            Me.mIsNeed請求計算_実績 = True
        End If
        Me.calc請求計算(True)
        クライアントForm.Myビュー_提供票1.Refresh()
        クライアントForm.My月間_スケジュールビュー1.Refresh()
        クライアントForm.My月間_短期系_福祉用具ビュー1.Refresh()
        Me.IsUpdate = True

    End Sub

    ''' <summary>
    ''' After confirmation, resets every self-pay priority for the current mode, copies the cleared
    ''' state into the month info, blanks the priority buttons and recalculates.
    ''' </summary>
    Private Sub クライアントForm_btn自費優先順位のクリア_Click(sender As Object, e As EventArgs)

        If MsgBox("自費優先順位をクリアしますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        With m請求計算情報

            Dim oList As List(Of c単位数管理DB_データ) = .DB単位数管理プラン_リスト
            Dim oDB月単位 As c請求_月単位情報 = .DB月単位情報_プラン
            If Me.Is実績 Then
                oList = m請求計算情報.DB単位数管理実績_リスト
                oDB月単位 = m請求計算情報.DB月単位情報_実績
            End If

            ' The reset runs before Set月単位情報に自費優先順位情報, which writes the list's now-cleared
            ' priorities into the month info record.
            c単位数管理DB_データ.自費_優先順位_リセット(oList)

            c単位数管理DB_データ.Set月単位情報に自費優先順位情報(oList, oDB月単位)

            ' Each priority button's label is blanked and redrawn so the screen matches the
            ' cleared list.
            For Each btn As MyButton In m優先ボタン_List
                btn._My文字列 = ""
                btn.Refresh()
            Next
            If Me.Isプラン Then
                Me.mIsNeed請求計算_プラン = True
            Else
                Me.mIsNeed請求計算_実績 = True
            End If
            Me.calc請求計算(True)

            Me.IsUpdate = True
        End With

    End Sub

    ''' <summary>
    ''' Returns True with the other PC's name and time as soon as one related table holds a row
    ''' newer than the load time; returns False when none does, or at once when the ini debug switch
    ''' turns the check off.
    ''' </summary>
    Public Overrides Function Is他のユーザにすでに更新されているかのチェック(ByRef oPC_Name As String, ByRef oUpdateTime As DateTime) As Boolean
        If PropIni.IsDebug保存直前に他のユーザ更新チェック = False Then Return False

        With m請求計算情報
            m更新日_チェック用Mem日付 = .DB読み込み更新チェック用時間

            Dim updテーブル As String = DB_TBL_NAME
            Dim key更新キー As String = .DB月単位情報_プラン.更新キー

            Dim fld更新日時 As String = "レコード更新情報"
            Dim fldPC As String = "更新ユーザー情報"

            ' In actual mode the month row is looked up in the actual month table by the actual
            ' record's update key; otherwise DB_TBL_NAME is searched with the plan key.
            If Me.Is実績 Then
                updテーブル = "T_実績管理_月単位情報"
                key更新キー = .DB月単位情報_実績.更新キー
            End If

            ' Server time is read only for display next to the load time; it takes no part in the
            ' comparison.
            Dim ado As cAdo = AdoObj_Seq
            With ado
                .GetRs("Select GetDate() As SysDate")
                m更新日_チェック用DB日付 = .GetDate("SysDate")
            End With

            ' Template slots: {0} table, {1} condition from AdoMakeSqlWhere, {2} key condition,
            ' {3} update-time field, {4} PC field; TOP 1 with descending order yields the latest
            ' update among matching rows.
            Dim sql As String = "Select TOP 1 [{3}],[{4}] From [{0}] {1} {2} Order By [{3}] Desc"

            With ado
                .GetRs(String.Format(sql, updテーブル, mAdo.AdoMakeSqlWhere("", False), String.Format("[更新キー] = '{0}'", Replace(key更新キー, "'", "''")), fld更新日時, fldPC))
                If .EOF = False Then
                    ' A conflict means the newest stored update is later than the load time, e.g.
                    ' loaded 10:00 and stored 10:05 gives True; equal times do not count.
                    If m請求計算情報.DB読み込み更新チェック用時間 < .GetDate(fld更新日時) Then
                        oPC_Name = .GetString(fldPC)
                        If InStr(oPC_Name, "\") > 1 Then
                            oPC_Name = Mid(oPC_Name, 1, InStr(oPC_Name, "\") - 1)
                        End If
                        oUpdateTime = .GetDate(fld更新日時)
                        Return True
                    End If
                End If

                ' Child tables are checked in order and the first newer row wins; each check is
                ' skipped when its list is empty or element 0 has no parent key, since the key is
                ' taken from element 0.
                Dim sqlWhere As String = ""
                If Me.Isプラン Then
                    If 0 < m請求計算情報.DB週間プラン_リスト.Count AndAlso m請求計算情報.DB週間プラン_リスト(0).FK_プラン_メイン <> "" Then
                        .GetRs(String.Format(sql, "T_予定管理_居宅週間", mAdo.AdoMakeSqlWhere("", False), String.Format("[FK_プラン_メイン] = '{0}'", Replace(m請求計算情報.DB週間プラン_リスト(0).FK_プラン_メイン, "'", "''")), fld更新日時, fldPC))
                        If .EOF = False Then
                            If m請求計算情報.DB読み込み更新チェック用時間 < .GetDate(fld更新日時) Then
                                oPC_Name = .GetString(fldPC)
                                If InStr(oPC_Name, "\") > 1 Then
                                    oPC_Name = Mid(oPC_Name, 1, InStr(oPC_Name, "\") - 1)
                                End If
                                oUpdateTime = .GetDate(fld更新日時)
                                Return True
                            End If
                        End If
                    End If

                    If 0 < m請求計算情報.DB月間プラン_リスト.Count AndAlso m請求計算情報.DB月間プラン_リスト(0).FK_XXメイン <> "" Then
                        .GetRs(String.Format(sql, "T_予定管理_居宅月間", mAdo.AdoMakeSqlWhere("", False), String.Format("[FK_プラン_メイン] = '{0}'", Replace(m請求計算情報.DB月間プラン_リスト(0).FK_XXメイン, "'", "''")), fld更新日時, fldPC))
                        If .EOF = False Then
                            If m請求計算情報.DB読み込み更新チェック用時間 < .GetDate(fld更新日時) Then
                                oPC_Name = .GetString(fldPC)
                                If InStr(oPC_Name, "\") > 1 Then
                                    oPC_Name = Mid(oPC_Name, 1, InStr(oPC_Name, "\") - 1)
                                End If
                                oUpdateTime = .GetDate(fld更新日時)
                                Return True
                            End If
                        End If
                    End If

                    If 0 < m請求計算情報.DB単位数管理プラン_リスト.Count AndAlso m請求計算情報.DB単位数管理プラン_リスト(0).FK_メイン <> "" Then
                        .GetRs(String.Format(sql, "T_予定管理_単位数管理", mAdo.AdoMakeSqlWhere("", False), String.Format("[FK_メイン] = '{0}'", Replace(m請求計算情報.DB単位数管理プラン_リスト(0).FK_メイン, "'", "''")), fld更新日時, fldPC))
                        If .EOF = False Then
                            If m請求計算情報.DB読み込み更新チェック用時間 < .GetDate(fld更新日時) Then
                                oPC_Name = .GetString(fldPC)
                                If InStr(oPC_Name, "\") > 1 Then
                                    oPC_Name = Mid(oPC_Name, 1, InStr(oPC_Name, "\") - 1)
                                End If
                                oUpdateTime = .GetDate(fld更新日時)
                                Return True
                            End If
                        End If
                    End If
                End If
                ' Actual mode checks the actual monthly and unit-management child tables the same
                ' way.
                If Me.Is実績 Then
                    If 0 < m請求計算情報.DB月間実績_リスト.Count AndAlso m請求計算情報.DB月間実績_リスト(0).FK_XXメイン <> "" Then
                        .GetRs(String.Format(sql, "T_実績管理_居宅_月間", mAdo.AdoMakeSqlWhere("", False), String.Format("[FK_実績_メイン] = '{0}'", Replace(m請求計算情報.DB月間実績_リスト(0).FK_XXメイン, "'", "''")), fld更新日時, fldPC))
                        If .EOF = False Then
                            If m請求計算情報.DB読み込み更新チェック用時間 < .GetDate(fld更新日時) Then
                                oPC_Name = .GetString(fldPC)
                                If InStr(oPC_Name, "\") > 1 Then
                                    oPC_Name = Mid(oPC_Name, 1, InStr(oPC_Name, "\") - 1)
                                End If
                                oUpdateTime = .GetDate(fld更新日時)
                                Return True
                            End If
                        End If
                    End If

                    If 0 < m請求計算情報.DB単位数管理実績_リスト.Count AndAlso m請求計算情報.DB単位数管理実績_リスト(0).FK_メイン <> "" Then
                        .GetRs(String.Format(sql, "T_実績管理_単位数管理", mAdo.AdoMakeSqlWhere("", False), String.Format("[FK_メイン] = '{0}'", Replace(m請求計算情報.DB単位数管理実績_リスト(0).FK_メイン, "'", "''")), fld更新日時, fldPC))
                        If .EOF = False Then
                            If m請求計算情報.DB読み込み更新チェック用時間 < .GetDate(fld更新日時) Then
                                oPC_Name = .GetString(fldPC)
                                If InStr(oPC_Name, "\") > 1 Then
                                    oPC_Name = Mid(oPC_Name, 1, InStr(oPC_Name, "\") - 1)
                                End If
                                oUpdateTime = .GetDate(fld更新日時)
                                Return True
                            End If
                        End If
                    End If
                End If


            End With

            Return False
        End With

    End Function

    ''' <summary>
    ''' Saves the screen after a concurrency check and an optional confirmation, then refreshes the
    ''' month combo entry and the state buttons.
    ''' </summary>
    Private Sub クライアントForm_btn保存_Click(sender As Object, e As EventArgs)

        ' 画面内容を保存する
        mCashManager.ReloadCashData(False)
        Dim strPC As String = ""
        Dim dt As New DateTime
        ' On conflict the user sees who updated and when, next to the load and server times;
        ' holding Shift skips the force question and saves anyway.
        If Me.Is他のユーザにすでに更新されているかのチェック(strPC, dt) = True Then
            Dim s日付 = fc.d日付関係.和暦YMDHMS(dt)
            s日付 &= " > 基準日：" & fc.d日付関係.和暦YMDHMS(Me.m更新日_チェック用Mem日付)
            s日付 &= " (DB日付：" & fc.d日付関係.和暦YMDHMS(Me.m更新日_チェック用DB日付) & ")"
            PropMsg.Show("1811", MsgBoxStyle.OkOnly, String.Format("更新したPC[ {0} ], 更新時間：{1}", strPC, s日付))
            ' The two check times serve only this message and are cleared once it is shown.
            Me.m更新日_チェック用Mem日付 = Nothing
            Me.m更新日_チェック用DB日付 = Nothing
            If My.Computer.Keyboard.ShiftKeyDown = False Then
                If MsgBox("保存を強行しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
        End If

        If PropIni.Is保存確認メッセージなし = False Then
            With New d保存確認
                ' Any dialog result other than Yes cancels the save.
                If .ShowDialog(Run.メインフレームForm) = DialogResult.Yes Then
                Else
                    Exit Sub
                End If
            End With
        End If
        mプランの確定方法 = Nothing

        If Me.InvokeSaveData(False) = True Then
            With mCmb対象年月リスト(クライアントForm.cmb対象年月.SelectedIndex)
                ' Rebuilds the combo item from the saved entry and its 状態 so the label shows the
                ' new state; the combo is hidden while the item at the selected index is replaced.
                Dim c As cComboData = pEdit_Selected_Cmb対象年月(mCmb対象年月リスト(クライアントForm.cmb対象年月.SelectedIndex), mCmb対象年月リスト(クライアントForm.cmb対象年月.SelectedIndex).XX_状態)

                With クライアントForm.cmb対象年月
                    .Visible = False
                    .Items(.SelectedIndex) = c
                    .Visible = True
                End With

                Me.dispボタン_プラン状態()
            End With

            ' Full recalculation and redraw happen only when mIsNeedRefreshView is set; IsUpdate
            ' is cleared either way because the save succeeded.
            If mIsNeedRefreshView Then
                Me.calc請求計算(True)
                Me.dispViewMain()
            End If

            Me.IsUpdate = False

            ' The month-unit versus count-unit mixing check for actuals runs after every
            ' successful save.
            isA1A2A5A6_月単位と回数単位が混在_実績用()

        End If

    End Sub


    ''' <summary>
    ''' Copies the actual schedule into the plan for the selected month; unsaved edits are saved
    ''' first, and the copy stops if they remain unsaved.
    ''' </summary>
    Private Sub クライアントForm_btn実績からプラン_Click(sender As Object, e As EventArgs)

        If Me.IsUpdate = True Then
            ' 画面内容を保存する
            クライアントForm_btn保存_Click(クライアントForm.btn保存, Nothing)

            ' IsUpdate still True means the save was cancelled or failed, so the copy is abandoned
            ' rather than working from unsaved data.
            If Me.IsUpdate = True Then Exit Sub
        Else
            ' 更新している人がいる場合
            Dim strPC As String = ""
            Dim dt As New DateTime
            ' Unlike saving, a conflict here offers no way to force the copy.
            If Me.Is他のユーザにすでに更新されているかのチェック(strPC, dt) = True Then
                PropMsg.Show("1811", MsgBoxStyle.OkOnly, String.Format("更新したPC[ {0} ], 更新時間：{1}", strPC, fc.d日付関係.和暦YMDHM(dt)))
                Exit Sub
            End If
            ' Mixed month-unit and count-unit registrations in the actual monthly list block the
            ' copy.
            If isA1A2A5A6_月単位と回数単位が混在(m請求計算情報.DB月間実績_リスト, "「月単位（または日割り）」単位の登録と「回数単位」の登録が重複しているため、" & vbCrLf & "保存できません。") Then Exit Sub

        End If

        ' 更新キーが各DBで同一かチェック（同じはず！）
        If (m請求計算情報.DB月単位情報_実績.IsPK_XXメインキーOK() = False) OrElse
           (m請求計算情報.DB月単位情報_プラン.IsPK_XXメインキーOK() = False AndAlso m請求計算情報.DB月単位情報_プラン.PK_XXメイン <> "") Then
            ' The key check only shows both keys in a message; the plan key is tested only when it
            ' is non-empty, so a plan without a main key yet passes.
            MsgBox("内部キーのエラーです。 - 実績[" & m請求計算情報.DB月単位情報_実績.PK_XXメイン & "] プラン[" & m請求計算情報.DB月単位情報_プラン.PK_XXメイン & "]")
        End If

        If MsgBox("実績から月間スケジュールを作成しますか？" & vbCr & "　※ 実施後、月間スケジュールは「確定」の状態になります", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If


        ' --- DB 更新 処 理 開 始 ---
        If fc.AdoObj_Upd.LockありのDB更新(AddressOf ロック中のDB更新処理_実績からプラン) Then
            ' キャッシュ管理情報_利用者基本更新
            mCashManager.Update管理情報_利用者基本(fc.AdoObj_Upd, m請求計算情報.FK_利用者, False)
            クライアントForm_cmb対象年月_Click(クライアントForm.cmb対象年月, Nothing)
        End If
        ' --- DB 更 新 処 理 終 了 ---


    End Sub

    ''' <summary>
    ''' Runs inside the DB lock: overwrites the plan month row with the actual one, then makes the
    ''' plan monthly and unit-management rows match the actual rows under the plan main key,
    ''' returning True when it reaches the end.
    ''' </summary>
    Private Function ロック中のDB更新処理_実績からプラン(adoObj As cAdo) As Boolean

        ' 現在の（実績）の予定にプランの情報を上書きする
        ' 実績は１か所なので、実績は常に１ヶ所！

        Dim DBプランByテーブル As New List(Of c月間DB_データ)

        ' 予定管理の予定情報
        Dim DBYotei As New List(Of c月間DB_データ)

        ' DB:ヘルパーアサインテーブルの数だけ繰り返し
        Dim oDB_prev As c月間DB_データ
        ' Entries carrying medical data go to the medical-specific routine; all others are rebuilt
        ' below as plan monthly rows.
        For Each oDB_prev In m請求計算情報.DB月間実績_リスト

            Select Case True
                Case oDB_prev._医療_月間DB_データ IsNot Nothing
                    DBプランByテーブル.Add(oDB_prev)

                Case Else
                    DBYotei.Add(oDB_prev)
            End Select
        Next

        ' 項目の移動
        ロック中のDB更新処理_実績からプランExtractedFor医療スケジュール(adoObj, DBプランByテーブル)

        ' The plan's update key and PK are saved before Clone because Clone overwrites them with
        ' the actual values.
        Dim xPlan_Pk As String = ""
        Dim xPlan_更新キー As String = ""
        With m請求計算情報.DB月単位情報_プラン

            ' 更新キーが同一(PKがDBの更新キーなため)
            xPlan_更新キー = m請求計算情報.DB月単位情報_プラン.更新キー
            xPlan_Pk = .PK_XXメイン

            ' m請求計算_利用者情報 内の実績の情報をプランへコピー ＝＝＝
            ' Clone時に「PK_XXメイン」と「月単位情報の更新キーは、上書きされる
            m請求計算情報.DB月単位情報_プラン.Clone(m請求計算情報.DB月単位情報_実績)

            .更新キー = xPlan_更新キー
            If "" = xPlan_更新キー Then
                ' A plan with no update key gets a new GUID, and one with no PK borrows the actual
                ' record's main PK.
                .更新キー = Guid.NewGuid.ToString
            End If
            .PK_XXメイン = xPlan_Pk
            If "" = xPlan_Pk Then
                .PK_XXメイン = m請求計算情報.DB月単位情報_実績.PK_XXメイン
            End If

            ' 保存する時は プラン=確定
            ' ※実績は プラン受取不要
            .XX_状態 = "確定"

            ' 請求外を解除
            .請求外フラグ = False

            ' 運営基準減算と初回加算はクリア
            .H15_43_運営基準減算 = ""
            .居宅介護支援_初回加算 = ""

        End With

        With adoObj
            ' Looks up the plan month row by PK and update key; no row means a new one is
            ' appended, otherwise the change log records field-by-field differences.
            .GetRs_Update(DB_TBL_NAME, String.Format("[PK_プラン_メイン] Like '{0}' AND [更新キー] = '{1}'", Replace(m請求計算情報.DB月単位情報_プラン.PK_XXメイン, "'", "''"), Replace(m請求計算情報.DB月単位情報_プラン.更新キー, "'", "''")))

            If (.EOF = True) Then
                .Append()
                m請求計算情報.DB月単位情報_プラン.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<追加>(実績=プラン)")
                ' After an append, the child rows below are keyed by the actual record's main PK.
                xPlan_Pk = m請求計算情報.DB月単位情報_実績.PK_XXメイン
            Else
                ' DBから情報を取得する
                Dim LP As New c請求_月単位情報("", 0)
                LP.LoadData_Ado(adoObj, en.プランまたは実績.プラン)

                ' The stored row is loaded into LP before saving so old and new values can be
                ' compared; the change tag is inserted at the head of the list.
                Dim f更新値リスト As List(Of String) = cデータ_基本.IsUpdate_フィールド新旧値リスト作成(LP, m請求計算情報.DB月単位情報_プラン)

                f更新値リスト.Insert(0, "<変更>(実績=プラン)")
                m請求計算情報.DB月単位情報_プラン.ログ更新情報 = cデータ_基本.f_Appendログ更新情報(m請求計算情報.DB月単位情報_プラン.ログ更新情報, f更新値リスト)

            End If

            m請求計算情報.DB月単位情報_プラン.SaveData_Ado(adoObj, en.プランまたは実績.プラン)
            xPlan_更新キー = m請求計算情報.DB月単位情報_プラン.更新キー

        End With

        ' ======================================================================
        ' 月間スケジュールの洗い替え
        ' UPDATE，INSERT の洗い替え用のため，月間スケジュール情報を作成する
        ' 　INSERT されるのは，月間スケジュール情報に登録されていないもの
        ' 　DELETE されるのは，月間スケジュール情報としては登録されていないもの
        Dim DB月間予定管理プラン As New List(Of c月間DB_データ)

        Dim o複製 As c月間DB_データ
        ' Each non-medical actual entry is copied into a new object with the plan main key, helper
        ' assignment cleared and billing list emptied, so the actual objects themselves stay
        ' unchanged.
        For Each o月間プラン As c月間DB_データ In DBYotei
            o複製 = New c月間DB_データ

            ' 実績からの移動？？？
            o複製.Clone(o月間プラン)

            o複製.FK_XXメイン = xPlan_Pk
            o複製.Clearヘルパーアサイン情報()
            o複製.課金情報_リスト = ""

            DB月間予定管理プラン.Add(o複製)
        Next
        ' 同じ実績IDを使う
        With adoObj
            ' Syncs by update key: a stored row with no match is physically deleted, a matching
            ' one is left as stored and dropped from the pending list, and what remains is
            ' appended; e.g. pending A,B,C and stored B,D gives D deleted, B kept, A and C
            ' inserted.
            .GetRs_Update("T_予定管理_居宅月間", "[FK_プラン_メイン] = '" & Replace(xPlan_Pk, "'", "''") & "'")
            Do Until .EOF = True
                Dim 保存済み行 As New c月間DB_データ
                保存済み行.LoadData_Ado(adoObj, en.プランまたは実績.プラン)

                Dim 一致行 = DB月間予定管理プラン.FirstOrDefault(Function(x) x.更新キー = 保存済み行.更新キー)
                If 一致行 Is Nothing Then
                    cデータ_基本.DeleteRowsPhysically(adoObj, "T_予定管理_居宅月間", String.Format("[FK_プラン_メイン] Like '{0}' AND [更新キー] = '{1}'", Replace(保存済み行.FK_XXメイン, "'", "''"), Replace(保存済み行.a更新キー, "'", "''")))
                Else
                    DB月間予定管理プラン.Remove(一致行)
                End If
                .MoveNext()
            Loop
        End With

        ' Inserts go through the connection from SelectAppend, with one Append, save and Update
        ' per row.
        Dim oAppendAdo As cAdo = (New SelectAppend("T_予定管理_居宅月間", adoObj)).First()

        For Each bog As c月間DB_データ In DB月間予定管理プラン
            oAppendAdo.Append()
            bog.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<追加>(実績=プラン)")
            bog.SaveData_Ado(oAppendAdo, en.プランまたは実績.プラン)

            oAppendAdo.Update()

        Next

        Dim cash_prev As cCashRiyosya
        Dim DB単位数真理_List_prev As List(Of c単位数管理DB_データ)

        DB単位数真理_List_prev = New List(Of c単位数管理DB_データ)
        ' Cached user info supplies the name used when generating new unit-management PKs.
        cash_prev = mCashManager.Get利用者情報(mSelected利用者Key)

        ' ======================================================================
        ' 月間スケジュールの洗い替え
        ' UPDATE，INSERT の洗い替え用のため，月間スケジュール情報を作成する
        ' 　INSERT されるのは，月間スケジュール情報に登録されていないもの
        ' 　DELETE されるのは，月間スケジュール情報としては登録されていないもの
        For Each DB_prev As c単位数管理DB_データ In m請求計算情報.DB単位数管理実績_リスト
            ' Each actual unit-management entry becomes a plan entry under xPlan_Pk with its
            ' actual-collection fields cleared; the integer 年月 is turned into the first day of
            ' that month.
            Dim aPrev As New c単位数管理DB_データ(xPlan_Pk, DB_prev.FK_利用者, fc.d日付関係.西暦YM_Int2Date月初(DB_prev.年月), DB_prev.サービス種類コード, DB_prev.FK_サービス提供事業所番号, DB_prev.サービスコード, DB_prev.適用開始年月, DB_prev.証記載保険者番号)
            ' 実績からの移動？？？
            With aPrev
                .Clone(DB_prev, True)
                .FK_メイン = xPlan_Pk
                .サービス提供_実績回収 = ""
                .実績回収 = ""

                ' プランを受け取っているか
                If fc.Isサービス提供モード Then
                    ' In service-provision mode the plan-received value is taken from the first
                    ' existing plan entry with the same schedule, so the copy keeps it.
                    If Not (m請求計算情報.DB単位数管理プラン_リスト Is Nothing) Then
                        For Each Prev_Plan As c単位数管理DB_データ In m請求計算情報.DB単位数管理プラン_リスト
                            If Prev_Plan.isEqualスケジュール(aPrev) Then
                                .プラン受取 = Prev_Plan.プラン受取
                                Exit For
                            End If
                        Next
                    End If
                End If

                'NULLのまま受け取ると、画面でnullexception発生、ProcessDBもエラー出る

                '日付チェックは済しになる
                If String.IsNullOrEmpty(.PK_単位数管理) Then
                    .PK_単位数管理 = .New_PK_単位数管理(cash_prev.simei)
                End If


                ' The service type code is replaced by its numbered name with ':' turned into '.'.
                .サービス種類コード = Replace$(c請求_基本.Getサービス種類名称(.サービス種類コード, en.Getサービス種類名称_オプション.番号つき, False), ":", ".")

                'まれにnullがはいっているようだ画面でnullexecption
                If .プラン受取 Is Nothing Then
                    .プラン受取 = ""
                End If

            End With
            DB単位数真理_List_prev.Add(aPrev)
        Next


        ' 同じ実績IDを使う
        With adoObj
            ' Same sync as the monthly rows but matched with isEqualスケジュール: unmatched stored rows
            ' are deleted on the current record, matched ones kept, and the leftovers appended
            ' below.
            .GetRs_Update("T_予定管理_単位数管理", "[FK_メイン] = '" & Replace(xPlan_Pk, "'", "''") & "'")
            Do Until .EOF = True
                Dim 保存済み行 As New c単位数管理DB_データ
                保存済み行.LoadData_Ado(adoObj, m請求計算情報.DB月単位情報_プラン, False)

                Dim 一致行 = DB単位数真理_List_prev.FirstOrDefault(Function(x) x.isEqualスケジュール(保存済み行))
                If 一致行 Is Nothing Then
                    .PhysicalDelete()
                Else
                    DB単位数真理_List_prev.Remove(一致行)
                End If
                .MoveNext()
            Loop
            .Update()
        End With

        oAppendAdo = (New SelectAppend("T_予定管理_単位数管理", adoObj)).First()

        ' Remaining entries have no stored counterpart and are inserted with an add entry in their
        ' log.
        For Each DB As c単位数管理DB_データ In DB単位数真理_List_prev
            oAppendAdo.Append()
            DB.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<追加>(実績=プラン)")

            DB.SaveData_Ado(oAppendAdo)
            oAppendAdo.Update()

        Next

        '======================================================================
        Return True
    End Function
End Class
