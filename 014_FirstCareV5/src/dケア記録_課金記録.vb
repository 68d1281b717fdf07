' Written from its callers (cデータ_ケア記録用_課金記録.CreateDlgケア記録: 設定画面ID, Is新規, mdata; the other care-record dialogs and screens, which set the Shared 課金画面用* members and Is続けて課金を登録 to go on to a charge), cデータ_居住利用 and the non-insurance service master (M_登録情報_保険外サービス_201910).

''' <summary>
''' The care-record dialog of one charge (a row of T_実績管理_居住サービス割当): when, by whom, which
''' on-demand (随時) non-insurance service, how many at what price, the care record it came with and a
''' comment. OK saves the row, 削除 deletes it; both return OK so the caller reads its list again.
''' The Shared 課金画面用* members are what another care-record dialog hands on when the user goes on to
''' register a charge (Is続けて課金を登録): the day and time, service type and record category.
''' </summary>
Public Class dケア記録_課金記録

#Region "Shared: what the previous care record hands on"
    ''' <summary>Set by a care-record dialog whose "続けて課金を登録" was pressed; the screen then opens this dialog.</summary>
    Public Shared Is続けて課金を登録 As Boolean
    ''' <summary>The category of the care record the charge goes with ("number.name").</summary>
    Public Shared 課金画面用ケア記録分類 As String = ""
    Public Shared 課金画面用記録日時 As Date
    Public Shared 課金画面用記録時刻 As Date
    Public Shared 課金画面用サービス種類 As String = ""
#End Region

    ''' <summary>True for a charge not saved yet.</summary>
    Public Is新規 As Boolean
    ''' <summary>The charge shown and saved.</summary>
    Public mdata As cデータ_ケア記録用_課金記録

    Private ReadOnly m設定画面ID As String
    Private m課金Items() As cデータ_登録_有料サービス_201910 = {}
    Private mIs表示中 As Boolean

    Public Sub New(ByVal 設定画面ID As String)
        InitializeComponent()
        m設定画面ID = If(設定画面ID, "")
    End Sub

    Private Sub dケア記録_課金記録_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mIs表示中 = True
        If mdata Is Nothing Then mdata = New cデータ_ケア記録用_課金記録
        With mdata
            If Is新規 Then
                If "" = If(.FK_利用者, "") Then .FK_利用者 = If(mFirstCare_共通情報.Selected利用者Key, "")
                ' Going on from another care record: its day and time and its category.
                If Not mAdo.isNullDate(課金画面用記録日時) Then
                    Dim t As Date = If(mAdo.isNullDate(課金画面用記録時刻), Date.Now, 課金画面用記録時刻)
                    .記録日時 = New Date(課金画面用記録日時.Year, 課金画面用記録日時.Month, 課金画面用記録日時.Day, t.Hour, t.Minute, 0)
                ElseIf mAdo.isNullDate(.記録日時) Then
                    .記録日時 = Date.Now
                End If
                If "" = If(.ケア記録分類, "") Then .ケア記録分類 = If(課金画面用ケア記録分類, "")
                If "" = If(.職員コード, "") Then .職員コード = PropRes.LoginUserId
            End If
            lbl利用者.Text = "利用者：" & mCashManager.Get利用者情報(.FK_利用者).simei
            lblケア記録分類.Text = "記録分類：" & If(.ケア記録分類, "")
            dtp記録日時.Value = If(mAdo.isNullDate(.記録日時), Date.Now, .記録日時)

            cmb職員.Items.Clear()
            cmb職員.Items.Add(New cComboData("", ""))
            For Each s As cデータ_ログイン In mCashManager.mSyokuinJoho
                If s Is Nothing OrElse Not s.IsYuko Then Continue For
                Dim item As New cComboData(s.氏名, s.SyokuinCode)
                cmb職員.Items.Add(item)
                If s.SyokuinCode = If(.職員コード, "") Then cmb職員.SelectedItem = item
            Next

            ' The on-demand (随時) charges of the residence services, in the master's order.
            Dim criteria As String = String.Format("[課金単位] = '{0}.{1}' And [有効フラグ] = 1", CStr(3), cデータ_登録_有料サービスBase.en課金単位.随時)
            m課金Items = cデータ_基本.MakeList(Of cデータ_登録_有料サービス_201910)(cデータ_登録_有料サービス_201910._TBL名, criteria, "[表示順SEQ番号]", "", Nothing)
            cmb課金.Items.Clear()
            For i As Integer = 0 To m課金Items.Length - 1
                Dim item As New cComboData(m課金Items(i).課金名称, CStr(i))
                cmb課金.Items.Add(item)
                If "" <> If(.課金コード, "") AndAlso m課金Items(i).課金コード = .課金コード Then cmb課金.SelectedItem = item
            Next
            num個数.Value = Math.Max(1, Math.Min(CInt(num個数.Maximum), If(.個数 > 0, .個数, 1)))
            txt単価.Text = If(Is新規 AndAlso 0 = .単価, "", CStr(.単価))
            txtコメント.Text = If(.コメント, "")
        End With
        btn削除.Visible = Not Is新規
        mIs表示中 = False
        Show金額()
    End Sub

    Private Function Get選択課金() As cデータ_登録_有料サービス_201910
        Dim i As Integer = fc.ToInt(cComboData.get__pValue(cmb課金), False)
        If cmb課金.SelectedItem Is Nothing OrElse i < 0 OrElse i >= m課金Items.Length Then Return Nothing
        Return m課金Items(i)
    End Function

    ''' <summary>A charge with a fixed price takes the master's; one with a price to give keeps the entry.</summary>
    Private Sub cmb課金_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb課金.SelectedIndexChanged
        If mIs表示中 Then Exit Sub
        Dim yd = Get選択課金()
        If yd Is Nothing Then Exit Sub
        Dim w As New cデータ_ケア記録用_課金記録
        w.対象年月 = fc.d日付関係.西暦YM_Int(dtp記録日時.Value)
        w.Set有料サービス情報(yd)
        txt単価.Text = CStr(w.単価)
        txt単価.Enabled = (w._p料金計算単位 <> cデータ_居住利用.en料金計算単位.固定)
        Show金額()
    End Sub

    Private Sub 値_Changed(sender As Object, e As EventArgs) Handles num個数.ValueChanged, txt単価.TextChanged
        If mIs表示中 Then Exit Sub
        Show金額()
    End Sub

    Private Sub Show金額()
        lbl金額.Text = "金額：" & String.Format("{0:C}", fc.ToInt(txt単価.Text, False) * CInt(num個数.Value))
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim yd = Get選択課金()
        If yd Is Nothing Then
            MsgBox("課金する項目を選んでください。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If "" <> txt単価.Text.Trim AndAlso Not IsNumeric(txt単価.Text.Trim) Then
            MsgBox("単価は数字で入力してください。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If "" = If(mdata.FK_利用者, "") Then
            MsgBox("利用者が選ばれていません。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        With mdata
            .記録日時 = New Date(dtp記録日時.Value.Year, dtp記録日時.Value.Month, dtp記録日時.Value.Day, dtp記録日時.Value.Hour, dtp記録日時.Value.Minute, 0)
            .対象年月 = fc.d日付関係.西暦YM_Int(.記録日時)
            .日付 = .記録日時.Day
            .Set利用者情報(mCashManager.Get利用者情報(.FK_利用者))
            .Set有料サービス情報(yd)
            .単価 = fc.ToInt(txt単価.Text, False)
            .個数 = CInt(num個数.Value)
            .職員コード = cComboData.get__pValue(cmb職員)
            .コメント = txtコメント.Text
            If Is新規 AndAlso "" = If(.設定画面ID, "") Then .設定画面ID = m設定画面ID
        End With
        If Not mdata.SaveData(Is新規) Then Exit Sub
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btn削除_Click(sender As Object, e As EventArgs) Handles btn削除.Click
        If MsgBox("この課金記録を削除しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        If Not mdata.DeleteData() Then Exit Sub
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
