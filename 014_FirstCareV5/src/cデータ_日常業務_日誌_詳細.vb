''' <summary>
''' Holds one 項目/内容 row of a journal, tied to its header by 登録Seq番号 or, in template mode, by ひな型番号.
''' 表示用ソート番号 reads and writes 詳細番号 for the multi-row input interface, and the header's LoadData
''' sorts rows by that same column.
''' </summary>
Public Class cデータ_日常業務_日誌_詳細
    Inherits cデータ_基本
    Implements Iデータ_複数行入力クラス

    Public 職員コード As String
    Public 姓名 As String
    Public 登録Seq番号 As Integer
    Public 詳細番号 As Integer
    Public ひな型番号 As Integer
    Public 項目 As String
    Public 内容 As String

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Sub New()
        Me.New(Nothing, "T_日常業務_業務日誌_詳細")
    End Sub
    '2018/06追加
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        Me.ModifyList("職員コード")
        Me.ModifyList("姓名")
        Me.ModifyList("登録Seq番号")
        Me.ModifyList("詳細番号")
        Me.ModifyList("ひな型番号")

    End Sub

    Public Property 表示用ソート番号() As Integer Implements Iデータ_複数行入力クラス.表示用ソート番号
        Get
            Return Me.詳細番号
        End Get
        Set(ByVal value As Integer)
            Me.詳細番号 = value
        End Set
    End Property
End Class
