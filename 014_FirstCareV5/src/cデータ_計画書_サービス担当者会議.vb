Imports FCLib

''' <summary>
''' One meeting of the service staff (サービス担当者会議, plan sheet 4) held for a plan sheet 1.
''' Written for c計画書_サービス担当者会議 from the columns of T_サービス計画_居宅_計画書4, in the pattern
''' of cデータ_照会内容: a new record takes its plan key, plan number and name from the plan sheet 1
''' chosen in the new-record dialog, and the next meeting number (回数) of that plan.
''' </summary>
Public Class cデータ_計画書_サービス担当者会議
    Inherits Abstractデータ_サービス計画_居宅サービス計画_4_5_6

    Public FK_利用者 As String
    Public FK_計画_基準 As Integer
    Public 計画書番号 As Integer
    Public 姓名 As String
    Public 回数 As Integer
    Public 開催日 As Date
    Public 開始時間 As Date
    Public 終了時間 As Date
    Public 場所 As String
    Public 出席者 As String
    Public 所属 As String
    Public 氏名 As String
    Public 検討した項目 As String
    Public 検討内容 As String
    Public 結論 As String
    Public 残された課題 As String

    Public Property 新規_データ_計画書_計画書1 As cデータ_計画書_計画書1

    Sub New()
        Me.New(Nothing, mAdo.TBL_KEIKAKUSYO_4)
    End Sub

    Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList("FK_利用者")
        ModifyList("FK_計画_基準")
        ModifyList("計画書番号")
        ModifyList("姓名")
        ModifyList("回数")
    End Sub

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Overrides Function Createインスタンス() As Abstractデータ_サービス計画_居宅サービス計画_4_5_6
        Return New cデータ_計画書_サービス担当者会議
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
    ''' "plan number-meeting number date start～end", as the enquiry list shows the meeting.
    ''' </summary>
    Overrides Function InvokeComboDataBy計画書毎() As cComboData
        Dim s開催日 As String = If(mAdo.isNullDate(開催日), "　　  年  月  日", fc.d日付関係.和暦YMD(開催日))
        Dim s As String = Get小規模多機能で作成() & Format(mAdo.Null2Int(関連計画書1_計画書番号), "0#") & "-" &
            Format(mAdo.Null2Int(回数), "0#") & " " & s開催日
        If Not mAdo.isNullDate(開始時間) Then s &= " " & Format(開始時間, "HH:mm") & "～" & If(mAdo.isNullDate(終了時間), "", Format(終了時間, "HH:mm"))
        Return New cComboData(s, 更新キー)
    End Function

    Public Overrides Function SaveData_Lock直後(adoObj As cAdo, isNew As Boolean) As Boolean
        If isNew Then
            FK_計画_基準 = 新規_データ_計画書_計画書1.FK_計画_基準
            計画書番号 = 新規_データ_計画書_計画書1.計画書番号
            姓名 = 新規_データ_計画書_計画書1.利用者_氏名
            回数 = Get最大_計画基準番号_改(adoObj, SQL_TblName, "回数", True,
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
