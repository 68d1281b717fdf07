' Lays out the second sheet of a simple assessment form by turning this class's public answer
' fields into positioned c印刷_Cell entries appended to a caller's list. The main routine works
' section by section: optional oral hygiene, behaviour and food intake, care capacity, housing,
' special circumstances, then the issues and wishes prompt. A running top coordinate moves each
' section below the previous section's last rule line. Every section repeats one pattern: a grey
' full-width band, a heading cell on it, text rows derived from neighbouring cells through
' CellCopy, and zero-height bold cells drawn as underlines. A second routine prints multi-line
' heading and body text in two columns and returns the new bottom through RefTop.
Option Strict Off
Option Explicit On

Imports System.Math
Imports FCLib
Imports FCLib.m印刷処理

Partial Public Class cデータ_簡易アセスメント
    Inherits cデータ_基本

    ''' <summary>
    ''' Compared by exact text with "有" and "無". Any other value, including an empty one, prints
    ''' both radio marks hollow.
    ''' </summary>
    Public 入れ歯 As String
    ''' <summary>
    ''' Only the first 33 characters are printed, inside the parentheses that follow the dentures
    ''' radio marks.
    ''' </summary>
    Public 入れ歯_テキスト As String

    ''' <summary>
    ''' These seven flags are printed in this order on one row, each as ■ when True or □ when False.
    ''' </summary>
    Public 暴言行動 As Boolean
    Public 徘徊 As Boolean
    Public 介護の抵抗 As Boolean
    Public 収集癖 As Boolean
    Public 火の不始末 As Boolean
    Public 不潔行為 As Boolean
    Public 異食行動 As Boolean
    ''' <summary>
    ''' When True, the "その他" box is filled. The matching text is drawn separately at left 250, over
    ''' the blank space inside its parentheses.
    ''' </summary>
    Public 問題行動_その他 As Boolean
    Public 問題行動_その他_テキスト As String
    ''' <summary>
    ''' These five flags make up the "問題点等" row of the food-intake block, in declaration order.
    ''' </summary>
    Public 食事量 As Boolean
    Public 食事回数 As Boolean
    Public 水分量 As Boolean
    Public 食欲 As Boolean
    Public 栄養バランス As Boolean

    ''' <summary>
    ''' Printed on its own row under the food-intake checkboxes, indented so it lines up with them.
    ''' </summary>
    Public 問題点等 As String

    ''' <summary>
    ''' Matched against "有" and "無". Unmatched values leave both marks hollow.
    ''' </summary>
    Public 介護者の仕事 As String

    ''' <summary>
    ''' Printed verbatim after its label, without wrapping.
    ''' </summary>
    Public 介護の知識 As String

    ''' <summary>
    ''' Matched against "積極的" and "消極的" and shown in the right-hand column of the caregiver-work
    ''' row.
    ''' </summary>
    Public 介護意志 As String

    ''' <summary>
    ''' Matched against "可" and "困難".
    ''' </summary>
    Public 負担 As String

    ''' <summary>
    ''' Wrapped by MakeSentence at width 40. Only the first two resulting lines appear on the sheet.
    ''' </summary>
    Public 介護備考 As String

    ''' <summary>
    ''' Both housing answers are matched against "無" and "有". The "無" mark is printed first, the
    ''' reverse of the other radio rows.
    ''' </summary>
    Public 住宅改修 As String
    Public 危険個所 As String
    ''' <summary>
    ''' Both texts are drawn at left 850, over the blank "(場所 …)" placeholder on their rows.
    ''' </summary>
    Public 住宅改修_テキスト As String
    Public 危険個所_テキスト As String

    ''' <summary>
    ''' Six flags printed as one checkbox row in the special-circumstances section.
    ''' </summary>
    Public 虐待 As Boolean
    Public ターミナルケア As Boolean
    Public 老々世帯 As Boolean
    Public 成年後見人 As Boolean
    Public 介護者の不在 As Boolean
    Public 寝たきり独居 As Boolean
    ''' <summary>
    ''' Wrapped like 介護備考. The first two lines print under the checkbox row.
    ''' </summary>
    Public 特別な状況 As String

    Public 口腔衛生 As String
    Public 問題行動 As String
    Public 食事摂取 As String
    Public 介護力 As String
    Public 住居環境 As String

    ''' <summary>
    ''' When True, the oral-hygiene section is drawn first at top 200 and pushes the rest of the
    ''' sheet down. When False, the sheet starts with the behaviour section at top 200.
    ''' </summary>
    Private Is薬３行以上 As Boolean
    ''' <summary>
    ''' Appends every cell for the sheet to pdList in drawing order. Rows are mostly produced by
    ''' copying a neighbouring cell with CellCopy and then overriding position and text, so font
    ''' settings carry from cell to cell. Underlines are copies whose top is moved to the copy's
    ''' bottom edge and whose height is set to 0, with AttrLine and FrameBold 4.
    ''' </summary>
    Private Sub print簡易アセスメント_アセスメントシート2(ByRef pdList As List(Of c印刷_Cell), printWidth As Integer)

        Dim newPD As c印刷_Cell, basePD As c印刷_Cell
        Dim BackColor As Color = Color.FromArgb(212, 212, 212)


        Dim 文字列(0) As String
        Dim base_top As Integer
        ' wariCol is the left edge of each grey band, and cell幅 stretches the band from there to
        ' printWidth.
        Dim wariCol As Integer = 30
        Dim col2 As Integer = 90
        Dim col3 As Integer = 400
        Dim col4 As Integer = 900
        Dim col5 As Integer = 1400


        base_top = 50


        'アセスメントシート2
        base_top = 200
        ' First content row sits 30 below the band top, just under the 30-high band.
        Dim print1行目 = 30
        Dim cell幅 As Integer = printWidth - wariCol
        ' Optional oral-hygiene block. It runs only when Is薬３行以上 is set, and it ends by moving
        ' base_top 20 below its rule line.
        If Is薬３行以上 = True Then
            newPD = New c印刷_Cell
            pdList.Add(newPD)

            With newPD
                .NoFrame = True
                .BackColor = BackColor
                .left = wariCol
                .top = base_top
                .height = 30
                .width = cell幅
            End With


            '見出し
            newPD = New c印刷_Cell
            pdList.Add(newPD)

            With newPD
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .NoFrame = True
                ' A near-white fill, so the heading text reads as a label sitting on the grey
                ' band.
                .BackColor = Color.FromArgb(254, 254, 254)
                .Text1 = "【口腔衛生】"
                .left = 90
                .top = base_top
                .height = 30
                .width = 200
            End With


            newPD = New c印刷_Cell
            pdList.Add(newPD)

            With newPD
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = False
                .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
                .NoFrame = True
                .left = col2
                .top = base_top + print1行目
                .height = 50
                .width = 0
                .Text1 = "入れ歯：　"
                If 入れ歯 = "有" Then
                    .Text1 = .Text1 + "●有　"

                Else
                    .Text1 = .Text1 + "○有　"

                End If
                If 入れ歯 = "無" Then
                    .Text1 = .Text1 + "●無　　"

                Else
                    .Text1 = .Text1 + "○無　　"

                End If
                ' Space(68) reserves blank room inside the parentheses. The copied cell below
                ' writes the free text over that room at left 560.
                .Text1 = .Text1 + "(" + Space(68) + ")"
            End With

            basePD = newPD
            ' The copy keeps font and row. Only its left and text are replaced.
            newPD = newPD.CellCopy(newPD, pdList, en.印刷セル_コピー方向.右, 1)
            pdList.Add(newPD)

            With newPD
                .left = 560
                .Text1 = Left(入れ歯_テキスト, 33)
            End With

            basePD = newPD
            ' basePD now points at the free-text cell. The rule's left is reset to col2 and its
            ' width runs to printWidth, so it underlines the whole row.
            newPD = newPD.CellCopy(basePD, pdList, en.印刷セル_コピー方向.上, 1)


            With newPD
                .AttrLine = True
                .FrameBold = 4
                .left = col2
                .width = printWidth - .left
                .top = .top + .height
                .height = 0
            End With

            ' The next section's band starts 20 below the rule.
            base_top = newPD.top
            base_top = base_top + 20

        End If

        '****************************************************************

        newPD = New c印刷_Cell
        pdList.Add(newPD)

        With newPD
            .NoFrame = True
            .BackColor = BackColor
            .left = wariCol
            .top = base_top
            .height = 30
            .width = cell幅
        End With


        '見出し
        newPD = New c印刷_Cell
        pdList.Add(newPD)

        With newPD
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = True
            .BackColor = Color.FromArgb(254, 254, 254)
            .Text1 = "【問題行動・食事摂取】"
            .left = 90
            .top = base_top
            .height = 30
            .width = 360
        End With


        newPD = New c印刷_Cell
        pdList.Add(newPD)

        With newPD
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            ' The seven behaviour flags are appended one marker at a time, each followed by a
            ' full-width space.
            If 暴言行動 = True Then
                .Text1 = .Text1 + "■暴言行動　"
            Else
                .Text1 = .Text1 + "□暴言行動　"
            End If
            If 徘徊 = True Then
                .Text1 = .Text1 + "■徘徊　"
            Else
                .Text1 = .Text1 + "□徘徊　"
            End If
            If 介護の抵抗 = True Then
                .Text1 = .Text1 + "■介護の抵抗　"
            Else
                .Text1 = .Text1 + "□介護の抵抗　"
            End If
            If 収集癖 = True Then
                .Text1 = .Text1 + "■収集癖　"
            Else
                .Text1 = .Text1 + "□収集癖　"
            End If
            If 火の不始末 = True Then
                .Text1 = .Text1 + "■火の不始末　"
            Else
                .Text1 = .Text1 + "□火の不始末　"
            End If
            If 不潔行為 = True Then
                .Text1 = .Text1 + "■不潔行為　"
            Else
                .Text1 = .Text1 + "□不潔行為　"
            End If
            If 異食行動 = True Then
                .Text1 = .Text1 + "■異食行動　"
            Else
                .Text1 = .Text1 + "□異食行動　"
            End If


            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .NoFrame = True
            .left = col2
            .top = base_top + print1行目
            .height = 50
            .width = 0
        End With

        basePD = newPD
        ' Second behaviour row. The downward copy is raised 10 to tighten the line spacing.
        newPD = newPD.CellCopy(newPD, pdList, en.印刷セル_コピー方向.下, 1)
        pdList.Add(newPD)

        With newPD
            .top -= 10
            .left = col2
            If 問題行動_その他 = True Then
                .Text1 = .Text1 + "■その他(　　　　　　　　　　　　　　　　　　　　　　　　　　)"
            Else
                .Text1 = .Text1 + "□その他(　　　　　　　　　　　　　　　　　　　　　　　　　　)"

            End If
        End With

        ' basePD stays on the "その他" row. The underline and the food row below are then positioned
        ' from that row, not from the free-text cell.
        basePD = newPD
        newPD = newPD.CellCopy(newPD, pdList, en.印刷セル_コピー方向.右, 1)
        pdList.Add(newPD)

        With newPD
            .left = 250
            .Text1 = 問題行動_その他_テキスト
        End With
        ' This rule copies from basePD and keeps col2 as its left, so it spans from col2 to
        ' printWidth.
        newPD = newPD.CellCopy(basePD, pdList, en.印刷セル_コピー方向.上, 1)

        With newPD
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        ' The food-intake row is copied down from the "その他" row, which places it beneath that
        ' row's underline.
        newPD = newPD.CellCopy(basePD, pdList, en.印刷セル_コピー方向.下, 1)
        pdList.Add(newPD)
        With newPD
            .Text1 = "問題点等：　"
            If 食事量 = True Then
                .Text1 = .Text1 + "■食事量　"
            Else
                .Text1 = .Text1 + "□食事量　"
            End If
            If 食事回数 = True Then
                .Text1 = .Text1 + "■食事回数　"
            Else
                .Text1 = .Text1 + "□食事回数　"
            End If
            If 水分量 = True Then
                .Text1 = .Text1 + "■水分量　"
            Else
                .Text1 = .Text1 + "□水分量　"
            End If
            If 食欲 = True Then
                .Text1 = .Text1 + "■食欲　"
            Else
                .Text1 = .Text1 + "□食欲　"
            End If
            If 栄養バランス = True Then
                .Text1 = .Text1 + "■栄養バランス　"
            Else
                .Text1 = .Text1 + "□栄養バランス　"
            End If
        End With

        basePD = newPD
        newPD = newPD.CellCopy(newPD, pdList, en.印刷セル_コピー方向.下, 1)
        pdList.Add(newPD)

        With newPD
            .Text1 = "　　　　　　" + 問題点等
        End With

        ' Underlines the 問題点等 text row.
        newPD = newPD.CellCopy(newPD, pdList, en.印刷セル_コピー方向.上, 1)

        With newPD
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        ' Each section after the first starts 50 below the previous section's last rule.
        base_top = newPD.top + 50

        '****************************************************************

        newPD = New c印刷_Cell
        pdList.Add(newPD)

        With newPD
            .NoFrame = True
            .BackColor = BackColor
            .left = wariCol
            .top = base_top
            .height = 30
            .width = cell幅
        End With


        '見出し
        newPD = New c印刷_Cell
        pdList.Add(newPD)

        With newPD
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = True
            .BackColor = Color.FromArgb(254, 254, 254)
            .Text1 = "【介護力・住居環境】"
            .left = 90
            .top = base_top
            .height = 30
            .width = 340
        End With


        newPD = New c印刷_Cell
        pdList.Add(newPD)
        With newPD
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False

            .Text1 = "介護者の仕事の有無：　"

            ' Caregiver-work radio marks, left column at col2.
            If 介護者の仕事 = "有" Then
                .Text1 = .Text1 + "●有　　"
            Else
                .Text1 = .Text1 + "○有　　"
            End If
            If 介護者の仕事 = "無" Then
                .Text1 = .Text1 + "●無　"
            Else
                .Text1 = .Text1 + "○無　"
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .NoFrame = True
            .left = col2
            .top = base_top + print1行目
            .height = 50
            .width = 0
        End With

        basePD = newPD
        ' Same row, right column: the copy moves to col4 (900) and shows the care-will choice.
        newPD = newPD.CellCopy(newPD, pdList, en.印刷セル_コピー方向.右, 1)
        pdList.Add(newPD)
        With newPD
            .left = col4
            .Text1 = "介護者の介護意志：　"

            If 介護意志 = "積極的" Then
                .Text1 = .Text1 + "●積極的　"
            Else
                .Text1 = .Text1 + "○積極的　"
            End If
            If 介護意志 = "消極的" Then
                .Text1 = .Text1 + "●消極的　"
            Else
                .Text1 = .Text1 + "○消極的　"
            End If
        End With

        basePD = newPD
        ' The rule is copied from the right-column cell, so left is reset to col2 to underline the
        ' full row.
        newPD = newPD.CellCopy(basePD, pdList, en.印刷セル_コピー方向.上, 1)
        With newPD
            .left = col2
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        ' The knowledge row is copied down from the right-column cell, and its left is moved back
        ' to col2.
        newPD = newPD.CellCopy(basePD, pdList, en.印刷セル_コピー方向.下, 1)
        pdList.Add(newPD)
        With newPD
            .Text1 = "介護の知識・経験：　　" + 介護の知識
            .left = col2
        End With

        basePD = newPD
        newPD = newPD.CellCopy(basePD, pdList, en.印刷セル_コピー方向.上, 1)
        With newPD
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        ' The cost-burden row follows the same copy-down-then-underline pattern.
        newPD = newPD.CellCopy(basePD, pdList, en.印刷セル_コピー方向.下, 1)
        pdList.Add(newPD)
        With newPD
            .left = col2
            .Text1 = "介護費用の負担：　　　"

            If 負担 = "可" Then
                .Text1 = .Text1 + "●可　　"
            Else
                .Text1 = .Text1 + "○可　　"
            End If
            If 負担 = "困難" Then
                .Text1 = .Text1 + "●困難　"
            Else
                .Text1 = .Text1 + "○困難　"
            End If
        End With

        basePD = newPD
        newPD = newPD.CellCopy(basePD, pdList, en.印刷セル_コピー方向.上, 1)
        With newPD
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        文字列 = MakeSentence(介護備考, 40, vbNewLine, False)
        ReDim Preserve 文字列(4)
        newPD = newPD.CellCopy(basePD, pdList, en.印刷セル_コピー方向.下, 1)
        pdList.Add(newPD)
        With newPD
            .Text1 = "備考：　　" + 文字列(1)
            .left = col2
        End With

        basePD = newPD
        newPD = newPD.CellCopy(basePD, pdList, en.印刷セル_コピー方向.下, 1)
        pdList.Add(newPD)
        With newPD
            .Text1 = "　　　　　" + 文字列(2)
            ' Raised 10 like the other continuation lines, and only this second line gets the
            ' underline.
            .top = .top - 10
            .left = col2
        End With

        basePD = newPD
        newPD = newPD.CellCopy(basePD, pdList, en.印刷セル_コピー方向.上, 1)
        With newPD
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With


        ' Section spacing of 50 below the remarks rule.
        base_top = newPD.top + 50

        '****************************************************************
        newPD = New c印刷_Cell
        pdList.Add(newPD)

        With newPD
            .NoFrame = True
            .BackColor = BackColor
            .left = wariCol
            .top = base_top
            .height = 30
            .width = cell幅
        End With


        '見出し
        newPD = New c印刷_Cell
        pdList.Add(newPD)

        With newPD
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = True
            .BackColor = Color.FromArgb(254, 254, 254)
            .Text1 = "【住居環境】"
            .left = 90
            .top = base_top
            .height = 30
            .width = 200
        End With


        newPD = New c印刷_Cell
        pdList.Add(newPD)
        With newPD
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "住宅改修の必要性：　　"

            If 住宅改修 = "無" Then
                .Text1 = .Text1 + "●無　　"
            Else
                .Text1 = .Text1 + "○無　　"
            End If
            If 住宅改修 = "有" Then
                .Text1 = .Text1 + "●有　"
            Else
                .Text1 = .Text1 + "○有　"
            End If
            ' A fixed-width blank placeholder. The free text cell at col4 - 50 (850) is drawn over
            ' it.
            .Text1 = .Text1 + "(場所　　　　　　　　　　　　　　　　　　　　　　　)"

            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .NoFrame = True
            .left = col2
            .top = base_top + print1行目
            .height = 50
            .width = 0
        End With

        basePD = newPD
        newPD = newPD.CellCopy(newPD, pdList, en.印刷セル_コピー方向.右, 1)
        pdList.Add(newPD)

        With newPD
            ' Same overlay position as the hazard-place text at 607, so both place texts align
            ' vertically.
            .left = col4 - 50
            .Text1 = 住宅改修_テキスト
        End With
        basePD = newPD
        newPD = newPD.CellCopy(basePD, pdList, en.印刷セル_コピー方向.上, 1)

        With newPD
            .left = col2
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        ' The hazard row is copied down from the repair free-text cell, and its left is reset to
        ' col2.
        newPD = newPD.CellCopy(basePD, pdList, en.印刷セル_コピー方向.下, 1)
        pdList.Add(newPD)
        With newPD
            .Text1 = "危険個所：　　　　　　"

            If 危険個所 = "無" Then
                .Text1 = .Text1 + "●無　　"
            Else
                .Text1 = .Text1 + "○無　　"
            End If
            If 危険個所 = "有" Then
                .Text1 = .Text1 + "●有　"
            Else
                .Text1 = .Text1 + "○有　"
            End If
            .left = col2
            .Text1 = .Text1 + "(場所　　　　　　　　　　　　　　　　　　　　　　　)"
        End With

        basePD = newPD
        newPD = newPD.CellCopy(newPD, pdList, en.印刷セル_コピー方向.右, 1)
        pdList.Add(newPD)

        With newPD
            .left = col4 - 50
            .Text1 = 危険個所_テキスト
        End With
        basePD = newPD
        newPD = newPD.CellCopy(basePD, pdList, en.印刷セル_コピー方向.上, 1)

        With newPD
            .left = col2
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        base_top = newPD.top + 50


        '****************************************************************

        newPD = New c印刷_Cell
        pdList.Add(newPD)

        With newPD
            .NoFrame = True
            .BackColor = BackColor
            .left = wariCol
            .top = base_top
            .height = 30
            .width = cell幅
        End With


        '見出し
        newPD = New c印刷_Cell
        pdList.Add(newPD)

        With newPD
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = True
            .BackColor = Color.FromArgb(254, 254, 254)
            .Text1 = "【特別な状況】"
            .left = 90
            .top = base_top
            .height = 30
            ' Heading width scales with the text: "【特別な状況】" has 7 characters, so 7 × 32 = 224.
            .width = .Text1.Length * 32
        End With


        newPD = New c印刷_Cell
        pdList.Add(newPD)
        With newPD
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            ' Six special-circumstance checkboxes share one row.
            If 虐待 = True Then
                .Text1 = .Text1 + "■虐待　"
            Else
                .Text1 = .Text1 + "□虐待　"
            End If

            If ターミナルケア = True Then
                .Text1 = .Text1 + "■ターミナルケア　"
            Else
                .Text1 = .Text1 + "□ターミナルケア　"
            End If
            If 老々世帯 = True Then
                .Text1 = .Text1 + "■老々世帯　"
            Else
                .Text1 = .Text1 + "□老々世帯　"
            End If
            If 成年後見人 = True Then
                .Text1 = .Text1 + "■成年後見人　"
            Else
                .Text1 = .Text1 + "□成年後見人　"
            End If
            If 介護者の不在 = True Then
                .Text1 = .Text1 + "■介護者の不在　"
            Else
                .Text1 = .Text1 + "□介護者の不在　"
            End If
            If 寝たきり独居 = True Then
                .Text1 = .Text1 + "■寝たきり独居　"
            Else
                .Text1 = .Text1 + "□寝たきり独居　"
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .NoFrame = True
            .left = col2
            .top = base_top + print1行目
            .height = 50
            .width = 0
        End With

        basePD = newPD
        文字列 = MakeSentence(特別な状況, 40, vbNewLine, False)
        ReDim Preserve 文字列(4)
        newPD = newPD.CellCopy(newPD, pdList, en.印刷セル_コピー方向.下, 1)
        pdList.Add(newPD)
        With newPD
            .top -= 10
            .left = col2
            .Text1 = 文字列(1)
        End With

        basePD = newPD
        newPD = newPD.CellCopy(newPD, pdList, en.印刷セル_コピー方向.下, 1)
        pdList.Add(newPD)
        With newPD
            .top -= 10
            .left = col2
            .Text1 = 文字列(2)
        End With

        basePD = newPD
        ' A single rule under the second wrapped line closes the section.
        newPD = newPD.CellCopy(newPD, pdList, en.印刷セル_コピー方向.上, 1)
        With newPD
            .left = col2
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        base_top = newPD.top + 50


        '****************************************************************

        newPD = New c印刷_Cell
        pdList.Add(newPD)

        With newPD
            .NoFrame = True
            .BackColor = BackColor
            .left = wariCol
            .top = base_top
            .height = 30
            .width = cell幅
        End With


        '見出し
        newPD = New c印刷_Cell
        pdList.Add(newPD)

        With newPD
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = True
            .BackColor = Color.FromArgb(254, 254, 254)
            .Text1 = "【課題分析(アセスメント)で導き出された課題と利用者が望む生活】"
            .left = 90
            .top = base_top
            .height = 30
            ' The 32-character heading gives 32 × 32 = 1024 wide, about two thirds of the page at
            ' col5.
            .width = .Text1.Length * 32
        End With


        newPD = New c印刷_Cell
        pdList.Add(newPD)
        With newPD
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            ' A fixed prompt row. Its leading full-width spaces push the prompt text to the right
            ' of col2.
            .Text1 = "　　　　　　　生活全般の解決すべき課題・利用者が望む生活(○○したい、○○なりたい)"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .NoFrame = True
            .left = col2
            .top = base_top + print1行目
            .height = 50
            .width = 0
        End With

        basePD = newPD
        ' Closing rule of the sheet. base_top is not advanced after it, and the routine reports no
        ' end position to the caller.
        newPD = newPD.CellCopy(newPD, pdList, en.印刷セル_コピー方向.上, 1)

        With newPD
            .left = col2
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

    End Sub


    Private Sub print簡易アセスメント_アセスメントシート2_複数行入力(ByRef pdList As List(Of c印刷_Cell), ByVal printWidth As Integer, ByRef RefTop As Integer, ByVal StrList As List(Of m印刷処理.c複数行))
        Dim newPD As c印刷_Cell, newPD2 As c印刷_Cell
        Dim BackColor As Color = Color.FromArgb(212, 212, 212)
        Dim LineCount As Integer
        Dim LineCount2 As Integer
        Dim 文字列(0) As String

        文字列 = StrList(0).見出し
        ' Resizing to 行数 pads short arrays and cuts long ones. Both columns use the same 行数, so
        ' they print the same number of rows. Index 1 is read unconditionally, so 行数 must be at
        ' least 1.
        ReDim Preserve 文字列(StrList(0).行数)


        ''''''''''''''''''''''''''''''''''''''''''''''
        'sheet1' 
        newPD = New c印刷_Cell
        pdList.Add(newPD)
        With newPD
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = 文字列(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .NoFrame = True
            .left = 90
            .top = RefTop
            .height = 50
            .width = 0
        End With

        ' Continuation heading lines. Each copy is placed below the previous one, and width and
        ' left are reset each time.
        For LineCount = 2 To 文字列.Length - 1
            newPD = newPD.CellCopy(newPD, pdList, en.印刷セル_コピー方向.下, 1)
            pdList.Add(newPD)
            With newPD
                .top = .top - 10
                .width = 0
                .left = 90
                .Text1 = 文字列(LineCount)
            End With
        Next

        文字列 = StrList(0).本文
        ' The body uses the same 行数 as the heading. With 行数 = 3, both columns print three rows.
        ReDim Preserve 文字列(StrList(0).行数)
        newPD = New c印刷_Cell
        pdList.Add(newPD)
        With newPD
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = 文字列(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .NoFrame = True
            .left = 350
            .top = RefTop
            .height = 50
            .width = 0
        End With

        ' A body line containing two consecutive carriage returns gets a rule beneath it from 90
        ' to printWidth, spanning both columns. The rule goes in newPD2, so the newPD chain of
        ' body lines is not disturbed.
        If InStr(文字列(1), vbCr + vbCr) > 0 Then
            newPD2 = newPD.CellCopy(newPD, pdList, en.印刷セル_コピー方向.上, 1)
            pdList.Add(newPD2)
            With newPD2
                .AttrLine = True
                .FrameBold = 4
                .left = 90
                .width = printWidth - 90
                .top = .top + .height
                .height = 0
            End With
        End If

        ' Body continuation lines. newPD ends on the last body cell, or the first one when 行数 is
        ' 1, and that cell sets the returned RefTop.
        For LineCount2 = 2 To 文字列.Length - 1
            newPD = newPD.CellCopy(newPD, pdList, en.印刷セル_コピー方向.下, 1)
            pdList.Add(newPD)
            With newPD
                .top = .top - 10
                .width = 0
                .left = 350
                .Text1 = 文字列(LineCount2)
            End With

            ' Same separator rule as for the first body line, checked on every later line.
            If InStr(文字列(LineCount2), vbCr + vbCr) > 0 Then
                newPD2 = newPD.CellCopy(newPD, pdList, en.印刷セル_コピー方向.上, 1)
                pdList.Add(newPD2)
                With newPD2
                    .AttrLine = True
                    .FrameBold = 4
                    .left = 90
                    .width = printWidth - 90
                    .top = .top + .height
                    .height = 0
                End With
            End If

        Next
        ''''''''''''''''''''''''''''''''''''''''

        RefTop = newPD.top + newPD.height

    End Sub

End Class
