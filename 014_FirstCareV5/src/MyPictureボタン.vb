''' <summary>
''' A user control that acts as an image button: it swaps the image in PictureBox1 by display state
''' (normal, focus, clicked, selected, disabled) and paints a caption over it in a color chosen by
''' that state. Mouse handlers on PictureBox1 drive the state: a left press sets the clicked state,
''' and the left release raises _MyClicking, which a handler can cancel, then _MyClick. The button
''' type decides whether the release returns to normal or toggles the selected state. Assigning a
''' different state, or calling Refresh, runs showButton, which picks the image and repaints.
''' Repainting fires Paint, which draws the caption through the overridable _MyPaintキャプション. Images
''' should be assigned before Load, because Load sizes the control to the normal image.
''' </summary>
Public Class MyPictureボタン

    ' クリック(Down,Up)されたとき
    Public Event _MyClicking(ByVal sender As Object, ByRef isCancel As Boolean)
    ' クリック(Up)されたとき
    Public Shadows Event _MyClick As EventHandler
    ''' <summary>
    ''' Raised on a right press, with coordinates taken from PictureBox1's mouse event.
    ''' </summary>
    Public Event _MyShowContextMenu(sender As Object, ByVal x As Integer, ByVal y As Integer)
    ' フォーカスを取得したとき
    Public Event _MyFocus(sender As MyPictureボタン)
    ' フォーカスを失ったとき
    Public Event _MyLeave(sender As MyPictureボタン)

    ''' <summary>
    ''' When True, _MyPaintキャプション splits a caption that contains "日" into two lines.
    ''' </summary>
    Private mIs時刻表示 As Boolean
    Private mButtonType As FCLib.en.ButtonType

    ''' <summary>
    ''' Starts as 未設定 so that assigning 通常 in Load differs from the stored value and is not skipped
    ''' by the setter's equality check.
    ''' </summary>
    Private mButtonStatus As FCLib.en.ボタン_表示状態 = FCLib.en.ボタン_表示状態.未設定
    Private mキャプション_文字列 As String
    Private mキャプション_微調整_x座標 As Integer
    Private mキャプション_微調整_y座標 As Integer
    Private mキャプション_フォント名 As String
    Private mキャプション_フォントサイズ As Integer
    Private mキャプション_通常色 As Color
    Private mキャプション_フォーカス色 As Color
    Private mキャプション_クリック色 As Color
    Private mキャプション_選択色 As Color
    Private mキャプション_無効色 As Color

    Private mImageNormal As Image
    Private mImageFocus As Image
    Private mImageSelected As Image
    Private mImageClicked As Image
    Private mImageDisabled As Image
    Private mToolTip As String
    Private mOldXY As Point

    Public Sub New()
        InitializeComponent()
        AddHandler PictureBox1.MouseMove, AddressOf PictureBox1_MouseMove
    End Sub

    Public Property _MyIs時刻表示() As Boolean
        Get
            Return mIs時刻表示
        End Get
        Set(value As Boolean)
            mIs時刻表示 = value
        End Set
    End Property

    Public Property _Myボタンタイプ As FCLib.en.ButtonType
        Get
            Return mButtonType
        End Get
        Set(value As FCLib.en.ButtonType)
            mButtonType = value
        End Set
    End Property

    Public Property _MyIs選択状態 As Boolean
        Get
            ' Image.Equals compares object references here, so this reports selection only when
            ' the very Image instance assigned as the click or selected image is being shown. If
            ' either of those images is unset, it returns False.
            If PictureBox1.Image Is Nothing OrElse _Myイメージ_クリック Is Nothing OrElse _Myイメージ_選択 Is Nothing Then
                Return False
            End If
            Return PictureBox1.Image.Equals(_Myイメージ_クリック) OrElse PictureBox1.Image.Equals(_Myイメージ_選択)
        End Get
        Set(value As Boolean)
            Dim tagText As String = Me.Tag
            If tagText = "01" Then
                tagText = tagText
            End If
            ' Swaps the picture directly and leaves mButtonStatus unchanged, so a later showButton
            ' or Refresh restores the image that matches the stored state.
            If value Then
                If PictureBox1.Image Is Nothing OrElse (_Myイメージ_選択 IsNot Nothing AndAlso Not PictureBox1.Image.Equals(_Myイメージ_選択)) Then
                    PictureBox1.Image = _Myイメージ_選択
                    PictureBox1.Refresh()
                End If
            Else
                If PictureBox1.Image Is Nothing OrElse (_Myイメージ_通常 IsNot Nothing AndAlso Not PictureBox1.Image.Equals(_Myイメージ_通常)) Then
                    PictureBox1.Image = _Myイメージ_通常
                    PictureBox1.Refresh()
                End If
            End If
        End Set
    End Property

    Public Property _Myボタン現在状態() As FCLib.en.ボタン_表示状態
        Get
            Return mButtonStatus
        End Get
        Set(ByVal value As FCLib.en.ボタン_表示状態)
            ' Assigning the current state again does not redraw; call Refresh to force the image
            ' to be chosen again.
            If mButtonStatus = value Then Exit Property

            mButtonStatus = value

            showButton()
        End Set
    End Property

    Public Property _My文字列() As String
        Get
            Return mキャプション_文字列
        End Get
        Set(ByVal value As String)
            ' A new caption resets the font and all five caption colors to defaults, so custom
            ' fonts or colors must be set after the caption. Setting the same text keeps them.
            If value = mキャプション_文字列 Then Exit Property

            mキャプション_文字列 = value
            _Myキャプション_フォント名 = "ＭＳ Ｐゴシック"
            _Myキャプション_フォントサイズ = 9
            _Myキャプション_通常色 = Color.Black
            _Myキャプション_フォーカス色 = Color.Black
            _Myキャプション_クリック色 = Color.White
            _Myキャプション_選択色 = Color.Black
            _Myキャプション_無効色 = Color.Gray
            PictureBox1.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Used as adjLeft and adjTop in _MyPaintキャプション. Setting an offset does not repaint.
    ''' </summary>
    Public Property _Myキャプション_微調整_x座標() As Integer
        Get
            Return mキャプション_微調整_x座標
        End Get
        Set(ByVal value As Integer)
            mキャプション_微調整_x座標 = value
        End Set
    End Property

    Public Property _Myキャプション_微調整_y座標() As Integer
        Get
            Return mキャプション_微調整_y座標
        End Get
        Set(ByVal value As Integer)
            mキャプション_微調整_y座標 = value
        End Set
    End Property

    Public Property _Myキャプション_フォント名() As String
        Get
            Return mキャプション_フォント名
        End Get
        Set(ByVal value As String)
            mキャプション_フォント名 = value
        End Set
    End Property

    Public Property _Myキャプション_フォントサイズ() As Integer
        Get
            Return mキャプション_フォントサイズ
        End Get
        Set(ByVal value As Integer)
            mキャプション_フォントサイズ = value
        End Set
    End Property

    Public Property _Myキャプション_通常色() As Color
        Get
            Return mキャプション_通常色
        End Get
        Set(ByVal value As Color)
            mキャプション_通常色 = value
        End Set
    End Property

    Public Property _Myキャプション_フォーカス色() As Color
        Get
            Return mキャプション_フォーカス色
        End Get
        Set(ByVal value As Color)
            mキャプション_フォーカス色 = value
        End Set
    End Property

    Public Property _Myキャプション_クリック色() As Color
        Get
            Return mキャプション_クリック色
        End Get
        Set(ByVal value As Color)
            mキャプション_クリック色 = value
        End Set
    End Property

    Public Property _Myキャプション_選択色() As Color
        Get
            Return mキャプション_選択色
        End Get
        Set(ByVal value As Color)
            mキャプション_選択色 = value
        End Set
    End Property
    Public Property _Myキャプション_無効色() As Color
        Get
            Return mキャプション_無効色
        End Get
        Set(ByVal value As Color)
            mキャプション_無効色 = value
        End Set
    End Property

    Public Property _MyTag() As String
        Get
            Return Me.PictureBox1.Tag
        End Get
        Set(ByVal value As String)
            Me.PictureBox1.Tag = value
        End Set
    End Property

    ''' <summary>
    ''' Redraws only PictureBox1 through showButton; MyBase.Refresh is not called.
    ''' </summary>
    Public Overrides Sub Refresh()
        showButton()
    End Sub

    Private Sub showButton()
        ' PictureBox1.Enabled takes priority. Disabling forces 無効, and re-enabling changes only 無効
        ' back to 通常, so other states survive. The field is written directly rather than through
        ' the setter.
        If Me.PictureBox1.Enabled Then
            If mButtonStatus = FCLib.en.ボタン_表示状態.無効 Then mButtonStatus = FCLib.en.ボタン_表示状態.通常
        Else
            mButtonStatus = FCLib.en.ボタン_表示状態.無効
        End If
        ' 未設定 has no case, so in that state the image is left as it is.
        Select Case _Myボタン現在状態
            Case FCLib.en.ボタン_表示状態.通常
                PictureBox1.Image = _Myイメージ_通常

            Case FCLib.en.ボタン_表示状態.フォーカス
                PictureBox1.Image = _Myイメージ_フォーカス

            Case FCLib.en.ボタン_表示状態.クリック
                PictureBox1.Image = _Myイメージ_クリック

            Case FCLib.en.ボタン_表示状態.選択
                PictureBox1.Image = _Myイメージ_選択

            Case FCLib.en.ボタン_表示状態.無効
                PictureBox1.Image = _Myイメージ_無効

        End Select

        PictureBox1.Refresh()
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

    ''' <summary>
    ''' Sizes the control to the normal image when one exists. Moving from 未設定 to 通常 then runs
    ''' showButton.
    ''' </summary>
    Private Sub MyTabButton_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not _Myイメージ_通常 Is Nothing Then
            Me.Width = _Myイメージ_通常.Width
            Me.Height = _Myイメージ_通常.Height
        End If
        _Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        ' A left press on a button already in 選択 is ignored, so a selected button never shows the
        ' clicked image.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            If _Myボタン現在状態 = FCLib.en.ボタン_表示状態.選択 Then
                Return
            End If

            _Myボタン現在状態 = FCLib.en.ボタン_表示状態.クリック
        ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
            RaiseEvent _MyShowContextMenu(Me, e.X, e.Y)
        End If
    End Sub

    Private Sub PictureBox1_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox1.MouseLeave
        ' If the pointer leaves a 通常-type button while it is pressed, the state goes back to 通常,
        ' so a release outside raises no click. Other types keep クリック, so their release still
        ' counts.
        If _Myボタン現在状態 = FCLib.en.ボタン_表示状態.フォーカス Then
            _Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常
        ElseIf _Myボタンタイプ = FCLib.en.ButtonType.通常 AndAlso _Myボタン現在状態 = FCLib.en.ボタン_表示状態.クリック Then
            _Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常
        End If
        RaiseEvent _MyLeave(Me)
        Me.ToolTip1.Hide(Me)
    End Sub

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        ' Only a left release can finish a click. Right releases are ignored, because the right
        ' press already raised the context-menu event.
        If e.Button <> System.Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        If _Myボタン現在状態 = FCLib.en.ボタン_表示状態.クリック OrElse _Myボタン現在状態 = FCLib.en.ボタン_表示状態.選択 Then
            ' A 選択-type button that is already selected cannot be deselected by clicking it; only
            ' code can change it.
            If _Myボタンタイプ = FCLib.en.ButtonType.選択 AndAlso _Myボタン現在状態 = FCLib.en.ボタン_表示状態.選択 Then
                Return
            End If
            ' Handlers of _MyClicking may set this to True to veto the click.
            Dim isCancel As Boolean = False
            RaiseEvent _MyClicking(Me, isCancel)
            ' A 通常-type button returns to 通常 even when the click is cancelled. For other types a
            ' cancelled click leaves the state at クリック.
            If _Myボタンタイプ = FCLib.en.ButtonType.通常 Then
                _Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常
            ElseIf isCancel = False Then
                If _Myボタン現在状態 = FCLib.en.ボタン_表示状態.選択 Then
                    _Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常
                Else
                    _Myボタン現在状態 = FCLib.en.ボタン_表示状態.選択
                End If
            End If
            If isCancel Then
                Return
            End If
            RaiseEvent _MyClick(Me, New EventArgs)
        End If
    End Sub

    Private Sub PictureBox1_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox1.Paint
        Dim g As Graphics = e.Graphics
        ' An empty caption leaves only the image.
        If _My文字列 <> "" Then
            ' Black is the fallback for any state not listed below.
            Dim forColor As Color = Color.Black
            If _Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常 OrElse _Myボタン現在状態 = FCLib.en.ボタン_表示状態.未設定 Then
                forColor = _Myキャプション_通常色
            ElseIf _Myボタン現在状態 = FCLib.en.ボタン_表示状態.フォーカス Then
                forColor = _Myキャプション_フォーカス色
            ElseIf _Myボタン現在状態 = FCLib.en.ボタン_表示状態.クリック Then
                forColor = _Myキャプション_クリック色
            ElseIf _Myボタン現在状態 = FCLib.en.ボタン_表示状態.選択 Then
                forColor = _Myキャプション_選択色
            ElseIf _Myボタン現在状態 = FCLib.en.ボタン_表示状態.無効 Then
                forColor = _Myキャプション_無効色
            End If

            ' Passes the control's own Width and Height as the area the caption is centered in.
            _MyPaintキャプション(g, _My文字列, _Myボタン現在状態, forColor, _Myキャプション_微調整_x座標, _Myキャプション_微調整_y座標, Me.Width, Me.Height, _Myキャプション_フォント名, _Myキャプション_フォントサイズ, FontStyle.Regular)

        Else

        End If

    End Sub

    ''' <summary>
    ''' Overridable so that a derived control can replace caption drawing. The font is created and
    ''' disposed on every paint.
    ''' </summary>
    Public Overridable Sub _MyPaintキャプション(g As Graphics, caption As String, btnStatus As FCLib.en.ボタン_表示状態, mojiColor As Color, adjLeft As Integer, adjTop As Integer, width As Integer, height As Integer, fontName As String, fontSize As Integer, fontStyle As FontStyle)

        Dim font1 As New Font(fontName, fontSize, fontStyle)

        If _MyIs時刻表示 Then
            Dim pos As Integer
            ' pos is found before the edits below. Both edits swap one character for one space, so
            ' pos still marks "日". For example, "08日土" becomes " 8日土", and pos = 3 splits it into
            ' " 8日" and "土".
            pos = InStr(caption, "日") ' ８日の土
            If 0 < pos Then
                ' The upper line is drawn 6 px above the normal caption position and 2 px to the
                ' right. The lower line is drawn 14 px below the upper one.
                Dim adjTop_X As Integer = adjTop - 4 - 2
                If Mid(caption, 1, 1) = "0" Then ' ０８日
                    caption = " " & Mid(caption, 2)
                End If
                ' Blanks a "0" in the fourth character position in the same way.
                If Mid(caption, 4, 1) = "0" Then ' １２月
                    caption = Mid(caption, 1, 3) & " " & Mid(caption, 5)
                End If
                ' When pressed, a fixed RGB color replaces the click color that was passed in.
                If btnStatus = FCLib.en.ボタン_表示状態.クリック Then
                    ' 着色
                    mojiColor = Color.FromArgb(&H33, &HC7, &HE7)
                End If
                Dim center As String = Mid(caption, 1, pos)
                FCLib.fc.gグラフィック関係.draw文字列_センタリング(g, adjLeft + 2, adjTop_X, width, height, center, mojiColor, font1)
                FCLib.fc.gグラフィック関係.draw文字列_センタリング(g, adjLeft, adjTop_X + 14, width, height, Mid(caption, pos + 1), mojiColor, font1)
            Else
                FCLib.fc.gグラフィック関係.draw文字列_センタリング(g, adjLeft, adjTop, width, height, caption, mojiColor, font1)
            End If
        Else
            FCLib.fc.gグラフィック関係.draw文字列_センタリング(g, adjLeft, adjTop, width, height, caption, mojiColor, font1)
        End If

        font1.Dispose()

    End Sub

    ''' <summary>
    ''' Exposes the designer's components container to callers.
    ''' </summary>
    Public Function _GetComponents() As ComponentModel.IContainer
        Return Me.components
    End Function
End Class
