' Builds one page of the サービス利用票／提供票 別表 by appending positioned c印刷_Cell objects to pageDataList.
' The page has a title block, a header row, exactly 15 detail rows taken from i別表リスト starting at
' the ByRef lineCnt, a totals block, and then fixed sections: the 種類別支給限度管理 grid, short-stay days,
' the certification period, the 公費 block and the own-office box. Values come from the rows
' themselves, from module state (m請求計算情報, the m単位数_* and m金額_* totals, PropRes and PropIni
' settings) and from the cash manager lookups. Most cells are made by CellCopy from the previous
' cell, so each cell's position depends on the one before it, and reordering or removing a copy
' shifts everything after it. lineCnt advances once per filled row, so a caller can call again to
' continue the list; the totals block appears only once the list has been used up.
Option Strict Off
Option Explicit On
Imports FCLib

Partial Public Class c印刷_利用提供票_別表
	
	''' <summary>
    ''' ヘッダーと明細とフッター部の印刷
	''' </summary>
	''' <param name="i別表リスト">現在のレコードセットインスタンス</param>
	''' <param name="pageDataList"></param>
	''' <param name="lineCnt"></param>
    Private Sub print利用提供票_別表_印刷_ヘッダと明細とフッタ(ByVal is利用票または提供票 As en.利用票または提供票, ByVal isプランまたは実績 As en.プランまたは実績, ByVal i別表リスト As List(Of c請求_基本), ByRef pageDataList As List(Of c印刷_Cell), ByRef lineCnt As Integer,
                                          ByVal is連携 As Boolean, ByVal i連携_加入者ID As String,
                                          Optional ByVal arg左上の送付元事業所名 As String = "")

        ' Used only as the loop variable of the 提供票 addressee scan; the detail rows read
        ' i別表リスト(lineCnt) directly instead.
        Dim i基本 As c請求_基本

        ' Every framed header, detail, totals and grid cell in this method gets this thickness
        ' through FrameBold, so changing it thickens or thins all the table rules at once.
        Const 罫線の太さ太 = 4

        ' Holds a width for each detail column, indexed from 1 in left-to-right order and read
        ' through cnt項目. Entries 1 to 4 are overwritten later with the widths of the 種類別支給限度管理
        ' grid, so any read of those four after that point gets the grid widths.
        Dim 罫線絶対位置X() As Integer
        ' Distance from L to the right edge of the last header cell. It is reused as the width of
        ' the thin separator bar that opens the totals block, so the bar always spans the whole
        ' detail table.
        Dim 罫線長さX As Integer

        ' Shared right-hand reference x. The 「様」 after the user name sits here, the 公費 cells end
        ' at divOffset + 80, the office box ends at divOffset + 50, and the program-info cell is
        ' anchored here. Moving it moves all of these together.
        Dim divOffset As Integer = 2660
        ' Affects only the title area: the month text moves to left 900 and the form title gets
        ' the 介護予防 prefix and moves to left 1400. It is a different flag from i定額利用者負担_表示_Flag,
        ' which controls the 定額利用者負担 column.
        Dim is定額利用者負担_表示_Flag As Boolean = m請求計算情報.保険証情報.Is月途中_予防_予防
        Dim i定額利用者負担_表示_Flag As Boolean

        Dim cWork As c印刷_Cell
        Dim cWork2 As c印刷_Cell
        ' Starts as an empty array and is replaced by each MakeSentence result before use. The
        ' code reads indexes 1 to 3 of those results after resizing them.
        Dim strTmp(-1) As String
        Dim UNIT_wrk As c印刷_Cell

        ' Light gray used only for the background of the own-office box, which is drawn only
        ' outside サービス提供モード.
        Dim 背景色 As System.Drawing.Color = System.Drawing.Color.FromArgb(212, 212, 212)

        Dim i As Integer

        '集計表部分の位置と大きさ
        Dim boxLeft As Integer = 0
        ' boxLeft and boxTop are 0 when the 試算 marker is placed, which puts that marker at (10,
        ' 30). They are reassigned to 1800 and 1550 only inside the office-box branch at the end.
        Dim boxTop As Integer = 0
        ' W and H are assigned only when the office box is built, and are shared by the gray box
        ' and the white box drawn over it.
        Dim W As Integer
        Dim H As Integer

        ' 右上のタイトル部分
        cWork = New c印刷_Cell()
        ' Top-right creation-date line. Only Copies and prefix are set on this first cell, and the
        ' prefix depends on the form type.
        pageDataList.Add(cWork)
        With cWork
            .Copies = 1
            ' With 連携 the prefix carries the member ID. A 利用票 without 連携 gets a fixed ten-zero
            ' prefix, and a 提供票 without 連携 leaves prefix unset.
            If is連携 Then
                .prefix = i連携_加入者ID
            ElseIf is利用票または提供票 = en.利用票または提供票.サービス利用票 Then
                .prefix = "0000000000"
            Else

            End If
            ' DateTime.MinValue means no creation date was entered. In that case the title is
            ' followed by blank spaces for year, month and day so the date can be written by hand.
            If PropRes.印刷設定_居宅サービス計画_枠外作成年月日 <> DateTime.MinValue Then
                .Text1 = fc.d日付関係.__和暦YMD_MyDate内部用(PropRes.印刷設定_居宅サービス計画_枠外作成年月日, PropRes.印刷設定_枠外作成日タイトル)
            Else
                .Text1 = PropRes.印刷設定_枠外作成日タイトル & " 　　     年     月     日"
            End If
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .TextAlignH = en.印刷セル_テキスト印刷位置.右側
            .left = 2000
            .top = 0
            .width = 720
            .height = 50
            .NoFrame = True
        End With

        '右上２
        cWork = New c印刷_Cell()
        pageDataList.Add(cWork)
        With cWork
            ' Target month in 和暦 followed by 分, bold 13pt. The month text is moved left from 1000
            ' to 900 when the mid-month 予防 flag makes the title longer.
            .Text1 = fc.d日付関係.__和暦YM_MyDate内部用(PropRes.DlgPrintTaisyoNengetu) & "分"

            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左側
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            .left = 1000
            If is定額利用者負担_表示_Flag = True Then .left = 900
            .top = 70
            .width = 0
            .height = 0

        End With

        cWork = New c印刷_Cell()
        pageDataList.Add(cWork)
        With cWork
            ' The red 【試算】 marker is printed only when the plan state is 試算. Otherwise the cell is
            ' still added but carries no text.
            If PropRes.DlgPrintTaisyoPlanJotai = "試算" Then
                .FontColor = Color.Red
                .Text1 = "【試算】"
            End If
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .TextAlignH = en.印刷セル_テキスト印刷位置.左側
            .left = boxLeft + 10
            .top = boxTop + 30
            .width = 0
            .height = 0
        End With

        'サービス提供票時のみ
        If is利用票または提供票 = en.利用票または提供票.サービス提供票 Then
            ' 右上の宛先
            cWork = New c印刷_Cell()
            ' The addressee block exists only on the 提供票. An explicit arg左上の送付元事業所名 wins;
            ' otherwise the name comes from Get宛先提供事業所名. With an empty list the text stays empty
            ' and only the suffix prints.
            pageDataList.Add(cWork)
            With cWork
                .Text1 = ""
                If (i別表リスト.Count > 0) Then
                    .Text1 = IIf(String.IsNullOrEmpty(arg左上の送付元事業所名), Get宛先提供事業所名(i別表リスト), arg左上の送付元事業所名)
                End If

                Dim 様 = "　様"
                Dim 利用票と提供票用の用 = ""
                Dim 備考 As String = ""
                Dim 事業所名 As String = ""
                ' Scans only 合計 rows. If the 合計 row whose 保険外-converted office number equals
                ' m処理対象_事業所番号 belongs to the own office, the suffix becomes 「用」 instead of 「様」,
                ' and the scan stops at the first such match.
                For Each i基本 In i別表リスト


                    '基本情報として事業所が含まれる（介護給付費等明細書２）
                    If Not i基本.Is合計行 Then
                        Continue For
                    End If

                    If i基本.事業所番号_保険外変換 = m処理対象_事業所番号 Then
                        If i基本.Is自社事業所 Then
                            '提供票の時に、自社事業所なら「様」を「用」にする
                            様 = "　用"
                            Exit For
                        End If
                    End If
                Next

                .FontName = "ＭＳ Ｐゴシック"
                .Fontsize = 10
                .FontBold = True
                ' Byte-length fitting: more than 56 bytes drops the font to 8pt, and more than 70
                ' bytes also cuts the name to its first 34 characters plus 「…」. For example, an
                ' 80-byte name prints as 34 characters, then …, then 様.
                If 56 < fc.s文字関係.LenB(.Text1) Then
                    .Fontsize = 8
                    If 70 < fc.s文字関係.LenB(.Text1) Then
                        .Text1 = Mid(.Text1, 1, 34) & "…"
                    End If
                End If
                ' The suffix is appended after truncation, so it is never cut off by the
                ' 34-character limit.
                .Text1 += 様
                .TextAlignH = en.印刷セル_テキスト印刷位置.左側
                .WithUnderLine = 4
                .NoFrame = True
                .left = 0
                .top = 70
                .width = 0
                .height = 0

            End With
        End If


        '２行目 id=2　の2行目
        cWork = New c印刷_Cell()

        ' Form title. Unlike most cells here, it is added to pageDataList only after all of its
        ' properties are set.
        With cWork
            .left = 1500
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            If is利用票または提供票 = en.利用票または提供票.サービス利用票 Then
                If isプランまたは実績 = en.プランまたは実績.プラン Then
                    .Text1 = "サービス利用票別表（確定）"
                Else
                    .Text1 = "サービス利用票別表"
                End If
            Else '提供票
                ' In サービス提供モード the title is 11pt and reads 実績報告 for プラン and 登録内容確認用 otherwise.
                ' Outside that mode, プラン adds 「（確定）」 for both form types.
                If fc.Isサービス提供モード Then
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 11
                    .FontBold = True

                    If isプランまたは実績 = en.プランまたは実績.プラン Then
                        .Text1 = "サービス提供票別表（実績報告）"
                    Else
                        .Text1 = "サービス提供票別表（登録内容確認用）"
                    End If
                Else
                    If isプランまたは実績 = en.プランまたは実績.プラン Then
                        .Text1 = "サービス提供票別表（確定）"
                    Else
                        .Text1 = "サービス提供票別表"
                    End If
                End If

            End If
            ' Runs after the title text has been chosen, so 「介護予防」 is prefixed to whichever
            ' variant was picked.
            If is定額利用者負担_表示_Flag Then
                .Text1 = "介護予防" & .Text1
                .left = 1400
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左側
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            .top = 70
            .width = 0
            .height = 0
        End With

        pageDataList.Add(cWork)


        Dim strりようしゃりよう_被保険者番号 As String
        '被保険者番号
        strりようしゃりよう_被保険者番号 = m印刷処理.ConvertSecretString(PropRes.IsDlgPrintSecretType, m請求計算情報.保険証情報.被保険者番号, 0)
        cWork = New c印刷_Cell()
        With cWork
            .Text1 = strりようしゃりよう_被保険者番号
            .FontName = "ＭＳ ゴシック"
            .Fontsize = IIf(Len(strりようしゃりよう_被保険者番号) = fc.s文字関係.LenB(strりようしゃりよう_被保険者番号), 11, 9)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左側
            .NoFrame = True
            .left = 2100
            .top = 120
            .width = 0
            .height = 0
        End With
        pageDataList.Add(cWork)
        'ふりがな
        Dim strふりがな As String
        strふりがな = m印刷処理.ConvertSecretString(PropRes.IsDlgPrintSecretType, m請求計算情報.氏名_フリガナ, 0)
        cWork = New c印刷_Cell()
        With cWork

            .Text1 = strふりがな
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            If fc.s文字関係.ByteLengthFromString(strふりがな) > 25 Then
                .Fontsize = 6
                i = InStr(strふりがな, " ")
                If i = 0 Then i = 8
                .Text1 = Mid(strふりがな, 1, i)
                .Text2 = Mid(strふりがな, i + 1)
            End If

            .TextAlignH = en.印刷セル_テキスト印刷位置.左側
            .NoFrame = True
            .left = 2350
            .top = 50
            .width = 0
            .height = 40
        End With
        pageDataList.Add(cWork)
        Dim strりようしゃりよう_氏名漢字 As String = m印刷処理.ConvertSecretString(PropRes.IsDlgPrintSecretType, m請求計算情報.氏名, 0)
        ' The kanji name cell is copied downward from the furigana cell, then moved down 20 and
        ' shortened by 20 so that it sits under the furigana within the same 40-high area.
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.下, 1)

        With cWork
            .top += 20
            .height -= 20
            .Text1 = strりようしゃりよう_氏名漢字
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            ' Same split rule as the furigana, but it applies above 16 bytes and drops the font to
            ' 7pt.
            If fc.s文字関係.ByteLengthFromString(strりようしゃりよう_氏名漢字) > 16 Then
                .Fontsize = 7
                i = InStr(strりようしゃりよう_氏名漢字, " ")
                If i = 0 Then i = 8
                .Text1 = Mid(strりようしゃりよう_氏名漢字, 1, i)
                .Text2 = Mid(strりようしゃりよう_氏名漢字, i + 1)
            End If

            .TextAlignH = en.印刷セル_テキスト印刷位置.左側
            .NoFrame = True
        End With

        'Text1 = 様
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        ' 「様」 is copied to the right of the name cell and then pinned to divOffset, so its x does
        ' not depend on how wide the name cell is.
        With cWork
            .Text1 = "様"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .TextAlignH = en.印刷セル_テキスト印刷位置.左側

            .NoFrame = True
            .width = 10
            .left = divOffset
        End With
        pageDataList.Add(cWork)

        'Text2 = タイトル　区分支給限度管理・利用者負担計算
        cWork = New c印刷_Cell()
        ' Heading of the detail table, placed at x 30 just above the header row, which starts at
        ' top 160.
        With cWork
            .Text1 = "区分支給限度管理・利用者負担計算"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左側

            .NoFrame = True
            .left = 30
            .top = 120
            .width = 0
            .height = 25
        End With
        pageDataList.Add(cWork)

        '明細部
        i定額利用者負担_表示_Flag = True
        ' The flag is set to True just before this test, so the 21-slot width table is used and
        ' the 定額利用者負担 column is laid out. Slot 0 holds 0 and is never read, because cnt項目 is
        ' incremented before each read.
        If i定額利用者負担_表示_Flag = True Then
            ReDim 罫線絶対位置X(20)
            罫線絶対位置X(0) = 0
            罫線絶対位置X(1) = 290
            罫線絶対位置X(2) = 160
            罫線絶対位置X(3) = 270
            罫線絶対位置X(4) = 115
            罫線絶対位置X(5) = 90
            罫線絶対位置X(6) = 55
            罫線絶対位置X(7) = 85
            罫線絶対位置X(8) = 70
            罫線絶対位置X(9) = 140
            罫線絶対位置X(10) = 155
            罫線絶対位置X(11) = 150
            罫線絶対位置X(12) = 155
            罫線絶対位置X(13) = 150
            罫線絶対位置X(14) = 90
            罫線絶対位置X(15) = 160
            罫線絶対位置X(16) = 75
            罫線絶対位置X(17) = 130
            罫線絶対位置X(18) = 130
            罫線絶対位置X(19) = 130
            罫線絶対位置X(20) = 130
        Else
            ReDim 罫線絶対位置X(19)
            罫線絶対位置X(0) = 0
            罫線絶対位置X(1) = 310
            罫線絶対位置X(2) = 170
            罫線絶対位置X(3) = 280
            罫線絶対位置X(4) = 145
            罫線絶対位置X(5) = 90
            罫線絶対位置X(6) = 55
            罫線絶対位置X(7) = 85
            罫線絶対位置X(8) = 70
            罫線絶対位置X(9) = 140
            罫線絶対位置X(10) = 165
            罫線絶対位置X(11) = 160
            罫線絶対位置X(12) = 165
            罫線絶対位置X(13) = 160
            罫線絶対位置X(14) = 90
            罫線絶対位置X(15) = 160
            罫線絶対位置X(16) = 75
            罫線絶対位置X(17) = 140
            罫線絶対位置X(18) = 140
            罫線絶対位置X(19) = 140
        End If

        Dim L As Integer '左の値を格納
        Dim T As Integer '上の値を格納
        '行高さ
        Dim lineHeight As Integer
        ' Column counter. Each cell increments it before reading its width, so the first column
        ' uses slot 1. The optional 定額利用者負担 column consumes a slot, so every column after it
        ' shifts by one slot if that column is removed.
        Dim cnt項目 As Integer = 0


        'セルの作成==========================================================================================================
        L = 0
        ' Header row height. It changes to 55 after the header so that each detail row is 55 high.
        lineHeight = 90


        '1項目目(id=6)
        cWork = New c印刷_Cell()
        ' First header cell at x = L (0), top 160. Later cells are chained to the right with
        ' CellCopy and only change text, font and width.
        pageDataList.Add(cWork)
        With cWork
            .Text1 = "事業所名"
            .FontName = "ＭＳ Ｐゴシック"
            .Fontsize = 8
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .FrameBold = 罫線の太さ太
            .left = L
            .top = 160
            cnt項目 += 1
            .width = 罫線絶対位置X(cnt項目)
            .height = lineHeight
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Text1 = "事業所番号"
            cnt項目 += 1
            .width = 罫線絶対位置X(cnt項目)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Text1 = "サービス内容／種類"
            cnt項目 += 1
            .width = 罫線絶対位置X(cnt項目)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Text1 = "サービス"
            .Text2 = "コード"
            cnt項目 += 1
            .width = 罫線絶対位置X(cnt項目)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Text1 = "単位数"
            cnt項目 += 1
            .width = 罫線絶対位置X(cnt項目)
        End With

        ' 割引適用後 spans two sub-columns. It is 140 wide and 40 high and does not consume a width
        ' slot; its width equals slot 6 (55) plus slot 7 (85), the widths of the two cells placed
        ' under it.
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Text1 = "割引適用後"
            .Fontsize = 7
            .width = 140
            .height = 40
        End With

        ' The sub-cells under 割引適用後 are 50 high, so 40 + 50 matches the 90-high header row.
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.下, 1)
        With cWork
            .Fontsize = 6
            .Text1 = "率％"

            .height = 50
            cnt項目 += 1
            .width = 罫線絶対位置X(cnt項目)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Fontsize = 6
            .Text1 = "単位数"
            cnt項目 += 1
            .width = 罫線絶対位置X(cnt項目)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Text1 = "回数"
            .Fontsize = 8

            ' Resets top and height to the full header row after the two half-height sub-cells.
            ' The cells copied to the right of this one therefore span the whole 90-high header
            ' again.
            .top = 160
            .height = 90
            cnt項目 += 1
            .width = 罫線絶対位置X(cnt項目)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Text1 = "サービス"
            .Text2 = "単位／金額"
            .Fontsize = 7
            .TextAlignH = en.印刷セル_テキスト印刷位置.左側
            cnt項目 += 1
            .width = 罫線絶対位置X(cnt項目)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Text1 = "種類支給限度"
            .Text2 = "基準を超える"
            .Text3 = "単位数"
            .Fontsize = 6
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            cnt項目 += 1
            .width = 罫線絶対位置X(cnt項目)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Text1 = "種類支給限度"
            .Text2 = "基準内単位数"
            .Fontsize = 6
            cnt項目 += 1
            .width = 罫線絶対位置X(cnt項目)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Text1 = "区分支給限度"
            .Text2 = "基準を超える"
            .Text3 = "単位数"
            cnt項目 += 1
            .width = 罫線絶対位置X(cnt項目)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Fontsize = 6
            .Text1 = "区分支給限度"
            .Text2 = "基準内単位数"
            cnt項目 += 1
            .width = 罫線絶対位置X(cnt項目)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Text1 = "単位数"
            .Text2 = "単価"
            cnt項目 += 1
            .width = 罫線絶対位置X(cnt項目)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Fontsize = 6
            .Text1 = "費用総額"
            .Text2 = "保険／"
            .Text3 = "事業対象分"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            cnt項目 += 1
            .width = 罫線絶対位置X(cnt項目)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Fontsize = 6
            .Text1 = "給付率"
            .Text2 = "　(％)"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            cnt項目 += 1
            .width = 罫線絶対位置X(cnt項目)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Fontsize = 6
            .Text1 = "保険／"
            .Text2 = "事業費"
            .Text3 = "請求額"
            cnt項目 += 1
            .width = 罫線絶対位置X(cnt項目)
        End With
        ' Header for the 定額利用者負担 column. It exists only when i定額利用者負担_表示_Flag is True, and the
        ' matching detail and totals cells use the same test so that the slots stay aligned.
        If i定額利用者負担_表示_Flag = True Then
            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                .Fontsize = 6
                .Text1 = "定額利用者"
                .Text2 = "負担"
                .Text3 = "単価金額"
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)
            End With
        End If
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Fontsize = 6
            .FontName = "ＭＳ Ｐゴシック"
            .Text1 = "利用者負担"
            .Text2 = "保険／"
            .Text3 = "事業対象分"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            cnt項目 += 1
            .width = 罫線絶対位置X(cnt項目)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Fontsize = 6
            .Text1 = "利用者負担"
            .Text2 = "(全額負担分)"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左側
            cnt項目 += 1
            .width = 罫線絶対位置X(cnt項目)
            ' 合計行の罫線の長さ
            罫線長さX = .left + .width - L
            ' 縦に複数行書くため
            T = .top + .height
            ' After this header cell, 罫線長さX spans the whole table and T marks the bottom of the
            ' header, where the first detail row starts. From here each row is 55 high.
            lineHeight = 55
        End With

        '----15行分印刷
        For i = 0 To 14

            'id1
            cnt項目 = 0
            ' Three presence levels decide how much of a row prints. Exists covers 事業所名, 番号,
            ' サービス名, 回数 and 全額自費分. RiyouKeikaku covers the code and all unit and amount columns.
            ' Sabisujisshi covers only the サービス単位／金額 column.
            Dim flag_ThisRow_Is_Exists As Boolean = True 'この行にデータは存在するか。　データが存在しない場合は、印刷されない。
            Dim flag_ThisRow_Is_Exists_RiyouKeikaku As Boolean = True '利用計画項目が存在するか。（Serviceコード以降）
            Dim flag_ThisRow_Is_Exists_Sabisujisshi As Boolean = True '実施表


            ' Rows past the end of the list are still drawn as empty framed rows, so every page
            ' keeps 15 rows. A サービス種類 of 99 suppresses the planning columns, and for non-明細 rows
            ' it also suppresses the 単位／金額 column.
            If lineCnt >= i別表リスト.Count Then
                flag_ThisRow_Is_Exists = False
                flag_ThisRow_Is_Exists_RiyouKeikaku = False
                flag_ThisRow_Is_Exists_Sabisujisshi = False
            ElseIf FCLib.fc.ToInt(i別表リスト(lineCnt).サービス種類, False) = 99 Then
                flag_ThisRow_Is_Exists_RiyouKeikaku = False
                If Not (i別表リスト(lineCnt).Is明細行) Then
                    flag_ThisRow_Is_Exists_Sabisujisshi = False
                End If
            End If

            ' Despite the name, this sets FontItalic. Only the 他事業所計 summary rows are italicised,
            ' and only when all services are not forced onto the page.
            Dim flag_ThisRow_Is_Bold As Boolean = False '斜体を適用するか
            If flag_ThisRow_Is_Exists = True Then
                If PropRes_.DlgPrintAllServicesInPage = False Then
                    If i別表リスト(lineCnt).サービス名称 = mConst名称_他事業所計 OrElse i別表リスト(lineCnt).サービス名称 = mConst名称_他事業所計_限度対象外 Then
                        flag_ThisRow_Is_Bold = True
                    End If
                End If
            End If

            ' Each row starts with a new cell at (L, T). The remaining cells of the row are
            ' chained to the right from it.
            cWork = New c印刷_Cell()
            pageDataList.Add(cWork)


            'id=7
            With cWork
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)

                .left = L
                .top = T

                .height = lineHeight
                '縦罫線を適用
                .FrameBold = 罫線の太さ太

                .FontItalic = flag_ThisRow_Is_Bold
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 6

                If flag_ThisRow_Is_Exists Then

                    strTmp = fc.s文字関係.MakeSentence(i別表リスト(lineCnt).提供票や別表用_サービス種類用_事業所名, 13, vbCrLf, False, False)
                    strTmp = fc.s文字関係.RedimPreserve(strTmp, 2)
                    .Text1 = strTmp(1)

                    .Text2 = strTmp(2)

                    ' For 保険外 rows, the name is blanked on the 合計 row of the fixed office key. On
                    ' a 提供票 it is also blanked when the converted office number differs from the
                    ' real one, so those rows show no office.
                    If i別表リスト(lineCnt).Is保険外サービス Then
                        If i別表リスト(lineCnt).Is合計行 AndAlso i別表リスト(lineCnt).FK_事業所 = "000000000000_0" Then
                            .Text1 = ""
                            .Text2 = ""
                        ElseIf i別表リスト(lineCnt).事業所番号 <> i別表リスト(lineCnt).事業所番号_保険外変換 Then
                            If is利用票または提供票 = en.利用票または提供票.サービス提供票 Then
                                .Text1 = ""
                                .Text2 = ""
                            End If
                        End If
                    End If
                End If
            End With

            'id=8
            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)
                .Fontsize = 8

                If flag_ThisRow_Is_Exists Then
                    .Text1 = i別表リスト(lineCnt).事業所番号
                    If i別表リスト(lineCnt).Is保険外サービス Then

                        If i別表リスト(lineCnt).事業所番号 <> i別表リスト(lineCnt).事業所番号_保険外変換 Then
                            If is利用票または提供票 = en.利用票または提供票.サービス提供票 Then
                                .Text1 = ""
                            End If
                        End If

                    End If
                    ' The office number is blanked for the fixed office key on every row type, not
                    ' only for 保険外 rows.
                    If i別表リスト(lineCnt).FK_事業所 = "000000000000_0" Then
                        .Text1 = ""
                    End If
                End If

            End With

            'id=9
            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)
                .Fontsize = 6

                If flag_ThisRow_Is_Exists Then
                    Dim サービス名称 As String
                    サービス名称 = Trim(i別表リスト(lineCnt).サービス名称)
                    If fc.s文字関係.ByteLengthFromString(サービス名称) > 56 Then
                        .Fontsize = 4

                        .Text1 = fc.s文字関係.Mid_半角文字数指定(サービス名称, 36, False)
                        .Text2 = fc.s文字関係.Mid_半角文字数指定(Mid(サービス名称, .Text1.Length + 1), 36, False)
                    ElseIf fc.s文字関係.ByteLengthFromString(サービス名称) > 48 Then
                        .Fontsize = 5

                        .Text1 = fc.s文字関係.Mid_半角文字数指定(サービス名称, 28, False)
                        .Text2 = fc.s文字関係.Mid_半角文字数指定(Mid(サービス名称, .Text1.Length + 1), 28, False)

                    Else
                        strTmp = fc.s文字関係.MakeSentence(サービス名称, 12, vbCrLf, False, False)
                        strTmp = fc.s文字関係.RedimPreserve(strTmp, 2)
                        If 0 < InStr(サービス名称, "合計") Then
                            If 48 < fc.s文字関係.ByteLengthFromString(サービス名称) Then
                                strTmp = fc.s文字関係.MakeSentence(サービス名称, 14, vbCrLf, False, False)
                                strTmp = fc.s文字関係.RedimPreserve(strTmp, 2)
                                .FontSet(5, "ＭＳ ゴシック", False, False)
                            End If
                        End If
                        .Text1 = strTmp(1)
                        .Text2 = strTmp(2)
                    End If
                    '提供票別表の時は、福祉用具に名称、コードを併記する
                    If i別表リスト(lineCnt).Is明細行 Then
                        Dim IsFukushi As Boolean = i別表リスト(lineCnt).Is福祉用具
                        Dim name As String = i別表リスト(lineCnt).福祉用具用_商品名
                        If name = "" Then
                            name = i別表リスト(lineCnt).福祉用具用_商品コード
                        End If
                        If PropIni.PrintOption利用提供票_福祉用具で商品名を印刷 Then
                            If IsFukushi AndAlso PropRes.DlgPrint利用提供票_福祉用具で商品名を印刷 Then
                                If name <> "" Then
                                    .FontName = "ＭＳ ゴシック"
                                    .Fontsize = 6
                                    .Text1 = サービス名称
                                    .Text2 = fc.s文字関係.Mid_半角文字数指定(name, 24, True)
                                    If Len(サービス名称) > 12 Then
                                        .Text1 = Mid(サービス名称, 1, 12)
                                        .Text3 = .Text2
                                        .Text2 = Mid(サービス名称, 13)
                                    End If
                                End If
                            End If
                        End If
                    End If

                End If
            End With

            'id=10
            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork

                .Fontsize = 9
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                cnt項目 += 1

                .width = 罫線絶対位置X(cnt項目)
                'idは部分合計の名称と同時
                If flag_ThisRow_Is_Exists_RiyouKeikaku Then
                    If InStr(i別表リスト(lineCnt).サービス名称, "合計") = 0 Then
                        .Text1 = Mid(i別表リスト(lineCnt).サービス種類, 1, 2) & i別表リスト(lineCnt).サービスコード
                    End If
                End If
            End With
            'id=11

            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                .TextAlignH = en.印刷セル_テキスト印刷位置.右側
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)
                'idは部分合計の名称と同時
                .Fontsize = 9
                If flag_ThisRow_Is_Exists_RiyouKeikaku Then
                    Dim o_wrk As Long
                    If i別表リスト(lineCnt).Is明細行 OrElse i別表リスト(lineCnt).Isオプション行 Then
                        If isプランまたは実績 = en.プランまたは実績.実績 Then
                            o_wrk = i別表リスト(lineCnt).サービス単位数
                        Else
                            o_wrk = i別表リスト(lineCnt).サービス単位数
                        End If

                        ' Unit counts above 9999 are written into an extra frameless cell at the
                        ' same position, nudged left by 6, and the framed cell keeps no text. For
                        ' example, 12345 prints as "12345" in the overlay, while 850 prints as
                        ' "850 " in the cell itself.
                        If o_wrk > 9999 Then
                            Dim cBack = cWork.CellCopy(pageDataList, en.印刷セル_コピー方向.同位置)
                            With cBack
                                .NoFrame = True
                                .left -= 6
                                .Text1 = Format(o_wrk, "#####") & ""

                            End With

                        Else
                            .Text1 = Format(o_wrk, "####") + " "

                        End If

                    End If

                    '30日超スケジュールの場合は、合計行には限度額を超えていたとしても単位数が入っていない。
                    '超スケジュールの合計行での表示
                    '全額負担分
                    If i別表リスト(lineCnt).Is30日超スケジュール Then
                        ' On 30日超 rows this overwrites the unit column with the full-burden units.
                        ' For the two 処遇改善 row types it uses the 区分支給限度 excess instead. The value
                        ' is printed only when it is positive.
                        Dim jijou_wrk As Integer = i別表リスト(lineCnt).利用者全額負担分単位数
                        '30日超スケジュールの場合
                        If i別表リスト(lineCnt).Is介護職員処遇改善加算行 OrElse i別表リスト(lineCnt).Is介護職員等特定処遇改善加算行 Then
                            jijou_wrk = i別表リスト(lineCnt).区分支給限度基準を超える単位数
                        End If

                        If 0 < jijou_wrk Then
                            .Text1 = Format(jijou_wrk, "##,##0") + " "
                        End If
                    End If

                End If
                ' Shrinks by the final text width: more than 7 bytes gives 6pt, 6 to 7 bytes gives
                ' 7pt. For example, "1,234 " is 6 bytes and prints at 7pt.
                If fc.s文字関係.ByteLengthFromString(.Text1) > 7 Then
                    .Fontsize = 6
                ElseIf fc.s文字関係.ByteLengthFromString(.Text1) > 5 Then
                    .Fontsize = 7
                End If
            End With

            'id=12
            Dim bIs割引率ゼロ As Boolean
            ' True when 割引後単位数 is positive; it gates both discount columns. It is only read when
            ' RiyouKeikaku is True, which is also the only case in which it is assigned.
            If flag_ThisRow_Is_Exists_RiyouKeikaku Then
                If i別表リスト(lineCnt).割引後単位数 <= 0 Then
                    bIs割引率ゼロ = False
                Else
                    bIs割引率ゼロ = True
                End If
            End If
            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)
                Dim sTmp As String

                If flag_ThisRow_Is_Exists_RiyouKeikaku Then
                    If bIs割引率ゼロ Then
                        ' The printed rate is 100 minus 事業所_割引率. When the rate is whole, only the
                        ' integer part shows: 5 gives "95.00" and prints "95". Otherwise it is
                        ' split over two lines at 8pt: 2.5 gives "97.50", printed as "97." and "
                        ' 50".
                        sTmp = Format(100 - i別表リスト(lineCnt).事業所_割引率, "##0.00")
                        If Mid(sTmp, Len(sTmp) - 2, 3) = ".00" Then
                            .Text1 = Mid(sTmp, 1, InStr(sTmp, ".") - 1)
                        Else
                            .Fontsize = 8
                            .Text1 = Mid(sTmp, 1, Len(sTmp) - 2)
                            .Text2 = " " & Mid(sTmp, Len(sTmp) - 1)
                        End If
                    End If
                End If

            End With

            'id=13
            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9

                .TextAlignH = en.印刷セル_テキスト印刷位置.右側
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)

                If flag_ThisRow_Is_Exists_RiyouKeikaku Then
                    If bIs割引率ゼロ Then
                        .Text1 = Format(i別表リスト(lineCnt).割引後単位数, "#####") + " "
                    End If
                End If

            End With

            '30日超スケジュールの限度基準対象外サービスの行では、回数を表示しない
            Dim f_flag_30日超スケジュールの合計行以外 As Boolean = False
            ' Marks 30日超 rows for services outside the limit. Those rows leave 回数 and the 単位／金額
            ' column blank.
            If flag_ThisRow_Is_Exists Then
                f_flag_30日超スケジュールの合計行以外 = i別表リスト(lineCnt).Is30日超スケジュール AndAlso i別表リスト(lineCnt).Is明細行の限度基準対象外サービス
            End If

            '回数
            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                .TextAlignH = en.印刷セル_テキスト印刷位置.右側
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)

                ' 福祉用具, 特地 and 中山間 rows, 処遇改善 rows and the 30日超 non-limit rows show no count. For
                ' 明細 and オプション rows, 保険外 rows use element 8 of 公費含む回数; other rows add element 0
                ' and the 超過分 count. Format "###" prints nothing for 0.
                If flag_ThisRow_Is_Exists Then
                    If i別表リスト(lineCnt).Is福祉用具 = True Then
                    Else
                        If i別表リスト(lineCnt).Is特地加算行や中山間地域行 OrElse
                            i別表リスト(lineCnt).Is介護職員処遇改善加算行 OrElse
                           i別表リスト(lineCnt).Is介護職員等特定処遇改善加算行 Then
                            .Text1 = ""
                        ElseIf f_flag_30日超スケジュールの合計行以外 Then
                            .Text1 = ""
                        Else
                            If i別表リスト(lineCnt).Is明細行 OrElse i別表リスト(lineCnt).Isオプション行 Then
                                If i別表リスト(lineCnt).Is保険外サービス Then
                                    .Text1 = Format(i別表リスト(lineCnt).公費含む回数(8), "###") + " "
                                Else
                                    Dim out_wrk As Integer = i別表リスト(lineCnt).公費含む回数(0)

                                    out_wrk += i別表リスト(lineCnt).支給限度対象外サービスの超過分_回数(0)

                                    .Text1 = Format(out_wrk, "###") + " "
                                End If
                            End If
                        End If
                    End If
                End If

            End With


            Dim out_tanka As Integer = 0
            Dim out_kosu As Integer = 0


            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                .TextAlignH = en.印刷セル_テキスト印刷位置.右側
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)

                If flag_ThisRow_Is_Exists_Sabisujisshi Then
                    If i別表リスト(lineCnt).Is保険外サービス Then
                        ' 保険外 amounts are yen: 単価 × count, shown as "(\amount)". For example,
                        ' 1,100 × 3 prints "(\3,300) ". Amounts above 9999 drop to 8pt.
                        out_tanka = i別表リスト(lineCnt).保険外_単価 * i別表リスト(lineCnt).公費含む回数(8)
                        .Text1 = "(\" + Format(out_tanka, "##,##0") + ") "
                        If out_tanka > 9999 Then
                            .FontName = "ＭＳ ゴシック"
                            .Fontsize = 8
                        End If
                    Else
                        ' Bracket convention: rows outside the limit show "<units + 区分 excess>";
                        ' 他事業所計, 明細 and オプション rows show a plain number; other 30日超 rows stay
                        ' blank; all remaining rows show "(n)". The empty branches for 30日超 処遇改善
                        ' rows and non-limit rows deliberately print nothing.
                        out_tanka = i別表リスト(lineCnt).公費含むサービス単位数_金額(0)
                        If i別表リスト(lineCnt).Is限度基準対象外_データ OrElse
                           mConst名称_他事業所計_限度対象外 = i別表リスト(lineCnt).サービス名称 Then
                            If i別表リスト(lineCnt).Is30日超スケジュール _
                               AndAlso i別表リスト(lineCnt).Is介護職員処遇改善加算行 Then
                            ElseIf i別表リスト(lineCnt).Is30日超スケジュール _
                             AndAlso i別表リスト(lineCnt).Is介護職員等特定処遇改善加算行 Then
                            ElseIf f_flag_30日超スケジュールの合計行以外 Then

                            ElseIf i別表リスト(lineCnt).Is特地加算行か介護職員処遇改善加算行か介護職員等特定処遇改善加算行 _
                            OrElse i別表リスト(lineCnt).Is特地加算行や中山間地域行 _
                            OrElse mConst名称_他事業所計_限度対象外 = i別表リスト(lineCnt).サービス名称 Then

                                .Text1 = "<" + Format(out_tanka + i別表リスト(lineCnt).区分支給限度基準を超える単位数, "######0") + "> "
                            ElseIf i別表リスト(lineCnt).Is限度基準対象外_データ Then
                                .Text1 = "<" + Format(i別表リスト(lineCnt).公費含む区分支給限度対象外_単位数(0) + i別表リスト(lineCnt).区分支給限度基準を超える単位数, "######0") + "> "
                            End If
                        ElseIf mConst名称_他事業所計 = i別表リスト(lineCnt).サービス名称 _
                        Or i別表リスト(lineCnt).Is明細行 OrElse
                        i別表リスト(lineCnt).Isオプション行 Then '2016.01.29 総合事業のﾃｷｽﾄ・ｵﾌﾟｼｮﾝ行にも印字するよう修正

                            .Text1 = Format(out_tanka, "#######") + "  "

                        ElseIf i別表リスト(lineCnt).Is30日超スケジュール Then

                        Else
                            .Text1 = "(" + Format(out_tanka, "######0") + ") "
                        End If

                    End If

                End If
            End With


            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9

                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)
                If flag_ThisRow_Is_Exists_RiyouKeikaku Then
                    ' 種類支給限度 excess, shown only when positive. out_kosu keeps this value so the
                    ' next column can decide whether to print.
                    out_kosu = i別表リスト(lineCnt).種類支給限度基準を超える単位数
                    If out_kosu > 0 Then
                        .Text1 = Format(out_kosu, "#######") + " "
                    End If
                End If

            End With

            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)
                If flag_ThisRow_Is_Exists_RiyouKeikaku Then
                    ' The within-limit units for the service type are printed only when this row
                    ' exceeded its type limit (out_kosu > 0); otherwise the cell stays blank.
                    out_tanka = i別表リスト(lineCnt).公費含む種類支給限度基準内単位数(0)
                    If out_kosu > 0 Then
                        .Text1 = Format(out_tanka, "#######") + " "
                    End If
                End If

            End With


            Dim is総合事業の独自定率定額給付 As Integer = 0
            'is総合事業の独自定率定額給付 は、区分支給限度基準を超える単位数の印刷に使われているため、この位置で計算処理を行っています。
            If flag_ThisRow_Is_Exists_RiyouKeikaku Then
                ' Sorts 総合事業 独自定率/定額 rows into codes used by the following columns. 1 is a 合計+明細
                ' row outside limit management. 2 and 3 are 合計 and 明細 rows when every row is
                ' outside management. 4, 5 and 6 are managed 合計+明細, 合計-only and 明細-only rows. 7 is
                ' a managed-set row that is itself outside the limit.
                If i別表リスト(lineCnt).is総合事業_独自定率 OrElse i別表リスト(lineCnt).is総合事業_独自定額 Then
                    If i別表リスト(lineCnt).Is合計行 AndAlso i別表リスト(lineCnt).Is明細行 AndAlso i別表リスト(lineCnt).Is明細行の限度基準対象外サービス Then
                        is総合事業の独自定率定額給付 = 1
                    ElseIf Not i別表リスト(lineCnt).Is独自定率定額_行全て限度額管理対象外 Then
                        If Not i別表リスト(lineCnt).Is明細行の限度基準対象外サービス Then
                            If i別表リスト(lineCnt).Is合計行 AndAlso i別表リスト(lineCnt).Is明細行 Then
                                is総合事業の独自定率定額給付 = 4
                            ElseIf i別表リスト(lineCnt).Is合計行 AndAlso Not i別表リスト(lineCnt).Is明細行 Then
                                is総合事業の独自定率定額給付 = 5
                            ElseIf Not i別表リスト(lineCnt).Is合計行 AndAlso i別表リスト(lineCnt).Is明細行 Then
                                is総合事業の独自定率定額給付 = 6
                            End If
                        Else
                            is総合事業の独自定率定額給付 = 7
                        End If
                    Else
                        If i別表リスト(lineCnt).Is合計行 Then
                            is総合事業の独自定率定額給付 = 2
                        ElseIf i別表リスト(lineCnt).Is明細行 Then
                            is総合事業の独自定率定額給付 = 3
                        End If

                    End If

                    ' A 総合事業 row that matches no category (for example, neither 合計 nor 明細) leaves
                    ' the code at 0. That trips the assertion, and the row then prints as if it
                    ' were unclassified.
                    If is総合事業の独自定率定額給付 = 0 Then
                        fc._Assert(False, "独自定率定額区分できていない")
                    End If
                End If
            End If

            ' Looked up on each row from 負担額減額リスト as of the month end. The flag is True only when
            ' the changed benefit rate is exactly 100.0, and it suppresses or forces several
            ' amount cells below.
            Dim 変更された保険給付率 As Double = c請求_負担額減額.Get負担額減額認定による変更された保険給付率(m請求計算情報.負担額減額リスト, m請求計算情報.請求年月_月末)
            Dim f_変更された保険給付率 As Boolean = (変更された保険給付率 = 100.0)


            'ここが区分支給限度の項目
            Dim jijou As Integer = 0
            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)

                ' 区分支給限度 excess, skipped on 30日超 rows and when zero. 総合事業 明細-only rows show it in
                ' parentheses only when the rates differ (定率) or some row exceeds (定額). Special
                ' and non-limit rows are also parenthesised; everything else is plain. jijou is
                ' kept for the next two columns.
                If flag_ThisRow_Is_Exists_RiyouKeikaku Then
                    If Not i別表リスト(lineCnt).Is30日超スケジュール Then
                        jijou = i別表リスト(lineCnt).区分支給限度基準を超える単位数
                        If jijou = 0 Then

                        Else
                            ' 総合事業
                            If (i別表リスト(lineCnt).is総合事業_独自定率 OrElse i別表リスト(lineCnt).is総合事業_独自定額) _
                               AndAlso i別表リスト(lineCnt).Is明細行 AndAlso Not i別表リスト(lineCnt).Is合計行 Then
                                If (i別表リスト(lineCnt).is総合事業_独自定率 _
                                   AndAlso Not i別表リスト(lineCnt).Is独自定率合計行_行すべて同一給付率) _
                                OrElse (i別表リスト(lineCnt).is総合事業_独自定額 _
                                   AndAlso Not i別表リスト(lineCnt).Is表示用_独自定額合計行_行すべて超過無し) Then
                                    .Text1 = "(" + Format(jijou, "######") + ")"
                                End If
                            Else
                                If i別表リスト(lineCnt).Is特地加算行や中山間地域行 _
                               OrElse i別表リスト(lineCnt).Is介護職員処遇改善加算行 _
                               OrElse i別表リスト(lineCnt).Is介護職員等特定処遇改善加算行 _
                               OrElse i別表リスト(lineCnt).Is明細行の限度基準対象外サービス Then

                                    .Text1 = "(" + Format(jijou, "#######") + ")"
                                Else
                                    .Text1 = Format(jijou, "#######") + " "
                                End If
                            End If


                        End If
                    End If
                End If

            End With

            'ここが区分支給限度の項目
            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)


                ' Within-limit units. For 総合事業, codes 1, 2, 3 and 7 show "(対象外単位数)" only when
                ' there is excess; codes 4 and 5 show plain units; code 6 is parenthesised under
                ' the same mixed-rate/excess rule as the previous column. Other rows follow the
                ' rules below.
                If flag_ThisRow_Is_Exists_RiyouKeikaku Then
                    If Not i別表リスト(lineCnt).Is30日超スケジュール Then

                        out_tanka = i別表リスト(lineCnt).公費含む区分支給限度基準内単位数(0)
                        If i別表リスト(lineCnt).is総合事業_独自定率 OrElse i別表リスト(lineCnt).is総合事業_独自定額 Then
                            If is総合事業の独自定率定額給付 = 1 _
                            OrElse is総合事業の独自定率定額給付 = 2 _
                            OrElse is総合事業の独自定率定額給付 = 3 _
                            OrElse is総合事業の独自定率定額給付 = 7 Then
                                If jijou > 0 Then
                                    out_tanka = i別表リスト(lineCnt).公費含む区分支給限度対象外_単位数(0)
                                    .Text1 = "(" + Format(out_tanka, "#####0") + ")"
                                End If
                            ElseIf is総合事業の独自定率定額給付 = 4 _
                            OrElse is総合事業の独自定率定額給付 = 5 Then
                                .Text1 = Format(out_tanka, "#####0") + " "
                            ElseIf i別表リスト(lineCnt).is総合事業_独自定率 _
                            AndAlso is総合事業の独自定率定額給付 = 6 _
                            AndAlso Not i別表リスト(lineCnt).Is独自定率合計行_行すべて同一給付率 Then
                                .Text1 = "(" + Format(out_tanka, "#####0") + ")"
                            ElseIf i別表リスト(lineCnt).is総合事業_独自定額 _
                            AndAlso is総合事業の独自定率定額給付 = 6 _
                            AndAlso Not i別表リスト(lineCnt).Is表示用_独自定額合計行_行すべて超過無し Then
                                .Text1 = "(" + Format(out_tanka, "#####0") + ")"
                            End If
                        Else

                            ' Special rows, サービス種類 31 or 34, and non-limit rows show "(対象外単位数)"
                            ' when jijou is non-zero. Other rows use "######" when both values are
                            ' 0, which prints " " rather than "0 ". With units 0 and excess 50,
                            ' the row prints "0 ".
                            If i別表リスト(lineCnt).Is特地加算行や中山間地域行 _
                            OrElse i別表リスト(lineCnt).Is介護職員処遇改善加算行 _
                            OrElse i別表リスト(lineCnt).Is介護職員等特定処遇改善加算行 _
                            OrElse 31 = i別表リスト(lineCnt).intサービス種類 OrElse 34 = i別表リスト(lineCnt).intサービス種類 _
                            OrElse i別表リスト(lineCnt).Is明細行の限度基準対象外サービス Then
                                '限度基準対象外の場合は、区分支給限度対象外の単位数を括弧付きで表示する
                                If 0 <> jijou Then
                                    out_tanka = i別表リスト(lineCnt).公費含む区分支給限度対象外_単位数(0)
                                    .Text1 = "(" + Format(out_tanka, "#####0") + ")"
                                End If

                            Else

                                ' 区分支給限度基準内単位数
                                If out_tanka = 0 And jijou = 0 Then
                                    '単位数の表示
                                    .Text1 = Format(out_tanka, "######") + " "

                                Else
                                    .Text1 = Format(out_tanka, "#####0") + " "
                                End If
                            End If

                        End If

                    End If
                End If

            End With

            '単位数単価
            '--左詰め------------------------------------------------------

            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                .TextAlignH = en.印刷セル_テキスト印刷位置.左側
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)
                Dim 単価_wrk As Integer

                ' 単位数単価 is stored in hundredths: 1072 prints "10.72" and 0 prints nothing. For
                ' 総合事業 it shows on 合計 rows, codes 1 and 7, and mixed-rate codes 3 and 6. For other
                ' rows it shows on 合計 and non-limit rows.
                If flag_ThisRow_Is_Exists_RiyouKeikaku Then
                    If i別表リスト(lineCnt).is総合事業_独自定率 OrElse i別表リスト(lineCnt).is総合事業_独自定額 Then
                        Dim dispTanka As Boolean = False
                        If i別表リスト(lineCnt).is総合事業_独自定率 _
                           AndAlso is総合事業の独自定率定額給付 = 6 _
                           AndAlso Not i別表リスト(lineCnt).Is独自定率合計行_行すべて同一給付率 Then
                            dispTanka = True
                        ElseIf i別表リスト(lineCnt).Is合計行 Then
                            dispTanka = True
                        ElseIf is総合事業の独自定率定額給付 = 1 OrElse is総合事業の独自定率定額給付 = 7 Then
                            dispTanka = True
                        ElseIf is総合事業の独自定率定額給付 = 3 _
                        AndAlso Not i別表リスト(lineCnt).Is独自定率合計行_行すべて同一給付率 Then
                            dispTanka = True
                        End If

                        If dispTanka Then
                            単価_wrk = i別表リスト(lineCnt).単位数単価

                            If 単価_wrk > 0 Then
                                .Text1 = Format(単価_wrk / 100.0F, "##.00")
                            End If
                        End If
                    Else
                        If i別表リスト(lineCnt).Is合計行 OrElse
                        i別表リスト(lineCnt).Is限度基準対象外_データ Then
                            単価_wrk = i別表リスト(lineCnt).単位数単価

                            If 単価_wrk > 0 Then
                                .Text1 = Format(単価_wrk / 100.0F, "##.00")
                            End If
                        End If
                    End If

                End If

            End With

            '費用総額
            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                .TextAlignH = en.印刷セル_テキスト印刷位置.右側
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)

                ' 定率 codes 3 and 6 with mixed rates show "(費用総額)"; with the same rate, and 定額 code
                ' 6, they stay blank. Otherwise the zero test uses whichever out_tanka the earlier
                ' columns of this row left, normally the within-limit units. With that value 0 and
                ' no excess, a 0 cost prints empty.
                If flag_ThisRow_Is_Exists_RiyouKeikaku Then
                    If mConst名称_他事業所計_限度対象外 = i別表リスト(lineCnt).サービス名称 Then

                    Else
                        If i別表リスト(lineCnt).is総合事業_独自定率 _
                           AndAlso (is総合事業の独自定率定額給付 = 6 OrElse is総合事業の独自定率定額給付 = 3) _
                           AndAlso Not i別表リスト(lineCnt).Is独自定率合計行_行すべて同一給付率 Then
                            out_tanka = i別表リスト(lineCnt).費用総額

                            .Text1 = "(" + Format(out_tanka, "######0") + ") "
                        ElseIf i別表リスト(lineCnt).is総合事業_独自定率 _
                               AndAlso is総合事業の独自定率定額給付 = 6 _
                               AndAlso i別表リスト(lineCnt).Is独自定率合計行_行すべて同一給付率 Then
                        ElseIf i別表リスト(lineCnt).is総合事業_独自定率 _
                               AndAlso is総合事業の独自定率定額給付 = 3 _
                               AndAlso i別表リスト(lineCnt).Is独自定率合計行_行すべて同一給付率 Then
                        ElseIf i別表リスト(lineCnt).is総合事業_独自定額 _
                               AndAlso is総合事業の独自定率定額給付 = 6 Then
                        Else
                            If out_tanka = 0 And jijou = 0 Then
                                out_tanka = i別表リスト(lineCnt).費用総額

                                .Text1 = Format(out_tanka, "#######") + " "
                            Else
                                out_tanka = i別表リスト(lineCnt).費用総額

                                .Text1 = Format(out_tanka, "######0") + " "
                            End If
                        End If
                    End If
                End If
            End With


            'id=14 給付率

            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)

                ' 定額 rows and the 他事業所計_限度対象外 row never show a rate. In the 定率 test below, AndAlso
                ' binds tighter than OrElse, so the mixed-rate condition applies only to code 3,
                ' and codes 1 and 7 always qualify.
                If flag_ThisRow_Is_Exists_RiyouKeikaku Then
                    If mConst名称_他事業所計_限度対象外 = i別表リスト(lineCnt).サービス名称 Then

                    Else
                        If i別表リスト(lineCnt).is総合事業_独自定額 Then

                        ElseIf i別表リスト(lineCnt).is総合事業_独自定率 Then
                            Dim dispkakuritu As Boolean = False

                            If is総合事業の独自定率定額給付 = 1 _
                            OrElse is総合事業の独自定率定額給付 = 3 _
                            AndAlso Not i別表リスト(lineCnt).Is独自定率合計行_行すべて同一給付率 _
                            OrElse is総合事業の独自定率定額給付 = 7 Then
                                dispkakuritu = True
                            ElseIf i別表リスト(lineCnt).Is合計行 _
                            AndAlso i別表リスト(lineCnt).Is明細行 Then
                                dispkakuritu = True
                            ElseIf i別表リスト(lineCnt).Is明細行 _
                            AndAlso Not i別表リスト(lineCnt).Is独自定率合計行_行すべて同一給付率 Then
                                dispkakuritu = True
                            ElseIf i別表リスト(lineCnt).Is合計行 Then
                                If i別表リスト(lineCnt).Is独自定率合計行_行すべて同一給付率 OrElse f_変更された保険給付率 Then
                                    dispkakuritu = True
                                End If

                                If i別表リスト(lineCnt).Is合計行 AndAlso Not i別表リスト(lineCnt).Is明細行 AndAlso (Mid(m請求計算情報.保険証情報.被保険者番号, 1, 1) = "H") Then
                                    dispkakuritu = True
                                End If

                            End If

                            If dispkakuritu Then
                                If i別表リスト(lineCnt).is総合事業_独自定率 = False Then
                                    out_kosu = CInt(Fix(i別表リスト(lineCnt).保険給付率))
                                Else
                                    ' 定率 合計-only rows print 0 when the 被保険者番号 starts with "H" and
                                    ' 100 when the changed benefit rate is 100. Otherwise the 定率
                                    ' rate is truncated with Fix; for example, 89.9 prints "89 ".
                                    If i別表リスト(lineCnt).Is合計行 AndAlso Not i別表リスト(lineCnt).Is明細行 AndAlso (Mid(m請求計算情報.保険証情報.被保険者番号, 1, 1) = "H") Then
                                        out_kosu = 0
                                    ElseIf i別表リスト(lineCnt).Is合計行 AndAlso Not i別表リスト(lineCnt).Is明細行 AndAlso f_変更された保険給付率 Then
                                        out_kosu = 100
                                    Else
                                        out_kosu = Fix(i別表リスト(lineCnt).総合事業_独自定率_給付率)
                                    End If

                                End If
                                .Text1 = Format(out_kosu, "##0") + " "
                            End If
                        Else
                            '明細行にデータがあった場合には表示が漏れていたので、新たな対象外サービス「居宅療養管理指導行」を追加
                            If i別表リスト(lineCnt).Is居宅療養管理指導行 AndAlso 0.0 = i別表リスト(lineCnt).保険給付率 Then

                            Else
                                ' For other rows, 保険給付率 is truncated: 90.0 prints "90 ". It prints
                                ' only on 合計 or non-limit rows that are not 30日超. 居宅療養管理指導 rows
                                ' with rate 0 stay blank.
                                out_kosu = CInt(Fix(i別表リスト(lineCnt).保険給付率))

                                If Not mAdo.isNullInt(out_kosu) Then


                                    If i別表リスト(lineCnt).Is合計行 OrElse
                                    i別表リスト(lineCnt).Is限度基準対象外_データ Then
                                        If Not i別表リスト(lineCnt).Is30日超スケジュール Then

                                            .Text1 = Format(out_kosu, "##0") + " "
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End With


            '保険／事業費請求額


            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)
                ' 定率 明細-only rows with mixed rates and a changed rate other than 100 show
                ' "(保険給付額)", and are blank for an "H" number. 定率 codes 3 and 6 with the same rate,
                ' and 居宅療養管理指導 rows with 0, are blank. Other amounts print only on 合計 or non-limit
                ' rows.
                If flag_ThisRow_Is_Exists_RiyouKeikaku Then
                    If mConst名称_他事業所計_限度対象外 = i別表リスト(lineCnt).サービス名称 Then

                    ElseIf i別表リスト(lineCnt).is総合事業_独自定率 _
                           AndAlso Not i別表リスト(lineCnt).Is合計行 AndAlso i別表リスト(lineCnt).Is明細行 _
                           AndAlso Not i別表リスト(lineCnt).Is独自定率合計行_行すべて同一給付率 _
                           AndAlso Not f_変更された保険給付率 Then
                        If Mid(m請求計算情報.保険証情報.被保険者番号, 1, 1) = "H" Then
                            .Text1 = ""
                        Else
                            out_tanka = i別表リスト(lineCnt).保険給付額

                            .Text1 = "(" + Format(out_tanka, "######0") + ") "
                        End If

                    Else
                        If i別表リスト(lineCnt).is総合事業_独自定率 AndAlso (is総合事業の独自定率定額給付 = 3 OrElse is総合事業の独自定率定額給付 = 6) AndAlso i別表リスト(lineCnt).Is独自定率合計行_行すべて同一給付率 Then
                            '何もしません
                        ElseIf i別表リスト(lineCnt).Is居宅療養管理指導行 AndAlso 0 = i別表リスト(lineCnt).保険給付額 Then
                        Else
                            out_tanka = i別表リスト(lineCnt).保険給付額
                            If i別表リスト(lineCnt).Is合計行 OrElse i別表リスト(lineCnt).Is限度基準対象外_データ Then
                                .Text1 = Format(out_tanka, "######0") + " "
                            End If
                        End If
                    End If
                End If

            End With
            If i定額利用者負担_表示_Flag = True Then

                cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
                With cWork
                    cnt項目 += 1
                    .width = 罫線絶対位置X(cnt項目)

                    ' Only 定額 明細 rows show a fixed user charge. Int32.MinValue is treated as no
                    ' value, and "#####" prints nothing for 0.
                    If flag_ThisRow_Is_Exists_RiyouKeikaku Then
                        If i別表リスト(lineCnt).is総合事業_独自定額 AndAlso i別表リスト(lineCnt).Is明細行 Then
                            out_tanka = i別表リスト(lineCnt).総合事業_独自定額_利用者負担単価金額
                            If Int32.MinValue <> out_tanka Then

                                .Text1 = Format(out_tanka, "#####") + " "
                            End If
                        End If
                    End If
                End With
            End If


            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)

                If flag_ThisRow_Is_Exists_RiyouKeikaku Then
                    If mConst名称_他事業所計_限度対象外 = i別表リスト(lineCnt).サービス名称 Then

                    Else
                        If i別表リスト(lineCnt).Is居宅療養管理指導行 AndAlso 0 = i別表リスト(lineCnt).利用者負担額_保険対象分 Then
                        ElseIf i別表リスト(lineCnt).is総合事業_独自定率 AndAlso (is総合事業の独自定率定額給付 = 3 OrElse is総合事業の独自定率定額給付 = 6) Then
                        Else
                            out_tanka = i別表リスト(lineCnt).利用者負担額_保険対象分
                            If i別表リスト(lineCnt).Is合計行 OrElse i別表リスト(lineCnt).Is限度基準対象外_データ Then
                                ' For 被保険者番号 starting with "H", the insured user burden is printed
                                ' as 0 on 合計 and non-limit rows, regardless of the stored amount.
                                If Mid(m請求計算情報.保険証情報.被保険者番号, 1, 1) = "H" Then
                                    .Text1 = Format(0, "###,##0") + " "
                                Else
                                    .Text1 = Format(out_tanka, "######0") + " "
                                End If
                            ElseIf i別表リスト(lineCnt).Is明細行 AndAlso i別表リスト(lineCnt).is総合事業_独自定額 Then   '2016.02.01 独自定額な項目の場合は明細行では金額を表示しない。
                                If Mid(m請求計算情報.保険証情報.被保険者番号, 1, 1) = "H" Then
                                    .Text1 = ""
                                Else
                                    If f_変更された保険給付率 Then
                                        .Text1 = ""
                                    Else
                                        .Text1 = Format(out_tanka, "(####0)") + " "
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

            End With


            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)

                ' Uses plain existence rather than RiyouKeikaku, so サービス種類 99 rows still show
                ' their full self-pay amount. 総合事業 rows that are managed and not 合計 stay blank.
                If flag_ThisRow_Is_Exists = True Then
                    If mConst名称_他事業所計_限度対象外 = i別表リスト(lineCnt).サービス名称 Then

                    Else
                        If (i別表リスト(lineCnt).is総合事業_独自定率 OrElse i別表リスト(lineCnt).is総合事業_独自定額) _
                           AndAlso Not i別表リスト(lineCnt).Is明細行の限度基準対象外サービス _
                           AndAlso Not i別表リスト(lineCnt).Is合計行 Then
                        Else
                            out_tanka = i別表リスト(lineCnt).利用者負担額_全額自費分

                            ' With Option Strict Off the integer is tested as a Boolean, so any
                            ' non-zero amount (including a negative one) prints, and 0 leaves the
                            ' cell empty.
                            If out_tanka Then
                                .Text1 = Format(out_tanka, "######0") + " "
                            End If
                        End If
                    End If
                End If
            End With

            ' Moves down one row. Rows past the end of the list still advance T, so the totals
            ' block starts at the same height on every page.
            T = T + lineHeight

            ' lineCnt stops at the list count. After the loop it tells the caller where the next
            ' page starts and lets the check below detect the last page.
            If lineCnt < i別表リスト.Count Then lineCnt += 1
        Next

        '合計行か行数超過の場合計
        If lineCnt >= i別表リスト.Count Then

            '----単位数・金額計
            cWork = New c印刷_Cell()
            ' Totals appear only when this page reached the end of the list. The first cell is a
            ' 10-high bold bar across the full table width (罫線長さX).
            pageDataList.Add(cWork)

            With cWork
                .left = L
                .width = 罫線長さX
                .top = T
                .height = 10
                .FrameBold = 罫線の太さ太
            End With

            T += cWork.height

            cWork = New c印刷_Cell()
            pageDataList.Add(cWork)
            With cWork
                .left = L
                cnt項目 = 3
                ' The label cell spans columns 1 to 3 minus 135, and the next cell takes column 4
                ' plus 135. With widths 290, 160, 270 and 115, that gives 585 and 250, which
                ' together cover the same 835.
                .width = 罫線絶対位置X(1) + 罫線絶対位置X(2) + 罫線絶対位置X(3) - 135
                .top = T
                .height = lineHeight
                .FrameBold = 罫線の太さ太

            End With

            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 6
                .Text1 = "区分支給限度"
                .Text2 = "基準額(単位)"
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目) + 135
            End With

            Dim cFundBStandardUnit = cWork
            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                .Fontsize = 10
                .TextAlignH = en.印刷セル_テキスト印刷位置.右側
                .Text1 = Format(m請求計算情報.帳票表示用_区分支給限度額(isプランまたは実績), "##,###") + " "
                ' The 区分支給限度基準額 value spans the next three slots (90 + 55 + 85 = 230). cnt項目 jumps
                ' by 3 so the following cells realign with the detail columns.
                .width = 罫線絶対位置X(cnt項目 + 1) + 罫線絶対位置X(cnt項目 + 2) + 罫線絶対位置X(cnt項目 + 3)
                cnt項目 += 3
            End With
            Dim cFundBBaseUnitCount = cWork

            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                .Fontsize = 7
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                .Text1 = ""
                .NoFrame = True
                cnt項目 += 1
                ' Frameless blank cell under the 回数 column. Its top, left and width are saved so
                ' the merged box on the second totals line can start here.
                .width = 罫線絶対位置X(cnt項目)
            End With

            '単位数の表示
            Dim F_Top As Integer = cWork.top
            Dim F_Left As Integer = cWork.left
            Dim W_wrk As Integer = cWork.width
            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                .NoFrame = True
                .FontName = "ＭＳ Ｐゴシック"
                .Fontsize = 10
                .TextAlignH = en.印刷セル_テキスト印刷位置.右側
                .Text1 = Format(m単位数_サービス単位数_金額, "##,###") + "  "
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)

            End With

            Dim cFullServiceUnit = cWork
            W_wrk += cWork.width
            ' Second totals line. The 基準額 label is copied downward and reads 実績分単位計 for プラン and
            ' 予定分単位計 otherwise, and m単位数_利用分 is placed under the base amount.
            Dim cHokenSetsubiroUnit = cFundBStandardUnit.CellCopy(pageDataList, en.印刷セル_コピー方向.下)

            cHokenSetsubiroUnit.Text1 = IIf(isプランまたは実績 = en.プランまたは実績.プラン, "実績分", "予定分") & "単位計"

            Dim cTotalAmount As c印刷_Cell = cFundBBaseUnitCount.CellCopy(pageDataList, en.印刷セル_コピー方向.下)

            cTotalAmount.Text1 = Format(m単位数_利用分, "#,##0") + " "

            ' Under the 回数 and サービス単位 columns, cMax is widened to cover both (70 + 140 = 210 with
            ' the current widths) and shows the non-limit units in angle brackets, or nothing when
            ' they are 0.
            Dim cMax As c印刷_Cell = cFullServiceUnit.CellCopy(pageDataList, en.印刷セル_コピー方向.下)
            With cMax
                .NoFrame = False
                .left = F_Left
                .width = W_wrk
                If 0 = m単位数_区分支給限度対象外単位数 Then
                    .Text1 = ""
                Else
                    .Text1 = "<" + Format(m単位数_区分支給限度対象外単位数, "#,##0") + "> "
                End If
            End With

            ' A copy of cMax is raised to the first totals line (F_Top), so the same 210-wide
            ' framed box also appears on that line.
            Dim cOverJigenKind As c印刷_Cell = cMax.CellCopy(pageDataList, en.印刷セル_コピー方向.同位置)
            cOverJigenKind.top = F_Top

            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                .NoFrame = False
                ' Type-limit totals follow the detail rule: the within-limit total prints only
                ' when the type-limit excess is positive.
                If m単位数_種類支給限度基準を超える単位数 > 0 Then
                    .Text1 = Format(m単位数_種類支給限度基準を超える単位数, "###,###") + "  "
                End If
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)

            End With

            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                If 0 < m単位数_種類支給限度基準を超える単位数 Then
                    .Text1 = Format(m単位数_種類支給限度内, "###,###") + "  "
                End If
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)
            End With

            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                If 0 < m単位数_区分支給限度基準を超える単位数 Then
                    .Text1 = Format(m単位数_区分支給限度基準を超える単位数, "###,###") + "  "
                End If
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)

            End With

            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                If 0 < m単位数_区分支給限度内 Then
                    .Text1 = Format(m単位数_区分支給限度内, "###,###") + "  "
                End If
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)

            End With

            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)

            End With

            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                If 0 < m金額_費用総額 Then
                    .Text1 = Format(m金額_費用総額, "###,###") + "  "
                End If
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)

            End With
            ' Notes are copied below the 費用総額 total cell, shifted 650 to the left and frameless.
            ' Each further note is copied below the previous one. cWork is not changed, so the
            ' totals row continues to the right from 費用総額.
            Dim strWARNING = cWork.CellCopy(pageDataList, en.印刷セル_コピー方向.下)
            With strWARNING
                .FontSet(7, "ＭＳ ゴシック", False, False)
                .left -= 650
                .top += 10
                .height = 30
                .TextAlignH = en.印刷セル_テキスト印刷位置.左側
                .NoFrame = True
                .Text1 = "※別表と国保連への請求は単位数・金額の表記が異なるため数円の誤差が生じる場合があります。"

            End With

            ' The 保険外 tax note is added only when DlgPrintSyurui99 is False.
            If PropRes.DlgPrintSyurui99 = False Then
                strWARNING = strWARNING.CellCopy(pageDataList, en.印刷セル_コピー方向.下)
                With strWARNING
                    .top += 1
                    .Text1 = "※保険外サービスの金額は税込み価格で表示しています。利用者請求額とは税処理で数円の誤差が生じる場合があります。"
                End With
            End If

            ' For 償還払い, when the INI option allows it, a third note states m金額_費用総額 with thousands
            ' separators; for example, 123456 prints as 123,456.
            If m請求計算情報.保険証情報.Is償還払い Then
                If PropIni_.PrintOption別表_償還払い時の文言印刷 Then
                    Dim strMessageBaseMoneyLabel = strWARNING.CellCopy(pageDataList, en.印刷セル_コピー方向.下)
                    With strMessageBaseMoneyLabel
                        .Text1 = String.Format("※当月は償還払いのため、費用総額保険/事業対象分{0}円が全額利用者負担になります。", m金額_費用総額.ToString("#,0"))
                    End With
                End If
            End If


            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork

                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)
            End With

            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                ' Insurance claim total. Text longer than 7 bytes drops to 8pt; for example,
                ' "123,456  " is 9 bytes.
                .Text1 = Format(m金額_保険負担分, "###,##0") + "  "
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)
                .Fontsize = 10
                If fc.s文字関係.ByteLengthFromString(.Text1) > 7 Then
                    .Fontsize = 8
                End If
            End With

            If i定額利用者負担_表示_Flag = True Then
                cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
                With cWork
                    .Text1 = ""
                    cnt項目 += 1
                    .width = 罫線絶対位置X(cnt項目)
                End With
            End If

            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                ' For "H" numbers, the user-burden total prints 0, matching the per-row rule
                ' above.
                If Mid(m請求計算情報.保険証情報.被保険者番号, 1, 1) = "H" Then
                    .Text1 = Format(0, "###,##0") + "  "
                Else
                    .Text1 = Format(m金額_利用者負担分, "###,##0") + "  "
                End If

                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)
                .Fontsize = 10
                If fc.s文字関係.ByteLengthFromString(.Text1) > 7 Then
                    .Fontsize = 8
                End If
            End With

            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                ' The full self-pay total uses a 6-byte threshold, one byte less than the two
                ' totals before it.
                .Text1 = Format(m金額_利用者負担_全額自費分, "###,##0") + "  "
                cnt項目 += 1
                .width = 罫線絶対位置X(cnt項目)
                .Fontsize = 10
                If fc.s文字関係.ByteLengthFromString(.Text1) > 6 Then
                    .Fontsize = 8
                End If
            End With
        End If


        ' The following sections are placed at fixed heights (1260 and below) whether or not the
        ' totals block was drawn.
        cWork = New c印刷_Cell()
        pageDataList.Add(cWork)

        With cWork
            .Text1 = "種類別支給限度管理"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左側
            .NoFrame = True
            .left = 30
            .top = 1260
            .width = 0
            .height = 25

        End With

        罫線絶対位置X(1) = 260
        罫線絶対位置X(2) = 150
        罫線絶対位置X(3) = 140
        罫線絶対位置X(4) = 180


        'サービス種類
        Dim cbo3 = cWork
        ' The first four width slots now hold 260, 150, 140 and 180. The grid repeats these four
        ' columns twice per line, 730 each, 1460 in all, starting at top 1300 with a 50-high
        ' header.
        cWork = New c印刷_Cell()
        pageDataList.Add(cWork)
        With cWork
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .FrameBold = 罫線の太さ太
            .Text1 = "サービス種類"
            .width = 罫線絶対位置X(1)
            .top = 1300
            .height = 50
            .left = L
        End With


        cbo3 = cWork
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Text1 = "種類支給限度"
            .Text2 = "基準額(単位)"
            .width = 罫線絶対位置X(2)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Text1 = "合計単位数"
            .width = 罫線絶対位置X(3)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Text1 = "種類支給限度基準"
            .Text2 = "を超える単位数"
            .width = 罫線絶対位置X(4)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Text1 = "サービス種類"
            .width = 罫線絶対位置X(1)
        End With


        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Text1 = "種類支給限度"
            .Text2 = "基準額(単位)"

            .width = 罫線絶対位置X(2)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Text1 = "合計単位数"

            .width = 罫線絶対位置X(3)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Text1 = "種類支給限度基準"
            .Text2 = "を超える単位数"
            .width = 罫線絶対位置X(4)
        End With

        '*********************************
        UNIT_wrk = cbo3
        ' Each grid line is copied down from the first cell of the previous line (kept in cbo3)
        ' and made 40 high. Eight cells are then chained to the right; no values are assigned to
        ' these cells in this method.
        cWork = cWork.CellCopy(UNIT_wrk, pageDataList, en.印刷セル_コピー方向.下, 1)

        With cWork
            .height = 40
        End With
        cbo3 = cWork

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .TextAlignH = en.印刷セル_テキスト印刷位置.右側
            .width = 罫線絶対位置X(2)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .width = 罫線絶対位置X(3)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .width = 罫線絶対位置X(4)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork

            .width = 罫線絶対位置X(1)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .TextAlignH = en.印刷セル_テキスト印刷位置.右側
            .width = 罫線絶対位置X(2)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .width = 罫線絶対位置X(3)
        End With
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .width = 罫線絶対位置X(4)
        End With
        '------------------------------------------
        UNIT_wrk = cbo3

        cWork = cWork.CellCopy(UNIT_wrk, pageDataList, en.印刷セル_コピー方向.下, 1)

        With cWork
            .height = 40
        End With
        cbo3 = cWork

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .TextAlignH = en.印刷セル_テキスト印刷位置.右側
            .width = 罫線絶対位置X(2)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .width = 罫線絶対位置X(3)
        End With
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .width = 罫線絶対位置X(4)
        End With
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .width = 罫線絶対位置X(1)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .TextAlignH = en.印刷セル_テキスト印刷位置.右側
            .width = 罫線絶対位置X(2)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .width = 罫線絶対位置X(3)
        End With
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .width = 罫線絶対位置X(4)
        End With
        '--------------------------------------------------
        UNIT_wrk = cbo3
        cWork = cWork.CellCopy(UNIT_wrk, pageDataList, en.印刷セル_コピー方向.下, 1)

        With cWork
            .height = 40
        End With
        cbo3 = cWork

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .TextAlignH = en.印刷セル_テキスト印刷位置.右側
            .width = 罫線絶対位置X(2)
        End With
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork

            .width = 罫線絶対位置X(3)
        End With
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .width = 罫線絶対位置X(4)
        End With
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .width = 罫線絶対位置X(1)
        End With
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .TextAlignH = en.印刷セル_テキスト印刷位置.右側
            .width = 罫線絶対位置X(2)
        End With
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .width = 罫線絶対位置X(3)
        End With
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .width = 罫線絶対位置X(4)
        End With
        '--------------------------------------------------
        UNIT_wrk = cbo3
        cWork = cWork.CellCopy(UNIT_wrk, pageDataList, en.印刷セル_コピー方向.下, 1)

        With cWork
            .height = 40
        End With
        cbo3 = cWork

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .TextAlignH = en.印刷セル_テキスト印刷位置.右側
            .width = 罫線絶対位置X(2)
        End With
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .width = 罫線絶対位置X(3)
        End With
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .width = 罫線絶対位置X(4)
        End With
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .width = 罫線絶対位置X(1)
        End With
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .TextAlignH = en.印刷セル_テキスト印刷位置.右側
            .width = 罫線絶対位置X(2)
        End With
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .width = 罫線絶対位置X(3)
        End With
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .width = 罫線絶対位置X(4)
        End With
        '-----------------------
        UNIT_wrk = cbo3
        cWork = cWork.CellCopy(UNIT_wrk, pageDataList, en.印刷セル_コピー方向.下, 1)

        With cWork
            .height = 40
        End With
        cbo3 = cWork

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .TextAlignH = en.印刷セル_テキスト印刷位置.右側
            .width = 罫線絶対位置X(2)
        End With
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .width = 罫線絶対位置X(3)
        End With
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .width = 罫線絶対位置X(4)
        End With
        '--------------------
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .TextAlignH = en.印刷セル_テキスト印刷位置.左側
            .Text1 = " 合計"
            .width = 罫線絶対位置X(1)
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .TextAlignH = en.印刷セル_テキスト印刷位置.右側
            .width = 罫線絶対位置X(2) + 罫線絶対位置X(3)
        End With
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .width = 罫線絶対位置X(4)
        End With

        ' Short-stay day counts: three 280-wide cells starting at x = L, top 1630. Values go in
        ' the cells copied below them.
        cWork = New c印刷_Cell()
        pageDataList.Add(cWork)

        With cWork
            .Text1 = "要介護認定期間中の短期入所利用日数"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左側
            .NoFrame = True
            .left = 30
            .top = 1590
            .width = 0
            .height = 25


        End With
        cWork = New c印刷_Cell()
        pageDataList.Add(cWork)

        With cWork
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .FrameBold = 罫線の太さ太
            .Text1 = "前月までの利用日数"
            .width = 280
            .top = 1630
            .height = 30
            .left = L
        End With

        cWork2 = cWork

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Text1 = "当月の計画利用日数"
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Text1 = "累積利用日数"
        End With
        '-------------
        cWork = cWork.CellCopy(cWork2, pageDataList, en.印刷セル_コピー方向.下, 1)

        With cWork
            .Fontsize = 10
            .Text1 = m請求計算情報.短期系日数_前月までの利用日数
            .height = 50
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Text1 = m請求計算情報.短期系日数_当月の利用日数
        End With

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            ' The cumulative figure is derived from the 前月まで and 当月 values as read here; it is not
            ' stored separately.
            .Text1 = m請求計算情報.短期系日数_前月までの利用日数 + m請求計算情報.短期系日数_当月の利用日数
        End With


        '要介護状態区分
        cWork = New c印刷_Cell()
        pageDataList.Add(cWork)
        ' Certification level and validity period are placed at x 950, to the right of the
        ' short-stay block. Each value cell is chained to the right of its label.
        With cWork
            .Text1 = "要介護状態区分" & " ：" & " "
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左側
            .NoFrame = True
            .left = 950
            .top = 1620
            .width = 280

            .height = 40

        End With

        cWork2 = cWork
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Text1 = m請求計算情報.保険証情報.月内_最高要介護度
            .Fontsize = 10
            .FontBold = True
        End With

        '認定の有効期間
        cWork = cWork.CellCopy(cWork2, pageDataList, en.印刷セル_コピー方向.下, 1)
        With cWork
            .Text1 = "認定の有効期間" & " ：" & " " & "開始" & " "
            .Fontsize = 9
            .FontBold = False

            .width = 380
        End With
        cWork2 = cWork

        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            .Text1 = fc.d日付関係.__和暦YMD_MyDate内部用(m請求計算情報.保険証情報.月末の印刷用_認定有効期間_開始, "")
            .Fontsize = 10
            .FontBold = True
        End With

        cWork = cWork.CellCopy(cWork2, pageDataList, en.印刷セル_コピー方向.下, 1)
        With cWork
            .Text1 = "　　　　　　　 　 終了" & " "
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左側
            .NoFrame = True

        End With

        cWork2 = cWork
        cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
        With cWork
            ' Uses the 無期限-aware formatter, and the date is taken as of month end.
            .Text1 = fc.d日付関係.__和暦YMD_MyDate内部用_無期限対応(m請求計算情報.保険証情報.月末の印刷用_認定有効期間_終了, "") '月末の時点の  認定有効 終了日を表示する
            .Fontsize = 10
            .FontBold = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左側
            .NoFrame = True
        End With

        Dim strNinteiKubun As String = ""
        ' 申請区分 is parsed with ToInt. Values 4 or 5 print (認定済), values 1 to 3 print (申請中), and
        ' anything else, including 0 or an unparsable value, prints nothing.
        Dim Status_wrk As Integer = FCLib.fc.ToInt(m請求計算情報.保険証情報.申請区分, False)

        If Status_wrk > 0 And Status_wrk <= 5 Then

            If Status_wrk = 4 Or Status_wrk = 5 Then
                strNinteiKubun = "(認定済)"
            Else
                strNinteiKubun = "(申請中)"
            End If
        End If
        cWork = cWork.CellCopy(cWork2, pageDataList, en.印刷セル_コピー方向.下, 1)
        With cWork
            .Fontsize = 10
            .FontBold = True
            .Text1 = strNinteiKubun
            ' The status cell is copied below the 終了 label and then moved up by 40, the label
            ' height.
            .top -= 40
        End With
        '公費多重関連-------------------------------------

        If is利用票または提供票 = en.利用票または提供票.サービス利用票 Or PropRes.DlgPrintKohi Then

            ' Printed on every 利用票, and on the 提供票 only when DlgPrintKohi is set. Up to three
            ' entries of 公費リスト are shown.
            cWork = New c印刷_Cell()
            pageDataList.Add(cWork)
            With cWork
                .Text1 = "公費関連情報"
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 11
                .FontBold = True
                .TextAlignH = en.印刷セル_テキスト印刷位置.左側
                .NoFrame = True
                .left = 1560
                .top = 1260
                .width = 0
                .height = 25


            End With
            cWork = New c印刷_Cell()
            pageDataList.Add(cWork)
            With cWork
                .Text1 = "　　　制度"
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.左側
                .FrameBold = 罫線の太さ太
                .left = 1560
                .top = 1300
                .width = 690

                .height = 40
            End With
            cWork2 = cWork

            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                .Text1 = "給付率"
                .width = 100
            End With

            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                .Text1 = "対象サービス種類"
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                .width = divOffset - .left + 80
            End With

            '---------------------------------------------
            '1マス目 :1行
            Dim kouhi_seido1 As String = "" '制度
            Dim kouhi_seido2 As String = ""
            Dim kouhi_seido3 As String = ""
            Dim kouhi_seido_caption1 As String = ""
            Dim kouhi_seido_caption2 As String = ""
            Dim kouhi_seido_caption3 As String = ""

            Dim kouhi_seido_percent1 As Integer = 0
            Dim kouhi_seido_percent2 As Integer = 0
            Dim kouhi_seido_Percent3 As Integer = 0
            Dim kouhi_seido_serviceType1 As String = ""
            Dim kouhi_seido_serviceType2 As String = ""
            Dim kouhi_seido_serviceType3 As String = ""

            Dim KohiInfoX As c請求_公費情報.KOHI_INFX = Nothing
            Dim KohiHanteiFlag As _SS(Of Boolean) = New _SS(Of Boolean)(True)

            ' Each 公費 entry fills its caption and percent only when editKohiSyuruiList returns a
            ' non-empty service list. hobetu 12 or 25 replaces the list with 全サービス. KohiInfoX and
            ' KohiHanteiFlag are reused for every entry.
            If m請求計算情報.公費リスト.Count >= 1 Then

                With m請求計算情報.公費リスト(0)
                    kouhi_seido1 = .制度
                    c請求_公費情報.Get公費制度情報(kouhi_seido1, m請求計算情報.請求年月_月末, KohiInfoX, KohiHanteiFlag)
                    kouhi_seido_serviceType1 = editKohiSyuruiList(i別表リスト, .公費対象_サービス種類リスト)
                    If kouhi_seido_serviceType1 <> "" Then
                        If KohiInfoX.hobetu = 12 OrElse KohiInfoX.hobetu = 25 Then
                            kouhi_seido_serviceType1 = "全サービス"
                        End If
                        kouhi_seido_caption1 = KohiInfoX.caption
                        kouhi_seido_percent1 = KohiInfoX.percent
                    End If
                End With
            End If

            If m請求計算情報.公費リスト.Count >= 2 Then
                With m請求計算情報.公費リスト(1)

                    kouhi_seido2 = .制度
                    c請求_公費情報.Get公費制度情報(kouhi_seido2, m請求計算情報.請求年月_月末, KohiInfoX, KohiHanteiFlag)
                    kouhi_seido_serviceType2 = editKohiSyuruiList(i別表リスト, .公費対象_サービス種類リスト)
                    If kouhi_seido_serviceType2 <> "" Then
                        If KohiInfoX.hobetu = 12 OrElse KohiInfoX.hobetu = 25 Then
                            kouhi_seido_serviceType2 = "全サービス"
                        End If
                        kouhi_seido_caption2 = KohiInfoX.caption
                        kouhi_seido_percent2 = KohiInfoX.percent
                    End If
                End With
            End If
            If m請求計算情報.公費リスト.Count >= 3 Then
                With m請求計算情報.公費リスト(2)
                    kouhi_seido3 = .制度
                    c請求_公費情報.Get公費制度情報(kouhi_seido3, m請求計算情報.請求年月_月末, KohiInfoX, KohiHanteiFlag)
                    kouhi_seido_serviceType3 = editKohiSyuruiList(i別表リスト, .公費対象_サービス種類リスト)
                    If kouhi_seido_serviceType3 <> "" Then
                        If KohiInfoX.hobetu = 12 OrElse KohiInfoX.hobetu = 25 Then
                            kouhi_seido_serviceType3 = "全サービス"
                        End If
                        kouhi_seido_caption3 = KohiInfoX.caption
                        kouhi_seido_Percent3 = KohiInfoX.percent
                    End If
                End With
            End If

            cWork = cWork.CellCopy(cWork2, pageDataList, en.印刷セル_コピー方向.下, 1)

            With cWork
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 7
                .Text1 = kouhi_seido_caption1
                .Text2 = " "
                .Text3 = " "
                If kouhi_seido2 <> "" Then
                    .Text3 = kouhi_seido_caption2
                End If
                If kouhi_seido3 <> "" Then
                    .Text2 = .Text3
                    .Text3 = kouhi_seido_caption3
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.左側
                .height = 100
            End With

            cWork2 = cWork
            '2マス目
            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .Text1 = "     "
                .Text2 = "     "
                .Text3 = "     "
                If kouhi_seido_percent1 <> 0 Then
                    .Text1 = kouhi_seido_percent1 & "%"
                End If
                If kouhi_seido_percent2 <> 0 Then
                    .Text3 = kouhi_seido_percent2 & "%"
                End If
                If kouhi_seido_Percent3 <> 0 Then
                    .Text2 = .Text3
                    .Text3 = kouhi_seido_Percent3 & "%"
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                .width = 100
            End With
            '3マス目
            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                ' A first service list longer than 18 characters drops the whole cell to 6pt.
                If Len(kouhi_seido_serviceType1) > 18 Then
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 6
                End If
                .Text1 = kouhi_seido_serviceType1
                .Text2 = " "
                .Text3 = " "
                If kouhi_seido_serviceType2 <> "" Then
                    .Text3 = kouhi_seido_serviceType2
                End If
                If kouhi_seido_serviceType3 <> "" Then
                    .Text2 = .Text3
                    .Text3 = kouhi_seido_serviceType3
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.左側
                .width = divOffset - .left + 80
            End With

            '入力補助関連----------------------------------------------------------------------------------------------------------
            cWork = cWork.CellCopy(cWork2, pageDataList, en.印刷セル_コピー方向.下, 1)
            With cWork
                .Fontsize = 8
                .FontName = "ＭＳ Ｐゴシック"
                Dim m金額_公費負担分__ = m金額_公費負担分
                ' For "H" numbers, only 利用者負担分 + 全額自費分 is shown, floored at 0.
                If Mid(m請求計算情報.保険証情報.被保険者番号, 1, 1) = "H" Then
                    Dim sum_料金 As Integer = m金額_利用者負担分 + m金額_利用者負担_全額自費分
                    .Text1 = "利用者負担額：\" & Format(System.Math.Max(0, sum_料金), "###,##0")
                Else
                    Dim info利用者負担分 As Integer = m金額_利用者負担分
                    Dim info公費負担分 As Integer = m金額_公費負担分
                    ' The total subtracts 公費 from both burdens, floored at 0. For example, 5,000 +
                    ' 1,200 − 3,000 gives 3,200, and the breakdown reads 5,000 − \3,000 = \2,000.
                    ' Right(…, 9) pads the 公費 amount to 9 characters so it lines up.
                    Dim info利用者負担額 As Integer = System.Math.Max(0, info利用者負担分 + m金額_利用者負担_全額自費分 - info公費負担分)

                    .Text1 = "利用者負担額：\" & Format(info利用者負担額, "###,##0") & " (内訳：保険対象分 \" & Format(info利用者負担分, "###,##0") &
                    " － 公費対象分" & Right(Space(9) & "\" & Format(info公費負担分, "###,##0"), 9) & "  ＝ \" & Format(System.Math.Max(0, info利用者負担分 - info公費負担分), "###,##0") & ")"
                End If

                .TextAlignH = en.印刷セル_テキスト印刷位置.左側
                .height = 60
                .width = divOffset - .left + 80
            End With

        End If

        ' In サービス提供モード the own-office box and the program-info line are not drawn at all.
        If fc.Isサービス提供モード Then
            ' 提供票より別表作成
            ' の時は 枠線をすべてなくしたいのです。
        Else
            'データがない場合も通す
            '集計表部分
            cWork = New c印刷_Cell()
            pageDataList.Add(cWork)

            With cWork
                ' Gray box at (1800, 1550), 240 high. Its width is divOffset − 1800 + 50 = 910
                ' with the current offset.
                .BackColor = 背景色
                .NoFrame = True
                boxLeft = 1800
                .left = boxLeft
                boxTop = 1550
                .top = boxTop
                W = divOffset - .left + 50
                .width = W
                H = 240
                .height = H
            End With

            cWork2 = cWork

            '白背景
            cWork = New c印刷_Cell()
            pageDataList.Add(cWork)

            With cWork
                ' Near-white box of the same width, 4 taller, offset 20 up and left from the gray
                ' box. Where it is painted over the gray, the gray shows only along the right and
                ' bottom edges.
                .BackColor = Color.FromArgb(254, 254, 254)
                .left = boxLeft - 20
                .top = boxTop - 20
                .width = W
                .height = H + 4
            End With


            'NoFrameのテキストボックスを作成して、「事業所番号」の文字を書く

            cWork = New c印刷_Cell()

            pageDataList.Add(cWork)

            With cWork
                .NoFrame = True
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .Text1 = "事業所番号　"
                .left = boxLeft
                .top = boxTop + 20
                .width = 150
            End With


            Dim 自社情報 = mCashManager.Get自社情報()
            Dim p49 As cCashJigyosyo = Nothing

            Dim service_type_srv As Integer = 43
            If m請求計算情報.保険証情報.Is月途中_予防_予防 OrElse m請求計算情報.保険証情報.Is予防 Then
                service_type_srv = 46
            End If
            Dim strOut As String = ""
            Dim PK_JIGYOSHO As String = ""
            ' 43 is used unless either 予防 flag selects 46. The number lookup returns both the
            ' printed office number and PK_JIGYOSHO through its arguments, and the office-name
            ' lookup below needs that PK, so this call must come first.
            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.右, 1)
            With cWork
                .FontBold = True
                '自社のサービス事業所番号
                mCashManager.mJisyaJoho.Get_New_JikoJigyosyoNo(service_type_srv, strOut, PK_JIGYOSHO)
                .Text1 = strOut

            End With


            cWork = New c印刷_Cell()
            pageDataList.Add(cWork)

            With cWork
                .NoFrame = True
                .FontName = "ＭＳ Ｐゴシック"
                .Fontsize = 13
                .FontBold = True
                ' The office name is looked up only when the list has rows. The name is wrapped at
                ' 20; if a third line appears, it is rewrapped at 30 in 8pt. Only the first two
                ' lines are printed.
                If i別表リスト.Count > 0 Then
                    p49 = mCashManager.Get_サービス事業所情報_PK_Key(PK_JIGYOSHO)
                    .Text1 = p49.GetKobetuMeisyo(service_type_srv)
                    If fc.s文字関係.LenB(.Text1) > 38 Then
                        .Fontsize = 10

                    ElseIf fc.s文字関係.LenB(.Text1) > 52 Then
                        .Fontsize = 9
                    End If
                End If

                If 21 <= Len(.Text1) And Len(.Text1) <= 25 Then
                    .Fontsize = 10
                End If
                .left = boxLeft
                .top = boxTop + 20 + 10
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 11
                .height = 90
                strTmp = m印刷処理.MakeSentence(.Text1, 20, vbCrLf, False)
                ReDim Preserve strTmp(3)
                If "" <> strTmp(3) Then
                    '20文字超はおさまらない場合がある
                    .Fontsize = 8
                    strTmp = m印刷処理.MakeSentence(.Text1, 30, vbCrLf, False)
                    ReDim Preserve strTmp(3)
                End If
                .Text1 = strTmp(1)
                .Text2 = strTmp(2)

            End With

            ' Address, TEL and FAX come from the own office registered under the 43 key, falling
            ' back to the 46 key when that record has an empty PK_サービス事業者.
            p49 = mCashManager.Get_サービス事業所情報_PK_Key(自社情報.自己_PK_事業所_43)
            If "" = p49.PK_サービス事業者 Then
                p49 = mCashManager.Get_サービス事業所情報_PK_Key(自社情報.自己_PK_事業所_46)
            End If

            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.下, 1)
            '住所の改行をする
            With cWork
                .NoFrame = True
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 7
                .FontBold = False
                If i別表リスト.Count > 0 Then
                    .Text1 = "〒" & p49.住所_郵便番号
                End If
                .height = 10
            End With


            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.下, 1)
            With cWork
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 7
                .FontBold = False
                If i別表リスト.Count > 0 Then
                    ' The address parts are joined and wrapped at 26 per line; two lines are
                    ' printed. The TEL/FAX cell below is raised by 27 to sit tighter under the
                    ' address.
                    strTmp = fc.s文字関係.MakeSentence(p49.住所_都道府県 & p49.住所_市区町村 & p49.住所_その他 & p49.住所_その他2, 26, vbCrLf, False, False)
                    ReDim Preserve strTmp(2)
                    .Text1 = strTmp(1)
                    .Text2 = (strTmp(2) & " ")
                End If
                .height = 70
            End With

            cWork = cWork.CellCopy(cWork, pageDataList, en.印刷セル_コピー方向.下, 1)
            With cWork
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 7
                .FontBold = True
                If i別表リスト.Count > 0 Then
                    .Text1 = "    TEL : " & p49.TEL & Space(5) & "FAX : " & p49.FAX
                End If
                .top -= 27

            End With

            '-------------------プログラム情報--------------------------------------------------------
            cWork = New c印刷_Cell()
            pageDataList.Add(cWork)
            With cWork
                .NoFrame = True
                .left = divOffset
                .width = 0
                ' The program-info line is right-aligned at divOffset, just under the gray box
                ' (1550 + 240 = 1790).
                .top = cWork2.top + cWork2.height
                .height = 30

                .TextAlignH = en.印刷セル_テキスト印刷位置.右側
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 6
                .Text1 = getプログラム情報()
            End With
        End If
    End Sub

End Class
