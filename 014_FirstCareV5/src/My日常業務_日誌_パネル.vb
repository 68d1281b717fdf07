Imports FCLib

''' <summary>
''' The item rows of the daily work log: one My日常業務_日誌_行 per cデータ_日常業務_日誌_詳細, stacked
''' top to bottom in 画面_Pnl追加行 in the order of the data, with buttons to add, delete and move
''' rows. Deleted rows' records are kept in 削除行データ for the save to delete.
''' </summary>
Public Class My日常業務_日誌_パネル
    Inherits UserControl

    Private WithEvents btn行追加 As Button
    Private WithEvents btn行削除 As Button
    Private WithEvents btn上移動 As Button
    Private WithEvents btn下移動 As Button
    Private pnlボタン As Panel
    Private pnl行 As FlowLayoutPanel

    Private m選択行 As My日常業務_日誌_行
    Private m削除行データ As New List(Of cデータ_基本)

    Public Sub New()
        btn行追加 = New Button With {.Text = "行追加", .Location = New Point(0, 2), .Size = New Size(75, 22)}
        btn行削除 = New Button With {.Text = "行削除", .Location = New Point(80, 2), .Size = New Size(75, 22)}
        btn上移動 = New Button With {.Text = "▲", .Location = New Point(165, 2), .Size = New Size(30, 22)}
        btn下移動 = New Button With {.Text = "▼", .Location = New Point(200, 2), .Size = New Size(30, 22)}
        pnlボタン = New Panel With {.Dock = DockStyle.Top, .Height = 26}
        pnlボタン.Controls.AddRange(New Control() {btn行追加, btn行削除, btn上移動, btn下移動})

        pnl行 = New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True,
                                          .FlowDirection = FlowDirection.TopDown, .WrapContents = False}

        Me.Controls.Add(pnl行)
        Me.Controls.Add(pnlボタン)
        Me.Size = New Size(940, 460)
    End Sub

    ''' <summary>The row controls, in data order.</summary>
    Public ReadOnly Property 画面_Pnl追加行() As Panel
        Get
            Return pnl行
        End Get
    End Property

    ''' <summary>Records of the rows deleted since the last 行ClearData.</summary>
    Public ReadOnly Property 削除行データ() As List(Of cデータ_基本)
        Get
            Return m削除行データ
        End Get
    End Property

    Public Property _MyHeight() As Integer
        Get
            Return Me.Height
        End Get
        Set(ByVal value As Integer)
            Me.Height = value
        End Set
    End Property

    ''' <summary>The selected row; Nothing clears the selection.</summary>
    Public Property 選択行() As My日常業務_日誌_行
        Get
            Return m選択行
        End Get
        Set(ByVal value As My日常業務_日誌_行)
            m選択行 = value
            For Each gyo As My日常業務_日誌_行 In pnl行.Controls
                If gyo._Selected <> (gyo Is value) Then gyo._Selected = (gyo Is value)
            Next
        End Set
    End Property

    ''' <summary>Removes every row and forgets the deleted rows.</summary>
    Public Sub 行ClearData()
        選択行 = Nothing
        Dim rows As New List(Of Control)(pnl行.Controls.Cast(Of Control))
        pnl行.Controls.Clear()
        For Each c As Control In rows
            c.Dispose()
        Next
        m削除行データ = New List(Of cデータ_基本)
    End Sub

    ''' <summary>
    ''' Shows one row per record, in order. Unless is追加, the rows shown before (and the deleted
    ''' rows' list) are dropped first. Each row keeps a copy of its record, with its 更新キー, so a
    ''' later save updates the same row.
    ''' </summary>
    Public Sub 行Data2Screen(ByVal dataList() As cデータ_日常業務_日誌_詳細, ByVal is追加 As Boolean)
        If Not is追加 Then 行ClearData()
        If dataList Is Nothing Then Exit Sub
        For Each d As cデータ_日常業務_日誌_詳細 In dataList
            Dim gyo As My日常業務_日誌_行 = 行追加()
            cデータ_基本.CopyTo(d, gyo.mData)
            gyo.Data2Screen()
        Next
    End Sub

    ''' <summary>
    ''' Reads every row back into its record and returns the records in row order, numbered from 1
    ''' by their display order (詳細番号 for the log rows).
    ''' </summary>
    Public Function 行Screen2Data(Of T As cデータ_基本)() As T()
        Dim rtn As New List(Of T)
        For Each gyo As My日常業務_日誌_行 In pnl行.Controls
            gyo.Screen2Data()
            Dim d As T = DirectCast(gyo.mData, T)
            If TypeOf d Is Iデータ_複数行入力クラス Then
                DirectCast(d, Iデータ_複数行入力クラス).表示用ソート番号 = rtn.Count + 1
            End If
            rtn.Add(d)
        Next
        Return rtn.ToArray
    End Function

    ''' <summary>Moves the selected row one place up or down; nothing happens at either end.</summary>
    Public Sub 上下移動(ByVal sender As Object, ByVal e As EventArgs, ByVal is上移動 As Boolean)
        If m選択行 Is Nothing Then Exit Sub
        Dim n As Integer = pnl行.Controls.GetChildIndex(m選択行)
        If is上移動 Then
            If n <= 0 Then Exit Sub
            pnl行.Controls.SetChildIndex(m選択行, n - 1)
        Else
            If n >= pnl行.Controls.Count - 1 Then Exit Sub
            pnl行.Controls.SetChildIndex(m選択行, n + 1)
        End If
        m選択行.IsUpdate = True
        pnl行.ScrollControlIntoView(m選択行)
    End Sub

    ''' <summary>Appends a blank row; the template item combo shows only in template mode.</summary>
    Private Function 行追加() As My日常業務_日誌_行
        Dim gyo As New My日常業務_日誌_行
        gyo.Isひな型表示 = mBrivariaModule.mIs日誌_ひな型作成モード
        gyo.Width = pnl行.ClientSize.Width - SystemInformation.VerticalScrollBarWidth - gyo.Margin.Horizontal
        AddClickHandler(gyo, gyo)
        pnl行.Controls.Add(gyo)
        Return gyo
    End Function

    ''' <summary>A click anywhere in a row selects it.</summary>
    Private Sub AddClickHandler(ByVal gyo As My日常業務_日誌_行, ByVal ctl As Control)
        AddHandler ctl.Click, Sub(sender As Object, e As EventArgs) 選択行 = gyo
        AddHandler ctl.Enter, Sub(sender As Object, e As EventArgs) 選択行 = gyo
        For Each child As Control In ctl.Controls
            AddClickHandler(gyo, child)
        Next
    End Sub

    Private Sub btn行追加_Click(sender As Object, e As EventArgs) Handles btn行追加.Click
        Dim gyo As My日常業務_日誌_行 = 行追加()
        gyo.IsUpdate = True
        選択行 = gyo
        pnl行.ScrollControlIntoView(gyo)
    End Sub

    ''' <summary>Removes the selected row; its record goes to 削除行データ.</summary>
    Private Sub btn行削除_Click(sender As Object, e As EventArgs) Handles btn行削除.Click
        If m選択行 Is Nothing Then Exit Sub
        Dim gyo As My日常業務_日誌_行 = m選択行
        選択行 = Nothing
        m削除行データ.Add(gyo.mData)
        pnl行.Controls.Remove(gyo)
        gyo.Dispose()
    End Sub

    Private Sub btn上移動_Click(sender As Object, e As EventArgs) Handles btn上移動.Click
        上下移動(sender, e, True)
    End Sub

    Private Sub btn下移動_Click(sender As Object, e As EventArgs) Handles btn下移動.Click
        上下移動(sender, e, False)
    End Sub

End Class
