' These maintenance patches rewrite stored registration data in place. The first walks
' service-provider rows, skips keys the caller passes in, and fills new detail fields only for
' service kinds the row has switched on. It also carries fiscal-year facility categories forward
' and turns numeric codes into labelled values, then saves a row only when its flag was raised.
' The others add one holiday row, re-save rate data for each insurer, and switch on every
' service-kind column for public-expense rows under two system codes. Each Boolean patch returns
' True once it finishes, and none of them reads the label or progress bar.
Option Strict Off
Option Explicit On

Partial Module mMaintenance

    ''' <summary>
    ''' Migrates each provider row whose PK_サービス事業者 is not in existingPks, so providers the caller
    ''' lists keep their current values. Each step below checks a service-kind flag first, which
    ''' means fields of service kinds that are off are never touched.
    ''' </summary>
    Private Sub Patch_V7データ移行_事業所情報(ByVal adoObj As FCLib.cAdo, ByVal existingPks As List(Of String))

        ' Opens the provider table with an empty condition through adoObj and returns each row as
        ' its own cAdo. That row is then read, written and saved on its own.
        For Each m As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", "", adoObj)
            If existingPks.Contains(m.GetString("PK_サービス事業者")) Then Continue For

            ' Gates the single Update at the end of the row, so a row with nothing to change is
            ' not written back.
            Dim updated As Boolean = False

            ' Each entry is a triple of service-kind flag column, detail column and value to
            ' write.
            Dim pairs As New List(Of String())

            ' デフォルトを「なし」に設定するもの
            pairs.Add({"種類43_サービス計画", "詳細_ｻｰﾋﾞｽ計画_特定事業所加算Ⅳ", cVal._1なし})
            pairs.Add({"種類43_サービス計画", "詳細_ｻｰﾋﾞｽ計画_ターミナルケアマネジメント加算", cVal._1なし})
            pairs.Add({"種類31_療養指導", "詳細_療養指導_特別地域", cVal._1なし})
            pairs.Add({"種類31_療養指導", "詳細_療養指導_中山間地域加算_地域", cVal._1非該当})
            pairs.Add({"種類31_療養指導", "詳細_療養指導_中山間地域加算_規模", cVal._1非該当})
            pairs.Add({"種類34_介護予防療養指導", "詳細_介護予防療養指導_特別地域", cVal._1なし})
            pairs.Add({"種類34_介護予防療養指導", "詳細_介護予防療養指導_中山間地域加算_地域", cVal._1非該当})
            pairs.Add({"種類34_介護予防療養指導", "詳細_介護予防療養指導_中山間地域加算_規模", cVal._1非該当})
            pairs.Add({"種類11_訪問介護", "詳細_訪問介護_共生型サービス_居宅", cVal._1なし})
            pairs.Add({"種類11_訪問介護", "詳細_訪問介護_共生型サービス_重度訪問", cVal._1なし})
            pairs.Add({"種類14_訪問リハ", "詳細_訪問リハ_特別地域", cVal._1なし})
            pairs.Add({"種類14_訪問リハ", "詳細_訪問リハ_中山間地域加算_地域", cVal._1非該当})
            pairs.Add({"種類14_訪問リハ", "詳細_訪問リハ_中山間地域加算_規模", cVal._1非該当})
            pairs.Add({"種類64_介護予防訪問リハ", "詳細_介護予防訪問リハ_特別地域", cVal._1なし})
            pairs.Add({"種類64_介護予防訪問リハ", "詳細_介護予防訪問リハ_中山間地域加算_地域", cVal._1非該当})
            pairs.Add({"種類64_介護予防訪問リハ", "詳細_介護予防訪問リハ_中山間地域加算_規模", cVal._1非該当})
            pairs.Add({"種類64_介護予防訪問リハ", "詳細_介護予防訪問リハ_リハビリマネジメント加算", cVal._1なし})
            pairs.Add({"種類64_介護予防訪問リハ", "詳細_介護予防訪問リハ_事業所評価申出", cVal._1なし})
            pairs.Add({"種類64_介護予防訪問リハ", "詳細_介護予防訪問リハ_事業所評価", cVal._1なし})
            pairs.Add({"種類15_通所介護", "詳細_通所介護_共生型サービス_生活", cVal._1なし})
            pairs.Add({"種類15_通所介護", "詳細_通所介護_共生型サービス_自立", cVal._1なし})
            pairs.Add({"種類15_通所介護", "詳細_通所介護_共生型サービス_児童", cVal._1なし})
            pairs.Add({"種類15_通所介護", "詳細_通所介護_共生型サービス_デイ", cVal._1なし})
            pairs.Add({"種類15_通所介護", "詳細_通所介護_生活相談員配置等加算", cVal._1なし})
            pairs.Add({"種類15_通所介護", "詳細_通所介護_生活機能向上連携加算", cVal._1なし})
            pairs.Add({"種類15_通所介護", "詳細_通所介護_個別機能訓練体制Ⅰ", cVal._1なし})
            pairs.Add({"種類15_通所介護", "詳細_通所介護_個別機能訓練体制Ⅱ", cVal._1なし})
            pairs.Add({"種類15_通所介護", "詳細_通所介護_ADL維持等加算申出", cVal._1なし})
            pairs.Add({"種類15_通所介護", "詳細_通所介護_ADL維持等加算", cVal._1なし})
            pairs.Add({"種類16_通所リハ", "詳細_通所リハ_リハ提供体制加算", cVal._1なし})
            pairs.Add({"種類66_介護予防通所リハ", "詳細_介護予防通所リハ_リハビリマネジメント加算", cVal._1なし})
            pairs.Add({"種類66_介護予防通所リハ", "詳細_介護予防通所リハ_生活行為向上リハビリ実施加算", cVal._1なし})
            pairs.Add({"種類21_短期生活", "詳細_短期生活_共生型サービス_短期", cVal._1なし})
            pairs.Add({"種類21_短期生活", "詳細_短期生活_生活相談員配置等加算", cVal._1なし})
            pairs.Add({"種類21_短期生活", "詳細_短期生活_生活機能向上連携加算", cVal._1なし})
            pairs.Add({"種類21_短期生活", "詳細_短期生活_看護体制加算Ⅰ又はⅢ", cVal._1なし})
            pairs.Add({"種類21_短期生活", "詳細_短期生活_看護体制加算Ⅱ又はⅣ", cVal._1なし})
            pairs.Add({"種類21_短期生活", "詳細_短期生活_介護ロボットの導入", cVal._1なし})
            pairs.Add({"種類21_短期生活", "詳細_短期生活_認知症専門ケア加算", cVal._1なし})
            pairs.Add({"種類22_短期老健", "詳細_短期老健_在宅復帰・在宅療養支援機能加算", cVal._1なし})
            pairs.Add({"種類22_短期老健", "詳細_短期老健_認知症専門ケア加算", cVal._1なし})
            pairs.Add({"種類22_短期老健", "詳細_短期老健_療養体制維持特別加算Ⅱ", cVal._1なし})
            ' Not every default is a なし/非該当 constant. A few fields, such as the meal-hall and
            ' satellite settings, start at the literal "1.基準型".
            pairs.Add({"種類23_短期医療", "詳細_短期医療_食堂の有無", "1.基準型"})
            pairs.Add({"種類23_短期医療", "詳細_短期医療_認知症専門ケア加算", cVal._1なし})
            pairs.Add({"種類27_短期特定施設", "詳細_短期特定施設_若年性認知症利用者受入加算", cVal._1なし})
            pairs.Add({"種類28_短期地域密着型特定施設", "詳細_短期地域密着型特定施設_若年性認知症利用者受入加算", cVal._1なし})
            pairs.Add({"種類24_介護予防短期生活", "詳細_介護予防短期生活_共生型サービス_短期", cVal._1なし})
            pairs.Add({"種類24_介護予防短期生活", "詳細_介護予防短期生活_生活相談員配置等加算", cVal._1なし})
            pairs.Add({"種類24_介護予防短期生活", "詳細_介護予防短期生活_生活機能向上連携加算", cVal._1なし})
            pairs.Add({"種類24_介護予防短期生活", "詳細_介護予防短期生活_認知症専門ケア加算", cVal._1なし})
            pairs.Add({"種類25_介護予防短期老健", "詳細_介護予防短期老健_在宅復帰・在宅療養支援機能加算", cVal._1なし})
            pairs.Add({"種類25_介護予防短期老健", "詳細_介護予防短期老健_認知症専門ケア加算", cVal._1なし})
            pairs.Add({"種類25_介護予防短期老健", "詳細_介護予防短期老健_療養体制維持特別加算Ⅱ", cVal._1なし})
            pairs.Add({"種類26_介護予防短期医療", "詳細_介護予防短期医療_食堂の有無", "1.基準型"})
            pairs.Add({"種類26_介護予防短期医療", "詳細_介護予防短期医療_認知症専門ケア加算", cVal._1なし})
            pairs.Add({"種類73_小規模多機能", "詳細_小規模多機能_若年性認知症利用者受入加算", cVal._1なし})
            pairs.Add({"種類75_介護予防小規模多機能", "詳細_介護予防小規模多機能_若年性認知症利用者受入加算", cVal._1なし})
            pairs.Add({"種類72_地域密着通所介護", "詳細_地域密着通所介護_生活機能向上連携加算", cVal._1なし})
            pairs.Add({"種類74_地域密着通所介護", "詳細_介護予防地域密着通所介護_生活機能向上連携加算", cVal._1なし})
            pairs.Add({"種類77_複合型サービス", "詳細_複合型サービス_サテライト体制", "1.基準型"})
            pairs.Add({"種類77_複合型サービス", "詳細_複合型サービス_若年性認知症利用者受入加算", cVal._1なし})
            pairs.Add({"種類77_複合型サービス", "詳細_複合型サービス_訪問体制強化加算", cVal._1なし})
            pairs.Add({"種類78_地域密着型通所介護", "詳細_78_地域密着型通所介護_共生型サービス_生活", cVal._1なし})
            pairs.Add({"種類78_地域密着型通所介護", "詳細_78_地域密着型通所介護_共生型サービス_自立", cVal._1なし})
            pairs.Add({"種類78_地域密着型通所介護", "詳細_78_地域密着型通所介護_共生型サービス_児童", cVal._1なし})
            pairs.Add({"種類78_地域密着型通所介護", "詳細_78_地域密着型通所介護_共生型サービス_デイ", cVal._1なし})
            pairs.Add({"種類78_地域密着型通所介護", "詳細_78_地域密着型通所介護_生活相談員配置等加算", cVal._1なし})
            pairs.Add({"種類78_地域密着型通所介護", "詳細_78_地域密着型通所介護_生活機能向上連携加算", cVal._1なし})
            pairs.Add({"種類78_地域密着型通所介護", "詳細_78_地域密着型通所介護_個別機能訓練体制Ⅰ", cVal._1なし})
            pairs.Add({"種類78_地域密着型通所介護", "詳細_78_地域密着型通所介護_個別機能訓練体制Ⅱ", cVal._1なし})
            pairs.Add({"種類78_地域密着型通所介護", "詳細_78_地域密着型通所介護_ADL維持等加算申出", cVal._1なし})
            pairs.Add({"種類78_地域密着型通所介護", "詳細_78_地域密着型通所介護_ADL維持等加算", cVal._1なし})

            ' The detail field is overwritten whether or not it already holds a value, but only
            ' when the row's flag column reads True.
            For Each pair As String() In pairs
                If m.GetBoolean(pair(0)) Then
                    m.SetString(pair(1), pair(2))
                    updated = True
                End If
            Next

            ' Fills the new fiscal-year facility category only when the 平成30年度 field is still
            ' empty. It takes the newest non-empty value from 29, then 28, then 27. Example: 29 is
            ' empty and 28 holds X, so X is copied into 30, 31 and 32. If all three older fields
            ' are empty, the three new fields are written as empty strings.
            Dim _value As String = String.Empty
            If m.GetBoolean("種類15_通所介護") Then
                If "" = m.GetString("詳細_通所介護_平成30年度_施設区分") Then
                    _value = m.GetString("詳細_通所介護_平成29年度_施設区分")
                    If "" = _value Then
                        _value = m.GetString("詳細_通所介護_平成28年度_施設区分")
                        If "" = _value Then
                            _value = m.GetString("詳細_通所介護_平成27年度_施設区分")
                        End If
                    End If
                    m.SetString("詳細_通所介護_平成30年度_施設区分", _value)
                    m.SetString("詳細_通所介護_平成31年度_施設区分", _value)
                    m.SetString("詳細_通所介護_平成32年度_施設区分", _value)
                    updated = True
                End If
            End If
            ' Cleared so that the day-care rehab block below starts fresh rather than reusing the
            ' day-care value.
            _value = String.Empty
            ' Same fallback chain as the day-care block, applied to the 通所リハ year fields.
            If m.GetBoolean("種類16_通所リハ") Then
                If "" = m.GetString("詳細_通所リハ_平成30年度_施設区分") Then
                    _value = m.GetString("詳細_通所リハ_平成29年度_施設区分")
                    If "" = _value Then
                        _value = m.GetString("詳細_通所リハ_平成28年度_施設区分")
                        If "" = _value Then
                            _value = m.GetString("詳細_通所リハ_平成27年度_施設区分")
                        End If
                    End If
                    m.SetString("詳細_通所リハ_平成30年度_施設区分", _value)
                    m.SetString("詳細_通所リハ_平成31年度_施設区分", _value)
                    m.SetString("詳細_通所リハ_平成32年度_施設区分", _value)
                End If
                updated = True
            End If

            ' Splits the old single training-system code into two flags. Code 3 sets only Ⅰ, code
            ' 4 sets only Ⅱ, and code 5 sets both. Any other result of ToInt leaves both at なし.
            ' These writes replace the defaults the triple loop just set for the same two fields.
            Dim v1 As String = cVal._1なし
            Dim v2 As String = cVal._1なし
            If m.GetBoolean("種類15_通所介護") Then
                Select Case FCLib.fc.ToInt(m.GetString("詳細_通所介護_機能訓練体制"), False)
                    Case 3 : v1 = cVal._2あり : v2 = cVal._1なし
                    Case 4 : v1 = cVal._1なし : v2 = cVal._2あり
                    Case 5 : v1 = cVal._2あり : v2 = cVal._2あり
                End Select
                m.SetString("詳細_通所介護_個別機能訓練体制Ⅰ", v1)
                m.SetString("詳細_通所介護_個別機能訓練体制Ⅱ", v2)
            End If

            ' Reset so the community day-care block does not inherit the Ⅰ/Ⅱ choice made for 種類15.
            v1 = cVal._1なし
            v2 = cVal._1なし
            ' Same code-to-flags mapping as above, read from and written to the 78 community
            ' day-care fields.
            If m.GetBoolean("種類78_地域密着型通所介護") Then
                Select Case FCLib.fc.ToInt(m.GetString("詳細_78_地域密着型通所介護_機能訓練体制"), False)
                    Case 3 : v1 = cVal._2あり : v2 = cVal._1なし
                    Case 4 : v1 = cVal._1なし : v2 = cVal._2あり
                    Case 5 : v1 = cVal._2あり : v2 = cVal._2あり
                End Select
                m.SetString("詳細_78_地域密着型通所介護_個別機能訓練体制Ⅰ", v1)
                m.SetString("詳細_78_地域密着型通所介護_個別機能訓練体制Ⅱ", v2)
            End If

            If m.GetBoolean("種類21_短期生活") Then
                ' Converts the two Boolean default-value columns into labelled choices: True gives
                ' "2.加算Ⅰ" or "2.加算Ⅱ", and False gives なし. These writes replace the defaults set in
                ' the triple loop.
                m.SetString("詳細_短期生活_看護体制加算Ⅰ又はⅢ", If(m.GetBoolean("詳細_短期生活_看護体制加算_デフォルト値_加算1"), "2.加算Ⅰ", cVal._1なし))
                m.SetString("詳細_短期生活_看護体制加算Ⅱ又はⅣ", If(m.GetBoolean("詳細_短期生活_看護体制加算_デフォルト値_加算2"), "2.加算Ⅱ", cVal._1なし))
                updated = True
            End If
            If m.GetBoolean("種類13_訪問看護") Then
                ' Only a stored code that parses to 2 is relabelled as cVal._2加算Ⅱ. Any other code
                ' is left as it is and does not mark the row.
                If 2 = FCLib.fc.ToInt(m.GetString("詳細_訪問看護_看護体制強化加算"), False) Then
                    m.SetString("詳細_訪問看護_看護体制強化加算", cVal._2加算Ⅱ)
                    updated = True
                End If
            End If
            If m.GetBoolean("種類21_短期生活") Then
                ' A night-staff code of 2 becomes the combined "2.加算Ⅰ・加算Ⅱ" label. Other codes stay
                ' unchanged.
                If 2 = FCLib.fc.ToInt(m.GetString("詳細_短期生活_夜勤職員配置加算"), False) Then
                    m.SetString("詳細_短期生活_夜勤職員配置加算", "2.加算Ⅰ・加算Ⅱ")
                    updated = True
                End If
            End If
            If m.GetBoolean("種類72_地域密着通所介護") Then
                ' A facility code of 3 is rewritten as "3.共用型" for community day care. The
                ' preventive variant below does the same with its own field.
                If 3 = FCLib.fc.ToInt(m.GetString("詳細_地域密着通所介護_施設区分"), False) Then
                    m.SetString("詳細_地域密着通所介護_施設区分", "3.共用型")
                    updated = True
                End If
            End If
            If m.GetBoolean("種類74_地域密着通所介護") Then
                If 3 = FCLib.fc.ToInt(m.GetString("詳細_介護予防地域密着通所介護_施設区分"), False) Then
                    m.SetString("詳細_介護予防地域密着通所介護_施設区分", "3.共用型")
                    updated = True
                End If
            End If
            If m.GetBoolean("種類77_複合型サービス") Then
                ' Same relabelling of code 2 as the home-nursing case, applied to the
                ' combined-service field.
                If 2 = FCLib.fc.ToInt(m.GetString("詳細_複合型サービス_訪問看護体制強化加算"), False) Then
                    m.SetString("詳細_複合型サービス_訪問看護体制強化加算", cVal._2加算Ⅱ)
                    updated = True
                End If
            End If

            ' Code 1 becomes なし and code 2 becomes cVal._2加算Ⅰ, while other codes keep their text.
            ' The row is marked for saving whenever this service kind is on, whatever the code.
            If m.GetBoolean("種類38_短期痴呆共同") Then
                Select Case FCLib.fc.ToInt(m.GetString("詳細_短期痴呆共同_医療連携体制"), False)
                    Case 1 : m.SetString("詳細_短期痴呆共同_医療連携体制", cVal._1なし)
                    Case 2 : m.SetString("詳細_短期痴呆共同_医療連携体制", cVal._2加算Ⅰ)
                End Select
                updated = True
            End If

            ' One Update per row covers every field written above, and it runs only if some step
            ' set updated.
            If updated Then
                m.Update()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds the 2016/8/11 holiday row, but only when the table already has a 2016/1/1 row and lacks
    ''' the new date. A second run finds the row and adds nothing.
    ''' </summary>
    Private Function Patch_祝祭日情報追加(ByVal adoObj As FCLib.cAdo, ByVal lblMsg As Label, ByVal pbar As ProgressBar) As Boolean

        ' GetRs_Update opens an updatable recordset on adoObj for the given condition. EOF right
        ' after the call means no row matched.
        adoObj.GetRs_Update("M_登録情報_祝祭日", "[年月日] = '2016/1/1'")
        If Not adoObj.EOF Then
            adoObj.GetRs_Update("M_登録情報_祝祭日", "[年月日] = '2016/8/11'")
            If adoObj.EOF Then
                ' Append starts a new record on the recordset opened for 8/11. The fields set next
                ' belong to that record, and Update stores it.
                adoObj.Append()
                adoObj.SetDate("年月日", FCLib.DateJp.CDate("2016/8/11"))
                adoObj.SetString("コメント", "山の日")
                adoObj.Update()
            End If
        End If

        Return True
    End Function

    Private Function Patch_保険者地域区分自動セット(ByVal adoObj As FCLib.cAdo, ByVal lblMsg As Label, ByVal pbar As ProgressBar) As Boolean

        ' Loads every insurer row through MakeList and passes each insurer's number and name to
        ' Save単価, one call per insurer.
        For Each h As cデータ_登録_保険者 In cデータ_基本.MakeList(Of cデータ_登録_保険者)("M_登録情報_保険者", "", "", "", Nothing)
            cデータ_登録_保険者.Save単価(adoObj, h.保険者番号, h.保険者名)
        Next

        Return True
    End Function

    Private Function Patch_総合事業独自定率定額_公費情報_自動セット(ByVal adoObj As FCLib.cAdo, ByVal lblMsg As Label, ByVal pbar As ProgressBar) As Boolean
        With adoObj

            ' Selects the public-expense rows whose 制度 is '12:1' or '25:1'. Every matching row is
            ' updated the same way.
            .GetRs_Update("M_利用者情報_公費", " ( [制度] = '12:1' OR [制度] = '25:1') ")
            Do Until .EOF
                ' Each listed service-kind column is set to "1", whatever value it held before.
                .SetString("種類11_訪問介護", "1")
                .SetString("種類12_訪問入浴", "1")
                .SetString("種類13_訪問看護", "1")
                .SetString("種類14_訪問リハ", "1")
                .SetString("種類15_通所介護", "1")
                .SetString("種類16_通所リハ", "1")
                .SetString("種類17_福祉用具", "1")
                .SetString("種類21_短期生活", "1")
                .SetString("種類22_短期老健", "1")
                .SetString("種類23_短期医療", "1")
                .SetString("種類27_短期特定", "1")
                .SetString("種類28_短期地域特定", "1")
                .SetString("種類31_療養指導", "1")
                .SetString("種類38_短期GH", "1")
                .SetString("種類68_短期小規模", "1")
                .SetString("種類71_夜間訪問介護", "1")
                .SetString("種類72_認知通所", "1")
                .SetString("種類73_小規模多機能", "1")
                .SetString("種類76_定期巡回", "1")
                .SetString("種類77_看護小規模", "1")
                .SetString("種類78_地域通所", "1")
                .SetString("種類79_短期看護小規模", "1")

                ' The two 総合事業 fixed-rate/fixed-amount columns are switched on together with the
                ' service kinds above.
                .SetString("種類A3_A4_訪問型サービス_独自定率定額", "1")
                .SetString("種類A7_A8_通所型サービス_独自定率定額", "1")

                ' Update saves the current row before MoveNext leaves it. Without MoveNext the
                ' loop would never reach EOF.
                .Update()
                .MoveNext()
            Loop

        End With

        Return True
    End Function

End Module
