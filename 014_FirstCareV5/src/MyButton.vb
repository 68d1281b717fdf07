' Draws a custom three-dimensional button on PictureBox1 and makes it act as a push, check or
' radio button according to _Myボタンタイプ. Mouse handlers on the picture box change the shared flags
' mIsSelected, mIsKeepPushDown, mIsPreMouseDown and mOnFocus, then call Refresh. Refresh raises
' Paint, which goes to myInvalidate; it picks colours from those flags and lets handlers replace
' or skip the drawing through three paint events. Every accepted click ends in raiseEventClick,
' which resets the press state and raises _MyClick, _MyDoubleClick or _MyUnClick. The cancel-style
' events _MyClicking and the two TreeList events are raised first, so their handlers can stop a
' click.
Imports FCLib
Imports FCLib.en

Public Class MyButton

        ''' <summary>
        ''' Raised before a click is accepted, and a handler stops it by setting isCancel to True.
        ''' Check and radio buttons raise it on left mouse-down. Push buttons raise it on left
        ''' mouse-up. Check and radio buttons also raise it on a left double click, unless
        ''' _MyTreeListDoubleClicking asked for plain selection.
        ''' </summary>
        Public Event _MyClicking(sender As MyButton, ByRef isCancel As Boolean) '一応他のボタンもSender：自分をいれるべきか？
        ''' <summary>
        ''' Raised by raiseEventClick for a single click when the button was selected as that method
        ''' began.
        ''' </summary>
        Public Event _MyClick As System.EventHandler
        ''' <summary>
        ''' Raised only for check buttons, when raiseEventClick finds the button unselected, which
        ''' is what unchecking gives.
        ''' </summary>
        Public Event _MyUnClick As System.EventHandler
        ''' <summary>
        ''' Raised instead of _MyClick when raiseEventClick comes from the double-click handler.
        ''' </summary>
        Public Event _MyDoubleClick As System.EventHandler
        ''' <summary>
        ''' A handler may add its own entries to g3dList, and any entry replaces the default look
        ''' completely, because the default entry is added only to an empty list. Setting IsNoDisp
        ''' skips the built-in drawing but still raises _MyPainted.
        ''' </summary>
        Public Event _MyPainting(sender As MyButton, g As System.Drawing.Graphics, Status As ボタン_表示状態, ByRef IsNoDisp As Boolean, ByRef g3dList As Collection) '新しいs
        ''' <summary>
        ''' Raised only when the built-in drawing goes ahead, after the list has been settled and
        ''' before it is drawn, so this is the last point at which the list can be changed.
        ''' </summary>
        Public Event _MyPaint直前のリスト(sender As MyButton, Status As ボタン_表示状態, ByRef g3dList As Collection) '新しいs
        ''' <summary>
        ''' Raised after drawing, and also after a drawing that _MyPainting told to be skipped.
        ''' </summary>
        Public Event _MyPainted(sender As MyButton, g As System.Drawing.Graphics, Status As ボタン_表示状態, g3dList As Collection) '新しいs
        ''' <summary>
        ''' Raised with True on the first buttonless mouse move over the box, and with False when
        ''' the pointer leaves.
        ''' </summary>
        Public Event _MyFocus(sender As MyButton, isOn As Boolean)
        ''' <summary>
        ''' Raised on a right mouse-down, with the coordinates inside PictureBox1. No selection
        ''' state changes.
        ''' </summary>
        Public Event _MyShowContextMenu(sender As MyButton, x As Integer, y As Integer)                                           'ContextMenut
        ''' <summary>
        ''' Raised on a left double click of a check or radio button. A handler that sets the flag
        ''' makes the button selected without raising _MyClicking, and _MyDoubleClick still follows
        ''' from raiseEventClick.
        ''' </summary>
        Public Event _MyTreeListDoubleClicking(sender As MyButton, ByRef is展開行のクリック As Boolean)
        ''' <summary>
        ''' Raised first of all on a double click, with isDoubleClick True. On mouse-down of a check
        ''' or radio button it is raised after _MyClicking. Setting is処理済み to True ends all further
        ''' handling of that mouse action.
        ''' </summary>
        Public Event _MyTreeList展開部分クリック(sender As MyButton, x As Integer, y As Integer, isDoubleClick As Boolean, ByRef is処理済み As Boolean)

#Region "プロパティー"
        'このプロパティーはエラーにはならない・・・但し、どれだけプロパティー化できてる？
        <System.ComponentModel.DefaultValue(ButtonType.ボタン)>
        Property _Myボタンタイプ As ButtonType
                Set(ByVal Value As ButtonType)
                        ' Stored in mIsAction, which every mouse handler and raiseEventClick read
                        ' to choose push, check or radio behaviour.
                        mIsAction = Value
                End Set
                Get
                        Return mIsAction
                End Get
        End Property
        ''' <summary>
        ''' Setting this does not repaint. The new look appears on the next Refresh or paint.
        ''' </summary>
        Property _MyIs選択状態 As Boolean
                Set(ByVal value As Boolean)
                        mIsSelected = value
                        If mIsSelected Then
                                value = value
                        End If
                End Set
                Get
                        Return mIsSelected
                End Get
        End Property
        ''' <summary>
        ''' When True, a double click on a radio button that is already selected is ignored.
        ''' </summary>
        Property _MyIs選択中ダブルクリック不可 As Boolean
        <System.ComponentModel.DefaultValue("Myボタン")>
        Property _My文字列 As String
                Set(ByVal Value As String)
                        ' If this is set to Nothing, the next paint replaces it with the control's
                        ' Name.
                        mText = Value
                End Set
                Get
                        Return mText
                End Get
        End Property
        Property _My文字列フォント As Font
                Set(ByVal Value As Font)
                        ' The setter keeps its own font with only one style, chosen in the order
                        ' Bold, Italic, Strikeout, Underline. For example, Arial 9 Bold Italic is
                        ' stored as Arial 9 Bold.
                        Dim myNewTextFont As Font
                        Dim myNewTextFontStyle As FontStyle

                        If Value Is Nothing Then
                                Exit Property
                        End If
                        ' A Nothing value is ignored. The rebuild happens whenever there is no
                        ' font yet, the name, size or style differs, the value is bold, or the
                        ' stored style is not Regular.
                        If mTextFont Is Nothing OrElse mTextFontName <> Value.Name OrElse mTextFontSize <> Value.Size OrElse Value.Style <> mTextFontStyle OrElse Value.Bold = True OrElse mTextFontStyle <> FontStyle.Regular Then
                                ' The control owns the font it built. Any Font taken earlier from
                                ' the getter is disposed here and must not be kept by callers.
                                If Not mTextFont Is Nothing Then
                                        mTextFont.Dispose()
                                End If
                                mTextFontName = Value.Name
                                mTextFontSize = Value.Size
                                myNewTextFontStyle = FontStyle.Regular
                                If Value.Bold Then
                                        myNewTextFontStyle = FontStyle.Bold
                                ElseIf Value.Italic Then
                                        myNewTextFontStyle = FontStyle.Italic
                                ElseIf Value.Strikeout Then
                                        myNewTextFontStyle = FontStyle.Strikeout
                                ElseIf Value.Underline Then
                                        myNewTextFontStyle = FontStyle.Underline
                                End If
                                mTextFontStyle = myNewTextFontStyle
                                ' The Value passed in is never kept, so the caller still owns and
                                ' disposes it.
                                myNewTextFont = New Font(Value.Name, Value.Size, myNewTextFontStyle)
                                mTextFont = myNewTextFont
                        End If

                End Set
                Get
                        ' Painting does not use this object. myInvalidate builds a fresh font from
                        ' the stored name, size and style on every paint.
                        Return mTextFont
                End Get
        End Property
        Property _My文字表示位置 As 文字列表示位置
                Set(ByVal Value As 文字列表示位置)
                        ' At paint time it is cast to Integer and converted with eVal_g3d表示位置.
                        mTextAlignment = Value
                End Set
                Get
                        Return mTextAlignment
                End Get
        End Property

        '基本　Button
        Property _My通常_文字色 As Color
                Set(ByVal Value As Color)
                        ' If this is left as Color.Empty, the first paint turns it into Black. The
                        ' focus text colour copies it if that colour is also unset.
                        mTextColor = Value
                End Set
                Get
                        Return mTextColor
                End Get
        End Property
        Property _My通常_表面色 As Color
                Set(ByVal Value As Color)
                        mFaceColor = Value
                        ' The selected face setter also writes BackColor, so whichever of the two
                        ' face colours was set last becomes the box background.
                        PictureBox1.BackColor = Value
                End Set
                Get
                        Return mFaceColor
                End Get
        End Property
        Property _My通常_左上枠色 As Color
                Set(ByVal Value As Color)
                        ' If unset, the first paint gives FromArgb(230, 230, 230), and the focus
                        ' and disabled frame colours copy it if they are unset.
                        mBrightShadowColor = Value
                End Set
                Get
                        Return mBrightShadowColor
                End Get
        End Property
        Property _My通常_右下枠色 As Color
                Set(ByVal Value As Color)
                        mDarkShadowColor = Value
                End Set
                Get
                        Return mDarkShadowColor
                End Get
        End Property

        Property _My選択中_文字色 As Color
                Set(ByVal Value As Color)
                        ' If unset, selected text becomes White at the first paint. Selected
                        ' colours apply while mIsSelected is True and the control is enabled.
                        mSelectedTextColor = Value
                End Set
                Get
                        Return mSelectedTextColor
                End Get
        End Property
        Property _My選択中_表面色 As Color
                Set(ByVal Value As Color)
                        mSelectedFaceColor = Value
                        PictureBox1.BackColor = Value
                End Set
                Get
                        Return mSelectedFaceColor
                End Get
        End Property
        Property _My選択中_左上枠色 As Color
                Set(ByVal Value As Color)
                        mSelectedBrightShadowColor = Value
                End Set
                Get
                        Return mSelectedBrightShadowColor
                End Get
        End Property
        Property _My選択中_右下枠色 As Color
                Set(ByVal Value As Color)
                        mSelectedDarkShadowColor = Value
                End Set
                Get
                        Return mSelectedDarkShadowColor
                End Get
        End Property
        Property _Myフォーカス_表面色 As Color
                Set(ByVal Value As Color)
                        ' If unset at paint time, this copies the normal face colour in effect
                        ' then. For example, it becomes White if that is unset too. After the copy
                        ' it no longer follows later changes to the normal colour.
                        mFocusFaceColor = Value
                End Set
                Get
                        Return mFocusFaceColor
                End Get
        End Property
        Property _Myフォーカス_左上枠色 As Color
                Set(ByVal Value As Color)
                        mFocusBrightShadowColor = Value
                End Set
                Get
                        Return mFocusBrightShadowColor
                End Get
        End Property
        Property _Myフォーカス_右下枠色 As Color
                Set(ByVal Value As Color)
                        mFocusDarkShadowColor = Value
                End Set
                Get
                        Return mFocusDarkShadowColor
                End Get
        End Property
        Property _Myフォーカス_文字色 As Color
                Set(ByVal Value As Color)
                        mFocusTextColor = Value
                End Set
                Get
                        Return mFocusTextColor
                End Get
        End Property
        Property _My無効_表面色 As Color
                Set(ByVal Value As Color)
                        ' Disabled colours are used whenever Enabled is False, whatever the
                        ' selection or focus. An unset disabled colour copies the normal colour
                        ' once at the first paint; only disabled text has its own default,
                        ' FromArgb(200, 200, 200).
                        mDisableFaceColor = Value
                End Set
                Get
                        Return mDisableFaceColor
                End Get
        End Property
        Property _My無効_左上枠色 As Color
                Set(ByVal Value As Color)
                        mDisableBrightShadowColor = Value
                End Set
                Get
                        Return mDisableBrightShadowColor
                End Get
        End Property
        Property _My無効_右下枠色 As Color
                Set(ByVal Value As Color)
                        mDisableDarkShadowColor = Value
                End Set
                Get
                        Return mDisableDarkShadowColor
                End Get
        End Property
        Property _My無効_文字色 As Color
                Set(ByVal Value As Color)
                        mDisableTextColor = Value
                End Set
                Get
                        Return mDisableTextColor
                End Get
        End Property


        Property _Myツールチップ As String
                Set(ByVal Value As String)
                        ' Nothing is ignored. Any other value, even an unchanged one, runs
                        ' showToolTip again, which is why the mouse handlers assign this property
                        ' to itself.
                        If Value Is Nothing Then
                                Exit Property
                        End If
                        If Value <> mToolTipText Then
                                mToolTipText = Value
                        End If
                        showToolTip(Value)
                End Set
                Get
                        Return mToolTipText
                End Get
        End Property
#End Region

        Private Sub showToolTip(Value As String)
                ' An empty string resets the remembered position to (0,0) and hands empty text to
                ' ToolTip1 with no delay.
                If "" = Value Then
                        mOldMouseXY.X = 0
                        mOldMouseXY.Y = 0
                Else
                        ' A non-empty text is reapplied only when mMouseXY, set by MouseMove, has
                        ' changed since the last apply. For example, the mouse at (12,5) against a
                        ' remembered (12,5) exits. After a leave reset, the remembered point is
                        ' (0,0), so (12,5) applies.
                        If mMouseXY.X = mOldMouseXY.X AndAlso mMouseXY.Y = mOldMouseXY.Y Then
                                Exit Sub
                        Else
                                mOldMouseXY.X = mMouseXY.X
                                mOldMouseXY.Y = mMouseXY.Y
                        End If
                End If
                If Not Value = "" Then
                        Me.ToolTip1.AutomaticDelay = 500
                        Me.ToolTip1.AutoPopDelay = 50000000
                Else
                        Me.ToolTip1.AutomaticDelay = 0
                End If
                Me.ToolTip1.SetToolTip(Me.PictureBox1, Value)
        End Sub


        ''' <summary>
        ''' Only PictureBox1 is repainted, and its Paint handler draws through myInvalidate.
        ''' </summary>
        Public Overrides Sub Refresh()
                Me.PictureBox1.Refresh()
        End Sub


        ''' <summary>
        ''' This shadows the base property so that a change repaints in the disabled or enabled
        ''' colours. A set made through a plain Control reference reaches only the base property and
        ''' does not repaint here.
        ''' </summary>
        Public Property Enabled As Boolean
                Set(ByVal value As Boolean)
                        MyBase.Enabled = value
                        Me.PictureBox1.Refresh()
                End Set
                Get
                        Return MyBase.Enabled
                End Get
        End Property

        ''' <summary>
        ''' Called for every paint of PictureBox1 with its Graphics. It fills unset colours, chooses
        ''' the state, builds one default drawing entry, lets handlers change or replace the list,
        ''' then draws it.
        ''' </summary>
        Private Sub myInvalidate(g As System.Drawing.Graphics)
                Dim myButtonStatus As ボタン_表示状態
                Dim myFaceColor As System.Drawing.Color
                Dim myBrightShadowColor As System.Drawing.Color
                Dim myDarkShadowColor As System.Drawing.Color

                Dim cg3dInfo As g3D_Data
                Dim cg3dList As Collection
                Dim myIsNoDisp As Boolean
                Dim myDisLight As Boolean
                Dim myFontColor As Color

                myButtonStatus = ボタン_表示状態.通常
                ' The defaults are written back into the fields, so they stay in place and the
                ' getters return them after the first paint.
                If mFaceColor.Equals(Color.Empty) Then
                        mFaceColor = Color.White
                End If
                If mBrightShadowColor.Equals(Color.Empty) Then
                        mBrightShadowColor = Color.FromArgb(230, 230, 230)
                End If
                If mDarkShadowColor.Equals(Color.Empty) Then
                        mDarkShadowColor = Color.FromArgb(160, 160, 160)
                End If
                If mTextColor.Equals(Color.Empty) Then
                        mTextColor = Color.Black
                End If

                If mSelectedFaceColor.Equals(Color.Empty) Then
                        mSelectedFaceColor = Color.FromArgb(192, 192, 192)
                End If
                If mSelectedBrightShadowColor.Equals(Color.Empty) Then
                        mSelectedBrightShadowColor = Color.FromArgb(128, 128, 128)
                End If
                If mSelectedDarkShadowColor.Equals(Color.Empty) Then
                        mSelectedDarkShadowColor = Color.FromArgb(230, 230, 230)
                End If
                If mSelectedTextColor.Equals(Color.Empty) Then
                        mSelectedTextColor = Color.White
                End If

                ' Focus and disabled fallbacks copy the normal colours, so the normal defaults
                ' above must be filled first. Otherwise they would copy Color.Empty.
                If mFocusFaceColor.Equals(Color.Empty) Then
                        mFocusFaceColor = mFaceColor
                End If
                If mFocusBrightShadowColor.Equals(Color.Empty) Then
                        mFocusBrightShadowColor = mBrightShadowColor
                End If
                If mFocusDarkShadowColor.Equals(Color.Empty) Then
                        mFocusDarkShadowColor = mDarkShadowColor
                End If
                If mFocusTextColor.Equals(Color.Empty) Then
                        mFocusTextColor = mTextColor
                End If

                If mDisableFaceColor.Equals(Color.Empty) Then
                        mDisableFaceColor = mFaceColor
                End If
                If mDisableBrightShadowColor.Equals(Color.Empty) Then
                        mDisableBrightShadowColor = mBrightShadowColor
                End If
                If mDisableDarkShadowColor.Equals(Color.Empty) Then
                        mDisableDarkShadowColor = mDarkShadowColor
                End If
                If mDisableTextColor.Equals(Color.Empty) Then
                        mDisableTextColor = Color.FromArgb(200, 200, 200)
                End If

                ' When no font has been set, the name is empty and the size is zero, and these are
                ' the values handed to drawフォント作成.
                If mTextFont Is Nothing Then
                        mTextFontName = ""
                        mTextFontSize = 0
                        mTextFontStyle = System.Drawing.FontStyle.Regular
                End If
                If mText Is Nothing Then
                        mText = Me.Name
                End If

                myFontColor = mTextColor
                myFaceColor = mFaceColor
                myBrightShadowColor = mBrightShadowColor
                myDarkShadowColor = mDarkShadowColor

                ' Disabled beats selected, and selected beats focus. For example, a control that
                ' is both disabled and selected paints as ボタン_使用不可, and one that is selected and
                ' hovered uses the selected colours.
                If Enabled Then
                        If mIsSelected Then
                                myButtonStatus = ボタン_表示状態.ボタン押_選択中
                                myFontColor = mSelectedTextColor
                                myFaceColor = mSelectedFaceColor
                                myBrightShadowColor = mSelectedBrightShadowColor
                                myDarkShadowColor = mSelectedDarkShadowColor
                        Else
                                If mOnFocus = True Then
                                        myButtonStatus = ボタン_表示状態.ボタン_フォーカス中
                                        myFontColor = mFocusTextColor
                                        myFaceColor = mFocusFaceColor
                                        myBrightShadowColor = mFocusBrightShadowColor
                                        myDarkShadowColor = mFocusDarkShadowColor
                                End If
                        End If
                Else
                        myButtonStatus = ボタン_表示状態.ボタン_使用不可
                        myFontColor = mDisableTextColor
                        myFaceColor = mDisableFaceColor
                        myBrightShadowColor = mDisableBrightShadowColor
                        myDarkShadowColor = mDisableDarkShadowColor
                End If

                cg3dInfo.文字列 = mText
                cg3dInfo.文字表示位置 = FCLib.fc.gグラフィック関係.eVal_g3d表示位置(CInt(mTextAlignment))

                cg3dInfo.文字色 = myFontColor
                ' A new font is made on every paint, and both exit paths below dispose it after
                ' _MyPainted.
                cg3dInfo.文字フォント = FCLib.fc.gグラフィック関係.drawフォント作成(mTextFontName, mTextFontSize, mTextFontStyle)
                cg3dInfo.表面色 = myFaceColor
                cg3dInfo.明影色 = myBrightShadowColor
                cg3dInfo.暗影色 = myDarkShadowColor

                myIsNoDisp = False
                cg3dList = New Collection
                RaiseEvent _MyPainting(Me, g, myButtonStatus, myIsNoDisp, cg3dList)
                ' The default entry is drawn only when no handler added entries.
                If cg3dList.Count = 0 Then
                        cg3dList.Add(cg3dInfo)
                End If

                ' The handler has drawn the button itself, so _MyPaint直前のリスト and draw3Dボタン are
                ' skipped.
                If myIsNoDisp Then
                        RaiseEvent _MyPainted(Me, g, myButtonStatus, cg3dList)
                        cg3dInfo.文字フォント.Dispose()
                        Exit Sub
                End If

                RaiseEvent _MyPaint直前のリスト(Me, myButtonStatus, cg3dList) 'New
                ' The flag passed to draw3Dボタン is True only for a single entry. For example, a
                ' handler that adds two entries makes it False.
                myDisLight = True
                If cg3dList.Count > 1 Then
                        myDisLight = False
                End If
                ' The last pixel coordinates are Width-1 and Height-1. For example, a 100x30 box
                ' is drawn from (0,0) to (99,29).
                FCLib.fc.gグラフィック関係.draw3Dボタン(g, 0, 0, PictureBox1.Width - 1, PictureBox1.Height - 1, cg3dList, myDisLight)


                RaiseEvent _MyPainted(Me, g, myButtonStatus, cg3dList)
                cg3dInfo.文字フォント.Dispose()

        End Sub

        Dim mText As String = ""
        Dim mTextFont As System.Drawing.Font = Nothing
        Dim mTextFontName As String = ""
        Dim mTextFontSize As Single = 0
        Dim mTextFontStyle As System.Drawing.FontStyle = FontStyle.Regular
        Dim mTextAlignment As en.文字列表示位置

        Dim mToolTipText As String = ""

        Dim mIsAction As ButtonType  'チェックボタンとして動ける
        Dim mIsSelected As Boolean  'チェックボタン用
        ''' <summary>
        ''' Set by a left press and cleared by raiseEventClick, by MouseLeave and by a cancelled
        ''' release. A push button clicks on release only while it is still set.
        ''' </summary>
        Dim mIsKeepPushDown As Boolean
        ''' <summary>
        ''' Holds the selection from before the latest press. raiseEventClick uses it to decide
        ''' whether a check button unchecks, and a left drag outside a radio button clears it.
        ''' </summary>
        Dim mIsPreMouseDown As Boolean
        ''' <summary>
        ''' The hover flag. MouseMove sets it, while MouseDown and MouseLeave clear it, so the focus
        ''' colours never show during a press.
        ''' </summary>
        Dim mOnFocus As Boolean

        Private mTextColor As Color
        Private mFaceColor As Color
        Private mBrightShadowColor As Color
        Private mDarkShadowColor As Color
        Private mSelectedTextColor As Color
        Private mSelectedFaceColor As Color
        Private mSelectedBrightShadowColor As Color
        Private mSelectedDarkShadowColor As Color
        Private mFocusTextColor As Color
        Private mFocusFaceColor As Color
        Private mFocusBrightShadowColor As Color
        Private mFocusDarkShadowColor As Color
        Private mDisableTextColor As Color
        Private mDisableFaceColor As Color
        Private mDisableBrightShadowColor As Color
        Private mDisableDarkShadowColor As Color

        ''' <summary>
        ''' The pointer position taken on the first hover move. showToolTip compares it with
        ''' mOldMouseXY to avoid setting the same tip again.
        ''' </summary>
        Private mMouseXY As System.Drawing.Point
        Private mOldMouseXY As System.Drawing.Point


        Public Sub New()
                MyBase.New()
                'この呼び出しは、 Windows フォーム デザイナで必要です。
                InitializeComponent()

                '初期化を InitializeComponent() 呼び出しの後で追加します。

                mToolTipText = _Myツールチップ

        End Sub

        Private Sub PictureBox1_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDoubleClick
                Dim isCancel As Boolean

                ' When Run.MinorNo equals en.タブシート_番号.提供サービス計画書_一覧, radio buttons ignore double
                ' clicks entirely.
                If ( _
                   Run.MinorNo = en.タブシート_番号.提供サービス計画書_一覧 AndAlso _
                   Me.mIsAction = ButtonType.ラジオ) Then
                        Exit Sub
                End If

                If Me._MyIs選択中ダブルクリック不可 = True Then
                        If Me.mIsAction = ButtonType.ラジオ Then
                                If Me.mIsSelected Then
                                        Exit Sub
                                End If
                        End If
                End If

                isCancel = False
                ' The tree-list check comes before any type test, so it also applies to push
                ' buttons.
                RaiseEvent _MyTreeList展開部分クリック(Me, e.X, e.Y, True, isCancel)
                If isCancel Then
                        Exit Sub
                End If

                ' Push buttons get nothing from a double click here. Their clicks come only from
                ' MouseDown and MouseUp.
                If Not Me.mIsAction = ButtonType.ボタン Then
                        isCancel = False
                        ' For a non-left button, isCancel stays False and the click is still
                        ' passed to raiseEventClick(True).
                        If e.Button = Windows.Forms.MouseButtons.Left Then
                                Dim Cancel As Boolean = False
                                '1) TreeListにおいてはExtendedPropertyでを勝手に行ってしまうため、ここで処理を決定する
                                '2) キャンセルの場合は、以降のR_clickingイベントは発生させない
                                RaiseEvent _MyTreeListDoubleClicking(Me, Cancel)
                                If Cancel Then
                                        'Select
                                        Me.mIsSelected = True
                                Else
                                        RaiseEvent _MyClicking(Me, isCancel)
                                End If

                        End If
                        If isCancel Then
                                Exit Sub
                        End If
                        ' Whether _MyDoubleClick, _MyUnClick or nothing follows depends on the
                        ' selection as it stands now, after the second mouse-down has already
                        ' toggled it.
                        raiseEventClick(True)
                End If

        End Sub

        Private Sub PictureBox1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
                Dim isCancel As Boolean
                Dim is展開行のクリック As Boolean

                If e.Button = Windows.Forms.MouseButtons.Left Then
                        If Not Me.mIsAction = ButtonType.ボタン Then
                                isCancel = False
                                If e.Button = Windows.Forms.MouseButtons.Left Then
                                        ' Check and radio buttons consult _MyClicking on the
                                        ' press, before the tree-list event. A cancel leaves every
                                        ' flag untouched and skips the repaint.
                                        RaiseEvent _MyClicking(Me, isCancel)
                                End If

                                If isCancel Then
                                        Exit Sub
                                End If

                                is展開行のクリック = False
                                RaiseEvent _MyTreeList展開部分クリック(Me, e.X, e.Y, False, is展開行のクリック)
                                If is展開行のクリック Then
                                        Exit Sub
                                End If

                                ' A check trace: unchecked gives pre False, the toggle gives True,
                                ' and raiseEventClick keeps it and raises _MyClick. Checked gives
                                ' pre True, the toggle gives False, and _MyUnClick is raised.
                                Me.mIsPreMouseDown = Me.mIsSelected
                                Me.mIsKeepPushDown = True

                                If Me.mIsAction = ButtonType.ラジオ Then
                                        ' A press on a selected radio button changes nothing and
                                        ' also skips the focus reset and repaint below.
                                        If Me.mIsSelected = True Then
                                                Exit Sub
                                        End If
                                End If
                                ' For a radio button, raiseEventClick clears this again. The
                                ' button stays drawn as selected only if a _MyClick handler sets
                                ' _MyIs選択状態, because the repaint below runs after that handler.
                                Me.mIsSelected = Not Me.mIsSelected

                                If Me.mIsAction = ButtonType.チェック AndAlso Me.mIsSelected = False Then
                                        raiseEventClick(False)
                                Else
                                        raiseEventClick(False)
                                End If
                        Else
                                ' A push button only shows itself pressed here. Its click waits
                                ' for MouseUp.
                                Me.mIsPreMouseDown = Me.mIsSelected
                                Me.mIsKeepPushDown = True
                                Me.mIsSelected = True
                        End If

                        ' Clearing focus before the repaint lets the selected or pressed colours
                        ' show instead of the focus colours.
                        Me.mOnFocus = False
                        Me.PictureBox1.Refresh()
                ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                        RaiseEvent _MyShowContextMenu(Me, e.X, e.Y)
                End If
        End Sub

        Private Sub PictureBox1_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox1.MouseEnter
                ' Assigning the property to itself runs showToolTip again.
                _Myツールチップ = _Myツールチップ
        End Sub

        Private Sub PictureBox1_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox1.MouseLeave
                ' Clearing the press means a release after leaving raises no push-button click.
                ' Check and radio selection is kept.
                Me.mIsKeepPushDown = False
                If Me.mIsAction = ButtonType.ボタン Then
                        Me.mIsSelected = False
                End If
                Me.mOnFocus = False
                PictureBox1.Refresh()
                ' Passing an empty string hides the tip and resets the remembered point, so the
                ' next hover shows it again.
                showToolTip("")
                RaiseEvent _MyFocus(Me, False)
        End Sub

        Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
                If e.Button = Windows.Forms.MouseButtons.None Then
                        ' Only the first buttonless move after focus was lost acts. A press clears
                        ' mOnFocus, so the first hover move after a release raises _MyFocus(True)
                        ' again with a new position.
                        If Me.mOnFocus = False Then
                                Me.mOnFocus = True
                                PictureBox1.Refresh()
                                mMouseXY.X = e.X
                                mMouseXY.Y = e.Y
                                _Myツールチップ = _Myツールチップ
                                RaiseEvent _MyFocus(Me, True)
                        End If

                        Exit Sub
                End If

                If Me.mIsAction = ButtonType.ラジオ Then
                        ' The bounds include Width and Height. For example, in a 100-pixel-wide
                        ' box, X=100 counts as inside.
                        If Not ((0 <= e.X And e.X <= Me.PictureBox1.Width) And (0 <= e.Y And e.Y <= PictureBox1.Height)) Then
                                If e.Button = Windows.Forms.MouseButtons.Left Then
                                        Me.mIsPreMouseDown = False
                                End If
                        End If
                Else
                        If (0 <= e.X And e.X <= Me.PictureBox1.Width) And (0 <= e.Y And e.Y <= PictureBox1.Height) Then
                                ' When a held push button is dragged back inside, it is drawn
                                ' pressed again.
                                If Me.mIsAction = ButtonType.ボタン And Me.mIsKeepPushDown = True Then
                                        Me.mIsSelected = True
                                        PictureBox1.Refresh()
                                End If
                        Else
                                If Me.mIsSelected = True Then
                                        ' When a held push button is dragged outside, it is
                                        ' unpressed. Releasing then reaches raiseEventClick with
                                        ' no selection, so no event is raised.
                                        If Me.mIsKeepPushDown And Me.mIsAction = ButtonType.ボタン Then
                                                Me.mIsSelected = False
                                        End If
                                        PictureBox1.Refresh()
                                End If
                        End If
                End If
        End Sub

        Private Sub PictureBox1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
                If e.Button = Windows.Forms.MouseButtons.Left Then
                        ' Check and radio buttons finish their click on the press, so the release
                        ' does nothing for them.
                        If Me.mIsAction = ButtonType.ラジオ OrElse Me.mIsAction = ButtonType.チェック Then
                                Exit Sub
                        End If
                        If Me.mIsKeepPushDown Then
                                ' A push button asks its _MyClicking handlers on release, as the other types do on the press;
                                ' a cancel leaves it unclicked.
                                Dim isCancel As Boolean = False
                                RaiseEvent _MyClicking(Me, isCancel)
                                If isCancel Then
                                        Me.mIsKeepPushDown = False
                                        Me.mIsSelected = False
                                        Me.PictureBox1.Refresh()
                                        Exit Sub
                                End If
                                raiseEventClick(False)
                        End If
                End If

        End Sub

        Private Sub raiseEventClick(isDoubleClick As Boolean)
                Dim preSelectedStatus As Boolean

                ' The press ends here for every caller, so a later MouseUp cannot click again.
                Me.mIsKeepPushDown = False
                preSelectedStatus = Me.mIsSelected

                ' A check button is cleared only when it was selected before the press as well.
                ' Push and radio buttons always return to unselected.
                If Me.mIsAction = ButtonType.チェック Then
                        If Me.mIsSelected = True And Me.mIsPreMouseDown = True Then
                                Me.mIsSelected = False
                        End If
                Else
                        Me.mIsSelected = False
                End If

                ' The repaint comes before the events, so handlers that change the selection need
                ' a later Refresh to show it. MouseDown performs that Refresh.
                PictureBox1.Refresh()

                ' The choice uses the selection held on entry, before the reset above. For
                ' example, a push button pressed and released inside has it True and raises
                ' _MyClick.
                If preSelectedStatus Then
                        If isDoubleClick Then
                                RaiseEvent _MyDoubleClick(Me, New System.EventArgs)
                        Else
                                RaiseEvent _MyClick(Me, New System.EventArgs)
                        End If
                Else
                        If Me.mIsAction = ButtonType.チェック Then
                                RaiseEvent _MyUnClick(Me, New System.EventArgs)
                        End If
                End If

        End Sub
        Private Sub PictureBox1_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
                ' All drawing goes through myInvalidate, so Refresh, Enabled and every mouse
                ' handler repaint through this path.
                myInvalidate(e.Graphics)
        End Sub

        ''' <summary>
        ''' Hands callers the control's components container.
        ''' </summary>
        Public Function _MyGetComponents() As System.ComponentModel.IContainer
                Return components
        End Function

End Class
