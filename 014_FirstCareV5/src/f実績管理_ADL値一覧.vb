Imports System.Runtime.Serialization.Formatters.Binary
Imports FirstCareV5.clsDataExpo
Imports VB = Microsoft.VisualBasic
Imports GrapeCity
Imports FcLib
#Disable Warning BC42105 ' 関数がすべてのコード パスについて値を返すことはありません。
#Disable Warning BC42105 ' 関数がすべてのコード パスについて値を返すことはありません。
''' <summary>
''' Form listing monthly service use and ADL scores; its controls are declared in the designer
''' partial.
''' </summary>
Public Class f実績管理_ADL値一覧
End Class
#Enable Warning BC42105 ' 関数がすべてのコード パスについて値を返すことはありません。
#Enable Warning BC42105 ' 関数がすべてのコード パスについて値を返すことはありません。
