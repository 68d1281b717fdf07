' Backs the screen for a service-use application record: it creates the form, attaches the copy
' buttons and keeps one data object tied to the form's control list and the table in DB_TBL_NAME.
' The record list for the selected user is built newest first, with each item showing its sequence
' number, service type, office name and date. After a load, or when a new record is given a date
' and service type, the service-office combo is refilled from cached offices that handle related
' service codes. After data reaches the screen, the service type string decides which group boxes
' appear and where they sit. The copy buttons fill the applicant, doctor or emergency-contact
' fields from the cached user record.
Imports FCLib
Imports FCLib.fc
Imports System.Windows.Forms

Public Class cサービス計画_サービス利用申込み
    Inherits Abstract画面_基本_計画書関連

    ''' <summary>
    ''' 画面_クライアントForm simply returns Nothing once this field is cleared, but 画面_利用者パネル and
    ''' 画面_DataSelectList read members through it, so they need the form to be set.
    ''' </summary>
    Private WithEvents クライアントForm As fサービス計画_サービス利用申込み
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub
    Public Overrides ReadOnly Property 画面_クライアントForm() As System.Windows.Forms.Form
        Get
            Return クライアントForm
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_利用者パネル() As My利用者パネル
        Get
            Return Me.クライアントForm.My利用者パネル1
        End Get
    End Property
    ''' <summary>
    ''' The creation-date combo is the list the user picks stored records from.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_DataSelectList() As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb申込作成日
        End Get
    End Property


    ''' <summary>
    ''' The constructor, the context menu, the list query and the user-list update all use this
    ''' table name.
    ''' </summary>
    Public Const DB_TBL_NAME As String = "T_サービス計画_居宅_サービス利用申込み"

    ''' <summary>
    ''' The order matters here: the form must exist before AddHandler_Sub attaches to its buttons.
    ''' The same control list c is passed to both SetContextMenu and the data object, so the menu
    ''' and the record fields work on the same controls.
    ''' </summary>
    Sub New()
        クライアントForm = New fサービス計画_サービス利用申込み
        Me.AddHandler_Sub()
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim c = CreateControlList()
        SetContextMenu(DB_TBL_NAME, c, "")
        mData = New cデータ_サービス計画_サービス利用申込み(c, DB_TBL_NAME)
    End Sub


    ''' <summary>
    ''' The one current record; PropData returns it as the base data type.
    ''' </summary>
    Private mData As cデータ_サービス計画_サービス利用申込み
    Public Overrides ReadOnly Property PropData As cデータ_基本
        Get
            Return mData
        End Get
    End Property

    ''' <summary>
    ''' All five buttons share one handler, which picks its branch from the sender's Name.
    ''' </summary>
    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()

        AddHandler Me.クライアントForm.btn本人.Click, AddressOf クライアントForm_現在情報複写Click
        AddHandler Me.クライアントForm.btn連絡先1.Click, AddressOf クライアントForm_現在情報複写Click
        AddHandler Me.クライアントForm.btn主治医.Click, AddressOf クライアントForm_現在情報複写Click
        AddHandler Me.クライアントForm.btn緊急連絡先1.Click, AddressOf クライアントForm_現在情報複写Click
        AddHandler Me.クライアントForm.btn緊急連絡先2.Click, AddressOf クライアントForm_現在情報複写Click
    End Sub

    ''' <summary>
    ''' Fills combos according to their Tag after the base setup. InStr matches a substring, so any
    ''' tag that contains one of the listed keys gets these items. The two If blocks are checked
    ''' separately, so if a tag matched both, the weekday list would replace the care-level list.
    ''' </summary>
    Public Overrides Sub bcInitCombo(ByVal combo As System.Windows.Forms.ComboBox)
        MyBase.bcInitCombo(combo)

        ' A combo with no Tag keeps only what the base class put in it.
        If (combo Is Nothing OrElse combo.Tag Is Nothing) Then Exit Sub 'combo.Tagがない場合は脱出
        Dim t = CType(combo.Tag, String)
        Dim n = combo.Name
        Dim saList As String() = Nothing '残りの配列として戻す変数

        Dim youbiArray = {"月曜日", "火曜日", "水曜日", "木曜日", "金曜日", "土曜日", "日曜日"}
        Dim wk As String

        With combo
            If InStr(t, "介護区分") > 0 Then
                .Items.Clear()
                .Items.Add(New cComboData("", ""))
                .Items.Add(New cComboData("要支援１", "要支援１"))
                .Items.Add(New cComboData("要支援２", "要支援２"))
                .Items.Add(New cComboData("経過介護", "経過介護"))
                .Items.Add(New cComboData("要介護１", "要介護１"))
                .Items.Add(New cComboData("要介護２", "要介護２"))
                .Items.Add(New cComboData("要介護３", "要介護３"))
                .Items.Add(New cComboData("要介護４", "要介護４"))
                .Items.Add(New cComboData("要介護５", "要介護５"))
            End If


            ' Or, unlike OrElse, evaluates all six InStr calls, but the result is the same. A
            ' match yields a blank entry followed by Monday through Sunday.
            If InStr(t, "種類12_第１希望曜日") > 0 Or InStr(t, "種類12_第２希望曜日") > 0 Or InStr(t, "種類12_第３希望曜日") > 0 _
            Or InStr(t, "種類13_14_16_第１希望曜日") > 0 Or InStr(t, "種類13_14_16_第２希望曜日") > 0 Or InStr(t, "種類13_14_16_第３希望曜日") > 0 Then
                .Items.Clear()
                .Items.Add(New cComboData("", ""))
                For Each wk In youbiArray
                    .Items.Add(New cComboData(wk, wk))
                Next
            End If

        End With
    End Sub

    Private m印刷処理クラス As c印刷_サービス計画_サービス利用申込み
    ''' <summary>
    ''' The sequence number is read from mData when the print object is created, so a later change
    ''' to mData.登録seq番号 does not reach an object that already exists.
    ''' </summary>
    Protected Overrides Sub Create印刷処理クラスインスタンス()
        m印刷処理クラス = New c印刷_サービス計画_サービス利用申込み(クライアントForm, mFirstCare_共通情報.Selected利用者Key, mData, mData.登録seq番号)
    End Sub
    Protected Overrides ReadOnly Property 印刷処理クラス As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property
    ''' <summary>
    ''' Left empty, so nothing extra happens when the print dialog loads.
    ''' </summary>
    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' On top of the base behaviour, the print button and the whole main panel follow isEnabled.
    ''' </summary>
    Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), ByVal isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)

        With クライアントForm
            .btn印刷.Enabled = isEnabled
            .panelメイン.Enabled = isEnabled
        End With

    End Sub
    ''' <summary>
    ''' Hides every control in the main panel and resets the height to 485 with scrolling off,
    ''' leaving only the office and customer boxes visible. 表示Tab決定 begins with the same reset.
    ''' IsUpdate is then set to False.
    ''' </summary>
    Public Overrides Function InvokeClearData() As Boolean
        MyBase.InvokeClearData()

        With クライアントForm
            Dim ctl As Control
            For Each ctl In .panelメイン.Controls
                ctl.Visible = False
            Next
            .panelメイン.Height = 485
            .Panelスクロール.AutoScroll = False
            .gb事業者.Visible = True
            .gbお客様情報.Visible = True
        End With

        Me.IsUpdate = False
    End Function
    ''' <summary>
    ''' Selects this user's records only. Single quotes in the key are doubled so the value stays
    ''' one SQL string literal. The 登録seq番号 desc order puts the newest record at the top of the
    ''' list.
    ''' </summary>
    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        mViewList = cデータ_基本.MakeList(Of cデータ_サービス計画_サービス利用申込み)(DB_TBL_NAME,
                                    String.Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")),
                                    "[登録seq番号] desc",
                                    "", Nothing)
        MyBase.InvokeMakeList()
    End Sub
    ''' <summary>
    ''' Builds one list entry for a record, with 更新キー as its value. The office name comes from the
    ''' cache by office number, using the first two characters of サービス種類 as an integer ("15.通所介護"
    ''' gives 15). It is cut to 12 characters, and the fields are padded to 22 and 24 half-width
    ''' columns so entries line up. With the "0#" format, 3 becomes "03" and 12 stays "12".
    ''' </summary>
    Public Overrides Function InvokeMakeListData(ByVal d As cデータ_基本) As FCLib.cComboData

        Dim work As String
        Dim data = CType(d, cデータ_サービス計画_サービス利用申込み)

        work = mCashManager.Get_サービス事業所情報_PK_Key(data.FK_サービス事業所番号).GetKobetuMeisyo(CInt(Microsoft.VisualBasic.Left(data.サービス種類, 2)))
        work = Left(work, 12)

        Dim strList As String = String.Format("{0}　{1}：{2}　{3}",
                                              Format(data.登録seq番号, "0#"),
                                              fc.s文字関係.To文字列_半角文字数桁固定(data.サービス種類, 22),
                                              fc.s文字関係.To文字列_半角文字数桁固定(work, 24),
                                              fc.d日付関係.和暦YMD(data.作成年月日)
                                              )

        Return New FCLib.cComboData(strList, data.更新キー)

    End Function
    ''' <summary>
    ''' Only the date and the service type are taken here. The office combo is then rebuilt because
    ''' its contents depend on the service type.
    ''' </summary>
    Public Overrides Sub Invoke新規作成時DataSet(ByVal NewDate As Date, NewK1Data As cデータ_計画書_計画書1, ByVal NewService As String, Newひな型 As cデータ_日常業務_日誌_基本)
        mData.作成年月日 = NewDate
        mData.サービス種類 = NewService
        Makeサービス事業所ComboList()

    End Sub

    ''' <summary>
    ''' After the base load fills mData, the office combo is rebuilt for the service type that was
    ''' loaded.
    ''' </summary>
    Public Overrides Sub InvokeLoadData(Optional ByVal findStr As String = "")
        MyBase.InvokeLoadData(findStr)

        Makeサービス事業所ComboList()

    End Sub
    ''' <summary>
    ''' Converts the first two characters of サービス種類 to a service code. A non-numeric prefix makes
    ''' CInt throw. The code maps to a set of related codes: for example, 15 gives 15, 65, 72 and
    ''' 74, and a code not listed gives only itself. Every cached office that handles any code in
    ''' that set is then added to the combo once.
    ''' </summary>
    Private Sub Makeサービス事業所ComboList()
        'コンボの取得

        Dim service = CInt(Mid(mData.サービス種類, 1, 2))

        Dim targetList As Integer()
        Select Case service
            Case 11
                targetList = {11, 61, 71}
            Case 12
                targetList = {12, 62}
            Case 13
                targetList = {13, 63}
            Case 14
                targetList = {14, 64}
            Case 15
                targetList = {15, 65, 72, 74}
            Case 16
                targetList = {16, 66}
            Case 17
                targetList = {17, 67}
            Case 21
                targetList = {21, 22, 23, 31, 34, 38, 39}
            Case 78
                targetList = {78}
            Case Else
                targetList = {service}
        End Select
        Dim work As Integer
        Dim useF As Boolean

        With クライアントForm.cmbサービス事業所
            .Items.Clear()
            Dim jigyosyo As cCashJigyosyo
            For Each jigyosyo In mCashManager.mJigyosyoJoho_V2
                ' Offices that are Nothing, or that have an empty primary key or an empty 有効フラグ,
                ' are skipped.
                If jigyosyo IsNot Nothing AndAlso jigyosyo.PK_サービス事業者 <> "" AndAlso
                                                  jigyosyo.有効フラグ <> "" Then
                    For Each work In targetList
                        If jigyosyo.TantoService(work) Then
                            useF = True
                            ' Duplicates are checked by display name with a linear scan. An office
                            ' that handles several codes in the set is added only once. Two
                            ' different offices with the same name also give a single entry, and
                            ' it carries the first one's key.
                            Dim hairetu As Collections.IEnumerable = .Items
                            For Each data As cComboData In hairetu
                                If data.表示テキスト情報(0).表示テキスト = jigyosyo.名称 Then
                                    useF = False
                                End If
                            Next

                            If useF Then .Items.Add(New cComboData(jigyosyo.名称, jigyosyo.PK_サービス事業者))
                        End If
                    Next
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' The layout is decided only after the base has copied the data onto the form.
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()
        Me.表示Tab決定()
    End Sub

    ''' <summary>
    ''' Passes this table, its 登録seq番号 and 作成年月日 columns, and the user-list fields 利用申し込み_回数 and
    ''' 利用申し込み_最新作成日 before the base refresh runs.
    ''' </summary>
    Public Overrides Sub 利用者リスト更新()

        利用者個人_計画書作成日_update(DB_TBL_NAME, "登録seq番号", "利用申し込み_回数", "作成年月日", "利用申し込み_最新作成日", False, "", Nothing)
        MyBase.利用者リスト更新()
    End Sub

    ''' <summary>
    ''' Fills the applicant fields for a new record as the user himself. The btn本人 button is passed
    ''' because the handler branches on the sender's Name.
    ''' </summary>
    Public Overrides Sub 新規作成時の処理()
        クライアントForm_現在情報複写Click(クライアントForm.btn本人, Nothing)
    End Sub

    ''' <summary>
    ''' After the previous record is copied, the creation date is replaced with the new date so the
    ''' old one is not kept.
    ''' </summary>
    Public Overrides Sub 新規作成のデータ複写後の処理()
        mData.作成年月日 = NewDate 'データ新規作成時（前回データコピー）
    End Sub


    ''' <summary>
    ''' Starts from the same reset as InvokeClearData and greys all eight service labels. It then
    ''' matches the full サービス種類 string exactly, such as "13.訪問看護", turns the matching label blue and
    ''' stacks group boxes below 利用開始日 with 10-pixel gaps. The right column is placed 15 pixels to
    ''' the right of the customer box, and the caption of gb備考 changes with the service. Any other
    ''' string leaves only the office and customer boxes.
    ''' </summary>
    Private Sub 表示Tab決定()
        With クライアントForm
            Dim ctl As Control
            For Each ctl In .panelメイン.Controls
                ctl.Visible = False
            Next
            .panelメイン.Height = 485
            .Panelスクロール.AutoScroll = False
            .gb事業者.Visible = True
            .gbお客様情報.Visible = True
            .lbl訪問介護.ForeColor = Color.Gray
            .lbl訪問入浴介護.ForeColor = Color.Gray
            .lbl訪問看護.ForeColor = Color.Gray
            .lbl訪問リハビリ.ForeColor = Color.Gray
            .lbl通所介護.ForeColor = Color.Gray
            .lbl通所リハビリ.ForeColor = Color.Gray
            .lbl福祉用具.ForeColor = Color.Gray
            .lbl短期入所.ForeColor = Color.Gray

            Select Case mData.サービス種類
                Case "11.訪問介護"
                    .lbl訪問介護.ForeColor = Color.Blue
                    .gb利用開始日.Visible = True
                    .gb訪問介護_希望回数.Left = .gb利用開始日.Left
                    .gb訪問介護_希望回数.Top = .gb利用開始日.Top + .gb利用開始日.Height + 10
                    .gb訪問介護_希望回数.Visible = True
                    .gb備考.Left = .gb訪問介護_希望回数.Left
                    .gb備考.Top = .gb訪問介護_希望回数.Top + .gb訪問介護_希望回数.Height + 10
                    .gb備考.Visible = True
                    .gb備考.Text = "備考"
                    .gb訪問介護_サービス内容.Visible = True
                    .gb訪問介護_サービス内容.Left = .gbお客様情報.Left + .gbお客様情報.Width + 15
                    .gb訪問介護_サービス内容.Top = .gbお客様情報.Top

                Case "12.訪問入浴介護"
                    .lbl訪問入浴介護.ForeColor = Color.Blue
                    .gb利用開始日.Visible = True
                    .gb訪問入浴_希望曜日時間.Left = .gb利用開始日.Left
                    .gb訪問入浴_希望曜日時間.Top = .gb利用開始日.Top + .gb利用開始日.Height + 10
                    .gb訪問入浴_希望曜日時間.Visible = True
                    .gb備考.Left = .gb訪問入浴_希望曜日時間.Left
                    .gb備考.Top = .gb訪問入浴_希望曜日時間.Top + .gb訪問入浴_希望曜日時間.Height + 10
                    .gb備考.Visible = True
                    .gb備考.Text = "連絡事項"

                Case "13.訪問看護"
                    .lbl訪問看護.ForeColor = Color.Blue
                    .gb利用開始日.Visible = True
                    .gb希望曜日時間13_14_16.Left = .gb利用開始日.Left
                    .gb希望曜日時間13_14_16.Top = .gb利用開始日.Top + .gb利用開始日.Height + 10
                    .gb希望曜日時間13_14_16.Visible = True
                    .gb備考.Left = .gb希望曜日時間13_14_16.Left
                    .gb備考.Top = .gb希望曜日時間13_14_16.Top + .gb希望曜日時間13_14_16.Height + 10
                    .gb備考.Visible = True
                    .gb備考.Text = "依頼内容"
                    .gb主治医.Visible = True
                    .gb主治医.Left = .gbお客様情報.Left + .gbお客様情報.Width + 15
                    .gb主治医.Top = .gbお客様情報.Top


                Case "14.訪問リハビリ"
                    .lbl訪問リハビリ.ForeColor = Color.Blue
                    .gb利用開始日.Visible = True
                    .gb希望曜日時間13_14_16.Left = .gb利用開始日.Left
                    .gb希望曜日時間13_14_16.Top = .gb利用開始日.Top + .gb利用開始日.Height + 10
                    .gb希望曜日時間13_14_16.Visible = True
                    .gb備考.Left = .gb希望曜日時間13_14_16.Left
                    .gb備考.Top = .gb希望曜日時間13_14_16.Top + .gb希望曜日時間13_14_16.Height + 10
                    .gb備考.Visible = True
                    .gb備考.Text = "依頼内容"
                    .gb主治医.Visible = True
                    .gb主治医.Left = .gbお客様情報.Left + .gbお客様情報.Width + 15
                    .gb主治医.Top = .gbお客様情報.Top

                ' Code 78 reuses the day-service layout, which uses tighter gaps of 2 and 5
                ' pixels.
                Case "15.通所介護", "78.地域密着型通所介護"
                    .lbl通所介護.ForeColor = Color.Blue
                    .gb利用開始日.Visible = True
                    .gb通所介護_希望曜日時間.Left = .gb利用開始日.Left
                    .gb通所介護_希望曜日時間.Top = .gb利用開始日.Top + .gb利用開始日.Height + 2
                    .gb通所介護_希望曜日時間.Visible = True
                    .gb備考.Left = .gb通所介護_希望曜日時間.Left
                    .gb備考.Top = .gb通所介護_希望曜日時間.Top + .gb通所介護_希望曜日時間.Height + 5
                    .gb備考.Visible = True
                    .gb備考.Text = "備考"
                    .gb通所介護_状況.Visible = True
                    .gb通所介護_状況.Left = .gbお客様情報.Left + .gbお客様情報.Width + 5
                    .gb通所介護_状況.Top = .gbお客様情報.Top

                Case "16.通所リハビリ"
                    .lbl通所リハビリ.ForeColor = Color.Blue
                    .gb利用開始日.Visible = True
                    .gb希望曜日時間13_14_16.Left = .gb利用開始日.Left
                    .gb希望曜日時間13_14_16.Top = .gb利用開始日.Top + .gb利用開始日.Height + 10
                    .gb希望曜日時間13_14_16.Visible = True
                    .gb備考.Left = .gb希望曜日時間13_14_16.Left
                    .gb備考.Top = .gb希望曜日時間13_14_16.Top + .gb希望曜日時間13_14_16.Height + 10
                    .gb備考.Visible = True
                    .gb備考.Text = "依頼内容"
                    .gb主治医.Visible = True
                    .gb主治医.Left = .gbお客様情報.Left + .gbお客様情報.Width + 15
                    .gb主治医.Top = .gbお客様情報.Top

                ' Equipment rental shows no 利用開始日 box; its boxes stack directly under the customer
                ' box.
                Case "17.福祉用具貸与"
                    .lbl福祉用具.ForeColor = Color.Blue
                    .gb福祉用具_希望.Left = .gbお客様情報.Left
                    .gb福祉用具_希望.Top = .gbお客様情報.Top + .gbお客様情報.Height + 5
                    .gb福祉用具_希望.Visible = True
                    .gb福祉用具貸与_状況.Visible = True
                    .gb福祉用具貸与_状況.Left = .gbお客様情報.Left + .gbお客様情報.Width + 10
                    .gb福祉用具貸与_状況.Top = .gbお客様情報.Top
                    .gb備考.Top = .gb福祉用具_希望.Top + .gb福祉用具_希望.Height + 5
                    .gb備考.Left = .gb福祉用具_希望.Left
                    .gb備考.Visible = True
                    .gb備考.Text = "備考"

                ' For short stay, the doctor box goes under the short-stay status box rather than
                ' beside the customer box.
                Case "21.短期入所・療養"
                    .lbl短期入所.ForeColor = Color.Blue
                    .gb短期入所_希望.Left = .gbお客様情報.Left
                    .gb短期入所_希望.Top = .gbお客様情報.Top + .gbお客様情報.Height + 10
                    .gb短期入所_希望.Visible = True
                    .gb備考.Left = .gb短期入所_希望.Left
                    .gb備考.Top = .gb短期入所_希望.Top + .gb短期入所_希望.Height + 10
                    .gb備考.Visible = True
                    .gb備考.Text = "依頼内容"
                    .gb短期入所_状況.Visible = True
                    .gb短期入所_状況.Left = .gbお客様情報.Left + .gbお客様情報.Width + 10
                    .gb短期入所_状況.Top = .gbお客様情報.Top
                    .gb主治医.Visible = True
                    .gb主治医.Left = .gb短期入所_状況.Left
                    .gb主治医.Top = .gb短期入所_状況.Top + .gb短期入所_状況.Height + 5

                Case Else

            End Select
        End With
    End Sub


    ''' <summary>
    ''' Copies current master data into the form. Every button also sets 申込日 to the record's
    ''' creation date. Addresses are joined and then cut to the target's MaxLength: with MaxLength
    ''' 20 and two parts of 15 and 10 characters, the first 20 are kept. btn連絡先1 and btn緊急連絡先1 both
    ''' read contact 1, but they write to the applicant fields and the emergency fields
    ''' respectively.
    ''' </summary>
    Private Sub クライアントForm_現在情報複写Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        '事業所、保険者の情報を取得
        Dim jigyosyoInfo As New cCashJigyosyo
        ' Every branch reads this cached user, looked up by the user currently selected.
        Dim riyosyaInfo As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
        Dim HInfo As cCashHokensyo = riyosyaInfo.GetHokensyoInf(Nothing, False, "")
        mCashManager.Get_サービス事業所情報_PK_Key(HInfo.JigyosyoNo43_Jno_1 & "_0", jigyosyoInfo)

        ' Callers pass one of the five buttons; its Name chooses the branch.
        Dim senderb = TryCast(sender, Button)

        With クライアントForm
            .Date申込日._My日付 = mData.作成年月日
            Select Case senderb.Name
                Case "btn本人"
                    .cmb申込者_氏名.ComboBox1.Text = riyosyaInfo.simei
                    .cmb申込者_続柄.ComboBox1.Text = "本人"
                    .zip本人._My郵便番号 = riyosyaInfo.yubinNo
                    .hist都道府県_申込者._Myデータ取得または設定 = riyosyaInfo.JusyoKen
                    .hist市区町村_申込者._Myデータ取得または設定 = riyosyaInfo.JusyoSiku
                    .txt住所_申込者.Text = Left(riyosyaInfo.JusyoSonota1 & riyosyaInfo.JusyoSonota2, .txt住所_申込者.MaxLength)
                    .tel申込者.Text = riyosyaInfo.TEL
                    .fax申込者.Text = riyosyaInfo.FAX

                Case "btn連絡先1"
                    .cmb申込者_氏名.ComboBox1.Text = riyosyaInfo.Renraku1_Simei
                    .cmb申込者_続柄.ComboBox1.Text = riyosyaInfo.Renraku1_Kankei
                    .zip本人._My郵便番号 = riyosyaInfo.Renraku1_YubinNo
                    .hist都道府県_申込者._Myデータ取得または設定 = riyosyaInfo.Renraku1_JusyoKen
                    .hist市区町村_申込者._Myデータ取得または設定 = riyosyaInfo.Renraku1_JusyoSiku
                    .txt住所_申込者.Text = Left(riyosyaInfo.Renraku1_JusyoSonota1 & riyosyaInfo.Renraku1_JusyoSonota2, .txt住所_申込者.MaxLength)
                    .tel申込者.Text = riyosyaInfo.Renraku1_TEL
                    .fax申込者.Text = riyosyaInfo.Renraku1_FAX

                Case "btn主治医"
                    ' The hospital name and department name are joined with a space and cut to the
                    ' control's kanji character limit.
                    .hist主治医施設.ComboBox1.Text = Left(riyosyaInfo.Syujii_ByoinMei & " " & riyosyaInfo.Syujii_ByoinKaMei, .hist主治医施設._MyMax漢字文字数)
                    .hist主治医師名.ComboBox1.Text = Left(riyosyaInfo.Syujii_Simei, .hist主治医師名._MyMax漢字文字数)
                    .zip主治医._My郵便番号 = riyosyaInfo.Syujii_YubinNo
                    .hist都道府県_主治医._Myデータ取得または設定 = riyosyaInfo.Syujii_JusyoKen
                    .hist市区町村_主治医._Myデータ取得または設定 = riyosyaInfo.Syujii_JusyoSiku
                    .txt主治医住所.Text = Left(riyosyaInfo.Syujii_JusyoSonota1 & riyosyaInfo.Syujii_JusyoSonota2, .txt主治医住所.MaxLength)
                    .tel主治医.Text = riyosyaInfo.Syujii_TEL

                Case "btn緊急連絡先1"
                    .cmb緊急_氏名.ComboBox1.Text = riyosyaInfo.Renraku1_Simei
                    .cmb緊急_続柄.ComboBox1.Text = riyosyaInfo.Renraku1_Kankei
                    .zip緊急._My郵便番号 = riyosyaInfo.Renraku1_YubinNo
                    .hist都道府県_緊急._Myデータ取得または設定 = riyosyaInfo.Renraku1_JusyoKen
                    .hist市区町村_緊急._Myデータ取得または設定 = riyosyaInfo.Renraku1_JusyoSiku
                    .txt緊急住所.Text = Left(riyosyaInfo.Renraku1_JusyoSonota1 & riyosyaInfo.Renraku1_JusyoSonota2, .txt緊急住所.MaxLength)
                    .tel緊急.Text = riyosyaInfo.Renraku1_TEL

                Case "btn緊急連絡先2"
                    .cmb緊急_氏名.ComboBox1.Text = riyosyaInfo.Renraku2_Simei
                    .cmb緊急_続柄.ComboBox1.Text = riyosyaInfo.Renraku2_Kankei
                    .zip緊急._My郵便番号 = riyosyaInfo.Renraku2_YubinNo
                    .hist都道府県_緊急._Myデータ取得または設定 = riyosyaInfo.Renraku2_JusyoKen
                    .hist市区町村_緊急._Myデータ取得または設定 = riyosyaInfo.Renraku2_JusyoSiku
                    .txt緊急住所.Text = Left(riyosyaInfo.Renraku2_JusyoSonota1 & riyosyaInfo.Renraku2_JusyoSonota2, .txt緊急住所.MaxLength)
                    .tel緊急.Text = riyosyaInfo.Renraku2_TEL

            End Select
        End With

    End Sub

    ''' <summary>
    ''' Only 申込日 is checked. If it is empty, message 6201 is shown with the field name, focus moves
    ''' to the date control and the save is refused.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean

        With mData
            If isNullDate(.申込日) Then
                PropMsg.Show("6201", vbOKOnly, "申込日")
                クライアントForm.Date申込日.Focus()
                Return False
            End If
        End With

        Return True
    End Function

    ''' <summary>
    ''' This screen always uses the user-information list.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function

End Class
