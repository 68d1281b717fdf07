''' <summary>
''' Maps daily report-and-contact records to and from database columns through FCLib.cAdo and lays
''' them out as printable cells. Print報告連絡 keeps only entries in 詳細行リスト dated 対象年月日 and wraps each
''' entry into four text columns. It pads those columns to one shared line count and splits the
''' records into pages with ChangePageList. For each page it runs the header, then the body once per
''' record, then the footer, and appends that page's cell list to the caller's list. The header
''' reads 計画作成者, 作成年月日 and 対象年月日, so those fields must be set before printing. The header and body
''' share the four width fields so headings and rows line up.
''' </summary>
Public Class c記録系データ_日常業務_報告連絡
    Inherits cデータ_記録系クラス_基本
    Public 計画作成者 As String
    Public 作成年月日 As Date
    Public 利用者氏名 As String
    Public 対象年月日 As Date


    '印刷用縦セルの幅を決める
#Region "印刷用横セルの幅を決める"
    ''' <summary>
    ''' Column widths shared by header and body. The names do not match their use: this one sizes
    ''' the time column, the next the reporter column, then category and content. The total width is
    ''' 150+300+380+980 = 1810.
    ''' </summary>
    Dim Tate年月日width As Integer = 150
    Dim Tate時刻width As Integer = 300
    Dim Tate分類width As Integer = 380
    Dim Tate内容width As Integer = 980
#End Region

    ''' <summary>
    ''' The base call fills the common fields first; this override then adds the report-specific
    ''' columns. The content is passed through DecodeChar because it is stored under the column name
    ''' 報告連絡内容.
    ''' </summary>
    Public Overrides Function InvokeLoadInf(ByRef adoobj As FCLib.cAdo, n As Integer) As c記録系_基本
        Dim retItem As c記録系_基本 = MyBase.InvokeLoadInf(adoobj, n)
        retItem.内容 = FCLib.fc.s文字関係.DecodeChar(adoobj.GetString("報告連絡内容"), True)
        retItem.時刻 = adoobj.GetDate("時刻")
        retItem.表示区分 = adoobj.GetString("表示区分")
        retItem.表示色 = adoobj.GetString("表示色")
        retItem.サービス種類 = adoobj.GetString("サービス種類")
        Return retItem
    End Function
    ''' <summary>
    ''' Writes every column itself without calling the base class. The column names match those read
    ''' in InvokeLoadInf, and 内容 goes to 報告連絡内容.
    ''' </summary>
    Public Overrides Sub InvokeSaveInf(ByRef adoobj As FCLib.cAdo, DataS As c記録系_基本)
        adoobj.SetString("FK_利用者", DataS.FK_利用者)
        adoobj.SetString("姓名", DataS.姓名)
        adoobj.SetInt("Seq番号", DataS.Seq番号)
        adoobj.SetString("分類", DataS.分類)
        adoobj.SetString("報告者", DataS.報告者)
        adoobj.SetDate("年月日", DataS.年月日)
        adoobj.SetDate("時刻", DataS.時刻)
        adoobj.SetString("表示区分", DataS.表示区分)
        adoobj.SetString("表示色", DataS.表示色)
        adoobj.SetString("報告連絡内容", DataS.内容)
        adoobj.SetString("サービス種類", DataS.サービス種類)
    End Sub

    Public Overrides Function GetDataClassType() As Type
        ' Returns the runtime type, so a derived instance reports its own class rather than this
        ' one.
        Return Me.GetType()
    End Function

    ''' <summary>
    ''' Appends one cell list per page to PrintDataListOfList without clearing it. Page numbers
    ''' continue from the pages already in the list.
    ''' </summary>
    Public Sub Print報告連絡(arg印刷事業所名称 As String, ByRef PrintDataListOfList As List(Of List(Of c印刷_Cell)))

        '１レコードの印刷行のリスト
        Dim PointListOfList As New List(Of List(Of m印刷処理.c複数行))
        '１レコードの印刷行　作業用
        Dim PointList As New List(Of m印刷処理.c複数行)
        'カラム毎の位置 作業用
        Dim PointData As New m印刷処理.c複数行
        Dim k詳細行数 As Integer = 0
        Dim d各欄の行数() As Integer
        Dim str作成者名 As String
        Dim moji_利用者 As String
        Dim nc1 As c記録系_基本
        Dim サービス種類 As en.サービス種類
        For Each nc1 In 詳細行リスト
            ' Compares year-month-day strings, so the time of day is ignored and entries from
            ' other days are skipped entirely.
            If FCLib.fc.d日付関係.西暦YMD(対象年月日) <> FCLib.fc.d日付関係.西暦YMD(nc1.年月日) Then
                Continue For '同じ日付以外空ける
            End If
            ' Seven slots are allocated but only 0 to 3 are filled. The rest stay 0 and never win
            ' the maximum below.
            ReDim d各欄の行数(6)
            k詳細行数 = 0
            PointList = New List(Of m印刷処理.c複数行)
            ' The reporter is looked up in the staff cache and printed as surname, space, given
            ' name.
            str作成者名 = mCashManager.Get職員情報(nc1.報告者).Sei + " " + mCashManager.Get職員情報(nc1.報告者).Mei

            '時刻
            PointData = New m印刷処理.c複数行 '時刻
            ' The array length from MakeSentence is taken as the column's line count. The body
            ' prints from index 1 upward, so index 0 is included in this length.
            PointData.本文 = m印刷処理.MakeSentence(FCLib.fc.d日付関係.時間HM(nc1.時刻, False), 5, vbCrLf, False)
            d各欄の行数(0) = PointData.本文.Length '各欄の行数
            PointList.Add(PointData)


            PointData = New m印刷処理.c複数行 '作成者
            PointData.本文 = m印刷処理.MakeSentence(str作成者名, 9, vbCrLf, False)
            d各欄の行数(1) = PointData.本文.Length '各欄の行数
            PointList.Add(PointData)

            '分類
            PointData = New m印刷処理.c複数行
            ' With no service type, the category is followed by a line break and the empty value.
            ' Otherwise a blank line and the service type's short name come after it, found by
            ' parsing the stored string into the enum.
            If nc1.サービス種類 Is Nothing OrElse nc1.サービス種類.Length = 0 Then
                PointData.本文 = m印刷処理.MakeSentence(nc1.分類 + vbCrLf + nc1.サービス種類, 11, vbCrLf, False)
            Else
                サービス種類 = en.StringToenum(Of en.サービス種類)(nc1.サービス種類, True)
                PointData.本文 = m印刷処理.MakeSentence(nc1.分類 + vbCrLf + vbCrLf + KaigoSeriveTypeInfos.getサービス種類情報(サービス種類).短縮名称, 11, vbCrLf, False)
            End If
            d各欄の行数(2) = PointData.本文.Length
            PointList.Add(PointData)

            moji_利用者 = ""
            ' The user block, a label line plus the name and a blank line, is prefixed only when
            ' the cached user has a non-empty surname.
            If mCashManager.Get利用者情報(nc1.FK_利用者).Sei <> "" Then
                moji_利用者 = "【利用者】" + vbCrLf + mCashManager.Get利用者情報(nc1.FK_利用者).Sei + " " + mCashManager.Get利用者情報(nc1.FK_利用者).Mei + vbCrLf + vbCrLf
            Else
                moji_利用者 = ""
            End If


            PointData = New m印刷処理.c複数行 '内容
            ' Content wraps at 28, the widest setting, matching the widest column.
            PointData.本文 = m印刷処理.MakeSentence(moji_利用者 + nc1.内容, 28, vbCrLf, False)
            d各欄の行数(3) = PointData.本文.Length
            PointList.Add(PointData)


            '１項目の最大行を計算
            For Each kkk As Integer In d各欄の行数
                If kkk > k詳細行数 Then
                    k詳細行数 = kkk
                End If
            Next
            If k詳細行数 <= 3 Then
                k詳細行数 = 3
            Else
                k詳細行数 -= 1
            End If

            For Each d As m印刷処理.c複数行 In PointList
                ' Resizes both arrays of every column to the same bound, so all four columns of a
                ' record have equal height. Shorter columns gain empty entries.
                ReDim Preserve d.見出し(k詳細行数)
                ReDim Preserve d.本文(k詳細行数)
            Next
            PointListOfList.Add(PointList)
        Next

        'cPointListListを一覧の行数を基にページ毎に区切って複数作成
        '改行処理
        Dim ChangedListOfList As List(Of List(Of List(Of m印刷処理.c複数行))) = m印刷処理.ChangePageList(PointListOfList, 60, 60, True)

        ' The printable width is passed on to header, body and footer as the page width.
        Dim PageWidth As Short = m印刷処理.PrintableSize.Width
        Dim pdList As New List(Of c印刷_Cell) 'セルの定義
        Dim PrintRefTop As Integer = 0
        Dim pagecnt As Integer = 0
        Dim GyoKaisu As Integer
        ' Each page starts a fresh cell list with RefTop reset. The header then moves RefTop below
        ' the column headings, and each record moves it further down.
        For Each l1 As List(Of List(Of m印刷処理.c複数行)) In ChangedListOfList
            pagecnt += 1
            PrintRefTop = 0
            GyoKaisu = 0
            pdList = New List(Of c印刷_Cell)
            PrintKeikakusyoTateHeader(pagecnt, pdList, PrintRefTop, PageWidth)
            For Each l21 As List(Of m印刷処理.c複数行) In l1
                GyoKaisu += 1
                PrintKeikakusyoTateBody(pdList, PrintRefTop, l21, GyoKaisu, pagecnt, PageWidth)
            Next
            ' The count is read before the page is added, so the footer prints count+1. An empty
            ' list therefore gives page 1.
            PrintKeikakusyoTateFooter(arg印刷事業所名称, pdList, PrintDataListOfList.Count, PageWidth)
            PrintDataListOfList.Add(pdList)
        Next

    End Sub


    ''' <summary>
    ''' Builds the title, print date, target-date and creator fields with underlines, and the four
    ''' column headings, each with a tall frame beneath. It returns through RefTop the y position
    ''' where the first record row starts.
    ''' </summary>
    Private Sub PrintKeikakusyoTateHeader(PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, printWidth As Integer)

        '印刷セル作成
        Dim TopTabel左位置 As Integer = 10
        Dim centerLine As Integer
        Dim printtop As Integer = 30
        Dim pdFont(0) As String
        Dim bkColor As Long = RGB(212, 212, 212)
        Dim ec As c印刷_Cell

        '印刷　報告連絡一覧
        ec = New c印刷_Cell
        pdList.Add(ec)
        With ec
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 15
            .FontBold = True
            .Text1 = "報告連絡一覧"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右上玉城
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上下中央
            .NoFrame = True 'TRUE'まず枠なし
            .left = 0
            .top = 70
            .height = 0
            .width = printWidth
        End With

        '印刷日
        ec = New c印刷_Cell
        pdList.Add(ec)
        With ec
            .NoFrame = True 'TRUE'まず枠なし
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            ' If 作成年月日 is a null date, no print-date text is set.
            If FCLib.mAdo.isNullDate(作成年月日) = False Then
                .Text1 = "印刷日：" + FCLib.fc.d日付関係.和暦YMD(作成年月日, False)
            End If
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右上玉城
            .width = 570
            .left = printWidth - .width
            .top = 0
            .height = 50
        End With

        '対象年月日
        ec = New c印刷_Cell
        pdList.Add(ec)
        Dim ecT As c印刷_Cell
        With ec
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "対象年月日"
            .NoFrame = True 'TRUE'まず枠なし
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上下中央
            .left = 40
            ' top becomes 30+120 = 150, and that value is kept in printtop for the fields and
            ' underlines that follow. left 40 is kept as the table's left edge.
            .top = printtop + 120
            .width = 630
            TopTabel左位置 = .left
            centerLine = .width
            printtop = .top
        End With
        ' Keeps the label cell so the underline can later be copied from its position and width.
        ecT = ec
        ' Each CellCopy call passes pdList, and the copies are used as page cells. This one
        ' becomes the date value at left 40+240 = 280.
        ec = ec.CellCopy(ec, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With ec
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            ' A null target date prints a blank era-style placeholder instead of a date.
            If FCLib.mAdo.isNullDate(対象年月日) Then
                .Text1 = "　　　年　　月　　日"
            Else
                .Text1 = FCLib.fc.d日付関係.和暦YMD(対象年月日, False)
            End If
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .left = .left + 240
            .width = 0
        End With
        ' A further empty cell is placed at 280+330 = 610.
        ec = ec.CellCopy(ec, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With ec
            .Fontsize = 11
            .FontBold = False
            .Text1 = ""
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .left = .left + 330
        End With

        ' The copy of the label becomes a bold line (FrameBold 4) at top 156 with height 0. It
        ' spans the label's 630 width from x 40, underlining the date field.
        ec = ec.CellCopy(ecT, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With ec
            .AttrLine = True
            .FrameBold = 4
            .top = printtop + 6
            .height = 0
        End With

        '印刷　作成者
        ec = New c印刷_Cell
        pdList.Add(ec)
        With ec
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = "作成者　氏名"
            .NoFrame = True 'TRUE'まず枠なし
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上下中央
            ' The creator label starts at 40+740 = 780 on the same top as the date field.
            .left = TopTabel左位置 + 740
            .width = 1200
            .top = printtop
        End With


        ecT = ec
        ec = ec.CellCopy(ec, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With ec
            .Fontsize = 11
            .Text1 = 計画作成者
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            ' The creator name is drawn 400 to the right, at 1180.
            .left = .left + 400
            .width = 0
        End With
        ec = ec.CellCopy(ecT, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With ec
            .AttrLine = True
            .FrameBold = 4
            ' The underline runs from 780 to the page's right edge.
            .width = printWidth - .left
            .top = printtop + 6
            .height = 0
        End With

        '時刻
        ec = New c印刷_Cell
        pdList.Add(ec)
        With ec
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "時刻"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右上玉城
            .width = Tate年月日width
            .left = 0
            ' The headings sit at top 206 with height 50, which is why RefTop becomes 256 below.
            .top = 206
            .height = 50
        End With

        ' A frame 2400 high is copied straight below each heading, outlining the column's body
        ' area above the footer at 2700.
        ecT = ec.CellCopy(ec, pdList, FCLib.en.印刷セル_コピー方向.真下, 1)
        With ecT
            .height = 2400
        End With

        '報告者
        ec = ec.CellCopy(ec, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With ec
            .Text1 = "報告者"
            .width = Tate時刻width
        End With
        ecT = ec.CellCopy(ec, pdList, FCLib.en.印刷セル_コピー方向.真下, 1)
        With ecT
            .height = 2400
        End With

        '分類
        ec = ec.CellCopy(ec, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With ec
            .Text1 = "分類"
            .width = Tate分類width
        End With
        ecT = ec.CellCopy(ec, pdList, FCLib.en.印刷セル_コピー方向.真下, 1)
        With ecT
            .height = 2400
        End With

        '内容
        ec = ec.CellCopy(ec, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With ec
            .Text1 = "内　　　容"
            .width = Tate内容width
        End With
        ' 206+50 = 256, the y position of the first record row.
        RefTop = ec.top + ec.height

        ecT = ec.CellCopy(ec, pdList, FCLib.en.印刷セル_コピー方向.真下, 1)
        With ecT
            .height = 2400 '※
        End With
    End Sub

    ''' <summary>
    ''' StrList must hold at least four columns, in the order they were added in Print報告連絡: time,
    ''' reporter, category, content. Each column gets a framed cell plus frameless 40-high text
    ''' cells.
    ''' </summary>
    Private Sub PrintKeikakusyoTateBody(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, StrList As List(Of m印刷処理.c複数行), GyoKaisu As Integer, PageNo As Integer, printWidth As Integer)
        Dim ec As c印刷_Cell
        Dim ecT As c印刷_Cell
        Dim ecCol As c印刷_Cell

        Dim lc As m印刷処理.c複数行
        lc = StrList(0)
        Dim rc As m印刷処理.c複数行
        rc = StrList(1)
        Dim Cc As m印刷処理.c複数行
        Cc = StrList(2)
        Dim C2 As m印刷処理.c複数行
        C2 = StrList(3)
        Dim StartTop As Integer = RefTop
        Dim gy As Integer

        ec = New c印刷_Cell
        pdList.Add(ec)

        '時刻
        With ec
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .top = RefTop
            .left = 0
            ' Each line is 40 high, so a record with a bound of 3 gets a frame 120 high.
            .height = lc.行数 * 40
            .width = Tate年月日width
            If lc.強調表示 Then
                .FontBold = True
                .FrameBold = 5
            End If
        End With
        ' RefTop advances by the time column's frame height alone. The padding in Print報告連絡 keeps
        ' the other columns the same height.
        RefTop = ec.top + ec.height
        ' Keeps the time frame so the next column is copied from the frame, not from a text cell,
        ' and inherits its top and height.
        ecT = ec
        ec = ec.CellCopy(ec, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        ' Text starts at index 1. An array with fewer than two entries produces a frame only.
        If lc.本文.Length >= 2 Then
            With ec
                .NoFrame = True
                .height = 40
                .Text1 = lc.本文(1)
                If lc.強調表示 Then
                    .FontBold = True
                End If
            End With
            ' Each following line is copied straight below the previous one, stacking 40-high rows
            ' down to the column's own line count.
            For gy = 2 To lc.行数
                ec = ec.CellCopy(ec, pdList, FCLib.en.印刷セル_コピー方向.真下, 1)
                With ec
                    .Text1 = lc.本文(gy)
                    If lc.強調表示 Then
                        .FontBold = True
                    End If
                End With
            Next
        End If

        '作成者
        ecCol = ecT.CellCopy(ecT, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With ecCol
            .width = Tate時刻width
            ' Emphasis thickens the frame to 5 and bolds the text, the same treatment each column
            ' gets.
            If rc.強調表示 Then
                .FontBold = True
                .FrameBold = 5
            End If
        End With
        If rc.本文.Length >= 2 Then
            ec = ecCol.CellCopy(ecCol, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With ec
                .NoFrame = True
                .height = 40
                .Text1 = rc.本文(1)
                If rc.強調表示 Then
                    .FontBold = True
                End If
            End With
            For gy = 2 To rc.行数
                ec = ec.CellCopy(ec, pdList, FCLib.en.印刷セル_コピー方向.真下, 1)
                With ec
                    .Text1 = rc.本文(gy)
                    If rc.強調表示 Then
                        .FontBold = True
                    End If
                End With
            Next
        End If

        '分類
        ecCol = ecCol.CellCopy(ecCol, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With ecCol
            .width = Tate分類width
            If Cc.強調表示 Then
                .FontBold = True
                .FrameBold = 5
            End If
        End With
        ' The same text stacking as the time column, using the category's own line count.
        If Cc.本文.Length >= 2 Then
            ec = ecCol.CellCopy(ecCol, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With ec
                .NoFrame = True
                .height = 40
                .Text1 = Cc.本文(1)
                If Cc.強調表示 Then
                    .FontBold = True
                End If
            End With
            For gy = 2 To Cc.行数
                ec = ec.CellCopy(ec, pdList, FCLib.en.印刷セル_コピー方向.真下, 1)
                With ec
                    .Text1 = Cc.本文(gy)
                    If Cc.強調表示 Then
                        .FontBold = True
                    End If
                End With
            Next
        End If

        '内容
        ecCol = ecCol.CellCopy(ecCol, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With ecCol
            .width = Tate内容width
            If C2.強調表示 Then
                .FontBold = True
                .FrameBold = 5
            End If
        End With
        ' The content column stacks its text lines the same way.
        If C2.本文.Length >= 2 Then
            ec = ecCol.CellCopy(ecCol, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With ec
                .NoFrame = True
                .height = 40
                .Text1 = C2.本文(1)
                If C2.強調表示 Then
                    .FontBold = True
                End If
            End With
            For gy = 2 To C2.行数
                ec = ec.CellCopy(ec, pdList, FCLib.en.印刷セル_コピー方向.真下, 1)
                With ec
                    .Text1 = C2.本文(gy)
                    If C2.強調表示 Then
                        .FontBold = True
                    End If
                End With
            Next
        End If

    End Sub

    ''' <summary>
    ''' Places the facility name centered across the full width at top 2700. The page number goes
    ''' right-aligned at 2750, just below the 2400-high column frames.
    ''' </summary>
    Private Sub PrintKeikakusyoTateFooter(arg印刷事業所名称 As String, ByRef pdList As List(Of c印刷_Cell), PageCount As Integer, printWidth As Integer)
        Dim ec As c印刷_Cell
        '事業所名
        ec = New c印刷_Cell
        pdList.Add(ec)
        With ec
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = arg印刷事業所名称
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上下中央
            .left = 0
            .top = 2700
            .width = printWidth
        End With

        ec = New c印刷_Cell
        pdList.Add(ec)
        With ec
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            ' PageCount is the number of pages already in the list, so adding 1 gives this page's
            ' number.
            .Text1 = CStr(PageCount + 1)
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右上玉城
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上下中央
            .left = 0
            .top = 2750
            .width = printWidth
        End With
    End Sub
End Class
