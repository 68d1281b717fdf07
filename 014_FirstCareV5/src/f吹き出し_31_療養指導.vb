''' <summary>
''' Public class whose declaration here adds no fields, methods or behaviour.
''' </summary>
Public Class f吹き出し_31_療養指導

End Class
