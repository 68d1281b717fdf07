' Saves, copies and deletes a plan-type record together with its related records. On a new save,
' SaveData_Lock直後 fills a private list: from the copy source when IsRunning複写処理 is True, otherwise
' from fresh instances made by the subclass. SaveData_Ado then saves this record and inserts each
' listed item. DeleteData_Ado deletes this record and then each related record that the subclass
' loads, stopping at the first failure.
Imports FCLib

Public MustInherit Class Abstractデータ_計画書系_新規_複写_関連データ有
    Inherits cデータ_基本
    ''' <summary>
    ''' 新規作成時作成する、自身以外の関連データのリストを作成する。
    ''' </summary>
    Public MustOverride Sub Create関連データリストインスタンス(ByVal argList As List(Of cデータ_基本))
    ''' <summary>
    ''' 複写処理の際に、複写元のDB_TBLから関連するデータを取り込んでリストへ追加する
    ''' </summary>
    Public MustOverride Function Load関連データリストAt複写時(ByVal argList As List(Of cデータ_基本), ByVal adoObj As FCLib.cAdo) As Boolean
    ''' <summary>
    ''' 削除OKの処理の際に、DB_TBLから関連するデータを取り込んでリストへ追加する
    ''' </summary>
    Public MustOverride Function Load関連データリストAt削除時(ByVal argList As List(Of cデータ_基本), ByVal adoObj As FCLib.cAdo) As Boolean
    ''' <summary>
    ''' SaveData_Lock直後に加え、Lock状態で行う処理を作成する。
    ''' </summary>
    Public MustOverride Function 新規作成時の処理AtSaveDataLocked(ByVal adoObj As FCLib.cAdo) As Boolean

    ''' <summary>
    ''' 関連データを含む新規作成時の関連データリスト
    ''' </summary>
    Private List新規作成時関連データ As List(Of cデータ_基本)
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
    End Sub

    ''' <summary>
    ''' The list is rebuilt only when isNew is True. SaveData_Ado reads it, so this must run before
    ''' SaveData_Ado(isNew:=True); otherwise the loop there meets Nothing.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(adoObj As cAdo, isNew As Boolean) As Boolean
        If isNew Then
            List新規作成時関連データ = New List(Of cデータ_基本)
            ' On the copy path, the 更新キー loaded from each source row is blanked, so the inserted
            ' copies do not carry it.
            If IsRunning複写処理 Then
                If Load関連データリストAt複写時(List新規作成時関連データ, adoObj) = False Then
                    Return False
                End If
                For Each c As cデータ_基本 In List新規作成時関連データ
                    c.更新キー = ""
                Next
            Else
                Create関連データリストインスタンス(List新規作成時関連データ)
            End If
            ' The subclass hook runs on both paths once the list exists, and returning False
            ' aborts the save.
            If 新規作成時の処理AtSaveDataLocked(adoObj) = False Then
                Return False
            End If

        End If

        Return True

    End Function
    ''' <summary>
    ''' 関連データ（Abstractを作成した人が指定する複数データ)を追加する
    ''' </summary>
    Public Function Add関連データToリスト(Of T As {New})(ByVal argList As List(Of cデータ_基本), ByVal argTableName As String, ByVal argSQL検索条件 As String, ByVal argSQLソート As String, ByVal adoObj As cAdo) As Boolean
        ' Each matching row fills a new T through its public fields. T must derive from cデータ_基本 or
        ' the DirectCast throws. Every item gets the whole search condition as SQL_Find, not a
        ' per-row key. The method returns True even when no row matches.
        For Each ado As cAdo In New FCLib.SelectAll(argTableName, argSQL検索条件, argSQLソート, adoObj)
            Dim データ関連 = New T
            Dim i関連データ = DirectCast(CObj(データ関連), cデータ_基本)
            i関連データ.SQL_TblName = argTableName
            i関連データ.SQL_Find = argSQL検索条件
            ado.Load_1レコード(i関連データ, i関連データ.GetType.GetFields)
            argList.Add(i関連データ)
        Next
        Return True
    End Function
    ''' <summary>
    ''' 関連データを含めて、Update or Insert Ado実行
    ''' </summary>
    Public Overrides Function SaveData_Ado(adoObj As cAdo, ByVal isNew As Boolean) As Boolean
        ' If this record fails to save, no related record is written.
        Dim rtn As Boolean = MyBase.SaveData_Ado(adoObj, isNew)

        OutPutDebugPrint("新規", rtn, Me.GetType.FullName, Me.SQL_TblName, Me.SQL_Find)
        If rtn = False Then Return False

        If isNew Then
            For Each g As cデータ_基本 In List新規作成時関連データ
                ' Each item must implement Iデータ_計画書系_新規_複写_関連データ有 and receives this record before
                ' it is inserted. A failed insert returns False, and earlier inserts remain in
                ' place.
                DirectCast(g, Iデータ_計画書系_新規_複写_関連データ有).SetParamaterTo関連データAt新規作成時(Me)
                adoObj.GetRs_Update(g.SQL_TblName, "[更新キー] Is Null")
                If adoObj.Insert_1レコード(g) Then

                    OutPutDebugPrint("新規", True, g.GetType.FullName, g.SQL_TblName, g.SQL_Find)
                Else
                    OutPutDebugPrint("新規", False, g.GetType.FullName, g.SQL_TblName, g.SQL_Find)

                    Return False
                End If
            Next
        End If
        ' This runs after every successful save, whether new or not.
        mCashManager.Update管理情報_利用者基本(adoObj, mFirstCare_共通情報.Selected利用者Key, False)

        Return rtn
    End Function

    Private Sub OutPutDebugPrint(ByVal Input As String, ByVal IsOK As Boolean, ByVal classname As String, ByVal dbname As String, ByVal sqlfind As String)
        Dim Kekka As String = ""

        If IsOK Then
            Kekka = "成功"
        Else
            Kekka = "失敗"
        End If

        ' With Input "削除" and IsOK False, the message starts ★計画書系DB登録★削除失敗: and then gives the
        ' class, table and condition.
        Debug.Print($"★計画書系DB登録★{Input}{Kekka}:{classname} {dbname} {sqlfind}")
    End Sub

#Region "複写関連処理のための"
    ''' <summary>
    ''' 複数のプログラムが複写処理を実装する場合、分岐のため
    ''' </summary>
    Public Property IsRunning複写処理 As Boolean = False

#End Region

    Public Overrides Function DeleteData_Ado(adoObj As cAdo) As Boolean
        Dim rtn As Boolean = MyBase.DeleteData_Ado(adoObj)

        OutPutDebugPrint("新規", rtn, Me.GetType.FullName, Me.SQL_TblName, Me.SQL_Find)
        If rtn = False Then Return False

        Dim list関連データ = New List(Of cデータ_基本)

        If Load関連データリストAt削除時(list関連データ, adoObj) = False Then
            Return False
        Else
            For Each d As cデータ_基本 In list関連データ
                ' A recordset is opened on each item's own SQL_Find before that item deletes
                ' itself.
                adoObj.GetRs_Update(d.SQL_TblName, d.SQL_Find)
                If d.DeleteData_Ado(adoObj) = False Then
                    OutPutDebugPrint("削除", False, d.GetType.FullName, d.SQL_TblName, d.SQL_Find)
                    Return False
                Else
                    OutPutDebugPrint("削除", True, d.GetType.FullName, d.SQL_TblName, d.SQL_Find)
                End If
            Next

            mCashManager.Update管理情報_利用者基本(adoObj, mFirstCare_共通情報.Selected利用者Key, False)

            Return rtn
        End If
    End Function
End Class
