' Drives the weekly service schedule screen of a care plan: a plan picked in the date combo is
' loaded with its weekly entries, held in the shared list on cデータ_計画書_計画書3, and shown three ways,
' in the week view, the per-type list and the 48-row daily activity list. A new entry starts when
' a service-type button is dragged onto the week view. The drop, a double-click or a move in the
' view opens the service dialog through Run, and サービス種類吹き出し_Closed then merges, removes or reverts
' entries by 更新キー before both views are rebuilt. TBL_計画書１ decides between preventive and home-care
' tables, and the 小規模多機能 and 複合型 licence flags decide which type buttons appear and how type codes
' map. The activity scroll bar, the hour gauge and the week view share mView週間_Top時間 at two
' half-hour rows per hour.
Imports FCLib.FC定数

''' <summary>
''' The screen works on preventive tables when TBL_計画書１ is overridden to return the preventive
''' basic-info table, which is what mIs予防 tests.
''' </summary>
Public Class c計画書_居宅_計画書3
    Inherits C画面_基本

    '=========================================== メンバー関数 おおもと
#Region "メンバー関数 おおもと"
    ''' <summary>
    ''' Created in the constructor and set to Nothing by クライアントForm_Nothing; every handler below
    ''' except クライアントForm_最小化 reaches its controls through it without checking for Nothing.
    ''' </summary>
    Private WithEvents クライアントForm As f計画書_居宅_週間
    '-------------------------------------------------------
#End Region

#Region "共通ListView、Lب関数"
    Private mIs施設系 As Boolean = False
    ''' <summary>
    ''' Filter template for the plan list; InvokeMakeList fills {0} with mKey1, which
    ''' クライアントForm_Myプログラム開始 passes as the selected user key.
    ''' </summary>
    Private mFindStr As String = "[FK_利用者] = '{0}'"
    Private mKey1 As String = ""
    Private mKey2 As String = ""
    Private mKey3 As String = ""
    Private mKey4 As String = ""
    ''' <summary>
    ''' Highest plan number first, so index 0 of the date combo is the latest plan, which is what
    ''' カテゴリ別共通リスト_Click selects when it resets the stored index to 0.
    ''' </summary>
    Private mOrderStr As String = "Order By [計画書番号] desc"
    Private mData As cデータ_計画書_計画書3
    ''' <summary>
    ''' Filled in the same order as the combo items, so cmb計画作成日.SelectedIndex indexes straight into
    ''' it; mIs予防 decides whether this list or mViewList_予防 is used.
    ''' </summary>
    Private mViewList() As cデータ_計画書_計画書1
    Private mViewList_予防() As cデータ_予防計画書_基本情報1
    Private 選択リストData As FCLib.cComboData
    ''' <summary>
    ''' Last user whose plan list was loaded; クライアントForm_Myプログラム開始 refills the combo only when the
    ''' selected user differs from it.
    ''' </summary>
    Private mOldRiyosya As String

    ''' <summary>
    ''' Two-character type taken from the end of the clicked type button's name; dispボタン_サービス種類
    ''' draws the button with the same suffix as selected.
    ''' </summary>
    Private mサービス種類 As String
    ''' <summary>
    ''' Set from the focused button's name by set座標_開始_btnドラッグ中サービス種類 and reset to 未定義 once the
    ''' dialog opens; while it is set, type codes go through the 予定管理色 conversions and 7X default
    ''' lengths follow its kind.
    ''' </summary>
    Private m小規模多機能サービス種別 As en.小規模多機能サービス種別
    ''' <summary>
    ''' Buttons repainted by dispボタン_サービス種類; it is filled only in the 小規模多機能 branch of
    ''' クライアントForm_Myプログラム開始.
    ''' </summary>
    Private mサービス種類ボタンList() As MyButton = {}
    ''' <summary>
    ''' Floating picture box standing in for the type button being dragged: laid over the button on
    ''' focus, moved with the mouse, and sized like a schedule block while over the week view.
    ''' </summary>
    Private WithEvents btnドラッグ中サービス種類 As PictureBox
    ''' <summary>
    ''' Mouse position inside the drag box at MouseDown; moves are applied as differences from it,
    ''' and its X is reset to half the box width when the box resizes to a day column.
    ''' </summary>
    Private mDragSyuruiStartXY As Point
    ''' <summary>
    ''' True while the grab point lies over the week view; MouseUp reads it to decide whether the
    ''' new entry gets a pixel rectangle or an empty one.
    ''' </summary>
    Private mIsDragInView As Boolean
    ''' <summary>
    ''' Form coordinates of the week view's drawing area, recomputed on each drag move and
    ''' subtracted on drop to make the entry's rectangle view-relative.
    ''' </summary>
    Private mViewLeft As Integer
    Private mViewTop As Integer
    ''' <summary>
    ''' Caption painted on the drag box; cleared over the view and restored from mSaveCaption when
    ''' the box leaves it.
    ''' </summary>
    Private mSyuruiCaption As String
    Private mSaveCaption As String
    ''' <summary>現在のサービス種別</summary>
    Private mSyuruiFocusNo As String
    Private mSyuruiFaceColor As Color

    ''' <summary>
    ''' Band colours for disp時間ゲージ: 日中 covers hours 8 to 17, 深夜 hours below 6 and from 22, 夜朝 the
    ''' rest; each band is a gradient from the 暗色 to the 明色.
    ''' </summary>
    Private Color_日中_明色 As Color = Color.FromArgb(232, 235, 207)
    Private Color_日中_暗色 As Color = Color.FromArgb(241, 242, 214)
    Private Color_夜朝_明色 As Color = Color.FromArgb(201, 234, 207)
    Private Color_夜朝_暗色 As Color = Color.FromArgb(210, 241, 214)
    Private Color_深夜_明色 As Color = Color.FromArgb(133, 180, 242)
    Private Color_深夜_暗色 As Color = Color.FromArgb(114, 170, 242)
    Private Color_時間帯_枠色 As Color = Color.FromArgb(209, 210, 179)
    ''' <summary>現在の週間ビューの開始時間</summary>
    Private mView週間_Top時間 As Integer = 7

    ''' <summary>吹き出し－キャンセル後の処理</summary>
    Private m吹き出しキャンセル後の処理 As FCLib.en.定義_吹き出しキャンセル後の処理
    ''' <summary>
    ''' Display entry the dialog was opened for; サービス種類吹き出し_Closed finds it again by 更新キー, and
    ''' m吹き出しキャンセル後の処理 decides whether a cancel removes it (削除済み, set on a drop) or reverts it
    ''' (表示済み, set after each close).
    ''' </summary>
    Private m吹き出し表示用データ As c表示用スケジュール_共通
    '-------------------------------------------------------
#End Region

#Region "変更可能画面情報"
    ''' <summary>
    ''' Replaced by a fresh instance for the current month on every plan selection; it holds the 48
    ''' activity rows shown on screen and is handed to the service dialog.
    ''' </summary>
    Private WithEvents m請求計算情報 As c請求_利用者情報
    ''' <summary>
    ''' Wraps the activity panel, its scroll bar and its history control; its scroll, top-hour and
    ''' value events are handled near the end of this class.
    ''' </summary>
    Private WithEvents m主な日常生活上の活動 As c計画書_活動状況リスト
    '-------------------------------------------------------
#End Region

    Private mBtn週間プランから複写 As Button
    ''' <summary>
    ''' Combo item selected before the latest change, put back when the base class cancels the
    ''' switch.
    ''' </summary>
    Private mOldObj As FCLib.cComboData
    ''' <summary>
    ''' Set while the combo selection is restored in code, so the SelectedValueChanged that the
    ''' restore raises is ignored.
    ''' </summary>
    Private mIsIgnoreEvent As Boolean
    ''' <summary>
    ''' True only while the base class's カテゴリ別共通リスト_Clicking runs; bc保存成功 then skips reloading the
    ''' screen.
    ''' </summary>
    Private mIs画面切替え直前 As Boolean = False

    ''' <summary>
    ''' The constructor attaches a clicking handler only when this returns a My予防_計画書PageButton.
    ''' </summary>
    Public Overridable ReadOnly Property MyPageButton As Control
        Get
            Return New My居宅_計画書PageButton
        End Get
    End Property

    '====================================================
    '   ■DB_アクセス 
    '====================================================
#Region "  DB_アクセス"
#Region "   !!未定義!!  DB定義 TBL_＊ in FCLib.vb"
    ''' <summary>
    ''' Table names come from FCLib.mAdo; overriding TBL_計画書１ also switches mIs予防.
    ''' </summary>
    Public Overridable ReadOnly Property TBL_計画書１ As String
        Get
            Return FCLib.mAdo.TBL_KEIKAKUSYO_1
        End Get
    End Property
    Public Overridable ReadOnly Property TBL_計画書３ As String
        Get
            Return FCLib.mAdo.TBL_KEIKAKUSYO_3
        End Get
    End Property

    Public Overridable ReadOnly Property TBL_計画書_週間 As String
        Get
            Return FCLib.mAdo.TBL_KEIKAKUSYO_WEEK
        End Get
    End Property
#End Region
#End Region


    '====================================================
    '   ■bc＊＊＊＊ （Base Class 関数のオーバーライド）
    '====================================================
#Region "   ””Base Class 関数のオーバーライド””"
    ''' <summary>
    ''' Preventive mode is decided by comparing the plan table name with the preventive basic-info
    ''' table name; list, print, conversion and layout choices below branch on it.
    ''' </summary>
    Private ReadOnly Property mIs予防() As Boolean
        Get
            Return (TBL_計画書１ = "T_サービス計画_予防_基本情報1")
        End Get
    End Property

    ''' <summary>
    ''' Builds the client form, places the page button, sizes the type list, creates the drag box
    ''' and activity list, wires all handlers, registers the form with Run, and only after that
    ''' creates mData from the base class's control list.
    ''' </summary>
    Public Sub New()
        Dim c As Control
        クライアントForm = New f計画書_居宅_週間

        Me.mIs施設系 = False
        '' === PageButton
        c = MyPageButton
        クライアントForm.Controls.Add(c)
        Dim c_base As Control = c
        ' The page button sits at 18,103 on the form, in front of any overlapping control.
        c_base.Left = 18
        c_base.Top = 103
        c_base.BringToFront()

        If TypeOf (c) Is My居宅_計画書PageButton Then
            Dim 計画書PageButton1 As My居宅_計画書PageButton = CType(c, My居宅_計画書PageButton)
        ElseIf TypeOf (c) Is My予防_計画書PageButton Then
            Dim 計画書PageButton As My予防_計画書PageButton = CType(c, My予防_計画書PageButton)
            AddHandler 計画書PageButton._MyButtonsClicking, AddressOf クライアントForm_計画書PageButtonsClicking
        End If
        ''' 印刷対象選択用
        With クライアントForm
            .lst種類別_週間スケジュール.Height = 306
            ' The list's container is kept 21 px (17 + 4) taller than the list, so a list of 306
            ' px gives a container of 327 px.
            .lst種類別_週間スケジュール.Parent.Height = .lst種類別_週間スケジュール.Height + 17 + 4
            ''
            btnドラッグ中サービス種類 = New PictureBox
            btnドラッグ中サービス種類.Cursor = Cursors.Hand
            ' The drag box is added to the form itself, not to a group, so its Location is in the
            ' same form coordinates as mViewLeft and mViewTop.
            .Controls.Add(btnドラッグ中サービス種類)
            ''
            m主な日常生活上の活動 = New c計画書_活動状況リスト(.base主な日常生活上の活動, .scrl主な日常生活上の活動, .hist活動状況1)
            ''
            .txt居宅S計画3_週単位以外のサービス.ContextMenuStrip = New cMyContextMenu(TBL_計画書３, "週単位以外のサービス")
            ''
            If FCLib.PropIni.IsDebug_週間プランから週間計画 Then
                'プランから複写機能
                mBtn週間プランから複写 = .btn週間から
                With mBtn週間プランから複写
                    .Left = クライアントForm.btn印刷.Left - クライアントForm.btn印刷.Width * 2 - 10
                    .Top = クライアントForm.btn印刷.Top
                    .Width = クライアントForm.btn印刷.Width
                    .Height = クライアントForm.btn印刷.Height
                    .Text = "週間から"
                    AddHandler .Click, AddressOf クライアントForm_btn週間プランから複写Click
                    .BringToFront()
                End With
            End If
            ' The first checkbox is the inverse of its stored setting, which records hiding the
            ' office name; the second matches its setting.
            .chkサービス事業所名を表示.Checked = Not FCLib.PropIni.Is印刷_週間計画書_サービス事業所名なし
            .chkサービス提供時間を表示.Checked = FCLib.PropIni.Is印刷_週間計画書_サービス提供時間あり

        End With
        ''
        Call AddHandler_Sub()
        ' The form is handed to Run before mData is built from MyBase.CreateControlList.
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        ''
        Dim m計画書1_1List As List(Of cItemData) = MyBase.CreateControlList
        mData = New cデータ_計画書_計画書3(m計画書1_1List, TBL_計画書３, TBL_計画書_週間)
        '
        m利用者リスト.s_利用者リスト作成日順再表示_サービス計画()
        FCLib.PropLog.Debug週間計画書Log("週間計画書 画面 Enter")
    End Sub

    ''' <summary>
    ''' Runs on screen start, after a successful save and on a user change: reloads the plan list
    ''' for a new user, enables controls by whether any plan exists, lays out type buttons for the
    ''' licence in force, and refreshes the user panel and shared list.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        Me.IsUpdate = False
        ' The combo is refilled, and a plan reselected through its SelectedIndex, only when the
        ' selected user has changed since the last load.
        If mOldRiyosya <> mFirstCare_共通情報.Selected利用者Key Then
            mOldRiyosya = mFirstCare_共通情報.Selected利用者Key
            Call Me.InvokeMakeList(mFindStr, mFirstCare_共通情報.Selected利用者Key, , , , mOrderStr)
        End If
        ' With no plan for the user, EnableControls(False) disables the form and clears every
        ' view.
        If mIs予防 Then
            If mViewList_予防 IsNot Nothing Then
                If mViewList_予防.Length > 0 Then
                    EnableControls(True)
                Else
                    EnableControls(False)
                End If
            Else
                EnableControls(False)
            End If
        Else
            If mViewList IsNot Nothing Then
                If mViewList.Length > 0 Then
                    EnableControls(True)
                Else
                    EnableControls(False)
                End If
            Else
                EnableControls(False)
            End If
        End If
        ''
        Dim FCコントロールList() As Control = {Me.btnドラッグ中サービス種類, クライアントForm.btn新規, クライアントForm.btn削除}

        If mIs施設系 Then
            ReDim Preserve FCコントロールList(UBound(FCコントロールList) + 3)
            FCコントロールList(UBound(FCコントロールList) - 2) = クライアントForm.grp訪問系
            FCコントロールList(UBound(FCコントロールList) - 1) = クライアントForm.grp通所系
            FCコントロールList(UBound(FCコントロールList) - 0) = クライアントForm.btn週間から
            クライアントForm.grpその他.Top = クライアントForm.grp訪問系.Top
        End If

        ' In the 小規模多機能 edition the buttons are stacked in one column from Top 20 with a 4 px gap;
        ' only the 13, 14, 31 and 7X buttons named in the If below are shown, the others stay
        ' hidden through Continue For.
        If FCLib.FC.Is小規模多機能版_認証済み Then
            '小規模多機能　訪問看護
            ''''
            With クライアントForm

                Dim サービス種類FCコントロールList() As MyButton = {.btn種類_11, .btn種類_12, .btn種類_13, .btn種類_14, .btn種類_15, .btn種類_16,
                                                      .btn種類_31, .btn種類_71, .btn種類_72, .btn種類_73, .btn種類_73_15, .btn種類_73_11,
                                                      .btn種類_73_21, .btn種類_78}
                ' The 複合型 edition drops btn種類_13 from the list and adds btn種類_77_13.
                If fc_.Is複合型サービス版_認証済み Then
                    ''77 訪問リハ、居宅療養、夜間訪問、認知通所、定期巡回　適用外
                    ''     訪問看護はサービスダイアログで対応＜週間計画書２－５．２－６＞
                    ''
                    サービス種類FCコントロールList = {.btn種類_11, .btn種類_12, .btn種類_14, .btn種類_15, .btn種類_16,
                                                      .btn種類_31, .btn種類_71, .btn種類_72, .btn種類_73, .btn種類_73_15, .btn種類_73_11,
                                                      .btn種類_77_13,
                                                      .btn種類_73_21, .btn種類_78}
                End If
                Me.mサービス種類ボタンList = サービス種類FCコントロールList

                Dim w_Day_Top As Integer = 20
                For Each c As MyButton In サービス種類FCコントロールList
                    c.Visible = False
                    If c.Equals(.btn種類_13) OrElse
                        c.Equals(.btn種類_14) OrElse
                        c.Equals(.btn種類_31) Then
                    ElseIf c.Equals(.btn種類_73) OrElse
                        c.Equals(.btn種類_73_11) OrElse
                        c.Equals(.btn種類_77_13) OrElse
                        c.Equals(.btn種類_73_15) OrElse c.Equals(.btn種類_73_21) Then
                    Else
                        Continue For
                    End If
                    c.Visible = True
                    c.Top = w_Day_Top
                    w_Day_Top += c.Height + 4

                    ' Under 複合型 the 7X buttons get short names for service 77 by kind, btn種類_73 is
                    ' captioned 看多機, and btn種類_13 is hidden again after the loop made it visible.
                    If fc_.Is複合型サービス版_認証済み Then
                        ''
                        Dim sno As Integer = 77
                        If c.Equals(.btn種類_73_11) Then
                            .btn種類_73_11._My文字列 = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(sno, en.小規模多機能サービス種別.訪問)
                        ElseIf c.Equals(.btn種類_77_13) Then
                            .btn種類_77_13._My文字列 = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(sno, en.小規模多機能サービス種別.複合型サービス_訪問看護)
                        ElseIf c.Equals(.btn種類_73_15) Then
                            .btn種類_73_15._My文字列 = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(sno, en.小規模多機能サービス種別.通所)
                        ElseIf c.Equals(.btn種類_73_21) Then
                            .btn種類_73_21._My文字列 = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(sno, en.小規模多機能サービス種別.宿泊)
                        ElseIf c.Equals(.btn種類_73) Then
                            .btn種類_73._My文字列 = "看多機"
                        End If
                        .btn種類_13.Visible = False
                    End If
                Next
                ' The group height is w_Day_Top + h - 14 for buttons h px high, which leaves h -
                ' 10 px below the last button.
                .btn種類_73.Parent.Height = w_Day_Top + .btn種類_73.Height - 14
                .grp訪問系.Text = "居宅系"
                .grp通所系.Visible = False
                .grpその他.Top = .grp訪問系.Top + .grp訪問系.Height + 10

            End With
        Else
            クライアントForm.btn種類_73.Visible = False
            クライアントForm.btn種類_73_11.Visible = False
            クライアントForm.btn種類_77_13.Visible = False
            クライアントForm.btn種類_73_15.Visible = False
            クライアントForm.btn種類_73_21.Visible = False
            クライアントForm.btn種類_76.Top = クライアントForm.btn種類_73.Top
        End If

        ' Preventive mode outside the 小規模多機能 edition hides btn種類_76 and sets the home-visit group
        ' to 26 * 5 + 15 = 145 px, room for five 26 px rows.
        If mIs予防 Then
            If FCLib.FC.Is小規模多機能版_認証済み Then
            Else
                クライアントForm.btn種類_76.Visible = False
                クライアントForm.grp訪問系.Height = 26 * 5 + 15
            End If
        End If

        With クライアントForm
            ' New and delete stay hidden: plans are chosen in the combo, and entries are removed
            ' through the view or the dialog.
            .btn新規.Visible = False
            .btn削除.Visible = False
        End With
        ''
        Me.bcShow利用者パネル(mFirstCare_共通情報.Selected利用者Key)
        Me.Notifyカテゴリ別共通リスト_Refresh()
        ''
        ''-- これを最後に入れると、一回だけそう入力されことが抑制できる最終方法
        MyBase.IsUpdate = False
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        Me.クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Me.mData
    End Function
    Public Overrides Function Getフォーム_クライアント() As Form
        Return Me.クライアントForm
    End Function

    ''' <summary>
    ''' No field check is made on this screen; every record is accepted.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        With Me.mData
        End With
        Return True
    End Function
#End Region

    ''' <summary>
    ''' Follows the form's VisibleChanged: the shared category list is shown while the form is
    ''' visible and hidden otherwise.
    ''' </summary>
    Private Sub クライアントForm_最小化(sender As Object, e As EventArgs)
        If Me.クライアントForm Is Nothing Then
        ElseIf Me.クライアントForm.Visible Then
            Call カテゴリ別共通リスト_通常表示()
        Else
            Call カテゴリ別共通リスト_非表示()
        End If
    End Sub

    ''' <summary>
    ''' Every type button, including ones later hidden, gets the same click and focus handlers; the
    ''' last two characters of its name tell the handlers which type it is.
    ''' </summary>
    Private Sub AddHandler_Sub()
        With Me.クライアントForm
            AddHandler .VisibleChanged, AddressOf クライアントForm_最小化
            AddHandler .cmb計画作成日.SelectedValueChanged, AddressOf クライアントForm_計画書作成日リストSelected
            ''サービス種類
            AddHandler .btn種類_11._MyClick, AddressOf クライアントForm_Setサービス種類_モード
            AddHandler .btn種類_11._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
            AddHandler .btn種類_12._MyClick, AddressOf クライアントForm_Setサービス種類_モード
            AddHandler .btn種類_12._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
            AddHandler .btn種類_13._MyClick, AddressOf クライアントForm_Setサービス種類_モード
            AddHandler .btn種類_13._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
            AddHandler .btn種類_14._MyClick, AddressOf クライアントForm_Setサービス種類_モード
            AddHandler .btn種類_14._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
            AddHandler .btn種類_15._MyClick, AddressOf クライアントForm_Setサービス種類_モード
            AddHandler .btn種類_15._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
            AddHandler .btn種類_16._MyClick, AddressOf クライアントForm_Setサービス種類_モード
            AddHandler .btn種類_16._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
            AddHandler .btn種類_31._MyClick, AddressOf クライアントForm_Setサービス種類_モード
            AddHandler .btn種類_31._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
            AddHandler .btn種類_72._MyClick, AddressOf クライアントForm_Setサービス種類_モード
            AddHandler .btn種類_72._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
            AddHandler .btn種類_71._MyClick, AddressOf クライアントForm_Setサービス種類_モード
            AddHandler .btn種類_71._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
            AddHandler .btn種類_73._MyClick, AddressOf クライアントForm_Setサービス種類_モード
            AddHandler .btn種類_73._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
            AddHandler .btn種類_73_11._MyClick, AddressOf クライアントForm_Setサービス種類_モード
            AddHandler .btn種類_73_11._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
            AddHandler .btn種類_73_15._MyClick, AddressOf クライアントForm_Setサービス種類_モード
            AddHandler .btn種類_73_15._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
            AddHandler .btn種類_73_21._MyClick, AddressOf クライアントForm_Setサービス種類_モード
            AddHandler .btn種類_73_21._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
            AddHandler .btn種類_77_13._MyClick, AddressOf クライアントForm_Setサービス種類_モード
            AddHandler .btn種類_77_13._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
            AddHandler .btn種類_99._MyClick, AddressOf クライアントForm_Setサービス種類_モード
            AddHandler .btn種類_99._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
            AddHandler .btn種類_76._MyClick, AddressOf クライアントForm_Setサービス種類_モード
            AddHandler .btn種類_76._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン

            AddHandler .btn種類_78._MyClick, AddressOf クライアントForm_Setサービス種類_モード
            AddHandler .btn種類_78._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン

            '' 週間スケジュールCtrlイベント
            AddHandler .My週間ビュー1._MyDel, AddressOf クライアントForm_Delete週間スケジュール
            ' The hour gauge beside the week view is painted by disp時間ゲージ.
            AddHandler .picゲージ_24時間.Paint, AddressOf disp時間ゲージ
            AddHandler .My週間ビュー1._MyClick, AddressOf クライアントForm_Click週間スケジュール
            AddHandler .My週間ビュー1._MyDoubleClick, AddressOf クライアントForm_DoubleClick週間スケジュール
            AddHandler .My週間ビュー1._MyChanged, AddressOf クライアントForm_Changed週間スケジュール
            AddHandler .My週間ビュー1._MyWheel, AddressOf クライアントForm_WheelMy週間ビュー1

            '' 週間スケジュールList   種類一覧
            AddHandler .lst種類別_週間スケジュール._MyListClicking, AddressOf クライアントForm_週間スケジュールリストClicking
            AddHandler .lst種類別_週間スケジュール._MyListClick, AddressOf クライアントForm_週間スケジュールリストClick
            AddHandler .lst種類別_週間スケジュール._MyListDoubleClick, AddressOf クライアントForm_週間スケジュールリストDoubleClick
            AddHandler .lst種類別_週間スケジュール._MyPainting, AddressOf クライアントForm_週間スケジュールリストPainting

            ' 主な日常生活上の活動　Scroll
            AddHandler .base主な日常生活上の活動.MouseWheel, AddressOf クライアントForm_Wheel主な日常生活上の活動

            AddHandler .chkサービス事業所名を表示.CheckedChanged, AddressOf クライアントForm_chkサービス事業所名を表示しない
            AddHandler .chkサービス提供時間を表示.CheckedChanged, AddressOf クライアントForm_chkサービス提供時間を表示する
        End With
    End Sub

    ''' <summary>
    ''' Copies a chosen weekly plan into this plan's entries. Type 99 rows with 時間指定区分 1 and 7X
    ''' reduction rows are skipped. Outside 小規模多機能 only rows of the screen's own kind stay: on the
    ''' preventive screen a row whose first two characters survive conversion to preventive, on the
    ''' home-care screen one whose first two characters survive conversion to home care.
    ''' </summary>
    Private Sub クライアントForm_btn週間プランから複写Click(sender As Object, e As EventArgs)
        ''-- プランから複写　ダイアログ
        If mData.FK_計画_基準 = 0 Then
            MsgBox("キーが見つかりません。")
        Else
            Dim dlg As New dlg週間からのスケジュール複写
            dlg.FK_利用者 = mData.FK_利用者
            If dlg.ShowDialog(クライアントForm) = DialogResult.Cancel Then
                Exit Sub
            End If
            Dim isプランから計画書 As Boolean = Me.mIs予防
            Dim プラン週間リスト As New List(Of c週間DB_データ)
            ''--
            For Each w_Ado As FCLib.cAdo In New FCLib.SelectAll("T_予定管理_居宅週間", String.Format("[FK_プラン_メイン] = '{0}'", dlg.選択後_週間_FK_プラン_メイン))
                Dim w As New c週間DB_データ
                w.LoadData_Ado(w_Ado)
                If 99 = FCLib.fc.ToInt(w.対象_サービス種類) AndAlso 1 = FCLib.fc.ToInt(w.対象_99_時間指定区分) Then Continue For
                If w.Is地域密着型_7X_減算独立行 Then Continue For
                ' In 小規模多機能 every remaining row is kept; unless 複合型 is also licensed, the
                ' preventive flag is recomputed from each kept row, so the last kept row decides
                ' the value passed on.
                If FCLib.FC.Is小規模多機能版_認証済み Then
                    プラン週間リスト.Add(w)
                    If fc_.Is複合型サービス版_認証済み Then
                    Else
                        isプランから計画書 = (c請求_基本.Get居宅To予防_サービス種類(w.対象_サービス種類) = Mid(w.対象_サービス種類, 1, 2))
                    End If
                Else
                    If mIs予防 AndAlso (c請求_基本.Get居宅To予防_サービス種類(w.対象_サービス種類) = Mid(w.対象_サービス種類, 1, 2)) Then
                    ElseIf Not mIs予防 AndAlso (c請求_基本.Get予防To居宅_サービス種類(w.対象_サービス種類) = Mid(w.対象_サービス種類, 1, 2)) Then
                    Else
                        Continue For
                    End If
                    プラン週間リスト.Add(w)
                End If
            Next
            ''-- DBプランから軸足の計画書スケジュールへ
            c週間DB_計画書.プラン週間から計画書スケジュールを作成(mData.FK_計画_基準, isプランから計画書, プラン週間リスト, cデータ_計画書_計画書3.計画書_週間リスト)
            ''-- 週間スケジュールビュー更新
            Me.IsUpdate = True
            Call dispList週間スケジュール(cデータ_計画書_計画書3.計画書_週間リスト)
            Call dispView週間_計画書表示(c表示用スケジュール_共通.Create計画書_週間スケジュールリスト(cデータ_計画書_計画書3.計画書_週間リスト), Nothing)
        End If
    End Sub

    ''' <summary>
    ''' The view is redrawn straight away so the changed setting shows in it.
    ''' </summary>
    Private Sub クライアントForm_chkサービス事業所名を表示しない(sender As Object, e As EventArgs)

        FCLib.PropIni.Is印刷_週間計画書_サービス事業所名なし = Not Me.クライアントForm.chkサービス事業所名を表示.Checked
        Me.クライアントForm.My週間ビュー1.Refresh()
    End Sub

    Private Sub クライアントForm_chkサービス提供時間を表示する(sender As Object, e As EventArgs)
        FCLib.PropIni.Is印刷_週間計画書_サービス提供時間あり = Me.クライアントForm.chkサービス提供時間を表示.Checked
        Me.クライアントForm.My週間ビュー1.Refresh()

    End Sub

    ''' <summary>
    ''' The type is the last two characters of the button name, so btn種類_15 gives 15 and btn種類_73_15
    ''' gives 15 as well.
    ''' </summary>
    Private Sub クライアントForm_Setサービス種類_モード(sender As Object, e As EventArgs)
        Dim btn As MyButton = CType(sender, MyButton)
        ''-- サービス種類
        Dim sv_種類 As String = Mid(btn.Name, btn.Name.Length - 1, 2)
        mサービス種類 = sv_種類
        Me.dispボタン_サービス種類()
    End Sub

    Private Sub クライアントForm_Focusサービス種類_ボタン(sender As MyButton, isOn As Boolean)
        Me.set座標_開始_btnドラッグ中サービス種類(sender, isOn)
    End Sub
    ''' <summary>
    ''' Repaints each button in mサービス種類ボタンList in its type's colours. The disabled look swaps the
    ''' bright and dark frame colours of the normal look, buttons are enabled only while a user is
    ''' selected, and the button whose suffix equals mサービス種類 is drawn selected.
    ''' </summary>
    Private Sub dispボタン_サービス種類()
        With Me.クライアントForm
            For Each btn As MyButton In Me.mサービス種類ボタンList
                With btn
                    Dim sv_種類 As String = Mid(btn.Name, btn.Name.Length - 1, 2)

                    Dim face色 As Color = PropIni_.SS_FaceColor(sv_種類, 255)
                    Dim dark影色 As Color = PropIni_.SS_DarkShadowColor(sv_種類, 255)
                    Dim bright影色 As Color = PropIni_.SS_BrightShadowColor(sv_種類, 255)

                    .Enabled = (mFirstCare_共通情報.Selected利用者Key <> "")
                    ._My無効_表面色 = face色
                    ._My無効_左上枠色 = dark影色
                    ._My無効_右下枠色 = bright影色
                    ._My無効_文字色 = Color.FromArgb(160, 160, 160)
                    ._My通常_左上枠色 = bright影色
                    ._My通常_右下枠色 = dark影色

                    ._MyIs選択状態 = (sv_種類 = mサービス種類)
                    .Refresh()
                End With
            Next
        End With
    End Sub
    ''' <summary>
    ''' Removes the plan entries whose 更新キー matches a deleted view entry. Matches are collected
    ''' first and removed afterwards because the list cannot change inside its own For Each; the
    ''' inner Exit For adds each plan entry at most once.
    ''' </summary>
    Private Sub クライアントForm_Delete週間スケジュール(sender As Object, delList As List(Of c表示用スケジュール_共通))
        Dim データ削除数 As Integer = 0
        Dim 削除スケジュールList As New List(Of c週間DB_計画書)
        For Each w計画書 As c週間DB_計画書 In cデータ_計画書_計画書3.計画書_週間リスト
            For Each del_Sc As c表示用スケジュール_共通 In delList
                If del_Sc.更新キー = w計画書.更新キー Then
                    削除スケジュールList.Add(w計画書)
                    Exit For
                End If
            Next
        Next
        For Each dataObj As c週間DB_計画書 In 削除スケジュールList
            cデータ_計画書_計画書3.計画書_週間リスト.Remove(dataObj)
        Next
        データ削除数 = 削除スケジュールList.Count
        ' Only an actual removal marks the screen changed, rebuilds both views with the current
        ' activity rows and reports the count.
        If データ削除数 > 0 Then
            Me.IsUpdate = True
            ' One slot per half hour, indices 0 to 47.
            Dim str活動状況リスト(47) As String
            str活動状況リスト = FC.s文字関係.RedimPreserve(str活動状況リスト, 47)
            For i_List As Integer = 0 To str活動状況リスト.Length - 1
                str活動状況リスト(i_List) = m請求計算情報.DB週間計画書_活動状況リスト(i_List)
            Next
            Call dispList週間スケジュール(cデータ_計画書_計画書3.計画書_週間リスト)
            Call dispView週間_計画書表示(c表示用スケジュール_共通.Create計画書_週間スケジュールリスト(cデータ_計画書_計画書3.計画書_週間リスト), str活動状況リスト)
            MsgBox(CStr(データ削除数) + " 件、削除しました")
        End If
    End Sub

    ''' <summary>
    ''' Every non-empty argument replaces its stored field, so a call without arguments repeats the
    ''' previous query. The filter is the template formatted with up to four keys, the list type
    ''' follows mIs予防, and the combo is rebuilt from the result.
    ''' </summary>
    Public Overrides Sub InvokeMakeList(Optional findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")
        Dim s_key1 As String = ""
        Dim s_key2 As String = ""
        Dim s_key3 As String = ""
        If findStr <> "" Then mFindStr = findStr
        If key1 <> "" Then mKey1 = key1
        If key2 <> "" Then mKey2 = key2
        If key3 <> "" Then mKey3 = key3
        If key4 <> "" Then mKey4 = key4
        If orderStr <> "" Then mOrderStr = orderStr
        ''
        s_key1 = ""
        s_key2 = ""
        s_key3 = ""

        If mIs予防 Then
            Me.mViewList_予防 = cデータ_基本.MakeList(Of cデータ_予防計画書_基本情報1)(TBL_計画書１, String.Format(mFindStr, mKey1, mKey2, mKey3, mKey4), mOrderStr, s_key1)
        Else

            Me.mViewList = cデータ_基本.MakeList(Of cデータ_計画書_計画書1)(TBL_計画書１, String.Format(mFindStr, mKey1, mKey2, mKey3, mKey4), mOrderStr, s_key1)
        End If
        List2MySelectList()
    End Sub

    ''' <summary>
    ''' Refills the date combo from the list matching mIs予防. Plan numbers are padded to two digits,
    ''' so plan 3 shows as 03; home-care items get a prefix of three blanks, or 小: for a 小規模多機能
    ''' plan, changed to 看: when 複合型 is licensed.
    ''' </summary>
    Private Sub List2MySelectList(Optional findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")
        With Me.クライアントForm.cmb計画作成日
            .Text = ""
            .BeginUpdate()
            .Items.Clear()

            If mIs予防 Then
                For Each P2 As cデータ_予防計画書_基本情報1 In mViewList_予防
                    .Items.Add(New FCLib.cComboData(Format(P2.計画書番号, "0#") + "　" + FCLib.fc.d日付関係.和暦YMD(P2.計画基準日), CStr(P2.PK_計画_基準)))
                Next
            Else
                For Each P As cデータ_計画書_計画書1 In mViewList
                    '
                    Dim fc_ As String = Space(3)
                    If P.Is小規模多機能計画 Then
                        fc_ = "小:"
                        If Global.FirstCareV5.fc_.Is複合型サービス版_認証済み Then
                            fc_ = Replace(fc_, "小", "看")
                        End If
                    End If
                    .Items.Add(New FCLib.cComboData(fc_ + Format(P.計画書番号, "0#") + " " + FCLib.fc.d日付関係.和暦YMD(P.S計画変更日), CStr(P.FK_計画_基準)))
                Next
            End If
            .EndUpdate()
            ' Setting SelectedIndex to the index kept in mBrivariaModule raises
            ' SelectedValueChanged, which loads that plan; the kept index must be below the item
            ' count.
            If .Items.Count > 0 Then
                Me.選択リストData = CType(.Items(0), FCLib.cComboData)
                If mIs予防 Then
                    .SelectedIndex = mBrivariaModule.m予防計画書SelectedIndex
                Else
                    .SelectedIndex = mBrivariaModule.m計画書1SelectedIndex
                End If
            End If
        End With
    End Sub
    Private Sub クライアントForm_リストClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.選択リストData = CType(Me.クライアントForm.cmb計画作成日.SelectedItem, FCLib.cComboData)
    End Sub

    ''' <summary>
    ''' Loads the plan picked in the combo. The base class may cancel the switch; then the previous
    ''' item is put back with events suppressed and nothing is loaded.
    ''' </summary>
    Private Sub クライアントForm_計画書作成日リストSelected(sender As Object, e As EventArgs)
        With Me.クライアントForm
            If mIsIgnoreEvent Then Exit Sub
            ''計画選択時
            Dim isCancel As Boolean = False
            Me.カテゴリ別共通リスト_Clicking(isCancel)
            If isCancel Then
                'List復元
                If mOldObj IsNot Nothing Then
                    mIsIgnoreEvent = True
                    .cmb計画作成日.SelectedItem = mOldObj
                    mIsIgnoreEvent = False

                    Return
                End If
            End If
            '
            mOldObj = CType(.cmb計画作成日.SelectedItem, FCLib.cComboData)
            Dim obj As FCLib.cComboData = CType(.cmb計画作成日.SelectedItem, FCLib.cComboData)
            If mIs予防 Then
                mBrivariaModule.m予防計画書SelectedIndex = .cmb計画作成日.SelectedIndex
            Else
                mBrivariaModule.m計画書1SelectedIndex = .cmb計画作成日.SelectedIndex
            End If

            ' Billing info is rebuilt for the current month, which becomes the week view's 当月 in
            ' dispView週間_計画書表示.
            m請求計算情報 = New c請求_利用者情報(en.請求計算方式.国保連請求_方式)
            m請求計算情報.請求年月_月初 = FCLib.fc.d日付関係.月初(d日付関係.当日())
            m請求計算情報.InitLoad(mFirstCare_共通情報.Selected利用者Key, d日付関係.月初(d日付関係.当日()), 請求_初期DB読込み_オプション.None, True)
            ' SelectedIndex addresses the view list directly because the combo was filled from it
            ' in the same order.
            If mIs予防 Then
                mData.計画書番号 = mViewList_予防(.cmb計画作成日.SelectedIndex).計画書番号
            Else
                mData.計画書番号 = mViewList(.cmb計画作成日.SelectedIndex).計画書番号
            End If

            ' The plan 3 record is loaded by base key; a record without a user is given the
            ' selected user.
            mData.LoadData(TBL_計画書３, String.Format("FK_計画_基準 = '{0}'", obj.内部キー))
            mData.FK_計画_基準 = FC.ToInt(obj.内部キー)
            If mData.FK_利用者 = "" Then
                mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
            End If
            mData.Data2Screen()
            '' 
            With Me.クライアントForm
                .My週間ビュー1._My表示ViewManager.Clear()
                .My週間ビュー1.Refresh()
            End With
            ''
            Dim s As String() = Split(mData.主な日常生活上の活動, vbCr)
            ' The stored activity text is rotated: its first 40 parts fill rows 8 to 47 and its
            ' last 8 parts fill rows 0 to 7. At two rows per hour, the text starts at row 8, which
            ' is hour 4. Parts missing after the split on vbCr are taken as empty.
            For i As Integer = 0 To 48 - 1
                If i < 40 Then
                    m請求計算情報.DB週間計画書_活動状況リスト(8 + i) = If(i < s.Length, s(i), "")
                Else
                    m請求計算情報.DB週間計画書_活動状況リスト(i - 40) = If(i < s.Length, s(i), "")
                End If
            Next
            ' The top hour is read before BeginUpdate and written back after it, so the scroll
            ' position set below is the one in force before this reload; the scroll-change handler
            ' near the end of this class is what rewrites mView週間_Top時間.
            Dim oldTop時間 = mView週間_Top時間
            m主な日常生活上の活動.BeginUpdate()
            mView週間_Top時間 = oldTop時間
            ' Two rows per hour: a top hour of 7 puts row 14 at the top.
            m主な日常生活上の活動.SetVScroll_TopIndex(mView週間_Top時間 * 2)
            For i As Integer = 0 To m請求計算情報.DB週間計画書_活動状況リスト.Length - 1
                m主な日常生活上の活動.Items(i) = m請求計算情報.DB週間計画書_活動状況リスト(i)
            Next
            m主な日常生活上の活動.EndUpdate()
            '
            dispList週間スケジュール(cデータ_計画書_計画書3.計画書_週間リスト)
            Call dispView週間_計画書表示(c表示用スケジュール_共通.Create計画書_週間スケジュールリスト(cデータ_計画書_計画書3.計画書_週間リスト), m請求計算情報.DB週間計画書_活動状況リスト)
            ' Cleared after all the filling, so loading the plan does not itself count as an edit.
            Me.IsUpdate = False

        End With
    End Sub

    Public Overrides Sub bcShow利用者パネル(PK_Key As String)
        Dim w情報 As cCashRiyosya = mCashManager.Get利用者情報(PK_Key)
        With Me.クライアントForm
            m利用者パネル情報.Set利用者パネル情報(.My利用者パネル1, w情報)
        End With
    End Sub

    ''' <summary>
    ''' Reloads the screen after a successful save, except for a save made while the base class
    ''' handles a switch request (mIs画面切替え直前).
    ''' </summary>
    Public Overrides Sub bc保存成功()
        With Me.mData
            If Me.mIs画面切替え直前 Then
            Else
                Call Me.クライアントForm_Myプログラム開始()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Rejoins the 48 activity rows into the stored text, the inverse of the split done on plan
    ''' selection: rows 8 to 47 come first, then rows 0 to 7, separated by vbCr, so row 8 is the
    ''' first part and row 7 the last.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        ''
        Dim iret As Boolean = MyBase.InvokeScreen2Data()
        If iret Then
            Dim w_share As String = ""
            For i As Integer = 8 To 56 - 1
                If i < 48 Then
                    If i > 8 Then
                        w_share += vbCr
                        w_share += Me.m主な日常生活上の活動.Items(i)
                    ElseIf i = 8 Then
                        w_share = Me.m主な日常生活上の活動.Items(i)
                    End If
                Else
                    w_share += vbCr + Me.m主な日常生活上の活動.Items(i - 48)
                End If
            Next
            Me.mData.主な日常生活上の活動 = w_share
        End If
        ' Activity history is recorded even when the base conversion fails.
        Me.m主な日常生活上の活動.ヒストリ保存()
        Return iret
    End Function

    ''' <summary>
    ''' Print settings are written to the ini before the base save; after a successful save each
    ''' stored activity line goes to the history.
    ''' </summary>
    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        ''
        With Me.クライアントForm
            FCLib.PropIni.Is印刷_週間計画書_サービス事業所名なし = Not .chkサービス事業所名を表示.Checked
            FCLib.PropIni.Is印刷_週間計画書_サービス提供時間あり = .chkサービス提供時間を表示.Checked
        End With

        Dim iret As Boolean = MyBase.InvokeSaveData(isNew)
        If iret Then
            Me.m主な日常生活上の活動.週間計画書データからのヒストリ保存(Split(Me.mData.主な日常生活上の活動, vbCr))
        End If
        Return iret
    End Function

    Public Overrides Function InvokeDeleteData() As Boolean
        Return MyBase.InvokeDeleteData()
    End Function

    ''' <summary>
    ''' Preselects the weekly table in the home-care print dialog and disables options that do not
    ''' apply to it; the user consent signature stays enabled.
    ''' </summary>
    Private Sub Printer_Loaded印刷ダイアログ_居宅(sender As Object, e As EventArgs)
        With CType(sender, Dlg印刷_サービス計画_居宅サービス計画_1_2_3)
            .Select印刷対象(.chk週間計画表)

            .chk計画書1事業者用.Enabled = False
            .chk交付者署名.Enabled = False
            .chk利用者同意署名.Enabled = True
            .chk計画書2改ページしない.Enabled = False
            .chk担当者会議_出席者捺印欄.Enabled = False
            .chkモニタリング記録者.Enabled = False

        End With
    End Sub
    ''' <summary>
    ''' The preventive dialog opens with the weekly table checked and its signature and draft
    ''' options enabled.
    ''' </summary>
    Private Sub Printer_Loaded印刷ダイアログ_予防(sender As Object, e As EventArgs)
        With CType(sender, Dlg印刷_サービス計画_予防サービス計画)
            .chk週間計画表.Checked = True
            .chk週間計画表.Enabled = True
            .chk週間計画表_利用者同意署名有.Enabled = True
            .chk原案として印刷.Enabled = True
            .chk原案作成日を印刷.Enabled = True
        End With
    End Sub

    ''' <summary>
    ''' Screen values are copied into mData first so the printout matches the screen; the preventive
    ''' path prints directly with DoPrint, the home-care one opens its dialog in landscape.
    ''' </summary>
    Public Overrides Function InvokePrintData() As Boolean
        Me.InvokeScreen2Data()
        If mIs予防 Then
            Dim p As New c印刷_サービス計画_予防サービス計画(クライアントForm, mFirstCare_共通情報.Selected利用者Key, mViewList_予防, Me.クライアントForm.cmb計画作成日.SelectedIndex, Me.mData, Me.mData.FK_計画_基準)
            AddHandler p.Loaded印刷ダイアログ, AddressOf Printer_Loaded印刷ダイアログ_予防
            p.DoPrint()
        Else

            Dim p As New c印刷_サービス計画_居宅サービス計画_1_2_3(クライアントForm, mFirstCare_共通情報.Selected利用者Key, mViewList, Me.クライアントForm.cmb計画作成日.SelectedIndex, FCLib.en.印刷_方向.横, Me.mData, Me.mData.FK_計画_基準)
            AddHandler p.Loaded印刷ダイアログ, AddressOf Printer_Loaded印刷ダイアログ_居宅
            p.Show印刷Dialog()
        End If
        Return True
    End Function


    ''' <summary>
    ''' Page buttons, tab-sheet buttons and the day/night tabs stay enabled whatever isEnabled is,
    ''' so page changes remain possible; disabling also clears the week view, activity lines, type
    ''' list and the non-weekly service text.
    ''' </summary>
    Private Sub EnableControls(isEnabled As Boolean)
        With クライアントForm
            For Each c As Control In .Controls
                Debug.Print("Name=" & c.Name)
                If InStr(c.Name, "計画書PageButton") > 0 OrElse
                   InStr(c.Name, "MyTabSheetボタン") > 0 Then
                    c.Enabled = True
                ElseIf InStr(c.Name, "Myタブ_") > 0 Then
                    ''日中夜間タブ
                    c.Enabled = True
                Else
                    c.Enabled = isEnabled
                End If
            Next
            If isEnabled = False Then
                .My週間ビュー1._My表示ViewManager.Clear()
                .My週間ビュー1.Refresh()

                m主な日常生活上の活動.ClearLines()
                Call dispList週間スケジュール(New List(Of c週間DB_計画書))
                .txt居宅S計画3_週単位以外のサービス.Text = ""
            End If
        End With
    End Sub
    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        MyBase.bcカテゴリ別共通リスト_Refresh()
        Me.Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    ''' <summary>
    ''' The flag is set around the base call so a save it triggers does not reload the screen
    ''' through bc保存成功.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        mIs画面切替え直前 = True
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        mIs画面切替え直前 = False
    End Sub

    ''' <summary>
    ''' An empty key is ignored; a new user starts at index 0, the latest plan under mOrderStr.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Riyosya As String)
        If PK_Riyosya = "" Then Exit Sub
        If mIs予防 Then
            mBrivariaModule.m予防計画書SelectedIndex = 0
        Else
            mBrivariaModule.m計画書1SelectedIndex = 0
        End If
        mFirstCare_共通情報.Selected利用者Key = PK_Riyosya
        Call クライアントForm_Myプログラム開始()
    End Sub

    '移動中座標　初期位置
    Private Sub btnドラッグ中サービス種類_MouseDown(sender As Object, e As MouseEventArgs) Handles btnドラッグ中サービス種類.MouseDown
        ' Records the grab point inside the box and clears the week view's selection before a drag
        ' starts.
        Me.mDragSyuruiStartXY = e.Location
        クライアントForm.My週間ビュー1._My表示ViewManager.Reset選択中解除_表示スケジュール()
        クライアントForm.My週間ビュー1.Refresh()
    End Sub

    ''' <summary>
    ''' While the left button is down the box follows the mouse by the change from the grab point.
    ''' The grab point in form coordinates (box location plus offset) is tested against the view
    ''' area; inside, the box takes a column's width and 17 px per half-hour row times the type's
    ''' default rows, so type 99 (120 minutes, 4 rows) is 68 px high.
    ''' </summary>
    Private Sub btnドラッグ中サービス種類_MouseMove(sender As Object, e As MouseEventArgs) Handles btnドラッグ中サービス種類.MouseMove
        With Me.btnドラッグ中サービス種類
            .Visible = True
            .Cursor = Cursors.Hand
            If e.Button = MouseButtons.Left Then 'マウスの左ボタンで移動
                Dim isSizeChanged As Boolean = False
                btnドラッグ中サービス種類.Location = New Point(btnドラッグ中サービス種類.Left + e.Location.X - Me.mDragSyuruiStartXY.X, btnドラッグ中サービス種類.Top + e.Location.Y - Me.mDragSyuruiStartXY.Y)
                Dim byouSu As Integer = 0
                Dim height As Integer = 0
                Me.mViewLeft = クライアントForm.baseビュー.Left + クライアントForm.picゲージ_24時間.Width
                Me.mViewTop = クライアントForm.baseビュー.Top + クライアントForm.pic曜日_日付ゲージ.Height
                Dim right As Integer = Me.mViewLeft + クライアントForm.My週間ビュー1.Width
                Dim bottom As Integer = Me.mViewTop + クライアントForm.My週間ビュー1.Height
                isSizeChanged = (btnドラッグ中サービス種類.Width <> クライアントForm.My週間ビュー1._MyTimeWidth)
                byouSu = クライアントForm.My週間ビュー1._MyTimeWidth
                height = 17
                ' For a 7X kind the focused suffix is a colour code, turned into a service type
                ' before the default length is looked up.
                If FCLib.fc.Is小規模多機能版_認証済み AndAlso Me.m小規模多機能サービス種別 <> en.小規模多機能サービス種別.未定義 Then
                    height *= Me.GetDefaultHeight_サービス種類(c共通_各サービス.小規模多機能.予定管理色サービス種類Toサービス種類(FCLib.fc.ToInt(mSyuruiFocusNo)))
                Else
                    height *= Me.GetDefaultHeight_サービス種類(mSyuruiFocusNo)
                End If
                If mViewLeft <= (btnドラッグ中サービス種類.Location.X + Me.mDragSyuruiStartXY.X) AndAlso _
                    (btnドラッグ中サービス種類.Location.X + Me.mDragSyuruiStartXY.X) <= right Then
                    If mViewTop <= (btnドラッグ中サービス種類.Location.Y + Me.mDragSyuruiStartXY.Y) AndAlso _
                    (btnドラッグ中サービス種類.Location.Y + Me.mDragSyuruiStartXY.Y) <= bottom Then
                        btnドラッグ中サービス種類.Width = byouSu
                        btnドラッグ中サービス種類.Height = height

                        mIsDragInView = True
                        ' On entering the view the grab point moves to the box's horizontal centre
                        ' and the caption is dropped; on leaving, the type-button size, saved
                        ' caption and white face come back.
                        If isSizeChanged Then
                            Me.mDragSyuruiStartXY.X = CInt((btnドラッグ中サービス種類.Width / 2))
                            mSyuruiCaption = ""
                            Me.mSyuruiFaceColor = PropIni_.SS_FaceColor(Me.mSyuruiFocusNo, 255)
                            Me.btnドラッグ中サービス種類.Refresh()
                        End If
                        Exit Sub
                    End If
                End If
                mIsDragInView = False
                btnドラッグ中サービス種類.Width = クライアントForm.btn種類_11.Width
                btnドラッグ中サービス種類.Height = クライアントForm.btn種類_11.Height
                If isSizeChanged Then
                    Me.mSyuruiCaption = Me.mSaveCaption
                    Me.mSyuruiFaceColor = Color.White
                    Me.btnドラッグ中サービス種類.Refresh()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' The box hides when the mouse leaves it and reappears when a type button gets focus again.
    ''' </summary>
    Private Sub btnドラッグ中サービス種類_MouseLeave(sender As Object, e As EventArgs) Handles btnドラッグ中サービス種類.MouseLeave
        btnドラッグ中サービス種類.Visible = False
    End Sub

    ''' <summary>
    ''' Turns a drop into a new display entry. The suffix becomes a service type: preventive on the
    ''' preventive tab, converted from the colour code for a 7X kind, and 73 or 75 become 77 under
    ''' 複合型. A drop inside the view gets the box's rectangle relative to the view, one outside gets
    ''' a zero rectangle and no times; the entry is added to the view and the dialog opens at once.
    ''' </summary>
    Private Sub btnドラッグ中サービス種類_MouseUp(sender As Object, e As MouseEventArgs) Handles btnドラッグ中サービス種類.MouseUp
        Dim isIn As Boolean = mIsDragInView
        Dim w_message As String = ""
        mIsDragInView = False
        ' A cancel of the dialog opened below removes this new entry instead of reverting it.
        Me.m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.削除済み
        With クライアントForm
            Dim s As String = mSyuruiFocusNo
            If Run.MinorNo = en.タブシート_番号.居宅サービス計画書_予防計画書 Then
                s = c請求_基本.Get居宅To予防_サービス種類(s)
            End If

            Dim sv_種類 As String = s
            If FCLib.fc.Is小規模多機能版_認証済み AndAlso Me.m小規模多機能サービス種別 <> en.小規模多機能サービス種別.未定義 Then
                sv_種類 = Format(c共通_各サービス.小規模多機能.予定管理色サービス種類Toサービス種類(FCLib.fc.ToInt(sv_種類)), "00")
            End If
            If fc_.Is複合型サービス版_認証済み Then
                If sv_種類 = "73" OrElse sv_種類 = "75" Then
                    sv_種類 = "77"
                End If
            End If

            ''----
            Dim w表示用スケジュール As c表示用スケジュール_共通 = c表示用スケジュール_共通.Create仮作成_表示用スケジュール(sv_種類,
                                                                             mFirstCare_共通情報.Selected利用者Key, "",
                                                                             DateJp.CDate(FCLib.fc.d日付関係.西暦YMDHMS(FCLib.fc.d日付関係.当日())),
                                                                             DateJp.CDate(FCLib.fc.d日付関係.西暦YMDHMS(FCLib.fc.d日付関係.当日())), "")
            With w表示用スケジュール
                If isIn Then
                    .left = btnドラッグ中サービス種類.Left - Me.mViewLeft
                    .top = btnドラッグ中サービス種類.Top - Me.mViewTop
                    .width = btnドラッグ中サービス種類.Width
                    .height = btnドラッグ中サービス種類.Height
                Else
                    .left = 0
                    .top = 0
                    .width = 0
                    .height = 0
                    .サービス開始日時 = Nothing
                    .サービス終了日時 = Nothing
                End If
                .Isボタン_状態 = en.ボタン_状態.選択中_Checked
                w_message = s
                If FCLib.fc.Is小規模多機能版_認証済み AndAlso Me.m小規模多機能サービス種別 <> en.小規模多機能サービス種別.未定義 Then
                    .小規模多機能_サービス種別 = c共通_各サービス.小規模多機能.予定管理色サービス種類To小規模多機能サービス種別(FCLib.fc.ToInt(s))
                    w_message = Format(c共通_各サービス.小規模多機能.予定管理色サービス種類Toサービス種類(FCLib.fc.ToInt(s)), "00")
                    .Is小規模多機能_宿泊スケジュール = (.小規模多機能_サービス種別 = en.小規模多機能サービス種別.宿泊)
                End If
            End With
            ''
            With Me.クライアントForm.My週間ビュー1
                ._My表示ViewManager.表示用スケジュールリスト.Add(w表示用スケジュール)
                If isIn Then
                    ' Calcドット数To時間 and the repaint run only when the rectangle came from a drop
                    ' inside the view.
                    .Calcドット数To時間()
                    .Refresh()
                End If
            End With
            ''--
            btnドラッグ中サービス種類.Width = 0
            btnドラッグ中サービス種類.Height = 0
            ''
            Call クライアントForm_DoubleClick週間スケジュール(Nothing, w表示用スケジュール)
        End With
        FCLib.PropLog.Debug週間計画書Log("週間計画書 サービスダイアログ表示 Completed■■■■■■■■■■■■■■■■")
    End Sub


    ''' <summary>
    ''' Draws the box as a 3D button in the type's colours with a translucent face (alpha 96), then
    ''' the caption at 8 px for captions starting GH or three characters long, 14 px for two
    ''' characters, otherwise 2 px.
    ''' </summary>
    Private Sub btnドラッグ中サービス種類_Paint(sender As Object, e As PaintEventArgs) Handles btnドラッグ中サービス種類.Paint
        Dim g As Graphics
        Dim left, top As Integer
        Dim Width, height As Integer
        Dim g3DData As FCLib.g3D_Data
        g = e.Graphics
        left = 0
        top = 0
        Width = btnドラッグ中サービス種類.Width
        height = btnドラッグ中サービス種類.Height
        g3DData = New FCLib.g3D_Data
        g3DData.表面色 = PropIni_.SS_FaceColor(Me.mSyuruiFocusNo, 96)
        g3DData.暗影色 = PropIni_.SS_DarkShadowColor(Me.mSyuruiFocusNo, 255)
        g3DData.明影色 = PropIni_.SS_BrightShadowColor(Me.mSyuruiFocusNo, 255)
        g3DData.文字色 = Color.Black
        g3DData.文字列 = Me.mSyuruiCaption
        g3DData.文字表示位置 = FCLib.en.表示位置.左上

        FC.gグラフィック関係.draw3Dボタン(g, left, top, left + Width - 1, top + height - 1, g3DData)

        left = 2
        If Mid(g3DData.文字列, 1, 2) = "GH" Then
            left = left + 6
        ElseIf Len(g3DData.文字列) = 2 Then
            left = left + 12
        ElseIf Len(g3DData.文字列) = 3 Then
            left = left + 6
        End If

        FC.gグラフィック関係.draw文字列(g, left, 3, g3DData.文字列)

    End Sub

    '============================================================
    '■処理関数
    '============================================================

    Private Sub set座標_開始_btnドラッグ中サービス種類(iBtnサービス種類 As MyButton, isOn As Boolean)
        ' Lays the box exactly over the focused button in form coordinates (button location plus
        ' its parent's offset) and takes its caption and two-character suffix; in 小規模多機能 the full
        ' name picks the 7X kind, so btn種類_73_21 gives 宿泊 with suffix 21.
        Dim location As Point
        With Me.btnドラッグ中サービス種類
            location = New Point(iBtnサービス種類.Location.X + iBtnサービス種類.Parent.Left,
                                 iBtnサービス種類.Location.Y + iBtnサービス種類.Parent.Top)
            ''
            .BringToFront()
            .Location = location
            .Size = iBtnサービス種類.Size
            .Visible = True

            Me.mSyuruiCaption = iBtnサービス種類._My文字列
            Me.mSaveCaption = Me.mSyuruiCaption
            Me.mSyuruiFocusNo = Mid(iBtnサービス種類.Name, Len(iBtnサービス種類.Name) - 1, 2)
            Me.mSyuruiFaceColor = Color.White
            ''
            If FCLib.fc.Is小規模多機能版_認証済み Then

                Select Case iBtnサービス種類.Name
                    Case "btn種類_73_15"
                        Me.m小規模多機能サービス種別 = en.小規模多機能サービス種別.通所
                    Case "btn種類_73_11"
                        Me.m小規模多機能サービス種別 = en.小規模多機能サービス種別.訪問
                    Case "btn種類_77_13"
                        Me.m小規模多機能サービス種別 = en.小規模多機能サービス種別.複合型サービス_訪問看護
                    Case "btn種類_73_21"
                        Me.m小規模多機能サービス種別 = en.小規模多機能サービス種別.宿泊
                    Case Else
                        Me.m小規模多機能サービス種別 = FCLib.en.小規模多機能サービス種別.未定義
                End Select
            Else
                Me.m小規模多機能サービス種別 = FCLib.en.小規模多機能サービス種別.未定義
            End If

        End With
    End Sub
    ''' <summary>
    ''' Group header rows carry an empty key and are ignored; an entry row opens the dialog for the
    ''' view entry with the same key.
    ''' </summary>
    Private Sub クライアントForm_週間スケジュールリストDoubleClick(ByVal Index As Integer, ByRef obj As FCLib.cComboData)
        Dim cD As FCLib.cComboData = obj
        Dim key As String = cD.内部キー
        If "" = key Then Exit Sub
        For Each sdSc As c表示用スケジュール_共通 In クライアントForm.My週間ビュー1._My表示ViewManager.表示用スケジュールリスト
            If key = sdSc.更新キー Then
                Call クライアントForm_DoubleClick週間スケジュール(New Object(), sdSc)
                Exit Sub
            End If
        Next
        cD = Nothing
    End Sub
    ''' <summary>
    ''' Before a list click is handled, every checked view entry goes back to normal, so only the
    ''' clicked one ends up selected.
    ''' </summary>
    Private Sub クライアントForm_週間スケジュールリストClicking(ByVal sender As MyButton, ByRef isCancel As Boolean, ByRef obj As FCLib.cComboData)
        With クライアントForm
            If .My週間ビュー1._My表示ViewManager.表示用スケジュールリスト IsNot Nothing Then
                'リストが存在すれば
                For Each w_Spd As c表示用スケジュール_共通 In .My週間ビュー1._My表示ViewManager.表示用スケジュールリスト
                    If w_Spd Is Nothing OrElse w_Spd.Isボタン_状態 <> en.ボタン_状態.選択中_Checked Then Continue For
                    w_Spd.Isボタン_状態 = en.ボタン_状態.通常
                Next
            End If
        End With
    End Sub
    ''' <summary>
    ''' Selects in the week view the entry whose key the clicked row carries.
    ''' </summary>
    Private Sub クライアントForm_週間スケジュールリストClick(ByVal Index As Integer, ByRef obj As FCLib.cComboData)
        Dim cD As FCLib.cComboData = obj
        Dim key As String = cD.内部キー
        If "" = key Then Exit Sub
        With クライアントForm
            .My週間ビュー1.SelectSchedule(key)
        End With
        cD = Nothing
    End Sub

    ''' <summary>
    ''' Draws each row itself (IsNoDisp). Header rows, whose key is empty, are split at 件: with the
    ''' header format of make種類別_週間スケジュールリスト the title takes 6 characters and the count 3, so for 件
    ''' at position 10 characters 1 to 6 are drawn bold at x 3 and the count with 件 at x 80.
    ''' </summary>
    Private Sub クライアントForm_週間スケジュールリストPainting(sender As MyButton, g As Graphics, Status As en.ボタン_表示状態, ByRef cd As FCLib.cComboData, ByRef IsNoDisp As Boolean, ByRef g3dList As Collection)
        IsNoDisp = True
        Dim face_Color As Color
        Dim backColor As Color
        Dim crColor As String
        With cd
            If "" = Mid(.内部キー, 1, 1) Then
                crColor = cd.表示テキスト情報(0).表示テキスト
                FC.gグラフィック関係.draw四角形_グラデーション(g, 0, 0, sender.Width, sender.Height - 1, _
                                             Color.FromArgb(212, 216, 220), Color.FromArgb(228, 230, 233))
                FC.gグラフィック関係.draw直線(g, 0, sender.Height - 1, sender.Width, sender.Height - 1, Color.FromArgb(0, 153, 255), 1)
                Dim i_pos As Integer = InStr(crColor, "件")
                FC.gグラフィック関係.draw文字列(g, 3, 2, Mid(crColor, 1, i_pos - 4), Color.Black, "ＭＳ ゴシック", 9, True)
                FC.gグラフィック関係.draw文字列(g, 80, 2, Mid(crColor, i_pos - 3), Color.Black, "ＭＳ ゴシック", 9, False)
                Exit Sub
            End If

            face_Color = Color.FromArgb(247, 250, 254)
            backColor = Color.FromArgb(192, 192, 192)
            Select Case Status
                ' In the normal state a row turns grey when a checked view entry matches a monthly
                ' plan entry with this row's key in type prefix, office, weekday, start and end;
                ' for type 11 with 介護内容区分 2 the end counts as start plus 30 minutes, so a 09:00
                ' start matches an entry ending 09:30.
                Case en.ボタン_表示状態.通常
                    ''
                    With クライアントForm
                        If .My週間ビュー1._My表示ViewManager.表示用スケジュールリスト IsNot Nothing Then
                            'リストが存在すれば
                            Dim w計画書 As c月間DB_データ = Nothing
                            For Each w_sche As c表示用スケジュール_共通 In .My週間ビュー1._My表示ViewManager.表示用スケジュールリスト
                                If w_sche Is Nothing OrElse w_sche.Isボタン_状態 <> en.ボタン_状態.選択中_Checked Then Continue For
                                w計画書 = Nothing
                                ' Only the first monthly entry with this row's key is compared,
                                ' because of the Exit For after it.
                                For Each w_keikakuSyo As c月間DB_データ In m請求計算情報.DB月間プラン_リスト
                                    If w_keikakuSyo.更新キー <> cd.内部キー Then Continue For
                                    Dim w_終了時間 As Date = w_keikakuSyo.サービス終了日時
                                    If 11 = FCLib.fc.ToInt(w_keikakuSyo.対象_サービス種類) And _
                                       2 = FCLib.fc.ToInt(w_keikakuSyo.対象_11_介護内容区分) Then
                                        w_終了時間 = DateAdd(DateInterval.Minute, 30, w_keikakuSyo.サービス開始日時)
                                    End If
                                    ' The view entry's weekday is compared as the 1-based position
                                    ' of its first character in 月火水木金土日.
                                    Dim w_DOW As Integer = FC.d日付関係.曜日_Index(w_keikakuSyo.サービス開始日時)

                                    If Mid(w_sche.対象_サービス種類, 1, 2) = Mid(w_keikakuSyo.対象_サービス種類, 1, 2) AndAlso
                                        w_sche.FK_サービス事業所 = w_keikakuSyo.FK_サービス事業所 AndAlso
                                        InStr("月火水木金土日", Mid(w_sche.対象_曜日, 1, 1)) = w_DOW AndAlso
                                        FC.d日付関係.時間HM(w_sche.サービス開始日時) = FC.d日付関係.時間HM(w_keikakuSyo.サービス開始日時) AndAlso
                                        FC.d日付関係.時間HM(w_sche.サービス終了日時) = FC.d日付関係.時間HM(w_終了時間) Then
                                        face_Color = backColor
                                    End If
                                    Exit For
                                Next
                            Next
                        End If
                    End With
                Case en.ボタン_表示状態.押された
                    face_Color = backColor
                Case en.ボタン_表示状態.通常_選択中
                    face_Color = Color.FromArgb(225, 241, 253)
                Case en.ボタン_表示状態.プランボタン仮押し
                    face_Color = face_Color
            End Select
            FC.gグラフィック関係.draw四角形_塗りつぶし(g, 0, 0, sender.Width, sender.Height - 0, face_Color, face_Color, 1)
            FC.gグラフィック関係.draw文字列(g, 2, 2, .表示テキスト情報(0).表示テキスト, .表示テキスト情報(0).表示色, "ＭＳ ゴシック", 9, False)
        End With
    End Sub

    ''' <summary>
    ''' Opens the service dialog for a view entry. The plan entry with the same key is used, or a
    ''' new one; type, times, weekday and key are copied from the view entry, and the entry goes
    ''' with the billing info to Run. The answer comes back through サービス種類吹き出し_Closed.
    ''' </summary>
    Private Sub クライアントForm_DoubleClick週間スケジュール(sender As Object, clickObj As c表示用スケジュール_共通)
        FCLib.PropLog.Debug週間計画書Log("週間計画書 サービスダイアログ 表示開始=================")
        With Me.クライアントForm
            Me.m吹き出し表示用データ = clickObj
            Dim w_DB As c週間DB_計画書
            Dim sv_DB As c週間DB_計画書 = Nothing
            w_DB = New c週間DB_計画書
            ' The dialog is given an empty weekly plan list each time.
            m請求計算情報.DB週間プラン_リスト = New List(Of c週間DB_データ)
            For Each sv_DB In cデータ_計画書_計画書3.計画書_週間リスト
                If sv_DB.更新キー = clickObj.更新キー Then
                    w_DB = sv_DB
                    Exit For
                End If
            Next
            With w_DB
                .対象_サービス種類 = clickObj.対象_サービス種類
                ' A pending 7X kind is applied once and reset, so later dialogs use the plain
                ' type; a 宿泊 stay is given a fixed whole-day span from 0:00 to 23:59:59.
                If FCLib.fc.Is小規模多機能版_認証済み Then
                    If Me.m小規模多機能サービス種別 <> en.小規模多機能サービス種別.未定義 Then
                        .対象_7X_小規模多機能_サービス種別 = c共通_各サービス.小規模多機能.Get小規模多機能サービス名(Me.m小規模多機能サービス種別)
                        .対象_サービス種類 = c共通_各サービス.小規模多機能.予定管理色サービス種類Toサービス種類(FCLib.fc.ToInt(.対象_サービス種類)).ToString
                        If FCLib.en.小規模多機能サービス種別.宿泊 = Me.m小規模多機能サービス種別 Then
                            clickObj.サービス開始日時 = DateJp.CDate("2099-01-01 0:00")
                            clickObj.サービス終了日時 = DateJp.CDate("2099-01-01 23:59:59")
                        End If
                        Me.m小規模多機能サービス種別 = FCLib.en.小規模多機能サービス種別.未定義
                    End If
                End If
                ' For type 11 the 介護内容区分 text follows the view entry's 通院乗降 flag.
                If 11 = FC.ToInt(.対象_サービス種類) Then
                    If clickObj.Is通院乗降 Then
                        .対象_11_介護内容区分 = "2.通院乗降"
                    Else
                        .対象_11_介護内容区分 = "1.身体・生活"
                    End If
                End If


                Dim is時間変更 As Boolean = False
                If Not FCLib.mAdo.isNullDate(.サービス開始日時) Then
                    If .サービス開始日時 <> clickObj.サービス開始日時 OrElse
                        .サービス終了日時 <> clickObj.サービス終了日時 Then
                        is時間変更 = True
                    End If
                End If
                .サービス開始日時 = clickObj.サービス開始日時
                .サービス終了日時 = clickObj.サービス終了日時
                .対象_曜日 = clickObj.対象_曜日
                .更新キー = clickObj.更新キー
                ' A service just dropped on the view is a new entry: it gets its own key, as a cloned entry does.
                If .更新キー = "" Then .更新キー = System.Guid.NewGuid.ToString
                ''
                Dim sv As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(Nothing)
                ''
                FCLib.PropLog.Debug週間計画書Log("週間計画書 サービスダイアログ 表示 呼び出し直前▼▼▼▼▼▼")
                ''複合型サービスでは訪問看護に"77"サービス種類を１つにまとめている。input frmは"73"固定なため
                If fc_.Is複合型サービス版_認証済み Then
                    If 73 = FCLib.fc.ToInt(.対象_サービス種類) OrElse 75 = FCLib.fc.ToInt(.対象_サービス種類) Then
                        .対象_サービス種類 = "77"
                    End If
                End If
                Dim ani吹き出し_画面_計画書_領域 As c吹き出し_画面_計画書_クライアント = New c吹き出し_画面_計画書_クライアント(w_DB, m請求計算情報)
                Run.Showサービス種類吹き出し(ani吹き出し_画面_計画書_領域)
                FCLib.PropLog.Debug週間計画書Log("週間計画書 サービスダイアログ 表示 呼び出し完了▲▲▲▲▲▲")
            End With
        End With
    End Sub

    ''' <summary>
    ''' A click in the view only repaints the list so its shading follows the new selection.
    ''' </summary>
    Private Sub クライアントForm_Click週間スケジュール(sender As Object, clickObj As c表示用スケジュール_共通)
        With Me.クライアントForm
            .lst種類別_週間スケジュール.Refresh()
        End With
    End Sub

    ''' <summary>
    ''' A move or resize in the view reopens the dialog for that entry.
    ''' </summary>
    Private Sub クライアントForm_Changed週間スケジュール(sender As Object, ByRef 変更スケジュール As c表示用スケジュール_共通)
        With Me.クライアントForm
            Call クライアントForm_DoubleClick週間スケジュール(sender, 変更スケジュール)
            .lst種類別_週間スケジュール.Refresh()
        End With
    End Sub


    ''' <summary>
    ''' Applies the dialog's answer. Cancel-delete removes a freshly dropped entry or puts an edited
    ''' one back at its pre-edit time and weekday. 削除選択 removes every stored entry matching any
    ''' returned one. 確定 merges the returned entries into the shared list for their weekdays. Any
    ''' answer but cancel-delete marks the screen changed.
    ''' </summary>
    Public Overrides Sub サービス種類吹き出し_Closed(ByRef iスケジュール_計画書リスト As List(Of c週間DB_計画書))
        Dim key As String = mFirstCare_共通情報.Selected利用者Key
        Dim moto週間計画コメント As String = ""
        ' Current 48 activity rows, passed along when the week view is rebuilt below.
        Dim w活動状況(47) As String
        w活動状況 = FC.s文字関係.RedimPreserve(w活動状況, 47)
        For i_List As Integer = 0 To w活動状況.Length - 1
            w活動状況(i_List) = m請求計算情報.DB週間計画書_活動状況リスト(i_List)
        Next
        ' The mode is read and then reset to 表示済み, so only the first close after a drop removes
        ' the entry.
        Dim キャンセル処理 As FCLib.en.定義_吹き出しキャンセル後の処理 = Me.m吹き出しキャンセル後の処理
        Me.m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.表示済み
        If Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.キャンセル_削除 Then
            With クライアントForm
                Dim 同一スケジュールList As List(Of c表示用スケジュール_共通) = .My週間ビュー1._My表示ViewManager.表示用スケジュールリスト
                For Each s As c表示用スケジュール_共通 In 同一スケジュールList
                    If Me.m吹き出し表示用データ.更新キー = s.更新キー Then
                        If キャンセル処理 = FCLib.en.定義_吹き出しキャンセル後の処理.削除済み Then
                            同一スケジュールList.Remove(s)
                            '全く新しい
                        Else
                            With s
                                If Not FCLib.mAdo.isNullDate(.更新直前_開始時間) Then
                                    .サービス開始日時 = .更新直前_開始時間
                                    .サービス終了日時 = .更新直前_終了時間
                                    .対象_曜日 = .更新直前_曜日
                                End If
                                .Is変更中スケジュール = False
                            End With
                        End If
                        .My週間ビュー1.Refresh()
                        .My週間ビュー1.Focus()
                        ' Leaving the loop right after the Remove keeps it from stepping over the
                        ' changed list.
                        Exit For
                    End If
                Next
            End With
        Else
            Dim is削除されたスケジュール有り As Boolean = False
            If Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.削除選択 Then
                '' 同じスケジュール内容を消す
                Dim 削除スケジュールList As New List(Of c週間DB_計画書)
                For Each w計画書 As c週間DB_計画書 In cデータ_計画書_計画書3.計画書_週間リスト
                    For Each del_Sc As c週間DB_計画書 In iスケジュール_計画書リスト
                        If w計画書.Equals_スケジュール一致(del_Sc) Then
                            削除スケジュールList.Add(w計画書)
                        End If
                    Next
                Next
                For Each dataObj As c週間DB_計画書 In 削除スケジュールList
                    cデータ_計画書_計画書3.計画書_週間リスト.Remove(dataObj)
                    is削除されたスケジュール有り = True
                Next
                Call dispList週間スケジュール(cデータ_計画書_計画書3.計画書_週間リスト)
                Call dispView週間_計画書表示(c表示用スケジュール_共通.Create計画書_週間スケジュールリスト(cデータ_計画書_計画書3.計画書_週間リスト), w活動状況)
            End If
            If Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.確定 Then
                Dim w_DB As c週間DB_計画書 = Nothing
                Dim moto_曜日 As String = ""
                Dim new_曜日 As String = ""
                Dim has_DayOfweekコピーList As New List(Of String)
                ' new_曜日 is set only when the weekday changed while the entry was edited.
                With m吹き出し表示用データ
                    moto_曜日 = .更新直前_曜日
                    If .更新直前_曜日 <> .対象_曜日 Then
                        new_曜日 = .対象_曜日
                    End If
                    .Is変更中スケジュール = False
                End With
                ''----
                w_DB = New c週間DB_計画書
                With w_DB
                    .更新キー = System.Guid.NewGuid.ToString
                    .FK_利用者 = key
                    .FK_計画_基準 = mData.FK_計画_基準
                End With
                Dim IsUpdatedスケジュール有り As Boolean = False
                ' An existing entry with the same key is cloned into w_DB and keeps its key;
                ' otherwise w_DB stays a new entry with a fresh GUID under this user and plan.
                For Each sv_DB As c週間DB_計画書 In cデータ_計画書_計画書3.計画書_週間リスト
                    If Me.m吹き出し表示用データ.更新キー = sv_DB.更新キー Then
                        w_DB.Clone(sv_DB)
                        With w_DB
                            .更新キー = sv_DB.更新キー
                        End With
                        IsUpdatedスケジュール有り = True
                        Exit For
                    End If
                Next
                ''DBデータから複写するスケジュールのリストを作る
                Dim 追加スケジュールList As List(Of c週間DB_計画書) = iスケジュール_計画書リスト
                ' Collects the first character of each returned entry's weekday, leaving out the
                ' new weekday; the merge receives these as the days to copy to.
                For Each w_day As c週間DB_計画書 In 追加スケジュールList
                    If Mid(w_day.対象_曜日, 1, 1) = Mid(new_曜日, 1, 1) Then
                    Else
                        has_DayOfweekコピーList.Add(Mid(w_day.対象_曜日, 1, 1))
                    End If
                Next
                c週間DB_計画書.計画書DBリストのマージ(w_DB, has_DayOfweekコピーList, cデータ_計画書_計画書3.計画書_週間リスト, 追加スケジュールList)
                ''----
                Dim 表示用スケジュールList As List(Of c表示用スケジュール_共通) = c表示用スケジュール_共通.Create計画書_週間スケジュールリスト(cデータ_計画書_計画書3.計画書_週間リスト)
                Call dispView週間_計画書表示(表示用スケジュールList, w活動状況)
                Call dispList週間スケジュール(cデータ_計画書_計画書3.計画書_週間リスト)
            End If
            Me.IsUpdate = True
            If is削除されたスケジュール有り Then
                MsgBox("スケジュールを削除しました")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads the week view for the billing month with 17 px half-hour rows and 78 px day columns
    ''' from the current top hour; the drag box in MouseMove uses the same 17 px row height.
    ''' </summary>
    Private Sub dispView週間_計画書表示(ByRef keikakuWeekList As List(Of c表示用スケジュール_共通), ByRef katudoList() As String)
        With Me.クライアントForm
            ''-- 週間ビュー再表示
            With .My週間ビュー1
                ._My当月 = m請求計算情報.請求年月_月初
                ._MyTop時間 = mView週間_Top時間
                ._MyTimeHeight = 17
                ._MyTimeWidth = 78
                .LoadData(keikakuWeekList)
                .Refresh()
            End With
        End With
    End Sub

    ''' <summary>
    ''' Paints 25 half-hour bands from the top hour down. The two bands of an hour share a colour,
    ''' the hour is written on the first of the pair and advances after the second. The first band's
    ''' frame is one pixel shorter and later bands move up one pixel, so with 17 px rows bands start
    ''' at 0, 16, 33 and 50.
    ''' </summary>
    Private Sub disp時間ゲージ(sender As Object, e As PaintEventArgs)
        If FCLib.fc._Isデザインモード Then Exit Sub
        Dim back_Color As Color
        With Me.クライアントForm
            Dim g As Drawing.Graphics = e.Graphics
            Dim left As Integer = 0
            Dim top As Integer = 0
            Dim height As Integer = 0
            Dim width As Integer = .picゲージ_24時間.Width

            Dim _時 As Integer = 0
            back_Color = Color.FromArgb(209, 210, 179)

            Dim isDP1 As Boolean = False
            height = .My週間ビュー1._MyTimeHeight
            _時 = Me.mView週間_Top時間
            For i As Integer = 0 To 24
                Dim face_Color As Color = Me.Color_夜朝_明色
                Dim back_Color2 As Color = Me.Color_夜朝_暗色
                ''
                If 8 <= _時 And _時 < 18 Then
                    face_Color = Me.Color_日中_明色
                    back_Color2 = Me.Color_日中_暗色
                ElseIf _時 < 6 Or _時 >= 22 Then
                    face_Color = Me.Color_深夜_明色
                    back_Color2 = Me.Color_深夜_暗色
                End If
                FC.gグラフィック関係.draw四角形_グラデーション(g, left, top, left + width - 1, top + height - 0, _
                                            back_Color2, face_Color)
                Dim dotCount As Integer = 0
                If top = 0 Then
                    dotCount = 1
                End If
                FC.gグラフィック関係.draw四角形(g, left, top, left + width - 1, top + height - dotCount, Me.Color_時間帯_枠色, 1)
                If Not isDP1 Then
                    ' The hour label is right-aligned in two characters and drawn 7 px above the
                    ' band's top edge.
                    FC.gグラフィック関係.draw文字列(g, 1, top - 7, String.Format("{0,2}", _時), Color.Black, "Times New Roman", 10, True)
                End If
                isDP1 = Not isDP1
                If isDP1 = False Then
                    _時 = _時 + 1
                End If
                If top = 0 Then
                    top = top - 1
                End If

                top = top + (height - 0)
            Next
        End With
    End Sub

    ''' <summary>
    ''' The integer is formatted to two digits, so 5 becomes 05.
    ''' </summary>
    Private Function GetDefaultHeight_サービス種類(ByVal iサービス種類 As Integer) As Integer
        Return GetDefaultHeight_サービス種類(Format(iサービス種類, "00"))
    End Function
    ''' <summary>
    ''' Default block length in half-hour rows: default minutes over 30, rounded by CInt to even, so
    ''' 45 minutes gives 2 and 75 also gives 2. Unknown types take 240 minutes (8 rows), type 99
    ''' takes 120 (4 rows). For 73, 75 and 77 the pending 7X kind chooses the setting, with separate
    ''' 通所 and 訪問 settings on the preventive screen.
    ''' </summary>
    Private Function GetDefaultHeight_サービス種類(ByVal iサービス種類 As String) As Integer
        iサービス種類 = Mid(iサービス種類, 1, 2)
        Dim w_Height As Integer = 10 * 24
        Select Case FCLib.fc.ToInt(iサービス種類)
            Case 11, 61
                w_Height = FCLib.mCashManager.m初期値情報.訪問介護_11_デフォルト分数
            Case 12, 62
                w_Height = FCLib.mCashManager.m初期値情報.訪問入浴_12_デフォルト分数
            Case 13, 63
                w_Height = FCLib.mCashManager.m初期値情報.訪問看護_13_デフォルト分数
            Case 14, 64
                w_Height = FCLib.mCashManager.m初期値情報.訪問リハ_14_デフォルト分数
            Case 15, 65
                w_Height = FCLib.mCashManager.m初期値情報.通所介護_15_デフォルト分数
            Case 16, 66
                w_Height = FCLib.mCashManager.m初期値情報.通所介護_16_デフォルト分数
            Case 71
                w_Height = FCLib.mCashManager.m初期値情報.夜間訪問_71_デフォルト分数
            Case 72, 74
                w_Height = FCLib.mCashManager.m初期値情報.認知通所_72_デフォルト分数
                ''-- 小規模多機能　旧:73 現在75
            Case 73, 75, 77

                If Not mIs予防 Then
                    If FCLib.fc.Is小規模多機能版_認証済み Then
                        Select Case Me.m小規模多機能サービス種別
                            Case en.小規模多機能サービス種別.通所
                                w_Height = FCLib.mCashManager.m初期値情報.小規模_73_通所_デフォルト時間
                            Case en.小規模多機能サービス種別.訪問
                                w_Height = FCLib.mCashManager.m初期値情報.小規模_73_訪問_デフォルト時間
                            Case en.小規模多機能サービス種別.複合型サービス_訪問看護
                                w_Height = FCLib.mCashManager.m初期値情報.複合型_77_看護_デフォルト時間
                            Case Else
                                w_Height = FCLib.mCashManager.m初期値情報.小規模_73_デフォルト分数
                        End Select
                    Else
                        w_Height = FCLib.mCashManager.m初期値情報.小規模_73_デフォルト分数
                    End If
                Else
                    If FCLib.fc.Is小規模多機能版_認証済み Then
                        Select Case Me.m小規模多機能サービス種別
                            Case en.小規模多機能サービス種別.通所
                                w_Height = FCLib.mCashManager.m初期値情報.小規模_75_通所_デフォルト時間
                            Case en.小規模多機能サービス種別.訪問
                                w_Height = FCLib.mCashManager.m初期値情報.小規模_75_訪問_デフォルト時間
                            Case en.小規模多機能サービス種別.複合型サービス_訪問看護
                                w_Height = FCLib.mCashManager.m初期値情報.複合型_77_看護_デフォルト時間
                            Case Else
                                w_Height = FCLib.mCashManager.m初期値情報.小規模_73_デフォルト分数
                        End Select
                    Else
                        w_Height = FCLib.mCashManager.m初期値情報.小規模_73_デフォルト分数
                    End If

                End If
            Case 31, 34
                w_Height = FCLib.mCashManager.m初期値情報.居宅療養_31_デフォルト分数
            Case 99
                w_Height = 2 * 60
            Case 78
                w_Height = FCLib.mCashManager.m初期値情報.通所介護_78_デフォルト分数
        End Select
        Return CInt(w_Height / 30)
    End Function

    ''' <summary>
    ''' Sorts the shared list in place, builds the grouped rows, and counts only rows with a key,
    ''' i.e. entries and not headers; the ### format shows 12 as " 12件" and zero as three blanks
    ''' before 件.
    ''' </summary>
    Private Sub dispList週間スケジュール(ByRef weekList As List(Of c週間DB_計画書))
        weekList.Sort(New cソート_週間_値比較)
        Dim oList As List(Of FCLib.cComboData) = New List(Of FCLib.cComboData)
        make種類別_週間スケジュールリスト(weekList, oList)

        Dim cnt_件数 As Integer = 0
        For Each cD As FCLib.cComboData In oList
            If cD.内部キー <> "" Then cnt_件数 += 1
        Next
        ''
        With Me.クライアントForm
            .lbl週間スケジュール_件数.Text = String.Format("{0,3:###}件", cnt_件数)

            With .lst種類別_週間スケジュール
                .ListClear()
                .BeginUpdate()
                For Each cD As FCLib.cComboData In oList
                    .ListAdd(cD)
                Next
                .EndUpadte()
            End With
        End With
    End Sub
    ''' <summary>
    ''' Groups entries by type in the fixed order of the code list below; a type missing from that
    ''' list gets no group. Each group opens with a header holding the name, padded or cut to 6
    ''' characters, and a 3-wide count, then one row per entry: " (月) " plus start-end, start plus "
    ''' (通乗)" for a 通院乗降 trip, or (宿泊) for a 7X stay of kind 3.
    ''' </summary>
    Private Sub make種類別_週間スケジュールリスト(ByRef weekList As List(Of c週間DB_計画書), ByRef oList As List(Of FCLib.cComboData))
        Dim oリスト As List(Of FCLib.cComboData) = New List(Of FCLib.cComboData)
        Dim no件数 As Integer = 0
        Dim ss As _SS(Of Integer) = New _SS(Of Integer)(True)
        For Each wKei As c週間DB_計画書 In weekList
            Dim s As String = wKei.対象_サービス種類
            ss(s) += 1
            no件数 += 1
        Next

        Dim aryS As String() = {}
        Dim ary_cnt As Integer = -1
        For Each s As String In {"11", "61", "A1", "A2", "A3", "A4", "71", "12", "62", "13", "63", "14", "64", "15", "65",
                                 "A5", "A6", "A7", "A8", "72", "74", "16", "66", "73", "75", "31", "34", "76", "77", "78", "99"}
            If ss(s) > 0 Then
                ary_cnt += 1
                ReDim Preserve aryS(ary_cnt)
                aryS(ary_cnt) = s
            End If
        Next
        For ary_cnt = 0 To aryS.Length - 1
            Dim w_サービス種類 As String = Mid(aryS(ary_cnt), 1, 2)
            Dim titleName As String = c請求_基本.Getサービス種類名称(w_サービス種類, en.Getサービス種類名称_オプション.短縮名)
            ' 総合事業 types use the extra-short name and type 76 is always titled 定期巡回.
            If c請求_基本.Is総合事業サービス種類(w_サービス種類) Then
                titleName = c請求_基本.Getサービス種類名称(w_サービス種類, en.Getサービス種類名称_オプション.超短縮名)
            End If
            If "76" = w_サービス種類 Then titleName = "定期巡回"
            Dim w件数 = ss(w_サービス種類)
            ''-- 種類別合計
            Dim w内容 As String = String.Format("{0,-6}{1,3}件", Mid(titleName + _
                                                                        "　　　　　　", 1, 6), w件数)
            Dim cD As FCLib.cComboData = New FCLib.cComboData(w内容, "")
            oリスト.Add(cD)

            For Each item As c週間DB_計画書 In weekList
                With item
                    If w_サービス種類 = Mid(item.対象_サービス種類, 1, 2) Then
                        Dim isNoT乗降 As String = "-"
                        Dim w_start As String = FCLib.fc.d日付関係.時間HM(.サービス開始日時)
                        Dim w_end As String = FCLib.fc.d日付関係.時間HM(.サービス終了日時)
                        If .Is通院乗降 Then
                            isNoT乗降 = " "
                            w_end = "(通乗)"
                        End If
                        Dim w_開始日時 As Date = .サービス開始日時
                        Dim w_終了日時 As Date = .サービス終了日時
                        Dim w_内容 As String = String.Format(" ({0}) {1}{2}{3}", _
                                        Mid(item.対象_曜日, 1, 1), w_start, isNoT乗降, w_end, "")

                        If fc.Is小規模多機能版_認証済み Then
                            If "73" = w_サービス種類 _
                                OrElse "75" = w_サービス種類 _
                                OrElse "77" = w_サービス種類 Then
                                If 3 = FCLib.fc.ToInt(item.対象_7X_小規模多機能_サービス種別) Then
                                    w_内容 = String.Format(" ({0})   {1}", Mid(.対象_曜日, 1, 1), "(宿泊)")
                                End If
                            End If
                        End If

                        cD = New FCLib.cComboData(w_内容, .更新キー)
                        oリスト.Add(cD)
                    End If
                End With
            Next
        Next

        oList = oリスト
    End Sub

    ''' <summary>
    ''' Answers the activity list's request for the current top hour.
    ''' </summary>
    Private Sub m主な日常_MyNeedTop時間(ByRef o60分単位の時間数 As Integer) Handles m主な日常生活上の活動._MyNeedViewTop時間
        o60分単位の時間数 = mView週間_Top時間
    End Sub

    ''' <summary>
    ''' Scrolling the activity list sets the top hour to half the top row, truncated, so row 15
    ''' gives hour 7, then redraws the gauge and reloads the week view from its current entries.
    ''' </summary>
    Private Sub m主な日常生活上の活動_MyListVScrollChange(sender As Object, topListIndex As Integer) Handles m主な日常生活上の活動._MyListVScrollChange
        mView週間_Top時間 = CInt(Fix(topListIndex / 2))
        クライアントForm.picゲージ_24時間.Refresh()
        Dim s As String() = Split(mData.主な日常生活上の活動, vbCr)
        dispView週間_計画書表示(クライアントForm.My週間ビュー1._My表示ViewManager.表示用スケジュールリスト, s)
    End Sub

    ''' <summary>
    ''' Any edit to an activity row marks the screen changed.
    ''' </summary>
    Private Sub m主な日常生活上の活動_MyValueChanged(sender As c計画書_活動状況リスト, idx As Integer, changedData As String) Handles m主な日常生活上の活動._MyValueChanged
        Me.IsUpdate = True
    End Sub


    ''' <summary>
    ''' A wheel over the activity panel scrolls the shared scroll bar; outside the panel, focus goes
    ''' to its parent instead.
    ''' </summary>
    Private Sub クライアントForm_Wheel主な日常生活上の活動(sender As Object, e As MouseEventArgs)
        With Me.クライアントForm.base主な日常生活上の活動
            If e.X < 0 OrElse e.X > .Width Then
            ElseIf e.Y < 0 OrElse e.Y > .Height Then
            Else
                Call wheel週間ビュー(e)
                Return
            End If
            .Parent.Focus()
        End With
    End Sub

    ''' <summary>
    ''' Week view wheel events go to the same scroll bar; wheel週間ビュー reads only Delta, so button and
    ''' position are cleared.
    ''' </summary>
    Public Sub クライアントForm_WheelMy週間ビュー1(e As MouseEventArgs)
        e = New MouseEventArgs(MouseButtons.None, e.Clicks, 0, 0, e.Delta)
        Call wheel週間ビュー(e)

    End Sub
    ''' <summary>
    ''' One notch of 120 moves SmallChange rows against the wheel direction, kept between Minimum
    ''' and Maximum - LargeChange + 1, the highest value a scroll bar reaches by user action; with
    ''' SmallChange 2 and Value 14, one notch up gives 12.
    ''' </summary>
    Private Sub wheel週間ビュー(e As MouseEventArgs)
        With Me.クライアントForm.scrl主な日常生活上の活動
            Dim n As Integer = CInt(e.Delta * 1 / 120) * (-1 * .SmallChange) + .Value
            If n < .Minimum Then
                n = .Minimum
            End If
            If n + .LargeChange > .Maximum + 1 Then
                n = .Maximum - .LargeChange + 1
            End If
            .Value = n
        End With
    End Sub
    ''' <summary>
    ''' Asks the base class whether leaving is allowed and passes that answer to every page button
    ''' as its 変更フラグ.
    ''' </summary>
    Private Sub クライアントForm_計画書PageButtonsClicking(sender As MyButton, ByRef isCancel As Boolean)
        Dim w_isCancel As Boolean
        カテゴリ別共通リスト_Clicking(w_isCancel)
        For Each ctrl As Control In クライアントForm.Controls
            If TypeOf (ctrl) Is My居宅_計画書PageButton Then
                Dim ctrl計画書PageButton1 As My居宅_計画書PageButton = CType(ctrl, My居宅_計画書PageButton)
                ctrl計画書PageButton1.変更フラグ = w_isCancel
            ElseIf TypeOf (ctrl) Is My予防_計画書PageButton Then
                Dim ctrl計画書PageButton1予防 As My予防_計画書PageButton = CType(ctrl, My予防_計画書PageButton)
                ctrl計画書PageButton1予防.変更フラグ = w_isCancel
            End If
        Next
    End Sub
    ''' <summary>
    ''' This screen always uses the user information list as its shared category list.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function

#Region "内部クラス"
    ''' <summary>
    ''' Orders weekly entries by weekday in 月火水木金土日 order, then start date-time text, then type
    ''' text, compared as one joined string; Nothing sorts before any entry.
    ''' </summary>
    Private Class cソート_週間_値比較
        Implements IComparer(Of c週間DB_計画書)

        Public Function Compare(ByVal o1 As c週間DB_計画書, ByVal o2 As c週間DB_計画書) As Integer Implements IComparer(Of c週間DB_計画書).Compare

            If o1 Is Nothing Then
                If o2 Is Nothing Then
                    Return 0
                Else
                    Return -1
                End If
            Else
                If o2 Is Nothing Then
                    If o1 Is Nothing Then
                        Return 0
                    Else
                        Return 1
                    End If
                Else
                    Dim s_1 As String = (InStr("月火水木金土日", Mid(o1.対象_曜日, 1, 1))) _
                                    & "." & FCLib.fc.d日付関係.西暦YMDHMS(o1.サービス開始日時) _
                                    & "." & o1.対象_サービス種類
                    Dim s_2 As String = (InStr("月火水木金土日", Mid(o2.対象_曜日, 1, 1))) _
                                    & "." & FCLib.fc.d日付関係.西暦YMDHMS(o2.サービス開始日時) _
                                    & "." & o2.対象_サービス種類
                    If s_1 > s_2 Then
                        Return 1
                    ElseIf s_1 = s_2 Then
                        Return 0
                    Else
                        Return -1
                    End If
                End If
            End If
        End Function
    End Class
#End Region
End Class
