''' <summary>
''' Edits one facility-category history row: the caller sets row通所介護_施設区分履歴 and calls InitControls
''' to show its start date and matching radio button, then reads the row after closing. OK writes
''' the inputs back and sets the update flag only when both are filled; Delete sets the delete flag;
''' both return DialogResult.OK.
''' </summary>
Public Class dlg通所介護_施設区分追加

    Public Property row通所介護_施設区分履歴 As cデータ_登録_事業所_履歴管理
    Private rdo施設区分List As RadioButton()

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click

        With Me.row通所介護_施設区分履歴

            ' Both fields are overwritten before validation, so a rejected entry still leaves the
            ' row holding the entered values.
            .適用開始日 = Nothing
            .項目内容 = ""
            .適用開始日 = MyDate適用開始日._My日付

            '施設等の区分
            For Each item In rdo施設区分List
                ' If no radio is checked, 項目内容 stays empty and the second check below stops the
                ' dialog.
                If item.Checked Then
                    .項目内容 = item.Tag.ToString
                    Exit For
                End If
            Next

            If .適用開始日 = Nothing Then
                MsgBox("適用開始日を入力してください", MsgBoxStyle.OkOnly + MsgBoxStyle.SystemModal)
                Exit Sub
            End If

            If String.IsNullOrEmpty(.項目内容) Then
                MsgBox("施設等の区分を選択してください", MsgBoxStyle.OkOnly + MsgBoxStyle.SystemModal)
                Exit Sub
            End If

            .編集用_更新フラグ = True
        End With


        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Delete_Button_Click(sender As Object, e As EventArgs) Handles Delete_Button.Click

        ' Delete also returns OK, so the caller must check 編集用_削除フラグ to tell it from an update.
        row通所介護_施設区分履歴.編集用_削除フラグ = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Public Sub InitControls()

        '施設等の区分
        rdo施設区分List = {radio_通所施設区分_通常規模, radio_通所施設区分_大規模Ⅰ, radio_通所施設区分_大規模Ⅱ}
        With Me.row通所介護_施設区分履歴

            '適用開始日
            If .適用開始日 <> Nothing Then
                MyDate適用開始日._My日付 = FCLib.DateJp.CDate(.適用開始日)
            End If

            '施設等の区分
            If String.IsNullOrEmpty(.項目内容) = False Then
                For Each item In rdo施設区分List
                    If item.Tag.ToString = .項目内容 Then
                        item.Checked = True
                        Exit For
                    End If
                Next
            End If

            ' A row with no start date is a new entry, so Delete is disabled.
            If .適用開始日 = Nothing Then
                Me.Delete_Button.Enabled = False
            End If

        End With

    End Sub


End Class
