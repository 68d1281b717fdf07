''' <summary>
''' Holds one row of a service evaluation detail table: key fields that tie the row to a plan and a
''' user, plus free-text evaluation columns such as goal, achievement and future policy. The
''' parameterless constructor binds the row to a fixed table name with no item list. Both
''' constructors pass the five key fields to the inherited ModifyList. The multi-row interface reads
''' and writes its sort number straight through 計画書番号.
''' </summary>
Public Class cデータ_予防サービス評価表_行
    Inherits cデータ_基本
    Implements Iデータ_複数行入力クラス

#Region "データ構造定義"
    '基準画面ＩＤ
    Public FK_計画_基準 As Integer
    '計画変更日
    Public 計画変更日 As Date
    '利用者ＩＤ名
    Public FK_利用者 As String
    '姓名
    Public 姓名 As String
    '計画書番号
    Public 計画書番号 As Integer

    '目標 
    Public 目標 As String
    '達成状況 
    Public 達成状況 As String
    '達成 
    Public 達成 As String
    '本人家族の意見 
    Public 本人家族の意見 As String
    '計画作成者の評価 
    Public 計画作成者の評価 As String
    '評価期間 
    Public 評価期間 As String
    '今後の方針 
    Public 今後の方針 As String
#End Region
#Region "画面クラス取得関数"
    ''' <summary>
    ''' 各アイテムタイプクラスを返す関数
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function GetDataClassType() As System.Type
        ' Me.GetType returns the runtime type, so a derived class reports its own type rather than
        ' this one.
        GetDataClassType = Me.GetType
    End Function
#End Region
#Region "コンストラクタ"
    Sub New()
        ' Nothing is passed as the item list, so the base receives only the table name.
        MyClass.New(Nothing, "T_サービス計画_予防_サービス評価表02_詳細")
    End Sub

    ''' <summary>
    ''' コンストラクタ（テーブル名指定）
    ''' </summary>
    ''' <param name="itemList"></param>
    ''' <param name="tblName"></param>
    ''' <remarks></remarks>
    Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        '基幹情報の設定
        ModifyList("FK_計画_基準")
        ModifyList("FK_利用者")
        ModifyList("姓名")
        ModifyList("計画書番号")
        ModifyList("計画変更日")
    End Sub
#End Region
#Region "インターフェース"
    ''' <summary>
    ''' 表示用のソート番号（計画書番号）
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property 表示用ソート番号 As Integer Implements Iデータ_複数行入力クラス.表示用ソート番号
        Get
            表示用ソート番号 = Me.計画書番号
        End Get
        Set(ByVal value As Integer)
            ' Writing the sort number overwrites 計画書番号 itself; reordering rows therefore renumbers
            ' them, e.g. setting 2 makes 計画書番号 equal 2.
            Me.計画書番号 = value
        End Set
    End Property

#End Region
End Class
