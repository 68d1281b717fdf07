''' <summary>
''' Declares the public class, adding no members, fields or logic in this declaration.
''' </summary>
Public Class f提供サービス計画書_訪問看護計画書

End Class
