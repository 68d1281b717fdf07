' Builds a printable welfare-equipment monitoring sheet as an ActiveReports section report from
' one plan record and its print options. The data constructor fills the header fields from the
' record, the office cache and the currently selected user. It then binds a combined table of
' goals and selected equipment as the report's data source. Detail_BeforePrint and setLabel pick a
' smaller font size wherever text exceeds a byte-length threshold. getShortenAddress trims long
' addresses, and Is選択肢チェック turns stored choices into ■/□ marks.
Imports FCLib.fc
Imports FirstCareV5.mCashManager
Imports FirstCareV5.mFirstCare_共通情報
Imports FirstCareV5.m印刷処理

Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_モニタリング_H30
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Designer-created report controls, all declared WithEvents so that section events can be
    ''' handled through Handles clauses.
    ''' </summary>
    Private WithEvents 達成度_一部達成3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox200 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents 達成度_未達成3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox202 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt詳細3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox204 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt利用目標4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents 達成度_達成4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox207 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents 達成度_一部達成4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox209 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents 達成度_未達成4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox211 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt詳細4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox213 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt確認手段 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox215 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Lbl福祉用具専門相談員 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox217 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Lbl住所 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox219 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents LblTel As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Lbl見直しの必要性_なし As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Lbl見直しの必要性_あり As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox223 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox224 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox225 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox192 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox137 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Lbl達成度_一部達成1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txtページ数 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents PageFooter1 As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    ''' <summary>
    ''' Keeps the combined table that the data constructor assigns to DataSource; each of its rows
    ''' drives one pass of the Detail section.
    ''' </summary>
    Dim データ_DataTable As DataTable = Nothing

    ''' <summary>
    ''' Builds only the layout, with no record and no data source, so the data fields stay at their
    ''' designer defaults.
    ''' </summary>
    Public Sub New()
        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Fills every header field once, before printing starts; per-row text is left to the Detail
    ''' section and its BeforePrint handler.
    ''' </summary>
    Sub New(ByVal データ As cデータ_サービス計画_提供サービス計画書_福祉用具,
        ByVal 印刷オプション As cデータ_サービス計画_提供サービス計画書_福祉用具_印刷オプション)

        ' この呼び出しはデザイナで必要です。
        InitializeComponent()

        Dim 基本情報 As cCashRiyosya
        Dim rec As cデータ_サービス計画_提供サービス計画書_福祉用具 = データ

        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' 基本情報
        If 印刷オプション.Is管理番号印刷 Then
            ' When the option is off, Txt管理番号 keeps whatever text the designer gave it.
            Me.Txt管理番号.Text = rec._管理番号
        Else
        End If

        ' The office name, address, phone and consultant fields are either all filled or all
        ' blanked, depending on this one option.
        If 印刷オプション.Is自社情報印刷 Then
            Dim Cashjigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報.自己_PK_事業所_17)

            Lbl法人名称.Text = Cashjigyosyo.GetKobetuMeisyo(17)
            setLabel(Lbl法人名称, Lbl法人名称.Text, 8, 5.5, 50)

            Lbl住所.Text = "〒" & Cashjigyosyo.住所_郵便番号 & "  " & Cashjigyosyo.住所_都道府県 + Cashjigyosyo.住所_市区町村 + Cashjigyosyo.住所_その他 + Cashjigyosyo.住所_その他2
            ' Addresses longer than 160 bytes are cut and end with "…", and the result is then
            ' sized by the 50-byte threshold below.
            Lbl住所.Text = getShortenAddress(Lbl住所.Text, 160)
            setLabel(Lbl住所, Lbl住所.Text, 8, 5, 50)

            LblTel.Text = Cashjigyosyo.TEL

            Lbl福祉用具専門相談員.Text = rec.作成者

            setLabel(Lbl福祉用具専門相談員, Lbl福祉用具専門相談員.Text, 9, 8, 24)


        Else

            Lbl法人名称.Text = ""
            Lbl住所.Text = ""
            LblTel.Text = ""
            Lbl福祉用具専門相談員.Text = ""

        End If

        基本情報 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)

        ' The user comes from the globally selected user key, not from rec, so that selection must
        ' match the record being printed; the masking flag decides whether the real name is shown.
        Txtフリガナ.Text = m印刷処理.ConvertSecretString(印刷オプション.Is個人情報印刷抑止, 基本情報.simeiKana, 0)
        setLabel(Txtフリガナ, Txtフリガナ.Text, 9, 4, 26)
        Txt利用者氏名.Text = ConvertSecretString(印刷オプション.Is個人情報印刷抑止, 基本情報.simei, 0)
        setLabel(Txt利用者氏名, Txt利用者氏名.Text, 9, 4.9, 21)
        ' Copied after setLabel so the honorific prints at the same size as the name, whichever
        ' size was chosen.
        lbl様.Font = Txt利用者氏名.Font


        Txt支援事業所.Text = mCashManager.Get_サービス事業所情報_PK_Key(rec.支援事業所_PK_事業所キー).GetKobetuMeisyo(43)
        Txt介護度.Text = rec.介護度
        ' The start date uses the plain formatter, while the end date uses the open-ended variant,
        ' so an unlimited certification period prints correctly.
        Txt認定期間.Text = d日付関係.和暦YMD(rec.認定期間_開始_年月日, False) & " ～ " & d日付関係.和暦YMD_無期限対応(rec.認定期間_終了_年月日, True)
        Txt担当ケアマネジャー.Text = rec.担当ケアマネジャー
        setLabel(Txt担当ケアマネジャー, Txt担当ケアマネジャー.Text, 7.5, 5, 24)
        Txtモニタリング実施日.Text = d日付関係.和暦YMD(rec.モニタリング実施日, True)
        Txt前回実施日.Text = d日付関係.和暦YMD(rec.前回実施日, True)
        If rec.お話を伺った人 = "利用者" Then
            ' Each branch prints the same three-option row with ideographic spaces (U+3000) as
            ' padding, and only the chosen box is filled. The "他" branch puts the free text inside
            ' the parentheses instead of the blank padding.
            Txtお話を伺った人.Text = "■ 利用者" & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & "□ 家族" & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & "□ 他(" & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ")"
        ElseIf rec.お話を伺った人 = "家族" Then
            Txtお話を伺った人.Text = "□ 利用者" & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & "■ 家族" & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & "□ 他(" & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ")"
        ElseIf rec.お話を伺った人 = "他" Then
            Txtお話を伺った人.Text = "□ 利用者" & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & "□ 家族" & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & "■ 他(" & rec.お話を伺った人他 & ")"
        Else
            ' Any value other than the three recognised ones, including an empty one, prints all
            ' boxes unchecked.
            Txtお話を伺った人.Text = "□ 利用者" & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & "□ 家族" & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & "□ 他(" & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ")"
        End If

        If rec.確認手段 = "訪問" Then
            Txt確認手段.Text = "■ 訪問" & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & "□ 電話"
        ElseIf rec.確認手段 = "電話" Then
            Txt確認手段.Text = "□ 訪問" & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & "■ 電話"
        Else
            ' A means other than 訪問 or 電話 leaves both boxes empty.
            Txt確認手段.Text = "□ 訪問" & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & "□ 電話"
        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''
        '  前回のサービス計画に沿った実施状況
        ''''''''''''''''''''''''''''''''''''''''''''''''
        Is選択肢チェック(Lbl身体状況ADLの変化_なし, rec.身体状況ADLの変化_有無)
        ' Each なし/あり pair is compared against the same stored value, so whichever label's Tag
        ' equals it is marked ■ and the other gets □.
        Is選択肢チェック(Lbl身体状況ADLの変化_あり, rec.身体状況ADLの変化_有無)

        Is選択肢チェック(Lbl意欲意向等の変化_なし, rec.意欲意向等の変化_有無)
        Is選択肢チェック(Lbl意欲意向等の変化_あり, rec.意欲意向等の変化_有無)

        Is選択肢チェック(Lbl介護環境1の変化_なし, rec.介護環境1の変化_有無)
        Is選択肢チェック(Lbl介護環境1の変化_あり, rec.介護環境1の変化_有無)

        Is選択肢チェック(Lbl介護環境2_なし, rec.介護環境2の変化_有無)
        Is選択肢チェック(Lbl介護環境2_あり, rec.介護環境2の変化_有無)


        Is選択肢チェック(Lbl見直しの必要性_なし, rec.見直しの必要性_有無)
        Is選択肢チェック(Lbl見直しの必要性_あり, rec.見直しの必要性_有無)


        Txt身体状況ADLの変化.Text = rec.身体状況ADLの変化_内容
        Txt意欲意向等の変化.Text = rec.意欲意向等の変化_内容
        Txt介護環境1の変化.Text = rec.介護環境1の変化_内容
        Txt介護環境2の変化.Text = rec.介護環境2の変化_内容

        Txt見直しの必要性.Text = rec.見直しの必要性_内容

        Txt次回実施予定日.Text = d日付関係.和暦YMD(rec.次回実施予定日, True)

        ' 福祉用具機種選定

        データ_DataTable = rec.Get_Combined印刷データテーブル_課題目標_選定福祉用具_H30

        Me.DataSource = データ_DataTable

        ' Only clears the local reference; the table already taken from the record stays alive
        ' through DataSource.
        rec = Nothing

    End Sub

    ''' <summary>
    ''' Runs once for each data row after its fields are bound, so each model box is sized for that
    ''' row's own text: more than 36 bytes gives 4.9pt, otherwise 8.1pt.
    ''' </summary>
    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail.BeforePrint
        setLabel(Txt機種_型式1, Txt機種_型式1.Text, 8.1, 4.9, 36)
        setLabel(Txt機種_型式2, Txt機種_型式2.Text, 8.1, 4.9, 36)
        setLabel(Txt機種_型式3, Txt機種_型式3.Text, 8.1, 4.9, 36)
        setLabel(Txt機種_型式4, Txt機種_型式4.Text, 8.1, 4.9, 36)
        setLabel(Txt機種_型式5, Txt機種_型式5.Text, 8.1, 4.9, 36)
        setLabel(Txt機種_型式6, Txt機種_型式6.Text, 8.1, 4.9, 36)
        setLabel(Txt機種_型式7, Txt機種_型式7.Text, 8.1, 4.9, 36)
        setLabel(Txt機種_型式8, Txt機種_型式8.Text, 8.1, 4.9, 36)
    End Sub

    ''' <summary>
    ''' ラベルの文字数をチェックし、大きい／小さい文字サイズに切り替える
    ''' </summary>
    ''' <param name="lbl"></param>
    ''' <param name="checkedText"></param>
    ''' <param name="largerSize"></param>
    ''' <param name="smallerSize"></param>
    ''' <param name="splitIndex"></param>
    Public Sub setLabel(ByRef lbl As GrapeCity.ActiveReports.SectionReportModel.TextBox, ByVal checkedText As String, largerSize As Single, smallerSize As Single, splitIndex As Integer)
        ' Measures the text in bytes with s文字関係.ByteLengthFromString, not in characters. For
        ' example, the address call (8, 5, 50) prints at 5pt when the count is 51 and at 8pt when
        ' it is exactly 50.
        Dim length As Integer = 0
        length = s文字関係.ByteLengthFromString(checkedText)
        If length > splitIndex Then
            ' A new Font is built from the current family name, so the family is kept and only the
            ' size changes.
            lbl.Font = New System.Drawing.Font(lbl.Font.FontFamily.Name, smallerSize)
        Else
            lbl.Font = New System.Drawing.Font(lbl.Font.FontFamily.Name, largerSize)
        End If
    End Sub
    ''' <summary>
    ''' Same rule as the TextBox overload, applied to Label controls.
    ''' </summary>
    Private Sub setLabel(ByRef lbl As GrapeCity.ActiveReports.SectionReportModel.Label, ByVal checkedText As String, largerSize As Single, smallerSize As Single, splitIndex As Integer)
        Dim length As Integer = 0
        length = s文字関係.ByteLengthFromString(checkedText)
        If length > splitIndex Then
            lbl.Font = New System.Drawing.Font(lbl.Font.FontFamily.Name, smallerSize)
        Else
            lbl.Font = New System.Drawing.Font(lbl.Font.FontFamily.Name, largerSize)
        End If
    End Sub

    Private Function getShortenAddress(ByVal value As String, strLength As Integer) As String
        Dim f As String = value

        ' Text at or under the limit is returned unchanged, and no ellipsis is added.
        If s文字関係.ByteLengthFromString(f) <= strLength Then
            Return f
        Else
            Dim sb As New System.Text.StringBuilder
            ' The byte count is checked before each append, so the last character can carry the
            ' total past strLength-2. With a limit of 160, the loop stops once the count reaches
            ' 158 or more, and "…" is then added on top of that.
            For i As Integer = 0 To f.Length - 1
                ' 生成した文字数がstrLength-2の文字数を超えたら、ループを抜ける
                If s文字関係.ByteLengthFromString(sb.ToString()) >= strLength - 2 Then Exit For
                sb.Append(f.Chars(i))
            Next i
            ' 文末に「…」を追加する
            sb.Append("…")
            Return sb.ToString()
        End If
    End Function
    ''' <summary>
    ''' Matches against the label's Tag text, so every checkbox label needs a Tag that holds the
    ''' value it stands for. The Boolean result reports whether the box was marked.
    ''' </summary>
    Private Function Is選択肢チェック(ByRef lbl As GrapeCity.ActiveReports.SectionReportModel.TextBox, 比較文字列 As String) As Boolean

        If lbl.Tag.ToString = 比較文字列 Then
            lbl.Text = "■"
            Return True
        Else
            lbl.Text = "□"
            Return False
        End If

    End Function


End Class
