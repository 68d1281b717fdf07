' Shows a message box whose text is looked up by message ID in the エラーコード section of the message
' INI. Each &r_ in that text becomes a line break, and pExtendMsg is placed at the first $ or
' appended to the end.
Imports FCLib

Module PropMsg

    ''' <summary>
    ''' メッセージIDからメッセージを取得して表示する。「$」があれば、そこに追加メッセージを差し込む。
    ''' </summary>
    Public Function Show(pMsgId As String, Optional pButton As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional pExtendMsg As String = "") As MsgBoxResult
        Dim mAfter, mBefore As String
        Dim mMsg As String = fc.IniMsg.GetString("エラーコード", pMsgId)
        mMsg = Replace(mMsg, "&r_", vbCr)
        mBefore = ""
        mAfter = ""
        Dim mPos As Integer = InStr(mMsg, "$")
        If mPos > 0 Then
            If mPos > 1 Then mBefore = Mid(mMsg, 1, mPos - 1)
            If mPos < Len(mMsg) Then mAfter = Mid(mMsg, mPos + 1)
            mMsg = mBefore & pExtendMsg & mAfter
            ' Cleared because the extra text is already inside the message, so it must not be
            ' appended a second time below.
            pExtendMsg = ""
        End If

        ' Only the first character is tested. For example, "1xxx" gives Val 1 and shows the plain
        ' text, while IDs starting with 0 or a letter give Val 0 and get the code tag, or the
        ' undefined-error box when no text is found.
        If Val(Mid(pMsgId, 1, 1)) > 0 Then
            Return MsgBox(mMsg & " " & pExtendMsg, MsgBoxStyle.SystemModal Or pButton, PropRes.AppTitle)
        Else
            If mMsg <> "" Then
                Return MsgBox(mMsg & pExtendMsg & vbCr & vbCr & vbCr & " <コード:" & pMsgId & ">", pButton Or MsgBoxStyle.SystemModal, PropRes.AppTitle)
            Else
                MsgBox("未定義のエラー: " & pMsgId & " " & pExtendMsg, MsgBoxStyle.SystemModal, PropRes.AppTitle)
                PropLog.PutLog("E", "メッセージ", "未定義のエラー: " & pMsgId & " " & pExtendMsg, "myMsgBox")
                Return MsgBoxResult.Cancel
            End If
        End If
    End Function

End Module
