' Lets the user choose a count of none, 1, 2 or 3 for each day from startDay to endDay. The caller
' passes the range to the constructor and may set 療養食加算日付リスト before the form loads. Load builds
' one row per day and seeds each choice from that string. OK writes the grid back into the same
' field, which the caller reads after DialogResult.OK.
Imports Microsoft.VisualBasic.Strings


Public Class dlg療養食加算回数設定
    ''' <summary>
    ''' Position 1 is a leading space and position d+1 holds day d, so the 32 characters cover days
    ''' 1 to 31, with "." meaning none.
    ''' </summary>
    Public 療養食加算日付リスト As String '32バイトの文字列　" 0000000000000000111111111111111"
    Private startDay, endDay As Integer


    '初期化
    Public Sub New(ByVal startDay As Integer, ByVal endDay As Integer)

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.startDay = startDay
        Me.endDay = endDay
    End Sub


    Private Sub dlg療養食加算回数設定_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        GridView設定()
    End Sub

    Private Sub GridView設定()
        For i = startDay To endDay
            療養食加算View.Rows.Add(i.ToString)
        Next

        'ComboBox列(回数)に選択肢をセットします.
        Dim combo回数 As DataGridViewComboBoxColumn
        Dim dt As New DataTable()
        dt.Columns.Add("Display", GetType(String))
        dt.Columns.Add("Value", GetType(String))
        ' The combo stores the Value column, so "." is what goes into the string when there is no
        ' count.
        dt.Rows.Add("算定無し", ".")
        dt.Rows.Add("1", "1")
        dt.Rows.Add("2", "2")
        dt.Rows.Add("3", "3")

        combo回数 = DirectCast(療養食加算View.Columns(1), DataGridViewComboBoxColumn)

        combo回数.DataSource = dt
        combo回数.ValueMember = "Value" '実際のデータとして返す文字
        combo回数.DisplayMember = "Display" '表示文字

        療養食加算View.AutoGenerateColumns = False

        If String.IsNullOrEmpty(療養食加算日付リスト) Then
            For Each Row As DataGridViewRow In 療養食加算View.Rows
                DirectCast(Row.Cells(1), DataGridViewComboBoxCell).Value = "."
            Next
        Else
            ' A non-empty string of any other length leaves every combo cell without a value.
            If 療養食加算日付リスト.Length <> 32 Then
                Return
            End If
            Dim day As Object
            For Each Row As DataGridViewRow In 療養食加算View.Rows
                day = Row.Cells(0).Value
                ' Day 5 reads character 6, skipping the leading space.
                DirectCast(Row.Cells(1), DataGridViewComboBoxCell).Value = Mid(療養食加算日付リスト, CInt(day) + 1, 1)
            Next
        End If

    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.療養食加算View.EndEdit()
        Dim list As New List(Of String)
        ' There are 31 slots, one per day, preset to "." so days outside the grid's range are
        ' written as none.
        For i = 0 To 30
            list.Add(".")
        Next
        Dim day As Object
        For Each Row As DataGridViewRow In 療養食加算View.Rows
            day = Row.Cells(0).Value
            ' Day numbers must lie in 1 to 31, and day 1 goes to index 0.
            list.Item(CInt(day) - 1) = DirectCast(Row.Cells(1), DataGridViewComboBoxCell).Value.ToString()
        Next
        療養食加算日付リスト = " "
        療養食加算日付リスト += String.Join("", list.ToArray)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnすべて1_Click(sender As Object, e As EventArgs) Handles btnすべて1.Click
        set回数("1")
    End Sub

    Private Sub btnすべて2_Click(sender As Object, e As EventArgs) Handles btnすべて2.Click
        set回数("2")
    End Sub

    Private Sub btnすべて3_Click(sender As Object, e As EventArgs) Handles btnすべて3.Click
        set回数("3")
    End Sub

    Private Sub btnすべて無し_Click(sender As Object, e As EventArgs) Handles btnすべて無し.Click
        set回数(".")
    End Sub

    Private Sub set回数(ByVal value As String)
        For Each Row As DataGridViewRow In 療養食加算View.Rows
            DirectCast(Row.Cells(1), DataGridViewComboBoxCell).Value = value
        Next
    End Sub

End Class
