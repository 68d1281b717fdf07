' Recomputes the service code and code name of one monthly schedule item, picking a code builder
' by the two-character service type. The main method reads the user's insurance record at the
' item's start date to get the care level, and the office record to get its settings. It refreshes
' staffing-shortage or over-capacity deductions on this item and, for some types, on the monthly
' billing data. It then asks the matching builder for a name, code and units. Most builders return
' results through ByRef strings that are copied onto the item at the end, while the small
' multi-function types write the item directly; a second method covers types 31 and 34, and a
' shared overload pads a numeric type to text.
Imports FCLib
Imports FirstCareV5.FcExtensions
Imports System.Collections.Generic

Partial Public Class c月間DB_データ
    Implements IComparable, I介護スケジュール_初回加算

    ''' <summary>
    ''' Builders return their results only through the three local strings or, for types 73, 75 and
    ''' 77, by writing the item directly. mainData is changed only for A5, A6, 65 and 66, where the
    ''' monthly deduction is copied into it.
    ''' </summary>
    Public Sub Setサービスコード再計算(mainData As c請求_月単位情報, cr As cCashRiyosya)

        Dim iサービス As Integer = fc.ToInt(対象_サービス種類)
        ' The insurance record is chosen by the item's start date, so the care level is the one in
        ' force on that day. The per-day variant further down reads it again for every day of the
        ' month.
        Dim h As cCashHokensyo = cr.GetHokensyoInf(Me.サービス開始日時)
        Dim Yokaigodo As String = h.Yokaigodo
        ' The year-month number is passed together with the service type to the office, so the
        ' office settings returned are the ones that apply to this month.
        Dim iYYYMM As Integer = Me.サービス開始日時.西暦YM_Int
        ' The office record supplies the facility category, unit-care, staffing and night-shift
        ' settings that most builders need.
        Dim j As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(Me.FK_サービス事業所)


        ' All three outputs start empty. A type with no builder, or a builder that fills nothing,
        ' therefore leaves the item's existing code and name unchanged at the final check.
        Dim strサービス名称 As String = ""
        Dim strサービスコード As String = ""
        Dim str単位 As String = ""

        If "" <> Yokaigodo Then 'ここから先はhokensyoinfがあるときのみ処理される。

            Select Case True
                Case "A1" = Mid(Me.対象_サービス種類, 1, 2)
                Case "A2" = Mid(Me.対象_サービス種類, 1, 2)
                Case "A5" = Mid(Me.対象_サービス種類, 1, 2)
                    Dim str月間1 As String

                    str月間1 = Mid(Me.対象_サービス種類, 1, 2) '月間DBの種類が入る

                    ' This must run before the builder, because it writes 対象_XX_減算指定 (ByRef),
                    ' which the builder reads. It also writes the A5 monthly deduction onto the
                    ' item.
                    c月間DB_データ.Set欠員または超過_減算状況(str月間1, Me.FK_サービス事業所, Me.サービス開始日時, Me.対象_XX_減算指定, Me.対象_A5_月単位_減算指定)
                    ' The copy keeps the monthly billing data's deduction in step with the value
                    ' just stored on the item.
                    mainData.対象_A5_減算指定 = Me.対象_A5_月単位_減算指定

                    ' IIf turns the day-proration setting into a number: True gives 1 and False
                    ' gives Integer.MinValue. The start and end times, the day-service category
                    ' and the visit-count flag come from this item.
                    Ver4対応_サービスコード.Get_A5_ServiceCode(Yokaigodo, Me.対象_XX_減算指定, IIf(mainData.対象_A5_給付単位_日割有無, 1, Integer.MinValue), Me.サービス開始日時, Me.サービス終了日時, Me.get通所型サービス_区分, Me.Is通所型サービス_回数, strサービス名称, strサービスコード, str単位)
                    Exit Select

                Case "A6" = Mid(Me.対象_サービス種類, 1, 2)
                    Dim str月間1 As String

                    str月間1 = Mid(Me.対象_サービス種類, 1, 2) '月間DBの種類が入る
                    ' Same order as A5: the deduction is refreshed onto the item first and then
                    ' copied into mainData before the builder reads it.
                    c月間DB_データ.Set欠員または超過_減算状況(str月間1, Me.FK_サービス事業所, Me.サービス開始日時, Me.対象_XX_減算指定, Me.対象_A6_月単位_減算指定)
                    mainData.対象_A6_減算指定 = Me.対象_A6_月単位_減算指定

                    ' Unlike A5, A6 also passes the A2/A6 pattern and the comprehensive-program
                    ' insurer number to the builder.
                    Ver4対応_サービスコード.Get_A6_ServiceCode(Yokaigodo, Me.対象_XX_減算指定, Me.GetA2A6訪問型通所型サービス独自_パターン, IIf(mainData.対象_A6_給付単位_日割有無, 1, Integer.MinValue), Me.サービス開始日時, Me.サービス終了日時, Me.get通所型サービス_区分, Me.Is通所型サービス_回数, strサービス名称, strサービスコード, str単位, Me.対象_総合事業_保険者番号)
                    Exit Select

                Case "A3" = Mid(Me.対象_サービス種類, 1, 2)
                Case "A4" = Mid(Me.対象_サービス種類, 1, 2)
                Case "A7" = Mid(Me.対象_サービス種類, 1, 2)
                Case "A8" = Mid(Me.対象_サービス種類, 1, 2)
            End Select


            ' Types 2A and 2B are tested by their text prefix, outside both Select blocks. Each
            ' office setting is looked up with the two-character prefix plus the month. The
            ' day-trip argument is True only when the first character of 対象_短期_日帰りショート is "Y".
            If "2A" = Mid(Me.対象_サービス種類, 1, 2) Then
                Ver4対応_サービスコード.Get_2A_ServiceCode(Me.サービス開始日時,
                                                        Me.対象_短期_居住の種類,
                                                        Me.対象_XX_減算指定,
                                                        Yokaigodo,
                                                        ("Y" = Mid(Me.対象_短期_日帰りショート, 1, 1)),
                                                        "",
                                                        Me.対象_短期_夜勤勤務条件基準外,
                                                        Me.対象_短期_ユニットケア体制未整備,
                                                        strサービス名称,
                                                        strサービスコード,
                                                        str単位,
                                                        j.f_Get事象優先_事業所体制_施設区分(Mid(Me.対象_サービス種類, 1, 2), iYYYMM),
                                                        j.詳細_短期介護医療院_人員区分, j.f_Get事象優先_事業所体制_短期系_ユニットケア体制(Mid(Me.対象_サービス種類, 1, 2), iYYYMM), j.f_Get事象優先_事業所体制_職員欠員(Mid(Me.対象_サービス種類, 1, 2), iYYYMM), j.f_Get事象優先_事業所体制_短期系_夜間勤務条件(Mid(Me.対象_サービス種類, 1, 2), iYYYMM)
                                        )
            End If


            ' Same as 2A, except that no day-trip flag or empty string is passed, and the
            ' personnel category comes from the preventive-care field of the office record.
            If "2B" = Mid(Me.対象_サービス種類, 1, 2) Then
                Ver4対応_サービスコード.Get_2B_ServiceCode(Me.サービス開始日時,
                                                        Me.対象_短期_居住の種類,
                                                        Me.対象_XX_減算指定,
                                                        Yokaigodo,
                                                        Me.対象_短期_夜勤勤務条件基準外,
                                                        Me.対象_短期_ユニットケア体制未整備,
                                                        strサービス名称,
                                                        strサービスコード,
                                                        str単位,
                                                        j.f_Get事象優先_事業所体制_施設区分(Mid(Me.対象_サービス種類, 1, 2), iYYYMM),
                                                        j.詳細_介護予防短期介護医療院_人員区分, j.f_Get事象優先_事業所体制_短期系_ユニットケア体制(Mid(Me.対象_サービス種類, 1, 2), iYYYMM), j.f_Get事象優先_事業所体制_職員欠員(Mid(Me.対象_サービス種類, 1, 2), iYYYMM), j.f_Get事象優先_事業所体制_短期系_夜間勤務条件(Mid(Me.対象_サービス種類, 1, 2), iYYYMM)
                                        )
            End If

            ' This numeric dispatch runs after the prefix branches and fills the same three output
            ' strings.
            Select Case iサービス

                Case 15
                    Dim str月間1 As String = ""
                    ' The numeric type goes through the shared overload, which formats it as two
                    ' digits. str月間1 receives the monthly deduction result and is then dropped, so
                    ' only 対象_XX_減算指定 is updated here.
                    c月間DB_データ.Set欠員または超過_減算状況(iサービス, Me.FK_サービス事業所, Me.サービス開始日時, Me.対象_XX_減算指定, str月間1)

                    ' The daily-life-care flag is 0 only when the field is non-empty and does not
                    ' start with "2". For example, "1" gives 0, while "" and "2" both give 1.
                    Ver4対応_サービスコード.Get_15_ServiceCode(Me.対象_XX_減算指定,
                                                        If("" <> Me.対象_通所_日常生活上の世話 AndAlso "2" <> Mid(Me.対象_通所_日常生活上の世話, 1, 1), 0, 1),
                                                        Yokaigodo,
                                                        Me.サービス開始日時,
                                                        Me.サービス終了日時,
                                                        strサービス名称,
                                                        strサービスコード,
                                                        str単位,
                                                        j.f_Get事象優先_事業所体制_施設区分(iサービス, iYYYMM, Me.サービス開始日時),
                                                        j.詳細_通所介護_大規模事業所(Me.サービス開始日時), iYYYMM
                                        )

                Case 72
                    Dim str月間1 As String = ""
                    ' Same deduction refresh as type 15, with the monthly result discarded.
                    c月間DB_データ.Set欠員または超過_減算状況(iサービス, Me.FK_サービス事業所, Me.サービス開始日時, Me.対象_XX_減算指定, str月間1)

                    Ver4対応_サービスコード.Get_72_ServiceCode(Me.対象_XX_減算指定,
                                                        If("" <> Me.対象_通所_日常生活上の世話 AndAlso "2" <> Mid(Me.対象_通所_日常生活上の世話, 1, 1), 0, 1),
                                                        Yokaigodo,
                                                        Me.サービス開始日時,
                                                        Me.サービス終了日時,
                                                        strサービス名称,
                                                        strサービスコード,
                                                        str単位,
                                                        j.f_Get事象優先_事業所体制_施設区分(iサービス, iYYYMM))

                Case 74
                    Dim str月間1 As String = ""
                    ' Same deduction refresh and daily-life-care flag as types 15 and 72.
                    c月間DB_データ.Set欠員または超過_減算状況(iサービス, Me.FK_サービス事業所, Me.サービス開始日時, Me.対象_XX_減算指定, str月間1)

                    Ver4対応_サービスコード.Get_74_ServiceCode(Me.対象_XX_減算指定,
                                                        If("" <> Me.対象_通所_日常生活上の世話 AndAlso "2" <> Mid(Me.対象_通所_日常生活上の世話, 1, 1), 0, 1),
                                                        Yokaigodo,
                                                        Me.サービス開始日時,
                                                        Me.サービス終了日時,
                                                        strサービス名称,
                                                        strサービスコード,
                                                        str単位,
                                                        j.f_Get事象優先_事業所体制_施設区分(iサービス, iYYYMM)
                                        )
                Case 16
                    Dim str月間1 As String = ""
                    ' Type 16 also passes the continuation deduction after life rehabilitation,
                    ' the hospital-or-facility category and the rehabilitation-management add-on.
                    c月間DB_データ.Set欠員または超過_減算状況(iサービス, Me.FK_サービス事業所, Me.サービス開始日時, Me.対象_XX_減算指定, str月間1)

                    Ver4対応_サービスコード.Get_16_ServiceCode(Me.対象_XX_減算指定,
                                                        If("" <> Me.対象_通所_日常生活上の世話 AndAlso "2" <> Mid(Me.対象_通所_日常生活上の世話, 1, 1), 0, 1),
                                                        Me.対象_16_生活リハ後の継続減算, Yokaigodo, Me.サービス開始日時, Me.サービス終了日時, strサービス名称, strサービスコード, str単位, j.f_Get事象優先_事業所体制_施設区分(iサービス, iYYYMM), j.f_Get事象優先_事業所体制_通所リハ_施設区分_病院または老健(iサービス, iYYYMM),
                                                        Me.対象_16_リハビリマネジメント加算
                                        )

                Case 65
                    ' The monthly deduction is stored on the item and then copied into mainData.
                    ' The builder afterwards receives 対象_XX_減算指定.
                    c月間DB_データ.Set欠員または超過_減算状況(iサービス, Me.FK_サービス事業所, Me.サービス開始日時, Me.対象_XX_減算指定, Me.対象_65_月単位_減算指定)
                    mainData.対象_65_減算指定 = Me.対象_65_月単位_減算指定

                    ' The proration flag follows the same 1 / Integer.MinValue rule as A5.
                    Ver4対応_サービスコード.Get_65_ServiceCode(Yokaigodo, Me.対象_XX_減算指定, IIf(mainData.対象_65_給付単位_日割有無, 1, Integer.MinValue), Me.サービス開始日時, Me.サービス終了日時, strサービス名称, strサービスコード, str単位)

                Case 66
                    c月間DB_データ.Set欠員または超過_減算状況(iサービス, Me.FK_サービス事業所, Me.サービス開始日時, Me.対象_XX_減算指定, Me.対象_66_月単位_減算指定)
                    mainData.対象_66_減算指定 = Me.対象_66_月単位_減算指定

                    ' Here the builder receives the monthly deduction just refreshed, together
                    ' with the hospital-or-facility category and the rehabilitation-continuation
                    ' deduction field.
                    Ver4対応_サービスコード.Get_66_ServiceCode(Yokaigodo, Me.対象_66_月単位_減算指定, IIf(mainData.対象_66_給付単位_日割有無, 1, Integer.MinValue), Me.サービス開始日時, Me.サービス終了日時, strサービス名称, strサービスコード, str単位, j.f_Get事象優先_事業所体制_通所リハ_施設区分_病院または老健(iサービス, iYYYMM), Me.対象_66_生活行為向上リハの実施後にリハを継続した場合の減算)

                Case 21
                    ' The short-stay builders (21 to 26) take the living arrangement, the
                    ' night-shift and unit-care flags of this item, and the office settings for
                    ' the month. None of them refresh deductions first; they use whatever
                    ' 対象_XX_減算指定 already holds.
                    Ver4対応_サービスコード.Get_21_ServiceCode(Me.サービス開始日時, Me.対象_短期_居住の種類, Me.対象_XX_減算指定, Yokaigodo, Me.対象_短期_夜勤勤務条件基準外, Me.対象_短期_ユニットケア体制未整備, strサービス名称, strサービスコード, str単位, j.f_Get事象優先_事業所体制_施設区分(iサービス, iYYYMM), j.f_Get事象優先_事業所体制_短期系_ユニットケア体制(iサービス, iYYYMM), j.f_Get事象優先_事業所体制_職員欠員(iサービス, iYYYMM), j.f_Get事象優先_事業所体制_短期系_夜間勤務条件(iサービス, iYYYMM))
                Case 24
                    Ver4対応_サービスコード.Get_24_ServiceCode(Me.サービス開始日時, Me.対象_短期_居住の種類, Me.対象_XX_減算指定, Yokaigodo, Me.対象_短期_夜勤勤務条件基準外, Me.対象_短期_ユニットケア体制未整備, strサービス名称, strサービスコード, str単位, j.f_Get事象優先_事業所体制_施設区分(iサービス, iYYYMM), j.f_Get事象優先_事業所体制_短期系_ユニットケア体制(iサービス, iYYYMM), j.f_Get事象優先_事業所体制_職員欠員(iサービス, iYYYMM), j.f_Get事象優先_事業所体制_短期系_夜間勤務条件(iサービス, iYYYMM))
                Case 22
                    ' Types 22 and 23 also pass the day-trip flag, which is True only when the
                    ' field starts with "Y", and an empty string. Type 22 takes its personnel
                    ' category from the month's office settings.
                    Ver4対応_サービスコード.Get_22_ServiceCode(Me.サービス開始日時, Me.対象_短期_居住の種類, Me.対象_XX_減算指定, Yokaigodo, ("Y" = Mid(Me.対象_短期_日帰りショート, 1, 1)), "", Me.対象_短期_夜勤勤務条件基準外, Me.対象_短期_ユニットケア体制未整備, strサービス名称, strサービスコード, str単位, j.f_Get事象優先_事業所体制_施設区分(iサービス, iYYYMM), j.f_Get事象優先_事業所体制_短期老健_人員区分(iサービス, iYYYMM), j.f_Get事象優先_事業所体制_短期系_ユニットケア体制(iサービス, iYYYMM), j.f_Get事象優先_事業所体制_職員欠員(iサービス, iYYYMM), j.f_Get事象優先_事業所体制_短期系_夜間勤務条件(iサービス, iYYYMM))
                Case 25
                    Ver4対応_サービスコード.Get_25_ServiceCode(Me.サービス開始日時, Me.対象_短期_居住の種類, Me.対象_XX_減算指定, Yokaigodo, Me.対象_短期_夜勤勤務条件基準外, Me.対象_短期_ユニットケア体制未整備, strサービス名称, strサービスコード, str単位, j.f_Get事象優先_事業所体制_施設区分(iサービス, iYYYMM), j.f_Get事象優先_事業所体制_短期老健_人員区分(iサービス, iYYYMM), j.f_Get事象優先_事業所体制_短期系_ユニットケア体制(iサービス, iYYYMM), j.f_Get事象優先_事業所体制_職員欠員(iサービス, iYYYMM), j.f_Get事象優先_事業所体制_短期系_夜間勤務条件(iサービス, iYYYMM))
                Case 23
                    ' Types 23 and 26 take the personnel category from a fixed office field rather
                    ' than from a month lookup.
                    Ver4対応_サービスコード.Get_23_ServiceCode(Me.サービス開始日時, Me.対象_短期_居住の種類, Me.対象_XX_減算指定, Yokaigodo, ("Y" = Mid(Me.対象_短期_日帰りショート, 1, 1)), "", Me.対象_短期_夜勤勤務条件基準外, Me.対象_短期_ユニットケア体制未整備, strサービス名称, strサービスコード, str単位, j.f_Get事象優先_事業所体制_施設区分(iサービス, iYYYMM), j.詳細_短期医療_人員区分, j.f_Get事象優先_事業所体制_短期系_ユニットケア体制(iサービス, iYYYMM), j.f_Get事象優先_事業所体制_職員欠員(iサービス, iYYYMM), j.f_Get事象優先_事業所体制_短期系_夜間勤務条件(iサービス, iYYYMM))
                Case 26
                    Ver4対応_サービスコード.Get_26_ServiceCode(Me.サービス開始日時, Me.対象_短期_居住の種類, Me.対象_XX_減算指定, Yokaigodo, Me.対象_短期_夜勤勤務条件基準外, Me.対象_短期_ユニットケア体制未整備, strサービス名称, strサービスコード, str単位, j.f_Get事象優先_事業所体制_施設区分(iサービス, iYYYMM), j.詳細_介護予防短期医療_人員区分, j.f_Get事象優先_事業所体制_短期系_ユニットケア体制(iサービス, iYYYMM), j.f_Get事象優先_事業所体制_職員欠員(iサービス, iYYYMM), j.f_Get事象優先_事業所体制_短期系_夜間勤務条件(iサービス, iYYYMM))

                Case 27
                    ' Type 27 needs only the date, the current deduction and the care level.
                    Ver4対応_サービスコード.Get_27_ServiceCode(Me.サービス開始日時, Me.対象_XX_減算指定, Yokaigodo, strサービス名称, strサービスコード, str単位)
                Case 38
                    Ver4対応_サービスコード.Get_38_ServiceCode(Me.サービス開始日時, Me.対象_XX_減算指定, Yokaigodo, Me.対象_短期_夜勤勤務条件基準外, strサービス名称, strサービスコード, str単位, j.f_Get事象優先_事業所体制_施設区分(iサービス, iYYYMM))
                Case 39
                    Ver4対応_サービスコード.Get_39_ServiceCode(Me.サービス開始日時, Me.対象_XX_減算指定, Yokaigodo, Me.対象_短期_夜勤勤務条件基準外, strサービス名称, strサービスコード, str単位, j.f_Get事象優先_事業所体制_施設区分(iサービス, iYYYMM))

                Case 76
                    ' The service-kind text is converted with fc.ToInt, and Integer.MinValue is
                    ' passed in one argument position. The same-building residence deduction comes
                    ' from this item.
                    Ver4対応_サービスコード.Get_76_ServiceCode(Me.対象_76_訪問介護看護_訪問介護看護費区分, fc.ToInt(Me.対象_7X_小規模多機能_サービス種別), Yokaigodo, Me.対象_76_訪問介護看護_資格者区分, Integer.MinValue, Me.対象_XX_同一建物居住減算, Me.サービス開始日時, Me.サービス終了日時, strサービス名称, strサービスコード, str単位)

                Case 73
                    Dim MyClass1 As New c介護保険_73小規模多機能
                    ' The array declared with 31 has indices 0 to 31, and the loop fills days 1 up
                    ' to the last day of the month. For a 30-day month, slots 0 and 31 stay
                    ' Nothing, as does any day whose insurance record has an empty insured number.
                    Dim yokaigodoArray(31) As String
                    Dim wk_h As cCashHokensyo
                    Dim i As Integer

                    '月途中で介護度が変わったりしていることを想定して、月間配列を使う
                    For i = 1 To FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.月末(Me.サービス開始日時))
                        wk_h = cr.GetHokensyoInf(FCLib.fc.d日付関係.西暦YMD_Date日指定(Me.サービス開始日時, i))
                        If "" <> wk_h.HihoNo Then
                            yokaigodoArray(i) = wk_h.Yokaigodo
                        End If
                    Next
                    ' The builder gets a schedule list that holds only this item, with this item
                    ' also passed as the current one, and the per-day care levels, so a care level
                    ' that changes during the month can be seen.
                    MyClass1.s_set月間スケジュール等To介護保険情報(cr.PK_Key, True, yokaigodoArray, New List(Of c月間DB_データ)({Me}), Me, mainData, Nothing)
                    'サービスコードの取得
                    c介護保険_マスター情報取得.s_Get介護保険情報_コードと名称(MyClass1)
                    ' The code and name are written straight onto the item. strサービスコード stays
                    ' empty, so the final check does not overwrite them.
                    Me.対象_サービスコード = MyClass1.dbMサービスコード
                    Me.対象_サービスコード名称 = MyClass1.dbMサービス名称


                Case 75
                    ' Same per-day care-level build and direct write as type 73, using the
                    ' preventive-care builder.
                    Dim MyClass1 As New c介護保険_75介護予防小規模多機能
                    Dim yokaigodoArray(31) As String
                    Dim wk_h As cCashHokensyo
                    Dim i As Integer

                    '月途中で介護度が変わったりしていることを想定して、月間配列を使う
                    For i = 1 To FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.月末(Me.サービス開始日時))
                        wk_h = cr.GetHokensyoInf(FCLib.fc.d日付関係.西暦YMD_Date日指定(Me.サービス開始日時, i))
                        If "" <> wk_h.HihoNo Then
                            yokaigodoArray(i) = wk_h.Yokaigodo
                        End If
                    Next
                    MyClass1.s_set月間スケジュール等To介護保険情報(cr.PK_Key, True, yokaigodoArray, New List(Of c月間DB_データ)({Me}), Me, mainData, Nothing)
                    'サービスコードの取得
                    c介護保険_マスター情報取得.s_Get介護保険情報_コードと名称(MyClass1)
                    Me.対象_サービスコード = MyClass1.dbMサービスコード
                    Me.対象_サービスコード名称 = MyClass1.dbMサービス名称

                Case 77
                    ' Same per-day care-level build and direct write as type 73, using the
                    ' combined-service builder.
                    Dim MyClass1 As New c介護保険_77複合型サービス
                    Dim yokaigodoArray(31) As String
                    Dim wk_h As cCashHokensyo
                    Dim i As Integer

                    '月途中で介護度が変わったりしていることを想定して、月間配列を使う
                    For i = 1 To FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.月末(Me.サービス開始日時))
                        wk_h = cr.GetHokensyoInf(FCLib.fc.d日付関係.西暦YMD_Date日指定(Me.サービス開始日時, i))
                        If "" <> wk_h.HihoNo Then
                            yokaigodoArray(i) = wk_h.Yokaigodo
                        End If
                    Next
                    MyClass1.s_set月間スケジュール等To介護保険情報(cr.PK_Key, True, yokaigodoArray, New List(Of c月間DB_データ)({Me}), Me, mainData, Nothing)
                    'サービスコードの取得
                    c介護保険_マスター情報取得.s_Get介護保険情報_コードと名称(MyClass1)
                    Me.対象_サービスコード = MyClass1.dbMサービスコード
                    Me.対象_サービスコード名称 = MyClass1.dbMサービス名称


                Case 78
                    Dim str月間1 As String = ""
                    ' Type 78 uses the same deduction refresh and daily-life-care flag rule as
                    ' type 15.
                    c月間DB_データ.Set欠員または超過_減算状況(iサービス, Me.FK_サービス事業所, Me.サービス開始日時, Me.対象_XX_減算指定, str月間1)

                    Ver4対応_サービスコード.Get_78_ServiceCode(Me.対象_XX_減算指定,
                                                        If("" <> Me.対象_通所_日常生活上の世話 AndAlso "2" <> Mid(Me.対象_通所_日常生活上の世話, 1, 1), 0, 1),
                                                        Yokaigodo,
                                                        Me.サービス開始日時,
                                                        Me.サービス終了日時,
                                                        strサービス名称,
                                                        strサービスコード,
                                                        str単位,
                                                        j.f_Get事象優先_事業所体制_施設区分(iサービス, iYYYMM)
                                        )

            End Select

        End If


        ' The item is updated only when a builder produced a code. A schedule flagged as over 30
        ' days gets the prefix on its name: with the name "X", the stored name becomes "30日超X".
        If "" <> strサービスコード Then
            Me.対象_サービスコード = strサービスコード
            If Me.Is30日超スケジュール Then
                Me.対象_サービスコード名称 = "30日超" & strサービス名称
            Else
                Me.対象_サービスコード名称 = strサービス名称
            End If
        End If

        If 99 = fc.ToInt(対象_サービス種類) Then
            Dim dbpsHoken_Gai As cデータ_登録_保険外サービスBase = Me.get保険外サービス(Me.対象_99_保険外コード)
            If "" = dbpsHoken_Gai.課金コード Then
                'コードがない時は、日付で区別するしかない！
                Dim s As String
                s = Me.サービス開始日時.和暦YMDHM & " ～ " & Me.サービス終了日時.時間HM
            End If

        End If


    End Sub

    ''' <summary>
    ''' Handles only types 31 and 34 and reads everything it needs from the item itself. Any other
    ''' type, or an empty result, leaves the code and name unchanged.
    ''' </summary>
    Public Sub Setサービスコード再計算_3X()

        Dim iSyubetu As String = Mid(Me.対象_サービス種類, 1, 2)
        Dim str月間1 As String
        Dim str月単位 As String
        Dim str月単位コード As String


        str月間1 = ""
        str月単位 = ""
        str月単位コード = ""


        Select Case iSyubetu
            Case "31"
                ' Each Boolean argument is True only when its field starts with "2". The results
                ' come back in this order: name into str月間1, code into str月単位コード, units into
                ' str月単位.
                Ver4対応_サービスコード.Get_31_ServiceCode(Me.対象_3X_療養管理_資格者区分, Me.対象_3X_療養管理_指導費区分, ("2" = Mid(Me.対象_3X_療養管理_薬学的管理指導, 1, 1)), ("2" = Mid(Me.対象_3X_療養管理_がん患者, 1, 1)), Me.対象_3X_療養管理_医療機関または薬局の薬剤師, ("2" = Mid(Me.対象_3X_療養管理_准看護師, 1, 1)), Me.対象_XX_同一建物居住減算_20人以上or50人以上, Me.サービス開始日時, Me.サービス終了日時, str月間1, str月単位コード, str月単位)
            Case "34"
                Ver4対応_サービスコード.Get_34_ServiceCode(Me.対象_3X_療養管理_資格者区分, Me.対象_3X_療養管理_指導費区分, ("2" = Mid(Me.対象_3X_療養管理_薬学的管理指導, 1, 1)), ("2" = Mid(Me.対象_3X_療養管理_がん患者, 1, 1)), Me.対象_3X_療養管理_医療機関または薬局の薬剤師, ("2" = Mid(Me.対象_3X_療養管理_准看護師, 1, 1)), Me.対象_XX_同一建物居住減算_20人以上or50人以上, Me.サービス開始日時, Me.サービス終了日時, str月間1, str月単位コード, str月単位)
        End Select
        ' Only the code and name are stored on the item; the units string is not used.
        If "" <> str月単位コード Then
            Me.対象_サービスコード = str月単位コード
            Me.対象_サービスコード名称 = str月間1
        End If
    End Sub

    ''' <summary>
    ''' Lets numeric callers reuse the text-keyed version. Format with "00" pads to at least two
    ''' digits, so 5 becomes "05" and 15 stays "15". Both ByRef outputs are passed straight through
    ''' to the text-keyed version.
    ''' </summary>
    Public Shared Sub Set欠員または超過_減算状況(ByVal iSyurui As Integer, ByVal iFK_事業所 As String, i対象日 As Date, ByRef o月間_情報 As String, ByRef o月単位_情報 As String)
        Call Set欠員または超過_減算状況(Format(iSyurui, "00"), iFK_事業所, i対象日, o月間_情報, o月単位_情報)
    End Sub

End Class
