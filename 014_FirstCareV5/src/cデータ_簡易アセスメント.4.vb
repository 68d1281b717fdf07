' Builds the first page of a simplified care assessment sheet as a flat list of positioned print
' cells, filled from this class's assessment fields and the service user's name. The single method
' works from top to bottom: each section has a gray heading bar with a label, then item rows whose
' text is built from field values as filled or empty marks, with a thin horizontal separator under
' each row. Most rows are made with CellCopy from an earlier cell, so each position comes from the
' cell before it, and the order of statements fixes the layout. The method sets the Is薬３行以上 field
' from the medicine text and reads it again at the end to decide whether the last section is
' drawn. The caller supplies the list to append to and the printable width, and every full-width
' element is sized from that width.
Imports FCLib
Imports FCLib.en
Imports FCLib.fc
Imports FCLib.fc.d日付関係

Partial Public Class cデータ_簡易アセスメント
    Inherits cデータ_基本

#Region "プリント"
    ''' <summary>
    ''' Appends to pdList the cells for the first page of the simplified assessment sheet, section
    ''' by section from top to bottom. Every right edge is computed from printWidth. The vertical
    ''' position of each section depends on the row above it, so the blocks must stay in this order.
    ''' The gray bar of each section starts 50 below the separator line of the previous section.
    ''' </summary>
    Private Sub print簡易アセスメント_アセスメントシート1(ByRef pdList As List(Of c印刷_Cell), ByVal printWidth As Integer)
        ' Light gray fill used for every section heading bar and for nothing else on this page, so
        ' all bars share one color.
        Dim myGray As Color = Color.FromArgb(212, 212, 212)
        ' Column positions in page units. Left2 is the left edge of each gray bar, Left3 the left
        ' edge of headings, left-column rows and separators, and Left5 the right-hand column. The
        ' other horizontal offsets on this page are written as Left5 minus a constant or as fixed
        ' numbers.
        Dim Left1 As Integer = 50
        Dim Left2 As Integer = 30
        Dim Left3 As Integer = 90
        Dim Left4 As Integer = 400
        Dim Left5 As Integer = 900
        Dim Left6 As Integer = 1400
        Dim ShitaTop As Integer
        Dim BoxWidth As Integer
        ' Top of the current section's gray bar. It is set once per section, and the first item
        ' row of that section is placed relative to it.
        Dim boxnewtop As Integer

        ' Starts as a one-element array. It is replaced by each MakeSentence result and then
        ' resized, so its length at any point depends on the text that was split last.
        Dim MyStrings(0) As String
        ' Holds the last text cell, so that a separator can be copied from it and the next row can
        ' be copied from it after BaseCell has moved on to the separator.
        Dim SetCell As c印刷_Cell
        ' Always the cell most recently created or copied. Each With block edits it after it has
        ' been put on the list.
        Dim BaseCell As c印刷_Cell

        'タイトル　アセスメントシート(課題分析項目)
        BaseCell = New c印刷_Cell
        ' The cell is added first and configured afterwards. This relies on the list holding the
        ' same cell object that the With block then edits.
        pdList.Add(BaseCell)
        With BaseCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .WithUnderLine = 4
            .Text1 = "アセスメントシート(課題分析項目)"
            .TextAlignH = 印刷セル_テキスト印刷位置.中央
            .TextAlignV = 印刷セル_テキスト印刷位置.上
            .NoFrame = True
            .left = 0
            ' With top 170 and height 0, the title sits below the date and creator lines, which
            ' start at 70, and above the first gray bar at 200.
            .top = 170
            .height = 0
            ' Centered across the full printWidth, so the title stays in the middle of the page
            ' whatever width the caller passes.
            .width = printWidth
        End With
        BaseCell = New c印刷_Cell
        pdList.Add(BaseCell)
        With BaseCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            '帳票作成日
            .Text1 = "作成日：" & fc.d日付関係.和暦YMD(作成年月日, False)
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .TextAlignV = 印刷セル_テキスト印刷位置.上
            .NoFrame = True
            ' The creation date is anchored 450 to the left of printWidth, so it keeps the same
            ' distance from the right edge on any page width.
            .left = printWidth - 450
            ' The date row starts at 70 and is 50 high. The creator line below is a downward copy
            ' of this cell, so changing these values moves both lines.
            .top = 70
            .height = 50
            .width = 0
        End With
        SetCell = BaseCell
        ' The creator line is copied downward from the date cell and inherits its left position of
        ' printWidth - 450, so the two lines stay aligned.
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            '帳票作成者
            .Text1 = "作成者：" & 作成者
            .NoFrame = True
        End With

        ShitaTop = 50
        ' Only the first section has a fixed top. 200 leaves room for the title at 170, and every
        ' later section is chained from the separator above it.
        boxnewtop = 200
        ' The gray bar starts at Left2, so this width makes it end exactly at printWidth. For
        ' example, printWidth = 2000 gives a bar from 30 to 2000 that is 1970 wide.
        BoxWidth = printWidth - Left2

        '1行目　基本情報
        'グレーのボックス
        BaseCell = New c印刷_Cell
        pdList.Add(BaseCell)
        ' This cell has no text, and NoFrame is set, so it adds only its gray fill, 30 high,
        ' behind the heading label placed on it next.
        With BaseCell
            .NoFrame = True
            .BackColor = myGray
            .left = Left2
            .top = boxnewtop
            .height = 30
            .width = BoxWidth
        End With
        BaseCell = New c印刷_Cell
        pdList.Add(BaseCell)
        With BaseCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = True
            ' The heading cell sits on top of the gray bar at Left3 with a near-white background,
            ' so the heading reads on a light patch inside the bar. Its width differs by section,
            ' from 140 for 【認知】 to 620 for the communication heading.
            .BackColor = Color.FromArgb(254, 254, 254)
            .Text1 = "【基本情報】"
            .left = Left3
            .top = boxnewtop
            .height = 30
            .width = 200
        End With

        'アセスメント理由
        BaseCell = New c印刷_Cell
        pdList.Add(BaseCell)
        With BaseCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            ' The reason text is not shortened here, unlike several free-text fields further down,
            ' which are cut with Left or Mid.
            .Text1 = "アセスメント理由：　" & アセスメント理由
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = Left3
            ' Left2 (30) serves here as a vertical offset equal to the gray bar's height of 30, so
            ' the first row starts directly under the bar. For example, boxnewtop = 200 gives a
            ' top of 230.
            .top = boxnewtop + Left2
            .height = 50
            .width = 0
        End With
        SetCell = BaseCell
        ' The right copy keeps the row's top and only its left and text change, so the assessment
        ' count prints on the same line as the reason, in the Left5 column.
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.右, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left5
            .Text1 = "アセスメント回数：　" & アセスメント回数 & " " & "回目のアセスメント"
        End With
        ' Copied down from the right-hand count cell, so left must be reset to Left3 below to
        ' bring the name back to the left column.
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            pdList.Add(BaseCell)
            ' The downward copy is pulled up by 10, so stacked text rows within one item sit
            ' closer than the default step.
            .top = .top - 10
            .left = Left3
            ' The name is looked up at print time through mCashManager with the user key FK_利用者.
            ' It is not one of this class's own text fields.
            .Text1 = "お客様氏名：　　　　　" & mCashManager.Get利用者情報(FK_利用者).simei
        End With
        ' Built from the row just added. With AttrLine and height 0, the cell becomes a horizontal
        ' line whose top is set to the old top + height, which is the bottom edge of that row.
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            ' The width runs from the line's left edge to printWidth, so the separator always
            ' reaches the right edge of the page. For example, with Left3 = 90 and printWidth =
            ' 2000 the width is 1910.
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        '2行目　健康状態
        'グレーのボックス
        boxnewtop = BaseCell.top + 50
        ' Same chaining as every later section. For example, a separator at 330 puts this bar at
        ' 380 and the first health row at 410, which is the bar top plus 30.
        BaseCell = New c印刷_Cell
        pdList.Add(BaseCell)
        With BaseCell
            .NoFrame = True
            .BackColor = myGray
            .left = Left2
            .top = boxnewtop
            .height = 30
            .width = BoxWidth
        End With
        BaseCell = New c印刷_Cell
        pdList.Add(BaseCell)
        With BaseCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = True
            .BackColor = Color.FromArgb(254, 254, 254)
            .Text1 = "【健康状態】"
            .left = Left3
            .top = boxnewtop
            .height = 30
            .width = 200
        End With

        '既往症
        BaseCell = New c印刷_Cell
        pdList.Add(BaseCell)
        With BaseCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            'MyStringsは配列の長さを明確に取れるため
            MyStrings = m印刷処理.MakeSentence(既往症, 38, vbCrLf, False)
            ' Without this ReDim, MyStrings(1) would throw IndexOutOfRangeException when
            ' MakeSentence returns fewer than two elements. Preserve keeps elements 0 and 1 and
            ' drops anything after index 1. Only element 1 is printed on this row.
            ReDim Preserve MyStrings(1)

            .Text1 = "既往症：　　　　　" & MyStrings(1)
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = Left3
            .top = boxnewtop + Left2
            .height = 50
            .width = 0
        End With
        SetCell = BaseCell
        ' The 現症病 row is copied down from the 既往症 row and pulled up by 10, like the name row, so
        ' the two history lines read as one block.
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            pdList.Add(BaseCell)
            ' Each continuation row applies -10 again to a copy of the previous row, so the
            ' offsets add up. The second stacked row is 20 above where two plain downward copies
            ' would place it.
            .top = .top - 10
            .left = Left3
            MyStrings = m印刷処理.MakeSentence(現症病, 38, vbCrLf, False)
            ' Same guard as for 既往症. Index 1 must exist before it is read on the next line, and
            ' only element 1 reaches the sheet.
            ReDim Preserve MyStrings(1)
            .Text1 = "現症病：　　　　　" & MyStrings(1)
        End With
        ' Saved before the separator is made, so the medicine rows below are copied from the 現症病
        ' text row and not from the separator line.
        SetCell = BaseCell
        ' Draws the line between the history block and the medicine block. It is built from the
        ' 現症病 row, so it sits under that row's bottom edge.
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        MyStrings = m印刷処理.MakeSentence(服用中の薬, 32, vbCrLf, False)
        ' Is薬３行以上 is true only when MakeSentence returned five or more elements, that is, when
        ' element 4 exists. For example, 4 elements (indices 0 to 3) print as three medicine lines
        ' and leave the flag false. 5 elements set it true, and all six lines from MyStrings(1) to
        ' MyStrings(6) are printed. The flag is read again at the end of this method to decide
        ' whether the oral hygiene section is drawn, so it must be set here first.
        If MyStrings.Length >= 5 Then Is薬３行以上 = True _
        Else Is薬３行以上 = False
        ' ReDim Preserve to upper bound 6 makes MyStrings(1) through MyStrings(6) always
        ' indexable, whatever length MakeSentence returned. Elements past index 6 are dropped.
        ' Padded slots hold Nothing, which the & operator joins as an empty string, so short
        ' medicine text prints blank continuation lines instead of throwing.
        ReDim Preserve MyStrings(6)
        '服用中の薬の種類
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.下, 1)
        ' Copied down from the 現症病 row held in SetCell, with no -10 pull-up. The first medicine
        ' line therefore starts one full row step below the history lines, leaving room for the
        ' separator between them.
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left3
            ' As with the history rows, element 0 of the split text is never printed. The sheet
            ' starts at element 1.
            .Text1 = "服用中の薬の種類：" & MyStrings(1)
        End With

        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.下, 1)
        ' Each continuation line is copied from the medicine line just above it. The nine-space
        ' prefix keeps the text under the first medicine entry and not under the label.
        With BaseCell
            pdList.Add(BaseCell)
            .top = .top - 10
            .left = Left3
            ' The nine full-width spaces match "服用中の薬の種類：" (8 characters plus the colon), so each
            ' continuation line starts under the first medicine line.
            .Text1 = "　　　　　　　　　" & MyStrings(2)
        End With

        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .top = .top - 10
            .left = Left3
            .Text1 = "　　　　　　　　　" & MyStrings(3)
        End With

        ' In the short case these three rows are skipped entirely, so the separator that follows
        ' is drawn under the third medicine line and not the sixth.
        If Is薬３行以上 = True Then
            BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.下, 1)
            With BaseCell
                pdList.Add(BaseCell)
                .top = .top - 10
                .left = Left3
                .Text1 = "　　　　　　　　　" & MyStrings(4)
            End With

            BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.下, 1)
            With BaseCell
                pdList.Add(BaseCell)
                .top = .top - 10
                .left = Left3
                .Text1 = "　　　　　　　　　" & MyStrings(5)
            End With

            BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.下, 1)
            With BaseCell
                pdList.Add(BaseCell)
                .top = .top - 10
                .left = Left3
                .Text1 = "　　　　　　　　　" & MyStrings(6)
            End With
        End If

        ' SetCell becomes the last medicine line actually printed, the third or the sixth, so the
        ' separator and the symptoms block follow whichever one was drawn.
        SetCell = BaseCell
        ' The medicine separator closes both cases, so it must come after the If block and not
        ' inside it.
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        '現在の症状
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.下, 1)
        ' The symptoms block restarts from SetCell, the last medicine line, and not from the
        ' separator, so it is one full row step below that line.
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left3
            ' The label is nine characters, 現在の症状 plus the colon plus three full-width spaces. The
            ' continuation rows below start with nine full-width spaces, so their first box falls
            ' in the same column as this row's first box.
            .Text1 = "現在の症状：　　　"
            ' Each symptom is an independent boolean checkbox. Any combination of ■ can appear,
            ' unlike the ●/○ items further down, where only one option matches.
            If 下痢 = True Then
                ' Each option, with its mark, is padded with full-width spaces to six characters.
                ' The four boxes therefore fall at fixed columns, and a ■ or a □ never shifts the
                ' options after it.
                .Text1 &= "■下痢　　　"
            Else
                .Text1 &= "□下痢　　　"
            End If
            If 排尿困難 = True Then
                .Text1 &= "■排尿困難　"
            Else
                .Text1 &= "□排尿困難　"
            End If
            If 頻尿 = True Then
                .Text1 &= "■頻尿　　　"
            Else
                .Text1 &= "□頻尿　　　"
            End If
            If うつ状態 = True Then
                .Text1 &= "■うつ状態　"
            Else
                .Text1 &= "□うつ状態　"
            End If
        End With
        '現症状1行目改行
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .top = .top - 10
            .left = Left3
            .Text1 = "　　　　　　　　　"
            ' The second row uses the same six-character padding as the first, so 嘔吐, 吐き気, 浮腫 and
            ' めまい line up under 下痢, 排尿困難, 頻尿 and うつ状態.
            If 嘔吐 = True Then
                .Text1 &= "■嘔吐　　　"
            Else
                .Text1 &= "□嘔吐　　　"
            End If
            If 吐き気 = True Then
                .Text1 &= "■吐き気　　"
            Else
                .Text1 &= "□吐き気　　"
            End If
            If 浮腫 = True Then
                .Text1 &= "■浮腫　　　"
            Else
                .Text1 &= "□浮腫　　　"
            End If
            If めまい = True Then
                .Text1 &= "■めまい　　"
            Else
                .Text1 &= "□めまい　　"
            End If
        End With
        '現症状2行目改行
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .top = .top - 10
            .left = Left3
            .Text1 = "　　　　　　　　　"
            If 麻痺 = True Then
                ' Mid cuts the padded text to exactly 25 characters. Short text is filled with
                ' full-width spaces and long text is truncated, so the closing parenthesis always
                ' lands in the same column. For example, a 30-character entry prints only its
                ' first 25 characters.
                .Text1 &= "■麻痺・拘縮(" & Mid(麻痺_テキスト & "　　　　　　　　　　　　　　　　　　　　　　　　　", 1, 25) & ")"
            Else
                ' The free text is printed in both branches and only the leading mark follows 麻痺.
                ' Text entered while the box is unchecked still appears inside the parentheses.
                .Text1 &= "□麻痺・拘縮(" & Mid(麻痺_テキスト & "　　　　　　　　　　　　　　　　　　　　　　　　　", 1, 25) & ")"
            End If
        End With
        '現症状3行目改行
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .top = .top - 10
            .left = Left3
            .Text1 = "　　　　　　　　　"
            If 痛み = True Then
                ' Same 25-character pad-and-cut as the 麻痺 row, so both parentheses close in the
                ' same column.
                .Text1 &= "■痛み(" & Mid(痛み_テキスト & "　　　　　　　　　　　　　　　　　　　　　　　　　", 1, 25) & ")"
            Else
                ' As with 麻痺, 痛み_テキスト is printed whether or not the box is checked. Only ■ or □
                ' reflects the flag.
                .Text1 &= "□痛み(" & Mid(痛み_テキスト & "　　　　　　　　　　　　　　　　　　　　　　　　　", 1, 25) & ")"
            End If
        End With
        ' The symptoms separator is copied from the 痛み row itself, the lowest of the four symptom
        ' rows, so it closes the whole block.
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        '3行目　ADL
        'グレーのボックス
        boxnewtop = BaseCell.top + 50
        ' ADL rows come in seven pairs, a left item at Left3 and a right item at Left5 on the same
        ' row, with one separator under each pair.
        BaseCell = New c印刷_Cell
        pdList.Add(BaseCell)
        With BaseCell
            .NoFrame = True
            .BackColor = myGray
            .left = Left2
            .top = boxnewtop
            .height = 30
            .width = BoxWidth
        End With
        BaseCell = New c印刷_Cell
        pdList.Add(BaseCell)
        With BaseCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = True
            .BackColor = Color.FromArgb(254, 254, 254)
            .Text1 = "【ＡＤＬ】"
            .left = Left3
            .top = boxnewtop
            .height = 30
            .width = 180
        End With

        '1列目
        '寝返り
        BaseCell = New c印刷_Cell
        pdList.Add(BaseCell)
        ' The first row of a section is a new cell, not a copy, so font, size, alignment, height
        ' and position are set in full here. The rows copied from it in this section do not set
        ' them again.
        With BaseCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            ' Every ADL and IADL label except 移動手段 is padded with full-width spaces to seven
            ' characters, for example 寝返り, the colon and three spaces. The option marks of stacked
            ' rows therefore begin in the same column.
            .Text1 = "寝返り：　　　"
            ' Exactly one ● appears only when the value equals one of the three literal strings.
            ' An empty string, Nothing or any other spelling leaves all three as ○. Each option is
            ' tested separately, so the order of the tests does not matter.
            If 寝返り = "自立" Then
                .Text1 &= "●自立　"
            Else
                .Text1 &= "○自立　"
            End If
            If 寝返り = "一部介助" Then
                .Text1 &= "●一部介助　"
            Else
                .Text1 &= "○一部介助　"
            End If
            If 寝返り = "全介助" Then
                .Text1 &= "●全介助"
            Else
                .Text1 &= "○全介助"
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = Left3
            .top = boxnewtop + Left2
            .height = 50
            .width = 0
        End With
        SetCell = BaseCell
        ' The right-hand item is copied from the left-hand one so both share one row. Only left
        ' and the text change.
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.右, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left5
            .Text1 = "移動：　　　　"
            If 移動 = "自立" Then
                .Text1 &= "●自立　"
            Else
                .Text1 &= "○自立　"
            End If
            If 移動 = "一部介助" Then
                .Text1 &= "●一部介助　"
            Else
                .Text1 &= "○一部介助　"
            End If
            If 移動 = "全介助" Then
                .Text1 &= "●全介助"
            Else
                .Text1 &= "○全介助"
            End If
        End With

        '起き上がり
        SetCell = BaseCell
        ' The separator is built from the right-column cell, which shares its top and height with
        ' the left-column cell. The line therefore still spans the whole row once left is reset to
        ' Left3.
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        ' The source is the right-column cell at Left5, so left is set back to Left3 for the next
        ' left-column item.
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left3
            .Text1 = "起き上がり：　"
            If 起き上がり = "自立" Then
                .Text1 &= "●自立　"
            Else
                .Text1 &= "○自立　"
            End If
            If 起き上がり = "一部介助" Then
                .Text1 &= "●一部介助　"
            Else
                .Text1 &= "○一部介助　"
            End If
            If 起き上がり = "全介助" Then
                .Text1 &= "●全介助"
            Else
                .Text1 &= "○全介助"
            End If
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.右, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left5
            ' This label is five characters with no padding and is followed by four options. Its
            ' marks do not line up with the seven-character labels above and below it in this
            ' column.
            .Text1 = "移動手段："
            If 移動手段 = "補助具無し" Then
                .Text1 &= "●補助具無し "
            Else
                .Text1 &= "○補助具無し "
            End If
            If 移動手段 = "杖" Then
                .Text1 &= "●杖 "
            Else
                .Text1 &= "○杖 "
            End If
            If 移動手段 = "歩行器" Then
                .Text1 &= "●歩行器 "
            Else
                .Text1 &= "○歩行器 "
            End If
            If 移動手段 = "車椅子" Then
                .Text1 &= "●車椅子"
            Else
                .Text1 &= "○車椅子"
            End If
        End With

        '座位保持
        SetCell = BaseCell
        ' The same three steps repeat for each following pair: save the right-hand cell in
        ' SetCell, copy a separator from it, then copy the next left-hand row down from SetCell.
        ' If the save were left out, the next row would be copied from an older cell.
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        ' Copying from SetCell and not from the separator matters. The separator has height 0 and
        ' was moved to the row's bottom edge, so it is not a text row to step down from.
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left3
            .Text1 = "座位保持：　　"
            If 座位保持 = "自立" Then
                .Text1 &= "●自立　"
            Else
                .Text1 &= "○自立　"
            End If
            If 座位保持 = "一部介助" Then
                .Text1 &= "●一部介助　"
            Else
                .Text1 &= "○一部介助　"
            End If
            If 座位保持 = "全介助" Then
                .Text1 &= "●全介助"
            Else
                .Text1 &= "○全介助"
            End If
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.右, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left5
            .Text1 = "入浴：　　　　"
            If 入浴 = "自立" Then
                .Text1 &= "●自立　"
            Else
                .Text1 &= "○自立　"
            End If
            If 入浴 = "一部介助" Then
                .Text1 &= "●一部介助　"
            Else
                .Text1 &= "○一部介助　"
            End If
            If 入浴 = "全介助" Then
                .Text1 &= "●全介助"
            Else
                .Text1 &= "○全介助"
            End If
        End With

        '立ち上がり
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left3
            .Text1 = "立ち上がり：　"
            If 立ち上がり = "自立" Then
                .Text1 &= "●自立　"
            Else
                .Text1 &= "○自立　"
            End If
            If 立ち上がり = "一部介助" Then
                .Text1 &= "●一部介助　"
            Else
                .Text1 &= "○一部介助　"
            End If
            If 立ち上がり = "全介助" Then
                .Text1 &= "●全介助"
            Else
                .Text1 &= "○全介助"
            End If
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.右, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left5
            .Text1 = "整容：　　　　"
            If 整容 = "自立" Then
                .Text1 &= "●自立　"
            Else
                .Text1 &= "○自立　"
            End If
            If 整容 = "一部介助" Then
                .Text1 &= "●一部介助　"
            Else
                .Text1 &= "○一部介助　"
            End If
            If 整容 = "全介助" Then
                .Text1 &= "●全介助"
            Else
                .Text1 &= "○全介助"
            End If
        End With

        '立位保持
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left3
            .Text1 = "立位保持：　　"
            If 立位保持 = "自立" Then
                .Text1 &= "●自立　"
            Else
                .Text1 &= "○自立　"
            End If
            If 立位保持 = "一部介助" Then
                .Text1 &= "●一部介助　"
            Else
                .Text1 &= "○一部介助　"
            End If
            If 立位保持 = "全介助" Then
                .Text1 &= "●全介助"
            Else
                .Text1 &= "○全介助"
            End If
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.右, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left5
            .Text1 = "着替え：　　　"
            If 着替え = "自立" Then
                .Text1 &= "●自立　"
            Else
                .Text1 &= "○自立　"
            End If
            If 着替え = "一部介助" Then
                .Text1 &= "●一部介助　"
            Else
                .Text1 &= "○一部介助　"
            End If
            If 着替え = "全介助" Then
                .Text1 &= "●全介助"
            Else
                .Text1 &= "○全介助"
            End If
        End With

        '歩行
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left3
            .Text1 = "歩行：　　　　"
            If 歩行 = "自立" Then
                .Text1 &= "●自立　"
            Else
                .Text1 &= "○自立　"
            End If
            If 歩行 = "一部介助" Then
                .Text1 &= "●一部介助　"
            Else
                .Text1 &= "○一部介助　"
            End If
            If 歩行 = "全介助" Then
                .Text1 &= "●全介助"
            Else
                .Text1 &= "○全介助"
            End If
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.右, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left5
            .Text1 = "食事：　　　　"
            If 食事 = "自立" Then
                .Text1 &= "●自立　"
            Else
                .Text1 &= "○自立　"
            End If
            If 食事 = "一部介助" Then
                .Text1 &= "●一部介助　"
            Else
                .Text1 &= "○一部介助　"
            End If
            If 食事 = "全介助" Then
                .Text1 &= "●全介助"
            Else
                .Text1 &= "○全介助"
            End If
        End With

        '移乗
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left3
            .Text1 = "移乗：　　　　"
            If 移乗 = "自立" Then
                .Text1 &= "●自立　"
            Else
                .Text1 &= "○自立　"
            End If
            If 移乗 = "一部介助" Then
                .Text1 &= "●一部介助　"
            Else
                .Text1 &= "○一部介助　"
            End If
            If 移乗 = "全介助" Then
                .Text1 &= "●全介助"
            Else
                .Text1 &= "○全介助"
            End If
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.右, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left5
            .Text1 = "排泄：　　　　"
            If 排泄 = "自立" Then
                .Text1 &= "●自立　"
            Else
                .Text1 &= "○自立　"
            End If
            If 排泄 = "一部介助" Then
                .Text1 &= "●一部介助　"
            Else
                .Text1 &= "○一部介助　"
            End If
            If 排泄 = "全介助" Then
                .Text1 &= "●全介助"
            Else
                .Text1 &= "○全介助"
            End If
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        '4行目　IADL
        'グレーのボックス
        boxnewtop = BaseCell.top + 50
        ' The IADL block uses the ADL layout: four pairs at Left3 and Left5, then a single 読書・新聞
        ' row, each followed by its own separator.
        BaseCell = New c印刷_Cell
        pdList.Add(BaseCell)
        With BaseCell
            .NoFrame = True
            .BackColor = myGray
            .left = Left2
            .top = boxnewtop
            .height = 30
            .width = BoxWidth
        End With
        BaseCell = New c印刷_Cell
        pdList.Add(BaseCell)
        With BaseCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = True
            .BackColor = Color.FromArgb(254, 254, 254)
            .Text1 = "【ＩＡＤＬ】"
            .left = Left3
            .top = boxnewtop
            .height = 30
            .width = 200
        End With

        '1列目
        '調理
        BaseCell = New c印刷_Cell
        pdList.Add(BaseCell)
        With BaseCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "調理：　　　　"
            If 調理 = "自立" Then
                .Text1 &= "●自立　"
            Else
                .Text1 &= "○自立　"
            End If
            If 調理 = "一部介助" Then
                .Text1 &= "●一部介助　"
            Else
                .Text1 &= "○一部介助　"
            End If
            If 調理 = "全介助" Then
                .Text1 &= "●全介助"
            Else
                .Text1 &= "○全介助"
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = Left3
            .top = boxnewtop + Left2
            .height = 50
            .width = 0
        End With
        ' As in ADL, this left-hand reference is replaced by the right-hand cell before any
        ' separator is built from it.
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.右, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left5
            .Text1 = "金銭管理：　　"
            If 金銭管理 = "自立" Then
                .Text1 &= "●自立　"
            Else
                .Text1 &= "○自立　"
            End If
            If 金銭管理 = "一部介助" Then
                .Text1 &= "●一部介助　"
            Else
                .Text1 &= "○一部介助　"
            End If
            If 金銭管理 = "全介助" Then
                .Text1 &= "●全介助"
            Else
                .Text1 &= "○全介助"
            End If
        End With

        '掃除
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left3
            .Text1 = "掃除：　　　　"
            If 掃除 = "自立" Then
                .Text1 &= "●自立　"
            Else
                .Text1 &= "○自立　"
            End If
            If 掃除 = "一部介助" Then
                .Text1 &= "●一部介助　"
            Else
                .Text1 &= "○一部介助　"
            End If
            If 掃除 = "全介助" Then
                .Text1 &= "●全介助"
            Else
                .Text1 &= "○全介助"
            End If
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.右, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left5
            .Text1 = "服薬管理：　　"
            If 服薬管理 = "自立" Then
                .Text1 &= "●自立　"
            Else
                .Text1 &= "○自立　"
            End If
            If 服薬管理 = "一部介助" Then
                .Text1 &= "●一部介助　"
            Else
                .Text1 &= "○一部介助　"
            End If
            If 服薬管理 = "全介助" Then
                .Text1 &= "●全介助"
            Else
                .Text1 &= "○全介助"
            End If
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        '洗濯
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left3
            .Text1 = "洗濯：　　　　"
            If 洗濯 = "自立" Then
                .Text1 &= "●自立　"
            Else
                .Text1 &= "○自立　"
            End If
            If 洗濯 = "一部介助" Then
                .Text1 &= "●一部介助　"
            Else
                .Text1 &= "○一部介助　"
            End If
            If 洗濯 = "全介助" Then
                .Text1 &= "●全介助"
            Else
                .Text1 &= "○全介助"
            End If
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.右, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left5
            .Text1 = "電話の利用：　"
            If 電話の利用 = "自立" Then
                .Text1 &= "●自立　"
            Else
                .Text1 &= "○自立　"
            End If
            If 電話の利用 = "一部介助" Then
                .Text1 &= "●一部介助　"
            Else
                .Text1 &= "○一部介助　"
            End If
            If 電話の利用 = "全介助" Then
                .Text1 &= "●全介助"
            Else
                .Text1 &= "○全介助"
            End If
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        '買物
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left3
            .Text1 = "買物：　　　　"
            If 買物 = "自立" Then
                .Text1 &= "●自立　"
            Else
                .Text1 &= "○自立　"
            End If
            If 買物 = "一部介助" Then
                .Text1 &= "●一部介助　"
            Else
                .Text1 &= "○一部介助　"
            End If
            If 買物 = "全介助" Then
                .Text1 &= "●全介助"
            Else
                .Text1 &= "○全介助"
            End If
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.右, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left5
            .Text1 = "交通機関利用："
            If 交通機関 = "自立" Then
                .Text1 &= "●自立　"
            Else
                .Text1 &= "○自立　"
            End If
            If 交通機関 = "一部介助" Then
                .Text1 &= "●一部介助　"
            Else
                .Text1 &= "○一部介助　"
            End If
            If 交通機関 = "全介助" Then
                .Text1 &= "●全介助"
            Else
                .Text1 &= "○全介助"
            End If
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        '読書
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.下, 1)
        ' 読書・新聞 has no right-hand partner, so this row stands alone at Left3.
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left3
            .Text1 = "読書・新聞：　"
            If 読書 = "自立" Then
                .Text1 &= "●自立　"
            Else
                .Text1 &= "○自立　"
            End If
            If 読書 = "一部介助" Then
                .Text1 &= "●一部介助　"
            Else
                .Text1 &= "○一部介助　"
            End If
            If 読書 = "全介助" Then
                .Text1 &= "●全介助"
            Else
                .Text1 &= "○全介助"
            End If
        End With
        SetCell = BaseCell
        ' With no right-hand cell on this row, the separator is copied from the left-hand 読書・新聞
        ' cell, and its bar position sets where the 認知 section starts.
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        '5行目　認知
        'グレーのボックス
        boxnewtop = BaseCell.top + 50
        ' 認知 differs from the sections above. Some items span more than one row, and free text is
        ' laid over printed parentheses by separate cells.
        BaseCell = New c印刷_Cell
        pdList.Add(BaseCell)
        With BaseCell
            .NoFrame = True
            .BackColor = myGray
            .left = Left2
            .top = boxnewtop
            .height = 30
            .width = BoxWidth
        End With
        BaseCell = New c印刷_Cell
        pdList.Add(BaseCell)
        With BaseCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = True
            .BackColor = Color.FromArgb(254, 254, 254)
            .Text1 = "【認知】"
            .left = Left3
            .top = boxnewtop
            .height = 30
            .width = 140
        End With

        '1列目
        '物忘れ
        BaseCell = New c印刷_Cell
        pdList.Add(BaseCell)
        With BaseCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "物忘れ：　　　"
            ' Only the exact strings "なし" and "あり" get a ●. Any other value leaves both options as
            ' ○.
            If 物忘れ = "なし" Then
                .Text1 &= "●なし　"
            Else
                .Text1 &= "○なし　"
            End If
            If 物忘れ = "あり" Then
                .Text1 &= "●あり(　　　　　　　　　　　　　　　　　　　　　　　　　　)"
            Else
                .Text1 &= "○あり(　　　　　　　　　　　　　　　　　　　　　　　　　　)"
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = Left3
            .top = boxnewtop + Left2
            .height = 50
            .width = 0
        End With
        SetCell = BaseCell
        ' Copied to the right from the 物忘れ row, so it shares that row's top. It holds free text
        ' and not option marks.
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.右, 1)
        With BaseCell
            ' 635 places the free text inside the blank parentheses printed after "あり" in the row
            ' above.
            .left = 635
            ' The text is limited to 25 characters so it fits inside the printed parentheses.
            .Text1 = Left(物忘れ_テキスト, 25)
        End With
        SetCell = BaseCell
        ' Both this separator and the first 精神症状 row come from the free-text cell, which lies on
        ' the 物忘れ row.
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        '精神症状
        '1行目
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.下, 1)
        ' 精神症状 spans three rows. The first holds only なし. The second starts with seven full-width
        ' spaces so that 妄想 lines up under なし, matching the seven-character label. The third holds
        ' 幻覚, 興奮 and せん妄 at Left5.
        With BaseCell
            .Text1 = "精神症状：　　"
            ' These flags are booleans but are drawn with ●/○, so several can show ● at once. 物取られ
            ' and その他 on the next row use ■/□.
            If 精神状態_なし = True Then
                .Text1 &= "●なし　"
            Else
                .Text1 &= "○なし　"
            End If
            .left = Left3
        End With
        SetCell = BaseCell
        ' Copied down from the なし row with no -10 pull-up, unlike the stacked text rows in the
        ' health section.
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            .Text1 = "　　　　　　　"
            If 精神状態_妄想 = True Then
                .Text1 &= "●妄想　"
            Else
                .Text1 &= "○妄想　"
            End If
            If 物取られ = True Then
                .Text1 &= "■物取られ　"
            Else
                .Text1 &= "□物取られ　"
            End If
            If 精神状態_その他 = True Then
                .Text1 &= "■その他(　　　　　　　　　　　　　　　　　　　　　)　"
            Else
                .Text1 &= "□その他(　　　　　　　　　　　　　　　　　　　　　)　"
            End If
            .left = Left3
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.右, 1)
        With BaseCell
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            ' Left5 - 20 = 880 places the その他 text inside the parentheses printed on the row to
            ' its left.
            .left = Left5 - 20
            ' As with 物忘れ_テキスト, at most 25 characters are printed, so the text stays within the
            ' printed parentheses.
            .Text1 = Left(精神状態_その他_テキスト, 25)
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.下, 1)
        ' Copied down from the その他 text cell, so this row sits one step below the 妄想 row and is
        ' then moved to Left5.
        With BaseCell
            If 精神状態_幻覚 = True Then
                .Text1 &= "●幻覚　"
            Else
                .Text1 &= "○幻覚　"
            End If
            If 精神状態_興奮 = True Then
                .Text1 &= "●興奮　"
            Else
                .Text1 &= "○興奮　"
            End If
            If 精神状態_せん妄 = True Then
                .Text1 &= "●せん妄"
            Else
                .Text1 &= "○せん妄"
            End If
            .left = Left5
        End With
        SetCell = BaseCell
        ' The separator is taken from the third 精神症状 row, the lowest of the three, so it closes
        ' the whole item and not just its first line.
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        '言語理解
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            .Text1 = "言語理解：　　"
            ' Two-option item. Only "問題なし" or "問題あり" match, and any other value shows both as ○.
            If 言語理解 = "問題なし" Then
                .Text1 &= "●問題なし　"
            Else
                .Text1 &= "○問題なし　"
            End If
            If 言語理解 = "問題あり" Then
                .Text1 &= "●問題あり"
            Else
                .Text1 &= "○問題あり"
            End If
            .left = Left3
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        '6行目　コミュニケーション・社会との関わり
        'グレーのボックス
        boxnewtop = BaseCell.top + 50
        ' In this section each row pairs two items, the right column moves to Left5 - 100, and
        ' each separator is copied from the right-hand cell.
        BaseCell = New c印刷_Cell
        pdList.Add(BaseCell)
        With BaseCell
            .NoFrame = True
            .BackColor = myGray
            .left = Left2
            .top = boxnewtop
            .height = 30
            .width = BoxWidth
        End With
        BaseCell = New c印刷_Cell
        pdList.Add(BaseCell)
        With BaseCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = True
            .BackColor = Color.FromArgb(254, 254, 254)
            .Text1 = "【コミュニケーション・社会との関わり】"
            .left = Left3
            .top = boxnewtop
            .height = 30
            .width = 620
        End With

        '1列目
        '意思の伝達
        BaseCell = New c印刷_Cell
        pdList.Add(BaseCell)
        With BaseCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "意思の伝達：　"
            If 意思の伝達 = "問題なし" Then
                .Text1 &= "●問題なし　"
            Else
                .Text1 &= "○問題なし　"
            End If
            If 意思の伝達 = "問題あり" Then
                .Text1 &= "●問題あり　"
            Else
                .Text1 &= "○問題あり　"
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = Left3
            .top = boxnewtop + Left2
            .height = 50
            .width = 0
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.右, 1)
        With BaseCell
            pdList.Add(BaseCell)
            ' In this section the right column starts at Left5 - 100 = 800 instead of 900. All
            ' four right-hand items in the section use the same offset, so they stay aligned with
            ' each other.
            .left = Left5 - 100
            .Text1 = "視力：　"
            If 視力 = "問題なし" Then
                .Text1 &= "●問題なし　"
            Else
                .Text1 &= "○問題なし　"
            End If
            If 視力 = "問題あり" Then
                .Text1 &= "●問題あり　"
            Else
                .Text1 &= "○問題あり　"
            End If
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        '他者の理解
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.下, 1)
        ' Copied down from the 視力 cell at Left5 - 100, so the row starts in the right column until
        ' left is reset to Left3 at the end of the block.
        With BaseCell
            pdList.Add(BaseCell)
            .Text1 = "他者の理解：　"
            If 他者の理解 = "問題なし" Then
                .Text1 &= "●問題なし　"
            Else
                .Text1 &= "○問題なし　"
            End If
            If 他者の理解 = "問題あり" Then
                .Text1 &= "●問題あり　"
            Else
                .Text1 &= "○問題あり　"
            End If
            .left = Left3
        End With
        SetCell = BaseCell
        ' Copied right from 他者の理解 and placed at Left5 - 100 like 視力, so 聴力 prints directly under
        ' 視力.
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.右, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left5 - 100
            .Text1 = "聴力：　"
            If 聴力 = "問題なし" Then
                .Text1 &= "●問題なし　"
            Else
                .Text1 &= "○問題なし　"
            End If
            If 聴力 = "問題あり" Then
                .Text1 &= "●問題あり　"
            Else
                .Text1 &= "○問題あり　"
            End If
            ' The hearing aid item is appended to the same cell as 聴力 and has no column of its
            ' own. Any text added to 聴力 shifts it to the right.
            .Text1 &= "補聴器："
            If 補聴器 = "有" Then
                .Text1 &= "●有　"
            Else
                .Text1 &= "○有　"
            End If
            If 補聴器 = "無" Then
                .Text1 &= "●無　"
            Else
                .Text1 &= "○無　"
            End If
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        '社会活動参加
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .Text1 = "社会活動参加："
            ' Here "あり" is listed before "なし", the reverse of the 物忘れ row. Each test is an exact
            ' string match.
            If 社会活動参加 = "あり" Then
                .Text1 &= "●あり　"
            Else
                .Text1 &= "○あり　"
            End If
            If 社会活動参加 = "なし" Then
                .Text1 &= "●なし　"
            Else
                .Text1 &= "○なし　"
            End If
            .left = Left3
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.右, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left5 - 100
            ' The right-hand labels 喪失感・孤独感 and 孤立・引きこもり are both nine characters with padding, so
            ' their marks line up with each other but not with the four-character 視力 and 聴力 labels
            ' above them.
            .Text1 = "喪失感・孤独感：　"
            If 喪失感 = "問題なし" Then
                .Text1 &= "●問題なし　"
            Else
                .Text1 &= "○問題なし　"
            End If
            If 喪失感 = "問題あり" Then
                .Text1 &= "●問題あり　"
            Else
                .Text1 &= "○問題あり　"
            End If
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        '参加意欲
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .Text1 = "参加意欲：　　"
            If 参加意欲 = "あり" Then
                .Text1 &= "●あり　"
            Else
                .Text1 &= "○あり　"
            End If
            If 参加意欲 = "なし" Then
                .Text1 &= "●なし　"
            Else
                .Text1 &= "○なし　"
            End If
            .left = Left3
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.右, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left5 - 100
            .Text1 = "孤立・引きこもり："
            If 孤立 = "問題なし" Then
                .Text1 &= "●問題なし　"
            Else
                .Text1 &= "○問題なし　"
            End If
            If 孤立 = "問題あり" Then
                .Text1 &= "●問題あり　"
            Else
                .Text1 &= "○問題あり　"
            End If
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        '7行目　排泄・皮膚の状態
        'グレーのボックス
        boxnewtop = BaseCell.top + 50
        ' From here on, rows are either single wide cells or a left row with a free-text cell on
        ' its right. No right-hand option column is used.
        BaseCell = New c印刷_Cell
        pdList.Add(BaseCell)
        With BaseCell
            .NoFrame = True
            .BackColor = myGray
            .left = Left2
            .top = boxnewtop
            .height = 30
            .width = BoxWidth
        End With
        BaseCell = New c印刷_Cell
        pdList.Add(BaseCell)
        With BaseCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = True
            .BackColor = Color.FromArgb(254, 254, 254)
            .Text1 = "【排泄・皮膚の状態】"
            .left = Left3
            .top = boxnewtop
            .height = 30
            .width = 340
        End With

        '排泄・皮膚の状態
        BaseCell = New c印刷_Cell
        pdList.Add(BaseCell)
        With BaseCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "尿意："
            ' Four yes/no items share one cell. Each pair shows ● only when the value is exactly
            ' "有" or "無". Any other value leaves both ○.
            If 尿意 = "有" Then
                .Text1 &= "●有　"
            Else
                .Text1 &= "○有　"
            End If
            If 尿意 = "無" Then
                .Text1 &= "●無　 　"
            Else
                .Text1 &= "○無　 　"
            End If
            ' No item in this cell has its own column. Each label's position comes only from the
            ' length of the strings before it, so changing any padding moves every later label in
            ' the row.
            .Text1 &= "失禁："
            If 失禁 = "有" Then
                .Text1 &= "●有　"
            Else
                .Text1 &= "○有　"
            End If
            If 失禁 = "無" Then
                .Text1 &= "●無 　　"
            Else
                .Text1 &= "○無　 　"
            End If
            .Text1 &= "便意："
            If 便意 = "有" Then
                .Text1 &= "●有　"
            Else
                .Text1 &= "○有　"
            End If
            If 便意 = "無" Then
                .Text1 &= "●無　 　"
            Else
                .Text1 &= "○無　 　"
            End If
            .Text1 &= "便秘："
            If 便秘 = "有" Then
                .Text1 &= "●有　"
            Else
                .Text1 &= "○有　"
            End If
            If 便秘 = "無" Then
                .Text1 &= "●無　　"
            Else
                .Text1 &= "○無　　"
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = Left3
            .top = boxnewtop + Left2
            .height = 50
            .width = 0
        End With
        SetCell = BaseCell
        ' The cell holding all four items is the only cell on its row, so the separator is copied
        ' from it.
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        ' Copied down from the 尿意 row. The appliance checkboxes form a row of their own without a
        ' label, and like the symptom boxes any combination can be checked.
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            pdList.Add(BaseCell)
            ' Clears any text the cell holds before the checkboxes are appended with &=.
            .Text1 = ""
            If おむつ使用 = True Then
                .Text1 &= "■おむつ使用　　"
            Else
                .Text1 &= "□おむつ使用　　"
            End If
            If ポータブルトイレ = True Then
                .Text1 &= "■ポータブルトイレ　　"
            Else
                .Text1 &= "□ポータブルトイレ　　"
            End If
            If カテーテル = True Then
                .Text1 &= "■カテーテル　　"
            Else
                .Text1 &= "□カテーテル　　"
            End If
            If 採尿器 = True Then
                .Text1 &= "■採尿器　"
            Else
                .Text1 &= "□採尿器　"
            End If
            .left = Left3
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .Text1 = "褥そう：　"
            If 辱そう = "有" Then
                .Text1 &= "●有　"
            Else
                .Text1 &= "○有　"
            End If
            If 辱そう = "無" Then
                .Text1 &= "●無　　"
            Else
                .Text1 &= "○無　　"
            End If
            .Text1 &= "部位・程度(　　　　　　　　　　　　　　　　　　　　　　　　　　)"
            .left = Left3
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.右, 1)
        With BaseCell
            pdList.Add(BaseCell)
            ' Left5 - 160 = 740 places the free text inside the "部位・程度(...)" parentheses printed
            ' by the cell to its left. The same offset is used for かゆみ and 湿疹.
            .left = Left5 - 160
            ' Unlike 物忘れ_テキスト and the その他 text, this value is assigned without Left, so its full
            ' length goes to the cell.
            .Text1 = 辱そう_テキスト
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .Text1 = "かゆみ：　"
            If かゆみ = "有" Then
                .Text1 &= "●有　"
            Else
                .Text1 &= "○有　"
            End If
            If かゆみ = "無" Then
                .Text1 &= "●無　　"
            Else
                .Text1 &= "○無　　"
            End If
            .Text1 &= "部位・程度(　　　　　　　　　　　　　　　　　　　　　　　　　　)"
            .left = Left3
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.右, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left5 - 160
            .Text1 = かゆみ_テキスト
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .Text1 = "湿疹：　　"
            If 湿疹 = "有" Then
                .Text1 &= "●有　"
            Else
                .Text1 &= "○有　"
            End If
            If 湿疹 = "無" Then
                .Text1 &= "●無　　"
            Else
                .Text1 &= "○無　　"
            End If
            .Text1 &= "部位・程度(　　　　　　　　　　　　　　　　　　　　　　　　　　)"
            .left = Left3
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.右, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .left = Left5 - 160
            .Text1 = 湿疹_テキスト
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            pdList.Add(BaseCell)
            ' Left cuts the entry to at most 42 characters, keeping it on one row. Longer text is
            ' dropped, not wrapped.
            .Text1 = "疥癬：　　" & Left(疥癬, 42)
            .left = Left3
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .Text1 = "感染症：　" & Left(感染症, 42)
            .left = Left3
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.下, 1)
        With BaseCell
            pdList.Add(BaseCell)
            .Text1 = "その他：　" & Left(皮膚_その他, 42)
            .left = Left3
        End With
        SetCell = BaseCell
        BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.上, 1)
        With BaseCell
            .AttrLine = True
            .FrameBold = 4
            .left = Left3
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        '8行目　口腔衛生
        If Is薬３行以上 = False Then
            'グレーのボックス
            boxnewtop = BaseCell.top + 50
            ' This section is drawn only when the medicine list stayed at three lines. When it ran
            ' to six lines, the three extra rows push every later section down by three row steps,
            ' and the oral hygiene section is left off this page.
            BaseCell = New c印刷_Cell
            pdList.Add(BaseCell)
            With BaseCell
                .NoFrame = True
                .BackColor = myGray
                .left = Left2
                .top = boxnewtop
                .height = 30
                .width = BoxWidth
            End With
            BaseCell = New c印刷_Cell
            pdList.Add(BaseCell)
            With BaseCell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .NoFrame = True
                .BackColor = Color.FromArgb(254, 254, 254)
                .Text1 = "【口腔衛生】"
                .left = Left3
                .top = boxnewtop
                .height = 30
                .width = 200
            End With

            '入れ歯（のみ表示）
            BaseCell = New c印刷_Cell
            pdList.Add(BaseCell)
            With BaseCell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = False
                .TextAlignH = 印刷セル_テキスト印刷位置.左
                .NoFrame = True
                .left = Left3
                .top = boxnewtop + Left2
                .height = 50
                .width = 0
                .Text1 = "入れ歯：　"
                If 入れ歯 = "有" Then
                    .Text1 &= "●有　"
                Else
                    .Text1 &= "○有　"
                End If
                If 入れ歯 = "無" Then
                    .Text1 &= "●無　　"
                Else
                    .Text1 &= "○無　　"
                End If
                ' Space(68) prints an empty pair of parentheses. The 入れ歯 text is drawn into it by
                ' the next cell at left 560.
                .Text1 &= "(" & Space(68) & ")"
            End With
            SetCell = BaseCell
            BaseCell = BaseCell.CellCopy(SetCell, pdList, 印刷セル_コピー方向.右, 1)
            With BaseCell
                pdList.Add(BaseCell)
                ' 560 is a fixed page position, not derived from printWidth or the column
                ' constants. It has to be changed by hand if the label or option text before the
                ' parenthesis changes length.
                .left = 560
                ' The text is limited to 33 characters so it fits inside the 68-space parentheses.
                .Text1 = Left(入れ歯_テキスト, 33)
            End With
            ' The closing separator is copied from the 入れ歯 text cell at 560 and moved back to
            ' Left3, so it spans the row like every other separator. It is the last element on the
            ' page.
            BaseCell = BaseCell.CellCopy(BaseCell, pdList, 印刷セル_コピー方向.上, 1)
            With BaseCell
                .AttrLine = True
                .FrameBold = 4
                .left = Left3
                .width = printWidth - .left
                .top = .top + .height
                .height = 0
            End With
        End If
    End Sub
#End Region 'プリント

End Class
