' Fills the service-code fields of two shared schedule objects, c月間スケジュールA6_通所型サービス独自 and
' c月間スケジュール65_予防通所介護, from the master rows that Get介護保険マスタ returns for service type "A6" or "65".
' Each sub first scans for the first row whose text contains "加算". It then walks forward through a
' hard-coded sequence of fields, storing the first four characters of each consecutive row in the
' next field. The mapping is purely positional, so the field order here and the row order in the
' master must match exactly, and one missing or extra row shifts every later code. Near the end, a
' second scan skips ahead to the next "加算" row before the last fields are read, and the _H2903
' fields are copied from fields already read rather than taken from the master.
Partial Module Ver4対応_サービスコード

    ''' <summary>
    ''' Fills c月間スケジュールA6_通所型サービス独自 by reading 112 consecutive rows, starting at the first "加算" row,
    ''' then three more after a second scan. It also derives the four _H2903 fields from those
    ''' values. It returns nothing, and its only effect is on those fields.
    ''' </summary>
    Public Sub InitServiceCodeTable_A6()
        Dim arrService As String()

        Dim lngLoop As Integer

        ' The master is queried with a fixed date literal and type "A6". Every later step indexes
        ' into this array, so it must be non-Nothing and hold its rows in the order the
        ' assignments below expect.
        arrService = Get介護保険マスタ(#12/31/2099#, "A6")

        lngLoop = 0

        ' Linear search for the first row containing "加算", where Exit For leaves lngLoop on that
        ' row. If no row matches, or the array is empty, the loop ends with lngLoop equal to
        ' arrService.Length and the first Mid below throws IndexOutOfRangeException.
        For lngLoop = 0 To arrService.Length - 1
            ' InStr returns the 1-based position of "加算", or 0 if it is absent, so a row with that
            ' text anywhere in it counts, not only at its start.
            If InStr(arrService(lngLoop), "加算") > 0 Then
                Exit For
            End If
        Next

        '----- [生活機能向上連携加算１]
        c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算１ = Mid(arrService(lngLoop), 1, 4)

        ' From here, each field takes the row at the current index and the index then advances by
        ' one. Worked example: if the scan stopped at index 8, 生活機能向上連携加算１ comes from row 8 and ２
        ' from row 9. Mid(row, 1, 4) keeps the first four characters, so a row beginning "ABCD..."
        ' yields "ABCD", and a shorter row comes back whole.
        lngLoop = lngLoop + 1

        '----- [生活機能向上連携加算２]
        c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算２ = Mid(arrService(lngLoop), 1, 4)

        ' No read below is preceded by a bounds check, so if the master runs out early the next
        ' assignment throws IndexOutOfRangeException and later fields keep whatever they held
        ' before.
        lngLoop = lngLoop + 1

        '----- [生活機能向上連携加算2１]
        c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算2１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [生活機能向上連携加算2２]
        c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算2２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [生活機能向上連携加算3１]
        c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算3１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [生活機能向上連携加算3２]
        c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算3２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [生活機能向上連携加算4１]
        c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算4１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [生活機能向上連携加算4２]
        c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算4２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [生活機能向上連携加算5１]
        c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算5１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [生活機能向上連携加算5２]
        c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算5２ = Mid(arrService(lngLoop), 1, 4)

        ' The ten 生活機能向上連携加算 rows are done. The next 45 rows are five sets of the same nine kinds
        ' (運動器, 栄養改善, 口腔, 事業所評価, 複数サービス Ⅰ１ to Ⅰ３ and Ⅱ, 生活向上グループ), first unsuffixed and then
        ' suffixed 2 to 5, so a gap in one set misaligns every later set.
        lngLoop = lngLoop + 1

        '----- [運動器機能向上加算]
        c月間スケジュールA6_通所型サービス独自.Code運動器機能向上加算 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [栄養改善加算]
        c月間スケジュールA6_通所型サービス独自.Code栄養改善加算 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [口腔機能向上加算]
        c月間スケジュールA6_通所型サービス独自.Code口腔機能向上加算 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [事業所評価加算]
        c月間スケジュールA6_通所型サービス独自.Code事業所評価加算 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [複数サービス実施加算Ⅰ１]
        c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [複数サービス実施加算Ⅰ２]
        c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [複数サービス実施加算Ⅰ３]
        c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ３ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [複数サービス実施加算Ⅱ]
        c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅱ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [生活向上グループ活動加算]
        c月間スケジュールA6_通所型サービス独自.Code生活向上グループ活動加算 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [運動器機能向上加算2]
        c月間スケジュールA6_通所型サービス独自.Code運動器機能向上加算2 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [栄養改善加算2]
        c月間スケジュールA6_通所型サービス独自.Code栄養改善加算2 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [口腔機能向上加算2]
        c月間スケジュールA6_通所型サービス独自.Code口腔機能向上加算2 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [事業所評価加算2]
        c月間スケジュールA6_通所型サービス独自.Code事業所評価加算2 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [複数サービス実施加算Ⅰ2１]
        c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ2１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [複数サービス実施加算Ⅰ2２]
        c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ2２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [複数サービス実施加算Ⅰ2３]
        c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ2３ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [複数サービス実施加算Ⅱ2]
        c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅱ2 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [生活向上グループ活動加算2]
        c月間スケジュールA6_通所型サービス独自.Code生活向上グループ活動加算2 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [運動器機能向上加算3]
        c月間スケジュールA6_通所型サービス独自.Code運動器機能向上加算3 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [栄養改善加算3]
        c月間スケジュールA6_通所型サービス独自.Code栄養改善加算3 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [口腔機能向上加算3]
        c月間スケジュールA6_通所型サービス独自.Code口腔機能向上加算3 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [事業所評価加算3]
        c月間スケジュールA6_通所型サービス独自.Code事業所評価加算3 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [複数サービス実施加算Ⅰ3１]
        c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ3１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [複数サービス実施加算Ⅰ3２]
        c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ3２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [複数サービス実施加算Ⅰ3３]
        c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ3３ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [複数サービス実施加算Ⅱ3]
        c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅱ3 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [生活向上グループ活動加算3]
        c月間スケジュールA6_通所型サービス独自.Code生活向上グループ活動加算3 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [運動器機能向上加算4]
        c月間スケジュールA6_通所型サービス独自.Code運動器機能向上加算4 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [栄養改善加算4]
        c月間スケジュールA6_通所型サービス独自.Code栄養改善加算4 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [口腔機能向上加算4]
        c月間スケジュールA6_通所型サービス独自.Code口腔機能向上加算4 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [事業所評価加算4]
        c月間スケジュールA6_通所型サービス独自.Code事業所評価加算4 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [複数サービス実施加算Ⅰ4１]
        c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ4１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [複数サービス実施加算Ⅰ4２]
        c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ4２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [複数サービス実施加算Ⅰ4３]
        c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ4３ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [複数サービス実施加算Ⅱ4]
        c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅱ4 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [生活向上グループ活動加算4]
        c月間スケジュールA6_通所型サービス独自.Code生活向上グループ活動加算4 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [運動器機能向上加算5]
        c月間スケジュールA6_通所型サービス独自.Code運動器機能向上加算5 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [栄養改善加算5]
        c月間スケジュールA6_通所型サービス独自.Code栄養改善加算5 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [口腔機能向上加算5]
        c月間スケジュールA6_通所型サービス独自.Code口腔機能向上加算5 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [事業所評価加算5]
        c月間スケジュールA6_通所型サービス独自.Code事業所評価加算5 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [複数サービス実施加算Ⅰ5１]
        c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ5１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [複数サービス実施加算Ⅰ5２]
        c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ5２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [複数サービス実施加算Ⅰ5３]
        c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ5３ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [複数サービス実施加算Ⅱ5]
        c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅱ5 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [生活向上グループ活動加算5]
        c月間スケジュールA6_通所型サービス独自.Code生活向上グループ活動加算5 = Mid(arrService(lngLoop), 1, 4)

        ' Next come eight rows pairing サービス提供体制 Ⅰロ and Ⅱ, then 同一建物減算, then Ⅰイ, each with １ and ２,
        ' followed by 若年性認知症 and the five 処遇改善 rows. Ⅰロ is read before Ⅰイ here, the reverse of the
        ' order in the 65 table.
        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅰロ１]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰロ１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅰロ２]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰロ２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅱ１]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅱ２]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [同一建物減算１]
        c月間スケジュールA6_通所型サービス独自.Code同一建物減算１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [同一建物減算２]
        c月間スケジュールA6_通所型サービス独自.Code同一建物減算２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅰイ１]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰイ１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅰイ２]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰイ２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [若年性認知症利用者受入加算]
        c月間スケジュールA6_通所型サービス独自.Code若年性認知症利用者受入加算 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [処遇改善加算Ⅰ]
        c月間スケジュールA6_通所型サービス独自.Code処遇改善加算Ⅰ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [処遇改善加算Ⅱ]
        c月間スケジュールA6_通所型サービス独自.Code処遇改善加算Ⅱ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [処遇改善加算Ⅲ]
        c月間スケジュールA6_通所型サービス独自.Code処遇改善加算Ⅲ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [処遇改善加算Ⅳ]
        c月間スケジュールA6_通所型サービス独自.Code処遇改善加算Ⅳ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [処遇改善加算Ⅴ]
        c月間スケジュールA6_通所型サービス独自.Code処遇改善加算Ⅴ = Mid(arrService(lngLoop), 1, 4)

        ' lngLoop now points at the row after 処遇改善加算Ⅴ. The copies below consume no rows, so the
        ' next read continues from that position.
        lngLoop = lngLoop + 1

        ' Each _H2903 field is filled from the field one numeral higher, from Ⅰ_H2903 taking Ⅱ
        ' down to Ⅳ_H2903 taking Ⅴ. These lines must therefore run after those source fields are
        ' read, and none of them receives the Ⅰ code.
        c月間スケジュールA6_通所型サービス独自.Code処遇改善加算Ⅰ_H2903 = c月間スケジュールA6_通所型サービス独自.Code処遇改善加算Ⅱ
        c月間スケジュールA6_通所型サービス独自.Code処遇改善加算Ⅱ_H2903 = c月間スケジュールA6_通所型サービス独自.Code処遇改善加算Ⅲ
        c月間スケジュールA6_通所型サービス独自.Code処遇改善加算Ⅲ_H2903 = c月間スケジュールA6_通所型サービス独自.Code処遇改善加算Ⅳ
        c月間スケジュールA6_通所型サービス独自.Code処遇改善加算Ⅳ_H2903 = c月間スケジュールA6_通所型サービス独自.Code処遇改善加算Ⅴ

        '----- [特定処遇改善加算Ⅰ]
        c月間スケジュールA6_通所型サービス独自.Code特定処遇改善加算Ⅰ = Mid(arrService(lngLoop), 1, 4)

        ' The two 特定処遇改善加算 fields come from the two rows directly after 処遇改善加算Ⅴ.
        lngLoop = lngLoop + 1

        '----- [特定処遇改善加算Ⅱ]
        c月間スケジュールA6_通所型サービス独自.Code特定処遇改善加算Ⅱ = Mid(arrService(lngLoop), 1, 4)

        ' The next 36 rows repeat the nine-row サービス提供体制 / 同一建物減算 / 若年性認知症 set for suffixes 2 to 5,
        ' each in the same order as the unsuffixed set above.
        lngLoop = lngLoop + 1


        '----- [サービス提供体制加算Ⅰ2ロ１]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ2ロ１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅰ2ロ２]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ2ロ２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅱ2１]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ2１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅱ2２]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ2２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [同一建物減算2１]
        c月間スケジュールA6_通所型サービス独自.Code同一建物減算2１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [同一建物減算2２]
        c月間スケジュールA6_通所型サービス独自.Code同一建物減算2２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅰ2イ１]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ2イ１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅰ2イ２]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ2イ２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [若年性認知症利用者受入加算2]
        c月間スケジュールA6_通所型サービス独自.Code若年性認知症利用者受入加算2 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅰ3ロ１]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ3ロ１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅰ3ロ２]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ3ロ２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅱ3１]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ3１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅱ3２]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ3２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [同一建物減算3１]
        c月間スケジュールA6_通所型サービス独自.Code同一建物減算3１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [同一建物減算3２]
        c月間スケジュールA6_通所型サービス独自.Code同一建物減算3２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅰ3イ１]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ3イ１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅰ3イ２]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ3イ２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [若年性認知症利用者受入加算3]
        c月間スケジュールA6_通所型サービス独自.Code若年性認知症利用者受入加算3 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅰ4ロ１]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ4ロ１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅰ4ロ２]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ4ロ２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅱ4１]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ4１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅱ4２]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ4２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [同一建物減算4１]
        c月間スケジュールA6_通所型サービス独自.Code同一建物減算4１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [同一建物減算4２]
        c月間スケジュールA6_通所型サービス独自.Code同一建物減算4２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅰ4イ１]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ4イ１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅰ4イ２]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ4イ２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [若年性認知症利用者受入加算4]
        c月間スケジュールA6_通所型サービス独自.Code若年性認知症利用者受入加算4 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅰ5ロ１]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ5ロ１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅰ5ロ２]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ5ロ２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅱ5１]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ5１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅱ5２]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ5２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [同一建物減算5１]
        c月間スケジュールA6_通所型サービス独自.Code同一建物減算5１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [同一建物減算5２]
        c月間スケジュールA6_通所型サービス独自.Code同一建物減算5２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅰ5イ１]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ5イ１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅰ5イ２]
        c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ5イ２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [若年性認知症利用者受入加算5]
        c月間スケジュールA6_通所型サービス独自.Code若年性認知症利用者受入加算5 = Mid(arrService(lngLoop), 1, 4)

        ' The last five fixed rows are the 栄養スクリーニング加算 codes, unsuffixed and then 2 to 5.
        lngLoop = lngLoop + 1

        '----- [栄養スクリーニング加算]
        c月間スケジュールA6_通所型サービス独自.Code栄養スクリーニング加算 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [栄養スクリーニング加算2]
        c月間スケジュールA6_通所型サービス独自.Code栄養スクリーニング加算2 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [栄養スクリーニング加算3]
        c月間スケジュールA6_通所型サービス独自.Code栄養スクリーニング加算3 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [栄養スクリーニング加算4]
        c月間スケジュールA6_通所型サービス独自.Code栄養スクリーニング加算4 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [栄養スクリーニング加算5]
        c月間スケジュールA6_通所型サービス独自.Code栄養スクリーニング加算5 = Mid(arrService(lngLoop), 1, 4)

        ' Worked count: 112 rows have been read since the first scan, so if that scan stopped at
        ' index 5, lngLoop is now 117.
        lngLoop = lngLoop + 1

        ' This scan resumes at the current index instead of restarting at 0, skipping rows that
        ' lack "加算". If the current row already contains it, nothing is skipped. If no such row
        ' remains, lngLoop ends at arrService.Length and the next read throws.
        For lngLoop = lngLoop To arrService.Length - 1
            If InStr(arrService(lngLoop), "加算") > 0 Then
                Exit For
            End If
        Next

        '----- [中山間地域利用者加算]
        c月間スケジュールA6_通所型サービス独自.Code中山間地域利用者加算 = Mid(arrService(lngLoop), 1, 4)

        ' The three 中山間地域 fields take consecutive rows starting at the row the second scan found,
        ' and only the first of those rows has to contain "加算".
        lngLoop = lngLoop + 1

        '----- [中山間地域利用者加算_日割]
        c月間スケジュールA6_通所型サービス独自.Code中山間地域利用者加算_日割 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [中山間地域利用者加算_回数]
        c月間スケジュールA6_通所型サービス独自.Code中山間地域利用者加算_回数 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

    End Sub

    ''' <summary>
    ''' Runs the same procedure for type "65" into c月間スケジュール65_予防通所介護, with a shorter sequence: 24
    ''' fixed rows from the first "加算" row, the _H2903 copies, then one more read after a second
    ''' scan.
    ''' </summary>
    Public Sub InitServiceCodeTable_65()
        Dim arrService As String()

        Dim lngLoop As Integer

        arrService = Get介護保険マスタ(#12/31/2099#, "65")

        lngLoop = 0

        ' As in the A6 table, no match or an empty array leaves lngLoop at arrService.Length, so
        ' the first read below throws IndexOutOfRangeException.
        For lngLoop = 0 To arrService.Length - 1
            If InStr(arrService(lngLoop), "加算") > 0 Then
                Exit For
            End If
        Next

        '----- [中山間地域利用者加算]
        c月間スケジュール65_予防通所介護.Code中山間地域利用者加算 = Mid(arrService(lngLoop), 1, 4)

        ' Here 中山間地域利用者加算 is the first fixed row, whereas the A6 table reads its 中山間地域 codes only
        ' after its second scan. Worked example: if the scan stopped at index 3, 若年性認知症 comes from
        ' row 4 and 処遇改善加算Ⅴ, the 24th row, from row 26.
        lngLoop = lngLoop + 1

        '----- [若年性認知症利用者受入加算]
        c月間スケジュール65_予防通所介護.Code若年性認知症利用者受入加算 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [同一建物減算１]
        c月間スケジュール65_予防通所介護.Code同一建物減算１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [同一建物減算２]
        c月間スケジュール65_予防通所介護.Code同一建物減算２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [生活向上グループ活動加算]
        c月間スケジュール65_予防通所介護.Code生活向上グループ活動加算 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [運動器機能向上加算]
        c月間スケジュール65_予防通所介護.Code運動器機能向上加算 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [栄養改善加算]
        c月間スケジュール65_予防通所介護.Code栄養改善加算 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [口腔機能向上加算]
        c月間スケジュール65_予防通所介護.Code口腔機能向上加算 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [複数サービス実施加算Ⅰ１]
        c月間スケジュール65_予防通所介護.Code複数サービス実施加算Ⅰ１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [複数サービス実施加算Ⅰ２]
        c月間スケジュール65_予防通所介護.Code複数サービス実施加算Ⅰ２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [複数サービス実施加算Ⅰ３]
        c月間スケジュール65_予防通所介護.Code複数サービス実施加算Ⅰ３ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [複数サービス実施加算Ⅱ]
        c月間スケジュール65_予防通所介護.Code複数サービス実施加算Ⅱ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [事業所評価加算]
        c月間スケジュール65_予防通所介護.Code事業所評価加算 = Mid(arrService(lngLoop), 1, 4)

        ' This table reads サービス提供体制加算 Ⅰイ before Ⅰロ, then Ⅱ, with its 同一建物減算 rows placed earlier
        ' rather than between them.
        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅰイ１]
        c月間スケジュール65_予防通所介護.Codeサービス提供体制加算Ⅰイ１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅰイ２]
        c月間スケジュール65_予防通所介護.Codeサービス提供体制加算Ⅰイ２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅰロ１]
        c月間スケジュール65_予防通所介護.Codeサービス提供体制加算Ⅰロ１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅰロ２]
        c月間スケジュール65_予防通所介護.Codeサービス提供体制加算Ⅰロ２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅱ１]
        c月間スケジュール65_予防通所介護.Codeサービス提供体制加算Ⅱ１ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [サービス提供体制加算Ⅱ２]
        c月間スケジュール65_予防通所介護.Codeサービス提供体制加算Ⅱ２ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [処遇改善加算Ⅰ]
        c月間スケジュール65_予防通所介護.Code処遇改善加算Ⅰ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [処遇改善加算Ⅱ]
        c月間スケジュール65_予防通所介護.Code処遇改善加算Ⅱ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [処遇改善加算Ⅲ]
        c月間スケジュール65_予防通所介護.Code処遇改善加算Ⅲ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [処遇改善加算Ⅳ]
        c月間スケジュール65_予防通所介護.Code処遇改善加算Ⅳ = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

        '----- [処遇改善加算Ⅴ]
        c月間スケジュール65_予防通所介護.Code処遇改善加算Ⅴ = Mid(arrService(lngLoop), 1, 4)

        ' lngLoop is now 24 past the first "加算" row, and the copies below do not move it.
        lngLoop = lngLoop + 1

        ' As in the A6 table, each _H2903 field takes the code of the next higher numeral, so
        ' these copies must follow the read of 処遇改善加算Ⅴ.
        c月間スケジュール65_予防通所介護.Code処遇改善加算Ⅰ_H2903 = c月間スケジュール65_予防通所介護.Code処遇改善加算Ⅱ
        c月間スケジュール65_予防通所介護.Code処遇改善加算Ⅱ_H2903 = c月間スケジュール65_予防通所介護.Code処遇改善加算Ⅲ
        c月間スケジュール65_予防通所介護.Code処遇改善加算Ⅲ_H2903 = c月間スケジュール65_予防通所介護.Code処遇改善加算Ⅳ
        c月間スケジュール65_予防通所介護.Code処遇改善加算Ⅳ_H2903 = c月間スケジュール65_予防通所介護.Code処遇改善加算Ⅴ

        ' Resumes the search at the row after 処遇改善加算Ⅴ for the next "加算" row. Running past the end
        ' leaves lngLoop at arrService.Length, and the read below then throws.
        For lngLoop = lngLoop To arrService.Length - 1
            If InStr(arrService(lngLoop), "加算") > 0 Then
                Exit For
            End If
        Next

        '----- [中山間地域利用者加算_日割]
        c月間スケジュール65_予防通所介護.Code中山間地域利用者加算_日割 = Mid(arrService(lngLoop), 1, 4)

        lngLoop = lngLoop + 1

    End Sub


End Module
