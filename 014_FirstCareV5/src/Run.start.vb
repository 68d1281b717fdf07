Partial Module Run

    ''' <summary>
    ''' The start has already checked for a newer version (the notice page is then not loaded by
    ''' ShowMIB). The start-up check (mFTPによる自動バージョンアップ) is left out of the build, so it stays False.
    ''' </summary>
    Public Is起動時アップデートチェック済み As Boolean = False

End Module
