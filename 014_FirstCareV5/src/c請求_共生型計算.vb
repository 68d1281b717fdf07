' Builds and prices the 共生型 reduction rows for a 国保連 claim. New_Remake共生型減算行_国保連用 groups schedule
' rows of the qualifying service types by office, service type, satellite and the over-30-day
' flag, then by 共生型 category. It clones one row per category of 2 or more, resets it in
' initNew共生型行, and passes the new rows to insert減算行 to be placed in the provision list.
' s_Calc共生型減算行_単位数 later fills the units on those rows from matching schedule rows using the rates
' in get減算率, and calc特地or中山間_元となる単位数 reads the results back, so the three must run in that order.
' c請求_利用者JOB情報 only holds per-user job fields.
Imports FCLib

''' <summary>
''' 国保連請求時に使う、共生型計算を行うクラスです。
''' </summary>
Public Class c請求_共生型計算
    ''' <summary>
    ''' Used only to insert the finished reduction rows into the provision list.
    ''' </summary>
    Private w減算型計算 As New c請求_減算型計算
#Region "共生型対象サービス"
    ''' <summary>
    ''' 共生型対象サービス判定
    ''' </summary>
    ''' <param name="iサービス種類"></param>
    ''' <returns></returns>
    Private Function is共生型対象サービス(ByVal iサービス種類 As String) As Boolean
        ' Only these five service type codes take part; any other code, including Nothing, returns
        ' False.
        Select Case iサービス種類
            Case "11", "15", "78", _
                    "21", "24"
                Return True
            Case Else

        End Select
        Return False
    End Function
#End Region

#Region "共生型コード"
    ''' <summary>
    ''' 減算分を作成するための行の、共生型コードを取得する。
    ''' </summary>
    ''' <param name="iサービス種類"></param>
    ''' <param name="i区分"></param>
    ''' <returns></returns>
    Private Function get共生型コード(ByVal iサービス種類 As String, ByVal i区分 As String) As String

        ' A category that no inner Case matches falls through to String.Empty, for example service
        ' "11" with category 5. For "21" and "24" the category is ignored.
        Select Case iサービス種類
            Case "11"
                Select Case fc.ToInt(i区分, False)
                    Case 2
                        Return c月間スケジュール11_訪問介護.Code共生型サービス居宅介護１

                    Case 3
                        Return c月間スケジュール11_訪問介護.Code共生型サービス居宅介護２

                    Case 4
                        Return c月間スケジュール11_訪問介護.Code共生型サービス重度訪問介護

                End Select

            Case "15"
                Select Case fc.ToInt(i区分, False)
                    Case 2
                        Return c月間スケジュール15_通所介護.Code共生型サービス生活

                    Case 3
                        Return c月間スケジュール15_通所介護.Code共生型サービス自立

                    Case 4
                        Return c月間スケジュール15_通所介護.Code共生型サービス児童

                    Case 5
                        Return c月間スケジュール15_通所介護.Code共生型サービスデイ

                End Select

            Case "78"
                Select Case fc.ToInt(i区分, False)
                    Case 2
                        Return c月間スケジュール78_地域密着型通所介護.Code共生型サービス生活

                    Case 3
                        Return c月間スケジュール78_地域密着型通所介護.Code共生型サービス自立

                    Case 4
                        Return c月間スケジュール78_地域密着型通所介護.Code共生型サービス児童

                    Case 5
                        Return c月間スケジュール78_地域密着型通所介護.Code共生型サービスデイ

                End Select
            Case "21", "24"
                Return c月間スケジュール21_短期生活.Code短期生活共生型サービス
            Case Else

        End Select

        Return String.Empty
    End Function
#End Region

#Region "共生型減算率"
    ''' <summary>
    ''' 共生型減算率を取得
    ''' </summary>
    ''' <param name="iサービス種類"></param>
    ''' <param name="i区分"></param>
    ''' <returns></returns>
    Private Shared Function get減算率(ByVal iサービス種類 As String, ByVal i区分 As String) As Double
        ' Rates are negative, so the units computed from them are negative reduction amounts. For
        ' example, service "15" with category 3 gives -0.05.
        Select Case iサービス種類
            Case "11"
                Select Case fc.ToInt(i区分, False)
                    Case 2
                        Return -0.3

                    Case 3, 4
                        Return -0.07

                End Select

            Case "15"
                Select Case fc.ToInt(i区分, False)
                    Case 2
                        Return -0.07

                    Case 3
                        Return -0.05

                    Case 4, 5
                        Return -0.1

                End Select

            Case "78"
                Select Case fc.ToInt(i区分, False)
                    Case 2
                        Return -0.07

                    Case 3
                        Return -0.05

                    Case 4, 5
                        Return -0.1

                End Select
            Case "21", "24"
                Return -0.08
            Case Else

        End Select

        ' A rate of 0 for unmatched input makes calc減算分単位数 return 0.
        Return 0
    End Function
#End Region

#Region "共生型減算行を作成"
    ''' <summary>
    ''' 共生型減算行を作成する
    ''' </summary>
    ''' <param name="iスケジュール_リスト"></param>
    ''' <param name="i提供票リスト"></param>
    ''' <param name="i請求対象年月_月初"></param>
    ''' <returns></returns>
    Public Function New_Remake共生型減算行_国保連用(ByVal iスケジュール_リスト As List(Of c請求_基本), ByVal i提供票リスト As List(Of c請求_基本), ByVal i請求対象年月_月初 As DateTime) As List(Of c請求_基本)

        ' Key members make the anonymous grouping type compare by value, so rows with equal
        ' office, type, satellite and 30-day flag share a group.
        Dim w昼間型or援護or自立で処理ずみのグループ = iスケジュール_リスト.
            Where(Function(row) is共生型対象サービス(row.サービス種類)).
            GroupBy(Function(row) New With {Key .事業所番号 = row.事業所番号,
                                            Key .サービス種類 = row.サービス種類,
                                            Key .FK_サテライト = row.FK_サテライト,
                                            Key .Is30日超スケジュール = row.Is30日超スケジュール}).ToList

        Dim w減算行定義リスト = New List(Of c請求_基本)


        For Each h処理対象区分 In w昼間型or援護or自立で処理ずみのグループ

            ' Rows with different 共生型 categories under the same office and service each get their
            ' own reduction row.
            Dim w共生形区分ごとにまとめる = h処理対象区分.GroupBy(Function(row) row._s共生型).ToList

            For Each h共生型ごと In w共生形区分ごとにまとめる
                If String.IsNullOrEmpty(h共生型ごと.Key) Then Continue For
                ' Only categories 2 and above produce a reduction row, matching the Case values
                ' used in get共生型コード and get減算率.
                If fc.ToInt(h共生型ごと.Key, False) <= 1 Then Continue For


                ' Each group has at least one row, so this returns the group's first row, which
                ' serves as both the clone source and the parent link.
                Dim w元データ行 As c請求_基本 = h共生型ごと.FirstOrDefault
                Dim w新規共生型行 As c請求_基本 = c請求_基本.Clone完全(w元データ行)
                initNew共生型行(w新規共生型行, h共生型ごと.FirstOrDefault, i請求対象年月_月初, h共生型ごと.Key)
                w減算行定義リスト.Add(w新規共生型行)

            Next
        Next


        ' With no reduction rows, the caller gets back the same list instance it passed in.
        If w減算行定義リスト.Count = 0 Then
            '共生型に関するデータがない。
            Return i提供票リスト
        End If

        '既存スケジュール中の同一サービスに対して、減算行を挿入
        Dim w減算行挿入済み = w減算型計算.insert減算行(i提供票リスト, w減算行定義リスト)

        Return w減算行挿入済み

    End Function
#End Region

#Region "共生型行の基本データを設定"
    ''' <summary>
    ''' 共生型行の基本データを設定
    ''' </summary>
    ''' <param name="iNewRow"></param>
    ''' <param name="i親データ行"></param>
    ''' <param name="i請求対象年月_月初"></param>
    ''' <param name="i共生型区分">共生型区分</param>
    Private Sub initNew共生型行(ByRef iNewRow As c請求_基本,
                           ByVal i親データ行 As c請求_基本,
                           ByVal i請求対象年月_月初 As DateTime,
                           ByVal i共生型区分 As String)


        With iNewRow

            '共生型行かどうか
            .Is共生型行 = True
            'この行のコピー元となった行
            .親データ = i親データ行

            '事業所番号　＝　コピー元と同じ
            .サービスコード = get共生型コード(.サービス種類, i共生型区分)
            ' Marked as a monthly option detail row, not a total row.
            .Is明細行 = True
            .Is合計行 = False


            '計算用 訪問介護 - 3時間以内用時間数
            .訪問介護_実サービス時間数 = 0
            .摘要 = String.Empty
            '共生型行の場合、必ずオプション行を設定
            .Isオプション行 = True

            .算定単位 = en.スケジュール_算定単位.一月につき

            Dim new_サービス名称 As String = ""
            Dim new_請求単位 As Integer = 0
            Dim new_請求単位名 As String = ""
            ' The master key is the first two characters of the service type joined to the 共生型
            ' code. Only the looked-up name is kept here.
            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i請求対象年月_月初, Mid(.サービス種類, 1, 2) + .サービスコード, new_サービス名称, new_請求単位, ._対象_総合事業_適用開始年月, ._対象_総合事業_保険者番号)
            .サービス名称 = new_サービス名称
            ' Rows built from over-30-day schedules get a visible name prefix so they can be told
            ' apart.
            If .Is30日超スケジュール = True Then
                .サービス名称 = "30日超" + .サービス名称

            End If

            ' Units start at zero. s_Calc共生型減算行_単位数 fills in the real values later.
            .割引後単位数 = 0
            .サービス単位数 = 0
            .サービス開始_日時 = Nothing
            .サービス終了_日時 = Nothing

            '検索キーなどがあるもの
            .更新キー = ""

            Dim wIndexCnt As FCLib.en.保険分と公費分

            ' For each insurance/public-funds index below 最大数, the count is set to 1 where the
            ' parent had a positive count, and all unit fields are cleared.
            For wIndexCnt = 0 To FCLib.en.保険分と公費分.最大数 - 1

                If 0 < i親データ行.公費含む回数(wIndexCnt) Then

                    .公費含む回数(wIndexCnt) = 1

                End If
                .公費含むサービス単位数_金額(wIndexCnt) = 0
                .公費含む種類支給限度基準内単位数(wIndexCnt) = 0
                .公費含む区分支給限度基準内単位数(wIndexCnt) = 0
                .公費含む区分支給限度対象外_単位数(wIndexCnt) = 0

            Next wIndexCnt
        End With
    End Sub
#End Region

#Region "共生型減算行の単位数や金額を計算し設定"
    ''' <summary>
    ''' 減算行そのものの単位数や金額を計算し設定する。
    ''' </summary>
    ''' <param name="iスケジュール_リスト">利用者1人分のデータ(減算行もある)</param>
    ''' <param name="i明細行別表リスト">減算対象となる明細行（スケジュールや他特定加算減算行など）</param>
    Public Sub s_Calc共生型減算行_単位数(ByVal iスケジュール_リスト As List(Of c請求_基本), ByRef i明細行別表リスト As List(Of c請求_基本))

        ' Only rows flagged by initNew共生型行 are reduction rows to be priced.
        Dim w減算対象サービス = From row In i明細行別表リスト Where row.Is共生型行 Select row

        For Each h共生型行 In w減算対象サービス

            For hIdx保険分と公費分 As FCLib.en.保険分と公費分 = 0 To FCLib.en.保険分と公費分.最大数 - 1

                ' Rows are matched on FK_事業所 here rather than on 事業所番号 as when the rows were
                ' created, and also on service type, category and the 30-day flag.
                Dim w減算or時間数別請求対象行リスト = (From row In iスケジュール_リスト
                                           Where row.FK_事業所 = h共生型行.FK_事業所 _
                                           AndAlso row.サービス種類 = h共生型行.サービス種類 _
                                           AndAlso row._s共生型 = h共生型行._s共生型 _
                                           AndAlso row.Is30日超スケジュール = h共生型行.Is30日超スケジュール
                                           Select row).ToList

                ' The satellite filter applies only when the whole detail list holds two or more
                ' distinct satellite values. Otherwise rows from every satellite are summed
                ' together.
                If (From row In i明細行別表リスト Select row.FK_サテライト).Distinct.Count >= 2 Then
                    '同一事業所に複数の共生型事業所があり、同一サービスを提供している場合
                    w減算or時間数別請求対象行リスト = (From row In w減算or時間数別請求対象行リスト
                                        Where row.FK_サテライト = h共生型行.FK_サテライト
                                        Select row).ToList

                End If
                ' Example: matching rows totalling 1234 units for service "11", category 3, give
                ' 1234 × -0.07 = -86.38, which rounds to -86.
                Dim w元となる単位数 As Integer = w減算or時間数別請求対象行リスト.Sum(Function(row) row.公費含むサービス単位数_金額(hIdx保険分と公費分))


                h共生型行.公費含む区分支給限度基準内単位数(hIdx保険分と公費分) = calc減算分単位数(w元となる単位数, h共生型行.サービス種類, h共生型行._s共生型)
                ' The same negative amount is written to both the limit-base field and the service
                ' unit field.
                h共生型行.公費含むサービス単位数_金額(hIdx保険分と公費分) = h共生型行.公費含む区分支給限度基準内単位数(hIdx保険分と公費分)

                '回数計算
                Dim w減算行の回数 As Integer = w減算or時間数別請求対象行リスト.Sum(Function(row) row.公費含む回数(hIdx保険分と公費分))
                ' The reduction row counts once for an index if any source row has a count there,
                ' however many visits there were.
                If w減算行の回数 > 0 Then
                    h共生型行.公費含む回数(hIdx保険分と公費分) = 1
                End If

                ' The 合計 index is set to 1 on every pass, whatever the counts.
                h共生型行.公費含む回数(FCLib.en.保険分と公費分.合計) = 1

            Next hIdx保険分と公費分
        Next h共生型行
    End Sub
#End Region

#Region "減算単位数を計算"
    ''' <summary>
    ''' 共生型の減算分単位数を計算する
    ''' </summary>
    ''' <param name="w対象単位数"></param>
    ''' <param name="iサービス種類"></param>
    ''' <param name="i共生型区分"></param>
    ''' <returns></returns>
    Public Shared Function calc減算分単位数(ByVal w対象単位数 As Integer, ByVal iサービス種類 As String, ByVal i共生型区分 As String) As Integer
        ' AwayFromZero rounds halves outward, so a negative half goes to the more negative
        ' integer.
        Return Convert.ToInt32(Math.Round(w対象単位数 * get減算率(iサービス種類, i共生型区分), MidpointRounding.AwayFromZero))
    End Function
#End Region

#Region "減算元となる提供中山間、特地行の単位数合計を取得"
    ''' <summary>
    ''' 指定された特地or中山間行と同じサービスの共生型行の単位数を合計する
    ''' </summary>
    ''' <param name="i提供票リスト"></param>
    ''' <param name="i特地or中山間行"></param>
    ''' <param name="idx保険分と公費分"></param>
    ''' <returns></returns>
    Public Function calc特地or中山間_元となる単位数(ByVal i提供票リスト As List(Of c請求_基本), ByVal i特地or中山間行 As c請求_基本, ByVal idx保険分と公費分 As FCLib.en.保険分と公費分) As Integer

        ' This reads 区分支給限度基準内単位数, which is filled by s_Calc共生型減算行_単位数, so that method must run
        ' first. Without matching rows the sum is 0.
        Dim w減算対象行に対する減算行の単位数 = (From row In i提供票リスト
                          Where row.Is共生型行 = True _
                          AndAlso row.サービス種類 = i特地or中山間行.サービス種類 _
                          AndAlso row.FK_事業所 = i特地or中山間行.FK_事業所 _
                          AndAlso row.FK_サテライト = i特地or中山間行.FK_サテライト).
                          Sum(Function(row) row.公費含む区分支給限度基準内単位数(idx保険分と公費分))

        Return w減算対象行に対する減算行の単位数
    End Function
#End Region
End Class

''' <summary>
''' Plain per-user record of claim-job state: identity, insurance numbers, care level, which form
''' flags apply, and the error cause and message.
''' </summary>
Public Class c請求_利用者JOB情報
    Public 対象年月 As DateTime
    Public FK_利用者 As String
    Public 氏名 As String
    Public 氏名_カナ As String
    Public 保険者番号 As String
    Public 被保険者番号 As String
    Public 要介護度 As String
    Public YomiIndex As Integer
    Public Is予防 As Boolean
    Public Is他事業所 As Boolean
    Public Is様式11 As Boolean
    Public Is様式11_新規 As Boolean
    Public Is様式11_修正 As Boolean
    Public Is様式11_取消 As Boolean
    Public Is様式7 As Boolean
    Public Is様式2 As Boolean
    ''' <summary>
    ''' Set together with ErrMsg when processing this user fails.
    ''' </summary>
    Public エラー要因 As en.請求_利用者JOB_定義
    Public ErrMsg As String

End Class
