' Drives a settings form for initial-value options: on start it loads data, copies it to the form
' and refreshes a shared category list, and before saving IsDataOK checks the form's controls in a
' fixed order and stops at the first failing group. Event wiring is split between InvokeAddHandler
' and AddHandler_Sub, and most edit handlers only set IsUpdate. One tab page is shared across
' three tab controls, and its current host is tracked in m通所日付別タブ_ページ and m通所日付別タブ_Index. Handlers
' and checks go through クライアントForm, which クライアントForm_Nothing can clear.
Option Explicit On

Imports FCLib

Partial Public Class c登録_初期値情報画面
    Inherits c画面_基本

    ''' <summary>
    ''' Runs at program start. Data is loaded first and then copied to the form, so the
    ''' control-display step and the category list refresh both work on a form that already holds
    ''' the loaded values.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        ' All six arguments are passed as empty strings.
        Call InvokeLoadData("", "", "", "", "", "") '初期値の読込

        Call InvokeData2Screen()

        '項目制御
        Call 初期処理前_コントロール全表示(Nothing) 'init26

        '印刷用　計画書管理
        Call Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    ''' <summary>
    ''' Wires the six radio buttons to one shared handler. These same six buttons are also in the
    ''' list that AddHandler_Sub wires to the time-range handler, so each of them raises two
    ''' handlers on CheckedChanged.
    ''' </summary>
    Public Overrides Sub InvokeAddHandler()
        AddHandler クライアントForm.RadioButton13.CheckedChanged, AddressOf クライアントForm_radio以上Click
        AddHandler クライアントForm.RadioButton14.CheckedChanged, AddressOf クライアントForm_radio以上Click
        AddHandler クライアントForm.RadioButton16.CheckedChanged, AddressOf クライアントForm_radio以上Click
        AddHandler クライアントForm.RadioButton18.CheckedChanged, AddressOf クライアントForm_radio以上Click
        AddHandler クライアントForm.RadioButton20.CheckedChanged, AddressOf クライアントForm_radio以上Click
        AddHandler クライアントForm.RadioButton22.CheckedChanged, AddressOf クライアントForm_radio以上Click
    End Sub

    ''' <summary>
    ''' Drops the form reference. クライアントForm_最小化 checks for Nothing because of this.
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function
    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function

    ''' <summary>
    ''' Returns False at the first failing group of checks, after showing a message box. It returns
    ''' True only when every check passes. The medical-billing group collects all of its messages
    ''' into one box before returning.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        Dim データ As cデータ_登録_初期値情報 = mData
        データ = Nothing

        ' The weekly-hours check is skipped when Isサービス提供のみ is true, and also when the small-scale
        ' multifunction edition is authenticated.
        If fc_.Isサービス提供のみ Then
        Else
            If Not FCLib.fc.Is小規模多機能版_認証済み Then
                ' The lower bound uses Val and the upper bound uses ToInt on the same text. The
                ' value must lie from 32 to 40 inclusive: "35" passes, while "41" and an empty box
                ' (Val gives 0) fail.
                If 32 <= Val(クライアントForm.txtNum週当たりの常勤勤務時間数.TextBox1.Text) AndAlso
                   ToInt(クライアントForm.txtNum週当たりの常勤勤務時間数.TextBox1.Text, False) <= 40 Then
                Else
                    MsgBox("週当たりの時間は、32 ～ 40 までの値を入力してください。")
                    Return False
                End If
            End If
        End If

        ' The four print-offset boxes each have their own inclusive range. Landscape allows 0–5 to
        ' the right and 0–7 down. Portrait allows 0–5 to the right and 0–2 down.
        If 0 > ToInt(クライアントForm.numA4よこ_左位置.TextBox1.Text, False) OrElse
           5 < ToInt(クライアントForm.numA4よこ_左位置.TextBox1.Text, False) Then
            MsgBox("印刷位置調整・A4よこ印刷の「右へずらす」値は、０～５の範囲内です")
            Return False
        End If
        If 0 > ToInt(クライアントForm.numA4よこ_上位置.TextBox1.Text, False) OrElse
           7 < ToInt(クライアントForm.numA4よこ_上位置.TextBox1.Text, False) Then
            MsgBox("印刷位置調整・A4よこ印刷の「下へずらす」値は、０～７の範囲内です")
            Return False
        End If
        If 0 > ToInt(クライアントForm.numA4たて_左位置.TextBox1.Text, False) OrElse
           5 < ToInt(クライアントForm.numA4たて_左位置.TextBox1.Text, False) Then
            MsgBox("印刷位置調整・A4たて印刷の「右へずらす」値は、０～５の範囲内です")
            Return False
        End If
        If 0 > ToInt(クライアントForm.numA4たて_上位置.TextBox1.Text, False) OrElse
           2 < ToInt(クライアントForm.numA4たて_上位置.TextBox1.Text, False) Then
            MsgBox("印刷位置調整・A4たて印刷の「下へずらす」値は、０～２の範囲内です")
            Return False
        End If

        With クライアントForm
            ' In each vital-sign pair, the even-numbered control must not exceed the odd-numbered
            ' one, and equal values pass. For example, MyNumeric1=100 with MyNumeric2=60 passes,
            ' but MyNumeric2=120 fails.
            If Val(.MyNumeric2.TextBox1.Text) > Val(.MyNumeric1.TextBox1.Text) Then
                MsgBox("脈拍の上限・下限値が不正です")
                Return False
            End If
            If Val(.MyNumeric4.TextBox1.Text) > Val(.MyNumeric3.TextBox1.Text) Then
                MsgBox("呼吸の上限・下限値が不正です")
                Return False
            End If
            If Val(.MyNumeric6.TextBox1.Text) > Val(.MyNumeric5.TextBox1.Text) Then
                MsgBox("血圧の上限・下限値が不正です")
                Return False
            End If
            If Val(.MyNumeric8.TextBox1.Text) > Val(.MyNumeric7.TextBox1.Text) Then
                MsgBox("体温の上限・下限値が不正です")
                Return False
            End If
            If Val(.MyNumeric10.TextBox1.Text) > Val(.MyNumeric9.TextBox1.Text) Then
                MsgBox("酸素濃度の上限・下限値が不正です")
                Return False
            End If
        End With

        ' Runs only for medical home-nursing authentication. Every missing choice and duplicate is
        ' added to sb with hasError set, so one message box lists all of them.
        If m認証.Is医療訪問看護 Then
            With クライアントForm
                Dim sb As String = "医療保険請求"
                Dim hasError As Boolean = False

                '様式四・訪問日の記号の出力方法を選択してください
                Dim list記号 As New List(Of String)
                ' ok記号 controls whether the combo selections are read and whether the later
                ' unassigned-symbol prompt runs. It is False only when the overlay (重) option is
                ' chosen.
                Dim ok記号 As Boolean = True
                ' One of the three Form 4 symbol-output options must be checked. If none is
                ' checked, ok記号 still ends up True, and the combos are read anyway.
                If .rdo医療_様式四_記号_重.Checked OrElse .rdo医療_様式四_記号_右.Checked Then
                ElseIf .rdo医療_様式四_記号_一.Checked Then
                Else
                    sb &= vbCrLf + "　様式四の訪問日の記号の出力方法を選択してください"
                    hasError = True
                End If
                If .rdo医療_様式四_記号_重.Checked Then
                    ok記号 = False
                Else
                    ok記号 = True
                    If .cmb第一優先_医療_訪問日記号.SelectedItem IsNot Nothing Then
                        ' Only the first character of each selected item is kept. Combos with no
                        ' selection are skipped, so list記号 holds between 0 and 6 symbols in
                        ' priority order.
                        list記号.Add(Mid(.cmb第一優先_医療_訪問日記号.SelectedItem.ToString, 1, 1))
                    End If
                    If .cmb第二優先_医療_訪問日記号.SelectedItem IsNot Nothing Then
                        list記号.Add(Mid(.cmb第二優先_医療_訪問日記号.SelectedItem.ToString, 1, 1))
                    End If
                    If .cmb第三優先_医療_訪問日記号.SelectedItem IsNot Nothing Then
                        list記号.Add(Mid(.cmb第三優先_医療_訪問日記号.SelectedItem.ToString, 1, 1))
                    End If
                    If .cmb第四優先_医療_訪問日記号.SelectedItem IsNot Nothing Then
                        list記号.Add(Mid(.cmb第四優先_医療_訪問日記号.SelectedItem.ToString, 1, 1))
                    End If
                    If .cmb第五優先_医療_訪問日記号.SelectedItem IsNot Nothing Then
                        list記号.Add(Mid(.cmb第五優先_医療_訪問日記号.SelectedItem.ToString, 1, 1))
                    End If
                    If .cmb第六優先_医療_訪問日記号.SelectedItem IsNot Nothing Then
                        list記号.Add(Mid(.cmb第六優先_医療_訪問日記号.SelectedItem.ToString, 1, 1))
                    End If

                    '重複した選択項目
                    Dim list重複 As New List(Of String)
                    ' Compares every pair of symbols. list重複 makes sure each repeated symbol is
                    ' reported once, and empty symbols are ignored. For example, {△,◎,△,△} gives a
                    ' single △ message.
                    For i1 As Integer = 0 To list記号.Count - 2
                        For i2 As Integer = i1 + 1 To list記号.Count - 1
                            If list記号(i1).Equals(list記号(i2)) AndAlso "" <> list記号(i1) Then
                                If list重複.Contains(list記号(i1)) Then
                                Else
                                    sb = sb + vbCrLf + "　様式四の訪問日の記号の優先度において、 " + list記号(i1) + " が重複して選択されています。"
                                    list重複.Add(list記号(i1))
                                    hasError = True
                                End If
                            End If
                        Next
                    Next

                End If

                '様式二・様式三の請求先
                If .rdo保険者番号_医療_様式二_請求先.Checked OrElse
                   .rdo保険者名_医療_様式二_請求先.Checked OrElse
                   .rdo両方_医療_様式二_請求先.Checked Then
                Else
                    sb &= vbCrLf + "　様式二の請求先の記載を選択してください"
                    hasError = True
                End If
                If .rdo保険者番号_医療_様式三_請求先.Checked OrElse
                   .rdo保険者名_医療_様式三_請求先.Checked OrElse
                   .rdo両方_医療_様式三_請求先.Checked Then
                Else
                    sb &= vbCrLf + "　様式三の請求先の記載を選択してください"
                    hasError = True
                End If
                If .rdo変更日_医療_訪問開始日変更.Checked OrElse
                   .rdo変更後初日_医療_訪問開始日変更.Checked Then
                Else
                    sb &= vbCrLf + "　様式四の訪問開始年月日の記載方法を選択してください"
                    hasError = True
                End If

                ' The radio checks and the duplicate check all report together here, before the
                ' optional prompt below.
                If hasError Then
                    MsgBox(sb)
                    Return False
                End If

                ' Each item in the first-priority combo's list whose first character was not
                ' chosen in any priority is gathered here, with empty items excluded. The user can
                ' then continue or cancel, and answering No blocks the save.
                If ok記号 Then
                    '指定したアイコンが無いこと
                    Dim ss未設定 As New List(Of String)
                    For Each o In .cmb第一優先_医療_訪問日記号.Items
                        If list記号.Contains(Mid(o.ToString, 1, 1)) OrElse
                            "" = o.ToString Then
                        Else
                            ss未設定.Add(o.ToString)
                        End If
                    Next
                    If 0 < ss未設定.Count Then
                        Dim sb記号 As String = "様式第四の「訪問日」欄・優先設定において、 "
                        ' ii only decides whether a separator goes before a symbol. For
                        ' ["△x","▽y"] the text becomes "△ , ▽".
                        Dim ii = 0
                        For Each s In ss未設定
                            If 0 = ii Then
                                sb記号 += Mid(s.ToString, 1, 1)
                            Else
                                sb記号 += " , " + Mid(s.ToString, 1, 1)
                            End If
                            ii += 1
                        Next
                        sb記号 += " が設定されていません。" + vbCrLf +
                            "優先設定に設定されていない記号はレセプトに記載されません。このまま続行しますか？"
                        If MsgBox(sb記号, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            Return False
                        End If
                    End If
                End If


            End With
        End If

        ' These two checks read the mData flags instead of form controls. Group activity cannot be
        ' combined with any of the other three additions, and this is checked separately for A5
        ' and A6.
        If mData.通所_A5_グループ活動加算 Then
            If mData.通所_A5_運動器機能向上 OrElse
               mData.通所_A5_栄養改善 OrElse
               mData.通所_A5_口腔機能向上 Then
                MsgBox("通所型サービス(みなし)で、グループ活動加算と下記の加算は同時に指定できません。" + vbCr +
                       vbCr + "　　「運動器機能向上加算」・「栄養改善加算」または「口腔機能向上加算」")
                Return False
            End If
        End If
        If mData.通所_A6_グループ活動加算 Then
            If mData.通所_A6_運動器機能向上 OrElse
               mData.通所_A6_栄養改善 OrElse
               mData.通所_A6_口腔機能向上 Then
                MsgBox("通所型サービス(独自)で、グループ活動加算と下記の加算は同時に指定できません。" + vbCr +
                       vbCr + "　　「運動器機能向上加算」・「栄養改善加算」または「口腔機能向上加算」")
                Return False
            End If
        End If

        With クライアントForm
            ' Any period combo with no selection counts as 0. The keys must rise strictly: 1,3,6
            ' passes, while 3,3,6 fails and so does leaving all three empty (0,0,0).
            Dim k1, k2, k3 As Integer
            k1 = 0 : k2 = 0 : k3 = 0
            If .cmb掲載期間1.SelectedItem IsNot Nothing Then
                k1 = CInt(DirectCast(.cmb掲載期間1.SelectedItem, cComboData).内部キー)
            End If
            If .cmb掲載期間2.SelectedItem IsNot Nothing Then
                k2 = CInt(DirectCast(.cmb掲載期間2.SelectedItem, cComboData).内部キー)
            End If
            If .cmb掲載期間3.SelectedItem IsNot Nothing Then
                k3 = CInt(DirectCast(.cmb掲載期間3.SelectedItem, cComboData).内部キー)
            End If
            If (k1 >= k2) OrElse (k2 >= k3) Then
                MsgBox("掲載期間の大小が正しく設定されていません。")
                Return False
            End If
        End With

        With クライアントForm
            If .chk消費税_インボイス番号出力.Checked Then
                ' Only the character count is checked. Any 13 characters pass, and 12 or 14 fail.
                If .txt消費税_インボイス番号.TextLength <> 13 Then
                    Call MsgBox("インボイス制度登録番号を13桁で入力してください。")
                    Return False
                End If
            End If
            ' When FCP linkage can be edited, its validation is handed to the user control, and a
            ' False result from RetrieveDetail blocks the save without a message here.
            If mFCP連携Editable Then
                If Not .ucFCP連携.RetrieveDetail() Then
                    Return False
                End If
            End If
        End With

        ' When the closing-day basis is checked, a selected item with non-empty text is required.
        If クライアントForm.chk賃金計算締め日基準.Checked Then
            If (クライアントForm.cmb賃金計算締日.SelectedItem Is Nothing) OrElse
                String.IsNullOrEmpty(クライアントForm.cmb賃金計算締日.SelectedItem.ToString) Then
                MsgBox("締め日が設定されていません。")
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Handles VisibleChanged, keeping the category list visible or hidden to match the form. It
    ''' returns early if the form reference was already cleared.
    ''' </summary>
    Private Sub クライアントForm_最小化(sender As Object, e As System.EventArgs)
        If クライアントForm Is Nothing Then
            Return
        End If
        If クライアントForm.Visible Then
            Call カテゴリ別共通リスト_通常表示()
        Else
            Call カテゴリ別共通リスト_非表示()
        End If
    End Sub

    ''' <summary>
    ''' Wires all of the form's remaining events. It also sets the starting state of the shared tab
    ''' page, which the tab handler relies on.
    ''' </summary>
    Private Sub AddHandler_Sub()

        AddHandler クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化
        AddHandler クライアントForm.myNum係数_暫定要介護.TextBox1.TextChanged, AddressOf クライアントForm_MyNum係数_暫定要介護TextChanged
        AddHandler クライアントForm.myNum係数_全要支援.TextBox1.TextChanged, AddressOf クライアントForm_MyNum係数_全要支援TextChanged
        AddHandler クライアントForm.txtNum週当たりの常勤勤務時間数.TextBox1.TextChanged, AddressOf クライアントForm_txtNum週当たりの常勤勤務時間数TextChanged

        AddHandler クライアントForm.chk保存確認.CheckedChanged, AddressOf クライアントForm_chk保存確認Click
        AddHandler クライアントForm.chk機能ボタンクリック時に一覧表示画面を表示.CheckedChanged, AddressOf クライアントForm_chk機能ボタンクリック時に一覧表示画面を表示Click
        AddHandler クライアントForm.num介護経過読込み件数.TextBox1.TextChanged, AddressOf クライアントForm_Num介護経過記録読込み件数TextChanged

        AddHandler クライアントForm.btnロゴ設定.Click, AddressOf クライアントForm_btnロゴ設定Click

        AddHandler クライアントForm.numA4よこ_左位置.TextBox1.TextChanged, AddressOf クライアントForm_Num印刷位置TextChanged
        AddHandler クライアントForm.numA4よこ_上位置.TextBox1.TextChanged, AddressOf クライアントForm_Num印刷位置TextChanged
        AddHandler クライアントForm.numA4たて_左位置.TextBox1.TextChanged, AddressOf クライアントForm_Num印刷位置TextChanged
        AddHandler クライアントForm.numA4たて_上位置.TextBox1.TextChanged, AddressOf クライアントForm_Num印刷位置TextChanged

        ' The medical symbol handlers are attached only under medical home-nursing authentication.
        ' The tooltip is attached only to the right-margin option.
        If m認証.Is医療訪問看護 Then
            AddHandler クライアントForm.rdo医療_様式四_記号_重.CheckedChanged, AddressOf クライアントForm_医療看護_訪問日記号CheckedChanged
            AddHandler クライアントForm.rdo医療_様式四_記号_右.CheckedChanged, AddressOf クライアントForm_医療看護_訪問日記号CheckedChanged
            AddHandler クライアントForm.rdo医療_様式四_記号_一.CheckedChanged, AddressOf クライアントForm_医療看護_訪問日記号CheckedChanged
            AddHandler クライアントForm.rdo医療_様式四_記号_右.MouseHover, AddressOf クライアントForm_医療看護_訪問日記号MouseOver
        End If

        With クライアントForm
            ' All twelve time-range radio buttons share one handler. The order of the array only
            ' affects the order in which AddHandler is called.
            Dim chlist() As RadioButton = {
                .RadioButton21,
                .RadioButton20,
                .RadioButton19,
                .RadioButton18,
                .RadioButton17,
                .RadioButton16,
                .RadioButton15,
                .RadioButton14,
                .RadioButton10,
                .RadioButton13,
                .RadioButton23,
                .RadioButton22}
            For Each ch As RadioButton In chlist
                AddHandler ch.CheckedChanged, AddressOf クライアントForm_時間区分_以上_未満Click
            Next
            AddHandler .rdbおやつ_午後のみ.CheckedChanged, AddressOf クライアントForm_食事関係_おやつ_Changed
            AddHandler .rdbおやつ_午前と午後.CheckedChanged, AddressOf クライアントForm_食事関係_おやつ_Changed
        End With

        '通所日付別タブ
        m通所日付別タブ_ページ = クライアントForm.TabPage21
        ' Index 6 tells the tab handler that TabPage21 is hosted by TabControl6. The handler
        ' removes the page from the control matching this index before re-adding it elsewhere.
        m通所日付別タブ_Index = 6

        AddHandler クライアントForm.TabControl1.SelectedIndexChanged, AddressOf クライアントForm_メインタブページ_Click

        AddHandler クライアントForm.btn支援経過_分類.Click, AddressOf btn経過記録_分類_Click
        AddHandler クライアントForm.btn支援経過_場所.Click, AddressOf btn経過記録_場所_Click
        AddHandler クライアントForm.btn支援経過_文例.Click, AddressOf btn経過記録_文例_Click
        AddHandler クライアントForm.btn入浴記録_入浴方法.Click, AddressOf btn入浴記録_入浴方法_Click
        AddHandler クライアントForm.btnその他水分摂取_内容.Click, AddressOf btnその他水分摂取_内容_Click
        AddHandler クライアントForm.btn排泄記録_排尿量.Click, AddressOf btn排泄記録_排尿量_Click
        AddHandler クライアントForm.btn排泄記録_排尿形態.Click, AddressOf btn排泄記録_排尿形態_Click
        AddHandler クライアントForm.btn排泄記録_排便量.Click, AddressOf btn排泄記録_排便量_Click
        AddHandler クライアントForm.btn排泄記録_排便形態.Click, AddressOf btn排泄記録_排便形態_Click
        AddHandler クライアントForm.btn排泄記録_排泄用具.Click, AddressOf btn排泄記録_排泄用具_Click

        AddHandler クライアントForm.dgv経過記録_文例.CellClick, AddressOf dgv経過記録_文例_CellClick
        AddHandler クライアントForm.dgv経過記録_場所.CellClick, AddressOf dgv経過記録_場所_CellClick
        AddHandler クライアントForm.dgv経過記録_分類.CellClick, AddressOf dgv経過記録_分類_CellClick
        AddHandler クライアントForm.dgv入浴記録_入浴方法.CellClick, AddressOf dgv入浴記録_入浴方法_CellClick
        AddHandler クライアントForm.dgvその他水分摂取_内容.CellClick, AddressOf dgvその他水分摂取_内容_CellClick

        AddHandler クライアントForm.btn排泄_アイコン.Click, AddressOf btn排泄_アイコン_Click
        AddHandler クライアントForm.排泄記録_排泄アイコンリスト.CellClick, AddressOf 排泄記録_排泄アイコンリスト_CellClick
        AddHandler クライアントForm.dgv排泄記録_排尿量.CellClick, AddressOf dgv排泄記録_排尿量_CellClick
        AddHandler クライアントForm.dgv排泄記録_排尿形態.CellClick, AddressOf dgv排泄記録_排尿形態_CellClick
        AddHandler クライアントForm.dgv排泄記録_排便量.CellClick, AddressOf dgv排泄記録_排便量_CellClick
        AddHandler クライアントForm.dgv排泄記録_排便形態.CellClick, AddressOf dgv排泄記録_排便形態_CellClick
        AddHandler クライアントForm.dgv排泄記録_排泄用具.CellClick, AddressOf dgv排泄記録_排泄用具_CellClick

        AddHandler クライアントForm.rdb消費税_端数処理_切り捨て.CheckedChanged, AddressOf クライアントForm_消費税_端数処理_Changed
        AddHandler クライアントForm.rdb消費税_端数処理_切り上げ.CheckedChanged, AddressOf クライアントForm_消費税_端数処理_Changed
        AddHandler クライアントForm.rdb消費税_端数処理_四捨五入.CheckedChanged, AddressOf クライアントForm_消費税_端数処理_Changed

        AddHandler クライアントForm.Link消費税外税計算単位.LinkClicked, AddressOf クライアントForm_Link消費税外税計算単位Clicked

        AddHandler クライアントForm.chkFCP連携利用.CheckedChanged, AddressOf クライアントForm_chkFCP連携利用_CheckedChanged
        AddHandler クライアントForm.ucFCP連携.Data2ScreenStart, AddressOf ucFCP連携_Data2ScreenStart
        AddHandler クライアントForm.ucFCP連携.Data2ScreenEnd, AddressOf ucFCP連携_Data2ScreenEnd
        ' Any list change inside the FCP control goes to the shared change handler Event_値変更.
        AddHandler クライアントForm.ucFCP連携.ListChanged, AddressOf Event_値変更

        AddHandler クライアントForm.chk標準アセスメント_表示モード制御.CheckedChanged, AddressOf クライアントForm_chk標準アセスメント_表示モード制御_CheckedChanged
        AddHandler クライアントForm.chk賃金計算締め日基準.CheckedChanged, AddressOf クライアントForm_chk賃金計算締め日基準_CheckedChanged

    End Sub

    ''' <summary>
    ''' Moves the single shared TabPage21 according to TabControl1's selection: index 6 puts it in
    ''' TabControl6, 7 in TabControl13, and 8 in TabControl7. Any other index leaves it where it is.
    ''' For example, with the stored index 6 and tab 8 selected, the page goes from TabControl6 to
    ''' TabControl7 and the training items are removed from TreeView1.
    ''' </summary>
    Private Sub クライアントForm_メインタブページ_Click(sender As Object, e As System.EventArgs)
#Disable Warning IDE0049 ' 単純な名前を使用する
        ' sender is converted implicitly, so the handler expects to be attached only to a
        ' TabControl, which here is TabControl1.
        Dim tab親 As System.Windows.Forms.TabControl = sender
#Enable Warning IDE0049 ' 単純な名前を使用する

        If 6 = tab親.SelectedIndex Then
            ' Returning when the page is already hosted by the selected tab avoids removing and
            ' re-adding it, and avoids inserting the training items a second time.
            If tab親.SelectedIndex = m通所日付別タブ_Index Then
                Return
            End If

            If 8 = m通所日付別タブ_Index Then

                クライアントForm.TabControl7.Controls.Remove(m通所日付別タブ_ページ)

            Else

                クライアントForm.TabControl13.Controls.Remove(m通所日付別タブ_ページ)
            End If

            ' The index is updated after the removal, because the removal step reads the old index
            ' to find the current host.
            m通所日付別タブ_Index = tab親.SelectedIndex

            クライアントForm.TabControl6.Controls.Add(m通所日付別タブ_ページ)

            ' Tabs 6 and 7 show the training items in TreeView1, and tab 8 removes them.
            Call s_insert通所日付別_機能訓練項目(クライアントForm.TreeView1)

        ElseIf 7 = tab親.SelectedIndex Then
            If tab親.SelectedIndex = m通所日付別タブ_Index Then
                Return
            End If

            If 8 = m通所日付別タブ_Index Then

                クライアントForm.TabControl7.Controls.Remove(m通所日付別タブ_ページ)

            Else

                クライアントForm.TabControl6.Controls.Remove(m通所日付別タブ_ページ)
            End If

            m通所日付別タブ_Index = tab親.SelectedIndex

            クライアントForm.TabControl13.Controls.Add(m通所日付別タブ_ページ)
            Call s_insert通所日付別_機能訓練項目(クライアントForm.TreeView1)

        ElseIf 8 = tab親.SelectedIndex Then
            If tab親.SelectedIndex = m通所日付別タブ_Index Then
                Return
            End If

            If 6 = m通所日付別タブ_Index Then

                クライアントForm.TabControl6.Controls.Remove(m通所日付別タブ_ページ)

            Else
                クライアントForm.TabControl13.Controls.Remove(m通所日付別タブ_ページ)
            End If

            m通所日付別タブ_Index = tab親.SelectedIndex
            クライアントForm.TabControl7.Controls.Add(m通所日付別タブ_ページ)

            Call s_remove通所日付別_機能訓練項目(クライアントForm.TreeView1)
        End If

    End Sub

    ''' <summary>
    ''' Shows the explanation for the right-margin option on hover, for 30000 ms (30 seconds). Any
    ''' other sender gets no tooltip.
    ''' </summary>
    Private Sub クライアントForm_医療看護_訪問日記号MouseOver(sender As Object, e As System.EventArgs)
        With クライアントForm
            '報告書作成時記録_挿入記号_説明
            Dim str As String = ""

            If sender.Equals(.rdo医療_様式四_記号_右) Then
                Dim rdo As System.Windows.Forms.RadioButton = sender
                If rdo.Equals(.rdo医療_様式四_記号_右) Then
                    str = "日付の右余白に記載できる記号は２つまでとなります（１つ目は日付を囲みます）" + vbCrLf +
                        "例）優先設定：△＞◎＞□＞▽" + vbCrLf +
                        "特別指示期間に1日2回訪問し、長時間訪問看護加算と複数名訪問看護加算" + vbCrLf +
                        "が算定される場合、記号は△◎□▽となりますが、▽は記載できません"
                End If
                Call .ToolTip1.Show(str, rdo, 30000)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reads the current Checked states rather than the sender, so the unchecking and checking
    ''' events of one click give the same result. Overlay disables all six priority combos, and
    ''' right-margin or one-line enables them. With none checked, nothing changes.
    ''' </summary>
    Private Sub クライアントForm_医療看護_訪問日記号CheckedChanged(sender As Object, e As System.EventArgs)
        With クライアントForm
            If .rdo医療_様式四_記号_重.Checked Then
                .cmb第一優先_医療_訪問日記号.Enabled = False
                .cmb第二優先_医療_訪問日記号.Enabled = False
                .cmb第三優先_医療_訪問日記号.Enabled = False
                .cmb第四優先_医療_訪問日記号.Enabled = False
                .cmb第五優先_医療_訪問日記号.Enabled = False
                .cmb第六優先_医療_訪問日記号.Enabled = False
            ElseIf .rdo医療_様式四_記号_右.Checked Then
                .cmb第一優先_医療_訪問日記号.Enabled = True
                .cmb第二優先_医療_訪問日記号.Enabled = True
                .cmb第三優先_医療_訪問日記号.Enabled = True
                .cmb第四優先_医療_訪問日記号.Enabled = True
                .cmb第五優先_医療_訪問日記号.Enabled = True
                .cmb第六優先_医療_訪問日記号.Enabled = True
            ElseIf .rdo医療_様式四_記号_一.Checked Then
                .cmb第一優先_医療_訪問日記号.Enabled = True
                .cmb第二優先_医療_訪問日記号.Enabled = True
                .cmb第三優先_医療_訪問日記号.Enabled = True
                .cmb第四優先_医療_訪問日記号.Enabled = True
                .cmb第五優先_医療_訪問日記号.Enabled = True
                .cmb第六優先_医療_訪問日記号.Enabled = True
            Else
            End If
        End With

    End Sub

    ''' <summary>
    ''' Clears all six priority selections. IsDataOK skips combos with no selection when it collects
    ''' symbols.
    ''' </summary>
    Private Sub m_Clear記号_医療()
        With クライアントForm
            .cmb第一優先_医療_訪問日記号.SelectedItem = Nothing
            .cmb第二優先_医療_訪問日記号.SelectedItem = Nothing
            .cmb第三優先_医療_訪問日記号.SelectedItem = Nothing
            .cmb第四優先_医療_訪問日記号.SelectedItem = Nothing
            .cmb第五優先_医療_訪問日記号.SelectedItem = Nothing
            .cmb第六優先_医療_訪問日記号.SelectedItem = Nothing
        End With
    End Sub

    ''' <summary>
    ''' The dialog is disposed by Using. The logo status label is refreshed only when the dialog
    ''' returns OK.
    ''' </summary>
    Private Sub クライアントForm_btnロゴ設定Click(sender As Object, e As EventArgs)
        Using dlg = New dlg日常業務_FAX連絡票_ロゴ設定
            If dlg.ShowDialog() = DialogResult.OK Then
                dlg日常業務_FAX連絡票_ロゴ設定.Set設定状況(クライアントForm.Label282)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' The print-offset, record-count and coefficient text handlers set IsUpdate on every
    ''' keystroke. Range checks are left to IsDataOK.
    ''' </summary>
    Private Sub クライアントForm_Num印刷位置TextChanged(sender As Object, e As EventArgs)
        IsUpdate = True
    End Sub

    Private Sub クライアントForm_Num介護経過記録読込み件数TextChanged(sender As Object, e As System.EventArgs)
        '965-2

        IsUpdate = True

    End Sub

    ''' <summary>
    ''' Both coefficient boxes refresh the coefficient display before setting IsUpdate.
    ''' </summary>
    Private Sub クライアントForm_MyNum係数_暫定要介護TextChanged(sender As Object, e As System.EventArgs)
        showMyNum係数()

        IsUpdate = True
    End Sub

    Private Sub クライアントForm_MyNum係数_全要支援TextChanged(sender As Object, e As System.EventArgs)
        showMyNum係数()

        IsUpdate = True
    End Sub

End Class
