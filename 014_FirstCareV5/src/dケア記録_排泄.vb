' Written from its callers (cデータ_ケア記録用_排泄記録.CreateDlgケア記録: 設定画面ID, Is新規, mdata; the day-service by-date screen: Is通所日付別画面から呼び出し, 通所日付別画面の対象年月日) and the fields of cデータ_排泄管理.

''' <summary>
''' The care-record dialog of one excretion record (T_日常業務_排泄記録): when, by whom, urine and stool amount and form, incontinence, the aids used and a comment. OK saves the record, 削除 deletes it; both return OK so the
''' caller reads its list again. 続けて課金を登録 saves it and asks the caller to go on to a charge
''' (dケア記録_課金記録) of the same day and time.
''' </summary>
Public Class dケア記録_排泄

    ''' <summary>True for a record not saved yet.</summary>
    Public Is新規 As Boolean
    ''' <summary>The record shown and saved.</summary>
    Public mdata As cデータ_ケア記録用_排泄記録
    ''' <summary>Opened from the day-service by-date screen: a new record is on that screen's day.</summary>
    Public Is通所日付別画面から呼び出し As Boolean
    Public 通所日付別画面の対象年月日 As Date

    Private ReadOnly m設定画面ID As String

    Public Sub New(ByVal 設定画面ID As String)
        InitializeComponent()
        m設定画面ID = If(設定画面ID, "")
    End Sub

    Private Sub dケア記録_排泄_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If mdata Is Nothing Then mdata = New cデータ_ケア記録用_排泄記録
        With mdata
            ' A new record from the care-record list belongs to the resident chosen there.
            If Is新規 AndAlso "" = If(.FK_利用者, "") Then .FK_利用者 = If(mFirstCare_共通情報.Selected利用者Key, "")
            If Is新規 AndAlso Is通所日付別画面から呼び出し AndAlso Not mAdo.isNullDate(通所日付別画面の対象年月日) AndAlso mAdo.isNullDate(.記録日時) Then
                .記録日時 = 通所日付別画面の対象年月日.Date.Add(Date.Now.TimeOfDay)
            End If
            If Is新規 AndAlso mAdo.isNullDate(.記録日時) Then .記録日時 = Date.Now
            lbl利用者.Text = "利用者：" & mCashManager.Get利用者情報(.FK_利用者).simei
            dtp記録日時.Value = If(mAdo.isNullDate(.記録日時), Date.Now, .記録日時)
            cmb職員.Items.Clear()
            cmb職員.Items.Add(New cComboData("", ""))
            Dim s職員 As String = If("" = If(.記録者, ""), PropRes.LoginUserId, .記録者)
            For Each s As cデータ_ログイン In mCashManager.mSyokuinJoho
                If s Is Nothing OrElse Not s.IsYuko Then Continue For
                Dim item As New cComboData(s.氏名, s.SyokuinCode)
                cmb職員.Items.Add(item)
                If s.SyokuinCode = s職員 Then cmb職員.SelectedItem = item
            Next
            cmb排尿量.Text = If(.排尿量, "")
            cmb排尿形態.Text = If(.排尿形態, "")
            cmb排便量.Text = If(.排便量, "")
            cmb排便形態.Text = If(.排便形態, "")
            chk失禁.Checked = ("1" = .失禁)
            txt排泄用具.Text = Replace(If(.排泄用具, ""), vbTab, ",")
            txtコメント.Text = If(.コメント, "")
        End With
        btn削除.Visible = Not Is新規
        btn続けて課金を登録.Text = xConst.Get課金記録_ケア記録でのボタン名称()
        btn続けて課金を登録.Visible = fc.Is居住モード
    End Sub

    ''' <summary>Takes the entries into the record and saves it.</summary>
    Private Function Save() As Boolean
        If "" = If(mdata.FK_利用者, "") Then
            MsgBox("利用者が選ばれていません。", MsgBoxStyle.Exclamation)
            Return False
        End If
        If "" = cComboData.get__pValue(cmb職員) Then
            MsgBox("記録者を選んでください。", MsgBoxStyle.Exclamation)
            Return False
        End If
        With mdata
            .記録日時 = New Date(dtp記録日時.Value.Year, dtp記録日時.Value.Month, dtp記録日時.Value.Day, dtp記録日時.Value.Hour, dtp記録日時.Value.Minute, 0)
            .記録者 = cComboData.get__pValue(cmb職員)
            .氏名 = mCashManager.Get利用者情報(.FK_利用者).simei
            .排尿量 = cmb排尿量.Text.Trim
            .排尿形態 = cmb排尿形態.Text.Trim
            .排便量 = cmb排便量.Text.Trim
            .排便形態 = cmb排便形態.Text.Trim
            .失禁 = If(chk失禁.Checked, "1", "")
            .排泄用具 = String.Join(vbTab, txt排泄用具.Text.Split(New Char() {","c, "、"c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(x) x.Trim()))
            .コメント = txtコメント.Text
            If Is新規 AndAlso "" = If(.設定画面ID, "") Then .設定画面ID = m設定画面ID
        End With
        Return mdata.SaveData(Is新規)
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If Not Save() Then Exit Sub
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btn続けて課金を登録_Click(sender As Object, e As EventArgs) Handles btn続けて課金を登録.Click
        If Not Save() Then Exit Sub
        dケア記録_課金記録.Is続けて課金を登録 = True
        dケア記録_課金記録.課金画面用記録日時 = mdata.記録日時.Date
        dケア記録_課金記録.課金画面用記録時刻 = mdata.記録日時
        dケア記録_課金記録.課金画面用サービス種類 = If(mdata.サービス種類, "")
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btn削除_Click(sender As Object, e As EventArgs) Handles btn削除.Click
        If MsgBox("この排泄記録を削除しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        If Not mdata.DeleteData() Then Exit Sub
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
