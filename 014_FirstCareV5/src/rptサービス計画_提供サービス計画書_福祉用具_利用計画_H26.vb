' Fills a printed service plan report for welfare equipment. The constructor copies data into the
' header text boxes and labels from three sources: the plan object, the cached record of the
' currently selected user and the print options. It then binds a combined data table as the
' report's data source for the detail rows. Each field gets one of two font sizes from setLabel,
' based on the byte length of its text. The header is sized once in the constructor, and the eight
' model/type boxes are sized again on every detail row in Detail_BeforePrint.
Imports FCLib.fc
Imports FCLib.fc.s文字関係
Imports FCLib.fc.m印刷処理
Imports FCLib.fc.d日付関係
Imports System.Text
Imports FCLib

Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_利用計画_H26
    Inherits BelriTix.レポート_base

    Private WithEvents TextBox12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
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
    ''' <summary>
    ''' The constructor copies Txt氏名's font onto this label after that font is sized, so both print
    ''' at the same size.
    ''' </summary>
    Private WithEvents lbl様 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Three era marker labels; the constructor shows at most one of them, picked from the era of
    ''' the birth date.
    ''' </summary>
    Private WithEvents Lbl生年月日_和暦年号まる1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl生年月日_年 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl生年月日_月 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl生年月日_日 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt生活全般の解決すべき課題2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt福祉用具利用目標2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt生活全般の解決すべき課題3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt福祉用具利用目標3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt生活全般の解決すべき課題4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt福祉用具利用目標4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl生年月日_和暦年号まる2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl生年月日_和暦年号まる3 As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' Runs only the designer setup, so no field is filled and no data source is bound.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The user record is looked up from the shared selected-user key, not from データ, so the caller
    ''' must select the matching user before building the report.
    ''' </summary>
    Public Sub New(ByVal データ As cデータ_サービス計画_提供サービス計画書_福祉用具,
                   印刷オプション As cデータ_サービス計画_提供サービス計画書_福祉用具_印刷オプション)

        ' This call is required by the designer.
        InitializeComponent()

        Dim 被保険者証 As cCashHokensyo
        Dim 利用者情報 As cCashRiyosya
        Dim 自己情報 As cデータ_サービス計画_提供サービス計画書_福祉用具 = データ

        '居宅関連
        利用者情報 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
        被保険者証 = 利用者情報.GetHokensyoInf(#12/31/2099#, False, "")

        'フリガナ
        Me.Txtフリガナ.Text = m印刷処理.ConvertSecretString(印刷オプション.Is個人情報印刷抑止, 利用者情報.simeiKana, 0)
        ' Text longer than 26 bytes prints at 3.5pt, otherwise at 9pt; for example, a 30-byte
        ' reading drops to 3.5.
        setLabel(Me.Txtフリガナ, Me.Txtフリガナ.Text, 9, 3.5, 26)
        '氏名
        Me.Txt氏名.Text = m印刷処理.ConvertSecretString(印刷オプション.Is個人情報印刷抑止, 利用者情報.simei, 0)
        setLabel(Me.Txt氏名, Me.Txt氏名.Text, 9.0, 5.0, 21)

        'lbl様 を利用者氏名に追随させる
        lbl様.Font = Txt氏名.Font

        '性別
        Me.Txt性別.Text = 利用者情報.seibetu

        '生年月日
        Dim wa As String = d日付関係.和暦YMD(利用者情報.birth, False)
        ' Takes the first two characters of the era-dated string as the era name; 昭和 shows marker
        ' 3, 大正 marker 2, 明治 marker 1, and any other era hides all three.
        Dim Gengo As String = wa.Substring(0, 2)
        Select Case Gengo
            Case "昭和"
                Me.Lbl生年月日_和暦年号まる3.Visible = True
                Me.Lbl生年月日_和暦年号まる2.Visible = False
                Me.Lbl生年月日_和暦年号まる1.Visible = False
            Case "大正"
                Me.Lbl生年月日_和暦年号まる2.Visible = True
                Me.Lbl生年月日_和暦年号まる1.Visible = False
                Me.Lbl生年月日_和暦年号まる3.Visible = False
            Case "明治"
                Me.Lbl生年月日_和暦年号まる1.Visible = True
                Me.Lbl生年月日_和暦年号まる2.Visible = False
                Me.Lbl生年月日_和暦年号まる3.Visible = False
            Case Else
                Me.Lbl生年月日_和暦年号まる3.Visible = False
                Me.Lbl生年月日_和暦年号まる2.Visible = False
                Me.Lbl生年月日_和暦年号まる1.Visible = False
        End Select

        ' Fixed offsets 2, 5 and 8 expect a two-character era, then year, month and day at two
        ' characters each with one-character separators; a string shorter than ten characters
        ' makes Substring throw.
        Me.Lbl生年月日_年.Text = wa.Substring(2, 2)           '生年月日　年　方法　２文字分のみ抽出
        Me.Lbl生年月日_月.Text = wa.Substring(5, 2)           '生年月日　月　方法　２文字分のみ抽出
        Me.Lbl生年月日_日.Text = wa.Substring(8, 2)           '生年月日　日　方法　２文字分のみ抽出


        '年齢
        Me.Txt年齢.Text = d日付関係.年齢(利用者情報.birth, 自己情報.作成日).ToString

        '介護度
        Me.Txt介護度.Text = Replace(自己情報.介護度, "事業対象者", "事業" & vbCrLf & "対象者")
        '認定期間
        Me.Txt認定期間.Text = d日付関係.和暦YMD(自己情報.認定期間_開始_年月日, False) & " ～ " & d日付関係.和暦YMD_無期限対応(自己情報.認定期間_終了_年月日, True)
        '支援事業所
        Me.Txt支援事業所.Text = mCashManager.Get_サービス事業所情報_PK_Key(自己情報.支援事業所_PK_事業所キー).GetKobetuMeisyo(43)

        '担当ケアマネジャー
        Me.Txt担当ケアマネジャー.Text = 自己情報.担当ケアマネジャー
        ' More than 24 bytes switches the care manager name from 8.7pt to 3.8pt.
        setLabel(Me.Txt担当ケアマネジャー, Me.Txt担当ケアマネジャー.Text, 8.7, 3.8, 24)

        '管理番号
        '"印刷時に入力する"　ジェネレーション
        If 印刷オプション.Is管理番号印刷 = True Then
            ' When the option is off, Txt管理番号 is not touched and keeps whatever the designer gave
            ' it.
            Me.Txt管理番号.Text = 自己情報._管理番号
        Else
            '何も印刷しない
        End If
        '生活全般の解決すべき課題
        Me.Txt生活全般の解決すべき課題1.Text = 自己情報.生活全般の解決すべき課題
        '福祉用具利用目標
        Me.Txt福祉用具利用目標1.Text = 自己情報.福祉用具利用目標
        '留意点
        Me.Txt留意点.Text = 自己情報.留意点

        データ_DataTable = 自己情報.Get_Combined印刷データテーブル_H26
        ' The header fields above are static per report, while the detail section repeats for each
        ' row of this combined table.
        Me.DataSource = データ_DataTable

        ' Own-office block: when on, it is filled from the cached record of this company's own
        ' office; when off, every field is blanked.
        If 印刷オプション.Is自社情報印刷 = True Then '自社情報印刷
            Dim 自社 As cCashJigyosyo
            自社 = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報.自己_PK_事業所_17)

            Me.Lbl法人名称.Text = 自社.GetKobetuMeisyo(17)            '事業所名　法人名称を取得
            ' A corporate name over 50 bytes prints at 6pt instead of 8pt.
            setLabel(Me.Lbl法人名称, Me.Lbl法人名称.Text, 8, 6, 50)

            ' Builds the address from the postal code, a full-width space, and then the address
            ' parts run together with no separators.
            Me.Lbl住所.Text = "〒" & 自社.住所_郵便番号 & "　" & 自社.住所_都道府県 & 自社.住所_市区町村 & 自社.住所_その他 & 自社.住所_その他2
            ' The address is shortened to 160 bytes first, so the sizing on the next line measures
            ' the shortened text; anything over 60 bytes gets 5.8pt.
            Me.Lbl住所.Text = getShortenAddress(Me.Lbl住所.Text, 160)
            setLabel(Me.Lbl住所, Me.Lbl住所.Text, 7, 5.8, 60)

            Me.LblTel.Text = 自社.TEL
            Me.LblFax.Text = 自社.FAX
            Me.lbl福祉用具専門相談員.Text = 自己情報.作成者
            setLabel(Me.lbl福祉用具専門相談員, Me.lbl福祉用具専門相談員.Text, 9, 6.3, 24)
        Else    '自社情報印刷しない
            ' Blanking the fields overrides any designer text.
            Me.Lbl法人名称.Text = ""
            Me.Lbl住所.Text = ""
            Me.LblTel.Text = ""
            Me.LblFax.Text = ""
            Me.lbl福祉用具専門相談員.Text = ""
        End If

        ' The consent wording is set whether or not the own-office block prints.
        Me.lbl同意欄.Text = 印刷オプション.同意欄文言

        自己情報 = Nothing

    End Sub

    '機種・型式欄　サービス単位数分あるため、サービス単位ごとに文字列検査をする
    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
        ' BeforePrint fires for each detail row, so each row's model/type text is measured on its
        ' own against 36 bytes and gets 8.6pt or 5.2pt.
        Me.setLabel(Me.Txt機種型式1, Me.Txt機種型式1.Text, 8.6, 5.2, 36)
        Me.setLabel(Me.Txt機種型式2, Me.Txt機種型式2.Text, 8.6, 5.2, 36)
        Me.setLabel(Me.Txt機種型式3, Me.Txt機種型式3.Text, 8.6, 5.2, 36)
        Me.setLabel(Me.Txt機種型式4, Me.Txt機種型式4.Text, 8.6, 5.2, 36)
        Me.setLabel(Me.Txt機種型式5, Me.Txt機種型式5.Text, 8.6, 5.2, 36)
        Me.setLabel(Me.Txt機種型式6, Me.Txt機種型式6.Text, 8.6, 5.2, 36)
        Me.setLabel(Me.Txt機種型式7, Me.Txt機種型式7.Text, 8.6, 5.2, 36)
        Me.setLabel(Me.Txt機種型式8, Me.Txt機種型式8.Text, 8.6, 5.2, 36)
    End Sub


    ''' <summary>
    ''' Uses the smaller size only when the byte length is strictly greater than splitIndex; a
    ''' length equal to it keeps the larger size. The new Font keeps only the family name, so the
    ''' style falls back to the System.Drawing default.
    ''' </summary>
    Public Overloads Sub setLabel(ByRef lbl As GrapeCity.ActiveReports.SectionReportModel.TextBox, checkedText As String, largerSize As Single, smallerSize As Single, splitIndex As Integer)
        Dim bytLength As Integer = ByteLengthFromString(checkedText)
        If bytLength > splitIndex Then
            lbl.Font = New System.Drawing.Font(lbl.Font.FontFamily.Name, smallerSize)
        Else
            lbl.Font = New System.Drawing.Font(lbl.Font.FontFamily.Name, largerSize)
        End If

    End Sub

    ''' <summary>
    ''' Same rule as the TextBox overload, applied to Label controls.
    ''' </summary>
    Private Overloads Sub setLabel(ByRef lbl As GrapeCity.ActiveReports.SectionReportModel.Label, checkedText As String, largerSize As Single, smallerSize As Single, splitIndex As Integer)
        Dim bytLength As Integer = ByteLengthFromString(checkedText)
        If bytLength > splitIndex Then
            lbl.Font = New System.Drawing.Font(lbl.Font.FontFamily.Name, smallerSize)
        Else
            lbl.Font = New System.Drawing.Font(lbl.Font.FontFamily.Name, largerSize)
        End If

    End Sub

    ''' <summary>
    ''' Returns the value unchanged if it fits within strLength bytes. Otherwise it copies
    ''' characters one by one until the copied text reaches strLength - 3 bytes, then adds an
    ''' ellipsis. With 160, copying stops at 157 bytes or more, and the last character can carry the
    ''' kept text past 157 by its width.
    ''' </summary>
    Private Function getShortenAddress(value As String, strLength As Integer) As String

        Dim baseStr As String = value    '取得した住所
        If ByteLengthFromString(baseStr) <= strLength Then
            Return baseStr
        End If

        Dim displayAddress As New StringBuilder
        For i As Integer = 0 To baseStr.Length - 1
            '最大の長さを超えると、ループを抜ける
            If ByteLengthFromString(displayAddress.ToString) >= strLength - 3 Then
                Exit For
            Else
                displayAddress.Append(baseStr(i))
            End If
        Next
        ' The ellipsis is appended only on the shortened path.
        displayAddress.Append("…")

        Return displayAddress.ToString

    End Function

End Class
