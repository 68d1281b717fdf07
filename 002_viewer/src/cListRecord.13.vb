' Lays out the service-plan block of a form 2 print page as a list of c印刷_Cell objects. The block
' holds a tall title cell, a row of plan-creation choices, the office number and name, the start
' and stop dates, and, except for code 71R1, a row of stop reasons. Every cell after the first
' comes from CellCopy of an earlier cell, placed to its right, below it or on top of it, so
' positions chain from the first cell's top and left. Saved cells (w開始, w開始年月日, boldFrame) act as
' anchors for rows that restart at an earlier position. The caller passes the current vertical
' position in endOfTop and gets back the bottom of the block.
Option Strict Off
Option Explicit On

Imports FC.fc.d日付関係
Imports FC.fc.労働関係
Imports _請求viewer.en

Partial Public Class cListRecord

    ''' <summary>
    ''' Appends the block's cells to pDataList, reading from yd the exchange-information code,
    ''' creation code, office number and name, start and stop dates and stop reason. On entry
    ''' endOfTop must hold the bottom of the previous block; the block starts 10 units below it. On
    ''' exit endOfTop holds the bottom of the last full-height row.
    ''' </summary>
    Private Sub print様式2_サービス計画_サービス開始年月日(ByRef pDataList As List(Of c印刷_Cell), ByVal yd As cRecord,
                                                  ByRef endOfTop As Integer)
        Dim 和暦年月日 As String
        Dim c開始 As New c印刷_Cell
        Dim Lefts As Integer = 10
        Dim yy As String
        Dim mm As String
        Dim dd As String
        Dim K_年月日 As Date
        Dim Y_年月日 As Date
        Dim w開始 As c印刷_Cell
        Dim w開始年月日 As c印刷_Cell

        ' Only this first cell is added explicitly. It is 125 high, spanning the 50-high choice
        ' row plus the 75-high office row that sit to its right.
        c開始 = New c印刷_Cell
        pDataList.Add(c開始)

        With c開始
            .top = endOfTop + 10
            .FrameBold = 5
            .TextAlignH = 印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            .left = Lefts
            .width = DeltaXFor負担割合追加
            .height = 125
            ' Any code other than 7131, 7132 or 71R1 leaves the first title line empty, and the
            ' Select below then draws no creation options.
            Select Case yd._交換情報識別番号
                Case "7131"
                    .Text1 = "居宅"
                Case "7132", "71R1"
                    .Text1 = "介護予防"
            End Select
            .Text2 = "サービス"
            .Text3 = "計画"

        End With
        ' Kept so the office row can later start just to the right of this title cell.
        w開始 = c開始
        ' First row right of the title: 50 high and stretched to printWidth, it frames the
        ' creation-choice entries that follow.
        c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
        With c開始
            .height = 50
            .width = printWidth - .left
        End With

        '作成区分
        Select Case yd._交換情報識別番号
            ' For 71R1 only choice 3 is printed as a numbered option. A creation code of 1 or 2 is
            ' instead written out in a framed box further right.
            Case "71R1"
                ' Copying in place overlays an unframed label inside the framed row rather than
                ' adding a column. WithCircle marks the option whose number matches 居宅S計画作成区分コード.
                c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.同位置, 1)
                With c開始
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 8
                    .TextAlignH = 印刷セル_テキスト印刷位置.センター
                    .NoFrame = True
                    .left = .left + 50
                    .width = 15
                    .Text1 = "３"
                    If yd.居宅S計画作成区分コード = "3" Then
                        .WithCircle = 20
                    End If
                End With
                c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
                With c開始
                    .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                    .width = 500
                    .Text1 = ". 介護予防支援事業者・地域包括支援センター作成"
                End With

                If yd.居宅S計画作成区分コード = "1" OrElse yd.居宅S計画作成区分コード = "2" Then
                    c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
                    With c開始
                        ' The box is moved 400 right and inset 10 at top and bottom (height minus
                        ' 20, top plus 10), so it sits inside the 50-high row.
                        .left = .left + 400
                        .height = .height - 5 * 4
                        .top = .top + 5 * 2
                        .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                        .width = 390
                        .NoFrame = False
                        If yd.居宅S計画作成区分コード = "1" Then
                            .Text1 = "１. 居宅介護支援事業者作成"
                        ElseIf yd.居宅S計画作成区分コード = "2" Then
                            .Text1 = "２. 被保険者自己作成"
                        End If
                    End With
                End If

            ' For 7132, choices 2 and 3 are printed as options and code 1 appears as a framed box.
            ' The 7131 case below mirrors this with choices 1 and 2 and a box for code 3.
            Case "7132"
                c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.同位置, 1)
                With c開始
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 8
                    .TextAlignH = 印刷セル_テキスト印刷位置.センター
                    .NoFrame = True
                    .left = .left + 200 - 100
                    .width = 15
                    .Text1 = "２"
                    If yd.居宅S計画作成区分コード = "2" Then
                        .WithCircle = 20
                    End If
                End With
                c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
                With c開始
                    .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                    .width = 500
                    .Text1 = ". 被保険者自己作成"
                End With
                c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
                With c開始
                    .TextAlignH = 印刷セル_テキスト印刷位置.センター
                    .width = 15
                    .Text1 = "３"
                    If yd.居宅S計画作成区分コード = "3" Then
                        .WithCircle = 20
                    End If
                End With
                c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
                With c開始
                    .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                    .width = 500
                    .Text1 = ". 介護予防支援事業者作成"
                End With

                If yd.居宅S計画作成区分コード = "1" Then
                    c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
                    With c開始
                        ' Shifted 50 left of where the copy places it, and inset 10 top and bottom
                        ' like the 71R1 box.
                        .left = .left - 50
                        .height = .height - 5 * 4
                        .top = .top + 5 * 2
                        .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                        .width = 390
                        .NoFrame = False
                        .Text1 = "１. 居宅介護支援事業者作成"
                    End With
                End If
            Case "7131"

                c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.同位置, 1)
                With c開始
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 8
                    .TextAlignH = 印刷セル_テキスト印刷位置.センター
                    .NoFrame = True
                    .left = .left + 200 - 100
                    .width = 15
                    .Text1 = "１"
                    If yd.居宅S計画作成区分コード = "1" Then
                        .WithCircle = 20
                    End If
                End With
                c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
                With c開始
                    .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                    .width = 500
                    .Text1 = ". 居宅介護支援事業者作成"
                End With
                c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
                With c開始
                    .TextAlignH = 印刷セル_テキスト印刷位置.センター
                    .width = 15
                    .Text1 = "２"
                    If yd.居宅S計画作成区分コード = "2" Then
                        .WithCircle = 20
                    End If
                End With
                c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
                With c開始
                    .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                    .width = 500
                    .Text1 = ". 被保険者自己作成"
                End With

                If yd.居宅S計画作成区分コード = "3" Then
                    c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
                    With c開始
                        .left = .left - 50
                        .height = .height - 5 * 4
                        .top = .top + 5 * 2
                        .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                        .width = 390
                        .NoFrame = False
                        .Text1 = "３. 介護予防支援事業者作成"
                    End With
                End If
        End Select

        ' Restarts from the saved title cell. The copy to its right, moved down 50 and 75 high,
        ' forms the office row below the choice row and ends 125 below the title's top, level with
        ' its bottom.
        c開始 = c開始.CellCopy(w開始, pDataList, 印刷セル_コピー方向.右, 1)
        ''事業所番号

        With c開始
            .top = .top + 5 * 10
            .height = 5 * 15
            .width = 5 * 32
            .Text1 = "事業所"
            .Text2 = "番号"
        End With
        w開始 = c開始

        Dim c事業所番号 As c印刷_Cell
        ' A separate frame 5*112 = 560 wide, matching ten 56-wide digit cells. It is added to
        ' pDataList only after the digits, so it comes later in the list than the cells it
        ' surrounds.
        c事業所番号 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)

        c事業所番号.width = 5 * 112
        Dim i As Integer
        ' One cell per character of the office number via Mid(number, i, 1). For 1234567890 the
        ' third cell gets 3, a shorter value leaves trailing cells empty, and the all-nines value
        ' leaves every box blank.
        For i = 1 To 10
            c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
            With c開始
                .TextAlignH = 印刷セル_テキスト印刷位置.センター
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 11
                .FrameBold = 0
                .width = 56
                If yd.居宅S計画事業所番号 <> "9999999999" Then
                    .Text1 = Mid(yd.居宅S計画事業所番号, i, 1)
                End If
            End With
        Next i
        pDataList.Add(c事業所番号)

        ' The office-name label continues on the same row, right after the tenth digit cell.
        c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
        '事業所名称
        With c開始
            .FrameBold = 5
            .TextAlignH = 印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .width = 5 * 32
            .Text1 = "事業所"
            .Text2 = "名称　"
        End With
        w開始 = c開始
        c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
        ''事業所名称

        With c開始
            .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .width = printWidth - .left
            ' The name is split over two lines of 19 characters each (characters 1–19 and 20–38),
            ' so anything past 38 characters is not printed. Like the digits, it is blanked for
            ' the all-nines office number.
            If yd.居宅S計画事業所番号 <> "9999999999" Then
                .Text1 = Mid(yd.居宅S計画事業所名称, 1, 19)
                .Text2 = Mid(yd.居宅S計画事業所名称, 20, 19)
            End If
        End With


        ' The date row is copied below the office-name label, then moved 10 further down and back
        ' to the left margin Lefts.
        c開始 = c開始.CellCopy(w開始, pDataList, 印刷セル_コピー方向.下, 1)
        '開始年月日
        With c開始
            .FrameBold = 5
            .TextAlignH = 印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .top = .top + 5 * 2
            .left = Lefts
            .width = 228
            .height = 70
            .Text1 = " 開始 "
            .Text2 = "年月日"
        End With
        ' Saved so the stop-reason row can later be placed directly below this label.
        w開始年月日 = c開始
        Dim W年 As String = Nothing
        ' yd.開始年月日 is read as YYYYMMDD: four characters of year, then two each for month and day.
        ' When it is empty, K_年月日 keeps the default Date value, W年 stays Nothing, and the
        ' isNullDate checks below decide what is shown.
        If yd.開始年月日 = "" Then '何も表示し
        Else
            yy = Left(yd.開始年月日, 4)
            mm = Mid(yd.開始年月日, 5, 2)
            dd = Mid(yd.開始年月日, 7, 2)
            K_年月日 = CDate(yy & "/" & mm & "/" & dd & " 00:00:00")
            W年 = Get元号(K_年月日)
        End If
        c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)

        With c開始
            ' For 様式二の三 (the class's own exchange code, not yd's), the era name is printed as
            ' text. It comes from the start date or, without one, from the class's 年月 month.
            If 交換情報識別番号 = num識別番号.様式二の三 Then
                If Not isNullDate(K_年月日) Then
                    .Text1 = W年
                Else
                    .Text1 = Get元号(fc.d日付関係.ParseYYYYMM(年月))
                End If
            End If
            .width = 120
        End With
        w開始 = c開始

        ' Other forms show both eras as stacked options, 1 平成 above 2 令和, and circle the one whose
        ' name equals W年. With no start date W年 is Nothing, so neither is circled.
        If 交換情報識別番号 <> num識別番号.様式二の三 Then
            Dim c中務 As c印刷_Cell
            c中務 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.同位置, 1)

            With c中務
                .NoFrame = True
                .width = 50
                ' Integer division halves the copied height so the two era options stack inside
                ' the date cell.
                .height = .height \ 2
                .TextAlignH = 印刷セル_テキスト印刷位置.右寄せ
                .Text1 = "１."
                If W年 = "平成" Then
                    .WithCircle = 16
                End If
            End With


            Dim c平成年 As c印刷_Cell
            c平成年 = c中務.CellCopy(c中務, pDataList, 印刷セル_コピー方向.右, 1)
            c平成年.width = 70
            c平成年.TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
            c平成年.Text1 = "平成"


            ' c中務 is reused: its copy below becomes the option-2 marker, and c令和年 then moves on to
            ' that option's era label.
            c中務 = c中務.CellCopy(c中務, pDataList, 印刷セル_コピー方向.下, 1)
            Dim c令和年 As c印刷_Cell
            c令和年 = c中務
            c令和年.Text1 = "２."
            If W年 = "令和" Then
                c令和年.WithCircle = 16
            End If

            c令和年 = c中務.CellCopy(c中務, pDataList, 印刷セル_コピー方向.右, 1)
            c令和年.width = 70
            c令和年.TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
            c令和年.Text1 = "令和"
        End If

        Dim boldFrame As c印刷_Cell
        ' boldFrame is built here but added to pDataList only after the nine character cells, so
        ' the thick outlines follow them in the list.
        boldFrame = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
        With boldFrame
            .FrameBold = 5
            .TextAlignH = 印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .width = 120
        End With
        ' The blank template has nine characters: two year digits, 年, two month digits, 月, two day
        ' digits, 日. Right(..., 9) keeps the last nine of the formatted date, and the loop puts
        ' one character in each 60-wide cell.
        If isNullDate(K_年月日) Then
            和暦年月日 = "  年  月  日"
        Else
            和暦年月日 = Right(和暦YMD_YearAsNumber(K_年月日), 9)
        End If
        Dim temp As Integer
        For temp = 1 To 9
            c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
            With c開始
                .width = 60
                .FrameBold = 0
                .Text1 = Mid(和暦年月日, temp, 1)
            End With
        Next
        pDataList.Add(boldFrame)
        ' The six outlines alternate 120, 60, 120, 60, 120, 60 wide. Each digit pair thus gets one
        ' thick frame across two 60-wide cells, and each of 年, 月 and 日 gets its own.
        boldFrame = c開始.CellCopy(boldFrame, pDataList, 印刷セル_コピー方向.右, 1)
        boldFrame.width = boldFrame.width / 2
        boldFrame = c開始.CellCopy(boldFrame, pDataList, 印刷セル_コピー方向.右, 1)
        boldFrame.width = boldFrame.width * 2
        boldFrame = c開始.CellCopy(boldFrame, pDataList, 印刷セル_コピー方向.右, 1)
        boldFrame.width = boldFrame.width / 2
        boldFrame = c開始.CellCopy(boldFrame, pDataList, 印刷セル_コピー方向.右, 1)
        boldFrame.width = boldFrame.width * 2
        boldFrame = c開始.CellCopy(boldFrame, pDataList, 印刷セル_コピー方向.右, 1)
        boldFrame.width = boldFrame.width / 2
        ' The stop-date label continues on the same row, right after the last outline.
        c開始 = c開始.CellCopy(boldFrame, pDataList, 印刷セル_コピー方向.右, 1)

        With c開始
            .FrameBold = 5
            .TextAlignH = 印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .width = 228
            .Text1 = " 中止 "
            .Text2 = "年月日"
        End With

        '中止年月日
        If yd.中止年月日 <> "" Then
            yy = Left(yd.中止年月日, 4)
            mm = Mid(yd.中止年月日, 5, 2)
            dd = Mid(yd.中止年月日, 7, 2)
            Y_年月日 = CDate(yy & "/" & mm & "/" & dd & " 00:00:00")
        End If

        c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
        With c開始
            If Not isNullDate(Y_年月日) Then
                ' The era text is the first two characters of 和暦YM for the stop date, or the 年月
                ' month's era when there is none. Unlike the start date, no 平成/令和 options are
                ' drawn here.
                .Text1 = Mid(和暦YM(Y_年月日), 1, 2)
            Else
                .Text1 = Get元号(fc.d日付関係.ParseYYYYMM(年月))
            End If
            .width = 120
        End With
        w開始 = c開始

        boldFrame = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
        With boldFrame
            .FrameBold = 5
            .TextAlignH = 印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .width = 120
        End With
        If isNullDate(Y_年月日) Then
            和暦年月日 = "  年  月  日"
        Else
            和暦年月日 = Right(和暦YMD_YearAsNumber(Y_年月日), 9)
        End If

        For temp = 1 To 9
            c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
            With c開始
                .width = 60
                .FrameBold = 0
                .Text1 = Mid(和暦年月日, temp, 1)
            End With
        Next
        ' For 71R1 the outlines are separate cells starting at boldFrame's left with the same
        ' 120/60 pattern, the last stretched to printWidth, and boldFrame itself is not added. No
        ' stop-reason row follows, so the block ends at the bottom of this date row.
        If "71R1" = yd._交換情報識別番号 Then
            c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
            With c開始
                .left = boldFrame.left
                .FrameBold = 5
                .width = 120
            End With
            c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
            With c開始
                .FrameBold = 5
                .width = 60
            End With
            c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
            With c開始
                .FrameBold = 5
                .width = 120
            End With
            c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
            With c開始
                .FrameBold = 5
                .width = 60
            End With
            c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
            With c開始
                .FrameBold = 5
                .width = 120
            End With
            c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
            With c開始
                .FrameBold = 5
                .width = printWidth - .left
            End With
            pDataList.Add(c開始)

            endOfTop = c開始.top + c開始.height

        Else
            ' Otherwise the same 120/60 outline sequence is added, with the last frame widened to
            ' reach printWidth.
            pDataList.Add(boldFrame)

            boldFrame = c開始.CellCopy(boldFrame, pDataList, 印刷セル_コピー方向.右, 1)
            boldFrame.width = boldFrame.width / 2
            boldFrame = c開始.CellCopy(boldFrame, pDataList, 印刷セル_コピー方向.右, 1)
            boldFrame.width = boldFrame.width * 2
            boldFrame = c開始.CellCopy(boldFrame, pDataList, 印刷セル_コピー方向.右, 1)
            boldFrame.width = boldFrame.width / 2
            boldFrame = c開始.CellCopy(boldFrame, pDataList, 印刷セル_コピー方向.右, 1)
            boldFrame.width = boldFrame.width * 2
            boldFrame = c開始.CellCopy(boldFrame, pDataList, 印刷セル_コピー方向.右, 1)
            boldFrame.width = printWidth - boldFrame.left

            ' The stop-reason row goes directly below the start-date label, using the anchor saved
            ' earlier.
            c開始 = c開始.CellCopy(w開始年月日, pDataList, 印刷セル_コピー方向.下, 1)
            With c開始
                .FrameBold = 5
                .Text1 = "中止"
                .Text2 = "理由"

            End With
            boldFrame = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
            With boldFrame
                .FrameBold = 5
                .TextAlignH = 印刷セル_テキスト印刷位置.センター
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .width = printWidth - .left
            End With
            ' endOfTop is taken from this full-height framed reason cell. The option cells drawn
            ' after it are half height and stay within it.
            endOfTop = boldFrame.top + boldFrame.height

            ''１非該当
            c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
            With c開始
                .width = printWidth - c開始.left
            End With
            ' Options are unframed half-height cells overlaid on the reason row, and
            ' Val(yd.中止理由コード) picks the circled one: a code of 04 gives 4 and circles 死亡. The
            ' listed codes are 1 and 3 to 9, so 2, 0 (Val of an empty string) or any other value
            ' circles nothing.
            c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.同位置, 1)
            With c開始
                .Fontsize = 6
                .TextAlignH = 印刷セル_テキスト印刷位置.センター
                .NoFrame = True
                .left = .left + 30
                .width = 10
                .height = .height / 2
                .Text1 = "1"
                If Val(yd.中止理由コード) = 1 Then
                    .WithCircle = 15
                End If
            End With
            w開始 = c開始
            c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)

            With c開始
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                .width = 130
                .Text1 = "．非該当"
            End With

            ''3医療機関入院
            c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
            With c開始
                .TextAlignH = 印刷セル_テキスト印刷位置.センター
                .width = 10
                .Text1 = "3"
                If Val(yd.中止理由コード) = 3 Then
                    .WithCircle = 15
                End If
            End With
            c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)

            With c開始
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                .width = 200
                .Text1 = "．医療機関入院"
            End With
            ''4死亡
            c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
            With c開始
                .TextAlignH = 印刷セル_テキスト印刷位置.センター
                .width = 10
                .Text1 = "4"
                If Val(yd.中止理由コード) = 4 Then
                    .WithCircle = 15
                End If
            End With
            c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)

            With c開始
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                .width = 110
                .Text1 = "．死亡"
            End With
            ''5その他
            c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
            With c開始
                .TextAlignH = 印刷セル_テキスト印刷位置.センター
                .width = 10
                .Text1 = "5"
                If Val(yd.中止理由コード) = 5 Then
                    .WithCircle = 15
                End If
            End With
            c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)

            With c開始
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                .width = 110
                .Text1 = "．その他"
            End With
            ''6介護老人福祉施設入所
            c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
            With c開始
                .TextAlignH = 印刷セル_テキスト印刷位置.センター
                .width = 10
                .Text1 = "6"
                If Val(yd.中止理由コード) = 6 Then
                    .WithCircle = 15
                End If
            End With
            c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)

            With c開始
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                .width = 310
                .Text1 = "．介護老人福祉施設入所"
            End With
            ''7介護老人保健施設入所
            c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
            With c開始
                .TextAlignH = 印刷セル_テキスト印刷位置.センター
                .width = 10
                .Text1 = "7"
                If Val(yd.中止理由コード) = 7 Then
                    .WithCircle = 15
                End If
            End With
            c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)

            With c開始
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                .width = 310
                .Text1 = "．介護老人保健施設入所"
            End With
            ''8介護療養型医療施設入院
            c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)
            With c開始
                .TextAlignH = 印刷セル_テキスト印刷位置.センター
                .width = 10
                .Text1 = "8"
                If Val(yd.中止理由コード) = 8 Then
                    .WithCircle = 15
                End If
            End With
            c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)

            With c開始
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                .width = 330
                .Text1 = "．介護療養型医療施設入院"
            End With
            '9介護医療院入所
            c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.下, 1)
            With c開始
                .TextAlignH = 印刷セル_テキスト印刷位置.センター
                .width = 10
                .left = 5 * 53.6
                .Text1 = "9"
                If Val(yd.中止理由コード) = 9 Then
                    .WithCircle = 15
                End If
            End With
            c開始 = c開始.CellCopy(c開始, pDataList, 印刷セル_コピー方向.右, 1)

            With c開始
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                .width = 330
                .Text1 = "．介護医療院入所"
            End With
        End If
    End Sub

End Class
