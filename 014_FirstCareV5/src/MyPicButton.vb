' Written from MyTabButton (its only user): the picture button it wraps and the state images it swaps in _MyPainting.
''' <summary>
''' A button drawn as one picture (picCur). The owner chooses the picture for each state in _MyPainting:
''' NORMAL, SELECT2 while the mouse is over it, CLICK while pressed, SELECT1 when selected (_MyIs選択状態)
''' and DISABLED when disabled. A left click raises _MyClicking (which can cancel) and then _MyClick; a
''' right click raises _MyShowContextMenu.
''' </summary>
Public Class MyPicButton
    Inherits System.Windows.Forms.UserControl

    Public Event _MyClicking(ByVal sender As Object, ByRef isCancel As Boolean)
    Public Event _MyClick As System.EventHandler
    Public Event _MyPainting(ByVal sender As Object, ByVal Status As FCLib.en.ボタン_表示状態)
    Public Event _MyShowContextMenu(ByVal sender As Object, ByVal x As Integer, ByVal y As Integer)

    ''' <summary>The picture shown; the owner sets its image and bounds in _MyPainting.</summary>
    Public WithEvents picCur As New PictureBox
    Private ReadOnly mToolTip As New ToolTip
    Private mToolTipText As String = ""
    Private mIs選択状態 As Boolean
    Private mIsMouseOver As Boolean
    Private mIsMouseDown As Boolean

    Public Sub New()
        picCur.Location = New Point(0, 0)
        picCur.SizeMode = PictureBoxSizeMode.Normal
        Controls.Add(picCur)
    End Sub

    ''' <summary>The kind of button (kept for the designer; every kind clicks on mouse up here).</summary>
    Public Property _Myボタンタイプ As FCLib.en.ButtonType

    Public Property _Myツールチップ() As String
        Get
            Return mToolTipText
        End Get
        Set(ByVal value As String)
            mToolTipText = If(value, "")
            mToolTip.SetToolTip(picCur, mToolTipText)
        End Set
    End Property

    ''' <summary>Shows the selected picture while True.</summary>
    Public Property _MyIs選択状態() As Boolean
        Get
            Return mIs選択状態
        End Get
        Set(ByVal value As Boolean)
            mIs選択状態 = value
            Refresh()
        End Set
    End Property

    ''' <summary>Asks the owner for the picture of the current state and redraws.</summary>
    Public Overrides Sub Refresh()
        RaiseEvent _MyPainting(Me, Current状態())
        MyBase.Refresh()
    End Sub

    Private Function Current状態() As FCLib.en.ボタン_表示状態
        If Not Me.Enabled Then Return FCLib.en.ボタン_表示状態.DISABLED
        If mIsMouseDown Then Return FCLib.en.ボタン_表示状態.CLICK
        If mIs選択状態 Then Return FCLib.en.ボタン_表示状態.SELECT1
        If mIsMouseOver Then Return FCLib.en.ボタン_表示状態.SELECT2
        Return FCLib.en.ボタン_表示状態.NORMAL
    End Function

    Private Sub MyPicButton_EnabledChanged(sender As Object, e As EventArgs) Handles Me.EnabledChanged
        Refresh()
    End Sub

    Private Sub picCur_MouseEnter(sender As Object, e As EventArgs) Handles picCur.MouseEnter
        mIsMouseOver = True
        Refresh()
    End Sub

    Private Sub picCur_MouseLeave(sender As Object, e As EventArgs) Handles picCur.MouseLeave
        mIsMouseOver = False
        mIsMouseDown = False
        Refresh()
    End Sub

    Private Sub picCur_MouseDown(sender As Object, e As MouseEventArgs) Handles picCur.MouseDown
        If e.Button = MouseButtons.Right Then
            RaiseEvent _MyShowContextMenu(Me, e.X, e.Y)
        ElseIf e.Button = MouseButtons.Left Then
            mIsMouseDown = True
            Refresh()
        End If
    End Sub

    Private Sub picCur_MouseUp(sender As Object, e As MouseEventArgs) Handles picCur.MouseUp
        If e.Button <> MouseButtons.Left OrElse Not mIsMouseDown Then Exit Sub
        mIsMouseDown = False
        Refresh()
        Dim isCancel As Boolean = False
        RaiseEvent _MyClicking(Me, isCancel)
        If Not isCancel Then RaiseEvent _MyClick(Me, EventArgs.Empty)
    End Sub

End Class
