' Builds the statistics behind the monthly plan and result screens: per-staff or per-office counts
' of users by plan status, care level, sex, application stage and household type, plus staff
' qualification tallies, assessment and plan-age buckets, and display helpers for pie charts, line
' charts and year-month combo boxes. The Make… routines pick users from the mCashManager cache and
' read month rows through cAdo. They route each user into a cCareManager entry through the Create…
' overloads, which find or add the entry and then call setCareManagerData to raise its counters.
' The Sum… and Calc… routines then fold a finished entry list into totals, full-time equivalents
' and fee tiers. Calcケアマネ_常勤換算時間 fills shared log strings that GetLog延べ勤務時間数と未設定職員名 hands out, so
' it must run first, and Sum合計_サービス計画書 replaces the shared name lists on cサービス計画書_Data on every
' call.
Imports FCLib

Public Class c統計情報


    ''' <summary>
    ''' One aggregation bucket keyed by 職員コード, which holds a staff code or, when grouping by office,
    ''' a service office key (see Create居宅支援事業所リスト). Nothing in this class resets the counters:
    ''' setCareManagerData and the monthly CreateCareManagerList only add to them, so each
    ''' statistics run needs a cleared list.
    ''' </summary>
    Public Class cCareManager
        '事業所ごとのケアマネ情報
        Public 職員コード As String

        '氏名
        Public 氏名 As String
        Public 氏名_かな As String

        '有効
        Public Is有効 As Boolean

        'ケアマネか
        Public Isケアマネ As Boolean

        ''' <summary>
        ''' When True, setCareManagerData returns without counting any user for this entry, and in
        ''' the 包括支援版 Calcケアマネ_常勤換算時間 skips the entry altogether.
        ''' </summary>
        Public Is委託先のケアマネージャー As Boolean

        '週当たりの稼働時間数
        Public 週当たりの勤務時間数 As Double

        ''' <summary>
        ''' Plan-status counters. 確定 takes confirmed rows that are not outside billing; 暫定 takes
        ''' provisional rows and also any row marked outside billing; 未作成 takes users with no row.
        ''' Each status is split into 要介護, 要支援 and 事業, and cソート_CareManager orders entries on the
        ''' sum of these nine plus 人数_保険証なし.
        ''' </summary>
        Public 人数_確定_要介護 As Integer
        Public 人数_確定_要支援 As Integer
        Public 人数_確定_事業 As Integer
        Public 人数_暫定_要介護 As Integer
        Public 人数_暫定_要支援 As Integer
        Public 人数_暫定_事業 As Integer
        Public 人数_未作成_要介護 As Integer
        Public 人数_未作成_要支援 As Integer
        Public 人数_未作成_事業 As Integer
        ''' <summary>
        ''' Users whose insured number is empty; such a user adds here instead of to any status,
        ''' level or application column.
        ''' </summary>
        Public 人数_保険証なし As Integer


        ''' <summary>
        ''' Sex-by-level counts, filled only on the 確定 billable path. A user is male when the first
        ''' character of seibetu is 男 and female otherwise, so a blank value lands in the female
        ''' columns.
        ''' </summary>
        Public 人数_男性_要支援1 As Integer
        Public 人数_男性_要支援2 As Integer
        Public 人数_男性_経過介護 As Integer
        Public 人数_男性_要介護1 As Integer
        Public 人数_男性_要介護2 As Integer
        Public 人数_男性_要介護3 As Integer
        Public 人数_男性_要介護4 As Integer
        Public 人数_男性_要介護5 As Integer
        Public 人数_女性_要支援1 As Integer
        Public 人数_女性_要支援2 As Integer
        Public 人数_女性_経過介護 As Integer
        Public 人数_女性_要介護1 As Integer
        Public 人数_女性_要介護2 As Integer
        Public 人数_女性_要介護3 As Integer
        Public 人数_女性_要介護4 As Integer
        Public 人数_女性_要介護5 As Integer
        Public 人数_男性_事業 As Integer
        Public 人数_女性_事業 As Integer

        ''' <summary>
        ''' Application stage from the first character of the application category: 4 or 5 counts as
        ''' 申請済み, 1, 2, 3 or N as 申請中, and anything else in neither column.
        ''' </summary>
        Public 人数_居宅_申請済み As Integer
        Public 人数_予防_申請済み As Integer
        Public 人数_居宅_申請中 As Integer
        Public 人数_予防_申請中 As Integer

        ''' <summary>
        ''' Household type from the first character of cr.Setai (1, 2 or 3). Any other value,
        ''' including blank, goes to 人数_世帯類型なし, and it is counted for every user routed to the
        ''' entry, with or without insurance.
        ''' </summary>
        Public 人数_ひとり暮らし As Integer
        Public 人数_夫婦のみ世帯 As Integer
        Public 人数_その他家族と同居など As Integer
        Public 人数_世帯類型なし As Integer

        ''' <summary>
        ''' Twelve slots, indices 0 to 11, addressed by the month index passed to the monthly
        ''' CreateCareManagerList; an index outside that range throws IndexOutOfRangeException.
        ''' </summary>
        Public 人数_月別_利用者数(11) As Integer
        Public 単位数_月別_利用単位数(11) As Integer


        ''' <summary>
        ''' Keys of users counted on the preventive branch of setCareManagerData.
        ''' get要支援_総合事業サービス利用者数 walks this list, and a user routed twice to the same entry appears
        ''' twice.
        ''' </summary>
        Public 予防利用者_PK_Key_List As New List(Of String)

    End Class

    ''' <summary>
    ''' Orders entries by descending total of users, so the entry with the most users comes first
    ''' after List.Sort.
    ''' </summary>
    Public Class cソート_CareManager
        Implements Generic.IComparer(Of cCareManager)

        Public Function Compare(ByVal x As cCareManager, ByVal y As cCareManager) As Integer Implements System.Collections.Generic.IComparer(Of cCareManager).Compare
            Dim rtn As Integer

            ' Returns y's total minus x's total. Example: x has 3 users and y has 5, giving 2, so
            ' y sorts ahead of x; equal totals give 0, and List.Sort does not keep the previous
            ' order for those.
            rtn = (y.人数_確定_要介護 + y.人数_確定_要支援 + y.人数_確定_事業 + _
                 y.人数_暫定_要介護 + y.人数_暫定_要支援 + y.人数_暫定_事業 + y.人数_保険証なし + _
                    y.人数_未作成_要介護 + y.人数_未作成_要支援 + y.人数_未作成_事業) - _
                   (x.人数_確定_要介護 + x.人数_確定_要支援 + x.人数_確定_事業 + _
                    x.人数_暫定_要介護 + x.人数_暫定_要支援 + x.人数_暫定_事業 + x.人数_保険証なし + _
                       x.人数_未作成_要介護 + x.人数_未作成_要支援 + x.人数_未作成_事業)

            Return rtn
        End Function

    End Class

    ''' <summary>
    ''' Per-office tally keyed by FK_Key. Total and Ari are plain counters filled by callers, and
    ''' the two flags start as True and False, the starting values for combining row checks with And
    ''' and Or respectively.
    ''' </summary>
    Public Class cJigyosyo_Data


        Public FK_Key As String
        Public Total As Integer
        Public Ari As Integer

        Public Is提供モード_事業所単位で全チェックあり As Boolean = True
        Public Is提供モード_事業所単位で最低一つ以上のチェックあり As Boolean = False

        ''' <summary>
        ''' Find-or-create by key: returns the entry with the same FK_Key, or appends a new one with
        ''' only FK_Key set, so one key never gets two entries. The lookup is a linear scan of the
        ''' list.
        ''' </summary>
        Public Shared Function CreateJigyosyoData(iKey As String, iJigyosyoList As List(Of cJigyosyo_Data)) As cJigyosyo_Data

            For Each li As cJigyosyo_Data In iJigyosyoList
                If li.FK_Key = iKey Then
                    Return li
                End If
            Next

            Dim rtn As New cJigyosyo_Data
            rtn.FK_Key = iKey
            iJigyosyoList.Add(rtn)

            Return rtn
        End Function

    End Class

    ''' <summary>
    ''' One row of the staff qualification table: a qualification column name and how many valid
    ''' staff holding it fall into each of the four employment categories.
    ''' </summary>
    Public Class c職員資格_Data

        Public 資格_名称 As String

        Public 人数_職員区分_常勤専従 As Integer
        Public 人数_職員区分_常勤非専従 As Integer
        Public 人数_職員区分_非常勤専従 As Integer
        Public 人数_職員区分_非常勤非専従 As Integer

        ''' <summary>
        ''' Counts valid staff by qualification and employment category for one service type. Only
        ''' the first two characters of the type are used, e.g. 1511 becomes 15. The result has one
        ''' row per entry in that type's qualification list, seeded on the first valid staff row. A
        ''' type not listed in the Select, or a table with no valid staff, returns an empty list.
        ''' </summary>
        Public Shared Function Sum職員資格人数_サービス種類別(iサービス種類 As String) As List(Of c職員資格_Data)

            iサービス種類 = Mid(iサービス種類, 1, 2)

            Dim ado As cAdo

            Dim サービス種類 As Integer = fc.ToInt(iサービス種類, False)

            ado = fc.AdoObj_Seq

            Dim rtn As New List(Of c職員資格_Data)

            With ado

                ' Reads every staff row. The qualification and duty names in the shared arrays are
                ' used directly as Boolean column names, and the 職員区分NN column holds the
                ' employment category text for type NN.
                .GetRs_SelectAll("M_登録情報_職員", "", "")

                Dim sei_mei As String
                Dim kbn_colName As String
                Do Until .EOF

                    ' Rows with 有効フラグ False are not counted, but the loop still advances past them
                    ' with MoveNext at the bottom.
                    If .GetBoolean("有効フラグ") Then

                        kbn_colName = ""

                        sei_mei = .GetString("職員名称_姓") & .GetString("職員名称_名")

                        Select Case サービス種類

                            Case 43


                                kbn_colName = "職員区分43"

                                ' Rows are seeded once, in the order of 資格名称43List, so every
                                ' qualification appears in the result even with zero counts.
                                If rtn.Count = 0 Then
                                    For Each kikaku_name As String In 資格名称43List
                                        Dim n As New c職員資格_Data
                                        n.資格_名称 = kikaku_name
                                        rtn.Add(n)
                                    Next
                                End If

                                ' A staff member is counted once per held qualification. The first
                                ' duty flag found True triggers the counting, and the Exit For
                                ' after it stops the duty loop, so holding two duties does not
                                ' double the numbers.
                                For Each kikaku_R5担当 As String In 資格サービス種類別担当43List
                                    If .GetBoolean(kikaku_R5担当) Then
                                        For Each kikaku_name As String In 資格名称43List
                                            If kikaku_name <> "" AndAlso .GetBoolean(kikaku_name) Then
                                                For Each te As c職員資格_Data In rtn
                                                    If kikaku_name = te.資格_名称 Then

                                                        ' Only the four exact category texts add to a count;
                                                        ' any other value, including blank, leaves the row
                                                        ' as it is. Example: a staff row with 資格_看護師 and
                                                        ' 資格_その他 both True and 職員区分43 equal to 常勤専従 adds one
                                                        ' to 常勤専従 on both rows.
                                                        Select Case .GetString(kbn_colName)
                                                            Case "常勤専従" : te.人数_職員区分_常勤専従 += 1
                                                            Case "常勤非専従" : te.人数_職員区分_常勤非専従 += 1
                                                            Case "非常勤専従" : te.人数_職員区分_非常勤専従 += 1
                                                            Case "非常勤非専従" : te.人数_職員区分_非常勤非専従 += 1
                                                        End Select
                                                        Exit For
                                                    End If
                                                Next
                                            End If
                                        Next
                                        Exit For
                                    End If
                                Next

                            ' Shared branch for the other supported types. The If chain picks the
                            ' category column, duty list and qualification list; types 76 and 77
                            ' reuse the 73 arrays but read their own category column.
                            Case 11, 12, 13, 14, 15, 16, 17, 31, 71, 72, 73, 76, 77


                                Dim s担当業務_list() As String = Nothing
                                Dim s資格_list() As String = Nothing
                                If 11 = サービス種類 Then kbn_colName = "職員区分11" : s担当業務_list = 資格サービス種類別担当11List : s資格_list = 資格名称11List
                                If 12 = サービス種類 Then kbn_colName = "職員区分12" : s担当業務_list = 資格サービス種類別担当12List : s資格_list = 資格名称12List
                                If 13 = サービス種類 Then kbn_colName = "職員区分13" : s担当業務_list = 資格サービス種類別担当13List : s資格_list = 資格名称13List
                                If 14 = サービス種類 Then kbn_colName = "職員区分14" : s担当業務_list = 資格サービス種類別担当14List : s資格_list = 資格名称14List
                                If 15 = サービス種類 Then kbn_colName = "職員区分15" : s担当業務_list = 資格サービス種類別担当15List : s資格_list = 資格名称15List
                                If 16 = サービス種類 Then kbn_colName = "職員区分16" : s担当業務_list = 資格サービス種類別担当16List : s資格_list = 資格名称16List
                                If 17 = サービス種類 Then kbn_colName = "職員区分17" : s担当業務_list = 資格サービス種類別担当17List : s資格_list = 資格名称17List
                                If 71 = サービス種類 Then kbn_colName = "職員区分71" : s担当業務_list = 資格サービス種類別担当71List : s資格_list = 資格名称71List
                                If 72 = サービス種類 Then kbn_colName = "職員区分72" : s担当業務_list = 資格サービス種類別担当72List : s資格_list = 資格名称72List
                                If 31 = サービス種類 Then kbn_colName = "職員区分31" : s担当業務_list = 資格サービス種類別担当31List : s資格_list = 資格名称31List
                                If 73 = サービス種類 Then kbn_colName = "職員区分73" : s担当業務_list = 資格サービス種類別担当73List : s資格_list = 資格名称73List
                                If 76 = サービス種類 Then kbn_colName = "職員区分76" : s担当業務_list = 資格サービス種類別担当73List : s資格_list = 資格名称73List
                                If 77 = サービス種類 Then kbn_colName = "職員区分77" : s担当業務_list = 資格サービス種類別担当73List : s資格_list = 資格名称73List


                                ' For a type whose qualification list is a single empty string,
                                ' this seeds one row with an empty name. The empty-name check
                                ' below means that row never gets a count.
                                If rtn.Count = 0 Then
                                    For Each kikaku_name As String In s資格_list
                                        Dim n As New c職員資格_Data
                                        n.資格_名称 = kikaku_name
                                        rtn.Add(n)
                                    Next
                                End If

                                For Each kikaku_R5担当 As String In s担当業務_list
                                    ' Empty duty names are skipped, so the single-empty arrays of
                                    ' 71, 72, 31 and 73 never reach GetBoolean with a blank column
                                    ' name.
                                    If kikaku_R5担当 = "" Then Continue For

                                    If .GetBoolean(kikaku_R5担当) Then
                                        For Each kikaku_name As String In s資格_list
                                            If kikaku_name <> "" AndAlso .GetBoolean(kikaku_name) Then
                                                Dim t As c職員資格_Data = Nothing
                                                For Each te As c職員資格_Data In rtn
                                                    If kikaku_name = te.資格_名称 Then
                                                        Select Case .GetString(kbn_colName)
                                                            Case "常勤専従" : te.人数_職員区分_常勤専従 += 1
                                                            Case "常勤非専従" : te.人数_職員区分_常勤非専従 += 1
                                                            Case "非常勤専従" : te.人数_職員区分_非常勤専従 += 1
                                                            Case "非常勤非専従" : te.人数_職員区分_非常勤非専従 += 1
                                                        End Select
                                                        Exit For
                                                    End If
                                                Next
                                            End If
                                        Next
                                        Exit For
                                    End If
                                Next
                            Case Else

                        End Select

                    End If

                    .MoveNext()
                Loop
            End With


            Return rtn
        End Function
    End Class


    ''' <summary>
    ''' Per-user assessment summary for Sum合計_アセスメント: which kinds of assessment exist and the age
    ''' bucket of the newest one. 最新更新日 starts at DateTime.MinValue, so the first real date always
    ''' replaces it.
    ''' </summary>
    Public Class cアセスメント_Data

        Public FK_利用者 As String
        Public 氏名 As String
        Public 最新更新日 As DateTime
        Public 作成経過状況 As FCLib.en.統計情報_アセスメント_作成経過状況

        Public Is簡易版 As Boolean
        Public Isガイドライン As Boolean


        ''' <summary>
        ''' Find-or-create by user key. A new entry is appended with FK_利用者 unset, so the caller
        ''' must assign it before the next lookup for the same user, or a second call adds another
        ''' entry.
        ''' </summary>
        Public Shared Function CreateアセスメントData(iFK_Riyosya As String, i対象年月日 As DateTime, iアセスメントList As List(Of cアセスメント_Data)) As cアセスメント_Data
            Dim tmp As cアセスメント_Data

            For Each fa As cアセスメント_Data In iアセスメントList
                If fa.FK_利用者 = iFK_Riyosya Then
                    Return fa
                End If
            Next

            tmp = New cアセスメント_Data

            iアセスメントList.Add(tmp)

            Return tmp
        End Function

    End Class

    ''' <summary>
    ''' Per-user plan document summary for Sum合計_サービス計画書: latest date and age bucket for each
    ''' document kind, plus whether the user lacks insurance or is preventive or 事業. A status field
    ''' is assigned only when the matching document date exists.
    ''' </summary>
    Public Class cサービス計画書_Data

        Public FK_利用者 As String
        Public 氏名 As String

        Public 最新更新日_サービス評価表 As DateTime
        Public 作成経過状況_サービス評価表 As FCLib.en.統計情報_サービス計画書_作成経過状況

        ''' <summary>
        ''' Monitoring and care plan dates are only filled on the 居宅支援 path; the provider path fills
        ''' the care plan and support record fields instead.
        ''' </summary>
        Public 最新更新日_モニタリングOr評価表 As DateTime
        Public 作成経過状況_モニタリングOr評価表 As FCLib.en.統計情報_サービス計画書_作成経過状況

        Public 最新更新日_支援経過記録 As DateTime
        Public 作成経過状況_支援経過記録 As FCLib.en.統計情報_サービス計画書_作成経過状況


        Public 最新更新日_予防サービス計画書 As DateTime
        Public 作成経過状況_予防サービス計画書 As FCLib.en.統計情報_サービス計画書_作成経過状況

        Public 最新更新日_居宅サービス計画書 As DateTime
        Public 作成経過状況_居宅サービス計画書 As FCLib.en.統計情報_サービス計画書_作成経過状況

        Public Is保険証なし As Boolean
        Public Is予防or事業 As Boolean

        ''' <summary>
        ''' Name lists per age bucket, shared by all instances. They stay Nothing until
        ''' Sum合計_サービス計画書 runs, and each run replaces them, so they always reflect the latest run.
        ''' </summary>
        Public Shared 予防サービス計画書_データなし_リスト As List(Of String)
        Public Shared 予防サービス計画書_1ヶ月未満_リスト As List(Of String)
        Public Shared 予防サービス計画書_2ヶ月未満_リスト As List(Of String)
        Public Shared 予防サービス計画書_3ヶ月未満_リスト As List(Of String)
        Public Shared 予防サービス計画書_4ヶ月未満_リスト As List(Of String)
        Public Shared 予防サービス計画書_4ヶ月以上_リスト As List(Of String)
        Public Shared モニタリング_データなし_リスト As List(Of String)
        Public Shared モニタリング_今月_前月ともに作成済み_リスト As List(Of String)
        Public Shared モニタリング_今月未作成_前月作成済み_リスト As List(Of String)
        Public Shared モニタリング_前々月以前に作成_リスト As List(Of String)
        Public Shared 居宅サービス計画書_データなし_リスト As List(Of String)
        Public Shared 居宅サービス計画書_4ヶ月未満_リスト As List(Of String)
        Public Shared 居宅サービス計画書_5ヶ月未満_リスト As List(Of String)
        Public Shared 居宅サービス計画書_6ヶ月未満_リスト As List(Of String)
        Public Shared 居宅サービス計画書_7ヶ月未満_リスト As List(Of String)
        Public Shared 居宅サービス計画書_7ヶ月以上_リスト As List(Of String)
        Public Shared 居宅支援経過記録_データなし_リスト As List(Of String)
        Public Shared 居宅支援経過記録_前月ともに作成済み_リスト As List(Of String)
        Public Shared 居宅支援経過記録_今月未作成_前月作成済み_リスト As List(Of String)
        Public Shared 居宅支援経過記録_前々月以前に作成_リスト As List(Of String)

        ''' <summary>
        ''' Find-or-create by user key. A new entry takes its flags from the user's insurance record
        ''' at i対象年月日: an empty insured number, a blank first character of the application category
        ''' or an empty care level marks Is保険証なし; otherwise Is予防or事業 comes from the record. As with
        ''' CreateアセスメントData, the caller sets FK_利用者.
        ''' </summary>
        Public Shared Function Createサービス計画書Data(iFK_Riyosya As String, i対象年月日 As DateTime, iサービス計画書List As List(Of cサービス計画書_Data)) As cサービス計画書_Data
            Dim rtn As cサービス計画書_Data

            For Each fa As cサービス計画書_Data In iサービス計画書List
                If fa.FK_利用者 = iFK_Riyosya Then
                    Return fa
                End If
            Next

            rtn = New cサービス計画書_Data

            Dim tmp_r As cCashRiyosya = mCashManager.Get利用者情報(iFK_Riyosya)
            Dim ho As cCashHokensyo = tmp_r.GetHokensyoInf(i対象年月日, False, "")

            If "" = ho.HihoNo OrElse "" = Mid(ho.SinseiKubun, 1, 1) Then
                rtn.Is保険証なし = True
            ElseIf "" = ho.Yokaigodo Then
                rtn.Is保険証なし = True
            Else
                rtn.Is予防or事業 = ho.IsYoboOrJigyo
            End If

            iサービス計画書List.Add(rtn)

            Return rtn
        End Function

    End Class
#Region "職員状況"


#End Region


    ''' <summary>
    ''' Qualification names for type 43. Each is read as a Boolean column of M_登録情報_職員 and becomes
    ''' the 資格_名称 of a result row in Sum職員資格人数_サービス種類別, so an entry only works while a column of
    ''' that exact name exists.
    ''' </summary>
    Public Shared 資格名称43List() As String = New String() {"資格_医師", "資格_歯科医師", "資格_薬剤師", "資格_保健師", "資格_助産師", "資格_看護師", "資格_准看護師", "資格_理学療法士", "資格_作業療法士", "資格_言語聴覚士", "資格_社会福祉士", "資格_介護福祉士", "資格_訪問介護員１級", "資格_視能訓練士", "資格_義肢装具士", "資格_歯科衛生士", "資格_あん摩マッサージ指圧師", "資格_はり師", "資格_きゅう師", "資格_柔道整復師", "資格_栄養士", "資格_管理栄養士", "資格_精神保健福祉士", "資格_その他"}
    ''' <summary>
    ''' Duty columns for type 43; a staff member is counted only when at least one of these is True.
    ''' </summary>
    Public Shared 資格サービス種類別担当43List() As String = New String() {"担当業務43_介護支援専門員", "担当業務43_主任介護支援専門員", "担当業務43_事務員", "担当業務43_その他", "担当業務43_管理者"}
    Public Shared 資格名称11List() As String = New String() {"資格_介護福祉士", "資格_訪問介護員１級", "資格_訪問介護員２級", "資格_訪問介護員３級", "資格_訪問介護員研修修了者", "資格_その他"}
    Public Shared 資格サービス種類別担当11List() As String = New String() {"担当業務_訪問介護員", "担当業務_サービス提供責任者", "担当業務_事務員", "担当業務11_その他", "担当業務11_管理者"}
    Public Shared 資格名称12List() As String = New String() {"資格_介護福祉士", "資格_訪問介護員１級", "資格_訪問介護員２級", "資格_訪問介護員３級", "資格_介護支援専門員", "資格_その他"}
    Public Shared 資格サービス種類別担当12List() As String = New String() {"担当業務_看護師", "担当業務_准看護師", "担当業務_介護職員", "担当業務_事務員", "担当業務12_その他", "担当業務12_管理者"}
    ''' <summary>
    ''' A single empty string means this type has no qualification columns; the counting loops skip
    ''' empty names, so such a type yields one empty-named row with zero counts.
    ''' </summary>
    Public Shared 資格名称13List() As String = New String(0) {""}
    Public Shared 資格サービス種類別担当13List() As String = New String() {"担当業務_保健師", "担当業務_看護師", "担当業務_准看護師", "担当業務_助産師", "担当業務_理学療法士", "担当業務_作業療法士", "担当業務_言語聴覚士", "担当業務_事務員", "担当業務13_その他", "担当業務13_管理者"}
    Public Shared 資格名称14List() As String = New String(0) {""}
    Public Shared 資格サービス種類別担当14List() As String = New String() {"担当業務_理学療法士", "担当業務_作業療法士", "担当業務_言語聴覚士", "担当業務_事務員", "担当業務14_その他", "担当業務14_管理者"}
    Public Shared 資格名称15List() As String = New String() {"資格_介護福祉士", "資格_訪問介護員１級", "資格_訪問介護員２級", "資格_訪問介護員３級", "資格_介護支援専門員", "資格_理学療法士", "資格_作業療法士", "資格_言語聴覚士", "資格_看護師及び准看護師", "資格_柔道整復師", "資格_あん摩マッサージ指圧師", "資格_その他"}
    Public Shared 資格サービス種類別担当15List() As String = New String() {"担当業務_生活相談員", "担当業務_看護職員", "担当業務_介護職員", "担当業務_機能訓練指導員", "担当業務_事務員", "担当業務15_その他", "担当業務15_管理者"}
    Public Shared 資格名称16List() As String = New String(0) {""}
    Public Shared 資格サービス種類別担当16List() As String = New String() {"担当業務_医師", "担当業務_理学療法士", "担当業務_作業療法士", "担当業務_言語聴覚士", "担当業務_事務員", "担当業務_看護職員", "担当業務_介護職員", "担当業務_相談援助員", "担当業務16_その他", "担当業務16_管理者"}
    Public Shared 資格名称17List() As String = New String() {"資格_介護福祉士", "資格_義肢装具士", "資格_保健師", "資格_看護師", "資格_理学療法士", "資格_作業療法士", "資格_社会福祉士", "資格_訪問介護員１級", "資格_准看護師", "資格_厚生労働大臣講習会修了者", "資格_都道府県知事講習会修了者", "資格_その他"}
    Public Shared 資格サービス種類別担当17List() As String = New String() {"担当業務_訪福祉用具専門相談員", "担当業務_事務員", "担当業務17_その他", "担当業務17_管理者"}

    ''' <summary>
    ''' Types 71, 72, 31 and 73, and 76 and 77 through the 73 arrays, have empty duty and
    ''' qualification arrays, so no staff is ever counted for them.
    ''' </summary>
    Public Shared 資格名称71List() As String = New String(0) {""}
    Public Shared 資格サービス種類別担当71List() As String = New String(0) {""}
    Public Shared 資格名称72List() As String = New String(0) {""}
    Public Shared 資格サービス種類別担当72List() As String = New String(0) {""}

    Public Shared 資格名称31List() As String = New String(0) {""}
    Public Shared 資格サービス種類別担当31List() As String = New String(0) {""}

    Public Shared 資格名称73List() As String = New String(0) {""}
    Public Shared 資格サービス種類別担当73List() As String = New String(0) {""}

    ''' <summary>
    ''' Log texts rebuilt by each Calcケアマネ_常勤換算時間 run and handed out by GetLog延べ勤務時間数と未設定職員名; being
    ''' shared, they hold the last run only.
    ''' </summary>
    Private Shared mLog延べ勤務時間数_内訳 As String
    Private Shared mLog職員_未設定_内訳 As String
    Private Shared mLog職員_無効_内訳 As String

#Region "Create"

    ''' <summary>
    ''' Find-or-create for grouping by care-management office. The office key PK_サービス事業者 is stored
    ''' in 職員コード, so office entries share the list, the sort and the summing routines with staff
    ''' entries. Code, name and kana are rewritten on every call, even for an existing entry.
    ''' </summary>
    Public Shared Function Create居宅支援事業所リスト(ByVal jd As cCashJigyosyo, ByVal isYobo As Boolean, ByVal iCareManagerList As List(Of cCareManager)) As cCareManager

        Dim is既存 = False
        Dim rtn As cCareManager = Nothing
        For Each cm As cCareManager In iCareManagerList
            If cm.職員コード = jd.PK_サービス事業者 Then
                is既存 = True
                rtn = cm
                Exit For
            End If
        Next

        If is既存 = False Then
            rtn = New cCareManager

            ' A new Integer array is already zero; the loop makes the reset of all twelve month
            ' slots explicit before the entry joins the list.
            For i = 0 To 11
                rtn.人数_月別_利用者数(i) = 0
                rtn.単位数_月別_利用単位数(i) = 0
            Next
            iCareManagerList.Add(rtn)
        End If

        With rtn

            .職員コード = jd.PK_サービス事業者
            ' The display name is the office's individual name for type 46 when preventive, else
            ' for 43, cut to 11 characters by Mid. IIf evaluates both GetKobetuMeisyo calls
            ' whatever isYobo is.
            .氏名 = Mid(CStr(IIf(isYobo, jd.GetKobetuMeisyo(46), jd.GetKobetuMeisyo(43))), 1, 11)
            .氏名_かな = jd.名称_フリガナ

        End With

        Return rtn
    End Function

    ''' <summary>
    ''' 居宅介護支援事業所のケアマネを戻します。
    ''' </summary>
    Public Shared Function Create居宅支援事業所リスト(ByVal cr As cCashRiyosya, ByVal i被保_居宅支援事業所番号またはFK_包括事業所 As String, ByVal isHokensyo As Boolean, iSinseiKubun As String, ByVal isYobo As Boolean, ByVal iYokaigodo As String, ByVal jotai As String, isSeikyuTaisyogai As Boolean, ByVal iCareManagerList As List(Of cCareManager)) As cCareManager

        ' Routes one user to the entry of the office recorded on their insurance record, then
        ' counts them there. The office is looked up by service type: 43 for care, 46 when
        ' preventive, and AF when the care level is 事業対象者, which takes precedence over isYobo.
        Dim jd As cCashJigyosyo = Nothing

        Dim J_Key43 As String = ""
        Dim JigyosyoNo43 As String = ""
        Dim jigyosyoNo_jno As String = "" 'FC_Support事業所No
        Dim sv_type As String = "43"
        If isYobo Then sv_type = "46"
        If iYokaigodo = "事業対象者" Then sv_type = "AF"

        ' Resolves the office number for that type into the key J_Key43 (and the office number
        ' into JigyosyoNo43); jd is then fetched from the cache by that key.
        mCashManager.Get_サービス事業所情報_JigyosyoNo(sv_type, i被保_居宅支援事業所番号またはFK_包括事業所, _
                                                   J_Key43, JigyosyoNo43, False, "", "", True)

        jd = mCashManager.Get_サービス事業所情報_PK_Key(J_Key43)


        ' An empty key only leads to the diagnostic print; the routine carries on with the jd the
        ' cache returned for it.
        If "" = J_Key43 Then
            J_Key43 = J_Key43
            If cr.simei = "山田 太郎" Then
                cr = cr
            End If
            Debug.Print(" 事業所情報取得不可 " & sv_type & ":" & i被保_居宅支援事業所番号またはFK_包括事業所 & " 氏名：" & cr.simei)
        End If

        ' On a hit the existing entry is reused without touching its name; on a miss the office
        ' overload above creates the entry and fills the name fields.
        Dim isExist As Boolean = False
        Dim rtn As cCareManager = Nothing
        For Each cm As cCareManager In iCareManagerList
            If cm.職員コード = jd.PK_サービス事業者 Then
                isExist = True
                rtn = cm
                Exit For
            End If
        Next

        If isExist = False Then
            rtn = Create居宅支援事業所リスト(jd, isYobo, iCareManagerList)
        End If

        'Setting Data
        setCareManagerData(rtn, cr, isHokensyo, iSinseiKubun, isYobo, iYokaigodo, jotai, isSeikyuTaisyogai)

        If "" = rtn.氏名 Then
            rtn = rtn
        End If

        Return rtn
    End Function

    ''' <summary>
    ''' 職員の一覧が欲しい場合はこっちを使う
    ''' </summary>
    ''' <param name="sd">相談員取得</param>
    ''' <param name="iCareManagerList">データセット先</param>
    ''' <returns></returns>
    Public Shared Function CreateCareManagerList(ByVal sd As cデータ_ログイン, ByVal iCareManagerList As List(Of cCareManager)) As cCareManager

        ' Find-or-create keyed by the staff code of sd. Name and kana are rebuilt from surname and
        ' given name joined by a space, and Is有効 is copied every call.
        Dim is既存 = False
        Dim rtn As cCareManager = Nothing
        For Each cm As cCareManager In iCareManagerList
            If cm.職員コード = sd.SyokuinCode Then
                is既存 = True
                rtn = cm
                Exit For
            End If
        Next

        If is既存 = False Then
            rtn = New cCareManager

            For i = 0 To 11
                rtn.人数_月別_利用者数(i) = 0
                rtn.単位数_月別_利用単位数(i) = 0
            Next
            iCareManagerList.Add(rtn)
        End If

        With rtn

            .職員コード = sd.SyokuinCode
            .氏名 = sd.Sei & " " & sd.Mei
            .氏名_かな = sd.SeiFurigana & " " & sd.MeiFurigana

            ' Isケアマネ, weekly hours and the consignment flag are set only when 職員区分43 is filled and
            ' not なし and one of the two care-manager duty flags is True. They are never set back,
            ' so staff failing this keep Isケアマネ False and hours 0, which Calcケアマネ_常勤換算時間 counts as
            ' 未設定.
            If "" <> sd.職員区分43 AndAlso "なし" <> sd.職員区分43 Then
                If sd.担当業務43_介護支援専門員 OrElse sd.担当業務43_主任介護支援専門員 Then
                    .Isケアマネ = True
                    .週当たりの勤務時間数 = sd.常勤換算時間
                    .Is委託先のケアマネージャー = sd.委託先_介護支援専門員
                End If
            End If

            .Is有効 = sd.IsYuko

        End With

        Return rtn
    End Function


    ''' <summary>
    ''' Create後、setCareManagerData
    ''' </summary>
    Private Shared Sub setCareManagerData(ByRef cm As cCareManager, ByVal cr As cCashRiyosya, ByVal isHokensyo As Boolean, iSinseiKubun As String, ByVal isYobo As Boolean, ByVal iYokaigodo As String, ByVal jotai As String, isSeikyuTaisyogai As Boolean)

        ' Consigned care managers are excluded from every counter, including household type and
        ' the preventive key list.
        If cm.Is委託先のケアマネージャー Then
            Return
        End If

        ' Adds one user to the entry. Exactly one of three branches runs: no insurance,
        ' preventive, or care and 事業; within it the user goes to one status column, to a
        ' sex-by-level column only on the 確定 billable path, and to at most one application column.
        ' The household count after the branches applies to every user.
        With cm

            If isHokensyo = False Then
                '保険証がなしか

                .人数_保険証なし += 1

            ElseIf isYobo Then
                '保険証がありかつ予防

                'この予防サービス計画書を作成している者の数

                If jotai = "確定" AndAlso Not isSeikyuTaisyogai Then

                    ' 確定 and billable only. Example: jotai 確定 with isSeikyuTaisyogai True skips
                    ' this branch and is counted as 暫定 below. Only the full-width levels 要支援１ and
                    ' 要支援２ reach a sex column; any other level adds to 人数_確定_要支援 alone.
                    .人数_確定_要支援 += 1
                    Select Case iYokaigodo
                        Case "要支援１"
                            If "男" = Mid(cr.seibetu, 1, 1) Then
                                .人数_男性_要支援1 += 1
                            Else
                                .人数_女性_要支援1 += 1
                            End If
                        Case "要支援２"
                            If "男" = Mid(cr.seibetu, 1, 1) Then
                                .人数_男性_要支援2 += 1
                            Else
                                .人数_女性_要支援2 += 1
                            End If
                        Case Else
                            cr = cr
                    End Select
                ElseIf jotai = "暫定" OrElse isSeikyuTaisyogai Then

                    ' Provisional rows, and any row marked outside billing whatever its state.
                    .人数_暫定_要支援 += 1

                Else
                    '"未作成"

                    .人数_未作成_要支援 += 1

                End If

                'Eval
                If "4" = Mid(iSinseiKubun, 1, 1) OrElse "5" = Mid(iSinseiKubun, 1, 1) Then
                    ' Uses only the first character of iSinseiKubun; a value starting with
                    ' anything other than 1 to 5 or N adds to neither application column.
                    .人数_予防_申請済み += 1
                Else
                    If "1" = Mid(iSinseiKubun, 1, 1) OrElse "2" = Mid(iSinseiKubun, 1, 1) OrElse "3" = Mid(iSinseiKubun, 1, 1) OrElse "N" = Mid(iSinseiKubun, 1, 1) Then
                        .人数_予防_申請中 += 1
                    End If
                End If

                ' Recorded for every insured preventive user whatever the status, for the
                ' service-unit count in get要支援_総合事業サービス利用者数.
                cm.予防利用者_PK_Key_List.Add(cr.PK_Key)

            Else
                '保険証がありかつ居宅

                If jotai = "確定" AndAlso Not isSeikyuTaisyogai Then

                    ' 事業対象者 goes to the 事業 columns and every other level to 要介護, including levels
                    ' the Select below does not recognise.
                    If iYokaigodo = "事業対象者" Then
                        .人数_確定_事業 += 1
                    Else
                        .人数_確定_要介護 += 1
                    End If

                    Select Case iYokaigodo
                        Case "経過介護"
                            If "男" = Mid(cr.seibetu, 1, 1) Then
                                .人数_男性_経過介護 += 1
                            Else
                                .人数_女性_経過介護 += 1
                            End If
                        Case "要介護１"
                            If "男" = Mid(cr.seibetu, 1, 1) Then
                                .人数_男性_要介護1 += 1
                            Else
                                .人数_女性_要介護1 += 1
                            End If
                        Case "要介護２"
                            If "男" = Mid(cr.seibetu, 1, 1) Then
                                .人数_男性_要介護2 += 1
                            Else
                                .人数_女性_要介護2 += 1
                            End If
                        Case "要介護３"
                            If "男" = Mid(cr.seibetu, 1, 1) Then
                                .人数_男性_要介護3 += 1
                            Else
                                .人数_女性_要介護3 += 1
                            End If
                        Case "要介護４"
                            If "男" = Mid(cr.seibetu, 1, 1) Then
                                .人数_男性_要介護4 += 1
                            Else
                                .人数_女性_要介護4 += 1
                            End If
                        Case "要介護５"
                            If "男" = Mid(cr.seibetu, 1, 1) Then
                                .人数_男性_要介護5 += 1
                            Else
                                .人数_女性_要介護5 += 1
                            End If
                        Case "事業対象者"
                            If "男" = Mid(cr.seibetu, 1, 1) Then
                                .人数_男性_事業 += 1
                            Else
                                .人数_女性_事業 += 1
                            End If
                        Case Else
                            cr = cr
                    End Select
                ElseIf jotai = "暫定" OrElse isSeikyuTaisyogai Then
                    ' Same 暫定 rule as the preventive branch, split into 事業 and 要介護.
                    If iYokaigodo = "事業対象者" Then
                        .人数_暫定_事業 += 1
                    Else
                        .人数_暫定_要介護 += 1
                    End If
                Else
                    '"未作成"
                    If iYokaigodo = "事業対象者" Then
                        .人数_未作成_事業 += 1
                    Else
                        .人数_未作成_要介護 += 1
                    End If
                End If

                'Eval
                If "4" = Mid(iSinseiKubun, 1, 1) OrElse "5" = Mid(iSinseiKubun, 1, 1) Then
                    ' Same first-character rule as for preventive users, into the 居宅 columns.
                    .人数_居宅_申請済み += 1
                Else
                    If "1" = Mid(iSinseiKubun, 1, 1) OrElse "2" = Mid(iSinseiKubun, 1, 1) OrElse "3" = Mid(iSinseiKubun, 1, 1) OrElse "N" = Mid(iSinseiKubun, 1, 1) Then
                        .人数_居宅_申請中 += 1
                    End If
                End If

            End If

            '世帯類型
            If "1" = Mid(cr.Setai, 1, 1) Then
                ' Household type follows the status branches so that users without insurance are
                ' included too.
                .人数_ひとり暮らし += 1
            ElseIf "2" = Mid(cr.Setai, 1, 1) Then
                .人数_夫婦のみ世帯 += 1
            ElseIf "3" = Mid(cr.Setai, 1, 1) Then
                .人数_その他家族と同居など += 1
            Else
                .人数_世帯類型なし += 1
            End If


        End With

    End Sub
    ''' <summary>
    ''' Routes one user to the entry of staff i担当者コード and counts them. Billing exclusion is always
    ''' passed as False, so a 確定 row always lands in the 確定 columns. With is無効な利用者は除外する True an
    ''' invalid user returns Nothing without counting, so a caller using that option has to check
    ''' for Nothing.
    ''' </summary>
    Public Shared Function CreateCareManagerList(ByVal cr As cCashRiyosya, ByVal i担当者コード As String, ByVal isHokensyo As Boolean, iSinseiKubun As String, ByVal isYobo As Boolean, ByVal iYokaigodo As String, ByVal jotai As String, ByVal iCareManagerList As List(Of cCareManager), Optional is無効な利用者は除外する As Boolean = False) As cCareManager

        If is無効な利用者は除外する AndAlso cr.IsYuko = False Then
            Return Nothing
        End If

        Dim is既存 = False
        Dim rtn As cCareManager = Nothing
        For Each cm As cCareManager In iCareManagerList
            If cm.職員コード = i担当者コード Then
                is既存 = True
                rtn = cm
                Exit For
            End If
        Next

        If is既存 = False Then
            ' On a miss the entry is created from the staff record. When that record's code is
            ' empty, the entry is keyed by the empty string, so every later unassigned or unknown
            ' code finds that same entry and its name is overwritten by the latest call.
            rtn = CreateCareManagerList(mCashManager.Get職員情報(i担当者コード), iCareManagerList)
        End If

        With rtn

            .職員コード = rtn.職員コード
            .氏名 = rtn.氏名

            ' An empty code marks the entry as *未指定* when no code was passed, or *削除*(code) when
            ' the passed code had no staff record. Example: a code S01 with no record shows
            ' *削除*(S01).
            If "" = .職員コード Then
                If "" = i担当者コード Then
                    .氏名 = "*未指定*"
                Else
                    .氏名 = "*削除*(" & i担当者コード & ")"
                End If
            End If

        End With

        If "KY014577" = cr.PK_Key Then
            cr = cr
        End If

        If jotai = "確定" Then

        End If

        setCareManagerData(rtn, cr, isHokensyo, iSinseiKubun, isYobo, iYokaigodo, jotai, False)

        Return rtn

    End Function
    ''' <summary>
    ''' 月間スケジュールを作成している人を取りたい場合
    ''' </summary>
    Public Shared Function CreateCareManagerList(ByVal i対象年月日 As DateTime, ByVal cr As cCashRiyosya, ByVal i担当者コード As String, ByVal i月Index As Integer,
                                                 ByVal iPK_Jigyosyo43 As String,
                                                 ByVal i支援費区分 As String, ByVal i特定集中減算 As String, ByVal i運営基準減算 As String, ByVal i中山間事業所加算 As String, ByVal i中山間利用者加算 As String,
                                                 ByVal i初回加算 As String,
                                                 ByVal i特定事業所加算 As String,
                                                 ByVal i特定事業所加算Ⅳ As String,
                                                 ByVal i入院時連携加算 As String,
                                                 ByVal i退院_退所加算 As String,
                                                 ByVal i緊急時カンファレンス連携加算 As String,
                                                 ByVal i看護小規模連携加算 As String,
                                                 ByVal i小規模連携加算 As String,
                                                 ByVal iターミナルケア加算 As String,
                                                 ByVal i要介護度 As String, ByVal is予防 As Boolean,
                                                 ByVal iCareManagerList As List(Of cCareManager), ByVal is事業対象 As Boolean) As cCareManager

        ' Monthly variant: adds one user and their billed units for the month at i月Index (0 to 11)
        ' to the staff entry. Units are the base service code's units plus each add-on whose flag
        ' matches; a flag value of 2 turns most add-ons on.
        Dim is既存 = False
        Dim rtn As cCareManager = Nothing
        For Each cm As cCareManager In iCareManagerList
            If cm.職員コード = i担当者コード Then
                is既存 = True
                rtn = cm
                Exit For
            End If
        Next

        If is既存 = False Then
            rtn = CreateCareManagerList(mCashManager.Get職員情報(i担当者コード), iCareManagerList)
        End If

        Dim sv_code As String = ""
        Dim Service_Code As String = ""
        Dim Call_Time As Integer = 0
        Dim SuccessionMessage As String = ""

        With rtn
            '■職員ID
            .職員コード = rtn.職員コード
            .氏名 = rtn.氏名

            ' Counted once per call, so calling twice for the same user and month counts them
            ' twice.
            .人数_月別_利用者数(i月Index) += 1

            sv_code = ""
            Service_Code = ""
            Call_Time = 0
            SuccessionMessage = ""

            With i対象年月日
                ' Preventive users: units of the 46 base code, plus 初回加算 and 小規模多機能連携加算 when their
                ' flags are 2, looked up with the prefixes written below.
                If is予防 Then

                    '１ヶ月分請求
                    Ver4対応_サービスコード.Get_46_ServiceCode(i対象年月日, sv_code, Service_Code)
                    Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i対象年月日, "46" & Service_Code, sv_code, Call_Time, Nothing, "")

                    ' i加算_use is filled by GetKaigoMasterNameAndTanniSu and read right after each
                    ' lookup; sv_code is overwritten by every lookup, so only Call_Time carries
                    ' the running total.
                    Dim i加算_use As Integer = 0
                    If 2 = fc.ToInt(i初回加算, False) Then
                        Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i対象年月日, "43" & cデータ_様式第七.Code初回加算, sv_code, i加算_use, Nothing, "")
                        Call_Time += i加算_use
                    End If

                    If 2 = fc.ToInt(i小規模連携加算, False) Then
                        Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i対象年月日, "43" & cデータ_様式第七.Code小規模多機能連携加算, sv_code, i加算_use, Nothing, "")
                        Call_Time += i加算_use
                    End If


                Else

                    ' 事業対象 users use the AF base code and AF-prefixed add-on codes.
                    If is事業対象 Then

                        Ver4対応_サービスコード.Get_AF_ServiceCode(i対象年月日, sv_code, Service_Code)
                        Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i対象年月日, "AF" & Service_Code, sv_code, Call_Time, Nothing, "")

                        Dim i加算_use As Integer = 0
                        If 2 = fc.ToInt(i初回加算, False) Then
                            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i対象年月日, "AF" & cデータ_様式第七.Code初回加算, sv_code, i加算_use, Nothing, "")
                            Call_Time += i加算_use
                        End If

                        If 2 = fc.ToInt(i小規模連携加算, False) Then
                            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i対象年月日, "AF" & cデータ_様式第七.Code小規模多機能連携加算, sv_code, i加算_use, Nothing, "")
                            Call_Time += i加算_use
                        End If

                    Else


                        ' The office's special-area setting feeds the base code choice together
                        ' with the fee tier, care level and the reduction and mountain-area flags.
                        Dim del As String = mCashManager.Get_サービス事業所情報_PK_Key(iPK_Jigyosyo43).詳細_サービス計画_特別地域

                        '４３サービス
                        Ver4対応_サービスコード.Get_43_ServiceCode(i対象年月日, i支援費区分, i要介護度, i運営基準減算, i中山間事業所加算, i中山間利用者加算, i特定集中減算, _
                                                                   sv_code, Service_Code, del)
                        Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i対象年月日, "43" & Service_Code, sv_code, Call_Time, Nothing, "")

                        Dim i加算_use As Integer = 0
                        If 2 = fc.ToInt(i初回加算, False) Then
                            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i対象年月日, "43" & cデータ_様式第七.Code初回加算, sv_code, i加算_use, Nothing, "")
                            Call_Time += i加算_use
                        End If


                        ' 特定事業所加算 values 2, 3 and 4 select tiers Ⅰ, Ⅱ and Ⅲ; any other value adds
                        ' nothing.
                        If 2 = fc.ToInt(i特定事業所加算, False) Then
                            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i対象年月日, "43" & cデータ_様式第七.Code特定事業所加算Ⅰ, sv_code, i加算_use, Nothing, "")
                            Call_Time += i加算_use
                        ElseIf 3 = fc.ToInt(i特定事業所加算, False) Then
                            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i対象年月日, "43" & cデータ_様式第七.Code特定事業所加算Ⅱ, sv_code, i加算_use, Nothing, "")
                            Call_Time += i加算_use
                        ElseIf 4 = fc.ToInt(i特定事業所加算, False) Then
                            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i対象年月日, "43" & cデータ_様式第七.Code特定事業所加算Ⅲ, sv_code, i加算_use, Nothing, "")
                            Call_Time += i加算_use
                        End If

                        '2024.04.08 add start
                        If i対象年月日 >= #4/1/2019# AndAlso 2 <= fc.ToInt(i特定事業所加算, False) Then
                            ' Tier Ⅳ stacks only on a tier Ⅰ to Ⅲ selection and only for target
                            ' dates on or after the date literal above, with its own flag at 2.
                            If 2 = fc.ToInt(i特定事業所加算Ⅳ, False) Then
                                Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i対象年月日, "43" & cデータ_様式第七.Code特定事業所加算Ⅳ, sv_code, i加算_use, Nothing, "")
                                Call_Time += i加算_use
                            End If
                        End If
                        '2024.04.08 add End

                        If 2 = fc.ToInt(i入院時連携加算, False) Then
                            ' Hospital admission add-on: 2 selects tier Ⅰ and 3 tier Ⅱ; the checks
                            ' are separate Ifs, but one value can match only one of them.
                            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i対象年月日, "43" & cデータ_様式第七.Code入院時連携加算Ⅰ, sv_code, i加算_use, Nothing, "")
                            Call_Time += i加算_use
                        End If
                        If 3 = fc.ToInt(i入院時連携加算, False) Then
                            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i対象年月日, "43" & cデータ_様式第七.Code入院時連携加算Ⅱ, sv_code, i加算_use, Nothing, "")
                            Call_Time += i加算_use
                        End If

                        ' Values 2 to 6 map in order to Ⅰ１, Ⅰ２, Ⅱ１, Ⅱ２ and Ⅲ. The range check
                        ' guarantees one Case runs, so the units added below come from this
                        ' lookup.
                        If 2 <= fc.ToInt(i退院_退所加算, False) AndAlso 6 >= fc.ToInt(i退院_退所加算, False) Then
                            Select Case fc.ToInt(i退院_退所加算, False)
                                Case 2 : Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i対象年月日, "43" & cデータ_様式第七.Code退院退所加算Ⅰ１, sv_code, i加算_use, Nothing, "")
                                Case 3 : Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i対象年月日, "43" & cデータ_様式第七.Code退院退所加算Ⅰ２, sv_code, i加算_use, Nothing, "")
                                Case 4 : Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i対象年月日, "43" & cデータ_様式第七.Code退院退所加算Ⅱ１, sv_code, i加算_use, Nothing, "")
                                Case 5 : Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i対象年月日, "43" & cデータ_様式第七.Code退院退所加算Ⅱ２, sv_code, i加算_use, Nothing, "")
                                Case 6 : Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i対象年月日, "43" & cデータ_様式第七.Code退院退所加算Ⅲ, sv_code, i加算_use, Nothing, "")
                            End Select
                            Call_Time += i加算_use
                        End If

                        If 2 = fc.ToInt(i小規模連携加算, False) Then
                            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i対象年月日, "43" & cデータ_様式第七.Code小規模多機能連携加算, sv_code, i加算_use, Nothing, "")
                            Call_Time += i加算_use
                        End If

                        ' Counted n − 1 times for a flag value n of 2 or more. Example: value 4
                        ' with 200 units per occurrence adds 200 × 3 = 600.
                        If 2 <= fc.ToInt(i緊急時カンファレンス連携加算, False) Then
                            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i対象年月日, "43" & cデータ_様式第七.Code緊急時カンファレンス加算, sv_code, i加算_use, Nothing, "")
                            Call_Time += i加算_use * (fc.ToInt(i緊急時カンファレンス連携加算, False) - 1)
                        End If

                        If 2 = fc.ToInt(i看護小規模連携加算, False) Then
                            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i対象年月日, "43" & cデータ_様式第七.Code看護小規模連携加算, sv_code, i加算_use, Nothing, "")
                            Call_Time += i加算_use
                        End If

                        If 2 = fc.ToInt(iターミナルケア加算, False) Then
                            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i対象年月日, "43" & cデータ_様式第七.Codeターミナルケア加算, sv_code, i加算_use, Nothing, "")
                            Call_Time += i加算_use
                        End If


                    End If
                End If
            End With

            ' The accumulated units go into the same month slot as the user count.
            .単位数_月別_利用単位数(i月Index) += Call_Time

        End With

        Return rtn
    End Function
#End Region

#Region "作成状況リスト"

    ''' <summary>
    ''' Provider-side view of monthly results: users with result rows at this company's providing
    ''' offices are grouped by the care-management office on their insurance record. iサービス種類 is cut
    ''' to two characters, and 0 or 00 means all types. The name lists are recreated, while an
    ''' existing oCareManagerList is cleared in place so the caller's reference stays valid.
    ''' </summary>
    Public Shared Sub Makeスケジュール実績作成状況リスト_提供モードの実績画面(ByVal i対象年月 As DateTime, ByVal iサービス種類 As String, ByRef o全利用者数 As Integer, ByRef oCareManagerList As List(Of cCareManager), ByRef o全利用者氏名リスト As List(Of String), ByRef o無効利用者氏名リスト As List(Of String), Optional ByVal is実績管理TOP_統計情報 As Boolean = False)

        iサービス種類 = Mid(iサービス種類, 1, 2)
        If "0" = iサービス種類 OrElse "00" = iサービス種類 Then iサービス種類 = ""

        o全利用者数 = 0
        o全利用者氏名リスト = New List(Of String)
        o無効利用者氏名リスト = New List(Of String)
        If oCareManagerList Is Nothing Then
            oCareManagerList = New List(Of cCareManager)
        Else
            oCareManagerList.Clear()
        End If

        Dim ado As cAdo
        Dim sql As String
        Dim sql事業所 As String
        Dim riyosyaList As New List(Of cCashRiyosya)

        ' Candidates are users with an insured number and a care level on the target month's
        ' insurance record; empty cache slots and blank keys are skipped.
        For Each r As cCashRiyosya In mCashManager.mRiyosya

            If r Is Nothing OrElse "" = r.PK_Key Then Continue For

            With r
                Dim h As cCashHokensyo = .GetHokensyoInf(i対象年月, False, "")
                If h.IsTajigyosyo Then h = h

                Dim is対象 As Boolean = True
                If "" = h.HihoNo OrElse "" = h.Yokaigodo OrElse Not is対象 Then Continue For

                riyosyaList.Add(r)
            End With

        Next

        ' Joins month rows to the 居宅 monthly rows by main key, ignoring deleted rows on the joined
        ' side; the office filter is appended into this join condition below.
        sql = String.Format("Select M.* From [{0}] M Inner Join [{1}] J On J.[レコード削除情報] Is Null", "T_実績管理_月単位情報", "T_実績管理_居宅_月間")
        sql = String.Format("{0} And M.[PK_実績_メイン] = J.[FK_実績_メイン] ", sql)

        sql事業所 = ""
        ' Builds an OR of (service type prefix, office) pairs for each own providing office that
        ' matches the requested type: the type itself, its preventive counterpart (65 when the
        ' type is 78), and every related 総合支援 type, each paired with the authorised own office for
        ' that type.
        For Each kv As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報) In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含む()

            If "" = iサービス種類 OrElse kv.Key = iサービス種類 Then

                If "" <> sql事業所 Then sql事業所 &= " Or "
                sql事業所 = sql事業所 & "(SubString([対象_サービス種類], 1, 2) = '" & kv.Key & "' And [FK_サービス事業所] = '" & kv.Value.PK_事業所 & "')"

                If Mid(iサービス種類, 1, 2) <> "78" Then
                    sql事業所 = sql事業所 & " Or (SubString([対象_サービス種類], 1, 2) = '" & c請求_基本.Get居宅To予防_サービス種類(kv.Key) & "' And [FK_サービス事業所] = '" & mCashManager.認証適用後のサービス種類別自社FK_事業所List(c請求_基本.Get居宅To予防_サービス種類(kv.Key)) & "')"
                Else
                    sql事業所 = sql事業所 & " Or (SubString([対象_サービス種類], 1, 2) = '65' And [FK_サービス事業所] = '" & mCashManager.認証適用後のサービス種類別自社FK_事業所List("65") & "')"
                End If

                Dim 総合支援_サービス種類() As String
                If Mid(iサービス種類, 1, 2) <> "78" Then
                    総合支援_サービス種類 = c請求_基本.Get居宅Or予防To総合支援_サービス種類すべて(kv.Key)
                Else
                    総合支援_サービス種類 = c請求_基本.Get居宅Or予防To総合支援_サービス種類すべて("15")
                End If

                Dim sql総合支援 As String = ""
                For k As Integer = 0 To 総合支援_サービス種類.Length - 1
                    sql総合支援 = sql総合支援 & " Or (SubString([対象_サービス種類], 1, 2) = '" & 総合支援_サービス種類(k) & "' And [FK_サービス事業所] = '" & mCashManager.認証適用後のサービス種類別自社FK_事業所List(総合支援_サービス種類(k)) & "')"
                Next
                sql事業所 &= sql総合支援

            End If

        Next

        ' Final filter: non-deleted month rows whose target month equals the value 西暦YM_Int gives
        ' for i対象年月.
        sql = String.Format("{0} And ({1}) Where M.[レコード削除情報] Is Null And M.[実績_対象年月] = '{2}'", sql, sql事業所, fc.d日付関係.西暦YM_Int(i対象年月))

        ado = fc.AdoObj_Seq
        With ado
            .GetRs(sql)
            Do Until .EOF

                Dim isFind As Boolean = False

                ' Each user is taken once: the first matching row removes them from riyosyaList,
                ' so later rows for the same user match nothing. Removing from the list being
                ' enumerated works only because Exit For comes before the enumerator advances;
                ' without it the next iteration throws InvalidOperationException.
                For Each cr As cCashRiyosya In riyosyaList
                    If cr.PK_Key = .GetString("FK_利用者") Then

                        Dim jotai As String = .GetString("実績_状態")
                        Dim is請求外 As Boolean = ("1" = .GetString("請求外フラグ"))

                        riyosyaList.Remove(cr)
                        o全利用者氏名リスト.Add(cr.simei)

                        ' Invalid users are always listed in the normal view, but in the TOP
                        ' statistics view only when the row is 確定 and billable.
                        If Not cr.IsYuko Then
                            If is実績管理TOP_統計情報 AndAlso "確定" = jotai AndAlso Not is請求外 Then
                                o無効利用者氏名リスト.Add(cr.simei)
                            ElseIf Not is実績管理TOP_統計情報 Then
                                o無効利用者氏名リスト.Add(cr.simei)
                            End If
                        End If

                        Dim h As cCashHokensyo = cr.GetHokensyoInf(i対象年月, False, "")
                        ' Insured-number presence, application category, preventive flag and care
                        ' level come from the insurance record; state and billing exclusion come
                        ' from this result row.
                        Create居宅支援事業所リスト(cr, h.SiteiJigyosyoNo43_Jno, "" <> h.HihoNo, h.SinseiKubun, h.IsYobo, h.Yokaigodo, .GetString("実績_状態"), .GetBoolean("請求外フラグ"), oCareManagerList)
                        Exit For
                    End If
                Next

                .MoveNext()
            Loop
        End With

    End Sub

    ''' <summary>
    ''' Plan-side wrapper: counts care plans for the month and adds every candidate without a plan
    ''' as 未作成.
    ''' </summary>
    Public Shared Sub Make月間スケジュール作成状況リスト(ByVal is支援事業所指定 As en.居宅介護支援事業所_指定, ByVal i対象年月 As DateTime, ByRef o全利用者数 As Integer, ByRef oCareManagerList As List(Of cCareManager), ByRef o全利用者氏名リスト As List(Of String), ByRef o無効利用者氏名リスト As List(Of String), ByRef o申請中利用者氏名リスト As List(Of String), ByRef oその他利用者氏名リスト As List(Of String))

        makeスケジュールリスト(en.プランまたは実績.プラン, is支援事業所指定, i対象年月, False, o全利用者数, oCareManagerList, o全利用者氏名リスト, o無効利用者氏名リスト, o申請中利用者氏名リスト, oその他利用者氏名リスト, False)

    End Sub

    ''' <summary>
    ''' Result-side wrapper; is未作成者は無視する drops candidates that have a plan but no result row instead
    ''' of counting them as 未作成.
    ''' </summary>
    Public Shared Sub Makeスケジュール実績作成状況リスト(ByVal is支援事業所指定 As en.居宅介護支援事業所_指定, ByVal i対象年月 As DateTime, ByVal is未作成者は無視する As Boolean, ByRef o全利用者数 As Integer, ByRef oCareManagerList As List(Of cCareManager), ByRef o全利用者氏名リスト As List(Of String), ByRef o無効利用者氏名リスト As List(Of String), ByRef o申請中利用者氏名リスト As List(Of String), ByRef oその他利用者氏名リスト As List(Of String), Optional ByVal is実績管理TOP_統計情報 As Boolean = False)

        makeスケジュールリスト(en.プランまたは実績.実績, is支援事業所指定, i対象年月, is未作成者は無視する, o全利用者数, oCareManagerList, o全利用者氏名リスト, o無効利用者氏名リスト, o申請中利用者氏名リスト, oその他利用者氏名リスト, is実績管理TOP_統計情報)

    End Sub

    ''' <summary>
    ''' Shared engine for both wrappers. It selects candidates, matches them against month rows of
    ''' the plan or result table, routes each matched user to a staff entry (own office) or an
    ''' office entry (otherwise), optionally adds unmatched users as 未作成, and sorts by descending
    ''' total.
    ''' </summary>
    Private Shared Sub makeスケジュールリスト(ByVal プランまたは実績 As en.プランまたは実績, ByVal is支援事業所指定 As en.居宅介護支援事業所_指定, ByVal i対象年月 As DateTime, ByVal is未作成者は無視する As Boolean, ByRef o全利用者数 As Integer, ByRef oCareManagerList As List(Of cCareManager), ByRef o全利用者氏名リスト As List(Of String), ByRef o無効利用者氏名リスト As List(Of String), ByRef o申請中利用者氏名リスト As List(Of String), ByRef oその他利用者氏名リスト As List(Of String), ByVal is実績管理TOP_統計情報 As Boolean)

        o全利用者数 = 0
        o無効利用者氏名リスト = New List(Of String)
        o申請中利用者氏名リスト = New List(Of String)
        oその他利用者氏名リスト = New List(Of String)
        If oCareManagerList Is Nothing Then
            oCareManagerList = New List(Of cCareManager)
        Else
            oCareManagerList.Clear()
        End If

        Dim ado As cAdo
        Dim sql As String
        Dim sql状態 As String
        Dim col状態 As String
        Dim tableName As String
        Dim col対象年月 As String
        Dim riyosyaList As New List(Of cCashRiyosya)

        For Each r As cCashRiyosya In mCashManager.mRiyosya

            If r Is Nothing OrElse "" = r.PK_Key Then Continue For

            With r

                ' In plan mode invalid users are listed and dropped before any other check; result
                ' mode handles validity per matched row later.
                If プランまたは実績 = en.プランまたは実績.プラン Then
                    If Not .IsYuko Then
                        o無効利用者氏名リスト.Add(.simei)
                        Continue For
                    End If
                End If

                Dim h As cCashHokensyo = .GetHokensyoInf(i対象年月, False, "")
                If h.IsTajigyosyo Then h = h

                ' 全事業所 and 事業所別 accept every user; 自事業所 rejects users whose insurance record is
                ' marked as another office.
                Dim is対象 As Boolean = False
                If is支援事業所指定 = en.居宅介護支援事業所_指定.全事業所 Then
                    is対象 = True
                ElseIf is支援事業所指定 = en.居宅介護支援事業所_指定.自事業所 AndAlso Not h.IsTajigyosyo Then
                    is対象 = True
                ElseIf is支援事業所指定 = en.居宅介護支援事業所_指定.事業所別 Then
                    is対象 = True
                End If

                If "" = h.HihoNo OrElse "" = h.Yokaigodo OrElse Not is対象 Then Continue For

                ' Application-stage name lists are filled here only in plan mode; result mode
                ' fills them per matched row and per leftover.
                If プランまたは実績 = en.プランまたは実績.プラン Then
                    If 0 < InStr(h.SinseiKubun, "申請中") Then
                        o申請中利用者氏名リスト.Add(.simei)
                    ElseIf 0 < InStr(h.SinseiKubun, "その他") Then
                        oその他利用者氏名リスト.Add(.simei)
                    End If
                End If

                riyosyaList.Add(r)

            End With

        Next

        ' Count and names cover the first-pass candidates; result mode replaces the count below.
        o全利用者数 = riyosyaList.Count
        o全利用者氏名リスト = New List(Of String)
        For Each r As cCashRiyosya In riyosyaList
            o全利用者氏名リスト.Add(r.simei)
        Next

        tableName = "T_予定管理_月単位情報"
        col対象年月 = "ケアプラン_対象年月"
        col状態 = "ケアプラン_状態"
        ' Plan rows in 試算 state are excluded; result rows need any non-empty state.
        sql状態 = "[" & col状態 & "] <> '試算'"
        If プランまたは実績 = en.プランまたは実績.実績 Then
            tableName = "T_実績管理_月単位情報"
            col対象年月 = "実績_対象年月"
            col状態 = "実績_状態"
            sql状態 = "[" & col状態 & "] <> ''"
        End If

        ado = fc.AdoObj_Seq

        ' Result mode rebuilds the candidates from users with a 暫定 or 確定 plan in the month and an
        ' insured number, again rejecting other-office users under 自事業所. A user with several such
        ' plan rows is added once per row.
        If プランまたは実績 = en.プランまたは実績.実績 Then
            riyosyaList = New List(Of cCashRiyosya)
            o全利用者数 = 0
            With ado
                .GetRs(String.Format("Select [FK_利用者] From [{0}] {1} ([ケアプラン_状態] = '暫定' Or [ケアプラン_状態] = '確定') And [ケアプラン_対象年月] = '{2}'", "T_予定管理_月単位情報", mAdo.AdoMakeSqlWhere("", False), fc.d日付関係.西暦YM_Int(i対象年月)))
                Do Until .EOF
                    Dim pr As cCashRiyosya = mCashManager.Get利用者情報(.GetString("FK_利用者"))
                    Dim ph As cCashHokensyo = pr.GetHokensyoInf(i対象年月, False, "")
                    If is支援事業所指定 = en.居宅介護支援事業所_指定.自事業所 AndAlso ph.IsTajigyosyo Then
                    Else
                        If "" <> ph.HihoNo Then
                            o全利用者数 += 1
                            Debug.Print("統計情報：makeスケジュール_リスト() 氏名：" & pr.simei)
                            riyosyaList.Add(pr)
                        End If
                    End If
                    .MoveNext()
                Loop
            End With
        End If

        ' The mode's month column is compared with the value from 西暦YM_Int, combined with the
        ' state condition chosen above.
        sql = String.Format("[" & col対象年月 & "] = '{0}' And " & sql状態, fc.d日付関係.西暦YM_Int(i対象年月))

        With ado
            .GetRs_SelectAll(tableName, sql, "")
            Do Until .EOF

                Dim isFind As Boolean = False

                ' Same take-once pattern as the provider view: the matched user is removed, and
                ' Exit For must follow before the enumerator moves on.
                For Each cr As cCashRiyosya In riyosyaList
                    If cr.PK_Key = .GetString("FK_利用者") Then

                        If "KY000198" = cr.PK_Key Then cr = cr

                        riyosyaList.Remove(cr)
                        Dim jotai As String = .GetString(col状態)
                        isFind = True

                        Dim h As cCashHokensyo = cr.GetHokensyoInf(i対象年月, False, "")

                        ' Result mode: invalid users are listed unless the TOP statistics view is
                        ' on and the row is not 確定.
                        If プランまたは実績 = en.プランまたは実績.実績 Then
                            If Not cr.IsYuko Then
                                If Not is実績管理TOP_統計情報 OrElse "確定" = jotai Then o無効利用者氏名リスト.Add(cr.simei)
                            End If
                            If 0 < InStr(h.SinseiKubun, "申請中") Then
                                o申請中利用者氏名リスト.Add(cr.simei)
                            ElseIf 0 < InStr(h.SinseiKubun, "その他") Then
                                oその他利用者氏名リスト.Add(cr.simei)
                            End If
                        End If

                        ' Own-office grouping uses the row's 担当者 code, falling back to the user's
                        ' default 担当者; other-office users are removed but not counted. Other modes
                        ' group by the insurance record's care-management office and pass the
                        ' row's billing exclusion.
                        If is支援事業所指定 = en.居宅介護支援事業所_指定.自事業所 Then
                            If Not h.IsTajigyosyo Then
                                Dim tanto As String = .GetString("ケアプラン_担当者コード")
                                If "" = tanto Then tanto = cr.TantosyaId
                                Dim sd As cデータ_ログイン = mCashManager.Get職員情報(tanto)
                                CreateCareManagerList(cr, tanto, "" <> h.HihoNo, h.SinseiKubun, h.IsYobo, h.Yokaigodo, jotai, oCareManagerList, False)
                            End If
                        Else
                            Create居宅支援事業所リスト(cr, h.SiteiJigyosyoNo43_Jno, "" <> h.HihoNo, h.SinseiKubun, h.IsYobo, h.Yokaigodo, .GetString(col状態), .GetBoolean("請求外フラグ"), oCareManagerList)
                            If "" = h.JigyosyoNo43_Jno_1 Then h = h
                        End If

                        Exit For
                    End If
                Next

                .MoveNext()
            Loop
        End With

        ' Candidates with no matching row are counted as 未作成 against their default 担当者 or their
        ' office, unless the caller asked to ignore them.
        If Not is未作成者は無視する Then
            For Each cr As cCashRiyosya In riyosyaList
                Dim h As cCashHokensyo = cr.GetHokensyoInf(i対象年月, False, "")

                If プランまたは実績 = en.プランまたは実績.実績 Then
                    If Not cr.IsYuko Then o無効利用者氏名リスト.Add(cr.simei)
                    If 0 < InStr(h.SinseiKubun, "申請中") Then
                        o申請中利用者氏名リスト.Add(cr.simei)
                    ElseIf 0 < InStr(h.SinseiKubun, "その他") Then
                        oその他利用者氏名リスト.Add(cr.simei)
                    End If
                End If

                If is支援事業所指定 = en.居宅介護支援事業所_指定.自事業所 Then
                    CreateCareManagerList(cr, cr.TantosyaId, "" <> h.HihoNo, h.SinseiKubun, h.IsYobo, h.Yokaigodo, "未作成", oCareManagerList, False)
                Else
                    Create居宅支援事業所リスト(cr, h.SiteiJigyosyoNo43_Jno, "" <> h.HihoNo, h.SinseiKubun, h.IsYobo, h.Yokaigodo, "未作成", False, oCareManagerList)
                End If
            Next
        End If

        ' Sorted last so the descending order includes the 未作成 users.
        oCareManagerList.Sort(New cソート_CareManager)

        For Each cm As cCareManager In oCareManagerList
            If "" = Trim(cm.氏名) Then cm = cm
        Next

    End Sub

    ''' <summary>
    ''' Groups confirmed results of the month by 担当者 for own-office, valid users whose application
    ''' category does not contain その他. oCareManagerList must already exist, because it is cleared in
    ''' place.
    ''' </summary>
    Public Shared Sub Make給付管理情報専用リスト(ByVal i対象年月 As DateTime, ByVal is無効な利用者は除外する As Boolean, ByRef o全利用者数 As Integer, ByRef oCareManagerList As List(Of cCareManager))

        oCareManagerList.Clear()

        Dim ado As cAdo
        Dim sql As String = String.Format("[実績_対象年月] = '{0}' And [実績_状態] = '確定'", fc.d日付関係.西暦YM_Int(i対象年月))
        ado = fc.AdoObj_Seq

        With ado
            .GetRs_SelectAll("T_実績管理_月単位情報", sql, "")
            Do Until .EOF
                Dim cr As cCashRiyosya = mCashManager.Get利用者情報(.GetString("FK_利用者"))
                Dim h As cCashHokensyo = cr.GetHokensyoInf(i対象年月, False, "")

                If Not h.IsTajigyosyo AndAlso cr.IsYuko AndAlso 0 = InStr(h.SinseiKubun, "その他") Then
                    ' The row's 担当者 code wins; the user's default is used only when the row has
                    ' none.
                    Dim tanto As String = .GetString("ケアプラン_担当者コード")
                    If "" = tanto Then tanto = cr.TantosyaId
                    Dim sd As cデータ_ログイン = mCashManager.Get職員情報(tanto)
                    CreateCareManagerList(cr, tanto, "" <> h.HihoNo, h.SinseiKubun, h.IsYobo, h.Yokaigodo, .GetString("実績_状態"), oCareManagerList, False)
                End If

                .MoveNext()
            Loop
        End With

    End Sub

#End Region

    ''' <summary>
    ''' Counts preventive users who had service units in the month. It returns 0 at once when the
    ''' company has no own office key for AF. Otherwise it loads the month's unit rows once, then
    ''' for each key in every entry's 予防利用者_PK_Key_List filters that user's rows and adds one when
    ''' countServiceInTanisuKanri returns True.
    ''' </summary>
    Public Shared Function get要支援_総合事業サービス利用者数(ByVal iCareManagerList As List(Of cCareManager), i対象年月 As DateTime) As Integer

        If String.IsNullOrEmpty(mCashManager.Get自社情報().自己_PK_事業者リスト("AF")) Then
            Return 0
        End If

        '-------------------------------------------------------
        '総合事業のユーザー数 = 要支援+総合のサービス提供ユーザー数
        '-------------------------------------------------------

        Dim rtn As Integer = 0


        Dim c単位数管理DBデータList As New List(Of c単位数管理DB_データ)
        Dim ta As cAdo
        ' SelectAll yields one cAdo per row; only the user key and service type code are copied
        ' into memory.
        For Each ta In New SelectAll("T_実績管理_単位数管理", "[年月] = '" & fc.d日付関係.西暦YM_Int(i対象年月) & "'", "", Nothing)

            Dim xx As New c単位数管理DB_データ
            xx.FK_利用者 = ta.GetString("FK_利用者")
            xx.サービス種類コード = ta.GetString("サービス種類コード")
            c単位数管理DBデータList.Add(xx)

        Next

        Dim cm As cCareManager

        For Each cm In iCareManagerList

            Dim FKList As List(Of c単位数管理DB_データ)

            For i As Integer = 0 To cm.予防利用者_PK_Key_List.Count - 1

                ' Each user triggers a linear pass over all loaded rows, so the cost grows with
                ' users times rows.
                FKList = c単位数管理DBデータList.Where(Function(td) td.FK_利用者 = cm.予防利用者_PK_Key_List(i)).ToList()

                ' A key listed twice, in one entry or across entries, is counted twice.
                If c請求_利用者情報.countServiceInTanisuKanri(FKList) Then
                    rtn += 1
                End If

            Next

        Next

        Return rtn
    End Function

#Region "統計情報のマージ"


#End Region

#Region "集計"

    Public Shared Sub Sum合計_アセスメント(ByRef o人数_居宅_簡易版のみ As Integer, ByRef o人数_居宅_ガイドラインのみ As Integer, ByRef o人数_居宅_両方 As Integer, ByRef o人数_居宅_データなし As Integer,
                                                  ByRef o人数_4ヶ月未満 As Integer, ByRef o人数_5ヶ月未満 As Integer, ByRef o人数_6ヶ月未満 As Integer, ByRef o人数_7ヶ月未満 As Integer,
                                                    ByRef o人数_7ヶ月以上 As Integer, ByRef o人数_データなし As Integer)

        ' Tallies valid users who are not preventive or 事業 and have an insured number and care
        ' level at the date from 当日: which assessment types exist and how old the newest one is.
        Dim today As DateTime = fc.d日付関係.当日(False)
        ' The four boundaries are built from the date shifted back 3, 4, 5 and 6 months. A newest
        ' date on or after day_kanryou is under four months, on or after day_jouhou under five, on
        ' or after day_jikkou under six, on or after day_youkaigo under seven, and anything older
        ' is seven or more.
        Dim day_kanryou As DateTime = fc.d日付関係.月初(fc.d日付関係.翌月または前月(fc.d日付関係.当日(False), -3))
        Dim day_jouhou As DateTime = fc.d日付関係.月初(fc.d日付関係.翌月または前月(fc.d日付関係.当日(False), -4))
        Dim day_jikkou As DateTime = fc.d日付関係.月初(fc.d日付関係.翌月または前月(fc.d日付関係.当日(False), -5))
        Dim day_youkaigo As DateTime = fc.d日付関係.月初(fc.d日付関係.翌月または前月(fc.d日付関係.当日(False), -6))


        Dim alist As New List(Of cアセスメント_Data)

        Dim data As cアセスメント_Data

        For Each ju As cCashRiyosya In mCashManager.mRiyosya

            If ju Is Nothing OrElse "" = ju.PK_Key Then Continue For

            If ju.IsYuko = False Then Continue For


            Dim ho As cCashHokensyo = ju.GetHokensyoInf(today, False, "")
            If "" = ho.HihoNo OrElse "" = ho.Yokaigodo Then Continue For


            ' Preventive and 事業 users are never added, so they appear in none of the outputs.
            If Not ho.IsYoboOrJigyo Then
                '居宅
                data = cアセスメント_Data.CreateアセスメントData(ju.PK_Key, today, alist)

                With data
                    .FK_利用者 = ju.PK_Key
                    .氏名 = ju.simei

                    ' Each source updates date and bucket only when it is newer than what is
                    ' stored, so after both checks the bucket follows the later of the simple and
                    ' guideline assessments.
                    If mAdo.isNullDate(ju.A_簡易アセスメント_最新作成日_表示モード別) = False Then
                        .Is簡易版 = True

                        If .最新更新日 < ju.A_簡易アセスメント_最新作成日_表示モード別 Then
                            .最新更新日 = ju.A_簡易アセスメント_最新作成日_表示モード別

                            If .最新更新日 >= day_kanryou Then
                                .作成経過状況 = en.統計情報_アセスメント_作成経過状況._4ヶ月未満
                            ElseIf .最新更新日 >= day_jouhou Then
                                .作成経過状況 = en.統計情報_アセスメント_作成経過状況._5ヶ月未満
                            ElseIf .最新更新日 >= day_jikkou Then
                                .作成経過状況 = en.統計情報_アセスメント_作成経過状況._6ヶ月未満
                            ElseIf .最新更新日 >= day_youkaigo Then
                                .作成経過状況 = en.統計情報_アセスメント_作成経過状況._7ヶ月未満
                            Else
                                .作成経過状況 = en.統計情報_アセスメント_作成経過状況._7ヶ月以上
                            End If
                        End If
                    End If

                    If mAdo.isNullDate(ju.A_ガイドライン_最新作成日) = False Then
                        data.Isガイドライン = True
                        If .最新更新日 < ju.A_ガイドライン_最新作成日 Then
                            .最新更新日 = ju.A_ガイドライン_最新作成日

                            If .最新更新日 >= day_kanryou Then
                                .作成経過状況 = en.統計情報_アセスメント_作成経過状況._4ヶ月未満
                            ElseIf .最新更新日 >= day_jouhou Then
                                .作成経過状況 = en.統計情報_アセスメント_作成経過状況._5ヶ月未満
                            ElseIf .最新更新日 >= day_jikkou Then
                                .作成経過状況 = en.統計情報_アセスメント_作成経過状況._6ヶ月未満
                            ElseIf .最新更新日 >= day_youkaigo Then
                                .作成経過状況 = en.統計情報_アセスメント_作成経過状況._7ヶ月未満
                            Else
                                .作成経過状況 = en.統計情報_アセスメント_作成経過状況._7ヶ月以上
                            End If
                        End If
                    End If
                End With

            End If

        Next

        ' Outputs are zeroed only after the scan; each collected user then adds to one type column
        ' and one age column.
        o人数_居宅_簡易版のみ = 0
        o人数_居宅_ガイドラインのみ = 0
        o人数_居宅_両方 = 0
        o人数_居宅_データなし = 0
        o人数_4ヶ月未満 = 0
        o人数_5ヶ月未満 = 0
        o人数_6ヶ月未満 = 0
        o人数_7ヶ月未満 = 0
        o人数_7ヶ月以上 = 0
        o人数_データなし = 0

        For Each ada As cアセスメント_Data In alist
            With ada
                ' Type split: both kinds, simple only, guideline only, or neither.
                If .Is簡易版 AndAlso .Isガイドライン Then
                    o人数_居宅_両方 += 1
                ElseIf .Is簡易版 Then
                    o人数_居宅_簡易版のみ += 1
                ElseIf .Isガイドライン Then
                    o人数_居宅_ガイドラインのみ += 1
                Else
                    o人数_居宅_データなし += 1
                End If

                If .作成経過状況 = en.統計情報_アセスメント_作成経過状況._Null Then
                    o人数_データなし += 1
                ElseIf .作成経過状況 = en.統計情報_アセスメント_作成経過状況._4ヶ月未満 Then
                    o人数_4ヶ月未満 += 1
                ElseIf .作成経過状況 = en.統計情報_アセスメント_作成経過状況._5ヶ月未満 Then
                    o人数_5ヶ月未満 += 1
                ElseIf .作成経過状況 = en.統計情報_アセスメント_作成経過状況._6ヶ月未満 Then
                    o人数_6ヶ月未満 += 1
                ElseIf .作成経過状況 = en.統計情報_アセスメント_作成経過状況._7ヶ月未満 Then
                    o人数_7ヶ月未満 += 1
                Else
                    o人数_7ヶ月以上 += 1
                End If

            End With
        Next

    End Sub
    ''' <summary>
    ''' Coarse totals over valid users: 要支援 includes 事業対象者 and 要介護 includes 経過介護, while users
    ''' without an insured number or with an unrecognised level are 不明. Example: 3 要支援１, 2 事業対象者 and
    ''' 4 要介護２ give 5 要支援 and 4 要介護.
    ''' </summary>
    Public Shared Sub Sum合計_利用者要介護度ごと(ByVal i当日 As DateTime, ByRef o合計_要支援 As Integer, ByRef o合計_要介護 As Integer, ByRef o合計_不明 As Integer)

        o合計_要支援 = 0
        o合計_要介護 = 0
        o合計_不明 = 0

        Dim i合計_要支援1 As Integer = 0
        Dim i合計_要支援2 As Integer = 0
        Dim i合計_要介護1 As Integer = 0
        Dim i合計_要介護2 As Integer = 0
        Dim i合計_要介護3 As Integer = 0
        Dim i合計_要介護4 As Integer = 0
        Dim i合計_要介護5 As Integer = 0
        Dim i合計_事業対象者 As Integer = 0
        Dim i合計_経過介護 As Integer = 0

        Sum合計_利用者要介護度ごと(i当日, i合計_要支援1, i合計_要支援2, i合計_経過介護, i合計_要介護1, i合計_要介護2, i合計_要介護3, i合計_要介護4, i合計_要介護5, o合計_不明, i合計_事業対象者)

        o合計_要支援 = i合計_要支援1 + i合計_要支援2 + i合計_事業対象者
        o合計_要介護 = i合計_経過介護 + i合計_要介護1 + i合計_要介護2 + i合計_要介護3 + i合計_要介護4 + i合計_要介護5

    End Sub
    ''' <summary>
    ''' Per-level counts over valid users from the insurance record at i当日; levels must match the
    ''' full-width strings exactly, or the user is 不明.
    ''' </summary>
    Public Shared Sub Sum合計_利用者要介護度ごと(ByVal i当日 As DateTime, ByRef o合計_要支援1 As Integer, ByRef o合計_要支援2 As Integer,
                                ByRef o合計_経過介護 As Integer, ByRef o合計_要介護1 As Integer, ByRef o合計_要介護2 As Integer,
                            ByRef o合計_要介護3 As Integer, ByRef o合計_要介護4 As Integer, ByRef o合計_要介護5 As Integer,
                          ByRef o合計_不明 As Integer, ByRef o合計_事業対象者 As Integer)

        o合計_要支援1 = 0
        o合計_要支援2 = 0
        o合計_経過介護 = 0
        o合計_要介護1 = 0
        o合計_要介護2 = 0
        o合計_要介護3 = 0
        o合計_要介護4 = 0
        o合計_要介護5 = 0
        o合計_不明 = 0
        o合計_事業対象者 = 0

        For Each r As cCashRiyosya In mCashManager.mRiyosya

            If r Is Nothing OrElse "" = r.PK_Key Then Continue For

            With r

                If Not r.IsYuko Then Continue For

                Dim h As cCashHokensyo = .GetHokensyoInf(i当日, False, "")

                If "" = h.HihoNo Then
                    '保険証なしは不明

                    o合計_不明 += 1

                Else
                    ' An insured user with an empty or unknown level is counted as 不明 here, as is
                    ' an uninsured one above.
                    Select Case h.Yokaigodo
                        Case "要支援１" : o合計_要支援1 += 1
                        Case "要支援２" : o合計_要支援2 += 1
                        Case "経過介護" : o合計_経過介護 += 1
                        Case "要介護１" : o合計_要介護1 += 1
                        Case "要介護２" : o合計_要介護2 += 1
                        Case "要介護３" : o合計_要介護3 += 1
                        Case "要介護４" : o合計_要介護4 += 1
                        Case "要介護５" : o合計_要介護5 += 1
                        Case "事業対象者" : o合計_事業対象者 += 1
                        Case Else : o合計_不明 += 1
                    End Select
                End If

            End With

        Next

    End Sub
    ''' <summary>
    ''' Sums the status columns across entries, leaving out the 事業 columns.
    ''' </summary>
    Public Shared Sub Sum合計_ケアマネごと(ByVal iCareManagerList As List(Of cCareManager), ByRef o人数_確定_要介護 As Integer, ByRef o人数_確定_要支援 As Integer,
                                 ByRef o人数_暫定_要介護 As Integer, ByRef o人数_暫定_要支援 As Integer,
                               ByRef o人数_未作成_要介護 As Integer, ByRef o人数_未作成_要支援 As Integer)

        o人数_確定_要介護 = 0
        o人数_確定_要支援 = 0

        o人数_暫定_要介護 = 0
        o人数_暫定_要支援 = 0

        o人数_未作成_要介護 = 0
        o人数_未作成_要支援 = 0

        For Each cm As cCareManager In iCareManagerList

            With cm

                o人数_確定_要介護 += .人数_確定_要介護
                o人数_確定_要支援 += .人数_確定_要支援

                o人数_暫定_要介護 += .人数_暫定_要介護
                o人数_暫定_要支援 += .人数_暫定_要支援

                o人数_未作成_要介護 += .人数_未作成_要介護
                o人数_未作成_要支援 += .人数_未作成_要支援

            End With

        Next

    End Sub
    ''' <summary>
    ''' Same sum as above with the 事業 columns included.
    ''' </summary>
    Public Shared Sub Sum合計_ケアマネごと(ByVal iCareManagerList As List(Of cCareManager), ByRef o人数_確定_要介護 As Integer, ByRef o人数_確定_要支援 As Integer, ByRef o人数_確定_事業 As Integer,
                                 ByRef o人数_暫定_要介護 As Integer, ByRef o人数_暫定_要支援 As Integer, ByRef o人数_暫定_事業 As Integer,
                               ByRef o人数_未作成_要介護 As Integer, ByRef o人数_未作成_要支援 As Integer, ByRef o人数_未作成_事業 As Integer)

        o人数_確定_要介護 = 0
        o人数_確定_要支援 = 0
        o人数_確定_事業 = 0

        o人数_暫定_要介護 = 0
        o人数_暫定_要支援 = 0
        o人数_暫定_事業 = 0

        o人数_未作成_要介護 = 0
        o人数_未作成_要支援 = 0
        o人数_未作成_事業 = 0

        For Each cm As cCareManager In iCareManagerList

            With cm

                o人数_確定_要介護 += .人数_確定_要介護
                o人数_確定_要支援 += .人数_確定_要支援
                o人数_確定_事業 += .人数_確定_事業

                o人数_暫定_要介護 += .人数_暫定_要介護
                o人数_暫定_要支援 += .人数_暫定_要支援
                o人数_暫定_事業 += .人数_暫定_事業

                o人数_未作成_要介護 += .人数_未作成_要介護
                o人数_未作成_要支援 += .人数_未作成_要支援
                o人数_未作成_事業 += .人数_未作成_事業
            End With

        Next
    End Sub
    ''' <summary>
    ''' Sums sex-by-level and household counts plus weekly hours across entries. The output named
    ''' o人数_未作成 receives the no-household-type count, and hours are added for every entry with no
    ''' care-manager or consignment check.
    ''' </summary>
    Public Shared Sub Sum合計_ケアマネごと(ByVal iCareManagerList As List(Of cCareManager), ByVal 実績統計情報_識別 As String, ByRef o男性人数_要支援1 As Integer, ByRef o男性人数_要支援2 As Integer,
                       ByRef o男性人数_経過介護 As Integer, ByRef o男性人数_要介護1 As Integer, ByRef o男性人数_要介護2 As Integer, _
                       ByRef o男性人数_要介護3 As Integer, ByRef o男性人数_要介護4 As Integer, ByRef o男性人数_要介護5 As Integer, _
                       ByRef o女性人数_要支援1 As Integer, ByRef o女性人数_要支援2 As Integer, ByRef o女性人数_経過介護 As Integer, _
                       ByRef o女性人数_要介護1 As Integer, ByRef o女性人数_要介護2 As Integer, ByRef o女性人数_要介護3 As Integer, ByRef o女性人数_要介護4 As Integer, ByRef o女性人数_要介護5 As Integer, _
                       ByRef o人数_ひとり暮らし As Integer, ByRef o人数_夫婦のみ世帯 As Integer, ByRef o人数_その他家族と同居など As Integer, _
                       ByRef o人数_未作成 As Integer, ByRef o勤務延べ時間数 As Double)

        'By Ref Val
        o男性人数_要支援1 = 0
        o男性人数_要支援2 = 0
        o男性人数_経過介護 = 0
        o男性人数_要介護1 = 0
        o男性人数_要介護2 = 0
        o男性人数_要介護3 = 0
        o男性人数_要介護4 = 0
        o男性人数_要介護5 = 0

        o女性人数_要支援1 = 0
        o女性人数_要支援2 = 0
        o女性人数_経過介護 = 0
        o女性人数_要介護1 = 0
        o女性人数_要介護2 = 0
        o女性人数_要介護3 = 0
        o女性人数_要介護4 = 0
        o女性人数_要介護5 = 0

        o人数_ひとり暮らし = 0
        o人数_夫婦のみ世帯 = 0
        o人数_その他家族と同居など = 0
        o人数_未作成 = 0
        o勤務延べ時間数 = 0

        For Each cm As cCareManager In iCareManagerList

            With cm

                o男性人数_要支援1 += .人数_男性_要支援1
                o男性人数_要支援2 += .人数_男性_要支援2
                o男性人数_経過介護 += .人数_男性_経過介護
                o男性人数_要介護1 += .人数_男性_要介護1
                o男性人数_要介護2 += .人数_男性_要介護2
                o男性人数_要介護3 += .人数_男性_要介護3
                o男性人数_要介護4 += .人数_男性_要介護4
                o男性人数_要介護5 += .人数_男性_要介護5

                o女性人数_要支援1 += .人数_女性_要支援1
                o女性人数_要支援2 += .人数_女性_要支援2
                o女性人数_経過介護 += .人数_女性_経過介護
                o女性人数_要介護1 += .人数_女性_要介護1
                o女性人数_要介護2 += .人数_女性_要介護2
                o女性人数_要介護3 += .人数_女性_要介護3
                o女性人数_要介護4 += .人数_女性_要介護4
                o女性人数_要介護5 += .人数_女性_要介護5


                o人数_ひとり暮らし += .人数_ひとり暮らし
                o人数_夫婦のみ世帯 += .人数_夫婦のみ世帯
                o人数_その他家族と同居など += .人数_その他家族と同居など
                o人数_未作成 += .人数_世帯類型なし

                o勤務延べ時間数 += .週当たりの勤務時間数

            End With

        Next

    End Sub
    ''' <summary>
    ''' Same sums as above, also returning the 事業 sex columns.
    ''' </summary>
    Public Shared Sub Sum合計_ケアマネごと(ByVal iCareManagerList As List(Of cCareManager), ByVal 実績統計情報_識別 As String, ByRef o男性人数_要支援1 As Integer, ByRef o男性人数_要支援2 As Integer,
                       ByRef o男性人数_経過介護 As Integer, ByRef o男性人数_要介護1 As Integer, ByRef o男性人数_要介護2 As Integer, _
                       ByRef o男性人数_要介護3 As Integer, ByRef o男性人数_要介護4 As Integer, ByRef o男性人数_要介護5 As Integer, _
                       ByRef o男性人数_事業 As Integer, _
                       ByRef o女性人数_要支援1 As Integer, ByRef o女性人数_要支援2 As Integer, ByRef o女性人数_経過介護 As Integer, _
                       ByRef o女性人数_要介護1 As Integer, ByRef o女性人数_要介護2 As Integer, ByRef o女性人数_要介護3 As Integer, ByRef o女性人数_要介護4 As Integer, ByRef o女性人数_要介護5 As Integer, _
                       ByRef o女性人数_事業 As Integer, _
                       ByRef o人数_ひとり暮らし As Integer, ByRef o人数_夫婦のみ世帯 As Integer, ByRef o人数_その他家族と同居など As Integer, _
                       ByRef o人数_未作成 As Integer, ByRef o勤務延べ時間数 As Double)

        'By Ref Val
        o男性人数_要支援1 = 0
        o男性人数_要支援2 = 0
        o男性人数_経過介護 = 0
        o男性人数_要介護1 = 0
        o男性人数_要介護2 = 0
        o男性人数_要介護3 = 0
        o男性人数_要介護4 = 0
        o男性人数_要介護5 = 0
        o男性人数_事業 = 0

        o女性人数_要支援1 = 0
        o女性人数_要支援2 = 0
        o女性人数_経過介護 = 0
        o女性人数_要介護1 = 0
        o女性人数_要介護2 = 0
        o女性人数_要介護3 = 0
        o女性人数_要介護4 = 0
        o女性人数_要介護5 = 0
        o女性人数_事業 = 0

        o人数_ひとり暮らし = 0
        o人数_夫婦のみ世帯 = 0
        o人数_その他家族と同居など = 0
        o人数_未作成 = 0
        o勤務延べ時間数 = 0

        For Each cm As cCareManager In iCareManagerList

            With cm

                o男性人数_要支援1 += .人数_男性_要支援1
                o男性人数_要支援2 += .人数_男性_要支援2
                o男性人数_経過介護 += .人数_男性_経過介護
                o男性人数_要介護1 += .人数_男性_要介護1
                o男性人数_要介護2 += .人数_男性_要介護2
                o男性人数_要介護3 += .人数_男性_要介護3
                o男性人数_要介護4 += .人数_男性_要介護4
                o男性人数_要介護5 += .人数_男性_要介護5
                o男性人数_事業 += .人数_男性_事業

                o女性人数_要支援1 += .人数_女性_要支援1
                o女性人数_要支援2 += .人数_女性_要支援2
                o女性人数_経過介護 += .人数_女性_経過介護
                o女性人数_要介護1 += .人数_女性_要介護1
                o女性人数_要介護2 += .人数_女性_要介護2
                o女性人数_要介護3 += .人数_女性_要介護3
                o女性人数_要介護4 += .人数_女性_要介護4
                o女性人数_要介護5 += .人数_女性_要介護5
                o女性人数_事業 += .人数_女性_事業

                o人数_ひとり暮らし += .人数_ひとり暮らし
                o人数_夫婦のみ世帯 += .人数_夫婦のみ世帯
                o人数_その他家族と同居など += .人数_その他家族と同居など
                o人数_未作成 += .人数_世帯類型なし

                o勤務延べ時間数 += .週当たりの勤務時間数

            End With

        Next

    End Sub
    ''' <summary>
    ''' Collapses the status split into three totals; it calls the six-output overload, so the 事業
    ''' columns are not included.
    ''' </summary>
    Public Shared Sub Sum合計_ケアマネごと(ByVal iCareManagerList As List(Of cCareManager), ByRef o人数_確定 As Integer, ByRef o人数_暫定 As Integer, ByRef o人数_未作成 As Integer)

        Dim i人数_確定_要支援 As Integer = 0
        Dim i人数_確定_要介護 As Integer = 0
        Dim i人数_暫定_要支援 As Integer = 0
        Dim i人数_暫定_要介護 As Integer = 0
        Dim i人数_未作成_要支援 As Integer = 0
        Dim i人数_未作成_要介護 As Integer = 0


        Sum合計_ケアマネごと(iCareManagerList, _
                                 i人数_確定_要介護, i人数_確定_要支援, _
                                 i人数_暫定_要介護, i人数_暫定_要支援, _
                                 i人数_未作成_要介護, i人数_未作成_要支援)

        o人数_確定 = i人数_確定_要介護 + i人数_確定_要支援
        o人数_暫定 = i人数_暫定_要介護 + i人数_暫定_要支援
        o人数_未作成 = i人数_未作成_要介護 + i人数_未作成_要支援

    End Sub
    ''' <summary>
    ''' Sums application stages and all three 事業 status columns, then takes hours and staff counts
    ''' from Calcケアマネ_常勤換算時間, which also rebuilds the shared log strings. A positive i優先_勤務時間延べ時間数
    ''' replaces the computed hours before the full-time equivalent is derived.
    ''' </summary>
    Public Shared Sub Sum合計_申請区分ごと(ByVal iCareManagerList As List(Of cCareManager), ByRef o利用者数_居宅_申請中 As Integer, ByRef o利用者数_居宅_申請済み As Integer, ByRef o利用者数_予防_申請中 As Integer, ByRef o利用者数_予防_申請済み As Integer,
                ByRef o職員_設定済み_人数 As Integer, ByRef o職員_未設定_人数 As Integer,
                 ByRef o勤務時間延べ時間数 As Double, ByRef o常勤換算算定員数 As Double,
                Optional i優先_勤務時間延べ時間数 As Double = 0, _
                Optional ByRef o利用者数_事業対象者 As Integer = 0)

        o利用者数_居宅_申請中 = 0
        o利用者数_居宅_申請済み = 0
        o利用者数_予防_申請中 = 0
        o利用者数_予防_申請済み = 0
        o利用者数_事業対象者 = 0
        o職員_設定済み_人数 = 0
        o職員_未設定_人数 = 0
        o勤務時間延べ時間数 = 0
        o常勤換算算定員数 = 0

        For Each cm As cCareManager In iCareManagerList

            With cm

                o利用者数_居宅_申請中 += .人数_居宅_申請中
                o利用者数_居宅_申請済み += .人数_居宅_申請済み

                o利用者数_予防_申請中 += .人数_予防_申請中
                o利用者数_予防_申請済み += .人数_予防_申請済み

                ' Any 事業 status, 確定, 暫定 or 未作成, counts toward the 事業対象者 total.
                o利用者数_事業対象者 += .人数_確定_事業
                o利用者数_事業対象者 += .人数_暫定_事業
                o利用者数_事業対象者 += .人数_未作成_事業
            End With

        Next


        Calcケアマネ_常勤換算時間(iCareManagerList, o勤務時間延べ時間数, o職員_設定済み_人数, o職員_未設定_人数)

        If 0 < i優先_勤務時間延べ時間数 Then o勤務時間延べ時間数 = i優先_勤務時間延べ時間数

        ' Full-time equivalent is hours divided by the standard weekly hours, truncated to two
        ' decimals. Example: 95 hours with a 40-hour standard gives 2.375, so 237.5 truncates to
        ' 237 and the result is 2.37.
        o常勤換算算定員数 = Fix(100 * o勤務時間延べ時間数 / PropIni_.週当たりの常勤換算時間数) / 100

    End Sub
    ''' <summary>
    ''' エクスポートされたデータを「支援費Ⅰ」から「支援費Ⅲ」に解析して戻します。
    ''' </summary>
    ''' <param name="i利用者数">保存されていた利用者数</param>
    ''' <param name="i勤務延べ時間数">保存されていた勤務延べ時間数</param>
    Public Shared Function Get支援費_区分(ByVal i利用者数 As Double, ByVal i勤務延べ時間数 As Double) As String

        ' Tier boundaries on the caseload per full-time equivalent: below 40 is Ⅰ, below 60 Ⅱ,
        ' otherwise Ⅲ, and exactly 0 returns an empty string. Example: 90 users over 80 hours with
        ' a 40-hour standard is 2 equivalents and 45 cases, so 支援費Ⅱ.
        Dim val As Double = Calc支援費_取り扱い件数(i利用者数, i勤務延べ時間数)

        If 0.0 = val Then Return ""

        If val < 40.0 Then
            Return "支援費Ⅰ"
        ElseIf val < 60.0 Then
            Return "支援費Ⅱ"
        Else
            Return "支援費Ⅲ"
        End If
    End Function
    ''' <summary>
    ''' Caseload per full-time equivalent, truncated to two decimals. Returns 0 when the standard
    ''' weekly hours or the given hours is zero, which also keeps the divisor from being zero.
    ''' Example: 100 users, 120 hours, 40-hour standard: 100 / 3 = 33.333, returned as 33.33.
    ''' </summary>
    Public Shared Function Calc支援費_取り扱い件数(ByVal i利用者数 As Double, ByVal i勤務延べ時間数 As Double) As Double
        If 0.0 = PropIni_.週当たりの常勤換算時間数 OrElse 0.0 = i勤務延べ時間数 Then Return 0.0
        Dim val As Double = (i利用者数 / (i勤務延べ時間数 / PropIni_.週当たりの常勤換算時間数))
        val = Fix(val * 100) / 100
        Return val
    End Function

    ''' <summary>
    ''' Returns the logs of the latest Calcケアマネ_常勤換算時間 run; before any run the shared strings are
    ''' Nothing.
    ''' </summary>
    Public Shared Sub GetLog延べ勤務時間数と未設定職員名(ByRef oLog勤務時間数_内訳 As String, ByRef oLog未設定職員名 As String, ByRef oLog無効職員名 As String)
        oLog勤務時間数_内訳 = mLog延べ勤務時間数_内訳
        oLog未設定職員名 = mLog職員_未設定_内訳
        oLog無効職員名 = mLog職員_無効_内訳
    End Sub
    ''' <summary>
    ''' Counts care managers with hours set and sums their weekly hours, logging each one. Entries
    ''' not flagged as care managers or with no hours are counted and logged as 未設定. Invalid entries
    ''' are logged in a third list whatever else happened, and in the 包括支援版 consigned care managers
    ''' are skipped entirely.
    ''' </summary>
    Public Shared Sub Calcケアマネ_常勤換算時間(ByVal iCareManagerList As List(Of cCareManager), ByRef o勤務時間延べ時間数 As Double, ByRef o職員_設定済み_人数 As Integer, ByRef o職員_未設定_人数 As Integer)

        o勤務時間延べ時間数 = 0
        o職員_設定済み_人数 = 0
        o職員_未設定_人数 = 0
        mLog延べ勤務時間数_内訳 = ""
        mLog職員_未設定_内訳 = ""
        mLog職員_無効_内訳 = ""

        Dim Isケアマネ As Boolean
        Dim sd As cデータ_ログイン

        For Each cm As cCareManager In iCareManagerList

            With cm

                Isケアマネ = .Isケアマネ

                ' The skip comes before every count and log, so a skipped entry is not even listed
                ' as invalid.
                If m認証.Is包括支援版 AndAlso .Is委託先のケアマネージャー Then Continue For

                If Isケアマネ AndAlso .週当たりの勤務時間数 > 0 Then
                    o職員_設定済み_人数 += 1

                    sd = mCashManager.Get職員情報(.職員コード)

                    ' The constant is False, so the first branch never runs and the hours always
                    ' come from 週当たりの勤務時間数.
                    Const 常勤換算時間数計算以前 As Boolean = False
                    If 常勤換算時間数計算以前 AndAlso "" <> sd.SyokuinCode Then


                        If "" <> sd.職員区分43 AndAlso 0 = InStr(sd.職員区分43, "非常勤") AndAlso 0 = InStr(sd.職員区分43, "なし") Then
                            o勤務時間延べ時間数 = o勤務時間延べ時間数 + PropIni_.週当たりの常勤換算時間数
                        Else
                            o勤務時間延べ時間数 = o勤務時間延べ時間数 + .週当たりの勤務時間数

                        End If
                    Else
                        o勤務時間延べ時間数 = o勤務時間延べ時間数 + .週当たりの勤務時間数

                        If "" <> mLog延べ勤務時間数_内訳 Then
                            mLog延べ勤務時間数_内訳 = mLog延べ勤務時間数_内訳 & ControlChars.Cr
                        Else
                            mLog延べ勤務時間数_内訳 = "【勤務時間内訳】" & ControlChars.Cr
                        End If

                        ' Each log line is the name padded and cut to 14 half-width characters, a
                        ' space, and the hours right-aligned in four characters. Example: 8
                        ' formats as 8.0 and becomes a space plus 8.0; 32.5 stays 32.5.
                        mLog延べ勤務時間数_内訳 = mLog延べ勤務時間数_内訳 & _
                                                    fc.s文字関係.Mid_半角文字数指定(.氏名 & "              ", 14, False) & " " & _
                                                    Right("   " & Format(.週当たりの勤務時間数, "##0.0"), 4) & " 時間"


                    End If

                Else
                    ' Covers entries that are not care managers as well as care managers whose
                    ' hours are zero or negative.
                    o職員_未設定_人数 += 1

                    If "" <> mLog職員_未設定_内訳 Then
                        mLog職員_未設定_内訳 = mLog職員_未設定_内訳 & ControlChars.Cr
                    Else
                        mLog職員_未設定_内訳 = "【未設定者一覧】" & ControlChars.Cr
                    End If
                    mLog職員_未設定_内訳 = mLog職員_未設定_内訳 & fc.s文字関係.Mid_半角文字数指定(.氏名 & "              ", 14, False)

                End If

                If Not .Is有効 Then
                    If "" <> mLog職員_無効_内訳 Then
                        mLog職員_無効_内訳 = mLog職員_無効_内訳 & ControlChars.Cr
                    Else
                        ' The invalid-staff header starts with an extra line break so it stands
                        ' apart when shown after the other logs.
                        mLog職員_無効_内訳 = ControlChars.Cr & "【無効職員一覧】" & ControlChars.Cr
                    End If
                    mLog職員_無効_内訳 = mLog職員_無効_内訳 & fc.s文字関係.Mid_半角文字数指定(.氏名 & "              ", 14, False)
                End If

            End With

        Next

    End Sub
#End Region
#Region "円グラフ、統計情報"
    ''' <summary>
    ''' Fills count labels, redraws the pie from the counts in order, then fills percentage labels
    ''' from the pie's items. labelリスト, colorリスト and label割合リスト must be at least as long as 人数リスト;
    ''' Nothing entries in the label arrays are skipped.
    ''' </summary>
    Public Shared Sub Draw円グラフと統計情報(ByVal 円グラフ As My円グラフ, _
                                             ByVal 人数リスト() As Integer, _
                                              ByVal labelリスト() As Label, ByVal colorリスト() As Color, _
                                              ByVal label割合リスト() As Label, _
                                              Optional ByVal 人数_トレーラ文字列 As String = "", _
                                              Optional ByVal 割合_トレーラ文字列 As String = "")
        Dim j As Integer
        Dim k As Integer
        Dim l As Integer

        For j = 0 To 人数リスト.Length - 1
            If labelリスト(j) Is Nothing = False Then
                labelリスト(j).Text = EditNum(人数リスト(j), "##0") & 人数_トレーラ文字列
            End If
        Next

        Dim backColor As Color = Color.FromArgb(235, 235, 235)


        With 円グラフ
            ._MyBackColor = backColor
            .Clear()
            For k = 0 To 人数リスト.Length - 1
                .Add(人数リスト(k), colorリスト(k))
            Next
            ' Percentages are read only after Refresh, and item l matches count l because items
            ' were added in array order.
            .Refresh()
            For l = 0 To 人数リスト.Length - 1
                If label割合リスト(l) Is Nothing = False Then
                    label割合リスト(l).Text = EditPercent(.Items(l).パーセンテージ, 1) & 割合_トレーラ文字列
                End If
            Next
        End With

    End Sub

#End Region
    ''' <summary>
    ''' Rows of 数値リスト are series and columns are points; each row is copied to its own array and
    ''' added with the colour of the same index. Total labels are cleared, then label j shows point
    ''' j of the first item with thousands separators; with no items they stay blank.
    ''' </summary>
    Public Shared Sub Draw折れ線グラフと統計情報(ByVal 折れ線グラフ As My折れ線グラフ, ByVal 数値リスト(,) As Integer, ByVal 色リスト() As Color, ByVal label合計リスト() As Label, ByVal 合計色 As Color)
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim ilbl As Label
        Dim i数値セット() As Integer


        With 折れ線グラフ
            ._MyTotalColor = 合計色
            .Clear()
            For i = 0 To UBound(数値リスト)

                ' ReDim to the upper bound of the second dimension gives one slot per column.
                ReDim i数値セット(UBound(数値リスト, 2))
                For k = 0 To i数値セット.Length - 1
                    i数値セット(k) = 数値リスト(i, k)
                Next

                .Add(i数値セット, 色リスト(i))

            Next

            .Refresh()

            If label合計リスト Is Nothing = False Then

                For Each ilbl In label合計リスト
                    If ilbl Is Nothing = False Then
                        ilbl.Text = ""
                    End If
                Next

            End If

            If 0 = .Items.Count Then
                Exit Sub
            End If

            ' label合計リスト must have at least as many slots as the first item has points.
            For j = 0 To .Items(0).数値.Length - 1
                If label合計リスト Is Nothing = False Then
                    If label合計リスト(j) Is Nothing = False Then
                        label合計リスト(j).Text = EditNum(.Items(0).数値(j), "###,##0")
                    End If
                End If
            Next


        End With

    End Sub

    Public Shared Sub MakeCombo基準年月(ByVal cmb対象年月 As ComboBox, _
                                        Optional ByVal i基準年月 As Integer = 0, _
                                       Optional ByVal i開始日 As DateTime = Nothing)

        ' Fills a year-month combo from the newest allowed month back to a start date, newest
        ' first, and preselects i基準年月, or the shared selected month when 0 is passed. The start is
        ' the literal here, replaced by an earlier literal under the debug flag or by i開始日 when
        ' one is passed.
        Dim i基準日 As DateTime = #4/1/2018#
        If FCLib.PropIni.IsDebug_平成24年1月から表示 Then
            i基準日 = #1/1/2012#
        ElseIf i開始日 <> Nothing Then
            i基準日 = i開始日
        End If
        If 0 = i基準年月 Then
            i基準年月 = mFirstCare_共通情報.Selected基準年月
        End If

        ' i来月 caps the first month offered and i表示上限 caps which months are added. A creation
        ' deadline or an expired authorisation sets the cap to the month after that date; the
        ' time-limited trial moves only i来月, to two months after the start.
        Dim i来月 As DateTime = #4/30/2023#
        Dim i表示上限 As Integer = fc.d日付関係.西暦YM_Int(i来月)
        If Not mAdo.isNullDate(PropDB.FC_基準年月作成期限日付) Then
            '計画データ作成期限
            i表示上限 = fc.d日付関係.西暦YM_Int(fc.d日付関係.翌月または前月(PropDB.FC_基準年月作成期限日付, 1))
        ElseIf m認証.Is認証期限切れ_機能制限中 Then
            '認証期限当日まで
            i表示上限 = fc.d日付関係.西暦YM_Int(fc.d日付関係.翌月または前月(PropDB.FC_認証期限日付, 1))
        ElseIf fc_.Is体験版モード AndAlso fc_.Is期間限定の体験版 Then
            i来月 = fc.d日付関係.翌月または前月(i基準日, 2)
        End If

        If 0 <> FCLib.PropIni.IsDebug_各種年月コンボ延長月数 Then
            i来月 = fc.d日付関係.翌月または前月(i来月, FCLib.PropIni.IsDebug_各種年月コンボ延長月数)
        End If

        With cmb対象年月
            Dim i As Integer = 0
            Dim iDefSet As Integer = -1
            .BeginUpdate()

            With .Items
                .Clear()

                ' Starts twelve months after the current month; DateSerial rolls a month number
                ' above 12 into the following year. The start is then pulled back to i来月 if it is
                ' later.
                Dim d As DateTime = DateSerial(fc.d日付関係.西暦Y_Int(fc.d日付関係.当日(False)), fc.d日付関係.西暦M_Int(fc.d日付関係.当日(False)) + 12, 1)
                If d > i来月 Then
                    d = i来月
                End If

                ' Steps back one month at a time down to the start date, adding only months within
                ' the cap; i counts added items, so iDefSet is the index of the matching month.
                Do While d >= i基準日

                    If i表示上限 >= fc.d日付関係.西暦YM_Int(d) Then
                        Dim x As New cComboData(fc.d日付関係.和暦YM(d, False), d)
                        .Add(x)
                        If fc.d日付関係.西暦YM_Int(d) = i基準年月 Then
                            iDefSet = i
                        End If
                        i = i + 1
                    End If

                    d = DateSerial(fc.d日付関係.西暦Y_Int(d), fc.d日付関係.西暦M_Int(d) - 1, 1)

                Loop

                ' When nothing was added and the cap lies below the month where the loop stopped,
                ' the authorisation expiry month is added so the combo is not empty.
                If 0 = .Count Then
                    If i表示上限 < fc.d日付関係.西暦YM_Int(d) Then
                        .Add(New cComboData(fc.d日付関係.和暦YM(fc.d日付関係.翌月または前月(PropDB.FC_認証期限日付, 0), False), fc.d日付関係.翌月または前月(PropDB.FC_認証期限日付, 0)))
                    End If
                End If

            End With

            .EndUpdate()
            If 0 < .Items.Count Then
                ' Without a match the last item, the oldest month, is selected.
                If 0 <= iDefSet Then
                    .SelectedIndex = iDefSet
                Else
                    .SelectedIndex = .Items.Count - 1
                End If
            End If

            .DropDownHeight = 86


        End With

    End Sub
    Public Shared Sub MakeCombo基準年月_月間スケジュールTOP画面(ByVal cmb対象年月 As ComboBox, _
                                       Optional ByVal i基準年月 As Integer = 0)

        ' Offers three months, next, current and previous, newest first, with both ends raised to
        ' the literal lower limit. Without a match for i基準年月 the first item, next month, stays
        ' selected.
        If 0 = i基準年月 Then
            i基準年月 = mFirstCare_共通情報.Selected基準年月
        End If


        With cmb対象年月
            Dim i As Integer = 0
            Dim iDefSet As Integer = 0
            .BeginUpdate()

            With .Items
                .Clear()
                Dim d As DateTime = DateSerial(fc.d日付関係.西暦Y_Int(fc.d日付関係.当日(False)), fc.d日付関係.西暦M_Int(fc.d日付関係.当日(False)) + 1, 1)
                Dim iMonth1 As DateTime = DateSerial(fc.d日付関係.西暦Y_Int(fc.d日付関係.当日(False)), fc.d日付関係.西暦M_Int(fc.d日付関係.当日(False)) - 1, 1)

                ' Clamping both ends keeps the loop from running when the current month is far
                ' before the limit; it then yields the limit month only.
                If iMonth1 < #4/1/2018# Then
                    iMonth1 = #4/1/2018#
                End If
                If d < #4/1/2018# Then
                    d = #4/1/2018#
                End If

                Do While d >= iMonth1


                    Dim x As New cComboData(fc.d日付関係.和暦YM(d, False), d)

                    .Add(x)
                    If fc.d日付関係.西暦YM_Int(d) = i基準年月 Then
                        iDefSet = i
                    End If

                    d = DateSerial(fc.d日付関係.西暦Y_Int(d), fc.d日付関係.西暦M_Int(d) - 1, 1)
                    i = i + 1
                Loop

            End With

            .EndUpdate()
            If 0 < .Items.Count Then
                .SelectedIndex = iDefSet
            End If

            .DropDownHeight = 86

        End With

    End Sub

    ''' <summary>
    ''' Formats with iPattern and fits the result to as many half-width characters as the pattern is
    ''' long. Example: 7 with ##0 formats as 7 and is fitted to three characters before iSuffix is
    ''' appended.
    ''' </summary>
    Public Shared Function EditNum(ByVal iNum As Integer, ByVal iPattern As String, Optional ByVal iSuffix As String = "") As String

        Return fc.s文字関係.To文字列_半角文字数桁固定(Format(iNum, iPattern), Len(iPattern), False) & iSuffix

    End Function
    ''' <summary>
    ''' Truncates toward zero rather than rounding. Example: 12.349 with position 1 gives
    ''' Fix(123.49) / 10 = 12.3, shown as 12.3; with position 2 it gives 12.34. Any other position
    ''' leaves rtn empty, which Val reads as 0, so the result is 0.0.
    ''' </summary>
    Public Shared Function EditPercent(ByVal iDblNum As Double, ByVal decimalPointPosition As Integer) As String


        Dim rtn As String = ""

        If decimalPointPosition = 1 Then


            rtn = CStr(Fix(iDblNum * 10) / 10)

        ElseIf decimalPointPosition = 2 Then


            rtn = CStr(Fix(iDblNum * 100) / 100)
            Return Format(Val(rtn), "0.00")

        End If

        Return Format(Val(rtn), "0.0")

    End Function

    ''' <summary>
    ''' Clears the Text of right-aligned labels, descending recursively into GroupBox and Panel
    ''' only; labels inside other container types are left as they are.
    ''' </summary>
    Public Shared Sub Clear数値項目_デザイン値(ByVal container As Control)

        Dim ctrl As Control

        For Each ctrl In container.Controls
            If TypeOf ctrl Is GroupBox OrElse TypeOf ctrl Is Panel Then
                Clear数値項目_デザイン値(ctrl)
            ElseIf TypeOf ctrl Is Label AndAlso CType(ctrl, Label).TextAlign = ContentAlignment.MiddleRight Then
                CType(ctrl, Label).Text = ""
            End If
        Next

    End Sub

    'サービス計画書
    Public Shared Sub Sum合計_サービス計画書(ByRef o人数_1ヶ月_モニタリング_今月未作成_前月作成済み As Integer, ByRef o人数_1ヶ月_モニタリング_今月_前月ともに作成済み As Integer, ByRef o人数_1ヶ月_モニタリング_前々月以前に作成 As Integer, ByRef o人数_1ヶ月_モニタリング_データなし As Integer, _
                                 ByRef o人数_1ヶ月_支援経過記録_今月未作成_前月作成済み As Integer, ByRef o人数_1ヶ月_支援経過記録_今月_前月ともに作成済み As Integer, ByRef o人数_1ヶ月_支援経過記録_前々月以前に作成 As Integer, ByRef o人数_1ヶ月_支援経過記録_データなし As Integer, _
                                 ByRef o人数_3ヶ月_予防サービス計画書_1ヶ月未満 As Integer, ByRef o人数_3ヶ月_予防サービス計画書_2ヶ月未満 As Integer, ByRef o人数_3ヶ月_予防サービス計画書_3ヶ月未満 As Integer, ByRef o人数_3ヶ月_予防サービス計画書_4ヶ月未満 As Integer, ByRef o人数_3ヶ月_予防サービス計画書_4ヶ月以上 As Integer, ByRef o人数_3ヶ月_予防サービス計画書_データなし As Integer, _
                                 ByRef o人数_6ヶ月_居宅サービス計画書_4ヶ月未満 As Integer, ByRef o人数_6ヶ月_居宅サービス計画書_5ヶ月未満 As Integer, ByRef o人数_6ヶ月_居宅サービス計画書_6ヶ月未満 As Integer, ByRef o人数_6ヶ月_居宅サービス計画書_7ヶ月未満 As Integer, ByRef o人数_6ヶ月_居宅サービス計画書_7ヶ月以上 As Integer, ByRef o人数_6ヶ月_居宅サービス計画書_データなし As Integer, _
                                 Optional ByVal oサービス種別 As Integer = 0)


        ' Tallies valid users by how recently their plan documents were made and refills the
        ' shared name lists on cサービス計画書_Data. In 居宅支援 mode preventive or 事業 users are judged on
        ' the preventive plan and care users on monitoring, care plan and support record;
        ' otherwise the plan of the service chosen by oサービス種別 and the provider record are used.
        ' Users without insurance get an entry but are never counted.
        Dim isケアマネ事業所じゃないかも As Boolean = True


        '2014/06/12 ベータ版以降の作業
        '現在の日付(当日によって「作成経過月数」は変わる)
        Dim currentDay As DateTime = fc.d日付関係.当日(False)

        ' day_1ヶ月前 and day_今月初 are built the same way and both serve as the this-month boundary
        ' below.
        Dim day_1ヶ月前 As DateTime = fc.d日付関係.月初(currentDay)

        Dim day_今月初 As DateTime = fc.d日付関係.月初(fc.d日付関係.翌月または前月(fc.d日付関係.当日(False), 0))
        Dim day_先月初 As DateTime = fc.d日付関係.月初(fc.d日付関係.翌月または前月(fc.d日付関係.当日(False), -1))
        Dim day_先々月月初 As DateTime = fc.d日付関係.月初(fc.d日付関係.翌月または前月(fc.d日付関係.当日(False), -2))
        ' The boundaries 3 to 6 months back bound the care plan buckets: on or after day_3ヶ月前 is
        ' under four months, down to before day_6ヶ月前 being seven months or more.
        Dim day_3ヶ月前 As DateTime = fc.d日付関係.月初(fc.d日付関係.翌月または前月(fc.d日付関係.当日(False), -3))
        Dim day_4ヶ月前 As DateTime = fc.d日付関係.月初(fc.d日付関係.翌月または前月(fc.d日付関係.当日(False), -4))
        Dim day_5ヶ月前 As DateTime = fc.d日付関係.月初(fc.d日付関係.翌月または前月(fc.d日付関係.当日(False), -5))
        Dim day_6ヶ月前 As DateTime = fc.d日付関係.月初(fc.d日付関係.翌月または前月(fc.d日付関係.当日(False), -6))


        Dim data As cサービス計画書_Data
        Dim dataList As New List(Of cサービス計画書_Data)

        For Each ju As cCashRiyosya In mCashManager.mRiyosya

            If ju Is Nothing OrElse "" = ju.PK_Key Then Continue For
            If Not ju.IsYuko Then Continue For


            '--------------------------------------------
            'Create 1行
            '--------------------------------------------
            data = cサービス計画書_Data.Createサービス計画書Data(ju.PK_Key, currentDay, dataList)

            With data
                .FK_利用者 = ju.PK_Key
                .氏名 = ju.simei

                If .Is保険証なし Then

                Else
                    If .Is予防or事業 Then

                        If fc.Is居宅支援モード Then
                            '●モニタリング　予防
                            'FindCreate
                            If mAdo.isNullDate(ju.K_予防S計画書_最新作成日) = False Then

                                'Check
                                If .最新更新日_予防サービス計画書 < ju.K_予防S計画書_最新作成日 Then
                                    .最新更新日_予防サービス計画書 = ju.K_予防S計画書_最新作成日

                                    'Eval
                                    If .最新更新日_予防サービス計画書 >= day_今月初 Then
                                        .作成経過状況_予防サービス計画書 = en.統計情報_サービス計画書_作成経過状況._1ヶ月未満
                                    ElseIf .最新更新日_予防サービス計画書 >= day_先月初 Then
                                        .作成経過状況_予防サービス計画書 = en.統計情報_サービス計画書_作成経過状況._2ヶ月未満
                                    ElseIf .最新更新日_予防サービス計画書 >= day_先々月月初 Then
                                        .作成経過状況_予防サービス計画書 = en.統計情報_サービス計画書_作成経過状況._3ヶ月未満
                                    ElseIf .最新更新日_予防サービス計画書 >= day_3ヶ月前 Then
                                        .作成経過状況_予防サービス計画書 = en.統計情報_サービス計画書_作成経過状況._4ヶ月未満
                                    Else
                                        .作成経過状況_予防サービス計画書 = en.統計情報_サービス計画書_作成経過状況._4ヶ月未満前
                                    End If

                                End If

                            End If

                        Else

                            Dim d計画書 As DateTime

                            ' Any other oサービス種別 leaves d計画書 at its default value, which then goes
                            ' through the isNullDate check.
                            Select Case oサービス種別
                                Case 11
                                    d計画書 = ju.K_訪問介護計画書_最新作成日
                                Case 13
                                    d計画書 = ju.K_訪問看護計画書_最新作成日
                                Case 15
                                    d計画書 = ju.K_通所介護計画書_最新作成日_新旧内
                                Case 16
                                    d計画書 = ju.K_通所リハビリ計画書_最新作成日
                                Case 17
                                    d計画書 = ju.K_福祉用具貸与計画書_最新作成日
                            End Select

                            'サービス事業所

                            If mAdo.isNullDate(d計画書) = False Then

                                'Check
                                If .最新更新日_予防サービス計画書 < d計画書 Then
                                    .最新更新日_予防サービス計画書 = d計画書

                                    'Eval
                                    If .最新更新日_予防サービス計画書 >= day_今月初 Then
                                        .作成経過状況_予防サービス計画書 = en.統計情報_サービス計画書_作成経過状況._1ヶ月未満
                                    ElseIf .最新更新日_予防サービス計画書 >= day_先月初 Then
                                        .作成経過状況_予防サービス計画書 = en.統計情報_サービス計画書_作成経過状況._2ヶ月未満
                                    ElseIf .最新更新日_予防サービス計画書 >= day_先々月月初 Then
                                        .作成経過状況_予防サービス計画書 = en.統計情報_サービス計画書_作成経過状況._3ヶ月未満
                                    ElseIf .最新更新日_予防サービス計画書 >= day_3ヶ月前 Then
                                        .作成経過状況_予防サービス計画書 = en.統計情報_サービス計画書_作成経過状況._4ヶ月未満
                                    Else
                                        .作成経過状況_予防サービス計画書 = en.統計情報_サービス計画書_作成経過状況._4ヶ月未満前
                                    End If

                                End If

                            End If

                        End If

                        '●居宅
                    Else    '居宅

                        If fc.Is居宅支援モード Then
                            '●モニタリング
                            'FindCreate
                            If mAdo.isNullDate(ju.K_モニタリングOr評価表_最新作成日) = False Then

                                'Check
                                If .最新更新日_モニタリングOr評価表 < ju.K_モニタリングOr評価表_最新作成日 Then
                                    .最新更新日_モニタリングOr評価表 = ju.K_モニタリングOr評価表_最新作成日

                                    'Eval
                                    If .最新更新日_モニタリングOr評価表 >= day_1ヶ月前 Then
                                        .作成経過状況_モニタリングOr評価表 = en.統計情報_サービス計画書_作成経過状況._今月_
                                    ElseIf .最新更新日_モニタリングOr評価表 >= day_先月初 Then
                                        .作成経過状況_モニタリングOr評価表 = en.統計情報_サービス計画書_作成経過状況._前月_
                                    Else
                                        .作成経過状況_モニタリングOr評価表 = en.統計情報_サービス計画書_作成経過状況._2ヶ月未満前
                                    End If

                                End If

                            End If

                            '●サービス
                            'FindCreate
                            If mAdo.isNullDate(ju.K_サービス計画書_最新作成日) = False Then

                                'Check
                                If .最新更新日_居宅サービス計画書 < ju.K_サービス計画書_最新作成日 Then
                                    .最新更新日_居宅サービス計画書 = ju.K_サービス計画書_最新作成日

                                    'Eval
                                    If .最新更新日_居宅サービス計画書 >= day_3ヶ月前 Then
                                        .作成経過状況_居宅サービス計画書 = en.統計情報_サービス計画書_作成経過状況._4ヶ月未満
                                    ElseIf .最新更新日_居宅サービス計画書 >= day_4ヶ月前 Then
                                        .作成経過状況_居宅サービス計画書 = en.統計情報_サービス計画書_作成経過状況._5ヶ月未満
                                    ElseIf .最新更新日_居宅サービス計画書 >= day_5ヶ月前 Then
                                        .作成経過状況_居宅サービス計画書 = en.統計情報_サービス計画書_作成経過状況._6ヶ月未満
                                    ElseIf .最新更新日_居宅サービス計画書 >= day_6ヶ月前 Then
                                        .作成経過状況_居宅サービス計画書 = en.統計情報_サービス計画書_作成経過状況._7ヶ月未満
                                    Else
                                        .作成経過状況_居宅サービス計画書 = en.統計情報_サービス計画書_作成経過状況._7ヶ月以上
                                    End If

                                End If

                            End If

                            '●経過記録
                            'FindCreate
                            If mAdo.isNullDate(ju.K_経過記録_最新作成日) = False Then

                                'Check
                                If .最新更新日_支援経過記録 < ju.K_経過記録_最新作成日 Then
                                    .最新更新日_支援経過記録 = ju.K_経過記録_最新作成日

                                    'Eval
                                    If .最新更新日_支援経過記録 >= day_1ヶ月前 OrElse .最新更新日_支援経過記録 >= day_今月初 Then
                                        .作成経過状況_支援経過記録 = en.統計情報_サービス計画書_作成経過状況._今月_
                                    ElseIf .最新更新日_支援経過記録 >= day_先月初 Then
                                        .作成経過状況_支援経過記録 = en.統計情報_サービス計画書_作成経過状況._前月_
                                    Else
                                        .作成経過状況_支援経過記録 = en.統計情報_サービス計画書_作成経過状況._2ヶ月未満前
                                    End If

                                End If

                            End If

                        Else

                            ' Provider path for care users: the care plan comes from the chosen
                            ' service, and monitoring is not evaluated.
                            Dim d計画書 As DateTime

                            Select Case oサービス種別
                                Case 11
                                    d計画書 = ju.K_訪問介護計画書_最新作成日
                                Case 13
                                    d計画書 = ju.K_訪問看護計画書_最新作成日
                                Case 15
                                    d計画書 = ju.K_通所介護計画書_最新作成日_新旧内
                                Case 16
                                    d計画書 = ju.K_通所リハビリ計画書_最新作成日
                                Case 17
                                    d計画書 = ju.K_福祉用具貸与計画書_最新作成日
                            End Select

                            If mAdo.isNullDate(d計画書) = False Then

                                'Check
                                If .最新更新日_居宅サービス計画書 < d計画書 Then
                                    .最新更新日_居宅サービス計画書 = d計画書

                                    'Eval
                                    If .最新更新日_居宅サービス計画書 >= day_3ヶ月前 Then
                                        .作成経過状況_居宅サービス計画書 = en.統計情報_サービス計画書_作成経過状況._4ヶ月未満
                                    ElseIf .最新更新日_居宅サービス計画書 >= day_4ヶ月前 Then
                                        .作成経過状況_居宅サービス計画書 = en.統計情報_サービス計画書_作成経過状況._5ヶ月未満
                                    ElseIf .最新更新日_居宅サービス計画書 >= day_5ヶ月前 Then
                                        .作成経過状況_居宅サービス計画書 = en.統計情報_サービス計画書_作成経過状況._6ヶ月未満
                                    ElseIf .最新更新日_居宅サービス計画書 >= day_6ヶ月前 Then
                                        .作成経過状況_居宅サービス計画書 = en.統計情報_サービス計画書_作成経過状況._7ヶ月未満
                                    Else
                                        .作成経過状況_居宅サービス計画書 = en.統計情報_サービス計画書_作成経過状況._7ヶ月以上
                                    End If

                                End If

                            End If

                            ' The provider-side record date feeds the same support record buckets
                            ' as on the 居宅支援 path.
                            If mAdo.isNullDate(ju.K_提供_経過記録_最新作成日) = False Then

                                'Check
                                If .最新更新日_支援経過記録 < ju.K_提供_経過記録_最新作成日 Then
                                    .最新更新日_支援経過記録 = ju.K_提供_経過記録_最新作成日

                                    'Eval
                                    If .最新更新日_支援経過記録 >= day_1ヶ月前 OrElse .最新更新日_支援経過記録 >= day_今月初 Then
                                        .作成経過状況_支援経過記録 = en.統計情報_サービス計画書_作成経過状況._今月_
                                    ElseIf .最新更新日_支援経過記録 >= day_先月初 Then
                                        .作成経過状況_支援経過記録 = en.統計情報_サービス計画書_作成経過状況._前月_
                                    Else
                                        .作成経過状況_支援経過記録 = en.統計情報_サービス計画書_作成経過状況._2ヶ月未満前
                                    End If

                                End If

                            End If
                        End If


                    End If

                End If

            End With

        Next


        ' Every shared list is replaced before the tally, so names from an earlier call are
        ' dropped.
        cサービス計画書_Data.居宅サービス計画書_データなし_リスト = New List(Of String)
        cサービス計画書_Data.居宅サービス計画書_4ヶ月未満_リスト = New List(Of String)
        cサービス計画書_Data.居宅サービス計画書_5ヶ月未満_リスト = New List(Of String)
        cサービス計画書_Data.居宅サービス計画書_6ヶ月未満_リスト = New List(Of String)
        cサービス計画書_Data.居宅サービス計画書_7ヶ月未満_リスト = New List(Of String)
        cサービス計画書_Data.居宅サービス計画書_7ヶ月以上_リスト = New List(Of String)

        cサービス計画書_Data.予防サービス計画書_データなし_リスト = New List(Of String)
        cサービス計画書_Data.予防サービス計画書_1ヶ月未満_リスト = New List(Of String)
        cサービス計画書_Data.予防サービス計画書_2ヶ月未満_リスト = New List(Of String)
        cサービス計画書_Data.予防サービス計画書_3ヶ月未満_リスト = New List(Of String)
        cサービス計画書_Data.予防サービス計画書_4ヶ月未満_リスト = New List(Of String)
        cサービス計画書_Data.予防サービス計画書_4ヶ月以上_リスト = New List(Of String)

        cサービス計画書_Data.モニタリング_データなし_リスト = New List(Of String)
        cサービス計画書_Data.モニタリング_今月_前月ともに作成済み_リスト = New List(Of String)
        cサービス計画書_Data.モニタリング_今月未作成_前月作成済み_リスト = New List(Of String)
        cサービス計画書_Data.モニタリング_前々月以前に作成_リスト = New List(Of String)

        cサービス計画書_Data.居宅支援経過記録_データなし_リスト = New List(Of String)
        cサービス計画書_Data.居宅支援経過記録_前月ともに作成済み_リスト = New List(Of String)
        cサービス計画書_Data.居宅支援経過記録_今月未作成_前月作成済み_リスト = New List(Of String)
        cサービス計画書_Data.居宅支援経過記録_前々月以前に作成_リスト = New List(Of String)

        o人数_1ヶ月_モニタリング_今月未作成_前月作成済み = 0
        o人数_1ヶ月_モニタリング_今月_前月ともに作成済み = 0
        o人数_1ヶ月_モニタリング_前々月以前に作成 = 0
        o人数_1ヶ月_モニタリング_データなし = 0

        o人数_1ヶ月_支援経過記録_今月未作成_前月作成済み = 0
        o人数_1ヶ月_支援経過記録_今月_前月ともに作成済み = 0
        o人数_1ヶ月_支援経過記録_前々月以前に作成 = 0
        o人数_1ヶ月_支援経過記録_データなし = 0

        o人数_3ヶ月_予防サービス計画書_1ヶ月未満 = 0
        o人数_3ヶ月_予防サービス計画書_2ヶ月未満 = 0
        o人数_3ヶ月_予防サービス計画書_3ヶ月未満 = 0
        o人数_3ヶ月_予防サービス計画書_4ヶ月未満 = 0
        o人数_3ヶ月_予防サービス計画書_4ヶ月以上 = 0
        o人数_3ヶ月_予防サービス計画書_データなし = 0

        o人数_6ヶ月_居宅サービス計画書_4ヶ月未満 = 0
        o人数_6ヶ月_居宅サービス計画書_5ヶ月未満 = 0
        o人数_6ヶ月_居宅サービス計画書_6ヶ月未満 = 0
        o人数_6ヶ月_居宅サービス計画書_7ヶ月未満 = 0
        o人数_6ヶ月_居宅サービス計画書_7ヶ月以上 = 0
        o人数_6ヶ月_居宅サービス計画書_データなし = 0

        ' Second pass: each insured user adds one to a count and their name to the matching list.
        ' Preventive or 事業 users feed only the preventive plan buckets; care users feed
        ' monitoring, care plan and support record at once.
        For Each sd As cサービス計画書_Data In dataList
            With sd

                If .Is保険証なし Then

                Else
                    If .Is予防or事業 Then
                        ' Any status not matched by the earlier branches falls into the oldest
                        ' bucket.
                        If .作成経過状況_予防サービス計画書 = en.統計情報_サービス計画書_作成経過状況._Null Then
                            o人数_3ヶ月_予防サービス計画書_データなし += 1
                            cサービス計画書_Data.予防サービス計画書_データなし_リスト.Add(sd.氏名)
                        ElseIf .作成経過状況_予防サービス計画書 = en.統計情報_サービス計画書_作成経過状況._1ヶ月未満 Then
                            o人数_3ヶ月_予防サービス計画書_1ヶ月未満 += 1
                            cサービス計画書_Data.予防サービス計画書_1ヶ月未満_リスト.Add(sd.氏名)
                        ElseIf .作成経過状況_予防サービス計画書 = en.統計情報_サービス計画書_作成経過状況._2ヶ月未満 Then
                            o人数_3ヶ月_予防サービス計画書_2ヶ月未満 += 1
                            cサービス計画書_Data.予防サービス計画書_2ヶ月未満_リスト.Add(sd.氏名)
                        ElseIf .作成経過状況_予防サービス計画書 = en.統計情報_サービス計画書_作成経過状況._3ヶ月未満 Then
                            o人数_3ヶ月_予防サービス計画書_3ヶ月未満 += 1
                            cサービス計画書_Data.予防サービス計画書_3ヶ月未満_リスト.Add(sd.氏名)
                        ElseIf .作成経過状況_予防サービス計画書 = en.統計情報_サービス計画書_作成経過状況._4ヶ月未満 Then
                            o人数_3ヶ月_予防サービス計画書_4ヶ月未満 += 1
                            cサービス計画書_Data.予防サービス計画書_4ヶ月未満_リスト.Add(sd.氏名)
                        Else
                            o人数_3ヶ月_予防サービス計画書_4ヶ月以上 += 1
                            cサービス計画書_Data.予防サービス計画書_4ヶ月以上_リスト.Add(sd.氏名)
                        End If


                    Else
                        If .作成経過状況_モニタリングOr評価表 = en.統計情報_サービス計画書_作成経過状況._Null Then
                            o人数_1ヶ月_モニタリング_データなし += 1
                            cサービス計画書_Data.モニタリング_データなし_リスト.Add(sd.氏名)
                        ElseIf .作成経過状況_モニタリングOr評価表 = en.統計情報_サービス計画書_作成経過状況._今月_ Then
                            o人数_1ヶ月_モニタリング_今月_前月ともに作成済み += 1
                            cサービス計画書_Data.モニタリング_今月_前月ともに作成済み_リスト.Add(sd.氏名)
                        ElseIf .作成経過状況_モニタリングOr評価表 = en.統計情報_サービス計画書_作成経過状況._前月_ Then
                            o人数_1ヶ月_モニタリング_今月未作成_前月作成済み += 1
                            cサービス計画書_Data.モニタリング_今月未作成_前月作成済み_リスト.Add(sd.氏名)
                        Else
                            o人数_1ヶ月_モニタリング_前々月以前に作成 += 1
                            cサービス計画書_Data.モニタリング_前々月以前に作成_リスト.Add(sd.氏名)
                        End If

                        If .作成経過状況_居宅サービス計画書 = en.統計情報_サービス計画書_作成経過状況._Null Then
                            o人数_6ヶ月_居宅サービス計画書_データなし += 1
                            cサービス計画書_Data.居宅サービス計画書_データなし_リスト.Add(sd.氏名)
                        ElseIf .作成経過状況_居宅サービス計画書 = en.統計情報_サービス計画書_作成経過状況._4ヶ月未満 Then
                            o人数_6ヶ月_居宅サービス計画書_4ヶ月未満 += 1
                            cサービス計画書_Data.居宅サービス計画書_4ヶ月未満_リスト.Add(sd.氏名)
                        ElseIf .作成経過状況_居宅サービス計画書 = en.統計情報_サービス計画書_作成経過状況._5ヶ月未満 Then
                            o人数_6ヶ月_居宅サービス計画書_5ヶ月未満 += 1
                            cサービス計画書_Data.居宅サービス計画書_5ヶ月未満_リスト.Add(sd.氏名)
                        ElseIf .作成経過状況_居宅サービス計画書 = en.統計情報_サービス計画書_作成経過状況._6ヶ月未満 Then
                            o人数_6ヶ月_居宅サービス計画書_6ヶ月未満 += 1
                            cサービス計画書_Data.居宅サービス計画書_6ヶ月未満_リスト.Add(sd.氏名)
                        ElseIf .作成経過状況_居宅サービス計画書 = en.統計情報_サービス計画書_作成経過状況._7ヶ月未満 Then
                            o人数_6ヶ月_居宅サービス計画書_7ヶ月未満 += 1
                            cサービス計画書_Data.居宅サービス計画書_7ヶ月未満_リスト.Add(sd.氏名)
                        Else
                            o人数_6ヶ月_居宅サービス計画書_7ヶ月以上 += 1
                            cサービス計画書_Data.居宅サービス計画書_7ヶ月以上_リスト.Add(sd.氏名)
                        End If

                        If .作成経過状況_支援経過記録 = en.統計情報_サービス計画書_作成経過状況._Null Then
                            o人数_1ヶ月_支援経過記録_データなし += 1
                            cサービス計画書_Data.居宅支援経過記録_データなし_リスト.Add(sd.氏名)
                        ElseIf .作成経過状況_支援経過記録 = en.統計情報_サービス計画書_作成経過状況._今月_ Then
                            o人数_1ヶ月_支援経過記録_今月_前月ともに作成済み += 1
                            cサービス計画書_Data.居宅支援経過記録_前月ともに作成済み_リスト.Add(sd.氏名)
                        ElseIf .作成経過状況_支援経過記録 = en.統計情報_サービス計画書_作成経過状況._前月_ Then
                            o人数_1ヶ月_支援経過記録_今月未作成_前月作成済み += 1
                            cサービス計画書_Data.居宅支援経過記録_今月未作成_前月作成済み_リスト.Add(sd.氏名)
                        Else
                            o人数_1ヶ月_支援経過記録_前々月以前に作成 += 1
                            cサービス計画書_Data.居宅支援経過記録_前々月以前に作成_リスト.Add(sd.氏名)
                        End If

                    End If
                End If

            End With
        Next

    End Sub
    ''' <summary>
    ''' Counts every row of the inquiry table. A contact type containing 電話 is phone, otherwise one
    ''' containing 来所 is a visit, otherwise other; 処理済 and 要回答 are counted independently, so one row
    ''' can add to both.
    ''' </summary>
    Public Shared Sub Sum合計_施設_問合せ情報(ByRef o人数_電話 As Integer, ByRef o人数_来所 As Integer, ByRef o人数_その他 As Integer, ByRef o人数_要回答 As Integer, ByRef o人数_処理済 As Integer)
        o人数_電話 = 0
        o人数_来所 = 0
        o人数_その他 = 0
        o人数_要回答 = 0
        o人数_処理済 = 0

        Dim UreFlg As String

        For Each ra As cAdo In New SelectAll(mV4_Ado.TBL_施設_問合せ, "", "", Nothing)
            With ra
                UreFlg = .GetString("連絡区分")
                If 0 < InStr(UreFlg, "電話") Then
                    o人数_電話 += 1
                ElseIf 0 < InStr(UreFlg, "来所") Then
                    o人数_来所 += 1
                Else
                    o人数_その他 += 1
                End If
                If .GetBoolean("処理済") Then o人数_処理済 += 1
                If .GetBoolean("要回答") Then o人数_要回答 += 1

            End With
        Next ra

    End Sub
End Class
