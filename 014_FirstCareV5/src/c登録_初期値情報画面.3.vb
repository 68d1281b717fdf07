' Fills the option lists of the initial-values form's combo boxes and wires their change handlers.
' initCombo expects one call per form, because most lists are appended to without being cleared
' and a second AddHandler would subscribe again. Fixed lists come first, then lists gated by the
' fc.Is小規模多機能版_認証済み and m認証.Is医療訪問看護 checks. Most of the work puts form combos into eight local
' jagged tables of 25 rows by six slots, where each row index matches an entry of mサービス種類List, and
' copies those rows into class fields. For each row, category combos are refilled from cached
' 保険外サービス records that isサービス種類OK accepts, and service combos go through make付帯サービスコンボ.
Imports FCLib

Partial Public Class c登録_初期値情報画面

    Inherits c画面_基本


    ''' <summary>
    ''' Runs in a fixed order: group-box visibility, then the fixed qualification and wage
    ''' closing-day lists, then the license-gated small multifunction lists, then the 定期巡回 base
    ''' time, then a copy of the cmb療養_資格者区分 entries into ComboBox240. After that come the
    ''' service-type combo tables with their handlers, the medical visit-day symbols if enabled, and
    ''' finally the posting-period counts. Only the category combos inside the table loop are
    ''' cleared before items are added; every other combo is appended to as it stands.
    ''' </summary>
    Private Sub initCombo()
        ' The local shadows the member of the same name, so every access below goes through this
        ' reference. The member must already hold a form whose designer controls exist, or the
        ' first access throws NullReferenceException. Setting the local to Nothing at the end
        ' clears only this local, not Me.クライアントForm.
        Dim クライアントForm As FirstCareV5.f登録_初期情報画面 = Me.クライアントForm

        ' Twenty-one group boxes share one visibility rule. Collecting them in an array lets a
        ' single loop apply that rule, and adding a box to this array is all it takes to put it
        ' under the same flag.
        Dim grps   As GroupBox() = New GroupBox() {クライアントForm.GroupBox16, クライアントForm.GroupBox5, クライアントForm.GroupBox17, クライアントForm.GroupBox22, クライアントForm.GroupBox23, クライアントForm.GroupBox24, クライアントForm.GroupBox6,
                                                   クライアントForm.GroupBox25, クライアントForm.GroupBox26, クライアントForm.GroupBox27, クライアントForm.GroupBox28, クライアントForm.GroupBox29, クライアントForm.GroupBox30, クライアントForm.GroupBox31,
                                                   クライアントForm.GroupBox32, クライアントForm.GroupBox34, クライアントForm.GroupBox35, クライアントForm.GroupBox36, クライアントForm.GroupBox76, クライアントForm.GroupBox9, クライアントForm.GroupBox11}
        For Each grp As GroupBox In grps

            ' When PropIni.IsDebugVer4初期値画面制限中 is True, all 21 boxes are hidden; when it is False
            ' they are made visible. Either way the designer's Visible setting for these boxes is
            ' overwritten on every call.
            grp.Visible = Not PropIni.IsDebugVer4初期値画面制限中
        Next

        クライアントForm.cmb看護_資格者区分.Items.Add(New cComboData("00.正看護師", "00.正看護師"))
        クライアントForm.cmb看護_資格者区分.Items.Add(New cComboData("01.准看護師", "01.准看護師"))
        クライアントForm.cmb看護_資格者区分.Items.Add(New cComboData("02.理学/作業療法士 又は 言語聴覚士", "02.理学/作業療法士"))
        クライアントForm.ComboBox239.Items.Add(New cComboData("00.正看護師", "00.正看護師"))
        クライアントForm.ComboBox239.Items.Add(New cComboData("01.准看護師", "01.准看護師"))
        クライアントForm.ComboBox239.Items.Add(New cComboData("02.理学/作業療法士 又は 言語聴覚士", "02.理学/作業療法士"))

        クライアントForm.cmb療養_資格者区分.Items.Add(New cComboData("1.医師または歯科医師", "1.医師または歯科医師"))
        クライアントForm.cmb療養_資格者区分.Items.Add(New cComboData("2.医療機関の薬剤師", "2.医療機関の薬剤師"))
        クライアントForm.cmb療養_資格者区分.Items.Add(New cComboData("3.薬局の薬剤師", "3.薬局の薬剤師"))
        クライアントForm.cmb療養_資格者区分.Items.Add(New cComboData("4.管理栄養士", "4.管理栄養士"))
        クライアントForm.cmb療養_資格者区分.Items.Add(New cComboData("5.歯科衛生士等", "5.歯科衛生士等"))

        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("", ""))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("1", "1"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("2", "2"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("3", "3"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("4", "4"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("5", "5"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("6", "6"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("7", "7"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("8", "8"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("9", "9"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("10", "10"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("11", "11"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("12", "12"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("13", "13"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("14", "14"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("15", "15"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("16", "16"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("17", "17"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("18", "18"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("19", "19"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("20", "20"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("21", "21"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("22", "22"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("23", "23"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("24", "24"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("25", "25"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("26", "26"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("27", "27"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("28", "28"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("29", "29"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("30", "30"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("31", "31"))
        クライアントForm.cmb賃金計算締日.Items.Add(New cComboData("月末", "0"))


        ' The qualification and closing-day lists above are filled on every run. cmb看護_資格者区分 and
        ' ComboBox239 get three entries each, and entry 02 pairs a longer first argument with a
        ' shorter second one. cmb療養_資格者区分 gets five entries. cmb賃金計算締日 gets 33 entries: index 0
        ' blank, index n for day n from 1 to 31, and index 32 pairing 月末 with "0". The lists below
        ' are filled only when fc reports the small multifunction edition as authenticated;
        ' otherwise their combos stay empty, and both group boxes are hidden and disabled.
        If (fc.Is小規模多機能版_認証済み) Then
            ' Eight day-service durations, each pairing an hour label with its length in minutes
            ' (n hours gives n × 60). So 1時間 carries "60", 5時間 carries "300" and 8時間 carries
            ' "480".
            With クライアントForm.cmb小規模_介護_通い
                .Items.Add(New FCLib.cComboData("1時間", "60"))
                .Items.Add(New FCLib.cComboData("2時間", "120"))
                .Items.Add(New FCLib.cComboData("3時間", "180"))
                .Items.Add(New FCLib.cComboData("4時間", "240"))
                .Items.Add(New FCLib.cComboData("5時間", "300"))
                .Items.Add(New FCLib.cComboData("6時間", "360"))
                .Items.Add(New FCLib.cComboData("7時間", "420"))
                .Items.Add(New FCLib.cComboData("8時間", "480"))
            End With
            ' Visit durations in minutes: 30分 gives "30", 1時間 gives "60" and 2時間 gives "120".
            ' Unlike the day-service list there is no choice above two hours.
            With クライアントForm.cmb小規模_介護_訪問
                .Items.Add(New FCLib.cComboData("30分", "30"))
                .Items.Add(New FCLib.cComboData("1時間", "60"))
                .Items.Add(New FCLib.cComboData("2時間", "120"))
            End With

            ' Gets the same three minute values as the visit list and is filled only under the
            ' same license check. This method does not change the Visible or Enabled state of
            ' whatever contains it, so outside this branch it simply has no items.
            With クライアントForm.cmb複合型サービス_看護_訪問
                .Items.Add(New FCLib.cComboData("30分", "30"))
                .Items.Add(New FCLib.cComboData("1時間", "60"))
                .Items.Add(New FCLib.cComboData("2時間", "120"))
            End With

            ' Mirrors the care-side day-service list, so the 予防 combo offers the same eight minute
            ' values from 60 to 480 in the same order.
            With クライアントForm.cmb小規模_予防_通い
                .Items.Add(New FCLib.cComboData("1時間", "60"))
                .Items.Add(New FCLib.cComboData("2時間", "120"))
                .Items.Add(New FCLib.cComboData("3時間", "180"))
                .Items.Add(New FCLib.cComboData("4時間", "240"))
                .Items.Add(New FCLib.cComboData("5時間", "300"))
                .Items.Add(New FCLib.cComboData("6時間", "360"))
                .Items.Add(New FCLib.cComboData("7時間", "420"))
                .Items.Add(New FCLib.cComboData("8時間", "480"))
            End With
            ' Mirrors the care-side visit list with 30, 60 and 120 minutes, so the same index
            ' means the same duration on both sides.
            With クライアントForm.cmb小規模_予防_訪問
                .Items.Add(New FCLib.cComboData("30分", "30"))
                .Items.Add(New FCLib.cComboData("1時間", "60"))
                .Items.Add(New FCLib.cComboData("2時間", "120"))
            End With

            クライアントForm.grp小規模_介護.Visible = True

            クライアントForm.grp小規模_介護.Enabled = True

            クライアントForm.grb小規模_予防.Visible = True

            クライアントForm.grb小規模_予防.Enabled = True
        Else
            クライアントForm.grp小規模_介護.Visible = False
            クライアントForm.grp小規模_介護.Enabled = False
            クライアントForm.grb小規模_予防.Visible = False
            クライアントForm.grb小規模_予防.Enabled = False
        End If
        ' Filled whatever the license state. The first entry pairs (なし) with "0" so that a zero
        ' base time is a selectable choice. The other four carry their own label as the second
        ' argument: 20, 30, 45 and 60.
        With クライアントForm.cmb定期巡回_基準時間
            .Items.Add(New FCLib.cComboData("(なし)", "0"))
            .Items.Add(New FCLib.cComboData("20", "20"))
            .Items.Add(New FCLib.cComboData("30", "30"))
            .Items.Add(New FCLib.cComboData("45", "45"))
            .Items.Add(New FCLib.cComboData("60", "60"))
            ' Selects index 0, the (なし)/"0" entry, so this combo starts with a defined choice
            ' rather than no selection.
            .SelectedIndex = 0
        End With
        ' Copies the five entries of cmb療養_資格者区分 into ComboBox240 in the same order. It must run
        ' after that list is filled, because an empty source would leave ComboBox240 empty. The
        ' typed loop variable casts each item to FCLib.cComboData, which works because only
        ' cComboData entries were added to the source.
        For Each obj As FCLib.cComboData In クライアントForm.cmb療養_資格者区分.Items
            クライアントForm.ComboBox240.Items.Add(obj)
        Next

        ' Each of these jagged tables has 25 rows (indices 0 to 24), one for each service-type
        ' index the loops below visit. Each row is a six-slot array of combos (indices 0 to 5). A
        ' slot that is never assigned stays Nothing, and every loop below that touches a combo
        ' skips Nothing slots.
        Dim arr分類 As ComboBox()()
        Dim arr名称 As ComboBox()()
        Dim arrサ具 As ComboBox()()
        Dim arrランニング上限 As ComboBox()()
        Dim arrランニング As ComboBox()()

        ' lngCnt walks the six slots of a row and lngCnt2 walks the service-type rows. lngMax分類 is
        ' the last row index, taken from mサービス種類List, and lng種類 is the last slot index.
        Dim lngCnt As Integer
        Dim lngCnt2 As Integer
        Dim lngMax分類 As Integer
        Dim lng種類 As Integer

        ' ReDim with bound 24 gives 25 elements, which caps the number of rows. The loops below
        ' run to UBound(mサービス種類List), so that list may hold at most 25 entries; a 26th entry makes
        ' the first read of row 25 throw IndexOutOfRangeException.
        ReDim arr分類(24)
        ReDim arr名称(24)
        ReDim arrサ具(24)
        ReDim arrランニング上限(24)
        ReDim arrランニング(24)


        ' Row 0 of the category table holds cmb分類 followed by five numbered combos. Within this
        ' method every slot of a row is treated the same way, so a combo's slot position does not
        ' change the items or handlers it receives.
        arr分類(0) = New ComboBox(5) {}
        arr分類(0)(0) = クライアントForm.cmb分類
        arr分類(0)(1) = クライアントForm.ComboBox2
        arr分類(0)(2) = クライアントForm.ComboBox4
        arr分類(0)(3) = クライアントForm.ComboBox10
        arr分類(0)(4) = クライアントForm.ComboBox8
        arr分類(0)(5) = クライアントForm.ComboBox6

        ' Rows 1 to 4 and 9 to 12 use the named 付帯_A1 to 付帯_A8 category combos in order 1 to 6.
        ' Row 1 takes A1, row 4 takes A4, row 9 takes A5 and row 12 takes A8.
        arr分類(1) = New ComboBox(5) {}
        arr分類(1)(0) = クライアントForm.cmb付帯_A1_分類1
        arr分類(1)(1) = クライアントForm.cmb付帯_A1_分類2
        arr分類(1)(2) = クライアントForm.cmb付帯_A1_分類3
        arr分類(1)(3) = クライアントForm.cmb付帯_A1_分類4
        arr分類(1)(4) = クライアントForm.cmb付帯_A1_分類5
        arr分類(1)(5) = クライアントForm.cmb付帯_A1_分類6

        arr分類(2) = New ComboBox(5) {}
        arr分類(2)(0) = クライアントForm.cmb付帯_A2_分類1
        arr分類(2)(1) = クライアントForm.cmb付帯_A2_分類2
        arr分類(2)(2) = クライアントForm.cmb付帯_A2_分類3
        arr分類(2)(3) = クライアントForm.cmb付帯_A2_分類4
        arr分類(2)(4) = クライアントForm.cmb付帯_A2_分類5
        arr分類(2)(5) = クライアントForm.cmb付帯_A2_分類6

        arr分類(3) = New ComboBox(5) {}
        arr分類(3)(0) = クライアントForm.cmb付帯_A3_分類1
        arr分類(3)(1) = クライアントForm.cmb付帯_A3_分類2
        arr分類(3)(2) = クライアントForm.cmb付帯_A3_分類3
        arr分類(3)(3) = クライアントForm.cmb付帯_A3_分類4
        arr分類(3)(4) = クライアントForm.cmb付帯_A3_分類5
        arr分類(3)(5) = クライアントForm.cmb付帯_A3_分類6

        arr分類(4) = New ComboBox(5) {}
        arr分類(4)(0) = クライアントForm.cmb付帯_A4_分類1
        arr分類(4)(1) = クライアントForm.cmb付帯_A4_分類2
        arr分類(4)(2) = クライアントForm.cmb付帯_A4_分類3
        arr分類(4)(3) = クライアントForm.cmb付帯_A4_分類4
        arr分類(4)(4) = クライアントForm.cmb付帯_A4_分類5
        arr分類(4)(5) = クライアントForm.cmb付帯_A4_分類6

        ' Row 5 switches to numbered combos in slot order 24, 31, 30, 23, 32, 29. Rows 6 to 8, 13
        ' to 17, 19 and 20 repeat the same offsets from other bases: row 6 adds 24 to get 48, 55,
        ' 54, 47, 56, 53, and row 19 starts from 338.
        arr分類(5) = New ComboBox(5) {}
        arr分類(5)(0) = クライアントForm.ComboBox24
        arr分類(5)(1) = クライアントForm.ComboBox31
        arr分類(5)(2) = クライアントForm.ComboBox30
        arr分類(5)(3) = クライアントForm.ComboBox23
        arr分類(5)(4) = クライアントForm.ComboBox32
        arr分類(5)(5) = クライアントForm.ComboBox29

        arr分類(6) = New ComboBox(5) {}
        arr分類(6)(0) = クライアントForm.ComboBox48
        arr分類(6)(1) = クライアントForm.ComboBox55
        arr分類(6)(2) = クライアントForm.ComboBox54
        arr分類(6)(3) = クライアントForm.ComboBox47
        arr分類(6)(4) = クライアントForm.ComboBox56
        arr分類(6)(5) = クライアントForm.ComboBox53

        arr分類(7) = New ComboBox(5) {}
        arr分類(7)(0) = クライアントForm.ComboBox72
        arr分類(7)(1) = クライアントForm.ComboBox79
        arr分類(7)(2) = クライアントForm.ComboBox78
        arr分類(7)(3) = クライアントForm.ComboBox71
        arr分類(7)(4) = クライアントForm.ComboBox80
        arr分類(7)(5) = クライアントForm.ComboBox77

        arr分類(8) = New ComboBox(5) {}
        arr分類(8)(0) = クライアントForm.ComboBox96
        arr分類(8)(1) = クライアントForm.ComboBox103
        arr分類(8)(2) = クライアントForm.ComboBox102
        arr分類(8)(3) = クライアントForm.ComboBox95
        arr分類(8)(4) = クライアントForm.ComboBox104
        arr分類(8)(5) = クライアントForm.ComboBox101

        arr分類(9) = New ComboBox(5) {}
        arr分類(9)(0) = クライアントForm.cmb付帯_A5_分類1
        arr分類(9)(1) = クライアントForm.cmb付帯_A5_分類2
        arr分類(9)(2) = クライアントForm.cmb付帯_A5_分類3
        arr分類(9)(3) = クライアントForm.cmb付帯_A5_分類4
        arr分類(9)(4) = クライアントForm.cmb付帯_A5_分類5
        arr分類(9)(5) = クライアントForm.cmb付帯_A5_分類6

        arr分類(10) = New ComboBox(5) {}
        arr分類(10)(0) = クライアントForm.cmb付帯_A6_分類1
        arr分類(10)(1) = クライアントForm.cmb付帯_A6_分類2
        arr分類(10)(2) = クライアントForm.cmb付帯_A6_分類3
        arr分類(10)(3) = クライアントForm.cmb付帯_A6_分類4
        arr分類(10)(4) = クライアントForm.cmb付帯_A6_分類5
        arr分類(10)(5) = クライアントForm.cmb付帯_A6_分類6

        arr分類(11) = New ComboBox(5) {}
        arr分類(11)(0) = クライアントForm.cmb付帯_A7_分類1
        arr分類(11)(1) = クライアントForm.cmb付帯_A7_分類2
        arr分類(11)(2) = クライアントForm.cmb付帯_A7_分類3
        arr分類(11)(3) = クライアントForm.cmb付帯_A7_分類4
        arr分類(11)(4) = クライアントForm.cmb付帯_A7_分類5
        arr分類(11)(5) = クライアントForm.cmb付帯_A7_分類6

        arr分類(12) = New ComboBox(5) {}
        arr分類(12)(0) = クライアントForm.cmb付帯_A8_分類1
        arr分類(12)(1) = クライアントForm.cmb付帯_A8_分類2
        arr分類(12)(2) = クライアントForm.cmb付帯_A8_分類3
        arr分類(12)(3) = クライアントForm.cmb付帯_A8_分類4
        arr分類(12)(4) = クライアントForm.cmb付帯_A8_分類5
        arr分類(12)(5) = クライアントForm.cmb付帯_A8_分類6

        arr分類(13) = New ComboBox(5) {}
        arr分類(13)(0) = クライアントForm.ComboBox120
        arr分類(13)(1) = クライアントForm.ComboBox127
        arr分類(13)(2) = クライアントForm.ComboBox126
        arr分類(13)(3) = クライアントForm.ComboBox119
        arr分類(13)(4) = クライアントForm.ComboBox128
        arr分類(13)(5) = クライアントForm.ComboBox125

        arr分類(14) = New ComboBox(5) {}
        arr分類(14)(0) = クライアントForm.ComboBox144
        arr分類(14)(1) = クライアントForm.ComboBox151
        arr分類(14)(2) = クライアントForm.ComboBox150
        arr分類(14)(3) = クライアントForm.ComboBox143
        arr分類(14)(4) = クライアントForm.ComboBox152
        arr分類(14)(5) = クライアントForm.ComboBox149

        arr分類(15) = New ComboBox(5) {}
        arr分類(15)(0) = クライアントForm.ComboBox168
        arr分類(15)(1) = クライアントForm.ComboBox175
        arr分類(15)(2) = クライアントForm.ComboBox174
        arr分類(15)(3) = クライアントForm.ComboBox167
        arr分類(15)(4) = クライアントForm.ComboBox176
        arr分類(15)(5) = クライアントForm.ComboBox173

        arr分類(16) = New ComboBox(5) {}
        arr分類(16)(0) = クライアントForm.ComboBox192
        arr分類(16)(1) = クライアントForm.ComboBox199
        arr分類(16)(2) = クライアントForm.ComboBox198
        arr分類(16)(3) = クライアントForm.ComboBox191
        arr分類(16)(4) = クライアントForm.ComboBox200
        arr分類(16)(5) = クライアントForm.ComboBox197

        arr分類(17) = New ComboBox(5) {}
        arr分類(17)(0) = クライアントForm.ComboBox216
        arr分類(17)(1) = クライアントForm.ComboBox223
        arr分類(17)(2) = クライアントForm.ComboBox222
        arr分類(17)(3) = クライアントForm.ComboBox215
        arr分類(17)(4) = クライアントForm.ComboBox224
        arr分類(17)(5) = クライアントForm.ComboBox221

        ' Row 18 uses the named 定期巡回 category combos 1 to 6 in order.
        arr分類(18) = New ComboBox(5) {}
        arr分類(18)(0) = クライアントForm.cmb定期巡回_分類_1
        arr分類(18)(1) = クライアントForm.cmb定期巡回_分類_2
        arr分類(18)(2) = クライアントForm.cmb定期巡回_分類_3
        arr分類(18)(3) = クライアントForm.cmb定期巡回_分類_4
        arr分類(18)(4) = クライアントForm.cmb定期巡回_分類_5
        arr分類(18)(5) = クライアントForm.cmb定期巡回_分類_6

        arr分類(19) = New ComboBox(5) {}
        arr分類(19)(0) = クライアントForm.ComboBox338
        arr分類(19)(1) = クライアントForm.ComboBox345
        arr分類(19)(2) = クライアントForm.ComboBox344
        arr分類(19)(3) = クライアントForm.ComboBox337
        arr分類(19)(4) = クライアントForm.ComboBox346
        arr分類(19)(5) = クライアントForm.ComboBox343

        arr分類(20) = New ComboBox(5) {}
        arr分類(20)(0) = クライアントForm.ComboBox180
        arr分類(20)(1) = クライアントForm.ComboBox187
        arr分類(20)(2) = クライアントForm.ComboBox186
        arr分類(20)(3) = クライアントForm.ComboBox179
        arr分類(20)(4) = クライアントForm.ComboBox188
        arr分類(20)(5) = クライアントForm.ComboBox185

        ' Rows 21 to 24 use a different slot pattern (253, 260, 262, 255, 258, 264 here). Only the
        ' assignment decides which combo sits in which slot, not the designer numbering.
        arr分類(21) = New ComboBox(5) {}
        arr分類(21)(0) = クライアントForm.ComboBox253
        arr分類(21)(1) = クライアントForm.ComboBox260
        arr分類(21)(2) = クライアントForm.ComboBox262
        arr分類(21)(3) = クライアントForm.ComboBox255
        arr分類(21)(4) = クライアントForm.ComboBox258
        arr分類(21)(5) = クライアントForm.ComboBox264

        arr分類(22) = New ComboBox(5) {}
        arr分類(22)(0) = クライアントForm.ComboBox265
        arr分類(22)(1) = クライアントForm.ComboBox272
        arr分類(22)(2) = クライアントForm.ComboBox274
        arr分類(22)(3) = クライアントForm.ComboBox267
        arr分類(22)(4) = クライアントForm.ComboBox270
        arr分類(22)(5) = クライアントForm.ComboBox276

        arr分類(23) = New ComboBox(5) {}
        arr分類(23)(0) = クライアントForm.ComboBox325
        arr分類(23)(1) = クライアントForm.ComboBox330
        arr分類(23)(2) = クライアントForm.ComboBox336
        arr分類(23)(3) = クライアントForm.ComboBox327
        arr分類(23)(4) = クライアントForm.ComboBox332
        arr分類(23)(5) = クライアントForm.ComboBox334

        ' Row 24 is the last row the ReDim allows. Supporting a row 25 would require raising the
        ' bound of all eight tables together, because the copy loop reads the same row index from
        ' each of them.
        arr分類(24) = New ComboBox(5) {}
        arr分類(24)(0) = クライアントForm.ComboBox301
        arr分類(24)(1) = クライアントForm.ComboBox308
        arr分類(24)(2) = クライアントForm.ComboBox310
        arr分類(24)(3) = クライアントForm.ComboBox303
        arr分類(24)(4) = クライアントForm.ComboBox306
        arr分類(24)(5) = クライアントForm.ComboBox312


        ' Row 0 of the name table holds cmb介護保険サービス名称1 plus five numbered combos. Like the
        ' category table, every row from 0 to 24 is fully populated. Through the copy loop this
        ' table becomes mCmb全サービス種類_サービス種類_居宅List_201910.
        arr名称(0) = New ComboBox(5) {}
        arr名称(0)(0) = クライアントForm.cmb介護保険サービス名称1
        arr名称(0)(1) = クライアントForm.ComboBox1
        arr名称(0)(2) = クライアントForm.ComboBox3
        arr名称(0)(3) = クライアントForm.ComboBox9
        arr名称(0)(4) = クライアントForm.ComboBox7
        arr名称(0)(5) = クライアントForm.ComboBox5

        arr名称(1) = New ComboBox(5) {}
        arr名称(1)(0) = クライアントForm.cmb付帯_A1_名称1
        arr名称(1)(1) = クライアントForm.cmb付帯_A1_名称2
        arr名称(1)(2) = クライアントForm.cmb付帯_A1_名称3
        arr名称(1)(3) = クライアントForm.cmb付帯_A1_名称4
        arr名称(1)(4) = クライアントForm.cmb付帯_A1_名称5
        arr名称(1)(5) = クライアントForm.cmb付帯_A1_名称6

        arr名称(2) = New ComboBox(5) {}
        arr名称(2)(0) = クライアントForm.cmb付帯_A2_名称1
        arr名称(2)(1) = クライアントForm.cmb付帯_A2_名称2
        arr名称(2)(2) = クライアントForm.cmb付帯_A2_名称3
        arr名称(2)(3) = クライアントForm.cmb付帯_A2_名称4
        arr名称(2)(4) = クライアントForm.cmb付帯_A2_名称5
        arr名称(2)(5) = クライアントForm.cmb付帯_A2_名称6

        arr名称(3) = New ComboBox(5) {}
        arr名称(3)(0) = クライアントForm.cmb付帯_A3_名称1
        arr名称(3)(1) = クライアントForm.cmb付帯_A3_名称2
        arr名称(3)(2) = クライアントForm.cmb付帯_A3_名称3
        arr名称(3)(3) = クライアントForm.cmb付帯_A3_名称4
        arr名称(3)(4) = クライアントForm.cmb付帯_A3_名称5
        arr名称(3)(5) = クライアントForm.cmb付帯_A3_名称6

        arr名称(4) = New ComboBox(5) {}
        arr名称(4)(0) = クライアントForm.cmb付帯_A4_名称1
        arr名称(4)(1) = クライアントForm.cmb付帯_A4_名称2
        arr名称(4)(2) = クライアントForm.cmb付帯_A4_名称3
        arr名称(4)(3) = クライアントForm.cmb付帯_A4_名称4
        arr名称(4)(4) = クライアントForm.cmb付帯_A4_名称5
        arr名称(4)(5) = クライアントForm.cmb付帯_A4_名称6

        arr名称(5) = New ComboBox(5) {}
        arr名称(5)(0) = クライアントForm.ComboBox27
        arr名称(5)(1) = クライアントForm.ComboBox34
        arr名称(5)(2) = クライアントForm.ComboBox26
        arr名称(5)(3) = クライアントForm.ComboBox28
        arr名称(5)(4) = クライアントForm.ComboBox33
        arr名称(5)(5) = クライアントForm.ComboBox25

        arr名称(6) = New ComboBox(5) {}
        arr名称(6)(0) = クライアントForm.ComboBox51
        arr名称(6)(1) = クライアントForm.ComboBox58
        arr名称(6)(2) = クライアントForm.ComboBox50
        arr名称(6)(3) = クライアントForm.ComboBox52
        arr名称(6)(4) = クライアントForm.ComboBox57
        arr名称(6)(5) = クライアントForm.ComboBox49

        arr名称(7) = New ComboBox(5) {}
        arr名称(7)(0) = クライアントForm.ComboBox75
        arr名称(7)(1) = クライアントForm.ComboBox82
        arr名称(7)(2) = クライアントForm.ComboBox74
        arr名称(7)(3) = クライアントForm.ComboBox76
        arr名称(7)(4) = クライアントForm.ComboBox81
        arr名称(7)(5) = クライアントForm.ComboBox73

        arr名称(8) = New ComboBox(5) {}
        arr名称(8)(0) = クライアントForm.ComboBox99
        arr名称(8)(1) = クライアントForm.ComboBox106
        arr名称(8)(2) = クライアントForm.ComboBox98
        arr名称(8)(3) = クライアントForm.ComboBox100
        arr名称(8)(4) = クライアントForm.ComboBox105
        arr名称(8)(5) = クライアントForm.ComboBox97

        arr名称(9) = New ComboBox(5) {}
        arr名称(9)(0) = クライアントForm.cmb付帯_A5_名称1
        arr名称(9)(1) = クライアントForm.cmb付帯_A5_名称2
        arr名称(9)(2) = クライアントForm.cmb付帯_A5_名称3
        arr名称(9)(3) = クライアントForm.cmb付帯_A5_名称4
        arr名称(9)(4) = クライアントForm.cmb付帯_A5_名称5
        arr名称(9)(5) = クライアントForm.cmb付帯_A5_名称6

        arr名称(10) = New ComboBox(5) {}
        arr名称(10)(0) = クライアントForm.cmb付帯_A6_名称1
        arr名称(10)(1) = クライアントForm.cmb付帯_A6_名称2
        arr名称(10)(2) = クライアントForm.cmb付帯_A6_名称3
        arr名称(10)(3) = クライアントForm.cmb付帯_A6_名称4
        arr名称(10)(4) = クライアントForm.cmb付帯_A6_名称5
        arr名称(10)(5) = クライアントForm.cmb付帯_A6_名称6

        arr名称(11) = New ComboBox(5) {}
        arr名称(11)(0) = クライアントForm.cmb付帯_A7_名称1
        arr名称(11)(1) = クライアントForm.cmb付帯_A7_名称2
        arr名称(11)(2) = クライアントForm.cmb付帯_A7_名称3
        arr名称(11)(3) = クライアントForm.cmb付帯_A7_名称4
        arr名称(11)(4) = クライアントForm.cmb付帯_A7_名称5
        arr名称(11)(5) = クライアントForm.cmb付帯_A7_名称6

        arr名称(12) = New ComboBox(5) {}
        arr名称(12)(0) = クライアントForm.cmb付帯_A8_名称1
        arr名称(12)(1) = クライアントForm.cmb付帯_A8_名称2
        arr名称(12)(2) = クライアントForm.cmb付帯_A8_名称3
        arr名称(12)(3) = クライアントForm.cmb付帯_A8_名称4
        arr名称(12)(4) = クライアントForm.cmb付帯_A8_名称5
        arr名称(12)(5) = クライアントForm.cmb付帯_A8_名称6

        arr名称(13) = New ComboBox(5) {}
        arr名称(13)(0) = クライアントForm.ComboBox123
        arr名称(13)(1) = クライアントForm.ComboBox130
        arr名称(13)(2) = クライアントForm.ComboBox122
        arr名称(13)(3) = クライアントForm.ComboBox124
        arr名称(13)(4) = クライアントForm.ComboBox129
        arr名称(13)(5) = クライアントForm.ComboBox121

        arr名称(14) = New ComboBox(5) {}
        arr名称(14)(0) = クライアントForm.ComboBox147
        arr名称(14)(1) = クライアントForm.ComboBox154
        arr名称(14)(2) = クライアントForm.ComboBox146
        arr名称(14)(3) = クライアントForm.ComboBox148
        arr名称(14)(4) = クライアントForm.ComboBox153
        arr名称(14)(5) = クライアントForm.ComboBox145

        arr名称(15) = New ComboBox(5) {}
        arr名称(15)(0) = クライアントForm.ComboBox171
        arr名称(15)(1) = クライアントForm.ComboBox178
        arr名称(15)(2) = クライアントForm.ComboBox170
        arr名称(15)(3) = クライアントForm.ComboBox172
        arr名称(15)(4) = クライアントForm.ComboBox177
        arr名称(15)(5) = クライアントForm.ComboBox169

        arr名称(16) = New ComboBox(5) {}
        arr名称(16)(0) = クライアントForm.ComboBox195
        arr名称(16)(1) = クライアントForm.ComboBox202
        arr名称(16)(2) = クライアントForm.ComboBox194
        arr名称(16)(3) = クライアントForm.ComboBox196
        arr名称(16)(4) = クライアントForm.ComboBox201
        arr名称(16)(5) = クライアントForm.ComboBox193

        arr名称(17) = New ComboBox(5) {}
        arr名称(17)(0) = クライアントForm.ComboBox219
        arr名称(17)(1) = クライアントForm.ComboBox226
        arr名称(17)(2) = クライアントForm.ComboBox218
        arr名称(17)(3) = クライアントForm.ComboBox220
        arr名称(17)(4) = クライアントForm.ComboBox225
        arr名称(17)(5) = クライアントForm.ComboBox217

        ' Row 18 holds the named 定期巡回 name combos 1 to 6, at the same row index as the 定期巡回
        ' category combos.
        arr名称(18) = New ComboBox(5) {}
        arr名称(18)(0) = クライアントForm.cmb定期巡回_名称_1
        arr名称(18)(1) = クライアントForm.cmb定期巡回_名称_2
        arr名称(18)(2) = クライアントForm.cmb定期巡回_名称_3
        arr名称(18)(3) = クライアントForm.cmb定期巡回_名称_4
        arr名称(18)(4) = クライアントForm.cmb定期巡回_名称_5
        arr名称(18)(5) = クライアントForm.cmb定期巡回_名称_6

        arr名称(19) = New ComboBox(5) {}
        arr名称(19)(0) = クライアントForm.ComboBox341
        arr名称(19)(1) = クライアントForm.ComboBox348
        arr名称(19)(2) = クライアントForm.ComboBox340
        arr名称(19)(3) = クライアントForm.ComboBox342
        arr名称(19)(4) = クライアントForm.ComboBox347
        arr名称(19)(5) = クライアントForm.ComboBox339

        arr名称(20) = New ComboBox(5) {}
        arr名称(20)(0) = クライアントForm.ComboBox183
        arr名称(20)(1) = クライアントForm.ComboBox190
        arr名称(20)(2) = クライアントForm.ComboBox182
        arr名称(20)(3) = クライアントForm.ComboBox184
        arr名称(20)(4) = クライアントForm.ComboBox189
        arr名称(20)(5) = クライアントForm.ComboBox181

        ' In rows 21 to 24 the name slots follow yet another order (261, 254, 259, 263, 256, 257
        ' here) that differs from category row 21. Nothing in this method pairs a category slot
        ' with a name slot by position.
        arr名称(21) = New ComboBox(5) {}
        arr名称(21)(0) = クライアントForm.ComboBox261
        arr名称(21)(1) = クライアントForm.ComboBox254
        arr名称(21)(2) = クライアントForm.ComboBox259
        arr名称(21)(3) = クライアントForm.ComboBox263
        arr名称(21)(4) = クライアントForm.ComboBox256
        arr名称(21)(5) = クライアントForm.ComboBox257

        arr名称(22) = New ComboBox(5) {}
        arr名称(22)(0) = クライアントForm.ComboBox273
        arr名称(22)(1) = クライアントForm.ComboBox266
        arr名称(22)(2) = クライアントForm.ComboBox271
        arr名称(22)(3) = クライアントForm.ComboBox275
        arr名称(22)(4) = クライアントForm.ComboBox268
        arr名称(22)(5) = クライアントForm.ComboBox269

        arr名称(23) = New ComboBox(5) {}
        arr名称(23)(0) = クライアントForm.ComboBox335
        arr名称(23)(1) = クライアントForm.ComboBox328
        arr名称(23)(2) = クライアントForm.ComboBox329
        arr名称(23)(3) = クライアントForm.ComboBox333
        arr名称(23)(4) = クライアントForm.ComboBox326
        arr名称(23)(5) = クライアントForm.ComboBox331

        arr名称(24) = New ComboBox(5) {}
        arr名称(24)(0) = クライアントForm.ComboBox309
        arr名称(24)(1) = クライアントForm.ComboBox302
        arr名称(24)(2) = クライアントForm.ComboBox307
        arr名称(24)(3) = クライアントForm.ComboBox311
        arr名称(24)(4) = クライアントForm.ComboBox304
        arr名称(24)(5) = クライアントForm.ComboBox305

        ' arrサ具 fills only rows 0, 5 to 8, 13, 14, 16, 17 and 20 to 23. Rows 1 to 4, 9 to 12, 15,
        ' 18, 19 and 24 are allocated but left all Nothing. Through the copy loop this table
        ' becomes mCmb全サービス種類_分類_予防List_201910, so for those twelve rows the second pass finds no
        ' 予防 category controls.
        arrサ具(0) = New ComboBox(5) {}
        arrサ具(0)(0) = クライアントForm.ComboBox11
        arrサ具(0)(1) = クライアントForm.ComboBox15
        arrサ具(0)(2) = クライアントForm.ComboBox19
        arrサ具(0)(3) = クライアントForm.ComboBox22
        arrサ具(0)(4) = クライアントForm.ComboBox18
        arrサ具(0)(5) = クライアントForm.ComboBox14

        ' An empty row is still allocated with six slots because the copy loop reads
        ' (lngCnt2)(lngCnt) for lngCnt 0 to 5. If the row itself were Nothing, that read would
        ' throw NullReferenceException.
        arrサ具(1) = New ComboBox(5) {}

        arrサ具(2) = New ComboBox(5) {}

        arrサ具(3) = New ComboBox(5) {}

        arrサ具(4) = New ComboBox(5) {}

        arrサ具(5) = New ComboBox(5) {}
        arrサ具(5)(0) = クライアントForm.ComboBox36
        arrサ具(5)(1) = クライアントForm.ComboBox44
        arrサ具(5)(2) = クライアントForm.ComboBox41
        arrサ具(5)(3) = クライアントForm.ComboBox35
        arrサ具(5)(4) = クライアントForm.ComboBox43
        arrサ具(5)(5) = クライアントForm.ComboBox42

        arrサ具(6) = New ComboBox(5) {}
        arrサ具(6)(0) = クライアントForm.ComboBox60
        arrサ具(6)(1) = クライアントForm.ComboBox68
        arrサ具(6)(2) = クライアントForm.ComboBox65
        arrサ具(6)(3) = クライアントForm.ComboBox59
        arrサ具(6)(4) = クライアントForm.ComboBox67
        arrサ具(6)(5) = クライアントForm.ComboBox66

        arrサ具(7) = New ComboBox(5) {}
        arrサ具(7)(0) = クライアントForm.ComboBox84
        arrサ具(7)(1) = クライアントForm.ComboBox92
        arrサ具(7)(2) = クライアントForm.ComboBox89
        arrサ具(7)(3) = クライアントForm.ComboBox83
        arrサ具(7)(4) = クライアントForm.ComboBox91
        arrサ具(7)(5) = クライアントForm.ComboBox90

        arrサ具(8) = New ComboBox(5) {}
        arrサ具(8)(0) = クライアントForm.ComboBox108
        arrサ具(8)(1) = クライアントForm.ComboBox116
        arrサ具(8)(2) = クライアントForm.ComboBox113
        arrサ具(8)(3) = クライアントForm.ComboBox107
        arrサ具(8)(4) = クライアントForm.ComboBox115
        arrサ具(8)(5) = クライアントForm.ComboBox114

        arrサ具(9) = New ComboBox(5) {}

        arrサ具(10) = New ComboBox(5) {}

        arrサ具(11) = New ComboBox(5) {}

        arrサ具(12) = New ComboBox(5) {}

        arrサ具(13) = New ComboBox(5) {}
        arrサ具(13)(0) = クライアントForm.ComboBox132
        arrサ具(13)(1) = クライアントForm.ComboBox140
        arrサ具(13)(2) = クライアントForm.ComboBox137
        arrサ具(13)(3) = クライアントForm.ComboBox131
        arrサ具(13)(4) = クライアントForm.ComboBox139
        arrサ具(13)(5) = クライアントForm.ComboBox138

        arrサ具(14) = New ComboBox(5) {}
        arrサ具(14)(0) = クライアントForm.ComboBox156
        arrサ具(14)(1) = クライアントForm.ComboBox164
        arrサ具(14)(2) = クライアントForm.ComboBox161
        arrサ具(14)(3) = クライアントForm.ComboBox155
        arrサ具(14)(4) = クライアントForm.ComboBox163
        arrサ具(14)(5) = クライアントForm.ComboBox162

        ' Row 15 is left empty even though rows 14 and 16 are filled. The same row is empty in the
        ' other three tables that share this pattern.
        arrサ具(15) = New ComboBox(5) {}

        arrサ具(16) = New ComboBox(5) {}
        arrサ具(16)(0) = クライアントForm.ComboBox204
        arrサ具(16)(1) = クライアントForm.ComboBox212
        arrサ具(16)(2) = クライアントForm.ComboBox209
        arrサ具(16)(3) = クライアントForm.ComboBox203
        arrサ具(16)(4) = クライアントForm.ComboBox211
        arrサ具(16)(5) = クライアントForm.ComboBox210

        arrサ具(17) = New ComboBox(5) {}
        arrサ具(17)(0) = クライアントForm.ComboBox242
        arrサ具(17)(1) = クライアントForm.ComboBox249
        arrサ具(17)(2) = クライアントForm.ComboBox248
        arrサ具(17)(3) = クライアントForm.ComboBox241
        arrサ具(17)(4) = クライアントForm.ComboBox250
        arrサ具(17)(5) = クライアントForm.ComboBox247

        ' Rows 18 and 19 are empty here, and so are the same rows of arrランニング上限, arrランニング_201910
        ' and arrランニング上限_予防_201910.
        arrサ具(18) = New ComboBox(5) {}

        arrサ具(19) = New ComboBox(5) {}

        arrサ具(20) = New ComboBox(5) {}
        arrサ具(20)(0) = クライアントForm.ComboBox228
        arrサ具(20)(1) = クライアントForm.ComboBox236
        arrサ具(20)(2) = クライアントForm.ComboBox233
        arrサ具(20)(3) = クライアントForm.ComboBox227
        arrサ具(20)(4) = クライアントForm.ComboBox235
        arrサ具(20)(5) = クライアントForm.ComboBox234


        arrサ具(21) = New ComboBox(5) {}
        arrサ具(21)(0) = クライアントForm.ComboBox277
        arrサ具(21)(1) = クライアントForm.ComboBox282
        arrサ具(21)(2) = クライアントForm.ComboBox288
        arrサ具(21)(3) = クライアントForm.ComboBox279
        arrサ具(21)(4) = クライアントForm.ComboBox284
        arrサ具(21)(5) = クライアントForm.ComboBox286

        arrサ具(22) = New ComboBox(5) {}
        arrサ具(22)(0) = クライアントForm.ComboBox289
        arrサ具(22)(1) = クライアントForm.ComboBox294
        arrサ具(22)(2) = クライアントForm.ComboBox300
        arrサ具(22)(3) = クライアントForm.ComboBox291
        arrサ具(22)(4) = クライアントForm.ComboBox296
        arrサ具(22)(5) = クライアントForm.ComboBox298

        arrサ具(23) = New ComboBox(5) {}
        arrサ具(23)(0) = クライアントForm.ComboBox313
        arrサ具(23)(1) = クライアントForm.ComboBox318
        arrサ具(23)(2) = クライアントForm.ComboBox324
        arrサ具(23)(3) = クライアントForm.ComboBox315
        arrサ具(23)(4) = クライアントForm.ComboBox320
        arrサ具(23)(5) = クライアントForm.ComboBox322

        ' Row 24 is empty, so for the last service-type row only the 居宅 lists carry controls.
        arrサ具(24) = New ComboBox(5) {}


        ' Has the same 13 filled rows and 12 empty rows as arrサ具. Through the copy loop it becomes
        ' mCmb全サービス種類_サービス種類_予防List_201910, the service combos that the second pass handles
        ' alongside arrサ具's category combos.
        arrランニング上限(0) = New ComboBox(5) {}
        arrランニング上限(0)(0) = クライアントForm.ComboBox13
        arrランニング上限(0)(1) = クライアントForm.ComboBox17
        arrランニング上限(0)(2) = クライアントForm.ComboBox21
        arrランニング上限(0)(3) = クライアントForm.ComboBox20
        arrランニング上限(0)(4) = クライアントForm.ComboBox16
        arrランニング上限(0)(5) = クライアントForm.ComboBox12

        ' Rows 1 to 4 are empty, so in the second pass make付帯サービスコンボ is never called for a 予防
        ' service slot of those rows.
        arrランニング上限(1) = New ComboBox(5) {}

        arrランニング上限(2) = New ComboBox(5) {}

        arrランニング上限(3) = New ComboBox(5) {}

        arrランニング上限(4) = New ComboBox(5) {}

        arrランニング上限(5) = New ComboBox(5) {}
        arrランニング上限(5)(0) = クライアントForm.ComboBox40
        arrランニング上限(5)(1) = クライアントForm.ComboBox45
        arrランニング上限(5)(2) = クライアントForm.ComboBox37
        arrランニング上限(5)(3) = クライアントForm.ComboBox39
        arrランニング上限(5)(4) = クライアントForm.ComboBox46
        arrランニング上限(5)(5) = クライアントForm.ComboBox38

        arrランニング上限(6) = New ComboBox(5) {}
        arrランニング上限(6)(0) = クライアントForm.ComboBox64
        arrランニング上限(6)(1) = クライアントForm.ComboBox69
        arrランニング上限(6)(2) = クライアントForm.ComboBox61
        arrランニング上限(6)(3) = クライアントForm.ComboBox63
        arrランニング上限(6)(4) = クライアントForm.ComboBox70
        arrランニング上限(6)(5) = クライアントForm.ComboBox62

        arrランニング上限(7) = New ComboBox(5) {}
        arrランニング上限(7)(0) = クライアントForm.ComboBox88
        arrランニング上限(7)(1) = クライアントForm.ComboBox93
        arrランニング上限(7)(2) = クライアントForm.ComboBox85
        arrランニング上限(7)(3) = クライアントForm.ComboBox87
        arrランニング上限(7)(4) = クライアントForm.ComboBox94
        arrランニング上限(7)(5) = クライアントForm.ComboBox86

        arrランニング上限(8) = New ComboBox(5) {}
        arrランニング上限(8)(0) = クライアントForm.ComboBox112
        arrランニング上限(8)(1) = クライアントForm.ComboBox117
        arrランニング上限(8)(2) = クライアントForm.ComboBox109
        arrランニング上限(8)(3) = クライアントForm.ComboBox111
        arrランニング上限(8)(4) = クライアントForm.ComboBox118
        arrランニング上限(8)(5) = クライアントForm.ComboBox110

        arrランニング上限(9) = New ComboBox(5) {}

        arrランニング上限(10) = New ComboBox(5) {}

        arrランニング上限(11) = New ComboBox(5) {}

        arrランニング上限(12) = New ComboBox(5) {}

        arrランニング上限(13) = New ComboBox(5) {}
        arrランニング上限(13)(0) = クライアントForm.ComboBox136
        arrランニング上限(13)(1) = クライアントForm.ComboBox141
        arrランニング上限(13)(2) = クライアントForm.ComboBox133
        arrランニング上限(13)(3) = クライアントForm.ComboBox135
        arrランニング上限(13)(4) = クライアントForm.ComboBox142
        arrランニング上限(13)(5) = クライアントForm.ComboBox134

        arrランニング上限(14) = New ComboBox(5) {}
        arrランニング上限(14)(0) = クライアントForm.ComboBox160
        arrランニング上限(14)(1) = クライアントForm.ComboBox165
        arrランニング上限(14)(2) = クライアントForm.ComboBox157
        arrランニング上限(14)(3) = クライアントForm.ComboBox159
        arrランニング上限(14)(4) = クライアントForm.ComboBox166
        arrランニング上限(14)(5) = クライアントForm.ComboBox158

        arrランニング上限(15) = New ComboBox(5) {}

        arrランニング上限(16) = New ComboBox(5) {}
        arrランニング上限(16)(0) = クライアントForm.ComboBox208
        arrランニング上限(16)(1) = クライアントForm.ComboBox213
        arrランニング上限(16)(2) = クライアントForm.ComboBox205
        arrランニング上限(16)(3) = クライアントForm.ComboBox207
        arrランニング上限(16)(4) = クライアントForm.ComboBox214
        arrランニング上限(16)(5) = クライアントForm.ComboBox206

        arrランニング上限(17) = New ComboBox(5) {}
        arrランニング上限(17)(0) = クライアントForm.ComboBox245
        arrランニング上限(17)(1) = クライアントForm.ComboBox252
        arrランニング上限(17)(2) = クライアントForm.ComboBox244
        arrランニング上限(17)(3) = クライアントForm.ComboBox246
        arrランニング上限(17)(4) = クライアントForm.ComboBox251
        arrランニング上限(17)(5) = クライアントForm.ComboBox243

        arrランニング上限(18) = New ComboBox(5) {}

        arrランニング上限(19) = New ComboBox(5) {}

        arrランニング上限(20) = New ComboBox(5) {}
        arrランニング上限(20)(0) = クライアントForm.ComboBox232
        arrランニング上限(20)(1) = クライアントForm.ComboBox237
        arrランニング上限(20)(2) = クライアントForm.ComboBox229
        arrランニング上限(20)(3) = クライアントForm.ComboBox231
        arrランニング上限(20)(4) = クライアントForm.ComboBox238
        arrランニング上限(20)(5) = クライアントForm.ComboBox230

        arrランニング上限(21) = New ComboBox(5) {}
        arrランニング上限(21)(0) = クライアントForm.ComboBox287
        arrランニング上限(21)(1) = クライアントForm.ComboBox280
        arrランニング上限(21)(2) = クライアントForm.ComboBox281
        arrランニング上限(21)(3) = クライアントForm.ComboBox285
        arrランニング上限(21)(4) = クライアントForm.ComboBox278
        arrランニング上限(21)(5) = クライアントForm.ComboBox283

        arrランニング上限(22) = New ComboBox(5) {}
        arrランニング上限(22)(0) = クライアントForm.ComboBox299
        arrランニング上限(22)(1) = クライアントForm.ComboBox292
        arrランニング上限(22)(2) = クライアントForm.ComboBox293
        arrランニング上限(22)(3) = クライアントForm.ComboBox297
        arrランニング上限(22)(4) = クライアントForm.ComboBox290
        arrランニング上限(22)(5) = クライアントForm.ComboBox295

        arrランニング上限(23) = New ComboBox(5) {}
        arrランニング上限(23)(0) = クライアントForm.ComboBox323
        arrランニング上限(23)(1) = クライアントForm.ComboBox316
        arrランニング上限(23)(2) = クライアントForm.ComboBox317
        arrランニング上限(23)(3) = クライアントForm.ComboBox321
        arrランニング上限(23)(4) = クライアントForm.ComboBox314
        arrランニング上限(23)(5) = クライアントForm.ComboBox319

        ' The last row is empty, like the last row of arrサ具.
        arrランニング上限(24) = New ComboBox(5) {}

        ' arrランニング fills all 25 rows and becomes mCmb全サービス種類_分類_居宅List. These are the category
        ' combos that the first pass refills from mCashManager.mHokengaiService and sets to gray
        ' text.
        arrランニング(0) = New ComboBox(5) {}
        arrランニング(0)(0) = クライアントForm.ComboBox362
        arrランニング(0)(1) = クライアントForm.ComboBox369
        arrランニング(0)(2) = クライアントForm.ComboBox368
        arrランニング(0)(3) = クライアントForm.ComboBox361
        arrランニング(0)(4) = クライアントForm.ComboBox370
        arrランニング(0)(5) = クライアントForm.ComboBox367

        arrランニング(1) = New ComboBox(5) {}
        arrランニング(1)(0) = クライアントForm.ComboBox386
        arrランニング(1)(1) = クライアントForm.ComboBox394
        arrランニング(1)(2) = クライアントForm.ComboBox391
        arrランニング(1)(3) = クライアントForm.ComboBox385
        arrランニング(1)(4) = クライアントForm.ComboBox393
        arrランニング(1)(5) = クライアントForm.ComboBox392

        arrランニング(2) = New ComboBox(5) {}
        arrランニング(2)(0) = クライアントForm.ComboBox398
        arrランニング(2)(1) = クライアントForm.ComboBox406
        arrランニング(2)(2) = クライアントForm.ComboBox403
        arrランニング(2)(3) = クライアントForm.ComboBox397
        arrランニング(2)(4) = クライアントForm.ComboBox405
        arrランニング(2)(5) = クライアントForm.ComboBox404

        arrランニング(3) = New ComboBox(5) {}
        arrランニング(3)(0) = クライアントForm.ComboBox410
        arrランニング(3)(1) = クライアントForm.ComboBox418
        arrランニング(3)(2) = クライアントForm.ComboBox415
        arrランニング(3)(3) = クライアントForm.ComboBox409
        arrランニング(3)(4) = クライアントForm.ComboBox417
        arrランニング(3)(5) = クライアントForm.ComboBox416

        arrランニング(4) = New ComboBox(5) {}
        arrランニング(4)(0) = クライアントForm.ComboBox422
        arrランニング(4)(1) = クライアントForm.ComboBox430
        arrランニング(4)(2) = クライアントForm.ComboBox427
        arrランニング(4)(3) = クライアントForm.ComboBox421
        arrランニング(4)(4) = クライアントForm.ComboBox429
        arrランニング(4)(5) = クライアントForm.ComboBox428

        arrランニング(5) = New ComboBox(5) {}
        arrランニング(5)(0) = クライアントForm.ComboBox434
        arrランニング(5)(1) = クライアントForm.ComboBox441
        arrランニング(5)(2) = クライアントForm.ComboBox440
        arrランニング(5)(3) = クライアントForm.ComboBox433
        arrランニング(5)(4) = クライアントForm.ComboBox442
        arrランニング(5)(5) = クライアントForm.ComboBox439

        arrランニング(6) = New ComboBox(5) {}
        arrランニング(6)(0) = クライアントForm.ComboBox458
        arrランニング(6)(1) = クライアントForm.ComboBox465
        arrランニング(6)(2) = クライアントForm.ComboBox464
        arrランニング(6)(3) = クライアントForm.ComboBox457
        arrランニング(6)(4) = クライアントForm.ComboBox466
        arrランニング(6)(5) = クライアントForm.ComboBox463

        arrランニング(7) = New ComboBox(5) {}
        arrランニング(7)(0) = クライアントForm.ComboBox482
        arrランニング(7)(1) = クライアントForm.ComboBox489
        arrランニング(7)(2) = クライアントForm.ComboBox488
        arrランニング(7)(3) = クライアントForm.ComboBox481
        arrランニング(7)(4) = クライアントForm.ComboBox490
        arrランニング(7)(5) = クライアントForm.ComboBox487

        ' Row 8 uses combos 349 to 358 instead of continuing from row 7's numbers. Only the row
        ' index decides which mサービス種類List entry filters this row's category items.
        arrランニング(8) = New ComboBox(5) {}
        arrランニング(8)(0) = クライアントForm.ComboBox350
        arrランニング(8)(1) = クライアントForm.ComboBox357
        arrランニング(8)(2) = クライアントForm.ComboBox356
        arrランニング(8)(3) = クライアントForm.ComboBox349
        arrランニング(8)(4) = クライアントForm.ComboBox358
        arrランニング(8)(5) = クライアントForm.ComboBox355

        arrランニング(9) = New ComboBox(5) {}
        arrランニング(9)(0) = クライアントForm.ComboBox518
        arrランニング(9)(1) = クライアントForm.ComboBox526
        arrランニング(9)(2) = クライアントForm.ComboBox523
        arrランニング(9)(3) = クライアントForm.ComboBox517
        arrランニング(9)(4) = クライアントForm.ComboBox525
        arrランニング(9)(5) = クライアントForm.ComboBox524

        arrランニング(10) = New ComboBox(5) {}
        arrランニング(10)(0) = クライアントForm.ComboBox530
        arrランニング(10)(1) = クライアントForm.ComboBox538
        arrランニング(10)(2) = クライアントForm.ComboBox535
        arrランニング(10)(3) = クライアントForm.ComboBox529
        arrランニング(10)(4) = クライアントForm.ComboBox537
        arrランニング(10)(5) = クライアントForm.ComboBox536

        arrランニング(11) = New ComboBox(5) {}
        arrランニング(11)(0) = クライアントForm.ComboBox542
        arrランニング(11)(1) = クライアントForm.ComboBox550
        arrランニング(11)(2) = クライアントForm.ComboBox547
        arrランニング(11)(3) = クライアントForm.ComboBox541
        arrランニング(11)(4) = クライアントForm.ComboBox549
        arrランニング(11)(5) = クライアントForm.ComboBox548

        arrランニング(12) = New ComboBox(5) {}
        arrランニング(12)(0) = クライアントForm.ComboBox554
        arrランニング(12)(1) = クライアントForm.ComboBox562
        arrランニング(12)(2) = クライアントForm.ComboBox559
        arrランニング(12)(3) = クライアントForm.ComboBox553
        arrランニング(12)(4) = クライアントForm.ComboBox561
        arrランニング(12)(5) = クライアントForm.ComboBox560

        arrランニング(13) = New ComboBox(5) {}
        arrランニング(13)(0) = クライアントForm.ComboBox794
        arrランニング(13)(1) = クライアントForm.ComboBox801
        arrランニング(13)(2) = クライアントForm.ComboBox800
        arrランニング(13)(3) = クライアントForm.ComboBox793
        arrランニング(13)(4) = クライアントForm.ComboBox802
        arrランニング(13)(5) = クライアントForm.ComboBox799

        arrランニング(14) = New ComboBox(5) {}
        arrランニング(14)(0) = クライアントForm.ComboBox590
        arrランニング(14)(1) = クライアントForm.ComboBox597
        arrランニング(14)(2) = クライアントForm.ComboBox596
        arrランニング(14)(3) = クライアントForm.ComboBox589
        arrランニング(14)(4) = クライアントForm.ComboBox598
        arrランニング(14)(5) = クライアントForm.ComboBox595

        arrランニング(15) = New ComboBox(5) {}
        arrランニング(15)(0) = クライアントForm.ComboBox614
        arrランニング(15)(1) = クライアントForm.ComboBox621
        arrランニング(15)(2) = クライアントForm.ComboBox620
        arrランニング(15)(3) = クライアントForm.ComboBox613
        arrランニング(15)(4) = クライアントForm.ComboBox622
        arrランニング(15)(5) = クライアントForm.ComboBox619

        arrランニング(16) = New ComboBox(5) {}
        arrランニング(16)(0) = クライアントForm.ComboBox626
        arrランニング(16)(1) = クライアントForm.ComboBox633
        arrランニング(16)(2) = クライアントForm.ComboBox632
        arrランニング(16)(3) = クライアントForm.ComboBox625
        arrランニング(16)(4) = クライアントForm.ComboBox634
        arrランニング(16)(5) = クライアントForm.ComboBox631

        arrランニング(17) = New ComboBox(5) {}
        arrランニング(17)(0) = クライアントForm.ComboBox650
        arrランニング(17)(1) = クライアントForm.ComboBox657
        arrランニング(17)(2) = クライアントForm.ComboBox656
        arrランニング(17)(3) = クライアントForm.ComboBox649
        arrランニング(17)(4) = クライアントForm.ComboBox658
        arrランニング(17)(5) = クライアントForm.ComboBox655

        arrランニング(18) = New ComboBox(5) {}
        arrランニング(18)(0) = クライアントForm.ComboBox782
        arrランニング(18)(1) = クライアントForm.ComboBox789
        arrランニング(18)(2) = クライアントForm.ComboBox788
        arrランニング(18)(3) = クライアントForm.ComboBox781
        arrランニング(18)(4) = クライアントForm.ComboBox790
        arrランニング(18)(5) = クライアントForm.ComboBox787

        arrランニング(19) = New ComboBox(5) {}
        arrランニング(19)(0) = クライアントForm.ComboBox566
        arrランニング(19)(1) = クライアントForm.ComboBox573
        arrランニング(19)(2) = クライアントForm.ComboBox572
        arrランニング(19)(3) = クライアントForm.ComboBox565
        arrランニング(19)(4) = クライアントForm.ComboBox574
        arrランニング(19)(5) = クライアントForm.ComboBox571

        arrランニング(20) = New ComboBox(5) {}
        arrランニング(20)(0) = クライアントForm.ComboBox721
        arrランニング(20)(1) = クライアントForm.ComboBox728
        arrランニング(20)(2) = クライアントForm.ComboBox730
        arrランニング(20)(3) = クライアントForm.ComboBox723
        arrランニング(20)(4) = クライアントForm.ComboBox726
        arrランニング(20)(5) = クライアントForm.ComboBox732

        arrランニング(21) = New ComboBox(5) {}
        arrランニング(21)(0) = クライアントForm.ComboBox709
        arrランニング(21)(1) = クライアントForm.ComboBox716
        arrランニング(21)(2) = クライアントForm.ComboBox718
        arrランニング(21)(3) = クライアントForm.ComboBox711
        arrランニング(21)(4) = クライアントForm.ComboBox714
        arrランニング(21)(5) = クライアントForm.ComboBox720

        arrランニング(22) = New ComboBox(5) {}
        arrランニング(22)(0) = クライアントForm.ComboBox697
        arrランニング(22)(1) = クライアントForm.ComboBox704
        arrランニング(22)(2) = クライアントForm.ComboBox706
        arrランニング(22)(3) = クライアントForm.ComboBox699
        arrランニング(22)(4) = クライアントForm.ComboBox702
        arrランニング(22)(5) = クライアントForm.ComboBox708

        arrランニング(23) = New ComboBox(5) {}
        arrランニング(23)(0) = クライアントForm.ComboBox673
        arrランニング(23)(1) = クライアントForm.ComboBox678
        arrランニング(23)(2) = クライアントForm.ComboBox684
        arrランニング(23)(3) = クライアントForm.ComboBox675
        arrランニング(23)(4) = クライアントForm.ComboBox680
        arrランニング(23)(5) = クライアントForm.ComboBox682

        arrランニング(24) = New ComboBox(5) {}
        arrランニング(24)(0) = クライアントForm.ComboBox685
        arrランニング(24)(1) = クライアントForm.ComboBox692
        arrランニング(24)(2) = クライアントForm.ComboBox694
        arrランニング(24)(3) = クライアントForm.ComboBox687
        arrランニング(24)(4) = クライアントForm.ComboBox690
        arrランニング(24)(5) = クライアントForm.ComboBox696


        '▲追加Ver4.5-----------------------
        Dim arrランニング上限_201910 As ComboBox()()
        ' These tables, together with arrランニング上限_201910 declared just above, use the same
        ' 25-by-six layout as the five tables earlier. arrランニング上限_201910 fills every row.
        ' arrランニング_201910 and arrランニング上限_予防_201910 leave empty the same twelve rows as arrサ具.
        Dim arrランニング_201910 As ComboBox()()
        Dim arrランニング上限_予防_201910 As ComboBox()()

        ' The bound is 24 again, matching the five earlier tables, because the copy loop reads all
        ' eight tables at the same row index.
        ReDim arrランニング上限_201910(24)
        ReDim arrランニング_201910(24)
        ReDim arrランニング上限_予防_201910(24)


        ' Fully populated. Through the copy loop it becomes mCmb全サービス種類_サービス種類_居宅List, the
        ' care-side service combos of the first pass.
        arrランニング上限_201910(0) = New ComboBox(5) {}
        arrランニング上限_201910(0)(0) = クライアントForm.ComboBox365
        arrランニング上限_201910(0)(1) = クライアントForm.ComboBox372
        arrランニング上限_201910(0)(2) = クライアントForm.ComboBox364
        arrランニング上限_201910(0)(3) = クライアントForm.ComboBox366
        arrランニング上限_201910(0)(4) = クライアントForm.ComboBox371
        arrランニング上限_201910(0)(5) = クライアントForm.ComboBox363

        arrランニング上限_201910(1) = New ComboBox(5) {}
        arrランニング上限_201910(1)(0) = クライアントForm.ComboBox390
        arrランニング上限_201910(1)(1) = クライアントForm.ComboBox395
        arrランニング上限_201910(1)(2) = クライアントForm.ComboBox387
        arrランニング上限_201910(1)(3) = クライアントForm.ComboBox389
        arrランニング上限_201910(1)(4) = クライアントForm.ComboBox396
        arrランニング上限_201910(1)(5) = クライアントForm.ComboBox388

        arrランニング上限_201910(2) = New ComboBox(5) {}
        arrランニング上限_201910(2)(0) = クライアントForm.ComboBox402
        arrランニング上限_201910(2)(1) = クライアントForm.ComboBox407
        arrランニング上限_201910(2)(2) = クライアントForm.ComboBox399
        arrランニング上限_201910(2)(3) = クライアントForm.ComboBox401
        arrランニング上限_201910(2)(4) = クライアントForm.ComboBox408
        arrランニング上限_201910(2)(5) = クライアントForm.ComboBox400

        arrランニング上限_201910(3) = New ComboBox(5) {}
        arrランニング上限_201910(3)(0) = クライアントForm.ComboBox414
        arrランニング上限_201910(3)(1) = クライアントForm.ComboBox419
        arrランニング上限_201910(3)(2) = クライアントForm.ComboBox411
        arrランニング上限_201910(3)(3) = クライアントForm.ComboBox413
        arrランニング上限_201910(3)(4) = クライアントForm.ComboBox420
        arrランニング上限_201910(3)(5) = クライアントForm.ComboBox412

        arrランニング上限_201910(4) = New ComboBox(5) {}
        arrランニング上限_201910(4)(0) = クライアントForm.ComboBox426
        arrランニング上限_201910(4)(1) = クライアントForm.ComboBox431
        arrランニング上限_201910(4)(2) = クライアントForm.ComboBox423
        arrランニング上限_201910(4)(3) = クライアントForm.ComboBox425
        arrランニング上限_201910(4)(4) = クライアントForm.ComboBox432
        arrランニング上限_201910(4)(5) = クライアントForm.ComboBox424

        arrランニング上限_201910(5) = New ComboBox(5) {}
        arrランニング上限_201910(5)(0) = クライアントForm.ComboBox437
        arrランニング上限_201910(5)(1) = クライアントForm.ComboBox444
        arrランニング上限_201910(5)(2) = クライアントForm.ComboBox436
        arrランニング上限_201910(5)(3) = クライアントForm.ComboBox438
        arrランニング上限_201910(5)(4) = クライアントForm.ComboBox443
        arrランニング上限_201910(5)(5) = クライアントForm.ComboBox435

        arrランニング上限_201910(6) = New ComboBox(5) {}
        arrランニング上限_201910(6)(0) = クライアントForm.ComboBox461
        arrランニング上限_201910(6)(1) = クライアントForm.ComboBox468
        arrランニング上限_201910(6)(2) = クライアントForm.ComboBox460
        arrランニング上限_201910(6)(3) = クライアントForm.ComboBox462
        arrランニング上限_201910(6)(4) = クライアントForm.ComboBox467
        arrランニング上限_201910(6)(5) = クライアントForm.ComboBox459

        arrランニング上限_201910(7) = New ComboBox(5) {}
        arrランニング上限_201910(7)(0) = クライアントForm.ComboBox485
        arrランニング上限_201910(7)(1) = クライアントForm.ComboBox492
        arrランニング上限_201910(7)(2) = クライアントForm.ComboBox484
        arrランニング上限_201910(7)(3) = クライアントForm.ComboBox486
        arrランニング上限_201910(7)(4) = クライアントForm.ComboBox491
        arrランニング上限_201910(7)(5) = クライアントForm.ComboBox483

        arrランニング上限_201910(8) = New ComboBox(5) {}
        arrランニング上限_201910(8)(0) = クライアントForm.ComboBox353
        arrランニング上限_201910(8)(1) = クライアントForm.ComboBox360
        arrランニング上限_201910(8)(2) = クライアントForm.ComboBox352
        arrランニング上限_201910(8)(3) = クライアントForm.ComboBox354
        arrランニング上限_201910(8)(4) = クライアントForm.ComboBox359
        arrランニング上限_201910(8)(5) = クライアントForm.ComboBox351

        arrランニング上限_201910(9) = New ComboBox(5) {}
        arrランニング上限_201910(9)(0) = クライアントForm.ComboBox522
        arrランニング上限_201910(9)(1) = クライアントForm.ComboBox527
        arrランニング上限_201910(9)(2) = クライアントForm.ComboBox519
        arrランニング上限_201910(9)(3) = クライアントForm.ComboBox521
        arrランニング上限_201910(9)(4) = クライアントForm.ComboBox528
        arrランニング上限_201910(9)(5) = クライアントForm.ComboBox520

        arrランニング上限_201910(10) = New ComboBox(5) {}
        arrランニング上限_201910(10)(0) = クライアントForm.ComboBox534
        arrランニング上限_201910(10)(1) = クライアントForm.ComboBox539
        arrランニング上限_201910(10)(2) = クライアントForm.ComboBox531
        arrランニング上限_201910(10)(3) = クライアントForm.ComboBox533
        arrランニング上限_201910(10)(4) = クライアントForm.ComboBox540
        arrランニング上限_201910(10)(5) = クライアントForm.ComboBox532

        arrランニング上限_201910(11) = New ComboBox(5) {}
        arrランニング上限_201910(11)(0) = クライアントForm.ComboBox546
        arrランニング上限_201910(11)(1) = クライアントForm.ComboBox551
        arrランニング上限_201910(11)(2) = クライアントForm.ComboBox543
        arrランニング上限_201910(11)(3) = クライアントForm.ComboBox545
        arrランニング上限_201910(11)(4) = クライアントForm.ComboBox552
        arrランニング上限_201910(11)(5) = クライアントForm.ComboBox544

        arrランニング上限_201910(12) = New ComboBox(5) {}
        arrランニング上限_201910(12)(0) = クライアントForm.ComboBox558
        arrランニング上限_201910(12)(1) = クライアントForm.ComboBox563
        arrランニング上限_201910(12)(2) = クライアントForm.ComboBox555
        arrランニング上限_201910(12)(3) = クライアントForm.ComboBox557
        arrランニング上限_201910(12)(4) = クライアントForm.ComboBox564
        arrランニング上限_201910(12)(5) = クライアントForm.ComboBox556

        arrランニング上限_201910(13) = New ComboBox(5) {}
        arrランニング上限_201910(13)(0) = クライアントForm.ComboBox797
        arrランニング上限_201910(13)(1) = クライアントForm.ComboBox804
        arrランニング上限_201910(13)(2) = クライアントForm.ComboBox796
        arrランニング上限_201910(13)(3) = クライアントForm.ComboBox798
        arrランニング上限_201910(13)(4) = クライアントForm.ComboBox803
        arrランニング上限_201910(13)(5) = クライアントForm.ComboBox795

        arrランニング上限_201910(14) = New ComboBox(5) {}
        arrランニング上限_201910(14)(0) = クライアントForm.ComboBox593
        arrランニング上限_201910(14)(1) = クライアントForm.ComboBox600
        arrランニング上限_201910(14)(2) = クライアントForm.ComboBox592
        arrランニング上限_201910(14)(3) = クライアントForm.ComboBox594
        arrランニング上限_201910(14)(4) = クライアントForm.ComboBox599
        arrランニング上限_201910(14)(5) = クライアントForm.ComboBox591

        arrランニング上限_201910(15) = New ComboBox(5) {}
        arrランニング上限_201910(15)(0) = クライアントForm.ComboBox617
        arrランニング上限_201910(15)(1) = クライアントForm.ComboBox624
        arrランニング上限_201910(15)(2) = クライアントForm.ComboBox616
        arrランニング上限_201910(15)(3) = クライアントForm.ComboBox618
        arrランニング上限_201910(15)(4) = クライアントForm.ComboBox623
        arrランニング上限_201910(15)(5) = クライアントForm.ComboBox615

        arrランニング上限_201910(16) = New ComboBox(5) {}
        arrランニング上限_201910(16)(0) = クライアントForm.ComboBox629
        arrランニング上限_201910(16)(1) = クライアントForm.ComboBox636
        arrランニング上限_201910(16)(2) = クライアントForm.ComboBox628
        arrランニング上限_201910(16)(3) = クライアントForm.ComboBox630
        arrランニング上限_201910(16)(4) = クライアントForm.ComboBox635
        arrランニング上限_201910(16)(5) = クライアントForm.ComboBox627

        arrランニング上限_201910(17) = New ComboBox(5) {}
        arrランニング上限_201910(17)(0) = クライアントForm.ComboBox653
        arrランニング上限_201910(17)(1) = クライアントForm.ComboBox660
        arrランニング上限_201910(17)(2) = クライアントForm.ComboBox652
        arrランニング上限_201910(17)(3) = クライアントForm.ComboBox654
        arrランニング上限_201910(17)(4) = クライアントForm.ComboBox659
        arrランニング上限_201910(17)(5) = クライアントForm.ComboBox651

        arrランニング上限_201910(18) = New ComboBox(5) {}
        arrランニング上限_201910(18)(0) = クライアントForm.ComboBox785
        arrランニング上限_201910(18)(1) = クライアントForm.ComboBox792
        arrランニング上限_201910(18)(2) = クライアントForm.ComboBox784
        arrランニング上限_201910(18)(3) = クライアントForm.ComboBox786
        arrランニング上限_201910(18)(4) = クライアントForm.ComboBox791
        arrランニング上限_201910(18)(5) = クライアントForm.ComboBox783

        arrランニング上限_201910(19) = New ComboBox(5) {}
        arrランニング上限_201910(19)(0) = クライアントForm.ComboBox569
        arrランニング上限_201910(19)(1) = クライアントForm.ComboBox576
        arrランニング上限_201910(19)(2) = クライアントForm.ComboBox568
        arrランニング上限_201910(19)(3) = クライアントForm.ComboBox570
        arrランニング上限_201910(19)(4) = クライアントForm.ComboBox575
        arrランニング上限_201910(19)(5) = クライアントForm.ComboBox567

        arrランニング上限_201910(20) = New ComboBox(5) {}
        arrランニング上限_201910(20)(0) = クライアントForm.ComboBox729
        arrランニング上限_201910(20)(1) = クライアントForm.ComboBox722
        arrランニング上限_201910(20)(2) = クライアントForm.ComboBox727
        arrランニング上限_201910(20)(3) = クライアントForm.ComboBox731
        arrランニング上限_201910(20)(4) = クライアントForm.ComboBox724
        arrランニング上限_201910(20)(5) = クライアントForm.ComboBox725

        arrランニング上限_201910(21) = New ComboBox(5) {}
        arrランニング上限_201910(21)(0) = クライアントForm.ComboBox717
        arrランニング上限_201910(21)(1) = クライアントForm.ComboBox710
        arrランニング上限_201910(21)(2) = クライアントForm.ComboBox715
        arrランニング上限_201910(21)(3) = クライアントForm.ComboBox719
        arrランニング上限_201910(21)(4) = クライアントForm.ComboBox712
        arrランニング上限_201910(21)(5) = クライアントForm.ComboBox713

        arrランニング上限_201910(22) = New ComboBox(5) {}
        arrランニング上限_201910(22)(0) = クライアントForm.ComboBox705
        arrランニング上限_201910(22)(1) = クライアントForm.ComboBox698
        arrランニング上限_201910(22)(2) = クライアントForm.ComboBox703
        arrランニング上限_201910(22)(3) = クライアントForm.ComboBox707
        arrランニング上限_201910(22)(4) = クライアントForm.ComboBox700
        arrランニング上限_201910(22)(5) = クライアントForm.ComboBox701

        arrランニング上限_201910(23) = New ComboBox(5) {}
        arrランニング上限_201910(23)(0) = クライアントForm.ComboBox683
        arrランニング上限_201910(23)(1) = クライアントForm.ComboBox676
        arrランニング上限_201910(23)(2) = クライアントForm.ComboBox677
        arrランニング上限_201910(23)(3) = クライアントForm.ComboBox681
        arrランニング上限_201910(23)(4) = クライアントForm.ComboBox674
        arrランニング上限_201910(23)(5) = クライアントForm.ComboBox679

        arrランニング上限_201910(24) = New ComboBox(5) {}
        arrランニング上限_201910(24)(0) = クライアントForm.ComboBox693
        arrランニング上限_201910(24)(1) = クライアントForm.ComboBox686
        arrランニング上限_201910(24)(2) = クライアントForm.ComboBox691
        arrランニング上限_201910(24)(3) = クライアントForm.ComboBox695
        arrランニング上限_201910(24)(4) = クライアントForm.ComboBox688
        arrランニング上限_201910(24)(5) = クライアントForm.ComboBox689

        ' Becomes mCmb全サービス種類_分類_予防List, so its combos are the 予防 category combos that the first
        ' pass refills and sets to gray.
        arrランニング_201910(0) = New ComboBox(5) {}
        arrランニング_201910(0)(0) = クライアントForm.ComboBox374
        arrランニング_201910(0)(1) = クライアントForm.ComboBox382
        arrランニング_201910(0)(2) = クライアントForm.ComboBox379
        arrランニング_201910(0)(3) = クライアントForm.ComboBox373
        arrランニング_201910(0)(4) = クライアントForm.ComboBox381
        arrランニング_201910(0)(5) = クライアントForm.ComboBox380

        ' Empty row, so the first pass's 予防 category loop skips all six slots for service-type row
        ' 1.
        arrランニング_201910(1) = New ComboBox(5) {}

        arrランニング_201910(2) = New ComboBox(5) {}

        arrランニング_201910(3) = New ComboBox(5) {}

        arrランニング_201910(4) = New ComboBox(5) {}

        arrランニング_201910(5) = New ComboBox(5) {}
        arrランニング_201910(5)(0) = クライアントForm.ComboBox446
        arrランニング_201910(5)(1) = クライアントForm.ComboBox454
        arrランニング_201910(5)(2) = クライアントForm.ComboBox451
        arrランニング_201910(5)(3) = クライアントForm.ComboBox445
        arrランニング_201910(5)(4) = クライアントForm.ComboBox453
        arrランニング_201910(5)(5) = クライアントForm.ComboBox452

        arrランニング_201910(6) = New ComboBox(5) {}
        arrランニング_201910(6)(0) = クライアントForm.ComboBox470
        arrランニング_201910(6)(1) = クライアントForm.ComboBox478
        arrランニング_201910(6)(2) = クライアントForm.ComboBox475
        arrランニング_201910(6)(3) = クライアントForm.ComboBox469
        arrランニング_201910(6)(4) = クライアントForm.ComboBox477
        arrランニング_201910(6)(5) = クライアントForm.ComboBox476

        arrランニング_201910(7) = New ComboBox(5) {}
        arrランニング_201910(7)(0) = クライアントForm.ComboBox494
        arrランニング_201910(7)(1) = クライアントForm.ComboBox502
        arrランニング_201910(7)(2) = クライアントForm.ComboBox499
        arrランニング_201910(7)(3) = クライアントForm.ComboBox493
        arrランニング_201910(7)(4) = クライアントForm.ComboBox501
        arrランニング_201910(7)(5) = クライアントForm.ComboBox500

        arrランニング_201910(8) = New ComboBox(5) {}
        arrランニング_201910(8)(0) = クライアントForm.ComboBox506
        arrランニング_201910(8)(1) = クライアントForm.ComboBox514
        arrランニング_201910(8)(2) = クライアントForm.ComboBox511
        arrランニング_201910(8)(3) = クライアントForm.ComboBox505
        arrランニング_201910(8)(4) = クライアントForm.ComboBox513
        arrランニング_201910(8)(5) = クライアントForm.ComboBox512

        arrランニング_201910(9) = New ComboBox(5) {}

        arrランニング_201910(10) = New ComboBox(5) {}

        arrランニング_201910(11) = New ComboBox(5) {}

        arrランニング_201910(12) = New ComboBox(5) {}

        arrランニング_201910(13) = New ComboBox(5) {}
        arrランニング_201910(13)(0) = クライアントForm.ComboBox578
        arrランニング_201910(13)(1) = クライアントForm.ComboBox586
        arrランニング_201910(13)(2) = クライアントForm.ComboBox583
        arrランニング_201910(13)(3) = クライアントForm.ComboBox577
        arrランニング_201910(13)(4) = クライアントForm.ComboBox585
        arrランニング_201910(13)(5) = クライアントForm.ComboBox584

        arrランニング_201910(14) = New ComboBox(5) {}
        arrランニング_201910(14)(0) = クライアントForm.ComboBox602
        arrランニング_201910(14)(1) = クライアントForm.ComboBox610
        arrランニング_201910(14)(2) = クライアントForm.ComboBox607
        arrランニング_201910(14)(3) = クライアントForm.ComboBox601
        arrランニング_201910(14)(4) = クライアントForm.ComboBox609
        arrランニング_201910(14)(5) = クライアントForm.ComboBox608

        arrランニング_201910(15) = New ComboBox(5) {}

        arrランニング_201910(16) = New ComboBox(5) {}
        arrランニング_201910(16)(0) = クライアントForm.ComboBox638
        arrランニング_201910(16)(1) = クライアントForm.ComboBox646
        arrランニング_201910(16)(2) = クライアントForm.ComboBox643
        arrランニング_201910(16)(3) = クライアントForm.ComboBox637
        arrランニング_201910(16)(4) = クライアントForm.ComboBox645
        arrランニング_201910(16)(5) = クライアントForm.ComboBox644

        arrランニング_201910(17) = New ComboBox(5) {}
        arrランニング_201910(17)(0) = クライアントForm.ComboBox662
        arrランニング_201910(17)(1) = クライアントForm.ComboBox669
        arrランニング_201910(17)(2) = クライアントForm.ComboBox668
        arrランニング_201910(17)(3) = クライアントForm.ComboBox661
        arrランニング_201910(17)(4) = クライアントForm.ComboBox670
        arrランニング_201910(17)(5) = クライアントForm.ComboBox667

        arrランニング_201910(18) = New ComboBox(5) {}

        arrランニング_201910(19) = New ComboBox(5) {}

        arrランニング_201910(20) = New ComboBox(5) {}
        arrランニング_201910(20)(0) = クライアントForm.ComboBox769
        arrランニング_201910(20)(1) = クライアントForm.ComboBox774
        arrランニング_201910(20)(2) = クライアントForm.ComboBox780
        arrランニング_201910(20)(3) = クライアントForm.ComboBox771
        arrランニング_201910(20)(4) = クライアントForm.ComboBox776
        arrランニング_201910(20)(5) = クライアントForm.ComboBox778

        arrランニング_201910(21) = New ComboBox(5) {}
        arrランニング_201910(21)(0) = クライアントForm.ComboBox757
        arrランニング_201910(21)(1) = クライアントForm.ComboBox762
        arrランニング_201910(21)(2) = クライアントForm.ComboBox768
        arrランニング_201910(21)(3) = クライアントForm.ComboBox759
        arrランニング_201910(21)(4) = クライアントForm.ComboBox764
        arrランニング_201910(21)(5) = クライアントForm.ComboBox766

        arrランニング_201910(22) = New ComboBox(5) {}
        arrランニング_201910(22)(0) = クライアントForm.ComboBox745
        arrランニング_201910(22)(1) = クライアントForm.ComboBox750
        arrランニング_201910(22)(2) = クライアントForm.ComboBox756
        arrランニング_201910(22)(3) = クライアントForm.ComboBox747
        arrランニング_201910(22)(4) = クライアントForm.ComboBox752
        arrランニング_201910(22)(5) = クライアントForm.ComboBox754

        arrランニング_201910(23) = New ComboBox(5) {}
        arrランニング_201910(23)(0) = クライアントForm.ComboBox733
        arrランニング_201910(23)(1) = クライアントForm.ComboBox738
        arrランニング_201910(23)(2) = クライアントForm.ComboBox744
        arrランニング_201910(23)(3) = クライアントForm.ComboBox735
        arrランニング_201910(23)(4) = クライアントForm.ComboBox740
        arrランニング_201910(23)(5) = クライアントForm.ComboBox742

        arrランニング_201910(24) = New ComboBox(5) {}

        ' Becomes mCmb全サービス種類_サービス種類_予防List, the 予防 service combos of the first pass.
        arrランニング上限_予防_201910(0) = New ComboBox(5) {}
        arrランニング上限_予防_201910(0)(0) = クライアントForm.ComboBox378
        arrランニング上限_予防_201910(0)(1) = クライアントForm.ComboBox383
        arrランニング上限_予防_201910(0)(2) = クライアントForm.ComboBox375
        arrランニング上限_予防_201910(0)(3) = クライアントForm.ComboBox377
        arrランニング上限_予防_201910(0)(4) = クライアントForm.ComboBox384
        arrランニング上限_予防_201910(0)(5) = クライアントForm.ComboBox376

        arrランニング上限_予防_201910(1) = New ComboBox(5) {}

        arrランニング上限_予防_201910(2) = New ComboBox(5) {}

        arrランニング上限_予防_201910(3) = New ComboBox(5) {}

        arrランニング上限_予防_201910(4) = New ComboBox(5) {}

        arrランニング上限_予防_201910(5) = New ComboBox(5) {}
        arrランニング上限_予防_201910(5)(0) = クライアントForm.ComboBox450
        arrランニング上限_予防_201910(5)(1) = クライアントForm.ComboBox455
        arrランニング上限_予防_201910(5)(2) = クライアントForm.ComboBox447
        arrランニング上限_予防_201910(5)(3) = クライアントForm.ComboBox449
        arrランニング上限_予防_201910(5)(4) = クライアントForm.ComboBox456
        arrランニング上限_予防_201910(5)(5) = クライアントForm.ComboBox448

        arrランニング上限_予防_201910(6) = New ComboBox(5) {}
        arrランニング上限_予防_201910(6)(0) = クライアントForm.ComboBox474
        arrランニング上限_予防_201910(6)(1) = クライアントForm.ComboBox479
        arrランニング上限_予防_201910(6)(2) = クライアントForm.ComboBox471
        arrランニング上限_予防_201910(6)(3) = クライアントForm.ComboBox473
        arrランニング上限_予防_201910(6)(4) = クライアントForm.ComboBox480
        arrランニング上限_予防_201910(6)(5) = クライアントForm.ComboBox472

        arrランニング上限_予防_201910(7) = New ComboBox(5) {}
        arrランニング上限_予防_201910(7)(0) = クライアントForm.ComboBox498
        arrランニング上限_予防_201910(7)(1) = クライアントForm.ComboBox503
        arrランニング上限_予防_201910(7)(2) = クライアントForm.ComboBox495
        arrランニング上限_予防_201910(7)(3) = クライアントForm.ComboBox497
        arrランニング上限_予防_201910(7)(4) = クライアントForm.ComboBox504
        arrランニング上限_予防_201910(7)(5) = クライアントForm.ComboBox496

        arrランニング上限_予防_201910(8) = New ComboBox(5) {}
        arrランニング上限_予防_201910(8)(0) = クライアントForm.ComboBox510
        arrランニング上限_予防_201910(8)(1) = クライアントForm.ComboBox515
        arrランニング上限_予防_201910(8)(2) = クライアントForm.ComboBox507
        arrランニング上限_予防_201910(8)(3) = クライアントForm.ComboBox509
        arrランニング上限_予防_201910(8)(4) = クライアントForm.ComboBox516
        arrランニング上限_予防_201910(8)(5) = クライアントForm.ComboBox508

        arrランニング上限_予防_201910(9) = New ComboBox(5) {}

        arrランニング上限_予防_201910(10) = New ComboBox(5) {}

        arrランニング上限_予防_201910(11) = New ComboBox(5) {}

        arrランニング上限_予防_201910(12) = New ComboBox(5) {}

        arrランニング上限_予防_201910(13) = New ComboBox(5) {}
        arrランニング上限_予防_201910(13)(0) = クライアントForm.ComboBox582
        arrランニング上限_予防_201910(13)(1) = クライアントForm.ComboBox587
        arrランニング上限_予防_201910(13)(2) = クライアントForm.ComboBox579
        arrランニング上限_予防_201910(13)(3) = クライアントForm.ComboBox581
        arrランニング上限_予防_201910(13)(4) = クライアントForm.ComboBox588
        arrランニング上限_予防_201910(13)(5) = クライアントForm.ComboBox580

        arrランニング上限_予防_201910(14) = New ComboBox(5) {}
        arrランニング上限_予防_201910(14)(0) = クライアントForm.ComboBox606
        arrランニング上限_予防_201910(14)(1) = クライアントForm.ComboBox611
        arrランニング上限_予防_201910(14)(2) = クライアントForm.ComboBox603
        arrランニング上限_予防_201910(14)(3) = クライアントForm.ComboBox605
        arrランニング上限_予防_201910(14)(4) = クライアントForm.ComboBox612
        arrランニング上限_予防_201910(14)(5) = クライアントForm.ComboBox604

        arrランニング上限_予防_201910(15) = New ComboBox(5) {}

        arrランニング上限_予防_201910(16) = New ComboBox(5) {}
        arrランニング上限_予防_201910(16)(0) = クライアントForm.ComboBox642
        arrランニング上限_予防_201910(16)(1) = クライアントForm.ComboBox647
        arrランニング上限_予防_201910(16)(2) = クライアントForm.ComboBox639
        arrランニング上限_予防_201910(16)(3) = クライアントForm.ComboBox641
        arrランニング上限_予防_201910(16)(4) = クライアントForm.ComboBox648
        arrランニング上限_予防_201910(16)(5) = クライアントForm.ComboBox640

        arrランニング上限_予防_201910(17) = New ComboBox(5) {}
        arrランニング上限_予防_201910(17)(0) = クライアントForm.ComboBox665
        arrランニング上限_予防_201910(17)(1) = クライアントForm.ComboBox672
        arrランニング上限_予防_201910(17)(2) = クライアントForm.ComboBox664
        arrランニング上限_予防_201910(17)(3) = クライアントForm.ComboBox666
        arrランニング上限_予防_201910(17)(4) = クライアントForm.ComboBox671
        arrランニング上限_予防_201910(17)(5) = クライアントForm.ComboBox663

        arrランニング上限_予防_201910(18) = New ComboBox(5) {}

        arrランニング上限_予防_201910(19) = New ComboBox(5) {}

        arrランニング上限_予防_201910(20) = New ComboBox(5) {}
        arrランニング上限_予防_201910(20)(0) = クライアントForm.ComboBox779
        arrランニング上限_予防_201910(20)(1) = クライアントForm.ComboBox772
        arrランニング上限_予防_201910(20)(2) = クライアントForm.ComboBox773
        arrランニング上限_予防_201910(20)(3) = クライアントForm.ComboBox777
        arrランニング上限_予防_201910(20)(4) = クライアントForm.ComboBox770
        arrランニング上限_予防_201910(20)(5) = クライアントForm.ComboBox775

        arrランニング上限_予防_201910(21) = New ComboBox(5) {}
        arrランニング上限_予防_201910(21)(0) = クライアントForm.ComboBox767
        arrランニング上限_予防_201910(21)(1) = クライアントForm.ComboBox760
        arrランニング上限_予防_201910(21)(2) = クライアントForm.ComboBox761
        arrランニング上限_予防_201910(21)(3) = クライアントForm.ComboBox765
        arrランニング上限_予防_201910(21)(4) = クライアントForm.ComboBox758
        arrランニング上限_予防_201910(21)(5) = クライアントForm.ComboBox763

        arrランニング上限_予防_201910(22) = New ComboBox(5) {}
        arrランニング上限_予防_201910(22)(0) = クライアントForm.ComboBox755
        arrランニング上限_予防_201910(22)(1) = クライアントForm.ComboBox748
        arrランニング上限_予防_201910(22)(2) = クライアントForm.ComboBox749
        arrランニング上限_予防_201910(22)(3) = クライアントForm.ComboBox753
        arrランニング上限_予防_201910(22)(4) = クライアントForm.ComboBox746
        arrランニング上限_予防_201910(22)(5) = クライアントForm.ComboBox751

        arrランニング上限_予防_201910(23) = New ComboBox(5) {}
        arrランニング上限_予防_201910(23)(0) = クライアントForm.ComboBox743
        arrランニング上限_予防_201910(23)(1) = クライアントForm.ComboBox736
        arrランニング上限_予防_201910(23)(2) = クライアントForm.ComboBox737
        arrランニング上限_予防_201910(23)(3) = クライアントForm.ComboBox741
        arrランニング上限_予防_201910(23)(4) = クライアントForm.ComboBox734
        arrランニング上限_予防_201910(23)(5) = クライアントForm.ComboBox739

        ' The last row is empty, matching the empty rows of arrランニング_201910.
        arrランニング上限_予防_201910(24) = New ComboBox(5) {}


        ' lngMax分類 comes from UBound(mサービス種類List), so that list must be set before this call;
        ' UBound on Nothing throws ArgumentNullException. With eleven service types, for example,
        ' lngMax分類 is 10 and rows 11 to 24 of every table are never read.
        lngMax分類 = UBound(mサービス種類List)
        ' The last slot index is 5, matching the six-slot rows. Raising it without widening every
        ' row would make the slot loop throw IndexOutOfRangeException.
        lng種類 = 5

        ' These eight class fields keep each table row after the method returns. They are sized to
        ' the actual number of service types rather than to 25, and each element holds a reference
        ' to the same six-slot array as the local table row.
        ReDim mCmb全サービス種類_分類_居宅List(lngMax分類)
        ReDim mCmb全サービス種類_サービス種類_居宅List(lngMax分類)
        ReDim mCmb全サービス種類_分類_予防List(lngMax分類)
        ReDim mCmb全サービス種類_サービス種類_予防List(lngMax分類)
        ReDim mCmb全サービス種類_分類_居宅List_201910(lngMax分類)
        ReDim mCmb全サービス種類_サービス種類_居宅List_201910(lngMax分類)
        ReDim mCmb全サービス種類_分類_予防List_201910(lngMax分類)
        ReDim mCmb全サービス種類_サービス種類_予防List_201910(lngMax分類)

        ' Each field takes the table named in its assignment. The field names, not the table
        ' names, decide which pass below treats a combo as a category or service combo, and which
        ' record set fills it.
        For lngCnt2 = 0 To lngMax分類
            ' The first pass, which uses mHokengaiService, works through these four fields on
            ' arrランニング, arrランニング上限_201910, arrランニング_201910 and arrランニング上限_予防_201910.
            mCmb全サービス種類_分類_居宅List(lngCnt2) = arrランニング(lngCnt2)
            mCmb全サービス種類_サービス種類_居宅List(lngCnt2) = arrランニング上限_201910(lngCnt2)
            mCmb全サービス種類_分類_予防List(lngCnt2) = arrランニング_201910(lngCnt2)
            mCmb全サービス種類_サービス種類_予防List(lngCnt2) = arrランニング上限_予防_201910(lngCnt2)
            ' The second pass, which uses mHokengaiService_201910, works through the _201910
            ' fields on arr分類, arr名称, arrサ具 and arrランニング上限. That includes the named 付帯 and 定期巡回
            ' combos.
            mCmb全サービス種類_分類_居宅List_201910(lngCnt2) = arr分類(lngCnt2)
            mCmb全サービス種類_サービス種類_居宅List_201910(lngCnt2) = arr名称(lngCnt2)
            mCmb全サービス種類_分類_予防List_201910(lngCnt2) = arrサ具(lngCnt2)
            mCmb全サービス種類_サービス種類_予防List_201910(lngCnt2) = arrランニング上限(lngCnt2)
        Next
        ' For each service type, the loop builds eight per-row lists of six combos and then runs
        ' two passes. The first pass uses the unsuffixed lists and mHokengaiService records; the
        ' second uses the _201910 lists and mHokengaiService_201910 records.
        For lngCnt2 = 0 To lngMax分類 'ここで一致するコントロールを集めて配列を作る


            ' Each ReDim allocates a fresh six-slot array on every row. After the loop these
            ' fields therefore hold the combos of the last row, lngMax分類, while every row stays
            ' reachable through the mCmb全 fields.
            ReDim mCmb分類_居宅List(lng種類)

            ReDim mCmb分類_予防List(lng種類)

            ReDim mCmbサービス種類_居宅List(lng種類)

            ReDim mCmbサービス種類_予防List(lng種類)

            ReDim mCmb分類_居宅List_201910(lng種類)

            ReDim mCmb分類_予防List_201910(lng種類)

            ReDim mCmbサービス種類_居宅List_201910(lng種類)

            ReDim mCmbサービス種類_予防List_201910(lng種類)

            ' Example: with lngCnt2 = 5 and lngCnt = 1, mCmb分類_居宅List(1) becomes arrランニング(5)(1),
            ' which is ComboBox441, and mCmb分類_居宅List_201910(1) becomes arr分類(5)(1), which is
            ' ComboBox31. For row 1 the four 予防 lists receive only Nothing, while the two _201910
            ' 居宅 lists receive the 付帯_A1 category and name combos.
            For lngCnt = 0 To lng種類
                mCmb分類_居宅List(lngCnt) = mCmb全サービス種類_分類_居宅List(lngCnt2)(lngCnt)
                mCmb分類_予防List(lngCnt) = mCmb全サービス種類_分類_予防List(lngCnt2)(lngCnt)
                mCmbサービス種類_居宅List(lngCnt) = mCmb全サービス種類_サービス種類_居宅List(lngCnt2)(lngCnt)
                mCmbサービス種類_予防List(lngCnt) = mCmb全サービス種類_サービス種類_予防List(lngCnt2)(lngCnt)

                mCmb分類_居宅List_201910(lngCnt) = mCmb全サービス種類_分類_居宅List_201910(lngCnt2)(lngCnt)
                mCmb分類_予防List_201910(lngCnt) = mCmb全サービス種類_分類_予防List_201910(lngCnt2)(lngCnt)
                mCmbサービス種類_居宅List_201910(lngCnt) = mCmb全サービス種類_サービス種類_居宅List_201910(lngCnt2)(lngCnt)
                mCmbサービス種類_予防List_201910(lngCnt) = mCmb全サービス種類_サービス種類_予防List_201910(lngCnt2)(lngCnt)

            Next

            If mCmb分類_居宅List Is Nothing Then Continue For

            ' Runs six times, once per slot index, but only the handler guards inside depend on
            ' lngCnt. Each pass rebuilds the same lists from the same records and clears the
            ' combos before refilling them. The items that remain are those of the last pass, and
            ' handlers are attached only on pass 0.
            For lngCnt = 0 To UBound(mCmb分類_居宅List) '（1.ここは、本来、cmb分節_fromList内のサ具の数だけループすればいいはず・・というか)
                ' cs and cs予 are rebuilt on every pass from the same records with the same filter.
                ' As a result, the care and 予防 category combos of a row always get identical
                ' entries.
                Dim cs As New FCLib.cSqlString
                Dim cs予 As New FCLib.cSqlString

                ' Scans every cached record for each pass of each row. Nothing entries are
                ' skipped, and only records that isサービス種類OK accepts for this row's mサービス種類List
                ' entry contribute their 分類.
                For Each data As cデータ_登録_保険外サービス In mCashManager.mHokengaiService 'v1.6.0
                    If data Is Nothing Then Continue For
                    ' The filter sees the record and the row's service-type entry, so one record
                    ' can supply its category to several rows when isサービス種類OK accepts it for each
                    ' of them.
                    If isサービス種類OK(data, mサービス種類List(lngCnt2)) Then
                        ' Each accepted record's 分類 goes into cSqlString.Add. The combos later
                        ' list entries in the order that cs.List returns them.
                        cs.Add(data.分類, True, "", ",", "")
                        cs予.Add(data.分類, True, "", ",", "")
                    End If
                Next
                ' Each non-null category combo in the row gets gray text, is emptied, and then
                ' receives a blank first entry followed by one entry per string of cs.List, with
                ' the same string as both arguments. If cs.List yields A, B and C, the combo ends
                ' with four items: blank, A, B, C.
                For Each cb As ComboBox In mCmb分類_居宅List
                    If cb Is Nothing Then Continue For
                    With cb
                        ' Gray text is set on every pass whatever the items are, and nothing in
                        ' this method sets it back.
                        .ForeColor = Color.Gray
                        ' Clearing here is what stops six passes from stacking six copies of the
                        ' list. It also removes any items the combo already had.
                        With .Items : .Clear()
                            ' The blank entry always sits at index 0, so index n holds the n-th
                            ' string of cs.List. When no record is accepted, the combo holds only
                            ' the blank entry.
                            .Add(New cComboData("", ""))
                            For Each S As String In cs.List
                                .Add(New cComboData(S, S))
                            Next
                        End With
                    End With
                Next

                ' The 予防 category combos get the same treatment from cs予. For rows 1 to 4, 9 to
                ' 12, 15, 18, 19 and 24 every slot is Nothing, so nothing happens.
                For Each cb As ComboBox In mCmb分類_予防List
                    If cb Is Nothing Then Continue For
                    With cb
                        .ForeColor = Color.Gray
                        With .Items : .Clear()
                            .Add(New cComboData("", ""))
                            For Each S As String In cs予.List
                                .Add(New cComboData(S, S))
                            Next
                        End With
                    End With
                Next

                ' Service combos get gray text and are passed to make付帯サービスコンボ on all six passes.
                ' The SelectedIndexChanged subscription is guarded by lngCnt = 0, so each combo is
                ' subscribed once for each row it appears in, not six times.
                For Each cb As ComboBox In mCmbサービス種類_居宅List
                    If cb Is Nothing Then Continue For
                    cb.ForeColor = Color.Gray

                    make付帯サービスコンボ(cb)
                    ' The same クライアントForm_cmbサービスClick method handles every service combo of every
                    ' row in both passes.
                    If lngCnt = 0 Then AddHandler cb.SelectedIndexChanged, AddressOf クライアントForm_cmbサービスClick
                Next
                ' The 予防 service combos go through the same steps. Rows with no 予防 controls skip
                ' this loop's body entirely.
                For Each cb As ComboBox In mCmbサービス種類_予防List
                    If cb Is Nothing Then Continue For
                    cb.ForeColor = Color.Gray
                    make付帯サービスコンボ(cb)
                    If lngCnt = 0 Then AddHandler cb.SelectedIndexChanged, AddressOf クライアントForm_cmbサービスClick
                Next
                ' Category combos get the category change handler only after their items are set
                ' in the first pass.
                For Each cb As ComboBox In mCmb分類_居宅List
                    If cb Is Nothing Then Continue For
                    If lngCnt = 0 Then AddHandler cb.SelectedIndexChanged, AddressOf クライアントForm_cmb分類Click
                Next
                For Each cb As ComboBox In mCmb分類_予防List
                    If cb Is Nothing Then Continue For
                    If lngCnt = 0 Then AddHandler cb.SelectedIndexChanged, AddressOf クライアントForm_cmb分類Click
                Next

            Next

            If mCmb分類_居宅List_201910 Is Nothing Then Continue For

            ' The second pass has the same shape as the first but uses the _201910 lists and
            ' mHokengaiService_201910. Unlike the first pass, it does not change ForeColor.
            For lngCnt = 0 To UBound(mCmb分類_居宅List_201910) '（1.ここは、本来、cmb分節_fromList内のサ具の数だけループすればいいはず・・というか)
                Dim cs As New FCLib.cSqlString
                Dim cs予 As New FCLib.cSqlString

                ' These records are cデータ_登録_保険外サービス_201910. They go to isサービス種類OK with the same
                ' row's mサービス種類List entry that the first pass used.
                For Each data As cデータ_登録_保険外サービス_201910 In mCashManager.mHokengaiService_201910 'v1.6.0
                    If data Is Nothing Then Continue For
                    If isサービス種類OK(data, mサービス種類List(lngCnt2)) Then
                        cs.Add(data.分類, True, "", ",", "")
                        cs予.Add(data.分類, True, "", ",", "")
                    End If
                Next
                ' Second-pass category combos, the arr分類 rows, are cleared and refilled with a
                ' blank entry at index 0 followed by each string of cs.List.
                For Each cb As ComboBox In mCmb分類_居宅List_201910
                    If cb Is Nothing Then Continue For
                    ' Clearing before refilling stops the six passes from stacking entries, just
                    ' as in the first pass.
                    With cb.Items : .Clear()
                        .Add(New cComboData("", ""))
                        For Each S As String In cs.List
                            .Add(New cComboData(S, S))
                        Next
                    End With
                Next

                ' Second-pass 予防 category combos come from arrサ具 rows, so twelve of the 25 rows
                ' have none and this loop does nothing for them.
                For Each cb As ComboBox In mCmb分類_予防List_201910
                    If cb Is Nothing Then Continue For
                    With cb.Items : .Clear()
                        .Add(New cComboData("", ""))
                        For Each S As String In cs予.List
                            .Add(New cComboData(S, S))
                        Next
                    End With
                Next

                ' Second-pass service combos, the arr名称 rows, go through make付帯サービスコンボ and, on
                ' pass 0 only, are subscribed to the same クライアントForm_cmbサービスClick method as the
                ' first pass.
                For Each cb As ComboBox In mCmbサービス種類_居宅List_201910
                    If cb Is Nothing Then Continue For
                    make付帯サービスコンボ(cb)
                    If lngCnt = 0 Then AddHandler cb.SelectedIndexChanged, AddressOf クライアントForm_cmbサービスClick
                Next
                ' Second-pass 予防 service combos come from arrランニング上限 rows, which are empty for the
                ' same twelve rows as arrサ具.
                For Each cb As ComboBox In mCmbサービス種類_予防List_201910
                    If cb Is Nothing Then Continue For
                    make付帯サービスコンボ(cb)
                    If lngCnt = 0 Then AddHandler cb.SelectedIndexChanged, AddressOf クライアントForm_cmbサービスClick
                Next
                For Each cb As ComboBox In mCmb分類_居宅List_201910
                    If cb Is Nothing Then Continue For
                    ' On pass 0 only, category combos from arr分類 rows are subscribed to
                    ' クライアントForm_cmb分類Click, the same handler the first pass's category combos
                    ' use. It is attached after both service loops, in the same order as the first
                    ' pass.
                    If lngCnt = 0 Then AddHandler cb.SelectedIndexChanged, AddressOf クライアントForm_cmb分類Click
                Next
                For Each cb As ComboBox In mCmb分類_予防List_201910
                    If cb Is Nothing Then Continue For
                    If lngCnt = 0 Then AddHandler cb.SelectedIndexChanged, AddressOf クライアントForm_cmb分類Click
                Next
            Next
        Next

        ' Runs only when m認証 reports medical visiting nursing; otherwise the six priority symbol
        ' combos get no items from this method.
        If m認証.Is医療訪問看護 Then
            ' The leading entry pairs an empty first argument with "00.なし", giving each priority
            ' combo a way to carry no symbol.
            Dim comboData As cComboData() = New cComboData() {New cComboData("", "00.なし")}

            ' Six symbols with second arguments 01 to 06, each holding the code and the symbol. In
            ' a priority combo, index 1 holds "01.○" and index 3 holds "03.◎", the entry whose
            ' label says twice a day.
            Dim comboData01 As cComboData = New cComboData("○ (実施日：１日１回)", "01.○")
            Dim comboData02 As cComboData = New cComboData("△ (特別指示書期間中の実施日)", "02.△")
            Dim comboData03 As cComboData = New cComboData("◎ (実施日：１日２回)", "03.◎")
            Dim comboData04 As cComboData = New cComboData("◇ (実施日：１日３回)", "04.◇")
            Dim comboData05 As cComboData = New cComboData("□ (長時間訪問看護加算の算定日)", "05.□")
            Dim comboData06 As cComboData = New cComboData("▽ (複数名訪問看護加算の算定日)", "06.▽")

            ' All six priority combos receive this one array through AddRange. Each ends with
            ' seven items in the same order: the 00.なし entry first, then 01 to 06, so a given
            ' index means the same symbol in every priority combo.
            Dim 記号ComboData As cComboData() = New cComboData() {comboData01, comboData02, comboData03, comboData04, comboData05, comboData06}


            クライアントForm.cmb第一優先_医療_訪問日記号.Items.Add(comboData(0))
            クライアントForm.cmb第二優先_医療_訪問日記号.Items.Add(comboData(0))
            クライアントForm.cmb第三優先_医療_訪問日記号.Items.Add(comboData(0))
            クライアントForm.cmb第四優先_医療_訪問日記号.Items.Add(comboData(0))
            クライアントForm.cmb第五優先_医療_訪問日記号.Items.Add(comboData(0))
            クライアントForm.cmb第六優先_医療_訪問日記号.Items.Add(comboData(0))
            クライアントForm.cmb第一優先_医療_訪問日記号.Items.AddRange(記号ComboData)
            クライアントForm.cmb第二優先_医療_訪問日記号.Items.AddRange(記号ComboData)
            クライアントForm.cmb第三優先_医療_訪問日記号.Items.AddRange(記号ComboData)
            クライアントForm.cmb第四優先_医療_訪問日記号.Items.AddRange(記号ComboData)
            クライアントForm.cmb第五優先_医療_訪問日記号.Items.AddRange(記号ComboData)
            クライアントForm.cmb第六優先_医療_訪問日記号.Items.AddRange(記号ComboData)

        End If

        ' Posting-period combos 1 to 3 get 99 entries each, with the number as both arguments and
        ' no blank entry. Index 0 is "1" and index 98 is "99", so the value is always the index
        ' plus one, without leading zeros.
        For i1 As Integer = 1 To 99
            クライアントForm.cmb掲載期間1.Items.Add(New cComboData(i1.ToString(), i1.ToString()))
            クライアントForm.cmb掲載期間2.Items.Add(New cComboData(i1.ToString(), i1.ToString()))
            クライアントForm.cmb掲載期間3.Items.Add(New cComboData(i1.ToString(), i1.ToString()))

        Next

        クライアントForm = Nothing

    End Sub

End Class
