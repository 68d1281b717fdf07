''' <summary>
''' Preventive small-scale multifunction schedule class whose constructor hands the error flag,
''' update key, public-expense list and insurance information to its base constructor.
''' </summary>
Public Class c月間スケジュール75_予防小規模多機能
    Inherits c月間スケジュール73_小規模多機能

    Public Sub New(
                   isErrAssertなし As Boolean, i更新キー As String,
                   i公費リスト As List(Of c請求_公費情報),
                   i介護保険情報 As c介護保険_00基本,
                   iFK_利用者 As String)
        MyBase.New(isErrAssertなし, i更新キー, i公費リスト, i介護保険情報)

    End Sub

End Class
