Imports FCLib

Partial Public Class cCashJigyosyo

    ''' <summary>
    ''' 通所介護 (15) 施設区分 on a day: 5 for a 療養型通所介護 office; else the office's history
    ''' (M_登録情報_サービス事業者_履歴管理, the whole month with its change shown when is月内), and where that
    ''' holds nothing, the fiscal-year value (平成21年度 to 平成32年度, April to March).
    ''' </summary>
    Public ReadOnly Property 詳細_通所介護_施設区分(ByVal i対象年月日 As Date, ByVal is月内 As Boolean) As String
        Get
            If 詳細_通所介護_施設区分_優先_療養型通所介護 Then Return 療養通所介護_施設区分
            Dim h As String
            If is月内 Then
                h = cデータ_登録_事業所_履歴管理.GET通所介護_施設区分_By適用年月(PK_サービス事業者, i対象年月日)
            Else
                h = cデータ_登録_事業所_履歴管理.GET通所介護_施設区分_By適用開始日(PK_サービス事業者, i対象年月日)
            End If
            If "" <> h Then Return h
            Return 年度別_施設区分(i対象年月日, {詳細_通所介護_平成21年度_施設区分, 詳細_通所介護_平成22年度_施設区分, 詳細_通所介護_平成23年度_施設区分,
                                              詳細_通所介護_平成24年度_施設区分, 詳細_通所介護_平成25年度_施設区分, 詳細_通所介護_平成26年度_施設区分,
                                              詳細_通所介護_平成27年度_施設区分, 詳細_通所介護_平成28年度_施設区分, 詳細_通所介護_平成29年度_施設区分,
                                              詳細_通所介護_平成30年度_施設区分, 詳細_通所介護_平成31年度_施設区分, 詳細_通所介護_平成32年度_施設区分})
        End Get
    End Property

    ''' <summary>通所リハ (16) 施設区分 of the fiscal year of a day.</summary>
    Public ReadOnly Property 詳細_通所リハ_施設区分(ByVal i対象年月日 As Date) As String
        Get
            Return 年度別_施設区分(i対象年月日, {詳細_通所リハ_平成21年度_施設区分, 詳細_通所リハ_平成22年度_施設区分, 詳細_通所リハ_平成23年度_施設区分,
                                              詳細_通所リハ_平成24年度_施設区分, 詳細_通所リハ_平成25年度_施設区分, 詳細_通所リハ_平成26年度_施設区分,
                                              詳細_通所リハ_平成27年度_施設区分, 詳細_通所リハ_平成28年度_施設区分, 詳細_通所リハ_平成29年度_施設区分,
                                              詳細_通所リハ_平成30年度_施設区分, 詳細_通所リハ_平成31年度_施設区分, 詳細_通所リハ_平成32年度_施設区分})
        End Get
    End Property

    ''' <summary>地域密着型通所介護 (78) has one 施設区分 of its own: 療養通所介護 or none.</summary>
    Public Function 詳細_78_通所介護_施設区分() As String
        Return If(詳細_78_地域密着型通所介護_施設区分_優先_療養型通所介護, 療養通所介護_施設区分, "")
    End Function

    Private Const 療養通所介護_施設区分 As String = "5.療養通所介護"

    ''' <summary>
    ''' The value of the fiscal year (April to March) of a day from the 平成21年度.. list; a day before the
    ''' first year takes the first, after the last the last; an unset day (Nothing) takes the last.
    ''' </summary>
    Private Shared Function 年度別_施設区分(ByVal i対象年月日 As Date, ByVal i年度別() As String) As String
        If i対象年月日 = Nothing Then Return i年度別(i年度別.Length - 1)
        Dim 年度 As Integer = i対象年月日.Year - If(i対象年月日.Month < 4, 1, 0)
        Dim i As Integer = Math.Max(0, Math.Min(i年度別.Length - 1, 年度 - 2009))
        Return i年度別(i)
    End Function

End Class
