' Drives the office registration screen: it wires the client form's events to handlers, fills its
' combo boxes, clears the form for a new office and copies the loaded office record in mData onto
' the form. Loading goes through InvokeLoadData into mData. InvokeData2Screen then pushes mData's
' values into the controls and builds the non-insurance service list, via make保険外サービス一覧リスト into
' mViewList and then List2MySelectList. IsUpdate is the shared unsaved-changes flag: edit handlers
' set it to True, while clearing and displaying reset it to False after their own control changes
' have fired those handlers.
Imports FCLib
Imports FirstCareV5.f登録_事業所画面
Partial Public Class c登録_事業所画面
    Inherits c画面_基本

#Region "イベント処理"

    ''' <summary>
    ''' Office record shared by the methods below; InvokeClearData empties its service-type
    ''' collections, InvokeData2Screen reads every displayed value from it, and InvokeLoadData fills
    ''' it.
    ''' </summary>
    Private mData As cデータ_登録_事業所

    ''' <summary>
    ''' Each radio group of one service category is routed to a single shared handler. In WinForms,
    ''' CheckedChanged fires for both the button being unchecked and the one being checked, so one
    ''' click reaches that handler twice. AddHandler attaches again on every call, so running this
    ''' more than once would make each handler fire repeatedly.
    ''' </summary>
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.txt名称.GotFocus, AddressOf クライアントForm_txt名称_GotFocus
        AddHandler クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化
        AddHandler クライアントForm.txt名称.TextChanged, AddressOf txt名称_Changed
        AddHandler クライアントForm.txt名称ふりがな.TextChanged, AddressOf txt名称ふりがな_Changed
        AddHandler クライアントForm.chkFAX送信対象.CheckedChanged, AddressOf chkFAX送信対象_CheckedChanged

        AddHandler クライアントForm.radio短期生活_施設区分_1.CheckedChanged, AddressOf クライアントForm_Click施設区分21
        AddHandler クライアントForm.radio短期生活_施設区分_2.CheckedChanged, AddressOf クライアントForm_Click施設区分21
        AddHandler クライアントForm.radio短期生活_施設区分_3.CheckedChanged, AddressOf クライアントForm_Click施設区分21
        AddHandler クライアントForm.radio短期生活_施設区分_4.CheckedChanged, AddressOf クライアントForm_Click施設区分21

        AddHandler クライアントForm.radio介護予防短期生活_施設区分_1.CheckedChanged, AddressOf クライアントForm_Click施設区分24
        AddHandler クライアントForm.radio介護予防短期生活_施設区分_2.CheckedChanged, AddressOf クライアントForm_Click施設区分24
        AddHandler クライアントForm.radio介護予防短期生活_施設区分_3.CheckedChanged, AddressOf クライアントForm_Click施設区分24
        AddHandler クライアントForm.radio介護予防短期生活_施設区分_4.CheckedChanged, AddressOf クライアントForm_Click施設区分24

        AddHandler クライアントForm.radio短期老健_施設区分_1.CheckedChanged, AddressOf クライアントForm_Click施設区分22
        AddHandler クライアントForm.radio短期老健_施設区分_2.CheckedChanged, AddressOf クライアントForm_Click施設区分22
        AddHandler クライアントForm.radio短期老健_施設区分_5.CheckedChanged, AddressOf クライアントForm_Click施設区分22
        AddHandler クライアントForm.radio短期老健_施設区分_6.CheckedChanged, AddressOf クライアントForm_Click施設区分22
        AddHandler クライアントForm.radio短期老健_施設区分_7.CheckedChanged, AddressOf クライアントForm_Click施設区分22
        AddHandler クライアントForm.radio短期老健_施設区分_8.CheckedChanged, AddressOf クライアントForm_Click施設区分22
        AddHandler クライアントForm.radio短期老健_施設区分_9.CheckedChanged, AddressOf クライアントForm_Click施設区分22
        AddHandler クライアントForm.radio短期老健_施設区分_A.CheckedChanged, AddressOf クライアントForm_Click施設区分22

        AddHandler クライアントForm.radio介護予防短期老健_施設区分_1.CheckedChanged, AddressOf クライアントForm_Click施設区分25
        AddHandler クライアントForm.radio介護予防短期老健_施設区分_2.CheckedChanged, AddressOf クライアントForm_Click施設区分25
        AddHandler クライアントForm.radio介護予防短期老健_施設区分_5.CheckedChanged, AddressOf クライアントForm_Click施設区分25
        AddHandler クライアントForm.radio介護予防短期老健_施設区分_6.CheckedChanged, AddressOf クライアントForm_Click施設区分25
        AddHandler クライアントForm.radio介護予防短期老健_施設区分_7.CheckedChanged, AddressOf クライアントForm_Click施設区分25
        AddHandler クライアントForm.radio介護予防短期老健_施設区分_8.CheckedChanged, AddressOf クライアントForm_Click施設区分25
        AddHandler クライアントForm.radio介護予防短期老健_施設区分_9.CheckedChanged, AddressOf クライアントForm_Click施設区分25
        AddHandler クライアントForm.radio介護予防短期老健_施設区分_A.CheckedChanged, AddressOf クライアントForm_Click施設区分25

        AddHandler クライアントForm.radio短期医療_施設区分_1.CheckedChanged, AddressOf クライアントForm_Click施設区分23
        AddHandler クライアントForm.radio短期医療_施設区分_2.CheckedChanged, AddressOf クライアントForm_Click施設区分23
        AddHandler クライアントForm.radio短期医療_施設区分_3.CheckedChanged, AddressOf クライアントForm_Click施設区分23
        AddHandler クライアントForm.radio短期医療_施設区分_6.CheckedChanged, AddressOf クライアントForm_Click施設区分23
        AddHandler クライアントForm.radio短期医療_施設区分_7.CheckedChanged, AddressOf クライアントForm_Click施設区分23
        AddHandler クライアントForm.radio短期医療_施設区分_8.CheckedChanged, AddressOf クライアントForm_Click施設区分23
        AddHandler クライアントForm.radio短期医療_施設区分_A.CheckedChanged, AddressOf クライアントForm_Click施設区分23
        AddHandler クライアントForm.radio短期医療_施設区分_B.CheckedChanged, AddressOf クライアントForm_Click施設区分23
        AddHandler クライアントForm.radio短期医療_施設区分_C.CheckedChanged, AddressOf クライアントForm_Click施設区分23

        AddHandler クライアントForm.radio短期医療_人員区分_1.CheckedChanged, AddressOf クライアントForm_Click人員区分23
        AddHandler クライアントForm.radio短期医療_人員区分_2.CheckedChanged, AddressOf クライアントForm_Click人員区分23
        AddHandler クライアントForm.radio短期医療_人員区分_3.CheckedChanged, AddressOf クライアントForm_Click人員区分23
        AddHandler クライアントForm.radio短期医療_人員区分_4.CheckedChanged, AddressOf クライアントForm_Click人員区分23
        AddHandler クライアントForm.radio短期医療_人員区分_5.CheckedChanged, AddressOf クライアントForm_Click人員区分23

        AddHandler クライアントForm.radio短期介護医療院_施設区分_1.CheckedChanged, AddressOf クライアントForm_Click施設区分2A
        AddHandler クライアントForm.radio短期介護医療院_施設区分_2.CheckedChanged, AddressOf クライアントForm_Click施設区分2A
        AddHandler クライアントForm.radio短期介護医療院_施設区分_3.CheckedChanged, AddressOf クライアントForm_Click施設区分2A
        AddHandler クライアントForm.radio短期介護医療院_施設区分_4.CheckedChanged, AddressOf クライアントForm_Click施設区分2A
        AddHandler クライアントForm.radio短期介護医療院_施設区分_5.CheckedChanged, AddressOf クライアントForm_Click施設区分2A
        AddHandler クライアントForm.radio短期介護医療院_施設区分_6.CheckedChanged, AddressOf クライアントForm_Click施設区分2A

        AddHandler クライアントForm.radio短期介護医療院_人員区分_1.CheckedChanged, AddressOf クライアントForm_Click人員区分2A
        AddHandler クライアントForm.radio短期介護医療院_人員区分_2.CheckedChanged, AddressOf クライアントForm_Click人員区分2A
        AddHandler クライアントForm.radio短期介護医療院_人員区分_3.CheckedChanged, AddressOf クライアントForm_Click人員区分2A

        AddHandler クライアントForm.radio介護予防短期医療_施設区分_1.CheckedChanged, AddressOf クライアントForm_Click施設区分26
        AddHandler クライアントForm.radio介護予防短期医療_施設区分_2.CheckedChanged, AddressOf クライアントForm_Click施設区分26
        AddHandler クライアントForm.radio介護予防短期医療_施設区分_3.CheckedChanged, AddressOf クライアントForm_Click施設区分26
        AddHandler クライアントForm.radio介護予防短期医療_施設区分_6.CheckedChanged, AddressOf クライアントForm_Click施設区分26
        AddHandler クライアントForm.radio介護予防短期医療_施設区分_7.CheckedChanged, AddressOf クライアントForm_Click施設区分26
        AddHandler クライアントForm.radio介護予防短期医療_施設区分_8.CheckedChanged, AddressOf クライアントForm_Click施設区分26
        AddHandler クライアントForm.radio介護予防短期医療_施設区分_A.CheckedChanged, AddressOf クライアントForm_Click施設区分26
        AddHandler クライアントForm.radio介護予防短期医療_施設区分_B.CheckedChanged, AddressOf クライアントForm_Click施設区分26
        AddHandler クライアントForm.radio介護予防短期医療_施設区分_C.CheckedChanged, AddressOf クライアントForm_Click施設区分26

        AddHandler クライアントForm.radio介護予防短期医療_人員区分_1.CheckedChanged, AddressOf クライアントForm_Click人員区分26
        AddHandler クライアントForm.radio介護予防短期医療_人員区分_2.CheckedChanged, AddressOf クライアントForm_Click人員区分26
        AddHandler クライアントForm.radio介護予防短期医療_人員区分_3.CheckedChanged, AddressOf クライアントForm_Click人員区分26
        AddHandler クライアントForm.radio介護予防短期医療_人員区分_4.CheckedChanged, AddressOf クライアントForm_Click人員区分26
        AddHandler クライアントForm.radio介護予防短期医療_人員区分_5.CheckedChanged, AddressOf クライアントForm_Click人員区分26

        AddHandler クライアントForm.radio介護予防短期介護医療院_施設区分_1.CheckedChanged, AddressOf クライアントForm_Click施設区分2B
        AddHandler クライアントForm.radio介護予防短期介護医療院_施設区分_2.CheckedChanged, AddressOf クライアントForm_Click施設区分2B
        AddHandler クライアントForm.radio介護予防短期介護医療院_施設区分_3.CheckedChanged, AddressOf クライアントForm_Click施設区分2B
        AddHandler クライアントForm.radio介護予防短期介護医療院_施設区分_4.CheckedChanged, AddressOf クライアントForm_Click施設区分2B
        AddHandler クライアントForm.radio介護予防短期介護医療院_施設区分_5.CheckedChanged, AddressOf クライアントForm_Click施設区分2B
        AddHandler クライアントForm.radio介護予防短期介護医療院_施設区分_6.CheckedChanged, AddressOf クライアントForm_Click施設区分2B

        AddHandler クライアントForm.radio介護予防短期介護医療院_人員区分_1.CheckedChanged, AddressOf クライアントForm_Click人員区分2B
        AddHandler クライアントForm.radio介護予防短期介護医療院_人員区分_2.CheckedChanged, AddressOf クライアントForm_Click人員区分2B
        AddHandler クライアントForm.radio介護予防短期介護医療院_人員区分_3.CheckedChanged, AddressOf クライアントForm_Click人員区分2B

        AddHandler クライアントForm.radio通所介護_個別機能訓練体制Ⅰ_なし.CheckedChanged, AddressOf クライアントForm_Click通所介護_個別機能訓練体制
        AddHandler クライアントForm.radio通所介護_個別機能訓練体制Ⅰ_あり.CheckedChanged, AddressOf クライアントForm_Click通所介護_個別機能訓練体制
        AddHandler クライアントForm.radio通所介護_個別機能訓練体制Ⅱ_なし.CheckedChanged, AddressOf クライアントForm_Click通所介護_個別機能訓練体制
        AddHandler クライアントForm.radio通所介護_個別機能訓練体制Ⅱ_あり.CheckedChanged, AddressOf クライアントForm_Click通所介護_個別機能訓練体制

        AddHandler クライアントForm.radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_なし.CheckedChanged, AddressOf クライアントForm_Click78_地域密着型通所介護_個別機能訓練体制
        AddHandler クライアントForm.radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_あり.CheckedChanged, AddressOf クライアントForm_Click78_地域密着型通所介護_個別機能訓練体制
        AddHandler クライアントForm.radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_なし.CheckedChanged, AddressOf クライアントForm_Click78_地域密着型通所介護_個別機能訓練体制
        AddHandler クライアントForm.radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_あり.CheckedChanged, AddressOf クライアントForm_Click78_地域密着型通所介護_個別機能訓練体制

        AddHandler クライアントForm.radio短期生活_看護加算_なし_1.CheckedChanged, AddressOf クライアントForm_Click短期生活_看護加算
        AddHandler クライアントForm.radio短期生活_看護加算_なし_2.CheckedChanged, AddressOf クライアントForm_Click短期生活_看護加算

        AddHandler クライアントForm.radio短期生活_看護加算_1.CheckedChanged, AddressOf クライアントForm_Click短期生活_看護加算
        AddHandler クライアントForm.radio短期生活_看護加算_2.CheckedChanged, AddressOf クライアントForm_Click短期生活_看護加算
        AddHandler クライアントForm.radio短期生活_看護加算_3.CheckedChanged, AddressOf クライアントForm_Click短期生活_看護加算
        AddHandler クライアントForm.radio短期生活_看護加算_4.CheckedChanged, AddressOf クライアントForm_Click短期生活_看護加算

        AddHandler クライアントForm.chkサービス99.CheckedChanged, AddressOf クライアントForm_Clickサービス種類99チェック
        AddHandler クライアントForm.txtサービス種類別事業所名99.TextChanged, AddressOf クライアントForm_txtサービス種類99Changed

        AddHandler_Sub_Welnolio()
        ' Value changes in both grid views go to the same Event_値変更 handler.
        AddHandler クライアントForm.Myサテライト情報GridView1.GridViewValueChanged, AddressOf Event_値変更

        AddHandler クライアントForm.TabControl1.SelectedIndexChanged, AddressOf TabControl_SelectedIndexChanged
        AddHandler クライアントForm.My通所介護_施設区分履歴情報GridView1.GridViewValueChanged, AddressOf Event_値変更
        ' Three buttons on the 通所介護 facility-category history panel; btn通所介護_施設区分 is wired to the
        ' handler named 中止.
        AddHandler クライアントForm.btn通所介護_施設区分履歴.Click, AddressOf クライアントForm_btn通所介護_施設管理履歴_ボタン_Click
        AddHandler クライアントForm.btn通所介護_施設区分.Click, AddressOf クライアントForm_btn通所介護_施設管理履歴_中止ボタン_Click
        AddHandler クライアントForm.btn通所介護_施設区分履歴_追加.Click, AddressOf クライアントForm_btn通所介護_施設管理履歴_追加ボタン_Click

    End Sub


    ''' <summary>
    ''' Mirrors the furigana text box into its label on every keystroke, so the label always matches
    ''' the box.
    ''' </summary>
    Private Sub txt名称ふりがな_Changed(sender As Object, e As EventArgs)
        クライアントForm.lbl名称ふりがな.Text = クライアントForm.txt名称ふりがな.Text
    End Sub

    Private Sub txt名称_Changed(sender As Object, e As EventArgs)
        クライアントForm.lbl名称.Text = クライアントForm.txt名称.Text
    End Sub
    ''' <summary>
    ''' When the box is ticked outside data display and the FAX license check fails, AutoCheck is
    ''' turned off so later clicks no longer toggle it, and the box is unticked. Setting Checked =
    ''' False raises this handler again; in that nested call Checked is False, so it sets IsUpdate
    ''' and refreshes MyTel3 before the outer call exits. InvokeData2Screen turns AutoCheck back on.
    ''' </summary>
    Private Sub chkFAX送信対象_CheckedChanged(sender As Object, e As EventArgs)
        ' While data is being copied to the screen, the stored value is shown without a license
        ' check.
        If IsData2Screen処理中 = False Then
            With クライアントForm
                If .chkFAX送信対象.Checked Then
                    If m認証.ValidateFaxLicense = False Then
                        .chkFAX送信対象.AutoCheck = False
                        .chkFAX送信対象.Checked = False
                        Exit Sub
                    End If
                End If
            End With
        End If

        IsUpdate = True
        SetTelTextBoxEnabled()
    End Sub

    ''' <summary>
    ''' MyTel3 is disabled only when FAX sending is ticked and MyTel3 holds non-blank text after
    ''' trimming. A ticked box with MyTel3 holding only spaces leaves it enabled, and so does an
    ''' unticked box. This state is only recalculated when the FAX checkbox changes.
    ''' </summary>
    Private Sub SetTelTextBoxEnabled()
        With クライアントForm
            .MyTel3.Enabled = Not (.chkFAX送信対象.Checked AndAlso (.MyTel3.Text.Trim.Length <> 0))
        End With
    End Sub

    ''' <summary>
    ''' Any change to the service-99 checkbox or its name box marks the screen as unsaved.
    ''' </summary>
    Private Sub クライアントForm_Clickサービス種類99チェック(sender As Object, e As EventArgs)
        IsUpdate = True
    End Sub
    Private Sub クライアントForm_txtサービス種類99Changed(sender As Object, e As EventArgs)
        IsUpdate = True
    End Sub


    ''' <summary>
    ''' Rebuilds the combo with a "なし" entry plus numbered entries whose suffix is a full-width
    ''' digit made by StrConv Wide. For idx = 1 the text is "2.市町村独自加算１". Each entry uses the same
    ''' string as its text and its value. The Do…Loop While runs the body at least once. Type 71
    ''' gets 7 items, type 76 gets 11, and any other type gets 21.
    ''' </summary>
    Public Shared Sub Make市町村独自加算Combo(combo As System.Windows.Forms.ComboBox,
                                    iサービス種類 As Integer)
        Dim c As ComboBox.ObjectCollection
        c = combo.Items
        c.Clear()
        c.Add(New cComboData("1.市町村独自加算なし", "1.市町村独自加算なし"))
        Dim idx As Integer = 1
        Do
            Dim text1 As String = CStr(idx + 1) & ".市町村独自加算" & StrConv(CStr(idx), VbStrConv.Wide)
            c.Add(New cComboData(text1, text1))

            ' For type 71 the loop stops after the sixth numbered entry.
            If 71 = iサービス種類 And idx = 6 Then
                Exit Do
            End If
            ' For type 76 the loop stops after the tenth numbered entry. Other types run until idx
            ' passes 20.
            If 76 = iサービス種類 And idx = 10 Then
                Exit Do
            End If

            idx += 1
        Loop While idx <= 20
        c = Nothing

        ' Leaves the "なし" entry selected after every rebuild.
        combo.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Builds the region combo: a placeholder first, then one item per region, shown with its
    ''' unnumbered label and valued with its numbered string.
    ''' </summary>
    Private Sub s_make地域区分Combo()
        With クライアントForm
            .cmb地域区分.Items.Clear()
            Dim i As Integer
            ' s1除 and s1 are read by the same index in the loop below, so both must list the same
            ' eight regions in the same order.
            Dim s1除 = {
                c地域区分_単価.en地域区分_番号なし文字列(c地域区分_単価.en地域区分.地域区分_１級地),
            c地域区分_単価.en地域区分_番号なし文字列(c地域区分_単価.en地域区分.地域区分_２級地),
            c地域区分_単価.en地域区分_番号なし文字列(c地域区分_単価.en地域区分.地域区分_３級地),
            c地域区分_単価.en地域区分_番号なし文字列(c地域区分_単価.en地域区分.地域区分_４級地),
            c地域区分_単価.en地域区分_番号なし文字列(c地域区分_単価.en地域区分.地域区分_５級地),
            c地域区分_単価.en地域区分_番号なし文字列(c地域区分_単価.en地域区分.地域区分_６級地),
            c地域区分_単価.en地域区分_番号なし文字列(c地域区分_単価.en地域区分.地域区分_７級地),
            c地域区分_単価.en地域区分_番号なし文字列(c地域区分_単価.en地域区分.地域区分_その他)}
            Dim s1 = {
                c地域区分_単価.en地域区分_番号付き文字列(c地域区分_単価.en地域区分.地域区分_１級地),
            c地域区分_単価.en地域区分_番号付き文字列(c地域区分_単価.en地域区分.地域区分_２級地),
            c地域区分_単価.en地域区分_番号付き文字列(c地域区分_単価.en地域区分.地域区分_３級地),
            c地域区分_単価.en地域区分_番号付き文字列(c地域区分_単価.en地域区分.地域区分_４級地),
            c地域区分_単価.en地域区分_番号付き文字列(c地域区分_単価.en地域区分.地域区分_５級地),
            c地域区分_単価.en地域区分_番号付き文字列(c地域区分_単価.en地域区分.地域区分_６級地),
            c地域区分_単価.en地域区分_番号付き文字列(c地域区分_単価.en地域区分.地域区分_７級地),
            c地域区分_単価.en地域区分_番号付き文字列(c地域区分_単価.en地域区分.地域区分_その他)}
            ' The placeholder's value is the numbered string for 地域区分_不明, so an unset region still
            ' maps to a defined value. InvokeData2Screen selects index 0 when nothing matches.
            .cmb地域区分.Items.Add(New cComboData(" (選択してください)", c地域区分_単価.en地域区分_番号付き文字列(c地域区分_単価.en地域区分.地域区分_不明)))
            ' The leading space on each label matches the placeholder's indentation.
            For i = 0 To UBound(s1除)
                .cmb地域区分.Items.Add(New cComboData(" " & s1除(i), s1(i)))
            Next
        End With
    End Sub
    ''' <summary>
    ''' Ignores its combo argument and fills four fixed combos. Types 73 and 77 match neither cap,
    ''' so they get 21 items; 71 gets 7 and 76 gets 11.
    ''' </summary>
    Public Overrides Sub bcInitCombo(combo As System.Windows.Forms.ComboBox)
        Make市町村独自加算Combo(クライアントForm.cmb市町村独自加算, 73)
        Make市町村独自加算Combo(クライアントForm.ComboBox16, 71)
        Make市町村独自加算Combo(クライアントForm.ComboBox21, 76)
        Make市町村独自加算Combo(クライアントForm.ComboBox19, 77)

        s_make地域区分Combo()
    End Sub

#Region "InvokeMethod"

    ''' <summary>
    ''' クリア処理
    ''' </summary>
    ''' <returns>終了可否</returns>
    Public Overrides Function InvokeClearData() As Boolean
        ' The base class clears first; the steps below then reset this screen's own controls and
        ' collections.
        MyBase.InvokeClearData()

        ' ListIndex = -1 leaves no service-type row selected.
        mサービス種類コントロール.ClearLines()
        mサービス種類コントロール.ListIndex = -1
        mData.サービス種類nn_種類.Clear()
        mData.サービス種類nn_名称.Clear()
        mData.サービス種類nn_ランク.Clear()
        ' The rows come back empty (every type unchecked), so a new office can pick its types.
        initサービス種類コントロール()
        With クライアントForm
            .アイコン自社.Visible = False
            show非表示_サービス種類()
            ' Puts the cursor in the office number box, ready for a new entry.
            .txt事業所番号.Focus()
            Dim cctl As Control
            ' Only the form's direct child controls are visited, so an icon placed inside a panel
            ' or tab is not hidden here. InStr returns a 1-based position, so a result above 0
            ' means the name contains the text.
            For Each cctl In .Controls
                If InStr(cctl.Name, "Iconサービス種類") > 0 Then cctl.Visible = False
            Next
            .chkサービス99.Checked = False
            .txtサービス種類別事業所名99.Text = ""

            ' Empties the satellite grid and redraws it with no rows.
            .Myサテライト情報GridView1.clearList()
            .Myサテライト情報GridView1.reloadGridView("")

            ' Turns off history management for the 通所介護 facility category before its grid is
            ' emptied and reloaded.
            mIs通所介護_施設区分_履歴管理 = False
            .My通所介護_施設区分履歴情報GridView1.clearList()
            .My通所介護_施設区分履歴情報GridView1.reloadGridView(True)

            ' The resets above can fire change handlers, for example unticking chkサービス99 or
            ' blanking its text, which set IsUpdate. Clearing it here means a freshly cleared
            ' screen does not count as modified.
            IsUpdate = False
        End With
        Notifyカテゴリ別共通リスト_非選択状態()
        Return True
    End Function

    ''' <summary>
    ''' ロードデータ
    ''' </summary>
    ''' <param name="findStr"></param>
    ''' <param name="key1"></param>
    ''' <param name="key2"></param>
    ''' <param name="key3"></param>
    ''' <param name="key4"></param>
    ''' <param name="orderStr"></param>
    Public Overloads Sub InvokeLoadData(Optional findStr As String = "", Optional key1 As String = "",
                      Optional key2 As String = "", Optional key3 As String = "",
                      Optional key4 As String = "", Optional orderStr As String = "")

        ' Only non-empty arguments replace the stored values, so an omitted or "" argument reuses
        ' the previous call's value. A call with no arguments reloads with the last keys, and a
        ' key cannot be reset to "" through this method.
        If "" <> findStr Then mFindStr = findStr
        If "" <> key1 Then mKey1 = key1
        If "" <> key2 Then mKey2 = key2
        If "" <> key3 Then mKey3 = key3
        If "" <> key4 Then mKey4 = key4
        If "" <> orderStr Then mOrderStr = orderStr
        With mData
            ' mFindStr is a composite format string whose {0}–{3} are filled with key1–key4. For
            ' example, "A={0} AND B={1}" with keys "x" and "y" becomes "A=x AND B=y".
            .LoadData("", String.Format(mFindStr, mKey1, mKey2, mKey3, mKey4), "")
        End With
    End Sub
    ''' <summary>
    ''' Non-insurance services of the selected office, filled by make保険外サービス一覧リスト and read by
    ''' List2MySelectList.
    ''' </summary>
    Private mViewList As cデータ_登録_保険外サービス_201910()
    ''' <summary>
    ''' ReDim(-1) first makes the list an empty array, so an office with no services shows no rows.
    ''' Entries are then copied in the cache's order, growing the array one slot per item.
    ''' </summary>
    Private Sub make保険外サービス一覧リスト(ByVal iFK_事業所番号 As String)
        ReDim mViewList(-1)
        Dim iCnt As Integer = 0
        Dim cdata As cデータ_登録_保険外サービス_201910
        Dim cd保険外_事業所() As cデータ_登録_保険外サービス_201910 =
            mCashManager.Get保険外サービス情報ArrayBy事業所(iFK_事業所番号)
        Dim i As Integer

        For i = 0 To cd保険外_事業所.Length - 1

            cdata = cd保険外_事業所(i)
            ReDim Preserve mViewList(iCnt)
            mViewList(iCnt) = cdata
            iCnt += 1
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds the on-screen list with one row per mViewList entry: code, name, amount, category,
    ''' applicable services and charge unit. Each row is keyed by its 課金コード.
    ''' </summary>
    Private Sub List2MySelectList()
        Dim mSelect課金コード As String = ""

        Dim bdata As FCLib.cComboData

        '1	○	課金コード		TEXT	①コード　保険外サービス
        '2	○	課金名称		TEXT	②名称　保険外サービス
        '3	○	分類		TEXT	③分類　保険外サービス
        '8	○	金額		TEXT	④料金（円）保険外サービス
        '11	○	料金計算単位		TEXT	料金計算単位　保険外サービス

        Dim w1, w2, w3, w4, w5 As Integer
        ' Horizontal column positions for the second through sixth text columns, passed in order
        ' to cComboData below.
        w1 = 108 : w2 = 253 : w3 = 383 : w4 = 493 : w5 = 775

        Dim s1, s2, s3, s4, s5, s6 As String

        With クライアントForm.MyGradSelectList1
            .ListClear()
            For i As Integer = 0 To mViewList.Length - 1

                s1 = "" : s2 = "" : s3 = "" : s4 = "" : s5 = "" : s6 = ""
                With mViewList(i)
                    s1 = " " & .課金コード
                    s2 = .課金名称
                    ' Right-aligns the amount in 11 characters with thousands separators: 1234567
                    ' becomes "  1,234,567円" and 0 becomes "0" padded to 11.
                    s3 = String.Format("{0,11:###,###,##0}円", .金額)
                    s4 = .分類
                    '適用するサービス種類
                    Dim iサービス種類tekiyou As String = ""
                    Dim tekiyou() As Boolean
                    ' tekiyou and sサービス種類 are parallel arrays of 11 entries each; flag i is
                    ' labelled with name i, so any reorder must change both.
                    tekiyou = {
                    .種類11_訪問介護,
                    .種類12_訪問入浴,
                    .種類13_訪問看護,
                    .種類14_訪問リハ,
                    .種類15_通所介護,
                    .種類16_通所リハ,
                    .種類17_用具貸与, '貸与：福祉用具貸与　販売：特定福祉用具販売
                    .種類31_療養指導,
                    .種類71_夜間対応型訪問介護,
                    .種類72_地域密着通所介護,
                    .種類78_地域密着型通所介護
                    }

                    Dim sサービス種類 = {
          "訪問介護", "訪問入浴", "訪問看護", "訪問リハビリ", "通所介護", "通所リハビリ",
                    "福祉用具貸与", "居宅療養管理指導", "夜間対応型訪問介護", "認知症対応型通所介護", "地域密着型通所介護"}
                    ' Shows the first applicable service's name; a second one appends " 他..." and
                    ' stops the scan. With 訪問介護 and 通所介護 flagged the result is "訪問介護 他...", and
                    ' with none flagged it stays empty.
                    For iサービス = 0 To tekiyou.Length - 1
                        If tekiyou(iサービス) Then
                            If "" <> iサービス種類tekiyou Then
                                iサービス種類tekiyou &= " 他..."
                                Exit For
                            Else
                                iサービス種類tekiyou = sサービス種類(iサービス)
                            End If
                        End If
                    Next
                    s5 = iサービス種類tekiyou

                    ' Drops the first two characters, such as a "1." prefix, from the charge unit.
                    s6 = Mid(.料金計算単位, 3)
                    mSelect課金コード = .課金コード
                End With

                ' Texts alternate with their column positions, and the 課金コード is passed last as the
                ' row's key.
                bdata = New cComboData(s1, s2, w1, s3, w2, s4, w3, s5, w4, s6, w5, mSelect課金コード)
                .ListAdd(bdata)
            Next
            .Refresh()
            クライアントForm.lbl保険外_表示件数.Text = "表示件数：" & CStr(.List.Count) & "件"
        End With
    End Sub


    ''' <summary>
    ''' データを画面に表示する
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()
        ' The base display runs first, then the service-type rows are re-initialised before the
        ' per-category fields are shown.
        MyBase.InvokeData2Screen()

        initサービス種類コントロール()

        With クライアントForm

            ' Re-enables clicking on the FAX checkbox, which a failed license check may have
            ' switched off.
            .chkFAX送信対象.AutoCheck = True
            .chk詳細_通所介護_施設区分_5療養通所介護.Checked = False
            ' Each show… call receives mData's stored facility category, plus the staffing
            ' category where both are passed, for one short-stay service in its care and 介護予防
            ' variants.
            show短期生活21_ユニットケア体制(mData.詳細_短期生活_施設区分)
            show短期生活24_ユニットケア体制(mData.詳細_介護予防短期生活_施設区分)

            show短期老健22_ユニットケア体制(mData.詳細_短期老健_施設区分)
            show短期老健22_認知症ケア加算(mData.詳細_短期老健_施設区分)
            show短期老健25_ユニットケア体制(mData.詳細_介護予防短期老健_施設区分)
            show短期老健22_在宅復帰在宅療養支援機能加算(mData.詳細_短期老健_施設区分)
            show短期老健25_在宅復帰在宅療養支援機能加算(mData.詳細_介護予防短期老健_施設区分)

            show短期医療23_人員区分(mData.詳細_短期医療_施設区分, mData.詳細_短期医療_人員区分)
            show短期医療26_人員区分(mData.詳細_介護予防短期医療_施設区分, mData.詳細_介護予防短期医療_人員区分)

            show短期医療23_職員欠員(mData.詳細_短期医療_施設区分, mData.詳細_短期医療_人員区分)
            show短期医療26_職員欠員(mData.詳細_介護予防短期医療_施設区分, mData.詳細_介護予防短期医療_人員区分)
            show短期医療23_療養環境基準(mData.詳細_短期医療_施設区分)
            show短期医療23_ユニットケア体制(mData.詳細_短期医療_施設区分)

            show短期医療23_食堂の有無(mData.詳細_短期医療_施設区分)
            show短期医療23_認知症専門ケア加算(mData.詳細_短期医療_施設区分)
            show短期医療26_療養環境基準(mData.詳細_介護予防短期医療_施設区分)
            show短期医療26_ユニットケア体制(mData.詳細_介護予防短期医療_施設区分)

            show短期医療26_食堂の有無(mData.詳細_介護予防短期医療_施設区分)
            show短期医療26_認知症専門ケア加算(mData.詳細_介護予防短期医療_施設区分)

            show短期医療2A_人員区分(mData.詳細_短期介護医療院_施設区分, mData.詳細_短期介護医療院_人員区分)
            show短期医療2B_人員区分(mData.詳細_介護予防短期介護医療院_施設区分, mData.詳細_介護予防短期介護医療院_人員区分)

            show短期医療2A_職員欠員(mData.詳細_短期介護医療院_施設区分, mData.詳細_短期介護医療院_人員区分)
            show短期医療2B_職員欠員(mData.詳細_介護予防短期介護医療院_施設区分, mData.詳細_介護予防短期介護医療院_人員区分)
            show短期医療2A_ユニットケア体制(mData.詳細_短期介護医療院_施設区分)
            show短期医療2B_ユニットケア体制(mData.詳細_介護予防短期介護医療院_施設区分)

            show短期医療2A_特定診療(mData.詳細_短期介護医療院_施設区分)
            show短期医療2B_特定診療(mData.詳細_介護予防短期介護医療院_施設区分)
            show短期医療2A_リハビリ体制(mData.詳細_短期介護医療院_施設区分)
            show短期医療2B_リハビリ体制(mData.詳細_介護予防短期介護医療院_施設区分)

            ' Must run before List2MySelectList, which renders mViewList as this call leaves it.
            make保険外サービス一覧リスト(mFirstCare_共通情報.Selected事業所Key)

            List2MySelectList()

            ' Service type 99 is read from the nn collections by key 99 and shown in its own
            ' checkbox and name box.
            .chkサービス99.Checked = mData.サービス種類nn_種類(99)
            .txtサービス種類別事業所名99.Text = mData.サービス種類nn_名称(99)
            .アイコン自社.Visible = mData.Is自社
            show訪問看護_医療保険_Welnolio()
            set通所介護_個別機能訓練体制()
            set78_地域密着型通所介護_個別機能訓練体制()
            set21_短期生活_看護加算利用定員(mData.詳細_短期生活_定員数区分)
            ' Setting the controls above fires change handlers that set IsUpdate; resetting it
            ' means a freshly displayed record is not treated as edited.
            IsUpdate = False

            ' `And` does not short-circuit, so is保険外サービスのみ() is evaluated even when a region is
            ' already selected. With no region selected and not an insurance-excluded-only office,
            ' the placeholder is selected. The message appears only when an office number is
            ' present; both branches leave IsUpdate False.
            If .cmb地域区分.SelectedItem Is Nothing And (mData.is保険外サービスのみ() = False) Then
                .cmb地域区分.SelectedIndex = 0
                If "" = .txt事業所番号.Text Then
                    '保険外のみは地域区分未設定でも登録画面から呼ばれたら再設定黙って処理
                    IsUpdate = False '画面を閉じても保存しなくても良い
                Else
                    MsgBox("「地域区分」が未設定です。選択してください。")
                    IsUpdate = False '画面を閉じても保存しなくても良い
                End If
            End If

        End With

    End Sub

#End Region

#End Region


End Class
