' Holds one row of table T_利用者情報_負担額 as public fields and extends the cデータ_基本 steps for loading,
' showing, saving and deleting it. Data2Screen keeps a copy of the period and 制度, and
' Is保存時に新規追加確認必要 later compares against that copy to report whether they changed. For a new row,
' SaveData_Lock直後 fills in the key fields. Both saving and deleting then refresh the user's
' management information through mCashManager for FK_利用者.
Option Explicit On
Option Strict On

Imports FCLib
Imports FCLib.fc

Public Class cデータ_利用者_負担
    Inherits cデータ_基本

    Public ログ更新情報 As String

    Public PK_負担額 As String
    Public FK_利用者 As String
    Public 保険者番号 As String
    Public 被保険者番号 As String

    Public 制度 As String
    Public 制度_その他 As String
    Public 助成費の支給方法 As String
    Public 利用者負担割合_小数点付き As String

    Public 社福_食費のみ_軽減率 As Integer
    Public 社福_居住費のみ_軽減率 As Integer

    Public 交付年月日 As Date
    Public 有効期間_開始 As Date
    Public 有効期間_終了 As Date

    Public 特定負担限度額_食費 As Integer
    Public 特定負担限度額_ユニット型個室 As Integer
    Public 特定負担限度額_ユニット型準個室 As Integer
    Public 特定負担限度額_従来型個室 As Integer
    Public 特定負担限度額_多床室 As Integer

    Public 備考 As String
    Public 種類11_訪問介護 As Boolean
    Public 種類12_訪問入浴 As Boolean
    Public 種類13_訪問看護 As Boolean
    Public 種類14_訪問リハ As Boolean
    Public 種類15_通所介護 As Boolean
    Public 種類16_通所リハ As Boolean
    Public 種類17_用具貸与 As Boolean
    Public 種類21_短期生活 As Boolean
    Public 種類22_短期老健 As Boolean
    Public 種類23_短期医療 As Boolean
    Public 種類31_療養指導 As Boolean
    Public 種類32_痴呆共同 As Boolean
    Public 種類33_特定施設 As Boolean
    Public 種類43_サービス計画 As Boolean
    Public 種類51_老人福祉施設 As Boolean
    Public 種類52_老人保健施設 As Boolean
    Public 種類53_療養医療施設 As Boolean
    Public 種類71_地域密着夜間対応訪問介護 As Boolean
    Public 種類72_地域密着通所介護 As Boolean
    Public 種類73_小規模多機能 As Boolean
    Public 種類38_短期痴呆共同 As Boolean
    Public 種類76_定期巡回随時訪問介護看護 As Boolean
    Public 種類77_複合型サービス As Boolean
    Public 種類78_地域密着型通所介護 As Boolean
    Public 種類27_特定施設短期利用 As Boolean
    Public 種類28_地域特定施設短期利用 As Boolean


    Public 小数点以下の調整方法 As String
    Public 軽減額の算定方法 As String
    Public 公費本人負担額も軽減対象とする As Boolean

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' Builds a one-line summary of the user name and key, 制度, payment method and period in era
    ''' dates; 制度 2 adds the ratio and both 社福 rates, and 制度 3 shows the ratio as a benefit rate.
    ''' Because it Shadows rather than Overrides, calls through an Object or base-typed reference do
    ''' not reach it.
    ''' </summary>
    Public Shadows Function ToString() As String
        Dim rc As String = ""
        rc &= mCashManager.Get利用者情報(FK_利用者).simei & "(" & FK_利用者 & ") "
        rc &= "制度:" & 制度 & " 支給方法:" & 助成費の支給方法
        rc &= " 期間:" & FCLib.fc.d日付関係.和暦YMD(有効期間_開始, False) & " ～ " & FCLib.fc.d日付関係.和暦YMD(有効期間_終了, False)
        If ToInt(制度, False) = 2 Then
            rc &= " 負担割合:" & 利用者負担割合_小数点付き & " 社福食費:" & mAdo.Null2Int(社福_食費のみ_軽減率) & " 社福居住費:" & mAdo.Null2Int(社福_居住費のみ_軽減率)
        ElseIf ToInt(制度, False) = 3 Then
            rc &= " 給付率:" & 利用者負担割合_小数点付き & "/100 %"
        End If
        Return rc
    End Function

    ''' <summary>
    ''' Uses no item list and binds the record to table T_利用者情報_負担額.
    ''' </summary>
    Public Sub New()
        MyClass.New(Nothing, "T_利用者情報_負担額")
    End Sub

    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList("PK_負担額")
        ModifyList("FK_利用者")
    End Sub

    Public Overrides Sub ClearData()
        MyBase.ClearData()
    End Sub

    ''' <summary>
    ''' Copies taken by Data2Screen; the save-time check compares the current fields against them.
    ''' </summary>
    Private mOld有効期間_開始 As Date
    Private mOld有効期間_終了 As Date
    Private mOld制度 As String
    Public Overrides Sub Data2Screen()
        MyBase.Data2Screen()
        mOld有効期間_開始 = 有効期間_開始
        mOld有効期間_終了 = 有効期間_終了
        mOld制度 = 制度
    End Sub

    ''' <summary>
    ''' Returns True and sets oMsgInf when either period date changed, or when the period is
    ''' unchanged but 制度 differs. For example, the same dates with 制度 going from "2" to "3" gives
    ''' True, and no change at all gives False.
    ''' </summary>
    Public Overrides Function Is保存時に新規追加確認必要(ByRef oMsgInf As String) As Boolean
        Dim rc As Boolean = False
        If mOld有効期間_開始 <> 有効期間_開始 OrElse mOld有効期間_終了 <> 有効期間_終了 Then
            'ok
        ElseIf mOld制度 = 制度 Then
            Return False
        End If
        rc = True
        oMsgInf = "期間や制度"
        Return rc
    End Function

    Public Overrides Function SaveData_Lock直後(adoObj As cAdo, isNew As Boolean) As Boolean
        Dim key As String = mFirstCare_共通情報.Selected利用者Key
        Dim c As cCashRiyosya = mCashManager.Get利用者情報(key)

        ' A new row takes its key from the currently selected user, not from FK_利用者. The PK joins
        ' that key, the insurer and insured numbers from GetHokensyoInf at 12/31/2099, and the
        ' name, so key K1, insurer 123, insured 456 and name N give K1_123_456_N.
        If isNew Then
            Dim hk As cCashHokensyo = c.GetHokensyoInf(#12/31/2099#, False, "")
            PK_負担額 = String.Format("{0}_{1}_{2}_{3}", key, hk.HokensyaNo, hk.HihoNo, c.simei)
            FK_利用者 = key
        End If
        Return True
    End Function

    Public Overrides Function SaveData_Ado(adoObj As cAdo, isNew As Boolean) As Boolean
        If isNew Then
        End If
        ' The management refresh runs only after a successful base save; on failure the method
        ' returns False without it.
        If Not MyBase.SaveData_Ado(adoObj, isNew) Then Return False
        mCashManager.Update管理情報_利用者基本(adoObj, FK_利用者, False)
        Return True
    End Function

    Public Overrides Function DeleteData_Ado(adoObj As cAdo) As Boolean
        If Not MyBase.DeleteData_Ado(adoObj) Then Return False
        mCashManager.Update管理情報_利用者基本(adoObj, FK_利用者, False)
        Return True
    End Function

    Public Overrides Function LoadData_Ado(adoObj As cAdo) As Boolean
        Dim rc As Boolean = MyBase.LoadData_Ado(adoObj)
        If rc Then
            ' Defaults the rounding method for a loaded row whose value is empty; nothing is
            ' defaulted when the base load fails.
            If "" = 小数点以下の調整方法 Then
                小数点以下の調整方法 = "2.切捨て"
            End If
        End If

        Return rc
    End Function

End Class
