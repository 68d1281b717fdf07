' Drives the edit screen for the plan records stored in DB_TBL_NAME_FUND, with their goals in
' DB_TBL_NAME_USE and two editable row lists. The constructor creates the form, one control list
' shared by the context menus and the data object, and a row manager for each row list, all wired
' to common handlers. Records move form to data in InvokeScreen2Data and data to form in
' InvokeData2Screen. Each does the goal and co-author fields by hand, calls the base for mapped
' controls, then re-binds each row manager to mData's lists before moving rows. A shared index
' brings back the last chosen list entry on later instances.
Option Explicit On
Option Strict Off
Imports FCLib
Imports System.Linq

Public Class c提供サービス計画書_H27通所介護計画書
    Inherits Abstract画面_基本_H27通書介護計画書関連

#Region "テーブル名  定数 (直接参照 新システムテーブル使用時にテーブル名が異なる場合に参照される)"
    ''' <summary>
    ''' The base table is used for the record list query, for the shared right-click menus and by
    ''' the data object.
    ''' </summary>
    Public Const DB_TBL_NAME_FUND As String = "T_サービス計画_提供_通所介護計画書H27_01_基本"
    ''' <summary>
    ''' Used only for the right-click menus of the two goal text boxes, whose text is held in
    ''' mData.利用目標データ rather than in the base table.
    ''' </summary>
    Public Const DB_TBL_NAME_USE As String = "T_サービス計画_提供_通所介護計画書H27_02_利用目標"
#End Region

    '個別データ
    Private mData As cデータ_提供サービス計画書_H27通所介護計画書

#Region "画面独自コントロール"

    ''' <summary>
    ''' Each row manager owns one panel, one table layout and its own add, delete, up and down
    ''' buttons; both report to the same handlers.
    ''' </summary>
    Dim myMultiRowControlsManager_提供内容 As H27通所介護計画書_提供内容_MultiRowControlsManager
    Dim myMultiRowControlsManager_プログラム As H27通所介護計画書_プログラム_MultiRowControlsManager

    Dim Myページ切り替えボタン As Abstract提供サービス計画書ページ切り替えボタン

#End Region

#Region "マウスツールチップ"
    Private Const ToolTipStr As String = "・複数行入力可" & ControlChars.NewLine & "・右クリックで「履歴」「文例」等表示"
#End Region

    '出力処理クラス
    Private m印刷処理クラス As c提供サービス計画書_印刷_H27通所介護

    'メインFormの利用者の最後に選択されていたDB選択データのINDEXにあわせる。
    Public Shared Property 通所介護計画書ComboLastSelectedIndex As Integer = 0

    Private Shared _通所介護計画書ComboLastSelectedNo As String = ""

    ''' <summary>
    ''' The properties below dereference this form, so they can be used only until
    ''' クライアントForム_Nothing sets it to Nothing.
    ''' </summary>
    Private WithEvents クライアントForm As f提供サービス計画書_H27通所介護計画書
    Public Overrides ReadOnly Property PropData As cデータ_基本
        Get
            Return mData
        End Get
    End Property

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub
    Public Overrides ReadOnly Property 画面_DataSelectList As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb通所介護計画書
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_クライアントForm As System.Windows.Forms.Form
        Get
            Return クライアントForm
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_利用者パネル As My利用者パネル
        Get
            Return クライアントForm.My利用者パネル1
        End Get
    End Property

    ''' <summary>
    ''' After the base start-up, both row managers re-evaluate their buttons' enabled state.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        MyBase.クライアントForm_Myプログラム開始()

        myMultiRowControlsManager_提供内容.changeButtonEnableState()
        myMultiRowControlsManager_プログラム.changeButtonEnableState()
    End Sub

    ''' <summary>
    ''' The form must exist first because every later step reads its controls; Run gets the form
    ''' before the control list is built.
    ''' </summary>
    Public Sub New()


        Me.クライアントForm = New f提供サービス計画書_H27通所介護計画書

        ReDim Me.m無視するコントロール(0)
        ' The page-switch button bar is the only entry in the ignored-control array.
        Me.m無視するコントロール(0) = Me.クライアントForm.My提供サービス_H27計画書ページ切り替えボタン1

        ' Clears the shared dialog flags held by the two other plan classes before this screen
        ' wires its handlers.
        c提供サービス計画書_H27機能訓練計画書.IsMakeDialog = False
        c提供サービス計画書_H27機能訓練計画書評価.IsMake評価Dialog = False
        AddHandler_Sub()

        Run.クライアントForm = Me.クライアントForm
        Run.クライアントFormLoadCompeted = True

        ' One control list serves both the right-click menu setup and the data object, so both see
        ' the same controls.
        Dim controlList As List(Of cItemData) = CreateControlList()

        '入力補助右クリック機能
        SetContextMenu(DB_TBL_NAME_FUND, controlList, "")
        mData = New cデータ_提供サービス計画書_H27通所介護計画書(controlList, DB_TBL_NAME_FUND)

        myMultiRowControlsManager_提供内容 = New H27通所介護計画書_提供内容_MultiRowControlsManager(
            Me.クライアントForm.panel提供内容,
            Me.クライアントForm.tableLayoutH27方針,
            Me.クライアントForm.btn行追加,
            Me.クライアントForm.btn行削除,
            Me.クライアントForm.btn上移動,
            Me.クライアントForm.btn下移動,
            New MultiRowCreaterH27通書介護計画書_提供内容_行())

        ' Both managers use the same handlers; the row-count handler therefore refreshes both
        ' count labels whichever manager raised it.
        AddHandler myMultiRowControlsManager_提供内容.TextChanged, AddressOf Event_値変更
        AddHandler myMultiRowControlsManager_提供内容.RowCountChanged, AddressOf myMultiRowControlsManager_RowCountChanged
        AddHandler myMultiRowControlsManager_提供内容.ev行削除前の確認, AddressOf evMultiRowControl行削除Click
        AddHandler myMultiRowControlsManager_提供内容.RowSelectChanged, AddressOf row_select_changed
        AddHandler myMultiRowControlsManager_提供内容.RowGotFocus, AddressOf Me.row_select_changed

        myMultiRowControlsManager_プログラム = New H27通所介護計画書_プログラム_MultiRowControlsManager(
            Me.クライアントForm.Panelプログラム,
            Me.クライアントForm.TableLayoutH27プログラム,
            Me.クライアントForm.btn行追加2,
            Me.クライアントForm.btn行削除2,
            Me.クライアントForm.btn上移動2,
            Me.クライアントForm.btn下移動2,
            New MultiRowCreaterH27通書介護計画書_プログラム_行())

        AddHandler myMultiRowControlsManager_プログラム.TextChanged, AddressOf Event_値変更
        AddHandler myMultiRowControlsManager_プログラム.RowCountChanged, AddressOf myMultiRowControlsManager_RowCountChanged
        AddHandler myMultiRowControlsManager_プログラム.ev行削除前の確認, AddressOf evMultiRowControl行削除Click
        AddHandler myMultiRowControlsManager_プログラム.RowSelectChanged, AddressOf row_select_changed
        AddHandler myMultiRowControlsManager_プログラム.RowGotFocus, AddressOf Me.row_select_changed


        ' Filter template whose {0} placeholder takes a value of the PK_通所介護計画書 key.
        mFindKey = "[PK_通所介護計画書] = '{0}'"
        ' Starts from the shared index so a new screen reopens on the entry chosen last time;
        ' クライアントForm_DataListSelected writes it back.
        mSelIndex = _通所介護計画書ComboLastSelectedIndex

        With Me.クライアントForm

            ' Marks this page's button as the current page and blocks double-clicking it while
            ' selected.
            .My提供サービス_H27計画書ページ切り替えボタン1.btn通所介護計画書._MyIs選択状態 = True

            'ダブルクリック禁止　フラグを立てます。
            .My提供サービス_H27計画書ページ切り替えボタン1.btn通所介護計画書._MyIs選択中ダブルクリック不可 = True

            .MyHcmb通所介護共同作成者._Myデータ読込み(.MyHcmb通所介護共同作成者._Myヒストリ項目名)

            'ツールチップの設定
            .ToolTip1.SetToolTip(.tb通所介護利用までの経緯, ToolTipStr)
            .ToolTip1.SetToolTip(.tb本人の希望, ToolTipStr)
            .ToolTip1.SetToolTip(.tb家族の希望, ToolTipStr)
            .ToolTip1.SetToolTip(.tb健康状態, ToolTipStr)
            .ToolTip1.SetToolTip(.tbケアの上での医学的リスク, ToolTipStr)
            .ToolTip1.SetToolTip(.tb自宅での活動, ToolTipStr)
            .ToolTip1.SetToolTip(.tb特記事項, ToolTipStr)
            .ToolTip1.SetToolTip(.tb長期目標, ToolTipStr)
            .ToolTip1.SetToolTip(.tb短期目標, ToolTipStr)

            ' The goal boxes get their own menus bound to the goals table and column, since the
            ' shared menu setup above uses the base table.
            .tb長期目標.ContextMenuStrip = New cMyContextMenu(
                                                DB_TBL_NAME_USE,
                                                "長期目標_内容", "", Nothing, Nothing)
            .tb短期目標.ContextMenuStrip = New cMyContextMenu(
                                                DB_TBL_NAME_USE,
                                                "短期目標_内容", "", Nothing, Nothing)


        End With

    End Sub

    Protected Overrides Function Createデータ_基本インスタンス() As cデータ_基本

        ' Empty instance of this screen's data type for the base class to fill.
        Return New cデータ_提供サービス計画書_H27通所介護計画書

    End Function

    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")

        ' The optional arguments are ignored: the list is always the selected user's records,
        ' highest plan number first, and the base is then called with blanks.
        mViewList = Me.MakeListOfNew(DB_TBL_NAME_FUND, "[FK_利用者] = '" & mFirstCare_共通情報.Selected利用者Key & "'", "[計画書番号] desc")

        'リスト作成
        MyBase.InvokeMakeList("", "", "", "", "", "")
    End Sub
    Public Overrides Function InvokeMakeListData(ByVal d As cデータ_基本) As cComboData

        ' Entry text is "No." plus the plan number padded by "0#" (3 gives "03", 12 stays "12")
        ' and the creation date in era form; the value is the primary key.
        Dim dat = CType(d, cデータ_提供サービス計画書_H27通所介護計画書)

        Return New cComboData(
                    "No." & Format(dat.計画書番号, "0#") & " " & FCLib.fc.d日付関係.和暦YMD(dat.作成日, False),
                    dat.PK_通所介護計画書)


    End Function

    Public Overrides Sub クライアントForm_DataListSelected(ByVal sender As Object, ByVal e As System.EventArgs)

        MyBase.クライアントForm_DataListSelected(sender, e)
        ' Saves the index the base just settled on, for the next instance's mSelIndex.
        _通所介護計画書ComboLastSelectedIndex = mSelIndex

    End Sub

    Protected Overrides Sub Create印刷処理クラスインスタンス()


        ' The print object takes the combo's current text and the current mData, so it reflects
        ' the record selected when it is created.
        m印刷処理クラス = New c提供サービス計画書_印刷_H27通所介護(Me.クライアントForm,
                                               mFirstCare_共通情報.Selected利用者Key,
                                               mData, en.サービス種類.通所介護, 0, クライアントForm.cmb通所介護計画書.Text, "通所介護計画書", False)
    End Sub

    Protected Overrides ReadOnly Property 印刷処理クラス As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property
    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(sender As Object, e As EventArgs)

    End Sub
    Public Overrides Sub AddHandler_Sub()

        ' On top of the base wiring, changes to the co-author combo, the four goal dates and the
        ' two goal texts all go to Event_値変更, as row edits do.
        MyBase.AddHandler_Sub()

        With Me.クライアントForm
            'ページ切替ボタンが押された時
            AddHandler .My提供サービス_H27計画書ページ切り替えボタン1._MyButtonsClicking, AddressOf クライアントForm_ページ切り替えボタンClicking
            ''共同作成者が変更された時
            AddHandler .MyHcmb通所介護共同作成者._MyTextChanged, AddressOf Event_値変更

            AddHandler .SMyDate長期設定日._MyTextChanged, AddressOf Event_値変更
            AddHandler .SMyDate長期達成予定日._MyTextChanged, AddressOf Event_値変更

            AddHandler .SMyDate短期設定日._MyTextChanged, AddressOf Event_値変更
            AddHandler .SMyDate短期達成予定日._MyTextChanged, AddressOf Event_値変更

            AddHandler .tb長期目標.TextChanged, AddressOf Event_値変更
            AddHandler .tb短期目標.TextChanged, AddressOf Event_値変更

        End With

    End Sub
    'ボタンをクリック
    Private Sub クライアントForm_ページ切り替えボタンClicking(ByVal sender As MyButton, ByRef isCancel As Boolean)

        Dim isChange As Boolean

        ' Asks the shared click check whether unsaved changes exist and records the answer on the
        ' page bar's 変更フラグ; isCancel is not touched here.
        Me.カテゴリ別共通リスト_Clicking(isChange)

        Me.クライアントForm.My提供サービス_H27計画書ページ切り替えボタン1.変更フラグ = isChange

    End Sub

    Public Overrides Sub bcInitCombo(ByVal combo As ComboBox)

        MyBase.bcInitCombo(combo)

        ' Combos with no Tag end here after the base setup, so each branch below, including the
        ' two matched by identity, runs only for a combo that carries a Tag.
        If combo Is Nothing OrElse combo.Tag Is Nothing Then

            Exit Sub

        End If

        Dim todayStr As String = CStr(combo.Tag)
        Dim name As String = combo.Name
        Dim itemData As String() = Nothing

        With combo

            ' A Tag containing "計画作成者" gets every valid staff member, shown as family and given
            ' name with the staff code as value; Nothing entries are skipped.
            If InStr(todayStr, "計画作成者") > 0 Then

                '初期化
                .Items.Clear()

                For Each syain As cデータ_ログイン In mCashManager.mSyokuinJoho
                    If syain Is Nothing = False Then

                        If syain.IsYuko Then

                            .Items.Add(New cComboData(syain.Sei & " " & syain.Mei, syain.SyokuinCode))

                        End If

                    End If
                Next syain

            End If

            If .Equals(クライアントForm.cmb居宅介護支援事業者) Then

                ' Lists a blank entry, then active offices with a key that serve either support
                ' type.
                .Items.Clear()
                .Items.Add(New cComboData("", ""))

                Call (From d In mCashManager.mJigyosyoJoho_V2
                      Where d IsNot Nothing AndAlso
                            Not String.IsNullOrWhiteSpace(d.PK_サービス事業者) AndAlso
                            Not String.IsNullOrWhiteSpace(d.有効フラグ) AndAlso
                            (
                               d.GetTantoService(en.サービス種類.介護予防支援) OrElse
                               d.GetTantoService(en.サービス種類.居宅介護支援)
                            )
                ).ToList.ForEach(Sub(d)

                                     ' The 居宅介護支援 name is used only when the office serves that
                                     ' type alone; an office serving both is shown by its 介護予防支援
                                     ' name.
                                     If d.GetTantoService(en.サービス種類.介護予防支援) = False And d.GetTantoService(en.サービス種類.居宅介護支援) Then
                                         .Items.Add(New cComboData(d.GetKobetuMeisyo(en.サービス種類.居宅介護支援), d.PK_サービス事業者))
                                     Else
                                         .Items.Add(New cComboData(d.GetKobetuMeisyo(en.サービス種類.介護予防支援), d.PK_サービス事業者))
                                     End If
                                 End Sub)

            End If

            If .Equals(クライアントForm.Cmb要介護度) Then

                ' Fixed care-level list whose keys equal their text; 新規作成時の処理 selects from it by
                ' matching the insured's care level against these keys.
                .Items.Clear()
                .Items.Add(New cComboData("", ""))
                .Items.Add(New cComboData("非該当", "非該当"))
                .Items.Add(New cComboData("事業対象者", "事業対象者"))
                .Items.Add(New cComboData("要支援１", "要支援１"))
                .Items.Add(New cComboData("要支援２", "要支援２"))
                .Items.Add(New cComboData("要介護１", "要介護１"))
                .Items.Add(New cComboData("要介護２", "要介護２"))
                .Items.Add(New cComboData("要介護３", "要介護３"))
                .Items.Add(New cComboData("要介護４", "要介護４"))
                .Items.Add(New cComboData("要介護５", "要介護５"))
            End If

        End With
    End Sub
    Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), ByVal isEnabled As Boolean)

        MyBase.InvokeEnabledControls(itemList, isEnabled)

    End Sub

    Public Overrides Sub Invoke新規作成時DataSet(ByVal NewDate As Date)

        ' Fills the defaults for a new record: creation date, user key and name, previous creation
        ' date looked up for the user, and the logged-in user as author.
        Dim ado As cAdo

        Me.mData.作成日 = NewDate

        ado = fc.AdoObj_Seq

        Me.mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        Me.mData.利用者_氏名 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key).simei
        Me.mData.前回作成日 = Get通所介護計画書_前回作成日(ado, mFirstCare_共通情報.Selected利用者Key)
        Me.mData.計画作成者 = PropRes.LoginUserName

        ' LCase makes the check case-insensitive, so any spelling of admin leaves the author
        ' blank.
        If LCase(PropRes.LoginUserId) = "admin" Then

            Me.mData.計画作成者 = ""

        End If

        Me.クライアントForm.SMyDate作成日._My日付 = Me.mData.作成日
        Me.クライアントForm.SMyDate前回作成日._My日付 = Me.mData.前回作成日
        Me.クライアントForm.cmb計画作成者.Text = Me.mData.計画作成者


        ' A new record is not a copy, and IsUpdate False marks it as not yet saved.
        cデータ_提供サービス計画書_H27通所介護計画書.isCopyH27通所介護計画書 = False
        Me.IsUpdate = False

    End Sub

    Public Overrides Sub データ複写後の処理_H27計画書(ByVal NewDate As Date)

        ' After a copy the copied content stays; only the creation date and previous creation date
        ' are reset.
        Me.mData.作成日 = NewDate

        Dim ado As cAdo = fc.AdoObj_Seq

        ' Records the key mData holds at this point in a shared field of the data class, then
        ' copies the base's copy flags into the shared flag and the data.
        cデータ_提供サービス計画書_H27通所介護計画書.コピー元_通所介護計画書番号 = Me.mData.PK_通所介護計画書
        Me.mData.前回作成日 = Get通所介護計画書_前回作成日(ado, mFirstCare_共通情報.Selected利用者Key)


        Me.クライアントForm.SMyDate作成日._My日付 = Me.mData.作成日
        Me.クライアントForm.SMyDate前回作成日._My日付 = Me.mData.前回作成日

        cデータ_提供サービス計画書_H27通所介護計画書.isCopyH27通所介護計画書 = Is複写

        mData.IsRunning複写処理 = IsCopy機能訓練計画書

    End Sub

    Public Overrides Function InvokeClearData() As Boolean
        ' Empties the text boxes, resets both row tables with their count labels to "0 件", clears
        ' all four radio buttons so neither option of a pair is chosen, and blanks the goal dates
        ' before the base clears the rest.
        With Me.クライアントForm

            'データをクリアします。
            .tb通所介護利用までの経緯.Text = ""
            .tb本人の希望.Text = ""
            .tb家族の希望.Text = ""
            .tb健康状態.Text = ""
            .tbケアの上での医学的リスク.Text = ""
            .tb自宅での活動.Text = ""

            Me.myMultiRowControlsManager_提供内容.initTableLayout()
            .lbl提供内容件数.Text = "0 件"


            Me.myMultiRowControlsManager_プログラム.initTableLayout()
            .lblプログラム件数.Text = "0 件"


            .rdo送り有.Checked = False
            .rdo送り無.Checked = False
            .rdo迎え有.Checked = False
            .rdo迎え無.Checked = False

            .SMyDate長期設定日._My日付 = Nothing
            .SMyDate長期達成予定日._My日付 = Nothing

            .tb長期目標.Text = ""
            .SMyDate短期設定日._My日付 = Nothing
            .SMyDate短期達成予定日._My日付 = Nothing

            .tb短期目標.Text = ""

            .tb特記事項.Text = ""


        End With

        Return MyBase.InvokeClearData()

    End Function

    Public Overrides Sub InvokeData2Screen()


        With Me.クライアントForm

            If IsNothing(.cmb通所介護計画書) Then
                If .cmb通所介護計画書.SelectedItem IsNot Nothing Then

                    'データをクリアします。
                    .SMyDate作成日._My日付 = Me.NewDate
                    .SMyDate前回作成日._My日付 = Nothing

                    Me.IsUpdate = False
                End If
            End If

            'ブランクしか考えられない場合はデフォルトでもいれる
            If Me.mData.計画作成者 = "" Then

                If LCase(PropRes.LoginUserId) = "admin" Then

                    Me.mData.計画作成者 = ""

                Else

                    Me.mData.計画作成者 = PropRes.LoginUserName

                End If

            End If


            '画面にデータをセットする
            .cmb計画作成者.Text = Me.mData.計画作成者

            '画面にデータをセットする
            .MyHcmb通所介護共同作成者._Myデータ取得または設定 = Me.mData.共同作成者

            .SMyDate長期設定日._My日付 = Me.mData.利用目標データ.長期目標_設定日
            .SMyDate長期達成予定日._My日付 = Me.mData.利用目標データ.長期目標_達成予定日

            .tb長期目標.Text = Me.mData.利用目標データ.長期目標_内容

            .SMyDate短期設定日._My日付 = Me.mData.利用目標データ.短期目標_設定日
            .SMyDate短期達成予定日._My日付 = Me.mData.利用目標データ.短期目標_達成予定日

            .tb短期目標.Text = Me.mData.利用目標データ.短期目標_内容

        End With


        MyBase.InvokeData2Screen()

        '■本表_複数行
        myMultiRowControlsManager_提供内容.SetTargetDataLists(Me.mData.mListデータ_提供内容, Me.mData.mList削除データ_提供内容)
        myMultiRowControlsManager_提供内容.Data2Screen()

        Me.myMultiRowControlsManager_プログラム.SetTargetDataLists(Me.mData.mListデータ_プログラム, Me.mData.mList削除データ_プログラム)
        Me.myMultiRowControlsManager_プログラム.Data2Screen()

    End Sub

    Public Overrides Function InvokeScreen2Data() As Boolean

        With Me.クライアントForm

            ' The goal data takes the parent's key so both tables refer to the same plan.
            Me.mData.利用目標データ.PK_通所介護計画書 = Me.mData.PK_通所介護計画書

            '画面にデータをセットする
            Me.mData.共同作成者 = .MyHcmb通所介護共同作成者._Myデータ取得または設定
            .MyHcmb通所介護共同作成者._Myデータ保存("")

            Me.mData.利用目標データ.長期目標_設定日 = .SMyDate長期設定日._My日付
            Me.mData.利用目標データ.長期目標_達成予定日 = .SMyDate長期達成予定日._My日付

            Me.mData.利用目標データ.長期目標_内容 = .tb長期目標.Text

            Me.mData.利用目標データ.短期目標_設定日 = .SMyDate短期設定日._My日付
            Me.mData.利用目標データ.短期目標_達成予定日 = .SMyDate短期達成予定日._My日付

            Me.mData.利用目標データ.短期目標_内容 = .tb短期目標.Text

        End With

        ' The goals and co-author are already written to mData; only if the base succeeds are the
        ' rows collected, otherwise False is returned and the row lists stay unchanged.
        If MyBase.InvokeScreen2Data() = True Then

            With Me.クライアントForm

            End With

            '■本表_複数行
            myMultiRowControlsManager_提供内容.SetTargetDataLists(Me.mData.mListデータ_提供内容, Me.mData.mList削除データ_提供内容)
            myMultiRowControlsManager_提供内容.Screen2Data()


            Me.myMultiRowControlsManager_プログラム.SetTargetDataLists(Me.mData.mListデータ_プログラム, Me.mData.mList削除データ_プログラム)
            Me.myMultiRowControlsManager_プログラム.Screen2Data()

            Return True

        Else

            Return False

        End If

    End Function

    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean

        ' A creation date is required; without one, saving stops with a message.
        If mAdo.isNullDate(Me.mData.作成日) Then
            MsgBox("「作成日」を指定してください。")
            Return False
        End If

        If mAdo.isNullDate(Me.mData.作成日) = False And mAdo.isNullDate(Me.mData.前回作成日) = False Then

            ' The check is strict, so a previous creation date equal to the creation date passes.
            If Me.mData.作成日 < Me.mData.前回作成日 Then

                MsgBox("「前回作成日」が「作成日」よりも未来の日付を指定しています。")
                Return False


            End If

        End If


        Return True

    End Function

    Public Overrides Sub 利用者リスト更新()

        ' Refreshes the selected user's stored plan creation date from that user's data before the
        ' base updates the user list.
        Dim data As cデータ_提供サービス計画書_H27通所介護計画書 = Get更新用利用者データ_通所介護計画書(mFirstCare_共通情報.Selected利用者Key)
        利用者個人_H27計画書作成日_update(mFirstCare_共通情報.Selected利用者Key, data, Nothing)

        MyBase.利用者リスト更新()

    End Sub

    Public Overrides Sub Click_削除ボタン(ByVal sender As System.Object, ByVal e As System.EventArgs)


        ' Deletion is refused while IsExists機能訓練計画書 finds records for this key; the user must
        ' delete those first.
        If IsExists機能訓練計画書(Me.mData.PK_通所介護計画書) Then

            MsgBox("対象の計画書には、機能訓練計画書が作成されています。" & ControlChars.Cr & "関連する機能訓練計画書を全て削除した後に、削除可能となります。")
            Exit Sub

        End If

        MyBase.Click_削除ボタン(sender, e)

    End Sub

#Region " 複数行コントロール関連イベント "

    Private Sub myMultiRowControlsManager_RowCountChanged(sender As Object, e As EventArgs)

        ' Both labels are refreshed whichever manager changed, then the header is realigned.
        Me.クライアントForm.lbl提供内容件数.Text = myMultiRowControlsManager_提供内容.RowCount & " 件"
        Me.クライアントForm.lblプログラム件数.Text = myMultiRowControlsManager_プログラム.RowCount & " 件"

        row_select_changed(sender, e)

    End Sub

    Private Sub evMultiRowControl行削除Click(sender As Object, ByVal i行Index As Integer, ByRef isCancel As Boolean)

        ' Re-binds both managers to mData's current lists before the index is checked.
        Me.myMultiRowControlsManager_提供内容.SetTargetDataLists(Me.mData.mListデータ_提供内容, Me.mData.mList削除データ_提供内容)
        Me.myMultiRowControlsManager_プログラム.SetTargetDataLists(Me.mData.mListデータ_プログラム, Me.mData.mList削除データ_プログラム)


        ' Missing data raises an assertion; an index past the end of the list just returns;
        ' isCancel is never set, so this handler does not cancel the deletion.
        If Me.mData Is Nothing OrElse Me.mData.mListデータ_提供内容 Is Nothing Then

            fc._Assert(False, "データなし mData Is Nothing または 詳細データリスト Is Nothing")

        ElseIf Me.mData.mListデータ_提供内容.Count <= i行Index Then

            Exit Sub

        End If

    End Sub
    Private Sub row_select_changed(sender As Object, e As EventArgs)
        ' Moves the header by the negative scroll offset so it lines up with the scrolled rows,
        ' e.g. a scroll value of 120 gives Left = -120.
        Me.クライアントForm.tlp内容１メニューHeader.Left = -1 * Me.クライアントForm.panel提供内容.HorizontalScroll.Value
    End Sub
#End Region

    Public Overrides Sub 新規作成時の処理()

        With Me.クライアントForm

            'H30以降 計画書作成時に利用者の要介護認定を引き当て
            Dim 対象保険 As cCashHokensyo = mCashManager.Get利用者情報(Me.mData.FK_利用者).GetHokensyoInf(#12/31/2099#, False, "")

            For Each combo As cComboData In .Cmb要介護度.Items

                If combo.内部キー = 対象保険.Yokaigodo Then
                    .Cmb要介護度.SelectedItem = combo
                    Exit For
                End If

            Next

            ' Among active offices whose office number matches the insurance record, the most
            ' recently updated one is chosen.
            Dim 対象事業者 = (From d In mCashManager.mJigyosyoJoho_V2
                              Where d.有効フラグ <> String.Empty AndAlso
                                    d.事業所番号 = 対象保険.JigyosyoNo43_Jno_1
                              Order By d.レコード更新情報 Descending
                             ).FirstOrDefault

            If 対象事業者 IsNot Nothing Then

                ' Sets SelectedValue, then also selects the item whose key matches the office key.
                .cmb居宅介護支援事業者.SelectedValue = 対象事業者.PK_サービス事業者

                For Each combo As cComboData In .cmb居宅介護支援事業者.Items

                    If combo.内部キー = 対象事業者.PK_サービス事業者 Then
                        .cmb居宅介護支援事業者.SelectedItem = combo
                        Exit For
                    End If

                Next

            End If

        End With

        MyBase.新規作成時の処理()

    End Sub
End Class
