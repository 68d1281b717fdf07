Imports FCLib

''' <summary>
''' One row of an inquiry record (照会内容, plan sheet 5), T_サービス計画_居宅_計画書5_詳細: whom
''' was asked, when and what, and who answered, when and what. The dates are free text (the
''' context menu offers a date to insert). A row belongs to its header by FK_利用者, FK_計画_基準
''' and 基本seq番号, which the header sets on save.
''' </summary>
Public Class cデータ_照会内容_詳細
    Inherits cデータ_基本

    Public FK_利用者 As String
    Public FK_計画_基準 As Integer
    Public 基本seq番号 As Integer
    Public 詳細seq番号 As Integer
    Public 姓名 As String

    Public 照会先 As String
    Public 照会年月日ver3 As String
    Public 照会内容 As String
    Public 回答者氏名 As String
    Public 回答年月日ver3 As String
    Public 回答内容 As String

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Sub New()
        Me.New(Nothing, mAdo.TBL_KEIKAKUSYO_5_SYOSAI)
    End Sub
    Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
    End Sub
End Class
