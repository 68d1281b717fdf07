''' <summary>
''' Holds caution-note records for service users, reads and writes them through cAdo, and turns the
''' rows in 詳細行リスト into page-by-page lists of c印刷_Cell. Each public print method stores its mode
''' flags in fields and wraps every record's four columns into c複数行 line arrays padded to one common
''' height. It then lets m印刷処理.ChangePageList split the rows into pages, and for each page it calls
''' its Header, then a Body for each row, then the shared Footer. The Header must run first on each
''' page, because it sets the running top coordinate that every Body call reads and moves down.
''' </summary>
Public Class cデータ_利用者_注意事項
    Inherits cデータ_記録系クラス_基本
    Public 計画作成者 As String
    Public 作成年月日 As Date
    Public 利用者氏名 As String
    Public 指定_担当者ID As String
    Public 分類名 As String
    Public 印刷用事業所名 As String

    ''' <summary>
    ''' Mode flags copied from the print method arguments; the Print注意事項 Header and Body read these
    ''' fields instead of taking parameters, so their values come from the most recent print call.
    ''' </summary>
    Private mPrintRiyosyaIsAll As Boolean = False
    Private mPrintBunreiSitei As Boolean = False
    ''' <summary>
    ''' Column widths in print units: the Tate set (300+240+330+940 = 1810) is used by Print注意事項,
    ''' and the Sitei set (270+350+940+260 = 1820) by Print注意事項_すべてかつ分類指定. A heading and the body
    ''' cells under it must use the same width, or the row frames will not line up with the heading
    ''' frames.
    ''' </summary>
    Private Tate年月日width As Integer = 300
    Private Tate報告者width As Integer = 240
    Private Tate分類width As Integer = 330
    Private Tate内容width As Integer = 940
    Private Sitei利用者width As Integer = 270
    Private Sitei年月日width As Integer = 350
    Private Sitei内容width As Integer = 940
    Private Sitei報告者width As Integer = 260
    ''' <summary>
    ''' The base class fills the shared fields first; this override then adds 区分 and the 内容 text,
    ''' which is passed through FCLib's DecodeChar before it is stored on the record.
    ''' </summary>
    Public Overrides Function InvokeLoadInf(ByRef adoobj As FCLib.cAdo, n As Integer) As c記録系_基本
        Dim a As c記録系_基本 = MyBase.InvokeLoadInf(adoobj, n)
        a.区分 = adoobj.GetString("区分")
        a.内容 = FCLib.fc.s文字関係.DecodeChar(adoobj.GetString("内容"), True)
        Return a
    End Function
    ''' <summary>
    ''' Writes all eight columns itself and does not call the base save, so any new stored column
    ''' has to be added here.
    ''' </summary>
    Public Overrides Sub InvokeSaveInf(ByRef adoobj As FCLib.cAdo, DataS As c記録系_基本)
        adoobj.SetString("FK_利用者", DataS.FK_利用者)
        adoobj.SetString("姓名", DataS.姓名)
        adoobj.SetInt("Seq番号", DataS.Seq番号)
        adoobj.SetDate("年月日", DataS.年月日)
        adoobj.SetString("分類", DataS.分類)
        adoobj.SetString("報告者", DataS.報告者)
        adoobj.SetString("区分", DataS.区分)
        adoobj.SetString("内容", DataS.内容)

    End Sub
    ''' <summary>
    ''' MyBase.GetType is the ordinary Object.GetType, so this returns the runtime type of the
    ''' instance, not the type of the base class.
    ''' </summary>
    Public Overrides Function GetDataClassType() As System.Type
        Return MyBase.GetType
    End Function
    ''' <summary>
    ''' RiyosyaIsAll with BunreiSitei puts the user's name in the first column; RiyosyaIsAll alone
    ''' keeps the category there and prefixes each content with the user's name; with neither flag,
    ''' the page gets the single-user name heading. New pages are appended to PrintDataListOfList
    ''' after any pages already in it.
    ''' </summary>
    Public Sub Print注意事項(printType As Integer, ByRef PrintDataListOfList As List(Of List(Of c印刷_Cell)), Optional ByRef RiyosyaIsAll As Boolean = False, Optional ByRef BunreiSitei As Boolean = False)
        mPrintRiyosyaIsAll = RiyosyaIsAll
        mPrintBunreiSitei = BunreiSitei
        Dim ListOfListOfList_複数行 As New List(Of List(Of m印刷処理.c複数行))
        Dim ListOfList_複数行 As New List(Of m印刷処理.c複数行)
        Dim css_固定 As m印刷処理.c複数行
        css_固定 = New m印刷処理.c複数行
        '印刷可能な情報を複数行印刷用リストに設定
        Dim maxline As Integer = 0
        Dim pgcnt As Integer
        Dim PqDLlist As List(Of List(Of List(Of m印刷処理.c複数行)))
        Dim PdList As List(Of c印刷_Cell)
        Dim PrintableWidth As Short
        Dim ypoint As Integer
        Dim LineCount_TmpMax As Integer
        For Each p As c記録系_基本 In 詳細行リスト

            ' An empty 指定_担当者ID prints every record; otherwise only records whose user's
            ' TantosyaId equals it. OrElse skips the cache lookup when no staff ID is given.
            If 指定_担当者ID = "" OrElse 指定_担当者ID = mCashManager.Get利用者情報(p.FK_利用者).TantosyaId Then

                ' Only slots 0 to 3 are filled below; the rest stay 0, so they never raise the
                ' maximum.
                Const ColCount As Integer = 7
                Dim ColLenList As Integer() = New Integer(ColCount - 1) {}
                Dim countmax As Integer = 0

                ' New objects for each record, because each record's column list is kept in
                ' ListOfListOfList_複数行; reusing one object would make all rows share the same
                ' text.
                ListOfList_複数行 = New List(Of m印刷処理.c複数行)
                css_固定 = New m印刷処理.c複数行

                ' The first column shows the user's name (wrapped at 15) only when both flags are
                ' set; otherwise it shows the record's category, wrapped at 9.
                If mPrintRiyosyaIsAll And mPrintBunreiSitei Then
                    css_固定.本文 = m印刷処理.MakeSentence(mCashManager.Get利用者情報(p.FK_利用者).simei, 15, vbCrLf, False)
                Else
                    css_固定.本文 = m印刷処理.MakeSentence(p.分類, 9, vbCrLf, True)
                End If

                ' The line count is taken from the array MakeSentence returned, before any
                ' resizing; the arrays are resized again to the common height further down.
                ColLenList(0) = css_固定.本文.Length
                ReDim Preserve css_固定.見出し(css_固定.行数)
                ReDim Preserve css_固定.本文(css_固定.行数)
                ListOfList_複数行.Add(css_固定)

                css_固定 = New m印刷処理.c複数行
                ' A missing surname becomes an empty string. A three-character surname gets two
                ' ideographic spaces (U+3000), making five characters to match the width 5 given
                ' to MakeSentence; any other surname gets one half-width space before the given
                ' name.
                Dim 報告者 As String = mCashManager.Get職員情報(p.報告者).Sei
                If 報告者 Is Nothing Then 報告者 = ""
                If 報告者.Length = 3 Then
                    報告者 = 報告者 & ChrW(12288) & ChrW(12288)
                Else
                    報告者 = 報告者 & " "
                End If

                Dim Tmp As String = 報告者 & mCashManager.Get職員情報(p.報告者).Mei

                css_固定.本文 = m印刷処理.MakeSentence(Tmp, 5, vbCrLf, False)
                ColLenList(1) = css_固定.本文.Length
                ReDim Preserve css_固定.見出し(css_固定.行数)
                ReDim Preserve css_固定.本文(css_固定.行数)
                ListOfList_複数行.Add(css_固定)

                ' A non-empty 区分 is appended to the Japanese-era date after a colon, so that
                ' column carries both parts of its 年月日・重要度 heading.
                Dim ku As String = ""
                If p.区分 <> "" Then
                    ku = ":" & p.区分
                End If

                css_固定 = New m印刷処理.c複数行
                css_固定.本文 = m印刷処理.MakeSentence(FCLib.fc.d日付関係.和暦YMD(p.年月日, False) & ku, 13, vbCrLf, False)
                ColLenList(2) = css_固定.本文.Length
                ReDim Preserve css_固定.見出し(css_固定.行数)
                ReDim Preserve css_固定.本文(css_固定.行数)
                ListOfList_複数行.Add(css_固定)

                Dim Str As String = p.内容

                ' With all users but the category in the first column, no column names the user,
                ' so the content starts with 【name 様】 and a blank line.
                If mPrintRiyosyaIsAll And Not mPrintBunreiSitei Then
                    Str = "【" & mCashManager.Get利用者情報(p.FK_利用者).simei & " 様】" & vbCrLf & vbCrLf & Str
                End If

                css_固定 = New m印刷処理.c複数行
                css_固定.本文 = m印刷処理.MakeSentence(Str, 28, vbCrLf, False)
                ColLenList(3) = css_固定.本文.Length
                ReDim Preserve css_固定.見出し(css_固定.行数)
                ReDim Preserve css_固定.本文(css_固定.行数)
                ListOfList_複数行.Add(css_固定)


                For Each v As Integer In ColLenList
                    If v > countmax Then
                        countmax = v
                    End If
                Next

                For Each x As m印刷処理.c複数行 In ListOfList_複数行
                    x.行数 = countmax - 1
                Next

                ' ReDim Preserve pads the shorter columns with Nothing up to the same bound, so
                ' Body can index every column up to 行数 without going out of range.
                For Each x As m印刷処理.c複数行 In ListOfList_複数行
                    ReDim Preserve x.見出し(countmax - 1)
                    ReDim Preserve x.本文(countmax - 1)
                Next

                ListOfListOfList_複数行.Add(ListOfList_複数行)
            End If
        Next

        ' Splits the record rows into pages; the result is a list of pages, each a list of rows,
        ' each row the four-column list built above.
        PqDLlist = m印刷処理.ChangePageList(ListOfListOfList_複数行, 60, 60, True)

        PrintableWidth = m印刷処理.PrintableSize.Width
        PdList = New List(Of c印刷_Cell)
        ypoint = 0
        pgcnt = 0
        ' Each page starts with a new cell list and ypoint reset to 0. The Header sets ypoint to
        ' the bottom of the column headings, and each Body call moves it down by that row's
        ' height.
        For Each p As List(Of List(Of m印刷処理.c複数行)) In PqDLlist
            pgcnt += 1
            ypoint = 0
            LineCount_TmpMax = 0
            PdList = New List(Of c印刷_Cell)
            Print注意事項Header(printType, pgcnt, PdList, ypoint, PrintableWidth)
            For Each Strcol As List(Of m印刷処理.c複数行) In p
                LineCount_TmpMax += 1
                Print注意事項Body(printType, PdList, ypoint, Strcol, LineCount_TmpMax, pgcnt, PrintableWidth)
            Next
            ' PrintDataListOfList.Count is read before this page is added, so page numbers
            ' continue from the caller's list: with 3 pages already in it, the first page here
            ' shows 4.
            Print注意事項Footer(printType, PdList, PrintDataListOfList.Count, PrintableWidth)
            PrintDataListOfList.Add(PdList)
        Next
    End Sub
    ''' <summary>
    ''' Places a 570-wide centred box at the top right, ending at the printable width. Text1 is set
    ''' only when isNullDate says 作成年月日 is not a null date; otherwise the box prints no text.
    ''' </summary>
    Private Sub Print注意事項Part印刷日(ByRef pdList As List(Of c印刷_Cell), printWidth As Integer)
        Dim p As New c印刷_Cell
        pdList.Add(p)
        With p
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            If FCLib.mAdo.isNullDate(作成年月日) = False Then .Text1 = "印刷日：" & FCLib.fc.d日付関係.和暦YMD(作成年月日, False)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 570
            .left = printWidth - .width
            .top = 0
            .height = 50
        End With
    End Sub
    ''' <summary>
    ''' Lays out the fixed part of a page: the title, the print date, an optional staff name, the
    ''' name block for a single user, and four column headings, each with a tall frame copied below
    ''' it.
    ''' </summary>
    Private Sub Print注意事項Header(printType As Integer, PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, printWidth As Integer)
        Dim ChoboItemLineH As Integer = 10
        Dim ChoboItemHeight As Integer = 30
        '罫線色
        Dim emptyRow(1 - 1) As String
        Dim LineColor As Long = RGB(212, 212, 212)
        Dim p As c印刷_Cell
        Dim W As Integer


        'タイトル行
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 15
            .FontBold = True
            ' The title text and its top depend on the flags: top 140 for any all-users page, and
            ' 70 for a single user.
            If mPrintBunreiSitei And mPrintRiyosyaIsAll Then
                .Text1 = "利用者" & 分類名 & "(注意事項)一覧"
                .top = 140
            Else
                .Text1 = "利用者注意事項一覧"
                If mPrintRiyosyaIsAll Then
                    .top = 140
                Else
                    .top = 70
                End If
            End If
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.下揃え
            .NoFrame = True
            .left = 0
            .height = 0
            .width = printWidth
        End With

        Print注意事項Part印刷日(pdList, printWidth)

        ' The staff line appears only when the records were filtered by staff; it sits at left
        ' 1400, top 150 and uses the Sitei利用者width width.
        If 指定_担当者ID <> "" Then
            p = New c印刷_Cell
            pdList.Add(p)
            With p
                .NoFrame = True
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = False
                .Text1 = "担当者：" & mCashManager.Get職員情報(指定_担当者ID).氏名
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .width = Sitei利用者width
                .left = 1400
                .top = 150
                .height = 50
            End With
        End If

        If Not mPrintRiyosyaIsAll Then
            p = New c印刷_Cell
            pdList.Add(p)
            With p
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = False
                If mPrintRiyosyaIsAll Then
                    .Text1 = "分類"
                Else
                    .Text1 = "利用者名"
                End If
                .NoFrame = True
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左ぞろえ
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.下揃え
                .left = 40
                .top = 150
                .width = 630

                ' The label's left, width and top are kept in these locals; only the top is read
                ' again later, to place the underline.
                ChoboItemLineH = .left
                W = .width
                ChoboItemHeight = .top
            End With

            ' c1 keeps the label cell, so the underline at the end is copied from the label and
            ' not from the shifted name cells.
            Dim c1 As c印刷_Cell = p
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.なし, 1)
            With p
                ' Names longer than 8 characters print at size 8 on two lines. The split comes
                ' after the first half-width space, which stays at the end of Text1, or after the
                ' 8th character when there is no space. For example, a 10-character name with no
                ' space gives 8 characters, then 2.
                If Len(利用者氏名) > 8 Then
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 8
                Else
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 11
                End If
                If mPrintRiyosyaIsAll Then
                    .Text1 = 分類名
                Else
                    .Text1 = 利用者氏名
                    If Len(利用者氏名) > 8 Then
                        Dim pos As Integer
                        If InStr(利用者氏名, " ") > 0 Then
                            pos = InStr(利用者氏名, " ")
                        Else
                            pos = 8
                        End If
                        .Text1 = Mid(利用者氏名, 1, pos)
                        .Text2 = Mid(利用者氏名, pos + 1)
                    End If
                End If
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左ぞろえ
                ' The name and 様 cells have width 0 and are placed by offset from the cell they
                ' were copied from: the name 240 right of the label, and 様 a further 330.
                .left = .left + 240
                .width = 0
            End With
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.なし, 1)
            With p
                .Fontsize = 11
                .FontBold = False
                If Not mPrintRiyosyaIsAll Then
                    .Text1 = "様"
                End If
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左ぞろえ
                .left = .left + 330
            End With

            ' The underline is a zero-height copy of the label with AttrLine and FrameBold 4,
            ' placed 6 units below the label's top (150 + 6 = 156) and spanning the label's 630
            ' width.
            p = p.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.なし, 1)
            With p
                .AttrLine = True
                .FrameBold = 4
                .top = ChoboItemHeight + 6
                .height = 0
            End With
        End If


        'カラム部分
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False

            ' Headings start at top 206 and are 50 high. Each one gets a 下へコピー copy of height 2400
            ' that forms that column's frame down the page.
            If mPrintRiyosyaIsAll And mPrintBunreiSitei Then
                .Text1 = "利用者"
            Else
                .Text1 = "分類"
            End If
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = Tate年月日width
            .left = 0
            .top = 206
            .height = 50

        End With

        Dim r As c印刷_Cell = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下へコピー, 1)
        With r
            .height = 2400
        End With
        p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
        With p
            .Text1 = "報告者"
            .width = Tate報告者width
        End With

        r = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下へコピー, 1)
        With r
            .height = 2400
        End With

        p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
        With p
            .Text1 = "年月日・重要度"
            .width = Tate分類width
        End With

        r = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下へコピー, 1)
        With r
            .height = 2400
        End With

        p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
        With p
            .Text1 = "内　　　容"
            If mPrintRiyosyaIsAll And Not mPrintBunreiSitei Then
                .Text1 = "【利用者名】・" & .Text1
            End If
            .width = Tate内容width
        End With
        ' RefTop is taken from the last heading cell, 206 + 50 = 256, which is where the first
        ' body row starts.
        RefTop = p.top + p.height

        r = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下へコピー, 1)
        With r
            .height = 2400
        End With

    End Sub
    ''' <summary>
    ''' Draws one record row at RefTop. Each column gets a framed cell whose height is the first
    ''' column's 行数 times 40, which equals every column's after the padding. Inside it go unframed
    ''' 40-high text cells, one for each line from 本文(1) to 本文(行数). RefTop then moves to the row's
    ''' bottom so the next call stacks below.
    ''' </summary>
    Private Sub Print注意事項Body(printType As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, StrList As List(Of m印刷処理.c複数行), GyoKaisu As Integer, PageNo As Integer, printWidth As Integer)
        Dim x As Integer
        Dim y As Integer = RefTop
        Dim shimei As m印刷処理.c複数行 = StrList(0)
        Dim fun As m印刷処理.c複数行 = StrList(1)
        Dim kubun As m印刷処理.c複数行 = StrList(2)
        Dim naiyou As m印刷処理.c複数行 = StrList(3)

        'フレームの設定と空白データ(1行目にデータがある場合)
        Dim p As New c印刷_Cell

        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左ぞろえ
            .top = RefTop
            ' x is never assigned, so it stays 0 and the first column starts at left 0.
            .left = x
            .height = shimei.行数 * 40
            .width = Tate年月日width
        End With
        RefTop = p.top + p.height

        ' The first text cell is copied with no direction, so it takes the frame's position; each
        ' later line is copied downward from the previous text cell.
        Dim r As c印刷_Cell = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.なし, 1)
        With r
            .NoFrame = True
            .height = 40
            .Text1 = shimei.本文(1)
        End With
        Dim startLin As Integer = 2
        For i As Integer = startLin To shimei.行数
            r = r.CellCopy(r, pdList, FCLib.en.印刷セル_コピー方向.下へコピー, 1)
            With r
                .Text1 = shimei.本文(i)
            End With
        Next


        ' Each next column's frame is copied rightward from the previous frame, not from a text
        ' cell, so it keeps the row's top and height and only the width changes.
        p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
        With p
            .width = Tate報告者width
        End With

        r = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.なし, 1)
        With r
            .NoFrame = True
            .height = 40
            .Text1 = fun.本文(1)
        End With
        startLin = 2
        For i As Integer = startLin To fun.行数
            r = r.CellCopy(r, pdList, FCLib.en.印刷セル_コピー方向.下へコピー, 1)
            With r
                .Text1 = fun.本文(i)
            End With
        Next

        p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
        With p
            .width = Tate分類width
        End With

        r = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.なし, 1)
        With r
            .NoFrame = True
            .height = 40
            .Text1 = kubun.本文(1)
        End With
        startLin = 2
        For i As Integer = startLin To kubun.行数
            r = r.CellCopy(r, pdList, FCLib.en.印刷セル_コピー方向.下へコピー, 1)
            With r
                .Text1 = kubun.本文(i)
            End With
        Next

        p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
        With p
            .width = Tate内容width
        End With

        r = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.なし, 1)
        With r
            .NoFrame = True
            .height = 40
            .Text1 = naiyou.本文(1)
        End With
        startLin = 2
        For i As Integer = startLin To naiyou.行数
            r = r.CellCopy(r, pdList, FCLib.en.印刷セル_コピー方向.下へコピー, 1)
            With r
                .Text1 = naiyou.本文(i)
            End With
        Next
    End Sub
    ''' <summary>
    ''' Puts the office name at top 2700 and the page number PageCount + 1 at 2750, both spanning
    ''' the printable width; PageCount is the number of pages already in the caller's list.
    ''' </summary>
    Private Sub Print注意事項Footer(printType As Integer, ByRef pdList As List(Of c印刷_Cell), PageCount As Integer, printWidth As Integer)
        '事業所名
        Dim p As New c印刷_Cell
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = 印刷用事業所名
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左ぞろえ
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.下揃え
            .left = 0
            .top = 2700
            .width = printWidth
        End With

        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = CStr(PageCount + 1)
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.下揃え
            .left = 0
            .top = 2750
            .width = printWidth
        End With
    End Sub
    ''' <summary>
    ''' A layout whose columns are user name, date, content and reporter, with its own header and
    ''' body. It uses the same staff filter, the same padding to the tallest column and the same
    ''' paging as Print注意事項.
    ''' </summary>
    Public Sub Print注意事項_すべてかつ分類指定(printType As Integer, ByRef PrintDataListOfList As List(Of List(Of c印刷_Cell)), Optional ByRef RiyosyaIsAll As Boolean = False, Optional ByRef BunreiSitei As Boolean = False)
        mPrintRiyosyaIsAll = RiyosyaIsAll
        mPrintBunreiSitei = BunreiSitei
        Dim ListOfListOfList_複数行 As New List(Of List(Of m印刷処理.c複数行))
        Dim ListOfList_複数行 As New List(Of m印刷処理.c複数行)
        Dim css_固定 As m印刷処理.c複数行
        css_固定 = New m印刷処理.c複数行
        '印刷可能な情報を複数行印刷用リストに設定
        Dim maxline As Integer = 0
        Dim pgcnt As Integer
        Dim PqDLlist As List(Of List(Of List(Of m印刷処理.c複数行)))
        Dim PdList As List(Of c印刷_Cell)
        Dim PrintableWidth As Short
        Dim ypoint As Integer
        Dim LineCount_TmpMax As Integer
        For Each p As c記録系_基本 In 詳細行リスト
            If 指定_担当者ID = "" OrElse 指定_担当者ID = mCashManager.Get利用者情報(p.FK_利用者).TantosyaId Then

                Const ColCount As Integer = 4
                Dim ColLenList As Integer() = New Integer(ColCount - 1) {}
                Dim countmax As Integer = 0

                ListOfList_複数行 = New List(Of m印刷処理.c複数行)
                css_固定 = New m印刷処理.c複数行


                ' The name with " 様" is wrapped at 8. The column order built here (name, date,
                ' content, reporter) is the order in which the Body reads StrList by index.
                css_固定.本文 = m印刷処理.MakeSentence(mCashManager.Get利用者情報(p.FK_利用者).simei & " 様", 8, vbCrLf, True)
                ColLenList(0) = css_固定.本文.Length
                ReDim Preserve css_固定.見出し(css_固定.行数)
                ReDim Preserve css_固定.本文(css_固定.行数)
                ListOfList_複数行.Add(css_固定)

                Dim ku As String = ""
                If p.区分 <> "" Then
                    ku = ":" & p.区分
                End If

                css_固定 = New m印刷処理.c複数行
                css_固定.本文 = m印刷処理.MakeSentence(FCLib.fc.d日付関係.和暦YMD(p.年月日, False) & ku, 13, vbCrLf, False)
                ColLenList(1) = css_固定.本文.Length
                ReDim Preserve css_固定.見出し(css_固定.行数)
                ReDim Preserve css_固定.本文(css_固定.行数)
                ListOfList_複数行.Add(css_固定)

                css_固定 = New m印刷処理.c複数行
                css_固定.本文 = m印刷処理.MakeSentence(p.内容, 28, vbCrLf, False)
                ColLenList(2) = css_固定.本文.Length
                ReDim Preserve css_固定.見出し(css_固定.行数)
                ReDim Preserve css_固定.本文(css_固定.行数)
                ListOfList_複数行.Add(css_固定)


                css_固定 = New m印刷処理.c複数行

                ' The reporter name is padded the same way as in Print注意事項: two ideographic spaces
                ' after a three-character surname, otherwise one half-width space.
                Dim 報告者 As String = mCashManager.Get職員情報(p.報告者).Sei
                If 報告者 Is Nothing Then 報告者 = ""
                If 報告者.Length = 3 Then
                    報告者 = 報告者 & ChrW(12288) & ChrW(12288)
                Else
                    報告者 = 報告者 & " "
                End If

                Dim Tmp As String = 報告者 & mCashManager.Get職員情報(p.報告者).Mei
                css_固定.本文 = m印刷処理.MakeSentence(Tmp, 5, vbCrLf, False)
                ColLenList(3) = css_固定.本文.Length
                ReDim Preserve css_固定.見出し(css_固定.行数)
                ReDim Preserve css_固定.本文(css_固定.行数)
                ListOfList_複数行.Add(css_固定)

                ' As in Print注意事項, the longest column sets 行数 = countmax - 1 for all four columns,
                ' and the arrays are padded to match.
                For Each v As Integer In ColLenList
                    If v > countmax Then
                        countmax = v
                    End If
                Next

                For Each x As m印刷処理.c複数行 In ListOfList_複数行
                    x.行数 = countmax - 1
                Next

                For Each x As m印刷処理.c複数行 In ListOfList_複数行
                    ReDim Preserve x.見出し(countmax - 1)
                    ReDim Preserve x.本文(countmax - 1)
                Next

                ListOfListOfList_複数行.Add(ListOfList_複数行)
            End If
        Next

        ' The same paging call as the other layout, so both layouts break pages on identical
        ' terms.
        PqDLlist = m印刷処理.ChangePageList(ListOfListOfList_複数行, 60, 60, True)

        PrintableWidth = m印刷処理.PrintableSize.Width
        PdList = New List(Of c印刷_Cell)
        ypoint = 0
        pgcnt = 0
        For Each p As List(Of List(Of m印刷処理.c複数行)) In PqDLlist
            pgcnt += 1
            ypoint = 0
            LineCount_TmpMax = 0
            PdList = New List(Of c印刷_Cell)
            Print注意事項_すべてかつ分類指定Header(printType, pgcnt, PdList, ypoint, PrintableWidth)
            For Each Strcol As List(Of m印刷処理.c複数行) In p
                LineCount_TmpMax += 1
                Print注意事項_すべてかつ分類指定Body(printType, PdList, ypoint, Strcol, LineCount_TmpMax, pgcnt, PrintableWidth)
            Next
            ' Page numbers continue from the caller's existing page count, exactly as in
            ' Print注意事項.
            Print注意事項Footer(printType, PdList, PrintDataListOfList.Count, PrintableWidth)
            PrintDataListOfList.Add(PdList)
        Next
    End Sub
    ''' <summary>
    ''' The title is 利用者 + 分類名 + 一覧 at top 140, with no user name block. The headings start at 206
    ''' as in the other layout, using the Sitei widths.
    ''' </summary>
    Private Sub Print注意事項_すべてかつ分類指定Header(printType As Integer, PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, printWidth As Integer)
        Dim ChoboItemLineH As Integer = 10
        Dim ChoboItemHeight As Integer = 30
        '罫線色
        Dim emptyRow(1 - 1) As String
        Dim LineColor As Long = RGB(212, 212, 212)
        Dim p As c印刷_Cell
        Dim W As Integer

        'タイトル行
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 15
            .FontBold = True
            .Text1 = "利用者" & 分類名 & "一覧"
            .top = 140
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.下揃え
            .NoFrame = True
            .left = 0
            .height = 0
            .width = printWidth
        End With

        Print注意事項Part印刷日(pdList, printWidth)

        If 指定_担当者ID <> "" Then
            p = New c印刷_Cell
            pdList.Add(p)
            With p
                .NoFrame = True
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = False
                .Text1 = "担当者：" & mCashManager.Get職員情報(指定_担当者ID).氏名
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .width = Sitei利用者width
                .left = 1400
                .top = 150
                .height = 50
            End With
        End If

        'カラム部分
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "利用者"

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = Sitei利用者width
            .left = 0
            .top = 206
            .height = 50

        End With

        ' Each heading again gets a 下へコピー copy of height 2400 that acts as the column frame.
        Dim r As c印刷_Cell = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下へコピー, 1)
        With r
            .height = 2400
        End With
        p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
        With p
            .Text1 = "年月日・重要度"
            .width = Sitei年月日width
        End With

        r = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下へコピー, 1)
        With r
            .height = 2400
        End With

        p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
        With p
            .Text1 = "内　　　容"
            .width = Sitei内容width
        End With

        r = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下へコピー, 1)
        With r
            .height = 2400
        End With

        p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
        With p
            .Text1 = "報告者"
            .width = Sitei報告者width
        End With
        ' The bottom of the last heading (206 + 50 = 256) becomes the top of the first body row.
        RefTop = p.top + p.height

        r = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下へコピー, 1)
        With r
            .height = 2400
        End With

    End Sub
    ''' <summary>
    ''' Draws a row the same way as Print注意事項Body but with the Sitei widths. By position, fun holds
    ''' the date, kubun the content and naiyou the reporter, matching the order in which the print
    ''' method built them.
    ''' </summary>
    Private Sub Print注意事項_すべてかつ分類指定Body(printType As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, StrList As List(Of m印刷処理.c複数行), GyoKaisu As Integer, PageNo As Integer, printWidth As Integer)
        Dim x As Integer
        Dim y As Integer = RefTop
        Dim shimei As m印刷処理.c複数行 = StrList(0)
        Dim fun As m印刷処理.c複数行 = StrList(1)
        Dim kubun As m印刷処理.c複数行 = StrList(2)
        Dim naiyou As m印刷処理.c複数行 = StrList(3)

        'フレームの設定と空白データ(1行目にデータがある場合)
        Dim p As New c印刷_Cell

        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左ぞろえ
            .top = RefTop
            .left = x
            .height = shimei.行数 * 40
            .width = Sitei利用者width
            ' When the first column's entry has 強調表示 set, the frame cell gets a bold font and
            ' FrameBold 5.
            If shimei.強調表示 Then
                .FontBold = True
                .FrameBold = 5
            End If
        End With
        RefTop = p.top + p.height

        Dim r As c印刷_Cell = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.なし, 1)
        With r
            .NoFrame = True
            .height = 40
            .Text1 = shimei.本文(1)
        End With
        Dim startLin As Integer = 2
        For i As Integer = startLin To shimei.行数
            r = r.CellCopy(r, pdList, FCLib.en.印刷セル_コピー方向.下へコピー, 1)
            With r
                .Text1 = shimei.本文(i)
            End With
        Next

        ' The next frame is copied rightward from the previous frame and given the date column's
        ' width; the text cells under it come from StrList(1).
        p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
        With p
            .width = Sitei年月日width
        End With

        r = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.なし, 1)
        With r
            .NoFrame = True
            .height = 40
            .Text1 = fun.本文(1)
        End With
        startLin = 2
        For i As Integer = startLin To fun.行数
            r = r.CellCopy(r, pdList, FCLib.en.印刷セル_コピー方向.下へコピー, 1)
            With r
                .Text1 = fun.本文(i)
            End With
        Next

        p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
        With p
            .width = Sitei内容width
        End With

        ' The content column's lines come from StrList(2), held in kubun.
        r = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.なし, 1)
        With r
            .NoFrame = True
            .height = 40
            .Text1 = kubun.本文(1)
        End With
        startLin = 2
        For i As Integer = startLin To kubun.行数
            r = r.CellCopy(r, pdList, FCLib.en.印刷セル_コピー方向.下へコピー, 1)
            With r
                .Text1 = kubun.本文(i)
            End With
        Next

        p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
        With p
            .width = Sitei報告者width
        End With

        ' The last column shows the reporter, from StrList(3) held in naiyou, with one 40-high
        ' cell per wrapped line.
        r = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.なし, 1)
        With r
            .NoFrame = True
            .height = 40
            .Text1 = naiyou.本文(1)
        End With
        startLin = 2
        For i As Integer = startLin To naiyou.行数
            r = r.CellCopy(r, pdList, FCLib.en.印刷セル_コピー方向.下へコピー, 1)
            With r
                .Text1 = naiyou.本文(i)
            End With
        Next

    End Sub
End Class
