' A notice dialog for the free edition. On load it replaces fixed 令和 sample dates in four labels
' with dates derived from PropDB.FC_認証期限日付. The OK button closes it with DialogResult.OK, and the
' link opens a web page.
Imports FirstCareV5
Imports FCLib

Public Class dフリー版Honey_直前警告と終了のお知らせ

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)

        Dim strYM As String = fc.d日付関係.和暦YM(PropDB.FC_認証期限日付, False)
        ' The last day of the month after the deadline month. For example, a March deadline gives
        ' the end of April.
        Dim str末日ymd As String = fc.d日付関係.和暦YMD(fc.d日付関係.月末(fc.d日付関係.翌月または前月(PropDB.FC_認証期限日付, 1)), False)
        ' Replace changes the label only if its designer text contains this exact sample string;
        ' otherwise the text stays as it was.
        lbl利用期間.Text = lbl利用期間.Text.Replace("令和03年4月30日", str末日ymd)
        lbl利用期間_注記.Text = lbl利用期間_注記.Text.Replace("令和03年3月", strYM)
        ' The first eight characters of the month-end date replace the year-month sample.
        lbl申込案内.Text = lbl申込案内.Text.Replace("令和03年4月", str末日ymd.Substring(0, 8))
        lbl残り日付.Text = lbl残り日付.Text.Replace("令和03年3月", strYM)
    End Sub

    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub d一括購入_1_直前警告_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        fc.aシステム関係.URLまたはMailで開く("https://www.vendor.example/honey/index.html")
    End Sub
End Class
