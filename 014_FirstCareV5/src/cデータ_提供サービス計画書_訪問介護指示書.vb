' Data for a home-care instruction record that owns a list of procedure rows kept in a separate
' table. LoadData reads the procedures by user, plan key and instruction key after loading the
' main row. For a new record, SaveData_Lock直後 takes the plan keys from 新規_データ_計画書, and
' SaveData_Ado sets the selected user. Once the base save succeeds, SaveData copies the keys onto
' each procedure and saves it. Deletion removes the procedures after the main row, and Find手順
' links a procedure back to a plan service category.
Option Explicit On

Public Class cデータ_提供サービス計画書_訪問介護指示書
    Inherits cデータ_基本

    Public FK_計画基準 As Integer
    Public 計画書番号 As Integer
    Public PK_指示書基準 As Integer
    Public 指示書番号 As Integer
    Public FK_利用者 As String
    Public 利用者_氏名 As String
    Public 作成日 As Date
    Public 作成者 As String

    Private Const TBL_T_KEIKAKUSYO11S = "T_サービス計画_提供_訪問介護指示書"
    Private Const TBL_T_KEIKAKUSYO11S_手順 = "T_サービス計画_提供_訪問介護指示書_手順"


#Region "　紐付カセット"
    Public Property 新規_データ_計画書 As cデータ_提供サービス計画書_訪問介護計画書
    ''' <summary>
    ''' Loaded by LoadData, cleared by ClearData and written by SaveData.
    ''' </summary>
    Public Property 訪問介護指示書_手順List As New List(Of cデータ_訪問介護指示書_手順)

#End Region

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

    Public Sub New()
        MyClass.New(Nothing, TBL_T_KEIKAKUSYO11S)
    End Sub

    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        '                          ↓フィールド名
        ModifyList("FK_計画基準")
        ModifyList("PK_指示書基準")
        ModifyList("計画書番号")
        ModifyList("指示書番号")
        ModifyList("FK_利用者")
        ModifyList("利用者_氏名")
    End Sub

    Public ReadOnly Property FK計画Keyフィールド As Integer
        Get
            Return FK_計画基準
        End Get
    End Property
    Public ReadOnly Property 関連計画書_計画書番号 As Integer
        Get
            Return 計画書番号
        End Get
    End Property

    Public Function Createインスタンス() As cデータ_提供サービス計画書_訪問介護指示書
        Return New cデータ_提供サービス計画書_訪問介護指示書()
    End Function


    Public Overrides Sub ClearData()
        MyBase.ClearData()
        訪問介護指示書_手順List.Clear()
    End Sub

    '　レコードオープン
    Public Overrides Function LoadData(Optional defaultTblName As String = "", Optional defaultFindStr As String = "", Optional defaultOrderStr As String = "") As Boolean
        Dim ret As Boolean

        ' The procedure list is reloaded whatever the base load returns, and it is filtered by the
        ' selected user rather than FK_利用者.
        ret = MyBase.LoadData(defaultTblName, defaultFindStr, defaultOrderStr)

        ' 訪問介護指示書には複数の【手順】が存在する
        訪問介護指示書_手順List =
            cデータ_基本.MakeList(Of cデータ_訪問介護指示書_手順)(
                TBL_T_KEIKAKUSYO11S_手順,
                $"[FK_利用者] = '{mFirstCare_共通情報.Selected利用者Key}' And [FK_計画基準]='{FK_計画基準}' And [FK_指示書基準]='{PK_指示書基準}'",
                "", "", Nothing
            ).ToList()

        Return ret
    End Function

    Public Overrides Function SaveData_Lock直後(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        ' For a new record, 新規_データ_計画書 must already be set. PK_指示書基準 is looked up across the whole
        ' table, and 指示書番号 only within this user and plan. The method always returns True.
        If isNew Then
            'キー以外の項目をセットする
            FK_計画基準 = 新規_データ_計画書.FK_計画基準
            計画書番号 = 新規_データ_計画書.計画書番号
            PK_指示書基準 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, TBL_T_KEIKAKUSYO11S, "PK_指示書基準", False, "")
            指示書番号 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, TBL_T_KEIKAKUSYO11S, "指示書番号", False, $"[FK_利用者] = '{mFirstCare_共通情報.Selected利用者Key}' And [FK_計画基準] ='{FK_計画基準}'")
        End If

        Return True
    End Function


    Public Overrides Function SaveData_Ado(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        利用者_氏名 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key).simei


        If MyBase.SaveData_Ado(adoObj, isNew) = False Then Return False

        Return True
    End Function


    Public Overrides Function SaveData(isNew As Boolean, Optional defaultTblName As String = "", Optional defaultUniqueKey As String = "") As Boolean
        Dim ret As Boolean

        ret = MyBase.SaveData(isNew, defaultTblName, defaultUniqueKey)

        ' 訪問介護指示書の各項目変更によるレコードの追加処理
        If ret Then

            ' 訪問介護指示書_手順 の保存
            For Each 手順 In 訪問介護指示書_手順List

                手順.FK_計画基準 = FK_計画基準
                手順.FK_利用者 = FK_利用者
                手順.FK_指示書基準 = PK_指示書基準
                ' A new instruction makes every procedure insert; otherwise a non-empty 更新キー means
                ' an update. A failed procedure sets the result to False, but the remaining
                ' procedures are still saved.
                If isNew Then
                    手順.更新キー = ""
                End If

                If 手順.更新キー <> "" Then
                    If 手順.SaveData(False, "", "") = False Then ret = False
                Else
                    If 手順.SaveData(True, "", "") = False Then ret = False
                End If

            Next


        End If

        Return ret
    End Function


    Public Overrides Function DeleteData_Ado(adoObj As FCLib.cAdo) As Boolean

        If MyBase.DeleteData_Ado(adoObj) = False Then Return False
        ' Procedures are deleted only after the main-row delete succeeds, and either failure
        ' returns False.
        If cデータ_訪問介護指示書_手順.DeleteBy指示書(Me) = False Then Return False

        Return True
    End Function


    ''' <summary>
    ''' Returns the first procedure whose plan key and 関連付番号 match the category's, or Nothing if
    ''' none match.
    ''' </summary>
    Public Function Find手順(dサービス区分 As cデータ_訪問介護計画書_援助内容01_サービス区分) As cデータ_訪問介護指示書_手順
        Return 訪問介護指示書_手順List.FirstOrDefault(
            Function(d) (d.FK_計画基準 = dサービス区分.FK_計画基準) AndAlso
                        (d.サービス区分_関連付番号 = dサービス区分.サービス区分_関連付番号))
    End Function


End Class
