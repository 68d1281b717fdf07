' Runs the screen for registering the operator's own company information, including
' account-transfer collection settings. The constructor builds the form, sets up the office combos
' and other lists, and lays out the service rows for the licensed edition. Loading goes from the
' data object to the screen, with visibility tied to configuration and licensing. Validation and
' the account-transfer panel both hand the agency-specific rules to a c集金代行業者_0基本 instance built
' for the selected collection agency. After a successful save the screen is reloaded through
' クライアントForm_Myプログラム開始.
Imports FCLib

Public Class c登録_自社情報画面
    Inherits c画面_基本
    ''' <summary>
    ''' Created in New and registered with Run before anything else touches it. クライアントForm_Nothing
    ''' sets it to Nothing, which is why the VisibleChanged handler checks for Nothing first.
    ''' </summary>
    Private WithEvents クライアントForm As f登録_自社情報画面
    ''' <summary>
    ''' Table name passed to the data object in New; every load and save of this screen goes through
    ''' that object.
    ''' </summary>
    Public Const DB_TBL_NAME As String = "M_登録情報_自社"

    '------ 読込用変数定義 ------
    Private mFindStr As String = ""      '検索キー
    ''' <summary>
    ''' The find string and keys below are written by InvokeLoadData only when it receives a
    ''' non-empty argument, so an omitted argument keeps the earlier value.
    ''' </summary>
    Private mKey1 As String = ""
    Private mKey2 As String = ""
    Private mKey3 As String = ""
    Private mKey4 As String = ""
    Private mOrderStr As String = ""
    ''' <summary>
    ''' Field-bound data object built from the form's control list. IsDataOK reads it and normalises
    ''' it, and Getデータ_基本 returns it to the base class.
    ''' </summary>
    Private mData As cデータ_登録_自社情報
    ''' <summary>
    ''' When False, bc保存成功 refreshes the insurer cache and reloads the screen. When True, it only
    ''' prints a debug message.
    ''' </summary>
    Private mIs画面切替え直前 As Boolean = False

#Region " New・初期化 "
    ''' <summary>
    ''' Order matters: the form must exist before handlers are attached and before it is given to
    ''' Run. The control list must exist before the data object. initCombo runs before the layout
    ''' code so that combos for unlicensed services are already disabled.
    ''' </summary>
    Public Sub New()

        クライアントForm = New f登録_自社情報画面()

        初期処理前_コントロール非表示()             'コントロールをいったん非表示にする設定
        AddHandler_Sub()
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True


        ' The controls collected here are what the data object binds its fields to.
        Dim lists As List(Of cItemData) = CreateControlList()
        mData = New cデータ_登録_自社情報(lists, DB_TBL_NAME)

        initCombo()


        With クライアントForm

            ' With either edition licensed, only the listed label/combo pairs in the service group
            ' stay visible, and they are rearranged into a left and a right column. Otherwise the
            ' small-multifunction and composite pairs are simply hidden.
            If fc.Is小規模多機能版_認証済み OrElse fc_.Is複合型サービス版_認証済み Then
                '-------------------------------------------------------------------
                'サービス種類毎に登録担当者情報欄を表示
                '  バグ 200138対応(2020年04月23日)
                '-------------------------------------------------------------------
                Dim search_INT As Integer = 20
                ' search_INT is the gap added to the combo column and estId_INT the shift of the
                ' right column. By default they are 20 and 25. For the composite edition they
                ' become 50 and 60, with timeY -50.
                Dim estId_INT As Integer = search_INT + 5
                Dim timeY As Integer = 10
                ' Each array must alternate label then combo. The layout loops place a label, then
                ' place its combo on the same row and only then move down.
                Dim ctl_lb_yet As Control() = New Control() {
                    .lbl43_居宅介護支援, .cmb事業所43,
                    .lbl73_小規模多機能, .cmb事業所73,
                    .lbl68_小規模多機能_短期利用, .cmb事業所68
                    }
                Dim ctl_lb_yobo As Control() = New Control() {
                    .lbl46_介護予防支援, .cmb事業所46,
                    .lbl75_介護予防小規模多機能, .cmb事業所75,
                    .lbl69_介護予防小規模多機能_短期利用, .cmb事業所69,
                    .lbl99_保険外サービス, .cmb事業所99
                   }


                ' The composite edition replaces both lists. The left column becomes 43, 77 and
                ' 79, and the right column keeps only 99.
                If fc_.Is複合型サービス版_認証済み Then '複合型サービスのテスト
                    search_INT = 50
                    estId_INT = search_INT + 10
                    timeY = -50
                    ctl_lb_yet = New Control() {
                    .lbl43_居宅介護支援, .cmb事業所43,
                    .lbl77_複合型サービス, .cmb事業所77,
                    .lbl79_複合型サービス_短期利用, .cmb事業所79
                    }
                    ctl_lb_yobo = New Control() {
                        .lbl99_保険外サービス, .cmb事業所99
                    }
                End If

                ' Set when the current control appears in either list. A listed control is left as
                ' it is; any other Label or ComboBox is hidden.
                Dim isKnin As Boolean
                For Each cnt As Control In .grp利用可能介護保険サービス.Controls
                    ' Controls other than Label and ComboBox in the group are never hidden by this
                    ' loop.
                    If TypeOf cnt Is ComboBox OrElse TypeOf cnt Is Label Then

                    Else
                        Continue For
                    End If
                    isKnin = False
                    For Each ctlnin As Control In ctl_lb_yet
                        If ctlnin.Equals(cnt) Then
                            isKnin = True
                            Exit For
                        End If
                    Next
                    If isKnin Then
                        Continue For
                    End If

                    For Each ctlnin As Control In ctl_lb_yobo
                        If ctlnin.Equals(cnt) Then
                            isKnin = True
                            Exit For
                        End If
                    Next
                    If isKnin Then
                        Continue For
                    End If

                    cnt.Visible = False
                Next

                ' Left column: labels sit at lbl43's left and combos at cmb事業所43's left plus
                ' search_INT, starting at lbl43's top. For example, a top of 100 and a combo
                ' height of 20 give rows at 100, 124 and 148, with each combo 2 pixels above its
                ' label.
                Dim x As Integer = .lbl43_居宅介護支援.Left
                Dim y As Integer = .cmb事業所43.Left + search_INT
                Dim Y2 As Integer = .lbl43_居宅介護支援.Top
                For Each nintei In ctl_lb_yet
                    If TypeOf nintei Is Label Then
                        nintei.Location = New Point(x, Y2)
                    Else
                        nintei.Location = New Point(y, Y2 - 2)
                        Y2 = Y2 + .cmb事業所43.Height + 4
                    End If
                Next

                ' The right column also starts at lbl43's top so both columns line up. In the
                ' composite edition, labels move 60 right of lbl46 and combos end up 10 right of
                ' cmb事業所46 (60 - 50).
                x = .lbl46_介護予防支援.Left + estId_INT
                y = .cmb事業所46.Left + estId_INT + timeY
                Y2 = .lbl43_居宅介護支援.Top
                For Each yobo In ctl_lb_yobo
                    If TypeOf yobo Is Label Then
                        yobo.Location = New Point(x, Y2)
                    Else
                        yobo.Location = New Point(y, Y2 - 2)
                        Y2 = Y2 + .cmb事業所43.Height + 4
                    End If
                Next


            Else

                ' Without either edition these pairs are hidden and the remaining rows keep their
                ' designer positions.
                Dim ctls As Control() = New Control() {
                .lbl73_小規模多機能, .cmb事業所73,
                .lbl75_介護予防小規模多機能, .cmb事業所75,
                .lbl68_小規模多機能_短期利用, .cmb事業所68,
                .lbl69_介護予防小規模多機能_短期利用, .cmb事業所69,
                .lbl77_複合型サービス, .cmb事業所77,
                .lbl79_複合型サービス_短期利用, .cmb事業所79
               }
                For Each ctl As Control In ctls
                    ctl.Visible = False
                Next

            End If

        End With


    End Sub

    ''' <summary>
    ''' Fills every list on the screen: office combos per service type, label colours, print office
    ''' names, collection agencies, deposit types and the generic agency code combos.
    ''' </summary>
    Private Sub initCombo()
#Region "cmb事業所  初期化"

        ' Each combo's name ends in its two-character service type code, which the loop below
        ' reads back from the name.
        Dim ctls_ As ComboBox() = New ComboBox() {
            クライアントForm.cmb事業所11, クライアントForm.cmb事業所12, クライアントForm.cmb事業所13, クライアントForm.cmb事業所14,
            クライアントForm.cmb事業所15, クライアントForm.cmb事業所16, クライアントForm.cmb事業所17,
            クライアントForm.cmb事業所31, クライアントForm.cmb事業所71, クライアントForm.cmb事業所72, クライアントForm.cmb事業所73,
            クライアントForm.cmb事業所43, クライアントForm.cmb事業所46,
            クライアントForm.cmb事業所62, クライアントForm.cmb事業所63, クライアントForm.cmb事業所64, クライアントForm.cmb事業所66, クライアントForm.cmb事業所67, クライアントForm.cmb事業所34, クライアントForm.cmb事業所74, クライアントForm.cmb事業所75,
            クライアントForm.cmb事業所99,
            クライアントForm.cmb事業所77, クライアントForm.cmb事業所76,
            クライアントForm.cmb事業所68, クライアントForm.cmb事業所69, クライアントForm.cmb事業所79,
            クライアントForm.cmb事業所A1, クライアントForm.cmb事業所A2, クライアントForm.cmb事業所A3, クライアントForm.cmb事業所A4, クライアントForm.cmb事業所A5, クライアントForm.cmb事業所A6, クライアントForm.cmb事業所A7, クライアントForm.cmb事業所A8, クライアントForm.cmb事業所AF,
            クライアントForm.cmb事業所78
             }
        For Each ctl As ComboBox In ctls_
            With ctl
                .Items.Clear()
                ' A blank first item lets a service be left without an office.
                .Items.Add(New cComboData("", ""))

            End With
        Next


        ' auts is indexed by the two-character service code and filled by m認証.Get新認証番号.
        Dim auts As New _SS(Of Boolean)(True)
        m認証.Get新認証番号(auts)
        'パラメータあり事業所     サービス毎
        For Each cash As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2
            ' Empty cache slots are skipped.
            If cash Is Nothing Then Continue For
            For Each ctl As ComboBox In ctls_

                ' Takes the last two characters of the name, for example "cmb事業所A1" gives "A1".
                Dim sb As String = Mid(ctl.Name, Len(ctl.Name) - 1, 2)

                ' An unlicensed combo is disabled on the first office pass and skipped after that,
                ' so it keeps only the blank item. If the office cache is empty, no combo is
                ' disabled here.
                If ctl.Enabled = False Then
                    Continue For
                ElseIf auts(sb) = False Then
                    ctl.Enabled = False
                    Continue For
                End If

                ' An office is added only if it handles this service type. The item shows office
                ' number and service-specific name, and its key is the office's PK.
                Dim s60_boo As Boolean = cash.GetTantoService(sb)
                If s60_boo Then
                    ctl.Items.Add(New cComboData(cash.事業所番号 & " " & cash.GetKobetuMeisyo(sb), cash.PK_サービス事業者))
                End If
            Next
        Next
#End Region


#Region "認証なし（毎日）スクロール禁止"

        ' This array pairs by index with サービス種類 below, so both must keep the same length and
        ' order; it does not follow the order of the combo array above.
        Dim cmb_tantoService As Label() = New Label() {
            クライアントForm.lbl43_居宅介護支援, クライアントForm.lbl46_介護予防支援,
            クライアントForm.Label21, クライアントForm.Label1, クライアントForm.Label9, クライアントForm.Label2, クライアントForm.Label11, クライアントForm.Label3, クライアントForm.Label10, クライアントForm.Label24, クライアントForm.Label4, クライアントForm.Label16, クライアントForm.Label5, クライアントForm.Label15, クライアントForm.Label6, クライアントForm.Label14, クライアントForm.Label7, クライアントForm.Label8, クライアントForm.Label12,
            クライアントForm.lbl73_小規模多機能, クライアントForm.lbl75_介護予防小規模多機能,
            クライアントForm.lbl99_保険外サービス,
            クライアントForm.lbl77_複合型サービス, クライアントForm.lbl定期巡回,
            クライアントForm.lbl68_小規模多機能_短期利用, クライアントForm.lbl69_介護予防小規模多機能_短期利用, クライアントForm.lbl79_複合型サービス_短期利用,
            クライアントForm.lblA1_訪問型サービスみなし, クライアントForm.lblA2_訪問型サービス独自, クライアントForm.lblA3_訪問型サービス独自定率, クライアントForm.lblA4_訪問型サービス独自定額, クライアントForm.lblA5通所型サービスみなし, クライアントForm.lblA6通所型サービス独自, クライアントForm.lblA7_通所型サービス独自定率, クライアントForm.lblA8_通所型サービス独自定額, クライアントForm.lblAF_介護予防ケアマネジメント,
            クライアントForm.lbl78_地域密着型通所介護
            }
        ' For example, index 2 is "11" and colours Label21, while index 0 is "43" and colours
        ' lbl43_居宅介護支援.
        Dim サービス種類 As String() = New String() {
                "43", "46",
                "11", "12", "62", "13", "63", "14", "64", "15", "16", "66", "17", "67", "31", "34", "71", "72", "74", "73", "75",
                "99", "77", "76", "68", "69", "79",
                "A1", "A2", "A3", "A4", "A5", "A6", "A7", "A8", "AF",
                "78"
            }

        ' Licensed service types get blue labels and the rest black.
        Dim isTo As New _SS(Of Boolean)(True)
        m認証.Get新認証番号(isTo)
        For i As Integer = 0 To サービス種類.Length - 1
            If isTo(サービス種類(i)) = True Then
                cmb_tantoService(i).ForeColor = Color.Blue
            Else
                cmb_tantoService(i).ForeColor = Color.Black
            End If
        Next


        ' Collects the service-specific names of the own offices for the print-name combo. Service
        ' types with no office left after licensing (an empty FK) are skipped.
        Dim strs As New cSqlString
        For Each kvp In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含まない()
            Dim key As String = kvp.Key
            If "" = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(key) Then
                Continue For
            End If
            strs.Add(mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(key)).GetKobetuMeisyo(key), True, "", ",", "")
        Next
        For Each jigyosyo As String In strs.List
            クライアントForm.cmbサービス提供票印刷用事業所名称.Items.Add(jigyosyo)
        Next

#End Region

#Region "集金代行会社 "

        ' Items come from casting 0 to 99 onto the agency enum and stop at EndOfData. The enum
        ' values must therefore run contiguously from 0, since an undefined value in between would
        ' be listed as its number.
        With クライアントForm.cmb集金代行会社
            .Items.Clear()

            For i_ As Integer = 0 To 99

                Dim sName As String = CType(i_, c集金代行業者_0基本.en集金代行業者).ToString

                If sName = c集金代行業者_0基本.en集金代行業者.EndOfData.ToString Then
                    Exit For
                End If

                ' M_NET is shown with a hyphen ("M-NET") while its internal key stays the enum
                ' name, which is what the agency checks compare against.
                If sName = c集金代行業者_0基本.en集金代行業者.M_NET.ToString Then
                    .Items.Add(New cComboData(Replace(sName, "_", "-"), sName))
                Else
                    .Items.Add(New cComboData(sName, sName))
                End If
            Next

        End With


#End Region


#Region "預金科目"
        ' Display text and key are the same fixed strings.
        With クライアントForm.cmb預金科目
            .Items.Clear()
            .Items.Add(New cComboData("1.普通預金", "1.普通預金"))
            .Items.Add(New cComboData("2.当座預金", "2.当座預金"))
        End With

#End Region

#Region "集金代行業者（汎用）"
        ' Both generic-agency code combos offer only 0 or 1. Their group stays hidden until the
        ' generic agency is selected in show集金代行業者情報_ゆうちょ銀行など.
        With クライアントForm.cmb集金代行業者_汎用_コード区分
            .Width = 40
            .Items.Clear()
            .Items.Add(New cComboData("0", "0"))
            .Items.Add(New cComboData("1", "1"))

        End With
        With クライアントForm.cmb集金代行業者_汎用_新規コード
            .Width = 40
            .Items.Clear()
            .Items.Add(New cComboData("0", "0"))
            .Items.Add(New cComboData("1", "1"))

        End With
        クライアントForm.grp汎用_集金代行業者.Visible = False
#End Region

    End Sub
#End Region

    ''' <summary>
    ''' Start-up and post-save refresh share one sequence: load, copy to the screen and build the
    ''' list, then apply visibility, then adjust the transfer panel for the selected agency.
    ''' IsUpdate is cleared last so that filling the screen does not count as an edit.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        Me.InvokeLoadData()

        Me.InvokeData2Screen()
        Me.InvokeMakeList()

        With クライアントForm

            ' The address block shows only in residence mode. The transfer panel depends on the
            ' debug setting, and the auto-debit checkbox's container is enabled only when that
            ' feature is licensed.
            .住所.Visible = fc.Is居住モード
            .grp口座振替情報.Parent.Visible = PropIni_.IsDebug_口座振替 = True
            .chk自動引落しを行う.Parent.Enabled = m認証.Is自動引落し認証

            初期処理前_コントロール全表示(New Control() {.住所, .grp口座振替情報.Parent})

            ' Runs after data reaches the screen so that it sees the saved agency.
            show集金代行業者情報_ゆうちょ銀行など()

            Me.IsUpdate = False
        End With
        Notifyカテゴリ別共通リスト_Refresh()

    End Sub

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
    ''' Transfer fields are checked only when the debug setting is on and auto-debit is selected;
    ''' otherwise it returns True at once. Checks run in a fixed order, and the first failure
    ''' focuses its control and returns False. On success the consignor code is normalised before
    ''' saving.
    ''' </summary>
    Overrides Function IsDataOK(isNew As Boolean) As Boolean

        With mData
            If PropIni_.IsDebug_口座振替 = True AndAlso .自動引落しを行う Then
                If "" = .集金代行会社 Then
                    PropMsg.Show("6202", MsgBoxStyle.OkOnly, "集金代行会社")
                    ' Holding Shift skips the missing-agency stop and continues to the per-field
                    ' checks.
                    If My.Computer.Keyboard.ShiftKeyDown Then
                    Else
                        クライアントForm.cmb集金代行会社.Focus()
                        Return False
                    End If
                End If
                ' The validator is built from the data being saved, so its checks apply the
                ' selected agency's rules to the entered values.
                Dim s As c集金代行業者_0基本 = c集金代行業者_0基本._CreateInstance(mData, 0, Date.MinValue, False)
                If Not s.f_IsDataOK_自社情報_委託者コード() Then
                    クライアントForm.TextBox4.Focus()
                    Return False
                ElseIf Not s.f_IsDataOK_自社情報_委託者名_上() Then
                    クライアントForm.txt委託者名_上.Focus()
                    Return False
                ElseIf Not s.f_IsDataOK_自社情報_委託者名_下() Then
                    クライアントForm.txt委託者名_下.Focus()
                    Return False
                ElseIf Not s.f_IsDataOK_自社情報_取引銀行番号() Then
                    クライアントForm.MyHistoryCombo1.Focus()
                    Return False
                ElseIf Not s.f_IsDataOK_自社情報_取引銀行名_カナ() Then
                    クライアントForm.histCombo銀行名.Focus()
                    Return False
                ElseIf Not s.f_IsDataOK_自社情報_取引支店番号() Then
                    クライアントForm.MyHistoryCombo3.Focus()
                    Return False
                ElseIf Not s.f_IsDataOK_自社情報_取引支店名_カナ() Then
                    クライアントForm.histCombo支店名.Focus()
                    Return False
                ElseIf Not s.f_IsDataOK_自社情報_預金科目() Then
                    クライアントForm.cmb預金科目.Focus()
                    Return False
                ElseIf Not s.f_IsDataOK_自社情報_口座番号() Then
                    クライアントForm.TextBox6.Focus()
                    Return False
                ElseIf Not s.f_IsDataOK_自社情報_振替日() Then
                    クライアントForm.MyNumeric1.Focus()
                    Return False
                ElseIf Not s.f_Verify振替結果出力用Textファイル名(.引落しファイル名) Then
                    Return False
                ElseIf Not s.f_IsDataOK_自社情報_汎用_コード区分() Then
                    クライアントForm.cmb集金代行業者_汎用_コード区分.Focus()
                    Return False
                ElseIf Not s.f_IsDataOK_自社情報_汎用_新規コード() Then
                    クライアントForm.cmb集金代行業者_汎用_新規コード.Focus()
                    Return False
                ElseIf Not s.f_IsDataOK_自社情報_汎用_顧客番号14桁() Then
                    クライアントForm.txt集金代行業者_汎用_顧客番号14桁.Focus()
                    Return False
                End If
                ' For example, "ａｂ１" becomes "AB1".
                .委託者コード = UCase(StrConv(.委託者コード, vbNarrow, 0)) '小文字は大文字、全角は半角に
            End If
        End With
        Return True
    End Function

    ''' <summary>
    ''' Handles VisibleChanged: the category common list follows the form, shown while the form is
    ''' visible and hidden otherwise.
    ''' </summary>
    Private Sub クライアントForm_最小化(sender As Object, e As EventArgs)
        If クライアントForm Is Nothing Then Return
        If クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub

    '[ Addhandler Sub ]
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化
        AddHandler クライアントForm.zip施設住所.Searched, AddressOf クライアントForm_SearchedMyYubin
        AddHandler クライアントForm.chk自動引落しを行う.CheckedChanged, AddressOf クライアントForm_chk自動引落しを行う
        ' Selecting an agency rebuilds the transfer panel. Both radio buttons share one handler.
        AddHandler クライアントForm.cmb集金代行会社.SelectedIndexChanged, AddressOf クライアントForm_cmb集金代行会社Click
        AddHandler クライアントForm.RadioButton221.CheckedChanged, AddressOf クライアントForm_radio振替月_翌月または翌々月Click
        AddHandler クライアントForm.RadioButton222.CheckedChanged, AddressOf クライアントForm_radio振替月_翌月または翌々月Click

    End Sub

    '---コントロールの表示を動的にする場合2-------------------------------------------------------
    Public Overloads Overrides Sub InvokeMakeList(Optional findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")
        Dim sqlOption As String = ""

        sqlOption = ""
        ' クライアントForム_Myプログラム開始 calls InvokeLoadData before this method, so the first load uses the
        ' empty find string and later reloads use this filter.
        mFindStr = "[更新キー] Is Not Null"   '検索対象外
        mKey1 = ""     '初期化
        mKey2 = ""
        orderStr = "[対象日] Desc"
        List2MySelectList()
    End Sub

    Private Sub List2MySelectList()
        Dim strSqlOption As String = ""

    End Sub

    ''' <summary>
    ''' Counts the users collected from monthly records whose service type starts with the given
    ''' code or its preventive counterpart. The records must start within the period at the licensed
    ''' own office, and the result is 0 when there is no such office.
    ''' </summary>
    Private Function count事象対象人数(syurui As Integer, kaisiBi As Date, syuryoBi As Date) As Integer

        Dim sql As String
        ' Without an end date the period is the start day only. Otherwise the start is moved back
        ' to day 1 of its month. The end always runs to 23:59:59 of its day.
        If mAdo.isNullDate(syuryoBi) Then
            syuryoBi = kaisiBi
        Else
            kaisiBi = fc.d日付関係.月初(kaisiBi)

        End If
        Dim sqlEndday As String = fc.d日付関係.西暦YMD(syuryoBi) & " 23:59:59"
        If "" = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(syurui) Then
            Return 0
        End If

        Dim syurui_Kyotaku2Yobo As String = c請求_基本.Get居宅To予防_サービス種類(syurui)
        ' Only the first two characters of the service type are compared, so both codes of the
        ' pair match.
        Dim where As String = "(SubString([対象_サービス種類], 1, 2) = '{0}' Or SubString([対象_サービス種類], 1, 2) = '{1}') And ([サービス開始日時] Between '{2}' And '{3}') And [FK_サービス事業所] = '{4}'"
        sql = String.Format(where, syurui, syurui_Kyotaku2Yobo, fc.d日付関係.西暦YMD(kaisiBi), sqlEndday, mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(syurui))
        Dim rs As cAdo = fc.AdoObj_Seq
        Dim uks As New cSqlString

        rs.GetRs_SelectAll("T_実績管理_居宅_月間", sql, "")

        While Not rs.EOF
            uks.Add(rs.GetString("FK_利用者"), True, "", ",", "")
            rs.MoveNext()
        End While

        Return uks.List.Length
    End Function

    ''' <summary>
    ''' After the base clear, the common list is set to show nothing selected.
    ''' </summary>
    Public Overrides Function InvokeClearData() As Boolean
        InvokeClearData = MyBase.InvokeClearData()

        Notifyカテゴリ別共通リスト_非選択状態()
    End Function

    ''' <summary>
    ''' Non-empty arguments replace the stored keys. The find string is used as a format string
    ''' filled with the key arguments.
    ''' </summary>
    Public Sub InvokeLoadData(Optional findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")
        If findStr <> "" Then mFindStr = findStr
        If key1 <> "" Then mKey1 = key1
        If key2 <> "" Then mKey2 = key2
        If key3 <> "" Then mKey3 = key3
        If key4 <> "" Then mKey4 = key4
        If orderStr <> "" Then mOrderStr = orderStr

        '---- データ ----
        mData.LoadData("", String.Format(mFindStr, key1, key2, key3, key4), "")

        クライアントForm_chk自動引落しを行う(クライアントForm.chk自動引落しを行う, EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' Before the base save, the bank and branch name combos and both consignor name boxes switch
    ''' to half-width katakana input.
    ''' </summary>
    Public Overrides Sub Click_保存ボタン(sender As Object, e As EventArgs)
        Dim combos As MyHistoryCombo() = {クライアントForm.histCombo銀行名, クライアントForm.histCombo支店名}
        For Each combo As MyHistoryCombo In combos
            combo.ComboBox1.ImeMode = ImeMode.KatakanaHalf '//200037
        Next

        For Each tb As TextBox In New List(Of TextBox)({クライアントForm.txt委託者名_上, クライアントForm.txt委託者名_下})
            tb.ImeMode = ImeMode.KatakanaHalf '//200037
        Next

        MyBase.Click_保存ボタン(sender, e)
    End Sub

    ''' <summary>
    ''' Called by the base class after a successful save.
    ''' </summary>
    Public Overrides Sub bc保存成功()
        With Me.mData
            If mIs画面切替え直前 = False Then

                m保険者リスト.RenewCashAndHokensyaList(True)

                クライアントForm_Myプログラム開始()
            Else
                Debug.Print("bc保存成功(): 別利用者のクリック時は、利用者リストのリフレッシュは最低必要なはず")

            End If

        End With
    End Sub

    ''' <summary>
    ''' Always True for this screen.
    ''' </summary>
    Public Overrides Function bc保存時に二重登録の可否確認() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' A successful save reloads the whole screen through the start-up sequence.
    ''' </summary>
    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        InvokeSaveData = MyBase.InvokeSaveData(isNew)
        If InvokeSaveData Then Me.クライアントForm_Myプログラム開始()
    End Function

    Private Sub クライアントForm_体制等状況_リスト_DoubleClick(Index As Integer, ByRef obj As cComboData)

    End Sub

    Private Sub クライアントForm_btn共通_体制等状況_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Fills prefecture, city and area from the postal lookup. It is ignored while data is being
    ''' copied to the screen so that loaded values are not overwritten.
    ''' </summary>
    Private Sub クライアントForm_SearchedMyYubin(sender As MyYubin, addr As MyYubin.Yubin_Address)
        If Me.IsData2Screen処理中 Then Exit Sub
        With クライアントForm
            .hist都道府県_本人._Myデータ取得または設定 = addr.PrefectureKanji
            .hist市区町村_本人._Myデータ取得または設定 = addr.CityKanji
            .txt住所１_本人.Text = addr.AreaKanji
        End With
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

    ''' <summary>
    ''' The unchecked button's event is ignored. The transfer-day input moves to the row of
    ''' whichever month option is checked.
    ''' </summary>
    Private Sub クライアントForm_radio振替月_翌月または翌々月Click(sender As Object, e As EventArgs)
        Dim rdo As RadioButton = sender
        If rdo.Checked = False Then Exit Sub
        クライアントForm.zBase振替日.Top = rdo.Top
    End Sub

    ''' <summary>
    ''' Account fields can be edited only while auto-debit is ticked.
    ''' </summary>
    Private Sub クライアントForm_chk自動引落しを行う(sender As Object, e As EventArgs)
        クライアントForm.grp口座振替情報.Enabled = クライアントForm.chk自動引落しを行う.Checked
    End Sub

    ''' <summary>
    ''' Ignored when nothing is selected or the combo is hidden. Otherwise it relabels the panel and
    ''' shows the agency's notice. For 株式会社シーエスエス, the transfer day is fixed to that agency's value
    ''' and locked; other agencies show the saved day.
    ''' </summary>
    Private Sub クライアントForm_cmb集金代行会社Click(sender As Object, e As EventArgs)

        If CType(sender, ComboBox).SelectedItem Is Nothing Then Exit Sub
        If CType(sender, ComboBox).Visible = False Then Exit Sub

        Dim combo As cComboData = CType(sender, ComboBox).SelectedItem

        With クライアントForm
            show集金代行業者情報_ゆうちょ銀行など()

            Dim d As New cデータ_登録_自社情報
            d.集金代行会社 = combo.内部キー

            Dim s As c集金代行業者_0基本 = c集金代行業者_0基本._CreateInstance(d, 0, Date.MinValue, False)
            s.s_インフォメーション_自社情報_集金代行業者選択時()
            If combo.内部キー = c集金代行業者_0基本.en集金代行業者.株式会社シーエスエス.ToString Then
                .MyNumeric1.Enabled = False
                .MyNumeric1.TextBox1.Text = s._p自社情報_振替日1
            Else
                .MyNumeric1.Enabled = True
                ' A saved day of 0 or less, or a null one, shows as blank.
                .MyNumeric1.TextBox1.Text = IIf(0 >= mAdo.Null2Int(mData.振替日), "", CStr(mData.振替日))

            End If
        End With
    End Sub


    ''' <summary>
    ''' Adapts the transfer panel to the selected agency; with no selection nothing changes. The
    ''' Japan Post Bank choice swaps labels and hides bank, branch-name and deposit-type fields. A
    ''' field is also hidden when its agency check passes on data holding only the agency and file
    ''' name.
    ''' </summary>
    Private Sub show集金代行業者情報_ゆうちょ銀行など()
        With クライアントForm
            ' The file name box is limited to 50 characters.
            .TextBox8.MaxLength = 50

            Dim combo As cComboData = Nothing
            If .cmb集金代行会社.SelectedItem Is Nothing Then
                Exit Sub
            End If
            combo = .cmb集金代行会社.SelectedItem

            Dim is_yuchoBank As Boolean = combo.内部キー = c集金代行業者_0基本.en集金代行業者.ゆうちょ銀行.ToString

            Dim d As New cデータ_登録_自社情報
            d.集金代行会社 = combo.内部キー
            d.引落しファイル名 = .TextBox8.Text
            Dim c As c集金代行業者_0基本 = c集金代行業者_0基本._CreateInstance(d, 0, Date.MinValue, True)

            .Label44.Text = IIf(is_yuchoBank, "事業主番号", "委託者コード")
            .Label43.Text = IIf(is_yuchoBank, "事業主名上", "委託者名上")
            .Label35.Text = IIf(is_yuchoBank, "事業主名下", "委託者名下")

            '----銀行
            .Label36.Visible = Not is_yuchoBank
            .MyHistoryCombo1.Visible = Not is_yuchoBank
            .Label38.Visible = Not is_yuchoBank
            .histCombo銀行名.Visible = Not is_yuchoBank
            '----支店
            .Label37.Text = IIf(is_yuchoBank, "口座記号", "支店コード")
            .Label39.Visible = Not is_yuchoBank
            .histCombo支店名.Visible = Not is_yuchoBank
            .Label40.Visible = Not is_yuchoBank
            .cmb預金科目.Visible = Not is_yuchoBank

            ' The file name is reset to the agency's default. A bare ".txt" in any letter case is
            ' cleared.
            .TextBox8.Text = c._pデフォルト_口座振替出力用Textのファイル名
            If ".txt" = LCase(.TextBox8.Text) Then .TextBox8.Text = ""

            Dim is_mbs As Boolean = combo.内部キー = c集金代行業者_0基本.en集金代行業者.MBS.ToString
            Dim is_cssr As Boolean = combo.内部キー = c集金代行業者_0基本.en集金代行業者.株式会社シーエスエス.ToString

            ' Labels are matched by their text, and text boxes and combos by their Tag. Label34
            ' and text boxes tagged "引落" are skipped here and set after the loop.
            For Each cnt As Control In .grp口座振替情報.Controls

                If TypeOf cnt Is Label Then
                    If cnt.Equals(.Label34) Then
                        Continue For
                    ElseIf cnt.Equals(.Label36) OrElse cnt.Equals(.Label38) Then
                        cnt.Visible = Not is_yuchoBank
                    ElseIf cnt.Equals(.Label39) OrElse cnt.Equals(.Label40) Then
                        cnt.Visible = Not is_yuchoBank
                    Else
                        cnt.Visible = True
                    End If
                    '----委託者コード-------
                    '----名前-------
                    If 0 < InStr(cnt.Text, "委託者名") OrElse 0 < InStr(cnt.Text, "事業主名") Then If c.f_IsDataOK_自社情報_委託者名_上 Then cnt.Visible = False
                    '----銀行-------
                    If 0 < InStr(cnt.Text, "銀行コード") Then If c.f_IsDataOK_自社情報_取引銀行番号 Then cnt.Visible = False
                    If 0 < InStr(cnt.Text, "銀行名") Then If c.f_IsDataOK_自社情報_取引銀行名_カナ Then cnt.Visible = False
                    '----支店-------
                    If 0 < InStr(cnt.Text, "支店コード") OrElse 0 < InStr(cnt.Text, "口座記号") Then If c.f_IsDataOK_自社情報_取引支店番号 Then cnt.Visible = False
                    If 0 < InStr(cnt.Text, "支店名") Then If c.f_IsDataOK_自社情報_取引支店名_カナ Then cnt.Visible = False
                    '----預金科目----など
                    If 0 < InStr(cnt.Text, "預金科目") Then If c.f_IsDataOK_自社情報_預金科目 Then cnt.Visible = False
                    If 0 < InStr(cnt.Text, "口座番号") Then If c.f_IsDataOK_自社情報_口座番号 Then cnt.Visible = False
                End If

                If TypeOf cnt Is TextBox Then
                    If 0 < InStr(cnt.Tag, "引落") Then Continue For
                    cnt.Visible = True
                    '----委託者コード-------
                    If 0 < InStr(cnt.Tag, "委託者名") OrElse 0 < InStr(cnt.Tag, "事業主名") Then If c.f_IsDataOK_自社情報_委託者名_上 Then cnt.Visible = False
                    If 0 < InStr(cnt.Tag, "口座番号") Then If c.f_IsDataOK_自社情報_口座番号 Then cnt.Visible = False
                End If

                ' The history combos are handled apart from plain ComboBoxes: bank code, bank name
                ' and branch name are hidden for Japan Post Bank.
                If TypeOf cnt Is MyHistoryCombo Then
                    If cnt.Equals(.MyHistoryCombo1) OrElse cnt.Equals(.histCombo銀行名) Then
                        cnt.Visible = Not is_yuchoBank
                    ElseIf cnt.Equals(.histCombo支店名) Then
                        cnt.Visible = Not is_yuchoBank
                    Else
                        cnt.Visible = True
                    End If
                    '----銀行-------
                    If 0 < InStr(cnt.Tag, "取引銀行番号") Then If c.f_IsDataOK_自社情報_取引銀行番号 Then cnt.Visible = False
                    If 0 < InStr(cnt.Tag, "取引銀行名") Then If c.f_IsDataOK_自社情報_取引銀行名_カナ Then cnt.Visible = False
                    '----支店-------
                    If 0 < InStr(cnt.Tag, "取引支店番号") Then If c.f_IsDataOK_自社情報_取引支店番号 Then cnt.Visible = False
                    If 0 < InStr(cnt.Tag, "取引支店名") Then If c.f_IsDataOK_自社情報_取引支店名_カナ Then cnt.Visible = False
                End If

                ' For Japan Post Bank, every plain combo except the agency combo is hidden.
                If TypeOf cnt Is ComboBox Then
                    If cnt.Equals(.cmb集金代行会社) Then
                        cnt.Visible = True
                    Else
                        cnt.Visible = Not is_yuchoBank
                    End If
                    '----預金科目--------など
                    If 0 < InStr(cnt.Tag, "預金科目") Then If c.f_IsDataOK_自社情報_預金科目 Then cnt.Visible = False
                End If

            Next
            .Label34.Visible = True
            .TextBox8.Visible = True
            ' The file name row stays only if the agency asks for it. Otherwise it is hidden and
            ' cleared.
            If c._pIs自社情報_振替結果出力用Textファイル入力域を表示する = True Then

            Else
                .Label34.Visible = False
                .TextBox8.Text = ""
                .TextBox8.Visible = False
            End If
            .grp汎用_集金代行業者.Visible = False
            ' The generic agency shows its group and takes the 14-digit number label from the
            ' agency, and the number box hides when that label is empty. Other agencies clear
            ' those three inputs so no earlier values remain.
            If TypeOf c Is c集金代行業者_汎用の集金代行会社 Then
                .lbl集金代行業者_汎用_顧客番号14桁.Text = c.f_Get自社情報_汎用_顧客番号14桁_名称
                .grp汎用_集金代行業者.Visible = True
                .grp汎用_集金代行業者.Enabled = True
                .txt集金代行業者_汎用_顧客番号14桁.Visible = Not ("" = .lbl集金代行業者_汎用_顧客番号14桁.Text)
            Else
                .cmb集金代行業者_汎用_コード区分.SelectedIndex = -1
                .cmb集金代行業者_汎用_新規コード.SelectedIndex = -1
                .txt集金代行業者_汎用_顧客番号14桁.Text = ""
            End If
        End With
    End Sub


End Class
