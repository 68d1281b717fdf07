' Drives the screen for the support-oriented medical information letter, tying the form
' f居宅療養管理指導計画書_支援向け診療情報提供書 to a cデータ_療養管理_支援向け診療情報提供書 record stored in DB_TBL_NAME. The
' constructor binds the form, wires events and builds the data object. The month combo lists the
' selected user's records, newest 対象年月 first, and picking an entry loads that record through the
' base class. Buttons copy values from the matching 在宅医療計画書 record or from the cached service
' office. Text-size events restack the group boxes so growing text never overlaps the section
' below.
Imports FirstCareV5.Functions
Imports System.Data.OleDb
Imports FCLib
Imports FCLib.fc.d日付関係
Imports FirstCareV5.c療養管理_在宅医療計画書

Public Class c療養管理_支援向け診療情報提供書
    Inherits Abstract画面_基本_計画書関連


#Region "クライアントFormプロパティ。　インスタンス作成で作られる"

    ''' <summary>
    ''' Set only in the constructor and cleared by クライアントForm_Nothing. The properties below
    ''' dereference it, so they must not be read after it is cleared.
    ''' </summary>
    Private WithEvents クライアントForm As f居宅療養管理指導計画書_支援向け診療情報提供書

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub
    Public Overrides ReadOnly Property 画面_クライアントForm As Form
        Get
            Return クライアントForm
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_利用者パネル() As My利用者パネル
        Get
            Return クライアントForm.My利用者パネル1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_DataSelectList() As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb計画作成日
        End Get
    End Property


#End Region

    ''' <summary>
    ''' The same name feeds the context menu, the data object and the record query in
    ''' InvokeMakeList, so all three work on one table.
    ''' </summary>
    Public Const DB_TBL_NAME = "T_サービス計画_療養管理_病院_支援向け診療情報提供書"   'デザイン画面で定数として使うのでPublicです。

    ''' <summary>
    ''' Built once in the constructor and exposed through PropData. Its PK_計画基準 keys both the print
    ''' class and the 在宅医療計画書 lookup.
    ''' </summary>
    Dim mData As cデータ_療養管理_支援向け診療情報提供書

#Region "初期化処理"
    ''' <summary>
    ''' The form and the ignored-control list are set before AddHandler_Sub runs. One control list
    ''' is shared by the context menu and the data object, so both see the same set of controls.
    ''' </summary>
    Public Sub New()
        クライアントForm = My.Forms.f居宅療養管理指導計画書_支援向け診療情報提供書
        ' Keeps the page button out of the bulk enabling done for a new record in
        ' クライアントForm_DataListSelected.
        m無視するコントロール = New Control() {クライアントForm.My療養管理_医師向け_計画書PageButton1}
        AddHandler_Sub()

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        'データ格納クラスインスタンス作成時にアイテムリストマスターを確保する。
        Dim lst = CreateControlList()
        mBrivariaModule.SetContextMenu(DB_TBL_NAME, lst, "")
        mData = New cデータ_療養管理_支援向け診療情報提供書(lst, DB_TBL_NAME)

        'テスト印刷の為
        Call 療養管理_利用者リスト更新()

    End Sub
#End Region

#Region "データクラスのインスタンス作成/取得"
    Public Overrides ReadOnly Property PropData As FirstCareV5.cデータ_基本
        Get
            Return mData
        End Get
    End Property
#End Region

#Region "自立度評価表"

    ''' <summary>
    ''' Base handlers are attached first. tb2 drives the left-column layout; every other watched
    ''' text box drives the right-column layout.
    ''' </summary>
    Public Overrides Sub AddHandler_Sub()
        Dim cf = クライアントForm
        MyBase.AddHandler_Sub()

        AddHandler cf.My療養管理_医師向け_計画書PageButton1._MyButtonsClicking, AddressOf Me.クライアントForm_計画書PageButtonsCliking
        AddHandler cf.btn事業所情報から取得.Click, AddressOf クライアントForm_btn事業所情報から取得_Click
        AddHandler cf.btn計画書から取得.Click, AddressOf クライアントForm_btn計画書から取得_Click

        AddHandler cf.tb2.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
        AddHandler cf.tb6.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
        AddHandler cf.tb10_1.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
        AddHandler cf.tb10_2.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
        AddHandler cf.tb10_3.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
        AddHandler cf.tb10_4.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
        AddHandler cf.tb10_5.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
        AddHandler cf.tb8.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
        AddHandler cf.tb9.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right

    End Sub
    ''' <summary>
    ''' Passes a local flag to カテゴリ別共通リスト_Clicking and copies its resulting value to the page
    ''' button's 変更フラグ. isCancel is never set, so the click always proceeds.
    ''' </summary>
    Private Sub クライアントForm_計画書PageButtonsCliking(sender As MyButton, ByRef isCancel As Boolean)
        Dim chgFlg As Boolean
        カテゴリ別共通リスト_Clicking(chgFlg)
        クライアントForm.My療養管理_医師向け_計画書PageButton1.変更フラグ = chgFlg

    End Sub

#End Region


#Region "印刷処理"
#Region "印刷処理基本"
    ''' <summary>
    ''' Enables the date combo and pre-checks all three document boxes, so the print dialog starts
    ''' with every document selected.
    ''' </summary>
    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(sender As Object, e As EventArgs)
        With CType(sender, Dlg印刷_居宅療養管理指導計画書_病院診療所)
            .cmb対象帳票作成日.Enabled = True
            .chk在宅医療計画書.Checked = True
            .chk診療情報提供書.Checked = True
            .chk日常生活自立度説明書.Checked = True
        End With
    End Sub

    Protected Overrides Sub Create印刷処理クラスインスタンス()
        m印刷処理クラス = New c印刷_居宅療養管理指導計画書_病院診療所(クライアントForm, mFirstCare_共通情報.Selected利用者Key, mViewList, mSelIndex, PropData, mData.PK_計画基準)
    End Sub
    Private m印刷処理クラス As c印刷_居宅療養管理指導計画書_病院診療所
    Protected Overrides ReadOnly Property 印刷処理クラス() As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property
#End Region

#Region "クライアントForm内の、選択/参照処理"
    ''' <summary>
    ''' Shared, so the last selected month key is visible to other code without an instance. It
    ''' holds the combo item's 内部キー, not its display text.
    ''' </summary>
    Public Shared mSelected対象年月 As String

    ''' <summary>
    ''' The optional arguments are ignored. The list is always the selected user's records sorted by
    ''' 対象年月 descending, and the previous position is restored from m居宅療養管理指導SelIndex after the
    ''' combo is rebuilt.
    ''' </summary>
    Public Overrides Sub InvokeMakeList(Optional findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")

        mViewList = cデータ_基本.MakeList(Of cデータ_療養管理_支援向け診療情報提供書)(DB_TBL_NAME, String.Format("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key), "[対象年月] desc", "", Nothing)
        Call c療養管理_在宅医療計画書.利用者リスト_make基準年月コンボ(mViewList, クライアントForm.cmb計画作成日, Nothing)
        クライアントForm.cmb計画作成日.SelectedIndex = m居宅療養管理指導SelIndex


    End Sub
    ''' <summary>
    ''' Selects the combo entry whose 内部キー equals the shared 基準年月 and records its index in
    ''' mSelIndex. If no entry matches, both the selection and mSelIndex stay unchanged.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click後_利用者Change()
        '-----改修_20140908_-----ここから-----
        Dim d As cComboData
        For Each d In クライアントForm.cmb計画作成日.Items
            If d.内部キー = mFirstCare_共通情報.Selected基準年月 Then
                クライアントForm.cmb計画作成日.SelectedItem = d
                mSelIndex = クライアントForm.cmb計画作成日.SelectedIndex
                Exit For
            End If
        Next
        '-----改修_20140908_-----ここまで-----
    End Sub

    ''' <summary>
    ''' Lists one entry per month, from the first of the month three months after today back to the
    ''' 平成18年4月1日 floor. The loop ends once mDate falls below the floor. A month with a record is
    ''' labelled with its creation date if that date is set.
    ''' </summary>
    Private Sub 利用者リスト_make基準年月コンボ(cmb基準年月 As ComboBox, Optional i指定年月日 As DateTime = Nothing)

        If mAdo.isNullDate(i指定年月日) Then
            i指定年月日 = fc.d日付関係.月初(fc.d日付関係.当日(False))
        End If


        With cmb基準年月
            Dim mDate As DateTime
            Dim uDate As DateTime
            Dim isSelectIndexSet As Boolean
            .Items.Clear()

            mDate = DateJp.CDate("平成18年4月1日")
            uDate = mDate
            ' DateSerial rolls a month value above 12 into the next year. With today in November,
            ' Month + 3 = 14 gives February of the following year.
            Dim sDate = DateSerial(Year(Today), Month(Today) + 3, 1)
            mDate = sDate

            Do While mDate >= uDate
                isSelectIndexSet = False

                Dim ss As cデータ_療養管理_支援向け診療情報提供書
                For Each bs As cデータ_基本 In mViewList
                    ss = CType(bs, cデータ_療養管理_支援向け診療情報提供書)


                    ' Skipping empty 対象年月 keeps CDbl from being called on an empty string in the
                    ' comparison below.
                    If ss.対象年月 = "" Then Continue For
                    If 西暦YM_Int(mDate) = CDbl(ss.対象年月) Then
                        Dim showYMD As String = ""
                        If mAdo.isNullDate(ss.作成年月日) Then
                            showYMD = ""
                        Else
                            showYMD = 和暦簡略Dot表示YMD(ss.作成年月日)
                        End If

                        ' The 内部キー is the numeric year-month from 西暦YM_Int, the value later
                        ' matched against 基準年月 and stored in mSelected対象年月.
                        .Items.Add(New cComboData(和暦YM(mDate, False) & " " & showYMD, 西暦YM_Int(mDate)))
                        isSelectIndexSet = True
                        Exit For
                    End If
                Next
                ' A month with no matching record still gets an entry, so every month in the range
                ' can be picked to start a new record.
                If isSelectIndexSet = False Then
                    .Items.Add(New cComboData(和暦YM(mDate, False), 西暦YM_Int(mDate)))
                End If

                mDate = 翌月または前月(mDate, -1)
            Loop
        End With
    End Sub

    Public Overrides Sub クライアントForm_DataListSelected(sender As Object, e As EventArgs)
        ' The user key is formatted in right away. The second {0} is joined after String.Format
        ' and stays literal, leaving a placeholder for 対象年月 in mFindKey.
        mFindKey = String.Format("[FK_利用者] = '{0}' And", mFirstCare_共通情報.Selected利用者Key) & "[対象年月] = '{0}'"
        MyBase.クライアントForm_DataListSelected(sender, e)

        ' Saved so InvokeMakeList can reselect the same position after the list is rebuilt.
        m居宅療養管理指導SelIndex = mSelIndex

        ' An empty 更新キー means no stored record for this month. Every control except the page
        ' button is enabled, and the month combo is forced on again.
        If PropData.更新キー = "" Then '新規のとき
            初期状態_コントロール全有効化(False, m無視するコントロール)
            クライアントForm.cmb計画作成日.Enabled = True
        End If

        mSelected対象年月 = CType(画面_DataSelectList.SelectedItem, cComboData).内部キー
    End Sub

#Region "txt"
    ''' <summary>
    ''' Runs after the base setup and only refills combos whose Tag contains 送付先 or 医師名. A combo
    ''' without a Tag keeps whatever the base put in it.
    ''' </summary>
    Public Overrides Sub bcInitCombo(combo As ComboBox)

        MyBase.bcInitCombo(combo)
        If combo Is Nothing OrElse combo.Tag Is Nothing Then Exit Sub

        Dim sss() As String = Nothing
        Dim iTag As String = CStr(combo.Tag)
        Dim iName As String = combo.Name

        With combo


            If InStr(iTag, "送付先", CompareMethod.Binary) > 0 Then


                'コンボボックスクリア、追加処理
                Dim bv As Boolean = False
                ' bv records whether the company has its own service-providing offices, excluding
                ' non-insurance services. It decides which external offices qualify below.
                If mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含まない.Count > 0 Then
                    bv = True
                End If

                .Items.Clear()
                ' A leading blank item lets the user leave the recipient unselected.
                .Items.Add(New cComboData("", ""))

                Dim mm As cCashJigyosyo
                For Each mm In mCashManager.mJigyosyoJoho_V2
                    If Not mm Is Nothing AndAlso mm.PK_サービス事業者 <> "" AndAlso mm.有効フラグ <> "" Then
                        ' When bv is False, only offices handling service 43 are added and offices
                        ' with only 46 are skipped. When bv is True, offices with either service
                        ' are added. The display name always comes from service 43.
                        If mm.GetTantoService(43) OrElse mm.GetTantoService(46) Then '居宅療養管理指導と居宅療養複数回
                            If bv = False AndAlso mm.GetTantoService(43) Then
                            ElseIf bv = False Then
                                Continue For
                            End If

                            .Items.Add(New cComboData(mm.GetKobetuMeisyo(43), mm.事業所番号))
                        End If
                    End If
                Next
            End If

            ' This branch clears the list with no blank entry, then adds only staff with IsYuko
            ' set, shown as Sei and Mei with SyokuinCode as the key.
            If InStr(iTag, "医師名", CompareMethod.Binary) > 0 Then
                .Items.Clear()

                Dim nn As cデータ_ログイン
                For Each nn In mCashManager.mSyokuinJoho
                    If Not nn Is Nothing Then

                        If nn.IsYuko Then

                            .Items.Add(New cComboData(nn.Sei & " " & nn.Mei, nn.SyokuinCode))


                        End If
                    End If
                Next
            End If
        End With

    End Sub

#End Region
#End Region
#End Region

#Region "事業所の情報から取得"

    ''' <summary>
    ''' Each group box is stacked 10 pixels below the one above. For example, if tb2.Top is 20 and
    ''' tb2.Height is 100, gb2.Height becomes 130. With gb2.Top at 50, gb3.Top becomes 190.
    ''' </summary>
    Private Sub クライアントForm_TextSizeChanged_Left(sender As Object, e As EventArgs)
        With クライアントForm

            .gb2.Height = .tb2.Top + .tb2.Height + 10
            .gb3.Top = .gb2.Top + .gb2.Height + 10
            .gb4.Top = .gb3.Top + .gb3.Height + 10
            .gb5.Top = .gb4.Top + .gb4.Height + 10
        End With
    End Sub

    ''' <summary>
    ''' Order matters: each height is set before the next box's Top is computed from it. gb6_1 and
    ''' gb6_2 both sit 10 pixels under tb6. gb10 is sized to the five subgroup heights plus 80,
    ''' which covers the four 10-pixel gaps with 40 to spare.
    ''' </summary>
    Private Sub クライアントForm_TextSizeChanged_Right(sender As Object, e As EventArgs)
        With クライアントForm

            .gb6.Height = .tb6.Top + .tb6.Height + .gb6_1.Height + 20
            .gb6_1.Top = .tb6.Top + .tb6.Height + 10
            .gb6_2.Top = .tb6.Top + .tb6.Height + 10
            .gb7.Top = .gb6.Top + .gb6.Height + 10
            .gb10.Top = .gb7.Top + .gb7.Height + 10

            .gb10_1.Height = .tb10_1.Top + .tb10_1.Height + 10
            .gb10_2.Top = .gb10_1.Top + .gb10_1.Height + 10
            .gb10_2.Height = .tb10_2.Top + .tb10_2.Height + 10
            .gb10_3.Top = .gb10_2.Top + .gb10_2.Height + 10
            .gb10_3.Height = .tb10_3.Top + .tb10_3.Height + 10
            .gb10_4.Top = .gb10_3.Top + .gb10_3.Height + 10
            .gb10_4.Height = .tb10_4.Top + .tb10_4.Height + 10
            .gb10_5.Top = .gb10_4.Top + .gb10_4.Height + 10
            .gb10_5.Height = .tb10_5.Top + .tb10_5.Height + 10

            .gb10.Height = .gb10_1.Height + .gb10_2.Height + .gb10_3.Height + .gb10_4.Height + .gb10_5.Height + 80

            .gb8.Top = .gb10.Top + .gb10.Height + 10
            .gb8.Height = .tb8.Top + .tb8.Height + 10
            .gb9.Top = .gb8.Top + .gb8.Height + 10
            .gb9.Height = .tb9.Top + .tb9.Height + 10

        End With

    End Sub

    ''' <summary>
    ''' Loads the 在宅医療計画書 record that shares this record's PK_計画基準. Radio groups are only ever
    ''' checked, never cleared, so a value with no matching button leaves the earlier choice in
    ''' place.
    ''' </summary>
    Private Sub クライアントForm_btn計画書から取得_Click(sender As Object, e As EventArgs)
        Dim sh1 As New cデータ_療養管理_在宅医療計画書
        sh1.LoadData("T_サービス計画_療養管理_病院_在宅医療計画書", String.Format("[PK_計画基準] ={0}", mData.PK_計画基準), "")

        With クライアントForm

            .cmb担当者.Text = sh1.医師名
            .tb2.Text = sh1.主たる病名

            Dim rbs() As RadioButton
            Dim rb As RadioButton
            '******************************************************************
            '基本情報
            '******************************************************************

            rbs = New RadioButton() {.rb寝たきり度_正常, .rb寝たきり度_J1, .rb寝たきり度_J2, .rb寝たきり度_A1, .rb寝たきり度_A2, .rb寝たきり度_B1, .rb寝たきり度_B2, .rb寝たきり度_C1, .rb寝たきり度_C2}
            ' The empty check matters because InStr returns a match for an empty search string,
            ' which would check every button. Matching is by substring of Tag, so any button whose
            ' Tag contains the value qualifies.
            If sh1.寝たきり度 <> "" Then
                For Each rb In rbs
                    If InStr(rb.Tag.ToString, sh1.寝たきり度, CompareMethod.Binary) > 0 Then
                        rb.Checked = True
                    End If
                Next
            End If

            rbs = New RadioButton() {.rb移動_自立, .rb移動_一部介助, .rb移動_全面介助}
            For Each rb In rbs
                ' ADL values must equal a button's Text exactly to select it.
                If rb.Text = sh1.ADL_移動 Then
                    rb.Checked = True
                End If
            Next

            rbs = New RadioButton() {.rb食事_自立, .rb食事_一部介助, .rb食事_全面介助}
            For Each rb In rbs
                If rb.Text = sh1.ADL_食事 Then
                    rb.Checked = True
                End If
            Next
            rbs = New RadioButton() {.rb排泄_自立, .rb排泄_一部介助, .rb排泄_全面介助}
            For Each rb In rbs
                If rb.Text = sh1.ADL_排泄 Then
                    rb.Checked = True
                End If
            Next
            rbs = New RadioButton() {.rb入浴_自立, .rb入浴_一部介助, .rb入浴_全面介助}
            For Each rb In rbs
                If rb.Text = sh1.ADL_入浴 Then
                    rb.Checked = True
                End If
            Next
            rbs = New RadioButton() {.rb更衣_自立, .rb更衣_一部介助, .rb更衣_全面介助}
            For Each rb In rbs
                If rb.Text = sh1.ADL_更衣 Then
                    rb.Checked = True
                End If
            Next
            rbs = New RadioButton() {.rb整容_自立, .rb整容_一部介助, .rb整容_全面介助}
            For Each rb In rbs
                If rb.Text = sh1.ADL_整容 Then
                    rb.Checked = True
                End If
            Next

            .tb6.Text = sh1.変化

            rbs = New RadioButton() {.rb自立度_正常, .rb自立度_Ⅰ, .rb自立度_Ⅱa, .rb自立度_Ⅱb, .rb自立度_Ⅲa, .rb自立度_Ⅲb, .rb自立度_Ⅳ, .rb自立度_Ｍ}
            If sh1.日常生活自立度 <> "" Then
                For Each rb In rbs
                    If InStr(rb.Tag.ToString, sh1.日常生活自立度, CompareMethod.Binary) > 0 Then
                        rb.Checked = True
                    End If
                Next
            End If

            '******************************************************************
            '勧め上げる介護サービス
            '******************************************************************
            .chk訪問看護.Checked = sh1.介護サービス_訪問看護
            .chk訪問入浴介護.Checked = sh1.介護サービス_訪問入浴介護
            .chk通所リハビリ.Checked = sh1.介護サービス_通所リハビリ
            .chk短期入所.Checked = sh1.介護サービス_短期入所
            .chk不要.Checked = sh1.介護サービス_不要

            .chk訪問介護.Checked = sh1.介護サービス_訪問介護
            .chk福祉用具貸与.Checked = sh1.介護サービス_福祉用具貸与
            .chk通所介護.Checked = sh1.介護サービス_通所介護

            .chk訪問栄養指導.Checked = sh1.介護サービス_訪問栄養指導
            .chk訪問服薬指導.Checked = sh1.介護サービス_訪問服薬指導
            .chk訪問診療.Checked = sh1.介護サービス_訪問診療
            .chkその他.Checked = sh1.介護サービス_その他
            .txtその他_内容.Text = sh1.介護サービス_その他_内容

            .tb10_1.Text = sh1.留意事項_血圧
            .tb10_2.Text = sh1.留意事項_嚥下
            .tb10_3.Text = sh1.留意事項_摂食
            .tb10_4.Text = sh1.留意事項_移動
            .tb10_5.Text = sh1.留意事項_その他

            ' The value is compared with the あり and なし button texts. Any other value leaves both
            ' buttons as they were.
            If sh1.留意事項_血圧_有無 = .rb血圧_あり.Text Then .rb血圧_あり.Checked = True Else If sh1.留意事項_血圧_有無 = .rb血圧_なし.Text Then .rb血圧_なし.Checked = True
            If sh1.留意事項_嚥下_有無 = .rb嚥下_あり.Text Then .rb嚥下_あり.Checked = True Else If sh1.留意事項_嚥下_有無 = .rb嚥下_なし.Text Then .rb嚥下_なし.Checked = True
            If sh1.留意事項_摂食_有無 = .rb摂食_あり.Text Then .rb摂食_あり.Checked = True Else If sh1.留意事項_摂食_有無 = .rb摂食_なし.Text Then .rb摂食_なし.Checked = True
            If sh1.留意事項_移動_有無 = .rb移動_あり.Text Then .rb移動_あり.Checked = True Else If sh1.留意事項_移動_有無 = .rb移動_なし.Text Then .rb移動_なし.Checked = True

        End With

    End Sub

    ''' <summary>
    ''' Does nothing if no office is selected. The office number is looked up under service 43 first
    ''' and under 46 only when 43 yields none; that number then fetches the address, phone, fax and
    ''' contact shown.
    ''' </summary>
    Private Sub クライアントForm_btn事業所情報から取得_Click(sender As Object, e As EventArgs)
        With クライアントForm
            Dim sv1 = CType(.cmb支援事業者.SelectedItem, cComboData)
            If Not sv1 Is Nothing Then

                Dim jigyosyo_no As String = ""
                Dim jigyosyo_pkkey As String = ""

                Call mCashManager.Get_サービス事業所情報_JigyosyoNo(43, sv1.内部キー, jigyosyo_no, jigyosyo_pkkey, False, "", "", True)
                If jigyosyo_no = "" Then
                    Call mCashManager.Get_サービス事業所情報_JigyosyoNo(46, sv1.内部キー, jigyosyo_no, jigyosyo_pkkey, False, "", "", True)
                End If

                Dim jj1 = mCashManager.Get_サービス事業所情報_PK_Key(jigyosyo_no)

                .zip支援事業者._My郵便番号 = jj1.住所_郵便番号
                .hist都道府県_支援事業者._Myデータ取得または設定 = jj1.住所_都道府県
                .hist市区町村_支援事業者._Myデータ取得または設定 = jj1.住所_市区町村
                .txt支援事業者_住所_その他1.Text = jj1.住所_その他
                .txt支援事業者_住所_その他2.Text = jj1.住所_その他2
                .tel支援事業者._My電話番号 = jj1.TEL
                .fax支援事業者._My電話番号 = jj1.FAX
                .hist支援事業者_担当者._Myデータ取得または設定 = jj1.担当_1_氏名
            End If
        End With


    End Sub
#End Region

    ''' <summary>
    ''' Refreshes the user list after the base save succeeds, so the month combo picks up the newly
    ''' saved record.
    ''' </summary>
    Public Overrides Sub bc保存成功()
        MyBase.bc保存成功()
        Call 療養管理_利用者リスト更新()
    End Sub

    ''' <summary>
    ''' The recipient name is taken from the combo Text, so a typed name is also saved. If the base
    ''' copy fails, the function ends without a Return and yields False.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        If MyBase.InvokeScreen2Data() Then

            mData.送付先名称 = クライアントForm.cmb支援事業者.Text


            Return True
        End If
    End Function
End Class
