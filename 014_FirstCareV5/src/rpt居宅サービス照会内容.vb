' Builds a landscape A4 section report that lists inquiries sent to service staff and their
' answers, with a header block (user name, plan author, meeting date and count, reason text) and
' an optional signature footer. The constructor fills the header, wraps each detail entry's six
' columns into line arrays of equal length, and splits the entries into pages with
' ChangePageList_項目中の改ページ無効. 行の作成 then turns those pages into positioned text boxes, frames and
' explicit page breaks in the Detail section. Line arrays leave index 0 unprinted, so a cell of n
' printed lines has 本文.Length n + 1 and 行数 n. mTxt理由行数 links the constructor to PageHeader_Format:
' the reason's extra lines shrink the first page's row budget and grow the header by the same
' amount.
Imports FCLib

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class rpt居宅サービス照会内容
    Inherits BelriTix.AbstractRptFc標準フォーマット_横_HF無し

    ''' <summary>
    ''' All layout work happens here, before the report runs. c照会内容 is read through With blocks, and
    ''' c計画書1 supplies the author code and the office number. When Is署名捺印欄計画書1のみ is True, the footer
    ''' height is 0, the 交付 row stays hidden and the last page is not shortened.
    ''' </summary>
    Public Sub New(Optional ByVal c計画書1 As cデータ_計画書_計画書1 = Nothing, Optional ByVal c照会内容 As cデータ_照会内容 = Nothing, Optional ByVal Is署名捺印欄計画書1のみ As Boolean = False)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        Me.InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.txtH_タイトル.Text = "サービス担当者に対する照会（依頼）内容"
        ' The creation date prints when a date is set, or when the setting allows printing without
        ' one. In the second case it prints as a blank template; otherwise the box is hidden.
        If PropRes.印刷設定_居宅サービス計画_枠外作成年月日_未入力でも印刷 OrElse mAdo.isNullDate(PropRes.印刷設定_居宅サービス計画_枠外作成年月日) = False Then
            If mAdo.isNullDate(PropRes.印刷設定_居宅サービス計画_枠外作成年月日) Then
                Me.txtH_作成年月日.Text = "作成年月日　　　年　　月　　日"
            Else
                Me.txtH_作成年月日.Text = "作成年月日　" & fc.d日付関係.和暦YMD(PropRes.印刷設定_居宅サービス計画_枠外作成年月日)
            End If
        Else
            Me.txtH_作成年月日.Visible = False
        End If

        With c照会内容

            '利用者氏名
            Dim st利用者氏名 As String = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(.FK_利用者).simei)

            ' Names longer than 8 characters are split onto two lines in a smaller font. A
            ' 10-character name with a space at position 3 gives 3 characters (space included,
            ' since Mid takes up to the InStr position) and then 7. Without a space the split
            ' falls after character 8.
            If Len(st利用者氏名) > 8 Then
                Dim mOf空白読みの位置 As Integer = 0

                If InStr(st利用者氏名, " ") > 0 Then
                    mOf空白読みの位置 = InStr(st利用者氏名, " ")
                Else
                    mOf空白読みの位置 = 8
                End If
                ' The two-line form uses 8pt so both lines fit the box height; single-line names
                ' use 11pt. Both forms align to the bottom.
                Me.txt利用者.Font = New System.Drawing.Font("ＭＳ ゴシック", 8)
                Me.txt利用者.Text = Mid(st利用者氏名, 1, mOf空白読みの位置) & vbNewLine & Mid(st利用者氏名, mOf空白読みの位置 + 1)
                Me.txt利用者.VerticalAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Bottom
            Else
                Me.txt利用者.Font = New System.Drawing.Font("ＭＳ ゴシック", 11)
                Me.txt利用者.Text = st利用者氏名
                Me.txt利用者.VerticalAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Bottom
            End If

            '作成者
            For Each c担当 As cデータ_ログイン In mCashManager.mSyokuinJoho
                ' The first valid staff record whose SyokuinCode equals the plan's author code
                ' names the author. If none matches, lbl作成者 keeps its designer text.
                If c担当 IsNot Nothing AndAlso c担当.IsYuko Then
                    If c計画書1.計画作成者コード = c担当.SyokuinCode Then
                        Me.lbl作成者.Text = c担当.Sei & "  " & c担当.Mei
                        Exit For
                    End If
                End If
            Next

            '以下のようにずらす　2015/05/15
            '**********************************
            'No 4 開催日
            'No 2 次回開催予定日
            '**********************************

            If mAdo.isNullDate(.計画書4開催日) = False Then
                Me.lbl開催日.Text = fc.d日付関係.和暦YMD(.計画書4開催日)
            End If
            ' Only a positive count is printed; otherwise the designer text stays.
            If .計画書4回数 > 0 Then
                Me.lbl開催回数.Text = CStr(.計画書4回数) & " 回目"
            End If

            ' Text is wrapped at width 45 and read from element 1 onward, so Length - 1 is the
            ' number of printed reason lines.
            Dim sili() As String = MakeSentence(.理由, 45, vbNewLine)
            Me.txt理由.Text = String.Join(vbNewLine, sili, 1, sili.Length - 1)
            mTxt理由行数 = sili.Length - 1
        End With

        With c照会内容
            Dim mlist As New List(Of List(Of c複数行))
            Dim line As New List(Of c複数行)
            Dim col As New m印刷処理.c複数行
            Dim i_max行数 As Integer = 0
            ' Each entry becomes six cells wrapped at widths 10, 8, 17, 8, 8 and 19, in the column
            ' order used by 行の作成.
            For Each d詳細行 In .詳細行データ
                line = New List(Of c複数行)
                ' Slots 6 and 7 are never filled and stay 0, so they cannot raise the maximum.
                Dim row(7) As Integer
                i_max行数 = 0

                col = New m印刷処理.c複数行
                col.本文 = MakeSentence(d詳細行.照会先, 10, vbNewLine)
                row(0) = col.本文.Length

                line.Add(col)

                col = New m印刷処理.c複数行
                col.本文 = MakeSentence(d詳細行.照会年月日ver3, 8, vbNewLine)
                row(1) = col.本文.Length

                line.Add(col)

                col = New m印刷処理.c複数行
                col.本文 = MakeSentence(d詳細行.照会内容, 17, vbNewLine)
                row(2) = col.本文.Length

                line.Add(col)

                col = New m印刷処理.c複数行
                col.本文 = MakeSentence(d詳細行.回答者氏名, 8, vbNewLine)
                row(3) = col.本文.Length

                line.Add(col)

                col = New m印刷処理.c複数行
                col.本文 = MakeSentence(d詳細行.回答年月日ver3, 8, vbNewLine)
                row(4) = col.本文.Length

                line.Add(col)

                col = New m印刷処理.c複数行
                col.本文 = MakeSentence(d詳細行.回答内容, 19, vbNewLine)
                row(5) = col.本文.Length

                line.Add(col)

                For Each i_列 As Integer In row
                    If i_列 > i_max行数 Then
                        i_max行数 = i_列
                    End If
                Next

                ' All cells of an entry are padded to the tallest one. Example: the content wraps
                ' to Length 5 and the others to 2, so each 行数 becomes 4 and every array is resized
                ' to upper bound 4. The shorter cells gain empty trailing entries, and the frames
                ' line up.
                For Each l In line
                    l.行数 = i_max行数 - 1
                Next
                For Each l In line
                    ReDim Preserve l.見出し(i_max行数 - 1)
                    ReDim Preserve l.本文(i_max行数 - 1)
                Next
                mlist.Add(line)
            Next d詳細行
            'GroupFooter1　に署名捺印が印字されてしまい　かつ　GroupFooter1.KeepTogether = 2　の設定が効いていないためDetailのページ改ページを無効とする作成方法をとる
            Dim i As Integer = ページ行数
            ' Up to 3 reason lines fit the designer header; each extra line takes one row from the
            ' first page. Seven lines give 30 + 3 - 7 = 26 rows.
            If mTxt理由行数 > 3 Then
                i = ページ行数 + 3 - mTxt理由行数
            End If
            ' With more than 33 reason lines the count is capped at 33, so the header stops
            ' growing, and the first page gets no row budget.
            If i < 0 Then
                mTxt理由行数 = ページ行数 + 3
                i = 0
            End If

            ' Entries are moved to the next page rather than split, unless one entry alone exceeds
            ' a page.
            Dim PageList As List(Of List(Of List(Of c複数行))) = ChangePageList_項目中の改ページ無効(mlist, i, ページ行数)

            '最終ページに同意欄が入ればページ追加
            If Is署名捺印欄計画書1のみ = False AndAlso PropIni.計画書_居宅_署名欄 <> 3 Then
                Dim i_行数 As Integer = 0
                ' The sum of 行数 from each entry's first cell is the number of printed lines on the
                ' current last page.
                For Each row In PageList(PageList.Count - 1)
                    i_行数 += row(0).行数
                Next
                ' The last page must leave room for the signature footer. When its rows exceed 26
                ' it is paginated again at 26 rows per page and replaced by all the resulting
                ' pages. Entries of 20 and 9 lines become a page of 20 and a page of 9.
                If i_行数 > 最終ページ行数 Then
                    Dim PageList_最終と最後から2ページ As List(Of List(Of List(Of c複数行))) = ChangePageList_項目中の改ページ無効(PageList(PageList.Count - 1), 最終ページ行数, 最終ページ行数)
                    PageList.RemoveAt(PageList.Count - 1)
                    PageList.AddRange(PageList_最終と最後から2ページ)
                End If
            Else
                ' Without a signature block the footer takes no space at all.
                GroupFooter1.Height = 0
            End If

            '改ページはメソッド作成内で自動で設定されている
            Dim sz As System.Drawing.SizeF = 行の作成(PageList, Me.コントロールリスト_Detail)

            ' The Detail height is the total laid-out height returned by 行の作成, including the small
            ' offsets placed before page breaks.
            Me.Detail.Height = sz.Height + 0.01!
            For Each c As GrapeCity.ActiveReports.SectionReportModel.ARControl In コントロールリスト_Detail
                Me.Detail.Controls.Add(c)
            Next

            Me.Detail.CanGrow = True
        End With

        With c照会内容
            '事業所情報
            Me.Txtフッタ左.Text = "居宅介護支援事業者："
            Dim st事業所名称 As String = ""
            Dim st事業所No As String = ""
            Dim st事業所名 As String = ""
            ' Each service type group is tried in turn with the plan's office number. The first
            ' lookup that returns a number adds the office name to the footer; if none succeeds,
            ' the footer stays hidden.
            For Each sb As String In mCashManager.支援事業サービス種類群
                mCashManager.Get_サービス事業所情報_JigyosyoNo(sb, c計画書1.支援事業所_番号, st事業所No, st事業所名)
                If String.IsNullOrEmpty(st事業所No) = False Then
                    Me.Txtフッタ左.Text &= st事業所名
                    Me.Txtフッタ左.Visible = True
                    Exit For
                End If
            Next
        End With
        '署名捺印
        '最終ページに同意欄を入るためページ追加の場合は表示
        Dim is署名捺印欄表示 As Boolean = False
        If Is署名捺印欄計画書1のみ = False Then
            ' Cases 0 and 2 load the consent subreport. Cases 0 and 1 show the 交付 row. Case 3, and
            ' any value not listed, leaves both hidden.
            Select Case PropIni.計画書_居宅_署名欄
                Case 0  '同意

                    Dim r同意欄 As New rpt_s居宅サービス居閏_同意欄_同意(PropRes.Dlg計画書_利用者同意欄の文章)
                    Me.sr_同意欄.Report = r同意欄
                    Me.sr_同意欄.Visible = True
                    is署名捺印欄表示 = True
                Case 1  '計画同意
                    is署名捺印欄表示 = True
                    Me.sr_同意欄.Visible = False
                Case 2  '兼用
                    Dim r同意欄 As New rpt_s居宅サービス居閏_同意欄_同意(PropRes.Dlg計画書_利用者同意欄の文章)
                    Me.sr_同意欄.Report = r同意欄
                    Me.sr_同意欄.Visible = True
                Case 3
                    Me.sr_同意欄.Visible = False
            End Select
        End If
        ' The eight 交付 text boxes and frames share one visibility flag, so the row appears or
        ' disappears as a whole.
        For Each c As GrapeCity.ActiveReports.SectionReportModel.ARControl In {Me.txt交付_交付日Ｔ1, Me.txt交付_交付日Ｔ2, Me.txt交付_交付日Ｔ3, txt交付_交付日Ｔ4, Me.s_交付_交付日Ｔ1, Me.s_交付_交付日Ｔ2, Me.s_交付_交付日Ｔ3, s_交付_交付日Ｔ4}
            c.Visible = is署名捺印欄表示
        Next

    End Sub

    ''' <summary>
    ''' Packs entries into pages and returns a list of pages, each a list of entries. The first page
    ''' holds 先頭ページ行数 lines and later pages hold ページ行数. The result always has at least one page,
    ''' which may be empty.
    ''' </summary>
    Public Function ChangePageList_項目中の改ページ無効(GyoList As List(Of List(Of c複数行)), 先頭ページ行数 As Integer, ページ行数 As Integer) As List(Of List(Of List(Of c複数行)))
        Dim rtn As New List(Of List(Of List(Of c複数行)))
        rtn.Add(New List(Of List(Of c複数行)))

        Dim i_ページ行数 As Integer = 0
        Dim i_page As Integer = 0
        Dim i_pageLineMAX As Integer = 先頭ページ行数

        For Each l In GyoList
            ' Because of the unused slot, this is the entry's number of printed lines.
            Dim i As Integer = l(0).本文.Length - 1
            ' An entry taller than the current page's budget is cut into chunks. The first chunk
            ' fills the current page's budget, and later chunks fill full pages.
            If i > i_pageLineMAX Then
                '1ページに収まらない行　同じCの項目がページにまたがっても改ページされるため改ページしないよう調整　2019/05/10
                'リストを項目の行数で分割
                Dim i_touroku As Integer = 0
                While i_touroku < l(0).行数
                    ' A chunk starts a new page unless the current page is still empty.
                    If i_ページ行数 > 0 Then
                        rtn.Add(New List(Of List(Of c複数行)))
                        i_page += 1
                    End If
                    Dim line As New List(Of c複数行)
                    Dim i_row As Integer = i_pageLineMAX
                    ' The last chunk takes only the remaining lines. With 40 lines and a budget of
                    ' 30, the chunks are 30 and 10.
                    If l(0).行数 - i_touroku < i_row Then
                        i_row = l(0).行数 - i_touroku
                    End If
                    For ix As Integer = 0 To l.Count - 1
                        Dim col As New c複数行
                        'ページの行数
                        For iy As Integer = 0 To i_row

                            ' Each chunk copies i_row + 1 elements starting at i_touroku. The
                            ' first chunk copies slots 0..30 and the second copies slots 30..40,
                            ' so the shared slot 30 lands at index 0 of the second chunk. That
                            ' slot is not printed, so no line is printed twice.
                            ReDim Preserve col.見出し(iy), col.本文(iy)
                            col.見出し(iy) = l(ix).見出し(i_touroku + iy)
                            col.本文(iy) = l(ix).本文(i_touroku + iy)
                            col.強調表示 = l(ix).強調表示    '枠移動、位置変更は強調表示にも反映(作成時には値がない)
                            col.データ通しNo = l(ix).データ通しNo
                        Next iy
                        line.Add(col)
                    Next ix
                    i_touroku += i_row
                    ' Only the first chunk uses the first-page budget; every later chunk or page
                    ' uses ページ行数.
                    i_pageLineMAX = ページ行数
                    rtn(i_page).Add(line)
                    i_ページ行数 = i_row

                End While
            Else
                ' An entry that would overflow the page starts a new one. With a budget of 30 and
                ' 25 lines used, a 6-line entry goes to the next page, which then holds 6 lines.
                If i_ページ行数 + i > i_pageLineMAX Then
                    '現在の行が先頭ページ行数をオーバーするなら次のページ
                    rtn.Add(New List(Of List(Of c複数行)))

                    i_pageLineMAX = ページ行数
                    i_page += 1
                    i_ページ行数 = 0

                    i_ページ行数 += i

                    rtn(i_page).Add(l)
                Else

                    i_ページ行数 += i
                    rtn(i_page).Add(l)
                End If
            End If
        Next
        Return rtn
    End Function

    ''' <summary>
    ''' Lays out the pages top to bottom in the Detail section. Each entry becomes one row of six
    ''' text boxes with frames, placed side by side at the header column widths and as tall as its
    ''' line count. Controls go into コントロールリスト for the caller to add, while page breaks are added to
    ''' Detail directly.
    ''' </summary>
    Public Overridable Function 行の作成(ByVal PageList As List(Of List(Of List(Of m印刷処理.c複数行))), ByRef コントロールリスト As List(Of GrapeCity.ActiveReports.SectionReportModel.ARControl)) As System.Drawing.SizeF
        Dim i_Top As Single = 0
        Dim i_Left As Single = Me.txt照会依頼先H.Left
        Dim currentPage As Integer = 0

        For Each item As List(Of List(Of m印刷処理.c複数行)) In PageList
            For Each line As List(Of m印刷処理.c複数行) In item
                i_Left = Me.txt照会依頼先H.Left

                ' The row height comes from the first cell, which is valid only because every cell
                ' of an entry was padded to the same length.
                Dim row数 As Integer = line(0).本文.Length - 1
                Dim myHeight As Single = 高さ_1行 * row数

                'サービス担当者照会（依頼）先
                コントロールリスト.Add(テキスト生成(line(0).本文, i_Left, i_Top, Me.txt照会依頼先H.Width, myHeight))
                コントロールリスト.Add(罫線生成(i_Left, i_Top, Me.txt照会依頼先H.Width, myHeight))
                i_Left += Me.txt照会依頼先H.Width

                'サービス担当者照会（依頼）年月日
                コントロールリスト.Add(テキスト生成(line(1).本文, i_Left, i_Top, Me.txt照会依頼年月日H.Width, myHeight))
                コントロールリスト.Add(罫線生成(i_Left, i_Top, Me.txt照会依頼年月日H.Width, myHeight))
                i_Left += Me.txt照会依頼年月日H.Width

                'サービス担当者照会（依頼）内容
                コントロールリスト.Add(テキスト生成(line(2).本文, i_Left, i_Top, Me.txt照会依頼内容H.Width, myHeight))
                コントロールリスト.Add(罫線生成(i_Left, i_Top, Me.txt照会依頼内容H.Width, myHeight))
                i_Left += Me.txt照会依頼内容H.Width

                '回答者氏名
                コントロールリスト.Add(テキスト生成(line(3).本文, i_Left, i_Top, Me.txt回答者氏名H.Width, myHeight))
                コントロールリスト.Add(罫線生成(i_Left, i_Top, Me.txt回答者氏名H.Width, myHeight))
                i_Left += Me.txt回答者氏名H.Width

                '回答年月日
                コントロールリスト.Add(テキスト生成(line(4).本文, i_Left, i_Top, Me.txt回答年月日H.Width, myHeight))
                コントロールリスト.Add(罫線生成(i_Left, i_Top, Me.txt回答年月日H.Width, myHeight))
                i_Left += Me.txt回答年月日H.Width

                '回答内容
                コントロールリスト.Add(テキスト生成(line(5).本文, i_Left, i_Top, Me.txt回答内容H.Width, myHeight))
                コントロールリスト.Add(罫線生成(i_Left, i_Top, Me.txt回答内容H.Width, myHeight))
                i_Left += Me.txt回答内容H.Width

                i_Top += myHeight
            Next line
            ' MaxPage starts at 1 and rises by one per break, so a break follows each page except
            ' the last. With 3 pages, breaks follow pages 1 and 2. The field is not reset, so the
            ' count depends on this running once.
            If PageList.Count > MaxPage Then
                Dim Break As New GrapeCity.ActiveReports.SectionReportModel.PageBreak
                ' The break sits 0.01 below the last row, so it does not share that row's top
                ' edge.
                i_Top += 0.01!
                Break.Top = i_Top
                Me.Detail.Controls.Add(Break)
                MaxPage += 1
            End If
        Next item

        ' Width is the right edge of the last row, and height is the total of all rows and break
        ' offsets.
        Dim sz As New System.Drawing.SizeF(i_Left, i_Top)
        Return sz
    End Function

    ''' <summary>
    ''' Creates a fixed-size, non-wrapping 10pt text box, so the text keeps the line breaks made by
    ''' the earlier wrapping. The box size matches the frame from 罫線生成 so the Detail height stays
    ''' correct.
    ''' </summary>
    Public Overridable Function テキスト生成(ByVal 本文() As String, ByVal 印字開始位置_左 As Single, ByVal 印字開始位置_上 As Single, ByVal 幅 As Single, ByVal 行の高さ As Single) As GrapeCity.ActiveReports.SectionReportModel.TextBox
        Dim ctl As New GrapeCity.ActiveReports.SectionReportModel.TextBox

        ctl.Left = 印字開始位置_左
        ctl.Top = 印字開始位置_上
        ctl.Width = 幅
        ctl.Height = 行の高さ

        ctl.CanGrow = False
        ctl.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.NoWrap
        ctl.Font = New System.Drawing.Font("ＭＳ ゴシック", 10)


        'Detailの高さ再計算の為_幅、高さを設定する 2010.03.24
        '↓罫線描画と同じ計算式で幅、高さを求める
        ctl.Width = 幅
        ctl.Height = 行の高さ

        ctl.Alignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Left
        ctl.VerticalAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Top
        ctl.LineSpacing = 2
        ctl.CharacterSpacing = 0

        ctl.Padding = New GrapeCity.ActiveReports.PaddingEx(1)

        ' Slot 0 is skipped. Only slot 1 has carriage returns stripped, and concatenating with ""
        ' turns a Nothing entry into an empty string. An array with one slot or fewer leaves the
        ' box empty.
        If 本文.Length > 1 Then
            ctl.Text = String.Concat(本文(1), "").Replace(vbCr, "")
        End If

        For i1 As Integer = 2 To 本文.Length - 1
            ctl.Text &= vbNewLine & 本文(i1)
        Next

        Return ctl
    End Function

    ''' <summary>
    ''' Draws a thin solid rectangle over the same area as the matching text box, forming the cell
    ''' grid.
    ''' </summary>
    Private Function 罫線生成(ByVal 印字開始位置_左 As Single, ByVal 印字開始位置_上 As Single, ByVal 幅 As Single, ByVal 行の高さ As Single) As GrapeCity.ActiveReports.SectionReportModel.Shape
        Dim ctl As New GrapeCity.ActiveReports.SectionReportModel.Shape


        ctl.Left = 印字開始位置_左
        ctl.Top = 印字開始位置_上
        ctl.Width = 幅
        ctl.Height = 行の高さ

        ctl.LineWeight = 0
        ctl.LineStyle = GrapeCity.ActiveReports.SectionReportModel.LineStyle.Solid


        Return ctl
    End Function

    ''' <summary>
    ''' The reason block is visible only on the first page header; the flag turns it off for every
    ''' later page.
    ''' </summary>
    Private Sub PageHeader_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.BeforePrint
        Dim doDraw As Boolean = mIsFirst_Detail
        Me.txt理由Ｔ.Visible = doDraw
        Me.txt理由.Visible = doDraw
        Me.s_理由T.Visible = doDraw
        Me.s_理由.Visible = doDraw

        mIsFirst_Detail = False
    End Sub

    ''' <summary>
    ''' On the first format only, a reason longer than 3 lines enlarges the reason boxes to 高さ_1行
    ''' times the line count. Five lines give about 0.8425.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        If mIsFirst_Format AndAlso mTxt理由行数 > 3 Then
            Me.txt理由.Height = 高さ_1行 * mTxt理由行数

            Me.txt理由Ｔ.Height = Me.txt理由.Height
            Me.txt理由Ｔ.Height = Me.txt理由.Height
            Me.s_理由T.Height = Me.txt理由.Height
            Me.s_理由.Height = Me.txt理由.Height

            '位置調節
            For Each c As GrapeCity.ActiveReports.SectionReportModel.ARControl In {txt照会依頼先H, txt照会依頼年月日H, txt照会依頼内容H, txt回答者氏名H, txt回答年月日H, txt回答内容H, S_H照会依頼先, S_H照会依頼年月日, S_H照会依頼内容, S_H照会依頼回答者氏名, S_H回答年月日, S_H回答内容}
                ' The column headers and their frames move to just below the enlarged reason
                ' block.
                c.Top = Me.txt理由.Top + Me.txt理由.Height
            Next
            ' The header height ends at the bottom of the column header frames, so Detail rows
            ' start right below them.
            Me.PageHeader.Height = Me.S_H照会依頼先.Top + Me.S_H照会依頼先.Height
        Else
        End If
        mIsFirst_Format = False
    End Sub

#Region " ActiveReports デザイナで生成されたコード "

    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If (disposing) Then

        End If
        MyBase.Dispose(disposing)
    End Sub

    'メモ: 以下のプロシージャは ActiveReports デザイナで必要です。
    'オブジェクト ブラウザを使用して変更できます。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rpt居宅サービス照会内容))
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.txt照会依頼先H = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt照会依頼年月日H = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt照会依頼内容H = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt回答者氏名H = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt回答年月日H = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt回答内容H = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt利用者 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH_タイトル = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH_作成年月日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl作成者 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl開催回数 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt理由Ｔ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt理由 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lbl開催日 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.S_H照会依頼先 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.S_H照会依頼年月日 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.S_H照会依頼内容 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.S_H照会依頼回答者氏名 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.S_H回答年月日 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.S_H回答内容 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.s_理由T = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.s_理由 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Txt現在ページ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtスラッシュ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt最大ページ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtフッタ左 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txt交付_交付日Ｔ4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt交付_交付日Ｔ1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt交付_交付日Ｔ2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt交付_交付日Ｔ3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.sr_同意欄 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.s_交付_交付日Ｔ1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.s_交付_交付日Ｔ2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.s_交付_交付日Ｔ3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.s_交付_交付日Ｔ4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        CType(Me.txt照会依頼先H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt照会依頼年月日H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt照会依頼内容H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt回答者氏名H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt回答年月日H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt回答内容H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt利用者, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH_タイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH_作成年月日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl作成者, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl開催回数, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt理由Ｔ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt理由, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl開催日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt現在ページ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtスラッシュ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt最大ページ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtフッタ左, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt交付_交付日Ｔ4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt交付_交付日Ｔ1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt交付_交付日Ｔ2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt交付_交付日Ｔ3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txt照会依頼先H, Me.txt照会依頼年月日H, Me.txt照会依頼内容H, Me.txt回答者氏名H, Me.txt回答年月日H, Me.txt回答内容H, Me.Line1, Me.Label1, Me.txt利用者, Me.txtH_タイトル, Me.txtH_作成年月日, Me.Label10, Me.Line2, Me.Label2, Me.lbl作成者, Me.Line3, Me.Label3, Me.Line6, Me.Label8, Me.lbl開催回数, Me.txt理由Ｔ, Me.txt理由, Me.lbl開催日, Me.S_H照会依頼先, Me.S_H照会依頼年月日, Me.S_H照会依頼内容, Me.S_H照会依頼回答者氏名, Me.S_H回答年月日, Me.S_H回答内容, Me.s_理由T, Me.s_理由})
        Me.PageHeader.Height = 1.771655!
        Me.PageHeader.Name = "PageHeader"
        '
        'txt照会依頼先H
        '
        Me.txt照会依頼先H.CanGrow = False
        Me.txt照会依頼先H.Height = 0.1968504!
        Me.txt照会依頼先H.Left = 0.1590551!
        Me.txt照会依頼先H.Name = "txt照会依頼先H"
        Me.txt照会依頼先H.Style = "font-size: 10pt; text-align: center; vertical-align: top; ddo-char-set: 1"
        Me.txt照会依頼先H.Text = "照会（依頼）先"
        Me.txt照会依頼先H.Top = 1.574803!
        Me.txt照会依頼先H.Width = 1.525197!
        '
        'txt照会依頼年月日H
        '
        Me.txt照会依頼年月日H.CanGrow = False
        Me.txt照会依頼年月日H.Height = 0.1968504!
        Me.txt照会依頼年月日H.Left = 1.684252!
        Me.txt照会依頼年月日H.Name = "txt照会依頼年月日H"
        Me.txt照会依頼年月日H.Style = "font-size: 10pt; text-align: center; vertical-align: top; ddo-char-set: 1"
        Me.txt照会依頼年月日H.Text = "照会（依頼）年月日"
        Me.txt照会依頼年月日H.Top = 1.574803!
        Me.txt照会依頼年月日H.Width = 1.377953!
        '
        'txt照会依頼内容H
        '
        Me.txt照会依頼内容H.CanGrow = False
        Me.txt照会依頼内容H.Height = 0.1968504!
        Me.txt照会依頼内容H.Left = 3.062205!
        Me.txt照会依頼内容H.Name = "txt照会依頼内容H"
        Me.txt照会依頼内容H.Style = "font-size: 10pt; text-align: center; vertical-align: top; ddo-char-set: 1"
        Me.txt照会依頼内容H.Text = "照会（依頼）内容"
        Me.txt照会依頼内容H.Top = 1.574803!
        Me.txt照会依頼内容H.Width = 2.480315!
        '
        'txt回答者氏名H
        '
        Me.txt回答者氏名H.CanGrow = False
        Me.txt回答者氏名H.Height = 0.1968504!
        Me.txt回答者氏名H.Left = 5.54252!
        Me.txt回答者氏名H.Name = "txt回答者氏名H"
        Me.txt回答者氏名H.Style = "font-size: 10pt; text-align: center; vertical-align: top; ddo-char-set: 1"
        Me.txt回答者氏名H.Text = "回答者氏名"
        Me.txt回答者氏名H.Top = 1.574803!
        Me.txt回答者氏名H.Width = 1.181102!
        '
        'txt回答年月日H
        '
        Me.txt回答年月日H.CanGrow = False
        Me.txt回答年月日H.Height = 0.1968504!
        Me.txt回答年月日H.Left = 6.723622!
        Me.txt回答年月日H.Name = "txt回答年月日H"
        Me.txt回答年月日H.Style = "font-size: 10pt; text-align: center; vertical-align: top; ddo-char-set: 1"
        Me.txt回答年月日H.Text = "回答年月日"
        Me.txt回答年月日H.Top = 1.574803!
        Me.txt回答年月日H.Width = 1.181102!
        '
        'txt回答内容H
        '
        Me.txt回答内容H.CanGrow = False
        Me.txt回答内容H.Height = 0.1968504!
        Me.txt回答内容H.Left = 7.904726!
        Me.txt回答内容H.Name = "txt回答内容H"
        Me.txt回答内容H.Style = "font-size: 10pt; text-align: center; vertical-align: top; ddo-char-set: 1"
        Me.txt回答内容H.Text = "回答内容"
        Me.txt回答内容H.Top = 1.574804!
        Me.txt回答内容H.Width = 2.834646!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.1590552!
        Me.Line1.LineWeight = 2!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.6913385!
        Me.Line1.Width = 2.796064!
        Me.Line1.X1 = 0.1590552!
        Me.Line1.X2 = 2.955119!
        Me.Line1.Y1 = 0.6913385!
        Me.Line1.Y2 = 0.6913385!
        '
        'Label1
        '
        Me.Label1.Height = 0.1732284!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.1590551!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "vertical-align: bottom"
        Me.Label1.Text = "利用者名"
        Me.Label1.Top = 0.5181103!
        Me.Label1.Width = 0.7086614!
        '
        'txt利用者
        '
        Me.txt利用者.Height = 0.3425197!
        Me.txt利用者.Left = 0.8677166!
        Me.txt利用者.Name = "txt利用者"
        Me.txt利用者.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.txt利用者.Style = "font-size: 9.75pt; vertical-align: bottom; ddo-char-set: 128"
        Me.txt利用者.Text = Nothing
        Me.txt利用者.Top = 0.3488189!
        Me.txt利用者.Width = 2.382677!
        '
        'txtH_タイトル
        '
        Me.txtH_タイトル.Height = 0.3937007!
        Me.txtH_タイトル.Left = 2.362992!
        Me.txtH_タイトル.Name = "txtH_タイトル"
        Me.txtH_タイトル.Style = "font-family: ＭＳ ゴシック; font-size: 15.75pt; text-align: center; vertical-align: mi" &
    "ddle; ddo-char-set: 128"
        Me.txtH_タイトル.Text = Nothing
        Me.txtH_タイトル.Top = 0.09291339!
        Me.txtH_タイトル.Width = 6.01811!
        '
        'txtH_作成年月日
        '
        Me.txtH_作成年月日.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_作成年月日.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_作成年月日.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_作成年月日.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_作成年月日.Height = 0.1968504!
        Me.txtH_作成年月日.Left = 8.574023!
        Me.txtH_作成年月日.Name = "txtH_作成年月日"
        Me.txtH_作成年月日.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: mi" &
    "ddle"
        Me.txtH_作成年月日.Text = Nothing
        Me.txtH_作成年月日.Top = 0.01023621!
        Me.txtH_作成年月日.Width = 2.165354!
        '
        'Label10
        '
        Me.Label10.Height = 0.1574803!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 2.692126!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-size: 9.75pt; vertical-align: bottom; ddo-char-set: 128"
        Me.Label10.Text = "様"
        Me.Label10.Top = 0.5338583!
        Me.Label10.Width = 0.1952756!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 3.250393!
        Me.Line2.LineWeight = 2!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.6913385!
        Me.Line2.Width = 4.606303!
        Me.Line2.X1 = 3.250393!
        Me.Line2.X2 = 7.856696!
        Me.Line2.Y1 = 0.6913385!
        Me.Line2.Y2 = 0.6913385!
        '
        'Label2
        '
        Me.Label2.Height = 0.1732284!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 3.250394!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "vertical-align: bottom"
        Me.Label2.Text = "居宅サービス計画作成者（担当者）氏名"
        Me.Label2.Top = 0.5181103!
        Me.Label2.Width = 2.637795!
        '
        'lbl作成者
        '
        Me.lbl作成者.Height = 0.1732284!
        Me.lbl作成者.HyperLink = Nothing
        Me.lbl作成者.Left = 5.888189!
        Me.lbl作成者.Name = "lbl作成者"
        Me.lbl作成者.Style = "font-size: 9.75pt; vertical-align: bottom; ddo-char-set: 128"
        Me.lbl作成者.Text = "山田　太郎"
        Me.lbl作成者.Top = 0.5181103!
        Me.lbl作成者.Width = 1.968504!
        '
        'Line3
        '
        Me.Line3.Height = 0.0000001192093!
        Me.Line3.Left = 0.1590552!
        Me.Line3.LineWeight = 2!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.9700787!
        Me.Line3.Width = 2.796063!
        Me.Line3.X1 = 0.1590552!
        Me.Line3.X2 = 2.955118!
        Me.Line3.Y1 = 0.9700787!
        Me.Line3.Y2 = 0.9700788!
        '
        'Label3
        '
        Me.Label3.Height = 0.1732284!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.1590551!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "vertical-align: bottom"
        Me.Label3.Text = "開催日"
        Me.Label3.Top = 0.7968504!
        Me.Label3.Width = 0.7086614!
        '
        'Line6
        '
        Me.Line6.Height = 0.0000007152557!
        Me.Line6.Left = 3.250394!
        Me.Line6.LineWeight = 2!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0.9700783!
        Me.Line6.Width = 1.373222!
        Me.Line6.X1 = 3.250394!
        Me.Line6.X2 = 4.623616!
        Me.Line6.Y1 = 0.970079!
        Me.Line6.Y2 = 0.9700783!
        '
        'Label8
        '
        Me.Label8.Height = 0.1732284!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 3.250394!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "vertical-align: bottom"
        Me.Label8.Text = "開催回数"
        Me.Label8.Top = 0.7968504!
        Me.Label8.Width = 0.6334646!
        '
        'lbl開催回数
        '
        Me.lbl開催回数.Height = 0.1732284!
        Me.lbl開催回数.HyperLink = Nothing
        Me.lbl開催回数.Left = 3.883858!
        Me.lbl開催回数.Name = "lbl開催回数"
        Me.lbl開催回数.Style = "font-size: 9.75pt; text-align: right; vertical-align: bottom; ddo-char-set: 128"
        Me.lbl開催回数.Text = "0　回目"
        Me.lbl開催回数.Top = 0.7968504!
        Me.lbl開催回数.Width = 0.7397638!
        '
        'txt理由Ｔ
        '
        Me.txt理由Ｔ.CanGrow = False
        Me.txt理由Ｔ.Height = 0.472441!
        Me.txt理由Ｔ.Left = 0.1590551!
        Me.txt理由Ｔ.LineSpacing = 1.0!
        Me.txt理由Ｔ.Name = "txt理由Ｔ"
        Me.txt理由Ｔ.Style = "vertical-align: middle"
        Me.txt理由Ｔ.Text = "　サービス担当者会議を開催しない理由" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　ないし会議に出席できない理由"
        Me.txt理由Ｔ.Top = 1.102362!
        Me.txt理由Ｔ.Visible = False
        Me.txt理由Ｔ.Width = 2.90315!
        '
        'txt理由
        '
        Me.txt理由.CanGrow = False
        Me.txt理由.Height = 0.472441!
        Me.txt理由.Left = 3.062205!
        Me.txt理由.LineSpacing = 1.0!
        Me.txt理由.Name = "txt理由"
        Me.txt理由.Style = "vertical-align: top"
        Me.txt理由.Text = Nothing
        Me.txt理由.Top = 1.102362!
        Me.txt理由.Visible = False
        Me.txt理由.Width = 7.677166!
        '
        'lbl開催日
        '
        Me.lbl開催日.Height = 0.1732284!
        Me.lbl開催日.HyperLink = Nothing
        Me.lbl開催日.Left = 0.8677166!
        Me.lbl開催日.Name = "lbl開催日"
        Me.lbl開催日.Style = "vertical-align: bottom"
        Me.lbl開催日.Text = "令和2年7月11日"
        Me.lbl開催日.Top = 0.7968504!
        Me.lbl開催日.Width = 2.087402!
        '
        'S_H照会依頼先
        '
        Me.S_H照会依頼先.Height = 0.1968504!
        Me.S_H照会依頼先.Left = 0.1590552!
        Me.S_H照会依頼先.LineWeight = 0!
        Me.S_H照会依頼先.Name = "S_H照会依頼先"
        Me.S_H照会依頼先.RoundingRadius = CType(9.999999!, GrapeCity.ActiveReports.Controls.CornersRadius)
        Me.S_H照会依頼先.Top = 1.574803!
        Me.S_H照会依頼先.Width = 1.525197!
        '
        'S_H照会依頼年月日
        '
        Me.S_H照会依頼年月日.Height = 0.1968504!
        Me.S_H照会依頼年月日.Left = 1.684252!
        Me.S_H照会依頼年月日.LineWeight = 0!
        Me.S_H照会依頼年月日.Name = "S_H照会依頼年月日"
        Me.S_H照会依頼年月日.RoundingRadius = CType(9.999999!, GrapeCity.ActiveReports.Controls.CornersRadius)
        Me.S_H照会依頼年月日.Top = 1.574803!
        Me.S_H照会依頼年月日.Width = 1.377953!
        '
        'S_H照会依頼内容
        '
        Me.S_H照会依頼内容.Height = 0.1968504!
        Me.S_H照会依頼内容.Left = 3.062205!
        Me.S_H照会依頼内容.LineWeight = 0!
        Me.S_H照会依頼内容.Name = "S_H照会依頼内容"
        Me.S_H照会依頼内容.RoundingRadius = CType(9.999999!, GrapeCity.ActiveReports.Controls.CornersRadius)
        Me.S_H照会依頼内容.Top = 1.574803!
        Me.S_H照会依頼内容.Width = 2.480315!
        '
        'S_H照会依頼回答者氏名
        '
        Me.S_H照会依頼回答者氏名.Height = 0.1968504!
        Me.S_H照会依頼回答者氏名.Left = 5.54252!
        Me.S_H照会依頼回答者氏名.LineWeight = 0!
        Me.S_H照会依頼回答者氏名.Name = "S_H照会依頼回答者氏名"
        Me.S_H照会依頼回答者氏名.RoundingRadius = CType(9.999999!, GrapeCity.ActiveReports.Controls.CornersRadius)
        Me.S_H照会依頼回答者氏名.Top = 1.574803!
        Me.S_H照会依頼回答者氏名.Width = 1.181103!
        '
        'S_H回答年月日
        '
        Me.S_H回答年月日.Height = 0.1968504!
        Me.S_H回答年月日.Left = 6.723622!
        Me.S_H回答年月日.LineWeight = 0!
        Me.S_H回答年月日.Name = "S_H回答年月日"
        Me.S_H回答年月日.RoundingRadius = CType(9.999999!, GrapeCity.ActiveReports.Controls.CornersRadius)
        Me.S_H回答年月日.Top = 1.574803!
        Me.S_H回答年月日.Width = 1.181103!
        '
        'S_H回答内容
        '
        Me.S_H回答内容.Height = 0.1968504!
        Me.S_H回答内容.Left = 7.904725!
        Me.S_H回答内容.LineWeight = 0!
        Me.S_H回答内容.Name = "S_H回答内容"
        Me.S_H回答内容.RoundingRadius = CType(9.999999!, GrapeCity.ActiveReports.Controls.CornersRadius)
        Me.S_H回答内容.Top = 1.574803!
        Me.S_H回答内容.Width = 2.833465!
        '
        's_理由T
        '
        Me.s_理由T.Height = 0.472441!
        Me.s_理由T.Left = 0.1590552!
        Me.s_理由T.LineWeight = 0!
        Me.s_理由T.Name = "s_理由T"
        Me.s_理由T.RoundingRadius = CType(9.999999!, GrapeCity.ActiveReports.Controls.CornersRadius)
        Me.s_理由T.Top = 1.102362!
        Me.s_理由T.Width = 2.90315!
        '
        's_理由
        '
        Me.s_理由.Height = 0.472441!
        Me.s_理由.Left = 3.062205!
        Me.s_理由.LineWeight = 0!
        Me.s_理由.Name = "s_理由"
        Me.s_理由.RoundingRadius = CType(9.999999!, GrapeCity.ActiveReports.Controls.CornersRadius)
        Me.s_理由.Top = 1.102362!
        Me.s_理由.Width = 7.675985!
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Height = 0!
        Me.Detail.Name = "Detail"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Txt現在ページ, Me.Txtスラッシュ, Me.Txt最大ページ, Me.Txtフッタ左})
        Me.PageFooter.Height = 0.2165354!
        Me.PageFooter.Name = "PageFooter"
        '
        'Txt現在ページ
        '
        Me.Txt現在ページ.CanGrow = False
        Me.Txt現在ページ.Height = 0.2165354!
        Me.Txt現在ページ.Left = 10.15788!
        Me.Txt現在ページ.Name = "Txt現在ページ"
        Me.Txt現在ページ.Style = "text-align: right; vertical-align: bottom"
        Me.Txt現在ページ.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Count
        Me.Txt現在ページ.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.Txt現在ページ.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.Txt現在ページ.Text = Nothing
        Me.Txt現在ページ.Top = 2.980232E-07!
        Me.Txt現在ページ.Width = 0.2086614!
        '
        'Txtスラッシュ
        '
        Me.Txtスラッシュ.Height = 0.2165354!
        Me.Txtスラッシュ.Left = 10.36654!
        Me.Txtスラッシュ.Name = "Txtスラッシュ"
        Me.Txtスラッシュ.Style = "text-align: center; vertical-align: bottom"
        Me.Txtスラッシュ.Text = "/"
        Me.Txtスラッシュ.Top = 2.980232E-07!
        Me.Txtスラッシュ.Width = 0.2086614!
        '
        'Txt最大ページ
        '
        Me.Txt最大ページ.Height = 0.2165354!
        Me.Txt最大ページ.Left = 10.57008!
        Me.Txt最大ページ.Name = "Txt最大ページ"
        Me.Txt最大ページ.Style = "vertical-align: bottom"
        Me.Txt最大ページ.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Count
        Me.Txt最大ページ.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.Txt最大ページ.Text = Nothing
        Me.Txt最大ページ.Top = 2.980232E-07!
        Me.Txt最大ページ.Width = 0.2086614!
        '
        'Txtフッタ左
        '
        Me.Txtフッタ左.CanGrow = False
        Me.Txtフッタ左.Height = 0.2165354!
        Me.Txtフッタ左.Left = 0!
        Me.Txtフッタ左.Name = "Txtフッタ左"
        Me.Txtフッタ左.Style = "vertical-align: bottom"
        Me.Txtフッタ左.Text = "Txtフッタ左"
        Me.Txtフッタ左.Top = 0!
        Me.Txtフッタ左.Visible = False
        Me.Txtフッタ左.Width = 7.086611!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Height = 0!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.CanGrow = False
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txt交付_交付日Ｔ4, Me.txt交付_交付日Ｔ1, Me.txt交付_交付日Ｔ2, Me.txt交付_交付日Ｔ3, Me.sr_同意欄, Me.s_交付_交付日Ｔ1, Me.s_交付_交付日Ｔ2, Me.s_交付_交付日Ｔ3, Me.s_交付_交付日Ｔ4})
        Me.GroupFooter1.Height = 0.6527562!
        Me.GroupFooter1.KeepTogether = True
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupFooter1.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
        Me.GroupFooter1.PrintAtBottom = True
        '
        'txt交付_交付日Ｔ4
        '
        Me.txt交付_交付日Ｔ4.CanGrow = False
        Me.txt交付_交付日Ｔ4.Height = 0.2362205!
        Me.txt交付_交付日Ｔ4.Left = 8.63189!
        Me.txt交付_交付日Ｔ4.Name = "txt交付_交付日Ｔ4"
        Me.txt交付_交付日Ｔ4.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.txt交付_交付日Ｔ4.Style = "text-align: right; vertical-align: middle"
        Me.txt交付_交付日Ｔ4.Text = "印"
        Me.txt交付_交付日Ｔ4.Top = 0!
        Me.txt交付_交付日Ｔ4.Visible = False
        Me.txt交付_交付日Ｔ4.Width = 2.106299!
        '
        'txt交付_交付日Ｔ1
        '
        Me.txt交付_交付日Ｔ1.CanGrow = False
        Me.txt交付_交付日Ｔ1.Height = 0.2362205!
        Me.txt交付_交付日Ｔ1.Left = 4.576772!
        Me.txt交付_交付日Ｔ1.Name = "txt交付_交付日Ｔ1"
        Me.txt交付_交付日Ｔ1.Style = "font-size: 9pt; text-align: center; vertical-align: middle; ddo-char-set: 128"
        Me.txt交付_交付日Ｔ1.Text = "交付日"
        Me.txt交付_交付日Ｔ1.Top = 0!
        Me.txt交付_交付日Ｔ1.Visible = False
        Me.txt交付_交付日Ｔ1.Width = 1.023622!
        '
        'txt交付_交付日Ｔ2
        '
        Me.txt交付_交付日Ｔ2.CanGrow = False
        Me.txt交付_交付日Ｔ2.Height = 0.2362205!
        Me.txt交付_交付日Ｔ2.Left = 5.600395!
        Me.txt交付_交付日Ｔ2.Name = "txt交付_交付日Ｔ2"
        Me.txt交付_交付日Ｔ2.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.txt交付_交付日Ｔ2.Style = "text-align: right; vertical-align: middle"
        Me.txt交付_交付日Ｔ2.Text = "　　　　　年　　月　　日"
        Me.txt交付_交付日Ｔ2.Top = 0!
        Me.txt交付_交付日Ｔ2.Visible = False
        Me.txt交付_交付日Ｔ2.Width = 1.771653!
        '
        'txt交付_交付日Ｔ3
        '
        Me.txt交付_交付日Ｔ3.CanGrow = False
        Me.txt交付_交付日Ｔ3.Height = 0.2362205!
        Me.txt交付_交付日Ｔ3.Left = 7.37205!
        Me.txt交付_交付日Ｔ3.Name = "txt交付_交付日Ｔ3"
        Me.txt交付_交付日Ｔ3.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.txt交付_交付日Ｔ3.Style = "text-align: center; vertical-align: middle"
        Me.txt交付_交付日Ｔ3.Text = "交付者署名・捺印"
        Me.txt交付_交付日Ｔ3.Top = 0!
        Me.txt交付_交付日Ｔ3.Visible = False
        Me.txt交付_交付日Ｔ3.Width = 1.259842!
        '
        'sr_同意欄
        '
        Me.sr_同意欄.CanGrow = False
        Me.sr_同意欄.CanShrink = False
        Me.sr_同意欄.CloseBorder = False
        Me.sr_同意欄.Height = 0.3937007!
        Me.sr_同意欄.Left = 0.7913386!
        Me.sr_同意欄.Name = "sr_同意欄"
        Me.sr_同意欄.Report = Nothing
        Me.sr_同意欄.ReportName = "sr_同意欄"
        Me.sr_同意欄.Top = 0.2590555!
        Me.sr_同意欄.Visible = False
        Me.sr_同意欄.Width = 9.980312!
        '
        's_交付_交付日Ｔ1
        '
        Me.s_交付_交付日Ｔ1.Height = 0.2362205!
        Me.s_交付_交付日Ｔ1.Left = 4.576772!
        Me.s_交付_交付日Ｔ1.LineWeight = 0!
        Me.s_交付_交付日Ｔ1.Name = "s_交付_交付日Ｔ1"
        Me.s_交付_交付日Ｔ1.RoundingRadius = CType(9.999999!, GrapeCity.ActiveReports.Controls.CornersRadius)
        Me.s_交付_交付日Ｔ1.Top = 0.000000430271!
        Me.s_交付_交付日Ｔ1.Width = 1.023623!
        '
        's_交付_交付日Ｔ2
        '
        Me.s_交付_交付日Ｔ2.Height = 0.2362205!
        Me.s_交付_交付日Ｔ2.Left = 5.600394!
        Me.s_交付_交付日Ｔ2.LineWeight = 0!
        Me.s_交付_交付日Ｔ2.Name = "s_交付_交付日Ｔ2"
        Me.s_交付_交付日Ｔ2.RoundingRadius = CType(9.999999!, GrapeCity.ActiveReports.Controls.CornersRadius)
        Me.s_交付_交付日Ｔ2.Top = 0!
        Me.s_交付_交付日Ｔ2.Width = 1.771654!
        '
        's_交付_交付日Ｔ3
        '
        Me.s_交付_交付日Ｔ3.Height = 0.2362205!
        Me.s_交付_交付日Ｔ3.Left = 7.372048!
        Me.s_交付_交付日Ｔ3.LineWeight = 0!
        Me.s_交付_交付日Ｔ3.Name = "s_交付_交付日Ｔ3"
        Me.s_交付_交付日Ｔ3.RoundingRadius = CType(9.999999!, GrapeCity.ActiveReports.Controls.CornersRadius)
        Me.s_交付_交付日Ｔ3.Top = 0!
        Me.s_交付_交付日Ｔ3.Width = 1.259843!
        '
        's_交付_交付日Ｔ4
        '
        Me.s_交付_交付日Ｔ4.Height = 0.2362205!
        Me.s_交付_交付日Ｔ4.Left = 8.63189!
        Me.s_交付_交付日Ｔ4.LineWeight = 0!
        Me.s_交付_交付日Ｔ4.Name = "s_交付_交付日Ｔ4"
        Me.s_交付_交付日Ｔ4.RoundingRadius = CType(9.999999!, GrapeCity.ActiveReports.Controls.CornersRadius)
        Me.s_交付_交付日Ｔ4.Top = 0!
        Me.s_交付_交付日Ｔ4.Width = 2.106299!
        '
        'rpt居宅サービス照会内容
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.5905512!
        Me.PageSettings.Margins.Left = 0.1968504!
        Me.PageSettings.Margins.Right = 0.5905512!
        Me.PageSettings.Margins.Top = 0.1968504!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.PrintWidth = 10.77874!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; color: Black; fo" &
            "nt-family: ""ＭＳ ゴシック""; ddo-char-set: 128; font-size: 10pt", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txt照会依頼先H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt照会依頼年月日H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt照会依頼内容H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt回答者氏名H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt回答年月日H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt回答内容H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt利用者, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH_タイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH_作成年月日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl作成者, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl開催回数, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt理由Ｔ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt理由, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl開催日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt現在ページ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtスラッシュ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt最大ページ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtフッタ左, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt交付_交付日Ｔ4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt交付_交付日Ｔ1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt交付_交付日Ｔ2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt交付_交付日Ｔ3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt利用者 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH_タイトル As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH_作成年月日 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl作成者 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl開催回数 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl開催日 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Txt現在ページ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txtスラッシュ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt最大ページ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txtフッタ左 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    ''' <summary>
    ''' The footer holds the consent subreport and the 交付 row. The designer sets it to print at the
    ''' page bottom, keep together and start a new page after it. The constructor sets its height to
    ''' 0 when no signature block is used.
    ''' </summary>
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents txt交付_交付日Ｔ4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt交付_交付日Ｔ1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt交付_交付日Ｔ2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt交付_交付日Ｔ3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents sr_同意欄 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents s_交付_交付日Ｔ1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents s_交付_交付日Ｔ2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents s_交付_交付日Ｔ3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents s_交付_交付日Ｔ4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents txt照会依頼先H As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt理由 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents s_理由 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents txt照会依頼年月日H As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt照会依頼内容H As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt回答者氏名H As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt回答年月日H As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt回答内容H As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt理由Ｔ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents S_H照会依頼先 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents S_H照会依頼年月日 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents S_H照会依頼内容 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents S_H照会依頼回答者氏名 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents S_H回答年月日 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents S_H回答内容 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents s_理由T As GrapeCity.ActiveReports.SectionReportModel.Shape

#End Region

    ''' <summary>
    ''' Collects the generated row controls from 行の作成 until the constructor adds them to Detail.
    ''' </summary>
    Private コントロールリスト_Detail As New List(Of GrapeCity.ActiveReports.SectionReportModel.ARControl)
    ''' <summary>
    ''' Set in the constructor and read in PageHeader_Format. It is capped at 33 when the reason
    ''' would leave the first page with no rows.
    ''' </summary>
    Private mTxt理由行数 As Integer = 0

    ''' <summary>
    ''' Row budget for the page that must also hold the signature footer.
    ''' </summary>
    Private 最終ページ行数 As Integer = 26
    ''' <summary>
    ''' Row budget for a full page without the footer. The first page gets 3 rows more minus the
    ''' reason's length.
    ''' </summary>
    Private ページ行数 As Integer = 30
    ''' <summary>
    ''' Height of one printed line. Row and reason heights are this value times their line count.
    ''' </summary>
    Private 高さ_1行 As Single = 0.16850382
    ''' <summary>
    ''' Used by 行の作成 to decide whether another page break is due.
    ''' </summary>
    Private MaxPage As Integer = 1   ' 現在処理中の最大ページ数 2020.06.25
    ''' <summary>
    ''' True until the first page header prints; after that the reason block is hidden.
    ''' </summary>
    Private mIsFirst_Detail As Boolean = True
    ''' <summary>
    ''' True until the first header format, so the header is enlarged only once.
    ''' </summary>
    Private mIsFirst_Format As Boolean = True

End Class
