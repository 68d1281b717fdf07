''' <summary>
''' Base of the row-block panels of the preventive plan screens (サービス評価表, 支援計画表): a title
''' band over 画面_Pnl追加行, whose row controls (IMultiRowControl) stand top to bottom in the order
''' of the data rows. The panel grows with its rows, so the form's panel around it does the scrolling.
''' Clicking or entering a row selects that row and the panel (Selected) and raises Click; any edit,
''' added, removed or moved row raises TextChanged. Removed rows are kept in 削除行データ for the save.
''' Written from the two screens that use it (c予防計画書_サービス評価表, c予防計画書_支援計画表).
''' </summary>
Public MustInherit Class My予防計画書_行パネル_基本
    Inherits UserControl

    Private lblタイトル As New Label With {.Dock = DockStyle.Top, .Height = 22, .TextAlign = ContentAlignment.MiddleLeft, .BackColor = Color.LightSteelBlue}
    Private mPnl追加行 As New Panel With {.Location = New Point(0, 22), .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right}
    Private m選択行 As Control
    Private mSelected As Boolean
    Private m削除行データ As New List(Of cデータ_基本)

    ''' <summary>A new, empty row control of this panel (its data is a new data row).</summary>
    Protected MustOverride Function Create行() As IMultiRowControl

    Public Sub New()
        mPnl追加行.Width = Me.Width
        Controls.Add(mPnl追加行)
        Controls.Add(lblタイトル)
        AddHandler lblタイトル.Click, Sub(s, e)
                                       Selected = True
                                       OnClick(e)
                                   End Sub
        行Layout()
    End Sub

    ''' <summary>The title shown in the band over the rows.</summary>
    Public Property タイトル As String
        Get
            Return lblタイトル.Text
        End Get
        Set(value As String)
            lblタイトル.Text = value
        End Set
    End Property

    ''' <summary>The container of the row controls, in data order.</summary>
    Public ReadOnly Property 画面_Pnl追加行 As Panel
        Get
            Return mPnl追加行
        End Get
    End Property

    ''' <summary>The current row (the one the row buttons act on); Nothing when none.</summary>
    Public Property 選択行 As Control
        Get
            Return m選択行
        End Get
        Set(value As Control)
            If m選択行 IsNot Nothing AndAlso TypeOf m選択行 Is IMultiRowControl Then CType(m選択行, IMultiRowControl).IsSelected = False
            m選択行 = value
            If m選択行 IsNot Nothing AndAlso TypeOf m選択行 Is IMultiRowControl Then CType(m選択行, IMultiRowControl).IsSelected = True
        End Set
    End Property

    ''' <summary>Whether this panel is the one the screen's row buttons act on (shown by the title band).</summary>
    Public Property Selected As Boolean
        Get
            Return mSelected
        End Get
        Set(value As Boolean)
            mSelected = value
            lblタイトル.BackColor = If(value, Color.SteelBlue, Color.LightSteelBlue)
            lblタイトル.ForeColor = If(value, Color.White, Color.Black)
        End Set
    End Property

    ''' <summary>Data of the rows removed since the last load; the save deletes the stored ones.</summary>
    Public Property 削除行データ As List(Of cデータ_基本)
        Get
            Return m削除行データ
        End Get
        Set(value As List(Of cデータ_基本))
            m削除行データ = value
        End Set
    End Property

    ''' <summary>Removes every row and forgets the removed ones.</summary>
    Public Sub 行ClearData()
        選択行 = Nothing
        For Each c As Control In mPnl追加行.Controls.Cast(Of Control).ToArray
            mPnl追加行.Controls.Remove(c)
            c.Dispose()
        Next
        m削除行データ = New List(Of cデータ_基本)
        行Layout()
    End Sub

    ''' <summary>
    ''' Shows one row per data row, in the array's order. With is追加 False the rows shown before
    ''' (and the removed ones) are dropped first; with True the rows are added after them.
    ''' </summary>
    Public Sub 行Data2Screen(ByVal rows() As cデータ_基本, ByVal is追加 As Boolean)
        If Not is追加 Then 行ClearData()
        If rows Is Nothing Then Exit Sub
        mPnl追加行.SuspendLayout()
        For Each d As cデータ_基本 In rows
            If d Is Nothing Then Continue For
            Dim r As IMultiRowControl = 行作成()
            r.GetDataClass = d
            r.Data2Screen()
            mPnl追加行.Controls.Add(r.myControl)
        Next
        mPnl追加行.ResumeLayout()
        行Layout()
    End Sub

    ''' <summary>
    ''' The rows' data in screen order; each row's 表示用ソート番号 becomes its position (1, 2, ...).
    ''' </summary>
    Public Function 行Screen2Data(Of T As cデータ_基本)() As T()
        Dim list As New List(Of T)
        For Each c As Control In mPnl追加行.Controls
            Dim r As IMultiRowControl = TryCast(c, IMultiRowControl)
            If r Is Nothing Then Continue For
            r.Screen2Data()
            Dim d As T = DirectCast(r.GetDataClass, T)
            If TypeOf d Is Iデータ_複数行入力クラス Then CType(d, Iデータ_複数行入力クラス).表示用ソート番号 = list.Count + 1
            list.Add(d)
        Next
        Return list.ToArray
    End Function

    ''' <summary>Adds an empty row after the current row (at the end when none) and makes it current.</summary>
    Public Sub 行追加(ByVal sender As Object, ByVal e As EventArgs)
        Dim r As IMultiRowControl = 行作成()
        r.Data2Screen()
        Dim index As Integer = mPnl追加行.Controls.Count
        If m選択行 IsNot Nothing AndAlso mPnl追加行.Controls.Contains(m選択行) Then index = mPnl追加行.Controls.GetChildIndex(m選択行) + 1
        mPnl追加行.Controls.Add(r.myControl)
        mPnl追加行.Controls.SetChildIndex(r.myControl, index)
        選択行 = r.myControl
        行Layout()
        OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Removes the current row (keeping its data in 削除行データ); the row that takes its place, or
    ''' the one before it, becomes current.
    ''' </summary>
    Public Sub 行削除(ByVal sender As Object, ByVal e As EventArgs)
        If m選択行 Is Nothing OrElse Not mPnl追加行.Controls.Contains(m選択行) Then Exit Sub
        Dim index As Integer = mPnl追加行.Controls.GetChildIndex(m選択行)
        Dim r As IMultiRowControl = TryCast(m選択行, IMultiRowControl)
        If r IsNot Nothing AndAlso r.GetDataClass IsNot Nothing Then
            If m削除行データ Is Nothing Then m削除行データ = New List(Of cデータ_基本)
            m削除行データ.Add(r.GetDataClass)
        End If
        Dim removed As Control = m選択行
        選択行 = Nothing
        mPnl追加行.Controls.Remove(removed)
        removed.Dispose()
        If mPnl追加行.Controls.Count > 0 Then 選択行 = mPnl追加行.Controls(Math.Min(index, mPnl追加行.Controls.Count - 1))
        行Layout()
        OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>Moves the current row one place up (isUp) or down; nothing at either end.</summary>
    Public Sub 上下移動(ByVal sender As Object, ByVal e As EventArgs, ByVal isUp As Boolean)
        If m選択行 Is Nothing OrElse Not mPnl追加行.Controls.Contains(m選択行) Then Exit Sub
        Dim index As Integer = mPnl追加行.Controls.GetChildIndex(m選択行)
        Dim newIndex As Integer = If(isUp, index - 1, index + 1)
        If newIndex < 0 OrElse newIndex >= mPnl追加行.Controls.Count Then Exit Sub
        mPnl追加行.Controls.SetChildIndex(m選択行, newIndex)
        行Layout()
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Function 行作成() As IMultiRowControl
        Dim r As IMultiRowControl = Create行()
        AddHandler r.Click, Sub(s, e) 行選択(r)
        AddHandler r.Enter, Sub(s, e) 行選択(r)
        AddHandler r.TextChanged, Sub(s, e) OnTextChanged(EventArgs.Empty)
        AddHandler r.myControl.SizeChanged, Sub(s, e) 行Layout()
        Return r
    End Function

    Private Sub 行選択(ByVal r As IMultiRowControl)
        If m選択行 IsNot r.myControl Then 選択行 = r.myControl
        Selected = True
        OnClick(EventArgs.Empty)
    End Sub

    ''' <summary>Stacks the rows in order at the panel's width and fits the panel's height to them.</summary>
    Private Sub 行Layout()
        Dim y As Integer = 0
        For Each c As Control In mPnl追加行.Controls
            c.SetBounds(0, y, mPnl追加行.Width, c.Height)
            y += c.Height
        Next
        mPnl追加行.Height = Math.Max(y, 20)
        Me.Height = lblタイトル.Height + mPnl追加行.Height
    End Sub

    Protected Overrides Sub OnResize(e As EventArgs)
        MyBase.OnResize(e)
        If mPnl追加行 Is Nothing Then Exit Sub
        mPnl追加行.Width = Me.ClientSize.Width
        For Each c As Control In mPnl追加行.Controls
            c.Width = mPnl追加行.Width
        Next
    End Sub
End Class
