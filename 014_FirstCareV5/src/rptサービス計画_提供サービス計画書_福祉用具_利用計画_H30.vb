' Fills a section report for a welfare-equipment service plan from a plan data object and its
' print options. The data constructor reads the selected user's cached record and the plan, writes
' name, sex, birth date (era circle plus year/month/day), age, care level, certification period
' and support office into header controls, then sets the combined issue/goal/equipment table as
' the report's DataSource. The setLabel overloads choose between two font sizes by the byte length
' of a control's text, and getShortenAddress truncates the footer address. Footer company details
' are filled only when the print option requests them; otherwise they are blanked.
Imports GrapeCity.ActiveReports

Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_利用計画_H30
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Txt生年月日 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt年齢 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt介護度 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt認定期間 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt支援事業所 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt担当ケアマネジャー As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lbl様 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl生年月日_和暦年号まる1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl生年月日_年 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl生年月日_月 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl生年月日_日 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Txt課題目標1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt生活全般の解決すべき課題2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt福祉用具利用目標2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt生活全般の解決すべき課題3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt福祉用具利用目標3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt生活全般の解決すべき課題4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt福祉用具利用目標4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl生年月日_和暦年号まる2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl生年月日_和暦年号まる3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl同意欄2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl同意欄3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Txt続柄 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt日付 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt署名 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt続柄代筆 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txtページ数 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents PageFooter1 As GrapeCity.ActiveReports.SectionReportModel.PageFooter

#Region "データを指定しない場合"
    ''' <summary>
    ''' Designer-only path: creates the controls but binds no data and sets no text.
    ''' </summary>
    Public Sub New()

        ' この呼び出しは、デザイナーで必要です。
        InitializeComponent()

    End Sub

#End Region


#Region "データを指定する場合"
    ''' <summary>
    ''' InitializeComponent must run first, because every control written below is created there and
    ''' would still be Nothing before it.
    ''' </summary>
    Public Sub New(ByVal データ As cデータ_サービス計画_提供サービス計画書_福祉用具,
                   ByVal 印刷オプション As cデータ_サービス計画_提供サービス計画書_福祉用具_印刷オプション)

        ' この呼び出しは、デザイナーで必要です。
        InitializeComponent()

        Dim d As cデータ_サービス計画_提供サービス計画書_福祉用具 = データ
        Dim tel As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
        Dim Hokensyo As cCashHokensyo = tel.GetHokensyoInf(#12/31/2099#, False, "")
        ' Text passes through ConvertSecretString with the personal-information suppression flag,
        ' so setLabel on the next line measures the result that will actually print.
        Me.Txtフリガナ.Text = m印刷処理.ConvertSecretString(印刷オプション.Is個人情報印刷抑止, tel.simeiKana, 0)
        setLabel(Me.Txtフリガナ, Me.Txtフリガナ.Text, 9, 3.5, 26)
        Me.Txt氏名.Text = m印刷処理.ConvertSecretString(印刷オプション.Is個人情報印刷抑止, tel.simei, 0)
        setLabel(Me.Txt氏名, Me.Txt氏名.Text, 9, 5, 21)
        ' Copied after setLabel has resized the name, so the honorific always matches the name's
        ' final font.
        Me.lbl様.Font = Me.Txt氏名.Font

        Me.Txt性別.Text = tel.seibetu

        ' The Substring calls below read fixed positions: era in characters 0–1, year at 2–3,
        ' month at 5–6, day at 8–9; a result shorter than ten characters would throw.
        Dim 和暦 As String = FCLib.fc.d日付関係.和暦YMD(tel.birth, False)
        Dim 和暦年号 As String = 和暦.Substring(0, 2)
        ' At most one era circle is shown: まる1 for 明治, まる2 for 大正, まる3 for 昭和; any other era hides
        ' all three and only the digits print.
        Select Case (和暦年号)
            Case "昭和"
                Me.Lbl生年月日_和暦年号まる1.Visible = False
                Me.Lbl生年月日_和暦年号まる2.Visible = False
                Me.Lbl生年月日_和暦年号まる3.Visible = True
            Case "大正"
                Me.Lbl生年月日_和暦年号まる1.Visible = False
                Me.Lbl生年月日_和暦年号まる2.Visible = True
                Me.Lbl生年月日_和暦年号まる3.Visible = False
            Case "明治"
                Me.Lbl生年月日_和暦年号まる1.Visible = True
                Me.Lbl生年月日_和暦年号まる2.Visible = False
                Me.Lbl生年月日_和暦年号まる3.Visible = False
            Case Else
                Me.Lbl生年月日_和暦年号まる1.Visible = False
                Me.Lbl生年月日_和暦年号まる2.Visible = False
                Me.Lbl生年月日_和暦年号まる3.Visible = False
        End Select
        Me.Lbl生年月日_年.Text = 和暦.Substring(2, 2)
        Me.Lbl生年月日_月.Text = 和暦.Substring(5, 2)
        Me.Lbl生年月日_日.Text = 和暦.Substring(8, 2)

        ' Age is computed as of the plan's creation date, not the print date.
        Me.Txt年齢.Text = FCLib.fc.d日付関係.年齢(tel.birth, d.作成日).ToString()
        ' Breaks 事業対象者 onto two lines so it fits the care-level cell; other values pass through
        ' unchanged.
        Me.Txt介護度.Text = Replace(d.介護度, "事業対象者", "事業" & vbCrLf & "対象者")
        ' Start and end dates are formatted separately, the end through the 無期限対応 helper, then
        ' joined with ～.
        Me.Txt認定期間.Text = FCLib.fc.d日付関係.和暦YMD(d.認定期間_開始_年月日, False) & " ～ " & FCLib.fc.d日付関係.和暦YMD_無期限対応(d.認定期間_終了_年月日, True)

        Me.Txt支援事業所.Text = mCashManager.Get_サービス事業所情報_PK_Key(d.支援事業所_PK_事業所キー).GetKobetuMeisyo(43)
        Me.Txt担当ケアマネジャー.Text = d.担当ケアマネジャー
        setLabel(Me.Txt担当ケアマネジャー, Me.Txt担当ケアマネジャー.Text, 8.7, 3.8, 24)

        '管理番号
        If 印刷オプション.Is管理番号印刷 Then Me.Txt管理番号.Text = d._管理番号

        Me.Txt留意点.Text = d.留意点

        ' The table is kept in a field as well as assigned to DataSource, so both refer to the
        ' same rows when the report runs.
        Me.データ_DataTable = d.Get_Combined印刷データテーブル_課題目標_選定福祉用具_H30()
        Me.DataSource = Me.データ_DataTable

        'ページフッター
        If 印刷オプション.Is自社情報印刷 Then
            ' The company's own office record is found through the own-information key and then
            ' supplies name, address, TEL and FAX.
            Dim jig As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報().自己_PK_事業所_17)
            Me.Lbl法人名称.Text = jig.GetKobetuMeisyo(17)
            setLabel(Me.Lbl法人名称, Me.Lbl法人名称.Text, 8, 6, 50)
            Me.Lbl住所.Text = "〒" & jig.住所_郵便番号 & "　" & jig.住所_都道府県 & jig.住所_市区町村 & jig.住所_その他 & jig.住所_その他2
            ' Shortened to 160 bytes before setLabel, so the font choice (7pt up to 60 bytes,
            ' 5.8pt above) is based on the truncated text.
            Me.Lbl住所.Text = getShortenAddress(Me.Lbl住所.Text, 160)
            setLabel(Me.Lbl住所, Me.Lbl住所.Text, 7, 5.8, 60)
            Me.LblTel.Text = jig.TEL
            Me.LblFax.Text = jig.FAX
            Me.lbl福祉用具専門相談員.Text = d.作成者
            setLabel(Me.lbl福祉用具専門相談員, Me.lbl福祉用具専門相談員.Text, 9, 6.3, 24)
        Else
            ' With the option off every footer field is set to an empty string, including the
            ' consultant name that otherwise comes from d.作成者.
            Me.Lbl法人名称.Text = ""
            Me.Lbl住所.Text = ""
            Me.LblTel.Text = ""
            Me.LblFax.Text = ""
            Me.lbl福祉用具専門相談員.Text = ""
        End If

        d = Nothing
    End Sub

    ''' <summary>
    ''' Uses the smaller size only when the byte count is strictly greater than splitIndex: with
    ''' splitIndex 24, 25 bytes gives smallerSize and 24 gives largerSize. The new Font keeps only
    ''' the family name, so the style resets to Regular.
    ''' </summary>
    Public Sub setLabel(ByRef lbl As GrapeCity.ActiveReports.SectionReportModel.TextBox, ByVal checkedText As String, ByVal largerSize As Single, ByVal smallerSize As Single, ByVal splitIndex As Integer)
        Dim byteCount As Integer = FCLib.fc.s文字関係.ByteLengthFromString(checkedText)
        If (byteCount > splitIndex) Then
            lbl.Font = New Drawing.Font(lbl.Font.FontFamily.Name, smallerSize)
        Else
            lbl.Font = New Drawing.Font(lbl.Font.FontFamily.Name, largerSize)
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the TextBox overload, for Label controls; this one is Private.
    ''' </summary>
    Private Sub setLabel(ByRef lbl As GrapeCity.ActiveReports.SectionReportModel.Label, ByVal checkedText As String, ByVal largerSize As Single, ByVal smallerSize As Single, ByVal splitIndex As Integer)
        Dim byteCount As Integer = FCLib.fc.s文字関係.ByteLengthFromString(checkedText)
        If (byteCount > splitIndex) Then
            lbl.Font = New Drawing.Font(lbl.Font.FontFamily.Name, smallerSize)
        Else
            lbl.Font = New Drawing.Font(lbl.Font.FontFamily.Name, largerSize)
        End If
    End Sub

    ''' <summary>
    ''' Returns the text unchanged when it fits in strLength bytes; otherwise copies characters
    ''' until the copy reaches strLength − 3 bytes and appends "…".
    ''' </summary>
    Private Function getShortenAddress(value As String, strLength As Integer) As String
        Dim text As String = value
        If (FCLib.fc.s文字関係.ByteLengthFromString(text) <= strLength) Then
            Return text
        End If
        'strLength - 3の文字数取り出してから...をつける
        Dim newText As New System.Text.StringBuilder()
        For i As Integer = 0 To text.Length - 1
            ' The check runs before each append, so the last character can overshoot: with
            ' strLength 160, a two-byte character added at 156 bytes leaves 158 before the loop
            ' stops.
            If (FCLib.fc.s文字関係.ByteLengthFromString(newText.ToString) >= strLength - 3) Then
                Exit For
            End If
            newText.Append(text(i))
        Next
        newText.Append("…")
        Return newText.ToString
    End Function
#End Region

End Class
