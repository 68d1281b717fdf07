' Builds one visiting-rehabilitation entry for a monthly schedule, together with its add-on and
' reduction rows for billing. The constructor passes the office data to the base class and
' validates the office and times. It then looks up the service code through the type-14 or the
' other path, fetches the unit count, adds the date detail rows, and builds the aggregation and
' sort keys. Each selected add-on becomes an option row in _オプション行リスト with its own detail rows,
' read back by index through Getオプション行リスト. The two DB methods copy the kept inputs into weekly or
' monthly data records.
Imports FirstCareV5
Imports FCLib

Public Class c月間スケジュール14_訪問リハ
    Inherits c請求_基本
#Region "サービスコード"
    ''' <summary>
    ''' Shared service codes used for the option rows. They must be assigned before any instance is
    ''' constructed, because the constructor copies whichever value they hold into each new option
    ''' row and its key.
    ''' </summary>
    Public Shared Code短期集中リハ加算 As String
    Public Shared Code予防_短期集中リハ加算 As String
    Public Shared Code中山間地域利用者加算 As String
    Public Shared Code中山間地域小規模事業所加算 As String
    Public Shared Codeサービス提供体制強化加算 As String
    Public Shared Codeリハビリマネジメント加算 As String
    Public Shared Codeリハビリマネジメント加算Ⅰ As String
    Public Shared Codeリハビリマネジメント加算Ⅱ As String
    Public Shared Codeリハビリマネジメント加算Ⅲ As String
    Public Shared Codeリハビリマネジメント加算Ⅳ As String
    Public Shared Code社会参加支援加算 As String

    Public Shared Code医師が計画作成に関わっていない減算 As String
    Public Shared Code事業所評価加算 As String
    Public Shared Code特別地域加算 As String
    Public Shared Code同一建物減算１ As String
    Public Shared Code同一建物減算２ As String

#End Region

    ''' <summary>
    ''' A leading "2" adds the short-term intensive add-on row, charged per day.
    ''' </summary>
    Public _s短期集中リハビリ As String = ""
    '現在も入院中の場合は、DateJp.MaxDayでも可（未入院の場合と区別しづらいため）
    Public _s退院日 As DateTime = Nothing
    ''' <summary>
    ''' Only the first character is tested. On the type-14 path "2", "4", "3" and "5" select tiers
    ''' Ⅰ, Ⅱ, Ⅲ and Ⅳ. On the other path only "2" selects the single management code. A value
    ''' containing "：単独" takes the standalone branch instead.
    ''' </summary>
    Public _sリハビリマネジメント加算 As String
    ''' <summary>
    ''' When True, a per-day social participation row is added; the DB methods convert it to the 1/2
    ''' form through cVal.To_1なし_or_2あり.
    ''' </summary>
    Public _s有無_社会参加支援加算 As Boolean
    ''' <summary>
    ''' Tested with cVal.Isあり; when it passes, a per-visit reduction row is added.
    ''' </summary>
    Public _s医師が計画作成に関わっていない減算 As String = ""
    ''' <summary>
    ''' A leading "2" adds the per-month office evaluation row, which copies the main row's 摘要.
    ''' </summary>
    Public _s有無_事業所評価 As String = ""
    ''' <summary>
    ''' Written into the 摘要 of the tier Ⅳ row, and only when it is non-empty.
    ''' </summary>
    Public _sVISIT登録番号 As String = ""

    '画面の表示文字列、週間データ連携
    Public _週間データ用_曜日 As String = ""

    ''' <summary>
    ''' Isリハビリマネジメント加算_単独 checks only "：単独" with Contains. That text is also a substring of "：単独Ⅱ"
    ''' and "：単独Ⅲ", so any of the three values makes the property True.
    ''' </summary>
    Public Const リハマネ加算_単独_設定値 As String = "：単独"
    Public Const リハマネ加算_単独Ⅱ_設定値 As String = "：単独Ⅱ"
    Public Const リハマネ加算_単独Ⅲ_設定値 As String = "：単独Ⅲ"
    ''' <summary>
    ''' Option rows in the order the constructor adds them; each one is created with Me as its first
    ''' constructor argument.
    ''' </summary>
    Public _オプション行リスト As New List(Of c請求_基本)
    Public Sub New(ByVal iサービス種類_番号 As Integer, ByVal isErrAssertなし As Boolean, ByVal i更新キー As String, ByVal iCash事業所情報 As cCashJigyosyo, ByVal i公費リスト As List(Of c請求_公費情報), ByVal iサービス開始_日時 As DateTime, ByVal iサービス終了_日時 As DateTime,
                   ByVal i短期集中リハビリ As String, ByVal i退院日 As DateTime, ByVal iサービス提供体制強化加算 As String, ByVal iIs中山間地域事業所加算 As Boolean, ByVal iIs中山間地域利用者加算 As Boolean,
                   ByVal iリハビリマネジメント加算 As String, ByVal iIs社会参加支援加算 As Boolean, ByVal i同一建物居住減算 As String, ByVal iIs医師が計画作成に関わっていない減算 As String, ByVal i有無_事業所評価 As String, ByVal iVISIT登録番号 As String
                  )
        ' Apart from the office data, the area flags, the strengthening and same-building values
        ' and the service type number, which is passed as a string, every base argument here is a
        ' fixed blank, False, MinValue or Nothing default.
        MyBase.New(i更新キー, iCash事業所情報.PK_サービス事業者, iCash事業所情報.事業所番号, iCash事業所情報.地域区分, iCash事業所情報.事業区分,
                              iCash事業所情報.GetMeisyoByService,
                               iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号),
                               iCash事業所情報.名称,
                               iCash事業所情報.住所_郵便番号,
                               iCash事業所情報.住所_都道府県 & iCash事業所情報.住所_市区町村 & iCash事業所情報.住所_その他 & iCash事業所情報.住所_その他2,
                               iCash事業所情報.TEL,
                               iCash事業所情報.FAX,
                               iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号),
                               "",
                               iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号),
                               iIs中山間地域事業所加算,
                               iIs中山間地域利用者加算,
                               iサービス提供体制強化加算,
                               False,
                               "",
                               i同一建物居住減算,
                               en.送迎減算.不明,
                               "",
                               CStr(iサービス種類_番号),
                               "",
                               DateTime.MinValue,
                               "",
                               DateTime.MinValue,
                               Nothing,
                               Int32.MinValue)

        ' True for every type number except 14. It selects the Get_64 lookup, the preventive
        ' short-term code and the single management code. For 14 it is False and the Get_14 lookup
        ' receives the management value as well.
        Dim isゲタの完了総合事業前か As Boolean = Not (14 = iサービス種類_番号)
        Dim サービス種類名 As String = Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号つき, False)
        Dim cサービス事業所情報 As cCashJigyosyo
        Me.サービス開始_日時 = iサービス開始_日時
        Me.サービス終了_日時 = iサービス終了_日時

        Dim buf As String = ""
        Dim bufサービスコード As String = ""
        Dim bufコメント As String = ""
        Dim bufサービス単位数 As Integer = 0
        Dim bufサービス名称 As String = ""
        Me._s短期集中リハビリ = i短期集中リハビリ
        Me._s退院日 = i退院日
        Me._sリハビリマネジメント加算 = iリハビリマネジメント加算
        Me._s有無_社会参加支援加算 = iIs社会参加支援加算
        Me._s医師が計画作成に関わっていない減算 = iIs医師が計画作成に関わっていない減算
        Me._s有無_事業所評価 = i有無_事業所評価
        Me._sVISIT登録番号 = iVISIT登録番号

        ' With isErrAssertなし, the first failed check sets ErrMsg and leaves the constructor with
        ' no service code or option rows. Otherwise every failure is recorded as an error code and
        ' construction continues.
        ErrMsg = ""
        Dim is事業所未指定 As Boolean = ("" = iCash事業所情報.PK_サービス事業者)
        Dim isサービス開始_日時_エラー As Boolean = mAdo.isNullDate(iサービス開始_日時)
        ' The end time fails when it is null or not after the start, so a 10:00–10:00 entry is
        ' rejected.
        Dim isサービス終了_日時_エラー As Boolean = (mAdo.isNullDate(iサービス終了_日時) OrElse (iサービス開始_日時 >= iサービス終了_日時))
        If (isErrAssertなし) Then
            If (is事業所未指定) Then : ErrMsg = "事業所を指定してください" : Exit Sub : End If
            If (isサービス開始_日時_エラー) Then : ErrMsg = "開始時間を指定してください" : Exit Sub : End If
            If (isサービス終了_日時_エラー) Then : ErrMsg = "終了時間を指定してください" : Exit Sub : End If
        Else
            If (is事業所未指定) Then : Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_事業所未指定) : End If
            If (isサービス開始_日時_エラー) Then : Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時) : End If
            If (isサービス終了_日時_エラー) Then : Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時) : End If
        End If


        '←このコード内ならcCASHはnewしてもOK
        cサービス事業所情報 = mCashManager.Get_サービス事業所情報_PK_Key(iCash事業所情報.PK_サービス事業者)
        If Not isゲタの完了総合事業前か Then
            Call Ver4対応_サービスコード.Get_14_ServiceCode(Me.サービス開始_日時, Me.サービス終了_日時, buf, bufサービスコード, bufコメント, cサービス事業所情報.詳細_訪問リハ_施設区分, _sリハビリマネジメント加算)
        Else
            Call Ver4対応_サービスコード.Get_64_ServiceCode(Me.サービス開始_日時, Me.サービス終了_日時, buf, bufサービスコード, bufコメント, cサービス事業所情報.詳細_介護予防訪問リハ_施設区分)
        End If

        ' A lookup comment aborts construction only in ErrMsg mode. In the other mode an empty
        ' code is recorded as an error and processing continues.
        If (isErrAssertなし) And ("" <> bufコメント) Then : ErrMsg = bufコメント : Exit Sub : End If
        If ("" = bufサービスコード) Then : Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード) : End If

        ' サービス名称 keeps the name from the code lookup. buf is reused next to receive the master
        ' name, which is used only for the empty check.
        Me.サービス名称 = buf
        Me.サービスコード = bufサービスコード

        ' The master key is the service type followed by the code, looked up as of the start date.
        Call Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(Me.サービス開始_日時, Me.サービス種類 & bufサービスコード, buf, bufサービス単位数, DateTime.MinValue, "")
        If ("" = buf) Then : Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可) : End If
        If (0 = bufサービス単位数) Then : Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可) : End If
        Me.サービス単位数 = bufサービス単位数
        ' The adjusted public-funding list is computed once and reused for the main row and every
        ' option row.
        Dim is公費リスト As List(Of c請求_公費情報) = Adj公費リスト(iサービス種類_番号, i公費リスト)
        Call Add明細行_日付リスト(Me, Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, is公費リスト, True, 1, False, Nothing, "", "")

        '利用提供票の集計キー
        Me.利用提供票用集計キー = Me.事業所番号 & ".1.1." & Me.サービス種類 & "." & Me.サービスコード & "." & FCLib.fc.d日付関係.時間HM(サービス開始_日時, False) & "." & FCLib.fc.d日付関係.時間HM(サービス終了_日時, False)

        '利用提供票の項目用ソートキー
        Me.画面表示用ソートキー = "1." & FCLib.fc.d日付関係.時間HM(サービス開始_日時, False) & "." & FCLib.fc.d日付関係.時間HM(サービス終了_日時, False) & "." & iサービス種類_番号 & "." & Me.FK_事業所 & "." & Me.サービスコード

        'オプション行の追加------
        Dim コード2345対応前 As String = ".2.5."
        ' Every option row's key is 事業所番号 & ".2.5." & サービス種類 & "." & code. For example, office
        ' "1234567890", type "14" and code "X" give "1234567890.2.5.14.X", distinct from the main
        ' row's ".1.1." aggregation key.
        Dim buf2345対応前 As String = ""
        ' The standalone branch adds exactly one per-month row and skips every other add-on. A
        ' leading "3" maps to Ⅲ and "4" maps to Ⅱ; any other leading character leaves the code
        ' empty.
        If (Me.Isリハビリマネジメント加算_単独) Then
            Dim __加算_単独_加算_区分 As String = Mid(Me._sリハビリマネジメント加算, 1, 1)
            Select Case (__加算_単独_加算_区分)
                Case "3"
                    buf2345対応前 = Codeリハビリマネジメント加算Ⅲ
                Case "4"
                    buf2345対応前 = Codeリハビリマネジメント加算Ⅱ
            End Select
            Me._オプション行リスト.Add(New c請求_基本(Me, buf2345対応前, 事業所番号 & コード2345対応前 & Me.サービス種類 & "." & buf2345対応前, en.スケジュール_算定単位.一月につき, Nothing, DateTime.MinValue, True))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, is公費リスト, True, 1, False, Nothing, "", "")
            '算定単位数集計 
            '_オプション行リスト対象外----------------------------------------
            Me.算定単位 = en.スケジュール_算定単位.一月につき
            ' The main row itself is switched to per-month counting and loses the special-area
            ' office add-on in this case.
            Me.Is特別地域_事業所加算 = False
        Else
            ' The short-term code depends on the path. When a discharge date is set, it is stored
            ' in the row's 摘要 as an internal YYYYMMDD string.
            If ("2" = Mid(Me._s短期集中リハビリ, 1, 1)) Then
                If (isゲタの完了総合事業前か) Then
                    buf2345対応前 = Code予防_短期集中リハ加算
                Else
                    buf2345対応前 = Code短期集中リハ加算
                End If
                Me._オプション行リスト.Add(New c請求_基本(Me, buf2345対応前, 事業所番号 & コード2345対応前 & Me.サービス種類 & "." & buf2345対応前, en.スケジュール_算定単位.一日につき, Nothing, DateTime.MinValue, True))
                Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, is公費リスト, True, 1, False, Nothing, "", "")
                If (Not mAdo.isNullDate(Me._s退院日)) Then
                    Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = fc.d日付関係.__西暦YYYYMMDD_内部用(Me._s退院日)
                End If
            End If

            ' These are separate If blocks, but each one compares the same first character, so at
            ' most one management row is added.
            If (isゲタの完了総合事業前か) Then
                If ("2" = Mid(Me._sリハビリマネジメント加算, 1, 1)) Then
                    buf2345対応前 = Codeリハビリマネジメント加算
                    Me._オプション行リスト.Add(New c請求_基本(Me, buf2345対応前, 事業所番号 & コード2345対応前 & Me.サービス種類 & "." & buf2345対応前, en.スケジュール_算定単位.一月につき, Nothing, DateTime.MinValue, True))
                    Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, is公費リスト, True, 1, False, Nothing, "", "")
                End If
            Else
                If ("2" = Mid(Me._sリハビリマネジメント加算, 1, 1)) Then
                    buf2345対応前 = Codeリハビリマネジメント加算Ⅰ
                    Me._オプション行リスト.Add(New c請求_基本(Me, buf2345対応前, 事業所番号 & コード2345対応前 & Me.サービス種類 & "." & buf2345対応前, en.スケジュール_算定単位.一月につき, Nothing, DateTime.MinValue, True))
                    Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, is公費リスト, True, 1, False, Nothing, "", "")
                End If
                If ("4" = Mid(Me._sリハビリマネジメント加算, 1, 1)) Then
                    buf2345対応前 = Codeリハビリマネジメント加算Ⅱ
                    Me._オプション行リスト.Add(New c請求_基本(Me, buf2345対応前, 事業所番号 & コード2345対応前 & Me.サービス種類 & "." & buf2345対応前, en.スケジュール_算定単位.一月につき, Nothing, DateTime.MinValue, True))
                    Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, is公費リスト, True, 1, False, Nothing, "", "")
                End If
                If ("3" = Mid(Me._sリハビリマネジメント加算, 1, 1)) Then
                    buf2345対応前 = Codeリハビリマネジメント加算Ⅲ
                    Me._オプション行リスト.Add(New c請求_基本(Me, buf2345対応前, 事業所番号 & コード2345対応前 & Me.サービス種類 & "." & buf2345対応前, en.スケジュール_算定単位.一月につき, Nothing, DateTime.MinValue, True))
                    Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, is公費リスト, True, 1, False, Nothing, "", "")
                End If
                If ("5" = Mid(Me._sリハビリマネジメント加算, 1, 1)) Then
                    buf2345対応前 = Codeリハビリマネジメント加算Ⅳ
                    Me._オプション行リスト.Add(New c請求_基本(Me, buf2345対応前, 事業所番号 & コード2345対応前 & Me.サービス種類 & "." & buf2345対応前, en.スケジュール_算定単位.一月につき, Nothing, DateTime.MinValue, True))
                    Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, is公費リスト, True, 1, False, Nothing, "", "")

                    ' The registration number is attached to the tier Ⅳ row just added, as its 摘要.
                    If (Not String.IsNullOrEmpty(Me._sVISIT登録番号)) Then
                        Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me._sVISIT登録番号
                    End If
                End If
            End If

            If (cVal.Isあり(Me._s医師が計画作成に関わっていない減算)) Then
                buf2345対応前 = Code医師が計画作成に関わっていない減算
                Me._オプション行リスト.Add(New c請求_基本(Me, buf2345対応前, 事業所番号 & コード2345対応前 & Me.サービス種類 & "." & buf2345対応前, en.スケジュール_算定単位.一回につき, Nothing, DateTime.MinValue, True))
                Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, is公費リスト, True, 1, False, Nothing, "", "")
            End If

            If (Me._s有無_社会参加支援加算) Then
                buf2345対応前 = Code社会参加支援加算
                Me._オプション行リスト.Add(New c請求_基本(Me, buf2345対応前, 事業所番号 & コード2345対応前 & Me.サービス種類 & "." & buf2345対応前, en.スケジュール_算定単位.一日につき, Nothing, DateTime.MinValue, True))
                Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, is公費リスト, True, 1, False, Nothing, "", "")
            End If
            ' Reads the strengthening value held by the base class; a leading "2" adds a per-visit
            ' row.
            If ("2" = Mid(Me.対象_XX_サービス提供体制強化, 1, 1)) Then
                buf2345対応前 = Codeサービス提供体制強化加算
                Me._オプション行リスト.Add(New c請求_基本(Me, buf2345対応前, 事業所番号 & コード2345対応前 & Me.サービス種類 & "." & buf2345対応前, en.スケジュール_算定単位.一回につき, Nothing, DateTime.MinValue, True))
                Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, is公費リスト, True, 1, False, Nothing, "", "")
            End If
            ' This check runs on both service-type paths.
            If ("2" = Mid(Me._s有無_事業所評価, 1, 1)) Then
                buf2345対応前 = Code事業所評価加算
                Me._オプション行リスト.Add(New c請求_基本(Me, buf2345対応前, 事業所番号 & コード2345対応前 & Me.サービス種類 & "." & buf2345対応前, en.スケジュール_算定単位.一月につき, Nothing, DateTime.MinValue, True))
                Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, is公費リスト, True, 1, False, Nothing, "", "")
                Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要
            End If

        End If
    End Sub
    ''' <summary>
    ''' Returns Nothing for a negative index or one at or past Count, so a caller can read rows from
    ''' 0 upward until Nothing comes back.
    ''' </summary>
    Public Overrides Function Getオプション行リスト(ByVal i行番号 As Integer) As c請求_基本
        If (0 <= i行番号 AndAlso i行番号 < Me._オプション行リスト.Count) Then
            Return Me._オプション行リスト(i行番号)
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Chooses the fields by the numeric service type. 14 fills the type-14 fields, including
    ''' social participation and the VISIT number. Any other value fills the 64 fields and office
    ''' evaluation. The area, strengthening and same-building values are copied in both cases.
    ''' </summary>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        Dim buf As New c週間DB_データ
        buf.対象_サービス種類 = Me.サービス種類
        With buf
            If (14 = fc.ToInt(Me.サービス種類, False)) Then
                .対象_14_短期集中 = Me._s短期集中リハビリ
                .対象_14_月単位_退院日 = Me._s退院日
                .対象_14_リハビリマネジメント加算 = Me._sリハビリマネジメント加算
                .対象_14_社会参加支援加算 = cVal.To_1なし_or_2あり(Me._s有無_社会参加支援加算)
                .対象_14_医師が計画作成に関わっていない減算 = Me._s医師が計画作成に関わっていない減算
                .VISIT登録番号 = Me._sVISIT登録番号
            Else
                .対象_64_集中リハビリ = Me._s短期集中リハビリ
                .対象_64_月単位_退院日 = Me._s退院日
                .対象_64_リハビリマネジメント加算 = Me._sリハビリマネジメント加算
                .対象_64_医師が計画作成に関わっていない減算 = Me._s医師が計画作成に関わっていない減算
                .対象_6X_事業所評価 = Me._s有無_事業所評価
            End If
            .対象_XX_サービス提供体制強化加算 = Me.対象_XX_サービス提供体制強化
            .対象_XX_中山間地域利用者加算 = Me.対象_XX_中山間地域利用者
            .対象_XX_中山間地域事業所加算 = Me.対象_XX_中山間地域事業所
            .対象_XX_同一建物居住減算_20人以上or50人以上 = Me.対象_XX_同一建物居住減算_20人以上or50人以上

        End With
        Return buf
    End Function
    ''' <summary>
    ''' Builds the date from the start's year and month with day i日付, then appends the start or end
    ''' HM time. DateSerial rolls an out-of-range day into the next month, so day 32 becomes day 1
    ''' or 2 of the following month. The remaining fields follow the same rule as the weekly method.
    ''' </summary>
    Public Overrides Function スケジュールから月間DBデータ設定(ByVal i日付 As Integer) As c月間DB_データ
        Dim buf As New c月間DB_データ
        buf.対象_サービス種類 = Me.サービス種類
        With buf
            Dim y As Integer = FCLib.fc.d日付関係.西暦Y_Int(Me.サービス開始_日時)
            Dim m As Integer = FCLib.fc.d日付関係.西暦M_Int(Me.サービス開始_日時)
            Dim str時刻 As String = ""

            str時刻 = FCLib.fc.d日付関係.時間HM(Me.サービス開始_日時, False)
            .サービス開始日時 = DateJp.CDate(CStr(DateSerial(y, m, i日付)) & " " & str時刻)
            str時刻 = FCLib.fc.d日付関係.時間HM(Me.サービス終了_日時, False)
            .サービス終了日時 = DateJp.CDate(CStr(DateSerial(y, m, i日付)) & " " & str時刻)

            If (14 = fc.ToInt(Me.サービス種類, False)) Then
                .対象_14_短期集中 = Me._s短期集中リハビリ
                .対象_14_月単位_退院日 = Me._s退院日
                .対象_14_リハビリマネジメント加算 = Me._sリハビリマネジメント加算
                .対象_14_社会参加支援加算 = cVal.To_1なし_or_2あり(Me._s有無_社会参加支援加算)
                .対象_14_医師が計画作成に関わっていない減算 = Me._s医師が計画作成に関わっていない減算
                .VISIT登録番号 = Me._sVISIT登録番号
            Else
                .対象_64_集中リハビリ = Me._s短期集中リハビリ
                .対象_64_月単位_退院日 = Me._s退院日
                .対象_64_リハビリマネジメント加算 = Me._sリハビリマネジメント加算
                .対象_64_医師が計画作成に関わっていない減算 = Me._s医師が計画作成に関わっていない減算
                .対象_6X_事業所評価 = Me._s有無_事業所評価
            End If
            .対象_XX_サービス提供体制強化加算 = Me.対象_XX_サービス提供体制強化
            .対象_XX_中山間地域利用者加算 = Me.対象_XX_中山間地域利用者
            .対象_XX_中山間地域事業所加算 = Me.対象_XX_中山間地域事業所
            .対象_XX_同一建物居住減算_20人以上or50人以上 = Me.対象_XX_同一建物居住減算_20人以上or50人以上
        End With
        Return buf
    End Function
    ''' <summary>
    ''' Returns False when the value is Nothing instead of calling Contains on it.
    ''' </summary>
    Public Overrides ReadOnly Property Isリハビリマネジメント加算_単独() As Boolean
        Get
            If (Not Me._sリハビリマネジメント加算 Is Nothing AndAlso Me._sリハビリマネジメント加算.Contains(リハマネ加算_単独_設定値)) Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
End Class
