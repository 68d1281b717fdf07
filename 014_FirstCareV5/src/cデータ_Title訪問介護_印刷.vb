''' <summary>
''' Holds print data for the home-care documents: a title block shared by the sheets, plus field
''' sets for the instruction, plan and evaluation sheets. The title constructor looks up the user in
''' the cache manager and masks the name according to the print-suppression option. It then appends
''' an honorific. Dates equal to Date.MinValue become empty strings, and other dates become
''' Japanese-era text. The plan class's Set週間予定 builds a weekly schedule sorted by priority from
''' サービス区分List, so that list must be assigned before the method is called.
''' </summary>
Public Class cデータ_Title訪問介護_印刷
    Public タイトル As String
    Public タイトル利用者 As String
    Public 作成No As String
    Public 作成年月日 As String
    Public 作成者 As String
    Public 枠外作成年月日 As String
    Public ヘルパー1 As String
    Public ヘルパー2 As String
    Public 暫定版として作成 As Boolean
    Public 帳票対象 As Integer
    Public Sub New(ByVal iタイトル As String, ByVal iFK_利用者 As String, _
                    ByVal i作成No As String, ByVal i作成年月日 As Date, ByVal i作成者 As String, ByVal i帳票対象 As Integer, _
                    Optional ByVal i枠外作成年月日 As Date = Nothing, Optional ByVal iヘルパー As String = "", Optional ByVal iIs暫定版 As Boolean = False)
        Dim c利用者 As cCashRiyosya = mCashManager.Get利用者情報(iFK_利用者)
        タイトル = iタイトル
        タイトル利用者 = m印刷処理.append敬称_様など(m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, c利用者.simei, 0), "様", True)
        作成No = "No." & i作成No
        作成年月日 = If(i作成年月日 = Date.MinValue, String.Empty, FCLib.fc.d日付関係.和暦YMD(i作成年月日, False))
        作成者 = i作成者
        帳票対象 = i帳票対象
        枠外作成年月日 = If(i枠外作成年月日 = Date.MinValue, String.Empty, FCLib.fc.d日付関係.和暦YMD(i枠外作成年月日, False))
        ' The helper text carries up to two names separated by CRLF; for example "A CRLF B CRLF C"
        ' gives ヘルパー1 = A and ヘルパー2 = B, and any further lines are dropped.
        If iヘルパー = "" Then
            ヘルパー1 = String.Empty
            ヘルパー2 = String.Empty
        Else
            Dim aStr() As String = Split(iヘルパー, vbCrLf)
            ヘルパー1 = aStr(0)
            If aStr.Length > 1 Then
                ヘルパー2 = aStr(1)
            Else
                ヘルパー2 = String.Empty
            End If
        End If
        暫定版として作成 = iIs暫定版
    End Sub
End Class
Public Class cデータ_訪問介護指示書_印刷
    Public 短期目標 As String
    Public ご本人及びご家族の希望 As String
    Public 訪問に関する留意事項 As String
    Public 補足事項 As String
    Public 褥瘡 As String
    Public サービス区分List As List(Of cデータ_訪問介護計画書_援助内容01_サービス区分)
    Public 手順 As String                           '訪問介護員が留意し、介助等を行う際に with サービス提供時間出力
    Public 特記事項 As String
    Public is特記事項欄出力 As Boolean                 '特記事項がないなら印刷しない
    Public 管理者 As String                          '印刷対象年月日の最新レコード
    Public サービス提供責任者 As String                   '印刷対象年月日の最新レコード
End Class

Public Class cデータ_訪問介護計画書_印刷

    Public 日常生活全般の状況 As String
    Public 助言 As String
    Public is状況欄出力 As Boolean

    Public is助言欄出力 As Boolean
    Public 長期目標List As List(Of cデータ_訪問介護計画書_援助目標01_長期目標)
    Public ご本人及びご家族の希望 As String
    Public ご本人及びご家族様へのお願い As String

    Public サービス区分List As List(Of cデータ_訪問介護計画書_援助内容01_サービス区分)
    Public 週間予定List As New List(Of cデータ_週間予定表)
    Public 特記事項 As String
    Public is特記事項欄出力 As Boolean
    Public Sub Set週間予定()
        If サービス区分List Is Nothing Then Exit Sub
        Dim aIs派遣曜日指定なし As Boolean = False
        Dim aIs派遣曜日あり As Boolean = False
        ' Rows are pre-sorted by their time string, and the later OrderBy is stable, so rows with
        ' equal priority stay in time order.
        Dim aList As List(Of cデータ_訪問介護計画書_援助内容01_サービス区分) = (From a In サービス区分List Order By a.サービス提供時間).ToList
        For Each a In aList
            Dim b As New cデータ_週間予定表
            b.提供時間 = a.サービス提供時間
            b.所要時間 = Getサービス提供時間(a.サービス提供時間)
            ' Passing the 不特定 flag keeps those service names unwrapped.
            b.サービス名称 = Getサービス名称(a.サービス名称, a.派遣曜日.Contains("不特定"))
            ' Each day flag is a substring test on 派遣曜日, so a value such as "月水金" sets three
            ' flags.
            b.日 = a.派遣曜日.Contains("日")
            b.月 = a.派遣曜日.Contains("月")
            b.火 = a.派遣曜日.Contains("火")
            b.水 = a.派遣曜日.Contains("水")
            b.木 = a.派遣曜日.Contains("木")
            b.金 = a.派遣曜日.Contains("金")
            b.土 = a.派遣曜日.Contains("土")
            b.不特定 = a.派遣曜日.Contains("不特定")

            ' Rows with fixed weekdays get priority 1 when there is no time, 2 for "随時" and 3 when
            ' timed. 不特定 rows get 4 when timed, 5 for "随時" and 6 when there is no time. Rows with
            ' an empty 派遣曜日 are left out and only flagged.
            If a.派遣曜日 <> "" Then
                If Not b.不特定 Then
                    Select Case b.提供時間
                        Case "" : b.出力優先度 = 1
                        Case "随時" : b.出力優先度 = 2
                        Case Else : b.出力優先度 = 3
                    End Select
                    aIs派遣曜日あり = True
                Else
                    Select Case b.提供時間
                        Case "" : b.出力優先度 = 6
                        Case "随時" : b.出力優先度 = 5
                        Case Else : b.出力優先度 = 4
                    End Select
                End If
                週間予定List.Add(b)
            Else
                aIs派遣曜日指定なし = True
            End If
        Next

        ' When no fixed-weekday row exists, an empty row with priority 0 is added, so it sorts
        ' ahead of every other row.
        If Not aIs派遣曜日あり Then
            Dim a As New cデータ_週間予定表
            a.出力優先度 = 0
            週間予定List.Add(a)
        End If

        If 週間予定List.Count > 1 Then
            週間予定List = (From a In 週間予定List Order By a.出力優先度).ToList
        End If

        ' The warning appears once after the loop, however many rows were left out.
        If aIs派遣曜日指定なし Then MsgBox("派遣曜日の指定のないサービスは出力できません。")
    End Sub
    ''' <summary>
    ''' Expects "HH:MM～HH:MM" and returns the length in minutes. For example, "09:30～10:15" gives
    ''' (10−9)×60 + (15−30) = 45, so the result is "45分". An empty time or one containing "随時"
    ''' returns "".
    ''' </summary>
    Private Function Getサービス提供時間(ByVal iサービス提供時間 As String) As String
        Dim ret As String = ""
        If iサービス提供時間 = "" Then Return ret
        If iサービス提供時間.Contains("随時") Then Return ret
        Dim aStr() As String = Split(iサービス提供時間, "～")
        Dim aStart時 As String = Mid(aStr(0), 1, 2)
        Dim aStart分 As String = Mid(aStr(0), 4, 2)
        Dim aEnd時 As String = Mid(aStr(1), 1, 2)
        Dim aEnd分 As String = Mid(aStr(1), 4, 2)
        Dim 差分時 As Integer = CInt(aEnd時) - CInt(aStart時)
        Dim 差分分 As Integer = CInt(aEnd分) - CInt(aStart分)
        Dim d As Integer = 差分時 * 60 + 差分分

        ret = CStr(d) & "分"
        Return ret
    End Function

    ''' <summary>
    ''' Wraps the names of non-不特定 rows onto two lines. A name of 6–10 characters breaks after the
    ''' 5th character, and one of 11 or more breaks after the 10th, so a 12-character name becomes
    ''' 10 characters, CRLF, then 2 characters. Names of 5 characters or fewer are unchanged.
    ''' </summary>
    Private Function Getサービス名称(ByVal iサービス名称 As String, ByVal iIs不特定 As Boolean) As String
        Dim ret As String = iサービス名称
        If iIs不特定 Then Return ret
        If iサービス名称 = "" Then Return ret
        If ret.Length > 5 AndAlso ret.Length < 11 Then
            ret = (Mid(ret, 1, 5)) & vbCrLf & Mid(ret, 6)
        ElseIf ret.Length >= 11 Then
            ret = (Mid(ret, 1, 10)) & vbCrLf & Mid(ret, 11)
        End If
        Return ret
    End Function

    Public 同意欄文章 As String
    Public 同意日 As String
    Public is同意欄出力 As Boolean
    Public is同意欄印出力 As Boolean
    Public 交付欄文章 As String
    Public 交付日 As String
    Public 交付者 As String
    Public is交付欄出力 As Boolean
    Public is交付欄印出力 As Boolean

    Public 印刷時事業所住所 As String
    Public 印刷時事業所名称 As String
    Public 印刷時事業所電話FAX As String
    Public is事業所印出力 As Boolean
    Public 説明者 As String
    Public 説明日 As String
    Public サービス提供案内欄文章 As String
    ''' <summary>
    ''' One row of the weekly schedule. 出力優先度 is the sort key that Set週間予定 assigns.
    ''' </summary>
    Public Class cデータ_週間予定表
        Public 提供時間 As String
        Public 所要時間 As String
        Public サービス名称 As String
        Public 日 As Boolean
        Public 月 As Boolean
        Public 火 As Boolean
        Public 水 As Boolean
        Public 木 As Boolean
        Public 金 As Boolean
        Public 土 As Boolean
        Public 不特定 As Boolean
        Public 出力優先度 As Integer
    End Class

End Class
Public Class cデータ_訪問介護評価書_印刷
    Public 総合的な評価 As String              '利用者の状況及びサービス提供の総合的評価 with 日にち
    Public 長期目標List As List(Of cデータ_訪問介護計画書_援助目標01_長期目標)
    Public 目標評価List As List(Of cデータ_訪問介護評価書_援助目標)          '援助目標と目標評価/状態 with 日にち 自立or安全　or努力が必要
    Public サービス区分List As List(Of cデータ_訪問介護計画書_援助内容01_サービス区分)
    Public サービス評価List As List(Of cデータ_訪問介護評価書_援助内容)    '援助内容と日誌処理/SVC提供時間 with 日にち
    Public 補足事項 As String
    Public 特記事項 As String
    Public is特記事項欄出力 As Boolean
    Public 評価説明欄文章 As String
    Public 評価説明日 As String
    Public 説明者 As String
    Public 説明事業所名称 As String
    Public is事業所印出力 As Boolean
    Public 利用者確認欄文章 As String
    Public 利用者説明日 As String

End Class
