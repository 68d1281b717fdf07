''' <summary>
''' Declares a public class that has no fields, methods or other members.
''' </summary>
Public Class d在所者集計表

End Class
