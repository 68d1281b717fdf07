Imports FCLib

''' <summary>
''' One evaluation (評価表) of a plan sheet 1. Written for c計画書_評価表 from the columns of
''' T_サービス計画_居宅_評価表01_基本, in the pattern of cデータ_照会内容: a new record takes its plan key
''' and plan number from the plan sheet 1 chosen in the new-record dialog, and the next evaluation
''' number of that plan. The result rows (評価表02_詳細) are not kept here.
''' </summary>
Public Class cデータ_計画書_評価表
    Inherits Abstractデータ_サービス計画_居宅サービス計画_4_5_6

    Public Const TBL_NAME As String = "T_サービス計画_居宅_評価表01_基本"

    Public FK_利用者 As String
    Public FK_計画_基準 As Integer
    Public 計画書番号 As Integer
    Public 評価表_番号 As Integer
    Public 評価日 As Date

    Public Property 新規_データ_計画書_計画書1 As cデータ_計画書_計画書1

    Sub New()
        Me.New(Nothing, TBL_NAME)
    End Sub

    Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList("FK_利用者")
        ModifyList("FK_計画_基準")
        ModifyList("計画書番号")
        ModifyList("評価表_番号")
    End Sub

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Overrides Function Createインスタンス() As Abstractデータ_サービス計画_居宅サービス計画_4_5_6
        Return New cデータ_計画書_評価表
    End Function

    Overrides ReadOnly Property FK計画Keyフィールド As Integer
        Get
            Return FK_計画_基準
        End Get
    End Property

    Overrides ReadOnly Property 関連計画書1_計画書番号 As Integer
        Get
            Return 計画書番号
        End Get
    End Property

    ''' <summary>
    ''' "plan number - evaluation number date", as the monitoring list shows its records.
    ''' </summary>
    Overrides Function InvokeComboDataBy計画書毎() As cComboData
        Return New cComboData(Get小規模多機能で作成() & Format(mAdo.Null2Int(関連計画書1_計画書番号), "0#") & " - " & Format(mAdo.Null2Int(評価表_番号), "0#") & "　" & fc.d日付関係.和暦YMD(評価日, False), 更新キー)
    End Function

    Public Overrides Function SaveData_Lock直後(adoObj As cAdo, isNew As Boolean) As Boolean
        If isNew Then
            FK_計画_基準 = 新規_データ_計画書_計画書1.FK_計画_基準
            計画書番号 = 新規_データ_計画書_計画書1.計画書番号
            評価表_番号 = Get最大_計画基準番号_改(adoObj, SQL_TblName, "評価表_番号", True,
                                   String.Format("[FK_利用者] = '{0}' And [FK_計画_基準] ='{1}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"), FK_計画_基準))
        End If
        Return True
    End Function

    Public Overrides Function SaveData_Ado(adoObj As cAdo, isNew As Boolean) As Boolean
        If isNew Then FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        If Not MyBase.SaveData_Ado(adoObj, isNew) Then Return False
        mCashManager.Update管理情報_利用者基本(adoObj, FK_利用者, False)
        Return True
    End Function

End Class
