' Provides the shared base for a care-plan "basic information" screen whose subclasses each fix
' one service type and supply that type's data object, page-switch button, cache field names and
' print class. The constructor builds the form, swaps in the subclass's page-switch button, wires
' handlers, creates the data object from the form's control list and sets a lookup key filtered by
' the service number. Record lists, the user-list cache update and saving all use that same
' service number as the サービス区分 filter or stamp. The copy, contact and doctor buttons fill form
' fields from the cached user and insurance-card data, and 新規作成時の処理 chains three of them for a new
' record.
Imports FCLib

Public MustInherit Class Abstract画面_提供サービス計画書_基本情報
    Inherits Abstract画面_基本_計画書関連

    ''' <summary>
    ''' Exposes the subclass-supplied mData through the base type, so base-class load and save logic
    ''' works on the service-specific data object.
    ''' </summary>
    Public Overrides ReadOnly Property PropData As cデータ_基本
        Get
            Return mData
        End Get
    End Property
#Region "Abstract Property"
    ''' <summary>
    ''' Reached through Createデータ_基本インスタンス, so every data instance the base class creates comes from
    ''' the subclass.
    ''' </summary>
    Public MustOverride Function Create基本情報データインスタンス() As Abstractデータ_提供サービス計画書_基本情報v5
    ''' <summary>
    ''' 表 T_サービス計画_提供_基本情報
    ''' ※計画書1も同じためm計画書番号_計画書1で行う
    ''' </summary>
    ''' <param name="itemList"></param>
    Public MustOverride Sub Create基本情報データインスタンスWithItemData(itemList As List(Of cItemData))

    Public MustOverride Function CreateMyページ切り替えボタン() As Abstract提供サービス計画書ページ切り替えボタン
    ''' <summary>
    ''' 本データをもって切り替えるページの種類をenで示すタブシート番号
    ''' </summary>
    ''' <returns></returns>
    Public MustOverride Function サービス種類() As en.サービス種類
    ''' <summary>サービス種類に対応した作成番号の文字列</summary>
    Public MustOverride ReadOnly Property 利用者キャッシュ最新作成番号フィールド名 As String
    ''' <summary>サービス種類に対応した作成日の文字列</summary>
    Public MustOverride ReadOnly Property 利用者キャッシュ最新作成日フィールド名 As String
    ''' <summary>計画書作成状況リストの選択値を保持するフィールド(画面による)</summary>
    ''' <returns></returns>
    Public MustOverride Property 作成状況ComboLastSelectedIndex As Integer
    Public MustOverride ReadOnly Property mData As Abstractデータ_提供サービス計画書_基本情報v5
    Public MustOverride Function Create印刷クラスインスタンス() As Abstract印刷_サービス計画_提供サービス計画書
#End Region
#Region " 宣言 "
    ''' <summary>
    ''' Integer form of サービス種類, used in the string.Format filters.
    ''' </summary>
    Public ReadOnly Property サービス種類番号 As Integer
        Get
            Return サービス種類()
        End Get
    End Property
    ''' <summary>
    ''' Declared WithEvents and released through クライアントForm_Nothing.
    ''' </summary>
    Protected WithEvents クライアントForm As f提供サービス計画書_基本

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    ''' <summary>
    ''' Replaces the form's built-in My提供_計画書PageButton1, which the constructor hides.
    ''' </summary>
    Private Myページ切り替えボタン As Abstract提供サービス計画書ページ切り替えボタン
#End Region
#Region " メソッド "

    Public Overrides ReadOnly Property 画面_DataSelectList As ComboBox
        Get
            Return クライアントForm.cmb計画作成日
        End Get
    End Property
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
    ''' <summary>
    ''' Order matters here: the replacement button must exist before AddHandler_Sub attaches to its
    ''' event. Overridable members called here run before the subclass constructor body, so subclass
    ''' overrides must not rely on state set there. The find key keeps its literal {0} for a later
    ''' fill; with service number 5 it reads "[PK_計画基準] = '{0}' And [サービス区分] = 5".
    ''' </summary>
    Public Sub New()
        MyBase.New()

        クライアントForm = New f提供サービス計画書_基本
        クライアントForm.My提供_計画書PageButton1.Visible = False

        'システムの場合標準の計画書切り替えボタンを使用せず新たなインスタンスを作成する
        Myページ切り替えボタン = CreateMyページ切り替えボタン()
        ' Takes the hidden standard button's position so the replacement appears in the same
        ' place; BringToFront keeps it above overlapping controls.
        Myページ切り替えボタン.Location = クライアントForm.My提供_計画書PageButton1.Location
        クライアントForm.Controls.Add(Myページ切り替えボタン)
        Myページ切り替えボタン.BringToFront()

        '無視するコントロール
        ReDim m無視するコントロール(1)
        ' ReDim (1) gives exactly two slots, holding the page button and the helper-assign button.
        m無視するコントロール(0) = Myページ切り替えボタン
        m無視するコントロール(1) = クライアントForm.btnヘルパーアサイン

        ''ハンドラは"add_handler_sub"に統一
        AddHandler_Sub()

        '起動時引数
        Run.クライアントForm = クライアントForm

        ' Marks the form as handed over before the control list is built from it.
        Run.クライアントFormLoadCompeted = True

        Dim itemList = CreateControlList()

        mBrivariaModule.SetContextMenu("T_サービス計画_提供_基本情報", itemList, "")
        Create基本情報データインスタンスWithItemData(itemList)

        'サービス区分問題
        mFindKey = "[PK_計画基準] = '{0}'" & String.Format(" And [サービス区分] = {0}", サービス種類番号)

        '計画作成状況コンボセレクトインデックス値セット
        mSelIndex = 作成状況ComboLastSelectedIndex

        '訪看以外で隠すコントロールの処理メソッドコール
        Hidegrp職業At訪問看護計画書以外()

        '選択状態の設定
        Me.Myページ切り替えボタン.btn基本情報._MyIs選択状態 = True
        ' Shows the basic-information page as selected and blocks double-clicking it while it is
        ' current.
        Me.Myページ切り替えボタン.btn基本情報._MyIs選択中ダブルクリック不可 = True
    End Sub
    ''' <summary>
    ''' 訪問看護計画書以外で職業コントロールを非表示にする
    ''' </summary>
    Private Sub Hidegrp職業At訪問看護計画書以外()
        ' Tests the current tab number, not サービス種類, so the group shows only on the home-nursing
        ' tab.
        If Run.MinorNo <> en.タブシート_番号.提供サービス計画書_訪問看護 Then
            クライアントForm.grp職業.Visible = False
        End If
    End Sub

    Protected Overrides Function Createデータ_基本インスタンス() As cデータ_基本
        Return Create基本情報データインスタンス()
    End Function
    ''' <summary>
    ''' Ignores every parameter and builds its own filter: selected user, this service number, and
    ''' H27フォーマット empty, newest plan number first. The base call then uses default arguments.
    ''' </summary>
    Public Overrides Sub InvokeMakeList(Optional findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")
        '右側の一覧
        mViewList = MakeListOfNew("T_サービス計画_提供_基本情報", String.Format("[FK_利用者] = '{0}' And [サービス区分] = {1} And [H27フォーマット] IS NULL", mFirstCare_共通情報.Selected利用者Key, サービス種類番号), "[計画書番号] desc")
        MyBase.InvokeMakeList()
    End Sub
    Public Overrides Function InvokeMakeListData(d As cデータ_基本) As cComboData
        Dim d基本情報 As Abstractデータ_提供サービス計画書_基本情報v5 = d
        ' Format "0#" pads to two digits, so plan 3 displays as "03" and 12 as "12", followed by a
        ' full-width space and the Japanese-era date; the key is PK_計画基準.
        Return New cComboData(Format(d基本情報.計画書番号, "0#") & "　" & fc.d日付関係.和暦YMD(d基本情報.計画基準日, False), d基本情報.PK_計画基準)
    End Function
    Public Overrides Sub クライアントForm_DataListSelected(sender As Object, e As EventArgs)
        ' The base handles the selection first, and the resulting mSelIndex is then copied back
        ' into the subclass's stored index.
        MyBase.クライアントForm_DataListSelected(sender, e)
        作成状況ComboLastSelectedIndex = mSelIndex
    End Sub
    Public Overrides Sub 利用者リスト更新()
        ' Refreshes the cached latest plan number and date for this service type; the 訪問看護 list
        ' update below runs for every service type.
        mBrivariaModule.利用者個人_計画書作成日_update("T_サービス計画_提供_基本情報", "計画書番号", 利用者キャッシュ最新作成番号フィールド名, "計画基準日", 利用者キャッシュ最新作成日フィールド名, False, String.Format("[サービス区分] = '{0}'", サービス種類番号), Nothing)
        Z_c提供サービス計画書_基本.s_Update利用者リスト_訪問看護("")
        MyBase.利用者リスト更新()
    End Sub
    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        ' Stamps the user key, the cached user name and the service type onto the record before
        ' the base save runs.
        mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        mData.利用者_氏名 = mCashManager.Get利用者情報(mData.FK_利用者).simei
        mData.サービス区分 = サービス種類()

        '複写ならそのid格納
        mData.IsRunning複写処理 = Is複写

        Return MyBase.InvokeSaveData(isNew)
    End Function
    ''' <summary>
    ''' After copying into a new record, clears the date-list selection so the copy is not shown as
    ''' the source record, and resets the change date.
    ''' </summary>
    Public Overrides Sub 新規作成のデータ複写後の処理()
        With クライアントForm
            ' 複写で複写しない項目のクリア
            .cmb計画作成日.SelectedIndex = -1

            ' 複写後の項目を変更する
            .DateS計画変更日._My日付 = NewDate
        End With
    End Sub
#Region "印刷"
    Private m印刷処理クラス As Abstract印刷_サービス計画_提供サービス計画書
    Protected Overrides Sub Create印刷処理クラスインスタンス()
        m印刷処理クラス = Create印刷クラスインスタンス()
    End Sub
    Protected Overrides ReadOnly Property 印刷処理クラス As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property
    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(sender As Object, e As EventArgs)
    End Sub
#End Region
    ''' <summary>
    ''' Runs after the base setup and refills the combo by substring match on its Tag. The checks
    ''' are independent Ifs and each one clears the items, so a tag matching several keywords keeps
    ''' only the last match's list.
    ''' </summary>
    Public Overrides Sub bcInitCombo(combo As ComboBox)
        MyBase.bcInitCombo(combo)
        If combo Is Nothing OrElse combo.Tag Is Nothing Then Exit Sub
        Dim str_tag As String = combo.Tag '配列
        Dim ary_tag() As String   '配列
        Dim name As String = combo.Name
        ary_tag = Nothing
        With combo
            '////\\\\////\\\\  要介護度 ////\\\\////\\\\
            If InStr(str_tag, "要介護度") > 0 Then
                .Items.Clear()
                .Items.Add(New cComboData("", ""))
                ' The first non-blank choice differs by tab: 自立 on home nursing, 非該当 on the
                ' others.
                If Run.MinorNo = en.タブシート_番号.提供サービス計画書_訪問看護 Then
                    .Items.Add(New cComboData("自立", "自立"))
                Else
                    .Items.Add(New cComboData("非該当", "非該当"))
                End If
                .Items.Add(New cComboData("事業対象者", "事業対象者"))
                .Items.Add(New cComboData("要支援１", "要支援１"))
                .Items.Add(New cComboData("要支援２", "要支援２"))
                .Items.Add(New cComboData("要介護１", "要介護１"))
                .Items.Add(New cComboData("要介護２", "要介護２"))
                .Items.Add(New cComboData("要介護３", "要介護３"))
                .Items.Add(New cComboData("要介護４", "要介護４"))
                .Items.Add(New cComboData("要介護５", "要介護５"))
            End If
            '////\\\\////\\\\  事業所名(訪看) ////\\\\////\\\\
            If InStr(str_tag, "支援事業所_番号") > 0 Then
                .Items.Clear()
                .Items.Add(New cComboData("", ""))
                Dim jigyosyo As cCashJigyosyo
                ' Keeps only entries that are non-null, have a PK, are valid and handle service 43
                ' or 46. An office that handles only 46 is listed under its 46 name, and any other
                ' office under its 43 name, keyed by office number.
                For Each jigyosyo In mCashManager.mJigyosyoJoho_V2
                    If jigyosyo Is Nothing Then Continue For
                    If jigyosyo.PK_サービス事業者 = "" Then Continue For
                    If (jigyosyo.GetTantoService(43) Or
                        jigyosyo.GetTantoService(46)) = False Then Continue For
                    If jigyosyo.有効フラグ = "" Then Continue For
                    If jigyosyo.GetTantoService(43) = False And jigyosyo.GetTantoService(46) = True Then
                        .Items.Add(New cComboData(jigyosyo.GetKobetuMeisyo(46), jigyosyo.事業所番号))
                    Else
                        .Items.Add(New cComboData(jigyosyo.GetKobetuMeisyo(43), jigyosyo.事業所番号))
                    End If
                Next
            End If
            '////\\\\////\\\\  保険者番号 ////\\\\////\\\\
            If InStr(str_tag, "保険者番号") > 0 Then
                .Items.Clear()
                .Items.Add(New cComboData("", ""))

                ' Arrays are sized to the whole cache, then trimmed to the valid count; with no
                ' valid insurers idx stays -1 and both become empty.
                Dim HokensyaData() As cデータ_保険者 = New cデータ_保険者(mCashManager.mHokensyaJoho.Length - 1) {}
                Dim sortKey() As String = New String(UBound(HokensyaData)) {}
                Dim idx As Integer = -1
                For Each hkns As cデータ_保険者 In mCashManager.mHokensyaJoho
                    If hkns Is Nothing OrElse hkns.IsYuko = False Then Continue For
                    idx += 1
                    HokensyaData(idx) = hkns
                    sortKey(idx) = hkns.保険者番号
                Next
                ReDim Preserve HokensyaData(idx)
                ReDim Preserve sortKey(idx)

                '保険者番号でソート
                Array.Sort(sortKey, HokensyaData)

                For Each hkns As cデータ_保険者 In HokensyaData
                    If hkns Is Nothing OrElse hkns.IsYuko = False Then Continue For
                    .Items.Add(New cComboData(hkns.保険者番号 & " " & hkns.保険者名, hkns.保険者番号))
                Next
            End If
            '////\\\\////\\\\  作成者 ////\\\\////\\\\
            If InStr(str_tag, "作成者") > 0 Then
                ' Unlike the other lists, no blank entry is added, so the staff combo has no empty
                ' choice.
                .Items.Clear()
                Dim CacheSyokuin2 As cデータ_ログイン
                For Each CacheSyokuin2 In mCashManager.mSyokuinJoho
                    If CacheSyokuin2 Is Nothing OrElse CacheSyokuin2.IsYuko = False Then Continue For
                    .Items.Add(New cComboData(CacheSyokuin2.Sei & " " & CacheSyokuin2.Mei, CacheSyokuin2.SyokuinCode))
                Next
            End If

        End With
    End Sub
    Public Overrides Sub AddHandler_Sub()
        ' Base handlers are attached first, then the screen-specific ones.
        MyBase.AddHandler_Sub()
        AddHandler Myページ切り替えボタン._MyButtonsClicking, AddressOf クライアントForm_ページ切り替えボタンClicking
        AddHandler クライアントForm.btn複写.Click, AddressOf クライアントForm_btn複写Click
        AddHandler クライアントForm.btn緊急連絡先1.Click, AddressOf クライアントForm_btn連絡1Click
        AddHandler クライアントForm.btn緊急連絡先2.Click, AddressOf クライアントForm_btn連絡2Click
        AddHandler クライアントForm.btn主治医.Click, AddressOf クライアントForm_btn主治医Click
        AddHandler クライアントForm.btn主治医２.Click, AddressOf クライアントForm_btn主治医２Click
        AddHandler クライアントForm.btn主治医３.Click, AddressOf クライアントForm_btn主治医３Click
        AddHandler クライアントForm.btnヘルパーアサイン.Click, AddressOf クライアントForm_btnヘルパーアサインボタンClick
        AddHandler クライアントForm.cmb支援事業所名.SelectedValueChanged, AddressOf クライアントForm_cmb支援事業所名_SelectedChanged
        AddHandler クライアントForm.hist職業._MyTextChanged, AddressOf Event_値変更
        AddHandler クライアントForm.cmb担当ケアマネ.ComboBox1.TextChanged, AddressOf クライアントForm_cmb担当ケアマネ_TextChanged
    End Sub
    ''' <summary>
    ''' The page-change flag comes from the category-list routine's output; isCancel is never set,
    ''' so the page switch always proceeds.
    ''' </summary>
    Private Sub クライアントForm_ページ切り替えボタンClicking(sender As MyButton, ByRef isCancel As Boolean)
        Dim isカテゴリ別共通リストデータコンプリート As Boolean
        カテゴリ別共通リスト_Clicking(isカテゴリ別共通リストデータコンプリート)
        Myページ切り替えボタン.変更フラグ = isカテゴリ別共通リストデータコンプリート
    End Sub

    ''' <summary>
    ''' Only the base date, user key and user name are set; the other arguments are not read.
    ''' </summary>
    Public Overrides Sub Invoke新規作成時DataSet(NewDate As Date, NewK1Data As cデータ_計画書_計画書1, NewService As String, Newひな型 As cデータ_日常業務_日誌_基本)
        mData.計画基準日 = NewDate
        mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        mData.利用者_氏名 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key).simei

    End Sub
    ''' <summary>
    ''' Reuses the button handlers with Nothing arguments. The copy step shows a Yes/No prompt for
    ''' the family diagram, and contact 1 and doctor 1 are then written again.
    ''' </summary>
    Public Overrides Sub 新規作成時の処理()
        クライアントForm_btn複写Click(Nothing, Nothing)
        クライアントForm_btn連絡1Click(Nothing, Nothing)
        クライアントForm_btn主治医Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' 基本情報から複写ボタンが押された時に行う
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub クライアントForm_btn複写Click(sender As Object, e As EventArgs)

        ' Service numbers for care-support and preventive-support offices, as also used by the
        ' office combo and the phone lookup below.
        Const 介護相談支援事業所 As Integer = 43
        Const 介護予防相談支援事業所 As Integer = 46

        Dim riyosya As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)

        ' The same date literal is treated below as an open-ended end date.
        Dim hokencyo As cCashHokensyo = riyosya.GetHokensyoInf(#12/31/2099#, False, "")
        Dim tmpNum As Integer
        With クライアントForm
            ' 本人連絡先
            .txt被保険者番号.Text = hokencyo.HihoNo
            .zip本人._My郵便番号 = riyosya.yubinNo
            .hist都道府県_本人連絡先._Myデータ取得または設定 = riyosya.JusyoKen
            .hist市区町村_本人連絡先._Myデータ取得または設定 = riyosya.JusyoSiku
            ' Left keeps the joined address within the textbox limit: with MaxLength 10 and 8 + 5
            ' characters, only the first 10 remain.
            .txt住所１_本人連絡先.Text = Left(riyosya.JusyoSonota1 & riyosya.JusyoSonota2, .txt住所１_本人連絡先.MaxLength)
            .MyTel1._My電話番号 = riyosya.TEL
            ' 緊急連絡先
            .cmb緊急_氏名.ComboBox1.Text = riyosya.Renraku1_Simei
            .cmb緊急_続柄.ComboBox1.Text = riyosya.Renraku1_Kankei
            .zip緊急._My郵便番号 = riyosya.Renraku1_YubinNo
            .hist都道府県_緊急._Myデータ取得または設定 = riyosya.Renraku1_JusyoKen
            .hist市区町村_緊急._Myデータ取得または設定 = riyosya.Renraku1_JusyoSiku
            .txt緊急住所.Text = Left(riyosya.Renraku1_JusyoSonota1 & riyosya.Renraku1_JusyoSonota2, .txt緊急住所.MaxLength)
            .tel緊急._My電話番号 = riyosya.Renraku1_TEL
            .tel緊急_携帯._My電話番号 = riyosya.Renraku1_TEL_Keitai
            ' 居宅介護支援事業所
            For Each co As cComboData In .cmb支援事業所名.Items
                ' Selects the item whose internal key matches; with no match the selection is left
                ' as it was. Selecting fires the office handler, which sets tel支援事業所 before the
                ' lookup below overwrites it.
                If hokencyo.SiteiJigyosyoNo43_Jno = co.内部キー Then
                    .cmb支援事業所名.SelectedItem = co
                    Exit For
                End If
            Next
            ' The care-manager text is set before the mobile number because the TextChanged
            ' handler clears that number unless IsData2Screen処理中 is set.
            If hokencyo.IsTajigyosyo Then
                .cmb担当ケアマネ.ComboBox1.Text = hokencyo.SiteiJigyosyoNo43_Tanto
            Else
                .cmb担当ケアマネ.ComboBox1.Text = mCashManager.Get職員情報(riyosya.TantosyaId).氏名
                .tel支援事業所_携帯._My電話番号 = mCashManager.Get職員情報(riyosya.TantosyaId).KeitaiTel
            End If
            ' Preventive-care cards look up the office under 46, all others under 43.
            tmpNum = 介護相談支援事業所
            If hokencyo.IsYobo Then
                tmpNum = 介護予防相談支援事業所
            End If
            .tel支援事業所._My電話番号 = mBrivariaModule.Get事業所情報From番号(hokencyo.SiteiJigyosyoNo43_Jno, tmpNum).TEL
            ' 要介護度
            For Each co As cComboData In .Cmb要介護度.Items
                If hokencyo.Yokaigodo = co.内部キー Then
                    .Cmb要介護度.SelectedItem = co
                    Exit For
                End If
            Next
            ' 保険者番号
            For Each co As cComboData In .cmb保険者.Items
                If hokencyo.HokensyaNo = co.内部キー Then
                    .cmb保険者.SelectedItem = co
                    Exit For
                End If
            Next
            ' 期間
            .Date有効FROM._My日付 = hokencyo(False)
            ' An end date equal to the literal leaves the TO field empty rather than showing it.
            If #12/31/2099# = hokencyo.syuryoBi(False) Then
                .Date有効TO._My日付 = Nothing
            Else
                .Date有効TO._My日付 = hokencyo.syuryoBi(False)
            End If

            ' 変更日
            .DateS計画変更日._My日付 = NewDate

            ' 家族構成図
            If MessageBox.Show("「基本情報」から家族図を取得しますか？", "FirstCare", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' The family diagram is loaded only when the user answers Yes.
                .My家族図_画面用1.Data2Screen(mBrivariaModule.Get家族構成図From基本情報(mFirstCare_共通情報.Selected利用者Key), False)
            End If

        End With
    End Sub
    ''' <summary>
    ''' Contacts 1 and 2 write the same emergency fields, so pressing one replaces whatever the
    ''' other filled.
    ''' </summary>
    Private Sub クライアントForm_btn連絡1Click(sender As Object, e As EventArgs)
        Dim riyosya As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)

        With クライアントForm
            .cmb緊急_氏名.ComboBox1.Text = riyosya.Renraku1_Simei
            .cmb緊急_続柄.ComboBox1.Text = riyosya.Renraku1_Kankei
            .zip緊急._My郵便番号 = riyosya.Renraku1_YubinNo
            .hist都道府県_緊急._Myデータ取得または設定 = riyosya.Renraku1_JusyoKen
            .hist市区町村_緊急._Myデータ取得または設定 = riyosya.Renraku1_JusyoSiku
            .txt緊急住所.Text = Left(riyosya.Renraku1_JusyoSonota1 & riyosya.Renraku1_JusyoSonota2, .txt緊急住所.MaxLength)
            .tel緊急._My電話番号 = riyosya.Renraku1_TEL
            .tel緊急_携帯._My電話番号 = riyosya.Renraku1_TEL_Keitai
        End With
    End Sub
    Private Sub クライアントForm_btn連絡2Click(sender As Object, e As EventArgs)
        Dim riyosya As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)

        With クライアントForm
            .cmb緊急_氏名.ComboBox1.Text = riyosya.Renraku2_Simei
            .cmb緊急_続柄.ComboBox1.Text = riyosya.Renraku2_Kankei
            .zip緊急._My郵便番号 = riyosya.Renraku2_YubinNo
            .hist都道府県_緊急._Myデータ取得または設定 = riyosya.Renraku2_JusyoKen
            .hist市区町村_緊急._Myデータ取得または設定 = riyosya.Renraku2_JusyoSiku
            .txt緊急住所.Text = Left(riyosya.Renraku2_JusyoSonota1 & riyosya.Renraku2_JusyoSonota2, .txt緊急住所.MaxLength)
            .tel緊急._My電話番号 = riyosya.Renraku2_TEL
            .tel緊急_携帯._My電話番号 = riyosya.Renraku2_TEL_Keitai
        End With
    End Sub
    ''' <summary>
    ''' Doctor, dentist and third medical contact share these fields. Unlike the contact addresses,
    ''' this joined address is not cut to MaxLength.
    ''' </summary>
    Private Sub クライアントForm_btn主治医Click(sender As Object, e As EventArgs)
        Dim riyosya As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)

        With クライアントForm
            .MyHistoryCombo1.ComboBox1.Text = riyosya.Syujii_ByoinMei
            .hist主治医師名.ComboBox1.Text = riyosya.Syujii_Simei
            .TextBox11.Text = riyosya.Syujii_ByoinKaMei
            .tel主治医._My電話番号 = riyosya.Syujii_TEL
            .fax主治医._My電話番号 = riyosya.Syujii_FAX
            .zip主治医._My郵便番号 = riyosya.Syujii_YubinNo
            .hist都道府県_主治医._Myデータ取得または設定 = riyosya.Syujii_JusyoKen
            .hist市区町村_主治医._Myデータ取得または設定 = riyosya.Syujii_JusyoSiku
            .txt住所１_主治医.Text = riyosya.Syujii_JusyoSonota1 & riyosya.Syujii_JusyoSonota2
        End With
    End Sub
    ''' <summary>
    ''' Dentist data fills the doctor fields, using only the first address line.
    ''' </summary>
    Private Sub クライアントForm_btn主治医２Click(sender As Object, e As EventArgs)
        Dim riyosya As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)

        With クライアントForm
            .MyHistoryCombo1.ComboBox1.Text = riyosya.歯科医_病院名
            .hist主治医師名.ComboBox1.Text = riyosya.歯科医_氏名
            .TextBox11.Text = riyosya.歯科医_病院科名
            .tel主治医._My電話番号 = riyosya.歯科医_TEL
            .fax主治医._My電話番号 = riyosya.歯科医_FAX
            .zip主治医._My郵便番号 = riyosya.歯科医_郵便番号
            .hist都道府県_主治医._Myデータ取得または設定 = riyosya.歯科医_住所_都道府県
            .hist市区町村_主治医._Myデータ取得または設定 = riyosya.歯科医_住所_市区町村
            .txt住所１_主治医.Text = riyosya.歯科医_住所_その他1
        End With
    End Sub
    ''' <summary>
    ''' Third medical contact joins both address lines with +, which concatenates two strings.
    ''' </summary>
    Private Sub クライアントForm_btn主治医３Click(sender As Object, e As EventArgs)
        Dim riyosya As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)

        With クライアントForm
            .MyHistoryCombo1.ComboBox1.Text = riyosya.医療情報3_病院名
            .hist主治医師名.ComboBox1.Text = riyosya.医療情報3_氏名
            .TextBox11.Text = riyosya.医療情報3_病院科名
            .tel主治医._My電話番号 = riyosya.医療情報3_TEL
            .fax主治医._My電話番号 = riyosya.医療情報3_FAX
            .zip主治医._My郵便番号 = riyosya.医療情報3_郵便番号
            .hist都道府県_主治医._Myデータ取得または設定 = riyosya.医療情報3_住所_都道府県
            .hist市区町村_主治医._Myデータ取得または設定 = riyosya.医療情報3_住所_市区町村
            .txt住所１_主治医.Text = riyosya.医療情報3_住所_その他1 + riyosya.医療情報3_住所_その他2
        End With
    End Sub

    Private Sub クライアントForm_btnヘルパーアサインボタンClick(sender As Object, e As EventArgs)
        ' Opens the helper-assignment screen; the button is on the ignored-control list set in the
        ' constructor.
        RunNew_タブボタン_タブシート.ヘルパーアサインの起動()
    End Sub

    Private Sub クライアントForm_cmb支援事業所名_SelectedChanged(sender As Object, e As EventArgs)
        ' Skipped while a record is loading to the screen, so only user or code-driven selections
        ' update the phone.
        If IsData2Screen処理中 Then Exit Sub

        If クライアントForm.cmb支援事業所名.SelectedItem Is Nothing Then Exit Sub
        Const 介護相談支援事業所 As Integer = 43
        Const 介護予防相談支援事業所 As Integer = 46
        With クライアントForm
            Dim tmp As cComboData = .cmb支援事業所名.SelectedItem
            ' Looks the office up as 43 first and falls back to 46 when no PK is found; the phone
            ' is written through Text, not _My電話番号.
            Dim tmpJigyosyo As cCashJigyosyo = cShima共通メソッド.Get事業所情報From番号(介護相談支援事業所, tmp.内部キー)
            If tmpJigyosyo.PK_サービス事業者 = "" Then
                tmpJigyosyo = cShima共通メソッド.Get事業所情報From番号(介護予防相談支援事業所, tmp.内部キー)
            End If
            .tel支援事業所.Text = tmpJigyosyo.TEL
        End With
    End Sub
    Private Sub クライアントForm_cmb担当ケアマネ_TextChanged(sender As Object, e As EventArgs)
        ' Editing the care-manager name outside record loading clears the mobile number, so it
        ' cannot stay paired with a different person.
        If IsData2Screen処理中 Then Exit Sub
        If クライアントForm.tel支援事業所_携帯._My電話番号 <> "" Then
            クライアントForm.tel支援事業所_携帯._My電話番号 = ""
        End If
    End Sub
#End Region

End Class
