' Copies computed prices, day counts, totals and public-expense amounts from the add-on objects of
' a cデータ_医療_保険請求 into that same object's flat public fields, using reflection and matching each
' target field by substrings of its name. The first entry point skips fields whose names contain
' 同一建物. The R02 entry point fills those fields as well, from tables keyed by daily frequency and
' resident count. The rest of the file classifies an insurer number and clamps instruction-period
' dates to the billing month. Those dates are used for schedule display and for checking visit
' records, and one property reports how much of the month an insurance card covers.
Option Strict On
Imports System.Reflection
Imports FCLib

Partial Public Class c医療_請求_利用者情報

    '一月分データ
    '一日ごとの予定データを作る場合は数字で表す

    ''' <summary>
    '''特掲_別表十四_１２の２_複数名訪問看護加算に基づき計算した金額をデータ_医療_保険請求（総取得単位数）にコピーする
    ''' </summary>
    Public Sub set計算金額Toデータ_医療_保険請求_プロパティ(ByVal argデータ_医療保険_請求 As cデータ_医療_保険請求)
        Dim pP As FieldInfo
        ' The working variable is the same instance as the argument, so the add-on objects read
        ' below belong to the very object whose flat fields get written.
        Dim w請求データ As cデータ_医療_保険請求
        'プロパティ情報を取得する
        w請求データ = argデータ_医療保険_請求

        '月額サービス等
        For Each pP In cデータ_医療_保険請求.MyPublicFields

            ' Fields named with 同一建物 are left untouched here; only the R02 entry point fills them.
            If InStr(pP.Name, "同一建物") > 0 Then
                Continue For
            End If
            ' Each field of 基本Ⅱ_精神Ⅲ_同一日に３人以上 is read from the insurance, 公費１ and 公費２ copies and
            ' cast to 日単位, so each of those fields must hold a 日単位 value.
            For Each aP In GetType(c医療_単価と日数.基本Ⅱ_精神Ⅲ_同一日に３人以上).GetFields
                set日単位_金額_H26改正新サービス(argデータ_医療保険_請求, pP, DirectCast(aP.GetValue(w請求データ.基本Ⅱ_精神Ⅲ_同一日に３人以上), c医療_単価と日数.日単位),
                                        DirectCast(aP.GetValue(w請求データ.基本Ⅱ_精神Ⅲ_同一日に３人以上_公費１), c医療_単価と日数.日単位),
                                        DirectCast(aP.GetValue(w請求データ.基本Ⅱ_精神Ⅲ_同一日に３人以上_公費２), c医療_単価と日数.日単位))
            Next
            ' Every add-on is offered to every target field, and the helper writes only on a name
            ' match. A field matched by several sources therefore keeps the value from the last
            ' matching call.
            set日単位_金額_H26改正新サービス(argデータ_医療保険_請求, pP, w請求データ.精神科複数回訪問加算２回, w請求データ.精神科複数回訪問加算２回_公費１, w請求データ.精神科複数回訪問加算２回_公費２)
            set日単位_金額_H26改正新サービス(argデータ_医療保険_請求, pP, w請求データ.精神科複数回訪問加算３回以上, w請求データ.精神科複数回訪問加算３回以上_公費１, w請求データ.精神科複数回訪問加算３回以上_公費２)
            ' This add-on is monthly, so it goes through the 月単位 helper, which copies 金額 instead
            ' of 単価, 日数 and 合計.
            set月単位_金額_H26改正新サービス(argデータ_医療保険_請求, pP, w請求データ.精神科重症患者支援管理連携加算, w請求データ.精神科重症患者支援管理連携加算_公費１, w請求データ.精神科重症患者支援管理連携加算_公費２)
            set日単位_金額_H26改正新サービス(argデータ_医療保険_請求, pP, w請求データ.複数名訪問看護加算_看護補助者_１日１回, w請求データ.複数名訪問看護加算_看護補助者_１日１回_公費１, w請求データ.複数名訪問看護加算_看護補助者_１日１回_公費２)
            set日単位_金額_H26改正新サービス(argデータ_医療保険_請求, pP, w請求データ.複数名訪問看護加算_看護補助者_１日２回, w請求データ.複数名訪問看護加算_看護補助者_１日２回_公費１, w請求データ.複数名訪問看護加算_看護補助者_１日２回_公費２)
            set日単位_金額_H26改正新サービス(argデータ_医療保険_請求, pP, w請求データ.複数名訪問看護加算_看護補助者_１日３回以上, w請求データ.複数名訪問看護加算_看護補助者_１日３回以上_公費１, w請求データ.複数名訪問看護加算_看護補助者_１日３回以上_公費２)

            set日単位_金額_H26改正新サービス(argデータ_医療保険_請求, pP, w請求データ.複数名訪問看護加算_精神_看護師等_１日２回, w請求データ.複数名訪問看護加算_精神_看護師等_１日２回_公費１, w請求データ.複数名訪問看護加算_精神_看護師等_１日２回_公費２)
            set日単位_金額_H26改正新サービス(argデータ_医療保険_請求, pP, w請求データ.複数名訪問看護加算_精神_看護師等_１日３回以上, w請求データ.複数名訪問看護加算_精神_看護師等_１日３回以上_公費１, w請求データ.複数名訪問看護加算_精神_看護師等_１日３回以上_公費２)
            set日単位_金額_H26改正新サービス(argデータ_医療保険_請求, pP, w請求データ.複数名訪問看護加算_精神_准看護師_１日２回, w請求データ.複数名訪問看護加算_精神_准看護師_１日２回_公費１, w請求データ.複数名訪問看護加算_精神_准看護師_１日２回_公費２)
            set日単位_金額_H26改正新サービス(argデータ_医療保険_請求, pP, w請求データ.複数名訪問看護加算_精神_准看護師_１日３回以上, w請求データ.複数名訪問看護加算_精神_准看護師_１日３回以上_公費１, w請求データ.複数名訪問看護加算_精神_准看護師_１日３回以上_公費２)
            set日単位_金額_H26改正新サービス(argデータ_医療保険_請求, pP, w請求データ.複数名訪問看護加算_精神_作業療法士_１日２回, w請求データ.複数名訪問看護加算_精神_作業療法士_１日２回_公費１, w請求データ.複数名訪問看護加算_精神_作業療法士_１日２回_公費２)
            set日単位_金額_H26改正新サービス(argデータ_医療保険_請求, pP, w請求データ.複数名訪問看護加算_精神_作業療法士_１日３回以上, w請求データ.複数名訪問看護加算_精神_作業療法士_１日３回以上_公費１, w請求データ.複数名訪問看護加算_精神_作業療法士_１日３回以上_公費２)
        Next
    End Sub
    Private Sub set日単位_金額_H26改正新サービス(ByVal argデータ_医療保険_請求 As cデータ_医療_保険請求,
                ByVal fiデータ As FieldInfo, ByVal fv As c医療_単価と日数.日単位, ByVal fv公費1 As c医療_単価と日数.日単位, ByVal fv公費2 As c医療_単価と日数.日単位)
        ' Matching uses the runtime class name of fv, so fv must not be Nothing and its class name
        ' must appear inside the target field name. The suffix then picks the value: a field
        ' containing that class name and _単価 gets fv.単価, while the 公費 fields always take the 合計 of
        ' their own 公費 object.
        If InStr(fiデータ.Name, fv.GetType.Name) > 0 Then
            If InStr(fiデータ.Name, "_単価") > 0 Then
                fiデータ.SetValue(argデータ_医療保険_請求, fv.単価)
            ElseIf InStr(fiデータ.Name, "_合計") > 0 Then
                fiデータ.SetValue(argデータ_医療保険_請求, fv.合計)
            ElseIf InStr(fiデータ.Name, "_日数") > 0 Then
                fiデータ.SetValue(argデータ_医療保険_請求, fv.日数)
            ElseIf InStr(fiデータ.Name, "_公費金額１") > 0 Then
                fiデータ.SetValue(argデータ_医療保険_請求, fv公費1.合計)
            ElseIf InStr(fiデータ.Name, "_公費金額２") > 0 Then
                fiデータ.SetValue(argデータ_医療保険_請求, fv公費2.合計)
            End If
        End If
    End Sub
    Private Sub set月単位_金額_H26改正新サービス(ByVal argデータ_医療保険_請求 As cデータ_医療_保険請求,
                ByVal fiデータ As FieldInfo, ByVal fv As c医療_単価と日数.月単位, ByVal fv公費1 As c医療_単価と日数.月単位, ByVal fv公費2 As c医療_単価と日数.月単位)
        ' Same name matching as the daily helper, but a monthly value carries only 金額 for
        ' insurance and each 公費.
        If InStr(fiデータ.Name, fv.GetType.Name) > 0 Then
            If InStr(fiデータ.Name, "_金額") > 0 Then
                fiデータ.SetValue(argデータ_医療保険_請求, fv.金額)
            ElseIf InStr(fiデータ.Name, "_公費金額１") > 0 Then
                fiデータ.SetValue(argデータ_医療保険_請求, fv公費1.金額)
            ElseIf InStr(fiデータ.Name, "_公費金額２") > 0 Then
                fiデータ.SetValue(argデータ_医療保険_請求, fv公費2.金額)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the first entry point, this one drops the per-frequency daily add-ons and routes 同一建物
    ''' fields to the R02 helper.
    ''' </summary>
    Public Sub set計算金額Toデータ_医療_保険請求_プロパティ_R02(ByVal argデータ_医療保険_請求 As cデータ_医療_保険請求)
        Dim pP As FieldInfo
        Dim w請求データ As cデータ_医療_保険請求
        'プロパティ情報を取得する
        w請求データ = argデータ_医療保険_請求

        '月額サービス等
        For Each pP In cデータ_医療_保険請求.MyPublicFields

            For Each aP In GetType(c医療_単価と日数.基本Ⅱ_精神Ⅲ_同一日に３人以上).GetFields
                set日単位_金額_H26改正新サービス(argデータ_医療保険_請求, pP, DirectCast(aP.GetValue(w請求データ.基本Ⅱ_精神Ⅲ_同一日に３人以上), c医療_単価と日数.日単位),
                                        DirectCast(aP.GetValue(w請求データ.基本Ⅱ_精神Ⅲ_同一日に３人以上_公費１), c医療_単価と日数.日単位),
                                        DirectCast(aP.GetValue(w請求データ.基本Ⅱ_精神Ⅲ_同一日に３人以上_公費２), c医療_単価と日数.日単位))
            Next
            set月単位_金額_H26改正新サービス(argデータ_医療保険_請求, pP, w請求データ.精神科重症患者支援管理連携加算, w請求データ.精神科重症患者支援管理連携加算_公費１, w請求データ.精神科重症患者支援管理連携加算_公費２)


            ' The first matching substring wins, so the ElseIf order matters. The trailing
            ' underscore in 看護補助者_ keeps that branch from catching 看護補助者ニ fields, which have their
            ' own branch.
            If InStr(pP.Name, "同一建物") > 0 Then
                If InStr(pP.Name, "難病等複数回訪問加算") > 0 Then
                    set日単位_金額_R02改正同一建物区分関連(argデータ_医療保険_請求, pP, w請求データ.難病等複数回訪問加算_同一建物)
                ElseIf InStr(pP.Name, "複数名訪問看護加算_精神_看護師等") > 0 Then
                    set日単位_金額_R02改正同一建物区分関連(argデータ_医療保険_請求, pP, w請求データ.複数名訪問看護加算_精神_看護師等_同一建物)
                ElseIf InStr(pP.Name, "複数名訪問看護加算_看護師等") > 0 Then
                    set日単位_金額_R02改正同一建物区分関連(argデータ_医療保険_請求, pP, w請求データ.複数名訪問看護加算_看護師等_同一建物)
                ElseIf InStr(pP.Name, "複数名訪問看護加算_理学療法士等") > 0 Then
                    set日単位_金額_R02改正同一建物区分関連(argデータ_医療保険_請求, pP, w請求データ.複数名訪問看護加算_理学療法士等_同一建物)
                ElseIf InStr(pP.Name, "複数名訪問看護加算_准看護師") > 0 Then
                    set日単位_金額_R02改正同一建物区分関連(argデータ_医療保険_請求, pP, w請求データ.複数名訪問看護加算_准看護師_同一建物)
                ElseIf InStr(pP.Name, "複数名訪問看護加算_看護補助者_") > 0 Then
                    set日単位_金額_R02改正同一建物区分関連(argデータ_医療保険_請求, pP, w請求データ.複数名訪問看護加算_看護補助者_同一建物)
                ElseIf InStr(pP.Name, "複数名訪問看護加算_看護補助者ニ") > 0 Then
                    set日単位_金額_R02改正同一建物区分関連(argデータ_医療保険_請求, pP, w請求データ.複数名訪問看護加算_看護補助者ニ_同一建物)
                ElseIf InStr(pP.Name, "複数名訪問看護加算_精神_作業療法士") > 0 Then
                    set日単位_金額_R02改正同一建物区分関連(argデータ_医療保険_請求, pP, w請求データ.複数名訪問看護加算_精神_作業療法士_同一建物)
                ElseIf InStr(pP.Name, "複数名訪問看護加算_精神_准看護師") > 0 Then
                    set日単位_金額_R02改正同一建物区分関連(argデータ_医療保険_請求, pP, w請求データ.複数名訪問看護加算_精神_准看護師_同一建物)
                ElseIf InStr(pP.Name, "複数名訪問看護加算_精神_精神保健福祉士") > 0 Then
                    set日単位_金額_R02改正同一建物区分関連(argデータ_医療保険_請求, pP, w請求データ.複数名訪問看護加算_精神_精神保健福祉士_同一建物)
                ElseIf InStr(pP.Name, "精神_看護補助者") > 0 Then
                    set日単位_金額_R02改正同一建物区分関連(argデータ_医療保険_請求, pP, w請求データ.複数名訪問看護加算_精神_看護補助者_同一建物)
                ElseIf InStr(pP.Name, "精神科複数回訪問加算") > 0 Then
                    set日単位_金額_R02改正同一建物区分関連(argデータ_医療保険_請求, pP, w請求データ.精神科複数回訪問加算_同一建物)
                End If
            End If
        Next
    End Sub
    Private Sub set日単位_金額_R02改正同一建物区分関連(ByVal argデータ_医療保険_請求 As cデータ_医療_保険請求,
                ByVal fiデータ As FieldInfo, ByVal f加算データ As c医療_単価と日数.回数と同一建物ごと)
        Dim a同一建物区分 As c医療_単価と日数.同一建物区分
        Dim a同一建物 As c医療_単価と日数.同一建物

        ' Frequency comes from the field name: ２回 is tested before ３回, and anything else means
        ' once a day.
        If InStr(fiデータ.Name, "２回") > 0 Then
            a同一建物 = f加算データ.回数１日２回
        ElseIf InStr(fiデータ.Name, "３回") > 0 Then
            a同一建物 = f加算データ.回数１日３回以上
        Else
            a同一建物 = f加算データ.回数１日１回
        End If
        ' Resident count is read the same way, with one resident as the default. For example, a
        ' field containing ３回, ２人 and _合計 receives 回数１日３回以上.同一建物２人.保険分.合計.
        If InStr(fiデータ.Name, "２人") > 0 Then
            a同一建物区分 = a同一建物.同一建物２人
        ElseIf InStr(fiデータ.Name, "３人") > 0 Then
            a同一建物区分 = a同一建物.同一建物３人以上
        Else
            a同一建物区分 = a同一建物.同一建物１人
        End If

        If InStr(fiデータ.Name, "_単価") > 0 Then
            fiデータ.SetValue(argデータ_医療保険_請求, a同一建物区分.保険分.単価)
        ElseIf InStr(fiデータ.Name, "_合計") > 0 Then
            fiデータ.SetValue(argデータ_医療保険_請求, a同一建物区分.保険分.合計)
        ElseIf InStr(fiデータ.Name, "_日数") > 0 Then
            fiデータ.SetValue(argデータ_医療保険_請求, a同一建物区分.保険分.日数)
        ElseIf InStr(fiデータ.Name, "_公費金額１") > 0 Then
            fiデータ.SetValue(argデータ_医療保険_請求, a同一建物区分.公費１.合計)
        ElseIf InStr(fiデータ.Name, "_公費金額２") > 0 Then
            fiデータ.SetValue(argデータ_医療保険_請求, a同一建物区分.公費２.合計)
        End If
    End Sub

    ''' <summary>
    ''' Six characters give 1, and an empty string or Nothing gives 0 through the KH marker.
    ''' Otherwise the first two characters decide: 67 gives 1, 39 gives 2, anything else 0. For
    ''' example, an eight-digit number starting 39 returns 2.
    ''' </summary>
    Public Shared Function Get保険種類No(ByVal i医療_保険者番号 As String) As Integer
        Dim s公費負担者 As String
        If 6 = Len(i医療_保険者番号) Then
            s公費負担者 = ""
        ElseIf 0 = Len(i医療_保険者番号) Then
            s公費負担者 = "KH"
        Else
            s公費負担者 = Mid(i医療_保険者番号, 1, 2)
        End If


        If "" = s公費負担者 Or "67" = s公費負担者 Then
            Return 1
        ElseIf "39" = s公費負担者 Then
            Return 2
        Else
            Return 0
        End If

    End Function


    ''' <summary>
    ''' 『その年月に開始日が無い』→　ゼロゼロ
    ''' 『終了日のほうが、その月の後（西暦年月日）』→　その月末
    ''' あとは、西暦年月日整数値にすればよし
    ''' </summary>
    Private Sub Get期間内の開始日終了日(ByVal i対象年月 As Date, ByVal i開始日 As Date, ByVal i終了日 As Date,
                                    ByRef o月内_開始日 As Integer, ByRef o月内_終了日 As Integer)

        ' Both outputs stay 0 when the period does not touch the target month.
        o月内_開始日 = 0
        o月内_終了日 = 0

        ' Only the year-months of the two endpoints are compared. A period that starts before the
        ' month and ends after it therefore also yields zero for both.
        If Not (fc.d日付関係.西暦YM_Int(i対象年月) = fc.d日付関係.西暦YM_Int(i開始日)) And
            Not (fc.d日付関係.西暦YM_Int(i対象年月) = fc.d日付関係.西暦YM_Int(i終了日)) Then
            Exit Sub
        End If

        Dim s月初 As Date = fc.d日付関係.月初(i対象年月)
        Dim s月末 As Date = fc.d日付関係.月末(i対象年月)
        '終了
        If i終了日 >= s月末 Then
            o月内_終了日 = fc.d日付関係.日付D_Int(s月末)
        Else
            o月内_終了日 = fc.d日付関係.日付D_Int(i終了日)
        End If
        '開始
        If i開始日 <= s月初 Then
            o月内_開始日 = fc.d日付関係.日付D_Int(s月初)
        Else
            o月内_開始日 = fc.d日付関係.日付D_Int(i開始日)
        End If

    End Sub

    Public Sub make予定スケジュール画面_指示期間表示_開始終了日(is実績 As Boolean)
        Dim w月単位情報 = DB月単位情報_予定
        If is実績 Then
            w月単位情報 = DB月単位情報_実績
        End If

        ' With no monthly record for the chosen mode, the display fields keep whatever they held
        ' before.
        If w月単位情報 Is Nothing Then Exit Sub

        Dim s開始 = get最小_指示期間_開始日(w月単位情報)
        Dim s終了 = get最大_指示期間_終了日(w月単位情報)

        ' A period boundary that isNullDate flags is shown as 0; any other boundary is shown as
        ' its integer form.
        If FCLib.mAdo.isNullDate(s開始) Then
            スケジュール表示用_指示期間開始日 = 0
        Else
            スケジュール表示用_指示期間開始日 = FCLib.fc.d日付関係.日付D_Int(s開始)
        End If
        If FCLib.mAdo.isNullDate(s終了) Then
            スケジュール表示用_指示期間終了日 = 0
        Else
            スケジュール表示用_指示期間終了日 = FCLib.fc.d日付関係.日付D_Int(s終了)
        End If

    End Sub

    ''' <summary>
    '''  訪問予定記録が 指定期間を逸脱していたらぐぁ　値が矛盾している
    ''' </summary>
    Public Function is期間指定あり_医療訪問看護_期間内チェックOK(w月単位情報 As c医療_請求_月単位情報, is実績 As Boolean) As Boolean
        Dim ret0 As Boolean = True
        ' No monthly record means nothing to check, so the result is treated as consistent.
        If w月単位情報 Is Nothing Then
            Return ret0
        End If

        Dim s開始 = get最小_指示期間_開始日(w月単位情報)
        Dim s終了 = get最大_指示期間_終了日(w月単位情報)

        'jissi-mae
        Dim w As List(Of c医療_月間DB_データ) = DB月間予定_リスト
        If is実績 Then
            w = DB月間実績_リスト
        End If
        For Each w月間DB In w
            ' The record's service start date is passed as both its start and end, so only that
            ' single day is tested against the clamped period. The first record outside it returns
            ' False, and an empty list returns True.
            If fc.d日付関係.Is期間の中に完全に含まれる(s開始, s終了, fc.d日付関係.西暦YMD_Date(w月間DB.サービス開始日時), fc.d日付関係.西暦YMD_Date(w月間DB.サービス開始日時)) Then

            Else
                Return False
            End If
        Next


        Return ret0
    End Function

    Private Function get最小_指示期間_開始日(w月単位情報 As c医療_請求_月単位情報) As Date
        Dim l As New List(Of Date)

        Dim ds() As Date
        ReDim ds(9)
        ds(0) = w月単位情報.指示期間_開始
        ds(1) = w月単位情報.指示期間２_開始

        ds(2) = w月単位情報.特別指示１_開始
        ds(3) = w月単位情報.特別指示２_開始
        ds(4) = w月単位情報.特別指示３_開始

        ds(5) = w月単位情報.精神指示期間_開始
        ds(6) = w月単位情報.精神指示期間２_開始

        ds(7) = w月単位情報.精神特別指示１_開始
        ds(8) = w月単位情報.精神特別指示２_開始
        ds(9) = w月単位情報.精神特別指示３_開始

        ' Null dates among the ten instruction and special-instruction starts are dropped before
        ' sorting, so unset slots cannot become the minimum.
        For Each d As Date In ds
            If Not FCLib.mAdo.isNullDate(d) Then
                l.Add(d)
            End If
        Next

        If l.Count = 0 Then
            ' With every slot unset, Date.MinValue is returned for callers to treat as absent.
            Return Date.MinValue
        End If
        l.Sort()

        Dim s開始 As Date
        s開始 = l(0)

        If Not FCLib.mAdo.isNullDate(s開始) Then
            ' An earliest start before the billing month is raised to the month's first day, so a
            ' period begun last month reports from day one.
            If s開始 < Me.請求年月_月初 Then
                s開始 = Me.請求年月_月初
            End If
        End If

        Return s開始
    End Function

    ''' <summary>
    ''' Sorting and then reversing puts the latest date first and pushes Date.MinValue entries to
    ''' the end, the ordering get最大_指示期間_終了日 relies on to take element 0.
    ''' </summary>
    Private Sub test_get最大_指示期間_終了日()
        Dim l As New List(Of Date)
        l.Add(New Date(2014, 4, 1))
        l.Add(New Date(2014, 4, 15))
        l.Add(New Date(2014, 4, 16))
        l.Add(New Date(2014, 5, 20))
        l.Add(New Date(2014, 4, 1))
        l.Add(New Date(2014, 4, 20))
        l.Add(Date.MinValue)
        l.Add(Date.MinValue)
        l.Sort()
        l.Reverse()
    End Sub
    Private Function get最大_指示期間_終了日(w月単位情報 As c医療_請求_月単位情報) As Date
        Dim l As New List(Of Date)

        Dim ds() As Date
        ReDim ds(9)
        ds(0) = w月単位情報.指示期間_終了
        ds(1) = w月単位情報.指示期間２_終了

        ds(2) = w月単位情報.特別指示１_終了
        ds(3) = w月単位情報.特別指示２_終了
        ds(4) = w月単位情報.特別指示３_終了

        ds(5) = w月単位情報.精神指示期間_終了
        ds(6) = w月単位情報.精神指示期間２_終了

        ds(7) = w月単位情報.精神特別指示１_終了
        ds(8) = w月単位情報.精神特別指示２_終了
        ds(9) = w月単位情報.精神特別指示３_終了

        For Each d As Date In ds
            If Not FCLib.mAdo.isNullDate(d) Then
                l.Add(d)
            End If
        Next

        If l.Count = 0 Then
            Return Date.MinValue
        End If

        ' After Sort and Reverse, element 0 is the latest end date. It is then lowered to the
        ' billing month's last day if it runs past it.
        l.Sort()
        l.Reverse()
        Dim s終了 As Date
        s終了 = l(0)

        If Not FCLib.mAdo.isNullDate(s終了) Then
            If Me.請求年月_月末 < s終了 Then
                s終了 = Me.請求年月_月末
            End If
        End If
        Return s終了
    End Function

    Public ReadOnly Property _医療保険証開始状態 As 医療保険証開始状態
        Get
            ' A card valid all month gives 通月. A card present at least one day but not the whole
            ' month gives 月途中開始, and otherwise the result is なし.
            If Me.Is医療保険証が存在_一ヶ月間 Then
                Return 医療保険証開始状態.通月
            ElseIf Not Me.Is医療保険証が存在_一ヶ月間 And Me.Is医療保険証が存在_一日以上 Then
                Return 医療保険証開始状態.月途中開始
            Else
                Return 医療保険証開始状態.なし
            End If
        End Get
    End Property

End Class
