''' <summary>
''' Header record of the pharmacist plan, stored in T_サービス計画_療養管理_薬剤師_計画書_基本情報 and identified by
''' PK_計画基準. Its interface members give the screen and print classes the key, target month and
''' creation date. Save and delete run the base implementation first and, only if that succeeds,
''' pass control to an ExecuterOf計画書系_新規_複写_削除 built around this record. That executor is handed the
''' Create…関連データリストインスタンス callbacks, which gather related records filtered by the same PK_計画基準: four
''' for new creation, plus the visit-record rows as a fifth for copy and delete.
''' </summary>
Public Class cデータ_居宅療養管理指導計画書_基本
    Inherits cデータ_基本
    Implements Iデータ_居宅療養管理指導計画書, ITargetExecuterOf計画書系_新規_複写_削除
    Public FK_利用者 As String
    Public PK_計画基準 As Integer
    Public ReadOnly Property GetPK_Key As Integer Implements Iデータ_居宅療養管理指導計画書.GetPK_Key
        Get
            Return PK_計画基準
        End Get
    End Property
    Public 対象年月 As String
    Public ReadOnly Property Get作成年月日 As Date Implements Iデータ_居宅療養管理指導計画書.Get作成年月日
        Get
            Return 作成年月日
        End Get
    End Property

    Public ReadOnly Property Get対象年月() As String Implements Iデータ_居宅療養管理指導計画書.Get対象年月
        Get
            Return 対象年月
        End Get
    End Property

    Public 作成年月日 As Date
    Public 利用者氏名 As String
    Public 利用者住所_郵便番号 As String
    Public 利用者住所_都道府県 As String
    Public 利用者住所_市区町村 As String
    Public 利用者住所_その他 As String
    Public 利用者住所_その他2 As String
    Public 利用者TEL As String
    Public 被保険者番号 As String
    Public 保険者番号 As String
    Public 認定有効期間開始 As Date
    Public 認定有効期間終了 As Date
    Public 要介護度 As String
    Public 所属介護支援事業所 As String
    Public 支援事業者 As String
    Public 医療保険番号 As String
    Public 医療保険記号 As String
    Public 老人負担者番号 As String
    Public 受給者番号 As String
    Public 第1公費負担者番号 As String
    Public 第1公費受給者番号 As String
    Public 第2公費負担者番号 As String
    Public 第2公費受給者番号 As String
    Public 自社_事業所番号 As String
    Public 自社_事業所名称 As String
    Public 自社_担当者 As String
    Public 自社住所_郵便番号 As String
    Public 自社住所_都道府県 As String
    Public 自社住所_市区町村 As String
    Public 自社住所_その他 As String
    Public 自社住所_その他2 As String
    Public 自社_TEL As String
    Public 自社_FAX As String
    Public 病院名 As String
    Public 主治医師名 As String
    Public 病院住所_郵便番号 As String
    Public 病院住所_都道府県 As String
    Public 病院住所_市区町村 As String
    Public 病院住所_その他 As String
    Public 病院TEL As String
    Public 病院FAX As String
    ''' <summary>
    ''' Decides whether the month combo shows the 有 or the 無 mark.
    ''' </summary>
    Public 提供書到着 As Boolean
    ''' <summary>
    ''' Created in the constructor with this record as its target; all save and delete delegation
    ''' goes through it.
    ''' </summary>
    Private Property executor新規_複写 As ExecuterOf計画書系_新規_複写_削除

    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType
    End Function
    Public Sub New()
        ' The parameterless form fixes the table name and passes Nothing as the item list.
        Me.New(Nothing, "T_サービス計画_療養管理_薬剤師_計画書_基本情報")
    End Sub

    Public Sub New(itemList As List(Of cItemData), _
                   tblName As String)

        MyBase.New(itemList, tblName)

        ModifyList("FK_利用者")

        ModifyList("利用者氏名")
        ModifyList("PK_計画基準")


        ModifyList("対象年月")
        ModifyList("作成年月日")

        executor新規_複写 = New ExecuterOf計画書系_新規_複写_削除(Me)

    End Sub

    Private Function makeFindSql() As String
        ' The integer key is placed inside quotes in the filter, and every related record created
        ' below uses this same condition.
        Return String.Format("PK_計画基準 = '{0}'", PK_計画基準)
    End Function

    Private Sub Create関連データリストインスタンス(argList As List(Of cデータ_基本), _
                                           adoObj As FCLib.cAdo)
        ' Each related record gets its SQL_Find set before it is added to the list, which ties all
        ' of them to this header's PK_計画基準.
        Dim 診療情報提供書 As cデータ_居宅療養管理指導計画書_診療情報提供書 = New cデータ_居宅療養管理指導計画書_診療情報提供書
        診療情報提供書.SQL_Find = makeFindSql()

        Dim 指導記録簿 As cデータ_居宅療養管理指導計画書_指導記録簿 = New cデータ_居宅療養管理指導計画書_指導記録簿
        指導記録簿.SQL_Find = makeFindSql()

        Dim 薬学的管理指導計画書 As cデータ_居宅療養管理指導計画書_薬学的管理指導計画書 = New cデータ_居宅療養管理指導計画書_薬学的管理指導計画書
        薬学的管理指導計画書.SQL_Find = makeFindSql()

        Dim 薬学的管理指導報告書 As cデータ_居宅療養管理指導計画書_薬学的管理指導報告書 = New cデータ_居宅療養管理指導計画書_薬学的管理指導報告書
        薬学的管理指導報告書.SQL_Find = makeFindSql()


        ' Added in a fixed order: provision document, guidance record, plan, report.
        argList.Add(診療情報提供書)
        argList.Add(指導記録簿)
        argList.Add(薬学的管理指導計画書)
        argList.Add(薬学的管理指導報告書)

    End Sub

    Private Sub Create複写_削除対象インスタンス(argList As List(Of cデータ_基本), _
                                         adoObj As FCLib.cAdo)
        ' Copy and delete reuse the same four related records and then append the 訪問記録簿 rows,
        ' which new creation does not include.
        Create関連データリストインスタンス(argList, adoObj)
        Dim 訪問記録簿 As cデータ_居宅療養管理指導計画書_訪問記録簿_行 = New cデータ_居宅療養管理指導計画書_訪問記録簿_行
        訪問記録簿.SQL_Find = makeFindSql()
        argList.Add(訪問記録簿)
    End Sub
    ''' <summary>
    ''' 新規作成時に関連データのインスタンスを作成し、リストに登録する。
    ''' </summary>
    ''' <param name="argList"></param>
    ''' <param name="adoObj"></param>
    ''' <remarks></remarks>
    Public Sub Create新規作成時_関連データリストインスタンス(argList As List(Of cデータ_基本), _
                                           adoObj As FCLib.cAdo) Implements ITargetExecuterOf計画書系_新規_複写_削除.Create新規作成時_関連データリストインスタンス
        Me.Create関連データリストインスタンス(argList, adoObj)

    End Sub

    ''' <summary>
    ''' 削除時に関連データのインスタンスを作成し、リストに登録する。
    ''' </summary>
    ''' <param name="argList"></param>
    ''' <param name="adoObj"></param>
    ''' <remarks></remarks>
    Public Sub Create削除時_関連データリストインスタンス(argList As List(Of cデータ_基本), _
                                           adoObj As FCLib.cAdo) Implements ITargetExecuterOf計画書系_新規_複写_削除.Create削除時_関連データリストインスタンス

        Create複写_削除対象インスタンス(argList, adoObj)
    End Sub

    ''' <summary>
    ''' 複写時に関連データのインスタンスを作成し、リストに登録する。
    ''' </summary>
    ''' <param name="argList"></param>
    ''' <param name="adoObj"></param>
    ''' <remarks></remarks>
    Public Sub Create複写作成時_関連データリストインスタンス(argList As List(Of cデータ_基本), _
                                           adoObj As FCLib.cAdo) Implements ITargetExecuterOf計画書系_新規_複写_削除.Create複写作成時_関連データリストインスタンス
        Create複写_削除対象インスタンス(argList, adoObj)

    End Sub

    Public Property IsRunning複写処理 As Boolean Implements ITargetExecuterOf計画書系_新規_複写_削除.IsRunning複写処理

    Public Function 新規作成時の処理AtSaveDataLocked(adoObj As FCLib.cAdo) As Boolean Implements ITargetExecuterOf計画書系_新規_複写_削除.新規作成時の処理AtSaveDataLocked
        ' Fills the user key, the name from the cache, and a new PK_計画基準 from Get最大_計画基準番号_改 on
        ' the given connection, then always returns True.
        Me.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        Me.利用者氏名 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key).simei
        Me.PK_計画基準 = Get最大_計画基準番号_改(adoObj, "T_サービス計画_療養管理_薬剤師_計画書_基本情報", "PK_計画基準", True, "")
        Return True
    End Function

    Public Overrides Function SaveData_Lock直後(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean

        ' The executor is reached only when the base step returns True; a False from either step
        ' ends the chain and is returned.
        If MyBase.SaveData_Lock直後(adoObj, isNew) = False Then
            Return False
        End If

        Return executor新規_複写.SaveData_Lock直後(adoObj, isNew)

    End Function

    Public Overrides Function SaveData_Ado(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean

        ' Same order as the lock step: the base save must succeed before the executor saves its
        ' part.
        If MyBase.SaveData_Ado(adoObj, isNew) = False Then
            Return False
        End If

        Return executor新規_複写.SaveData_Ado(adoObj, isNew)

    End Function

    Public Overrides Function DeleteData_Ado(adoObj As FCLib.cAdo) As Boolean

        ' The base delete must succeed before the executor deletes the related records.
        If MyBase.DeleteData_Ado(adoObj) = False Then
            Return False
        End If
        Return executor新規_複写.DeleteData_Ado(adoObj)

    End Function
End Class
