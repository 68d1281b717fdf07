''' <summary>
''' Declares a public class; this declaration itself adds no members or behavior.
''' </summary>
Public Class f吹き出し_A2_訪問型サービス_独自

End Class
