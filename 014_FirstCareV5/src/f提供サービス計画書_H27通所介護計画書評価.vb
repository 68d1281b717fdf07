''' <summary>
''' Declares a public class with no members, state or behavior.
''' </summary>
Public Class f提供サービス計画書_H27通所介護計画書評価

End Class
