' Guides the user through a four-item checklist before starting an external registration program.
' The constructor loads an RTF description into the rich text box. It also records once whether
' both cloud codes are set. Each checkbox change recounts the ticks, and the next button is
' enabled only when all four are ticked. A click then refuses to go on without cloud codes, needs
' OK from SmartValderiaDialogForm, and starts the registrar and waits for it to exit.
Imports System.Windows.Forms

Public Class SmartValderiaForm
    'チェックする個数
    Private Const CHECKBOX_MAX_COUNT As Integer = 4
    Private _valderiaWebURL As String = "https://www.vendor.example/smartdenso/"
    Private _existsCloudCode As Boolean = False

    Public Sub New()
        Me.InitializeComponent()
        '次に進む無効
        Me.Button1.Enabled = False

        Try
            ' GetSmartValderiaDescription writes the embedded RTF to disk and returns its path,
            ' and the box loads from that file. If anything here throws, the catch leaves the box
            ' as designed and the form still opens.
            Me.richTextBox1.LoadFile(SmartValderiaResourceManager.GetSmartValderiaDescription())
            Me.richTextBox1.DetectUrls = True
            ' SelectAll plus SelectionIndent indents every paragraph by 8 pixels. The Select with
            ' length 0 then collapses the selection at its start, so no text stays highlighted.
            Me.richTextBox1.SelectAll()
            Me.richTextBox1.SelectionIndent = 8
            Me.richTextBox1.Select(Me.richTextBox1.SelectionStart, 0)
        Catch ex As Exception

        End Try

        ' This is checked only here, so cloud codes registered while this form is open are not
        ' seen by the click handler.
        If (Not String.IsNullOrEmpty(FCLib.PropDB.FC_クラウドコード1) AndAlso (Not String.IsNullOrEmpty(FCLib.PropDB.FC_クラウドコード2))) Then
            Me._existsCloudCode = True
        End If

    End Sub
    ''' <summary>チェック数をカウントする</summary>
    Private Function CalcCheckedCount() As Integer
        ' The count runs from 0 to 4. For example, boxes 1, 2 and 4 ticked gives 3.
        Dim checkedCount As Integer = 0
        If (Me.CheckBox1.Checked) Then
            checkedCount += 1
        End If
        If (Me.CheckBox2.Checked) Then
            checkedCount += 1
        End If
        If (Me.CheckBox3.Checked) Then
            checkedCount += 1
        End If
        If (Me.CheckBox4.Checked) Then
            checkedCount += 1
        End If
        Return checkedCount
    End Function
    ''' <summary>次に進むの状態を更新する</summary>
    Private Function RefreshNextButtonEnableState() As Integer
        Dim checkedCount As Integer = Me.CalcCheckedCount()
        ' With 3 ticks, 3 < 4 keeps the button disabled, and only 4 ticks enable it.
        If (checkedCount < CHECKBOX_MAX_COUNT) Then
            '全てにチェックしていない時は使用不能
            Me.Button1.Enabled = False
        Else
            '全てにチェックした時は使用可能
            Me.Button1.Enabled = True
        End If
    End Function
    ''' <summary>
    ''' 次に進む
    '''   　SDRegister.exeを起動します。
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' This runs before the dialog, so a user without cloud codes never reaches the registrar.
        If Not Me._existsCloudCode Then
            Dim msg As String = String.Format("「認証番号の設定」でクラウドコードが未登録です。{0}《維持管理》〈TOP〉画面の「認証番号の設定」でご登録ください。{0}{0}クラウドコードがご不明の場合は、「維持管理」の{0}「FAXお問い合わせ票」にてご連絡ください。", Environment.NewLine)
            MessageBox.Show(msg)
            Return
        End If

        Dim checkedCount As Integer = Me.CalcCheckedCount()
        If (checkedCount > CHECKBOX_MAX_COUNT) Then
            Return
        End If
        'ダイヤログを開く
        Using dialogForm As New SmartValderiaDialogForm()
            dialogForm.ShowDialog(Me)
            ' Any result other than OK, including closing the dialog, ends here without starting
            ' the registrar.
            If (dialogForm.DialogResult <> System.Windows.Forms.DialogResult.OK) Then
                Return
            End If
            'SDRegister.exeの起動
            Try
                Using process As System.Diagnostics.Process = System.Diagnostics.Process.Start(SmartValderiaResourceManager.GetSmartValderiaRegister())
                    ' WaitForExit blocks the UI thread, so this form does not respond until the
                    ' registrar closes. Any exception from starting or waiting only shows a
                    ' message.
                    process.WaitForExit()
                End Using
            Catch ex As Exception
                MessageBox.Show("申込みフォームの起動に失敗しました")
            End Try

        End Using

    End Sub
    ''' <summary>リンクをクリック</summary>
    Private Sub RichTextBox1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles richTextBox1.LinkClicked
        ' Opens the URL that DetectUrls found in the description text, using the shell's default
        ' handler.
        Process.Start(e.LinkText)
    End Sub

#Region "RefreshNextButtonEnableState"
    ''' <summary>クラウドコードを確認しました。</summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Every handler recomputes from the state of all four boxes, so unticking any box disables
        ' the button again.
        Call Me.RefreshNextButtonEnableState()
    End Sub
    ''' <summary>国保連への手続を完了しました。</summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Call Me.RefreshNextButtonEnableState()
    End Sub
    ''' <summary>委任状の準備が完了しました。</summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        Call Me.RefreshNextButtonEnableState()
    End Sub
    ''' <summary>こちらのサービスのみに登録済です。</summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        Call Me.RefreshNextButtonEnableState()
    End Sub
#End Region
    ''' <summary>スマート伝送ページ</summary>
    Private Sub ValderiaWeb_LinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ValderiaWeb_LinkLabel.LinkClicked
        Process.Start(Me._valderiaWebURL)
    End Sub
End Class
