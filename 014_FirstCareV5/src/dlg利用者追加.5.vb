' Registers a new care-service user from the dialog's selections, writing every record through the
' connection in adoObj. A key is taken from the stored registration counter. The method then
' writes the personal record and one or two insured-certificate records, plus optional
' public-expense and burden records. It then reloads the company record and the chosen office's
' record. If the office record is found, it can add lunch and standalone out-of-insurance charge
' codes and point the initial-settings row at the lunch code. The counter is written back on both
' exits, and the m利用者登録後… fields and mIs…登録済み flags carry the results to the rest of the class.
Imports FCLib

Partial Public Class dlg利用者追加
    Inherits System.Windows.Forms.Form

#Region " Method  "

    ''' <summary>
    ''' Both exits in this method return True, so the result does not tell the caller whether the
    ''' office record was found.
    ''' </summary>
    Private Function f_Add利用者(adoObj As FCLib.cAdo) As Boolean

        ' Staff and insurer data are built on demand here because the responsible-staff code and
        ' the insurer number are read below; if they were left Nothing, those reads would throw.
        If mデータ_職員 Is Nothing Then
            s_create職員情報_ケアマネジャー(adoObj)
        End If
        If mデータ_保険者 Is Nothing Then

            s_create保険者情報_麻生区と都筑区(adoObj)

        End If

        Dim my利用者_事業所情報 As cデータ_登録_事業所
        Dim my利用者_自社情報 As cデータ_登録_自社情報
        Dim myサービス事業所 As cCashJigyosyo

        '利用者.PK_利用者
        Dim i As Integer = 0
        ' The loop keeps only the last row's value, so with one counter row holding 41, i becomes
        ' 42 and the key becomes "KY000042". If the table has no row, i stays 0. The counter is
        ' stored back only at the end of the method.
        For Each ado As FCLib.cAdo In New FCLib.SelectUpdate("K_管理情報", "", adoObj)
            i = FCLib.mAdo.Null2Int(ado.GetInt("登録番号")) + 1
        Next

        m利用者登録後の保険者番号 = mデータ_保険者.保険者番号
        ' The insured number comes from the current time: the HMS text with its colons removed,
        ' converted to an integer and padded to ten digits. For example, a time text of 13:05:09
        ' gives 130509, which becomes "0000130509".
        m利用者登録後の被保険者番号 = Format(fc.ToInt(Replace(fc.d日付関係.時間HMS(fc.d日付関係.当日(False), False), ":", ""), False), "0000000000")
        m利用者登録後の要介護度 = DirectCast(ComboBox1.SelectedItem, String)
        ' The certification starts on the first day of the month before the target month.
        m利用者登録後の認定の有効期間開始 = fc.d日付関係.翌月または前月(m対象年月1日, -1)
        ' The end is the month-end 23 months after the start. For a target month M, the period
        ' runs from M−1 through the last day of M+22, which is 24 months.
        m利用者登録後の認定の有効期間終了 = fc.d日付関係.月末(fc.d日付関係.翌月または前月(m利用者登録後の認定の有効期間開始, (11) + 12))
        m利用者登録後の申請区分 = "4.認定済（新規）"

        Dim my利用者 As New cデータ_利用者_基本

        With my利用者
            ' The GUID is also kept in a field so code outside this method can find the new
            ' personal record.
            m利用者登録後の更新キー = System.Guid.NewGuid.ToString
            .更新キー = m利用者登録後の更新キー
            .有効フラグ = True
            ' The counter is padded to six digits. Format never truncates, so a counter above
            ' 999999 makes a longer key.
            .PK_利用者 = "KY" + Format(i, "000000")
            mFK_利用者_新規追加後 = .PK_利用者
            .姓 = Me.sei
            .姓_ﾌﾘｶﾞﾅ = Me.seiKana
            .名 = Me.mei
            .名_ﾌﾘｶﾞﾅ = Me.meiKana
            .性別 = Me.seibetu
            .生年月日 = Me.birth
            .担当者コード_利用者 = mデータ_職員.SyokuinCode

            ' The service start date is set only for these two authenticated editions; in every
            ' other case it keeps its default.
            If fc_.Is複合型サービス版_認証済み Then
                .サービス開始日 = #7/7/2011#
            ElseIf fc.Is小規模多機能版_認証済み Then
                .サービス開始日 = #7/3/2011#
            End If


            ' Index 0 is the empty entry, so payment fields stay untouched unless a real method is
            ' chosen.
            If 1 <= Me.ComboBox4.SelectedIndex Then '1=NOTHING
                Dim s支払方法 As String = DirectCast(Me.ComboBox4.SelectedItem, String)

                ' The method text is matched by substring in this order: the first bank keyword,
                ' the second bank keyword, "その他", and otherwise the raw text is stored. Each bank
                ' branch writes fixed bank details and uses the counter padded to seven digits as
                ' the account number (42 gives "0000042").
                If 0 < InStr(s支払方法, "ゆうちょ") Then

                    .支払方法 = "口座自動引落"
                    .引落とし銀行番号 = "9900"
                    .引落とし銀行名_カナ = "ﾕｳﾁｮｷﾞﾝｺｳ"
                    .引落とし銀行名 = "ゆうちょ銀行"

                    .引落とし銀行支店番号 = ""
                    .引落とし銀行支店名_カナ = ""
                    .引落とし銀行支店名 = ""

                    .口座番号 = Format(i, "0000000")

                    .預金者名 = Me.sei + " " + Me.mei
                    .預金者名_カナ = Me.seiKana + " " + Me.meiKana

                    .預金科目 = "1.普通預金"
                    ' This clears the start date, but the "引落" check below sets it again whenever
                    ' the text contains that keyword.
                    .口座振替_開始日 = Nothing
                ElseIf 0 < InStr(s支払方法, "りそな") Then

                    .支払方法 = "口座自動引落"
                    .引落とし銀行番号 = "0010"
                    .引落とし銀行名_カナ = "ﾘｿﾅｷﾞﾝｺｳ"
                    .引落とし銀行名 = "りそな銀行"

                    .引落とし銀行支店番号 = "649"
                    .引落とし銀行支店名_カナ = "ｼﾝﾕﾘｶﾞｵｶ"
                    .引落とし銀行支店名 = "新百合ケ丘支店"

                    .口座番号 = Format(i, "0000000")

                    .預金者名 = Me.sei + " " + Me.mei
                    .預金者名_カナ = Me.seiKana + " " + Me.meiKana

                    .預金科目 = "1.普通預金"
                ElseIf 0 < InStr(s支払方法, "その他") Then
                    .支払方法 = "その他"
                    ' This strips the "その他(" prefix and every ")", so "その他(現金)" stores "現金".
                    .支払方法_その他 = Replace(Replace(s支払方法, "その他(", ""), ")", "")
                Else
                    .支払方法 = s支払方法
                End If

                ' The debit start date depends on the text containing "引落", not on which branch
                ' ran above. It defaults to the target month; RadioButton2 moves it one month
                ' earlier and RadioButton3 one month later.
                If 0 < InStr(s支払方法, "引落") Then
                    .口座振替_開始日 = Me.m対象年月1日
                    If RadioButton2.Checked Then
                        .口座振替_開始日 = fc.d日付関係.翌月または前月(m対象年月1日, -1)
                    ElseIf RadioButton3.Checked Then
                        .口座振替_開始日 = fc.d日付関係.翌月または前月(m対象年月1日, 1)
                    End If
                End If

            End If

        End With

        ' Each row the SelectAppend enumeration yields gets one appended record. Its columns are
        ' filled by reflection over the public fields of cデータ_利用者_基本.
        For Each ado As FCLib.cAdo In New FCLib.SelectAppend("M_利用者_個人", adoObj)

            ado.Append()
            ado.Save_1レコード(my利用者, GetType(cデータ_利用者_基本).GetFields())

        Next

        ' The office chosen in ComboBox5 supplies the support-provider number, its A1–A8 service
        ' flags are tested below, and its update key is used later to reload its full record.
        myサービス事業所 = mCashManager.Get_サービス事業所情報_PK_Key(CType(Me.ComboBox5.SelectedItem, FCLib.cComboData).内部キー)

        Dim myData_利用者_被保 As New cデータ_利用者_被保

        For Each ado As FCLib.cAdo In New FCLib.SelectAppend("M_利用者情報_被保険者証", adoObj)

            With myData_利用者_被保
                .更新キー = System.Guid.NewGuid.ToString
                .FK_利用者 = my利用者.PK_利用者
                .保険者番号 = m利用者登録後の保険者番号


                ' CheckBox2 replaces the first character with "H", so "0000130509" becomes
                ' "H000130509". The field itself is overwritten, so the second certificate,
                ' public-expense and burden records all carry this form.
                If Me.CheckBox2.Checked Then
                    m利用者登録後の被保険者番号 = "H" + Mid(m利用者登録後の被保険者番号, 2)
                End If


                .被保険者番号 = m利用者登録後の被保険者番号
                .認定申請_状態 = m利用者登録後の申請区分
                .表示_有効期間_開始 = m利用者登録後の認定の有効期間開始
                .表示_有効期間_終了 = m利用者登録後の認定の有効期間終了
                .認定の有効期間_開始 = .表示_有効期間_開始
                .認定の有効期間_終了 = .表示_有効期間_終了


                .要介護状態区分等 = m利用者登録後の要介護度

                ' A level containing "事業" gets no displayed end, and its certification end is set
                ' to a fixed far-future date.
                If 0 < InStr(.要介護状態区分等, "事業") Then
                    .表示_有効期間_終了 = Nothing
                    .認定の有効期間_終了 = #12/31/2099#
                End If

                .支援事業者_番号1 = myサービス事業所.事業所番号
                ' The notification date is the first day of the certification start month.
                .支援事業者_名称1_届出年月日 = fc.d日付関係.月初(m利用者登録後の認定の有効期間開始)

                ' For levels containing "支援" or "事業", a regional support center is chosen from the
                ' cached offices; otherwise the center number is left unset.
                If (0 < InStr(.要介護状態区分等, "支援")) OrElse (0 < InStr(.要介護状態区分等, "事業")) Then

                    Dim my自社_サービス事業所 As cCashJigyosyo = Nothing
                    If "" <> mCashManager.mJisyaJoho.自己_PK_事業所_46 Then
                        my自社_サービス事業所 = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.mJisyaJoho.自己_PK_事業所_46)
                    End If


                    Dim myサービス事業所2 As cCashJigyosyo = Nothing
                    ' The entry with an empty key is skipped. Only the first test reads the
                    ' scanned office. The A1–A8 tests read the office selected in ComboBox5, so
                    ' when any of those is set, every scanned office passes.
                    For Each kvp As KeyValuePair(Of String, cCashJigyosyo) In mCashManager.mDicJigyosyo
                        If "" = kvp.Key Then
                            Continue For
                        End If
                        With kvp.Value

                            If (.GetTantoService(cCashJigyosyo.EnmTantoService.介護予防支援)) OrElse
                            (myサービス事業所.GetTantoService("A1")) OrElse
                            (myサービス事業所.GetTantoService("A2")) OrElse
                            (myサービス事業所.GetTantoService("A3")) OrElse
                            (myサービス事業所.GetTantoService("A4")) OrElse
                            (myサービス事業所.GetTantoService("A5")) OrElse
                            (myサービス事業所.GetTantoService("A6")) OrElse
                            (myサービス事業所.GetTantoService("A7")) OrElse
                            (myサービス事業所.GetTantoService("A8")) Then
                                If .PK_サービス事業者 <> "9999999999_0" Then



                                    ' The own-company office and the fixed key "9999999999_0" are
                                    ' excluded, and the name must contain "包括". The loop does not
                                    ' stop at a match, so the last match in dictionary order wins.
                                    If my自社_サービス事業所 Is Nothing OrElse my自社_サービス事業所.PK_サービス事業者 <> .PK_サービス事業者 Then
                                        '予防：自社の事業所以外
                                        If 0 < InStr(.名称, "包括") Then
                                            myサービス事業所2 = kvp.Value
                                        End If
                                    End If


                                End If
                            End If

                        End With
                    Next

                    ' In the 包括支援版 edition the own office replaces any match, even when the own
                    ' office is Nothing.
                    If m認証.Is包括支援版 Then
                        myサービス事業所2 = my自社_サービス事業所

                    End If

                    ' If nothing was found, the fallback is the own-company office list for
                    ' 介護予防支援, and if that is empty, the fixed key.
                    If myサービス事業所2 IsNot Nothing Then
                        .地域包括支援センター事業者番号 = myサービス事業所2.PK_サービス事業者
                    Else
                        If "" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(en.サービス種類.介護予防支援) Then
                            .地域包括支援センター事業者番号 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(en.サービス種類.介護予防支援)
                        Else
                            .地域包括支援センター事業者番号 = "9999999999_0"
                        End If
                    End If
                End If

                ' The first character of ComboBox6 is narrowed to half-width, so full-width and
                ' half-width "2" compare equal. Codes 2 and 3 add a restriction that runs from the
                ' target month to the month-end one year later, because adding 100 to a yyyyMM
                ' integer adds one year. Code 2 sets a rate of 80 and code 3 a rate of 70.
                Dim 上限管理 As String = StrConv(Mid(DirectCast(ComboBox6.SelectedItem, String), 1, 1), VbStrConv.Narrow)
                If 上限管理 = "2" OrElse 上限管理 = "3" Then
                    .給付制限_区分1 = "給付額減額等"
                    .給付制限_内容1開始日付 = m対象年月1日
                    .給付制限_内容1終了日付 = fc.d日付関係.西暦YM_Int2Date月末(fc.d日付関係.西暦YM_Int(m対象年月1日) + 100)
                    If 上限管理 = "2" Then
                        .給付制限_給付率1 = 80
                    Else
                        .給付制限_給付率1 = 70
                    End If
                End If

            End With

            ado.Append()
            ado.Save_1レコード(myData_利用者_被保, myData_利用者_被保.GetType.GetFields())

            ' The second certificate is written only when CheckBox1 is checked and the two
            ' selected levels differ. It reuses the first record's insurer and insured numbers.
            If Me.CheckBox1.Checked AndAlso DirectCast(ComboBox1.SelectedItem, String) <> DirectCast(ComboBox2.SelectedItem, String) Then


                Dim myData_利用者_被保2 As New cデータ_利用者_被保

                With myData_利用者_被保2


                    .更新キー = System.Guid.NewGuid.ToString
                    .FK_利用者 = my利用者.PK_利用者
                    .保険者番号 = myData_利用者_被保.保険者番号

                    .被保険者番号 = myData_利用者_被保.被保険者番号
                    .認定申請_状態 = "4.認定済（新規）"

                    ' Today's day of month is clamped to 2..28 so it exists in every month and
                    ' never falls on the 1st; day 31 becomes 28 and day 1 becomes 2. The start
                    ' date is that day in the target month, and the end is the month-end five
                    ' months later.
                    Dim iDD As Integer = fc.d日付関係.日付D_Int(fc.d日付関係.当日(False))
                    If iDD = 1 Then
                        iDD = 2
                    ElseIf 28 < iDD Then
                        iDD = 28
                    End If
                    .表示_有効期間_開始 = fc.d日付関係.西暦YMD_Date日指定(m対象年月1日, iDD)
                    .表示_有効期間_終了 = fc.d日付関係.月末(fc.d日付関係.翌月または前月(.表示_有効期間_開始, (5)))
                    .認定の有効期間_開始 = .表示_有効期間_開始
                    .認定の有効期間_終了 = .表示_有効期間_終了

                    .要介護状態区分等 = DirectCast(ComboBox2.SelectedItem, String)

                    If 0 < InStr(.要介護状態区分等, "事業") Then
                        .表示_有効期間_終了 = Nothing
                        .認定の有効期間_終了 = #12/31/2099#
                    End If

                    '予防キーは無視して、２番めの要介護状態区分等を設定
                    .支援事業者_番号1 = myサービス事業所.事業所番号
                    ' The notification date still comes from the first certificate's start, not
                    ' from this record's own start.
                    .支援事業者_名称1_届出年月日 = fc.d日付関係.月初(m利用者登録後の認定の有効期間開始)

                    ' The center is chosen by the same rules as for the first certificate.
                    If (0 < InStr(.要介護状態区分等, "支援")) OrElse (0 < InStr(.要介護状態区分等, "事業")) Then

                        Dim my自社_サービス事業所 As cCashJigyosyo = Nothing
                        If "" <> mCashManager.mJisyaJoho.自己_PK_事業所_46 Then
                            my自社_サービス事業所 = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.mJisyaJoho.自己_PK_事業所_46)
                        End If


                        Dim myサービス事業所2 As cCashJigyosyo = Nothing
                        For Each kvp As KeyValuePair(Of String, cCashJigyosyo) In mCashManager.mDicJigyosyo
                            If "" = kvp.Key Then
                                Continue For
                            End If
                            With kvp.Value


                                If (.GetTantoService(cCashJigyosyo.EnmTantoService.介護予防支援)) OrElse
                            (myサービス事業所.GetTantoService("A1")) OrElse
                            (myサービス事業所.GetTantoService("A2")) OrElse
                            (myサービス事業所.GetTantoService("A3")) OrElse
                            (myサービス事業所.GetTantoService("A4")) OrElse
                            (myサービス事業所.GetTantoService("A5")) OrElse
                            (myサービス事業所.GetTantoService("A6")) OrElse
                            (myサービス事業所.GetTantoService("A7")) OrElse
                            (myサービス事業所.GetTantoService("A8")) Then
                                    If .PK_サービス事業者 <> "9999999999_0" Then


                                        If my自社_サービス事業所 Is Nothing OrElse my自社_サービス事業所.PK_サービス事業者 <> .PK_サービス事業者 Then
                                            '予防：自社の事業所以外
                                            If 0 < InStr(.名称, "包括") Then
                                                myサービス事業所2 = kvp.Value
                                            End If
                                        End If


                                    End If
                                End If

                            End With
                        Next

                        If m認証.Is包括支援版 Then
                            myサービス事業所2 = my自社_サービス事業所

                        End If

                        If myサービス事業所2 IsNot Nothing Then
                            .地域包括支援センター事業者番号 = myサービス事業所2.PK_サービス事業者
                        Else
                            If "" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(en.サービス種類.介護予防支援) Then
                                .地域包括支援センター事業者番号 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(en.サービス種類.介護予防支援)
                            Else
                                .地域包括支援センター事業者番号 = "9999999999_0"
                            End If
                        End If
                    End If

                    ' The restriction uses the same ComboBox6 rule as the first certificate.
                    Dim 上限管理2 As String = StrConv(Mid(DirectCast(ComboBox6.SelectedItem, String), 1, 1), VbStrConv.Narrow)
                    If 上限管理2 = "2" OrElse 上限管理2 = "3" Then
                        .給付制限_区分1 = "給付額減額等"
                        .給付制限_内容1開始日付 = m対象年月1日
                        .給付制限_内容1終了日付 = fc.d日付関係.西暦YM_Int2Date月末(fc.d日付関係.西暦YM_Int(m対象年月1日) + 100)
                        If 上限管理2 = "2" Then
                            .給付制限_給付率1 = 80
                        Else
                            .給付制限_給付率1 = 70
                        End If
                    End If

                End With

                ' This record goes through the same enumerated ado, right after the first
                ' certificate.
                ado.Append()
                ado.Save_1レコード(myData_利用者_被保2, myData_利用者_被保2.GetType.GetFields())

            End If

        Next

        ' Either checkbox triggers a single public-expense record for the target month only.
        If Me.CheckBox2.Checked OrElse Me.CheckBox3.Checked Then


            For Each ado As FCLib.cAdo In New FCLib.SelectAppend("M_利用者情報_公費", adoObj)
                Dim myData_利用者_公費 As New cデータ_利用者_公費
                With myData_利用者_公費
                    .更新キー = System.Guid.NewGuid.ToString
                    .FK_利用者 = my利用者.PK_利用者
                    .保険者番号 = myData_利用者_被保.保険者番号

                    .被保険者番号 = myData_利用者_被保.被保険者番号
                    ' Both numbers are "12" plus the tail of the timestamp text, starting at
                    ' character 9 for the payer and character 10 for the recipient. If the text is
                    ' 14 digits, they get 6 and 5 digits after "12".
                    .公費負担者番号 = "12" + Mid(fc.d日付関係.__西暦YYYYMMDDHHMMSS_内部用(fc.d日付関係.当日(False)), (8) + 1)
                    .公費受給者番号 = "12" + Mid(fc.d日付関係.__西暦YYYYMMDDHHMMSS_内部用(fc.d日付関係.当日(False)), (9) + 1)

                    .有効期間_開始 = Me.m対象年月1日
                    .有効期間_終了 = fc.d日付関係.月末(.有効期間_開始)
                    .制度 = "12:1"
                End With

                ado.Append()
                ado.Save_1レコード(myData_利用者_公費, myData_利用者_公費.GetType.GetFields())
            Next

        End If

        ' CheckBox5 adds a burden-reduction record valid until a 30 June. A start month of June or
        ' later ends in the following year; January to May ends in the same year.
        If Me.CheckBox5.Checked Then


            For Each ado As FCLib.cAdo In New FCLib.SelectAppend("T_利用者情報_負担額", adoObj)
                Dim myData_利用者_負担 As New cデータ_利用者_負担
                With myData_利用者_負担

                    .更新キー = System.Guid.NewGuid.ToString
                    .FK_利用者 = my利用者.PK_利用者
                    .保険者番号 = myData_利用者_被保.保険者番号

                    .被保険者番号 = myData_利用者_被保.被保険者番号
                    .助成費の支給方法 = "国保連"

                    .有効期間_開始 = Me.m対象年月1日

                    If 6 <= fc.d日付関係.西暦M_Int(.有効期間_開始) Then
                        .有効期間_終了 = FCLib.DateJp.CDate(fc.d日付関係.西暦Y_Int(.有効期間_開始) + 1 & "-06-30")

                    Else
                        .有効期間_終了 = FCLib.DateJp.CDate(fc.d日付関係.西暦Y_Int(.有効期間_開始) + 0 & "-06-30")
                    End If
                    .制度 = "3.利用者負担額減額・免除等"
                    .種類11_訪問介護 = True
                    .種類12_訪問入浴 = True
                    .種類13_訪問看護 = True
                    .種類14_訪問リハ = True
                    .種類15_通所介護 = True
                    .種類16_通所リハ = True
                    .種類17_用具貸与 = True
                    .種類31_療養指導 = True
                    .種類71_地域密着夜間対応訪問介護 = True
                    .種類72_地域密着通所介護 = True
                    .種類73_小規模多機能 = True
                    .種類77_複合型サービス = True

                    .利用者負担割合_小数点付き = "100.0"

                End With

                ado.Append()
                ado.Save_1レコード(myData_利用者_負担, myData_利用者_負担.GetType.GetFields())
            Next

        End If


        ' Any entry past index 0 adds a record for facility meal and room limits.
        If 0 < ComboBox3.SelectedIndex Then
            For Each ado As FCLib.cAdo In New FCLib.SelectAppend("T_利用者情報_負担額", adoObj)
                Dim myData_利用者_負担 As New cデータ_利用者_負担
                With myData_利用者_負担

                    .更新キー = System.Guid.NewGuid.ToString
                    .FK_利用者 = my利用者.PK_利用者
                    .保険者番号 = myData_利用者_被保.保険者番号

                    .被保険者番号 = myData_利用者_被保.被保険者番号
                    .助成費の支給方法 = "受領委任払い (自社)"

                    .有効期間_開始 = Me.m対象年月1日

                    If 6 <= fc.d日付関係.西暦M_Int(.有効期間_開始) Then
                        .有効期間_終了 = FCLib.DateJp.CDate(fc.d日付関係.西暦Y_Int(.有効期間_開始) + 1 & "-06-30")

                    Else
                        .有効期間_終了 = FCLib.DateJp.CDate(fc.d日付関係.西暦Y_Int(.有効期間_開始) + 0 & "-06-30")
                    End If
                    .制度 = "4.特定入所者介護サービス費等"
                    .種類21_短期生活 = True
                    .種類22_短期老健 = True
                    .種類51_老人福祉施設 = True
                    .種類52_老人保健施設 = True


                    Dim s3段目 As String = DirectCast(ComboBox3.SelectedItem, String)


                    ' The defaults apply unless the text contains "第二" or "第三". For "第三" in the
                    ' 特養版 edition the values are food 650, traditional room 820, unit room 1640,
                    ' unit semi-private 1310 and multi-bed 320.
                    Dim 食費2 As Integer = 300

                    Dim 部屋の利用2 As Integer = CType(IIf(fc.Is特養版, 320, 490), Integer)

                    Dim 多床室 As Integer = 0

                    Dim ユニット型個室 As Integer = 820

                    Dim ユニット型準個室 As Integer = 490
                    If 0 < InStr(s3段目, "第二") Then
                        食費2 = 390
                        部屋の利用2 = CType(IIf(fc.Is特養版, 420, 490), Integer)
                        多床室 = 320
                    ElseIf 0 < InStr(s3段目, "第三") Then
                        食費2 = 650
                        部屋の利用2 = CType(IIf(fc.Is特養版, 820, 1310), Integer)
                        ユニット型個室 = 1640
                        ユニット型準個室 = 1310
                        多床室 = 320
                    End If

                    .特定負担限度額_食費 = 食費2
                    .特定負担限度額_従来型個室 = 部屋の利用2
                    .特定負担限度額_多床室 = 多床室
                    .特定負担限度額_ユニット型個室 = ユニット型個室
                    .特定負担限度額_ユニット型準個室 = ユニット型準個室

                End With

                ado.Append()
                ado.Save_1レコード(myData_利用者_負担, myData_利用者_負担.GetType.GetFields())
            Next

        End If



        ' Every row of the company table is loaded into the same object in turn.
        my利用者_自社情報 = New cデータ_登録_自社情報

        For Each ado As FCLib.cAdo In New FCLib.SelectAll("M_登録情報_自社", "", "", adoObj)
            ado.Load_1レコード(my利用者_自社情報, my利用者_自社情報.GetType.GetFields())
        Next

        Dim 自社_PK_事業所 As String = my利用者_自社情報.自己_PK_事業所_43

        my利用者_事業所情報 = New cデータ_登録_事業所

        ' The chosen office's record is reloaded by its update key, and only the first row is
        ' read. Each service-type column name supplies its index from its third and fourth
        ' characters, so a name whose characters there are "15" sets flag 15.
        For Each ado As FCLib.cAdo In New FCLib.SelectAll("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(myサービス事業所.更新キー, False), "", Nothing)

            ado.Load_1レコード(my利用者_事業所情報, my利用者_事業所情報.GetType.GetFields())

            For Each sサービス種類 As String In m事業所情報_サービス種類_項目名List
                my利用者_事業所情報.サービス種類nn_種類(fc.ToInt(Mid(sサービス種類, 3, 2), False)) = ado.GetBoolean(sサービス種類)
            Next
            Exit For

        Next

        ' With no office row the method returns here. The personal and certificate records are
        ' already written, so the registration counter is stored too; the charges and the initial
        ' settings are left unchanged.
        If "" = my利用者_事業所情報.PK_サービス事業者 Then

            MsgBox("自社の事業所情報なし")
            For Each ado As FCLib.cAdo In New FCLib.SelectUpdate("K_管理情報", "", adoObj)
                ado.SetInt("登録番号", i)
                ado.Update()
            Next
            Return True
        End If

        ' These flags record what now exists; the early exit above leaves them unchanged.
        mIs自社情報_登録済み = True
        mIs事業所情報_登録済み = True


        '-----------------------------
        'お食事代情報追加

        Dim my利用者_保険外サービス As New cデータ_登録_保険外サービス

        ' The lunch charge takes the first code in the list not already in the table. If every
        ' code exists, 課金コード stays unset and the record is still saved.
        If mIsデイの食費未登録 Then

            Dim s課金コードList As New FCLib.cSqlString
            With my利用者_保険外サービス

                s課金コードList.Add("100101", "", ",", "")
                s課金コードList.Add("110101", "", ",", "")
                s課金コードList.Add("120101", "", ",", "")
                s課金コードList.Add("130101", "", ",", "")
                s課金コードList.Add("140101", "", ",", "")
                s課金コードList.Add("198761", "", ",", "") '複合用昼食

                For Each s登録課金コード As String In s課金コードList.List

                    Dim b As Boolean = False

                    ' Finding any row with this code sets b, which moves the search on to the next
                    ' code.
                    For Each ado As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_保険外サービス", "課金コード = " & "'" & s登録課金コード & "'", adoObj)
                        b = True
                    Next

                    If b = False Then
                        .課金コード = s登録課金コード

                        Exit For
                    End If
                Next

                ' The update key is set only in this branch, and the initial-settings block below
                ' runs only when it is non-empty.
                .更新キー = System.Guid.NewGuid.ToString

                .有効フラグ = True
                .課金名称 = "昼食"
                .名称カナ = "ﾁｭｳｼｮｸ"
                .分類 = "お食事"
                .介護保険サービス種類との関連 = "2.あり"
                .金額 = 500

                .種類15_通所介護 = True
                .種類16_通所リハ = True
                .種類72_地域密着通所介護 = True

            End With

            For Each ado As FCLib.cAdo In New FCLib.SelectAppend("M_登録情報_保険外サービス", adoObj)
                ado.Append()
                ado.Save_1レコード(my利用者_保険外サービス, my利用者_保険外サービス.GetType.GetFields())
                mIs課金情報_登録済み = True
            Next

        End If
        '-----------------------------
        If mIs保険外単独サービス未登録 Then

            ' The standalone charge is tied to the reloaded office and uses its own code list with
            ' the same first-free search. No update key is set for it.
            Dim my利用者_保険外単独 As New cデータ_登録_保険外サービス
            With my利用者_保険外単独
                .FK_サービス事業者 = my利用者_事業所情報.PK_サービス事業者


                Dim s課金コードList2 As New FCLib.cSqlString
                s課金コードList2.Add("900101", "", ",", "")
                s課金コードList2.Add("910101", "", ",", "")
                s課金コードList2.Add("920101", "", ",", "")
                s課金コードList2.Add("930101", "", ",", "")
                s課金コードList2.Add("940101", "", ",", "")
                s課金コードList2.Add("987651", "", ",", "") '複合単独

                For Each s登録課金コード As String In s課金コードList2.List

                    Dim b As Boolean = False

                    For Each ado As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_保険外サービス", "課金コード = " & "'" & s登録課金コード & "'", adoObj)
                        b = True
                    Next

                    If b = False Then
                        .課金コード = s登録課金コード

                        Exit For
                    End If
                Next


                .有効フラグ = True
                .課金名称 = "保険外単独1"
                .名称カナ = "ﾎｹﾝｶﾞｲﾀﾝﾄﾞｸ1"
                .分類 = "その他"
                .介護保険サービス種類との関連 = "1.なし"
                .金額 = 1500
                .料金計算単位 = "1.１回毎"

            End With

            For Each ado As FCLib.cAdo In New FCLib.SelectAppend("M_登録情報_保険外サービス", adoObj)

                ado.Append()
                ado.Save_1レコード(my利用者_保険外単独, my利用者_保険外単独.GetType.GetFields())
                mIs課金情報_登録済み = True

            Next
        End If
        '-----------------------------

        If my利用者_保険外サービス.更新キー <> "" Then
            ' This block runs only when the lunch charge was created above. The existing
            ' initial-settings row, if any, is loaded first so the values not changed here are
            ' written back as they were.
            Dim my初期値 As New cデータ_登録_初期値情報

            For Each ado As FCLib.cAdo In New FCLib.SelectAll("M_初期値情報", "", "", adoObj)
                ado.Load_1レコード(my初期値, my初期値.GetType.GetFields())
            Next

            If mIsデイの食費未登録 Then

                ' Before encoding, the value is the category, a tab, the code and a carriage
                ' return, for example "お食事", Tab, "100101", Cr.
                Dim s課金情報2 As String = fc.s文字関係.EncodeChar(my利用者_保険外サービス.分類 & ControlChars.Tab + my利用者_保険外サービス.課金コード & ControlChars.Cr, True)
                With my初期値
                    .通所_課金情報 = s課金情報2
                    .通所_65_課金情報 = s課金情報2
                    ' These lines read 通所_課金情報 just after it was set, so all six day-service
                    ' fields get the same value.
                    .通所_16_課金情報 = my初期値.通所_課金情報
                    .通所_66_課金情報 = my初期値.通所_課金情報
                    .通所_72_課金情報 = my初期値.通所_課金情報
                    .通所_74_課金情報 = my初期値.通所_課金情報

                End With
            End If

            ' An empty update key means no row was loaded, so a new row is appended; otherwise the
            ' existing row is overwritten.
            If "" = my初期値.更新キー Then
                For Each ado As FCLib.cAdo In New FCLib.SelectAppend("M_初期値情報", adoObj)
                    ado.Append()
                    ado.Save_1レコード(my初期値, my初期値.GetType.GetFields())
                Next

            Else
                For Each ado As FCLib.cAdo In New FCLib.SelectUpdate("M_初期値情報", "", adoObj)
                    ado.Save_1レコード(my初期値, my初期値.GetType.GetFields())
                Next
            End If

            mIs初期値情報_登録済み = True

        End If
        '-----------------------------


        '登録番号
        For Each ado As FCLib.cAdo In New FCLib.SelectUpdate("K_管理情報", "", adoObj)
            ' Storing i here means the next registration reads i and produces key i+1.
            ado.SetInt("登録番号", i)
            ado.Update()
        Next

        Return True

    End Function


#End Region

End Class
