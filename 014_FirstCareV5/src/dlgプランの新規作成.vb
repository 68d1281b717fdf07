' Written from its caller (c予定管理_スケジュール画面 making a new month's plan: it sets which previous-month schedules can be carried over and why the others cannot, and reads the choices back after the dialog).

''' <summary>
''' Asks which of the previous month's schedules a new plan carries over: weekly, welfare equipment,
''' night-care basic, and the medical-insurance monthly information, weekly schedule and information fee.
''' Only those the caller offers can be chosen; CopyMsg tells why the others cannot.
''' </summary>
Public Class dlgプランの新規作成

    Public 当月 As Date
    Public Is前月週間あり As Boolean
    Public Is前月福祉用具あり As Boolean
    Public Is前月夜間基本あり As Boolean
    Public Is前月月単位あり_医療 As Boolean
    Public Is前月週間あり_医療 As Boolean
    ''' <summary>The medical monthly information of the previous month exists as plan only (not actuals).</summary>
    Public Is前月月単位情報は予定のみ_医療 As Boolean
    Public Is前月情報提供療養費あり_医療 As Boolean
    ''' <summary>Why some schedules cannot be carried over ("" when all can).</summary>
    Public CopyMsg As String = ""

    Private Sub dlgプランの新規作成_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl当月.Text = If(FCLib.mAdo.isNullDate(当月), "", FCLib.fc.d日付関係.和暦YM(当月, False) & " のプランを新規作成します。")
        For Each x In New Tuple(Of CheckBox, Boolean)() {
                Tuple.Create(chk週間, Is前月週間あり), Tuple.Create(chk福祉用具, Is前月福祉用具あり), Tuple.Create(chk夜間基本, Is前月夜間基本あり),
                Tuple.Create(chk月単位_医療, Is前月月単位あり_医療), Tuple.Create(chk週間_医療, Is前月週間あり_医療), Tuple.Create(chk情報提供療養費_医療, Is前月情報提供療養費あり_医療)}
            ' Only what the previous month has can be carried over; it is offered checked.
            x.Item1.Enabled = x.Item2
            x.Item1.Checked = x.Item2
        Next
        If Is前月月単位情報は予定のみ_医療 AndAlso chk月単位_医療.Enabled Then chk月単位_医療.Text &= "（予定のみ）"
        lblCopyMsg.Text = If(CopyMsg, "")
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Is前月週間あり = chk週間.Checked
        Is前月福祉用具あり = chk福祉用具.Checked
        Is前月夜間基本あり = chk夜間基本.Checked
        Is前月月単位あり_医療 = chk月単位_医療.Checked
        Is前月週間あり_医療 = chk週間_医療.Checked
        Is前月情報提供療養費あり_医療 = chk情報提供療養費_医療.Checked
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
