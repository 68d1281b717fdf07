' Lets the user edit add-on (加算) settings in a list of monthly schedule rows, one combo cell at a
' time or for a whole column. Each change is written to a schedule property whose name comes from
' the column's add-on item, using reflection. The service code is then recalculated, and the
' helper assignment is cleared if the code name changed. On some pages, a 13 or 76 row also forces
' the registered-nurse or licensed-practical-nurse code pair across all matching rows.
' Double-clicking a 14/16/64 row sets a monthly rehab start date, and changed rows are flagged
' until InvokeSaveData writes them under a lock and runs billing.
Imports System.Reflection
Imports FCLib

Partial Public Class c実績管理_サービス提供_V6_加算設定と表示
    Inherits FirstCareV5.c一覧表示_基本クラス

#Region "定数"
#End Region
#Region "フォーム変数 * 一覧個別クラスごと"
#End Region

#Region "全利用者一覧 * 各クラスごと"
#End Region

#Region "共通情報"
    ''' <summary>
    ''' One-shot flag. The single-click handler copies and clears it on entry. The bulk loop reads
    ''' it after calling f_is加算設定_可能 for each row, and clears it after every short-term-rehab
    ''' (non-dementia) row, so it never carries over to a later row or click.
    ''' </summary>
    Private mIs短期集中リハ加算_三ヶ月以内を強制で選択する As Boolean
#End Region

#Region " 2 DB更新 * 各クラスごと * 各クラスでカスタマイズする"
    ''' <summary>
    ''' Lists of update keys for changed schedule rows, month-info rows and user PKs. InvokeSaveData
    ''' rebuilds all three from scratch on every save.
    ''' </summary>
    Private m更新キーList As cSqlString
    Private m更新キーList_月単位情報 As cSqlString
    Private mFK_利用者List As cSqlString

#End Region

    ''' <summary>
    ''' 加算ボタンが押される前に必要なら、表示することをキャンセルします
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub クライアントForm_加減算ボタンClicking(ByVal comboButton As MyComboButton, ByRef isCancel As Boolean, ByVal 行絶対位置Index As Integer, ByVal カラムIndex As Integer, ByVal クリック中の値 As cComboData)

        ' The combo column index is relative to the visible columns, so mカラム開始Index is added to
        ' reach the full add-on item list.
        Dim 加減算項目() As c加減算_項目 = f_get加減算_項目List(f_get選択中_サービス種類())
        ' fc._Assert only reports the problem; the indexing below still runs afterwards.
        If 加減算項目.Length <= カラムIndex + mカラム開始Index Then
            fc._Assert(False, "列情報の範囲外 列=" & (カラムIndex + mカラム開始Index) & " 加減算_項目List=" & 加減算項目.Length)
        End If

        Dim 項目 As c加減算_項目 = 加減算項目(カラムIndex + mカラム開始Index)

        ' With no current selection, an empty internal key is passed to the check.
        Dim クリック中値_内部キー As String = ""
        If クリック中の値 IsNot Nothing Then : クリック中値_内部キー = クリック中の値.内部キー : End If
        Dim err_mes As String = Nothing
        ' The button is cancelled exactly when f_is加算設定_可能 rejects the row/item pair; its error
        ' text is not used here.
        isCancel = Not Me.f_is加算設定_可能(表示データリスト(行絶対位置Index), 項目, err_mes, クリック中値_内部キー)

    End Sub

    ''' <summary>
    ''' 加算ボタンが押されました。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="データ絶対位置_Index"></param>
    ''' <param name="cd"></param>
    ''' <remarks></remarks>
    Private Sub クライアントForm_加減算ボタンClick(ByVal sender As MyComboButton, ByVal データ絶対位置_Index As Integer, ByVal cd As cComboData, ByVal カラムIndex As Integer, ByVal 選択MyComboButton As MyComboButton)
        ' The flag is consumed before any other work, so it affects only this one click even when
        ' the method returns early.
        Dim is短期集中リハ加算_三ヶ月制限_一括設定対象外 As Boolean = mIs短期集中リハ加算_三ヶ月以内を強制で選択する
        mIs短期集中リハ加算_三ヶ月以内を強制で選択する = False


        Dim w月間スケジュール As c月間DB_データ

        ' In the forced case, the combo is set to its last item and the schedule is left
        ' untouched.
        If is短期集中リハ加算_三ヶ月制限_一括設定対象外 Then
            '一括設定対象外
            選択MyComboButton.SelectedIndex = 選択MyComboButton.Items.Count - 1
            Return
        End If


        If データ絶対位置_Index >= 表示データリスト.Count Then
            fc._Assert(False, "リストの範囲外 絶対位置=" & データ絶対位置_Index & " 表示データリスト=" & 表示データリスト.Count)
        End If
        Dim 加減算項目() As c加減算_項目 = f_get加減算_項目List(f_get選択中_サービス種類())
        If カラムIndex >= 加減算項目.Length Then
            fc._Assert(False, "列情報の範囲外 列=" & カラムIndex & " 加減算_項目List=" & 加減算項目.Length)
        End If

        w月間スケジュール = 表示データリスト(データ絶対位置_Index).月間スケジュール
        If w月間スケジュール Is Nothing Then
            fc._Assert(False, "スケジュールがNothing 位置=" & データ絶対位置_Index)
        End If

        ' "1.なし" is the fallback written when nothing is selected.
        Dim 表示文字列 As String = "1.なし"
        If 選択MyComboButton.SelectedItem IsNot Nothing Then
            表示文字列 = 選択MyComboButton.SelectedItem.内部キー
        End If

        表示文字列To登録文字列変換(w月間スケジュール.サービス種類, 加減算項目(カラムIndex + mカラム開始Index).見出し名, 表示文字列)
        ' スケジュール_プロパティ名 must name a public property of the schedule object, because the value is
        ' set through reflection rather than a typed field.
        Dim pro As PropertyInfo = w月間スケジュール.GetType().GetProperty(加減算項目(カラムIndex + mカラム開始Index).スケジュール_プロパティ名)
        ' The code name is captured before the write so that a change caused by the recalculation
        ' can be detected.
        Dim 変更するまえ As String = w月間スケジュール.対象_サービスコード名称

        pro.SetValue(w月間スケジュール, 表示文字列, Nothing)
        ' Recalculating may pick a different service code; if its name differs, the helper
        ' assignment no longer fits and is cleared.
        w月間スケジュール.Setサービスコード再計算_3X()
        If 変更するまえ <> w月間スケジュール.対象_サービスコード名称 Then
            s_resetヘルパー情報(w月間スケジュール)
        End If

        表示データリスト(データ絶対位置_Index).Is更新あり = True
        Me.IsUpdate = True


        Dim ed利用者 As c一覧ComboData = Nothing
        s_make一行編集データ(ed利用者, 表示データリスト(データ絶対位置_Index))

        '資格者区分の強制設定
        Dim is資格者強制をある行に取るならTrue As Boolean = False
        ' Only pages 0 and 1 force the qualification. That happens for column 0 of a type-13 row
        ' with a nonzero 13_サービス種別, or column 1 of a type-76 row. The value defaults to registered
        ' nurse and switches to practical nurse when the chosen value converts to 2.
        If 1 = PageNo OrElse 0 = PageNo Then
            'サービス提供別(ある利用日のみ)加算対応と実績タブの一部加算
            If 13 = w月間スケジュール.Intサービス種類 AndAlso 0 <> fc.ToInt(w月間スケジュール.対象_13_サービス種別, False) Then
                If 0 = カラムIndex Then
                    is資格者強制をある行に取るならTrue = True
                    w月間スケジュール.対象_13_資格者区分 = "00.正看護師"

                    If 2 = fc.ToInt(表示文字列, False) Then
                        '准看護師
                        w月間スケジュール.対象_13_資格者区分 = "01.准看護師"
                    End If
                End If
            ElseIf 76 = w月間スケジュール.Intサービス種類 Then
                If 1 = カラムIndex Then
                    is資格者強制をある行に取るならTrue = True
                    w月間スケジュール.対象_76_訪問介護看護_資格者区分 = "00.正看護師"
                    If 2 = fc.ToInt(表示文字列, False) Then
                        '准看護師
                        w月間スケジュール.対象_76_訪問介護看護_資格者区分 = "01.准看護師"
                    End If
                End If
            End If
        End If

        ' Only page 1 propagates the forced qualification to other rows; page 0 drops to the
        ' single-row update below.
        If 1 = PageNo AndAlso is資格者強制をある行に取るならTrue Then
            ' First pass: decide whether any matching row forces practical-nurse codes. The
            ' clicked row is judged by its new value containing "准看". Other rows are judged by
            ' their stored qualification converting to 1. The loop stops at the first hit.
            Dim for全延々 As New cFor(Of c一覧表示_データクラス)(Me.表示データリスト, cFor(Of c一覧表示_データクラス).en処理順.先頭から)
            Dim is准看強制させる人がいる As Boolean = False
            For Each item As c一覧表示_データクラス In for全延々
                If item Is Nothing Then Continue For
                '定期巡回の3X
                Dim is定期巡回_複合型3X As Boolean = If(13 <> item.月間スケジュール.Intサービス種類 OrElse 0 = fc.ToInt(item.月間スケジュール.対象_13_サービス種別, False), False, True)
                Dim is訪問介護看護3X As Boolean = 76 = item.月間スケジュール.Intサービス種類
                If is定期巡回_複合型3X OrElse is訪問介護看護3X Then
                    If for全延々._pInt処理中Index = データ絶対位置_Index Then
                        If 0 < InStr(表示文字列, "准看") Then
                            is准看強制させる人がいる = True
                            Exit For
                        End If
                    Else
                        If 1 = fc.ToInt(If(is訪問介護看護3X, item.月間スケジュール.対象_76_訪問介護看護_資格者区分, item.月間スケジュール.対象_13_資格者区分), False) Then
                            '強制を取られた行
                            is准看強制させる人がいる = True
                            Exit For
                        End If
                    End If
                End If
            Next

            '准看に強制を取られた人に合ったコードに変更
            Dim for聖延々 As New cFor(Of c一覧表示_データクラス)(Me.表示データリスト, cFor(Of c一覧表示_データクラス).en処理順.先頭から)
            ' Second pass: every type-13 integrated or type-76 row is moved to the nurse code
            ' matching the first pass's result. The name and units are looked up for the clicked
            ' row's service start date. Only rows whose code actually changes are flagged for
            ' saving, but every matching row is redrawn.
            For Each item As c一覧表示_データクラス In for聖延々
                If item Is Nothing Then Continue For
                '定期巡回の3X
                Dim is定期巡回_複合型3X As Boolean = If(13 <> item.月間スケジュール.Intサービス種類 OrElse 0 = fc.ToInt(item.月間スケジュール.対象_13_サービス種別, False), False, True)
                Dim is訪問介護看護3X As Boolean = 76 = item.月間スケジュール.Intサービス種類
                If is定期巡回_複合型3X OrElse is訪問介護看護3X Then
                    Dim bf資格者切替えTo採用してすることする資格者区分コード As String = item.月間スケジュール.対象_サービスコード
                    Dim bf資格者切替えTo採用してすることする資格者区分名称 As String = ""
                    Dim bf資格者切替えTo採用してすることする単位数 As Integer = 0
                    bf資格者切替えTo採用してすることする資格者区分コード = f_convert正看護師or准看護師コード_定期巡回がらみのサービス(item.月間スケジュール.Intサービス種類, bf資格者切替えTo採用してすることする資格者区分コード, is准看強制させる人がいる)
                    Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(w月間スケジュール.サービス開始日時, item.月間スケジュール.Intサービス種類 & bf資格者切替えTo採用してすることする資格者区分コード, bf資格者切替えTo採用してすることする資格者区分名称, bf資格者切替えTo採用してすることする単位数, Date.MinValue, "")
                    If bf資格者切替えTo採用してすることする資格者区分コード <> item.月間スケジュール.対象_サービスコード Then
                        item.月間スケジュール.対象_サービスコード = bf資格者切替えTo採用してすることする資格者区分コード
                        item.月間スケジュール.対象_サービスコード名称 = bf資格者切替えTo採用してすることする資格者区分名称

                        '更新エリアへの追加
                        表示データリスト(for聖延々._pInt処理中Index).Is更新あり = True
                    End If
                    Call s_make一行編集データ(ed利用者, 表示データリスト(for聖延々._pInt処理中Index))
                    Me.クライアントForm.My一覧SelectList_加減算設定_MyComboButton1.My一覧SelectList1.ListUpd(ed利用者, for聖延々._pInt処理中Index)
                End If
            Next

        Else
            'ひとまず一行更新
            Me.クライアントForm.My一覧SelectList_加減算設定_MyComboButton1.My一覧SelectList1.ListUpd(ed利用者, データ絶対位置_Index)
        End If

        ' The list is refreshed once after all row updates, and then the per-column totals are
        ' recomputed.
        Me.クライアントForm.My一覧SelectList_加減算設定_MyComboButton1.Refresh()

        Call s_show件数_合計_列ごと()

    End Sub

    ''' <summary>
    ''' Swaps a service code between the two members of a nurse-code pair, and returns any code
    ''' outside the table unchanged.
    ''' </summary>
    Private Function f_convert正看護師or准看護師コード_定期巡回がらみのサービス(ByVal intサービス種類 As Integer, ByVal i既存のコード As String, ByVal i准看護師にするならTrue As Boolean) As String

        '定期巡回と居宅で同じコードを使っているサービスのリスト
        Dim 定期巡回との関係の深い正准看護師の加算があるコードリスト() As String = New String() {"3111", "3113", "3115", "3117", _
                                                                                    "3112", "3114", "3116", "3118"}

        '定期巡回とは直接関係ないけど同じように変換する必要がある訪問介護看護3Xの分
        If 76 = intサービス種類 Then
            定期巡回との関係の深い正准看護師の加算があるコードリスト = New String() {"1211", "1213", "1221", "1223", "1231", "1233", "1241", "1243", "1251", "1253", _
                                                                                        "1212", "1214", "1222", "1224", "1232", "1234", "1242", "1244", "1252", "1254"}
        End If

        ' The table is read in pairs: element i is the code used when practical nurse is not
        ' wanted, and i+1 is the one used when it is. For type 13, "3111" with the flag set
        ' becomes "3113", and "3113" with the flag cleared becomes "3111". Type 76 uses its own
        ' table, for example "1221" to "1223". The table length must stay even.
        For i As Integer = 0 To 定期巡回との関係の深い正准看護師の加算があるコードリスト.Length - 1 Step 2
            If i既存のコード = 定期巡回との関係の深い正准看護師の加算があるコードリスト(i) Then
                If i准看護師にするならTrue Then
                    i既存のコード = 定期巡回との関係の深い正准看護師の加算があるコードリスト(i + 1)
                End If
            Else
                If i既存のコード = 定期巡回との関係の深い正准看護師の加算があるコードリスト(i + 1) Then
                    '准看である
                    If i准看護師にするならTrue Then
                        '処理なし
                    Else
                        i既存のコード = 定期巡回との関係の深い正准看護師の加算があるコードリスト(i)
                    End If
                End If
            End If
        Next

        Return i既存のコード
    End Function

    ''' <summary>
    ''' サービス担当者ヘルパーのアサイン情報をクリアする
    ''' </summary>
    ''' <param name="w月間スケジュール"></param>
    ''' <remarks></remarks>
    Private Sub s_resetヘルパー情報(ByVal w月間スケジュール As c月間DB_データ)
        ' Called from both the single and the bulk path, only when the recalculated code name
        ' differs from the one before.
        w月間スケジュール.Clearヘルパーアサイン情報()

    End Sub

    ''' <summary>
    ''' 行が単一クリックされた場合の処理。
    ''' </summary>
    ''' <param name="Index"></param>
    ''' <param name="obj"></param>
    Private Sub クライアントForm_行Click(ByVal Index As Integer, ByRef obj As c一覧ComboData)
        ' Only pages 0 and 3 sync the selection; rows with an empty user PK leave the shared user
        ' selection unchanged.
        If 0 = PageNo OrElse 3 = PageNo Then
            If 0 < 表示データリスト.Count AndAlso "" <> 表示データリスト(Index).利用者キャッシュデータ.PK_Key Then
                m利用者リスト.UnSelectRiyosyaList()
                mFirstCare_共通情報.Selected利用者Key = 表示データリスト(Index).利用者キャッシュデータ.PK_Key
            End If
        End If
    End Sub

    Private Sub クライアントForm_行DoubleClickによるリハビリ起算日設定(ByVal Index As Integer, ByRef obj As c一覧ComboData)

        ' Pages 2 and 3 are reference views, so the rehab start date cannot be edited there.
        If 2 = PageNo OrElse 3 = PageNo Then Exit Sub '参考表示では機能しない

        Dim w月間スケジュール As c月間DB_データ = 表示データリスト(Index).月間スケジュール
        Dim w月単位情報 As c請求_月単位情報 = 表示データリスト(Index).月単位情報

        If 66 = w月間スケジュール.Intサービス種類 Then
            MsgBox("予防の利用者には" & mConstリハビリ起算日_名 & "の設定は不要です。")
            Return
        End If
        ' The combo grid is addressed relative to its first visible row, while Index is absolute.
        Dim relative_Index As Integer = Index - クライアントForm.My一覧SelectList_加減算設定_MyComboButton1.My一覧SelectList1._My行頭Index
        ' Only service types 14, 64 and 16 reach the dialog; any other type returns silently.
        If 14 = w月間スケジュール.Intサービス種類 OrElse 64 = w月間スケジュール.Intサービス種類 OrElse 16 = w月間スケジュール.Intサービス種類 Then
        Else
            Return
        End If

        Dim d起算日_dlg As New dlg一括設定_リハビリ起算日
        ' The dialog is first filled from the type-16 fields and then overridden with the 14 or 64
        ' fields for those types.
        With d起算日_dlg
            .サービス種類 = w月間スケジュール.Intサービス種類
            .現在の加算値 = w月間スケジュール.対象_16_短期集中リハ
            .リハビリ起算日 = w月単位情報.対象_16_退院日


            If 16 <> .サービス種類 Then
                .リハビリ起算日 = DateJp.CDate(IIf(14 = w月間スケジュール.Intサービス種類, w月単位情報.対象_14_退院日, w月単位情報.対象_64_退院日))
                .現在の加算値 = IIf(14 = w月間スケジュール.Intサービス種類, w月間スケジュール.対象_14_短期集中, w月間スケジュール.対象_64_集中リハビリ)
            End If

            Dim list短期集中リハ加算 As New List(Of c月間DB_データ)
            ' On page 0, every monthly schedule under the same main record is loaded from the DB,
            ' with single quotes doubled for the SQL literal. Rows with a different office or type
            ' are skipped. The in-memory row replaces its DB copy so that unsaved edits count.
            ' Other pages use only the displayed rows of the same type.
            If 0 = PageNo Then
                '全同一事業所サービス種類を調べる
                For Each ado As cAdo In New SelectAll("T_実績管理_居宅_月間", String.Format("[FK_実績_メイン] ='{0}'", Replace(w月間スケジュール.FK_XXメイン, "'", "''")), "", fc.AdoObj_Seq)
                    Dim ad月間 As New c月間DB_データ
                    ad月間.LoadData_Ado(ado, en.プランまたは実績.実績)
                    If ad月間.FK_サービス事業所 <> w月間スケジュール.FK_サービス事業所 OrElse ad月間.Intサービス種類 <> w月間スケジュール.Intサービス種類 Then Continue For
                    '採用中のデータ
                    If ad月間.更新キー = w月間スケジュール.更新キー Then
                        list短期集中リハ加算.Add(w月間スケジュール)
                    Else
                        list短期集中リハ加算.Add(ad月間)
                    End If
                Next
            Else
                For Each row As c一覧表示_データクラス In 表示データリスト
                    If row.月間スケジュール Is Nothing Then Continue For
                    If row.月間スケジュール.Intサービス種類 = w月間スケジュール.Intサービス種類 Then
                        list短期集中リハ加算.Add(row.月間スケジュール)
                    End If
                Next
            End If


            .リハビリ起算日_名称 = mConstリハビリ起算日_名
            ' The lower bound starts far in the future so that the first qualifying schedule
            ' lowers it.
            .リハビリ起算日_三ヶ月の月内下限 = #12/31/2099#
            .リハビリ起算日_三ヶ月の月内上限 = Nothing


            ' Only schedules whose add-on value converts to 2 or more widen the range. For
            ' example, qualifying schedules on the 5th and 20th give a lower bound of the 5th and
            ' an upper bound of the 20th, and a "1.なし" row is ignored.
            For Each ss月間 As c月間DB_データ In list短期集中リハ加算
                Dim 加算値 As String = ss月間.対象_16_短期集中リハ
                If 16 <> ss月間.Intサービス種類 Then
                    加算値 = IIf(14 = ss月間.Intサービス種類, ss月間.対象_14_短期集中, ss月間.対象_64_集中リハビリ)
                End If
                If 2 <= fc.ToInt(加算値, False) Then
                    If .リハビリ起算日_三ヶ月の月内下限 > ss月間.サービス開始日時 Then
                        .リハビリ起算日_三ヶ月の月内下限 = fc.d日付関係.西暦YMD_Date(ss月間.サービス開始日時)
                    End If
                    If .リハビリ起算日_三ヶ月の月内上限 < ss月間.サービス開始日時 Then
                        .リハビリ起算日_三ヶ月の月内上限 = fc.d日付関係.西暦YMD_Date(ss月間.サービス開始日時)
                    End If
                End If
            Next

            ' Cancelling leaves the month info and the flags unchanged.
            If .ShowDialog(クライアントForm) = DialogResult.Cancel Then Return

            If 16 = w月間スケジュール.Intサービス種類 Then
                w月単位情報.対象_16_退院日 = .リハビリ起算日
            ElseIf 14 = w月間スケジュール.Intサービス種類 Then
                w月単位情報.対象_14_退院日 = .リハビリ起算日
            ElseIf 64 = w月間スケジュール.Intサービス種類 Then
                w月単位情報.対象_64_退院日 = .リハビリ起算日
            End If


            表示データリスト(Index).Is月単位情報_更新あり = True
            Me.IsUpdate = True

            Dim tool_tip As String = f_makeツールチップ文字列(表示データリスト(Index))
            ' Only the nine add-on columns currently shown are redrawn. With mカラム開始Index 9, items
            ' 9 to 17 are visited and the loop exits at 18.
            Dim for加減算 As New cFor(Of c加減算_項目)(f_get加減算_項目List(f_get選択中_サービス種類()), cFor(Of c加減算_項目).en処理順.先頭から)
            For Each 加減算 As c加減算_項目 In for加減算
                If for加減算._pInt処理中Index < Me.mカラム開始Index Then
                    Continue For
                ElseIf for加減算._pInt処理中Index > Me.mカラム開始Index + 9 - 1 Then
                    Exit For
                End If

                ' Short-term-rehab cells, excluding dementia ones, are re-read from the schedule
                ' and redrawn with the new tooltip built from the updated row.
                If 0 < InStr(加減算.スケジュール_プロパティ名, "短期集中") AndAlso 0 = InStr(加減算.スケジュール_プロパティ名, "認知症") Then
                    Dim w月間 As c月間DB_データ = 表示データリスト(Index).月間スケジュール
                    Dim pro As PropertyInfo = w月間.GetType().GetProperty(加減算.スケジュール_プロパティ名)
                    Dim 表示文字列 As String = pro.GetValue(w月間, Nothing)
                    クライアントForm.My一覧SelectList_加減算設定_MyComboButton1._SelectComboButton(relative_Index, for加減算._pInt処理中Index - Me.mカラム開始Index, 表示文字列, tool_tip, False)
                End If

            Next
        End With

    End Sub

    Private Sub クライアントForm_btn一括設定または解除Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Bulk actions need at least one row; otherwise the user is told and nothing happens.
        If 表示データリスト Is Nothing OrElse 0 = 表示データリスト.Count Then
            MsgBox("対象の利用者が存在しません。")
            Return
        End If

        ' The clicked button is matched by position in m一括Button, and that position plus
        ' mカラム開始Index selects the add-on item.
        Dim for一括 As New cFor(Of Button)(m一括Button, cFor(Of Button).en処理順.先頭から)
        For Each v一括Button As Button In for一括
            If sender.Equals(v一括Button) Then
                Dim 加減算項目() As c加減算_項目 = f_get加減算_項目List(f_get選択中_サービス種類())
                Dim 項目 As c加減算_項目 = 加減算項目(for一括._pInt処理中Index + mカラム開始Index)

                Dim 一括設定または解除の確認メッセージ As String = "「" & 項目.見出し名 & "」の " & CType(sender, Control).Text & " を行いますか？"
                If クライアントForm.radio一括設定.Checked Then
                    ' In set mode, the note shows which user group the item applies to, based on
                    ' which service-type fields are empty.
                    If 0 = 項目.サービス種類_居宅 AndAlso "" = 項目.サービス種類_総合事業 Then
                        '予防用の項目
                        一括設定または解除の確認メッセージ &= vbCr & vbCr & "　※ 【予防】の利用者のみ対象となります。"

                    ElseIf 0 = 項目.サービス種類_予防 AndAlso "" = 項目.サービス種類_総合事業 Then
                        '居宅用の項目
                        一括設定または解除の確認メッセージ &= vbCr & vbCr & "　※ 【居宅】の利用者のみ対象となります。"
                    ElseIf 0 = 項目.サービス種類_居宅 AndAlso "" <> 項目.サービス種類_総合事業 Then
                        '予防用の項目
                        一括設定または解除の確認メッセージ &= vbCr & vbCr & "　※ 【予防】・【事業対象者】の利用者のみ対象となります。"

                    End If
                Else
                    '解除のとき
                    If 11 = 項目.サービス種類_居宅 AndAlso 0 < InStr(項目.見出し名, "緊急") Then
                        一括設定または解除の確認メッセージ &= vbCr & "　※ 「身体０」に続く「生活援助」のスケジュールは解除できません。"
                    End If
                End If

                ' Answering No aborts before any row is touched.
                If MsgBox(一括設定または解除の確認メッセージ, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Return
                End If


                ' Unset mode writes "1.なし". Set mode takes the second choice directly when there
                ' are at most two, and otherwise asks for a value through dlg一括設定_値選択.
                Dim 一括設定する値 As String = "1.なし"
                If クライアントForm.radio一括設定.Checked Then
                    If クライアントForm.radio一括設定.Checked AndAlso 2 >= 加減算項目(for一括._pInt処理中Index + mカラム開始Index).選択値List.Length Then
                        一括設定する値 = 加減算項目(for一括._pInt処理中Index + mカラム開始Index).選択値List(1)
                    Else
                        Dim dlg As New dlg一括設定_値選択
                        With dlg
                            .参照_加減算_値List = 加減算項目(for一括._pInt処理中Index + mカラム開始Index).選択値List
                            If .ShowDialog(クライアントForm) = DialogResult.Cancel Then Return
                            一括設定する値 = .決定_値
                        End With
                    End If
                End If

                ' From here the confirmation-text variable is reused as the error-message argument
                ' of f_is加算設定_可能. Whatever it holds after a rejected row is collected for the
                ' summary.
                Dim err項目 As New List(Of String)
                Dim for全行 As New cFor(Of c一覧表示_データクラス)(Me.表示データリスト, cFor(Of c一覧表示_データクラス).en処理順.先頭から)
                For Each row As c一覧表示_データクラス In for全行
                    Dim mon月間 As c月間DB_データ = row.月間スケジュール
                    If f_is加算設定_可能(row, 加減算項目(for一括._pInt処理中Index + mカラム開始Index), 一括設定または解除の確認メッセージ, 一括設定する値) Then
                        Me.表示文字列To登録文字列変換(mon月間.サービス種類, 加減算項目(for一括._pInt処理中Index + mカラム開始Index).見出し名, 一括設定する値)
                        Dim 行の設定値 As String = 一括設定する値
                        ' For short-term-rehab items with the one-shot flag set, the row gets the
                        ' item's last choice instead of the bulk value.
                        If 0 < InStr(加減算項目(for一括._pInt処理中Index + mカラム開始Index).見出し名, "短期集中") AndAlso 0 = InStr(加減算項目(for一括._pInt処理中Index + mカラム開始Index).見出し名, "認知症") Then
                            If Me.mIs短期集中リハ加算_三ヶ月以内を強制で選択する Then
                                '一括設定の場合、最新のものになる
                                行の設定値 = 加減算項目(for一括._pInt処理中Index + mカラム開始Index).選択値List(加減算項目(for一括._pInt処理中Index + mカラム開始Index).選択値List.Length - 1)
                            End If
                            mIs短期集中リハ加算_三ヶ月以内を強制で選択する = False
                        End If
                        Dim pro As PropertyInfo = mon月間.GetType().GetProperty(加減算項目(for一括._pInt処理中Index + mカラム開始Index).スケジュール_プロパティ名)
                        Dim 変更するまえ As String = mon月間.対象_サービスコード名称
                        pro.SetValue(mon月間, 行の設定値, Nothing)
                        mon月間.Setサービスコード再計算_3X()
                        If 変更するまえ <> mon月間.対象_サービスコード名称 Then
                            Me.s_resetヘルパー情報(mon月間)
                        End If
                        row.Is更新あり = True
                        Me.IsUpdate = True


                        Dim ed利用者 As c一覧ComboData = Nothing
                        Me.s_make一行編集データ(ed利用者, row)
                        ' Each accepted row is redrawn right away at its absolute index.
                        Me.クライアントForm.My一覧SelectList_加減算設定_MyComboButton1.My一覧SelectList1.ListUpd(ed利用者, for全行._pInt処理中Index)
                        Me.クライアントForm.My一覧SelectList_加減算設定_MyComboButton1.Refresh()
                    Else
                        err項目.Add(一括設定または解除の確認メッセージ)
                    End If
                    ' Totals are recomputed after every row, whether the row was accepted or
                    ' rejected.
                    Me.s_show件数_合計_列ごと()
                Next

                ' At most ten rejection messages are listed. For example, 13 rejections show ten
                ' lines plus "... 他 3 件". The label reads 利用者 on page 0 and 日付 on other pages.
                If 0 < err項目.Count Then
                    Dim disp_count As Integer = 10
                    一括設定または解除の確認メッセージ = ""
                    For idx As Integer = 0 To Math.Min(disp_count, err項目.Count) - 1
                        If "" <> 一括設定または解除の確認メッセージ Then 一括設定または解除の確認メッセージ &= vbCr
                        一括設定または解除の確認メッセージ &= "　・" & err項目(idx)
                    Next
                    If disp_count < err項目.Count Then 一括設定または解除の確認メッセージ &= vbCr & vbCr & "　　　... 他 " & (err項目.Count - disp_count) & " 件"

                    MsgBox("「" & 加減算項目(for一括._pInt処理中Index + mカラム開始Index).見出し名 & "」で" &
                           "一部の<" & CStr(IIf(0 = PageNo, "利用者", "日付")) & ">に設定できませんでした。" & vbCr & vbCr & 一括設定または解除の確認メッセージ)
                End If

            End If
        Next
    End Sub

    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        ' The key lists are rebuilt from scratch from all rows. Flagged schedule rows add their
        ' update key and user PK, and flagged month-info rows add their own update key.
        mFK_利用者List = New cSqlString
        m更新キーList = New cSqlString
        m更新キーList_月単位情報 = New cSqlString
        For Each item一覧 As c一覧表示_データクラス In Me.m全利用者_一覧リスト
            If item一覧.Is更新あり Then
                m更新キーList.Add(item一覧.月間スケジュール.更新キー, "'", ",", "")
                mFK_利用者List.Add(item一覧.利用者キャッシュデータ.PK_Key, True, "'", ",", "")
            End If

            If item一覧.Is月単位情報_更新あり Then
                m更新キーList_月単位情報.Add(item一覧.月単位情報.更新キー, "'", ",", "")
            End If

        Next

        ' Nothing changed, so the save reports success without touching the DB.
        If m更新キーList.IsEmpty AndAlso m更新キーList_月単位情報.IsEmpty Then Return True

        ' The schedule and month-info update runs through LockありのDB更新. Billing calculation runs
        ' only if that update succeeds, so a failed update never triggers billing.
        Dim f_更新実行_BlockUI的な1Lockありが成功した択L As Boolean = fc.AdoObj_Upd.LockありのDB更新(AddressOf f_db月単位と月間スケジュール更新)
        If f_更新実行_BlockUI的な1Lockありが成功した択L Then

            f_更新実行_BlockUI的な1Lockありが成功した択L = Me.f_db請求計算()
            If f_更新実行_BlockUI的な1Lockありが成功した択L Then

                ' The change flags are cleared only when both steps succeed, so a failed save
                ' keeps the rows pending. The outcome of both steps is returned.
                For Each item一覧 As c一覧表示_データクラス In Me.m全利用者_一覧リスト
                    item一覧.Is更新あり = False
                    item一覧.Is月単位情報_更新あり = False
                Next

                Me.IsUpdate = False
            End If
        End If
        Return f_更新実行_BlockUI的な1Lockありが成功した択L
    End Function

End Class
