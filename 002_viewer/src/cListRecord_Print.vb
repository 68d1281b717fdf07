' Builds print pages as lists of positioned c印刷_Cell objects, one list per page. For form 11, a
' header, a two-column detail block of up to 72 rows and a footer are separate steps. The detail
' step advances a shared row index and returns the bottom position that the footer draws below.
' For forms 6/8/9, the DoPrint method turns each user's records into one summary. It adds the
' summaries into slot 0 of a member array and writes one detail row per collected record from slot
' 1 on. The job method then pages through that array and adds each page's cell list to
' m印刷処理.PrintDataListOfList.
Option Strict Off
Imports fc.s文字関係
Imports fc.s数値関係
Imports fc.fcCSV出力用データクラス

Partial Public Class cListRecord


#Region "PDF印刷関連"
#End Region

    ''' <summary>
    ''' Adds the fixed page header: the form label at the right, the title with the month taken from
    ''' Me.年月, a page-number cell with its value below it, and then the same five column captions
    ''' twice, once for each half of the page. Each caption block is closed by a thick rule. The
    ''' detail method uses the same offsets from colPos, so values sit under their captions.
    ''' </summary>
    Private Sub print様式11_一覧表_Header(pdList As List(Of c印刷_Cell), ByVal Nengetu As Date, ByVal PageNo As Integer, ByVal printWidth As Integer)
        Dim col_cnt As Integer = 1
        Dim msg(0) As String
        Dim lineWidth As Integer = 1270
        Dim colPos As Integer = 60
        Dim lineTop As Integer = 0

        Dim WkDateB As Date

        ' Me.年月 is read as yyyyMM text; for example "201104" becomes 2011/04/01 00:00, and text
        ' that is not a valid date makes CDate throw.
        WkDateB = CDate(Mid(Me.年月, 1, 4) & "/" & Mid(Me.年月, 5, 2) & "/01" & " 00:00:00")

#Region "凡例"
        '***************ここから表頭を出力します。***********************************
        'ページタイトル
        Dim Cel As c印刷_Cell = New c印刷_Cell
        pdList.Add(Cel)
        Dim copyCel As c印刷_Cell
        With Cel
            .Text1 = "様式番号 １１"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = False
            ' The label is placed past the title at 60+1050+400 = 1510.
            .left = colPos + 1050 + 400
            .top = lineTop + 50
            .width = 0
        End With

        'ページタイトル
        Cel = New c印刷_Cell
        pdList.Add(Cel)
        With Cel
            .Text1 = "給付管理内容一覧（" + m共通情報.Print対象年月_文字列設定(WkDateB) + " 月分）"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 20
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = True
            .left = colPos + 0
            .top = lineTop + 50
            .height = 40
            .width = 0
        End With

        'ページ数
        Cel = New c印刷_Cell
        pdList.Add(Cel)
        With Cel
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .left = printWidth
            .top = lineTop + 50
            .height = 0
        End With

        'ページ数（値）
        Cel = Cel.CellCopy(Cel, pdList, en.印刷セル_コピー方向.下, 1)
        With Cel
            .top = .top + 60
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .Text1 = PageNo & " "
        End With

#End Region

        ' The page-number value cell is kept as the template for the first caption of each block,
        ' so both blocks start from the same cell rather than from the rule drawn at the end of
        ' the previous block.
        copyCel = Cel
        lineTop = Cel.top + 20
        ' Two caption blocks are drawn: the left one at colPos 60 and the right one at 1270+50+100
        ' = 1420, the same split that the detail method uses at row 37.
        For col_cnt = 1 To 2
            If col_cnt = 2 Then
                colPos = lineWidth + 50 + 100
            End If

            '保険者番号
            Cel = Cel.CellCopy(copyCel, pdList, en.印刷セル_コピー方向.下, 1)
            With Cel
                .top = lineTop
                .left = colPos + 50
                .height = 40
                .NoFrame = True
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .Text1 = "保険者"
                .Text2 = "番号　"
                .width = 0
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            End With

            '被保険者番号
            Cel = Cel.CellCopy(Cel, pdList, en.印刷セル_コピー方向.右, 1)
            With Cel
                .left = colPos + 180
                .Text1 = "被保険"
                .Text2 = "者番号"
            End With

            '氏名
            Cel = Cel.CellCopy(Cel, pdList, en.印刷セル_コピー方向.右, 1)
            With Cel
                .left = colPos + 340
                .Text1 = "　"
                .Text2 = "氏名"
            End With

            '支給限度基準額
            Cel = Cel.CellCopy(Cel, pdList, en.印刷セル_コピー方向.右, 1)
            With Cel
                .left = colPos + 700
                .Text1 = "支給限度"
                .Text2 = "　基準額"
            End With

            '単位数
            Cel = Cel.CellCopy(Cel, pdList, en.印刷セル_コピー方向.右, 1)
            With Cel
                .left = colPos + 1100
                .Text1 = "給付計画"
                .Text2 = "　単位数"
            End With

            'Line
            Cel = Cel.CellCopy(Cel, pdList, en.印刷セル_コピー方向.下, 1)
            With Cel
                .left = colPos
                .width = lineWidth
                .top = .top + 10
                .height = 0
                .AttrLine = True
                .FrameBold = 8
            End With

        Next
    End Sub

    ''' <summary>
    ''' Adds up to 72 rows, reading the array from the caller's lineCnt, which is also printed as
    ''' the row number. Rows 1–36 of the page fill the left half from endOfTop, and row 37 restarts
    ''' at that same top in the right half. For example, lineCnt 1 with UBound 40 gives 36 rows on
    ''' the left, 4 on the right, and returns lineCnt 41.
    ''' </summary>
    Private Sub print様式11_一覧表_Detail(pdList As List(Of c印刷_Cell), ByVal iKyufukanriItiran() As Type様式11_一覧, ByRef lineCnt As Integer, ByVal printWidth As Integer, ByRef endOfTop As Integer)
        Dim tmpTop As Integer = 0
        Dim msg(0) As String
        Dim lineWidth As Integer = 1270
        Dim lineTop As Integer = endOfTop
        Dim colPos As Integer = 60
        Dim lineCRcnt As Integer = 1
        Dim Cel As c印刷_Cell

        '**********ここから明細を出力します。ページ最大出力行(lineCRcnt)まで出力したらループを抜けます。
        For lineCRcnt = 1 To 72
            ' On the switch, the left column's bottom is kept and the right column restarts at the
            ' original top. The footer position is recorded now because the right column holds no
            ' more rows than the left one, with the same spacing.
            If lineCRcnt = 37 Then
                tmpTop = lineTop   '離れて明細を出力する場合、終了時のtop位置を保存
                colPos = lineWidth + 50 + 100
                lineTop = endOfTop
                endOfTop = tmpTop - 30
            End If

            Cel = New c印刷_Cell
            pdList.Add(Cel)
            With Cel
                .NoFrame = True
                .left = colPos + 60
                .width = 0
                .top = lineTop
                .height = 40
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .Text1 = lineCnt & "　"
            End With

            '保険者番号
            Cel = Cel.CellCopy(Cel, pdList, en.印刷セル_コピー方向.右, 1)
            With Cel
                .left = colPos + 50
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                ' Val followed by CInt turns the number text into an integer, so leading zeros are
                ' dropped: "012345" prints as 12345.
                .Text1 = CInt(Val(iKyufukanriItiran(lineCnt).保険者番号))
            End With

            '被保険者番号
            Cel = Cel.CellCopy(Cel, pdList, en.印刷セル_コピー方向.右, 1)
            With Cel
                .left = colPos + 180
                .Text1 = iKyufukanriItiran(lineCnt).被保番号
            End With

            '氏名
            Cel = Cel.CellCopy(Cel, pdList, en.印刷セル_コピー方向.右, 1)
            With Cel
                .left = colPos + 340
                ' Names of up to 8 characters print as they are; longer names are cut to their
                ' first 14 characters, so names of 9–14 characters also print in full.
                If Len(iKyufukanriItiran(lineCnt).氏名) > 8 Then
                    '20110510 1行に順次印刷せよと仕様追加されたため、下記修正
                    .Text1 = Mid(iKyufukanriItiran(lineCnt).氏名, 1, 7 + 7)
                Else
                    .Text1 = iKyufukanriItiran(lineCnt).氏名
                End If
            End With

            '限度額
            Cel = Cel.CellCopy(Cel, pdList, en.印刷セル_コピー方向.右, 1)
            With Cel
                .left = colPos + 700 + 120
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                ' For example, 35830 prints as "35,830" and 0 prints as "0".
                .Text1 = Format(iKyufukanriItiran(lineCnt).限度額, "###,##0")
            End With

            '作成区分・包括番号
            Cel = Cel.CellCopy(Cel, pdList, en.印刷セル_コピー方向.右, 1)
            With Cel
                ' With 包括請求 set, 作成区分 moves right to 1100 and an extra 包括番号 cell is added at 1020;
                ' otherwise only 作成区分 is printed, at 1000.
                If PropRes.Is包括請求 Then
                    .left = colPos + 1100
                Else
                    .left = colPos + 1000
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .Text1 = iKyufukanriItiran(lineCnt).作成区分
            End With
            If PropRes.Is包括請求 Then
                Cel = Cel.CellCopy(Cel, pdList, en.印刷セル_コピー方向.右, 1)
                With Cel
                    .left = colPos + 900 + 120
                    .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                    .Text1 = iKyufukanriItiran(lineCnt).包括番号
                End With
            End If

            '単位数
            Cel = Cel.CellCopy(Cel, pdList, en.印刷セル_コピー方向.右, 1)
            With Cel
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = True
                .left = colPos + 1100 + 120
                .Text1 = Format(iKyufukanriItiran(lineCnt).単位数, "###,##0")
            End With

            ' The next position is taken from the height of the last cell copied in this row, less
            ' 2. The thin rule is drawn there, and 5 more units separate it from the next row.
            lineTop = lineTop + Cel.height - 2

            'Line
            Cel = Cel.CellCopy(Cel, pdList, en.印刷セル_コピー方向.下, 1)
            With Cel
                .left = colPos
                .width = lineWidth
                .top = lineTop
                .height = 0
                .AttrLine = True
                .FrameBold = 1
            End With
            lineTop = lineTop + 5

            ' lineCnt is ByRef, so the next page resumes at the first unprinted row; once it
            ' passes the upper bound, the caller also sees that the data is finished.
            lineCnt = lineCnt + 1
            If lineCnt > UBound(iKyufukanriItiran) Then
                Exit For
            End If

        Next
        ' tmpTop stays 0 only when the right column was never started; in that case the footer
        ' follows the end of the last left-column row.
        If tmpTop = 0 Then
            endOfTop = lineTop
        End If
    End Sub


    ''' <summary>
    ''' Closes the page with a thick rule at endOfTop+40 running from 60 to 60 units short of
    ''' printWidth, which is 2630 units long when printWidth is 2750. The total count and the
    ''' 新規/修正/取消 counts, read from member fields, are added only when kensu is greater than 0.
    ''' </summary>
    Private Sub print様式11_一覧表_Footer(pdList As List(Of c印刷_Cell), ByVal kensu As Integer, ByVal printWidth As Integer, ByVal endOfTop As Integer)
        Dim msg(0) As String
        Dim colPos As Integer = 60
        Dim lineTop As Integer = 50
        Dim Cel As c印刷_Cell

        'お尻の罫線（点線ではなく実線で）
        Cel = New c印刷_Cell
        pdList.Add(Cel)
        With Cel
            .left = colPos
            .width = printWidth - .left - 60
            .top = endOfTop + 40
            .height = 0
            .AttrLine = True
            .FrameBold = 8
        End With

        If kensu > 0 Then
            ''件数
            Cel = New c印刷_Cell
            pdList.Add(Cel)
            With Cel
                .NoFrame = True
                .left = colPos + 110
                .width = 0
                .top = endOfTop + 40
                .height = 40
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .Text1 = kensu & " "
            End With

            '件（単位）
            Cel = Cel.CellCopy(Cel, pdList, en.印刷セル_コピー方向.右, 1)
            With Cel
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .Text1 = "件"
                .left = colPos + 130
            End With

            '新規、修正、取消件数
            Cel = Cel.CellCopy(Cel, pdList, en.印刷セル_コピー方向.右, 1)
            With Cel
                ' The counts block starts 1000 units left of printWidth with width 300; the 修正 and
                ' 取消 cells are copied rightwards from it.
                .left = printWidth - 1000
                .Text1 = "新規：" & To文字列_半角文字数桁固定(m給付管理_新規件数, 4, False) & " 件"
                .width = 300
            End With

            '新規、修正、取消件数
            Cel = Cel.CellCopy(Cel, pdList, en.印刷セル_コピー方向.右, 1)
            With Cel
                .Text1 = "修正：" & To文字列_半角文字数桁固定(m給付管理_修正件数, 4, False) & " 件"
            End With

            '新規、修正、取消件数
            Cel = Cel.CellCopy(Cel, pdList, en.印刷セル_コピー方向.右, 1)
            With Cel
                .Text1 = "取消：" & To文字列_半角文字数桁固定(m給付管理_取消件数, 4, False) & " 件"
            End With

        End If

    End Sub
    ''' <summary>PDF印刷実行</summary>
    ''' <remarks></remarks>
    Public Sub print様式6_8_9_一覧表_DoPrint()
        ' Works in three passes. First it folds each user's records into one pc印刷データクラス, then it
        ' totals each summary from its collected "10" records. Finally it flattens the result into
        ' m給付明細_様式6_8_9_一覧List, with grand totals in slot 0 and one row per collected record from
        ' slot 1.
        Dim i, idx As Integer
        Dim rowCnt As Integer
        Dim WKSVcd As String = ""
        Dim WKSVnm As String = ""
        ' Resetting the array to one element clears slot 0, which is only ever added to below;
        ' without this, totals from an earlier run would carry over.
        ReDim m給付明細_様式6_8_9_一覧List(0)

        Dim WorkList As New List(Of pc印刷データクラス)

        i = 0
        Dim zeroRec As pc印刷データクラス

#Region "MyList利用者毎からPDF印刷用データを作成"
        ' One summary is added per user group, in the order that the sort helper returns.
        For Each r As cListRiyosyaRecords In _MyList利用者毎_ソート(_MyList利用者毎)
            zeroRec = New pc印刷データクラス

            For Each record As cRecord In r.ListOfRecord
                Select Case record._レコード種別コード
                    Case "01"
                        ' A "01" record starts a fresh summary and fills its identity fields. The
                        ' summary added after the loop is the last one started for the group, or
                        ' an empty one if the group has no "01" record.
                        zeroRec = New pc印刷データクラス
                        zeroRec.請求年月 = record._サービス提供年月
                        zeroRec.保険者番号 = record._証記載保険者番号
                        zeroRec.被保険者番号 = record._被保険者番号
                        zeroRec.氏名 = record._被保険者氏名
                        zeroRec.氏名カナ = record._フリガナ
                        zeroRec.日数 = record.入所_院_実日数
                        zeroRec.外泊 = record.外泊日数
                        zeroRec.保険給付率 = record.保険給付率
                        zeroRec.公費情報識別グラフ = record.公費識別フラグ
                        zeroRec.交換情報識別番号 = record._交換情報識別番号
                    Case サービス番号_11_訪問介護
                        '特定入所者サービス費レコードの合計行のみを集計
                        If "99" = record.特定入所レコード順次番号 Then
                            zeroRec.特定入所者サービス費_保険請求額 = Val(record.保険分請求額合計)
                            zeroRec.特定入所者サービス費_利用者負担額 = Val(record.利用者負担額合計)
                            zeroRec.特定入所者サービス費_公費請求額 = Val(record.公費1_請求額) + Val(record.公費2_請求額) + Val(record.公費3_請求額)
                            zeroRec.特定入所者サービス費_公費本人負担額 = Val(record.公費1_本人負担月額) + Val(record.公費2_本人負担月額) + Val(record.公費3_本人負担月額)
                        Else
                            Continue For
                        End If
                    ' Each "10" record overwrites the medical amounts, so the last one wins. The
                    ' record is also kept in 集計行リスト, which drives both the totals and the detail
                    ' rows below.
                    Case "10"
                        '特定診療と特別療養費分の集計行を集計
                        zeroRec.特定診療と特別療養費分_保険請求額 = Val(record.保険分出来高医療費請求額)
                        zeroRec.特定診療と特別療養費分_利用者負担額 = Val(record.保険分出来高医療費利用者負担額)
                        zeroRec.特定診療と特別療養費分_公費請求額 = Val(record.公費1_保険分出来高医療費請求額) + Val(record.公費2_保険分出来高医療費請求額) + Val(record.公費3_保険分出来高医療費請求額)
                        zeroRec.特定診療と特別療養費分_公費本人負担額 = Val(record.公費1_保険分出来高医療費利用者負担額) + Val(record.公費2_保険分出来高医療費利用者負担額) + Val(record.公費3_保険分出来高医療費利用者負担額)

                        zeroRec.集計行リスト.Add(record)
                    Case Else
                        Continue For
                End Select
            Next
            WorkList.Add(zeroRec) ' 1教示情報中、総件数を１件としてレコードの件数で出力
        Next
#End Region

#Region "ヘッダレコードの集計を行う"
        ' The sort relies on the default comparison of pc印刷データクラス, so the printed order follows
        ' that type's own ordering.
        WorkList.Sort()
        For Each zeroRec In WorkList
            zeroRec.集計行リスト.Sort()
            For Each uRec As cRecord In zeroRec.集計行リスト
                ' Each summary's amounts are sums over its collected records, and the public-fund
                ' amounts add up the three fund slots.
                zeroRec.合計_単位数点数 += uRec.保険_単位数合計
                zeroRec.保険請求額 += uRec.保険_請求額
                zeroRec.保険利用者負担額 += uRec.保険_利用者負担額
                zeroRec.公費請求額 += uRec.公費1_請求額 + uRec.公費2_請求額 + uRec.公費3_請求額
                zeroRec.公費本人負担額 += uRec.公費1_本人負担額 + uRec.公費2_本人負担額 + uRec.公費3_本人負担額
                zeroRec.合計_給付単位 += uRec.給付単位
            Next
            ' For example, an insurance user share of 1000 and a public personal share of 200 give
            ' 利用者負担額 1200. Adding an insurance claim of 9000 and a public claim of 500 gives 費用合計
            ' 9000+1000+500+200 = 10700.
            zeroRec.利用者負担額 += zeroRec.保険利用者負担額 + zeroRec.公費本人負担額
            zeroRec.費用合計 += zeroRec.保険請求額 + zeroRec.保険利用者負担額 + zeroRec.公費請求額 + zeroRec.公費本人負担額

            ' For the list that includes medical amounts, the special-admission and medical
            ' amounts are added on top of both totals.
            If m共通情報.Is一覧印刷_医療分 Then
                zeroRec.利用者負担額 += zeroRec.特定診療と特別療養費分_利用者負担額 + zeroRec.特定診療と特別療養費分_公費本人負担額
                zeroRec.利用者負担額 += zeroRec.特定入所者サービス費_利用者負担額 + zeroRec.特定入所者サービス費_公費本人負担額
                zeroRec.費用合計 += zeroRec.特定診療と特別療養費分_保険請求額 + zeroRec.特定診療と特別療養費分_利用者負担額 + zeroRec.特定診療と特別療養費分_公費請求額 + zeroRec.特定診療と特別療養費分_公費本人負担額
                zeroRec.費用合計 += zeroRec.特定入所者サービス費_保険請求額 + zeroRec.特定入所者サービス費_利用者負担額 + zeroRec.特定入所者サービス費_公費請求額 + zeroRec.特定入所者サービス費_公費本人負担額
            End If
        Next
#End Region


        ' Detail rows start at index 1, because index 0 holds the grand totals.
        idx = 1
        '請求額内訳書、保険者別請求額一覧表、記載省略時証明書、レセプト統計表

        ReDim Preserve m給付明細_様式6_8_9_一覧List(idx)
        For Each WKrec As pc印刷データクラス In WorkList
            With m給付明細_様式6_8_9_一覧List(0)
                .単位数 += WKrec.合計_単位数点数
                .費用合計 += WKrec.費用合計
                .利用者負担額 += WKrec.利用者負担額
                .保険請求額 += WKrec.保険請求額
                .保険利用者負担額 += WKrec.保険利用者負担額
                .公費請求額 += WKrec.公費請求額
                .公費本人負担額 += WKrec.公費本人負担額
                .特定入所者サービス費_保険請求額 += WKrec.特定入所者サービス費_保険請求額
                .特定入所者サービス費_利用者負担額 += WKrec.特定入所者サービス費_利用者負担額
                .特定入所者サービス費_公費請求額 += WKrec.特定入所者サービス費_公費請求額
                .特定入所者サービス費_公費本人負担額 += WKrec.特定入所者サービス費_公費本人負担額
                .医療分_保険請求額 += WKrec.特定診療と特別療養費分_保険請求額
                .医療分_利用者負担額 += WKrec.特定診療と特別療養費分_利用者負担額
                .医療分_公費請求額 += WKrec.特定診療と特別療養費分_公費請求額
                .医療分_公費本人負担額 += WKrec.特定診療と特別療養費分_公費本人負担額
            End With

            rowCnt = 0
            ' Every collected record becomes a row that repeats the person's totals; only 単価 comes
            ' from the record itself.
            For Each r As cRecord In WKrec.集計行リスト
                ReDim Preserve m給付明細_様式6_8_9_一覧List(idx)
                m給付明細_様式6_8_9_一覧List(idx).Is先頭行 = False
                m給付明細_様式6_8_9_一覧List(idx).請求年月 = WKrec.請求年月
                m給付明細_様式6_8_9_一覧List(idx).保険者番号 = WKrec.保険者番号
                m給付明細_様式6_8_9_一覧List(idx).被保険者番号 = WKrec.被保険者番号
                m給付明細_様式6_8_9_一覧List(idx).氏名 = WKrec.氏名
                m給付明細_様式6_8_9_一覧List(idx).日数 = Val(WKrec.日数)
                m給付明細_様式6_8_9_一覧List(idx).外泊 = Val(WKrec.外泊)
                m給付明細_様式6_8_9_一覧List(idx).保険給付率 = WKrec.保険給付率
                m給付明細_様式6_8_9_一覧List(idx).単位数 = WKrec.合計_単位数点数
                m給付明細_様式6_8_9_一覧List(idx).費用合計 = WKrec.費用合計
                m給付明細_様式6_8_9_一覧List(idx).利用者負担額 = WKrec.利用者負担額
                m給付明細_様式6_8_9_一覧List(idx).保険請求額 = WKrec.保険請求額
                m給付明細_様式6_8_9_一覧List(idx).保険利用者負担額 = WKrec.保険利用者負担額
                m給付明細_様式6_8_9_一覧List(idx).公費請求額 = WKrec.公費請求額
                m給付明細_様式6_8_9_一覧List(idx).公費本人負担額 = WKrec.公費本人負担額
                m給付明細_様式6_8_9_一覧List(idx).特定入所者サービス費_保険請求額 = WKrec.特定入所者サービス費_保険請求額
                m給付明細_様式6_8_9_一覧List(idx).特定入所者サービス費_利用者負担額 = WKrec.特定入所者サービス費_利用者負担額
                m給付明細_様式6_8_9_一覧List(idx).特定入所者サービス費_公費請求額 = WKrec.特定入所者サービス費_公費請求額
                m給付明細_様式6_8_9_一覧List(idx).特定入所者サービス費_公費本人負担額 = WKrec.特定入所者サービス費_公費本人負担額
                m給付明細_様式6_8_9_一覧List(idx).医療分_保険請求額 = WKrec.特定診療と特別療養費分_保険請求額
                m給付明細_様式6_8_9_一覧List(idx).医療分_利用者負担額 = WKrec.特定診療と特別療養費分_利用者負担額
                m給付明細_様式6_8_9_一覧List(idx).医療分_公費請求額 = WKrec.特定診療と特別療養費分_公費請求額
                m給付明細_様式6_8_9_一覧List(idx).医療分_公費本人負担額 = WKrec.特定診療と特別療養費分_公費本人負担額
                m給付明細_様式6_8_9_一覧List(idx).単価 = r.保険_単位数単価
                idx += 1
                rowCnt += 1
            Next
            ' This marks each person's first row. For example, rows written at 3 and 4 leave idx 5
            ' and rowCnt 2, so index 3 is flagged. A person with no collected record writes no
            ' row.
            If rowCnt > 0 Then m給付明細_様式6_8_9_一覧List(idx - rowCnt).Is先頭行 = True
        Next

        print様式6_8_9_一覧表_JOB印刷(m給付明細_様式6_8_9_一覧List)

    End Sub

    ''' <summary>
    ''' Each pass builds a new cell list with a header and details, and adds the footer once lineCnt
    ''' passes the last index. The loop ends only when the detail call has advanced lineCnt beyond
    ''' UBound.
    ''' </summary>
    Private Sub print様式6_8_9_一覧表_JOB印刷(p給付明細一覧() As Type様式6_8_9_一覧)
        Dim Nengetu As Date
        Dim lineCnt As Integer = 0
        Dim i, PageNo, endOfTop As Integer
        Dim pdList As List(Of c印刷_Cell)
        Dim printWidth As Integer = 2750

        PageNo = 1
        lineCnt = 1

        Do Until lineCnt > UBound(p給付明細一覧)
            pdList = New List(Of c印刷_Cell)
            If m共通情報.Is一覧印刷_医療分 Then
                print様式8_9_一覧表_医療分含む_Header(pdList, 年月, PageNo, printWidth)
            Else
                print様式6_8_9_一覧表_Header(pdList, 年月, PageNo, printWidth)
            End If

            ' Details on every page start at top 200, below the header.
            endOfTop = 200
            If m共通情報.Is一覧印刷_医療分 Then
                print様式8_9_一覧表_医療分含む_Detail(pdList, p給付明細一覧, lineCnt, printWidth, endOfTop)
            Else
                print様式6_8_9_一覧表_Detail(pdList, p給付明細一覧, lineCnt, printWidth, endOfTop)

            End If
            '-------------------------フッター-----------------------------
            If lineCnt > UBound(p給付明細一覧) Then
                If m共通情報.Is一覧印刷_医療分 Then
                    print様式8_9_一覧表_医療分含む_Footer(pdList, UBound(p給付明細一覧), p給付明細一覧(0), printWidth, endOfTop)
                Else
                    print様式6_8_9_一覧表_Footer(pdList, UBound(p給付明細一覧), p給付明細一覧(0), printWidth, endOfTop)
                End If
            End If
            m印刷処理.PrintDataListOfList.Add(pdList)
            PageNo = PageNo + 1
        Loop
    End Sub

End Class
