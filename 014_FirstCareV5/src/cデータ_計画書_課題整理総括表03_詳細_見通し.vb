''' <summary>
'''  アセスメント[課題整理総括表03 計画]-詳細リスト(総合所見[見通し])：表示用データクラス
''' </summary>
Public Class cデータ_計画書_課題整理総括表03_詳細_見通し
    Inherits cデータ_基本
    Implements Iデータ_複数行入力クラス, IGridActionData

    Public FK_計画_基準 As Integer
    Public 見通し_詳細番号 As Integer
    Public 表示順 As Integer
    Public FK_利用者 As String
    Public 内容 As String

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

    Public Property Bound_内容 As String
        Get
            Return 内容
        End Get
        Set(value As String)
            内容 = value
        End Set
    End Property

    Public Sub New()
        Me.New(Nothing, "T_サービス計画_居宅_課題整理総括表03_詳細_見通し")
    End Sub
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList("FK_計画_基準")
        ModifyList("見通し_詳細番号")
        ModifyList("表示順")
        ModifyList("FK_利用者")
    End Sub
    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' Each new save takes 見通し_詳細番号 from Get最大_計画基準番号_改 for this table, filtered by the selected
    ''' user key with quotes doubled and by FK_計画_基準; existing rows keep their number, and the
    ''' result is always True.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        If isNew Then
            Dim びにゃぁる As String = String.Format("[FK_利用者] = '{0}' AND [FK_計画_基準] = {1}",
                                                    mFirstCare_共通情報.Selected利用者Key.Replace("'", "''"), Me.FK_計画_基準)
            見通し_詳細番号 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, SQL_TblName, "見通し_詳細番号", True, びにゃぁる)
        End If

        Return True
    End Function
End Class
