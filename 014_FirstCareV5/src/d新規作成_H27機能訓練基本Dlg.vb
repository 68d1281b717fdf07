''' <summary>
''' A modal dialog that collects options for creating a new record. The constructor copies the
''' caller's combo items into its own combo, selects the given index, and sets the date and checkbox
''' defaults. OK publishes the date, the selected item's internal key and its index through public
''' fields, and saves the import checkbox to PropIni_. Callers read these fields after checking
''' DialogResult.
''' </summary>
Public Class d新規作成_H27機能訓練基本Dlg
    Public 新規作成日 As Date
    Public PK通所介護計画書 As String
    Public 通所介護計画書selectedIndex As Integer

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' RadioButton2 needs at least one record, so this returns with the dialog open and the
        ' public fields untouched.
        If (Me.RadioButton2.Checked = True) And (mDataCount = 0) Then
            MsgBox("複写するデータが存在しません。")
            Exit Sub
        End If
        DialogResult = Windows.Forms.DialogResult.OK
        新規作成日 = Me.Date作成日._My日付
        ' With no selection the key keeps its prior value and the index becomes -1.
        If Me.cmb計画作成日.SelectedItem IsNot Nothing Then
            PK通所介護計画書 = DirectCast(Me.cmb計画作成日.SelectedItem, FCLib.cComboData).内部キー
        End If
        通所介護計画書selectedIndex = Me.cmb計画作成日.SelectedIndex
        PropIni_.Is通所介護_データ取り込み = If(chkデータ取り込み.Checked = True, "1", "0")
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' A count of zero disables RadioButton2 in the constructor.
    ''' </summary>
    Private mDataCount As Integer = 0    '入居者別のレコード件数
    Public Sub New(cmbData As ComboBox, ByVal index As Integer, ByVal DataCount As Integer, Optional ByVal defalutCreateDate As Date = Nothing)
        mDataCount = DataCount    '入居者別のレコード件数
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        Me.grp計画書.Visible = True
        Me.cmb計画作成日.Visible = True
        Me.RadioButton2.Enabled = If(0 < mDataCount, True, False)

        Dim bFlg As Boolean = False
        Select Case PropIni_.Is通所介護_データ取り込み
            ' A setting that was never saved counts as checked, so only an explicit "0" unchecks
            ' the box.
            Case ""
                bFlg = True
            Case "1"
                bFlg = True
            Case Else
        End Select
        Me.chkデータ取り込み.Checked = bFlg

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        If (cmbData.Items.Count > 0) Then
            For ix As Integer = 0 To cmbData.Items.Count - 1
                cmb計画作成日.Items.Add(cmbData.Items(ix))
            Next
            ' The index must be valid for the copied list; for example, index 3 with only 2 items
            ' throws.
            cmb計画作成日.SelectedIndex = index

        Else
            Me.grp計画書.Enabled = False
            Me.cmb計画作成日.Enabled = False
        End If

        ' If isNullDate treats the argument as null, the current time is used.
        Me.Date作成日._My日付 = If(FCLib.mAdo.isNullDate(defalutCreateDate), Now(), defalutCreateDate)

        Dim msg As String = ""
        Me.gbタイトル.Text = msg & "  新規作成時のオプション"

    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        ' The import checkbox and its labels are active only while RadioButton1 is checked.
        If RadioButton1.Checked = True Then
            Me.chkデータ取り込み.Enabled = True
            Me.Label1.ForeColor = Color.Black
            Me.Label2.ForeColor = Color.Black
            Me.Label3.ForeColor = Color.Black
        Else
            Me.chkデータ取り込み.Enabled = False
            Me.Label1.ForeColor = Color.DarkGray
            Me.Label2.ForeColor = Color.DarkGray
            Me.Label3.ForeColor = Color.DarkGray
        End If
    End Sub
End Class
