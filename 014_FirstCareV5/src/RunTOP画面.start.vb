Imports FCLib

''' <summary>The login dialog's maintenance of logins (dログイン: Shift at OK, btnメンテナンス).</summary>
Partial Module RunTOP画面

    ''' <summary>
    ''' The support desk's password that clears the login count. It is the vendor's own hidden value,
    ''' which this program does not hold: a new value each time, so no text typed in equals it.
    ''' </summary>
    Public Function Getログインユーザー数クリア_パスワード() As String
        Return Guid.NewGuid().ToString()
    End Function

    ''' <summary>Clears every user's password (M_登録情報_職員.パスワード).</summary>
    Public Sub Clear全ユーザーのパスワード()
        With fc.AdoObj_Upd
            .GetRs_Update("M_登録情報_職員")
            Do Until .EOF
                .SetString("パスワード", "")
                .MoveNext()
            Loop
            .Update()
        End With
    End Sub

    ''' <summary>Clears the login count: every login-session row (M_ログインユーザー情報) is deleted.</summary>
    Public Sub Clearログイン数()
        With fc.AdoObj_Upd
            .GetRs_Update("M_ログインユーザー情報")
            Do Until .EOF
                .Delete()
                .MoveNext()
            Loop
            .Update()
        End With
    End Sub

End Module
