' Reads and writes care-support progress records through cAdo, and turns the records in 詳細行リスト
' into lists of c印刷_Cell pages in two layouts. In the landscape layout (PrintKeikakusyoYoko), two
' page groups share one sheet side by side. In the portrait layout (PrintKeikakusyoTate), each
' page group gets its own sheet with four columns. Both print entry points wrap each record into
' c複数行 line arrays, split them with ChangePageList, then call the matching Header, Body and Footer
' in that order. Those helpers share the width and left-start fields, which only the entry points
' assign, and each helper moves a ByRef top position downward as it adds cells. Each finished page
' list is appended to the caller's PrintDataListOfList.
Imports FirstCareV5.m印刷処理
Imports FCLib

Public Class cデータ_介護支援経過
    Inherits cデータ_記録系クラス_基本

    ''' <summary>
    ''' Printed after the planner label in both headers.
    ''' </summary>
    Public 計画作成者 As String
    Public 作成年月日 As Date
    Public 利用者氏名 As String
    ''' <summary>
    ''' Key used by both headers to fetch the user's simei through get利用者情報.
    ''' </summary>
    Public FK_利用者 As String

    ''' <summary>
    ''' When True, both headers print the prevention title, use the shorter planner label at width
    ''' 800 (1200*2/3), and place the planner name 400 to the right instead of 700.
    ''' </summary>
    Public 予防タイトル As Boolean

    ''' <summary>
    ''' The base class builds the record for row n, then this override fills the fields specific to
    ''' this record type. 支援経過内容 goes through DecodeChar before it lands in 内容, while InvokeSaveInf
    ''' writes 内容 back without a matching call.
    ''' </summary>
    Public Overrides Function InvokeLoadInf(ByRef adoobj As FCLib.cAdo, n As Integer) As c記録系_基本

        Dim ret = MyBase.InvokeLoadInf(adoobj, n)

        ret.サービス名称 = adoobj.GetString("サービス名称")
        ret.内容 = fc.s文字関係.DecodeChar(adoobj.GetString("支援経過内容"), True)
        ret.時刻 = adoobj.GetDate("時刻")
        ret.印刷オプション = adoobj.GetString("印刷オプション")
        ret.強調印字オプション = adoobj.GetString("強調印字オプション")
        ret.場所 = adoobj.GetString("場所")
        ret.写真バイナリキー = adoobj.GetString("写真バイナリキー")
        ret.写真あり = adoobj.GetString("写真あり")
        ret.情報公開 = adoobj.GetString("情報公開")
        ret.サービス種類 = adoobj.GetString("サービス種類")
        Return ret

    End Function



    ''' <summary>
    ''' Copies the record into the cAdo column set. The service name and service type columns are
    ''' written as fixed values here, not taken from DataS.
    ''' </summary>
    Public Overrides Sub InvokeSaveInf(ByRef adoobj As FCLib.cAdo, DataS As c記録系_基本)
        adoobj.SetString("更新キー", DataS.更新キー)
        adoobj.SetString("FK_利用者", DataS.FK_利用者)
        adoobj.SetString("姓名", DataS.姓名)
        adoobj.SetInt("Seq番号", DataS.Seq番号)

        adoobj.SetString("サービス名称", "43")
        adoobj.SetDate("年月日", DataS.年月日)
        adoobj.SetDate("時刻", DataS.時刻)
        adoobj.SetString("分類", DataS.分類)
        adoobj.SetString("報告者", DataS.報告者)

        adoobj.SetString("印刷オプション", DataS.印刷オプション)
        adoobj.SetString("強調印字オプション", DataS.強調印字オプション)
        adoobj.SetString("場所", DataS.場所)
        adoobj.SetString("支援経過内容", DataS.内容)

        Dim b = ""
        b = DataS.年月日
        b = Mid(b, 1, 10) & " " & fc.d日付関係.時間HMS(DataS.時刻, False)

        ' Sets DataS.写真バイナリキー on the caller's object before writing it. When photo data exists,
        ' the key joins FK_利用者 and 更新キー, so each saved record gets its own photo key.
        If DataS.写真バイナリデータ IsNot Nothing Then
            DataS.写真バイナリキー = "支援経過_写真_" & DataS.FK_利用者 & "_" & DataS.更新キー
        Else
            '写真データがない場合、写真キーにヌルをセットしないと、テーブル側の(Unique制約)に触れてしまうため
            DataS.写真バイナリキー = ""
        End If

        adoobj.SetString("写真バイナリキー", DataS.写真バイナリキー)
        adoobj.SetString("写真あり", DataS.写真あり)
        adoobj.SetString("情報公開", DataS.情報公開)
        adoobj.SetString("設定画面ID", IIf(False, "3", "2"))
        adoobj.SetString("サービス種類", "43")
    End Sub
    ''' <summary>
    ''' Uses GetType, so it returns the runtime type and a subclass reports itself.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function


    ''' <summary>
    ''' Landscape layout metrics are set only inside PrintKeikakusyoYoko (380, 900, 100). They stay
    ''' 0 until then, so the Yoko header, body and footer must run only from that method.
    ''' </summary>
    Dim Yoko年月日width As Integer
    Dim Yoko内容width As Integer
    Dim LeftYoko開始 As Integer

    ''' <summary>
    ''' 経過記録を横形で印刷
    ''' </summary>
    ''' <param name="printType"></param>
    ''' <param name="PrintDataListOfList"></param>
    Public Sub PrintKeikakusyoYoko(ByVal printType As Integer, ByRef PrintDataListOfList As List(Of List(Of c印刷_Cell)))
        ' Holds one entry per record, and each entry is a one-element list holding a single c複数行.
        Dim SeparaterList As New List(Of List(Of c複数行))

        Dim o記録行 As New c複数行

        '' 必要な行数を列数と行数を求める
        For Each t As c記録系_基本 In 詳細行リスト
            Dim cLine As New List(Of c複数行)
            ' Placeholder shown when 時刻 is a null date, so the heading still keeps its time line.
            Dim Jikoku As String = "  :  "
            If isNullDate(t.時刻) = False Then
                Jikoku = fc.d日付関係.時間HM(t.時刻, False)
            End If
            o記録行 = New c複数行
            ' The heading packs the Japanese-era date, time, 分類 and 場所 as CrLf-separated lines,
            ' wrapped by MakeSentence at 11. The body text is wrapped at 26.
            o記録行.見出し = m印刷処理.MakeSentence(fc.d日付関係.和暦YMD(t.年月日, False) & vbCrLf & Jikoku & vbCrLf & t.分類 & vbCrLf & t.場所, 11, vbCrLf, False)
            o記録行.本文 = m印刷処理.MakeSentence(t.内容, 26, vbCrLf, False)

            '強調表示
            If t.強調印字オプション = "1" Then
                o記録行.強調表示 = True
            Else
                o記録行.強調表示 = False
            End If


            ' 個々のセル行数が多いため行数を合わせる
            ReDim Preserve o記録行.見出し(o記録行.行数)
            ReDim Preserve o記録行.本文(o記録行.行数)

            cLine.Add(o記録行)
            SeparaterList.Add(cLine)
        Next

        '構造変更
        '1ページに収まる単位なりそいでいます
        Yoko年月日width = 380
        Yoko内容width = 900
        LeftYoko開始 = 100

        ' Groups the records into the nested page lists the loop walks. Each outer element is
        ' printed as one column of records.
        Dim PageSepList As List(Of List(Of List(Of c複数行))) = ChangePageList(SeparaterList, 35, 35, True)

        Dim printWidth As Short = m印刷処理.PrintableSize.Width
        Dim pdList As List(Of c印刷_Cell) = New List(Of c印刷_Cell)
        Dim refT As Integer = 0
        Dim GyoKaisu As Integer
        Dim PageCount = 0

        For Each Onepage_b In PageSepList

            '改ページ時に処理
            PageCount += 1
            ' Odd groups (1, 3, 5…) start a new sheet with a fresh pdList and a header. Even
            ' groups reuse the same pdList, so groups 1 and 2 share sheet 1, groups 3 and 4 share
            ' sheet 2, and so on.
            If PageCount Mod 2 > 0 Then
                refT = 0
                GyoKaisu = 0
                pdList = New List(Of c印刷_Cell)
                PrintKeikakusyoYokoHeader(printType, PageCount, pdList, refT, printWidth)
            Else
                ' 256 equals the header's heading row top (206) plus its height (50). This is the
                ' same value the header stores in RefTop, so the right-hand column starts level
                ' with the left.
                refT = 256
            End If

            ' ページの中身
            For Each Onep_c_Line In Onepage_b
                ' Records whose 行数 is 0 add no cells and do not count toward GyoKaisu.
                If Onep_c_Line(0).行数 = 0 Then Continue For
                GyoKaisu += 1
                PrintKeikakusyoYokoBody(printType, pdList, refT, Onep_c_Line, GyoKaisu, PageCount, printWidth)
            Next
            ' The footer and append happen right after the odd (left) group. The following even
            ' group then adds its cells to that same pdList object, which is already in
            ' PrintDataListOfList, so the right column still lands on that sheet.
            If PageCount Mod 2 > 0 Then
                ' The list count is read before the append. With an empty list the first sheet's
                ' footer prints 0+1 = 1, and later sheets follow the existing count.
                PrintKeikakusyoYokoFooter(printType, pdList, PrintDataListOfList.Count, printWidth)
                PrintDataListOfList.Add(pdList)
            End If
        Next


    End Sub

    ''' <summary>
    ''' Adds the title, the creation-date block, the user-name and planner-name rows with
    ''' underlines, and the two pairs of column headings with their tall frames. It returns the body
    ''' start position through RefTop.
    ''' </summary>
    Private Sub PrintKeikakusyoYokoHeader(ByVal printType As Integer, ByVal PageNo As Integer,
                                                   ByRef pdList As List(Of c印刷_Cell), _
                                                   ByRef RefTop As Integer, ByVal printWidth As Integer)
        Dim pL As Integer = 10 '印刷セル_開始左位置
        Dim pTop As Integer = 30 '初期開始top位置
        Dim RowTitles(0) As String
        Dim FrameColor As Long = RGB(212, 212, 212)
        Dim pt As New c印刷_Cell
        Dim vW As Integer
        Dim vL As Integer
        Dim sk As Integer
        Dim del As String

        Dim pCellbase As c印刷_Cell

        pdList.Add(pt)

        With pt
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 15
            .FontBold = True
            If 予防タイトル = True Then
                .Text1 = "介護予防支援経過"
            Else
                .Text1 = "介護支援経過"
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中央
            .NoFrame = True
            .left = 0
            .top = 50
            .height = 0
            .width = printWidth
        End With

        '事業所コード等
        サービス計画_共通_印刷Cell.Create印刷Cell_枠外作成年月日(pdList, pt, 0, printWidth - 570, 570, 50)

        pt = New c印刷_Cell
        pdList.Add(pt)

        With pt
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "利用者名"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左位置
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中央
            .left = LeftYoko開始
            .top = 150
            .width = 630
            vL = .left
            vW = .width
            pTop = .top
        End With
        pCellbase = pt
        ' The printed name is whatever ConvertSecretString returns for the personal-information
        ' print option and the user's simei. Length and splitting below are judged on that
        ' returned text.
        del = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, get利用者情報(FK_利用者).simei, 0)
        pt = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.同位置コピー, 1)
        With pt
            ' Names longer than 8 characters drop to 8pt and split into Text1 and Text2. With a
            ' space, Text1 runs through the first space, so a 10-character name with a space at
            ' position 4 gives 4 + 6. Without a space, the split is after 8 characters, giving 8 +
            ' 2.
            If Len(del) > 8 Then
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
            Else
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 11
            End If
            .Text1 = del
            If Len(del) > 8 Then
                If InStr(del, " ") > 0 Then
                    sk = InStr(del, " ")
                Else
                    sk = 8
                End If
                .Text1 = Mid(del, 1, sk)
                .Text2 = Mid(del, sk + 1)
            End If

            .TextAlignH = en.印刷セル_テキスト印刷位置.左位置
            ' The name cell is copied from the label at left 100, so it sits at 340. The 様 cell
            ' copied from it then sits at 340+330 = 670.
            .left = .left + 240
            .width = 0
        End With
        pt = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.同位置コピー, 1)
        With pt
            .Fontsize = 11
            .FontBold = False
            .Text1 = "様"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左位置
            .left = .left + 330

        End With
        ' Copies the 630-wide label cell again and turns it into a zero-height bottom rule 6 below
        ' the row (top 156), which underlines the whole name area.
        pt = pt.CellCopy(pCellbase, pdList, en.印刷セル_コピー方向.同位置コピー, 1)
        With pt
            .AttrLine = True
            .FrameBold = en.印刷セル_罫線.外枠下線
            .top = pTop + 6
            .height = 0
        End With

        pt = New c印刷_Cell
        pdList.Add(pt)

        With pt
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            If 予防タイトル Then
                .Text1 = "計画作成者氏名"
                .width = 1200 * 2 / 3
            Else
                .Text1 = "居宅サービス計画作成者（担当者）氏名"
                .width = 1200
            End If

            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左位置
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中央
            ' The planner block starts 740 right of the user label, at 840. The name then goes to
            ' 1240 (prevention) or 1540.
            .left = vL + 740
            .top = pTop
        End With

        pCellbase = pt
        pt = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.同位置コピー, 1)
        With pt
            .Fontsize = 11
            .Text1 = 計画作成者
            .TextAlignH = en.印刷セル_テキスト印刷位置.左位置
            If 予防タイトル Then
                .left = .left + 400
            Else
                .left = .left + 700
            End If
            .width = 0
        End With
        ' Copies the planner label, so the underline has the label's width: 800 or 1200.
        pt = pt.CellCopy(pCellbase, pdList, en.印刷セル_コピー方向.同位置コピー, 1)
        With pt
            .AttrLine = True
            .FrameBold = en.印刷セル_罫線.外枠下線
            .top = pTop + 6
            .height = 0
        End With

        '項目

        pt = New c印刷_Cell
        pdList.Add(pt)

        With pt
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

        ' 年月日
        pCellbase = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.下コピー, 1)
        With pCellbase
            .height = 1400
        End With

        pt = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.右コピー, 1)
        With pt
            .Text1 = "内　　　容"
            .width = Yoko内容width
        End With
        pCellbase = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.下コピー, 1)
        With pCellbase
            .height = 1400
        End With

        'とりあえず右に印刷
        pt = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.右コピー, 1)
        With pt
            .Text1 = "年月日"
            .width = Yoko年月日width
        End With

        pCellbase = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.下コピー, 1)
        With pCellbase
            .height = 1400
        End With

        pt = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.右コピー, 1)
        With pt
            .Text1 = "内　　　容"
            .width = Yoko内容width
        End With

        ' Read before the last copy, so RefTop is 206+50 = 256, just under the heading row.
        RefTop = pt.top + pt.height
        pCellbase = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.下コピー, 1)
        With pCellbase
            .height = 1400
        End With

    End Sub

    ''' <summary>
    ''' Draws one record as a framed heading cell and a framed content cell. Each is filled with
    ''' 40-high unframed line cells, and RefTop moves below the record so the next one stacks under
    ''' it.
    ''' </summary>
    Private Sub PrintKeikakusyoYokoBody(ByVal printType As Integer,
                                         ByRef pdList As List(Of c印刷_Cell), _
                                         ByRef RefTop As Integer, ByVal StrList As List(Of c複数行),
                                         ByVal GyoKaisu As Integer, ByVal PageNo As Integer, ByVal printWidth As Integer)
        Dim pL As Integer '印刷セル_開始左位置
        Dim sLine As c複数行 = StrList(0)
        Dim pTop As Integer = RefTop '初期開始top位置


        ' Even page groups go to the right-hand column: 100+380+900 = 1380. Odd groups use the
        ' left edge 100.
        If PageNo Mod 2 = 0 Then
            pL = LeftYoko開始 + Yoko年月日width + Yoko内容width
        Else
            pL = LeftYoko開始
        End If

        Dim pt As New c印刷_Cell
        pdList.Add(pt)

        With pt
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左位置
            .top = RefTop
            .left = pL
            ' Frame height is 40 per line, so a record with 行数 5 takes 200 and moves RefTop down
            ' by 200.
            .height = (sLine.行数 * 40)
            .width = Yoko年月日width

            ' Emphasis (強調印字オプション "1") makes the frame double-lined and bolds every line cell.
            If sLine.強調表示 Then
                .FontBold = True
                .FrameBold = en.印刷セル_罫線.外枠二重線
            End If

        End With


        Dim pCell As c印刷_Cell = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.同位置コピー, 1)
        With pCell
            .NoFrame = True
            .height = 40
            .Text1 = sLine.見出し(1)

            If sLine.強調表示 Then
                .FontBold = True
            End If

        End With

        For y_cnt As Integer = 2 To sLine.行数
            pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下コピー, 1)
            With pCell
                .Text1 = sLine.見出し(y_cnt)

                If sLine.強調表示 Then
                    .FontBold = True
                End If

            End With
        Next

        ' Set from the heading frame, which has the same height as the content frame.
        RefTop = pt.top + pt.height

        ' The content frame is right-copied, but left is then set explicitly to pL plus the date
        ' width, so it lines up with the header's content column.
        Dim pCell1内容 As c印刷_Cell = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.右コピー, 1)
        With pCell1内容
            .left = pL + Yoko年月日width
            .width = Yoko内容width

            If sLine.強調表示 Then
                .FontBold = True
                .FrameBold = en.印刷セル_罫線.外枠二重線
            End If

        End With

        pCell = pCell1内容.CellCopy(pCell1内容, pdList, en.印刷セル_コピー方向.同位置コピー, 1)
        With pCell
            .NoFrame = True
            .height = 40
            .Text1 = sLine.本文(1)


            If sLine.強調表示 Then
                .FontBold = True
            End If


        End With


        For y_cnt As Integer = 2 To sLine.行数
            pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下コピー, 1)
            With pCell
                .Text1 = sLine.本文(y_cnt)

                If sLine.強調表示 Then
                    .FontBold = True
                End If


            End With
        Next

    End Sub

    ''' <summary>
    ''' Adds the office-name line at top 1750 and the page number at 1800.
    ''' </summary>
    Private Sub PrintKeikakusyoYokoFooter(ByVal printType As Integer, _
                                                   ByRef pdList As List(Of c印刷_Cell), ByVal PageCount As Integer, ByVal printWidth As Integer)
        Dim pt As New c印刷_Cell
        pdList.Add(pt)

        With pt
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            ' The label depends on has自社_介護予防支援事業; the office name is appended after it in either
            ' case.
            Dim typeName = If(has自社_介護予防支援事業(), "地域包括支援センター：", "居宅介護支援事業所：")
            .Text1 = typeName & get居宅介護支援_自社事業所名称()
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左位置
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中央
            .left = LeftYoko開始
            .top = 1750
            .width = printWidth
        End With

        pt = New c印刷_Cell
        pdList.Add(pt)

        With pt
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            ' PageCount here is the caller's list count, so the printed number is one more than
            ' the sheets already collected.
            .Text1 = PageCount + 1
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中央
            .left = 0
            .top = 1800
            .width = printWidth '印刷用紙の中央からはみ出ないこと
        End With
    End Sub

    ''' <summary>
    ''' Portrait layout metrics, set only inside PrintKeikakusyoTate (300, 150, 380, 900, left 50),
    ''' which must therefore run before the Tate helpers.
    ''' </summary>
    Private Tate年月日width As Integer
    Private Tate時刻width As Integer
    Private Tate分類width As Integer
    Private Tate内容width As Integer
    Private LeftTate開始 As Integer
    Public Sub PrintKeikakusyoTate(ByVal printType As Integer, ByRef PrintDataListOfList As List(Of List(Of c印刷_Cell)))
        Dim SeparaterList As New List(Of List(Of c複数行))

        Dim o記録行 As New c複数行

        '' 必要なセル列数を求める

        Dim GyoSuList As Integer()
        For Each t As c記録系_基本 In 詳細行リスト

            Dim maxCell As Integer = 0
            ' Seven slots, but only 0 to 3 are filled. The rest stay 0 and never raise the
            ' maximum.
            GyoSuList = New Integer(6) {}

            Dim cLine As New List(Of c複数行)
            Dim Jikoku As String = "  :  "
            If isNullDate(t.時刻) = False Then
                Jikoku = fc.d日付関係.時間HM(t.時刻, False)
            End If
            o記録行 = New c複数行

            '年月日・時刻
            o記録行.本文 = m印刷処理.MakeSentence(fc.d日付関係.和暦YMD(t.年月日, False) & vbCrLf & vbCrLf & Jikoku, 15, vbCrLf, False)
            GyoSuList(0) = o記録行.本文.Length
            If t.強調印字オプション = "1" Then
                o記録行.強調表示 = True
            Else
                o記録行.強調表示 = False
            End If

            cLine.Add(o記録行)

            '場所
            o記録行 = New c複数行
            o記録行.本文 = m印刷処理.MakeSentence(t.場所, 4, vbCrLf, False)
            GyoSuList(1) = o記録行.本文.Length
            If t.強調印字オプション = "1" Then
                o記録行.強調表示 = True
            Else
                o記録行.強調表示 = False
            End If
            cLine.Add(o記録行)

            '分類
            o記録行 = New c複数行
            o記録行.本文 = m印刷処理.MakeSentence(t.分類, 11, vbCrLf, False)
            GyoSuList(2) = o記録行.本文.Length
            If t.強調印字オプション = "1" Then
                o記録行.強調表示 = True
            Else
                o記録行.強調表示 = False
            End If

            cLine.Add(o記録行)

            '内容
            o記録行 = New c複数行
            o記録行.本文 = m印刷処理.MakeSentence(t.内容, 26, vbCrLf, False)
            GyoSuList(3) = o記録行.本文.Length
            If t.強調印字オプション = "1" Then
                o記録行.強調表示 = True
            Else
                o記録行.強調表示 = False
            End If

            cLine.Add(o記録行)

            '行数を最大数に合わせる
            '' 見出し、本文とも同じ行数の可能性が高い
            For Each v As Integer In GyoSuList
                If v > maxCell Then
                    maxCell = v
                End If
            Next

            ' All four columns get 行数 = maxCell-1, and their arrays are resized to that upper
            ' bound. With lengths 4, 2, 3 and 6, maxCell is 6 and 行数 is 5, so every column prints
            ' indexes 1 to 5 at the same height (200).
            For Each o記録行 In cLine
                o記録行.行数 = maxCell - 1
            Next

            For Each o記録行 In cLine
                ReDim Preserve o記録行.見出し(maxCell - 1)
                ReDim Preserve o記録行.本文(maxCell - 1)

            Next

            SeparaterList.Add(cLine)

        Next

        '構造変更
        '1ページに収まる単位なりそいでいます
        Tate年月日width = 300
        Tate時刻width = 150
        Tate分類width = 380
        Tate内容width = 900
        LeftTate開始 = 50

        ' Groups records into pages for the portrait layout. Unlike the landscape layout, every
        ' group here becomes its own sheet.
        Dim PageSepList As List(Of List(Of List(Of c複数行))) = ChangePageList(SeparaterList, 60, 60, True)

        Dim printWidth As Short = m印刷処理.PrintableSize.Width
        Dim pdList As List(Of c印刷_Cell) = New List(Of c印刷_Cell)
        Dim refT As Integer = 0
        Dim GyoKaisu As Integer
        Dim PageCount = 0

        For Each Onepage_b In PageSepList

            '改ページ時に処理
            PageCount += 1

            ' Every page group resets the top position and counter, starts a new pdList and prints
            ' a header.
            refT = 0
            GyoKaisu = 0
            pdList = New List(Of c印刷_Cell)
            PrintKeikakusyoTateHeader(printType, PageCount, pdList, refT, printWidth)


            ' ページの中身
            For Each Onep_c_Line In Onepage_b
                ' A record where every array has length 1 gets 行数 0 and is skipped.
                If Onep_c_Line(0).行数 = 0 Then Continue For
                GyoKaisu += 1
                PrintKeikakusyoTateBody(printType, pdList, refT, Onep_c_Line, GyoKaisu, PageCount, printWidth)
            Next

            ' Counted before the append, so sheets are numbered one after another from the list's
            ' existing size plus one.
            PrintKeikakusyoTateFooter(printType, pdList, PrintDataListOfList.Count, printWidth)
            PrintDataListOfList.Add(pdList)
        Next

    End Sub

    ''' <summary>
    ''' Builds the portrait header: title at 100, name row at 200, and four column headings at 250.
    ''' Each heading has a 2400-high frame beneath it, and RefTop is returned as 300.
    ''' </summary>
    Private Sub PrintKeikakusyoTateHeader(ByVal printType As Integer, ByVal PageNo As Integer,
                                                   ByRef pdList As List(Of c印刷_Cell), _
                                                   ByRef RefTop As Integer, ByVal printWidth As Integer)
        Dim pL As Integer = 10 '印刷セル_開始左位置
        Dim pTop As Integer = 100 '初期開始top位置
        Dim RowTitles(0) As String
        Dim FrameColor As Long = RGB(212, 212, 212)
        Dim pt As New c印刷_Cell
        Dim vW As Integer
        Dim vL As Integer
        Dim sk As Integer
        Dim del As String

        Dim pCellbase As c印刷_Cell
        pdList.Add(pt)

        With pt
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 15
            .FontBold = True
            If 予防タイトル = True Then
                .Text1 = "介護予防支援経過"
            Else
                .Text1 = "介護支援経過"
            End If

            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中央
            .NoFrame = True
            .left = 0
            .top = pTop ' 100
            pTop = .top
            .height = 0
            .width = printWidth
        End With

        '事業所コード等
        サービス計画_共通_印刷Cell.Create印刷Cell_枠外作成年月日(pdList, pt, 30, printWidth - 620, 570, 50)


        pt = New c印刷_Cell
        pdList.Add(pt)

        With pt
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "利用者名"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左位置
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中央
            .left = LeftTate開始
            ' The name row sits 100 below the title, and pTop then tracks this row for the
            ' underlines and the planner block.
            .top = pTop + 100
            .width = 630
            vL = .left
            vW = .width
            pTop = .top
        End With
        pCellbase = pt
        del = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, get利用者情報(FK_利用者).simei, 0)
        pt = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.同位置コピー, 1)
        With pt
            If Len(del) > 8 Then
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
            Else
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 11
            End If

            .Text1 = del
            If Len(del) > 8 Then
                If InStr(del, " ") > 0 Then
                    sk = InStr(del, " ")
                Else
                    sk = 8
                End If
                .Text1 = Mid(del, 1, sk)
                .Text2 = Mid(del, sk + 1)
            End If

            .TextAlignH = en.印刷セル_テキスト印刷位置.左位置
            .left = .left + 240

            .width = 0
        End With
        pt = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.同位置コピー, 1)
        With pt
            .Fontsize = 11
            .FontBold = False
            .Text1 = "様"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左位置
            .left = .left + 330
        End With

        pt = pt.CellCopy(pCellbase, pdList, en.印刷セル_コピー方向.同位置コピー, 1)
        With pt
            .AttrLine = True
            .FrameBold = en.印刷セル_罫線.外枠下線
            .top = pTop + 6
            .height = 0
        End With

        pt = New c印刷_Cell
        pdList.Add(pt)

        With pt
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            If 予防タイトル Then
                .Text1 = "計画作成者氏名"
                .width = 1200 * 2 / 3
            Else
                .Text1 = "居宅サービス計画作成者（担当者）氏名"
                .width = 1200
            End If

            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左位置
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中央
            .left = vL + 740
            .top = pTop
        End With

        pCellbase = pt
        pt = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.同位置コピー, 1)
        With pt
            .Fontsize = 11
            .Text1 = 計画作成者
            .TextAlignH = en.印刷セル_テキスト印刷位置.左位置
            If 予防タイトル Then
                .left = .left + 400
            Else
                .left = .left + 700
            End If
            .width = 0
        End With
        pt = pt.CellCopy(pCellbase, pdList, en.印刷セル_コピー方向.同位置コピー, 1)
        With pt
            .AttrLine = True
            .FrameBold = en.印刷セル_罫線.外枠下線
            ' Unlike the landscape version, the planner underline is fixed at 990 wide instead of
            ' keeping the label width.
            .width = 990
            .top = pTop + 6
            .height = 0
        End With

        '項目

        pt = New c印刷_Cell
        pdList.Add(pt)

        With pt
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "年月日・時刻"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .width = Tate年月日width
            .left = LeftTate開始
            ' Headings start 50 below the name row, at 250, with height 50.
            .top = pTop + 50
            .height = 50
        End With

        ' 年月日
        pCellbase = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.下コピー, 1)
        With pCellbase
            .height = 2400
        End With

        pt = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.右コピー, 1)
        With pt
            ' This column is titled 場所, and its width comes from Tate時刻width (150).
            .Text1 = "場所"
            .width = Tate時刻width
        End With
        pCellbase = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.下コピー, 1)
        With pCellbase
            .height = 2400
        End With

        pt = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.右コピー, 1)
        With pt
            .Text1 = "分類"
            .width = Tate分類width
        End With
        pCellbase = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.下コピー, 1)
        With pCellbase
            .height = 2400
        End With

        pt = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.右コピー, 1)
        With pt
            .Text1 = "内　　　容"
            .width = Tate内容width
        End With
        ' Read before the last copy: 250+50 = 300.
        RefTop = pt.top + pt.height
        pCellbase = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.下コピー, 1)
        With pCellbase
            .height = 2400
        End With

    End Sub

    ''' <summary>
    ''' Draws one record as four framed columns of 40-high line cells.
    ''' </summary>
    Private Sub PrintKeikakusyoTateBody(ByVal printType As Integer,
                                                           ByRef pdList As List(Of c印刷_Cell), _
                                                           ByRef RefTop As Integer, ByVal StrList As List(Of c複数行),
                                                           ByVal GyoKaisu As Integer, ByVal PageNo As Integer, ByVal printWidth As Integer)
        Dim pL As Integer
        Dim pTop As Integer = RefTop '初期開始top位置
        Dim cb As Boolean = False
        ' 複数行中、1行でも0なら
        For Each cLine重複複数行 In StrList
            ' The caller resized all four arrays to the same length, so this early return, which
            ' adds nothing and leaves RefTop unchanged, fires only when that length is 1 or less.
            If cLine重複複数行.本文.Length <= 1 Then
                cb = True
            End If
        Next

        If cb = True Then
            Return
        End If

        ' Order matches how PrintKeikakusyoTate filled the list: date/time, 場所, 分類, 内容. The 場所
        ' entry is the one held in sLine時刻.
        Dim sLine年月日 As c複数行 = StrList(0)
        Dim sLine時刻 As c複数行 = StrList(1)
        Dim sLine分類 As c複数行 = StrList(2)
        Dim sLine内容 As c複数行 = StrList(3)

        Dim pCell As c印刷_Cell
        Dim pCell複数行 As c印刷_Cell


        pL = LeftTate開始

        Dim pt As New c印刷_Cell
        pdList.Add(pt)

        With pt
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左位置
            .top = RefTop
            .left = pL
            ' All four columns share this height, because 行数 was made equal for the record's
            ' columns.
            .height = (sLine年月日.行数 * 40)
            .width = Tate年月日width

            If sLine年月日.強調表示 Then
                .FontBold = True
                .FrameBold = en.印刷セル_罫線.外枠二重線
            End If
        End With

        ' RefTop moves below the record before the column cells are built. Those cells copy pt's
        ' position, so the earlier update does not shift them.
        RefTop = pt.top + pt.height

        pCell = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.同位置コピー, 1)
        With pCell
            .NoFrame = True
            .height = 40
            .Text1 = sLine年月日.本文(1)

            '上でもような処理するけど、なんかぎこちない追加処理
            If sLine年月日.強調表示 Then
                .FontBold = True

            End If

        End With

        For y_cnt As Integer = 2 To sLine年月日.行数
            pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下コピー, 1)
            With pCell
                .Text1 = sLine年月日.本文(y_cnt)

                '上でもような処理するけど、なんかぎこちない追加処理
                If sLine年月日.強調表示 Then
                    .FontBold = True

                End If

            End With
        Next

        '時刻
        pCell複数行 = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.右コピー, 1)
        With pCell複数行
            .width = Tate時刻width

            If sLine時刻.強調表示 Then
                .FontBold = True
                .FrameBold = en.印刷セル_罫線.外枠二重線
            End If

        End With

        pCell = pCell複数行.CellCopy(pCell複数行, pdList, en.印刷セル_コピー方向.同位置コピー, 1)
        With pCell
            .NoFrame = True
            .height = 40
            .Text1 = sLine時刻.本文(1)
            If sLine時刻.強調表示 Then
                .FontBold = True

            End If

        End With

        For y_cnt As Integer = 2 To sLine時刻.行数

            pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下コピー, 1)

            With pCell
                .Text1 = sLine時刻.本文(y_cnt)
                If sLine時刻.強調表示 Then
                    .FontBold = True
                End If
            End With
        Next

        pCell複数行 = pCell複数行.CellCopy(pCell複数行, pdList, en.印刷セル_コピー方向.右コピー, 1)
        With pCell複数行
            .width = Tate分類width

            If sLine分類.強調表示 Then
                .FontBold = True
                .FrameBold = en.印刷セル_罫線.外枠二重線
            End If

        End With

        pCell = pCell複数行.CellCopy(pCell複数行, pdList, en.印刷セル_コピー方向.同位置コピー, 1)
        With pCell
            .NoFrame = True
            .height = 40
            .Text1 = sLine分類.本文(1)
            If sLine分類.強調表示 Then
                .FontBold = True

            End If

        End With

        For y_cnt As Integer = 2 To sLine分類.行数
            pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下コピー, 1)
            With pCell
                .Text1 = sLine分類.本文(y_cnt)

                If sLine分類.強調表示 Then
                    .FontBold = True

                End If

            End With
        Next

        pCell複数行 = pCell複数行.CellCopy(pCell複数行, pdList, en.印刷セル_コピー方向.右コピー, 1)
        With pCell複数行
            .width = Tate内容width

            If sLine内容.強調表示 Then
                .FontBold = True
                .FrameBold = en.印刷セル_罫線.外枠二重線
            End If
        End With

        pCell = pCell複数行.CellCopy(pCell複数行, pdList, en.印刷セル_コピー方向.同位置コピー, 1)
        With pCell
            .NoFrame = True
            .height = 40
            .Text1 = sLine内容.本文(1)

            If sLine内容.強調表示 Then
                .FontBold = True

            End If

        End With

        For y_cnt As Integer = 2 To sLine内容.行数
            pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下コピー, 1)
            With pCell
                .Text1 = sLine内容.本文(y_cnt)

                If sLine内容.強調表示 Then
                    .FontBold = True
                End If

            End With
        Next

    End Sub

    ''' <summary>
    ''' Same as the landscape footer but lower on the page: the office line at 2750 and the page
    ''' number at 2800, which is the list count plus one.
    ''' </summary>
    Private Sub PrintKeikakusyoTateFooter(ByVal printType As Integer,
                                                   ByRef pdList As List(Of c印刷_Cell), ByVal PageCount As Integer, ByVal printWidth As Integer)
        Dim pt As New c印刷_Cell
        pdList.Add(pt)

        With pt
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            Dim typeName = If(has自社_介護予防支援事業(), "地域包括支援センター：", "居宅介護支援事業所：")
            .Text1 = typeName & get居宅介護支援_自社事業所名称()
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左位置
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中央
            .left = LeftTate開始
            .top = 2750
            .width = printWidth
        End With

        pt = New c印刷_Cell
        pdList.Add(pt)

        With pt
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = PageCount + 1
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中央
            .left = 0
            .top = 2800
            .width = printWidth
        End With

    End Sub

End Class
