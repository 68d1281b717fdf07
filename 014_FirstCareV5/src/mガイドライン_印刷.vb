' Lays out the pages of a guideline-style assessment print as lists of c印刷_Cell objects, each
' given a font, text, frame, colour and size. Each Print… routine takes a shared pdList and a
' starting cell, and chains new cells from it with CellCopy in a chosen direction. Most routines
' return the bottom edge of their block through RefTop, so the caller can place the next block
' below it. GuideLinePrintData fills KijunData.氏名, which the footer later prints. cPrint要介護認定項目欄
' holds one row of the care-need item table, and its selected choices are kept as a digit string.
Imports FCLib
Imports FCLib.en
Imports FCLib.fc

Module mガイドライン_印刷
    ''' <summary>
    ''' One row of the care-need table: a serial label, a title that may hold a vbCr line break, the
    ''' selected choice digits, and how many choices the row offers.
    ''' </summary>
    Public Class cPrint要介護認定項目欄
        Public 通番 As String
        Public 題名 As String
        Public 項目 As String '「 」選択項目番号を入力する   例： 1357
        Public 要素数 As Integer

        Public Sub New(p0 As String, p1 As String, p2 As String, p3 As Integer)
            通番 = p0
            題名 = p1
            ' An empty selection becomes the string "0", which matches no choice number 1..n, so
            ' no choice gets a circle.
            If p2 = "" Then
                p2 = 0
            End If
            項目 = p2
            要素数 = p3
        End Sub

    End Class
    ''' <summary>
    ''' Only prepares header values and stores the user's name, cut to 10 characters, into
    ''' KijunData.氏名 for the footer.
    ''' </summary>
    Public Sub GuideLinePrintData(ByVal PrintDataListOfList As List(Of List(Of c印刷_Cell)), ByVal KijunData As cデータ_ガイドライン00_基準, ByVal mND As cデータ_利用者情報_認定調査票)
        Dim Int用紙幅 = CShort(m印刷処理.PrintableSize.Width)
        Dim BackColor = System.Drawing.Color.FromArgb(212, 212, 212)
        Dim コピーHeader = New List(Of c印刷_Cell)
        Dim filter = String.Format("[登録seq番号] = '{0}'", KijunData.登録seq番号)
        KijunData.氏名 = Left(mCashManager.Get利用者情報(KijunData.FK_利用者).simei, 10)

    End Sub

    ''' <summary>
    ''' Adds a centred "-n-" page number and, to its right, the user's name, the sheet number and
    ''' the creation date; page 6 sits 50 units lower (top 2700) than the other pages (2650).
    ''' </summary>
    Public Sub PrintガイドラインFooter(ByRef pdList As List(Of c印刷_Cell), ByVal KijunData As cデータ_ガイドライン00_基準, pNo As Integer)
        '-----------------------------------------
        '-----------------------------------------
        'アクティブレイアウト
        '-----------------------------------------
        Dim pCell As New c印刷_Cell
        pdList.Add(pCell)

        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False
            .Text1 = "-" & pNo & "-"
            .TextAlignH = 印刷セル_テキスト印刷位置.中央
            .NoFrame = True
            .left = 850
            If pNo = 6 Then
                .top = 2700
            Else
                .top = 2650
            End If
            .height = 50
            .width = 50
        End With

        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .NoFrame = True
            If pNo = 6 Then
                .top = 2700
            Else
                .top = 2650
            End If
            .left = 1250
            .height = 35

            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .TextAlignH = 印刷セル_テキスト印刷位置.左

            .Text1 = "利用者氏名：" & KijunData.氏名
        End With

        ' The second cell is derived from the name cell, so it keeps its font, height and
        ' frameless style.
        pCell = pCell.CellCopy(pCell, pdList, 印刷セル_コピー方向.ソフト右へ, 1)
        With pCell
            ' "0#" pads the sheet number to two digits, so 3 prints as "03".
            .Text1 = "No：" & Format(KijunData.作成番号, "0#") & "　作成日：" & d日付関係.和暦YMD(KijunData.作成年月日, False)
        End With
    End Sub

    ''' <summary>
    ''' Draws the care-need item table: a grey frame holding a vertical caption, then one row per
    ''' a項目 element, with a choice-1 cell, a grey cell of width w2, and choices 2..要素数 laid beneath
    ''' it, each circled when its digit appears in 項目.
    ''' </summary>
    Public Sub Printガイドライン要介護認定項目欄(ByRef pdList As List(Of c印刷_Cell), pCell As c印刷_Cell, ByVal a項目() As cPrint要介護認定項目欄, ByVal hgt As Integer, ByVal w1 As Integer, w2 As Integer, Int白枠数 As Integer, Optional ByRef RefTop As Integer = 0)

        Dim intHgt = hgt
        Dim pWk As c印刷_Cell

        pCell = pCell.CellCopy(pdList, 印刷セル_コピー方向.ソフト右へ)
        '---------------------
        '  白枠
        '---------------------
        With pCell '白い枠です。
            .NoFrame = False 'レベルの部分の枠線です。
            .BackColor = Color.FromArgb(212, 212, 212)
            ' The grey frame spans only the rows not reserved as white boxes; for example hgt 80,
            ' 9 items and 2 white boxes give a height of 560, and the transparent cell below gets
            ' 160.
            .height = intHgt * (a項目.Length - Int白枠数)
            .width = 60
        End With
        Dim tmp = pCell
        Dim topL As Integer = hgt + 10
        Dim wid As Integer = 40
        ' Nine-item tables and rows under 90 units high use a narrower caption starting higher;
        ' otherwise the caption starts hgt+10 down with width 40.
        If a項目.Length = 9 Then
            wid = 30
            topL = 50
        Else
            If hgt < 90 Then
                wid = 30
                topL = 100
            End If
        End If
        pCell.Cell縦書き(pdList, "要 介 護 認 定 項 目", topL, wid, 8, pCell.FontName)
        pCell = pCell.CellCopy(pdList, 印刷セル_コピー方向.ソフト右へ)
        With pCell  '白い枠です。その下にまた白枠を作ります。
            .BackColor = Color.Transparent
            .height = intHgt * Int白枠数
        End With
        ' RefTop is the bottom of the transparent white-box cell, not of the last item row.
        RefTop = pCell.top + pCell.height

        ' Rows are chained from the grey frame, not from the white-box cell just made.
        pCell = tmp
        '------------------------------------------
        '「通番,　　 / ,1-2,要介護認定項目,へ加筆      
        '    /,1-2,   ,1-2,      要介護基準時所要時間,の列         
        '------------------------------------------
        For Int As Integer = 0 To a項目.Length - 1

            ' The first row is placed with 右 beside the frame; later rows use ソフト右へ from the
            ' previous row's cell.
            If Int = 0 Then
                pCell = pCell.CellCopy(pdList, 印刷セル_コピー方向.右)
            Else
                pCell = pCell.CellCopy(pdList, 印刷セル_コピー方向.ソフト右へ)
            End If
            '通番の枠を作ります。
            With pCell
                .Fontsize = 8
                .BackColor = Color.Transparent
                .TextAlignH = 印刷セル_テキスト印刷位置.左
                .width = w1
                .height = intHgt
            End With

            Dim pWk小 = pCell.CellCopy(pdList, 印刷セル_コピー方向.下)
            With pWk小
                .NoFrame = True
                .width = 80
                .Text1 = a項目(Int).通番
            End With

            pWk小 = pWk小.CellCopy(pdList, 印刷セル_コピー方向.右)
            With pWk小  '項目

                .width = 60
                Dim WkAry = Split(a項目(Int).題名, vbCr)
                ' Padding to two elements lets a one-line title leave Text2 unset instead of
                ' failing on index 1.
                ReDim Preserve WkAry(1)
                .Text1 = WkAry(0)
                .Text2 = WkAry(1)
                ' Longer titles shrink the font: more than 14 characters uses 6, 13–14 uses 7, and
                ' anything shorter uses 8.
                If a項目(Int).題名.Length > 14 Then
                    .Fontsize = 6
                ElseIf a項目(Int).題名.Length > 12 Then
                    .Fontsize = 7
                Else
                    .Fontsize = 8
                End If
            End With

            '白枠（１）
            pWk = pCell.CellCopy(pdList, 印刷セル_コピー方向.右)
            With pWk
                .Text1 = "1"
                .TextAlignH = 印刷セル_テキスト印刷位置.中央
                .width = 40
                ' Each character of 項目 goes through CInt, so it must be a digit; a single digit
                ' can only mark choices 1 to 9.
                For i As Integer = 1 To a項目(Int).項目.Length
                    If 1 = CInt(Mid(a項目(Int).項目, i, 1)) Then
                        .WithCircle = 20
                    End If
                Next
            End With

            '要因です。
            pWk = pWk.CellCopy(pdList, 印刷セル_コピー方向.右)
            With pWk
                .width = w2
                .BackColor = Color.FromArgb(212, 212, 212)
            End With

            '枠線を引いている部分です。白い枠（２）
            For k = 1 To a項目(Int).要素数 - 1
                If k = 1 Then
                    pWk = pWk.CellCopy(pdList, 印刷セル_コピー方向.下)
                Else
                    pWk = pWk.CellCopy(pdList, 印刷セル_コピー方向.右)
                End If
                With pWk
                    .NoFrame = True
                    .Text1 = CStr(k + 1)
                    .BackColor = Color.Transparent
                    ' Each choice gets an equal share of w2 minus 1, for example w2 300 and 3
                    ' choices give 99.
                    .width = (w2 / a項目(Int).要素数) - 1
                    For j = 1 To a項目(Int).項目.Length
                        If (k + 1) = CInt(Mid(a項目(Int).項目, j, 1)) Then
                            .WithCircle = 20
                        End If
                    Next
                End With
            Next
        Next
    End Sub
    ''' <summary>
    ''' Builds the help-needed table: a grey heading from 見出しStr(0..1), column titles, a bold
    ''' outline whose height covers the title band plus every row, then one numbered row per a項目Str
    ''' row using columns 0–4.
    ''' </summary>
    Public Sub Printガイドライン要援助目欄(ByRef pdList As List(Of c印刷_Cell), pCell As c印刷_Cell, ByVal wid As Integer, 見出しStr() As String, a項目Str(,) As String, Optional ByRef RefTop As Integer = 0)
        Dim intHgt As Integer

        Dim pWk2 As New c印刷_Cell

        intHgt = 80

        Dim wid現状 As Integer = 200

        Dim wid計画 = 120
        pCell = pCell.CellCopy(pdList, 印刷セル_コピー方向.ソフト右へ)
        With pCell
            .Fontsize = 8

            .NoFrame = False
            .BackColor = Color.FromArgb(212, 212, 212)

            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .Text1 = 見出しStr(0)
            .Text2 = 見出しStr(1)

            .height = intHgt
            .width = 200
        End With
        ' pWk2 keeps the heading cell, so 希望 can be aligned to its top and the rows can later
        ' start from it.
        pWk2 = pCell
        '------------------------   ▼
        'タイトルの部分です。
        pCell = pCell.CellCopy(pdList, 印刷セル_コピー方向.右)
        With pCell
            .TextAlignH = 印刷セル_テキスト印刷位置.中央
            .Text1 = "援助の現状"
            .height = intHgt / 2
            .width = (wid * 2)
        End With

        pCell = pCell.CellCopy(pdList, 印刷セル_コピー方向.ソフト右へ)
        With pCell
            .Text1 = "家族実施"
            .width = wid
            .Fontsize -= 2
        End With

        pCell = pCell.CellCopy(pdList, 印刷セル_コピー方向.右)
        With pCell
            ' Below width 120, "サービス実施" is split over two lines to fit.
            If wid < 120 Then
                .Text1 = "サービス"
                .Text2 = "実施"
            Else
                .Text1 = "サービス実施"
            End If
            .Fontsize -= 1
        End With

        pCell = pCell.CellCopy(pdList, 印刷セル_コピー方向.右)
        With pCell
            .Text1 = "希望"
            .top = pWk2.top
            .height = intHgt
            .Fontsize += 2
        End With

        pCell = pCell.CellCopy(pdList, 印刷セル_コピー方向.右)
        With pCell
            .BackColor = Color.Transparent
            .Text1 = "要援助"
            .Text2 = "→計画"
        End With

        pCell = pCell.CellCopy(pdList, 印刷セル_コピー方向.下)
        With pCell
            .FrameBold = 5
            ' The bold outline is 80 units per data row plus one title row, so 3 rows give 320;
            ' RefTop takes its bottom edge.
            .height = intHgt * (a項目Str.GetLength(0) + 1)
        End With
        RefTop = pCell.top + pCell.height
        '------------------------   ▲

        pCell = pWk2
        For Int As Integer = 0 To a項目Str.GetLength(0) - 1

            '0行目
            pCell = pCell.CellCopy(pdList, 印刷セル_コピー方向.ソフト右へ)
            With pCell
                .Fontsize = 7
                .TextAlignH = 印刷セル_テキスト印刷位置.左

                Dim ary() As String = Split(a項目Str(Int, 0), vbCr)
                ReDim Preserve ary(1)

                ' The row number is 1-based, and a second line after vbCr is indented with two
                ' spaces; the padded second element prints nothing when the label has no line
                ' break.
                .Text1 = CStr(Int + 1) & ")" & ary(0)
                If ary(1) <> "" Then
                    .Text2 = "  " & ary(1)
                End If

                .NoFrame = False
                .BackColor = Color.Transparent
            End With

            '１行目

            pWk2 = pCell.CellCopy(pdList, 印刷セル_コピー方向.右)
            With pWk2  '項目
                .Fontsize = 9
                .TextAlignH = 印刷セル_テキスト印刷位置.中央
                .Text1 = a項目Str(Int, 1)
                .width = wid
            End With

            '白紙の部分です。'２行目
            pWk2 = pWk2.CellCopy(pdList, 印刷セル_コピー方向.右)
            With pWk2  '項目
                .Text1 = a項目Str(Int, 2)
            End With

            '３行目
            pWk2 = pWk2.CellCopy(pdList, 印刷セル_コピー方向.右)
            With pWk2  '項目
                .Text1 = a項目Str(Int, 3)
            End With

            '白紙の部分です。'４行目
            pWk2 = pWk2.CellCopy(pdList, 印刷セル_コピー方向.右)
            With pWk2  '項目
                .Text1 = a項目Str(Int, 4)
            End With

        Next
    End Sub

    ''' <summary>
    ''' Draws a box of hgt by wid below the starting cell, then a heading and up to Int行数 lines of
    ''' the text that MakeSentence returns for Int文字数 characters per line.
    ''' </summary>
    Public Sub Printガイドライン特記(ByRef pdList As List(Of c印刷_Cell), pCell As c印刷_Cell, ByVal Str文字列 As String, ByVal Int行数 As Integer, ByVal Int文字数 As Integer, ByVal hgt As Integer, ByVal wid As Integer, Optional ByRef RefTop As Integer = 0)

        Dim WkAry = m印刷処理.MakeSentence(Str文字列, Int文字数, vbCrLf, False)
        ' Resizing to Int行数 makes indexes 1..Int行数 exist even for short text; index 0 is not
        ' printed by the loop.
        ReDim Preserve WkAry(Int行数)

        pCell = pCell.CellCopy(pdList, 印刷セル_コピー方向.下)
        With pCell
            .NoFrame = False
            .height = hgt
            .width = wid
        End With

        ' RefTop is the box bottom, taken before the heading and text cells are added inside it.
        RefTop = pCell.top + pCell.height

        pCell = pCell.CellCopy(pdList, 印刷セル_コピー方向.下)
        With pCell '特記の四角
            .top += 10
            .NoFrame = True '明細の枠を消すため（矢印の部分の枠を消しています。）
            .Fontsize = 8
            .Text1 = "【特記、解決すべき課題など】"
            .height = 35
        End With
        For i As Integer = 1 To Int行数
            pCell = pCell.CellCopy(pdList, 印刷セル_コピー方向.ソフト右へ)
            With pCell '特記の四角
                .Text1 = WkAry(i)
                ' Only the first text line is moved 10 units to the right.
                If i = 1 Then
                    .left += 10
                End If

            End With
        Next
    End Sub

    ''' <summary>
    ''' For each heading row, draws a grey title, a 現状 column and a 計画 column; each column holds a選択
    ''' line per element, checked from aIs現状 and aIs計画 respectively.
    ''' </summary>
    Public Sub Printガイドライン現状_計画(ByRef pdList As List(Of c印刷_Cell), pCell As c印刷_Cell,
                                    ByVal aStr見出し() As String, ByVal a要素数() As Integer, aStr内容(,) As String,
                                    ByVal aIs現状(,) As Boolean, ByVal aIs計画(,) As Boolean, ByVal wid As Integer, Optional ByRef RefTop As Integer = 0)

        ' Every option line is 40 units high, so a block of n options is 40·n tall.
        Dim intHgt As Integer = 40
        Dim pCell現状 As New c印刷_Cell
        Dim pWk As New c印刷_Cell
        Dim pAll As c印刷_Cell

        For Int As Integer = 0 To aStr見出し.Length - 1
            pCell = pCell.CellCopy(pdList, 印刷セル_コピー方向.ソフト右へ)
            With pCell '項目
                .NoFrame = False
                .Text1 = aStr見出し(Int)
                .TextAlignH = 印刷セル_テキスト印刷位置.中央
                .Fontsize = 7

                .BackColor = Color.FromArgb(212, 212, 212)
                .height = intHgt
                .width = wid * 2
            End With

            pCell = pCell.CellCopy(pdList, 印刷セル_コピー方向.ソフト右へ)
            With pCell
                .BackColor = Color.White
                .width = wid

                'アセスメントシートの一番上にある現状という四角
                If Int = 0 Then
                    .Text1 = "現  状"
                    .TextAlignH = 印刷セル_テキスト印刷位置.中央

                    .height = intHgt
                Else
                    .height = intHgt * a要素数(Int)
                End If
            End With

            ' The current-state column cell is kept so the plan column can be placed to its right
            ' once the options are done.
            pCell現状 = pCell '計画用に取っておきます。
            '-----------現状の部分です。
            If Int = 0 Then
                pCell = pCell.CellCopy(pdList, 印刷セル_コピー方向.ソフト右へ)
                With pCell
                    .height = intHgt * a要素数(Int)
                End With
            End If

            For i = 0 To a要素数(Int) - 1
                If i = 0 Then
                    pWk = pCell.CellCopy(pdList, 印刷セル_コピー方向.下)
                Else
                    pWk = pWk.CellCopy(pdList, 印刷セル_コピー方向.ソフト右へ)
                End If

                With pWk
                    .TextAlignH = 印刷セル_テキスト印刷位置.左
                    .height = intHgt
                    .NoFrame = True

                    ' Content containing vbCr is a fill-in field: text before "/" belongs to 現状
                    ' and text after it to 計画; a bare vbCr prints as ten spaces inside brackets.
                    If InStr(aStr内容(Int, i), vbCr) > 0 Then 'このときは、空欄をつくります。例「（　　　　　　　）」
                        Dim ary = Split(aStr内容(Int, i), "/")
                        ' Only the part before the first "/" is kept for the current-state field.
                        ReDim Preserve ary(0)
                        If ary(0) = vbCr Then
                            .Text1 = "（" & Space(10) & "）"
                        Else
                            .Text1 = "（" & ary(0) & "）"
                        End If
                    Else
                        If aIs現状(Int, i) Then
                            .Text1 = "■"
                        Else
                            .Text1 = "□"
                        End If

                        .Text1 += aStr内容(Int, i)

                        ' The current state reads "見守りのみ" or "介助あり", while the plan reads these
                        ' items with "必要" appended.
                        If aStr内容(Int, i) = "見守り" Then
                            .Text1 += "のみ"
                        ElseIf aStr内容(Int, i) = "介助" Then
                            .Text1 += "あり"
                        End If
                    End If
                End With

                ' A 介助 option also gets a zero-height line cell two widths wide, placed after its
                ' text cell.
                If aStr内容(Int, i) = "介助" Then
                    Dim pCell直線 = New c印刷_Cell
                    pCell直線 = pWk.CellCopy(pdList, 印刷セル_コピー方向.ソフト右へ)
                    With pCell直線 '現状の部分です。
                        .AttrLine = True
                        .height = 0
                        .width = wid * 2
                    End With
                End If

            Next
            '-----------計画の部分です。
            pCell現状 = pCell現状.CellCopy(pdList, 印刷セル_コピー方向.右)
            With pCell現状
                If Int = 0 Then
                    .Text1 = "計  画"
                    .height = intHgt
                Else
                    .height = intHgt * a要素数(Int)
                End If
            End With

            ' The bold frame under the plan caption outlines the block; for row 0 it grows by
            ' 40·要素数 so it also covers the options below the caption.
            pAll = pCell現状.CellCopy(pdList, 印刷セル_コピー方向.下)
            With pAll
                .FrameBold = 5

                If Int = 0 Then
                    .height += intHgt * a要素数(Int)
                End If
            End With

            If Int = 0 Then
                pCell現状 = pCell現状.CellCopy(pdList, 印刷セル_コピー方向.ソフト右へ)
                With pCell現状
                    .height = intHgt * a要素数(Int)

                End With
            End If

            For i = 0 To a要素数(Int) - 1
                If i = 0 Then
                    pWk = pCell現状.CellCopy(pdList, 印刷セル_コピー方向.下)
                Else
                    pWk = pWk.CellCopy(pdList, 印刷セル_コピー方向.ソフト右へ)
                End If

                With pWk
                    .TextAlignH = 印刷セル_テキスト印刷位置.左
                    .height = intHgt
                    .NoFrame = True

                    If InStr(aStr内容(Int, i), vbCr) > 0 Then '空欄の場合
                        Dim ary = Split(aStr内容(Int, i), "/")
                        ' Padding to two elements makes a field with no "/" give an empty plan
                        ' part, which prints as blank brackets.
                        ReDim Preserve ary(1)
                        If ary(1) = "" Then
                            .Text1 = "（" & Space(10) & "）"
                        Else
                            .Text1 = "（" & ary(1) & "）"
                        End If
                    Else

                        If aIs計画(Int, i) Then
                            .Text1 = "■"
                        Else
                            .Text1 = "□"
                        End If

                        .Text1 += aStr内容(Int, i)
                        If aStr内容(Int, i) = "見守り" Or aStr内容(Int, i) = "介助" Then
                            .Text1 += "必要"
                        End If
                    End If
                End With
            Next
        Next

    End Sub

End Module
