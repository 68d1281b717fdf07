''' <summary>
''' Shows a PictureBox-based button that swaps among five images (normal, focus, clicked, selected,
''' disabled) according to a display state, and raises its own events in place of the standard
''' Click. The mouse handlers drive that state. Hovering turns Normal into Focus, pressing gives
''' Clicked, and leaving reverts it. On release, _MyClicking may cancel; a top button then always
''' returns to Normal, while other buttons toggle Selected. Every state change through _Myボタン現在状態
''' runs showButton, which also accounts for the PictureBox's enabled flag and repaints. Images must
''' be assigned before Load, which sizes the control to the normal image.
''' </summary>
Public Class MyImageボタン
    Private mOldXY As Point

    Private mButtonType As FCLib.en.ButtonType
    Private mButtonStatus As FCLib.en.ボタン_表示状態 = CType(5, FCLib.en.ボタン_表示状態)
    Private mMy文字列 As String
    Private mImageNormal As Image
    Private mImageFocus As Image
    Private mImageSelected As Image
    Private mImageClicked As Image
    Private mImageDisabled As Image
    Private mToolTip As String

    Public Sub New()
        InitializeComponent()
        ' The MouseMove handler has no Handles clause, so this line is the only place it gets
        ' wired.
        AddHandler PictureBox1.MouseMove, AddressOf PictureBox1_MouseMove
    End Sub

#Region "イベント宣言"
    ''' <summary>
    ''' Raised on a valid left release, before the state changes. A handler that sets isCancel to
    ''' True suppresses _MyClick and, for non-top buttons, the Selected toggle.
    ''' </summary>
    Public Event _MyClicking( _
                                 ByVal sender As Object, _
                                 ByRef isCancel As Boolean)
    Public Event _MyClick As EventHandler
    ''' <summary>
    ''' Raised on a right-button press, with the coordinates relative to the picture box.
    ''' </summary>
    Public Event _MyShowContextMenu( _
                                 ByVal sender As Object, _
                                 ByVal x As Integer, _
                                 ByVal y As Integer)
    Public Event _MyFocus(ByVal sender As MyImageボタン)
    Public Event _MyLeave(ByVal sender As MyImageボタン)

#End Region

#Region "プロパティ設定"

    Public Property _Myボタンタイプ() As FCLib.en.ButtonType
        Get
            Return mButtonType
        End Get
        Set(ByVal value As FCLib.en.ButtonType)
            mButtonType = value
        End Set
    End Property
    ''' <summary>
    ''' The getter reads what is displayed rather than mButtonStatus: it returns True when the
    ''' current image equals the clicked or selected image. It returns False whenever any of the
    ''' three images is Nothing.
    ''' </summary>
    Public Property _MyIs選択状態() As Boolean
        Get
            If Me.PictureBox1.Image Is Nothing Then Return False
            If _Myイメージ_クリック Is Nothing Then Return False
            If _Myイメージ_選択 Is Nothing Then Return False
            Return Me.PictureBox1.Image.Equals(_Myイメージ_クリック) OrElse _
                   Me.PictureBox1.Image.Equals(_Myイメージ_選択)

        End Get
        Set(ByVal value As Boolean)
            ' The setter swaps the image directly without touching mButtonStatus, so a later
            ' showButton or Refresh restores the image that matches the stored state. It exits
            ' early when the target image is Nothing or already shown, which avoids a redundant
            ' repaint.
            If value = True Then
                If _Myイメージ_選択 Is Nothing Then
                    Exit Property
                End If
                If Me.PictureBox1.Image IsNot Nothing AndAlso Me.PictureBox1.Image.Equals(_Myイメージ_選択) Then
                    Exit Property
                End If
                Me.PictureBox1.Image = _Myイメージ_選択
                Me.PictureBox1.Refresh()
            Else
                If _Myイメージ_通常 Is Nothing Then
                    Exit Property
                End If
                If Me.PictureBox1.Image IsNot Nothing AndAlso Me.PictureBox1.Image.Equals(_Myイメージ_通常) Then
                    Exit Property
                End If
                Me.PictureBox1.Image = _Myイメージ_通常
                Me.PictureBox1.Refresh()
            End If
        End Set
    End Property

    Public Property _Myボタン現在状態() As FCLib.en.ボタン_表示状態
        Get
            Return mButtonStatus
        End Get
        Set(ByVal value As FCLib.en.ボタン_表示状態)
            ' Assigning the current value does not rerun showButton; call Refresh() to force a
            ' redraw from the stored state.
            If mButtonStatus = value Then
                Exit Property
            End If
            mButtonStatus = value
            showButton()
        End Set
    End Property

    Public Property _My文字列() As String
        Get
            Return mMy文字列
        End Get
        Set(ByVal value As String)
            If (value = mMy文字列) = False Then

                mMy文字列 = value
                Me.PictureBox1.Refresh()
            End If

        End Set
    End Property

    Public Overrides Sub Refresh()
        showButton()
    End Sub

    ''' <summary>
    ''' The enabled flag takes precedence over the stored state. A disabled picture box forces
    ''' Disabled, and a re-enabled one turns Disabled back into Normal while keeping any other
    ''' state. For example, Clicked with the box disabled becomes Disabled and shows the 無効 image.
    ''' It writes mButtonStatus directly so it does not re-enter the property setter.
    ''' </summary>
    Private Sub showButton()
        If Me.PictureBox1.Enabled = True Then
            If mButtonStatus = FCLib.en.ボタン_表示状態.Disabled Then
                mButtonStatus = FCLib.en.ボタン_表示状態.Normal
            End If
        Else
            mButtonStatus = FCLib.en.ボタン_表示状態.Disabled
        End If

        ' A state value outside these five cases leaves the current image in place but still
        ' repaints.
        Select Case _Myボタン現在状態
            Case FCLib.en.ボタン_表示状態.Normal
                Me.PictureBox1.Image = _Myイメージ_通常
            Case FCLib.en.ボタン_表示状態.Focus
                Me.PictureBox1.Image = _Myイメージ_フォーカス
            Case FCLib.en.ボタン_表示状態.Clicked
                Me.PictureBox1.Image = _Myイメージ_クリック
            Case FCLib.en.ボタン_表示状態.Selected
                Me.PictureBox1.Image = _Myイメージ_選択
            Case FCLib.en.ボタン_表示状態.Disabled
                Me.PictureBox1.Image = _Myイメージ_無効
        End Select
        Me.PictureBox1.Refresh()
    End Sub

    Public Property _Myイメージ_通常() As Image
        Get
            Return mImageNormal
        End Get
        Set(ByVal value As Image)
            mImageNormal = value
        End Set
    End Property
    Public Property _Myイメージ_フォーカス() As Image
        Get
            Return mImageFocus
        End Get
        Set(ByVal value As Image)
            mImageFocus = value
        End Set
    End Property
    Public Property _Myイメージ_選択() As Image
        Get
            Return mImageSelected
        End Get
        Set(ByVal value As Image)
            mImageSelected = value
        End Set
    End Property
    Public Property _Myイメージ_クリック() As Image
        Get
            Return mImageClicked
        End Get
        Set(ByVal value As Image)
            mImageClicked = value
        End Set
    End Property
    Public Property _Myイメージ_無効() As Image
        Get
            Return mImageDisabled
        End Get
        Set(ByVal value As Image)
            mImageDisabled = value
        End Set
    End Property
    Public Property _MyToolTip() As String
        Get
            Return mToolTip
        End Get
        Set(ByVal value As String)
            mToolTip = value
        End Set
    End Property

#End Region

    '以下イベント
    Private Sub MyTabButton_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The control takes the normal image's size only when that image was assigned before Load.
        If _Myイメージ_通常 IsNot Nothing Then
            Me.Width = _Myイメージ_通常.Width
            Me.Height = _Myイメージ_通常.Height
        End If
        ' Goes through the setter, so the normal image is shown unless the state is already
        ' Normal.
        _Myボタン現在状態 = FCLib.en.ボタン_表示状態.Normal
    End Sub

    Private Sub PictureBox1_MouseDown( _
                ByVal sender As Object, _
                ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' A press on a Selected button keeps it Selected. MouseUp then sees Selected and, for
            ' non-switch buttons, toggles it back to Normal.
            If _Myボタン現在状態 = FCLib.en.ボタン_表示状態.Selected Then
                Exit Sub
            End If

            _Myボタン現在状態 = FCLib.en.ボタン_表示状態.Clicked

        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            RaiseEvent _MyShowContextMenu(Me, e.X, e.Y)
        End If
    End Sub

    ''' <summary>
    ''' Hover: a button in its normal state shows its focus image (MouseLeave turns it back), raises
    ''' _MyFocus and shows its tool tip.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If _Myボタン現在状態 <> FCLib.en.ボタン_表示状態.Normal Then Exit Sub
        _Myボタン現在状態 = FCLib.en.ボタン_表示状態.Focus
        RaiseEvent _MyFocus(Me)
        If Not String.IsNullOrEmpty(mToolTip) Then Me.ToolTip1.Show(mToolTip, Me, e.X, e.Y + 20)
    End Sub

    Private Sub PictureBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        If _Myボタン現在状態 = FCLib.en.ボタン_表示状態.Focus Then
            _Myボタン現在状態 = FCLib.en.ボタン_表示状態.Normal
        ElseIf _Myボタンタイプ = FCLib.en.ButtonType._TopButton Then
            If _Myボタン現在状態 = FCLib.en.ボタン_表示状態.Clicked Then
                _Myボタン現在状態 = FCLib.en.ボタン_表示状態.Normal
            End If
        End If

        RaiseEvent _MyLeave(Me)
        Me.ToolTip1.Hide(Me)
    End Sub
    Private Sub PictureBox1_MouseUp( _
            ByVal sender As Object, _
            ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp


        If e.Button <> Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If

        ' Only a release that ends a press (Clicked) or lands on a Selected button continues.
        ' Hover-only states stop here.
        If _Myボタン現在状態 <> FCLib.en.ボタン_表示状態.Clicked AndAlso _
           _Myボタン現在状態 <> FCLib.en.ボタン_表示状態.Selected _
           Then
            Exit Sub
        End If

        ' A Selected switch button cannot be unselected by clicking it; it must be changed through
        ' its properties.
        If _Myボタンタイプ = FCLib.en.ButtonType._SwitchButton Then
            If _Myボタン現在状態 = FCLib.en.ボタン_表示状態.Selected Then
                Exit Sub
            End If
        End If

        Dim bCancel As Boolean = False
        RaiseEvent _MyClicking(Me, bCancel)

        ' A top button returns to Normal even when the click was cancelled. Other types toggle
        ' only when not cancelled: Clicked becomes Selected, and Selected becomes Normal.
        If _Myボタンタイプ = FCLib.en.ButtonType._TopButton Then
            _Myボタン現在状態 = FCLib.en.ボタン_表示状態.Normal
        Else
            If bCancel = False Then
                If _Myボタン現在状態 = FCLib.en.ボタン_表示状態.Selected Then
                    _Myボタン現在状態 = FCLib.en.ボタン_表示状態.Normal
                Else
                    _Myボタン現在状態 = FCLib.en.ボタン_表示状態.Selected
                End If
            End If
        End If

        If bCancel = True Then
            Exit Sub
        End If


        ' Raised only when no _MyClicking handler cancelled, after the state has already been
        ' updated.
        RaiseEvent _MyClick(Me, New System.EventArgs)

    End Sub

    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        Dim g As Graphics = e.Graphics
        ' Only a control whose Name contains 時計 draws the current date and time text at (1, 11) on
        ' each paint; other buttons draw nothing extra.
        If InStr(Me.Name, "時計") > 0 Then
            FCLib.fc.gグラフィック関係.draw文字列(g, 1, 11, FCLib.fc.d日付関係.和暦YMDHM_オプション専用(FCLib.fc.d日付関係.当日(False)), Color.Black, "ＭＳ ゴシック", 11, False)
        End If
    End Sub


    ''' <summary>
    ''' Returns the designer's components container, giving callers access to components such as
    ''' ToolTip1.
    ''' </summary>
    Public Function _GetComponents() As ComponentModel.IContainer
        Return Me.components
    End Function
End Class
