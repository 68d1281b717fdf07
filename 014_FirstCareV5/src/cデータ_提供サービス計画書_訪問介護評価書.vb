''' <summary>
''' A 訪問介護評価書 (T_サービス計画_提供_訪問介護評価書): the evaluation of one 訪問介護計画書, numbered
''' per plan, with one evaluation per short-term goal and per service category of the plan. Like the
''' 指示書 beside it, it takes its plan keys from 新規_データ_計画書 when it is made.
''' </summary>
Public Class cデータ_提供サービス計画書_訪問介護評価書
    Inherits cデータ_基本

    Private Const TBL_NAME As String = "T_サービス計画_提供_訪問介護評価書"

    Public FK_計画基準 As Integer
    Public 計画書番号 As Integer
    Public PK_評価書基準 As Integer
    Public 評価書番号 As Integer
    Public FK_利用者 As String
    Public 利用者_氏名 As String
    Public 作成日 As Date
    Public 作成者 As String
    Public 総合的な評価 As String
    Public wx As String
    Public 特記事項 As String
    Public 印刷対象_特記事項 As Boolean = True

    Public Property 新規_データ_計画書 As cデータ_提供サービス計画書_訪問介護計画書
    Public Property 訪問介護評価書_目標List As New List(Of cデータ_訪問介護評価書_援助目標)
    Public Property 訪問介護評価書_内容List As New List(Of cデータ_訪問介護評価書_援助内容)

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

    Public Sub New()
        MyClass.New(Nothing, TBL_NAME)
    End Sub

    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList("FK_計画基準")
        ModifyList("PK_評価書基準")
        ModifyList("計画書番号")
        ModifyList("評価書番号")
        ModifyList("FK_利用者")
        ModifyList("利用者_氏名")
    End Sub

    Public Overrides Sub ClearData()
        MyBase.ClearData()
        訪問介護評価書_目標List.Clear()
        訪問介護評価書_内容List.Clear()
    End Sub

    Private Function Sql評価書の行() As String
        Return String.Format("[FK_利用者] = '{0}' And [FK_計画基準] = {1} And [FK_評価書基準] = {2}", Replace(FK_利用者, "'", "''"), FK_計画基準, PK_評価書基準)
    End Function

    ''' <summary>The goal and category evaluations of the sheet follow it.</summary>
    Public Overrides Function LoadData(Optional defaultTblName As String = "", Optional defaultFindStr As String = "", Optional defaultOrderStr As String = "") As Boolean
        Dim ret As Boolean = MyBase.LoadData(defaultTblName, defaultFindStr, defaultOrderStr)
        訪問介護評価書_目標List = cデータ_基本.MakeList(Of cデータ_訪問介護評価書_援助目標)(cデータ_訪問介護評価書_援助目標.TBL_NAME, Sql評価書の行(), "", "", Nothing).ToList()
        訪問介護評価書_内容List = cデータ_基本.MakeList(Of cデータ_訪問介護評価書_援助内容)(cデータ_訪問介護評価書_援助内容.TBL_NAME, Sql評価書の行(), "", "", Nothing).ToList()
        Return ret
    End Function

    ''' <summary>
    ''' A new sheet takes its plan keys from 新規_データ_計画書; PK_評価書基準 is numbered over the whole
    ''' table, 評価書番号 within the user's plan.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        If isNew Then
            FK_計画基準 = 新規_データ_計画書.FK_計画基準
            計画書番号 = 新規_データ_計画書.計画書番号
            PK_評価書基準 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, TBL_NAME, "PK_評価書基準", False, "")
            評価書番号 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, TBL_NAME, "評価書番号", False,
                            String.Format("[FK_利用者] = '{0}' And [FK_計画基準] = {1}", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"), FK_計画基準))
        End If
        Return True
    End Function

    Public Overrides Function SaveData_Ado(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        利用者_氏名 = mCashManager.Get利用者情報(FK_利用者).simei
        Return MyBase.SaveData_Ado(adoObj, isNew)
    End Function

    ''' <summary>The evaluations are saved once the sheet is, with its keys; a new sheet inserts them all.</summary>
    Public Overrides Function SaveData(isNew As Boolean, Optional defaultTblName As String = "", Optional defaultUniqueKey As String = "") As Boolean
        Dim ret As Boolean = MyBase.SaveData(isNew, defaultTblName, defaultUniqueKey)
        If ret Then
            Dim children As New List(Of cデータ_基本)
            children.AddRange(訪問介護評価書_目標List)
            children.AddRange(訪問介護評価書_内容List)
            For Each child In children
                If TypeOf child Is cデータ_訪問介護評価書_援助目標 Then
                    With CType(child, cデータ_訪問介護評価書_援助目標)
                        .FK_計画基準 = FK_計画基準 : .FK_利用者 = FK_利用者 : .FK_評価書基準 = PK_評価書基準
                    End With
                Else
                    With CType(child, cデータ_訪問介護評価書_援助内容)
                        .FK_計画基準 = FK_計画基準 : .FK_利用者 = FK_利用者 : .FK_評価書基準 = PK_評価書基準
                    End With
                End If
                If isNew Then child.更新キー = ""
                If Not child.SaveData(child.更新キー = "", "", "") Then Return False
            Next
        End If
        Return ret
    End Function

    ''' <summary>The sheet row goes first, then its evaluations.</summary>
    Public Overrides Function DeleteData_Ado(adoObj As FCLib.cAdo) As Boolean
        If MyBase.DeleteData_Ado(adoObj) = False Then Return False
        For Each tbl In {cデータ_訪問介護評価書_援助目標.TBL_NAME, cデータ_訪問介護評価書_援助内容.TBL_NAME}
            For Each row As FCLib.cAdo In New FCLib.SelectUpdate(tbl, Sql評価書の行(), adoObj)
                row.Delete()
            Next
        Next
        Return True
    End Function

    ''' <summary>The evaluation of the short-term goal (same plan and goal numbers), or Nothing.</summary>
    Public Function Find援助目標(d短期目標 As cデータ_訪問介護計画書_援助目標02_短期目標) As cデータ_訪問介護評価書_援助目標
        Return 訪問介護評価書_目標List.FirstOrDefault(
            Function(d) d.FK_計画基準 = d短期目標.FK_計画基準 AndAlso
                        d.長期目標_詳細番号 = d短期目標.長期目標_詳細番号 AndAlso
                        d.短期目標_詳細番号 = d短期目標.短期目標_詳細番号)
    End Function

    ''' <summary>The evaluation of the service category (same plan and 関連付番号, as the 指示書's procedures), or Nothing.</summary>
    Public Function Find援助内容(dサービス区分 As cデータ_訪問介護計画書_援助内容01_サービス区分) As cデータ_訪問介護評価書_援助内容
        Return 訪問介護評価書_内容List.FirstOrDefault(
            Function(d) d.FK_計画基準 = dサービス区分.FK_計画基準 AndAlso
                        d.サービス区分_関連付番号 = dサービス区分.サービス区分_関連付番号)
    End Function
End Class
