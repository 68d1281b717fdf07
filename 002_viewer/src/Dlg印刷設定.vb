''' <summary>The print settings of the billing forms and lists (FirstCare.ini [印刷オプション]).</summary>
Public Class Dlg印刷設定
    Inherits Form

    ''' <summary>The groups loaded (set by the caller).</summary>
    Public ListRecord As List(Of cListRecord)
    Public IsOk As Boolean = False

    Private ReadOnly chk五十音ソート As New CheckBox With {.Text = "利用者を五十音順に並べる"}
    Private ReadOnly chk様式番号位置_右 As New CheckBox With {.Text = "様式番号を右に印刷する"}
    Private ReadOnly chk様式二一覧分割 As New CheckBox With {.Text = "様式第二の一覧を予防と分ける"}
    Private ReadOnly chk様式二事業所分割 As New CheckBox With {.Text = "様式第二を事業所ごとに分ける"}
    Private ReadOnly chk様式十一一覧_包括ソート As New CheckBox With {.Text = "様式第十一の一覧を包括順に並べる"}
    Private ReadOnly chk様式十一_委託時印刷 As New CheckBox With {.Text = "委託時も様式第十一を印刷する"}
    Private ReadOnly chkページ数表記なし As New CheckBox With {.Text = "１枚のときページ数を印刷しない"}
    Private ReadOnly chk総括表枚数Is件数 As New CheckBox With {.Text = "総括表の件数に枚数を印刷する"}
    Private ReadOnly btnOK As New Button With {.Text = "OK", .Size = New Size(90, 28)}
    Private ReadOnly btnキャンセル As New Button With {.Text = "キャンセル", .Size = New Size(90, 28), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "印刷設定"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        Dim y As Integer = 12
        For Each c As CheckBox In {chk五十音ソート, chk様式番号位置_右, chk様式二一覧分割, chk様式二事業所分割, chk様式十一一覧_包括ソート, chk様式十一_委託時印刷, chkページ数表記なし, chk総括表枚数Is件数}
            c.Location = New Point(16, y) : c.AutoSize = True
            Controls.Add(c)
            y += 26
        Next
        btnOK.Location = New Point(120, y + 8) : btnキャンセル.Location = New Point(216, y + 8)
        Controls.AddRange(New Control() {btnOK, btnキャンセル})
        CancelButton = btnキャンセル
        ClientSize = New Size(320, y + 48)
        chk五十音ソート.Checked = PropIni.Print請求_五十音ソート
        chk様式番号位置_右.Checked = PropIni.Print請求_様式番号位置_右
        chk様式二一覧分割.Checked = PropIni.Print請求_様式二一覧分割
        chk様式二事業所分割.Checked = PropIni.Print請求_様式二事業所分割
        chk様式十一一覧_包括ソート.Checked = PropIni.Print請求_様式十一一覧_包括ソート
        chk様式十一_委託時印刷.Checked = PropIni.Print請求_様式十一_委託時印刷
        chkページ数表記なし.Checked = PropIni.Print請求_ページ数が１枚のときページ数を表記しない
        chk総括表枚数Is件数.Checked = (PropIni.Print請求_総括表枚数Is件数 <> 0)
        AddHandler btnOK.Click, AddressOf btnOK_Click
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs)
        PropIni.Print請求_五十音ソート = chk五十音ソート.Checked
        PropIni.Print請求_様式番号位置_右 = chk様式番号位置_右.Checked
        PropIni.Print請求_様式二一覧分割 = chk様式二一覧分割.Checked
        PropIni.Print請求_様式二事業所分割 = chk様式二事業所分割.Checked
        PropIni.Print請求_様式十一一覧_包括ソート = chk様式十一一覧_包括ソート.Checked
        PropIni.Print請求_様式十一_委託時印刷 = chk様式十一_委託時印刷.Checked
        PropIni.Print請求_ページ数が１枚のときページ数を表記しない = chkページ数表記なし.Checked
        PropIni.Print請求_総括表枚数Is件数 = If(chk総括表枚数Is件数.Checked, 1, 0)
        IsOk = True
        Close()
    End Sub

End Class
