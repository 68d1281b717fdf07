''' <summary>
''' Holds one support-point detail row of a prevention support plan, with the same parent keys as
''' the other detail rows. The parameterless constructor binds it to its fixed table, and the
''' multi-row sort number is stored in ポイント_詳細番号 itself.
''' </summary>
Public Class cデータ_予防支援計画_ポイント行
    Inherits cデータ_基本
    Implements Iデータ_複数行入力クラス

    Public FK_計画_基準 As Integer
    Public 計画書番号 As Integer
    Public 計画変更日 As Date
    Public FK_利用者 As String
    Public 姓名 As String
    Public 基本_詳細番号 As Integer
    Public ポイント_詳細番号 As Integer
    Public 支援ポイント As String
    Public インフォーマル As String
    Public 介護保険 As String
    Public サービス種別 As String
    Public 事業所 As String
    Public 期間 As String

    ''' <summary>
    ''' Returns the runtime type, so a derived class reports itself rather than this class.
    ''' </summary>
    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType
    End Function

    Sub New()
        Me.New(Nothing, "T_サービス計画_予防_支援計画表03_詳細_ポイント")
    End Sub

    Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)

        ' Only the key and identity columns go through ModifyList; the descriptive columns do not.
        Me.ModifyList("FK_計画_基準")
        Me.ModifyList("FK_利用者")
        Me.ModifyList("姓名")
        Me.ModifyList("計画書番号")
        Me.ModifyList("計画変更日")
        Me.ModifyList("基本_詳細番号")
        Me.ModifyList("ポイント_詳細番号")
    End Sub

    ''' <summary>
    ''' Writing this renumbers the row directly.
    ''' </summary>
    Public Property 表示用ソート番号 As Integer Implements Iデータ_複数行入力クラス.表示用ソート番号
        Get
            Return ポイント_詳細番号
        End Get
        Set(value As Integer)
            ポイント_詳細番号 = value
        End Set
    End Property

End Class
