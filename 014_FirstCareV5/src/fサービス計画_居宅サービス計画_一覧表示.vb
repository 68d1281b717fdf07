''' <summary>
''' Declares a public class whose body defines no fields or methods.
''' </summary>
Public Class fサービス計画_居宅サービス計画_一覧表示

End Class
