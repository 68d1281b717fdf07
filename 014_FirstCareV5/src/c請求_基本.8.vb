' Adds read-only checks to the billing detail class c請求_基本 that classify one detail line from its
' own service type, service code and service name. The main check decides whether the line is
' outside the benefit limit base amount. It scans a table of service-type prefixes and their
' listed codes, then tests fixed codes for particular integer service types, and finally defers to
' the 総合事業 fixed-rate or fixed-amount helper or to Is同一建物減算1or2行. The other checks pick out
' service types 31 and 34 and split them by code prefix or by words in the name, or combine three
' regional surcharge flags. Nothing here writes state, so the checks can be read in any order.
Imports FirstCareV7

Partial Public Class c請求_基本


    ''' <summary>
    ''' 支給限度基準額の対象外となる明細行か？
    ''' </summary>
    Public ReadOnly Property Is明細行の限度基準対象外サービス As Boolean
        Get
            ' Loop indices for the table scan: the row, the type column (0 or 1), and the code
            ' column, which starts at 2.
            Dim intループCount3 As Integer
            Dim intサービスCode3s As Integer
            Dim intコードCount3 As Integer

            ' 各行: サービス種類(2つ)、以降はサービス提供体制強化加算のサービスコード
            Dim List()() As String = {
        New String() {"12", "62", c月間スケジュール12_訪問入浴.Codeサービス提供体制強化加算Ⅰロ, c月間スケジュール12_訪問入浴.Codeサービス提供体制強化加算Ⅰイ},
        New String() {"13", "63", c月間スケジュール13_訪問看護.Codeサービス提供体制強化加算１, c月間スケジュール13_訪問看護.Codeサービス提供体制強化加算２},
        New String() {"14", "64", c月間スケジュール14_訪問リハ.Codeサービス提供体制強化加算},
        New String() {"15", "", c月間スケジュール15_通所介護.Codeサービス提供体制加算Ⅰイ, c月間スケジュール15_通所介護.Codeサービス提供体制加算Ⅰロ, c月間スケジュール15_通所介護.Codeサービス提供体制加算Ⅱ, c月間スケジュール15_通所介護.Codeサービス提供体制加算Ⅲ},
        New String() {"65", "", c月間スケジュール65_予防通所介護.Codeサービス提供体制加算Ⅰイ１, c月間スケジュール65_予防通所介護.Codeサービス提供体制加算Ⅰイ２, c月間スケジュール65_予防通所介護.Codeサービス提供体制加算Ⅰロ１, c月間スケジュール65_予防通所介護.Codeサービス提供体制加算Ⅰロ２, c月間スケジュール65_予防通所介護.Codeサービス提供体制加算Ⅱ１, c月間スケジュール65_予防通所介護.Codeサービス提供体制加算Ⅱ２},
        New String() {"A5", "", c月間スケジュールA5_通所型サービス.Codeサービス提供体制加算Ⅰイ１, c月間スケジュールA5_通所型サービス.Codeサービス提供体制加算Ⅰイ２, c月間スケジュールA5_通所型サービス.Codeサービス提供体制加算Ⅰロ１, c月間スケジュールA5_通所型サービス.Codeサービス提供体制加算Ⅰロ２, c月間スケジュールA5_通所型サービス.Codeサービス提供体制加算Ⅱ１, c月間スケジュールA5_通所型サービス.Codeサービス提供体制加算Ⅱ２},
        New String() {"A6", "", c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰイ１, c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰイ２, c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰロ１, c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰロ２, c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ１, c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ２ _
                , c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ2イ１, c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ2イ２, c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ2ロ１, c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ2ロ２, c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ2１, c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ2２ _
                , c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ3イ１, c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ3イ２, c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ3ロ１, c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ3ロ２, c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ3１, c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ3２ _
                , c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ4イ１, c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ4イ２, c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ4ロ１, c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ4ロ２, c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ4１, c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ4２ _
                , c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ5イ１, c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ5イ２, c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ5ロ１, c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ5ロ２, c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ5１, c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ5２},
        New String() {"16", "", c月間スケジュール16_通所リハ.Codeサービス提供体制加算Ⅰイ, c月間スケジュール16_通所リハ.Codeサービス提供体制加算Ⅰロ, c月間スケジュール16_通所リハ.Codeサービス提供体制加算Ⅱ},
        New String() {"66", "", c月間スケジュール66_予防通所リハ.Codeサービス提供体制加算Ⅰイ１, c月間スケジュール66_予防通所リハ.Codeサービス提供体制加算Ⅰイ２, c月間スケジュール66_予防通所リハ.Codeサービス提供体制加算Ⅰロ１, c月間スケジュール66_予防通所リハ.Codeサービス提供体制加算Ⅰロ２, c月間スケジュール66_予防通所リハ.Codeサービス提供体制加算Ⅱ１, c月間スケジュール66_予防通所リハ.Codeサービス提供体制加算Ⅱ２},
        New String() {"71", "", c月間スケジュール71_夜間訪問介護.Codeサービス提供体制加算Ⅰロ, c月間スケジュール71_夜間訪問介護.Codeサービス提供体制加算Ⅱロ, c月間スケジュール71_夜間訪問介護.Codeサービス提供体制加算Ⅰイ, c月間スケジュール71_夜間訪問介護.Codeサービス提供体制加算Ⅱイ},
        New String() {"72", "74", c月間スケジュール72_認知症通所介護.Codeサービス提供体制加算Ⅰイ, c月間スケジュール72_認知症通所介護.Codeサービス提供体制加算Ⅰロ, c月間スケジュール72_認知症通所介護.Codeサービス提供体制加算Ⅱ},
        New String() {"73", "75", c月間スケジュール73_小規模多機能.Codeサービス提供体制加算Ⅰイ, c月間スケジュール73_小規模多機能.Codeサービス提供体制加算Ⅰロ, c月間スケジュール73_小規模多機能.Codeサービス提供体制加算Ⅱ, c月間スケジュール73_小規模多機能.Codeサービス提供体制加算Ⅲ},
        New String() {"76", "", c月間スケジュール76_定期巡回随時訪問介護看護.Codeサービス提供体制加算Ⅰイ, c月間スケジュール76_定期巡回随時訪問介護看護.Codeサービス提供体制加算Ⅰロ, c月間スケジュール76_定期巡回随時訪問介護看護.Codeサービス提供体制加算Ⅱ, c月間スケジュール76_定期巡回随時訪問介護看護.Codeサービス提供体制加算Ⅲ},
        New String() {"77", "", c月間スケジュール77_複合型サービス.Codeサービス提供体制加算Ⅰイ, c月間スケジュール77_複合型サービス.Codeサービス提供体制加算Ⅰロ, c月間スケジュール77_複合型サービス.Codeサービス提供体制加算Ⅱ, c月間スケジュール77_複合型サービス.Codeサービス提供体制加算Ⅲ},
        New String() {"21", "24", c月間スケジュール21_短期生活.Codeサービス提供体制加算Ⅰイ, c月間スケジュール21_短期生活.Codeサービス提供体制加算Ⅰロ, c月間スケジュール21_短期生活.Codeサービス提供体制加算Ⅱ, c月間スケジュール21_短期生活.Codeサービス提供体制加算Ⅲ},
        New String() {"22", "25", cNew月間スケジュール22_短期老健.Codeサービス提供体制加算Ⅰイ, cNew月間スケジュール22_短期老健.Codeサービス提供体制加算Ⅰロ, cNew月間スケジュール22_短期老健.Codeサービス提供体制加算Ⅱ, cNew月間スケジュール22_短期老健.Codeサービス提供体制加算Ⅲ},
        New String() {"23", "", c月間スケジュール23_短期医療.Code病院療養_サービス提供体制加算Ⅰイ, c月間スケジュール23_短期医療.Code病院療養_サービス提供体制加算Ⅰロ, c月間スケジュール23_短期医療.Code病院療養_サービス提供体制加算Ⅱ, c月間スケジュール23_短期医療.Code病院療養_サービス提供体制加算Ⅲ _
                , c月間スケジュール23_短期医療.Code診療所_サービス提供体制加算Ⅰイ, c月間スケジュール23_短期医療.Code診療所_サービス提供体制加算Ⅰロ, c月間スケジュール23_短期医療.Code診療所_サービス提供体制加算Ⅱ, c月間スケジュール23_短期医療.Code診療所_サービス提供体制加算Ⅲ _
                , c月間スケジュール23_短期医療.Code認知症_サービス提供体制加算Ⅰイ, c月間スケジュール23_短期医療.Code認知症_サービス提供体制加算Ⅰロ, c月間スケジュール23_短期医療.Code認知症_サービス提供体制加算Ⅱ, c月間スケジュール23_短期医療.Code認知症_サービス提供体制加算Ⅲ},
        New String() {"26", "", c月間スケジュール23_短期医療.Code予防_病院療養_サービス提供体制加算Ⅰイ, c月間スケジュール23_短期医療.Code病院療養_サービス提供体制加算Ⅰロ, c月間スケジュール23_短期医療.Code病院療養_サービス提供体制加算Ⅱ, c月間スケジュール23_短期医療.Code病院療養_サービス提供体制加算Ⅲ _
                , c月間スケジュール23_短期医療.Code診療所_サービス提供体制加算Ⅰイ, c月間スケジュール23_短期医療.Code診療所_サービス提供体制加算Ⅰロ, c月間スケジュール23_短期医療.Code診療所_サービス提供体制加算Ⅱ, c月間スケジュール23_短期医療.Code診療所_サービス提供体制加算Ⅲ _
                , c月間スケジュール23_短期医療.Code認知症_サービス提供体制加算Ⅰイ, c月間スケジュール23_短期医療.Code認知症_サービス提供体制加算Ⅰロ, c月間スケジュール23_短期医療.Code認知症_サービス提供体制加算Ⅱ, c月間スケジュール23_短期医療.Code認知症_サービス提供体制加算Ⅲ},
        New String() {"2A", "2B", c月間スケジュール2A_短期介護院.Codeサービス提供体制加算Ⅰイ, c月間スケジュール2A_短期介護院.Codeサービス提供体制加算Ⅰロ, c月間スケジュール2A_短期介護院.Codeサービス提供体制加算Ⅱ, c月間スケジュール2A_短期介護院.Codeサービス提供体制加算Ⅲ},
        New String() {"27", "28", c月間スケジュール27_特定施設短期.Codeサービス提供体制加算Ⅰイ, c月間スケジュール27_特定施設短期.Codeサービス提供体制加算Ⅰロ, c月間スケジュール27_特定施設短期.Codeサービス提供体制加算Ⅱ, c月間スケジュール27_特定施設短期.Codeサービス提供体制加算Ⅲ},
        New String() {"38", "39", c月間スケジュール38_GH短期.Codeサービス提供体制加算Ⅰイ, c月間スケジュール38_GH短期.Codeサービス提供体制加算Ⅰロ, c月間スケジュール38_GH短期.Codeサービス提供体制加算Ⅱ, c月間スケジュール38_GH短期.Codeサービス提供体制加算Ⅲ},
        New String() {"68", "69", c月間スケジュール68_小規模多機能_短期利用.Codeサービス提供体制加算Ⅰイ, c月間スケジュール68_小規模多機能_短期利用.Codeサービス提供体制加算Ⅰロ, c月間スケジュール68_小規模多機能_短期利用.Codeサービス提供体制加算Ⅱ, c月間スケジュール68_小規模多機能_短期利用.Codeサービス提供体制加算Ⅲ},
        New String() {"79", "", c月間スケジュール79_看護小規模多機能_短期利用.Codeサービス提供体制加算Ⅰイ, c月間スケジュール79_看護小規模多機能_短期利用.Codeサービス提供体制加算Ⅰロ, c月間スケジュール79_看護小規模多機能_短期利用.Codeサービス提供体制加算Ⅱ, c月間スケジュール79_看護小規模多機能_短期利用.Codeサービス提供体制加算Ⅲ},
        New String() {"78", "", c月間スケジュール78_地域密着型通所介護.Codeサービス提供体制加算Ⅰイ, c月間スケジュール78_地域密着型通所介護.Codeサービス提供体制加算Ⅰロ, c月間スケジュール78_地域密着型通所介護.Codeサービス提供体制加算Ⅱ, c月間スケジュール78_地域密着型通所介護.Codeサービス提供体制加算Ⅲ},
        New String() {"98", "", ""}
            }

            ' Columns 0 and 1 of each row hold service-type prefixes that share the row's codes,
            ' and the remaining columns hold codes. For example, a line whose サービス種類 starts with
            ' "63" matches column 1 of the訪問看護 row, so it returns True only if サービスコード equals one
            ' of that row's two code constants. The scan stops at the first match.
            For intループCount3 = 0 To List.Length - 1
                For intサービスCode3s = 0 To 1
                    ' An empty second type column means the row has a single type. Without this
                    ' guard an empty サービス種類 would give Mid of "" equal to "", and it would match
                    ' every such row.
                    If "" <> List(intループCount3)(intサービスCode3s) Then
                        ' Only the first two characters are compared, so a longer サービス種類 value
                        ' still matches its two-character prefix. Mid returns the shorter string
                        ' when fewer than two characters exist.
                        If Mid(サービス種類, 1, 2) = Mid(List(intループCount3)(intサービスCode3s), 1, 2) Then
                            ' The "98" row has one code entry, an empty string, so for type 98
                            ' only an empty サービスコード matches here.
                            For intコードCount3 = 2 To List(intループCount3).Length - 1
                                If サービスコード = List(intループCount3)(intコードCount3) Then
                                    Return True
                                End If
                            Next
                        End If
                    End If
                Next

            Next intループCount3

            ' From here on, the checks use the integer intサービス種類 rather than the string prefix.
            ' Type 75 is compared against the type-73 constant, so both types share one code.
            If intサービス種類 = 76 AndAlso c月間スケジュール76_定期巡回随時訪問介護看護.Code総合マネジメント体制強化加算 = サービスコード Then
                Return True
            ElseIf intサービス種類 = 77 AndAlso c月間スケジュール77_複合型サービス.Code総合マネジメント体制強化加算 = サービスコード Then
                Return True
            ElseIf intサービス種類 = 73 AndAlso c月間スケジュール73_小規模多機能.Code総合マネジメント体制強化加算 = サービスコード Then
                Return True
            ElseIf intサービス種類 = 75 AndAlso c月間スケジュール73_小規模多機能.Code総合マネジメント体制強化加算 = サービスコード Then
                Return True
            End If

            ' For type 73 only, one more code counts as outside the limit.
            If intサービス種類 = 73 Then
                If c月間スケジュール73_小規模多機能.Code訪問体制強化加算 = サービスコード Then
                    Return True
                End If
            End If

            ' For type 77 only, three further codes return True: the two 看護体制強化加算 codes and its
            ' 訪問体制強化加算 code.
            If intサービス種類 = 77 Then
                If c月間スケジュール77_複合型サービス.Code看護体制強化加算Ⅰ = サービスコード Then
                    Return True
                ElseIf c月間スケジュール77_複合型サービス.Code看護体制強化加算Ⅱ = サービスコード Then
                    Return True
                ElseIf c月間スケジュール77_複合型サービス.Code訪問体制強化加算 = サービスコード Then
                    Return True
                End If
            End If


            ' Types 13 and 63 are checked against the type-13 constants, and types 76 and 77 are
            ' checked against the type-77 constants. Because the branches are joined by ElseIf, a
            ' line is tested against only one of these groups.
            If intサービス種類 = 13 OrElse intサービス種類 = 63 Then
                If c月間スケジュール13_訪問看護.Code緊急時訪問看護加算１ = サービスコード Then
                    Return True
                ElseIf c月間スケジュール13_訪問看護.Code緊急時訪問看護加算２ = サービスコード Then
                    Return True
                ElseIf c月間スケジュール13_訪問看護.Code特別管理加算Ⅰ = サービスコード Then
                    Return True
                ElseIf c月間スケジュール13_訪問看護.Code特別管理加算Ⅱ = サービスコード Then
                    Return True
                ElseIf c月間スケジュール13_訪問看護.Codeターミナルケア加算 = サービスコード Then
                    Return True
                End If

            ElseIf intサービス種類 = 77 OrElse intサービス種類 = 76 Then
                If c月間スケジュール77_複合型サービス.Code緊急時訪問看護加算 = サービスコード Then
                    Return True
                ElseIf c月間スケジュール77_複合型サービス.Code特別管理加算Ⅰ = サービスコード Then
                    Return True
                ElseIf c月間スケジュール77_複合型サービス.Code特別管理加算Ⅱ = サービスコード Then
                    Return True
                ElseIf c月間スケジュール77_複合型サービス.Codeターミナルケア加算 = サービスコード Then
                    Return True
                End If

            End If

            ' Four same-building reduction codes, including the per-day variants, count as outside
            ' the limit, but only for type 76.
            If intサービス種類 = 76 AndAlso c月間スケジュール76_定期巡回随時訪問介護看護.Code同一建物減算１ = サービスコード Then
                Return True
            ElseIf intサービス種類 = 76 AndAlso c月間スケジュール76_定期巡回随時訪問介護看護.Code同一建物減算２ = サービスコード Then
                Return True
            ElseIf intサービス種類 = 76 AndAlso c月間スケジュール76_定期巡回随時訪問介護看護.Code同一建物減算１日割 = サービスコード Then
                Return True
            ElseIf intサービス種類 = 76 AndAlso c月間スケジュール76_定期巡回随時訪問介護看護.Code同一建物減算２日割 = サービスコード Then
                Return True
            End If


            ' This is reached only if no earlier check returned True. For 総合事業 fixed-rate or
            ' fixed-amount lines the helper alone gives the answer, so Is同一建物減算1or2行 is never
            ' consulted for them.
            If is総合事業_独自定率 OrElse is総合事業_独自定額 Then
                Return is総合事業独自定率定額_支給限度額対象外()
            Else
                If Is同一建物減算1or2行 Then
                    Return True
                End If

            End If

            ' Any line that matched none of the checks counts toward the limit.
            Return False

        End Get

    End Property


#Region "1_請求_計算書作成"
    ''' <summary>
    ''' True for the integer service types 31 and 34. Every Is居宅療養_ check below first requires this.
    ''' </summary>
    Public ReadOnly Property Is居宅療養管理指導行 As Boolean
        Get
            Return 31 = intサービス種類 OrElse 34 = intサービス種類
        End Get
    End Property
    Public ReadOnly Property Is居宅療養_医師 As Boolean
        Get
            ' The doctor case is decided by a "111" prefix on the service code, while the other
            ' professions are decided by substrings of the service name.
            Return Is居宅療養管理指導行 AndAlso "111" = Mid(サービスコード, 1, 3)
        End Get
    End Property
    Public ReadOnly Property Is居宅療養_歯科医師 As Boolean
        Get
            ' InStr returns 0 when the text is absent, so 0 < InStr means the word appears
            ' anywhere in the name.
            Return Is居宅療養管理指導行 AndAlso 0 < InStr(サービス名称, "歯科医師")
        End Get
    End Property
    Public ReadOnly Property Is居宅療養_医療機関の薬剤師 As Boolean
        Get
            ' This requires both "薬" and "Ⅰ". "Ⅰ" and "Ⅱ" are distinct single characters, so a
            ' name with "薬" and only "Ⅱ" is false here and true for the 薬局 check below.
            Return Is居宅療養管理指導行 AndAlso 0 < InStr(サービス名称, "薬") AndAlso 0 < InStr(サービス名称, "Ⅰ")
        End Get
    End Property
    Public ReadOnly Property Is居宅療養_薬局の薬剤師 As Boolean
        Get
            ' This is the counterpart of the check above and tests for "Ⅱ" instead of "Ⅰ". A name
            ' containing "薬" together with both numerals would satisfy both checks.
            Return Is居宅療養管理指導行 AndAlso 0 < InStr(サービス名称, "薬") AndAlso 0 < InStr(サービス名称, "Ⅱ")
        End Get
    End Property
    Public ReadOnly Property Is居宅療養_管理栄養士 As Boolean
        Get
            ' This is a name-substring test, so it depends on the exact wording of サービス名称.
            Return Is居宅療養管理指導行 AndAlso 0 < InStr(サービス名称, "管理栄養士")
        End Get
    End Property
    Public ReadOnly Property Is居宅療養_歯科衛生士 As Boolean
        Get
            ' "歯科衛生士" and "歯科医師" are different substrings, so this check and the dentist check
            ' select separate names.
            Return Is居宅療養管理指導行 AndAlso 0 < InStr(サービス名称, "歯科衛生士")
        End Get
    End Property
    Public ReadOnly Property Is居宅療養_看護職員 As Boolean
        Get
            ' Like the other name-based checks, this is false whenever the line is not type 31 or
            ' 34.
            Return Is居宅療養管理指導行 AndAlso 0 < InStr(サービス名称, "看護職員")
        End Get
    End Property

#End Region

#Region "2_介護保険_計算書作成"
    ''' <summary>
    ''' True when the line is a special-area surcharge, an office-based hilly-area surcharge or a
    ''' user-based hilly-area surcharge. It evaluates in that order and stops at the first true
    ''' flag.
    ''' </summary>
    Public ReadOnly Property Is特地加算行や中山間地域行 As Boolean
        Get
            Return Is特地加算行 OrElse Is中山間地域_事業所加算行 OrElse Is中山間地域_利用者加算行
        End Get
    End Property
#End Region

End Class
