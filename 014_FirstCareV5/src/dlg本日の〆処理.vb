' Closes one service day for day-service users: the caller fills 対象年月日 and 表示利用者_リスト, and loadData
' turns each item into one checklist row with its attendance, what will be reflected into the 実績
' records, and its application status. The OK path validates the rows and warns about training
' records that disagree with the 実績. It then writes a 〆 record for every checked user through a
' locked-update callback, reworks or deletes that user's monthly 実績 rows, and re-runs billing for
' each user queued by the callback. Row index i of the list and item i of 表示利用者_リスト describe the
' same user.
Option Explicit On

Imports System.Windows.Forms
Imports System.Data.SqlClient

Imports FirstCareV5.c日常業務_サービス提供_通所系日付別設定

Imports FCLib


Public Class dlg本日の〆処理
#Region "コンストラクタ"
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
#End Region

#Region "共通データ"
    ''' <summary>
    ''' Target day for every record written here; it is also used to find the insurance data, the
    ''' month of the 実績 rows and the billing month.
    ''' </summary>
    Public 対象年月日 As Date
    ''' <summary>
    ''' Set by the caller before Load; its order fixes the row order of the checklist, so list
    ''' indexes can be used on both.
    ''' </summary>
    Public 表示利用者_リスト As New List(Of c通所系日付別設定DataSet)

    ''' <summary>
    ''' Count of checked rows, recomputed by My一覧SelectList1_MyCheckBoxClick; isDataOK refuses to
    ''' continue while it is 0.
    ''' </summary>
    Dim m選択対象件数 As Integer
    ''' <summary>
    ''' Rows that were selectable at load time; btn最初に戻す uses it to rebuild the first check state.
    ''' </summary>
    Private m初期表示チェック済み利用者リスト As New List(Of c通所系日付別設定DataSet)
    ''' <summary>
    ''' Filled by db出欠席記録_追加 with each user whose 実績 rows were deleted or saved; OK_Button_Click
    ''' then runs billing once per entry.
    ''' </summary>
    Private m実績データ更新後_請求計算利用者_リスト As New List(Of String)


    ''' <summary>
    ''' Rows whose bath record lookup reported a missing service type, mapped to the record kind
    ''' named in the message; ValidateListItem refuses any row found here.
    ''' </summary>
    Private mサービス種類未設定 As Dictionary(Of c通所系日付別設定DataSet, String)


#End Region

#Region "更新OK"
    ''' <summary>
    ''' Order matters: validate, show the training warning, ask for confirmation, check for stale
    ''' data, write, then recalculate billing; the dialog closes with OK only after all of these.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
        If isDataOK() = False Then Exit Sub

        Call check機能訓練記録Is加算無し_実績Is加算有り()

        If MsgBox("実績に反映しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' When the shown data must be reloaded for this day, nothing is written and the dialog
        ' closes with Retry so the caller can act on that result.
        If c日常業務_サービス提供_通所系日付別設定.NeedToReload(対象年月日) Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Retry
            Me.Close()
            Exit Sub
        End If


        ' The write routine is handed over as a callback with the connection object; a False
        ' result stops here, before any billing runs.
        If fc.AdoObj_Upd.LockありのDB更新(AddressOf db出欠席記録_追加) = False Then
            MsgBox("データの更新に失敗しました。", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Billing runs only when the callback changed or deleted at least one 実績 row.
        If 0 < m実績データ更新後_請求計算利用者_リスト.Count Then
            Dim fm As New d請求計算_進行状況
            Try


                Using New cWaitカーソル(Me, True)

                ' Is強制終了 is reset through the type name here and read through fm in the loop, so
                ' it is state shared by all progress windows and must be cleared before the run.
                d請求計算_進行状況.Is強制終了 = False
                fm.Show()
                With fm
                    .pbar進行状況.Minimum = 0
                    .pbar進行状況.Maximum = m実績データ更新後_請求計算利用者_リスト.Count
                End With

                Dim i As Integer
                For i = 0 To m実績データ更新後_請求計算利用者_リスト.Count - 1
                    ' The bar shows how many users are already done, so it is set before user i is
                    ' calculated.
                    fm.pbar進行状況.Value = i
                    fc._DoEvents()
                    If fm.pbar進行状況.Value = fm.pbar進行状況.Maximum Then Exit For

                    ' Billing is recalculated for one user at a time, for the month that begins at
                    ' the first day of 対象年月日, in 実績-only mode; i + 1 is passed as the running
                    ' number of that user.
                    c請求_ReCalculator.s_Calc請求計算(New String() {m実績データ更新後_請求計算利用者_リスト(i)}, fc.d日付関係.月初(対象年月日), i + 1, fm, c請求_ReCalculator.月展開モード_予定または両方.実績のみ, Nothing, Nothing)
                    ' The progress window sets its own flag. Answering No to the prompt
                    ' carries on with the next user.
                    If fm.Is強制終了 Then
                        ' The flag is cleared before asking, so a No answer lets the next user run
                        ' without prompting again.
                        fm.Is強制終了 = False
                        If MsgBox("キャンセルしますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) = MsgBoxResult.Yes Then
                            MsgBox("キャンセルしました。", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                    End If
                Next
                fm.Close()

                End Using

            Catch ex As Exception
                ' An error ends the whole run; the dialog still closes with OK below because the 〆
                ' records were already saved.
                MsgBox("請求計算でエラーが発生しました。" & " - " & ex.Message, MsgBoxStyle.Critical)
            Finally
                ' Disposed in Finally so the progress window is released even when a calculation
                ' throws.
                fm.Dispose()
            End Try
        End If


        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' Checks run from the cheapest to the per-row ones; each failure shows its own message and
    ''' stops at the first problem.
    ''' </summary>
    Private Function isDataOK() As Boolean

        If "" = MyCombo職員情報1._Selected職員Key Then
            MsgBox("報告者を選択してください")
            Return False
        End If

        If DateJpModule.IsDate(time記録日時.Text) = False Then
            MsgBox("記録時間を設定してください。")
            Return False
        End If

        If 0 = m選択対象件数 Then
            MsgBox("一名以上選択してください。", MsgBoxStyle.Exclamation)
            Return False
        End If

        ' Every row is checked, but ValidateListItem returns True at once for unchecked rows, so
        ' only checked ones can fail.
        For i = 0 To My一覧SelectList1.List.Count - 1
            If ValidateListItem(i) = False Then Return False
        Next

        Return True
    End Function

    ''' <summary>
    ''' Index must be valid for both the checklist and 表示利用者_リスト. A checked row fails when it is not
    ''' selectable or is listed in mサービス種類未設定; the user is told why, and the row is unticked and the
    ''' list redrawn.
    ''' </summary>
    Private Function ValidateListItem(ByVal index As Integer) As Boolean
        If My一覧SelectList1.List(index).IsChecked = False Then Return True

        Dim 表示項目 = 表示利用者_リスト(index)
        Dim 未設定種類 As String = Nothing
        ' TryGetValue fills 未設定種類 only for rows with a missing service type, which decides whether
        ' the longer message is built.
        If is選択可能データ(表示項目) = False OrElse mサービス種類未設定.TryGetValue(表示項目, 未設定種類) Then
            Dim sb As New System.Text.StringBuilder
            sb.AppendLine("「" & My一覧SelectList1.List(index).表示テキスト情報(3).表示テキスト & "」の" & 表示項目.利用者キャッシュ.simei & "さんは選択できません。")
            If 未設定種類 <> "" Then
                ' The reason goes in front of the "cannot be selected" line, followed by a hint to
                ' set the service type and run 本日の〆 again; with 入浴記録 stored, the message starts
                ' "サービス種類が未設定の入浴記録があるため、".
                sb.Insert(0, "サービス種類が未設定の" & 未設定種類 & "があるため、" & vbCrLf)
                sb.AppendLine()
                sb.AppendLine("《日常業務》〈ケア記録〉画面でサービス種類を")
                sb.AppendLine("設定後、「本日の〆」を行ってください。")
            End If
            MsgBox(sb.ToString)
            My一覧SelectList1.List(index).IsChecked = False
            My一覧SelectList1.Refresh()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Runs as the callback of the locked update and uses the connection it receives. For each
    ''' checked row it adds a 〆 record and, when a 実績 schedule exists, deletes or rewrites the
    ''' matching monthly 実績 row, queuing the user for billing. It returns True once every row is
    ''' handled.
    ''' </summary>
    Private Function db出欠席記録_追加(adoObj As FCLib.cAdo) As Boolean
        ' Cleared first so that a second run of the callback never keeps users from an earlier
        ' attempt.
        m実績データ更新後_請求計算利用者_リスト.Clear()

        ' Rows are matched to data by user key; Exit For at the end of the inner loop stops at the
        ' first data item with that key, whether or not the row is checked.
        For Each 一覧_Data As c一覧ComboData In My一覧SelectList1.Items
            For Each 設定dataset As c通所系日付別設定DataSet In 表示利用者_リスト
                If 一覧_Data.内部キー = 設定dataset.利用者キャッシュ.PK_Key Then
                    If 一覧_Data.IsChecked = True Then

                        Dim c As New cデータ_サービス開始終了記録
                        With c
                            .更新キー = Guid.NewGuid.ToString

                            ' The service type comes from the 実績 schedule when there is one, else
                            ' from the planned schedule, else from the weekly one, which is read
                            ' without the day.
                            If 設定dataset.実績スケジュール IsNot Nothing Then
                                .サービス種類 = c日常業務_サービス提供_通所系日付別設定.f_Get記録用_対象サービス種類(設定dataset.実績スケジュール, 対象年月日)
                            ElseIf 設定dataset.予定スケジュール IsNot Nothing Then
                                .サービス種類 = c日常業務_サービス提供_通所系日付別設定.f_Get記録用_対象サービス種類(設定dataset.予定スケジュール, 対象年月日)
                            ElseIf 設定dataset.週間スケジュール IsNot Nothing Then
                                .サービス種類 = c日常業務_サービス提供_通所系日付別設定.f_Get記録用_対象サービス種類(設定dataset.週間スケジュール)
                            End If

                            ._p設定画面ID = en.設定画面ID.デイ日別設定
                            .FK_利用者 = 一覧_Data.内部キー
                            .氏名 = 設定dataset.利用者キャッシュ.simei
                            ._p記録区分 = en.サービス開始終了記録.〆
                            .対象年月日 = 対象年月日
                            ' Record time joins the chosen date with the time text, so isDataOK
                            ' must have accepted the time before this runs.
                            .記録日時 = FCLib.DateJp.CDate(fc.d日付関係.西暦YMD(date記録日時._My日付) & " " & time記録日時.Text)
                            .メモ = "「本日の〆」"
                            .職員コード = MyCombo職員情報1._Selected職員Key
                            .職員名 = mCashManager.Get職員情報(.職員コード).氏名
                        End With

                        Dim adoObj_sel As cAdo
                        ' Appends one new row to the 〆 record table for this user.
                        For Each adoObj_sel In New FCLib.SelectAppend(cデータ_サービス開始終了記録._TBL名, adoObj)
                            c.SaveData_Ado(adoObj_sel, True)
                        Next

                        If 設定dataset.実績スケジュール Is Nothing Then

                        Else
                            '実績スケジュールがある場合は、サービスコード、サービスコード名称を取得しなおす。

                            Dim sql As c請求_月単位情報 = Nothing
                            ' Looks for the month header of this user and month; a quote in the
                            ' key is doubled so O'K is written as O''K inside the Like literal.
                            ' sql stays Nothing when no header row matches, which the assert below
                            ' reports.
                            For Each adoObj_sel In New FCLib.SelectUpdate("T_実績管理_月単位情報", String.Format("[PK_実績_メイン] Like '{0}_{1}%'", Replace(設定dataset.利用者キャッシュ.PK_Key, "'", "''"), fc.d日付関係.西暦YM_Int(対象年月日)), adoObj)
                                sql = New c請求_月単位情報(設定dataset.利用者キャッシュ.PK_Key, fc.d日付関係.西暦YM_Int(対象年月日))
                            Next
                            If sql Is Nothing Then fc._Assert(False, "実績メインが存在しない " & 設定dataset.利用者キャッシュ.simei & "(" & 設定dataset.利用者キャッシュ.PK_Key & ") " & fc.d日付関係.和暦YM(対象年月日))

                            ' ----- 〆により、「帰所」に更新された場合ならば1レコードのみ更新。
                            ' ----- 〆により、「欠席」にならば更新対象レコードすべて削除
                            ' ----- 〆により、「キャンセル」になっていれば１レコードのみ更新。

                            For Each adoObj_sel In New FCLib.SelectUpdate("T_実績管理_居宅_月間", String.Format("[更新キー] = '{0}'", Replace(設定dataset.実績スケジュール.更新キー, "'", "''")), adoObj)
                                Dim 居宅_月間 As New c月間DB_データ
                                居宅_月間.LoadData_Ado(adoObj_sel, FCLib.en.プランまたは実績.実績)

                                ' Any attendance other than 帰所 (the text is cut at the first vbCr)
                                ' deletes this 実績 row outright, queues the user for billing, and
                                ' skips the bath, training and time handling.
                                If "帰所" <> fc.s文字関係.Mid_指定文字直前まで(設定dataset.出欠席, vbCr) Then
                                    adoObj_sel.Delete()
                                    adoObj_sel.Update()
                                    m実績データ更新後_請求計算利用者_リスト.Add(居宅_月間.FK_利用者)
                                    Continue For
                                End If

                                ' Only the last bath record counts. 未実施 sets the bath flag to
                                ' 1.なし; a flag already at 2 is kept; otherwise 2.あり is set only
                                ' when the facility's bath system value for this type and month is
                                ' 2, and any other value leaves the flag as it was.
                                Dim 入浴記録 As cデータ_入浴記録 = c通所系日付別設定DataSet.f_Find入浴記録リスト(設定dataset.利用者キャッシュ.PK_Key).LastOrDefault
                                If 入浴記録 Is Nothing Then
                                Else
                                    If "未実施" = 入浴記録.入浴実施 Then
                                        居宅_月間.対象_通所_入浴 = "1.なし"
                                    Else
                                        If 2 = fc.ToInt(居宅_月間.対象_通所_入浴) Then

                                        Else
                                            Dim サービス事業所情報 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(居宅_月間.FK_サービス事業所)
                                            Select Case fc.ToInt(サービス事業所情報.f_Get事象優先_事業所体制_通所系_入浴介助体制(居宅_月間.Intサービス種類, fc.d日付関係.西暦YM_Int(対象年月日)))
                                                Case 2
                                                    居宅_月間.対象_通所_入浴 = "2.あり"
                                            End Select
                                        End If
                                    End If
                                End If

                                ' Only service types 15, 72, 74 and 78 go on to the training
                                ' add-on; other types keep their training fields untouched.
                                If 15 <> 居宅_月間.Intサービス種類 AndAlso 72 <> 居宅_月間.Intサービス種類 AndAlso 74 <> 居宅_月間.Intサービス種類 AndAlso 78 <> 居宅_月間.Intサービス種類 Then

                                Else
                                    '=========================================
                                    '= 機能訓練記録の作成・取得
                                    '=========================================
                                    Dim 機能訓練記録リスト As List(Of cデータ_機能訓練記録01_基本) = c通所系日付別設定DataSet.f_Find機能訓練記録リスト(設定dataset.利用者キャッシュ.PK_Key)
                                    Dim 機能訓練情報 As String = ""
                                    ' Only the first training record is used, and only when its
                                    ' key is above 0; from its value the first two characters are
                                    ' dropped.
                                    If 0 < 機能訓練記録リスト.Count AndAlso 0 < 機能訓練記録リスト(0).PK_機能訓練記録_基本 Then
                                        機能訓練情報 = Mid(機能訓練記録リスト(0).機能訓練加算を算定, 3)
                                    End If
                                    ' With no training value the fields stay as they are. Type 78
                                    ' writes to the 78 field and types 15, 72 and 74 to the 15
                                    ' field, with the same rule: a value of 1 is copied, otherwise
                                    ' the facility's training system decides between 1.なし and the
                                    ' full record value.
                                    If "" = 機能訓練情報 Then
                                    ElseIf 78 = 居宅_月間.Intサービス種類 Then
                                        If 1 = fc.ToInt(機能訓練情報) Then
                                            居宅_月間.対象_78_機能訓練 = 機能訓練情報
                                        Else
                                            Dim サービス事業所情報 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(居宅_月間.FK_サービス事業所)
                                            Select Case fc.ToInt(サービス事業所情報.f_Get事象優先_事業所体制_通所介護_個別機能訓練体制(居宅_月間.Intサービス種類, fc.d日付関係.西暦YM_Int(対象年月日)))
                                                Case Is <= 1
                                                    居宅_月間.対象_78_機能訓練 = "1.なし"
                                                Case Else
                                                    居宅_月間.対象_78_機能訓練 = 機能訓練記録リスト(0).機能訓練加算を算定
                                            End Select

                                        End If
                                    Else
                                        If 1 = fc.ToInt(機能訓練情報) Then
                                            居宅_月間.対象_15_機能訓練 = 機能訓練情報
                                        Else
                                            Dim サービス事業所情報 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(居宅_月間.FK_サービス事業所)
                                            Select Case fc.ToInt(サービス事業所情報.f_Get事象優先_事業所体制_通所介護_個別機能訓練体制(居宅_月間.Intサービス種類, fc.d日付関係.西暦YM_Int(対象年月日)))
                                                Case Is <= 1
                                                    居宅_月間.対象_15_機能訓練 = "1.なし"
                                                Case Else
                                                    居宅_月間.対象_15_機能訓練 = 機能訓練記録リスト(0).機能訓練加算を算定
                                            End Select
                                        End If
                                    End If
                                End If


                                ' Only 終了 records count here, and the last one decides the time
                                ' change.
                                Dim 出欠席and〆記録 As List(Of cデータ_サービス開始終了記録) = c通所系日付別設定DataSet.f_Find出欠席記録リスト(設定dataset.利用者キャッシュ.PK_Key, _
                                                                                          en.サービス開始終了記録.終了)
                                ' A time change needs both start and end times to be valid; they
                                ' are put on 対象年月日, not on the record's own date.
                                If 0 < 出欠席and〆記録.Count AndAlso 出欠席and〆記録.Last().時間変更_開始時間 <> "" Then
                                    If DateJpModule.IsDate(出欠席and〆記録.Last.時間変更_開始時間) AndAlso DateJpModule.IsDate(出欠席and〆記録.Last.時間変更_終了時間) Then
                                        居宅_月間.サービス開始日時 = FCLib.DateJp.CDate(fc.d日付関係.西暦YMD(対象年月日) & " " & 出欠席and〆記録.Last.時間変更_開始時間)
                                        居宅_月間.サービス終了日時 = FCLib.DateJp.CDate(fc.d日付関係.西暦YMD(対象年月日) & " " & 出欠席and〆記録.Last.時間変更_終了時間)
                                        ' The ・延１ marker is added when the extended-care flag is
                                        ' set, and all three ・延 markers are removed when it is
                                        ' not, before the service code is recalculated from the
                                        ' month header.
                                        If 出欠席and〆記録.Last().時間変更_日常生活上の世話 Then
                                            居宅_月間.対象_サービスコード名称 &= "・延１"
                                        Else
                                            居宅_月間.対象_サービスコード名称 = Replace(居宅_月間.対象_サービスコード名称, "・延１", "")
                                            居宅_月間.対象_サービスコード名称 = Replace(居宅_月間.対象_サービスコード名称, "・延２", "")
                                            居宅_月間.対象_サービスコード名称 = Replace(居宅_月間.対象_サービスコード名称, "・延３", "")
                                        End If
                                        居宅_月間.Setサービスコード再計算(sql, 設定dataset.利用者キャッシュ)

                                    Else
                                        Call fc._Assert(False, "実績メインが存在しない " & 設定dataset.利用者キャッシュ.simei & "(" & 設定dataset.利用者キャッシュ.PK_Key & ") " & fc.d日付関係.和暦YM(対象年月日))
                                    End If
                                End If
                                居宅_月間.SaveData_Ado(adoObj_sel, FCLib.en.プランまたは実績.実績)
                                ' Save then Update writes the reworked row back through the same
                                ' cursor, after which the user is queued for billing.
                                adoObj_sel.Update()
                                m実績データ更新後_請求計算利用者_リスト.Add(居宅_月間.FK_利用者)
                            Next
                        End If

                    End If
                    Exit For
                End If
            Next
        Next

        Return True
    End Function


    ''' <summary>
    ''' A user counts as pending when the insurance data says an application is in progress or its
    ''' application kind is その他; such rows start unticked.
    ''' </summary>
    Private Function Is申請中(ByVal hd As cCashHokensyo) As Boolean
        If hd.Is申請中 OrElse hd.GetSinseiKubunEnum = cCashHokensyo.SinseiKubunEnum.その他 Then
            Return True
        End If
        Return False
    End Function
#End Region

#Region "キャンセル"
    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cancel_Button.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub
#End Region

#Region "フォームロード"
    Private Sub dlgサービス開始終了設定_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Call initControls()
    End Sub
#End Region

#Region "初期設定"
    ''' <summary>
    ''' The reporter defaults to the logged-in user and can be changed only when that user id is
    ''' admin. Record date and time default to the current moment, and the list gets its checkbox
    ''' column before loadData fills it.
    ''' </summary>
    Private Sub initControls()
        With Me
            .lbl対象年月日.Text = fc.d日付関係.和暦YMD(対象年月日)

            Call Me.MyCombo職員情報1._InitCombo()
            MyCombo職員情報1._Selected職員Key = PropRes.LoginUserId
            MyCombo職員情報1.Enabled = "admin" = PropRes.LoginUserId

            .date記録日時._My日付 = fc.d日付関係.当日(False)
            .time記録日時.Text = fc.d日付関係.時間HM(fc.d日付関係.当日(False))

            If Run.MinorNo = en.タブシート_番号.日常業務_提供_通所介護日付別設定 Then
                'サービス開始時間に終了は求められない。
            Else

            End If


            .My一覧SelectList1._CheckBox_X = 1
            .My一覧SelectList1._CreateCheckBox()
            .lbl件数.Text = ""
        End With

        Call loadData()

    End Sub

    ''' <summary>
    ''' Rebuilds the checklist, the first check state and the missing-type table from 表示利用者_リスト;
    ''' each item adds one row with five texts in this order: empty, name, attendance, what will be
    ''' reflected, and application kind.
    ''' </summary>
    Private Sub loadData()
        m初期表示チェック済み利用者リスト = New List(Of c通所系日付別設定DataSet)
        mサービス種類未設定 = New Dictionary(Of c通所系日付別設定DataSet, String)

        With My一覧SelectList1
            .Isチェックされたら選択行とみなす = True
            Dim 選択済み背景Color_Black = Color.Black
            .BeginUpdate()
            For Each 表示項目 As c通所系日付別設定DataSet In 表示利用者_リスト
                Dim list_X As Integer = 20
                Dim is選択可能 As Boolean = False
                Dim 背景選択不可 As Boolean = False
                ' A row starts ticked only when it is selectable; it is also remembered for
                ' btn最初に戻す.
                is選択可能 = is選択可能データ(表示項目)
                If is選択可能 Then
                    m初期表示チェック済み利用者リスト.Add(表示項目)
                End If

                Dim li As New c一覧ComboData(is選択可能, "", "", 表示項目.利用者キャッシュ.PK_Key)
                Dim buf As String = ""
                Dim 背景選択済み As Color = 選択済み背景Color_Black

                If 背景選択不可 Then
                    If Not is選択可能データ(表示項目) Then
                        buf = ""
                    End If
                Else
                    buf = ""
                    背景選択済み = 選択済み背景Color_Black
                End If
                li._MyAddItem(buf, True, 背景選択済み, list_X)

                list_X = lbl氏名.Left
                ' The name is cut to 13 half-width characters so it fits before the attendance
                ' column.
                li._MyAddItem(fc.s文字関係.Mid_半角文字数指定(表示項目.利用者キャッシュ.simei, 13, True), False, 選択済み背景Color_Black, list_X)

                list_X = lbl出欠席.Left
                buf = Replace(表示項目.出欠席, vbCr, "")
                Dim 出欠席記録 = c通所系日付別設定DataSet.f_Find出欠席記録リスト(表示項目.利用者キャッシュ.PK_Key)
                Dim 〆記録 As List(Of cデータ_サービス開始終了記録) = c通所系日付別設定DataSet.f_Find出欠席記録リスト(表示項目.利用者キャッシュ.PK_Key, _
                    en.サービス開始終了記録.〆)


                ' When the user has attendance records and already a 〆 record, the kind name of
                ' that record is appended, so 帰所 is shown as 帰所(〆済).
                If 1 <= 出欠席記録.Count AndAlso 0 < 〆記録.Count Then
                    buf &= "(" & 〆記録(0)._p記録区分.ToString & "済)"
                End If
                li._MyAddItem(buf, False, 選択済み背景Color_Black, list_X)


                buf = ""
                ' The reflection text is built only for selectable rows; others keep it empty.
                If is選択可能 Then

                    ' StrConv to narrow form lets both full- and half-width キャンセル match;
                    ' cancelled, stopped and absent users show (実績を削除) only when a 実績 schedule
                    ' exists.
                    If "ｷｬﾝｾﾙ" = StrConv(表示項目.出欠席, vbNarrow) OrElse "中止" = 表示項目.出欠席 Then
                        If 表示項目.実績スケジュール Is Nothing Then
                        Else
                            buf = "(実績を削除)"
                        End If
                    ElseIf "欠席" = 表示項目.出欠席 Then
                        If 表示項目.実績スケジュール IsNot Nothing Then
                            buf = "(実績を削除)"
                        End If
                    Else
                        Dim 実績サービス種類 As String = ""
                        Dim 実績サービス事業所 As String = ""
                        Dim 実績入浴区分 As String = ""

                        If 表示項目.実績スケジュール IsNot Nothing Then
                            実績サービス種類 = Mid(表示項目.実績スケジュール.対象_サービス種類, 1, 2)
                            実績サービス事業所 = 表示項目.実績スケジュール.FK_サービス事業所
                            実績入浴区分 = 表示項目.実績スケジュール.対象_通所_入浴
                        End If

                        Dim 〆記録2 As List(Of cデータ_サービス開始終了記録) = c通所系日付別設定DataSet.f_Find出欠席記録リスト(表示項目.利用者キャッシュ.PK_Key)

                        ' Types 65, 66 and the A5 to A8 group skip the add-on checks and can only
                        ' show 時間変更あり, and only when a 実績 schedule exists and the first record is
                        ' 終了 with valid start and end times.
                        If "65" = 実績サービス種類 OrElse 請求Utility.isサービス種類_A5A6A7A8(実績サービス種類) OrElse "66" = 実績サービス種類 Then
                            '65、66、A5A6A7A8系は加算の判定を行わず、時間変更のみ表示する。
                            buf = ""
                            If 表示項目.実績スケジュール Is Nothing Then
                                '出欠席記録のみ存在する場合

                            ElseIf 0 < 〆記録2.Count AndAlso 〆記録2(0)._p記録区分 = en.サービス開始終了記録.終了 Then
                                If DateJpModule.IsDate(〆記録2(0).時間変更_開始時間) AndAlso DateJpModule.IsDate(〆記録2(0).時間変更_終了時間) Then
                                    buf &= "時間変更あり"
                                End If
                            End If

                            GoTo AFTER_SET_BUF
                        End If


                        Dim サービス事業所 = mCashManager.Get_サービス事業所情報_PK_Key(実績サービス事業所)
                        ' A 実績 row with a service type must point at a known facility; otherwise
                        ' the assert fires and the reflection text stays empty.
                        If "" <> 実績サービス種類 AndAlso "" = サービス事業所.PK_サービス事業者 Then
                            Call fc._Assert(False, "サービス事業所Keyが未設定？")
                        Else


                            Dim 未設定通知済み As Boolean = False
                            ' The lookup reports through 未設定通知済み; a set flag records this row in
                            ' mサービス種類未設定 so that checking it later is refused.
                            Dim 入浴記録 As cデータ_入浴記録 = c通所系日付別設定DataSet.f_Find入浴記録リスト(表示項目.利用者キャッシュ.PK_Key, , 未設定通知済み).LastOrDefault
                            If 未設定通知済み Then
                                mサービス種類未設定(表示項目) = "入浴記録"
                            End If

                            ' Without a 実績 schedule the text is (入浴記録なし) when there are no
                            ' records, or (実績を削除) when the first record is 欠席.
                            If 表示項目.実績スケジュール Is Nothing Then
                                If 0 = 〆記録2.Count Then
                                    buf = "(入浴記録なし)"
                                ElseIf 〆記録2(0)._p記録区分 = en.サービス開始終了記録.欠席 Then
                                    buf = "(実績を削除)"
                                End If
                            Else
                                If 0 < 〆記録2.Count AndAlso 〆記録2(0)._p記録区分 = en.サービス開始終了記録.欠席 Then
                                    'ただし、「入浴記録欄には、入浴は実施されていないため（未実施）と入力してある。」
                                    buf = "(実績を削除)"
                                Else
                                    ' Schedules outside insurance get no add-on text.
                                    If 表示項目.実績スケジュール.Is保険外_スケジュール Then

                                    Else

                                        ' Shows what the bath add-on will become, matching the
                                        ' rules in db出欠席記録_追加: no record, 未実施, a flag already at
                                        ' 2, or the facility's bath system value.
                                        buf = ("「入浴介助加算」")
                                        If 入浴記録 Is Nothing Then
                                            buf = "(入浴記録なし)"
                                        ElseIf InStr(入浴記録.入浴実施, "未実施") > 0 Then
                                            buf &= "なし"
                                        Else
                                            If 2 = fc.ToInt(表示項目.実績スケジュール.対象_通所_入浴) Then
                                                buf &= "あり"
                                            Else
                                                Dim 入浴加算項目 = サービス事業所.f_Get事象優先_事業所体制_通所系_入浴介助体制(表示項目.実績スケジュール.Intサービス種類, fc.d日付関係.西暦YM_Int(対象年月日))
                                                Select Case fc.ToInt(入浴加算項目)
                                                    Case 2
                                                        buf &= "あり"
                                                    Case Else
                                                        buf &= "なし"
                                                End Select
                                            End If
                                        End If

                                        Dim 機能訓練 As String = ""
                                        ' Training text is added only for types 15, 72, 74 and 78;
                                        ' other types jump past it.
                                        If 15 = 表示項目.実績スケジュール.Intサービス種類 _
                                            OrElse 72 = 表示項目.実績スケジュール.Intサービス種類 _
                                            OrElse 74 = 表示項目.実績スケジュール.Intサービス種類 Then

                                        ElseIf 78 = 表示項目.実績スケジュール.Intサービス種類 Then

                                        Else
                                            GoTo PASS_機能訓練
                                        End If
                                        機能訓練 = "「機能訓練加算」"

                                        Dim 機能訓練情報 = c通所系日付別設定DataSet.f_Find機能訓練記録リスト(表示項目.利用者キャッシュ.PK_Key)
                                        Dim 加算やとってみるべ加算項目 As String
                                        ' No usable record gives (訓練記録なし); a record value of 1 or
                                        ' less, or a facility training system of 1 or less, gives
                                        ' なし; otherwise the value without its first two characters
                                        ' is appended.
                                        If 0 = 機能訓練情報.Count OrElse 0 = 機能訓練情報(0).PK_機能訓練記録_基本 Then
                                            機能訓練 = "(訓練記録なし)"
                                        ElseIf 1 >= fc.ToInt(機能訓練情報(0).機能訓練加算を算定) Then
                                            機能訓練 &= "なし"
                                        Else
                                            加算やとってみるべ加算項目 = サービス事業所.f_Get事象優先_事業所体制_通所介護_個別機能訓練体制(表示項目.実績スケジュール.Intサービス種類, fc.d日付関係.西暦YM_Int(対象年月日))
                                            If 1 >= fc.ToInt(加算やとってみるべ加算項目) Then
                                                機能訓練 &= "なし"
                                            Else
                                                機能訓練 &= Mid(機能訓練情報(0).機能訓練加算を算定, 3)
                                            End If
                                        End If
                                        buf &= 機能訓練
PASS_機能訓練:
                                    End If
                                End If

                                ' A time change is joined with ・, so a type outside the training
                                ' list with bath not done and changed times reads
                                ' 「入浴介助加算」なし・時間変更あり.
                                If 0 < 〆記録2.Count AndAlso 〆記録2(0)._p記録区分 = en.サービス開始終了記録.終了 Then
                                    If DateJpModule.IsDate(〆記録2(0).時間変更_開始時間) AndAlso DateJpModule.IsDate(〆記録2(0).時間変更_終了時間) Then
                                        If buf <> "" Then
                                            buf &= "・"
                                        End If
                                        buf &= "時間変更あり"
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
AFTER_SET_BUF:

                list_X = lbl反映.Left
                li._MyAddItem(buf, False, 選択済み背景Color_Black, list_X)

                '=========================================
                '= 最後に一覧表へ追加
                '=========================================
                .Items.Add(li)


                '申請区分の取得
                Dim ri As cCashRiyosya = mCashManager.Get利用者情報(表示項目.利用者キャッシュ.PK_Key)
                ' The application kind is read for 対象年月日 and shown in its own column; pending
                ' users are unticked here even when selectable.
                Dim hd As cCashHokensyo = ri.GetHokensyoInf(対象年月日)
                Dim hkn_Txt As String = ""
                Dim hkn_Color As Color = Color.Black
                c一覧表示_基本クラス.Edit申請区分(hd.SinseiKubun, hkn_Txt, hkn_Color)
                li._MyAddItem(hkn_Txt, False, 選択済み背景Color_Black, lbl申請区分.Left)
                If Is申請中(hd) Then
                    li.IsChecked = False
                End If
            Next

            .EndUpdate()
            ' Index -1 skips row validation and only refreshes the count label.
            My一覧SelectList1_MyCheckBoxClick(-1, Nothing)
        End With

    End Sub


    ''' <summary>
    ''' A click validates the clicked row, which may untick it again, then recounts every row; with
    ''' 3 of 10 ticked the label reads 3名 / 全 10名.
    ''' </summary>
    Private Sub My一覧SelectList1_MyCheckBoxClick(ByVal Index As Integer, ByRef obj As c一覧ComboData) Handles My一覧SelectList1._MyCheckBoxClick
        If 0 <= Index Then
            Call ValidateListItem(Index)
        End If

        m選択対象件数 = 0
        Dim 対象外件数 As Integer = 0

        For Each li As c一覧ComboData In My一覧SelectList1.Items
            If li.IsChecked Then
                m選択対象件数 += 1
            Else
                対象外件数 += 1
            End If
        Next
        lbl件数.Text = String.Format("{0}名 / 全 {1}名", m選択対象件数, My一覧SelectList1.Items.Count)
    End Sub

    ''' <summary>
    ''' When the button text contains はずす every row is unticked; otherwise only selectable rows are
    ''' ticked. Passing 0 below also re-validates the first row before the recount.
    ''' </summary>
    Private Sub btn全員を選択Click(sender As Object, e As EventArgs) Handles btn全員を選択.Click
        Dim ﾁｪｯｸをはずす As Boolean = (0 < InStr(btn全員を選択.Text, "はずす"))

        For Each li As c一覧ComboData In My一覧SelectList1.Items
            Dim isｻｰﾋﾞｽ種類設定済 As Boolean = False
            For Each 表示項目 As c通所系日付別設定DataSet In 表示利用者_リスト
                If li.内部キー = 表示項目.利用者キャッシュ.PK_Key Then
                    isｻｰﾋﾞｽ種類設定済 = (Not ﾁｪｯｸをはずす AndAlso is選択可能データ(表示項目))
                    Exit For
                End If
            Next
            li.IsChecked = isｻｰﾋﾞｽ種類設定済
        Next
        My一覧SelectList1.Refresh()
        My一覧SelectList1_MyCheckBoxClick(0, Nothing)
    End Sub

    ''' <summary>
    ''' Restores the load-time state: rows selectable at load are ticked unless the user is pending,
    ''' and all others are unticked.
    ''' </summary>
    Private Sub btn最初に戻すClick(sender As Object, e As EventArgs) Handles btn最初に戻す.Click
        If MsgBox("最初の選択状態に戻しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        For Each li As c一覧ComboData In My一覧SelectList1.Items
            Dim is初期チェック As Boolean = False
            For Each 表示項目 As c通所系日付別設定DataSet In m初期表示チェック済み利用者リスト
                If li.内部キー = 表示項目.利用者キャッシュ.PK_Key Then
                    Dim 利用者情報 As cCashRiyosya = mCashManager.Get利用者情報(表示項目.利用者キャッシュ.PK_Key)
                    Dim hd As cCashHokensyo = 利用者情報.GetHokensyoInf(対象年月日)
                    is初期チェック = Not Is申請中(hd)
                    Exit For
                End If
            Next
            li.IsChecked = is初期チェック
        Next
        My一覧SelectList1.Refresh()
        My一覧SelectList1_MyCheckBoxClick(0, Nothing)
    End Sub

    ''' <summary>
    ''' Holding Shift makes any row selectable. Otherwise the first attendance record must exist and
    ''' be of a kind other than 開始, 〆 and 未定義, and there must be no 〆 record yet; a first record of
    ''' 欠席 with no 〆 gives True, the same with a 〆 gives False.
    ''' </summary>
    Private Function is選択可能データ(item As c通所系日付別設定DataSet) As Boolean
        If My.Computer.Keyboard.ShiftKeyDown Then Return True

        Dim sample As List(Of cデータ_サービス開始終了記録) = c通所系日付別設定DataSet.f_Find出欠席記録リスト(item.利用者キャッシュ.PK_Key)
        Dim 〆記録 As List(Of cデータ_サービス開始終了記録) = c通所系日付別設定DataSet.f_Find出欠席記録リスト(item.利用者キャッシュ.PK_Key, _
                        en.サービス開始終了記録.〆)

        If 1 <= sample.Count AndAlso sample(0)._p記録区分 <> en.サービス開始終了記録.開始 AndAlso sample(0)._p記録区分 <> en.サービス開始終了記録.〆 AndAlso sample(0)._p記録区分 <> en.サービス開始終了記録.未定義 Then
            If 0 < 〆記録.Count Then
                Return False
            Else
                Return True
            End If
        Else
            Return False
        End If
    End Function

#End Region
    ''' <summary>
    ''' Collects checked rows with a 実績 schedule of type 15, 72, 74 or 78 whose 実績 training field is
    ''' above 1 while the first training record's value is 1. When any are found a notice dialog is
    ''' shown; it never stops the OK path.
    ''' </summary>
    Private Sub check機能訓練記録Is加算無し_実績Is加算有り()
        Dim items As New List(Of c通所系日付別設定DataSet)
        For Each 一覧_Data As c一覧ComboData In My一覧SelectList1.Items
            For Each 設定dataset As c通所系日付別設定DataSet In 表示利用者_リスト
                If 一覧_Data.内部キー = 設定dataset.利用者キャッシュ.PK_Key Then
                    If 一覧_Data.IsChecked = True AndAlso 設定dataset.実績スケジュール IsNot Nothing Then

                        Dim サービス種類 = Mid(設定dataset.実績スケジュール.サービス種類, 1, 2)
                        If "15" = サービス種類 OrElse "72" = サービス種類 OrElse "74" = サービス種類 OrElse "78" = サービス種類 Then

                            '=========================================
                            '= 機能訓練記録の作成・取得
                            '=========================================
                            Dim 機能訓練記録リスト As List(Of cデータ_機能訓練記録01_基本) = c通所系日付別設定DataSet.f_Find機能訓練記録リスト(設定dataset.利用者キャッシュ.PK_Key)
                            Dim 機能訓練情報 As String = ""
                            ' A missing record or a key of 0 leaves the value empty, so such users
                            ' are not listed.
                            If 0 < 機能訓練記録リスト.Count AndAlso 0 < 機能訓練記録リスト(0).PK_機能訓練記録_基本 Then
                                機能訓練情報 = 機能訓練記録リスト(0).機能訓練加算を算定
                            End If

                            If fc.ToInt(設定dataset.実績スケジュール.対象_15_機能訓練) > 1 OrElse fc.ToInt(設定dataset.実績スケジュール.対象_78_機能訓練) > 1 Then

                                If fc.ToInt(機能訓練情報) = 1 Then
                                    items.Add(設定dataset)
                                End If
                            End If

                        End If
                    End If
                End If
            Next
        Next
        If items.Count > 0 Then
            Dim fm As New dlg機能訓練_記録無し実績有りチェック
            Try
            fm.ShowDialog(Me)

            ' When the user asks for a text copy, the names with 様 are written to a file beside
            ' the executable, replacing any earlier copy, and opened in Notepad.
            If fm.chkテキスト表示.Checked Then

                Dim ff As String = fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成("通所日付別設定_機能訓練記録_加算無しリスト.txt")
                Using sw As New IO.StreamWriter(ff, False)
                    Dim selectUpdate = From rd As c通所系日付別設定DataSet In items Select rd.利用者キャッシュ.simei & " 様"
                    For Each rd As String In selectUpdate
                        sw.WriteLine(rd)
                    Next

                    sw.Flush()
                End Using

                fc.aシステム関係.プログラムの起動("notepad.exe """ & ff & """", , AppWinStyle.NormalFocus)
            End If

            Catch ex As Exception
                ' Any error while showing the dialog, writing or opening the file is shown as a
                ' warning only.
                MsgBox("ファイルの出力に失敗しました。" & " - " & ex.Message, MsgBoxStyle.Exclamation)
            Finally
                fm.Dispose()
            End Try

        End If


    End Sub
End Class
