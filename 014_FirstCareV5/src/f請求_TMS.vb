''' <summary>
''' Declares a public class whose body in this declaration adds no members.
''' </summary>
Public Class f請求_TMS

End Class
