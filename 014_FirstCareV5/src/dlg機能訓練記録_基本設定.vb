' Dialog for viewing and editing one day's functional-training record for the selected user: a
' basic record plus its list of detail rows, shown in a grid next to targets taken from the
' matching training plan. The caller fills the public fields. Load builds an editable copy and the
' grid. A row click opens the detail dialog, whose result is written back into that copy by row
' index. The OK, continue-to-billing and report buttons all run isDataOK and then updateProc under
' fc.AdoObj_Upd's lock, after which the public record is replaced by the edited copy. Delete runs
' dbDeleteProc the same way, isUpdate tracks unsaved edits for Cancel, and mIs〆記録あり skips
' validation checks and locks deletion.
Imports FCLib

Public Class dlg機能訓練記録_基本設定

    ''' <summary>
    ''' Date the record belongs to; used for the label, the closing-record and month lookups, and
    ''' for reloading stored rows in updateProc, so it must be set before the dialog loads.
    ''' </summary>
    Public 対象年月日 As Date
    ''' <summary>
    ''' Record passed in by the caller and read back after the dialog closes; initControls calls
    ''' Clone on it, so it must not be Nothing at load. It is replaced by the edited copy only when
    ''' a locked save returns True, or by a new empty record after a delete.
    ''' </summary>
    Public 機能訓練記録データ As cデータ_機能訓練記録01_基本
    ''' <summary>
    ''' Matching training plan; may be Nothing, in which case Load warns and every grid row shows
    ''' the no-plan goal text and an empty 項番.
    ''' </summary>
    Public 機能訓練計画書データ As cデータ_提供サービス計画_機能訓練計画01_基本
    ''' <summary>
    ''' Monthly schedule entry for the day; when Nothing, the service-kind check in isDataOK and the
    ''' radio-button setup in initControls are both skipped.
    ''' </summary>
    Public 実績スケジュール As c月間DB_データ

    ''' <summary>
    ''' Marker texts written into the goal column and later searched with InStr to blank 項番 and to
    ''' colour cells, so both places depend on these exact strings.
    ''' </summary>
    Private m文字列_計画書なし As String
    Private m文字列_目標なし As String

    ''' <summary>
    ''' Set by evValueChanged and by an accepted detail edit; Cancel asks for confirmation only when
    ''' it is True.
    ''' </summary>
    Private isUpdate As Boolean
    ''' <summary>
    ''' True when the cloned record has a null 記録日時; drives default values, the default reporter and
    ''' the edit permission.
    ''' </summary>
    Private is新規 As Boolean
    Private mIs〆記録あり As Boolean

    ''' <summary>
    ''' Working copy changed by the controls and by the detail dialog; only this object is written
    ''' to the database.
    ''' </summary>
    Private 編集用_機能訓練記録データ As New cデータ_機能訓練記録01_基本

    Private mIs重複メッセージ抑止 As Boolean
    Private m変更直前_記録日時 As Date


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Validation runs before the confirmation, so rejected input never reaches the save
        ' question.
        If isDataOK() = False Then Exit Sub
        If MsgBox("保存しますか？", MsgBoxStyle.Information Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' updateProc runs inside LockありのDB更新 with the locked connection; the public field is
        ' swapped only on success, while the dialog closes with OK in both cases.
        If fc.AdoObj_Upd.LockありのDB更新(AddressOf updateProc) Then
            機能訓練記録データ = 編集用_機能訓練記録データ '更新/新規の両方でここでDS更新
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Function isDataOK() As Boolean

        ' A reporter is required even under a closing record, because this check comes before the
        ' early exit below.
        If "" = MyCombo職員情報1._Selected職員Key Then
            MsgBox("報告者を選択してください。")
            Return False
        End If

        ' With a closing record the addition cannot be changed, so the service-kind and 実施 checks
        ' are skipped.
        If mIs〆記録あり Then GoTo LblEXIT

        'サービス種別解消
        If 実績スケジュール IsNot Nothing Then
            ' The first two characters of 対象_サービス種類 select the service kind; an empty result from
            ' the authorised facility lookup means the check below is skipped.
            If "" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(Mid(実績スケジュール.対象_サービス種類, 1, 2)) Then


                Dim oJigyosyo計画古い可能性 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(Mid(実績スケジュール.対象_サービス種類, 1, 2)))
                ' Applies only when the schedule's facility is that own facility; the facility
                ' setting is read for the year-month of 対象年月日.
                If 実績スケジュール.FK_サービス事業所 = oJigyosyo計画古い可能性.PK_サービス事業者 Then
                    Dim val事象優先_事業所体制_通所介護_個別機能訓練体制 = oJigyosyo計画古い可能性.f_Get事象優先_事業所体制_通所介護_個別機能訓練体制(Mid(実績スケジュール.対象_サービス種類, 1, 2), d日付関係.西暦YM_Int(対象年月日), False)
                    ' A setting of 1 or less rejects any choice other than RadioButton1.
                    If fc.ToInt(val事象優先_事業所体制_通所介護_個別機能訓練体制) <= 1 Then
                        If RadioButton2.Checked OrElse RadioButton3.Checked OrElse RadioButton4.Checked Then
                            MsgBox("「個別機能訓練加算」は事業所情報が <1.なし> なので、「なし」以外はチェックできません。")
                            ' Holding Shift while the message is dismissed lets the choice
                            ' through; otherwise validation fails.
                            If My.Computer.Keyboard.ShiftKeyDown Then : Else : Return False : End If
                        End If
                    End If
                End If
            End If
        End If

        ' When no detail row has been carried out, a chosen addition needs an explicit Yes;
        ' answering No fails validation.
        If 編集用_機能訓練記録データ._pIs一件以上の実施あり = False Then
            If RadioButton2.Checked OrElse RadioButton3.Checked OrElse RadioButton4.Checked Then
                If MsgBox("「実施」が1件もありませんが加算を算定しますか？", MsgBoxStyle.Information Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False
            End If
        End If

LblEXIT:
        Return True
    End Function

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        If isUpdate Then
            If MsgBox("保存されていません。それでも閉じますか？", MsgBoxStyle.Information Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub


    Private Sub GL_dlg機能訓練記録設定_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' initControls must run first: it creates the working copy and sets is新規, which the
        ' warning below and s_set有効_無効_Byログインユーザ both read.
        initControls()

        ' The closing-record flag has to be set before s_set有効_無効_Byログインユーザ, which disables delete
        ' and GroupBox1 from it.
        mIs〆記録あり = c日常業務_サービス提供_通所系日付別設定.f_Is〆記録あり(mFirstCare_共通情報.Selected利用者Key, 対象年月日)
        If is新規 = False Then
            If mIs〆記録あり Then
                MsgBox(String.Format("{0}の「〆」記録が存在するので「削除」または" & vbCr & "「個別機能訓練加算」の変更はできません。", fc.d日付関係.和暦YMD(対象年月日, False)), MsgBoxStyle.Exclamation)
            End If
        End If


        If 機能訓練計画書データ Is Nothing Then
            MsgBox("「通所介護機能訓練計画書」が見つかりませんでした。", MsgBoxStyle.Information)

        End If
        ' Replaces the first-entry selection made in initControls with the record's stored service
        ' kind.
        Myサービス種別ComboBox1._Selectedbyサービス種別番号 = 機能訓練記録データ.サービス種類

        s_set有効_無効_Byログインユーザ()

    End Sub
    Private Sub s_set有効_無効_Byログインユーザ()
        Dim b有効_無効 As Boolean = False
        ' Editing is allowed for a new record, for the stored reporter, or for a login id equal to
        ' admin in any letter case.
        If (is新規 OrElse FCLib.PropRes.LoginUserId = 編集用_機能訓練記録データ.報告者 OrElse "admin" = LCase(FCLib.PropRes.LoginUserId)) Then b有効_無効 = True

        Me.GroupBox2.Enabled = b有効_無効
        Me.GroupBox1.Enabled = b有効_無効
        Me.btn削除.Enabled = b有効_無効
        Me.OK_Button.Enabled = b有効_無効
        Me.btn続けて課金を登録.Enabled = b有効_無効
        Me.Report_Button.Enabled = b有効_無効

        ' A closing record overrides the permission above for delete and GroupBox1, even for
        ' admin.
        If mIs〆記録あり Then
            Me.btn削除.Enabled = False
            Me.GroupBox1.Enabled = False
        End If


    End Sub


    ''' <summary>
    ''' DB更新処理
    ''' </summary>
    Private Function updateProc(ByVal adoObj As cAdo) As Boolean
        Dim buf As cSqlString
        Dim w01_基本のtemp As cデータ_機能訓練記録01_基本 = 編集用_機能訓練記録データ '参照しやすくするためのTemp
        ' Rebuilds 記録日時 from the 西暦YMD date text, a space and the time text; if the combination
        ' does not parse, the previously stored 記録日時 is kept.
        Dim str記録日時 As String = fc.d日付関係.西暦YMD(date記録日時._My日付) & " " & time記録日時.Text
        If DateJpModule.IsDate(str記録日時) Then w01_基本のtemp.記録日時 = FCLib.DateJp.CDate(str記録日時)

        w01_基本のtemp.報告者 = MyCombo職員情報1._Selected職員Key
        w01_基本のtemp.サービス種類 = Myサービス種別ComboBox1._Selectedbyサービス種別番号
        '機能訓練加算を算定
        w01_基本のtemp.機能訓練加算を算定 = "1.なし"
        If RadioButton2.Checked Then
            If RadioButton3.Visible Then
                w01_基本のtemp.機能訓練加算を算定 = "3." & RadioButton2.Text
            Else
                w01_基本のtemp.機能訓練加算を算定 = "2." & RadioButton2.Text
            End If
        ElseIf RadioButton3.Checked Then
            w01_基本のtemp.機能訓練加算を算定 = "4." & RadioButton3.Text
        ElseIf RadioButton4.Checked Then
            w01_基本のtemp.機能訓練加算を算定 = "5." & RadioButton4.Text
        End If

        ' A record without a user key is refused before any row is written.
        If "" = w01_基本のtemp.FK_利用者 Then
            Throw New ArgumentException("DB Update : 機能訓練記録(基本) FK_利用者が未設定")
        End If

        ' Snapshot of the stored record and its details, read before anything is saved and used to
        ' skip unchanged rows; it is loaded only when the basic record already has a key.
        Dim sytyou_基本と詳細Kai定前 As List(Of cデータ_機能訓練記録01_基本) = Nothing
        If w01_基本のtemp.更新キー <> "" Then
            sytyou_基本と詳細Kai定前 = cデータ_機能訓練記録01_基本.f_Make利用者_機能訓練記録_基本と詳細リスト(w01_基本のtemp.FK_利用者, 対象年月日)
        End If

        If w01_基本のtemp.更新キー <> "" Then
            If w01_基本のtemp.PK_機能訓練記録_基本 <= 0 Then
                Throw New ArgumentException("DB Update : 機能訓練記録(基本) PKキーが未設定")
            End If

            For Each adoobj_base_sentaku As cAdo In New SelectUpdate(cデータ_機能訓練記録01_基本._TBL名, "[更新キー] = '" & Replace(w01_基本のtemp.更新キー, "'", "''") & "'", adoObj)
                '変更があった時のみUpdate
                If sytyou_基本と詳細Kai定前.Count = 0 OrElse isDB_ValueChanged(sytyou_基本と詳細Kai定前(0), 編集用_機能訓練記録データ) Then

                    adoobj_base_sentaku.Save_1レコード(編集用_機能訓練記録データ, Nothing) 'メモリークラスのゆうしゅうな所しか残す。ＣＤｂキャスト可能ならそのまま保存。
                End If
            Next
        Else
            ' 新規 （計画書が無ければ無い）
            w01_基本のtemp.更新キー = System.Guid.NewGuid.ToString
            ' A new record gets a GUID 更新キー and its PK from Get最大_計画基準番号_改 on the same locked
            ' connection before any detail is saved, because new details copy this PK.
            w01_基本のtemp.PK_機能訓練記録_基本 = Get最大_計画基準番号_改(adoObj, cデータ_機能訓練記録01_基本._TBL名, "PK_機能訓練記録_基本", True, "")
            For Each adoObj_null As cAdo In New SelectAppend(cデータ_機能訓練記録01_基本._TBL名, adoObj)

                ' Save_1レコード writes into the row the cursor stands on, so the new row has to be
                ' appended first.
                adoObj_null.Append() '1レコード追加。重要！！

                adoObj_null.Save_1レコード(編集用_機能訓練記録データ, Nothing) 'メモリークラスのゆうしゅうな所しか残す。ＣＤｂキャスト可能ならそのまま保存。
            Next
        End If

        ' Each detail must reference a plan detail and a training item; a value of 0 or less
        ' throws and ends the update.
        For Each meiseki02 In 編集用_機能訓練記録データ._p詳細02データ_リスト.ToArray
            Dim detailData As cデータ_機能訓練記録02_詳細 = meiseki02
            If 0 >= detailData.FK_機能訓練計画書_詳細 Then
                Throw New ArgumentException("DB Update : 機能訓練記録(詳細) FK_機能訓練計画書_詳細が未設定")
            End If
            If 0 >= detailData.FK_訓練内容 Then
                Throw New ArgumentException("DB Update : 機能訓練記録(詳細) FK_訓練内容が未設定")
            End If

            If detailData.更新キー <> "" Then
                If detailData.PK_機能訓練記録_詳細 <= 0 Then
                    Throw New ArgumentException("DB Update : 機能訓練記録(詳細) PKキーが未設定")
                End If

                For Each adoobj_base_sentaku As cAdo In New SelectUpdate(cデータ_機能訓練記録02_詳細._TBL名, "[更新キー] = '" & Replace(detailData.更新キー, "'", "''") & "'", adoObj)
                    '変更があった時のみUpdate
                    Dim b比較データあり As Boolean = False
                    ' A stored detail is rewritten only when a stored copy with the same 更新キー
                    ' exists and some public field differs; a detail with no such copy is not
                    ' written.
                    If sytyou_基本と詳細Kai定前.Count > 0 Then
                        For Each shosai02_比較元 In sytyou_基本と詳細Kai定前(0)._p詳細02データ_リスト.ToArray
                            If shosai02_比較元.更新キー = detailData.更新キー Then '新規では無いデータ
                                b比較データあり = isDB_ValueChanged(shosai02_比較元, meiseki02)
                                If b比較データあり Then Exit For
                            End If
                        Next
                    End If

                    If b比較データあり Then
                        adoobj_base_sentaku.Save_1レコード(meiseki02, Nothing) 'メモリークラスのゆうしゅうな所しか残す。ＣＤｂキャスト可能ならそのまま保存。
                    End If
                Next
            Else
                ' 新規''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                detailData.更新キー = System.Guid.NewGuid.ToString
                ' New detail rows get a GUID key, a PK from the same helper, and the parent's PK,
                ' which for a new basic record was assigned just above.
                detailData.PK_機能訓練記録_詳細 = Get最大_計画基準番号_改(adoObj, cデータ_機能訓練記録02_詳細._TBL名, "PK_機能訓練記録_詳細", True, "")

                detailData.FK_機能訓練記録_基本 = 編集用_機能訓練記録データ.PK_機能訓練記録_基本

                For Each adoObj_null As cAdo In New SelectAppend(cデータ_機能訓練記録02_詳細._TBL名, adoObj)

                    adoObj_null.Append() '1レコード追加。重要！！

                    'オートナンバーと日付は全てメモリークラスを通す
                    adoObj_null.Save_1レコード(meiseki02, Nothing) 'メモリークラスのゆうしゅうな所しか残す。ＣＤｂキャスト可能ならそのまま保存。
                Next
            End If

            '比較用は不要
            detailData = Nothing
        Next
        'オートナンバーと日付は全てメモリークラスを通す
        w01_基本のtemp = Nothing
        buf = New cSqlString
        Return True
    End Function
    ''' <summary>
    ''' Walks the public fields of the first object's type, converts both sides to strings and
    ''' returns True at the first mismatch; properties are not compared, and both objects are
    ''' expected to share that type.
    ''' </summary>
    Private Function isDB_ValueChanged(ByVal dbInstance As Object, ByVal memInstance As Object) As Boolean
        Dim db_value As String
        Dim mem_value As String
        For Each fi In dbInstance.GetType.GetFields
            db_value = CStr(fi.GetValue(dbInstance))
            mem_value = CStr(fi.GetValue(memInstance))
            If db_value <> mem_value Then Return True
        Next
        Return False
    End Function


    Private Sub initControls()
        Myサービス種別ComboBox1.init(False, True)
        Myサービス種別ComboBox1.SelectedIndex = 0

        btn続けて課金を登録.Text = xConst.Get課金記録_ケア記録でのボタン名称()

        ' The markers must be set before makeGridRowData runs further down.
        m文字列_計画書なし = "計画書なし"
        m文字列_目標なし = "目標なし"

        編集用_機能訓練記録データ = 機能訓練記録データ.Clone

        Me.lbl対象年月日.Text = fc.d日付関係.和暦YMD(対象年月日, False)

        Dim [oR] As cCashRiyosya = mCashManager.Get利用者情報(編集用_機能訓練記録データ.FK_利用者)
        Me.lbl氏名.Text = [oR].simei

        is新規 = mAdo.isNullDate(編集用_機能訓練記録データ.記録日時)
        MyCombo職員情報1._InitCombo()
        If is新規 Then
            MyCombo職員情報1._Selected職員Key = FCLib.PropRes.LoginUserId
        Else
            MyCombo職員情報1._Selected職員Key = 編集用_機能訓練記録データ.報告者
        End If
        ' Only the exact id admin may change the reporter; unlike the permission check, letter
        ' case matters here.
        MyCombo職員情報1.Enabled = (FCLib.PropRes.LoginUserId = "admin")

        'すべてのコントロールの設定変更はここから
        Dim c1 As cデータ_機能訓練記録01_基本 = 編集用_機能訓練記録データ
        ' Date and time start at today for a new record and at the stored 記録日時 for a saved one.
        ' updateProc rebuilds 記録日時 from these two controls on save.
        If is新規 Then
            Me.date記録日時._My日付 = fc.d日付関係.当日(False)
            Me.time記録日時.Text = fc.d日付関係.時間HM(fc.d日付関係.当日(False), False)
        Else
            Me.date記録日時._My日付 = 編集用_機能訓練記録データ.記録日時
            Me.time記録日時.Text = fc.d日付関係.時間HM(編集用_機能訓練記録データ.記録日時, False)
        End If
        m変更直前_記録日時 = Me.date記録日時._My日付

        ' Starts from the stored addition value; for a new record the schedule's value replaces it
        ' below. Values 2 and 3 both select RadioButton2.
        Dim val個別機能訓練記録 As Integer = fc.ToInt(c1.機能訓練加算を算定, False)
        If Me.実績スケジュール IsNot Nothing Then
            ' Service kinds 72 and 74 offer only two choices, so RadioButton2 is relabelled and
            ' RadioButton3 and 4 are hidden; the white background marks the option the schedule
            ' holds, here value 2.
            If 72 = 実績スケジュール.Intサービス種類 OrElse 74 = 実績スケジュール.Intサービス種類 Then
                Me.RadioButton2.Text = "あり"
                Me.RadioButton3.Visible = False
                Me.RadioButton4.Visible = False
                If mAdo.isNullDate(編集用_機能訓練記録データ.記録日時) Then
                    val個別機能訓練記録 = fc.ToInt(Me.実績スケジュール.対象_15_機能訓練, False) '初期値として
                End If
                If fc.ToInt(Me.実績スケジュール.対象_15_機能訓練, False) = 2 Then
                    Me.RadioButton2.BackColor = Color.White
                Else
                    Me.RadioButton1.BackColor = Color.White
                End If
            ElseIf 15 = 実績スケジュール.Intサービス種類 Then
                If mAdo.isNullDate(編集用_機能訓練記録データ.記録日時) Then
                    val個別機能訓練記録 = fc.ToInt(Me.実績スケジュール.対象_15_機能訓練, False) '初期値として
                End If
                If fc.ToInt(Me.実績スケジュール.対象_15_機能訓練, False) = 3 Then
                    Me.RadioButton2.BackColor = Color.White
                ElseIf fc.ToInt(Me.実績スケジュール.対象_15_機能訓練, False) = 4 Then
                    Me.RadioButton3.BackColor = Color.White
                ElseIf fc.ToInt(Me.実績スケジュール.対象_15_機能訓練, False) = 5 Then
                    Me.RadioButton4.BackColor = Color.White
                Else
                    Me.RadioButton1.BackColor = Color.White
                End If
            ElseIf 78 = 実績スケジュール.Intサービス種類 Then
                If mAdo.isNullDate(編集用_機能訓練記録データ.記録日時) Then
                    val個別機能訓練記録 = fc.ToInt(Me.実績スケジュール.対象_78_機能訓練, False)
                End If
                If fc.ToInt(Me.実績スケジュール.対象_78_機能訓練, False) = 3 Then
                    Me.RadioButton2.BackColor = Color.White
                ElseIf fc.ToInt(Me.実績スケジュール.対象_78_機能訓練, False) = 4 Then
                    Me.RadioButton3.BackColor = Color.White
                ElseIf fc.ToInt(Me.実績スケジュール.対象_78_機能訓練, False) = 5 Then
                    Me.RadioButton4.BackColor = Color.White
                Else
                    Me.RadioButton1.BackColor = Color.White
                End If
            Else
                ' For any other service kind the addition group is hidden.
                Me.GroupBox1.Visible = False
            End If
        End If

        If val個別機能訓練記録 <= 1 Then
            Me.RadioButton1.Checked = True
        ElseIf val個別機能訓練記録 = 2 Then
            Me.RadioButton2.Checked = True
        ElseIf val個別機能訓練記録 = 3 Then
            Me.RadioButton2.Checked = True
        ElseIf val個別機能訓練記録 = 4 Then
            Me.RadioButton3.Checked = True
        ElseIf val個別機能訓練記録 = 5 Then
            Me.RadioButton4.Checked = True
        End If

        ' The report labels show only for a saved record that has a 掲載期限日.
        If is新規 OrElse 編集用_機能訓練記録データ.掲載期限日 = Nothing Then
            Me.lbl通知期限.Visible = False
            Me.lbl通知期限_年月日.Visible = False
            Me.lblレポート未設定.Visible = True

        Else
            Me.lbl通知期限_年月日.Text = fc.d日付関係.和暦YMD(編集用_機能訓練記録データ.掲載期限日, False)
            Me.lbl通知期限.Visible = True
            Me.lbl通知期限_年月日.Visible = True
            Me.lblレポート未設定.Visible = False
        End If
        'レポート設定ボタン
        If 編集用_機能訓練記録データ.掲載期限日 = Nothing Then
            Me.Report_Button.Text = "レポートとして保存"
        Else
            Me.Report_Button.Text = "レポート期間を変更"
        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '                                DataGridView初期化
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim listData_明細 As New List(Of c機能訓練記録_詳細)
        Dim listData_NEW明細 As New List(Of c機能訓練記録_詳細)
        Dim list_移動済み明細Data As New List(Of cデータ_機能訓練記録02_詳細)


        ' Rows with an empty 項番 (no matching plan detail) are moved to the end of both the grid
        ' list and the detail list in the same order, so a grid row index equals the index into
        ' _p詳細02データ_リスト used by the row-click handler.
        For Each meiseki02 In c1._p詳細02データ_リスト.ToArray
            Dim item明細 As c機能訓練記録_詳細 = makeGridRowData(meiseki02)
            If "" = item明細.項番 Then
                '新規
                listData_NEW明細.Add(item明細)
                list_移動済み明細Data.Add(meiseki02)
            Else
                listData_明細.Add(item明細)
            End If
        Next
        '新規を明細の末尾に移動
        For Each item明細 As c機能訓練記録_詳細 In listData_NEW明細
            listData_明細.Add(item明細)
        Next
        For Each meiseki02 As cデータ_機能訓練記録02_詳細 In list_移動済み明細Data
            c1._p詳細02データ_リスト.Remove(meiseki02)
        Next

        For Each meiseki02 As cデータ_機能訓練記録02_詳細 In list_移動済み明細Data
            c1._p詳細02データ_リスト.Add(meiseki02)
        Next

        ' Columns are generated from c機能訓練記録_詳細's public properties, which is why they are
        ' addressed by property name below.
        With Me.view機能訓練記録_詳細
            .DataSource = listData_明細
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .Columns("訓練内容").Frozen = True
            .Columns("特記事項_メニュー").HeaderText = "メニューの特記"
            .Columns("特記事項_個人").HeaderText = "個人の特記"
            .Columns("中止理由").DefaultCellStyle.ForeColor = Color.FromArgb(192, 0, 0)
            .AllowUserToResizeColumns = True  '列幅の調節を許可する
            .AllowUserToResizeRows = False    '行の高さの調節を許可しない
            .AllowUserToOrderColumns = False  '列の並べ替えを許可しない

            s_setカラム_実施状況_文字色()

            ' Single and double clicks both open the detail dialog through the same handler.
            AddHandler .CellMouseDoubleClick, AddressOf evDataGridView1_行DoubleClick
            AddHandler .CellMouseClick, AddressOf evDataGridView1_行DoubleClick

            .Columns("項番").Width = 32
            .Columns("項番").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("報告者").Width = 70
            .Columns("訓練内容").Width = 200
            .Columns("目標").Width = 150
            .Columns("実施状況").Width = 78
        End With

        AddHandler btn削除.Click, AddressOf evBtn削除Click

        ' Change handlers are attached only after all values above are set, so loading does not
        ' mark the dialog as changed.
        AddHandler date記録日時._MyTextChanged, AddressOf date記録日時_MyTextChanged
        AddHandler time記録日時._MyChange, AddressOf evValueChanged
        AddHandler MyCombo職員情報1.SelectedIndexChanged, AddressOf evValueChanged
        AddHandler RadioButton1.CheckedChanged, AddressOf evValueChanged
        AddHandler RadioButton2.CheckedChanged, AddressOf evValueChanged
        AddHandler RadioButton3.CheckedChanged, AddressOf evValueChanged
        AddHandler RadioButton4.CheckedChanged, AddressOf evValueChanged


    End Sub
    Private Function makeGridRowData(ByVal w詳細_データ As cデータ_機能訓練記録02_詳細) As c機能訓練記録_詳細
        Dim detailData As cデータ_機能訓練記録02_詳細 = w詳細_データ
        Dim str訓練内容 As String

        ' The goal defaults to the bracketed no-plan marker and is replaced by the plan's targets
        ' when a plan detail with the same PK is found; that marker is what blanks 項番 below.
        Dim str目標 As String = "(" & m文字列_計画書なし & ")"
        Dim str特記事項_メニュー As String = ""
        Dim str特記事項_個人 As String = ""
        If 機能訓練計画書データ IsNot Nothing Then
            For Each meiseki02_計 As cデータ_提供サービス計画_機能訓練計画02_詳細 In 機能訓練計画書データ.mListデータ_詳細.ToArray
                If w詳細_データ.FK_機能訓練計画書_詳細 = meiseki02_計.PK_機能訓練計画書_詳細 Then
                    str目標 = f_edit実施_計画書から(meiseki02_計, w詳細_データ._p機能訓練マスター)

                    str特記事項_メニュー = w詳細_データ._p機能訓練マスター.特記事項
                    str特記事項_個人 = meiseki02_計.特記事項
                    Exit For
                End If
            Next
        End If
        str訓練内容 = w詳細_データ._p機能訓練マスター.訓練内容名
        ' Inactive training items stay in the list but get a prefix.
        If Not w詳細_データ._p機能訓練マスター.有効フラグ Then
            str訓練内容 = "*無効* " & str訓練内容
        End If

        ' The reporter is passed only for rows with a 実施状況, so rows not yet carried out show no
        ' reporter name.
        Dim result As New c機能訓練記録_詳細(項番:=CStr(IIf(InStr(str目標, m文字列_計画書なし) > 0, "", detailData.表示SEQ番号)), _
                                       報告者:=CStr(IIf("" = w詳細_データ.実施状況, "", w詳細_データ.報告者)), _
                                       カテゴリ1:=w詳細_データ._p機能訓練マスター.カテゴリ1, _
                                       カテゴリ2:=w詳細_データ._p機能訓練マスター.カテゴリ2, _
                                       訓練内容:=str訓練内容, _
                                       目標:=str目標, _
                                       実施状況:=f_editカラム_実施状況(w詳細_データ.実施状況), _
                                       中止理由:=w詳細_データ.中止理由, _
                                       時間:=f_edit実施時間(w詳細_データ), _
                                       実施回数:=f_edit実施_記録から(w詳細_データ), _
                                       ボルグスケール:=w詳細_データ.ボルグスケール, _
                                       達成度:=w詳細_データ.達成度, _
                                       メモ:=w詳細_データ.特記事項, _
                                       特記事項_メニュー:=str特記事項_メニュー, _
                                       特記事項_個人:=str特記事項_個人)
        Return result
    End Function


    Private Sub evValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        isUpdate = True
    End Sub

    Private Sub date記録日時_MyTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ofrm As Form = Run.クライアントForm
        ' Today is converted to a date without time, so any date after today is rejected and the
        ' control is reset to today.
        If date記録日時._My日付 > FCLib.DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.当日(False))) Then
            MsgBox("当日以降の日付は設定できません")
            mIs重複メッセージ抑止 = True
            date記録日時._My日付 = fc.d日付関係.当日(False)
            mIs重複メッセージ抑止 = False
        End If
        ofrm = Nothing
        m変更直前_記録日時 = date記録日時._My日付
        evValueChanged(sender, e)
    End Sub

    Private Function f_edit実施_記録から(ByVal i記録 As cデータ_機能訓練記録02_詳細) As String
        Dim strReturn As String = ""
        With i記録
            ' Joins the non-empty results with their units: 強度 5 with unit kg and 量 10 with unit 回
            ' give 5kg 10回; an empty 強度 leaves a leading space.
            If "" <> .結果_強度 Then strReturn = strReturn & .結果_強度 & ._p機能訓練マスター.単位_強度
            If "" <> .結果_量 Then strReturn = strReturn & " " & .結果_量 & ._p機能訓練マスター.単位_量
            If "" <> .結果_セット Then strReturn = strReturn & " " & .結果_セット & ._p機能訓練マスター.単位_セット
        End With
        Return strReturn
    End Function

    Private Function f_edit実施_計画書から(ByVal i計画書 As cデータ_提供サービス計画_機能訓練計画02_詳細, ByVal i機能訓練マスター As cデータ_登録情報_機能訓練_訓練内容) As String
        Dim strReturn As String = ""
        With i計画書
            If "" <> .目標_強度 Then strReturn = strReturn & .目標_強度 & i機能訓練マスター.単位_強度
            If "" <> .目標_量 Then strReturn = strReturn & " " & .目標_量 & i機能訓練マスター.単位_量
            If "" <> .目標_セット Then strReturn = strReturn & " " & .目標_セット & i機能訓練マスター.単位_セット
        End With
        ' With no target at all the no-target marker is returned, which s_setカラム_実施状況_文字色 greys
        ' out.
        If "" = strReturn Then
            strReturn = m文字列_目標なし
        End If

        Return strReturn
    End Function
    Private Function f_edit実施時間(ByVal i記録 As cデータ_機能訓練記録02_詳細) As String
        Dim strReturn As String = ""
        ' Empty when both times are null; otherwise a range with the missing side left blank, so a
        ' start time alone gives the time followed by ～.
        If mAdo.isNullDate(i記録.開始時刻) AndAlso mAdo.isNullDate(i記録.終了時刻) Then
            Return strReturn
        End If
        If Not mAdo.isNullDate(i記録.開始時刻) Then
            strReturn = strReturn & fc.d日付関係.時間HM(i記録.開始時刻, False)
        End If
        strReturn = strReturn & " ～ "
        If Not mAdo.isNullDate(i記録.終了時刻) Then
            strReturn = strReturn & fc.d日付関係.時間HM(i記録.終了時刻, False)
        End If
        Return strReturn
    End Function
    Private Sub evDataGridView1_行DoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
        ' Header clicks are ignored.
        If e.RowIndex < 0 Then Exit Sub
        '右クリック処理
        If e.Button <> System.Windows.Forms.MouseButtons.Left Then
            '選択要素が即座に変わっていないようなので、以下を追加
            view機能訓練記録_詳細.CurrentCell = view機能訓練記録_詳細.Rows(e.RowIndex).Cells(e.ColumnIndex)
        End If
        Dim dlg As New dlg機能訓練記録_詳細設定
        Dim selectedRow As Integer
        With dlg
            ' With full-row selection SelectedRows(0) is the clicked row; for buttons other than
            ' left, the current cell was moved first so that this holds.
            selectedRow = Me.view機能訓練記録_詳細.SelectedRows(0).Index
            .対象年月日 = 対象年月日
            ' The dialog gets the detail object at the same index as the grid row, relying on the
            ' order set up in initControls.
            .機能訓練記録_詳細 = 編集用_機能訓練記録データ._p詳細02データ_リスト(selectedRow)
            .機能訓練計画書_基本 = Me.機能訓練計画書データ

            If DialogResult.Cancel = .ShowDialog(Me) Then
                Exit Sub
            End If

            ' An accepted edit marks the dialog as changed and re-enables the save buttons even if
            ' the permission check had disabled them.
            isUpdate = True
            Me.OK_Button.Enabled = True
            Me.btn続けて課金を登録.Enabled = True
            Me.Report_Button.Enabled = True


            ' On delete the row's result fields are cleared, but the object keeps its keys and
            ' plan link, so the cleared values are written on the next save and the grid row is
            ' rebuilt in place.
            If dlg.削除_機能訓練記録_詳細 IsNot Nothing Then
                With 編集用_機能訓練記録データ._p詳細02データ_リスト(selectedRow)
                    .FK_利用者 = Nothing
                    .実施状況 = Nothing
                    .中止理由 = Nothing
                    .開始時刻 = Nothing
                    .終了時刻 = Nothing
                    .結果_量 = Nothing
                    .結果_強度 = Nothing
                    .結果_セット = Nothing
                    .ボルグスケール = Nothing
                    .達成度 = Nothing
                    .特記事項 = Nothing
                End With

                .機能訓練記録_詳細 = 編集用_機能訓練記録データ._p詳細02データ_リスト(selectedRow)
                Dim data_明細 As c機能訓練記録_詳細 = makeGridRowData(.機能訓練記録_詳細)
                Dim listData_明細 As List(Of c機能訓練記録_詳細) = CType(view機能訓練記録_詳細.DataSource, List(Of c機能訓練記録_詳細))
                listData_明細(selectedRow) = data_明細
                Me.view機能訓練記録_詳細.Refresh()
            ElseIf 編集用_機能訓練記録データ._p詳細02データ_リスト.f_Exchange詳細_データBy表示SEQ番号(.機能訓練記録_詳細) Then

                ' After an exchange, each public property of a rebuilt row is copied into the cell
                ' of the same name in the selected row unless its value starts with @; the @
                ' placeholders leave 項番, categories, training name, goal and plan notes unchanged.
                For Each m As System.Reflection.MemberInfo In GetType(c機能訓練記録_詳細).GetMembers(System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                    If m.MemberType = Reflection.MemberTypes.Property Then
                        Dim data_明細ヘッダー As c機能訓練記録_詳細
                        data_明細ヘッダー = New c機能訓練記録_詳細(項番:="@項番", _
                                                報告者:=CStr(IIf("" = .機能訓練記録_詳細.実施状況, "", .機能訓練記録_詳細.報告者)), _
                                                カテゴリ1:="@カテゴリ1", _
                                                カテゴリ2:="@カテゴリ2", _
                                                訓練内容:="@訓練名", _
                                                目標:="@目標", _
                                                実施状況:=f_editカラム_実施状況(.機能訓練記録_詳細.実施状況), _
                                                中止理由:=.機能訓練記録_詳細.中止理由, _
                                                時間:=f_edit実施時間(.機能訓練記録_詳細), _
                                                実施回数:=f_edit実施_記録から(.機能訓練記録_詳細), _
                                                ボルグスケール:=.機能訓練記録_詳細.ボルグスケール, _
                                                達成度:=.機能訓練記録_詳細.達成度, _
                                                メモ:=.機能訓練記録_詳細.特記事項, _
                                                特記事項_メニュー:="@特記事項メニュー", _
                                                特記事項_個人:="@特記事項_個人")
                        Dim i1p As String = DirectCast(CType(m, System.Reflection.PropertyInfo).GetValue(data_明細ヘッダー, Nothing), String)
                        Dim i1m As String = m.Name

                        If "@" <> Mid(i1p, 1, 1) Then
                            Me.view機能訓練記録_詳細.SelectedRows(0).Cells(i1m).Value = i1p
                        End If

                        s_setカラム_実施状況_文字色()

                    End If
                Next
            Else
                fc._Assert(False, "機能訓練記録(詳細) 入替え不可？")
            End If
        End With
    End Sub

    Private Function f_editカラム_実施状況(ByVal value As String) As String
        ' An empty status shows 未実施; otherwise the first two characters are dropped, so 2.X shows
        ' X.
        If value = "" Then Return ("未実施")
        Return Mid(value, 3)
    End Function

    Private Sub s_setカラム_実施状況_文字色()
        Dim targetCell As DataGridViewCell
        For i = 0 To view機能訓練記録_詳細.RowCount - 1
            targetCell = view機能訓練記録_詳細.Rows(i).Cells("実施状況")
            If targetCell IsNot Nothing Then
                targetCell.Style.ForeColor = Color.Black
                ' Status containing 中止 or 未, including 未実施, turns red; goals with the no-plan
                ' marker are red and those with the no-target marker grey. Each cell is reset to
                ' black first because rows are recoloured after edits.
                If InStr(CStr(targetCell.Value), "中止") > 0 OrElse InStr(CStr(targetCell.Value), "未") > 0 Then
                    targetCell.Style.ForeColor = Color.FromArgb(192, 0, 0)
                End If
            End If
            targetCell = view機能訓練記録_詳細.Rows(i).Cells("目標")
            If targetCell IsNot Nothing Then
                targetCell.Style.ForeColor = Color.Black
                If InStr(CStr(targetCell.Value), m文字列_計画書なし) > 0 Then
                    targetCell.Style.ForeColor = Color.FromArgb(192, 0, 0)
                ElseIf InStr(CStr(targetCell.Value), m文字列_目標なし) > 0 Then
                    targetCell.Style.ForeColor = Color.FromArgb(160, 160, 160)
                End If
            End If
        Next
    End Sub

    Private Sub evBtn削除Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MsgBox("全記録が削除されます。続行しますか？", MsgBoxStyle.Information Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' On a successful delete the public record becomes an empty record built from the date,
        ' plan and schedule; the dialog closes with OK in both cases.
        If fc.AdoObj_Upd.LockありのDB更新(AddressOf dbDeleteProc) Then
            機能訓練記録データ = cデータ_機能訓練記録01_基本.f_Create空の機能訓練記録データ基本と詳細(対象年月日, Me.機能訓練計画書データ, Me.実績スケジュール)
        End If
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Function dbDeleteProc(ByVal adoObj As cAdo) As Boolean

        Dim tempBuf As New cSqlString
        For Each meiseki02_ As cデータ_機能訓練記録02_詳細 In 編集用_機能訓練記録データ._p詳細02データ_リスト.ToArray
            Dim meiseki02_temp As cデータ_機能訓練記録02_詳細 = meiseki02_     '参照しやすくするため
            ' Only stored details, with a positive PK and a key, are collected; their keys are
            ' quoted and comma-separated into one selection condition.
            If (0 < meiseki02_temp.PK_機能訓練記録_詳細) AndAlso (meiseki02_temp.更新キー <> "") Then
                tempBuf.Add(meiseki02_temp.更新キー, "'", ",", "")
            End If
        Next

        If Not tempBuf.IsEmpty Then
            For Each adoObj_base As cAdo In New SelectUpdate(cデータ_機能訓練記録02_詳細._TBL名, tempBuf.Text("更新キー"), adoObj)
                adoObj_base.Delete()      '1レコード削除。                    
                adoObj_base.Update()
            Next
        End If

        ' Details are deleted before the basic record, and a basic record that was never saved is
        ' skipped.
        If 編集用_機能訓練記録データ.PK_機能訓練記録_基本 > 0 AndAlso 編集用_機能訓練記録データ.更新キー <> "" Then
            For Each adoObj_base As cAdo In New SelectUpdate(cデータ_機能訓練記録01_基本._TBL名, String.Format("[更新キー] = '{0}'", Replace(編集用_機能訓練記録データ.更新キー, "'", "''")), adoObj)
                adoObj_base.Delete()      '1レコード削除。                    
                adoObj_base.Update()
            Next
        End If
        Return True
    End Function

    Private Sub btn続けて課金を登録_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn続けて課金を登録.Click
        If isDataOK() = False Then Exit Sub
        If MsgBox("保存しますか？", MsgBoxStyle.Information Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        If fc.AdoObj_Upd.LockありのDB更新(AddressOf updateProc) Then
            機能訓練記録データ = 編集用_機能訓練記録データ '更新/新規の両方でここでDS更新
        End If
        ' Saves as OK does, then leaves the date, the saved 記録日時 and the service kind in
        ' dケア記録_課金記録 for the billing screen.
        dケア記録_課金記録.Is続けて課金を登録 = True
        dケア記録_課金記録.課金画面用記録日時 = 対象年月日
        dケア記録_課金記録.課金画面用記録時刻 = 機能訓練記録データ.記録日時      '2016/6/23
        dケア記録_課金記録.課金画面用サービス種類 = 機能訓練記録データ.サービス種類
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub


    '2016/6/16 追加
    '分割元：エクスポート共通儀・通所のみ
    Private Sub btn通知保存_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Report_Button.Click
        If isDataOK() = False Then Exit Sub

        ' The report-period dialog starts from the current 掲載期限日; Cancel leaves the record
        ' unchanged.
        Dim ufrm通知期限設定 As New dレポート期間設定(編集用_機能訓練記録データ.掲載期限日)
        ufrm通知期限設定.ShowDialog()
        If ufrm通知期限設定.DialogResult = DialogResult.Cancel Then Exit Sub

        編集用_機能訓練記録データ.期間_選択項目 = ufrm通知期限設定.通知_選択項目
        編集用_機能訓練記録データ.掲載期限日 = ufrm通知期限設定.通知期限

        ' No save confirmation is asked here; choosing a period saves the whole record.
        If fc.AdoObj_Upd.LockありのDB更新(AddressOf updateProc) Then
            機能訓練記録データ = 編集用_機能訓練記録データ '更新/新規の両方でここでDS更新
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub


    ''' <summary>
    ''' Display-only row shape for the grid; it holds formatted strings rather than keys, so edits
    ''' go through the detail objects.
    ''' </summary>
    Public Class c機能訓練記録_詳細

        Public Property 項番 As String
        Public Property 報告者 As String

        Public Property カテゴリ1 As String
        Public Property カテゴリ2 As String
        Public Property 訓練内容 As String

        Public Property 目標 As String
        Public Property 実施状況 As String
        Public Property 中止理由 As String
        Public Property 時間 As String
        Public Property 実施回数 As String
        Public Property ボルグスケール As String
        Public Property 達成度 As String
        Public Property メモ As String

        Public Property 特記事項_メニュー As String
        Public Property 特記事項_個人 As String


        Public Sub New(ByVal 項番 As String, _
                       ByVal 報告者 As String, _
                       ByVal カテゴリ1 As String, _
                       ByVal カテゴリ2 As String, _
                       ByVal 訓練内容 As String, _
                       ByVal 目標 As String, _
                       ByVal 実施状況 As String, _
                       ByVal 中止理由 As String, _
                       ByVal 時間 As String, _
                       ByVal 実施回数 As String, _
                       ByVal ボルグスケール As String, _
                       ByVal 達成度 As String, _
                       ByVal メモ As String, _
                       ByVal 特記事項_メニュー As String, _
                       ByVal 特記事項_個人 As String)
            Me.項番 = 項番
            ' 報告者 arrives as a staff key and is stored as the staff name taken from mCashManager.
            Dim oUser As cデータ_ログイン = mCashManager.Get職員情報(報告者)
            Me.報告者 = oUser.氏名
            Me.カテゴリ1 = カテゴリ1
            Me.カテゴリ2 = カテゴリ2
            Me.訓練内容 = 訓練内容

            Me.目標 = 目標
            ' Free-text fields pass through DecodeChar before display, while 項番, times and counts
            ' are stored as given.
            Me.特記事項_メニュー = fc.s文字関係.DecodeChar(特記事項_メニュー, True)
            Me.特記事項_個人 = fc.s文字関係.DecodeChar(特記事項_個人, True)

            Me.実施状況 = 実施状況
            Me.中止理由 = fc.s文字関係.DecodeChar(中止理由, True)
            Me.時間 = 時間
            Me.実施回数 = 実施回数
            Me.ボルグスケール = ボルグスケール
            Me.達成度 = fc.s文字関係.DecodeChar(達成度, True)
            Me.メモ = fc.s文字関係.DecodeChar(メモ, True)

        End Sub

    End Class

    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

End Class
