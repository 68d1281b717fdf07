' Holds one selected rental-equipment row of a plan. The constructor registers each stored field
' with the base class by name through ModifyList. Rows sort by display sequence or by grid row,
' according to a key that is shared by every instance. When saving, SaveData_Lock直後 assigns a
' primary key to a new row. SaveData_Ado then deletes the record or opens it by update key, and
' hands the write to the base class. The two Load methods fill the item, units and model from
' either registration data or monthly schedule data.
Option Strict Off
Option Explicit On

Public Class cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具
    Inherits cデータ_基本
    Implements System.IComparable
    Public PK_福祉用具貸与計画書_選定福祉用具 As Integer
    Public FK_福祉用具貸与計画書 As Integer
    Public 表示SEQ番号 As Integer

    Public FK_利用者 As String
    Public 利用者_氏名 As String
    Public 品目 As String
    Public 単位数 As String
    Public 機種_型式 As String
    Public 選定理由 As String
    Public 利用開始日 As Date
    Public 利用状況の問題 As String
    Public 点検結果 As String
    Public 今後の方針 As String
    Public 再検討の理由等 As String

    ''' <summary>
    ''' These two fields are not passed to ModifyList, unlike the fields above. Only
    ''' LoadData_c月間DB_データ fills them.
    ''' </summary>
    Public スケジュール福祉用具登録コード As String
    Public スケジュール福祉用具価格 As String

    Private m削除 As Boolean = False
    Private m空行のため保存前に削除 As Boolean = False

    ''' <summary>
    ''' Shared across all instances, so changing it changes how every row compares. Set it before
    ''' sorting a list.
    ''' </summary>
    Public Shared ソートキー As en_ソートキー = en_ソートキー.表示SEQ番号
    Private m現在行 As Integer = 0
    ''' <summary>
    ''' 並び替え用｜現在行（VIEWｸﾞﾘｯﾄﾞの現在行に対して設定されている値、このプロパティはデーターセットされた時点で設定される　0base）
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property _現在行() As Integer
        Set(ByVal Value As Integer)
            m現在行 = Value
        End Set
        Get
            Return m現在行
        End Get
    End Property

    ''' <summary>
    ''' 並び替え用を考慮したCompareTo
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo

        ' Nothing ranks before this row: Nothing gets 1, so it sorts first in ascending order.
        If obj Is Nothing Then
            Return 1
        End If

        ' Requires the exact same runtime type. A derived instance also throws.
        If Me.GetType() IsNot obj.GetType() Then
            Throw New ArgumentException("別の型とは比較できません。", "obj")
        End If

        Dim ret As Integer = 0

        ' Example: rows with 現在行 2 and 5 give -1 under 現在行, whatever their 表示SEQ番号.
        If ソートキー = en_ソートキー.現在行 Then
            ret = _現在行.CompareTo(CType(obj, cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具)._現在行)
        Else
            ret = 表示SEQ番号.CompareTo(CType(obj, cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具).表示SEQ番号)
        End If
        Return ret
    End Function

    Public Enum en_ソートキー
        表示SEQ番号
        現在行
    End Enum

    Public Property _is削除() As Boolean
        Get
            Return m削除
        End Get
        Set(ByVal Value As Boolean)
            m削除 = Value
        End Set
    End Property

    ''' <summary>
    ''' True:新規行を追加した直後で保存がまだのため、空行のまま残っている行、保存前に取り除くための目印
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property _is空行のため保存前に削除() As Boolean
        Get
            Return m空行のため保存前に削除
        End Get
        Set(ByVal Value As Boolean)
            m空行のため保存前に削除 = Value
        End Set
    End Property

    Public Sub New()
        ' With no item list, the row is bound to the default rental plan table name.
        Me.New(Nothing, "T_サービス計画_提供_福祉用具貸与個別援助計画書_選定福祉用具")
    End Sub

    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        ' Each string must match a public field name above. The base class uses these names to map
        ' the fields to columns.
        Me.ModifyList("PK_福祉用具貸与計画書_選定福祉用具")
        Me.ModifyList("FK_福祉用具貸与計画書")
        Me.ModifyList("表示SEQ番号")

        Me.ModifyList("FK_利用者")
        Me.ModifyList("利用者_氏名")
        Me.ModifyList("品目")
        Me.ModifyList("単位数")

        Me.ModifyList("機種_型式")
        Me.ModifyList("選定理由")
        Me.ModifyList("利用開始日")
        Me.ModifyList("利用状況の問題")
        Me.ModifyList("点検結果")
        Me.ModifyList("今後の方針")
        Me.ModifyList("再検討の理由等")
    End Sub

    Public Overloads Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Overloads Overrides Function SaveData_Lock直後(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean

        ' Only new rows get a key. It is computed here, right after the lock, so the maximum read
        ' and the insert stay together.
        If isNew Then
            PK_福祉用具貸与計画書_選定福祉用具 = Get最大_計画基準番号_改(adoObj, Me.SQL_TblName, _
                "PK_福祉用具貸与計画書_選定福祉用具", True, "")
        End If

        Return True
    End Function

    ''' <summary>
    ''' 選定福祉用具情報の保存
    ''' </summary>
    ''' <param name="adoObj"></param>
    ''' <param name="isNew"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Overrides Function SaveData_Ado(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean

        If m削除 Then
            ' An empty update key means the row was never stored, so there is nothing to delete
            ' and the call reports success.
            If 更新キー = "" Then Return True
            adoObj.GetRs_Update(SQL_TblName, String.Format("[更新キー] = '{0}'", 更新キー))
            Return MyBase.DeleteData_Ado(adoObj)
        End If

        ' Clears any leftover key so that a new row always opens through the new-record query
        ' below.
        If isNew Then 更新キー = ""

        If isNew Then
            adoObj.GetRs_Update(SQL_TblName, FCLib.mV4_Ado.SQL_検索_更新キー("", False))
        Else
            adoObj.GetRs_Update(SQL_TblName, String.Format("[更新キー] = '{0}'", 更新キー))
        End If
        Return MyBase.SaveData_Ado(adoObj, isNew)

    End Function

    Public Function LoadData_cデータ_登録_用具貸与(ByVal 福祉用具情報 As cデータ_登録_用具貸与) As Boolean

        品目 = m用具貸与リスト.get貸与品の種類_名称(福祉用具情報.貸与品の種類)
        ' Units are price × 0.1, formatted with no decimals. Example: price 1234 gives 123.4,
        ' which becomes "123". Price 5 gives 0.5, which is below 1, so 単位数 keeps its previous
        ' value.
        Dim tanni As Single = FCLib.fc.ToInt(福祉用具情報.価格, False) * 0.1F
        If 1 <= tanni Then
            単位数 = tanni.ToString("0")
        End If
        機種_型式 = 福祉用具情報.商品名
        Return True

    End Function

    Public Function LoadData_c月間DB_データ(ByVal 福祉用具情報 As c月間DB_データ) As Boolean

        ' Keeps the text after the first period. Example: "12.abc" gives "abc". If there is no
        ' period, or the period is the first character, 品目 is left unchanged.
        Dim idxPeriod As Integer = 福祉用具情報.対象_17_貸与品の種類.IndexOf(".")
        If 0 < idxPeriod Then
            品目 = 福祉用具情報.対象_17_貸与品の種類.Substring(idxPeriod + 1)
        End If
        Dim tanni As Single = 福祉用具情報.対象_17_貸与品の価格 * 0.1F
        If 1 <= tanni Then
            単位数 = tanni.ToString("0")
        End If
        機種_型式 = 福祉用具情報.対象_17_商品名

        スケジュール福祉用具登録コード = 福祉用具情報.対象_17_登録コード
        スケジュール福祉用具価格 = 福祉用具情報.対象_17_貸与品の価格.ToString
        Return True
    End Function
End Class
