' Written from the callers of mCashManager.メール着信_設定 (the 日常業務 TOP mail screens, after a mail is read or the inbox is read again) and the tab button's mail icon (RunNew_タブボタン_タブシート.Myタブボタン_メールアイコン表示, fc._メール着信モード).

Namespace Global.FCLib
    Partial Public Module mCashManager
        ''' <summary>
        ''' Sets fc._メール着信モード from the logged-in user's mail (T_日常業務_簡易メール情報): メールモード while
        ''' any mail to the user is unread, 非初期化 (no icon) when none is; then redraws the 日常業務 tab
        ''' button. Only unread rows are read; the user is picked out here.
        ''' </summary>
        Public Sub メール着信_設定()
            Dim user As String = If(PropRes.LoginUserId, "")
            Dim is未読あり As Boolean = False
            If "" <> user Then
                For Each row As cAdo In New SelectAll(Global.FirstCareV5.cデータ_連絡メール.TBL_NAME, "[既読日時] Is Null", "", Nothing)
                    If row.GetString("受信者ID") = user Then
                        is未読あり = True
                        Exit For
                    End If
                Next
            End If
            If is未読あり Then
                fc._メール着信モード = en.メール着信モード.メールモード
            ElseIf fc._メール着信モード = en.メール着信モード.メールモード Then
                fc._メール着信モード = en.メール着信モード.非初期化
            End If
            Global.FirstCareV5.RunNew_タブボタン_タブシート.Myタブボタン_メールアイコン表示()
        End Sub
    End Module
End Namespace
