' The H27 functional-training plan report in its plainest form (rpt簡易帳票), written from its caller c提供サービス計画書_印刷_H27機能訓練 (mData, the training and category tables of additions 1 and 2, 印刷データ), printed as heading/content rows.
Public Class rptH27機能訓練計画書
    Inherits rpt簡易帳票

    Public mData As cデータ_提供サービス計画_H27機能訓練計画01_基本
    Public 印刷データ As cデータ_提供サービス計画書_H27印刷
    Public 訓練内容_加算1データ As System.Collections.Hashtable
    Public 訓練内容_加算2データ As System.Collections.Hashtable
    Public カテゴリ1_加算1データ As System.Collections.Hashtable
    Public カテゴリ1_加算2データ As System.Collections.Hashtable
    Public カテゴリ2_加算1データ As System.Collections.Hashtable
    Public カテゴリ2_加算2データ As System.Collections.Hashtable

    Protected Overrides ReadOnly Property 帳票タイトル As String
        Get
            Return If(印刷データ IsNot Nothing AndAlso Not String.IsNullOrEmpty(印刷データ.タイトル), 印刷データ.タイトル, "個別機能訓練計画書")
        End Get
    End Property

    Protected Overrides Function Get行() As List(Of String())
        Dim r As New List(Of String())
        r.AddRange(Get全項目行(印刷データ))
        For Each t As KeyValuePair(Of String, System.Collections.Hashtable) In New Dictionary(Of String, System.Collections.Hashtable) From {{"訓練内容（加算Ⅰ）", 訓練内容_加算1データ}, {"訓練内容（加算Ⅱ）", 訓練内容_加算2データ}, {"カテゴリ1（加算Ⅰ）", カテゴリ1_加算1データ}, {"カテゴリ1（加算Ⅱ）", カテゴリ1_加算2データ}, {"カテゴリ2（加算Ⅰ）", カテゴリ2_加算1データ}, {"カテゴリ2（加算Ⅱ）", カテゴリ2_加算2データ}}
            If t.Value Is Nothing OrElse t.Value.Count = 0 Then Continue For
            r.Add(New String() {Nothing, "■" & t.Key})
            For Each k As Object In t.Value.Keys
                Dim v As Object = t.Value(k)
                r.Add(New String() {CStr(k), If(v Is Nothing, "", v.ToString)})
            Next
        Next
        r.AddRange(Get全項目行(mData))
        Return r
    End Function

End Class
