' Drives the face-sheet assessment screen. The constructor creates the form, attaches handlers,
' and builds the control list once; that list feeds both the context-menu setup and the data
' object for the face-sheet table. bcInitCombo fills combos whose Tag contains a known key. The
' three date controls recompute age labels against the assessment date held in mData. The copy
' buttons pull the selected user's cached record, or that user's contact person 1 or 2, into the
' person, contact or consultant fields.
Imports FCLib

Public Class cガイドライン01_フェースシート
    Inherits Abstractアセスメント_ガイドライン

    ''' <summary>
    ''' Every 画面_ property except 画面_クライアントForm reads a control through this field, so those
    ''' properties need the form to be alive; after クライアントForm_Nothing they would dereference
    ''' Nothing.
    ''' </summary>
    Private WithEvents クライアントForm As fガイドライン01_フェースシート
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

    Public Overrides ReadOnly Property 画面_ガイドラインボタン As Myガイドラインボタン
        Get
            Return クライアントForm.Myガイドラインボタン1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_アセスメントSelectList As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmbアセスメント作成日
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_認定調査SelectList As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb認定調査実施日
        End Get
    End Property

    ''' <summary>
    ''' One name serves both SetContextMenu and the data object, so the menus and the saved data
    ''' refer to the same table.
    ''' </summary>
    Public Const DB_TBL_NAME As String = "T_アセスメント_ガイドライン01_フェイスシート"

    ''' <summary>
    ''' The form must exist before AddHandler_Sub, because the handlers attach to its controls.
    ''' CreateControlList runs once, and the same list goes to SetContextMenu and the data object,
    ''' so both work on identical controls.
    ''' </summary>
    Sub New()

        クライアントForm = New fガイドライン01_フェースシート

        AddHandler_Sub()
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim items = MyBase.CreateControlList

        SetContextMenu(DB_TBL_NAME, items, "")
        mData = New cデータ_ガイドライン01_フェースシート(items, DB_TBL_NAME)
    End Sub

    ''' <summary>
    ''' Assigned only at the end of New. The age handler and InvokeData2Screen read it, so they rely
    ''' on construction having finished.
    ''' </summary>
    Private mData As cデータ_ガイドライン01_フェースシート
    Public Overrides ReadOnly Property PropData As Abstractデータ_アセスメント_ガイドライン
        Get
            Return mData
        End Get
    End Property

    ''' <summary>
    ''' The three date controls share one age handler, which tells them apart by control Name. The
    ''' five copy buttons share one handler, which branches on the button Name, so renaming a
    ''' control silently disables its branch.
    ''' </summary>
    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()

        AddHandler クライアントForm.MyDate本人._MyTextChanged, AddressOf クライアントForm_年齢Change
        AddHandler クライアントForm.MyDate連絡先._MyTextChanged, AddressOf クライアントForm_年齢Change
        AddHandler クライアントForm.MyDate相談者._MyTextChanged, AddressOf クライアントForm_年齢Change

        AddHandler クライアントForm.btn現在情報取得.Click, AddressOf クライアントForm_現在情報複写Click
        AddHandler クライアントForm.btn連絡先1_連絡先.Click, AddressOf クライアントForm_現在情報複写Click
        AddHandler クライアントForm.btn連絡先2_連絡先.Click, AddressOf クライアントForm_現在情報複写Click

        AddHandler クライアントForm.btn連絡先1_相談者.Click, AddressOf クライアントForm_現在情報複写Click
        AddHandler クライアントForm.btn連絡先2_相談者.Click, AddressOf クライアントForm_現在情報複写Click

    End Sub

    ''' <summary>
    ''' After the base fills the combo, each If tests whether the Tag contains a key substring, and
    ''' a match clears and refills the list. A combo whose Tag matches no key keeps what the base
    ''' put in. For example, a Tag containing "身障手帳_等級" gets seven items, 1級 to 7級.
    ''' </summary>
    Public Overrides Sub bcInitCombo(combo As ComboBox)
        MyBase.bcInitCombo(combo)

        If combo Is Nothing OrElse combo.Tag Is Nothing Then Exit Sub

        ' The Tag object is converted to String implicitly; the Nothing check above guards this
        ' conversion.
        Dim tag As String = combo.Tag
        Dim Name As String = combo.Name
        Dim s() As String = Nothing

        '-----------------------------------------------
        With combo
            If InStr(tag, "相談受付者_担当者ID") > 0 Then
                .Items.Clear()
                Dim syokuin As cデータ_ログイン
                ' Staff entries that are Nothing or not IsYuko are skipped. Each item shows "Sei
                ' Mei" and carries SyokuinCode as its key.
                For Each syokuin In mCashManager.mSyokuinJoho
                    If syokuin IsNot Nothing AndAlso syokuin.IsYuko Then
                        .Items.Add(New FCLib.cComboData(syokuin.Sei & " " & syokuin.Mei, syokuin.SyokuinCode))
                    End If
                Next
            End If

            If InStr(tag, "身障手帳_種") > 0 Then
                .Items.Clear()
                .Items.Add("第1種")
                .Items.Add("第2種")
            End If

            If InStr(tag, "身障手帳_等級") > 0 Then
                .Items.Clear()
                .Items.Add("1級")
                .Items.Add("2級")
                .Items.Add("3級")
                .Items.Add("4級")
                .Items.Add("5級")
                .Items.Add("6級")
                .Items.Add("7級")
            End If

            If InStr(tag, "身障手帳_障害名等") > 0 Then
                .Items.Clear()
                .Items.Add("視覚障害")
                .Items.Add("聴覚又は平衡機能の障害")
                .Items.Add("音声機能、言語機能又はそしゃく機能の障害")
                .Items.Add("肢体不自由")
                .Items.Add("肢体不自由(上肢)")
                .Items.Add("肢体不自由(下肢)")
                .Items.Add("肢体不自由(体幹)")
                .Items.Add("心臓機能障害")
                .Items.Add("じん臓機能障害")
                .Items.Add("呼吸器機能障害")
                .Items.Add("ぼうこう又は直腸の機能障害")
                .Items.Add("小腸機能障害")
                .Items.Add("ヒト免疫不全ウイルスによる免疫機能障害")
            End If

            If InStr(tag, "療育手帳_等級") > 0 Then
                .Items.Clear()
                .Items.Add("A")
                .Items.Add("A1")
                .Items.Add("A2")
                .Items.Add("B")
                .Items.Add("B1")
                .Items.Add("B2")
                .Items.Add("C")
            End If

            If InStr(tag, "保健福祉手帳_等級") > 0 Then
                .Items.Clear()
                .Items.Add("1級")
                .Items.Add("2級")
                .Items.Add("3級")
            End If

            If InStr(tag, "障害程度区分") > 0 Then
                .Items.Clear()
                .Items.Add("区分1イ")
                .Items.Add("区分1ロ")
                .Items.Add("区分1ハ")
                .Items.Add("区分2")
                .Items.Add("区分3")
                .Items.Add("区分4")
                .Items.Add("区分5")
                .Items.Add("区分6")
            End If

        End With
    End Sub

    ''' <summary>
    ''' After the base fills the screen, the name and kana panels are looked up again from the cache
    ''' by mData.FK_利用者, each prefixed with a full-width space.
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()
        クライアントForm.NamePanel.Text = "　" & mCashManager.Get利用者情報(mData.FK_利用者).simei
        クライアントForm.NameKanaPanel.Text = "　" & mCashManager.Get利用者情報(mData.FK_利用者).KanaSei & " " & mCashManager.Get利用者情報(mData.FK_利用者).KanaMei
    End Sub

    ''' <summary>
    ''' The age is computed from the entered birth date to mData.アセスメント実施日, not to today. So a
    ''' person born on 1940-04-01, assessed on 2020-03-31, shows whatever fc.d日付関係.年齢 returns for
    ''' that pair. An empty date shows "  歳". The sender must be a MyDate whose Name matches one of
    ''' the three cases.
    ''' </summary>
    Private Sub クライアントForm_年齢Change(sender As Object, e As EventArgs)
        Dim dateCtl As MyDate = CType(sender, MyDate)

        With クライアントForm
            Select Case dateCtl.Name
                Case "MyDate本人"
                    If Not mAdo.isNullDate(.MyDate本人._My日付) Then
                        .lbl_本人年齢.Text = fc.d日付関係.年齢(.MyDate本人._My日付, mData.アセスメント実施日) & "歳"
                    Else
                        .lbl_本人年齢.Text = "  歳"
                    End If

                Case "MyDate連絡先"
                    If Not mAdo.isNullDate(.MyDate連絡先._My日付) Then
                        .lbl_連絡先年齢.Text = fc.d日付関係.年齢(.MyDate連絡先._My日付, mData.アセスメント実施日) & "歳"
                    Else
                        .lbl_連絡先年齢.Text = "  歳"
                    End If

                Case "MyDate相談者"
                    If Not mAdo.isNullDate(.MyDate相談者._My日付) Then
                        .lbl_相談者年齢.Text = fc.d日付関係.年齢(.MyDate相談者._My日付, mData.アセスメント実施日) & "歳"
                    Else
                        .lbl_相談者年齢.Text = "  歳"
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Simulates pressing btn現在情報取得 so that a new record starts with the current user data. Then it
    ''' preselects the first certification-survey date when the list is not empty. The event args
    ''' are passed as Nothing; the handler does not read them.
    ''' </summary>
    Public Overrides Sub 新規作成時の処理()
        クライアントForm_現在情報複写Click(クライアントForm.btn現在情報取得, Nothing)
        With クライアントForm
            If .cmb認定調査実施日.Items.Count > 0 Then
                .cmb認定調査実施日.SelectedIndex = 0
            End If
        End With

    End Sub

    ''' <summary>
    ''' The user record comes from mFirstCare_共通情報.Selected利用者Key, the currently selected user, not
    ''' from mData.FK_利用者.
    ''' </summary>
    Private Sub クライアントForm_現在情報複写Click(sender As Object, e As EventArgs)
        Dim jigyosyo As New cCashJigyosyo
        Dim riyosya As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
        Dim hoken As cCashHokensyo = riyosya.GetHokensyoInf(#12/31/2099#, False, "")
        mCashManager.Get_サービス事業所情報_PK_Key(hoken.JigyosyoNo43_Jno_1 & "_0", jigyosyo)

        ' The sender must be a Button, because b.Name is read without a check.
        Dim b As Button = TryCast(sender, Button)
        With クライアントForm
            Select Case b.Name
                Case "btn現在情報取得"
                    ' Kana names are cut to 10 characters and kanji names to 5.
                    .txt姓_かな.Text = Left(riyosya.KanaSei, 10)
                    .txt名_かな.Text = Left(riyosya.KanaMei, 10)
                    .txt姓.Text = Left(riyosya.Sei, 5)
                    .txt名.Text = Left(riyosya.Mei, 5)
                    ' Only the exact strings "男性" and "女性" set a radio button. Any other value
                    ' leaves the current gender selection unchanged.
                    If riyosya.seibetu = "男性" Then
                        .rb本人_男性.Checked = True
                    ElseIf riyosya.seibetu = "女性" Then
                        .rb本人_女性.Checked = True
                    End If
                    .MyDate本人._My日付 = riyosya.birth
                    .hist本人_都道府県._Myデータ取得または設定 = riyosya.JusyoKen
                    .hist本人_市区町村._Myデータ取得または設定 = riyosya.JusyoSiku
                    ' Free address lines are cut to each textbox's MaxLength, so overlong cache
                    ' data never overflows the field.
                    .txt住所１_本人.Text = Left(riyosya.JusyoSonota1, .txt住所１_本人.MaxLength)
                    .txt住所2_本人.Text = Left(riyosya.JusyoSonota2, .txt住所2_本人.MaxLength)
                    .zip本人._My郵便番号 = riyosya.yubinNo
                    .MyTel_本人.Text = riyosya.TEL

                ' Contact 1 and contact 2 write into the same contact fields, so pressing the
                ' second button overwrites the first.
                Case "btn連絡先1_連絡先"
                    .txt連絡先_氏名.Text = Left(riyosya.Renraku1_Simei, .txt連絡先_氏名.MaxLength)
                    .hist連絡先_都道府県._Myデータ取得または設定 = riyosya.Renraku1_JusyoKen
                    .hist連絡先_市区町村._Myデータ取得または設定 = riyosya.Renraku1_JusyoSiku
                    ' Both address parts are joined before cutting to 29 characters. A
                    ' 20-character part plus a 15-character part gives 35 characters, and the
                    ' second part loses its last 6.
                    .txt住所_連絡先.Text = Left(riyosya.Renraku1_JusyoSonota1 & riyosya.Renraku1_JusyoSonota2, 29)
                    ' The relationship text is limited by the combo's own kanji-count setting
                    ' rather than by MaxLength.
                    .cmb連絡先_続柄.ComboBox1.Text = Left(riyosya.Renraku1_Kankei, .cmb連絡先_続柄._MyMax漢字文字数)
                    .tel連絡先.Text = riyosya.Renraku1_TEL
                    .zip連絡先._My郵便番号 = riyosya.Renraku1_YubinNo

                Case "btn連絡先2_連絡先"
                    .txt連絡先_氏名.Text = Left(riyosya.Renraku2_Simei, .txt連絡先_氏名.MaxLength)
                    .hist連絡先_都道府県._Myデータ取得または設定 = riyosya.Renraku2_JusyoKen
                    .hist連絡先_市区町村._Myデータ取得または設定 = riyosya.Renraku2_JusyoSiku
                    .txt住所_連絡先.Text = Left(riyosya.Renraku2_JusyoSonota1 & riyosya.Renraku2_JusyoSonota2, 29)
                    .cmb連絡先_続柄.ComboBox1.Text = Left(riyosya.Renraku2_Kankei, .cmb連絡先_続柄._MyMax漢字文字数)
                    .tel連絡先.Text = riyosya.Renraku2_TEL
                    .zip連絡先._My郵便番号 = riyosya.Renraku2_YubinNo

                ' The consultant fields reuse contact person 1's or 2's data, with the same
                ' truncation rules as the contact fields.
                Case "btn連絡先1_相談者"
                    .txt相談者_氏名.Text = Left(riyosya.Renraku1_Simei, .txt相談者_氏名.MaxLength)
                    .hist相談者_都道府県._Myデータ取得または設定 = riyosya.Renraku1_JusyoKen
                    .hist相談者_市区町村._Myデータ取得または設定 = riyosya.Renraku1_JusyoSiku
                    .txt住所_相談者.Text = Left(riyosya.Renraku1_JusyoSonota1 & riyosya.Renraku1_JusyoSonota2, 29)
                    .cmb相談者_続柄.ComboBox1.Text = Left(riyosya.Renraku1_Kankei, .cmb相談者_続柄._MyMax漢字文字数)
                    .tel相談者.Text = riyosya.Renraku1_TEL
                    .zip相談者._My郵便番号 = riyosya.Renraku1_YubinNo

                Case "btn連絡先2_相談者"
                    .txt相談者_氏名.Text = Left(riyosya.Renraku2_Simei, .txt相談者_氏名.MaxLength)
                    .hist相談者_都道府県._Myデータ取得または設定 = riyosya.Renraku2_JusyoKen
                    .hist相談者_市区町村._Myデータ取得または設定 = riyosya.Renraku2_JusyoSiku
                    .txt住所_相談者.Text = Left(riyosya.Renraku2_JusyoSonota1 & riyosya.Renraku2_JusyoSonota2, 29)
                    .cmb相談者_続柄.ComboBox1.Text = Left(riyosya.Renraku2_Kankei, .cmb相談者_続柄._MyMax漢字文字数)
                    .tel相談者.Text = riyosya.Renraku2_TEL
                    .zip相談者._My郵便番号 = riyosya.Renraku2_YubinNo


            End Select
        End With
    End Sub

    ''' <summary>
    ''' The face sheet always asks for the user-information list.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function

End Class
