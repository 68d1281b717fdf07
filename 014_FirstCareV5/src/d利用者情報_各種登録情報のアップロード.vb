' Shows, in two read-only grids, the clients and staff whose records flag home-care (種類11) or
' home-nursing (種類13) service. Clients with no service flags set at all are also listed. When the
' form is shown, two database queries fill the public key lists. Each list is sorted by a kana
' name key read through mCashManager, and then the grids are built from those lists. Toggling
' chk無効 rebuilds the grids from the same lists without querying again, so the lists must be filled
' before any display call.
Option Strict On
Option Explicit On
Option Infer Off

Imports FirstCareV5.FCLib
Imports FirstCareV5.PropIni

Partial Public Class d利用者情報_各種登録情報のアップロード
    ''' <summary>
    ''' Client keys in display order, filled by 対象の利用者と職員を設定 and read by データの表示; 職員キーlist plays the
    ''' same role for staff codes.
    ''' </summary>
    Public 利用者キーlist As New List(Of String)
    Public 職員キーlist As New List(Of String)


    ''' <summary>
    ''' Orders client keys by a name sort key built from each client's cached KanaSei and KanaMei;
    ''' when two keys give the same name key, the key strings themselves decide, e.g. two clients
    ''' with identical kana and keys "0012" and "0005" sort as "0005" then "0012".
    ''' </summary>
    Private Class cソート_アサインPro利用者情報アップロード
        Implements IComparer(Of String)


        Public Function Compare(x As String, y As String) As Integer Implements IComparer(Of String).Compare
            Dim s1, s2 As String
            ' Each comparison looks up both records in the cache again, so a sort of n keys
            ' performs roughly n log n pairs of cache lookups.
            s1 = cCashComparer(Of Object).makeSortKey氏名_共通(mCashManager.Get利用者情報(x).KanaSei, mCashManager.Get利用者情報(x).KanaMei)
            s2 = cCashComparer(Of Object).makeSortKey氏名_共通(mCashManager.Get利用者情報(y).KanaSei, mCashManager.Get利用者情報(y).KanaMei)

            If StrComp(s1, s2) <> 0 Then
                If StrComp(s1, s2) < 0 Then
                    Return -1
                ElseIf StrComp(s1, s2) > 0 Then
                    Return 1
                End If
            Else
                ' Reaching this branch means the name keys tie; 0 is returned only when the keys
                ' are also equal.
                If StrComp(x, y) < 0 Then
                    Return -1
                ElseIf StrComp(x, y) > 0 Then
                    Return 1
                End If
            End If
            Return 0
        End Function
    End Class

    ''' <summary>
    ''' Same ordering rule as the client comparer, but the name key comes from the staff record's
    ''' SeiFurigana and MeiFurigana, with the staff code as tie-breaker.
    ''' </summary>
    Private Class cソート_アサインPro職員情報アップロード
        Implements IComparer(Of String)


        Public Function Compare(x As String, y As String) As Integer Implements IComparer(Of String).Compare
            Dim s1, s2 As String
            s1 = cCashComparer(Of Object).makeSortKey氏名_共通(mCashManager.Get職員情報(x).SeiFurigana, mCashManager.Get職員情報(x).MeiFurigana)
            s2 = cCashComparer(Of Object).makeSortKey氏名_共通(mCashManager.Get職員情報(y).SeiFurigana, mCashManager.Get職員情報(y).MeiFurigana)

            If StrComp(s1, s2) <> 0 Then
                If StrComp(s1, s2) < 0 Then
                    Return -1
                ElseIf StrComp(s1, s2) > 0 Then
                    Return 1
                End If
            Else
                If StrComp(x, y) < 0 Then
                    Return -1
                ElseIf StrComp(x, y) > 0 Then
                    Return 1
                End If
            End If
            Return 0
        End Function
    End Class


    ''' <summary>
    ''' Fixes the dialog's size and chrome, sets grid headers and alignment, and makes both grids
    ''' read-only; chk無効 starts unchecked, so the first fill lists only valid entries.
    ''' </summary>
    Private Sub d利用者情報_各種登録情報のアップロード_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With Me
            .FormBorderStyle = FormBorderStyle.FixedSingle
            .ShowIcon = False
            .MaximizeBox = False
            .MinimizeBox = False

            ' Rows added later take this template height, 10 pixels taller than the designer
            ' value.
            .MyDataGridView1.RowTemplate.Height += 10
            .MyDataGridView2.RowTemplate.Height += 10

            .MyDataGridView1.AllowUserToResizeRows = False
            .MyDataGridView2.AllowUserToResizeRows = False
            .MyDataGridView1.AllowUserToResizeColumns = False
            .MyDataGridView2.AllowUserToResizeColumns = False

            .MyDataGridView1.Columns("Column1").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .MyDataGridView1.Columns("Column2").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .MyDataGridView1.Columns("Column1").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .MyDataGridView1.Columns("Column2").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .MyDataGridView2.Columns("Column3").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .MyDataGridView2.Columns("Column4").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .MyDataGridView2.Columns("Column3").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .MyDataGridView2.Columns("Column4").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .MyDataGridView1.Columns("Column1").HeaderText = "利用者名"
            .MyDataGridView1.Columns("Column2").HeaderText = "ご利用サービス"
            .MyDataGridView2.Columns("Column3").HeaderText = "職員名"
            .MyDataGridView2.Columns("Column4").HeaderText = "担当する介護サービス"

            .MyDataGridView1.ScrollBars = ScrollBars.Vertical
            .MyDataGridView2.ScrollBars = ScrollBars.Vertical
            .MyDataGridView1.ReadOnly = True
            .MyDataGridView2.ReadOnly = True

            .chk無効.Text = "無効の利用者、職員を表示する"
            .chk無効.Checked = False
        End With
    End Sub


    ''' <summary>
    ''' Header sorting is turned off so the grid order stays the one set by the comparers; the key
    ''' lists are then loaded before the grids are filled, which データの表示 depends on.
    ''' </summary>
    Private Sub d利用者情報_各種登録情報のアップロード_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        'ワーニングが出るのを防ぐため
        For Each col As DataGridViewColumn In Me.MyDataGridView1.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
            col.HeaderCell.SortGlyphDirection = SortOrder.None
        Next col

        For Each col As DataGridViewColumn In Me.MyDataGridView2.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
            col.HeaderCell.SortGlyphDirection = SortOrder.None
        Next col


        Me.対象の利用者と職員を設定()
        Me.データの表示()
    End Sub

    ''' <summary>
    ''' Clears and refills both key lists; the SQL ORDER BY is superseded by the in-memory Sort, so
    ''' the final order comes from the comparers.
    ''' </summary>
    Private Sub 対象の利用者と職員を設定()
        Me.利用者キーlist.Clear()
        Me.職員キーlist.Clear()

        Dim sql As String
        Dim ado As cAdo
        Dim wcolKanaLIst As List(Of String)
        Dim wcolIDList As List(Of String)

        ' Selects clients flagged 1 for either service, or clients whose every listed service flag
        ' is NULL; GROUP BY on the key and kana columns yields one row per key.
        sql = "SELECT {0} FROM {1} WHERE {2} GROUP BY {3} ORDER BY {4}"
        sql = String.Format(sql,
                            "[PK_利用者]",
                            "M_利用者_個人",
                            "(([種類11_訪問介護] = 1) OR ([種類13_訪問看護] = 1) OR (([種類00_自社提供なし] IS NULL) AND ([種類11_訪問介護] IS NULL) AND ([種類12_訪問入浴] IS NULL) AND ([種類13_訪問看護] IS NULL) AND ([種類14_訪問リハ] IS NULL) AND ([種類15_通所介護] IS NULL) AND ([種類16_通所リハ] IS NULL) AND ([種類17_用具貸与] IS NULL) AND ([種類21_短期生活] IS NULL) AND ([種類22_短期老健] IS NULL) AND ([種類23_短期医療] IS NULL) AND ([種類31_療養指導] IS NULL) AND ([種類32_痴呆共同] IS NULL) AND ([種類33_特定施設] IS NULL) AND ([種類43_サービス計画] IS NULL) AND ([種類51_老人福祉施設] IS NULL) AND ([種類52_老人保健施設] IS NULL) AND ([種類53_療養医療施設] IS NULL) AND ([種類71_地域密着夜間対応訪問介護] IS NULL) AND ([種類72_地域密着通所介護] IS NULL) AND ([種類73_小規模多機能] IS NULL) AND ([種類76_定期巡回] IS NULL) AND ([種類77_複合型サービス] IS NULL) AND ([種類78_地域密着型通所介護] IS NULL)) )",
                            "[PK_利用者], [姓_ﾌﾘｶﾞﾅ], [名_ﾌﾘｶﾞﾅ]",
                            "[姓_ﾌﾘｶﾞﾅ], [名_ﾌﾘｶﾞﾅ], [PK_利用者]")
        ado = New cAdo(True)
        ado.GetRs(sql)
        wcolKanaLIst = New List(Of String)
        Do Until ado.EOF
            wcolKanaLIst.Add(ado.GetString("PK_利用者"))
            ado.MoveNext()
        Loop
        ' The sorted temporary list is copied item by item into the field, which was emptied at
        ' the top of this method.
        wcolKanaLIst.Sort(New cソート_アサインPro利用者情報アップロード)
        For Each item As String In wcolKanaLIst
            利用者キーlist.Add(item)
        Next item

        sql = "SELECT {0} FROM {1} WHERE {2} GROUP BY {3} ORDER BY {4}"
        ' Staff selection compares the service flags against the text value '1', and unlike the
        ' client query has no clause for records without any flag.
        sql = String.Format(sql,
                            "[職員コード]",
                            "M_登録情報_職員",
                            "(([種類11_訪問介護] = '1') OR ([種類13_訪問看護] = '1'))",
                            "[職員コード], [職員名称_姓F], [職員名称_名F]",
                            "[職員名称_姓F], [職員名称_名F], [職員コード]")
        ado = New cAdo(True)
        ado.GetRs(sql)
        wcolIDList = New List(Of String)
        Do Until ado.EOF
            wcolIDList.Add(ado.GetString("職員コード"))
            ado.MoveNext()
        Loop
        wcolIDList.Sort(New cソート_アサインPro職員情報アップロード)
        For Each item As String In wcolIDList
            職員キーlist.Add(item)
        Next item
    End Sub


    ''' <summary>
    ''' Rebuilds both grids from the key lists; rowIndex is kept per grid and advanced only when a
    ''' row is added, so after the Clear it always matches the index of the row just appended.
    ''' </summary>
    Private Sub データの表示()
        Me.MyDataGridView1.Rows.Clear()
        Me.MyDataGridView2.Rows.Clear()

        Dim mode無効表示 As Boolean
        mode無効表示 = Me.chk無効.Checked

        Dim rowIndex As Integer
        rowIndex = 0

        For Each wk利用者IDm As String In 利用者キーlist
            Dim work利用者 As cCashRiyosya
            work利用者 = mCashManager.Get利用者情報(wk利用者IDm)
            ' Keys whose cached record has an empty PK_Key are skipped and get no row.
            If String.IsNullOrEmpty(work利用者.PK_Key) = True Then Continue For

            ' Valid entries are always listed; invalid ones appear only while chk無効 is checked.
            If work利用者.IsYuko OrElse mode無効表示 Then
                ' The leading full-width space indents the name inside the cell.
                Me.一覧表_行の追加(Me.MyDataGridView1, rowIndex, $"　{work利用者.simei}", work利用者.対象_サービス種類(11), work利用者.対象_サービス種類(13), work利用者.IsYuko)
                rowIndex += 1
            End If
        Next wk利用者IDm

        rowIndex = 0

        For Each wk職員コード As String In Me.職員キーlist
            Dim work職員 As cデータ_ログイン
            work職員 = mCashManager.Get職員情報(wk職員コード)
            If String.IsNullOrEmpty(work職員.SyokuinCode) = True Then Continue For

            If work職員.IsYuko OrElse mode無効表示 Then
                Me.一覧表_行の追加(Me.MyDataGridView2, rowIndex, $"　{work職員.氏名}", work職員.Getサービス種類別権限(11), work職員.Getサービス種類別権限(13), work職員.IsYuko)
                rowIndex += 1
            End If
        Next wk職員コード

        ' Clearing the current cell leaves no cell highlighted after the rebuild.
        Me.MyDataGridView1.CurrentCell = Nothing
        Me.MyDataGridView2.CurrentCell = Nothing
    End Sub

    ''' <summary>
    ''' Appends one row to dgv and fills column 0 with the name and column 1 with the service text.
    ''' Both flags give two lines joined by CRLF, one flag gives that service alone, e.g. (True,
    ''' False) gives "  訪問介護", and neither gives an empty string. The caller's rowIndex must be the
    ''' index of the row this call adds.
    ''' </summary>
    Private Sub 一覧表_行の追加(dgv As DataGridView, rowIndex As Integer,
                    氏名 As String,
                    is訪問介護有り As Boolean, is訪問看護有り As Boolean, is有効 As Boolean)

        Dim c1 As Integer = 0
        Dim c2 As Integer = 1
        Dim sv1, sv2 As String

        sv1 = "  訪問介護"
        sv2 = "  訪問看護"
        Dim w As String = ""
        If is訪問介護有り AndAlso is訪問看護有り Then
            w = sv1 + vbCrLf + sv2
        ElseIf is訪問介護有り OrElse is訪問看護有り Then
            If is訪問介護有り Then w = sv1
            If is訪問看護有り Then w = sv2
        End If

        dgv.Rows.Add()

        dgv.Item(c1, rowIndex).Value = 氏名
        dgv.Item(c2, rowIndex).Value = w

        ' Invalid entries are shaded with the colour from Get請求_選択不可色, and valid ones are reset to
        ' white.
        If is有効 = False Then
            dgv.Rows(rowIndex).DefaultCellStyle.BackColor = Get請求_選択不可色()
        Else
            dgv.Rows(rowIndex).DefaultCellStyle.BackColor = Color.White
        End If
    End Sub


    ''' <summary>
    ''' Shadows the base ShowDialog overloads with a Sub that opens the form modally and drops the
    ''' DialogResult.
    ''' </summary>
    Public Overloads Sub ShowDialog()
        MyBase.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sets DialogResult to Cancel before closing, so callers reading the form's DialogResult see
    ''' Cancel.
    ''' </summary>
    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the grids from the already-loaded key lists, so records changed since the form
    ''' opened are not requeried.
    ''' </summary>
    Private Sub chk無効_CheckedChanged(sender As Object, e As EventArgs) Handles chk無効.CheckedChanged
        Me.データの表示()
    End Sub

End Class
