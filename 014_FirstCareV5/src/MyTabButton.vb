''' <summary>
''' Wraps one picture button, MyPicButton1, as a tab. Its clicking, click and context-menu events
''' are raised again to the owner. Its painting event is answered by copying an image from one of
''' several hidden picture boxes into the inner button's picture. The tooltip and selected-state
''' properties pass straight through to the inner button. The ignore-click flag both disables the
''' inner button and changes what the disabled state paints.
''' </summary>
Public Class MyTabButton
    Public Event _MyClicking(ByVal sender As Object, ByRef isCancel As Boolean)
    Public Event _MyClick As System.EventHandler
    Public Event _MyShowContextMenu(ByVal sender As Object, ByVal x As Integer, ByVal y As Integer)

    Private oldToolTip As String = ""
    Private mToolTip As String = ""
    Private mIsIgnoreClick As Boolean = False

    Public Property _MyToolTip() As String
        Get
            Return mToolTip
        End Get
        Set(ByVal Value As String)
            ' Only a changed text is pushed to the inner button, while the field is stored either
            ' way.
            If mToolTip <> Value Then
                Me.MyPicButton1._Myツールチップ = Value
            End If
            mToolTip = Value
        End Set
    End Property

    Public Property _MyIs選択済みのためクリック無視() As Boolean
        Get
            Return mIsIgnoreClick
        End Get
        Set(ByVal Value As Boolean)
            mIsIgnoreClick = Value

            ' Disabling the inner button is what blocks clicks; the repaint then arrives as the
            ' DISABLED status, which the painting handler draws with the selected image while this
            ' flag is set.
            Me.MyPicButton1.Enabled = Not Value
            Me.MyPicButton1.Refresh()
        End Set
    End Property

    Private Sub MyPicButton1_MyClicking(ByVal sender As Object, ByRef isCancel As Boolean) Handles MyPicButton1._MyClicking
        ' isCancel is ByRef, so a handler that sets it to True hands the cancel back to the inner
        ' button.
        RaiseEvent _MyClicking(Me, isCancel)
    End Sub

    Private Sub MyPicButton1_MyClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyPicButton1._MyClick
        RaiseEvent _MyClick(Me, e)
    End Sub

    Private Sub MyPicButton1_MyPainting(ByVal sender As Object, ByVal Status As FCLib.en.ボタン_表示状態) Handles MyPicButton1._MyPainting
        Dim myPicButton As MyPicButton = CType(sender, MyPicButton)

        Dim pic As PictureBox = myPicButton.picCur
        If Status = FCLib.en.ボタン_表示状態.FOREGROUND Then
            Exit Sub
        End If

        pic.Left = 0
        pic.Top = 0
        ' Every status except FOREGROUND resizes the picture to the normal image's size, including
        ' a status that none of the branches below matches, which then keeps its previous image.
        pic.Width = Me.picNormal.Image.Width
        pic.Height = Me.picNormal.Image.Height
        If Status = FCLib.en.ボタン_表示状態.NORMAL Then
            pic.Image = Me.picNormal.Image
        ElseIf Status = FCLib.en.ボタン_表示状態.CLICK Then
            pic.Image = Me.picClicked.Image
            pic.Refresh()
        ElseIf Status = FCLib.en.ボタン_表示状態.SELECT1 Then
            pic.Image = Me.picSelected.Image
        ElseIf Status = FCLib.en.ボタン_表示状態.SELECT2 Then
            pic.Image = Me.picFocus.Image
        ElseIf Status = FCLib.en.ボタン_表示状態.DISABLED Then
            If mIsIgnoreClick Then
                pic.Image = Me.picSelected.Image
            Else
                pic.Image = Me.picDisabled.Image
            End If
        End If
    End Sub

    Public Property _MyIs選択状態() As Boolean
        Get
            Return Me.MyPicButton1._MyIs選択状態
        End Get
        Set(ByVal Value As Boolean)
            Me.MyPicButton1._MyIs選択状態 = Value
        End Set
    End Property

    Public Overloads Sub Refresh()
        Me.MyPicButton1.Tag = Me.Name
        Me.MyPicButton1.Refresh()
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub MyPicButton1__MyShowContextMenu(sender As Object, x As Integer, y As Integer) Handles MyPicButton1._MyShowContextMenu
        ' Unlike the click events, this passes on the inner button as sender, not this control.
        RaiseEvent _MyShowContextMenu(sender, x, y)
    End Sub
End Class
