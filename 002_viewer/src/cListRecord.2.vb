' Builds the 様式二/三/四 summary list and also maps form codes to form names. The records of each user
' are folded into one pc印刷データクラス per user and totalled. Those totals are then flattened into
' m給付明細_様式2_3_4_一覧List, where element 0 holds the grand totals and each later element holds one
' row per summary record. The print step splits that array into pages of cell lists, choosing the
' header, detail and footer variants by m共通情報.Is一覧印刷_医療分. DoPrint fills the array before handing
' it to the print step, whose footer reads element 0's totals.
Partial Public Class cListRecord

    ''' <summary>
    ''' Maps a four-character code to its form name; "7194" and "7195" both give 様式九, and any code
    ''' not listed returns "不明".
    ''' </summary>
    Public Function Get様式名称(ByVal p1 As String) As String

        Select Case p1
            Case "7111"
                Return "様式一"
            Case "7113"
                Return "様式一の二"
            Case "7131"
                Return cListRecord.YOSHIKI_DAI2
            Case "7132"
                Return "様式二の二"
            Case "71R1"
                Return "様式二の三"
            Case "7143"
                Return "様式三"
            Case "7144"
                Return "様式三の二"
            Case "7155"
                Return "様式四"
            Case "7156"
                Return "様式四の二"
            Case "7157"
                Return "様式四の三"
            Case "7158"
                Return "様式四の四"
            Case "7171"
                Return "様式六"
            Case "7172"
                Return "様式六の二"
            Case "7173"
                Return "様式六の三"
            Case "7174"
                Return "様式六の四"
            Case "7175"
                Return "様式六の五"
            Case "7176"
                Return "様式六の六"
            Case "7177"
                Return "様式六の七"
            Case "8124"
                Return "様式七"
            Case "8125"
                Return "様式七の二"
            Case "8171"
                Return "様式七の三"
            Case "7183"
                Return "様式八"
            Case "7194", "7195"
                Return "様式九"
            Case "7196"
                Return "様式九の二"
            Case "8222"
                Return "様式十一"
            Case Else
                Return "不明"
        End Select
    End Function

    Public Sub print様式2_3_4_一覧表_DoPrint()

' --- 様式二（一般）用
        Dim i一覧表印刷_縦位置 As Integer
        Dim c印刷明細 As List(Of c印刷_Cell)
        Dim s交換情報識別番号 As String = ""
        Dim s保険者番号 As String = ""


        ' Element 0 is reserved for the grand totals across all users; detail rows begin at index
        ' 1.
        ReDim m給付明細_様式2_3_4_一覧List(0)
        Dim pd一覧List As New List(Of pc印刷データクラス)
        Dim i利用者ページ数 As Integer = 0
        '----------------------'
        ' ページ内容を作成する '
        '----------------------'

        For Each r As cListRiyosyaRecords In _MyList利用者毎_ソート(_MyList利用者毎)

            ' An ip exists before any record is read, so a user whose list has no "01" record
            ' still yields an entry, with only amounts filled in.
            Dim ip As New pc印刷データクラス
            For Each s As cRecord In r.ListOfRecord
                Select Case s._レコード種別コード
                    ' Record type "01" starts a fresh ip and fills the identifying fields that are
                    ' later copied onto every row of this user.
                    Case "01"
                        ip = New pc印刷データクラス
                        ip.請求年月 = s._サービス提供年月
                        ip.保険者番号 = s._証記載保険者番号
                        ip.被保険者番号 = s._被保険者番号
                        ip.氏名 = s._被保険者氏名
                        ip.氏名カナ = s._フリガナ

                        ip.保険給付率 = s.保険給付率
                        ip.公費情報識別グラフ = s.公費識別フラグ

                        ip.交換情報識別番号 = s._交換情報識別番号
                    Case サービス番号_11_訪問介護

                        ' Only the record with sequence number "99" supplies the 特定入所者サービス費
                        ' amounts; other records of this kind go to Continue For, which moves on
                        ' to the next record.
                        If "99" = s.特定入所レコード順次番号 Then    '99の時は別扱い
                            ip.特定入所者サービス費_保険請求額 = Val(s.保険分請求額合計)
                            ip.特定入所者サービス費_利用者負担額 = Val(s.利用者負担額合計)
                            ip.特定入所者サービス費_公費請求額 = Val(s.公費1_請求額) + Val(s.公費2_請求額) + Val(s.公費3_請求額)
                            ip.特定入所者サービス費_公費本人負担額 = Val(s.公費1_本人負担月額) + Val(s.公費2_本人負担月額) + Val(s.公費3_本人負担月額)
                        Else
                            Continue For
                        End If

                    ' Type "10" records are the only ones added to 集計行リスト, so each becomes one
                    ' printed row; Val turns each text amount into a number, giving 0 for
                    ' non-numeric text.
                    Case "10"
                        ip.特定診療と特別療養費分_保険請求額 = Val(s.保険分出来高医療費請求額)
                        ip.特定診療と特別療養費分_利用者負担額 = Val(s.保険分出来高医療費利用者負担額)
                        ip.特定診療と特別療養費分_公費請求額 = Val(s.公費1_保険分出来高医療費請求額) + Val(s.公費2_保険分出来高医療費請求額) + Val(s.公費3_保険分出来高医療費請求額)
                        ip.特定診療と特別療養費分_公費本人負担額 = Val(s.公費1_保険分出来高医療費利用者負担額) + Val(s.公費2_保険分出来高医療費利用者負担額) + Val(s.公費3_保険分出来高医療費利用者負担額)

                        ip.集計行リスト.Add(s)

                End Select
            Next

            ' Added once per user after all of their records are read, even if none were of type
            ' "10".
            pd一覧List.Add(ip)
        Next

        ' The order after sorting becomes the order of users in the printed list, and sorting
        ' 集計行リスト fixes the row order within each user.
        pd一覧List.Sort()
        For Each p As pc印刷データクラス In pd一覧List
            p.集計行リスト.Sort()
            For Each s As cRecord In p.集計行リスト
                p.合計_単位数点数 += s.保険_単位数合計
                p.保険請求額 += s.保険_請求額
                p.保険利用者負担額 += s.保険_利用者負担額
                p.公費請求額 += (s.公費1_請求額 + s.公費2_請求額 + s.公費3_請求額)
                p.公費本人負担額 += (s.公費1_本人負担額 + s.公費2_本人負担額 + s.公費3_本人負担額)
                p.合計_給付単位 += s.給付単位
            Next
            ' Example: 保険請求額 9000, 保険利用者負担額 1000 and no public-expense amounts give 利用者負担額 1000
            ' and 費用合計 10000.
            p.利用者負担額 += p.保険利用者負担額 + p.公費本人負担額
            p.費用合計 += p.保険請求額 + p.保険利用者負担額 + p.公費請求額 + p.公費本人負担額
            ' Only when the 医療分 option is on do the 特定診療 and 特定入所者 amounts enter the user's charge
            ' and total cost; otherwise they are kept but left out of both.
            If m共通情報.Is一覧印刷_医療分 Then
                p.利用者負担額 += p.特定診療と特別療養費分_利用者負担額 + p.特定診療と特別療養費分_公費本人負担額
                p.利用者負担額 += p.特定入所者サービス費_利用者負担額 + p.特定入所者サービス費_公費本人負担額
                p.費用合計 += p.特定診療と特別療養費分_保険請求額 + p.特定診療と特別療養費分_利用者負担額 + p.特定診療と特別療養費分_公費請求額 + p.特定診療と特別療養費分_公費本人負担額
                p.費用合計 += p.特定入所者サービス費_保険請求額 + p.特定入所者サービス費_利用者負担額 + p.特定入所者サービス費_公費請求額 + p.特定入所者サービス費_公費本人負担額

            End If


        Next

        '-------------------'
        ' ここまで集計作業 '
        '-------------------'
        i一覧表印刷_縦位置 = 1
        ' Sizes the array to hold element 0 plus the first detail row.
        ReDim Preserve m給付明細_様式2_3_4_一覧List(i一覧表印刷_縦位置)

        For Each p集計行 As pc印刷データクラス In pd一覧List
            ' Grand totals accumulate in element 0, which the footer later prints.
            With m給付明細_様式2_3_4_一覧List(0)

                .単位数 += p集計行.合計_単位数点数    ' 単位数
                .費用合計 += p集計行.費用合計         ' 費用の額
                .利用者負担額 += p集計行.利用者負担額 '利用者負担額
                .保険請求額 += p集計行.保険請求額
                .保険利用者負担額 += p集計行.保険利用者負担額 '利用者負担額
                .公費請求額 += p集計行.公費請求額
                .公費本人負担額 += p集計行.公費本人負担額
                .給付単位数 += p集計行.合計_給付単位
                .特定入所者サービス費_保険請求額 += p集計行.特定入所者サービス費_保険請求額
                .特定入所者サービス費_利用者負担額 += p集計行.特定入所者サービス費_利用者負担額
                .特定入所者サービス費_公費請求額 += p集計行.特定入所者サービス費_公費請求額
                .特定入所者サービス費_公費本人負担額 += p集計行.特定入所者サービス費_公費本人負担額
                .医療分_保険請求額 += p集計行.特定診療と特別療養費分_保険請求額
                .医療分_利用者負担額 += p集計行.特定診療と特別療養費分_利用者負担額
                .医療分_公費請求額 += p集計行.特定診療と特別療養費分_公費請求額
                .医療分_公費本人負担額 += p集計行.特定診療と特別療養費分_公費本人負担額


            End With
            ' i counts this user's rows so that the first of them can be located after the loop.
            Dim i As Integer = 0
            For Each r様式2_3_4_一覧 As cRecord In p集計行.集計行リスト

                ' Grows the array by one element per record, keeping the rows already written.
                ReDim Preserve m給付明細_様式2_3_4_一覧List(i一覧表印刷_縦位置)

                With m給付明細_様式2_3_4_一覧List(i一覧表印刷_縦位置)
                    ' Each row starts as a continuation row; the user's first row is flagged after
                    ' the loop.
                    .Is先頭行 = False
                    .交換情報識別番号 = p集計行.交換情報識別番号
                    .請求年月 = p集計行.請求年月
                    .保険者番号 = p集計行.保険者番号
                    .被保番号 = p集計行.被保険者番号
                    .氏名 = p集計行.氏名
                    .保険給付率 = p集計行.保険給付率   ' 給付率
                    ' User-level totals are copied to every row of the same user, and the fields
                    ' below come from the individual record.
                    .単位数 = p集計行.合計_単位数点数     ' 合計_単位数点数
                    .費用合計 = p集計行.費用合計
                    .利用者負担額 = p集計行.利用者負担額 '利用者負担額
                    .保険請求額 = p集計行.保険請求額
                    .保険利用者負担額 = p集計行.保険利用者負担額 '利用者負担額
                    .公費請求額 = p集計行.公費請求額
                    .公費本人負担額 = p集計行.公費本人負担額


                    .種類 = Mid(r様式2_3_4_一覧.サービス種類コード, 1, 2)   ' サービス種類
                    .日数 = r様式2_3_4_一覧.サービス実日数   ' サービス日数
                    .計画単位数 = r様式2_3_4_一覧.計画単位数_OR_外部利用型給付上限単位数   ' 計画単位数
                    .限度内単位数 = r様式2_3_4_一覧.限度額管理対象単位数_OR_外部利用型上限管理対象単位数
                    .限度外単位数 = r様式2_3_4_一覧.限度額管理対象外単位数_OR_外部利用型外単位数  ' 限度単位数
                    ' Out-of-limit units are also summed into element 0 for the footer.
                    m給付明細_様式2_3_4_一覧List(0).合計_限度額管理単位数_対象外 += r様式2_3_4_一覧.限度額管理対象外単位数_OR_外部利用型外単位数
                    .給付単位数 = r様式2_3_4_一覧.給付単位   ' 給付単位数
                    print様式2_一覧表Set公費単位数(i一覧表印刷_縦位置, p集計行, r様式2_3_4_一覧)

                    .単価 = r様式2_3_4_一覧.保険_単位数単価
                    ' The element is fresh from ReDim Preserve, so += here in effect sets the
                    ' user's amount, repeated on every row of that user.
                    .特定入所者サービス費_保険請求額 += p集計行.特定入所者サービス費_保険請求額 ' 一覧表
                    .特定入所者サービス費_利用者負担額 += p集計行.特定入所者サービス費_利用者負担額 ' 一覧表
                    .特定入所者サービス費_公費請求額 += p集計行.特定入所者サービス費_公費請求額 ' 一覧表
                    .特定入所者サービス費_公費本人負担額 += p集計行.特定入所者サービス費_公費本人負担額 ' 一覧表

                    .医療分_保険請求額 += p集計行.特定診療と特別療養費分_保険請求額
                    .医療分_利用者負担額 += p集計行.特定診療と特別療養費分_利用者負担額
                    .医療分_公費請求額 += p集計行.特定診療と特別療養費分_公費請求額
                    .医療分_公費本人負担額 += p集計行.特定診療と特別療養費分_公費本人負担額
                End With
                i一覧表印刷_縦位置 += 1
                i += 1
            Next
            ' Index 縦位置 - i is this user's first row. Example: a user with two records fills rows
            ' 1 and 2, leaving 縦位置 at 3 and i at 2, so row 1 is flagged. With no records i is 0,
            ' and if that index lies past the last element the check skips it.
            If m給付明細_様式2_3_4_一覧List.Length - 1 >= i一覧表印刷_縦位置 - i Then
                m給付明細_様式2_3_4_一覧List(i一覧表印刷_縦位置 - i).Is先頭行 = True
            End If
        Next

        print様式2_3_4_一覧表_JOB印刷(m給付明細_様式2_3_4_一覧List)

    End Sub

    Private Sub print様式2_一覧表Set公費単位数(i As Integer, pd As pc印刷データクラス, sd As cRecord)
        ' Public-expense units are the sum of the record's three public-expense unit totals.
        m給付明細_様式2_3_4_一覧List(i).公費単位数 = sd.公費1_単位数合計 + sd.公費2_単位数合計 + sd.公費3_単位数合計
    End Sub

    ''' <summary>
    ''' Emits one page per loop pass, each page as its own cell list.
    ''' </summary>
    Private Sub print様式2_3_4_一覧表_JOB印刷(ByVal p給付明細一覧() As Type様式2_3_4_一覧)
        '明細印刷 ・ここから
        Dim s先頭行 As String     ' 先頭行用
        '明細印刷 Seg1
        Dim i縦位置_改行 As Integer = 2750

        Dim i現在ページ As Integer = 1
        Dim i明細印刷_縦位置 As Integer = 1
        Dim i一覧印刷_縦位置 As Integer = 0
        Dim c印刷明細 As List(Of c印刷_Cell)

        Dim i縦位置 As Integer

        ' Starts at 1 because element 0 holds totals, not a row. This index changes only inside
        ' the Detail call, so the loop ends when Detail moves it past the upper bound.
        While i明細印刷_縦位置 <= UBound(p給付明細一覧)
            c印刷明細 = New List(Of c印刷_Cell)
            If m共通情報.Is一覧印刷_医療分 Then
                print様式3_4_一覧表_医療分含む_Header(c印刷明細, 年月, i現在ページ, i縦位置_改行)
            Else
                print様式2_3_4_一覧表_Header(c印刷明細, 年月, i現在ページ, i縦位置_改行)
            End If

            ' Detail printing on each page starts at vertical position 200.
            i縦位置 = 200

            If m共通情報.Is一覧印刷_医療分 Then
                print様式3_4_一覧表_医療分含む_Detail(c印刷明細, p給付明細一覧, i明細印刷_縦位置, i一覧印刷_縦位置, i縦位置_改行, i縦位置)
            Else
                print様式2_3_4_一覧表_Detail(c印刷明細, p給付明細一覧, i明細印刷_縦位置, i一覧印刷_縦位置, i縦位置_改行, i縦位置)
            End If

            ' The footer with element 0's grand totals is added only on the page where the rows
            ' run out, so it appears once, on the last page.
            If i明細印刷_縦位置 <= UBound(p給付明細一覧) Then
            Else
                If m共通情報.Is一覧印刷_医療分 Then
                    print様式3_4_一覧表_医療分含む_Footer(c印刷明細, i一覧印刷_縦位置, p給付明細一覧(0), i縦位置_改行, i縦位置)
                Else
                    print様式2_3_4_一覧表_Footer(c印刷明細, i一覧印刷_縦位置, p給付明細一覧(0), i縦位置_改行, i縦位置)
                End If
            End If

            ' Pages are appended in order, and the page number passed to the next header advances.
            m印刷処理.PrintDataListOfList.Add(c印刷明細) : i現在ページ += 1
        End While

    End Sub

End Class
