''' <summary>
''' Data_初期値情報_FCP連携クラス
''' </summary>
Partial Public Class cデータ_登録_初期値情報_FCP連携
    Inherits cデータ_基本

    ''' <summary>
    ''' Each public field below is paired with an underscore-prefixed property whose getter and
    ''' setter only read and write that field, so both routes change the same value.
    ''' </summary>
    Public ログ更新情報 As String
    Public PK_FCP連携先 As Integer
    Public 表示順 As Integer
    Public 有効フラグ As Boolean
    Public 連携先名称 As String
    Public URL As String
    ''' <summary>
    ''' Argument slots 1 to 5 follow. Each slot is a group of three fields that share the same
    ''' suffix number: a name, a kind and a fixed value.
    ''' </summary>
    Public 引数名1 As String
    Public 引数値区分1 As Integer
    Public 引数固定値1 As String
    Public 引数名2 As String
    Public 引数値区分2 As Integer
    Public 引数固定値2 As String
    Public 引数名3 As String
    Public 引数値区分3 As Integer
    Public 引数固定値3 As String
    Public 引数名4 As String
    Public 引数値区分4 As Integer
    Public 引数固定値4 As String
    Public 引数名5 As String
    Public 引数値区分5 As Integer
    Public 引数固定値5 As String
    Public 備考 As String

    ''' <summary>
    ''' Used by the parameterless constructor as the table name. SaveData_Lock直後 also uses it to
    ''' build the max-key query, so both always refer to the same table.
    ''' </summary>
    Public Shared ReadOnly TBL_NAME As String = "M_FCP連携先"

    ''' <summary>
    ''' These kind codes are strings from "0" to "4", while the 引数値区分 fields are Integer, so
    ''' comparing the two needs a conversion.
    ''' </summary>
    Public Shared ReadOnly 引数区分_未選択 As String = "0"
    Public Shared ReadOnly 引数区分_固定値 As String = "1"
    Public Shared ReadOnly 引数区分_クラウドコード As String = "2"
    Public Shared ReadOnly 引数区分_利用者キー As String = "3"
    Public Shared ReadOnly 引数区分_職員コード As String = "4"

    Public Property _ログ更新情報() As String
        Get
            Return ログ更新情報
        End Get
        Set(ByVal Value As String)
            ログ更新情報 = Value
        End Set
    End Property
    Public Property _PK_FCP連携先() As Integer
        Get
            Return PK_FCP連携先
        End Get
        Set(ByVal Value As Integer)
            PK_FCP連携先 = Value
        End Set
    End Property
    Public Property _表示順() As Integer
        Get
            Return 表示順
        End Get
        Set(ByVal Value As Integer)
            表示順 = Value
        End Set
    End Property
    Public Property _有効フラグ() As Boolean
        Get
            Return 有効フラグ
        End Get
        Set(ByVal Value As Boolean)
            有効フラグ = Value
        End Set
    End Property
    Public Property _連携先名称() As String
        Get
            Return 連携先名称
        End Get
        Set(ByVal Value As String)
            連携先名称 = Value
        End Set
    End Property
    Public Property _URL() As String
        Get
            Return URL
        End Get
        Set(ByVal Value As String)
            URL = Value
        End Set
    End Property
    Public Property _引数名1() As String
        Get
            Return 引数名1
        End Get
        Set(ByVal Value As String)
            引数名1 = Value
        End Set
    End Property
    Public Property _引数値区分1() As Integer
        Get
            Return 引数値区分1
        End Get
        Set(ByVal Value As Integer)
            引数値区分1 = Value
        End Set
    End Property
    Public Property _引数固定値1() As String
        Get
            Return 引数固定値1
        End Get
        Set(ByVal Value As String)
            引数固定値1 = Value
        End Set
    End Property
    Public Property _引数名2() As String
        Get
            Return 引数名2
        End Get
        Set(ByVal Value As String)
            引数名2 = Value
        End Set
    End Property
    Public Property _引数値区分2() As Integer
        Get
            Return 引数値区分2
        End Get
        Set(ByVal Value As Integer)
            引数値区分2 = Value
        End Set
    End Property
    Public Property _引数固定値2() As String
        Get
            Return 引数固定値2
        End Get
        Set(ByVal Value As String)
            引数固定値2 = Value
        End Set
    End Property
    Public Property _引数名3() As String
        Get
            Return 引数名3
        End Get
        Set(ByVal Value As String)
            引数名3 = Value
        End Set
    End Property
    Public Property _引数値区分3() As Integer
        Get
            Return 引数値区分3
        End Get
        Set(ByVal Value As Integer)
            引数値区分3 = Value
        End Set
    End Property
    Public Property _引数固定値3() As String
        Get
            Return 引数固定値3
        End Get
        Set(ByVal Value As String)
            引数固定値3 = Value
        End Set
    End Property
    Public Property _引数名4() As String
        Get
            Return 引数名4
        End Get
        Set(ByVal Value As String)
            引数名4 = Value
        End Set
    End Property
    Public Property _引数値区分4() As Integer
        Get
            Return 引数値区分4
        End Get
        Set(ByVal Value As Integer)
            引数値区分4 = Value
        End Set
    End Property
    Public Property _引数固定値4() As String
        Get
            Return 引数固定値4
        End Get
        Set(ByVal Value As String)
            引数固定値4 = Value
        End Set
    End Property
    Public Property _引数名5() As String
        Get
            Return 引数名5
        End Get
        Set(ByVal Value As String)
            引数名5 = Value
        End Set
    End Property
    Public Property _引数値区分5() As Integer
        Get
            Return 引数値区分5
        End Get
        Set(ByVal Value As Integer)
            引数値区分5 = Value
        End Set
    End Property
    Public Property _引数固定値5() As String
        Get
            Return 引数固定値5
        End Get
        Set(ByVal Value As String)
            引数固定値5 = Value
        End Set
    End Property
    Public Property _備考() As String
        Get
            Return 備考
        End Get
        Set(ByVal Value As String)
            備考 = Value
        End Set
    End Property

    '************************************************************************************
    '　機能:コンストラクタ
    '　引数:
    '　戻値:　
    '　機能説明:変数 の初期化を行う

    '************************************************************************************
    Public Sub New()
        ' Passes no item list and the class table name, so this constructor also ends up running
        ' ModifyList through the other constructor.
        Me.New(Nothing, TBL_NAME)

    End Sub
    '************************************************************************************
    '　機能:コンストラクタ
    '　引数: itemList アイテムリスト テーブル名
    '　戻値:　
    '　機能説明:変数 の初期化を行う

    '************************************************************************************
    Public Sub New(ByVal itemList As List(Of cItemData), tblName As String)
        ' The base constructor runs first, so the base already holds the item list and table name
        ' when ModifyList works on them.
        MyBase.New(itemList, tblName)
        'プロパティ設定
        ModifyList()

    End Sub

    ''' <summary>
    ''' リストの更新
    ''' </summary>
    Public Overloads Sub ModifyList()

        'キー項目のチェック
        ModifyList("PK_FCP連携先")
        ' The two column names are passed one at a time to the string overload of ModifyList.
        ' Because of the parameterless Overloads version here, each constructor can refresh both
        ' columns with one call.
        ModifyList("表示順")

    End Sub

    '************************************************************************************
    '　機能:クラス型を返す
    '　引数:
    '　戻値:　
    '　機能説明:
    '************************************************************************************
    Public Overrides Function GetDataClassType() As Type
        ' Returns the runtime type, so a subclass of this class would report its own type rather
        ' than this one.
        Return Me.GetType()
    End Function

    '***************************************************************************
    '   機能: 保存クエリー発行（Lock直後）
    '   引数: 
    '        Dim adoObj 
    '        Dim isNew   修正時False　新規の時True 
    '   戻値: True 成功、false 失敗
    '   機能説明: 
    '***************************************************************************
    Public Overrides Function SaveData_Lock直後(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        ' A key is assigned only for new records; when an existing record is edited, its current
        ' PK_FCP連携先 is kept.
        If isNew Then
            '最大番号の取得
            adoObj.GetRs(String.Format("Select Max([PK_FCP連携先]) As [Max番号] From [{0}]", TBL_NAME))
            ' An aggregate Max query returns one row even when the table is empty, with a null
            ' value, so that value goes through Null2Int before 1 is added. For example, if the
            ' highest existing key is 7, the new record gets 8.
            If adoObj.EOF = False Then
                '最大番号 + 1 を採番
                Me.PK_FCP連携先 = FCLib.mAdo.Null2Int(adoObj.GetInt("Max番号")) + 1

            Else
                ' This branch is reached only if the query returns no row at all.
                Me.PK_FCP連携先 = 1

            End If

        End If

        ' The base save runs after the new key has been set, so it writes the numbered record.
        Return MyBase.SaveData_Lock直後(adoObj, isNew)

    End Function

    '***************************************************************************
    '   機能: データクリア
    '   引数:
    '   戻値:
    '   機能説明:
    '***************************************************************************
    Public Overrides Sub ClearData()
        ' The base clear runs first, so this default is not overwritten. After ClearData, a record
        ' starts with 有効フラグ set to True.
        MyBase.ClearData()

        'デフォルト値
        Me.有効フラグ = True

    End Sub

End Class
