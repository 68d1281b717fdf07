''' <summary>
''' Reprices a day's resident-service rows so that food items at the reduced tax rate stay within a
''' per-meal cap and a per-day cap. The date and month entry points pick the rows for each day and
''' pass them to the per-day method. The per-day method reads the cached meal-group and reduced-rate
''' food tables and clears the marker on rows that no longer qualify. It then totals each meal group
''' and switches a whole meal to the standard rate when a cap is passed. Each method returns True
''' when any row's price or marker changed.
''' </summary>
Public Class c軽減税率対象_実績展開Manager
    ''' <summary>
    ''' Daily cap in base price. Once the running day total passes it, the current meal is charged
    ''' at the standard rate.
    ''' </summary>
    Const m軽減税率対象_1日の上限 As Integer = 1920
    ''' <summary>
    ''' Per-meal cap in base price, checked against one meal group's total.
    ''' </summary>
    Const m軽減税率対象_1食の上限 As Integer = 640

    ''' <summary>
    ''' Only rows whose 日付 equals i日付 are processed. With the default 0, nothing is examined and
    ''' False is returned.
    ''' </summary>
    Public Shared Function 軽減税率対象の累計計算による税率の操作_日付指定(i居住サービスデータ_リスト As List(Of cデータ_居住利用), Optional i日付 As Integer = 0) As Boolean
        Dim FC_軽減税率計算 = i日付
        Dim IsUpdate = False
        If FC_軽減税率計算 > 0 Then
            Dim d日別の居住サービスデータ_リスト = (From c In i居住サービスデータ_リスト Where c.日付 = FC_軽減税率計算).ToList
            If 日付毎の軽減税率対象の累計計算による税率の操作(d日別の居住サービスデータ_リスト) Then
                IsUpdate = True
            End If
        End If
        Return IsUpdate

    End Function
    Public Shared Function 軽減税率対象の累計計算による税率の操作_月指定(iDic居住サービス As Dictionary(Of String, cデータ_居住利用), i対象年月 As Integer) As Boolean
        Dim IsUpdate = False
        '全部を展開    20200207
        Dim d居住利用_リスト As New List(Of cデータ_居住利用)
        ' The dictionary keys are ignored; the values are flattened so that they can be filtered
        ' by day.
        For Each kvp In iDic居住サービス
            Dim d居住利用 = kvp.Value
            d居住利用_リスト.Add(d居住利用)
        Next
        If i対象年月 > 0 Then
            ' Runs each day number from 1 to the last day of the target month. Days that have no
            ' rows give empty lists and change nothing.
            For i As Integer = 1 To FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.月末(i対象年月))
                Dim FC_軽減税率計算 = i
                Dim d日別の居住サービスデータ_リスト = (From c In d居住利用_リスト Where c.日付 = FC_軽減税率計算).ToList
                If 日付毎の軽減税率対象の累計計算による税率の操作(d日別の居住サービスデータ_リスト) Then
                    IsUpdate = True
                End If
            Next
        End If

        Return IsUpdate
    End Function
    Public Shared Function 日付毎の軽減税率対象の累計計算による税率の操作(i日別の居住サービスデータ_リスト As List(Of cデータ_居住利用)) As Boolean

        ' The meal-group and reduced-rate food tables are loaded on first use.
        If mCashManager.m食事グループ Is Nothing AndAlso mCashManager.m飲食品軽減税率 Is Nothing Then
            mCashManager.Load軽減税率計算情報()
        End If

        Dim d食事グループ_リスト = mCashManager.m食事グループ.ToList()
        Dim d食事飲食品軽減税_list = mCashManager.m飲食品軽減税率.ToList()

        Dim IsUpdate As Boolean = False
        ' Without both tables no row can qualify, so every price stays as it is.
        If d食事グループ_リスト.Count = 0 OrElse d食事飲食品軽減税_list.Count = 0 Then
            Return False
        End If
        Dim d軽減税率設定あり As New List(Of cデータ_居住利用)

        For Each i行 As cデータ_居住利用 In i日別の居住サービスデータ_リスト
            Dim flgデータ = False
            Dim c有料サービス = cデータ_登録_有料サービス_201910.Find(i行.課金コード)
            ' Charge codes not found in the paid-service register are left untouched.
            If c有料サービス.課金コード = "" Then
                Continue For
            End If
            If c有料サービス.税区分 = "軽減税率" AndAlso c有料サービス.税区分_軽減税率_食事関連項目 Then
                For Each i飲食品軽減 In d食事飲食品軽減税_list
                    If i飲食品軽減.課金コード = i行.課金コード Then
                        flgデータ = True
                        d軽減税率設定あり.Add(i行)
                        Exit For
                    End If
                Next
            End If
            ' A row that does not qualify loses any earlier cap marker. Its price is then rebuilt
            ' from its own service tax class.
            If flgデータ = False Then
                '軽減税率は外す
                If String.IsNullOrEmpty(i行.軽減税率累計_税区分) = False Then
                    i行.軽減税率累計_税区分 = ""
                    i行.単価 = cデータ_登録_有料サービス_201910.calc税込み金額計算_税区分指定(c有料サービス.税区分, FCLib.mAdo.Null2Int(i行.本体単価))
                    i行.Is更新あり = True
                    IsUpdate = True
                End If
            End If
        Next
        If d軽減税率設定あり.Count = 0 Then
            Return IsUpdate
        End If
        Dim m1日分の軽減税率の累計 = 0
        '1日分のデータの軽減税率対象(飲食品)を累加
        For Each i食事グループ As cデータ_登録_食事グループ In d食事グループ_リスト
            Dim IsOver1食の上限 As Boolean = False '1食の軽減税率の上限(640円/1食 を超えた)

            ' A meal's total is 本体単価 × 個数 over this group's reduced-rate items. Only the first row
            ' per charge code counts, and rows with 個数 0 are skipped.
            Dim m1食分の軽減税率の累計 = 0
            Dim d飲食品軽減税率_list As New List(Of cデータ_居住利用)
            '「食事グループ毎」に「個数分合計」している
            For Each i軽減税 In (From c飲食品軽減税 As cデータ_登録_飲食品軽減税率 In d食事飲食品軽減税_list
                           Where c飲食品軽減税.FK_食事グループ = i食事グループ.PK_食事グループ)
                Dim i飲食品軽減税 = (From cRow As cデータ_居住利用 In d軽減税率設定あり
                                 Where cRow.課金コード = i軽減税.課金コード).FirstOrDefault
                If i飲食品軽減税 Is Nothing Then
                    Continue For
                End If

                If i飲食品軽減税.個数 > 0 Then
                    '1食分の軽減税率の累計
                    m1食分の軽減税率の累計 += FCLib.mAdo.Null2Int(i飲食品軽減税.本体単価) * i飲食品軽減税.個数
                    d飲食品軽減税率_list.Add(i飲食品軽減税)

                End If
            Next
            If m1食分の軽減税率の累計 > m軽減税率対象_1食の上限 Then
                IsOver1食の上限 = True
            End If
            m1日分の軽減税率の累計 += m1食分の軽減税率の累計

            ' The day total also includes meals that were already over their own cap. Example:
            ' meals of 700 then 640 give a standard first meal (700 > 640) and a reduced second
            ' one (day total 1340 ≤ 1920).
            If m1日分の軽減税率の累計 > m軽減税率対象_1日の上限 Then
                IsOver1食の上限 = True
            End If

            For Each item In d飲食品軽減税率_list
                With item
                    Dim m旧単価 As Integer = .単価
                    ' All items of a meal switch together. Over either cap, each gets "課税" and the
                    ' standard tax-inclusive price; otherwise the marker is cleared and the
                    ' reduced-rate price is used.
                    If IsOver1食の上限 Then
                        .軽減税率累計_税区分 = "課税"
                        .単価 = mCashManager.m初期値情報.Calc税込金額(FCLib.mAdo.Null2Int(.本体単価))

                    Else
                        .軽減税率累計_税区分 = ""
                        .単価 = mCashManager.m初期値情報.Calc軽減税込金額(FCLib.mAdo.Null2Int(.本体単価))

                    End If
                    ' Only a changed price flags the row and the result as updated.
                    If m旧単価 <> .単価 Then
                        .Is更新あり = True
                        IsUpdate = True
                    End If
                End With
            Next
        Next

        Return IsUpdate
    End Function
End Class
