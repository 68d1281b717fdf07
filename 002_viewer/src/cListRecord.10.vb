' Builds print data for several claim-form variants, giving each user one or more pages. For each
' user in sorted order, it counts records by kind code and divides each count by that form's
' per-page row capacity; the largest ratio, rounded up, is the page count. Each page starts as a
' slot list: a header slot, then blank records for every section. The user's real records then
' overwrite the blanks in order. The page list is printed once, then again when 公費2 or 公費3 is set
' on the 01 record, with each page run through a fixed sequence of section routines that append
' cell lists to m印刷処理.PrintDataListOfList.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class cListRecord

    ''' <summary>
    ''' Works in three passes per user: size the pages, fill their slots with real records, then
    ''' print each page once per 公費 list. Reads 交換情報識別番号, 年月 and _MyList利用者毎 from the instance.
    ''' </summary>
    Public Sub Print様式2_3_4_5_6_7no3_8_9_DoPrint()
        ' endOfTop is handed to every section print routine in turn and is not reset here between
        ' pages.
        Dim endOfTop As Integer
        Dim 行数_明細 As Integer
        Dim 行数_特別療養費 As Integer
        Dim 行数_特定入所 As Integer
        Dim 行数_社福軽減 As Integer
        Dim 行数_緊急時施設療養 As Integer
        Dim 行数_集計 As Integer
        Dim i As Integer
        Dim IntPage As Integer

        ' stcPL is replaced by a new list for every printed page before the section routines fill
        ' it.
        Dim stcPL As New List(Of c印刷_Cell)
        Dim stcPLtempList As New List(Of c印刷_Cell)
        ' 役務コード has 11 elements and is passed as is to most section routines.
        Dim 役務コード(10) As Short
        ' Per-section arrays that are refilled for each printed page and handed to the section
        ' routines.
        Dim レコード_社福軽減() As cRecord
        Dim レコード_基本摘要() As cRecord
        Dim レコード_明細() As cRecord
        Dim レコード_住所地特例() As cRecord
        Dim レコード_集計() As cRecord
        Dim レコード_特定入所() As cRecord
        Dim レコード_特別療養費() As cRecord
        Dim レコード_緊急時施設療養() As cRecord

        Dim 被保険者情報 As cRecord = New cRecord
        ' 明細行 is one blank record placed in slot 0 of every page; only the first page's slot 0 is
        ' later replaced by the user's 01 record, so later pages all share this object there.
        Dim 明細行 As cRecord = New cRecord
        Dim rec基本摘要 As cRecord = New cRecord
        Dim rec緊急時施設療養 As cRecord = New cRecord
        Dim rec特別療養費 As cRecord = New cRecord
        Dim rec住所地特例 As cRecord = New cRecord
        Dim rec明細 As cRecord
        Dim rec集計 As cRecord
        Dim rec特定入所 As cRecord
        Dim rec社福軽減 As cRecord
        ' Capacities default to 0; a section the chosen form does not set gets no slots on any
        ' page.
        Dim 行数_基本摘要 As Integer = 0
        Dim 行数_住所地特例 As Integer = 0

        Dim listOfRecord利用者毎_複数ページ As List(Of cListRiyosyaRecords)

        ' Picks per-page row capacities from the exchange-information code. If the code matches no
        ' branch, every capacity stays 0.
        If 交換情報識別番号 = num識別番号.様式二 OrElse 交換情報識別番号 = num識別番号.様式二の二 OrElse 交換情報識別番号 = num識別番号.様式二の三 Then
            行数_明細 = 10
            行数_住所地特例 = 3
            行数_集計 = 4
            行数_特定入所 = 0
            行数_社福軽減 = 3

        ElseIf 交換情報識別番号 = num識別番号.様式三 OrElse 交換情報識別番号 = num識別番号.様式三の二 Then
            行数_明細 = 10
            行数_集計 = 1
            行数_社福軽減 = 1
            行数_特定入所 = 4

        ElseIf 交換情報識別番号 = num識別番号.様式四 OrElse 交換情報識別番号 = num識別番号.様式四の二 Then
            行数_明細 = 4
            行数_緊急時施設療養 = 1
            行数_集計 = 1
            行数_特定入所 = 2
            行数_特別療養費 = 2

        ElseIf 交換情報識別番号 = num識別番号.様式四の三 OrElse
                交換情報識別番号 = num識別番号.様式四の四 Then
            行数_基本摘要 = 1

            行数_明細 = 4
            行数_緊急時施設療養 = 1
            行数_集計 = 1
            行数_特定入所 = 2
            行数_特別療養費 = 2

        ElseIf 交換情報識別番号 = num識別番号.様式六 OrElse 交換情報識別番号 = num識別番号.様式六の二 Then
            行数_明細 = 11
            行数_集計 = 1
            行数_社福軽減 = 0
            行数_特定入所 = 1

        ElseIf 交換情報識別番号 = num識別番号.様式六の三 OrElse 交換情報識別番号 = num識別番号.様式六の四 Then
            行数_明細 = 11
            行数_集計 = 1
            行数_社福軽減 = 0
            行数_特定入所 = 1

        ElseIf 交換情報識別番号 = num識別番号.様式六の五 OrElse 交換情報識別番号 = num識別番号.様式六の六 Then
            行数_明細 = 10
            行数_集計 = 1
            行数_社福軽減 = 0
            行数_特定入所 = 1

        ElseIf 交換情報識別番号 = num識別番号.様式六の七 Then
            行数_明細 = 10
            行数_集計 = 1

        ElseIf 交換情報識別番号 = num識別番号.様式七の三 Then
            行数_明細 = 10
            行数_住所地特例 = 3
            行数_集計 = 1
            行数_特定入所 = 0
            行数_社福軽減 = 0

        ElseIf 交換情報識別番号 = num識別番号.様式八 Then
            行数_明細 = 10
            行数_集計 = 1
            行数_社福軽減 = 2
            行数_特定入所 = 4

        ElseIf 交換情報識別番号 = num識別番号.様式九 OrElse
            交換情報識別番号 = num識別番号.様式九_平成24年以降 Then
            行数_明細 = 4
            行数_集計 = 1
            行数_緊急時施設療養 = 1
            行数_社福軽減 = 0
            行数_特定入所 = 2
            行数_特別療養費 = 2

        ElseIf 交換情報識別番号 = num識別番号.様式九の二 Then
            行数_基本摘要 = 2

            行数_明細 = 4
            行数_集計 = 1
            行数_緊急時施設療養 = 1
            行数_社福軽減 = 0
            行数_特定入所 = 2
            行数_特別療養費 = 2

        End If

        ' ReDim takes an upper bound, so each array starts with capacity + 1 empty elements; the
        ' print pass resizes them again per page.
        ReDim レコード_基本摘要(行数_基本摘要)
        ReDim レコード_明細(行数_明細)
        ReDim レコード_緊急時施設療養(行数_緊急時施設療養)
        ReDim レコード_集計(行数_集計)
        ReDim レコード_社福軽減(行数_社福軽減)
        ReDim レコード_特定入所(行数_特定入所)
        ReDim レコード_特別療養費(行数_特別療養費)
        ReDim レコード_住所地特例(行数_住所地特例)

        Dim stc被保険者情報_出力 As cRecord = New cRecord
        Dim page別lisy利用者 As New cListRiyosyaRecords(Nothing)
        ' Users are visited in the order returned by _MyList利用者毎_ソート; everything below runs once
        ' per user.
        For Each 利用者 In _MyList利用者毎_ソート(_MyList利用者毎)
            ReDim レコード_緊急時施設療養(行数_緊急時施設療養)
            listOfRecord利用者毎_複数ページ = New List(Of cListRiyosyaRecords)

            ' First pass: these counters tally the user's records per kind so the page count can
            ' be derived.
            Dim 行数_基本摘要実 As Integer = 0
            Dim 行数_明細実 As Integer = 0
            Dim 行数_集計実 As Integer = 0
            Dim 行数_特定入所実 As Integer = 0
            Dim 行数_社福軽減実 As Integer = 0
            Dim 行数_特別療養費実 As Integer = 0
            Dim 行数_住所地特例実 As Integer = 0
            Dim 行数_緊急時施設療養実 As Integer

            Dim 合計行数_基本摘要 As Double = 0
            Dim 合計行数_明細 As Double = 0
            Dim 合計行数_集計 As Double = 0
            Dim 合計行数_特定入所 As Double = 0
            Dim 合計行数_社福軽減 As Double = 0
            Dim 合計行数_特別療養費 As Double = 0
            Dim 合計行数_住所地特例 As Double = 0

            Dim 最大行数 As Double = 0

            For Each レコード In 利用者.ListOfRecord

                Select Case レコード._レコード種別コード
                    Case "02"
                        行数_明細実 = 行数_明細実 + 1
                    Case "10"
                        行数_集計実 = 行数_集計実 + 1
                    Case サービス番号_11_訪問介護
                        行数_特定入所実 = 行数_特定入所実 + 1
                    Case "04"
                        行数_特別療養費実 = 行数_特別療養費実 + 1
                    ' 12 records count toward pagination only for the 様式二 family; for other forms
                    ' they are placed later without affecting the page count.
                    Case "12"
                        If 交換情報識別番号 = num識別番号.様式二 OrElse 交換情報識別番号 = num識別番号.様式二の二 OrElse 交換情報識別番号 = num識別番号.様式二の三 Then
                            行数_社福軽減実 = 行数_社福軽減実 + 1
                        End If
                    Case constレコード種別コード_明細_住所地特例
                        行数_住所地特例実 = 行数_住所地特例実 + 1
                End Select
            Next

            ' Ratio of actual rows to page capacity per section. Integer / Integer yields a
            ' Double, so 23 明細 records against capacity 10 give 2.3. A section with capacity 0 and
            ' no records gives 0/0 = NaN, which never compares greater in the max loop. 介護対象者人数 is
            ' 0, so the 明細 divisor is just 行数_明細.
            Dim 介護対象者人数 As Integer = 0

            合計行数_基本摘要 = 行数_基本摘要実 / 行数_基本摘要
            合計行数_明細 = 行数_明細実 / (行数_明細 + 介護対象者人数)
            合計行数_集計 = 行数_集計実 / 行数_集計
            合計行数_特定入所 = 行数_特定入所実 / 行数_特定入所
            合計行数_特別療養費 = 行数_特別療養費実 / 行数_特別療養費
            合計行数_住所地特例 = 行数_住所地特例実 / 行数_住所地特例

            If 交換情報識別番号 = num識別番号.様式二 OrElse 交換情報識別番号 = num識別番号.様式二の二 OrElse 交換情報識別番号 = num識別番号.様式二の三 Then
                合計行数_社福軽減 = 行数_社福軽減実 / 行数_社福軽減
            End If

            ' 緊急時施設療養 is not in this list, so it never drives the page count; 合計行数_社福軽減 stays 0
            ' outside the 様式二 family.
            Dim listOf最大行数() As Double = {合計行数_基本摘要, 合計行数_明細, 合計行数_集計, 合計行数_特定入所, 合計行数_特別療養費, 合計行数_住所地特例, 合計行数_社福軽減}

            For Each value In listOf最大行数
                If value > 最大行数 Then 最大行数 = value
            Next

            ' A user with no counted records still gets one page.
            If 0 = 最大行数 Then
                最大行数 = 1
            End If

            listOfRecord利用者毎_複数ページ = New List(Of cListRiyosyaRecords)

            ' Ceiling turns the largest ratio into a page count. With 様式二, 23 明細 (2.3), 2 住所地特例 of
            ' 3 (0.67) and 1 集計 of 4 (0.25), the maximum 2.3 gives 3 pages. Each page is
            ' pre-filled with blank records carrying only their kind code, so every page holds
            ' exactly the capacity's rows per section.
            For IntPage = 1 To CInt(Math.Ceiling(最大行数))
                page別lisy利用者 = New cListRiyosyaRecords(Nothing)
                ' Slot 0 is the header slot. The sections follow in the order 基本摘要, 明細, 緊急時施設療養,
                ' 特別療養費, 集計, 特定入所, 社福軽減, 住所地特例, and the slot arithmetic in the next pass depends
                ' on this order.
                page別lisy利用者.ListOfRecord.Add(明細行)
                listOfRecord利用者毎_複数ページ.Add(page別lisy利用者)

                For i = 1 To 行数_基本摘要
                    rec基本摘要 = New cRecord
                    rec基本摘要._レコード種別コード = "16"
                    page別lisy利用者.ListOfRecord.Add(rec基本摘要)
                Next
                For i = 1 To 行数_明細
                    rec明細 = New cRecord
                    rec明細._レコード種別コード = "02"
                    page別lisy利用者.ListOfRecord.Add(rec明細)
                Next
                For i = 1 To 行数_緊急時施設療養
                    rec緊急時施設療養 = New cRecord
                    ' Blank emergency-care rows get code 13 or 03 depending on 年月; the fill pass
                    ' accepts either code.
                    If Is平成24年以降(年月) Then
                        '平成２４年４月以降
                        rec緊急時施設療養._レコード種別コード = "13"
                    Else
                        '平成２４年３月以前
                        rec緊急時施設療養._レコード種別コード = "03"
                    End If
                    page別lisy利用者.ListOfRecord.Add(rec緊急時施設療養)
                Next
                For i = 1 To 行数_特別療養費
                    rec特別療養費 = New cRecord
                    rec特別療養費._レコード種別コード = "04"
                    page別lisy利用者.ListOfRecord.Add(rec特別療養費)
                Next
                For i = 1 To 行数_集計
                    rec集計 = New cRecord
                    rec集計._レコード種別コード = "10"
                    page別lisy利用者.ListOfRecord.Add(rec集計)
                Next
                For i = 1 To 行数_特定入所
                    rec特定入所 = New cRecord
                    rec特定入所._レコード種別コード = サービス番号_11_訪問介護
                    page別lisy利用者.ListOfRecord.Add(rec特定入所)
                Next
                For i = 1 To 行数_社福軽減
                    rec社福軽減 = New cRecord
                    rec社福軽減._レコード種別コード = "12"
                    page別lisy利用者.ListOfRecord.Add(rec社福軽減)
                Next
                For i = 1 To 行数_住所地特例
                    rec住所地特例 = New cRecord
                    rec住所地特例._レコード種別コード = constレコード種別コード_明細_住所地特例
                    page別lisy利用者.ListOfRecord.Add(rec住所地特例)
                Next
            Next
            ' Debug.Print calls are compiled only in debug builds and do not change the output.
            For Each 明細行_ In listOfRecord利用者毎_複数ページ
                For Each 要素_ In 明細行_.ListOfRecord
                    System.Diagnostics.Debug.Print(要素_.ToString)
                Next
            Next
            ' Second pass: each *実 counter is now a 1-based slot offset inside its section on the
            ' current page, and each loop* variable is the index of the page being filled for that
            ' section.
            IntPage = 0
            i = 0
            行数_基本摘要実 = 1
            行数_明細実 = 1
            行数_集計実 = 1
            行数_社福軽減実 = 1
            行数_特定入所実 = 1
            行数_緊急時施設療養実 = 1
            行数_特別療養費実 = 1
            行数_住所地特例実 = 1

            Dim loop基本摘要 As Integer = 0
            Dim loop明細 As Integer = 0
            Dim loop集計 As Integer = 0
            Dim loop特定入所 As Integer = 0
            Dim loop特別療養費 As Integer = 0
            Dim loop住所地特例 As Integer = 0
            Dim loop社福軽減 As Integer = 0

            ' Blank by default; replaced when a record with sequence number 99 is found, then
            ' passed to the 特別療養費 and 特定入所 routines for every page.
            Dim rec法第６２条 As cRecord = New cRecord
            Dim rec実績管理 As cRecord = New cRecord

            Debug.Print("---------------")
            ' Records are walked in their stored order; the order within each kind decides the
            ' page and slot each one lands on.
            For Each レコード In 利用者.ListOfRecord

                Select Case レコード._レコード種別コード
                    Case "01"
                        ' Only the first page's header slot receives the 01 record.
                        listOfRecord利用者毎_複数ページ(0).ListOfRecord(0) = レコード
                        stc被保険者情報_出力 = レコード
                    Case "16"
                        ' When the offset reaches capacity + 1, filling moves to the next page and
                        ' restarts at offset 1.
                        If 行数_基本摘要 + 1 = 行数_基本摘要実 Then
                            loop基本摘要 = loop基本摘要 + 1
                            行数_基本摘要実 = 1
                        End If
                        listOfRecord利用者毎_複数ページ(loop基本摘要).ListOfRecord(0 + 行数_基本摘要実) = レコード
                        行数_基本摘要実 = 行数_基本摘要実 + 1
                    Case "02"
                        ' With capacity 10 and no 基本摘要 rows, records 1 to 10 land in slots 1 to 10
                        ' of page 0. The 11th finds offset 11 = 10 + 1, moves to page 1 and goes
                        ' to slot 1 there.
                        If 行数_明細 + (1 + 介護対象者人数) = 行数_明細実 Then
                            loop明細 = loop明細 + 1
                            行数_明細実 = 1
                        End If
                        listOfRecord利用者毎_複数ページ(loop明細).ListOfRecord(行数_基本摘要 + 行数_明細実) = レコード
                        行数_明細実 = 行数_明細実 + 1
                    Case "03", "13"
                        If 行数_緊急時施設療養 + 1 = 行数_緊急時施設療養実 Then
                            i = i + 1
                            行数_緊急時施設療養実 = 1
                        End If
                        ' Emergency-care records are always written to the first page.
                        listOfRecord利用者毎_複数ページ(0).ListOfRecord(行数_基本摘要 + 行数_明細 + 行数_緊急時施設療養実) = レコード
                        行数_緊急時施設療養実 = 行数_緊急時施設療養実 + 1
                    Case "04"
                        ' A 99 record is kept as rec実績管理 and is also placed in a slot like any
                        ' other 04 record; if several exist, the last one is kept.
                        If レコード.特別療養費レコード順次番号 = "99" Then rec実績管理 = レコード

                        If 行数_特別療養費 + 1 = 行数_特別療養費実 Then
                            loop特別療養費 = loop特別療養費 + 1
                            行数_特別療養費実 = 1
                        End If
                        ' Slot = 基本摘要 + 明細 + offset + 1; the + 1 steps past the single 緊急時施設療養
                        ' slot that every form with 特別療養費 capacity reserves.
                        listOfRecord利用者毎_複数ページ(loop特別療養費).ListOfRecord(行数_基本摘要 + 行数_明細 + 行数_特別療養費実 + 1) = レコード
                        行数_特別療養費実 = 行数_特別療養費実 + 1
                    Case "10"
                        If 行数_集計 + 1 = 行数_集計実 Then
                            loop集計 = loop集計 + 1
                            行数_集計実 = 1
                        End If
                        ' Each later section's slot is the sum of all earlier section capacities
                        ' plus its own offset, matching the order in which the blanks were added.
                        listOfRecord利用者毎_複数ページ(loop集計).ListOfRecord(行数_基本摘要 + 行数_明細 + 行数_緊急時施設療養 + 行数_特別療養費 + 行数_集計実) = レコード
                        行数_集計実 = 行数_集計実 + 1
                    Case サービス番号_11_訪問介護
                        If レコード.特定入所レコード順次番号 = "99" Then rec法第６２条 = レコード

                        If 行数_特定入所 + 1 = 行数_特定入所実 Then
                            loop特定入所 = loop特定入所 + 1
                            行数_特定入所実 = 1
                        End If
                        listOfRecord利用者毎_複数ページ(loop特定入所).ListOfRecord(行数_基本摘要 + 行数_明細 + 行数_緊急時施設療養 + 行数_特別療養費 + 行数_集計 + 行数_特定入所実) = レコード
                        行数_特定入所実 = 行数_特定入所実 + 1
                    Case "12"
                        ' For 7131, 7132 and 71R1, the 12 rows paginate like the other sections;
                        ' for every other code they are written to the first page only.
                        Select Case 交換情報識別番号
                            Case "7131", "7132", "71R1"
                                If 行数_社福軽減 + 1 = 行数_社福軽減実 Then
                                    loop社福軽減 = loop社福軽減 + 1
                                    行数_社福軽減実 = 1
                                End If
                                listOfRecord利用者毎_複数ページ(loop社福軽減).ListOfRecord(行数_基本摘要 + 行数_明細 + 行数_緊急時施設療養 + 行数_特別療養費 + 行数_集計 + 行数_特定入所 + 0 + 行数_社福軽減実) = レコード
                                行数_社福軽減実 = 行数_社福軽減実 + 1
                            Case Else
                                If 行数_社福軽減 + 1 = 行数_社福軽減実 Then
                                    i = i + 1
                                    行数_社福軽減実 = 1
                                End If
                                listOfRecord利用者毎_複数ページ(0).ListOfRecord(行数_基本摘要 + 行数_明細 + 行数_緊急時施設療養 + 行数_特別療養費 + 行数_集計 + 行数_特定入所 + 0 + 行数_社福軽減実) = レコード
                                行数_社福軽減実 = 行数_社福軽減実 + 1

                        End Select
                    Case constレコード種別コード_明細_住所地特例

                        If 行数_住所地特例 + 1 = 行数_住所地特例実 Then
                            loop住所地特例 = loop住所地特例 + 1
                            行数_住所地特例実 = 1
                        End If
                        listOfRecord利用者毎_複数ページ(loop住所地特例).ListOfRecord(行数_基本摘要 + 行数_明細 + 行数_緊急時施設療養 + 行数_社福軽減 + 行数_特定入所 + 行数_特別療養費 + 行数_集計 + 行数_住所地特例実) = レコード
                        行数_住所地特例実 = 行数_住所地特例実 + 1

                End Select

            Next

            Dim list要支援01 = New List(Of cListRiyosyaRecords)
            Dim list要支援02 = New List(Of cListRiyosyaRecords)
            For Each 複数ページ In listOfRecord利用者毎_複数ページ
                For Each row In 複数ページ.ListOfRecord
                    Select Case row._レコード種別コード
                        Case "01"
                            ' Not binds looser than =, so this tests that both 公費2 numbers are
                            ' non-empty; a Nothing string compares equal to "" in VB. When true,
                            ' list要支援01 refers to the same page list, so those pages are printed
                            ' again; 公費3 works the same way for list要支援02.
                            If Not row.公費2_受給者番号 = "" And Not row.公費2_負担者番号 = "" Then list要支援01 = listOfRecord利用者毎_複数ページ
                            If Not row.公費3_受給者番号 = "" And Not row.公費3_負担者番号 = "" Then list要支援02 = listOfRecord利用者毎_複数ページ
                    End Select
                Next
            Next


            ' Up to three passes over the same pages (main, 公費2, 公費3); lists left empty are
            ' skipped.
            Dim list公費複数ページ As List(Of cListRiyosyaRecords)() = {listOfRecord利用者毎_複数ページ, list要支援01, list要支援02}

            Dim insurencekind As Integer = 1
            ' Total sheets across all passes for the sheet count: 2 pages with 公費2 set but not 公費3
            ' gives 2 + 2 + 0 = 4.
            Dim 最大要介護数 As Integer = 0
            For Each listOfRecord利用者毎_最大ページ数を求める In list公費複数ページ
                最大要介護数 = 最大要介護数 + listOfRecord利用者毎_最大ページ数を求める.Count
            Next

            ' ページ通番 counts sheets across all passes for this user, so in that example it runs 1 to
            ' 4.
            Dim ページ通番 As Integer = 0
            For Each riyosyaRecords In listOfRecord利用者毎_複数ページ
                For Each pageRecord In riyosyaRecords.ListOfRecord
                    Debug.Print(pageRecord.ToString)
                Next
            Next

            For Each 公費ページ In list公費複数ページ  '公費処理ＬＯＯＰ
                If 公費ページ.Count = 0 Then Continue For

                ' 1-based page position within the current pass; position 1 marks a first page.
                Dim listOfインデックス As Integer = 0
                For Each ページ In 公費ページ
                    listOfインデックス = listOfインデックス + 1

                    ページ通番 = ページ通番 + 1

                    Dim インデックス明細 As Integer = 0
                    Dim インデックス集計 As Integer = 0
                    Dim インデックス社福軽減 As Integer = 0
                    Dim インデックス特定入所 As Integer = 0
                    Dim インデックス住所地特例 As Integer = 0
                    Dim インデックス特別療養費 As Integer = 0
                    Dim インデックス緊急時施設療養 As Integer = 0
                    Dim インデックス基本摘要 As Integer = 0

                    ' Copies this page's slots into the section arrays. ReDim Preserve with the
                    ' running index first shrinks each array to one element and then grows it, so
                    ' afterwards each array holds exactly that section's rows from this page. A
                    ' section with capacity 0 is not touched and keeps its earlier contents.
                    For Each レコード In ページ.ListOfRecord
                        Select Case レコード._レコード種別コード

                            ' On later pages the header slot holds 明細行, so 被保険者情報 keeps the first
                            ' page's 01 record unless 明細行 carries code 01.
                            Case "01"   '被保険者情報
                                被保険者情報 = レコード

                            Case "16"
                                ReDim Preserve レコード_基本摘要(インデックス基本摘要)
                                レコード_基本摘要(インデックス基本摘要) = レコード
                                インデックス基本摘要 = インデックス基本摘要 + 1

                            Case "02"
                                ReDim Preserve レコード_明細(インデックス明細)
                                レコード_明細(インデックス明細) = レコード
                                インデックス明細 = インデックス明細 + 1

                            Case "03", "13"
                                ReDim Preserve レコード_緊急時施設療養(インデックス緊急時施設療養)
                                レコード_緊急時施設療養(インデックス緊急時施設療養) = レコード
                                インデックス緊急時施設療養 = インデックス緊急時施設療養 + 1

                            Case "04"
                                ReDim Preserve レコード_特別療養費(インデックス特別療養費)
                                レコード_特別療養費(インデックス特別療養費) = レコード
                                インデックス特別療養費 = インデックス特別療養費 + 1

                            Case "10"
                                ReDim Preserve レコード_集計(インデックス集計)
                                レコード_集計(インデックス集計) = レコード
                                インデックス集計 = インデックス集計 + 1

                            Case サービス番号_11_訪問介護
                                ReDim Preserve レコード_特定入所(インデックス特定入所)
                                レコード_特定入所(インデックス特定入所) = レコード
                                インデックス特定入所 = インデックス特定入所 + 1

                            Case "12"
                                ReDim Preserve レコード_社福軽減(インデックス社福軽減)
                                レコード_社福軽減(インデックス社福軽減) = レコード
                                インデックス社福軽減 = インデックス社福軽減 + 1

                            Case constレコード種別コード_明細_住所地特例
                                ReDim Preserve レコード_住所地特例(インデックス住所地特例)
                                レコード_住所地特例(インデックス住所地特例) = レコード
                                インデックス住所地特例 = インデックス住所地特例 + 1

                        End Select
                    Next

                    ' insurencekind starts at 1 and rises after each non-empty pass. Value 1 sets
                    ' 公費_1 only when both 公費1 numbers are present, otherwise 公費なし; values 2 and 3
                    ' set 公費_2 and 公費_3.
                    Select Case insurencekind
                        Case 1
                            If Not 被保険者情報.公費1_受給者番号 = "" And Not 被保険者情報.公費1_負担者番号 = "" Then
                                被保険者情報.公費識別フラグ = en公費識別フラグ.公費_1
                            Else
                                被保険者情報.公費識別フラグ = en公費識別フラグ.公費なし
                            End If
                        Case 2
                            被保険者情報.公費識別フラグ = en公費識別フラグ.公費_2
                        Case 3
                            被保険者情報.公費識別フラグ = en公費識別フラグ.公費_3
                    End Select

                    ' These flags are written onto the 01 record just before the print routines
                    ' read it. IsOnlyA3A4A7A8 is true when the user has at least one 02/14 record
                    ' with isA3A4A7A8 true and none with it false.
                    If listOfインデックス > 1 Then
                        被保険者情報.Is2ページ目以降 = True
                    Else
                        被保険者情報.Is2ページ目以降 = False
                    End If

                    被保険者情報.IsOnlyA3A4A7A8 = 利用者.ListOfRecord.Where(AddressOf IsA3A4A7A8明細).Count > 0 And
                        利用者.ListOfRecord.Where(AddressOf IsA3A4A7A8以外明細).Count = 0

                    '一人のデータを印刷するためのデータ作成（複数のデータから１つの印刷データの作成）
                    stcPL = New List(Of c印刷_Cell)

                    ' Section routines run in a fixed order on the same stcPL and endOfTop; which
                    ' optional sections run depends on 交換情報識別番号.
                    print様式2_3_4_5_6_7no3_8_9_基本情報(stcPL, 被保険者情報, endOfTop)   '共通

                    Select Case 交換情報識別番号
                        Case "7171", "7172", "7173", "7174", "7183", "7194", "7195", "7196"
                            print様式6_8_9_基本情報_入居年月日(stcPL, 被保険者情報, endOfTop)
                        Case Else
                    End Select

                    Select Case 交換情報識別番号
                        Case "7131", "7132", "71R1"
                            print様式2_サービス計画_サービス開始年月日(stcPL, 被保険者情報, endOfTop)
                        Case "7143", "7144", "7155", "7156", "7157", "7158", "7175", "7176", "7177"
                            print様式3_4_支援事業者_入退所情報(stcPL, 被保険者情報, レコード_集計(0), endOfTop)
                        Case Else
                    End Select

                    Select Case 交換情報識別番号
                        Case "7157", "7158", "7196"
                            print様式4_9_基本摘要情報欄(stcPL, レコード_基本摘要, endOfTop)
                    End Select

                    print様式2_3_4_5_6_7no3_8_9_給付費明細欄(stcPL, 役務コード, 被保険者情報, レコード_明細, endOfTop)   '共通

                    Select Case 交換情報識別番号
                        Case "7131", "7132", "71R1", "8171"
                            print様式2_7no3_給付費明細欄_住所地特例対象者(stcPL, 役務コード, 被保険者情報, レコード_住所地特例, endOfTop)
                    End Select

                    ' 様式九_平成24年以降 prints the 所定疾患施設療養費 section in place of 緊急時施設療養費; both receive
                    ' the same array, and 特別療養費 follows for every form in this test.
                    If 交換情報識別番号 = num識別番号.様式九 Or 交換情報識別番号 = num識別番号.様式九_平成24年以降 Or 交換情報識別番号 = num識別番号.様式九の二 Or
                        交換情報識別番号 = num識別番号.様式四 Or 交換情報識別番号 = num識別番号.様式四の二 Or 交換情報識別番号 = num識別番号.様式四の三 Or 交換情報識別番号 = num識別番号.様式四の四 Then
                        If 交換情報識別番号 = num識別番号.様式九_平成24年以降 Then
                            Print様式9_所定疾患施設療養費(stcPL, レコード_緊急時施設療養, endOfTop, ページ通番)
                        Else
                            Print様式4_緊急時施設療養費(stcPL, レコード_緊急時施設療養, endOfTop, ページ通番)
                        End If
                        Print様式4_9_特別療養費(stcPL, 役務コード, 被保険者情報, レコード_特別療養費,
                                              endOfTop, rec実績管理, ページ通番)
                    End If

                    Select Case 交換情報識別番号
                        Case "7131", "7132", "71R1"
                            Print様式2_請求額集計欄(stcPL, 役務コード, レコード_集計, 被保険者情報, endOfTop)
                        Case "8171"
                            Print様式7の3_請求額集計欄(stcPL, 役務コード, レコード_集計, 被保険者情報, endOfTop)
                        Case Else
                            ' Forms outside the listed codes pass only the first 集計 slot plus the
                            ' 特定入所 rows.
                            Print様式3_4_5_6_8_9_請求額集計欄(stcPL, 役務コード, 被保険者情報, レコード_集計(0),
                                                          レコード_特定入所, endOfTop)
                    End Select

                    Select Case 交換情報識別番号
                        Case "7143", "7144",
                                      "7155", "7156",
                                      "7157", "7158",
                                      "7183",
                                      "7194", "7195", "7196"
                            Print様式3_4_8_9_特定入所者介護サービス費(stcPL, 役務コード, 被保険者情報, レコード_集計(0),
                                                                  レコード_特定入所, endOfTop, rec法第６２条, ページ通番)

                    End Select

                    Select Case 交換情報識別番号
                        Case "7131", "7132", "71R1", "7143", "7144", "7183"
                            Print様式2_3_8_社会福祉法人軽減額(stcPL, 役務コード, レコード_社福軽減, 被保険者情報, endOfTop)
                    End Select

                    ' The sheet count uses the running sheet number and the total from all passes.
                    print様式2_3_4_5_6_7no3_8_9_枚数(stcPL, endOfTop, ページ通番, 最大要介護数)

                    ' Each page's cell list becomes one entry of the print data.
                    m印刷処理.PrintDataListOfList.Add(stcPL)

                    ' Count right after Add is the 1-based position of this page, so the user list
                    ' points at the first page of each pass.
                    If 被保険者情報.Is2ページ目以降 = False Then
                        '２ページ目以降は利用者リストに入れない。
                        Make利用者リスト(被保険者情報, m印刷処理.PrintDataListOfList.Count)
                    End If
                Next

                '公費処理のLOOP中なので判別するため
                insurencekind = insurencekind + 1
            Next

            '利用者ごとのページリストをクリアする。
            listOfRecord利用者毎_複数ページ.Clear()
        Next
    End Sub

    ''' <summary>A detail record (02, or 14 under 住所地特例) of a 総合事業 独自定率/定額 service (A3, A4, A7, A8).</summary>
    Private Function IsA3A4A7A8明細(ByVal r As cRecord) As Boolean
        ' The caller joins both helpers with And, not AndAlso, so both Where counts are always
        ' evaluated.
        Return (r._レコード種別コード = "02" OrElse r._レコード種別コード = "14") AndAlso r.isA3A4A7A8
    End Function

    ''' <summary>A detail record (02 or 14) of any other service type.</summary>
    Private Function IsA3A4A7A8以外明細(ByVal r As cRecord) As Boolean
        ' Any 02/14 record matched here makes IsOnlyA3A4A7A8 false for the whole user.
        Return (r._レコード種別コード = "02" OrElse r._レコード種別コード = "14") AndAlso Not r.isA3A4A7A8
    End Function

End Class
