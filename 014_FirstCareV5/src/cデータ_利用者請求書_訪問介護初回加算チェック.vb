' Written from dlg訪問介護初回加算_チェック (its only caller) and the monthly actual schedules (c請求_利用者情報.DB月間実績_リスト) the bills are built from.
''' <summary>
''' The visiting-care (11) 初回加算 check of the client bills: for each client and month, whether the
''' month's actual visits carry the 初回加算 and whether they are 生活援助 only or include body care
''' (身体介護 or 通院乗降). Add reads one client-month; the results gather in the shared dictionary that
''' the dialog lists, prints and writes to CSV.
''' </summary>
Public Class cデータ_利用者請求書_訪問介護初回加算チェック

    ''' <summary>One month of one client's visiting-care actuals.</summary>
    Public Class c訪問介護内容
        Public 対象年月日 As Date
        Public Is当月内に初回加算あり As Boolean
        Public Is身体生活_あり As Boolean
        Public Is生活援助のみ_あり As Boolean
    End Class

    ''' <summary>One client's months with visiting-care actuals, by the first day of the month.</summary>
    Public Class c訪問介護初回加算
        Public FK_利用者 As String
        Public Dic訪問介護内容_対象年月別 As New Dictionary(Of Date, c訪問介護内容)
    End Class

    ''' <summary>The clients with visiting-care actuals in the months checked, by FK_利用者.</summary>
    Public Shared Dic訪問介護初回加算_利用者別 As New Dictionary(Of String, c訪問介護初回加算)

    ''' <summary>
    ''' Reads the client's actual schedules of the month and, when there are visiting-care ones, files the
    ''' month under the client. 初回加算 is "2.あり" on a visit; a visit whose code name is 生活援助 without
    ''' 身 counts as 生活援助, any other visiting-care visit as body care.
    ''' </summary>
    Public Sub Add(ByVal cr As cCashRiyosya, ByVal i請求年月日 As Date)
        Dim i月初 As Date = fc.d日付関係.月初(i請求年月日)
        Dim w請求 As New c請求_利用者情報(en.請求計算方式.国保連請求_方式)
        w請求.InitLoad(cr.PK_Key, i月初, en.請求_初期DB読込み_オプション.作成済データを読込み, False)

        Dim v As c訪問介護内容 = Nothing
        For Each s As c月間DB_データ In w請求.DB月間実績_リスト
            If 11 <> fc.ToInt(Mid(s.対象_サービス種類, 1, 2), False) Then Continue For
            If v Is Nothing Then
                v = New c訪問介護内容
                v.対象年月日 = i月初
            End If
            If "2" = Mid(s.対象_11_初回加算, 1, 1) Then v.Is当月内に初回加算あり = True
            If s.is訪問介護サービス_生活援助() Then
                v.Is生活援助のみ_あり = True
            Else
                v.Is身体生活_あり = True
            End If
        Next
        If v Is Nothing Then Return

        Dim r As c訪問介護初回加算 = Nothing
        If Not Dic訪問介護初回加算_利用者別.TryGetValue(cr.PK_Key, r) Then
            r = New c訪問介護初回加算
            r.FK_利用者 = cr.PK_Key
            Dic訪問介護初回加算_利用者別.Add(cr.PK_Key, r)
        End If
        r.Dic訪問介護内容_対象年月別(i月初) = v
    End Sub

    ''' <summary>The month Add filed for the client; Nothing when it had no visiting-care actuals.</summary>
    Public Function Find(ByVal cr As cCashRiyosya, ByVal i請求年月日 As Date) As c訪問介護内容
        Dim r As c訪問介護初回加算 = Nothing
        Dim v As c訪問介護内容 = Nothing
        If Dic訪問介護初回加算_利用者別.TryGetValue(cr.PK_Key, r) AndAlso
           r.Dic訪問介護内容_対象年月別.TryGetValue(fc.d日付関係.月初(i請求年月日), v) Then
            Return v
        End If
        Return Nothing
    End Function

    ''' <summary>The clients gathered, in the order of their kana names (then their keys).</summary>
    Public Shared Function Sort利用者_対象年月データリスト() As List(Of c訪問介護初回加算)
        Return Dic訪問介護初回加算_利用者別.Values.
            OrderBy(Function(x) mCashManager.Get利用者情報(x.FK_利用者).simeiKana).
            ThenBy(Function(x) x.FK_利用者).ToList()
    End Function
End Class
