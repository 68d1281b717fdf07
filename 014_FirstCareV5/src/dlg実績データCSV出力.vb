' Written from its callers (c実績管理_一覧: shown before the CSV is made, then its SaveFileDialog1) and cCSV_実績データ, which fills its controls and reads the conditions from its DlgCsv* members.

''' <summary>
''' The conditions of the 実績データ CSV: service type, care/prevention, a period (months from a base
''' month, or from-to days), the resident's validity, care level, insurer, resident, sex and office,
''' three sort keys, and whether only the own offices' records go out. OK hands them to
''' cCSV_実績データ (its DlgCsv* members) and keeps the on/off choices in the ini file.
''' </summary>
Public Class dlg実績データCSV出力

    Private Sub dlg実績データCSV出力_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cCSV_実績データ.InitControls(Me)
        If Not (radio居宅.Checked OrElse radio予防.Checked OrElse radio総合事業.Checked) Then radio両方.Checked = True
        date期日から.Value = Date.Today
        date期日まで.Value = Date.Today
        If Not (radio年月指定.Checked OrElse radio期日指定.Checked) Then radio年月指定.Checked = True
        Set期間の有効()
    End Sub

    Private Sub chk期間指定_CheckedChanged(sender As Object, e As EventArgs) Handles chk期間指定.CheckedChanged, radio年月指定.CheckedChanged, radio期日指定.CheckedChanged
        Set期間の有効()
    End Sub

    ''' <summary>Only the controls of the chosen kind of period can be changed.</summary>
    Private Sub Set期間の有効()
        Dim is期間 As Boolean = chk期間指定.Checked
        radio年月指定.Enabled = is期間
        radio期日指定.Enabled = is期間
        cmb年月から.Enabled = is期間 AndAlso radio年月指定.Checked
        num月間.Enabled = is期間 AndAlso radio年月指定.Checked
        date期日から.Enabled = is期間 AndAlso radio期日指定.Checked
        date期日まで.Enabled = is期間 AndAlso radio期日指定.Checked
    End Sub

    Private Sub btn初期化_Click(sender As Object, e As EventArgs) Handles btn初期化.Click
        cCSV_実績データ.検索条件の初期化(Me)
        Set期間の有効()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If chk期間指定.Checked Then
            If radio年月指定.Checked AndAlso cmb年月から.SelectedItem Is Nothing Then
                MsgBox("年月を選んでください。", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            If radio期日指定.Checked AndAlso date期日まで.Value.Date < date期日から.Value.Date Then
                MsgBox("期日の終わりは始まりより後にしてください。", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If

        cCSV_実績データ.DlgCsvService = cComboData.get__pValue(cmbサービス種類選択)
        If "" = cCSV_実績データ.DlgCsvService Then cCSV_実績データ.DlgCsvService = "0"
        ' 0 居宅, 1 予防, 2 both, 3 総合事業: the values Exec実績データCSV_出力 compares the insurance with.
        cCSV_実績データ.DlgCsvKyotakuType = If(radio居宅.Checked, 0, If(radio予防.Checked, 1, If(radio総合事業.Checked, 3, 2)))

        cCSV_実績データ.DlgCsvSiteiKikan = chk期間指定.Checked
        cCSV_実績データ.DlgCsvSiteiNengetu = radio年月指定.Checked
        cCSV_実績データ.DlgCsvSiteiKijitu = radio期日指定.Checked
        If cmb年月から.SelectedItem IsNot Nothing Then
            Dim cd As cComboData = TryCast(cmb年月から.SelectedItem, cComboData)
            cCSV_実績データ.DlgCsvNengetu = DateJp.CDate(If(cd IsNot Nothing, cd.内部キー, cmb年月から.Text))
        End If
        cCSV_実績データ.DlgCsvKikanSu = CInt(num月間.Value)
        cCSV_実績データ.DlgCsvKaisiBi = date期日から.Value.Date
        cCSV_実績データ.DlgCsvSyuryoBi = date期日まで.Value.Date

        cCSV_実績データ.DlgCsvSiteiYuko = chk利用者有効性.Checked
        cCSV_実績データ.DlgCsvYuko = cmb利用者有効性.Text
        cCSV_実績データ.DlgCsvSiteiYokaigodo = chk要介護度.Checked
        cCSV_実績データ.DlgCsvYokaigodo = cmb要介護度.Text
        cCSV_実績データ.DlgCsvSiteiHokensya = chk保険者名.Checked
        cCSV_実績データ.DlgCsvHokensya = cComboData.get__pValue(cmb保険者名)
        cCSV_実績データ.DlgCsvSiteiRiyosya = chk利用者名.Checked
        cCSV_実績データ.DlgCsvRiyosya = cComboData.get__pValue(cmb利用者名)
        cCSV_実績データ.DlgCsvSiteiSeibetu = chk性別.Checked
        cCSV_実績データ.DlgCsvSeibetu = cmb性別.Text
        cCSV_実績データ.DlgCsvSiteiJigyosyo = chk事業所名.Checked
        ' The office filter applies whenever a value is given, so it is given only when checked.
        cCSV_実績データ.DlgCsvJigyosyo = If(chk事業所名.Checked, cComboData.get__pValue(cmb事業所名), "")

        cCSV_実績データ.DlgCsvSort1 = cmbソートキー1.Text
        cCSV_実績データ.DlgCsvSort1Order = If(radio降順1.Checked, FCLib.en.ソート順.降順, FCLib.en.ソート順.昇順)
        cCSV_実績データ.DlgCsvSort2 = cmbソートキー2.Text
        cCSV_実績データ.DlgCsvSort2Order = If(radio降順2.Checked, FCLib.en.ソート順.降順, FCLib.en.ソート順.昇順)
        cCSV_実績データ.DlgCsvSort3 = cmbソートキー3.Text
        cCSV_実績データ.DlgCsvSort3Order = If(radio降順3.Checked, FCLib.en.ソート順.降順, FCLib.en.ソート順.昇順)
        cCSV_実績データ.Is自社の実績のみ出力する = chk自社の実績のみ出力する.Checked

        cCSV_実績データ.CsvJokenList = String.Join(" ", New String() {cmbサービス種類選択.Text,
            If(chk期間指定.Checked, If(radio年月指定.Checked, cmb年月から.Text & "から" & CStr(num月間.Value) & "か月", fc.d日付関係.和暦YMD(date期日から.Value, False) & "～" & fc.d日付関係.和暦YMD(date期日まで.Value, False)), ""),
            If(chk利用者有効性.Checked, cmb利用者有効性.Text, ""), If(chk要介護度.Checked, cmb要介護度.Text, ""), If(chk保険者名.Checked, cmb保険者名.Text, ""),
            If(chk利用者名.Checked, cmb利用者名.Text, ""), If(chk性別.Checked, cmb性別.Text, ""), If(chk事業所名.Checked, cmb事業所名.Text, "")}).Trim()
        cCSV_実績データ.CsvJokenListSort = String.Join(" ", New String() {cmbソートキー1.Text, cmbソートキー2.Text, cmbソートキー3.Text}).Trim()

        ' The on/off choices are kept for the next time.
        PropIni.CSV出力_実績データ_期間指定 = chk期間指定.Checked
        PropIni.CSV出力_実績データ_指定年月 = radio年月指定.Checked
        PropIni.CSV出力_実績データ_指定期日 = radio期日指定.Checked
        PropIni.CSV出力_実績データ_利用者有効性_有無 = chk利用者有効性.Checked
        PropIni.CSV出力_実績データ_要介護度_有無 = chk要介護度.Checked
        PropIni.CSV出力_実績データ_保険者_有無 = chk保険者名.Checked
        PropIni.CSV出力_実績データ_利用者_有無 = chk利用者名.Checked
        PropIni.CSV出力_実績データ_性別_有無 = chk性別.Checked
        PropIni.CSV出力_実績データ_事業所_有無 = chk事業所名.Checked

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
