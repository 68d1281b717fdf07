' Prints a notebook page for each user chosen in a dialog. The button handler passes the screen's
' target date and displayed users to dlgおたより帳印刷 and, on OK, hands the returned list to
' s_doおたより帳印刷. That method first finds each user's 次回の予定 from actual records, then from planned
' records, using SQL built by Makeおたより帳Sql. It then builds one page of c印刷_Cell items per user
' with s_Printおたより帳 and shows them in a landscape preview. The pages are collected in
' m印刷処理.PrintDataListOfList, which is cleared at the start of each run.
Imports FirstCareV5.FCLib
Imports FirstCareV5.FCLib.Window_Func
Imports [lib] = FirstCareV5.FCLib.cOB_ClassExtensions_
Imports System.Windows.Forms
Imports GrapeCity.ActiveReports

Partial Public Class c日常業務_サービス提供_通所系日付別設定
    Inherits c一覧表示_基本クラス
    Private Shared m印刷開始_Left As Integer
#Region "メンバー変数 別クラスに切り出しかも"

    ''' <summary>
    ''' フォーカス中のCellの名称
    ''' </summary>
    ''' <remarks></remarks>
    Private mCellフォーカス中_Name As String

    ''' <summary>
    ''' フォーカス中のCellの行Index
    ''' </summary>
    ''' <remarks></remarks>
    Private mCellフォーカス中_行Index As Integer

    ''' <summary>
    ''' フォーカス中のCellの列Index
    ''' </summary>
    ''' <remarks></remarks>
    Private mCellフォーカス中_列Index As Integer

    ''' <summary>
    ''' 選択行かつフォーカス中のCellの背景色
    ''' </summary>
    ''' <remarks></remarks>
    Private mCell_選択行_フォーカス中_明るい背景色 As Color

    ''' <summary>
    ''' 選択行かつフォーカス中のCellの背景色
    ''' </summary>
    ''' <remarks></remarks>
    Private mCell_選択行_フォーカス中_暗い背景色 As Color

    ''' <summary>
    ''' 未選択行かつフォーカス中のCellの背景色
    ''' </summary>
    ''' <remarks></remarks>
    Private mCell_通常行_フォーカス中_明るい背景色 As Color

    ''' <summary>
    ''' 未選択行かつフォーカス中のCellの背景色
    ''' </summary>
    ''' <remarks></remarks>
    Private mCell_通常行_フォーカス中_暗い背景色 As Color


    Public Const SERIVCE_SELECT_JIGYO_ALL As String = "1"
    Public Const SERIVCE_SELECT_15_ALL As String = "2"
    Public Const SERIVCE_SELECT_78_ALL As String = "3"

#End Region


#Region "初期化等"



#End Region

#Region "ボタン関係(表示関係)"
    ''' <summary>
    ''' The dialog receives the target date and the users currently displayed. Only the list it
    ''' hands back after OK is printed, so any narrowing done in the dialog decides which pages are
    ''' produced.
    ''' </summary>
    Private Sub evBtnおたより帳印刷Click(sender As Object, e As EventArgs)

        Dim dlg As New dlgおたより帳印刷
        With dlg
            .対象年月日 = Me._p対象年月日
            .表示利用者_リスト = Me._p表示用_利用者データ_リスト
            If .ShowDialog(Me.クライアントForm) = DialogResult.OK Then
                s_doおたより帳印刷(.表示利用者_リスト)

            End If
        End With
    End Sub

    Private Sub s_doおたより帳印刷(i選択済み_利用者リスト As List(Of c通所系日付別設定DataSet))
        ' A fresh outer list drops pages from any earlier print. Each inner list added below holds
        ' the cells of one user's page.
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))


        '予定 が 実績 か

        Dim is表示対象_自社 As Boolean

        For Each i利用者 In i選択済み_利用者リスト
            ' The flag is reset for each user, so one user's in-house rows never affect the next
            ' user's plan lookup.
            is表示対象_自社 = False

            '予定＞実績　から　自績サービスを取得(なんちゃっての初回利用だったー!、がここで判断する事になろうとは)

            Dim sql As String = Makeおたより帳Sql(True, i利用者.利用者キャッシュ.PK_Key, fc.d日付関係.西暦YMD(fc.d日付関係.月初(_p対象年月日)), fc.d日付関係.月末_最終時間(fc.d日付関係.翌月または前月(fc.d日付関係.月初(_p対象年月日), 1)).ToString())

            ' The actual-record query covers the first day of the target month through the last
            ' moment of the following month. For a target of 2019-09-15, that is 2019-09-01
            ' through the end of 2019-10-31. Both string forms are accepted because Makeおたより帳Sql
            ' strips "-" and "/" before reading the year and month.
            With fc.__キャッシュ読込み専用_AdoObj

                .GetRs(sql)
                ' Rows are expected in start-time order. Any row read in the target month marks
                ' in-house service. The first row dated after the target day becomes the next
                ' schedule and ends the loop, so rows on the target day itself are never taken as
                ' the next one.
                Do Until .EOF

                    Dim tmp_サービス開始日時 As DateTime = .GetDate("サービス開始日時")
                    Dim tmp_サービス終了日時 As DateTime = .GetDate("サービス終了日時")
                    If fc.d日付関係.西暦YM_Int(_p対象年月日) = fc.d日付関係.西暦YM_Int(tmp_サービス開始日時) Then
                        is表示対象_自社 = True
                    End If

                    If fc.d日付関係.西暦YMD(_p対象年月日) < fc.d日付関係.西暦YMD(tmp_サービス開始日時) Then
                        i利用者.次回の予定_開始日時 = tmp_サービス開始日時
                        i利用者.次回の予定_終了日時 = tmp_サービス終了日時
                        Exit Do

                    End If
                    .MoveNext()
                Loop
                .Close()
            End With


            '自社サービスがなかった場合
            If is表示対象_自社 = False OrElse FCLib.mAdo.isNullDate(i利用者.次回の予定_開始日時) Then
                '次回の予定

                Dim tmp_from日付 As DateTime = fc.d日付関係.月初(_p対象年月日)
                ' Plans are searched from the target month when no in-house actuals were seen that
                ' month. Otherwise the search starts from the following month. For a 2019-09
                ' target with September actuals, the plan query starts at 2019-10-01.
                If is表示対象_自社 = True Then
                    tmp_from日付 = fc.d日付関係.翌月または前月(tmp_from日付, 1)
                End If

                Dim sql2 As String = Makeおたより帳Sql(False, i利用者.利用者キャッシュ.PK_Key, fc.d日付関係.西暦YMD(tmp_from日付), fc.d日付関係.月末_最終時間(fc.d日付関係.翌月または前月(fc.d日付関係.月初(_p対象年月日), 1)).ToString())

                With fc.__キャッシュ読込み専用_AdoObj

                    .GetRs(sql2)
                    Do Until .EOF
                        If fc.d日付関係.西暦YMD(_p対象年月日) < fc.d日付関係.西暦YMD(.GetDate("サービス開始日時")) Then
                            Dim tmp_サービス開始日時 As DateTime = .GetDate("サービス開始日時")
                            Dim tmp_サービス終了日時 As DateTime = .GetDate("サービス終了日時")

                            ' Only the first planned row after the target day is considered, and
                            ' every branch leaves the loop. That row fills an empty next schedule.
                            ' An existing next schedule is replaced only when the planned row
                            ' falls inside the target month.
                            If FCLib.mAdo.isNullDate(i利用者.次回の予定_開始日時) Then
                                i利用者.次回の予定_開始日時 = tmp_サービス開始日時
                                i利用者.次回の予定_終了日時 = tmp_サービス終了日時
                            Else
                                If fc.d日付関係.西暦YM_Int(_p対象年月日) = fc.d日付関係.西暦YM_Int(tmp_サービス開始日時) Then
                                    i利用者.次回の予定_開始日時 = tmp_サービス開始日時
                                    i利用者.次回の予定_終了日時 = tmp_サービス終了日時
                                Else
                                    Exit Do
                                End If
                            End If
                            Exit Do

                        End If
                        .MoveNext()
                    Loop
                    .Close()
                End With
            End If

        Next



        ' Pages are built in the order of the selected list, one inner list per user.
        For Each i利用者 In i選択済み_利用者リスト
            Dim pdList As New List(Of c印刷_Cell)

            s_Printおたより帳(pdList, _p対象年月日, i利用者)


            m印刷処理.PrintDataListOfList.Add(pdList)


        Next


        ' The preview opens only when at least one page exists, and it shows page indexes 0
        ' through Count - 1.
        If 0 < m印刷処理.PrintDataListOfList.Count Then
            Dim prevDialog As New c印刷プレビュー(FCLib.en.印刷_方向.Landscape, "お便りノート")
            prevDialog.Show(0, m印刷処理.PrintDataListOfList.Count - 1)

        End If

    End Sub


    ''' <summary>
    ''' Returns SQL for one user's non-deleted rows from the actual table (is実績 True) or the planned
    ''' table, limited to in-house services. Service-type "99" rows are kept only when the matching
    ''' non-insurance master row is enabled and flagged for display. The master table used depends
    ''' on where the date range falls against 201910.
    ''' </summary>
    Private Function Makeおたより帳Sql(is実績 As Boolean, 利用者Key As String, サービス開始日時From As String, サービス開始日時To As String) As String
        Dim n_From As Integer
        Dim n_To As Integer
        Dim is消費税改正前用 As Boolean = False
        Dim is消費税改正後用 As Boolean = False
        Dim is消費税額改正するため別々に表示対象とする仕様 As Boolean = False

        ' Both bounds are reduced to a yyyyMM integer from the first six digits once separators
        ' are removed. For example, "2019-09-01" gives 201909 and "2019/10/31 23:59:59" gives
        ' 201910. This assumes each string starts with the year and month.
        n_From = Convert.ToInt32(サービス開始日時From.Replace("-", "").Replace("/", "").Substring(0, 6))
        n_To = Convert.ToInt32(サービス開始日時To.Replace("-", "").Replace("/", "").Substring(0, 6))

        ' A range ending before 201910 uses only the first query, and one starting at 201910 or
        ' later uses only the second. A range such as 201909–201910 straddles the boundary and
        ' builds both queries. In that case the first query is cut at the end of 2019-09 and the
        ' second starts at 2019-10-01.
        If n_To < 201910 Then
            is消費税改正前用 = True
        ElseIf 201910 <= n_From Then
            is消費税改正後用 = True
        Else
            is消費税額改正するため別々に表示対象とする仕様 = True
        End If

        ' Single quotes are doubled because the key is embedded in a quoted SQL literal. A Nothing
        ' key becomes an empty string.
        Dim 利用者Key_SQL As String = If(利用者Key, "").Replace("'", "''")

        Dim 次回の予定_サービス開始日時To As String
        Dim 次回の予定_サービス開始日時From As String

        次回の予定_サービス開始日時To = fc.d日付関係.月末_最終時間(fc.d日付関係.西暦YM_Int2Date月初(201909)).ToString()
        次回の予定_サービス開始日時From = fc.d日付関係.西暦YM_Int2Date月初(201910).ToString("yyyy-MM-dd")

        ' Holds the query joined to M_登録情報_保険外サービス. In the split case its upper bound is the end
        ' of September 2019 rather than the caller's To value.
        Dim sql As New System.Text.StringBuilder

        'is消費税改正前用
        'is消費税改正後用
        'is消費税額改正するため別々に表示対象とする仕様
        If is消費税改正前用 OrElse is消費税額改正するため別々に表示対象とする仕様 Then


            sql.AppendFormat("SELECT").AppendLine()
            sql.AppendFormat("	JISSEKI.*").AppendLine()
            sql.AppendFormat("FROM").AppendLine()
            sql.AppendFormat("	(").AppendLine()
            sql.AppendFormat("		SELECT ").AppendLine()
            sql.AppendFormat("			* ").AppendLine()
            sql.AppendFormat("		FROM ").AppendLine()
            If is実績 Then
                sql.AppendFormat("			[T_実績管理_居宅_月間]  ").AppendLine()
            Else
                sql.AppendFormat("			[T_予定管理_居宅月間]  ").AppendLine()
            End If
            sql.AppendFormat("		WHERE ").AppendLine()
            sql.AppendFormat("			[レコード削除情報] IS NULL ").AppendLine()
            sql.AppendFormat("		AND  [FK_利用者] = '{0}' ", 利用者Key_SQL).AppendLine()
            sql.AppendFormat("		AND {0} ", c通所系日付別設定DataSet.f_MakeSQL_自社サービス種類と事業所(True, True)).AppendLine()

            If is消費税改正前用 Then
                sql.AppendFormat("		AND ([サービス開始日時] BETWEEN '{0}' AND '{1}') ", サービス開始日時From, サービス開始日時To).AppendLine()
            Else
                '次回の予定と統一
                '今月以前の日付は必要ないために月末19年９月まで
                sql.AppendFormat("		AND ([サービス開始日時] BETWEEN '{0}' AND '{1}') ", サービス開始日時From, 次回の予定_サービス開始日時To).AppendLine()
            End If

            sql.AppendFormat("	) AS JISSEKI").AppendLine()
            sql.AppendFormat("	LEFT OUTER JOIN").AppendLine()
            sql.AppendFormat("	(").AppendLine()
            sql.AppendFormat("		SELECT").AppendLine()
            sql.AppendFormat("			[通所日付別で表示対象とする],").AppendLine()
            sql.AppendFormat("			[課金コード],").AppendLine()
            sql.AppendFormat("			[FK_サービス事業者]").AppendLine()
            sql.AppendFormat("		FROM").AppendLine()
            sql.AppendFormat("			[M_登録情報_保険外サービス]").AppendLine()
            sql.AppendFormat("		WHERE").AppendLine()
            sql.AppendFormat("			[レコード削除情報] IS NULL").AppendLine()
            sql.AppendFormat("		AND	[有効フラグ] = '1'").AppendLine()
            sql.AppendFormat("		AND	[通所日付別で表示対象とする] = '1'").AppendLine()
            sql.AppendFormat("	) AS HOKENGAI").AppendLine()
            sql.AppendFormat("	ON  JISSEKI.[対象_サービスコード] = HOKENGAI.[課金コード]").AppendLine()
            sql.AppendFormat("	AND	JISSEKI.[FK_サービス事業所] = HOKENGAI.[FK_サービス事業者]").AppendLine()

            sql.AppendFormat("WHERE").AppendLine()
            sql.AppendFormat("	SUBSTRING(JISSEKI.[対象_サービス種類], 1, 2) <> '99'").AppendLine()
            sql.AppendFormat("OR	(SUBSTRING(JISSEKI.[対象_サービス種類], 1, 2) = '99' AND HOKENGAI.[通所日付別で表示対象とする] = '1')").AppendLine()
            sql.AppendFormat("").AppendLine()

            ' ORDER BY is added only when this query stands alone. In the split case it is
            ' omitted, because an ORDER BY may only close the combined UNION ALL statement.
            If is消費税改正前用 Then
                '1つめは全項目を対象として期間も対象とする
                'ので消費税が切り替わっても10/1をまたいで抽出する
                sql.AppendFormat("ORDER BY ").AppendLine()
                sql.AppendFormat("	JISSEKI.[サービス開始日時]").AppendLine()

            End If


        End If


        ' Ranges ending before 201910 need nothing from the second query, so the first query is
        ' returned alone.
        If is消費税改正前用 Then
            Return sql.ToString()
        End If

        ' Mirrors the first query, but joins M_登録情報_保険外サービス_201910 and passes False as the first
        ' argument of the service filter. In the split case its range starts at 2019-10-01.
        Dim sql_10 As New System.Text.StringBuilder

        'is消費税改正前用
        'is消費税改正後用
        'is消費税額改正するため別々に表示対象とする仕様
        If is消費税改正後用 OrElse is消費税額改正するため別々に表示対象とする仕様 Then


            sql_10.AppendFormat("SELECT").AppendLine()
            sql_10.AppendFormat("	JISSEKI.*").AppendLine()
            sql_10.AppendFormat("FROM").AppendLine()
            sql_10.AppendFormat("	(").AppendLine()
            sql_10.AppendFormat("		SELECT ").AppendLine()
            sql_10.AppendFormat("			* ").AppendLine()
            sql_10.AppendFormat("		FROM ").AppendLine()
            If is実績 Then
                sql_10.AppendFormat("			[T_実績管理_居宅_月間]  ").AppendLine()
            Else
                sql_10.AppendFormat("			[T_予定管理_居宅月間]  ").AppendLine()
            End If
            sql_10.AppendFormat("		WHERE ").AppendLine()
            sql_10.AppendFormat("			[レコード削除情報] IS NULL ").AppendLine()
            sql_10.AppendFormat("		AND  [FK_利用者] = '{0}' ", 利用者Key_SQL).AppendLine()
            sql_10.AppendFormat("		AND {0} ", c通所系日付別設定DataSet.f_MakeSQL_自社サービス種類と事業所(False, True)).AppendLine()

            If is消費税改正後用 Then
                sql_10.AppendFormat("		AND ([サービス開始日時] BETWEEN '{0}' AND '{1}') ", サービス開始日時From, サービス開始日時To).AppendLine()
            Else
                '19年10月から
                sql_10.AppendFormat("		AND ([サービス開始日時] BETWEEN '{0}' AND '{1}') ", 次回の予定_サービス開始日時From, サービス開始日時To).AppendLine()
            End If


            sql_10.AppendFormat("	) AS JISSEKI").AppendLine()
            sql_10.AppendFormat("	LEFT OUTER JOIN").AppendLine()
            sql_10.AppendFormat("	(").AppendLine()
            sql_10.AppendFormat("		SELECT").AppendLine()
            sql_10.AppendFormat("			[通所日付別で表示対象とする],").AppendLine()
            sql_10.AppendFormat("			[課金コード],").AppendLine()
            sql_10.AppendFormat("			[FK_サービス事業者]").AppendLine()
            sql_10.AppendFormat("		FROM").AppendLine()
            sql_10.AppendFormat("			[M_登録情報_保険外サービス_201910]").AppendLine()
            sql_10.AppendFormat("		WHERE").AppendLine()
            sql_10.AppendFormat("			[レコード削除情報] IS NULL").AppendLine()
            sql_10.AppendFormat("		AND	[有効フラグ] = '1'").AppendLine()
            sql_10.AppendFormat("		AND	[通所日付別で表示対象とする] = '1'").AppendLine()
            sql_10.AppendFormat("	) AS HOKENGAI").AppendLine()
            sql_10.AppendFormat("	ON  JISSEKI.[対象_サービスコード] = HOKENGAI.[課金コード]").AppendLine()
            sql_10.AppendFormat("	AND	JISSEKI.[FK_サービス事業所] = HOKENGAI.[FK_サービス事業者]").AppendLine()

            sql_10.AppendFormat("WHERE").AppendLine()
            sql_10.AppendFormat("	SUBSTRING(JISSEKI.[対象_サービス種類], 1, 2) <> '99'").AppendLine()
            sql_10.AppendFormat("OR	(SUBSTRING(JISSEKI.[対象_サービス種類], 1, 2) = '99' AND HOKENGAI.[通所日付別で表示対象とする] = '1')").AppendLine()
            sql_10.AppendFormat("").AppendLine()

            sql_10.AppendFormat("ORDER BY ").AppendLine()
            sql_10.AppendFormat("	JISSEKI.[サービス開始日時]").AppendLine()

        End If


        If is消費税改正後用 Then
            Return sql_10.ToString()
        End If

        ' Only the straddling case reaches this line. The pre-201910 and post-201910 rows come
        ' back from a single recordset, so the caller's read loop is unchanged.
        Return sql.ToString() & " UNION ALL " & sql_10.ToString()

    End Function

    ''' <summary>
    ''' Adds one landscape page for a user to pdList. The left and right halves hold the next
    ''' schedule and the notebook, and an ini setting decides which side each goes on. The schedule
    ''' used for service type and office is the actual one, then the planned one. If neither exists,
    ''' one is built from 開始終了時間 on the target date.
    ''' </summary>
    Public Sub s_Printおたより帳(
                             pdList As List(Of c印刷_Cell),
                             i対象年月日 As DateTime, i利用者データ As c通所系日付別設定DataSet
                             )
        Dim ts As c月間DB_データ

        Dim pdHframe As Integer = 2770
        ' The printable width of 2770 is split into two halves of 1385 each.
        Dim pdW_OneAria As Integer = pdHframe / 2

        Dim pdCell As c印刷_Cell

        Dim pdContents_H_pos As Integer
        Dim pdContents_W_pos As Integer
        Dim pdContents_W As Integer
        Dim pdContents_H As Integer
        Dim pdContents_行H As Integer

        pdContents_H_pos = 100
        Dim j As cCashJigyosyo = Nothing

        '実績または予定　で
        '1　次回の予定
        '2　おたより帳

        ts = i利用者データ.実績スケジュール
        ' Actual data wins over planned data. When both are missing, a schedule is built below.
        If ts Is Nothing Then ts = i利用者データ.予定スケジュール

        If ts Is Nothing Then
            ts = New c月間DB_データ()
            Dim stmp = Split(i利用者データ.開始終了時間, "-")

            ' Growing the array to two elements lets stmp(1) be read even when 開始終了時間 has no "-".
            ' In that case the end time is simply not set, because the combined string fails
            ' IsDate.
            ReDim Preserve stmp(1)

            If DateJpModule.IsDate(fc.d日付関係.西暦YMD(i対象年月日) & " " & stmp(0)) Then
                ts.サービス開始日時 = FCLib.DateJp.CDate(fc.d日付関係.西暦YMD(i対象年月日) & " " & stmp(0))

            End If

            If DateJpModule.IsDate(fc.d日付関係.西暦YMD(i対象年月日) & " " & stmp(1)) Then
                ts.サービス終了日時 = FCLib.DateJp.CDate(fc.d日付関係.西暦YMD(i対象年月日) & " " & stmp(1))
            End If

            If i利用者データ.週間スケジュール IsNot Nothing Then

                ts.対象_サービス種類 = Mid(i利用者データ.週間スケジュール.対象_サービス種類, 1, 2)
            Else
                ' With no weekly schedule, the type defaults to "15". It is then replaced by the
                ' first of 65, 72 or 74, checked in that order, whose in-house office entry is not
                ' empty.
                ts.対象_サービス種類 = "15"
                If "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(65) Then
                    '通所介護初担当者実績受入された
                    '新日常             
                    ts.対象_サービス種類 = "65"

                ElseIf "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(72) Then
                    ts.対象_サービス種類 = "72"
                ElseIf "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(74) Then

                    ts.対象_サービス種類 = "74"
                End If
            End If
        End If


        ' The office information comes from the in-house office registered for the chosen service
        ' type. Both page halves that take it receive this value.
        j = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.認証適用後のサービス種類別自社FK_事業所List(ts.対象_サービス種類))


        '罫線罫線罫線罫線罫線
        pdCell = New c印刷_Cell(pdList, False, pdW_OneAria, 60, 0, 1650, Color.White)

        With pdCell
            .AttrLine = True
            .FrameBold = 1
        End With

        ' These layout metrics are shared by both page halves, so both use the same column start,
        ' width, heights and row height.
        pdContents_W_pos = 70
        pdContents_W = 80

        pdContents_H = 160
        pdContents_行H = 25

        ' When the ini flag is set, the next-schedule part starts at 100 and the notebook part
        ' spans from 1405 (20 + 1385) to 2770. Otherwise the two parts swap sides.
        If FCLib.PropIni.Is印刷_通所日付別_右側にお便りノートを印刷 Then
            s_print次回の予定_Part(pdList, pdContents_H_pos, pdW_OneAria, i利用者データ, pdContents_W_pos, pdContents_W, pdContents_H, pdContents_行H)
            s_printお便りノート_Part(pdList, 20 + pdW_OneAria _
                                      , pdW_OneAria * 2, i対象年月日,
                                      i利用者データ,
                                      j, ts.対象_サービス種類,
                                      pdContents_W_pos, pdContents_W, pdContents_H, pdContents_行H)

        Else
            s_printお便りノート_Part(pdList, pdContents_H_pos, pdW_OneAria, i対象年月日,
                                       i利用者データ,
                                       j, ts.対象_サービス種類,
                                       pdContents_W_pos, pdContents_W, pdContents_H, pdContents_行H)
            s_print次回の予定_Part(pdList, 20 + pdW_OneAria, pdW_OneAria * 2, i利用者データ, pdContents_W_pos, pdContents_W, pdContents_H, pdContents_行H)

        End If

    End Sub
#End Region

End Class
