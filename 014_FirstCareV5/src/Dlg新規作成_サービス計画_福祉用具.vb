' Collects the options for creating a new welfare-equipment service plan: start blank or copy
' existing data, a creation date, and a base year-month. The constructor fills the year-month
' combo and enables copying only when data exists. OK checks that a price-ceiling list is present
' for months from 201910 on and warns about copying across the 201909/201910 boundary before
' closing with OK.
Imports FCLib

Public Class Dlg新規作成_サービス計画_福祉用具

    Dim mDataCount As Integer = 0
    Dim str複写元YM As String = ""
    Public Sub New(ByVal DataCount As Integer, ByVal 複写元YM As String, Optional ByVal defalutCreateDate As Date = Nothing)
        mDataCount = DataCount
        str複写元YM = 複写元YM

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        rdo複写.Enabled = 0 < mDataCount

        ' A null date from the caller falls back to the current date and time.
        Me.Date作成日._My日付 = If(mAdo.isNullDate(defalutCreateDate), Now, defalutCreateDate)

        Dim w日付 As Date
        Dim appTbl As New DataTable()
        appTbl.Columns.Add("和暦")
        appTbl.Columns.Add("YYYYMM")

        Me.cmb福祉用具基準年月.Items.Clear()
        w日付 = DateJp.CDate(Now.AddMonths(6).ToString("yyyy/MM/01"))
        ' Zero-padded "yyyy/MM" strings sort like dates, so the loop runs newest first from six
        ' months ahead down to 2018/04. For example, in 2024/03 the list runs from 2024/09 to
        ' 2018/04.
        While w日付.ToString("yyyy/MM") >= "2018/04"
            Dim wRow As DataRow = appTbl.NewRow
            wRow("和暦") = fc.d日付関係.和暦YM(w日付, False)
            wRow("YYYYMM") = w日付.ToString("yyyyMM")
            appTbl.Rows.Add(wRow)
            w日付 = w日付.AddMonths(-1)
        End While

        Me.cmb福祉用具基準年月.DataSource = appTbl
        Me.cmb福祉用具基準年月.DisplayMember = "和暦"
        Me.cmb福祉用具基準年月.ValueMember = "YYYYMM"
        Me.cmb福祉用具基準年月.SelectedValue = Now.ToString("yyyyMM")


        Me.gbタイトル.Text = "新規作成時のオプション"
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The "yyyyMM" values have a fixed width, so the string comparison works. The ceiling list
        ' is always checked for "201910", whatever month is selected.
        If Me.cmb福祉用具基準年月.SelectedValue.ToString >= "201910" Then
            If cデータ_上限価格.exist上限価格一覧("201910") = False Then
                MsgBox("基準年月に対する上限一覧がありません。" & vbCrLf & "《各種登録情報》〈その他情報〉［福祉用具貸与品情報］で、全国平均貸与価格及び貸与価格の上限一覧ファイル取り込みを実行してください。")
                ' A missing list cancels and closes the whole dialog instead of just blocking OK.
                Me.DialogResult = DialogResult.Cancel
                Me.Close()
                Return
            End If
        End If

        Select Case True
            Case Me.rdo新規作成.Checked
            Case Me.rdo複写.Checked
                If mDataCount = 0 Then
                    MsgBox("複写するデータが存在しません。")
                    Exit Sub
                End If

                Dim w複写元YM As String = ""
                If mDataCount > 0 Then
                    If str複写元YM <> "" Then
                        w複写元YM = str複写元YM
                    Else
                        ' An empty source month counts as 201909, so copying into 201910 or later
                        ' always shows the warning.
                        w複写元YM = "201909"
                    End If
                End If

                ' The warning is only informational, and the dialog still returns OK afterwards.
                If Me.cmb福祉用具基準年月.SelectedValue.ToString >= "201910" _
                        And w複写元YM <= "201909" Then

                    Dim wMsg As String = ""
                    wMsg = wMsg & "基準年月「令和元年9月以前」から「令和元年10月以降」への複写について" & vbCrLf
                    wMsg = wMsg & vbCrLf
                    wMsg = wMsg & "【提案福祉用具】" & vbCrLf
                    wMsg = wMsg & "令和元年10月以降の価格が反映されます。" & vbCrLf
                    wMsg = wMsg & vbCrLf
                    wMsg = wMsg & "【選定福祉用具】" & vbCrLf
                    wMsg = wMsg & "令和元年10月以降の単位数には変更されません。" & vbCrLf
                    wMsg = wMsg & "単位数を見直すか、10月の予定スケジュールを正しい価格に修正後、複写し直してください。" & vbCrLf
                    MsgBox(wMsg)

                End If

            Case Else
        End Select

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
