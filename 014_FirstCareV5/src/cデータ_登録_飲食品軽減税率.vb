''' <summary>A charge code's food and drink entry for the reduced tax rate: which food group (FK_食事グループ) it belongs to.</summary>
Public Class cデータ_登録_飲食品軽減税率 : Inherits cデータ_基本

    Public Const TBL_NAME As String = "M_登録情報_飲食品軽減税率"

    ''' <summary>PK_食事グループ of the group</summary>
    Public FK_食事グループ As String
    Public 課金コード As String

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

    Public Sub New()
        MyClass.New(Nothing, TBL_NAME)
    End Sub

    Public Sub New(ByVal itemList As List(Of FCLib.cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
    End Sub

    ''' <summary>The same link: the same group and the same charge code (the record keys are not compared).</summary>
    Public Function FieldsEqual(ByVal other As cデータ_登録_飲食品軽減税率) As Boolean
        If other Is Nothing Then Return False
        Return If(FK_食事グループ, "") = If(other.FK_食事グループ, "") AndAlso If(課金コード, "") = If(other.課金コード, "")
    End Function

End Class
