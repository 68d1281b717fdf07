' Offers an automatic FTP version-up to admin users and runs the update dialog. Three guards come
' first: admin rights, the trial-mode rule and the ini opt-out. Then either a guide dialog or a
' yes/no prompt decides whether the update dialog opens. A successful update calls
' PropDB.FC_更新履歴内容.
Imports FCLib

Module mFTPによる自動バージョンアップ
    Sub FTPによる自動バージョンアップ確認(Optional isDlgご案内非表示 As Boolean = False)
        If PropRes.IsUserAdmin = False Then Exit Sub
        ' When trial mode is on, only the time-limited trial gets past this line.
        If fc_.Is期間限定の体験版 = False AndAlso fc_.Is体験版モード Then Exit Sub
        ' 2014.04.28 Add ↓
        If PropIni.IsFTPによる自動バージョンアップを行わない Then Exit Sub

        If Run.MajorNo <> en.タブボタン_番号.維持管理 Then
            If isDlgご案内非表示 = True Then
                PropLog.WriteTextLog("ログイン時の自動バージョンアップ回避 理由：ご案内非表示") ' Add 2017.6.8
            End If
        End If

        Dim dFTP自動バージョンアップ実行 As dFTP自動バージョンアップ実行
        If isDlgご案内非表示 = False Then
            Dim dFTP自動バージョンアップのご案内 As dFTP自動バージョンアップのご案内
            Dim blnOKClick As Boolean = False
            dFTP自動バージョンアップのご案内 = New dFTP自動バージョンアップのご案内

            If dFTP自動バージョンアップのご案内.ShowDialog = Windows.Forms.DialogResult.OK Then
                blnOKClick = True
            End If
            ' The checkbox is saved before the OK test, so ticking it takes effect even on cancel,
            ' and later calls stop at the ini check above.
            PropIni.IsFTPによる自動バージョンアップを行わない = dFTP自動バージョンアップのご案内.CheckBox1.Checked
            dFTP自動バージョンアップのご案内.Dispose()
            ' 保存するチェックをいれると、ログイン時の自動バージョンアップが回避されます。

            If blnOKClick = False Then
                Exit Sub ' Add 
            Else
                ' Pressing OK with the box ticked also skips the update for this call.
                If PropIni.IsFTPによる自動バージョンアップを行わない Then Exit Sub
            End If
        Else
            If MsgBox("最新にバージョンアップ可能かどうかを、今すぐサーバーに確認しますか？",
                        MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        End If

        dFTP自動バージョンアップ実行 = New dFTP自動バージョンアップ実行 ' Add 2015.05.15
        ' The update history step runs only when the update dialog closes with OK.
        If dFTP自動バージョンアップ実行.ShowDialog = Windows.Forms.DialogResult.OK Then
            PropDB.FC_更新履歴内容()
        End If
        dFTP自動バージョンアップ実行.Dispose()

    End Sub

End Module
