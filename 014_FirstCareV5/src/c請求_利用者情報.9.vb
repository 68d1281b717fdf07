' Decides whether a schedule record gets the first-visit addition: only the earliest record in the
' month that carries the service number gets its own value, and every other record gets "1.なし".
' The Integer overload formats the number and defers to the String overload, and the public method
' chooses which list that earliest record is taken from.
Option Strict Off
Option Explicit On
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Converters
Imports Newtonsoft.Json.Linq

Imports System.Runtime.InteropServices
Imports System.Data.OleDb

Partial Public Class c請求_利用者情報

    '******************初回加算******************
    Private Function get初回加算_初日以外はなしにする(サービス番号 As Integer, iスケジュールObj As c月間DB_データ, w月間DBリスト As List(Of c月間DB_データ)) As String
        ' Format pads to two digits, so 5 becomes "05".
        Return get初回加算_初日以外はなしにする(Format(サービス番号, "00"), iスケジュールObj, w月間DBリスト)
    End Function
    Private Function get初回加算_初日以外はなしにする(サービス番号 As String, iスケジュールObj As c月間DB_データ, w月間DBリスト As List(Of c月間DB_データ)) As String
        '対象サービスの同月内で最も早い記録日に上記をかぶせます。
        サービス番号 = Mid(サービス番号, 1, 2)

        ' Any of the five service-type slots counts; OrderBy is stable, so same-date records keep
        ' list order.
        Dim w対象 = (From a In w月間DBリスト Where (a.txtサービス種類1 = サービス番号 Or a.txtサービス種類2 = サービス番号 Or a.txtサービス種類3 = サービス番号 Or a.txtサービス種類4 = サービス番号 Or a.txtサービス種類5 = サービス番号)).OrderBy(Function(x) x.F日付データ).FirstOrDefault
        If iスケジュールObj.Equals(w対象) Then
            Return iスケジュールObj.I初回加算用_get初回加算_値_byサービス番号(サービス番号)
        End If
        Return "1.なし"
    End Function

    Public Function get初回加算_月初日の身体生活で算定(iスケジュールObj As c月間DB_データ, w月間DBリスト As List(Of c月間DB_データ)) As String
        Dim w同月リスト = (From a In w月間DBリスト Where (a.s利用者id_ = iスケジュールObj.s利用者id_ And a.txtサービス種類1 = K_サービス番号.g介護予防通所リハビリテーション Or a.txtサービス種類1 = K_サービス番号.g訪問リハビリテーション Or a.txtサービス種類2 = K_サービス番号.g介護予防通所リハビリテーション Or a.txtサービス種類2 = K_サービス番号.g訪問リハビリテーション Or a.txtサービス種類3 = K_サービス番号.g介護予防通所リハビリテーション Or a.txtサービス種類3 = K_サービス番号.g訪問リハビリテーション Or a.txtサービス種類4 = K_サービス番号.g介護予防通所リハビリテーション Or a.txtサービス種類4 = K_サービス番号.g訪問リハビリテーション Or a.txtサービス種類5 = K_サービス番号.g介護予防通所リハビリテーション Or a.txtサービス種類5 = K_サービス番号.g訪問リハビリテーション)) 'リハと介護をまとめる
        ' With fewer than two filtered records, the general earliest-"11" rule over the whole
        ' month applies.
        If Not (w同月リスト.Count >= 2) Then Return get初回加算_初日以外はなしにする("11", iスケジュールObj, w月間DBリスト)

        ' Otherwise the earliest "11" record is taken only from the filtered list.
        Dim w対象 = (From a In w同月リスト Where (a.txtサービス種類1 = "11" Or a.txtサービス種類2 = "11" Or a.txtサービス種類3 = "11" Or a.txtサービス種類4 = "11" Or a.txtサービス種類5 = "11")).OrderBy(Function(x) x.F日付データ).FirstOrDefault
        If iスケジュールObj.Equals(w対象) Then
            Return iスケジュールObj.I初回加算用_get初回加算_値_byサービス番号("11")
        End If
        Return "1.なし"
    End Function

End Class
