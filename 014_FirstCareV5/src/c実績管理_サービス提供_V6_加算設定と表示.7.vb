' Builds the per-row display data for a monthly add-on (加算) summary list and sets up that row's
' combo buttons. A row is either one date or one user. For each add-on item, the row's schedule
' dictionary is scanned and the item's schedule property is read by reflection. Only a nine-column
' window starting at mカラム開始Index is placed under the header labels, but the totals cover every
' item. The button handler reuses the same item list and window to set each visible button's
' state, and adds a start-date tooltip for short-term intensive items.
Imports FCLib.fc.d日付関係
Imports FCLib.fc.s文字関係
Imports FCLib.mAdo
Imports FCLib.FolderManager
Imports FCLib.log4
Imports FC月間DB.c月間DB_符号.en加算種類_数量種類
Imports FC利用者.cCashRiyosya
Imports FCLib
Imports FCLib.fc
Imports FC月間DB.c月間DB_拡張

Partial Public Class c実績管理_サービス提供_V6_加算設定と表示
    Inherits c一覧表示_基本クラス

    '===========================================================================================================================

    Private mConstリハビリ起算日_名 As String

#Region "----- 一行編集 月別表示_日付毎 -----"

    ''' <summary>
    ''' Fills cd with a date-grouped row: the date and weekday, a user count, one count per visible
    ''' add-on column, and the overall total at x=210.
    ''' </summary>
    Private Sub s_make一行編集_月別表示_日付毎(ByRef cd As c一覧ComboData, id As c一覧表示_データクラス)
        Dim fc As Color = Color.Black
        cd = New c一覧ComboData(False, "", "", id.内部キー_更新キー)

        '-------------------------------------------
        Dim s開始日付 As Date = Nothing
        ' The date of whichever entry the dictionary yields first labels the row; an empty
        ' dictionary leaves it at the default Date.
        For Each kvp As KeyValuePair(Of String, c月間DB_データ) In id.Dic一行分の月間スケジュール '1件取り出す
            s開始日付 = kvp.Value.サービス開始日時
            Exit For
        Next
        cd._MyAddItem(和暦MD(s開始日付, False), True, fc, 4) '1行目ラベル
        Dim f文字色 As Color = fc
        Dim s曜日 As String = 曜日_カッコつき1文字(s開始日付)
        ' Holidays and Sundays are drawn in dark red and Saturdays in blue; the holiday check is
        ' tested first, so a Saturday holiday is red.
        If mCashManager.Holiday.IsHoliday(s開始日付) OrElse InStr(s曜日, "日") > 0 Then
            f文字色 = Color.FromArgb(&HC0, 0, 0)
        ElseIf InStr(s曜日, "土") > 0 Then
            f文字色 = Color.Blue
        End If
        cd._MyAddItem(s曜日, True, f文字色, 54)

        '-------------------------------------------
        '加算計
        Dim s利用者IDList_ As New cSqlString
        For Each kvp As KeyValuePair(Of String, c月間DB_データ) In id.Dic一行分の月間スケジュール
            s利用者IDList_.Add(kvp.Value.FK_利用者, True, "'", ",")
        Next
        ' The user count shown is the length of the list built from every entry's FK_利用者.
        cd._MyAddItem(String.Format("{0,4} 名", s利用者IDList_.List.Length), True, fc, 130)


        '-------------------------------------------
        Dim i計 As Integer = 0
        Dim lst項目 = f_get加減算_項目List(f_get選択中_サービス種類)
        Dim cfor = New Global.FirstCareV5.cFor(Of c加減算_項目)(lst項目, Global.FirstCareV5.cFor(Of c加減算_項目).en処理順.先頭から)
        For Each a項目 As c加減算_項目 In cfor
            Dim i月計 As Integer = 0
            '----------------------------
            For Each kvp As KeyValuePair(Of String, c月間DB_データ) In id.Dic一行分の月間スケジュール
                Dim s月間データ As c月間DB_データ = kvp.Value
                Dim pi = s月間データ.GetType.GetProperty(a項目.スケジュール_プロパティ名)
                Dim s値 As String = pi.GetValue(s月間データ, Nothing)
                ' A value of 2 or more counts as applied; 0, 1 and non-numeric values do not.
                If 2 <= ToInt(s値) Then
                    i月計 += 1
                    i計 += 1
                End If
            Next
            '----------------------------
            If cfor._pInt処理中Index < mカラム開始Index Then Continue For
            If cfor._pInt処理中Index > (mカラム開始Index + 9 - 1) Then Continue For
            cd._MyAddItem(IIf(0 = i月計, "   ---", String.Format("{0,4} 件", i月計)), True, fc, m見出しLabel(cfor._pInt処理中Index - mカラム開始Index).Left)
        Next


        cd._MyAddItem(IIf(0 = i計, "   ---", String.Format("{0,4} 件", i計)), True, fc, 210)
    End Sub

#End Region '----- 一行編集 月別表示_日付毎 -----

#Region "----- 一行編集 月別表示_利用者毎 -----"

    ''' <summary>
    ''' Fills cd for a user-grouped row; when the row has no user cache data, cd is left as it was
    ''' passed in.
    ''' </summary>
    Private Sub s_make一行編集_月別表示_利用者毎(ByRef cd As c一覧ComboData, id As c一覧表示_データクラス)
        Dim a利用者 As cCashRiyosya = id.利用者キャッシュデータ
        If a利用者 Is Nothing Then Exit Sub
        Dim fc As Color = Color.Black
        cd = New c一覧ComboData(False, "", "", id.内部キー_更新キー)

        '-------------------------------------------
        '利用者名
        Dim s開始日付 As Date = Nothing
        For Each kvp As KeyValuePair(Of String, c月間DB_データ) In id.Dic一行分の月間スケジュール '1件取り出す
            s開始日付 = kvp.Value.サービス開始日時
            Exit For
        Next

        Dim s利用者名 = id.利用者キャッシュデータ.simei
        Dim fc利用者名 As Color = fc
        Dim hs = id.利用者キャッシュデータ.GetHokensyoInf(西暦YM_Int2Date月末(_p対象年月))
        ' Preventive-care insurance at the end of the target month, or a 事業対象 certificate,
        ' switches the name to the preventive-care colour.
        If hs.IsYobo OrElse id.被保険者証データ.IsJigyoTaisyo Then fc利用者名 = PropIni.Get介護予防_文字色()
        cd._MyAddItem(Mid_半角文字数指定(s利用者名, 17), True, fc利用者名, 4)

        '-------------------------------------------
        '加算計
        Dim s利用者IDList_ As New cSqlString
        For Each kvp As KeyValuePair(Of String, c月間DB_データ) In id.Dic一行分の月間スケジュール
            s利用者IDList_.Add(kvp.Value.FK_利用者, True, "'", ",")
        Next
        ' Shows the number of schedule entries in the row as the visit count.
        cd._MyAddItem(String.Format("{0,4} 回", id.Dic一行分の月間スケジュール.Count), True, fc, 130)

        '-------------------------------------------
        Dim i利用者計 As Integer = 0
        Dim lst項目 = f_get加減算_項目List(f_get選択中_サービス種類)

        ' Per-item counts and ADL value texts, indexed like lst項目, so that hidden columns are
        ' still summed.
        Dim ia月計(lst項目.Length - 1) As Integer
        Dim sa名称(lst項目.Length - 1) As String


        Dim cfor = New Global.FirstCareV5.cFor(Of c加減算_項目)(lst項目, Global.FirstCareV5.cFor(Of c加減算_項目).en処理順.先頭から)
        For Each a項目 As c加減算_項目 In cfor
            ia月計(cfor._pInt処理中Index) = 0
            '----------------------------
            For Each kvp As KeyValuePair(Of String, c月間DB_データ) In id.Dic一行分の月間スケジュール
                Dim s月間データ As c月間DB_データ = kvp.Value

                Dim pi = s月間データ.GetType.GetProperty(a項目.スケジュール_プロパティ名)
                Dim s値 As String = pi.GetValue(s月間データ, Nothing)
                ' ADL items are handled apart: an ADL値 item stores its raw value for display, and
                ' the last entry read wins. Other ADL items count only when Ⅰ in the header meets
                ' value 2 or Ⅱ meets value 3.
                If 0 < InStr(a項目.スケジュール_プロパティ名, "ADL") Then
                    If 0 < InStr(a項目.スケジュール_プロパティ名, "ADL値") Then
                        sa名称(cfor._pInt処理中Index) = s値
                    ElseIf (0 < InStr(a項目.見出し名, "Ⅰ") AndAlso 2 = ToInt(s値)) OrElse (0 < InStr(a項目.見出し名, "Ⅱ") AndAlso 3 = ToInt(s値)) Then
                        ' Monthly (一月) items are capped at 1 however many entries qualify; other
                        ' items add one per qualifying entry.
                        ia月計(cfor._pInt処理中Index) = IIf(a項目.項目タイプ = en加減算_項目タイプ.一月, 1, ia月計(cfor._pInt処理中Index) + 1)
                    End If
                Else
                    If 2 <= ToInt(s値) Then ia月計(cfor._pInt処理中Index) = IIf(a項目.項目タイプ = en加減算_項目タイプ.一月, 1, ia月計(cfor._pInt処理中Index) + 1)
                End If
            Next
            '----------------------------
            If cfor._pInt処理中Index < mカラム開始Index Then Continue For
            If cfor._pInt処理中Index > (mカラム開始Index + 9 - 1) Then Continue For

            If 0 < InStr(a項目.スケジュール_プロパティ名, "ADL値") Then
                ' Right-aligns the value in four characters; for example, "5" is shown as " (   5
                ' )".
                Dim s付加 = Right("    " & sa名称(cfor._pInt処理中Index), 4)
                cd._MyAddItem(IIf(String.IsNullOrEmpty(sa名称(cfor._pInt処理中Index)), "   ---", String.Format(" {0}{1}{2}", "(", s付加, "  )")), True, fc, m見出しLabel(cfor._pInt処理中Index - mカラム開始Index).Left)
            Else
                cd._MyAddItem(IIf(0 = ia月計(cfor._pInt処理中Index), "   ---", String.Format("{0,4} 件", ia月計(cfor._pInt処理中Index))), True, fc, m見出しLabel(cfor._pInt処理中Index - mカラム開始Index).Left)
            End If
        Next
        ' ADL値 items never increment their count, so they add nothing to the total.
        For Index As Integer = 0 To ia月計.Length - 1
            i利用者計 += ia月計(Index)
        Next
        cd._MyAddItem(IIf(0 = i利用者計, "   ---", String.Format("{0,4} 件", i利用者計)), True, fc, 210)

    End Sub

#End Region '----- 一行編集 月別表示_利用者毎 -----

    ''' <summary>
    ''' Builds the tooltip for service types 14, 64 and 16 from that type's discharge date in the
    ''' monthly info; any other type yields an empty string.
    ''' </summary>
    Private Function f_makeツールチップ文字列(イベントデータ_ As c一覧表示_データクラス) As String
        Dim s文字列 As String = ""
        Dim a As c月間DB_データ = イベントデータ_.月間スケジュール
        If 14 = a.Intサービス種類 OrElse 64 = a.Intサービス種類 OrElse 16 = a.Intサービス種類 Then '入院日・転所日のある加算のみ
            Dim i月単位 = イベントデータ_.月単位情報
            Dim s日付 As Date = Nothing
            If 14 = a.Intサービス種類 AndAlso Not isNullDate(i月単位.対象_14_退院日) Then s日付 = i月単位.対象_14_退院日
            If 64 = a.Intサービス種類 AndAlso Not isNullDate(i月単位.対象_64_退院日) Then s日付 = i月単位.対象_64_退院日
            If 16 = a.Intサービス種類 AndAlso Not isNullDate(i月単位.対象_16_退院日) Then s日付 = i月単位.対象_16_退院日
            If isNullDate(s日付) Then
                s文字列 = "現在の" & mConstリハビリ起算日_名 & "：（設定されていません）"
            Else
                s文字列 &= "現在の" & mConstリハビリ起算日_名 & "：" & 和暦YMD(s日付)
                ' Counts whole months from the date to the first day of the target month. For
                ' example, a date fourteen months earlier gives 14 and the suffix " 【1年2ヶ月前】"; a
                ' date after the target month adds no suffix.
                Dim liDiff As Long = DateDiff(DateInterval.Month, s日付, 西暦YM_Int2Date月初(_p対象年月))
                If 0 = liDiff Then
                    s文字列 &= " 【当月】"
                ElseIf 0 < liDiff Then
                    If 0 < CInt(Fix(liDiff / 12)) Then
                        s文字列 &= String.Format(" 【{0}年{1}ヶ月前】", CInt(Fix(liDiff / 12)), liDiff Mod 12)
                    Else
                        s文字列 &= " 【" & liDiff & "ヶ月前】"
                    End If

                End If
                ' Only the branch with a date is widened to full-width; the not-set text stays as
                ' written.
                s文字列 = StrConv(s文字列, VbStrConv.Wide)

            End If
            ' The fixed message heads the tooltip on its own line, followed by the date text.
            s文字列 = mConst起算日_メッセージ & vbCr & "※ " & s文字列
        End If

        Return s文字列
    End Function

    ''' <summary>
    ''' Shows the combo buttons for the clicked row; it does nothing on pages 2 and 3, or when the
    ''' absolute row index is past the end of the data.
    ''' </summary>
    Private Sub クライアントForm_show加減算_列ボタン(sender As MyButton, i絶対行_位置Index As Integer)
        If 2 = Run.PageNo OrElse 3 = Run.PageNo Then
            Exit Sub
        End If

        If i絶対行_位置Index >= 表示データリスト.Count Then Return
        ' Converts the absolute row to the visible line by subtracting the list's top row index.
        Dim i = i絶対行_位置Index - クライアントForm.My一覧SelectList_加減算設定_MyComboButton1.My一覧SelectList1._My行頭Index
        クライアントForm.My一覧SelectList_加減算設定_MyComboButton1._ShowLineButton(True, i)

        Dim a月DBデータ = 表示データリスト(i絶対行_位置Index).月間スケジュール
        Dim lst項目 = New cFor(Of c加減算_項目)(f_get加減算_項目List(f_get選択中_サービス種類), cFor(Of c加減算_項目).en処理順.先頭から)
        For Each a項目 As c加減算_項目 In lst項目
            If lst項目._pInt処理中Index < mカラム開始Index Then Continue For
            ' Unlike the row builders, which keep looping to build totals, nothing after the
            ' window is needed here, so the loop stops.
            If lst項目._pInt処理中Index > (mカラム開始Index + 9 - 1) Then Exit For
            Dim i見出へ位置Index = lst項目._pInt処理中Index
            Dim pi = a月DBデータ.GetType.GetProperty(a項目.スケジュール_プロパティ名)
            Dim s状態 As String = pi.GetValue(a月DBデータ, Nothing)
            Dim sTooltip文字列 As String = ""
            ' Only 短期集中 items that are not 認知症 items get the start-date tooltip; each button is
            ' first set with an empty state and then with the actual state.
            If 0 < InStr(a項目.スケジュール_プロパティ名, "短期集中") AndAlso 0 = InStr(a項目.スケジュール_プロパティ名, "認知症") Then
                sTooltip文字列 = f_makeツールチップ文字列(表示データリスト(i絶対行_位置Index))
            End If
            クライアントForm.My一覧SelectList_加減算設定_MyComboButton1._SelectComboButton(i, i見出へ位置Index - mカラム開始Index, "", sTooltip文字列)
            クライアントForm.My一覧SelectList_加減算設定_MyComboButton1._SelectComboButton(i, i見出へ位置Index - mカラム開始Index, s状態, sTooltip文字列)
        Next
    End Sub

End Class
