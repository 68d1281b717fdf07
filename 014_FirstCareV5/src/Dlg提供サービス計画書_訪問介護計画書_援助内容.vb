' A modal dialog for editing one assistance entry of a home-care visit plan. The caller assigns
' the サービス区分 and サービス内容 objects, and OnLoad copies their fields into the controls. btnOk writes
' the fields back only after IsDataOK passes. Weekday toggle buttons are kept in step with the
' "・"-joined text in txt派遣曜日. The start and end times are turned into a minute total that
' validation checks. The change-tracking handlers are attached only after Fill runs, so the
' initial values loaded by Fill do not set mIs値変更.
Imports System.Text.RegularExpressions

Public Class Dlg提供サービス計画書_訪問介護計画書_援助内容
    ''' <summary>
    ''' The caller must set this and サービス内容 before showing the dialog, because Fill reads both of
    ''' them directly on load. Retrieve writes the edited values back into these same objects.
    ''' </summary>
    Public Property サービス区分 As cデータ_訪問介護計画書_援助内容01_サービス区分
    Public Property サービス内容 As cデータ_訪問介護計画書_援助内容02_サービス内容
    ''' <summary>
    ''' If this name, with any leading "Bound_" removed, equals a tagged control's DB item name,
    ''' that control becomes the active control when the dialog opens.
    ''' </summary>
    Public Property SelectedPropertyName As String

    Const ContextTextToolTip As String = "・複数行入力可" & vbNewLine &
        "・右クリックで「履歴」「文例」等表示"

    ''' <summary>
    ''' The order matters. The histories are loaded first so Fill can show saved values in the
    ''' history combos. InitializeContorls runs last so the values Fill sets do not raise the change
    ''' handlers.
    ''' </summary>
    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)

        Load履歴()

        Fill()

        InitializeContorls()
    End Sub

    Protected Overrides Sub OnShown(e As EventArgs)
        MyBase.OnShown(e)

        ' Puts the caret at the end of the active text control, for example the one chosen through
        ' SelectedPropertyName, instead of leaving its whole text selected.
        Dim txt As TextBoxBase = TryCast(Me.ActiveControl, TextBoxBase)
        If txt IsNot Nothing Then
            txt.Select(txt.TextLength, 0)
        End If
    End Sub

    ''' <summary>
    ''' Holds the service time in minutes, as computed by Event_時間変更. It is 0 while either time is
    ''' incomplete and negative when the end is earlier than the start. IsDataOK reads it.
    ''' </summary>
    Private mサービス提供時間 As Integer = 0 '分で設定
    ''' <summary>
    ''' Set to True by any tracked control's change event once the handlers are wired. Nothing in
    ''' this class resets it.
    ''' </summary>
    Public mIs値変更 As Boolean = False

    Private Sub Event_値変更(sender As Object, e As EventArgs)
        mIs値変更 = True
    End Sub

    Private Sub InitializeContorls()
        ' Maps each group box to the table name used for its context menu. Every group except
        ' サービス内容 uses the サービス区分 table.
        Dim cntrls As New Dictionary(Of Control, String)
        cntrls.Add(Me.grpサービス区分, TBL_T_KEIKAKUSYO11_サービス区分)
        cntrls.Add(Me.grpサービス内容, TBL_T_KEIKAKUSYO11_サービス内容)
        cntrls.Add(Me.grp留意事項, TBL_T_KEIKAKUSYO11_サービス区分)
        cntrls.Add(Me.grp派遣曜日, TBL_T_KEIKAKUSYO11_サービス区分)
        cntrls.Add(Me.grp訪問予定ヘルパー, TBL_T_KEIKAKUSYO11_サービス区分)
        cntrls.Add(Me.grpサービス名称, TBL_T_KEIKAKUSYO11_サービス区分)
        cntrls.Add(Me.grpサービス提供時間, TBL_T_KEIKAKUSYO11_サービス区分)

        For Each item In cntrls
            Dim itemList As New List(Of cItemData)

            For Each ctl As Control In mComSub.GetChildControlsList(item.Key, True)
                Dim tag As String = FCLib.fc.s文字関係.Null2String(CStr(ctl.Tag))
                AddControl_List(ctl, tag, itemList)
                ' Checking that the last item is ctl matters because AddControl_List appends
                ' nothing for untagged or unrecognized controls, so Last could belong to an
                ' earlier control.
                If SelectedPropertyName IsNot Nothing AndAlso itemList.Count > 0 AndAlso itemList.Last.画面_コントロール Is ctl AndAlso Regex.Replace(SelectedPropertyName, "^Bound_", "") = itemList.Last.DB_項目名 Then
                    Me.ActiveControl = ctl
                End If
            Next

            ' Only the サービス内容, 派遣曜日 and サービス提供時間 groups go through the removal loop. Every other
            ' group keeps its full item list and jumps to SKIP1.
            If Me.grpサービス内容.Equals(item.Key) OrElse Me.grp派遣曜日.Equals(item.Key) Then
            ElseIf Me.grpサービス提供時間.Equals(item.Key) Then
            Else
                GoTo SKIP1
            End If

            ' Removes the first item named 所要時間, 派遣曜日 or サービス提供時間_随時, so at most one item per
            ' group is removed. The removed item gets no context-menu entry and no tooltip. Exit
            ' For must follow Remove, because continuing a For Each over a list that has just been
            ' changed would throw.
            For Each c As cItemData In itemList
                If c.DB_項目名 = "所要時間" OrElse c.DB_項目名 = "派遣曜日" Then
                    'nop
                ElseIf c.DB_項目名 <> "サービス提供時間_随時" Then
                    Continue For
                End If
                itemList.Remove(c)
                Exit For
            Next
SKIP1:
            ' Builds the right-click menu for the group's table from the items that remain, and
            ' then gives each of those controls the multi-line/right-click tooltip.
            Dim ctl_menu = mBrivariaModule.SetContextMenu(item.Value, itemList, "")
            For Each c In itemList
                ttpContextText.SetToolTip(c.画面_コントロール, ContextTextToolTip)
            Next
        Next
    End Sub

    Private Sub Fill()
        Me.txtサービス区分.Text = サービス区分.サービス区分
        Me.txtサービス内容.Text = サービス内容.サービス内容

        Me.txt所要時間.Text = サービス内容.所要時間
        Me.txt留意事項.Text = サービス区分.留意事項
        Me.txt派遣曜日.Text = サービス区分.派遣曜日

        set曜日選択状態()

        ' The helper field stores up to two names separated by vbNewLine. The first goes to hist1
        ' and the second to hist2, and any further lines are not shown. An empty value still
        ' splits into one empty element, so tmp(0) exists.
        Dim tmp = Split(サービス区分.訪問予定ヘルパー, vbNewLine)
        Me.hist訪問予定ヘルパー1._Myデータ取得または設定 = tmp(0)
        If tmp.Length > 1 Then
            Me.hist訪問予定ヘルパー2._Myデータ取得または設定 = tmp(1)
        End If
        Me.histサービス名称._Myデータ取得または設定 = サービス区分.サービス名称

        Me.lblサービス提供時間_合計.Text = ""
        ' The stored time is either text containing "随時" or "start～end", for example
        ' "09:00～10:30".
        If サービス区分.サービス提供時間 <> "" Then
            If サービス区分.サービス提供時間.Contains("随時") Then
                Me.chkサービス提供時間_随時.Checked = True
                ' The CheckedChanged handler is not attached yet at this point, so it is called
                ' directly to clear and disable the two time boxes.
                Event_サービス提供時間_随時制御(Nothing, Nothing)
            Else
                ' Expects exactly the "start～end" form that Retrieve writes, with the start in
                ' tmp2(0) and the end in tmp2(1).
                Dim tmp2 As String() = Split(サービス区分.サービス提供時間, "～")
                Me.timeサービス提供時間_開始時間.Text = tmp2(0)
                Me.timeサービス提供時間_終了時間.Text = tmp2(1)
                ' Called directly so the total label and mサービス提供時間 match the loaded times before
                ' any handler is wired.
                Event_時間変更(Nothing, Nothing)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies the controls back into the two data objects. It runs only from btnOk after IsDataOK
    ''' has passed.
    ''' </summary>
    Private Sub Retrieve()
        ' Must run first so that txt派遣曜日 is rebuilt from the weekday buttons before it is copied
        ' into サービス区分.
        get曜日選択状態()

        ' These are the values passed to the history saves at the end of the method, with commas
        ' replaced by "&c_". The data objects themselves receive the unescaped text.
        Dim val1 As String = Me.hist訪問予定ヘルパー1._Myデータ取得または設定.Replace(",", "&c_")
        Dim val2 As String = Me.hist訪問予定ヘルパー2._Myデータ取得または設定.Replace(",", "&c_")
        Dim val3 As String = Me.histサービス名称._Myデータ取得または設定.Replace(",", "&c_")

        サービス区分.サービス区分 = txtサービス区分.Text
        サービス内容.サービス内容 = txtサービス内容.Text
        サービス内容.所要時間 = txt所要時間.Text
        サービス区分.留意事項 = txt留意事項.Text
        サービス区分.派遣曜日 = txt派遣曜日.Text

        ' With both helpers filled, they are joined with vbNewLine. If only hist2 is filled, it is
        ' stored alone, so when the dialog reopens Fill shows it in hist1.
        If Me.hist訪問予定ヘルパー1._Myデータ取得または設定 <> "" AndAlso Me.hist訪問予定ヘルパー2._Myデータ取得または設定 <> "" Then
            サービス区分.訪問予定ヘルパー = Me.hist訪問予定ヘルパー1._Myデータ取得または設定 & vbNewLine & Me.hist訪問予定ヘルパー2._Myデータ取得または設定
        ElseIf Me.hist訪問予定ヘルパー2._Myデータ取得または設定 <> "" Then
            サービス区分.訪問予定ヘルパー = Me.hist訪問予定ヘルパー2._Myデータ取得または設定
        Else
            サービス区分.訪問予定ヘルパー = Me.hist訪問予定ヘルパー1._Myデータ取得または設定
        End If

        サービス区分.サービス名称 = Me.histサービス名称._Myデータ取得または設定

        ' Produces "" when nothing is set, "随時" when the checkbox is ticked, and otherwise
        ' "start～end", for example "09:00～10:30", which Fill splits again on "～".
        If Me.chkサービス提供時間_随時.Checked = False AndAlso Me.timeサービス提供時間_開始時間.Text = "" AndAlso Me.timeサービス提供時間_終了時間.Text = "" Then
            サービス区分.サービス提供時間 = ""
        ElseIf Me.chkサービス提供時間_随時.Checked Then
            サービス区分.サービス提供時間 = "随時"
        Else
            サービス区分.サービス提供時間 = Me.timeサービス提供時間_開始時間.Text & "～" & Me.timeサービス提供時間_終了時間.Text
        End If

        Me.hist訪問予定ヘルパー1._Myデータ保存(val1)
        Me.hist訪問予定ヘルパー2._Myデータ保存(val2)
        Me.histサービス名称._Myデータ保存(val3)
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        If Not IsDataOK() Then
            Exit Sub
        End If

        Retrieve()

        ' Setting DialogResult on a modal form closes it. The caller then reads the updated サービス区分
        ' and サービス内容.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Rejects a time pair that is only half filled. When both times are complete (the total label
    ''' is non-empty), it also rejects a zero total (the user is asked to tick 随時 instead) and a
    ''' negative total. For example, 10:00～09:30 gives -30 and the user is told to enter correct
    ''' times.
    ''' </summary>
    Private Function IsDataOK() As Boolean
        Dim msg As String = ""

        If timeサービス提供時間_開始時間.Text = "" AndAlso timeサービス提供時間_終了時間.Text <> "" Then
            msg = "サービス提供時間の開始時間を入力してください。"
        ElseIf timeサービス提供時間_開始時間.Text <> "" AndAlso timeサービス提供時間_終了時間.Text = "" Then
            msg = "サービス提供時間の終了時間を入力してください。"
        ElseIf lblサービス提供時間_合計.Text <> "" Then
            If mサービス提供時間 = 0 Then
                msg = "サービス提供時間が未定の場合は「随時」にチェックをしてください。"
            ElseIf mサービス提供時間 < 0 Then
                msg = "サービス提供時間の開始・終了時間に正しい時間を入力してください。"
            End If
        End If

        If msg <> "" Then
            MessageBox.Show(msg, "FirstCare", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        Return True
    End Function

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Opens the 老計10号 selection dialog seeded with the current service category. The text box is
    ''' replaced only if that dialog returns OK.
    ''' </summary>
    Private Sub btnサービス区分_Click(sender As Object, e As EventArgs) Handles btnサービス区分.Click
        Dim frm As New Dlg提供サービス計画書_訪問介護_老計10号
        frm.m入力前サービス区分 = Me.txtサービス区分.Text
        Dim r As DialogResult = frm.ShowDialog()
        If r = Windows.Forms.DialogResult.OK Then
            Me.txtサービス区分.Text = frm.m入力後サービス区分
        End If
    End Sub

    '曜日の選択・非選択切り替え
    Private Sub btn曜日_Click(sender As Object, e As EventArgs) Handles btn曜日_火._MyClick, btn曜日_水._MyClick, btn曜日_木._MyClick, btn曜日_金._MyClick, btn曜日_土._MyClick, btn曜日_月._MyClick, btn曜日_日._MyClick
        ' Clicking any specific weekday clears 不特定, so "unspecified" and specific days are never
        ' both selected through clicks.
        If btn曜日_不特定._MyIs選択状態 = True Then
            btn曜日_不特定._MyIs選択状態 = False
            btn曜日_不特定.Refresh()
        End If
    End Sub

    '不特定を選択⇒その他の選択解除
    Private Sub btn不特定_Click(sender As Object, e As EventArgs) Handles btn曜日_不特定._MyClick
        ' The reverse of btn曜日_Click: selecting 不特定 deselects all seven weekdays, and each one is
        ' redrawn with Refresh.
        If btn曜日_日._MyIs選択状態 Then
            btn曜日_日._MyIs選択状態 = False
            btn曜日_日.Refresh()
        End If
        If btn曜日_月._MyIs選択状態 Then
            btn曜日_月._MyIs選択状態 = False
            btn曜日_月.Refresh()
        End If
        If btn曜日_火._MyIs選択状態 Then
            btn曜日_火._MyIs選択状態 = False
            btn曜日_火.Refresh()
        End If
        If btn曜日_水._MyIs選択状態 Then
            btn曜日_水._MyIs選択状態 = False
            btn曜日_水.Refresh()
        End If
        If btn曜日_木._MyIs選択状態 Then
            btn曜日_木._MyIs選択状態 = False
            btn曜日_木.Refresh()
        End If
        If btn曜日_金._MyIs選択状態 Then
            btn曜日_金._MyIs選択状態 = False
            btn曜日_金.Refresh()
        End If
        If btn曜日_土._MyIs選択状態 Then
            btn曜日_土._MyIs選択状態 = False
            btn曜日_土.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Table names passed to SetContextMenu. They identify which table's history and example
    ''' entries the right-click menu offers.
    ''' </summary>
    Private Const TBL_T_KEIKAKUSYO11_サービス区分 As String = "T_サービス計画_提供_訪問介護計画書_援助内容01_サービス区分"
    Private Const TBL_T_KEIKAKUSYO11_サービス内容 As String = "T_サービス計画_提供_訪問介護計画書_援助内容02_サービス内容"
    ''' <summary>
    ''' The value returned by the KeyDown line-limit helper, which is handed to the TextChanged
    ''' line-limit helper that follows.
    ''' </summary>
    Private mSelChar As String

    ''' <summary>
    ''' The first matching type branch wires that control's change and click handlers. Only controls
    ''' with a non-empty Tag are wired and listed. Any other control type, or a control with an
    ''' empty Tag, is ignored.
    ''' </summary>
    Private Sub AddControl_List(ctl As Control, ctlTag As String, ByRef itemList As List(Of cItemData))
        Dim itemData As cItemData = Nothing
        Dim ctrlType As String = ""
        If TypeOf ctl Is TextBox Then
            Dim c As TextBox = CType(ctl, TextBox)
            If ctlTag <> "" Then
                itemData = New cItemData()
                itemData.画面_コントロール = c
                ctrlType = "TextBox"

                AddHandler c.TextChanged, AddressOf Event_値変更
                AddHandler c.GotFocus, AddressOf Event_TexBoxGotFocus_ImeOn
                AddHandler c.Click, AddressOf コントロールClick
                AddHandler c.KeyDown, AddressOf Event_TextBox_文字入力
                AddHandler c.TextChanged, AddressOf Event_TextBox_値変更
                ' Only 所要時間 gets the digit filter, because it holds a number of minutes.
                If c.Equals(Me.txt所要時間) Then
                    AddHandler c.TextChanged, AddressOf Event_数値チェック
                End If
            End If
        ElseIf TypeOf ctl Is MyNumeric Then
            Dim c As MyNumeric = CType(ctl, MyNumeric)
            If ctlTag <> "" Then
                itemData = New cItemData()
                itemData.画面_コントロール = c
                ctrlType = "MyNumeric"
                AddHandler c.TextBox1.TextChanged, AddressOf Event_値変更
                AddHandler c.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is MaskedTextBox Then
            Dim c As MaskedTextBox = CType(ctl, MaskedTextBox)
            If ctlTag <> "" Then
                itemData = New cItemData()
                itemData.画面_コントロール = c
                ctrlType = "MaskedTextBox"
                AddHandler c.TextChanged, AddressOf Event_値変更
                AddHandler c.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is TransTextbox Then
            Dim c As TransTextbox = CType(ctl, TransTextbox)
            If ctlTag <> "" Then
                itemData = New cItemData()
                itemData.画面_コントロール = c
                ctrlType = "TransTextBox"
                AddHandler c.TextChanged, AddressOf Event_値変更
                AddHandler c.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is MyToggleList Then
            Dim c As MyToggleList = CType(ctl, MyToggleList)
            If ctlTag <> "" Then
                itemData = New cItemData()
                itemData.画面_コントロール = c
                ctrlType = "MyToggleList"
                AddHandler c._MyChanged, AddressOf Event_値変更
                AddHandler c.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is ComboBox Then
            Dim c As ComboBox = CType(ctl, ComboBox)
            If ctlTag <> "" Then
                itemData = New cItemData()
                itemData.画面_コントロール = c
                ctrlType = "ComboBox"
                If c.DropDownStyle = ComboBoxStyle.DropDownList Then
                    AddHandler c.SelectedIndexChanged, AddressOf Event_値変更
                Else
                    AddHandler c.TextChanged, AddressOf Event_値変更
                End If
                AddHandler c.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is Label Then
            Dim c As Label = CType(ctl, Label)
            If ctlTag <> "" Then
                itemData = New cItemData()
                itemData.画面_コントロール = c
                ctrlType = "Label"
            End If
        ElseIf TypeOf ctl Is MyHistoryCombo Then
            Dim c As MyHistoryCombo = CType(ctl, MyHistoryCombo)
            If ctlTag <> "" Then
                itemData = New cItemData()
                itemData.画面_コントロール = c
                ctrlType = "MyHistoryCombo"
                AddHandler c._MySelectedValueChanged, AddressOf Event_値変更
                AddHandler c._MyTextChanged, AddressOf Event_値変更
                AddHandler c.ComboBox1.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is CheckBox Then
            Dim c As CheckBox = CType(ctl, CheckBox)
            If ctlTag <> "" Then
                itemData = New cItemData()
                itemData.画面_コントロール = c
                ctrlType = "CheckBox"
                AddHandler c.CheckedChanged, AddressOf Event_値変更
                AddHandler c.Click, AddressOf コントロールClick
                ' The 随時 checkbox also enables or disables the time boxes each time it is toggled.
                If c.Equals(Me.chkサービス提供時間_随時) Then
                    AddHandler c.CheckedChanged, AddressOf Event_サービス提供時間_随時制御
                End If
            End If
        ElseIf TypeOf ctl Is MyDate Then
            Dim c As MyDate = CType(ctl, MyDate)
            If ctlTag <> "" Then
                itemData = New cItemData()
                itemData.画面_コントロール = c
                c.Width = 126
                ctrlType = "MyDate"
                AddHandler c.TextBox1.TextChanged, AddressOf Event_値変更
                AddHandler c.TextBox1.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is MyTime Then
            Dim c As MyTime = CType(ctl, MyTime)
            If ctlTag <> "" Then
                itemData = New cItemData()
                itemData.画面_コントロール = c
                ctrlType = "MyTime"
                AddHandler c.TextBox1.TextChanged, AddressOf Event_値変更
                AddHandler c.TextBox1.Click, AddressOf コントロールClick
                ' Only the start and end time boxes recompute the minute total on each keystroke.
                If c.Equals(Me.timeサービス提供時間_開始時間) OrElse c.Equals(Me.timeサービス提供時間_終了時間) Then
                    AddHandler c.TextBox1.TextChanged, AddressOf Event_時間変更
                End If
            End If
        ElseIf TypeOf ctl Is MyYubin Then
            Dim c As MyYubin = CType(ctl, MyYubin)
            If ctlTag <> "" Then
                itemData = New cItemData()
                itemData.画面_コントロール = c
                ctrlType = "MyYubin"
                AddHandler c.TextBox1.TextChanged, AddressOf Event_値変更
                AddHandler c.TextBox1.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is MyTel Then
            Dim c As MyTel = CType(ctl, MyTel)
            If ctlTag <> "" Then
                itemData = New cItemData()
                itemData.画面_コントロール = c
                ctrlType = "MyTel"
                AddHandler c.TextBox1.TextChanged, AddressOf Event_値変更
                AddHandler c.TextBox1.Click, AddressOf コントロールClick
            End If
        End If

        ' itemData only marks that a branch matched. cItemData.Add creates the list entry that
        ' InitializeContorls reads.
        If Not itemData Is Nothing Then
            If ctlTag <> "" Then
                cItemData.Add(itemList, ctl, ctrlType, ctlTag, Nothing)
            End If
        End If
    End Sub

    Private Sub Event_TextBox_文字入力(sender As Object, e As KeyEventArgs)
        mSelChar = c画面_基本.f_KeyDown_テキストボックス_最大行数(sender, e, 0)
    End Sub

    Private Sub Event_TextBox_値変更(sender As Object, e As EventArgs)
        Dim isEmpty As Boolean

        ' Works together with Event_TextBox_文字入力, using the mSelChar captured on the preceding
        ' KeyDown to limit line input.
        c画面_基本.f_TextChanged_テキストボックス_行数制限(sender, e, isEmpty, mSelChar, 0)
    End Sub

    'コントロールクリックイベント
    Private Sub コントロールClick(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub Event_TexBoxGotFocus_ImeOn(sender As Object, e As EventArgs)
    End Sub


    ''' <summary>
    ''' Shared re-entry guard for Event_数値チェック and Event_時間変更. Setting txt.Text inside the filter
    ''' raises TextChanged again, and this guard makes that second call return at once.
    ''' </summary>
    Private mIsChanging As Boolean = False
    Private Sub Event_数値チェック(sender As Object, e As EventArgs)
        If mIsChanging Then Exit Sub
        mIsChanging = True

        Dim txt As TextBox = CType(sender, TextBox)
        Dim selText As String = ""
        Dim chk As String
        Dim isChanged As Boolean = False
        ' Keeps only the characters from "0" to "9". For example, "1a2" becomes "12" and the caret
        ' moves to the end. Text that is already all digits is left untouched.
        For i As Integer = 1 To txt.Text.Length
            chk = Mid(txt.Text, i, 1)
            If "0" <= chk AndAlso chk <= "9" Then
                selText = selText + chk
            Else
                isChanged = True
            End If
        Next

        If isChanged = True Then
            txt.Text = selText
            txt.SelectionStart = txt.Text.Length
        End If

        mIsChanging = False
    End Sub

    Private Sub Event_時間変更(sender As Object, e As EventArgs)
        If mIsChanging Then Exit Sub
        mIsChanging = True

        ' Both times must have at least five characters, in the form "HH:MM". Hours are read from
        ' positions 1–2 and minutes from 4–5, so those positions must hold digits for CInt.
        If Me.timeサービス提供時間_開始時間.Text.Length < 5 OrElse Me.timeサービス提供時間_終了時間.Text.Length < 5 Then
            Me.lblサービス提供時間_合計.Text = ""
            mサービス提供時間 = 0
        Else
            Dim sTime, sMM As String
            Dim eTime, eMM As String
            sTime = Mid(Me.timeサービス提供時間_開始時間.Text, 1, 2)
            sMM = Mid(Me.timeサービス提供時間_開始時間.Text, 4, 2)
            eTime = Mid(Me.timeサービス提供時間_終了時間.Text, 1, 2)
            eMM = Mid(Me.timeサービス提供時間_終了時間.Text, 4, 2)

            Dim iTime, iMM As Integer
            ' Worked example: 09:15～10:45 gives 1 hour and 30 minutes, which is 90 minutes.
            ' 10:30～09:00 gives -1×60 - 30 = -90, which IsDataOK rejects.
            iTime = CInt(eTime) - CInt(sTime)
            iMM = CInt(eMM) - CInt(sMM)
            mサービス提供時間 = iTime * 60 + iMM

            Me.lblサービス提供時間_合計.Text = String.Format("（合計 {0}分）", mサービス提供時間)
        End If

        mIsChanging = False
    End Sub

    Private Sub Event_サービス提供時間_随時制御(sender As Object, e As EventArgs)
        ' Ticking 随時 empties and disables both time boxes. Unticking only re-enables them, so they
        ' stay empty until the user types new times.
        If Me.chkサービス提供時間_随時.Checked Then
            Me.timeサービス提供時間_開始時間.Text = ""
            Me.timeサービス提供時間_開始時間.Enabled = False
            Me.timeサービス提供時間_終了時間.Text = ""
            Me.timeサービス提供時間_終了時間.Enabled = False
        Else
            Me.timeサービス提供時間_開始時間.Enabled = True
            Me.timeサービス提供時間_終了時間.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Selects a button for each day name found anywhere in the text. It never deselects any
    ''' button, so it relies on all buttons starting unselected.
    ''' </summary>
    Private Sub set曜日選択状態()
        If txt派遣曜日.Text = "" Then
            Exit Sub
        End If

        If txt派遣曜日.Text.Contains("日") Then
            btn曜日_日._MyIs選択状態 = True
        End If
        If txt派遣曜日.Text.Contains("月") Then
            btn曜日_月._MyIs選択状態 = True
        End If
        If txt派遣曜日.Text.Contains("火") Then
            btn曜日_火._MyIs選択状態 = True
        End If
        If txt派遣曜日.Text.Contains("水") Then
            btn曜日_水._MyIs選択状態 = True
        End If
        If txt派遣曜日.Text.Contains("木") Then
            btn曜日_木._MyIs選択状態 = True
        End If
        If txt派遣曜日.Text.Contains("金") Then
            btn曜日_金._MyIs選択状態 = True
        End If
        If txt派遣曜日.Text.Contains("土") Then
            btn曜日_土._MyIs選択状態 = True
        End If
        If txt派遣曜日.Text.Contains("不特定") Then
            btn曜日_不特定._MyIs選択状態 = True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the text in a fixed order, 日 through 土 and then 不特定, joined by "・". For example,
    ''' Monday, Wednesday and Friday give "月・水・金". The text box is written only when the value
    ''' differs, so an unchanged selection raises no TextChanged.
    ''' </summary>
    Private Sub get曜日選択状態()
        Dim uruiWork As New System.Text.StringBuilder

        If Me.btn曜日_日._MyIs選択状態 = True Then
            uruiWork.Append("日")
        End If
        If Me.btn曜日_月._MyIs選択状態 = True Then
            If uruiWork.Length > 0 Then uruiWork.Append("・")
            uruiWork.Append("月")
        End If
        If Me.btn曜日_火._MyIs選択状態 = True Then
            If uruiWork.Length > 0 Then uruiWork.Append("・")
            uruiWork.Append("火")
        End If
        If Me.btn曜日_水._MyIs選択状態 = True Then
            If uruiWork.Length > 0 Then uruiWork.Append("・")
            uruiWork.Append("水")
        End If
        If Me.btn曜日_木._MyIs選択状態 = True Then
            If uruiWork.Length > 0 Then uruiWork.Append("・")
            uruiWork.Append("木")
        End If
        If Me.btn曜日_金._MyIs選択状態 = True Then
            If uruiWork.Length > 0 Then uruiWork.Append("・")
            uruiWork.Append("金")
        End If
        If Me.btn曜日_土._MyIs選択状態 = True Then
            If uruiWork.Length > 0 Then uruiWork.Append("・")
            uruiWork.Append("土")
        End If
        If Me.btn曜日_不特定._MyIs選択状態 = True Then
            If uruiWork.Length > 0 Then uruiWork.Append("・")
            uruiWork.Append("不特定")
        End If

        If Me.txt派遣曜日.Text <> uruiWork.ToString Then
            Me.txt派遣曜日.Text = uruiWork.ToString
        End If
    End Sub

    ''' <summary>
    ''' Loads the helper histories, adds each active staff member's "surname given-name" to hist1's
    ''' history, and then reloads all three combos so the additions appear.
    ''' </summary>
    Private Sub Load履歴()
        'ヒストリデータ読込
        Me.hist訪問予定ヘルパー1._Myデータ読込み("")
        Me.hist訪問予定ヘルパー2._Myデータ読込み("")

        For Each syokuin In mCashManager.mSyokuinJoho
            ' Null entries in the staff cache are skipped before any name is built.
            If syokuin Is Nothing Then Continue For
            Dim s As String = syokuin.Sei & " " & syokuin.Mei
            ' FindString is a prefix match on the combo's items, so a name is skipped if any
            ' existing item starts with it.
            If Me.hist訪問予定ヘルパー1.ComboBox1.FindString(s) <> -1 Then
                Continue For
            End If
            ' Only staff flagged IsYuko are added. Each one is set as hist1's value and saved into
            ' its history.
            If Not syokuin Is Nothing AndAlso syokuin.IsYuko Then
                Me.hist訪問予定ヘルパー1._Myデータ取得または設定 = s
                Me.hist訪問予定ヘルパー1._Myデータ保存("")
            End If
        Next

        'ヒストリデータ再読込み
        Me.hist訪問予定ヘルパー1._Myデータ読込み("")
        Me.hist訪問予定ヘルパー2._Myデータ読込み("")

        Me.histサービス名称._Myデータ読込み("")
    End Sub
End Class
