Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_基本情報_H26
	Inherits BelriTix.レポート_base


    Private WithEvents Label109 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl更衣1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl更衣2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label112 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl更衣3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label114 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl更衣4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label116 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label117 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl意思の伝達1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl意思の伝達2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label120 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl意思の伝達3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label122 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl意思の伝達4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label124 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl生年月日_和暦年号まる2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl生年月日_和暦年号まる3 As GrapeCity.ActiveReports.SectionReportModel.Label

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Public Sub New(データ As cデータ_サービス計画_提供サービス計画書_福祉用具, 印刷オプション As cデータ_サービス計画_提供サービス計画書_福祉用具_印刷オプション)

        InitializeComponent()

        Dim cデータ As cデータ_サービス計画_提供サービス計画書_福祉用具 = データ

        If 印刷オプション.Is管理番号印刷 Then
            Txt管理番号.Text = cデータ._管理番号
        End If
        Txt作成日.Text = FCLib.fc.d日付関係.和暦YMD(cデータ.作成日, True)
        Txt作成者.Text = cデータ.作成者
        Me.setLabel(Txt作成者, Txt作成者.Text, 8.0!, 4.3!, 24)       'ラベルの縮小表示
        Dim c利用者データ As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
        Dim cCashHokensyo As cCashHokensyo = c利用者データ.GetHokensyoInf(New DateTime(2099, 12, 31), False, "")

        Txtフリガナ.Text = m印刷処理.ConvertSecretString(印刷オプション.Is個人情報印刷抑止, c利用者データ.simeiKana, 0)
        Me.setLabel(Txtフリガナ, Txtフリガナ.Text, 6.8!, 3.5!, 26)       'ラベルの縮小表示

        Txt氏名.Text = m印刷処理.ConvertSecretString(印刷オプション.Is個人情報印刷抑止, c利用者データ.simei, 0)
        Me.setLabel(Txt氏名, Txt氏名.Text, 8.0!, 3.8!, 21)       'ラベルの縮小表示
        lbl様.Font = Txt氏名.Font

        Txt性別.Text = c利用者データ.seibetu

        '★元号の指定
        Dim 生年月日和暦 As String = FCLib.fc.d日付関係.和暦YMD(c利用者データ.birth, False)
        Dim 生年元号 As String = 生年月日和暦.Substring(0, 2)

        Select Case 生年元号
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
        Lbl生年月日_年.Text = 生年月日和暦.Substring(2, 2)
        Lbl生年月日_月.Text = 生年月日和暦.Substring(5, 2)
        Lbl生年月日_日.Text = 生年月日和暦.Substring(8, 2)

        Txt年齢.Text = FCLib.fc.d日付関係.年齢(c利用者データ.birth, cデータ.作成日).ToString

        Txt介護度.Text = Replace(cデータ.介護度, "事業対象者", "事業" & vbCrLf & "対象者")
        Txt認定期間.Text = FCLib.fc.d日付関係.和暦YMD(cデータ.認定期間_開始_年月日, False) & " ～ " & FCLib.fc.d日付関係.和暦YMD_無期限対応(cデータ.認定期間_終了_年月日, True)
        Txt住所.Text = m印刷処理.ConvertSecretString(印刷オプション.Is個人情報印刷抑止, IIf(cデータ.利用者_住所_郵便番号 <> "", "〒" & cデータ.利用者_住所_郵便番号 & "  ", "").ToString & cデータ.利用者_住所_都道府県 & cデータ.利用者_住所_市区町村 & cデータ.利用者_住所_番地以下, 0)
        Me.setLabel(Txt住所, Txt住所.Text, 8.0!, 6.9!, 69)       'ラベルの縮小表示

        TxtTel.Text = m印刷処理.ConvertSecretString(印刷オプション.Is個人情報印刷抑止, cデータ.利用者_TEL, 0)
        Txt支援事業所.Text = mCashManager.Get_サービス事業所情報_PK_Key(cデータ.支援事業所_PK_事業所キー).GetKobetuMeisyo(43)
        Txt担当ケアマネジャー.Text = cデータ.担当ケアマネジャー
        Me.setLabel(Txt担当ケアマネジャー, Txt担当ケアマネジャー.Text, 8.6!, 4.3!, 24)       'ラベルの縮小表示
        Txt相談者.Text = m印刷処理.ConvertSecretString(印刷オプション.Is個人情報印刷抑止, cデータ.相談者, 0)
        Me.setLabel(Txt相談者, Txt相談者.Text, 8.5!, 4.6!, 24)       'ラベルの縮小表示
        Txtご本人との関係.Text = cデータ.ご本人との続柄
        Me.setLabel(Txtご本人との関係, Txtご本人との関係.Text, 6.0!, 3.9!, 14)       'ラベルの縮小表示
        Txt相談日.Text = FCLib.fc.d日付関係.和暦YMD(cデータ.相談日, True)
        Txtご相談内容.Text = cデータ.ご相談内容
        Txtケアマネジャーとの相談日.Text = FCLib.fc.d日付関係.和暦YMD(cデータ.ケアマネジャーとの相談日, True)
        Txtケアマネジャーとの相談記録.Text = cデータ.ケアマネジャーとの相談記録


        lblADL日付_年月.Text = FCLib.fc.d日付関係.和暦YM(cデータ.身体状況ADL_現在日付_年月日, True)
        Txt身長.Text = str0To空白(cデータ.身体状況ADL_身長)
        Txt体重.Text = str0To空白(cデータ.身体状況ADL_体重)
        Me.Is選択肢チェック(Lbl寝返り1, cデータ.身体状況ADL_寝返り)
        Me.Is選択肢チェック(Lbl寝返り2, cデータ.身体状況ADL_寝返り)
        Me.Is選択肢チェック(Lbl寝返り3, cデータ.身体状況ADL_寝返り)
        Me.Is選択肢チェック(Lbl寝返り4, cデータ.身体状況ADL_寝返り)

        Me.Is選択肢チェック(Lbl起き上がり1, cデータ.身体状況ADL_起き上がり)
        Me.Is選択肢チェック(Lbl起き上がり2, cデータ.身体状況ADL_起き上がり)
        Me.Is選択肢チェック(Lbl起き上がり3, cデータ.身体状況ADL_起き上がり)
        Me.Is選択肢チェック(Lbl起き上がり4, cデータ.身体状況ADL_起き上がり)

        Me.Is選択肢チェック(Lbl立ち上がり1, cデータ.身体状況ADL_立ち上がり)
        Me.Is選択肢チェック(Lbl立ち上がり2, cデータ.身体状況ADL_立ち上がり)
        Me.Is選択肢チェック(Lbl立ち上がり3, cデータ.身体状況ADL_立ち上がり)
        Me.Is選択肢チェック(Lbl立ち上がり4, cデータ.身体状況ADL_立ち上がり)

        Me.Is選択肢チェック(Lbl移乗1, cデータ.身体状況ADL_移乗)
        Me.Is選択肢チェック(Lbl移乗2, cデータ.身体状況ADL_移乗)
        Me.Is選択肢チェック(Lbl移乗3, cデータ.身体状況ADL_移乗)
        Me.Is選択肢チェック(Lbl移乗4, cデータ.身体状況ADL_移乗)

        Me.Is選択肢チェック(Lbl座位1, cデータ.身体状況ADL_座位)
        Me.Is選択肢チェック(Lbl座位2, cデータ.身体状況ADL_座位)
        Me.Is選択肢チェック(Lbl座位3, cデータ.身体状況ADL_座位)
        Me.Is選択肢チェック(Lbl座位4, cデータ.身体状況ADL_座位)

        Me.Is選択肢チェック(Lbl屋内歩行1, cデータ.身体状況ADL_屋内歩行)
        Me.Is選択肢チェック(Lbl屋内歩行2, cデータ.身体状況ADL_屋内歩行)
        Me.Is選択肢チェック(Lbl屋内歩行3, cデータ.身体状況ADL_屋内歩行)
        Me.Is選択肢チェック(Lbl屋内歩行4, cデータ.身体状況ADL_屋内歩行)


        Me.Is選択肢チェック(Lbl屋外歩行1, cデータ.身体状況ADL_屋外歩行)
        Me.Is選択肢チェック(Lbl屋外歩行2, cデータ.身体状況ADL_屋外歩行)
        Me.Is選択肢チェック(Lbl屋外歩行3, cデータ.身体状況ADL_屋外歩行)
        Me.Is選択肢チェック(Lbl屋外歩行4, cデータ.身体状況ADL_屋外歩行)

        Me.Is選択肢チェック(Lbl移動1, cデータ.身体状況ADL_移動)
        Me.Is選択肢チェック(Lbl移動2, cデータ.身体状況ADL_移動)
        Me.Is選択肢チェック(Lbl移動3, cデータ.身体状況ADL_移動)
        Me.Is選択肢チェック(Lbl移動4, cデータ.身体状況ADL_移動)

        Me.Is選択肢チェック(Lbl排泄1, cデータ.身体状況ADL_排泄)
        Me.Is選択肢チェック(Lbl排泄2, cデータ.身体状況ADL_排泄)
        Me.Is選択肢チェック(Lbl排泄3, cデータ.身体状況ADL_排泄)
        Me.Is選択肢チェック(Lbl排泄4, cデータ.身体状況ADL_排泄)

        Me.Is選択肢チェック(Lbl入浴1, cデータ.身体状況ADL_入浴)
        Me.Is選択肢チェック(Lbl入浴2, cデータ.身体状況ADL_入浴)
        Me.Is選択肢チェック(Lbl入浴3, cデータ.身体状況ADL_入浴)
        Me.Is選択肢チェック(Lbl入浴4, cデータ.身体状況ADL_入浴)

        Me.Is選択肢チェック(Lbl食事1, cデータ.身体状況ADL_食事)
        Me.Is選択肢チェック(Lbl食事2, cデータ.身体状況ADL_食事)
        Me.Is選択肢チェック(Lbl食事3, cデータ.身体状況ADL_食事)
        Me.Is選択肢チェック(Lbl食事4, cデータ.身体状況ADL_食事)

        Me.Is選択肢チェック(Lbl更衣1, cデータ.身体状況ADL_更衣)
        Me.Is選択肢チェック(Lbl更衣2, cデータ.身体状況ADL_更衣)
        Me.Is選択肢チェック(Lbl更衣3, cデータ.身体状況ADL_更衣)
        Me.Is選択肢チェック(Lbl更衣4, cデータ.身体状況ADL_更衣)

        Me.Is選択肢チェック(Lbl意思の伝達1, cデータ.身体状況ADL_意思の伝達)
        Me.Is選択肢チェック(Lbl意思の伝達2, cデータ.身体状況ADL_意思の伝達)
        Me.Is選択肢チェック(Lbl意思の伝達3, cデータ.身体状況ADL_意思の伝達)
        Me.Is選択肢チェック(Lbl意思の伝達4, cデータ.身体状況ADL_意思の伝達)

        Txt視覚聴覚.Text = cデータ.身体状況ADL_視覚聴覚
        txt疾病.Text = cデータ.身体状況ADL_疾病
        txt麻痺筋力低下.Text = cデータ.身体状況ADL_麻痺

        Txt障害日常生活自立度.Text = cデータ.日常生活自立度_障害
        Txt認知度の日常生活自立度.Text = cデータ.日常生活自立度_認知症
        txt身体状況ADL_特記事項.Text = cデータ.身体状況ADL_特記事項

        Txt家族構成_主介護者.Text = cデータ.家族構成_主介護者
        Txt他のサービス利用状況1.Text = cデータ.他のサービス利用状況1
        Txt他のサービス利用状況2.Text = cデータ.他のサービス利用状況2
        Txt他のサービス利用状況3.Text = cデータ.他のサービス利用状況3
        Txt他のサービス利用状況4.Text = cデータ.他のサービス利用状況4
        Txt他のサービス利用状況5.Text = cデータ.他のサービス利用状況5
        Txt他のサービス利用状況6.Text = cデータ.他のサービス利用状況6
        Txt他のサービス利用状況7.Text = cデータ.他のサービス利用状況7
        Txt他のサービス利用状況8.Text = cデータ.他のサービス利用状況8
        Txt利用している福祉用具.Text = cデータ.利用している福祉用具
        Txt特記事項.Text = cデータ.特記事項
        If is特記事項_縮小(Txt特記事項.Text) Then
            Txt特記事項.Font = New System.Drawing.Font(Txt特記事項.Font.FontFamily, 5.0!)
            Txt特記事項.LineSpacing = 0.0!
        Else
            Txt特記事項.Font = New System.Drawing.Font(Txt特記事項.Font.FontFamily, 8.7!)
            Txt特記事項.LineSpacing = 2.0!
        End If

        Me.Is選択肢チェック(Lblご本人の気持ち_確認状態1, cデータ.ご本人の気持ち_確認状態)
        Me.Is選択肢チェック(Lblご本人の気持ち_確認状態2, cデータ.ご本人の気持ち_確認状態)
        Txtご本人の気持ち_内容.Text = cデータ.ご本人の気持ち_内容
        Txt意向_ご家族.Text = cデータ.生活に対する意向_ご家族
        Txt意向_ご本人.Text = cデータ.生活に対する意向_ご本人
        Txt総合的な援助方針.Text = cデータ.総合的な援助方針

        Me.Is選択肢チェック(Lbl住環境_戸建, cデータ.住環境_住居)
        Me.Is選択肢チェック(Lbl住環境_集合住宅, cデータ.住環境_住居)
        Lbl住環境_階数.Text = cデータ.住環境_階数.ToString
        Me.Is選択肢チェック(Lbl住環境_エレベーター_あり, cデータ.住環境_エレベーター_有無)
        Me.Is選択肢チェック(Lbl住環境_エレベーター_なし, cデータ.住環境_エレベーター_有無)
        Txt住環境_備考.Text = cデータ.住環境_備考

    End Sub

End Class
