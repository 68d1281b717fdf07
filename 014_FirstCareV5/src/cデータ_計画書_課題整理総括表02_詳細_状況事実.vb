''' <summary>
'''  アセスメント[課題整理総括表02 計画]-詳細リスト(状況の事実)：表示用データクラス
''' </summary>
Public Class cデータ_計画書_課題整理総括表02_詳細_状況事実
    Inherits cデータ_基本
    Implements Iデータ_複数行入力クラス, IGridActionData

    Public FK_計画_基準 As Integer
    Public 状況事実_詳細番号 As Integer
    Public 表示順 As Integer
    Public FK_利用者 As String
    Public 項目 As String
    ''' <summary>
    ''' Defaults to Integer.MinValue, the same value as 現在_選択肢.未選択, so a new row starts with no
    ''' choice type and Get現在Items offers only the blank entry.
    ''' </summary>
    Public 現在_選択肢タイプ As Integer = Integer.MinValue
    Public 現在 As String
    Public 要因1 As Boolean
    Public 要因2 As Boolean
    Public 要因3 As Boolean
    Public 要因4 As Boolean
    Public 要因5 As Boolean
    Public 要因6 As Boolean
    Public 可能性 As String

    Public Enum 現在_選択肢
        未選択 = Integer.MinValue
        自立 = 0
        支障 = 1
    End Enum

    ''' <summary>
    ''' Exposes 表示順 to the grid as its sort number, so reordering rows in the grid writes straight
    ''' into the stored display order.
    ''' </summary>
    Public Property 表示用ソート番号 As Integer Implements IGridActionData.表示用ソート番号
        Get
            Return 表示順
        End Get
        Set(value As Integer)
            表示順 = value
        End Set
    End Property

    Public Property Bound_項目 As String
        Get
            Return 項目
        End Get
        Set(value As String)
            項目 = value
        End Set
    End Property

    Public Property Bound_現在_選択肢タイプ As Integer
        Get
            Return 現在_選択肢タイプ
        End Get
        Set(value As Integer)
            現在_選択肢タイプ = value
        End Set
    End Property

    Public Property Bound_現在 As String
        Get
            Return 現在
        End Get
        Set(value As String)
            現在 = value
        End Set
    End Property

    ''' <summary>
    ''' Appends one circled digit for each true flag, in order from 1 to 6 with no separator; for
    ''' example, 要因1 and 要因3 true gives "①③", and no flags true gives an empty string.
    ''' </summary>
    Public ReadOnly Property Bound_要因_表示文字列 As String
        Get
            Dim sb As New System.Text.StringBuilder
            sb.Append(If(要因1, "①", ""))
            sb.Append(If(要因2, "②", ""))
            sb.Append(If(要因3, "③", ""))
            sb.Append(If(要因4, "④", ""))
            sb.Append(If(要因5, "⑤", ""))
            sb.Append(If(要因6, "⑥", ""))
            Return sb.ToString
        End Get
    End Property

    Public Property Bound_要因1 As Boolean
        Get
            Return 要因1
        End Get
        Set(value As Boolean)
            要因1 = value
        End Set
    End Property

    Public Property Bound_要因2 As Boolean
        Get
            Return 要因2
        End Get
        Set(value As Boolean)
            要因2 = value
        End Set
    End Property

    Public Property Bound_要因3 As Boolean
        Get
            Return 要因3
        End Get
        Set(value As Boolean)
            要因3 = value
        End Set
    End Property

    Public Property Bound_要因4 As Boolean
        Get
            Return 要因4
        End Get
        Set(value As Boolean)
            要因4 = value
        End Set
    End Property

    Public Property Bound_要因5 As Boolean
        Get
            Return 要因5
        End Get
        Set(value As Boolean)
            要因5 = value
        End Set
    End Property

    Public Property Bound_要因6 As Boolean
        Get
            Return 要因6
        End Get
        Set(value As Boolean)
            要因6 = value
        End Set
    End Property

    Public Property Bound_可能性 As String
        Get
            Return 可能性
        End Get
        Set(value As String)
            可能性 = value
        End Set
    End Property

    Public Sub New()
        ' Binds the row to its table with no item list.
        Me.New(Nothing, "T_サービス計画_居宅_課題整理総括表02_詳細_状況事実")
    End Sub
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList("FK_計画_基準")
        ModifyList("状況事実_詳細番号")
        ModifyList("表示順")
        ModifyList("FK_利用者")
    End Sub
    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' Pairs each choice-type enum value with its label; the 未選択 label is a single space rather
    ''' than an empty string.
    ''' </summary>
    Public Overloads Shared Function Get現在選択肢Items() As List(Of KeyValuePair(Of Integer, String))
        Dim ret As New List(Of KeyValuePair(Of Integer, String))

        ret.Add(New KeyValuePair(Of Integer, String)(現在_選択肢.未選択, " "))
        ret.Add(New KeyValuePair(Of Integer, String)(現在_選択肢.自立, "自立"))
        ret.Add(New KeyValuePair(Of Integer, String)(現在_選択肢.支障, "支障"))

        Return ret
    End Function

    ''' <summary>
    ''' Picks the 現在 candidate list from the current choice type; any value other than 0 or 1,
    ''' including the Integer.MinValue default, falls to the list holding only the blank entry.
    ''' </summary>
    Public Overloads Function Get現在Items() As String()
        Select Case 現在_選択肢タイプ
            Case 現在_選択肢.自立
                Return Get現在Items_自立()
            Case 現在_選択肢.支障
                Return Get現在Items_支障()
            Case Else
                Return Get現在Items_未選択()
        End Select
    End Function

    ''' <summary>
    ''' Merges both candidate lists under a single leading blank, dropping each list's own blank;
    ''' the result is "", 自立, 見守り, 一部介助, 全介助, 支障なし, 支障あり, which is seven entries.
    ''' </summary>
    Public Overloads Shared Function GetAll現在Items() As String()
        Dim ret As New List(Of String)
        ret.Add("")
        ret.AddRange(Get現在Items_自立.Where(Function(s) s <> ""))
        ret.AddRange(Get現在Items_支障.Where(Function(s) s <> ""))
        Return ret.ToArray
    End Function
    Public Overloads Shared Function Get現在Items_未選択() As String()
        Return {""}
    End Function
    Public Overloads Shared Function Get現在Items_自立() As String()
        Return {"", "自立", "見守り", "一部介助", "全介助"}
    End Function
    Public Overloads Shared Function Get現在Items_支障() As String()
        Return {"", "支障なし", "支障あり"}
    End Function

    Public Overloads Shared Function Get可能性Items() As String()
        Return {"", "改善", "維持", "悪化"}
    End Function

    ''' <summary>
    ''' Only a new row whose 状況事実_詳細番号 is still 0 gets a number, taken from Get最大_計画基準番号_改 for this
    ''' table and column, scoped to the selected user and plan base; a row that already has a number
    ''' keeps it, and the method returns True in every case.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        If isNew AndAlso 状況事実_詳細番号 = 0 Then
            ' Single quotes in the user key are doubled so the key stays a valid SQL string
            ' literal; the integer FK_計画_基準 goes in unquoted, and the filter uses the globally
            ' selected user key rather than this row's FK_利用者.
            Dim びにゃぁる As String = String.Format("[FK_利用者] = '{0}' AND [FK_計画_基準] = {1}",
                                                    mFirstCare_共通情報.Selected利用者Key.Replace("'", "''"), Me.FK_計画_基準)
            状況事実_詳細番号 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, SQL_TblName, "状況事実_詳細番号", True, びにゃぁる)
        End If

        Return True
    End Function
End Class
