' Fills the basic-information page of a welfare-equipment service plan report from a plan data
' object and a print-option object. The constructor runs InitializeComponent first, so the
' designer's controls exist, and then copies each field into them. Dates are written in the
' Japanese era calendar, and personal fields go through ConvertSecretString with the option's
' suppression flag. The private helpers size fonts by measured text length, tick the one checkbox
' whose Tag matches a stored choice, and format numbers to two decimals.
Imports FCLib.fc.d時刻関係
Imports FCLib.SubOrgDatas


Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_基本情報_H30
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' All filling happens here, so the report shows the data as it was when the report object was
    ''' built.
    ''' </summary>
    Public Sub New(データ As cデータ_サービス計画_提供サービス計画書_福祉用具, 印刷オプション As cデータ_サービス計画_提供サービス計画書_福祉用具_印刷オプション)

        ' この呼び出しは、コンポーネント デザイナで必要です。
        InitializeComponent()


        With データ

            ' When the option is off, the management-number box keeps its designer text.
            If 印刷オプション.Is管理番号印刷 Then
                Txt管理番号.Text = ._管理番号
            End If

            Txt作成日.Text = FCLib.fc.d日付関係.和暦YMD(.作成日, True).ToString
            Txt作成者.Text = .作成者
            ' Each setLabel call after a text assignment shrinks the font to the smaller size once
            ' the measured text length exceeds the split index. For example, a creator name
            ' measuring 25 against the split index of 24 prints at 4.3 instead of 8.
            setLabel(Txt作成者, Txt作成者.Text, 8, 4.3, 24)


            Dim シニア名 As String
            Dim wk生年月日 As String
            ' Kana, name, sex and birth date come from the cached user record for the currently
            ' selected user key, not from データ.
            Dim 利用者 As cCashRiyosya
            Dim 保険者 As cCashHokensyo

            利用者 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
            保険者 = 利用者.GetHokensyoInf(#12/31/2099#, False, "")

            Txtフリガナ.Text = ConvertSecretString(印刷オプション.Is個人情報印刷抑止, 利用者.simeiKana, 0)
            setLabel(Txtフリガナ, Txtフリガナ.Text, 6.8, 3.5, 26)
            Txt氏名.Text = ConvertSecretString(印刷オプション.Is個人情報印刷抑止, 利用者.simei, 0)
            setLabel(Txt氏名, Txt氏名.Text, 8, 3.8, 21)

            ' The honorific label copies the name's font after setLabel has resized it, so both
            ' print at the same size.
            lbl様.Font = Txt氏名.Font

            Txt性別.Text = 利用者.seibetu

            ' The substring positions below assume a two-character era name, then a two-digit
            ' year, month and day, each followed by a one-character separator. For example,
            ' "昭和25年03月07日" gives era "昭和" and the values "25", "03" and "07".
            wk生年月日 = FCLib.fc.d日付関係.和暦YMD(利用者.birth, False).ToString()

            シニア名 = wk生年月日.Substring(0, 2)

            ' Only one of the three era circles is shown: Meiji marks the first, Taisho the second
            ' and Showa the third. Any other era leaves all three hidden.
            Select Case シニア名
                Case "昭和"
                    Lbl生年月日_和暦年号まる1.Visible = False
                    Lbl生年月日_和暦年号まる2.Visible = False
                    Lbl生年月日_和暦年号まる3.Visible = True
                Case "大正"
                    Lbl生年月日_和暦年号まる1.Visible = False
                    Lbl生年月日_和暦年号まる2.Visible = True
                    Lbl生年月日_和暦年号まる3.Visible = False
                Case "明治"
                    Lbl生年月日_和暦年号まる1.Visible = True
                    Lbl生年月日_和暦年号まる2.Visible = False
                    Lbl生年月日_和暦年号まる3.Visible = False
                Case Else
                    Lbl生年月日_和暦年号まる1.Visible = False
                    Lbl生年月日_和暦年号まる2.Visible = False
                    Lbl生年月日_和暦年号まる3.Visible = False
            End Select

            Lbl生年月日_年.Text = wk生年月日.Substring(2, 2)
            Lbl生年月日_月.Text = wk生年月日.Substring(5, 2)
            Lbl生年月日_日.Text = wk生年月日.Substring(8, 2)

            ' Age is computed at the plan's creation date, not at print time.
            Txt年齢.Text = FCLib.fc.d日付関係.年齢(利用者.birth, .作成日).ToString()


            ' Inserts a line break so the long care-level term fits in its box on two lines.
            Txt介護度.Text = Replace(.介護度, "事業対象者", "事業" & vbCrLf & "対象者")

            ' The end date uses the 無期限対応 variant of the era formatter, while the start date uses
            ' the plain one.
            Txt認定期間.Text = (FCLib.fc.d日付関係.和暦YMD(.認定期間_開始_年月日, False) & " ～ " & FCLib.fc.d日付関係.和暦YMD_無期限対応(.認定期間_終了_年月日, True))

            ' The postal code is prefixed with "〒" and two spaces only when it is non-empty.
            ' Otherwise the address starts at the prefecture.
            Txt住所.Text = ConvertSecretString(印刷オプション.Is個人情報印刷抑止,
                (IIf(.利用者_住所_郵便番号 <> "", "〒" & .利用者_住所_郵便番号 & "  ", "").ToString &
                 .利用者_住所_都道府県 & .利用者_住所_市区町村 & .利用者_住所_番地以下), 0)
            setLabel(Txt住所, Txt住所.Text, 8, 6.9, 69)
            TxtTel.Text = ConvertSecretString(印刷オプション.Is個人情報印刷抑止, .利用者_TEL, 0)


            ' The support office name is looked up by its primary key in the cache manager.
            Txt支援事業所.Text = mCashManager.Get_サービス事業所情報_PK_Key(.支援事業所_PK_事業所キー).GetKobetuMeisyo(43)

            Txt担当ケアマネジャー.Text = .担当ケアマネジャー
            setLabel(Txt担当ケアマネジャー, Txt担当ケアマネジャー.Text, 8.6, 4.3, 24)

            Txt相談者.Text = ConvertSecretString(印刷オプション.Is個人情報印刷抑止, .相談者, 0)
            setLabel(Txt相談者, Txt相談者.Text, 8.5, 4.6, 24)

            Txtご本人との関係.Text = .ご本人との続柄
            setLabel(Txtご本人との関係, Txtご本人との関係.Text, 6, 3.9, 14)

            Txt相談日.Text = FCLib.fc.d日付関係.和暦YMD(.相談日, True).ToString()

            Txtご相談内容.Text = .ご相談内容

            Txtケアマネジャーとの相談日.Text = FCLib.fc.d日付関係.和暦YMD(.ケアマネジャーとの相談日, True).ToString()

            Txtケアマネジャーとの相談記録.Text = .ケアマネジャーとの相談記録

            lblADL日付_年月.Text = FCLib.fc.d日付関係.和暦YM(.身体状況ADL_現在日付_年月日, True).ToString()

            ' Blank height or weight strings stay blank, and any other value is printed with two
            ' decimals.
            Txt身長.Text = str0To空白(.身体状況ADL_身長)
            Txt体重.Text = str0To空白(.身体状況ADL_体重)


            ' Every label in a group is passed the same stored value. Only the label whose Tag
            ' equals that value is ticked, so a value matching no Tag leaves the whole group
            ' unticked.
            Is選択肢チェック(Lbl寝返り1, .身体状況ADL_寝返り)
            Is選択肢チェック(Lbl寝返り2, .身体状況ADL_寝返り)
            Is選択肢チェック(Lbl寝返り3, .身体状況ADL_寝返り)
            Is選択肢チェック(Lbl寝返り4, .身体状況ADL_寝返り)

            Is選択肢チェック(Lbl起き上がり1, .身体状況ADL_起き上がり)
            Is選択肢チェック(Lbl起き上がり2, .身体状況ADL_起き上がり)
            Is選択肢チェック(Lbl起き上がり3, .身体状況ADL_起き上がり)
            Is選択肢チェック(Lbl起き上がり4, .身体状況ADL_起き上がり)

            Is選択肢チェック(Lbl立ち上がり1, .身体状況ADL_立ち上がり)
            Is選択肢チェック(Lbl立ち上がり2, .身体状況ADL_立ち上がり)
            Is選択肢チェック(Lbl立ち上がり3, .身体状況ADL_立ち上がり)
            Is選択肢チェック(Lbl立ち上がり4, .身体状況ADL_立ち上がり)

            Is選択肢チェック(Lbl移乗1, .身体状況ADL_移乗)
            Is選択肢チェック(Lbl移乗2, .身体状況ADL_移乗)
            Is選択肢チェック(Lbl移乗3, .身体状況ADL_移乗)
            Is選択肢チェック(Lbl移乗4, .身体状況ADL_移乗)

            Is選択肢チェック(Lbl座位1, .身体状況ADL_座位)
            Is選択肢チェック(Lbl座位2, .身体状況ADL_座位)
            Is選択肢チェック(Lbl座位3, .身体状況ADL_座位)
            Is選択肢チェック(Lbl座位4, .身体状況ADL_座位)

            Is選択肢チェック(Lbl屋内歩行1, .身体状況ADL_屋内歩行)
            Is選択肢チェック(Lbl屋内歩行2, .身体状況ADL_屋内歩行)
            Is選択肢チェック(Lbl屋内歩行3, .身体状況ADL_屋内歩行)
            Is選択肢チェック(Lbl屋内歩行4, .身体状況ADL_屋内歩行)

            Is選択肢チェック(Lbl屋外歩行1, .身体状況ADL_屋外歩行)
            Is選択肢チェック(Lbl屋外歩行2, .身体状況ADL_屋外歩行)
            Is選択肢チェック(Lbl屋外歩行3, .身体状況ADL_屋外歩行)
            Is選択肢チェック(Lbl屋外歩行4, .身体状況ADL_屋外歩行)

            Is選択肢チェック(Lbl移動1, .身体状況ADL_移動)
            Is選択肢チェック(Lbl移動2, .身体状況ADL_移動)
            Is選択肢チェック(Lbl移動3, .身体状況ADL_移動)
            Is選択肢チェック(Lbl移動4, .身体状況ADL_移動)

            Is選択肢チェック(Lbl排泄1, .身体状況ADL_排泄)
            Is選択肢チェック(Lbl排泄2, .身体状況ADL_排泄)
            Is選択肢チェック(Lbl排泄3, .身体状況ADL_排泄)
            Is選択肢チェック(Lbl排泄4, .身体状況ADL_排泄)

            Is選択肢チェック(Lbl入浴1, .身体状況ADL_入浴)
            Is選択肢チェック(Lbl入浴2, .身体状況ADL_入浴)
            Is選択肢チェック(Lbl入浴3, .身体状況ADL_入浴)
            Is選択肢チェック(Lbl入浴4, .身体状況ADL_入浴)

            Is選択肢チェック(Lbl食事1, .身体状況ADL_食事)
            Is選択肢チェック(Lbl食事2, .身体状況ADL_食事)
            Is選択肢チェック(Lbl食事3, .身体状況ADL_食事)
            Is選択肢チェック(Lbl食事4, .身体状況ADL_食事)

            Is選択肢チェック(Lbl更衣1, .身体状況ADL_更衣)
            Is選択肢チェック(Lbl更衣2, .身体状況ADL_更衣)
            Is選択肢チェック(Lbl更衣3, .身体状況ADL_更衣)
            Is選択肢チェック(Lbl更衣4, .身体状況ADL_更衣)

            Is選択肢チェック(Lbl意思の伝達1, .身体状況ADL_意思の伝達)
            Is選択肢チェック(Lbl意思の伝達2, .身体状況ADL_意思の伝達)
            Is選択肢チェック(Lbl意思の伝達3, .身体状況ADL_意思の伝達)
            Is選択肢チェック(Lbl意思の伝達4, .身体状況ADL_意思の伝達)

            Txt視覚聴覚.Text = .身体状況ADL_視覚聴覚

            txt疾病.Text = .身体状況ADL_疾病

            txt麻痺筋力低下.Text = .身体状況ADL_麻痺

            Txt障害日常生活自立度.Text = .日常生活自立度_障害

            Txt認知度の日常生活自立度.Text = .日常生活自立度_認知症

            txt身体状況ADL_特記事項.Text = .身体状況ADL_特記事項

            Txt家族構成_主介護者.Text = .家族構成_主介護者

            Txt他のサービス利用状況1.Text = .他のサービス利用状況1
            Txt他のサービス利用状況2.Text = .他のサービス利用状況2
            Txt他のサービス利用状況3.Text = .他のサービス利用状況3
            Txt他のサービス利用状況4.Text = .他のサービス利用状況4
            Txt他のサービス利用状況5.Text = .他のサービス利用状況5
            Txt他のサービス利用状況6.Text = .他のサービス利用状況6
            Txt他のサービス利用状況7.Text = .他のサービス利用状況7
            Txt他のサービス利用状況8.Text = .他のサービス利用状況8

            Txt利用している福祉用具.Text = .利用している福祉用具

            Txt特記事項.Text = .特記事項
            ' Long special notes switch to 5pt with no extra line spacing. Otherwise they print at
            ' 8.7pt with a line spacing of 2.
            If is特記事項_縮小(Txt特記事項.Text) Then
                Txt特記事項.Font = New System.Drawing.Font(Txt特記事項.Font.FontFamily, 5)
                Txt特記事項.LineSpacing = 0
            Else
                Txt特記事項.Font = New System.Drawing.Font(Txt特記事項.Font.FontFamily, 8.7)
                Txt特記事項.LineSpacing = 2
            End If


            Is選択肢チェック(Lblご本人の気持ち_確認状態1, .ご本人の気持ち_確認状態)
            Is選択肢チェック(Lblご本人の気持ち_確認状態2, .ご本人の気持ち_確認状態)

            Txtご本人の気持ち_内容.Text = .ご本人の気持ち_内容

            Txt意向_ご家族.Text = .生活に対する意向_ご家族
            Txt意向_ご本人.Text = .生活に対する意向_ご本人

            Txt総合的な援助方針.Text = .総合的な援助方針

            ' Housing type and elevator presence use the same Tag-matching tick as the ADL groups,
            ' with two labels each.
            Is選択肢チェック(Lbl住環境_戸建, .住環境_住居)
            Is選択肢チェック(Lbl住環境_集合住宅, .住環境_住居)
            Lbl住環境_階数.Text = .住環境_階数.ToString()
            Is選択肢チェック(Lbl住環境_エレベーター_あり, .住環境_エレベーター_有無)
            Is選択肢チェック(Lbl住環境_エレベーター_なし, .住環境_エレベーター_有無)

            Txt住環境_備考.Text = .住環境_備考

        End With


    End Sub
    ''' <summary>
    ''' Writes "■" when the label's Tag string equals the stored choice and "□" otherwise, and
    ''' returns whether it matched. Every call in the constructor ignores the returned value.
    ''' </summary>
    Private Function Is選択肢チェック(ByRef lbl As GrapeCity.ActiveReports.SectionReportModel.Label, 比較文字列 As String) As Boolean
        If lbl.Tag.ToString() = 比較文字列 Then
            lbl.Text = "■"
            Return True
        Else
            lbl.Text = "□"
            Return False
        End If
    End Function
    ''' <summary>
    ''' A "0" is prefixed before parsing, so input like ".5" still parses. For example, ".5" becomes
    ''' "0.5" and prints as "0.50", and "165.5" becomes "0165.5" and prints as "165.50".
    ''' </summary>
    Private Function str0To空白(数字文字列 As String) As String
        If 数字文字列 = "" Then Return ""
        Return CSng("0" & 数字文字列).ToString("0.00")
    End Function


    ''' <summary>
    ''' The threshold comparison is strict, so text whose measured length equals splitIndex keeps
    ''' the larger size.
    ''' </summary>
    Public Sub setLabel(ByRef lbl As GrapeCity.ActiveReports.SectionReportModel.TextBox, ByVal checkedText As String, ByVal largerSize As Single, ByVal smallerSize As Single, ByVal splitIndex As Integer)
        Dim 文字数 As Integer
        文字数 = FCLib.fc.s文字関係.ByteLengthFromString(checkedText)
        If 文字数 > splitIndex Then
            lbl.Font = New Font(lbl.Font.FontFamily.Name, smallerSize)
        Else
            lbl.Font = New Font(lbl.Font.FontFamily.Name, largerSize)
        End If
    End Sub
    ''' <summary>
    ''' This is the same size rule as the TextBox overload, applied to a Label.
    ''' </summary>
    Private Sub setLabel(ByRef lbl As GrapeCity.ActiveReports.SectionReportModel.Label, ByVal checkedText As String, ByVal largerSize As Single, ByVal smallerSize As Single, ByVal splitIndex As Integer)
        Dim 文字数 As Integer
        文字数 = FCLib.fc.s文字関係.ByteLengthFromString(checkedText)
        If 文字数 > splitIndex Then
            lbl.Font = New Font(lbl.Font.FontFamily.Name, smallerSize)
        Else
            lbl.Font = New Font(lbl.Font.FontFamily.Name, largerSize)
        End If
    End Sub

    ''' <summary>
    ''' Returns the value unchanged when it fits in strLength. Otherwise it copies characters until
    ''' the copy measures at least strLength - 2 and then appends "…". For example, with strLength
    ''' 10, copying stops once the prefix measures 8 or more.
    ''' </summary>
    Private Function getShortenAddress(ByVal value As String, ByVal strLength As Integer) As String
        If FCLib.fc.s文字関係.ByteLengthFromString(value) <= strLength Then Return value

        Dim sb As New System.Text.StringBuilder()
        For i As Integer = 0 To value.Length - 1
            If FCLib.fc.s文字関係.ByteLengthFromString(sb.ToString) >= strLength - 2 Then Exit For
            sb.Append(value.Chars(i))
        Next
        sb.Append("…")
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Estimates printed lines by treating each 21 characters of a line as one wrapped row. A line
    ''' of 1–21 characters adds nothing beyond itself, and a line of 22–42 characters adds one. For
    ''' example, two lines where the first has 30 characters give 2 + 1 = 3, which is more than 2,
    ''' so the notes are shrunk.
    ''' </summary>
    Private Function is特記事項_縮小(ByVal str As String) As Boolean
        Dim lineCount As Integer
        Dim lines() As String
        lines = str.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
        lineCount = lines.Length

        For c As Integer = 0 To lines.Length - 1
            ' An empty line counts 1 like a short one.
            lineCount = lineCount + CInt(Math.Floor((Math.Max(lines(c).Length, 1) - 1) / 21))
        Next

        ' Notes estimated at two lines or fewer keep the normal size.
        If lineCount > 2 Then
            Return True
        Else
            Return False
        End If

    End Function

End Class
