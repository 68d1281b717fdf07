' A modal dialog that gathers options for a CSV export: which of two CSV files to write, an
' optional period (a base month or a from/to date range), a user-validity flag and an optional
' single user. On load, InitControls sets the defaults and fills the user combo from the cached
' user list. On OK, the control state is copied into Shared fields of cCSV_訪問介護実績データ, and then
' f_isDataOK validates it and may ask the user to confirm. DialogResult becomes OK only when
' validation passes. The instance passed to the constructor is used only for the staff-assignment
' check.
Imports System.Windows.Forms
Imports FirstCareV5.DateJpModule
Imports FCLib.DateJp



Public Class dlg訪問介護実績CSV出力
    ''' <summary>
    ''' Used only by f_isDataOK; when it is Nothing, the unassigned-staff confirmation is skipped.
    ''' </summary>
    Dim csvData As cCSV_訪問介護実績データ

    Public Sub New(ByVal csvData As cCSV_訪問介護実績データ)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.csvData = csvData
        Me.StartPosition = FormStartPosition.CenterParent
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order: at least one CSV is chosen, the date range when date mode is
    ''' on, confirmation of an unlimited period, then staff assignment. The first failure or "No"
    ''' answer shows its message and returns False; month mode has no check of its own.
    ''' </summary>
    Private Function f_isDataOK() As Boolean

        '何もチェックされていない場合、メッセージを出してreturn
        If Me.chk訪問介護実績CSV.Checked = False _
            AndAlso Me.chk訪問介護職員情報CSV.Checked = False Then
            MsgBox("出力対象のCSVを選択してください。", MsgBoxStyle.Exclamation)
            Return False

        End If


        '期間指定された場合のチェック
        If chk期間指定.Checked Then
            '基準年月の場合
            If radio年月指定.Checked Then

            ElseIf radio期日指定.Checked Then

                If mAdo.isNullDate(date期日から._My日付) Then
                    MsgBox("期日指定の開始日を設定してください。", MsgBoxStyle.Exclamation)
                    Return False
                End If
                If mAdo.isNullDate(date期日まで._My日付) Then
                    MsgBox("期日指定の終了日を設定してください。", MsgBoxStyle.Exclamation)
                    Return False
                End If
                ' Equal start and end dates pass; a start one day after the end is rejected.
                If date期日から._My日付 <= date期日まで._My日付 Then
                    'OK
                Else
                    MsgBox("期日指定が開始日＜＝終了日となるように設定してください。", MsgBoxStyle.Exclamation)
                    Return False
                End If
            End If

        Else
            ' The slow-export confirmation is asked only for the records CSV, so exporting only
            ' the staff CSV without a period goes ahead silently.
            If chk訪問介護実績CSV.Checked Then
                Dim rtn = MsgBox("期間指定なしで出力します。" & _
                 vbCrLf & "CSV出力に時間がかかる可能性がありますが、よろしいですか？", MsgBoxStyle.YesNo)
                If rtn = MsgBoxResult.No Then
                    Return False
                End If
            End If

        End If

        ' If the data reports unassigned staff, the user may still answer Yes and export.
        If chk訪問介護実績CSV.Checked Then
            '1.担当職員の割り当てがすべて完了している場合に出力処理を行う。
            If csvData IsNot Nothing AndAlso csvData.Is担当職員割り当てOK() = False Then
                Dim rtn = MsgBox("担当職員が未割り当てのスケジュールがあります。 " & vbCrLf & _
                                 "訪問介護実績CSVを出力しますか？" & vbCrLf & _
                                 "（出力後、CSVファイルの内容をご確認ください。）", MsgBoxStyle.YesNo)
                If rtn = MsgBoxResult.No Then
                    Return False
                End If

            End If
        End If

        Return True

    End Function

    'OKボタンが押された場合初期化によりクラスにコントロールの状況を設定する
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Resets the Shared fields so values from an earlier run of the dialog do not carry over.
        ' They are then filled before f_isDataOK runs, so they hold the current control state even
        ' when validation keeps the dialog open.
        cCSV_訪問介護実績データ.DlgCsvNengetu = Nothing
        cCSV_訪問介護実績データ.DlgCsvSiteiKikan = False
        cCSV_訪問介護実績データ.DlgCsvSiteiNengetu = False
        cCSV_訪問介護実績データ.DlgCsvSiteiKijitu = False
        cCSV_訪問介護実績データ.DlgCsvKaisiBi = Nothing
        cCSV_訪問介護実績データ.DlgCsvSyuryoBi = Nothing

        If chk期間指定.Checked Then
            cCSV_訪問介護実績データ.DlgCsvSiteiKikan = True
        End If
        ' Both radio states are copied whatever chk期間指定 says, so readers must check
        ' DlgCsvSiteiKikan to know whether they apply.
        cCSV_訪問介護実績データ.DlgCsvSiteiNengetu = radio年月指定.Checked
        cCSV_訪問介護実績データ.DlgCsvSiteiKijitu = radio期日指定.Checked

        ' The month is taken from the selected item's internal key, and only when that key parses
        ' as a date.
        If DateJpModule.IsDate(DirectCast(cmb年月から.SelectedItem, FCLib.cComboData).内部キー) Then
            cCSV_訪問介護実績データ.DlgCsvNengetu = FCLib.DateJp.CDate(DirectCast(cmb年月から.SelectedItem, FCLib.cComboData).内部キー)
        End If
        ' Set dates are copied even in month mode, again leaving interpretation to the mode flags.
        If mAdo.isNullDate(date期日から._My日付) = False Then
            cCSV_訪問介護実績データ.DlgCsvKaisiBi = date期日から._My日付
        End If
        If mAdo.isNullDate(date期日まで._My日付) = False Then
            cCSV_訪問介護実績データ.DlgCsvSyuryoBi = date期日まで._My日付
        End If
        cCSV_訪問介護実績データ.DlgCsvSiteiYuko = chk利用者有効性.Checked
        cCSV_訪問介護実績データ.DlgCsvSiteiRiyosya = chk利用者名.Checked
        cCSV_訪問介護実績データ.DlgCsvRiyosya = DirectCast(cmb利用者名.SelectedItem, FCLib.cComboData).内部キー

        cCSV_訪問介護実績データ.DlgOutputHoumonJissekiCSV = Me.chk訪問介護実績CSV.Checked
        cCSV_訪問介護実績データ.DlgOutputHoumonShokuinCSV = Me.chk訪問介護職員情報CSV.Checked

        ' On failure the method returns without setting DialogResult, so the dialog stays open for
        ' correction.
        If f_isDataOK() = False Then
            Return
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub dlg実績データCSV出力_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim i As Integer
        i = 0

    End Sub

    Private Sub dlg実績データCSV出力_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        InitControls()
    End Sub

    ''' <summary>
    ''' A range control is enabled only when the period box is checked and its own mode radio is
    ''' selected.
    ''' </summary>
    Private Sub chk期間指定_CheckedChanged(sender As Object, e As EventArgs) Handles chk期間指定.CheckedChanged
        Me.radio期日指定.Enabled = Me.chk期間指定.Checked
        Me.radio年月指定.Enabled = Me.chk期間指定.Checked

        Me.cmb年月から.Enabled = (Me.chk期間指定.Checked _
                                  AndAlso Me.radio年月指定.Checked)
        Me.date期日から.Enabled = (Me.chk期間指定.Checked _
                                  AndAlso Me.radio期日指定.Checked)
        Me.date期日まで.Enabled = (Me.chk期間指定.Checked _
                                  AndAlso Me.radio期日指定.Checked)

    End Sub

    ''' <summary>
    ''' One handler serves both radios, so checking either one enables either the month combo or the
    ''' two date pickers, never both.
    ''' </summary>
    Private Sub radio年月指定_CheckedChanged(sender As Object, e As EventArgs) Handles radio期日指定.CheckedChanged, radio年月指定.CheckedChanged
        Me.cmb年月から.Enabled = radio年月指定.Checked
        Me.date期日から.Enabled = Me.radio年月指定.Checked = False
        Me.date期日まで.Enabled = Me.radio年月指定.Checked = False
    End Sub

    ''' <summary>
    ''' Clears only the filters and selects the "なし" entry; the CSV choice and mode radios are left
    ''' as they are.
    ''' </summary>
    Private Sub btn検索条件のクリア_Click(sender As Object, e As EventArgs) Handles btn検索条件のクリア.Click
        Me.chk期間指定.Checked = False
        Me.chk利用者有効性.Checked = False
        Me.chk利用者名.Checked = False
        Me.cmb利用者名.SelectedIndex = 0
    End Sub

    Private Sub InitControls()
        ' Called directly so the user combo's enabled state matches the checkbox before any user
        ' input.
        chk利用者名_CheckedChanged(Me.chk利用者名, EventArgs.Empty)
        Me.chk訪問介護実績CSV.Checked = True
        Me.chk期間指定.Checked = True
        Me.radio年月指定.Checked = True
        Me.date期日から._My日付 = Nothing
        Me.date期日まで._My日付 = Nothing

        c統計情報.MakeCombo基準年月(Me.cmb年月から, 0, Nothing)
        ' Enabling is applied explicitly here because CheckedChanged fires only when a value
        ' actually changes, so the defaults set above may not have triggered the handlers.
        If Me.chk期間指定.Checked = False Then
            Me.radio年月指定.Enabled = False
            Me.radio期日指定.Enabled = False
            Me.cmb年月から.Enabled = False
            Me.date期日から.Enabled = False
            Me.date期日まで.Enabled = False
        Else
            If Me.radio年月指定.Checked Then
                Me.date期日から.Enabled = False
                Me.date期日まで.Enabled = False
            ElseIf Me.radio期日指定.Checked Then
                Me.cmb年月から.Enabled = False

            End If

        End If

        Dim i As Integer = 0
        Dim cntYukoKaigoJigyosyo As Integer = 0

        Dim r As cCashRiyosya

        ' The list starts with a "なし" entry, followed by each non-Nothing cached user whose IsYuko
        ' is True, shown by simei and keyed by PK_Key.
        With Me.cmb利用者名.Items
            .Clear()
            .Add(New FCLib.cComboData("なし", ""))
            For Each r In mCashManager.mRiyosya
                If r Is Nothing Then
                    Continue For
                End If
                If r.IsYuko = False Then
                    Continue For
                End If
                cntYukoKaigoJigyosyo = cntYukoKaigoJigyosyo + 1
                .Add(New FCLib.cComboData(r.simei, r.PK_Key))
            Next

        End With

        ' i is still 0 here, so the "なし" entry is selected.
        Me.cmb利用者名.SelectedIndex = i

    End Sub

    Private Sub chk利用者名_CheckedChanged(sender As Object, e As EventArgs) Handles chk利用者名.CheckedChanged
        Me.cmb利用者名.Enabled = Me.chk利用者名.Checked
    End Sub
End Class
