' Presents a day of half-hour activity texts held in Items through a fixed column of history combo
' boxes in a panel, scrolled by an external scrollbar. The constructor takes the first combo and
' clones it into the remaining rows. refreshControl copies Items into the rows, starting at the
' slot for the top hour the host reports through _MyNeedViewTop時間. Edits flow back into Items and
' out through _MyValueChanged. BeginUpdate and EndUpdate bracket bulk loading, and focus handlers
' remember the focused time slot so a scroll can restore it.
Option Explicit On

Imports FirstCareV5
Imports FCLib

Public Class c計画書_活動状況リスト
    Public Event _MyValueChanged(sender As c計画書_活動状況リスト, idx As Integer, changedData As String)

    Public Event _MyListVScrollChange(ByVal sender As Object, ByVal topListIndex As Integer)
    ''' <summary>
    ''' The handler fills the argument with the hour shown in the top row; every row-to-slot mapping
    ''' here starts from it, and it stays 0 if no handler sets it.
    ''' </summary>
    Public Event _MyNeedViewTop時間(ByRef oTop時間_60分単位 As Integer)
    ''' <summary>
    ''' Declared with indexes 0 to 48; BeginUpdate resizes it to 48 slots, 0 to 47, one per half
    ''' hour.
    ''' </summary>
    Public Items(48) As String


    ''' <summary>
    ''' Accepts -1 through Items.Length - 1 and silently ignores other values; it is only stored,
    ''' and nothing here selects a row with it.
    ''' </summary>
    Public Property ListIndex As Integer
        Set(ByVal value As Integer)
            If mListIndex = value Then Exit Property
            If -1 <= value AndAlso value < Items.Length Then
            Else
                Exit Property
            End If
            mListIndex = value
        End Set
        Get
            Return mListIndex
        End Get
    End Property
    Private mListIndex As Integer = -1
    Private mContainer As Panel
    Private WithEvents mScrl As VScrollBar
    Private mBefore_Scrl_Value As Integer = 0

    Private WithEvents hist活動状況30分 As MyHistoryCombo
    Private hist活動状況30分コントロールリスト As New List(Of MyHistoryCombo)
    Private mIs活動状況コントロール移動中 As Boolean = False

    Private mTopIdxOf活動状況コントロール As Integer = -1
    ''' <summary>
    ''' Its offset from midnight is the time of the focused row; LostFocus sets it two days ahead so
    ''' that no row matches.
    ''' </summary>
    Private mフォーカス時_活動状況コントロール時間_30分単位 As Date
    Private m行数 As Integer = 24
    Private m行の高さ As Integer = 17
    Private m背景色 As Color = Color.FromArgb(249, 253, 255)
    Private m選択色 As Color = Color.FromArgb(245, 235, 235)


    Public Sub New(panelBase As Panel, scrlBase As VScrollBar, hist活動状況 As MyHistoryCombo)
        mContainer = panelBase
        Me.mScrl = scrlBase
        Me.hist活動状況30分コントロールリスト.Add(hist活動状況)

        initControls()
    End Sub

    Private Sub initControls()
        mContainer.Height = Me.m行の高さ * Me.m行数
        Dim ctl As Control = hist活動状況30分コントロールリスト(0)
        ctl.BackColor = m背景色
        AddHandler hist活動状況30分コントロールリスト(0)._MyTextChanged, AddressOf Event_TextChanged

        Dim str履歴() As String = hist活動状況30分コントロールリスト(0)._Myデータ読込み("")

        ' Drops the last character of the first combo's name, so new rows are named stem & 2 to
        ' stem & 24. Event_TextChanged reads the row back from this suffix, so the first name must
        ' end in 1 for row 0 to map correctly.
        Dim stemName = Mid(ctl.Name, 1, Len(ctl.Name) - 1)
        Dim addTop As Integer = Me.m行の高さ
        For i2 As Integer = 2 To Me.m行数
            ctl = createControls(New MyHistoryCombo, stemName & i2, ctl.Left, ctl.Top + addTop + 0, ctl.Width, ctl.Height)
            hist活動状況30分コントロールリスト.Add(ctl)
        Next

        For i3 As Integer = 0 To hist活動状況30分コントロールリスト.Count - 1
            ctl = hist活動状況30分コントロールリスト(i3)
            ctl.Font = hist活動状況30分コントロールリスト(0).Font
            ' Focus handlers go on the inner ComboBox1 of every row, the first included, so the
            ' focused slot is always tracked.
            AddHandler DirectCast(ctl, MyHistoryCombo).ComboBox1.GotFocus, AddressOf s_活動状況コントロールGetFocus_EventHandler
            AddHandler DirectCast(ctl, MyHistoryCombo).ComboBox1.LostFocus, AddressOf s_活動状況コントロールLostFocus_EventHandler
        Next
    End Sub

    ''' <summary>
    ''' The caller must pass a MyHistoryCombo, or the DirectCast fails; history settings are copied
    ''' from the first combo before the text event is hooked.
    ''' </summary>
    Private Function createControls(ctl As Control, name As String, left As Integer,
                                    top As Integer, width As Integer, height As Integer) As Control
        Dim box As MyHistoryCombo = DirectCast(ctl, MyHistoryCombo)
        mContainer.Controls.Add(ctl)
        box.Name = name

        box.Left = left
        box.Top = top
        box.Width = width
        box.Height = height
        box.BringToFront()
        box.BackColor = hist活動状況30分コントロールリスト(0).BackColor
        box._Myヒストリ項目名 = hist活動状況30分コントロールリスト(0)._Myヒストリ項目名
        box._MyMax漢字文字数 = hist活動状況30分コントロールリスト(0)._MyMax漢字文字数
        box._Myかな漢字モード = hist活動状況30分コントロールリスト(0)._Myかな漢字モード

        box._Myデータ読込み("")
        AddHandler box._MyTextChanged, AddressOf Event_TextChanged

        box = Nothing
        Return ctl
    End Function

    Private mIsNoInvalidateFlag As Boolean = False
    Private Sub VScrollBar1_ValueChanged(sender As Object, e As EventArgs) Handles mScrl.ValueChanged
        ' During BeginUpdate a scroll only redraws, with no snapping, events or focus moves.
        If mIsNoInvalidateFlag Then
            refreshControl()
            Return
        End If

        ' Keeps the value even so the top row falls on a whole hour: 2 to 3 becomes 4, and 4 to 3
        ' becomes 2. The assignment re-enters this handler, which then sees an even value.
        If Me.mScrl.Value <> 0 And Me.mScrl.Value Mod 2 = 1 Then
            If Me.mScrl.Value > mBefore_Scrl_Value Then
                Me.mScrl.Value += 1
            Else
                Me.mScrl.Value -= 1
            End If
        End If
        mBefore_Scrl_Value = Me.mScrl.Value
        RaiseEvent _MyListVScrollChange(sender, Me.mScrl.Value)
        refreshControl()

        Dim top時間_60分単位 As Integer = 0
        RaiseEvent _MyNeedViewTop時間(top時間_60分単位)
        ' Row of the remembered focus time under the new top hour: focus at 10:30 with top hour 8
        ' gives (630 - 480) / 30 = 5.
        Dim fromTopとのListIdx As Integer = CInt((DateDiff(DateInterval.Minute, DateJp.CDate("0:00"), Me.mフォーカス時_活動状況コントロール時間_30分単位) - top時間_60分単位 * 60) / 30)
        ' The flag keeps the focus handlers from overwriting the remembered time during this
        ' programmatic move; a slot out of view, or the lost-focus sentinel, sends focus to the
        ' scrollbar.
        If 0 <= fromTopとのListIdx AndAlso fromTopとのListIdx < Me.hist活動状況30分コントロールリスト.Count Then
            mIs活動状況コントロール移動中 = True
            hist活動状況30分コントロールリスト(fromTopとのListIdx).ComboBox1.Focus()
            mIs活動状況コントロール移動中 = False
        Else
            mIs活動状況コントロール移動中 = True
            mScrl.Focus()
            mIs活動状況コントロール移動中 = False
        End If
    End Sub

    Public Sub SetVScroll_TopIndex(topIndex As Integer)
        mScrl.Value = topIndex
    End Sub

    Public Sub BeginUpdate()
        mIsNoInvalidateFlag = True

        ReDim Items(48 - 1)
        With mScrl
            .Minimum = 0
            .Value = 0
            ' With LargeChange 12 the highest reachable value is 35 - 12 + 1 = 24, and 24 plus the
            ' last row's 23 reaches slot 47.
            .Maximum = 35
            .SmallChange = 2
            .LargeChange = 12
        End With
    End Sub

    Public Sub EndUpdate()
        mIsNoInvalidateFlag = False
        refreshControl()
    End Sub

    Public Sub ClearLines()
        For iLine = 0 To Items.Length - 1
            Items(iLine) = ""
        Next
        refreshControl()
    End Sub

    Dim mIsDisableEvent As Boolean = False
    Private Sub refreshControl()
        Dim topListIndex As Integer
        For i = 0 To hist活動状況30分コントロールリスト.Count - 1
            topListIndex = 0
            RaiseEvent _MyNeedViewTop時間(topListIndex)
            ' Row i shows slot topHour * 2 + i; a row whose slot falls outside Items keeps its old
            ' text.
            topListIndex = topListIndex * 2 + i
            If 0 <= topListIndex AndAlso topListIndex < Me.Items.Length Then
                ' Stops Event_TextChanged from writing the row's own refresh back into Items or
                ' raising _MyValueChanged.
                mIsDisableEvent = True
                hist活動状況30分コントロールリスト(i)._Myデータ取得または設定 = Me.Items(topListIndex)
                hist活動状況30分コントロールリスト(i).Refresh()
                mIsDisableEvent = False
            End If
        Next
    End Sub

    Private Sub Event_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.mIsDisableEvent Then Return

        Dim ctl As Control = CType(sender, Control)
        Dim controlName As String = ctl.Parent.Name
        Dim idx As Integer = 0

        ' Reads the row from the end of the parent combo's name: two digits if both are numeric,
        ' else one, so suffix 12 gives row 11 and suffix 5 gives row 4.
        If fc.s文字関係.Is数値(Mid(controlName, Len(controlName) - 1), True, True) Then
            idx = fc.ToInt(Mid(controlName, Len(controlName) - 1), False) - 1
        Else
            idx = fc.ToInt(Mid(controlName, Len(controlName) - 0), False) - 1
        End If
        ' Here the top slot is the scrollbar value; this agrees with refreshControl only while the
        ' host's top hour is half of it.
        idx += Me.mScrl.Value
        If 0 <= idx And idx < Items.Length Then
        Else
            Return
        End If
        Items(idx) = CType(sender, ComboBox).Text

        RaiseEvent _MyValueChanged(Me, idx, Items(idx))
    End Sub

    ''' <summary>
    ''' Collects each distinct row text in row order, an empty one included, and saves each once
    ''' into the shared history through the first combo.
    ''' </summary>
    Public Sub ヒストリ保存()
        Dim his As New List(Of String)

        For Each histCom As MyHistoryCombo In hist活動状況30分コントロールリスト
            Dim isExist As Boolean = False
            For Each str As String In his
                If str = histCom._Myデータ取得または設定 Then isExist = True : Exit For
            Next
            If isExist Then Continue For
            his.Add(histCom._Myデータ取得または設定)
        Next
        For Each str As String In his
            hist活動状況30分コントロールリスト(0)._Myデータ保存(str)
        Next
    End Sub

    Public Sub 週間計画書データからのヒストリ保存(iHistoryData() As String)
        For Each str As String In iHistoryData
            If "" = str Then Continue For
            Me.hist活動状況30分コントロールリスト(0)._Myデータ保存(str)
        Next
    End Sub


    Private Sub s_活動状況コントロールGetFocus_EventHandler(sender As Object, e As EventArgs)
        If mIs活動状況コントロール移動中 Then Exit Sub

        Dim ctl As Control = CType(sender, Control)
        For i As Integer = 0 To Me.hist活動状況30分コントロールリスト.Count - 1
            If ctl.Equals(Me.hist活動状況30分コントロールリスト(i).ComboBox1) Then
                Dim Top時間_60分単位 As Integer = 0
                RaiseEvent _MyNeedViewTop時間(Top時間_60分単位)
                ' Stores top hour * 60 + row * 30 minutes after midnight, so row 3 under top hour
                ' 9 means 10:30.
                Me.mフォーカス時_活動状況コントロール時間_30分単位 = DateAdd(DateInterval.Minute, Top時間_60分単位 * 60 + i * 30, DateJp.CDate("0:00"))
                Exit For
            End If
        Next
    End Sub

    Private Sub s_活動状況コントロールLostFocus_EventHandler(sender As Object, e As EventArgs)
        If mIs活動状況コントロール移動中 Then Exit Sub

        Me.mフォーカス時_活動状況コントロール時間_30分単位 = DateAdd(DateInterval.Day, 2, DateJp.CDate("0:00"))
    End Sub
End Class
