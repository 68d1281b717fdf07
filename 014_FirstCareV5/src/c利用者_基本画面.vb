' Drives the user basic-information screen, loading one user into mData (a cデータ_利用者_基本), showing
' it on the form, checking it in IsDataOK and saving or deleting it through the base class. The
' constructor must finish before the other methods run, because it adds extra controls, wires the
' event handlers, builds the control list that mData is created from, fills the hospital and
' pharmacy combos, and sets up the service-usage helper. Selecting a user in the shared category
' list sets mFirstCare_共通情報.Selected利用者Key and calls クライアントForm_Myプログラム開始, which reloads only when
' that key differs from mData.PK_利用者. After a successful save, the cached user record is updated
' and the hospital lists are rebuilt, so other users' entries reflect the new values. Bank and
' branch code lists are held in Shared fields, so every instance of this screen sees the same
' lists.
Option Strict Off
Option Explicit On
Partial Public Class c利用者_基本画面
    Inherits c画面_基本

    ''' <summary>
    ''' The form this controller owns. クライアントForm_Nothing sets it to Nothing, and クライアントForm_最小化
    ''' checks for that state before touching it.
    ''' </summary>
    Private WithEvents クライアントForm As FirstCareV5.f利用者_基本画面

    '2016/4/18利用者登録　TMSから取得機能
    Private mTmsCsuId As String = String.Empty
    ''' <summary>
    ''' Set to True by Click_新規ボタン only when the base new-record flow ends in the 再表示 or キャンセル
    ''' status. クライアントForm_btnTmsから取得_Click clears it before calling that method and stops if it is
    ''' still False afterwards.
    ''' </summary>
    Private is利用者の初期化がされた As Boolean = False

    ''' <summary>
    ''' The table name passed to the data object. bc保存時に二重登録の可否確認 also uses it for its
    ''' duplicate-name query.
    ''' </summary>
    Public Const DB_TBL_NAME As String = "M_利用者_個人"
    Private mData As cデータ_利用者_基本

    ''' <summary>
    ''' Each helper watches one name textbox and raises Converted with the reading of the converted
    ''' text. The handlers near the end of the class append that reading to the matching kana
    ''' textbox.
    ''' </summary>
    Private WithEvents m姓ふりがな As IMEComp.Furigana
    Private WithEvents m名ふりがな As IMEComp.Furigana

    Private m病院or薬局リスト() As cComboData

    ''' <summary>
    ''' True only while MyBase.InvokeData2Screen runs. The hospital and pharmacy combo handler
    ''' returns at once while it is True, so loading a record's values into those combos does not
    ''' overwrite the loaded contact fields with cached ones.
    ''' </summary>
    Private isInvokeData2Screen中 As Boolean = False

	Public Sub New()
		Me.クライアントForm = New FirstCareV5.f利用者_基本画面

        With クライアントForm
            With クライアントForm.grpサービス開始_中止情報
                ' Shrinks the service start/stop group by 40 px to make room below it for the
                ' short-stay day-count label, input box and note added next.
                .Height = .Height - 40
            End With

            Dim c As New System.Windows.Forms.Label
            ' The label text is built from the Japanese-era year and month two months before the
            ' fixed date literal. Replacing "年0" with "年" drops a leading zero from a single-digit
            ' month.
            c.Text = Replace(fc.d日付関係.和暦YM(fc.d日付関係.翌月または前月(#4/1/2018#, -2), False), "年0", "年") & "末までの短期入所利用累計日数："
            クライアントForm.grpサービス開始_中止情報.Parent.Controls.Add(c)
            ' The label is placed 6 px below the group's bottom edge (2 + 4) and 133 px right of
            ' its left edge (150 - 17).
            c.Top = 2 + クライアントForm.grpサービス開始_中止情報.Top + クライアントForm.grpサービス開始_中止情報.Height + 4
            c.Left = 150 + クライアントForm.grpサービス開始_中止情報.Left - 17
            c.Width = 240

            Dim n As New MyNumeric
            クライアントForm.grpサービス開始_中止情報.Parent.Controls.Add(n)
            n.BackColor = Color.White
            ' A MaxLength of 3 limits the day count to at most three digits. The box sits 4 px
            ' higher than the label so their text lines up, and it starts right where the 240 px
            ' label ends.
            n.TextBox1.MaxLength = 3
            n.Top = c.Top - 4
            n.Left = c.Left + c.Width + 0
            n.Width = 28
            ' The Tag holds a field name and a type, separated by a comma. The control is added to
            ' the form before MyBase.CreateControlList is called further down.
            n.Tag = "制度改正直前の短期入所利用_日数,int"


            Dim l2 As New System.Windows.Forms.Label
            クライアントForm.grpサービス開始_中止情報.Parent.Controls.Add(l2)
            l2.Top = c.Top
            l2.Left = n.Left + n.Width + 4
            l2.Text = "日"

            Dim l As New System.Windows.Forms.Label
            クライアントForm.grpサービス開始_中止情報.Parent.Controls.Add(l)
            ' The note goes 4 px less than one label height below the day-count label. AutoSize
            ' lets the long sentence widen the label, and BringToFront keeps it from being drawn
            ' under the group box it may overlap.
            l.Top = c.Top + c.Height - 4
            l.Left = c.Left
            l.Text = "※被保険者証の更新時には「0」日に戻してください。"
            l.AutoSize = True
            l.BringToFront()


            クライアントForm.lbl小規模系_開始日ガイダンス.Visible = False

            ' In the small multi-function edition, the second date box gets a white background,
            ' the regular-visit checkbox is hidden and the start-date guidance label is shown.
            If fc.Is小規模多機能版_認証済み Then
                .MyDate2.BackColor = Color.White
                .chk定期巡回の利用者.Visible = False
                クライアントForm.lbl小規模系_開始日ガイダンス.Visible = True
            End If
            ' In the composite-service edition, the guidance tooltip text is rewritten: each "訪問"
            ' becomes "訪問介護・訪問看護". The label is then shown.
            If fc_.Is複合型サービス版_認証済み Then
                クライアントForm.ToolTip2.SetToolTip(クライアントForm.lbl小規模系_開始日ガイダンス, Replace(クライアントForm.ToolTip2.GetToolTip(クライアントForm.lbl小規模系_開始日ガイダンス), "訪問", "訪問介護・訪問看護"))
                クライアントForm.lbl小規模系_開始日ガイダンス.Visible = True
            End If
            ' The tab for the integrated user code is removed from the TabControl when the journal
            ' feature is not in use. Later code therefore cannot assume that tab page is still
            ' attached.
            If Not K_管理情報Provider.Is仕訳機能利用() Then
                .TabControl1.TabPages.Remove(.TabPage統合利用者コード)
            End If
        End With

        ' MyButton1 opens the bank master dialog (クライアントForm_btn銀行マスターClick). The handler is
        ' always attached, but the button is visible only when fc._IsDebug is set.
        AddHandler クライアントForm.MyButton1._MyClick, AddressOf クライアントForm_btn銀行マスターClick
        If fc._IsDebug Then
            クライアントForm.MyButton1.Visible = True
        Else
            クライアントForm.MyButton1.Visible = False
        End If
        初期処理前_コントロール非表示()

        With クライアントForm
            ' The four payment-method radio captions come from the data class. IsDataOK and the
            ' debit checks compare stored values against these captions, so the captions and the
            ' stored values must stay the same text.
            .radioお支払い方法_集金.Text = cデータ_利用者_基本.支払い方法_現金集金()
            .radioお支払い方法_指定口座振込.Text = cデータ_利用者_基本.支払い方法_口座振込み()
            .radioお支払い方法_口座自動引落.Text = cデータ_利用者_基本.支払い方法_自動引落し()
            .radioお支払い方法_その他.Text = cデータ_利用者_基本.支払い方法_その他()
        End With

        ' The Furigana helpers must be created before AddHandler_Sub and before the form is used,
        ' because their Converted events feed the kana textboxes.
        m姓ふりがな = New IMEComp.Furigana(クライアントForm.txt姓)
        m名ふりがな = New IMEComp.Furigana(クライアントForm.txt名)

        AddHandler_Sub()

        ' The form is registered with Run and marked as loaded before MyBase.CreateControlList
        ' runs and before mData is created from that list. The extra controls built above are
        ' already on the form at this point.
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Dim ctlList As List(Of cItemData) = MyBase.CreateControlList()

        mData = New cデータ_利用者_基本(ctlList, DB_TBL_NAME)

        クライアントForm.txt写真Key名.Left = -1000

        ' The facility editions show every control in the service start/stop group. Only the 特養
        ' edition shows the old-placement checkbox, and the copy-facility-address button is
        ' hidden. Other editions show the residence checkboxes and the copy button only when the
        ' senior-housing edition is licensed.
        If fc.Is老健版 OrElse fc.Is特養版 OrElse fc.Is生活介護版 Then
            '表示
            For Each i As Control In クライアントForm.grpサービス開始_中止情報.Controls
                i.Visible = True
            Next
            クライアントForm.chk旧措置入所者.Visible = fc.Is特養版
            クライアントForm.CheckBox24.Visible = False

            クライアントForm.btn施設住所から複写.Visible = False
        Else
            クライアントForm.CheckBox14.Visible = fc.Is高齢者住宅版_認証済み
            クライアントForm.CheckBox24.Visible = fc.Is高齢者住宅版_認証済み

            クライアントForm.btn施設住所から複写.Visible = fc.Is高齢者住宅版_認証済み
        End If

        ' Fills the four hospital and pharmacy combos once at construction. bc保存成功 calls it again
        ' after each save that is not part of a screen switch.
        make病院名or薬局名リスト()

        mご利用サービスManager = New cご利用サービス
        ' The service helper receives the two radio buttons, the group of service checkboxes and
        ' an array from the cache. It reads the own-office services from mCashManager itself, so
        ' the cache must already be loaded at this point.
        mご利用サービスManager.Init(クライアントForm.RadioButton3, クライアントForm.RadioButton4, クライアントForm.GroupBox13, mCashManager.get_旧仕様互換のためのサービス種類別FK_事業所array(False))

    End Sub


    ''' <summary>
    ''' Entry point when the screen is shown or a user is chosen. A reload happens only when the
    ''' selected key differs from the loaded PK, so calling it again for the same user keeps the
    ''' current screen contents. The two branches differ only in which new-record button is passed
    ''' to the show-all call, and whether btn新規登録_TM is passed to the enable call. Controls are
    ''' enabled only when a user key is selected.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()

        If mData.PK_利用者 <> mFirstCare_共通情報.Selected利用者Key Then
            initialize郵便番号住所取得可能フラグ()
            ' key1 is the selected user key, and it is formatted into the default filter "[PK_利用者]
            ' = '{0}'". The other arguments are empty, so the stored filter and keys are left as
            ' they are.
            InvokeLoadData("", mFirstCare_共通情報.Selected利用者Key, "", "", "", "")
            InvokeData2Screen()
        End If

        クライアントForm.btn新規作成.Visible = False
        クライアントForm.btn新規登録_TM.Visible = False
        If IsVisibleBtnTmsから取得() Then
            初期処理前_コントロール全表示(New Control() {クライアントForm.zBase口座振替, クライアントForm.btn新規作成})
            MyBase.初期状態_コントロール全有効化("" <> mFirstCare_共通情報.Selected利用者Key, New Control() {クライアントForm.btn新規登録_TM})
        Else
            初期処理前_コントロール全表示(New Control() {クライアントForm.zBase口座振替, クライアントForm.btn新規登録_TM})
            MyBase.初期状態_コントロール全有効化("" <> mFirstCare_共通情報.Selected利用者Key)
        End If

        Notifyカテゴリ別共通リスト_Refresh()
        bcShow利用者パネル(mFirstCare_共通情報.Selected利用者Key)
        クライアントForm.Focus()
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function

    Public Overrides ReadOnly Property Is新規作成時の複写あり() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Checks run in a fixed order. The first failure shows a message, usually moves focus to the
    ''' field and returns False. Some checks also change mData on the way: kana fields are
    ''' normalised, the deposit type may be forced, the customer number is uppercased and long
    ''' hospital names are cut. The base class saves only when this returns True.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        With mData
            If .姓 = "" Then
                PropMsg.Show("6201", MsgBoxStyle.OkOnly, "姓")
                クライアントForm.txt姓.Focus()
                Return False
            ElseIf .姓_ﾌﾘｶﾞﾅ = "" Then
                PropMsg.Show("6201", MsgBoxStyle.OkOnly, "姓のふりがな")
                クライアントForm.txt姓_かな.Focus()
                Return False
            ElseIf .名 = "" Then
                PropMsg.Show("6201", MsgBoxStyle.OkOnly, "名")
                クライアントForm.txt名.Focus()
                Return False
            ElseIf .名_ﾌﾘｶﾞﾅ = "" Then
                PropMsg.Show("6201", MsgBoxStyle.OkOnly, "名のふりがな")
                クライアントForm.txt名_かな.Focus()
                Return False

            ' Gender is chosen with radio buttons, so no single control is focused on failure;
            ' only the message is shown.
            ElseIf .性別 = "" Then
                PropMsg.Show("6202", MsgBoxStyle.OkOnly, "性別")
                Return False

            ElseIf mAdo.isNullDate(.生年月日) Then
                PropMsg.Show("6201", MsgBoxStyle.OkOnly, "生年月日")
                クライアントForm.date生年月日.Focus()
                Return False
            ' A responsible staff member is required only in 居宅支援 mode, and only when the user is
            ' not marked 自立.
            ElseIf .担当者コード_利用者 = "" AndAlso fc.Is居宅支援モード AndAlso .自立 = False Then
                PropMsg.Show("6202", MsgBoxStyle.OkOnly, "担当者")
                クライアントForm.MyCombo職員情報1.Focus()
                Return False
            End If

            Dim r As cCashRiyosya

            ' Scans the cached users for another record with the same family and given name but a
            ' different PK. The first such match asks a Yes/No question: No cancels the save, Yes
            ' stops the scan. bc保存時に二重登録の可否確認 repeats this check against the database.
            For Each r In mCashManager.mRiyosya
                If Not r Is Nothing Then
                    If r.Sei = .姓 AndAlso _
                       r.Mei = .名 Then
                        If r.PK_Key <> mData.PK_利用者 Then
                            Dim r1 As MsgBoxResult = PropMsg.Show("3305", MsgBoxStyle.YesNo, "")
                            If r1 = MsgBoxResult.No Then Return False
                            Exit For
                        End If
                    End If
                End If
            Next

            ' The stop date and the stop reason must be given together. For example, a reason with
            ' no date gives the first message, and a date with no reason gives the second. Leaving
            ' both empty passes.
            If (Not mAdo.isNullDate(.サービス終了日)) OrElse ("" <> .サービス終了理由) Then
                If mAdo.isNullDate(.サービス終了日) Then
                    MsgBox("サービス中止理由を指定したときは、サービス中止日付を設定してください。")
                    Return False
                ElseIf "" = .サービス終了理由 Then
                    MsgBox("サービス中止日付を設定したときは、サービス中止理由を指定してください。")
                    Return False
                End If
            End If

            ' Choosing "その他" requires a description. The description is also rejected if it equals
            ' one of the other three method captions, so a standard method cannot be entered as
            ' free text.
            If .支払方法 = クライアントForm.radioお支払い方法_その他.Text AndAlso _
               "" = .支払方法_その他 Then
                MsgBox("支払い方法が「その他」のとき、「その他の内容」を入力してください。")
                クライアントForm.histお支払い方法_その他.Focus()
                Return False
            End If
            If "" = .支払方法_その他 Then
                '処理なし

            ElseIf .支払方法_その他 = クライアントForm.radioお支払い方法_集金.Text _
                OrElse .支払方法_その他 = クライアントForm.radioお支払い方法_指定口座振込.Text _
                OrElse .支払方法_その他 = クライアントForm.radioお支払い方法_口座自動引落.Text _
                Then
                MsgBox("「その他の内容」には、「" & クライアントForm.radioお支払い方法_集金.Text & "」「" & クライアントForm.radioお支払い方法_指定口座振込.Text & "」「" & クライアントForm.radioお支払い方法_口座自動引落.Text & "」以外" & vbCr & "を指定してください。")
                クライアントForm.histお支払い方法_その他.Focus()
                Return False
            End If

            ' The bank-account checks run only when the IsDebug_口座振替 setting is on, the payment
            ' method contains the auto-debit caption and the skip-required-checks box is
            ' unchecked.
            If PropIni_.IsDebug_口座振替 Then
                If 0 < InStr(.支払方法, クライアントForm.radioお支払い方法_口座自動引落.Text) AndAlso _
                   .引落し必須項目チェックなし = False Then
                    If "" = .引落とし銀行番号 Then
                        PropMsg.Show("6201", MsgBoxStyle.OkOnly, "金融機関コード")
                        クライアントForm.MyHistoryCombo4.Focus()
                        Return False
                    ElseIf Not (fc.s文字関係.Is全部数字(.引落とし銀行番号) AndAlso 4 = Len(.引落とし銀行番号)) Then
                        MsgBox("金融機関コードには、4桁の数字を入力してください。")
                        If Not My.Computer.Keyboard.ShiftKeyDown Then
                            クライアントForm.MyHistoryCombo4.Focus()
                            Return False
                        End If
                    End If

                    ' When the company's collection agent is the ゆうちょ銀行 entry, the user's bank
                    ' code must be "9900", as the message states. This check has no Shift bypass.
                    If mCashManager.mJisyaJoho.集金代行会社 = c集金代行業者_0基本.en集金代行業者.ゆうちょ銀行.ToString Then
                        If "9900" <> .引落とし銀行番号 Then
                            MsgBox("自社の集金代行業者が「ゆうちょ銀行」のとき、" & vbCr & _
                                    "利用者の金融機関コードは「9900(ゆうちょ銀行)」です。")
                            Return False
                        End If
                    End If

                    If "" = .引落とし銀行名 Then
                        PropMsg.Show("6201", MsgBoxStyle.OkOnly, "金融機関名")
                        クライアントForm.MyHistoryCombo1.Focus()
                        Return False
                    End If
                    If "" = .引落とし銀行名_カナ Then
                        PropMsg.Show("6201", MsgBoxStyle.OkOnly, "金融機関のカナ名")
                        クライアントForm.MyHistoryCombo1.Focus()
                        Return False
                    End If
                    ' The kana name is first converted by Convert一部の有効な文字列 and stored back. Then
                    ' Find全銀フォーマット上での無効な文字 returns the 1-based position of the first character not
                    ' allowed in the 全銀 format, or 0 when there is none. For example, a result of
                    ' 3 makes Mid show the third character.
                    .引落とし銀行名_カナ = cV4_データ_売掛入金.Convert一部の有効な文字列(.引落とし銀行名_カナ)
                    Dim 無効カウント As Integer = cV4_データ_売掛入金.Find全銀フォーマット上での無効な文字(.引落とし銀行名_カナ, False, False)
                    If 0 < 無効カウント Then
                        MsgBox("金融機関ｶﾅ名に使用できない文字が含まれています。 - " & 無効カウント & " 文字目の「" & Mid(.引落とし銀行名_カナ, 無効カウント, 1) & "」")
                        Return False
                    End If

                    If "" = .引落とし銀行支店番号 Then
                        PropMsg.Show("6201", MsgBoxStyle.OkOnly, "支店コード")
                        クライアントForm.MyHistoryCombo6.Focus()
                        Return False
                    ElseIf Not (fc.s文字関係.Is全部数字(.引落とし銀行支店番号) AndAlso 3 = Len(.引落とし銀行支店番号)) Then
                        MsgBox("支店コードには、3桁の数字を入力してください。")
                        If Not My.Computer.Keyboard.ShiftKeyDown Then
                            クライアントForm.MyHistoryCombo6.Focus()
                            Return False
                        End If
                    End If
                    If "" = .引落とし銀行支店名 Then
                        PropMsg.Show("6201", MsgBoxStyle.OkOnly, "支店名")
                        クライアントForm.MyHistoryCombo2.Focus()
                        Return False
                    End If
                    If "" = .引落とし銀行支店名_カナ Then
                        PropMsg.Show("6201", MsgBoxStyle.OkOnly, "支店のカナ名")
                        クライアントForm.MyHistoryCombo2.Focus()
                        Return False
                    End If
                    .引落とし銀行支店名_カナ = cV4_データ_売掛入金.Convert一部の有効な文字列(.引落とし銀行支店名_カナ)
                    無効カウント = cV4_データ_売掛入金.Find全銀フォーマット上での無効な文字(.引落とし銀行支店名_カナ, False, False)
                    If 0 < 無効カウント Then
                        MsgBox("支店ｶﾅ名に使用できない文字が含まれています。 - " & 無効カウント & " 文字目の「" & Mid(.引落とし銀行支店名_カナ, 無効カウント, 1) & "」")
                        Return False
                    End If

                    ' The deposit type must convert to 1 or 2 through fc.ToInt. bcInitCombo fills
                    ' this combo with items that begin with "1." and "2.".
                    If "" = .預金科目 OrElse (1 <> fc.ToInt(.預金科目, False) AndAlso 2 <> fc.ToInt(.預金科目, False)) Then
                        MsgBox("預金科目は「1.普通預金」「2.当座預金」のどちらかを選択してください。")
                        クライアントForm.cmb預金科目.Focus()
                        Return False
                    End If
                    ' For bank code "9900", any deposit type other than 1 is replaced with
                    ' "1.普通預金" after the message, and validation continues rather than failing.
                    If "9900" = .引落とし銀行番号 AndAlso 1 <> fc.ToInt(.預金科目, False) Then
                        MsgBox("ゆうちょ銀行の預金科目は「1.普通預金」の固定です。")
                        .預金科目 = "1.普通預金"
                    End If
                    If "" = .口座番号 Then
                        PropMsg.Show("6201", MsgBoxStyle.OkOnly, "口座番号")
                        クライアントForm.TextBox15.Focus()
                        Return False
                    ElseIf Not (fc.s文字関係.Is全部数字(.口座番号) AndAlso 7 >= Len(.口座番号)) Then
                        MsgBox("口座番号には、1～7桁の数字を入力してください。")
                        If Not My.Computer.Keyboard.ShiftKeyDown Then
                            クライアントForm.TextBox15.Focus()
                            Return False
                        End If
                    End If
                    If "" = .預金者名 Then
                        PropMsg.Show("6201", MsgBoxStyle.OkOnly, "口座名義")
                        クライアントForm.TextBox16.Focus()
                        Return False
                    End If
                    If "" = .預金者名_カナ Then
                        PropMsg.Show("6201", MsgBoxStyle.OkOnly, "口座名義のカナ名")
                        クライアントForm.TextBox16.Focus()
                        Return False
                    End If
                    .預金者名_カナ = cV4_データ_売掛入金.Convert一部の有効な文字列(.預金者名_カナ)
                    無効カウント = cV4_データ_売掛入金.Find全銀フォーマット上での無効な文字(.預金者名_カナ, False, False)
                    If 0 < 無効カウント Then
                        MsgBox("口座名義に使用できない文字が含まれています。 - " & 無効カウント & " 文字目の「" & Mid(.預金者名_カナ, 無効カウント, 1) & "」")
                        Return False
                    End If
                    ' The direct-debit start date is required. An end date is optional, but it may
                    ' not be earlier than the start date; the same day passes.
                    If mAdo.isNullDate(.口座振替_開始日) Then
                        MsgBox("利用期間の開始日を入力してください。")
                        クライアントForm.MyDate5.Focus()
                        Return False
                    End If
                    If Not mAdo.isNullDate(.口座振替_終了日) AndAlso _
                       .口座振替_開始日 > .口座振替_終了日 Then
                        MsgBox("利用期間の終了日が開始日よりも過去の日付です。")
                        クライアントForm.MyDate6.Focus()
                        Return False
                    End If

                    クライアントForm.MyHistoryCombo3._Myデータ取得または設定 = .引落とし銀行名_カナ
                    クライアントForm.MyHistoryCombo9._Myデータ取得または設定 = .引落とし銀行支店名_カナ

                    クライアントForm.TextBox20.Text = .預金者名_カナ

                    ' _CreateInstance returns the collection-agent object for the company
                    ' settings. When it is Nothing, or its customer-number box is not shown, the
                    ' customer-number checks below are skipped.
                    Dim c As c集金代行業者_0基本 = c集金代行業者_0基本._CreateInstance(mCashManager.mJisyaJoho, 0, Nothing, False)
                    If c Is Nothing Then
                    ElseIf c._pIs利用者基本画面_顧客番号枠_表示 Then
                        ' The customer number is uppercased before the invalid-character check,
                        ' which is called here with both extra flags set to True, unlike the kana
                        ' checks.
                        .顧客番号 = UCase(.顧客番号)
                        Dim 無効カウント12 As Integer = cV4_データ_売掛入金.Find全銀フォーマット上での無効な文字(.顧客番号, True, True)
                        If 0 < 無効カウント12 Then
                            MsgBox("顧客番号に使用できない文字が含まれています。 - " & 無効カウント12 & " 文字目の「" & Mid(.顧客番号, 無効カウント12, 1) & "」")
                            Return False
                        End If
                        ' Looks up which cached user already holds this customer number. The
                        ' result is used only when the agent defines a nonzero customer-number
                        ' length.
                        Dim r1 As cCashRiyosya = c.Get入力顧客番号_利用者キャッシュ(.顧客番号)
                        If 0 = c._p利用者基本_顧客番号_長さ Then
                        Else
                            ' Check利用者基本_顧客番号 returns an error text, or an empty string when the
                            ' number is acceptable. Holding Shift lets the save continue past a
                            ' reported error.
                            Dim msg As String = c.Check利用者基本_顧客番号(.顧客番号)
                            If "" <> msg Then
                                MsgBox(msg)
                                If Not My.Computer.Keyboard.ShiftKeyDown Then Return False
                            End If

                            ' The number is accepted when the user holding it is this user, or
                            ' when no user holds it (empty PK). If the on-screen box then differs
                            ' from the stored value, the box is overwritten and the user is told.
                            If .PK_利用者 = r1.PK_Key OrElse "" = r1.PK_Key Then
                                If クライアントForm.TextBox21.Text <> .顧客番号 Then
                                    クライアントForm.TextBox21.Text = .顧客番号
                                    MsgBox("顧客番号を20桁に調整しました。")
                                End If
                            Else
                                '更新キー(PK_利用者)は別のとき
                                MsgBox("顧客番号「" & .顧客番号 & "」は既に他の利用者に指定済みです。 - " & r1.simei & " " & IIf(r1.IsYuko, "", "【無効】"))
                                If Not My.Computer.Keyboard.ShiftKeyDown Then Return False
                            End If
                        End If
                    End If

                End If
            End If

            ' Each of the four medical names is checked the same way. It is encoded, then split
            ' into lines of max長文字列 / 2 = 20 characters. ReDim Preserve makes the array at least
            ' three elements long, so element 2 can be read even when fewer lines came back. A
            ' non-empty third line means the name did not fit in two lines, and the user is asked
            ' to go on.
            Dim max長文字列 As Integer = 40
            Dim msg主治医_1 As String = "「{0}」が長すぎるので、全角{1}文字までとします。" & vbCr & vbCr & "続行しますか？"

            Dim s1 As String = fc.s文字関係.EncodeChar(.主治医_病院名, True)
            Dim sArr1 As String() = fc.s文字関係.MakeSentence(s1, max長文字列 / 2, vbCrLf, False, False)
            ReDim Preserve sArr1(2)
            If sArr1(2) <> "" Then
                If MsgBox(String.Format(msg主治医_1, "主治医１病院名", CInt(max長文字列 / 2)), MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Return False
                Else
                    ' When the user accepts, the encoded text is cut to 40 half-width units by
                    ' Mid_半角文字数指定 and stored in place of the original name.
                    .主治医_病院名 = fc.s文字関係.Mid_半角文字数指定(s1, max長文字列, False)
                End If
            End If

            ' The same two-line limit check, applied to the second hospital name.
            s1 = fc.s文字関係.EncodeChar(.歯科医_病院名, True)
            sArr1 = fc.s文字関係.MakeSentence(s1, max長文字列 / 2, vbCrLf, False, False)
            ReDim Preserve sArr1(2)
            If sArr1(2) <> "" Then
                If MsgBox(String.Format(msg主治医_1, "主治医２病院名", CInt(max長文字列 / 2)), MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Return False
                Else
                    .歯科医_病院名 = fc.s文字関係.Mid_半角文字数指定(s1, max長文字列, False)
                End If
            End If

            ' The same two-line limit check, applied to the third hospital name.
            s1 = fc.s文字関係.EncodeChar(.医療情報3_病院名, True)
            sArr1 = fc.s文字関係.MakeSentence(s1, max長文字列 / 2, vbCrLf, False, False)
            ReDim Preserve sArr1(2)
            If sArr1(2) <> "" Then
                If MsgBox(String.Format(msg主治医_1, "主治医３病院名", CInt(max長文字列 / 2)), MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Return False
                Else
                    .医療情報3_病院名 = fc.s文字関係.Mid_半角文字数指定(s1, max長文字列, False)
                End If
            End If

            ' The same two-line limit check, applied to the pharmacy name. Only after all four
            ' pass does the method return True.
            s1 = fc.s文字関係.EncodeChar(.薬局_薬局名, True)
            sArr1 = fc.s文字関係.MakeSentence(s1, max長文字列 / 2, vbCrLf, False, False)
            ReDim Preserve sArr1(2)
            If sArr1(2) <> "" Then
                If MsgBox(String.Format(msg主治医_1, "薬局名", CInt(max長文字列 / 2)), MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Return False
                Else
                    .薬局_薬局名 = fc.s文字関係.Mid_半角文字数指定(s1, max長文字列, False)
                End If
            End If
        End With
        Return True

    End Function

    ''' <summary>
    ''' Rebuilds the four hospital and pharmacy combos in order. First come the selected user's own
    ''' names. Then each hospital list's first entry is copied into the other two hospital lists.
    ''' Then come the names of every valid cached user, and last the offices for which
    ''' GetTantoService(31) is True. Each combo item keeps the cSqlString extra value as its
    ''' internal key, which the selection handler later parses.
    ''' </summary>
    Private Sub make病院名or薬局名リスト()


        With クライアントForm
            .cmb主治医_病院名.Items.Clear()
            .cmb歯科医_病院名.Items.Clear()
            .cmb医療情報3_病院名.Items.Clear()
            .cmb薬局名.Items.Clear()
            Dim s主治医1_病院名List As New cSqlString
            Dim s主治医2_病院名List As New cSqlString
            Dim s主治医3_病院名List As New cSqlString
            Dim s薬局名List As New cSqlString

            ' An empty PK_Key means no user is selected, so no own entries are added first.
            Dim r利用者 As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
            If "" <> r利用者.PK_Key Then
                addキャッシュから病院名または薬局名をリストに登録(s主治医1_病院名List, s主治医2_病院名List, s主治医3_病院名List, s薬局名List, r利用者)
            End If
            ' 最も利用している利用者が、先頭になるよう、入れ替え
            If 0 < s主治医1_病院名List.List.Length Then
                s主治医2_病院名List.Add(s主治医1_病院名List.List(0), True, "'", ",", s主治医1_病院名List.ExtraList(0))
                s主治医3_病院名List.Add(s主治医1_病院名List.List(0), True, "'", ",", s主治医1_病院名List.ExtraList(0))
            End If
            If 0 < s主治医2_病院名List.List.Length Then
                s主治医1_病院名List.Add(s主治医2_病院名List.List(0), True, "'", ",", s主治医2_病院名List.ExtraList(0))
                s主治医3_病院名List.Add(s主治医2_病院名List.List(0), True, "'", ",", s主治医2_病院名List.ExtraList(0))
            End If
            If 0 < s主治医3_病院名List.List.Length Then
                s主治医1_病院名List.Add(s主治医3_病院名List.List(0), True, "'", ",", s主治医3_病院名List.ExtraList(0))
                s主治医2_病院名List.Add(s主治医3_病院名List.List(0), True, "'", ",", s主治医3_病院名List.ExtraList(0))
            End If

            ' The existing variable is reused as the loop variable. Nothing entries and invalid
            ' users are skipped; the helper below checks this again.
            For Each r利用者 In mCashManager.mRiyosya
                If Not r利用者 Is Nothing AndAlso r利用者.IsYuko Then
                    '処理続行
                Else
                    Continue For
                End If
                addキャッシュから病院名または薬局名をリストに登録(s主治医1_病院名List, s主治医2_病院名List, s主治医3_病院名List, s薬局名List, r利用者)
            Next

            ' Office entries store only the office PK as the extra value. That key has no tab, so
            ' the selection handler does not copy any user fields for them.
            For Each r事業所 As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2
                If r事業所 Is Nothing Then Continue For
                With r事業所
                    If Not .GetTantoService(31) Then
                        Continue For
                    End If

                    s主治医1_病院名List.Add(.GetKobetuMeisyo(31), True, "'", ",", .PK_サービス事業者)
                    s主治医2_病院名List.Add(.GetKobetuMeisyo(31), True, "'", ",", .PK_サービス事業者)
                    s主治医3_病院名List.Add(.GetKobetuMeisyo(31), True, "'", ",", .PK_サービス事業者)
                    s薬局名List.Add(.GetKobetuMeisyo(31), True, "'", ",", .PK_サービス事業者)
                End With
            Next

            Dim r1 As cComboData
            For i As Integer = 0 To s主治医1_病院名List.List.Length - 1
                r1 = New cComboData(s主治医1_病院名List.List(i), s主治医1_病院名List.ExtraList(i))
                .cmb主治医_病院名.Items.Add(r1)
            Next

            Dim r2 As cComboData
            For i As Integer = 0 To s主治医2_病院名List.List.Length - 1
                r2 = New cComboData(s主治医2_病院名List.List(i), s主治医2_病院名List.ExtraList(i))
                .cmb歯科医_病院名.Items.Add(r2)
            Next

            Dim r3 As cComboData
            For i As Integer = 0 To s主治医3_病院名List.List.Length - 1
                r3 = New cComboData(s主治医3_病院名List.List(i), s主治医3_病院名List.ExtraList(i))
                .cmb医療情報3_病院名.Items.Add(r3)
            Next

            Dim r4 As cComboData
            For i As Integer = 0 To s薬局名List.List.Length - 1
                r4 = New cComboData(s薬局名List.List(i), s薬局名List.ExtraList(i))
                .cmb薬局名.Items.Add(r4)
            Next
        End With


    End Sub

    ''' <summary>
    ''' Adds one user's non-empty names to the matching lists. Each extra value is the user PK, a
    ''' tab, then a marker: "医者", "歯科", "医3" or "薬局". クライアントForm_病院名or薬局名Click splits on that tab
    ''' and picks fields by the marker.
    ''' </summary>
    Private Sub addキャッシュから病院名または薬局名をリストに登録(ByVal io主治医1_病院名List As cSqlString, ByVal io主治医2_病院名List As cSqlString, ByVal io主治医3_病院名List As cSqlString, ByVal io薬局名List As cSqlString, ByVal cr As cCashRiyosya)
        If cr Is Nothing OrElse cr.IsYuko = False Then Return

        If "" <> cr.Syujii_ByoinMei Then
            io主治医1_病院名List.Add(cr.Syujii_ByoinMei, True, "'", ",", cr.PK_Key & vbTab & "医者")
        End If
        If "" <> cr.歯科医_病院名 Then
            io主治医2_病院名List.Add(cr.歯科医_病院名, True, "'", ",", cr.PK_Key & vbTab & "歯科")
        End If
        If "" <> cr.医療情報3_病院名 Then
            io主治医3_病院名List.Add(cr.医療情報3_病院名, True, "'", ",", cr.PK_Key & vbTab & "医3")
        End If

        If "" <> cr.薬局_薬局名 Then
            io薬局名List.Add(cr.薬局_薬局名, True, "'", ",", cr.PK_Key & vbTab & "薬局")
        End If

    End Sub


    Private Sub add病院名または薬局名コンボの先頭に本人情報()
        Dim r利用者 As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
        If "" = r利用者.PK_Key Then Return
        Dim s病院名 As String = r利用者.Syujii_ByoinMei
        If "" <> s病院名 Then
            change病院名コンボ(s病院名, r利用者.PK_Key, "医者", クライアントForm.cmb主治医_病院名)
            If s病院名 <> r利用者.歯科医_病院名 Then
                change病院名コンボ(s病院名, r利用者.PK_Key, "医者", クライアントForm.cmb歯科医_病院名)
            End If
            If s病院名 <> r利用者.医療情報3_病院名 Then
                change病院名コンボ(s病院名, r利用者.PK_Key, "医者", クライアントForm.cmb医療情報3_病院名)
            End If
        End If

        s病院名 = r利用者.歯科医_病院名

        If "" <> s病院名 Then
            change病院名コンボ(s病院名, r利用者.PK_Key, "歯科", クライアントForm.cmb歯科医_病院名)
            If s病院名 <> r利用者.Syujii_ByoinMei Then
                change病院名コンボ(s病院名, r利用者.PK_Key, "歯科", クライアントForm.cmb主治医_病院名)
            End If
            If s病院名 <> r利用者.医療情報3_病院名 Then
                change病院名コンボ(s病院名, r利用者.PK_Key, "歯科", クライアントForm.cmb医療情報3_病院名)
            End If
        End If

        s病院名 = r利用者.医療情報3_病院名

        If "" <> s病院名 Then
            change病院名コンボ(s病院名, r利用者.PK_Key, "医3", クライアントForm.cmb医療情報3_病院名)
            If s病院名 <> r利用者.Syujii_ByoinMei Then
                change病院名コンボ(s病院名, r利用者.PK_Key, "医3", クライアントForm.cmb主治医_病院名)
            End If
            If s病院名 <> r利用者.歯科医_病院名 Then
                change病院名コンボ(s病院名, r利用者.PK_Key, "医3", クライアントForm.cmb歯科医_病院名)
            End If
        End If

        change薬局名コンボ(r利用者.薬局_薬局名, r利用者.PK_Key, "薬局", クライアントForm.cmb薬局名)

    End Sub


    Private Sub change病院名コンボ(ByVal i病院名 As String, ByVal iFK_利用者 As String, ByVal i識別ID As String, ByVal combo As ComboBox)

        If "" = i病院名 Then Return

        Dim c As New cComboData(i病院名, iFK_利用者 & vbTab & i識別ID)
        remove病院名など二重登録のとき事業所情報を削除(combo, i病院名)
        combo.Items.Insert(0, c)

    End Sub
    Private Sub change薬局名コンボ(ByVal i病院名 As String, ByVal iFK_利用者 As String, ByVal i識別ID As String, ByVal cmb薬局名 As ComboBox)

        If "" = i病院名 Then Return

        Dim c As New cComboData(i病院名, iFK_利用者 & vbTab & i識別ID)
        remove病院名など二重登録のとき事業所情報を削除(cmb薬局名, i病院名)
        cmb薬局名.Items.Insert(0, c)

    End Sub
    Private Sub remove病院名など二重登録のとき事業所情報を削除(ByVal combo As ComboBox, ByVal i名称 As String)
        For Each r As cComboData In combo.Items
            With r
                If .表示テキスト情報(0).表示テキスト = i名称 Then
                    combo.Items.Remove(r)
                    Exit For
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Shared handler for the four e-mail buttons. The debug-only block first saves one generated
    ''' record per entry of the designated-city list; it runs only when Shift or Ctrl is held and
    ''' the computer name contains the given text. A False from InvokeSaveData stops in the
    ''' debugger.
    ''' </summary>
    Private Sub クライアントForm_btnEmailClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If fc._IsDebug Then
            If My.Computer.Keyboard.ShiftKeyDown Then
                If 0 < InStr(fc.nネットワーク関係.コンピュータ名, UCase("DEVUSER")) Then
                    For Each c As c医療_請求_利用者情報.c医療_政令指定都市 In c医療_請求_利用者情報.c医療_政令指定都市.pArr政令指定都市リスト
                        mData.姓 = c.pStr名称_保険者
                        mData.姓_ﾌﾘｶﾞﾅ = CStr(New IMEComp.Furigana(クライアントForm.txt姓).GetHashCode)
                        mData.名 = CStr(c.pIsひとまとめ)
                        mData.名_ﾌﾘｶﾞﾅ = StrConv(CStr(c.pIsひとまとめ), VbStrConv.Katakana Or VbStrConv.Narrow)
                        mData.有効フラグ = True
                        mData.生年月日 = fc.d日付関係.西暦YM_Int2Date月初(193001)
                        mData.性別 = "男性"
                        If InvokeSaveData(True) = False Then
                            Stop
                        End If
                    Next
                End If
            End If

            If My.Computer.Keyboard.CtrlKeyDown Then
                If 0 < InStr(fc.nネットワーク関係.コンピュータ名, UCase("DEVUSER")) Then
                    For Each c As c医療_請求_利用者情報.c医療_政令指定都市 In c医療_請求_利用者情報.c医療_政令指定都市.pArr政令指定都市リスト
                        mData.姓 = "退職者"
                        mData.姓_ﾌﾘｶﾞﾅ = "ﾀｲｼｮｸｼｬ"
                        mData.名 = c.pStr名称_保険者
                        mData.名_ﾌﾘｶﾞﾅ = CStr(New IMEComp.Furigana(クライアントForm.txt名).GetHashCode)
                        mData.有効フラグ = True
                        mData.生年月日 = fc.d日付関係.西暦YM_Int2Date月初(193001)
                        mData.性別 = "男性"
                        If InvokeSaveData(True) = False Then
                            Stop
                        End If
                    Next
                End If
            End If
        End If

        ' Answering No leaves without opening anything, even after the debug block above has run.
        If MsgBox("通常使うメーラーを起動しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Return
        End If

        ' The two arrays are parallel: button i goes with textbox i. For example, a click on
        ' btnEmail_連絡先2 (index 2) opens "mailto:" followed by the text of TextBox10.
        Dim btnArr() As Button = New Button() {クライアントForm.btnEmail_本人, クライアントForm.btnEmail_連絡先1, クライアントForm.btnEmail_連絡先2, クライアントForm.btnEmail_連絡先3}
        Dim txtArr() As TextBox = New TextBox() {クライアントForm.TextBox2, クライアントForm.TextBox8, クライアントForm.TextBox10, クライアントForm.TextBox9}
        Dim i As Integer
        For i = 0 To btnArr.Length - 1
            If btnArr(i).Equals(sender) Then
                fc.aシステム関係.URLまたはMailで開く("mailto:" & txtArr(i).Text)
                Exit For
            End If
        Next

    End Sub
    ''' <summary>
    ''' Fills the contact fields next to a hospital or pharmacy combo from the chosen entry. Entries
    ''' built from users carry "PK&lt;tab&gt;marker": their details are first copied from that
    ''' cached user into the office object returned for the key, so the loop below reads one object
    ''' for both kinds of entry.
    ''' </summary>
    Private Sub クライアントForm_病院名or薬局名Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If isInvokeData2Screen中 Then Exit Sub

        Dim combo As ComboBox = sender
        If combo.SelectedItem Is Nothing Then Return
        Dim r As cComboData = combo.SelectedItem

        Dim rjigyosyo As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(r.内部キー)

        Dim sKaMeisyo As String, strTanto1Tel As String, strTanto1Fax As String, strYubinNo As String, strJusyoKen As String
        Dim strJusyoSiku As String, strJusyoSonota1 As String, strJusyoSonota2 As String, strTanto1Simei As String

        If 0 < InStr(r.内部キー, vbTab) Then
            ' The text before the tab is the user PK; for example, "U1<tab>歯科" looks up user U1.
            Dim r利用者 As cCashRiyosya = mCashManager.Get利用者情報(Mid(r.内部キー, 1, InStr(r.内部キー, vbTab) - 1))

            With rjigyosyo
                strTanto1Simei = "" : sKaMeisyo = "" : strTanto1Tel = "" : strTanto1Fax = "" : strYubinNo = "" : strJusyoKen = "" : strJusyoSiku = "" : strJusyoSonota1 = ""
                strJusyoSonota2 = ""
                ' The marker is tested in this order: "歯科", "医3", "薬局"; anything else, including
                ' "医者", takes the doctor fields. The dentist and pharmacy branches have no second
                ' address line, so it is set to empty, and the pharmacy branch has no department
                ' name.
                If 0 < InStr(r.内部キー, "歯科") Then
                    strTanto1Simei = r利用者.歯科医_氏名
                    sKaMeisyo = r利用者.歯科医_病院科名
                    strTanto1Tel = r利用者.歯科医_TEL
                    strTanto1Fax = r利用者.歯科医_FAX
                    strYubinNo = r利用者.歯科医_郵便番号
                    strJusyoKen = r利用者.歯科医_住所_都道府県
                    strJusyoSiku = r利用者.歯科医_住所_市区町村
                    strJusyoSonota1 = r利用者.歯科医_住所_その他1
                    strJusyoSonota2 = ""
                ElseIf 0 < InStr(r.内部キー, "医3") Then
                    strTanto1Simei = r利用者.医療情報3_氏名
                    sKaMeisyo = r利用者.医療情報3_病院科名
                    strTanto1Tel = r利用者.医療情報3_TEL
                    strTanto1Fax = r利用者.医療情報3_FAX
                    strYubinNo = r利用者.医療情報3_郵便番号
                    strJusyoKen = r利用者.医療情報3_住所_都道府県
                    strJusyoSiku = r利用者.医療情報3_住所_市区町村
                    strJusyoSonota1 = r利用者.医療情報3_住所_その他1
                    strJusyoSonota2 = r利用者.医療情報3_住所_その他2
                ElseIf 0 < InStr(r.内部キー, "薬局") Then
                    strTanto1Simei = r利用者.薬局_担当者名
                    sKaMeisyo = ""
                    strTanto1Tel = r利用者.薬局_TEL
                    strTanto1Fax = r利用者.薬局_FAX
                    strYubinNo = r利用者.薬局_郵便番号
                    strJusyoKen = r利用者.薬局_住所_都道府県
                    strJusyoSiku = r利用者.薬局_住所_市区町村
                    strJusyoSonota1 = r利用者.薬局_住所_その他1
                    strJusyoSonota2 = ""
                Else
                    strTanto1Simei = r利用者.Syujii_Simei
                    sKaMeisyo = r利用者.Syujii_ByoinKaMei
                    strTanto1Tel = r利用者.Syujii_TEL
                    strTanto1Fax = r利用者.Syujii_FAX
                    strYubinNo = r利用者.Syujii_YubinNo
                    strJusyoKen = r利用者.Syujii_JusyoKen
                    strJusyoSiku = r利用者.Syujii_JusyoSiku
                    strJusyoSonota1 = r利用者.Syujii_JusyoSonota1
                    strJusyoSonota2 = r利用者.Syujii_JusyoSonota2
                End If
                .担当_1_氏名 = strTanto1Simei
                .担当_1_肩書き = sKaMeisyo
                .担当_1_TEL = strTanto1Tel
                .担当_1_FAX = strTanto1Fax
                .住所_郵便番号 = strYubinNo
                .住所_都道府県 = strJusyoKen
                .住所_市区町村 = strJusyoSiku
                .住所_その他 = strJusyoSonota1
                .住所_その他2 = strJusyoSonota2

            End With
        End If

        ' Walks only the combo's sibling controls and matches their Tags against keywords. The
        ' order matters: name, department, TEL, FAX, postcode, prefecture and city are tested
        ' before the generic "…_住所" test. So a tag containing "都道府県" gets the prefecture, and only
        ' the remaining address tags get the two other-address parts joined together.
        For Each o As Object In combo.Parent.Controls
            Dim sTag As String = CType(o, Control).Tag
            If InStr(sTag, "氏名") > 0 OrElse InStr(sTag, "担当者名") > 0 Then
                If TypeOf (o) Is TextBox Then
                    CType(o, TextBox).Text = rjigyosyo.担当_1_氏名
                End If
            ElseIf InStr(sTag, "科名") > 0 Then
                If TypeOf (o) Is TextBox Then
                    CType(o, TextBox).Text = rjigyosyo.担当_1_肩書き
                End If
            ElseIf InStr(sTag, "TEL") > 0 Then
                If TypeOf (o) Is MyTel Then
                    CType(o, MyTel)._My電話番号 = rjigyosyo.担当_1_TEL
                End If
            ElseIf InStr(sTag, "FAX") > 0 Then
                If TypeOf (o) Is MyTel Then
                    CType(o, MyTel)._My電話番号 = rjigyosyo.担当_1_FAX
                End If
            ElseIf InStr(sTag, "〒") > 0 OrElse InStr(sTag, "郵便番号") > 0 Then
                If TypeOf (o) Is MyYubin Then
                    CType(o, MyYubin).Text = rjigyosyo.住所_郵便番号
                End If
            ElseIf InStr(sTag, "都道府県") > 0 Then
                If TypeOf (o) Is MyHistoryCombo Then
                    CType(o, MyHistoryCombo)._Myデータ取得または設定 = rjigyosyo.住所_都道府県
                End If
            ElseIf InStr(sTag, "市区町村") > 0 Then
                If TypeOf (o) Is MyHistoryCombo Then
                    CType(o, MyHistoryCombo)._Myデータ取得または設定 = rjigyosyo.住所_市区町村
                End If
            ElseIf InStr(sTag, "主治医_住所") > 0 OrElse _
                   InStr(sTag, "歯科医_住所") > 0 OrElse _
                   InStr(sTag, "薬局_住所") > 0 OrElse _
                   InStr(sTag, "医療情報3_住所") > 0 Then
                If TypeOf (o) Is TextBox Then
                    CType(o, TextBox).Text = rjigyosyo.住所_その他 & rjigyosyo.住所_その他2
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Attached to VisibleChanged: the shared category list is shown when the form becomes visible
    ''' and hidden otherwise.
    ''' </summary>
    Private Sub クライアントForm_最小化(ByVal sender As Object, ByVal e As System.EventArgs)
        If クライアントForm Is Nothing Then Return
        If クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub

    ''' <summary>
    ''' Turns the IME on whenever the family-name box gets focus, so that Japanese input, and with
    ''' it the furigana conversion, is active.
    ''' </summary>
    Private Sub クライアントForm_txt姓_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        With クライアントForm
            .txt姓.ImeMode = ImeMode.[On]
        End With
    End Sub

    ''' <summary>
    ''' Attaches every runtime handler. The constructor calls it once; a second call would attach
    ''' each handler again and make each event run twice. Every address or contact-name edit for the
    ''' user and the three contacts reruns show請求書送付先情報, so the billing-address preview stays
    ''' current.
    ''' </summary>
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.txt姓.GotFocus, AddressOf クライアントForm_txt姓_GotFocus
        AddHandler クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化

        AddHandler クライアントForm.txt姓.TextChanged, AddressOf txt姓_Changed
        AddHandler クライアントForm.txt姓_かな.TextChanged, AddressOf txt性_かな_Changed
        AddHandler クライアントForm.txt名.TextChanged, AddressOf txt名_Changed
        AddHandler クライアントForm.txt名_かな.TextChanged, AddressOf txt名_かな_Changed

        AddHandler クライアントForm.cmb主治医_病院名.SelectedIndexChanged, AddressOf クライアントForm_病院名or薬局名Click
        AddHandler クライアントForm.cmb歯科医_病院名.SelectedIndexChanged, AddressOf クライアントForm_病院名or薬局名Click
        AddHandler クライアントForm.cmb薬局名.SelectedIndexChanged, AddressOf クライアントForm_病院名or薬局名Click
        AddHandler クライアントForm.cmb医療情報3_病院名.SelectedIndexChanged, AddressOf クライアントForm_病院名or薬局名Click

        AddHandler クライアントForm.btnEmail_本人.Click, AddressOf クライアントForm_btnEmailClick
        AddHandler クライアントForm.btnEmail_連絡先1.Click, AddressOf クライアントForm_btnEmailClick
        AddHandler クライアントForm.btnEmail_連絡先2.Click, AddressOf クライアントForm_btnEmailClick
        AddHandler クライアントForm.btnEmail_連絡先3.Click, AddressOf クライアントForm_btnEmailClick

        AddHandler クライアントForm.cmb請求書送付先.SelectedIndexChanged, AddressOf クライアントForm_cmb送付先指定Click

        AddHandler クライアントForm.hist都道府県_本人._MyTextChanged, AddressOf クライアントForm_lblお支払い方法関連_TextChanged
        AddHandler クライアントForm.hist市区町村_本人._MyTextChanged, AddressOf クライアントForm_lblお支払い方法関連_TextChanged

        AddHandler クライアントForm.txt住所１_本人.TextChanged, AddressOf クライアントForm_lblお支払い方法関連_TextChanged
        AddHandler クライアントForm.txt住所2_本人.TextChanged, AddressOf クライアントForm_lblお支払い方法関連_TextChanged

        AddHandler クライアントForm.hist都道府県_連絡先1._MyTextChanged, AddressOf クライアントForm_lblお支払い方法関連_TextChanged
        AddHandler クライアントForm.hist市区町村_連絡先1._MyTextChanged, AddressOf クライアントForm_lblお支払い方法関連_TextChanged
        AddHandler クライアントForm.txt住所１_連絡先1.TextChanged, AddressOf クライアントForm_lblお支払い方法関連_TextChanged
        AddHandler クライアントForm.MyHistoryCombo5._MyTextChanged, AddressOf クライアントForm_lblお支払い方法関連_TextChanged

        AddHandler クライアントForm.hist都道府県_連絡先2._MyTextChanged, AddressOf クライアントForm_lblお支払い方法関連_TextChanged
        AddHandler クライアントForm.hist市区町村_連絡先2._MyTextChanged, AddressOf クライアントForm_lblお支払い方法関連_TextChanged
        AddHandler クライアントForm.txt住所１_連絡先2.TextChanged, AddressOf クライアントForm_lblお支払い方法関連_TextChanged
        AddHandler クライアントForm.MyHistoryCombo7._MyTextChanged, AddressOf クライアントForm_lblお支払い方法関連_TextChanged

        AddHandler クライアントForm.hist都道府県_連絡先3._MyTextChanged, AddressOf クライアントForm_lblお支払い方法関連_TextChanged
        AddHandler クライアントForm.hist市区町村_連絡先3._MyTextChanged, AddressOf クライアントForm_lblお支払い方法関連_TextChanged
        AddHandler クライアントForm.txt住所１_連絡先3.TextChanged, AddressOf クライアントForm_lblお支払い方法関連_TextChanged
        AddHandler クライアントForm.MyHistoryCombo8._MyTextChanged, AddressOf クライアントForm_lblお支払い方法関連_TextChanged

        AddHandler クライアントForm.btn設定のクリア.Click, AddressOf クライアントForm_btn設定のクリアClick
        AddHandler クライアントForm.btn施設住所から複写.Click, AddressOf クライアントForm_btn施設住所から複写Click
        AddHandler クライアントForm.CheckBox24.CheckedChanged, AddressOf クライアントForm_chk入居の利用者Click

        AddHandler クライアントForm.MyImage1.TextChanged, AddressOf クライアントForm_MyImage写真データChanged

        AddHandler クライアントForm.RadioButton1.CheckedChanged, AddressOf クライアントForm_radio男性女性Click
        AddHandler クライアントForm.RadioButton2.CheckedChanged, AddressOf クライアントForm_radio男性女性Click

        AddHandler クライアントForm.radioお支払い方法_口座自動引落.CheckedChanged, AddressOf クライアントForm_radioお支払い方法_口座自動引落Click

        AddHandler クライアントForm.chk引落し必須項目チェックなし.CheckedChanged, AddressOf クライアントForm_chk引落し必須チェックなしClick

        AddHandler クライアントForm.btn新規登録_TM.Click, AddressOf クライアントForm_btnTmsから取得_Click
    End Sub
    ''' <summary>
    ''' These four handlers copy each name and kana edit into the user panel at once, before any
    ''' save.
    ''' </summary>
    Private Sub txt性_かな_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        With クライアントForm
            .My利用者パネル1._My氏名_姓_カナ = .txt姓_かな.Text
        End With
    End Sub
    Private Sub txt姓_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        With クライアントForm
            .My利用者パネル1._My氏名_姓 = .txt姓.Text
        End With
    End Sub
    Private Sub txt名_かな_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        With クライアントForm
            .My利用者パネル1._My氏名_名_カナ = .txt名_かな.Text
        End With
    End Sub
    Private Sub txt名_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        With クライアントForm
            .My利用者パネル1._My氏名_名 = .txt名.Text
        End With
    End Sub
    ''' <summary>
    ''' Handles text changes in address and contact fields by redrawing the billing-destination
    ''' preview.
    ''' </summary>
    Private Sub クライアントForm_lblお支払い方法関連_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        show請求書送付先情報()
    End Sub

    ''' <summary>
    ''' Fills a combo from keywords in its Tag; the first matching keyword wins. The "担当者" combo is
    ''' the staff drop-down (MyCombo職員情報), filled with the valid staff.
    ''' </summary>
    Public Overrides Sub bcInitCombo(ByVal combo As System.Windows.Forms.ComboBox)

        If combo Is Nothing OrElse combo.Tag Is Nothing Then Return

        Dim s1 As String = combo.Tag
        Dim sArr1() As String = Nothing
        Dim s2, s3 As String

        With combo
            ' Only the first keyword found in the Tag is used. For example, a Tag containing both
            ' "請求書" and "担当者" gets the billing list.
            If 0 < InStr(s1, "世帯類型") Then
                .Items.Clear()
                .Items.Add(New cComboData("", ""))
                .Items.Add(New cComboData("1.ひとり暮らし", "1.ひとり暮らし"))
                .Items.Add(New cComboData("2.夫婦のみ世帯", "2.夫婦のみ世帯"))
                .Items.Add(New cComboData("3.その他家族と同居など", "3.その他家族と同居など"))
            ElseIf 0 < InStr(s1, "終了理由") Then
                .Items.Clear()
                .Items.Add(New cComboData("", ""))
                sArr1 = Get_中止理由()
                For Each s2 In sArr1
                    .Items.Add(New cComboData(s2, s2))
                Next
            ElseIf 0 < InStr(s1, "退所後の状況") Then
                .Items.Clear()
                .Items.Add(New cComboData("", ""))
                sArr1 = Get_退所後の状況()
                For Each s3 In sArr1
                    .Items.Add(New cComboData(s3, s3))
                Next
            ElseIf 0 < InStr(s1, "請求書") Then
                ' The "本人住所" item has an empty key. The other keys begin with 1, 2 or 3, and
                ' show請求書送付先情報 turns them into numbers with fc.ToInt to pick a contact; anything
                ' else means the user's own address.
                .Items.Clear()
                .Items.Add(New cComboData("本人住所", ""))
                .Items.Add(New cComboData("連絡先1", "1.連絡先1"))
                .Items.Add(New cComboData("連絡先2", "2.連絡先2"))
                .Items.Add(New cComboData("連絡先3", "3.連絡先3"))
            ElseIf 0 < InStr(s1, "担当者") Then
                CType(combo, MyCombo職員情報)._InitCombo()
            ElseIf 0 < InStr(s1, "預金科目") Then
                .Items.Clear()
                .Items.Add(New cComboData("1.普通預金", "1.普通預金"))
                .Items.Add(New cComboData("2.当座預金", "2.当座預金"))

            ElseIf 0 < InStr(s1, "新規コード") Then
                .Items.Clear()
                .Items.Add(New cComboData("1.初回", "1.初回"))
                .Items.Add(New cComboData("2.変更後初回", "2.変更後初回"))
                .Items.Add(New cComboData("0.その他", "0.その他"))
            End If
        End With

    End Sub

    ''' <summary>
    ''' Clears through the base class, then puts the cursor in the family-name box and removes the
    ''' selection from the shared list.
    ''' </summary>
    Public Overrides Function InvokeClearData() As Boolean
        MyBase.InvokeClearData()
        クライアントForm.txt姓.Focus()
        Notifyカテゴリ別共通リスト_非選択状態()
    End Function
    ''' <summary>
    ''' Default row filter; {0} to {3} take the keys given to InvokeLoadData. The key and order
    ''' fields below keep the last non-empty values passed in.
    ''' </summary>
    Private mFindStr As String = "[PK_利用者] = '{0}'"
    Private mKey1 As String = ""
    Private mKey2 As String = ""
    Private mKey3 As String = ""
    Private mKey4 As String = ""
    Private mOrderStr As String = ""


    ''' <summary>
    ''' Non-empty arguments replace the stored filter and keys, but the query itself is formatted
    ''' with the arguments just passed. For example, ("", "U1") loads with "[PK_利用者] = 'U1'".
    ''' </summary>
    Public Sub InvokeLoadData(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        If findStr <> "" Then mFindStr = findStr
        If key1 <> "" Then mKey1 = key1
        If key2 <> "" Then mKey2 = key2
        If key3 <> "" Then mKey3 = key3
        If key4 <> "" Then mKey4 = key4
        If orderStr <> "" Then mOrderStr = orderStr

        mData.LoadData("", String.Format(mFindStr, key1, key2, key3, key4), "")
    End Sub

    ''' <summary>
    ''' An empty 更新キー means a new record. In the senior-housing edition, a new record starts with
    ''' the residence flag set. isNew is also passed to the service helper so it can pre-tick the
    ''' company's own services.
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()
        Dim isNew As Boolean = False
        If "" = mData.更新キー Then
            isNew = True
            If fc.Is高齢者住宅版_認証済み Then
                mData.高齢者住宅版_入居の利用者 = True
            End If
        End If

        ' The flag is set around the base screen fill so that the hospital combo handler ignores
        ' the selection changes the fill makes.
        isInvokeData2Screen中 = True
        MyBase.InvokeData2Screen()
        isInvokeData2Screen中 = False

        ' After the base fill, the billing preview, services, default photo, stored photo and
        ' debit-panel state are redrawn from mData. The customer-number box is hidden unless the
        ' collection agent asks for it.
        show請求書送付先情報()

        mご利用サービスManager.Showご利用サービス(mData, isNew)

        set写真データ(mData.性別)
        show写真データ()
        s_setEnabled口座自動引落し項目()
        Dim c As c集金代行業者_0基本 = c集金代行業者_0基本._CreateInstance(mCashManager.mJisyaJoho, 0, Nothing, False)
        クライアントForm.Label62.Visible = False
        クライアントForm.TextBox21.Visible = False
        If c Is Nothing Then
        ElseIf c._pIs利用者基本画面_顧客番号枠_表示 Then
            '顧客番号項目を表示
            クライアントForm.Label62.Visible = True
            クライアントForm.TextBox21.Visible = True
        End If

        If is大信田テストモード() Then
            addHandler_銀行情報と支店情報()
        End If

        ' Cleared last, after every step above that writes to controls, so loading a record does
        ' not leave the screen marked as changed.
        IsUpdate = False    '20200130
    End Sub

    ''' <summary>
    ''' The direct-debit panel is disabled while the skip-required-checks box is ticked. The same
    ''' box also turns off the bank checks in IsDataOK.
    ''' </summary>
    Private Sub s_setEnabled口座自動引落し項目()
        クライアントForm.zBase口座振替.Enabled = Not クライアントForm.chk引落し必須項目チェックなし.Checked
    End Sub
    Private Sub クライアントForm_chk引落し必須チェックなしClick(ByVal sender As Object, ByVal e As System.EventArgs)
        s_setEnabled口座自動引落し項目()
    End Sub

    ''' <summary>
    ''' Loads the image stored under the key in the hidden photo-key textbox.
    ''' </summary>
    Private Sub show写真データ()
        With クライアントForm
            .MyImage1._LoadData(.txt写真Key名.Text)
            .MyImage1.Refresh()
        End With
    End Sub
    ''' <summary>
    ''' When the image is cleared, the key text is set to a space and then to empty, so a
    ''' TextChanged fires even if it was already empty. A non-empty image keeps a real existing key.
    ''' The literal "利用者__本人写真" is what the key pattern gives with an empty user key and no GUID,
    ''' and it is not treated as a real key. Otherwise a new key is made, for example "利用者_U1_本人写真_"
    ''' followed by a new GUID.
    ''' </summary>
    Private Sub クライアントForm_MyImage写真データChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If クライアントForm.MyImage1._IsEmpty Then
            クライアントForm.txt写真Key名.Text = " "
            クライアントForm.txt写真Key名.Text = ""
        Else
            クライアントForm.txt写真Key名.Text = ""
            With クライアントForm.txt写真Key名
                .Text = IIf("" <> mData.写真データKey AndAlso "利用者__本人写真" <> mData.写真データKey, mData.写真データKey, "利用者_" & mFirstCare_共通情報.Selected利用者Key & "_本人写真_" & Guid.NewGuid.ToString)
            End With
        End If
    End Sub
    ''' <summary>
    ''' The placeholder image depends only on whether the gender text contains "男"; an empty gender
    ''' gets the female placeholder.
    ''' </summary>
    Private Sub set写真データ(ByVal i性別 As String)
        With クライアントForm
            If 0 < InStr(i性別, "男") Then
                .MyImage1._初期表示Image = My.Resources.写真未設定_利用者_男性
            Else
                .MyImage1._初期表示Image = My.Resources.写真未設定_利用者_女性
            End If
        End With
    End Sub


    ''' <summary>
    ''' Reacts only to the radio button that became checked, and only when no photo key is set, so a
    ''' real photo is never replaced. It swaps the placeholder and clears the image so the
    ''' placeholder shows.
    ''' </summary>
    Private Sub クライアントForm_radio男性女性Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim rb As RadioButton = CType(sender, RadioButton)
        If rb.Checked = False Then
            Return
        End If

        If "" <> クライアントForm.txt写真Key名.Text Then Return

        If rb.Equals(クライアントForm.RadioButton1) Then
            set写真データ("男性")
        Else
            set写真データ("女性")
        End If

        クライアントForm.MyImage1._Clear()
    End Sub
    ''' <summary>
    ''' Runs inside the save lock, with the same ado object as the record save. For a new record
    ''' with a photo, the key is rebuilt with the PK now assigned, because a key made before saving
    ''' may hold an empty user key. The image is then saved under the key in the textbox.
    ''' </summary>
    Private Sub クライアントForm_SaveData_Lock直後(ByVal adoObj As FCLib.cAdo, ByRef isCancel As Boolean)
        With クライアントForm
            If "" = mData.更新キー Then
                If "" <> mData.写真データKey Then
                    Dim n As String = "利用者_" & mData.PK_利用者 & "_本人写真_" & Guid.NewGuid.ToString
                    クライアントForm.txt写真Key名.Text = n
                    mData.写真データKey = n
                End If
            End If

            .MyImage1._SaveData(adoObj, .txt写真Key名.Text)
            isCancel = False
        End With
    End Sub
    ''' <summary>
    ''' After confirmation, clears the payment radios, the bank and branch name combos and the "その他"
    ''' text. It then resets every direct child of the debit panel by type; dates are set to
    ''' Nothing.
    ''' </summary>
    Private Sub クライアントForm_btn設定のクリアClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If MsgBox("「お支払い方法」の情報をクリアしますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Return
        End If
        With クライアントForm
            Dim rbArr() As RadioButton = New RadioButton() {.radioお支払い方法_集金, .radioお支払い方法_指定口座振込, .radioお支払い方法_口座自動引落, .radioお支払い方法_その他}
            Dim histArr() As MyHistoryCombo = New MyHistoryCombo() {.MyHistoryCombo1, .MyHistoryCombo2, .histお支払い方法_その他}
            For Each rb As RadioButton In rbArr
                rb.Checked = False
            Next
            For Each hist As MyHistoryCombo In histArr
                hist._Myデータ取得または設定 = ""
            Next
            For Each o As Object In クライアントForm.zBase口座振替.Controls
                Dim c As Control = CType(o, Control)
                If TypeOf (c) Is RadioButton Then
                    CType(c, RadioButton).Checked = False
                End If
                If TypeOf (c) Is CheckBox Then
                    CType(c, CheckBox).Checked = False
                End If
                If TypeOf (c) Is ComboBox Then
                    CType(c, ComboBox).SelectedIndex = -1
                End If
                If TypeOf (c) Is TextBox Then
                    CType(c, TextBox).Text = ""
                End If
                If TypeOf (c) Is MyHistoryCombo Then
                    CType(c, MyHistoryCombo)._Myデータ取得または設定 = ""
                End If
                If TypeOf (c) Is MyDate Then
                    CType(c, MyDate)._My日付 = Nothing
                End If
            Next
            クライアントForm.chk引落し必須項目チェックなし.Checked = False

        End With
    End Sub


    Private Sub クライアントForm_cmb送付先指定Click(ByVal sender As Object, ByVal e As System.EventArgs)
        show請求書送付先情報()
    End Sub
    ''' <summary>
    ''' Builds the billing-address preview from the selected destination. Keys 1 to 3 use that
    ''' contact's postcode, address, name and relation. Anything else, including the empty "本人住所"
    ''' key, uses the user's own address, with the family and given name and the relation "本人". With
    ''' no selection, both labels are emptied.
    ''' </summary>
    Private Sub show請求書送付先情報()

        If クライアントForm.cmb請求書送付先.SelectedItem Is Nothing Then
            クライアントForm.lbl送付先指定_郵便番号.Text = ""
            クライアントForm.lbl送付先指定_住所と氏名情報.Text = ""
        Else

            If 1 = fc.ToInt(CType(クライアントForm.cmb請求書送付先.SelectedItem, cComboData).内部キー, False) Then
                クライアントForm.lbl送付先指定_郵便番号.Text = edit請求書送付先_郵便番号(クライアントForm.zip連絡先1.Text)
                クライアントForm.lbl送付先指定_住所と氏名情報.Text = edit請求書送付先_住所など(クライアントForm.hist都道府県_連絡先1._Myデータ取得または設定, クライアントForm.hist市区町村_連絡先1._Myデータ取得または設定, クライアントForm.txt住所１_連絡先1.Text, "", クライアントForm.TextBox13.Text, クライアントForm.MyHistoryCombo5._Myデータ取得または設定)
            ElseIf 2 = fc.ToInt(CType(クライアントForm.cmb請求書送付先.SelectedItem, cComboData).内部キー, False) Then
                クライアントForm.lbl送付先指定_郵便番号.Text = edit請求書送付先_郵便番号(クライアントForm.zip連絡先2.Text)
                クライアントForm.lbl送付先指定_住所と氏名情報.Text = edit請求書送付先_住所など(クライアントForm.hist都道府県_連絡先2._Myデータ取得または設定, クライアントForm.hist市区町村_連絡先2._Myデータ取得または設定, クライアントForm.txt住所１_連絡先2.Text, "", クライアントForm.TextBox19.Text, クライアントForm.MyHistoryCombo7._Myデータ取得または設定)
            ElseIf 3 = fc.ToInt(CType(クライアントForm.cmb請求書送付先.SelectedItem, cComboData).内部キー, False) Then
                クライアントForm.lbl送付先指定_郵便番号.Text = edit請求書送付先_郵便番号(クライアントForm.zip連絡先3.Text)
                クライアントForm.lbl送付先指定_住所と氏名情報.Text = edit請求書送付先_住所など(クライアントForm.hist都道府県_連絡先3._Myデータ取得または設定, クライアントForm.hist市区町村_連絡先3._Myデータ取得または設定, クライアントForm.txt住所１_連絡先3.Text, "", クライアントForm.TextBox1.Text, クライアントForm.MyHistoryCombo8._Myデータ取得または設定)
            Else
                クライアントForm.lbl送付先指定_郵便番号.Text = edit請求書送付先_郵便番号(クライアントForm.zip本人.Text)
                クライアントForm.lbl送付先指定_住所と氏名情報.Text = edit請求書送付先_住所など(クライアントForm.hist都道府県_本人._Myデータ取得または設定, クライアントForm.hist市区町村_本人._Myデータ取得または設定, クライアントForm.txt住所１_本人.Text, クライアントForm.txt住所2_本人.Text, クライアントForm.txt姓.Text & " " & クライアントForm.txt名.Text, "本人")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Returns empty for a blank postcode or a lone "-"; otherwise it puts "〒" in front, for
    ''' example "〒123-4567".
    ''' </summary>
    Private Function edit請求書送付先_郵便番号(ByVal i郵便番号 As String) As String
        If "" = Trim(i郵便番号) OrElse "-" = Trim(i郵便番号) Then Return ""
        Return "〒" & i郵便番号
    End Function
    ''' <summary>
    ''' Joins the address parts, a full-width space, the name and the relation in parentheses. Only
    ''' a result that is exactly "()" after Trim is turned into an empty string.
    ''' </summary>
    Private Function edit請求書送付先_住所など(ByVal i都道府県 As String, ByVal i市区町村 As String, ByVal i住所1 As String, ByVal i住所2 As String, ByVal i氏名 As String, ByVal i続柄 As String) As String
        Dim s As String = i都道府県 & i市区町村 & i住所1 & i住所2 & "　" & i氏名 & "(" & i続柄 & ")"
        If "()" = Trim(s) Then
            Return ""
        Else
            Return s
        End If
    End Function

    ''' <summary>
    ''' Ticking the residence box disables the user's own address fields and CheckBox4; unticking
    ''' enables them again.
    ''' </summary>
    Private Sub クライアントForm_chk入居の利用者Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim b As Boolean = Not CType(sender, CheckBox).Checked
        With クライアントForm
            .zip本人.Enabled = b
            .hist都道府県_本人.Enabled = b
            .hist市区町村_本人.Enabled = b
            .txt住所１_本人.Enabled = b
            .txt住所2_本人.Enabled = b
            .CheckBox4.Enabled = b
        End With
    End Sub


    ''' <summary>
    ''' Offers the copy only when the company's facility address has a city or other-address part.
    ''' It overwrites all five of the user's own address fields, including empty ones.
    ''' </summary>
    Private Sub クライアントForm_btn施設住所から複写Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim r1 As cデータ_登録_自社情報 = mCashManager.Get自社情報

        If Not r1 Is Nothing Then
            If "" <> r1.施設住所_市区町村 OrElse "" <> r1.施設住所_その他 Then
                If MsgBox("自社情報の「施設住所」から住所を複写しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return

                '２０１７／２／５③　利用者登録画面 .Tagの指定がおかしいので、全部書き換え
                With クライアントForm
                    .zip本人._My郵便番号 = r1.施設住所_郵便番号
                    .hist都道府県_本人._Myデータ取得または設定 = r1.施設住所_都道府県
                    .hist市区町村_本人._Myデータ取得または設定 = r1.施設住所_市区町村
                    .txt住所１_本人.Text = r1.施設住所_その他
                    .txt住所2_本人.Text = r1.施設住所_その他2
                End With

            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the user panel from the cached user for the key. An empty key, as after a new-record
    ''' click, clears the panel.
    ''' </summary>
    Public Overrides Sub bcShow利用者パネル(ByVal PK_Key As String)
        Dim ryo As cCashRiyosya = mCashManager.Get利用者情報(PK_Key)
        With クライアントForm
            m利用者パネル情報.Set利用者パネル情報(.My利用者パネル1, ryo, Nothing)
        End With
    End Sub

    ''' <summary>
    ''' In debug, holding Shift opens the add-user dialog instead of starting a new record. In 居宅支援
    ''' mode, a new record starts only when at least one staff member has a category set that is not
    ''' "なし" and a non-empty SenmonCode.
    ''' </summary>
    Public Overrides Sub Click_新規ボタン(ByVal sender As Object, ByVal e As System.EventArgs)
        If PropIni_.IsDebug_利用者追加ダイアログ表示 OrElse fc._IsDebug Then
            If My.Computer.Keyboard.ShiftKeyDown Then
                Dim f1 As dlg利用者追加 = New dlg利用者追加
                f1.ShowDialog(クライアントForm)
                Return
            End If
        End If

        '20161202 居宅支援は先にケアマネジャーが選択されているかチェック済み
        If fc.Is居宅支援モード Then
            Dim isケアマネ登録あり As Boolean = False

            For Each r1 As cデータ_ログイン In mCashManager.mSyokuinJoho
                If r1 Is Nothing Then
                Else
                    If "" <> r1.職員区分43 AndAlso "なし" <> r1.職員区分43 AndAlso "" <> r1.SenmonCode Then
                        isケアマネ登録あり = True
                        Exit For
                    End If
                End If
            Next

            If isケアマネ登録あり = False Then
                MsgBox("各種登録情報の職員情報画面で、ケアマネジャーを登録してください")
                Return
            End If
        End If

        MyBase.Click_新規ボタン(sender, e)

        ' The follow-up steps run only when the base flow ends in the 再表示 or キャンセル status; only
        ' then is is利用者の初期化がされた set.
        If mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.再表示 OrElse _
           mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.キャンセル Then


            If fc.Is居宅支援モード Then
                Dim r1 As cデータ_ログイン = Nothing

                ' Picks a default care manager only when exactly one staff member has the duty.
                ' The first match is kept; a second match resets r1 to Nothing and ends the loop.
                ' So zero or two or more matches leave the staff combo unchanged.
                For Each r2 As cデータ_ログイン In mCashManager.mSyokuinJoho
                    If r2 Is Nothing Then
                    Else
                        If r2.担当業務43_介護支援専門員 Then
                            If r1 Is Nothing Then
                                r1 = r2
                            Else
                                r1 = Nothing
                                Exit For
                            End If
                        End If
                    End If
                Next

                If Not r1 Is Nothing Then
                    クライアントForm.MyCombo職員情報1._Selected職員Key = r1.SyokuinCode
                    IsUpdate = False
                    ' When the default is set, the change mark is cleared again and the button
                    ' that was clicked is disabled. For a TMS fetch, that button is btn新規作成.
                    CType(sender, Button).Enabled = False
                End If

            End If


            '表示クリア
            bcShow利用者パネル("")
            Notifyカテゴリ別共通リスト_非選択状態()

            is利用者の初期化がされた = True    'TMSから取得　進行中をあらわす
        End If
    End Sub


    Public Overrides Sub Click_保存ボタン(ByVal sender As Object, ByVal e As System.EventArgs)
        '保存前のチェックはIsDataOkで行う

        MyBase.Click_保存ボタン(sender, e)
    End Sub
    ''' <summary>
    ''' Deletion is refused while any related table still has rows for this user. The message names
    ''' the first table found.
    ''' </summary>
    Public Overrides Sub Click_削除ボタン(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim msg As String = checkスケジュール存在()
        If "" <> msg Then
            MsgBox("削除対象となっている利用者の " & msg & " データが存在するので、削除できません。")
            Return
        End If
        MyBase.Click_削除ボタン(sender, e)

    End Sub
    ''' <summary>
    ''' The array holds pairs: a table name, then the label shown in the message. The loop steps by
    ''' 2 and returns the label of the first table whose count is above 0, or an empty string when
    ''' none has rows. Single quotes in the PK are doubled, and AdoMakeSqlWhere fills {1}, the text
    ''' before the key condition.
    ''' </summary>
    Private Function checkスケジュール存在() As String
        Dim k As FCLib.cAdo = FCLib.fc.AdoObj_Seq

        Dim sSql1 As String = "Select Count(*) As Cnt From [{0}] {1} [FK_利用者] = '{2}'"
        Dim k1An As String() = New String() {c医療_請求_月単位情報._TBL名(FCLib.en.プランまたは実績.プラン), "月間個人予定(医療)", _
                                             c医療_請求_月単位情報._TBL名(FCLib.en.プランまたは実績.実績), "月間個人実績(医療)", _
                                             "T_入居管理_入居期間管理_部屋予約情報", "部屋予約情報", _
                                             "T_実績管理_居住サービス割当", FCLib.xConst.Get居住サービス_名称(), _
                                             "T_実績管理_月単位情報", "月間個人実績", _
                                             "T_予定管理_月単位情報", "月間個人予定", _
                                             cV4_データ_売掛入金._TBL名, "売掛入金管理", _
                                             "M_利用者情報_被保険者証", "被保険者証", _
                                             "M_利用者情報_被保険者証_医療", "医療(被保険者証)", _
                                             "M_利用者情報_公費_医療", "医療(公費)" _
                                             }
        Dim f1 As cAdo
        For i As Integer = 0 To k1An.Length - 1 Step 2
            f1 = k
            f1.GetRs(String.Format(sSql1, k1An(i), mAdo.AdoMakeSqlWhere("", False), Replace(mData.PK_利用者, "'", "''")))
            If mAdo.Null2Int(f1.GetInt("Cnt")) > 0 Then
                Return k1An(i + 1)
            End If
            f1 = Nothing
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Unless the save happens during a switch to another user, the saved medical and pharmacy
    ''' details are copied into the cached user record. Then the combos are rebuilt, so selecting
    ''' this user's entry elsewhere shows the new values. The API call runs either way.
    ''' </summary>
    Public Overrides Sub bc保存成功()
        With mData
            If mIs画面切替え直前 = False Then
                Dim r1 As cCashRiyosya = mCashManager.Get利用者情報(.PK_利用者)
                r1.Syujii_Simei = .主治医_氏名
                r1.Syujii_ByoinMei = .主治医_病院名
                r1.Syujii_ByoinKaMei = .主治医_科名
                r1.Syujii_JusyoKen = .主治医_都道府県
                r1.Syujii_JusyoSiku = .主治医_市区町村
                r1.Syujii_JusyoSonota1 = .主治医_住所
                r1.Syujii_JusyoSonota2 = ""

                r1.歯科医_氏名 = .歯科医_氏名
                r1.歯科医_病院名 = .歯科医_病院名
                r1.歯科医_病院科名 = .歯科医_科名
                r1.歯科医_住所_都道府県 = .歯科医_都道府県
                r1.歯科医_住所_市区町村 = .歯科医_市区町村
                r1.歯科医_住所_その他1 = .歯科医_住所

                r1.医療情報3_氏名 = .医療情報3_氏名
                r1.医療情報3_病院名 = .医療情報3_病院名
                r1.医療情報3_病院科名 = .医療情報3_科名
                r1.医療情報3_住所_都道府県 = .医療情報3_都道府県
                r1.医療情報3_住所_市区町村 = .医療情報3_市区町村
                r1.医療情報3_住所_その他1 = .医療情報3_住所
                r1.医療情報3_住所_その他2 = ""

                r1.薬局_担当者名 = .薬局_担当者名
                r1.薬局_薬局名 = .薬局_薬局名
                r1.薬局_住所_都道府県 = .薬局_都道府県
                r1.薬局_住所_市区町村 = .薬局_市区町村
                r1.薬局_住所_その他1 = .薬局_住所

                make病院名or薬局名リスト()
            Else
                System.Diagnostics.Debug.Print("bc保存成功(): 別利用者のクリック時は、利用者リストのリフレッシュは最低必要なはず")
            End If
        End With

        '２０１６／６／２８　ＡＰＩコール
        CallApi_Bundle()
    End Sub

    ''' <summary>
    ''' Looks in the table for another PK with the same family and given name, doubling single
    ''' quotes in each value. Any matching row brings up a Yes/No question, and No blocks the save.
    ''' </summary>
    Public Overrides Function bc保存時に二重登録の可否確認() As Boolean
        With mData
            Dim k As cAdo = FCLib.fc.AdoObj_Seq
            Dim sSql As String = "select * " & _
                                "From {0} " & _
                                "{1} " & _
                                "[PK_利用者] <> '{2}' " & _
                                "And ([姓] = '{3}' " & _
                                "And [名] = '{4}')"
            k.GetRs(String.Format(sSql, DB_TBL_NAME, mAdo.AdoMakeSqlWhere("", False), Replace(.PK_利用者, "'", "''"), Replace(.姓, "'", "''"), Replace(.名, "'", "''")))

            If k.EOF = False Then
                Dim r1 As MsgBoxResult = MsgBox("同姓同名の利用者が存在します。処理を続行しますか？", MsgBoxStyle.YesNo)
                If r1 = MsgBoxResult.No Then
                    Return False
                End If
            End If
        End With
        Return True
    End Function

    ''' <summary>
    ''' The photo hook is attached only for this save and removed afterwards whatever the result, so
    ''' the base save calls it only from here. On success, the selected key follows the saved PK,
    ''' which matters for new records, and the saved bank and branch codes are merged into the
    ''' shared lists.
    ''' </summary>
    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        AddHandler mData._MySaveData_Lock直後, AddressOf クライアントForm_SaveData_Lock直後
        Dim b As Boolean = MyBase.InvokeSaveData(isNew)
        If b Then
            mFirstCare_共通情報.Selected利用者Key = mData.PK_利用者

            show請求書送付先情報()

            c銀行または支店情報.Add(m銀行情報リスト, mData.引落とし銀行番号, mData.引落とし銀行名, mData.引落とし銀行名_カナ)
            c銀行または支店情報.Add(m支店情報リスト, mData.引落とし銀行支店番号, mData.引落とし銀行支店名, mData.引落とし銀行支店名_カナ)
        End If
        RemoveHandler mData._MySaveData_Lock直後, AddressOf クライアントForm_SaveData_Lock直後
        Return b
    End Function

    ''' <summary>
    ''' After a successful delete, the stored photo is removed, PK is blanked and the shared list
    ''' loses its selection. クライアントForm_Myプログラム開始 then reloads whenever a non-empty user key is
    ''' still selected.
    ''' </summary>
    Public Overrides Function InvokeDeleteData() As Boolean
        Dim b As Boolean = MyBase.InvokeDeleteData()
        If b Then
            MyImage._DeleteData(mData.写真データKey)
            クライアントForm.MyImage1._Clear()
            mData.PK_利用者 = ""
            m利用者リスト.UnSelectRiyosyaList()
            クライアントForm_Myプログラム開始()
        End If
        Return b
    End Function

    ''' <summary>
    ''' The reading is appended rather than assigned, so each IME conversion adds to what is already
    ''' in the kana box.
    ''' </summary>
    Private Sub m姓ふりがな_Converted(ByVal sender As Object, ByVal e As FirstCareV5.IMEComp.ConvertedEventArgs) Handles m姓ふりがな.Converted
        With クライアントForm.txt姓_かな
            .Text = .Text & e.FuriganaString
        End With
    End Sub

    Private Sub m名ふりがな_Converted(ByVal sender As Object, ByVal e As FirstCareV5.IMEComp.ConvertedEventArgs) Handles m名ふりがな.Converted
        With クライアントForm.txt名_かな
            .Text = .Text & e.FuriganaString
        End With
    End Sub

    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        MyBase.bcカテゴリ別共通リスト_Refresh()
        Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    ''' <summary>
    ''' The flag is True only while the base class handles a click in the shared list. bc保存成功 reads
    ''' it to skip the cache and combo refresh when a save happens during that switch.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        mIs画面切替え直前 = True
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        mIs画面切替え直前 = False
    End Sub

    ''' <summary>
    ''' An empty key is ignored. Otherwise the key becomes the selected user and the screen
    ''' restarts, which reloads when it differs from the current PK.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Riyosya As String)
        If PK_Riyosya = "" Then Return

        mFirstCare_共通情報.Selected利用者Key = PK_Riyosya
        クライアントForm_Myプログラム開始()
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function

    '=======================================================================================
    '   以下は、とりあえず、カスタム対応
    '=======================================================================================

    Private Sub addHandler_銀行情報と支店情報()
        If mIsAddHandler済み Then Return

        AddHandler クライアントForm.MyHistoryCombo4._MyTextChanged, AddressOf クライアントForm_銀行情報関連_TextChanged
        AddHandler クライアントForm.MyHistoryCombo6._MyTextChanged, AddressOf クライアントForm_銀行情報関連_TextChanged
        AddHandler クライアントForm.MyHistoryCombo4.ComboBox1.DropDown, AddressOf クライアントForm_銀行情報関連_選択リスト表示直前イベント
        AddHandler クライアントForm.MyHistoryCombo6.ComboBox1.DropDown, AddressOf クライアントForm_銀行情報関連_選択リスト表示直前イベント
        AddHandler クライアントForm.MyHistoryCombo4.ComboBox1.Click, AddressOf クライアントForm_銀行情報関連_選択リストクリック時のイベント
        AddHandler クライアントForm.MyHistoryCombo6.ComboBox1.Click, AddressOf クライアントForm_銀行情報関連_選択リストクリック時のイベント
        mIsAddHandler済み = True
    End Sub

    Private Sub クライアントForm_銀行情報関連_選択リスト表示直前イベント(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim combo As ComboBox = CType(sender, ComboBox)
        If combo.Parent.Equals(クライアントForm.MyHistoryCombo4) Then
            make銀行または支店情報(クライアントForm.MyHistoryCombo4, m銀行情報リスト, True)
        Else
            make銀行または支店情報(クライアントForm.MyHistoryCombo6, m支店情報リスト, True)
        End If
    End Sub

    Private Sub クライアントForm_銀行情報関連_選択リストクリック時のイベント(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim combo As ComboBox = CType(sender, ComboBox)
        Dim r As cComboData = CType(CType(sender, ComboBox).SelectedItem, cComboData)
        combo.Text = r.内部キー
        System.Diagnostics.Debug.Print("Combo Click! " & combo.Text & ":" & r.内部キー)
    End Sub

    Private Sub クライアントForm_銀行情報関連_選択リスト閉じるときのイベント(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim combo As ComboBox = CType(sender, ComboBox)
        If combo.Parent.Equals(クライアントForm.MyHistoryCombo4) Then
            make銀行または支店情報(クライアントForm.MyHistoryCombo4, m銀行情報リスト, False)
        Else
            make銀行または支店情報(クライアントForm.MyHistoryCombo6, m支店情報リスト, False)
        End If
    End Sub

    Private Sub make銀行または支店情報(ByVal historyCombo As MyHistoryCombo, ByVal w銀行情報または支店情報リスト As List(Of c銀行または支店情報), Optional ByVal isリスト表示直前にコード_名称_カナ行を生成する As Boolean = True)
        With クライアントForm
            w銀行情報または支店情報リスト.Clear()

            For Each r利用者 As cCashRiyosya In mCashManager.mRiyosya
                If r利用者 Is Nothing Then Continue For
                If Not r利用者.IsYuko Then Continue For
                If 0 = InStr(r利用者.支払方法, "引落") Then Continue For

                If historyCombo.Equals(.MyHistoryCombo4) Then
                    c銀行または支店情報.Add(w銀行情報または支店情報リスト, r利用者.引落とし銀行番号, r利用者.引落とし銀行名, r利用者.引落とし銀行名_カナ)
                Else
                    c銀行または支店情報.Add(w銀行情報または支店情報リスト, r利用者.引落とし銀行支店番号, r利用者.引落とし銀行支店名, r利用者.引落とし銀行支店名_カナ)
                End If
            Next

            For i As Integer = 0 To historyCombo.ComboBox1.Items.Count - 1
                Dim r As cComboData = CType(historyCombo.ComboBox1.Items(i), cComboData)
                Dim sArr() As String = Split(r.表示テキスト情報(0).表示テキスト, vbTab)
                Dim r1 As c銀行または支店情報 = c銀行または支店情報.Find(w銀行情報または支店情報リスト, sArr(0))
                If r1 IsNot Nothing Then
                    Dim r2 As New cComboData(r1.コード & " " & r1.名称 & " " & r1.カナ, r1.コード)
                    If Not isリスト表示直前にコード_名称_カナ行を生成する Then
                        r2 = New cComboData(r1.コード, r1.コード)
                    End If
                    historyCombo.ComboBox1.Items(i) = r2
                End If
            Next
        End With
    End Sub

    Private Sub クライアントForm_銀行情報関連_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim s As String = CType(sender, ComboBox).Text
        If CType(sender, Control).Parent.Equals(クライアントForm.MyHistoryCombo4) Then
            s = Mid(s, 1, 4)
            If 4 = Len(s) AndAlso fc.s文字関係.Is全部数字(s) Then
                Dim r1 As c銀行または支店情報 = c銀行または支店情報.Find(m銀行情報リスト, s)
                If r1 IsNot Nothing AndAlso "" <> r1.名称 AndAlso "" <> r1.カナ Then
                    クライアントForm.MyHistoryCombo4._Myデータ取得または設定 = s
                    クライアントForm.MyHistoryCombo1._Myデータ取得または設定 = r1.名称
                    クライアントForm.MyHistoryCombo3._Myデータ取得または設定 = r1.カナ
                End If
            End If
        Else
            s = Mid(s, 1, 3)
            If 3 = Len(s) AndAlso fc.s文字関係.Is全部数字(s) Then
                Dim r2 As c銀行または支店情報 = c銀行または支店情報.Find(m支店情報リスト, s)
                If r2 IsNot Nothing AndAlso "" <> r2.名称 AndAlso "" <> r2.カナ Then
                    クライアントForm.MyHistoryCombo6._Myデータ取得または設定 = s
                    クライアントForm.MyHistoryCombo2._Myデータ取得または設定 = r2.名称
                    クライアントForm.MyHistoryCombo9._Myデータ取得または設定 = r2.カナ
                End If
            End If
        End If
    End Sub

    Private Function is大信田テストモード() As Boolean
        Return False
    End Function

    Private Sub クライアントForm_radioお支払い方法_口座自動引落Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Passes the form's bank, account and name controls to the dialog, which works on them
    ''' directly. OK ticks the auto-debit radio, and the dialog is disposed after use.
    ''' </summary>
    Private Sub クライアントForm_btn銀行マスターClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim f1 As New dlg銀行情報設定vb
        With f1
            .FK_利用者 = mFirstCare_共通情報.Selected利用者Key
            .pHist銀行コード = クライアントForm.MyHistoryCombo4
            .pHist銀行名カナ = クライアントForm.MyHistoryCombo3
            .pHist銀行名漢字 = クライアントForm.MyHistoryCombo1
            .pHist支店コード = クライアントForm.MyHistoryCombo6
            .pHist支店名カナ = クライアントForm.MyHistoryCombo9
            .pHist支店名漢字 = クライアントForm.MyHistoryCombo2
            .pTxt口座名義人カナ = クライアントForm.TextBox20
            .pTxt口座名義人漢字 = クライアントForm.TextBox16
            .pCmb預金種別 = クライアントForm.cmb預金科目
            .pTxt口座番号 = クライアントForm.TextBox15
            .pDate開始日 = クライアントForm.MyDate5
            .pTxt顧客番号 = クライアントForm.TextBox21
            .pTxt名_カナ = クライアントForm.txt名_かな
            .pTxt姓_カナ = クライアントForm.txt姓_かな
            .pTxt名_漢字 = クライアントForm.txt名
            .pTxt姓_漢字 = クライアントForm.txt姓
            .pTxt連絡先1氏名 = クライアントForm.TextBox13
            .pTxt連絡先2氏名 = クライアントForm.TextBox19
            .pTxt連絡先3氏名 = クライアントForm.TextBox1
            If .ShowDialog(クライアントForm) = DialogResult.OK Then
                クライアントForm.radioお支払い方法_口座自動引落.Checked = True
            End If
        End With
        f1.Dispose()
    End Sub

    ''' <summary>
    ''' Starts a normal new record first, through btn新規作成, and stops if that did not reach the
    ''' initialised state. The dialog result then picks the source: OK copies the dialog's
    ''' registration fields, Yes copies the grid's current row, and any other result restarts the
    ''' screen.
    ''' </summary>
    Private Sub クライアントForm_btnTmsから取得_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim d生年月日 As Date
        mTmsCsuId = String.Empty
        is利用者の初期化がされた = False
        IsUpdate = False
        Click_新規ボタン(クライアントForm.btn新規作成, Nothing)
        If Not is利用者の初期化がされた Then Return

        Dim dlg As New dlgTMS利用者検索
        Dim result As DialogResult = dlg.ShowDialog()
        Select Case result
            Case DialogResult.OK, DialogResult.Yes
            Case Else
                dlg.Dispose()
                dlg = Nothing
                クライアントForm_Myプログラム開始()
                Return
        End Select

        If result = DialogResult.OK Then
            mTmsCsuId = dlg.mTmsCsuId
            クライアントForm.txt姓.Text = dlg.txt姓_登録.Text
            クライアントForm.txt姓_かな.Text = dlg.txt姓_かな_登録.Text
            クライアントForm.txt名.Text = dlg.txt名_登録.Text
            クライアントForm.txt名_かな.Text = dlg.txt名_かな_登録.Text
            クライアントForm.date生年月日._My日付 = dlg.date生年月日_登録._My日付
            If dlg.RadioButton1_登録.Checked Then
                クライアントForm.RadioButton1.Checked = True
            Else
                クライアントForm.RadioButton2.Checked = True
            End If
            クライアントForm.zip本人.Text = dlg.zip本人_登録.Text
            クライアントForm.hist都道府県_本人._Myデータ取得または設定 = dlg.hist都道府県_本人_登録._Myデータ取得または設定
            クライアントForm.hist市区町村_本人._Myデータ取得または設定 = dlg.hist市区町村_本人_登録._Myデータ取得または設定
            クライアントForm.txt住所１_本人.Text = dlg.txt住所1_本人_登録.Text
            クライアントForm.txt住所2_本人.Text = dlg.txt住所2_本人_登録.Text
            クライアントForm.MyTel1.Text = dlg.txtTel_登録.Text
            クライアントForm.MyTel2.Text = dlg.txtMobile_登録.Text
            クライアントForm.MyTel3.Text = dlg.txtFax_登録.Text
            クライアントForm.TextBox2.Text = dlg.txtEmail_登録.Text
        ElseIf result = DialogResult.Yes Then
            ' On Yes, the kana is converted to half-width. The birth date is set only when
            ' DateJp.TryParse succeeds, and gender only on an exact "男性" or "女性"; any other value
            ' leaves those controls unchanged.
            mTmsCsuId = GetCellValue(dlg, "TMID")
            クライアントForm.txt姓.Text = GetCellValue(dlg, "姓")
            クライアントForm.txt姓_かな.Text = StrConv(GetCellValue(dlg, "姓_ﾌﾘｶﾞﾅ"), VbStrConv.Narrow)
            クライアントForm.txt名.Text = GetCellValue(dlg, "名")
            クライアントForm.txt名_かな.Text = StrConv(GetCellValue(dlg, "名_ﾌﾘｶﾞﾅ"), VbStrConv.Narrow)
            If FCLib.DateJp.TryParse(GetCellValue(dlg, "生年月日"), d生年月日) Then
                クライアントForm.date生年月日._My日付 = d生年月日
            End If
            Dim s性別 As String = GetCellValue(dlg, "性別")
            If s性別 = "男性" Then
                クライアントForm.RadioButton1.Checked = True
            ElseIf s性別 = "女性" Then
                クライアントForm.RadioButton2.Checked = True
            End If
            クライアントForm.zip本人.Text = GetCellValue(dlg, "郵便番号")
            クライアントForm.hist都道府県_本人._Myデータ取得または設定 = GetCellValue(dlg, "都道府県")
            クライアントForm.hist市区町村_本人._Myデータ取得または設定 = GetCellValue(dlg, "市区町村")
            クライアントForm.txt住所１_本人.Text = GetCellValue(dlg, "住所その他1")
            クライアントForm.txt住所2_本人.Text = GetCellValue(dlg, "住所その他2")
            クライアントForm.MyTel1.Text = GetCellValue(dlg, "電話番号")
            クライアントForm.MyTel2.Text = GetCellValue(dlg, "携帯番号")
            クライアントForm.MyTel3.Text = GetCellValue(dlg, "FAX番号")
            クライアントForm.TextBox2.Text = GetCellValue(dlg, "Email")
        End If
        dlg.Dispose()
        dlg = Nothing
    End Sub

    ''' <summary>
    ''' Returns an empty string when there is no dialog, grid, current row or named cell.
    ''' </summary>
    Private Function GetCellValue(ByRef dlg As dlgTMS利用者検索, ByVal colNm As String) As String
        If dlg Is Nothing Then Return String.Empty
        If dlg.dgv Is Nothing Then Return String.Empty
        If dlg.dgv.CurrentRow Is Nothing Then Return String.Empty
        Dim row As DataGridViewRow = dlg.dgv.CurrentRow
        If row.Cells(colNm) Is Nothing Then Return String.Empty
        Return row.Cells(colNm).Value.ToString
    End Function

    ''' <summary>
    ''' The TMS button is shown only when the licence allows TMS upload and the initial settings
    ''' turn on TMS user linking.
    ''' </summary>
    Private Function IsVisibleBtnTmsから取得() As Boolean
        If m認証.IsTMSアップロード AndAlso mCashManager.m初期値情報.TMSと利用者情報の連携を行う Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' One bank or branch entry: a code with its name and kana. Add ignores an empty code and
    ''' updates an entry that already has the code. A non-empty name or kana replaces the stored
    ''' one, and an empty one keeps it. For example, adding ("0001", "X", "") after ("0001", "A",
    ''' "ｱ") leaves the name X and the kana ｱ.
    ''' </summary>
    Private Class c銀行または支店情報
        Public コード As String
        Public 名称 As String
        Public カナ As String
        Public Shared Sub Add(ByVal ioリスト As List(Of c銀行または支店情報), ByVal iコード As String, ByVal i名称 As String, ByVal iカナ As String)
            If "" = iコード Then Return

            Dim r1 As c銀行または支店情報 = Find(ioリスト, iコード)

            If r1 Is Nothing Then
                r1 = New c銀行または支店情報
                ioリスト.Add(r1)
            End If

            With r1
                .コード = iコード
                If "" <> i名称 Then
                    .名称 = i名称
                End If
                If "" <> iカナ Then
                    .カナ = iカナ
                End If
            End With
        End Sub
        ''' <summary>
        ''' Linear search for an exact code match; returns Nothing when the code is not in the list.
        ''' </summary>
        Public Shared Function Find(ByVal iリスト As List(Of c銀行または支店情報), ByVal iコード As String) As c銀行または支店情報

            For Each r1 As c銀行または支店情報 In iリスト
                If r1.コード = iコード Then
                    Return r1
                End If
            Next

            Return Nothing
        End Function
    End Class
    ''' <summary>
    ''' Shared, so every instance of this screen uses the same two lists. InvokeSaveData adds the
    ''' saved bank and branch to them after each successful save.
    ''' </summary>
    Private Shared m銀行情報リスト As New List(Of c銀行または支店情報)
    Private Shared m支店情報リスト As New List(Of c銀行または支店情報)

    Private mIs画面切替え直前 As Boolean = False
    Private mIsAddHandler済み As Boolean = False

    ''' <summary>
    ''' Each instance is one service checkbox linked to a Boolean field of cデータ_利用者_基本, with its
    ''' home-care and preventive service codes. The instance created by the screen keeps the list of
    ''' those rows and drives the two radio buttons.
    ''' </summary>
    Private Class cご利用サービス
        Private mデータ_利用者_基本 As cデータ_基本
        Public データ_FieldInfo As Reflection.FieldInfo
        Public 画面_CheckBox As CheckBox
        Public 画面_サービス種類_居宅 As String
        Public 画面_サービス種類_予防 As String
        Private mご利用サービス_リスト As New List(Of cご利用サービス)
        Private m自社提供サービスList As New _SS(Of Boolean)(True)   'キー値　居宅コード
        Private mRB_全てのサービスを利用 As RadioButton
        Private mRB_指定のサービスを利用 As RadioButton

        Public Sub Init(ByVal iRadioButton全てのサービスを利用 As RadioButton, ByVal iRadioButton指定のサービスを利用 As RadioButton, ByVal iGroupBoxご利用サービス As GroupBox, ByVal i自社の認証情報List() As String)

            Dim ci As CheckBox
            For Each obj As Object In iGroupBoxご利用サービス.Controls
                ci = TryCast(obj, CheckBox)
                If ci Is Nothing Then Continue For

                ' Only checkboxes whose first Tag part starts with "種類" take part. ReDim Preserve
                ' makes the array long enough that index 0 exists even for an empty Tag.
                Dim sArr() As String = Split(ci.Tag, ",")
                ReDim Preserve sArr(4)
                If "" = sArr(0) OrElse "種類" <> Mid(sArr(0), 1, 2) Then Continue For

                Dim tbl在宅サービス As Reflection.FieldInfo() = GetType(cデータ_利用者_基本).GetFields()

                ' The checkbox is linked to the public field with exactly the same name as its Tag
                ' part. A Tag with no matching field is skipped silently.
                For Each x As Reflection.FieldInfo In tbl在宅サービス
                    If sArr(0) = x.Name Then
                        Dim r As New cご利用サービス
                        With r
                            .データ_FieldInfo = x
                            .画面_CheckBox = ci
                            ' The home-care code is the two characters after "種類"; for example, a
                            ' Tag starting "種類13" gives "13". The preventive code is mapped from
                            ' it by Get居宅To予防_サービス種類.
                            Dim kiso As String = Mid(sArr(0), 3, 2)
                            .画面_サービス種類_居宅 = kiso
                            .画面_サービス種類_予防 = c請求_基本.Get居宅To予防_サービス種類(kiso)
                        End With
                        mご利用サービス_リスト.Add(r)

                        Exit For
                    End If
                Next
            Next

            mRB_全てのサービスを利用 = iRadioButton全てのサービスを利用
            mRB_指定のサービスを利用 = iRadioButton指定のサービスを利用

            AddHandler mRB_全てのサービスを利用.CheckedChanged, AddressOf evRB全てのサービスを利用Click
            AddHandler mRB_指定のサービスを利用.CheckedChanged, AddressOf evRB指定のサービスを利用Click

            ' Marks every service-type key for which the company's own offices provide service,
            ' including non-insurance services.
            For Each kvp As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報) In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含む()
                m自社提供サービスList(kvp.Key) = True
            Next

        End Sub

        ''' <summary>
        ''' For a new record, each service field is set to True when its home-care or preventive
        ''' code, other than empty or "00", is one the company provides. Then the radio is chosen.
        ''' If the wanted radio is already checked, setting Checked would fire no event, so the
        ''' display is refreshed directly.
        ''' </summary>
        Public Sub Showご利用サービス(ByVal ioData As cデータ_基本, ByVal is新規ボタンによる自社の提供サービスをデフォルトセットする As Boolean)

            mデータ_利用者_基本 = ioData
            Dim isすべてFalse As Boolean = True

            For Each r As cご利用サービス In mご利用サービス_リスト
                With r
                    If is新規ボタンによる自社の提供サービスをデフォルトセットする Then
                        .データ_FieldInfo.SetValue(ioData, ("" <> .画面_サービス種類_居宅 AndAlso "00" <> .画面_サービス種類_居宅 AndAlso m自社提供サービスList(.画面_サービス種類_居宅)) _
                                                   OrElse ("" <> .画面_サービス種類_予防 AndAlso "00" <> .画面_サービス種類_予防 AndAlso m自社提供サービスList(.画面_サービス種類_予防)))
                    End If
                    If .データ_FieldInfo.GetValue(ioData) Then
                        isすべてFalse = False
                    End If
                End With
            Next

            If isすべてFalse Then
                If mRB_全てのサービスを利用.Checked Then
                    showご利用サービス情報(True)
                Else
                    mRB_全てのサービスを利用.Checked = True
                End If
            Else
                If mRB_指定のサービスを利用.Checked Then
                    showご利用サービス情報(False)
                Else
                    mRB_指定のサービスを利用.Checked = True
                End If
            End If
        End Sub
        ''' <summary>
        ''' Passes the radio's new state. When this radio becomes unchecked, the display is redrawn
        ''' in specified-services mode. The other radio's handler then redraws it again.
        ''' </summary>
        Private Sub evRB全てのサービスを利用Click(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim rb As RadioButton = sender
            showご利用サービス情報(rb.Checked)
        End Sub
        Private Sub evRB指定のサービスを利用Click(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim rb As RadioButton = sender
            If rb.Checked Then
                showご利用サービス情報(False)
            End If
        End Sub
        ''' <summary>
        ''' In all-services mode, every checkbox is disabled and unticked. Otherwise a checkbox is
        ''' enabled when its code is one the company provides, or when it has no code or "00".
        ''' Provided real codes are shown in blue, and each tick is read back from the data field.
        ''' </summary>
        Private Sub showご利用サービス情報(ByVal i全てのサービスを利用 As Boolean)
            Dim w種類 As cご利用サービス
            For Each kvp As cご利用サービス In mご利用サービス_リスト
                w種類 = kvp
                With w種類
                    If i全てのサービスを利用 Then
                        .画面_CheckBox.Enabled = False
                        .画面_CheckBox.Checked = False
                    Else
                        .画面_CheckBox.Enabled = False
                        If ("" <> .画面_サービス種類_居宅 AndAlso "00" <> .画面_サービス種類_居宅 AndAlso m自社提供サービスList(.画面_サービス種類_居宅)) _
                           OrElse ("" <> .画面_サービス種類_予防 AndAlso "00" <> .画面_サービス種類_予防 AndAlso m自社提供サービスList(.画面_サービス種類_予防)) _
                           OrElse "" = .画面_サービス種類_居宅 OrElse "00" = .画面_サービス種類_居宅 Then
                            .画面_CheckBox.Enabled = True
                            If "" <> .画面_サービス種類_居宅 AndAlso "00" <> .画面_サービス種類_居宅 Then
                                .画面_CheckBox.ForeColor = Color.Blue
                            End If
                        End If
                        .画面_CheckBox.Checked = .データ_FieldInfo.GetValue(mデータ_利用者_基本)
                    End If
                End With
            Next
        End Sub
    End Class
    Private mご利用サービスManager As cご利用サービス

End Class
