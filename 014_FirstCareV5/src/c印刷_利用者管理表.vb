' Builds the pages of a user management sheet for care managers, with each page as a list of print
' cells. Exec利用者管理表印刷 first collects users from the cache through makeRiyosyaList, which also
' fills their print-only fields. It then sorts them with the nested comparer and groups them by
' TantosyaId. For each block of up to 27 users in a group, it calls the header, detail and footer
' builders in that order on one fresh cell list, which is then added to m印刷処理.PrintDataListOfList.
' The shared fields carry the settings in (key filter, reference date, print date, sort mode) and
' also carry the current manager's name from Exec into the header builder.
Imports FCLib
Imports FCLib.en
Imports BelriTix

Public Class c印刷_利用者管理表
    Inherits cデータ_基本

    ''' <summary>
    ''' Chooses the comparer's mode: True orders by adjusted kana name, False by the padded
    ''' insurer/insured key built in makeRiyosyaList.
    ''' </summary>
    Public Shared Isソート順_氏名 As Boolean = True
    Public Shared 印刷日付 As Date
    Public Shared Is開始日付指定 As Boolean = False
    Public Shared Is終了日付指定 As Boolean = False
    ''' <summary>
    ''' Reference date used to pick each user's insurance record, to label the sheet's year-month,
    ''' and as the start point for the months-remaining and expired marks.
    ''' </summary>
    Public Shared 指定年月日 As Date
    ''' <summary>
    ''' Empty means every manager; a non-empty value makes makeRiyosyaList keep only users with that
    ''' TantosyaId. Exec also overwrites it with each page's manager, so it keeps the last group's
    ''' id after a run.
    ''' </summary>
    Public Shared ケアマネージャ_Key As String = ""
    Public Shared ケアマネージャ_氏名 As String = ""

    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType
    End Function

    Public Sub Exec利用者管理表印刷()

        If 1 <> 0 Then

            ' #############################################################################################################
            ' 　ケアマネージャ指定があれば、そのケアマネを担当者とする利用者のみを対象とした帳票を印刷
            ' 　ケアマネージャ指定がなければ、ケアマネージャ毎に区切り、管理表Formに渡して印刷する
            ' ############################################################################################################

        End If

        ケアマネージャ_氏名 = ""

        ' #################################
        ' ## 　対象利用者の抽出
        ' #################################
        ' サービス未終了の利用者を抽出、対象者とする
        ' #################################
        Dim riyosyaList As List(Of cCashRiyosya) = makeRiyosyaList()
        ' Sorting before grouping means each group keeps the chosen order, and groups appear in
        ' the order of their first user.
        riyosyaList.Sort(New cソート_利用者データ)

        ' #################################
        ' 　担当者ごとを区切る
        ' #################################

        Dim FF As Boolean
        ' One inner list per distinct TantosyaId. The first element of each inner list acts as
        ' that group's key.
        Dim tantosyaList As New List(Of List(Of cCashRiyosya))
        FF = False
        For Each riyosya In riyosyaList
            FF = False

            ' ## 各担当者リストの先頭の利用者の担当者Idと比較し、一致すればそのリストに加える
            For Each aTantosyaList In tantosyaList
                ' Only the first user of each list is compared, because the Exit For runs whether
                ' or not it matched. Ids A, B, A give [[A, A], [B]].
                For Each aTantosya In aTantosyaList
                    If aTantosya.TantosyaId = riyosya.TantosyaId Then FF = True : aTantosyaList.Add(riyosya)
                    Exit For
                Next
                If FF Then Exit For
            Next

            ' ## 該当するリストがない場合は、新規担当者リストをつくる
            If FF = False Then
                Dim newList As New List(Of cCashRiyosya)
                newList.Add(riyosya)
                tantosyaList.Add(newList)
            End If
        Next

        ' #################################
        ' #　担当者毎の管理表　ループ開始
        ' #################################
        Dim PrintDataList As List(Of c印刷_Cell) = Nothing
        Dim endOfTop As Integer
        Dim io連番 As Integer = 0
        Dim ioページ As Integer = 0
        For Each aTantosyaList In tantosyaList

            ' #########################
            ' 　利用者一覧表データ設定
            ' #########################
            endOfTop = 0
            io連番 = 0

            '表示位置調整で行数を変更↓
            For ix As Integer = 0 To aTantosyaList.Count - 1 Step 27
                Dim aRiyosya As cCashRiyosya = aTantosyaList(ix)

                ケアマネージャ_Key = aRiyosya.TantosyaId
                ケアマネージャ_氏名 = aRiyosya.TantosyaSimei

                PrintDataList = New List(Of c印刷_Cell)
                print利用者管理表_ヘッダ(PrintDataList, endOfTop)
                ' ioページ is not reset per manager, so page numbers keep counting across all groups.
                ioページ = ioページ + 1
                ' io連番 is reset only per manager and passed ByRef, so row numbers continue across
                ' that manager's pages. endOfTop is passed from header to detail to footer, and
                ' each one sets where the next starts.
                print利用者管理表_明細(ix, aTantosyaList, io連番, PrintDataList, endOfTop)
                '管理表ページ変更 2017/12/27
                print利用者管理表_フッタ(PrintDataList, aTantosyaList.Count, ioページ, endOfTop)
                ' Each page's cell list becomes one entry of the print job.
                m印刷処理.PrintDataListOfList.Add(PrintDataList)
            Next

        Next

    End Sub

    ''' <summary>
    ''' Reads every cached user and skips entries that are Nothing, have an empty PK_Key, are not
    ''' IsYuko, or belong to another manager when a key filter is set. The print fields are written
    ''' onto the cached objects themselves.
    ''' </summary>
    Private Function makeRiyosyaList() As List(Of cCashRiyosya)
        Dim riyosyaList As New List(Of cCashRiyosya)
        For Each aRiyosya In mCashManager.mRiyosya
            Dim aCashRiyosya As cCashRiyosya = aRiyosya
            If aRiyosya Is Nothing OrElse "" = aRiyosya.PK_Key Then Continue For
            If Not aRiyosya.IsYuko Then Continue For
            If "" <> ケアマネージャ_Key Then
                If ケアマネージャ_Key <> aRiyosya.TantosyaId Then Continue For
            End If


            Dim hokensyoInf As cCashHokensyo = Nothing
            Dim FF As Boolean = False
            ' Looks up the insurance record valid at the reference date. If it has no HihoNo, it
            ' falls back to a lookup at a fixed far-future date.
            hokensyoInf = aRiyosya.GetHokensyoInf(指定年月日, False)
            If "" = hokensyoInf.HihoNo Then
                hokensyoInf = aRiyosya.GetHokensyoInf(New Date(2099, 12, 31), False)
            End If
            FF = True
            If FF = False Then Continue For
            '↑既にソートIdで抽出しているはずなので、ここはもう必要ないはず。 @2017/12/30

            aRiyosya.印刷ソート用_保険者_被保番号 = Right("000000" & hokensyoInf.HokensyaNo, 6) & Right("0000000000" & hokensyoInf.HihoNo, 10)
            aRiyosya.印刷用_有効期間_開始 = hokensyoInf.kaisiBi(False)
            aRiyosya.印刷用_有効期間_終了 = hokensyoInf.syuryoBi
            ' "事業対象者" is shortened to "事業対象" for the care-level column; other levels are copied as
            ' is.
            If hokensyoInf.Yokaigodo = "事業対象者" Then aRiyosya.印刷用_要介護度 = "事業対象" Else aRiyosya.印刷用_要介護度 = hokensyoInf.Yokaigodo
            aRiyosya.印刷用_申請区分 = hokensyoInf.SinseiKubun


            riyosyaList.Add(aRiyosya)
            aCashRiyosya = Nothing
            fc._DoEvents()

        Next
        Return riyosyaList
    End Function

    ''' <summary>
    ''' Adds the header cells to pdList and returns, through endOfTop, the bottom of the gray bar
    ''' that closes the header.
    ''' </summary>
    Private Sub print利用者管理表_ヘッダ(ByVal pdList As List(Of c印刷_Cell), ByRef endOfTop As Integer)
        ' 印刷ヘッダ
        ' ------------------------------------------------------
        Dim aText(0) As String
        Dim gray As Color = Color.FromArgb(212, 212, 212)
        Dim PrintPageWidth As Integer = 2690
        Dim leftOfToppane As Integer = 50
        Dim topOfToppane As Integer = 0
        Dim startX As Integer = 10


        Dim aCell As New c印刷_Cell

        pdList.Add(aCell)

        With aCell
            .Copies = 1

            '会社
            aText = MakeSentence(mCashManager.get居宅介護支援_自社事業所名称, 25)
            ReDim Preserve aText(2)
            .Text1 = aText(1)
            .Text2 = aText(2)
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = 印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = True
            .left = 5
            .top = 55
            topOfToppane = .top

        End With

        'タイトル
        aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
        With aCell
            .left = 0
            .width = PrintPageWidth
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 15
            .TextAlignH = 印刷セル_テキスト印刷位置.中央寄せ
            .Text1 = "居宅介護支援 利用者管理表"
        End With

        '印刷対象年月
        aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
        With aCell
            .left = startX + 1740
            .width = 0
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
            ' The heading shows the reference date as a Japanese-era year and month.
            .Text1 = "（" & fc.d日付関係.__和暦YM_MyDate内部用(指定年月日) & "分）"
        End With

        '担当者名の見出し
        aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
        With aCell
            .left = startX + 2250
            .width = 0
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = True
            .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "担当者名"
        End With

        '担当者の名前
        aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
        With aCell
            .left = startX + 2430
            .width = 0
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
            ' Uses the name Exec stored for this page's manager.
            .Text1 = ケアマネージャ_氏名
        End With

        ' This is the gray bar below the header, spanning from startX to the page width. Its
        ' bottom (top + 20) is where the detail table starts.
        aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.下方向へコピー, 1)
        With aCell
            .top = .top + 10
            .width = PrintPageWidth - startX
            .left = startX
            .height = 20
            endOfTop = .top + .height
            .BackColor = gray
            .NoFrame = True
        End With

    End Sub
    ''' <summary>
    ''' Draws a column-heading row, then always exactly 27 data rows starting at list index stIdx,
    ''' then a total line and a legend. It returns, through TopOfDetail, the y where the footer
    ''' starts. Rows beyond the end of the list keep their frames and slash placeholders but show no
    ''' user data.
    ''' </summary>
    Private Sub print利用者管理表_明細(ByVal stIdx As Integer, ByVal riyosyaList As List(Of cCashRiyosya), ByRef io連番 As Integer, ByVal pdList As List(Of c印刷_Cell), ByRef TopOfDetail As Integer)
        Dim PrintPageWidth As Integer = 2690
        Dim gray As Color = Color.FromArgb(212, 212, 212)

        Dim startX As Integer = 10
        Dim focusTop As Integer = 65
        Dim focusLeft As Integer = 75
        Dim TEL_Width As Integer = 230
        Dim yokaigodo_Width As Integer = 160
        Dim period_Width As Integer = 330
        Dim sakuseiBi_Width As Integer = 105
        Dim biko_Width As Integer = 330

        Dim detailLineLeft As Integer = 280

        Dim aCell, rowFrame, moto As c印刷_Cell

        '行タイトル----------------------------
        '　利用者名 | 性別 | 年齢 | 電話 | 要介護度 | 認定有効期間 ｜　作成日 | 訪問日 | 依頼日 | 記録日 | 日 | 備考 | 住所
        aCell = New c印刷_Cell
        pdList.Add(aCell)

        '利用者氏名
        With aCell
            .top = TopOfDetail + 20
            .width = detailLineLeft
            .left = startX
            .height = 55
            .FrameBold = 5
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = "氏名"
            .TextAlignH = 印刷セル_テキスト印刷位置.中央寄せ
            .TextAlignV = 印刷セル_テキスト印刷位置.中央寄せ
        End With
        ' moto holds the name cell of the latest row. Each new row is copied downward from it, so
        ' rows stack under one another.
        moto = aCell

        '性別
        aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
        With aCell
            ' focusTop and focusLeft serve here only as the widths of the gender and age columns.
            .width = focusTop
            .Text1 = "性別"
        End With

        '年齢
        aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
        With aCell
            .width = focusLeft
            .Text1 = "年齢"
        End With

        '電話番号
        aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
        With aCell
            .width = TEL_Width
            .Text1 = "電話番号"
        End With

        '要介護度
        aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
        With aCell
            .width = yokaigodo_Width
            .Text1 = "要介護度"
        End With

        '認定有効期間・直近月数
        aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
        With aCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .width = period_Width
            .Text1 = "認定有効期限・直近月数"
        End With

        '作成日
        aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
        With aCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .width = sakuseiBi_Width
            .Text1 = "作成日"
        End With

        '訪問日
        aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
        With aCell
            .Text1 = "訪問日"
        End With

        '依頼日
        aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
        With aCell
            .Text1 = "依頼日"
        End With

        '記録日
        aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
        With aCell
            .Text1 = "記録日"
        End With

        '日
        aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
        With aCell
            .Text1 = "　　日"
        End With

        '備考
        aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
        With aCell
            .width = biko_Width
            .Text1 = "備　　考"
        End With

        '住所
        aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
        With aCell
            ' The address column stretches to the right edge of the page.
            .width = PrintPageWidth - .left
            .Text1 = "住　　所"
        End With
        ''--------------------------------------------

        '利用者・介護度・計画作成日・住所等データ行
        Dim ix As Integer
        For ix = 1 To 27
            ' Maps row number to list index. With stIdx 27, row 1 reads user 27 and row 27 reads
            ' user 53.
            Dim idx2 As Integer = stIdx + ix - 1

            aCell = aCell.CellCopy(moto, pdList, 印刷セル_コピー方向.下方向へコピー, 1)

            '名前
            With aCell
                .FrameBold = 5
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                ' 連番
                If idx2 <= riyosyaList.Count - 1 Then
                    ' The running number grows only for rows that hold a user and is printed as a
                    ' fixed 2-digit prefix before the name.
                    io連番 = io連番 + 1
                    .Text1 = fc.s文字関係.To文字列_半角文字数桁固定(io連番, 2) & " " & riyosyaList(idx2).simei
                End If
            End With

            ' rowFrame is a copy at the name cell's position. Its width is widened later to frame
            ' the whole row.
            rowFrame = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.同じ位置へコピー, 1)
            moto = aCell

            '性別
            aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
            With aCell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .width = focusTop
                If idx2 <= riyosyaList.Count - 1 Then .Text1 = riyosyaList(idx2).seibetu
            End With
            '年齢
            aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
            With aCell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .width = focusLeft
                .TextAlignH = 印刷セル_テキスト印刷位置.中央寄せ
                If idx2 <= riyosyaList.Count - 1 Then .Text1 = CStr(fc.d日付関係.年齢(riyosyaList(idx2).birth))
            End With
            '電話
            aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
            With aCell
                .width = TEL_Width
                If idx2 <= riyosyaList.Count - 1 Then .Text1 = riyosyaList(idx2).TEL
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
            End With
            '要介護度
            aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
            With aCell
                .BackColor = Color.White
                .width = yokaigodo_Width
                If idx2 <= riyosyaList.Count - 1 Then
                    ' A gray background marks users whose application type contains 申請中. It
                    ' matches the swatch in the legend below the table.
                    If InStr(riyosyaList(idx2).印刷用_申請区分, "申請中") > 0 Then .BackColor = gray
                    .Text1 = riyosyaList(idx2).印刷用_要介護度
                End If
            End With
            '認定有効期間の終了
            aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
            With aCell
                .width = period_Width
                If idx2 <= riyosyaList.Count - 1 Then .Text1 = fc.d日付関係.__和暦YMD_印刷用_年号の後に空白無し_無期限対応(riyosyaList(idx2).印刷用_有効期間_終了)
            End With
            '直近月数
            Dim moto2 As c印刷_Cell = aCell
            ' This overlay sits on the same spot as the period cell, with no frame. It is moved so
            ' its left edge is 50 units before the period cell's right edge, and it holds the
            ' months-remaining mark.
            aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.同じ位置へコピー, 1)
            With aCell
                .BackColor = Color.White
                .NoFrame = True
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = True
                .left = .left + .width - 50
                '利用者の枠線と認定期限を円の中で重なっているから本来の位置より50左へ 2017/01/06
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                Dim idx As Integer = 0
                If idx2 <= riyosyaList.Count - 1 Then
                    If Not isNullDate(riyosyaList(idx2).印刷用_有効期間_終了) And 指定年月日 <= riyosyaList(idx2).印刷用_有効期間_終了 Then
                        ' DateDiff "m" counts month boundaries and ignores days. A reference date
                        ' in month M and an end date in month M+2 give 2. Only values of 0 to 2
                        ' are printed.
                        idx = DateDiff("m", 指定年月日, riyosyaList(idx2).印刷用_有効期間_終了)
                        If idx <= 2 Then .Text1 = idx
                    End If
                    ' "×" marks a certification that ended before the reference date.
                    If 指定年月日 > riyosyaList(idx2).印刷用_有効期間_終了 Then .Text1 = "×"
                End If
            End With
            '作成日
            aCell = aCell.CellCopy(moto2, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
            With aCell
                .BackColor = Color.White
                .width = sakuseiBi_Width
                .TextAlignH = 印刷セル_テキスト印刷位置.中央寄せ
                ' A slash is printed as a placeholder in each date column, whether or not the row
                ' holds a user.
                .Text1 = "/"
            End With
            '訪問日
            aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
            aCell.Text1 = "/"
            '依頼日
            aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
            aCell.Text1 = "/"
            '記録日
            aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
            aCell.Text1 = "/"
            '日
            aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
            aCell.Text1 = "/"
            '備考
            aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
            With aCell
                .width = biko_Width
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
            End With
            '住所
            aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.横方向へコピー, 1)
            With aCell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .width = PrintPageWidth - .left
                If idx2 <= riyosyaList.Count - 1 Then
                    Dim simeiTem As String = riyosyaList(idx2).JusyoSiku & riyosyaList(idx2).JusyoSonota1 & riyosyaList(idx2).JusyoSonota2

                    ' Addresses of 21 or more characters are passed to MakeSentence with width 26
                    ' and printed as two lines at size 7. Shorter ones use width 20 and a single
                    ' line. RedimPreserve makes sure indexes 1 and 2 exist.
                    If simeiTem.Length >= 21 Then ' 21文字以上は2行として処理
                        Dim tmp As String() = MakeSentence(simeiTem, 26, vbNewLine)  ' (26文字)
                        tmp = fc.s文字関係.RedimPreserve(tmp, 2)

                        .Fontsize = 7
                        .Text1 = tmp(1)
                        .Text2 = tmp(2)
                    Else
                        Dim tmp As String() = MakeSentence(simeiTem, 20, vbNewLine)  ' (20文字)
                        tmp = fc.s文字関係.RedimPreserve(tmp, 2)
                        .Text1 = tmp(1)
                        .Text2 = ""
                    End If

                End If
                ' 行全体を囲む枠の幅をここで合わせる
                rowFrame.width = .left + .width - rowFrame.left
            End With

            pdList.Add(rowFrame)
            '--------------------
            rowFrame.FrameBold = 5

        Next

        ' After the loop ix is 28, so stIdx moves forward by 27 to the first index of the next
        ' page.
        stIdx = stIdx + ix - 1

        aCell = aCell.CellCopy(moto, pdList, 印刷セル_コピー方向.下方向へコピー, 1)

        With aCell
            .top = aCell.top + 20
            .height = 20
            .NoFrame = True
            ' The total "N名" appears only when the next page would start past the list, which
            ' means only on the manager's last page. With 30 users, page 2 has stIdx 27, which
            ' moves to 54, and 54 > 29.
            If stIdx > riyosyaList.Count - 1 Then .Text1 = Format(riyosyaList.Count, "##") & "名"
        End With


        '注釈申請中利用者
        Dim cCellHelp As c印刷_Cell
        ' The legend is a 50×30 gray swatch at x 680, followed by its caption to the right.
        aCell = aCell.CellCopy(pdList, 印刷セル_コピー方向.横方向へコピー)

        With aCell
            .BackColor = gray
            .width = 50
            .height = 30
            .left = 680
            .top = .top - 5
            .NoFrame = False
        End With

        aCell = aCell.CellCopy(pdList, 印刷セル_コピー方向.横方向へコピー)

        cCellHelp = aCell
        cCellHelp.NoFrame = True
        cCellHelp.BackColor = Color.White
        cCellHelp.FontSet(8, "ＭＳ ゴシック", False, False)
        cCellHelp.Text1 = " ：申請中の利用者"

        ' The footer starts 5 units below the legend.
        TopOfDetail = (aCell.top + aCell.height + 5)

    End Sub

    Private Sub print利用者管理表_フッタ(ByVal pdList As List(Of c印刷_Cell), ByVal riyosyaCnt As Integer, ByVal pageNo As Integer, ByRef endOfTop As Integer)
        Dim PrintPageWidth As Integer = 2690
        Dim gray As Color = Color.FromArgb(212, 212, 212)

        Dim startX As Integer = 10

        Dim movYposi As Integer
        Dim aText(0) As String


        Dim aCell As New c印刷_Cell

        pdList.Add(aCell)

        '網掛け
        With aCell
            .NoFrame = True
            .BackColor = gray
            .height = 10
            .top = endOfTop + 5
            .left = startX
            .width = PrintPageWidth - .left
        End With

        '印刷日付
        aCell = New c印刷_Cell
        pdList.Add(aCell)

        With aCell
            .NoFrame = True
            .Text1 = "印刷　　"
            ' The print date is formatted as a Japanese-era year, month and day.
            .Text1 += fc.d日付関係.__和暦YMD_MyDate内部用(印刷日付)
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
            .left = startX
            .top = endOfTop + 15
            movYposi = .top
            .width = 0
            .height = 30
        End With

        aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.下方向へコピー, 1)
        With aCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            .Text1 = "Copyright SelleTor Co.,Ltd"
        End With

        ' ページ番号
        aCell = New c印刷_Cell
        pdList.Add(aCell)

        With aCell
            .NoFrame = True
            .left = startX
            .width = PrintPageWidth - .left
            ' The page number sits 40 units below the print-date line.
            .top = movYposi + 40
            .TextAlignH = 印刷セル_テキスト印刷位置.中央寄せ
            .TextAlignV = 印刷セル_テキスト印刷位置.下寄せ
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            ' pageNo comes from Exec's ioページ, which counts across all managers.
            .Text1 = pageNo
        End With

        '注釈開始
        aCell = New c印刷_Cell
        pdList.Add(aCell)

        With aCell
            .NoFrame = True
            .left = startX + 2100
            .height = 25
            .top = movYposi
            .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .Text1 = "作成日　　プラン（サービス利用票／別表）の作成日"

        End With

        aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.下方向へコピー, 1)
        With aCell
            .Text1 = "訪問日　　利用者様宅への訪問日"
        End With

        aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.下方向へコピー, 1)
        With aCell
            .Text1 = "依頼日　　サービス提供事業者への依頼日"
        End With

        aCell = aCell.CellCopy(aCell, pdList, 印刷セル_コピー方向.下方向へコピー, 1)
        With aCell
            .Text1 = "記録日　　サービス計画書の記録日"
        End With
    End Sub
#Region "     cソート_利用者データ"
    ''' <summary>
    ''' Places Nothing entries first. It then orders users by adjusted kana "surname given-name" or
    ''' by the padded insurer/insured key, depending on Isソート順_氏名.
    ''' </summary>
    Private Class cソート_利用者データ
        Implements IComparer(Of cCashRiyosya)

        Public Function Compare(x As cCashRiyosya, y As cCashRiyosya) As Integer Implements IComparer(Of cCashRiyosya).Compare
            If x Is Nothing AndAlso y Is Nothing Then Return 0
            If x Is Nothing AndAlso y IsNot Nothing Then Return -1
            If x IsNot Nothing AndAlso y Is Nothing Then Return 1

            If Isソート順_氏名 Then
                Dim xs As String = cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(x.KanaSei & " " & x.KanaMei)
                Dim ys As String = cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(y.KanaSei & " " & y.KanaMei)

                If StrComp(xs, ys) < 0 Then Return -1
                If StrComp(xs, ys) > 0 Then Return 1
            Else
                Dim xs As String = x.印刷ソート用_保険者_被保番号
                Dim ys As String = y.印刷ソート用_保険者_被保番号
                If xs = ys Then Return 0
                If xs < ys Then Return -1
                If xs > ys Then Return 1
            End If
            Return 0
        End Function


    End Class
#End Region
End Class
