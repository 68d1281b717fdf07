' Written from its callers (cデータ_ケア記録用_食事摂取記録.CreateDlgケア記録: 設定画面ID, Is新規, mdata; the day-service by-date screen: Is通所日付別画面から呼び出し, 通所日付別画面の対象年月日) and the fields of cデータ_食事摂取.

''' <summary>
''' The care-record dialog of one meal and fluid record: when, by whom, which meal, how much of the staple, side dishes, soup and tea, the snack and drink, other fluids and a memo. OK saves the record, 削除 deletes it; both return OK so the
''' caller reads its list again. 続けて課金を登録 saves it and asks the caller to go on to a charge
''' (dケア記録_課金記録) of the same day and time.
''' </summary>
Public Class dケア記録_食事水分

    ''' <summary>True for a record not saved yet.</summary>
    Public Is新規 As Boolean
    ''' <summary>The record shown and saved.</summary>
    Public mdata As cデータ_ケア記録用_食事摂取記録
    ''' <summary>Opened from the day-service by-date screen: a new record is on that screen's day.</summary>
    Public Is通所日付別画面から呼び出し As Boolean
    Public 通所日付別画面の対象年月日 As Date

    Private ReadOnly m設定画面ID As String

    Public Sub New(ByVal 設定画面ID As String)
        InitializeComponent()
        m設定画面ID = If(設定画面ID, "")
    End Sub

    Private Sub dケア記録_食事水分_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If mdata Is Nothing Then mdata = New cデータ_ケア記録用_食事摂取記録
        With mdata
            ' A new record from the care-record list belongs to the resident chosen there.
            If Is新規 AndAlso "" = If(.FK_利用者, "") Then .FK_利用者 = If(mFirstCare_共通情報.Selected利用者Key, "")
            If Is新規 AndAlso Is通所日付別画面から呼び出し AndAlso Not mAdo.isNullDate(通所日付別画面の対象年月日) AndAlso mAdo.isNullDate(.食事摂取_時刻) Then
                .食事摂取_時刻 = 通所日付別画面の対象年月日.Date.Add(Date.Now.TimeOfDay)
            End If
            If Is新規 AndAlso mAdo.isNullDate(.食事摂取_時刻) Then .食事摂取_時刻 = Date.Now
            lbl利用者.Text = "利用者：" & mCashManager.Get利用者情報(.FK_利用者).simei
            dtp記録日時.Value = If(mAdo.isNullDate(.食事摂取_時刻), Date.Now, .食事摂取_時刻)
            cmb職員.Items.Clear()
            cmb職員.Items.Add(New cComboData("", ""))
            Dim s職員 As String = If("" = If(.職員コード, ""), PropRes.LoginUserId, .職員コード)
            For Each s As cデータ_ログイン In mCashManager.mSyokuinJoho
                If s Is Nothing OrElse Not s.IsYuko Then Continue For
                Dim item As New cComboData(s.氏名, s.SyokuinCode)
                cmb職員.Items.Add(item)
                If s.SyokuinCode = s職員 Then cmb職員.SelectedItem = item
            Next
            cmb食事摂取_区分.Items.Clear()
            For Each s As String In New String() {"朝食", "amおやつ", "昼食", "pmおやつ", "夕食", "その他水分摂取"}
                cmb食事摂取_区分.Items.Add(s)
            Next
            cmb食事摂取_区分.Text = If(.食事摂取_区分, "")
            cmb食事_主食.Items.Clear()
            cmb食事_主食.Items.Add(New cComboData("", ""))
            For Each cd As cComboData In cデータ_食事摂取.ComboData_食事_主食
                cmb食事_主食.Items.Add(cd)
                If cd.内部キー = If(.食事_主食, "") Then cmb食事_主食.SelectedItem = cd
            Next
            cmb食事_副食.Items.Clear()
            cmb食事_副食.Items.Add(New cComboData("", ""))
            For Each cd As cComboData In cデータ_食事摂取.ComboData_食事_副食
                cmb食事_副食.Items.Add(cd)
                If cd.内部キー = If(.食事_副食, "") Then cmb食事_副食.SelectedItem = cd
            Next
            cmb食事_汁物.Items.Clear()
            cmb食事_汁物.Items.Add(New cComboData("", ""))
            For Each cd As cComboData In cデータ_食事摂取.ComboData_食事_汁物
                cmb食事_汁物.Items.Add(cd)
                If cd.内部キー = If(.食事_汁物, "") Then cmb食事_汁物.SelectedItem = cd
            Next
            cmb食事_お茶類.Items.Clear()
            cmb食事_お茶類.Items.Add(New cComboData("", ""))
            For Each cd As cComboData In cデータ_食事摂取.ComboData_食事_お茶類
                cmb食事_お茶類.Items.Add(cd)
                If cd.内部キー = If(.食事_お茶類, "") Then cmb食事_お茶類.SelectedItem = cd
            Next
            txtおやつ_おやつ.Text = If(.おやつ_おやつ, "")
            txtおやつ_飲み物.Text = If(.おやつ_飲み物, "")
            txtその他水分摂取_水分.Text = If(.その他水分摂取_水分, "")
            txtその他水分摂取_内容.Text = If(.その他水分摂取_内容, "")
            txtメモ.Text = If(.メモ, "")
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
            .食事摂取_時刻 = New Date(dtp記録日時.Value.Year, dtp記録日時.Value.Month, dtp記録日時.Value.Day, dtp記録日時.Value.Hour, dtp記録日時.Value.Minute, 0)
            .対象年月日 = .食事摂取_時刻.Date
            .職員コード = cComboData.get__pValue(cmb職員)
            .職員名 = mCashManager.Get職員情報(.職員コード).氏名
            .利用者名 = mCashManager.Get利用者情報(.FK_利用者).simei
            .食事摂取_区分 = cmb食事摂取_区分.Text.Trim
            .食事_主食 = cComboData.get__pValue(cmb食事_主食)
            .食事_副食 = cComboData.get__pValue(cmb食事_副食)
            .食事_汁物 = cComboData.get__pValue(cmb食事_汁物)
            .食事_お茶類 = cComboData.get__pValue(cmb食事_お茶類)
            .おやつ_おやつ = txtおやつ_おやつ.Text.Trim
            .おやつ_飲み物 = txtおやつ_飲み物.Text.Trim
            .その他水分摂取_水分 = txtその他水分摂取_水分.Text.Trim
            .その他水分摂取_内容 = txtその他水分摂取_内容.Text.Trim
            .メモ = txtメモ.Text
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
        dケア記録_課金記録.課金画面用記録日時 = mdata.食事摂取_時刻.Date
        dケア記録_課金記録.課金画面用記録時刻 = mdata.食事摂取_時刻
        dケア記録_課金記録.課金画面用サービス種類 = If(mdata.サービス種類, "")
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btn削除_Click(sender As Object, e As EventArgs) Handles btn削除.Click
        If MsgBox("この食事水分記録を削除しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        If Not mdata.DeleteData() Then Exit Sub
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
