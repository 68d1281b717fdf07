' Runs the editing screen for 訪問看護記録書Ⅰ records by linking a f提供サービス計画書_訪問看護記録書Ⅰ form to the shared
' base screen class. Values move between the form and mData, and group boxes are re-stacked
' whenever their text boxes change size. The first-visit panel and the face-sheet panel sit at the
' same location and are swapped by one button, whose caption tells the load, focus and wheel code
' which panel is in front. Public-expense rows are held in mData._pCls公費リスト, numbered from
' _New公費cnt, and shown in List公費情報 by s_公費リスト更新. They are edited through a dialog, and deleted
' rows move to _pClsDELETE公費リスト. Unless the record is a copy, a new record is prefilled from the
' base instruction data, the drug table, the basic-information table and cached insurance data.
Imports FCLib

Public Class c提供サービス計画書_訪問看護記録書Ⅰ
    Inherits c提供サービス計画_訪問看護Renew_画面_基本Class
    ''' <summary>
    ''' Print handler built fresh by Create印刷処理クラスインスタンス each time; it is Nothing until that method
    ''' has run.
    ''' </summary>
    Private m印刷処理クラス As Abstract提供サービス計画書_印刷_訪問看護_指示書以降
    ''' <summary>
    ''' Snapshot of mViewList, typed as records, that is handed to the print class.
    ''' </summary>
    Private MyList As New List(Of cデータ_提供サービス計画書_訪問看護記録書Ⅰ)

    ''' <summary>
    ''' Builds the value lists for the vital-sign combos; it is created in the constructor from the
    ''' form's eight vital combo boxes.
    ''' </summary>
    Private vitalControlsManager As cVitalControlsManager

    Private WithEvents クライアントForm As f提供サービス計画書_訪問看護記録書Ⅰ
    Public Const DB_TBL_NAME As String = "T_サービス計画_提供_訪問看護記録書Ⅰ"
    ''' <summary>
    ''' The record currently being edited. The base class reaches it through PropData, and every
    ''' Invoke* override reads from or writes to it.
    ''' </summary>
    Private mData As cデータ_提供サービス計画書_訪問看護記録書Ⅰ

#Region " プロパティー 画面 " '========================================================================================

    ''' <summary>
    ''' Drops the form reference. After this call, every property below that reads クライアントForm
    ''' members would fail.
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides ReadOnly Property 画面_提供_Form As Form
        Get
            Return クライアントForm
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_提供_利用者パネル As My利用者パネル
        Get
            Return クライアントForm.My利用者パネル1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_提供_DataSelectList As ComboBox
        Get
            Return クライアントForm.cmb記録書Ⅰリスト
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_提供_Pagebuttons As My提供サービス計画書ページ切り替え_訪問看護
        Get
            Return クライアントForm.My提供サービス計画書ページ切り替え_訪問看護1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_cmb対象年月 As ComboBox
        Get
            Return クライアントForm.cmb対象年月
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_指示期間ラベル As Label
        Get
            Return クライアントForm.lbl指示期間_表示用
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_指示書種類ラベル As Label
        Get
            Return クライアントForm.lbl指示書種類_表示用
        End Get
    End Property
    ''' <summary>
    ''' Returns Nothing because this form exposes no category label.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_区分ラベル As Label
        Get
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' Returns Nothing because this screen has no first-creator combo. The second-creator property
    ''' below does the same.
    ''' </summary>
    Public Overrides ReadOnly Property 作成者1コンボボックス As ComboBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 作成者2コンボボックス As ComboBox
        Get
            Return Nothing
        End Get
    End Property

#End Region

#Region " プロパティー データ " '========================================================================================
    ''' <summary>
    ''' MyList is cleared first so that repeated print requests do not pile up earlier rows. It is
    ''' then refilled from the current mViewList and passed to the print class together with the
    ''' selected user key, the basic and instruction lists, the current selection index, mData and
    ''' its record number.
    ''' </summary>
    Protected Overrides Sub Create印刷処理クラスインスタンス()

        MyList.Clear()
        For Each d As cデータ_基本 In mViewList
            MyList.Add(d)
        Next

        m印刷処理クラス = New c提供サービス計画書_印刷_訪問看護_指示書以降_記録書Ⅰ(Me.クライアントForm, _
                                                                              mFirstCare_共通情報.Selected利用者Key, _
                                                                              mKihonList, _
                                                                              Me.mSelIndex, _
                                                                              mData, _
                                                                              mData.記録書Ⅰ番号, "訪問看護記録書Ⅰ", _
                                                                              mShizisyoList, _
                                                                              MyList.ToArray, mTelriviaModule.m提供計画書_記録書ⅠSelectedKey)

    End Sub


    Protected Overrides ReadOnly Property 印刷処理クラス As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property
    ''' <summary>
    ''' Left empty on purpose: this screen does nothing extra when the print dialog loads.
    ''' </summary>
    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


#End Region

#Region " コンストラクタ "
    ''' <summary>
    ''' The order matters. The form must exist before the vital manager can take its combos and
    ''' before handlers are attached. CreateControlList must run before mData is built from the
    ''' resulting item list.
    ''' </summary>
    Public Sub New()
        ' Restores the combo position that was last chosen on this screen, as saved in
        ' クライアントForm_DataListSelected.
        mSelIndex = mBrivariaModule.m提供計画書_記録書ⅠSelectedIndex
        クライアントForm = New f提供サービス計画書_訪問看護記録書Ⅰ
        ' The page-switch control is the only entry in m無視するコントロール.
        m無視するコントロール = New Control() {画面_提供_Pagebuttons}
        With クライアントForm
            vitalControlsManager = New cVitalControlsManager(.cmb脈拍,
                                                             .cmb呼吸,
                                                             .cmb血圧_高,
                                                             .cmb血圧_低,
                                                             .cmb体温,
                                                             .cmb酸素,
                                                             .cmb体重,
                                                             .cmb体重_小数点第一位)
        End With
        vitalControlsManager.createバイタル値ComboBy初期値()

        Me.AddHandler_Sub()
        ' Registers the form with Run and marks its load as complete.
        Run.クライアントForm = クライアントForm : Run.クライアントFormLoadCompeted = True

        Dim itemList As List(Of cItemData) = Me.CreateControlList
        mBrivariaModule.SetContextMenu(DB_TBL_NAME, itemList, "")
        mData = New cデータ_提供サービス計画書_訪問看護記録書Ⅰ(itemList, DB_TBL_NAME)

        ' Kept only so that the debug fill routine can walk the same controls.
        _MyItemList = itemList

        With クライアントForm
            ' The face sheet starts disabled because the first-visit panel is the one shown first.
            .pnlフェイスシート_記録書Ⅰ.Enabled = False
            .My提供サービス計画書ページ切り替え_訪問看護1.タブシート_番号 = Run.MinorNo
            .pnl初回訪問記録_記録書Ⅰ.Focus()
            ' The public-expense period dates are display-only; they change only through list
            ' selection or the dialog.
            .Date公費_期間_開始._MyIsReadOnly = True
            .Date公費_期間_終了._MyIsReadOnly = True
        End With

        ' Makes sure both public-expense lists exist, so later Add, Remove and Clear calls never
        ' hit Nothing.
        If mData._pCls公費リスト Is Nothing Then
            mData._pCls公費リスト = New List(Of cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費)
        End If
        If mData._pClsDELETE公費リスト Is Nothing Then
            mData._pClsDELETE公費リスト = New List(Of cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費)
        End If
        _New公費cnt = 0
    End Sub
#End Region


#Region " プロパティー データ " '========================================================================================

    Public Overrides ReadOnly Property PropData() As cデータ_基本
        Get
            Return mData
        End Get
    End Property
    ''' <summary>
    ''' Called once from the constructor. Calling it again would attach every handler a second time,
    ''' because AddHandler does not check for duplicates.
    ''' </summary>
    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()
        With クライアントForm

            ' The panel button raises the custom _MyClick event, not Click.
            AddHandler .btnパネル切り替え._MyClick, AddressOf Me.クライアントForm_パネル切り替えClick

            AddHandler .My医療主たる傷病1._MyValueChanged, AddressOf Me.Event_値変更
            AddHandler .MyTime初回訪問時刻._MyChange, AddressOf Me.Event_値変更

            ' Any size change in a left-column text box re-stacks the whole left column of the
            ' first-visit panel. The right column and the two face-sheet columns are handled the
            ' same way by the handlers below.
            AddHandler .Ttxt主訴.SizeChanged, AddressOf Me.クライアントForm_Resize_初回訪問記録_Left
            AddHandler .Ttxtバイタル_コメント.SizeChanged, AddressOf Me.クライアントForm_Resize_初回訪問記録_Left
            AddHandler .Ttxt内服薬.SizeChanged, AddressOf Me.クライアントForm_Resize_初回訪問記録_Right
            AddHandler .Ttxt身体精神社会的状況による特記事項.SizeChanged, AddressOf Me.クライアントForm_Resize_初回訪問記録_Right
            AddHandler .Ttxtフィジカルアセスメント.SizeChanged, AddressOf Me.クライアントForm_Resize_初回訪問記録_Right
            AddHandler .Ttxt看護指針.SizeChanged, AddressOf Me.クライアントForm_Resize_初回訪問記録_Right

            AddHandler .Ttxt依頼目的.SizeChanged, AddressOf Me.クライアントForm_Resize_フェイスシート_Left
            AddHandler .Ttxt主介護者.SizeChanged, AddressOf Me.クライアントForm_Resize_フェイスシート_Left
            AddHandler .Ttxtフェイスシート_備考.SizeChanged, AddressOf Me.クライアントForm_Resize_フェイスシート_Right

            ' Selecting a public-expense row copies its fields into the read-only detail boxes.
            AddHandler .List公費情報.SelectedIndexChanged, AddressOf Me.s_公費SelectedChanged
            AddHandler .btn登録_公費情報.Click, AddressOf Me.s_公費_登録Click
            AddHandler .btn編集_公費情報.Click, AddressOf Me.s_公費_編集Click
            AddHandler .btn削除_公費情報.Click, AddressOf Me.s_公費_削除Click

            ' Typing in an "other" text box keeps its matching check box or radio button in step.
            AddHandler .txt現在利用しているサービス_その他.TextChanged, AddressOf Me.s_ChangeText_その他
            AddHandler .txt紹介先_その他.TextChanged, AddressOf Me.s_ChangeText_その他
            AddHandler .txt在宅サービス_主介護者.TextChanged, AddressOf Me.s_ChangeText_その他
            AddHandler .txt仕事内容_主介護者.TextChanged, AddressOf Me.s_ChangeText_その他

            ' The detail boxes mirror the selected list row. Every key press is suppressed here,
            ' not only Enter.
            AddHandler .txt公費_法別番号.KeyDown, AddressOf Me.s_RejectKeyPress
            AddHandler .txt公費_名称.KeyDown, AddressOf Me.s_RejectKeyPress
            AddHandler .txt公費_給付率.KeyDown, AddressOf Me.s_RejectKeyPress
            AddHandler .txt公費_公費負担者番号.KeyDown, AddressOf Me.s_RejectKeyPress
            AddHandler .txt公費_公費受給者番号.KeyDown, AddressOf Me.s_RejectKeyPress
            AddHandler .Ttxt現病歴等.SizeChanged, AddressOf Me.クライアントForm_Resize_初回訪問記録_Left
        End With
    End Sub
    ''' <summary>
    ''' Re-disables the face sheet after the base start-up, which may have changed enabled states.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        MyBase.クライアントForm_Myプログラム開始()
        With クライアントForm
            .pnlフェイスシート_記録書Ⅰ.Enabled = False
        End With
    End Sub
#End Region


    ''' <summary>
    ''' 何もしないのに、スルーしてしまうエンターキークリック対応
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub s_RejectKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Setting SuppressKeyPress also sets Handled, so the key never reaches the text box.
        e.SuppressKeyPress = True
    End Sub

    ''' <summary>
    ''' A non-empty text ticks the related option and an empty text clears it. Nothing happens while
    ''' the program is starting, so that loading values does not overwrite the stored check states.
    ''' </summary>
    Private Sub s_ChangeText_その他(ByVal sender As Object, ByVal e As System.EventArgs)
        If _IsMyプログラム開始中 Then Return

        With クライアントForm
            Dim mTextBox As New System.Windows.Forms.TextBox
            If TypeOf sender Is TextBox Then mTextBox = sender
            If InStr(mTextBox.Name, "現在利用しているサービス") > 0 Then
                .chk現在利用しているサービス_その他.Checked = ("" <> .txt現在利用しているサービス_その他.Text)
            ElseIf InStr(mTextBox.Name, "紹介先") > 0 Then
                .chk紹介先_その他.Checked = ("" <> .txt紹介先_その他.Text)
            ElseIf InStr(mTextBox.Name, "在宅サービス") > 0 Then
                .rdo在宅サービス_主介護者.Checked = ("" <> .txt在宅サービス_主介護者.Text)
            ElseIf InStr(mTextBox.Name, "仕事内容") > 0 Then
                .rdo仕事有り.Checked = ("" <> .txt仕事内容_主介護者.Text)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Stacks the left-column groups top to bottom with a 10-pixel gap. The first group starts at 8
    ''' minus the panel's scroll offset, so with a scroll value of 30 it sits at -22 and the layout
    ''' stays aligned with the scrolled content. Groups that wrap a text box are also resized to the
    ''' box's bottom edge plus 10.
    ''' </summary>
    Private Sub クライアントForm_Resize_初回訪問記録_Left(ByVal sender As Object, ByVal e As System.EventArgs)
        With クライアントForm
            .grp初回訪問年月日.Top = 8 - .pnl初回訪問記録_記録書Ⅰ.VerticalScroll.Value
            .grp訪問者.Top = .grp初回訪問年月日.Top + .grp初回訪問年月日.Height + 10

            ' The occupation group shares a row with the visitor group instead of stacking under
            ' it.
            .grp訪問職種.Top = .grp訪問者.Top

            .grp現在の状況_寝たきり度.Top = .grp訪問者.Top + .grp訪問者.Height + 10
            .grp現在の状況_認知障害の状況.Top = .grp現在の状況_寝たきり度.Top + .grp現在の状況_寝たきり度.Height + 10

            .My医療主たる傷病1.Top = .grp現在の状況_認知障害の状況.Top + .grp現在の状況_認知障害の状況.Height + 10
            .grp主訴.Top = .My医療主たる傷病1.Top + .My医療主たる傷病1.Height + 10
            .grp主訴.Height = .Ttxt主訴.Top + .Ttxt主訴.Height + 10
            .grp現病歴等.Top = .grp主訴.Top + .grp主訴.Height + 10
            .grp現病歴等.Height = .Ttxt現病歴等.Top + .Ttxt現病歴等.Height + 10

            .grpバイタル.Top = .grp現病歴等.Top + .grp現病歴等.Height + 10

            .grp居住環境.Top = .grpバイタル.Top + .grpバイタル.Height + 10
            .grp既往症.Top = .grp居住環境.Top + .grp居住環境.Height + 10
        End With
    End Sub
    ''' <summary>
    ''' Same stacking rule for the right column.
    ''' </summary>
    Private Sub クライアントForm_Resize_初回訪問記録_Right(ByVal sender As Object, ByVal e As System.EventArgs)
        With クライアントForm
            .grp内服薬.Top = 8 - .pnl初回訪問記録_記録書Ⅰ.VerticalScroll.Value
            .grp内服薬.Height = .Ttxt内服薬.Top + .Ttxt内服薬.Height + 10

            .grp身体精神社会的状況による特記事項.Top = .grp内服薬.Top + .grp内服薬.Height + 10
            .grp身体精神社会的状況による特記事項.Height = .Ttxt身体精神社会的状況による特記事項.Top + .Ttxt身体精神社会的状況による特記事項.Height + 10

            .grpフィジカルアセスメント.Top = .grp身体精神社会的状況による特記事項.Top + .grp身体精神社会的状況による特記事項.Height + 10
            ' Keeps the physical-assessment group at least 133 pixels tall even when its text box
            ' is small.
            .grpフィジカルアセスメント.Height = Math.Max(133, .Ttxtフィジカルアセスメント.Top + .Ttxtフィジカルアセスメント.Height + 10)

            .grp2ADL.Top = .grpフィジカルアセスメント.Top + .grpフィジカルアセスメント.Height + 10

            .grp現在利用しているサービス.Top = .grp2ADL.Top + .grp2ADL.Height + 10

            .grp看護指針.Top = .grp現在利用しているサービス.Top + .grp現在利用しているサービス.Height + 10
            .grp看護指針.Height = .Ttxt看護指針.Top + .Ttxt看護指針.Height + 10
        End With
    End Sub

    ''' <summary>
    ''' Same stacking rule for the left column of the face sheet, using that panel's own scroll
    ''' offset.
    ''' </summary>
    Private Sub クライアントForm_Resize_フェイスシート_Left(ByVal sender As Object, ByVal e As System.EventArgs)
        With クライアントForm
            .grp依頼目的.Top = 8 - .pnlフェイスシート_記録書Ⅰ.VerticalScroll.Value
            .grp依頼目的.Height = .Ttxt依頼目的.Top + .Ttxt依頼目的.Height + 10

            .grp家族図.Top = .grp依頼目的.Top + .grp依頼目的.Height + 10
            .grp紹介先.Top = .grp家族図.Top + .grp家族図.Height + 10
            .grp訪問前状況.Top = .grp紹介先.Top + .grp紹介先.Height + 10
            .grp加算.Top = .grp訪問前状況.Top + .grp訪問前状況.Height + 10
            .grp介護の状況.Top = .grp加算.Top + .grp加算.Height + 10
            .grp介護の状況.Height = .Ttxt主介護者.Top + .Ttxt主介護者.Height + 10
        End With
    End Sub
    ''' <summary>
    ''' Lays out the right column of the face sheet. Inside the public-expense group, the buttons
    ''' and detail fields hang off the list's bottom edge, so they move with its height.
    ''' </summary>
    Private Sub クライアントForm_Resize_フェイスシート_Right(ByVal sender As Object, ByVal e As System.EventArgs)
        With クライアントForm
            .grp関連期間.Top = 8 - .pnlフェイスシート_記録書Ⅰ.VerticalScroll.Value
            .grp医療被保証.Top = .grp関連期間.Top + .grp関連期間.Height + 10
            .grp介護被保証.Top = .grp医療被保証.Top + .grp医療被保証.Height + 10
            .grp公費.Top = .grp介護被保証.Top + .grp介護被保証.Height + 10
            .btn登録_公費情報.Top = .List公費情報.Top + .List公費情報.Height + 5
            .btn編集_公費情報.Top = .btn登録_公費情報.Top
            .btn削除_公費情報.Top = .btn編集_公費情報.Top

            .lbl公費_法別番号.Top = .btn削除_公費情報.Top + 40
            .lbl公費_公費名称.Top = .lbl公費_法別番号.Top
            .txt公費_法別番号.Top = .lbl公費_公費名称.Top - 5
            .txt公費_名称.Top = .txt公費_法別番号.Top


            .lbl公費_負担者番号.Top = .txt公費_名称.Top + 35
            .lbl公費_受給者番号.Top = .lbl公費_負担者番号.Top
            .lbl公費_給付率.Top = .lbl公費_受給者番号.Top
            .lbl公費_給付率パーセント.Top = .lbl公費_給付率.Top
            .txt公費_公費負担者番号.Top = .lbl公費_給付率パーセント.Top - 5
            .txt公費_公費受給者番号.Top = .txt公費_公費負担者番号.Top
            .txt公費_給付率.Top = .txt公費_公費受給者番号.Top


            .lbl公費_有効期間.Top = .lbl公費_給付率パーセント.Top + 30
            .lbl公費_から.Top = .lbl公費_有効期間.Top
            .Date公費_期間_開始.Top = .lbl公費_から.Top - 5
            .Date公費_期間_終了.Top = .Date公費_期間_開始.Top
            ' The group's height follows the list, with 170 pixels added for the buttons and
            ' detail rows placed below it.
            .grp公費.Height = .List公費情報.Height + 170
            .grpフェイスシート_備考.Top = .grp公費.Top + .grp公費.Height + 10
            .grpフェイスシート_備考.Height = .Ttxtフェイスシート_備考.Top + .Ttxtフェイスシート_備考.Height + 10
        End With
    End Sub

    ''' <summary>
    ''' 各ページ品ごとにマウスホイールイベントを設定
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub s_GetWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles クライアントForm.MouseWheel
        ' When the caption reads "初回訪問看護記録へ", the face sheet is in front, so the wheel is sent to
        ' that panel by giving it focus. Otherwise the first-visit panel gets the focus.
        With クライアントForm
            If .btnパネル切り替え._My文字列 = "初回訪問看護記録へ" Then
                .pnlフェイスシート_記録書Ⅰ.Focus()
            Else
                .pnl初回訪問記録_記録書Ⅰ.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' パネル切り替え ボタンクリック処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub クライアントForm_パネル切り替えClick(ByVal sender As Object, ByVal e As System.EventArgs)

        ' In a debug run, holding Shift turns this button into the test-data fill instead of a
        ' panel switch.
        If fc._IsDebug() AndAlso My.Computer.Keyboard.ShiftKeyDown Then s_Debug_Telrivia01() : Exit Sub

        With クライアントForm
            If TypeOf sender Is MyButton Then
                ' The caption names the panel to switch to. The target panel is enabled, moved
                ' onto the other panel's location and brought to front. The other panel is
                ' disabled, and the caption flips to name the panel just hidden.
                If "フェイスシートへ" = DirectCast(sender, MyButton)._My文字列 Then
                    .pnl初回訪問記録_記録書Ⅰ.Enabled = False
                    .pnlフェイスシート_記録書Ⅰ.Enabled = True
                    .pnlフェイスシート_記録書Ⅰ.Location = .pnl初回訪問記録_記録書Ⅰ.Location
                    .pnlフェイスシート_記録書Ⅰ.BringToFront()
                    .btnパネル切り替え._My文字列 = "初回訪問看護記録へ"
                    .pnlフェイスシート_記録書Ⅰ.Focus()
                ElseIf "初回訪問看護記録へ" = DirectCast(sender, MyButton)._My文字列 Then
                    .pnlフェイスシート_記録書Ⅰ.Enabled = False
                    .pnl初回訪問記録_記録書Ⅰ.Enabled = True
                    .pnl初回訪問記録_記録書Ⅰ.Location = .pnlフェイスシート_記録書Ⅰ.Location
                    .pnl初回訪問記録_記録書Ⅰ.BringToFront()
                    .btnパネル切り替え._My文字列 = "フェイスシートへ"
                    .pnl初回訪問記録_記録書Ⅰ.Focus()
                End If
            End If
        End With
    End Sub

#Region "デバッグ専用("
    Private Property _MyItemList As List(Of cItemData)
    ''' <summary>
    ''' Fills every listed control with placeholder data by control type. Text boxes whose names
    ''' contain 番号, 率, 割 or 額 get "99"; other text boxes get a debug label.
    ''' </summary>
    Private Sub s_Debug_Telrivia01()
        For Each d As cItemData In _MyItemList
            If d.画面_項目タイプ = "TextBox" Then
                Dim t As TextBox = d.画面_コントロール
                If InStr(t.Name, "番号") > 0 OrElse _
                    InStr(t.Name, "率") > 0 OrElse _
                    InStr(t.Name, "割") > 0 OrElse _
                    InStr(t.Name, "額") > 0 Then
                    t.Text = "99"
                Else
                    t.Text = "デバッグモード"
                End If
            ElseIf d.画面_項目タイプ = "MyHistoryCombo" Then
                Dim c As MyHistoryCombo = d.画面_コントロール
                c._Myデータ取得または設定 = "デバッグモード"
            ElseIf d.画面_項目タイプ = "MyDate" Then
                Dim c As MyDate = d.画面_コントロール
                c._My日付 = fc.d日付関係.当日(False)
            ElseIf d.画面_項目タイプ = "My医療主たる傷病" Then
                Dim c As My医療主たる傷病 = d.画面_コントロール
                c.hist主たる傷病名１._Myデータ取得または設定 = "デバッグモード"
                c.hist主たる傷病名２._Myデータ取得または設定 = "デバッグモード"
                c.hist主たる傷病名３._Myデータ取得または設定 = "デバッグモード"
            ElseIf d.画面_項目タイプ = "MyTel" Then
                Dim c As MyTel = d.画面_コントロール
                c._My電話番号 = "044-999-9999"
            End If
        Next
    End Sub
#End Region
#Region " 薬剤情報読み込み "

    Public Overrides Sub bcInitCombo(combo As ComboBox)
        MyBase.bcInitCombo(combo)
    End Sub

#End Region


    ''' <summary>
    ''' Reads this user's records, with quotes in the key doubled for the SQL literal, ordered by
    ''' instruction key and then record number, both descending.
    ''' </summary>
    Public Function LoadMyList() As cデータ_基本()
        Return cデータ_基本.MakeList(Of cデータ_提供サービス計画書_訪問看護記録書Ⅰ)(DB_TBL_NAME, String.Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")), "[FK_指示書基準] desc, [記録書Ⅰ番号] desc", "", Nothing)
    End Function
    ''' <summary>
    ''' The optional parameters are ignored. The query is fixed to the selected user and is the same
    ''' one LoadMyList runs.
    ''' </summary>
    Public Overrides Sub InvokeMakeList(Optional findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")
        mViewList = cデータ_基本.MakeList(Of cデータ_提供サービス計画書_訪問看護記録書Ⅰ)(DB_TBL_NAME, String.Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")), "[FK_指示書基準] desc, [記録書Ⅰ番号] desc", "", Nothing)

        Dim data() As cデータ_基本 = mViewList
        ' Empties mViewList so it can be rebuilt in instruction-list order. For instructions A and
        ' B, every record tied to A comes before every record tied to B, and within each
        ' instruction the descending query order is kept. Records whose instruction key matches no
        ' entry in mShizisyoList are dropped.
        ReDim mViewList(-1)
        Dim cnt As Integer = 0
        For Each 指示書データCls As cデータ_提供サービス計画書_訪問看護指示書 In mShizisyoList
            For Each d As cデータ_提供サービス計画書_訪問看護記録書Ⅰ In data
                If 指示書データCls.PK_指示書基準 = d.FK_指示書基準 Then
                    ReDim Preserve mViewList(cnt)
                    mViewList(cnt) = d : cnt += 1
                End If
            Next
        Next
        ' Trims to the filled length. With no match, cnt is 0 and ReDim (-1) leaves a zero-length
        ' array rather than Nothing.
        ReDim Preserve mViewList(cnt - 1)
        List2MySelectList()
        IsUpdate = False
    End Sub

    ''' <summary>
    ''' Combo text comes from the record's interface method, which is given the basic and
    ''' instruction lists.
    ''' </summary>
    Public Overrides Function InvokeMakeListData(d As cデータ_基本) As FCLib.cComboData
        Dim dd As cデータ_提供サービス計画書_訪問看護記録書Ⅰ = d
        Return DirectCast(dd, Iデータ_提供サービス計画_訪問看護指示書以降).GetCombodata(mKihonList, mShizisyoList)
    End Function

    ''' <summary>
    ''' Returns the keys of records whose creation year-month, as produced by 西暦YM_Int and turned
    ''' into a string, equals iStr対象年月. If mViewList has not been built yet, it loads the basic list
    ''' first when needed and then builds the view list.
    ''' </summary>
    Public Function f_GetDataBelong対象年月(ByVal iStr対象年月 As String) As Integer()
        If Me.mViewList Is Nothing Then
            If mKihonList Is Nothing Then Me.m_LoadKihonList()
            InvokeMakeList()
        End If
        Dim iList As New List(Of Integer)
        For Each d As cデータ_基本 In Me.mViewList
            If TypeOf d Is cデータ_提供サービス計画書_訪問看護記録書Ⅰ Then
                Dim data As cデータ_提供サービス計画書_訪問看護記録書Ⅰ = d
                If CStr(fc.d日付関係.西暦YM_Int(data.作成日)) = iStr対象年月 Then
                    iList.Add(data.PK_記録書Ⅰ基準)
                End If
            End If
        Next
        ' When no record matches the month, it falls back to the record with the latest 最終更新日. A
        ' key of 0 or less is not added, so the result can be empty.
        If iList.Count = 0 Then
            Dim id As Integer = f_Find最新の記録書Ⅰ.PK_記録書Ⅰ基準
            If 0 < id Then iList.Add(id)
        End If

        IsUpdate = False

        Return iList.ToArray
    End Function
    ''' <summary>
    ''' Starts from a fresh instance and keeps the first record with the greatest 最終更新日. Because the
    ''' comparison is strict, a later record with an equal date does not replace it.
    ''' </summary>
    Private Function f_Find最新の記録書Ⅰ() As cデータ_提供サービス計画書_訪問看護記録書Ⅰ
        Dim data As New cデータ_提供サービス計画書_訪問看護記録書Ⅰ
        For Each d As cデータ_基本 In Me.mViewList
            If TypeOf d Is cデータ_提供サービス計画書_訪問看護記録書Ⅰ Then
                Dim c As cデータ_提供サービス計画書_訪問看護記録書Ⅰ = d
                If c.最終更新日 > data.最終更新日 Then data = c
            End If
        Next
        Return data
    End Function

    Public Overrides Sub InvokeDataSelectListChanged_Load前()
        MyBase.InvokeDataSelectListChanged_Load前()
        ' When copying, the public-expense list and detail boxes are left as they are so they can
        ' be carried over. Otherwise they are cleared before the next record loads.
        If Not Me.Is複写 Then
            s_ClearListBox()
        End If
    End Sub

    ''' <summary>
    ''' Resets the public-expense list, the detail boxes and the row counter together, so the next
    ''' record starts numbering its rows from 0.
    ''' </summary>
    Private Sub s_ClearListBox()
        With クライアントForm
            If .List公費情報 IsNot Nothing Then
                .List公費情報.Items.Clear()
                .List公費情報.Refresh()
            End If
        End With
        _New公費cnt = 0
        With クライアントForm
            .txt公費_法別番号.Text = ""
            .txt公費_名称.Text = ""
            .txt公費_公費負担者番号.Text = ""
            .txt公費_公費受給者番号.Text = ""
            .txt公費_給付率.Text = ""

            .Date公費_期間_開始._My日付 = Nothing
            .Date公費_期間_終了._My日付 = Nothing
        End With
    End Sub

    'メイン画面ＤＢコンボボックス
    Public Overrides Sub クライアントForm_DataListSelected(ByVal sender As Object, ByVal e As EventArgs)
        If mIs新規作成中 Then
            s_ClearListBox()                'もし後始末してなかったら、前回のデータが残ったままなってる。これでいいかな・・・。新規作成してから、ＤＢ一覧セレクトすれば、ＤＢ一覧のを読み込む。
        End If

        MyBase.クライアントForm_DataListSelected(sender, e)

        ' Saves the index so that the constructor can restore it the next time the screen opens.
        mBrivariaModule.m提供計画書_記録書ⅠSelectedIndex = mSelIndex        'コンボボックスで選ばれたレコードを記憶しておく

        If Me.画面_DataSelectList.SelectedItem IsNot Nothing Then
            ' Stores the chosen record's internal key both as this screen's selected key and as
            ' the key used for deletion.
            mTelriviaModule.m提供計画書_記録書ⅠSelectedKey = DirectCast(Me.画面_DataSelectList.SelectedItem, cComboData).内部キー
            mTelriviaModule.m提供計画書_削除用SelectedKey = mTelriviaModule.m提供計画書_記録書ⅠSelectedKey

        End If
        With クライアントForm
            ' After the base load, disables whichever panel is hidden, as read from the button
            ' caption.
            If .btnパネル切り替え._My文字列 = "初回訪問看護記録へ" Then
                .pnl初回訪問記録_記録書Ⅰ.Enabled = False
            Else
                .pnlフェイスシート_記録書Ⅰ.Enabled = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' On a user change, clears every public-expense field and resets the row counter so nothing
    ''' from the previous user remains on screen.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click後_利用者Change()
        MyBase.カテゴリ別共通リスト_Click後_利用者Change()
        _New公費cnt = 0
        With クライアントForm
            .List公費情報.Items.Clear()
            .txt公費_法別番号.Text = ""
            .txt公費_名称.Text = ""
            .txt公費_公費負担者番号.Text = ""
            .txt公費_公費受給者番号.Text = ""
            .txt公費_給付率.Text = ""

            .Date公費_期間_開始._My日付 = Nothing
            .Date公費_期間_終了._My日付 = Nothing
            .List公費情報.Refresh()
        End With

    End Sub

    ''' <summary>
    ''' Clears the pieces the base class does not know about, then defers to the base clear and
    ''' returns its result.
    ''' </summary>
    Public Overrides Function InvokeClearData() As Boolean
        With クライアントForm
            .My医療主たる傷病1.ClearData()
        End With

        クライアントForm.MyTime初回訪問時刻.Text = ""

        _New公費cnt = 0
        クライアントForm.List公費情報.Items.Clear()
        クライアントForm.List公費情報.Refresh()
        ' Empties the record's public-expense rows too, not only the list on screen.
        mData._pCls公費リスト.Clear()

        Me.IsUpdate = False
        If Not MyBase.InvokeClearData() Then Return False
        Return True
    End Function
    ''' <summary>
    ''' The disease control saves its history first; the base save then decides the result.
    ''' </summary>
    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        With クライアントForm
            .My医療主たる傷病1.SaveData()
        End With
        If Not MyBase.InvokeSaveData(isNew) Then Return False
        Return True
    End Function

    ''' <summary>
    ''' The disease control reloads its history before the base load. The instruction-period label
    ''' is then set from the loaded record's instruction key.
    ''' </summary>
    Public Overrides Sub InvokeLoadData(Optional findStr As String = "")
        With クライアントForm
            .My医療主たる傷病1.s_LoadData()
        End With

        Dim myDataSelectList As cComboData = クライアントForm.cmb記録書Ⅰリスト.SelectedItem


        MyBase.InvokeLoadData(findStr)

        s_Set指示期間Label(Me.mData.FK_指示書基準, False, False)

    End Sub
    Public Overrides Sub InvokeData2Screen()

        ' The visit-occupation list is rebuilt from the instruction-type label before the base
        ' class places values on the screen.
        s_Set訪問職種(クライアントForm.lbl指示書種類_表示用.Text = "精神指示書")

        MyBase.InvokeData2Screen()

        With クライアントForm
            .My医療主たる傷病1.hist主たる傷病名１._Myデータ取得または設定 = mData.主たる傷病名１
            .My医療主たる傷病1.hist主たる傷病名２._Myデータ取得または設定 = mData.主たる傷病名２
            .My医療主たる傷病1.hist主たる傷病名３._Myデータ取得または設定 = mData.主たる傷病名３
            .My医療主たる傷病1.txt主たる傷病名_別途.Text = mData.主たる傷病名_別途
            .MyTime初回訪問時刻.Text = mData.初回訪問年月日_時刻

            ' A null or zero benefit ratio is shown as an empty box.
            .txt給付割合.Text = IIf((0 = mAdo.Null2Int(mData.医療_給付割合)), "", mData.医療_給付割合)
        End With

        ' Loads the public-expense rows for the record. If there are any, the counter is reset and
        ' the list is redrawn, which also resizes it; otherwise only the layout is refreshed.
        mData.s_Load公費()

        If mData._pCls公費リスト IsNot Nothing AndAlso mData._pCls公費リスト.Count > 0 Then
            _New公費cnt = 0
            s_公費リスト更新()
        Else
            s_公費リストReSize()
        End If
        ' The history group gets a different caption for psychiatric instructions.
        If クライアントForm.lbl指示書種類_表示用.Text = "精神指示書" Then
            クライアントForm.grp現病歴等.Text = "現往歴/病識/療養状況/介護状況/生活歴　等"
        Else
            クライアントForm.grp現病歴等.Text = "現病歴/既往歴/療養状況/介護状況/生活歴　等"
        End If

    End Sub

    ''' <summary>
    ''' Disease names are trimmed before the base class writes the remaining fields into mData.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean

        With クライアントForm
            mData.主たる傷病名１ = Trim(.My医療主たる傷病1.hist主たる傷病名１._Myデータ取得または設定)
            mData.主たる傷病名２ = Trim(.My医療主たる傷病1.hist主たる傷病名２._Myデータ取得または設定)
            mData.主たる傷病名３ = Trim(.My医療主たる傷病1.hist主たる傷病名３._Myデータ取得または設定)
            mData.主たる傷病名_別途 = .My医療主たる傷病1.txt主たる傷病名_別途.Text
            mData.初回訪問年月日_時刻 = .MyTime初回訪問時刻.Text
        End With
        Return MyBase.InvokeScreen2Data()
    End Function

    ''' <summary>
    ''' Prefills a new record from the base instruction data unless it is a copy. Afterwards, it
    ''' sets today's change date, sets the period label and the panel state, and reselects the visit
    ''' occupation.
    ''' </summary>
    Public Overrides Sub Invoke新規ボタンクリック後の処理()
        '-- 前回の内容を複写する
        mData._pBase指示書情報 = New cデータ_提供サービス計画書_訪問看護指示書
        mData._pBase指示書情報 = Me.pBase指示書情報
        If Not Me.Is複写 Then
            With クライアントForm
                .My医療主たる傷病1.hist主たる傷病名１._Myデータ取得または設定 = Me.pBase指示書情報.主たる傷病名１
                .My医療主たる傷病1.hist主たる傷病名２._Myデータ取得または設定 = Me.pBase指示書情報.主たる傷病名２
                .My医療主たる傷病1.hist主たる傷病名３._Myデータ取得または設定 = Me.pBase指示書情報.主たる傷病名３
                .My医療主たる傷病1.txt主たる傷病名_別途.Text = Me.pBase指示書情報.主たる傷病名他
                ' Checks the radio button whose code matches. An unknown or empty code leaves
                ' every radio button as it was.
                Select Case Me.pBase指示書情報.寝たきり度
                    Case "J1"
                        .rdoJ1_寝たきり度.Checked = True
                    Case "J2"
                        .rdoJ2_寝たきり度.Checked = True
                    Case "A1"
                        .rdoA1_寝たきり度.Checked = True
                    Case "A2"
                        .rdoA2_寝たきり度.Checked = True
                    Case "B1"
                        .rdoB1_寝たきり度.Checked = True
                    Case "B2"
                        .rdoB2_寝たきり度.Checked = True
                    Case "C1"
                        .rdoC1_寝たきり度.Checked = True
                    Case "C2"
                        .rdoC2_寝たきり度.Checked = True
                    Case "自立"
                        .rdo自立_寝たきり度.Checked = True
                End Select
                Dim s As String = ""
                ' Takes the cognitive-impairment value first and falls back to the psychiatric
                ' dementia value only when the first is empty.
                If "" <> Me.pBase指示書情報.認知障害の状況 Then
                    s = Me.pBase指示書情報.認知障害の状況
                ElseIf "" <> Me.pBase指示書情報.精神_認知症の状況 Then
                    s = Me.pBase指示書情報.精神_認知症の状況
                End If
                Select Case s
                    Case "Ⅰ"
                        .rdoI_認知症.Checked = True
                    Case "Ⅱa"
                        .rdoⅡa_認知症.Checked = True
                    Case "Ⅱb"
                        .rdoⅡb_認知症.Checked = True
                    Case "Ⅲa"
                        .rdoⅢa_認知症.Checked = True
                    Case "Ⅲb"
                        .rdoⅢb_認知症.Checked = True
                    Case "Ⅳ"
                        .rdoⅣ_認知症.Checked = True
                    Case "M"
                        .rdoM_認知症.Checked = True
                    Case "自立"
                        .rdo自立_認知症.Checked = True
                End Select
                Dim txt As String

                '内服薬TextBox
                For Each txt In Me.f_Load指示書の薬剤情報(Me.pBase指示書情報.FK_利用者, Me.pBase指示書情報.PK_指示書基準)
                    ' Each drug line is appended to any text already in the box, followed by CRLF.
                    .Ttxt内服薬._MyText &= fc.s文字関係.DecodeChar(txt, True) & vbCrLf
                Next
                ' Removes the final CRLF. For example, "a<CRLF>b<CRLF>" becomes "a<CRLF>b" by
                ' cutting the last two characters.
                If .Ttxt内服薬._MyText.EndsWith(vbCrLf) Then .Ttxt内服薬._MyText = Mid(.Ttxt内服薬._MyText, 1, Len(.Ttxt内服薬._MyText) - 2)

                s_Load家族図(Me.pBase指示書情報.FK_利用者, Me.pBase指示書情報.PK_指示書基準)
                s_Load基本情報の介護被保証(Me.pBase指示書情報.FK_利用者, Me.pBase指示書情報.PK_指示書基準)
                ' Insurance and public-expense data are both looked up as of the instruction's
                ' start date.
                s_Load最新の医療被保証(Me.pBase指示書情報.FK_利用者, Me.pBase指示書情報.指示書期間_開始)
                s_Load公費(Me.pBase指示書情報.FK_利用者, Me.pBase指示書情報.指示書期間_開始)
            End With
        End If
        クライアントForm.DateS計画変更日._My日付 = Today

        s_Set指示期間Label(Me.mData._pBase指示書情報.PK_指示書基準, False, False)
        ' The caption "フェイスシートへ" means the first-visit panel is in front, so the face sheet is
        ' disabled.
        If "フェイスシートへ" = クライアントForm.btnパネル切り替え._My文字列 Then
            クライアントForm.pnlフェイスシート_記録書Ⅰ.Enabled = False
        End If

        If クライアントForm.lbl指示書種類_表示用.Text = "精神指示書" Then
            クライアントForm.grp現病歴等.Text = "現往歴/病識/療養状況/介護状況/生活歴　等"
        Else
            クライアントForm.grp現病歴等.Text = "現病歴/既往歴/療養状況/介護状況/生活歴　等"
        End If

        s_Set訪問職種(クライアントForm.lbl指示書種類_表示用.Text = "精神指示書")
        ' Selects the combo entry whose text equals the stored occupation. If no entry matches,
        ' the current selection is left unchanged.
        If "" <> mData.訪問職種 Then
            For Each d As cComboData In クライアントForm.cmb訪問職種.Items
                If mData.訪問職種 = d.ToString Then
                    クライアントForm.cmb訪問職種.SelectedItem = d : Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds one line per drug row, in drug-key order, shaped as
    ''' name：用量(...)用法(...)期間(...)備考(...). An empty period or remark is written as (－).
    ''' </summary>
    Private Function f_Load指示書の薬剤情報(ByVal iFK_利用者 As String, ByVal iFK_指示書基準 As Integer) As List(Of String)
        Dim sl As New List(Of String)
        Dim s As String = ""
        Dim Where As String = String.Format("[FK_利用者] = '{0}' and [FK_指示書基準] = '{1}'", Replace(iFK_利用者, "'", "''"), iFK_指示書基準)

        For Each ado As cAdo In New SelectAll("T_サービス計画_提供_訪問看護指示書_薬剤", Where, "[PK_薬剤] asc", Nothing)
            s = ""
            s = ado.GetString("薬剤名")
            s = s & "：用量(" & ado.GetString("薬剤_用量") & ")"
            s = s & "用法(" & ado.GetString("薬剤_用法") & ")"
            If "" = ado.GetString("薬剤_期間") Then
                s = s & "期間(－)"
            Else
                s = s & "期間(" & ado.GetString("薬剤_期間") & ")"
            End If
            If "" = ado.GetString("薬剤_備考") Then
                s = s & "備考(－)"
            Else
                s = s & "備考(" & ado.GetString("薬剤_備考") & ")"
            End If
            sl.Add(s)
        Next
        Return sl
    End Function
    ''' <summary>
    ''' Works in two steps: the instruction row gives a plan key, and that key selects the
    ''' basic-information row with サービス区分 = 13. Only the first row of each query is used. If no
    ''' instruction row is found, the plan key stays empty and the second query runs with it.
    ''' </summary>
    Private Sub s_Load基本情報の介護被保証(ByVal iFK_利用者 As String, ByVal iFK_指示書基準 As Integer)
        Dim s計画基準Key As String = ""
        Dim Where As String = String.Format("[FK_利用者] = '{0}' and [PK_指示書基準] = '{1}'", Replace(iFK_利用者, "'", "''"), iFK_指示書基準)

        For Each ado As cAdo In New SelectAll("T_サービス計画_提供_訪問看護指示書", Where, "", Nothing)
            s計画基準Key = ado.GetString("FK_計画基準")
            Exit For
        Next
        Where = String.Format("[FK_利用者] = '{0}' and [PK_計画基準] = '{1}' and [サービス区分] = 13", Replace(iFK_利用者, "'", "''"), Replace(s計画基準Key, "'", "''"))
        For Each ado As cAdo In New SelectAll("T_サービス計画_提供_基本情報", Where, "", Nothing)
            With クライアントForm
                .txt介護_保険者番号.Text = ado.GetString("保険者番号")
                .txt介護_保険者名.Text = ado.GetString("保険者名")
                .txt介護_被保険者番号.Text = ado.GetString("被保険者番号")
                ' FindString returns -1 when no item starts with the text, and setting
                ' SelectedIndex to -1 clears the selection.
                .Cmb要介護度.SelectedIndex = .Cmb要介護度.FindString(ado.GetString("要介護度"))
                .Date介護_有効期間_開始._My日付 = ado.GetDate("認定有効期間開始")
                .Date介護_有効期間_終了._My日付 = ado.GetDate("認定有効期間終了")
                '【要望】保険者番号より、名称ほうが転記元にあって薄いなら、それに更新。
                If "" = .txt介護_保険者名.Text AndAlso "" <> .txt介護_保険者番号.Text Then
                    For Each d As cデータ_保険者 In mCashManager.mHokensyaJoho
                        If d.IsYuko Then
                            If .txt介護_保険者番号.Text = d.保険者番号 Then
                                .txt介護_保険者名.Text = d.保険者名
                            End If
                        End If
                    Next
                End If
            End With
            Exit For
        Next
    End Sub
    ''' <summary>
    ''' Fills the medical-insurance fields from the single newest policy valid for the given date.
    ''' Date.MinValue means no date was given, and today is used instead.
    ''' </summary>
    Private Sub s_Load最新の医療被保証(ByVal iFK_利用者 As String, ByVal i対象年月 As Date)
        Dim c As cCashRiyosya = mCashManager.Get利用者情報(iFK_利用者)

        Dim d対象年月 As Date = DateJp.CDate(IIf(Date.MinValue = i対象年月, Today, i対象年月))

        Dim lst_医療情報 As New List(Of cデータ_利用者_医療保険_被保)
        Dim data As cデータ_利用者_医療保険_被保
        For Each data In c.hokensyoData_Iryo
            If data IsNot Nothing Then
                ' Keeps the cached policies whose 更新キー appears among those returned for the date.
                ' A key returned twice adds the same policy twice.
                For Each d As cデータ_利用者_医療保険_被保 In c.GetHokensyoInf_IryoN(d対象年月)
                    If data.更新キー = d.更新キー Then
                        lst_医療情報.Add(data)
                    End If
                Next
            End If
        Next
        Dim byDate() As cデータ_利用者_医療保険_被保 = lst_医療情報.ToArray
        ' Sorts newest first so that the loop below, which exits after one pass, uses the newest
        ' policy.
        Array.Sort(byDate, New cCashComparer(Of cデータ_利用者_医療保険_被保)(en.ソート順.新しい順))
        lst_医療情報 = New List(Of cデータ_利用者_医療保険_被保)(byDate)

        For Each d As cデータ_利用者_医療保険_被保 In lst_医療情報
            Dim sh As String = ""
            With クライアントForm
                Select Case d.保険種類
                    Case "社保" : .rdo社保.Checked = True
                    Case "国保" : .rdo国保.Checked = True
                    Case "後期" : .rdo後期.Checked = True
                    Case "退職者" : .rdo退職者.Checked = True
                End Select
                Select Case d.本人_家族
                    Case "本人" : .rdo本人.Checked = True
                    Case "家族" : .rdo家族.Checked = True
                    Case "６歳" : .rdo６歳.Checked = True
                    Case "高齢" : .rdo高齢一.Checked = True
                    Case "高齢７" : .rdo高齢７.Checked = True
                End Select
                .txt医療_保険者番号.Text = d.保険者番号
                .txt医療_保険者名.Text = d.保険者名
                ' Adds the branch number in parentheses when there is one, so 記号_番号 "X" with 枝番
                ' "01" becomes "X(01)".
                sh = IIf(String.IsNullOrEmpty(d.枝番), "", "(" & d.枝番 & ")")
                .txt医療_記号_番号.Text = d.記号_番号 & sh
                .txt給付割合.Text = d.給付割合
                .Date医療_有効期間_開始._My日付 = d.有効期間_開始
                .Date医療_有効期間_終了._My日付 = d.有効期間_終了
            End With
            Exit For
        Next
    End Sub
    ''' <summary>
    ''' Looks up the basic-information row through the same two-step key chain as s_Load基本情報の介護被保証
    ''' and draws its family diagram.
    ''' </summary>
    Private Sub s_Load家族図(ByVal iFK_利用者 As String, ByVal iFK_指示書基準 As Integer)
        Dim s計画基準Key As String = ""
        Dim Where As String = String.Format("[FK_利用者] = '{0}' and [PK_指示書基準] = '{1}'", Replace(iFK_利用者, "'", "''"), iFK_指示書基準)
        For Each ado As cAdo In New SelectAll("T_サービス計画_提供_訪問看護指示書", Where, "", Nothing)
            s計画基準Key = ado.GetString("FK_計画基準")
            Exit For
        Next
        Where = String.Format("[FK_利用者] = '{0}' and [PK_計画基準] = '{1}' and [サービス区分] = 13", Replace(iFK_利用者, "'", "''"), Replace(s計画基準Key, "'", "''"))
        For Each ado As cAdo In New SelectAll("T_サービス計画_提供_基本情報", Where, "", Nothing)
            クライアントForm.My家族図_画面用1.Data2Screen(ado.GetString("家族図"), False)
            Exit For
        Next
    End Sub


    ''' <summary>
    ''' Medical and care public-expense entries found by the last s_Load公費 call. Both lists are
    ''' cleared at the start of each call.
    ''' </summary>
    Public Property _My公費_医療 As New List(Of cデータ_利用者_医療保険_公費)
    Public Property _My公費_介護 As New List(Of cデータ_利用者_公費)
    ''' <summary>
    ''' Turns the user's medical and care public-expense entries for the target month into record
    ''' rows. Each row gets a new GUID update key, is numbered from _New公費cnt and is flagged for
    ''' update, and the list is redrawn once at the end.
    ''' </summary>
    Private Sub s_Load公費(ByVal iFK_利用者 As String, ByVal i対象年月 As Date)
        Dim c As cCashRiyosya = mCashManager.Get利用者情報(iFK_利用者)
        Dim d対象年月 As Date = DateJp.CDate(IIf(Date.MinValue = i対象年月, Today, i対象年月))

        _My公費_医療.Clear() : _My公費_介護.Clear()

        Dim lst医療公費 As List(Of cデータ_利用者_医療保険_公費) = c.GetKohiInf_IryoN(d対象年月, Date.MinValue, 190001)
        If lst医療公費 IsNot Nothing Then
            _My公費_医療 = lst医療公費
        End If
        Dim lst公費 = cデータ_基本.MakeList(Of cデータ_利用者_公費)("M_利用者情報_公費", String.Format("[FK_利用者] = '{0}'", Replace(iFK_利用者, "'", "''")), "[PK_資格証明等] desc", "", Nothing)
        For cnt As Integer = 0 To UBound(lst公費)
            ' Keeps a care entry when its validity period overlaps the target month: it starts on
            ' or before the month's last day and ends on or after its first day.
            If (lst公費(cnt).有効期間_開始 <= fc.d日付関係.月末(d対象年月)) AndAlso (fc.d日付関係.月初(d対象年月) <= lst公費(cnt).有効期間_終了) Then _My公費_介護.Add(lst公費(cnt))
        Next
        If _My公費_医療 IsNot Nothing Then
            For Each d As cデータ_利用者_医療保険_公費 In _My公費_医療
                'データセット
                Dim lzKohiKind = ""
                ' Keeps the text after the first dot of the scheme name, so "AB.CD" becomes "CD".
                ' A name without a dot is used whole.
                If InStr(d.制度名称, ".") > 0 Then
                    lzKohiKind = Mid(d.制度名称, Len(fc.s文字関係.Mid_指定文字直前まで(d.制度名称, ".")) + 2)
                Else
                    lzKohiKind = d.制度名称
                End If
                Dim data As New cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費(System.Guid.NewGuid.ToString, d.制度, lzKohiKind, d.公費負担者番号, d.公費受給者番号, CStr(d.給付率), d.有効期間_開始, d.有効期間_終了, _New公費cnt)
                _New公費cnt += 1
                data._IsUpdate = True : mData._pCls公費リスト.Add(data)
                'データセットだけして、リストは更新しない
            Next
        End If

        For Each d As cデータ_利用者_公費 In _My公費_介護
            'データセット
            Dim data_kohi As New m公費情報.KOHI_INF
            ' The care scheme's code, caption and percentage come from m公費情報 for the scheme as of
            ' the entry's end date.
            m公費情報.GetKohiSeido(d.制度, d.有効期間_終了, data_kohi, en.公費情報取得タイプ.公費情報全て)

            Dim lzKohiKind = ""
            If InStr(data_kohi.caption, ".") > 0 Then
                lzKohiKind = Mid(data_kohi.caption, Len(fc.s文字関係.Mid_指定文字直前まで(data_kohi.caption, ".")) + 2)
            Else
                lzKohiKind = data_kohi.caption
            End If
            ' The legal number is fixed to 2 half-width characters and the percentage to 3, so
            ' these rows line up with the medical ones.
            Dim data As New cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費(System.Guid.NewGuid.ToString, fc.s文字関係.To文字列_半角文字数桁固定(data_kohi.hobetu, 2, True), lzKohiKind, d.公費負担者番号, d.公費受給者番号, fc.s文字関係.To文字列_半角文字数桁固定(data_kohi.percent, 3, False), d.有効期間_開始, d.有効期間_終了, _New公費cnt)
            _New公費cnt += 1
            data._IsUpdate = True : mData._pCls公費リスト.Add(data)
            'データセットだけして、リストは更新しない
        Next
        s_公費リスト更新()
    End Sub
    ''' <summary>
    ''' Lists with more than 4 items take their preferred height; otherwise the height is fixed at
    ''' 52. The right face-sheet column is then re-stacked because everything below depends on the
    ''' list's height.
    ''' </summary>
    Private Sub s_公費リストReSize()
        With クライアントForm
            If 4 < .List公費情報.Items.Count Then
                .List公費情報.Height = .List公費情報.PreferredHeight
            Else
                .List公費情報.Height = 52
            End If
        End With
        クライアントForm_Resize_フェイスシート_Right(Nothing, Nothing)

    End Sub
    ''' <summary>
    ''' Re-sorts the rows oldest first and replaces the stored list with the sorted copy. It then
    ''' rebuilds the display lines and writes each row's 1-based display position into pNo.
    ''' </summary>
    Private Sub s_公費リスト更新()
        With クライアントForm
            .List公費情報.Items.Clear()

            'データをソート（公費の表示順を精査するため）
            Dim xArray() As cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費 = mData._pCls公費リスト.ToArray
            Array.Sort(xArray, New cCashComparer(Of cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費)(en.ソート順.古い順))
            mData._pCls公費リスト = New List(Of cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費)(xArray)

            Dim pno As Integer = 0
            Dim disp訪問看護記録書Ⅰ As String
            For Each d As cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費 In mData._pCls公費リスト
                pno += 1
                ' Builds a fixed-column line: position padded to 2, legal number padded to 2, then
                ' name, payer number, recipient number and rate, each cut to 24, 8, 7 and 3
                ' half-width characters after space padding. Position 3 therefore starts as "3  ".
                disp訪問看護記録書Ⅰ = pno & fc.s文字関係.RepeatString(2 - Len(CStr(pno)), " ") & " " & _
                                   d.法別番号 & fc.s文字関係.RepeatString(2 - Len(d.法別番号), " ") & " " & _
                                   fc.s文字関係.Mid_半角文字数指定(fc.s文字関係.Mid_半角文字数指定(d.公費名称, 24, True) & fc.s文字関係.RepeatString(24, " "), 24, False) & " " & _
                                   fc.s文字関係.Mid_半角文字数指定(fc.s文字関係.Mid_半角文字数指定(d.負担者番号, 8, True) & fc.s文字関係.RepeatString(8, " "), 8, False) & " " & _
                                   fc.s文字関係.Mid_半角文字数指定(fc.s文字関係.Mid_半角文字数指定(d.受給者番号, 7, True) & fc.s文字関係.RepeatString(7, " "), 7, False) & " " & _
                                   fc.s文字関係.Mid_半角文字数指定(fc.s文字関係.Mid_半角文字数指定(d.給付率, 3, True) & fc.s文字関係.RepeatString(3, " "), 3, False) & " "
                ' A missing date is replaced by a blank pattern of the same shape, so the period
                ' column stays aligned.
                If mAdo.isNullDate(d.期間_開始) = False Then
                    disp訪問看護記録書Ⅰ &= fc.d日付関係.和暦簡略Dot表示YMD(d.期間_開始)
                Else
                    disp訪問看護記録書Ⅰ &= "   .  .  "
                End If
                disp訪問看護記録書Ⅰ &= "～"
                If mAdo.isNullDate(d.期間_終了) = False Then
                    disp訪問看護記録書Ⅰ &= fc.d日付関係.和暦簡略Dot表示YMD(d.期間_終了)
                Else
                    disp訪問看護記録書Ⅰ &= "   .  .  "
                End If
                If .List公費情報.Items.Contains(disp訪問看護記録書Ⅰ) Then

                Else
                    ' Each list item carries the row's update key, which is how selection, edit
                    ' and delete find the matching row.
                    .List公費情報.Items.Add(New cComboData(disp訪問看護記録書Ⅰ, d.更新キー))
                End If
                d.pNo = pno
            Next

            s_公費リストReSize()

            .txt公費_法別番号.Text = ""
            .txt公費_名称.Text = ""
            .txt公費_公費負担者番号.Text = ""
            .txt公費_公費受給者番号.Text = ""
            .txt公費_給付率.Text = ""

            .Date公費_期間_開始._My日付 = Nothing
            .Date公費_期間_終了._My日付 = Nothing
            .List公費情報.Refresh()
        End With
    End Sub

    Private Sub s_公費SelectedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' IsUpdate is saved and restored so that merely selecting a row leaves it unchanged,
        ' whatever the field assignments below trigger.
        Dim save As Boolean = IsUpdate

        With クライアントForm
            ' Anything that is not a cComboData, including no selection, clears the detail boxes.
            If TypeOf .List公費情報.SelectedItem Is cComboData Then
                Dim data As cComboData = クライアントForm.List公費情報.SelectedItem

                For Each d As cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費 In mData._pCls公費リスト
                    If d.更新キー = data.内部キー Then
                        .txt公費_法別番号.Text = d.法別番号
                        .txt公費_名称.Text = d.公費名称
                        .txt公費_公費負担者番号.Text = d.負担者番号
                        .txt公費_公費受給者番号.Text = d.受給者番号
                        .txt公費_給付率.Text = d.給付率
                        .Date公費_期間_開始._My日付 = d.期間_開始
                        .Date公費_期間_終了._My日付 = d.期間_終了
                        Exit For
                    End If
                Next
            Else
                .txt公費_法別番号.Text = ""
                .txt公費_名称.Text = ""
                .txt公費_公費負担者番号.Text = ""
                .txt公費_公費受給者番号.Text = ""
                .txt公費_給付率.Text = ""
                .Date公費_期間_開始._My日付 = Nothing
                .Date公費_期間_終了._My日付 = Nothing
            End If
        End With

        Me.IsUpdate = save

    End Sub

    Private Sub s_公費_登録Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If mData._pCls公費リスト Is Nothing Then
            mData._pCls公費リスト = New List(Of cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費)
        End If
        For Each d As cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費 In mData._pCls公費リスト
            ' Raises the counter past the highest row key already used. With keys 0, 3 and 1 and a
            ' counter of 0, the next row gets 4.
            If Me._New公費cnt <= d.PK_記録書Ⅰ_公費 Then
                _New公費cnt = d.PK_記録書Ⅰ_公費 + 1
            End If
        Next
        Dim dlg As New dlg訪問看護記録書Ⅰ_公費情報
        dlg.AddHandler_Sub()

        If dlg.ShowDialog = DialogResult.OK Then
            ' The row gets a new GUID update key and the next row number, and it is flagged for
            ' update.
            Dim data As New cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費(System.Guid.NewGuid.ToString, dlg.txt公費_法別番号.Text, dlg.txt公費_名称.Text, dlg.txt公費_公費負担者番号.Text, dlg.txt公費_公費受給者番号.Text, dlg.txt公費_給付率.Text, dlg.Date公費_期間_開始._My日付, dlg.Date公費_期間_終了._My日付, _New公費cnt)
            data._IsUpdate = True : mData._pCls公費リスト.Add(data)
            _New公費cnt += 1
            Me.IsUpdate = True : s_公費リスト更新()
        End If
    End Sub
    Private Sub s_公費_編集Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With クライアントForm
            If .List公費情報.SelectedItem Is Nothing Then
                MsgBox("編集する公費を選択してください")
                Exit Sub
            End If

            Dim dlg As New dlg訪問看護記録書Ⅰ_公費情報
            dlg.AddHandler_Sub()
            ' Opens the dialog prefilled from the detail boxes, which hold the selected row's
            ' values.
            dlg.m_SetData(.txt公費_法別番号.Text, .txt公費_名称.Text, .txt公費_公費負担者番号.Text, .txt公費_公費受給者番号.Text, .txt公費_給付率.Text, .Date公費_期間_開始._My日付, .Date公費_期間_終了._My日付)
            If dlg.ShowDialog = DialogResult.OK Then
                If TypeOf .List公費情報.SelectedItem Is cComboData Then
                    Dim data As cComboData = クライアントForm.List公費情報.SelectedItem

                    For Each d As cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費 In mData._pCls公費リスト
                        If d.更新キー = data.内部キー Then
                            With d
                                ' Int32.MinValue marks a row that has no number yet; it receives
                                ' the next counter value before its fields are overwritten.
                                If .PK_記録書Ⅰ_公費 = Int32.MinValue Then
                                    .PK_記録書Ⅰ_公費 = _New公費cnt
                                    _New公費cnt += 1
                                End If
                                .法別番号 = dlg.txt公費_法別番号.Text
                                .公費名称 = dlg.txt公費_名称.Text
                                .負担者番号 = dlg.txt公費_公費負担者番号.Text
                                .受給者番号 = dlg.txt公費_公費受給者番号.Text
                                .給付率 = dlg.txt公費_給付率.Text
                                .期間_開始 = dlg.Date公費_期間_開始._My日付
                                .期間_終了 = dlg.Date公費_期間_終了._My日付
                                ._IsUpdate = True
                            End With
                            Exit For
                        End If
                    Next

                End If
                Me.IsUpdate = True : s_公費リスト更新()
            End If
        End With
    End Sub
    Private Sub s_公費_削除Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' In a debug run, holding Shift fills the detail boxes with test values and deletes
        ' nothing.
        If fc._IsDebug() AndAlso My.Computer.Keyboard.ShiftKeyDown Then
            With クライアントForm
                .txt公費_法別番号.Text = "99"
                .txt公費_名称.Text = "デバッグモード"
                .txt公費_公費負担者番号.Text = "99999999"
                .txt公費_公費受給者番号.Text = "9999999"
                .txt公費_給付率.Text = "100"

                .Date公費_期間_開始._My日付 = fc.d日付関係.月初(Today)
                .Date公費_期間_終了._My日付 = fc.d日付関係.月末(Today)

            End With
        Else
            With クライアントForm
                If mData._pClsDELETE公費リスト Is Nothing Then
                    mData._pClsDELETE公費リスト = New List(Of cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費)
                End If
                ' After the user confirms, the matching row is moved from the live list to the
                ' delete list instead of being discarded. Answering No exits without marking a
                ' change.
                If Not .List公費情報.SelectedItem Is Nothing Then
                    If MsgBox("選択した公費を削除してよろしいですか？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        If TypeOf .List公費情報.SelectedItem Is cComboData Then
                            Dim data As cComboData = クライアントForm.List公費情報.SelectedItem

                            For Each d As cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費 In mData._pCls公費リスト
                                If d.更新キー = data.内部キー Then
                                    mData._pCls公費リスト.Remove(d)
                                    mData._pClsDELETE公費リスト.Add(d)
                                    Exit For
                                End If
                            Next

                        End If
                        Me.IsUpdate = True : s_公費リスト更新()
                    Else
                        Exit Sub
                    End If
                Else
                    MsgBox("削除する公費を選択してください")
                End If

            End With
        End If

    End Sub


#Region " 公費連番"
    ''' <summary>
    ''' The next number for a public-expense row. It is reset to 0 on clear, load and user change,
    ''' and is only ever raised by 1 after it is used.
    ''' </summary>
    Private Property _New公費cnt As Integer
        Get
            Return mNew公費cnt
        End Get
        Set(value As Integer)
            mNew公費cnt = value
        End Set
    End Property
    Private mNew公費cnt As Integer
#End Region

#Region " 入力チェック "

    ''' <summary>
    ''' Wraps the assessment text to lines of Intフィジカルアセスメント横文字数 characters and compares the line
    ''' count with Int2ページ目以降行数. With a limit of 10 and 13 lines, the message asks for 13 - 1 - 10 +
    ''' 1 = 3 fewer lines.
    ''' </summary>
    Private Function isOK_フィジカルアセスメント行数() As Boolean
        Dim s() As String = fc.s文字関係.MakeSentence(クライアントForm.Ttxtフィジカルアセスメント._MyText, mData.Intフィジカルアセスメント横文字数, vbCrLf, False, False)
        If mData.Int2ページ目以降行数 - 1 < s.Length - 1 Then
            MsgBox( _
                String.Format("フィジカルアセスメントの行数がオーバーしています。{0}行減らしてください。", s.Length - 1 - mData.Int2ページ目以降行数 + 1))
            Return False
        Else
            Return True
        End If

    End Function


    ''' <summary>
    ''' Saving stops before the base save when the assessment text has too many lines. Printing
    ''' below uses the same check.
    ''' </summary>
    Public Overrides Sub Click_保存ボタン(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.isOK_フィジカルアセスメント行数() Then
        Else
            Exit Sub
        End If
        MyBase.Click_保存ボタン(sender, e)
    End Sub
    Public Overrides Sub Click_印刷ボタン(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.isOK_フィジカルアセスメント行数() Then
        Else
            Exit Sub
        End If
        MyBase.Click_印刷ボタン(sender, e)
    End Sub

    ''' <summary>
    ''' After the base copy, reloads the public-expense rows. It gives each row the new record's
    ''' key, a fresh row number and a fresh GUID update key, and flags it for update so the rows are
    ''' stored again under the copy.
    ''' </summary>
    Public Overrides Sub 新規作成のデータ複写後の処理()
        MyBase.新規作成のデータ複写後の処理()
        mData.s_Load公費()

        If 0 < mData._pCls公費リスト.Count Then
            mData.SaveData_Lock直後(New cAdo(False), True) '--一旦保存（削除公費が保存できないため)
            For Each d As cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費 In mData._pCls公費リスト
                d.FK_記録書Ⅰ基準 = mData.PK_記録書Ⅰ基準
                d.PK_記録書Ⅰ_公費 = _New公費cnt
                _New公費cnt += 1
                d.更新キー = System.Guid.NewGuid.ToString
                d._IsUpdate = True
            Next
        End If
        s_公費リスト更新()
    End Sub

    ''' <summary>
    ''' Collects every vital-sign problem into one message and returns False if there is any.
    ''' Otherwise the base check decides.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        Dim s As String = ""
        With クライアントForm
            If ("" <> .cmb血圧_高.Text) AndAlso ("" <> .cmb血圧_低.Text) Then
                ' High and low pressure must differ with high above low. For example, 80 over 120,
                ' or 100 over 100, is reported.
                If fc.ToInt(.cmb血圧_高.Text, False) <= fc.ToInt(.cmb血圧_低.Text, False) Then s &= "【初回訪問看護記録：バイタルサイン】血圧の高／低が逆か、同じです" & vbCrLf
            End If
            If ("" <> .cmb血圧_高.Text) AndAlso ("" = .cmb血圧_低.Text) Then
                s &= "【初回訪問看護記録：バイタルサイン】血圧の一方が未入力です。高／低ともに入力してください" & vbCrLf
            ElseIf ("" = .cmb血圧_高.Text) AndAlso ("" <> .cmb血圧_低.Text) Then
                s &= "【初回訪問看護記録：バイタルサイン】血圧の一方が未入力です。高／低ともに入力してください" & vbCrLf
            End If

            If "" <> .cmb体温.Text Then
                ' A temperature that converts to 0 or ends with a dot is reported.
                If 0 = fc.ToInt(.cmb体温.Text, False) OrElse .cmb体温.Text.EndsWith(".") Then
                    s &= "【初回訪問看護記録：バイタルサイン】体温が不正な数値です" & vbCrLf
                End If
            End If

            If ("" = .cmb体重.Text) AndAlso ("" <> .cmb体重_小数点第一位.Text) Then
                s &= "【バイタル】体重が不正な数値です"
            ElseIf ("" <> .cmb体重.Text) AndAlso ("" = .cmb体重_小数点第一位.Text) Then
                ' A whole-number weight with no decimal digit gets the "0" decimal entry selected
                ' instead of an error.
                .cmb体重_小数点第一位.SelectedIndex = .cmb体重_小数点第一位.FindString("0")
            End If
        End With
        If ("" <> s) Then MsgBox(s) : Return False
        Return MyBase.IsDataOK(isNew)
    End Function
#End Region
#Region " 訪問職種 "
    ''' <summary>
    ''' The list starts with a blank entry so that no occupation can be chosen. The remaining
    ''' entries depend on whether the instruction is psychiatric.
    ''' </summary>
    Public Sub s_Set訪問職種(ByVal iIs精神 As Boolean)
        Dim ss() As String = Nothing
        クライアントForm.cmb訪問職種.Items.Clear()
        クライアントForm.cmb訪問職種.Items.Add(New cComboData("", ""))
        ss = mComSub.Get訪問看護_訪問職種(iIs精神)
        For Each s As String In ss
            クライアントForm.cmb訪問職種.Items.Add(New cComboData(s, s))
        Next
    End Sub
#End Region

End Class
