' Builds the care-service results summary report. It reads the monthly result records for the
' chosen period and tallies them into one i集計データ row per target month and service code, and per
' insurer when that option is on. Each row that has users is then laid out as a page of c印刷_Cell
' items in m印刷処理.PrintDataListOfList. The caller assigns the Shared fields (start month, month
' count, service flags, per-insurer and continuous-print switches) before calling Exec実績集計印刷. That
' method runs every step in order: build fresh rows, load and filter records, accumulate counts,
' derive totals and percentages, then lay out the pages. Private helpers add one record at a time
' into a row's counters, and two layout methods, chosen by service code, turn a finished row into
' cells.
Imports System.Linq
Imports FCLib

''' <summary>
''' Every report input is a Shared field, so a run reads whatever the last caller assigned.
''' SumTimeSpan and the label arrays belong to the instance.
''' </summary>
Public Class c印刷_実績集計印刷
    Inherits cデータ_基本
    ''' <summary>
    ''' First month of the period. Its year and month seed the month list and the SQL end date,
    ''' while the SQL start bound uses the value exactly as stored.
    ''' </summary>
    Public Shared 集計開始年月 As Date
    ''' <summary>
    ''' Number of months. The SQL date range always spans this many months. The month list only does
    ''' so when Is連続して印刷 is True; otherwise one set of rows keyed to the start month collects the
    ''' whole range.
    ''' </summary>
    Public Shared 期間数 As Integer
    Public Shared 印刷日付 As Date = Nothing

    ''' <summary>
    ''' Each flag that is listed in Is印刷対象 inside Exec実績集計印刷 selects, by position, the service code
    ''' at the same index of サービス種類名.
    ''' </summary>
    Public Shared Is訪問介護 As Boolean = False
    Public Shared Is訪問入浴 As Boolean = False
    Public Shared Is訪問看護 As Boolean = False
    Public Shared Is訪問リハビリ As Boolean = False
    Public Shared Is通所介護 As Boolean = False
    Public Shared Is通所リハビリ As Boolean = False
    Public Shared Is福祉用具貸与 As Boolean = False
    Public Shared Is居宅療養管理指導 As Boolean = False
    Public Shared Is短期入所生活介護 As Boolean = False
    Public Shared Is認知症対応型通所介護 As Boolean = False
    Public Shared Is小規模多機能 As Boolean = False
    Public Shared Is保険外サービス As Boolean = False
    Public Shared Is定期巡回 As Boolean = False
    Public Shared Is複合型サービス As Boolean = False

    ''' <summary>
    ''' Pairs with code 78, the last entry of both parallel arrays in Exec実績集計印刷.
    ''' </summary>
    Public Shared Is地域密着型通所介護 As Boolean = False

    ''' <summary>
    ''' In this class the flag only switches on the printed note saying invalid users were not
    ''' counted, under the insurer line of each page.
    ''' </summary>
    Public Shared Is無効検索 As Boolean
    ''' <summary>
    ''' When True, one row is built per valid insurer for each month and code. A record then counts
    ''' only toward the row whose insurer number equals its user's insurer at the record's start
    ''' date.
    ''' </summary>
    Public Shared Is保険者毎 As Boolean
    Public Shared mソート種類 As Integer
    ''' <summary>
    ''' When True, each month gets its own rows and a record counts only toward rows of its start
    ''' month. When False, a single start-month row set totals the whole period and page headers
    ''' show the month range.
    ''' </summary>
    Public Shared Is連続して印刷 As Boolean


    ''' <summary>
    ''' Running total of hours, added to on each Calc訪問介護_回数_時間 call on this instance and never
    ''' reset here.
    ''' </summary>
    Private SumTimeSpan As Double

    ''' <summary>
    ''' Column labels for the care-level tables. The six entries line up by index with the
    ''' six-element count and ratio arrays in the print methods; index 5 is the total column.
    ''' </summary>
    Private YoukaigoString() As String = {"要介護１", "要介護２", "要介護３", "要介護４", "要介護５", "合計"}
    ''' <summary>
    ''' Labels for the support-level tables. Index 3 is the subtotal, and the empty index 4 is the
    ''' slot that each print loop relabels as the overall total column.
    ''' </summary>
    Private YousienString() As String = {"要支援１", "要支援２", "事業対象者", "合計", ""}

    ''' <summary>
    ''' Returns the runtime type of the instance, so a derived class would report its own type
    ''' rather than this one.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' Runs the whole report in one call: fresh rows, record loading, accumulation, totals and
    ''' ratios, then one page per row with users. The form is polled for cancellation on every
    ''' record. lblMsg may be Nothing, in which case neither the label nor the progress bar is
    ''' touched.
    ''' </summary>
    Public Sub Exec実績集計印刷(ByVal formx As d印刷中, ByVal lblMsg As Label, ByVal pBar As ProgressBar)
        ' Reset before any work, so a cancelled run leaves an empty page list instead of pages
        ' from an earlier run.
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
        ' Starts empty. Each ReDim Preserve grows it by one and fills the new slot, so the array
        ' holds exactly cnt rows afterwards.
        Dim Dt集計 As i集計データ() = New i集計データ() {}
        ' Next free index in Dt集計 and, after the loops, the number of rows built.
        Dim cnt As Integer = 0
        Dim Is印刷対象 As Boolean()
        Dim サービス種類名 As String()
        Dim al対象年月 As List(Of Integer)

        ' With one-by-one printing off, the month list is cut to a single month. Rows then exist
        ' only for the start month, while the SQL below still reads all 期間数 months.
        Dim g集計期間 As Integer

        g集計期間 = 期間数
        If Is連続して印刷 = False Then g集計期間 = 1


        '指定された日付から集計期間の月数分の対象年月を作る-----------------
        Dim i1期間数 As Long
        Dim d1日付終端 As Date
        ' The month difference over g集計期間 months is exactly g集計期間, so this is g集計期間 - 1, the last
        ' loop index. With 3 months the loop runs 0, 1, 2.
        i1期間数 = DateDiff(DateInterval.Month, 集計開始年月, 集計開始年月.AddMonths(g集計期間)) - 1

        al対象年月 = New List(Of Integer)

        Dim i月数 As Long

        For i月数 = 0 To i1期間数
            ' Months are stored in the integer form from 西暦YM_Int. Rows and record start dates are
            ' later compared in this same form.
            al対象年月.Add(fc.d日付関係.西暦YM_Int(集計開始年月.AddMonths(CInt(i月数))))
        Next
        '-----------------------------------------------------------------------------

        Dim al検索 As New List(Of String)

        ' The flags and the code list are parallel arrays: index 0 pairs Is訪問介護 with 11, and index
        ' 12 pairs Is地域密着型通所介護 with 78. A new service needs an entry at the same position in both.
        Is印刷対象 = {c印刷_実績集計印刷.Is訪問介護, _
                    c印刷_実績集計印刷.Is訪問入浴, _
                    c印刷_実績集計印刷.Is訪問看護, _
                    c印刷_実績集計印刷.Is訪問リハビリ, _
                    c印刷_実績集計印刷.Is通所介護, _
                    c印刷_実績集計印刷.Is通所リハビリ, _
                    c印刷_実績集計印刷.Is福祉用具貸与, _
                    c印刷_実績集計印刷.Is居宅療養管理指導, _
                    c印刷_実績集計印刷.Is認知症対応型通所介護, _
                    c印刷_実績集計印刷.Is小規模多機能, _
                    c印刷_実績集計印刷.Is複合型サービス, _
                    c印刷_実績集計印刷.Is定期巡回, _
                    c印刷_実績集計印刷.Is地域密着型通所介護 _
                     }
        サービス種類名 = {"11", "12", "13", "14", "15", "16", "17", "31", "72", "73", "77", "76", "78"}


        ' Codes are appended in flag order. A selected 73 or 77 is followed straight away by its
        ' extra code, so that code gets rows of its own.
        For Lp1 As Integer = 0 To Is印刷対象.Length - 1
            If Is印刷対象(Lp1) = False Then Continue For
            al検索.Add(サービス種類名(Lp1))
            If "73" = サービス種類名(Lp1) Then
                '認知症対応型共同生活介護 の場合、介護予防認知症対応型共同生活介護も対象としてあつかう
                al検索.Add("68")
            ElseIf "77" = サービス種類名(Lp1) Then
                '看護小規模多機能型居宅介護 の場合、介護予防看護小規模多機能型居宅介護も対象としてあつかう
                al検索.Add("79")
            End If
        Next


        ' Rows are made for every month × code, and for every valid insurer when per-insurer mode
        ' is on, or as a single row otherwise. For example, 2 months with codes 11 and 15 and
        ' per-insurer off gives 4 rows.
        For Each iYear As Integer In al対象年月
            For Each isyurui As String In al検索
                If Is保険者毎 Then
                    For Each L保険者 As cデータ_保険者 In mCashManager.mHokensyaJoho
                        ' Insurer entries that are Nothing or not valid get no row. In per-insurer
                        ' mode, records of users under such an insurer match no row and are
                        ' counted nowhere.
                        If L保険者 Is Nothing Then Continue For
                        If L保険者.IsYuko = False Then Continue For

                        Dim l集計DataRow As New i集計データ
                        l集計DataRow._保険者番号 = L保険者.保険者番号

                        l集計DataRow._サービス種類 = isyurui
                        l集計DataRow._対象年月 = iYear

                        ReDim Preserve Dt集計(cnt)
                        Dt集計(cnt) = l集計DataRow
                        cnt = cnt + 1
                    Next
                Else

                    ' Without per-insurer mode _保険者番号 is left unset. The page header shows すべて
                    ' when it is Nothing.
                    Dim l集計DataRow As New i集計データ

                    l集計DataRow._サービス種類 = isyurui
                    l集計DataRow._対象年月 = iYear

                    ReDim Preserve Dt集計(cnt)
                    Dt集計(cnt) = l集計DataRow
                    cnt = cnt + 1
                End If
            Next
        Next

        Dim ad As FCLib.cAdo = FCLib.fc.AdoObj_Upd
        Dim m月単位 As New c請求_月単位情報("", 0)
        Dim l全データ As New List(Of c月間DB_データ)()

        ' DateSerial with day 0 rolls back to the last day of the previous month. A start month of
        ' April with 期間数 3 gives DateSerial(year, 7, 0), the last day of June, and 23:59:59 is
        ' appended so records ending that day fall inside the range.
        d1日付終端 = FCLib.DateJp.CDate(DateSerial(Year(集計開始年月), Month(集計開始年月) + 期間数, 0) & " 23:59:59")

        ' Records are chosen by service end time between the start value and that end. Both dates
        ' are written into the SQL text in their default string form by String.Format.
        Dim s2SQL2 As String = String.Format("And P.[サービス終了日時] Between '{0}' And '{1}'", 集計開始年月, d1日付終端)

        Dim tmpSQLDataNew As String

        ' Selects every column of the monthly table, inner joined to the month-unit table on the
        ' main key. Only month-unit rows with no deletion info and no out-of-billing flag are
        ' kept. AdoMakeSqlWhere adds further conditions for alias P, and s2SQL2 supplies the date
        ' range; placeholder {6} is filled with an empty string.
        tmpSQLDataNew = String.Format("Select P.* {6} From [{0}] P Inner Join [{1}] M On M.[レコード削除情報] Is Null And M.[請求外フラグ] Is Null And M.[{2}] = P.[{3}] {4} {5}",
                  "T_実績管理_居宅_月間", "T_実績管理_月単位情報", "PK_実績_メイン", "FK_実績_メイン", FCLib.mAdo.AdoMakeSqlWhere("P", True), s2SQL2,
                  "")

        ad.GetRs(tmpSQLDataNew)
        ' The record count reported after opening the set becomes the progress maximum.
        Dim アイテム数 As Integer = ad.RecordCount

        With pBar
            .Value = 0
            .Maximum = アイテム数
        End With
        ' One-based, so the label reads 1/N on the first record.
        Dim iCount As Integer = 1

        ' One pass over the record set. Each record is loaded into its own c月間DB_データ and is either
        ' kept in l全データ or dropped.
        Do While ad.EOF = False
            ' DoEvents lets the dialog handle clicks, so the cancel flag can change mid-loop. On
            ' cancel the method returns at once with PrintDataListOfList still empty.
            fc._DoEvents()

            If formx.Isキャンセル Then Exit Sub
            ' The label and the progress bar are refreshed together, and only when a label was
            ' passed.
            If Not lblMsg Is Nothing Then
                With lblMsg
                    .Text = "実績データを集計中です... (" & iCount & "/" & アイテム数 & ")"
                    .Refresh()
                End With
                With pBar
                    .Value = iCount
                    .Refresh()
                End With
            End If

            iCount += 1
            Dim lr実績 As New c月間DB_データ
            ' Loaded as actual results, not plan data, using the current row of the record set.
            lr実績.LoadData_Ado(ad, FCLib.en.プランまたは実績.実績)

            ' For kinds 15, 16, 72, 78 and 74, the service code is recalculated with the user's
            ' cached data before classification. The time-band and rehabilitation helpers later
            ' read the target service code name of exactly these kinds.
            If 15 = lr実績.Intサービス種類 OrElse 16 = lr実績.Intサービス種類 _
                OrElse 72 = lr実績.Intサービス種類 _
                OrElse 78 = lr実績.Intサービス種類 _
                OrElse 74 = lr実績.Intサービス種類 Then
                Dim cr As cCashRiyosya = mCashManager.Get利用者情報(lr実績.FK_利用者)
                lr実績.Setサービスコード再計算(Nothing, cr)

            End If


            ' Only records whose target service kind and provider office match the own-company
            ' data are kept; all others are skipped here.
            If mCashManager.Get自社情報().Is自社_サービス提供事業所(lr実績.対象_サービス種類, lr実績.FK_サービス事業所) Then l全データ.Add(lr実績)

            ad.MoveNext()
        Loop


        Dim icnt As Integer = 1
        ' Sorting uses the ordering defined by i集計データ, which fixes the page order. Array.Sort
        ' throws if the elements cannot be compared.
        Array.Sort(Dt集計)

        ' Every row scans every kept record, so the cost is rows × records. One record can count
        ' toward more than one row; for instance, a 65 record counts toward both the 15 and 78
        ' rows.
        For Each drw集計 As i集計データ In Dt集計

            ' Records flagged Is実績集計表で除外する are left out of every tally.
            For Each lDR As c月間DB_データ In l全データ.Where(Function(d) d.Is実績集計表で除外する = False)


                If Is連続して印刷 Then
                    ' In non-continuous mode there is no month check, so every record of the
                    ' period counts toward the single start-month row.
                    If CDbl(drw集計._対象年月) <> fc.d日付関係.西暦YM_Int(lDR.サービス開始日時) Then
                        '連続して印刷(共同生活)を行う場合は、対象年月が同じでないと回らない(整合性を保つため)
                        Continue For
                    End If
                End If

                ' The user's insurance entry at the record's start date supplies both the care
                ' level (Yokaigodo) that picks the counters and, in per-insurer mode, the insurer
                ' number to match.
                Dim cr利用者 As cCashRiyosya = mCashManager.Get利用者情報(lDR.FK_利用者)
                Dim chd保険者 As cCashHokensyo

                '同じ保険者番号を取得
                chd保険者 = cr利用者.GetHokensyoInf(lDR.サービス開始日時, True, "")

                Dim is計算対象 As Boolean = False


                If Is保険者毎 Then
                    ' In per-insurer mode a record whose user's insurer differs from the row's
                    ' insurer is skipped for that row; it is still checked against the other
                    ' insurer rows.
                    If chd保険者.HokensyaNo = drw集計._保険者番号 Then is計算対象 = True
                Else
                    is計算対象 = True

                End If

                If is計算対象 = False Then Continue For

                'サービスコード変換後のものが、集計対象の場合
                Dim is集計対象 As Boolean = False
                ' The first two characters of the target service kind map the record onto a row
                ' code. For example, 61 and A1–A4 count as 11, 34 as 31, 74 as 72, both 68/69 and
                ' 73/75 as 73, and 79 as 77.
                Select Case Left(lDR.対象_サービス種類, 2)
                    Case "11", "61", "A1", "A2", "A3", "A4"
                        If drw集計._サービス種類 = "11" Then is集計対象 = True
                    Case "12", "62"
                        If drw集計._サービス種類 = "12" Then is集計対象 = True
                    Case "13", "63"
                        If drw集計._サービス種類 = "13" Then is集計対象 = True
                    Case "14", "64"
                        If drw集計._サービス種類 = "14" Then is集計対象 = True
                    ' This group feeds two row codes: a 78 record never counts toward 15, and a 15
                    ' record never toward 78, while 65 and A5–A8 count toward both. Trace for a
                    ' record of A5 and row 78: the first test fails on the row code, and the
                    ' second passes because A5 is not 15.
                    Case "15", "65", "78", "A5", "A6", "A7", "A8"
                        If drw集計._サービス種類 = "15" AndAlso "78" <> Left(lDR.対象_サービス種類, 2) Then
                            is集計対象 = True
                        ElseIf "78" = drw集計._サービス種類 AndAlso "15" <> Left(lDR.対象_サービス種類, 2) Then
                            is集計対象 = True
                        End If
                    Case "16", "66"
                        If drw集計._サービス種類 = "16" Then is集計対象 = True
                    Case "17", "67"
                        If drw集計._サービス種類 = "17" Then is集計対象 = True
                    Case "31", "34"
                        If drw集計._サービス種類 = "31" Then is集計対象 = True
                    Case "72", "74"
                        If drw集計._サービス種類 = "72" Then is集計対象 = True
                    Case "73", "75"
                        If drw集計._サービス種類 = "73" Then is集計対象 = True
                    Case "68", "69"
                        If drw集計._サービス種類 = "73" Then is集計対象 = True
                    Case "76"
                        If "76" = drw集計._サービス種類 Then is集計対象 = True
                    Case "77"
                        If "77" = drw集計._サービス種類 Then is集計対象 = True
                    Case "79"
                        If "77" = drw集計._サービス種類 Then is集計対象 = True
                End Select

                ' Everything below applies only once the record matched this row's code, its month
                ' and its insurer.
                If is集計対象 Then

                    ' 延べ人数 grows by one per matching record, so a user served 10 times adds 10.
                    ' Care-level strings other than the eight listed add nothing to any counter.
                    Select Case chd保険者.Yokaigodo

                        Case "要支援１"
                            drw集計.予防_延べ人数_要支援1 += 1
                        Case "要支援２"
                            drw集計.予防_延べ人数_要支援2 += 1
                        Case Is = "事業対象者"
                            drw集計.事業_延べ人数 += 1

                        Case "要介護１"
                            drw集計.介護_延べ人数_要介護1 += 1
                        Case "要介護２"
                            drw集計.介護_延べ人数_要介護2 += 1
                        Case "要介護３"
                            drw集計.介護_延べ人数_要介護3 += 1
                        Case "要介護４"
                            drw集計.介護_延べ人数_要介護4 += 1
                        Case "要介護５"
                            drw集計.介護_延べ人数_要介護5 += 1
                    End Select

                    ' Only home-help rows (11) gather visit counts and hours. Support levels and
                    ' 事業対象者 take a plain count and total hours, while care levels 1–5 are split by
                    ' service content in Calc訪問介護_回数_時間, which receives the row's counters by
                    ' reference.
                    If drw集計._サービス種類 = "11" Then

                        ' Duration is end minus start; a 9:00 to 10:30 visit gives a TotalHours of
                        ' 1.5.
                        Dim cF As TimeSpan = lDR.サービス終了日時.Subtract(lDR.サービス開始日時)
                        Dim Str要介護度 As String = chd保険者.Yokaigodo

                        Select Case Str要介護度
                            Case Is = "要支援１"
                                drw集計.予防_回数_要支援1 += 1
                                drw集計.予防_時間数_要支援1 += cF.TotalHours

                            Case Is = "要支援２"
                                drw集計.予防_回数_要支援2 += 1
                                drw集計.予防_時間数_要支援2 += cF.TotalHours

                            Case Is = "事業対象者"
                                drw集計.事業_回数 += 1
                                drw集計.事業_時間数 += cF.TotalHours


                            ' Each care level passes its own set of seven counters, so a change to
                            ' the content split needs all five calls kept in step.
                            Case Is = "要介護１"
                                Calc訪問介護_回数_時間(lDR, drw集計.身体生活_回数_要介護1, drw集計.身体介護_回数_要介護1, drw集計.生活援助_回数_要介護1, drw集計.乗降介助_回数_要介護1, _
                                                   drw集計.身体生活_時間数_要介護1, drw集計.身体介護_時間数_要介護1, drw集計.生活援助_時間数_要介護1)
                            Case Is = "要介護２"
                                Calc訪問介護_回数_時間(lDR, drw集計.身体生活_回数_要介護2, drw集計.身体介護_回数_要介護2, drw集計.生活援助_回数_要介護2, drw集計.乗降介助_回数_要介護2, _
                                                   drw集計.身体生活_時間数_要介護2, drw集計.身体介護_時間数_要介護2, drw集計.生活援助_時間数_要介護2)
                            Case Is = "要介護３"
                                Calc訪問介護_回数_時間(lDR, drw集計.身体生活_回数_要介護3, drw集計.身体介護_回数_要介護3, drw集計.生活援助_回数_要介護3, drw集計.乗降介助_回数_要介護3, _
                                                   drw集計.身体生活_時間数_要介護3, drw集計.身体介護_時間数_要介護3, drw集計.生活援助_時間数_要介護3)
                            Case Is = "要介護４"
                                Calc訪問介護_回数_時間(lDR, drw集計.身体生活_回数_要介護4, drw集計.身体介護_回数_要介護4, drw集計.生活援助_回数_要介護4, drw集計.乗降介助_回数_要介護4, _
                                                   drw集計.身体生活_時間数_要介護4, drw集計.身体介護_時間数_要介護4, drw集計.生活援助_時間数_要介護4)
                            Case Is = "要介護５"
                                Calc訪問介護_回数_時間(lDR, drw集計.身体生活_回数_要介護5, drw集計.身体介護_回数_要介護5, drw集計.生活援助_回数_要介護5, drw集計.乗降介助_回数_要介護5, _
                                                   drw集計.身体生活_時間数_要介護5, drw集計.身体介護_時間数_要介護5, drw集計.生活援助_時間数_要介護5)
                        End Select
                    End If


                    Dim inter As Long = DateDiff(DateInterval.Minute, lDR.サービス開始日時, lDR.サービス終了日時)
                    '対象サービス種類でない場合抜ける
                    Select Case drw集計._サービス種類
                        Case "15", "65", "A5", "A6", "A7", "A8", "16", "66", "72", "74", "78"
                            ' Val reads leading digits only. A kind starting with a letter, such
                            ' as A5, gives 0 and reaches Case Else, where its first two characters
                            ' decide.
                            Select Case Val(lDR.対象_サービス種類)
                                Case 15, 72, 78
                                    ' Kinds 15, 72 and 78 share one band helper, which picks the
                                    ' right code-name parser for each kind.
                                    Make通所系サービス時間帯(lDR, drw集計)
                                Case 74
                                    Make予防認知通所サービス時間帯(lDR, drw集計)
                                Case 16
                                    ' Kind 16 also needs the user and insurance entry, since its
                                    ' rehabilitation tallies are split by care level and
                                    ' deduplicated by user.
                                    make通所リハビリ集計データ(lDR, drw集計, cr利用者, chd保険者)
                                Case 65, 66
                                    calculate予防通所介護_時間数毎(lDR, drw集計)
                                Case Else
                                    Select Case Mid(lDR.対象_サービス種類, 1, 2)
                                        Case "A5", "A6", "A7", "A8"
                                            calculate事業通所介護_時間数毎(lDR, drw集計)
                                    End Select
                            End Select


                    End Select


                    ' These calls are kept for their side effect: Is集計済み利用者 appends the user to
                    ' the row's list for that division the first time the user is seen.
                    Select Case lDR.対象_61_予防訪問介護_介護費区分
                        Case "(Ⅰ)"
                            If Is集計済み利用者(cr利用者, drw集計.予防訪問介護Ⅰ_算定件数リスト) = True Then
                            End If
                        Case "(Ⅱ)"
                            If Is集計済み利用者(cr利用者, drw集計.予防訪問介護Ⅱ_算定件数リスト) = True Then
                            End If
                        Case "(Ⅲ)"
                            If Is集計済み利用者(cr利用者, drw集計.予防訪問介護Ⅲ_算定件数リスト) = True Then
                            End If

                    End Select

                    ' The insurance entry is fetched again at the start date with the same
                    ' arguments as above, and it drives the per-level distinct user counts.
                    Dim cr実人数 As cCashRiyosya = cr利用者
                    chd保険者 = cr実人数.GetHokensyoInf(lDR.サービス開始日時, True, "")

                    ' Each dictionary is keyed by user, so a user counts once per level per row
                    ' however many records they have. A user whose level differs between records
                    ' counts once under each level met.
                    Select Case chd保険者.Yokaigodo
                        Case Is = "要支援１"
                            If drw集計.Dic要支援1実人数.TryGetValue(lDR.FK_利用者, cr実人数) = False Then drw集計.Dic要支援1実人数.Add(lDR.FK_利用者, cr実人数)

                        Case Is = "要支援２"
                            If drw集計.Dic要支援2実人数.TryGetValue(lDR.FK_利用者, cr実人数) = False Then drw集計.Dic要支援2実人数.Add(lDR.FK_利用者, cr実人数)

                        Case Is = "事業対象者"
                            If drw集計.Dic事業対象者実人数.TryGetValue(lDR.FK_利用者, cr実人数) = False Then drw集計.Dic事業対象者実人数.Add(lDR.FK_利用者, cr実人数)

                        Case Is = "要介護１"
                            If drw集計.Dic要介護1実人数.TryGetValue(lDR.FK_利用者, cr実人数) = False Then drw集計.Dic要介護1実人数.Add(lDR.FK_利用者, cr実人数)

                        Case Is = "要介護２"
                            If drw集計.Dic要介護2実人数.TryGetValue(lDR.FK_利用者, cr実人数) = False Then drw集計.Dic要介護2実人数.Add(lDR.FK_利用者, cr実人数)

                        Case Is = "要介護３"
                            If drw集計.Dic要介護3実人数.TryGetValue(lDR.FK_利用者, cr実人数) = False Then drw集計.Dic要介護3実人数.Add(lDR.FK_利用者, cr実人数)

                        Case Is = "要介護４"
                            If drw集計.Dic要介護4実人数.TryGetValue(lDR.FK_利用者, cr実人数) = False Then drw集計.Dic要介護4実人数.Add(lDR.FK_利用者, cr実人数)

                        Case Is = "要介護５"
                            If drw集計.Dic要介護5実人数.TryGetValue(lDR.FK_利用者, cr実人数) = False Then drw集計.Dic要介護5実人数.Add(lDR.FK_利用者, cr実人数)
                    End Select

                    ' The lookup with False feeds the bracketed counts. The footnote from
                    ' create人数の注意書き describes these counts as month-end care levels.
                    Dim cr一覧 As cCashRiyosya = cr利用者
                    chd保険者 = cr一覧.GetHokensyoInf(lDR.サービス開始日時, False, "")

                    ' Checked in order: any level containing 要支援, then 事業対象者, then everything else
                    ' goes to the care list. A 事業対象者 user is added to both the 事業 list and the
                    ' support list, so the support-list count includes them.
                    If InStr(chd保険者.Yokaigodo, "要支援") > 0 Then
                        If drw集計.Dic要支援_一覧人数.TryGetValue(lDR.FK_利用者, cr一覧) = False Then
                            drw集計.Dic要支援_一覧人数.Add(lDR.FK_利用者, cr一覧)
                        End If
                    ElseIf InStr(chd保険者.Yokaigodo, "事業対象者") > 0 Then
                        If drw集計.Dic事業_一覧人数.TryGetValue(lDR.FK_利用者, cr一覧) = False Then
                            drw集計.Dic事業_一覧人数.Add(lDR.FK_利用者, cr一覧)
                            If Not drw集計.Dic要支援_一覧人数.ContainsKey(lDR.FK_利用者) Then
                                drw集計.Dic要支援_一覧人数.Add(lDR.FK_利用者, cr一覧)
                            End If
                        End If
                    Else
                        If drw集計.Dic要介護_一覧人数.TryGetValue(lDR.FK_利用者, cr一覧) = False Then
                            drw集計.Dic要介護_一覧人数.Add(lDR.FK_利用者, cr一覧)
                        End If
                    End If
                End If
            Next
            '集計終了後の下処理
            drw集計.介護_実人数_要介護1 = drw集計.Dic要介護1実人数.Count
            drw集計.介護_実人数_要介護2 = drw集計.Dic要介護2実人数.Count
            drw集計.介護_実人数_要介護3 = drw集計.Dic要介護3実人数.Count
            drw集計.介護_実人数_要介護4 = drw集計.Dic要介護4実人数.Count
            drw集計.介護_実人数_要介護5 = drw集計.Dic要介護5実人数.Count

            drw集計.予防_実人数_要支援1 = drw集計.Dic要支援1実人数.Count
            drw集計.予防_実人数_要支援2 = drw集計.Dic要支援2実人数.Count
            drw集計.事業_実人数 = drw集計.Dic事業対象者実人数.Count

            ' The care total covers levels 1–5, and the preventive total includes 事業対象者. Their sum
            ' is the divisor for every distinct-user ratio, so the leaf shares (levels 1–5,
            ' support 1–2 and 事業) make 100 apart from rounding.
            drw集計.介護_実人数_合計 = drw集計.介護_実人数_要介護1 + drw集計.介護_実人数_要介護2 + drw集計.介護_実人数_要介護3 + drw集計.介護_実人数_要介護4 + drw集計.介護_実人数_要介護5
            drw集計.予防_実人数_合計 = drw集計.予防_実人数_要支援1 + drw集計.予防_実人数_要支援2 + drw集計.事業_実人数
            drw集計.実人数_総合計 = drw集計.介護_実人数_合計 + drw集計.予防_実人数_合計

            ' These call the Integer overload of Calc割合; 3 users out of 8 gives 37.5.
            drw集計.介護_実人数割合_要介護1 = Calc割合(drw集計.介護_実人数_要介護1, drw集計.実人数_総合計)
            drw集計.介護_実人数割合_要介護2 = Calc割合(drw集計.介護_実人数_要介護2, drw集計.実人数_総合計)
            drw集計.介護_実人数割合_要介護3 = Calc割合(drw集計.介護_実人数_要介護3, drw集計.実人数_総合計)
            drw集計.介護_実人数割合_要介護4 = Calc割合(drw集計.介護_実人数_要介護4, drw集計.実人数_総合計)
            drw集計.介護_実人数割合_要介護5 = Calc割合(drw集計.介護_実人数_要介護5, drw集計.実人数_総合計)
            drw集計.介護_実人数割合_合計 = Calc割合(drw集計.介護_実人数_合計, drw集計.実人数_総合計)

            drw集計.予防_実人数割合_要支援1 = Calc割合(drw集計.予防_実人数_要支援1, drw集計.実人数_総合計)
            drw集計.予防_実人数割合_要支援2 = Calc割合(drw集計.予防_実人数_要支援2, drw集計.実人数_総合計)
            drw集計.予防_実人数割合_合計 = Calc割合(drw集計.予防_実人数_合計, drw集計.実人数_総合計)
            drw集計.事業_実人数割合 = Calc割合(drw集計.事業_実人数, drw集計.実人数_総合計)


            ' 延べ totals follow the same pattern, with their own grand total as the divisor.
            drw集計.介護_延べ人数_合計 = drw集計.介護_延べ人数_要介護1 + drw集計.介護_延べ人数_要介護2 + drw集計.介護_延べ人数_要介護3 + drw集計.介護_延べ人数_要介護4 + drw集計.介護_延べ人数_要介護5
            drw集計.予防_延べ人数_合計 = drw集計.予防_延べ人数_要支援1 + drw集計.予防_延べ人数_要支援2 + drw集計.事業_延べ人数
            drw集計.延べ人数_総合計 = drw集計.介護_延べ人数_合計 + drw集計.予防_延べ人数_合計

            drw集計.介護_延べ人数割合_要介護1 = Calc割合(drw集計.介護_延べ人数_要介護1, drw集計.延べ人数_総合計)
            drw集計.介護_延べ人数割合_要介護2 = Calc割合(drw集計.介護_延べ人数_要介護2, drw集計.延べ人数_総合計)
            drw集計.介護_延べ人数割合_要介護3 = Calc割合(drw集計.介護_延べ人数_要介護3, drw集計.延べ人数_総合計)
            drw集計.介護_延べ人数割合_要介護4 = Calc割合(drw集計.介護_延べ人数_要介護4, drw集計.延べ人数_総合計)
            drw集計.介護_延べ人数割合_要介護5 = Calc割合(drw集計.介護_延べ人数_要介護5, drw集計.延べ人数_総合計)
            drw集計.介護_延べ人数割合_合計 = Calc割合(drw集計.介護_延べ人数_合計, drw集計.延べ人数_総合計)

            drw集計.予防_延べ人数割合_要支援1 = Calc割合(drw集計.予防_延べ人数_要支援1, drw集計.延べ人数_総合計)
            drw集計.予防_延べ人数割合_要支援2 = Calc割合(drw集計.予防_延べ人数_要支援2, drw集計.延べ人数_総合計)
            drw集計.予防_延べ人数割合_合計 = Calc割合(drw集計.予防_延べ人数_合計, drw集計.延べ人数_総合計)
            drw集計.事業_延べ人数割合 = Calc割合(drw集計.事業_延べ人数, drw集計.延べ人数_総合計)

            'ここから時間数
            drw集計.身体介護_時間数_合計 = drw集計.身体介護_時間数_要介護1 + drw集計.身体介護_時間数_要介護2 + drw集計.身体介護_時間数_要介護3 + drw集計.身体介護_時間数_要介護4 + drw集計.身体介護_時間数_要介護5
            drw集計.生活援助_時間数_合計 = drw集計.生活援助_時間数_要介護1 + drw集計.生活援助_時間数_要介護2 + drw集計.生活援助_時間数_要介護3 + drw集計.生活援助_時間数_要介護4 + drw集計.生活援助_時間数_要介護5
            drw集計.身体生活_時間数_合計 = drw集計.身体生活_時間数_要介護1 + drw集計.身体生活_時間数_要介護2 + drw集計.身体生活_時間数_要介護3 + drw集計.身体生活_時間数_要介護4 + drw集計.身体生活_時間数_要介護5
            ' Hours per care level add the three content types. Ride-assist visits carry no hours,
            ' so they appear only in the visit tables.
            drw集計.時間数_合計_要介護1 = drw集計.身体介護_時間数_要介護1 + drw集計.生活援助_時間数_要介護1 + drw集計.身体生活_時間数_要介護1
            drw集計.時間数_合計_要介護2 = drw集計.身体介護_時間数_要介護2 + drw集計.生活援助_時間数_要介護2 + drw集計.身体生活_時間数_要介護2
            drw集計.時間数_合計_要介護3 = drw集計.身体介護_時間数_要介護3 + drw集計.生活援助_時間数_要介護3 + drw集計.身体生活_時間数_要介護3
            drw集計.時間数_合計_要介護4 = drw集計.身体介護_時間数_要介護4 + drw集計.生活援助_時間数_要介護4 + drw集計.身体生活_時間数_要介護4
            drw集計.時間数_合計_要介護5 = drw集計.身体介護_時間数_要介護5 + drw集計.生活援助_時間数_要介護5 + drw集計.身体生活_時間数_要介護5

            ' The hour grand total adds support and 事業 hours to care hours. Care-level hour shares
            ' are therefore shares of all home-help hours, not of care hours alone.
            drw集計.介護_時間数_総合計 = drw集計.身体介護_時間数_合計 + drw集計.生活援助_時間数_合計 + drw集計.身体生活_時間数_合計
            drw集計.予防_時間数_合計 = drw集計.予防_時間数_要支援1 + drw集計.予防_時間数_要支援2 + drw集計.事業_時間数

            drw集計.サービス時間総合計 = drw集計.介護_時間数_総合計 + drw集計.予防_時間数_合計


            ' For rows other than 11 every hour field stays at its initial value, so these
            ' divisions can be 0/0 and give NaN. The day-service layout prints none of the hour
            ' ratios.
            drw集計.身体介護_時間数割合_要介護1 = Calc割合(drw集計.身体介護_時間数_要介護1, drw集計.サービス時間総合計)
            drw集計.身体介護_時間数割合_要介護2 = Calc割合(drw集計.身体介護_時間数_要介護2, drw集計.サービス時間総合計)
            drw集計.身体介護_時間数割合_要介護3 = Calc割合(drw集計.身体介護_時間数_要介護3, drw集計.サービス時間総合計)
            drw集計.身体介護_時間数割合_要介護4 = Calc割合(drw集計.身体介護_時間数_要介護4, drw集計.サービス時間総合計)

            drw集計.身体介護_時間数割合_要介護5 = Calc割合(drw集計.身体介護_時間数_要介護5, drw集計.サービス時間総合計)
            drw集計.身体介護_時間数割合_合計 = Calc割合(drw集計.身体介護_時間数_合計, drw集計.サービス時間総合計)

            drw集計.生活援助_時間数割合_要介護1 = Calc割合(drw集計.生活援助_時間数_要介護1, drw集計.サービス時間総合計)
            drw集計.生活援助_時間数割合_要介護2 = Calc割合(drw集計.生活援助_時間数_要介護2, drw集計.サービス時間総合計)
            drw集計.生活援助_時間数割合_要介護3 = Calc割合(drw集計.生活援助_時間数_要介護3, drw集計.サービス時間総合計)
            drw集計.生活援助_時間数割合_要介護4 = Calc割合(drw集計.生活援助_時間数_要介護4, drw集計.サービス時間総合計)
            drw集計.生活援助_時間数割合_要介護5 = Calc割合(drw集計.生活援助_時間数_要介護5, drw集計.サービス時間総合計)
            drw集計.生活援助_時間数割合_合計 = Calc割合(drw集計.生活援助_時間数_合計, drw集計.サービス時間総合計)

            drw集計.身体生活_時間数割合_要介護1 = Calc割合(drw集計.身体生活_時間数_要介護1, drw集計.サービス時間総合計)
            drw集計.身体生活_時間数割合_要介護2 = Calc割合(drw集計.身体生活_時間数_要介護2, drw集計.サービス時間総合計)
            drw集計.身体生活_時間数割合_要介護3 = Calc割合(drw集計.身体生活_時間数_要介護3, drw集計.サービス時間総合計)
            drw集計.身体生活_時間数割合_要介護4 = Calc割合(drw集計.身体生活_時間数_要介護4, drw集計.サービス時間総合計)
            drw集計.身体生活_時間数割合_要介護5 = Calc割合(drw集計.身体生活_時間数_要介護5, drw集計.サービス時間総合計)
            drw集計.身体生活_時間数割合_合計 = Calc割合(drw集計.身体生活_時間数_合計, drw集計.サービス時間総合計)

            drw集計.時間数割合_合計_要介護1 = Calc割合(drw集計.時間数_合計_要介護1, drw集計.サービス時間総合計)
            drw集計.時間数割合_合計_要介護2 = Calc割合(drw集計.時間数_合計_要介護2, drw集計.サービス時間総合計)
            drw集計.時間数割合_合計_要介護3 = Calc割合(drw集計.時間数_合計_要介護3, drw集計.サービス時間総合計)
            drw集計.時間数割合_合計_要介護4 = Calc割合(drw集計.時間数_合計_要介護4, drw集計.サービス時間総合計)
            drw集計.時間数割合_合計_要介護5 = Calc割合(drw集計.時間数_合計_要介護5, drw集計.サービス時間総合計)
            ' The care-only hour total is shown as a share of the all-inclusive total.
            drw集計.時間数割合_合計 = Calc割合(drw集計.介護_時間数_総合計, drw集計.サービス時間総合計)


            drw集計.予防_時間数割合_要支援1 = Calc割合(drw集計.予防_時間数_要支援1, drw集計.サービス時間総合計)
            drw集計.予防_時間数割合_要支援2 = Calc割合(drw集計.予防_時間数_要支援2, drw集計.サービス時間総合計)
            drw集計.予防_時間数割合_合計 = Calc割合(drw集計.予防_時間数_合計, drw集計.サービス時間総合計)
            drw集計.事業_時間数割合 = Calc割合(drw集計.事業_時間数, drw集計.サービス時間総合計)


            '回数----------------------------------------------------------------------------------
            drw集計.身体介護_回数_合計 = drw集計.身体介護_回数_要介護1 + drw集計.身体介護_回数_要介護2 + drw集計.身体介護_回数_要介護3 + drw集計.身体介護_回数_要介護4 + drw集計.身体介護_回数_要介護5
            drw集計.生活援助_回数_合計 = drw集計.生活援助_回数_要介護1 + drw集計.生活援助_回数_要介護2 + drw集計.生活援助_回数_要介護3 + drw集計.生活援助_回数_要介護4 + drw集計.生活援助_回数_要介護5
            drw集計.身体生活_回数_合計 = drw集計.身体生活_回数_要介護1 + drw集計.身体生活_回数_要介護2 + drw集計.身体生活_回数_要介護3 + drw集計.身体生活_回数_要介護4 + drw集計.身体生活_回数_要介護5
            drw集計.乗降介助_回数_合計 = drw集計.乗降介助_回数_要介護1 + drw集計.乗降介助_回数_要介護2 + drw集計.乗降介助_回数_要介護3 + drw集計.乗降介助_回数_要介護4 + drw集計.乗降介助_回数_要介護5
            ' Per-level visit totals add all four content types, ride assistance included.
            drw集計.回数_合計_要介護1 = drw集計.身体介護_回数_要介護1 + drw集計.生活援助_回数_要介護1 + drw集計.身体生活_回数_要介護1 + drw集計.乗降介助_回数_要介護1
            drw集計.回数_合計_要介護2 = drw集計.身体介護_回数_要介護2 + drw集計.生活援助_回数_要介護2 + drw集計.身体生活_回数_要介護2 + drw集計.乗降介助_回数_要介護2
            drw集計.回数_合計_要介護3 = drw集計.身体介護_回数_要介護3 + drw集計.生活援助_回数_要介護3 + drw集計.身体生活_回数_要介護3 + drw集計.乗降介助_回数_要介護3
            drw集計.回数_合計_要介護4 = drw集計.身体介護_回数_要介護4 + drw集計.生活援助_回数_要介護4 + drw集計.身体生活_回数_要介護4 + drw集計.乗降介助_回数_要介護4
            drw集計.回数_合計_要介護5 = drw集計.身体介護_回数_要介護5 + drw集計.生活援助_回数_要介護5 + drw集計.身体生活_回数_要介護5 + drw集計.乗降介助_回数_要介護5

            ' The visit grand total mirrors the hour total: care visits plus support and 事業
            ' visits.
            drw集計.介護_回数_総合計 = drw集計.身体介護_回数_合計 + drw集計.生活援助_回数_合計 + drw集計.身体生活_回数_合計 + drw集計.乗降介助_回数_合計
            drw集計.予防_回数_合計 = drw集計.予防_回数_要支援1 + drw集計.予防_回数_要支援2 + drw集計.事業_回数

            drw集計.サービス回数総合計 = drw集計.介護_回数_総合計 + drw集計.予防_回数_合計

            drw集計.身体介護_回数割合_要介護1 = Calc割合(drw集計.身体介護_回数_要介護1, drw集計.サービス回数総合計)
            drw集計.身体介護_回数割合_要介護2 = Calc割合(drw集計.身体介護_回数_要介護2, drw集計.サービス回数総合計)
            drw集計.身体介護_回数割合_要介護3 = Calc割合(drw集計.身体介護_回数_要介護3, drw集計.サービス回数総合計)
            drw集計.身体介護_回数割合_要介護4 = Calc割合(drw集計.身体介護_回数_要介護4, drw集計.サービス回数総合計)
            drw集計.身体介護_回数割合_要介護5 = Calc割合(drw集計.身体介護_回数_要介護5, drw集計.サービス回数総合計)
            drw集計.身体介護_回数割合_合計 = Calc割合(drw集計.身体介護_回数_合計, drw集計.サービス回数総合計)

            drw集計.生活援助_回数割合_要介護1 = Calc割合(drw集計.生活援助_回数_要介護1, drw集計.サービス回数総合計)
            drw集計.生活援助_回数割合_要介護2 = Calc割合(drw集計.生活援助_回数_要介護2, drw集計.サービス回数総合計)
            drw集計.生活援助_回数割合_要介護3 = Calc割合(drw集計.生活援助_回数_要介護3, drw集計.サービス回数総合計)
            drw集計.生活援助_回数割合_要介護4 = Calc割合(drw集計.生活援助_回数_要介護4, drw集計.サービス回数総合計)
            drw集計.生活援助_回数割合_要介護5 = Calc割合(drw集計.生活援助_回数_要介護5, drw集計.サービス回数総合計)
            drw集計.生活援助_回数割合_合計 = Calc割合(drw集計.生活援助_回数_合計, drw集計.サービス回数総合計)

            drw集計.身体生活_回数割合_要介護1 = Calc割合(drw集計.身体生活_回数_要介護1, drw集計.サービス回数総合計)
            drw集計.身体生活_回数割合_要介護2 = Calc割合(drw集計.身体生活_回数_要介護2, drw集計.サービス回数総合計)
            drw集計.身体生活_回数割合_要介護3 = Calc割合(drw集計.身体生活_回数_要介護3, drw集計.サービス回数総合計)
            drw集計.身体生活_回数割合_要介護4 = Calc割合(drw集計.身体生活_回数_要介護4, drw集計.サービス回数総合計)
            drw集計.身体生活_回数割合_要介護5 = Calc割合(drw集計.身体生活_回数_要介護5, drw集計.サービス回数総合計)
            drw集計.身体生活_回数割合_合計 = Calc割合(drw集計.身体生活_回数_合計, drw集計.サービス回数総合計)

            drw集計.乗降介助_回数割合_要介護1 = Calc割合(drw集計.乗降介助_回数_要介護1, drw集計.サービス回数総合計)
            drw集計.乗降介助_回数割合_要介護2 = Calc割合(drw集計.乗降介助_回数_要介護2, drw集計.サービス回数総合計)
            drw集計.乗降介助_回数割合_要介護3 = Calc割合(drw集計.乗降介助_回数_要介護3, drw集計.サービス回数総合計)
            drw集計.乗降介助_回数割合_要介護4 = Calc割合(drw集計.乗降介助_回数_要介護4, drw集計.サービス回数総合計)
            drw集計.乗降介助_回数割合_要介護5 = Calc割合(drw集計.乗降介助_回数_要介護5, drw集計.サービス回数総合計)
            drw集計.乗降介助_回数割合_合計 = Calc割合(drw集計.乗降介助_回数_合計, drw集計.サービス回数総合計)

            drw集計.回数割合_合計_要介護1 = Calc割合(drw集計.回数_合計_要介護1, drw集計.サービス回数総合計)
            drw集計.回数割合_合計_要介護2 = Calc割合(drw集計.回数_合計_要介護2, drw集計.サービス回数総合計)
            drw集計.回数割合_合計_要介護3 = Calc割合(drw集計.回数_合計_要介護3, drw集計.サービス回数総合計)
            drw集計.回数割合_合計_要介護4 = Calc割合(drw集計.回数_合計_要介護4, drw集計.サービス回数総合計)
            drw集計.回数割合_合計_要介護5 = Calc割合(drw集計.回数_合計_要介護5, drw集計.サービス回数総合計)
            ' The same share is computed for visits, care-only over the all-inclusive total.
            drw集計.回数割合_合計 = Calc割合(drw集計.介護_回数_総合計, drw集計.サービス回数総合計)

            drw集計.予防_回数割合_要支援1 = Calc割合(drw集計.予防_回数_要支援1, drw集計.サービス回数総合計)
            drw集計.予防_回数割合_要支援2 = Calc割合(drw集計.予防_回数_要支援2, drw集計.サービス回数総合計)
            drw集計.予防_回数割合_合計 = Calc割合(drw集計.予防_回数_合計, drw集計.サービス回数総合計)
            drw集計.事業_回数割合 = Calc割合(drw集計.事業_回数, drw集計.サービス回数総合計)


        Next


        ' Slot 0 is left empty and kept rows start at index 1; the print loop below starts at 1 to
        ' match. For example, 5 rows of which 2 have users give an array of length 3.
        Dim ai集計データ(0) As i集計データ
        Dim aicount As Integer = 0
        For Each l集計データ In Dt集計
            ' A row with no distinct users at all produces no page, whatever its other counters
            ' hold.
            If l集計データ.実人数_総合計 = 0 Then Continue For

            aicount += 1
            ReDim Preserve ai集計データ(aicount)
            ai集計データ(aicount) = l集計データ
        Next

        ' The printable width from the print module sets every column width in both layouts.
        Dim printWidth As Integer = m印刷処理.PrintableSize.Width
        Dim pageDataList As List(Of c印刷_Cell) = New List(Of c印刷_Cell)


        For LP1 As Integer = 1 To ai集計データ.Length - 1
            ' Each kept row gets its own cell list. Code 11 uses the home-help layout and every
            ' other code the day-service layout.
            pageDataList = New List(Of c印刷_Cell)

            Select Case ai集計データ(LP1)._サービス種類

                Case "11"
                    print実績集計表_訪問介護(ai集計データ(LP1), pageDataList, printWidth)
                Case Else
                    print実績集計表_通所介護(ai集計データ(LP1)._サービス種類, ai集計データ(LP1), pageDataList, printWidth)

            End Select
            ' One list per page, in the sorted row order.
            m印刷処理.PrintDataListOfList.Add(pageDataList)
        Next


    End Sub

    ''' <summary>
    ''' Returns True and appends iCr when no entry in iリスト has the same PK_Key. Returns False and
    ''' leaves the list unchanged when one does, so the list holds each user once.
    ''' </summary>
    Private Function Is集計済み利用者(ByVal iCr As cCashRiyosya, ByVal iリスト As List(Of cCashRiyosya)) As Boolean
        Dim ret As Boolean = True
        For Each Lp1 As cCashRiyosya In iリスト
            If Lp1.PK_Key = iCr.PK_Key Then
                ret = False
                Exit For
            End If
        Next

        If ret = True Then iリスト.Add(iCr)
        Return ret
    End Function

    ''' <summary>
    ''' Same first-time check as Is集計済み利用者, but it matches insurance entries by 更新キー.
    ''' </summary>
    Private Function Is集計済み利用者_要介護度(ByVal ihd As cCashHokensyo, ByVal iリスト As List(Of cCashHokensyo)) As Boolean
        Dim ret As Boolean = True
        For Each Lp1 As cCashHokensyo In iリスト
            If Lp1.更新キー = ihd.更新キー Then
                ret = False
                Exit For
            End If
        Next

        If ret = True Then iリスト.Add(ihd)
        Return ret

    End Function

    ''' <summary>
    ''' Integer operands still divide as Double in VB: 1 out of 3 gives 33.333…, rounded to 33.3,
    ''' with midpoints rounded away from zero. A zero whole yields NaN for 0/0 or infinity
    ''' otherwise, never an exception.
    ''' </summary>
    Private Function Calc割合(ByVal d対象数 As Integer, ByVal d全体数 As Integer) As Double
        Return Math.Round(d対象数 / d全体数 * 100, 1, MidpointRounding.AwayFromZero)
    End Function

    ''' <summary>
    ''' Double version used for hours, with the same rounding and the same zero behaviour.
    ''' </summary>
    Private Function Calc割合(ByVal d対象時間 As Double, ByVal d全体数 As Double) As Double
        Return Math.Round(d対象時間 / d全体数 * 100, 1, MidpointRounding.AwayFromZero)
    End Function


    ''' <summary>
    ''' Classifies one home-help visit by its service code name and adds to the counters passed by
    ''' reference. A name matching none of the tested characters changes no counter.
    ''' </summary>
    Private Sub Calc訪問介護_回数_時間(ByVal mp As c月間DB_データ, _
                        ByRef i身体生活_回数 As Integer, _
                        ByRef i身体_回数 As Integer, _
                        ByRef i生活_回数 As Integer, _
                        ByRef i乗降_回数 As Integer, _
                        ByRef i身体生活_時間 As Double, _
                        ByRef i身体_時間 As Double, _
                         ByRef i生活_時間 As Double)


        ' Hours are the raw span between start and end, not a billed unit.
        Dim cF As TimeSpan = mp.サービス終了日時.Subtract(mp.サービス開始日時)
        Dim Ret時間 As String = cF.ToString
        SumTimeSpan += cF.TotalHours
        ' The order matters. A name with both 身 and 生 counts as combined, and a name holding 身 and
        ' 通院 counts as body care, never as ride assistance.
        If (InStr(mp.サービスコード名称, "身") > 0 And InStr(mp.サービスコード名称, "生") > 0) Then
            i身体生活_回数 += 1
            i身体生活_時間 += cF.TotalHours
        ElseIf InStr(mp.サービスコード名称, "身") > 0 Then
            i身体_回数 += 1
            i身体_時間 += cF.TotalHours
        ElseIf InStr(mp.サービスコード名称, "生") > 0 Then
            i生活_回数 += 1
            i生活_時間 += cF.TotalHours

        ElseIf InStr(mp.サービスコード名称, "通院") > 0 Then
            ' Ride assistance adds a visit but no hours, so the hour tables have no column for it.
            i乗降_回数 += 1
        End If
    End Sub


    ''' <summary>
    ''' Builds the home-help page: header lines, then tables for care-level users, support-level
    ''' users, care hours by content, support hours, care visits by content and support visits,
    ''' ending with the office name. Each section starts 50 below the bottom of the previous
    ''' section's header column.
    ''' </summary>
    Private Sub print実績集計表_訪問介護(ByVal id As i集計データ, ByRef pageDataList As List(Of c印刷_Cell), ByVal printWidth As Integer)


        ' One eighth of the printable width per column. VB's / yields a Double that is rounded on
        ' assignment; a width of 1000 gives 125.
        Dim printWidthDiv4 As Integer = printWidth / 8

        ' Row height shared by every header and value cell of the tables.
        Dim print1行4セルの高さ As Integer = 45

        Dim left_Setho As Integer
        Dim width_Setho As Integer


        '印刷日付
        Dim newLineCell As c印刷_Cell = New c印刷_Cell()
        pageDataList.Add(newLineCell)

        With newLineCell
            .NoFrame = True
            ' When the dialog print date counts as null, the format string holds no date fields,
            ' so the blank 年 月 日 template is printed as literal text.
            If mAdo.isNullDate(PropRes.DlgPrintDate) Then
                .Text1 = Format(PropRes.DlgPrintDate, "　　　　年   月   日")
            Else
                .Text1 = fc.d日付関係.和暦YMD(PropRes.DlgPrintDate, False)
            End If
            .Text1 = "印刷日：" & .Text1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右詰め
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.Ｙ中央
            ' Set with left at the full width, zero width and right alignment. The target-month
            ' cell reuses this top, so both sit on one line.
            .left = printWidth
            .top = 80

        End With
        Dim top対象年月 As Integer = newLineCell.top
        newLineCell.width = 0
        newLineCell.height = 50


        '対象年月

        newLineCell = New c印刷_Cell
        pageDataList.Add(newLineCell)
        With newLineCell
            Dim strYear As String = ""

            ' In continuous mode the row's yyyyMM integer is split as text: the first four
            ' characters give the year and the next two the month. Otherwise the start month is
            ' shown, or a start–end range when 期間数 exceeds 1, with the end month built by the same
            ' day-0 step as the SQL range.
            If Is連続して印刷 Then
                '連続の場合、対象年月ID.対象年月をセット

                strYear = FCLib.fc.d日付関係.和暦YM(FCLib.DateJp.CDate(DateSerial(CInt(Mid(id._対象年月, 1, 4)), CInt(Mid(id._対象年月, 5, 2)), 1)), False)

            Else
                If c印刷_実績集計印刷.期間数 <= 1 Then
                    strYear = FCLib.fc.d日付関係.和暦YM(集計開始年月, False)
                Else
                    strYear = FCLib.fc.d日付関係.和暦YM(集計開始年月, False) & "～" & FCLib.fc.d日付関係.和暦YM(FCLib.DateJp.CDate(DateSerial(Year(集計開始年月), Month(集計開始年月) + 期間数, 0) & " 23:59:59"), False)
                End If

            End If

            .Text1 = "対象年月：" & strYear
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .NoFrame = True

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.Ｙ中央
            .left = 10
            .top = top対象年月
            .width = 0
            .height = 50


        End With


        '保険者名
        newLineCell = newLineCell.CellCopy(newLineCell, pageDataList)
        With newLineCell

            Dim Str保険者 As String = ""
            ' Rows built without per-insurer mode carry no insurer number and print すべて; otherwise
            ' the cached insurer's number and name.
            If id._保険者番号 Is Nothing Then
                Str保険者 = "すべて"
            Else
                Str保険者 = mCashManager.Get保険者情報(id._保険者番号).保険者番号 & "　" & mCashManager.Get保険者情報(id._保険者番号).保険者名
            End If

            .height = 40
            .Text1 = "保険者：" & Str保険者
        End With

        Dim newLineCell2 As c印刷_Cell = newLineCell.CellCopy(newLineCell, pageDataList)
        ' The invalid-user note replaces the text of the cell copied from the insurer line.
        If c印刷_実績集計印刷.Is無効検索 = True Then newLineCell2.Text1 = "※無効の利用者分は集計していない"

        newLineCell = newLineCell.CellCopy(newLineCell, pageDataList, FCLib.en.印刷セル_コピー方向.右へ)

        With newLineCell
            .width = printWidth
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .Fontsize = 14
            .top += 10
            ' Page title: the service kind name without its number, followed by 実績集計表, centred
            ' across the full width.
            .Text1 = c請求_基本.Getサービス種類名称(id._サービス種類, en.Getサービス種類名称_オプション.番号なし, False)
            .Text1 &= " 実績集計表"
        End With


        '4行目
        newLineCell = newLineCell.CellCopy(newLineCell, pageDataList)


        With newLineCell
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            ' The first table section starts 80 below the title line.
            .top += 80
            .left = 0
            .Fontsize = 11
            .Text1 = "介護サービス利用者数"

        End With

        '実人数の注意書き

        newLineCell2 = newLineCell.CellCopy(newLineCell, pageDataList, FCLib.en.印刷セル_コピー方向.右へ)
        With newLineCell2
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            .left = 420
            ' The footnote wording depends on continuous mode; see create人数の注意書き.
            create人数の注意書き(newLineCell2)
        End With

        ' This cell becomes the anchor that both the header column and the value columns are
        ' copied from.
        newLineCell2 = newLineCell.CellCopy(newLineCell, pageDataList)


        '6行目
        '例後は横１行で1項目排出


        With newLineCell2
            .Fontsize = 9
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .height = print1行4セルの高さ
            .width = printWidthDiv4
            .NoFrame = False

        End With

        ' Header column: labels stacked under the anchor. The value columns added to its right
        ' line up with these rows.
        Dim newLineCell4 As c印刷_Cell = newLineCell2.CellCopy(newLineCell2, pageDataList)
        With newLineCell4
            .Text1 = "利用者実人数"
        End With

        newLineCell4 = newLineCell4.CellCopy(newLineCell4, pageDataList)
        With newLineCell4
            .Text1 = "割合"
        End With

        ' Bottom of this header column; the next section's title is placed 50 below it.
        Dim tmp要支援Top As Integer = newLineCell4.top + newLineCell4.height


        '次の項目はひとまとめにすることも未定なため部分部分で別にする。
        '訪問介護------------------------------------------------------------------------------
        Dim ai集計人数 As Integer() = {id.介護_実人数_要介護1, id.介護_実人数_要介護2, _
                                 id.介護_実人数_要介護3, id.介護_実人数_要介護4, _
                                 id.介護_実人数_要介護5, id.介護_実人数_合計
                             }
        Dim ad集計人数割合 As Double() = {id.介護_実人数割合_要介護1, id.介護_実人数割合_要介護2, _
                                         id.介護_実人数割合_要介護3, id.介護_実人数割合_要介護4, _
                                         id.介護_実人数割合_要介護5, id.介護_実人数割合_合計
                              }

        Dim indexcnt As Integer = 0

        ' For each care level: a label cell, then the distinct count, then the percentage, each
        ' copied from the cell before. The total column (index 5) also brackets the care-list
        ' count.
        For Each YoukaigoStr As String In YoukaigoString
            newLineCell2 = newLineCell2.CellCopy(newLineCell2, pageDataList, FCLib.en.印刷セル_コピー方向.右へ)
            With newLineCell2
                .Text1 = YoukaigoStr
            End With
            Dim newLineCell3 As c印刷_Cell = newLineCell2.CellCopy(newLineCell2, pageDataList)
            With newLineCell3
                .Text1 = ai集計人数(indexcnt)
                If indexcnt = 5 Then
                    .Text1 &= "(" & id.Dic要介護_一覧人数.Count & ")"
                End If

            End With

            newLineCell3 = newLineCell3.CellCopy(newLineCell3, pageDataList)
            With newLineCell3
                .Text1 = ad集計人数割合(indexcnt) & "%"
            End With

            indexcnt += 1
        Next
        '----------------------------------------------------------------------------------------

        newLineCell = newLineCell.CellCopy(newLineCell, pageDataList)
        With newLineCell
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            ' The support section title is placed from the stored header bottom, not from the last
            ' value cell.
            .top = tmp要支援Top + 50
            .left = 0
            .Fontsize = 11
            .Text1 = "総合事業サービス利用者数"
        End With

        Dim top見出し As Integer = newLineCell.top
        Dim height見出し As Integer = newLineCell.height
        newLineCell2 = newLineCell.CellCopy(newLineCell, pageDataList)
        With newLineCell2
            .Fontsize = 9
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .height = print1行4セルの高さ
            .width = printWidthDiv4
            .NoFrame = False

        End With

        newLineCell4 = newLineCell2.CellCopy(newLineCell2, pageDataList)
        With newLineCell4
            .Text1 = "利用者実人数"
        End With

        newLineCell4 = newLineCell4.CellCopy(newLineCell4, pageDataList)
        With newLineCell4
            .Text1 = "割合"
        End With

        ' Records the new header bottom, which the hours section below uses.
        tmp要支援Top = newLineCell4.top + newLineCell4.height



        ' Index 4 of the count array is the grand total of distinct users. The ratio array holds 0
        ' there only to keep five entries, since no percentage is printed for that column.
        ai集計人数 = {id.予防_実人数_要支援1, id.予防_実人数_要支援2, _
                      id.事業_実人数, id.予防_実人数_合計, id.実人数_総合計}
        ad集計人数割合 = {id.予防_実人数割合_要支援1, id.予防_実人数割合_要支援2, _
                          id.事業_実人数割合, id.予防_実人数割合_合計, 0}


        Dim topSeho見出し As Integer = newLineCell2.top
        Dim heightSeho見出し As Integer = newLineCell2.height
        indexcnt = 0
        For Each YousienStr As String In YousienString

            newLineCell2 = newLineCell2.CellCopy(newLineCell2, pageDataList, FCLib.en.印刷セル_コピー方向.右へ)
            With newLineCell2
                .Text1 = YousienStr
                ' The empty last label becomes a double-width total column, shifted 150 right. Its
                ' bracket shows care plus support list counts.
                If indexcnt = 4 Then
                    .Text1 = "訪問介護利用者実人数"
                    .width *= 2
                    .left += 150
                End If

            End With

            Dim newLineCell3 As c印刷_Cell = newLineCell2.CellCopy(newLineCell2, pageDataList)
            With newLineCell3
                .Text1 = ai集計人数(indexcnt)
                ' The subtotal column brackets the support-list size, which includes 事業対象者 users.
                If indexcnt = 3 Then
                    .Text1 &= "(" & id.Dic要支援_一覧人数.Count & ")"
                ElseIf indexcnt = 4 Then
                    .Text1 &= "(" & (id.Dic要介護_一覧人数.Count + id.Dic要支援_一覧人数.Count) & ")"

                End If

            End With

            ' No percentage cell is drawn under the overall total.
            If indexcnt < 4 Then
                newLineCell3 = newLineCell3.CellCopy(newLineCell3, pageDataList)
                With newLineCell3
                    .Text1 = ad集計人数割合(indexcnt) & "%"
                End With
            End If


            If 3 = indexcnt Then

                left_Setho = newLineCell3.left
                width_Setho = newLineCell3.width
            End If

            indexcnt += 1
        Next


        '次の行に行く。
        Dim newLineCell5 As New c印刷_Cell


        '時間数のみ

        newLineCell = newLineCell.CellCopy(newLineCell, pageDataList)
        With newLineCell
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            .top = tmp要支援Top + 50
            .left = 0
            .Fontsize = 11
            .Text1 = "介護サービス時間数"
        End With

        newLineCell2 = newLineCell.CellCopy(newLineCell, pageDataList)
        With newLineCell2
            .Fontsize = 9
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .height = print1行4セルの高さ
            .width = printWidthDiv4
            .NoFrame = False

        End With

        Dim tmpCell As c印刷_Cell = newLineCell2


        Dim TopEntity的な As Integer

        ' Header column for the hours table: eight labels in pairs, with a 5-high spacer after
        ' each ratio except the last. The spacer is seven column widths wide, and the value cells
        ' add 5 to top at each new pair to stay level with their labels.
        For xcount As Integer = 0 To {"身体介護", "割合", "生活援助", "割合", "身体+生活", "割合", "合計", "割合"}.Count - 1
            Dim Str項目 As String = {"身体介護", "割合", "生活援助", "割合", "身体+生活", "割合", "合計", "割合"}(xcount)
            tmpCell = tmpCell.CellCopy(tmpCell, pageDataList)
            With tmpCell
                .width = printWidthDiv4
                .Text1 = Str項目
                .height = print1行4セルの高さ
            End With
            If xcount Mod 2 = 1 And xcount <> 7 Then
                tmpCell = tmpCell.CellCopy(tmpCell, pageDataList)
                With tmpCell
                    .width = printWidthDiv4 * 7
                    .height = 10 / 2
                End With

            End If
        Next
        ' Bottom of the hours header column, used to place the support hours section.
        TopEntity的な = tmpCell.top + tmpCell.height


        ' Six-element arrays, one entry per care level plus the total, in YoukaigoString order.
        Dim ai集計時間 As Double() = {id.身体介護_時間数_要介護1, id.身体介護_時間数_要介護2, _
                      id.身体介護_時間数_要介護3, id.身体介護_時間数_要介護4, _
                      id.身体介護_時間数_要介護5, id.身体介護_時間数_合計}
        Dim ai生活援助時間 As Double() = {id.生活援助_時間数_要介護1, id.生活援助_時間数_要介護2, _
                                      id.生活援助_時間数_要介護3, id.生活援助_時間数_要介護4, _
                                      id.生活援助_時間数_要介護5, id.生活援助_時間数_合計}
        Dim ai身体生活時間 As Double() = {id.身体生活_時間数_要介護1, id.身体生活_時間数_要介護2, _
                                      id.身体生活_時間数_要介護3, id.身体生活_時間数_要介護4, _
                                      id.身体生活_時間数_要介護5, id.身体生活_時間数_合計}
        Dim ai時間数_要介護 As Double() = {id.時間数_合計_要介護1, id.時間数_合計_要介護2, _
                                     id.時間数_合計_要介護3, id.時間数_合計_要介護4, _
                                     id.時間数_合計_要介護5, id.介護_時間数_総合計}

        Dim ai身体介護時間割合 As Double() = {id.身体介護_時間数割合_要介護1, id.身体介護_時間数割合_要介護2, _
                                          id.身体介護_時間数割合_要介護3, id.身体介護_時間数割合_要介護4, _
                                          id.身体介護_時間数割合_要介護5, id.身体介護_時間数割合_合計}
        Dim ai生活援助割合 As Double() = {id.生活援助_時間数割合_要介護1, id.生活援助_時間数割合_要介護2, _
                                          id.生活援助_時間数割合_要介護3, id.生活援助_時間数割合_要介護4, _
                                          id.生活援助_時間数割合_要介護5, id.生活援助_時間数割合_合計}
        Dim ai身体生活割合 As Double() = {id.身体生活_時間数割合_要介護1, id.身体生活_時間数割合_要介護2, _
                                          id.身体生活_時間数割合_要介護3, id.身体生活_時間数割合_要介護4, _
                                          id.身体生活_時間数割合_要介護5, id.身体生活_時間数割合_合計}
        Dim ai時間数合計割合 As Double() = {id.時間数割合_合計_要介護1, id.時間数割合_合計_要介護2, _
                                          id.時間数割合_合計_要介護3, id.時間数割合_合計_要介護4, _
                                          id.時間数割合_合計_要介護5, id.時間数割合_合計}


        indexcnt = 0
        ' Each care-level column gives hours and percentage for body care, life support, combined
        ' and total, stepping 5 down at each new pair to match the spacers.
        For Each YoukaigoStr As String In YoukaigoString
            newLineCell2 = newLineCell2.CellCopy(newLineCell2, pageDataList, FCLib.en.印刷セル_コピー方向.右へ)
            With newLineCell2
                .Text1 = YoukaigoStr
            End With

            Dim lineCell3 As c印刷_Cell = newLineCell2.CellCopy(newLineCell2, pageDataList)

            With lineCell3
                ' Hours print as hours and minutes through Change時間数to時分表示.
                .Text1 = Change時間数to時分表示(ai集計時間(indexcnt))
            End With

            lineCell3 = lineCell3.CellCopy(lineCell3, pageDataList)
            With lineCell3
                .Text1 = ai身体介護時間割合(indexcnt) & "%"
            End With

            lineCell3 = lineCell3.CellCopy(lineCell3, pageDataList)
            With lineCell3
                .top += 5
                .Text1 = Change時間数to時分表示(ai生活援助時間(indexcnt))
            End With

            lineCell3 = lineCell3.CellCopy(lineCell3, pageDataList)
            With lineCell3
                .Text1 = ai生活援助割合(indexcnt) & "%"
            End With

            lineCell3 = lineCell3.CellCopy(lineCell3, pageDataList)
            With lineCell3
                .top += 5
                .Text1 = Change時間数to時分表示(ai身体生活時間(indexcnt))

            End With

            lineCell3 = lineCell3.CellCopy(lineCell3, pageDataList)
            With lineCell3
                .Text1 = ai身体生活割合(indexcnt) & "%"

            End With
            lineCell3 = lineCell3.CellCopy(lineCell3, pageDataList)
            With lineCell3
                .top += 5
                .Text1 = Change時間数to時分表示(ai時間数_要介護(indexcnt))
            End With

            lineCell3 = lineCell3.CellCopy(lineCell3, pageDataList)
            With lineCell3
                .Text1 = ai時間数合計割合(indexcnt) & "%"
            End With

            indexcnt += 1
        Next
        '----------------------------------------------------------------------------------------------


        newLineCell = newLineCell.CellCopy(newLineCell, pageDataList)
        With newLineCell
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            ' The support hours section starts 50 below the hours header column.
            .top = TopEntity的な + 50
            .left = 0
            .Fontsize = 11
            .Text1 = "総合事業サービス時間数"
        End With

        top見出し = newLineCell.top
        height見出し = newLineCell.height
        newLineCell2 = newLineCell.CellCopy(newLineCell, pageDataList)
        With newLineCell2
            .Fontsize = 9
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .height = print1行4セルの高さ
            .width = printWidthDiv4
            .NoFrame = False

        End With

        tmpCell = newLineCell2

        tmpCell = newLineCell2.CellCopy(newLineCell2, pageDataList)
        With tmpCell
            .Text1 = "時間数"
        End With

        tmpCell = tmpCell.CellCopy(tmpCell, pageDataList)
        With tmpCell
            .Text1 = "割合"
        End With
        TopEntity的な = tmpCell.top + tmpCell.height
        topSeho見出し = newLineCell2.top
        heightSeho見出し = newLineCell2.height


        ' Support-level hours, where index 4 is the overall home-help hours total. The ratio array
        ' repeats that total at index 4, but that slot is never printed because the percentage
        ' cell is skipped there.
        ai集計時間 = {id.予防_時間数_要支援1, id.予防_時間数_要支援2, _
                      id.事業_時間数, id.予防_時間数_合計,
                      id.サービス時間総合計}
        ad集計人数割合 = {id.予防_時間数割合_要支援1, id.予防_時間数割合_要支援2, _
                          id.事業_時間数割合, id.予防_時間数割合_合計,
                          id.サービス時間総合計}

        indexcnt = 0
        For Each YousienStr As String In YousienString

            newLineCell2 = newLineCell2.CellCopy(newLineCell2, pageDataList, FCLib.en.印刷セル_コピー方向.右へ)
            With newLineCell2
                .Text1 = YousienStr
                If indexcnt = 4 Then
                    .Text1 = "訪問介護サービス時間数合計"
                    .width *= 2
                    .left += 150
                End If

            End With
            Dim newLineCell3 As c印刷_Cell = newLineCell2.CellCopy(newLineCell2, pageDataList)
            With newLineCell3
                .Text1 = Change時間数to時分表示(ai集計時間(indexcnt))
            End With
            ' Percentages are drawn for the four support columns only.
            If indexcnt <> 4 Then

                newLineCell3 = newLineCell3.CellCopy(newLineCell3, pageDataList)
                With newLineCell3
                    .Text1 = ad集計人数割合(indexcnt) & "%"
                End With
                left_Setho = newLineCell3.left
                width_Setho = newLineCell3.width

            End If

            indexcnt += 1
        Next
        '----------------------------------------------------------------------------------------------


        newLineCell5 = New c印刷_Cell
        '回数-------------------------------------------------------------------------
        newLineCell = newLineCell.CellCopy(newLineCell, pageDataList)
        With newLineCell
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            ' The visits section starts 50 below the support hours header.
            .top = TopEntity的な + 50
            .left = 0
            .Fontsize = 11
            .Text1 = "介護サービス回数"
        End With

        newLineCell2 = newLineCell.CellCopy(newLineCell, pageDataList)
        With newLineCell2
            .Fontsize = 9
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .height = print1行4セルの高さ
            .width = printWidthDiv4
            .NoFrame = False

        End With

        tmpCell = newLineCell2

        ' Visits header column: ten labels in pairs, with spacers after each ratio except the last
        ' (index 9).
        For xcount As Integer = 0 To {"身体介護", "割合", "生活援助", "割合", "身体+生活", "割合", "通院乗降", "割合", "合計", "割合"}.Count - 1
            Dim Str項目 As String = {"身体介護", "割合", "生活援助", "割合", "身体+生活", "割合", "通院乗降", "割合", "合計", "割合"}(xcount)
            tmpCell = tmpCell.CellCopy(tmpCell, pageDataList)
            With tmpCell
                .width = printWidthDiv4
                .height = print1行4セルの高さ
                .Text1 = Str項目

            End With
            If xcount Mod 2 = 1 And xcount <> 9 Then
                tmpCell = tmpCell.CellCopy(tmpCell, pageDataList)
                With tmpCell
                    .width = printWidthDiv4 * 7
                    .height = 5
                End With

            End If

        Next
        ' Bottom of the visits header column, used to place the support visits section.
        tmp要支援Top = tmpCell.top + tmpCell.height

        ' Counts are held as Double so they share the hours arrays' pattern; a whole number such
        ' as 3 still prints as 3.
        Dim ai身体介護回数 As Double() = {id.身体介護_回数_要介護1, id.身体介護_回数_要介護2, _
                       id.身体介護_回数_要介護3, id.身体介護_回数_要介護4, _
                       id.身体介護_回数_要介護5, id.身体介護_回数_合計}
        Dim ai生活援助回数 As Double() = {id.生活援助_回数_要介護1, id.生活援助_回数_要介護2, _
                                      id.生活援助_回数_要介護3, id.生活援助_回数_要介護4, _
                                      id.生活援助_回数_要介護5, id.生活援助_回数_合計}
        Dim ai身体生活回数 As Double() = {id.身体生活_回数_要介護1, id.身体生活_回数_要介護2, _
                                      id.身体生活_回数_要介護3, id.身体生活_回数_要介護4, _
                                      id.身体生活_回数_要介護5, id.身体生活_回数_合計}
        Dim ai乗降介助回数 As Double() = {id.乗降介助_回数_要介護1, id.乗降介助_回数_要介護2, _
                                      id.乗降介助_回数_要介護3, id.乗降介助_回数_要介護4, _
                                      id.乗降介助_回数_要介護5, id.乗降介助_回数_合計}
        Dim ai回数_要介護 As Double() = {id.回数_合計_要介護1, id.回数_合計_要介護2, _
                                     id.回数_合計_要介護3, id.回数_合計_要介護4, _
                                     id.回数_合計_要介護5, id.介護_回数_総合計}

        Dim ai身体介護回数割合 As Double() = {id.身体介護_回数割合_要介護1, id.身体介護_回数割合_要介護2, _
                                          id.身体介護_回数割合_要介護3, id.身体介護_回数割合_要介護4, _
                                          id.身体介護_回数割合_要介護5, id.身体介護_回数割合_合計}
        Dim ai生活援助回数割合 As Double() = {id.生活援助_回数割合_要介護1, id.生活援助_回数割合_要介護2, _
                                          id.生活援助_回数割合_要介護3, id.生活援助_回数割合_要介護4, _
                                          id.生活援助_回数割合_要介護5, id.生活援助_回数割合_合計}
        Dim ai身体生活回数割合 As Double() = {id.身体生活_回数割合_要介護1, id.身体生活_回数割合_要介護2, _
                                          id.身体生活_回数割合_要介護3, id.身体生活_回数割合_要介護4, _
                                          id.身体生活_回数割合_要介護5, id.身体生活_回数割合_合計}
        Dim ai_乗降割合 As Double() = {id.乗降介助_回数割合_要介護1, id.乗降介助_回数割合_要介護2, _
                                          id.乗降介助_回数割合_要介護3, id.乗降介助_回数割合_要介護4, _
                                          id.乗降介助_回数割合_要介護5, id.乗降介助_回数割合_合計}

        Dim ai回数合計割合 As Double() = {id.回数割合_合計_要介護1, id.回数割合_合計_要介護2, _
                                          id.回数割合_合計_要介護3, id.回数割合_合計_要介護4, _
                                          id.回数割合_合計_要介護5, id.回数割合_合計}

        indexcnt = 0
        ' For each care level: five pairs of count and percentage, the fourth pair being ride
        ' assistance.
        For Each YoukaigoStr As String In YoukaigoString

            newLineCell2 = newLineCell2.CellCopy(newLineCell2, pageDataList, FCLib.en.印刷セル_コピー方向.右へ)
            With newLineCell2
                .Text1 = YoukaigoStr
            End With

            Dim lineCell4 As c印刷_Cell = newLineCell2.CellCopy(newLineCell2, pageDataList)
            With lineCell4
                .Text1 = ai身体介護回数(indexcnt)
            End With

            lineCell4 = lineCell4.CellCopy(lineCell4, pageDataList)
            With lineCell4
                .Text1 = ai身体介護回数割合(indexcnt) & "%"
            End With

            lineCell4 = lineCell4.CellCopy(lineCell4, pageDataList)
            With lineCell4
                .top += 5
                .Text1 = ai生活援助回数(indexcnt)
            End With

            lineCell4 = lineCell4.CellCopy(lineCell4, pageDataList)
            With lineCell4
                .Text1 = ai生活援助回数割合(indexcnt) & "%"
            End With

            lineCell4 = lineCell4.CellCopy(lineCell4, pageDataList)
            With lineCell4
                .top += 5
                .Text1 = ai身体生活回数(indexcnt)
            End With

            lineCell4 = lineCell4.CellCopy(lineCell4, pageDataList)
            With lineCell4
                .Text1 = ai身体生活回数割合(indexcnt) & "%"
            End With

            lineCell4 = lineCell4.CellCopy(lineCell4, pageDataList)
            With lineCell4
                .top += 5
                .Text1 = ai乗降介助回数(indexcnt)
            End With

            lineCell4 = lineCell4.CellCopy(lineCell4, pageDataList)
            With lineCell4
                .Text1 = ai_乗降割合(indexcnt) & "%"
            End With

            lineCell4 = lineCell4.CellCopy(lineCell4, pageDataList)
            With lineCell4
                .top += 5
                .Text1 = ai回数_要介護(indexcnt)
            End With

            lineCell4 = lineCell4.CellCopy(lineCell4, pageDataList)
            With lineCell4
                .Text1 = ai回数合計割合(indexcnt) & "%"
            End With

            indexcnt += 1
        Next


        '----------------------------------------------------------------------------------------------
        newLineCell = newLineCell.CellCopy(newLineCell, pageDataList)
        With newLineCell
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            ' The support visits section starts 50 below the visits header column.
            .top = tmp要支援Top + 50
            .left = 0
            .Fontsize = 11
            .Text1 = "総合事業サービス回数"
        End With

        top見出し = newLineCell.top
        height見出し = newLineCell.height
        newLineCell2 = newLineCell.CellCopy(newLineCell, pageDataList)
        With newLineCell2
            .Fontsize = 9
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .height = print1行4セルの高さ
            .width = printWidthDiv4
            .NoFrame = False

        End With

        tmpCell = newLineCell2

        tmpCell = newLineCell2.CellCopy(newLineCell2, pageDataList)
        With tmpCell
            .Text1 = "回数"
        End With

        tmpCell = tmpCell.CellCopy(tmpCell, pageDataList)
        With tmpCell
            .Text1 = "割合"
        End With
        tmp要支援Top = tmpCell.top + tmpCell.height
        topSeho見出し = newLineCell2.top
        heightSeho見出し = newLineCell2.height

        ' Index 4 holds the visits grand total; its ratio slot repeats that total and is never
        ' printed.
        Dim ai集計回数 As Double() = {id.予防_回数_要支援1, id.予防_回数_要支援2, _
                      id.事業_回数, id.予防_回数_合計, id.サービス回数総合計}
        Dim ad集計回数割合 As Double() = {id.予防_回数割合_要支援1, id.予防_回数割合_要支援2, _
                          id.事業_回数割合, id.予防_回数割合_合計, id.サービス回数総合計}

        indexcnt = 0
        For Each YousienStr As String In YousienString

            newLineCell2 = newLineCell2.CellCopy(newLineCell2, pageDataList, FCLib.en.印刷セル_コピー方向.右へ)
            With newLineCell2
                .Text1 = YousienStr
                If indexcnt = 4 Then
                    .Text1 = "訪問介護サービス回数合計"
                    .width *= 2
                    .left += 150
                End If

            End With
            Dim newLineCell3 As c印刷_Cell = newLineCell2.CellCopy(newLineCell2, pageDataList)
            With newLineCell3
                .Text1 = ai集計回数(indexcnt)

            End With
            If indexcnt <> 4 Then
                newLineCell3 = newLineCell3.CellCopy(newLineCell3, pageDataList)
                With newLineCell3
                    .Text1 = ad集計回数割合(indexcnt) & "%"
                End With
                left_Setho = newLineCell2.left
                width_Setho = newLineCell2.width
            End If

            indexcnt += 1
        Next
        newLineCell5 = New c印刷_Cell

        '----------------------------------------------------------------------------------------------
        newLineCell = newLineCell.CellCopy(newLineCell, pageDataList)
        With newLineCell
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            ' The office line goes one row height plus 100 below the last header cell.
            .top = tmpCell.top + print1行4セルの高さ + 100
            .left = 0
            .Fontsize = 11
            ' This layout looks up the office identity with service kind 11.
            .Text1 = "事業所名：" & mCashManager.Get自社情報(11) & "　" & mCashManager.Get自社情報.自己_事業所名称リスト(11)
        End With


    End Sub

    ''' <summary>
    ''' Builds the page for every code except 11. Distinct and 延べ user tables are drawn for all of
    ''' them, while only kinds 15, 16, 72 and 78 also get time-band tables, and 16 alone the
    ''' rehabilitation-management tables. Other kinds, such as 13 or 73, get only the user tables
    ''' and the office name.
    ''' </summary>
    Private Sub print実績集計表_通所介護(ByVal iサービス種類 As String, ByVal id As i集計データ, ByRef pageDataList As List(Of c印刷_Cell), ByVal printWidth As Integer)


        ' Same column width as the home-help layout: one eighth of the printable width.
        Dim printWidthDiv4 As Integer = printWidth / 8

        Dim print1行4セルの高さ As Integer = 45

        Dim left_Setho As Integer
        Dim width_Setho As Integer


        ' Office records found by the company's 15 and 78 office keys. Their 療養 flags decide
        ' whether the extra 療養通所介護 tables are drawn.
        Dim cm自社 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報().自己_PK_事業所_15)
        Dim rh自社 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報().自己_PK_事業所_78)

        '印刷日付
        Dim newLineCell As c印刷_Cell = New c印刷_Cell()
        ' The header block (print date, target month, insurer, note, title) follows the home-help
        ' layout line for line.
        pageDataList.Add(newLineCell)

        With newLineCell
            .NoFrame = True
            If mAdo.isNullDate(PropRes.DlgPrintDate) Then
                .Text1 = Format(PropRes.DlgPrintDate, "　　　　年   月   日")
            Else
                .Text1 = fc.d日付関係.和暦YMD(PropRes.DlgPrintDate, False)
            End If
            .Text1 = "印刷日：" & .Text1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右詰め
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.Ｙ中央
            .left = printWidth
            .top = 80

        End With
        Dim top対象年月 As Integer = newLineCell.top
        newLineCell.width = 0
        newLineCell.height = 50


        '対象年月

        newLineCell = New c印刷_Cell
        pageDataList.Add(newLineCell)
        With newLineCell
            Dim strYear As String = ""

            If Is連続して印刷 Then
                '連続の場合、対象年月ID.対象年月をセット

                strYear = FCLib.fc.d日付関係.和暦YM(FCLib.DateJp.CDate(DateSerial(CInt(Mid(id._対象年月, 1, 4)), CInt(Mid(id._対象年月, 5, 2)), 1)), False)

            Else
                If c印刷_実績集計印刷.期間数 <= 1 Then
                    strYear = FCLib.fc.d日付関係.和暦YM(集計開始年月, False)
                Else
                    strYear = FCLib.fc.d日付関係.和暦YM(集計開始年月, False) & "～" & FCLib.fc.d日付関係.和暦YM(FCLib.DateJp.CDate(DateSerial(Year(集計開始年月), Month(集計開始年月) + 期間数, 0) & " 23:59:59"), False)
                End If

            End If

            .Text1 = "対象年月：" & strYear
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .NoFrame = True

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.Ｙ中央
            .left = 10
            .top = top対象年月
            .width = 0
            .height = 50


        End With


        '保険者名
        newLineCell = newLineCell.CellCopy(newLineCell, pageDataList)
        With newLineCell

            Dim Str保険者 As String = ""
            If id._保険者番号 Is Nothing Then
                Str保険者 = "すべて"
            Else
                Str保険者 = mCashManager.Get保険者情報(id._保険者番号).保険者番号 & "　" & mCashManager.Get保険者情報(id._保険者番号).保険者名
            End If

            .height = 40
            .Text1 = "保険者：" & Str保険者
        End With

        Dim newLineCell2 As c印刷_Cell = newLineCell.CellCopy(newLineCell, pageDataList)
        If c印刷_実績集計印刷.Is無効検索 = True Then newLineCell2.Text1 = "※無効の利用者分は集計していない"

        newLineCell = newLineCell.CellCopy(newLineCell, pageDataList, FCLib.en.印刷セル_コピー方向.右へ)

        With newLineCell
            .width = printWidth
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .Fontsize = 14
            .top += 10
            ' Kind 78 uses a fixed title in a smaller font, and 77 replaces the looked-up name
            ' with a fixed one.
            If fc.ToInt(id._サービス種類, False) = 78 Then
                .Fontsize = 12
                .Text1 = "地域密着型通所介護 "
                .Text1 &= "実績集計表"
            Else
                .Text1 = c請求_基本.Getサービス種類名称(id._サービス種類, en.Getサービス種類名称_オプション.番号なし, False)
                If "77" = id._サービス種類 Then
                    .Text1 = "看護小規模多機能型居宅介護"
                End If
                .Text1 &= " 実績集計表"
            End If
        End With


        '4行目
        newLineCell = newLineCell.CellCopy(newLineCell, pageDataList)


        With newLineCell
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            .top += 80
            .left = 0
            .Fontsize = 11
            .Text1 = "介護サービス利用者数・延べ人数"

        End With

        '実人数の注意書き

        newLineCell2 = newLineCell.CellCopy(newLineCell, pageDataList, FCLib.en.印刷セル_コピー方向.右へ)
        With newLineCell2
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            ' The footnote starts at 620 here rather than 420, to the right of this longer section
            ' title.
            .left = 620
            create人数の注意書き(newLineCell2)
        End With

        newLineCell2 = newLineCell.CellCopy(newLineCell, pageDataList)


        '6行目
        '例後は横１行で1項目排出


        With newLineCell2
            .Fontsize = 9
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .height = print1行4セルの高さ
            .width = printWidthDiv4
            .NoFrame = False

        End With

        Dim newLineCell_小セル As c印刷_Cell = newLineCell2

        ' Header column: 実人数 and 割合, a spacer, then 延べ人数 and 割合. Index 3 gets no spacer, so only
        ' one is drawn.
        For xcount As Integer = 0 To {"利用者実人数", "割合", "延べ人数", "割合"}.Count - 1
            Dim Str項目 As String = {"利用者実人数", "割合", "延べ人数", "割合"}(xcount)
            newLineCell_小セル = newLineCell_小セル.CellCopy(newLineCell_小セル, pageDataList)
            With newLineCell_小セル
                .width = printWidthDiv4
                .Text1 = Str項目
                .height = print1行4セルの高さ
            End With
            If xcount Mod 2 = 1 And xcount <> 3 Then
                newLineCell_小セル = newLineCell_小セル.CellCopy(newLineCell_小セル, pageDataList)
                With newLineCell_小セル
                    .width = printWidthDiv4 * 7
                    .height = 10 / 2
                End With

            End If

        Next
        ' Bottom of the care header column; the preventive section starts 50 below it.
        Dim Top介護要介護 As Integer = newLineCell_小セル.top + newLineCell_小セル.height


        Dim ai集計人数 As Integer() = {id.介護_実人数_要介護1, id.介護_実人数_要介護2, _
                                      id.介護_実人数_要介護3, id.介護_実人数_要介護4, _
                                      id.介護_実人数_要介護5, id.介護_実人数_合計
                                     }
        Dim ad集計人数割合 As Double() = {id.介護_実人数割合_要介護1, id.介護_実人数割合_要介護2, _
                                          id.介護_実人数割合_要介護3, id.介護_実人数割合_要介護4, _
                                          id.介護_実人数割合_要介護5, id.介護_実人数割合_合計
                                         }

        Dim ai延べ人数 As Integer() = {id.介護_延べ人数_要介護1, id.介護_延べ人数_要介護2, _
                                      id.介護_延べ人数_要介護3, id.介護_延べ人数_要介護4, _
                                      id.介護_延べ人数_要介護5, id.介護_延べ人数_合計
                                     }
        Dim ad延べ人数割合 As Double() = {id.介護_延べ人数割合_要介護1, id.介護_延べ人数割合_要介護2, _
                                          id.介護_延べ人数割合_要介護3, id.介護_延べ人数割合_要介護4, _
                                          id.介護_延べ人数割合_要介護5, id.介護_延べ人数割合_合計
                                         }

        Dim indexcnt As Integer = 0

        ' For each care level: distinct count and percentage, then 延べ count and percentage, the
        ' second pair shifted 5 down to clear the spacer.
        For Each YoukaigoStr As String In YoukaigoString
            newLineCell2 = newLineCell2.CellCopy(newLineCell2, pageDataList, FCLib.en.印刷セル_コピー方向.右へ)
            With newLineCell2
                .Text1 = YoukaigoStr
            End With
            Dim newLineCell3 As c印刷_Cell = newLineCell2.CellCopy(newLineCell2, pageDataList)
            With newLineCell3
                .Text1 = ai集計人数(indexcnt)
                If indexcnt = 5 Then
                    .Text1 &= "(" & id.Dic要介護_一覧人数.Count & ")"
                End If

            End With

            newLineCell3 = newLineCell3.CellCopy(newLineCell3, pageDataList)
            With newLineCell3
                .Text1 = ad集計人数割合(indexcnt) & "%"
            End With

            newLineCell3 = newLineCell3.CellCopy(newLineCell3, pageDataList)
            With newLineCell3
                .top += 5
                .Text1 = ai延べ人数(indexcnt)
            End With

            newLineCell3 = newLineCell3.CellCopy(newLineCell3, pageDataList)
            With newLineCell3
                .Text1 = ad延べ人数割合(indexcnt) & "%"
            End With

            indexcnt += 1
        Next

        newLineCell = newLineCell.CellCopy(newLineCell, pageDataList)
        With newLineCell
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            .top = Top介護要介護 + 50
            .left = 0
            .Fontsize = 11
            ' Kinds 15 and 78 label this table as the general program (総合事業), which has a 事業対象者
            ' column. The other kinds use the preventive label and omit that column.
            If fc.ToInt(iサービス種類, False) = 15 OrElse fc.ToInt(iサービス種類, False) = 78 Then

                .Text1 = "総合事業サービス利用者数・延べ人数"
            Else
                .Text1 = "介護予防サービス利用者数・延べ人数"

            End If
        End With


        Dim toplineCell As Integer = newLineCell.top
        Dim heightlineCell As Integer = newLineCell.height
        newLineCell2 = newLineCell.CellCopy(newLineCell, pageDataList)
        With newLineCell2
            .Fontsize = 9
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .height = print1行4セルの高さ
            .width = printWidthDiv4
            .NoFrame = False

        End With

        newLineCell_小セル = newLineCell2
        Dim topLine小セル As Integer = newLineCell_小セル.top
        Dim heightLine小セル As Integer = newLineCell_小セル.height

        For xcount As Integer = 0 To {"利用者実人数", "割合", "延べ人数", "割合"}.Count - 1
            Dim Str項目 As String = {"利用者実人数", "割合", "延べ人数", "割合"}(xcount)
            newLineCell_小セル = newLineCell_小セル.CellCopy(newLineCell_小セル, pageDataList)
            With newLineCell_小セル
                .width = printWidthDiv4
                .Text1 = Str項目
                .height = print1行4セルの高さ
            End With
            If xcount Mod 2 = 1 And xcount <> 3 Then
                newLineCell_小セル = newLineCell_小セル.CellCopy(newLineCell_小セル, pageDataList)
                With newLineCell_小セル
                    ' The spacer width follows the column count: five columns with the 事業対象者
                    ' column, four without.
                    If fc.ToInt(iサービス種類, False) = 15 OrElse fc.ToInt(iサービス種類, False) = 78 Then
                        .width = printWidthDiv4 * 5
                    Else
                        .width = printWidthDiv4 * 4

                    End If
                    .height = 10 / 2
                End With

            End If

        Next

        Dim Top予防要支援 As Integer = newLineCell_小セル.top + newLineCell_小セル.height


        ai集計人数 = {id.予防_実人数_要支援1, id.予防_実人数_要支援2, _
                      id.事業_実人数, id.予防_実人数_合計, id.実人数_総合計}

        ' For the total column, the ratio array carries the 延べ grand total instead of a ratio. It
        ' is printed beside the 延べ人数 label with no % sign.
        ad集計人数割合 = {id.予防_実人数割合_要支援1, id.予防_実人数割合_要支援2, _
                          id.事業_実人数割合, id.予防_実人数割合_合計, id.延べ人数_総合計}

        ai延べ人数 = {id.予防_延べ人数_要支援1, id.予防_延べ人数_要支援2, _
                      id.事業_延べ人数, id.予防_延べ人数_合計, 0}

        ad延べ人数割合 = {id.予防_延べ人数割合_要支援1, id.予防_延べ人数割合_要支援2, _
                          id.事業_延べ人数割合, id.予防_延べ人数割合_合計, 0}



        indexcnt = 0
        For Each YousienStr As String In YousienString
            ' For kinds other than 15 and 78, indexcnt still advances on the skipped column, so
            ' labels, counts and ratios stay aligned by index.
            If indexcnt = 2 AndAlso fc.ToInt(iサービス種類, False) <> 15 AndAlso fc.ToInt(iサービス種類, False) <> 78 Then
                '從事業所以外には、事業対象者の項目を省く。
                indexcnt += 1
                Continue For
            End If
            newLineCell2 = newLineCell2.CellCopy(newLineCell2, pageDataList, FCLib.en.印刷セル_コピー方向.右へ)
            With newLineCell2
                .Text1 = YousienStr
                ' The empty last label becomes a double-width total header with its frame on.
                ' Beneath it, the cell is halved into a 実人数 label with the grand total and
                ' bracketed list count to its right, and below that a 延べ人数 label with the 延べ grand
                ' total to its right.
                If indexcnt = 4 Then

                    .Text1 = "利用者数合計"
                    .width *= 2
                    .left += 150
                    .NoFrame = False
                End If

            End With
            Dim clmCell As c印刷_Cell = newLineCell2.CellCopy(newLineCell2, pageDataList)
            With clmCell
                If indexcnt = 4 Then
                    .width /= 2
                    .Text1 = "実人数"
                    newLineCell = clmCell.CellCopy(clmCell, pageDataList, FCLib.en.印刷セル_コピー方向.右へ)
                    newLineCell.Text1 = ai集計人数(indexcnt)
                    newLineCell.Text1 &= "(" & (id.Dic要介護_一覧人数.Count + id.Dic要支援_一覧人数.Count) & ")"
                Else
                    .Text1 = ai集計人数(indexcnt)
                    If indexcnt = 3 Then
                        .Text1 &= "(" & id.Dic要支援_一覧人数.Count & ")"
                    End If

                End If
            End With

            clmCell = clmCell.CellCopy(clmCell, pageDataList)
            With clmCell
                If indexcnt = 4 Then
                    .Text1 = ad集計人数割合(indexcnt)
                    .Text1 = "延べ人数"
                    newLineCell = clmCell.CellCopy(clmCell, pageDataList, FCLib.en.印刷セル_コピー方向.右へ)
                    newLineCell.Text1 = ad集計人数割合(indexcnt)
                Else
                    .Text1 = ad集計人数割合(indexcnt) & "%"

                End If
                '右端セル
            End With

            ' The second pair (延べ) is drawn only for the per-level and subtotal columns.
            If indexcnt <> 4 Then
                '次の段(トップ)

                clmCell = clmCell.CellCopy(clmCell, pageDataList)
                With clmCell
                    .top += 5
                    .Text1 = ai延べ人数(indexcnt)
                End With

                '次の段(右下)
                clmCell = clmCell.CellCopy(clmCell, pageDataList)
                With clmCell
                    .Text1 = ad延べ人数割合(indexcnt) & "%"
                End With

                left_Setho = clmCell.left
                width_Setho = clmCell.width
            End If
            indexcnt += 1
        Next


        ' Time-band tables appear only for these four kinds; every other code goes straight to the
        ' office name.
        If fc.ToInt(iサービス種類, False) = 15 OrElse fc.ToInt(iサービス種類, False) = 16 _
            OrElse fc.ToInt(iサービス種類, False) = 72 OrElse fc.ToInt(iサービス種類, False) = 78 Then

            newLineCell = newLineCell_小セル.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)
            With newLineCell
                .NoFrame = True
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                .top += 50
                .left = 0
                .Fontsize = 11


                If fc.ToInt(iサービス種類, False) = 78 Then

                    .Text1 = "地域密着型通所介護　介護サービス・提供時間別延べ人数"
                Else
                    .Text1 = "介護サービス・提供時間別延べ人数"

                End If
            End With


            Dim time As String() = {""}

            Dim ai時間数 As Double() = {}


            ' Labels and counts are parallel arrays. Kind 16 has an extra 1–2 hour band at the
            ' front, reading the same 通所_ counters that its helper fills.
            Select Case fc.ToInt(iサービス種類, False)
                Case 15, 72, 78
                    time = {"2時間以上3時間未満", "3時間以上4時間未満", "4時間以上5時間未満", "5時間以上6時間未満", "6時間以上7時間未満", "7時間以上8時間未満", "8時間以上9時間未満", _
                               "9時間以上10時間未満", "10時間以上11時間未満", "11時間以上12時間未満", "12時間以上13時間未満", "13時間以上14時間未満"
                           }

                    ai時間数 = {id.通所_2時間以上3時間未満, id.通所_3時間以上4時間未満, id.通所_4時間以上5時間未満, _
                                id.通所_5時間以上6時間未満, id.通所_6時間以上7時間未満, _
                                id.通所_7時間以上8時間未満, id.通所_8時間以上9時間未満, _
                                id.通所_9時間以上10時間未満, id.通所_10時間以上11時間未満, _
                                 id.通所_11時間以上12時間未満, id.通所_12時間以上13時間未満, _
                                 id.通所_13時間以上14時間未満}
                Case 16
                    time = {"1時間以上2時間未満", "2時間以上3時間未満", "3時間以上4時間未満", "4時間以上5時間未満", "5時間以上6時間未満", "6時間以上7時間未満", "7時間以上8時間未満", "8時間以上9時間未満", _
                               "9時間以上10時間未満", "10時間以上11時間未満", "11時間以上12時間未満", "12時間以上13時間未満", "13時間以上14時間未満"
                           }
                    ai時間数 = {id.通所_1時間以上2時間未満, id.通所_2時間以上3時間未満, id.通所_3時間以上4時間未満, _
                               id.通所_4時間以上5時間未満, id.通所_5時間以上6時間未満, id.通所_6時間以上7時間未満, _
                               id.通所_7時間以上8時間未満, id.通所_8時間以上9時間未満, id.通所_9時間以上10時間未満, _
                               id.通所_10時間以上11時間未満, _
                                 id.通所_11時間以上12時間未満, id.通所_12時間以上13時間未満, _
                                 id.通所_13時間以上14時間未満}

            End Select

            ' The helper draws seven bands per line, so 12 bands print as 7 then 5, and kind 16's
            ' 13 bands as 7 then 6.
            print実績集計表_通所系_提供時間別延べ人数(pageDataList, newLineCell, time, ai時間数)


            ' The 療養 table for 15 reads the 通所介護_ counters, which Make通所系サービス時間帯 fills only from
            ' kind 15 records.
            If fc.ToInt(iサービス種類, False) = 15 Then
                If cm自社.詳細_通所介護_施設区分_優先_療養型通所介護 = True Then
                    newLineCell = newLineCell_小セル.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)
                    With newLineCell
                        .NoFrame = True
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                        .top += 350
                        .left = 0
                        .Fontsize = 11
                        .Text1 = "療養通所介護　介護サービス・提供時間別延べ人数"

                    End With
                    time = {
                                "3時間以上4時間未満", "4時間以上5時間未満", "5時間以上6時間未満", "6時間以上7時間未満", "7時間以上8時間未満", "8時間以上9時間未満"
                           }
                    ai時間数 = {
                                id.通所介護_3時間以上4時間未満, id.通所介護_4時間以上5時間未満, id.通所介護_5時間以上6時間未満, id.通所介護_6時間以上7時間未満, id.通所介護_7時間以上8時間未満, id.通所介護_8時間以上9時間未満}

                    print実績集計表_療養通所介護系_提供時間別延べ人数(pageDataList, newLineCell, time, ai時間数)


                End If
            End If
            If fc.ToInt(iサービス種類, False) = 78 Then

                If rh自社.詳細_78_地域密着型通所介護_施設区分_優先_療養型通所介護 = True Then
                    newLineCell = newLineCell_小セル.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)
                    With newLineCell
                        .NoFrame = True
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                        .top += 350
                        .left = 0
                        .Fontsize = 11
                        .Text1 = "療養通所介護　介護サービス・提供時間別延べ人数"

                    End With

                    ' Kind 78 has only two 地域療養 counters, which Make通所系サービス時間帯 fills only when the
                    ' hour value is 93 or 96.
                    time = {"3時間以上6時間未満", "6時間以上8時間未満"}
                    ai時間数 = {id.地域療養通所介護_3時間以上6時間未満, id.地域療養通所介護_6時間以上8時間未満}
                    print実績集計表_療養通所介護系_提供時間別延べ人数(pageDataList, newLineCell, time, ai時間数)
                End If
            End If

            ' The next section moves down 550 when a 療養 table was drawn and 350 otherwise. For 15
            ' and 78 the cell stays blank and their label comes later, while 16 and 72 are
            ' labelled as preventive here.
            newLineCell = newLineCell_小セル.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)
            With newLineCell
                .NoFrame = True
                .Text1 = ""
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                If fc.ToInt(iサービス種類, False) = 78 Then
                    If rh自社.詳細_78_地域密着型通所介護_施設区分_優先_療養型通所介護 = True Then
                        .top += 550
                    Else
                        .top += 350

                    End If

                ElseIf fc.ToInt(iサービス種類, False) = 15 Then

                    If cm自社.詳細_通所介護_施設区分_優先_療養型通所介護 = True Then
                        .top += 550
                    Else
                        .top += 350

                    End If
                Else
                    .top += 350


                    .Fontsize = 11
                    .Text1 = "介護予防サービス・提供時間別延べ人数"


                End If
                .left = 0
            End With

            ' Kind 72 reuses the seven-per-line helper with the 予防認知通所 counters, which are filled
            ' from 74 records.
            If iサービス種類 = "72" Then

                time = {"2時間以上3時間未満", "3時間以上4時間未満", "4時間以上5時間未満", "5時間以上6時間未満", "6時間以上7時間未満", "7時間以上8時間未満", "8時間以上9時間未満", _
                           "9時間以上10時間未満", "10時間以上11時間未満", "11時間以上12時間未満", "12時間以上13時間未満", "13時間以上14時間未満"
                       }

                ai時間数 = {id.予防認知通所_2時間以上3時間未満, id.予防認知通所_3時間以上4時間未満, id.予防認知通所_4時間以上5時間未満, _
                            id.予防認知通所_5時間以上6時間未満, id.予防認知通所_6時間以上7時間未満, _
                            id.予防認知通所_7時間以上8時間未満, id.予防認知通所_8時間以上9時間未満, _
                            id.予防認知通所_9時間以上10時間未満, id.予防認知通所_10時間以上11時間未満, _
                             id.予防認知通所_11時間以上12時間未満, id.予防認知通所_12時間以上13時間未満, _
                             id.予防認知通所_13時間以上14時間未満}
                print実績集計表_通所系_提供時間別延べ人数(pageDataList, newLineCell, time, ai時間数)

            Else
                ' Within the outer condition only 16 reaches here: five preventive bands, each a
                ' fifth of the width, with the label above the count.
                If fc.ToInt(iサービス種類, False) <> 15 AndAlso fc.ToInt(iサービス種類, False) <> 78 Then
                    time = {"3時間以上4時間未満", "4時間以上5時間未満", "5時間以上6時間未満", "6時間以上7時間未満", "7時間以上"
                           }

                    ai時間数 = {id.通所予防_3時間以上4時間未満, id.通所予防_4時間以上5時間未満, id.通所予防_5時間以上6時間未満, id.通所予防_6時間以上7時間未満, id.通所予防_7時間以上
                                }


                    For xcount As Integer = 0 To time.Length - 1
                        If xcount = 0 Then
                            newLineCell = newLineCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)
                        Else
                            newLineCell = newLineCell.CellCopy(pageDataList)

                        End If
                        With newLineCell
                            .NoFrame = False
                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                            .Text1 = time(xcount)
                            .Fontsize = 9
                            .width = m印刷処理.PrintableSize.Width / 5
                            .height = 50
                        End With

                        Dim newLineCell2_youka As c印刷_Cell = newLineCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)


                        With newLineCell2_youka
                            .height = 50
                            .Text1 = ai時間数(xcount)


                        End With

                    Next

                End If

            End If


            ' Kinds 15 and 78 get the general-program table, pulled up 50 from the cell below the
            ' last one, with three bands each a quarter of the width.
            If fc.ToInt(iサービス種類, False) = 15 OrElse fc.ToInt(iサービス種類, False) = 78 Then

                newLineCell = newLineCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)
                With newLineCell
                    .NoFrame = True
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                    .top -= 50
                    .left = 0
                    .Fontsize = 11
                    .Text1 = "総合事業サービス・提供時間別延べ人数"
                End With
                time = {"5時間未満", "5時間以上7時間未満", "7時間以上"}

                ai時間数 = {id.通所事業_5時間未満, id.通所事業_5時間以上7時間未満, id.通所事業_7時間以上}


                For xcount As Integer = 0 To time.Length - 1
                    If xcount = 0 Then
                        newLineCell = newLineCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)
                    Else
                        newLineCell = newLineCell.CellCopy(pageDataList)

                    End If
                    With newLineCell
                        .NoFrame = False
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                        .Text1 = time(xcount)
                        .Fontsize = 9
                        .width = m印刷処理.PrintableSize.Width / 4
                        .height = 50
                    End With

                    Dim newLineCell2_youka As c印刷_Cell = newLineCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)

                    With newLineCell2_youka
                        .height = 50
                        .Text1 = ai時間数(xcount)


                    End With

                Next
            End If
            'リハビリのセルを作る

            If iサービス種類 = "16" Then
                ' Rehabilitation-management tables in seven blocks, one per addition type. Each
                ' block is a label column plus five care-level columns, each a sixth of the width,
                ' with rows for the level label, the 延べ count and the distinct count.
                newLineCell = newLineCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)
                With newLineCell
                    .NoFrame = True
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                    .top += 100
                    .left = 0
                    .Fontsize = 11
                    .Text1 = "リハビリマネジメント加算Ⅰ　実施人数"

                End With
                ' 延べ counts by care level; the distinct counts come from the dictionary sizes.
                ' Column xcount reads index xcount - 1, so column 1 is 要介護１.
                Dim ai集計回数 As Double() = {id.リハマネ実施Ⅰ_延_要介護1, id.リハマネ実施Ⅰ_延_要介護2, _
                                              id.リハマネ実施Ⅰ_延_要介護3, id.リハマネ実施Ⅰ_延_要介護4, _
                                              id.リハマネ実施Ⅰ_延_要介護5}

                ai集計人数 = {id.Dicリハマネ実施Ⅰ_実_要介護1.Count, id.Dicリハマネ実施Ⅰ_実_要介護2.Count, _
                                              id.Dicリハマネ実施Ⅰ_実_要介護3.Count, id.Dicリハマネ実施Ⅰ_実_要介護4.Count, _
                                              id.Dicリハマネ実施Ⅰ_実_要介護5.Count}
                For xcount As Integer = 0 To {"", "要介護1", "要介護2", "要介護3", "要介護4", "要介護5"}.Count - 1
                    If xcount = 0 Then
                        newLineCell = newLineCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)
                    Else
                        newLineCell = newLineCell.CellCopy(pageDataList)

                    End If
                    With newLineCell
                        .NoFrame = False
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                        If xcount = 0 Then
                            .Text1 = ""
                        Else
                            .Text1 = YoukaigoString(xcount - 1)

                        End If
                        .Fontsize = 9
                        .width = m印刷処理.PrintableSize.Width / 6
                        .height = 40
                    End With

                    Dim newLineCell2_youka As c印刷_Cell = newLineCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)


                    With newLineCell2_youka
                        .height = 40
                        If xcount = 0 Then
                            .Text1 = "延べ人数"

                        Else
                            .Text1 = ai集計回数(xcount - 1)

                        End If

                    End With
                    newLineCell2_youka = newLineCell2_youka.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)

                    With newLineCell2_youka
                        If xcount = 0 Then
                            .Text1 = "実人数"
                        Else
                            .Text1 = ai集計人数(xcount - 1)
                        End If

                    End With

                Next
                ' Each following block starts 120 below the last cell drawn.
                newLineCell = newLineCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)
                With newLineCell
                    .NoFrame = True
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                    .top += 120
                    .left = 0
                    .Fontsize = 11
                    .Text1 = "リハビリマネジメント加算Ⅱ1　実施人数"

                End With
                ' Ⅱ1 block, filled by make通所リハビリ集計データ from addition codes whose first character is
                ' 3.
                ai集計回数 = {id.リハマネ実施Ⅱ1_延_要介護1, id.リハマネ実施Ⅱ1_延_要介護2, _
                              id.リハマネ実施Ⅱ1_延_要介護3, id.リハマネ実施Ⅱ1_延_要介護4, _
                              id.リハマネ実施Ⅱ1_延_要介護5}

                ai集計人数 = {id.Dicリハマネ実施Ⅱ1_実_要介護1.Count, id.Dicリハマネ実施Ⅱ1_実_要介護2.Count, _
                                              id.Dicリハマネ実施Ⅱ1_実_要介護3.Count, id.Dicリハマネ実施Ⅱ1_実_要介護4.Count, _
                                              id.Dicリハマネ実施Ⅱ1_実_要介護5.Count}
                For xcount As Integer = 0 To {"", "要介護1", "要介護2", "要介護3", "要介護4", "要介護5"}.Count - 1
                    If xcount = 0 Then
                        newLineCell = newLineCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)
                    Else
                        newLineCell = newLineCell.CellCopy(pageDataList)

                    End If
                    With newLineCell
                        .NoFrame = False
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                        If xcount = 0 Then
                            .Text1 = ""
                        Else
                            .Text1 = YoukaigoString(xcount - 1)

                        End If
                        .Fontsize = 9
                        .width = m印刷処理.PrintableSize.Width / 6
                        .height = 40
                    End With

                    Dim newLineCell2_youka As c印刷_Cell = newLineCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)


                    With newLineCell2_youka
                        .height = 40
                        If xcount = 0 Then
                            .Text1 = "延べ人数"

                        Else
                            .Text1 = ai集計回数(xcount - 1)

                        End If

                    End With
                    newLineCell2_youka = newLineCell2_youka.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)

                    With newLineCell2_youka
                        If xcount = 0 Then
                            .Text1 = "実人数"
                        Else
                            .Text1 = ai集計人数(xcount - 1)
                        End If

                    End With

                Next
                newLineCell = newLineCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)
                With newLineCell
                    .NoFrame = True
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                    .top += 120
                    .left = 0
                    .Fontsize = 11
                    .Text1 = "リハビリマネジメント加算Ⅱ2　実施人数"
                End With
                ' Ⅱ2 block, from codes starting with 4.
                ai集計回数 = {id.リハマネ実施Ⅱ2_延_要介護1, id.リハマネ実施Ⅱ2_延_要介護2, _
                               id.リハマネ実施Ⅱ2_延_要介護3, id.リハマネ実施Ⅱ2_延_要介護4, _
                               id.リハマネ実施Ⅱ2_延_要介護5}


                ai集計人数 = {id.Dicリハマネ実施Ⅱ2_実_要介護1.Count, id.Dicリハマネ実施Ⅱ2_実_要介護2.Count, _
                                              id.Dicリハマネ実施Ⅱ2_実_要介護3.Count, id.Dicリハマネ実施Ⅱ2_実_要介護4.Count, _
                                              id.Dicリハマネ実施Ⅱ2_実_要介護5.Count}
                For xcount As Integer = 0 To {"", "要介護1", "要介護2", "要介護3", "要介護4", "要介護5"}.Count - 1
                    If xcount = 0 Then
                        newLineCell = newLineCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)
                    Else
                        newLineCell = newLineCell.CellCopy(pageDataList)

                    End If
                    With newLineCell
                        .NoFrame = False
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                        If xcount = 0 Then
                            .Text1 = ""
                        Else
                            .Text1 = YoukaigoString(xcount - 1)

                        End If
                        .Fontsize = 9
                        .width = m印刷処理.PrintableSize.Width / 6
                        .height = 40
                    End With

                    Dim newLineCell2_youka As c印刷_Cell = newLineCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)


                    With newLineCell2_youka
                        .height = 40
                        If xcount = 0 Then
                            .Text1 = "延べ人数"

                        Else
                            .Text1 = ai集計回数(xcount - 1)

                        End If

                    End With

                    newLineCell2_youka = newLineCell2_youka.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)

                    With newLineCell2_youka
                        If xcount = 0 Then
                            .Text1 = "実人数"
                        Else
                            .Text1 = ai集計人数(xcount - 1)
                        End If

                    End With

                Next


                newLineCell = newLineCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)
                With newLineCell
                    .NoFrame = True
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                    .top += 120
                    .left = 0
                    .Fontsize = 11
                    .Text1 = "リハビリマネジメント加算Ⅲ1　実施人数"
                End With
                ' Ⅲ1 block, from codes starting with 5.
                ai集計回数 = {id.リハマネ実施Ⅲ1_延_要介護1, id.リハマネ実施Ⅲ1_延_要介護2, _
                               id.リハマネ実施Ⅲ1_延_要介護3, id.リハマネ実施Ⅲ1_延_要介護4, _
                               id.リハマネ実施Ⅲ1_延_要介護5}

                ai集計人数 = {id.Dicリハマネ実施Ⅲ1_実_要介護1.Count, id.Dicリハマネ実施Ⅲ1_実_要介護2.Count, _
                                              id.Dicリハマネ実施Ⅲ1_実_要介護3.Count, id.Dicリハマネ実施Ⅲ1_実_要介護4.Count, _
                                              id.Dicリハマネ実施Ⅲ1_実_要介護5.Count}
                For xcount As Integer = 0 To {"", "要介護1", "要介護2", "要介護3", "要介護4", "要介護5"}.Count - 1
                    If xcount = 0 Then
                        newLineCell = newLineCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)
                    Else
                        newLineCell = newLineCell.CellCopy(pageDataList)

                    End If
                    With newLineCell
                        .NoFrame = False
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                        If xcount = 0 Then
                            .Text1 = ""
                        Else
                            .Text1 = YoukaigoString(xcount - 1)

                        End If
                        .Fontsize = 9
                        .width = m印刷処理.PrintableSize.Width / 6
                        .height = 40
                    End With

                    Dim newLineCell2_youka As c印刷_Cell = newLineCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)


                    With newLineCell2_youka
                        .height = 40
                        If xcount = 0 Then
                            .Text1 = "延べ人数"

                        Else
                            .Text1 = ai集計回数(xcount - 1)

                        End If

                    End With

                    newLineCell2_youka = newLineCell2_youka.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)

                    With newLineCell2_youka
                        If xcount = 0 Then
                            .Text1 = "実人数"
                        Else
                            .Text1 = ai集計人数(xcount - 1)
                        End If

                    End With

                Next
                newLineCell = newLineCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)
                With newLineCell
                    .NoFrame = True
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                    .top += 120
                    .left = 0
                    .Fontsize = 11
                    .Text1 = "リハビリマネジメント加算Ⅲ2　実施人数"
                End With
                ' Ⅲ2 block, from codes starting with 6.
                ai集計回数 = {id.リハマネ実施Ⅲ2_延_要介護1, id.リハマネ実施Ⅲ2_延_要介護2, _
                               id.リハマネ実施Ⅲ2_延_要介護3, id.リハマネ実施Ⅲ2_延_要介護4, _
                               id.リハマネ実施Ⅲ2_延_要介護5}
                ai集計人数 = {id.Dicリハマネ実施Ⅲ2_実_要介護1.Count, id.Dicリハマネ実施Ⅲ2_実_要介護2.Count, _
                                              id.Dicリハマネ実施Ⅲ2_実_要介護3.Count, id.Dicリハマネ実施Ⅲ2_実_要介護4.Count, _
                                              id.Dicリハマネ実施Ⅲ2_実_要介護5.Count}
                For xcount As Integer = 0 To {"", "要介護1", "要介護2", "要介護3", "要介護4", "要介護5"}.Count - 1
                    If xcount = 0 Then
                        newLineCell = newLineCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)
                    Else
                        newLineCell = newLineCell.CellCopy(pageDataList)

                    End If
                    With newLineCell
                        .NoFrame = False
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                        If xcount = 0 Then
                            .Text1 = ""
                        Else
                            .Text1 = YoukaigoString(xcount - 1)

                        End If
                        .Fontsize = 9
                        .width = m印刷処理.PrintableSize.Width / 6
                        .height = 40
                    End With

                    Dim newLineCell2_youka As c印刷_Cell = newLineCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)


                    With newLineCell2_youka
                        .height = 40
                        If xcount = 0 Then
                            .Text1 = "延べ人数"

                        Else
                            .Text1 = ai集計回数(xcount - 1)

                        End If

                    End With

                    newLineCell2_youka = newLineCell2_youka.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)

                    With newLineCell2_youka
                        If xcount = 0 Then
                            .Text1 = "実人数"
                        Else
                            .Text1 = ai集計人数(xcount - 1)
                        End If

                    End With

                Next
                newLineCell = newLineCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)
                With newLineCell
                    .NoFrame = True
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                    .top += 120
                    .left = 0
                    .Fontsize = 11
                    .Text1 = "リハビリマネジメント加算Ⅳ1　実施人数"
                End With
                ' Ⅳ1 block, from codes starting with 7.
                ai集計回数 = {id.リハマネ実施Ⅳ1_延_要介護1, id.リハマネ実施Ⅳ1_延_要介護2, _
                              id.リハマネ実施Ⅳ1_延_要介護3, id.リハマネ実施Ⅳ1_延_要介護4, _
                              id.リハマネ実施Ⅳ1_延_要介護5}

                ai集計人数 = {id.Dicリハマネ実施Ⅳ1_実_要介護1.Count, id.Dicリハマネ実施Ⅳ1_実_要介護2.Count, _
                                              id.Dicリハマネ実施Ⅳ1_実_要介護3.Count, id.Dicリハマネ実施Ⅳ1_実_要介護4.Count, _
                                              id.Dicリハマネ実施Ⅳ1_実_要介護5.Count}
                For xcount As Integer = 0 To {"", "要介護1", "要介護2", "要介護3", "要介護4", "要介護5"}.Count - 1
                    If xcount = 0 Then
                        newLineCell = newLineCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)
                    Else
                        newLineCell = newLineCell.CellCopy(pageDataList)

                    End If
                    With newLineCell
                        .NoFrame = False
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                        If xcount = 0 Then
                            .Text1 = ""
                        Else
                            .Text1 = YoukaigoString(xcount - 1)

                        End If
                        .Fontsize = 9
                        .width = m印刷処理.PrintableSize.Width / 6
                        .height = 40
                    End With

                    Dim newLineCell2_youka As c印刷_Cell = newLineCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)


                    With newLineCell2_youka
                        .height = 40
                        If xcount = 0 Then
                            .Text1 = "延べ人数"

                        Else
                            .Text1 = ai集計回数(xcount - 1)

                        End If

                    End With

                    newLineCell2_youka = newLineCell2_youka.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)

                    With newLineCell2_youka
                        If xcount = 0 Then
                            .Text1 = "実人数"
                        Else
                            .Text1 = ai集計人数(xcount - 1)
                        End If

                    End With

                Next

                newLineCell = newLineCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)
                With newLineCell
                    .NoFrame = True
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                    .top += 120
                    .left = 0
                    .Fontsize = 11
                    .Text1 = "リハビリマネジメント加算Ⅳ2　実施人数"
                End With
                ' Ⅳ2 block, from codes starting with 8.
                ai集計回数 = {id.リハマネ実施Ⅳ2_延_要介護1, id.リハマネ実施Ⅳ2_延_要介護2, _
                              id.リハマネ実施Ⅳ2_延_要介護3, id.リハマネ実施Ⅳ2_延_要介護4, _
                              id.リハマネ実施Ⅳ2_延_要介護5}

                ai集計人数 = {id.Dicリハマネ実施Ⅳ2_実_要介護1.Count, id.Dicリハマネ実施Ⅳ2_実_要介護2.Count, _
                                              id.Dicリハマネ実施Ⅳ2_実_要介護3.Count, id.Dicリハマネ実施Ⅳ2_実_要介護4.Count, _
                                              id.Dicリハマネ実施Ⅳ2_実_要介護5.Count}

                For xcount As Integer = 0 To {"", "要介護1", "要介護2", "要介護3", "要介護4", "要介護5"}.Count - 1
                    If xcount = 0 Then
                        newLineCell = newLineCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)
                    Else
                        newLineCell = newLineCell.CellCopy(pageDataList)

                    End If
                    With newLineCell
                        .NoFrame = False
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                        If xcount = 0 Then
                            .Text1 = ""
                        Else
                            .Text1 = YoukaigoString(xcount - 1)

                        End If
                        .Fontsize = 9
                        .width = m印刷処理.PrintableSize.Width / 6
                        .height = 40
                    End With

                    Dim newLineCell2_youka As c印刷_Cell = newLineCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)


                    With newLineCell2_youka
                        .height = 40
                        If xcount = 0 Then
                            .Text1 = "延べ人数"

                        Else
                            .Text1 = ai集計回数(xcount - 1)

                        End If

                    End With

                    newLineCell2_youka = newLineCell2_youka.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)

                    With newLineCell2_youka
                        If xcount = 0 Then
                            .Text1 = "実人数"
                        Else
                            .Text1 = ai集計人数(xcount - 1)
                        End If

                    End With

                Next

            End If

        End If

        newLineCell = newLineCell.CellCopy(newLineCell, pageDataList)
        ' Kind 72's office line drops a further 150, and then every kind adds 100.
        If iサービス種類 = "72" Then
            newLineCell.top += 150

        End If
        With newLineCell
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            .top += 100
            .left = 0
            .Fontsize = 11
            ' The office is looked up by this page's service kind.
            .Text1 = "事業所名：" & mCashManager.Get自社情報(iサービス種類) & "　" & mCashManager.Get自社情報.自己_事業所名称リスト(iサービス種類)
        End With


    End Sub
    ''' <summary>
    ''' Draws labelled count cells for time bands. The first label sits below pCell and each later
    ''' one is copied from the previous label. From the eighth band (xcount 7) a new line starts at
    ''' left 0, 100 lower, and each band is a seventh of the printable width. a時間 needs at least as
    ''' many entries as aタイトル.
    ''' </summary>
    Private Sub print実績集計表_通所系_提供時間別延べ人数(ByRef pageDataList As List(Of c印刷_Cell), ByVal pCell As c印刷_Cell, ByVal aタイトル() As String, ByVal a時間() As Double)
        For xcount As Integer = 0 To aタイトル.Length - 1
            If xcount = 0 Then
                pCell = pCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)

            Else
                pCell = pCell.CellCopy(pageDataList)
                If xcount = 7 Then
                    With pCell
                        .left = 0
                        .top += 100
                    End With

                End If
            End If
            With pCell
                .NoFrame = False
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .Text1 = aタイトル(xcount)
                .Fontsize = 7
                .width = m印刷処理.PrintableSize.Width / 7
                .height = 50
            End With

            ' The count sits directly below its label in a larger font.
            Dim newLine小セル As c印刷_Cell = pCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)


            With newLine小セル
                .Fontsize = 9
                .height = 50
                .Text1 = a時間(xcount)
            End With

        Next
    End Sub

    ''' <summary>
    ''' Same as the helper above without the line wrap; it is used for the 療養 tables of six bands or
    ''' fewer.
    ''' </summary>
    Private Sub print実績集計表_療養通所介護系_提供時間別延べ人数(ByRef pageDataList As List(Of c印刷_Cell), ByVal pCell As c印刷_Cell, ByVal aタイトル() As String, ByVal a時間() As Double)
        For xcount As Integer = 0 To aタイトル.Length - 1
            If xcount = 0 Then
                pCell = pCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)

            Else
                pCell = pCell.CellCopy(pageDataList)
            End If
            With pCell
                .NoFrame = False
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .Text1 = aタイトル(xcount)
                .Fontsize = 7
                .width = m印刷処理.PrintableSize.Width / 7
                .height = 50
            End With

            Dim newLine小セル As c印刷_Cell = pCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下へ)


            With newLine小セル
                .Fontsize = 9
                .height = 50
                .Text1 = a時間(xcount)
            End With

        Next
    End Sub


    ''' <summary>
    ''' The fraction of an hour becomes whole minutes, with Visual Basic's rounding on the Integer
    ''' conversion. 2.5 prints as "2時間30分" and 1.75 as "1時間45分". A fraction of 0.9917 or more rounds
    ''' to 60, which is carried into the hours as one whole hour.
    ''' </summary>
    Private Function Change時間数to時分表示(ByVal mTime As Double) As String
        ' Fix truncates toward zero, so for a negative input the fraction is negative too, and
        ' Math.Sign carries -60 minutes into the hours as -1.
        Dim Decimal部分 As Double = mTime - Fix(mTime)
        Dim intMinute As Integer = 60 * Decimal部分
        Dim d時間 As Double = Fix(mTime)
        If Math.Abs(intMinute) = 60 Then
            d時間 += Math.Sign(intMinute)
            intMinute = 0
        End If
        ' The 0# format pads minutes to two digits, so 1.1 hours prints as 1時間06分.
        Return d時間 & "時間" & Format(intMinute, "0#") & "分"


    End Function

    ''' <summary>
    ''' Gets the whole-hour band (in時) for kinds 15, 72 and 78 from the service code name through
    ''' the Ver4対応_サービスコード helpers, then adds one to the matching general band. Any other kind
    ''' returns without counting.
    ''' </summary>
    Private Sub Make通所系サービス時間帯(ByVal mp As c月間DB_データ, ByVal id As i集計データ)
        Dim in時 As Integer
        Dim is時間分数 As Integer

        Select Case mp.Intサービス種類
            Case 15
                Ver4対応_サービスコード.s_Get_15_プロパティ(mp.Intサービス種類, mp.対象_サービスコード名称, "", "", in時, is時間分数)

            Case 72
                Ver4対応_サービスコード.s_Get_72_74_プロパティ(mp.Intサービス種類, mp.対象_サービスコード名称, "", "", in時, is時間分数)

            Case 78
                Ver4対応_サービスコード.s_Get_78_プロパティ(mp.Intサービス種類, mp.対象_サービスコード名称, "", "", in時, is時間分数)
            Case Else
                Exit Sub


        End Select

        ' Hour values outside 2–13 add nothing to the general bands.
        Select Case in時
            Case 2
                id.通所_2時間以上3時間未満 += 1
            Case 3
                id.通所_3時間以上4時間未満 += 1
            Case 4
                id.通所_4時間以上5時間未満 += 1
            Case 5
                id.通所_5時間以上6時間未満 += 1
            Case 6
                id.通所_6時間以上7時間未満 += 1
            Case 7
                id.通所_7時間以上8時間未満 += 1
            Case 8
                id.通所_8時間以上9時間未満 += 1
            Case 9
                id.通所_9時間以上10時間未満 += 1
            Case 10
                id.通所_10時間以上11時間未満 += 1
            Case 11
                id.通所_11時間以上12時間未満 += 1
            Case 12
                id.通所_12時間以上13時間未満 += 1
            Case 13
                id.通所_13時間以上14時間未満 += 1

        End Select

        ' Kind 15 also feeds the 療養 counters, with band 2 folded into the 3–4 hour counter. A
        ' 2-hour record therefore adds to both 通所_2時間以上3時間未満 and 通所介護_3時間以上4時間未満.
        If mp.Intサービス種類 = 15 Then
            Select Case in時
                Case 2
                    id.通所介護_3時間以上4時間未満 += 1
                Case 3
                    id.通所介護_3時間以上4時間未満 += 1
                Case 4
                    id.通所介護_4時間以上5時間未満 += 1
                Case 5
                    id.通所介護_5時間以上6時間未満 += 1
                Case 6
                    id.通所介護_6時間以上7時間未満 += 1
                Case 7
                    id.通所介護_7時間以上8時間未満 += 1
                Case 8
                    id.通所介護_8時間以上9時間未満 += 1
                Case 9
                    id.通所介護_9時間以上10時間未満 += 1
                Case 10
                    id.通所介護_10時間以上11時間未満 += 1
                Case 11
                    id.通所介護_11時間以上12時間未満 += 1
                Case 12
                    id.通所介護_12時間以上13時間未満 += 1
                Case 13
                    id.通所介護_13時間以上14時間未満 += 1

            End Select

        End If

        ' Kind 78 feeds the two 地域療養 counters only for hour values 93 and 96, which the general
        ' select above ignores.
        If mp.Intサービス種類 = 78 Then
            Select Case in時
                Case 93
                    id.地域療養通所介護_3時間以上6時間未満 += 1
                Case 96
                    id.地域療養通所介護_6時間以上8時間未満 += 1
            End Select

        End If
    End Sub

    ''' <summary>
    ''' The same band tally for 74 records, into the 予防認知通所 counters. It is reached only through the
    ''' dispatch for rows coded 72.
    ''' </summary>
    Private Sub Make予防認知通所サービス時間帯(ByVal mp As c月間DB_データ, ByVal id As i集計データ)
        Dim in時 As Integer
        Dim is時間分数 As Integer

        ' No kind check here; hour values outside 2–13 simply add nothing.
        Ver4対応_サービスコード.s_Get_72_74_プロパティ(mp.Intサービス種類, mp.対象_サービスコード名称, "", "", in時, is時間分数)

        Select Case in時
            Case 2
                id.予防認知通所_2時間以上3時間未満 += 1
            Case 3
                id.予防認知通所_3時間以上4時間未満 += 1
            Case 4
                id.予防認知通所_4時間以上5時間未満 += 1
            Case 5
                id.予防認知通所_5時間以上6時間未満 += 1
            Case 6
                id.予防認知通所_6時間以上7時間未満 += 1
            Case 7
                id.予防認知通所_7時間以上8時間未満 += 1
            Case 8
                id.予防認知通所_8時間以上9時間未満 += 1
            Case 9
                id.予防認知通所_9時間以上10時間未満 += 1
            Case 10
                id.予防認知通所_10時間以上11時間未満 += 1
            Case 11
                id.予防認知通所_11時間以上12時間未満 += 1
            Case 12
                id.予防認知通所_12時間以上13時間未満 += 1
            Case 13
                id.予防認知通所_13時間以上14時間未満 += 1
        End Select
    End Sub

    ''' <summary>
    ''' Counts minutes from Get時間分数_未満か以上 into preventive bands. Under 180 counts nothing, the bands
    ''' then step by 60 minutes, and 420 or more is 7 hours and over; 250 minutes goes to 4–5 hours.
    ''' </summary>
    Private Sub calculate予防通所介護_時間数毎(ByVal mp As c月間DB_データ, ByVal id As i集計データ)
        Dim i時間分数 As Integer = Ver4対応_サービスコード.Get時間分数_未満か以上(Mid(mp.対象_サービス種類, 1, 2), mp.サービス開始日時, mp.サービス終了日時)
        If 180 <= i時間分数 AndAlso i時間分数 < 240 Then
            id.通所予防_3時間以上4時間未満 += 1

        ElseIf 240 <= i時間分数 AndAlso i時間分数 < 300 Then
            id.通所予防_4時間以上5時間未満 += 1

        ElseIf 300 <= i時間分数 AndAlso i時間分数 < 360 Then
            id.通所予防_5時間以上6時間未満 += 1
        ElseIf 360 <= i時間分数 AndAlso i時間分数 < 420 Then
            id.通所予防_6時間以上7時間未満 += 1

        ElseIf 420 <= i時間分数 Then
            id.通所予防_7時間以上 += 1

        End If

    End Sub

    ''' <summary>
    ''' General-program bands: below 300 minutes, 300–419, and 420 or more. For example, 299 counts
    ''' as under 5 hours and 300 as 5–7 hours.
    ''' </summary>
    Private Sub calculate事業通所介護_時間数毎(ByVal mp As c月間DB_データ, ByVal id As i集計データ)
        Dim i時間分数 As Integer = Ver4対応_サービスコード.Get時間分数_未満か以上(Mid(mp.対象_サービス種類, 1, 2), _
                                                                            mp.サービス開始日時, mp.サービス終了日時)
        If i時間分数 < 300 Then
            id.通所事業_5時間未満 += 1
        ElseIf 300 <= i時間分数 AndAlso i時間分数 < 420 Then
            id.通所事業_5時間以上7時間未満 += 1
        ElseIf 420 <= i時間分数 Then
            id.通所事業_7時間以上 += 1
        End If
    End Sub


    ''' <summary>
    ''' Handles kind 16 records by adding the time band, then counting the record under one addition
    ''' type chosen by the first character of the rehab-management code (2 → Ⅰ, 3 → Ⅱ1, 4 → Ⅱ2, 5 →
    ''' Ⅲ1, 6 → Ⅲ2, 7 → Ⅳ1, 8 → Ⅳ2). Only care levels 1–5 are counted; support levels and other
    ''' first characters add nothing.
    ''' </summary>
    Private Sub make通所リハビリ集計データ(ByVal mp As c月間DB_データ, ByVal id As i集計データ, ByVal cr As cCashRiyosya, ByVal hd As cCashHokensyo)
        Dim cr計算 As cCashRiyosya = cr
        Dim in時 As Integer
        Dim is時間分数 As Integer
        Ver4対応_サービスコード.s_Get_16_プロパティ(mp.Intサービス種類, mp.対象_サービスコード名称, "", "", in時, is時間分数)

        ' Hour values outside 1–13 add nothing, so a band missing from the parsed name leaves
        ' every counter unchanged.
        Select Case in時
            Case 1
                id.通所_1時間以上2時間未満 += 1
            Case 2
                id.通所_2時間以上3時間未満 += 1
            Case 3
                id.通所_3時間以上4時間未満 += 1
            Case 4
                id.通所_4時間以上5時間未満 += 1
            Case 5
                id.通所_5時間以上6時間未満 += 1
            Case 6
                id.通所_6時間以上7時間未満 += 1
            Case 7
                id.通所_7時間以上8時間未満 += 1
            Case 8
                id.通所_8時間以上9時間未満 += 1
            Case 9
                id.通所_9時間以上10時間未満 += 1
            Case 10
                id.通所_10時間以上11時間未満 += 1
            Case 11
                id.通所_11時間以上12時間未満 += 1
            Case 12
                id.通所_12時間以上13時間未満 += 1
            Case 13
                id.通所_13時間以上14時間未満 += 1
        End Select


        ' Each addition type keeps a 延べ counter and a per-level dictionary keyed by user. The
        ' dictionary's size is the distinct count printed in the rehab tables.
        If Mid(mp.対象_16_リハビリマネジメント加算, 1, 1) = "2" Then
            Select Case hd.Yokaigodo
                Case Is = "要介護１"
                    id.リハマネ実施Ⅰ_延_要介護1 += 1

                    If id.Dicリハマネ実施Ⅰ_実_要介護1.TryGetValue(mp.FK_利用者, cr計算) = False Then
                      id.Dicリハマネ実施Ⅰ_実_要介護1.Add(mp.FK_利用者, cr計算)

                    End If

                Case Is = "要介護２"
                    id.リハマネ実施Ⅰ_延_要介護2 += 1
                    If id.Dicリハマネ実施Ⅰ_実_要介護2.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅰ_実_要介護2.Add(mp.FK_利用者, cr計算)
                    End If

                Case Is = "要介護３"
                    id.リハマネ実施Ⅰ_延_要介護3 += 1
                    If id.Dicリハマネ実施Ⅰ_実_要介護3.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅰ_実_要介護3.Add(mp.FK_利用者, cr計算)
                    End If

                Case Is = "要介護４"
                    id.リハマネ実施Ⅰ_延_要介護4 += 1
                    If id.Dicリハマネ実施Ⅰ_実_要介護4.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅰ_実_要介護4.Add(mp.FK_利用者, cr計算)
                    End If

                Case Is = "要介護５"
                    id.リハマネ実施Ⅰ_延_要介護5 += 1
                    If id.Dicリハマネ実施Ⅰ_実_要介護5.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅰ_実_要介護5.Add(mp.FK_利用者, cr計算)
                    End If

            End Select
        ElseIf Mid(mp.対象_16_リハビリマネジメント加算, 1, 1) = "3" Then

            Select Case hd.Yokaigodo
                Case Is = "要介護１"
                    id.リハマネ実施Ⅱ1_延_要介護1 += 1
                    If id.Dicリハマネ実施Ⅱ1_実_要介護1.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅱ1_実_要介護1.Add(mp.FK_利用者, cr計算)

                    End If

                Case Is = "要介護２"
                    id.リハマネ実施Ⅱ1_延_要介護2 += 1
                    If id.Dicリハマネ実施Ⅱ1_実_要介護2.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅱ1_実_要介護2.Add(mp.FK_利用者, cr計算)

                    End If

                Case Is = "要介護３"
                    id.リハマネ実施Ⅱ1_延_要介護3 += 1
                    If id.Dicリハマネ実施Ⅱ1_実_要介護3.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅱ1_実_要介護3.Add(mp.FK_利用者, cr計算)

                    End If

                Case Is = "要介護４"
                    id.リハマネ実施Ⅱ1_延_要介護4 += 1
                    If id.Dicリハマネ実施Ⅱ1_実_要介護4.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅱ1_実_要介護4.Add(mp.FK_利用者, cr計算)

                    End If

                Case Is = "要介護５"
                    id.リハマネ実施Ⅱ1_延_要介護5 += 1
                    If id.Dicリハマネ実施Ⅱ1_実_要介護5.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅱ1_実_要介護5.Add(mp.FK_利用者, cr計算)

                    End If

            End Select


        ElseIf Mid(mp.対象_16_リハビリマネジメント加算, 1, 1) = "4" Then

            Select Case hd.Yokaigodo
                Case Is = "要介護１"
                    id.リハマネ実施Ⅱ2_延_要介護1 += 1
                    If id.Dicリハマネ実施Ⅱ2_実_要介護1.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅱ2_実_要介護1.Add(mp.FK_利用者, cr計算)
                    End If

                Case Is = "要介護２"
                    id.リハマネ実施Ⅱ2_延_要介護2 += 1
                    If id.Dicリハマネ実施Ⅱ2_実_要介護2.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅱ2_実_要介護2.Add(mp.FK_利用者, cr計算)
                    End If

                Case Is = "要介護３"
                    id.リハマネ実施Ⅱ2_延_要介護3 += 1
                    If id.Dicリハマネ実施Ⅱ2_実_要介護3.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅱ2_実_要介護3.Add(mp.FK_利用者, cr計算)
                    End If

                Case Is = "要介護４"
                    id.リハマネ実施Ⅱ2_延_要介護4 += 1
                    If id.Dicリハマネ実施Ⅱ2_実_要介護4.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅱ2_実_要介護4.Add(mp.FK_利用者, cr計算)
                    End If

                Case Is = "要介護５"
                    id.リハマネ実施Ⅱ2_延_要介護5 += 1
                    If id.Dicリハマネ実施Ⅱ2_実_要介護5.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅱ2_実_要介護5.Add(mp.FK_利用者, cr計算)
                    End If

            End Select
        ElseIf Mid(mp.対象_16_リハビリマネジメント加算, 1, 1) = "5" Then
            Select Case hd.Yokaigodo
                Case Is = "要介護１"
                    id.リハマネ実施Ⅲ1_延_要介護1 += 1
                    If id.Dicリハマネ実施Ⅲ1_実_要介護1.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅲ1_実_要介護1.Add(mp.FK_利用者, cr計算)
                    End If

                Case Is = "要介護２"
                    id.リハマネ実施Ⅲ1_延_要介護2 += 1
                    If id.Dicリハマネ実施Ⅲ1_実_要介護2.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅲ1_実_要介護2.Add(mp.FK_利用者, cr計算)
                    End If

                Case Is = "要介護３"
                    id.リハマネ実施Ⅲ1_延_要介護3 += 1
                    If id.Dicリハマネ実施Ⅲ1_実_要介護3.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅲ1_実_要介護3.Add(mp.FK_利用者, cr計算)
                    End If

                Case Is = "要介護４"
                    id.リハマネ実施Ⅲ1_延_要介護4 += 1
                    If id.Dicリハマネ実施Ⅲ1_実_要介護4.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅲ1_実_要介護4.Add(mp.FK_利用者, cr計算)
                    End If

                Case Is = "要介護５"
                    id.リハマネ実施Ⅲ1_延_要介護5 += 1
                    If id.Dicリハマネ実施Ⅲ1_実_要介護5.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅲ1_実_要介護5.Add(mp.FK_利用者, cr計算)
                    End If

            End Select
        ElseIf Mid(mp.対象_16_リハビリマネジメント加算, 1, 1) = "6" Then
            Select Case hd.Yokaigodo
                Case Is = "要介護１"
                    id.リハマネ実施Ⅲ2_延_要介護1 += 1
                    If id.Dicリハマネ実施Ⅲ2_実_要介護1.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅲ2_実_要介護1.Add(mp.FK_利用者, cr計算)
                    End If

                Case Is = "要介護２"
                    id.リハマネ実施Ⅲ2_延_要介護2 += 1
                    If id.Dicリハマネ実施Ⅲ2_実_要介護2.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅲ2_実_要介護2.Add(mp.FK_利用者, cr計算)
                    End If

                Case Is = "要介護３"
                    id.リハマネ実施Ⅲ2_延_要介護3 += 1
                    If id.Dicリハマネ実施Ⅲ2_実_要介護3.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅲ2_実_要介護3.Add(mp.FK_利用者, cr計算)
                    End If

                Case Is = "要介護４"
                    id.リハマネ実施Ⅲ2_延_要介護4 += 1
                    If id.Dicリハマネ実施Ⅲ2_実_要介護4.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅲ2_実_要介護4.Add(mp.FK_利用者, cr計算)
                    End If

                Case Is = "要介護５"
                    id.リハマネ実施Ⅲ2_延_要介護5 += 1
                    If id.Dicリハマネ実施Ⅲ2_実_要介護5.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅲ2_実_要介護5.Add(mp.FK_利用者, cr計算)
                    End If

            End Select
        ElseIf Mid(mp.対象_16_リハビリマネジメント加算, 1, 1) = "7" Then
            Select Case hd.Yokaigodo
                Case Is = "要介護１"
                    id.リハマネ実施Ⅳ1_延_要介護1 += 1
                    If id.Dicリハマネ実施Ⅳ1_実_要介護1.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅳ1_実_要介護1.Add(mp.FK_利用者, cr計算)
                    End If

                Case Is = "要介護２"
                    id.リハマネ実施Ⅳ1_延_要介護2 += 1
                    If id.Dicリハマネ実施Ⅳ1_実_要介護2.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅳ1_実_要介護2.Add(mp.FK_利用者, cr計算)
                    End If

                Case Is = "要介護３"
                    id.リハマネ実施Ⅳ1_延_要介護3 += 1
                    If id.Dicリハマネ実施Ⅳ1_実_要介護3.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅳ1_実_要介護3.Add(mp.FK_利用者, cr計算)
                    End If

                Case Is = "要介護４"
                    id.リハマネ実施Ⅳ1_延_要介護4 += 1
                    If id.Dicリハマネ実施Ⅳ1_実_要介護4.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅳ1_実_要介護4.Add(mp.FK_利用者, cr計算)
                    End If

                Case Is = "要介護５"
                    id.リハマネ実施Ⅳ1_延_要介護5 += 1
                    If id.Dicリハマネ実施Ⅳ1_実_要介護5.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅳ1_実_要介護5.Add(mp.FK_利用者, cr計算)
                    End If

            End Select
        ElseIf Mid(mp.対象_16_リハビリマネジメント加算, 1, 1) = "8" Then
            Select Case hd.Yokaigodo
                Case Is = "要介護１"
                    id.リハマネ実施Ⅳ2_延_要介護1 += 1
                    If id.Dicリハマネ実施Ⅳ2_実_要介護1.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅳ2_実_要介護1.Add(mp.FK_利用者, cr計算)
                    End If

                Case Is = "要介護２"
                    id.リハマネ実施Ⅳ2_延_要介護2 += 1
                    If id.Dicリハマネ実施Ⅳ2_実_要介護2.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅳ2_実_要介護2.Add(mp.FK_利用者, cr計算)
                    End If

                Case Is = "要介護３"
                    id.リハマネ実施Ⅳ2_延_要介護3 += 1
                    If id.Dicリハマネ実施Ⅳ2_実_要介護3.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅳ2_実_要介護3.Add(mp.FK_利用者, cr計算)
                    End If

                Case Is = "要介護４"
                    id.リハマネ実施Ⅳ2_延_要介護4 += 1
                    If id.Dicリハマネ実施Ⅳ2_実_要介護4.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅳ2_実_要介護4.Add(mp.FK_利用者, cr計算)
                    End If

                Case Is = "要介護５"
                    id.リハマネ実施Ⅳ2_延_要介護5 += 1
                    If id.Dicリハマネ実施Ⅳ2_実_要介護5.TryGetValue(mp.FK_利用者, cr計算) = False Then
                        id.Dicリハマネ実施Ⅳ2_実_要介護5.Add(mp.FK_利用者, cr計算)
                    End If

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Single-month runs get a one-line note in size 8. Multi-month runs get a two-line note in
    ''' size 7, warning that the bracketed count adds month-end levels across months and can exceed
    ''' the real number of users.
    ''' </summary>
    Private Sub create人数の注意書き(ByRef targetCell As c印刷_Cell)
        With targetCell
            If Is連続して印刷 Then
                .Fontsize = 8
                .Text1 = "※実人数は算定上の人数。()内は月末時点での要介護度で計算した人数です。"
            Else
                .Fontsize = 7
                .Text1 = "※実人数は算定上の人数。()内は複数月の各月末時点での要介護度で計算した人数の合計人数です。"
                .Text2 = "　要介護度が変わった利用者がいらっしゃる場合、実際の利用者数より多くなる場合があります。"
            End If
        End With
    End Sub

End Class
