''' <summary>
''' Builds one day-care rehabilitation visit as a billing line. The constructor works out the base
''' service code and unit count, then appends option rows for each selected add-on or reduction. It
''' first hands office data and the flags shared by all service types to c請求_基本, stores the
''' rehab-specific selections in public fields, and checks care level, office and times. It then
''' adds a detail entry for every row through Add明細行_日付リスト. Getオプション行リスト exposes the option rows by
''' index, and the two DB methods copy the stored selections into weekly or monthly schedule
''' records. When the rehab management value carries the standalone marker, only one monthly
''' management row is added and every other option is skipped.
''' </summary>
Public Class c月間スケジュール16_通所リハ
    Inherits c請求_基本

    Public Sub New(ByVal iサービス種類_番号 As Integer, ByVal isErrAssertなし As Boolean, ByVal i更新キー As String, _
                   ByVal iCash事業所情報 As cCashJigyosyo, ByVal i公費リスト As List(Of c請求_公費情報),
                   ByVal iサービス開始_日時 As Date, ByVal iサービス終了_日時 As Date,
                   ByVal i対象日_要介護度 As String,
                   ByVal i有無_日常生活上の世話 As String, ByVal i有無_入浴介助 As String, ByVal iリハビリマネジメント加算 As String, ByVal i有無_短期集中個別リハビリ加算 As String, _
                   ByVal i有無_栄養マネジメント As String, ByVal i有無_口腔機能向上 As String, ByVal i減算区分 As String, _
                   ByVal i退院日 As Date, ByVal i認知症短期集中リハビリ加算 As String, _
                   ByVal i有無_理学療法士体制強化 As String, ByVal iサービス提供体制強化加算 As String, _
                   ByVal iIs中山間地域利用者 As Boolean, ByVal iIs若年性認知症受入加算 As Boolean, ByVal i有無_重度療養管理加算 As String,
                   ByVal i送迎減算 As en.送迎減算, ByVal i処遇改善加算 As String, ByVal i摘要_重度療養加算_利用者の状態 As String,
                   ByVal i生活行為向上リハ加算 As String, ByVal i有無_生活行為向上リハ減算 As String,
                   ByVal i有無_中重度者ケア体制加算 As String, ByVal i有無_社会参加支援加算 As String, ByVal iIs同一建物居住減算 As Boolean,
                   ByVal i栄養スクリーニング加算 As String, ByVal iリハ提供体制加算 As String, ByVal iVISIT登録番号 As String,
                   ByVal i特定処遇改善加算 As String
                  )


        ' The address passed to the base is the four address parts joined with no separator. The
        ' add-on flags shared by every service type (mountain area, staffing, early-onset
        ' dementia, pay improvement, same building, transport) go to the base here, which is why
        ' later checks read them back through the 対象_XX_ members.
        MyBase.New(i更新キー, _
                   iCash事業所情報.PK_サービス事業者, iCash事業所情報.事業所番号, _
                   iCash事業所情報.地域区分, _
                   iCash事業所情報.事業区分, _
                   iCash事業所情報.GetMeisyoByService(), iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号), iCash事業所情報.名称, _
                   iCash事業所情報.住所_郵便番号, iCash事業所情報.住所_都道府県 & iCash事業所情報.住所_市区町村 & iCash事業所情報.住所_その他 & iCash事業所情報.住所_その他2, _
                   iCash事業所情報.TEL, iCash事業所情報.FAX, _
                   iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号), _
                   i減算区分, _
                   iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号), _
                   False, _
                   iIs中山間地域利用者, iサービス提供体制強化加算, iIs若年性認知症受入加算, i処遇改善加算, i特定処遇改善加算, iIs同一建物居住減算, i送迎減算, _
                   "", CStr(iサービス種類_番号), "", Date.MinValue, "", Date.MinValue, Nothing, Integer.MinValue)

        Dim サービス種類 As String = Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号つき, False)

        ' Times and selections are stored before any check. Isリハビリマネジメント加算_単独, used just below,
        ' reads _sリハビリマネジメント加算, and the option blocks read these fields rather than the
        ' parameters.
        Me.サービス開始_日時 = iサービス開始_日時
        Me.サービス終了_日時 = iサービス終了_日時
        Me._s有無_日常生活上の世話 = i有無_日常生活上の世話
        Me._s有無_入浴介助 = i有無_入浴介助
        Me._s有無_短期集中個別リハビリ加算 = i有無_短期集中個別リハビリ加算
        Me._s有無_栄養改善 = i有無_栄養マネジメント
        Me._s有無_口腔機能向上 = i有無_口腔機能向上
        Me._s退院日 = i退院日
        Me._s認知症短期集中リハビリ加算 = i認知症短期集中リハビリ加算
        Me._s有無_理学療法士体制強化 = i有無_理学療法士体制強化
        Me._s有無_重度療養管理加算 = i有無_重度療養管理加算
        Me._s摘要_重度療養加算_利用者の状態 = i摘要_重度療養加算_利用者の状態
        Me._sリハビリマネジメント加算 = iリハビリマネジメント加算
        Me._s生活行為向上リハ加算 = i生活行為向上リハ加算
        Me._s有無_生活行為向上リハ減算 = i有無_生活行為向上リハ減算
        Me._s有無_中重度者ケア体制加算 = i有無_中重度者ケア体制加算
        Me._s有無_社会参加支援加算 = i有無_社会参加支援加算
        Me._s栄養スクリーニング加算 = i栄養スクリーニング加算
        Me._s有無_リハ提供体制加算 = iリハ提供体制加算
        Me._sVISIT登録番号 = iVISIT登録番号
        ' An empty ErrMsg after construction means the object was fully built. When isErrAssertなし
        ' is True, a non-empty ErrMsg means construction stopped early and no option rows were
        ' added.
        ErrMsg = ""

        ' Any care level other than 要介護１ to 要介護５ counts as not eligible, including an empty
        ' string. Standalone rehab management is the only exemption.
        Dim isあらかじめ開始_受入加算なし As Boolean = (i対象日_要介護度 <> "要介護１" And i対象日_要介護度 <> "要介護２" And i対象日_要介護度 <> "要介護３" And i対象日_要介護度 <> "要介護４" And i対象日_要介護度 <> "要介護５")
        ' This only records an error code. Even in assert mode it sets no ErrMsg, so it does not
        ' stop construction.
        If (isあらかじめ開始_受入加算なし And Me.Isリハビリマネジメント加算_単独 = False) Then
            Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_要介護度)
        End If

        Dim isあらかじめ開始_事業所未指定 As Boolean
        ' An empty office key is the only test for an unspecified office. The same key is used
        ' further down for the cache lookup that supplies the facility class.
        If ("" = iCash事業所情報.PK_サービス事業者) Then isあらかじめ開始_事業所未指定 = True Else isあらかじめ開始_事業所未指定 = False
        Dim isあらかじめ開始_開始時間未指定 As Boolean
        ' Standalone rehab management is billed per month, so a visit without start or end times
        ' is accepted for it.
        If (Me.Isリハビリマネジメント加算_単独 OrElse (FCLib.mAdo.isNullDate(iサービス開始_日時) = False)) Then isあらかじめ開始_開始時間未指定 = False Else isあらかじめ開始_開始時間未指定 = True
        Dim isあらかじめ開始_終了時間未指定 As Boolean
        ' The end time passes only when it is set and strictly later than the start. For example,
        ' 10:00 to 10:00 counts as unspecified, as does an end before the start.
        If (Me.Isリハビリマネジメント加算_単独 OrElse ((FCLib.mAdo.isNullDate(iサービス終了_日時) = False) AndAlso iサービス開始_日時 < iサービス終了_日時)) Then isあらかじめ開始_終了時間未指定 = False Else isあらかじめ開始_終了時間未指定 = True

        ' True means stop at the first problem and return a message for the screen. False means
        ' record error codes and keep building the line, so it can still be listed with its
        ' errors.
        If (isErrAssertなし = True) Then
            ' Checks run in the order office, start, end, so only the first failing one is
            ' reported as ErrMsg.
            If (isあらかじめ開始_事業所未指定 = True) Then ErrMsg = "事業所を指定してください" : Exit Sub
            If (isあらかじめ開始_開始時間未指定 = True) Then ErrMsg = "開始時間を指定してください" : Exit Sub
            If (isあらかじめ開始_終了時間未指定 = True) Then ErrMsg = "終了時間を指定してください" : Exit Sub
        Else
            If (isあらかじめ開始_事業所未指定 = True) Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_事業所未指定)
            ' These checks do not stop at the first failure, so one visit can carry several error
            ' codes at once.
            If (FCLib.mAdo.isNullDate(iサービス開始_日時)) Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
            If (FCLib.mAdo.isNullDate(iサービス終了_日時) Or (iサービス開始_日時 >= iサービス終了_日時)) Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
        End If

        ' The office is fetched again from the cache by its key. Its 施設区分 at the visit's start
        ' date is passed to the code lookup, along with the caller's 病院または老健 value.
        Dim c As cCashJigyosyo : c = mCashManager.Get_サービス事業所情報_PK_Key(iCash事業所情報.PK_サービス事業者)
        Dim サービス名 As String = ""
        Dim エラーメッセージ As String = ""
        ' These locals receive the lookup's results. サービス単位数_ starts at zero, so a unit count that
        ' the master lookup does not fill is flagged below.
        Dim サービスコード As String = "", サービス単位数_ As Integer = 0
        ' Options are coded strings whose first character carries the choice. Throughout this
        ' class "2" in that position means the option is on.
        Ver4対応_サービスコード.Get_16_ServiceCode(Me.対象_XX_減算指定, "2" = Mid(Me._s有無_日常生活上の世話, 1, 1), i有無_生活行為向上リハ減算, i対象日_要介護度, Me.サービス開始_日時, Me.サービス終了_日時, サービス名, サービスコード, エラーメッセージ,
                c.詳細_通所リハ_施設区分(Me.サービス開始_日時), iCash事業所情報.詳細_通所リハ_施設区分_病院または老健, Me._sリハビリマネジメント加算)
        ' In assert mode, a lookup message ends construction before サービス名称 and サービスコード are
        ' assigned.
        If (isErrAssertなし = True) Then
            If (エラーメッセージ <> "") Then ErrMsg = エラーメッセージ : Exit Sub
        End If
        ' An empty service code does not stop construction in non-assert mode. The line is kept
        ' and flagged.
        Dim isあらかじめ開始_サービスコード未取得 As Boolean = ("" = サービスコード)
        ' Construction continues with an empty code, so the master lookup and the keys below are
        ' built from that empty code.
        If (isあらかじめ開始_サービスコード未取得 = True) Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)
        ' サービス名称 keeps the name from the first lookup. The master lookup below writes only into
        ' the local サービス名, which then feeds just the empty-name check.
        Me.サービス名称 = サービス名
        Me.サービスコード = サービスコード


        ' The name is overwritten with the master name for the service type plus code at the start
        ' date. A zero unit count is flagged below, but it is still stored in サービス単位数.
        Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(Me.サービス開始_日時, Me.サービス種類 & サービスコード, サービス名, サービス単位数_, Nothing, "")
        If (isErrAssertなし = True) Then
            If (エラーメッセージ <> "") Then ErrMsg = エラーメッセージ : Exit Sub
        End If
        Dim isあらかじめ開始_サービス名称取得不可 As Boolean = ("" = サービス名)
        If (isあらかじめ開始_サービス名称取得不可 = True) Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
        Dim isあらかじめ開始_サービス単位数取得不可 As Boolean = (0 = サービス単位数_)
        If (isあらかじめ開始_サービス単位数取得不可 = True) Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)
        ' The stored unit count is the one from the master lookup, even when it is zero.
        Me.サービス単位数 = サービス単位数_


        ' The funding list is adjusted once for the service type. The same result is passed to
        ' every detail entry below, for the base line and for the option rows alike.
        Dim list公費適用 As List(Of c請求_公費情報) = Adj公費リスト(iサービス種類_番号, i公費リスト)

        ' The base line gets one detail entry for the visit's date.
        Add明細行_日付リスト(Me, Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")


        ' Visits with the same office, service type, code, start and end times share this key, so
        ' they fold into one row of the usage sheet. Shape: office number, ".1.1.", type, code,
        ' start HM, end HM.
        Me.利用提供票用集計キー = Me.事業所番号 & ".1.1." & Me.サービス種類 & "." & Me.サービスコード & "." & FCLib.fc.d日付関係.時間HM(iサービス開始_日時, False) & "." & FCLib.fc.d日付関係.時間HM(iサービス終了_日時, False)
        ' The leading "1." and start time order the day's rows by start time on screen.
        Me.画面表示用ソートキー = "1." & FCLib.fc.d日付関係.時間HM(iサービス開始_日時, False) & "." & FCLib.fc.d日付関係.時間HM(iサービス終了_日時, False) & "." & _
            iサービス種類_番号 & "." & Me.FK_事業所 & "." & Me.サービスコード

        ' Option rows use ".2.5." in place of the base line's ".1.1.", so in the usage sheet they
        ' group apart from the visit rows of the same office and type.
        Dim options_jigyosyoSeikyuBangou_serviceCode_pre2 As String = ".2.5."
        ' option_Code is reused by every option block. Each block assigns it before building its
        ' row, and the three transport blocks share a single assignment made just before them.
        Dim option_Code As String = ""

        '【オプション】リハマネ加算
        If (True = Me.Isリハビリマネジメント加算_単独) Then
            Dim iカウントマネジメント_オプション行 As Integer
            ' The first character picks the grade even when the value also contains the standalone
            ' marker. Only 3 to 6 are mapped here, while the non-standalone path also maps 2, 7
            ' and 8.
            Dim s加算_value As String = Mid(Me._sリハビリマネジメント加算, 1, 1)

            Select Case s加算_value
                Case "3"
                    option_Code = Codeリハビリマネジメント加算Ⅱ１
                Case "4"
                    option_Code = Codeリハビリマネジメント加算Ⅱ２
                Case "5"
                    option_Code = Codeリハビリマネジメント加算Ⅲ１
                Case "6"
                    option_Code = Codeリハビリマネジメント加算Ⅲ２
            End Select
            ' Each option row is a new c請求_基本 with Me as its parent, plus its code, its key and
            ' its billing unit. The key is office number, ".2.5.", service type and code, with no
            ' times, so every visit carrying this option shares one key.
            _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                               en.スケジュール_算定単位.一月につき))
            ' Each option row receives its own detail entry right after it is added. The pattern
            ' is to take the index of the row just appended.
            iカウントマネジメント_オプション行 = _オプション行リスト.Count - 1
            ' The management row's detail entry uses the visit's times, like every other row, even
            ' though the row is billed monthly.
            Add明細行_日付リスト(_オプション行リスト(iカウントマネジメント_オプション行), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
            ' Only the standalone path changes the base line's unit, marking the whole line as
            ' billed once per month.
            Me.算定単位 = en.スケジュール_算定単位.一月につき
        Else
            '【オプション】理学療法士体制
            If ("2" = Mid(Me._s有無_理学療法士体制強化, 1, 1)) Then
                option_Code = Code理学療法士等体制強化加算
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.一回につき))
                Dim iカウント理学療法士_オプション行 = _オプション行リスト.Count - 1
                Add明細行_日付リスト(_オプション行リスト(iカウント理学療法士_オプション行), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
            End If
            '【オプション】入浴介助
            If ("2" = Mid(Me._s有無_入浴介助, 1, 1)) Then
                option_Code = Code入浴介助加算
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.一回につき))
                Dim iカウント入浴介助_オプション行 = _オプション行リスト.Count - 1
                Add明細行_日付リスト(_オプション行リスト(iカウント入浴介助_オプション行), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
            End If

            '【オプション】短期集中個別リハビリ加算
            If (cVal.Isあり(Me._s有無_短期集中個別リハビリ加算)) Then
                option_Code = Code短期集中リハビリ加算
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.一回につき))
                Dim iカウント口腔機能向上_オプション行 = _オプション行リスト.Count - 1
                Add明細行_日付リスト(_オプション行リスト(iカウント口腔機能向上_オプション行), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
                '摘要
                If (FCLib.mAdo.isNullDate(Me._s退院日)) Then
                Else
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = FCLib.fc.d日付関係.__西暦YYYYMMDD_内部用(Me._s退院日)
                End If
            End If

            '【オプション】栄養改善/栄養改善
            If (cVal.Isあり(Me._s有無_栄養改善)) Then '栄養改善
                option_Code = Code栄養改善加算
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.月2回限度))
                Dim iカウント栄養改善_オプション行 = _オプション行リスト.Count - 1
                Add明細行_日付リスト(_オプション行リスト(iカウント栄養改善_オプション行), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
            End If

            '【オプション】口腔機能向上
            If ("2" = Mid(Me._s有無_口腔機能向上, 1, 1)) Then
                option_Code = Code口腔機能向上加算
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.月2回限度))
                Dim iカウント口腔機能向上_オプション行 = _オプション行リスト.Count - 1
                Add明細行_日付リスト(_オプション行リスト(iカウント口腔機能向上_オプション行), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
            End If

            '【オプション】認知症短期集中リハビリテーション実施加算
            If ("2" = Mid(Me._s認知症短期集中リハビリ加算, 1, 1)) Then '1ヶ月に1度だけ可。一日に2度実施の場合、2段目で行う。
                option_Code = Code認知症短期集中リハ加算Ⅰ
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.一回につき))
                Dim iカウント認知症短期集中_オプション行 = _オプション行リスト.Count - 1
                Add明細行_日付リスト(_オプション行リスト(iカウント認知症短期集中_オプション行), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
            End If
            If ("3" = Mid(Me._s認知症短期集中リハビリ加算, 1, 1)) Then '1ヶ月に1度だけ可。一日に2度実施の場合、2段目で行う。
                option_Code = Code認知症短期集中リハ加算Ⅱ
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.一月につき))
                Dim iカウント認知症短期集中_オプション行 = _オプション行リスト.Count - 1
                Add明細行_日付リスト(_オプション行リスト(iカウント認知症短期集中_オプション行), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
            End If

            '【オプション】若年性認知症利用者受入加算
            If ("2" = Mid(Me.対象_XX_若年性認知症利用者受入加算, 1, 1)) Then
                option_Code = Code若年性認知症利用者受入加算
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.一回につき))
                Dim iカウント認知症短期集中_オプション行 = _オプション行リスト.Count - 1
                Add明細行_日付リスト(_オプション行リスト(iカウント認知症短期集中_オプション行), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
            End If

            '【オプション】サービス提供体制強化加算
            If ("4" = Mid(Me.対象_XX_サービス提供体制強化, 1, 1)) Then
                option_Code = Codeサービス提供体制加算Ⅰイ
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.一回につき))
                Dim iカウント認知症短期集中_オプション行 = _オプション行リスト.Count - 1
                Add明細行_日付リスト(_オプション行リスト(iカウント認知症短期集中_オプション行), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
            End If
            If ("2" = Mid(Me.対象_XX_サービス提供体制強化, 1, 1)) Then
                option_Code = Codeサービス提供体制加算Ⅰロ
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.一回につき))
                Dim iカウント認知症短期集中_オプション行 = _オプション行リスト.Count - 1
                Add明細行_日付リスト(_オプション行リスト(iカウント認知症短期集中_オプション行), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
            End If
            If ("3" = Mid(Me.対象_XX_サービス提供体制強化, 1, 1)) Then
                option_Code = Codeサービス提供体制加算Ⅱ
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.一回につき))
                Dim iカウント認知症短期集中_オプション行 = _オプション行リスト.Count - 1
                Add明細行_日付リスト(_オプション行リスト(iカウント認知症短期集中_オプション行), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
            End If

            '【オプション】重度療養管理加算
            If ("2" = Mid(Me._s有無_重度療養管理加算, 1, 1)) Then
                option_Code = Code重度療養管理加算
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.一回につき))
                Dim iカウント重度療養管理_オプション行 = _オプション行リスト.Count - 1
                Add明細行_日付リスト(_オプション行リスト(iカウント重度療養管理_オプション行), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
                ' Only the first character of the patient state is kept, converted to half-width.
                _オプション行リスト(_オプション行リスト.Count - 1).摘要 = StrConv(Mid(_s摘要_重度療養加算_利用者の状態, 1, 1), VbStrConv.Narrow)
            End If

            '【オプション】通所介護の送迎減算　摘要に実際の施設名を記載します
            option_Code = Code送迎減算
            If (en.送迎減算.送迎 = val通所_送迎減算) Then
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.一回につき))
                ' With both pickup and drop-off, the same reduction row gets two detail entries
                ' for the day. Pickup only or drop-off only gets one.
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
                ' The row's 摘要 is copied from the base line's 摘要.
                _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
            End If
            If (en.送迎減算.迎えのみ = val通所_送迎減算) Then
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.一回につき))
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
                _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
            End If
            If (en.送迎減算.送りのみ = val通所_送迎減算) Then
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.一回につき))
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
                _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
            End If

            ' The same-building row is built into a local first. It is still the last row in the
            ' list when its 摘要 is set, so both references point to the same row.
            If ("2" = Mid(Me.対象_XX_同一建物居住減算, 1, 1)) Then
                option_Code = Code同一建物減算
                Dim o As New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.一回につき)
                _オプション行リスト.Add(o)
                Add明細行_日付リスト(o, Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
                _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
            End If

            'リハビリマネジメント加算 ==================================
            If ("2" = Mid(Me._sリハビリマネジメント加算, 1, 1)) Then
                option_Code = Codeリハビリマネジメント加算Ⅰ
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.一月につき))
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
            End If
            If ("3" = Mid(Me._sリハビリマネジメント加算, 1, 1)) Then
                option_Code = Codeリハビリマネジメント加算Ⅱ１
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.一月につき))
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
            End If
            If ("4" = Mid(Me._sリハビリマネジメント加算, 1, 1)) Then
                option_Code = Codeリハビリマネジメント加算Ⅱ２
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.一月につき))
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
            End If
            If ("5" = Mid(Me._sリハビリマネジメント加算, 1, 1)) Then
                option_Code = Codeリハビリマネジメント加算Ⅲ１
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.一月につき))
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
            End If
            If ("6" = Mid(Me._sリハビリマネジメント加算, 1, 1)) Then
                option_Code = Codeリハビリマネジメント加算Ⅲ２
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.一月につき))
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
            End If
            If ("7" = Mid(Me._sリハビリマネジメント加算, 1, 1)) Then
                option_Code = Codeリハビリマネジメント加算Ⅳ１
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.一月につき))
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
            End If
            If ("8" = Mid(Me._sリハビリマネジメント加算, 1, 1)) Then
                option_Code = Codeリハビリマネジメント加算Ⅳ２
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.一月につき))
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
            End If
            ' The VISIT number lands on the last row added, which at this point is the Ⅳ row just
            ' appended for 7 or 8. An empty number leaves 摘要 untouched.
            If ("7" = Mid(Me._sリハビリマネジメント加算, 1, 1)) OrElse ("8" = Mid(Me._sリハビリマネジメント加算, 1, 1)) Then
                If Not String.IsNullOrEmpty(Me._sVISIT登録番号) Then
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me._sVISIT登録番号
                End If
            End If

            '【オプション】 生活行為向上リハ加算
            If ("2" = Mid(Me._s生活行為向上リハ加算, 1, 1)) Then '1ヶ月に1度だけ可。一日に2度実施の場合、2段目で行う。
                option_Code = Code生活行為向上リハ加算１
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.一月につき))
                Dim iカウント生活行為向上リハ加算_オプション行 = _オプション行リスト.Count - 1
                Add明細行_日付リスト(_オプション行リスト(iカウント生活行為向上リハ加算_オプション行), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
            End If
            If ("3" = Mid(Me._s生活行為向上リハ加算, 1, 1)) Then '1ヶ月に1度だけ可。一日に2度実施の場合、2段目で行う。
                option_Code = Code生活行為向上リハ加算２
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.一月につき))
                Dim iカウント生活行為向上リハ加算_オプション行 = _オプション行リスト.Count - 1
                Add明細行_日付リスト(_オプション行リスト(iカウント生活行為向上リハ加算_オプション行), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
            End If

            ' The moderate and severe care structure add-on is billed per visit, while social
            ' participation below is billed per day. Both are tested through cVal.Isあり.
            If cVal.Isあり(Me._s有無_中重度者ケア体制加算) Then
                option_Code = Code中重度者ケア体制加算
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.一回につき))
                Dim intカウント As Integer = _オプション行リスト.Count - 1
                Add明細行_日付リスト(_オプション行リスト(intカウント), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
            End If


            If cVal.Isあり(Me._s有無_社会参加支援加算) Then
                option_Code = Code社会参加支援加算
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.一日につき))
                Dim intカウント As Integer = _オプション行リスト.Count - 1
                Add明細行_日付リスト(_オプション行リスト(intカウント), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
            End If

            '栄養スクリーニング加算
            If ("2" = Mid(Me._s栄養スクリーニング加算, 1, 1)) Then
                option_Code = Code栄養スクリーニング加算
                _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                                                   en.スケジュール_算定単位.月1回限度))
                Dim iカウント As Integer = _オプション行リスト.Count - 1
                Add明細行_日付リスト(_オプション行リスト(iカウント), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
            End If

            If (cVal.Isあり(Me._s有無_リハ提供体制加算)) Then
                ' The service type number 16 and the visit times give a duration value that picks
                ' a band. Each band is bounded below inclusively and above exclusively: 180–239 Ⅰ,
                ' 240–299 Ⅱ, 300–359 Ⅲ, 360–419 Ⅳ, 420 and up Ⅴ. For example, 250 gives Ⅱ. Below
                ' 180 no row is added.
                Dim 開始から終了まで_時間分数_未満か以上 As Integer = Ver4対応_サービスコード.Get時間分数_未満か以上(16, iサービス開始_日時, iサービス終了_日時)
                ' The bands follow one another without gaps, so only values under 180 reach the
                ' Else.
                If 180 <= 開始から終了まで_時間分数_未満か以上 And 開始から終了まで_時間分数_未満か以上 < 240 Then
                    option_Code = Codeリハ提供体制加算Ⅰ
                ElseIf 240 <= 開始から終了まで_時間分数_未満か以上 And 開始から終了まで_時間分数_未満か以上 < 300 Then
                    option_Code = Codeリハ提供体制加算Ⅱ
                ElseIf 300 <= 開始から終了まで_時間分数_未満か以上 And 開始から終了まで_時間分数_未満か以上 < 360 Then
                    option_Code = Codeリハ提供体制加算Ⅲ
                ElseIf 360 <= 開始から終了まで_時間分数_未満か以上 And 開始から終了まで_時間分数_未満か以上 < 420 Then
                    option_Code = Codeリハ提供体制加算Ⅳ
                ElseIf 420 <= 開始から終了まで_時間分数_未満か以上 Then
                    option_Code = Codeリハ提供体制加算Ⅴ
                Else
                    option_Code = String.Empty
                End If

                ' An empty code from the Else branch skips the row. A duration value under 180
                ' therefore adds nothing, even though the option is on.
                If Not String.IsNullOrEmpty(option_Code) Then
                    _オプション行リスト.Add(New c請求_基本(Me, option_Code, Me.事業所番号 & options_jigyosyoSeikyuBangou_serviceCode_pre2 & Me.サービス種類 & "." & option_Code,
                        en.スケジュール_算定単位.一回につき))
                    Dim intカウント As Integer = _オプション行リスト.Count - 1
                    Add明細行_日付リスト(_オプション行リスト(intカウント), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費適用, True, 1, False, Nothing, "", "")
                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' An index outside the list returns Nothing instead of throwing. Callers can step through the
    ''' rows until they get Nothing.
    ''' </summary>
    Public Overrides Function Getオプション行リスト(ByVal i行番号 As Integer) As c請求_基本
        Dim iオプション行 As Integer = i行番号
        ' For example, with three rows, indexes 0 to 2 return rows, while 3 or -1 return Nothing.
        If 0 <= iオプション行 AndAlso iオプション行 < _オプション行リスト.Count Then
            Return _オプション行リスト(iオプション行)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' The weekly record copies only the option selections and the same-building flag. Visit times
    ''' are not set here.
    ''' </summary>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        ' This method and スケジュールから月間DBデータ設定 copy the same set of option fields. A new option field
        ' has to be added to both to be carried into both records.
        Dim db As New c週間DB_データ
        db.対象_サービス種類 = サービス種類
        With db
            .対象_XX_同一建物居住減算 = Me.対象_XX_同一建物居住減算
            .対象_通所_入浴 = _s有無_入浴介助
            .対象_通所_栄養改善サービス = _s有無_栄養改善
            .対象_通所_口腔機能向上 = _s有無_口腔機能向上
            .対象_16_療法士体制強化 = _s有無_理学療法士体制強化
            .対象_16_リハビリマネジメント加算 = _sリハビリマネジメント加算
            .対象_16_短期集中リハ = _s有無_短期集中個別リハビリ加算
            ' The dementia value goes to 対象_16_認知症短期集中リハ here, but to 対象_16_認知症短期集中 in the monthly
            ' record.
            .対象_16_認知症短期集中リハ = _s認知症短期集中リハビリ加算
            .対象_16_月単位_退院日 = _s退院日
            .対象_XX_サービス提供体制強化加算 = Me.対象_XX_サービス提供体制強化
            .対象_XX_若年性認知症利用者受入加算 = Me.対象_XX_若年性認知症利用者受入加算
            .対象_XX_中山間地域利用者加算 = Me.対象_XX_中山間地域利用者
            .対象_16_重度療養管理加算 = _s有無_重度療養管理加算
            .対象_16_重度療養加算_摘要_利用者の状態 = _s摘要_重度療養加算_利用者の状態
            .対象_16_生活行為向上リハ加算 = Me._s生活行為向上リハ加算
            .対象_16_生活リハ後の継続減算 = Me._s有無_生活行為向上リハ減算
            .対象_16_中重度者ケア体制加算 = _s有無_中重度者ケア体制加算
            .対象_16_社会参加支援加算 = _s有無_社会参加支援加算
            .対象_XX_栄養スクリーニング加算 = Me._s栄養スクリーニング加算
            .対象_16_リハ提供体制加算 = _s有無_リハ提供体制加算
            .VISIT登録番号 = Me._sVISIT登録番号
        End With
        Return db
    End Function

    ''' <summary>
    ''' The monthly record moves the visit to day i日付 of the start's year and month, keeping the
    ''' start and end clock times. For example, a visit starting on the 5th with i日付 = 12 gives the
    ''' 12th at the same times. DateSerial rolls an out-of-range day into the next month. The end
    ''' time also uses the start's year and month.
    ''' </summary>
    Public Overrides Function スケジュールから月間DBデータ設定(ByVal i日付 As Integer) As c月間DB_データ
        ' Each call builds a fresh record, so one instance can fill several days by calling this
        ' once per day.
        Dim db As New c月間DB_データ
        db.対象_サービス種類 = サービス種類
        With db
            ' Year and month come only from the start time, so the day argument is the only date
            ' part the caller controls.
            Dim 年_西暦 As Integer = FCLib.fc.d日付関係.西暦Y_Int(サービス開始_日時)
            Dim 月 As Integer = FCLib.fc.d日付関係.西暦M_Int(サービス開始_日時)
            Dim 時間M As String = ""
            時間M = FCLib.fc.d日付関係.時間HM(サービス開始_日時, False)
            .対象_XX_同一建物居住減算 = Me.対象_XX_同一建物居住減算

            ' The DateSerial result is turned to text and joined with the HM string before
            ' FCLib.DateJp.CDate parses it. The result depends on that combined text parsing back
            ' as a date and time.
            .サービス開始日時 = FCLib.DateJp.CDate(DateSerial(年_西暦, 月, i日付) & " " & 時間M)
            時間M = FCLib.fc.d日付関係.時間HM(サービス終了_日時, False)
            .サービス終了日時 = FCLib.DateJp.CDate(DateSerial(年_西暦, 月, i日付) & " " & 時間M)

            .対象_通所_入浴 = _s有無_入浴介助
            .対象_通所_栄養改善サービス = _s有無_栄養改善
            .対象_通所_口腔機能向上 = _s有無_口腔機能向上
            .対象_16_療法士体制強化 = _s有無_理学療法士体制強化
            .対象_16_リハビリマネジメント加算 = _sリハビリマネジメント加算
            .対象_16_短期集中リハ = _s有無_短期集中個別リハビリ加算
            .対象_16_認知症短期集中 = _s認知症短期集中リハビリ加算
            .対象_16_月単位_退院日 = _s退院日
            .対象_XX_サービス提供体制強化加算 = Me.対象_XX_サービス提供体制強化
            .対象_XX_若年性認知症利用者受入加算 = Me.対象_XX_若年性認知症利用者受入加算
            .対象_XX_中山間地域利用者加算 = Me.対象_XX_中山間地域利用者
            .対象_16_重度療養管理加算 = _s有無_重度療養管理加算
            .対象_16_重度療養加算_摘要_利用者の状態 = _s摘要_重度療養加算_利用者の状態

            .対象_16_生活行為向上リハ加算 = Me._s生活行為向上リハ加算
            .対象_16_生活リハ後の継続減算 = Me._s有無_生活行為向上リハ減算
            .対象_16_中重度者ケア体制加算 = _s有無_中重度者ケア体制加算
            .対象_16_社会参加支援加算 = _s有無_社会参加支援加算

            .対象_XX_栄養スクリーニング加算 = Me._s栄養スクリーニング加算
            .対象_16_リハ提供体制加算 = _s有無_リハ提供体制加算
            .VISIT登録番号 = Me._sVISIT登録番号
        End With
        Return db
    End Function

    ''' <summary>
    ''' This also matches "：単独Ⅱ" and "：単独Ⅲ", since both contain the base value.
    ''' </summary>
    Public Overrides ReadOnly Property Isリハビリマネジメント加算_単独 As Boolean
        Get
            ' Contains is called on the field directly, so it must already be assigned when this
            ' is read. The constructor stores it before the first use.
            Return _sリハビリマネジメント加算.Contains(リハマネ加算_単独_設定値)
        End Get
    End Property

    ''' <summary>
    ''' The marker is a full-width colon followed by 単独.
    ''' </summary>
    Public Const リハマネ加算_単独_設定値 As String = "：単独"
    Public Const リハマネ加算_単独Ⅱ_設定値 As String = "：単独Ⅱ"
    Public Const リハマネ加算_単独Ⅲ_設定値 As String = "：単独Ⅲ"

    ''' <summary>
    ''' These shared codes have no initializer, so they are Nothing until assigned. They must be set
    ''' before any instance is built, or option rows are created with a Nothing code.
    ''' </summary>
    Public Shared Code理学療法士等体制強化加算 As String
    Public Shared Code入浴介助加算 As String
    Public Shared Codeリハビリマネジメント加算Ⅰ As String
    Public Shared Code認知症短期集中リハ加算Ⅰ As String
    Public Shared Code栄養改善加算 As String
    Public Shared Code口腔機能向上加算 As String
    Public Shared Code若年性認知症利用者受入加算 As String

    Public Shared Codeサービス提供体制加算Ⅰイ As String
    Public Shared Codeサービス提供体制加算Ⅰロ As String
    Public Shared Codeサービス提供体制加算Ⅱ As String
    Public Shared Code重度療養管理加算 As String
    Public Shared Code同一建物減算 As String
    Public Shared Code送迎減算 As String
    Public Shared Code処遇改善加算Ⅰ As String
    Public Shared Code処遇改善加算Ⅱ As String
    Public Shared Code処遇改善加算Ⅲ As String
    Public Shared Code処遇改善加算Ⅳ As String
    Public Shared Code処遇改善加算Ⅴ As String

    Public Shared Code処遇改善加算Ⅰ_H2903 As String
    Public Shared Code処遇改善加算Ⅱ_H2903 As String
    Public Shared Code処遇改善加算Ⅲ_H2903 As String
    Public Shared Code処遇改善加算Ⅳ_H2903 As String

    Public Shared Code中山間地域利用者加算 As String

    Public Shared Codeリハビリマネジメント加算Ⅱ１ As String
    Public Shared Codeリハビリマネジメント加算Ⅱ２ As String
    Public Shared Codeリハビリマネジメント加算Ⅲ１ As String
    Public Shared Codeリハビリマネジメント加算Ⅲ２ As String
    Public Shared Codeリハビリマネジメント加算Ⅳ１ As String
    Public Shared Codeリハビリマネジメント加算Ⅳ２ As String

    Public Shared Code短期集中リハビリ加算 As String
    Public Shared Code認知症短期集中リハ加算Ⅱ As String

    Public Shared Code生活行為向上リハ加算１ As String
    Public Shared Code生活行為向上リハ加算２ As String
    Public Shared Code中重度者ケア体制加算 As String
    Public Shared Code社会参加支援加算 As String

    Public Shared Code栄養スクリーニング加算 As String
    Public Shared Codeリハ提供体制加算Ⅰ As String
    Public Shared Codeリハ提供体制加算Ⅱ As String
    Public Shared Codeリハ提供体制加算Ⅲ As String
    Public Shared Codeリハ提供体制加算Ⅳ As String
    Public Shared Codeリハ提供体制加算Ⅴ As String


    Public Shared Code特定処遇改善加算Ⅰ As String
    Public Shared Code特定処遇改善加算Ⅱ As String


    ''' <summary>
    ''' Option fields hold the caller's coded strings unchanged. The constructor reads only their
    ''' first character, so any text after it does not change which row is chosen.
    ''' </summary>
    Public _s有無_日常生活上の世話 As String = ""
    Public _s有無_入浴介助 As String = ""
    Public _s有無_栄養改善 As String = ""
    Public _s有無_口腔機能向上 As String = ""
    ''' <summary>
    ''' Fields without an initializer are Nothing until the constructor assigns them from its
    ''' parameters.
    ''' </summary>
    Public _s有無_理学療法士体制強化 As String
    Public _s有無_重度療養管理加算 As String

    ''' <summary>
    ''' Nothing for a Date is Date.MinValue, and the constructor overwrites it with the caller's
    ''' discharge date.
    ''' </summary>
    Public _s退院日 As Date = Nothing
    Public _s摘要_重度療養加算_利用者の状態 As String '摘要は、通所リハ用に、サービス中ではなくここに置く
    Public _sリハビリマネジメント加算 As String
    Public _s有無_短期集中個別リハビリ加算 As String

    Public _s認知症短期集中リハビリ加算 As String = ""

    Public _s生活行為向上リハ加算 As String
    Public _s有無_生活行為向上リハ減算 As String
    Public _s有無_中重度者ケア体制加算 As String
    Public _s有無_社会参加支援加算 As String
    Public _s栄養スクリーニング加算 As String = ""
    Public _s有無_リハ提供体制加算 As String

    Public _sVISIT登録番号 As String = ""
    Public _週間データ用_曜日 As String = ""
    ''' <summary>
    ''' These are the option rows in the order the constructor adds them, and Getオプション行リスト indexes
    ''' into them. Each row is a c請求_基本 made with Me as its parent.
    ''' </summary>
    Public _オプション行リスト As New List(Of c請求_基本)

End Class
