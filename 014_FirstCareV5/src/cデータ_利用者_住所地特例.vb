Imports FCLib

''' <summary>
''' One period of a user's 住所地特例 (M_利用者情報_住所地特例): while it applies, the insurer of the facility's
''' location (施設所在保険者番号) stands for the user's own insurer in the billing of the services it covers.
''' mCashManager keeps all rows in Listデータ_利用者_住所地特例.キャッシュList.
''' </summary>
Public Class cデータ_利用者_住所地特例 : Inherits cデータ_基本

  Public Const TBL_NAME As String = "M_利用者情報_住所地特例"

  Public FK_利用者 As String
  Public 施設所在保険者番号 As String
  Public 適用期間_開始 As DateTime
  Public 適用期間_終了 As DateTime

  Public Overrides Function GetDataClassType() As Type
    Return GetType(cデータ_利用者_住所地特例)
  End Function

  Public Sub New()
    MyClass.New(Nothing, TBL_NAME)
  End Sub
  Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
    MyBase.New(itemList, tblName)
    ModifyList("FK_利用者") ' untagged: the screen sets it (InvokeScreen2Data)
  End Sub

End Class
