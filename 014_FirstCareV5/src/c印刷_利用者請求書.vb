' Works out a care recipient's monthly claim and lays out the header block of the recipient's
' invoice or receipt. Calc請求計算 fills rd's monthly, unit and appendix lists, then sums the appendix
' list and stores it back on rd. The form builders read that stored list from rd and append their
' records to a fresh output list. The header routine appends printable cells to a caller's list,
' placing each one relative to the previous cell through CellCopy, and reports where the block
' ends so the caller can continue below it.
Imports FCLib

Partial Public Class c印刷_利用者請求書

    ''' <summary>
    ''' Codes A1–A4 become "11" and A5–A8 become "15". Any other code, including an empty one, is
    ''' returned as given, so "A6" gives "15" and "13" stays "13".
    ''' </summary>
    Private Shared Function convertServiceNumJigyoToKaigo(ByVal orgServiceNo As String) As String
        Select Case orgServiceNo
            Case "A1", "A2", "A3", "A4"
                Return "11"
            Case "A5", "A6", "A7", "A8"
                Return "15"
        End Select
        Return orgServiceNo
    End Function

    ''' <summary>
    ''' The ByRef output list is always replaced by a new list at the start, so whatever the caller
    ''' passed in is dropped. rd is changed in place, including its 実績_別表リスト. A False result can
    ''' still leave records in the output list, because the form builders append before the final
    ''' checks run.
    ''' </summary>
    Public Shared Function Calc請求計算(ByVal rd As c請求_利用者情報, ByRef o国保連データ_リスト As List(Of cデータ_請求_国保連), ByVal is様式第七も請求計算する As Boolean) As Boolean
        '○様式第二
        '○様式第三

        o国保連データ_リスト = New List(Of cデータ_請求_国保連)

        '月間DB
        Dim l月間DB As New List(Of c月間DB_データ)


        '参照用
        Dim l単位数管理DB As New List(Of c単位数管理DB_データ)

        'ゼロ単位を表示するか
        Dim isゼロ単位表示 As Boolean = False

        '限時を入れる
        With rd
            ' This runs first and is fed rd's own monthly record lists. The cap loop and the list
            ' builders below all read rd after this initialisation.
            .Makeサービス種類別単位数リスト初期化(.DB月間実績_リスト, .DB月単位情報_実績, .DB単位数管理実績_リスト)

            ' A negative value in the shared field turns the cap off. A value of zero or more, for
            ' example 0, is written as 制限給付値 into the first unit row whose service type code
            ' converts to 11 and whose office FK equals the own office registered for type 11.
            ' Exit For then stops the loop, so at most one row is changed.
            If 0 <= c印刷_利用者請求書.利用者請求書_計算中_訪問介護の自費制限単位数 Then

                For Each r単位数管理DBデータ As c単位数管理DB_データ In .DB単位数管理実績_リスト
                    If 11 = fc.ToInt(r単位数管理DBデータ.サービス種類コード, False) Then
                        If r単位数管理DBデータ.FK_サービス提供事業所番号 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(11) Then
                            r単位数管理DBデータ.制限給付値 = c印刷_利用者請求書.利用者請求書_計算中_訪問介護の自費制限単位数
                            Exit For
                        End If
                    End If
                Next
            End If

            .Make提供票リスト(en.ソート_請求_基本.印刷用_事業所別_時間順_短期系_用具_特地加算, FCLib.en.プランまたは実績.実績, False)

            '別表リストを作る
            Dim tmpListオブジェクトは使わないがひな形として As List(Of c請求_基本) = Nothing

            ' The returned list is the one that Sum単位数_金額 totals and that is then stored in
            ' rd.実績_別表リスト. isゼロ単位表示 is passed here as False.
            tmpListオブジェクトは使わないがひな形として = .Make別表リスト(FCLib.en.プランまたは実績.実績, isゼロ単位表示, False, False)

            '単位数を合算

            Dim i別表合計単位数総数 As Integer = 0
            Dim i別表合計金額総数 As Integer = 0
            Dim i別表合計単位数限度額対象額 As Integer = 0
            Dim i別表合計金額限度額対象額 As Integer = 0
            Dim i別表合計単位数限度額対象外 As Integer = 0
            Dim i別表合計金額限度額対象外 As Integer = 0

            Dim i別表単位数総数_医療費控除対象額 As Integer = 0
            Dim i別表金額総数_医療費控除対象額 As Integer = 0
            Dim i別表単位数限度額対象_医療費控除対象額 As Integer = 0
            Dim i別表保険外利用者負担額総数 As Integer = 0
            Dim i別表金額限度額対象_医療費控除対象額 As Integer = 0

            '回数集計用
            Dim tmp別表 As New _SS(Of Integer)(True)
            '回数集計用

            Dim l単位数管理DB_集計 As List(Of c単位数管理DB_データ) = Nothing

            .Sum単位数_金額(tmpListオブジェクトは使わないがひな形として,
                            tmp別表, l単位数管理DB_集計,
                             i別表合計単位数総数, i別表合計金額総数, i別表合計単位数限度額対象額, i別表合計金額限度額対象額, i別表合計単位数限度額対象外, i別表合計金額限度額対象外,
                             i別表単位数総数_医療費控除対象額, i別表金額総数_医療費控除対象額, i別表単位数限度額対象_医療費控除対象額, i別表金額限度額対象_医療費控除対象額, i別表保険外利用者負担額総数,
                              True, Integer.MinValue, Nothing)


            ' Storing the summed list on rd matters because every form builder below receives it,
            ' both inside rd and as an explicit argument.
            .実績_別表リスト = tmpListオブジェクトは使わないがひな形として

            Dim b国保連データ_様式第二作成した As Boolean = False

            Dim b国保連データ_様式第二の二作成した As Boolean = False
            Dim b国保連データ_様式第二の三作成した As Boolean = False


            Dim b国保連データ_様式第十一作成した As Boolean = False

            Dim b様式第十一作成したよ As Boolean = False

            Dim b国保連データ_様式第七作成した As Boolean = False

            '様式第二 利用者
            b国保連データ_様式第二作成した = cデータ_様式第二.Add様式第二_利用者(請求Utility.様式第二_区分.様式二, rd,
                                                       rd.実績_別表リスト,
                                                       o国保連データ_リスト, Nothing)
            '様式第二の二 利用者
            b国保連データ_様式第二の二作成した = cデータ_様式第二.Add様式第二_利用者(請求Utility.様式第二_区分.様式二の二, rd,
                                                                rd.実績_別表リスト,
                                                                o国保連データ_リスト, Nothing)
            '様式第二の三 利用者
            b国保連データ_様式第二の三作成した = cデータ_様式第二.Add様式第二_利用者(請求Utility.様式第二_区分.様式二の三, rd,
                                                                rd.実績_別表リスト,
                                                                o国保連データ_リスト, Nothing)

            ' Forms 11 and 7 are computed only when the caller asks for them. Their flags do not
            ' change the return value.
            If is様式第七も請求計算する Then
                '様式第十一
                b国保連データ_様式第十一作成した = cデータ_様式第十一.Add(b様式第十一作成したよ, rd, "1.新規", rd.実績_別表リスト, o国保連データ_リスト)

                ' Form 7 is added when the form 11 indicator is set after the call, or when the
                ' terminal care management addition is billed alone. In the second case the form
                ' 11 flag is forced to True.
                If b様式第十一作成したよ OrElse rd.isターミナルケアマネジメント加算単独算定 Then
                    '様式第七
                    cデータ_様式第七.Add(rd, rd.DB月単位情報_実績.居宅介護支援費, rd.DB月単位情報_実績.居宅介護支援_初回加算, rd.DB月単位情報_実績.H15_43_運営基準減算, rd.DB月単位情報_実績.退院_退所加算, rd.DB月単位情報_実績.中山間地域_サービス提供加算, rd.DB月単位情報_実績.入院時連携加算, rd.DB月単位情報_実績.緊急時カンファレンス連携加算, rd.DB月単位情報_実績.看護小規模連携加算, rd.DB月単位情報_実績.小規模多機能連携加算, rd.DB月単位情報_実績.居宅介護支援_ターミナルケア加算, rd.保険証情報.月末の居宅サービス計画_特定事業所加算区分, rd.保険証情報.月末の居宅サービス計画_特定事業所加算Ⅳ区分, rd.保険証情報.月末の居宅サービス計画_中山間事業所加算区分, rd.保険証情報.月末の居宅サービス計画_集中減算区分, o国保連データ_リスト)
                    If rd.isターミナルケアマネジメント加算単独算定 Then
                        b国保連データ_様式第十一作成した = True
                    End If
                End If
            End If

            ' With no flag set, the function still continues when there is a positive
            ' non-insurance charge for the recipient. Otherwise it returns False.
            If Not (b国保連データ_様式第二作成した OrElse
                    b国保連データ_様式第二の二作成した OrElse
                    b国保連データ_様式第二の三作成した) Then
                ' The Then branch is empty on purpose, so it falls through. For example, a total
                ' of 500 lets the method continue, while 0 or any negative total jumps to L_Exit.
                If 0 < i別表保険外利用者負担額総数 Then
                Else
                    GoTo L_Exit
                End If
            End If


            ' The method returns True at the first appendix row whose service type maps to a
            ' non-empty entry in 利用者請求書_サービス事業所リスト. If the list is empty or no row matches,
            ' control reaches L_Exit and the result is False.
            For Each r別表 As c請求_基本 In rd.実績_別表リスト
                If "" <> c印刷_利用者請求書.利用者請求書_サービス事業所リスト(r別表.サービス種類) Then
                    Return True
                End If
            Next

        End With

L_Exit:

        Return False
    End Function

    ''' <summary>
    ''' Exact string match on a fixed set: 17, 67, 32, 33, 35, 36, 37, 99, "0", empty, A3, A4 and A7
    ''' through AE return False. Every other code, unknown ones included, returns True, so "017" or
    ''' " 17" counts as covered.
    ''' </summary>
    Private Shared Function is医療費控除対象_サービス種類(ByVal syurui As String) As Boolean
        Select Case syurui
            Case "17"
                Return False
            Case "67"
                Return False
            Case "32"
                Return False
            Case "37"
                Return False
            Case "33"
                Return False
            Case "35"
                Return False
            Case "36"
                Return False
            Case "99"
                Return False
            Case ""
                Return False
            Case "0"
                Return False
            Case "A3"
                Return False
            Case "A4"
                Return False
            Case "A7"
                Return False
            Case "A8"
                Return False
            Case "A9"
                Return False
            Case "AA"
                Return False
            Case "AB"
                Return False
            Case "AC"
                Return False
            Case "AD"
                Return False
            Case "AE"
                Return False
        End Select
        Return True
    End Function

    ''' <summary>
    ''' True only for the integer codes 13, 63, 14, 64, 16, 66, 31, 34 and 77. Or does not
    ''' short-circuit, which is harmless here because every operand is a plain comparison.
    ''' </summary>
    Private Shared Function is医療系サービス種類(ByVal syurui As Integer) As Boolean
        Return syurui = 13 Or
            syurui = 63 Or
            syurui = 14 Or
            syurui = 64 Or
            syurui = 16 Or
            syurui = 66 Or
            syurui = 31 Or
            syurui = 34 Or
            77 = syurui
    End Function

    ''' <summary>
    ''' Cells are appended to pdList in drawing order. CellCopy clones a cell next to the one given,
    ''' in the stated direction, and returns the new cell, while cell_Work keeps an anchor cell that
    ''' later copies branch from. The window-envelope option chooses between two layouts, and
    ''' endOfTop returns the bottom edge of the last cell created.
    ''' </summary>
    Private Sub print_請求書または領収書_Header(ByVal pdList As List(Of c印刷_Cell),
                                 ByVal seikyusyoData As cデータ_請求_利用者請求書,
                                 ByVal printWidth As Integer,
                                 ByRef endOfTop As Integer,
                                 ByVal caption As String)
        Dim iro1 As System.Drawing.Color = System.Drawing.Color.FromArgb(212, 212, 212)   'グレー
        Dim x As Integer = 50
        Dim y As Integer = 100

        Dim 法人名 As String = ""
        Dim 事業所名 As String = ""
        Dim 郵便番号 As String = ""
        Dim 分室名 As String = ""
        Dim 住所1 As String = ""
        Dim 住所2 As String = ""
        Dim 住所3 As String = ""

        Dim 電話番号 As String = ""

        ' The names, address parts and phone number come back through ByRef arguments. An empty
        ' 事業所名 later switches the name, phone and address rows to the service provider data from
        ' the invoice record.
        mCashManager.Get自社情報().Get請求書用_名称や住所など(法人名, 事業所名, 郵便番号, 分室名, 住所1, 住所2, 住所3, 電話番号)

        Dim 事業所All As String


        Dim tmpSplit(0) As String
        Dim cell As c印刷_Cell
        Dim cell_Work As c印刷_Cell
        ' With the window-envelope option off, the title sits at y+50 and the office block
        ' follows. With it on, the title moves down by 190 and a mailing address block is printed
        ' near the top-left.
        If PropIni_.印刷オプション_利用者請求_窓付き封筒対応 = False Then
            cell = New c印刷_Cell
            pdList.Add(cell)
            With cell
                .Copies = 1
                .Text1 = String.Format("{0}　{1}", GetTitle(seikyusyoData), caption)
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 12
                .FontBold = True
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Center
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.Bottom
                .NoFrame = True
                .left = x + 0
                .top = y + 50
                .width = printWidth
            End With

            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With cell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = False
                .Text1 = "（ " & fc.d日付関係.__和暦YM_MyDate内部用(cデータ_請求_利用者請求書.請求対象年月) & "分 ）   "
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Right
                .left = printWidth
                .width = 0
                .top = .top + 50
            End With

            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With cell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .NoFrame = False
                .FrameBold = 4
                .Text1 = "利用者氏名 "
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Right
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.Middle

                .left = x
                .top = y + 120
                .width = 435
                .height = 70
            End With
            cell_Work = cell

            ' Setting the width to printWidth minus left makes the value box run from the label's
            ' right edge to the printWidth edge.
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Text1 = " " & seikyusyoData.氏名 & "  様"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left


                .width = printWidth - .left
            End With

            ' This copies down from the label cell rather than the name cell, so the 180-high box
            ' starts under the label column.
            cell = cell.CellCopy(cell_Work, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With cell
                .height = 180
            End With

            cell_Work = cell
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.左, 1)
            With cell
                .Text1 = "事業所名 "
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Right
                .NoFrame = True
                ' Each of the three label rows is one third of the box, truncated by Fix, so 180
                ' gives rows 60 high.
                .height = Fix(cell_Work.height / 3)
            End With
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            cell.Text1 = "電話番号 "
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            cell.Text1 = "住所 "

            cell = cell.CellCopy(cell_Work, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .width = printWidth - .left
            End With

            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.左, 1)
            With cell
                事業所All = 事業所名
                If "" = 事業所All Then
                    事業所All = seikyusyoData.サービス提供_事業所名称
                End If
                ' ReDim Preserve to index 2 guarantees that elements 1 and 2 exist even when
                ' MakeSentence returns fewer lines, and it drops any further lines. If the name
                ' needs a second line at width 32, it is split again at width 38 in 8-point type
                ' to fit the two rows.
                tmpSplit = m印刷処理.MakeSentence(事業所All, 32, vbCrLf, False)
                ReDim Preserve tmpSplit(2)
                .Text1 = tmpSplit(1)
                .Text2 = tmpSplit(2)
                If "" <> tmpSplit(2) Then
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 8
                    tmpSplit = m印刷処理.MakeSentence(事業所All, 38, vbCrLf, False)
                    ReDim Preserve tmpSplit(2)
                    .Text1 = tmpSplit(1)
                    .Text2 = tmpSplit(2)
                End If
                ' The +4 here is undone by the -4 on the next row, which is copied downward from
                ' this shifted cell, so the following rows keep their spacing.
                .top = .top + 4
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
                .NoFrame = True
                .height = Fix(cell_Work.height / 3)
            End With
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With cell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .top = .top - 4
                .Text1 = " ℡：" & 電話番号

            End With
            ' When the company name is empty, the phone number falls back to the service provider
            ' number, read through the class rather than through seikyusyoData.
            If "" = 事業所名 Then

                cell.Text1 = " ℡：" & cデータ_請求_利用者請求書.サービス提供_連絡先_電話番号
            End If
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            ' The address is the branch name followed by the three address parts. It is replaced
            ' by the service provider location when the company name is empty.
            tmpSplit = m印刷処理.MakeSentence(分室名 & 住所1 & 住所2 & 住所3, 32, vbCrLf, False)
            If "" = 事業所名 Then
                tmpSplit = m印刷処理.MakeSentence(cデータ_請求_利用者請求書.サービス提供_所在地, 32, vbCrLf, False)
            End If


            ReDim Preserve tmpSplit(2)
            cell.Text1 = " " & tmpSplit(1)
            ' A two-line address shrinks this row by 20, for example from 60 to 40, which also
            ' moves endOfTop up when this cell ends the block.
            If tmpSplit(2) <> "" Then
                cell.Text2 = " " & tmpSplit(2)
                cell.height = cell.height - 20
            End If

            ' When PropRes.IsSisetu_32_33_51 is set, a frameless blank cell 110 high goes under
            ' the 180 box in place of the care plan office row. Otherwise the label and value pair
            ' is built.
            If PropRes.IsSisetu_32_33_51 = True Then
                cell = cell.CellCopy(cell_Work, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
                With cell
                    .NoFrame = True
                    .height = 110
                End With
            Else
                cell = cell.CellCopy(cell_Work, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
                With cell
                    .height = 110
                    .Text1 = "居宅サービス計画を作成 "
                    .Text2 = "した居宅介護支援事業所 "
                End With

                cell_Work = cell
                cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With cell
                    .Text1 = " " & seikyusyoData.支援事業者_事業所番号
                    Dim idou_ワーク2 As String = " " & seikyusyoData.支援事業者_事業所名称

                    ' Text1 holds the office number and Text2 and Text3 hold the name lines. A
                    ' name that overflows at width 32 is re-split at width 36 in 9-point type, and
                    ' lines beyond the second are dropped.
                    tmpSplit = m印刷処理.MakeSentence(idou_ワーク2, 32, vbCrLf, False)
                    ReDim Preserve tmpSplit(2)
                    .Text2 = tmpSplit(1)
                    .Text3 = tmpSplit(2)
                    If "" <> tmpSplit(2) Then
                        .FontName = "ＭＳ ゴシック"
                        .Fontsize = 9

                        tmpSplit = m印刷処理.MakeSentence(idou_ワーク2, 36, vbCrLf, False)
                        ReDim Preserve tmpSplit(2)
                        .Text2 = tmpSplit(1)
                        .Text3 = tmpSplit(2)
                    End If
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
                    .width = printWidth - .left
                End With
            End If

        Else
            cell = New c印刷_Cell
            pdList.Add(cell)
            With cell
                .Copies = 1
                .Text1 = String.Format("{0}　{1}", GetTitle(seikyusyoData), caption)
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 12
                .FontBold = True
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.Bottom
                .NoFrame = True
                .left = x + 0
                .top = y + 50 + 190
                .width = printWidth
            End With
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With cell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = False
                .Text1 = "（ " & fc.d日付関係.__和暦YM_MyDate内部用(cデータ_請求_利用者請求書.請求対象年月) & "分 ）   "
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Right
                .left = printWidth
                .width = 0
                .top = .top + 50
            End With

            ' The postal code is placed at x-30, y-20, above and left of the title, where the
            ' envelope window is.
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With cell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .FontBold = False
                .Text1 = "〒 " & seikyusyoData.請求書送付先_郵便番号
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
                .left = x - 30
                .top = y - 20
                .width = 0
            End With
            ' The recipient address is split at width 19 into at most two printed lines, and text
            ' past the second line is dropped by the ReDim.
            tmpSplit = m印刷処理.MakeSentence(seikyusyoData.請求書送付先_住所1 & "　" & seikyusyoData.請求書送付先_住所2, 19, vbCrLf, False)
            ReDim Preserve tmpSplit(2)


            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With cell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = False


                .top = .top + 50
                .Text1 = tmpSplit(1)
            End With


            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With cell
                .top = .top + 50
                .Text1 = tmpSplit(2)
            End With


            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With cell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 12
                .FontBold = False
                .top = .top + 50
                .Text1 = "　　　" & seikyusyoData.請求書送付先_宛名 & " 様"
            End With

            ' From here the window layout repeats the user name row, placed at y+300 below the
            ' address block, with a left-aligned label.
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With cell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .NoFrame = False
                .FrameBold = 4
                .Text1 = "利用者氏名 "
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.Middle

                .left = x
                .top = y + 300
                .width = 435
                .height = 70
            End With
            cell_Work = cell

            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Text1 = " " & seikyusyoData.氏名 & "  様"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left


                .width = printWidth - .left
            End With


            ' Same choice as in the other layout, except that the blank facility cell is 100 high
            ' instead of 110.
            If PropRes.IsSisetu_32_33_51 = True Then
                cell = cell.CellCopy(cell_Work, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
                With cell
                    .NoFrame = True
                    .height = 100
                End With

            Else
                cell = cell.CellCopy(cell_Work, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
                With cell
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 10
                    .FontBold = False

                    .FrameBold = 4
                    .height = 110
                    .Text1 = "居宅サービス計画を作成 "
                    .Text2 = "した居宅介護支援事業所 "

                    .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.Middle
                End With

                cell_Work = cell
                cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With cell
                    .Text1 = " " & seikyusyoData.支援事業者_事業所番号
                    Dim idou_ワーク2 As String = " " & seikyusyoData.支援事業者_事業所名称

                    tmpSplit = m印刷処理.MakeSentence(idou_ワーク2, 32, vbCrLf, False)
                    ReDim Preserve tmpSplit(2)
                    .Text2 = tmpSplit(1)
                    .Text3 = tmpSplit(2)
                    If "" <> tmpSplit(2) Then
                        .FontName = "ＭＳ ゴシック"
                        .Fontsize = 9

                        tmpSplit = m印刷処理.MakeSentence(idou_ワーク2, 36, vbCrLf, False)
                        ReDim Preserve tmpSplit(2)
                        .Text2 = tmpSplit(1)
                        .Text3 = tmpSplit(2)
                    End If
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
                    .width = printWidth - .left
                End With
            End If
        End If

        ' The last cell created is the care plan office value cell, or the blank facility cell.
        ' Its bottom edge is returned as endOfTop.
        endOfTop = cell.top + cell.height
    End Sub

End Class
