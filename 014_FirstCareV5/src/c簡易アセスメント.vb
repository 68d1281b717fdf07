''' <summary>
''' Drives the simple assessment screen for the selected user: it builds the form, lays out five
''' sheet panels and shows one at a time, fills tag-driven combo boxes, and copies contact, doctor,
''' insurance and support-office details from the cached user record into the fields. Past records
''' of the user are loaded into mViewList and listed in the creation-date combo, labelled with a
''' two-digit number, an era-style date and, optionally, a mode letter. mData is built once in the
''' constructor from the screen's control list and is read back before printing and checked before
''' saving. The sheet switch relies on the Clicking handler storing its result in 保存確認 before the
''' matching Click handler reads it. Printing runs only once a creation date is set.
''' </summary>
Public Class c簡易アセスメント
    Inherits Abstract画面_基本_計画書関連

    ''' <summary>
    ''' Shadows the base class's table name, so code in this class and the data and print objects it
    ''' builds all use the assessment table.
    ''' </summary>
    Public Shared Shadows ReadOnly DB_TBL_NAME As String = FCLib.mAdo.TBL_ASESUMENTO
    Private WithEvents クライアントForm As f簡易アセスメント
    ''' <summary>
    ''' Every sheet panel is moved to this same top/left point, so the panels stack and only
    ''' visibility decides which one the user sees.
    ''' </summary>
    Dim PnlTop As Integer = 151
    Dim PnlLeft As Integer = 15

    Dim mData As cデータ_簡易アセスメント
    ''' <summary>
    ''' Each business mode gets its own history key for the creator and reception combos, so names
    ''' remembered in one mode do not appear in another.
    ''' </summary>
    Const 支援モード_作成者 = "提供サービス計画書_作成者_支援モード"
    Const 提供モード_作成者 = "提供サービス計画書_作成者_提供モード"
    Const 居住モード_作成者 = "提供サービス計画書_作成者_居住モード"

    Const 支援モード_受付対応者 = "提供サービス計画書_受付対応者_支援モード"
    Const 提供モード_受付対応者 = "提供サービス計画書_受付対応者_提供モード"
    Const 居住モード_受付対応者 = "提供サービス計画書_受付対応者_居住モード"

    ''' <summary>
    ''' Written by the Clicking handler of the sheet buttons and read by the Click handler; when
    ''' True the switch is abandoned.
    ''' </summary>
    Private 保存確認 As Boolean

    '*******************************************************************
    ' 画面特有のインスタンス、プロパティー
    '*******************************************************************
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides ReadOnly Property 画面_クライアントForm As Form
        Get
            Return クライアントForm
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_利用者パネル As My利用者パネル
        Get
            Return クライアントForm.My利用者パネル1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_DataSelectList As ComboBox
        Get
            Return クライアントForm.cmbアセスメント作成日
        End Get
    End Property

    ''' <summary>
    ''' Order matters: the form must exist before handlers are attached and Run is told about it,
    ''' and the control list must be built before both the context menus and mData, which are
    ''' created from it.
    ''' </summary>
    Public Sub New()
        'パネルの初期処理
        クライアントForm = New f簡易アセスメント
        If Run.MajorNo = en.タブボタン_番号.居宅サービス計画 Then
            クライアントForm.PictureBox1.Image = My.Resources.背景_2_計画
        End If
        ' The switch-button group is the only entry in the ignore list.
        m無視するコントロール = New Control(0) {}
        m無視するコントロール(0) = クライアントForm.gb切り替えボタン
        AddHandler_Sub()
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        ' The same list serves both the context menus and the data object, so every screen item
        ' with a menu is also bound to mData.
        Dim list = CreateControlList()
        SetContextMenu_標準アセスメント専用(DB_TBL_NAME, list)
        mData = New cデータ_簡易アセスメント(list, DB_TBL_NAME)

        Panelロード()

        クライアントForm.Panelフェイスシート1.Select()

        ' History keys are chosen by mode, and no key is set when none of the three mode checks is
        ' true. The mode-control group is then moved level with the switch buttons and shown only
        ' when both display-mode settings are on.
        If FCLib.fc.Is居宅支援モード Then
            クライアントForm.cmb作成者._Myヒストリ項目名 = 支援モード_作成者
            クライアントForm.cmb受付対応者._Myヒストリ項目名 = 支援モード_受付対応者
        ElseIf FCLib.fc.Isサービス提供モード Then
            クライアントForm.cmb作成者._Myヒストリ項目名 = 提供モード_作成者
            クライアントForm.cmb受付対応者._Myヒストリ項目名 = 提供モード_受付対応者
        ElseIf FCLib.fc.Is居住モード Then
            クライアントForm.cmb作成者._Myヒストリ項目名 = 居住モード_作成者
            クライアントForm.cmb受付対応者._Myヒストリ項目名 = 居住モード_受付対応者
        End If

        クライアントForm.gp業務モード制御.Top = クライアントForm.gb切り替えボタン.Top
        クライアントForm.gp業務モード制御.Visible =
            mCashManager.m初期値情報.標準アセスメント_表示モード制御 AndAlso
            mCashManager.m初期値情報.Is標準アセスメント_表示モード変更
    End Sub
    Public Overrides ReadOnly Property PropData As cデータ_基本
        Get
            Return mData
        End Get
    End Property

    ''' <summary>
    ''' Each of the five sheet buttons gets two handlers, a Clicking check and the Click switch. The
    ''' four copy buttons share one handler that branches on the button name.
    ''' </summary>
    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()

        'アセスメントパネルを切り替える
        AddHandler クライアントForm.btnフェースシート1._MyClick, AddressOf クライアントForm_切り替えボタン_Click
        AddHandler クライアントForm.btnフェースシート2._MyClick, AddressOf クライアントForm_切り替えボタン_Click
        AddHandler クライアントForm.btnアセスメントシート1._MyClick, AddressOf クライアントForm_切り替えボタン_Click
        AddHandler クライアントForm.btnアセスメントシート2._MyClick, AddressOf クライアントForm_切り替えボタン_Click
        AddHandler クライアントForm.btnアセスメントシート3._MyClick, AddressOf クライアントForm_切り替えボタン_Click

        'アセスメントパネルの切り替えをチェックする
        AddHandler クライアントForm.btnフェースシート1._MyClicking, AddressOf クライアントForm_切り替えボタン_Clicking
        AddHandler クライアントForm.btnフェースシート2._MyClicking, AddressOf クライアントForm_切り替えボタン_Clicking
        AddHandler クライアントForm.btnアセスメントシート1._MyClicking, AddressOf クライアントForm_切り替えボタン_Clicking
        AddHandler クライアントForm.btnアセスメントシート2._MyClicking, AddressOf クライアントForm_切り替えボタン_Clicking
        AddHandler クライアントForm.btnアセスメントシート3._MyClicking, AddressOf クライアントForm_切り替えボタン_Clicking

        '連絡先情報を請求情報からコピー
        AddHandler クライアントForm.btn連絡先1.Click, AddressOf クライアントForm_現在情報複写Click
        AddHandler クライアントForm.btn連絡先2.Click, AddressOf クライアントForm_現在情報複写Click
        AddHandler クライアントForm.btn取得_主治医.Click, AddressOf クライアントForm_現在情報複写Click
        AddHandler クライアントForm.btn所得_介護保険.Click, AddressOf クライアントForm_現在情報複写Click
        AddHandler クライアントForm.btn取得_支援事業所.Click, AddressOf クライアントForm_現在情報複写Click

        'コンボボックスを選択すると関連データをセットする
        AddHandler クライアントForm.cmb支援事業所名.SelectedValueChanged, AddressOf クライアントForm_cmb支援事業所名_ValueChanged
    End Sub

    ''' <summary>
    ''' The combo's Tag decides which list is built. Each check is a separate If, so a Tag
    ''' containing more than one keyword would let the later block's Clear replace the earlier
    ''' items.
    ''' </summary>
    Public Overrides Sub bcInitCombo(combo As ComboBox)
        MyBase.bcInitCombo(combo)

        ' Combos without a Tag keep whatever the base class loaded.
        If (combo Is Nothing) OrElse (combo.Tag Is Nothing) Then Exit Sub

        Dim コンボタグ_機能 As String = CType(combo.Tag, String)
        Dim コンボ_DB項目名 As String = combo.Name
        Dim サービス種類() As String = Nothing

        With combo

            '要介護度 --------------------------------------------------------------------------------
            If InStr(コンボタグ_機能, "要介護度") > 0 Then
                ' A fixed list of care levels, with a blank first entry so that no level can be
                ' selected.
                .Items.Clear()

                '初期値
                .Items.Add(New FCLib.cComboData("", ""))
                .Items.Add(New FCLib.cComboData("事業対象者", "事業対象者"))
                .Items.Add(New FCLib.cComboData("要支援１", "要支援１"))
                .Items.Add(New FCLib.cComboData("要支援２", "要支援２"))
                .Items.Add(New FCLib.cComboData("要介護１", "要介護１"))
                .Items.Add(New FCLib.cComboData("要介護２", "要介護２"))
                .Items.Add(New FCLib.cComboData("要介護３", "要介護３"))
                .Items.Add(New FCLib.cComboData("要介護４", "要介護４"))
                .Items.Add(New FCLib.cComboData("要介護５", "要介護５"))
            End If

            '支援事業所名 --------------------------------------------------------------------------------
            If InStr(コンボタグ_機能, "支援事業所_番号") > 0 Then

                ' Support-office list: a blank entry first, then one entry per cached office. Its
                ' key is the office number, which the insurance copy later matches against.
                .Items.Clear()

                .Items.Add(New FCLib.cComboData("", ""))

                For Each co As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2

                    ' Offices with no primary key are skipped before any service check.
                    If (co Is Nothing) OrElse (String.IsNullOrEmpty(co.PK_サービス事業者)) Then Continue For

                    ' Service kinds are tried in order, and the first kind the office handles
                    ' while its valid flag is non-empty supplies the display name.
                    For Each サービス As String In mCashManager.支援事業サービス種類群

                        If co.GetTantoService(サービス) AndAlso (co.有効フラグ <> "") Then
                            ' The Exit For keeps each office to one entry even when it handles
                            ' several support services.
                            .Items.Add(New FCLib.cComboData(co.GetKobetuMeisyo(サービス), co.事業所番号))
                            Exit For
                        End If
                    Next

                Next
            End If

            '地域包括支援センター始め --------------------------------------------------------------------------------
            If InStr(コンボタグ_機能, "地域包括支援センター事業者番号") > 0 Then

                ' The regional centre list works like the office list, but it tests only the two
                ' listed service codes and keys each entry by the provider primary key, not the
                ' office number.
                .Items.Clear()

                .Items.Add(New FCLib.cComboData("", ""))

                For Each co As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2

                    For Each サービス As String In New String() {"46", "AF"}

                        ' The null and empty-key checks sit inside the inner loop here, so they
                        ' are repeated for each code.
                        If co IsNot Nothing AndAlso co.PK_サービス事業者 <> "" AndAlso
                           co.GetTantoService(サービス) AndAlso (co.有効フラグ <> "") Then
                            .Items.Add(New FCLib.cComboData(co.GetKobetuMeisyo(サービス), co.PK_サービス事業者))
                            Exit For
                        End If
                    Next

                Next
            End If
            '--------------------------------------------------------

        End With

    End Sub
    Protected Overrides Sub Create印刷処理クラスインスタンス()
    End Sub

    Protected Overrides ReadOnly Property 印刷処理クラス As I印刷_計画書系_基本
        Get
            Return Nothing
        End Get
    End Property

    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Printing needs the screen copied into mData first, so the date check and the printer see
    ''' what is on screen.
    ''' </summary>
    Public Overrides Function InvokePrintData() As Boolean

        InvokeScreen2Data()

        '印刷時チェック
        '(1) 作成年月日
        If FCLib.mAdo.isNullDate(mData.作成年月日) Then
            MsgBox("「作成年月日」を指定してください。")
            Return False
        End If

        '(3)指定された計画書作成日が選択されているデータは、その選択インデックスを取得する
        Dim index As Integer = 0
        ' If no date item is selected, index stays 0.
        Dim obj As FCLib.cComboData = CType(クライアントForm.cmbアセスメント作成日.SelectedItem, FCLib.cComboData)
        If obj IsNot Nothing Then
            index = クライアントForm.cmbアセスメント作成日.SelectedIndex
        End If

        アセスメント_印刷(New c印刷_アセスメント_簡易アセスメント(クライアントForm, mFirstCare_共通情報.Selected利用者Key, mViewList, index, Nothing, 0, mData))
        ' The printer receives the selected user, the full record list, the selected index and
        ' mData.
        Return True
    End Function

#Region "印刷"

    ''' <summary>
    ''' The handler is attached before the dialog is shown so that its Loaded event is not missed.
    ''' </summary>
    Private Sub アセスメント_印刷(ByVal argPrinter As Abstract印刷_アセスメント)
        AddHandler argPrinter.Loaded印刷ダイアログ, AddressOf EventHandlerLoaded印刷ダイアログ
        argPrinter.Show印刷Dialog()
    End Sub
    Private Sub EventHandlerLoaded印刷ダイアログ(sender As Object, e As EventArgs)
        ' Turns on the dialog's date combo so another record can be picked for printing.
        With AbstractDlg印刷_アセスメント
            .cmb対象帳票作成日.Enabled = True
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Besides the base clear, only the user-name label is emptied here.
    ''' </summary>
    Public Overrides Function InvokeClearData() As Boolean
        MyBase.InvokeClearData()

        クライアントForm.lbl_Name.Text = ""
        Return Nothing
    End Function

    ''' <summary>
    ''' Extends the base enable/disable with the print button, the sheet switch group and the four
    ''' copy buttons, so these follow the same editable state as the data fields.
    ''' </summary>
    Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)

        '操作制御 ------------------------------------------------
        With クライアントForm
            .btn印刷.Enabled = isEnabled
            .gb切り替えボタン.Enabled = isEnabled

            .btn連絡先1.Enabled = isEnabled
            .btn連絡先2.Enabled = isEnabled
            .btn取得_主治医.Enabled = isEnabled
            .btn所得_介護保険.Enabled = isEnabled
            .btn取得_支援事業所.Enabled = isEnabled
        End With
    End Sub

    ''' <summary>
    ''' The filter parameters are not used. The list is always filtered by the selected user.
    ''' </summary>
    Public Overrides Sub InvokeMakeList(Optional findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")

        ' Single quotes are doubled so the key can sit inside the quoted literal of the filter
        ' string.
        Dim 利用者Key As String = Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")

        '表示条件も作成できる
        If mCashManager.m初期値情報.標準アセスメント_表示モード制御 Then

            ' In display-mode control the list comes back in ascending creation-number order, with
            ' the extra condition from the settings object added to the filter.
            Dim cc As cデータ_簡易アセスメント() =
                cデータ_基本.MakeList(Of cデータ_簡易アセスメント)(DB_TBL_NAME, $"[FK_利用者] = '{利用者Key}' {mCashManager.m初期値情報(True)} ",
                    "[作成番号]")

            '表示用の作成番号
            For Each di In cc.Select(Function(value, index) New With {value, index})
                ' Display numbers run 1..n in that ascending order. For example, stored numbers 4,
                ' 7 and 9 become 1, 2 and 3.
                di.value.表示用_作成番号 = di.index + 1
            Next

            ' The list is then reversed by display number, so the newest record (3 in the example)
            ' is first, the same order as the other branch.
            mViewList = (From c In cc Order By c.表示用_作成番号 Descending).ToArray
        Else

            ' Without display-mode control the stored creation number is used directly, with
            ' newest first.
            mViewList = cデータ_基本.MakeList(Of cデータ_簡易アセスメント)(DB_TBL_NAME, $"[FK_利用者] = '{利用者Key}'",
                    "[作成番号] desc")
        End If

        ' The base class is called after mViewList is set and presumably uses it to fill the
        ' combo.
        MyBase.InvokeMakeList()
    End Sub

    ''' <summary>
    ''' コンボボックスに表示するデータ形式
    ''' </summary>
    Public Overrides Function InvokeMakeListData(d As cデータ_基本) As FCLib.cComboData
        ' Builds the combo text and returns a combo entry keyed by the record's update key.
        Dim adata As cデータ_簡易アセスメント = CType(d, cデータ_簡易アセスメント)
        ' Uses the stored creation number unless display-mode control replaces it with the
        ' numbering from InvokeMakeList.
        Dim 表示用の作成番号 As Integer = adata.作成番号
        Dim 表示モード文字ひとつ = ""

        If mCashManager.m初期値情報.標準アセスメント_表示モード制御 Then
            ' The mode letter is the first character of 表示モード, added only when mode changing is
            ' enabled and the field is not empty.
            If mCashManager.m初期値情報.Is標準アセスメント_表示モード変更 And
               Not String.IsNullOrEmpty(adata.表示モード) Then
                表示モード文字ひとつ = Mid(adata.表示モード, 1, 1)
            End If

            表示用の作成番号 = adata.表示用_作成番号
        End If

        ' The "0#" format pads to two digits, so 3 becomes "03" and 12 stays "12". Full-width
        ' spaces separate the number, the era date and the mode letter.
        Return New FCLib.cComboData(Format(表示用の作成番号, "0#") + "　" + FCLib.fc.d日付関係.和暦YMD(adata.作成年月日) + "　" + 表示モード文字ひとつ, adata.更新キー)
    End Function

    ''' <summary>
    ''' The creation mode is 支援 only in in-home support mode and 提供 otherwise, including residence
    ''' mode. The display mode starts equal to it.
    ''' </summary>
    Public Overrides Sub Invoke新規作成時DataSet(NewDate As Date, NewK1Data As cデータ_計画書_計画書1, NewService As String, Newひな型 As cデータ_日常業務_日誌_基本)

        mData.作成年月日 = NewDate
        mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        mData.作成モード = en.enumToString(DirectCast(IIf(FCLib.fc.Is居宅支援モード, en.アセスメント_業務モード.支援, en.アセスメント_業務モード.提供), en.アセスメント_業務モード))
        mData.表示モード = mData.作成モード
    End Sub

    ''' <summary>
    ''' Runs after an old record has been copied into a new one: it puts in the new date and resets
    ''' the creation mode.
    ''' </summary>
    Public Overrides Sub 新規作成のデータ複写後の処理()
        With クライアントForm
            mData.作成年月日 = NewDate
            .Date作成年月日._My日付 = NewDate
            ' Clearing IsUpdate makes the copy save as a new record rather than overwrite the
            ' source.
            IsUpdate = False
            mData.作成モード = en.enumToString(DirectCast(IIf(FCLib.fc.Is居宅支援モード, en.アセスメント_業務モード.支援, en.アセスメント_業務モード.提供), en.アセスメント_業務モード))
        End With
    End Sub

    ''' <summary>
    ''' After the base fills the controls, the user name comes from the cache using the record's
    ''' user key, not the current selection.
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()
        クライアントForm.lbl_Name.Text = mCashManager.Get利用者情報(mData.FK_利用者).simei

        '作成者
        Dim tagStr = CStr(クライアントForm.cmb作成者.Tag)
        Dim tagStr受付 = CStr(クライアントForm.cmb受付対応者.Tag)
        ' Passes both combo tags so that only a combo whose tag contains its keyword gets staff
        ' history.
        bcMyHistoryCombo(tagStr, tagStr受付)

    End Sub

    ''' <summary>
    ''' After a save the cached user list is rebuilt, unless the screen is about to switch, and the
    ''' screen is then restarted.
    ''' </summary>
    Public Overrides Sub bc保存成功()
        Dim data As cデータ_基本 = Me.PropData

        'MasterPageのリストデータを再作成
        If Not mIs画面切替え直前 Then m利用者リスト.RenewCashAndRiyosyaList()
        クライアントForm_Myプログラム開始()
    End Sub

    Public Overrides Sub 利用者リスト更新()
        '利用者個人情報を更新
        Const ASESUMENTO_SAISINSAKUSEIBI = "簡易アセスメント_最新作成日"
        Const ASESUMENTO_SAISINSAKUSEIBANGO = "簡易アセスメント_最新作成番号"
        ' Tells the shared routine which number and date columns of this table give the latest
        ' record, and under which key names to store them for the user.
        mBrivariaModule.利用者個人_計画書作成日_update(FCLib.mAdo.TBL_ASESUMENTO, "作成番号", ASESUMENTO_SAISINSAKUSEIBANGO, "作成年月日", ASESUMENTO_SAISINSAKUSEIBI)
        MyBase.利用者リスト更新()
    End Sub

    ''' <summary>
    ''' Pre-fills a new record from the cached user: name, insurance, doctor, first contact and
    ''' support office. Each copy runs the button handler directly, with e set to Nothing.
    ''' </summary>
    Public Overrides Sub 新規作成時の処理()
        With クライアントForm
            Dim 利用者 As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
            ' Surname and given name are joined with a half-width space.
            .txtお客様氏名.Text = 利用者.Sei + " " + 利用者.Mei
            クライアントForm_現在情報複写Click(.btn所得_介護保険, Nothing)
            クライアントForm_現在情報複写Click(.btn取得_主治医, Nothing)
            クライアントForm_現在情報複写Click(.btn連絡先1, Nothing)
            クライアントForm_現在情報複写Click(.btn取得_支援事業所, Nothing)
            ' The family diagram is loaded from the user's basic information.
            .My家族図_画面用1.Data2Screen(mBrivariaModule.Get家族構成図From基本情報(mFirstCare_共通情報.Selected利用者Key), False)

            ' Defaults the creator to the logged-in user's name only when the field is empty and
            ' the login ID is not "admin".
            If .cmb作成者.ComboBox1.Text = "" AndAlso FCLib.PropRes.LoginUserId <> "admin" Then
                .cmb作成者.ComboBox1.Text = FCLib.PropRes.LoginUserName
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets the starting state: face sheet 1 is visible and its button disabled, and all panels
    ''' share the same position.
    ''' </summary>
    Private Sub Panelロード()
        With クライアントForm
            .btnフェースシート1.Enabled = False
            .Panelフェイスシート1.Visible = True
            .Panelフェイスシート1.Top = PnlTop
            .Panelフェイスシート1.Left = PnlLeft
            .Panelフェイスシート2.Visible = False
            .Panelフェイスシート2.Top = PnlTop
            .Panelフェイスシート2.Left = PnlLeft
            .Panelアセスメントシート1.Visible = False
            .Panelアセスメントシート1.Top = PnlTop
            .Panelアセスメントシート1.Left = PnlLeft
            .Panelアセスメントシート2.Visible = False
            .Panelアセスメントシート2.Top = PnlTop
            .Panelアセスメントシート2.Left = PnlLeft
            .Panelアセスメントシート3.Visible = False
            .Panelアセスメントシート3.Top = PnlTop
            .Panelアセスメントシート3.Left = PnlLeft
        End With
    End Sub

    'データがない場合も選択したボタンの操作を優先し、ボタンタッチはできない
    Private Sub クライアントForm_切り替えボタン_Clicking(sender As MyButton, ByRef isCancel As Boolean)
        ' Gets the result of the shared check and stores it for the Click handler that follows.
        Dim b As Boolean
        カテゴリ別共通リスト_Clicking(b)
        保存確認 = b
    End Sub

    ''' <summary>
    ''' Stops if the preceding Clicking check returned True, leaving the current sheet in place.
    ''' </summary>
    Private Sub クライアントForm_切り替えボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If 保存確認 Then Exit Sub

        Dim obj As MyButton = TryCast(sender, MyButton)

        With Me.クライアントForm
            Dim b As MyButton
            ' Every control in the switch group is treated as a MyButton, so the group must
            ' contain nothing else.
            For Each b In .gb切り替えボタン.Controls
                ' The pressed button is disabled so it cannot be pressed again while its sheet is
                ' showing. The others are deselected and enabled.
                If b.Name = obj.Name Then
                    b.Enabled = False
                Else
                    b._MyIs選択状態 = False
                    b.Enabled = True
                End If
            Next

            ' Exactly one panel is made visible and moved to the shared position. The New button
            ' shows only on face sheet 1.
            Select Case obj.Name
                Case "btnフェースシート1"
                    .btn新規.Visible = True
                    .Panelフェイスシート1.Visible = True
                    .Panelフェイスシート1.Top = PnlTop
                    .Panelフェイスシート1.Left = PnlLeft
                    .Panelフェイスシート2.Visible = False
                    .Panelアセスメントシート1.Visible = False
                    .Panelアセスメントシート2.Visible = False
                    .Panelアセスメントシート3.Visible = False
                Case "btnフェースシート2"
                    .btn新規.Visible = False
                    .Panelフェイスシート1.Visible = False
                    .Panelフェイスシート2.Visible = True
                    .Panelフェイスシート2.Top = PnlTop
                    .Panelフェイスシート2.Left = PnlLeft
                    .Panelアセスメントシート1.Visible = False
                    .Panelアセスメントシート2.Visible = False
                    .Panelアセスメントシート3.Visible = False
                Case "btnアセスメントシート1"
                    .btn新規.Visible = False
                    .Panelフェイスシート1.Visible = False
                    .Panelフェイスシート2.Visible = False
                    .Panelアセスメントシート1.Visible = True
                    .Panelアセスメントシート1.Top = PnlTop
                    .Panelアセスメントシート1.Left = PnlLeft
                    .Panelアセスメントシート2.Visible = False
                    .Panelアセスメントシート3.Visible = False
                Case "btnアセスメントシート2"
                    .btn新規.Visible = False
                    .Panelフェイスシート1.Visible = False
                    .Panelフェイスシート2.Visible = False
                    .Panelアセスメントシート1.Visible = False
                    .Panelアセスメントシート2.Visible = True
                    .Panelアセスメントシート2.Top = PnlTop
                    .Panelアセスメントシート2.Left = PnlLeft
                    .Panelアセスメントシート3.Visible = False
                Case "btnアセスメントシート3"

                    .btn新規.Visible = False
                    .Panelフェイスシート1.Visible = False
                    .Panelフェイスシート2.Visible = False
                    .Panelアセスメントシート1.Visible = False
                    .Panelアセスメントシート2.Visible = False
                    .Panelアセスメントシート3.Visible = True
                    .Panelアセスメントシート3.Top = PnlTop
                    .Panelアセスメントシート3.Left = PnlLeft
            End Select
        End With

        クライアントForm_Myプログラム開始()
    End Sub

    '************************************************************************
    'フェースシートコピーボタンクリック
    '************************************************************************
    Private Sub クライアントForm_現在情報複写Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Insurance data is taken as of the same fixed date used below when showing the end of the
        ' certification period.
        Dim SelectUser As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
        Dim mSelectedHoken As cCashHokensyo = SelectUser.GetHokensyoInf(#12/31/2099#)
        ' The button name picks the branch, so sender must be a Button with one of these names.
        ' The copy calls made from 新規作成時の処理 meet this.
        Dim btn As Button = TryCast(sender, Button)
        With クライアントForm
            Select Case btn.Name
                Case "btn連絡先1"
                    ' Left cuts each copied value to the field's limit. For example, a limit of 20
                    ' keeps the first 20 characters of a 25-character name.
                    .緊急_氏名.Text = Left(SelectUser.Renraku1_Simei, .緊急_氏名.MaxLength)
                    .緊急_続柄.ComboBox1.Text = Left(SelectUser.Renraku1_Kankei, .緊急_続柄._MyMax漢字文字数)
                    .緊急_住所_都道府県._Myデータ取得または設定 = Left(SelectUser.Renraku1_JusyoKen, .緊急_住所_都道府県._MyMax漢字文字数)
                    .緊急_住所_市区町村._Myデータ取得または設定 = Left(SelectUser.Renraku1_JusyoSiku, .緊急_住所_市区町村._MyMax漢字文字数)

                    ' The two address parts are joined and then cut to fit, so text beyond the
                    ' limit is lost.
                    .緊急_住所.Text = Left(SelectUser.Renraku1_JusyoSonota1 & SelectUser.Renraku1_JusyoSonota2, .緊急_住所.MaxLength)
                    .緊急_TEL.Text = SelectUser.Renraku1_TEL
                    .緊急_携帯TEL.Text = SelectUser.Renraku1_TEL_Keitai
                    .緊急_住所_郵便._My郵便番号 = SelectUser.Renraku1_YubinNo
                Case "btn連絡先2"
                    .緊急_氏名.Text = Left(SelectUser.Renraku2_Simei, .緊急_氏名.MaxLength)
                    .緊急_続柄.ComboBox1.Text = Left(SelectUser.Renraku2_Kankei, .緊急_続柄._MyMax漢字文字数)
                    .緊急_住所_都道府県._Myデータ取得または設定 = Left(SelectUser.Renraku2_JusyoKen, .緊急_住所_都道府県._MyMax漢字文字数)
                    .緊急_住所_市区町村._Myデータ取得または設定 = Left(SelectUser.Renraku2_JusyoSiku, .緊急_住所_市区町村._MyMax漢字文字数)

                    .緊急_住所.Text = Left(SelectUser.Renraku2_JusyoSonota1 & SelectUser.Renraku2_JusyoSonota2, .緊急_住所.MaxLength)
                    .緊急_TEL.Text = SelectUser.Renraku2_TEL
                    .緊急_携帯TEL.Text = SelectUser.Renraku2_TEL_Keitai
                    .緊急_住所_郵便._My郵便番号 = SelectUser.Renraku2_YubinNo
                Case "btn取得_主治医"
                    .主治医施設.ComboBox1.Text = Left(SelectUser.Syujii_ByoinMei & " " & SelectUser.Syujii_ByoinKaMei, .主治医施設._MyMax漢字文字数)
                    .主治医名.ComboBox1.Text = Left(SelectUser.Syujii_Simei, .主治医名._MyMax漢字文字数)
                    .hist主治医_都道府県._Myデータ取得または設定 = SelectUser.Syujii_JusyoKen
                    .hist主治医_市区町村._Myデータ取得または設定 = SelectUser.Syujii_JusyoSiku
                    .主治医住所.Text = Left(SelectUser.Syujii_JusyoSonota1 & SelectUser.Syujii_JusyoSonota2, .主治医住所.MaxLength)
                    .主治医TEL.Text = SelectUser.Syujii_TEL
                    .主治医FAX.Text = SelectUser.Syujii_FAX
                    .zip主治医._My郵便番号 = SelectUser.Syujii_YubinNo
                Case "btn所得_介護保険"
                    .txt被保険者番号.Text = mSelectedHoken.HihoNo
                    ' The limit amount is looked up from the record's creation year-month and the
                    ' care level, so 作成年月日 must be set before this copy runs.
                    .支給限度額.Text = 請求Utility.Get支給限度額(FCLib.fc.d日付関係.西暦YM_Int(mData.作成年月日), mSelectedHoken.Yokaigodo).ToString
                    .要介護度1.Text = mSelectedHoken.Yokaigodo
                    .要介護認定期間1_から._My日付 = mSelectedHoken.kaisiBi()
                    ' An end date equal to the fixed lookup date is shown as Date.MinValue instead
                    ' of that date.
                    If #12/31/2099# = mSelectedHoken.syuryoBi() Then .要介護認定期間1_まで._My日付 = Date.MinValue Else .要介護認定期間1_まで._My日付 = mSelectedHoken.syuryoBi()
                Case "btn取得_支援事業所"
                    Dim fItem As FCLib.cComboData

                    ' The insurance record's office number is matched against the keys of the
                    ' combo items.
                    For Each fItem In .cmb支援事業所名.Items
                        If mSelectedHoken.SiteiJigyosyoNo43_Jno = fItem.内部キー Then
                            ' Assigning the item that is already selected raises no change event,
                            ' so the office details are filled directly in that case.
                            If .cmb支援事業所名.SelectedItem Is fItem Then
                                Apply支援事業所選択()
                            Else
                                .cmb支援事業所名.SelectedItem = fItem
                            End If
                            'SelectedIndexChanged しないケースもあるとの前提（実際その通りであることが実証された）
                            Exit For
                        End If
                    Next
                    ' Other-office insurance uses the named person on the insurance record.
                    ' Otherwise the name of the user's assigned staff member is used.
                    If mSelectedHoken.IsTajigyosyo Then
                        .cmb担当ケアマネ.ComboBox1.Text = mSelectedHoken.SiteiJigyosyoNo43_Tanto
                    Else
                        .cmb担当ケアマネ.ComboBox1.Text = mCashManager.Get職員情報(SelectUser.TantosyaId).氏名
                    End If

                    ' The regional centre is matched by the provider key that bcInitCombo stored
                    ' for each centre.
                    For Each fItem In .cmb包括支援センター.Items
                        If mSelectedHoken.HokatuJigyosyoNo = fItem.内部キー Then
                            .cmb包括支援センター.SelectedItem = fItem
                            Exit For
                        End If
                    Next
            End Select
        End With

    End Sub

    Private Sub クライアントForm_cmb支援事業所名_ValueChanged(sender As Object, e As EventArgs)
        Apply支援事業所選択()
    End Sub
    ''' <summary>
    ''' Looks up the selected office under each support service kind in turn and stops at the first
    ''' result with a non-empty key, then copies its postcode, address, phone and fax.
    ''' </summary>
    Private Sub Apply支援事業所選択()
        If クライアントForm.cmb支援事業所名.SelectedItem IsNot Nothing Then
            Dim SelectedJigyoshoCombo As FCLib.cComboData = CType(クライアントForm.cmb支援事業所名.SelectedItem, FCLib.cComboData)

            Dim 事業所 As cCashJigyosyo = Nothing

            Dim サービス As String
            For Each サービス In mCashManager.支援事業サービス種類群
                事業所 = cShima共通メソッド.Get事業所情報From番号(サービス, SelectedJigyoshoCombo.内部キー)
                If Not String.IsNullOrEmpty(事業所.PK_サービス事業者) Then
                    Exit For
                End If
            Next

            With クライアントForm
                .支援事業所_郵便番号._My郵便番号 = 事業所.住所_郵便番号
                .支援事業所_都道府県._Myデータ取得または設定 = 事業所.住所_都道府県
                .支援事業所_市区町村._Myデータ取得または設定 = 事業所.住所_市区町村

                ' The two address parts are joined and cut to the field's maximum length.
                .支援事業所_住所.Text = Left(事業所.住所_その他 & 事業所.住所_その他2, .支援事業所_住所.MaxLength)
                .支援事業所_TEL._My電話番号 = 事業所.TEL
                .支援事業所_FAX._My電話番号 = 事業所.FAX
            End With

        End If
    End Sub

    ''' <summary>
    ''' 標準アセスメントに対し、同じ名前の項目に微妙に異なる表示名をあてる、更新には使わない項目を用意する 
    ''' </summary>
    Private Sub SetContextMenu_標準アセスメント専用(DB_TBL_NAME As String, itemList As List(Of cItemData))
        ' Gives each TextBox a menu built from its DB item name plus an alternative field name
        ' from the mapping below; unmapped items pass an empty string.
        For Each c As cItemData In itemList
            If TypeOf c.画面_コントロール Is TextBox Then
                Dim t As TextBox = CType(c.画面_コントロール, TextBox)
                Dim fld As String
                Select Case c.DB_項目名
                    Case "健康状態特記事項" : fld = "現在の症状・特記事項"
                    Case "服用中の薬" : fld = "薬情報"
                    Case "コミニュケーション" : fld = "コミュニケーション"
                    Case "問題行動" : fld = "行動・心理症状（BPSD等）"
                    Case "問題行動_その他_テキスト" : fld = "行動・心理症状（BPSD等）_その他_テキスト"
                    Case "食事摂取" : fld = "食事"
                    Case "住居環境" : fld = "居住環境"
                    Case "排泄_AS" : fld = "排泄"
                    Case "辱そう_テキスト" : fld = "褥瘡_テキスト"
                    Case "危険個所_テキスト" : fld = "危険箇所_テキスト"
                    Case "特別な状況_AS" : fld = "特別な状況"
                    Case Else : fld = String.Empty
                End Select
                t.ContextMenuStrip = New cMyContextMenu(DB_TBL_NAME, c.DB_項目名, fld, Nothing, Nothing)
            ElseIf TypeOf c.画面_コントロール Is TransTextbox Then
                Dim t As TransTextbox = CType(c.画面_コントロール, TransTextbox)
                ' For a TransTextbox the menu goes on its inner TextBox1 and always gets an empty
                ' alternative name.
                t.TextBox1.ContextMenuStrip = New cMyContextMenu(DB_TBL_NAME, c.DB_項目名, "", Nothing, Nothing)
            End If
        Next
    End Sub

    Private Sub bcMyHistoryCombo(ByVal TagString_作成者 As String, TagString_受付対応者 As String)
        Dim コンボリスト As New List(Of MyHistoryCombo)()
        '(1)作成者 
        Dim cond_作成者 As Boolean = InStr(TagString_作成者, "作成者") > 0
        ' A combo joins the list only if its tag holds its keyword. If neither does, nothing is
        ' added.
        Dim cond_受付対応者 As Boolean = InStr(TagString_受付対応者, "受付対応者") > 0
        If cond_作成者 OrElse cond_受付対応者 Then

            If cond_作成者 Then コンボリスト.Add(クライアントForm.cmb作成者)
            If cond_受付対応者 Then コンボリスト.Add(クライアントForm.cmb受付対応者)

            ' The staff cache is walked in reverse, and each qualifying name is pushed into every
            ' listed combo.
            For Each row In mCashManager.mSyokuinJoho.Reverse

                ' In-home support mode takes valid staff assigned to in-home care support.
                ' Service-provision and residence modes take valid staff with a provision-service
                ' assignment. Other modes add no one.
                If FCLib.fc.Is居宅支援モード AndAlso row IsNot Nothing AndAlso row.IsYuko AndAlso row.GetTantoService(en.サービスcode.居宅介護支援) <> "" Then
                    MyHistoryComboデータ追加(コンボリスト, row.Sei + " " + row.Mei)
                ElseIf (FCLib.fc.Isサービス提供モード Or FCLib.fc.Is居住モード) AndAlso row IsNot Nothing AndAlso row.IsYuko AndAlso row.Is提供サービス担当() Then
                    MyHistoryComboデータ追加(コンボリスト, row.Sei + " " + row.Mei)
                End If
            Next
        End If
    End Sub

    Private Sub MyHistoryComboデータ追加(コンボリスト As List(Of MyHistoryCombo), 職員 As String)
        'コンボのデータヒストリに追加する
        Dim i As MyHistoryCombo
        ' The same name goes into each combo, so the creator and reception histories get identical
        ' entries.
        For Each i In コンボリスト
            i._Myヒストリデータの追加_先頭固定({職員})
        Next
    End Sub

    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean

        '(1) 作成年月日
        If FCLib.mAdo.isNullDate(mData.作成年月日) Then
            ' A missing creation date is the only thing that blocks a save.
            MsgBox("「作成年月日」を指定してください。")
            Return False
        End If

        Return True
    End Function

End Class
