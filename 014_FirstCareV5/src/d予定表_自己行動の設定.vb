' A dialog for editing one schedule entry's text, colour and visibility. On load it copies the
' fields of 予定表_データ into the controls and fills the group combo. OK writes the controls back into
' that same object and closes with DialogResult.OK, while Cancel closes without writing. The
' caller must assign 予定表_データ before showing the form, because Load reads it at once.
Imports FirstCareV5.cデータ_予定表
Imports FCLib.fc.d日付関係
Imports FCLib

Public Class d予定表_自己行動の設定
    ''' <summary>
    ''' Edited in place, so after OK the caller reads the new values from the object it passed in.
    ''' </summary>
    Public 予定表_データ As cデータ_予定表

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' A group is required only when the group-limited option is chosen.
        If radio指定グループ限定.Checked AndAlso cmbグループ指定.SelectedItem Is Nothing Then
            MsgBox("グループを指定してください")
            Return
        End If
        ' The prompt says 変更 for an entry loaded from the database and 登録 otherwise.
        If MsgBox(IIf(予定表_データ.IsDBLoad, "変更", "登録") & "しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        With 予定表_データ
            .内容 = TextBox1.Text

            ' Black is the fallback, and any checked colour radio overwrites it.
            .色 = "黒"
            If radio青色.Checked Then .色 = "青"
            If radio緑色.Checked Then .色 = "緑"
            If radio赤色.Checked Then .色 = "赤"

            ' Both fields are cleared first, so choosing public leaves them empty strings.
            .公開モード = ""
            .限定グループまたは職種名 = ""
            If radio指定グループ限定.Checked Then
                .公開モード = "グループ限定"
                .限定グループまたは職種名 = CType(cmbグループ指定.SelectedItem, cComboData).内部キー
                ' Saved as the default group for new entries, which Load reads back when the entry
                ' has no group.
                PropIni.予定表_グループ名 = .限定グループまたは職種名
            ElseIf radio非公開.Checked Then
                .公開モード = "非公開"
            End If

        End With

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub d予定表_事業所_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim s As String = ""
        s = s & FCLib.fc.d日付関係.日付D_Int(予定表_データ.対象年月日) & "日"
        Dim s1 As String = ""
        s1 = FCLib.fc.d日付関係.曜日_カッコつき1文字(予定表_データ.対象年月日)
        s = s & s1
        With 予定表_データ

            Label1.Text = s
            ' Holidays and Sundays show in dark red and Saturdays in blue.
            If mCashManager.Holiday.IsHoliday(.対象年月日) OrElse InStr(s1, "日") > 0 Then
                Label1.ForeColor = Color.FromArgb(192, 0, 0)
            ElseIf InStr(s1, "土") > 0 Then
                Label1.ForeColor = Color.Blue
            End If

            TextBox1.Text = .内容

            radio黒色.Checked = True
            If .色 = "青" Then
                radio青色.Checked = True
            ElseIf .色 = "緑" Then
                radio緑色.Checked = True
            ElseIf .色 = "赤" Then
                radio赤色.Checked = True
            End If
            ' The handlers are attached before the radios are set, so the assignments below run
            ' radioButtonClick and keep the combo's Enabled state in step.
            AddHandler radio公開する.CheckedChanged, AddressOf radioButtonClick
            AddHandler radio指定グループ限定.CheckedChanged, AddressOf radioButtonClick
            AddHandler radio非公開.CheckedChanged, AddressOf radioButtonClick

            radio公開する.Checked = True

            ' An empty or unmatched mode keeps the public option checked.
            If InStr(.公開モード, "グループ") > 0 Then
                radio指定グループ限定.Checked = True
            ElseIf InStr(.公開モード, "非公開") > 0 Then
                radio非公開.Checked = True
            End If

            Dim strCode As String = .限定グループまたは職種名
            If "" = strCode Then '新顔の時
                strCode = PropIni.予定表_グループ名
            End If

            Dim a As List(Of cデータ_連絡メール_グループ.cリスト_連絡メール_グループ)

            a = cデータ_連絡メール_グループ.Get連絡メール_グループ_リスト(Nothing, PropRes.LoginUserId)
            cデータ_連絡メール_グループ.MakeメールグループCombo(Me.cmbグループ指定, a, strCode, False)

        End With
    End Sub

    Private Sub radioButtonClick(sender As Object, e As EventArgs)
        ' The combo is usable only while the group-limited option is checked.
        cmbグループ指定.Enabled = radio指定グループ限定.Checked
    End Sub
End Class
