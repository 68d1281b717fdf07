''' <summary>
''' Holds one assessment detail row of a prevention support plan, keyed by plan, user and detail
''' numbers. The parameterless constructor targets its fixed table, and the multi-row sort number is
''' stored in アセスメント_詳細番号 itself.
''' </summary>
Public Class cデータ_予防支援計画_アセスメント行
    Inherits cデータ_基本
    Implements Iデータ_複数行入力クラス

    Public FK_計画_基準 As Integer
    Public 計画書番号 As Integer
    Public 計画変更日 As Date
    Public FK_利用者 As String
    Public 姓名 As String
    Public 基本_詳細番号 As Integer
    Public アセスメント_詳細番号 As Integer
    Public アセスメント題名 As String
    Public アセスメント As String
    Public 意欲意向 As String
    Public 課題_有無 As String
    Public 課題 As String

    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType
    End Function

    Sub New()
        Me.New(Nothing, "T_サービス計画_予防_支援計画表02_詳細_アセスメント")
    End Sub

    Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)

        ' Only the key and identity columns go through ModifyList; the free-text columns do not.
        Me.ModifyList("FK_計画_基準")
        Me.ModifyList("FK_利用者")
        Me.ModifyList("姓名")
        Me.ModifyList("計画書番号")
        Me.ModifyList("計画変更日")
        Me.ModifyList("基本_詳細番号")
        Me.ModifyList("アセスメント_詳細番号")
    End Sub

    ''' <summary>
    ''' Setting this renumbers the row, because there is no separate sort field.
    ''' </summary>
    Public Property 表示用ソート番号 As Integer Implements Iデータ_複数行入力クラス.表示用ソート番号
        Get
            Return Me.アセスメント_詳細番号
        End Get
        Set(value As Integer)
            Me.アセスメント_詳細番号 = value
        End Set
    End Property

End Class
