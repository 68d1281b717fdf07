' Maps one progress-record row between database columns and a c記録系_基本 object, and lays out the
' record's detail lines as lists of c印刷_Cell for printing. InvokeLoadInf and InvokeSaveInf read
' and write matching column names through cAdo. The save path also stamps サービス名称 as 提供 and derives
' the photo key. Each print path turns every entry of 詳細行リスト into c複数行 line arrays, paginates them
' with m印刷処理.ChangePageList, and then calls its own header, body and footer helpers in that order.
' PrintKeikakusyoYoko puts two logical pages side by side on each sheet, while PrintKeikakusyoTate
' prints one page per sheet with four columns. The helpers share the column-width fields, which
' only the public print methods assign, and they pass the vertical position along through a ByRef
' top value.
Imports FirstCareV5
Imports FCLib
''' <summary>
''' Nothing in this class assigns 計画作成者, FK_利用者, 予防タイトル or 印刷用事業所名; the print routines only read
''' them. The landscape header is the only code that writes a header field, and it overwrites 利用者氏名.
''' </summary>
Public Class cデータ_提供_経過記録
    Inherits cデータ_記録系クラス_基本

    Public 計画作成者 As String
    Public 作成年月日 As Date
    Public 利用者氏名 As String
    Public FK_利用者 As String
    ''' <summary>
    ''' When True, the title is 介護予防経過記録 whatever fc.Is居住モード returns. When False, that mode chooses
    ''' between 経過記録 and 介護経過記録.
    ''' </summary>
    Public 予防タイトル As Boolean
    Public 印刷用事業所名 As String

    ''' <summary>
    ''' The landscape widths and left start are assigned only inside PrintKeikakusyoYoko (380, 900
    ''' and 100), before its header and body helpers run. Calling those helpers without that step
    ''' would lay out cells with zero widths and offsets.
    ''' </summary>
    Private Yoko年月日width As Integer
    Private Yoko内容width As Integer
    Private LeftYoko開始 As Integer

    ''' <summary>
    ''' The portrait widths are assigned only inside PrintKeikakusyoTate (300, 150, 380, 900 and
    ''' start 50). Tate時刻width is the width of the 場所 column, and the four columns span from 50 to
    ''' 50 + 300 + 150 + 380 + 900 = 1780.
    ''' </summary>
    Private Tate年月日width As Integer
    Private Tate時刻width As Integer
    Private Tate分類width As Integer
    Private Tate内容width As Integer
    Private LeftTate開始 As Integer


    ''' <summary>
    ''' The base class fills the common fields for row n first, and then this record type's extra
    ''' columns are copied onto the same object. The 支援経過内容 column is passed through DecodeChar on
    ''' its way into 内容.
    ''' </summary>
    Public Overrides Function InvokeLoadInf(ByRef adoobj As cAdo, n As Integer) As c記録系_基本
        Dim obj = MyBase.InvokeLoadInf(adoobj, n)

        'サービス計画項目
        obj.サービス名称 = adoobj.GetString("サービス名称")
        obj.内容 = FCLib.fc.s文字関係.DecodeChar(adoobj.GetString("支援経過内容"), True)
        obj.時刻 = adoobj.GetDate("時刻")

        obj.印刷オプション = adoobj.GetString("印刷オプション")
        obj.強調印字オプション = adoobj.GetString("強調印字オプション")
        obj.場所 = adoobj.GetString("場所")
        obj.写真バイナリキー = adoobj.GetString("写真バイナリキー")
        obj.写真あり = adoobj.GetString("写真あり")
        obj.情報公開 = adoobj.GetString("情報公開")
        obj.サービス種類 = adoobj.GetString("サービス種類")

        Return obj
    End Function

    ''' <summary>
    ''' Writes every column itself, including the key columns FK_利用者, 姓名 and Seq番号, and does not
    ''' call the base save. It also changes DataS by rewriting its 写真バイナリキー.
    ''' </summary>
    Public Overrides Sub InvokeSaveInf(ByRef adoobj As cAdo, DataS As c記録系_基本)

        adoobj.SetString("FK_利用者", DataS.FK_利用者)
        adoobj.SetString("姓名", DataS.姓名)
        adoobj.SetInt("Seq番号", DataS.Seq番号)

        ' Every row saved through this class gets サービス名称 = 提供, whatever DataS.サービス名称 holds.
        adoobj.SetString("サービス名称", "提供")

        'サービス計画項目
        adoobj.SetDate("年月日", DataS.年月日)
        adoobj.SetDate("時刻", DataS.時刻)
        adoobj.SetString("分類", DataS.分類)
        adoobj.SetString("報告者", DataS.報告者)

        adoobj.SetString("印刷オプション", DataS.印刷オプション)
        adoobj.SetString("強調印字オプション", DataS.強調印字オプション)
        adoobj.SetString("場所", DataS.場所)
        adoobj.SetString("支援経過内容", DataS.内容)

        Dim dt As String = ""
        dt = DataS.年月日
        dt = Mid(dt, 1, 10) + " " + fc.d日付関係.時間HMS(DataS.時刻, False)

        ' The photo key is rebuilt on every save and written both to DataS and to the row. For
        ' example, with photo data present, FK_利用者 "U1" and 更新キー "K9" give 支援経過_写真_U1_K9. With no
        ' photo data, the key is cleared to an empty string even if a key had been loaded earlier.
        If DataS.写真バイナリデータ IsNot Nothing Then
            DataS.写真バイナリキー = "支援経過_写真_" & DataS.FK_利用者 & "_" & DataS.更新キー
        Else
            DataS.写真バイナリキー = ""
        End If
        adoobj.SetString("写真バイナリキー", DataS.写真バイナリキー)

        adoobj.SetString("写真あり", DataS.写真あり)
        adoobj.SetString("情報公開", DataS.情報公開)
        ' IIf is given a constant False, so 設定画面ID is written as "2" on every save.
        adoobj.SetString("設定画面ID", IIf(False, "3", "2"))
        adoobj.SetString("サービス種類", DataS.サービス種類)

    End Sub



    ''' <summary>
    ''' Returns the runtime type of the instance, so a subclass reports its own type rather than
    ''' this class.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        'いったんデータクラスをかます
        Return Me.GetType()
    End Function

    ''' <summary>
    ''' Appends one c印刷_Cell list per sheet to PrintDataListOfList. Each sheet carries two
    ''' consecutive logical pages: the odd page goes in the left pair of columns and the even page
    ''' in the right pair. N pages from ChangePageList therefore give (N + 1) \ 2 sheets.
    ''' </summary>
    Public Sub PrintKeikakusyoYoko(printType As Integer, ByRef PrintDataListOfList As List(Of List(Of c印刷_Cell)))
        Dim PrintStrList As New List(Of List(Of m印刷処理.c複数行))
        Dim PrintStrSub As New List(Of m印刷処理.c複数行)
        Dim PrintStr As New m印刷処理.c複数行

        ' Each detail row becomes a segment holding a single c複数行. Its 見出し is the era date, time,
        ' 分類 and 場所 joined by vbCrLf and passed to MakeSentence with limit 11. Its 本文 is 内容 passed
        ' with limit 26.
        For Each dd In 詳細行リスト
            PrintStrSub = New List(Of m印刷処理.c複数行)
            Dim jikkei As String
            ' A null 時刻 prints as the placeholder "  :  ", so the time line still takes its place
            ' in the heading text.
            jikkei = "  :  "
            If Not mAdo.isNullDate(dd.時刻) Then
                jikkei = fc.d日付関係.時間HM(dd.時刻, False)
            End If
            PrintStr = New m印刷処理.c複数行 With {
                .見出し = MakeSentence(fc.d日付関係.和暦YMD(dd.年月日, False) & vbCrLf & jikkei & vbCrLf & dd.分類 & vbCrLf & dd.場所, 11, vbCrLf, False),
                .本文 = MakeSentence(dd.内容, 26, vbCrLf, False)
            }
            ' Only the exact string "1" turns emphasis on. Any other value, including an empty
            ' string or Nothing, prints normally.
            If dd.強調印字オプション = "1" Then
                PrintStr.強調表示 = True
            Else
                PrintStr.強調表示 = False
            End If
            ' Both arrays are resized to upper bound 行数, so the body can read 見出し(1..行数) and
            ' 本文(1..行数) with the same bounds. Entries added past an array's previous length are
            ' Nothing.
            ReDim Preserve PrintStr.見出し(PrintStr.行数)
            ReDim Preserve PrintStr.本文(PrintStr.行数)
            PrintStrSub.Add(PrintStr)
            PrintStrList.Add(PrintStrSub)
        Next

        ' These must be set before the header and body helpers run. With these values the
        ' right-hand pair of columns starts at 100 + 380 + 900 = 1380.
        Yoko年月日width = 380
        Yoko内容width = 900
        LeftYoko開始 = 100

        ' Pagination is left to ChangePageList, given 35 for both numeric limits. The result is a
        ' list of pages, each a list of segments.
        Dim PagePasteList As List(Of List(Of List(Of m印刷処理.c複数行))) = m印刷処理.ChangePageList(PrintStrList, 35, 35, True)

        Dim printWidth As Short = m印刷処理.PrintableSize.Width
        Dim TopPosition As Integer = 0
        Dim PageNo As Integer = 0
        Dim pdList As New List(Of c印刷_Cell)
        Dim SubNo As Integer = 0

        For Each PageData In PagePasteList
            PageNo += 1

            ' An odd page opens a new sheet: a fresh cell list, TopPosition reset to 0, and a
            ' header that moves TopPosition down to the first body row. An even page keeps the
            ' same list and starts at 256, which is heading top 206 plus height 50. That is the
            ' same top the header returned, so both halves line up.
            If PageNo Mod 2 > 0 Then
                TopPosition = 0
                SubNo = 0
                pdList = New List(Of c印刷_Cell)
                PrintKeikakusyoYokoHeader(printType, PageNo, pdList, TopPosition, printWidth)

            Else
                TopPosition = 256
            End If

            For Each SegData In PageData
                ' A segment whose first entry has 行数 0 draws nothing and does not advance SubNo or
                ' TopPosition.
                If SegData(0).行数 = 0 Then
                    Continue For
                End If
                SubNo += 1
                PrintKeikakusyoYokoBody(printType, pdList, TopPosition, SegData, SubNo, PageNo, printWidth)
            Next

            ' The footer and the Add run only when a sheet is opened. The list is added by
            ' reference, so cells the next even page appends still land on this sheet. The page
            ' number passed is the count of sheets already in the output, so numbering continues
            ' after any sheets added before this call.
            If PageNo Mod 2 > 0 Then
                PrintKeikakusyoYokoFooter(printType, pdList, PrintDataListOfList.Count, printWidth)
                PrintDataListOfList.Add(pdList)
            End If

        Next
    End Sub


    ''' <summary>
    ''' Draws the title, the creation date outside the frame, the user-name and creator lines, and
    ''' four column headings with 1400-high frames below them. On return RefTop is 256, the top of
    ''' the first body row.
    ''' </summary>
    Private Sub PrintKeikakusyoYokoHeader(printType As Integer,
                                          PageNo As Integer,
                                          ByRef pdList As List(Of c印刷_Cell),
                                          ByRef RefTop As Integer,
                                          printWidth As Integer
                                          )
        Dim Keikakusyo_LeftMargin As Integer = 10
        Dim Top_Offset As Integer = 30
        Dim frameCell As c印刷_Cell
        Dim dataCell As c印刷_Cell
        Dim labelCell As c印刷_Cell
        Dim bikoStr(0) As String
        Dim pos As Integer
        Dim reihoGrayColor As Long = RGB(212, 212, 212)
        '***************************************************
        ' 見出し
        '***************************************************
        'タイトル
        dataCell = New c印刷_Cell
        pdList.Add(dataCell)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 15
            .FontBold = True
            If 予防タイトル Then
                .Text1 = "介護予防経過記録"
            Else
                If fc.Is居住モード Then
                    .Text1 = "経過記録"
                Else
                    .Text1 = "介護経過記録"
                End If
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.中
            .NoFrame = True
            .left = 0
            .top = 50
            .height = 0
            .width = printWidth
        End With

        '枠外作成年月日
        サービス計画_共通_印刷Cell.Create印刷Cell_枠外作成年月日(pdList, dataCell, 0, printWidth - 570, 570, 50)


        '利用者名
        dataCell = New c印刷_Cell
        pdList.Add(dataCell)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "利用者名"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.中
            .left = LeftYoko開始
            .top = 150
            .width = 630

            ' The label's left (100) and top (150) are kept so that the creator block and both
            ' underlines are placed relative to them.
            Keikakusyo_LeftMargin = .left
            pos = .width
            Top_Offset = .top
        End With

        ' labelCell keeps the label so that the underline is later copied from the label's
        ' position and width rather than from the shifted name cell. The next line overwrites the
        ' public 利用者氏名 field with what ConvertSecretString returns under the print option; the
        ' portrait header uses a local variable instead.
        labelCell = dataCell
        利用者氏名 = ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(FK_利用者).simei, 0)
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.なし, 1)
        With dataCell
            ' Names longer than 8 characters drop to font size 8 and are split over Text1 and
            ' Text2. For example, "ABCDE FGHIJ" has its first space at position 6 and gives "ABCDE
            ' " and "FGHIJ". "ABCDEFGHIJK" has no space, so it splits after 8 characters into
            ' "ABCDEFGH" and "IJK".
            If Len(利用者氏名) > 8 Then
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
            Else
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 11
            End If
            .Text1 = 利用者氏名
            '全角半角関係なく8文字を超えたら苗字と名前の空白で改行する
            Dim spc As Integer
            If Len(利用者氏名) > 8 Then
                If InStr(利用者氏名, " ") > 0 Then
                    spc = InStr(利用者氏名, " ")
                Else
                    spc = 8
                End If
                .Text1 = Mid(利用者氏名, 1, spc)
                .Text2 = Mid(利用者氏名, spc + 1)
            End If

            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            ' The name starts 240 to the right of the label, at 100 + 240 = 340.
            .left += 240
            .width = 0
        End With
        ' "様" is copied from the name cell and moved another 330 to the right, to 670.
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.なし, 1)
        With dataCell
            .Fontsize = 11
            .FontBold = False
            .Text1 = "様"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .left += 330
        End With

        ' Underline for the user-name block: a line cell copied from the label, with height 0 and
        ' weight 4, drawn at 150 + 6 = 156.
        dataCell = dataCell.CellCopy(labelCell, pdList, en.印刷セル_コピー方向.なし, 1)
        With dataCell
            .AttrLine = True
            .FrameBold = 4
            .top = Top_Offset + 6
            .height = 0
        End With

        '作成者
        dataCell = New c印刷_Cell
        pdList.Add(dataCell)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = "作成者（担当者）氏名"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.中
            ' The creator label starts 740 to the right of the user-name label, at 840. Its value
            ' sits 700 further right, at 1540, and its underline again copies the label, which is
            ' 1200 wide.
            .left = Keikakusyo_LeftMargin + 740
            .width = 1200
            .top = Top_Offset

        End With

        labelCell = dataCell
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.なし, 1)
        With dataCell
            .Fontsize = 11
            .Text1 = 計画作成者
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .left += 700
            .width = 0
        End With

        dataCell = dataCell.CellCopy(labelCell, pdList, en.印刷セル_コピー方向.なし, 1)
        With dataCell
            .AttrLine = True
            .FrameBold = 4
            .top = Top_Offset + 6
            .height = 0
        End With


        ' Heading row at top 206 and height 50: 年月日 (380 wide) and 内容 (900 wide), repeated twice.
        ' Each heading gets a 1400-high frame copied downward from it. The second pair holds the
        ' even page drawn on the right half.
        dataCell = New c印刷_Cell
        pdList.Add(dataCell)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "年月日"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .width = Yoko年月日width
            .left = LeftYoko開始
            .top = 206
            .height = 50
        End With
        frameCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.下, 1)
        With frameCell
            .height = 1400
        End With

        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .Text1 = "内　　　容"
            .width = Yoko内容width
        End With

        frameCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.下, 1)
        With frameCell
            .height = 1400
        End With
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .Text1 = "年月日"
            .width = Yoko年月日width
        End With

        frameCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.下, 1)
        With frameCell
            .height = 1400
        End With
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .Text1 = "内　　　容"
            .width = Yoko内容width
        End With
        ' RefTop is taken from the last heading. The headings are copied sideways from the first
        ' one, which has top 206 and height 50, so this gives 256.
        RefTop = dataCell.top + dataCell.height

        frameCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.下, 1)
        With frameCell
            .height = 1400
        End With

    End Sub

    ''' <summary>
    ''' Draws one segment from StrList(0). For each column it adds a framed cell 行数 × 40 high, plus
    ''' one unframed 40-high cell per line inside it. For example, 行数 3 gives frames 120 high and
    ''' moves RefTop from 256 to 376.
    ''' </summary>
    Private Sub PrintKeikakusyoYokoBody(printType As Integer,
                                        ByRef pdList As List(Of c印刷_Cell),
                                        ByRef RefTop As Integer,
                                        StrList As List(Of m印刷処理.c複数行),
                                        GyoKaisu As Integer,
                                        PageNo As Integer,
                                        printWidth As Integer
                                        )
        Dim checkBkup As m印刷処理.c複数行
        Dim lineCell As c印刷_Cell
        Dim dataCell As c印刷_Cell

        Dim i As Integer
        Dim KLine As Integer
        Dim CurrTop As Integer

        checkBkup = StrList(0)

        CurrTop = RefTop

        '見出し
        If PageNo Mod 2 = 0 Then
            KLine = LeftYoko開始 + Yoko年月日width + Yoko内容width
        Else
            KLine = LeftYoko開始
        End If

        dataCell = New c印刷_Cell
        pdList.Add(dataCell)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = RefTop
            .left = KLine
            .height = checkBkup.行数 * 40
            .width = Yoko年月日width
            ' Emphasis thickens the frame to 5 and bolds the text. Bold is also set explicitly on
            ' every line cell below.
            If checkBkup.強調表示 Then
                .FontBold = True
                .FrameBold = 5
            End If
        End With

        ' The first line cell is copied in place over the frame, and each further line is copied
        ' downward from the one before. Lines 見出し(1) to 見出し(行数) are printed and index 0 never is.
        ' The caller skips segments with 行数 0, so index 1 always exists here.
        lineCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.なし, 1)
        With lineCell
            .NoFrame = True
            .height = 40
            .Text1 = checkBkup.見出し(1)
            If checkBkup.強調表示 Then
                .FontBold = True
            End If
        End With

        For i = 2 To checkBkup.行数
            lineCell = lineCell.CellCopy(lineCell, pdList, en.印刷セル_コピー方向.下, 1)
            With lineCell
                .Text1 = checkBkup.見出し(i)
                If checkBkup.強調表示 Then
                    .FontBold = True
                End If
            End With
        Next

        ' RefTop moves down by the frame height here so the next segment stacks directly below
        ' this one. The content column takes its top and height from the copy of dataCell.
        RefTop = dataCell.top + dataCell.height
        '内容
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            ' left is set explicitly for the content column: 100 + 380 = 480 on odd pages and 1380
            ' + 380 = 1760 on even pages.
            .left = KLine + Yoko年月日width
            .width = Yoko内容width
            If checkBkup.強調表示 Then
                .FontBold = True
                .FrameBold = 5
            End If
        End With


        lineCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.なし, 1)
        With lineCell
            .NoFrame = True
            .height = 40
            .Text1 = checkBkup.本文(1)
            If checkBkup.強調表示 Then
                .FontBold = True
            End If
        End With

        For i = 2 To checkBkup.行数
            lineCell = lineCell.CellCopy(lineCell, pdList, en.印刷セル_コピー方向.下, 1)
            With lineCell
                .Text1 = checkBkup.本文(i)
                If checkBkup.強調表示 Then
                    .FontBold = True
                End If
            End With
        Next

    End Sub

    ''' <summary>
    ''' Adds the office name at top 1750 and the sheet number, centered across printWidth, at 1800.
    ''' PageCount is the number of sheets already in the output list, so the first sheet shows 1.
    ''' </summary>
    Private Sub PrintKeikakusyoYokoFooter(printType As Integer,
                                           ByRef pdList As List(Of c印刷_Cell),
                                           PageCount As Integer,
                                           printWidth As Integer)

        Dim dataCell As c印刷_Cell

        dataCell = New c印刷_Cell
        pdList.Add(dataCell)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = 印刷用事業所名
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.中
            .left = LeftYoko開始
            .top = 1750
            .width = printWidth
        End With

        dataCell = New c印刷_Cell
        pdList.Add(dataCell)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = PageCount + 1
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.中
            .left = 0
            .top = 1800
            .width = printWidth
        End With
    End Sub
    ''' <summary>
    ''' Portrait variant: each detail row becomes four side-by-side columns (date/time, 場所, 分類, 内容).
    ''' All four are padded to the same line count so they print as one aligned row. Every page from
    ''' ChangePageList gets its own sheet with a header and footer.
    ''' </summary>
    Public Sub PrintKeikakusyoTate(printType As Integer, ByRef PrintDataListOfList As List(Of List(Of c印刷_Cell)))
        Dim PrintStrList As New List(Of List(Of m印刷処理.c複数行))
        Dim PrintStrSub As New List(Of m印刷処理.c複数行)
        Dim PrintStr As New m印刷処理.c複数行

        For Each dd In 詳細行リスト

            ' GyoKaisu has room for seven counts, but only indices 0 to 3 are filled. The others
            ' stay 0 and cannot raise the maximum.
            Dim GyoKaisu(6) As Integer
            Dim MaxGyoKaisu As Integer = 0

            PrintStrSub = New List(Of m印刷処理.c複数行)

            Dim jikkei As String
            jikkei = "  :  "
            If Not mAdo.isNullDate(dd.時刻) Then
                jikkei = fc.d日付関係.時間HM(dd.時刻, False)
            End If

            PrintStr = New m印刷処理.c複数行
            ' An empty line separates the date from the time, and MakeSentence is given limit 15
            ' for this column.
            PrintStr.本文 = MakeSentence(fc.d日付関係.和暦YMD(dd.年月日, False) & vbCrLf & vbCrLf & jikkei, 15, vbCrLf, False)
            GyoKaisu(0) = PrintStr.本文.Length
            If dd.強調印字オプション = "1" Then
                PrintStr.強調表示 = True
            Else
                PrintStr.強調表示 = False
            End If
            PrintStrSub.Add(PrintStr)

            PrintStr = New m印刷処理.c複数行
            PrintStr.本文 = MakeSentence(dd.場所, 4, vbCrLf, False)
            GyoKaisu(1) = PrintStr.本文.Length
            If dd.強調印字オプション = "1" Then
                PrintStr.強調表示 = True
            Else
                PrintStr.強調表示 = False
            End If
            PrintStrSub.Add(PrintStr)

            PrintStr = New m印刷処理.c複数行
            PrintStr.本文 = MakeSentence(dd.分類, 11, vbCrLf, False)
            GyoKaisu(2) = PrintStr.本文.Length
            If dd.強調印字オプション = "1" Then
                PrintStr.強調表示 = True
            Else
                PrintStr.強調表示 = False
            End If
            PrintStrSub.Add(PrintStr)

            PrintStr = New m印刷処理.c複数行
            PrintStr.本文 = MakeSentence(dd.内容, 26, vbCrLf, False)
            GyoKaisu(3) = PrintStr.本文.Length
            If dd.強調印字オプション = "1" Then
                PrintStr.強調表示 = True
            Else
                PrintStr.強調表示 = False
            End If
            PrintStrSub.Add(PrintStr)


            For Each cnt In GyoKaisu
                If cnt > MaxGyoKaisu Then
                    MaxGyoKaisu = cnt
                End If
            Next

            For Each stRow In PrintStrSub
                stRow.行数 = MaxGyoKaisu - 1
            Next

            ' 見出し is resized as well, although the portrait body reads only 本文.
            For Each stRow In PrintStrSub
                ReDim Preserve stRow.見出し(MaxGyoKaisu - 1)
                ReDim Preserve stRow.本文(MaxGyoKaisu - 1)
            Next
            PrintStrList.Add(PrintStrSub)
        Next

        Tate年月日width = 300
        Tate時刻width = 150
        Tate分類width = 380
        Tate内容width = 900
        LeftTate開始 = 50

        ' ChangePageList is given 60 for both limits here, compared with 35 in the landscape path.
        Dim PagePasteList As List(Of List(Of List(Of m印刷処理.c複数行))) = m印刷処理.ChangePageList(PrintStrList, 60, 60, True)

        Dim printWidth As Short = m印刷処理.PrintableSize.Width
        Dim TopPosition As Integer = 0
        Dim PageNo As Integer = 0
        Dim pdList As New List(Of c印刷_Cell)
        Dim SubNo As Integer = 0

        ' Unlike the landscape path, every page resets TopPosition and the cell list, draws a
        ' header, and gets a footer before it is added. Each page is therefore its own sheet, and
        ' its number is PageNo when PrintDataListOfList starts empty.
        For Each PageData In PagePasteList
            PageNo += 1
            TopPosition = 0
            SubNo = 0
            pdList = New List(Of c印刷_Cell)
            PrintKeikakusyoTateHeader(printType, PageNo, pdList, TopPosition, printWidth)

            For Each SegData In PageData
                ' SubNo counts every segment, including ones the body then skips as empty.
                SubNo += 1
                PrintKeikakusyoTateBody(printType, pdList, TopPosition, SegData, SubNo, PageNo, printWidth)
            Next
            PrintKeikakusyoTateFooter(printType, pdList, PrintDataListOfList.Count, printWidth)
            PrintDataListOfList.Add(pdList)
        Next
    End Sub


    ''' <summary>
    ''' Builds the same blocks as the landscape header, placed lower and with four different
    ''' columns. The title is at 100, the name and creator lines at 200, and the headings at 250
    ''' with 2400-high frames. RefTop is left at 300.
    ''' </summary>
    Private Sub PrintKeikakusyoTateHeader(printType As Integer,
                                          PageNo As Integer,
                                          ByRef pdList As List(Of c印刷_Cell),
                                          ByRef RefTop As Integer,
                                          printWidth As Integer
                                          )
        Dim Keikakusyo_LeftMargin As Integer = 10
        Dim Top_Offset As Integer = 100
        Dim frameCell As c印刷_Cell
        Dim dataCell As c印刷_Cell
        Dim labelCell As c印刷_Cell
        Dim bikoStr(0) As String
        Dim pos As Integer
        Dim reihoGrayColor As Long = RGB(212, 212, 212)
        '***************************************************
        ' 見出し
        '***************************************************
        'タイトル
        dataCell = New c印刷_Cell
        pdList.Add(dataCell)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 15
            .FontBold = True
            If 予防タイトル Then
                .Text1 = "介護予防経過記録"
            Else
                If fc.Is居住モード Then
                    .Text1 = "経過記録"
                Else
                    .Text1 = "介護経過記録"
                End If
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.中
            .NoFrame = True
            .left = 0
            .top = Top_Offset
            Top_Offset = .top
            .height = 0
            .width = printWidth
        End With

        '枠外作成年月日
        サービス計画_共通_印刷Cell.Create印刷Cell_枠外作成年月日(pdList, dataCell, 30, printWidth - 620, 570, 50)


        '利用者名
        dataCell = New c印刷_Cell
        pdList.Add(dataCell)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "利用者名"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.中
            .left = LeftTate開始
            .top = Top_Offset + 100
            .width = 630

            Keikakusyo_LeftMargin = .left
            pos = .width
            Top_Offset = .top
        End With

        labelCell = dataCell
        ' This local has the same name as the public field and shadows it, so this header leaves
        ' the field 利用者氏名 unchanged.
        Dim 利用者氏名 As String = ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(FK_利用者).simei, 0)
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.なし, 1)
        With dataCell
            If Len(利用者氏名) > 8 Then
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
            Else
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 11
            End If
            .Text1 = 利用者氏名

            '全角半角関係なく8文字を超えたら苗字と名前の空白で改行する
            Dim spc As Integer
            If Len(利用者氏名) > 8 Then
                If InStr(利用者氏名, " ") > 0 Then
                    spc = InStr(利用者氏名, " ")
                Else
                    spc = 8
                End If
                .Text1 = Mid(利用者氏名, 1, spc)
                .Text2 = Mid(利用者氏名, spc + 1)
            End If

            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .left += 240
            .width = 0
        End With

        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.なし, 1)
        With dataCell
            .Fontsize = 11
            .FontBold = False
            .Text1 = "様"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .left += 330
        End With

        dataCell = dataCell.CellCopy(labelCell, pdList, en.印刷セル_コピー方向.なし, 1)
        With dataCell
            .AttrLine = True
            .FrameBold = 4
            .top = Top_Offset + 6
            .height = 0
        End With


        '作成者
        dataCell = New c印刷_Cell
        pdList.Add(dataCell)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = "作成者（担当者）氏名"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.中
            ' The creator label is at 50 + 700 = 750 and its value 600 further right, at 1350. The
            ' underline width is set to 1030 rather than keeping the label's 1150.
            .left = Keikakusyo_LeftMargin + 700
            .width = 1150
            .top = Top_Offset
        End With

        labelCell = dataCell
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.なし, 1)
        With dataCell
            .Fontsize = 11
            .Text1 = 計画作成者
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .left += 600
            .width = 0
        End With

        dataCell = dataCell.CellCopy(labelCell, pdList, en.印刷セル_コピー方向.なし, 1)
        With dataCell
            .AttrLine = True
            .FrameBold = 4
            .width = 1030
            .top = Top_Offset + 6
            .height = 0
        End With


        ' The headings run left to right in the same order as the body columns: 年月日・時刻 (300), 場所
        ' (Tate時刻width, 150), 分類 (380) and 内容 (900).
        dataCell = New c印刷_Cell
        pdList.Add(dataCell)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "年月日・時刻"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .width = Tate年月日width
            .left = LeftTate開始
            .top = Top_Offset + 50
            .height = 50
        End With

        frameCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.下, 1)
        With frameCell
            .height = 2400
        End With

        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .Text1 = "場所"
            .width = Tate時刻width
        End With

        frameCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.下, 1)
        With frameCell
            .height = 2400
        End With

        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .Text1 = "分類"
            .width = Tate分類width
        End With

        frameCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.下, 1)
        With frameCell
            .height = 2400
        End With

        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .Text1 = "内　　　容"
            .width = Tate内容width
        End With
        ' All headings share top 250 and height 50, so RefTop becomes 300.
        RefTop = dataCell.top + dataCell.height

        frameCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.下, 1)
        With frameCell
            .height = 2400
        End With

    End Sub

    ''' <summary>
    ''' Draws one row as four framed columns, copied rightward from the date column and filled with
    ''' 40-high line cells from each 本文 array. All four frames take the date column's height, so the
    ''' row relies on PrintKeikakusyoTate having given every column the same 行数.
    ''' </summary>
    Private Sub PrintKeikakusyoTateBody(printType As Integer,
                                        ByRef pdList As List(Of c印刷_Cell),
                                        ByRef RefTop As Integer,
                                        StrList As List(Of m印刷処理.c複数行),
                                        GyoKaisu As Integer,
                                        PageNo As Integer,
                                        printWidth As Integer
                                        )

        ' If any of the four columns has at most one array entry, the whole row is skipped without
        ' drawing anything or moving RefTop. When the arrays arrive as PrintKeikakusyoTate sized
        ' them, all four have MaxGyoKaisu entries. The skip therefore happens when MaxGyoKaisu is
        ' 0 or 1, meaning 行数 would be at most 0.
        Dim is目的年月日しかないすっからかん As Boolean = False
        For Each r In StrList

            If r.本文.Length <= 1 Then
                is目的年月日しかないすっからかん = True
            End If

        Next

        '目的年月日しかないときにはここでやめる
        If is目的年月日しかないすっからかん Then
            Return
        End If

        ' The indices follow the order in which PrintKeikakusyoTate added the columns: date/time,
        ' 場所, 分類, 内容.
        Dim date_R As m印刷処理.c複数行 = StrList(0)
        Dim place_R As m印刷処理.c複数行 = StrList(1)
        Dim category_R As m印刷処理.c複数行 = StrList(2)
        Dim content_R As m印刷処理.c複数行 = StrList(3)
        Dim lineCell As c印刷_Cell
        Dim dataCell As c印刷_Cell
        Dim Currline As Integer


        Dim CurrTop As Integer
        Dim LeftPosition As Integer
        CurrTop = RefTop
        LeftPosition = LeftTate開始
        dataCell = New c印刷_Cell
        pdList.Add(dataCell)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = RefTop
            .left = LeftPosition
            ' Frame height is 行数 × 40. For example, 行数 5 gives a 200-high frame and moves RefTop
            ' from 300 to 500 for the next row.
            .height = date_R.行数 * 40
            .width = Tate年月日width
            If date_R.強調表示 Then
                .FontBold = True
                .FrameBold = 5
            End If
        End With
        RefTop = dataCell.top + dataCell.height

        lineCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.なし, 1)
        With lineCell
            .NoFrame = True
            .height = 40
            .Text1 = date_R.本文(1)
            If date_R.強調表示 Then
                .FontBold = True
            End If
        End With

        For Currline = 2 To date_R.行数
            lineCell = lineCell.CellCopy(lineCell, pdList, en.印刷セル_コピー方向.下, 1)
            With lineCell
                .Text1 = date_R.本文(Currline)
                If date_R.強調表示 Then
                    .FontBold = True
                End If
            End With
        Next


        '場所
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        ' Unlike the landscape body, left is never set here. Each column's position comes from the
        ' rightward copy, and only its width is changed afterwards.
        With dataCell
            .width = Tate時刻width
            If place_R.強調表示 Then
                .FontBold = True
                .FrameBold = 5
            End If
        End With

        lineCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.なし, 1)
        With lineCell
            .NoFrame = True
            .height = 40
            .Text1 = place_R.本文(1)
            If place_R.強調表示 Then
                .FontBold = True
            End If
        End With

        For Currline = 2 To place_R.行数
            lineCell = lineCell.CellCopy(lineCell, pdList, en.印刷セル_コピー方向.下, 1)
            With lineCell
                .Text1 = place_R.本文(Currline)
                If place_R.強調表示 Then
                    .FontBold = True
                End If
            End With
        Next

        '分類
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .width = Tate分類width
            If category_R.強調表示 Then
                .FontBold = True
                .FrameBold = 5
            End If
        End With

        lineCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.なし, 1)
        With lineCell
            .NoFrame = True
            .height = 40
            .Text1 = category_R.本文(1)
            If category_R.強調表示 Then
                .FontBold = True
            End If
        End With

        For Currline = 2 To category_R.行数
            lineCell = lineCell.CellCopy(lineCell, pdList, en.印刷セル_コピー方向.下, 1)
            With lineCell
                .Text1 = category_R.本文(Currline)
                If category_R.強調表示 Then
                    .FontBold = True
                End If
            End With
        Next

        '内容
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .width = Tate内容width
            If content_R.強調表示 Then
                .FontBold = True
                .FrameBold = 5
            End If
        End With

        lineCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.なし, 1)
        With lineCell
            .NoFrame = True
            .height = 40
            .Text1 = content_R.本文(1)
            If content_R.強調表示 Then
                .FontBold = True
            End If
        End With

        For Currline = 2 To content_R.行数
            lineCell = lineCell.CellCopy(lineCell, pdList, en.印刷セル_コピー方向.下, 1)
            With lineCell
                .Text1 = content_R.本文(Currline)
                If content_R.強調表示 Then
                    .FontBold = True
                End If
            End With
        Next

    End Sub

    ''' <summary>
    ''' Same two cells as the landscape footer, placed at 2750 and 2800. The office name is indented
    ''' to LeftTate開始 (50), and the page number is the count of sheets already added plus 1.
    ''' </summary>
    Private Sub PrintKeikakusyoTateFooter(printType As Integer,
                                           ByRef pdList As List(Of c印刷_Cell),
                                           PageCount As Integer,
                                           printWidth As Integer)

        Dim dataCell As c印刷_Cell

        dataCell = New c印刷_Cell
        pdList.Add(dataCell)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = 印刷用事業所名
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.中
            .left = LeftTate開始
            .top = 2750
            .width = printWidth
        End With

        dataCell = New c印刷_Cell
        pdList.Add(dataCell)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = PageCount + 1
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.中
            .left = 0
            .top = 2800
            .width = printWidth
        End With

    End Sub

End Class
