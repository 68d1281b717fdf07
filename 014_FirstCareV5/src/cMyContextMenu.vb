' Provides the right-click menu for text boxes and a second one-item menu for side buttons. The
' text-box menu is built once with every insert and edit item. Each time it opens, it hides every
' item whose text is not in the list chosen for its field name. Insert items open a dialog owned
' by the text box's top-level form and write the result into the text box's selection. The history
' and sample items also restore the selection and check length and line limits through Text行数
' before inserting. DialogEventArgs hands the period dialog to that item's events, and
' cBrivariaMethods holds shared display helpers.
Option Strict On
Option Explicit On

Imports FcLib.fc.LikeFunction
Imports FCLib.cCalc
Imports FCLib.fc.Cast
Imports FCLib
Imports FCLib.fc
Imports System.ComponentModel


''' <summary>
''' The item set depends on which constructor built the menu: the field-bound one for text boxes, or
''' the side-button one that forwards clicks through _MyContextMenu_Click.
''' </summary>
Public Class cMyContextMenu
    Inherits ContextMenuStrip

    ''' <summary>
    ''' Set by the first constructor; mField_NAME also decides which items the Opening handler
    ''' leaves visible.
    ''' </summary>
    Private mTbl_NAME, mField_NAME As String

    ''' <summary>
    ''' Raised with the clicked item's text when the side-button settings item is clicked.
    ''' </summary>
    Public Event _MyContextMenu_Click(ByVal m機能文字列 As String)

    '****
    '**** コンテキストメニュー
    Public Sub New(ByVal Tbl_NAME As String, ByVal Field_NAME As String, Optional ByVal DisplayString履歴Or文例 As String = "", Optional ByRef _cmb分類 As MySentakuCombo = Nothing, Optional ByRef _cmb場所 As MySentakuCombo = Nothing)
        ' Items are added in display order. The two separators have empty text, which is why the
        ' visibility list in the Opening handler starts with an empty string. The display string
        ' and the combos go only to the history and sample items.
        mTbl_NAME = Tbl_NAME
        mField_NAME = Field_NAME
        Me.Items.Add(New ContItem履歴(mTbl_NAME, mField_NAME, DisplayString履歴Or文例))
        Me.Items.Add(New ContItem文例(mTbl_NAME, mField_NAME, DisplayString履歴Or文例, _cmb分類, _cmb場所))
        Me.Items.Add(New ContItem期間)
        Me.Items.Add(New ContItem日付)
        Me.Items.Add(New ContItemヒストリー(mField_NAME))
        Me.Items.Add(New ContItem事業所)
        Me.Items.Add(New ToolStripSeparator)
        Me.Items.Add(New ContItem元に戻す)
        Me.Items.Add(New ToolStripSeparator)
        Me.Items.Add(New ContItem切り取り)
        Me.Items.Add(New ContItemコピー)
        Me.Items.Add(New ContItem貼り付け)
        Me.Items.Add(New ContItem削除)
        Me.Items.Add(New ContItemすべて選択)

    End Sub

    ''' <summary>
    ''' Runs on every opening, so visibility is recomputed for the field each time. When the source
    ''' control is not a TextBox nothing is changed, and the items keep whatever visibility they
    ''' already had.
    ''' </summary>
    Private Sub cMyContextMenu_Opening1(sender As Object, e As CancelEventArgs) Handles Me.Opening
        'txtのコンテキストメニューのみ制御する。
        If TypeOf SourceControl Is TextBox Then
            Dim txt = TryCast(SourceControl, TextBox)
            Dim lst As New List(Of String)
            ' This empty entry keeps both separators visible, since their Text is empty.
            lst.Add("")
            lst.Add("元に戻す")
            lst.Add("切り取り")
            lst.Add("コピー")
            lst.Add("貼り付け")
            lst.Add("削除")
            lst.Add("すべて選択")
            ' Each case adds that field's insert items to the edit items. For example, 病名_1 shows
            ' 履歴(リスト) plus the edit items, while 利用者年齢 and an empty field name show only the edit
            ' items. Any unlisted field name gets 履歴 and 文例.
            Select Case mField_NAME
                Case "長期目標", "短期目標"
                    lst.Add("履歴")
                    lst.Add("文例")
                    Me.StripMenuChanged(lst)
                Case "提供事業所", "事業所"
                    lst.Add("事業所")
                    Me.StripMenuChanged(lst)
                Case "サービス種別", "頻度", "照会先", "回答者氏名", "病名_1", "病名_2", "病名_3", "病名_4", "医療機関_1", "医療機関_2", "医療機関_3", "医療機関_4"
                    lst.Add("履歴(リスト)")
                    Me.StripMenuChanged(lst)
                Case "長期目標_期間", "短期目標_期間", "期間"
                    lst.Add("期間")
                    Me.StripMenuChanged(lst)
                Case "担当者会議（出席者）"
                    lst.Add("履歴(リスト)")
                    Me.StripMenuChanged(lst)
                Case "照会年月日ver3", "回答年月日ver3", "新_年月日_1", "新_年月日_2", "新_年月日_3", "新_年月日_4", "診断名1_発症年月日", "診断名2_発症年月日", "診断名3_発症年月日", "情報提供日"
                    lst.Add("日付")
                    Me.StripMenuChanged(lst)
                Case "利用者年齢"
                    Me.StripMenuChanged(lst)
                Case "実績報告FAX送信票コメント", "到達確認FAXコメント"
                    lst.Add("文例")
                    Me.StripMenuChanged(lst)
                Case ""
                    Me.StripMenuChanged(lst)
                Case Else
                    lst.Add("履歴")
                    lst.Add("文例")
                    Me.StripMenuChanged(lst)
            End Select
        End If
    End Sub



    ''' <summary>
    ''' An item ends visible only if its Text equals some list entry. Each mismatch hides it until a
    ''' match shows it and stops the inner loop; コピー, for example, is hidden by the first three
    ''' entries and then shown by the fourth. Matching is exact, so renaming an item's Text also
    ''' means changing the lists in the Opening handler.
    ''' </summary>
    Private Sub StripMenuChanged(ByVal VisibleMenuList As List(Of String))
        For Each item As ToolStripItem In Me.Items
            For Each i As String In VisibleMenuList
                If item.Text = i Then
                    item.Visible = True
                    Exit For
                Else
                    item.Visible = False
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Side-button menu: it holds only the settings item and relays that item's click, with the
    ''' item's text, through _MyContextMenu_Click.
    ''' </summary>
    Public Sub New(ByVal iサイドボタン_番号 As Integer)
        mサイドボタン_番号 = iサイドボタン_番号
        Dim ctx As New ContextItemダイアログ設定
        AddHandler ctx._MyContexMenu_SideButton_Click, AddressOf ContextItemダイアログ設定_MyContexMenu_SideButton_Click
        Me.Items.Add(ctx)
    End Sub
    Private Sub ContextItemダイアログ設定_MyContexMenu_SideButton_Click(ByVal iクリック文字列 As String)
        RaiseEvent _MyContextMenu_Click(iクリック文字列)
    End Sub


    ''' <summary>
    ''' Side-button number stored by the side-button constructor.
    ''' </summary>
    Private mサイドボタン_番号 As Integer
    ''' <summary>
    ''' Menu item that raises _MyContexMenu_SideButton_Click with its own Text when clicked.
    ''' </summary>
    Public Class ContextItemダイアログ設定
        Inherits ToolStripMenuItem
        Public Event _MyContexMenu_SideButton_Click(ByVal iクリック文字列 As String)
        Public Sub New()
            Me.Text = "サイドボタンの設定..."
        End Sub
        Private Sub Me_Click(sender As Object, e As EventArgs) Handles Me.Click
            RaiseEvent _MyContexMenu_SideButton_Click(Me.Text)
        End Sub
    End Class

    ''' <summary>
    ''' Menu item that calls Run.DispatchPage for the 利用者情報 tab and its 利用者情報_基本 sheet, passing 0
    ''' and False.
    ''' </summary>
    Public Class ContextItem利用者_基本
        Inherits ToolStripMenuItem
        Public Sub New()
            Me.Text = "利用者情報(基本)"
        End Sub
        Private Sub Me_Click(sender As Object, e As EventArgs) Handles Me.Click
            Run.DispatchPage(en.タブボタン_番号.利用者情報, en.タブシート_番号.利用者情報_基本, 0, False)
        End Sub
    End Class



End Class

''' <summary>
''' Opens Dlg履歴 for the bound table and field and puts the chosen text into the text box. The text
''' either replaces all existing text or is inserted at the selection.
''' </summary>
Public Class ContItem履歴
    Inherits ToolStripMenuItem
    Private mTbl_NAME, mField_NAME As String, DisplayString As String
    Public Sub New(ByVal Tbl_NAME As String, ByVal Field_NAME As String, ByVal iDisplayString As String)
        mTbl_NAME = Tbl_NAME
        mField_NAME = Field_NAME
        DisplayString = iDisplayString
        Me.Text = "履歴"

    End Sub
    Private Sub ContItem履歴_Click(sender As Object, e As EventArgs) Handles Me.Click
        Dim tb = SendTextBox(Me, sender)
        ' The selection is saved before the dialog opens and restored afterwards if it moved while
        ' the dialog was shown. This keeps the insertion where the user had placed it.
        Dim s, l As Integer
        s = tb.SelectionStart
        l = tb.SelectionLength
        ' History for 経過記録_内容 is read under 支援経過内容. The field itself is reassigned, so later
        ' clicks on this item pass the new name directly.
        If mField_NAME = "経過記録_内容" Then
            mField_NAME = "支援経過内容"
        End If
        Using dlg As New Dlg履歴(mTbl_NAME, mField_NAME, tb.MaxLength, DisplayString, "")


        '----

        dlg.ShowDialog(tb.TopLevelControl)
        If (tb.SelectionStart <> s OrElse tb.SelectionLength <> l) Then
            tb.Select(s, l)
        End If
        ' Overwrite clears the text first, so SelectedText becomes the whole content; insert
        ' replaces only the current selection.
        If dlg.Flg上書 Then
            tb.Text = ""
            tb.SelectedText = dlg.値
        ElseIf dlg.Flg挿入 Then
            ' A MaxLength of 0 means no limit. The check adds the whole current length to the
            ' value's length. With MaxLength 100, 90 characters already present and a 15-character
            ' value, it shows a message and leaves the text unchanged.
            If tb.MaxLength <> 0 AndAlso tb.MaxLength < (tb.Text.Length + dlg.値.Length) Then
                MsgBox("最大文字数を超えてしまうため、文章の挿入を中止します。最大文字数：" & tb.MaxLength.ToString)
                Exit Sub
            End If

            ' A limit of 0 from the Tag means no line limit. Otherwise the predicted line count
            ' after insertion is compared with the limit: a limit of 5 and a prediction of 6 lines
            ' stops the insert.
            Dim iMaxGyosu As Integer = Text行数.Get最大行数(tb)
            If iMaxGyosu <> 0 AndAlso iMaxGyosu < Text行数.Check行数(tb, tb.Text, dlg.値) Then
                MsgBox("最大行数を超えてしまうため、文章の挿入を中止します。最大行数：" & iMaxGyosu.ToString)
                Exit Sub
            End If

            tb.SelectedText = dlg.値
        End If
        End Using
    End Sub

End Class


''' <summary>
''' Same flow as ContItem履歴 but with Dlg文例, except for the 経過記録_内容 field. That field uses
''' Dlg経過記録_内容, which also supplies a category and a place for the optional combos.
''' </summary>
Public Class ContItem文例
    Inherits ToolStripMenuItem
    Private mTbl_NAME, mField_NAME As String, DisplayString As String
    Private cmb分類 As MySentakuCombo
    Private cmb場所 As MySentakuCombo

    Public Sub New(ByVal Tbl_NAME As String, ByVal Field_NAME As String, ByVal iDisplayString As String, Optional ByRef _cmb分類 As MySentakuCombo = Nothing, Optional ByRef _cmb場所 As MySentakuCombo = Nothing)
        mTbl_NAME = Tbl_NAME
        mField_NAME = Field_NAME
        DisplayString = iDisplayString
        Me.Text = "文例"
        cmb分類 = _cmb分類
        cmb場所 = _cmb場所
    End Sub
    Private Sub ContItem文例_Click(sender As Object, e As EventArgs) Handles Me.Click
        Dim tb = SendTextBox(Me, sender)
        Dim s, l As Integer
        s = tb.SelectionStart
        l = tb.SelectionLength
        If mField_NAME <> "経過記録_内容" Then
            Using dlg As New Dlg文例(mTbl_NAME, mField_NAME, tb.MaxLength, DisplayString)
            '----
            dlg.ShowDialog(tb.TopLevelControl)
            If (tb.SelectionStart <> s OrElse tb.SelectionLength <> l) Then
                tb.Select(s, l)
            End If
            If dlg.Flg上書 Then
                tb.Text = ""
                tb.SelectedText = dlg.値
            ElseIf dlg.Flg挿入 Then
                If tb.MaxLength <> 0 AndAlso tb.MaxLength < (tb.Text.Length + dlg.値.Length) Then
                    MsgBox("最大文字数を超えてしまうため、文章の挿入を中止します。最大文字数：" & tb.MaxLength.ToString)
                    Exit Sub
                End If

                Dim iMaxGyosu As Integer = Text行数.Get最大行数(tb)
                If iMaxGyosu <> 0 AndAlso iMaxGyosu < Text行数.Check行数(tb, tb.Text, dlg.値) Then
                    MsgBox("最大行数を超えてしまうため、文章の挿入を中止します。最大行数：" & iMaxGyosu.ToString)
                    Exit Sub
                End If
                tb.SelectedText = dlg.値
            End If
            End Using
        Else
            ' This branch does not restore the saved selection after the dialog closes. The combos
            ' are filled only when they were passed in and the dialog returned a category or a
            ' non-empty place.
            Using dlg As New Dlg経過記録_内容(mTbl_NAME, mField_NAME, tb.MaxLength, "経過記録 内容")
            '----
            dlg.ShowDialog(tb.TopLevelControl)

            If dlg.Flg上書 Then
                tb.Text = ""
                tb.SelectedText = dlg.値
                If Me.cmb分類 IsNot Nothing AndAlso dlg.get分類comboData IsNot Nothing Then
                    cmb分類.ComboBox1.Text = dlg.get分類comboData.ToString
                End If
                If Me.cmb場所 IsNot Nothing AndAlso dlg.get場所 <> "" Then
                    cmb場所.ComboBox1.Text = dlg.get場所
                End If
            ElseIf dlg.Flg挿入 Then
                If tb.MaxLength <> 0 AndAlso tb.MaxLength < (tb.Text.Length + dlg.値.Length) Then
                    MsgBox("最大文字数を超えてしまうため、文章の挿入を中止します。最大文字数：" & tb.MaxLength.ToString)
                    Exit Sub
                End If

                Dim iMaxGyosu As Integer = Text行数.Get最大行数(tb)
                If iMaxGyosu <> 0 AndAlso iMaxGyosu < Text行数.Check行数(tb, tb.Text, dlg.値) Then
                    MsgBox("最大行数を超えてしまうため、文章の挿入を中止します。最大行数：" & iMaxGyosu.ToString)
                    Exit Sub
                End If
                tb.SelectedText = dlg.値
                If Me.cmb分類 IsNot Nothing AndAlso dlg.get分類comboData IsNot Nothing Then
                    cmb分類.ComboBox1.Text = dlg.get分類comboData.ToString
                End If
                If Me.cmb場所 IsNot Nothing AndAlso dlg.get場所 <> "" Then
                    cmb場所.ComboBox1.Text = dlg.get場所
                End If
            End If
            End Using
        End If


    End Sub
End Class

''' <summary>
''' Inserts a value chosen in Dlg計画書_ヒストリー挿入 for the field. Its text is 履歴(リスト), which is the name
''' the Opening handler matches.
''' </summary>
Public Class ContItemヒストリー
    Inherits ToolStripMenuItem
    Private mField_NAME As String

    Public Sub New(ByVal Field_NAME As String)
        mField_NAME = Field_NAME
        Me.Text = "履歴(リスト)"
    End Sub
    Private Sub ContItemヒストリー_Click(sender As Object, e As EventArgs) Handles Me.Click
        Dim tb = SendTextBox(Me, sender)
        Using dlg As New Dlg計画書_ヒストリー挿入(mField_NAME)
        '----
        dlg.ShowDialog(tb.TopLevelControl)
        ' The dialog's 値 replaces the selection without checking how the dialog closed and without
        ' any length or line check.
        tb.SelectedText = dlg.値
        End Using
    End Sub
End Class

''' <summary>
''' Opens Dlg期間挿入 and writes its 期間Str into the selection.
''' </summary>
Public Class ContItem期間
    Inherits ToolStripMenuItem

    Public Event DialogOpening As EventHandler(Of DialogEventArgs(Of Dlg期間挿入))
    Public Event DialogClosed As EventHandler(Of DialogEventArgs(Of Dlg期間挿入))

    Public Sub New()
        Me.Text = "期間"
    End Sub
    Private Sub ContItem期間_Click(sender As Object, e As EventArgs) Handles Me.Click
        Dim tb = SendTextBox(Me, sender)
        Using dlg As New Dlg期間挿入
            ' Subscribers receive the dialog before it is shown, so they can set it up, and again
            ' after it closes, so they can read it. Both events come before the selection is
            ' replaced.
            RaiseEvent DialogOpening(Me, New DialogEventArgs(Of Dlg期間挿入)(dlg))
            dlg.ShowDialog(tb.TopLevelControl)
            RaiseEvent DialogClosed(Me, New DialogEventArgs(Of Dlg期間挿入)(dlg))
            tb.SelectedText = dlg.期間Str
        End Using

    End Sub
End Class

Public Class ContItem日付
    Inherits ToolStripMenuItem
    Public Sub New()
        Me.Text = "日付"
    End Sub
    Private Sub ContItem日付_Click(sender As Object, e As EventArgs) Handles Me.Click
        Dim tb = SendTextBox(Me, sender)
        Using dlg As New Dlg日付挿入
        '----
        dlg.ShowDialog(tb.TopLevelControl)
        ' As with the other simple insert items, the dialog's string is written without a result
        ' or limit check.
        tb.SelectedText = dlg.日付Str
        End Using
    End Sub
End Class

Public Class ContItem事業所
    Inherits ToolStripMenuItem
    Public Sub New()
        Me.Text = "事業所"
    End Sub
    Private Sub ContItem事業所_Click(sender As Object, e As EventArgs) Handles Me.Click
        Dim tb = SendTextBox(Me, sender)
        ' The dialog receives the text box's Name.
        Using dlg As New Dlg計画書_事業所挿入(tb.Name)
        '----
        dlg.ShowDialog(tb.TopLevelControl)
        tb.SelectedText = dlg.値
        End Using
    End Sub
End Class

Public Class ContItem元に戻す
    Inherits ToolStripMenuItem
    Public Sub New()
        Me.Text = "元に戻す"
    End Sub
    Private Sub ContItem元に戻す_Click(sender As Object, e As EventArgs) Handles Me.Click
        Dim tb = SendTextBox(Me, sender)
        '---
        tb.Undo()
    End Sub
End Class

Public Class ContItem切り取り
    Inherits ToolStripMenuItem
    Public Sub New()
        Me.Text = "切り取り"
    End Sub
    Private Sub ContItem_Click(sender As Object, e As EventArgs) Handles Me.Click
        Dim tb = SendTextBox(Me, sender)
        '---
        tb.Cut()
    End Sub
End Class
Public Class ContItemコピー
    Inherits ToolStripMenuItem
    Public Sub New()
        Me.Text = "コピー"
    End Sub
    Private Sub ContItem_Click(sender As Object, e As EventArgs) Handles Me.Click
        Dim tb = SendTextBox(Me, sender)
        '---
        tb.Copy()
    End Sub
End Class
Public Class ContItem貼り付け
    Inherits ToolStripMenuItem
    Public Sub New()
        Me.Text = "貼り付け"
    End Sub
    Private Sub ContItem_Click(sender As Object, e As EventArgs) Handles Me.Click
        Dim tb = SendTextBox(Me, sender)
        '---
        tb.Paste()
    End Sub
End Class

Public Class ContItem削除
    Inherits ToolStripMenuItem
    Public Sub New()
        Me.Text = "削除"
    End Sub
    Private Sub ContItem_Click(sender As Object, e As EventArgs) Handles Me.Click
        Dim tb = SendTextBox(Me, sender)
        '---
        tb.SelectedText = ""
    End Sub
End Class
Public Class ContItemすべて選択
    Inherits ToolStripMenuItem
    Public Sub New()
        Me.Text = "すべて選択"
    End Sub
    Private Sub ContItem_Click(sender As Object, e As EventArgs) Handles Me.Click
        Dim tb = SendTextBox(Me, sender)
        '---
        tb.SelectAll()
    End Sub
End Class
''' <summary>
''' Line-count helpers for the insert checks. One predicts how many lines a text box would show
''' after an insertion; the other reads the line limit from the text box's Tag.
''' </summary>
Public Class Text行数
    ''' <summary>
    ''' Win32 SendMessage, called here with EM_GETLINECOUNT.
    ''' </summary>
    Public Declare Function SendMessage Lib "User32.Dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Public Const EM_REPLACESEL As Integer = &HC2
    Public Const EM_GETLINECOUNT As Integer = &HBA

    ''' <summary>
    ''' Builds a throwaway TextBox with the same font, size and multiline setting and inserts addmsg
    ''' into msg at tb's SelectionStart. It then asks Windows for the line count, which includes
    ''' word-wrapped lines. Reading Handle creates the window so the message can be answered, and
    ''' the Using block disposes it.
    ''' </summary>
    Public Shared Function Check行数(ByVal tb As TextBox, ByVal msg As String, addmsg As String) As Integer
        Dim i As Integer
        Using Tsttb As New TextBox
            Tsttb.Font = tb.Font
            Tsttb.Size = tb.Size
            Tsttb.Multiline = tb.Multiline
            Tsttb.Text = msg.Insert(tb.SelectionStart, addmsg)
            i = SendMessage(Tsttb.Handle, EM_GETLINECOUNT, 0, 0)
            Return i
        End Using
    End Function
    Public Shared Function Get最大行数(ByVal tb As TextBox) As Integer
        ' The Tag is read as a comma-separated list whose last element, if it starts with L in
        ' either case, carries the limit. For example, a Tag of "A,L5" gives 5, while an empty Tag
        ' or "A,5" gives 0, which callers treat as no limit.
        If tb.Tag Is Nothing OrElse "" = CStr(tb.Tag) Then Return 0
        Dim GyoData() As String
        GyoData = Split(CStr(tb.Tag), ",")
        If "L" <> UCase(Mid(GyoData(GyoData.Length - 1), 1, 1)) Then Return 0
        Dim ii As Integer = 0
        ii = ToInt(Mid(GyoData(GyoData.Length - 1), 2), False)
        Return ii

    End Function
End Class


''' <summary>
''' Event arguments that hand a form instance to subscribers; ContItem期間 uses them to expose its
''' Dlg期間挿入.
''' </summary>
Public Class DialogEventArgs(Of T As Form)
    Inherits EventArgs

    Private ReadOnly mDialog As T

    Public ReadOnly Property Dialog() As T
        Get
            Return mDialog
        End Get
    End Property

    Public Sub New(dialog As T)
        mDialog = dialog
    End Sub

End Class
Public Class cBrivariaMethods

    Public Shared BackColor経過記録_ご家族へ公開 As Color = Color.FromArgb(235, 240, 223)
    ''' <summary>
    ''' Returns 返却Str, empty by default, when mAdo.isNullDate reports the date as null. Otherwise it
    ''' formats the date with d日付関係.和暦YMD, passing False.
    ''' </summary>
    Public Shared Function Get和暦YMD_Null文字返却(ByVal iDate As Date, Optional 返却Str As String = "") As String
        If mAdo.isNullDate(iDate) Then
            Return 返却Str
        Else
            Return d日付関係.和暦YMD(iDate, False)
        End If
    End Function


End Class
