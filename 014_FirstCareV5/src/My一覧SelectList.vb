Imports FCLib

''' <summary>
''' The list of the list screens: MyGradSelectList1 shows the rows (c一覧ComboData) and this control
''' adds a check box per visible row at _CheckBox_X (made by _CreateCheckBox, hidden with
''' _Myチェックボックスを非表示にする). Items / List are the rows; Refresh shows them.
''' </summary>
Public Class My一覧SelectList
    Inherits System.Windows.Forms.UserControl

    Public Event _MyListClicking(ByVal sender As MyButton, ByRef isCancel As Boolean, ByRef obj As c一覧ComboData)
    Public Event _MyListClick(ByVal Index As Integer, ByRef obj As c一覧ComboData)
    Public Event _MyListDoubleClick(ByVal Index As Integer, ByRef obj As c一覧ComboData)
    Public Event _MyCheckBoxClick(ByVal Index As Integer, ByRef obj As c一覧ComboData)
    Public Event _MyPainting(ByVal sender As MyButton, ByVal g As System.Drawing.Graphics, ByVal Status As en.ボタン_表示状態, ByRef cd As cComboData, ByRef IsNoDisp As Boolean, ByRef g3dList As Microsoft.VisualBasic.Collection)

    Friend WithEvents MyGradSelectList1 As New MyGradSelectList
    Private mList As New List(Of c一覧ComboData)
    Private ReadOnly mCheckBoxes As New List(Of CheckBox)
    Private mIsCheckBoxHidden As Boolean
    Private mIsRefreshing As Boolean

    Public Sub New()
        MyGradSelectList1.Dock = DockStyle.Fill
        Controls.Add(MyGradSelectList1)
    End Sub

    ''' <summary>The rows (Nothing from the designer leaves an empty list).</summary>
    Public Property List() As List(Of c一覧ComboData)
        Get
            Return mList
        End Get
        Set(ByVal value As List(Of c一覧ComboData))
            mList = If(value, New List(Of c一覧ComboData))
        End Set
    End Property

    Public ReadOnly Property Items() As List(Of c一覧ComboData)
        Get
            Return mList
        End Get
    End Property

    Public Property ListIndex() As Integer
        Get
            Return MyGradSelectList1.ListIndex
        End Get
        Set(ByVal value As Integer)
            MyGradSelectList1.ListIndex = value
        End Set
    End Property

    Public Property _My行頭Index() As Integer
        Get
            Return MyGradSelectList1._My行頭Index
        End Get
        Set(ByVal value As Integer)
            MyGradSelectList1._My行頭Index = value
        End Set
    End Property

    ''' <summary>The absolute index of the row being painted (during _MyPainting).</summary>
    Public ReadOnly Property _My表示_絶対行Index() As Integer
        Get
            Return m表示行Index
        End Get
    End Property
    Private m表示行Index As Integer = -1

    ''' <summary>When True, ticking a row's check box also makes it the selected row.</summary>
    Public Property Isチェックされたら選択行とみなす As Boolean
    Public Property _CheckBox_X As Integer
    Public Property _Button_X As Integer

    Public Property _Myチェックボックスを非表示にする() As Boolean
        Get
            Return mIsCheckBoxHidden
        End Get
        Set(ByVal value As Boolean)
            mIsCheckBoxHidden = value
            For Each c As CheckBox In mCheckBoxes
                c.Visible = Not value
            Next
        End Set
    End Property

    ''' <summary>Removes every row and shows the empty list.</summary>
    Public Sub ListClear()
        mList.Clear()
        Refresh()
    End Sub

    ''' <summary>Replaces the row at index and shows it.</summary>
    Public Sub ListUpd(ByVal item As c一覧ComboData, ByVal index As Integer)
        If index < 0 OrElse index >= mList.Count Then Exit Sub
        mList(index) = item
        Refresh()
    End Sub

    ''' <summary>Puts a check box on each visible row at _CheckBox_X.</summary>
    Public Sub _CreateCheckBox()
        For Each c As CheckBox In mCheckBoxes
            MyGradSelectList1.Panel1.Controls.Remove(c)
            c.Dispose()
        Next
        mCheckBoxes.Clear()
        Dim rowH As Integer = MyGradSelectList1._My行の高さ + MyGradSelectList1._My行間
        For row As Integer = 0 To MyGradSelectList1._My行数 - 1
            Dim c As New CheckBox
            c.AutoSize = False
            c.Size = New Size(16, Math.Max(12, MyGradSelectList1._My行の高さ))
            c.Location = New Point(_CheckBox_X, row * rowH + 1)
            c.Tag = row
            c.Visible = Not mIsCheckBoxHidden
            AddHandler c.Click, AddressOf CheckBox_Click
            mCheckBoxes.Add(c)
            MyGradSelectList1.Panel1.Controls.Add(c)
            c.BringToFront()
        Next
        Refresh()
    End Sub

    Private Sub CheckBox_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim index As Integer = MyGradSelectList1._My行頭Index + CInt(DirectCast(sender, CheckBox).Tag)
        If index < 0 OrElse index >= mList.Count Then Exit Sub
        Dim item As c一覧ComboData = mList(index)
        item.IsChecked = DirectCast(sender, CheckBox).Checked
        If Isチェックされたら選択行とみなす AndAlso item.IsChecked Then MyGradSelectList1.ListIndex = index
        RaiseEvent _MyCheckBoxClick(index, item)
        mList(index) = item
        Refresh()
    End Sub

    ''' <summary>Shows the rows, and each visible row's check.</summary>
    Public Overrides Sub Refresh()
        If mIsRefreshing Then Exit Sub
        mIsRefreshing = True
        Try
            Dim top As Integer = MyGradSelectList1._My行頭Index
            Dim index As Integer = MyGradSelectList1.ListIndex
            MyGradSelectList1.BeginUpdate()
            MyGradSelectList1.List.Clear()
            For Each item As c一覧ComboData In mList
                MyGradSelectList1.List.Add(item)
            Next
            MyGradSelectList1.EndUpadte()
            If top >= 0 AndAlso top < mList.Count Then MyGradSelectList1._My行頭Index = top
            MyGradSelectList1.Refresh()
            For Each c As CheckBox In mCheckBoxes
                Dim i As Integer = Math.Max(0, MyGradSelectList1._My行頭Index) + CInt(c.Tag)
                c.Enabled = i < mList.Count
                c.Checked = i < mList.Count AndAlso mList(i).IsChecked
            Next
            MyBase.Refresh()
        Finally
            mIsRefreshing = False
        End Try
    End Sub

    Private Sub MyGradSelectList1__MyListClicking(ByVal sender As MyButton, ByRef isCancel As Boolean, ByRef obj As cComboData) Handles MyGradSelectList1._MyListClicking
        Dim item As c一覧ComboData = TryCast(obj, c一覧ComboData)
        RaiseEvent _MyListClicking(sender, isCancel, item)
    End Sub

    Private Sub MyGradSelectList1__MyListClick(ByVal Index As Integer, ByRef obj As cComboData) Handles MyGradSelectList1._MyListClick
        Dim item As c一覧ComboData = TryCast(obj, c一覧ComboData)
        RaiseEvent _MyListClick(Index, item)
    End Sub

    Private Sub MyGradSelectList1__MyListDoubleClick(ByVal Index As Integer, ByRef obj As cComboData) Handles MyGradSelectList1._MyListDoubleClick
        Dim item As c一覧ComboData = TryCast(obj, c一覧ComboData)
        RaiseEvent _MyListDoubleClick(Index, item)
    End Sub

    Private Sub MyGradSelectList1__MyPainting(ByVal sender As MyButton, ByVal g As Graphics, ByVal Status As en.ボタン_表示状態, ByRef cd As cComboData, ByRef IsNoDisp As Boolean, ByRef g3dList As Microsoft.VisualBasic.Collection) Handles MyGradSelectList1._MyPainting
        m表示行Index = mList.IndexOf(TryCast(cd, c一覧ComboData))
        RaiseEvent _MyPainting(sender, g, Status, cd, IsNoDisp, g3dList)
    End Sub

    Private Sub MyGradSelectList1__MyListVScrollChange(ByVal sender As Object, ByVal topListIndex As Integer) Handles MyGradSelectList1._MyListVScrollChange
        Refresh()
    End Sub

End Class
