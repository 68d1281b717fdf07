' Runs the medical-insurance billing calculation and shows its printed-form preview. The calculate
' button stores company details and print options from the form, then calls exec請求JOB_計算処理. That
' method runs the shared calc請求計算 for each job in m請求JOBリスト, which adds one statement per
' insurance row of each user to three lists (社保, 国保, 後期). It then sorts those lists, renders the
' forms into m印刷処理.PrintDataListOfList and converts them for the ActiveReports preview, where ajr
' inserts the 様式第四 report pages. When any list has entries, CSV data is built afterwards from the
' same sorted lists.
Option Explicit On
Option Strict Off

Imports FCLib
Imports FCLib.fc
Imports FCLib.fc.d日付関係
Imports FCLib.fc.s文字関係
Imports BelriTix

Partial Public Class c画面_請求_医療保険請求
    Inherits c画面_基本

    ''' <summary>
    ''' A value change on a row that is not yet selected first selects it. The change is then
    ''' forwarded to the selection handler, so both events end in the same processing.
    ''' </summary>
    Private Sub mコントロール_利用者一覧リスト_MyValueChanged(sender As cObj医療保険請求_利用者一覧, changedData As cObj医療保険請求_利用者一覧.ObjListData, idx As Integer) Handles mコントロール_利用者一覧リスト._MyValueChanged
        If Not changedData.Is選択行 Then
            sender.SelectData(changedData)
        End If
        mコントロール_利用者一覧リスト_MySelectedChanged(sender, changedData, idx)
    End Sub

    Private Sub クライアントForm_btn請求計算Click(sender As Object, e As EventArgs)
        ' Holding Shift and Ctrl together sends the click to the CSV-reading maintenance handler,
        ' and no calculation or setting below runs.
        If My.Computer.Keyboard.ShiftKeyDown AndAlso My.Computer.Keyboard.CtrlKeyDown Then
            クライアントForm_btn請求計算_Csv読込み用(クライアントForm.btn_csv読込保守, Nothing)
            Exit Sub
        End If

        ' Answering No stops here, before any history, company information or print option is
        ' stored.
        If MsgBox("様式印刷を行いますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim b請求計算する As Boolean
        With クライアントForm
            .hist都道府県._Myデータ保存("")
            .hist市区町村._Myデータ保存("")
        End With

        b請求計算する = False

        ' The printed station name, addresses, corporate name, phone and postal code go into the
        ' cached own-company information, with prefecture and city read from the history controls
        ' just saved above.
        With クライアントForm
            '事業者情報設定
            mCashManager.Get自社情報().Set医療_請求書用_名称や住所など(.txt医療印刷用_ステーション名称.Text,
                                                 .txt医療印刷用_ステーション所在地１.Text,
                                                 .txt医療印刷用_ステーション所在地２.Text,
                                                 .txt医療印刷用_法人名.Text,
                                                 .txt医療印刷用_事業者氏名.Text,
                                                 .tel医療印刷用_TEL._My電話番号,
                                                 .zip自社._My郵便番号,
                                                 .hist都道府県._Myデータ取得または設定,
                                                 .hist市区町村._Myデータ取得または設定)


            ' Empty billing-destination settings fall back to defaults: "両方" for 様式二 and "保険者名"
            ' for 様式三.
            m請求先_様式二 = mCashManager.m初期値情報.医療看護_請求先_様式二
            m請求先_様式三 = mCashManager.m初期値情報.医療看護_請求先_様式三

            If "" = m請求先_様式二 Then m請求先_様式二 = "両方"

            If "" = m請求先_様式三 Then m請求先_様式三 = "保険者名"


            ' The 様式四 print options are copied from the check boxes into PropIni before the
            ' calculation and printing run.
            PropIni.PrintOption医療保険請求_様式四_Is保険種別が同じでも訪問開始年月日を区別する = .chk訪問開始日_同保険種別での区別.Checked
            PropIni.PrintOption医療保険請求_様式四_Is訪問開始年月日変更時は変更後の訪問初日を記載する = .chk訪問開始日_変更後の訪問初日を記載.Checked
            PropIni.PrintOption医療保険請求_様式四_Is公費の負担金額を記載 = .chk負担金額_公費.Checked
            PropIni.PrintOption医療保険請求_様式四_Is公費の負担金額を記載_0円でも記載 = .chk負担金額_公費_0円でも記載.Checked
            PropIni.PrintOption医療保険請求_様式四_Is公費の実日数を強制記載 = .chk実日数.Checked
            PropIni.PrintOption医療保険請求_様式四_Is訪問日に特殊記号を使用 = .chk訪問日.Checked
            PropIni.PrintOption医療保険請求_様式四_Is公費単独で10割給付 = .chk給付率.Checked
            PropIni.PrintOption医療保険請求_様式四_Is自県分の給付割合を省略 = .chk給付率_自県分は省略.Checked

            ' exec returns True only when every job ran without a forced stop. The zero-users
            ' message is shown only in that case, and only when all three lists are empty.
            If exec請求JOB_計算処理() Then

                If 0 = m医療保険請求データリスト_社保.Count And
                    0 = m医療保険請求データリスト_国保.Count And
                    0 = m医療保険請求データリスト_後期.Count Then

                    MsgBox("請求計算した利用者は、０名でした")
                    b請求計算する = False
                Else

                End If
            End If


        End With

    End Sub

    Private Function exec請求JOB_計算処理() As Boolean

        ' The lists are recreated on each run, so results never carry over from an earlier click.
        ' They are also created before the Try, so the count checks after it never see Nothing,
        ' even when an exception occurs.
        m医療保険請求データリスト_社保 = New List(Of cデータ_医療_保険請求)
        m医療保険請求データリスト_国保 = New List(Of cデータ_医療_保険請求)
        m医療保険請求データリスト_後期 = New List(Of cデータ_医療_保険請求)
        ' dlg starts as Nothing so Finally closes the dialog only if it was actually created.
        Dim dlg As d請求計算_進行状況 = Nothing
        Dim bデータ取得過程完了 As Boolean = False


        ' The form is disabled with a wait cursor for the whole run, and Finally always restores
        ' both.
        Try
            クライアントForm.Enabled = False
            クライアントForm.Cursor = Cursors.WaitCursor

            dlg = New d請求計算_進行状況
            dlg.Show()

            For Each job In m請求JOBリスト


                ' The same three lists are passed for every job, so statements from several jobs
                ' accumulate in them.
                calc請求計算(job, m医療保険請求データリスト_社保, m医療保険請求データリスト_国保, m医療保険請求データリスト_後期,
                          dlg, クライアントForm.chk訪問開始日_同保険種別での区別.Checked)


                ' A forced stop is checked after each job, and calc請求計算 also checks it before each
                ' user.
                If dlg.Is強制終了 Then Exit For
            Next

            If Not dlg.Is強制終了 Then
                bデータ取得過程完了 = True
            End If

            ' The print rows, page counter and 様式第四 page list are reset before any form is
            ' rendered. ajr later reads list印刷_様式第四 to place the report pages.
            m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
            Me.pageカウント = 0
            list印刷_様式第四 = New List(Of 印刷_様式第四_ページ数管理)


            'モニタ表示用---------------------------------------------------------------------
            Dim preview As New c印刷プレビュー(en.印刷_方向.縦, "訪問看護療養費明細書")
            ' One working row is shared by all Print calls below.
            Dim print_row As List(Of c印刷_Cell) = New List(Of c印刷_Cell)

            ' Each list is sorted and then replaced by its sorted copy, so both the preview and
            ' the CSV built after the Try use the sorted order.
            Dim array_社保 = cデータ_医療_保険請求.Sort(m医療保険請求データリスト_社保).ToArray()
            Dim array_国保 = cデータ_医療_保険請求.Sort(m医療保険請求データリスト_国保).ToArray()
            Dim array_後期 = cデータ_医療_保険請求.Sort(m医療保険請求データリスト_後期).ToArray()
            m医療保険請求データリスト_社保 = New List(Of cデータ_医療_保険請求)(array_社保)
            m医療保険請求データリスト_国保 = New List(Of cデータ_医療_保険請求)(array_国保)
            m医療保険請求データリスト_後期 = New List(Of cデータ_医療_保険請求)(array_後期)

            ' With 一括 only the checked categories print, while 個別 prints all three. The summary
            ' form (様式第一/二/三) is skipped for an empty list, but Print様式第四 is still called with it.
            If (クライアントForm.radio一括.Checked And クライアントForm.chk社保.Checked) Or クライアントForm.radio個別.Checked Then
                If 0 < m医療保険請求データリスト_社保.Count Then
                    Print様式第一(m医療保険請求データリスト_社保, print_row, m印刷処理.PrintDataListOfList)
                End If
                Print様式第四(m医療保険請求データリスト_社保, print_row, m印刷処理.PrintDataListOfList)
            End If

            If (クライアントForm.radio一括.Checked And クライアントForm.chk国保.Checked) Or クライアントForm.radio個別.Checked Then
                If 0 < m医療保険請求データリスト_国保.Count Then
                    Print様式第二(m医療保険請求データリスト_国保, print_row, m印刷処理.PrintDataListOfList)
                End If
                Print様式第四(m医療保険請求データリスト_国保, print_row, m印刷処理.PrintDataListOfList)
            End If

            If (クライアントForm.radio一括.Checked And クライアントForm.chk後期高齢者.Checked) Or クライアントForm.radio個別.Checked Then
                If 0 < m医療保険請求データリスト_後期.Count Then
                    Print様式第三(m医療保険請求データリスト_後期, print_row, m印刷処理.PrintDataListOfList)
                End If
                Print様式第四(m医療保険請求データリスト_後期, print_row, m印刷処理.PrintDataListOfList)
            End If

            Dim 印刷オプション = Get印刷設定ForActiveReports()
            Dim ar_preview As BelriTix.c印刷プレビュー変換 = New BelriTix.c印刷プレビュー変換(BelriTix.AR_en.印刷_方向.縦,
                                                     "療養費明細書",
                                                     印刷オプション,
                                                     True)

            ' Each row of print cells is converted to the ActiveReports cell type in order, so
            ' page indexes match the original list.
            ar_preview.PrintDataListOfList = New List(Of List(Of BelriTix.c印刷_Cell))
            For Each cell As List(Of c印刷_Cell) In m印刷処理.PrintDataListOfList
                ar_preview.PrintDataListOfList.Add(c印刷_Cell.ConvertForActiveReports(cell))
            Next
            ' ajr is attached as the document step that inserts the 様式第四 report pages into the
            ' preview.
            ar_preview.ModifyDocument = AddressOf ajr
            ar_preview.Show(0, ar_preview.PrintDataListOfList.Count - 1)


        Catch ex As Exception
            ' The error message shows the exception text and stack trace, and Finally still closes
            ' the dialog and re-enables the form.
            MsgBox("請求計算でエラーが発生しました。 - " & ex.Message & vbCr & ex.StackTrace)
        Finally
            If Not dlg Is Nothing Then
                dlg.Close()
            End If
            クライアントForm.Cursor = Cursors.Default
            クライアントForm.Enabled = True
        End Try

        ' This runs after the Try whatever its outcome, including a forced stop or an exception
        ' after calculation. CSV data is built whenever at least one list has entries.
        If 0 < m医療保険請求データリスト_社保.Count OrElse
            0 < m医療保険請求データリスト_国保.Count OrElse
            0 < m医療保険請求データリスト_後期.Count Then
            'CSV データ作成----------------------------------------------------------------------------------------
            do医療請求CSVデータ作成({m医療保険請求データリスト_社保, m医療保険請求データリスト_国保, m医療保険請求データリスト_後期})

        End If

        Return bデータ取得過程完了

    End Function

    ''' <summary>
    ''' Builds the ActiveReports print settings: the left and top offsets for A3 and A4 in portrait
    ''' and landscape from the initial values, the copy count, the trial-mode flag, and the client
    ''' form as parent.
    ''' </summary>
    Private Function Get印刷設定ForActiveReports() As BelriTix.c印刷関連_定義
        Dim 印刷設定 As New BelriTix.c印刷関連_定義
        印刷設定.印刷_A3たて_左位置 = mCashManager.m初期値情報.印刷_A3たて_左位置
        印刷設定.印刷_A3たて_上位置 = mCashManager.m初期値情報.印刷_A3たて_上位置
        印刷設定.印刷_A3よこ_左位置 = mCashManager.m初期値情報.印刷_A3よこ_左位置
        印刷設定.印刷_A3よこ_上位置 = mCashManager.m初期値情報.印刷_A3よこ_上位置
        印刷設定.印刷_A4たて_左位置 = mCashManager.m初期値情報.印刷_A4たて_左位置
        印刷設定.印刷_A4たて_上位置 = mCashManager.m初期値情報.印刷_A4たて_上位置
        印刷設定.印刷_A4よこ_左位置 = mCashManager.m初期値情報.印刷_A4よこ_左位置
        印刷設定.印刷_A4よこ_上位置 = mCashManager.m初期値情報.印刷_A4よこ_上位置
        印刷設定.印刷_部数 = PropRes.DlgPrintBusu
        印刷設定.印刷_Is体験版 = fc_.Is体験版モード
        印刷設定.印刷_親Form = クライアントForm
        Return 印刷設定
    End Function


    ''' <summary>
    ''' Shared so it can run without a screen instance. It adds statements to the three lists passed
    ''' in, which must not be Nothing. dlg may be Nothing, in which case no progress is shown and no
    ''' forced stop is possible.
    ''' </summary>
    Public Shared Sub calc請求計算(job As cデータ_請求手順定義,
                             ByRef arg医療保険請求データリスト_社保 As List(Of cデータ_医療_保険請求),
                             ByRef arg医療保険請求データリスト_国保 As List(Of cデータ_医療_保険請求),
                             ByRef arg医療保険請求データリスト_後期 As List(Of cデータ_医療_保険請求),
                             dlg As d請求計算_進行状況,
                          is訪問開始日_同保険種別での区別 As Boolean)

        ' The user rows for this job are loaded by its 作成番号, with single quotes doubled so the
        ' value stays inside the SQL literal.
        Dim 請求対象利用者リスト = cデータ_基本.MakeList(Of cデータ_請求手順_利用者別)("T_請求管理_請求手順_利用者別",
                                                                                              String.Format("[作成番号] = '{0}'", Replace(CStr(job.作成番号), "'", "''")), "")
        ' One sort key per user row. For an empty result UBound is -1 and the key array is empty.
        Dim 利用者リスト_ソートキー(UBound(請求対象利用者リスト)) As String
        For idx As Integer = 0 To UBound(請求対象利用者リスト)

            ' The key is furigana, "_" and a two-digit day. It uses the in-month insurance start
            ' day, or the public-fund start day when that is 0. For example, ヤマダ with a start on
            ' day 5 gives "ヤマダ_05", so a person's rows stay together and are ordered by day.
            If 0 = 請求対象利用者リスト(idx).医療_月内_保険開始日DD Then
                '//---( 2013.05.02 for 横浜市保 )---

                利用者リスト_ソートキー(idx) = 請求対象利用者リスト(idx).氏名_フリガナ & "_" &
                     Format(日付D_Int(請求対象利用者リスト(idx).医療_公費_当月開始日), "00")
            Else
                利用者リスト_ソートキー(idx) = 請求対象利用者リスト(idx).氏名_フリガナ & "_" &
                    Format(請求対象利用者リスト(idx).医療_月内_保険開始日DD, "00")
            End If
        Next


        ' Array.Sort reorders the user rows in step with their keys.
        Array.Sort(利用者リスト_ソートキー, 請求対象利用者リスト) '氏名_フリガナを使って並べ替え


        ' The shared error-message list is cleared on every call, so it holds only the messages of
        ' the latest job.
        c画面_請求_医療保険請求.請求計算エラーメッセージ_リスト = New List(Of String)

        Dim プランまたは実績 As en.プランまたは実績 = en.プランまたは実績.実績


        Dim 請求年月_月初 As Date
        Dim m如月html表印刷用_請求年月文字列 As String

        請求年月_月初 = 西暦YM_Int2Date月初(job.対象年月)
        ' The month label, e.g. the Japanese-era year and month followed by "分", heads each
        ' progress message.
        m如月html表印刷用_請求年月文字列 = 和暦YM(請求年月_月初) & "分"


        Dim idx_処理済み As Integer = 0

        If Not dlg Is Nothing Then
            With dlg.pbar進行状況
                .Value = .Minimum
                ' The bar maximum is the number of user rows, so each processed row advances it by
                ' one.
                .Maximum = 請求対象利用者リスト.Length
                .Refresh()
            End With
            dlg.lblMsg.Text = ""
            dlg.lblMsg.Refresh()
        End If


        '利用者毎のサービス計算処理----------------------------------------------------------------------------------------------
        do医療請求CSVデータ_クリーンアップ()
        ' Holds the statement built for the previous row, so public-fund limit carry-over can pass
        ' from row to row. It starts empty for each job.
        Dim 前の利用者の対象年月度の情報 As cデータ_医療_保険請求 = Nothing
        For Each 処理対象請求手順_利用者別 In 請求対象利用者リスト
            Dim data As New c医療_請求_利用者情報
            With data
                Dim rec As cCashRiyosya = mCashManager.Get利用者情報(処理対象請求手順_利用者別.FK_利用者)

                If Not dlg Is Nothing Then
                    ' A forced stop leaves the loop before the next user is touched, keeping only
                    ' the statements already added.
                    If dlg.Is強制終了 Then
                        Exit For
                    End If
                    idx_処理済み = idx_処理済み + 1
                    With dlg
                        .lblMsg.Text = m如月html表印刷用_請求年月文字列 &
                            " (" & To文字列_半角文字数桁固定(idx_処理済み, 3, False) & "/" & To文字列_半角文字数桁固定(dlg.pbar進行状況.Maximum, 3, False) & ")  " & rec.simei & " さんを計算中です..."
                        .lblMsg.Refresh()
                        ' Math.Min keeps the bar value from exceeding its maximum.
                        .pbar進行状況.Value = Math.Min(idx_処理済み, .pbar進行状況.Maximum)
                        .pbar進行状況.Refresh()
                        ' _DoEvents lets the dialog repaint and its stop request register during
                        ' the loop.
                        _DoEvents()
                    End With
                End If


                .請求年月_月初 = 請求年月_月初
                Dim loadOption As FCLib.en.請求_初期DB読込み_オプション
                loadOption = en.請求_初期DB読込み_オプション.月単位dataと利用者基本DB情報
                Dim adoObj As cAdo

                adoObj = fc.AdoObj_Seq
                ' While cAdo reports a lock, the update connection is used instead of the
                ' sequential one.
                If cAdo.Isロック中 Then adoObj = fc.AdoObj_Upd


                ' Selects this user's actual monthly record for the job month, excluding rows
                ' whose state is '試算'.
                Dim whereAndOrder = String.Format("[FK_利用者] = '{0}' And [対象年月] = '{1}' And [状態] {2}",
                                               Replace(処理対象請求手順_利用者別.FK_利用者, "'", "''"),
                                               job.対象年月,
                                               "<> '試算'")

                adoObj.GetRs_SelectAll(c医療_請求_月単位情報._TBL名(en.プランまたは実績.実績),
                          whereAndOrder)

                ' With no matching row, DB月単位情報_実績 keeps its constructed values, and its FK_メイン is
                ' what InitLoad receives.
                If Not adoObj.EOF Then
                    data.DB月単位情報_実績.LoadData_Ado(adoObj)
                End If

                data.InitLoad(処理対象請求手順_利用者別.FK_利用者, data.請求年月_月初, loadOption, "", data.DB月単位情報_実績.FK_メイン)

                ' Public-fund adjustment amounts are loaded here and applied to the finished
                ' statement further down.
                data.kouhiTyouseigakuCollector.load公費負担額調整()

                Dim 対象期間中の保険情報リスト As New List(Of cデータ_請求手順_利用者別)

                Dim arr保険証_有効期間_開始() As Date = {}
                Dim arr保険証_有効期間_終了() As Date = {}
                Dim idx As Integer = 0

                ' All insurance cards of the user valid in the job month.
                Dim 対象期間中の保険情報リスト_tmp = rec.GetHokensyoInf_IryoN(西暦YM_Int2Date月初(job.対象年月))
                If 0 = 対象期間中の保険情報リスト_tmp.Count Then

                Else
                    Dim 対象期間中の保険情報リスト_array As cデータ_利用者_医療保険_被保() = 対象期間中の保険情報リスト_tmp.ToArray
                    ' Sorting by validity start, then end, makes 前の保険 below the card that precedes
                    ' each one in time.
                    Array.Sort(対象期間中の保険情報リスト_array,
                      New cCashComparer(Of cデータ_利用者_医療保険_被保)(en.ソート順.有効期間開始_終了))
                    対象期間中の保険情報リスト_tmp = New List(Of cデータ_利用者_医療保険_被保)(対象期間中の保険情報リスト_array)


                    Dim 前の保険 As cデータ_請求手順_利用者別 = Nothing


                    For Each ins In 対象期間中の保険情報リスト_tmp


                        Dim 対象保険情報_利用者別 As New cデータ_請求手順_利用者別

                        対象保険情報_利用者別.医療_保険種類 = ins.保険種類
                        対象保険情報_利用者別.医療_保険者番号 = ins.保険者番号
                        対象保険情報_利用者別.医療_記号番号 = ins.記号_番号

                        対象保険情報_利用者別.医療_月内_保険開始日DD = 日付D_Int(ins.有効期間_開始)
                        対象保険情報_利用者別.医療_月内_保険終了日DD = 日付D_Int(ins.有効期間_終了)


                        ReDim Preserve arr保険証_有効期間_開始(idx)
                        ReDim Preserve arr保険証_有効期間_終了(idx)
                        arr保険証_有効期間_開始(idx) = ins.有効期間_開始
                        arr保険証_有効期間_終了(idx) = ins.有効期間_終了
                        idx = idx + 1

                        '前, 前..前の保険との区別----------------------------------------------------------------------

                        If Not 前の保険 Is Nothing AndAlso
                            1 < idx Then
                            ' idx has already been incremented, so idx > 1 means the second card
                            ' or later and idx > 2 the third or later. From the third card on, the
                            ' earlier card's visit start date is inherited first, so a later card
                            ' under the same insurer keeps it.
                            If 2 < idx Then
                                対象保険情報_利用者別._医療_訪問開始年月日_月途中変更対応 = 前の保険._医療_訪問開始年月日_月途中変更対応
                            End If

                            ' A new visit start date is derived only when the insurer number
                            ' changes, and then only if the option is on or the insurance type
                            ' also differs.
                            If 前の保険.医療_保険者番号 <> 対象保険情報_利用者別.医療_保険者番号 Then
                                'オプション 保険振り分け基準
                                If is訪問開始日_同保険種別での区別 OrElse
                                    (前の保険.医療_保険種類 <> 対象保険情報_利用者別.医療_保険種類) Then


                                    ' In "訪問日" mode the date is the earliest service date within
                                    ' this card's validity among records whose 療養費区分 contains Ⅰ, Ⅱ
                                    ' or Ⅲ. For example, with a card valid from the 15th and
                                    ' visits on the 16th (Ⅰ) and 20th, it is the 16th. Otherwise
                                    ' it is the job month with the card's start day.
                                    If mCashManager.m初期値情報.医療看護_訪問開始年月日 = "訪問日" Then
                                        対象保険情報_利用者別._医療_訪問開始年月日_月途中変更対応 = System.DateTime.MinValue

                                        For Each rec実績 In data.DB月間実績_リスト

                                            If (ins.有効期間_開始 <= rec実績.サービス開始日時.Date AndAlso
                                                rec実績.サービス開始日時.Date <= ins.有効期間_終了) Then

                                                If 0 < InStr(rec実績.療養費区分, "Ⅰ") OrElse
                                                   0 < InStr(rec実績.療養費区分, "Ⅱ") OrElse
                                                   0 < InStr(rec実績.療養費区分, "Ⅲ") Then

                                                    ' MinValue equals 0001/01/01 and marks "not yet
                                                    ' found", so the first matching visit always sets
                                                    ' the date.
                                                    If 対象保険情報_利用者別._医療_訪問開始年月日_月途中変更対応 > rec実績.サービス開始日時.Date OrElse
                                                        CDate("0001/01/01") = 対象保険情報_利用者別._医療_訪問開始年月日_月途中変更対応 Then
                                                        対象保険情報_利用者別._医療_訪問開始年月日_月途中変更対応 = rec実績.サービス開始日時.Date
                                                    End If

                                                Else

                                                End If

                                            End If

                                        Next

                                    Else
                                        対象保険情報_利用者別._医療_訪問開始年月日_月途中変更対応 _
                                            = 西暦YMD_Date日指定(請求年月_月初, 対象保険情報_利用者別.医療_月内_保険開始日DD)
                                    End If

                                    'End 前,前..前..前の保険との区別----------------------------------------------------------

                                End If
                            End If
                        End If

                        対象期間中の保険情報リスト.Add(対象保険情報_利用者別)
                        前の保険 = 対象保険情報_利用者別
                    Next
                End If


                ' The derived date is copied onto the job row whose symbol number and in-month
                ' start and end days match. Cards still at 0001/01/01 leave the row untouched.
                For Each 対象保険情報_利用者別 In 対象期間中の保険情報リスト
                    If 処理対象請求手順_利用者別.医療_記号番号 = 対象保険情報_利用者別.医療_記号番号 AndAlso
                        処理対象請求手順_利用者別.医療_月内_保険開始日DD = 対象保険情報_利用者別.医療_月内_保険開始日DD AndAlso
                    処理対象請求手順_利用者別.医療_月内_保険終了日DD = 対象保険情報_利用者別.医療_月内_保険終了日DD Then
                        If CDate("0001/01/01") = 対象保険情報_利用者別._医療_訪問開始年月日_月途中変更対応 Then
                        Else
                            処理対象請求手順_利用者別._医療_訪問開始年月日_月途中変更対応 = 対象保険情報_利用者別._医療_訪問開始年月日_月途中変更対応
                        End If
                    End If

                Next

                Dim 対象年月度の情報 As New cデータ_医療_保険請求

                ' Months from 202004 onward use the R02 statement builder, and earlier months use
                ' the older one.
                If 西暦YM_Int(data.請求年月_月初) >= 202004 Then

                    対象年月度の情報 = data.Make療養費明細書データ_R02(
                                処理対象請求手順_利用者別,
                                請求年月_月初,
                                プランまたは実績
                    )
                Else
                    対象年月度の情報 = data.Make療養費明細書データ(
                                処理対象請求手順_利用者別,
                                請求年月_月初,
                                プランまたは実績
                    )
                End If


                ' The previous row's statement, which may be the same person's other insurance
                ' period because of the sort, supplies the public-fund limit carry-over.
                If Not 前の利用者の対象年月度の情報 Is Nothing Then
                    対象年月度の情報.m_Set限度金額_公費繰越_医療(前の利用者の対象年月度の情報)
                End If
                前の利用者の対象年月度の情報 = 対象年月度の情報

                ' The public-fund amount is fixed only when a first public payer number is
                ' present.
                If "" <> 対象年月度の情報.公費負担者番号(0) Then
                    対象年月度の情報.m_Fix公費負担金額_医療()
                End If

                .kouhiTyouseigakuCollector.set公費負担額From調整額(対象年月度の情報)


                ' A statement is kept only if the insurance or either public-fund billing amount
                ' is positive. A zero statement is dropped but still becomes the carry-over source
                ' for the next row.
                If 0 < 対象年月度の情報.請求金額_保険 OrElse
                       0 < 対象年月度の情報.請求金額_公費１ OrElse
                       0 < 対象年月度の情報.請求金額_公費２ Then

                    ' The insurer number maps to 0 (社保), 1 (国保) or 2 (後期). Any other value adds
                    ' the statement to no list.
                    Select Case c医療_請求_利用者情報.Get保険種類No(処理対象請求手順_利用者別.医療_保険者番号)
                        Case 0
                            arg医療保険請求データリスト_社保.Add(対象年月度の情報)
                        Case 1
                            arg医療保険請求データリスト_国保.Add(対象年月度の情報)
                        Case 2
                            arg医療保険請求データリスト_後期.Add(対象年月度の情報)
                    End Select
                Else

                End If

            End With
        Next

    End Sub

    ''' <summary>
    ''' Only in debug mode and only with Shift held is the designated-city list offered for
    ''' printing.
    ''' </summary>
    Private Sub Debug_政令指定都市(sender As Object, e As EventArgs)
        If _IsDebug() Then
            If My.Computer.Keyboard.ShiftKeyDown Then
                If MsgBox("政令指定都市一覧を印刷しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    c医療_請求_利用者情報.c医療_政令指定都市.m_Print政令指定都市リスト()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The preview's document step: each statement report (様式第四) run by Print様式第四 is put in at
    ''' the page count recorded for it, i.e. after the converted pages made before it. Pages put in
    ''' earlier shift the later positions.
    ''' </summary>
    Private Sub ajr(ByVal doc As GrapeCity.ActiveReports.Document.SectionDocument)
        ' Nothing to insert without a document or a recorded list.
        If doc Is Nothing OrElse list印刷_様式第四 Is Nothing Then Return
        Dim i追加済み As Integer = 0
        For Each w As 印刷_様式第四_ページ数管理 In list印刷_様式第四
            If w.レポート Is Nothing Then Continue For
            ' The recorded page plus the pages already inserted gives the position, clamped to the
            ' document end. For example, reports at pages 2 and 5 with the first three pages long
            ' go in at 2–4 and then at 8.
            Dim iPos As Integer = Math.Min(w.ページ + i追加済み, doc.Pages.Count)
            For Each pg As GrapeCity.ActiveReports.Document.Section.Page In w.レポート.Document.Pages
                doc.Pages.Insert(iPos, pg)
                iPos += 1
                i追加済み += 1
            Next
        Next
    End Sub
End Class
