' Runs the action behind a clicked cell in the medicine-notebook user list for one care recipient,
' through the EmnProvider calls. Permission is worked out once at the start: the "admin" login
' always passes, and any other login passes when its staff record has either the admin flag or the
' medicine-notebook management flag set to "1". Pharmacy list, user registration, user deletion,
' single and bulk download check that permission. Opening the notebook list and pharmacy
' registration do not. Confirmed actions await the provider, report the outcome in a message box
' and redraw the list on success.
Option Strict On

Imports FCLib
Imports FcDalriroMedicineNoteProvider

Partial Public Class c利用者_お薬手帳
    Inherits FirstCareV5.c一覧表示_基本クラス

    ''' <summary>
    ''' Both arguments must be non-null. The text is compared against the cell-name properties and
    ''' several literal captions, and text that matches none of them does nothing.
    ''' </summary>
    Private Async Sub お薬情報CellClickAsync(ByVal text As String, ByVal 利用者ID As String)
        If text Is Nothing OrElse 利用者ID Is Nothing Then Exit Sub

        Dim canOpen As Boolean = False
        If PropRes.LoginUserId = "admin" Then
            canOpen = True
        Else
            ' Single quotes in the login ID are doubled so the value stays inside the quoted
            ' filter literal. Only the first returned staff row is examined because the loop exits
            ' after one pass, and with no row canOpen stays False.
            For Each row In New SelectAll("M_登録情報_職員", $"[職員コード] = '{Replace(PropRes.LoginUserId, "'", "''")}'", "", Nothing)
                If row.GetString("権限_Admin") = "1" OrElse
                       row.GetString("権限_お薬手帳管理") = "1" Then
                    canOpen = True
                End If
                Exit For
            Next
        End If

        ' The name is looked up on every click but is only shown in the registration confirmation.
        Dim userName As String = mCashManager.Get利用者情報(利用者ID).simei
        Dim resultString As String = ""

        If text.Equals(Me.セル名_かかりつけ薬局一覧) Then
            ' The busy flag is set before the await and cleared after it, so a second click while
            ' the pharmacy list form is pending is ignored. This check comes before the permission
            ' check.
            If isかかりつけ薬局一覧取得中 Then Return
            If Not canOpen Then
                MsgBox("お薬情報の利用権限がありません。", MsgBoxStyle.OkOnly)
                Return
            End If

            isかかりつけ薬局一覧取得中 = True
            Dim medicine As EmnResult = Await EmnProvider.ShowPharmacyListForm(利用者ID)

            ' Only an NG result is reported; any other result code returns silently.
            If medicine.Result.Equals(EmnResultCode.NG) Then
                MsgBox("かかりつけ薬局一覧の表示に失敗しました。", MsgBoxStyle.OkOnly)
            End If
            isかかりつけ薬局一覧取得中 = False

            Return
        ElseIf text.Equals(Me.セル名_お薬手帳一覧) Then
            ' This call is neither permission-checked nor awaited.
            EmnProvider.ShowMedicineNoteListForm(利用者ID)
            Return
        ElseIf text.Equals("ユーザー登録") Then
            If Not canOpen Then
                MsgBox("お薬情報の利用権限がありません。", MsgBoxStyle.OkOnly)
                Return
            End If
            Dim isContinue As MsgBoxResult = MsgBox($"{userName} 様をユーザーとして登録します。よろしいですか？", MsgBoxStyle.YesNo)
            ' Any answer other than Yes cancels without calling the provider.
            If Not isContinue = MsgBoxResult.Yes Then Return
            Dim medicine As EmnResult = Await EmnProvider.AddUser(利用者ID)

            If medicine.Result.Equals(EmnResultCode.OK) Then
                MsgBox("ユーザーを登録しました。", MsgBoxStyle.OkOnly)
                Me.利用者一覧描画()
            Else
                MsgBox("ユーザーを登録できませんでした。", MsgBoxStyle.OkOnly)
            End If
            Return
        ElseIf text.Equals("ユーザー削除") Then
            If Not canOpen Then
                MsgBox("お薬情報の利用権限がありません。", MsgBoxStyle.OkOnly)
                Return
            End If
            Dim isContinue As MsgBoxResult = MsgBox("ユーザーを削除してよろしいですか？", MsgBoxStyle.YesNo)
            If Not isContinue = MsgBoxResult.Yes Then Return
            Dim medicine As EmnResult = Await EmnProvider.DeleteUser(利用者ID)

            If medicine.Result.Equals(EmnResultCode.OK) Then
                MsgBox("ユーザーを削除しました。", MsgBoxStyle.OkOnly)
                Me.利用者一覧描画()
            Else
                MsgBox("ユーザーを削除できませんでした。", MsgBoxStyle.OkOnly)
            End If
        ElseIf text.Equals(Me.セル名_お薬手帳ダウンロード) Then
            If Not canOpen Then
                MsgBox("お薬情報の利用権限がありません。", MsgBoxStyle.OkOnly)
                Return
            End If

            If MessageBox.Show("対象の利用者のお薬情報をダウンロードします。よろしいですか？", "お薬情報ダウンロード", MessageBoxButtons.YesNo) <> DialogResult.Yes Then
                Return
            End If

            ' Downloads one recipient's report using the current date and time.
            Dim medicine As EmnResult = Await EmnProvider.GetMedicineReport(利用者ID, DateTime.Now)

            If medicine.Result.Equals(EmnResultCode.OK) Then
                MsgBox($"ダウンロードに成功しました。{medicine.Message}", MsgBoxStyle.OkOnly)
                ' The message appends the provider's Message text, and the list is redrawn only on
                ' OK.
                Me.利用者一覧描画()
            Else
                MsgBox("ダウンロードできませんでした。", MsgBoxStyle.OkOnly)
            End If
        ElseIf text.Equals("お薬情報ダウンロード") Then
            If Not canOpen Then
                MsgBox("お薬情報の利用権限がありません。", MsgBoxStyle.OkOnly)
                Return
            End If

            ' Defaults to today. If the dialog returns OK but leaves Date.MinValue, today is kept.
            ' Cancelling the dialog aborts the whole download.
            Dim selectDate As Date = DateTime.Now
            Dim form As New dダウンロード対象年設定
            If form.ShowDialog() = DialogResult.OK Then
                If Not form.選択された年 = Date.MinValue Then
                    selectDate = form.選択された年
                End If
            Else
                Return

            End If
            If MessageBox.Show("お薬情報のダウンロードを開始します。よろしいですか？", "お薬情報一括ダウンロード", MessageBoxButtons.YesNo) <> DialogResult.Yes Then
                Return
            End If

            ' The bulk download passes only the chosen date and no recipient ID.
            Dim medicine As EmnResult = Await EmnProvider.GetMedicineReports(selectDate)

            If medicine.Result.Equals(EmnResultCode.OK) Then
                MsgBox($"ダウンロードに成功しました。{medicine.Message}", MsgBoxStyle.OkOnly)
                Me.利用者一覧描画()
            Else
                MsgBox("ダウンロードできませんでした。", MsgBoxStyle.OkOnly)
            End If
        ElseIf text.Equals("薬局登録") Then
            ' Like the notebook list, this opens without a permission check and is not awaited.
            EmnProvider.ShowPharmacyAddForm()
        End If

    End Sub

End Class
