Imports FCLib

''' <summary>
''' One excretion record row, T_日常業務_排泄記録: the urine and stool amounts and forms (stored
''' encoded), incontinence, the equipment used (tab-separated, encoded), a memo, who recorded it and
''' when, for a client and service type.
''' </summary>
Public Class cデータ_排泄管理
    Inherits cデータ_基本
    Public FK_利用者 As String
    Public 氏名 As String
    Public 設定画面ID As String
    Public AP_更新キー As String
    Public サービス種類 As String
    Public セットNo As Integer

    Public 記録日時 As Date
    Public 記録者 As String
    Public 失禁 As String
    Public 排尿量 As String
    Public 排尿形態 As String
    Public 排便量 As String
    Public 排便形態 As String
    Public 排泄用具 As String
    Public コメント As String
    Public 掲載期限日 As Date
    Public 期間_選択項目 As Integer

    Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Sub New()
        Me.New(Nothing, "T_日常業務_排泄記録")
    End Sub
    Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
    End Sub

    ''' <summary>Copies every public field by reflection, and then 更新キー.</summary>
    Sub Clone(ByVal iOrgデータ As cデータ_排泄管理)
        For Each 変数 As Reflection.FieldInfo In GetType(cデータ_排泄管理).GetFields
            変数.SetValue(Me, 変数.GetValue(iOrgデータ))
        Next
        Me.更新キー = iOrgデータ.更新キー
    End Sub
End Class
