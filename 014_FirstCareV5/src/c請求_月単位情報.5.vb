' Applies the service code and name picked in the weekly popup to each matching weekly-schedule
' entry through a merge routine dated to the first day of the target month.
Imports FCLib
Imports FCLib.fc.d文字列関係
Imports FCLib.fc.d日付関係


Partial Public Class c請求_月単位情報
#Region "週間吹き出しをクリックで開き閉じた後の週間DBに記録するサービス名称に含まれる加算を反映"
    Private Sub s_set週間吹き出しClosed直後のサービス名称に含まれる加減算の反映(
        i対象年月YYYYMM_Int As Integer,
        ByVal iサービス種類 As String,
        ByVal iFK_事業所 As String,
        ByVal i吹き出しで決定したサービスコード As String,
        ByVal i吹き出しで決定したサービス名称 As String,
        io週間スケジュール_リスト As List(Of c週間DB_データ))

        For Each wc週間 As c週間DB_データ In io週間スケジュール_リスト

            ' Matches on the first two characters of the entry's service type plus its office.
            If iサービス種類 = Mid(wc週間.対象_サービス種類, 1, 2) AndAlso iFK_事業所 = wc週間.FK_サービス事業所 Then
                Ver4対応_サービスコード.s_Getサービス名称_名称内に含まれる加減算をマージ後(西暦YM_Int2Date月初(i対象年月YYYYMM_Int), iサービス種類, wc週間, i吹き出しで決定したサービスコード, i吹き出しで決定したサービス名称)
            End If

        Next
    End Sub

#End Region

End Class
