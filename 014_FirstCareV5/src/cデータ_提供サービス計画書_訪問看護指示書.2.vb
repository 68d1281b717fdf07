' Builds the printable layout cells for a form block: a care-level row, a pressure-ulcer-depth row
' and a seven-row device grid, each with circles drawn over the option that matches the data, plus
' a dementia-status row and a vertical side caption. Each cell is appended to pdList, mostly by
' CellCopy from the previous cell in a right, down or same-position direction, so widths, heights
' and tops carry over unless reset. Reftop is the running vertical position and Int1ページ目書き込み行 the
' running row count. Before each row group, f_ChangePage_行数指定で改ページ is given the number of rows
' about to be written, and both counters are then advanced by that amount. The public fields below
' hold the values the device grid prints.
Imports System.Data.OleDb
Imports FCLib
Imports FirstCareV5.cデータ_提供サービス計画書_基本情報_訪問看護
Imports FirstCareV5.cテーブル_訪問_全

Partial Public Class cデータ_提供サービス計画書_訪問看護指示書
    Inherits cデータ_基本
    Implements Iデータ_提供サービス計画_訪問看護指示書以降

    ''' <summary>
    ''' Each device flag controls both the circle around its item number and whether the item's
    ''' detail values are printed; when a flag is False its detail text is replaced by blank
    ''' padding.
    ''' </summary>
    Public 自動腹膜灌流装置 As Boolean
    Public 透析液供給装置 As Boolean
    Public 酸素療法 As Boolean
    ''' <summary>
    ''' Printed padded or cut to five characters; when 酸素療法_値_範囲終了 is also non-empty both are shown
    ''' as a range, and the cell shifts 100 left to make room.
    ''' </summary>
    Public 酸素療法_値 As String
    Public 酸素療法_値_範囲終了 As String
    Public 吸引器 As Boolean
    Public 中心静脈栄養 As Boolean
    Public 輸液ポンプ As Boolean
    Public 経管栄養 As Boolean
    Public 経管栄養_種類 As String
    Public 経管栄養_サイズ As String
    ''' <summary>
    ''' Zero leaves the "days per change" slot blank instead of printing 0; values over two digits
    ''' are cut to their first two characters.
    ''' </summary>
    Public 経管栄養_交換頻度 As Integer
    Public 留置カテーテル As Boolean
    Public 留置カテーテル_サイズ As String
    Public 留置カテーテル_交換頻度 As Integer
    Public 人工呼吸器 As Boolean
    Public 人工呼吸器_種類 As String
    Public 人工呼吸器_設定 As String
    Public 気管カニューレ As Boolean
    Public 気管カニューレ_サイズ As String
    ''' <summary>
    ''' Printed in the catheter line whether or not 留置カテーテル is set, unlike the catheter size and
    ''' frequency.
    ''' </summary>
    Public ドレーン_部位 As String
    Public 人工肛門 As Boolean
    Public 人工膀胱 As Boolean
    Public その他 As Boolean
    Public その他_内容 As String
    ''' <summary>
    ''' Must equal one of the exact full-width strings in the depth Select Case (for example "Ｄ３");
    ''' any other value, including empty, draws no circle.
    ''' </summary>
    Public 褥瘡の深さ As String
    Public 精神_認知症の状況 As String

#Region "///// メニュー_提供票_一覧表 読込み "

    ''' <summary>
    ''' 現在の状況ブロック　固定行の印刷
    ''' </summary>
    ''' <param name="pdList"></param>
    ''' <param name="ThisBlockPdLlist"></param>
    ''' <param name="Reftop">ブロックの開始topである</param>
    ''' <param name="printWidth"></param>
    ''' <param name="kd"></param>
    ''' <remarks></remarks>
    Private Sub m_PrintShizisyo固定行欄(ByRef pdList As List(Of c印刷_Cell),
                                       ByRef ThisBlockPdLlist As List(Of List(Of c印刷_Cell)),
                                                ByRef Reftop As Integer, ByVal printWidth As Integer, kd As cデータ_提供サービス計画書_基本情報_訪問看護,
                                        ByVal iIndent As Integer, ByRef page数 As Integer)
        '-----------------------------------------------------------------------------
        Dim Resu As Boolean
        ' pCell1 is the moving cursor cell each copy starts from, pCell keeps the first title cell
        ' so the depth row can be copied straight below it, and tCell is used for the circle
        ' overlays.
        Dim pCell1 As c印刷_Cell
        Dim pCell As c印刷_Cell
        Dim tCell As c印刷_Cell

        Dim istart_横線位置 As Integer
        Dim iGrapTextWidth As Integer
        Dim mbuf As String

        ' Row counts handed to the page-break check; the first check reserves 2 rows, each title
        ' row reserves 1 and the device block reserves 7, matching the 35-unit rows it contains.
        Dim tp_行数 As Integer
        Dim tp_左位置_引き1 As Integer     '一行目の引き
        Dim tp_左位置_引き2 As Integer     '二行目の引き
        Dim tp_セル横幅 As Integer

        tp_行数 = 2
        tp_左位置_引き1 = 1
        tp_左位置_引き2 = 1
        tp_セル横幅 = 7

        ''' '例えば、表を５０行書き、次に書くのが7行なら改ページされるべき（空いている行が足りないため）。
        ''' 4行であれば、そのまま現在のページを使う。  
        ''' 空き行は、最大ページから現在の書き込み行を引く方式をとる
        ''' 
        Resu = f_ChangePage_行数指定で改ページ(tp_行数, Int1ページ目書き込み行, pdList, ThisBlockPdLlist, Reftop, page数)
        '----------------------------------
        '   要介護
        ' ------
        '------------------------------------
        '１段目 
        m_Print指示書_現在の状況_日常生活自立度(pdList, Reftop, printWidth, kd, m印刷_現在の状況ブロック_見出し横幅, True)

        ' Reserves one row for the care-level title row; the counter is advanced by the same
        ' amount once the row is placed, so the check and the counter stay in step.
        Resu = f_ChangePage_行数指定で改ページ(tp_左位置_引き1, Int1ページ目書き込み行, pdList, ThisBlockPdLlist, Reftop, page数)
        ' ---------------要介護認定の状況  タイトル  -----------------

        '----------------------------------------------------------------------
        '２段目 
        istart_横線位置 = iIndent
        ' Stays 0 until the device grid stores the left edge of its item column here.
        iGrapTextWidth = 0
        pCell1 = New c印刷_Cell(pdList)
        With pCell1
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .Text1 = " 要 介 護 認 定 の 状 況 "
            .left = istart_横線位置
            ' Title width is measured from a fixed right edge of 630 less a 30 margin; with an
            ' indent of 100 the width is 630 - 100 - 30 = 500.
            .width = 630 - .left - 30
            .height = 35
            .BackColor = mPrintBackColor_Gray
            .top = Reftop
            ' Reftop advances by the row height so the next row starts directly below this one.
            Reftop = Reftop + .height
            Int1ページ目書き込み行 = Int1ページ目書き込み行 + tp_左位置_引き1


        End With
        ' Saved because pCell1 is overwritten by the copies that follow, and the depth row must
        ' line up under this title cell.
        pCell = pCell1


        '----------------

        pCell1 = pCell1.CellCopy(pdList, en.印刷セル_コピー方向.右複写)
        With pCell1
            .width = printWidth - .left
            .BackColor = System.Drawing.Color.Transparent
        End With

        '
        pCell1 = pCell1.CellCopy(pdList, en.印刷セル_コピー方向.同位置複写)
        With pCell1
            .left = .left + 30
            .NoFrame = True
            .Text1 = "　 自立　　要支援　（１　２）　　要介護　（１　２　３　４　５）"
        End With

        '----------

        tCell = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置複写, 1)
        With tCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .NoFrame = True
            .WithCircle = 16
            '要介護の状況
            Select Case kd.要介護度
                Case "自立" : .left = .left + 60
                Case "要支援１" : .left = .left + 340
                Case "要支援２" : .left = .left + 405
                Case "要介護１" : .left = .left + 700
                Case "要介護２" : .left = .left + 765
                Case "要介護３" : .left = .left + 830
                Case "要介護４" : .left = .left + 895
                Case "要介護５" : .left = .left + 960
                Case Else
                    .WithCircle = 0
            End Select

            ' A 50-wide cell keeps the circle around a single label word.
            .width = 50
        End With

        '------------------------------------------
        '３段目
        Resu = f_ChangePage_行数指定で改ページ(tp_左位置_引き2, Int1ページ目書き込み行, pdList, ThisBlockPdLlist, Reftop, page数)

        ' Copying down from the saved title cell keeps this title in the same column; top is reset
        ' to Reftop because the copy is taken from an older cell.
        pCell1 = pCell.CellCopy(pdList, en.印刷セル_コピー方向.下複写)
        With pCell1
            .top = Reftop
            Reftop = Reftop + .height
            Int1ページ目書き込み行 = Int1ページ目書き込み行 + tp_左位置_引き2
            .Text1 = " 褥　 瘡　 の 　深 　さ "
            .BackColor = mPrintBackColor_Gray
        End With

        '横--------------
        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右複写, 1)
        With pCell1
            .width = printWidth - .left
            .BackColor = System.Drawing.Color.Transparent
        End With
        '----------

        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置複写, 1)
        With pCell1
            .left = .left + 30
            .NoFrame = True
            .Text1 = "　 ＮＰＵＡＰ分類　Ⅲ度　Ⅳ度　　ＤＥＳＩＧＮ分類　Ｄ３　Ｄ４　Ｄ５　"
        End With

        '----------

        tCell = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置複写, 1)
        With tCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .NoFrame = True
            .WithCircle = 16
            ' Offsets are relative to the shifted label cell, so editing the label text on the
            ' line above requires changing these offsets as well.
            Select Case 褥瘡の深さ
                Case "Ⅲ" : .left = .left + 320
                Case "Ⅳ" : .left = .left + 420
                Case "Ｄ３" : .left = .left + 850
                Case "Ｄ４" : .left = .left + 945
                Case "Ｄ５" : .left = .left + 1040
                Case Else
                    .WithCircle = 0
            End Select

            .width = 50
        End With

        '----------

        Resu = f_ChangePage_行数指定で改ページ(tp_セル横幅, Int1ページ目書き込み行, pdList, ThisBlockPdLlist, Reftop, page数)

        ' The device title cell is one tall box of 245, which is seven 35-high item rows; that is
        ' why seven rows are reserved before it.
        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.下複写, 1)
        With pCell1
            .Text1 = " 装着・使用"
            .Text2 = " 医療機器等"
            .NoFrame = False
            .left = istart_横線位置
            .height = 245
            .width = 210
            .BackColor = mPrintBackColor_Gray
            .top = Reftop
            Reftop = Reftop + .height
            Int1ページ目書き込み行 = Int1ページ目書き込み行 + tp_セル横幅
        End With

        ' Full width of the device value area; the item cells use fractions of it (a third, a half
        ' or a quarter) to lay several items on one row.
        Dim i_LineWidth1 As Integer = 0
        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右複写, 1)
        With pCell1
            .BackColor = System.Drawing.Color.White
            i_LineWidth1 = printWidth - .left
            .width = i_LineWidth1
        End With


        ' The first item row is 35 high and a third wide; iGrapTextWidth records its left edge so
        ' that later rows can return to the start of the item column.
        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置複写, 1)
        With pCell1
            .Text1 = "１．自動腹膜灌流装置"
            .NoFrame = True
            .height = 35
            .width = i_LineWidth1 / 3
            iGrapTextWidth = .left
        End With
        ' Each item circle is a 30-wide cell 5 right of the item's left edge, placed around the
        ' item number, and drawn only when that item's flag is True.
        tCell = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置複写, 1)
        With tCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .width = 30
            .left = .left + 5
            If 自動腹膜灌流装置 Then
                .WithCircle = 15
            Else
                .WithCircle = 0
            End If

        End With
        '　　/////    　　/////    　　/////    　　/////    　　/////　 　　/////       　　/////    　　/////
        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右複写, 1)
        With pCell1
            .Text1 = "２．透析液供給装置"
        End With
        tCell = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置複写, 1)
        With tCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .width = 30
            .left = .left + 5
            If 透析液供給装置 Then
                .WithCircle = 15
            Else
                .WithCircle = 0
            End If

        End With
        '------　　　　 ------　　　　 ------　　　　 ------　　　　 ------　　　　
        Dim i_LeftBack_3Grap_7Device As Integer
        ' The oxygen item shares the third column of the first row.
        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右複写, 1)
        '------   
        i_LeftBack_3Grap_7Device = 0
        With pCell1
            Dim maxString As String = ""
            ' A range needs more text, so the cell is pulled 100 left; the resulting left is
            ' stored so that item 6 on the next row lines up under it.
            If 酸素療法 = True AndAlso "" <> 酸素療法_値_範囲終了 Then
                .left = .left - 100
                maxString = 酸素療法_値_範囲終了

            End If

            i_LeftBack_3Grap_7Device = .left
            .Text1 = "３．酸素療法（ "

            mbuf = " ℓ／min）"
            If 酸素療法 = True AndAlso "" <> 酸素療法_値 Then
                ' Appending five spaces and taking the first five characters gives a fixed-width
                ' field: "2" becomes "2    " and "123456" becomes "12345".
                .Text1 = .Text1 + Mid(酸素療法_値 & fc.s文字関係.RepeatString(5, " "), 1, 5)
                If "" <> maxString Then
                    .Text1 = .Text1 + " ～ " + Mid(酸素療法_値_範囲終了 & fc.s文字関係.RepeatString(5, " "), 1, 5)
                End If
                .Text1 = .Text1 + " ℓ／min）"
            Else
                ' When no value is printed, blanks of the same width keep the unit text in the
                ' same place.
                .Text1 = .Text1 + fc.s文字関係.RepeatString(5, " ") + " ℓ／min）"
            End If
        End With

        tCell = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置複写, 1)
        With tCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .width = 30
            .left = .left + 5
            If 酸素療法 = True Then
                .WithCircle = 15
            Else
                .WithCircle = 0
            End If

        End With


        '------　　　　 ------　　　　 ------　　　　 ------　　　　
        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.下複写, 1)
        With pCell1
            .Text1 = "４．吸引器"
            .left = iGrapTextWidth
        End With
        tCell = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置複写, 1)
        With tCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .width = 30
            .left = .left + 5
            If 吸引器 Then
                .WithCircle = 15
            Else
                .WithCircle = 0
            End If

        End With

        '------   　　　　 ------　　　　 ------　　　　 ------　　　　
        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右複写, 1)
        With pCell1
            .Text1 = "５．中心静脈栄養"
        End With
        tCell = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置複写, 1)
        With tCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .width = 30
            .left = .left + 5
            If 中心静脈栄養 Then
                .WithCircle = 15
            Else
                .WithCircle = 0
            End If

        End With

        '------   　　　　 ------　　　　 ------　　　　 ------　　　　
        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右複写, 1)
        ' Uses the stored left edge so this item lines up under the oxygen item, including its 100
        ' shift when a range was printed.
        With pCell1
            .left = i_LeftBack_3Grap_7Device
            .Text1 = "６．輸液ポンプ"
        End With
        tCell = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置複写, 1)
        With tCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .width = 30
            .left = .left + 5
            If 輸液ポンプ Then
                .WithCircle = 15
            Else
                .WithCircle = 0
            End If

        End With

        Dim mbuf固定文字表示幅 As String = ""
        '------   　　　　 　　　　 ------　　　　 ------　　　　 ------　　　　
        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.下複写, 1)
        With pCell1
            .Text1 = "７．経管栄養（経鼻・胃瘻：サイズ "
            mbuf固定文字表示幅 = ""
            If 経管栄養 Then
                mbuf固定文字表示幅 = 経管栄養_サイズ
            End If
            ' Padded or cut to five characters, so the size slot keeps the same width whether it
            ' is filled or not.
            .Text1 = .Text1 + Mid(mbuf固定文字表示幅 & fc.s文字関係.RepeatString(5, "  "), 1, 5) + "、"

            ' A frequency is printed only when the flag is set and the value is nonzero; for
            ' example 14 prints as "14", while 0 prints only the blank slot.
            If 経管栄養 AndAlso 0 <> FCLib.mAdo.Null2Int(経管栄養_交換頻度) Then
                .Text1 = .Text1 + Mid(FCLib.mAdo.Null2Int(経管栄養_交換頻度) & fc.s文字関係.RepeatString(2, "  "), 1, 2) + "日に１回交換）"
            Else
                .Text1 = .Text1 + fc.s文字関係.RepeatString(2, "  ") + "日に１回交換）"
            End If
            .left = iGrapTextWidth
            .width = printWidth - .left
        End With

        tCell = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置複写, 1)
        With tCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .width = 30
            .left = .left + 5
            If 経管栄養 Then
                .WithCircle = 15
            Else
                .WithCircle = 0
            End If
        End With

        ' Extra circles at +260 and +355 mark the tube type words inside the label; each needs the
        ' flag and an exact type string.
        tCell = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置複写, 1)
        With tCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .left = .left + 260
            .width = 30

            If 経管栄養 AndAlso 経管栄養_種類 = "経鼻" Then
                .WithCircle = 15
            Else
                .WithCircle = 0
            End If
        End With

        tCell = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置複写, 1)
        With tCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .left = .left + 355
            .width = 30
            If 経管栄養 AndAlso 経管栄養_種類 = "胃瘻" Then
                .WithCircle = 15
            Else
                .WithCircle = 0
            End If
        End With

        '------   　　　　 ------　　　　 ------　　　　 ------　　　　
        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.下複写, 1)

        With pCell1
            mbuf固定文字表示幅 = ""

            If 留置カテーテル Then
                mbuf固定文字表示幅 = 留置カテーテル_サイズ
            End If
            ' The site is fixed to 10 characters and the size to 5, so the rest of the line stays
            ' in place whatever their lengths.
            .Text1 = "８．留置カテーテル（部位 " & _
                        Mid(ドレーン_部位 + fc.s文字関係.RepeatString(10, "  "), 1, 10) & _
                        " サイズ " & Mid(mbuf固定文字表示幅 & fc.s文字関係.RepeatString(5, "  "), 1, 5) + "、"
            If 留置カテーテル AndAlso 0 <> FCLib.mAdo.Null2Int(留置カテーテル_交換頻度) Then
                .Text1 = .Text1 + Mid(FCLib.mAdo.Null2Int(留置カテーテル_交換頻度) & fc.s文字関係.RepeatString(2, "  "), 1, 2) + "日に１回交換）"
            Else
                .Text1 = .Text1 + fc.s文字関係.RepeatString(2, "  ") + "日に１回交換）"
            End If
            .left = iGrapTextWidth
            .width = printWidth - .left
        End With

        tCell = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置複写, 1)
        With tCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .width = 30
            .left = .left + 5
            If 留置カテーテル Then
                .WithCircle = 15
            Else
                .WithCircle = 0
            End If
        End With

        '------   　　　　 ------　　　　 ------　　　　 ------　　　　
        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.下複写, 1)
        With pCell1
            mbuf固定文字表示幅 = ""
            If 人工呼吸器 Then
                mbuf固定文字表示幅 = 人工呼吸器_設定
            End If

            ' Settings are fixed to 12 characters; the type words are circled separately below.
            .Text1 = "９．人工呼吸器（陽圧式・陰圧式：設定 " & Mid(mbuf固定文字表示幅 & fc.s文字関係.RepeatString(12, "  "), 1, 12) & "）"
            .left = iGrapTextWidth
            .width = printWidth - .left
        End With

        tCell = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置複写, 1)
        With tCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .width = 30
            .left = .left + 5
            If 人工呼吸器 Then
                .WithCircle = 15
            Else
                .WithCircle = 0
            End If
        End With

        ' Offsets of 300 and 450 place circles over the two ventilator type words; an unmatched
        ' type draws neither.
        tCell = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置複写, 1)
        With tCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .left = .left + 300
            .width = 30
            If 人工呼吸器 AndAlso 人工呼吸器_種類 = "陽圧式" Then
                .WithCircle = 15
            Else
                .WithCircle = 0
            End If
        End With

        tCell = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置複写, 1)
        With tCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .left = .left + 450
            .width = 30
            If 人工呼吸器 AndAlso 人工呼吸器_種類 = "陰圧式" Then
                .WithCircle = 15
            Else
                .WithCircle = 0
            End If
        End With

        '------   　　　　 ------　　　　 ------　　　　 ------　　　　
        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.下複写, 1)
        With pCell1
            mbuf固定文字表示幅 = ""

            If 気管カニューレ Then
                mbuf固定文字表示幅 = 気管カニューレ_サイズ
            End If

            ' Half width leaves the rest of this row empty.
            .Text1 = "10．気管カニューレ（サイズ " + Mid(mbuf固定文字表示幅 & fc.s文字関係.RepeatString(5, "  "), 1, 5) + " ）"
            .left = iGrapTextWidth
            .width = i_LineWidth1 / 2
        End With

        tCell = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置複写, 1)
        With tCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .width = 30
            .left = .left + 5
            If 気管カニューレ Then
                .WithCircle = 15
            Else
                .WithCircle = 0
            End If
        End With

        '------   　　　　 ------　　　　 ------　　　　 ------　　　　
        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.下複写, 1)
        With pCell1
            .Text1 = "11．人工肛門"
            .left = iGrapTextWidth
            ' Items 11 and 12 take a quarter each, and item 13 follows at half width, filling the
            ' last row.
            .width = i_LineWidth1 / 4
        End With

        tCell = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置複写, 1)
        With tCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .width = 30
            .left = .left + 5

            If 人工肛門 Then
                .WithCircle = 15
            Else
                .WithCircle = 0
            End If
        End With


        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右複写, 1)
        With pCell1
            .Text1 = "12．人工膀胱"
        End With
        tCell = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置複写, 1)
        With tCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .width = 30
            .left = .left + 5
            If 人工膀胱 Then
                .WithCircle = 15
            Else
                .WithCircle = 0
            End If
        End With


        '------   　　　　 ------　　　　 ------　　　　 ------　　　　
        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右複写, 1)
        With pCell1
            mbuf固定文字表示幅 = ""
            If その他 Then
                mbuf固定文字表示幅 = その他_内容
            End If
            ' The free text is fixed to 15 characters inside the parentheses.
            .Text1 = "13．その他（" + Mid(mbuf固定文字表示幅 & fc.s文字関係.RepeatString(15, "  "), 1, 15) + "）"
            .width = i_LineWidth1 / 2
        End With

        tCell = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置複写, 1)
        With tCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .width = 30
            .left = .left + 5
            If その他 Then
                .WithCircle = 15
            Else
                .WithCircle = 0
            End If
        End With
        ' Reftop becomes the bottom of the last item row: seven rows of 35 from the block top give
        ' 245, the same bottom as the title box.
        Reftop = pCell1.top + pCell1.height
    End Sub

    '現在の状況　日常生活自立度　認知症の状況　共通部分
    Private Sub m_PrintShizisyo固定行欄_精神(ByRef pdList As List(Of c印刷_Cell),
                                       ByRef Reftop As Integer, ByVal printWidth As Integer, kd As cデータ_提供サービス計画書_基本情報_訪問看護,
                                        ByVal iIndent As Integer)
        '-----------------------------------------------------------------------------
        Dim tCell As c印刷_Cell

        ' Builds one 70-high row holding the two gray title cells and the status options with a
        ' circle; unlike the method above, it neither checks for a page break nor advances the row
        ' counter.
        Dim istart_横線位置 As Integer = iIndent
        Dim pCell1 As New c印刷_Cell

        ' This first cell is constructed with New rather than copied, so it has to be added to
        ' pdList explicitly; the copies that follow are given pdList.
        pdList.Add(pCell1)
        ' '---  輪郭 
        With pCell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = " 日常生活"
            .Text2 = " 自立度"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = False
            .left = istart_横線位置
            .top = Reftop
            .height = 70
            .width = 210
            .BackColor = mPrintBackColor_Gray
        End With

        ' The second title cell is 240 wide; its left comes from the right copy, so it sits
        ' directly after the first.
        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右複写, 1)
        '------   　　　　 ------　　　　 ------　　　　 ------　　　　
        With pCell1
            .Text1 = " 認知症の状況"
            .width = 240
            .BackColor = mPrintBackColor_Gray
        End With

        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右複写, 1)
        With pCell1
            .Text1 = "　　 Ⅰ 　　Ⅱa　　　Ⅱb　　　Ⅲa　　　Ⅲb　　　Ⅳ　　　Ｍ　　"
            .width = printWidth - .left
            .BackColor = System.Drawing.Color.White
        End With

        ' These positions are absolute page coordinates, not offsets from the cell, so they assume
        ' the value cell always starts at the same place; for example "Ⅱb" puts the circle at 581
        ' + 279 = 860.
        tCell = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置複写, 1)
        With tCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .NoFrame = True
            .WithCircle = 20
            Select Case 精神_認知症の状況
                Case "Ⅰ" : .left = 580
                Case "Ⅱa" : .left = 581 + 129
                Case "Ⅱb" : .left = 581 + 279
                Case "Ⅲa" : .left = 581 + 419
                Case "Ⅲb" : .left = 581 + 559
                Case "Ⅳ" : .left = 581 + 699
                Case "M" : .left = 581 + 839
                Case Else
                    .WithCircle = 0
            End Select
            .width = 50
        End With
        ' Reftop moves to the bottom of the 70-high row.
        Reftop = pCell1.top + pCell1.height
    End Sub
    ''' <summary>
    ''' Draws the gray side column of width iIndent down the full block height, then writes a
    ''' vertical caption in it, choosing the longest caption that fits.
    ''' </summary>
    Private Sub m_PrintShizisyo現在の状況欄(ByRef pdList As List(Of c印刷_Cell), ByVal iHeight As Integer, ByVal iTop As Integer, ByVal iIndent As Integer)

        Dim pCell1 As New c印刷_Cell
        pdList.Add(pCell1)

        '--'---  輪郭　-------------
        With pCell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = ""
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .NoFrame = False
            .left = 0
            .top = iTop
            .height = iHeight
            .width = iIndent
            .BackColor = mPrintBackColor_Gray
        End With

        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置複写, 1)
        '-----------    　　　　 ------　　　　 ------　　　　 ------　　　　
        With pCell1
            .BackColor = System.Drawing.Color.White
            .NoFrame = True
            ' A frameless white overlay 5 left of the column holds the vertical caption text.
            .left = .left - 5
        End With

        ' Each character is assumed to need maxChars + 3 = 38 units of height; the full caption
        ' has 13 characters and needs 494, while the short one needs 190.
        Const maxRowCount As Integer = 35
        Dim maxChars As Integer = maxRowCount
        Dim msg As String
        Dim k As Integer
        Dim tE As Integer
        msg = "現在の状況　該当項目に○等"
        ' First pass tests the full caption and, if it does not fit, falls back to the short one;
        ' the second pass tests the short one and, if that also fails, clears the caption. For
        ' example, a height of 300 prints only the short caption.
        For k = 1 To 2
            If (maxChars + 3) * Len(msg) <= pCell1.height Then
                Exit For
            End If
            If k = 1 Then
                msg = "現在の状況"
            Else
                msg = ""
            End If
        Next

        ' With no caption that fits, only the gray frame and the empty overlay stay in the list.
        If "" = msg Then
            Exit Sub
        End If

        Call pCell1.Cell縦書き_中央寄せ(pdList, msg, 20, pCell1.height, 9, "ＭＳ ゴシック")


        '○や（）を縦書きで横長にしているため向きが変になっている。
        If 0 < InStr(msg, "○") Then

            pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置複写, 1)
            With pCell1
                ' Placement starts from the column's vertical midpoint; for a top of 100 and a
                ' height of 600 the midpoint is 400, so "（" goes at 365.
                tE = (.top + (.top + .height)) \ 2
                .direction = 1
                .top = tE - 35
                .left = .left + 7
                .Text1 = "（"
                .height = maxChars
            End With
            ' The closing parenthesis is placed 255 below the opening one, which is 620 in that
            ' example.
            pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置複写, 1)
            With pCell1
                .direction = 1
                .top = .top + 245 + 10
                .left = .left
                .Text1 = "）"
                .height = maxChars
            End With
        End If

    End Sub

#End Region

End Class
