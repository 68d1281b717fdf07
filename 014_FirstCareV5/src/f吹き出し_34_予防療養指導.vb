''' <summary>
''' Declares a public class with no members, offering only an implicit parameterless constructor.
''' </summary>
Public Class f吹き出し_34_予防療養指導

End Class
