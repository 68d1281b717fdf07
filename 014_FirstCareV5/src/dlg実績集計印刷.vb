' Written from its caller (c実績管理_一覧: InitControls, then ShowDialog; on OK c印刷_実績集計印刷 runs) and the Shared settings c印刷_実績集計印刷 reads.

''' <summary>
''' The options of the 実績集計表: the first month and the number of months, the print date, the kinds of
''' service, whether invalid residents are left out, one table per insurer and one sheet per month. OK
''' puts them into the Shared settings of c印刷_実績集計印刷.
''' </summary>
Public Class dlg実績集計印刷

    Private ReadOnly Property 種類チェック As CheckBox()
        Get
            Return New CheckBox() {chk訪問介護, chk訪問入浴, chk訪問看護, chk訪問リハビリ, chk通所介護, chk通所リハビリ, chk福祉用具貸与, chk居宅療養管理指導, chk短期入所生活介護, chk認知症対応型通所介護, chk小規模多機能, chk保険外サービス, chk定期巡回, chk複合型サービス, chk地域密着型通所介護}
        End Get
    End Property

    ''' <summary>Fills the month list (this month first) and shows the settings of the last print.</summary>
    Public Sub InitControls()
        c統計情報.MakeCombo基準年月(cmb集計開始年月, 0, DateTime.MinValue)
        If 0 < cmb集計開始年月.Items.Count AndAlso cmb集計開始年月.SelectedIndex < 0 Then cmb集計開始年月.SelectedIndex = 0
        num期間数.Value = Math.Max(1, Math.Min(12, c印刷_実績集計印刷.期間数))
        chk印刷日付.Checked = Not mAdo.isNullDate(c印刷_実績集計印刷.印刷日付)
        dtp印刷日付.Value = If(mAdo.isNullDate(c印刷_実績集計印刷.印刷日付), Date.Today, c印刷_実績集計印刷.印刷日付)
        chk訪問介護.Checked = c印刷_実績集計印刷.Is訪問介護
        chk訪問入浴.Checked = c印刷_実績集計印刷.Is訪問入浴
        chk訪問看護.Checked = c印刷_実績集計印刷.Is訪問看護
        chk訪問リハビリ.Checked = c印刷_実績集計印刷.Is訪問リハビリ
        chk通所介護.Checked = c印刷_実績集計印刷.Is通所介護
        chk通所リハビリ.Checked = c印刷_実績集計印刷.Is通所リハビリ
        chk福祉用具貸与.Checked = c印刷_実績集計印刷.Is福祉用具貸与
        chk居宅療養管理指導.Checked = c印刷_実績集計印刷.Is居宅療養管理指導
        chk短期入所生活介護.Checked = c印刷_実績集計印刷.Is短期入所生活介護
        chk認知症対応型通所介護.Checked = c印刷_実績集計印刷.Is認知症対応型通所介護
        chk小規模多機能.Checked = c印刷_実績集計印刷.Is小規模多機能
        chk保険外サービス.Checked = c印刷_実績集計印刷.Is保険外サービス
        chk定期巡回.Checked = c印刷_実績集計印刷.Is定期巡回
        chk複合型サービス.Checked = c印刷_実績集計印刷.Is複合型サービス
        chk地域密着型通所介護.Checked = c印刷_実績集計印刷.Is地域密着型通所介護
        chk無効検索.Checked = c印刷_実績集計印刷.Is無効検索
        chk保険者毎.Checked = c印刷_実績集計印刷.Is保険者毎
        chk連続して印刷.Checked = c印刷_実績集計印刷.Is連続して印刷
    End Sub

    Private Sub btn全選択_Click(sender As Object, e As EventArgs) Handles btn全選択.Click
        Dim isAll As Boolean = 種類チェック.All(Function(c) c.Checked)
        For Each c As CheckBox In 種類チェック
            c.Checked = Not isAll
        Next
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        If Not 種類チェック.Any(Function(c) c.Checked) Then
            MsgBox("集計するサービスを選んでください。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim cd As cComboData = TryCast(cmb集計開始年月.SelectedItem, cComboData)
        If cd Is Nothing Then
            MsgBox("集計開始年月を選んでください。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        c印刷_実績集計印刷.集計開始年月 = fc.d日付関係.月初(DateJp.CDate(cd.内部キー))
        c印刷_実績集計印刷.期間数 = CInt(num期間数.Value)
        c印刷_実績集計印刷.印刷日付 = If(chk印刷日付.Checked, dtp印刷日付.Value.Date, Nothing)
        c印刷_実績集計印刷.Is訪問介護 = chk訪問介護.Checked
        c印刷_実績集計印刷.Is訪問入浴 = chk訪問入浴.Checked
        c印刷_実績集計印刷.Is訪問看護 = chk訪問看護.Checked
        c印刷_実績集計印刷.Is訪問リハビリ = chk訪問リハビリ.Checked
        c印刷_実績集計印刷.Is通所介護 = chk通所介護.Checked
        c印刷_実績集計印刷.Is通所リハビリ = chk通所リハビリ.Checked
        c印刷_実績集計印刷.Is福祉用具貸与 = chk福祉用具貸与.Checked
        c印刷_実績集計印刷.Is居宅療養管理指導 = chk居宅療養管理指導.Checked
        c印刷_実績集計印刷.Is短期入所生活介護 = chk短期入所生活介護.Checked
        c印刷_実績集計印刷.Is認知症対応型通所介護 = chk認知症対応型通所介護.Checked
        c印刷_実績集計印刷.Is小規模多機能 = chk小規模多機能.Checked
        c印刷_実績集計印刷.Is保険外サービス = chk保険外サービス.Checked
        c印刷_実績集計印刷.Is定期巡回 = chk定期巡回.Checked
        c印刷_実績集計印刷.Is複合型サービス = chk複合型サービス.Checked
        c印刷_実績集計印刷.Is地域密着型通所介護 = chk地域密着型通所介護.Checked
        c印刷_実績集計印刷.Is無効検索 = chk無効検索.Checked
        c印刷_実績集計印刷.Is保険者毎 = chk保険者毎.Checked
        c印刷_実績集計印刷.Is連続して印刷 = chk連続して印刷.Checked
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
