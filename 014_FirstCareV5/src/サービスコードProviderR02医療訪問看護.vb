''' <summary>
''' Builds the table of service codes and their unit prices. Each entry is one comma-separated
''' string: a four-character code, a unit price written as five zero-padded digits, and a display
''' name. The method fills a fixed 177-slot array in one pass and returns it, so every call produces
''' a new, fully populated array. Entries are grouped by kind rather than sorted by code, so callers
''' that need code order must sort or search the array themselves. Only the last entry takes its
''' code from another type at run time.
''' </summary>
Public Class サービスコードProviderR02医療訪問看護
    ''' <summary>
    ''' Returns the array filled below, with every index from 0 to 176 assigned. Adding an entry
    ''' means raising the bound as well. Writing past 176 throws IndexOutOfRangeException, and a
    ''' raised bound with no assignment leaves a slot of Nothing that a caller splitting on commas
    ''' would fail on.
    ''' </summary>
    Public Function createServiceCodeList() As String()

        ' VB array bounds are inclusive, so (176) gives 177 elements.
        Dim ServiceLine(176) As String

        'Code UnitPrice Name
        ServiceLine(0) = "A111,05550,基本療養費Ⅰ正看(３日まで)"
        ' Splitting an entry on "," gives three fields. For this line they are "A112", "06550" and
        ' the name. No name in the table contains a comma, so the split always yields exactly
        ' three parts. Keep that true when editing names.
        ServiceLine(1) = "A112,06550,基本療養費Ⅰ正看(４日以上)"
        ServiceLine(2) = "A113,05550,基本療養費ⅠＰＴ等(３日まで)"
        ServiceLine(3) = "A114,05550,基本療養費ⅠＰＴ等(４日以上)"
        ServiceLine(4) = "A121,05050,基本療養費Ⅰ准看(３日まで)"
        ServiceLine(5) = "A122,06050,基本療養費Ⅰ准看(４日以上)"
        ServiceLine(6) = "A210,01600,基本療養費Ⅱ"
        ServiceLine(7) = "A231,05550,基本療養費Ⅱ正看(３日まで)"
        ServiceLine(8) = "A232,06550,基本療養費Ⅱ正看(４日以上)"
        ServiceLine(9) = "A235,05550,基本療養費ⅡＰＴ等(３日まで)"
        ServiceLine(10) = "A236,05550,基本療養費ⅡＰＴ等(４日以上)"
        ServiceLine(11) = "A233,05050,基本療養費Ⅱ准看(３日まで)"
        ServiceLine(12) = "A234,06050,基本療養費Ⅱ准看(４日以上)"
        ServiceLine(13) = "A241,12850,基本療養費Ⅰがん看"
        ServiceLine(14) = "A242,12850,基本療養費Ⅰ褥瘡看"
        ServiceLine(15) = "A251,12850,基本療養費Ⅱがん看"
        ServiceLine(16) = "A252,12850,基本療養費Ⅱ褥瘡看"
        ServiceLine(17) = "A261,08500,基本療養費Ⅲ正看"
        ServiceLine(18) = "A262,08500,基本療養費ⅢＰＴ等"
        ServiceLine(19) = "A611,04250,精神療養費Ⅰ正看(３日まで)30分未満"
        ServiceLine(20) = "A612,05550,精神療養費Ⅰ正看(３日まで)30分以上"
        ServiceLine(21) = "A613,05100,精神療養費Ⅰ正看(４日以上)30分未満"
        ServiceLine(22) = "A614,06550,精神療養費Ⅰ正看(４日以上)30分以上"
        ServiceLine(23) = "A615,04250,精神療養費ⅠＯＴ(３日まで)30分未満"
        ServiceLine(24) = "A616,05550,精神療養費ⅠＯＴ(３日まで)30分以上"
        ServiceLine(25) = "A617,05100,精神療養費ⅠＯＴ(４日以上)30分未満"
        ServiceLine(26) = "A618,06550,精神療養費ⅠＯＴ(４日以上)30分以上"
        ServiceLine(27) = "A621,03870,精神療養費Ⅰ准看(３日まで)30分未満"
        ServiceLine(28) = "A622,05050,精神療養費Ⅰ准看(３日まで)30分以上"
        ServiceLine(29) = "A623,04720,精神療養費Ⅰ准看(４日以上)30分未満"
        ServiceLine(30) = "A624,06050,精神療養費Ⅰ准看(４日以上)30分以上"
        ServiceLine(31) = "A641,04250,精神療養費Ⅲ正看(３日まで)30分未満"
        ServiceLine(32) = "A642,05550,精神療養費Ⅲ正看(３日まで)30分以上"
        ServiceLine(33) = "A643,05100,精神療養費Ⅲ正看(４日以上)30分未満"
        ServiceLine(34) = "A644,06550,精神療養費Ⅲ正看(４日以上)30分以上"
        ServiceLine(35) = "A645,04250,精神療養費ⅢＯＴ(３日まで)30分未満"
        ServiceLine(36) = "A646,05550,精神療養費ⅢＯＴ(３日まで)30分以上"
        ServiceLine(37) = "A647,05100,精神療養費ⅢＯＴ(４日以上)30分未満"
        ServiceLine(38) = "A648,06550,精神療養費ⅢＯＴ(４日以上)30分以上"
        ServiceLine(39) = "A651,03870,精神療養費Ⅲ准看(３日まで)30分未満"
        ServiceLine(40) = "A652,05050,精神療養費Ⅲ准看(３日まで)30分以上"
        ServiceLine(41) = "A653,04720,精神療養費Ⅲ准看(４日以上)30分未満"
        ServiceLine(42) = "A654,06050,精神療養費Ⅲ准看(４日以上)30分以上"
        ServiceLine(43) = "A661,08500,精神基本療養費Ⅳ正看"
        ServiceLine(44) = "A662,08500,精神基本療養費ⅣＯＴ"
        ServiceLine(45) = "A151,04500,難病等複数回訪問加算(２回)"
        ServiceLine(46) = "A152,08000,難病等複数回訪問加算(３回以上)"
        ServiceLine(47) = "A221,00400,延長時間加算(１時間)"
        ServiceLine(48) = "A222,00800,延長時間加算(２時間)"
        ServiceLine(49) = "A223,01200,延長時間加算(３時間)"
        ServiceLine(50) = "A224,01600,延長時間加算(４時間)"
        ServiceLine(51) = "A225,02000,延長時間加算(５時間)"
        ServiceLine(52) = "A161,02650,緊急訪問看護加算"
        ServiceLine(53) = "A171,05200,長時間訪問看護加算"
        ServiceLine(54) = "A181,01500,乳幼児加算"
        ServiceLine(55) = "A201,04500,複数名訪問看護加算正看護師等"
        ServiceLine(56) = "A202,03800,複数名訪問看護加算准看護師"
        ServiceLine(57) = "A203,03000,複数名訪問看護加算看護補助者"
        ServiceLine(58) = "A204,03000,複数名訪問看護加算精神保健福祉士"
        ServiceLine(59) = "A205,04500,複数名訪問看護加算ＰＴ等"
        ServiceLine(60) = "A206,04500,複数名訪問看護加算ＯＴ"
        ServiceLine(61) = "A271,02100,夜間早朝加算"
        ServiceLine(62) = "A272,04200,深夜加算"
        ServiceLine(63) = "A800,00015,特別地域訪問看護加算"
        ServiceLine(64) = "B311,07440,訪問看護管理療養費(初回)"
        ServiceLine(65) = "B314,03000,訪問看護管理療養費(２回以上)"
        ServiceLine(66) = "B321,06400,２４時間対応体制加算"
        ServiceLine(67) = "B333,02500,特別管理加算"
        ServiceLine(68) = "B334,05000,特別管理加算 高"
        ServiceLine(69) = "B341,08000,退院時共同指導加算(１回)"
        ServiceLine(70) = "B342,16000,退院時共同指導加算(２回)"
        ServiceLine(71) = "B343,02000,特別管理指導加算(１回)"
        ServiceLine(72) = "B344,04000,特別管理指導加算(２回)"
        ServiceLine(73) = "B351,06000,退院支援指導加算"
        ServiceLine(74) = "B361,03000,在宅患者連携指導加算"
        ServiceLine(75) = "B371,02000,在宅患者緊急時カンファレンス加算"
        ServiceLine(76) = "B401,01500,訪問看護情報提供療養費１"
        ServiceLine(77) = "B501,25000,訪問看護ターミナルケア療養費１"

        ' Each interpolation here only inserts the literal "３人以上", so the stored name is the plain
        ' concatenation "基本療養費Ⅱ正看(３日まで)３人以上". The $ strings produce the same text as ordinary
        ' string literals.
        ServiceLine(78) = $"A311,02780,基本療養費Ⅱ正看(３日まで){"３人以上"}"
        ServiceLine(79) = $"A312,03280,基本療養費Ⅱ正看(４日以上){"３人以上"}"
        ServiceLine(80) = $"A313,02780,基本療養費ⅡＰＴ等(３日まで){"３人以上"}"
        ServiceLine(81) = $"A314,02780,基本療養費ⅡＰＴ等(４日以上){"３人以上"}"
        ServiceLine(82) = $"A315,02530,基本療養費Ⅱ准看(３日まで){"３人以上"}"
        ServiceLine(83) = $"A316,03030,基本療養費Ⅱ准看(４日以上){"３人以上"}"
        ServiceLine(84) = $"A321,02130,精神療養費Ⅲ正看(３日まで)30分未満{"３人以上"}"
        ServiceLine(85) = $"A322,02780,精神療養費Ⅲ正看(３日まで)30分以上{"３人以上"}"
        ServiceLine(86) = $"A323,02550,精神療養費Ⅲ正看(４日以上)30分未満{"３人以上"}"
        ServiceLine(87) = $"A324,03280,精神療養費Ⅲ正看(４日以上)30分以上{"３人以上"}"
        ServiceLine(88) = $"A331,02130,精神療養費ⅢＯＴ(３日まで)30分未満{"３人以上"}"
        ServiceLine(89) = $"A332,02780,精神療養費ⅢＯＴ(３日まで)30分以上{"３人以上"}"
        ServiceLine(90) = $"A333,02550,精神療養費ⅢＯＴ(４日以上)30分未満{"３人以上"}"
        ServiceLine(91) = $"A334,03280,精神療養費ⅢＯＴ(４日以上)30分以上{"３人以上"}"
        ServiceLine(92) = $"A341,01940,精神療養費Ⅲ准看(３日まで)30分未満{"３人以上"}"
        ServiceLine(93) = $"A342,02530,精神療養費Ⅲ准看(３日まで)30分以上{"３人以上"}"
        ServiceLine(94) = $"A343,02360,精神療養費Ⅲ准看(４日以上)30分未満{"３人以上"}"
        ServiceLine(95) = $"A344,03030,精神療養費Ⅲ准看(４日以上)30分以上{"３人以上"}"
        ' These names use full-width parentheses （）, while entries such as A151 use half-width ().
        ' Names that read alike are therefore different strings and will not match in a text
        ' comparison.
        ServiceLine(96) = $"A671,04500,精神科複数回訪問加算（２回）"
        ServiceLine(97) = $"A672,08000,精神科複数回訪問加算（３回）"
        ServiceLine(98) = $"B312,12530,機能強化型訪問看護管理療養費１"
        ServiceLine(99) = $"B313,09500,機能強化型訪問看護管理療養費２"
        ServiceLine(100) = $"B601,08400,精神科重症患者支援管理連携加算イ"
        ServiceLine(101) = $"A162,02650,精神科緊急訪問看護加算"
        ServiceLine(102) = $"A404,03000,複数名訪問看護加算看護補助者（１回）"
        ServiceLine(103) = $"A405,06000,複数名訪問看護加算看護補助者（２回）"
        ServiceLine(104) = $"A406,10000,複数名訪問看護加算看護補助者（３回）"
        ServiceLine(105) = $"A400,09000,複数名訪問看護加算正看護師等（２回）"
        ServiceLine(106) = $"A401,14500,複数名訪問看護加算正看護師等（３回）"
        ServiceLine(107) = $"A402,07600,複数名訪問看護加算准看護師（２回）"
        ServiceLine(108) = $"A403,12400,複数名訪問看護加算准看護師（３回）"
        ServiceLine(109) = $"A407,09000,複数名訪問看護加算ＯＴ（２回）"
        ServiceLine(110) = $"A408,14500,複数名訪問看護加算ＯＴ（３回）"
        ServiceLine(111) = $"B315,08470,機能強化型訪問看護管理療養費３"
        ServiceLine(112) = $"B402,01500,訪問看護情報提供療養費２"
        ServiceLine(113) = $"B403,01500,訪問看護情報提供療養費３"
        ServiceLine(114) = $"B502,10000,訪問看護ターミナルケア療養費２"
        ServiceLine(115) = $"B602,05800,精神科重症患者支援管理連携加算ロ"
        ServiceLine(116) = $"B352,02500,看護・介護職員連携加算"

        ' From here, each triple of codes ends in "１人", "２人" and "３人". Throughout the table, the
        ' first two entries of a triple share one price and the "３人" entry is lower. For example,
        ' A153 and A154 are 04500 while A155 is 04000.
        ServiceLine(117) = $"A153,04500,難病等複数回訪問加算（２回）{"１人"}"
        ServiceLine(118) = $"A154,04500,難病等複数回訪問加算（２回）{"２人"}"
        ServiceLine(119) = $"A155,04000,難病等複数回訪問加算（２回）{"３人"}"
        ServiceLine(120) = $"A156,08000,難病等複数回訪問加算（３回）{"１人"}"
        ServiceLine(121) = $"A157,08000,難病等複数回訪問加算（３回）{"２人"}"
        ServiceLine(122) = $"A158,07200,難病等複数回訪問加算（３回）{"３人"}"

        ' The single-visit, "（２回）" and "（３回）" variants come in consecutive triples. A411 to A413,
        ' A414 to A416 and A417 to A419 are priced 4500/4500/4000, 9000/9000/8100 and
        ' 14500/14500/13000.
        ServiceLine(123) = $"A411,04500,複数名訪問看護加算正看等{"１人"}"
        ServiceLine(124) = $"A412,04500,複数名訪問看護加算正看等{"２人"}"
        ServiceLine(125) = $"A413,04000,複数名訪問看護加算正看等{"３人"}"
        ServiceLine(126) = $"A414,09000,複数名訪問看護加算正看等（２回）{"１人"}"
        ServiceLine(127) = $"A415,09000,複数名訪問看護加算正看等（２回）{"２人"}"
        ServiceLine(128) = $"A416,08100,複数名訪問看護加算正看等（２回）{"３人"}"
        ServiceLine(129) = $"A417,14500,複数名訪問看護加算正看等（３回）{"１人"}"
        ServiceLine(130) = $"A418,14500,複数名訪問看護加算正看等（３回）{"２人"}"
        ServiceLine(131) = $"A419,13000,複数名訪問看護加算正看等（３回）{"３人"}"

        ' The 准看 series follows the same nine-code layout. A421 to A429 are priced 3800, 7600 and
        ' 12400 for one and two persons, dropping to 3400, 6800 and 11200 for three.
        ServiceLine(132) = $"A421,03800,複数名訪問看護加算准看{"１人"}"
        ServiceLine(133) = $"A422,03800,複数名訪問看護加算准看{"２人"}"
        ServiceLine(134) = $"A423,03400,複数名訪問看護加算准看{"３人"}"
        ServiceLine(135) = $"A424,07600,複数名訪問看護加算准看（２回）{"１人"}"
        ServiceLine(136) = $"A425,07600,複数名訪問看護加算准看（２回）{"２人"}"
        ServiceLine(137) = $"A426,06800,複数名訪問看護加算准看（２回）{"３人"}"
        ServiceLine(138) = $"A427,12400,複数名訪問看護加算准看（３回）{"１人"}"
        ServiceLine(139) = $"A428,12400,複数名訪問看護加算准看（３回）{"２人"}"
        ServiceLine(140) = $"A429,11200,複数名訪問看護加算准看（３回）{"３人"}"

        ' Unlike the other additional-charge series, this one has four triples. "（１回）" (A441 to
        ' A443) repeats the prices of the unsuffixed A431 to A433, namely 3000/3000/2700.
        ServiceLine(141) = $"A431,03000,複数名訪問看護加算補助者{"１人"}"
        ServiceLine(142) = $"A432,03000,複数名訪問看護加算補助者{"２人"}"
        ServiceLine(143) = $"A433,02700,複数名訪問看護加算補助者{"３人"}"
        ServiceLine(144) = $"A441,03000,複数名訪問看護加算補助者（１回）{"１人"}"
        ServiceLine(145) = $"A442,03000,複数名訪問看護加算補助者（１回）{"２人"}"
        ServiceLine(146) = $"A443,02700,複数名訪問看護加算補助者（１回）{"３人"}"
        ServiceLine(147) = $"A444,06000,複数名訪問看護加算補助者（２回）{"１人"}"
        ServiceLine(148) = $"A445,06000,複数名訪問看護加算補助者（２回）{"２人"}"
        ServiceLine(149) = $"A446,05400,複数名訪問看護加算補助者（２回）{"３人"}"
        ServiceLine(150) = $"A447,10000,複数名訪問看護加算補助者（３回）{"１人"}"
        ServiceLine(151) = $"A448,10000,複数名訪問看護加算補助者（３回）{"２人"}"
        ServiceLine(152) = $"A449,09000,複数名訪問看護加算補助者（３回）{"３人"}"

        ' Two short series share this block. A451 to A453 and A454 to A456 each hold only the
        ' unsuffixed triple, with no "（２回）" or "（３回）" variants.
        ServiceLine(153) = $"A451,03000,複数名訪問看護加算保健福祉士{"１人"}"
        ServiceLine(154) = $"A452,03000,複数名訪問看護加算保健福祉士{"２人"}"
        ServiceLine(155) = $"A453,02700,複数名訪問看護加算保健福祉士{"３人"}"
        ServiceLine(156) = $"A454,04500,複数名訪問看護加算ＰＴ等{"１人"}"
        ServiceLine(157) = $"A455,04500,複数名訪問看護加算ＰＴ等{"２人"}"
        ServiceLine(158) = $"A456,04000,複数名訪問看護加算ＰＴ等{"３人"}"

        ' The OT series mirrors the 正看等 series at A411 to A419 price for price, under the codes
        ' A461 to A469.
        ServiceLine(159) = $"A461,04500,複数名訪問看護加算ＯＴ{"１人"}"
        ServiceLine(160) = $"A462,04500,複数名訪問看護加算ＯＴ{"２人"}"
        ServiceLine(161) = $"A463,04000,複数名訪問看護加算ＯＴ{"３人"}"
        ServiceLine(162) = $"A464,09000,複数名訪問看護加算ＯＴ（２回）{"１人"}"
        ServiceLine(163) = $"A465,09000,複数名訪問看護加算ＯＴ（２回）{"２人"}"
        ServiceLine(164) = $"A466,08100,複数名訪問看護加算ＯＴ（２回）{"３人"}"
        ServiceLine(165) = $"A467,14500,複数名訪問看護加算ＯＴ（３回）{"１人"}"
        ServiceLine(166) = $"A468,14500,複数名訪問看護加算ＯＴ（３回）{"２人"}"
        ServiceLine(167) = $"A469,13000,複数名訪問看護加算ＯＴ（３回）{"３人"}"

        ' These six codes add per-person variants next to the older A671 and A672 entries, which
        ' stay in the table unchanged.
        ServiceLine(168) = $"A673,04500,精神科複数回訪問加算（２回）{"１人"}"
        ServiceLine(169) = $"A674,04500,精神科複数回訪問加算（２回）{"２人"}"
        ServiceLine(170) = $"A675,04000,精神科複数回訪問加算（２回）{"３人"}"
        ServiceLine(171) = $"A676,08000,精神科複数回訪問加算（３回）{"１人"}"
        ServiceLine(172) = $"A677,08000,精神科複数回訪問加算（３回）{"２人"}"
        ServiceLine(173) = $"A678,07200,精神科複数回訪問加算（３回）{"３人"}"

        ' These two share the 12850 price with the がん看 and 褥瘡看 entries A241, A242, A251 and A252.
        ServiceLine(174) = $"A243,12850,基本療養費Ⅰ人工肛門・人工膀胱看"
        ServiceLine(175) = $"A253,12850,基本療養費Ⅱ人工肛門・人工膀胱看"

        ' The code field is read from c月間スケジュール13_訪問看護.Code医療_特別管理加算特例 each time the method runs.
        ' It is the only entry whose code is not written here, so uniqueness against the literal
        ' codes and the absence of commas depend on that member's value. The name contains a
        ' space, as B334 does.
        ServiceLine(176) = $"{c月間スケジュール13_訪問看護.Code医療_特別管理加算特例},02500,特別管理加算 特例"


        ' Returns the array itself, so changes a caller makes affect only its own copy from this
        ' call.
        Return ServiceLine

    End Function
End Class
