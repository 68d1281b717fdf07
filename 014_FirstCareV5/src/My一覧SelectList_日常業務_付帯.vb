Imports FCLib

''' <summary>
''' The list of the daily-work 付帯 screens: My一覧SelectList1 shows the rows and a grid of buttons
''' (one per visible row and column, made by _CreateButton on the parent) lies beside them. When a
''' row is painted, _MyPost付帯サービスボタン_該当情報 asks the screen what its buttons show: "---" when
''' not set, ● (with the count above one) when set, disabled when the screen says so. A click raises
''' _MyButtonClick; the context menu (unless _MyIsポップアップメニューなし) offers the strings the screen
''' gives through _My呼び出し元からポップアップメニュー文字列の取得 and raises _MyポップアップメニューClicking /
''' _MyポップアップメニューClick for the chosen one.
''' </summary>
Public Class My一覧SelectList_日常業務_付帯
    Inherits System.Windows.Forms.UserControl

    Public Event _MyButtonClick(ByVal sender As MyButton, ByVal データ絶対位置_Index As Integer, ByVal cd As cComboData, ByVal カラムIndex As Integer)
    Public Event _MyPost付帯サービスボタン_該当情報(ByVal sender As MyButton, ByVal 行Idx As Integer, ByVal 列Idx As Integer, ByRef is該当 As Boolean, ByRef is無効 As Boolean, ByRef o個数 As Integer, ByRef oキャプション文字列 As String, ByRef oツールチップ文字列 As String)
    Public Event _My呼び出し元からポップアップメニュー文字列の取得(ByRef oポップアップメニュー文字列List() As String, ByVal i列番号 As Integer)
    Public Event _MyポップアップメニューClicking(ByVal sender As MyButton, ByVal menuText As String, ByVal itemsIdx As Integer, ByVal cd As cComboData, ByVal column As Integer, ByRef isCancel As Boolean)
    Public Event _MyポップアップメニューClick(ByVal sender As MyButton, ByVal menuText As String, ByVal itemsIdx As Integer, ByVal cd As cComboData, ByVal column As Integer)

    Private Const 未設定_文字列 As String = "---"

    Friend WithEvents My一覧SelectList1 As New My一覧SelectList
    Private mButton_List(,) As MyButton
    Private WithEvents mMenu As New ContextMenuStrip
    Private mMenuButton As MyButton

    Public Property _MyIsポップアップメニューなし As Boolean

    ''' <summary>False hides the buttons (screens that only list totals).</summary>
    Public Property _MyIs付帯_ボタン_表示 As Boolean = True

    Public Sub New()
        My一覧SelectList1.Dock = DockStyle.Fill
        Controls.Add(My一覧SelectList1)
        AddHandler My一覧SelectList1.MyGradSelectList1._MyListVScrollChange, AddressOf My一覧SelectList1_Scroll
    End Sub

    ''' <summary>
    ''' One button per visible row and column, placed on the parent from (X座標, Y座標) one pixel
    ''' apart; the parent must be set before this is called.
    ''' </summary>
    Public Sub _CreateButton(ByVal 一行当りのボタン数 As Integer, ByVal X座標 As Integer, ByVal Y座標 As Integer, ByVal ボタン幅 As Integer)
        Dim grid As MyGradSelectList = My一覧SelectList1.MyGradSelectList1
        ReDim mButton_List(grid._My行数 - 1, 一行当りのボタン数 - 1)
        For y As Integer = 0 To grid._My行数 - 1
            Dim x As Integer = X座標
            For j As Integer = 0 To 一行当りのボタン数 - 1
                Dim b As New MyButton
                mButton_List(y, j) = b
                With b
                    .Font = New Font("ＭＳ ゴシック", 8, FontStyle.Regular)
                    .Left = x
                    .Width = ボタン幅
                    .Height = 17
                    .Top = Y座標 + (grid._My行の高さ + grid._My行間) * y + 1
                    .Visible = False
                    ._My文字列 = 未設定_文字列
                    AddHandler ._MyClick, AddressOf Button_Click
                    AddHandler ._MyShowContextMenu, AddressOf Button_ShowContextMenu
                End With
                Me.Parent.Controls.Add(b)
                b.BringToFront()
                x += b.Width + 1
            Next
        Next
    End Sub

    Public Sub _ShowAllButton(ByVal isVisible As Boolean)
        If mButton_List Is Nothing Then Exit Sub
        For Each b As MyButton In mButton_List
            b.Visible = isVisible
            b.BringToFront()
        Next
    End Sub

    Public Sub Set付帯サービスボタン_該当(ByVal btn As MyButton, ByVal 個数 As Integer)
        btn._My文字列 = If(個数 > 1, "●" & 個数, "●")
        btn.Refresh()
    End Sub

    Public Sub Set付帯サービスボタン_未設定(ByVal btn As MyButton)
        btn._My文字列 = 未設定_文字列
        btn.Refresh()
    End Sub

    Public Overrides Sub Refresh()
        My一覧SelectList1.Refresh()
        MyBase.Refresh()
    End Sub

    ''' <summary>
    ''' A row being painted sets its buttons from what the screen answers for each column.
    ''' </summary>
    Private Sub My一覧SelectList1__MyPainting(ByVal sender As MyButton, ByVal g As Graphics, ByVal Status As en.ボタン_表示状態, ByRef cd As cComboData, ByRef IsNoDisp As Boolean, ByRef g3dList As Microsoft.VisualBasic.Collection) Handles My一覧SelectList1._MyPainting
        If mButton_List Is Nothing Then Exit Sub
        Dim 絶対行 As Integer = My一覧SelectList1._My表示_絶対行Index
        Dim 相対行 As Integer = 絶対行 - Math.Max(0, My一覧SelectList1.MyGradSelectList1._My行頭Index)
        If 絶対行 < 0 OrElse 相対行 < 0 OrElse 相対行 > UBound(mButton_List, 1) Then Exit Sub

        For 列 As Integer = 0 To UBound(mButton_List, 2)
            Dim b As MyButton = mButton_List(相対行, 列)
            Dim is該当 As Boolean, is無効 As Boolean, 個数 As Integer
            Dim caption As String = "", tip As String = ""
            RaiseEvent _MyPost付帯サービスボタン_該当情報(b, 絶対行, 列, is該当, is無効, 個数, caption, tip)
            If is該当 Then
                If "" <> caption Then
                    b._My文字列 = caption
                Else
                    Set付帯サービスボタン_該当(b, 個数)
                End If
            Else
                Set付帯サービスボタン_未設定(b)
            End If
            b.Enabled = Not is無効
            b._Myツールチップ = tip
            b.Visible = _MyIs付帯_ボタン_表示
        Next
    End Sub

    Private Sub My一覧SelectList1_Scroll(ByVal sender As Object, ByVal topListIndex As Integer)
        ' Rows scrolled past the end of the data keep no buttons; the repaint shows the rows' own.
        _ShowAllButton(False)
        My一覧SelectList1.Refresh()
    End Sub

    ''' <summary>The button's place gives the data row (head row + visible row) and the column.</summary>
    Private Function find(ByVal b As Object, ByRef 絶対行 As Integer, ByRef 列 As Integer) As Boolean
        If mButton_List Is Nothing Then Return False
        Dim 行先頭 As Integer = My一覧SelectList1.MyGradSelectList1._My行頭Index
        If 0 > 行先頭 OrElse 0 = My一覧SelectList1.List.Count Then Return False
        For y As Integer = 0 To UBound(mButton_List, 1)
            For x As Integer = 0 To UBound(mButton_List, 2)
                If b Is mButton_List(y, x) Then
                    If 行先頭 + y >= My一覧SelectList1.List.Count Then Return False
                    絶対行 = 行先頭 + y
                    列 = x
                    Return True
                End If
            Next
        Next
        Return False
    End Function

    ''' <summary>The row as the events hand it on: its text and key (the list keeps c一覧ComboData rows).</summary>
    Private Shared Function ToComboData(ByVal row As c一覧ComboData) As cComboData
        If row Is Nothing Then Return Nothing
        Return New cComboData(row.表示テキスト, row.内部キー)
    End Function

    Private Sub Button_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim 行 As Integer, 列 As Integer
        If Not find(sender, 行, 列) Then Exit Sub
        RaiseEvent _MyButtonClick(DirectCast(sender, MyButton), 行, ToComboData(My一覧SelectList1.List(行)), 列)
    End Sub

    Private Sub Button_ShowContextMenu(ByVal sender As MyButton, ByVal x As Integer, ByVal y As Integer)
        If _MyIsポップアップメニューなし Then Exit Sub
        Dim 行 As Integer, 列 As Integer
        If Not find(sender, 行, 列) Then Exit Sub
        Dim list() As String = Nothing
        RaiseEvent _My呼び出し元からポップアップメニュー文字列の取得(list, 列)
        If list Is Nothing OrElse list.Length = 0 Then Exit Sub
        mMenu.Items.Clear()
        For Each s As String In list
            mMenu.Items.Add(s)
        Next
        mMenuButton = sender
        mMenu.Show(sender, New Point(x, y))
    End Sub

    Private Sub mMenu_ItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs) Handles mMenu.ItemClicked
        Dim b As MyButton = mMenuButton
        Dim 行 As Integer, 列 As Integer
        If b Is Nothing OrElse Not find(b, 行, 列) Then Exit Sub
        Dim cd As cComboData = ToComboData(My一覧SelectList1.List(行))
        Dim isCancel As Boolean = False
        RaiseEvent _MyポップアップメニューClicking(b, e.ClickedItem.Text, 行, cd, 列, isCancel)
        If isCancel Then Exit Sub
        RaiseEvent _MyポップアップメニューClick(b, e.ClickedItem.Text, 行, cd, 列)
    End Sub

End Class
