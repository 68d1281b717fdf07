Partial Public Class cデータ_登録_自社情報

    ''' <summary>The own office's record as the cache holds it (mCashManager.Get自社情報).</summary>
    Public Shared ReadOnly Property 自社情報 As cデータ_登録_自社情報
        Get
            Return mCashManager.Get自社情報()
        End Get
    End Property

    ''' <summary>Users whose 生活機能向上連携加算 of the 総合事業 A5/A6 is not written into the results.</summary>
    Public 加算対象外_生活機能向上連携 As String
    ''' <summary>The office's notification of the 総合事業 A6 生活機能向上連携加算.</summary>
    Public 届出_総合事業A6生活機能向上連携 As String

End Class
