' Looks up service-code names and unit counts for care-insurance billing, and turns visit start
' and end times into minute counts and time-band labels. Master rows are fixed-position strings:
' the first four characters are the item code, characters 6–10 are the unit count and the name
' starts at character 12. Get介護保険マスタ chooses the master table by billing month, and
' GetKaigoMasterNameAndTanniSu and the code-conversion functions scan that table's rows. 総合事業
' codes do not use the master table; they come from the cached registration list, filtered by
' insurer number and start month. For the time functions, the 時間区切り settings in
' mCashManager.m初期値情報 decide per service type whether a duration that lands exactly on a boundary
' counts as "以上" or drops into "未満".
Imports FCLib

Partial Module Ver4対応_サービスコード

    Public m国保連マスタ_V4 As 国保連サービスコード
    Public g訪問介護_候補リスト As List(Of c吹き出し_月間_11_訪問介護.cサービスコード検索リスト)

#Region "サービス時間等の取得"
    ''' <summary>
    ''' 以前は 人員確保減算ではなく 減算理由の文字列を返していた
    ''' </summary>
    Public Function Get訪問介護_サービス提供責任者減算_文字列(ByVal i年月日 As DateTime) As String
        ' 西暦YM_Int turns the date into a YYYYMM integer, so any date from April 2014 on gives
        ' "初任". Get_11_新サービスコード removes "・" plus this text from a service name before it searches
        ' the master.
        If (201404 <= fc.d日付関係.西暦YM_Int(i年月日)) Then Return "初任"
        Return "２級"
    End Function

    ''' <summary>
    ''' Selects the master row array for one service type, keyed on the billing month. Examples:
    ''' 201910 or later uses the 2019年10月 table, 201810–201909 (so 201909) uses the 2018年10月 table,
    ''' and anything earlier uses the base table. aFlg is True, so each test reduces to the month
    ''' comparison alone.
    ''' </summary>
    Public Function Get介護保険マスタ(ByVal 年月YYYYMM_Int As Integer, サービス種類 As String) As String()
        Dim aFlg = True '#################################################

        If (aFlg = (年月YYYYMM_Int >= 201910)) Then
#Region "前段処理"
#End Region

            Return 国保連サービスコード.get介護保険マスタDictionary_2019年10月()(サービス種類)

#Region "後段処理"
#End Region
        ElseIf (aFlg = (年月YYYYMM_Int >= 201810)) Then
#Region "前段処理"
#End Region

            Return 国保連サービスコード.get介護保険マスタDictionary_2018年10月()(サービス種類)

#Region "後段処理"
#End Region
        Else
#Region "前段処理"
#End Region

            Return 国保連サービスコード.get介護保険マスタDictionary()(サービス種類)

#Region "後段処理"
#End Region
        End If
    End Function

    Public Function Get介護保険マスタ(ByVal 年月日 As DateTime, サービス種類 As String) As String()
        ' Reduces the date to YYYYMM, so the day and time of day never affect which table is
        ' chosen.
        Return Get介護保険マスタ(fc.d日付関係.西暦YM_Int(年月日), サービス種類)
    End Function

    Private Function Get総合事業単位数マスタ(ByVal 年月YYYYMM_Int As Integer,
                                            サービス種類 As String,
                                            証記載保険者番号 As String) As cデータ_登録情報_総合事業サービスコード() 'extend

        ' Every cached entry whose start month is on or before the target month is kept. When a
        ' code has several revisions, all of them come back, not only the latest one.
        Dim aListQuery = cデータ_登録情報_総合事業サービスコード.事業サービスコードListキャッシュ _
            .Where(Function(mm) fc.ToInt(mm.適用開始年月) <= 年月YYYYMM_Int _
                   AndAlso mm.サービス種類コード = サービス種類 _
                   AndAlso mm.証記載保険者番号 = 証記載保険者番号)

        Return aListQuery.ToArray

    End Function

    ''' <summary>
    ''' 利用時間の差分を返す
    ''' </summary>
    Public Function Get時間分数_未満か以上(iサービス種類 As Integer,
                                      ByVal i開始時間 As DateTime,
                                      ByVal i終了時間 As DateTime) As Integer

        ' Pads the type to two digits, for example 3 becomes "03", so that it matches the string
        ' keys used by Isサービス提供時間_以上.
        Return Get時間分数_未満か以上(Format(iサービス種類, "00"), i開始時間, i終了時間)
    End Function

    Public Function Get時間分数_未満か以上(iサービス種類 As String,
                                      ByVal i開始時間 As DateTime,
                                      ByVal i終了時間 As DateTime) As Integer
        ' A reversed range gives 0. Equal times also end as 0, because DateDiff returns 0 and the
        ' adjustment below is skipped.
        If i開始時間 > i終了時間 Then Return 0
        Dim a分数 As Long = DateDiff(DateInterval.Minute, i開始時間, i終了時間) '時間4つのパラメータの時間比較にはDateDiffメソッドを使わないとダメ！
        ' In "未満" mode a duration that is exactly on a boundary is pulled down by one minute.
        ' Example: 10:00–11:00 gives 60, which becomes 59, so type 13 is labelled "30分以上1時間未満". In
        ' "以上" mode it stays 60 and is labelled "1時間以上1時間30分未満".
        If 0 < a分数 Then
            If Isサービス提供時間_以上(iサービス種類) = True Then
            Else
                a分数 -= 1 '-> 59分とか
            End If
        End If
        Return CInt(a分数)
    End Function

    Public Function Isサービス提供時間_以上(iサービス種類 As Integer) As Boolean 'extend
        ' ToString does not pad, so 3 becomes "3" and matches no case. The letter types (A1 and so
        ' on) can only be reached through the String overload.
        Return Isサービス提供時間_以上(iサービス種類.ToString)
    End Function
    Public Function Isサービス提供時間_以上(iサービス種類 As String) As Boolean 'extend

        ' Each group of service types reads its own 時間区切り setting, and only a value of 2 means
        ' "以上". Any other value, and any type not listed, returns False, which means "未満".
        Select Case iサービス種類
            Case "11", "61", "A1", "A2", "A3", "A4"
                If 2 = fc.ToInt(mCashManager.m初期値情報.時間区切り_11_未満_以上, False) Then Return True

            Case "13", "63"
                If 2 = fc.ToInt(mCashManager.m初期値情報.時間区切り_13_未満_以上, False) Then Return True

            Case "15", "65", "A5", "A6", "A7", "A8"

                If 2 = fc.ToInt(mCashManager.m初期値情報.時間区切り_15_未満_以上, False) Then Return True

            Case "16", "66"
                If 2 = fc.ToInt(mCashManager.m初期値情報.時間区切り_16_未満_以上, False) Then Return True

            Case "72", "74"

                If 2 = fc.ToInt(mCashManager.m初期値情報.時間区切り_72_未満_以上, False) Then Return True

            Case "78"

                If 2 = fc.ToInt(mCashManager.m初期値情報.時間区切り_78_未満_以上, False) Then Return True

        End Select

        Return False
    End Function

    Public Function Getサービス種類別_時間範囲(iサービス種類 As Integer, ByVal i開始時間 As DateTime, ByVal i終了時間 As DateTime,
                                          Optional ByVal iPrefix As String = "(",
                                          Optional ByVal iSuffix As String = ")",
                                          Optional ByVal is通所介護_療養施設 As Boolean = False
                                          ) As String
        Dim aRet As String = ""
        ' A null start or end date gives an empty string and no minute calculation is done. A
        ' start that is not before the end does the same.
        If (mAdo.isNullDate(i開始時間)) OrElse (mAdo.isNullDate(i終了時間)) Then Return aRet
        If i開始時間 >= i終了時間 Then Return aRet '計算できない => ""返し
        ' The minute count has already been reduced by one in "未満" mode, so every band below is
        ' checked against that adjusted value.
        Dim a分数 As Integer = Get時間分数_未満か以上(iサービス種類, i開始時間, i終了時間)
        Select Case iサービス種類
            Case 13, 63
                ' Types 13 and 63 have no upper limit. Any count of 60 or more, including two
                ' hours, gets "1時間以上1時間30分未満".
                If a分数 < 20 Then
                    aRet = iPrefix & "20分未満" & iSuffix
                ElseIf a分数 < 30 Then
                    aRet = iPrefix & "30分未満" & iSuffix
                ElseIf (30 <= a分数) AndAlso (a分数 < 60) Then
                    aRet = iPrefix & "30分以上1時間未満" & iSuffix
                ElseIf (60 <= a分数) Then
                    aRet = iPrefix & "1時間以上1時間30分未満" & iSuffix
                End If

            Case 15
                ' With the flag set, only 3 hours or more gets a band. A shorter duration, such as
                ' 150 minutes, leaves aRet empty and drops to the fallback at the end.
                If is通所介護_療養施設 Then
                    If (180 <= a分数) AndAlso (a分数 < 360) Then
                        aRet = iPrefix & "3時間以上6時間未満" & iSuffix
                    ElseIf (360 <= a分数) Then
                        aRet = iPrefix & "6時間以上8時間未満" & iSuffix
                    End If
                Else
                    If (120 <= a分数) AndAlso (a分数 < 180) Then
                        aRet = iPrefix & "2時間以上3時間未満" & iSuffix
                    ElseIf (180 <= a分数) AndAlso (a分数 < 300) Then
                        aRet = iPrefix & "3時間以上5時間未満" & iSuffix
                    ElseIf (300 <= a分数) AndAlso (a分数 < 420) Then
                        aRet = iPrefix & "5時間以上7時間未満" & iSuffix
                    ElseIf (420 <= a分数) AndAlso (a分数 < 540) Then
                        aRet = iPrefix & "7時間以上9時間未満" & iSuffix
                    ElseIf (540 <= a分数) AndAlso (a分数 < 600) Then
                        aRet = iPrefix & "9時間以上10時間未満" & iSuffix
                    ElseIf (600 <= a分数) AndAlso (a分数 < 660) Then
                        aRet = iPrefix & "10時間以上11時間未満" & iSuffix
                    ElseIf (660 <= a分数) AndAlso (a分数 < 720) Then
                        aRet = iPrefix & "11時間以上12時間未満" & iSuffix
                    ElseIf (720 <= a分数) AndAlso (a分数 < 780) Then
                        aRet = iPrefix & "12時間以上13時間未満" & iSuffix
                    ElseIf (780 <= a分数) Then
                        aRet = iPrefix & "13時間以上14時間未満" & iSuffix
                    End If
                End If

            Case 16
                ' Type 16 bands start at one hour, so a duration under 60 minutes gets no band
                ' here.
                If (60 <= a分数) AndAlso (a分数 < 120) Then
                    aRet = iPrefix & "1時間以上2時間未満" & iSuffix
                ElseIf (120 <= a分数) AndAlso (a分数 < 180) Then
                    aRet = iPrefix & "2時間以上3時間未満" & iSuffix
                ElseIf (180 <= a分数) AndAlso (a分数 < 240) Then
                    aRet = iPrefix & "3時間以上4時間未満" & iSuffix
                ElseIf (240 <= a分数) AndAlso (a分数 < 360) Then
                    aRet = iPrefix & "4時間以上6時間未満" & iSuffix
                ElseIf (360 <= a分数) AndAlso (a分数 < 480) Then
                    aRet = iPrefix & "6時間以上8時間未満" & iSuffix

                ElseIf (480 <= a分数) AndAlso (a分数 < 540) Then
                    aRet = iPrefix & "8時間以上9時間未満" & iSuffix
                ElseIf (540 <= a分数) AndAlso (a分数 < 600) Then
                    aRet = iPrefix & "9時間以上10時間未満" & iSuffix
                ElseIf (600 <= a分数) AndAlso (a分数 < 660) Then
                    aRet = iPrefix & "10時間以上11時間未満" & iSuffix
                ElseIf (660 <= a分数) AndAlso (a分数 < 720) Then
                    aRet = iPrefix & "11時間以上12時間未満" & iSuffix
                ElseIf (720 <= a分数) AndAlso (a分数 < 780) Then
                    aRet = iPrefix & "12時間以上13時間未満" & iSuffix
                ElseIf (780 <= a分数) Then
                    aRet = iPrefix & "13時間以上14時間未満" & iSuffix
                End If

            Case 72, 74

                If (120 <= a分数) AndAlso (a分数 < 180) Then
                    aRet = iPrefix & "2時間以上3時間未満" & iSuffix
                ElseIf (180 <= a分数) AndAlso (a分数 < 300) Then
                    aRet = iPrefix & "3時間以上5時間未満" & iSuffix
                ElseIf (300 <= a分数) AndAlso (a分数 < 420) Then
                    aRet = iPrefix & "5時間以上7時間未満" & iSuffix
                ElseIf (420 <= a分数) AndAlso (a分数 < 540) Then
                    aRet = iPrefix & "7時間以上9時間未満" & iSuffix
                ElseIf (540 <= a分数) AndAlso (a分数 < 600) Then
                    aRet = iPrefix & "9時間以上10時間未満" & iSuffix
                ElseIf (600 <= a分数) AndAlso (a分数 < 660) Then
                    aRet = iPrefix & "10時間以上11時間未満" & iSuffix
                ElseIf (660 <= a分数) AndAlso (a分数 < 720) Then
                    aRet = iPrefix & "11時間以上12時間未満" & iSuffix
                ElseIf (720 <= a分数) AndAlso (a分数 < 780) Then
                    aRet = iPrefix & "12時間以上13時間未満" & iSuffix
                ElseIf (780 <= a分数) Then
                    aRet = iPrefix & "13時間以上14時間未満" & iSuffix
                End If

            Case 78
                If (120 <= a分数) AndAlso (a分数 < 180) Then
                    aRet = iPrefix & "2時間以上3時間未満" & iSuffix
                ElseIf (180 <= a分数) AndAlso (a分数 < 300) Then
                    aRet = iPrefix & "3時間以上5時間未満" & iSuffix
                ElseIf (300 <= a分数) AndAlso (a分数 < 420) Then
                    aRet = iPrefix & "5時間以上7時間未満" & iSuffix
                ElseIf (420 <= a分数) AndAlso (a分数 < 540) Then
                    aRet = iPrefix & "7時間以上9時間未満" & iSuffix
                ElseIf (540 <= a分数) AndAlso (a分数 < 600) Then
                    aRet = iPrefix & "9時間以上10時間未満" & iSuffix
                ElseIf (600 <= a分数) AndAlso (a分数 < 660) Then
                    aRet = iPrefix & "10時間以上11時間未満" & iSuffix
                ElseIf (660 <= a分数) AndAlso (a分数 < 720) Then
                    aRet = iPrefix & "11時間以上12時間未満" & iSuffix
                ElseIf (720 <= a分数) AndAlso (a分数 < 780) Then
                    aRet = iPrefix & "12時間以上13時間未満" & iSuffix
                ElseIf (780 <= a分数) Then
                    aRet = iPrefix & "13時間以上14時間未満" & iSuffix
                End If

        End Select

        ' When no band matches, for example type 15 at 90 minutes or any type without a case
        ' above, the result is the bare mode word with no prefix or suffix.
        If "" = aRet Then
            aRet = CStr(IIf(Isサービス提供時間_以上(iサービス種類), "以上", "未満"))
        End If
        Return aRet
    End Function


    Public Function Getサービス名称_情報取得(iサービス種類 As Integer,
                                  ByVal iサービス名称 As String,
                                  Optional 情報取得_内容 As en.サービス名称_情報取得 = en.サービス名称_情報取得.ツールチップ用の情報
                                  ) As List(Of String) 'EXTEND
        ' Pads the type to two digits and delegates to the String overload.
        Return Getサービス名称_情報取得(Format(iサービス種類, "00"), iサービス名称, 情報取得_内容)
    End Function
    Public Function Getサービス名称_情報取得(iサービス種類 As String,
                              ByVal iサービス名称 As String,
                              Optional 情報取得_内容 As en.サービス名称_情報取得 = en.サービス名称_情報取得.ツールチップ用の情報
                              ) As List(Of String) 'EXTEND
        ' Returns a new empty list whatever the arguments are.
        Dim aRet As New List(Of String)
        Return aRet
    End Function
#End Region '###############################################################################

    ''' <summary>
    ''' Digits must be full-width: "１" to "５" give the prefix plus the digit, and any other value,
    ''' including a half-width "1", gives "(不明)". isYobo only switches the prefix to "要支援".
    ''' </summary>
    Private Function get要介護度(ByVal s As String, ByVal isYobo As Boolean) As String
        Dim a要介護 = "要介護"
        If isYobo Then a要介護 = "要支援"
        If isYobo AndAlso ("１" = s OrElse "２" = s) Then
            Return a要介護 & s
        End If
        Select Case s
            Case "１", "２", "３", "４", "５"
                Return a要介護 & s
        End Select
        Return "(不明)"
    End Function

    Private Function get減算区分(ByVal is人欠 As Boolean,
                            ByVal is定超 As Boolean,
                            Optional ByVal is欠1 As Boolean = False,
                            Optional ByVal is欠3 As Boolean = False,
                            Optional ByVal is欠4 As Boolean = False,
                            Optional ByVal is欠5 As Boolean = False
                            ) As String '※注意：人員減算の場合は要介護度ではなく減算区分"
        ' The flags are tested in a fixed order and the first one that is True decides the text.
        ' Example: with is定超 and is欠3 both set, the result is "定員超過あり". is人欠 and is欠1 give the
        ' same text.
        Dim asfx As String = "あり"
        If is人欠 Then Return "職員欠員" & asfx
        If is定超 Then Return "定員超過" & asfx
        If is欠1 Then Return "職員欠員" & asfx
        If is欠3 Then Return "正看比率２０％未満の減算" & asfx
        If is欠4 Then Return "届出ありの医師数が６０％未満の減算" & asfx
        If is欠5 Then Return "届出なしの医師数が６０％未満の減算" & asfx

        Return "減算なし"
    End Function

    Public Sub GetKaigoMasterNameAndTanniSu(iDate As Date,
                                        iCode6Keta As String,
                                        ByRef oMeisyo As String,
                                        ByRef oTanniSu As Integer,
                                        Optional ByRef o適用開始年月 As Date = Nothing, '空で返す（見つからない場合）
                                        Optional ByVal 証記載保険者番号 As String = "")

        ' The outputs are reset before the lookup, so a caller sees "" and 0 when no code matches.
        oMeisyo = ""
        oTanniSu = 0

        ' The six-character code splits into a two-character type and a four-character item;
        ' "AF1234" becomes "AF" and "1234".
        Dim iサービス種類 = Mid(iCode6Keta, 1, 2)

        Dim iサービスコード_4桁 = Mid(iCode6Keta, 3)

        If fc._IsDebug() Then
            ' Only in a debug build: a type that converts to 3 brings up a message and is searched
            ' as "13".
            If fc.ToInt(iサービス種類, False) = 3 Then
                MsgBox("サービス種類「３」で検索されようとした！")
                iサービス種類 = "13"
            End If
        End If

        ' 総合事業 types bypass the national master and are looked up in the cached registration list.
        ' That lookup also needs the insurer number to match, so a caller that passes none
        ' searches with "".
        If (c請求_基本.is総合事業_独自定率サービス(iサービス種類)) OrElse (c請求_基本.is総合事業_独自定額サービス(iサービス種類)) OrElse (c請求_基本.is総合事業_独自A2A6サービス(iサービス種類)) Then

            Dim t取得値 As List(Of cデータ_登録情報_総合事業サービスコード)
            t取得値 = cデータ_登録情報_総合事業サービスコード.事業サービスコードListキャッシュ _
                .Where(Function(mm) fc.ToInt(mm.適用開始年月) <= fc.d日付関係.西暦YM_Int(iDate) _
                       AndAlso mm.サービス種類コード = iサービス種類 _
                       AndAlso mm.サービス項目コード = iサービスコード_4桁 _
                       AndAlso mm.証記載保険者番号 = 証記載保険者番号) _
                .ToList
            ' When no row matches, the names and units stay empty and o適用開始年月 keeps whatever value
            ' the caller passed in.
            If t取得値 Is Nothing OrElse t取得値.Count = 0 Then Exit Sub

            ' The first match in cache order is used. If several revisions are valid for the
            ' month, which one is chosen depends on the order of the cache.
            oMeisyo = Trim(t取得値(0).サービス名称)
            oTanniSu = t取得値(0).単位数

            ' Turns the YYYYMM text into the first day of that month: "201904" becomes
            ' "2019/04/01" before it is parsed.
            Dim astrDate = Mid(t取得値(0).適用開始年月, 1, 4) & "/" & Mid(t取得値(0).適用開始年月, 5) & "/01"
            o適用開始年月 = DateJp.Parse(astrDate)
        Else
            'こちら通常系

            Dim aKaigoHoken() As String
            aKaigoHoken = Get介護保険マスタ(iDate, iサービス種類)
            '共通処理４
            If mAdo_Welnolio.Is医療訪問看護_サービスコード(iサービス種類, iサービスコード_4桁) Then
                iサービス種類 = Format(3, "00")
                aKaigoHoken = 国保連サービスコード.get医療訪問看護サービスコードリスト(iDate)
            End If

            If aKaigoHoken Is Nothing Then Exit Sub

            Dim xVal As String
            ' Stops at the first row whose leading four characters equal the item code. Example:
            ' if characters 6–10 of that row read "00250", the units are 250.
            For Each xVal In aKaigoHoken
                If iサービスコード_4桁 = Mid(xVal, 1, 4) Then
                    oMeisyo = Mid(xVal, 12)
                    oTanniSu = fc.ToInt(Mid(xVal, 6, 5), True)
                    Exit Sub
                End If
            Next

        End If

    End Sub

#Region "総合事業"

    Public Function get総合事業サービス_独自サービスコード(iHokensyaCode As String,
                                      iDate As Date,
                                      iSyurui As String,
                                      iCode4Keta As String) As cデータ_登録情報_総合事業サービスコード

        ' Keeps only the first two characters of the type, so a longer type string still matches
        ' the two-character key in the cache.
        iSyurui = Mid(iSyurui, 1, 2)
        Return cデータ_登録情報_総合事業サービスコード.事業サービスコードListキャッシュ _
            .Where(Function(mm) fc.ToInt(mm.適用開始年月) <= fc.d日付関係.西暦YM_Int(iDate) _
                   AndAlso mm.サービス種類コード = iSyurui _
                   AndAlso mm.サービス項目コード = iCode4Keta _
                   AndAlso mm.証記載保険者番号 = iHokensyaCode) _
            .FirstOrDefault

    End Function

    Public Function GetAFTanniSu(iHokensyaCode As String, ByVal iDate As Date, ByVal iCode4Keta As String) As Integer '単位
        ' The 総合事業 registration for this insurer is tried first. Its unit count is returned
        ' without going through the master scan.
        Dim aRec = get総合事業サービス_独自サービスコード(iHokensyaCode, iDate, "AF", iCode4Keta)

        If (aRec IsNot Nothing) Then
            Return aRec.単位数

        End If

        Dim aMeisyo As String = ""
        Dim aTanni As Integer
        ' The fallback passes no insurer number, and it returns 0 when neither source has the
        ' code.
        GetKaigoMasterNameAndTanniSu(iDate, "AF" & iCode4Keta, aMeisyo, aTanni)
        Return aTanni

    End Function

#End Region

    Public Sub GetKaigoMasterNameAndTanniSu_日割対応(適用日 As Date,
                                            ByVal code6keta As String,
                                            iHiwariNissu As Integer,
                                            ByRef oMeisyo As String,
                                            ByRef oTanniSu As Integer)

        oMeisyo = ""
        oTanniSu = 0
        Dim aCode As String
        Dim strCode As String
        Dim aKaigoHoken() As String = Nothing

        strCode = Mid(code6keta, 1, 2)
        aCode = Mid(code6keta, 3)

        ' Only these service types have daily-rate handling. Any other type returns "" and 0.
        Select Case strCode
            Case "61", "65", "66", "71", "73", "75"
                aKaigoHoken = Get介護保険マスタ(適用日, strCode)
            Case Else
                Exit Sub
        End Select

        Dim xVal As String
        For Each xVal In aKaigoHoken
            If aCode = Mid(xVal, 1, 4) Then

                ' When a day count is given, the row's unit count is treated as a daily rate.
                ' Example: 30 units × 10 days gives 300. The assertion reports a row whose name
                ' does not contain "日割".
                If Not mAdo.isNullInt(iHiwariNissu) Then
                    If 0 = InStr(xVal, "日割") Then
                        fc._Assert((0 <> InStr(xVal, "日割")), "日割日数が指定されましたがサービスコードが日割ではありません - " & code6keta & " " & Mid(xVal, 12))
                    End If
                    oTanniSu = fc.ToInt(Mid(xVal, 6, 5), False) * iHiwariNissu
                Else
                    oTanniSu = fc.ToInt(Mid(xVal, 6, 5), False)
                End If

                ' Only the first matching row is used. If no row matches, the outputs stay at ""
                ' and 0.
                oMeisyo = Mid(xVal, 12)
                Exit For
            End If
        Next
    End Sub

    Public Sub GetKaigoMasterNameAndTanniSu_73(i適用日 As Date,
                                          iCode6keta As String,
                                          ByRef oMeisyo As String,
                                          ByRef oTanniSu As Integer,
                                          jjV2_詳細_小規模多機能_市町村加算 As String
                                            )

        Dim aTmp As Integer = 0
        ' Uses the plain lookup with no insurer number, so the name and units are those of
        ' GetKaigoMasterNameAndTanniSu for this date.
        GetKaigoMasterNameAndTanniSu(i適用日, iCode6keta, oMeisyo, oTanniSu)

        If "" <> oMeisyo AndAlso 0 = InStr(oMeisyo, "加算") Then
            '加算の項目ではない(6000番台)
        End If

    End Sub

    ''' <summary>
    ''' Converts an old home-care item code to the current one. It rebuilds the old code's name in
    ''' the current style, then looks for a type-11 row with exactly that name. If nothing matches,
    ''' the old code comes back unchanged.
    ''' </summary>
    Public Function Get_11_新サービスコード(ByVal i対象年月日 As DateTime, ByVal i旧コード As String, i特定事業所加算 As String) As String
        Dim aName As String = ""
        Dim aTanni As Integer = 0
        GetKaigoMasterNameAndTanniSu(i対象年月日, "11" & i旧コード, aName, aTanni)

        ' Removes the "・Ⅰ" to "・Ⅳ" level markers so that the level can be added back from i特定事業所加算
        ' below.
        aName = Replace(Replace(Replace(Replace(aName, "・Ⅰ", ""), "・Ⅱ", ""), "・Ⅲ", ""), "・Ⅳ", "")
        If ("" <> i特定事業所加算) Then

            ' Keeps only the last character of the addition value; for example "特定2" becomes "2".
            i特定事業所加算 = Mid(i特定事業所加算, Len(i特定事業所加算))
            ' Levels of 1 or less use full names: "身" becomes "身体介護" and "生" becomes "生活援助".
            ' Replace changes every occurrence. A name that contains both is shortened back to
            ' "身体" and "生活".
            If 1 >= fc.ToInt(i特定事業所加算, False) Then
                If 0 < InStr(aName, "身") Then
                    If 0 < InStr(aName, "体") Then
                        If 0 < InStr(aName, "介護") Then
                            'OK
                        Else
                            aName = Replace(aName, "身体", "身体介護")
                        End If
                    Else
                        aName = Replace(aName, "身", "身体介護")
                    End If
                End If

                If 0 < InStr(aName, "生") Then
                    If 0 < InStr(aName, "活") Then
                        If 0 < InStr(aName, "援助") Then
                            'OK
                        Else
                            aName = Replace(aName, "生活", "生活援助")
                        End If
                    Else
                        aName = Replace(aName, "生", "生活援助")
                    End If
                End If

                If 0 < InStr(aName, "身体") AndAlso 0 < InStr(aName, "生活") Then
                    'もう一度
                    aName = Replace(Replace(aName, "身体介護", "身体"), "生活援助", "生活")
                End If

            Else
                ' At level 2 the 初任 or ２級 marker that fits the date is removed. At level 2 or
                ' above, "・" and the level digit are then appended, so "身体1" becomes "身体1・3".
                If 2 = fc.ToInt(i特定事業所加算, False) Then
                    aName = Replace(aName, "・" & Get訪問介護_サービス提供責任者減算_文字列(i対象年月日), "")
                End If
                aName &= "・" & i特定事業所加算
            End If
        End If

        Dim xVal As String
        Dim aKaigoHoken() As String
        aKaigoHoken = Get介護保険マスタ(i対象年月日, "11")

        ' Only a name that matches exactly from character 12 is accepted. The first four
        ' characters of that row are the new code.
        For Each xVal In aKaigoHoken
            If aName = Mid(xVal, 12) Then
                Return Mid(xVal, 1, 4)
            End If
        Next

        Return i旧コード
    End Function

End Module
