''' <summary>
''' Declares two empty classes with no members or behavior.
''' </summary>
Friend Class My提供サービス計画書ページ切り替え_H27通所介護

End Class

Public Class My提供サービス_H27計画書ページ切り替え_通所介護

End Class
