' Builds the monthly schedule dropdown rows and the per-service-type unit labels on クライアントForm
' from a list of monthly schedule records. The records are filtered once, counted by the first two
' characters of their service type, and the non-empty types are walked in a fixed display order.
' Each type gets one header row, one update of its group's total label and one row per matching
' schedule. The per-type units come from mサービス種類別単位数リスト and the per-schedule units from
' m別表_明細行と合計行リスト, so both must be filled before this runs. The finished row list is handed back
' through oList.
Imports FirstCareV5
Imports FCLib
Imports FCGrouping
Imports FCGrouping.c日付入力グループInfo

Partial Public Class c予定管理_スケジュール画面
    Inherits FirstCareV5.c画面_基本

    ''' <summary>
    ''' monthList is only read and is never reassigned; oList is overwritten at the end with a new
    ''' list. Header rows carry an empty value and schedule rows carry the record's 更新キー, so callers
    ''' can tell them apart by value.
    ''' </summary>
    Private Sub make種類別_月間スケジュールリスト(ByRef monthList As List(Of c月間DB_データ), ByRef oList As List(Of cComboData))

        ' In service-provision mode only records whose service type and office belong to the
        ' company's own providing offices are kept. In any other mode every record passes.
        ' Everything below, including the detail rows, works from this filtered list rather than
        ' monthList.
        Dim SubtotalList As New List(Of c月間DB_データ)

        For Each k In monthList
            If fc.Isサービス提供モード AndAlso Not mCashManager.Get自社情報().Is自社_サービス提供事業所(k.対象_サービス種類, k.FK_サービス事業所) Then
                Continue For
            End If
            SubtotalList.Add(k)
        Next

        Dim ComboList As New List(Of cComboData)

        Dim 総件数 = 0
        ' Per-type counts keyed by the two-character type code. Later code reads it with both
        ' string and integer keys such as 11, and reads codes that were never added.
        Dim dic_件数 = New _SS(Of Integer)(True)

        ' Day totals per small-scale multi-function sub-type index. VB array bounds are upper
        ' indexes, so this has 11 slots (0 to 10). The next array is sized from this Length and so
        ' has 12 slots (0 to 11). The sub-type of a 73 or 77 record must convert to an index
        ' inside the first range, and that of a 75 record inside the second.
        Dim KobetsuTanniListCount(10) As Integer
        Dim TsushoTanniListCount1(KobetsuTanniListCount.Length) As Integer
        Dim サービス種類ID = ""


        ' The type code is the first two characters of 対象_サービス種類, for example "73" from a longer
        ' code. Each record adds one to its type and one to the overall count.
        For Each k In SubtotalList
            サービス種類ID = Mid(k.対象_サービス種類, 1, 2)
            dic_件数(サービス種類ID) += 1
            総件数 += 1

            ' Sub-type day totals are gathered only when the small-scale multi-function edition is
            ' authenticated, and they are shown only in that branch further down.
            If fc.Is小規模多機能版_認証済み Then
                ' Only the day-of-month parts are subtracted, so a record from the 3rd to the 5th
                ' counts 1 + 5 - 3 = 3 days, and a same-day record counts 1.
                Dim 日数 = 1 + k.サービス終了日時.Day - k.サービス開始日時.Day
                ' Types 73 and 77 add to the same array and 75 adds to the second one. The display
                ' code later sums both arrays at the same index.
                Select Case サービス種類ID
                    Case "73"
                        KobetsuTanniListCount(fc.ToInt(k.対象_7X_小規模多機能_サービス種別, False)) += 日数

                    Case "75"
                        TsushoTanniListCount1(fc.ToInt(k.対象_7X_小規模多機能_サービス種別, False)) += 日数

                    Case "77"
                        KobetsuTanniListCount(fc.ToInt(k.対象_7X_小規模多機能_サービス種別, False)) += 日数

                End Select
            End If
        Next

        With クライアントForm
            ' Every unit label is blanked first, so a type with no schedules this month leaves its
            ' label empty rather than showing last month's figure.
            Dim lblList As Label() = {
                .lbl単位数_11,
                .lbl単位数_12,
                .lbl単位数_13,
                .lbl単位数_14,
                .lbl単位数_15,
                .lbl単位数_16,
                .lbl単位数_17,
                .lbl単位数_21,
                .lbl単位数_22,
                .lbl単位数_23,
                .lbl単位数_38,
                .lbl単位数_31,
                .lbl単位数_72,
                .lbl単位数_71,
                .lbl単位数_73,
                .lbl単位数_99,
                .lbl単位数_73_73,
                .lbl単位数_73_11,
                .lbl単位数_73_15,
                .lbl単位数_73_21,
                .lbl単位数_73_22,
                .lbl単位数_76}
            For Each lbl As Label In lblList
                lbl.Text = ""
            Next

            ' lbl単位数_73_13 is cleared only in the combined-service edition. In other editions it
            ' keeps whatever text it had until the small-scale branch below sets it.
            If (fc_.Is複合型サービス版_認証済み) Then
                .lbl単位数_73_13.Text = ""
            End If
        End With

        ' aKeyList is grown one slot at a time, so it starts empty and KeyCount starts at -1. The
        ' first kept code then lands at index 0.
        Dim aKeyList() As String = {}
        Dim KeyCount As Integer = -1

        ' Fixed display order. A code's partner code, such as 62 after 12 or 26 after 23, comes
        ' later in this list, so the partner's pass rewrites the shared label last, with the
        ' combined totals.
        Dim keySortList = {
            "11", "61", "71", "12", "62", "13", "63", "14", "64", "15",
            "65", "72", "74", "16", "66", "73", "75", "31", "34", "21",
            "24", "22", "25", "23", "26", "2A", "2B", "38", "39", "27",
            "28", "76", "77", "17", "67", "68", "69", "79", "99", "A1",
            "A2", "A3", "A4", "A5", "A6", "A7", "A8", "78"}

        ' Only codes with at least one schedule are kept, in the order above. Codes missing from
        ' this list never get a header, label or detail rows even if they were counted.
        For Each k1 In keySortList

            If 0 < dic_件数(k1) Then
                KeyCount += 1
                ' ReDim Preserve copies the array on every growth step. This keeps the earlier
                ' codes while adding one slot.
                ReDim Preserve aKeyList(KeyCount)
                aKeyList(KeyCount) = k1
            End If
        Next

        Dim 単位数 As Integer
        Dim 単数名 As String


        ' The totals are reset at the top of each pass, so a label shows only the codes summed for
        ' the current type, not a running total.
        Dim 件数 = 0
        Dim 合計単位数 = 0


        Dim 件数1 = 0
        Dim 合計単位数1 = 0

        Dim 件数2 = 0
        Dim 合計単位数2 = 0

        Dim 件数3 = 0
        Dim 合計単位数3 = 0

        Dim 件数4 = 0
        Dim 合計単位数4 = 0

        ' KeyCount is reused as the loop index. Each pass emits the header row, updates one label
        ' group, then appends that type's schedule rows right under the header.
        For KeyCount = 0 To aKeyList.Length - 1

            サービス種類ID = aKeyList(KeyCount)

            件数 = 0
            合計単位数 = 0

            合計単位数1 = 0
            件数1 = 0

            合計単位数4 = 0
            件数4 = 0

            合計単位数3 = 0
            件数3 = 0

            合計単位数2 = 0
            件数2 = 0


            単数名 = c請求_基本.Getサービス種類名称(サービス種類ID, en.Getサービス種類名称_オプション.短縮名, False)
            ' Type 76 uses a fixed name cut or padded to exactly 7 characters with full-width
            ' spaces, so its header lines up with the 7-wide name column. The header then reads
            ' name, count with 件 and units, for example " 訪問介護    3件 1,234".
            If "76" = サービス種類ID Then
                単数名 = "定期巡回・随時対応型訪問介護看護"
                単数名 = Mid(単数名 + "　　　　　　", 1, 7)
            End If

            単数名 = String.Format(" {0,-7} {1,3}件 {2,5:#,###}", 単数名, dic_件数(サービス種類ID), mサービス種類別単位数リスト(サービス種類ID))

            ' Header rows carry an empty value, unlike schedule rows, which carry an update key.
            Dim Add As New cComboData(単数名, "")

            ComboList.Add(Add)

            ' Label text is units then count in brackets, for example 1234 units over 5 schedules
            ' gives " 1,234(5)". With the #,### pattern a unit total of 0 prints as blank padding.
            Dim str単位数 = "{0,5:#,###}({1})"
            If 件数 > 0 Then
                str単位数 = "{0,5:#,###}({1})"
            End If

            単位数 = 0

            ' Each case sums its group's counts and units into one label and copies the visibility
            ' of the matching type button.
            Select Case サービス種類ID

                ' This group always sums all six codes whichever member triggered the pass, so
                ' repeated passes write the same text.
                Case "11", "61", "A1", "A2", "A3", "A4"
                    件数 += dic_件数(11)
                    合計単位数 += mサービス種類別単位数リスト(11)
                    件数 += dic_件数(61)
                    合計単位数 += mサービス種類別単位数リスト(61)
                    件数 += dic_件数("A1")
                    合計単位数 += mサービス種類別単位数リスト("A1")
                    件数 += dic_件数("A2")
                    合計単位数 += mサービス種類別単位数リスト("A2")
                    件数 += dic_件数("A3")
                    合計単位数 += mサービス種類別単位数リスト("A3")
                    件数 += dic_件数("A4")
                    合計単位数 += mサービス種類別単位数リスト("A4")

                    クライアントForm.lbl単位数_11.Text = String.Format(str単位数, 合計単位数, 件数)

                    クライアントForm.lbl単位数_11.Visible = クライアントForm.btn種類_11.Visible
                ' On the 12 pass only 12 is summed; the later 62 pass adds 62 on top and
                ' overwrites the label. The 13/63, 14/64, 16/66, 17/67, 21/24, 22/25, 23/26 and
                ' 31/34 cases below follow the same pattern.
                Case "12", "62"
                    件数 += dic_件数(12)
                    合計単位数 += mサービス種類別単位数リスト(12)
                    If "62" = サービス種類ID Then
                        件数 += dic_件数(サービス種類ID)
                        合計単位数 += mサービス種類別単位数リスト(サービス種類ID)
                    End If

                    クライアントForm.lbl単位数_12.Text = String.Format(str単位数, 合計単位数, 件数)

                    クライアントForm.lbl単位数_12.Visible = クライアントForm.btn種類_12.Visible


                Case "13", "63"
                    件数 += dic_件数(13)
                    合計単位数 += mサービス種類別単位数リスト(13)
                    If "63" = サービス種類ID Then
                        件数 += dic_件数(サービス種類ID)
                        合計単位数 += mサービス種類別単位数リスト(サービス種類ID)
                    End If

                    クライアントForm.lbl単位数_13.Text = String.Format(str単位数, 合計単位数, 件数)

                    クライアントForm.lbl単位数_13.Visible = クライアントForm.btn種類_13.Visible

                Case "14", "64"
                    件数 += dic_件数(14)
                    合計単位数 += mサービス種類別単位数リスト(14)
                    If "64" = サービス種類ID Then
                        件数 += dic_件数(サービス種類ID)
                        合計単位数 += mサービス種類別単位数リスト(サービス種類ID)
                    End If

                    クライアントForm.lbl単位数_14.Text = String.Format(str単位数, 合計単位数, 件数)


                    クライアントForm.lbl単位数_14.Visible = クライアントForm.btn種類_14.Visible
                ' Like the 11 group, every member contributes whichever code triggered the pass,
                ' including 78, which is last in the display order.
                Case "15", "65", "A5", "A6", "A7", "A8", "78"


                    件数 += dic_件数(15)
                    合計単位数 += mサービス種類別単位数リスト(15)
                    件数 += dic_件数(65)
                    合計単位数 += mサービス種類別単位数リスト(65)
                    件数 += dic_件数("A5")
                    合計単位数 += mサービス種類別単位数リスト("A5")
                    件数 += dic_件数("A6")
                    合計単位数 += mサービス種類別単位数リスト("A6")
                    件数 += dic_件数("A7")
                    合計単位数 += mサービス種類別単位数リスト("A7")
                    件数 += dic_件数("A8")
                    合計単位数 += mサービス種類別単位数リスト("A8")
                    件数 += dic_件数("78")
                    合計単位数 += mサービス種類別単位数リスト("78")

                    クライアントForm.lbl単位数_15.Text = String.Format(str単位数, 合計単位数, 件数)


                    クライアントForm.lbl単位数_15.Visible = クライアントForm.btn種類_15.Visible

                Case "16", "66"
                    件数 += dic_件数(16)
                    合計単位数 += mサービス種類別単位数リスト(16)
                    If "66" = サービス種類ID Then
                        件数 += dic_件数(サービス種類ID)
                        合計単位数 += mサービス種類別単位数リスト(サービス種類ID)
                    End If

                    クライアントForm.lbl単位数_16.Text = String.Format(str単位数, 合計単位数, 件数)


                    クライアントForm.lbl単位数_16.Visible = クライアントForm.btn種類_16.Visible

                Case "17", "67"
                    件数 += dic_件数(17)
                    合計単位数 += mサービス種類別単位数リスト(17)
                    If "67" = サービス種類ID Then
                        件数 += dic_件数(サービス種類ID)
                        合計単位数 += mサービス種類別単位数リスト(サービス種類ID)
                    End If

                    クライアントForm.lbl単位数_17.Text = String.Format(str単位数, 合計単位数, 件数)


                    クライアントForm.lbl単位数_17.Visible = クライアントForm.btn種類_17.Visible

                Case "21", "24"
                    件数 += dic_件数(21)
                    合計単位数 += mサービス種類別単位数リスト(21)
                    If "24" = サービス種類ID Then
                        件数 += dic_件数(サービス種類ID)
                        合計単位数 += mサービス種類別単位数リスト(サービス種類ID)
                    End If

                    クライアントForm.lbl単位数_21.Text = String.Format(str単位数, 合計単位数, 件数)


                    クライアントForm.lbl単位数_21.Visible = クライアントForm.btn種類_21.Visible

                Case "22", "25"
                    件数 += dic_件数(22)
                    合計単位数 += mサービス種類別単位数リスト(22)
                    If "25" = サービス種類ID Then
                        件数 += dic_件数(サービス種類ID)
                        合計単位数 += mサービス種類別単位数リスト(サービス種類ID)
                    End If

                    クライアントForm.lbl単位数_22.Text = String.Format(str単位数, 合計単位数, 件数)

                    クライアントForm.lbl単位数_22.Visible = クライアントForm.btn種類_22.Visible
                Case "23", "26"
                    件数 += dic_件数(23)
                    合計単位数 += mサービス種類別単位数リスト(23)
                    If "26" = サービス種類ID Then
                        件数 += dic_件数(サービス種類ID)
                        合計単位数 += mサービス種類別単位数リスト(サービス種類ID)
                    End If

                    クライアントForm.lbl単位数_23.Text = String.Format(str単位数, 合計単位数, 件数)


                    クライアントForm.lbl単位数_23.Visible = クライアントForm.btn種類_23.Visible

                ' These codes write to the same label as 23/26 and include 23 and 26 in the sum.
                ' Because 2A and 2B come after 23 and 26 in the display order, this pass sets the
                ' label's final text.
                Case "2A", "2B"
                    件数 += dic_件数("23")
                    合計単位数 += mサービス種類別単位数リスト("23")
                    件数 += dic_件数("26")
                    合計単位数 += mサービス種類別単位数リスト("26")
                    件数 += dic_件数("2A")
                    合計単位数 += mサービス種類別単位数リスト("2A")
                    If "2B" = サービス種類ID Then
                        件数 += dic_件数(サービス種類ID)
                        合計単位数 += mサービス種類別単位数リスト(サービス種類ID)
                    End If
                    クライアントForm.lbl単位数_23.Text = String.Format(str単位数, 合計単位数, 件数)


                    クライアントForm.lbl単位数_23.Visible = クライアントForm.btn種類_23.Visible

                Case "31", "34"
                    件数 += dic_件数(31)
                    合計単位数 += mサービス種類別単位数リスト(31)
                    If "34" = サービス種類ID Then
                        件数 += dic_件数(サービス種類ID)
                        合計単位数 += mサービス種類別単位数リスト(サービス種類ID)
                    End If

                    クライアントForm.lbl単位数_31.Text = String.Format(str単位数, 合計単位数, 件数)


                    クライアントForm.lbl単位数_31.Visible = クライアントForm.btn種類_31.Visible

                ' All small-scale multi-function and related codes roll into lbl単位数_73. lbl単位数_72
                ' separately shows 72 plus 74 and lbl単位数_76 shows 76 alone. Labels 71, 72 and 76
                ' are hidden first and only re-shown by the conditions below.
                Case "73", "75", "71", "72", "74", "76", "77"

                    件数 += dic_件数(73)
                    合計単位数 += mサービス種類別単位数リスト(73)
                    ' Adding a zero count changes nothing, so this guard and the one for 74 do not
                    ' alter the totals.
                    If 0 < dic_件数(75) Then
                        件数 += dic_件数(75)
                        合計単位数 += mサービス種類別単位数リスト(75)
                    End If

                    '小規模多機能系サービス
                    件数 += dic_件数(72)
                    合計単位数 += mサービス種類別単位数リスト(72)

                    件数1 = dic_件数(72)
                    合計単位数1 = mサービス種類別単位数リスト(72)

                    件数3 = dic_件数(74)
                    合計単位数3 = mサービス種類別単位数リスト(74)

                    件数2 = 件数1 + 件数3
                    合計単位数2 = 合計単位数1 + 合計単位数3

                    If 0 < dic_件数(74) Then
                        件数 += dic_件数(74)
                        合計単位数 += mサービス種類別単位数リスト(74)
                    End If


                    件数 += dic_件数(71)
                    合計単位数 += mサービス種類別単位数リスト(71)

                    件数 += dic_件数(76)
                    合計単位数 += mサービス種類別単位数リスト(76)

                    件数4 = dic_件数(76)
                    合計単位数4 = mサービス種類別単位数リスト(76)

                    件数 += dic_件数(77)
                    合計単位数 += mサービス種類別単位数リスト(77)


                    クライアントForm.lbl単位数_71.Visible = False
                    クライアントForm.lbl単位数_72.Visible = False
                    クライアントForm.lbl単位数_76.Visible = False

                    クライアントForm.lbl単位数_73.Text = String.Format(str単位数, 合計単位数, 件数)

                    クライアントForm.lbl単位数_73.Visible = クライアントForm.btn種類_73.Visible

                    ' The 72 label gets text only when 72 and 74 together have schedules. Its
                    ' visibility is still copied from the button below either way.
                    If 件数2 > 0 Then
                        クライアントForm.lbl単位数_72.Text = String.Format(str単位数, 合計単位数2, 件数2)
                    Else
                        クライアントForm.lbl単位数_72.Text = ""
                    End If


                    If 件数4 > 0 Then
                        クライアントForm.lbl単位数_76.Text = String.Format(str単位数, 合計単位数4, 件数4)
                    Else
                        クライアントForm.lbl単位数_76.Text = ""
                    End If

                    ' In service-provision mode, when the company runs a 72 or 76 office and 71
                    ' schedules exist, the 71 figure gets its own label moved under the 71 button.
                    If fc.Isサービス提供モード Then
                        If mCashManager.認証適用後のサービス種類別自社FK_事業所List(72) <> "" OrElse
                           mCashManager.認証適用後のサービス種類別自社FK_事業所List(76) <> "" Then
                            If 0 < dic_件数(71) Then
                                クライアントForm.lbl単位数_71.Visible = True
                                クライアントForm.lbl単位数_71.Text = String.Format(str単位数, mサービス種類別単位数リスト(71), dic_件数(71))
                                クライアントForm.lbl単位数_71.Left = クライアントForm.btn種類_71.Left
                            End If
                        End If
                    End If

                    クライアントForm.lbl単位数_72.Visible = クライアントForm.btn種類_72.Visible
                    クライアントForm.lbl単位数_76.Visible = クライアントForm.btn種類_76.Visible


                    ' This overrides the button-based visibility set above, forcing the 73 total
                    ' on whenever the company has an office for 72, 74, 71 or 76.
                    If fc.Isサービス提供モード Then
                        If mCashManager.認証適用後のサービス種類別自社FK_事業所List(72) <> "" OrElse
                           mCashManager.認証適用後のサービス種類別自社FK_事業所List(74) <> "" OrElse
                           mCashManager.認証適用後のサービス種類別自社FK_事業所List(71) <> "" OrElse
                           mCashManager.認証適用後のサービス種類別自社FK_事業所List(76) <> "" Then
                            クライアントForm.lbl単位数_73.Visible = True
                        End If
                    End If

                    ' In the small-scale edition the 73 label drops the count and shows units
                    ' only. The counts move into the sub-labels, which show day totals per
                    ' sub-type.
                    If fc.Is小規模多機能版_認証済み Then
                        クライアントForm.lbl単位数_73.Text = String.Format("{0,5:#,###}", 合計単位数)

                        ' Each sub-label reads one index from both day arrays, for example index 2
                        ' feeds lbl単位数_73_11. A sub-label is written only when its total is
                        ' positive; otherwise it keeps the blank set at the top.
                        Dim idx = 2
                        If (KobetsuTanniListCount(idx) + TsushoTanniListCount1(idx)) > 0 Then
                            クライアントForm.lbl単位数_73_11.Text = "(" & (KobetsuTanniListCount(idx) + TsushoTanniListCount1(idx)).ToString("#") & ")"
                        End If

                        idx = 6
                        If (KobetsuTanniListCount(idx) + TsushoTanniListCount1(idx)) > 0 Then
                            クライアントForm.lbl単位数_73_13.Text = "(" & (KobetsuTanniListCount(idx) + TsushoTanniListCount1(idx)).ToString("#") & ")"
                        End If

                        idx = 1
                        If (KobetsuTanniListCount(idx) + TsushoTanniListCount1(idx)) > 0 Then
                            クライアントForm.lbl単位数_73_15.Text = "(" & (KobetsuTanniListCount(idx) + TsushoTanniListCount1(idx)).ToString("#") & ")"
                        End If

                        idx = 3
                        If (KobetsuTanniListCount(idx) + TsushoTanniListCount1(idx)) > 0 Then
                            クライアントForm.lbl単位数_73_21.Text = "(" & (KobetsuTanniListCount(idx) + TsushoTanniListCount1(idx)).ToString("#") & ")"
                        End If

                        idx = 4
                        If (KobetsuTanniListCount(idx) + TsushoTanniListCount1(idx)) > 0 Then
                            クライアントForm.lbl単位数_73_73.Text = "(" & (KobetsuTanniListCount(idx) + TsushoTanniListCount1(idx)).ToString("#") & ")"
                        End If

                        クライアントForm.lbl単位数_73_11.Visible = クライアントForm.btn種類_73.Visible
                        クライアントForm.lbl単位数_73_13.Visible = クライアントForm.btn種類_73.Visible AndAlso クライアントForm.btn種類_73_13.Visible
                        クライアントForm.lbl単位数_73_15.Visible = クライアントForm.btn種類_73.Visible
                        クライアントForm.lbl単位数_73_21.Visible = クライアントForm.btn種類_73.Visible
                        クライアントForm.lbl単位数_73_73.Visible = クライアントForm.btn種類_73.Visible

                    End If

                ' All of these codes share one total: 38, 39, 27, 28, 68, 69 and 79 are summed on
                ' every pass regardless of which one triggered it.
                Case "38", "39", "27", "28", "68", "69", "79"
                    件数 = 0
                    合計単位数 = 0
                    件数 += dic_件数(38)
                    合計単位数 += mサービス種類別単位数リスト(38)
                    件数 += dic_件数(39)
                    合計単位数 += mサービス種類別単位数リスト(39)
                    件数 += dic_件数(27)
                    合計単位数 += mサービス種類別単位数リスト(27)
                    件数 += dic_件数(28)
                    合計単位数 += mサービス種類別単位数リスト(28)
                    件数 += dic_件数(68)
                    合計単位数 += mサービス種類別単位数リスト(68)
                    件数 += dic_件数(69)
                    合計単位数 += mサービス種類別単位数リスト(69)
                    件数 += dic_件数(79)
                    合計単位数 += mサービス種類別単位数リスト(79)
                    ' The combined figure goes to lbl単位数_73_22 when either the combined-service or
                    ' the small-scale edition is authenticated, and to lbl単位数_38 otherwise.
                    If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then
                        クライアントForm.lbl単位数_73_22.Text = String.Format(str単位数, 合計単位数, 件数)
                        クライアントForm.lbl単位数_73_22.Visible = クライアントForm.btn種類_73_22.Visible
                    Else
                        クライアントForm.lbl単位数_38.Text = String.Format(str単位数, 合計単位数, 件数)
                        クライアントForm.lbl単位数_38.Visible = クライアントForm.btn種類_38.Visible
                    End If

                Case "79"
                    件数 += dic_件数(サービス種類ID)
                    合計単位数 += mサービス種類別単位数リスト(サービス種類ID)

                    クライアントForm.lbl単位数_73_22.Text = String.Format(str単位数, 合計単位数, 件数)

                    クライアントForm.lbl単位数_73_22.Visible = クライアントForm.btn種類_73_22.Visible

                ' Type 99 shows its own units and count with a backslash character before them, or
                ' blank when none exist.
                Case "99"
                    If 0 = dic_件数(99) Then
                        クライアントForm.lbl単位数_99.Text = ""
                        クライアントForm.lbl単位数_99.Visible = クライアントForm.btn種類_99.Visible
                    Else
                        クライアントForm.lbl単位数_99.Text = String.Format("\" + str単位数, mサービス種類別単位数リスト(99), dic_件数(99))
                        クライアントForm.lbl単位数_99.Visible = クライアントForm.btn種類_99.Visible
                    End If

            End Select

            ' Detail rows: every filtered record whose two-character type equals the current code
            ' becomes one dropdown row under the header just added.
            For Each k In SubtotalList
                With k
                    If Mid(.対象_サービス種類, 1, 2) = サービス種類ID Then
                        Dim 区切り = "-"
                        Dim 開始時刻 = fc.d日付関係.時間HM(.サービス開始日時, False)
                        Dim 終了時刻 = fc.d日付関係.時間HM(.サービス終了日時, False)
                        ' For hospital boarding and alighting records, the end time is replaced by
                        ' the (通乗) marker and the dash separator by a space.
                        If .Is通院乗降 Then
                            区切り = " "
                            終了時刻 = "(通乗)"
                        End If

                        Dim Is期間スケジュール = False
                        Dim Is福祉用具行 = False
                        ' Records with a period, welfare-equipment records and records with the
                        ' 看取り連携 flag set are shown as spans ending on a date, for example "～
                        ' 15日(水)", instead of as a start and end time.
                        If .Is期間あり_スケジュール OrElse .Is福祉用具 OrElse cVal.Isあり(.対象_73_小規模多機能_看取り連携体制加算) Then
                            Is期間スケジュール = True
                        End If
                        If .Is福祉用具 Then
                            Is福祉用具行 = True
                        End If

                        If Is期間スケジュール Then
                            開始時刻 = "～"
                            区切り = " "
                            終了時刻 = String.Format("{0}日({1})", Format(.サービス終了日時, "dd"), Format(.サービス終了日時, "ddd"))
                        End If

                        ' The record's values are copied to locals because the With blocks below
                        ' switch the implicit object to the billing lines.
                        Dim 開始日時 = .サービス開始日時
                        Dim 終了日時 = .サービス終了日時
                        Dim FK事業所 = .FK_サービス事業所
                        Dim 貸与連番 = .対象_17_連番
                        Dim 貸与価格 = .対象_17_貸与品の価格
                        Dim 合計単位 = 0

                        With m請求計算情報
                            ' Finds the first detail line with the same type code and office that
                            ' matches this record, then prices it and stops scanning.
                            For Each 明細 In m別表_明細行と合計行リスト
                                With 明細
                                    ' Lines not flagged as detail lines are skipped, so the Is合計行
                                    ' test below only sees lines flagged as both.
                                    If Not .Is明細行 Then
                                        Continue For
                                    End If

                                    Dim 一致 = False
                                    If Mid(.サービス種類, 1, 2) = サービス種類ID AndAlso .FK_事業所 = FK事業所 Then
                                        If .Is合計行 Then
                                            一致 = True
                                        Else
                                            ' Welfare equipment is matched by rental price and
                                            ' serial number, period schedules by type and office
                                            ' alone, and all others by identical start and end
                                            ' times in hours and minutes.
                                            If Is福祉用具行 Then
                                                If 貸与価格 = .福祉用具用_単価 AndAlso 貸与連番 = .福祉用具用_連番 Then
                                                    一致 = True
                                                End If
                                            ElseIf Is期間スケジュール Then
                                                一致 = True
                                            Else
                                                If fc.d日付関係.時間HM(.サービス開始_日時, False) = fc.d日付関係.時間HM(開始日時, False) AndAlso
                                                   fc.d日付関係.時間HM(.サービス終了_日時, False) = fc.d日付関係.時間HM(終了日時, False) Then
                                                    一致 = True
                                                End If
                                            End If
                                        End If

                                        If 一致 Then
                                            Dim 回数 = 1
                                            ' Period schedules other than welfare equipment
                                            ' multiply the unit price by the inclusive day span.
                                            ' For example, the 1st to the 10th gives DateDiff 9 +
                                            ' 1 = 10. Equipment and timed schedules count once.
                                            If Is期間スケジュール And Not Is福祉用具行 Then
                                                回数 = CInt(DateDiff(DateInterval.Day, DateJp.[CDate](fc.d日付関係.西暦YMD(開始日時)), DateJp.[CDate](fc.d日付関係.西暦YMD(終了日時))) + 1)
                                            End If
                                            合計単位 = .サービス単位数 * 回数

                                            一致 = False
                                            ' Adds option lines charged per visit or per day for
                                            ' the same type and office, matched by the same rules
                                            ' as the base line. Their repeat count comes from
                                            ' calc請求可能な実回数.
                                            For Each オプション In m別表_明細行と合計行リスト
                                                With オプション
                                                    If Mid(.サービス種類, 1, 2) = サービス種類ID AndAlso .FK_事業所 = FK事業所 Then
                                                        ' Lines that are not option lines, and option lines
                                                        ' with any other charging unit, are skipped.
                                                        If Not .Isオプション行 OrElse (.算定単位 <> en.スケジュール_算定単位.一回につき AndAlso .算定単位 <> en.スケジュール_算定単位.一日につき) Then
                                                            Continue For
                                                        End If

                                                        If Is福祉用具行 Then
                                                            If 貸与価格 = .福祉用具用_単価 AndAlso 貸与連番 = .福祉用具用_連番 Then
                                                                一致 = True
                                                            End If
                                                        ElseIf Is期間スケジュール Then
                                                            一致 = True
                                                        Else
                                                            If fc.d日付関係.時間HM(.サービス開始_日時, False) = fc.d日付関係.時間HM(開始日時, False) AndAlso
                                                               fc.d日付関係.時間HM(.サービス終了_日時, False) = fc.d日付関係.時間HM(終了日時, False) Then
                                                                一致 = True
                                                            End If
                                                        End If

                                                        If 一致 Then
                                                            回数 = calc請求可能な実回数(オプション, 開始日時, 終了日時)
                                                            合計単位 += .サービス単位数 * 回数
                                                        End If
                                                    End If
                                                End With
                                            Next
                                            ' Only the first matching detail line is priced; later
                                            ' lines for the same type and office are not examined.
                                            Exit For
                                        End If
                                    End If
                                End With
                            Next
                        End With

                        Dim 表示文字列 = ""
                        ' Equipment rows show a date range instead of times. Day 1 prints as 月初
                        ' and the month's last day as 月末, so the 1st to the 15th gives "月初-15日"
                        ' and a full month gives "月初-月末".
                        If Is福祉用具行 Then
                            Dim 開始日 = "月初"
                            ' Other start days are zero-padded, for example the 5th prints as
                            ' "05日".
                            If 1 <> fc.d日付関係.日付D_Int(.サービス開始日時) Then
                                開始日 = String.Format("{0:00}日", fc.d日付関係.日付D_Int(.サービス開始日時))
                            End If
                            Dim 終了日 = "月末"
                            If fc.d日付関係.日付D_Int(fc.d日付関係.月末(.サービス終了日時)) <> fc.d日付関係.日付D_Int(.サービス終了日時) Then
                                終了日 = String.Format("{0:00}日", fc.d日付関係.日付D_Int(.サービス終了日時))
                            End If
                            表示文字列 = String.Format("{0}-{1} {2, -5} {3}", 開始日, 終了日, Mid(.サービスコード名称, 1, 5), .表示用_事業所名_略称)
                        Else
                            ' All-day (00:00 to 23:59) non-insurance, overnight-stay and
                            ' short-term small-scale schedules show only the date, day of week and
                            ' office. The spaces keep the office name in the same column as timed
                            ' rows.
                            If (.Is保険外_スケジュール OrElse .Is小規模多機能_宿泊スケジュール OrElse c請求_基本.Is小規模系短期利用スケジュール(.Intサービス種類)) AndAlso
                               "00:00" = fc.d日付関係.時間HM(.サービス開始日時, False) AndAlso "23:59" = fc.d日付関係.時間HM(.サービス終了日時, False) Then
                                表示文字列 = String.Format("{0}日({1})             {2}", Format(.サービス開始日時, "dd"), Format(.サービス開始日時, "ddd"), .表示用_事業所名_略称)
                            ' Schedules that can be charged on their own get no date at all.
                            ' Twenty-one spaces keep the office name aligned with the other rows.
                            ElseIf .Is単独算定可能スケジュール Then
                                表示文字列 = Space(21) & .表示用_事業所名_略称
                            Else
                                表示文字列 = String.Format("{0}日({1}) {2}{3}{4} {5}", Format(.サービス開始日時, "dd"), Format(.サービス開始日時, "ddd"), 開始時刻, 区切り, 終了時刻, .表示用_事業所名_略称)
                            End If
                        End If

                        ' The row's value is the record's update key, so a selected schedule row
                        ' can be traced back to its record.
                        Add = New cComboData(表示文字列, .更新キー)
                        ComboList.Add(Add)
                    End If
                End With
            Next
        Next

        ' oList is replaced, not appended to, so anything the caller passed in is discarded.
        oList = ComboList
    End Sub

End Class
