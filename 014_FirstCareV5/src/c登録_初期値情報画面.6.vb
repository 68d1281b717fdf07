' Part of the initial-value registration screen. It rebuilds a non-insurance service combo from
' the selected category, checks that additive options ticked on the client form are allowed by the
' company's own office settings, and updates hint labels and enabled states for the time-division
' and snack options. make付帯サービスコンボ runs in two stages that hand data through shared fields. First
' it picks the current category and service-type combo lists; then it reads those lists back.
' check事業所情報あり_なしによるチェック must be called once with True to wire its CheckedChanged handlers; every
' later check arrives through those events with False.
Imports FCLib

Partial Public Class c登録_初期値情報画面
    Inherits c画面_基本

    ''' <summary>
    ''' Accepts either a category combo or a service-type combo and refills the service-type combo
    ''' paired with it. The items come from the cached non-insurance services, filtered by the row's
    ''' service type and the selected category key, and the previous selection is kept when its key
    ''' still exists.
    ''' </summary>
    Private Sub make付帯サービスコンボ(ByVal bunruiCombo As System.Windows.Forms.ComboBox)
        ' Raised while Items are cleared and refilled, so that handlers which test this flag can
        ' ignore the selection events this causes.
        mIsIgnoreComboEvent = True
        If "ComboBox253" = bunruiCombo.Name Then
            bunruiCombo = bunruiCombo
        End If
        Dim f As Integer = 0, j As Integer = 0
        ' Searches every service-type row f and column j (0 to 5) across eight parallel grids:
        ' 居宅/予防 × 分類/サービス種類, each in a current and a 201910 set.
        For f = 0 To mサービス種類List.Length - 1
            '?分類コンボボックスとその件数結果分のサービス種類コンボボックスを取得
            For j = 0 To 5

                ' A service-type combo is swapped for the category combo at the same [f][j]
                ' position. In every match, row f of both grids becomes the current working lists
                ' that the lookup below reads.
                If bunruiCombo.Equals(mCmb全サービス種類_サービス種類_居宅List(f)(j)) Then
                    bunruiCombo = mCmb全サービス種類_分類_居宅List(f)(j)
                    mCmb分類_居宅List = mCmb全サービス種類_分類_居宅List(f)
                    mCmbサービス種類_居宅List = mCmb全サービス種類_サービス種類_居宅List(f)
                    Exit For
                ElseIf bunruiCombo.Equals(mCmb全サービス種類_サービス種類_予防List(f)(j)) Then
                    bunruiCombo = mCmb全サービス種類_分類_予防List(f)(j)
                    mCmb分類_予防List = mCmb全サービス種類_分類_予防List(f)
                    mCmbサービス種類_予防List = mCmb全サービス種類_サービス種類_予防List(f)
                    Exit For
                ElseIf bunruiCombo.Equals(mCmb全サービス種類_分類_居宅List(f)(j)) Then
                    mCmbサービス種類_居宅List = mCmb全サービス種類_サービス種類_居宅List(f)
                    mCmb分類_居宅List = mCmb全サービス種類_分類_居宅List(f)
                    Exit For
                ElseIf bunruiCombo.Equals(mCmb全サービス種類_分類_予防List(f)(j)) Then
                    mCmb分類_予防List = mCmb全サービス種類_分類_予防List(f)
                    mCmbサービス種類_予防List = mCmb全サービス種類_サービス種類_予防List(f)
                    Exit For

                    '201910対応
                ElseIf bunruiCombo.Equals(mCmb全サービス種類_サービス種類_居宅List_201910(f)(j)) Then
                    bunruiCombo = mCmb全サービス種類_分類_居宅List_201910(f)(j)
                    mCmb分類_居宅List_201910 = mCmb全サービス種類_分類_居宅List_201910(f)
                    mCmbサービス種類_居宅List_201910 = mCmb全サービス種類_サービス種類_居宅List_201910(f)
                    Exit For
                ElseIf bunruiCombo.Equals(mCmb全サービス種類_サービス種類_予防List_201910(f)(j)) Then
                    bunruiCombo = mCmb全サービス種類_分類_予防List_201910(f)(j)
                    mCmb分類_予防List_201910 = mCmb全サービス種類_分類_予防List_201910(f)
                    mCmbサービス種類_予防List_201910 = mCmb全サービス種類_サービス種類_予防List_201910(f)
                    Exit For
                ElseIf bunruiCombo.Equals(mCmb全サービス種類_分類_居宅List_201910(f)(j)) Then
                    mCmbサービス種類_居宅List_201910 = mCmb全サービス種類_サービス種類_居宅List_201910(f)
                    mCmb分類_居宅List_201910 = mCmb全サービス種類_分類_居宅List_201910(f)
                    Exit For
                ElseIf bunruiCombo.Equals(mCmb全サービス種類_分類_予防List_201910(f)(j)) Then
                    mCmb分類_予防List_201910 = mCmb全サービス種類_分類_予防List_201910(f)
                    mCmbサービス種類_予防List_201910 = mCmb全サービス種類_サービス種類_予防List_201910(f)
                    Exit For

                End If
            Next
            ' The inner Exit For leaves j below 6 only on a match, and that is the signal to stop
            ' the outer loop too.
            If j < 6 Then
                Exit For
            End If
        Next
        ' When nothing matched, f has run to mサービス種類List.Length, so f < Length means row f was
        ' found and is valid for the isサービス種類OK filter below.
        If f < mサービス種類List.Length Then


        Else
            MsgBox("?分類コンボボックスが見つからない")
            Exit Sub
        End If


        ' Set only when the match is in the current 居宅 or 予防 lists, never the 201910 ones. It
        ' later chooses which service cache fills the combo.
        Dim blFound分類 As Boolean = False
        '対応する?分類コンボボックスとその件数結果分のサービス種類コンボボックスを取得
        Dim comboServiceSyurui As ComboBox = Nothing
        ' Finds the category combo's index in the working lists; the service-type combo at that
        ' same index is the one to refill.
        For i As Integer = 0 To mCmb分類_居宅List.Length - 1
            If mCmb分類_居宅List(i).Equals(bunruiCombo) Then
                comboServiceSyurui = mCmbサービス種類_居宅List(i)
                blFound分類 = True
                Exit For
            End If

        Next
        If comboServiceSyurui Is Nothing Then
            For i As Integer = 0 To mCmb分類_予防List.Length - 1
                ' The 予防 list may hold Nothing entries, which are skipped here.
                If mCmb分類_予防List(i) Is Nothing = False AndAlso mCmb分類_予防List(i).Equals(bunruiCombo) Then
                    comboServiceSyurui = mCmbサービス種類_予防List(i)
                    blFound分類 = True
                    Exit For
                End If
            Next
        End If
        '201910対応
        If comboServiceSyurui Is Nothing Then
            For i As Integer = 0 To mCmb分類_居宅List_201910.Length - 1
                If mCmb分類_居宅List_201910(i).Equals(bunruiCombo) Then
                    comboServiceSyurui = mCmbサービス種類_居宅List_201910(i)
                    Exit For
                End If
            Next
        End If
        If comboServiceSyurui Is Nothing Then
            For i As Integer = 0 To mCmb分類_予防List_201910.Length - 1
                If mCmb分類_予防List_201910(i).Equals(bunruiCombo) Then
                    comboServiceSyurui = mCmbサービス種類_予防List_201910(i)
                    Exit For
                End If
            Next
        End If

        ' When no working list contains the category combo, nothing is rebuilt.
        If comboServiceSyurui Is Nothing = False Then
            Dim bunruiNaibuKey As String = ""
            ' An empty key (no selection) disables the category filter below, so every service of
            ' the row's type is listed.
            If bunruiCombo.SelectedItem Is Nothing = False Then
                bunruiNaibuKey = CType(bunruiCombo.SelectedItem, cComboData).内部キー
            End If

            Dim syurui As cComboData = Nothing

            ' Keeps the old selection so that it can be restored after Items.Clear drops it.
            If comboServiceSyurui.SelectedItem Is Nothing = False Then
                syurui = CType(comboServiceSyurui.SelectedItem, cComboData)
            End If

            With comboServiceSyurui.Items
                .Clear()
                ' A blank first entry lets the user choose no service.
                .Add(New cComboData("", ""))

                Dim service() As cデータ_登録_保険外サービスBase
                ' True selects mHokengaiService; a match found only in the 201910 lists uses
                ' mHokengaiService_201910.
                If blFound分類 Then
                    service = mCashManager.mHokengaiService
                Else
                    service = mCashManager.mHokengaiService_201910
                End If
                For Each item As cデータ_登録_保険外サービスBase In service
                    If item Is Nothing Then Continue For
                    If isサービス種類OK(item, mサービス種類List(f)) = False Then Continue For
                    ' For example, a selected category key of "3" keeps only items whose 分類 is
                    ' "3".
                    If "" <> bunruiNaibuKey AndAlso item.分類 <> bunruiNaibuKey Then Continue For

                    ' The item is shown as "code name" and keyed by the billing code, so
                    ' selections are matched on the code alone.
                    Dim cd As New cComboData(item.課金コード & " " & item.課金名称, item.課金コード)
                    .Add(cd)


                    ' Swaps in the newly built instance with the same key, because SelectedItem
                    ' must refer to an object that is actually in Items.
                    If syurui Is Nothing = False AndAlso syurui.内部キー = cd.内部キー Then
                        syurui = cd
                    End If

                Next
                If syurui Is Nothing = False Then comboServiceSyurui.SelectedItem = syurui

            End With
        End If
        ' Cleared only on paths that reach the end; the not-found MsgBox path leaves through Exit
        ' Sub first.
        mIsIgnoreComboEvent = False

    End Sub


    ''' <summary>
    ''' For every tab and category, this screen reports that no common list is shown.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示

        Return en.XXリスト表示.リスト表示なし

    End Function


#Region "事業所加算可否チェック"

    ''' <summary>
    ''' Shared CheckedChanged handler for every control wired below; each change is run through the
    ''' office check.
    ''' </summary>
    Private Sub クライアントForm_事業所加算可否チェック(sender As Object, e As EventArgs)
        check事業所情報あり_なしによるチェック(False, sender)
    End Sub

    ''' <summary>
    ''' With isAddHandler登録 True, it only attaches handlers. With False, it finds ctl's row i and
    ''' column ii in arrCtrls, where row i stands for service type arrサービス種類(i). It then refuses a
    ''' ticked option the company's own office does not support, undoes it and explains why.
    ''' </summary>
    Private Sub check事業所情報あり_なしによるチェック(ByVal isAddHandler登録 As Boolean, ByVal ctl As System.Windows.Forms.Control)
        Dim f As f登録_初期情報画面 = クライアントForm
        ' Its order must match the rows of arrCtrls and parr: index 0 is "15" and index 7 is "78".
        Dim arrサービス種類() As String = {"15", "16", "66", "72", "74", "A5", "A6", "78"}

        Dim i As Integer = 0
        Dim ii As Integer = 0
        Dim objCtl As Control = Nothing
        ' Row i and column ii here line up one-to-one with parr(i)(ii) below. Rows 0 and 7 end
        ' with three 個別機能訓練加算 radio buttons (Ⅰ, Ⅱ, and both).
        Dim arrCtrls()() As Control = {New Control() {f.CheckBox10, f.chk若年性認知症ケア加算, f.chk栄養マネジメント加算, f.chk口腔機能向上加算, f.radio個別機能訓練加算_Ⅰ, f.radio個別機能訓練加算_Ⅱ, f.RadioButton9},
            New Control() {f.CheckBox14, f.CheckBox20, f.CheckBox25, f.CheckBox24},
            New Control() {f.CheckBox23, f.CheckBox21, f.CheckBox26, f.CheckBox22, f.CheckBox5},
            New Control() {f.CheckBox38, f.CheckBox27, f.CheckBox29, f.CheckBox37, f.CheckBox28},
            New Control() {f.CheckBox34, f.CheckBox30, f.CheckBox33, f.CheckBox35, f.CheckBox32},
            New Control() {f.chkA5_グループ活動, f.chkA5_運動器機能, f.chkA5_口腔機能, f.chkA5_栄養改善, f.chkA5_若年性認知症, f.chkA5_事業所評価},
            New Control() {f.chkA6_グループ活動, f.chkA6_運動器機能, f.chkA6_口腔機能, f.chkA6_栄養改善, f.chkA6_若年性認知症, f.chkA6_事業所評価},
            New Control() {f.CheckBox47, f.CheckBox45, f.CheckBox44, f.CheckBox46, f.radio78個別機能訓練加算_Ⅰ, f.radio78個別機能訓練加算_Ⅱ, f.radio78個別機能訓練加算_Ⅲ}}

        For i = 0 To arrCtrls.Length - 1
            For ii = 0 To arrCtrls(i).Length - 1
                objCtl = arrCtrls(i)(ii)
                If isAddHandler登録 Then
                    If TypeOf objCtl Is System.Windows.Forms.CheckBox Then
                        AddHandler TryCast(objCtl, System.Windows.Forms.CheckBox).CheckedChanged, AddressOf クライアントForm_事業所加算可否チェック
                    ElseIf TypeOf objCtl Is System.Windows.Forms.RadioButton Then
                        AddHandler TryCast(objCtl, System.Windows.Forms.RadioButton).CheckedChanged, AddressOf クライアントForm_事業所加算可否チェック
                    End If

                Else
                    ' Stops at ctl's column, leaving i and ii pointing at it, and objCtl equal to
                    ' ctl.
                    If ctl.Equals(objCtl) Then Exit For
                End If
            Next
            ' In registration mode the outer loop always completes.
            If isAddHandler登録 = False AndAlso ii < arrCtrls(i).Length Then Exit For
        Next
        ' After a complete loop i equals 8, which is arrサービス種類.Length. Registration mode and an
        ' unknown ctl both end here.
        If i >= arrサービス種類.Length Then


            Exit Sub
        End If

        '自社の体制情報をチェックするサービス種類によって内容を取得
        Dim s事業者情報 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(arrサービス種類(i)))
        ' An empty key means the company has no office of this service type, so nothing is
        ' checked.
        If "" = s事業者情報.PK_サービス事業者 Then Exit Sub


        Dim bl表示 As Boolean = False
        Dim msg As String = ""

        '*確認仕様
        '自社に「なし」の場合、チェックできない
        '自社内容が「入浴介助体制 有り」などの場合は、クライアント事業所情報にて使用したい値が入っているかをチェックする. それらの値に含まれていない場合にメッセージ表示

        If arrサービス種類(i) = "15" Then
            ' For row "15", only a radio button becoming checked gets past this point. Checkbox
            ' changes and unchecking events in this row end here.
            If TypeOf ctl Is System.Windows.Forms.RadioButton AndAlso CType(ctl, System.Windows.Forms.RadioButton).Checked Then

            Else
                Exit Sub
            End If
            ' The Ⅰ/Ⅱ test is done by substring. A system value containing both "Ⅰ" and "Ⅱ" passes
            ' all three choices; one containing only "Ⅰ" fails Ⅱ and the combined choice.
            msg = s事業者情報.詳細_通所介護_機能訓練体制

            If f.radio個別機能訓練加算_Ⅰ.Checked Then  '機能訓練 Ⅰ
                If InStr(msg, "Ⅰ") > 0 Then

                Else
                    bl表示 = True
                    MsgBox(" 15.通所介護「個別機能訓練加算」<" & f.radio個別機能訓練加算_Ⅰ.Text & "> に対し、" & vbCr &
                           "自社事業所情報の体制値は <" & msg & "> です。")
                End If
            ElseIf f.radio個別機能訓練加算_Ⅱ.Checked Then  '機能訓練 Ⅱ
                If InStr(msg, "Ⅱ") > 0 Then

                Else
                    bl表示 = True
                    MsgBox(" 15.通所介護「個別機能訓練加算」<" & f.radio個別機能訓練加算_Ⅱ.Text & "> に対し、" & vbCr &
                           "自社事業所情報の体制値は <" & msg & "> です。")
                End If
            ElseIf f.RadioButton9.Checked Then  '機能訓練 Ⅰ,Ⅱ
                If InStr(msg, "Ⅰ") > 0 AndAlso InStr(msg, "Ⅱ") > 0 Then

                Else
                    bl表示 = True
                    MsgBox(" 15.通所介護「個別機能訓練加算」<" & f.RadioButton9.Text & "> に対し、" & vbCr &
                           "自社事業所情報の体制値は <" & msg & "> です。")
                End If
            End If
            ' On a mismatch the system value is saved to the field (the same msg in each branch)
            ' and the sub ends before the parr check.
            If bl表示 Then
                If InStr(msg, "Ⅰ") > 0 Then
                    m15通所介護_個別機能訓練加算_事業所情報_体制値 = msg
                ElseIf InStr(msg, "Ⅱ") > 0 Then
                    m15通所介護_個別機能訓練加算_事業所情報_体制値 = msg
                Else
                    m15通所介護_個別機能訓練加算_事業所情報_体制値 = msg
                End If
                Exit Sub
            End If

        End If
        bl表示 = False
        ' Same flow as row "15", applied to the 78 radio buttons and the 78 system-value field.
        If arrサービス種類(i) = "78" Then
            If TypeOf ctl Is System.Windows.Forms.RadioButton AndAlso CType(ctl, System.Windows.Forms.RadioButton).Checked Then

            Else
                Exit Sub
            End If

            msg = s事業者情報.詳細_78_地域密着型通所介護_機能訓練体制


            If f.radio78個別機能訓練加算_Ⅰ.Checked Then  '機能訓練 Ⅰ
                If InStr(msg, "Ⅰ") > 0 Then

                Else
                    bl表示 = True
                    MsgBox(" 78.地域密着型通所介護「個別機能訓練加算」<" & f.radio78個別機能訓練加算_Ⅰ.Text & "> に対し、" & vbCr &
                           "自社事業所情報の体制値は <" & msg & "> です。")
                End If
            ElseIf f.radio78個別機能訓練加算_Ⅱ.Checked Then  '機能訓練 Ⅱ
                If InStr(msg, "Ⅱ") > 0 Then

                Else
                    bl表示 = True
                    MsgBox(" 78.地域密着型通所介護「個別機能訓練加算」<" & f.radio78個別機能訓練加算_Ⅱ.Text & "> に対し、" & vbCr &
                           "自社事業所情報の体制値は <" & msg & "> です。")
                End If
            ElseIf f.radio78個別機能訓練加算_Ⅲ.Checked Then  '機能訓練 Ⅰ,Ⅱ
                If InStr(msg, "Ⅰ") > 0 AndAlso InStr(msg, "Ⅱ") > 0 Then

                Else
                    bl表示 = True
                    MsgBox(" 78.地域密着型通所介護「個別機能訓練加算」<" & f.radio78個別機能訓練加算_Ⅲ.Text & "> に対し、" & vbCr &
                           "自社事業所情報の体制値は <" & msg & "> です。")
                End If
            End If
            If bl表示 Then
                If InStr(msg, "Ⅰ") > 0 Then
                    m78通所介護_個別機能訓練加算_事業所情報_体制値 = msg
                ElseIf InStr(msg, "Ⅱ") > 0 Then
                    m78通所介護_個別機能訓練加算_事業所情報_体制値 = msg
                Else
                    m78通所介護_個別機能訓練加算_事業所情報_体制値 = msg
                End If
                Exit Sub
            End If
        End If

        ' Holds one flag per control in arrCtrls, in the same shape. A flag is True when the
        ' matching office setting converts to 2. The 機能訓練体制 entries for the radio buttons in rows
        ' 0 and 7 accept 2 or more instead.
        Dim parr()() As Boolean = {
            New Boolean() {2 = fc.ToInt(s事業者情報.詳細_通所介護_入浴介助, False),
                           2 = fc.ToInt(s事業者情報.詳細_通所介護_若年性認知症利用者受入加算, False),
                           2 = fc.ToInt(s事業者情報.詳細_通所介護_栄養マネジメント体制, False),
                           2 = fc.ToInt(s事業者情報.詳細_通所介護_口腔機能, False),
                           2 <= fc.ToInt(s事業者情報.詳細_通所介護_機能訓練体制, False),
                           2 <= fc.ToInt(s事業者情報.詳細_通所介護_機能訓練体制, False),
                           2 <= fc.ToInt(s事業者情報.詳細_通所介護_機能訓練体制, False)},
            New Boolean() {2 = fc.ToInt(s事業者情報.詳細_通所リハ_入浴介助, False),
                           2 = fc.ToInt(s事業者情報.詳細_通所リハ_若年性認知症利用者受入加算, False),
                           2 = fc.ToInt(s事業者情報.詳細_通所リハ_栄養マネジメント体制, False),
                           2 = fc.ToInt(s事業者情報.詳細_通所リハ_口腔機能, False)},
            New Boolean() {2 = fc.ToInt(s事業者情報.詳細_介護予防通所リハ_運動器機能, False),
                           2 = fc.ToInt(s事業者情報.詳細_介護予防通所リハ_口腔機能, False),
                           2 = fc.ToInt(s事業者情報.詳細_介護予防通所リハ_若年性認知症利用者受入加算, False),
                           2 = fc.ToInt(s事業者情報.詳細_介護予防通所リハ_栄養改善体制, False),
                           2 = fc.ToInt(s事業者情報.詳細_介護予防通所リハ_事業所評価, False)},
            New Boolean() {2 = fc.ToInt(s事業者情報.詳細_地域密着通所介護_入浴介助, False),
                           2 = fc.ToInt(s事業者情報.詳細_地域密着通所介護_若年性認知症利用者受入加算, False),
                           2 = fc.ToInt(s事業者情報.詳細_地域密着通所介護_栄養マネジメント体制, False),
                           2 = fc.ToInt(s事業者情報.詳細_地域密着通所介護_機能訓練体制, False),
                           2 = fc.ToInt(s事業者情報.詳細_地域密着通所介護_口腔機能, False)},
            New Boolean() {2 = fc.ToInt(s事業者情報.詳細_介護予防地域密着通所介護_入浴介助, False),
                           2 = fc.ToInt(s事業者情報.詳細_介護予防地域密着通所介護_若年性認知症利用者受入加算, False),
                           2 = fc.ToInt(s事業者情報.詳細_介護予防地域密着通所介護_栄養マネジメント体制, False),
                           2 = fc.ToInt(s事業者情報.詳細_介護予防地域密着通所介護_機能訓練体制, False),
                           2 = fc.ToInt(s事業者情報.詳細_介護予防地域密着通所介護_口腔機能, False)},
            New Boolean() {2 = fc.ToInt(s事業者情報.詳細_通所型サービスA5_生活機能向上グループ活動加算, False),
                           2 = fc.ToInt(s事業者情報.詳細_通所型サービスA5_運動器機能, False),
                           2 = fc.ToInt(s事業者情報.詳細_通所型サービスA5_口腔機能, False),
                           2 = fc.ToInt(s事業者情報.詳細_通所型サービスA5_栄養改善体制, False),
                           2 = fc.ToInt(s事業者情報.詳細_通所型サービスA5_若年性認知症利用者受入加算, False),
                           2 = fc.ToInt(s事業者情報.詳細_通所型サービスA5_事業所評価, False)},
            New Boolean() {2 = fc.ToInt(s事業者情報.詳細_通所型サービスA6_生活機能向上グループ活動加算, False),
                           2 = fc.ToInt(s事業者情報.詳細_通所型サービスA6_運動器機能, False),
                           2 = fc.ToInt(s事業者情報.詳細_通所型サービスA6_口腔機能, False),
                           2 = fc.ToInt(s事業者情報.詳細_通所型サービスA6_栄養改善体制, False),
                           2 = fc.ToInt(s事業者情報.詳細_通所型サービスA6_若年性認知症利用者受入加算, False),
                           2 = fc.ToInt(s事業者情報.詳細_通所型サービスA6_事業所評価, False)},
            New Boolean() {2 = fc.ToInt(s事業者情報.詳細_78_地域密着型通所介護_入浴介助, False),
                           2 = fc.ToInt(s事業者情報.詳細_78_地域密着型通所介護_若年性認知症利用者受入加算, False),
                           2 = fc.ToInt(s事業者情報.詳細_78_地域密着型通所介護_栄養マネジメント体制, False),
                           2 = fc.ToInt(s事業者情報.詳細_78_地域密着型通所介護_口腔機能, False),
                           2 <= fc.ToInt(s事業者情報.詳細_78_地域密着型通所介護_機能訓練体制, False),
                           2 <= fc.ToInt(s事業者情報.詳細_78_地域密着型通所介護_機能訓練体制, False),
                           2 <= fc.ToInt(s事業者情報.詳細_78_地域密着型通所介護_機能訓練体制, False)}}

        '自社の加算状況をチェック(この時、なしとしてfalseになったものはコントロールを変更する
        With parr
            ' objCtl is still ctl from the search loop, and i and ii give its flag.
            If TypeOf objCtl Is System.Windows.Forms.CheckBox Then
                ' An unticking, or a tick that is allowed, ends the check with no message.
                If TryCast(objCtl, System.Windows.Forms.CheckBox).Checked AndAlso Not parr(i)(ii) Then
                    'objCtl 自社の状況確認
                    bl表示 = True
                    ' Unticking raises CheckedChanged again. The re-entered call then finds the
                    ' box unchecked and stops at the Else branch.
                    TryCast(objCtl, System.Windows.Forms.CheckBox).Checked = False
                Else
                    Exit Sub
                End If
            ElseIf TypeOf objCtl Is System.Windows.Forms.RadioButton Then
                ' A disallowed radio choice is not cleared directly. Checking the row's なし option
                ' replaces it within the group.
                If TryCast(objCtl, System.Windows.Forms.RadioButton).Checked AndAlso Not parr(i)(ii) Then
                    bl表示 = True
                    ' A refused radio choice falls back to the "なし" option of its own row (15 or 78).
                    If arrサービス種類(i) = "78" Then
                        f.radio78個別機能訓練加算_なし.Checked = True
                    Else
                        f.radio個別機能訓練加算_なし.Checked = True
                    End If
                Else
                    Exit Sub
                End If
            End If
        End With
        If bl表示 Then
            msg = c請求_基本.Getサービス種類名称(arrサービス種類(i), en.Getサービス種類名称_オプション.短縮名, False)


            ' For radio buttons the message names the additive as a whole rather than the button
            ' text, because the button only carries the Ⅰ/Ⅱ level.
            If TypeOf objCtl Is System.Windows.Forms.RadioButton Then
                msg &= " <個別機能訓練加算"
            Else
                msg &= " <" & objCtl.Text
            End If
            msg &= "> は、" & vbCr & "自社の事業所情報で「なし」になっているので、チェックできません。"
            MsgBox(msg)
        End If

    End Sub

#End Region


#Region "時間区分_以上_未満Click"
    ''' <summary>
    ''' When a time-division radio button becomes checked, writes an example of how a one-hour slot
    ''' is counted into the hint label for that radio button's service group.
    ''' </summary>
    Private Sub クライアントForm_時間区分_以上_未満Click(sender As Object, e As EventArgs)
        Dim rad As RadioButton = sender
        If rad.Checked = False Then Exit Sub
        Dim msg As String = ("例）　９：００ ～ １０：００ → ")

        Dim f As f登録_初期情報画面 = クライアントForm
        ' lbl and arr are parallel; the label at the index of the matching tag is the one updated.
        Dim lbl() As Label = {f.Label349, f.Label352, f.Label354, f.Label356, f.Label358, f.Label448}
        Dim arr() As String = {"時間区切り_11", "時間区切り_13", "時間区切り_15", "時間区切り_16", "時間区切り_72", "時間区切り_78"}

        Dim forTag As New cFor(Of String)(arr, cFor(Of String).en処理順.先頭から)
        For Each strArrTag As String In forTag
            ' Substring match on Tag. For example, a Tag containing "時間区切り_72" selects index 4,
            ' which is Label358.
            If 0 < InStr(CStr(rad.Tag), strArrTag) Then
                ' A button whose text contains "以上" shows ６０分 for the 9:00–10:00 example; any
                ' other button shows ５９分.
                If 0 < InStr(rad.Text, "以上") Then
                    msg &= ("６０分")
                Else
                    msg &= ("５９分")
                End If
                lbl(forTag._pInt処理中Index).Text = msg
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' When the 以上 option becomes checked, warns that existing schedules built under 未満 may move to
    ''' the next service-time band.
    ''' </summary>
    Private Sub クライアントForm_radio以上Click(sender As Object, e As EventArgs)
        If DirectCast(sender, RadioButton).Checked = False Then Exit Sub

        MsgBox("既に登録されているスケジュールを""未満""で作成している場合、" & vbCr &
               """以上""に変更するとサービスコードが１つ上のサービス提供時間帯になる場合があります。ご注意ください。", MsgBoxStyle.Exclamation)

    End Sub

#End Region

#Region "おやつ"
    ''' <summary>
    ''' The morning snack time is enabled only for the morning-and-afternoon option. It is filled
    ''' with 10:00 when empty on enabling, and cleared on disabling so that no stale time remains.
    ''' </summary>
    Private Sub クライアントForm_食事関係_おやつ_Changed(sender As Object, e As EventArgs)
        Dim f As f登録_初期情報画面 = クライアントForm
        Dim b As Boolean = f.rdbおやつ_午前と午後.Checked

        f.lbl食事時間_amおやつ.Enabled = b
        f.MyTime食事時間_amおやつ.Enabled = b
        If b Then
            If f.MyTime食事時間_amおやつ.Text = "" Then
                f.MyTime食事時間_amおやつ.Text = "10:00"
            End If
        Else
            f.MyTime食事時間_amおやつ.Text = ""
        End If

    End Sub
#End Region


End Class
