' Builds and prices rows for a billing entry. A price lookup takes the newest matching record from
' the cached comprehensive-program price list and uses it to set the area category and unit price.
' A check method sets an error message when no individual price is configured. Two constructors
' build option rows that copy office, satellite, price and prorating data from a parent entry, and
' the shorter one forwards to the longer. The Adj公費リスト overloads return the public-funding list.
Imports FCLib
Imports System.Linq
Imports System.Collections.Generic

Partial Public Class c請求_基本

    ''' <summary>
    ''' Uses the first two characters of this instance's サービス種類. 地域区分 is set as soon as a record
    ''' matches, so it stays changed even when the function then returns False; True always means
    ''' 単位数単価 was also set.
    ''' </summary>
    Private Function Set地域区分And単価From保険者(ByVal i基準年月 As Date, ByVal i保険者番号 As String) As Boolean
        Dim s As cデータ_登録情報_総合事業単価_Selector = New cデータ_登録情報_総合事業単価_Selector With {.基準年月 = i基準年月, .対象保険者番号 = i保険者番号}
        Dim b = (From d In cデータ_登録情報_総合事業単価.総合事業単価Listキャッシュ Where d.is対象(s) Order By d.適用開始年月 Descending)
        ' The query is deferred and is never Nothing. Count and every b(0) run it again over the
        ' cache, and b(0) is the entry with the latest 適用開始年月.
        If b Is Nothing OrElse b.Count = 0 Then Return False

        地域区分 = b(0).地域区分

        ' For these types the price comes from Get単位数単価 whatever per-type setting the record
        ' holds.
        Dim list1 As List(Of String) = New String() {"79", "78", "77", "76", "75", "74", "73", "72", "71", "69", "68", "A1", "A5"}.ToList()
        If list1.Contains(Mid(サービス種類, 1, 2)) Then
            単位数単価 = Get単位数単価(サービス種類, 地域区分)
            Return True
        Else
            ' And binds tighter than OrElse, so each line pairs one type with its own setting. A
            ' setting of 1 means the price is derived from the area category; for example "A6..."
            ' with an A6 setting of "1" goes to Get単位数単価.
            If Mid(サービス種類, 1, 2) = "A2" AndAlso fc.ToInt(b(0).A2_訪問型サービス独自_単価, False) = 1 OrElse
               Mid(サービス種類, 1, 2) = "A3" AndAlso fc.ToInt(b(0).A3_訪問型サービス独自定率_単価, False) = 1 OrElse
               Mid(サービス種類, 1, 2) = "A4" AndAlso fc.ToInt(b(0).A4_訪問型サービス独自定額_単価, False) = 1 OrElse
               Mid(サービス種類, 1, 2) = "A6" AndAlso fc.ToInt(b(0).A6_通所型サービス独自_単価, False) = 1 OrElse
               Mid(サービス種類, 1, 2) = "A7" AndAlso fc.ToInt(b(0).A7_通所型サービス独自定率_単価, False) = 1 OrElse
               Mid(サービス種類, 1, 2) = "A8" AndAlso fc.ToInt(b(0).A8_通所型サービス独自定額_単価, False) = 1 OrElse
               Mid(サービス種類, 1, 2) = "AF" AndAlso fc.ToInt(b(0).AF_介護予防ケアマネジメント_単価, False) = 1 Then
                単位数単価 = Get単位数単価(サービス種類, 地域区分)
                Return True
            End If
            ' A setting of 2 gives a fixed unit price of 1000. Any other setting, or a prefix not
            ' listed here such as "A9", falls through to False.
            If Mid(サービス種類, 1, 2) = "A2" AndAlso fc.ToInt(b(0).A2_訪問型サービス独自_単価, False) = 2 OrElse
               Mid(サービス種類, 1, 2) = "A3" AndAlso fc.ToInt(b(0).A3_訪問型サービス独自定率_単価, False) = 2 OrElse
               Mid(サービス種類, 1, 2) = "A4" AndAlso fc.ToInt(b(0).A4_訪問型サービス独自定額_単価, False) = 2 OrElse
               Mid(サービス種類, 1, 2) = "A6" AndAlso fc.ToInt(b(0).A6_通所型サービス独自_単価, False) = 2 OrElse
               Mid(サービス種類, 1, 2) = "A7" AndAlso fc.ToInt(b(0).A7_通所型サービス独自定率_単価, False) = 2 OrElse
               Mid(サービス種類, 1, 2) = "A8" AndAlso fc.ToInt(b(0).A8_通所型サービス独自定額_単価, False) = 2 OrElse
               Mid(サービス種類, 1, 2) = "AF" AndAlso fc.ToInt(b(0).AF_介護予防ケアマネジメント_単価, False) = 2 Then
                単位数単価 = 1000
                Return True
            End If
        End If
        Return False
    End Function


    ''' <summary>
    ''' The selector filters only by 基準年月, not by insurer number. The check passes only when the
    ''' newest matching record has an individual price for サービス種類; otherwise ErrMsg names the
    ''' insurer held in _対象_総合事業_保険者番号.
    ''' </summary>
    Protected Function Check総合事業単価AndSetエラーメッセージ(ByVal i基準年月 As Date) As Boolean
        Dim s As cデータ_登録情報_総合事業単価_Selector = New cデータ_登録情報_総合事業単価_Selector With {.基準年月 = i基準年月}

        Dim b = (From d In cデータ_登録情報_総合事業単価.総合事業単価Listキャッシュ Where d.is対象(s) Order By d.適用開始年月 Descending)
        If b IsNot Nothing AndAlso b.Count <> 0 AndAlso Not b(0).is個別単価未設定(サービス種類) Then Return True

        Dim h As cデータ_保険者 = mCashManager.Get保険者情報(_対象_総合事業_保険者番号)
        ErrMsg = String.Format("保険者 {0} {1} の単価が設定されていません。", h.保険者番号, h.保険者名)
        Return False
    End Function
    ''' <summary>
    ''' Builds an option row whose office, price and service type all come from the parent. The
    ''' asserts require the parent's service type and office keys and the aggregation key to be
    ''' non-empty.
    ''' </summary>
    Public Sub New(ByVal i親_請求_基本 As c請求_基本, ByVal iサービスコード As String, ByVal i利用提供票用集計キー As String, ByVal is30日超スケジュール As Boolean, Optional ByVal i算定単位 As en.スケジュール_算定単位 = en.スケジュール_算定単位.一回につき, Optional ByVal i送迎 As String = "", Optional ByVal i証記載保険者番号 As String = Nothing, Optional ByVal i適用開始年月 As Date = #12:00:00 AM#, Optional ByVal iIs日割適用 As Boolean = True)


        fc._Assert(i親_請求_基本.サービス種類 <> "", "請求：サービス種類(未設定)")
        fc._Assert(i親_請求_基本.FK_事業所 <> "", "請求：FK_事業所番号(未設定)")
        fc._Assert(i親_請求_基本.事業所番号 <> "", "請求：事業所番号(未設定)")
        fc._Assert(i利用提供票用集計キー <> "", "請求：利用提供票用集計キー(未設定)")

        With Me



            .Isオプション行 = True
            .Is30日超スケジュール = is30日超スケジュール
            .算定単位 = i算定単位

            ' Only the first character of i送迎 matters: "2", "3" and "4" map to transport types,
            ' and anything else, including an empty string, maps to なし.
            Dim i送迎加算 As String = Mid(i送迎, 1, 1)
            If i送迎加算 = "2" Then
                .送迎加算区分 = FCLib.en.送迎加算_タイプ.片道午後目的地
            ElseIf i送迎加算 = "3" Then
                .送迎加算区分 = FCLib.en.送迎加算_タイプ.往復通常
            ElseIf i送迎加算 = "4" Then
                .送迎加算区分 = FCLib.en.送迎加算_タイプ.往復通院_理髪
            Else
                .送迎加算区分 = FCLib.en.送迎加算_タイプ.なし
            End If


            .親データ = i親_請求_基本

            .FK_事業所 = i親_請求_基本.FK_事業所
            .事業所番号 = i親_請求_基本.事業所番号
            .事業所_割引率 = i親_請求_基本.事業所_割引率

            .提供票用_事業所名 = .親データ.提供票用_事業所名
            .サービス種類用_事業所名 = .親データ.サービス種類用_事業所名


            .単位数単価 = i親_請求_基本.単位数単価

            .FK_サテライト = i親_請求_基本.FK_サテライト
            .FK_サテライトOrg = i親_請求_基本.FK_サテライトOrg
            .サテライト用_名称 = cデータ_サテライト情報.getサテライト用名称(.FK_サテライト)

            .事業所所在地_保険者番号 = i親_請求_基本.事業所所在地_保険者番号
            .サービス種類 = i親_請求_基本.サービス種類
            .サービスコード = iサービスコード

            .利用提供票用集計キー = i利用提供票用集計キー
            Dim sc_名称 As String = ""
            Dim sc_単位数 As Integer = 0
            Dim sc_単位 As String = ""
            Dim 適用開始年月 As Date = Nothing

            ' Type "3" looks up the master with "13" prefixed to the code. The
            ' comprehensive-program independent, fixed-rate and fixed-amount types pass the
            ' insurer number and get back 適用開始年月. Every other type uses the first two characters
            ' of サービス種類 as the prefix.
            If .サービス種類 = CStr(3) Then
                Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i親_請求_基本.サービス開始_日時, 13 & .サービスコード, sc_名称, sc_単位数, , "")
            ElseIf is総合事業_独自A2A6サービス(.サービス種類) OrElse is総合事業_独自定率サービス(.サービス種類) OrElse is総合事業_独自定額サービス(.サービス種類) Then
                Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i親_請求_基本.サービス開始_日時, Mid(.サービス種類, 1, 2) & .サービスコード, sc_名称, sc_単位数, 適用開始年月, i親_請求_基本._対象_総合事業_保険者番号)
                ._対象_総合事業_適用開始年月 = 適用開始年月
                ._対象_総合事業_保険者番号 = i親_請求_基本._対象_総合事業_保険者番号
                Dim s_ As cデータ_登録情報_総合事業サービスコード = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(._対象_総合事業_保険者番号, 適用開始年月, Mid(.サービス種類, 1, 2), .サービスコード)
                ' Prorating fields are copied from the parent only when the caller allows it and
                ' the insurer's code record has 算定単位 2. The monthly list below is copied in both
                ' cases.
                If iIs日割適用 AndAlso s_ IsNot Nothing AndAlso fc.ToInt(s_.算定単位, False) = 2 Then
                    .Is日割タイプ = i親_請求_基本.Is日割タイプ
                    .日割_日数 = i親_請求_基本.日割_日数
                    .日割_サービス開始日付 = i親_請求_基本.日割_サービス開始日付
                    .日割_サービス終了日付 = i親_請求_基本.日割_サービス終了日付
                Else
                    .Is日割タイプ = False
                End If

                .日割_月間リスト = i親_請求_基本.日割_月間リスト
            Else
                Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i親_請求_基本.サービス開始_日時, Mid(.サービス種類, 1, 2) & .サービスコード, sc_名称, sc_単位数, , "")
            End If

            .サービス名称 = .Convertサービス名称(sc_名称)

            .サービス単位数 = sc_単位数


            ' ReDim with 31 gives 32 elements (0 to 31), so a day number from 1 to 31 can be used
            ' directly as an index.
            ReDim .居宅療養_サポート薬局_サービス日List(31)
        End With

    End Sub
    Public Sub New(ByVal i親_請求_基本 As c請求_基本, ByVal iサービスコード As String, ByVal i利用提供票用集計キー As String, Optional ByVal i算定単位 As en.スケジュール_算定単位 = en.スケジュール_算定単位.一回につき, Optional ByVal i証記載保険者番号 As String = Nothing, Optional ByVal i適用開始年月 As Date = #12:00:00 AM#, Optional ByVal iIs日割適用 As Boolean = True)
        Me.New(i親_請求_基本, iサービスコード, i利用提供票用集計キー, False, i算定単位, "", i証記載保険者番号, i適用開始年月, iIs日割適用)
    End Sub

    ''' <summary>
    ''' Formats the number to two digits, for example 3 becomes "03", before calling the string
    ''' overload.
    ''' </summary>
    Public Shared Function Adj公費リスト(ByVal iサービス種類 As Integer, ByRef i公費リスト As List(Of c請求_公費情報)) As List(Of c請求_公費情報)
        Return Adj公費リスト(Format(iサービス種類, "00"), i公費リスト)
    End Function

    ''' <summary>
    ''' Returns a new list holding the same entries in the same order, so adding to or removing from
    ''' the result leaves the caller's list unchanged.
    ''' </summary>
    Public Shared Function Adj公費リスト(ByVal iサービス種類 As String, ByRef i公費リスト As List(Of c請求_公費情報)) As List(Of c請求_公費情報)
        Dim 結果リスト As New List(Of c請求_公費情報)
        For Each 公費 As c請求_公費情報 In i公費リスト
            結果リスト.Add(公費)
        Next
        Return 結果リスト
    End Function
End Class
