' Builds one monthly schedule row for short-term 小規模多機能 use from a care-insurance record. The
' constructor passes office data from the record's cached office info to c請求_基本, then validates
' the care level, office, start and end times and reduction code. It then looks up the service
' code, name and unit count, adds per-day detail rows, and appends one add-on row per matching 加算
' flag to _オプション行リスト. Getオプション行リスト hands those add-on rows out by index. The two DB functions
' write the stored record back into weekly or monthly data.
Imports FCLib
Public Class c月間スケジュール68_小規模多機能_短期利用
    Inherits c請求_基本
    '----------------------------------------------------------------
    Public Shared Codeサービス提供体制加算Ⅰイ,
        Codeサービス提供体制加算Ⅰロ,
        Codeサービス提供体制加算Ⅱ,
        Codeサービス提供体制加算Ⅲ,
        Code処遇改善加算Ⅰ,
        Code処遇改善加算Ⅱ,
        Code処遇改善加算Ⅲ,
        Code処遇改善加算Ⅳ,
        Code処遇改善加算Ⅴ,
        Code処遇改善加算Ⅰ_H2903,
        Code処遇改善加算Ⅱ_H2903,
        Code処遇改善加算Ⅲ_H2903,
        Code処遇改善加算Ⅳ_H2903, _
        Code生活機能向上連携加算Ⅰ, _
        Code生活機能向上連携加算Ⅱ, _
        Code特定処遇改善加算Ⅰ, _
        Code特定処遇改善加算Ⅱ As String

    ''' <summary>
    ''' Filled only by the constructor, in check order: 生活機能向上連携 Ⅰ or Ⅱ, then one サービス提供体制 row. Each
    ''' group tests the first character of a single string, so at most one row per group is added,
    ''' giving at most two rows.
    ''' </summary>
    Public _オプション行リスト As New List(Of c請求_基本) From {}

    '----------------------------------------------------------------
    Public _s介護保険情報_小規模多機能_短期利用 As c介護保険_00基本

    '----------------------------------------------------------------
    Public Sub New(ByVal isErrAssertなし As Boolean,
                   ByVal i更新キー As String,
                   ByVal i公費リスト As List(Of c請求_公費情報),
                   ByVal i介護保険情報 As c介護保険_00基本)

        ' Office name, phone and address come from the record's cached office info. The address is
        ' the prefecture, city and two "other" parts joined with no separator. 送迎減算 is passed as
        ' 不明 with an empty string after it.
        MyBase.New(i更新キー,
                   i介護保険情報.dbFK_サービス事業所,
                   i介護保険情報._pCash事業所情報.事業所番号,
                   i介護保険情報._pCash事業所情報.地域区分,
                   i介護保険情報._pCash事業所情報.事業区分,
                   i介護保険情報._pCash事業所情報.GetMeisyoByService,
                   i介護保険情報._pCash事業所情報.GetKobetuMeisyo(CInt(i介護保険情報._pサービス種類)),
                   i介護保険情報._pCash事業所情報.名称,
                   i介護保険情報._pCash事業所情報.住所_郵便番号,
                   i介護保険情報._pCash事業所情報.住所_都道府県 & i介護保険情報._pCash事業所情報.住所_市区町村 & i介護保険情報._pCash事業所情報.住所_その他 & i介護保険情報._pCash事業所情報.住所_その他2,
                   i介護保険情報._pCash事業所情報.TEL,
                   i介護保険情報._pCash事業所情報.FAX,
                   i介護保険情報._pCash事業所情報.GetKobetuWaribiki(CInt(i介護保険情報._pサービス種類)),
                   i介護保険情報.dbM減算区分,
                   i介護保険情報._pCash事業所情報.GetKobetuTokutiKasan(CInt(i介護保険情報._pサービス種類)),
                   cVal.Is該当(i介護保険情報.db中山間事業所加算),
                   cVal.Is該当(i介護保険情報.db中山間利用者加算),
                   i介護保険情報.dbサービス提供体制加算,
                   False,
                   i介護保険情報.db処遇改善加算,
                   i介護保険情報.db特定処遇改善加算,
                   cVal.Is該当(i介護保険情報.dbM同一居住減算),
                   en.送迎減算.不明,
                   "",
                   CStr(i介護保険情報._pサービス種類),
                   i介護保険情報.dbFK_利用者,
                   i介護保険情報.dbサービス開始日時
                   )


        ' A c介護保険_69 record switches the care-level check below to 要支援. Any record that is neither
        ' type makes the Else cast fail, so construction throws.
        Dim is予防 As Boolean = TypeOf (i介護保険情報) Is c介護保険_69予防小規模多機能_短期利用
        If is予防 Then
            _s介護保険情報_小規模多機能_短期利用 = CType(i介護保険情報, c介護保険_69予防小規模多機能_短期利用)
        Else
            _s介護保険情報_小規模多機能_短期利用 = CType(i介護保険情報, c介護保険_68小規模多機能_短期利用)
        End If

        ' The stored record is the same object as i介護保険情報, only typed differently, so fields read
        ' here match the argument.
        With _s介護保険情報_小規模多機能_短期利用

            サービス開始_日時 = .dbサービス開始日時
            サービス終了_日時 = .dbサービス終了日時

            Dim sServiceName As String = Getサービス種類名称(i介護保険情報._pサービス種類, en.Getサービス種類名称_オプション.番号つき, False)

            Dim bエラー_事業所, bエラー_Ⅱ日付, bエラー_Ⅰ日付, bエラー_職員不足, bエラー_終了日付 As Boolean

            '【算定回数】条件
            算定単位 = en.スケジュール_算定単位.一日につき

            '要支援の状態記号
            Dim i要支援状態区分 As Integer = 0
            ' Takes the last character of the care level and narrows full-width digits before
            ' converting, e.g. "要支援２" gives "２", then "2". An empty level keeps 0.
            If ("" <> ._pM要介護度) Then
                i要支援状態区分 = CInt(fc.ToInt(StrConv(Mid(._pM要介護度, Len(._pM要介護度)), vbNarrow)))
            End If

            ' Cleared first, so after any early Exit Sub below ErrMsg holds only the message from
            ' the first failing check.
            ErrMsg = ""
            bエラー_Ⅰ日付 = False
            ' Checked only when a start date exists. The first three characters must be "要支援" for
            ' the preventive record and "要介護" otherwise, so "要介護3" on a 69 record is an error.
            If mAdo.isNullDate(.dbサービス開始日時) Then
                'なにもしない
            Else
                If is予防 Then
                    bエラー_Ⅰ日付 = (("要支援" <> Mid(._pM要介護度, 1, 3)))
                Else
                    bエラー_Ⅰ日付 = (("要介護" <> Mid(._pM要介護度, 1, 3)))
                End If
            End If

            ' The care-level error code is recorded before the isErrAssertなし branch, so it is set
            ' in both modes.
            If bエラー_Ⅰ日付 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_要介護度)
            bエラー_事業所 = ("" = ._pCash事業所情報.PK_サービス事業者)

            bエラー_Ⅱ日付 = (mAdo.isNullDate(.dbサービス開始日時))

            ' Despite its b prefix this is a 0/1 number. It becomes 1 when the end time is missing
            ' or not after the start; equal times, e.g. 10:00 to 10:00, count as an error.
            Dim bサービス終了日_エラー = 0
            If (Not mAdo.isNullDate(.dbサービス終了日時)) AndAlso
                .dbサービス開始日時 < .dbサービス終了日時 Then bサービス終了日_エラー = 0 Else bサービス終了日_エラー = 1

            bエラー_終了日付 = (bサービス終了日_エラー <> 0)

            ' True only for a non-empty reduction code containing none of "なし", "超" or "欠". For
            ' example, "" and "定員超過" give False, while any other non-empty text gives True.
            bエラー_職員不足 = (.dbM減算区分 <> "") And (0 = InStr(.dbM減算区分, "なし") And
                                                      0 = InStr(.dbM減算区分, "超") And
                                                      0 = InStr(.dbM減算区分, "欠"))
            ' In assert mode the first failing check in the order care level, office, start, end
            ' sets ErrMsg and leaves the object without service code or rows. The staff check is
            ' not part of that chain. Otherwise each failure only adds an error code and
            ' construction continues.
            If isErrAssertなし Then
                If bエラー_Ⅰ日付 Then
                    ErrMsg = "指定の日付は、要介護度が異なるため「" & Getサービス種類名称(._pサービス種類, en.Getサービス種類名称_オプション.番号なし, False) & "」をスケジュールできません" : Exit Sub
                ElseIf bエラー_事業所 Then
                    ErrMsg = "事業所を指定してください" : Exit Sub
                ElseIf bエラー_Ⅱ日付 Then
                    ErrMsg = "開始時間を指定してください" : Exit Sub
                ElseIf bエラー_終了日付 Then
                    ErrMsg = "終了時間を指定してください" : Exit Sub
                End If
            Else
                If bエラー_事業所 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_事業所未指定)
                If bエラー_Ⅱ日付 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
                If bエラー_終了日付 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
                If bエラー_職員不足 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_職員欠員または定員超過)

            End If

            Dim sサービスCode, s名称ForCheck, sエラーMsg As String
            sサービスCode = ""
            s名称ForCheck = ""
            sエラーMsg = ""

            Dim i基本サービス単位数 As Integer = 0
            ' The master lookup runs on the stored record; its _pエラーメッセージ is read right after.
            c介護保険_マスター情報取得.s_Get介護保険情報_コードと名称(_s介護保険情報_小規模多機能_短期利用)
            sエラーMsg = _s介護保険情報_小規模多機能_短期利用._pエラーメッセージ

            ' In assert mode a lookup message skips everything below (code, units, detail and
            ' add-on rows) without Exit Sub. Outside assert mode the message is ignored.
            If (isErrAssertなし And (sエラーMsg <> "")) Then
                ErrMsg = sエラーMsg

            Else
                ' An empty code is flagged but still assigned, so processing goes on with it.
                If "" = .dbMサービスコード Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)
                サービスコード = .dbMサービスコード

                サービス名称 = .dbMサービス名称

                '基本サービス単位数の取得
                Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(.dbサービス開始日時, CStr(._intサービス種類) & .dbMサービスコード, s名称ForCheck, i基本サービス単位数, Date.MinValue, "")
                ' The unit lookup key is the service type number followed by the code, e.g. type
                ' 68 and code "1111" give "681111". A missing name or 0 units only adds an error
                ' code, and 0 is still stored.
                If "" = s名称ForCheck Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
                If 0 = i基本サービス単位数 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)
                サービス単位数 = i基本サービス単位数
                '介護保険割引
                If 0D <> ._pCash事業所情報.GetKobetuWaribiki(._pサービス種類) Then
                    摘要 = 摘要 & ._pCash事業所情報.GetKobetuWaribiki(._pサービス種類) & "%"
                End If

                '公費
                Dim adj公費リスト As List(Of c請求_公費情報) = c請求_基本.Adj公費リスト(._pサービス種類, i公費リスト)

                '日割
                Dim d開始M日付, d終了M日付 As DateTime
                d開始M日付 = Nothing
                d終了M日付 = Nothing
                If ._pIs日割タイプ Then
                    d開始M日付 = fc.d日付関係.西暦YMD_Date日指定(.dbサービス開始日時, .dbM日割_開始日付)
                    d終了M日付 = fc.d日付関係.西暦YMD_Date日指定(.dbサービス終了日時, .dbM日割_終了日付)
                End If

                ' The record must also be a c介護保険_73_75_77_共通. The two carry-over dates are
                ' assigned before Add明細行_日付リスト runs for this row.
                _小規模系_短期利用_前月以前の入所日 = CType(i介護保険情報, c介護保険_73_75_77_共通).db短期利用_前月以前の入所日
                _小規模系_短期利用_翌月以降の退所日 = CType(i介護保険情報, c介護保険_73_75_77_共通).db短期利用_翌月以降の退所日
                ' Adds this row's detail entries for the whole start-to-end span with count 1. The
                ' add-on rows below pass True in the same position.
                Add明細行_日付リスト(Me, .dbサービス開始日時, .dbサービス終了日時, , adj公費リスト, False, 1)


                '加算項目
                Dim s行No As String = ".1.1."
                ' Format: 事業所番号 + ".1.1." + type + "." + code + "." + start HM + "." + end HM,
                ' e.g. office X, type 68, code C gives "X.1.1.68.C.<start>.<end>".
                Me.利用提供票用集計キー = _s介護保険情報_小規模多機能_短期利用._pCash事業所情報.事業所番号 &
                                      s行No &
                                      CStr(_s介護保険情報_小規模多機能_短期利用._pサービス種類) & "." &
                                      サービスコード & "." &
                                      fc.d日付関係.時間HM(Me.サービス開始_日時) & "." & fc.d日付関係.時間HM(Me.サービス終了_日時)
                ' Sort key: "1.", then the start and end times, the type number and the office FK.
                Me.画面表示用ソートキー = "1." &
                                            fc.d日付関係.時間HM(Me.サービス開始_日時) & "." & fc.d日付関係.時間HM(Me.サービス終了_日時) & "." &
                                            CStr(_s介護保険情報_小規模多機能_短期利用._intサービス種類) & "." & _s介護保険情報_小規模多機能_短期利用.dbFK_サービス事業所
                ' Add-on keys use ".1.2." in place of ".1.1." and end with the add-on code rather
                ' than times, so they never match the base row's key.
                s行No = ".1.2."
                Dim s処遇改善加算名称 As String = ""

                ' Despite its name, s処遇改善加算名称 holds whichever add-on code applies. A first
                ' character of "2" selects 生活機能向上連携 Ⅰ, counted per month.
                If ("2" = Mid(CType(i介護保険情報, c介護保険_73_75_77_共通).db生活機能向上連携加算, 1, 1)) Then
                    s処遇改善加算名称 = Code生活機能向上連携加算Ⅰ
                    ' The new row is built from Me, so it shares this row's office and record
                    ' data.
                    _オプション行リスト.Add(New c請求_基本(Me, s処遇改善加算名称, _s介護保険情報_小規模多機能_短期利用._pCash事業所情報.事業所番号 & s行No &
                                                                CStr(_s介護保険情報_小規模多機能_短期利用._pサービス種類) & "." & s処遇改善加算名称, en.スケジュール_算定単位.一月につき, , , True))
                    ' Count - 1 addresses the row just added. Its detail entries cover the same
                    ' span as the base row.
                    Add明細行_日付リスト(Me._オプション行リスト(_オプション行リスト.Count - 1),
                                    サービス開始_日時, サービス終了_日時,
                                    , adj公費リスト, True, 1)
                    ' Copied after the base row's discount note was appended, so any "%" note
                    ' carries over to the add-on row.
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要

                End If
                ' A first character of "3" selects 生活機能向上連携 Ⅱ, also counted per month. It is built
                ' exactly like the Ⅰ row.
                If ("3" = Mid(CType(i介護保険情報, c介護保険_73_75_77_共通).db生活機能向上連携加算, 1, 1)) Then
                    s処遇改善加算名称 = Code生活機能向上連携加算Ⅱ
                    _オプション行リスト.Add(New c請求_基本(Me, s処遇改善加算名称,
                                                                _s介護保険情報_小規模多機能_短期利用._pCash事業所情報.事業所番号 & s行No &
                                                                CStr(_s介護保険情報_小規模多機能_短期利用._pサービス種類) & "." & s処遇改善加算名称, en.スケジュール_算定単位.一月につき, , , True))

                    Add明細行_日付リスト(Me._オプション行リスト(_オプション行リスト.Count - 1),
                                    サービス開始_日時, サービス終了_日時,
                                    , adj公費リスト, True, 1)
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要

                End If
                ' サービス提供体制 is mapped by first character: "5" gives Ⅰイ, "2" Ⅰロ, "3" Ⅱ and "4" Ⅲ.
                ' All are counted per day. Any other character, or an empty string, adds no row.
                If ("5" = Mid(.dbサービス提供体制加算, 1, 1)) Then
                    s処遇改善加算名称 = Codeサービス提供体制加算Ⅰイ
                    _オプション行リスト.Add(New c請求_基本(Me, s処遇改善加算名称,
                                                                _s介護保険情報_小規模多機能_短期利用._pCash事業所情報.事業所番号 & s行No &
                                                                CStr(_s介護保険情報_小規模多機能_短期利用._pサービス種類) & "." & s処遇改善加算名称, en.スケジュール_算定単位.一日につき, , , True))
                    Add明細行_日付リスト(Me._オプション行リスト(_オプション行リスト.Count - 1),
                                    サービス開始_日時, サービス終了_日時,
                                    , adj公費リスト, True, 1)
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要


                End If

                ' "2" selects Ⅰロ.
                If ("2" = Mid(.dbサービス提供体制加算, 1, 1)) Then
                    s処遇改善加算名称 = Codeサービス提供体制加算Ⅰロ
                    _オプション行リスト.Add(New c請求_基本(Me, s処遇改善加算名称,
                                                                _s介護保険情報_小規模多機能_短期利用._pCash事業所情報.事業所番号 & s行No &
                                                                CStr(_s介護保険情報_小規模多機能_短期利用._pサービス種類) & "." & s処遇改善加算名称, en.スケジュール_算定単位.一日につき, , , True))

                    Add明細行_日付リスト(Me._オプション行リスト(_オプション行リスト.Count - 1),
                                    サービス開始_日時, サービス終了_日時,
                                    , adj公費リスト, True, 1)
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要


                End If

                ' "3" selects Ⅱ.
                If ("3" = Mid(.dbサービス提供体制加算, 1, 1)) Then
                    s処遇改善加算名称 = Codeサービス提供体制加算Ⅱ
                    _オプション行リスト.Add(New c請求_基本(Me, s処遇改善加算名称,
                                                                _s介護保険情報_小規模多機能_短期利用._pCash事業所情報.事業所番号 & s行No &
                                                                CStr(_s介護保険情報_小規模多機能_短期利用._pサービス種類) & "." & s処遇改善加算名称, en.スケジュール_算定単位.一日につき, , , True))

                    Add明細行_日付リスト(Me._オプション行リスト(_オプション行リスト.Count - 1),
                                    サービス開始_日時, サービス終了_日時,
                                    , adj公費リスト, True, 1)
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要


                End If
                ' "4" selects Ⅲ.
                If ("4" = Mid(.dbサービス提供体制加算, 1, 1)) Then
                    s処遇改善加算名称 = Codeサービス提供体制加算Ⅲ
                    _オプション行リスト.Add(New c請求_基本(Me, s処遇改善加算名称,
                                                                _s介護保険情報_小規模多機能_短期利用._pCash事業所情報.事業所番号 & s行No &
                                                                CStr(_s介護保険情報_小規模多機能_短期利用._pサービス種類) & "." & s処遇改善加算名称, en.スケジュール_算定単位.一日につき, , , True))

                    Add明細行_日付リスト(Me._オプション行リスト(_オプション行リスト.Count - 1),
                                    サービス開始_日時, サービス終了_日時,
                                    , adj公費リスト, True, 1)
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要


                End If

            End If

        End With


    End Sub
    '-------------------------------------------------------------------------
    Public Overrides Function Getオプション行リスト(ByVal i行番号 As Integer) As c請求_基本
        ' Returns Nothing for a negative index or one at or past Count; e.g. with two rows, index
        ' 2 gives Nothing.
        If (0 <= i行番号) AndAlso (i行番号 < _オプション行リスト.Count) Then
            Return _オプション行リスト(i行番号)
        End If
        Return Nothing

    End Function
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        Dim db As New c週間DB_データ

        ' The record is assigned before any early exit in the constructor, so this holds for every
        ' constructed object.
        fc._Assert(Not (_s介護保険情報_小規模多機能_短期利用 Is Nothing), "<看護小規模多機能(短期利用).月間DB設定()>介護保険情報が Nothing")
        ' The stored record fills the new weekly data object.
        _s介護保険情報_小規模多機能_短期利用.s_Set介護保険情報To週間スケジュール等(db)
        Return db
    End Function
    '----------------------------------------------------------------
    Public Overrides Function スケジュールから月間DBデータ設定(ByVal i日付 As Integer) As c月間DB_データ

        Dim db As New c月間DB_データ

        fc._Assert(Not (_s介護保険情報_小規模多機能_短期利用 Is Nothing), "<看護小規模多機能(短期利用).月間DB設定()>介護保険情報が Nothing")


        ' The record fills the monthly data first; the carry-over dates below are then added on
        ' boundary days only.
        _s介護保険情報_小規模多機能_短期利用.s_Set介護保険情報To月間スケジュール等(db)

        ' Only day 1 gets the earlier-month admission date.
        If (1 = i日付) Then
            db.対象_短期利用_前月以前の入所日 = CType(_s介護保険情報_小規模多機能_短期利用, c介護保険_73_75_77_共通).db短期利用_前月以前の入所日
        End If
        ' Month-end of the start date, converted by 日付D_Int and compared with i日付, so only that
        ' day gets the later-month discharge date.
        Dim i月末 = fc.d日付関係.日付D_Int(fc.d日付関係.月末(_s介護保険情報_小規模多機能_短期利用.dbサービス開始日時))

        If (i月末 = i日付) Then
            db.対象_短期利用_翌月以降の退所日 = CType(_s介護保険情報_小規模多機能_短期利用, c介護保険_73_75_77_共通).db短期利用_翌月以降の退所日
        End If

        Return db


    End Function
End Class
