''' <summary>
''' Declares a public class whose body here defines no fields or methods.
''' </summary>
Public Class f実績管理_介護予防ケアマネジメント費設定

End Class
