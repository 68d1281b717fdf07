''' <summary>
''' Defines three record classes built on cデータ_基本, each bound to its own table name by its
''' parameterless constructor and each reporting its runtime type from GetDataClassType. Only the
''' first class has a way to fill itself: SetData copies the current row of an FCLib.cAdo recordset
''' into its fields. The other two classes only declare fields and leave reading and saving to the
''' base class.
''' </summary>
Public Class cデータ_記録設定_排泄アイコン
    Inherits cデータ_基本

    Public セットNo As Integer
    Public セット名 As String
    Public 排泄用具 As String
    Public 排尿量 As String
    Public 排尿形態 As String
    Public 排便量 As String
    Public 排便形態 As String
    Public コメント As String
    Public 失禁 As String
    Public フィールド1 As String
    Public フィールド2 As String
    Public フィールド3 As String
    Public フィールド4 As String
    Public フィールド5 As String
    Public フィールド6 As String

    ''' <summary>
    ''' SetData does not read this field, so after SetData it keeps whatever value it had before.
    ''' </summary>
    Public 登録seq番号 As Integer

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

    '************************************************************************************
    '　機能:コンストラクタ:
    '************************************************************************************
    Public Sub New()
        ' Both constructors end in the base constructor; this one passes no item list and fixes
        ' the table name for this class.
        Me.New(Nothing, "M_記録設定_排泄アイコン")


    End Sub

    '************************************************************************************
    '　機能:コンストラクタ
    '　引数: itemList アイテムリスト テーブル名
    '　戻値:　
    '　機能説明:変数 の初期化を行う

    '************************************************************************************
    Public Sub New(ByVal itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)

    End Sub


    ''' <summary>
    ''' Reads whichever row the recordset is currently on, so the caller must open and position it
    ''' first and must check for end of data. Each column is looked up by a name equal to its field
    ''' name, so renaming a field here without renaming the column breaks the lookup. セットNo is read
    ''' as an integer and every other column as a string.
    ''' </summary>
    Public Sub SetData(ado As FCLib.cAdo)

        セットNo = ado.GetInt("セットNo")
        セット名 = ado.GetString("セット名")
        排泄用具 = ado.GetString("排泄用具")
        排尿量 = ado.GetString("排尿量")
        排尿形態 = ado.GetString("排尿形態")
        排便量 = ado.GetString("排便量")
        排便形態 = ado.GetString("排便形態")
        コメント = ado.GetString("コメント")
        失禁 = ado.GetString("失禁")
        フィールド1 = ado.GetString("フィールド1")
        フィールド2 = ado.GetString("フィールド2")
        フィールド3 = ado.GetString("フィールド3")
        フィールド4 = ado.GetString("フィールド4")
        フィールド5 = ado.GetString("フィールド5")
        フィールド6 = ado.GetString("フィールド6")
    End Sub


End Class
''' <summary>
''' Record class for its own table; unlike the class above it has no SetData, so its fields are
''' filled elsewhere.
''' </summary>
Public Class cデータ_記録設定_経過記録
    Inherits cデータ_基本

    Public 項目名 As String
    Public 選択項目 As String
    Public 文例 As String
    Public 登録seq番号 As Integer

    Public 場所 As String

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

    '************************************************************************************
    '　機能:コンストラクタ:
    '************************************************************************************
    Public Sub New()
        ' This table name is fixed here and not exposed as a shared constant.
        Me.New(Nothing, "M_記録設定_経過記録")


    End Sub

    '************************************************************************************
    '　機能:コンストラクタ
    '　引数: itemList アイテムリスト テーブル名
    '　戻値:　
    '　機能説明:変数 の初期化を行う

    '************************************************************************************
    Public Sub New(ByVal itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)

    End Sub


End Class

''' <summary>
''' Record class for its own table; it also has no SetData.
''' </summary>
Public Class cデータ_記録設定_選択項目
    Inherits cデータ_基本

    Public 項目名 As String
    ''' <summary>
    ''' Here 選択項目 is an Integer, while the class above declares a field of the same name as a
    ''' String.
    ''' </summary>
    Public 選択項目 As Integer
    Public 値 As String
    Public 登録seq番号 As Integer
    Public 履歴情報 As Integer

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

    '************************************************************************************
    '　機能:コンストラクタ:
    '************************************************************************************
    Public Sub New()
        Me.New(Nothing, "M_記録設定_選択項目")

    End Sub

    '************************************************************************************
    '　機能:コンストラクタ
    '　引数: itemList アイテムリスト テーブル名
    '　戻値:　
    '　機能説明:変数 の初期化を行う

    '************************************************************************************
    Public Sub New(ByVal itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)

    End Sub


End Class
