''' <summary>
''' Declares a public class whose body defines no fields, properties or methods.
''' </summary>
Public Class f登録_福祉用具画面


End Class
