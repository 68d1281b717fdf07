' A staff record of M_登録情報_職員, written from its callers (the sample care manager dlg利用者追加 appends, the staff lists of the plan screens) and the column names cAssignProData reads.

Public Class cデータ_登録_職員
    Inherits cデータ_基本

    Public Const TBL_NAME As String = "M_登録情報_職員"

    Public 有効フラグ As Boolean
    Public 職員コード As String
    Public 職員名称_姓 As String
    Public 職員名称_姓F As String
    Public 職員名称_名 As String
    Public 職員名称_名F As String

    '居宅介護支援
    Public 種類43_サービス計画 As Boolean
    Public 職員区分43 As String
    Public 担当業務43_介護支援専門員 As Boolean
    Public 介護支援専門員番号 As String
    Public 資格_介護支援専門員 As Boolean
    Public 常勤換算時間 As String

    '福祉用具貸与
    Public 担当業務_訪福祉用具専門相談員 As Boolean

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

    Public Sub New()
        MyClass.New(Nothing, TBL_NAME)
    End Sub

    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
    End Sub

End Class
