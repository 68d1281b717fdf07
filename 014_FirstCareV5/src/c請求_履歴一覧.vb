' Written from Run.vb (the 請求_履歴一覧 sheet), the data class cデータ_請求履歴 (table T_請求管理_請求履歴一覧) and its writer in the users' billing screen (each output of 利用者請求書 leaves a row: month, 請求先, 内容, 該当者数, メモ and the users in コメント).

''' <summary>
''' 請求 履歴一覧: the outputs recorded for a billing month, newest first. The users of the chosen
''' row are shown below the list, and its メモ may be edited and saved.
''' </summary>
Public Class c請求_履歴一覧
    Inherits c画面_基本

    Private WithEvents クライアントForm As f請求_履歴一覧

    Private mData As New cデータ_請求履歴
    Private mList As New List(Of cデータ_請求履歴)
    ''' <summary>The month combo's index of the list shown.</summary>
    Private m表示中の年月Index As Integer = -1

    Public Sub New()
        クライアントForm = New f請求_履歴一覧()

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        With クライアントForm.DataGridView1
            .Columns.Clear()
            .Columns.Add(New DataGridViewTextBoxColumn With {.Name = "請求対象年月", .HeaderText = "請求対象年月", .ReadOnly = True, .Width = 110})
            .Columns.Add(New DataGridViewTextBoxColumn With {.Name = "出力日時", .HeaderText = "出力日時", .ReadOnly = True, .Width = 160})
            .Columns.Add(New DataGridViewTextBoxColumn With {.Name = "請求先", .HeaderText = "請求先", .ReadOnly = True, .Width = 90})
            .Columns.Add(New DataGridViewTextBoxColumn With {.Name = "内容", .HeaderText = "内容", .ReadOnly = True, .Width = 140})
            .Columns.Add(New DataGridViewTextBoxColumn With {.Name = "該当者数", .HeaderText = "該当者数", .ReadOnly = True, .Width = 70})
            .Columns.Add(New DataGridViewTextBoxColumn With {.Name = "メモ", .HeaderText = "メモ", .ReadOnly = True, .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill})
        End With

        ' 対象年月: the month chosen on the users' billing sheet when there is one.
        Dim i基準年月 As Integer = 0
        If mFirstCare_共通情報.Selected利用者請求_対象年月日.Year >= 2000 Then i基準年月 = fc.d日付関係.西暦YM_Int(mFirstCare_共通情報.Selected利用者請求_対象年月日)
        c統計情報.MakeCombo基準年月(クライアントForm.cmb対象年月, i基準年月, Date.MinValue)

        AddHandler クライアントForm.cmb対象年月.SelectedIndexChanged, AddressOf cmb対象年月_SelectedIndexChanged
        AddHandler クライアントForm.DataGridView1.SelectionChanged, AddressOf DataGridView1_SelectionChanged
        AddHandler クライアントForm.txtメモ.TextChanged, AddressOf Event_値変更
        AddHandler クライアントForm.btn保存.Click, AddressOf Click_保存ボタン
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        InvokeData2Screen()
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        ' Only a listed record can be saved; nothing here makes a new one.
        Return mData IsNot Nothing AndAlso mData.更新キー <> ""
    End Function

    Public Overrides ReadOnly Property Is新規作成の許可あり As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

    ''' <summary>The first day of the chosen month (Date.MinValue when none).</summary>
    Private Function Get対象年月() As Date
        Dim cd As cComboData = TryCast(クライアントForm.cmb対象年月.SelectedItem, cComboData)
        If cd Is Nothing Then Return Date.MinValue
        Return fc.d日付関係.西暦YM_Int2Date月初(fc.d日付関係.西暦YM_Int(FCLib.DateJp.CDate(cd.内部キー)))
    End Function

    Private Sub cmb対象年月_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If IsData2Screen処理中 Then Exit Sub
        Dim isCancel As Boolean = False
        カテゴリ別共通リスト_Clicking(isCancel)
        If isCancel Then
            ' Staying with the unsaved changes: the month shown is chosen again.
            IsData2Screen処理中 = True
            クライアントForm.cmb対象年月.SelectedIndex = m表示中の年月Index
            IsData2Screen処理中 = False
            Exit Sub
        End If
        InvokeData2Screen()
    End Sub

    ''' <summary>Lists the month's records, newest first.</summary>
    Public Overrides Sub InvokeData2Screen()
        Dim last As Boolean = IsData2Screen処理中
        IsData2Screen処理中 = True
        Try
            m表示中の年月Index = クライアントForm.cmb対象年月.SelectedIndex
            mList.Clear()
            Dim d As Date = Get対象年月()
            If d <> Date.MinValue Then
                ' The bounds are dates made here from the combo, not typed text.
                Dim findStr As String = String.Format("[請求対象年月] >= '{0:yyyy/MM/dd}' And [請求対象年月] < '{1:yyyy/MM/dd}'", d, d.AddMonths(1))
                ' A row's output time is the time it was written, its レコード作成情報 (its 最終更新日 column stays
                ' empty; a later メモ edit or 出力済み flag stamps レコード更新情報).
                For Each ado As cAdo In New SelectAll(cデータ_請求履歴.TBL_NAME, findStr, "[レコード作成情報] Desc", fc.AdoObj_Seq)
                    Dim h As New cデータ_請求履歴
                    ado.Load_1レコード(h, Nothing)
                    h.最終更新日 = ado.GetDate("レコード作成情報")
                    mList.Add(h)
                Next
            End If
            With クライアントForm.DataGridView1
                .Rows.Clear()
                For Each h In mList
                    .Rows.Add(fc.d日付関係.和暦YM(h.請求対象年月, True), If(h.最終更新日 = Nothing, "", h.最終更新日.ToString("yyyy/MM/dd HH:mm")),
                              h.請求先, h.内容, h.該当者数, h.メモ)
                Next
            End With
            クライアントForm.lbl表示件数.Text = "表示件数：" & mList.Count & "件"
            Show選択行()
        Finally
            IsData2Screen処理中 = last
        End Try
        IsUpdate = False
    End Sub

    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
        If IsData2Screen処理中 Then Exit Sub
        Dim isCancel As Boolean = False
        If IsUpdate Then カテゴリ別共通リスト_Clicking(isCancel)
        Dim last As Boolean = IsData2Screen処理中
        IsData2Screen処理中 = True
        Try
            If isCancel Then
                ' Staying on the edited record: its row is chosen again.
                Dim i As Integer = mList.IndexOf(mData)
                If 0 <= i Then クライアントForm.DataGridView1.CurrentCell = クライアントForm.DataGridView1.Rows(i).Cells("請求対象年月")
                Exit Sub
            End If
            Show選択行()
        Finally
            IsData2Screen処理中 = last
        End Try
        IsUpdate = False
    End Sub

    ''' <summary>Shows the chosen record's users and memo.</summary>
    Private Sub Show選択行()
        Dim row As DataGridViewRow = クライアントForm.DataGridView1.CurrentRow
        If row Is Nothing OrElse row.Index < 0 OrElse mList.Count <= row.Index Then
            mData = New cデータ_請求履歴
            クライアントForm.txtコメント.Text = ""
            クライアントForm.txtメモ.Text = ""
            クライアントForm.txtメモ.Enabled = False
            クライアントForm.btn保存.Enabled = False
            Exit Sub
        End If
        mData = mList(row.Index)
        クライアントForm.txtコメント.Text = fc.s文字関係.DecodeChar(mData.コメント, True)
        クライアントForm.txtメモ.Text = mData.メモ
        クライアントForm.txtメモ.Enabled = True
        クライアントForm.btn保存.Enabled = True
    End Sub

    Public Overrides Function InvokeScreen2Data() As Boolean
        If mData Is Nothing Then Return False
        mData.メモ = クライアントForm.txtメモ.Text
        Return True
    End Function

    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        Return mData.SaveData(False, cデータ_請求履歴.TBL_NAME, mData.更新キー)
    End Function

    Public Overrides Sub bc保存成功()
        ' The saved record's own row (a save asked for on leaving it runs after the selection moved).
        Dim i As Integer = mList.IndexOf(mData)
        If 0 <= i Then クライアントForm.DataGridView1.Rows(i).Cells("メモ").Value = mData.メモ
    End Sub

End Class
