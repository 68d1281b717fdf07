''' <summary>
''' 予防 variant with no behaviour of its own: its constructor passes all four arguments unchanged to
''' c月間スケジュール68_小規模多機能_短期利用.
''' </summary>
Public Class c月間スケジュール69_予防小規模多機能_短期利用
    Inherits c月間スケジュール68_小規模多機能_短期利用
    Public Sub New(ByVal isErrAssertなし As Boolean,
                   ByVal i更新キー As String,
                   ByVal i公費リスト As List(Of c請求_公費情報),
                   ByVal i介護保険情報 As c介護保険_00基本)
        MyBase.New(isErrAssertなし, i更新キー, i公費リスト, i介護保険情報)
    End Sub
End Class
