''' <summary>
'''  アセスメント[課題整理総括表02 計画]-詳細リスト(特記事項)：表示用データクラス
''' </summary>
Public Class cデータ_計画書_課題整理総括表02_詳細_状況事実_備考
    Inherits cデータ_基本
    Implements Iデータ_複数行入力クラス, IGridActionData

    Public FK_計画_基準 As Integer
    Public 備考_詳細番号 As Integer
    Public 表示順 As Integer
    Public FK_利用者 As String
    Public 備考 As String

    ''' <summary>
    ''' Maps the grid sort number directly onto 表示順.
    ''' </summary>
    Public Property 表示用ソート番号 As Integer Implements IGridActionData.表示用ソート番号
        Get
            Return 表示順
        End Get
        Set(value As Integer)
            表示順 = value
        End Set
    End Property

    Public Property Bound_備考 As String
        Get
            Return 備考
        End Get
        Set(value As String)
            備考 = value
        End Set
    End Property

    Public Sub New()
        Me.New(Nothing, "T_サービス計画_居宅_課題整理総括表02_詳細_状況事実_備考")
    End Sub
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList("FK_計画_基準")
        ModifyList("備考_詳細番号")
        ModifyList("表示順")
        ModifyList("FK_利用者")
    End Sub
    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' Unlike the 状況事実 row, this assigns 備考_詳細番号 on every new save, even if it is already nonzero,
    ''' scoped by the selected user key (quotes doubled) and FK_計画_基準; it always returns True.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        If isNew Then
            Dim びにゃぁる As String = String.Format("[FK_利用者] = '{0}' AND [FK_計画_基準] = {1}",
                                                    mFirstCare_共通情報.Selected利用者Key.Replace("'", "''"), Me.FK_計画_基準)
            備考_詳細番号 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, SQL_TblName, "備考_詳細番号", True, びにゃぁる)
        End If

        Return True
    End Function
End Class
