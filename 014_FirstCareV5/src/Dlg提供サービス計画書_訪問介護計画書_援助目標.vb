' Lets the user edit the long-term and short-term goals of a home-care plan, each as a goal text
' and a period text, held in the two data objects the caller assigns. On load, Fill copies the
' objects' values into the text boxes. InitializeContorls then walks the controls of both group
' boxes, registers each tagged control, wires its change handlers, builds context menus from each
' group's table name and picks the control to focus first. Only the OK button writes the text back
' into the same objects, through Retrieve. Both properties must be set before the form loads, and
' mIs値変更 records whether anything was edited.
Imports System.Text.RegularExpressions

Imports FCLib.fc.s文字関係
Imports FCLib.fc.s画面関係
Imports FcFormClass.c画面_基本
Imports FirstCareV5.c画面関係汎用_基本
Imports FirstCareV5.c画面関係汎用_値変更

Public Class Dlg提供サービス計画書_訪問介護計画書_援助目標
    Public Property 長期目標 As cデータ_訪問介護計画書_援助目標01_長期目標
    Public Property 短期目標 As cデータ_訪問介護計画書_援助目標02_短期目標
    ''' <summary>
    ''' Optional. When set, a leading "Bound_" is stripped and the rest is compared with each
    ''' registered control's DB_項目名, so "Bound_X" focuses the control whose item name is "X".
    ''' </summary>
    Public Property SelectedPropertyName As String

    ''' <summary>
    ''' Tooltip for items whose DB item name does not contain "期間"; ContextTextToolTip_2 is used for
    ''' those that do.
    ''' </summary>
    Const ContextTextToolTip_1 As String = "・複数行入力可" + vbNewLine + "・右クリックで「履歴」「文例」等表示"
    Const ContextTextToolTip_2 As String = "・複数行入力可" + vbNewLine + "・右クリックで「期間」等表示"
    ''' <summary>
    ''' Table names passed to SetContextMenu, one for each group box, so each group's context menus
    ''' are built for its own table.
    ''' </summary>
    Private Const TBL_T_KEIKAKUSYO11_長期目標 As String = "T_サービス計画_提供_訪問介護計画書_援助目標01_長期目標"
    Private Const TBL_T_KEIKAKUSYO11_短期目標 As String = "T_サービス計画_提供_訪問介護計画書_援助目標02_短期目標"

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        ' Fill runs before InitializeContorls attaches the TextChanged handlers, so loading the
        ' stored values does not set mIs値変更 or run the line-limit check.
        Fill()
        InitializeContorls()
    End Sub

    Protected Overrides Sub OnShown(e As EventArgs)
        MyBase.OnShown(e)

        ' ActiveControl may have been chosen in InitializeContorls. If it is a text box, the caret
        ' is put at the end with nothing selected, so typing appends instead of replacing the
        ' loaded text.
        Dim tb As TextBoxBase = TryCast(Me.ActiveControl, TextBoxBase)
        If tb Is Nothing Then
            Return
        End If

        tb.Select(tb.TextLength, 0)
    End Sub

    Private Sub InitializeContorls()
        ' Pairs each group box with its table name so both groups go through the same registration
        ' loop.
        Dim ht As New Dictionary(Of Control, String)
        ht.Add(grp長期目標, TBL_T_KEIKAKUSYO11_長期目標)
        ht.Add(grp短期目標, TBL_T_KEIKAKUSYO11_短期目標)

        '各GroupBoxコントロール内において
        For Each kvp As KeyValuePair(Of Control, String) In ht

            Dim ctls As List(Of cItemData) = New List(Of cItemData)
            For Each ctl As Control In mComSub.GetChildControlsList(kvp.Key, True)
                ' The Tag is read as a string. Controls with an empty tag are ignored by
                ' AddControl_List and get no handlers.
                Dim ctlTag As String = FCLib.fc.s文字関係.Null2String(ctl.Tag)
                ' AddControl_List adds at most one item, so a higher count means ctls.Last belongs
                ' to this control. Without the check a skipped control could take focus that was
                ' meant for an earlier item. If several items match, the last one wins.
                Dim countBefore As Integer = ctls.Count
                AddControl_List(ctl, ctlTag, ctls)

                If SelectedPropertyName IsNot Nothing AndAlso ctls.Count > countBefore AndAlso Regex.Replace(SelectedPropertyName, "^Bound_", "") = ctls.Last.DB_項目名 Then
                    ActiveControl = ctl
                End If
            Next
            ' Each returned control is expected to carry a cMyContextMenu; the DirectCast below
            ' relies on this.
            Dim cmctls() As Control = mBrivariaModule.SetContextMenu(kvp.Value, ctls, "")
            For Each cmctl As Control In cmctls
                Dim cms As cMyContextMenu = DirectCast(cmctl.ContextMenuStrip, cMyContextMenu)
                ' Only menus that contain a period-insert item get these handlers. The dialog
                ' opens in the abbreviated-format mode saved in the ini settings. The user's
                ' choice is stored back only when the dialog closes with OK, so cancelling keeps
                ' the saved preference.
                Dim itemTerm = cms.Items.OfType(Of ContItem期間).FirstOrDefault
                If itemTerm IsNot Nothing Then
                    AddHandler itemTerm.DialogOpening,
                           Sub(sender As Object, args As DialogEventArgs(Of Dlg期間挿入))
                               args.Dialog.Is略形式 = PropIni_.訪問介護計画書_期間Is略形式
                           End Sub
                    AddHandler itemTerm.DialogClosed,
                           Sub(sender As Object, args As DialogEventArgs(Of Dlg期間挿入))
                               If args.Dialog.DialogResult = DialogResult.OK Then
                                   PropIni_.訪問介護計画書_期間Is略形式 = args.Dialog.Is略形式
                               End If
                           End Sub
                End If


            Next

            For Each ctl As cItemData In ctls
                ' Period fields get the tooltip that mentions the period menu; all other
                ' registered controls get the one that mentions history and example sentences.
                If ctl.DB_項目名.Contains("期間") Then
                    ttpContextText.SetToolTip(ctl.画面_コントロール, ContextTextToolTip_2)
                Else
                    ttpContextText.SetToolTip(ctl.画面_コントロール, ContextTextToolTip_1)
                End If
            Next
        Next
    End Sub

    Private Sub Fill()
        ' Both data objects must be non-null here, or loading fails.
        txt長期目標.Text = 長期目標.長期目標
        txt長期目標期間.Text = 長期目標.長期目標_期間
        txt短期目標.Text = 短期目標.短期目標
        txt短期目標期間.Text = 短期目標.短期目標_期間
    End Sub

    ''' <summary>
    ''' Mirrors Fill field for field. It is called only from the OK handler, so a cancelled dialog
    ''' leaves the data objects unchanged.
    ''' </summary>
    Private Sub Retrieve()
        長期目標.長期目標 = txt長期目標.Text
        長期目標.長期目標_期間 = txt長期目標期間.Text
        短期目標.短期目標 = txt短期目標.Text
        短期目標.短期目標_期間 = txt短期目標期間.Text
    End Sub


    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Retrieve()
        ' On a form shown with ShowDialog, setting DialogResult closes it and returns this value
        ' to the caller.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
#Region "値変更、テキストボックス処理"

    ''' <summary>
    ''' For the first control type that matches, and only when the tag is non-empty, this creates an
    ''' item, wires the change event that suits that type and registers the item in itemList.
    ''' Unsupported types and untagged controls add nothing, which the caller's count check depends
    ''' on. Composite controls are hooked through their inner TextBox1 or ComboBox1.
    ''' </summary>
    Private Sub AddControl_List(ctl As Control, ctlTag As String, ByRef itemList As List(Of cItemData))
        Dim itm As cItemData = Nothing
        Dim ctlType As String = ""
        If TypeOf ctl Is TextBox Then
            Dim tb As TextBox = DirectCast(ctl, TextBox)
            If Not ctlTag = "" Then
                itm = New cItemData
                With itm
                    .画面_コントロール = tb
                End With
                ctlType = "TextBox"
                ' Plain text boxes also get the line-limit pair: KeyDown stores mSelChar before
                ' TextChanged uses it.
                AddHandler tb.TextChanged, AddressOf Event_値変更
                AddHandler tb.GotFocus, AddressOf Event_TexBoxGotFocus_ImeOn
                AddHandler tb.Click, AddressOf コントロールClick
                AddHandler tb.KeyDown, AddressOf Event_TextBox_文字入力
                AddHandler tb.TextChanged, AddressOf Event_TextBox_値変更
            End If
        ElseIf TypeOf ctl Is MyNumeric Then
            Dim mn As MyNumeric = DirectCast(ctl, MyNumeric)
            If Not ctlTag = "" Then
                itm = New cItemData
                With itm
                    .画面_コントロール = mn
                End With
                ctlType = "MyNumeric"
                AddHandler mn.TextBox1.TextChanged, AddressOf Event_値変更
                AddHandler mn.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is MaskedTextBox Then
            Dim mt As MaskedTextBox = DirectCast(ctl, MaskedTextBox)
            If Not ctlTag = "" Then
                itm = New cItemData
                With itm
                    .画面_コントロール = mt
                End With
                ctlType = "MaskedTextBox"
                AddHandler mt.TextChanged, AddressOf Event_値変更
                AddHandler mt.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is TransTextbox Then
            Dim tt As TransTextbox = DirectCast(ctl, TransTextbox)
            If Not ctlTag = "" Then
                itm = New cItemData
                With itm
                    .画面_コントロール = tt
                End With
                ctlType = "TransTextBox"
                'コントロールイベントハンドラの追加
                AddHandler tt.TextChanged, AddressOf Event_値変更
                AddHandler tt.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is MyToggleList Then
            Dim tg As MyToggleList = DirectCast(ctl, MyToggleList)
            If Not ctlTag = "" Then
                itm = New cItemData
                With itm
                    .画面_コントロール = tg
                End With
                ctlType = "MyToggleList"
                AddHandler tg._MyChanged, AddressOf Event_値変更
                AddHandler tg.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is ComboBox Then
            Dim cb As ComboBox = DirectCast(ctl, ComboBox)
            If Not ctlTag = "" Then
                itm = New cItemData
                With itm
                    .画面_コントロール = cb
                End With
                ctlType = "ComboBox"
                ' A DropDownList combo can change only by selection, so SelectedIndexChanged is
                ' enough. Editable combos use TextChanged so that typing also counts as a change.
                If cb.DropDownStyle = ComboBoxStyle.DropDownList Then
                    AddHandler cb.SelectedIndexChanged, AddressOf Event_値変更
                Else
                    AddHandler cb.TextChanged, AddressOf Event_値変更
                End If
                AddHandler cb.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is Label Then
            Dim lb As Label = DirectCast(ctl, Label)
            If Not ctlTag = "" Then
                itm = New cItemData
                With itm
                    .画面_コントロール = lb
                End With
                ctlType = "Label"
            End If
        ElseIf TypeOf ctl Is MyHistoryCombo Then
            Dim hc As MyHistoryCombo = DirectCast(ctl, MyHistoryCombo)
            If Not ctlTag = "" Then
                itm = New cItemData
                With itm
                    .画面_コントロール = hc
                End With
                ctlType = "MyHistoryCombo"
                AddHandler hc._MySelectedValueChanged, AddressOf Event_値変更
                AddHandler hc._MyTextChanged, AddressOf Event_値変更
                AddHandler hc.ComboBox1.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is CheckBox Then
            Dim chk As CheckBox = DirectCast(ctl, CheckBox)
            If Not ctlTag = "" Then
                itm = New cItemData
                With itm
                    .画面_コントロール = chk
                End With
                ctlType = "CheckBox"
                AddHandler chk.CheckedChanged, AddressOf Event_値変更
                AddHandler chk.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is MyDate Then
            Dim chk As MyDate = DirectCast(ctl, MyDate)
            If Not ctlTag = "" Then
                itm = New cItemData
                With itm
                    .画面_コントロール = chk
                    ' Date controls are given a fixed width of 126 whenever they are registered.
                    chk.Width = 126
                End With
                ctlType = "MyDate"
                AddHandler chk.TextBox1.TextChanged, AddressOf Event_値変更
                AddHandler chk.TextBox1.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is MyTime Then
            Dim chk As MyTime = DirectCast(ctl, MyTime)
            If Not ctlTag = "" Then
                itm = New cItemData
                With itm
                    .画面_コントロール = chk
                End With
                ctlType = "MyTime"
                AddHandler chk.TextBox1.TextChanged, AddressOf Event_値変更
                AddHandler chk.TextBox1.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is MyYubin Then
            Dim chk As MyYubin = DirectCast(ctl, MyYubin)
            If Not ctlTag = "" Then
                itm = New cItemData
                With itm
                    .画面_コントロール = chk
                End With
                ctlType = "MyYubin"
                AddHandler chk.TextBox1.TextChanged, AddressOf Event_値変更
                AddHandler chk.TextBox1.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is MyTel Then
            Dim chk As MyTel = DirectCast(ctl, MyTel)
            If Not ctlTag = "" Then
                itm = New cItemData
                With itm
                    .画面_コントロール = chk
                End With
                ctlType = "MyTel"
                AddHandler chk.TextBox1.TextChanged, AddressOf Event_値変更
                AddHandler chk.TextBox1.Click, AddressOf コントロールClick
            End If
        End If

        'コントロールのTagとDBテーブル項目を登録する。
        If itm IsNot Nothing Then
            If Not ctlTag = "" Then
                With itm
                End With
                ' Passes the control, its type label and its tag. InitializeContorls expects this
                ' call to append exactly one item at the end of itemList.
                cItemData.Add(itemList, ctl, ctlType, ctlTag, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Set to True by every wired change event and never reset in this class, so after the dialog
    ''' closes it tells the caller whether any registered control changed since loading.
    ''' </summary>
    Public mIs値変更 As Boolean = False
    Private Sub Event_値変更(sender As Object, e As System.EventArgs)
        mIs値変更 = True
    End Sub

    ''' <summary>
    ''' Holds the value returned by the last KeyDown check so that the following TextChanged
    ''' line-limit check can use it.
    ''' </summary>
    Private mSelChar As String
    Private Sub Event_TextBox_文字入力(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        mSelChar = c画面_基本.f_KeyDown_テキストボックス_最大行数(sender, e, 0)
    End Sub

    Private Sub Event_TextBox_値変更(sender As Object, e As System.EventArgs)
        Dim isChanged As Boolean
        c画面_基本.f_TextChanged_テキストボックス_行数制限(sender, e, isChanged, mSelChar, 0)
    End Sub

    Private Sub コントロールClick(sender As Object, e As System.EventArgs)
    End Sub
    Private Sub Event_TexBoxGotFocus_ImeOn(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

#End Region
End Class
