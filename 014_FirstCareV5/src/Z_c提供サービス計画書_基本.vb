''' <summary>
''' Drives the basic-information screen of the provided-service plan: it builds the f提供サービス計画書_基本
''' form, fills its combo boxes from the cache manager, and binds the form's controls to one
''' cデータ_提供サービス計画書_基本 record. The constructor creates the form, builds the control list and then the
''' data object from that list. Layout depends on Run.MinorNo: the visiting-nursing tab shows the 職業
''' group, and the later load, clear, save and screen-to-data steps act on 職業 only while that group
''' is visible. Button handlers copy user, contact, doctor and insurance details from the cached
''' user record into the form. The shared routine recounts visiting-nursing documents per user and
''' stores the counts and latest creation dates under a DB lock.
''' </summary>
Public MustInherit Class Z_c提供サービス計画書_基本
    Inherits Z_c提供サービス計画書_画面_基本Class

#Region " ローカル変数(フォームコントロール) "

    ''' <summary>
    ''' The form is created in the constructor and released by クライアントForm_Nothing; every screen
    ''' property below reads its controls through this field.
    ''' </summary>
    Private WithEvents クライアントForm As f提供サービス計画書_基本

#End Region

#Region "メンバ変数定数データID等"

    ''' <summary>DB TBL名称  基本テーブル名！</summary>
    Public Const DB_TBL_NAME As String = "T_サービス計画_提供_基本情報"

    ''' <summary>mDataのデータオブジェクト 必ず Public mData As か 基本情報のCSかと入れて！！</summary>
    Private mData As cデータ_提供サービス計画書_基本

    ''' <summary>
    ''' These holders are created once with the class and reused by CopyLoadOtherData, which fills
    ''' each from rows whose FK_計画基準 equals the current plan key.
    ''' </summary>
    Private mDataRj As New cデータ_提供サービス計画書_利用者状況記録1
    Private mData11 As New cデータ_提供サービス計画書_訪問介護計画書
    Private mData13K As New cデータ_提供サービス計画書_訪問看護計画書
    Private mData13S As New cデータ_提供サービス計画書_訪問看護指示書
    Private mData13J As New cデータ_提供サービス計画書_訪問看護情報提供書
    Private mData13H As New cデータ_提供サービス計画書_訪問看護報告書
    Private mData15 As New cデータ_提供サービス計画書_通所介護計画書

#End Region

#Region " クライアントFormの宣言"

    ''' <summary>
    ''' Drops the form reference; the screen properties below dereference it, so they need the form
    ''' to still be set when they are called.
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    ''' <summory>
    '''  画面にタイトル vbCrLf  [日付] [基準日] [作成者]
    ''' </summory>
    Public Overrides ReadOnly Property 画面_提供_Form() As System.Windows.Forms.Form
        Get
            Return クライアントForm
        End Get
    End Property

    ''' <summary>
    ''' Each of these overrides exposes one specific control of the form to the base screen class,
    ''' which works through these properties rather than the concrete form type.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_提供_利用者パネル() As My利用者パネル
        Get
            Return クライアントForm.My利用者パネル1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_提供_DataSelectList() As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb計画作成日
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_提供_Pagebuttons() As My提供_計画書PageButton
        Get
            Return クライアントForm.My提供_計画書PageButton1
        End Get
    End Property

#End Region

#Region " コンストラクタ"

    ''' <summary>
    ''' The order of steps matters: the form must exist before the ignore list and handlers refer to
    ''' its controls, and the control list must exist before the context menu and mData are built
    ''' from it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        クライアントForm = New f提供サービス計画書_基本
        ' The page-button control is placed in m無視するコントロール before CreateControlList runs further
        ' down.
        ReDim m無視するコントロール(0)
        m無視するコントロール(0) = Me.画面_提供_Pagebuttons

        AddHandler_Sub()                                '----既存だが追加した

        ' The form is published on Run and marked as loaded before the control list is built.
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Dim mList As List(Of cItemData)
        mList = MyBase.CreateControlList
        SetContextMenu(DB_TBL_NAME, mList, "")

        ' mData is constructed from the same control list and table name used for the context
        ' menu, so it must follow CreateControlList.
        mData = New cデータ_提供サービス計画書_基本(mList, DB_TBL_NAME)
        クライアントForm.My提供_計画書PageButton1.タブシート_番号 = Run.MinorNo

        ' Visiting nursing relabels the date list as the basic-information creation date, moves
        ' its label to 746, and shows grp職業; every other tab hides grp職業, which turns off 職業
        ' handling in save, clear and display.
        With クライアントForm
            If Run.MinorNo = en.タブシート_番号.提供サービス計画書_訪問看護 Then
                .grp計画作成日.Text = "基本情報作成日"
                .lbl選択リスト.Text = "基本情報作成日"
                .lbl選択リスト.Left = 746
                .grp職業.Visible = True
            Else
                .grp職業.Visible = False
                .grp計画作成日.Text = "計画作成日"
                .lbl選択リスト.Text = "計画作成日"
                .lbl選択リスト.Left = 764
            End If
        End With
    End Sub

    ''' <summary>
    ''' Only forwards to the base implementation.
    ''' </summary>
    Public Overrides Sub クライアントForm_DataListSelected(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.クライアントForm_DataListSelected(sender, e)
    End Sub

#End Region

    ''' <summary>  サービス基本情報用のデータオブジェクト  </summary>
    Public Overrides ReadOnly Property PropData() As cデータ_基本
        Get
            Return mData
        End Get
    End Property

#Region "共通見まね処理"

    ''' <summary>
    ''' Called from the constructor after the form exists; the base handlers are added first, then
    ''' the buttons and combo that copy cached user data, and the 職業 history text change is routed
    ''' to the shared value-changed event.
    ''' </summary>
    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()
        AddHandler クライアントForm.btn複写.Click, AddressOf クライアントForm_btn複写Click
        AddHandler クライアントForm.btn緊急連絡先1.Click, AddressOf クライアントForm_btn連絡1Click
        AddHandler クライアントForm.btn緊急連絡先2.Click, AddressOf クライアントForm_btn連絡2Click
        AddHandler クライアントForm.btn主治医.Click, AddressOf クライアントForm_btn主治医Click
        AddHandler クライアントForm.btn主治医２.Click, AddressOf クライアントForm_btn主治医２Click
        AddHandler クライアントForm.btn主治医３.Click, AddressOf クライアントForm_btn主治医３Click
        AddHandler クライアントForm.cmb支援事業所名.SelectedValueChanged, AddressOf クライアントForm_cmb支援事業所名_SelectedChanged
        AddHandler クライアントForm.hist職業._MyTextChanged, AddressOf Event_値変更
    End Sub

    ''' <summary>
    ''' The base initialiser runs first; the combo is then refilled according to words found in its
    ''' Tag, and a combo without a Tag keeps whatever the base put in.
    ''' </summary>
    Public Overrides Sub bcInitCombo(ByVal combo As System.Windows.Forms.ComboBox)
        MyBase.bcInitCombo(combo)
        If combo Is Nothing OrElse combo.Tag Is Nothing Then Return
        With combo
            Dim s_Tag As String = .Tag
            Dim s_Name As String = .Name

            Dim mJigyosyoCash As String() = Nothing      '----null参照例外対応

            ' The care-level list always starts with an empty entry; its second entry is 自立 on the
            ' visiting-nursing tab and 非該当 elsewhere, followed by the seven support and care
            ' levels.
            If InStr(s_Tag, "要介護度") > 0 Then
                With .Items
                    .Clear()
                    .Add(New FCLib.cComboData("", ""))
                    If Run.MinorNo = en.タブシート_番号.提供サービス計画書_訪問看護 Then
                        .Add(New FCLib.cComboData("自立", "自立"))
                    Else
                        .Add(New FCLib.cComboData("非該当", "非該当"))
                    End If
                    .Add(New FCLib.cComboData("要支援１", "要支援１"))
                    .Add(New FCLib.cComboData("要支援２", "要支援２"))
                    .Add(New FCLib.cComboData("要介護１", "要介護１"))
                    .Add(New FCLib.cComboData("要介護２", "要介護２"))
                    .Add(New FCLib.cComboData("要介護３", "要介護３"))
                    .Add(New FCLib.cComboData("要介護４", "要介護４"))
                    .Add(New FCLib.cComboData("要介護５", "要介護５"))
                End With
            ElseIf InStr(s_Tag, "支援事業所_番号") > 0 Then
                With .Items
                    .Clear()
                    .Add(New FCLib.cComboData("", ""))
                    ' Cached offices are skipped when null, without a primary key, without a
                    ' validity flag, or when they handle neither service 43 nor 46; each listed
                    ' item keeps the office number as its key.
                    For Each mJigyosyoData As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2
                        If mJigyosyoData Is Nothing Then Continue For
                        If mJigyosyoData.PK_サービス事業者 = "" Then Continue For
                        If mJigyosyoData.GetTantoService(43) Or mJigyosyoData.GetTantoService(46) Then
                            If mJigyosyoData.有効フラグ = "" Then Continue For
                            ' An office with 46 but not 43 shows its 46 name; an office with 43,
                            ' alone or with 46, shows its 43 name.
                            If mJigyosyoData.GetTantoService(43) = False And mJigyosyoData.GetTantoService(46) = True Then
                                .Add(New FCLib.cComboData(mJigyosyoData.GetKobetuMeisyo(46), mJigyosyoData.事業所番号))
                            Else
                                .Add(New FCLib.cComboData(mJigyosyoData.GetKobetuMeisyo(43), mJigyosyoData.事業所番号))
                            End If
                        End If
                    Next
                End With
            ElseIf InStr(s_Tag, "保険者番号") > 0 Then
                With .Items
                    .Clear()
                    .Add(New FCLib.cComboData("", ""))
                    ' Both arrays are sized to the whole cache and trimmed afterwards to the valid
                    ' entries; with an empty cache mMax stays -1 and the trimmed arrays are empty.
                    Dim mHokensyaCash(mCashManager.mHokensyaJoho.Length - 1) As cデータ_保険者
                    Dim mSortList(UBound(mHokensyaCash)) As String
                    Dim mMax As Integer = -1
                    For Each mHokensyaData As cデータ_保険者 In mCashManager.mHokensyaJoho
                        If mHokensyaData Is Nothing OrElse Not mHokensyaData.IsYuko Then Continue For
                        mMax += 1
                        mHokensyaCash(mMax) = mHokensyaData
                        mSortList(mMax) = mHokensyaData.保険者番号
                    Next
                    ReDim Preserve mHokensyaCash(mMax)
                    ReDim Preserve mSortList(mMax)
                    ' Array.Sort orders the insurer objects by their number strings in parallel,
                    ' so the list is in string order; numbers "20", "131" and "1001" come out as
                    ' "1001", "131", "20".
                    Array.Sort(mSortList, mHokensyaCash)
                    For Each mHokensyaData As cデータ_保険者 In mHokensyaCash
                        If Not mHokensyaData Is Nothing AndAlso mHokensyaData.IsYuko Then
                            .Add(New FCLib.cComboData(mHokensyaData.保険者番号 & " " & mHokensyaData.保険者名, mHokensyaData.保険者番号))
                        End If
                    Next
                End With
            End If
        End With
    End Sub

    Public Overrides Sub InvokeEnabledControls(ByRef itemList As System.Collections.Generic.List(Of cItemData), ByVal isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)
    End Sub

    ''' <summary>
    ''' Fills the new record with the base date, the selected user key and that user's cached name,
    ''' and the service type of this screen.
    ''' </summary>
    Public Overrides Sub Invoke新規作成時DataSet(ByVal NewDate As Date, ByVal NewK1Data As cデータ_計画書_計画書1, ByVal NewService As String, ByVal Newひな型 As cデータ_日常業務_日誌_基本)
        mData.計画基準日 = NewDate

        mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        mData.利用者_氏名 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key).simei

        mData.サービス区分 = mサービス種別
    End Sub

    ''' <summary>
    ''' With a null sender and args, a new record is prefilled from the cache as if the copy,
    ''' contact 1 and doctor buttons were pressed; the copy step also asks whether to load the
    ''' family diagram.
    ''' </summary>
    Public Overrides Sub 新規作成時の処理()
        クライアントForm_btn複写Click(Nothing, Nothing)
        クライアントForm_btn連絡1Click(Nothing, Nothing)
        クライアントForm_btn主治医Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' After copying an existing plan into a new one, clears the date-list selection and sets both
    ''' the change date and the base date to NewDate.
    ''' </summary>
    Public Overrides Sub 新規作成のデータ複写後の処理()
        With クライアントForm
            .cmb計画作成日.SelectedIndex = -1
            .DateS計画変更日._My日付 = NewDate
        End With

        With mData
            .計画基準日 = NewDate

            '-----利用者状況記録
            .pCopyRkData = New cデータ_提供サービス計画書_利用者状況記録1
            ' Related records are loaded by the copied record's PK_計画基準 into the pCopy properties;
            ' per service type, home care loads its plan, day care its renewed plan, visiting
            ' nursing nothing, and any other type nothing.
            .pCopyRkData.LoadData("", String.Format("[FK_計画基準] = '{0}'", .PK_計画基準), "")

            '------サービス計画書
            Select Case .サービス区分

                Case en.サービス種類.訪問介護
                    .pCopyK11Data = New cデータ_提供サービス計画書_訪問介護計画書
                    .pCopyK11Data.LoadData("", String.Format("[FK_計画基準] = '{0}'", .PK_計画基準), "")

                Case en.サービス種類.訪問看護

                Case en.サービス種類.通所介護
                    .pCopyK15DataRenew = New cデータ_提供サービス計画書_通所介護計画書
                    .pCopyK15DataRenew.LoadData("", String.Format("[FK_計画基準] = '{0}'", .PK_計画基準), "")
            End Select
        End With
    End Sub

#End Region

#Region "基本情報への反映用処理"

    ''' <summary>
    ''' Loads the user-situation record for the current plan key, then the documents belonging to
    ''' the active tab: one for home care, four for visiting nursing, one for day care, and none for
    ''' other tabs.
    ''' </summary>
    Private Sub CopyLoadOtherData()
        Dim mKey As String = mData.PK_計画基準

        mDataRj.LoadData("", String.Format("[FK_計画基準] = '{0}'", mKey), "")
        Select Case Run.MinorNo
            Case en.タブシート_番号.提供サービス計画書_訪問介護
                mData11.LoadData("", String.Format("[FK_計画基準] = '{0}'", mKey), "")
            Case en.タブシート_番号.提供サービス計画書_訪問看護
                mData13K.LoadData("", String.Format("[FK_計画基準] = '{0}'", mKey), "")
                mData13H.LoadData("", String.Format("[FK_計画基準] = '{0}'", mKey), "")
                mData13S.LoadData("", String.Format("[FK_計画基準] = '{0}'", mKey), "")
                mData13J.LoadData("", String.Format("[FK_計画基準] = '{0}'", mKey), "")
            Case en.タブシート_番号.提供サービス計画書_通所介護
                mData15.LoadData("", String.Format("[FK_計画基準] = '{0}'", mKey), "")
        End Select
    End Sub

#End Region

#Region " ボタン等 イベント処理  ※２４時間連絡帳　カスタマイズ "

    ''' <summary>
    ''' Copies the selected user's cached insurance, address, contact-1, care-manager, care-level
    ''' and certification data into the form; the insurance card is requested with a fixed
    ''' far-future date.
    ''' </summary>
    Private Sub クライアントForm_btn複写Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim mRiyosya As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
        Dim mHo As cCashHokensyo = mRiyosya.GetHokensyoInf(New Date(2099, 12, 31), False, "")
        With クライアントForm
            .txt被保険者番号.Text = mHo.HihoNo                                 '--------------被保険者番号
            .zip本人._My郵便番号 = mRiyosya.yubinNo                        '--------------本人郵便
            .zip本人._p入力_都道府県.Text = mRiyosya.JusyoKen                  '--------------本人住所(都道府県)
            .zip本人._p入力_市区町村.Text = mRiyosya.JusyoSiku                 '--------------本人住所(市区町村)
            ' Left cuts the address to a MaxLength; with MaxLength 5, "abcdefg" becomes "abcde".
            .zip本人._p入力_住所.Text = Left(mRiyosya.JusyoSonota1, .txt住所１_本人連絡先.MaxLength)   '--------------本人住所(住所)
            .MyTel1._My電話番号 = mRiyosya.TEL                                 '--------------本人電話
            .cmb緊急_氏名.ComboBox1.Text = mRiyosya.Renraku1_Simei            '--------------代理人氏名
            .cmb緊急_続柄.ComboBox1.Text = mRiyosya.Renraku1_Kankei            '--------------代理人続柄
            .zip緊急._My郵便番号 = mRiyosya.Renraku1_YubinNo               '--------------代理人郵便
            .hist都道府県_緊急.ComboBox1.Text = mRiyosya.Renraku1_JusyoKen    '--------------代理人住所（都道府県）
            .hist市区町村_緊急.ComboBox1.Text = mRiyosya.Renraku1_JusyoSiku   '--------------代理人住所（市区町村）
            ' The two address parts are joined before cutting, so part 2 is the first to be lost
            ' when the pair is longer than the box.
            .txt緊急住所.Text = Left(mRiyosya.Renraku1_JusyoSonota1 & mRiyosya.Renraku1_JusyoSonota2, .txt緊急住所.MaxLength)   '--------------代理人住所（住所）
            .tel緊急._My電話番号 = mRiyosya.Renraku1_TEL                       '--------------代理人電話
            ' Selects the support office whose key matches the card's office number; when no item
            ' matches, the previous selection stays.
            For Each mBi As FCLib.cComboData In .cmb支援事業所名.Items        '--------------支援事業所
                If mHo.SiteiJigyosyoNo43_Jno = mBi.内部キー Then
                    .cmb支援事業所名.SelectedItem = mBi
                    Exit For
                End If
            Next

            ' For another office the care manager name comes from the insurance card; otherwise it
            ' is the cached staff name of the user's assigned staff id.
            If mHo.IsTajigyosyo Then
                .cmb担当ケアマネ.ComboBox1.Text = mHo.SiteiJigyosyoNo43_Tanto     '--------------担当ケアマネ
            Else
                .cmb担当ケアマネ.ComboBox1.Text = mCashManager.Get職員情報(mRiyosya.TantosyaId).氏名 '--------------担当ケアマネ
            End If
            ' The office phone lookup uses the care-support type, or the preventive-support type
            ' when the card is marked preventive.
            Dim jno As Integer = en.サービス種類.居宅介護支援
            If mHo.IsYobo Then jno = en.サービス種類.介護予防支援
            .tel支援事業所._My電話番号 = mBrivariaModule.Get事業所情報From番号(mHo.SiteiJigyosyoNo43_Jno, jno).TEL             '--------------事業所電話

            ' The care-level and insurer combos are matched on their item keys in the same way;
            ' unmatched values leave the selection unchanged.
            For Each buf As FCLib.cComboData In .Cmb要介護度.Items            '--------------要介護度
                If mHo.Yokaigodo = buf.内部キー Then
                    .Cmb要介護度.SelectedItem = buf
                    Exit For
                End If
            Next

            For Each mBi As FCLib.cComboData In .cmb保険者.Items               '--------------保険者番号
                If mHo.HokensyaNo = mBi.内部キー Then
                    .cmb保険者.SelectedItem = mBi
                    Exit For
                End If
            Next

            .Date有効FROM._My日付 = mHo(False)                              '--------------認定開始日
            .Date有効TO._My日付 = mHo.syuryoBi(False)                         '--------------認定終了日
            .DateS計画変更日._My日付 = NewDate                                 '--------------計画変更日
            ' The family diagram is taken from the basic information only after the user answers
            ' Yes.
            If MessageBox.Show("「基本情報」から家族図を取得しますか？", "FirstCare", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                .My家族図_画面用1.Data2Screen(Get家族構成図From基本情報(mFirstCare_共通情報.Selected利用者Key), False)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Contact 1 and contact 2 fill the same emergency-contact controls, so pressing one overwrites
    ''' what the other put there.
    ''' </summary>
    Private Sub クライアントForm_btn連絡1Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim mRiyosya As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)

        With クライアントForm
            .cmb緊急_氏名.ComboBox1.Text = mRiyosya.Renraku1_Simei            '--------------代理人氏名
            .cmb緊急_続柄.ComboBox1.Text = mRiyosya.Renraku1_Kankei            '--------------代理人続柄
            .zip緊急._My郵便番号 = mRiyosya.Renraku1_YubinNo               '--------------代理人郵便
            .hist都道府県_緊急.ComboBox1.Text = mRiyosya.Renraku1_JusyoKen    '--------------代理人住所（都道府県）
            .hist市区町村_緊急.ComboBox1.Text = mRiyosya.Renraku1_JusyoSiku   '--------------代理人住所（市区町村）
            .txt緊急住所.Text = Left(mRiyosya.Renraku1_JusyoSonota1 & mRiyosya.Renraku1_JusyoSonota2, .txt緊急住所.MaxLength)   '--------------代理人住所（住所）
            .tel緊急._My電話番号 = mRiyosya.Renraku1_TEL                       '--------------代理人電話
        End With
    End Sub

    Private Sub クライアントForm_btn連絡2Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim mRiyosya As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)

        With クライアントForm
            .cmb緊急_氏名.ComboBox1.Text = mRiyosya.Renraku2_Simei            '--------------代理人氏名
            .cmb緊急_続柄.ComboBox1.Text = mRiyosya.Renraku2_Kankei            '--------------代理人続柄
            .zip緊急._My郵便番号 = mRiyosya.Renraku2_YubinNo               '--------------代理人郵便
            .hist都道府県_緊急.ComboBox1.Text = mRiyosya.Renraku2_JusyoKen    '--------------代理人住所（都道府県）
            .hist市区町村_緊急.ComboBox1.Text = mRiyosya.Renraku2_JusyoSiku   '--------------代理人住所（市区町村）
            .txt緊急住所.Text = Left(mRiyosya.Renraku2_JusyoSonota1 & mRiyosya.Renraku2_JusyoSonota2, .txt緊急住所.MaxLength)   '--------------代理人住所（住所）
            .tel緊急._My電話番号 = mRiyosya.Renraku2_TEL                       '--------------代理人電話
        End With
    End Sub

    ''' <summary>
    ''' Doctor 1, the dental doctor and medical info 3 all write into one set of doctor controls;
    ''' the last button pressed wins.
    ''' </summary>
    Private Sub クライアントForm_btn主治医Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim mRiyosya As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)

        With クライアントForm
            .MyHistoryCombo1.ComboBox1.Text = mRiyosya.Syujii_ByoinMei    '--------------医療機関名
            .hist主治医師名.ComboBox1.Text = mRiyosya.Syujii_Simei        '--------------主治医名
            .TextBox11.Text = mRiyosya.Syujii_ByoinKaMei                  '--------------診療科名
            .tel主治医._My電話番号 = mRiyosya.Syujii_TEL                  '--------------TEL
            .fax主治医._My電話番号 = mRiyosya.Syujii_FAX                  '--------------FAX
            .zip主治医._My郵便番号 = mRiyosya.Syujii_YubinNo               '--------------郵便番号
            .hist都道府県_主治医._Myデータ取得または設定 = mRiyosya.Syujii_JusyoKen         '--------------都道府県
            .hist市区町村_主治医._Myデータ取得または設定 = mRiyosya.Syujii_JusyoSiku         '--------------市区町村
            ' Address parts 1 and 2 are joined without cutting to the box length.
            .txt住所１_主治医.Text = mRiyosya.Syujii_JusyoSonota1 & mRiyosya.Syujii_JusyoSonota2
        End With
    End Sub

    Private Sub クライアントForm_btn主治医２Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim mRiyosya As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)

        With クライアントForm
            .MyHistoryCombo1.ComboBox1.Text = mRiyosya.歯科医_病院名                 '--------------医療機関名
            .hist主治医師名.ComboBox1.Text = mRiyosya.歯科医_氏名                     '--------------主治医名
            .TextBox11.Text = mRiyosya.歯科医_病院科名                             '--------------診療科名
            .tel主治医._My電話番号 = mRiyosya.歯科医_TEL                              '--------------TEL
            .fax主治医._My電話番号 = mRiyosya.歯科医_FAX                              '--------------FAX
            .zip主治医._My郵便番号 = mRiyosya.歯科医_郵便番号                           '--------------郵便番号
            .hist都道府県_主治医._Myデータ取得または設定 = mRiyosya.歯科医_住所_都道府県                  '--------------都道府県
            .hist市区町村_主治医._Myデータ取得または設定 = mRiyosya.歯科医_住所_市区町村                  '--------------市区町村
            ' Only the first address part of the dental doctor is copied.
            .txt住所１_主治医.Text = mRiyosya.歯科医_住所_その他1
        End With
    End Sub

    Private Sub クライアントForm_btn主治医３Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim mRiyosya As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)

        With クライアントForm
            .MyHistoryCombo1.ComboBox1.Text = mRiyosya.医療情報3_病院名                 '--------------医療機関名
            .hist主治医師名.ComboBox1.Text = mRiyosya.医療情報3_氏名                     '--------------主治医名
            .TextBox11.Text = mRiyosya.医療情報3_病院科名                             '--------------診療科名
            .tel主治医._My電話番号 = mRiyosya.医療情報3_TEL                              '--------------TEL
            .fax主治医._My電話番号 = mRiyosya.医療情報3_FAX                              '--------------FAX
            .zip主治医._My郵便番号 = mRiyosya.医療情報3_郵便番号                           '--------------郵便番号
            .hist都道府県_主治医._Myデータ取得または設定 = mRiyosya.医療情報3_住所_都道府県                  '--------------都道府県
            .hist市区町村_主治医._Myデータ取得または設定 = mRiyosya.医療情報3_住所_市区町村                  '--------------市区町村
            .txt住所１_主治医.Text = mRiyosya.医療情報3_住所_その他1 & mRiyosya.医療情報3_住所_その他2
        End With
    End Sub

    ''' <summary>
    ''' Shows the phone of the chosen support office, looking it up as care support first and, when
    ''' that returns no primary key, as preventive support.
    ''' </summary>
    Private Sub クライアントForm_cmb支援事業所名_SelectedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If クライアントForm.cmb支援事業所名.SelectedItem Is Nothing Then Exit Sub

        Dim mItem As FCLib.cComboData = クライアントForm.cmb支援事業所名.SelectedItem
        Dim cashJigyosyo As cCashJigyosyo
        cashJigyosyo = cShima共通メソッド.Get事業所情報From番号(en.サービス種類.居宅介護支援, mItem.内部キー)
        If cashJigyosyo.PK_サービス事業者 = "" Then
            cashJigyosyo = cShima共通メソッド.Get事業所情報From番号(en.サービス種類.介護予防支援, mItem.内部キー)
        End If
        クライアントForm.tel支援事業所.Text = cashJigyosyo.TEL
    End Sub

#End Region

#Region " InvokeLoadData 見まね処理 "

    ''' <summary>
    ''' mData.SaveData_グループTBL更新 runs only after the base save has returned True.
    ''' </summary>
    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        ' The group table and the 職業 history are updated only when the base save succeeds;
        ' otherwise False is returned.
        If MyBase.InvokeSaveData(isNew) Then
            mData.SaveData_グループTBL更新()
        Else
            Return False
        End If

        ' grp職業 is visible only on the visiting-nursing tab, so other tabs never save the 職業
        ' history.
        If クライアントForm.grp職業.Visible Then
            クライアントForm.hist職業._Myデータ保存("")
        End If

        Return True
    End Function

    ''' <summary>
    ''' A failed base clear returns False before 職業 is touched.
    ''' </summary>
    Public Overrides Function InvokeClearData() As Boolean
        If MyBase.InvokeClearData = False Then Return False

        If クライアントForm.grp職業.Visible Then
            クライアントForm.hist職業._Myデータ取得または設定 = ""
        End If

        Return True
    End Function

    ''' <summary>
    ''' Base display runs first, then 職業 is shown from mData when its group is visible.
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()

        If クライアントForm.grp職業.Visible Then
            クライアントForm.hist職業._Myデータ取得または設定 = mData.職業
        End If
    End Sub

    ''' <summary>
    ''' After the base copy, the insurer name is found by matching the selected item's key against
    ''' the cached insurers; with no selection or no match, mData.保険者名 keeps its earlier value.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        If MyBase.InvokeScreen2Data = False Then Return False

        If TypeOf クライアントForm.cmb保険者.SelectedItem Is FCLib.cComboData Then
            Dim mKey As String = CType(クライアントForm.cmb保険者.SelectedItem, FCLib.cComboData).内部キー
            For Each mHo As cデータ_保険者 In mCashManager.mHokensyaJoho
                If mKey = mHo.保険者番号 Then
                    mData.保険者名 = mHo.保険者名
                    Exit For
                End If
            Next
        End If

        If クライアントForm.grp職業.Visible Then
            mData.職業 = クライアントForm.hist職業._Myデータ取得または設定
        End If

        Return True
    End Function

#End Region

#Region "処理 訪問看護アレンジ"

    ''' <summary>"通常の削除は継承クラスの削除以外共通処理  新規作成時の緊急連絡表は初期状態に戻り  削除は新規作成</summary>
    Public Overrides Sub Click_削除ボタン(sender As System.Object, e As System.EventArgs)
        ' Visiting nursing has its own delete path, because deleting the basic information also
        ' deletes every record made for it; other service types use the base delete.
        If en.サービス種類.訪問看護 = mサービス種別 Then
            '削除しますか？
            '削除すると指定の基本情報に対して作成した利用者状況記録など、
            '全てのデータが同時に削除されます。よろしいですか？
            'はい        いいえ
            Const index As String = "1812"
            ' No leaves at once; Yes first checks whether another PC has updated the record and,
            ' if so, shows message 1812 with that PC and time and stops.
            Select Case MsgBox("削除しますか？" + vbCrLf +
                               "削除すると、指定の基本情報に対して作成した以下の記録が全て同時に削除されます。" + vbCrLf + vbCrLf +
                               "・利用者状況記録" + vbCrLf +
                               "・訪問看護指示書" + vbCrLf +
                               "・訪問看護計画書" + vbCrLf +
                               "・訪問看護記録書Ⅰ" + vbCrLf +
                               "・訪問看護記録書Ⅱ" + vbCrLf +
                               "・訪問看護報告書" + vbCrLf +
                               "・訪問看護情報提供書" + vbCrLf + vbCrLf +
                               "削除後は元の状態に戻すことはできません。よろしいですか？", MsgBoxStyle.YesNo)
                Case MsgBoxResult.No
                    Exit Sub
                Case MsgBoxResult.Yes
                    Dim mOtherUserName As String = ""
                    Dim mOtherUpdateDate As Date = Nothing
                    If Is他のユーザにすでに更新されているかのチェック(mOtherUserName, mOtherUpdateDate) Then

                        '1812 [ {0} ], 更新時間：{1}
                        PropMsg.Show(index, MsgBoxStyle.OkOnly, String.Format("更新したPC[ {0} ], 更新時間：{1}", mOtherUserName, FCLib.fc.d日付関係.和暦YMDHM(mOtherUpdateDate)))
                        Exit Sub
                    End If

                    ' Screen data is cleared only when the delete reports success.
                    If InvokeDeleteData() Then InvokeClearData()
            End Select

            ' When no update is in progress after the Yes path, the selection index is reset to 0
            ' and the screen restarts.
            If IsUpdate = False Then
                mSelIndex = 0
                クライアントForm_Myプログラム開始()
            End If
        Else
            MyBase.Click_削除ボタン(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Recounts each visiting-nursing document table for one user, who defaults to the selected
    ''' user unless a key is passed, and writes each count and latest 作成日 to the user record, all on
    ''' one locked connection.
    ''' </summary>
    Public Shared Sub s_Update利用者リスト_訪問看護(Optional ByVal i利用者Key As String = "")
        Dim mKey As String = mFirstCare_共通情報.Selected利用者Key
        If "" <> i利用者Key Then mKey = i利用者Key

        ' The same connection is passed to every select and update below and is released only at
        ' the end.
        Dim ado As cAdo = mLock.LockDB()
        Dim mSql As String = String.Format("[FK_利用者] = '{0}'", mKey)
        Dim mSkyo As New cSqlString
        Dim mDate As Date = Nothing
        ' Each row adds its key to mSkyo, so List.Length gives the row count, and mDate keeps the
        ' latest 作成日; with two rows the count is 2 and the later date is stored, and with none the
        ' count is 0 and the date stays at the Date default.
        For Each adoNAA As cAdo In New SelectAll("T_サービス計画_提供_訪問看護指示書", mSql, "", ado)
            mSkyo.Add(adoNAA.GetString("PK_指示書基準"), "'", ",", "")
            If adoNAA.GetDate("作成日") > mDate Then
                mDate = adoNAA.GetDate("作成日")
            End If
        Next
        mTelriviaModule.利用者個人_訪問看護帳票作成日_update("訪問看護指示書_登録数", mSkyo.List.Length, "訪問看護指示書_最終更新日", mDate, ado, mKey)
        PropLog.Debugログ出力(ado.PreviousSqlText)

        ' After the instruction count, the latest instruction period is set with False and then
        ' True, and the instruction status is updated, all on the same connection.
        c提供サービス計画書_訪問看護指示書.s_Set最新指示書期間(ado, mKey, False)
        c提供サービス計画書_訪問看護指示書.s_Set最新指示書期間(ado, mKey, True)
        mTelriviaModule.s_Update指示書状況(mKey, ado)
        '-----------------------計画書
        mSkyo = New cSqlString
        mDate = Nothing
        For Each adoNAA As cAdo In New SelectAll("T_サービス計画_提供_訪問看護計画書", mSql, "", ado)
            mSkyo.Add(adoNAA.GetString("PK_計画書基準"), "'", ",", "")
            If adoNAA.GetDate("作成日") > mDate Then
                mDate = adoNAA.GetDate("作成日")
            End If
        Next
        mTelriviaModule.利用者個人_訪問看護帳票作成日_update("訪問看護計画書Renew_登録数", mSkyo.List.Length, "訪問看護計画書Renew_最終更新日", mDate, ado, mKey)
        PropLog.Debugログ出力(ado.PreviousSqlText)

        mSkyo = New cSqlString
        mDate = Nothing
        For Each adoNAA As cAdo In New SelectAll("T_サービス計画_提供_訪問看護報告書", mSql, "", ado)
            mSkyo.Add(adoNAA.GetString("PK_報告書基準"), "'", ",", "")
            If adoNAA.GetDate("作成日") > mDate Then
                mDate = adoNAA.GetDate("作成日")
            End If
        Next
        mTelriviaModule.利用者個人_訪問看護帳票作成日_update("訪問看護報告書_登録数", mSkyo.List.Length, "訪問看護報告書_最終更新日", mDate, ado, mKey)
        PropLog.Debugログ出力(ado.PreviousSqlText)
        '-----------------------記録書Ⅰ
        mSkyo = New cSqlString
        mDate = Nothing
        For Each adoNAA As cAdo In New SelectAll("T_サービス計画_提供_訪問看護記録書Ⅰ", mSql, "", ado)
            mSkyo.Add(adoNAA.GetString("PK_記録書Ⅰ基準"), "'", ",", "")
            If adoNAA.GetDate("作成日") > mDate Then
                mDate = adoNAA.GetDate("作成日")
            End If
        Next
        mTelriviaModule.利用者個人_訪問看護帳票作成日_update("訪問看護記録書Ⅰ_登録数", mSkyo.List.Length, "訪問看護記録書Ⅰ_最終更新日", mDate, ado, mKey)
        PropLog.Debugログ出力(ado.PreviousSqlText)
        '-----------------------記録書Ⅱ
        mSkyo = New cSqlString
        mDate = Nothing
        For Each adoNAA As cAdo In New SelectAll("T_サービス計画_提供_訪問看護記録書Ⅱ", mSql, "", ado)
            mSkyo.Add(adoNAA.GetString("PK_記録書Ⅱ基準"), "'", ",", "")
            If adoNAA.GetDate("作成日") > mDate Then
                mDate = adoNAA.GetDate("作成日")
            End If
        Next
        mTelriviaModule.利用者個人_訪問看護帳票作成日_update("訪問看護記録書Ⅱ_登録数", mSkyo.List.Length, "訪問看護記録書Ⅱ_最終更新日", mDate, ado, mKey)
        PropLog.Debugログ出力(ado.PreviousSqlText)
        '-----------------情報提供書
        mSkyo = New cSqlString
        mDate = Nothing
        For Each adoNAA As cAdo In New SelectAll("T_サービス計画_提供_訪問看護情報提供書", mSql, "", ado)
            mSkyo.Add(adoNAA.GetString("PK_情報提供書基準"), "'", ",", "")
            If adoNAA.GetDate("作成日") > mDate Then
                mDate = adoNAA.GetDate("作成日")
            End If
        Next
        mTelriviaModule.利用者個人_訪問看護帳票作成日_update("訪問看護情報提供書_登録数", mSkyo.List.Length, "訪問看護情報提供書_最終更新日", mDate, ado, mKey)
        PropLog.Debugログ出力(ado.PreviousSqlText)

        ' Releases the lock taken at the start of the routine.
        mLock.UnLockDB(ado, "", Date.MinValue)

    End Sub

#End Region

End Class
