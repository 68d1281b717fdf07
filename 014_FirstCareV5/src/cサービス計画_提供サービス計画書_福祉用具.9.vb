' Manages the issue-and-goal rows of the equipment plan screen, which sit in a one-column
' TableLayoutPanel. The delete, move and Enter handlers work on the row held in m選択行_課題と目標, and
' each edit ends in 課題と目標_採番, which renumbers the rows and calls 課題と目標_ボタン制御 to set the buttons.
' Two header/body pairs are kept aligned on horizontal scroll. The other classes are a text
' context menu whose history and sample-text items overwrite or insert text within length and line
' limits, a selection-dialog screen that loads rental data from a list pick and then closes, and a
' holder for print options.
Imports FCLib.fc
Imports FCLib.en
Partial Public Class cサービス計画_提供サービス計画書_福祉用具
    Inherits Abstract画面_基本_計画書関連

    ''' <summary>
    ''' Shrinks the table by the row's height plus one, then moves the selected row down to the last
    ''' row by swapping it with each row below, and only then removes it, so the remaining rows stay
    ''' in rows 0..n-2. Example: 4 rows with row 1 selected gives swaps (1,2) and (2,3). The loop
    ''' stops at Count-2 because j+1 must still be a valid row.
    ''' </summary>
    Private Sub btn行削除_課題と目標Click(sender As Object, e As EventArgs)

        With クライアントForm.Tbl課題と目標一覧
            クライアントForm.btn課題目標_行追加.Focus()

            If .Controls.Count = 0 Then
                MsgBox("×")
                Exit Sub
            End If

            If IsNothing(m選択行_課題と目標) Then
                MsgBox("×")
                Exit Sub
            End If

            .Height -= (m選択行_課題と目標.Height + 1)

            Dim i As Integer = .GetPositionFromControl(m選択行_課題と目標).Row
            For j As Integer = i To .Controls.Count - 2
                行入れ替え_課題と目標(j, j + 1)
            Next

            ' The row's own 削除 runs before it is detached. The field is then cleared, so the
            ' button update that follows sees no selection and disables delete, up and down.
            m選択行_課題と目標.削除()
            .Controls.Remove(m選択行_課題と目標)
            m選択行_課題と目標 = Nothing

            課題と目標_採番()

            Call Event_値変更(sender, e)
        End With

    End Sub

    ''' <summary>
    ''' Guards against an empty table, no selection and the top row, then swaps the row with the one
    ''' above and renumbers. AutoScrollPosition.Y is negative, so it is negated to get the scroll
    ''' offset. Example: offset 200, panel height 300, row Top 150: 200 &gt; 150, so the panel
    ''' scrolls until the row's top is at the top of the view.
    ''' </summary>
    Private Sub btn上移動_課題と目標Click(sender As Object, e As EventArgs)

        With クライアントForm.Tbl課題と目標一覧

            If .Controls.Count = 0 Then
                MsgBox("×")
                Exit Sub
            End If

            If IsNothing(m選択行_課題と目標) Then
                MsgBox("×")
                Exit Sub
            End If

            Dim kari As Integer = .GetPositionFromControl(m選択行_課題と目標).Row

            If kari = 0 Then
                MsgBox("×")
                Exit Sub
            End If

            行入れ替え_課題と目標(kari, kari - 1)

            課題と目標_採番()

            Call Event_値変更(sender, e)


            Dim p As Panel = クライアントForm.Pnl課題と目標一覧
            Dim kariHeight As Integer = p.Height
            Dim i As Integer = p.AutoScrollPosition.Y * -1
            If (i > m選択行_課題と目標.Top) OrElse (m選択行_課題と目標.Bottom > (i + kariHeight)) Then
                p.AutoScrollPosition = New System.Drawing.Point(0, m選択行_課題と目標.Top)
            End If

        End With

    End Sub

    ''' <summary>
    ''' Has no guards of its own. It depends on 課題と目標_ボタン制御 disabling this button when nothing is
    ''' selected or the selected row is last.
    ''' </summary>
    Private Sub btn下移動_課題と目標Click(sender As Object, e As EventArgs)

        With クライアントForm.Tbl課題と目標一覧

            Dim kari As Integer = .GetPositionFromControl(m選択行_課題と目標).Row

            行入れ替え_課題と目標(kari, kari + 1)

            課題と目標_採番()

            Call Event_値変更(sender, e)


            Dim p As Panel = クライアントForm.Pnl課題と目標一覧
            Dim kariHeight As Integer = p.Height
            Dim i As Integer = p.AutoScrollPosition.Y * -1
            If (i > m選択行_課題と目標.Top) OrElse (m選択行_課題と目標.Bottom > (i + kariHeight)) Then
                ' Scrolls so that the row's bottom lines up with the bottom of the view. Example:
                ' Bottom 520, panel height 300 gives Y = 221.
                p.AutoScrollPosition = New System.Drawing.Point(0, m選択行_課題と目標.Bottom - クライアントForm.Pnl課題と目標一覧.Height + 1)
            End If

        End With

    End Sub

    ''' <summary>
    ''' Both controls are read before either is moved. After the first SetCellPosition the cell at
    ''' 行1 would already hold c1, so reading afterwards would break the swap. Column 0 is the only
    ''' column used.
    ''' </summary>
    Private Sub 行入れ替え_課題と目標(行1 As Integer, 行2 As Integer)

        With クライアントForm.Tbl課題と目標一覧
            Dim c1 As Control = .GetControlFromPosition(0, 行2)
            Dim c2 As Control = .GetControlFromPosition(0, 行1)
            .SetCellPosition(c1, New TableLayoutPanelCellPosition(0, 行1))
            .SetCellPosition(c2, New TableLayoutPanelCellPosition(0, 行2))
        End With

    End Sub

    Private Sub Myサービス計画_提供サービス計画書_福祉用具_課題と目標_行_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' If focus is not on any of the row's inputs, focus goes to Txt課題. The previous row's
    ''' _Selected flag is cleared so that only one row is marked. Entering the row that is already
    ''' selected changes nothing except refreshing the buttons.
    ''' </summary>
    Private Sub Myサービス計画_提供サービス計画書_福祉用具_課題と目標_行_Enter(sender As Object, e As EventArgs)

        With DirectCast(sender, Myサービス計画_提供サービス計画書_福祉用具_課題と目標_行)

            If .Txt目標.Focused = False AndAlso
               .Txt課題.Focused = False AndAlso
               .rb達成.Focused = False AndAlso
               .rb一部達成.Focused = False AndAlso
               .rb未達成.Focused = False AndAlso
               .Txt詳細.Focused = False Then .Txt課題.Select()

            If ._Selected Then

            Else
                If IsNothing(m選択行_課題と目標) = False Then
                    m選択行_課題と目標._Selected = False
                End If

                ._Selected = True

                m選択行_課題と目標 = sender
            End If

            課題と目標_ボタン制御()

        End With

    End Sub

    ''' <summary>
    ''' The add button is always enabled. With no selection, delete, up and down are off. Down is
    ''' off when the row is last and up is off when it is row 0. Example: 3 rows with row 2 selected
    ''' gives 3 &lt;= 3, so down is off.
    ''' </summary>
    Private Sub 課題と目標_ボタン制御()

        With クライアントForm

            Dim is行追加_Enabled As Boolean = True
            Dim is行削除_Enabled As Boolean = True
            Dim is上へ_Enabled As Boolean = True
            Dim is下へ_Enabled As Boolean = True

            If IsNothing(m選択行_課題と目標) Then
                is行削除_Enabled = False
                is上へ_Enabled = False
                is下へ_Enabled = False
            Else
                Dim i As Integer = .Tbl課題と目標一覧.GetPositionFromControl(m選択行_課題と目標).Row
                If .Tbl課題と目標一覧.Controls.Count <= (i + 1) Then is下へ_Enabled = False
                If i = 0 Then is上へ_Enabled = False
            End If

            .btn課題目標_行追加.Enabled = is行追加_Enabled
            .btn課題目標_行削除.Enabled = is行削除_Enabled
            .btn課題目標_上へ移動.Enabled = is上へ_Enabled
            .btn課題目標_下へ移動.Enabled = is下へ_Enabled

        End With

    End Sub

    ''' <summary>
    ''' Gives each row a 1-based 行 from its table row and sets its TabIndex to the same value, so
    ''' tab order follows the on-screen order. 行番号更新 then refreshes the row's shown number. The
    ''' implicit conversion expects every child of the table to be a row control. The table is shown
    ''' when it has rows but is never hidden here.
    ''' </summary>
    Private Sub 課題と目標_採番()
        With クライアントForm
            For Each c As Control In .Tbl課題と目標一覧.Controls
                Dim a As Myサービス計画_提供サービス計画書_福祉用具_課題と目標_行 = c
                a.行 = .Tbl課題と目標一覧.GetPositionFromControl(a).Row + 1
                a.TabIndex = a.行
                a.行番号更新()
            Next

            If .Tbl課題と目標一覧.Controls.Count <> 0 Then
                .Tbl課題と目標一覧.Visible = True
            End If

        End With

        課題と目標_ボタン制御()

    End Sub

    ''' <summary>
    ''' 水平スクロール同期・課題と目標一覧
    ''' </summary>
    Private Sub クライアントForm_Pnl課題と目標一覧Header_Scroll(sender As Object, e As ScrollEventArgs)

        ' Only horizontal scrolling is handled. The header moves left by the scroll amount so its
        ' columns line up with the body. Example: NewValue 80 sets Left to -80.
        If e.ScrollOrientation = ScrollOrientation.VerticalScroll Then

            Exit Sub
        End If

        クライアントForm.tlp課題目標Header.Left = -e.NewValue

        ' Only when the OS version text contains "Windows 7" is the new value also written to the
        ' panel's horizontal scroll.
        If aシステム関係.GetOS_VersionInfo().IndexOf("Windows 7") <> -1 Then

            クライアントForm.Pnl課題と目標一覧.HorizontalScroll.Value = e.NewValue

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the header offset from the panel's current horizontal scroll value, because this
    ''' event carries no scroll value of its own.
    ''' </summary>
    Private Sub row_select_changed(sender As Object, e As EventArgs)

        クライアントForm.tlp課題目標Header.Left = -クライアントForm.Pnl課題と目標一覧.HorizontalScroll.Value

    End Sub


    ''' <summary>
    ''' Does the same as the issue-and-goal header handler, but for the selected-equipment header
    ''' and list.
    ''' </summary>
    Private Sub クライアントForm_Pnl選定福祉用具一覧Header_Scroll(sender As Object, e As ScrollEventArgs)

        If e.ScrollOrientation = ScrollOrientation.VerticalScroll Then

            Exit Sub
        End If

        クライアントForm.tlp選定福祉用具Header.Left = -e.NewValue

        If aシステム関係.GetOS_VersionInfo().IndexOf("Windows 7") <> -1 Then

            クライアントForm.Pnl選定福祉用具一覧.HorizontalScroll.Value = e.NewValue

        End If

    End Sub

    Private Sub row_select_changed_2(sender As Object, e As EventArgs)

        クライアントForm.tlp選定福祉用具Header.Left = -クライアントForm.Pnl選定福祉用具一覧.HorizontalScroll.Value

    End Sub

End Class

''' <summary>
''' The table name, field name and display string reach only the history and sample-text items. The
''' other items take no arguments.
''' </summary>
Public Class cMy福祉用具ContextMenu : Inherits ContextMenuStrip

    Public Sub New(Tbl_NAME As String,
                    Field_NAME As String,
                    Optional DisplayString履歴Or文例 As String = "")

        Me.Items.Add(New ContItem履歴_福祉用具(Tbl_NAME, Field_NAME, DisplayString履歴Or文例))
        Me.Items.Add(New ContItem文例_福祉用具(Tbl_NAME, Field_NAME, DisplayString履歴Or文例))
        Me.Items.Add(New ToolStripSeparator())
        Me.Items.Add(New ContItem元に戻す())
        Me.Items.Add(New ToolStripSeparator())
        Me.Items.Add(New ContItem切り取り())
        Me.Items.Add(New ContItemコピー())
        Me.Items.Add(New ContItem貼り付け())
        Me.Items.Add(New ContItem削除())
        Me.Items.Add(New ContItemすべて選択())

    End Sub

End Class

Public Class ContItem履歴_福祉用具 : Inherits ToolStripMenuItem
    Private mTbl_NAME As String
    Private mField_NAME As String
    Private DisplayString As String
    Public Sub New(Tbl_NAME As String,
                   Field_NAME As String,
                   iDisplayString As String)
        mTbl_NAME = Tbl_NAME
        mField_NAME = Field_NAME
        DisplayString = iDisplayString
        Me.Text = "履歴"
    End Sub

    ''' <summary>
    ''' Finds the target TextBox and opens the history dialog as a modal dialog. For an overwrite,
    ''' the limits are checked against the new value alone, and lines are counted on a blank TextBox
    ''' with the same font, size and Multiline setting. For an insert, the existing length is added
    ''' to the new length. A MaxLength or line limit of 0 means no limit. Example: MaxLength 100,
    ''' current text 60, value 50: the insert is refused (100 &lt; 110), but the overwrite is
    ''' allowed.
    ''' </summary>
    Private Sub ContItem履歴_Click(sender As Object, e As EventArgs) Handles MyBase.Click

        Dim tb As TextBox = SendTextBox(Me, sender)
        Dim 最大行数 As Integer = Text行数.Get最大行数(tb)

        Using Dlg As New Dlg履歴(mTbl_NAME, mField_NAME, tb.MaxLength, DisplayString, "")
        Dlg.ShowDialog(tb.TopLevelControl)

        If Dlg.Flg上書 = True Then
            If tb.MaxLength <> 0 AndAlso
                tb.MaxLength < Dlg.値.Length Then
                MsgBox("最大文字数を超えてしまうため、文章の上書を中止します。" & "最大文字数：" & tb.MaxLength.ToString)
                ' Exit Sub inside the Using block still disposes the dialog.
                Exit Sub
            End If
            Dim kt As New System.Windows.Forms.TextBox
            kt.Font = tb.Font
            kt.Size = tb.Size
            kt.Multiline = tb.Multiline
            If 最大行数 <> 0 AndAlso
                最大行数 < Text行数.Check行数(kt, kt.Text, Dlg.値) Then
                MsgBox("最大行数を超えてしまうため、文章の上書を中止します。" & "最大行数：" & 最大行数.ToString)
                Exit Sub
            End If
            ' Clearing the text leaves an empty selection, so assigning SelectedText makes the
            ' value the whole content.
            tb.Text = ""
            tb.SelectedText = Dlg.値
        ElseIf Dlg.Flg挿入 Then
            If tb.MaxLength <> 0 AndAlso
                tb.MaxLength < tb.Text.Length + Dlg.値.Length Then
                MsgBox("最大文字数を超えてしまうため、文章の挿入を中止します。" & "最大文字数：" & tb.MaxLength.ToString)
                Exit Sub
            End If
            If 最大行数 <> 0 AndAlso
                Text行数.Check行数(tb, tb.Text, Dlg.値) > 最大行数 Then
                MsgBox("最大行数を超えてしまうため、文章の挿入を中止します。" & "最大行数：" & 最大行数.ToString)
                Exit Sub
            End If
            tb.SelectedText = Dlg.値
        End If
        End Using
    End Sub
End Class

Public Class ContItem文例_福祉用具 : Inherits ToolStripMenuItem
    Private mTbl_NAME As String
    Private mField_NAME As String
    Private DisplayString As String

    Public Sub New(Tbl_NAME As String,
                   Field_NAME As String,
                   iDisplayString As String)
        mTbl_NAME = Tbl_NAME
        mField_NAME = Field_NAME
        DisplayString = iDisplayString
        Me.Text = "文例"
    End Sub

    ''' <summary>
    ''' Follows the same limit checks and overwrite/insert flow as the history item, but uses the
    ''' sample-text dialog.
    ''' </summary>
    Private Sub ContItem文例_Click(sender As Object, e As EventArgs) Handles MyBase.Click

        Dim tb As TextBox = SendTextBox(Me, sender)
        Dim 最大行数 As Integer = Text行数.Get最大行数(tb)

        Using Dlg As New Dlg文例(mTbl_NAME, mField_NAME, tb.MaxLength, DisplayString)
        Dlg.ShowDialog(tb.TopLevelControl)

        If Dlg.Flg上書 = True Then
            If tb.MaxLength <> 0 AndAlso
                tb.MaxLength < Dlg.値.Length Then
                MsgBox("最大文字数を超えてしまうため、文章の上書を中止します。" & "最大文字数：" & tb.MaxLength.ToString)
                Exit Sub
            End If
            Dim kt As New System.Windows.Forms.TextBox
            kt.Font = tb.Font
            kt.Size = tb.Size
            kt.Multiline = tb.Multiline
            If 最大行数 <> 0 AndAlso
                最大行数 < Text行数.Check行数(kt, kt.Text, Dlg.値) Then
                MsgBox("最大行数を超えてしまうため、文章の上書を中止します。" & "最大行数：" & 最大行数.ToString)
                Exit Sub
            End If
            tb.Text = ""
            tb.SelectedText = Dlg.値
            ' After an overwrite, the caret is placed at the end of the inserted text with nothing
            ' selected.
            tb.SelectionStart += tb.SelectionLength
            tb.SelectionLength = 0
        ElseIf Dlg.Flg挿入 Then
            If tb.MaxLength <> 0 AndAlso
                tb.MaxLength < tb.Text.Length + Dlg.値.Length Then
                MsgBox("最大文字数を超えてしまうため、文章の挿入を中止します。" & "最大文字数：" & tb.MaxLength.ToString)
                Exit Sub
            End If
            If 最大行数 <> 0 AndAlso
                Text行数.Check行数(tb, tb.Text, Dlg.値) > 最大行数 Then
                MsgBox("最大行数を超えてしまうため、文章の挿入を中止します。" & "最大行数：" & 最大行数.ToString)
                Exit Sub
            End If
            tb.SelectedText = Dlg.値
        End If
        End Using
    End Sub
End Class

''' <summary>
''' Wraps the equipment selection dialog as a screen. Picking an item from the category list loads
''' that rental's data and closes the dialog.
''' </summary>
Public Class cサービス計画_提供サービス計画書_福祉用具_選定福祉用具 : Inherits c画面_基本

    Public WithEvents クライアントForm As Dlgサービス計画_提供サービス計画書_福祉用具_選定福祉用具選択
    Public mData As cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具


    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function


    Public Sub New()
        クライアントForm = New Dlgサービス計画_提供サービス計画書_福祉用具_選定福祉用具選択
        mData = New cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具

        ' The current global client form is saved before this dialog replaces it. The replacement
        ' happens before CreateControlList runs.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm

        MyBase.CreateControlList()

        Call AddHandler_Sub()
    End Sub

    Public Sub AddHandler_Sub()

        AddHandler クライアントForm.OK_Button.Click, AddressOf OK_Button_Click
        AddHandler クライアントForm.FormClosing, AddressOf My_FormClosing

    End Sub

    ''' <summary>
    ''' Always returns True after resetting the dialog return value to 0, so OK always closes the
    ''' form.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        With mData
        End With

        Run.利用者一覧リスト付き_ダイアログ_戻り値 = 0

        Return True
    End Function

    Public Overrides Sub クライアントForm_Myプログラム開始()


    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    ''' <summary>
    ''' Loads the rental info for the picked key from the cache into mData, then goes through the OK
    ''' path, which closes the form.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Key As String)
        MyBase.カテゴリ別共通リスト_Click(PK_Key)

        With mData

            .LoadData_cデータ_登録_用具貸与(mCashManager.Get用具貸与情報(PK_Key))

        End With

        Call OK_Button_Click(Nothing, Nothing)
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.福祉用具貸与リスト
    End Function

    ''' <summary>
    ''' Runs the base closed handling and then closes the form. Closing fires My_FormClosing, which
    ''' runs the base handling a second time.
    ''' </summary>
    Public Overrides Sub 利用者一覧リスト付き_ダイアログ_Closed()
        MyBase.利用者一覧リスト付き_ダイアログ_Closed()

        クライアントForm.Close()

    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Notify非表示()

        Call 利用者一覧リスト付き_ダイアログ_Closed()

    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs)

        If IsDataOK(True) = False Then
            Exit Sub
        End If

        クライアントForm.Close()

    End Sub

    ''' <summary>
    ''' On any close, runs the base closed handling, closes the service-type balloon, hides the
    ''' category list and raises ev_利用者一覧リスト付き_ダイアログ_Closed to listeners.
    ''' </summary>
    Private Sub My_FormClosing(sender As Object, e As EventArgs)

        MyBase.利用者一覧リスト付き_ダイアログ_Closed()

        Call Run.Closedサービス種類吹き出し(False)

        Call カテゴリ別共通リスト_非表示()

        RaiseEvent ev_利用者一覧リスト付き_ダイアログ_Closed(Me, e)

    End Sub

    Public Event ev_利用者一覧リスト付き_ダイアログ_Closed(ByVal sender As Object, e As EventArgs)

End Class

''' <summary>
''' Holds the print settings: the personal-information suppression mode, the two flags for printing
''' the management number and the company's own details, and the consent-field wording. The
''' constructor sets all four through the properties.
''' </summary>
Public Class cデータ_サービス計画_提供サービス計画書_福祉用具_印刷オプション
    Private mIs個人情報印刷抑止 As FCLib.en.印刷_セキュリティ考慮
    Public Property Is個人情報印刷抑止 As FCLib.en.印刷_セキュリティ考慮
        Set(value As FCLib.en.印刷_セキュリティ考慮)
            mIs個人情報印刷抑止 = value
        End Set
        Get
            Return mIs個人情報印刷抑止
        End Get
    End Property
    Private mIs管理番号印刷 As Boolean
    Public Property Is管理番号印刷 As Boolean
        Set(value As Boolean)
            mIs管理番号印刷 = value
        End Set
        Get
            Return mIs管理番号印刷
        End Get
    End Property
    Private mIs自社情報印刷 As Boolean
    Public Property Is自社情報印刷 As Boolean
        Set(value As Boolean)
            mIs自社情報印刷 = value
        End Set
        Get
            Return mIs自社情報印刷
        End Get
    End Property
    Private m同意欄文言 As String
    Public Property 同意欄文言 As String
        Set(value As String)
            m同意欄文言 = value
        End Set
        Get
            Return m同意欄文言
        End Get
    End Property
    Public Sub New(Is個人情報印刷抑止 As FCLib.en.印刷_セキュリティ考慮,
                   Is管理番号印刷 As Boolean,
                   Is自社情報印刷 As Boolean,
                   同意欄文言 As String
                   )
        Me.Is個人情報印刷抑止 = Is個人情報印刷抑止
        Me.Is管理番号印刷 = Is管理番号印刷
        Me.Is自社情報印刷 = Is自社情報印刷
        Me.同意欄文言 = 同意欄文言
    End Sub
End Class
