' Written from its callers (cV4_日常業務_外出外泊: new and edit entries, the save of the notices; the views' colours), cデータ_外出外泊 and mBrivariaModule.DB経過記録や注意事項への保存Proc.

''' <summary>
''' The dialog of one 外出外泊 entry (外出, 外泊, 受診 or 面会) of a resident: its period, whether the
''' going out and the return were confirmed, where to, the fee of a 受診, the staff member who reported
''' it and the notices (a progress record, a staff mail) its save makes. OK writes the entry into the
''' caller's list (a new one is added); 削除 moves it to the caller's deleted list. The records are
''' written by the caller's save. The Shared members carry the colours the views draw the kinds in and,
''' one entry at a time, the notice the caller's save writes (DB外出外泊から経過記録や連絡メールへの保存Proc).
''' </summary>
Public Class d外出外泊

#Region "Shared: colours and the notice of the entry being saved"
    Public Shared ReadOnly Color外出_表面色 As Color = Color.FromArgb(&HC8, &HE6, &HFF)
    Public Shared ReadOnly Color外出_明影色 As Color = Color.FromArgb(&HE6, &HF4, &HFF)
    Public Shared ReadOnly Color外出_暗影色 As Color = Color.FromArgb(&H78, &HA0, &HC8)
    Public Shared ReadOnly Color外泊_表面色 As Color = Color.FromArgb(&HFF, &HD2, &HD2)
    Public Shared ReadOnly Color外泊_明影色 As Color = Color.FromArgb(&HFF, &HEB, &HEB)
    Public Shared ReadOnly Color外泊_暗影色 As Color = Color.FromArgb(&HC8, &H82, &H82)
    Public Shared ReadOnly Color受診_表面色 As Color = Color.FromArgb(&HD2, &HF0, &HC8)
    Public Shared ReadOnly Color受診_明影色 As Color = Color.FromArgb(&HEB, &HFA, &HE6)
    Public Shared ReadOnly Color受診_暗影色 As Color = Color.FromArgb(&H82, &HB4, &H78)
    Public Shared ReadOnly Color面会_表面色 As Color = Color.FromArgb(&HFF, &HF0, &HBE)
    Public Shared ReadOnly Color面会_明影色 As Color = Color.FromArgb(&HFF, &HF8, &HE1)
    Public Shared ReadOnly Color面会_暗影色 As Color = Color.FromArgb(&HC8, &HAA, &H64)

    ''' <summary>The staff mail groups (the caller reads them once before its save).</summary>
    Public Shared 連絡メール_グループ_リスト As New List(Of cデータ_連絡メール_グループ.cリスト_連絡メール_グループ)
    Public Shared Is支援経過にも登録 As Boolean
    Public Shared Is連絡メールで通知 As Boolean
    Public Shared 選択済み_連絡メール_グループ名 As String = ""
    Public Shared 支援経過など_FK_利用者 As String = ""
    Public Shared 支援経過など_Date登録日 As Date
    Public Shared 支援経過など_Time登録日 As Date
    Public Shared 支援経過など_分類 As String = ""
    Public Shared 支援経過など_報告者 As String = ""
    ''' <summary>The text of the record (encoded, as the caller sets it).</summary>
    Public Shared 支援経過など_報告内容 As String = ""
    ''' <summary>The text of the mail (encoded, as the caller sets it).</summary>
    Public Shared 連絡メール用_コメント As String = ""

    ''' <summary>
    ''' Writes the notice set in the Shared members on adoObj (inside the caller's locked update): a
    ''' progress record (支援経過) when Is支援経過にも登録, a mail to the chosen group when
    ''' Is連絡メールで通知.
    ''' </summary>
    Public Shared Function DB外出外泊から経過記録や連絡メールへの保存Proc(ByVal adoObj As cAdo) As Boolean
        Dim s内容 As String = fc.s文字関係.DecodeChar(支援経過など_報告内容, True)
        If Is支援経過にも登録 Then
            If Not mBrivariaModule.DB経過記録や注意事項への保存Proc(True, False, False, 支援経過など_FK_利用者, 支援経過など_Date登録日, 支援経過など_Time登録日, 支援経過など_分類,
                                                          支援経過など_報告者, s内容, 連絡メール_グループ_リスト, 選択済み_連絡メール_グループ名, Date.Now, adoObj) Then Return False
        End If
        If Is連絡メールで通知 Then
            Dim sメール As String = fc.s文字関係.DecodeChar(If(連絡メール用_コメント, ""), True)
            If Not mBrivariaModule.DB経過記録や注意事項への保存Proc(False, False, True, 支援経過など_FK_利用者, 支援経過など_Date登録日, 支援経過など_Time登録日, 支援経過など_分類,
                                                          支援経過など_報告者, sメール, 連絡メール_グループ_リスト, 選択済み_連絡メール_グループ名, Date.Now, adoObj) Then Return False
        End If
        Return True
    End Function
#End Region

    Private ReadOnly m種別 As String
    Private ReadOnly mData As cデータ_外出外泊
    Private ReadOnly m全データリスト As List(Of cデータ_外出外泊)
    Private ReadOnly m削除済みデータリスト As List(Of cデータ_外出外泊)
    Private ReadOnly m全予約データリスト As List(Of cデータ_予約情報)
    Private ReadOnly mIs編集 As Boolean

    ''' <param name="i種別">外出, 外泊, 受診 or 面会 (an edited entry gives its own)</param>
    ''' <param name="iData">the entry (a new one holds only its resident)</param>
    ''' <param name="i全データリスト">the caller's entries; a new entry is added to it on OK</param>
    ''' <param name="i削除済みデータリスト">where 削除 puts a saved entry</param>
    ''' <param name="i全予約データリスト">the room reservations, to warn when the resident is not in residence</param>
    ''' <param name="is編集">True for an entry of the list, False for a new one</param>
    ''' <param name="i対象日">the day a new entry starts on</param>
    Public Sub New(ByVal i種別 As String, ByVal iData As cデータ_外出外泊, ByVal i全データリスト As List(Of cデータ_外出外泊),
                   ByVal i削除済みデータリスト As List(Of cデータ_外出外泊), ByVal i全予約データリスト As List(Of cデータ_予約情報),
                   ByVal is編集 As Boolean, ByVal i対象日 As Date)
        InitializeComponent()
        m種別 = If(i種別, "")
        mData = iData
        m全データリスト = i全データリスト
        m削除済みデータリスト = i削除済みデータリスト
        m全予約データリスト = i全予約データリスト
        mIs編集 = is編集

        Me.Text = If("" = m種別, "外出外泊", m種別) & "の登録"
        btn削除.Visible = is編集

        With mData
            lbl利用者.Text = "利用者：" & mCashManager.Get利用者情報(.FK_利用者).simei
            Dim d開始 As Date = .開始日時
            Dim d終了 As Date = .終了日時
            If Not is編集 Then
                ' A new entry starts at 9:00 of the day clicked; an outing the same day, a night away the next.
                Dim d As Date = If(mAdo.isNullDate(i対象日), Date.Today, i対象日.Date)
                d開始 = d.AddHours(9)
                d終了 = If("外泊" = m種別, d.AddDays(1).AddHours(17), d.AddHours(17))
            End If
            dtp開始日時.Value = d開始
            dtp終了日時.Value = d終了
            chk開始_確認済み.Checked = .開始_確認済み
            chk終了_確認済み.Checked = .終了_確認済み
            txt外出外泊先.Text = .外出外泊先
            txtコメント.Text = fc.s文字関係.DecodeChar(.コメント, True)
            txt受診料.Text = .受診料
            chk受診料_払い済み.Checked = .受診料_払い済みフラグ
            txt受診料.Enabled = ("受診" = m種別)
            chk受診料_払い済み.Enabled = ("受診" = m種別)
            chk支援経過にも登録.Checked = .Is支援経過にも登録
            chk連絡メールで通知.Checked = .Is連絡メールで通知
            txt報告連絡内容.Text = .支援経過など_報告連絡内容
        End With

        cmb職員.Items.Clear()
        cmb職員.Items.Add(New cComboData("", ""))
        For Each s As cデータ_ログイン In mCashManager.mSyokuinJoho
            If s Is Nothing OrElse Not s.IsYuko Then Continue For
            Dim item As New cComboData(s.氏名, s.SyokuinCode)
            cmb職員.Items.Add(item)
            If s.SyokuinCode = If(mData.職員コード, "") Then cmb職員.SelectedItem = item
        Next
        If cmb職員.SelectedItem Is Nothing Then
            Dim login As String = PropRes.LoginUserId
            For Each item As cComboData In cmb職員.Items
                If item.内部キー = login AndAlso "" <> login Then cmb職員.SelectedItem = item
            Next
        End If

        cデータ_連絡メール_グループ.MakeメールグループCombo(cmb連絡メール_グループ, cデータ_連絡メール_グループ.Get連絡メール_グループ_リスト(Nothing, ""), mData.連絡メール_グループ名, True)
        cmb連絡メール_グループ.Enabled = chk連絡メールで通知.Checked
    End Sub

    Private Sub chk連絡メールで通知_CheckedChanged(sender As Object, e As EventArgs) Handles chk連絡メールで通知.CheckedChanged
        cmb連絡メール_グループ.Enabled = chk連絡メールで通知.Checked
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim d開始 As Date = New Date(dtp開始日時.Value.Year, dtp開始日時.Value.Month, dtp開始日時.Value.Day, dtp開始日時.Value.Hour, dtp開始日時.Value.Minute, 0)
        Dim d終了 As Date = New Date(dtp終了日時.Value.Year, dtp終了日時.Value.Month, dtp終了日時.Value.Day, dtp終了日時.Value.Hour, dtp終了日時.Value.Minute, 0)
        If d終了 <= d開始 Then
            MsgBox("終了日時は開始日時より後にしてください。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If "外出" = m種別 AndAlso d開始.Date <> d終了.Date Then
            MsgBox("外出は同じ日のうちに終了してください。日をまたぐ場合は外泊で登録してください。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If "受診" = m種別 AndAlso "" <> txt受診料.Text.Trim AndAlso Not IsNumeric(txt受診料.Text.Trim) Then
            MsgBox("受診料は数字で入力してください。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Another entry of the same resident overlapping this period.
        For Each o As cデータ_外出外泊 In m全データリスト
            If o Is mData OrElse o.FK_利用者 <> mData.FK_利用者 Then Continue For
            If fc.d日付関係.Isお互いの期間が重なっている(o.開始日時, o.終了日時, d開始, d終了, True) Then
                MsgBox("同じ期間に登録済みの" & o.外出外泊_種別 & "があります。" & vbCrLf & o.ToString(), MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        Next
        If chk連絡メールで通知.Checked AndAlso "" = cComboData.get__pValue(cmb連絡メール_グループ) Then
            MsgBox("連絡メールの送信先グループを選んでください。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Only warned: the resident may have no confirmed room reservation over the period.
        If m全予約データリスト IsNot Nothing Then
            Dim is入所中 As Boolean = False
            For Each r As cデータ_予約情報 In m全予約データリスト
                If r.FK_利用者 = mData.FK_利用者 AndAlso r.開始日 <= d開始.Date AndAlso d終了.Date <= r.終了日 Then is入所中 = True : Exit For
            Next
            mData.Is部屋予約情報と矛盾 = Not is入所中
            If Not is入所中 AndAlso MsgBox("この期間の部屋の予約がありません。登録しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        End If

        With mData
            .外出外泊_種別 = m種別
            If "" = .利用者名 Then .利用者名 = mCashManager.Get利用者情報(.FK_利用者).simei
            .開始日時 = d開始
            .終了日時 = d終了
            .開始_確認済み = chk開始_確認済み.Checked
            .終了_確認済み = chk終了_確認済み.Checked
            .外出外泊先 = txt外出外泊先.Text.Trim
            .コメント = fc.s文字関係.EncodeChar(txtコメント.Text, True)
            .受診料 = If("受診" = m種別, txt受診料.Text.Trim, "")
            .受診料_払い済みフラグ = ("受診" = m種別) AndAlso chk受診料_払い済み.Checked
            .職員コード = cComboData.get__pValue(cmb職員)
            .職員名 = mCashManager.Get職員情報(.職員コード).氏名
            .報告日時 = DateJp.CDate(fc.d日付関係.西暦YMDHM(fc.d日付関係.当日(True)))
            .Is支援経過にも登録 = chk支援経過にも登録.Checked
            .Is連絡メールで通知 = chk連絡メールで通知.Checked
            .連絡メール_グループ名 = If(chk連絡メールで通知.Checked, cComboData.get__pValue(cmb連絡メール_グループ), "")
            .支援経過など_分類 = "外出外泊記録"
            .支援経過など_報告者 = .職員コード
            .支援経過など_報告連絡内容 = txt報告連絡内容.Text
            .Is更新あり = True
        End With
        If Not mIs編集 AndAlso Not m全データリスト.Contains(mData) Then m全データリスト.Add(mData)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btn削除_Click(sender As Object, e As EventArgs) Handles btn削除.Click
        If MsgBox("この" & If("" = m種別, "外出外泊", m種別) & "を削除しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        m全データリスト.Remove(mData)
        ' An entry never saved has nothing to delete in the table.
        If "" <> mData.更新キー AndAlso Not m削除済みデータリスト.Contains(mData) Then m削除済みデータリスト.Add(mData)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
