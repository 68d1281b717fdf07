' Code for the per-day screen of day-service users: it highlights record cells under the mouse,
' opens the care-record dialogs, works out which service type a record is filed under, and exports
' the filtered list to CSV. Mouse enter and leave set and clear the shared focus fields (the
' cell's name, row, column and colours), then ask the grid to repaint that cell. Each record
' handler builds or clones a record, shows its dialog, sets the billing category, may chain into
' the billing dialog, and then refreshes the grid while keeping the selected row. The shared
' service-type functions normalise a schedule's service type into the code used to file records.
Option Explicit On
Option Strict On
Imports FCLib
Imports FirstCareV5.CreateControlProfile
Partial Public Class c日常業務_サービス提供_通所系日付別設定
    Inherits c一覧表示_基本クラス

#Region " セルフォーカス中 "

    ''' <summary>
    ''' Tracks the cell under the mouse so it can be repainted as focused; only columns whose name
    ''' contains one of the listed record keywords qualify.
    ''' </summary>
    Private Sub クライアントForm_DataGridView1_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs)

        Dim 行Idx As Integer = e.RowIndex
        Dim 列IDX As Integer = e.ColumnIndex
        ' A negative index means a header row or header column, which never takes focus.
        If 行Idx < 0 OrElse 列IDX < 0 Then
            Exit Sub
        End If
        Dim Name As String = クライアントForm.view日付別利用者一覧.Columns(列IDX).Name
        ' Cells hidden because the user is absent must not highlight, or a blank cell would look
        ' clickable.
        If is欠席による非表示セル(行Idx, 列IDX) Then
            Exit Sub
        End If
        If 0 < InStr(Name, "出欠席") OrElse
           0 < InStr(Name, "お便り") OrElse
           0 < InStr(Name, "バイタル記録_") OrElse
           0 < InStr(Name, "入浴記録") OrElse
           0 < InStr(Name, "機能訓練記録") OrElse
           0 < InStr(Name, "食事摂取記録_") OrElse
           0 < InStr(Name, "排泄記録") Then
            ' Row and column are stored with the name so the repaint can tell which single cell is
            ' focused.
            mCellフォーカス中_Name = Name
            mCellフォーカス中_行Index = 行Idx
            mCellフォーカス中_列Index = 列IDX

            ' Two colour pairs are kept: one for when the focused cell is in the selected row, and
            ' one for a normal row. Each pair has a lighter and a darker shade.
            mCell_選択行_フォーカス中_明るい背景色 = Color.FromArgb(94, 124, 155)
            mCell_選択行_フォーカス中_暗い背景色 = Color.FromArgb(83, 111, 138)
            mCell_通常行_フォーカス中_明るい背景色 = Color.FromArgb(203, 214, 224)
            mCell_通常行_フォーカス中_暗い背景色 = Color.FromArgb(185, 200, 213)
            クライアントForm.view日付別利用者一覧.InvalidateCell(クライアントForm.view日付別利用者一覧.Rows(e.RowIndex).Cells(e.ColumnIndex))
        End If
    End Sub

    ''' <summary>
    ''' Only clears the name; the stored row and column stay stale, so any code reading them must
    ''' first check that the name is not empty.
    ''' </summary>
    Private Sub クライアントForm_DataGridView1_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs)

        Dim 行Idx As Integer = e.RowIndex
        Dim 列IDX As Integer = e.ColumnIndex
        If 行Idx < 0 OrElse 列IDX < 0 Then
            Exit Sub
        End If
        Dim Name As String = クライアントForm.view日付別利用者一覧.Columns(列IDX).Name

        ' Repaints only if a focus was actually set, so leaving an ordinary cell causes no redraw.
        If mCellフォーカス中_Name <> "" Then
            mCellフォーカス中_Name = ""
            クライアントForm.view日付別利用者一覧.InvalidateCell(クライアントForm.view日付別利用者一覧.Rows(e.RowIndex).Cells(e.ColumnIndex))
        End If
    End Sub
#End Region

#Region " 個別記録実行 "

    ''' <summary>
    ''' Opens the bath record dialog. If the user already has bath records for the day, the latest
    ''' one is cloned for editing; otherwise a blank record is created.
    ''' </summary>
    Private Sub s_do入浴介助記録(i選択_利用者データ As c通所系日付別設定DataSet)
        Dim list As List(Of cデータ_入浴記録) = c通所系日付別設定DataSet.f_Find入浴記録リスト(i選択_利用者データ.利用者キャッシュ.PK_Key)

        ' The closing-record check blocks only the creation of a new record; an existing record
        ' can still be opened when a closing record exists.
        If list.Count = 0 Then
            If f_Is〆記録あり(i選択_利用者データ.利用者キャッシュ.PK_Key, _p対象年月日) Then
                MsgBox("「〆」記録が存在するので登録はできません。", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If
        Dim 新記録モード As Boolean = (0 = list.Count)
        Dim dt入浴記録 As New cデータ_ケア記録用_入浴記録
        If 新記録モード Then
            ' The preventive type is mapped to its in-home type first. If the result starts with
            ' "A", the mapping is redone from the user's original type with the
            ' comprehensive-support converter.
            dt入浴記録.サービス種類 = c請求_基本.Get予防To居宅_サービス種類(i選択_利用者データ.f_Get記録用_サービス種類)
            If "A" = Mid(dt入浴記録.サービス種類, 1, 1) Then
                dt入浴記録.サービス種類 = c請求_基本.Get総合支援To居宅_サービス種類(i選択_利用者データ.f_Get記録用_サービス種類)
            End If
        Else
            ' list.Last picks the most recently listed record, so its values prefill the dialog.
            dt入浴記録.Clone(list.Last)
        End If

        Dim d入浴記録 As Form = dt入浴記録.CreateDlgケア記録(新記録モード, デイ日別設定_画面設定ID)
        With CType(d入浴記録, dケア記録_入浴)
            .Is通所日付別画面から呼び出し = True
            .通所日付別画面の対象年月日 = _p対象年月日
            .ShowDialog(クライアントForm)
            ' The category string is built as number + "." + name, for example "7.機能訓練記録".
            dケア記録_課金記録.課金画面用ケア記録分類 = dt入浴記録.GetString分類番号 & "." & dt入浴記録.GetString分類

            課金記録表示()

        End With

        ' Refreshes after the dialog closes whatever its result, so edits show without losing the
        ' current row.
        Me.s_refreshView_行選択をキープしたまま()
    End Sub

    ''' <summary>
    ''' Functional-training records exist only alongside a training plan, so an empty list means
    ''' there is no plan and nothing can be recorded.
    ''' </summary>
    Private Sub s_do個別機能訓練記録(i選択_利用者データ As c通所系日付別設定DataSet)
        Dim list = c通所系日付別設定DataSet.f_Find機能訓練記録リスト(i選択_利用者データ.利用者キャッシュ.PK_Key)

        If list.Count = 0 Then
            MsgBox(String.Format("{0} さんの機能訓練計画はありません。", i選択_利用者データ.利用者キャッシュ.simei))
            Exit Sub
        End If
        ' A null record time marks a record not yet written; only then are the closing check and
        ' the service type applied.
        If mAdo.isNullDate(list(0).記録日時) Then
            If f_Is〆記録あり(i選択_利用者データ.利用者キャッシュ.PK_Key, _p対象年月日) Then
                MsgBox("「〆」記録が存在するので登録はできません。", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            list(0).サービス種類 = i選択_利用者データ.f_Get記録用_サービス種類
        End If

        Dim d機能訓練記録 As New dlg機能訓練記録_基本設定
        With d機能訓練記録
            .対象年月日 = _p対象年月日
            .機能訓練記録データ = list(0)
            ' The plan list is read here only to test its count; the first plan is fetched again
            ' and passed to the dialog.
            Dim tmp機能訓練計画データリスト = c通所系日付別設定DataSet.f_Find機能訓練計画書リスト(i選択_利用者データ.利用者キャッシュ.PK_Key)
            If 1 <= tmp機能訓練計画データリスト.Count Then
                .機能訓練計画書データ = c通所系日付別設定DataSet.f_Find機能訓練計画書リスト(i選択_利用者データ.利用者キャッシュ.PK_Key)(0)
            End If
            .実績スケジュール = i選択_利用者データ.実績スケジュール
            ' With no actual schedule, a stand-alone monthly schedule is made from the user's
            ' service type and the authorised offices for it, so the dialog always has one to
            ' read.
            If .実績スケジュール Is Nothing Then
                .実績スケジュール = New c月間DB_データ
                With .実績スケジュール
                    .対象_サービス種類 = i選択_利用者データ.f_Getサービス種類Str()
                    .FK_サービス事業所 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(i選択_利用者データ.f_Getサービス種類Str)
                End With

            End If
            ' On Cancel nothing is written back and no billing prompt follows.
            If .ShowDialog(クライアントForm) = DialogResult.Cancel Then
                Exit Sub
            End If
        End With

        ' The edited record replaces the cached one before the grid is refreshed, so the refresh
        ' shows the new values.
        c通所系日付別設定DataSet.f_Exchange機能訓練記録データ(d機能訓練記録.機能訓練記録データ)

        Me.s_refreshView_行選択をキープしたまま()
        dケア記録_課金記録.課金画面用ケア記録分類 = CStr(7) & ".機能訓練記録"
        課金記録表示()
    End Sub

    ''' <summary>
    ''' i食事区分 picks the meal slot. Any slot containing "水分" is always a new entry filed as
    ''' "その他水分摂取", so several fluid intakes can be logged for one day.
    ''' </summary>
    Private Sub s_do食事摂取記録(ByVal i選択_利用者データ As c通所系日付別設定DataSet, ByVal i食事区分 As String)

        Dim list As List(Of cデータ_食事摂取) = c通所系日付別設定DataSet.f_Find食事摂取記録リスト(i選択_利用者データ.利用者キャッシュ.PK_Key, i食事区分)
        ' Forcing the count to 0 for fluid slots makes 新記録モード True even when records already
        ' exist.
        Dim iii = If(0 < InStr(i食事区分, "水分"), 0, list.Count)
        Dim 新記録モード As Boolean = (0 = iii)
        Dim dt食事摂取記録 As New cデータ_ケア記録用_食事摂取記録
        dt食事摂取記録.サービス種類 = c請求_基本.Get予防To居宅_サービス種類(i選択_利用者データ.f_Get記録用_サービス種類)
        If "A" = Mid(dt食事摂取記録.サービス種類, 1, 1) Then
            dt食事摂取記録.サービス種類 = c請求_基本.Get総合支援To居宅_サービス種類(i選択_利用者データ.f_Get記録用_サービス種類)
        End If

        If 新記録モード Then
            dt食事摂取記録.食事摂取_区分 = CType(IIf(0 < InStr(i食事区分, "水分"), "その他水分摂取", i食事区分), String)
        Else
            ' For a meal slot only one record is edited: the first one found is cloned.
            dt食事摂取記録.Clone(list(0))
        End If

        Dim d食事摂取記録 As Form = dt食事摂取記録.CreateDlgケア記録(新記録モード, デイ日別設定_画面設定ID)
        With CType(d食事摂取記録, dケア記録_食事水分)
            .Is通所日付別画面から呼び出し = True
            .通所日付別画面の対象年月日 = _p対象年月日
            .ShowDialog(クライアントForm)

            dケア記録_課金記録.課金画面用ケア記録分類 = dt食事摂取記録.GetString分類番号 & "." & dt食事摂取記録.GetString分類

            課金記録表示()
        End With

        Me.s_refreshView_行選択をキープしたまま()

    End Sub

    ''' <summary>
    ''' Vital and excretion records always open as new entries, so several can be added per day.
    ''' </summary>
    Private Sub s_doバイタル記録(i選択_利用者データ As c通所系日付別設定DataSet)
        Dim list As List(Of cデータ_バイタル) = i選択_利用者データ.f_Findバイタル記録リスト(i選択_利用者データ.利用者キャッシュ.PK_Key, Nothing, True)

        Dim 新記録モード As Boolean = True

        Dim dtバイタル記録 As New cデータ_ケア記録用_バイタル記録

        dtバイタル記録.サービス種類 = c請求_基本.Get予防To居宅_サービス種類(i選択_利用者データ.f_Get記録用_サービス種類)
        If "A" = Mid(dtバイタル記録.サービス種類, 1, 1) Then
            dtバイタル記録.サービス種類 = c請求_基本.Get総合支援To居宅_サービス種類(i選択_利用者データ.f_Get記録用_サービス種類)
        End If

        Dim dバイタル記録 As Form = dtバイタル記録.CreateDlgケア記録(新記録モード, デイ日別設定_画面設定ID)
        With CType(dバイタル記録, dケア記録_バイタル)
            .Is通所日付別画面から呼び出し = True
            .通所日付別画面の対象年月日 = _p対象年月日
            .ShowDialog(クライアントForm)
            dケア記録_課金記録.課金画面用ケア記録分類 = dtバイタル記録.GetString分類番号 & "." & dtバイタル記録.GetString分類
            課金記録表示()
        End With

        Me.s_refreshView_行選択をキープしたまま()
    End Sub

    Private Sub s_do排泄記録(i選択_利用者データ As c通所系日付別設定DataSet)

        Dim 新記録モード As Boolean = True
        Dim dt排泄記録 As New cデータ_ケア記録用_排泄記録
        dt排泄記録.サービス種類 = c請求_基本.Get予防To居宅_サービス種類(i選択_利用者データ.f_Get記録用_サービス種類)
        If "A" = Mid(dt排泄記録.サービス種類, 1, 1) Then
            dt排泄記録.サービス種類 = c請求_基本.Get総合支援To居宅_サービス種類(i選択_利用者データ.f_Get記録用_サービス種類)
        End If

        Dim d排泄記録 As Form = dt排泄記録.CreateDlgケア記録(新記録モード, デイ日別設定_画面設定ID)
        With CType(d排泄記録, dケア記録_排泄)
            .Is通所日付別画面から呼び出し = True
            .通所日付別画面の対象年月日 = _p対象年月日
            .ShowDialog(クライアントForm)
            dケア記録_課金記録.課金画面用ケア記録分類 = dt排泄記録.GetString分類番号 & "." & dt排泄記録.GetString分類
            課金記録表示()
        End With

        Me.s_refreshView_行選択をキープしたまま()
    End Sub

    ''' <summary>
    ''' Returns True as soon as the query yields one row; it never reads the row's contents.
    ''' </summary>
    Public Shared Function f_Is〆記録あり(ByVal iFK_利用者 As String, ByVal i対象年月日 As Date) As Boolean
        ' Single quotes are doubled so the key can sit inside the quoted SQL literal; a Nothing
        ' key becomes an empty string.
        Dim safeFK_利用者 As String = If(iFK_利用者, "").Replace("'", "''")
        ' 記録区分 is matched with LIKE on the enum's name, so any class text containing that name
        ' counts.
        For Each dr As cAdo In New SelectAll(cデータ_サービス開始終了記録._TBL名, String.Format("[FK_利用者] = '{0}' And [対象年月日] = '{1}' And [記録区分] Like '%{2}%'", safeFK_利用者, i対象年月日, en.サービス開始終了記録.〆.ToString), "", fc.AdoObj_Seq)
            Return True
        Next
        Return False
    End Function
    ''' <summary>
    ''' Opens a new billing dialog only when the previous dialog asked to continue with billing. The
    ''' flag is reset afterwards so the next record does not reopen it.
    ''' </summary>
    Private Sub 課金記録表示()

        If dケア記録_課金記録.Is続けて課金を登録 Then
            Dim dt課金記録 As New cデータ_ケア記録用_課金記録
            Dim d課金記録 As Form = dt課金記録.CreateDlgケア記録(True, デイ日別設定_画面設定ID)

            d課金記録.ShowDialog(クライアントForm)
            dケア記録_課金記録.Is続けて課金を登録 = False
        End If
    End Sub

    ''' <summary>
    ''' Normalises a monthly schedule's service type into the two-character code used to file
    ''' records. 対象年月 picks which generation of non-insurance master is read.
    ''' </summary>
    Public Shared Function f_Get記録用_対象サービス種類(ByVal iスケジュール As c月間DB_データ,
                                              ByVal 対象年月 As Date) As String

        Dim result As String

        result = c請求_基本.Get予防To居宅_サービス種類(iスケジュール.対象_サービス種類)

        If "A" = Mid(result, 1, 1) Then
            result = c請求_基本.Get総合支援To居宅_サービス種類(result)
        End If


        ' Code "15" is replaced by "78" only when no authorised office exists for "15" but one
        ' exists for "78".
        If result = "15" AndAlso
            (mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(result) = "") AndAlso
            (mCashManager.get_認証適用後のサービス種類別自社FK_事業所List("78") <> "") Then
            result = "78"
        End If
        ' 出力は　Mid(43.保険外単独.19.訪問理美容, 1, 2)
        If "99" = result Then
            Dim sv As cデータ_登録_保険外サービスBase = Nothing
            ' The month is turned into a first-of-month date and compared with the schedule month
            ' to pick the newer master or the older one.
            If 対象年月 >= d日付関係.西暦YM_Int2Date月初(201910) Then

                sv = mCashManager.Get保険外サービス情報_201910(iスケジュール.対象_99_保険外コード)
            Else

                sv = mCashManager.Get保険外サービス情報(iスケジュール.対象_99_保険外コード)
            End If
            ' Only masters flagged for the per-day screen give a code. Otherwise the assert fires
            ' and result stays "99".
            If sv.通所日付別で表示対象とする Then
                result = Mid(sv.保険外単独専用_サービス種類, 1, 2)
            Else
                _Assert(False, "通所日付別の保険外マスターでない。 - " & sv.ToString)
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' Same as the monthly overload, but the schedule's integer year-month is compared directly
    ''' with the threshold integer.
    ''' </summary>
    Public Shared Function f_Get記録用_対象サービス種類(ByVal iスケジュール As c週間DB_データ) As String

        Dim result As String

        result = c請求_基本.Get予防To居宅_サービス種類(iスケジュール.対象_サービス種類)

        If "A" = Mid(result, 1, 1) Then
            result = c請求_基本.Get総合支援To居宅_サービス種類(result)
        End If


        If result = "15" AndAlso
            (mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(result) = "") AndAlso
            (mCashManager.get_認証適用後のサービス種類別自社FK_事業所List("78") <> "") Then
            result = "78"
        End If
        ' 出力は　Mid(43.保険外単独.19.訪問理美容, 1, 2)
        If "99" = result Then
            Dim sv As cデータ_登録_保険外サービスBase = Nothing
            If iスケジュール._対象年月 >= 201910 Then
                sv = mCashManager.Get保険外サービス情報_201910(iスケジュール.対象_99_保険外コード)
            Else
                sv = mCashManager.Get保険外サービス情報(iスケジュール.対象_99_保険外コード)
            End If
            If sv.通所日付別で表示対象とする Then
                result = Mid(sv.保険外単独専用_サービス種類, 1, 2)
            Else
                _Assert(False, "通所日付別の保険外マスターでない。 - " & sv.ToString)
            End If
        End If
        Return result
    End Function


    ''' <summary>
    ''' Returns every code whose vital records should be shown. The normalised code comes first;
    ''' "15" and "78" also bring in each other, for example "15" gives {"15","78"}.
    ''' </summary>
    Public Shared Function f_Getバイタル記録用_対象サービス種類(ByVal iスケジュール As c月間DB_データ,
                                                     ByVal 対象年月 As Date) As List(Of String)

        ' Unlike f_Get記録用_対象サービス種類, no office-based swap is done here, because both codes are
        ' returned anyway.
        Dim resultM As String
        Dim result As New List(Of String)

        resultM = c請求_基本.Get予防To居宅_サービス種類(iスケジュール.対象_サービス種類)

        If "A" = Mid(resultM, 1, 1) Then
            resultM = c請求_基本.Get総合支援To居宅_サービス種類(resultM)
        End If

        ' 出力は　Mid(43.保険外単独.19.訪問理美容, 1, 2)
        If "99" = resultM Then
            Dim sv As cデータ_登録_保険外サービスBase = Nothing

            If 対象年月 >= d日付関係.西暦YM_Int2Date月初(201910) Then
                sv = mCashManager.Get保険外サービス情報_201910(iスケジュール.対象_99_保険外コード)
            Else
                sv = mCashManager.Get保険外サービス情報(iスケジュール.対象_99_保険外コード)
            End If

            If sv.通所日付別で表示対象とする Then
                resultM = Mid(sv.保険外単独専用_サービス種類, 1, 2)
            Else
                _Assert(False, "通所日付別の保険外マスターでない。 - " & sv.ToString)
            End If
        End If
        result.Add(Mid(resultM, 1, 2))
        If resultM = "15" Then
            result.Add("78")
        ElseIf resultM = "78" Then
            result.Add("15")
        End If
        Return result
    End Function

    ''' <summary>
    ''' Weekly-schedule version of the vital code list, using the same integer year-month comparison
    ''' as the weekly record overload.
    ''' </summary>
    Public Shared Function f_Getバイタル記録用_対象サービス種類(ByVal iスケジュール As c週間DB_データ) As List(Of String)

        Dim resultM As String
        Dim result As New List(Of String)

        resultM = c請求_基本.Get予防To居宅_サービス種類(iスケジュール.対象_サービス種類)

        If "A" = Mid(resultM, 1, 1) Then
            resultM = c請求_基本.Get総合支援To居宅_サービス種類(resultM)
        End If
        ' 出力は　Mid(43.保険外単独.19.訪問理美容, 1, 2)
        If "99" = resultM Then
            Dim sv As cデータ_登録_保険外サービスBase = Nothing

            If iスケジュール._対象年月 >= 201910 Then
                sv = mCashManager.Get保険外サービス情報_201910(iスケジュール.対象_99_保険外コード)
            Else
                sv = mCashManager.Get保険外サービス情報(iスケジュール.対象_99_保険外コード)
            End If

            If sv.通所日付別で表示対象とする Then
                resultM = Mid(sv.保険外単独専用_サービス種類, 1, 2)
            Else
                _Assert(False, "通所日付別の保険外マスターでない。 - " & sv.ToString)
            End If
        End If
        result.Add(Mid(resultM, 1, 2))
        If resultM = "15" Then
            result.Add("78")
        ElseIf resultM = "78" Then
            result.Add("15")
        End If
        Return result
    End Function



#End Region

#Region " Csv出力処理 "

    ''' <summary>
    ''' Exports users for a chosen date range to CSV. The range defaults to the date shown on
    ''' screen.
    ''' </summary>
    Public Sub クライアントForm_btnCsv_Click(sender As Object, e As EventArgs)

        Dim start_Date = クライアントForm.date対象年月日._My日付
        Dim end_Date = クライアントForm.date対象年月日._My日付
        Dim 表示順 As dlg日常業務_サービス提供_通所日付別設定_CSV出力.eソート区分

        Using dlg As New dlg日常業務_サービス提供_通所日付別設定_CSV出力
            dlg.StartDate = start_Date
            dlg.EndDate = end_Date
            If dlg.ShowDialog(クライアントForm) = DialogResult.Cancel Then

                Exit Sub
            End If
            start_Date = dlg.StartDate
            end_Date = dlg.EndDate
            表示順 = dlg.ソート区分

        End Using

        Dim list As New List(Of c通所系日付別設定DataSet)
        Dim list_CSV As New List(Of c通所系日付別設定DataSet)

        ' Loads the range's data into list; False and the two empty SQL strings are passed through
        ' as they stand.
        Me.s_create対象年月日_データ(start_Date, end_Date, False, list, list_CSV, New cSqlString, New cSqlString)

        ' Each loaded row is added to list_CSV only if it passes the screen's current filter, so
        ' the export matches what the filter would display.
        For Each dat As c通所系日付別設定DataSet In list
            If Me.f_Is表示データ_条件絞込みOK(dat) Then
                list_CSV.Add(dat)
            End If
        Next
        If list_CSV.Count < 1 Then

            MsgBox("出力データはありません。")
            Exit Sub
        End If

        Dim path As String = String.Empty

        Using ofd As New SaveFileDialog
            ofd.Filter = "CSVファイル(*.CSV)|*.CSV"

            ' The file name holds the Japanese-era date (or a from～to range) plus a yyyyMMddHHmmss
            ' timestamp, so repeated exports do not clash.
            If start_Date = end_Date Then
                ofd.FileName = String.Format("通所日付別_{0}分_{1}.csv",
                                      d日付関係.和暦YMD(start_Date, False),
                                      d日付関係.当日(False).ToString("yyyyMMddHHmmss"))
            Else
                ofd.FileName = String.Format("通所日付別_{0}～{1}分_{2}.csv",
                                      d日付関係.和暦YMD(start_Date, False),
                                      d日付関係.和暦YMD(end_Date, False),
                                      d日付関係.当日(False).ToString("yyyyMMddHHmmss"))
            End If
            ofd.OverwritePrompt = True
            If ofd.ShowDialog(クライアントForm) = DialogResult.Cancel Then
                Exit Sub
            End If
            path = ofd.FileName
        End Using
        ' A failed write is logged in full and reported with its message; the Explorer prompt is
        ' shown only after a successful write.
        Try
            WriteCsv(path, list_CSV, 表示順, start_Date, end_Date)
            If MsgBox("CSVファイルの出力が完了しました。保存先フォルダを開きますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
            ' /select opens the folder with the new file highlighted.
            System.Diagnostics.Process.Start("explorer.exe", String.Format("/select,{0}", path))
        Catch ex As Exception
            PropLog.WriteTextLog(ex.ToString())
            MsgBox("CSVファイルの書き出しに失敗しました。" & ex.Message)
        End Try

    End Sub

#End Region


End Class
