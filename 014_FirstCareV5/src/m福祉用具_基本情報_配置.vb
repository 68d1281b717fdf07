''' <summary>
''' The one page of the 福祉用具 plan's 基本情報 print (rpt…_基本情報_H26 and _H30 name the same controls): every
''' value the report's code fills in its own place beside or under its heading, each ADL choice beside its option's
''' text and tagged with the value the 基本情報 screen saves for it (its radio's Text); controls placed nowhere are
''' hidden. Inches on an A4 page; the print sets the margins (left 0.73, right 0.23).
''' </summary>
Friend Module m福祉用具_基本情報_配置

    Friend Sub 配置(rpt As GrapeCity.ActiveReports.SectionReport, d As GrapeCity.ActiveReports.SectionReportModel.Detail)
        rpt.PageSettings.PaperWidth = 8.267716!
        rpt.PageSettings.PaperHeight = 11.69291!
        rpt.PrintWidth = 7.3!
        d.Height = 11.3!
        For Each c As GrapeCity.ActiveReports.SectionReportModel.ARControl In d.Controls
            c.Visible = False
        Next

        置く(d, "TextBox90", 0, 0, 4.5!, 0.4!, "福祉用具サービス計画書（基本情報）", 書式:="font-size: 12pt; font-weight: bold")
        置く(d, "Txt管理番号タイトル", 4.6!, 0, 0.8!, 0.2!, "管理番号", 見出し:=True) : 置く(d, "Txt管理番号", 5.4!, 0, 1.9!, 0.2!)
        置く(d, "TextBox92", 4.6!, 0.2!, 0.8!, 0.2!, "作成日", 見出し:=True) : 置く(d, "Txt作成日", 5.4!, 0.2!, 1.9!, 0.2!)
        置く(d, "TextBox93", 4.6!, 0.4!, 0.8!, 0.2!, "作成者", 見出し:=True) : 置く(d, "Txt作成者", 5.4!, 0.4!, 1.9!, 0.2!)

        置く(d, "TextBox1", 0, 0.7!, 0.9!, 0.2!, "フリガナ", 見出し:=True) : 置く(d, "Txtフリガナ", 0.9!, 0.7!, 2.1!, 0.2!)
        置く(d, "TextBox6", 3.0!, 0.7!, 0.5!, 0.2!, "性別", 見出し:=True) : 置く(d, "Txt性別", 3.5!, 0.7!, 0.5!, 0.2!)
        置く(d, "TextBox10", 4.0!, 0.7!, 0.5!, 0.2!, "年齢", 見出し:=True) : 置く(d, "Txt年齢", 4.5!, 0.7!, 0.5!, 0.2!)
        置く(d, "TextBox12", 5.0!, 0.7!, 0.6!, 0.2!, "介護度", 見出し:=True) : 置く(d, "Txt介護度", 5.6!, 0.7!, 1.7!, 0.2!)
        置く(d, "TextBox2", 0, 0.9!, 0.9!, 0.2!, "ご本人氏名", 見出し:=True) : 置く(d, "Txt氏名", 0.9!, 0.9!, 1.9!, 0.2!) : 置く(d, "lbl様", 2.8!, 0.9!, 0.2!, 0.2!, "様")
        置く(d, "TextBox8", 3.0!, 0.9!, 0.8!, 0.2!, "生年月日", 見出し:=True)
        ' The code shows the one era the birth date has.
        置く(d, "Lbl生年月日_和暦年号まる1", 3.8!, 0.9!, 0.4!, 0.2!, "明治") : 置く(d, "Lbl生年月日_和暦年号まる2", 3.8!, 0.9!, 0.4!, 0.2!, "大正") : 置く(d, "Lbl生年月日_和暦年号まる3", 3.8!, 0.9!, 0.4!, 0.2!, "昭和")
        置く(d, "Lbl生年月日_年", 4.2!, 0.9!, 0.25!, 0.2!) : 置く(d, "Label2", 4.45!, 0.9!, 0.2!, 0.2!, "年")
        置く(d, "Lbl生年月日_月", 4.65!, 0.9!, 0.25!, 0.2!) : 置く(d, "TextBox147", 4.9!, 0.9!, 0.2!, 0.2!, "月")
        置く(d, "Lbl生年月日_日", 5.1!, 0.9!, 0.25!, 0.2!) : 置く(d, "TextBox16", 5.35!, 0.9!, 0.2!, 0.2!, "日")
        置く(d, "TextBox17", 5.6!, 0.9!, 0.4!, 0.2!, "TEL", 見出し:=True) : 置く(d, "TxtTel", 6.0!, 0.9!, 1.3!, 0.2!)
        置く(d, "TextBox3", 0, 1.1!, 0.9!, 0.2!, "住所", 見出し:=True) : 置く(d, "Txt住所", 0.9!, 1.1!, 6.4!, 0.2!)
        置く(d, "TextBox14", 0, 1.3!, 0.9!, 0.2!, "認定期間", 見出し:=True) : 置く(d, "Txt認定期間", 0.9!, 1.3!, 2.9!, 0.2!)
        置く(d, "TextBox22", 3.8!, 1.3!, 0.9!, 0.2!, "支援事業所", 見出し:=True) : 置く(d, "Txt支援事業所", 4.7!, 1.3!, 2.6!, 0.2!)
        置く(d, "TextBox19", 0, 1.5!, 0.9!, 0.2!, "相談者", 見出し:=True) : 置く(d, "Txt相談者", 0.9!, 1.5!, 1.9!, 0.2!)
        置く(d, "TextBox28", 2.8!, 1.5!, 1.0!, 0.2!, "ご本人との関係", 見出し:=True) : 置く(d, "Txtご本人との関係", 3.8!, 1.5!, 0.9!, 0.2!)
        置く(d, "TextBox31", 4.7!, 1.5!, 0.6!, 0.2!, "相談日", 見出し:=True) : 置く(d, "Txt相談日", 5.3!, 1.5!, 2.0!, 0.2!)
        置く(d, "TextBox24", 0, 1.7!, 1.3!, 0.2!, "担当ケアマネジャー", 見出し:=True) : 置く(d, "Txt担当ケアマネジャー", 1.3!, 1.7!, 2.5!, 0.2!)
        置く(d, "TextBox35", 3.8!, 1.7!, 1.7!, 0.2!, "ケアマネジャーとの相談日", 見出し:=True) : 置く(d, "Txtケアマネジャーとの相談日", 5.5!, 1.7!, 1.8!, 0.2!)
        置く(d, "TextBox26", 0, 1.9!, 1.3!, 0.4!, "ご相談内容", 見出し:=True) : 置く(d, "Txtご相談内容", 1.3!, 1.9!, 6.0!, 0.4!)
        置く(d, "TextBox33", 0, 2.3!, 1.3!, 0.4!, "ケアマネジャーとの相談記録", 見出し:=True) : 置く(d, "Txtケアマネジャーとの相談記録", 1.3!, 2.3!, 6.0!, 0.4!)

        置く(d, "TextBox37", 0, 2.8!, 1.3!, 0.2!, "身体状況・ADL", 見出し:=True)
        置く(d, "Label78", 1.3!, 2.8!, 0.2!, 0.2!, "（") : 置く(d, "lblADL日付_年月", 1.5!, 2.8!, 1.1!, 0.2!) : 置く(d, "Label80", 2.6!, 2.8!, 0.5!, 0.2!, "）現在")
        置く(d, "TextBox38", 3.3!, 2.8!, 0.5!, 0.2!, "身長", 見出し:=True) : 置く(d, "Txt身長", 3.8!, 2.8!, 0.8!, 0.2!) : 置く(d, "Label5", 4.6!, 2.8!, 0.3!, 0.2!, "cm")
        置く(d, "TextBox40", 5.1!, 2.8!, 0.5!, 0.2!, "体重", 見出し:=True) : 置く(d, "Txt体重", 5.6!, 2.8!, 0.8!, 0.2!) : 置く(d, "Label8", 6.4!, 2.8!, 0.3!, 0.2!, "kg")
        Const できる4 As String = "つかまらないでできる/何かにつかまればできる/一部介助/できない"
        Const 介助4 As String = "自立（介助なし）/見守り等/一部介助/全介助"
        ADL行(d, 3.0!, "TextBox45", "寝返り", "Label1 Label3 Label4 Label43", できる4)
        ADL行(d, 3.2!, "TextBox46", "起き上がり", "Label9 Label11 Label51 Label56", できる4)
        ADL行(d, 3.4!, "TextBox47", "立ち上がり", "Label15 Label17 Label62 Label66", できる4)
        ADL行(d, 3.6!, "TextBox48", "屋内歩行", "Label14 Label18 Label22 Label26", できる4)
        ADL行(d, 3.8!, "TextBox4", "屋外歩行", "Label30 Label32 Label35 Label37", できる4)
        ADL行(d, 4.0!, "TextBox49", "移乗", "Label21 Label68 Label70 Label73", 介助4)
        ADL行(d, 4.2!, "TextBox50", "座位", "Label27 Label29 Label82 Label84", "できる/自分の手で支えればできる/支えてもらえればできる/できない")
        ADL行(d, 4.4!, "TextBox51", "移動", "Label38 Label39 Label42 Label47", 介助4)
        ADL行(d, 4.6!, "TextBox52", "排泄", "Label49 Label52 Label57 Label63", 介助4)
        ADL行(d, 4.8!, "TextBox53", "入浴", "Label94 Label96 Label98 Label100", 介助4)
        ADL行(d, 5.0!, "TextBox5", "食事", "Label101 Label104 Label106 Label108", 介助4)
        ADL行(d, 5.2!, "TextBox7", "更衣", "Label109 Label112 Label114 Label116", 介助4)
        ADL行(d, 5.4!, "TextBox9", "意思の伝達", "Label117 Label120 Label122 Label124", "意思を他者に伝達できる/ときどき伝達できる/ほとんど伝達できない/伝達できない")
        置く(d, "TextBox54", 0, 5.6!, 1.0!, 0.3!, "視覚・聴覚", 見出し:=True) : 置く(d, "Txt視覚聴覚", 1.0!, 5.6!, 6.3!, 0.3!)
        置く(d, "TextBox55", 0, 5.9!, 1.0!, 0.3!, "疾病", 見出し:=True) : 置く(d, "txt疾病", 1.0!, 5.9!, 6.3!, 0.3!)
        置く(d, "TextBox56", 0, 6.2!, 1.0!, 0.3!, "麻痺・筋力低下", 見出し:=True) : 置く(d, "txt麻痺筋力低下", 1.0!, 6.2!, 6.3!, 0.3!)
        置く(d, "TextBox13", 0, 6.5!, 1.0!, 0.45!, "特記事項", 見出し:=True) : 置く(d, "txt身体状況ADL_特記事項", 1.0!, 6.5!, 6.3!, 0.45!)
        置く(d, "TextBox72", 0, 6.95!, 1.6!, 0.2!, "障害日常生活自立度", 見出し:=True) : 置く(d, "Txt障害日常生活自立度", 1.6!, 6.95!, 2.0!, 0.2!)
        置く(d, "TextBox75", 3.6!, 6.95!, 1.7!, 0.2!, "認知症の日常生活自立度", 見出し:=True) : 置く(d, "Txt認知度の日常生活自立度", 5.3!, 6.95!, 2.0!, 0.2!)

        置く(d, "TextBox61", 0, 7.25!, 1.6!, 0.4!, "他のサービスの利用状況", 見出し:=True)
        For i = 0 To 7
            置く(d, "Txt他のサービス利用状況" & (i + 1), 1.6! + (i Mod 4) * 1.425!, 7.25! + (i \ 4) * 0.2!, 1.425!, 0.2!)
        Next
        置く(d, "TextBox68", 0, 7.65!, 1.6!, 0.3!, "家族構成／主介護者", 見出し:=True) : 置く(d, "Txt家族構成_主介護者", 1.6!, 7.65!, 5.7!, 0.3!)
        置く(d, "TextBox70", 0, 7.95!, 1.6!, 0.3!, "利用している福祉用具", 見出し:=True) : 置く(d, "Txt利用している福祉用具", 1.6!, 7.95!, 5.7!, 0.3!)
        置く(d, "TextBox77", 0, 8.25!, 1.6!, 0.3!, "特記事項", 見出し:=True) : 置く(d, "Txt特記事項", 1.6!, 8.25!, 5.7!, 0.3!)
        置く(d, "TextBox62", 0, 8.55!, 1.6!, 0.7!, "ご本人の気持ち、今困っていること（福祉用具で期待すること）", 見出し:=True)
        選択肢(d, "Lblご本人の気持ち_確認状態1", "Label65", 1.6!, 8.55!, 1.5!, "利用者から確認できた")
        選択肢(d, "Lblご本人の気持ち_確認状態2", "Label67", 3.3!, 8.55!, 1.8!, "利用者から確認できなかった")
        置く(d, "Txtご本人の気持ち_内容", 1.6!, 8.75!, 5.7!, 0.5!)

        置く(d, "TextBox80", 0, 9.35!, 1.0!, 0.8!, "ご本人及びご家族の生活に対する意向", 見出し:=True)
        置く(d, "TextBox81", 1.0!, 9.35!, 0.6!, 0.4!, "ご本人", 見出し:=True) : 置く(d, "Txt意向_ご本人", 1.6!, 9.35!, 5.7!, 0.4!)
        置く(d, "TextBox82", 1.0!, 9.75!, 0.6!, 0.4!, "ご家族", 見出し:=True) : 置く(d, "Txt意向_ご家族", 1.6!, 9.75!, 5.7!, 0.4!)
        置く(d, "TextBox88", 0, 10.15!, 1.6!, 0.45!, "総合的な援助方針", 見出し:=True) : 置く(d, "Txt総合的な援助方針", 1.6!, 10.15!, 5.7!, 0.45!)

        置く(d, "TextBox85", 0, 10.6!, 1.6!, 0.2!, "住環境", 見出し:=True)
        選択肢(d, "Lbl住環境_戸建", "Label71", 1.6!, 10.6!, 0.5!, "戸建")
        選択肢(d, "Lbl住環境_集合住宅", "Label72", 2.3!, 10.6!, 0.6!, "集合住宅")
        置く(d, "Label75", 3.1!, 10.6!, 0.15!, 0.2!, "（") : 置く(d, "Lbl住環境_階数", 3.25!, 10.6!, 0.3!, 0.2!) : 置く(d, "Label76", 3.55!, 10.6!, 0.3!, 0.2!, "階）")
        置く(d, "Label74", 4.0!, 10.6!, 0.8!, 0.2!, "エレベーター")
        選択肢(d, "Lbl住環境_エレベーター_あり", "Label6", 4.8!, 10.6!, 0.25!, "有")
        選択肢(d, "Lbl住環境_エレベーター_なし", "Label10", 5.25!, 10.6!, 0.25!, "無")
        置く(d, "TextBox87", 0, 10.8!, 1.6!, 0.5!, "備考", 見出し:=True) : 置く(d, "Txt住環境_備考", 1.6!, 10.8!, 5.7!, 0.5!)
    End Sub

    ''' <summary> One ADL item: its heading, then its four choices in the order of the screen's radios. </summary>
    Private Sub ADL行(d As GrapeCity.ActiveReports.SectionReportModel.Detail, y As Single, 見出し名 As String, 項目 As String, 文字名 As String, 値 As String)
        置く(d, 見出し名, 0, y, 1.0!, 0.2!, 項目, 見出し:=True)
        Dim names = 文字名.Split(" "c), values = 値.Split("/"c)
        For k = 0 To 3
            選択肢(d, "Lbl" & 項目 & (k + 1), names(k), 1.0! + k * 1.575!, y, 1.4!, values(k))
        Next
    End Sub

    ''' <summary> A choice label (□/■, tagged with the saved value it stands for) and its option's text beside it. </summary>
    Private Sub 選択肢(d As GrapeCity.ActiveReports.SectionReportModel.Detail, 選択名 As String, 文字名 As String, x As Single, y As Single, 幅 As Single, 値 As String)
        置く(d, 選択名, x, y, 0.16!, 0.2!, 値:=値)
        置く(d, 文字名, x + 0.16!, y, 幅, 0.2!, 値)
    End Sub

    Private Sub 置く(d As GrapeCity.ActiveReports.SectionReportModel.Detail, 名前 As String, x As Single, y As Single, 幅 As Single, 高さ As Single, Optional 文字 As String = Nothing,
                   Optional 値 As String = Nothing, Optional 見出し As Boolean = False, Optional 書式 As String = "font-size: 8pt")
        Dim c = d.Controls(名前)
        c.Left = x : c.Top = y : c.Width = 幅 : c.Height = 高さ
        c.Visible = True
        If 値 IsNot Nothing Then c.Tag = 値
        If 見出し Then 書式 &= "; background-color: #E8E8E8"
        If TypeOf c Is GrapeCity.ActiveReports.SectionReportModel.TextBox Then
            DirectCast(c, GrapeCity.ActiveReports.SectionReportModel.TextBox).Style = 書式
            If 文字 IsNot Nothing Then DirectCast(c, GrapeCity.ActiveReports.SectionReportModel.TextBox).Text = 文字
        Else
            DirectCast(c, GrapeCity.ActiveReports.SectionReportModel.Label).Style = 書式
            If 文字 IsNot Nothing Then DirectCast(c, GrapeCity.ActiveReports.SectionReportModel.Label).Text = 文字
        End If
    End Sub

End Module
