''' <summary>
'''  アセスメント[課題整理総括表04 計画]-詳細リスト(課題特記)：表示用データクラス
''' </summary>
Public Class cデータ_計画書_課題整理総括表04_詳細_課題
    Inherits cデータ_基本
    Implements Iデータ_複数行入力クラス, IGridActionData

    Public FK_計画_基準 As Integer
    Public 課題_詳細番号 As Integer
    Public 表示順 As Integer
    Public FK_利用者 As String
    Public 内容 As String
    ''' <summary>
    ''' Integer.MinValue means no priority is chosen; 0 stands for the "―" entry.
    ''' </summary>
    Public 優先順位 As Integer = Integer.MinValue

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

    ''' <summary>
    ''' Maps the stored integer to the grid text: MinValue gives "", 0 gives "―", and 3 gives "3".
    ''' The setter reverses this: numeric text parses directly (so "0" also becomes "―"), "―" gives
    ''' 0, and anything else, including "" or Nothing, resets to MinValue.
    ''' </summary>
    Public Property Bound_優先順位 As String
        Get
            Select Case 優先順位
                Case Integer.MinValue
                    Return ""
                Case 0
                    Return "―"
                Case Else
                    Return 優先順位.ToString
            End Select
        End Get
        Set(value As String)
            Dim i As Integer
            If Integer.TryParse(value, i) Then
                優先順位 = i
            ElseIf value = "―" Then
                優先順位 = 0
            Else
                優先順位 = Integer.MinValue
            End If
        End Set
    End Property

    Public Sub New()
        Me.New(Nothing, "T_サービス計画_居宅_課題整理総括表04_詳細_課題")
    End Sub
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList("FK_計画_基準")
        ModifyList("課題_詳細番号")
        ModifyList("表示順")
        ModifyList("FK_利用者")
    End Sub
    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' A new row gets 課題_詳細番号 from Get最大_計画基準番号_改, scoped to the selected user and plan base, even
    ''' if a number is already set.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        If isNew Then
            Dim びにゃぁる As String = String.Format("[FK_利用者] = '{0}' AND [FK_計画_基準] = {1}",
                                                    mFirstCare_共通情報.Selected利用者Key.Replace("'", "''"), Me.FK_計画_基準)
            課題_詳細番号 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, SQL_TblName, "課題_詳細番号", True, びにゃぁる)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Builds the priority choices "", "―", then "1" through rowCount; for example, rowCount 3
    ''' gives "", "―", "1", "2", "3", and rowCount 0 gives only the first two. A negative rowCount
    ''' makes Enumerable.Range throw ArgumentOutOfRangeException.
    ''' </summary>
    Public Shared Function Get優先順位Items(rowCount As Integer) As String()
        Dim ret As New List(Of String)

        ret.Add("")
        ret.Add("―")
        ret.AddRange(
            System.Linq.Enumerable.Select(Enumerable.Range(1, rowCount), Function(i) i.ToString))

        Return ret.ToArray
    End Function

    ''' <summary>
    ''' When deleted順位 is above 0, lowers by one every priority at or above it, including rows equal
    ''' to it. For example, deleting 2 turns 3 into 2 and 2 into 1, while 1, 0 and MinValue stay. It
    ''' then caps every priority at Count+1. With the default 0, only the cap applies.
    ''' </summary>
    Public Shared Sub Adjust優先順位(newList As IList(Of cデータ_計画書_課題整理総括表04_詳細_課題), Optional deleted順位 As Integer = 0)
        For Each row In newList
            ' "Not 0 >= deleted順位" is true only when deleted順位 is greater than 0.
            If Not 0 >= deleted順位 AndAlso
               row.優先順位 >= deleted順位 Then
                row.優先順位 -= 1
            End If
            If row.優先順位 > (newList.Count + 1) Then
                row.優先順位 = newList.Count + 1
            End If
        Next
    End Sub
End Class
