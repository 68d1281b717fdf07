''' <summary>
''' Maintains the burden-reduction records (table T_利用者情報_負担額) of the user selected in the shared
''' common list: it lists that user's records, loads a clicked record into mData and onto the form,
''' and reshapes the form whenever the 制度 radio button changes. Startup (クライアントForm_Myプログラム開始)
''' clears the form, rebuilds the record list and the 被保険者番号 combo, and runs again after a save,
''' after a delete and when the selected user changes. mViewList holds the loaded rows in the same
''' order as the list rows. mIsInvokeData2Screen tells the 制度 handler whether it is redrawing stored
''' data or responding to a user click. IsDataOK checks 制度-specific ranges before saving, and a
''' successful save or delete starts a billing recalculation over the record's validity period.
''' </summary>
Public Class c利用者_負担画面 : Inherits c画面_基本

    ''' <summary>
    ''' Declared WithEvents, but the handlers are attached by hand in AddHandler_Sub; the field is
    ''' set to Nothing in クライアントForm_Nothing, so handlers that can fire late, such as
    ''' クライアントForm_最小化, check it first.
    ''' </summary>
    Private WithEvents クライアントForm As f利用者_負担額減額画面
    Public Const DB_TBL_NAME As String = "T_利用者情報_負担額"
    ''' <summary>
    ''' Filter template for InvokeMakeList and InvokeLoadData; {0} to {3} are filled from mKey1 to
    ''' mKey4, and any non-empty argument passed to those methods replaces the stored value for
    ''' later calls.
    ''' </summary>
    Dim mFindStr As String = "[FK_利用者] = '{0}'"
    Dim mKey1 As String = ""
    Dim mKey2 As String = ""
    Dim mKey3 As String = ""
    Dim mKey4 As String = ""
    ''' <summary>
    ''' Default ordering, newest validity period first; it is replaced whenever a caller passes a
    ''' non-empty orderStr.
    ''' </summary>
    Dim mOrderStr As String = "Order By [有効期間_開始] desc, [有効期間_終了] desc"

    Dim mData As cデータ_利用者_負担
    ''' <summary>
    ''' Cached records for the current user, indexed the same way as the rows of lst負担額減額, so a
    ''' ListIndex can be used directly as an index into this array.
    ''' </summary>
    Dim mViewList() As cデータ_利用者_負担

    ''' <summary>
    ''' True while stored data is being pushed to the screen; it stops クライアントForm_Click制度 from
    ''' clearing the checkboxes and marks the reload as not being a user edit.
    ''' </summary>
    Dim mIsInvokeData2Screen As Boolean
    ''' <summary>
    ''' Validity period as it was when the record was loaded; both dates go to the recalculation
    ''' together with the saved period, and a new record resets them to Nothing.
    ''' </summary>
    Dim Load時の開始日 As Date
    Dim Load時の終了日 As Date

    ''' <summary>
    ''' The steps run in a fixed order: the form must exist before its controls are hidden and its
    ''' handlers wired, and the base control list that mData is built from is created only after the
    ''' form is registered with Run.
    ''' </summary>
    Sub New()
        クライアントForm = New f利用者_負担額減額画面
        初期処理前_コントロール非表示()

        Me.AddHandler_Sub()

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim il As List(Of cItemData) = MyBase.CreateControlList()
        Me.mData = New cデータ_利用者_負担(il, DB_TBL_NAME)

    End Sub
    Overrides Sub クライアントForm_Myプログラム開始()

        Dim obj As FCLib.cComboData
        Dim listHoken() As FCLib.cComboData


        'コントロールクリア----------------------------------------------------
        MyBase.InvokeClearData()
        クライアントForm.lst負担額減額.ListIndex = -1
        ' Editing controls are enabled only when a user is selected in the shared list; with an
        ' empty key the screen stays read-only.
        InvokeEnabledControls(Me.mData.ItemList, Not ("" = mFirstCare_共通情報.Selected利用者Key))
        ' Lists the selected user's records ordered by end date and then start date, both
        ' descending, which also replaces the stored filter, key and order for later calls.
        InvokeMakeList("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key, "", "", "", "[有効期間_終了] Desc, [有効期間_開始] Desc")

        mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key

        ' Builds the 被保険者番号 combo: a blank first entry, then one entry per distinct number on the
        ' user's insurance cards, preselecting the one that matches the current mData.
        listHoken = makeCmb被保険者番号()
        With クライアントForm.cmb被保険者番号
            .Items.Clear()
            .Items.Add(New FCLib.cComboData("", ""))
            Dim i As Integer
            For Each obj In listHoken
                .Items.Add(obj)
                If obj.内部キー = mData.被保険者番号 Then
                    .SelectedItem = obj
                End If
            Next
        End With

        初期処理前_コントロール全表示(Nothing)
        クライアントForm.cmb保険者番号.Parent.Visible = False
        クライアントForm.cmb被保険者番号.Parent.Visible = False

        '2009/07/07 'クリア時の Enable 復元
        初期状態_コントロール全有効化(False, Nothing)


        クライアントForm.lst負担額減額.Parent.Enabled = (0 < クライアントForm.lst負担額減額.List.Count)

        ' Refreshes the user panel and the shared list, then hides the 2割負担 note and places it 20
        ' pixels below lbl給付方法 so that a later click on RadioButton3 can show it in place.
        bcShow利用者パネル(mFirstCare_共通情報.Selected利用者Key)
        Notifyカテゴリ別共通リスト_Refresh()
        クライアントForm.lbl制度3のコメント2割負担関連.Visible = False
        クライアントForm.lbl制度3のコメント2割負担関連.Top = (クライアントForm.lbl給付方法.Top + クライアントForm.lbl給付方法.Height) + 20
    End Sub


    ''' <summary>
    ''' Tells the base class that a new record may be created as a copy of the displayed one.
    ''' </summary>
    Overrides ReadOnly Property Is新規作成時の複写あり() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' After the base class prepares a new record, empty option fields get defaults: the rounding
    ''' radio is set, and outside 施設系 the reduction is calculated from the total cost.
    ''' </summary>
    Overrides Sub Click_新規ボタン(ByVal sender As Object, ByVal e As System.EventArgs)


        MyBase.Click_新規ボタン(sender, e)
        If mData.小数点以下の調整方法 = "" Then クライアントForm.RadioButton10.Checked = True
        If mData.軽減額の算定方法 = "" Then
            If FCLib.fc.Is施設系 Then
            Else
                クライアントForm.rb元になる金額_費用総額から.Checked = True
            End If
        End If

        ' If the new-record dialog closed without any action, the delete button is turned off,
        ' because there is no stored record to delete.
        If m新規作成ダイアログ_Closeステータス = FCLib.en.保存ボタン_ステータス.初期値_何もしていない Then
            SetForm削除ボタン(False)

        End If
        ' A new record has no earlier period, so the recalculation after saving receives empty
        ' previous dates.
        Load時の開始日 = Nothing
        Load時の終了日 = Nothing


    End Sub


    Overrides ReadOnly Property Is新規作成時のダイアログで複写を有効にする() As Boolean
        Get
            ' Copying is offered in the new-record dialog only when a list row is selected, since
            ' otherwise there is no record to copy.
            Return クライアントForm.lst負担額減額.ListIndex >= 0
        End Get
    End Property

    Overrides Sub 初期状態_コントロール全有効化(ByVal isEnable As Boolean, Optional ByVal i無視するコントロールリスト() As Control = Nothing)
        With クライアントForm
            MyBase.初期状態_コントロール全有効化(isEnable, Nothing)
        End With
    End Sub

    Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Overrides Function Getデータ_基本() As cデータ_基本
        Return Me.mData
    End Function
    Overrides Function Getフォーム_クライアント() As Form
        Return Me.クライアントForm
    End Function

    Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        With Me.mData

            ' Checks run in order and stop at the first failure, showing a message and usually
            ' moving focus to the field at fault.
            If .制度 = "" Then
                PropMsg.Show("6202", MsgBoxStyle.OkOnly, "制度")

                Return False
            End If
            If mAdo.isNullDate(.有効期間_開始) Then
                PropMsg.Show("6201", MsgBoxStyle.OkOnly, "有効期間(開始)")

                クライアントForm.date有効期間_開始.Focus()
                Return False
            End If
            If mAdo.isNullDate(.有効期間_終了) Then
                PropMsg.Show("6201", MsgBoxStyle.OkOnly, "有効期間(終了)")
                クライアントForm.date有効期間_終了.Focus()
                Return False
            End If
            ' Start and end must both be present before this comparison; a start later than the
            ' end is rejected.
            If .有効期間_開始 > .有効期間_終了 Then
                PropMsg.Show("7031", MsgBoxStyle.OkOnly, "")
                クライアントForm.date有効期間_終了.Focus()
                Return False
            End If
            ' Scans mData's public fields by reflection for names of the form 種類 + two digits +
            ' underscore, such as 種類01_x, and needs at least one of them to hold a true value;
            ' other field names are skipped.
            Dim isSelect As Boolean = False
            Dim f As System.Reflection.FieldInfo
            For Each f In mData.GetType.GetFields
                If "種類" <> Mid(f.Name, 1, 2) OrElse Not fc.s文字関係.Is全部数字(Mid(f.Name, 3, 2)) OrElse "_" <> Mid(f.Name, 5, 1) Then
                Else
                    If f.GetValue(mData) Then
                        isSelect = True
                        Exit For
                    End If
                End If
            Next
            If isSelect = False Then

                '「公費」「高額療養」「特定入所者」 のどれか一つは選択してください。
                PropMsg.Show("7041", MsgBoxStyle.OkOnly, "")
                クライアントForm.CheckBox1.Focus()
                Return False
            End If

            ' 制度 is tested by its first character; every code except one starting with "4" needs a
            ' ratio, which matches the ratio textbox being hidden for RadioButton4.
            If "4" <> Mid(mData.制度, 1, 1) AndAlso "" = mData.利用者負担割合_小数点付き Then
                PropMsg.Show("6201", MsgBoxStyle.OkOnly, クライアントForm.lbl給付方法.Text)


                クライアントForm.txt割合_小数点付き.Focus()
                Return False
            End If
            If mData.助成費の支給方法 = "" Then
                PropMsg.Show("6201", MsgBoxStyle.OkOnly, "助成費の支給方法")
                Return False
            End If

            If "1" = Mid(mData.制度, 1, 1) Then
                ' A 制度 starting with "1" needs a ratio from 0 to 10 inclusive; Val turns text it
                ' cannot read into 0, which then passes this test.
                If 0 <= Val(mData.利用者負担割合_小数点付き) AndAlso Val(mData.利用者負担割合_小数点付き) <= 10 Then

                Else
                    MsgBox("利用者負担割合は、0%～10%の範囲を指定して下さい")

                    クライアントForm.txt割合_小数点付き.Focus()
                    Return False
                End If
            End If


            If "3" = Mid(mData.制度, 1, 1) Then
                ' A 制度 starting with "3" needs a benefit rate above 90 and at most 100: 95 passes,
                ' while 90 is rejected.
                If 90 < Val(mData.利用者負担割合_小数点付き) AndAlso Val(mData.利用者負担割合_小数点付き) <= 100 Then

                Else
                    PropMsg.Show("7035", MsgBoxStyle.OkOnly, クライアントForm.lbl給付方法.Text)
                    クライアントForm.txt割合_小数点付き.Focus()
                    Return False
                End If
            End If

            If "2" = Mid(mData.制度, 1, 1) Then
                ' For a 制度 starting with "2" the ratio must be a whole number from 0 to 100, both
                ' meal and housing rates must lie in 0 to 100, and at least one of the three
                ' values must be non-zero.
                If 0 < InStr(mData.利用者負担割合_小数点付き, ".") Then
                    MsgBox(クライアントForm.lbl給付方法.Text + "は整数で入力してください。")

                    クライアントForm.txt割合_小数点付き.Focus()
                    Return False
                End If

                If 0 <= fc.ToInt(mData.利用者負担割合_小数点付き) AndAlso fc.ToInt(mData.利用者負担割合_小数点付き) <= 100 Then

                Else
                    MsgBox(クライアントForm.lbl給付方法.Text + "は0%～100%の範囲を指定してください。")
                    クライアントForm.txt割合_小数点付き.Focus()
                    Return False
                End If

                If 0 <= mData.社福_食費のみ_軽減率 AndAlso 100 >= mData.社福_食費のみ_軽減率 Then
                Else
                    MsgBox(クライアントForm.Label7.Text + "は0～100の範囲を指定してください。")
                    クライアントForm.num社福_食費のみ_軽減率.Focus()
                    Return False
                End If

                If 0 <= mData.社福_居住費のみ_軽減率 AndAlso 100 >= mData.社福_居住費のみ_軽減率 Then
                Else
                    MsgBox(クライアントForm.Label6.Text + "は0～100の範囲を指定してください。")
                    クライアントForm.num社福_居住費のみ_軽減率.Focus()
                    Return False
                End If

                If fc.ToInt(mData.利用者負担割合_小数点付き) = 0 AndAlso mData.社福_食費のみ_軽減率 = 0 AndAlso mData.社福_居住費のみ_軽減率 = 0 Then
                    MsgBox(クライアントForm.lbl給付方法.Text + "・" + クライアントForm.Label7.Text + "・" + クライアントForm.Label6.Text + " のいずれかを設定してください。")
                    クライアントForm.txt割合_小数点付き.Focus()
                    Return False
                End If
            End If

        End With

        ' This check only warns; the record is still accepted.
        If "3" = Mid(mData.制度, 1, 1) Then
            If mData.公費本人負担額も軽減対象とする Then
                MsgBox("生保単独ご利用者様で公費本人負担額も軽減対象となる場合は、" & vbCr & "ヘルプデスクにお問い合わせ下さい。")
            End If
        End If

        Return True
    End Function

    Private Sub クライアントForm_最小化(ByVal sender As Object, ByVal e As System.EventArgs)
        If クライアントForm Is Nothing Then
            Exit Sub
        ElseIf クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub
    ''' <summary>
    ''' Fires before a list row changes. mIs画面切替え直前 is true while the base handler runs, so a save
    ''' it triggers does not restart the screen halfway through the switch.
    ''' </summary>
    Private Sub クライアントForm_My負担額減額リストClicking(ByVal sender As MyButton, ByRef isCancel As Boolean, ByRef obj As FCLib.cComboData)

        With クライアントForm
            mIs画面切替え直前 = True
            MyBase.カテゴリ別共通リスト_Clicking(isCancel)
            mIs画面切替え直前 = False
            ' When nothing was saved, mData is copied against the cached row and that row's text
            ' is rebuilt from mData, so the list shows the stored values again.
            If mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.初期値_何もしていない Then
                If .lst負担額減額.ListIndex >= 0 Then
                    cデータ_基本.CopyTo(Me.mData, mViewList(.lst負担額減額.ListIndex))
                    .lst負担額減額.List(.lst負担額減額.ListIndex) = editLine(Me.mData)
                End If
            End If
            .lst負担額減額.Refresh()
        End With

    End Sub

    Private Sub クライアントForm_My負担額減額リストClick(ByVal Index As Integer, ByRef obj As FCLib.cComboData)
        With クライアントForm
            ' The key comes from the row built by editLine, which stores 更新キー, so exactly the
            ' clicked record is reloaded.
            InvokeLoadData("[更新キー] = '{0}'", obj.内部キー)
            Me.mIsInvokeData2Screen = True
            InvokeData2Screen()
            MyBase.初期状態_コントロール全有効化(True, Nothing)
        End With


    End Sub
    Overrides Sub 新規作成のデータ複写後の処理()
        With クライアントForm
            ' After a copy, no row is selected, so the copied data counts as a new entry and is
            ' not tied to the row it came from.
            .lst負担額減額.ListIndex = -1
        End With
    End Sub

    Private Sub クライアントForm_Click制度(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim chk As System.Windows.Forms.CheckBox
        Dim isCk As Boolean
        ' Runs both on a user's click and from InvokeData2Screen, where e is Nothing; every 制度
        ' radio button first makes the 25 service checkboxes enabled again before its own branch
        ' limits them.
        Dim rbSender As System.Windows.Forms.RadioButton = CType(sender, System.Windows.Forms.RadioButton)
        With クライアントForm
            ' The 2割負担 note shows only for RadioButton3, and the ratio label, unit and textbox are
            ' hidden only for RadioButton4.
            .lbl制度3のコメント2割負担関連.Visible = CType(sender, System.Windows.Forms.RadioButton).Equals(.RadioButton3)
            .lbl給付方法.Visible = Not CType(sender, System.Windows.Forms.RadioButton).Equals(.RadioButton4)
            .lbl単位.Visible = Not CType(sender, System.Windows.Forms.RadioButton).Equals(.RadioButton4)
            .txt割合_小数点付き.Visible = Not CType(sender, System.Windows.Forms.RadioButton).Equals(.RadioButton4)



            Dim ctlFuriate(24) As System.Windows.Forms.CheckBox
            ctlFuriate(0) = .CheckBox1
            ctlFuriate(1) = .CheckBox2
            ctlFuriate(2) = .CheckBox3
            ctlFuriate(3) = .CheckBox4
            ctlFuriate(4) = .CheckBox5
            ctlFuriate(5) = .CheckBox6
            ctlFuriate(6) = .CheckBox7
            ctlFuriate(7) = .CheckBox8
            ctlFuriate(8) = .CheckBox9
            ctlFuriate(9) = .CheckBox10
            ctlFuriate(10) = .CheckBox11
            ctlFuriate(11) = .CheckBox12
            ctlFuriate(12) = .CheckBox13
            ctlFuriate(13) = .CheckBox14
            ctlFuriate(14) = .CheckBox15
            ctlFuriate(15) = .CheckBox16
            ctlFuriate(16) = .CheckBox17
            ctlFuriate(17) = .CheckBox18
            ctlFuriate(18) = .CheckBox19
            ctlFuriate(19) = .CheckBox20
            ctlFuriate(20) = .CheckBox21
            ctlFuriate(21) = .CheckBox22
            ctlFuriate(22) = .CheckBox23
            ctlFuriate(23) = .CheckBox24
            ctlFuriate(24) = .CheckBox25
            For Each chk In ctlFuriate
                chk.Enabled = True
                ' On a user click that leaves the sender unchecked, the checkboxes are cleared and
                ' the handler stops before any 制度-specific layout is applied.
                If mIsInvokeData2Screen = False AndAlso Not rbSender.Checked Then
                    chk.Checked = False  '画面クリア
                End If
            Next
            If mIsInvokeData2Screen = False AndAlso Not rbSender.Checked Then
                Exit Sub
            End If

            'chk利用者負担額の保険請求額への充当  との兼ね合い 表示制御
            isCk = CBool(IIf(.RadioButton5.Checked, True, IIf(.RadioButton6.Checked, True, IIf(.RadioButton7.Checked, True, False))))

            ' Meal and housing rates and the remarks fields are hidden here and shown again only
            ' by the RadioButton2 branch.
            .num社福_食費のみ_軽減率.Parent.Visible = False
            .lbl備考.Visible = False
            .txt備考.Visible = False

            ' In the RadioButton1 branch every service checkbox is cleared and disabled, and then
            ' CheckBox1 alone is checked, which satisfies the 種類 rule in IsDataOK.
            If sender.Equals(.RadioButton1) Then
                .lbl給付方法.Text = "利用者負担割合"
                .lbl単位.Text = "%"
                For Each chk In ctlFuriate
                    chk.Checked = False
                    chk.Enabled = False
                Next
                .CheckBox1.Checked = True

                .RadioButton7.Visible = False
                .RadioButton7.Checked = False
                .GroupBox7.Visible = False

                ' When none of RadioButton5, 6 or 7 is checked, RadioButton6 becomes the default
                ' payment method; the same default is applied for RadioButton2 and RadioButton4.
                If isCk = True Then
                Else
                    .RadioButton6.Checked = True
                End If
                .chk公費本人負担額も軽減.Visible = False

            ElseIf sender.Equals(.RadioButton2) Then
                .lbl給付方法.Text = "軽減率"
                .lbl単位.Text = "%"

                .RadioButton7.Visible = False
                .RadioButton7.Checked = False
                .GroupBox7.Visible = False

                .num社福_食費のみ_軽減率.Parent.Visible = True
                .lbl備考.Visible = True
                .txt備考.Visible = True

                If isCk = True Then
                Else
                    .RadioButton6.Checked = True
                End If

                ' Only checkboxes whose text names one of the listed services stay enabled: a box
                ' labelled with 通所介護 is kept, and any other box is cleared and disabled.
                For Each chk In ctlFuriate
                    If (0 < InStr(chk.Text, "訪問介護")) _
                        OrElse (0 < InStr(chk.Text, "通所介護")) _
                        OrElse (0 < InStr(chk.Text, "小規模多機能")) _
                        OrElse (0 < InStr(chk.Text, "短期入所生活")) _
                        OrElse (0 < InStr(chk.Text, "定期巡回")) _
                        OrElse (0 < InStr(chk.Text, "複合")) Then
                    Else
                        chk.Checked = False
                        chk.Enabled = False
                    End If
                Next

            ElseIf sender.Equals(.RadioButton3) Then
                .lbl給付方法.Text = "保険給付率"
                .lbl単位.Text = "%"
                ' Only this 制度 shows RadioButton7 and its group; every other branch hides it and
                ' unchecks it.
                .RadioButton7.Visible = True
                .GroupBox7.Visible = True
                .chk公費本人負担額も軽減.Visible = True


            ElseIf sender.Equals(.RadioButton9) Then

                .lbl給付方法.Text = "利用者負担割合"
                .lbl単位.Text = "%"

                .RadioButton7.Visible = False
                .RadioButton7.Checked = False
                .GroupBox7.Visible = False

            ElseIf sender.Equals(.RadioButton4) Then

                .RadioButton7.Visible = False
                .RadioButton7.Checked = False
                .GroupBox7.Visible = False

                If isCk = True Then
                Else
                    .RadioButton6.Checked = True
                End If

                ' The certification dialog opens only on a real click; a redraw from
                ' InvokeData2Screen passes Nothing for e and skips it, so stored amounts are not
                ' prompted for again.
                If e IsNot Nothing Then
                    Dim dlgForm As New dlg特定入所者減額認定
                    With dlgForm

                        ' The current meal amount is handed to the dialog as its starting value.
                        .食費 = fc.ToInt(クライアントForm.ComboBox2.Text, False)

                        If .ShowDialog(クライアントForm) = Windows.Forms.DialogResult.OK Then

                            ' A stage above 0 copies the dialog's amounts into the five combos;
                            ' the checkboxes whose text contains 短期入所 or 老人 are checked, the
                            ' others unchecked, and all of them are disabled.
                            If 0 < .第n段階 Then
                                クライアントForm.ComboBox2.Text = CStr(.食費)
                                クライアントForm.ComboBox6.Text = CStr(.個室)
                                クライアントForm.ComboBox5.Text = CStr(.多床室)
                                クライアントForm.ComboBox3.Text = CStr(.ユニット型個室)
                                クライアントForm.ComboBox4.Text = CStr(.ユニット型準個室)
                                For Each chk In ctlFuriate
                                    If (0 < InStr(chk.Text, "短期入所")) OrElse (0 < InStr(chk.Text, "老人")) Then
                                        chk.Checked = True
                                        chk.Enabled = False
                                    Else
                                        chk.Checked = False
                                        chk.Enabled = False
                                    End If
                                Next

                            End If
                        End If
                    End With
                End If
            End If

            クライアントForm_助成費の支給方法Click(sender, e)
            ' A redraw changes controls in code, so the update flag is cleared to stop those
            ' changes from counting as user edits.
            If Me.mIsInvokeData2Screen Then
                Me.IsUpdate = False
            End If

        End With

    End Sub


    Private Sub AddHandler_Sub()
        ' VisibleChanged shows or hides the shared common list together with this form.
        AddHandler クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化

        ' Only five 制度 radio buttons are wired to クライアントForm_Click制度; InvokeData2Screen calls it
        ' for these same five.
        AddHandler クライアントForm.RadioButton1.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton2.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton3.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton4.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton9.Click, AddressOf クライアントForm_Click制度

        ' Clicking fires before the row changes and Click fires after it, which lets a pending
        ' edit be handled before the new record loads.
        AddHandler クライアントForm.lst負担額減額._MyListClicking, AddressOf クライアントForm_My負担額減額リストClicking
        AddHandler クライアントForm.lst負担額減額._MyListClick, AddressOf クライアントForm_My負担額減額リストClick

        ' A change to the start date can fill in an empty end date.
        AddHandler クライアントForm.date有効期間_開始._MyTextChanged, AddressOf クライアントForm_有効期間開始Changed

        ' CheckedChanged fires for both the button that turns on and the one that turns off, so
        ' the visibility handler runs twice per change and sees the final state at the end.
        AddHandler クライアントForm.RadioButton5.CheckedChanged, AddressOf クライアントForm_助成費の支給方法Click
        AddHandler クライアントForm.RadioButton6.CheckedChanged, AddressOf クライアントForm_助成費の支給方法Click
        AddHandler クライアントForm.RadioButton7.CheckedChanged, AddressOf クライアントForm_助成費の支給方法Click


        AddHandler クライアントForm.rb元になる金額_費用総額から.CheckedChanged, AddressOf クライアントForm_rb元になる金額_CheckedChanged
        AddHandler クライアントForm.rb元になる金額_利用者負担額から.CheckedChanged, AddressOf クライアントForm_rb元になる金額_CheckedChanged

    End Sub

    Overrides Sub bcInitCombo(ByVal combo As System.Windows.Forms.ComboBox)
        ' Only combos whose Tag text starts with 保険者 are filled; combos without a Tag are left
        ' untouched.
        If combo Is Nothing OrElse combo.Tag Is Nothing Then Exit Sub
        Dim parent As String = CStr(combo.Tag)
        Dim myDat() As String
        Dim i As Integer
        myDat = Nothing
        Dim data As cデータ_保険者
        With combo '既存データの破棄  参照保持項目の未破棄不具合(拡張項目リストの初期化不具合含む)
            If Mid(parent, 1, 3) = "保険者" Then
                .Items.Clear()

                .Items.Add(New FCLib.cComboData("", ""))
                ' Adds a blank entry and then each valid insurer from the cache, shown as number
                ' and name and keyed by the number.
                For Each data In mCashManager.mHokensyaJoho
                    If Not data Is Nothing AndAlso data.IsYuko Then
                        .Items.Add(New FCLib.cComboData(data.保険者番号 & " " & data.保険者名, data.保険者番号))
                    End If
                Next
            End If

        End With

    End Sub


    Private Function makeCmb被保険者番号() As FCLib.cComboData()
        ' Fixed buffer of 101 slots; iCmbIndex is the last filled slot, -1 meaning none.
        Dim list(0 To 100) As FCLib.cComboData
        Dim iCmbIndex As Integer = -1
        Dim data As cCashHokensyo
        Dim sHihoNo As String
        Dim user As cCashRiyosya

        Dim exist As Integer

        ' A user with an empty PK_Key yields an empty array at once.
        user = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)

        If "" = user.PK_Key Then
            ReDim list(-1)
            Return list
        Else
            For Each data In user.hokensyoData
                If Nothing Is data Then
                Else
                    sHihoNo = data.HihoNo
                    exist = 0
                    ' Linear search for a duplicate: on a match the loop exits with exist at most
                    ' iCmbIndex; otherwise exist ends at iCmbIndex + 1, for example 2 when two
                    ' numbers are stored, which is exactly the next free slot.
                    For exist = 0 To iCmbIndex
                        If list(exist).内部キー = sHihoNo Then
                            Exit For
                        End If
                    Next
                    If iCmbIndex < exist Then
                        iCmbIndex += 1
                        list(exist) = New FCLib.cComboData(sHihoNo, sHihoNo)
                    End If

                End If
            Next
        End If
        ' Trims the array to the filled slots; with no cards iCmbIndex is -1 and the result is
        ' empty.
        ReDim Preserve list(0 To iCmbIndex)
        Return list
    End Function

    Private Sub addCombo保険者(ByVal combo As ComboBox, ByVal iHokensyaNo As String)
        Dim data As FCLib.cComboData
        Dim isExist As Boolean
        Dim listHokensyo As cデータ_保険者
        ' An empty insurer number adds nothing.
        If iHokensyaNo = "" Then Exit Sub

        isExist = False
        For Each data In combo.Items
            If data.内部キー = iHokensyaNo Then
                isExist = True
                Exit For
            End If
        Next
        If Not isExist Then
            listHokensyo = mCashManager.Get保険者情報(iHokensyaNo)
            ' Adds the insurer only if its number is not already a key, showing the number and at
            ' most the first 10 characters of the name.
            combo.Items.Add(New FCLib.cComboData(iHokensyaNo & " " & Mid(listHokensyo.保険者名, 1, 10), iHokensyaNo))
        End If

    End Sub

    Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", _
                     Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", _
                     Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", _
                     Optional ByVal orderStr As String = "")


        ' Non-empty arguments replace the stored filter, keys and order; empty ones keep the
        ' earlier values, so a later call with no arguments repeats the last search.
        If findStr <> "" Then mFindStr = findStr
        If key1 <> "" Then mKey1 = key1
        If key2 <> "" Then mKey2 = key2
        If key3 <> "" Then mKey3 = key3
        If key4 <> "" Then mKey4 = key4
        If orderStr <> "" Then mOrderStr = orderStr

        Dim tableName As String = ""
        Dim selectName As String = ""
        Dim orderName As String = ""
        Dim groupName As String = ""

        tableName = ""
        orderName = ""
        selectName = ""
        groupName = ""


        ' The filter is the stored template formatted with the stored keys; the result replaces
        ' mViewList, and the list control is rebuilt from it immediately to keep indexes aligned.
        mViewList = cデータ_基本.MakeList(Of cデータ_利用者_負担)(Me.mData.SQL_TblName, _
                            String.Format(mFindStr, mKey1, mKey2, mKey3, mKey4), orderStr, groupName, Nothing)
        List2MySelectList()

    End Sub


    Private Function editLine(ByVal data As cデータ_利用者_負担) As FCLib.cComboData
        Dim i As Integer
        Dim str As String = ""
        Dim line As FCLib.cComboData
        Dim 幅 As Integer = 240
        Dim 幅2 As Integer = 352
        Dim 幅5 As Integer = 720
        Dim displayStr As String = ""
        Dim displayStr2 As String = ""
        Dim displayStr3 As String = ""
        Dim displayStr4 As String = ""
        Dim uk As String
        Dim keyStr As String
        With data
            ' Builds a four-column row: the period in 和暦, the ratio with a % sign padded to 10
            ' half-width characters, 制度 and the payment method, at the widths given above; 更新キー
            ' becomes the row's key for reloading.
            displayStr = "   " & fc.d日付関係.和暦YMD(.有効期間_開始) & " ～ " & fc.d日付関係.和暦YMD(.有効期間_終了)
            displayStr2 = fc.s文字関係.To文字列_半角文字数桁固定(.利用者負担割合_小数点付き & " %", 10)
            displayStr3 = .制度
            displayStr4 = .助成費の支給方法
            keyStr = .更新キー
        End With
        line = New FCLib.cComboData(displayStr, displayStr2, 幅, displayStr3, 幅2, displayStr4, 幅5, keyStr)

        Return line
    End Function

    Private Sub List2MySelectList()
        Dim str As String = ""
        Dim i As Integer
        Dim listNo As Integer
        With クライアントForm.lst負担額減額
            ' Clears and refills the list in mViewList order, so row i always shows mViewList(i).
            .ListClear()

            For i = 0 To mViewList.Length - 1
                .ListAdd(editLine(mViewList(i)))
            Next
            .Refresh()
        End With
    End Sub


    Sub InvokeLoadData(Optional ByVal findStr As String = "", _
                       Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", _
                       Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", _
                       Optional ByVal orderStr As String = "")


        If findStr <> "" Then mFindStr = findStr
        If key1 <> "" Then mKey1 = key1
        If key2 <> "" Then mKey2 = key2
        If key3 <> "" Then mKey3 = key3
        If key4 <> "" Then mKey4 = key4
        If orderStr <> "" Then mOrderStr = orderStr

        ' Formats with the arguments passed in rather than the stored keys, so callers must supply
        ' the key each time.
        mData.LoadData("", String.Format(mFindStr, key1, key2, key3, key4), "")

        ' Remembers the period as loaded, for the recalculation after a later save or delete.
        Load時の開始日 = mData.有効期間_開始
        Load時の終了日 = mData.有効期間_終了

    End Sub
    Overrides Function InvokeClearData() As Boolean
        MyBase.InvokeClearData()
        ' The base clear also resets the user key, so it is restored here to keep any new record
        ' tied to the selected user.
        mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key

        With クライアントForm
            .lst負担額減額.ListIndex = -1
            .lst負担額減額.Refresh()
        End With
        Return True
    End Function

    Overrides Sub InvokeData2Screen()
        Dim strHokenID As String
        Dim hData As cCashHokensyo
        Dim rData As cCashRiyosya
        With クライアントForm

            ' A record without an insurer number takes the insurer and 被保険者番号 from the user's card
            ' found with a far-future cutoff date before the base class fills the controls.
            If "" = Me.mData.保険者番号 Then

                rData = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)

                hData = rData.GetHokensyoInf(#12/31/2099#, False, "")

                Me.mData.保険者番号 = hData.HokensyaNo
                Me.mData.被保険者番号 = hData.HihoNo
            End If

            MyBase.InvokeData2Screen()
            ' With the flag set, the handler call below only reshapes the layout for the stored 制度
            ' and does not clear the checkboxes the base class just filled.
            mIsInvokeData2Screen = True
            If .RadioButton1.Checked Then
                クライアントForm_Click制度(.RadioButton1, Nothing)
            ElseIf .RadioButton2.Checked Then
                クライアントForm_Click制度(.RadioButton2, Nothing)
            ElseIf .RadioButton3.Checked Then
                クライアントForm_Click制度(.RadioButton3, Nothing)
            ElseIf .RadioButton4.Checked Then
                クライアントForm_Click制度(.RadioButton4, Nothing)
            ElseIf .RadioButton9.Checked Then
                クライアントForm_Click制度(.RadioButton9, Nothing)
            End If

            ' Reset so that later real clicks behave as user actions again.
            mIsInvokeData2Screen = False


        End With
    End Sub

    Overrides Sub bcShow利用者パネル(ByVal PK_Key As String)
        Dim user As cCashRiyosya = mCashManager.Get利用者情報(PK_Key)

        With クライアントForm
            ' Date.MinValue is passed as the reference date for the panel details.
            Call m利用者パネル情報.Set利用者パネル情報(.My利用者パネル1, user, Date.MinValue)
        End With
    End Sub

    Overrides Sub bc保存成功()
        With Me.mData
            ' After a save made while switching rows or users, the restart is skipped because the
            ' switch itself reloads the screen.
            If Not mIs画面切替え直前 Then
                クライアントForm_Myプログラム開始()
            End If

        End With
    End Sub
    Overrides Function bc保存時に二重登録の可否確認() As Boolean
        Return True
    End Function

    Overrides Function InvokeScreen2Data() As Boolean

        If MyBase.InvokeScreen2Data = False Then Return False

        '整合性チェック　OK--
        Return True

    End Function
    Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean

        ' The function's own name holds the base result, which is returned whether or not the
        ' recalculation runs.
        InvokeSaveData = MyBase.InvokeSaveData(isNew)

        If InvokeSaveData Then

            ' When is請求計算実行inDebug is set, the recalculation is skipped.
            If c請求_ReCalculator.is請求計算実行inDebug Then Return InvokeSaveData
            extractCalc請求再計算_被保証関連()

        End If
    End Function

    Overrides Function InvokeDeleteData() As Boolean
        InvokeDeleteData = MyBase.InvokeDeleteData()
        If InvokeDeleteData Then
            ' Delete follows the same path as save: the base delete, then the recalculation unless
            ' is請求計算実行inDebug is set, and in both cases the screen restarts so the list no longer
            ' shows the deleted row.
            If c請求_ReCalculator.is請求計算実行inDebug Then
                クライアントForm_Myプログラム開始()
                Return InvokeDeleteData
            End If
            extractCalc請求再計算_被保証関連()
            クライアントForm_Myプログラム開始()
        End If
    End Function
    Private Sub extractCalc請求再計算_被保証関連()
        ' Passes the user and both the current period and the period as loaded, so the
        ' recalculation gets the dates before and after the edit.
        c請求_ReCalculator.calc請求再計算_被保証関連(Me.mData.FK_利用者, Me.mData.有効期間_開始, Me.mData.有効期間_終了, Me.Load時の開始日, Me.Load時の終了日)
    End Sub




    Overrides Sub bcカテゴリ別共通リスト_Refresh()
        ' The base refresh is followed by a notification to the shared list.
        MyBase.bcカテゴリ別共通リスト_Refresh()
        Notifyカテゴリ別共通リスト_Refresh()

    End Sub


    Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        ' Same guard as in the row-clicking handler: while the base class handles a pending edit,
        ' bc保存成功 does not restart the screen.
        mIs画面切替え直前 = True
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        mIs画面切替え直前 = False

    End Sub
    ''' <summary>
    ''' True only during a base Clicking call; bc保存成功 reads it.
    ''' </summary>
    Private mIs画面切替え直前 As Boolean = False

    ''' <summary>
    ''' Last user key handled, so that clicking the same user again does not reset the form.
    ''' </summary>
    Dim mOld_PK_Riyosya As String = ""
    Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Riyosya As String)

        ' An empty key is ignored, leaving the current screen as it is.
        If PK_Riyosya = "" Then
            Return
        End If

        If mOld_PK_Riyosya = PK_Riyosya Then
        Else

            mOld_PK_Riyosya = PK_Riyosya
            クライアントForm_Myプログラム開始()
        End If



    End Sub

    Private Sub クライアントForm_有効期間開始Changed(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Acts only when the end date is still empty, so an end date already entered is never
        ' overwritten.
        If mAdo.isNullDate(クライアントForm.date有効期間_終了._My日付) = False Then Return

        Dim iMonth As Integer = 0
        Dim dt有効期間_終了 As Date = Nothing

        ' With Shift held, the end date defaults to the 30th of month 6: a start in months 1 to 6
        ' uses the same year, and a later start, for example month 8, uses the following year.
        If My.Computer.Keyboard.ShiftKeyDown Then
            iMonth = fc.d日付関係.西暦M_Int(クライアントForm.date有効期間_開始._My日付)

            If 1 <= iMonth AndAlso iMonth <= 6 Then
                dt有効期間_終了 = DateSerial(fc.d日付関係.西暦Y_Int(クライアントForm.date有効期間_開始._My日付), 6, 30)
            Else

                dt有効期間_終了 = DateSerial(fc.d日付関係.西暦Y_Int(クライアントForm.date有効期間_開始._My日付) + 1, 6, 30)
            End If

            ' When no payment method is chosen yet, RadioButton6 is selected as part of the Shift
            ' shortcut.
            If クライアントForm.RadioButton5.Checked Then
            ElseIf クライアントForm.RadioButton6.Checked Then
            ElseIf クライアントForm.RadioButton7.Checked Then
            Else
                '助成費の支給方法
                クライアントForm.RadioButton6.Checked = True

            End If
        End If
        ' Without Shift the date stays Nothing, so nothing is written.
        If mAdo.isNullDate(dt有効期間_終了) Then
        Else
            クライアントForm.date有効期間_終了._My日付 = dt有効期間_終了
            クライアントForm.date有効期間_終了.Refresh()

        End If


    End Sub

    Private Sub クライアントForm_助成費の支給方法Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' GroupBox5 and GroupBox7 show only when RadioButton1 or RadioButton3 is checked together
        ' with RadioButton6; any other combination hides both.
        Dim isVisible As Boolean
        isVisible = CType(IIf(クライアントForm.RadioButton1.Checked OrElse クライアントForm.RadioButton3.Checked, _
                              CType(IIf(クライアントForm.RadioButton6.Checked, True, False), Boolean), False), Boolean)
        クライアントForm.GroupBox5.Visible = isVisible

        クライアントForm.GroupBox7.Visible = isVisible

        ' The benefit-rate note shows at a fixed top of 80 only for RadioButton7 together with
        ' RadioButton3.
        If クライアントForm.RadioButton7.Checked AndAlso クライアントForm.RadioButton3.Checked Then

            クライアントForm.lbl給付率注意書き.Top = 80
            クライアントForm.lbl給付率注意書き.Visible = True
        Else
            クライアントForm.lbl給付率注意書き.Visible = False

        End If
    End Sub

    Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        ' Tells the base class to show the user-information list beside this screen.
        Return en.XXリスト表示.利用者情報リスト
    End Function
    Private Sub クライアントForm_rb元になる金額_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Calculating from the total cost turns off and clears the option that also reduces the
        ' public-expense amount paid by the user; calculating from the user's burden turns it back
        ' on but leaves it unchecked.
        If sender.Equals(クライアントForm.rb元になる金額_費用総額から) Then
            クライアントForm.chk公費本人負担額も軽減.Enabled = False
            クライアントForm.chk公費本人負担額も軽減.Checked = False
        ElseIf sender.Equals(クライアントForm.rb元になる金額_利用者負担額から) Then
            クライアントForm.chk公費本人負担額も軽減.Enabled = True
        End If

    End Sub

End Class
