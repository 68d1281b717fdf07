' Lays out later sections of a home-nursing instruction printout as positioned c印刷_Cell objects
' and keeps page breaks in step with them. Print methods append cells to the current page list and
' move the shared RefTop downward, while the member counter Int1ページ目書き込み行 rises as rows are used
' and Int書き込み可能行数(Page数) decides when a new page starts. A page break pushes the finished list
' onto m印刷処理.PrintDataListOfList and the block's list, sets RefTop to 200 and the counter to 0,
' and starts a fresh list, so callers must keep passing the same ByRef variables through each
' call. Drug rows are counted ahead of printing, and a small data class holds one drug record.
Option Explicit On


Imports FCLib
Imports FCLib.fc.s文字関係
Partial Public Class cデータ_提供サービス計画書_訪問看護指示書
    Inherits cデータ_基本
    Implements Iデータ_提供サービス計画_訪問看護指示書以降

    ''' <summary>
    ''' Three-state answer that picks where the circle marker goes; 未記入 means no circle is drawn at
    ''' all.
    ''' </summary>
    Private Enum en他STへの指示
        あり
        なし
        未記入
    End Enum
    ''' <summary>
    ''' Same three states as en他STへの指示, kept as a separate type for the care-office instruction.
    ''' </summary>
    Private Enum en介護事業所への指示
        あり
        なし
        未記入
    End Enum
    ''' <summary>
    ''' Splits the row groups into pages and prints each group, opening a new page before every page
    ''' after the first.
    ''' </summary>
    Private Sub m_PrintShizisyoBody4(iGyoList As List(Of List(Of c複数行)), printWidth As Integer,
                                     ByRef printDataList As List(Of c印刷_Cell),
                                     ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)),
                                     ByRef RefTop As Integer,
                                     ByRef Page数 As Integer,
                                     iGoukeiGyosu As Integer, Optional ByRef ioBottom As Integer = 0,
                                     Optional isEnd As Boolean = False)
        Dim PageIndex As Integer
        Dim pageのグループList As List(Of List(Of List(Of c複数行)))
        ' The first page gets only the rows still free on the current page; every later page gets
        ' the full Int2ページ目以降行数.
        pageのグループList = ChangePageList_訪問看護計画書専用(iGyoList, Int書き込み可能行数(Page数), Int2ページ目以降行数, isEnd)

        PageIndex = 0
        For Each ThisPageList As List(Of List(Of c複数行)) In pageのグループList 'ThisPageList
            PageIndex += 1
            ' The first page continues the current one; each later page closes the current list,
            ' like f_ChangePage_残り行数無しなら改ページ but without its blank starter cell.
            If PageIndex <> 1 Then
                RefTop = 200 '2014/11/15　ダメ出しR
                Int1ページ目書き込み行 = 0
                Page数 += 1
                ' The same list object goes into both the global page list and the block list, so
                ' both see later changes to that page.
                m印刷処理.PrintDataListOfList.Add(printDataList)
                ThisBlockPdList.Add(printDataList)
                printDataList = New List(Of c印刷_Cell)
            End If
            'ここが本体！
            Dim gyopage As Integer
            gyopage = 0
            For Each ThisGyoList As List(Of c複数行) In ThisPageList
                gyopage += 1
                ' Each group adds the fixed iGoukeiGyosu, whatever its real height, so the counter
                ' stays in step with how ChangePageList_訪問看護計画書専用 sized the pages.
                Int1ページ目書き込み行 += iGoukeiGyosu
                ' PageIndex and gyopage are 1-based, so the body can tell the first group on the
                ' first page from the rest.
                PrintShizisyoBody4(PageIndex, printDataList, RefTop, ThisGyoList, gyopage, printWidth, ioBottom)
            Next
        Next
    End Sub
    ''' <summary>
    ''' Draws a gray 210-wide label cell with the three-line caption at ileft, then a value cell to
    ''' its right that reaches the right edge.
    ''' </summary>
    Private Sub m_Print薬剤枠(ByRef pdList As List(Of c印刷_Cell), ByRef Reftop As Integer, printWidth As Integer, kd As cデータ_提供サービス計画書_基本情報_訪問看護, ileft As Integer, iHeight As Integer)
        Dim pd As New c印刷_Cell()
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = " 投与中の薬 "
            .Text2 = " 剤の用量・ "
            .Text3 = " 用法"
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            .TextAlignV = en.印刷セル_テキスト印刷位置.Center
            .NoFrame = False
            .left = ileft
            .top = Reftop
            .height = iHeight
            .width = 210
            .BackColor = mPrintBackColor_Gray
        End With
        ' RefTop moves below the label before the copy is made, so the next section starts under
        ' this row.
        Reftop = pd.top + pd.height

        pd = pd.CellCopy(pdList, en.印刷セル_コピー方向.右)

        With pd
            ' Width is taken from the copy's own left, so the value cell ends exactly at
            ' printWidth.
            .width = printWidth - .left
            .BackColor = System.Drawing.Color.Empty
        End With

    End Sub
    ''' <summary>
    ''' Adds one frameless circle marker at RefTop without moving RefTop, so it overlays text
    ''' printed on the same row.
    ''' </summary>
    Private Sub m_Print他ステーションへの指示_丸(ByRef pdList As List(Of c印刷_Cell), ByRef Reftop As Integer, printWidth As Integer, kd As cデータ_提供サービス計画書_基本情報_訪問看護, IsAri As en他STへの指示)
        Dim pd As New c印刷_Cell()
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = ""
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            .TextAlignV = en.印刷セル_テキスト印刷位置.Center
            .NoFrame = True
            .WithCircle = 15
            Select Case IsAri
                Case en他STへの指示.あり
                    ' あり goes at x=105 and なし at x=40; for 未記入 left stays unset and WithCircle 0
                    ' draws nothing.
                    .left = 105
                Case en他STへの指示.なし
                    .left = 40
                Case en他STへの指示.未記入
                    .WithCircle = 0
            End Select

            .top = Reftop
            .height = 35
            .width = 20
        End With

    End Sub
    ''' <summary>
    ''' Same layout as the other-station marker: あり at x=105, なし at x=40, no circle when 未記入.
    ''' </summary>
    Private Sub m_Print介護事業所への指示_丸(ByRef pdList As List(Of c印刷_Cell), ByRef Reftop As Integer, printWidth As Integer, kd As cデータ_提供サービス計画書_基本情報_訪問看護, IsAri As en介護事業所への指示)
        Dim pd As New c印刷_Cell()
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = ""
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            .TextAlignV = en.印刷セル_テキスト印刷位置.Center
            .NoFrame = True
            .WithCircle = 15
            Select Case IsAri
                Case en介護事業所への指示.あり
                    .left = 105
                Case en介護事業所への指示.なし
                    .left = 40
                Case en介護事業所への指示.未記入
                    .WithCircle = 0
            End Select

            .top = Reftop
            .height = 35
            .width = 20
        End With

    End Sub
    ''' <summary>
    ''' Full-width gray title row 40 high; the optional prefix goes in front of the fixed title, and
    ''' RefTop moves below it.
    ''' </summary>
    Private Sub m_PrintShizisyo留意事項タイトル(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, printwidth As Integer, Optional i付与文字列 As String = "")
        Dim pd As New c印刷_Cell()
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = i付与文字列 & "留意事項及び指示事項"
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = en.印刷セル_テキスト印刷位置.Center
            .NoFrame = False
            .top = RefTop
            .height = 40
            .width = printwidth
            .BackColor = mPrintBackColor_Gray
        End With
        RefTop = pd.top + pd.height
    End Sub

    ''' <summary>
    ''' Returns True only when the requested rows do not fit and a new page was actually started.
    ''' </summary>
    Public Function f_ChangePage_行数指定で改ページ(ByVal i印刷しようとしている行数 As Integer,
                                                    ByRef Int1ページ目書き込み行 As Integer,
                                                    ByRef printDataList As List(Of c印刷_Cell),
                                                    ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)),
                                                    ByRef RefTop As Integer,
                                                    ByRef Page数 As Integer) As Boolean
        Dim 書き込み可能行数 As Integer
        Dim old書き込み済み行 As Integer
        Dim oldRefTop As Integer
        Dim r As Boolean
        書き込み可能行数 = Int書き込み可能行数(Page数)
        ' Example: 10 requested rows with 12 writable returns False at once; with 8 writable it
        ' goes on to the break check.
        If i印刷しようとしている行数 <= 書き込み可能行数 Then
            Return False
        Else
            old書き込み済み行 = Int1ページ目書き込み行
            oldRefTop = RefTop
            ' The counter is raised by the pending rows before the break check, and both counter
            ' and RefTop are restored if no break happens, so a failed check leaves the state as
            ' it was.
            Int1ページ目書き込み行 += i印刷しようとしている行数
            r = f_ChangePage_残り行数無しなら改ページ(Int1ページ目書き込み行, printDataList, ThisBlockPdList, RefTop, Page数)
            If r Then
                '	'改ページ
            Else
                Int1ページ目書き込み行 = old書き込み済み行
                RefTop = oldRefTop
            End If
            Return r
        End If

    End Function


    ''' <summary>
    ''' Starts a new page only when Int書き込み可能行数(Page数) is zero or less; otherwise it changes nothing
    ''' and returns False.
    ''' </summary>
    Public Function f_ChangePage_残り行数無しなら改ページ(ByRef Int1ページ目書き込み行 As Integer,
                                                 ByRef printDataList As List(Of c印刷_Cell),
                                                 ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)),
                                               ByRef RefTop As Integer,
                                               ByRef Page数 As Integer) As Boolean
        Dim pd As c印刷_Cell

        If Int書き込み可能行数(Page数) <= 0 Then
            RefTop = 200 '2014/11/15　ダメ出しR
            Int1ページ目書き込み行 = 0
            Page数 += 1
            m印刷処理.PrintDataListOfList.Add(printDataList)
            ThisBlockPdList.Add(printDataList)
            printDataList = New List(Of c印刷_Cell)
            ' The new page list starts with one empty frameless cell, so it is never empty.
            pd = New c印刷_Cell
            pd.NoFrame = True
            printDataList.Add(pd)
            Return True
        Else
            '	'改ページ
            Return False
        End If

    End Function
    ''' <summary>
    ''' Prints the multiple-visit section: an あり/なし line, four numbered reasons and a free-text
    ''' "other" reason, with circles placed over the chosen answers.
    ''' </summary>
    Private Sub m_Print指示書_現在の状況_複数名訪問の必要性(ByRef pdList As List(Of c印刷_Cell), ByRef Reftop As Integer, printWidth As Integer, ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)), ByRef Page数 As Integer)
        Dim iThisFieldTekiyou1フィールドの文字列の最大長 As Integer = 24
        Dim iThisFieldList As New List(Of List(Of c複数行))
        Dim iThisSectionList As New List(Of c複数行)
        Dim ThisCell As New c複数行
        Dim ThisString As String
        ThisString = "　　　　　　　　　　　　　　あり　　・　　なし" & vbCrLf
        ThisString = ThisString & "理由：" & vbCrLf
        ThisString = ThisString & "　　１．暴力行為、著しい迷惑行為、器物破損行為等が認められる者" & vbCrLf
        ThisString = ThisString & "　　２．利用者の身体的理由により一人の看護師等による訪問看護が困難" & vbCrLf
        ThisString = ThisString & "　　　　と認められる者" & vbCrLf
        ThisString = ThisString & "　　３．利用者及びその家族それぞれへの支援が必要な者" & vbCrLf
        Dim Title4 As String
        Title4 = "　　４．その他（"
        ThisString = ThisString & Title4
        Dim TitleSpace As String
        ' TitleSpace holds one full-width space per character of Title4, so continuation lines of
        ' the free text line up under its first line.
        TitleSpace = RepeatString(Title4.Length, "　")
        Dim dList() As String
        Dim i1, i As Integer
        dList = m印刷処理.MakeSentence(精神_複数名訪問理由_その他内容, iThisFieldTekiyou1フィールドの文字列の最大長, vbCrLf, False)
        ' Element 0 of the MakeSentence result is skipped here and in the next loop; lines are
        ' read from index 1. If nothing past index 0 comes back, the closing parenthesis is never
        ' added.
        For i1 = 1 To dList.Length - 1
            If i1 <> 1 Then
                dList(i1 - 1) &= vbCrLf
            End If
            If i1 = dList.Length - 1 Then
                ' The last line is padded with half-width spaces and cut to 48 half-width
                ' characters (24 × 2), so the closing parenthesis always lands in the same column.
                dList(i1) = Mid_半角文字数指定(dList(i1) & RepeatString(iThisFieldTekiyou1フィールドの文字列の最大長 * 2, " "), iThisFieldTekiyou1フィールドの文字列の最大長 * 2, False) '2017/08/02
                dList(i1) &= "）"
            End If
        Next
        For i = 1 To dList.Length - 1
            If i = 1 Then
                ThisString = ThisString & dList(i)
            Else
                ThisString = ThisString & TitleSpace & dList(i)
            End If
        Next
        ThisCell.見出し = m印刷処理.MakeSentence(" 複数名訪問の必要性", 11, vbCrLf, False)
        ThisCell.本文 = m印刷処理.MakeSentence(ThisString, 33, vbCrLf, False)
        ' Heading and body are both resized to ThisCell.行数, so the two arrays have the same length
        ' when printed side by side.
        ReDim Preserve ThisCell.見出し(ThisCell.行数)
        ReDim Preserve ThisCell.本文(ThisCell.行数)
        iThisSectionList.Add(ThisCell)
        iThisFieldList.Add(iThisSectionList)
        Dim 改ページしました As Boolean
        改ページしました = f_ChangePage_行数指定で改ページ(ThisCell.行数, Int1ページ目書き込み行, pdList, ThisBlockPdList, Reftop, Page数)
        Select Case 精神_複数名訪問の必要性
            ' Only the exact values "2.あり" and "1.なし" get a circle; any other value leaves both
            ' unmarked.
            Case "2.あり"
                m_Print複数名訪問の必要性_丸(pdList, Reftop, 1070)
            Case "1.なし"
                m_Print複数名訪問の必要性_丸(pdList, Reftop, 1295)
        End Select

        ' Offsets follow 35-unit text rows: reason 1 is on row 2 (70), reason 2 on row 3 (105),
        ' and reason 3 skips the wrapped row 4 to land on row 5 (175), with reason 4 on row 6
        ' (210).
        If 精神_複数名訪問理由_1 Then m_Print複数名訪問の必要性_丸(pdList, Reftop + 70, 660)
        If 精神_複数名訪問理由_2 Then m_Print複数名訪問の必要性_丸(pdList, Reftop + 105, 660)
        If 精神_複数名訪問理由_3 Then m_Print複数名訪問の必要性_丸(pdList, Reftop + 175, 660)
        If 精神_複数名訪問理由_4 Then m_Print複数名訪問の必要性_丸(pdList, Reftop + 210, 660)

        ' The section is printed through the shared multi-row routine with isEnd False after the
        ' circles are queued.
        m_Print指示書_現在の状況_病状や病識など(iThisFieldList, printWidth, pdList, ThisBlockPdList, Reftop, Page数, False)

    End Sub

    ''' <summary>
    ''' For each heading prints a gray label row, a frameless あり/なし row below it and a circle on the
    ''' chosen answer; iありなし設定情報 must have at least as many items as i見出し情報, because it is read at
    ''' the same index.
    ''' </summary>
    Private Sub m_Print指示書_現在の状況_ありなし設定項目(ByRef pdList As List(Of c印刷_Cell), ByRef Reftop As Integer, printWidth As Integer, i印刷開始位置_Left As Integer, i見出し情報() As String, iありなし設定情報() As String)
        Dim cellLf As c印刷_Cell
        Dim ありなしheight As Integer
        Dim i As Integer
        ' The counter rises by two for each heading item (heading row and answer row), all added before anything is drawn.
        Int1ページ目書き込み行 += i見出し情報.Length * 2

        Dim cell見出し As c印刷_Cell
        ありなしheight = 35
        Dim ねしwithcircle As Integer
        ねしwithcircle = 18
        For i = 0 To i見出し情報.Length - 1

            cell見出し = New c印刷_Cell()
            pdList.Add(cell見出し)
            With cell見出し
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .Text1 = i見出し情報(i)
                .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                .NoFrame = False
                .left = i印刷開始位置_Left
                .top = Reftop
                .height = ありなしheight
                ' The gray label always ends at x=600, whatever the start position; the copied
                ' value cell then stretches to printWidth.
                .width = 600 - i印刷開始位置_Left
                .BackColor = mPrintBackColor_Gray
            End With
            cell見出し = cell見出し.CellCopy(cell見出し, pdList, en.印刷セル_コピー方向.右, 1)
            With cell見出し
                .width = printWidth - .left
                .BackColor = System.Drawing.Color.Transparent
            End With

            cell見出し = cell見出し.CellCopy(pdList, en.印刷セル_コピー方向.下)
            With cell見出し
                .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                .NoFrame = True
                .Text1 = "　　　　　　　　　　　　　　あり　　・　　なし"
            End With

            cellLf = cell見出し.CellCopy(cell見出し, pdList, en.印刷セル_コピー方向.下, 1)
            With cellLf
                .TextAlignH = en.印刷セル_テキスト印刷位置.Center
                .NoFrame = True
                .WithCircle = ねしwithcircle
                ' "2.あり" circles x=1070, "1.なし" circles x=1295, the same columns as the
                ' multiple-visit section; any other value draws no circle.
                Select Case iありなし設定情報(i)
                    Case "2.あり"
                        .left = 1070
                    Case "1.なし"
                        .left = 1295
                    Case Else
                        .WithCircle = 0
                End Select

                .width = 50
            End With

            ' RefTop follows the あり/なし row, not the circle cell, so the next heading starts right
            ' below the text.
            Reftop = cell見出し.top + cell見出し.height
        Next
    End Sub

    ''' <summary>
    ''' Circle at a fixed x=30, placed 5 below iTop; RefTop is not changed.
    ''' </summary>
    Private Sub m_Print留意事項及び指示事項_丸(ByRef pdList As List(Of c印刷_Cell), iTop As Integer)
        Dim pd As New c印刷_Cell()
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = ""
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            .TextAlignV = en.印刷セル_テキスト印刷位置.Center
            .NoFrame = True
            .WithCircle = 18
            .left = 30
            .top = iTop + 5
            .height = 35
            .width = 50
        End With

    End Sub
    ''' <summary>
    ''' Draws an 18-size circle at the given position without moving RefTop, so several marks can be
    ''' placed over one block of text.
    ''' </summary>
    Private Sub m_Print複数名訪問の必要性_丸(ByRef pdList As List(Of c印刷_Cell), iTop As Integer, iLeft As Integer)
        Dim pd As New c印刷_Cell()
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = ""
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            .TextAlignV = en.印刷セル_テキスト印刷位置.Center
            .NoFrame = True
            .WithCircle = 18
            .left = iLeft
            .top = iTop
            .height = 35
            .width = 50
        End With
    End Sub

    ''' <summary>
    ''' The rows of a full continuation page, which is the most any single block can use.
    ''' </summary>
    Public ReadOnly Property _p最大_印刷可能行数 As Integer
        Get
            Return Int2ページ目以降行数
        End Get
    End Property

    ''' <summary>
    ''' Sums, over all drugs, the tallest of the five wrapped columns, because a drug row is as high
    ''' as its longest field.
    ''' </summary>
    Public Function f_Count薬剤_印刷行数(iリスト As List(Of cデータ_提供サービス計画書_訪問看護指示書_薬剤)) As Integer
        Dim ret As Integer = 0
        For Each drug As cデータ_提供サービス計画書_訪問看護指示書_薬剤 In iリスト
            Dim tmp As Integer = 0
            With drug
                ' Length - 1 is the line count, since index 0 of the MakeSentence result is not a
                ' text line.
                tmp = Math.Max(tmp, FCLib.fc.s文字関係.MakeSentence(DecodeChar(.p薬剤名, True), m一行当たりの文字数_薬剤_薬剤名, vbCrLf, False, False).Length - 1)
                tmp = Math.Max(tmp, FCLib.fc.s文字関係.MakeSentence(DecodeChar(.p用量, True), m一行当たりの文字数_薬剤_用量, vbCrLf, False, False).Length - 1)
                tmp = Math.Max(tmp, FCLib.fc.s文字関係.MakeSentence(DecodeChar(.p用法, True), m一行当たりの文字数_薬剤_用法, vbCrLf, False, False).Length - 1)
                tmp = Math.Max(tmp, FCLib.fc.s文字関係.MakeSentence(DecodeChar(.p期間, True), m一行当たりの文字数_薬剤_期間, vbCrLf, False, False).Length - 1)
                tmp = Math.Max(tmp, FCLib.fc.s文字関係.MakeSentence(DecodeChar(.p備考, True), m一行当たりの文字数_薬剤_備考, vbCrLf, False, False).Length - 1)
                ' Example: a name wrapping to 2 lines with every other field on 1 adds 2; an empty
                ' list returns 0.
                ret += tmp
            End With
        Next
        Return ret
    End Function

End Class
''' <summary>
''' One drug entry of an instruction document, as read by f_Count薬剤_印刷行数 and the print routines.
''' </summary>
Public Class cデータ_提供サービス計画書_訪問看護指示書_薬剤
    Inherits cデータ_基本

    ''' <summary>
    ''' Backs _IsUpdate; the constructor sets it to False.
    ''' </summary>
    Private mIsUpdate As Boolean
    Public Property _IsUpdate As Boolean
        Get
            Return mIsUpdate
        End Get
        Set(value As Boolean)
            mIsUpdate = value
        End Set
    End Property

    Public pNo As Integer
    Public PK_薬剤 As Integer, p薬剤名 As String, p用量 As String, p用法 As String, p期間 As String, p備考 As String
    Public FK_利用者 As String
    Public FK_指示書基準 As Integer
    Public 計画書番号 As Integer

    ''' <summary>
    ''' The number passed as iNo is stored in PK_薬剤; pNo is not set here.
    ''' </summary>
    Public Sub New(i更新キー As String, iName As String, iRyou As String, iHou As String, iKikan As String, iBikou As String, iNo As Integer)
        _IsUpdate = False

        更新キー = i更新キー
        p薬剤名 = iName
        p用量 = iRyou
        p用法 = iHou
        p期間 = iKikan
        p備考 = iBikou
        PK_薬剤 = iNo
    End Sub
    ''' <summary>
    ''' Update key and drug name, separated by one space.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return 更新キー & " " & p薬剤名
    End Function
    ''' <summary>
    ''' Returns the runtime type, so a derived instance reports its own type.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function
End Class
