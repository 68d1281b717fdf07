Partial Public MustInherit Class Abstract画面_基本_計画書関連

    ''' <summary>
    ''' The data instance of one row of the list (MakeListOfNew); each screen returns its own class.
    ''' </summary>
    Protected Overridable Function Createデータ_基本インスタンス() As cデータ_基本
        Throw New NotImplementedException ' Override Me
    End Function

End Class
