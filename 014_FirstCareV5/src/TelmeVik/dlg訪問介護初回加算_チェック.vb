' Checks a year of home-care billing for each user for a 初回加算, lists the users whose months show
' only 生活援助, and can print or export the result. OK_Button_Click fills the shared result store in
' cデータ_利用者請求書_訪問介護初回加算チェック and the on-screen list through addList. btn印刷Click reads that store
' back, builds one row per user with twelve month marks and lays out pages through printヘッダ,
' print明細 and printフッタ. The CSV export writes only what is on the screen list, so it needs a
' completed check first.
Imports FirstCareV5
Imports FCLib
Public Class dlg訪問介護初回加算_チェック

    ''' <summary>
    ''' Cancel flag: set by Cancel_Button_Click while a check runs and read once per user-month in
    ''' OK_Button_Click.
    ''' </summary>
    Dim mIs処理中断 As Boolean
    ''' <summary>
    ''' Copied from CheckBox1 when printing or exporting; printヘッダ and printフッタ read it to pick the
    ''' header note and the footer wording.
    ''' </summary>
    Dim mIs該当者のみ印刷 As Boolean

    ''' <summary>
    ''' Shared start month of the last check; printヘッダ prints its year as the report period.
    ''' </summary>
    Public Shared 対象年月 As Date
    ''' <summary>
    ''' Users with at least one month that has a 初回加算 and only 生活援助; reset and counted in
    ''' btn印刷Click, printed in the last-page footer.
    ''' </summary>
    Dim m生活のみの初回加算_該当者Cnt As Integer = 0

    ''' <summary>
    ''' Turns the three action buttons off during a long run so a second check, print or export
    ''' cannot start over a running one.
    ''' </summary>
    Private Sub enabledControls(ByVal isEnabled As Boolean)
        OK_Button.Enabled = isEnabled
        btn印刷.Enabled = isEnabled
        btnチェックリストCSV出力.Enabled = isEnabled
    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        With ProgressBar1
            .Value = 0
            .Refresh()
        End With

        With MyGradSelectList1
            .ListClear()
            .Refresh()
        End With

        If (MsgBox("計算開始しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No) Then Exit Sub

        Dim sCancelBtnText = Cancel_Button.Text
        Cancel_Button.Text = "キャンセル"
        Cancel_Button.Refresh()

        ' The shared per-user dictionary is cleared so totals and later printing reflect only this
        ' run.
        cデータ_利用者請求書_訪問介護初回加算チェック.Dic訪問介護初回加算_利用者別.Clear()

        ' The combo key is the date string written by initControls, parsed back into the starting
        ' month.
        Dim i開始年月日 As Date = DateJp.CDate(CType(ComboBox1.SelectedItem, cComboData).内部キー)
        対象年月 = i開始年月日


        ' Twelve steps per user: with 30 users the bar's Maximum is 12 * 30 = 360, one step per
        ' user-month.
        Dim iカウントTotal As Integer = 12   '毎月、 各利用者必ずデータがある想定で計算してます
        With ProgressBar1
            .Value = 0
            .Maximum = iカウントTotal * mCashManager.mRiyosya.Length
            .Refresh()
        End With

        With MyGradSelectList1
            .ListClear()
            .Refresh()
        End With
        With Label4
            .Text = "件数：0 件"
            .Refresh()
        End With

        Dim iカウント_利用者 As Integer = 0
        Dim ctgチェック As New cデータ_利用者請求書_訪問介護初回加算チェック
        ' Cleared before the loop so a cancel from an earlier run does not stop this one at once.
        mIs処理中断 = False
        Try
            enabledControls(False)

            For Each cr As cCashRiyosya In mCashManager.mRiyosya
                iカウント_利用者 += 1
                ' Skipped users (Nothing or empty PK_Key) add no progress steps, so the bar is
                ' forced to Maximum after the loop.
                If cr Is Nothing Then Continue For
                If "" = cr.PK_Key Then Continue For

                '年月分ループ
                Dim i請求年月日 As Date = i開始年月日
                ' The bound is offset 11 from the start and the step below is offset 1, matching
                ' the twelve steps per user counted in iカウントTotal.
                While i請求年月日 <= fc.d日付関係.翌月または前月(i開始年月日, 11)
                    c印刷_利用者請求書.Is処理中断 = False
                    lbl進行状況.Text = cr.simei & " さんの " & fc.d日付関係.和暦YM(i請求年月日) & _
                        "分を処理しています... (" & iカウント_利用者 & "/" & mCashManager.mRiyosya.Length & ")"
                    lbl進行状況.Refresh()

                    ' The flag is checked only after each Add, so a cancel takes effect at the
                    ' next user-month and results up to that point stay in the dictionary.
                    ctgチェック.Add(cr, i請求年月日)

                    If mIs処理中断 Then
                        Run.メインフレームForm.Enabled = False
                        MsgBox("処理を中断しました")


                        Cancel_Button.Text = sCancelBtnText

                        enabledControls(True)
                        Exit Sub
                    End If

                    ' Find returns the data for this user and month, or Nothing; only months with
                    ' a 初回加算 are offered to addList, which filters further.
                    Dim v訪問介護 = ctgチェック.Find(cr, i請求年月日)
                    If (v訪問介護 IsNot Nothing) Then
                        If v訪問介護.Is当月内に初回加算あり Then
                            'リストに追加
                            addList(i請求年月日, cr, v訪問介護)
                        End If
                    End If

                    '次の年月
                    i請求年月日 = fc.d日付関係.翌月または前月(i請求年月日, 1)

                    '経過の表示-------------------------
                    With ProgressBar1
                        .Value += 1
                        .Refresh()
                        fc._DoEvents()
                    End With
                End While
                System.Diagnostics.Debug.Print(cr.simei & "の処理終了")
            Next

            With ProgressBar1
                ' Forces a full bar, since skipped users leave Value below Maximum.
                .Value = .Maximum
                .Refresh()
            End With
            With lbl進行状況
                .Text = ""
                .Refresh()
            End With

            Run.メインフレームForm.Enabled = False

            Cancel_Button.Text = sCancelBtnText

            ' The dictionary's count is reported as the number of matched users, while the screen
            ' list count is how many are shown; the two can differ because addList keeps only the
            ' 生活援助のみ case.
            Dim iCnt As Integer = cデータ_利用者請求書_訪問介護初回加算チェック.Dic訪問介護初回加算_利用者別.Count

            If 0 = iCnt Then
                MsgBox("チェック該当者は、存在しませんでした")
            Else
                MsgBox("チェック該当者は、" & iCnt & " 名でした" & vbCrLf & _
                       "初回加算があり、かつ生活援助のみの実績がある、" & MyGradSelectList1.List.Count & " 名のみを表示します。")
            End If

        Catch ex As Exception
            MsgBox("チェック中にエラーが発生しました。- " & ex.Message)
            Cancel_Button.Text = sCancelBtnText

        End Try

        ' Reached after both success and a caught error; the cancel path re-enables the buttons
        ' itself before Exit Sub.
        enabledControls(True)
    End Sub
    ''' <summary>
    ''' Adds one row to the on-screen list for a user-month: remark cell ("(無効)" in dark red for
    ''' users whose IsYuko is false), name, then the message. A row is added only when the month has
    ''' a 初回加算, Is身体生活_あり is false and Is生活援助のみ_あり is true; the 身体 branch sets a message but adds
    ''' nothing.
    ''' </summary>
    Private Sub addList(ByVal i請求年月日 As Date, ByVal cr As cCashRiyosya, ByVal item As cデータ_利用者請求書_訪問介護初回加算チェック.c訪問介護内容)

        ' A fresh GUID is the key, so the same user can appear once per qualifying month without
        ' key clashes.
        Dim cmbD As New FCLib.cComboData(fc.d日付関係.和暦YM(i請求年月日), Guid.NewGuid.ToString)
        Dim col As Color = Color.Black

        Const iW利用者名 As Integer = 80
        Const iW備考 As Integer = 150
        Const iWメッセージ As Integer = 180

        If cr.IsYuko Then
            cmbD._MyAddItem("", False, col, iW備考)
        Else
            col = Color.FromArgb(CType(192, Byte), CType(0, Byte), CType(0, Byte))
            cmbD._MyAddItem("(無効)", False, col, iW備考)
        End If
        cmbD._MyAddItem(cr.simei, False, col, iW利用者名)

        col = Color.Black
        col = Color.Blue

        Dim sメッセージ As String = ""

        If item.Is当月内に初回加算あり Then
            If item.Is身体生活_あり Then
                sメッセージ = "初回加算の算定あり、かつ、身体介護中心または通院乗降のスケジュールあり"
            ElseIf item.Is生活援助のみ_あり Then
                sメッセージ = "初回加算の算定あり、かつ、生活援助中心のスケジュールのみ＜再提出の可能性あり＞"
                ' The message is cut to 200 half-width character units before it becomes the third
                ' added cell.
                cmbD._MyAddItem(fc.s文字関係.Mid_半角文字数指定(sメッセージ, 200, True), False, col, iWメッセージ)
                MyGradSelectList1.ListAdd(cmbD)
            End If
        End If

        MyGradSelectList1.Refresh()
        ' The count label is updated on every call, even when no row was added.
        Label4.Text = "件数：" & MyGradSelectList1.List.Count & " 件"
    End Sub

    ''' <summary>
    ''' One button doing two jobs: while a check runs its text is "キャンセル" and a confirmed click only
    ''' raises the flag for the loop; otherwise it closes the dialog with Cancel.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        If ("キャンセル" = Cancel_Button.Text) Then
            If (MsgBox("処理を中断しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes) Then
                mIs処理中断 = True
            End If
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If

    End Sub

    Private Sub dlg医療費控除額_チェック_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call initControls()
    End Sub

    ''' <summary>
    ''' Fills ComboBox1 with one entry per year, stepping 12 months from three months before a fixed
    ''' literal date up to a computed end month. The PropIni debug value replaces that end when it
    ''' is not a null date. Each entry shows the year and keeps the date string that OK_Button_Click
    ''' parses.
    ''' </summary>
    Private Sub initControls()

        Dim i開始年月日 As Date = fc.d日付関係.翌月または前月(#4/1/2018#, -3)
        Dim i終了年月日 As Date = fc.d日付関係.月初(fc.d日付関係.翌月または前月(fc.d日付関係.翌年または前年(#4/1/2018#, 3), 8))
        If Not mAdo.isNullDate(PropIni.IsDebug_利用者請求書_医療費控除対象者チェック_最終対象年月) Then
            i終了年月日 = PropIni.IsDebug_利用者請求書_医療費控除対象者チェック_最終対象年月
        End If
        With ComboBox1
            .Items.Clear()
            Dim cmbD As cComboData = Nothing
            Dim D As Date = i開始年月日
            While D <= i終了年月日
                cmbD = New cComboData(fc.d日付関係.和暦Y(D) & "", fc.d日付関係.西暦YMD(D))
                .Items.Add(cmbD)
                D = fc.d日付関係.翌月または前月(D, 12)
            End While

            .SelectedIndex = 0
        End With
        lbl進行状況.Text = ""
    End Sub

    ''' <summary>
    ''' Builds and previews the checklist from the shared dictionary in sorted order. Each user
    ''' becomes a c訪問介護_１行データ with twelve month marks: "－－" for no data, "○" for 生活援助 only, "●" when
    ''' 身体生活 is present, and a "初" prefix for a month with a 初回加算. With CheckBox1 on, only users
    ''' with some "初○" month are kept.
    ''' </summary>
    Private Sub btn印刷Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn印刷.Click
        If (0 = cデータ_利用者請求書_訪問介護初回加算チェック.Dic訪問介護初回加算_利用者別.Count) Then
            MsgBox("印刷データは、ありません")
            Exit Sub
        End If
        If (MsgBox("印刷しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No) Then Exit Sub


        mIs該当者のみ印刷 = CheckBox1.Checked

        ' The page counter restarts because printフッタ increments it for each page it closes.
        mPage = 0
        m生活のみの初回加算_該当者Cnt = 0
        Dim cr As cCashRiyosya
        Dim iTitleOnlyだった年月 As Date = Nothing


        Dim listSorted As List(Of cデータ_利用者請求書_訪問介護初回加算チェック.c訪問介護初回加算) = cデータ_利用者請求書_訪問介護初回加算チェック.Sort利用者_対象年月データリスト()

        Dim itemArray = New List(Of dlg訪問介護初回加算_チェック.c訪問介護_１行データ)()

        For Each A利用者_対象年月データ As cデータ_利用者請求書_訪問介護初回加算チェック.c訪問介護初回加算 In listSorted
            cr = mCashManager.Get利用者情報(A利用者_対象年月データ.FK_利用者)

            Dim Is初回加算_生活のみ_あり As Boolean = False

            Dim item = New c訪問介護_１行データ()
            With item
                .印刷用_氏名 = cr.simei
                .FK_利用者 = A利用者_対象年月データ.FK_利用者
                ' Marks are indexed by month number 1 to 12; months with no data keep "－－".
                For i As Integer = 1 To 12
                    .年月別マーク(i) = "－－"
                Next

                '月分ループ
                Dim i対象月 As Integer = 0
                For Each kvp As System.Collections.Generic.KeyValuePair(Of System.DateTime, cデータ_利用者請求書_訪問介護初回加算チェック.c訪問介護内容) In A利用者_対象年月データ.Dic訪問介護内容_対象年月別
                    Dim v訪問介護 As cデータ_利用者請求書_訪問介護初回加算チェック.c訪問介護内容 = kvp.Value
                    With v訪問介護
                        i対象月 = fc.d日付関係.西暦M_Int(.対象年月日)

                        '初回の時に、被保険者証を選択
                        If ("" = item.印刷用_被保険者番号) Then
                            Dim cHk As cCashHokensyo = cr.GetHokensyoInf(.対象年月日, False, "")
                            item.印刷用_被保険者番号 = cHk.HihoNo
                        End If

                        ' Example: a month with a 初回加算 and only 生活援助 becomes "初○" and marks the
                        ' user, while a 初回加算 month with 身体生活 becomes "初●".
                        item.年月別マーク(i対象月) = ""
                        If .Is生活援助のみ_あり AndAlso Not .Is身体生活_あり Then
                            '生活のみ ○
                            item.年月別マーク(i対象月) += "○"
                        ElseIf (.Is身体生活_あり) Then
                            '身体介護有 ●
                            item.年月別マーク(i対象月) += "●"
                        End If

                        If (.Is当月内に初回加算あり) Then
                            'マークをつける
                            item.年月別マーク(i対象月) = "初" & item.年月別マーク(i対象月)
                            If .Is生活援助のみ_あり AndAlso Not .Is身体生活_あり Then
                                Is初回加算_生活のみ_あり = True
                                item.Is初回加算_生活のみ_あり = True
                            End If
                        End If
                    End With
                Next
            End With


            If (Is初回加算_生活のみ_あり) Then
                m生活のみの初回加算_該当者Cnt += 1
            End If

            ' The counter above includes every user, so the footer total is right even when the
            ' printed list is filtered.
            If mIs該当者のみ印刷 Then
                If Is初回加算_生活のみ_あり Then
                    itemArray.Add(item)
                Else
                    'NOP
                End If
            Else
                itemArray.Add(item)
            End If

        Next

        '印刷処理
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))

        Dim printWidth As Integer = 1700

        Dim iRow As Integer = 0

        Dim oColList As List(Of c印刷_Cell) = New List(Of c印刷_Cell)
        ' printヘッダ replaces this through ByRef with the header cells, and print明細 replaces each
        ' entry with the cell just drawn below it, so it always holds the bottom row; the footer
        ' reads its first cell for position.
        Dim oLastCell As List(Of c印刷_Cell) = Nothing

        Dim iPageNo As Integer = 0
        Dim iLineCnt As Integer = 0
        '一応
        Dim maxLine As Integer = 50
        Dim iGyo As Integer = 0
        Dim isAdd済 As Boolean = False

        For Each A訪問介護_１行データ As dlg訪問介護初回加算_チェック.c訪問介護_１行データ In itemArray
            isAdd済 = False
            iGyo += 1
            ' A page opens on its first row. Closing the previous page is delayed until here, so a
            ' list that ends exactly on a page boundary gets its last footer after the loop.
            If (0 = iLineCnt) Then
                iPageNo += 1
                If (iPageNo > 1) Then
                    'フッダの追加
                    printフッタ(oColList, oLastCell(0), printWidth, False, iPageNo)
                    '前のページを詰めてセット
                    m印刷処理.PrintDataListOfList.Add(oColList)
                End If
                oColList = New List(Of c印刷_Cell)
                printヘッダ(oColList, oLastCell, iPageNo, printWidth)
            End If

            iLineCnt += 1
            ' The running row number across pages is passed as the number to print, and the
            ' position on the page decides the extra gap under the header.
            print明細(oColList, oLastCell, A訪問介護_１行データ, iGyo, iLineCnt)

            ' Example with 100 rows: pages open at rows 1 and 51, and after row 100 the count is 0
            ' but isAdd済 is True, so the final footer is still added below.
            If (iLineCnt = maxLine) Then
                isAdd済 = True
                iLineCnt = 0
            End If
        Next

        ' With no rows, no page is added and iPageNo stays 0.
        If (0 < iLineCnt) OrElse (isAdd済) Then
            'フッダの追加
            printフッタ(oColList, oLastCell(0), printWidth, True, iPageNo)
            '前のページをセット
            m印刷処理.PrintDataListOfList.Add(oColList)
        End If

        Dim pv As New c印刷プレビュー(FCLib.en.印刷_方向.縦, "訪問介護 初回加算 チェックリスト")
        ' Pages are shown by zero-based index from the first to the last one built.
        pv.Show(0, iPageNo - 1)

    End Sub
    ''' <summary>
    ''' Starts a page in pdList with the date, title, reference note, report year, an optional
    ''' filter note, the legend and a shaded column header. Cells are left 4 units over the previous
    ''' one so frames overlap, and the column header cells are returned in oColList as the starting
    ''' row for print明細. mGrayColor is set here, so a header must come before any detail row.
    ''' </summary>
    Private Sub printヘッダ(ByVal pdList As List(Of c印刷_Cell), ByRef oColList As List(Of c印刷_Cell), ByVal iPageNo As Integer, ByVal printWidth As Integer)

        oColList = New List(Of c印刷_Cell)
        mGrayColor = Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))

        Dim oCell1 As c印刷_Cell = New c印刷_Cell(pdList)
        With oCell1
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .Text1 = fc.d日付関係.和暦YMD(fc.d日付関係.当日)
            .top = 50
            .width = printWidth
        End With

        oCell1 = New c印刷_Cell(pdList)
        With oCell1
            .NoFrame = True
            .top = 80
            .height = 50
            .width = printWidth

            .WithUnderLine = 4
            .FontSet(12, "ＭＳ ゴシック", True)
            .Text1 = "訪問介護（含む予防）における初回加算・医療費控除対象状況一覧"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上下中央
        End With

        ' Each copy at the same spot, moved down by the top offsets, stacks the heading lines
        ' under the title.
        oCell1 = oCell1.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)
        With oCell1
            .top += 35
            .FontSet(7, "ＭＳ ゴシック", True)
            .Text1 = "（介護保険最新情報 Vol.128参照）             "
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
        End With

        oCell1 = oCell1.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)
        With oCell1
            .top += 45
            .FontSet(11, "ＭＳ ゴシック", True)
            .Text1 = "対象年月：" & fc.d日付関係.和暦Y(対象年月) & "1月～12月"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
        End With
        If (mIs該当者のみ印刷) Then
            Dim oCell2 As c印刷_Cell = oCell1.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)
            With oCell2
                .top += 40
                .FontSet(8, "ＭＳ ゴシック", False)
                .Text1 = "(対象者：医療費控除対象額に初回加算が未算定の利用者)"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .left = 20
            End With
        End If

        oCell1 = oCell1.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)
        With oCell1
            .top += 40
            .FontSet(8, "ＭＳ ゴシック", False)
            .Text1 = "　　　○：生活援助のみ算定　　　　初：初回加算算定　　　　"
            .Text2 = "　　　●：生活援助以外の算定あり、または予防訪問介護の場合"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
        End With

        oCell1 = New c印刷_Cell(pdList)
        With oCell1
            .NoFrame = True
            .FrameBold = 4
            .BackColor = Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
            .left = 20
            .width = 60
            .height = 20 * 2 + 5
            ' The column header starts at 260 and is 45 high, below the heading block.
            .top = 20 * 13
            .Text1 = ""
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With
        oColList.Add(oCell1)

        oCell1 = oCell1.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右)
        With oCell1
            .left -= 4
            .NoFrame = True
            .FrameBold = 4
            .width = 50 * 4
            .Text1 = "利用者名"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
        End With
        oColList.Add(oCell1)
        oCell1 = oCell1.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右)
        With oCell1
            .left -= 4
            .width = 50 * 4
            .Text1 = "被保険者番号"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With
        oColList.Add(oCell1)
        oCell1 = oCell1.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右)
        With oCell1
            .width = 52 * 2
            .Text1 = "１月"
        End With
        oColList.Add(oCell1)

        For i As Integer = 2 To 12
            oCell1 = oCell1.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右)
            oCell1.Text1 = StrConv(i, VbStrConv.Wide) & "月"
            Select Case i
                ' Months 4, 7 and 10 are not moved left like the other months.
                Case 4, 7, 10
                    With oCell1
                        .left -= 0
                    End With
                Case Else
                    With oCell1
                        .left -= 4
                    End With
            End Select
            oColList.Add(oCell1)
        Next
    End Sub

    Dim m行の境界線width As Integer
    ''' <summary>
    ''' Draws one data row by copying each column cell one row down and storing the copy back into
    ''' iColList, so the next call and the footer stand on this row. A user with a "初○" month is
    ''' shaded with mGrayColor. The first row on a page gets 10 extra units of top offset. The row's
    ''' right edge is kept in m行の境界線width for the rule lines.
    ''' </summary>
    Private Sub print明細(ByVal pdList As List(Of c印刷_Cell), ByVal iColList As List(Of c印刷_Cell), ByVal item As dlg訪問介護初回加算_チェック.c訪問介護_１行データ, ByVal iLineCnt As Integer, ByVal iLinePerPage As Integer)
        Dim i列 As Integer = (-1)
        Dim oCell1 As c印刷_Cell
        Dim itop加算 As Integer = 0

        If (iLinePerPage = 1) Then
            itop加算 += 10
        End If

        Dim col As Color = Color.White
        If item.Is初回加算_生活のみ_あり Then
            col = mGrayColor
        End If
        i列 += 1
        oCell1 = iColList(i列).CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
        With oCell1
            .BackColor = col
            .top += itop加算
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .Text1 = iLineCnt & " "
        End With
        iColList(i列) = oCell1

        i列 += 1
        oCell1 = iColList(i列).CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
        With oCell1
            .BackColor = col
            .top += itop加算
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .Text1 = item.印刷用_氏名
        End With
        iColList(i列) = oCell1

        i列 += 1
        oCell1 = iColList(i列).CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
        With oCell1
            .BackColor = col
            .top += itop加算
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .Text1 = " " & item.印刷用_被保険者番号
        End With
        iColList(i列) = oCell1

        For i As Integer = 1 To 12
            '明細
            i列 += 1
            oCell1 = iColList(i列).CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
            With oCell1
                .BackColor = col
                .top += itop加算
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .Text1 = item.年月別マーク(i)
            End With
            iColList(i列) = oCell1
        Next

        ' The last cell in the loop is the 12月 column, so its right edge ends the horizontal
        ' rules.
        m行の境界線width = oCell1.left + oCell1.width


        '行下罫線 末尾明細
        oCell1 = New c印刷_Cell(pdList)
        With oCell1
            .AttrLine = True
            .FontColor = Color.Black
            .top = iColList(0).top - 0
            .height = 0
            .left = 20
            .width = m行の境界線width - .left
        End With
    End Sub
    Private Sub printフッタ(ByVal pdList As List(Of c印刷_Cell), ByVal iLastCell As c印刷_Cell, ByVal printWidth As Integer, ByVal isLastPage As Boolean, ByVal pageNo As Integer)

        Dim oCell1 As c印刷_Cell


        ' Example: a last cell at top 1000 and height 45 gives iTop 1065, so the summary's top is
        ' 1065 + 60 = 1125.
        Dim iTop As Integer = iLastCell.top + iLastCell.height + 10 + 10
        '行下罫線 末尾明細
        oCell1 = New c印刷_Cell(pdList)
        With oCell1
            .AttrLine = True
            .FontColor = Color.Black
            .top = iLastCell.top + iLastCell.height - 2
            .height = 0
            .left = 20
            .width = m行の境界線width - .left
        End With

        oCell1 = New c印刷_Cell(pdList)
        With oCell1
            .NoFrame = True
            .BackColor = Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
            .top = 2665
            .height = 20 * 1

            .left = 20
            .width = m行の境界線width - .left
        End With


        oCell1 = New c印刷_Cell(pdList)
        With oCell1
            .NoFrame = True
            .top = 2715
            .width = printWidth
            mPage += 1
            .Text1 = "- " & mPage & " -"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With

        If (isLastPage) Then

            oCell1 = New c印刷_Cell(pdList)
            With oCell1
                .top = iTop + 40 + 50 + 10 - 40
                .NoFrame = True
                .FontSet(9, "ＭＳ ゴシック")
                If (mIs該当者のみ印刷) Then
                    ' When filtered, only the "初○" users are counted; otherwise the whole
                    ' dictionary is counted, with the "初○" count in brackets.
                    .Text1 = "   対象者：" & m生活のみの初回加算_該当者Cnt & "名"
                Else
                    .Text1 = "   対象者：" & cデータ_利用者請求書_訪問介護初回加算チェック.Dic訪問介護初回加算_利用者別.Count & "名"
                    .Text1 += "（内 「初○」の該当者：" & m生活のみの初回加算_該当者Cnt & "名）"
                End If
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            End With

            oCell1 = oCell1.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)
            With oCell1
                .top -= 50
                .width = printWidth
                .FontSet(8, "ＭＳ ゴシック")
                If (mIs該当者のみ印刷) Then
                Else
                    .Text1 = "※「初○」の利用者の医療費控除対象額は、初回加算が除かれて計算されています。"
                End If
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            End With
        Else
        End If

    End Sub

    ''' <summary>
    ''' The checkbox changes only the wording of the prompt here; csvデータ_書出し writes rows in
    ''' screen-list order either way.
    ''' </summary>
    Private Sub btnチェックリストCSV出力_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnチェックリストCSV出力.Click
        Dim sMsg As String = "対象年月"
        If (CheckBox1.Checked) Then
            sMsg = "名前"
        End If
        If (MsgBox(sMsg & "順にCSVデータを出力しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No) Then Exit Sub


        Const ConstFileTitle As String = "訪問介護初回加算チェックリスト_"
        With SaveFileDialog1
            .Title = "訪問介護初回加算チェックリストCSVデータを保存するフォルダとファイル名を指定してください。"
            .CheckPathExists = True
            .FileName = ConstFileTitle & fc.d日付関係.和暦YMD(fc.d日付関係.当日)
            .InitialDirectory = ""
            .Filter = "CSVファイル(*.CSV)|*.CSV|全てのファイル(*.*)|*.*"

            Dim Ret As String = ""
            If (.ShowDialog() = System.Windows.Forms.DialogResult.Cancel) Then
                Exit Sub
            Else
                Ret = .FileName
            End If


            If (csvデータ_書出し(Ret)) Then
                MsgBox("CSVファイルの書出しが終了しました")
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes the on-screen list as CSV in the system's default ANSI encoding. Returns False after
    ''' showing the error when writing fails.
    ''' </summary>
    Private Function csvデータ_書出し(ByVal csvFilePath As String) As Boolean
        mIs該当者のみ印刷 = CheckBox1.Checked

        Dim b As Boolean = False
        Try
            ' A VB array bound is the last index, so Count + 1 slots hold the header at 0 and one
            ' line per list row.
            Dim lines(MyGradSelectList1.List.Count) As String
            lines(0) = "対象年,氏名,メッセージ"
            Dim iCnt As Integer = 0
            For Each v As FCLib.cComboData In MyGradSelectList1.List
                With v
                    Dim st As String = ""

                    iCnt += 1
                    ' Display texts 0, 2 and 3 go under the three header columns; 1, the remark
                    ' cell, is left out.
                    lines(iCnt) = _
                        """" & v.表示テキスト情報(0).表示テキスト & """," & _
                        """" & v.表示テキスト情報(2).表示テキスト & """," & _
                        """" & v.表示テキスト情報(3).表示テキスト & """"
                End With
            Next
            System.IO.File.WriteAllLines(csvFilePath, lines, System.Text.Encoding.Default)

            b = True
        Catch ex As Exception
            MsgBox("ファイル " & csvFilePath & " の書出しに失敗しました" & vbCr & ex.Message)
        End Try
        Return b
    End Function

    '1行データ-------------------------------------------------------------------------------------------
    Private Class c訪問介護_１行データ
        Inherits cデータ_利用者請求書_訪問介護初回加算チェック.c訪問介護初回加算
        Public 印刷用_氏名 As String
        Public 印刷用_被保険者番号 As String

        Public Is初回加算_生活のみ_あり As Boolean
        ''' <summary>
        ''' Bound 12 gives indexes 0 to 12; only 1 to 12 are used, one per month.
        ''' </summary>
        Public 年月別マーク(12) As String
    End Class

    Dim mGrayColor As Color
    Dim mPage As Integer
End Class
