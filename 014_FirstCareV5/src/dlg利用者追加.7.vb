' Seeds a sample data set for the composite service (事業所 77) through cAdo: a care-manager staff
' record, two insurer records, provider records, then a fixed series of sample users with their
' insurance-card, public-expense and burden-reduction records. s_create_77複合型サービス_データ sets the
' order: staff, provider and insurer records first, then the users, then the extra service
' records. The steps share form state: mデータ_職員 is set or reused by the staff step and read by
' every user, mデータ_保険者 and the mIs flags are set as rows are written, and mFK_利用者_新規追加後 receives
' the last user's key.
Option Strict Off
Option Explicit On

Imports FCLib
Imports FCLib.fc
Imports System.Reflection

Partial Public Class dlg利用者追加
    Inherits Form


    '*************************************************************
    '****     居宅介護支援事業所の情報
    '************************************************************
    Private Function f_create居宅支援事業所と訪問看護_定期巡回(adoObj As cAdo) As cCashJigyosyo
        ' Every row of M_登録情報_サービス事業者 whose 種類43_サービス計画 is '1' is loaded into this one cache
        ' object. When no row matches, the object is returned as constructed.
        Dim cashJigyosyo = New cCashJigyosyo

        '   居宅介護支援事業所を追加
        For Each ado As cAdo In New SelectAll("M_登録情報_サービス事業者", "[種類43_サービス計画] = '1'", "", adoObj)
            ' Each LoadData_Ado call writes into the same cashJigyosyo, using the table's column
            ' list rather than a fixed field set.
            cashJigyosyo.LoadData_Ado(ado, ado.GetColumnList("M_登録情報_サービス事業者"))
        Next

        With cashJigyosyo
            If "" = .詳細_訪問看護_サービス提供体制強化加算 Then

            End If
        End With

        Return cashJigyosyo
    End Function

    '*************************************************************
    '****     特定パターンの利用者情報
    '************************************************************
    Private Function f_create特定パターンの利用者情報(adoObj As cAdo, jjv2_居宅介護支援事業所 As cCashJigyosyo) As Boolean
        ' cnt goes up by mod1 (133) before every insurance-card and public-expense call, so each
        ' call gets a distinct, rising value. User a gets 133 and b gets 266. The two cards for j
        ' get 1330 and 1463. The final card, for z, gets 4389 (33 × 133). The s_create負担額減額情報
        ' calls do not advance cnt.
        Dim cnt As Integer = 0
        Dim mod1 As Integer = 133
        Dim user As cデータ_利用者_基本

        'a
        user = New cデータ_利用者_基本
        ' Every user follows the same steps: fill a new cデータ_利用者_基本, write it with
        ' s_create利用者基本情報, then read user.PK_利用者 for the dependent records. Keep that order when
        ' adding a user.
        With user
            .姓 = "あ居のみ"
            .姓_ﾌﾘｶﾞﾅ = "ｱｱｷｮﾀｸﾉﾐ"
            .名 = "一子"
            .名_ﾌﾘｶﾞﾅ = "ｲﾁｺ"
            .性別 = "女性"
            .生年月日 = DateJp.CDate("昭和5年5月1日")
            ' The staff code comes from mデータ_職員, which s_create職員情報_ケアマネジャー must have set first.
            ' If it is still Nothing here, the property access fails.
            .担当者コード_利用者 = mデータ_職員.SyokuinCode
            ' This is the only user whose start date is shifted from m対象年月1日, by passing -1 to
            ' 翌月または前月. All the others start on m対象年月1日 or on a day inside that month.
            .サービス開始日 = fc.d日付関係.翌月または前月(m対象年月1日, -1)
        End With
        s_create利用者基本情報(adoObj, user)
        cnt = cnt + (mod1)
        s_create被保険者証情報(adoObj, user.PK_利用者, False, "要介護１", jjv2_居宅介護支援事業所, False, False, cnt, False, False)

        'b
        user = New cデータ_利用者_基本
        With user
            .姓 = "あ看タ有"
            .姓_ﾌﾘｶﾞﾅ = "ｱｱｶﾝﾀｰﾐﾅﾙｱﾘ"
            .名 = "一男"
            .名_ﾌﾘｶﾞﾅ = "ｶｽﾞｵ"
            .性別 = "男性"
            .生年月日 = DateJp.CDate("昭和5年12月1日")
            .担当者コード_利用者 = mデータ_職員.SyokuinCode
            .サービス開始日 = m対象年月1日
            ' This user both starts and ends inside the target month: the end date is built from
            ' m対象年月1日 with day 28, and an end reason is given with it.
            .サービス終了日 = fc.d日付関係.西暦YMD_Date日指定(m対象年月1日, 28)
            .サービス終了理由 = "4.死亡"
        End With
        s_create利用者基本情報(adoObj, user)
        cnt = cnt + (mod1)
        s_create被保険者証情報(adoObj, user.PK_利用者, False, "要介護１", jjv2_居宅介護支援事業所, False, False, cnt, False, False)

        'c
        user = New cデータ_利用者_基本
        With user
            .姓 = "あ減人欠少"
            .姓_ﾌﾘｶﾞﾅ = "ｱｹﾞﾝｼﾞﾝｹﾂｼｮｳ"
            .名 = "五郎"
            .名_ﾌﾘｶﾞﾅ = "ｺﾞﾛｳ"
            .性別 = "男性"
            .生年月日 = DateJp.CDate("昭和6年6月1日")
            .担当者コード_利用者 = mデータ_職員.SyokuinCode
            ' The start date is day 3 of the target month, not day 1, so service begins partway
            ' through the month.
            .サービス開始日 = fc.d日付関係.西暦YMD_Date日指定(m対象年月1日, 3)
        End With
        s_create利用者基本情報(adoObj, user)
        cnt = cnt + (mod1)
        s_create被保険者証情報(adoObj, user.PK_利用者, False, "要介護５", jjv2_居宅介護支援事業所, False, False, cnt, False, False)


        'd
        user = New cデータ_利用者_基本
        With user
            .姓 = "あ減定超"
            .姓_ﾌﾘｶﾞﾅ = "ｱｹﾞﾝﾃｲﾁｮｳ"
            .名 = "四朗"
            .名_ﾌﾘｶﾞﾅ = "ｼﾛｳ"
            .性別 = "男性"
            .生年月日 = DateJp.CDate("大正14年4月15日")
            .担当者コード_利用者 = mデータ_職員.SyokuinCode
            ' Same as user c, but the start is day 2.
            .サービス開始日 = fc.d日付関係.西暦YMD_Date日指定(m対象年月1日, 2)
        End With
        s_create利用者基本情報(adoObj, user)
        cnt = cnt + (mod1)
        s_create被保険者証情報(adoObj, user.PK_利用者, False, "要介護４", jjv2_居宅介護支援事業所, False, False, cnt, False, False)

        'e
        user = New cデータ_利用者_基本
        With user
            .姓 = "あ減医系"
            .姓_ﾌﾘｶﾞﾅ = "ｱｾﾞﾝｲｹｲ"
            .名 = "三郎"
            .名_ﾌﾘｶﾞﾅ = "ｻﾌﾞﾛｳ"
            .性別 = "男性"
            .生年月日 = DateJp.CDate("昭和15年3月21日")
            .担当者コード_利用者 = mデータ_職員.SyokuinCode
            .サービス開始日 = m対象年月1日
        End With
        s_create利用者基本情報(adoObj, user)
        cnt = cnt + (mod1)
        s_create被保険者証情報(adoObj, user.PK_利用者, False, "要介護３", jjv2_居宅介護支援事業所, False, False, cnt, False, False)


        'f
        user = New cデータ_利用者_基本
        With user
            .姓 = "い日割"
            .姓_ﾌﾘｶﾞﾅ = "ｲﾋﾜﾘ"
            .名 = "三子"
            .名_ﾌﾘｶﾞﾅ = "ﾐﾂｺ"
            .性別 = "女性"
            .生年月日 = DateJp.CDate("昭和25年10月19日")
            .担当者コード_利用者 = mデータ_職員.SyokuinCode
            .サービス開始日 = m対象年月1日
        End With
        s_create利用者基本情報(adoObj, user)
        cnt = cnt + (mod1)
        s_create被保険者証情報(adoObj, user.PK_利用者, False, "要介護３", jjv2_居宅介護支援事業所, False, False, cnt, False, False)


        'g
        user = New cデータ_利用者_基本
        With user
            .姓 = "い日割"
            .姓_ﾌﾘｶﾞﾅ = "ｲﾋﾜﾘ"
            .名 = "二子"
            .名_ﾌﾘｶﾞﾅ = "ﾆｺ"
            .性別 = "女性"
            .生年月日 = DateJp.CDate("昭和11年2月10日")
            .担当者コード_利用者 = mデータ_職員.SyokuinCode
            .サービス開始日 = m対象年月1日
        End With
        s_create利用者基本情報(adoObj, user)
        cnt = cnt + (mod1)
        s_create被保険者証情報(adoObj, user.PK_利用者, False, "要介護２", jjv2_居宅介護支援事業所, False, False, cnt, False, False)

        'h
        user = New cデータ_利用者_基本
        With user
            .姓 = "か限超"
            .姓_ﾌﾘｶﾞﾅ = "ｶｹﾞﾝﾁｮｳ"
            .名 = "一夫"
            .名_ﾌﾘｶﾞﾅ = "ｶｽﾞｵ"
            .性別 = "男性"
            .生年月日 = DateJp.CDate("昭和6年10月28日")
            .担当者コード_利用者 = mデータ_職員.SyokuinCode
            .サービス開始日 = m対象年月1日
        End With
        s_create利用者基本情報(adoObj, user)
        cnt = cnt + (mod1)
        s_create被保険者証情報(adoObj, user.PK_利用者, False, "要介護１", jjv2_居宅介護支援事業所, False, False, cnt, False, False)

        'i
        user = New cデータ_利用者_基本
        With user
            .姓 = "か他限超"
            .姓_ﾌﾘｶﾞﾅ = "ｶﾀｹﾞﾝﾁｮｳ"
            .名 = "一子"
            .名_ﾌﾘｶﾞﾅ = "ｲﾁｺ"
            .性別 = "女性"
            .生年月日 = DateJp.CDate("大正12年4月10日")
            .担当者コード_利用者 = mデータ_職員.SyokuinCode
            .サービス開始日 = m対象年月1日
        End With
        s_create利用者基本情報(adoObj, user)
        cnt = cnt + (mod1)
        s_create被保険者証情報(adoObj, user.PK_利用者, False, "要介護１", jjv2_居宅介護支援事業所, False, False, cnt, False, False)

        'j
        user = New cデータ_利用者_基本
        With user
            .姓 = "く区変"
            .姓_ﾌﾘｶﾞﾅ = "ｸｸﾍﾝ"
            .名 = "五ニ郎"
            .名_ﾌﾘｶﾞﾅ = "ｺﾞｼﾞﾛｳ"
            .性別 = "男性"
            .生年月日 = DateJp.CDate("昭和15年7月3日")
            .担当者コード_利用者 = mデータ_職員.SyokuinCode
            .サービス開始日 = m対象年月1日
        End With
        s_create利用者基本情報(adoObj, user)
        cnt = cnt + (mod1)
        ' j receives two insurance-card records with different care levels, 要介護５ then 要介護２. The
        ' sixth and seventh boolean arguments are swapped between the two calls (False, True then
        ' True, False).
        s_create被保険者証情報(adoObj, user.PK_利用者, False, "要介護５", jjv2_居宅介護支援事業所, False, True, cnt, False, False)
        cnt = cnt + (mod1)
        s_create被保険者証情報(adoObj, user.PK_利用者, False, "要介護２", jjv2_居宅介護支援事業所, True, False, cnt, False, False)

        'k
        user = New cデータ_利用者_基本
        With user
            .姓 = "く区変"
            .姓_ﾌﾘｶﾞﾅ = "ｸｸﾍﾝ"
            .名 = "二三子"
            .名_ﾌﾘｶﾞﾅ = "ﾌﾐｺ"
            .性別 = "女性"
            .生年月日 = DateJp.CDate("昭和19年11月15日")
            .担当者コード_利用者 = mデータ_職員.SyokuinCode
            .サービス開始日 = m対象年月1日
        End With
        s_create利用者基本情報(adoObj, user)
        cnt = cnt + (mod1)
        ' k repeats j's two-card pattern with the levels 要介護２ then 要介護３.
        s_create被保険者証情報(adoObj, user.PK_利用者, False, "要介護２", jjv2_居宅介護支援事業所, False, True, cnt, False, False)
        cnt = cnt + (mod1)
        s_create被保険者証情報(adoObj, user.PK_利用者, False, "要介護３", jjv2_居宅介護支援事業所, True, False, cnt, False, False)

        'l
        user = New cデータ_利用者_基本
        With user
            .姓 = "さ生保併"
            .姓_ﾌﾘｶﾞﾅ = "ｻｾｲﾎﾍｲ"
            .名 = "三男"
            .名_ﾌﾘｶﾞﾅ = "ﾐﾂｵ"
            .性別 = "男性"
            .生年月日 = DateJp.CDate("昭和11年12月30日")
            .担当者コード_利用者 = mデータ_職員.SyokuinCode
            .サービス開始日 = m対象年月1日
        End With
        s_create利用者基本情報(adoObj, user)
        cnt = cnt + (mod1)
        s_create被保険者証情報(adoObj, user.PK_利用者, False, "要介護３", jjv2_居宅介護支援事業所, False, False, cnt, False, False)
        cnt = cnt + (mod1)
        ' From l onward, a public-expense record follows the card; it takes its own cnt step, so
        ' l's two calls use 1862 and 1995.
        s_create公費情報(adoObj, user.PK_利用者, 0, False, cnt)

        'm
        user = New cデータ_利用者_基本
        With user
            .姓 = "さ途生保併"
            .姓_ﾌﾘｶﾞﾅ = "ｻﾄｾｲﾎﾍｲ"
            .名 = "五郎"
            .名_ﾌﾘｶﾞﾅ = "ｺﾞﾛｳ"
            .性別 = "男性"
            .生年月日 = DateJp.CDate("昭和17年2月10日")
            .担当者コード_利用者 = mデータ_職員.SyokuinCode
            .サービス開始日 = m対象年月1日
        End With
        s_create利用者基本情報(adoObj, user)
        cnt = cnt + (mod1)
        s_create被保険者証情報(adoObj, user.PK_利用者, False, "要介護５", jjv2_居宅介護支援事業所, False, False, cnt, False, False)
        cnt = cnt + (mod1)
        ' Differs from l only in the boolean passed to s_create公費情報 (True here) and the care
        ' level.
        s_create公費情報(adoObj, user.PK_利用者, 0, True, cnt)

        'n
        user = New cデータ_利用者_基本
        With user
            .姓 = "さ生保併本人"
            .姓_ﾌﾘｶﾞﾅ = "ｻｾｲﾎﾍｲﾎﾝﾆﾝ"
            .名 = "四朗"
            .名_ﾌﾘｶﾞﾅ = "ｼﾛｳ"
            .性別 = "男性"
            .生年月日 = DateJp.CDate("昭和6年9月3日")
            .担当者コード_利用者 = mデータ_職員.SyokuinCode
            .サービス開始日 = m対象年月1日
        End With
        s_create利用者基本情報(adoObj, user)
        cnt = cnt + (mod1)
        s_create被保険者証情報(adoObj, user.PK_利用者, False, "要介護４", jjv2_居宅介護支援事業所, False, False, cnt, False, False)
        cnt = cnt + (mod1)
        ' Differs from l in the amount passed to s_create公費情報: 15000 instead of 0.
        s_create公費情報(adoObj, user.PK_利用者, 15000, False, cnt)

        ''o
        user = New cデータ_利用者_基本
        With user
            .姓 = "さ生保単"
            .姓_ﾌﾘｶﾞﾅ = "ｻｾｲﾎﾀﾝ"
            .名 = "二郎"
            .名_ﾌﾘｶﾞﾅ = "ｼﾞﾛｳ"
            .性別 = "男性"
            .生年月日 = DateJp.CDate("昭和4年8月10日")
            .担当者コード_利用者 = mデータ_職員.SyokuinCode
            .サービス開始日 = m対象年月1日
        End With
        s_create利用者基本情報(adoObj, user)
        cnt = cnt + (mod1)
        ' o and p are the only users whose third s_create被保険者証情報 argument is True.
        s_create被保険者証情報(adoObj, user.PK_利用者, True, "要介護２", jjv2_居宅介護支援事業所, False, False, cnt, False, False)
        cnt = cnt + (mod1)
        s_create公費情報(adoObj, user.PK_利用者, 0, False, cnt)

        ''p
        user = New cデータ_利用者_基本
        With user
            .姓 = "さ途生保単"
            .姓_ﾌﾘｶﾞﾅ = "ｻﾄｾｲﾎﾀﾝ"
            .名 = "一子"
            .名_ﾌﾘｶﾞﾅ = "ｲﾁｺ"
            .性別 = "女性"
            .生年月日 = DateJp.CDate("大正12年7月30日")
            .担当者コード_利用者 = mデータ_職員.SyokuinCode
            .サービス開始日 = m対象年月1日
        End With
        s_create利用者基本情報(adoObj, user)
        cnt = cnt + (mod1)
        ' p combines the True third argument with a True sixth argument.
        s_create被保険者証情報(adoObj, user.PK_利用者, True, "要介護１", jjv2_居宅介護支援事業所, True, False, cnt, False, False)
        cnt = cnt + (mod1)
        s_create公費情報(adoObj, user.PK_利用者, 0, False, cnt)

        ''q
        user = New cデータ_利用者_基本
        With user
            .姓 = "し社福保"
            .姓_ﾌﾘｶﾞﾅ = "ｼｼｬﾌｸﾎ"
            .名 = "五雄"
            .名_ﾌﾘｶﾞﾅ = "ｲﾂｵ"
            .性別 = "男性"
            .生年月日 = DateJp.CDate("大正11年2月22日")
            .担当者コード_利用者 = mデータ_職員.SyokuinCode
            .サービス開始日 = m対象年月1日
        End With
        s_create利用者基本情報(adoObj, user)
        cnt = cnt + (mod1)
        s_create被保険者証情報(adoObj, user.PK_利用者, False, "要介護５", jjv2_居宅介護支援事業所, False, False, cnt, False, False)
        ' Users q, r and s each pass one non-zero figure in a different position of the three
        ' numeric arguments: 25 in the first here, then 25 in the second, then 50 in the third.
        s_create負担額減額情報(adoObj, user.PK_利用者, "2.社会福祉法人等による利用者負担の減免措置", 25, 0, 0, False, "")

        ''r
        user = New cデータ_利用者_基本
        With user
            .姓 = "し社福食"
            .姓_ﾌﾘｶﾞﾅ = "ｼｼｬﾌｸｼｮｸ"
            .名 = "四夫"
            .名_ﾌﾘｶﾞﾅ = "ﾖｼｵ"
            .性別 = "男性"
            .生年月日 = DateJp.CDate("大正14年3月1日")
            .担当者コード_利用者 = mデータ_職員.SyokuinCode
            .サービス開始日 = m対象年月1日
        End With
        s_create利用者基本情報(adoObj, user)
        cnt = cnt + (mod1)
        s_create被保険者証情報(adoObj, user.PK_利用者, False, "要介護４", jjv2_居宅介護支援事業所, False, False, cnt, False, False)
        s_create負担額減額情報(adoObj, user.PK_利用者, "2.社会福祉法人等による利用者負担の減免措置", 0, 25, 0, False, "")


        ''s
        user = New cデータ_利用者_基本
        With user
            .姓 = "し社福居"
            .姓_ﾌﾘｶﾞﾅ = "ｼｼｬﾌｸｷｮ"
            .名 = "四子"
            .名_ﾌﾘｶﾞﾅ = "ﾖｼｺ"
            .性別 = "女性"
            .生年月日 = DateJp.CDate("大正10年4月30日")
            .担当者コード_利用者 = mデータ_職員.SyokuinCode
            .サービス開始日 = m対象年月1日
        End With
        s_create利用者基本情報(adoObj, user)
        cnt = cnt + (mod1)
        s_create被保険者証情報(adoObj, user.PK_利用者, False, "要介護４", jjv2_居宅介護支援事業所, False, False, cnt, False, False)
        s_create負担額減額情報(adoObj, user.PK_利用者, "2.社会福祉法人等による利用者負担の減免措置", 0, 0, 50, False, "")

        ''t
        user = New cデータ_利用者_基本
        With user
            .姓 = "し助成"
            .姓_ﾌﾘｶﾞﾅ = "ｼｼﾞｮｾｲ"
            .名 = "一男"
            .名_ﾌﾘｶﾞﾅ = "ｲﾁｵ"
            .性別 = "男性"
            .生年月日 = DateJp.CDate("昭和2年5月3日")
            .担当者コード_利用者 = mデータ_職員.SyokuinCode
            .サービス開始日 = m対象年月1日
        End With
        s_create利用者基本情報(adoObj, user)
        cnt = cnt + (mod1)
        s_create被保険者証情報(adoObj, user.PK_利用者, False, "要介護１", jjv2_居宅介護支援事業所, False, False, cnt, False, False)
        ' The boolean is True here, and the last argument is the string "92.5"; in the calls
        ' without it, the string is empty.
        s_create負担額減額情報(adoObj, user.PK_利用者, "3.利用者負担額減額・免除等", 0, 0, 0, True, "92.5")

        ''u
        user = New cデータ_利用者_基本
        With user
            .姓 = "し社福＋助成"
            .姓_ﾌﾘｶﾞﾅ = "ｼﾄﾞｳｼﾞ"
            .名 = "四雄"
            .名_ﾌﾘｶﾞﾅ = "ﾖｼｵ"
            .性別 = "男性"
            .生年月日 = DateJp.CDate("昭和4年8月15日")
            .担当者コード_利用者 = mデータ_職員.SyokuinCode
            .サービス開始日 = m対象年月1日
        End With
        s_create利用者基本情報(adoObj, user)
        cnt = cnt + (mod1)
        s_create被保険者証情報(adoObj, user.PK_利用者, False, "要介護１", jjv2_居宅介護支援事業所, False, False, cnt, False, False)
        ' u gets two burden-reduction records, one per category, both carrying True and "97.0".
        s_create負担額減額情報(adoObj, user.PK_利用者, "2.社会福祉法人等による利用者負担の減免措置", 25, 0, 0, True, "97.0")
        s_create負担額減額情報(adoObj, user.PK_利用者, "3.利用者負担額減額・免除等", 0, 0, 0, True, "97.0")

        'v
        user = New cデータ_利用者_基本
        With user
            .姓 = "し減免"
            .姓_ﾌﾘｶﾞﾅ = "ｼｹﾞﾝﾒﾝ"
            .名 = "三子"
            .名_ﾌﾘｶﾞﾅ = "ﾐﾂｺ"
            .性別 = "女性"
            .生年月日 = DateJp.CDate("大正10年4月30日")
            .担当者コード_利用者 = mデータ_職員.SyokuinCode
            .サービス開始日 = m対象年月1日
        End With
        s_create利用者基本情報(adoObj, user)
        cnt = cnt + (mod1)
        s_create被保険者証情報(adoObj, user.PK_利用者, False, "要介護３", jjv2_居宅介護支援事業所, False, False, cnt, False, False)
        ' Category 3 with all figures 0 and no rate string.
        s_create負担額減額情報(adoObj, user.PK_利用者, "3.利用者負担額減額・免除等", 0, 0, 0, False, "")

        'w
        user = New cデータ_利用者_基本
        With user
            .姓 = "た単初期"
            .姓_ﾌﾘｶﾞﾅ = "ﾀﾀﾝｼｮｷ"
            .名 = "一雄"
            .名_ﾌﾘｶﾞﾅ = "ｶｽﾞｵ"
            .性別 = "男性"
            .生年月日 = DateJp.CDate("大正7年2月28日")
            .担当者コード_利用者 = mデータ_職員.SyokuinCode
            .サービス開始日 = m対象年月1日
        End With
        s_create利用者基本情報(adoObj, user)
        cnt = cnt + (mod1)
        s_create被保険者証情報(adoObj, user.PK_利用者, False, "要介護１", jjv2_居宅介護支援事業所, False, False, cnt, False, False)


        'x
        user = New cデータ_利用者_基本
        With user
            .姓 = "た単ターミナル"
            .姓_ﾌﾘｶﾞﾅ = "ﾀﾀﾝﾀｰﾐﾅﾙ"
            .名 = "一子"
            .名_ﾌﾘｶﾞﾅ = "ｶｽﾞｺ"
            .性別 = "女性"
            .生年月日 = DateJp.CDate("昭和18年5月10日")
            .担当者コード_利用者 = mデータ_職員.SyokuinCode
            .サービス開始日 = m対象年月1日
        End With
        s_create利用者基本情報(adoObj, user)
        cnt = cnt + (mod1)
        s_create被保険者証情報(adoObj, user.PK_利用者, False, "要介護１", jjv2_居宅介護支援事業所, False, False, cnt, False, False)


        'y
        user = New cデータ_利用者_基本
        With user
            .姓 = "な給付制限"
            .姓_ﾌﾘｶﾞﾅ = "ﾅｷｭｳﾌｾｲｹﾞﾝ"
            .名 = "二郎"
            .名_ﾌﾘｶﾞﾅ = "ｼﾞﾛｳ"
            .性別 = "男性"
            .生年月日 = DateJp.CDate("昭和8年4月8日")
            .担当者コード_利用者 = mデータ_職員.SyokuinCode
            .サービス開始日 = m対象年月1日
        End With
        s_create利用者基本情報(adoObj, user)
        cnt = cnt + (mod1)
        ' The ninth boolean argument is True only for y.
        s_create被保険者証情報(adoObj, user.PK_利用者, False, "要介護２", jjv2_居宅介護支援事業所, False, False, cnt, True, False)

        'z
        user = New cデータ_利用者_基本
        With user
            .姓 = "な償還払い"
            .姓_ﾌﾘｶﾞﾅ = "ﾅｼｮｳｶﾝﾊﾞﾗｲ"
            .名 = "五郎"
            .名_ﾌﾘｶﾞﾅ = "ｺﾞﾛｳ"
            .性別 = "男性"
            .生年月日 = DateJp.CDate("昭和12年2月3日")
            .担当者コード_利用者 = mデータ_職員.SyokuinCode
            .サービス開始日 = m対象年月1日
        End With
        s_create利用者基本情報(adoObj, user)
        cnt = cnt + (mod1)
        ' The tenth boolean argument is True only for z.
        s_create被保険者証情報(adoObj, user.PK_利用者, False, "要介護５", jjv2_居宅介護支援事業所, False, False, cnt, False, True)

        ' Only the key of the last user created, z, is kept here; the earlier users' keys are not
        ' stored.
        mFK_利用者_新規追加後 = user.PK_利用者

        ' The function returns True on every path that completes, so the caller always goes on to
        ' create the extra service records.
        Return True
    End Function

    '*************************************************************
    '****     77複合型サービス
    '************************************************************
    Private Function s_create_77複合型サービス_データ(adoObj As cAdo) As Boolean
        ' The number 77 is passed to both of the service-creation calls that take a 事業所 number.
        Dim JigyosyoNo As Integer = 77

        Dim cashJigyosyo As cCashJigyosyo

        ' Staff must come first: it sets or confirms mデータ_職員, which every sample user reads for
        ' its staff code.
        s_create職員情報_ケアマネジャー(adoObj)
        s_create事業所情報_複合型サービス(adoObj)
        s_create事業所情報_複合型サービス_他事業所分(adoObj)

        ' The management cache is refreshed after the provider records are inserted, so the cached
        ' 自社 and 事業所 information includes them.
        mCashManager.Update管理情報_自社情報(adoObj)
        mCashManager.Update管理情報_事業所情報(adoObj)

        ' This sets mデータ_保険者 before any user record is written.
        s_create保険者情報_麻生区と都筑区(adoObj)

        ' The provider cache handed to the user step comes from the field m居宅支援事業所情報, not from a
        ' fresh query.
        cashJigyosyo = m居宅支援事業所情報

        ' The extra service records are created only when the user step returns True. As written,
        ' that is every time.
        If Me.f_create特定パターンの利用者情報(adoObj, cashJigyosyo) Then
            s_create付帯サービス(adoObj)
            s_create保険外単独サービス(adoObj, JigyosyoNo)
            s_create居住サービス(adoObj, JigyosyoNo)
        End If

        Return True

    End Function

    ''' <summary>
    ''' Adds a sample care-manager staff record unless one is already known. When mデータ_職員 is set and
    ''' any staff row has 担当業務43_介護支援専門員, the method returns without writing. When mデータ_職員 is
    ''' Nothing, the scan is skipped and a new record is always added.
    ''' </summary>
    Private Sub s_create職員情報_ケアマネジャー(adoObj As cAdo)

        If Not (mデータ_職員 Is Nothing) Then
            ' Each staff row is loaded into a fresh object, so a value left over from one row
            ' cannot affect the test on the next.
            For Each ado As cAdo In New SelectAll("M_登録情報_職員", "", "", adoObj)
                Dim data As New cデータ_登録_職員
                ado.Load_1レコード(data, Nothing)
                If data.担当業務43_介護支援専門員 Then
                    Return
                End If
            Next
        End If

        ' Each iteration of the SelectAppend enumeration writes one staff row and replaces
        ' mデータ_職員.
        For Each ado As cAdo In New SelectAppend("M_登録情報_職員", adoObj)

            Dim data As New cデータ_登録_職員

            With data
                ' A new GUID gives every inserted row its own update key.
                .更新キー = Guid.NewGuid.ToString
                .有効フラグ = True
                ' The code is "97" followed by four characters that MidRight takes from the
                ' current timestamp string, so it depends on when the sample is created.
                .職員コード = "97" & fc.s文字関係.MidRight(fc.d日付関係.__西暦YYYYMMDDHHMMSS_内部用(fc.d日付関係.当日(False)), 4)
                .職員名称_姓 = "サンプル"
                .職員名称_姓F = "ｻﾝﾌﾟﾙ"
                .職員名称_名 = "太郎"
                .職員名称_名F = "ﾀﾛｳ"

                ' These flags make the row count as a care manager, so a later run with mデータ_職員
                ' set finds it in the scan above and skips the insert.
                .担当業務43_介護支援専門員 = True
                .職員区分43 = "常勤専従"

                .種類43_サービス計画 = True

                .介護支援専門員番号 = "11111111"
                .資格_介護支援専門員 = True
                .常勤換算時間 = "40"

            End With

            ' Append comes before Save_1レコード. The fields to save come from reflection over
            ' cデータ_登録_職員, so adding a public field to that class adds it to the save.
            ado.Append()
            ado.Save_1レコード(data, data.GetType.GetFields)
            mIs職員情報_登録済み = True

            ' mデータ_職員 is replaced with a new login object that holds only the new staff code,
            ' which the sample users then read.
            mデータ_職員 = New cデータ_ログイン
            With mデータ_職員
                .SyokuinCode = data.職員コード
            End With

        Next

    End Sub

    ''' <summary>
    ''' Each iteration writes two insurer rows. Only the first is copied into mデータ_保険者, so it is the
    ''' insurer that form state refers to afterwards.
    ''' </summary>
    Private Sub s_create保険者情報_麻生区と都筑区(adoObj As cAdo)
        For Each ado As cAdo In New SelectAppend("M_登録情報_保険者", adoObj)

            Dim data As New cデータ_登録_保険者

            With data
                .更新キー = Guid.NewGuid.ToString
                .有効フラグ = True
                .保険者番号 = "141184"
                .保険者名 = "横浜市都筑区"
                .保険者名_フリガナ = "ﾖｺﾊﾏｼﾂﾂﾞｷｸ"
            End With

            ado.Append()
            ado.Save_1レコード(data, data.GetType.GetFields)

            ' Only the number and name are copied; the furigana and other fields stay in the saved
            ' row alone.
            mデータ_保険者 = New cデータ_保険者
            With mデータ_保険者
                .保険者番号 = data.保険者番号
                .保険者名 = data.保険者名
            End With

            ' A new object is made so the second row does not carry over the first row's values,
            ' and it gets its own update key.
            data = New cデータ_登録_保険者
            With data
                .更新キー = Guid.NewGuid.ToString
                .有効フラグ = True
                .保険者番号 = "141374"
                .保険者名 = "川崎市麻生区"
                .保険者名_フリガナ = "ｶﾜｻｷｼｱｻｵｸ"
            End With

            ado.Append()
            ado.Save_1レコード(data, data.GetType.GetFields)

            ' The flag is set only after both insurer rows have been saved in the iteration.
            mIs保険者情報_登録済み = True
        Next

    End Sub

End Class
