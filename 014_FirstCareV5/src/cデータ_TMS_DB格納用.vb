''' <summary>
''' Holds one row of T_請求管理_売上情報CSV: target month, output category, creation time, result text and
''' the CSV payload, built with or without a cAdo.
''' </summary>
Public Class cデータ_TMS_DB格納用
 Inherits cデータ_基本

 Public Shared ReadOnly Property _TBL名 As String
  Get
   Return "T_請求管理_売上情報CSV"
  End Get
 End Property

 Public 対象年月 As Integer
 Public 出力区分 As Integer
 Public 作成日時 As DateTime
 Public 実行結果 As String
 Public CSVデータ As String


 Public Overrides Function GetDataClassType() As System.Type
  Return Me.GetType()
 End Function

 Public Sub New(adoObj As FCLib.cAdo)
  MyBase.New(adoObj)
 End Sub


 Public Sub New()

 End Sub

End Class
