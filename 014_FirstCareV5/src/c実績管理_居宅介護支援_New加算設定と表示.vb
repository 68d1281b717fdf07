' Written from Run.vb (the 実績管理_加算と表示 sheet, page 0 in 居宅支援モード; page 1 is c実績管理_介護予防ケアマネジメント費設定), the 居宅介護支援 fields of c請求_月単位情報 (T_実績管理_月単位情報) and how c請求_月単位情報.Make加算減算_文字列 and the 43 unit calculation in c統計情報 read them ("1" なし, 2.. the kinds).

''' <summary>
''' 居宅介護支援の加算設定と表示: for the chosen month, one row per user with a 居宅介護支援 record in
''' T_実績管理_月単位情報, showing and setting the user's monthly additions and the 運営基準減算.
''' </summary>
Public Class c実績管理_居宅介護支援_New加算設定と表示
    Inherits c画面_基本

    Public Const DB_TBL_NAME As String = "T_実績管理_月単位情報"

    Private WithEvents クライアントForm As f実績管理_居宅介護支援_New加算設定と表示

    ''' <summary>
    ''' The columns: field of T_実績管理_月単位情報, header, and the choices. A choice's text
    ''' before its "." is the stored value ("1" or empty is なし).
    ''' </summary>
    Private Shared ReadOnly m加算項目 As Tuple(Of String, String, String())() = {
        Tuple.Create("居宅介護支援_初回加算", "初回加算", New String() {"1.なし", "2.あり"}),
        Tuple.Create("H15_43_運営基準減算", "運営基準減算", New String() {"1.なし", "2.減算Ⅰ", "3.減算Ⅱ"}),
        Tuple.Create("入院時連携加算", "入院時情報連携加算", New String() {"1.なし", "2.加算Ⅰ", "3.加算Ⅱ"}),
        Tuple.Create("退院_退所加算", "退院・退所加算", New String() {"1.なし", "2.Ⅰイ", "3.Ⅰロ", "4.Ⅱイ", "5.Ⅱロ", "6.Ⅲ"}),
        Tuple.Create("緊急時カンファレンス連携加算", "緊急時等居宅カンファレンス加算", New String() {"1.なし", "2.１回", "3.２回"}),
        Tuple.Create("小規模多機能連携加算", "小規模多機能型居宅介護事業所連携加算", New String() {"1.なし", "2.あり"}),
        Tuple.Create("看護小規模連携加算", "看護小規模多機能型居宅介護事業所連携加算", New String() {"1.なし", "2.あり"}),
        Tuple.Create("居宅介護支援_ターミナルケア加算", "ターミナルケアマネジメント加算", New String() {"1.なし", "2.あり"})
    }

    ''' <summary>The month's 居宅介護支援費 (the 43 code 様式第七 takes: 43 and the item code) and the additions.</summary>
    Private ReadOnly m項目 As Tuple(Of String, String, String())() =
        {Tuple.Create("居宅介護支援費", "居宅介護支援費", 居宅介護支援費_選択肢("43"))}.Concat(m加算項目).ToArray()
    ''' <summary>A 要支援/事業対象 user's 居宅介護支援費: the 介護予防支援 (46) rows, which the 包括 claim's 様式第七 takes.</summary>
    Private ReadOnly m予防選択肢 As String() = 居宅介護支援費_選択肢("46")

    ''' <summary>None, then the rows of the service kind in the 介護保険 master but its 加算/減算 rows (4xxx, the other columns'), as "kind code.name".</summary>
    Private Shared Function 居宅介護支援費_選択肢(ByVal kind As String) As String()
        Dim l As New List(Of String) From {".なし"}
        Dim rows As String() = Nothing
        Dim d = 国保連サービスコード.get介護保険マスタDictionary()
        If d IsNot Nothing AndAlso d.TryGetValue(kind, rows) Then
            For Each r As String In rows
                Dim f As String() = Split(r, ",", 3)
                If 3 = f.Length AndAlso Not f(0).StartsWith("4") Then l.Add(kind & f(0) & "." & f(2))
            Next
        End If
        Return l.ToArray()
    End Function

    Private mIs表示中 As Boolean
    ''' <summary>The month combo's index of the rows shown.</summary>
    Private m表示中の年月Index As Integer = -1

    Public Sub New()
        クライアントForm = New f実績管理_居宅介護支援_New加算設定と表示()

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        With クライアントForm.DataGridView1
            .Columns.Clear()
            .Columns.Add(New DataGridViewTextBoxColumn With {.Name = "更新キー", .Visible = False})
            .Columns.Add(New DataGridViewTextBoxColumn With {.Name = "利用者名", .HeaderText = "利用者名", .ReadOnly = True, .Width = 140})
            For Each k In m項目
                Dim c As New DataGridViewComboBoxColumn With {.Name = k.Item1, .HeaderText = k.Item2, .Width = 110, .FlatStyle = FlatStyle.Flat}
                c.Items.AddRange(k.Item3)
                .Columns.Add(c)
            Next
        End With

        c統計情報.MakeCombo基準年月(クライアントForm.cmb基準年月, 0, Date.MinValue)

        AddHandler クライアントForm.cmb基準年月.SelectedIndexChanged, AddressOf cmb基準年月_SelectedIndexChanged
        AddHandler クライアントForm.DataGridView1.CellValueChanged, AddressOf DataGridView1_CellValueChanged
        AddHandler クライアントForm.DataGridView1.CurrentCellDirtyStateChanged, AddressOf DataGridView1_CurrentCellDirtyStateChanged
        AddHandler クライアントForm.btn保存.Click, AddressOf btn保存_Click
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        InvokeData2Screen()
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        ' A list of records, not one record: the rows are read and written here.
        Return Nothing
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        Return True
    End Function

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

    ''' <summary>The chosen month as YYYYMM.</summary>
    Private Function Get対象年月() As Integer
        Dim cd As cComboData = TryCast(クライアントForm.cmb基準年月.SelectedItem, cComboData)
        If cd Is Nothing Then Return 0
        Return fc.d日付関係.西暦YM_Int(FCLib.DateJp.CDate(cd.内部キー))
    End Function

    ''' <summary>The choice whose text before its "." is the stored value; the first (なし) for an empty value, and the value itself when no choice has it.</summary>
    Private Shared Function To選択肢(ByVal value As String, ByVal choices As String()) As String
        Dim v As String = If(value, "")
        If v = "" Then Return choices(0)
        For Each s In choices
            If Split(s, ".")(0) = v Then Return s
        Next
        Return v & ".(設定値)"
    End Function

    Public Overrides Sub InvokeData2Screen()
        If クライアントForm Is Nothing Then Exit Sub
        Dim 対象年月 As Integer = Get対象年月()
        mIs表示中 = True
        m表示中の年月Index = クライアントForm.cmb基準年月.SelectedIndex
        Try
            With クライアントForm.DataGridView1
                .Rows.Clear()
                If 対象年月 = 0 Then Exit Sub
                Dim rows As New List(Of Object())
                Dim 予防rows As New List(Of Integer)
                For Each ado As cAdo In New SelectAll(DB_TBL_NAME, String.Format("[実績_対象年月] = {0}", 対象年月), "[FK_利用者]", fc.AdoObj_Seq)
                    Dim u As cCashRiyosya = mCashManager.Get利用者情報(ado.GetString("FK_利用者"))
                    Dim r As New List(Of Object) From {ado.GetString("更新キー"), If(u Is Nothing, "", u.simei)}
                    Dim is予防 As Boolean = u IsNot Nothing AndAlso u.GetHokensyoInf(fc.d日付関係.西暦YM_Int2Date月初(対象年月), False, "").IsYoboOrJigyo
                    If is予防 Then 予防rows.Add(rows.Count)
                    For Each k In m項目
                        Dim v As String = To選択肢(ado.GetString(k.Item1), If(is予防 AndAlso "居宅介護支援費" = k.Item1, m予防選択肢, k.Item3))
                        ' A stored value with no choice here is kept as it is, so saving the row does not change it.
                        Dim col As DataGridViewComboBoxColumn = DirectCast(.Columns(k.Item1), DataGridViewComboBoxColumn)
                        If Not (col.Items.Contains(v) OrElse is予防 AndAlso "居宅介護支援費" = k.Item1) Then col.Items.Add(v)
                        r.Add(v)
                    Next
                    rows.Add(r.ToArray())
                Next
                For Each r In rows
                    .Rows.Add(r)
                Next
                ' A 要支援/事業対象 user's 居宅介護支援費 cell offers the 46 rows (and its stored value).
                For Each i In 予防rows
                    Dim c = DirectCast(.Rows(i).Cells("居宅介護支援費"), DataGridViewComboBoxCell)
                    Dim v = c.Value
                    c.Items.Clear()
                    c.Items.AddRange(m予防選択肢)
                    If Not c.Items.Contains(v) Then c.Items.Add(v)
                Next
            End With
            クライアントForm.lbl表示件数.Text = "表示件数：" & クライアントForm.DataGridView1.Rows.Count & "件"
        Finally
            mIs表示中 = False
        End Try
        IsUpdate = False
        クライアントForm.btn保存.Enabled = False
    End Sub

    Private Sub cmb基準年月_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If mIs表示中 Then Exit Sub
        Dim isCancel As Boolean = False
        カテゴリ別共通リスト_Clicking(isCancel)
        If isCancel Then
            ' Staying with the unsaved changes: the month shown is chosen again.
            mIs表示中 = True
            クライアントForm.cmb基準年月.SelectedIndex = m表示中の年月Index
            mIs表示中 = False
            Exit Sub
        End If
        InvokeData2Screen()
    End Sub

    ''' <summary>A combo cell commits its choice at once, so the change is seen without leaving the cell.</summary>
    Private Sub DataGridView1_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs)
        If クライアントForm.DataGridView1.IsCurrentCellDirty Then
            クライアントForm.DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        If mIs表示中 OrElse e.RowIndex < 0 Then Exit Sub
        クライアントForm.DataGridView1.Rows(e.RowIndex).Tag = True
        IsUpdate = True
        クライアントForm.btn保存.Enabled = True
    End Sub

    Private Sub btn保存_Click(ByVal sender As Object, ByVal e As EventArgs)
        Click_保存ボタン(sender, e)
    End Sub

    ''' <summary>
    ''' The screen has no single data record (Getデータ_基本 is Nothing), so the base save would find
    ''' nothing to save; the rows are written here. Called with sender Nothing when the user leaves
    ''' the screen and chose to save.
    ''' </summary>
    Public Overrides Sub Click_保存ボタン(ByVal sender As Object, ByVal e As EventArgs)
        If InvokeSaveData(False) Then
            mClick保存ボタン_ステータス = en.保存ボタン_ステータス.保存成功
        Else
            mClick保存ボタン_ステータス = en.保存ボタン_ステータス.保存失敗
            MsgBox("データの保存に失敗しました。", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>Writes the changed rows back to their records (by 更新キー).</summary>
    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        For Each row As DataGridViewRow In クライアントForm.DataGridView1.Rows
            If Not True.Equals(row.Tag) Then Continue For
            Dim key As String = CStr(row.Cells("更新キー").Value)
            If String.IsNullOrEmpty(key) Then Continue For
            For Each ado As cAdo In New SelectUpdate(DB_TBL_NAME, String.Format("[更新キー] = '{0}'", Replace(key, "'", "''")))
                For Each k In m項目
                    ado.SetString(k.Item1, Split(CStr(row.Cells(k.Item1).Value), ".")(0))
                Next
            Next
            row.Tag = Nothing
        Next
        IsUpdate = False
        クライアントForm.btn保存.Enabled = False
        Return True
    End Function

End Class
