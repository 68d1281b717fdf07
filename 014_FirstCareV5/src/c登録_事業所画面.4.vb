' Backs the service-provider registration screen: the constructor builds the client form, binds
' its controls to a provider data object for the provider table, and hides items not used in this
' edition. Each time the screen starts, it loads the selected provider's record, its satellite
' list and its facility-category history into the form, then shows and enables the controls.
' Before saving, IsDataOK validates and normalises the provider number, the required fields and
' the service types. For an own-company home care support provider whose stored bonus settings
' changed, it also asks for the month from which the new settings apply. All methods share mData
' and クライアントForm, and InvokeLoadData must run before InvokeData2Screen.
Option Explicit On

Imports FCLib

Partial Public Class c登録_事業所画面
    Inherits c画面_基本

    '**************************************************
    '            Form
    '**************************************************


    '**************************************************
    '           DB情報
    '**************************************************
    Public Const DB_TBL_NAME As String = "M_登録情報_サービス事業者"

    '**************************************************
    '           Find用、 Order 用
    '**************************************************
    Private mFindStr As String = "[PK_サービス事業者] = '{0}'"
    Private mKey1 As String = "" 'PK_サービス事業者     Order By PK_サービス事業者 で使用
    Private mKey2 As String = "" '0、1、9 まで               Order By 事業所番号  で使用
    Private mKey3 As String = ""
    Private mKey4 As String = ""
    Private mOrderStr As String = "" '外部ソートをWHERE構文で指示

    '**************************************************
    '           データ部
    '**************************************************

    '**************************************************
    '           コントール作成用
    '**************************************************
    Private WithEvents m名称ふりがな As FirstCareV5.IMEComp.Furigana

    ''' <summary>
    ''' Service-type selector raising events to this class; the list beside it holds the group boxes
    ''' it drives.
    ''' </summary>
    Private WithEvents mサービス種類コントロール As cObjList
    Private mサービス種類プロパティ_画面リスト As New _SS(Of GroupBox)(True)

    '**************************************************
    '           コントロール  GUI 宣言部
    '**************************************************
    Private mIsIconLoaded As Boolean = False

    ''' <summary>
    ''' Icon buttons for service types, filled once by initIconサービス種類 on the first program start.
    ''' </summary>
    Private mIconサービス種類コントロールリスト As New _SS(Of MyImageボタン)(True)

    '**************************************************
    '           バックアップ用 
    '**************************************************
    Private selectedService As String = String.Empty

    ''' <summary>
    ''' Recomputed on every program start: True only when the selected provider already has
    ''' facility-category history rows.
    ''' </summary>
    Private mIs通所介護_施設区分_履歴管理 As Boolean = False

    '**************************************************
    '           保険外サービス管理用
    '**************************************************

    Private mIs画面切替え直前 As Boolean = False

    '***************************************
    '           初期処理
    '***************************************
    Public Sub New()

        ' The base constructor runs first so the inherited state exists before クライアントForm is
        ' assigned and used below.
        MyBase.New()

        'クライアントＦｏｒｍ生成
        クライアントForm = New f登録_事業所画面

        '初期処理
        '                          新規　－　表示データなし
        初期処理前_コントロール非表示()

        'ふりがな
        m名称ふりがな = New FirstCareV5.IMEComp.Furigana(クライアントForm.txt名称)

        'Handler
        Me.AddHandler_Sub()

        ' Registers the form with Run and marks its load as finished, before the control list and
        ' data object are built.
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True


        '''非表示項目の準備：非表示のコントロールを画面の左の方に飛ばしておくことで、Key入力時にスキップ対象となることを避ける。
        For Each dbg As CheckBox In New CheckBox() {クライアントForm.CheckBox5, クライアントForm.CheckBox6,
                                                    クライアントForm.CheckBox7, クライアントForm.CheckBox8,
                                                    クライアントForm.CheckBox9, クライアントForm.CheckBox10,
                                                    クライアントForm.CheckBox16}

            dbg.Location = New Point(-300, 0)

        Next

        'キーフィールドバインドリスト作成
        Dim mItemList = MyBase.CreateControlList()


        'DATAつくり
        mData = New cデータ_登録_事業所(mItemList, DB_TBL_NAME)

        ' Runs after mData is created, so the service-type controls can be set up against the data
        ' object.
        initサービス種類コントロール()

        ' Unless the debug flag is on, the label and check box are hidden and their container
        ' shrunk to 64 pixels to close the gap.
        If FCLib.PropIni.IsDebug_訪問看護_定期巡回 Then

        Else

            With クライアントForm
                .Label388.Visible = False
                .CheckBox13.Visible = False
                .CheckBox13.Parent.Height = 64
            End With

        End If

        With クライアントForm
            .Label290.Visible = False
            .MyDate1.Visible = False
            .Label291.Visible = False
            .MyDate2.Visible = False

        End With


        '表示件数の初期化
        クライアントForm.lbl保険外_表示件数.Text = "表示件数：0件"

        '履歴管理制御（2020年6月以降）

        Dim j = New Date(2020, 4, 1)

        ' The "g" and "yy" format codes with the Japanese calendar culture give the era name, the
        ' two-digit era year and the suffix 年度, and both history labels show this text.
        Dim s令和 As String = j.ToString("gyy年度", FCLib.d日付関係_DATA.JapanseCalendarCultureInfo)

        クライアントForm.lbl通所介護_2020年度.Text = s令和
        クライアントForm.lbl通所リハ_2020年度.Text = s令和

    End Sub


    '***************************************
    '           立ち上がり時処理
    '***************************************
    Public Overrides Sub クライアントForm_Myプログラム開始()

        ' The flag makes the icon setup run once per screen instance even though this method runs
        ' on every start.
        If Not Me.mIsIconLoaded Then
            mIsIconLoaded = True
            Me.initIconサービス種類()

        End If

        ' Loads by the currently selected provider key only; the other key slots are passed empty.
        InvokeLoadData("", mFirstCare_共通情報.Selected事業所Key, "", "", "", "")

        クライアントForm.Myサテライト情報GridView1.originalList = cデータ_基本.MakeリストOf基本データ(Of cデータ_サテライト情報)(cデータ_サテライト情報.TBL_NAME, String.Format("FK_事業所 = '{0}'", Replace(mFirstCare_共通情報.Selected事業所Key, "'", "''")), "", "")
        クライアントForm.My通所介護_施設区分履歴情報GridView1.originalList = cデータ_登録_事業所_履歴管理.makeList通所介護_施設区分_履歴情報(mFirstCare_共通情報.Selected事業所Key)
        mIs通所介護_施設区分_履歴管理 = False
        ' An empty history list leaves the flag False, which distinguishes providers without
        ' facility-category history.
        If クライアントForm.My通所介護_施設区分履歴情報GridView1.originalList.Count > 0 Then
            mIs通所介護_施設区分_履歴管理 = True

        End If
        ' The grids and the history flag are set before the data is pushed to the screen.
        InvokeData2Screen()

        bcShow利用者パネル(mFirstCare_共通情報.Selected事業所Key)

        With クライアントForm

            .PictureBox1.Visible = True
            .PictureBox1.Refresh()
            .lbl名称_見出し.Visible = True
            .lbl名称_見出し.Refresh()
            .pic氏名.Visible = True
            .pic氏名.Refresh()
            .PictureBox2.Visible = True
            .PictureBox2.Refresh()
            .アイコン自社.BringToFront()

            Dim mHideList As New List(Of Control) From {.アイコン自社}
            初期処理前_コントロール全表示(mHideList)

            ' The outsourcing check box appears only in the comprehensive-support edition, and
            ' that edition also hides all four care-plan fee groups.
            .chk予防支援_委託先.Visible = m認証.Is包括支援版

            If m認証.Is包括支援版 Then
                .grpケアプラン委託手数料.Visible = False
                .grpケアプラン委託手数料2019年9月まで.Visible = False
                .grpケアプラン委託手数料_AF.Visible = False
                .grpケアプラン委託手数料_AF2019年9月まで.Visible = False

            End If

        End With

        'with（クライアントform） end
        SetTelTextBoxEnabled()

        ShowIconサービス種類()

        ' Controls are enabled in the existing-record state only when a provider key is selected;
        ' an empty key means nothing is loaded.
        MyBase.初期状態_コントロール全有効化("" <> mFirstCare_共通情報.Selected事業所Key, Nothing)

        Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    Public Overrides ReadOnly Property Is新規作成時の複写あり As Boolean
        Get
            ' Creating a new provider never copies values from the record on screen.
            Return False


        End Get
    End Property

    '***************************************
    '           終了時処理
    '***************************************
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing

    End Sub


    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData

    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm

    End Function

    ''' <summary>
    ''' Returns False at the first failed check, moving focus to the field concerned; otherwise it
    ''' returns the result of the service-type check, which also gates the later warnings and the
    ''' bonus dialog.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean

        Dim result As Boolean = False

        Dim m地域密着指定 As Boolean = False

        With mData

            ' The built-in self-created provider, matched by its reserved number and name, cannot
            ' be made invalid.
            If d被保険者証新規作成.Prefix仮事業所番号_自己作成 = .事業所番号 AndAlso
                "自己作成" = mData.名称 Then

                If Not .有効フラグ Then
                    MsgBox("「自己作成」は無効にできません。")
                    Return False
                End If

            End If

            If .事業所番号 = "" Then
                PropMsg.Show("6201", MsgBoxStyle.OkOnly, "事業所番号")


                Me.クライアントForm.txt事業所番号.Focus()
                Return False
            End If

            '2014/01/29 理由は分からないが、本番サーバーでなのか
            'ローカルDBではもともと9999999999となっていた可能性はある。
            'このデーターを通常の事業所の事業所番号にしても、DBは書き込まれるが、更新キーを生成してないので、更新できず
            'ずっとフォームに残り続ける。
            '結果的に9999999999として入れたものだけ表示が残り続ける。
            If (mData.事業所番号 = d被保険者証新規作成.Prefix仮事業所番号_自己作成 AndAlso "" = mData.更新キー) OrElse
                ("9999999999" = .事業所番号 AndAlso "" = mData.更新キー) Then

                MsgBox("事業所番号が全て「０」または「９」はシステムで使用済みのため、" & vbCr & _
                       "登録できません")

                If My.Computer.Keyboard.ShiftKeyDown Then

                Else
                    Me.クライアントForm.txt事業所番号.Focus()
                    Return False

                End If

            End If


            ' Duplicate check: new or unsaved records, and records with the all-nine number, match
            ' every row with the same number. Saved records leave out their own row by update key.
            Dim iAdo As cAdo = fc.AdoObj_Seq

            '2013/11/28変更 以前は mIsViewDisable を使ていたが、public 変数にしたので不用

            If Me.Is新規作成中 OrElse mData.更新キー = "" OrElse "9999999999" = mData.事業所番号 Then
                iAdo.GetRs_SelectAll(DB_TBL_NAME, String.Format("[事業所番号] = '{0}'", Replace(mData.事業所番号, "'", "''")), "")
            Else
                iAdo.GetRs_SelectAll(DB_TBL_NAME, String.Format("[事業所番号] = '{0}' And [更新キー] <> '{1}'", Replace(Me.mData.事業所番号, "'", "''"), Replace(Me.mData.更新キー, "'", "''")), "")
            End If


            ' Any match only asks for confirmation, showing the first matching row's name;
            ' answering Yes continues validation.
            If Not iAdo.EOF Then
                If MsgBox("同一の事業所番号を持つサービス事業所が他にも存在します。" & vbCr & _
                           "それでも保存しますか？" & vbCr & vbCr & _
                           "　　事業所名称：" & iAdo.GetString("名称"), MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Return False
                End If
            End If

            iAdo = Nothing

            '必須項目チェック
            If Len(mData.事業所番号) <> 10 Then
                PropMsg.Show("8001", MsgBoxStyle.OkOnly, "")

                Me.クライアントForm.txt事業所番号.Focus()
                Return False
            Else

                Dim s1 As String = Mid(mData.事業所番号, 1, 2)
                Dim s2 As String = Mid(mData.事業所番号, 3, 1)
                Dim s3 As String = Mid(mData.事業所番号, 4)
                Dim s1_3 As String = s1 & s3


                If False = fc.s文字関係.Is数値(s1_3, True, True) Then
                    PropMsg.Show("8001", MsgBoxStyle.OkOnly, "")

                    Me.クライアントForm.txt事業所番号.Focus()
                    Return False
                Else
                    ' With the first and last parts numeric, this rejects only a third character
                    ' that is neither a letter nor allowed by the whole-string numeric test.
                    If Not Char.IsLetter(mData.事業所番号, 2) AndAlso Not fc.s文字関係.Is数値(mData.事業所番号, False, False) Then
                        PropMsg.Show("8001", MsgBoxStyle.OkOnly, "")
                        Me.クライアントForm.txt事業所番号.Focus()
                        Return False

                    End If

                End If

                ' Normalises the third character to half-width upper case, e.g. "13ａ1234567"
                ' becomes "13A1234567" before saving.
                mData.事業所番号 = s1 & StrConv(s2.ToUpper, VbStrConv.Narrow) & s3
            End If

            If .名称_ﾌﾘｶﾞﾅ = "" Then
                PropMsg.Show("6201", MsgBoxStyle.OkOnly, "ふりがな")

                Me.クライアントForm.txt名称ふりがな.Focus()
                Return False
            End If

            If .名称 = "" Then
                PropMsg.Show("6201", MsgBoxStyle.OkOnly, "名称")

                Me.クライアントForm.txt名称.Focus()
                Return False
            End If

            ' FAX number is required only when the provider is marked as a FAX destination; spaces
            ' alone count as empty.
            If .FAX送信対象フラグ Then
                If .FAX.Trim = "" Then
                    PropMsg.Show("6201", MsgBoxStyle.OkOnly, "FAX番号")

                    Me.クライアントForm.MyTel3.Focus()
                    Return False
                End If
            End If

            Dim m地域区分必須 As Boolean = True

            ' The flag ends up False, and the area and business-category checks below run, unless
            ' the provider offers only non-insurance services.
            If mData.is保険外サービスのみ Then

            Else
                m地域区分必須 = False
            End If

            ' Any of these listed service codes marks the provider as community-based; this is
            ' used only for the warnings after the service-type check.
            If mData.サービス種類nn_種類.Item("71") OrElse
                    mData.サービス種類nn_種類.Item("72") OrElse
                    mData.サービス種類nn_種類.Item("73") OrElse
                    mData.サービス種類nn_種類.Item("74") OrElse
                    mData.サービス種類nn_種類.Item("75") OrElse
                    mData.サービス種類nn_種類.Item("76") OrElse
                    mData.サービス種類nn_種類.Item("77") OrElse
                    mData.サービス種類nn_種類.Item("28") OrElse
                    mData.サービス種類nn_種類.Item("38") OrElse
                    mData.サービス種類nn_種類.Item("39") OrElse
                    mData.サービス種類nn_種類.Item("68") OrElse
                    mData.サービス種類nn_種類.Item("69") OrElse
                    mData.サービス種類nn_種類.Item("79") OrElse
                    mData.サービス種類nn_種類.Item("78") Then

                m地域密着指定 = True
            End If

            If Not m地域区分必須 Then
                If 0 = fc.ToInt(.地域区分, False) Then
                    PropMsg.Show("6202", MsgBoxStyle.OkOnly, "地域区分")

                    Me.クライアントForm.txt名称.Focus()
                    Return False
                End If

                If "" = .事業区分 Then
                    PropMsg.Show("6202", MsgBoxStyle.OkOnly, "事業区分")

                    Me.クライアントForm.txt名称.Focus()
                    Return False

                End If


            End If

        End With ' With（mData) End

        Dim isAdd As Boolean = False


        ' Further checks and the returned result depend entirely on this service-type check.
        isAdd = Isサービス種類エラーチェック()

        If isAdd Then

            'サービス種類エラーチェック
            If 5 <> fc.ToInt(mData.事業区分, False) AndAlso m地域密着指定 <> False Then
                MsgBox("地域密着型サービスが含まれている事業所ですが、" & vbCr &
                       "事業区分が「5.地域密着型」ではありません。" & vbCr &
                       "このまま保存できますが、事業区分を確認してください。")
            ElseIf (5 = fc.ToInt(mData.事業区分, False) AndAlso m地域密着指定 = False AndAlso is地域密着型指定でも警告表示しない() = False) Then
                MsgBox("地域密着型サービスが含まれていない事業所ですが、" & vbCr &
                       "事業区分が「5.地域密着型」になっています。" & vbCr &
                       "このまま保存できますが、事業区分を確認してください。")

            End If

            'サービス種類が1つ登録されていること
            Dim isサービス種類入力あり As Boolean = False

            ' At least one service type must be set to True; the loop stops at the first one
            ' found.
            For Each nk In mData.サービス種類nn_種類.GetList_ALL(True)
                Dim sKey As String = nk.Key

                If mData.サービス種類nn_種類.Item(sKey) Then
                    isサービス種類入力あり = True
                    Exit For
                End If
            Next

            If Not isサービス種類入力あり Then
                MsgBox("サービス種類が一つも指定されていません。" & vbCr &
                       "画面右上部の「提供対象サービス」を指定してください。")
                Return False
            End If


            ' Cleared on every validation so a start date chosen in an earlier attempt is not
            ' carried into this save.
            mData._p居宅介護支援_体制加算_更新開始年月日 = Nothing


            ' The bonus comparison runs only when this record is the own-company home care support
            ' provider in the cache and it still offers that service.
            If "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(en.サービス種類.居宅介護支援) AndAlso
                mData.PK_サービス事業者 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(en.サービス種類.居宅介護支援) AndAlso
                mData.サービス種類nn_種類.Item(en.サービス種類.居宅介護支援) Then

                Dim s_特定事業所加算 As String = ""
                Dim s_特定事業所加算Ⅳ As String = ""
                Dim s_中山間地域加算_地域 As String = ""
                Dim s_中山間地域加算_規模 As String = ""
                Dim b_中山間地域加算 As Boolean = False
                Dim s_特定事業所集中減算 As String = ""
                Dim b_中山間地域加算_現在 As Boolean = False
                Dim b_体制加算設定警告 As Boolean = False

                ' Reads the stored row for this key, using only the first row. If none is found,
                ' the stored values stay empty, so any non-empty screen value counts as a change.
                For Each adoObj As cAdo In New SelectAll(DB_TBL_NAME, String.Format("[PK_サービス事業者] = '{0}'", Replace(mData.PK_サービス事業者, "'", "''")), "", fc.AdoObj_Seq)

                    s_特定事業所加算 = adoObj.GetString("詳細_ｻｰﾋﾞｽ計画_特定事業所加算")
                    s_特定事業所加算Ⅳ = adoObj.GetString("詳細_ｻｰﾋﾞｽ計画_特定事業所加算Ⅳ")
                    s_中山間地域加算_地域 = adoObj.GetString("詳細_ｻｰﾋﾞｽ計画_中山間地域加算_地域")
                    s_中山間地域加算_規模 = adoObj.GetString("詳細_ｻｰﾋﾞｽ計画_中山間地域加算_規模")
                    s_特定事業所集中減算 = adoObj.GetString("詳細_ｻｰﾋﾞｽ計画_特定事業所集中減算")
                    Exit For

                Next

                '中山間地域加算は厳密にやらない
                If s_特定事業所加算 <> mData.詳細_ｻｰﾋﾞｽ計画_特定事業所加算 Then
                    b_体制加算設定警告 = True
                End If

                If s_特定事業所加算Ⅳ <> mData.詳細_ｻｰﾋﾞｽ計画_特定事業所加算Ⅳ Then
                    b_体制加算設定警告 = True
                End If

                If s_中山間地域加算_規模 <> mData.詳細_ｻｰﾋﾞｽ計画_中山間地域加算_規模 OrElse s_中山間地域加算_地域 <> mData.詳細_ｻｰﾋﾞｽ計画_中山間地域加算_地域 Then

                    ' The mountain-area bonus counts as applicable only when both scale and area
                    ' are 2. For example, stored 2/2 against screen 1/2 gives True versus False,
                    ' which raises the warning.
                    If 2 = fc.ToInt(s_中山間地域加算_規模, False) AndAlso 2 = fc.ToInt(s_中山間地域加算_地域, False) Then
                        b_中山間地域加算_現在 = True
                    End If

                    If 2 = fc.ToInt(mData.詳細_ｻｰﾋﾞｽ計画_中山間地域加算_規模, False) AndAlso 2 = fc.ToInt(mData.詳細_ｻｰﾋﾞｽ計画_中山間地域加算_地域, False) Then
                        b_中山間地域加算 = True
                    End If


                    '以前は中山間地域加算チェックしてた

                    If b_中山間地域加算 <> b_中山間地域加算_現在 Then
                        b_体制加算設定警告 = True
                    End If

                End If


                If s_特定事業所集中減算 <> mData.詳細_ｻｰﾋﾞｽ計画_特定事業所集中減算 Then
                    b_体制加算設定警告 = True
                End If

                If b_体制加算設定警告 Then

                    Using dlg体制は加算設定 As New dlg居宅介護支援_体制加算設定

                    With dlg体制は加算設定
                        ' Each label shows "old → new" for a changed item and "(変更なし)" otherwise.
                        .lbl特定事業所加算.Text = "特定事業所加算： " & IIf(s_特定事業所加算 <> mData.詳細_ｻｰﾋﾞｽ計画_特定事業所加算, String.Format("「{0}」 → 「{1}」", s_特定事業所加算, mData.詳細_ｻｰﾋﾞｽ計画_特定事業所加算), "(変更なし)")
                        .lbl特定事業所加算Ⅳ.Text = "特定事業所加算Ⅳ： " & IIf(s_特定事業所加算Ⅳ <> mData.詳細_ｻｰﾋﾞｽ計画_特定事業所加算Ⅳ, String.Format("「{0}」 → 「{1}」", s_特定事業所加算Ⅳ, mData.詳細_ｻｰﾋﾞｽ計画_特定事業所加算Ⅳ), "(変更なし)")
                        .lbl中山間事業所加算.Text = "中山間事業所加算： " & IIf(b_中山間地域加算_現在 <> b_中山間地域加算, String.Format("「{0}」 → 「{1}」", IIf(b_中山間地域加算_現在, "該当", "非該当"), IIf(b_中山間地域加算, "該当", "非該当")), "(変更なし)")
                        .lbl特定事業所集中減算.Text = "特定事業所集中減算： " & IIf(s_特定事業所集中減算 <> mData.詳細_ｻｰﾋﾞｽ計画_特定事業所集中減算, String.Format("「{0}」 → 「{1}」", s_特定事業所集中減算, mData.詳細_ｻｰﾋﾞｽ計画_特定事業所集中減算), "(変更なし)")

                        ' Fills the start-month list with one entry per month, from the first of
                        ' the current month up to 36 months after a fixed base date. If today is
                        ' already past that limit, the list stays empty.
                        Dim dbg As Date = fc.d日付関係.月初(fc.d日付関係.当日(False))

                        Do While dbg < fc.d日付関係.翌月または前月(#4/1/2018#, 36)

                            .ComboBox23.Items.Add(New cComboData(fc.d日付関係.和暦YM(dbg, False) & "～", fc.d日付関係.西暦YMD(dbg)))

                            dbg = fc.d日付関係.翌月または前月(dbg, 1)
                        Loop

                        ' The OK button starts disabled when the dialog opens.
                        .OK_Button.Enabled = False

                        ' Cancel leaves the start date empty but does not stop the save.
                        If .ShowDialog(Me.クライアントForm) = DialogResult.Cancel Then

                            mData._p居宅介護支援_体制加算_更新開始年月日 = Nothing

                        Else


                            Dim dbg変更開始日 As Date = DateJp.CDate(CType(.ComboBox23.SelectedItem, cComboData).内部キー)

                            ' A start month before the fixed cutoff is rejected when 特定事業所加算Ⅳ is
                            ' 2, and validation fails.
                            If 2 = fc.ToInt(mData.詳細_ｻｰﾋﾞｽ計画_特定事業所加算Ⅳ, False) AndAlso dbg変更開始日 < #4/1/2019# Then
                                MsgBox(fc.d日付関係.和暦YM(fc.d日付関係.翌日または前日(#4/1/2019#, -1), False) & "以前は特定事業所加算Ⅳを算定できません。")
                                mData._p居宅介護支援_体制加算_更新開始年月日 = Nothing

                                Return False

                            End If

                            mData._p居宅介護支援_体制加算_更新開始年月日 = DateJp.CDate(CType(.ComboBox23.SelectedItem, cComboData).内部キー)

                        End If


                    End With
                    End Using

                End If

            End If

        End If

        ' Reaching here means every blocking check passed or was only a warning; the value equals
        ' the service-type check result.
        Return isAdd

    End Function

End Class
