' Represents one detail row of T_サービス計画_居宅_評価表02_詳細. FK_計画_基準 and 評価表_番号 tie it to a header, and
' five 詳細番号 keys tie it to one service-type row. CreateAsChild builds a detail from a header and a
' cデータ_計画書2_詳細05_サービス種別, then appends it to the header's 詳細List, so the header's SaveData writes
' it later. Two shared methods delete rows directly in the table: one removes every row of a
' header, the other every row for a service-type row.
Imports FirstCareV5
Public Class cデータ_計画書_評価表_詳細
    Inherits cデータ_基本
    Public FK_計画_基準 As Integer
    Public 評価表_番号 As Integer
    Public 課題_詳細番号 As Integer
    Public 長期目標_詳細番号 As Integer
    Public 短期目標_詳細番号 As Integer
    Public 援助内容_詳細番号 As Integer
    Public サービス種別_詳細番号 As Integer
    Public FK_利用者 As String
    Public 結果 As String
    Public コメント As String


    ''' <summary>
    ''' Thin property wrappers over the public fields 結果 and コメント. Reads and writes go straight to
    ''' the field with no checks.
    ''' </summary>
    Public Property Bound_結果 As String
        Set(Value As String)
            結果 = Value
        End Set
        Get
            Return 結果
        End Get
    End Property
    Public Property Bound_コメント As String
        Set(Value As String)
            コメント = Value
        End Set
        Get
            Return コメント
        End Get
    End Property


    Public Sub New()
        Me.New(Nothing, "T_サービス計画_居宅_評価表02_詳細")
    End Sub

    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList(NameOf(FK_計画_基準))
        ModifyList(NameOf(評価表_番号))
        ModifyList(NameOf(課題_詳細番号))
        ModifyList(NameOf(長期目標_詳細番号))
        ModifyList(NameOf(短期目標_詳細番号))
        ModifyList(NameOf(援助内容_詳細番号))
        ModifyList(NameOf(サービス種別_詳細番号))
        ModifyList(NameOf(FK_利用者))
    End Sub

    Public Overloads Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Shared Function CreateAsChild(d評価表 As cデータ_計画書_評価表, dサービス種別 As cデータ_計画書2_詳細05_サービス種別) As cデータ_計画書_評価表_詳細
        Dim d = New cデータ_計画書_評価表_詳細
        ' FK_計画_基準 comes from the service-type row, while the user and evaluation number come from
        ' the header. The header's SaveData overwrites all three on every detail anyway.
        d.FK_計画_基準 = dサービス種別.FK_計画_基準
        d.評価表_番号 = d評価表.評価表_番号
        d.FK_利用者 = d評価表.FK_利用者
        d.課題_詳細番号 = dサービス種別.課題_詳細番号
        d.長期目標_詳細番号 = dサービス種別.長期目標_詳細番号
        d.短期目標_詳細番号 = dサービス種別.短期目標_詳細番号
        d.援助内容_詳細番号 = dサービス種別.援助内容_詳細番号
        d.サービス種別_詳細番号 = dサービス種別.サービス種別_詳細番号
        ' Adding the detail to 詳細List is the only step that makes the header's SaveData persist
        ' it.
        d評価表.詳細List.Add(d)
        Return d
    End Function

    Public Shared Function DeleteBy基本(d評価表基本 As cデータ_計画書_評価表) As Boolean
        Const tbl As String = "T_サービス計画_居宅_評価表02_詳細"
        ' Selects rows by FK_計画_基準 and 評価表_番号 alone, with both numbers written unquoted into the
        ' condition.
        Return FCLib.fc.AdoObj_Upd.ReflectDeleteToDB(tbl, $"[FK_計画_基準] = {d評価表基本.FK_計画_基準} And [評価表_番号] = {d評価表基本.評価表_番号}")
    End Function

    Public Shared Function DeleteBy計画(dサービス種別 As cデータ_計画書2_詳細05_サービス種別) As Boolean
        Const tbl As String = "T_サービス計画_居宅_評価表02_詳細"
        ' Uses all six service-type keys and no 評価表_番号, so matching details under every header on
        ' that plan are removed. Keys 5,1,2,3,4,6 give "[FK_計画_基準] = 5 AND [課題_詳細番号] = 1 AND …
        ' [サービス種別_詳細番号] = 6".
        Dim sb = New System.Text.StringBuilder
        sb.AppendFormat("[FK_計画_基準] = {0} AND ", dサービス種別.FK_計画_基準)
        sb.AppendFormat("[課題_詳細番号] = {0} AND ", dサービス種別.課題_詳細番号)
        sb.AppendFormat("[長期目標_詳細番号] = {0} AND ", dサービス種別.長期目標_詳細番号)
        sb.AppendFormat("[短期目標_詳細番号] = {0} AND ", dサービス種別.短期目標_詳細番号)
        sb.AppendFormat("[援助内容_詳細番号] = {0} AND ", dサービス種別.援助内容_詳細番号)
        sb.AppendFormat("[サービス種別_詳細番号] = {0}", dサービス種別.サービス種別_詳細番号)
        Return FCLib.fc.AdoObj_Upd.ReflectDeleteToDB(tbl, sb.ToString)
    End Function


End Class
