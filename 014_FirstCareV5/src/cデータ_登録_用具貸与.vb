''' <summary>
''' Represents one row of the welfare equipment registration table M_登録情報_福祉用具, with loading, saving
''' and deleting handled by the base class cデータ_基本. When a new row is saved, its 登録コード is numbered
''' while the database is locked. After each successful save or delete, the rental information
''' cached in mCashManager is refreshed. Shared helpers fill a ComboBox from that cached list, and
''' count the table rows that carry a given 商品コード.
''' </summary>
Public Class cデータ_登録_用具貸与
    Inherits cデータ_基本
    ''ログ
    Public ログ更新情報 As String

    ''テーブル固有
    Public 登録コード As String
    Public 有効フラグ As Boolean
    Public 商品名 As String
    Public 商品名_カナ As String
    Public 貸与品の種類 As String
    Public FK_サービス事業者 As String

    '介護用品コード
    Public 商品コード As String

    Public 価格 As String

    Public 価格適用開始年月 As String

    Public 価格_201910 As String
    Public 価格適用開始年月_201910 As String

    Public 備考 As String

    Public 会社名1 As String
    Public 会社_担当者名1 As String
    Public 会社_TEL1 As String
    Public 会社_FAX1 As String
    Public 会社_コメント1 As String

    Public 会社名2 As String
    Public 会社_担当者名2 As String
    Public 会社_TEL2 As String
    Public 会社_FAX2 As String
    Public 会社_コメント2 As String

    Public 会社名3 As String
    Public 会社_担当者名3 As String
    Public 会社_TEL3 As String
    Public 会社_FAX3 As String
    Public 会社_コメント3 As String

    Public 税区分 As String

    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType()
    End Function

    Sub New()
        ' The parameterless form passes no item list and fixes the table name. Every instance
        ' built this way therefore targets the same table.
        Me.New(Nothing, "M_登録情報_福祉用具")
    End Sub

    Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)

        '主キーの設定
        Me.ModifyList("登録コード")

    End Sub

    Public Overrides Sub ClearData()

        ' The base clear runs first so that the default set after it is not overwritten.
        MyBase.ClearData()

        '規定値
        Me.有効フラグ = True

    End Sub

    Public Overrides Function LoadData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean
        Dim result = MyBase.LoadData_Ado(adoObj)

        Return result
    End Function

    Public Overrides Function Is保存時に新規追加確認必要(ByRef oMsgInf As String) As Boolean

        Return False  ''確認不要

    End Function

    ''' <summary>
    ''' LockDBした状態から呼ばれます　コード採番処理はここ書く
    ''' </summary>
    ''' <param name="adoObj"></param>
    ''' <param name="isNew"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function SaveData_Lock直後(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean

        If isNew Then
            ' The numbering result is converted with Val, padded with six zeros and cut to its
            ' rightmost six characters. For example, a value of "42" becomes "00000042" and then
            ' "000042". The code is assigned only for new rows, so existing rows keep their code.
            Me.登録コード = Right("000000" & Val(Get最大_計画基準番号_改(adoObj, "M_登録情報_福祉用具", "登録コード", True, "")), 6)
        End If

        Return True

    End Function

    Public Overrides Function SaveData_Ado(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean
        ' The cache is refreshed only after the base save succeeds. If the save fails, False is
        ' returned and the cache is left unchanged.
        If Not MyBase.SaveData_Ado(adoObj, isNew) Then Return False

        mCashManager.Update管理情報_用具貸与情報(adoObj)
        Return True
    End Function

    Public Overrides Function DeleteData_Ado(adoObj As FCLib.cAdo) As Boolean
        ' The delete follows the same order as saving: the cache is refreshed only when the base
        ' delete succeeds.
        If Not MyBase.DeleteData_Ado(adoObj) Then Return False

        mCashManager.Update管理情報_用具貸与情報(adoObj)
        Return True
    End Function

    Public Shared Sub MakeCombo商品名_スケジュール画面(ByVal combo As ComboBox, ByVal i登録コード As String, ByVal i検索条件_貸与品の種類 As String, ByVal i検索条件_FK_事業所 As String)
        ' The schedule screen passes True, so taxable items are labelled with a tax marker.
        MakeCombo商品名(combo, i登録コード, i検索条件_貸与品の種類, i検索条件_FK_事業所, True)
    End Sub

    Public Shared Sub MakeCombo商品名_計画書画面(ByVal combo As ComboBox, ByVal i登録コード As String, ByVal i検索条件_貸与品の種類 As String, ByVal i検索条件_FK_事業所 As String)
        ' The plan screen passes False, so item names appear without the tax marker.
        MakeCombo商品名(combo, i登録コード, i検索条件_貸与品の種類, i検索条件_FK_事業所, False)
    End Sub

    Private Shared Sub MakeCombo商品名(ByVal combo As ComboBox, ByVal i登録コード As String, ByVal i検索条件_貸与品の種類 As String, ByVal i検索条件_FK_事業所 As String, Optional ByVal is税区分表示 As Boolean = False)
        ' The master cache is reloaded before m用具貸与List is read, so the combo is built from
        ' freshly loaded data.
        mCashManager.Reload福祉用具マスター専用(True, DateTime.MinValue)

        Dim 該当cd As FCLib.cComboData = Nothing

        combo.Items.Clear()

        '空白　を追加
        combo.Items.Add(New FCLib.cComboData("", ""))

        For Each itm As cデータ_登録_用具貸与 In mCashManager.m用具貸与List

            If itm Is Nothing Then Continue For

            ' Inactive items are skipped, except the item whose code equals i登録コード. This keeps an
            ' existing selection visible even after that item has been disabled.
            If itm.有効フラグ = False AndAlso itm.登録コード <> i登録コード Then Continue For

            ' An empty office filter turns this check off. Otherwise, only items from that service
            ' provider pass.
            If ("" <> i検索条件_FK_事業所 AndAlso itm.FK_サービス事業者 <> i検索条件_FK_事業所) Then Continue For

            ' An empty type filter turns this check off, in the same way as the office filter.
            If ("" <> i検索条件_貸与品の種類 AndAlso itm.貸与品の種類 <> i検索条件_貸与品の種類) Then Continue For

            ' The 【税】 prefix is added only when is税区分表示 is True and 税区分 is exactly "課税". For
            ' example, 税区分 "課税" with the flag True gives "【税】" plus the item name, while the flag
            ' False gives the bare name.
            Dim iitm As New FCLib.cComboData((If(Not is税区分表示 OrElse itm.税区分 <> "課税", String.Empty, "【税】")) & itm.商品名, itm.登録コード)
            combo.Items.Add(iitm)

            ' If several listed items match i登録コード, the last one becomes the selection.
            If iitm.内部キー = i登録コード Then
                該当cd = iitm
            End If

        Next

        ' When no listed item matched, the blank entry added first (index 0) is selected.
        If 該当cd Is Nothing Then
            combo.SelectedIndex = 0
        Else
            combo.SelectedItem = 該当cd
        End If

    End Sub

    ''' <summary>
    ''' Returns the count of rows whose 商品コード equals itemCode. A caller can use a non-zero count to
    ''' tell that the code is already registered.
    ''' </summary>
    Public Shared Function Is商品コードIn福祉用具(ByVal itemCode As String) As Integer
        Const tableName = "M_登録情報_福祉用具"

        Dim adoObj As FCLib.cAdo = FCLib.fc.AdoObj_Seq

        Try
            ' A Nothing itemCode is treated as an empty string, and single quotes are doubled
            ' before the value is placed in the SQL string literal.
            Return adoObj.GetRs_SelectCount(tableName, String.Format("[商品コード] = '{0}'  ", If(itemCode, "").Replace("'", "''")), "", False)
        Catch ex As Exception
            Debug.Print(ex.Message)
            ' Any query error is passed on to the caller.
            Throw
        Finally
            ' Because the unlock sits in Finally, it runs whether the count succeeds or the error
            ' is rethrown.
            FCLib.mLock.UnLockDB(adoObj, "", DateTime.MinValue)
        End Try

    End Function

End Class
