' Main record of a guideline assessment, stored in T_アセスメント_ガイドライン00_メイン, holding the creation
' number and date and the number and date of the linked certification survey. Save and delete
' first run the inherited steps and then, only on success, hand off to an ExecuterOf計画書系_新規_複写_削除
' built around this object. Through the implemented interface, this object gives that executor the
' copy-in-progress flag, the key assignment for a new record and the section records to handle on
' new, copy and delete, each filtered by the same 登録seq番号.
Option Strict On

Imports FirstCareV5.CreatorBase

Public Class cデータ_ガイドライン00_基準
    Inherits Abstractデータ_アセスメント_ガイドライン
    Implements ITargetExecuterOf計画書系_新規_複写_削除

    Public 作成番号 As Integer
    Public 作成年月日 As Date

    Public 認定調査票No As Integer
    Public 認定調査票実施年月日 As Date

    Private WithEvents executor新規_複写 As ExecuterOf計画書系_新規_複写_削除
    ''' <summary>
    ''' Backing value for IsRunning複写処理; it starts False on every new instance.
    ''' </summary>
    Private m複写フラグ As Boolean = False

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Sub New()
        ' The parameterless form binds the record to the main table with no item list.
        Me.New(Nothing, "T_アセスメント_ガイドライン00_メイン")
    End Sub


    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        Me.ModifyList("作成番号")
        Me.ModifyList("作成年月日")
        Me.ModifyList("認定調査票No")
        Me.ModifyList("認定調査票実施年月日")
        ' Each instance gets its own executor, which holds this object as its target; the save and
        ' delete overrides below forward to it.
        executor新規_複写 = New ExecuterOf計画書系_新規_複写_削除(Me)

    End Sub

    Overrides Sub ClearData()
        MyBase.ClearData()
    End Sub

    Public Overrides Function SaveData_Lock直後(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        ' The executor step runs only when the inherited step returned True; a False from either
        ' step is returned as is.
        If MyBase.SaveData_Lock直後(adoObj, isNew) = False Then
            Return False
        End If

        Return executor新規_複写.SaveData_Lock直後(adoObj, isNew)

    End Function

    Public Overrides Function SaveData_Ado(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        ' Only new records pass 認定調査票No through Null2Int before the inherited save writes it.
        If isNew Then
            Me.認定調査票No = FCLib.mAdo.Null2Int(Me.認定調査票No)
        End If

        If MyBase.SaveData_Ado(adoObj, isNew) = False Then
            Return False
        Else
            Return executor新規_複写.SaveData_Ado(adoObj, isNew)
        End If

    End Function

    Public Overrides Function SaveData_Extra(adoObj As FCLib.cAdo, ByRef isUpdate As Boolean) As Boolean
        isUpdate = True

        Return True

    End Function

    Public Overrides Function DeleteData_Ado(adoObj As FCLib.cAdo) As Boolean

        If MyBase.DeleteData_Ado(adoObj) = False Then
            Return False
        Else
            Return executor新規_複写.DeleteData_Ado(adoObj)
        End If
    End Function

    Public Overrides Sub Printガイドライン(ByRef pdList As List(Of c印刷_Cell), ByVal printWidth As Short, ByVal grayColor As System.Drawing.Color, arg基準データ As cデータ_ガイドライン00_基準, argデータ_認定調査 As cデータ_利用者情報_認定調査票)

    End Sub

    Private Function make関連データFindSql() As String
        ' This filter is shared by every related section record; with 登録seq番号 = 25 it yields
        ' [登録seq番号] = '25'.
        Return String.Format("[登録seq番号] = '{0}'", 登録seq番号)
    End Function

    ''' <summary>
    ''' Builds the eleven section records common to all three cases, each restricted by the same
    ''' filter, and appends them in section order: 02 to 05, N0601 to N0605, then 07 main and 08.
    ''' </summary>
    Private Sub Create関連データリストインスタンスExtracted(argList As List(Of cデータ_基本), adoObj As FCLib.cAdo)
        Dim obj_家族状況 As cデータ_ガイドライン02_家族状況
        Dim obj_サービス利用状況 As cデータ_ガイドライン03_サービス利用
        Dim obj_住居の状況 As cデータ_ガイドライン04_住居の状況
        Dim obj_健康状態 As cデータ_ガイドライン05_健康状態
        Dim obj_全体のまとめ As cデータ_ガイドライン07_全体のまとめ_Main
        Dim obj_1日の予定 As cデータ_ガイドライン08_１日の予定
        Dim obj_基本動作 As cデータ_ガイドラインN0601_基本動作
        Dim obj_生活機能 As cデータ_ガイドラインN0602_生活機能
        Dim obj_認知精神 As cデータ_ガイドラインN0603_認知精神
        Dim obj_社会生活力 As cデータ_ガイドラインN0604_社会生活力
        Dim obj_医療健康 As cデータ_ガイドラインN0605_医療健康

        obj_家族状況 = New cデータ_ガイドライン02_家族状況
        obj_家族状況.SQL_Find = Me.make関連データFindSql

        obj_サービス利用状況 = New cデータ_ガイドライン03_サービス利用
        obj_サービス利用状況.SQL_Find = Me.make関連データFindSql

        obj_住居の状況 = New cデータ_ガイドライン04_住居の状況
        obj_住居の状況.SQL_Find = Me.make関連データFindSql

        obj_健康状態 = New cデータ_ガイドライン05_健康状態
        obj_健康状態.SQL_Find = Me.make関連データFindSql

        obj_基本動作 = New cデータ_ガイドラインN0601_基本動作
        obj_基本動作.SQL_Find = Me.make関連データFindSql

        obj_生活機能 = New cデータ_ガイドラインN0602_生活機能
        obj_生活機能.SQL_Find = Me.make関連データFindSql

        obj_認知精神 = New cデータ_ガイドラインN0603_認知精神
        obj_認知精神.SQL_Find = Me.make関連データFindSql

        obj_社会生活力 = New cデータ_ガイドラインN0604_社会生活力
        obj_社会生活力.SQL_Find = Me.make関連データFindSql

        obj_医療健康 = New cデータ_ガイドラインN0605_医療健康
        obj_医療健康.SQL_Find = Me.make関連データFindSql

        obj_全体のまとめ = New cデータ_ガイドライン07_全体のまとめ_Main
        obj_全体のまとめ.SQL_Find = Me.make関連データFindSql

        obj_1日の予定 = New cデータ_ガイドライン08_１日の予定
        obj_1日の予定.SQL_Find = Me.make関連データFindSql

        argList.Add(obj_家族状況)
        argList.Add(obj_サービス利用状況)
        argList.Add(obj_住居の状況)
        argList.Add(obj_健康状態)

        argList.Add(obj_基本動作)
        argList.Add(obj_生活機能)
        argList.Add(obj_認知精神)
        argList.Add(obj_社会生活力)
        argList.Add(obj_医療健康)

        argList.Add(obj_全体のまとめ)
        argList.Add(obj_1日の予定)

    End Sub

    ''' <summary>
    ''' Copy and delete also need the 07 summary Seq rows, so this list grows to twelve entries
    ''' after the eleven shared ones.
    ''' </summary>
    Private Sub Create複写Or削除時_関連データリストインスタンスExtracted(argList As List(Of cデータ_基本), adoObj As FCLib.cAdo)
        Me.Create関連データリストインスタンスExtracted(argList, adoObj)

        Dim obj_全体のまとめsub As cデータ_ガイドライン07_全体のまとめ_Seq

        obj_全体のまとめsub = New cデータ_ガイドライン07_全体のまとめ_Seq
        obj_全体のまとめsub.SQL_Find = Me.make関連データFindSql()
        argList.Add(obj_全体のまとめsub)

    End Sub

    ''' <summary>
    ''' New creation uses only the eleven shared sections, without the face sheet or the 07 Seq
    ''' rows.
    ''' </summary>
    Public Sub Create新規作成時_関連データリストインスタンス(argList As List(Of cデータ_基本), adoObj As FCLib.cAdo) Implements ITargetExecuterOf計画書系_新規_複写_削除.Create新規作成時_関連データリストインスタンス
        Me.Create関連データリストインスタンスExtracted(argList, adoObj)
    End Sub

    Public Sub Create削除時_関連データリストインスタンス(argList As List(Of cデータ_基本), adoObj As FCLib.cAdo) Implements ITargetExecuterOf計画書系_新規_複写_削除.Create削除時_関連データリストインスタンス
        Dim obj_フェースシート As cデータ_ガイドライン01_フェースシート

        ' On delete the face sheet is added first, so the list holds thirteen records: the face
        ' sheet, the eleven shared sections, then the 07 Seq rows.
        obj_フェースシート = New cデータ_ガイドライン01_フェースシート
        obj_フェースシート.SQL_Find = Me.make関連データFindSql()
        argList.Add(obj_フェースシート)

        Me.Create複写Or削除時_関連データリストインスタンスExtracted(argList, adoObj)

    End Sub

    ''' <summary>
    ''' Copy gets the twelve-entry list, without the face sheet.
    ''' </summary>
    Public Sub Create複写作成時_関連データリストインスタンス(argList As List(Of cデータ_基本), adoObj As FCLib.cAdo) Implements ITargetExecuterOf計画書系_新規_複写_削除.Create複写作成時_関連データリストインスタンス
        Me.Create複写Or削除時_関連データリストインスタンスExtracted(argList, adoObj)
    End Sub

    Public Property IsRunning複写処理() As Boolean Implements ITargetExecuterOf計画書系_新規_複写_削除.IsRunning複写処理
        Get
            Return Me.m複写フラグ
        End Get
        Set(ByVal value As Boolean)
            Me.m複写フラグ = value
        End Set
    End Property

    ''' <summary>
    ''' Fills the keys of a new record from the currently selected user: the name comes from the
    ''' cached user info, 登録seq番号 is taken over the whole table, and 作成番号 is taken only among that
    ''' user's rows.
    ''' </summary>
    Public Function 新規作成時の処理AtSaveDataLocked(adoObj As FCLib.cAdo) As Boolean Implements ITargetExecuterOf計画書系_新規_複写_削除.新規作成時の処理AtSaveDataLocked

        Dim obj_基本 As cCashRiyosya

        obj_基本 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)

        Me.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        Me.氏名 = obj_基本.simei

        Me.登録seq番号 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, "T_アセスメント_ガイドライン00_メイン", "登録seq番号", True, "")
        ' Single quotes in the user key are doubled inside the filter literal, so a key ab'c is
        ' written as 'ab''c'.
        Me.作成番号 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, "T_アセスメント_ガイドライン00_メイン", "作成番号", False, String.Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")))

        Return True

    End Function

End Class
