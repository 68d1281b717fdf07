''' <summary>
''' Drives the basic-information page of the pharmacist's home-care management guidance plan: it
''' binds the form, builds a control list and the data class bound to DB_TBL_NAME, and fills the
''' page's combos from the lists held by mCashManager. The copy button and new-record processing
''' share one handler that prefills the page from the selected user, that user's insurance record
''' and the own office. The New button first saves any pending edits, then asks in a dialog whether
''' to start blank or to copy the previous month's saved plan. The Delete button, the print button
''' and the switch button each take the screen to the matching state or page.
''' </summary>
Public Class c居宅療養管理指導計画書_基本情報
    Inherits Abstract画面_居宅療養管理指導計画書_薬剤師

    ''' <summary>
    ''' The form this page drives; every property below reads controls from it, so it must be
    ''' assigned before the base class uses them.
    ''' </summary>
    Private WithEvents クライアントForm As f居宅療養管理指導計画書_基本

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides ReadOnly Property 画面_My_Form As System.Windows.Forms.Form
        Get
            Return クライアントForm
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_My_利用者パネル As My利用者パネル
        Get
            Return クライアントForm.My利用者パネル1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_My_DataSelectList As System.Windows.Forms.ComboBox
        Get
            ' The plan-date combo serves as the base class's data selection list; each item's
            ' internal key starts with the year-month, which the New button reads.
            Return クライアントForm.cmb計画作成日
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_My_Pagebuttons As My居宅療養管理指導_計画書PageButton
        Get
            Return クライアントForm.My居宅療養管理指導_計画書PageButton1
        End Get
    End Property

    ''' <summary>
    ''' Table used both for the context menu and as the target table of the data class built in the
    ''' constructor.
    ''' </summary>
    Public Const DB_TBL_NAME = "T_サービス計画_療養管理_薬剤師_計画書_基本情報"

    Private mKijunSelIndex As Integer

#Region "初期処理"
    ''' <summary>
    ''' The form is assigned first because the ignored-control array, the handlers and Run all
    ''' dereference it.
    ''' </summary>
    Sub New()

        クライアントForm = f居宅療養管理指導計画書_基本
        'サブフォーム利用で、上書きしてしまうコントロール
        m無視するコントロール = New Windows.Forms.Control() _
                                 {クライアントForm.My居宅療養管理指導_計画書PageButton1 _
                                  , クライアントForm.btn切り替え}


        ' Wires handlers before Run receives the form and is told loading has completed.
        AddHandler_Sub()
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        'メインのリストをもとにしたデータクラス
        Dim controlList As List(Of cItemData) = MyBase.CreateControlList()
        ' Context menus are attached from the control list before the same list is handed to the
        ' data class, so both work on identical items.
        mBrivariaModule.SetContextMenu(DB_TBL_NAME, controlList, "")
        mData = New cデータ_居宅療養管理指導計画書_基本(controlList, DB_TBL_NAME)
        With クライアントForm
            ' Fills the attending-doctor hospital combo through the shared module helper rather
            ' than the private builder below.
            mBrivariaModule.make病院名or薬局名リスト(.cmb主治医_病院名)
        End With

        ' Starts the selected target month at the current year-month as an integer.
        mSelected対象年月 =
                    FCLib.fc.d日付関係.西暦YM_Int(Now)

    End Sub


#End Region
#Region "イベント"
    ''' <summary>
    ''' Base handlers are wired first; the switch button raises a cancellable Clicking before Click.
    ''' </summary>
    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()
        With クライアントForm
            AddHandler .btn複写.Click, AddressOf クライアントForm_btn複写Click
            AddHandler .btn主治医.Click, AddressOf クライアントForm_btn主治医Click
            AddHandler .btn歯科医.Click, AddressOf クライアントForm_btn歯科医Click
            AddHandler .btn切り替え._MyClicking, AddressOf クライアントForm_btn切り替えClicking
            AddHandler .btn切り替え._MyClick, AddressOf クライアントForm_btn切り替えClick
        End With
    End Sub
    ''' <summary>
    ''' After the base setup, the combo's Tag text selects which list is rebuilt. Each check is an
    ''' independent substring test, so a tag that matches several keys is cleared and refilled by
    ''' each matching block in turn, and the last one wins.
    ''' </summary>
    Public Overrides Sub bcInitCombo(combo As System.Windows.Forms.ComboBox)
        MyBase.bcInitCombo(combo)
        ' Combos without a tag keep whatever the base class put in them.
        If combo Is Nothing OrElse combo.Tag Is Nothing Then Exit Sub
        Dim tag As String = CType(combo.Tag, String)
        Dim selName As String = combo.Name
        Dim list() As String = Nothing
        With combo
            ' Fixed care-level list with a leading blank entry for no selection; display text and
            ' key are identical, so saved values must match these strings exactly.
            If InStr(tag, "要介護度") > 0 Then
                .Items.Clear()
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

            If InStr(tag, "支援事業者") > 0 Then
                Dim is保険外事業所利用 As Boolean = False
                ' The flag is set when the own-company list named here has at least one entry.
                If 0 < mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含まない.Count Then
                    is保険外事業所利用 = True
                End If
                .Items.Clear()
                .Items.Add(New FCLib.cComboData("", ""))
                For Each data As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2
                    If data IsNot Nothing Then
                        With data
                            If .PK_サービス事業者 <> "" Then
                                If .有効フラグ <> "" Then
                                    ' Only valid offices with a primary key that handle service 43
                                    ' or 46 qualify. With the flag off, an office with 43 is added
                                    ' and one with only 46 is skipped; with the flag on, both are
                                    ' added. The label always uses the service-43 name and the key
                                    ' is the office number.
                                    If .GetTantoService(43) OrElse .GetTantoService(46) Then
                                        If is保険外事業所利用 = False AndAlso .GetTantoService(43) = True Then
                                        ElseIf (is保険外事業所利用 = False) Then
                                            Continue For 'サービス提供分は入れない
                                        End If
                                        combo.Items.Add(New FCLib.cComboData(.事業所番号 & " " & .GetKobetuMeisyo(43), .事業所番号))
                                    End If
                                End If
                            End If
                        End With
                    End If
                Next
            End If

            ' Staff list has no blank entry, so some staff member is always selectable; the key is
            ' the staff code, which the copy handler matches against the user's assigned staff.
            If InStr(tag, "自社_担当者") > 0 Then
                .Items.Clear()
                For Each data As cデータ_ログイン In mCashManager.mSyokuinJoho
                    If data IsNot Nothing AndAlso data.IsYuko Then .Items.Add(New FCLib.cComboData(data.Sei & " " & data.Mei, data.SyokuinCode))
                Next
            End If


            If InStr(tag, "保険者番号") > 0 Then
                .Items.Clear()
                .Items.Add(New FCLib.cComboData("", ""))
                ' Both arrays are sized to the whole cache and i tracks the last filled slot; an
                ' empty cache gives zero-length arrays.
                Dim dataArray(mCashManager.mHokensyaJoho.Length() - 1) As cデータ_保険者
                Dim keys(UBound(dataArray)) As String
                Dim i As Int32 = -1
                For Each data As cデータ_保険者 In mCashManager.mHokensyaJoho
                    If data IsNot Nothing AndAlso data.IsYuko Then
                        i += 1
                        dataArray(i) = data
                        keys(i) = data.保険者番号
                    End If
                Next
                ' Trims both arrays to the i+1 valid entries; with none valid, i stays -1 and both
                ' become empty.
                ReDim Preserve dataArray(i)
                ReDim Preserve keys(i)
                ' Sorts the insurer objects in the order of their number strings, so the combo
                ' lists insurers by number as text.
                System.Array.Sort(keys, dataArray)
                For Each data As cデータ_保険者 In dataArray
                    If data IsNot Nothing AndAlso data.IsYuko Then .Items.Add(New FCLib.cComboData(data.保険者番号 & " " & data.保険者名, data.保険者番号))
                Next
            End If

            '自社事業所
            If InStr(tag, "自社_事業所番号") > 0 Then
                ' Lists valid offices that handle service 31, labelled with their service-31 name
                ' and keyed by office number.
                .Items.Clear()
                .Items.Add(New FCLib.cComboData("", ""))
                For Each data As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2
                    If data IsNot Nothing Then
                        With data
                            If .PK_サービス事業者 <> "" Then
                                If .GetTantoService(31) Then
                                    If .有効フラグ <> "" Then combo.Items.Add(New FCLib.cComboData(.事業所番号 & " " & .GetKobetuMeisyo(31), .事業所番号))
                                End If
                            End If
                        End With
                    End If
                Next
            End If

        End With
    End Sub

    Public Overrides Sub InvokeEnabledControls(ByRef itemList As System.Collections.Generic.List(Of cItemData), isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)
    End Sub
#End Region
#Region "プロパティ"
    ''' <summary>
    ''' Held with its concrete type here and exposed to the base class as the common data type.
    ''' </summary>
    Private mData As cデータ_居宅療養管理指導計画書_基本
    Public Overrides ReadOnly Property PropData As cデータ_基本
        Get
            Return mData
        End Get
    End Property

#End Region
#Region "新規作成時の処理"

    ''' <summary>
    ''' New-record prefill reuses the copy button handler, so both paths fill the same fields.
    ''' </summary>
    Public Overrides Sub 新規作成時の処理()
        クライアントForm_btn複写Click(Nothing, Nothing)

    End Sub

#Region "局や病院のリストを作る"
    ''' <summary>
    ''' Hospital/pharmacy entries built from offices that handle service 31, shown by name and keyed
    ''' by primary key.
    ''' </summary>
    Private m病院or薬局リスト() As FCLib.cComboData

    Private Sub make病院名or薬局名リスト()

        ' Resets the array to zero length before rebuilding, so entries do not accumulate across
        ' calls.
        ReDim m病院or薬局リスト(-1)
        For Each jigyosyo As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2
            If jigyosyo Is Nothing Then Continue For
            With jigyosyo
                If .GetTantoService(31) = False Then Continue For
                ' Grows the array by one slot per matching office.
                ReDim Preserve m病院or薬局リスト(UBound(m病院or薬局リスト) + 1)
                m病院or薬局リスト(UBound(m病院or薬局リスト)) =
                    New FCLib.cComboData(.名称, .PK_サービス事業者)
            End With
        Next
        With クライアントForm
            For Each data As FCLib.cComboData In m病院or薬局リスト
                .cmb主治医_病院名.Items.Add(data)
            Next

        End With

    End Sub
#End Region

#End Region
#Region "コントロールにデータを入れる"
    ''' <summary>
    ''' Copies the selected user's cached details, insurance details and own-office details onto the
    ''' form. Each combo loop selects the item whose internal key equals the source value; if
    ''' nothing matches, the previous selection is left as it is.
    ''' </summary>
    Private Sub クライアントForm_btn複写Click(sender As System.Object, e As System.EventArgs)
        Dim dataRiyou As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
        ' Asks for the insurance record using the fixed far-future date literal, the same literal
        ' tested at the end-date check below.
        Dim dataHokensya As cCashHokensyo = dataRiyou.GetHokensyoInf(#12/31/2099#, False, "")
        Dim jigyosyo31 As cCashJigyosyo
        With クライアントForm
            For Each combo As FCLib.cComboData In .cmb担当者.Items
                If dataRiyou.TantosyaId = combo.内部キー Then
                    .cmb担当者.SelectedItem = combo
                    Exit For
                End If
            Next

            .zip本人._My郵便番号 = dataRiyou.yubinNo
            .hist都道府県_本人._Myデータ取得または設定 = dataRiyou.JusyoKen
            .hist市区町村_本人._Myデータ取得または設定 = dataRiyou.JusyoSiku
            .txt本人_住所_その他1.Text = dataRiyou.JusyoSonota1
            .txt本人_住所_その他2.Text = dataRiyou.JusyoSonota2
            .tel本人._My電話番号 = dataRiyou.TEL
            ' The hospital is set as text rather than as a selected item, so a name not in the
            ' list still shows.
            .cmb主治医_病院名.Text = dataRiyou.Syujii_ByoinMei
            .txt医師名.Text = dataRiyou.Syujii_Simei
            .zip主治医._My郵便番号 = dataRiyou.Syujii_YubinNo
            .hist都道府県_主治医._Myデータ取得または設定 = dataRiyou.Syujii_JusyoKen
            .hist市区町村_主治医._Myデータ取得または設定 = dataRiyou.Syujii_JusyoSiku
            .txt住所１_主治医.Text = dataRiyou.Syujii_JusyoSonota1

            .tel主治医._My電話番号 = dataRiyou.Syujii_TEL
            .fax主治医._My電話番号 = dataRiyou.Syujii_FAX

            .txt被保険者番号.Text = dataHokensya.HihoNo
            For Each combo As FCLib.cComboData In .cmb支援事業所名.Items
                If dataHokensya.SiteiJigyosyoNo43_Jno = combo.内部キー Then
                    .cmb支援事業所名.SelectedItem = combo
                    Exit For
                End If
            Next
            For Each combo As FCLib.cComboData In .Cmb要介護度.Items
                If dataHokensya.Yokaigodo = combo.内部キー Then
                    .Cmb要介護度.SelectedItem = combo
                    Exit For
                End If
            Next

            For Each combo As FCLib.cComboData In .cmb保険者.Items
                If dataHokensya.HokensyaNo = combo.内部キー Then
                    .cmb保険者.SelectedItem = combo
                    Exit For
                End If
            Next
            .Date有効FROM._My日付 = dataHokensya(False)
            ' An end date equal to the far-future literal means no end and is shown as empty.
            If #12/31/2099# = dataHokensya.syuryoBi(False) Then
                .Date有効TO._My日付 = Nothing
            Else
                .Date有効TO._My日付 = dataHokensya.syuryoBi(False)
            End If
            For Each combo As FCLib.cComboData In .cmb事業所情報.Items
                '利用者にはjigyosyoNo31を格納してある為、第一項目をJigyosyoNo31にすればOK
                If mCashManager.Get自社情報()(31) = combo.内部キー Then
                    .cmb事業所情報.SelectedItem = combo
                    Exit For
                End If
            Next

            ' Own-office address and phone come from the service-31 office record looked up by its
            ' primary key.
            jigyosyo31 = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報.自己_PK_事業所_31)
            .zip自社._My郵便番号 = jigyosyo31.住所_郵便番号
            .hist都道府県_自社._Myデータ取得または設定 = jigyosyo31.住所_都道府県
            .hist市区町村_自社._Myデータ取得または設定 = jigyosyo31.住所_市区町村
            .txt自社_住所_その他1.Text = jigyosyo31.住所_その他
            .txt自社_住所_その他2.Text = jigyosyo31.住所_その他2

            .tel自社._My電話番号 = jigyosyo31.TEL
            .fax自社._My電話番号 = jigyosyo31.FAX

        End With

    End Sub
#End Region
#Region "別の新規作成を行っている"
    ''' <summary>
    ''' Starts a new plan entry, either blank or copied from the previous month's saved entry.
    ''' Returns early when the base check refuses, when the save step ends in a status other than
    ''' none or cancelled, or when the dialog is dismissed.
    ''' </summary>
    Public Overrides Sub Click_新規ボタン(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If 新規ボタンClick時_判定() Then Exit Sub
        Me.Is複写 = False
        ' The status is reset before the conditional save so that the Select reads only the result
        ' of this save attempt.
        mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.なし
        If Me.IsUpdate Then Me.Click_保存ボタン(Nothing, Nothing)
        Select Case mClick保存ボタン_ステータス
            Case FCLib.en.保存ボタン_ステータス.中止, FCLib.en.保存ボタン_ステータス.なし
                Dim b基本情報を複写しない As Boolean = True
                Dim dlg As d島村_新規作成_基本Dlg
                ' The dialog receives the number of entries in the data selection list.
                dlg = New d島村_新規作成_基本Dlg(画面_DataSelectList.Items.Count, Nothing)
                If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    If dlg.rdo複写.Checked Then b基本情報を複写しない = False
                Else
                    GoTo L_return
                End If

                ' Blank start: clears the data, redraws, enables every control except the ignored
                ' ones, and disables New, Save and Delete until the entry is saved.
                If b基本情報を複写しない Then
                    InvokeClearData()
                    Me.InvokeData2Screen()
                    初期状態_コントロール全有効化(True, m無視するコントロール)
                    SetForm新規ボタン(False)
                    SetForm保存ボタン(False)
                    SetForm削除ボタン(False)
                Else
                    ' Copy start: the first four characters of the selected plan-date key give the
                    ' year and the next two the month; the first of that month is moved back one
                    ' month.
                    Me.Is複写 = True
                    Dim date前月 As Date =
                        FCLib.fc.d日付関係.翌月または前月(
                            FCLib.DateJp.CDate(
                                Left(CType(クライアントForm.cmb計画作成日.SelectedItem, FCLib.cComboData).内部キー, 4) & "/" &
                                Mid(CType(クライアントForm.cmb計画作成日.SelectedItem, FCLib.cComboData).内部キー, 5, 2) & "/01 00:00:00"), -1)


                    Dim b前月あり As Boolean = False
                    ' Copies the first stored entry whose target year-month equals that previous
                    ' month into the current data.
                    For Each data As cデータ_居宅療養管理指導計画書_基本 In mViewList
                        If FCLib.fc.d日付関係.西暦YM_Int(date前月) = data.対象年月 Then
                            cデータ_基本.CopyTo(data, mData)
                            b前月あり = True
                            Exit For
                        End If
                    Next
                    ' The copied entry is reset for the new month: arrival flag off and target
                    ' month set to the selected key.
                    mData.提供書到着 = False
                    mData.対象年月 = CType(クライアントForm.cmb計画作成日.SelectedItem, FCLib.cComboData).内部キー
                    If Not b前月あり Then
                        '前月分の計画書データが一度も保存されていない場合は 新規作成してもデータは存在しないので 何もならないため 作成できない　警告だします。
                        MsgBox("前月のデータは存在しません。")
                        ' Leaves without disabling any buttons or the selection list, so the
                        ' screen stays in its prior state.
                        Exit Sub
                    Else
                        Me.InvokeData2Screen()
                        初期状態_コントロール全有効化(True, m無視するコントロール)
                        SetForm新規ボタン(False)
                        SetForm削除ボタン(False)
                        ' Clearing the update key makes the copied data count as unsaved, so the
                        ' next save treats it as new.
                        Me.Getデータ_基本().更新キー = ""
                    End If
                End If
            Case Else
                GoTo L_return
        End Select


        ' Print stays off until a save succeeds (see bc保存成功).
        SetForm印刷ボタン(False)
        画面_DataSelectList.Enabled = False
        mData.IsRunning複写処理 = Is複写
        If Me.Is複写 = True Then
            ' A copied entry is flagged as changed so the user is prompted to save; a blank entry
            ' is prefilled instead.
            IsUpdate = True
        Else
            新規作成時の処理()

        End If


        Invoke新規ボタンクリック後の処理()
        '必須
        Dim it As FCLib.cComboData = CType(クライアントForm.cmb計画作成日.SelectedItem, FCLib.cComboData)
        ' Sets the target month again after the post-click processing, so that step cannot leave a
        ' different value behind.
        mData.対象年月 = it.内部キー

L_return:

    End Sub
#End Region
#Region "データベース操作"
    ''' <summary>
    ''' A failed delete returns False without refreshing the user list.
    ''' </summary>
    Public Overrides Function InvokeDeleteData() As Boolean
        If mData.DeleteData("", "") = False Then Return False
        利用者リスト更新()
        Return True
    End Function
    ''' <summary>
    ''' After the delete confirmation, the screen restarts only when no unsaved changes remain.
    ''' </summary>
    Public Overrides Sub Click_削除ボタン(sender As Object, e As EventArgs)
        Dim ref As Boolean = False
        データ保存確認(ref, "削除", False)
        If Me.IsUpdate = False Then
            '削除後の処理
            クライアントForm_Myプログラム開始()
        End If
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        MyBase.クライアントForm_Myプログラム開始()
        Init新規と削除ボタン()
    End Sub

    ''' <summary>
    ''' An empty update key means no saved record is loaded: controls other than the ignored ones
    ''' are locked, and the selection list and New are enabled. A loaded record enables Delete and
    ''' disables New.
    ''' </summary>
    Public Overrides Sub Init新規と削除ボタン()
        If PropData.更新キー = "" Then
            初期状態_コントロール全有効化(False, m無視するコントロール)
            画面_My_DataSelectList.Enabled = True
            SetForm新規ボタン(True)
            SetForm削除ボタン(False)

        Else
            SetForm新規ボタン(False)
            SetForm削除ボタン(True)

        End If

    End Sub
#End Region
#Region "各人の転電話をボタンで選択するため"
    ''' <summary>
    ''' Refills only the doctor fields from the cached user data, leaving the rest of the form
    ''' untouched.
    ''' </summary>
    Private Sub クライアントForm_btn主治医Click(sender As Object, e As EventArgs)
        Dim datariyou As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
        With クライアントForm
            .cmb主治医_病院名.Text = datariyou.Syujii_ByoinMei
            .txt医師名.Text = datariyou.Syujii_Simei
            .zip主治医._My郵便番号 = datariyou.Syujii_YubinNo
            .hist都道府県_主治医._Myデータ取得または設定 = datariyou.Syujii_JusyoKen
            .hist市区町村_主治医._Myデータ取得または設定 = datariyou.Syujii_JusyoSiku
            .txt住所１_主治医.Text = datariyou.Syujii_JusyoSonota1
            .tel主治医._My電話番号 = datariyou.Syujii_TEL
            .fax主治医._My電話番号 = datariyou.Syujii_FAX
        End With
    End Sub
    ''' <summary>
    ''' Loads the dentist details from the user master row for this record's user and writes them
    ''' into the same doctor fields.
    ''' </summary>
    Private Sub クライアントForm_btn歯科医Click(sender As Object, e As EventArgs)
        Dim dataRiyou As New cデータ_利用者_基本
        ' Single quotes in the user key are doubled so the key stays one SQL string literal.
        dataRiyou.LoadData("M_利用者_個人", $"[PK_利用者] = '{CStr(mData.FK_利用者).Replace("'", "''")}'", "")

        With クライアントForm
            .cmb主治医_病院名.Text = dataRiyou.歯科医_病院名
            .txt医師名.Text = dataRiyou.歯科医_氏名
            .zip主治医._My郵便番号 = dataRiyou.歯科医_郵便番号
            .hist都道府県_主治医._Myデータ取得または設定 = dataRiyou.歯科医_都道府県
            .hist市区町村_主治医._Myデータ取得または設定 = dataRiyou.歯科医_市区町村
            .txt住所１_主治医.Text = dataRiyou.歯科医_住所
            .tel主治医._My電話番号 = dataRiyou.歯科医_TEL
            .fax主治医._My電話番号 = dataRiyou.歯科医_FAX
        End With
    End Sub

#End Region
#Region "切り替え"
    ''' <summary>
    ''' Passes the cancel flag to the shared switch check so the base class can stop the page
    ''' change.
    ''' </summary>
    Private Sub クライアントForm_btn切り替えClicking(sender As Object, ByRef isCancel As Boolean)
        カテゴリ別共通リスト_Clicking(isCancel)
    End Sub

    Private Sub クライアントForm_btn切り替えClick(sender As Object, e As EventArgs)
        ' Records the doctor view as the initial display before dispatching to the plan-sheet
        ' page.
        FCLib.PropIni.画面_居宅療養管理計画書_初期表示 = "医師"
        Run.DispatchPage(en.タブボタン_番号.居宅サービス計画, en.タブシート_番号.提供サービス計画書_療養指導, 6, False)
    End Sub

#End Region
    ''' <summary>
    ''' Re-enables the print button that the New flow disabled, once a save succeeds.
    ''' </summary>
    Public Overrides Sub bc保存成功()
        MyBase.bc保存成功()
        クライアントForm.btn印刷.Enabled = True
    End Sub

End Class
