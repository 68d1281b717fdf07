' Partial form class keeping this dialog's state: the list list公費負担額調整, which is edited through a
' dlg医療_公費負担額調整 child dialog, a label that shows whether any entry has an amount set, and a GAF
' checkbox that locks the GAF value and date fields. After every edit, the label is refreshed from
' the current list.
Option Strict On
Partial Public Class dlg療養費明細書情報

    Inherits System.Windows.Forms.Form


    Public doneクリアボタン押下 As Boolean = False
    Public list公費負担額調整 As New List(Of c医療_請求_公費負担額調整DBデータ)()
    Public 基準告示2の1厚生労働大臣の定める疾病() As String = {"末期の悪性腫瘍", "多発性硬化症", "重症筋無力症", "スモン", "筋萎縮性側索硬化症", "脊髄小脳変性症", "ハンチントン病", "進行性筋ジストロフィー症", "パーキンソン病関連疾患", " 進行性核上性麻痺", " 大脳皮質基底核変性症", " パーキンソン病", "多系統萎縮症", " 線条体黒質変性症", " オリーブ橋小脳萎縮症", " シャイ・ドレーガー症候群", "プリオン病", " クロイツフェルト・ヤコブ病", " ゲルストマン・ストロイスラー・シャインカー病", " 致死性家族性不眠症", "亜急性硬化性全脳炎", "ライソゾーム病", "副腎白質ジストロフィー", "脊髄性筋萎縮症", "球脊髄性筋萎縮症", "慢性炎症性脱髄性多発神経炎", "後天性免疫不全症候群", "頸髄損傷", "人工呼吸器を使用している状態"}
    Protected 新規登録用傷病リスト As New List(Of String)
    Protected flg疾病s As Boolean = False
    Private mInt職務上の理由 As Integer = 0


    Public Delegate Function Is指示書期間チェックFunc(w月単位情報 As c医療_請求_月単位情報, is実績 As Boolean) As Boolean

    Public Sub New()

        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        Me.isupdate = False
    End Sub


    Private Sub btn公費負担額編集_Click(sender As Object, e As EventArgs)
        ' The child dialog gets its own new list built from Clone of each entry, and its grid is
        ' bound to that list, not to the form's.
        Dim dlg As New dlg医療_公費負担額調整
        dlg.list = New List(Of c医療_請求_公費負担額調整DBデータ)
        For Each Obj As c医療_請求_公費負担額調整DBデータ In Me.list公費負担額調整
            dlg.list.Add(CType(Obj.Clone, c医療_請求_公費負担額調整DBデータ))
        Next
        dlg.DataGridView1.AutoGenerateColumns = False
        dlg.DataGridView1.DataSource = dlg.list
        dlg.ShowInTaskbar = False
        ' Only OK replaces the form's list with the dialog's list; on Cancel or close, the form
        ' keeps the list it had.
        If dlg.ShowDialog = DialogResult.OK Then
            Me.list公費負担額調整 = dlg.list
        End If
        dlg.Dispose()
        ' This runs after the dialog is disposed, whatever the result, so the label matches
        ' whichever list is now held.
        changeVisible_lbl公費負担額編集_設定状況()
    End Sub

    Private Sub changeVisible_lbl公費負担額編集_設定状況()
        ' Visible when at least one entry has is公費負担額設定有り set; an empty list hides the label.
        Me.lbl公費負担額編集_設定状況.Visible = Me.list公費負担額調整.Where(Function(d) d.is公費負担額設定有り).Count > 0
    End Sub

    Private Sub chk特記事項１０_GAF家族への訪問_Click(sender As Object, e As EventArgs)
        ' Checking clears the GAF value and date and disables both; unchecking only re-enables
        ' them, so the cleared values are not restored.
        If Me.chk特記事項１０_GAF家族への訪問.Checked Then
            Me.txt特記事項１０_GAF判定値.Text = ""
            Me.MyD特記事項１０_GAF判定日._My日付 = Nothing
            Me.txt特記事項１０_GAF判定値.Enabled = False
            Me.MyD特記事項１０_GAF判定日.Enabled = False
        Else
            Me.txt特記事項１０_GAF判定値.Enabled = True
            Me.MyD特記事項１０_GAF判定日.Enabled = True
        End If
    End Sub
End Class
