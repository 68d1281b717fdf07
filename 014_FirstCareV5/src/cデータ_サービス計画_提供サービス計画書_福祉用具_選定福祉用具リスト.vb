Imports FCLib

''' <summary>
''' The selected equipment (選定福祉用具) of one welfare equipment rental plan. Besides the common
''' list work it can take the equipment of the client's latest planned month (T_予定管理_居宅月間,
''' service types 17 and 67).
''' </summary>
Public Class cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具リスト
    Inherits cデータ_サービス計画_提供サービス計画書_福祉用具_行リスト(Of cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具)

    Private Const TBL_月間予定 As String = "T_予定管理_居宅月間"
    Private Const SQL_福祉用具貸与 As String = "[対象_サービス種類] In ('17', '67')"

    Private Shared ReadOnly m印刷列 As String() = {"品目", "単位数", "機種_型式", "選定理由", "利用開始日",
        "利用状況の問題_なし", "利用状況の問題_あり", "点検結果_問題なし", "点検結果_問題あり", "今後の方針_継続", "今後の方針_再検討", "再検討の理由等"}

    Private Shared Function Get印刷値(ByVal d As cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具) As String()
        Return New String() {d.品目, d.単位数, d.機種_型式, d.選定理由, If(mAdo.isNullDate(d.利用開始日), "", fc.d日付関係.和暦YMD(d.利用開始日)),
            Checkbox(d.利用状況の問題, "なし"), Checkbox(d.利用状況の問題, "あり"), Checkbox(d.点検結果, "問題なし"), Checkbox(d.点検結果, "問題あり"),
            Checkbox(d.今後の方針, "継続"), Checkbox(d.今後の方針, "再検討"), d.再検討の理由等}
    End Function

    ''' <summary>Ten items to a row (the plan and the monitoring forms).</summary>
    Public Function Get_印刷データテーブル() As DataTable
        Return Make印刷データテーブル(10, m印刷列, AddressOf Get印刷値)
    End Function

    ''' <summary>Eight items to a row, beside the goals.</summary>
    Public Function Get_印刷データテーブル_H30() As DataTable
        Return Make印刷データテーブル(8, m印刷列, AddressOf Get印刷値)
    End Function

    Public Function Get_印刷データテーブル_H26() As DataTable
        Return Get_印刷データテーブル_H30()
    End Function

    ''' <summary>The latest planned month (yyyyMM) holding welfare equipment rental, "" when none.</summary>
    Public Function getスケジュール最新YM(ByVal iFK_利用者 As String) As String
        For Each row In New SelectAll(TBL_月間予定, SQL_福祉用具貸与, "[ケアプラン_対象年月] desc", Nothing)
            If row.GetString("FK_利用者") = iFK_利用者 Then Return CStr(row.GetInt("ケアプラン_対象年月"))
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Replaces the rows by the equipment of the latest planned month: the rows shown so far are
    ''' flagged deleted (removed on save) and one new row is added per rental schedule.
    ''' </summary>
    Public Sub LoadDataBy月間個人予定(ByVal iFK_利用者 As String)
        Dim ym As String = getスケジュール最新YM(iFK_利用者)
        If "" = ym Then Exit Sub
        For Each d In List
            d._is削除 = True
        Next
        Dim 行 As Integer = 0
        For Each row In New SelectAll(TBL_月間予定, SQL_福祉用具貸与, "[ケアプラン_対象年月] desc", Nothing)
            If row.GetString("FK_利用者") <> iFK_利用者 Then Continue For
            If CStr(row.GetInt("ケアプラン_対象年月")) <> ym Then Exit For
            Dim 月間 As New c月間DB_データ
            月間.LoadData_Ado(row, en.プランまたは実績.プラン)
            Dim d As New cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具
            d.LoadData_c月間DB_データ(月間)
            行 += 1
            d._現在行 = 行
            List.Add(d)
        Next
    End Sub
End Class
