''' <summary>
''' Decides whether the automatic backup may run. It passes only when the PropDB service flag equals
''' "1", trial-button mode is off and a cloud ID is set. The first check that fails logs an error
''' and returns False.
''' </summary>
Friend Class AzuketeLicense

    ''' <summary>
    ''' 使用を許可されたライセンスかどうか
    ''' </summary>
    ''' <returns>True:許可 False:不許可</returns>
    Public Overridable Function Validate() As Boolean
        ' 自動WEBバックアップサービスフラグ＝１の場合、自動実行可能
        If PropDB.自動WEBバックアップサービスフラグ <> "1" Then
            LoggerHelper.Instance.WriteError("「あずけてねっと」サービスが契約されていません。", Nothing)
            Return False
        End If

        ' 体験版では自動で実行してはダメや
        If fc.Is体験版ボタン押下による体験版モード Then
            LoggerHelper.Instance.WriteError("体験版では使用できません。", Nothing)
            Return False
        End If

        If String.IsNullOrEmpty(PropDB.FC_クラウドID) Then
            LoggerHelper.Instance.WriteError("クラウドIDが登録されていません。", Nothing)
            Return False
        End If

        Return True
    End Function

End Class
