''' <summary>
''' Builds one billing schedule row for service type 71 together with its add-on rows. The
''' constructor validates its inputs, looks up the service code and unit count, chooses the
''' calculation unit, adds date detail lines and keys, and then appends add-on rows to _オプション行リスト.
''' Getオプション行リスト exposes those rows by index. The two DB methods copy the add-on selections back
''' into weekly or monthly storage records. The shared code fields are read during construction, so
''' they must be assigned before any instance is created.
''' </summary>
Public Class c月間スケジュール71_夜間訪問介護
    Inherits c請求_基本

    ''' <summary>
    ''' Add-on codes shared by all instances. The constructor reads them when it builds option rows;
    ''' an unassigned field is Nothing.
    ''' </summary>
    Public Shared Code２４時間通報対応加算 As String
    Public Shared Codeサービス提供体制加算Ⅰロ As String
    Public Shared Codeサービス提供体制加算Ⅱロ As String
    Public Shared Codeサービス提供体制加算Ⅰイ As String
    Public Shared Codeサービス提供体制加算Ⅱイ As String

    ''' <summary>
    ''' The constructor reads only the first code of each series and reaches the later codes by
    ''' arithmetic offset from it.
    ''' </summary>
    Public Shared Code訪問Ⅰ市町村独自加算１ As String
    Public Shared Code訪問Ⅰ市町村独自加算２ As String
    Public Shared Code訪問Ⅰ市町村独自加算３ As String
    Public Shared Code訪問Ⅰ市町村独自加算４ As String
    Public Shared Code訪問Ⅰ市町村独自加算５ As String
    Public Shared Code訪問Ⅰ市町村独自加算６ As String
    Public Shared Code訪問Ⅱ市町村独自加算１ As String
    Public Shared Code訪問Ⅱ市町村独自加算２ As String
    Public Shared Code訪問Ⅱ市町村独自加算３ As String
    Public Shared Code訪問Ⅱ市町村独自加算４ As String
    Public Shared Code訪問Ⅱ市町村独自加算５ As String
    Public Shared Code訪問Ⅱ市町村独自加算６ As String

    Public Shared Code処遇改善加算Ⅰ As String
    Public Shared Code処遇改善加算Ⅱ As String
    Public Shared Code処遇改善加算Ⅲ As String
    Public Shared Code処遇改善加算Ⅳ As String
    Public Shared Code処遇改善加算Ⅴ As String

    Public Shared Code処遇改善加算Ⅰ_H2903 As String
    Public Shared Code処遇改善加算Ⅱ_H2903 As String
    Public Shared Code処遇改善加算Ⅲ_H2903 As String
    Public Shared Code処遇改善加算Ⅳ_H2903 As String

    Public Shared Code同一建物減算１ As String
    Public Shared Code同一建物減算２ As String


    Public Shared Code特定処遇改善加算Ⅰ As String
    Public Shared Code特定処遇改善加算Ⅱ As String


    Public _s訪問介護費区分 As String = ""
    Public _sサービス区分 As String = ""
    Public _s有無_２４時間通報対応加算 As String = ""
    ''' <summary>
    ''' Only a value above 1 produces a municipal add-on row; the value also selects the offset
    ''' within the code series.
    ''' </summary>
    Public _s市町村独自加算 As Integer
    Public _週間データ用_曜日 As String = ""
    ''' <summary>
    ''' Filled only by the constructor, in this order: 24-hour add-on, municipal add-on, then
    ''' service-provision add-on.
    ''' </summary>
    Public _オプション行リスト As New List(Of c請求_基本)

    Public Sub New(
         ByVal iサービス種類_番号 As Integer _
       , ByVal isErrAssertなし As Boolean _
       , ByVal i更新キー As String _
       , ByVal iCash事業所情報 As cCashJigyosyo _
       , ByVal i公費リスト As List(Of c請求_公費情報) _
       , ByVal iサービス開始_日時 As Date _
       , ByVal iサービス終了_日時 As Date _
       , ByVal i訪問介護費区分 As String _
       , ByVal iサービス区分 As String _
       , ByVal i有無_２４時間通報対応加算 As String _
       , ByVal i市町村独自加算 As Integer _
       , ByVal i有無_給付単位_日割り As Boolean _
       , ByVal i日割_開始日 As Integer _
       , ByVal i日割_終了日 As Integer _
       , ByRef i日割_月間リスト() As String _
       , ByVal iサービス提供体制強化 As String _
       , ByVal i処遇改善加算 As String _
       , ByVal i同一建物居住減算 As String _
       , ByVal iFK_利用者 As String _
       , ByVal i特定処遇改善加算 As String _
    )
        ' Office fields come from the cached office object, and the address is the concatenation
        ' of four parts with no separator.
        MyBase.New(i更新キー, iCash事業所情報.PK_サービス事業者, iCash事業所情報.事業所番号, iCash事業所情報.地域区分, iCash事業所情報.事業区分, iCash事業所情報.GetMeisyoByService, iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号), iCash事業所情報.名称, iCash事業所情報.住所_郵便番号, iCash事業所情報.住所_都道府県 & iCash事業所情報.住所_市区町村 & iCash事業所情報.住所_その他 & iCash事業所情報.住所_その他2, iCash事業所情報.TEL, iCash事業所情報.FAX, iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号), (""), iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号), False, False, iサービス提供体制強化, False, i処遇改善加算, i特定処遇改善加算, i同一建物居住減算, FCLib.en.送迎減算.不明, (""), CStr(iサービス種類_番号), iFK_利用者, iサービス開始_日時, "", Nothing, Nothing, Integer.MinValue)

        Dim iサービス種類名称 As String = c請求_基本.Getサービス種類名称(iサービス種類_番号, FCLib.en.Getサービス種類名称_オプション.番号つき)

        算定単位 = FCLib.en.スケジュール_算定単位.月1回限度
        サービス開始_日時 = iサービス開始_日時
        サービス終了_日時 = iサービス終了_日時

        Dim i_service_name As String = ""
        Dim i_service_code As String = ""
        Dim err_message As String = ""
        Dim i_tanni_su As Integer = 0
        Dim i_address_others As String = ""

        _s訪問介護費区分 = i訪問介護費区分
        _sサービス区分 = iサービス区分
        _s有無_２４時間通報対応加算 = i有無_２４時間通報対応加算
        _s市町村独自加算 = i市町村独自加算

        ' Proration applies only when the flag is set and the fee category starts with "2". A
        ' service category starting with "0" overrides this, so the flag alone decides: fee "1…",
        ' service "0…", flag True gives True.
        Is日割タイプ = (i有無_給付単位_日割り = True AndAlso Mid(i訪問介護費区分, 1, 1) = "2")
        If Mid(Me._sサービス区分, 1, 1) = "0" Then Is日割タイプ = i有無_給付単位_日割り

        If Me.Is日割タイプ = True Then
            ' Inclusive day count: start day 3 and end day 10 give 8. A start day of 0 forces 0
            ' whatever the end day is.
            Me.日割_日数 = i日割_終了日 - i日割_開始日 + 1
            If i日割_開始日 = 0 Then Me.日割_日数 = 0
            Me.日割_サービス開始日付 = i日割_開始日
            Me.日割_サービス終了日付 = i日割_終了日
        End If

        ' Array assignment copies the reference, so this object and the caller share one array.
        Me.日割_月間リスト = i日割_月間リスト

        ErrMsg = ""

        Dim isErr事業所 As Boolean = ("" = iCash事業所情報.PK_サービス事業者)
        Dim isErrサービス開始 As Boolean = FCLib.mAdo.isNullDate(iサービス開始_日時)
        ' The end must be strictly after the start, so equal times count as an error.
        Dim isErrサービス終了 As Boolean = (FCLib.mAdo.isNullDate(iサービス終了_日時)) OrElse (iサービス開始_日時 >= iサービス終了_日時)

        Dim isErrMsg_訪問介護費区分 As Boolean = Not (Mid(i訪問介護費区分, 1, 1) = "1" OrElse Mid(i訪問介護費区分, 1, 1) = "2")

        ' With isErrAssertなし set, the first failing check sets ErrMsg and leaves the constructor
        ' early, so no service code, keys or option rows are built. Otherwise every failure is
        ' recorded as an error code and construction continues.
        If (isErrAssertなし) Then
            If isErr事業所 Then
                Me.ErrMsg = "事業所を指定してください"
                Exit Sub
            ElseIf isErrMsg_訪問介護費区分 Then
                Me.ErrMsg = "訪問介護費区分を選択してください"
                Exit Sub
            Else
                ' A service category starting with "0" skips the service-selection and time checks
                ' entirely.
                If Mid(iサービス区分, 1, 1) = "0" Then
                Else
                    ' The selection error needs all of the following: the fee category is not "2",
                    ' and the service category is not "1", "2" or "3".
                    If Mid(i訪問介護費区分, 1, 1) <> "2" AndAlso Mid(iサービス区分, 1, 1) <> "1" AndAlso Mid(iサービス区分, 1, 1) <> "2" AndAlso Mid(iサービス区分, 1, 1) <> "3" Then
                        Me.ErrMsg = "サービスを選択してください"
                        Exit Sub
                    End If

                    If isErrサービス開始 Then
                        Me.ErrMsg = "開始時間を指定してください"
                        Exit Sub
                    End If
                    If isErrサービス終了 Then
                        Me.ErrMsg = "終了時間を指定してください"
                        Exit Sub
                    End If
                End If

            End If
        Else
            If (isErr事業所) Then Call Me.Set請求_基本_エラーコード(FCLib.en.請求_基本_エラーコード.エラー_事業所未指定)
            If (isErrサービス開始) Then Call Me.Set請求_基本_エラーコード(FCLib.en.請求_基本_エラーコード.エラー_サービス開始_日時)
            If (isErrサービス終了) Then Call Me.Set請求_基本_エラーコード(FCLib.en.請求_基本_エラーコード.エラー_サービス終了_日時)
            If (isErrMsg_訪問介護費区分) Then Call Me.Set請求_基本_エラーコード(FCLib.en.請求_基本_エラーコード.エラー_夜間訪問_訪問介護費区分)
        End If

        ' Returns the name, code and any error message through ByRef arguments. The lookup depends
        ' on the fee category, service category, prorated day count and times.
        Ver4対応_サービスコード.Get_71_ServiceCode(Me._s訪問介護費区分, Me._sサービス区分, Me.日割_日数, Me.サービス開始_日時, Me.サービス終了_日時, i_service_name, i_service_code, err_message)

        ' In assert mode a lookup message aborts construction. In the other mode the message is
        ' ignored and only an empty code is flagged below.
        If isErrAssertなし And err_message <> "" Then
            ErrMsg = err_message
            Exit Sub
        End If

        If "" = i_service_code Then Call Me.Set請求_基本_エラーコード(FCLib.en.請求_基本_エラーコード.エラー_サービスコード)
        Me.サービス名称 = i_service_name
        Me.サービスコード = i_service_code

        ' The master key is the service type followed by the code. The name found there overwrites
        ' i_service_name, so the stored サービス名称 keeps the first lookup's name.
        Call Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(Me.サービス開始_日時, Me.サービス種類 & i_service_code, i_service_name, i_tanni_su)
        If "" = i_service_name Then Call Me.Set請求_基本_エラーコード(FCLib.en.請求_基本_エラーコード.エラー_サービス名称取得不可)
        If 0 = i_tanni_su Then Call Me.Set請求_基本_エラーコード(FCLib.en.請求_基本_エラーコード.エラー_サービス単位数取得不可)
        Me.サービス単位数 = i_tanni_su

        ' A nonzero discount, for example 10, becomes "10%" in 摘要, which is later copied to every
        ' option row.
        If iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) <> 0 Then
            Me.摘要 = iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) & "%"
        End If

        ' Fee category "2" keeps the 月1回限度 unit set at the top. Otherwise service "0" gives per
        ' month and "1" to "3" give per visit; any other value also leaves 月1回限度.
        If Mid(Me._s訪問介護費区分, 1, 1) = "2" Then
        Else
            If Mid(Me._sサービス区分, 1, 1) = "0" Then
                算定単位 = FCLib.en.スケジュール_算定単位.一月につき
            ElseIf (Mid(Me._sサービス区分, 1, 1) = "1") OrElse (Mid(Me._sサービス区分, 1, 1) = "2") OrElse Mid(Me._sサービス区分, 1, 1) = "3" Then
                算定単位 = FCLib.en.スケジュール_算定単位.一回につき
            End If
        End If

        ' The adjusted public-funding list is passed to every detail-line call for this row and
        ' its add-ons.
        Dim i公費リストタイプ71 = Adj公費リスト(iサービス種類_番号, i公費リスト)

        Dim iYYYY As Integer = FCLib.fc.d日付関係.西暦Y_Int(Me.サービス開始_日時)
        Dim iMM As Integer = FCLib.fc.d日付関係.西暦M_Int(Me.サービス開始_日時)

        Dim iサービス開始_日時_日割 As DateTime = Me.サービス開始_日時
        Dim iサービス終了_日時_日割 As DateTime = Me.サービス終了_日時
        ' Prorated bounds are days of the start month, and a day of 0 yields Nothing. DateSerial
        ' rolls a day past the month's end into the following month.
        If Me.Is日割タイプ = True Then
            If i日割_開始日 = 0 Then
                iサービス開始_日時_日割 = Nothing
            Else
                iサービス開始_日時_日割 = DateSerial(iYYYY, iMM, i日割_開始日)
            End If
            If i日割_終了日 = 0 Then
                iサービス終了_日時_日割 = Nothing
            Else
                iサービス終了_日時_日割 = DateSerial(iYYYY, iMM, i日割_終了日)
            End If
        End If

        Call Add明細行_日付リスト(Me, iサービス開始_日時_日割, iサービス終了_日時_日割, Integer.MinValue, i公費リストタイプ71)

        ' Aggregation key prefix. For service "0" the segment ".2.8" has no trailing dot, so the
        ' service type follows it directly.
        Dim isUseNewCode As String = ".1.1."
        If Mid(Me._sサービス区分, 1, 1) = "0" Then isUseNewCode = ".2.8"

        利用提供票用集計キー = Me.事業所番号 & isUseNewCode & Me.サービス種類 & "." & Me.サービスコード & "." &
            FCLib.fc.d日付関係.時間HM(Me.サービス開始_日時) & "." &
            FCLib.fc.d日付関係.時間HM(Me.サービス終了_日時)

        ' The variable is reused as the sort-key prefix and stays that way for the option-row keys
        ' below. Its "2." start sorts service-"0" rows after "1." rows in string order.
        isUseNewCode = "1."
        If Mid(Me._sサービス区分, 1, 1) = "0" Then isUseNewCode = "2.23:59."


        画面表示用ソートキー = isUseNewCode &
            FCLib.fc.d日付関係.時間HM(Me.サービス開始_日時) & "." &
            FCLib.fc.d日付関係.時間HM(Me.サービス終了_日時) & "." &
            iサービス種類_番号 & "." &
            Me.FK_事業所 & "." &
            Me.サービスコード


        Dim i_kasan_code As String = ""

        Dim osa71 As c請求_基本

        ' The 24-hour add-on applies only with fee category "1" and flag "2". Its row is billed
        ' per month over the full service period.
        If Mid(Me._s訪問介護費区分, 1, 1) = "1" AndAlso Mid(Me._s有無_２４時間通報対応加算, 1, 1) = "2" Then
            i_kasan_code = Code２４時間通報対応加算
            Me._オプション行リスト.Add(New c請求_基本(Me, i_kasan_code, Me.事業所番号 & isUseNewCode & Me.サービス種類 & "." & i_kasan_code, False, FCLib.en.スケジュール_算定単位.一月につき, (""), Nothing, Nothing, True))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費リストタイプ71, True)
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = 摘要

        End If

        ' Code = first code + (n − 2) × 2, plus 1 when prorated. For example, n = 3, prorated,
        ' first code 100 gives 100 + 2 + 1 = 103. The integer result is stored back into the
        ' string variable.
        If Me._s市町村独自加算 > 1 Then
            If 1 = FCLib.fc.ToInt(Me._s訪問介護費区分) Then
                i_kasan_code = FCLib.fc.ToInt(Code訪問Ⅰ市町村独自加算１, False) + (Me._s市町村独自加算 - 1 - 1) * 2
            ElseIf 2 = FCLib.fc.ToInt(Me._s訪問介護費区分) Then
                i_kasan_code = FCLib.fc.ToInt(Code訪問Ⅱ市町村独自加算１, False) + (Me._s市町村独自加算 - 1 - 1) * 2
            End If
            ' Must run after the series offset, since it adds 1 to the already offset code.
            If Me.Is日割タイプ = True Then
                i_kasan_code = FCLib.fc.ToInt(i_kasan_code, False) + 1 'CdeF対応
            End If
            osa71 = New c請求_基本(Me, i_kasan_code, Me.事業所番号 & isUseNewCode & Me.サービス種類 & "." & i_kasan_code, FCLib.en.スケジュール_算定単位.一月につき, Nothing, Nothing, True)
            Me._オプション行リスト.Add(osa71)
            ' A prorated add-on gets the prorated bounds and the proration flag. Otherwise it
            ' spans the full service period, as the other add-ons do.
            If Me.Is日割タイプ = True Then
                osa71.Is日割タイプ = Me.Is日割タイプ
                Call Add明細行_日付リスト(osa71, iサービス開始_日時_日割, iサービス終了_日時_日割, Integer.MinValue, i公費リストタイプ71)
            Else
                Call Add明細行_日付リスト(osa71, Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費リストタイプ71, True)
            End If
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = 摘要
        End If

        ' A provision level starting with "4" or "5" selects the イ codes, and "2" or "3" (below)
        ' selects the ロ codes, so at most one of these two blocks adds a row. Service "0" rows get
        ' neither.
        If Mid(Me.対象_XX_サービス提供体制強化, 1, 1) = "4" OrElse Mid(Me.対象_XX_サービス提供体制強化, 1, 1) = "5" Then
            If Mid(Me._sサービス区分, 1, 1) = "0" Then
            Else
                ' Fee category "2" uses the Ⅱ code billed per month; any other fee category uses
                ' the Ⅰ code billed per visit.
                If Mid(Me._s訪問介護費区分, 1, 1) = "2" Then
                    i_kasan_code = Codeサービス提供体制加算Ⅱイ
                    Me._オプション行リスト.Add(New c請求_基本(Me, i_kasan_code, Me.事業所番号 & isUseNewCode & Me.サービス種類 & "." & i_kasan_code, False, FCLib.en.スケジュール_算定単位.一月につき, (""), Nothing, Nothing, True))
                Else
                    i_kasan_code = Codeサービス提供体制加算Ⅰイ
                    Me._オプション行リスト.Add(New c請求_基本(Me, i_kasan_code, Me.事業所番号 & isUseNewCode & Me.サービス種類 & "." & i_kasan_code, False, FCLib.en.スケジュール_算定単位.一回につき, (""), Nothing, Nothing, True))
                End If
                ' Acts on whichever row the branch just appended, which is always the last in the
                ' list.
                Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費リストタイプ71, True)
                Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = 摘要
            End If
        End If

        If Mid(Me.対象_XX_サービス提供体制強化, 1, 1) = "2" OrElse Mid(Me.対象_XX_サービス提供体制強化, 1, 1) = "3" Then
            If Mid(Me._sサービス区分, 1, 1) = "0" Then
            Else
                If Mid(Me._s訪問介護費区分, 1, 1) = "2" Then
                    i_kasan_code = Codeサービス提供体制加算Ⅱロ
                    Me._オプション行リスト.Add(New c請求_基本(Me, i_kasan_code, Me.事業所番号 & isUseNewCode & Me.サービス種類 & "." & i_kasan_code, False, FCLib.en.スケジュール_算定単位.一月につき, (""), Nothing, Nothing, True))
                Else
                    i_kasan_code = Codeサービス提供体制加算Ⅰロ
                    Me._オプション行リスト.Add(New c請求_基本(Me, i_kasan_code, Me.事業所番号 & isUseNewCode & Me.サービス種類 & "." & i_kasan_code, False, FCLib.en.スケジュール_算定単位.一回につき, (""), Nothing, Nothing, True))
                End If
                Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費リストタイプ71, True)
                Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = 摘要
            End If
        End If

    End Sub

    ''' <summary>
    ''' An index outside 0 to Count−1 returns Nothing, so a caller can step from 0 until it gets
    ''' Nothing.
    ''' </summary>
    Public Overrides Function Getオプション行リスト(i行番号 As Integer) As c請求_基本
        If 0 <= i行番号 AndAlso i行番号 < Me._オプション行リスト.Count Then
            Return Me._オプション行リスト(i行番号)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' The weekly record keeps only the service type and add-on selections; no times or proration
    ''' are stored.
    ''' </summary>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        Dim iDB As New c週間DB_データ
        iDB.対象_サービス種類 = Me.サービス種類
        With iDB
            .対象_71_夜間訪問_２４時間通報対応加算 = Me._s有無_２４時間通報対応加算
            .対象_71_夜間訪問_市町村独自加算 = Me._s市町村独自加算
            .対象_XX_サービス提供体制強化加算 = Me.対象_XX_サービス提供体制強化
            .対象_XX_同一建物居住減算_20人以上or50人以上 = Me.対象_XX_同一建物居住減算_20人以上or50人以上
        End With
        Return iDB
    End Function

    ''' <summary>
    ''' Both timestamps combine day i日付 of the start month with the stored hour and minute. The
    ''' combined string is then parsed back into a date.
    ''' </summary>
    Public Overrides Function スケジュールから月間DBデータ設定(i日付 As Integer) As c月間DB_データ
        Dim iDB As New c月間DB_データ
        iDB.対象_サービス種類 = Me.サービス種類
        With iDB
            Dim iMM As Integer
            Dim iYYYY As Integer
            iYYYY = FCLib.fc.d日付関係.西暦Y_Int(Me.サービス開始_日時)
            iMM = FCLib.fc.d日付関係.西暦M_Int(Me.サービス開始_日時)

            Dim i_時間分秒 As String = ""

            i_時間分秒 = FCLib.fc.d日付関係.時間HM(Me.サービス開始_日時)
            .サービス開始日時 = FCLib.DateJp.CDate(DateSerial(iYYYY, iMM, i日付) & " " & i_時間分秒)
            i_時間分秒 = FCLib.fc.d日付関係.時間HM(Me.サービス終了_日時)
            .サービス終了日時 = FCLib.DateJp.CDate(DateSerial(iYYYY, iMM, i日付) & " " & i_時間分秒)


            ' The proration flag and day bounds are stored so the monthly record carries the same
            ' proration choice the constructor used.
            .対象_71_月単位_給付単位_日割有無 = Me.Is日割タイプ

            .対象_XX_日割開始日 = Me.日割_サービス開始日付
            .対象_XX_日割終了日 = Me.日割_サービス終了日付

            .対象_71_夜間訪問_２４時間通報対応加算 = Me._s有無_２４時間通報対応加算
            .対象_71_夜間訪問_市町村独自加算 = Me._s市町村独自加算
            .対象_XX_サービス提供体制強化加算 = Me.対象_XX_サービス提供体制強化
            .対象_XX_同一建物居住減算_20人以上or50人以上 = Me.対象_XX_同一建物居住減算_20人以上or50人以上
        End With
        Return iDB
    End Function

End Class
