' Lets the user choose which linked systems' records to search. The constructor fills lstシステム名
' from the link master query, then sets enabling from the 表示/非表示 radio buttons. Each list item's
' value is the destination ID joined to the file ID, and its text is the device name. Checking
' chk全て clears the list selection, and clicking with items selected unchecks chk全て. Choosing 非表示
' disables both controls, and Load検索条件 restores a saved condition by matching its stored IDs
' against the list values.
Option Strict On
Option Explicit On
Imports FCLib

Public Class ケア記録_検索_連携記録Ctl
    ''' <summary>
    ''' COL_ID is the ValueMember, and Load検索条件 compares saved condition IDs against it.
    ''' </summary>
    Private Const COL_ID As String = "ID"
    Private Const COL_NAME As String = "NAME"

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。  
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        SetLstシステム名()
        ' Runs after the list is filled, so the initial radio state decides whether the list and
        ' chk全て start enabled.
        LoadRb表示非表示()
    End Sub

    '-------------------------------------------------------------
    'コントロールの変更を行う
    '-------------------------------------------------------------
    Private Sub chk全て_CheckedChanged(sender As Object, e As EventArgs) Handles chk全て.CheckedChanged
        If Me.chk全て.Checked Then
            For cnt As Integer = 0 To Me.lstシステム名.Items.Count - 1
                Me.lstシステム名.SetSelected(cnt, False)
            Next
        End If
    End Sub
    Private Sub lstシステム名_Click(sender As Object, e As EventArgs) Handles lstシステム名.Click
        If Me.lstシステム名.SelectedItems.Count > 0 Then
            Me.chk全て.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' CheckedChanged fires for the button being unchecked as well as the one being checked, so
    ''' both buttons route here.
    ''' </summary>
    Private Sub rb表示非表示_CheckedChanged(sender As Object, e As EventArgs) Handles rb表示.CheckedChanged, rb非表示.CheckedChanged
        Dim checkbox As RadioButton = CType(sender, RadioButton)
        If String.IsNullOrEmpty(checkbox.Name) Then
            Exit Sub
        End If
        Me.chk全て.Enabled = False
        Me.lstシステム名.Enabled = False
        If checkbox.Name = "rb表示" Then
            Me.chk全て.Enabled = True
            Me.lstシステム名.Enabled = True
        End If
    End Sub

    '-------------------------------------------------------------
    'コントロールの設定を行う
    '-------------------------------------------------------------
    Private Sub SetLstシステム名()
        Dim hKesu As New Dictionary(Of String, String)
        With fc.AdoObj_Seq
            .GetRs(New cケア記録_データ_取得(Nothing).GetSql_M_連携())
            Dim dt As New DataTable
            dt.Columns.Add(COL_ID)
            dt.Columns.Add(COL_NAME)
            Do Until .EOF
                Dim ID As String = .GetString("連携先ID")
                Dim ファイルID As String = .GetString("連携ファイルID")
                Dim 名称 As String = .GetString("連携機器名称")
                Dim row As DataRow = dt.NewRow
                ' The two IDs are joined with no separator. For example, "A01" and "3" give
                ' "A013", and saved condition IDs must have that form.
                row(COL_ID) = ID + ファイルID
                row(COL_NAME) = 名称
                dt.Rows.Add(row)
                .MoveNext()
            Loop
            Me.lstシステム名.DataSource = dt
            Me.lstシステム名.DisplayMember = COL_NAME
            Me.lstシステム名.ValueMember = COL_ID

        End With
    End Sub
    Public Sub Load検索条件(ByVal 検索条件 As cケア記録_データ_検索条件.検索条件)
        Me.chk全て.Checked = 検索条件.連携記録_全て
        Me.rb表示.Checked = 検索条件.連携記録_表示
        ' Set explicitly as the opposite, so one of the pair ends up checked even when 連携記録_表示 is
        ' False.
        Me.rb非表示.Checked = Not Me.rb表示.Checked

        ' Clearing first means an empty condition list, or 全て, leaves nothing selected from an
        ' earlier load.
        For cnt As Integer = 0 To Me.lstシステム名.Items.Count - 1
            Me.lstシステム名.SetSelected(cnt, False)
        Next

        If 検索条件.連携記録_リスト Is Nothing OrElse 検索条件.連携記録_リスト.Count = 0 Then
            Exit Sub
        End If

        '全てでなければリストに表示
        If Me.chk全て.Checked = False Then
            For Each 条件 As cケア記録_データ_検索条件.連携記録条件 In 検索条件.連携記録_リスト
                For cnt As Integer = 0 To Me.lstシステム名.Items.Count - 1
                    Dim dr As DataRowView = CType(Me.lstシステム名.Items(cnt), DataRowView)
                    Dim ID As String = dr.Row(COL_ID).ToString
                    If 条件.ID = ID Then
                        ' Stops at the first item with that ID. Condition IDs not present in the
                        ' list select nothing.
                        Me.lstシステム名.SetSelected(cnt, True)
                        Exit For
                    End If
                Next
            Next
        End If
    End Sub
    Private Sub LoadRb表示非表示()

        Me.chk全て.Enabled = False
        Me.lstシステム名.Enabled = False

        If Me.rb表示.Checked = True Then
            Me.chk全て.Enabled = True
            Me.lstシステム名.Enabled = True
        End If

    End Sub
End Class
