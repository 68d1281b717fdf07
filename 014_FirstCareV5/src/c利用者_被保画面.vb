' Controls the client's insured-certificate screen. It fills the form's combos, lists the selected
' client's certificates newest first, loads a clicked row into mData and the form, and validates
' edits in IsDataOK. mData is the one record that loading, validation, saving and printing share.
' mViewList keeps the list as last built and decides, after a save or delete, which certificate is
' written back to the client's personal table. Save and delete both trigger billing recalculation
' with the period captured at load time. Agency, notification-date and care-level changes
' recompute the own-company billing checkboxes from the agency history.
Imports FCLib
Imports FcLicense
Imports FirstCareV5.c請求_保険証情報

''' <summary>
''' Fields are declared near the end of the class. mData, mViewList, the load-time dates and the
''' new-dialog flags are the state the members above share.
''' </summary>
Public Class c利用者_被保画面
    Inherits c画面_基本

    ''' <summary>
    ''' このクラスは「利用者_各種情報_被保険者証」フォームをコントロールする
    ''' </summary>
    ''' <remarks></remarks>

    Private WithEvents クライアントForm As f利用者_被保画面

    ''' <summary>
    ''' These strings must equal the stored 給付制限_区分 values. They are compared against both the
    ''' template data and the validation input.
    ''' </summary>
    Private Const 給付額減額等 As String = "給付額減額等"
    ''' <summary>
    ''' Used by show給付制限入力エラー, where a 償還払い row must have no rate but needs a dated period. The
    ''' template copy also uses it to tick the matching radio button.
    ''' </summary>
    Private Const 償還払い As String = "償還払い"
    ''' <summary>
    ''' Every comparison uses exact equality. A stored category with any other text ticks none of
    ''' the three radio buttons in the template copy. Because it is not empty, it also passes the
    ''' category-required test in show給付制限入力エラー.
    ''' </summary>
    Private Const 給付額減額等_なし As String = "なし"

#Region " コンストラクタ "
    ''' <summary>
    ''' Builds the form, wires its events and hands it to Run. It then creates mData over the base
    ''' class's control list and fills the dementia combo, so mData exists before any handler or
    ''' override reads it.
    ''' </summary>
    Sub New()
        クライアントForm = New f利用者_被保画面
        クライアントForm.btn印刷.Tag = ""
        ' The controls stay hidden until program start shows them. The print button is hidden
        ' except in debug mode.
        Me.初期処理前_コントロール非表示()
        ' Called only from here, so each form event gets its handler once per screen instance.
        AddHandler_Sub()

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        '_______________________________________________________________________
        With クライアントForm
            ' mData is created once and reused for every certificate the screen shows. Loading and
            ' CopyTo fill this same object rather than replacing it.
            Dim mControlList As List(Of cItemData) = MyBase.CreateControlList()
            mData = New cデータ_利用者_被保(mControlList, DB_TBL_NAME)

#Region "認知症区分"
            '_______________________________________________________________________
            'ComboBox1 は「認知症」
            With .ComboBox1.Items
                ' The blank item sits at index 0. The start-up and template-copy code select it to
                ' mean no dementia level, and a template with an empty value keeps that blank
                ' selection.
                .Add(New cComboData("", ""))
                .Add(New cComboData("不明", "不明"))
                .Add(New cComboData("自立", "自立"))
                .Add(New cComboData("Ⅰ", "Ⅰ"))
                .Add(New cComboData("Ⅱa", "Ⅱa"))
                .Add(New cComboData("Ⅱb", "Ⅱb"))
                .Add(New cComboData("Ⅲa", "Ⅲa"))
                .Add(New cComboData("Ⅲb", "Ⅲb"))
                .Add(New cComboData("Ⅳ", "Ⅳ"))
                .Add(New cComboData("Ｍ", "Ｍ"))
            End With
#End Region
        End With

        ' The different-insurer labels start out showing the placeholder hint rather than empty
        ' text.
        clear被保険者証_記載期間情報()

        '_______________________________________________________________________
    End Sub
#End Region

#Region "Myプログラム開始"
    ''' <summary>
    ''' Resets the screen for the currently selected client. It clears data, deselects the list and
    ''' dementia combo, enables controls only when a client is chosen, rebuilds the certificate
    ''' list, and shows the controls, the new button and the client panel. It is also called after
    ''' save and delete and when the category list picks another client, so it is the common reload
    ''' path.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        ' The base InvokeClearData is called directly. The override in this class calls back into
        ' this method, so calling the override would recurse.
        MyBase.InvokeClearData()
        クライアントForm.lst被保険者証.ListIndex = -1
        クライアントForm.ComboBox1.SelectedIndex = 0
        ' Controls are enabled only when a client is selected.
        Me.InvokeEnabledControls(mData.ItemList, ("" <> mFirstCare_共通情報.Selected利用者Key))
        ' Only the filter and key matter here. InvokeMakeList replaces the order argument with its
        ' own sort on the COALESCE columns.
        InvokeMakeList("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key, "", "", "", "[表示_有効期間_開始] Desc, [表示_有効期間_終了] Desc")

        Me.初期処理前_コントロール全表示(New Control() {クライアントForm.btn印刷})
        If FCLib.PropIni.IsDebug_被保険者証_印刷対応 Then クライアントForm.btn印刷.Visible = True

        MyBase.初期状態_コントロール全有効化(False, Nothing)

        ' The new button needs a selected client. The list's container is disabled when the client
        ' has no certificates yet.
        MyBase.SetForm新規ボタン("" <> mFirstCare_共通情報.Selected利用者Key)
        クライアントForm.lst被保険者証.Parent.Enabled =
                            クライアントForm.lst被保険者証.List.Count > 0

        ' The client panel and the shared category list are refreshed for the same client key that
        ' filters the certificate list.
        bcShow利用者パネル(mFirstCare_共通情報.Selected利用者Key)
        Notifyカテゴリ別共通リスト_Refresh()
        ' FK_利用者 is set after the clear. New records, IsDataOK's duplicate query and
        ' Set自社給付管理Visible then all see the current client.
        mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        Dim menjTooltip As String = "他支援事業者または地域包括支援センターの担当者名を入力すると" & vbCr &
                                    "利用票の担当者欄に優先で印刷されます"
        クライアントForm.hist支援事業者_担当者1._Myツールチップ = menjTooltip
        クライアントForm.hist支援事業者_担当者2._Myツールチップ = menjTooltip
        クライアントForm.hist支援事業者_担当者3._Myツールチップ = menjTooltip

        '趣旨: フォーム_Loadの中で即座に、クリアして欲しいだけ
        clear被保険者証_記載期間情報()


    End Sub

#End Region

#Region "新規作成の許可 +真偽 Is新規作成の許可あり"
    ''' -------------------------------------------------------------------------
    ''' <summary>
    ''' 新規作成の許可
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' -------------------------------------------------------------------------
    Public Overrides ReadOnly Property Is新規作成の許可あり As Boolean
        Get
            ' New is refused only when a row is selected and its loaded status contains 申請中, such
            ' as 1.新規申請中. With no selection mData holds cleared data, so the check is skipped.
            If クライアントForm.lst被保険者証.ListIndex >= 0 Then
                If InStr(mData.認定申請_状態, "申請中") > 0 Then
                    MsgBox("被保険者証が『申請中』なので「新規」ボタンはクリックできません。" & vbCr &
                           "先に被保険者証を正しい内容に変更してください。")
                    Return False
                End If
            End If
            Return True
        End Get
    End Property
#End Region


    ''' <summary>
    ''' Copy-on-new is always offered. Is新規作成時のダイアログで複写を有効にする decides whether the dialog's copy
    ''' option is enabled.
    ''' </summary>
    Public Overrides ReadOnly Property Is新規作成時の複写あり As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property Is新規作成時のダイアログで複写を有効にする As Boolean
        Get
            ' True only when a certificate row is selected, because f_Show新規作成ダイアログ passes that
            ' row to the dialog as its copy source.
            Return (クライアントForm.lst被保険者証.ListIndex >= 0)
        End Get
    End Property



    ''' <summary>
    ''' After this, クライアントForm_最小化 tests the form for Nothing before using it.
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        Me.クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function
    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    ''' <summary>
    ''' Returns False at the first rule that fails, normally after a message and after focusing the
    ''' control to fix. True means mData may be saved. The checks run from insurer and insured
    ''' number, through duplicates, status and periods, to care level, edition rules, restriction
    ''' rows, agency slots, agency service types and the regional centre. Several steps write into
    ''' mData, namely the 2099 end date, the normalised H number and default centre keys. Even a
    ''' call that fails can therefore leave mData changed.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        '_______________________________________________________________________
        With mData
            ' The end date is set to the 2099-12-31 sentinel before the date checks below. A 事業対象者
            ' without an end date therefore passes the required-date check and the month-end
            ' check, because that sentinel is a month's last day.
            If .表示_有効期間_終了 = Nothing AndAlso .要介護状態区分等 = "事業対象者" Then
                .表示_有効期間_終了 = #12/31/2099#
            End If
            ' The insurer is checked first, so the 999999 rule below only sees a chosen insurer.
            If .保険者番号 = "" Then
                PropMsg.Show(enMsgNo.No6202, MsgBoxStyle.OkOnly, "保険者")
                クライアントForm.cmb保険者.Focus()
                Return False
            End If

            ' With insurer number 999999 the certificate can only be saved while the application
            ' status still contains 中.
            If "999999" = .保険者番号 Then
                ' An empty status is left to the required-status check further down. Here only a
                ' filled status without 中 is refused, such as 4.認定済（新規） or N.その他.
                If .認定申請_状態 <> "" AndAlso .認定申請_状態.Contains("中") = False Then
                    MsgBox("証記載保険者が「(仮)保険者」のため、認定済みにはできません。" & vbCr &
                           "認定済みにする場合は被保険者証に記載された保険者を選択して" & vbCr &
                           "ください。")
                    Return False
                End If
            End If

            ' An empty number is reported separately from a number of the wrong length.
            If .被保険者番号 = "" Then
                PropMsg.Show(enMsgNo.No6201, MsgBoxStyle.OkOnly, "被保険者番号")
                クライアントForm.txt被保番号.Focus()
                Return False
            End If
            ' Length counts characters, so a full-width entry of ten characters passes this test.
            ' The H branch below narrows the text before its own check.
            If Len(.被保険者番号) <> 10 Then
                PropMsg.Show(enMsgNo.No7021, MsgBoxStyle.OkOnly, "")
                クライアントForm.txt被保番号.Focus()
                Return False
            Else
                ' A non-numeric number is either a temporary number with the dialog's prefix,
                ' compared case-insensitively, or it must be H followed by digits.
                If Not FCLib.fc.s文字関係.Is数値(.被保険者番号, True, True) Then
                    'H番や仮ID であることを認識する
                    If LCase(d被保険者証新規作成.Prefix仮被保険者番号) =
                       LCase(Mid(.被保険者番号, 1, Len(d被保険者証新規作成.Prefix仮被保険者番号))) Then
                        '仮の被保険者番号のまま
                        If .認定申請_状態 <> "" AndAlso .認定申請_状態.Contains("中") = False Then
                            MsgBox("被保険者番号が「" & .被保険者番号 & "」のため、認定済みにはできません。" & vbCr &
                                   "認定済みにする場合は被保険者証に記載された被保険者番号を設定" & vbCr &
                                   "してください。")
                            Return False
                        End If
                    Else
                        ' The number is normalised to narrow upper case before the H test, and the
                        ' normalised value is what gets saved.
                        .被保険者番号 = UCase(StrConv(.被保険者番号, VbStrConv.Narrow))
                        ' For example, an entry of ｈ１２３４５６７８９ is stored as H123456789. Only the
                        ' part after the leading H is then tested as a number.
                        If Not FCLib.fc.s文字関係.Is数値(Mid(.被保険者番号, 2), True, True) OrElse
                            "H" <> Mid(.被保険者番号, 1, 1) Then
                            PropMsg.Show(enMsgNo.No7022, MsgBoxStyle.OkOnly, "")    '●H番であることを認識したいだけのため、ダイアログ表示は変更
                            クライアントForm.txt被保番号.Focus()
                            Return False
                        End If
                    End If
                End If
            End If

            '_______________________________________________________________________
            '同じ人に「H」と「保番」を二重にならないように警告する
            With FCLib.fc.AdoObj_Seq
                ' Looks for other clients with the same insurer and insured number. The first one
                ' still in the cache is reported, and Yes continues saving.
                .GetRs_SelectAll(DB_TBL_NAME, _
                                 String.Format("[FK_利用者] <> '{0}' And [保険者番号] = '{1}' And [被保険者番号] = '{2}'", _
                                 Replace(mData.FK_利用者, "'", "''"), Replace(mData.保険者番号, "'", "''"), Replace(mData.被保険者番号, "'", "''")), "")
                Do While Not .EOF
                    ' A match whose client is missing from the cache, shown by an empty PK_Key, is
                    ' skipped without a prompt, and the loop moves on to the next row.
                    Dim qRiyosya As cCashRiyosya = mCashManager.Get利用者情報(.GetString("FK_利用者"))
                    If qRiyosya.PK_Key <> "" Then
                        If PropMsg.Show(enMsgNo.No3340, MsgBoxStyle.YesNo,
                                    qRiyosya.simei) = MsgBoxResult.No Then
                            クライアントForm.txt被保番号.Focus()
                            Return False
                        Else
                            Exit Do
                        End If
                    End If
                    .MoveNext()
                Loop
            End With
            '_______________________________________________________________________
            If .認定申請_状態 = "" Then
                ' Status is required. Its items come from bcInitCombo, and the blank first item
                ' leaves it empty.
                PropMsg.Show(enMsgNo.No6202, MsgBoxStyle.OkOnly, "申請区分")
                クライアントForm.cmb申請区分.Focus()
                Return False
            End If
            ' A temporary number is allowed only while the status contains 中 or starts with N.
            If .認定申請_状態.Contains("中") = False AndAlso
               .認定申請_状態.StartsWith("N") = False Then
                If LCase(d被保険者証新規作成.Prefix仮被保険者番号) =
                   LCase(Mid(.被保険者番号, 1, Len(d被保険者証新規作成.Prefix仮被保険者番号))) Then
                    MsgBox("仮の被保険者番号のままです。")
                    クライアントForm.txt被保番号.Focus()
                    Return False
                End If
            End If
            If mAdo.isNullDate(.表示_有効期間_開始) Then
                PropMsg.Show(enMsgNo.No6201, MsgBoxStyle.OkOnly, "認定の有効期間(開始)")
                クライアントForm.date有効期間_開始.Focus()
                Return False
            End If
            If mAdo.isNullDate(.表示_有効期間_終了) AndAlso .要介護状態区分等 <> "事業対象者" Then
                PropMsg.Show(enMsgNo.No6201, MsgBoxStyle.OkOnly, "認定の有効期間(終了)")
                クライアントForm.date有効期間_終了.Focus()
                Return False
            Else
                ' DateSerial with day 0 of the following month gives the last day of the end
                ' date's month. An end on the 15th compares against the 31st of a 31-day month and
                ' is rejected. Month 12 rolls over into January of the next year, day 0, which is
                ' still 31 December.
                Dim m月末 As Date = DateSerial(FCLib.fc.d日付関係.西暦Y_Int(.表示_有効期間_終了), FCLib.fc.d日付関係.西暦M_Int(.表示_有効期間_終了) + 1, 0)
                If m月末 <> .表示_有効期間_終了 Then
                    PropMsg.Show(enMsgNo.No3335, MsgBoxStyle.OkOnly, "")
                    クライアントForm.date有効期間_終了.Focus()
                    Return False
                End If
            End If
            ' A start equal to the end is accepted. Only a start after the end fails.
            If .表示_有効期間_開始 > .表示_有効期間_終了 Then
                PropMsg.Show(enMsgNo.No3334, MsgBoxStyle.OkOnly, "")
                クライアントForm.date有効期間_終了.Focus()
                Return False
            End If

            Dim check各種保険証_被保Only_重複正常 As Boolean = False
            Dim err期間開始 As Date = Nothing
            Dim err期間終了 As Date = Nothing

            Dim o調整後の開始日 As Date = Nothing
            Dim o調整後の終了日 As Date = Nothing
            Dim is直前の保険証更新必要 As Boolean = False
            Dim is新規追加不可 As Boolean = False
            '_______________________________________________________________________
            check各種保険証_被保Only_重複正常 =
                checkHokensyo(o調整後の開始日, o調整後の終了日, is直前の保険証更新必要, is新規追加不可,
                              err期間開始, err期間終了)
            ' A True result from checkHokensyo means an overlap. The message shows the overlapping
            ' range returned through err期間開始 and err期間終了.
            If check各種保険証_被保Only_重複正常 Then
                PropMsg.Show(enMsgNo.No3344, MsgBoxStyle.OkOnly,
                            " 重複している期間[ " & FCLib.fc.d日付関係.和暦YMD(err期間開始, False) & " ～ " & FCLib.fc.d日付関係.和暦YMD(err期間終了, False) & " ]")
                Return False
            End If

            '_______________________________________________________________________
            If FCLib.fc.Is施設系 Then
                ' Facility editions may save without any agency. Validation ends here with True,
                ' so the care-level, restriction and agency checks below are skipped entirely.
                If .支援事業者_番号1 = "" AndAlso .支援事業者_番号2 = "" AndAlso .支援事業者_番号3 = "" Then
                    Return True
                End If
            End If
            If .要介護状態区分等 = "" Then
                PropMsg.Show(enMsgNo.No6202, MsgBoxStyle.OkOnly, "要介護状態区分")
                Return False
            End If

            '_______________________________________________________________________
            Const MSG_生保単独事業対象者NG As String = "生保単独の利用者は事業対象者に設定できません。"

            With mData
                ' これでは 未入力中も対象になる
                If .被保険者番号.StartsWith("H") AndAlso .要介護状態区分等.Contains("事業対象者") Then
                    MsgBox(MSG_生保単独事業対象者NG)
                    Return False
                End If

            End With

            '_______________________________________________________________________
            '小規模多機能版の場合、事業対象者の認定を受けた利用者は、小規模多機能は利用できない
            Const MSG_事業対象NG As String = "事業対象の利用者は{0}を利用できません。"
            Const MSG_要支援NG_複型 As String = "要支援の利用者は複合型サービスは利用できません。"
            If FCLib.fc.Is小規模多機能版_認証済み Then
                If .要介護状態区分等.Contains("事業対象者") Then

                    ' The message names the nursing small-scale service when the combined-service
                    ' edition is licensed. Otherwise it names the plain small-scale service.
                    Dim msgMei As String = IIf(fc_.Is複合型サービス版_認証済み, "看護小規模多機能サービス", "小規模多機能サービス").ToString()
                    MsgBox(String.Format(MSG_事業対象NG,
                                         msgMei))

                    ' Holding Shift turns the block into a warning only.
                    If My.Computer.Keyboard.ShiftKeyDown Then
                        '警告のみ
                    Else
                        Return False
                    End If

                ' Contains(支援) matches 要支援１ and 要支援２. 事業対象者 was already taken by the branch above.
                ElseIf .要介護状態区分等.Contains("支援") Then
                    If fc_.Is複合型サービス版_認証済み Then
                        MsgBox(MSG_要支援NG_複型)
                        If My.Computer.Keyboard.ShiftKeyDown Then
                            '警告のみ
                        Else
                            Return False
                        End If
                    Else
                        ' Whether the company has an office under 69 decides whether 地域包括 is
                        ' filled from the company's 75 office and required to match it.
                        Dim is自社_小規模_存在する As Boolean = (mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(69) <> "")

                        ' In this edition a company without a 75 office cannot save any 要支援
                        ' certificate, whatever centre is chosen.
                        If mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(75) = "" Then
                            MsgBox("自社の事業所に、「75.介護予防小規模多機能」が設定されていません。")
                            Return False
                        End If

                        ' When the company has its own 69 office, an empty centre stays empty and
                        ' the required check that follows stops the save. Without a 69 office, the
                        ' 75 office key is filled in.
                        If .地域包括支援センター事業者番号 = "" Then
                            If is自社_小規模_存在する Then

                            Else
                                .地域包括支援センター事業者番号 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(75)
                            End If
                        End If

                        If .地域包括支援センター事業者番号 = "" Then
                            PropMsg.Show(enMsgNo.No6202, MsgBoxStyle.OkOnly, "地域包括支援センター")
                            Return False
                        End If
                        If is自社_小規模_存在する Then
                        Else
                            ' Without an own 69 office, the centre must be exactly the 75 office.
                            ' With one, any centre is accepted here.
                            If .地域包括支援センター事業者番号 <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(75) Then
                                '地域包括にきちんとなっているかチェック
                                MsgBox("地域包括支援センターには、自社の予防小規模多機能事業所を選択してください。")
                                Return False
                            End If
                        End If
                    End If
                End If
            End If


            ' The checks stop at the first failing row. Rows are numbered 1 to 3 in the messages.
            If show給付制限入力エラー(1, _
                                        .給付制限_内容1, .給付制限_区分1, .給付制限_給付率1, .給付制限_内容1開始日付, .給付制限_内容1終了日付) = False OrElse _
               show給付制限入力エラー(2, _
                                        .給付制限_内容2, .給付制限_区分2, .給付制限_給付率2, .給付制限_内容2開始日付, .給付制限_内容2終了日付) = False OrElse _
               show給付制限入力エラー(3, _
                                        .給付制限_内容3, .給付制限_区分3, .給付制限_給付率3, .給付制限_内容3開始日付, .給付制限_内容3終了日付) = False Then
                Return False
            End If

            '_______________________________________________________________________
            If show給付制限率と本人負担率の不整合エラー( _
                                                   .給付制限_給付内容1, .給付制限_区分1, .給付制限_給付率1, .給付制限_内容1開始日付, .給付制限_内容1終了日付, _
                                                   .給付制限_給付内容2, .給付制限_区分2, .給付制限_給付率2, .給付制限_内容2開始日付, .給付制限_内容2終了日付, _
                                                   .給付制限_給付内容3, .給付制限_区分3, .給付制限_給付率3, .給付制限_内容3開始日付, .給付制限_内容3終了日付) = False OrElse _
               show給付制限率と本人負担率の不整合エラー( _
                                                   .給付制限_給付内容2, .給付制限_区分2, .給付制限_給付率2, .給付制限_内容2開始日付, .給付制限_内容2終了日付, _
                                                   .給付制限_給付内容1, .給付制限_区分1, .給付制限_給付率1, .給付制限_内容1開始日付, .給付制限_内容1終了日付, _
                                                   .給付制限_給付内容3, .給付制限_区分3, .給付制限_給付率3, .給付制限_内容3開始日付, .給付制限_内容3終了日付) = False OrElse _
               show給付制限率と本人負担率の不整合エラー( _
                                                   .給付制限_給付内容3, .給付制限_区分3, .給付制限_給付率3, .給付制限_内容3開始日付, .給付制限_内容3終了日付, _
                                                   .給付制限_給付内容1, .給付制限_区分1, .給付制限_給付率1, .給付制限_内容1開始日付, .給付制限_内容1終了日付, _
                                                   .給付制限_給付内容2, .給付制限_区分2, .給付制限_給付率2, .給付制限_内容2開始日付, .給付制限_内容2終了日付) = False Then
                ' Each row takes the first position in turn and is compared with the other two.
                ' Every 60% or 70% restriction is therefore checked against both other rows, and a
                ' No answer to any prompt stops the save.
                Return False
            End If
            '_______________________________________________________________________
            If show本人負担率異なる重複エラー( _
                                                   .給付制限_給付内容1, .給付制限_区分1, .給付制限_給付率1, .給付制限_内容1開始日付, .給付制限_内容1終了日付, _
                                                   .給付制限_給付内容2, .給付制限_区分2, .給付制限_給付率2, .給付制限_内容2開始日付, .給付制限_内容2終了日付) = False OrElse _
                show本人負担率異なる重複エラー( _
                                                   .給付制限_給付内容1, .給付制限_区分1, .給付制限_給付率1, .給付制限_内容1開始日付, .給付制限_内容1終了日付, _
                                                   .給付制限_給付内容3, .給付制限_区分3, .給付制限_給付率3, .給付制限_内容3開始日付, .給付制限_内容3終了日付) = False OrElse _
                show本人負担率異なる重複エラー( _
                                                   .給付制限_給付内容2, .給付制限_区分2, .給付制限_給付率2, .給付制限_内容2開始日付, .給付制限_内容2終了日付, _
                                                   .給付制限_給付内容3, .給付制限_区分3, .給付制限_給付率3, .給付制限_内容3開始日付, .給付制限_内容3終了日付) = False Then
                ' The pairs 1-2, 1-3 and 2-3 cover each pair of rows once. The prompt appears only
                ' for overlapping 本人負担 rows whose rates differ.
                Return False
            End If
            '_______________________________________________________________________
            If show給付制限と本人負担の入力順エラー( _
                                                   .給付制限_給付内容1, .給付制限_区分1, .給付制限_内容1開始日付, .給付制限_内容1終了日付, _
                                                   .給付制限_給付内容2, .給付制限_区分2, .給付制限_内容2開始日付, .給付制限_内容2終了日付) = False OrElse _
               show給付制限と本人負担の入力順エラー( _
                                                   .給付制限_給付内容1, .給付制限_区分1, .給付制限_内容1開始日付, .給付制限_内容1終了日付, _
                                                   .給付制限_給付内容3, .給付制限_区分3, .給付制限_内容3開始日付, .給付制限_内容3終了日付) = False OrElse _
               show給付制限と本人負担の入力順エラー( _
                                                   .給付制限_給付内容2, .給付制限_区分2, .給付制限_内容2開始日付, .給付制限_内容2終了日付, _
                                                   .給付制限_給付内容3, .給付制限_区分3, .給付制限_内容3開始日付, .給付制限_内容3終了日付) = False Then
                ' Each pair is passed with the lower slot first, because the rule is about which
                ' row sits above the other on screen.
                Return False
            End If
            '_______________________________________________________________________

            If .支援事業者_番号1 = "" Then
                ' Slot 1 and its notification date are required for every non-facility save. They
                ' are also required for facility saves that fill any slot.
                PropMsg.Show(enMsgNo.No6202, MsgBoxStyle.OkOnly, "居宅介護支援事業者番号")
                クライアントForm.cmb支援事業者1.Focus()
                Return False
            End If
            If mAdo.isNullDate(.支援事業者_名称1_届出年月日) Then
                PropMsg.Show(enMsgNo.No6201, MsgBoxStyle.OkOnly, "居宅介護支援事業者の届出年月日")
                クライアントForm.date支援事業者_届出年月日1.Focus()
                Return False
            End If

            If .支援事業者_番号2 <> "" Then
                '----------------------------------------------------------------------------------------
                ' 2番目の事業所の届出年月日が入力されていないとエラー
                '----------------------------------------------------------------------------------------
                If mAdo.isNullDate(.支援事業者_名称2_届出年月日) Then
                    PropMsg.Show(enMsgNo.No6201, MsgBoxStyle.OkOnly, "2番目の居宅介護支援事業者の届出年月日")
                    クライアントForm.date支援事業者_届出年月日2.Focus()
                    Return False
                End If
            End If

            If .支援事業者_番号3 <> "" Then
                '----------------------------------------------------------------------------------------
                ' 3番目の事業所の届出年月日が入力されていないとエラー
                '----------------------------------------------------------------------------------------
                If mAdo.isNullDate(.支援事業者_名称3_届出年月日) Then
                    PropMsg.Show(enMsgNo.No6201, MsgBoxStyle.OkOnly, "3番目の居宅介護支援事業者の届出年月日")
                    クライアントForm.date支援事業者_届出年月日3.Focus()
                    Return False
                End If
            End If

            ' Checks in the reverse direction: a notification date without an agency number is
            ' rejected for slots 3 and 2.
            If mAdo.isNullDate(.支援事業者_名称3_届出年月日) = False AndAlso .支援事業者_番号3 = "" Then
                PropMsg.Show(enMsgNo.No6202, MsgBoxStyle.OkOnly, "3番目の居宅介護支援事業者番号")
                クライアントForm.cmb支援事業者3.Focus()
                Return False
            End If
            If mAdo.isNullDate(.支援事業者_名称2_届出年月日) = False AndAlso .支援事業者_番号2 = "" Then
                PropMsg.Show(enMsgNo.No6202, MsgBoxStyle.OkOnly, "2番目の居宅介護支援事業者番号")
                クライアントForm.cmb支援事業者2.Focus()
                Return False
            End If

            '3番目の事業所が入っているとき、2番目の事業所も必須
            If mAdo.isNullDate(.支援事業者_名称3_届出年月日) = False AndAlso
               mAdo.isNullDate(.支援事業者_名称2_届出年月日) Then
                PropMsg.Show(enMsgNo.No6201, MsgBoxStyle.OkOnly, "2番目の居宅介護支援事業者の届出年月日")
                クライアントForm.date支援事業者_届出年月日2.Focus()
                Return False
            End If

            ' Notification dates must rise strictly from slot 1 to slot 3.
            If mAdo.isNullDate(.支援事業者_名称2_届出年月日) = False AndAlso
               .支援事業者_名称2_届出年月日 <= .支援事業者_名称1_届出年月日 Then
                ' Equal dates are rejected as well. Two agencies therefore never share a
                ' notification date, which matters because Set自社給付管理Visible keys its history by
                ' that date.
                PropMsg.Show(enMsgNo.No3343, MsgBoxStyle.OkOnly, "")
                クライアントForm.date支援事業者_届出年月日2.Focus()
                Return False
            End If

            If mAdo.isNullDate(.支援事業者_名称3_届出年月日) = False AndAlso
               .支援事業者_名称3_届出年月日 <= .支援事業者_名称2_届出年月日 Then
                PropMsg.Show(enMsgNo.No3343, MsgBoxStyle.OkOnly, "")
                クライアントForm.date支援事業者_届出年月日3.Focus()
                Return False
            End If

            '_______________________________________________________________________
            Dim s種類 As String = "43"
            ' s種類 starts at 43 and is switched to 46 or AF from the care level further down. The
            ' two PK keys are ByRef outputs of the lookups and are reused along the whole chain.
            Dim s事業者情報_PK_Key As String = ""
            Dim s事業者基本情報_PK_Key As String = ""

            ' The lookup uses the last filled agency slot. Each number is tried as 46, then 43,
            ' then AF.
            If m認証.Is包括支援版 Then
                ' The lookups start from slot 3. When slot 3 is empty, the slot-2 lookups run and
                ' overwrite the keys. Likewise, slot 1 is looked up when slot 2 is also empty.
                mCashManager.Get_サービス事業所情報_JigyosyoNo(46, .支援事業者_番号3, s事業者情報_PK_Key, s事業者基本情報_PK_Key, False, "", "", True)
                If s事業者情報_PK_Key = "" Then
                    mCashManager.Get_サービス事業所情報_JigyosyoNo(43, .支援事業者_番号3, s事業者情報_PK_Key, s事業者基本情報_PK_Key, False, "", "", True)
                End If

                If s事業者情報_PK_Key = "" Then
                    'サービス種類が「要支援者は包括」になっていたらやり直す
                    mCashManager.Get_サービス事業所情報_JigyosyoNo("AF", .支援事業者_番号3, s事業者情報_PK_Key, s事業者基本情報_PK_Key, False, "", "", True)
                End If

                If .支援事業者_番号3 = "" Then
                    mCashManager.Get_サービス事業所情報_JigyosyoNo(46, .支援事業者_番号2, s事業者情報_PK_Key, s事業者基本情報_PK_Key, False, "", "", True)
                    If s事業者情報_PK_Key = "" Then
                        mCashManager.Get_サービス事業所情報_JigyosyoNo(43, .支援事業者_番号2, s事業者情報_PK_Key, s事業者基本情報_PK_Key, False, "", "", True)
                    End If

                    If s事業者情報_PK_Key = "" Then
                        'サービス種類が「要支援者は包括」になっていたらやり直す
                        mCashManager.Get_サービス事業所情報_JigyosyoNo("AF", .支援事業者_番号2, s事業者情報_PK_Key, s事業者基本情報_PK_Key, False, "", "", True)
                    End If
                    If .支援事業者_番号2 = "" Then
                        mCashManager.Get_サービス事業所情報_JigyosyoNo(46, .支援事業者_番号1, s事業者情報_PK_Key, s事業者基本情報_PK_Key, False, "", "", True)
                        If s事業者情報_PK_Key = "" Then
                            mCashManager.Get_サービス事業所情報_JigyosyoNo(43, .支援事業者_番号1, s事業者情報_PK_Key, s事業者基本情報_PK_Key, False, "", "", True)
                        End If

                        If s事業者情報_PK_Key = "" Then
                            'サービス種類が「要支援者は包括」になっていたらやり直す
                            mCashManager.Get_サービス事業所情報_JigyosyoNo("AF", .支援事業者_番号1, s事業者情報_PK_Key, s事業者基本情報_PK_Key, False, "", "", True)
                        End If

                    End If
                End If

                '結果として、PK_Key が得られる。

                If mCashManager.Get_サービス事業所情報_PK_Key(s事業者情報_PK_Key).TantoService(43) Then
                Else
                    With mCashManager.Get_サービス事業所情報_PK_Key(s事業者情報_PK_Key)
                        ' If the office handles neither 43 nor the levels 要支援 or 事業対象者, the
                        ' certificate is rejected. A 46 or AF office is only valid for those
                        ' levels.
                        If mData.要介護状態区分等.Contains("要支援") OrElse
                           mData.要介護状態区分等.Contains("事業対象者") Then
                            '------------------------------------------------------------------------
                            ' 要支援者の場合、居宅介護支援では地域包括で指定エラー
                            '------------------------------------------------------------------------
                        Else
                            If mCashManager.Get_サービス事業所情報_PK_Key(s事業者情報_PK_Key).TantoService(46) Then
                                MsgBox("委託先の予防居宅介護支援事業所を指定している時は、" & vbCr &
                                       "要介護状態区分は「要支援」または「事業対象者」です。")
                            ElseIf mCashManager.Get_サービス事業所情報_PK_Key(s事業者情報_PK_Key).TantoService("AF") Then
                                MsgBox("委託先の介護予防ケアマネジメント事業所を指定している時は、" & vbCr &
                                       "要介護状態区分は「要支援」または「事業対象者」です。")
                            End If
                            ' For any level other than 要支援 and 事業対象者, an office without 43 ends
                            ' validation here, even when neither message above was shown.
                            Return False
                        End If
                    End With

                End If

            End If
            '_______________________________________________________________________
            ' 要介護状態区分によって、要支援の時は 介護予防支援・事業対象者のとき総合介護予防になっているか？
            If .要介護状態区分等.Contains("要支援") Then
                ' s種類 sets the service type each agency number is looked up under next: 43 for 要介護
                ' levels, 46 for 要支援, and AF for 事業対象者.
                s種類 = "46"
                '．．．．．．．．．．．．．．．．．．．．．．．．．．．．．．．．．．．．．．．
            ElseIf .要介護状態区分等.Contains("事業対象者") Then
                s種類 = "AF"
            End If

            ' Each lookup falls back to 73 and then 75, so a small-scale office also counts as a
            ' valid agency for any level.
            mCashManager.Get_サービス事業所情報_JigyosyoNo(s種類, .支援事業者_番号3, s事業者情報_PK_Key, s事業者基本情報_PK_Key, False, "", "", True)
            If s事業者情報_PK_Key = "" Then
                mCashManager.Get_サービス事業所情報_JigyosyoNo("73", .支援事業者_番号3, s事業者情報_PK_Key, s事業者基本情報_PK_Key, False, "", "", True)
                If s事業者情報_PK_Key = "" Then
                    mCashManager.Get_サービス事業所情報_JigyosyoNo("75", .支援事業者_番号3, s事業者情報_PK_Key, s事業者基本情報_PK_Key, False, "", "", True)
                End If
            End If
            ' The office found for slot 3 is kept only when slot 3 is filled. Otherwise the branch
            ' below replaces it.
            Dim o事業所 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(s事業者情報_PK_Key)
            ' Slot 2 is used only when it has both a number and a notification date. Otherwise
            ' slot 1 decides.
            If .支援事業者_番号3 = "" Then

                If mAdo.isNullDate(.支援事業者_名称2_届出年月日) = False AndAlso .支援事業者_番号2 <> "" Then
                    mCashManager.Get_サービス事業所情報_JigyosyoNo(s種類, .支援事業者_番号2, s事業者情報_PK_Key, s事業者基本情報_PK_Key, False, "", "", True)
                    If s事業者情報_PK_Key = "" Then
                        mCashManager.Get_サービス事業所情報_JigyosyoNo("73", .支援事業者_番号2, s事業者情報_PK_Key, s事業者基本情報_PK_Key, False, "", "", True)
                        If s事業者情報_PK_Key = "" Then
                            mCashManager.Get_サービス事業所情報_JigyosyoNo("75", .支援事業者_番号2, s事業者情報_PK_Key, s事業者基本情報_PK_Key, False, "", "", True)
                        End If
                    End If
                    o事業所 = mCashManager.Get_サービス事業所情報_PK_Key(s事業者情報_PK_Key)
                Else
                    mCashManager.Get_サービス事業所情報_JigyosyoNo(s種類, .支援事業者_番号1, s事業者情報_PK_Key, s事業者基本情報_PK_Key, False, "", "", True)
                    If s事業者情報_PK_Key = "" Then
                        mCashManager.Get_サービス事業所情報_JigyosyoNo("73", .支援事業者_番号1, s事業者情報_PK_Key, s事業者基本情報_PK_Key, False, "", "", True)
                        If s事業者情報_PK_Key = "" Then
                            mCashManager.Get_サービス事業所情報_JigyosyoNo("75", .支援事業者_番号1, s事業者情報_PK_Key, s事業者基本情報_PK_Key, False, "", "", True)
                        End If
                    End If
                    o事業所 = mCashManager.Get_サービス事業所情報_PK_Key(s事業者情報_PK_Key)
                End If
            End If

            ' s種類 is always one of 43, 46 or AF, so a miss for the chosen slot always ends
            ' validation in one of the three branches below.
            If o事業所.PK_サービス事業者 = "" Then
                '居宅支援事業所がみつからない
                If "43" = s種類 Then
                    MsgBox(String.Format("{0}の利用者に居宅介護支援事業所が指定されていません。", .要介護状態区分等))
                    Return False
                End If
                If "46" = s種類 Then
                    MsgBox(String.Format("{0}の利用者に介護予防支援事業所が指定されていません。", .要介護状態区分等))
                    Return False
                End If
                If "AF" = s種類 Then
                    MsgBox("事業対象者に介護予防ケアマネジメント事業所が指定されていません。")
                    Return False
                End If
            End If

            '_______________________________________________________________________
            If .要介護状態区分等.Contains("要支援") AndAlso
            .地域包括支援センター事業者番号 = "" Then
                ' Small-scale editions fill a missing 地域包括 with the company's own 46 or AF office
                ' instead of asking for one.
                If FCLib.fc.Is小規模多機能版_認証済み Then
                    If mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(46) = "" Then
                        MsgBox("自社の事業所情報に、「46.介護予防居宅介護支援」が指定されていません")
                        Return False
                    End If
                    ' The value stored is an office key taken from the company's own office list,
                    ' the same kind of key the 包括 combo items carry.
                    .地域包括支援センター事業者番号 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(46)

                Else
                    PropMsg.Show(enMsgNo.No6202, MsgBoxStyle.OkOnly, "地域包括支援センター")
                    クライアントForm.cmb包括支援センター.Focus()
                    Return False
                End If

            ElseIf .要介護状態区分等.Contains("事業対象者") AndAlso
                    .地域包括支援センター事業者番号 = "" Then
                If FCLib.fc.Is小規模多機能版_認証済み Then
                    'サービス種類別自社事業所情報で保持している
                    If mCashManager.get_認証適用後のサービス種類別自社FK_事業所List("AF") = "" Then
                        MsgBox("自社の事業所情報に、「AF.介護予防ケアマネジメント」が指定されていません")
                        Return False
                    End If
                    .地域包括支援センター事業者番号 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List("AF")

                Else
                    PropMsg.Show(enMsgNo.No6202, MsgBoxStyle.OkOnly, "地域包括支援センター")
                    クライアントForm.cmb包括支援センター.Focus()
                    Return False
                End If
            End If

            ' 地域包括支援センター事業者番号 holds an office PK, the value of the 包括 combo items, so it is looked
            ' up by PK. The agency combos hold office numbers instead.
            If mData.地域包括支援センター事業者番号 <> "" Then
                ' From here o事業所 holds the regional centre, not the agency.
                If .要介護状態区分等.Contains("要支援") Then
                    '要支援の時
                    o事業所 = mCashManager.Get_サービス事業所情報_PK_Key(mData.地域包括支援センター事業者番号)
                    If o事業所.PK_サービス事業者 = "" Then
                        MsgBox("地域包括情報の「包括支援センター」事業所が削除されています。(事業所Key " & mData.地域包括支援センター事業者番号 & ") 地域包括情報を再指定してください。")
                        Return False
                    End If

                    ' The highest filled slot is used. For example, with slots 1 and 2 filled,
                    ' slot 2 is used. This relies on the earlier rule that slots fill from 1
                    ' upward.
                    Dim sJigyosyoNo As String = .支援事業者_番号1
                    If .支援事業者_番号2 <> "" Then
                        sJigyosyoNo = .支援事業者_番号2
                        If .支援事業者_番号3 <> "" Then
                            sJigyosyoNo = .支援事業者_番号3
                        End If
                    End If
                    ' Only 46 is accepted here, without the 73 and 75 fallback used above. A 要支援
                    ' client with a centre set therefore needs its latest agency registered under
                    ' 46.
                    mCashManager.Get_サービス事業所情報_JigyosyoNo(46, sJigyosyoNo, s事業者情報_PK_Key, s事業者基本情報_PK_Key, False, "", "", True)
                    If s事業者情報_PK_Key = "" Then
                        MsgBox("介護予防の利用者においては、居宅介護支援事業者は、事業所情報にて" & vbCr &
                            "「46.介護予防支援」サービスが指定されている必要があります")
                        Return False
                    End If
                ElseIf .要介護状態区分等.Contains("事業対象者") Then
                    '事業対象者の時
                    o事業所 = mCashManager.Get_サービス事業所情報_PK_Key(mData.地域包括支援センター事業者番号)
                    If o事業所.PK_サービス事業者 = "" Then
                        MsgBox("地域包括情報の「包括支援センター」事業所が削除されています。(事業所Key " & mData.地域包括支援センター事業者番号 & ") 地域包括情報を再指定してください。")
                        Return False
                    End If

                    Dim sJigyosyoNo As String = .支援事業者_番号1
                    If .支援事業者_番号2 <> "" Then
                        sJigyosyoNo = .支援事業者_番号2
                        If .支援事業者_番号3 <> "" Then
                            sJigyosyoNo = .支援事業者_番号3
                        End If
                    End If
                    mCashManager.Get_サービス事業所情報_JigyosyoNo("AF", sJigyosyoNo, s事業者情報_PK_Key, s事業者基本情報_PK_Key, False, "", "", True)
                    If s事業者情報_PK_Key = "" Then
                        MsgBox("総合事業の利用者においては、居宅介護支援事業者は、事業所情報にて" & vbCr &
                            "「AF.介護予防ケアマネジメント」サービスが指定されている必要があります")
                        Return False
                    End If
                End If
            End If

            '要支援でないのに、地域包括が設定されたままになっている
            If mData.地域包括支援センター事業者番号 <> "" AndAlso
               .要介護状態区分等.Contains("要支援") = False AndAlso
               .要介護状態区分等.Contains("事業対象者") = False Then
                ' Reached when a 要介護 level still has a centre, for example one chosen before the
                ' level changed. The care-level handler normally resets the centre combo to blank.
                PropMsg.Show(enMsgNo.No7323, MsgBoxStyle.OkOnly, .要介護状態区分等)
                Return False
            End If

            ' Every rule passed. mData may now hold values filled in above, such as a default
            ' centre key or the normalised insured number.
            Return True
        End With
        '_______________________________________________________________________

    End Function

    ''' <summary>
    ''' Runs the base change handling first. The own-company billing checkboxes are recomputed only
    ''' when the sender is one of the six agency and date controls. The date entries are listed by
    ''' their inner TextBox1, since that is the control compared with sender.
    ''' </summary>
    Public Overrides Sub Event_値変更(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Event_値変更(sender, e)
        With クライアントForm
            Dim m支援事業者Controls As Control() = New Control() _
                                   {.cmb支援事業者1,
                                    .date支援事業者_届出年月日1.TextBox1,
                                    .cmb支援事業者2,
                                    .date支援事業者_届出年月日2.TextBox1,
                                    .cmb支援事業者3,
                                    .date支援事業者_届出年月日3.TextBox1}
            ' Only agency and notification-date edits affect the own-company billing checkboxes.
            If m支援事業者Controls.Contains(TryCast(sender, Control)) Then
                Set自社給付管理Visible()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Resets the two flags first. Returns False when the client is not in the cache or when either
    ''' displayed period date is empty. The ByRef dates carry the adjusted period and the overlap
    ''' range back to IsDataOK and InvokeScreen2Data.
    ''' </summary>
    Private Function checkHokensyo(ByRef o調整後の認定_開始日 As Date, _
                                 ByRef o調整後の認定_終了日 As Date, _
                                 ByRef is直前の保険証更新必要 As Boolean, _
                                 ByRef is新規追加不可 As Boolean, _
                                 ByRef oErr開始日 As Date, _
                                 ByRef oErr終了日 As Date
                                ) As Boolean
        Dim flg重複期間有り As Boolean = False
        is直前の保険証更新必要 = False
        is新規追加不可 = False

        Dim qRiyosya As cCashRiyosya = mCashManager.Get利用者情報(mData.FK_利用者)
        FCLib.fc._Assert(qRiyosya.PK_Key <> "", "FK_利用者が未指定")
        If qRiyosya.PK_Key = "" Then
            Return False
        End If

        '_______________________________________________________________________
        With mData
            If .表示_有効期間_開始 = Nothing Then Return False
            If .表示_有効期間_終了 = Nothing Then Return False
        End With

        '_______________________________________________________________________
        Return flg重複期間有り
    End Function

    ''' <summary>
    ''' A level other than 要支援 or 事業対象者 clears the regional centre. The own-company billing
    ''' checkboxes depend on the level, so they are recomputed.
    ''' </summary>
    Private Sub クライアントForm_要介護度SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '要介護状態区分等.SelectedIndexChanged は onclickでは検出しない
        If CType(sender, ComboBox).SelectedItem Is Nothing Then Exit Sub
        ' Resetting the centre for 要介護 levels keeps IsDataOK's rule that only 要支援 and 事業対象者 may
        ' carry one.
        Dim item As cComboData = CType(CType(sender, ComboBox).SelectedItem, cComboData)
        If InStr(item.内部キー, "要支援") = 0 AndAlso InStr(item.内部キー, "事業対象者") = 0 Then
            クライアントForm.cmb包括支援センター.SelectedIndex = 0
        End If
        Set自社給付管理Visible()
    End Sub
    Private Sub クライアントForm_申請区分警告表示(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The status combo changes during loading too. Both IsData2Screen処理中 and the disabled
        ' state set by the list-click handler keep the warning from appearing then.
        If IsData2Screen処理中 Then Exit Sub
        With CType(sender, Control)
            If .Visible Then
                If .Enabled Then
                    ' Holding Shift while changing the status suppresses the reminder.
                    If My.Computer.Keyboard.ShiftKeyDown = False Then
                        MsgBox("申請区分の設定内容の変更に伴い、特に次の内容が正しいことを確認してください。" & vbCr & vbCr &
                               "　　　　・被保険者証番号" & vbCr &
                               "　　　　・被保険者証の有効期間" & vbCr &
                               "　　　　・要介護状態区分等" & vbCr &
                               "　　　　・認知症自立度")
                    End If
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' VisibleChanged shows the shared category list along with the form and hides it when the form
    ''' is hidden.
    ''' </summary>
    Private Sub クライアントForm_最小化(ByVal sender As Object, ByVal e As System.EventArgs)
        If クライアントForm Is Nothing Then Exit Sub
        If クライアントForm.Visible Then
            Me.カテゴリ別共通リスト_通常表示()
        Else
            Me.カテゴリ別共通リスト_非表示()
        End If
    End Sub
    Private mIs画面切替え直前 As Boolean = False
    ''' <summary>
    ''' mIs画面切替え直前 is True only while the base class runs its leave prompt. bc保存成功 reads it to know
    ''' that a save triggered there should not reload this screen.
    ''' </summary>
    Private Sub クライアントForm_My保険証リストClicking(ByVal sender As MyButton, ByRef isCancel As Boolean, ByRef obj As cComboData)
        With クライアントForm
            mIs画面切替え直前 = True
            MyBase.カテゴリ別共通リスト_Clicking(isCancel)
            mIs画面切替え直前 = False
            ' Leaving without saving restores the row from the list copy and redraws its line.
            If mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.保存せずに他画面へ Then
                If .lst被保険者証.ListIndex >= 0 Then
                    ' CopyTo from the list copy undoes unsaved edits in mData, so mData and the
                    ' redrawn list line both match the stored row again.
                    cデータ_基本.CopyTo(mData, mViewList(.lst被保険者証.ListIndex))
                    .lst被保険者証.List(.lst被保険者証.ListIndex) = editLine(mData)
                End If
            End If
            .lst被保険者証.Refresh()
        End With
    End Sub

    ''' <summary>
    ''' The status combo is disabled while loading so 申請区分警告表示, which only warns for enabled
    ''' controls, does not pop up.
    ''' </summary>
    Private Sub クライアントForm_My保険証リストClick(ByVal Index As Integer, ByRef obj As cComboData)
        If IsData2Screen処理中 Then Exit Sub
        With クライアントForm
            .cmb申請区分.Enabled = False
            ' The row is loaded by 更新キー, which editLine stores as the clicked item's internal key.
            InvokeLoadData("[更新キー] = '{0}'", obj.内部キー, "", "", "", "")
            ' The 2099-12-31 sentinel written for 事業対象者 is removed on display so the end date
            ' field shows empty. IsDataOK writes it back on save.
            If mData.表示_有効期間_終了 = #12/31/2099# AndAlso mData.要介護状態区分等 = "事業対象者" Then
                mData.表示_有効期間_終了 = Nothing
            End If
            If mData.保険者番号が異なるときの_認定の有効期間_終了日 = #12/31/2099# AndAlso mData.要介護状態区分等 = "事業対象者" Then
                mData.保険者番号が異なるときの_認定の有効期間_終了日 = Nothing
            End If

            InvokeData2Screen()
            ' When both different-insurer dates are empty, the placeholder hint is shown.
            ' Otherwise each label shows its date or stays blank, with the separator in between.
            If mAdo.isNullDate(mData.保険者番号が異なるときの_認定の有効期間_開始日) AndAlso
                mAdo.isNullDate(mData.保険者番号が異なるときの_認定の有効期間_終了日) Then
                clear被保険者証_記載期間情報()
            Else
                .lbl表示期間_開始.Text = IIf(mAdo.isNullDate(mData.保険者番号が異なるときの_認定の有効期間_開始日), "",
                                        FCLib.fc.d日付関係.和暦YMD(mData.保険者番号が異なるときの_認定の有効期間_開始日, False))
                .lbl表示期間_から.Text = "～"
                .lbl表示期間_終了.Text = IIf(mAdo.isNullDate(mData.保険者番号が異なるときの_認定の有効期間_終了日), "",
                                            FCLib.fc.d日付関係.和暦YMD(mData.保険者番号が異なるときの_認定の有効期間_終了日, False))
            End If

            ' Filling the screen and re-selecting the rate combos would mark the record as
            ' changed, so IsUpdate is restored afterwards.
            Dim flgBkIsUpdate As Boolean = IsUpdate

            ' Two items in the rate combo, 本人負担3割 and 給付制限70%, both carry the internal key 70, so
            ' binding alone cannot tell them apart. The index is chosen from the saved text. Empty
            ' text or text containing 給付制限 selects the restriction item; anything else selects
            ' 本人負担3割.
            If mData.給付制限_給付率1 = 70 Then
                If String.IsNullOrEmpty(mData.給付制限_給付内容1) OrElse
                InStr(mData.給付制限_給付内容1, "給付制限") > 0 Then
                    .cmb給付制限給付率1.SelectedIndex = CInt(en給付制限_内容.給付制限7割)
                Else
                    .cmb給付制限給付率1.SelectedIndex = CInt(en給付制限_内容.本人負担3割)
                End If
            End If
            If mData.給付制限_給付率2 = 70 Then
                If String.IsNullOrEmpty(mData.給付制限_給付内容2) OrElse
                InStr(mData.給付制限_給付内容2, "給付制限") > 0 Then
                    .cmb給付制限給付率2.SelectedIndex = CInt(en給付制限_内容.給付制限7割)
                Else
                    .cmb給付制限給付率2.SelectedIndex = CInt(en給付制限_内容.本人負担3割)
                End If
            End If
            If mData.給付制限_給付率3 = 70 Then
                If String.IsNullOrEmpty(mData.給付制限_給付内容3) OrElse
                InStr(mData.給付制限_給付内容3, "給付制限") > 0 Then
                    .cmb給付制限給付率3.SelectedIndex = CInt(en給付制限_内容.給付制限7割)
                Else
                    .cmb給付制限給付率3.SelectedIndex = CInt(en給付制限_内容.本人負担3割)
                End If
            End If

            Set自社給付管理Visible()

            IsUpdate = flgBkIsUpdate

            ' The status combo is re-enabled only after every value is set, so the warning handler
            ' sees a disabled control throughout loading.
            .cmb申請区分.Enabled = True
            MyBase.初期状態_コントロール全有効化(True, Nothing)
        End With
    End Sub

    ''' <summary>
    ''' Runs the base transfer, then puts the four fixed restriction texts at the top of each
    ''' content combo's history. 新規作成のデータ複写後の処理 repeats this step and saves and restores the texts
    ''' around it.
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()


        '▼▼給付制限等▼▼
        Dim colCmbs As New List(Of MyHistoryCombo)
        colCmbs.AddRange({クライアントForm.cmb給付制限_内容1,
                      クライアントForm.cmb給付制限_内容2,
                      クライアントForm.cmb給付制限_内容3})

        For Each cmb As MyHistoryCombo In colCmbs
            cmb._Myヒストリデータの追加_先頭固定("負担割合　2割",
                                              "負担割合　3割",
                                              "給付制限",
                                              "給付額減額")

        Next
        '▲▲給付制限等▲▲
    End Sub

    ''' <summary>
    ''' Prepares the form for a new certificate after the copy. It deselects the list and clears the
    ''' period, level and status. It keeps only the agency rows still relevant at the old start
    ''' date. When the dialog chose to copy, it fills fields from the template, then merges and
    ''' sorts the three restriction rows on screen.
    ''' </summary>
    Public Overrides Sub 新規作成のデータ複写後の処理()
        With クライアントForm
            .lst被保険者証.ListIndex = -1
            ' The status combo is disabled while its selection is cleared, so the status warning
            ' does not fire.
            With .cmb申請区分
                .Enabled = False
                .SelectedIndex = -1
                .Enabled = True
            End With
            ' The old start date is saved before it is cleared, because the agency filter below
            ' compares notification dates with it.
            Dim bk有効期間_開始 As Date = .date有効期間_開始._My日付
            .date有効期間_開始._My日付 = Nothing
            .date有効期間_終了._My日付 = Nothing
            .cmb要介護度.SelectedIndex = -1
            .MyDate2._My日付 = Nothing
            .MyDate1._My日付 = Nothing
            .ComboBox1.SelectedIndex = 0

            Dim m居宅 As New List(Of cComboData)
            Dim m支援番号 As New List(Of String)
            Dim m届出年月日 As New List(Of Date)
            Dim m居宅支援事業者List As ComboBox() = New ComboBox() _
                                   {.cmb支援事業者1,
                                    .cmb支援事業者2,
                                    .cmb支援事業者3}
            Dim m支援事業者_担当者 As MyHistoryCombo() _
                                   = New MyHistoryCombo() _
                                     {.hist支援事業者_担当者1,
                                     .hist支援事業者_担当者2,
                                     .hist支援事業者_担当者3}
            Dim m支援事業者_届出年月日 As MyDate() = New MyDate() {.date支援事業者_届出年月日1,
                                                                    .date支援事業者_届出年月日2,
                                                                    .date支援事業者_届出年月日3}

            Dim m前回届出年月日 As Date = Nothing
            ' Walks the agency rows from the last to the first, so the latest row is always kept
            ' first. Kept rows are inserted at index 0 to keep their original order, then
            ' compacted into slots 1, 2, 3 below.
            For ii As Integer = m居宅支援事業者List.Length - 1 To 0 Step -1

                ' Rows without an agency or without a notification date are dropped.
                If m居宅支援事業者List(ii).SelectedItem IsNot Nothing AndAlso
                   Not mAdo.isNullDate(m支援事業者_届出年月日(ii)._My日付) Then

                    ' Any row notified on or after the old start date is kept. A row notified
                    ' earlier is skipped if it is older than the latest pre-start row already
                    ' kept, so only the agency in force at the old start carries over.
                    If m居宅.Count = 0 OrElse
                       (Not mAdo.isNullDate(m支援事業者_届出年月日(ii)._My日付) AndAlso
                      bk有効期間_開始 <= m支援事業者_届出年月日(ii)._My日付) Then
                        '「複写して新規作成」を選択したが、有効期間が変わらずに事業所変更だけのとき
                        'このときを「続けて新規作成」と呼ぶ
                    Else
                        If mAdo.isNullDate(m支援事業者_届出年月日(ii)._My日付) OrElse
                            (m前回届出年月日 > m支援事業者_届出年月日(ii)._My日付) Then
                            Continue For
                        End If
                    End If
                    ' Only rows notified before the old start move the marker, and later
                    ' iterations skip pre-start rows older than it. Example: with the old start in
                    ' month 4 and slots notified in months 1, 3 and 6, slot 3 is kept first. Slot
                    ' 2 is kept and sets the marker to month 3. Slot 1 is older than the marker
                    ' and skipped. Slots 2 and 3 then become slots 1 and 2.
                    If m支援事業者_届出年月日(ii)._My日付 < bk有効期間_開始 Then
                        m前回届出年月日 = m支援事業者_届出年月日(ii)._My日付
                    End If

                    m居宅.Insert(0, CType(m居宅支援事業者List(ii).SelectedItem, cComboData))
                    m支援番号.Insert(0, m支援事業者_担当者(ii)._Myデータ取得または設定)
                    m届出年月日.Insert(0, m支援事業者_届出年月日(ii)._My日付)

                End If

            Next

            ' Slots beyond the kept count are cleared. This keeps the rule in IsDataOK that a
            ' later slot is never filled while an earlier one is empty.
            For ii As Integer = 0 To m居宅支援事業者List.Length - 1
                If ii < m居宅.Count Then
                    For jj As Integer = 0 To m居宅支援事業者List(ii).Items.Count - 1
                        If CType(m居宅支援事業者List(ii).Items.Item(jj), cComboData).内部キー = m居宅(ii).内部キー Then
                            CType(m居宅支援事業者List(ii), ComboBox).SelectedIndex = jj
                            Exit For
                        End If
                    Next
                    m支援事業者_担当者(ii)._Myデータ取得または設定 = m支援番号(ii)
                    m支援事業者_届出年月日(ii)._My日付 = m届出年月日(ii)
                Else
                    CType(m居宅支援事業者List(ii), ComboBox).SelectedItem = Nothing
                    m支援事業者_担当者(ii)._Myデータ取得または設定 = ""
                    m支援事業者_届出年月日(ii)._My日付 = Nothing
                End If
            Next
            ' The different-insurer period is never carried into a new certificate.
            mData.保険者番号が異なるときの_認定の有効期間_開始日 = Nothing
            mData.保険者番号が異なるときの_認定の有効期間_終了日 = Nothing
            clear被保険者証_記載期間情報()

            ' Set only when the dialog closed with OK.
            If mIs新規作成ダイアログ_複写する Then

                Dim tempItem As cComboData = Nothing
                tempItem = Nothing
                ' Each combo is set by finding the item whose internal key equals the template
                ' value. No match selects Nothing and leaves the combo empty.
                For Each kk As cComboData In .cmb保険者.Items
                    If kk.内部キー = m新規作成ダイアログ_ひな形データ.保険者番号 Then
                        tempItem = kk : Exit For
                    End If
                Next
                .cmb保険者.SelectedItem = tempItem
                .txt被保番号.Text = m新規作成ダイアログ_ひな形データ.被保険者番号
                .date有効期間_開始._My日付 = m新規作成ダイアログ_ひな形データ.表示_有効期間_開始
                .date有効期間_終了._My日付 = m新規作成ダイアログ_ひな形データ.表示_有効期間_終了

                '完全コピーではないので 値変更イベントは抑止する
                mIs画面切替え直前 = True
                tempItem = Nothing
                For Each kk As cComboData In .cmb申請区分.Items
                    If kk.内部キー = m新規作成ダイアログ_ひな形データ.認定申請_状態 Then
                        tempItem = kk : Exit For
                    End If
                Next
                .cmb申請区分.SelectedItem = tempItem
                mIs画面切替え直前 = False
                '完全コピーではないので 値変更イベントは抑止する

                tempItem = Nothing
                For Each kk As cComboData In .cmb要介護度.Items
                    If kk.内部キー = m新規作成ダイアログ_ひな形データ.要介護状態区分等 Then
                        tempItem = kk : Exit For
                    End If
                Next
                .cmb要介護度.SelectedItem = tempItem

                ' The current agency 1 is remembered, so an agency equal to the template keeps the
                ' date and staff that the filter above left.
                Dim tempOld支援事業者1 As cComboData = CType(.cmb支援事業者1.SelectedItem, cComboData)
                tempItem = Nothing
                For Each kk As cComboData In .cmb支援事業者1.Items
                    If kk.内部キー = m新規作成ダイアログ_ひな形データ.支援事業者_番号1 Then
                        tempItem = kk : Exit For
                    End If
                Next
                ' Agency 1 and its date and staff are replaced only when the template differs from
                ' what is already on screen. An empty template agency leaves the notification date
                ' empty.
                If tempItem IsNot Nothing Then
                    Dim isChanged As Boolean = True
                    If tempOld支援事業者1 IsNot Nothing Then
                        If tempOld支援事業者1.内部キー = tempItem.内部キー AndAlso
                            .date支援事業者_届出年月日1._My日付 = m新規作成ダイアログ_ひな形データ.支援事業者_名称1_届出年月日 AndAlso
                            .hist支援事業者_担当者1._Myデータ取得または設定 = m新規作成ダイアログ_ひな形データ.支援事業者_担当者1 _
                            Then
                            isChanged = False
                        End If
                    End If
                    If isChanged Then
                        .cmb支援事業者1.SelectedItem = tempItem

                        .date支援事業者_届出年月日1._My日付 = Nothing
                        ' An empty internal key is the blank item, so no date is copied for it.
                        If ("" <> tempItem.内部キー) Then
                            .date支援事業者_届出年月日1._My日付 = m新規作成ダイアログ_ひな形データ.支援事業者_名称1_届出年月日
                        End If
                        .hist支援事業者_担当者1._Myデータ取得または設定 = m新規作成ダイアログ_ひな形データ.支援事業者_担当者1
                    End If
                End If
                ' Only one agency is taken from the template. Slots 2 and 3 are always cleared.
                .cmb支援事業者2.SelectedItem = Nothing
                .date支援事業者_届出年月日2._My日付 = Nothing
                .hist支援事業者_担当者2._Myデータ取得または設定 = ""
                .cmb支援事業者3.SelectedItem = Nothing
                .date支援事業者_届出年月日3._My日付 = Nothing
                .hist支援事業者_担当者3._Myデータ取得または設定 = ""
                '------------------------------------------------------------------------------------
                '地域包括
                If InStr(m新規作成ダイアログ_ひな形データ.要介護状態区分等, "要支援") > 0 OrElse
                    InStr(m新規作成ダイアログ_ひな形データ.要介護状態区分等, "事業対象者") > 0 Then
                    ' The centre and the specialist number are copied only for prevention-level
                    ' templates, matching IsDataOK's rejection of a centre for 要介護.
                    tempItem = Nothing
                    For Each kk As cComboData In .cmb包括支援センター.Items
                        If kk.内部キー = m新規作成ダイアログ_ひな形データ.地域包括支援センター事業者番号 Then
                            tempItem = kk : Exit For
                        End If
                    Next
                    .cmb包括支援センター.SelectedItem = tempItem
                    .TextBox6.Text = m新規作成ダイアログ_ひな形データ.地域包括支援センター担当者専門員番号
                End If
                '------------------------------------------------------------------------------------

                If m新規作成ダイアログ_ひな形データ.認知症 <> "" Then
                    ' An empty template value keeps the blank dementia item selected earlier.
                    tempItem = Nothing
                    For Each kk As cComboData In .ComboBox1.Items
                        If kk.内部キー = m新規作成ダイアログ_ひな形データ.認知症 Then
                            tempItem = kk : Exit For
                        End If
                    Next
                    .ComboBox1.SelectedItem = tempItem
                End If


                .cmb給付制限_内容1._Myデータ取得または設定 = m新規作成ダイアログ_ひな形データ.給付制限_内容1
                .cmb給付制限_内容2._Myデータ取得または設定 = m新規作成ダイアログ_ひな形データ.給付制限_内容2
                .cmb給付制限_内容3._Myデータ取得または設定 = m新規作成ダイアログ_ひな形データ.給付制限_内容3

                ' Each row's three radio buttons are set by exact match. An unknown stored
                ' category leaves all three unchecked.
                .rb給付制限_区分1なし.Checked = (m新規作成ダイアログ_ひな形データ.給付制限_区分1 = 給付額減額等_なし)
                .rb給付制限_区分2なし.Checked = (m新規作成ダイアログ_ひな形データ.給付制限_区分2 = 給付額減額等_なし)
                .rb給付制限_区分3なし.Checked = (m新規作成ダイアログ_ひな形データ.給付制限_区分3 = 給付額減額等_なし)

                .rb給付制限_区分1償還払い.Checked = (m新規作成ダイアログ_ひな形データ.給付制限_区分1 = 償還払い)
                .rb給付制限_区分2償還払い.Checked = (m新規作成ダイアログ_ひな形データ.給付制限_区分2 = 償還払い)
                .rb給付制限_区分3償還払い.Checked = (m新規作成ダイアログ_ひな形データ.給付制限_区分3 = 償還払い)

                .rb給付制限_区分1給付減額等.Checked = (m新規作成ダイアログ_ひな形データ.給付制限_区分1 = 給付額減額等)
                .rb給付制限_区分2給付減額等.Checked = (m新規作成ダイアログ_ひな形データ.給付制限_区分2 = 給付額減額等)
                .rb給付制限_区分3給付減額等.Checked = (m新規作成ダイアログ_ひな形データ.給付制限_区分3 = 給付額減額等)

                .date給付制限_内容1開始日付._My日付 = m新規作成ダイアログ_ひな形データ.給付制限_内容1開始日付
                .date給付制限_内容1終了日付._My日付 = m新規作成ダイアログ_ひな形データ.給付制限_内容1終了日付
                .date給付制限_内容2開始日付._My日付 = m新規作成ダイアログ_ひな形データ.給付制限_内容2開始日付
                .date給付制限_内容2終了日付._My日付 = m新規作成ダイアログ_ひな形データ.給付制限_内容2終了日付
                .date給付制限_内容3開始日付._My日付 = m新規作成ダイアログ_ひな形データ.給付制限_内容3開始日付
                .date給付制限_内容3終了日付._My日付 = m新規作成ダイアログ_ひな形データ.給付制限_内容3終了日付

                Dim kyufutaishou1 As String = ""
                Dim kyufutaishou2 As String = ""
                Dim kyufutaishou3 As String = ""
                kyufutaishou1 = m新規作成ダイアログ_ひな形データ.給付制限_給付内容1
                kyufutaishou2 = m新規作成ダイアログ_ひな形データ.給付制限_給付内容2
                kyufutaishou3 = m新規作成ダイアログ_ひな形データ.給付制限_給付内容3

                ' Rate 70 is ambiguous, so the template text decides: text containing 本人負担 selects
                ' 本人負担3割, and any other text selects 給付制限7割. 80 maps to 2割 and 60 to 6割. Any other
                ' value, including 0 and Integer.MinValue, selects the blank item.
                If m新規作成ダイアログ_ひな形データ.給付制限_給付率1 = 70 Then
                    If InStr(kyufutaishou1, "本人負担") > 0 Then
                        .cmb給付制限給付率1.SelectedIndex = CInt(en給付制限_内容.本人負担3割)
                    Else
                        .cmb給付制限給付率1.SelectedIndex = CInt(en給付制限_内容.給付制限7割)
                    End If
                ElseIf m新規作成ダイアログ_ひな形データ.給付制限_給付率1 = 80 Then
                    .cmb給付制限給付率1.SelectedIndex = CInt(en給付制限_内容.本人負担2割)
                ElseIf m新規作成ダイアログ_ひな形データ.給付制限_給付率1 = 60 Then
                    .cmb給付制限給付率1.SelectedIndex = CInt(en給付制限_内容.給付制限6割)
                Else
                    .cmb給付制限給付率1.SelectedIndex = CInt(en給付制限_内容.未選択)
                End If

                If m新規作成ダイアログ_ひな形データ.給付制限_給付率2 = 70 Then
                    If InStr(kyufutaishou2, "本人負担") > 0 Then
                        .cmb給付制限給付率2.SelectedIndex = CInt(en給付制限_内容.本人負担3割)
                    Else
                        .cmb給付制限給付率2.SelectedIndex = CInt(en給付制限_内容.給付制限7割)
                    End If
                ElseIf m新規作成ダイアログ_ひな形データ.給付制限_給付率2 = 80 Then
                    .cmb給付制限給付率2.SelectedIndex = CInt(en給付制限_内容.本人負担2割)
                ElseIf m新規作成ダイアログ_ひな形データ.給付制限_給付率2 = 60 Then
                    .cmb給付制限給付率2.SelectedIndex = CInt(en給付制限_内容.給付制限6割)
                Else
                    .cmb給付制限給付率2.SelectedIndex = CInt(en給付制限_内容.未選択)
                End If

                If m新規作成ダイアログ_ひな形データ.給付制限_給付率3 = 70 Then
                    If InStr(kyufutaishou3, "本人負担") > 0 Then
                        .cmb給付制限給付率3.SelectedIndex = CInt(en給付制限_内容.本人負担3割)
                    Else
                        .cmb給付制限給付率3.SelectedIndex = CInt(en給付制限_内容.給付制限7割)
                    End If
                ElseIf m新規作成ダイアログ_ひな形データ.給付制限_給付率3 = 80 Then
                    .cmb給付制限給付率3.SelectedIndex = CInt(en給付制限_内容.本人負担2割)
                ElseIf m新規作成ダイアログ_ひな形データ.給付制限_給付率3 = 60 Then
                    .cmb給付制限給付率3.SelectedIndex = CInt(en給付制限_内容.給付制限6割)
                Else
                    .cmb給付制限給付率3.SelectedIndex = CInt(en給付制限_内容.未選択)
                End If

                ' The wrappers hold the form's own controls, so the merges and swaps that follow
                ' edit the screen directly.
                Dim l給付制限1 As New List(Of 給付制限)
                l給付制限1.Add(New 給付制限(.cmb給付制限_内容1, _
                                          .rb給付制限_区分1なし, .rb給付制限_区分1償還払い, .rb給付制限_区分1給付減額等, .cmb給付制限給付率1, _
                                          .date給付制限_内容1開始日付, .date給付制限_内容1終了日付, .date有効期間_開始, .date有効期間_終了))

                l給付制限1.Add(New 給付制限(.cmb給付制限_内容2, _
                                          .rb給付制限_区分2なし, .rb給付制限_区分2償還払い, .rb給付制限_区分2給付減額等, .cmb給付制限給付率2, _
                                          .date給付制限_内容2開始日付, .date給付制限_内容2終了日付, .date有効期間_開始, .date有効期間_終了))

                l給付制限1.Add(New 給付制限(.cmb給付制限_内容3, _
                                          .rb給付制限_区分3なし, .rb給付制限_区分3償還払い, .rb給付制限_区分3給付減額等, .cmb給付制限給付率3, _
                                          .date給付制限_内容3開始日付, .date給付制限_内容3終了日付, .date有効期間_開始, .date有効期間_終了))

                ' Rows are pulled up into earlier empty or same-kind slots, but only when the
                ' earlier slot has no dates, so dated entries are never overwritten. 本人負担2割 and 3割
                ' count as the same kind here.
                If l給付制限1(1).is同一種類_本人負担2割と3割同一(l給付制限1(0)) OrElse _
                    l給付制限1(0).isNull Then
                    ' Example: row 1 is empty and row 2 holds a dated 3割 entry. Row 1 has no
                    ' dates, so row 2 moves up and row 2 is cleared.
                    If l給付制限1(0).is日付なし Then
                        l給付制限1(0).setData(l給付制限1(1))
                        l給付制限1(1).clearData()
                    End If
                End If
                If l給付制限1(2).is同一種類_本人負担2割と3割同一(l給付制限1(0)) OrElse _
                    l給付制限1(0).isNull Then
                    If l給付制限1(0).is日付なし Then
                        l給付制限1(0).setData(l給付制限1(2))
                        l給付制限1(2).clearData()
                    End If
                End If

                If l給付制限1(2).is同一種類_本人負担2割と3割同一(l給付制限1(1)) OrElse _
                    l給付制限1(1).isNull Then
                    If l給付制限1(1).is日付なし Then
                        l給付制限1(1).setData(l給付制限1(2))
                        l給付制限1(2).clearData()
                    End If
                End If

                ' The first merge is repeated because the moves from row 3 can leave a same-kind
                ' or empty row 1 again.
                If l給付制限1(1).is同一種類_本人負担2割と3割同一(l給付制限1(0)) OrElse _
                    l給付制限1(0).isNull Then
                    If l給付制限1(0).is日付なし Then
                        l給付制限1(0).setData(l給付制限1(1))
                        l給付制限1(1).clearData()
                    End If
                End If

                ' Three compare-and-swap steps sort the rows by get優先度: 本人負担 first, then 償還払い,
                ' then 給付制限. This is the order that show給付制限と本人負担の入力順エラー requires.
                If l給付制限1(0).get優先度 > l給付制限1(1).get優先度 Then l給付制限1(0).changeRows(l給付制限1(1))
                If l給付制限1(1).get優先度 > l給付制限1(2).get優先度 Then l給付制限1(1).changeRows(l給付制限1(2))
                ' Example with ranks 2, 1 and 0 in rows 1 to 3: the first swap gives 1, 2, 0, the
                ' second gives 1, 0, 2, and this third gives 0, 1, 2.
                If l給付制限1(0).get優先度 > l給付制限1(1).get優先度 Then l給付制限1(0).changeRows(l給付制限1(1))

            End If
        End With


        ' Re-adding the fixed history entries could change the visible text. The copied values are
        ' saved first and restored afterwards.
        With クライアントForm
            '副作用を避ける べた代入
            Dim bk給付制限_内容1Text As String = .cmb給付制限_内容1._Myデータ取得または設定
            Dim bk給付制限_内容2Text As String = .cmb給付制限_内容2._Myデータ取得または設定
            Dim bk給付制限_内容3Text As String = .cmb給付制限_内容3._Myデータ取得または設定
            '▼▼給付制限等▼▼
            Dim colCmbs As New List(Of MyHistoryCombo)
            colCmbs.AddRange({クライアントForm.cmb給付制限_内容1,
                              クライアントForm.cmb給付制限_内容2,
                              クライアントForm.cmb給付制限_内容3})

            For Each cmb As MyHistoryCombo In colCmbs
                cmb._Myヒストリデータの追加_先頭固定("負担割合　2割",
                                                  "負担割合　3割",
                                                  "給付制限",
                                                  "給付額減額")

            Next
            '▲▲給付制限等▲▲
            .cmb給付制限_内容1._Myデータ取得または設定 = bk給付制限_内容1Text
            .cmb給付制限_内容2._Myデータ取得または設定 = bk給付制限_内容2Text
            .cmb給付制限_内容3._Myデータ取得または設定 = bk給付制限_内容3Text
        End With
    End Sub


#Region "イベント追加"
    ''' <summary>
    ''' Attaches the form's handlers. The agency and centre tooltip handler is attached separately
    ''' in bcInitCombo.
    ''' </summary>
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化
        AddHandler クライアントForm.lst被保険者証._MyListClicking, AddressOf クライアントForm_My保険証リストClicking
        AddHandler クライアントForm.lst被保険者証._MyListClick, AddressOf クライアントForm_My保険証リストClick
        AddHandler クライアントForm.cmb申請区分.SelectedIndexChanged, AddressOf クライアントForm_申請区分警告表示
        AddHandler クライアントForm.cmb要介護度.SelectedIndexChanged, AddressOf クライアントForm_要介護度SelectedIndexChanged

        ' The three service-type combos share one handler, which warns about the type limit.
        AddHandler クライアントForm.cmb区分_訪問通所_サービス種類1.SelectedIndexChanged, AddressOf クライアントForm_cmb種類別支給限度額Click
        AddHandler クライアントForm.cmb区分_訪問通所_サービス種類2.SelectedIndexChanged, AddressOf クライアントForm_cmb種類別支給限度額Click
        AddHandler クライアントForm.cmb区分_訪問通所_サービス種類3.SelectedIndexChanged, AddressOf クライアントForm_cmb種類別支給限度額Click
        AddHandler クライアントForm.date有効期間_開始._MyTextChanged, AddressOf クライアントForm_有効期間開始Changed

        AddHandler クライアントForm.btn印刷.Click, AddressOf クライアントForm_btn印刷Click

        AddHandler クライアントForm.cmb要介護度.DrawItem, AddressOf クライアントForm_cmb要介護度_DrawItem

        AddHandler クライアントForm.btn被保険者証_記載期間の設定.Click, AddressOf クライアントForm_btn記載期間_設定Click
        AddHandler クライアントForm.LinkLabel2.LinkClicked, AddressOf クライアントForm_Link負担割合Clicked


        AddHandler クライアントForm.chk自社給付管理_1_2.CheckedChanged, AddressOf クライアントForm_chk自社給付管理_CheckedChanged
        AddHandler クライアントForm.chk自社給付管理_2_3.CheckedChanged, AddressOf クライアントForm_chk自社給付管理_CheckedChanged
    End Sub
#End Region

#Region "コンボボックスの追加"
    ''' <summary>
    ''' Fills a combo according to a keyword found in its Tag. The first matching keyword wins, so
    ''' the order of the tests matters for a tag containing more than one keyword. A combo without a
    ''' Tag is left untouched.
    ''' </summary>
    Public Overrides Sub bcInitCombo(ByVal combo As ComboBox)
        If combo Is Nothing OrElse combo.Tag Is Nothing Then Exit Sub

        Dim s As String = CStr(combo.Tag)
        Dim kensaku() As String = Nothing
        With combo
            If InStr(s, "認定申請") > 0 Then
                .Items.Clear()
                .Items.Add(New cComboData("", ""))
                ' Internal keys equal the labels, so IsDataOK's tests run on these texts. Items 1
                ' to 3 contain 中, N.その他 starts with N, and items 4 and 5 contain neither.
                .Items.Add(New cComboData("1.新規申請中", "1.新規申請中"))
                .Items.Add(New cComboData("2.変更申請中", "2.変更申請中"))
                .Items.Add(New cComboData("3.更新申請中", "3.更新申請中"))
                .Items.Add(New cComboData("4.認定済（新規）", "4.認定済（新規）"))
                .Items.Add(New cComboData("5.認定済（継続）", "5.認定済（継続）"))
                .Items.Add(New cComboData("N.その他", "N.その他"))
            ElseIf InStr(s, "要介護") > 0 Then
                '要介護状態区分等
                .Items.Clear()
                .Items.Add(New cComboData("", ""))
                ' 事業対象者 comes before the 要支援 items. The owner-draw handler draws a separator after
                ' it and after 要支援２.
                .Items.Add(New cComboData("事業対象者", "事業対象者"))
                .Items.Add(New cComboData("要支援１", "要支援１"))
                .Items.Add(New cComboData("要支援２", "要支援２"))
                .Items.Add(New cComboData("要介護１", "要介護１"))
                .Items.Add(New cComboData("要介護２", "要介護２"))
                .Items.Add(New cComboData("要介護３", "要介護３"))
                .Items.Add(New cComboData("要介護４", "要介護４"))
                .Items.Add(New cComboData("要介護５", "要介護５"))
            ElseIf InStr(s, "給付制限_給付率") > 0 Then

                .Items.Clear()

                ' The item order must match en給付制限_内容: blank at 0, then 2割, 3割, 70%, 60%.
                ' SelectedIndex is set and compared through that enum.
                .Items.Add(New cComboData("", ""))
                .Items.Add(New cComboData("本人負担2割", "80"))
                ' Both this item and the next have the internal key 70. Screens that load a saved
                ' rate of 70 pick the item by the saved text, so keep the two labels distinct.
                .Items.Add(New cComboData("本人負担3割", "70"))
                .Items.Add(New cComboData("給付制限70%", "70"))
                .Items.Add(New cComboData("給付制限60%", "60"))
            ElseIf InStr(s, "介護保険施設") > 0 Then
                .Items.Clear()
                .Items.Add(New cComboData("", ""))
                .Items.Add(New cComboData("51.介護福祉施設", "51.介護福祉施設"))
                .Items.Add(New cComboData("52.介護保健施設", "52.介護保健施設"))
                .Items.Add(New cComboData("53.介護療養施設", "53.介護療養施設"))
            ElseIf InStr(s, "区分_訪問通所") > 0 Then
                .Items.Clear()
                .Items.Add(New cComboData("", ""))
                .Items.Add(New cComboData("11.訪問介護", "11.訪問介護"))
                .Items.Add(New cComboData("12.訪問入浴介護", "12.訪問入浴介護"))
                .Items.Add(New cComboData("13.訪問看護", "13.訪問看護"))
                .Items.Add(New cComboData("14.訪問リハビリ", "14.訪問リハビリ"))
                .Items.Add(New cComboData("15.通所介護", "15.通所介護"))
                .Items.Add(New cComboData("16.通所リハビリ", "16.通所リハビリ"))
                .Items.Add(New cComboData("17.福祉用具貸与", "17.福祉用具貸与"))
                .Items.Add(New cComboData("21.短期入所：特養", "21.短期入所：特養"))
                .Items.Add(New cComboData("22.短期入所：老健", "22.短期入所：老健"))
                .Items.Add(New cComboData("23.短期入所：医療", "23.短期入所：医療"))
                .Items.Add(New cComboData("61.介護予防訪問介護", "61.介護予防訪問介護"))
                .Items.Add(New cComboData("62.介護予防訪問入浴介護", "62.介護予防訪問入浴介護"))
                .Items.Add(New cComboData("63.介護予防訪問看護", "63.介護予防訪問看護"))
                .Items.Add(New cComboData("64.介護予防訪問リハビリ", "64.介護予防訪問リハビリ"))
                .Items.Add(New cComboData("67.介護予防福祉用具貸与", "67.介護予防福祉用具貸与"))
                .Items.Add(New cComboData("24.介護予防短期入所：特養", "24.介護予防短期入所：特養"))
                .Items.Add(New cComboData("25.介護予防短期入所：老健", "25.介護予防短期入所：老健"))
                .Items.Add(New cComboData("26.介護予防短期入所：医療", "26.介護予防短期入所：医療"))

                .Items.Add(New cComboData("71.夜間対応型訪問介護", "71.夜間対応型訪問介護"))
                ' Some internal keys are shorter than their labels; for example, this item stores
                ' 72.認知通所. A stored value must equal the internal key to be selected.
                .Items.Add(New cComboData("72.認知症対応型通所介護", "72.認知通所"))
                .Items.Add(New cComboData("74.介護予防認知症対応型通所介護", "74.介護予防認知通所"))
                .Items.Add(New cComboData("76.定期巡回・随時対応型訪問介護看護", "76.定期巡回"))
                .Items.Add(New cComboData("73.小規模多機能", "73.小規模多機能"))
                .Items.Add(New cComboData("75.介護予防小規模多機能", "75.介護予防小規模多機能"))
                .Items.Add(New cComboData("77.看護小規模多機能", "77.複合型サービス"))
                .Items.Add(New cComboData("78.地域密着型通所介護", "78.地域密着型通所介護"))
                .Items.Add(New cComboData("38.GH(短期利用)", "38.GH(短期利用)"))
                .Items.Add(New cComboData("39.介護予防GH(短期利用)", "39.介護予防GH(短期利用)"))
                .Items.Add(New cComboData("27.特定施設(短期利用)", "27.特定施設(短期利用)"))
                .Items.Add(New cComboData("28.地域密着型特定施設(短期利用)", "28.地域特定施設(短期利用)"))
                .Items.Add(New cComboData("68.小規模多機能(短期利用)", "68.小規模多機能(短期利用)"))
                .Items.Add(New cComboData("69.介護予防小規模多機能(短期利用)", "69.予防小規模(短期利用)"))
                .Items.Add(New cComboData("79.看護小規模多機能(短期利用)", "79.看護小規模(短期利用)"))
                ' Widened so the long service names fit in the drop-down.
                .DropDownWidth += 50
            ElseIf InStr(s, "支援事業者") > 0 Then
                ' Agency items are keyed by office number. The shared handler shows the full label
                ' as a tooltip.
                combo.DropDownWidth = 530
                AddHandler combo.SelectedIndexChanged, AddressOf クライアントForm_cmb居宅支援事業所かcmb包括支援センターClick
                Dim 自社の小規模多機能事業所_設定DB As Boolean
                自社の小規模多機能事業所_設定DB = False
                For Each wSvcInfo As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報) In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含まない()
                    If wSvcInfo.Value.PK_事業所 <> "" Then
                        自社の小規模多機能事業所_設定DB = True
                        Exit For
                    End If
                Next


                .Items.Clear()
                .Items.Add(New cComboData("", ""))
                Dim pキーINJigyosyoNo As String
                ' Only offices with a PK and a validity flag that serve 43, 46, 73, 75 or AF are
                ' listed.
                For Each o As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2
                    If o Is Nothing Then Continue For
                    If o.PK_サービス事業者 = "" Then Continue For
                    If o.有効フラグ = "" Then Continue For

                    If o.GetTantoService(43) OrElse
                       o.GetTantoService(46) Then
                        ' 要支援者居宅介護OK
                    ElseIf o.GetTantoService(73) Then
                    ElseIf o.GetTantoService(75) Then
                    ElseIf o.GetTantoService("AF") Then
                    Else
                        Continue For
                    End If

                    自社の小規模多機能事業所_設定DB = True
                    If Not 自社の小規模多機能事業所_設定DB AndAlso _
                       o.GetTantoService(43) Then
                        '
                    ElseIf Not 自社の小規模多機能事業所_設定DB Then
                        '-------
                        ' 自社に小規模多機能情報が無いとき、小規模対象の居宅支援は表示しない
                        '-------
                        Continue For
                    End If

                    ' The name is requested under 43, then 46, then AF. An office that serves only
                    ' 73 or 75 therefore has its name requested under AF.
                    pキーINJigyosyoNo = "43"
                    If Not o.GetTantoService(pキーINJigyosyoNo) Then
                        pキーINJigyosyoNo = "46"
                    End If

                    If Not o.GetTantoService(pキーINJigyosyoNo) Then
                        pキーINJigyosyoNo = "AF"
                    End If

                    Dim s委託表示 As String = ""
                    ' Offices flagged as delegated prevention providers get the 【委託】 marker in the
                    ' label.
                    If o.詳細_介護予防居宅介護支援_委託先 Then s委託表示 = "【委託】"
                    ' Agency items use the office number as internal key. The label uses the name
                    ' for 43, otherwise 46, otherwise AF.
                    .Items.Add(New cComboData(o.事業所番号 & " " & s委託表示 &
                                                      o.GetKobetuMeisyo(pキーINJigyosyoNo),
                                              o.事業所番号))

                Next
            ElseIf InStr(s, "包括支援センター") > 0 Then
                ' Centre items are keyed by office PK rather than office number. This is why
                ' IsDataOK looks the centre up with Get_サービス事業所情報_PK_Key.
                combo.DropDownWidth = 530
                AddHandler combo.SelectedIndexChanged, AddressOf クライアントForm_cmb居宅支援事業所かcmb包括支援センターClick
                .Items.Clear()
                .Items.Add(New cComboData("", ""))

                For Each o As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2
                    If o Is Nothing Then Continue For
                    If "" = o.有効フラグ Then Continue For

                    ' An office serving both 46 and AF is listed once, under 46.
                    If o.GetTantoService(46) Then

                        Dim wItem As cComboData = New cComboData(o.事業所番号 & " " & o.GetKobetuMeisyo(46), o.PK_サービス事業者)
                        ' The company's own centre goes directly under the blank item in the 包括
                        ' edition and at the end in the small-scale edition.
                        If (mCashManager.mJisyaJoho.自己_PK_事業所_46 = o.PK_サービス事業者) Then

                            If m認証.Is包括支援版 Then .Items.Insert(1, wItem)
                            If FCLib.fc.Is小規模多機能版_認証済み Then .Items.Add(wItem)
                        Else
                            .Items.Add(wItem)
                        End If
                    ElseIf o.GetTantoService("AF") Then
                        Dim wItemAF As cComboData = New cComboData(o.事業所番号 & " " & o.GetKobetuMeisyo("AF"), o.PK_サービス事業者)
                        If (mCashManager.mJisyaJoho.自己_PK_事業所_AF = o.PK_サービス事業者) Then

                            If m認証.Is包括支援版 Then .Items.Insert(1, wItemAF)
                            If FCLib.fc.Is小規模多機能版_認証済み Then .Items.Add(wItemAF)
                        Else
                            .Items.Add(wItemAF)
                        End If
                    Else
                        Continue For
                    End If

                Next

            ElseIf InStr(s, "保険者番号") > 0 Then
                .Items.Clear()
                .Items.Add(New cComboData("", ""))
                ' Arrays are sized to the full cache, filled with the valid insurers only, then
                ' trimmed. If none is valid, m索引 stays -1 and ReDim to -1 leaves empty arrays.
                Dim m保険者() As cデータ_保険者 = New cデータ_保険者(mCashManager.mHokensyaJoho.Length - 1) {}
                Dim m保険者番号() As String = New String(UBound(m保険者)) {}
                Dim m索引 As Integer = -1
                For Each ho As cデータ_保険者 In mCashManager.mHokensyaJoho
                    If ho Is Nothing OrElse ho.IsYuko = False Then Continue For
                    m索引 += 1
                    m保険者(m索引) = ho
                    m保険者番号(m索引) = ho.保険者番号
                Next
                ReDim Preserve m保険者(m索引), m保険者番号(m索引)
                ' Sorts the insurers by insurer number, using the number array as keys.
                Array.Sort(m保険者番号, m保険者)
                For Each ho As cデータ_保険者 In m保険者
                    If ho Is Nothing OrElse ho.IsYuko = False Then Continue For
                    .Items.Add(New cComboData(ho.保険者番号 & " " & ho.保険者名, ho.保険者番号))
                Next


            End If

        End With
    End Sub
#End Region

#Region "事業者コンボに値の追加"
    ''' <summary>
    ''' Adds the stored insurer when the filtered list lacks it, so a saved row still displays.
    ''' </summary>
    Private Sub addCombo保険者(ByVal combo As ComboBox, ByVal iHokensyaNo As String)
        If iHokensyaNo = "" Then Exit Sub
        Dim bIsFind As Boolean = False
        Dim wItem As cComboData
        For Each wItem In combo.Items
            If wItem.内部キー = iHokensyaNo Then bIsFind = True : Exit For
        Next
        If bIsFind = False Then
            Dim ho As cデータ_保険者 = mCashManager.Get保険者情報(iHokensyaNo)
            ' The label is the insurer number followed by the first ten characters of the
            ' insurer's name.
            combo.Items.Add(New cComboData(iHokensyaNo & " " & Mid(ho.保険者名, 1, 10), iHokensyaNo))
        End If
    End Sub

    ''' <summary>
    ''' A stored agency missing from the combo is added. If it is not found under the given type, it
    ''' is looked up once under the other of 43 and 46.
    ''' </summary>
    Private Sub addCombo居宅介護支援事業者(ByVal combo As ComboBox, ByVal iJigyosyoNo As String, Optional ByVal iSyurui As Integer = 43)
        If iJigyosyoNo = "" Then Exit Sub
        Dim bIsFind As Boolean = False
        Dim wItem As cComboData
        For Each wItem In combo.Items
            If wItem.内部キー = iJigyosyoNo Then bIsFind = True : Exit For
        Next
        If bIsFind = False Then
            Dim jig As cCashJigyosyo = Nothing
            Dim no As String = ""
            Dim 名称 As String = ""

            mCashManager.Get_サービス事業所情報_JigyosyoNo(iSyurui, iJigyosyoNo, no, 名称, False, "", "", True)
            If "" = no Then
                If 43 = iSyurui Then
                    iSyurui = 46
                Else
                    iSyurui = 43
                End If
                mCashManager.Get_サービス事業所情報_JigyosyoNo(iSyurui, iJigyosyoNo, no, 名称, False, "", "", True)
            End If

            combo.Items.Add(New cComboData(iJigyosyoNo & " " & Mid(名称, 1, 10), iJigyosyoNo))
        End If
    End Sub
    ''' <summary>
    ''' The centre is matched by office PK and labelled with its 46 name.
    ''' </summary>
    Private Sub addCombo包括支援センター事業者(ByVal combo As ComboBox, ByVal iPK_Jigyosyo As String)
        If iPK_Jigyosyo = "" Then Exit Sub
        Dim bIsFind As Boolean = False
        Dim wItem As cComboData
        For Each wItem In combo.Items
            If wItem.内部キー = iPK_Jigyosyo Then bIsFind = True : Exit For
        Next
        If bIsFind = False Then
            Dim o As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(iPK_Jigyosyo)
            combo.Items.Add(New cComboData(o.事業所番号 & " " & Mid(o.GetKobetuMeisyo(46), 1, 10), iPK_Jigyosyo))
        End If
    End Sub
#End Region

#Region "居宅支援事業所 包括支援センターに事業所がとじられているとき表示"
    ''' <summary>
    ''' Shared by the agency and centre combos. The tooltip shows the first display text of the
    ''' selected item and is cleared when nothing is selected.
    ''' </summary>
    Private Sub クライアントForm_cmb居宅支援事業所かcmb包括支援センターClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim cmb As ComboBox = CType(sender, ComboBox)
        Dim wItem As cComboData = CType(cmb.SelectedItem, cComboData)
        If wItem Is Nothing Then
            クライアントForm.ToolTip1.SetToolTip(CType(sender, Control), "")
        Else
            クライアントForm.ToolTip1.SetToolTip(CType(sender, Control), wItem.表示テキスト情報(0).表示テキスト)
        End If
    End Sub
#End Region

#Region "リストデータ作成"
    ''' <summary>
    ''' A non-empty argument replaces the stored filter or key. An empty one keeps the previous
    ''' value, so later calls can omit them.
    ''' </summary>
    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "",
                                        Optional ByVal key1 As String = "",
                                        Optional ByVal key2 As String = "",
                                        Optional ByVal key3 As String = "",
                                        Optional ByVal key4 As String = "",
                                        Optional ByVal orderStr As String = "")
        If findStr <> "" Then mFindStr = findStr
        If key1 <> "" Then mKey1 = key1
        If key2 <> "" Then mKey2 = key2
        If key3 <> "" Then mKey3 = key3
        If key4 <> "" Then mKey4 = key4
        If orderStr <> "" Then mOrderStr = orderStr


        Dim temp有効期間_開始YYYYMMDD As String = ""

        '-------------------------------------------------------------------------------------------------
        ' 趣旨: 認定の有効期間は、表示_有効期間のキャッシュ代わりに用いられた。
        '       しかし、介護保険施設のときや、転居直後において表示_有効期間との合致ができなくなった
        ' 見た目に表示_有効期間が出ているものは表示項目となっているため、必ず ちゃんと Get データされるものである。
        '   （ちなみに 介護保険施設は 認定の有効期間は常にnullのまま）
        '-------------------------------------------------------------------------------------------------

        temp有効期間_開始YYYYMMDD = "COALESCE([認定の有効期間_開始], [表示_有効期間_開始]) As [ソート用_有効期間_開始], COALESCE([認定の有効期間_終了], [表示_有効期間_終了]) As [ソート用_有効期間_終了]"

        ' This replaces the caller's order. Rows are always sorted by the COALESCE columns, so
        ' mViewList(0) is the latest certificate even when one of the two period pairs is null.
        ' InvokeSaveData and InvokeDeleteData depend on that.
        orderStr = "[ソート用_有効期間_開始] Desc, [ソート用_有効期間_終了] Desc"

        ' The extra column list adds the two sort columns to the query. The filter is formatted
        ' from the stored keys, not from the arguments of this call.
        mViewList = cデータ_基本.MakeList(Of cデータ_利用者_被保)(mData.SQL_TblName,
                                  String.Format(mFindStr, mKey1, mKey2, mKey3, mKey4),
                                  orderStr, temp有効期間_開始YYYYMMDD, Nothing)

        ' The list control is rebuilt in mViewList order, so list index i matches mViewList(i).
        List2MySelectList()

    End Sub

    ''' <summary>
    ''' P1 to p4 are the x positions of the list columns. Rows without a displayed period fall back
    ''' to the certification period.
    ''' </summary>
    Private Function editLine(ByVal data As cデータ_利用者_被保) As cComboData
        Dim s As String = ""
        Const P1 As Integer = 325
        Const p2 As Integer = 430
        Const p3 As Integer = 567
        Const p4 As Integer = 767
        Dim wStr如_未確定 As String = ""
        Dim wStr如_認定開始 As String = ""
        Dim wStr如_認定終了 As String = ""
        Dim w被保険者番号 As String = ""
        Dim wItem As cComboData = Nothing
        With data
            ' The item's internal key is 更新キー, which the list-click handler uses to load the row.
            wItem = New cComboData("", .更新キー)
            wStr如_認定開始 = FCLib.fc.d日付関係.和暦YMD(.表示_有効期間_開始, False)
            wStr如_認定終了 = FCLib.fc.d日付関係.和暦YMD_無期限対応(.表示_有効期間_終了, False)

            If mAdo.isNullDate(.表示_有効期間_開始) Then
                '表示_有効期間がnullの時、認定の有効期間で表示すべき
                wStr如_認定開始 = FCLib.fc.d日付関係.和暦YMD(.認定の有効期間_開始, False)
                wStr如_認定終了 = FCLib.fc.d日付関係.和暦YMD_無期限対応(.認定の有効期間_終了, False)

            End If

            Dim tempColor As Color = Color.Black
            wStr如_未確定 = "   " & wStr如_認定開始 & " ～ " & wStr如_認定終了
            ' The period column starts at x 2, and the other columns at P1 to p4.
            wItem._MyAddItem(wStr如_未確定, True, tempColor, 2)

            Dim m保険色 As Color = tempColor

            ' 要支援 and 事業対象者 levels are drawn in the prevention colour, matching the care-level
            ' combo.
            If (InStr(.要介護状態区分等, "支援") > 0 OrElse InStr(.要介護状態区分等, "事業対象者") > 0) Then
                ' The prevention colour is the same ini setting that the care-level combo's draw
                ' handler uses.
                m保険色 = PropIni.Get介護予防_文字色()
            End If
            wItem._MyAddItem(.要介護状態区分等, True, m保険色, P1)
            wItem._MyAddItem(.認定申請_状態, True, tempColor, p2)

            Dim cHokensya As cデータ_保険者 = mCashManager.Get保険者情報(.保険者番号)

            ' The insurer column shows the insurer number and the first ten characters of the
            ' name.
            w被保険者番号 = .保険者番号 & " " & Mid(cHokensya.保険者名, 1, 10)

            wItem._MyAddItem(w被保険者番号, True, tempColor, p3)
            wItem._MyAddItem(.被保険者番号, True, tempColor, p4)
        End With

        Return wItem

    End Function

    ''' <summary>
    ''' Redraws the list from mViewList in the same order. f_Show新規作成ダイアログ and the list-click
    ''' handlers rely on the list index matching mViewList.
    ''' </summary>
    Private Sub List2MySelectList()
        Dim s As String = ""
        Dim ii As Integer
        With クライアントForm.lst被保険者証
            .ListClear()
            For ii = 0 To mViewList.Length - 1
                .ListAdd(editLine(mViewList(ii)))
            Next
            .Refresh()
        End With
    End Sub
#End Region


#Region "データロード"
    ''' <summary>
    ''' Unlike InvokeMakeList, the filter is formatted with the keys passed in this call, not with
    ''' the stored keys.
    ''' </summary>
    Public Sub InvokeLoadData(Optional ByVal findStr As String = "",
                              Optional ByVal key1 As String = "",
                              Optional ByVal key2 As String = "",
                              Optional ByVal key3 As String = "",
                              Optional ByVal key4 As String = "",
                              Optional ByVal orderStr As String = "")
        If findStr <> "" Then mFindStr = findStr
        If key1 <> "" Then mKey1 = key1
        If key2 <> "" Then mKey2 = key2
        If key3 <> "" Then mKey3 = key3
        If key4 <> "" Then mKey4 = key4
        If orderStr <> "" Then mOrderStr = orderStr

        With mData
            '使ったDBに合わせて、それに併せてデータを格納
            .LoadData("", String.Format(mFindStr, key1, key2, key3, key4), "")


            ' The stored values are captured before the gaps are filled below. Load時の開始日 and
            ' Load時の終了日 can therefore be null and keep the period as it was in the table, which
            ' 請求再計算 passes alongside the new period.
            Load時の開始日 = mData.認定の有効期間_開始
            Load時の終了日 = mData.認定の有効期間_終了

            ' Each pair of periods fills the other's nulls. For example, a row with only 表示_有効期間
            ' set gets the same dates in 認定の有効期間, so either pair can be read afterwards.
            If mAdo.isNullDate(.認定の有効期間_開始) Then .認定の有効期間_開始 = .表示_有効期間_開始
            If mAdo.isNullDate(.認定の有効期間_終了) Then .認定の有効期間_終了 = .表示_有効期間_終了
            If mAdo.isNullDate(.表示_有効期間_開始) Then .表示_有効期間_開始 = .認定の有効期間_開始
            If mAdo.isNullDate(.表示_有効期間_終了) Then .表示_有効期間_終了 = .認定の有効期間_終了
        End With

        ' Stored values that the filtered combos omit are added before binding, so the record
        ' shows as saved.
        Call addCombo保険者(クライアントForm.cmb保険者, mData.保険者番号)
        ' Type 43 is tried first, and addCombo居宅介護支援事業者 falls back to 46 when that lookup finds
        ' nothing.
        Call addCombo居宅介護支援事業者(クライアントForm.cmb支援事業者1, mData.支援事業者_番号1, 43)
        Call addCombo居宅介護支援事業者(クライアントForm.cmb支援事業者2, mData.支援事業者_番号2, 43)
        Call addCombo居宅介護支援事業者(クライアントForm.cmb支援事業者3, mData.支援事業者_番号3, 43)

        Call addCombo包括支援センター事業者(クライアントForm.cmb包括支援センター, mData.地域包括支援センター事業者番号)
    End Sub
#End Region

#Region "顧客情報パネルセット"
    ''' <summary>
    ''' Shows the cached record for the key. Myプログラム開始 passes the selected client.
    ''' </summary>
    Public Overrides Sub bcShow利用者パネル(ByVal PK_Key As String)
        Dim q顧客パネルのデータDB As cCashRiyosya = mCashManager.Get利用者情報(PK_Key)
        With クライアントForm
            m利用者パネル情報.Set利用者パネル情報(.My利用者パネル1, q顧客パネルのデータDB, Nothing)
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Skips the reload when the save came from switching screens, because the screen is about to
    ''' change anyway.
    ''' </summary>
    Public Overrides Sub bc保存成功()
        With mData
            If mIs画面切替え直前 = False Then
                ' 画面表示切替の無駄な処理をしない
                クライアントForm.cmb申請区分.Enabled = False
                クライアントForm_Myプログラム開始()
                クライアントForm.cmb申請区分.Enabled = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Asks once if any other client has the same insurer and insured number. No cancels the save.
    ''' </summary>
    Public Overrides Function bc保存時に二重登録の可否確認() As Boolean
        ' Unlike the loop in IsDataOK, any matching row counts whether or not its client is
        ' cached. The prompt names the current client from the panel rather than the other client.
        With mData
            Dim adotemp As cAdo = FCLib.fc.AdoObj_Seq
            adotemp.GetRs(String.Format("select * From {0} {1} ([FK_利用者] <> '{2}' And [保険者番号] = '{3}' And [被保険者番号] = '{4}')",
                                          DB_TBL_NAME,
                                          mAdo.AdoMakeSqlWhere("", False),
                                          Replace(.FK_利用者, "'", "''"),
                                          Replace(.保険者番号, "'", "''"),
                                          Replace(.被保険者番号, "'", "''")))
            If adotemp.EOF = False Then
                If PropMsg.Show(enMsgNo.No3340, MsgBoxStyle.YesNo, クライアントForm.My利用者パネル1._My氏名_姓 &
                              " " & クライアントForm.My利用者パネル1._My氏名_名) = MsgBoxResult.No Then
                    Return False
                End If
            End If
        End With
        Return True
    End Function

    ''' <summary>
    ''' The stored certification period comes from the adjusted dates when given, otherwise from the
    ''' displayed period. The benefit text is taken from the rate combo so 70 can later be told
    ''' apart.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        ' Returns False if the base transfer fails. Afterwards mData holds the screen values, and
        ' this method derives the stored certification period from them.
        If MyBase.InvokeScreen2Data = False Then Return False

        With mData
            Dim checkResult As Boolean = False
            Dim err期間開始 As Date = Nothing
            Dim err期間終了 As Date = Nothing
            Dim o調整後の開始日 As Date = Nothing
            Dim o調整後の終了日 As Date = Nothing
            Dim is直前の保険証更新必要 As Boolean = False
            Dim is新規追加不可 As Boolean = False
            checkResult = checkHokensyo(o調整後の開始日, o調整後の終了日, is直前の保険証更新必要, is新規追加不可,
                                    err期間開始, err期間終了)
            FCLib.fc._Assert(checkResult = False, "保険証チェックエラー - 重複期間[ " & CStr(err期間開始) & " ～ " & CStr(err期間終了))
            If mAdo.isNullDate(o調整後の開始日) Then
                mData.認定の有効期間_開始 = mData.表示_有効期間_開始

            Else
                mData.認定の有効期間_開始 = o調整後の開始日
            End If
            If mAdo.isNullDate(o調整後の終了日) Then
                mData.認定の有効期間_終了 = mData.表示_有効期間_終了


            Else
                mData.認定の有効期間_終了 = o調整後の終了日
            End If
            mData.Is新規追加_不可 = is新規追加不可

            If mData.要介護状態区分等 = "事業対象者" AndAlso
                mAdo.isNullDate(mData.保険者番号が異なるときの_認定の有効期間_開始日) = False AndAlso
                mAdo.isNullDate(mData.保険者番号が異なるときの_認定の有効期間_終了日) Then
                ' Matches the sentinel rule for the main period. A 事業対象者 with a different-insurer
                ' start date but no end date is stored as ending 2099-12-31.
                mData.保険者番号が異なるときの_認定の有効期間_終了日 = #12/31/2099#
            End If

            ' The rate combo's visible text is stored, for example 本人負担3割 or 給付制限70%. The loaders
            ' read it back to choose between the two items keyed 70.
            mData.給付制限_給付内容1 = クライアントForm.cmb給付制限給付率1.Text
            mData.給付制限_給付内容2 = クライアントForm.cmb給付制限給付率2.Text
            mData.給付制限_給付内容3 = クライアントForm.cmb給付制限給付率3.Text

        End With
        Return True


    End Function

    ''' <summary>
    ''' Base save first. Only a successful save triggers the billing recalculation and the
    ''' client-table update, and the base result is returned unchanged.
    ''' </summary>
    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        Dim flgInvokeSave As Boolean = MyBase.InvokeSaveData(isNew)
        If flgInvokeSave Then


            請求再計算()

            '******************************************************
            ' 被保険者証の認定の有効期間を、利用者テーブルに反映する必要がある
            '******************************************************
            Dim pテーブル更新必要終了日 As Date = mData.認定の有効期間_終了
            ' For a 事業対象者 with no end, the sentinel is used only for the comparison below. The
            ' client record is still written from mData.
            If mData.要介護状態区分等 = "事業対象者" AndAlso mAdo.isNullDate(mData.認定の有効期間_終了) Then

                pテーブル更新必要終了日 = #12/31/2099#
            End If
            ' mViewList is the list as built before this save and is sorted newest first, so
            ' element 0 is the latest certificate. The client record must always reflect the
            ' latest certificate, not simply the one just saved.
            If mViewList Is Nothing OrElse mViewList.Length = 0 Then
                '
            ElseIf mData.更新キー <> mViewList(0).更新キー Then
                GoTo 直近の保険証と比較
            End If
            GoTo テーブル更新必要

直近の保険証と比較:
            ' The saved certificate is not the newest in the list. If the newest starts on or
            ' after the saved one, the newest stays in the client record.
            If mViewList(0).認定の有効期間_開始 >= mData.認定の有効期間_開始 Then
                ' Example: the newest listed certificate starts in month 10 and the saved one in
                ' month 4. Since 10 is on or after 4, the newest is written back. If the saved
                ' start moved to month 11 instead, the flow reaches テーブル更新必要 and the saved row is
                ' written.
                GoTo update利用者テーブル更新は不要
            End If

テーブル更新必要:
            ' Reached when the list was empty, when the saved row is the newest, or when the saved
            ' row starts after the old newest. The client record is written only when the end is
            ' not before the start.
            If pテーブル更新必要終了日 >= mData.認定の有効期間_開始 Then
                update利用者基本情報(mData)
            End If
            GoTo 更新終了

update利用者テーブル更新は不要:
            ' The newest listed certificate, not the edited one, is written back, so editing an
            ' older certificate cannot overwrite the client's current insurance details.
            update利用者基本情報(mViewList(0))

更新終了:
        End If
        Return flgInvokeSave
    End Function


    ''' <summary>
    ''' The latest agency is taken from the highest filled slot. Failures are only shown in a
    ''' message, so the certificate save still reports success.
    ''' </summary>
    Private Sub update利用者基本情報(ByVal updateData As cデータ_利用者_被保)
        Try
            Dim updAdo As cAdo = FCLib.fc.AdoObj_Upd
            ' Each record yielded for the client's key gets the certificate's fields and is
            ' updated.
            For Each updateAdo As cAdo In New SelectUpdate("M_利用者_個人", String.Format("[PK_利用者] = '{0}'", updateData.FK_利用者), updAdo)
                With updateAdo

                    .SetString("保険者番号", updateData.保険者番号)
                    .SetString("被保険者番号", updateData.被保険者番号)
                    .SetString("要介護状態区分等", updateData.要介護状態区分等)
                    .SetDate("認定の有効期間_開始", updateData.認定の有効期間_開始)
                    .SetDate("認定の有効期間_終了", updateData.認定の有効期間_終了)


                    If updateData.支援事業者_番号3 <> "" Then
                        .SetString("居宅介護支援事業者_番号", updateData.支援事業者_番号3)
                    ElseIf updateData.支援事業者_番号2 <> "" Then
                        .SetString("居宅介護支援事業者_番号", updateData.支援事業者_番号2)
                    ElseIf updateData.支援事業者_番号1 <> "" Then
                        .SetString("居宅介護支援事業者_番号", updateData.支援事業者_番号1)

                    End If
                    .SetString("申請区分", updateData.認定申請_状態)
                    .Update()
                End With
            Next

        Catch ex As Exception
            MsgBox("保険者証の個人TBLへの更新が失敗しました - " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The status combo is disabled for the whole delete, so the reload does not trigger the status
    ''' warning.
    ''' </summary>
    Public Overrides Function InvokeDeleteData() As Boolean

        クライアントForm.cmb申請区分.Enabled = False


        Dim flgIsDelete As Boolean = MyBase.InvokeDeleteData()
        If flgIsDelete Then
            請求再計算()

            'データが残っているか？
            Dim up基本情報2nd As New cデータ_利用者_被保
            up基本情報2nd.FK_利用者 = mData.FK_利用者

            ' mViewList still holds the rows from before the delete. With one row or none, the
            ' client record is overwritten by an otherwise empty record carrying only FK_利用者.
            If mViewList Is Nothing OrElse 1 >= mViewList.Length Then
                'デフォルト deleteしたFirstだけ残っている
            Else
                ' If the deleted row was the newest, the second row becomes current. Otherwise the
                ' newest stays current. The row is reloaded from the table so every column is
                ' filled before writing.
                If mData.更新キー = mViewList(0).更新キー Then
                    ' mViewList(1) is the second-newest certificate, because the list is sorted
                    ' newest first.
                    If 1 < mViewList.Length Then up基本情報2nd = mViewList(1)
                Else
                    up基本情報2nd = mViewList(0)
                End If

                For Each ado As cAdo In New SelectAll(DB_TBL_NAME, String.Format("[更新キー] = '{0}'", up基本情報2nd.更新キー), "", FCLib.fc.AdoObj_Seq)
                    up基本情報2nd.LoadData_Ado(ado)
                Next
            End If
            update利用者基本情報(up基本情報2nd)
            クライアントForm_Myプログラム開始()
        End If


        クライアントForm.cmb申請区分.Enabled = True

        Return flgIsDelete
    End Function
    ''' <summary>
    ''' Waits for the tab cache refresh. The loop checks 21 times with a 100 ms sleep each, about
    ''' two seconds in all, then continues whether or not the refresh ended. The new period and the
    ''' load-time period are then passed to the recalculator.
    ''' </summary>
    Private Sub 請求再計算()
        '*************************************************************************************
        ' 被保険者証の認定の有効期間を変更する ＝　請求情報の対象月の変更が発生する
        ' 請求情報を再計算する
        '*************************************************************************************
        If RunNew_タブボタン_タブシート.Isキャッシュ更新中 Then
            Dim cnt As Integer = 0
            Do
                If RunNew_タブボタン_タブシート.Isキャッシュ更新中 = False Then Exit Do
                FCLib.fc._Sleep(100)
                FCLib.fc._DoEvents()
                cnt += +1
                If 20 < cnt Then Exit Do
            Loop
        End If

        If c請求_ReCalculator.is請求計算実行inDebug Then Exit Sub
        'この関数を呼び出した時点では、被保を更新しているので、Load時の終了日とは異なる

        c請求_ReCalculator.calc請求再計算_被保証関連(mData.FK_利用者, mData.認定の有効期間_開始, mData.認定の有効期間_終了, Load時の開始日, Load時の終了日)
    End Sub
    ''' <summary>
    ''' Set by InvokeLoadData and reset by Click_新規ボタン. 請求再計算 passes them as the period before the
    ''' edit.
    ''' </summary>
    Private Load時の開始日 As Date
    Private Load時の終了日 As Date

    ''' <summary>
    ''' New is blocked until at least one insurer exists. A cancelled dialog ends here with its flag
    ''' reset, and address fields are prefilled only when the new record has no insured number.
    ''' </summary>
    Public Overrides Sub Click_新規ボタン(sender As Object, e As System.EventArgs)
        Dim flgHokensyaCash As Boolean = False
        For Each v As cデータ_保険者 In mCashManager.mHokensyaJoho
            If v Is Nothing Then Continue For

            If v.保険者番号 <> "" Then
                flgHokensyaCash = True
                Exit For
            End If
        Next

        If flgHokensyaCash = False Then
            MsgBox("各種登録情報の保険者情報画面で、保険者を登録してください")
            Exit Sub
        End If
        MyBase.Click_新規ボタン(sender, e)
        ' The cancel flag is read and reset at once, so the next click of New starts clean.
        Dim bkFlgNewCancel As Boolean = mIs新規作成ダイアログ_キャンセルした
        mIs新規作成ダイアログ_キャンセルした = False
        If bkFlgNewCancel Then Exit Sub

        ' The delete button is turned off for the unsaved new record.
        SetForm削除ボタン(False)


        ' Address fields are copied from the cached client record. An empty PK_Key leaves them
        ' unchanged.
        If mData.被保険者番号 = "" Then
            With クライアントForm
                Dim qRiyosyaDB As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
                If qRiyosyaDB.PK_Key = "" Then

                Else
                    .zip住所.TextBox1.Text = qRiyosyaDB.yubinNo
                    .hist都道府県._Myデータ取得または設定 = qRiyosyaDB.JusyoKen
                    .hist市区町村._Myデータ取得または設定 = qRiyosyaDB.JusyoSiku
                    .txt住所１.Text = qRiyosyaDB.JusyoSonota1
                    .txt住所2.Text = qRiyosyaDB.JusyoSonota2

                End If
            End With
        End If
        ' A new certificate has no stored period, so recalculation receives null load-time dates
        ' rather than those of the row previously shown.
        Load時の開始日 = Nothing
        Load時の終了日 = Nothing

    End Sub

    Public Overrides Function InvokeClearData() As Boolean
        クライアントForm_Myプログラム開始()

    End Function

    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        MyBase.bcカテゴリ別共通リスト_Refresh()
        Notifyカテゴリ別共通リスト_Refresh()
    End Sub
    ''' <summary>
    ''' Uses the same flag as the list-clicking handler, so a save prompted by the category list
    ''' does not reload this screen.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        mIs画面切替え直前 = True
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        mIs画面切替え直前 = False
    End Sub
    ''' <summary>
    ''' The last client loaded through the category list, used to skip reloading the same client.
    ''' </summary>
    Dim mOld_PK_Riyosya As String = ""
    ''' <summary>
    ''' Reloads only when a different client is chosen. The client panel already asks about unsaved
    ''' new entries.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Riyosya As String)
        ' An empty key is ignored, and the remembered client is kept.
        If PK_Riyosya = "" Then Return
        If mOld_PK_Riyosya <> PK_Riyosya Then
            '新規作成時のセーブなし→そのまま利用者パネルをクリックしてしまうケースを分岐
            '利用者パネル側ですでに確認が行われる
            mOld_PK_Riyosya = PK_Riyosya

            クライアントForm_Myプログラム開始()
        End If
    End Sub

    ''' <summary>
    ''' Warns only for an enabled combo with a non-blank item, so changes made while the combo is
    ''' disabled stay silent.
    ''' </summary>
    Private Sub クライアントForm_cmb種類別支給限度額Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If CType(sender, ComboBox).SelectedItem Is Nothing Then Exit Sub

        If CType(sender, ComboBox).Enabled = True Then
            If "" <> CType(CType(sender, ComboBox).SelectedItem, cComboData).内部キー Then

                MsgBox("種類支給限度基準額で指定した単位数を超えた分は、" & vbCr &
                       "全額自費となります（1以上の値を指定した場合）")
            End If
        End If
    End Sub
    Private Sub クライアントForm_有効期間開始Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If mAdo.isNullDate(クライアントForm.date有効期間_終了._My日付) Then
            Dim iAdd月数 As Integer = 0
            ' The end date, notification date and default agency are filled only while Shift is
            ' held and the end date is still empty. Without Shift nothing changes.
            If My.Computer.Keyboard.ShiftKeyDown Then
                Dim 申請区分 As Integer = 0
                If クライアントForm.cmb申請区分.SelectedItem IsNot Nothing Then
                    申請区分 = FCLib.fc.ToInt(CType(クライアントForm.cmb申請区分.SelectedItem, cComboData).内部キー, False)
                End If
                ' Only when the application value converts to 1 or 4 is the shorter five-month
                ' offset used. Every other value, including no selection at 0, uses eleven.
                If 申請区分 = 1 OrElse 申請区分 = 4 Then
                    iAdd月数 = 5
                Else : iAdd月数 = 11
                End If

                If 0 < iAdd月数 Then
                    With クライアントForm.date有効期間_終了
                        ' The end is the last day of the month reached by adding months to the
                        ' first of the start month. A start on the 10th with 5 added ends on the
                        ' last day of the fifth month after, a six-month period counting the start
                        ' month. With 11 added the period is twelve months.
                        ._My日付 = FCLib.fc.d日付関係.月末(FCLib.fc.d日付関係.翌月または前月(FCLib.fc.d日付関係.月初(DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(クライアントForm.date有効期間_開始._My日付))), iAdd月数))
                        .Refresh()
                    End With
                End If
                ' Facility editions skip the agency defaults. Otherwise the first notification
                ' date defaults to the first of the start month, and an empty first agency
                ' defaults to the company's own office registered under 43.
                If FCLib.fc.Is老健版 = False AndAlso FCLib.fc.Is特養版 = False AndAlso FCLib.fc.Is生活介護版 = False Then

                    ' Only an empty first date is defaulted. A date already entered is kept.
                    If mAdo.isNullDate(クライアントForm.date支援事業者_届出年月日1._My日付) Then
                        クライアントForm.date支援事業者_届出年月日1._My日付 = FCLib.fc.d日付関係.月初(クライアントForm.date有効期間_開始._My日付)
                    End If

                    ' The own 43 office is looked up by PK, then matched against the agency combo
                    ' by office number, because agency items are keyed by number.
                    If mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(43) <> "" Then
                        If クライアントForm.cmb支援事業者1.SelectedItem Is Nothing OrElse
                           CType(クライアントForm.cmb支援事業者1.SelectedItem, cComboData).内部キー = "" Then
                            Dim o As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(43))
                            If o.PK_サービス事業者 <> "" Then
                                For Each tempCombo As cComboData In クライアントForm.cmb支援事業者1.Items
                                    If o.事業所番号 = tempCombo.内部キー Then
                                        クライアントForm.cmb支援事業者1.SelectedItem = tempCombo : Exit For
                                    End If
                                Next
                            End If
                        End If
                    End If
                End If


            End If

        End If

    End Sub

    ''' <summary>
    ''' Pending edits are moved into mData before printing, so the printout shows the screen values.
    ''' A cancelled dialog prints nothing.
    ''' </summary>
    Private Sub クライアントForm_btn印刷Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If IsUpdate Then InvokeScreen2Data()
        Using dlg認定結果 As New dlg印刷_被保険者証

            If dlg認定結果.ShowDialog(クライアントForm) = Windows.Forms.DialogResult.Cancel Then Return
        End Using

        mData.Print被保険者証()

    End Sub


    ''' <summary>
    ''' Owner-draws each care-level item. Items whose text lacks 要介護, including 事業対象者 and the blank
    ''' item, are drawn in the prevention colour.
    ''' </summary>
    Private Sub クライアントForm_cmb要介護度_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)

        '項目を描画する
        e.DrawBackground()

        Dim cmb As ComboBox = CType(sender, ComboBox)
        Dim itemText As String
        If e.Index > -1 Then
            itemText = CType(cmb.Items(e.Index), cComboData).表示テキスト情報(0).表示テキスト
        Else
            itemText = ""
        End If
        If itemText = "要支援１" Then
            itemText = itemText
        End If
        Dim fontTemp As New Font(cmb.Font.Name, cmb.Font.Size)

        Dim foreColor As Color = e.ForeColor
        ' Only the default black text is recoloured. Highlighted items keep the system colour.
        If foreColor.R = 0 AndAlso
            foreColor.G = 0 AndAlso
            foreColor.B = 0 Then

            If InStr(itemText, "要介護") > 0 Then
                foreColor = Color.Black
            Else
                foreColor = PropIni.Get介護予防_文字色()
            End If
        End If

        Dim drawBrush As New SolidBrush(foreColor)

        '高さを調べ文字列を描画する座標を決定する
        Dim ypos As Single =
            ((e.Bounds.Height - e.Graphics.MeasureString(
            itemText, fontTemp).Height) / 2)

        ' The text is vertically centred by adding half the spare height to the top. For example,
        ' a 20-pixel row with 14-pixel text starts 3 pixels down.
        e.Graphics.DrawString(itemText, fontTemp, drawBrush,
                              e.Bounds.X, e.Bounds.Y + ypos)

        'リソースを解放する
        fontTemp.Dispose()
        drawBrush.Dispose()

        ' A light line after 要支援２ and 事業対象者 separates the prevention levels from 要介護.
        If itemText = "要支援２" OrElse itemText = "事業対象者" Then
            Dim p As Pen = New Pen(Color.FromArgb(230, 230, 230))
            e.Graphics.DrawLine(p, e.Bounds.X, e.Bounds.Y + e.Bounds.Height - 1,
                e.Bounds.X + e.Bounds.Width, e.Bounds.Y + e.Bounds.Height - 1)
            p.Dispose()
        End If
        'フォーカスを表す長方形を描く
        e.DrawFocusRectangle()

    End Sub

    ''' <summary>
    ''' The different-insurer period is edited only through this dialog, so the change is flagged by
    ''' hand.
    ''' </summary>
    Private Sub クライアントForm_btn記載期間_設定Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dlg記載期間設定 As New dlg被保険者証_記載期間_設定
        With dlg記載期間設定
            .開始日 = mData.保険者番号が異なるときの_認定の有効期間_開始日
            .終了日 = mData.保険者番号が異なるときの_認定の有効期間_終了日
            ' On Cancel nothing changes, including the labels and IsUpdate.
            If .ShowDialog(クライアントForm) = Windows.Forms.DialogResult.OK Then
                mData.保険者番号が異なるときの_認定の有効期間_開始日 = .開始日
                mData.保険者番号が異なるときの_認定の有効期間_終了日 = .終了日
                クライアントForm.lbl表示期間_開始.Text = IIf(mAdo.isNullDate(.開始日), "", FCLib.fc.d日付関係.和暦YMD(.開始日, False))
                クライアントForm.lbl表示期間_から.Text = "～"
                クライアントForm.lbl表示期間_終了.Text = IIf(mAdo.isNullDate(.終了日), "", FCLib.fc.d日付関係.和暦YMD(.終了日, False))

                IsUpdate = True
            End If
        End With
    End Sub
    ''' <summary>
    ''' The start label doubles as a hint when no different-insurer period is set.
    ''' </summary>
    Private Sub clear被保険者証_記載期間情報()
        クライアントForm.lbl表示期間_開始.Text = " ※ 市町村合併などによる特殊ケースの設定"
        クライアントForm.lbl表示期間_から.Text = ""
        クライアントForm.lbl表示期間_終了.Text = ""
    End Sub
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function

    ''' <summary>
    ''' The current client's certificates as last listed, newest first. Index i matches list index
    ''' i.
    ''' </summary>
    Dim mViewList() As cデータ_利用者_被保
    ''' <summary>
    ''' The default filter. InvokeMakeList and InvokeLoadData replace it with any non-empty filter
    ''' they receive. After a list click it holds the 更新キー filter, which a later InvokeMakeList call
    ''' without a filter would reuse.
    ''' </summary>
    Dim mFindStr As String = "[FK_利用者] = '{0}'"

#Region "主な変数"
    ''' <summary>
    ''' Also used by the duplicate-number queries and by the row reload after a delete.
    ''' </summary>
    Public Const DB_TBL_NAME As String = "M_利用者情報_被保険者証"
#End Region

    Dim mKey1 As String = ""
    Dim mKey2 As String = ""
    Dim mKey3 As String = ""
    Dim mKey4 As String = ""
    Dim mOrderStr As String = "Order By [表示_有効期間_開始] desc, [表示_有効期間_終了] desc"

    ''' <summary>
    ''' The record shared by loading, validation, saving and printing. It is created once in the
    ''' constructor.
    ''' </summary>
    Dim mData As cデータ_利用者_被保

    ''' <summary>
    ''' The dialog fixes whether the template is copied. On OK the form is never cleared, and the
    ''' template is kept for 新規作成のデータ複写後の処理.
    ''' </summary>
    Public Overrides Function f_Show新規作成ダイアログ(ByRef isNeedClear As Boolean, ByRef isCancel As Boolean) As Boolean
        ' All three dialog fields are reset before the dialog is shown, so a cancelled dialog
        ' leaves no template from an earlier run.
        Dim dlg新規作成 As New d被保険者証新規作成
        With dlg新規作成
            mIs新規作成ダイアログ_キャンセルした = False
            mIs新規作成ダイアログ_複写する = False
            m新規作成ダイアログ_ひな形データ = Nothing
            If クライアントForm.lst被保険者証.ListIndex >= 0 Then
                .リスト選択中の被保険者証データ = mViewList(クライアントForm.lst被保険者証.ListIndex)
            End If
            ' The newest certificate, when there is one, is passed as well as the selected row.
            If mViewList IsNot Nothing AndAlso 0 < mViewList.Length Then
                .既存の被保険者証の存在確認のため = mViewList(0)

            End If
            If .ShowDialog(クライアントForm) = Windows.Forms.DialogResult.Cancel Then
                isCancel = True
                mIs新規作成ダイアログ_キャンセルした = True
            Else
                isNeedClear = False
                mIs新規作成ダイアログ_複写する = True
                m新規作成ダイアログ_ひな形データ = .仮の被保険者証データ


                初期状態_コントロール全有効化(True, Nothing)

            End If
        End With
        Return True
    End Function

    Private Sub クライアントForm_Link負担割合Clicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Const URL As String = "http://www.support-center.example/support/1529.html"

        FCLib.fc.aシステム関係.URLまたはMailで開く(URL)

    End Sub

    ''' <summary>
    ''' Checks one restriction row in order. A category is required when anything else is filled. なし
    ''' and 償還払い must have no rate. 給付額減額等 needs a rate. 償還払い and 給付額減額等 need a complete period.
    ''' Returns False after showing the first message.
    ''' </summary>
    Private Function show給付制限入力エラー(ByVal i行番号 As Integer, _
                                    ByVal i内容 As String, ByVal i区分 As String, ByVal i給付率 As Integer, _
                                    ByVal i開始日付 As Date, ByVal i終了日付 As Date) As Boolean
        ' Any content, rate, or date without a category is rejected. A rate of 0 or
        ' Integer.MinValue both mean no rate was chosen.
        If i区分 = "" AndAlso
            (i内容 <> "" OrElse i給付率 = 60 OrElse
             i給付率 = 70 OrElse
             i給付率 = 80 OrElse
             i開始日付 <> Nothing OrElse i終了日付 <> Nothing
             ) Then
            PropMsg.Show(enMsgNo.No6201, _
                         MsgBoxStyle.OkOnly, String.Format("{0}行目の給付制限・負担割合証の区分", i行番号))
            Return False
        End If

        ' Example: なし with 給付制限60% stores 60, which is neither 0 nor Integer.MinValue, so the row
        ' fails here.
        If i区分 = 給付額減額等_なし AndAlso
           i給付率 <> 0 AndAlso i給付率 <> Integer.MinValue Then

            MsgBox(String.Format("{0}行目の給付制限・負担割合証で区分「なし」に給付率が指定されています。", i行番号))
            Return False
        End If

        If i区分 = 償還払い AndAlso
           i給付率 <> 0 AndAlso i給付率 <> Integer.MinValue Then

            MsgBox(String.Format("{0}行目の給付制限・負担割合証で区分「償還払い」に給付率が指定されています。", i行番号))
            Return False


        End If
        ' Any chosen rate satisfies this test. For example, 本人負担2割 stores 80 and passes.
        If i区分 = 給付額減額等 AndAlso (i給付率 = 0 OrElse i給付率 = Integer.MinValue) Then
            PropMsg.Show(enMsgNo.No6201, MsgBoxStyle.OkOnly, String.Format("{0}行目の給付制限・負担割合証の給付率", i行番号))
            Return False
        End If


        ' Dated periods are required only for 給付額減額等 and 償還払い. なし rows may keep dates.
        If i区分 = 給付額減額等 OrElse i区分 = 償還払い Then
            If i開始日付 = Nothing Then
                PropMsg.Show(enMsgNo.No6201, MsgBoxStyle.OkOnly, String.Format("{0}行目の給付制限・負担割合証の開始日付", i行番号))
                Return False
            End If

            If i終了日付 = Nothing Then
                PropMsg.Show(enMsgNo.No6201, MsgBoxStyle.OkOnly, String.Format("{0}行目の給付制限・負担割合証の終了日付", i行番号))
                Return False
            End If
            ' Equal start and end dates are allowed.
            If i終了日付 < i開始日付 Then

                MsgBox(String.Format("{0}行目の給付制限・負担割合証で開始日付が終了日付よりも未来の日付を指定しています。", i行番号))
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Compares a higher row with a lower one. Returns False when a restriction or 償還払い row sits
    ''' above an overlapping 本人負担 row.
    ''' </summary>
    Private Function show給付制限と本人負担の入力順エラー(ByVal i内容1 As String, ByVal i区分1 As String,
                                                ByVal i開始日付1 As Date, ByVal i終了日付1 As Date,
                                                ByVal i内容2 As String, ByVal i区分2 As String,
                                                ByVal i開始日付2 As Date, ByVal i終了日付2 As Date
                                                ) As Boolean
        ' Together the two tests treat the periods as overlapping. A row lying wholly before the
        ' other fails the first test, and one lying wholly after fails the second.
        If i開始日付1 >= i開始日付2 OrElse i終了日付1 >= i開始日付2 Then
            If i開始日付1 <= i終了日付2 OrElse i終了日付1 <= i終了日付2 Then
                ' A restriction row placed above an overlapping 負担割合証 row is rejected. The 本人負担
                ' row must come first.
                If i区分1 = 給付額減額等 AndAlso InStr(i内容1, "本人負担") = 0 AndAlso
                    i区分2 = 給付額減額等 AndAlso InStr(i内容2, "本人負担") > 0 Then


                    MsgBox("給付制限と負担割合証の期間が重複する場合は、有効期間を確認のうえ、負担割合証を上位に設定してください。")
                    Return False
                End If
                ' A 償還払い row above an overlapping 本人負担 row fails in the same way, whatever text
                ' the 償還払い row holds.
                If i区分1 = 償還払い AndAlso i区分2 = 給付額減額等 AndAlso InStr(i内容2, "本人負担") > 0 Then

                    MsgBox("償還払いと負担割合証の期間が重複する場合は、有効期間を確認のうえ、負担割合証を上位に設定してください。")
                    Return False
                End If

            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Returns False only when the user answers No. Overlapping 本人負担 rows with equal rates pass
    ''' without a prompt.
    ''' </summary>
    Private Function show本人負担率異なる重複エラー(ByVal i内容1 As String, ByVal i区分1 As String, ByVal i給付率1 As Integer,
                                                ByVal i開始日付1 As Date, ByVal i終了日付1 As Date,
                                                ByVal i内容2 As String, ByVal i区分2 As String, ByVal i給付率2 As Integer,
                                                ByVal i開始日付2 As Date, ByVal i終了日付2 As Date
                                                ) As Boolean
        If i開始日付1 >= i開始日付2 OrElse i終了日付1 >= i開始日付2 Then
            If i開始日付1 <= i終了日付2 OrElse i終了日付1 <= i終了日付2 Then
                If i区分1 = 給付額減額等 AndAlso InStr(i内容1, "本人負担") > 0 AndAlso
                    i区分2 = 給付額減額等 AndAlso InStr(i内容2, "本人負担") > 0 Then
                    ' Overlapping 本人負担 rows with different rates (80 vs 70) need confirmation to
                    ' save.
                    If i給付率1 <> i給付率2 Then
                        If MsgBox("本人負担2割と本人負担3割の期間が重複しています。" & vbCrLf &
                            "このまま保存しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False
                    End If
                End If
            End If
        End If
        Return True

    End Function

    ''' <summary>
    ''' The first row is the one under test, and the other two are its partners. A 60% restriction
    ''' passes as soon as either partner overlaps it as a 本人負担 row at 70. Only when neither does is
    ''' confirmation asked. A 70% restriction asks once for each overlapping 本人負担 row at 70, and
    ''' rows of any other kind pass untouched.
    ''' </summary>
    Private Function show給付制限率と本人負担率の不整合エラー(ByVal i内容1 As String, ByVal i区分1 As String, ByVal i給付率1 As Integer,
                                                        ByVal i開始日付1 As Date, ByVal i終了日付1 As Date,
                                                        ByVal i内容2 As String, ByVal i区分2 As String, ByVal i給付率2 As Integer,
                                                        ByVal i開始日付2 As Date, ByVal i終了日付2 As Date,
                                                        ByVal i内容3 As String, ByVal i区分3 As String, ByVal i給付率3 As Integer,
                                                        ByVal i開始日付3 As Date, ByVal i終了日付3 As Date) As Boolean
        ' A 60% restriction must overlap a 本人負担 row at rate 70. Otherwise the user is asked to
        ' confirm.
        If i区分1 = 給付額減額等 AndAlso InStr(i内容1, "本人負担") = 0 AndAlso
            i給付率1 = 60 Then
            If i開始日付1 >= i開始日付2 OrElse i終了日付1 >= i開始日付2 Then
                If i開始日付1 <= i終了日付2 OrElse i終了日付1 <= i終了日付2 Then
                    If i区分2 = 給付額減額等 AndAlso InStr(i内容2, "本人負担") > 0 AndAlso
                        i給付率2 = 70 Then
                        Return True
                    End If
                End If
            End If
            If i開始日付1 >= i開始日付3 OrElse i終了日付1 >= i開始日付3 Then
                If i開始日付1 <= i終了日付3 OrElse i終了日付1 <= i終了日付3 Then
                    If i区分3 = 給付額減額等 AndAlso InStr(i内容3, "本人負担") > 0 AndAlso
                        i給付率3 = 70 Then
                        Return True
                    End If
                End If
            End If
            If MsgBox("本人負担割合3割が設定されていませんが、給付制限60%が設定されています。" & vbCrLf &
                      "このまま保存しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False

        ElseIf i区分1 = 給付額減額等 AndAlso InStr(i内容1, "本人負担") = 0 AndAlso
               i給付率1 = 70 Then
            If i開始日付1 >= i開始日付2 OrElse i終了日付1 >= i開始日付2 Then
                If i開始日付1 <= i終了日付2 OrElse i終了日付1 <= i終了日付2 Then
                    If i区分2 = 給付額減額等 AndAlso InStr(i内容2, "本人負担") > 0 AndAlso
                        i給付率2 = 70 Then
                        If MsgBox("本人負担割合3割が設定されていますが、給付制限70%が設定されています。" & vbCrLf &
                                "このまま保存しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False

                    End If
                End If
            End If
            If i開始日付1 >= i開始日付3 OrElse i終了日付1 >= i開始日付3 Then
                If i開始日付1 <= i終了日付3 OrElse i終了日付1 <= i終了日付3 Then
                    If i区分3 = 給付額減額等 AndAlso InStr(i内容3, "本人負担") > 0 AndAlso
                        i給付率3 = 70 Then

                        If MsgBox("本人負担割合3割が設定されていますが、給付制限70%が設定されています。" & vbCrLf &
                                "このまま保存しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False

                    End If
                End If
            End If

            ' A 70% restriction whose prompts were all answered Yes, or that raised no prompt, is
            ' accepted.
            Return True
        End If
        Return True

    End Function

    ''' <summary>
    ''' The values are indexes into the 給付制限_給付率 combos and follow the item order built in
    ''' bcInitCombo. Reordering either one breaks the other.
    ''' </summary>
    Public Enum en給付制限_内容
        未選択
        本人負担2割
        本人負担3割
        給付制限7割
        給付制限6割
    End Enum

    ''' <summary>
    ''' Operates directly on the controls of one benefit-restriction row. setData, clearData and
    ''' changeRows move values between rows on screen, not in mData.
    ''' </summary>
    Private Class 給付制限
        ''' <summary>
        ''' Each instance holds the controls of one row, not copies of their values, so every member
        ''' reads and writes the screen.
        ''' </summary>
        Private txt内容 As MyHistoryCombo
        Private rbなし, rb償還払い, rb給付制限等 As System.Windows.Forms.RadioButton
        Private cmb As System.Windows.Forms.ComboBox
        Private 給付制限_dateFrom As MyDate
        Private 給付制限_dateTo As MyDate

        Private 被保険者証_dateFrom As MyDate
        Private 被保険者証_dateTo As MyDate

        Public Sub New(ByRef txt内容 As MyHistoryCombo,
                       ByRef rbなし As System.Windows.Forms.RadioButton,
                       ByRef rb償還払い As System.Windows.Forms.RadioButton,
                       ByRef rb給付制限等 As System.Windows.Forms.RadioButton,
                       ByRef cmb As System.Windows.Forms.ComboBox,
                       ByRef 給付制限_dateFrom As MyDate, ByRef 給付制限_dateTo As MyDate,
                       ByRef 被保険者証_dateFrom As MyDate, ByRef 被保険者証_dateTo As MyDate)
            Me.txt内容 = txt内容
            Me.rbなし = rbなし
            Me.rb償還払い = rb償還払い
            Me.rb給付制限等 = rb給付制限等
            Me.cmb = cmb
            Me.給付制限_dateFrom = 給付制限_dateFrom
            Me.給付制限_dateTo = 給付制限_dateTo
            Me.被保険者証_dateFrom = 被保険者証_dateFrom
            Me.被保険者証_dateTo = 被保険者証_dateTo
        End Sub

        Public Function is同一種類(ByVal data As 給付制限) As Boolean
            If Me.txt内容._Myデータ取得または設定 = data.txt内容._Myデータ取得または設定 AndAlso
               Me.rbなし.Checked = data.rbなし.Checked AndAlso
               Me.rb償還払い.Checked = data.rb償還払い.Checked AndAlso
               Me.rb給付制限等.Checked = data.rb給付制限等.Checked AndAlso
               Me.cmb.SelectedIndex = data.cmb.SelectedIndex Then
                Return True
            Else

                If rb給付制限等.Checked = data.rb給付制限等.Checked AndAlso
                   rb給付制限等.Checked AndAlso
                   cmb.SelectedIndex = data.cmb.SelectedIndex Then
                    If cmb.SelectedIndex = en給付制限_内容.本人負担2割 OrElse
                       cmb.SelectedIndex = en給付制限_内容.本人負担3割 Then
                        Return True
                    End If
                End If


                If Me.is給付制限() AndAlso data.is給付制限() Then
                    Return True
                End If

                Return False
            End If
        End Function

        ''' <summary>
        ''' Unlike an exact match, any two 給付制限等 rows whose rates are 2割 or 3割 count as the same
        ''' kind, and so do two restriction rows.
        ''' </summary>
        Public Function is同一種類_本人負担2割と3割同一(ByVal data As 給付制限) As Boolean
            If Me.txt内容._Myデータ取得または設定 = data.txt内容._Myデータ取得または設定 AndAlso
               Me.rbなし.Checked = data.rbなし.Checked AndAlso
               Me.rb償還払い.Checked = data.rb償還払い.Checked AndAlso
               Me.rb給付制限等.Checked = data.rb給付制限等.Checked AndAlso
               Me.cmb.SelectedIndex = data.cmb.SelectedIndex Then
                Return True
            Else

                If rb給付制限等.Checked = data.rb給付制限等.Checked AndAlso
                   rb給付制限等.Checked Then
                    If cmb.SelectedIndex = en給付制限_内容.本人負担2割 OrElse
                       cmb.SelectedIndex = en給付制限_内容.本人負担3割 Then
                        If data.cmb.SelectedIndex = en給付制限_内容.本人負担2割 OrElse
                            data.cmb.SelectedIndex = en給付制限_内容.本人負担3割 Then
                            Return True
                        End If
                    End If
                End If


                If Me.is給付制限() AndAlso data.is給付制限() Then
                    Return True
                End If

                Return False
            End If
        End Function

        ''' <summary>
        ''' A row counts as undated only when both its dates are empty. Merging uses this test so
        ''' that a dated row is never overwritten.
        ''' </summary>
        Public Function is日付なし() As Boolean
            If Me.給付制限_dateFrom._My日付 = Nothing AndAlso
               Me.給付制限_dateTo._My日付 = Nothing Then
                Return True
            End If
            Return False
        End Function
        ''' <summary>
        ''' A row counts as empty when it has no text, 償還払い is not checked, the rate is unselected
        ''' and there are no dates. The なし and 給付制限等 buttons are not considered.
        ''' </summary>
        Public Function isNull() As Boolean
            If txt内容._Myデータ取得または設定 = "" AndAlso
               Me.rb償還払い.Checked = False AndAlso
               (Me.cmb.SelectedIndex = 0 OrElse
                Me.cmb.SelectedIndex = -1) AndAlso
               Me.給付制限_dateFrom._My日付 = Nothing AndAlso
               Me.給付制限_dateTo._My日付 = Nothing Then
                Return True
            End If
            Return False
        End Function


        ''' <summary>
        ''' Covers 給付制限等 with 60% or 70%, or 償還払い with no rate.
        ''' </summary>
        Private Function is給付制限() As Boolean
            If rb給付制限等.Checked AndAlso (cmb.SelectedIndex = en給付制限_内容.給付制限7割 OrElse
                                             cmb.SelectedIndex = en給付制限_内容.給付制限6割) Then
                Return True
            End If


            If rb償還払い.Checked AndAlso (cmb.SelectedIndex = en給付制限_内容.未選択 OrElse
                                           cmb.SelectedIndex = -1) Then
                Return True
            End If

            Return False
        End Function

        ''' <summary>
        ''' Copies the text, the three buttons, the rate index and both dates. The certificate
        ''' period controls are not copied.
        ''' </summary>
        Public Sub setData(ByRef data給付制限 As 給付制限)
            Me.txt内容._Myデータ取得または設定 = data給付制限.txt内容._Myデータ取得または設定
            Me.rbなし.Checked = data給付制限.rbなし.Checked
            Me.rb償還払い.Checked = data給付制限.rb償還払い.Checked
            Me.rb給付制限等.Checked = data給付制限.rb給付制限等.Checked
            Me.cmb.SelectedIndex = data給付制限.cmb.SelectedIndex
            Me.給付制限_dateFrom._My日付 = data給付制限.給付制限_dateFrom._My日付
            Me.給付制限_dateTo._My日付 = data給付制限.給付制限_dateTo._My日付
        End Sub
        ''' <summary>
        ''' SelectedItem = Nothing leaves the rate at index -1, which isNull and is給付制限 treat like
        ''' 未選択.
        ''' </summary>
        Public Sub clearData()
            Me.txt内容._Myデータ取得または設定 = ""
            Me.rbなし.Checked = False
            Me.rb償還払い.Checked = False
            Me.rb給付制限等.Checked = False
            Me.cmb.SelectedItem = Nothing
            Me.給付制限_dateFrom._My日付 = Nothing
            Me.給付制限_dateTo._My日付 = Nothing
        End Sub

        ''' <summary>
        ''' The ranks are 0 for 本人負担2割/3割, 1 for 償還払い, 2 for 給付制限 60%/70%, and 3 for anything else,
        ''' including empty rows.
        ''' </summary>
        Public Function get優先度() As Integer
            If Me.rb給付制限等.Checked Then
                If Me.cmb.SelectedIndex = en給付制限_内容.本人負担2割 OrElse
                Me.cmb.SelectedIndex = en給付制限_内容.本人負担3割 Then
                    Return 0
                End If
            End If
            If Me.rb償還払い.Checked Then
                Return 1
            End If
            If Me.rb給付制限等.Checked Then
                If Me.cmb.SelectedIndex = en給付制限_内容.給付制限6割 OrElse
                    Me.cmb.SelectedIndex = en給付制限_内容.給付制限7割 Then
                    Return 2
                End If
            End If
            Return 3
        End Function

        ''' <summary>
        ''' Swaps the contents of two screen rows. The values are captured before setData overwrites
        ''' the other row.
        ''' </summary>
        Public Sub changeRows(ByRef data給付制限 As 給付制限)
            Dim tmp内容 As String = data給付制限.txt内容._Myデータ取得または設定
            Dim tmpなし As Boolean = data給付制限.rbなし.Checked
            Dim tmp償還払い As Boolean = data給付制限.rb償還払い.Checked
            Dim tmp給付制限等 As Boolean = data給付制限.rb給付制限等.Checked
            Dim tmpコンボインデックス As Integer = data給付制限.cmb.SelectedIndex
            Dim tmp開始日付 As Date = data給付制限.給付制限_dateFrom._My日付
            Dim tmp終了日付 As Date = data給付制限.給付制限_dateTo._My日付

            ' Only after the partner's values are captured is the partner overwritten with this
            ' row's contents; this row then takes the captured values.
            data給付制限.setData(Me)
            Me.txt内容._Myデータ取得または設定 = tmp内容
            Me.rbなし.Checked = tmpなし
            Me.rb償還払い.Checked = tmp償還払い
            Me.rb給付制限等.Checked = tmp給付制限等
            Me.cmb.SelectedIndex = tmpコンボインデックス
            Me.給付制限_dateFrom._My日付 = tmp開始日付
            Me.給付制限_dateTo._My日付 = tmp終了日付

        End Sub
    End Class
    ''' <summary>
    ''' Set by f_Show新規作成ダイアログ when the dialog is cancelled. Click_新規ボタン reads it and resets it.
    ''' </summary>
    Dim mIs新規作成ダイアログ_キャンセルした As Boolean
    ''' <summary>
    ''' True after the dialog closes with OK. It selects the template-copy branch in 新規作成のデータ複写後の処理.
    ''' </summary>
    Dim mIs新規作成ダイアログ_複写する As Boolean
    ''' <summary>
    ''' The template record from the dialog, or Nothing after a cancel.
    ''' </summary>
    Dim m新規作成ダイアログ_ひな形データ As cデータ_利用者_被保

    ''' <summary>
    ''' Rebuilt by Set自社給付管理Visible. It holds both checkboxes only when their agency changes fall in
    ''' the same month, and is otherwise empty.
    ''' </summary>
    Dim m自社給付管理_同月連動_CheckBoxes As New List(Of CheckBox)

    Private Sub クライアントForm_chk自社給付管理_CheckedChanged(sender As Object, e As EventArgs)

        Dim chk As CheckBox = CType(sender, CheckBox)

        ' Setting Checked on the partner raises its own CheckedChanged. That call finds the values
        ' already equal, and CheckedChanged fires only on a real change, so the loop stops after
        ' one round.
        If m自社給付管理_同月連動_CheckBoxes.Contains(chk) Then
            For Each wChk As CheckBox In m自社給付管理_同月連動_CheckBoxes
                If wChk IsNot chk Then
                    wChk.Checked = chk.Checked
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Decides whether, within the target month, the agency changed between the company's own
    ''' small-scale office and another company's small-scale office. Always False outside the
    ''' small-scale edition.
    ''' </summary>
    Private Shared Function Is月途中_自他小規模(ByVal i支援事業者変更履歴 As SortedDictionary(Of Date, String),
                                    ByVal i対象月 As Date,
                                    ByVal i要介護度 As String
                                    ) As Boolean
        If FCLib.fc.Is小規模多機能版_認証済み = False Then Return False

        Dim m候補支援事業者 As New HashSet(Of String)
        Dim m直前まで支援事業者 As String = Nothing
        For Each v As KeyValuePair(Of Date, String) In i支援事業者変更履歴
            ' The strict lower bound leaves out a change on the first day. For a change inside the
            ' month, both the agency in force before it and the new one are candidates. The first
            ' entry can add Nothing as the previous agency.
            If FCLib.fc.d日付関係.月初(i対象月) < v.Key AndAlso v.Key <= FCLib.fc.d日付関係.月末(i対象月) Then
                '対象月の期間に入っている
                m候補支援事業者.Add(m直前まで支援事業者)
                m候補支援事業者.Add(v.Value)
            End If
            m直前まで支援事業者 = v.Value
        Next

        Dim flgIsJisya As Boolean = False
        Dim flgIsTasya As Boolean = False
        Dim flgIsTasya_微小 As Boolean = False
        ' Each candidate is looked up under 73, 75 and then 77, stopping at the first hit.
        For Each v支援事業者 As String In m候補支援事業者
            Dim hit小規模系 As Boolean = False


            Dim s種類 As Integer = 43
            Dim sPK_事業所 As String = ""
            Dim sJigyosyoNo As String = ""
            For Each s種類 In New Integer() _
                              { _
                                73,
                                75,
                                77
                              }
                mCashManager.Get_サービス事業所情報_JigyosyoNo(s種類, v支援事業者, sJigyosyoNo, sPK_事業所, False, "", "", True)
                If sJigyosyoNo <> "" Then
                    hit小規模系 = True
                    Exit For
                End If
            Next

            ' The split between own and other offices comes from c請求_保険証情報.Is自社の居宅支援事業所, which
            ' receives the care level.
            If c請求_保険証情報.Is自社の居宅支援事業所(v支援事業者, i要介護度) Then
                '自
                If hit小規模系 Then
                    flgIsJisya = True
                End If
            Else
                '他
                If hit小規模系 Then
                    flgIsTasya = True
                End If
                ' An other company's office without small-scale services is probed under 43. Once
                ' one such office is found, no further probes are made.
                If hit小規模系 = False AndAlso flgIsTasya_微小 = False Then
                    mCashManager.Get_サービス事業所情報_JigyosyoNo(43, v支援事業者, sJigyosyoNo, sPK_事業所, False, "", "", True)
                    If sJigyosyoNo <> "" Then
                        flgIsTasya_微小 = True
                    End If
                End If
            End If
        Next

        ' True only when, within the month, one of the company's own agencies and another
        ' company's agency both handle 73, 75 or 77, and no other company's agency without those
        ' services was found.
        Return (flgIsJisya AndAlso
                flgIsTasya AndAlso
                flgIsTasya_微小 = False)
    End Function

    ''' <summary>
    ''' Hides the checkbox first. It is shown only when its notification date is not the first of a
    ''' month, a care level is selected, and Is月途中_自他小規模 is True for that date's month. In every
    ''' other case it is also unticked.
    ''' </summary>
    Private Sub Set自社給付管理CheckBoxVisible(ByVal i支援事業者変更履歴 As SortedDictionary(Of Date, String),
                                               ByVal chk自社給付管理 As CheckBox,
                                               ByVal i届出年月日 As Date)
        chk自社給付管理.Visible = False
        ' For a date on the 1st, the day before falls in the previous month, so the two month
        ' starts differ and the box stays hidden.
        If mAdo.isNullDate(i届出年月日) OrElse
           FCLib.fc.d日付関係.月初(i届出年月日.AddDays(-1)) <> FCLib.fc.d日付関係.月初(i届出年月日) Then
            chk自社給付管理.Checked = False
        Else
            Dim cmb要介護度の値 As cComboData
            cmb要介護度の値 = CType(クライアントForm.cmb要介護度.SelectedItem, cComboData)
            If cmb要介護度の値 Is Nothing Then
                chk自社給付管理.Checked = False
            Else
                If Is月途中_自他小規模(i支援事業者変更履歴,
                                   FCLib.fc.d日付関係.月初(i届出年月日),
                                   cmb要介護度の値.内部キー) = False Then
                    chk自社給付管理.Checked = False
                Else
                    chk自社給付管理.Visible = True
                End If
            End If
        End If

    End Sub

    Private Sub Set自社給付管理Visible()
        ' Only small-scale multi-function editions show these checkboxes. Returning during
        ' data-to-screen transfer avoids recomputing on every control that is filled in.
        If FCLib.fc.Is小規模多機能版_認証済み = False Then Return
        If IsData2Screen処理中 Then Return
        If mData.FK_利用者 = "" Then Return
        ' The linked set is rebuilt on each call, so links from a previous agency layout do not
        ' carry over.
        m自社給付管理_同月連動_CheckBoxes.Clear()

        Dim flg提供ありの月 As Boolean
        With クライアントForm
            ' The history is keyed by notification date. Two agencies with the same date keep only
            ' the one added last, which is the higher slot.
            Dim m支援事業者変更履歴 As New SortedDictionary(Of Date, String)

            ' A slot enters the history only with both an agency and a date. The stored value is
            ' the agency's office number.
            If .cmb支援事業者1.SelectedItem IsNot Nothing AndAlso
                Not mAdo.isNullDate(.date支援事業者_届出年月日1._My日付) Then
                m支援事業者変更履歴(.date支援事業者_届出年月日1._My日付) = CType(クライアントForm.cmb支援事業者1.SelectedItem, cComboData).内部キー
            End If

            If .cmb支援事業者2.SelectedItem IsNot Nothing AndAlso
                Not mAdo.isNullDate(.date支援事業者_届出年月日2._My日付) Then
                m支援事業者変更履歴(.date支援事業者_届出年月日2._My日付) = CType(クライアントForm.cmb支援事業者2.SelectedItem, cComboData).内部キー
            End If
            If .cmb支援事業者3.SelectedItem IsNot Nothing AndAlso
                Not mAdo.isNullDate(.date支援事業者_届出年月日3._My日付) Then
                m支援事業者変更履歴(.date支援事業者_届出年月日3._My日付) = CType(クライアントForm.cmb支援事業者3.SelectedItem, cComboData).内部キー
            End If

            ' Box 1_2 covers the change to slot 2 and box 2_3 the change to slot 3. Each is judged
            ' in the month of that slot's notification date.
            Set自社給付管理CheckBoxVisible(m支援事業者変更履歴, .chk自社給付管理_1_2, .date支援事業者_届出年月日2._My日付)

            Set自社給付管理CheckBoxVisible(m支援事業者変更履歴, .chk自社給付管理_2_3, .date支援事業者_届出年月日3._My日付)

            flg提供ありの月 = (.chk自社給付管理_1_2.Visible OrElse .chk自社給付管理_2_3.Visible)
            .lbl自社給付管理.Visible = flg提供ありの月
            .lbl自社給付管理Line.Visible = flg提供ありの月

            ' When both changes fall in the same month the two checkboxes are linked, so ticking
            ' one ticks the other.
            If .chk自社給付管理_1_2.Visible AndAlso .chk自社給付管理_2_3.Visible Then
                ' Linking happens only when both boxes are visible and both changes fall in the
                ' same month.
                If FCLib.fc.d日付関係.月初(.date支援事業者_届出年月日2._My日付) =
                    FCLib.fc.d日付関係.月初(.date支援事業者_届出年月日3._My日付) Then
                    Me.m自社給付管理_同月連動_CheckBoxes.Add(.chk自社給付管理_1_2)
                    Me.m自社給付管理_同月連動_CheckBoxes.Add(.chk自社給付管理_2_3)
                End If
            End If
        End With
    End Sub

End Class
