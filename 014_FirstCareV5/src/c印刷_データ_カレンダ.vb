' Builds the cells of a printed service calendar. Each c印刷_データ_カレンダ is one cell, and AddData
' writes one service into a caller-supplied two-dimensional grid of them: the row comes from the
' start date, or is row 0 for monthly items, and the column is a slot from 1 to 16, with column 0
' holding a stay record. AddData first drops certain reduction codes found in the care master,
' then picks a slot: either the first empty one, or, when time order is requested, one that keeps
' slots ordered by FromDate. It then fills that cell with a category code, a short service name
' and dates. Every grid element must already hold an instance, since empty slots are found by
' reading members.
Option Strict On
Public Class c印刷_データ_カレンダ
    ''' <summary>
    ''' Kind of visit for service type 76. AddData stores it on the instance it is called on and
    ''' turns it into a suffix on the printed name; 不明 adds no suffix.
    ''' </summary>
    Public Enum 訪問介護看護_サービス内容
        不明
        定期巡回_介護サービス
        定期巡回_看護サービス
        随時対応
        随時訪問_介護サービス
        随時訪問_看護サービス
    End Enum

    ''' <summary>
    ''' Category written by AddData: "1" for a service slot, "2" for the slot-0 stay record, "7" for
    ''' types 17 and 67, "8" for monthly type-99 items.
    ''' </summary>
    Public ServiceTaikei As String
    ''' <summary>
    ''' Holds the two-character type code. Nothing or "" marks an empty slot, because VB's = treats
    ''' Nothing as equal to "", so a freshly created instance counts as empty.
    ''' </summary>
    Public serviceSyurui As String
    Public serviceCode As String
    Public serviceMeisyo As String
    ''' <summary>
    ''' Set only for types 17 and 67 and for monthly type-99 items.
    ''' </summary>
    Public SyohinMei As String
    Public FromDate As Date
    Public ToDate As Date
    ''' <summary>
    ''' Set True only on column 0 of a row, together with the stay dates.
    ''' </summary>
    Public IsNyusyo As Boolean
    Public m小規模多機能サービス種別 As en.小規模多機能サービス種別
    Public m定期巡回随時訪問介護看護_サービス内容 As 訪問介護看護_サービス内容
    Public サービス名称 As String
    ''' <summary>
    ''' Callers must pass a grid whose second dimension reaches at least 16 and whose rows include
    ''' the one derived from kaisiBi. The method returns without writing when a reduction code is
    ''' skipped or no slot is free.
    ''' </summary>
    Public Sub AddData(ByVal UserCalendarData(,) As c印刷_データ_カレンダ, ByVal kaisiBi As Date, ByVal syuryoBi As Date,
                         ByVal serviceSyurui As String, ByVal serviceCode As String, ByVal serviceMeisyo As String, Optional ByVal SyohinMei As String = "",
                         Optional nyusyoBi As Date = #12:00:00 AM#, Optional ByVal TaisyoBi As Date = #12:00:00 AM#,
                         Optional ByVal isSyukuhaku As Boolean = False, Optional ByVal s99_SonotaMeisyo As String = "",
                         Optional ByVal s99_SonotaTankaKubun As String = "",
                         Optional ByVal i小規模多機能サービス種別 As en.小規模多機能サービス種別 = en.小規模多機能サービス種別.未定義,
                         Optional ByVal iIs時系列考慮 As Boolean = False, _
                         Optional ByVal i定期巡回随時訪問介護看護_サービス内容 As 訪問介護看護_サービス内容 = 訪問介護看護_サービス内容.不明)
        Dim idx1 As Integer
        Dim i As Integer
        '// 99その他月
        Dim is99_SonotaTukiTanka As Boolean

        ' Reads the leading code of serviceSyurui, so a value starting with "76" gives 76.
        Dim iサービス種類 As Integer = fc.ToInt(serviceSyurui, False)

        If 76 = iサービス種類 Then
            Dim s As String = ""
            Dim iTanniSu As Integer = 0
            Dim iDay As Date
            ' The master key is the type followed by the code, so code "1111" looks up "761111".
            ' Only the returned name s is tested.
            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(kaisiBi, CStr(iサービス種類) & serviceCode, s, iTanniSu, iDay, "")
            If 0 < InStr(s, "通所利用減算") Then
                Exit Sub
            ElseIf 0 < InStr(s, "同一建物減算") AndAlso 0 < InStr(s, "日割") Then
                Exit Sub
            Else
                Me.m定期巡回随時訪問介護看護_サービス内容 = i定期巡回随時訪問介護看護_サービス内容
            End If
        End If

        ' For type 77, a special-instruction reduction is never printed, and a medical-visit
        ' reduction is skipped only in its daily-rate form.
        If 77 = iサービス種類 Then
            Dim s As String = ""
            Dim iTanniSu As Integer = 0
            Dim iDay As Date
            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(kaisiBi, CStr(iサービス種類) & serviceCode, s, iTanniSu, iDay, "")
            If 0 < InStr(s, "特別指示減算") Then
                Exit Sub
            ElseIf 0 < InStr(s, "医療訪問看護減算") AndAlso 0 < InStr(s, "日割") Then
                Exit Sub
            End If
        End If

        ' For type 13, only the special-instruction reduction is skipped.
        If 13 = iサービス種類 Then
            Dim s As String = ""
            Dim iTanniSu As Integer = 0
            Dim iDay As Date
            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(kaisiBi, CStr(iサービス種類) & serviceCode, s, iTanniSu, iDay, "")
            If 0 < InStr(s, "特別指示減算") Then
                Exit Sub
            End If
        End If

        ' A type-99 item counts as monthly when its unit-price category contains "月".
        If iサービス種類 = 99 And 0 < InStr(s99_SonotaTankaKubun, "月") Then
            is99_SonotaTukiTanka = True
        End If


        ' Monthly 99 items and types 17 and 67 all share row 0, while other services go to the row
        ' computed from kaisiBi.
        If is99_SonotaTukiTanka Or iサービス種類 = 17 Or iサービス種類 = 67 Then
            idx1 = 0
        Else
            idx1 = fc.d日付関係.日付D_Int(kaisiBi)
        End If

        If iIs時系列考慮 = True Then
            Dim idm As Integer
            Dim IsExec As Boolean
            IsExec = False
            '同一サービスを検索して追加する場合は、サービス日付の後ろへ入れる
            If "" = UserCalendarData(idx1, 1).serviceSyurui Then
                i = 1
            Else
                For i = 1 To 16
                    ' A slot with no FromDate is taken as free, which stops the search there.
                    If Date.MinValue = UserCalendarData(idx1, i).FromDate Then
                        IsExec = True
                    ElseIf UserCalendarData(idx1, i).FromDate > kaisiBi Then
                        '前へ追加する
                        For idm = 16 To i Step -1
                            '空以外なら
                            If "" <> UserCalendarData(idx1, idm).serviceSyurui Then
                                If idm = 16 Then

                                Else
                                    UserCalendarData(idx1, idm + 1) = UserCalendarData(idx1, idm)
                                    ' The vacated slot gets a new instance so it reads as empty.
                                    UserCalendarData(idx1, idm) = New c印刷_データ_カレンダ
                                End If
                                IsExec = True
                            End If
                        Next idm
                    End If
                    If IsExec = True Then
                        Exit For
                    End If
                Next i
                ' The loop only reaches 17 when no free slot and no later entry exists, so the
                ' service is dropped.
                If 17 <= i Then
                    '枠がない場合
                    Exit Sub
                End If
            End If
        Else
            ' Without time order, the first empty slot is used.
            For i = 1 To 16
                If "" = UserCalendarData(idx1, i).serviceSyurui Then
                    Exit For
                End If
            Next i
            If 17 <= i Then
                '枠がない場合
                Exit Sub
            End If
        End If

        ' This is stored on the calling instance, not on the grid cell being written.
        Me.m小規模多機能サービス種別 = i小規模多機能サービス種別

        If iサービス種類 = 17 Or iサービス種類 = 67 Then
            UserCalendarData(idx1, i).ServiceTaikei = "7"
            UserCalendarData(idx1, i).serviceSyurui = Mid(serviceSyurui, 1, 2)
            UserCalendarData(idx1, i).SyohinMei = SyohinMei
            UserCalendarData(idx1, i).FromDate = kaisiBi
            UserCalendarData(idx1, i).ToDate = syuryoBi
        ElseIf is99_SonotaTukiTanka Then
            UserCalendarData(idx1, i).ServiceTaikei = "8"
            UserCalendarData(idx1, i).serviceSyurui = Mid(serviceSyurui, 1, 2)
            UserCalendarData(idx1, i).SyohinMei = s99_SonotaMeisyo
            UserCalendarData(idx1, i).FromDate = kaisiBi
            UserCalendarData(idx1, i).ToDate = syuryoBi
        Else

            ' VB's And binds tighter than Or, so 73 and 75 qualify only together with isSyukuhaku.
            ' In that stay branch only column 0 is written, and slot i is left as it was.
            If 38 = iサービス種類 Or 39 = iサービス種類 Or 27 = iサービス種類 Or 28 = iサービス種類 _
                Or (iサービス種類 = 73 Or iサービス種類 = 75) And isSyukuhaku = True _
                Or (21 <= iサービス種類 And iサービス種類 <= 26) _
                Or "2A" = Mid(serviceSyurui, 1, 2) Or "2B" = Mid(serviceSyurui, 1, 2) _
                Or ((76 = iサービス種類 Or 77 = iサービス種類) And isSyukuhaku = True) Then
                UserCalendarData(idx1, 0).ServiceTaikei = "2"
                UserCalendarData(idx1, 0).IsNyusyo = True
                UserCalendarData(idx1, 0).FromDate = nyusyoBi
                UserCalendarData(idx1, 0).ToDate = TaisyoBi
                ' With "介護予防" at position 3, Mid starts at position 5 and keeps "予防…". Otherwise
                ' the first three characters (the two-character code and the one after it) are
                ' dropped.
                If 0 < InStr(serviceSyurui, "介護予防") Then
                    UserCalendarData(idx1, 0).serviceMeisyo = Mid(serviceSyurui, InStr(serviceSyurui, "介護予防") + 2)
                Else
                    UserCalendarData(idx1, 0).serviceMeisyo = Mid(serviceSyurui, 4)
                End If
                ' "認知症対応型共同生活介護" becomes "共同生活" when the setting is on, and "認知症ＧＨ" when it is
                ' off.
                If PropIni.Printカレンダ_認知症印刷抑止 Then
                    UserCalendarData(idx1, 0).serviceMeisyo = Replace(UserCalendarData(idx1, 0).serviceMeisyo, "認知症対応型", "")
                    UserCalendarData(idx1, 0).serviceMeisyo = Replace(UserCalendarData(idx1, 0).serviceMeisyo, "共同生活介護", "共同生活")
                Else
                    UserCalendarData(idx1, 0).serviceMeisyo = Replace(UserCalendarData(idx1, 0).serviceMeisyo, "認知症対応型", "認知症")
                    UserCalendarData(idx1, 0).serviceMeisyo = Replace(UserCalendarData(idx1, 0).serviceMeisyo, "共同生活介護", "ＧＨ")
                End If
                ' For overnight stays under the small-multifunction license, the name is replaced.
                ' If the composite license is missing and the type is neither 73 nor 75, the
                ' earlier name stays.
                If fc.Is小規模多機能版_認証済み Then
                    If isSyukuhaku = True Then

                        If fc_.Is複合型サービス版_認証済み Then
                            UserCalendarData(idx1, 0).serviceMeisyo = "複(初期加算)"
                        Else

                            If iサービス種類 = 73 Then
                                UserCalendarData(idx1, 0).serviceMeisyo = "小(初期加算)"
                            ElseIf iサービス種類 = 75 Then
                                UserCalendarData(idx1, 0).serviceMeisyo = "予小(初期加算)"
                            End If
                        End If

                    End If
                End If
            Else
                UserCalendarData(idx1, i).ServiceTaikei = "1"
                UserCalendarData(idx1, i).serviceCode = serviceCode
                UserCalendarData(idx1, i).サービス名称 = serviceMeisyo
                UserCalendarData(idx1, i).serviceSyurui = Mid(serviceSyurui, 1, 2)
                ' 69 normally reaches the preventive branch only when its name contains "介護予防";
                ' otherwise it is handled with 73 and 68 below.
                If 0 < InStr(serviceSyurui, "介護予防") Then
                    UserCalendarData(idx1, i).serviceMeisyo = Mid(serviceSyurui, InStr(serviceSyurui, "介護予防") + 2)
                    If Val(serviceSyurui) = 74 Then
                        UserCalendarData(idx1, i).serviceMeisyo = "予防認知症通所介護"
                    ElseIf Val(serviceSyurui) = 75 Or Val(serviceSyurui) = 69 Then
                        UserCalendarData(idx1, i).serviceMeisyo = "予防小規模多機能"
                        If fc.Is小規模多機能版_認証済み Then
                            ' Under the license, the abbreviated name is always requested for type
                            ' 75, whatever the actual preventive type is.
                            UserCalendarData(idx1, i).serviceMeisyo = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(75, i小規模多機能サービス種別, False)
                        End If
                    End If
                Else
                    UserCalendarData(idx1, i).serviceMeisyo = Mid(serviceSyurui, 4)
                    If Val(serviceSyurui) = 72 Then
                        '認知症_対応_通所介護,
                        UserCalendarData(idx1, i).serviceMeisyo = "認知症対応通所介護"
                    ElseIf Val(serviceSyurui) = 73 Or Val(serviceSyurui) = 68 Or Val(serviceSyurui) = 69 Then
                        '小規模多機能(見守り多機能),
                        UserCalendarData(idx1, i).serviceMeisyo = "小規模多機能"
                        If fc.Is小規模多機能版_認証済み Then
                            UserCalendarData(idx1, i).serviceMeisyo = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(iサービス種類, i小規模多機能サービス種別, False)
                            ' "(短)" and "(短期)" both become "(短期利用)". The two replacements do not
                            ' overlap, because "(短)" is not part of "(短期)".
                            UserCalendarData(idx1, i).serviceMeisyo = Replace(UserCalendarData(idx1, i).serviceMeisyo, "(短)", "(短期利用)")
                            UserCalendarData(idx1, i).serviceMeisyo = Replace(UserCalendarData(idx1, i).serviceMeisyo, "(短期)", "(短期利用)")
                        Else
                            ' Without the license, only short-term schedules get a special name,
                            ' with "予" added for 69; other types keep the generic name.
                            If c請求_基本.Is小規模系短期利用スケジュール(iサービス種類) Then
                                UserCalendarData(idx1, i).serviceMeisyo = "小規模(短期利用)"
                                If 69 = iサービス種類 Then
                                    UserCalendarData(idx1, i).serviceMeisyo = "予" + UserCalendarData(idx1, i).serviceMeisyo
                                End If
                            End If
                        End If
                    ElseIf Val(serviceSyurui) = 71 Then
                        '夜間訪問介護,
                        UserCalendarData(idx1, i).serviceMeisyo = "夜間訪問"
                    ElseIf Val(serviceSyurui) = 13 Then
                        ' The name built above from serviceSyurui is kept, and only the medical
                        ' marker is appended.
                        If mAdo_Welnolio.Is医療訪問看護_サービスコード(CStr(Val(serviceSyurui)), serviceCode) Then
                            UserCalendarData(idx1, i).serviceMeisyo = UserCalendarData(idx1, i).serviceMeisyo & "(医)"
                        End If
                    ElseIf Val(serviceSyurui) = 99 Then
                        'その他
                        UserCalendarData(idx1, i).serviceMeisyo = s99_SonotaMeisyo
                    ElseIf 76 = fc.ToInt(serviceSyurui, False) Then
                        UserCalendarData(idx1, i).serviceMeisyo = "定期巡回"
                        ' The visit kind comes from the instance field set by the type-76 check
                        ' earlier in this call.
                        If 訪問介護看護_サービス内容.定期巡回_介護サービス = Me.m定期巡回随時訪問介護看護_サービス内容 Then
                            UserCalendarData(idx1, i).serviceMeisyo = UserCalendarData(idx1, i).serviceMeisyo & "(介護)"
                        ElseIf 訪問介護看護_サービス内容.定期巡回_看護サービス = Me.m定期巡回随時訪問介護看護_サービス内容 Then
                            UserCalendarData(idx1, i).serviceMeisyo = UserCalendarData(idx1, i).serviceMeisyo & "(看護)"
                        ElseIf 訪問介護看護_サービス内容.随時訪問_介護サービス = Me.m定期巡回随時訪問介護看護_サービス内容 Then
                            UserCalendarData(idx1, i).serviceMeisyo = UserCalendarData(idx1, i).serviceMeisyo & "(随時・介)"
                        ElseIf 訪問介護看護_サービス内容.随時訪問_看護サービス = Me.m定期巡回随時訪問介護看護_サービス内容 Then
                            UserCalendarData(idx1, i).serviceMeisyo = UserCalendarData(idx1, i).serviceMeisyo & "(随時・看)"
                        ElseIf 訪問介護看護_サービス内容.随時対応 = Me.m定期巡回随時訪問介護看護_サービス内容 Then
                            UserCalendarData(idx1, i).serviceMeisyo = UserCalendarData(idx1, i).serviceMeisyo & "(対応)"
                        End If
                    ElseIf (77 = fc.ToInt(serviceSyurui, False)) Or (79 = Val(serviceSyurui)) Then
                        '看護小規模
                        UserCalendarData(idx1, i).serviceMeisyo = "看護小規模"
                        ' The abbreviated name is requested for 77 with the last flag True, and
                        ' its short forms for home care, home nursing and short-term use are then
                        ' expanded.
                        If fc_.Is複合型サービス版_認証済み Then
                            UserCalendarData(idx1, i).serviceMeisyo = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(77, i小規模多機能サービス種別, True)
                            UserCalendarData(idx1, i).serviceMeisyo = Replace(UserCalendarData(idx1, i).serviceMeisyo, "訪介", "訪問介護")
                            UserCalendarData(idx1, i).serviceMeisyo = Replace(UserCalendarData(idx1, i).serviceMeisyo, "訪看", "訪問看護")
                            UserCalendarData(idx1, i).serviceMeisyo = Replace(UserCalendarData(idx1, i).serviceMeisyo, "(短期)", "(短期利用)")
                        Else
                            If c請求_基本.Is小規模系短期利用スケジュール(iサービス種類) Then
                                UserCalendarData(idx1, i).serviceMeisyo = "看護小(短期利用)"
                            End If
                        End If
                    End If

                End If
                ' Every per-slot service written here gets the call's start and end dates; the
                ' stay branch uses nyusyoBi and TaisyoBi instead.
                UserCalendarData(idx1, i).FromDate = kaisiBi
                UserCalendarData(idx1, i).ToDate = syuryoBi

            End If
        End If
    End Sub
End Class
