' Fills the fields of a printed welfare-equipment service plan sheet, the basic-information page,
' inside the constructor. It draws on the passed data object and print options, and on a cached
' user record looked up by the currently selected user key. Personal fields go through
' ConvertSecretString with the print option's suppression flag. Choice items are drawn by marking
' the label whose Tag equals the stored answer. Several text boxes switch to a smaller font when
' their text's byte length passes a limit. InitializeComponent must run first, because every later
' line writes to the controls it creates.
Imports FCLib

Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_基本情報
    Inherits BelriTix.レポート_base




    Sub New(データ As cデータ_サービス計画_提供サービス計画書_福祉用具, 印刷オプション As cデータ_サービス計画_提供サービス計画書_福祉用具_印刷オプション)

        ' この呼び出しは、Windows Form デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Dim cHokensyo As cCashHokensyo
        Dim renri0001 As cCashRiyosya
        Dim 年号 As String, 和暦生年月日 As String
        With データ

            ' The management number is written only when the print option asks for it; otherwise
            ' Txt管理番号 keeps its designer text.
            If 印刷オプション.Is管理番号印刷 Then
                Me.Txt管理番号.Text = ._管理番号
            Else
            End If
            Me.Txt作成日.Text = fc.d日付関係.和暦YMD(.作成日, False)
            Me.Txt作成者.Text = .作成者
            ' setLabel must follow the text assignment because it measures that text: 24 bytes or
            ' fewer stays at 7.5, and 25 or more drops to 3.8.
            setLabel(Me.Txt作成者, Me.Txt作成者.Text, 7.5, 3.8, 24)

            ' Kana, name, sex and birth date come from the cached record for the selected user,
            ' not from データ, so the selection must match the plan being printed.
            renri0001 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
            cHokensyo = renri0001.GetHokensyoInf(#12/31/2099#, False, "")


            Me.Txtフリガナ.Text = ConvertSecretString(印刷オプション.Is個人情報印刷抑止, renri0001.simeiKana, 0)


            setLabel(Me.Txtフリガナ, Me.Txtフリガナ.Text, 6.8, 3.5, 26)
            Me.Txt氏名.Text = ConvertSecretString(印刷オプション.Is個人情報印刷抑止, renri0001.simei, 0)


            setLabel(Me.Txt氏名, Me.Txt氏名.Text, 7.8, 3.5, 21)
            ' Label81 copies whichever font setLabel just chose for the name, so the two stay the
            ' same size.
            Me.Label81.Font = Me.Txt氏名.Font
            Me.Txt性別.Text = renri0001.seibetu

            和暦生年月日 = fc.d日付関係.和暦YMD(renri0001.birth, False)
            年号 = 和暦生年月日.Substring(0, 2)
            ' The first two characters of the era date pick the era: 昭和 shifts the circle label
            ' 0.38 right, 大正 0.19, 明治 leaves it in place, and any other era hides it.
            Select Case 年号
                Case "昭和"
                    With Me.Lbl生年月日_和暦年号まる
                        .Left = .Left + 0.38F
                    End With
                Case "大正"
                    With Me.Lbl生年月日_和暦年号まる
                        .Left = .Left + 0.19F
                    End With
                Case "明治"
                Case Else
                    Me.Lbl生年月日_和暦年号まる.Visible = False
            End Select
            ' These fixed offsets expect the year at 2-3, the month at 5-6 and the day at 8-9; a
            ' shorter string makes Substring throw.
            Me.Lbl生年月日_年.Text = 和暦生年月日.Substring(2, 2)
            Me.Lbl生年月日_月.Text = 和暦生年月日.Substring(5, 2)
            Me.Lbl生年月日_日.Text = 和暦生年月日.Substring(8, 2)

            ' Age is computed at the plan's creation date, not at print time.
            Me.Txt年齢.Text = fc.d日付関係.年齢(renri0001.birth, .作成日).ToString()
            ' The text 事業対象者 is broken over two lines so it fits the box.
            Me.Txt介護度.Text = Replace(.介護度, "事業対象者", "事業" & vbCrLf & "対象者")
            ' Only the end date uses the 無期限対応 formatter, and the two dates use different second
            ' arguments.
            Me.Txt認定期間.Text = fc.d日付関係.和暦YMD(.認定期間_開始_年月日, False) & " ～ " & fc.d日付関係.和暦YMD_無期限対応(.認定期間_終了_年月日, True)


            ' The postal mark, postal code, a line break and the joined address parts form one
            ' string before suppression is applied.
            Me.Txt住所.Text = ConvertSecretString(印刷オプション.Is個人情報印刷抑止, "〒" & .利用者_住所_郵便番号 & vbCrLf & .利用者_住所_都道府県 & .利用者_住所_市区町村 & .利用者_住所_番地以下, 0)

            Me.TxtTel.Text = ConvertSecretString(印刷オプション.Is個人情報印刷抑止, .利用者_TEL, 0)
            Me.TxtFax.Text = ConvertSecretString(印刷オプション.Is個人情報印刷抑止, .利用者_FAX, 0)


            Me.Txt支援事業所.Text = mCashManager.Get_サービス事業所情報_PK_Key(.支援事業所_PK_事業所キー).GetKobetuMeisyo(43)
            Me.Txt担当ケアマネジャー.Text = .担当ケアマネジャー
            setLabel(Me.Txt担当ケアマネジャー, Me.Txt担当ケアマネジャー.Text, 8.0, 3.2, 24)
            Me.Txt相談者.Text = ConvertSecretString(印刷オプション.Is個人情報印刷抑止, .相談者, 0)

            Me.Txtご本人との関係.Text = .ご本人との続柄
            setLabel(Me.Txtご本人との関係, Me.Txtご本人との関係.Text, 8.0, 5.3, 14)
            Me.Txt相談日.Text = fc.d日付関係.和暦YMD(.相談日, True)
            Me.Txtご相談内容.Text = .ご相談内容
            Me.Txtケアマネジャーとの相談日.Text = fc.d日付関係.和暦YMD(.ケアマネジャーとの相談日, True)
            Me.Txtケアマネジャーとの相談記録.Text = .ケアマネジャーとの相談記録

            Me.lblADL日付_年月.Text = fc.d日付関係.和暦YM(.身体状況ADL_現在日付_年月日, True)
            Me.Txt身長.Text = str0To空白(.身体状況ADL_身長)
            Me.Txt体重.Text = str0To空白(.身体状況ADL_体重)


            ' Each label in a group is compared against the same stored answer, so only the label
            ' whose Tag matches shows ■; if no Tag matches, every label in the group shows □.
            Me.Is選択肢チェック(Me.Lbl寝返り1, .身体状況ADL_寝返り)
            Me.Is選択肢チェック(Me.Lbl寝返り2, .身体状況ADL_寝返り)
            Me.Is選択肢チェック(Me.Lbl寝返り3, .身体状況ADL_寝返り)

            Me.Is選択肢チェック(Me.Lbl起き上がり1, .身体状況ADL_起き上がり)
            Me.Is選択肢チェック(Me.Lbl起き上がり2, .身体状況ADL_起き上がり)
            Me.Is選択肢チェック(Me.Lbl起き上がり3, .身体状況ADL_起き上がり)


            Me.Is選択肢チェック(Me.Lbl立ち上がり1, .身体状況ADL_立ち上がり)
            Me.Is選択肢チェック(Me.Lbl立ち上がり2, .身体状況ADL_立ち上がり)
            Me.Is選択肢チェック(Me.Lbl立ち上がり3, .身体状況ADL_立ち上がり)

            Me.Is選択肢チェック(Me.Lbl歩行1, .身体状況ADL_歩行)
            Me.Is選択肢チェック(Me.Lbl歩行2, .身体状況ADL_歩行)
            Me.Is選択肢チェック(Me.Lbl歩行3, .身体状況ADL_歩行)
            Me.Is選択肢チェック(Me.Lbl移乗1, .身体状況ADL_移乗)
            Me.Is選択肢チェック(Me.Lbl移乗2, .身体状況ADL_移乗)
            Me.Is選択肢チェック(Me.Lbl移乗3, .身体状況ADL_移乗)
            Me.Is選択肢チェック(Me.Lbl移乗4, .身体状況ADL_移乗)

            Me.Is選択肢チェック(Me.Lbl座位1, .身体状況ADL_座位)
            Me.Is選択肢チェック(Me.Lbl座位2, .身体状況ADL_座位)
            Me.Is選択肢チェック(Me.Lbl座位3, .身体状況ADL_座位)
            Me.Is選択肢チェック(Me.Lbl座位4, .身体状況ADL_座位)

            Me.Is選択肢チェック(Me.Lbl移動1, .身体状況ADL_移動)
            Me.Is選択肢チェック(Me.Lbl移動2, .身体状況ADL_移動)
            Me.Is選択肢チェック(Me.Lbl移動3, .身体状況ADL_移動)
            Me.Is選択肢チェック(Me.Lbl移動4, .身体状況ADL_移動)

            Me.Is選択肢チェック(Me.Lbl排泄1, .身体状況ADL_排泄)
            Me.Is選択肢チェック(Me.Lbl排泄2, .身体状況ADL_排泄)
            Me.Is選択肢チェック(Me.Lbl排泄3, .身体状況ADL_排泄)
            Me.Is選択肢チェック(Me.Lbl排泄4, .身体状況ADL_排泄)

            Me.Is選択肢チェック(Me.Lbl入浴1, .身体状況ADL_入浴)
            Me.Is選択肢チェック(Me.Lbl入浴2, .身体状況ADL_入浴)
            Me.Is選択肢チェック(Me.Lbl入浴3, .身体状況ADL_入浴)
            Me.Is選択肢チェック(Me.Lbl入浴4, .身体状況ADL_入浴)
            Me.Txtその他.Text = .身体状況ADL_その他

            Me.Txt疾病.Text = .身体状況ADL_疾病
            Me.Txt麻痺.Text = .身体状況ADL_麻痺


            Me.Txt他のサービス利用状況1.Text = .他のサービス利用状況1
            Me.Txt他のサービス利用状況2.Text = .他のサービス利用状況2
            Me.Txt他のサービス利用状況3.Text = .他のサービス利用状況3
            Me.Txt他のサービス利用状況4.Text = .他のサービス利用状況4

            Me.Txt他のサービス利用状況5.Text = .他のサービス利用状況5
            Me.Txt他のサービス利用状況6.Text = .他のサービス利用状況6
            Me.Txt他のサービス利用状況7.Text = .他のサービス利用状況7
            Me.Txt他のサービス利用状況8.Text = .他のサービス利用状況8
            Me.Txt家族構成_主介護者.Text = .家族構成_主介護者
            Me.Txt利用している福祉用具.Text = .利用している福祉用具


            Me.Txt障害日常生活自立度.Text = .日常生活自立度_障害
            Me.Txt認知度の日常生活自立度.Text = .日常生活自立度_認知症
            Me.Txt特記事項.Text = .特記事項
            Me.Is選択肢チェック(Me.Lblご本人の気持ち_確認状態1, .ご本人の気持ち_確認状態)
            Me.Is選択肢チェック(Me.Lblご本人の気持ち_確認状態2, .ご本人の気持ち_確認状態)
            Me.Is選択肢チェック(Me.Lblご本人の気持ち_確認状態3, .ご本人の気持ち_確認状態)
            Me.Txtご本人の気持ち_内容.Text = .ご本人の気持ち_内容
            Me.Txt意向_ご家族.Text = .生活に対する意向_ご家族
            Me.Txt意向_ご本人.Text = .生活に対する意向_ご本人
            Me.Txt総合的な援助方針.Text = .総合的な援助方針

            Me.Is選択肢チェック(Me.Lbl住環境_戸建, .住環境_住居)
            Me.Is選択肢チェック(Me.Lbl住環境_集合住宅, .住環境_住居)
            ' The floor count is printed as is, so 0 prints as "0".
            Me.Lbl住環境_階数.Text = .住環境_階数.ToString()
            Me.Is選択肢チェック(Me.Lbl住環境_エレベーター_あり, .住環境_エレベーター_有無)
            Me.Is選択肢チェック(Me.Lbl住環境_エレベーター_なし, .住環境_エレベーター_有無)
            Me.Txt住環境_備考.Text = .住環境_備考

        End With
    End Sub


    ''' <summary>
    ''' Every label passed here needs a non-null Tag, or Tag.ToString throws.
    ''' </summary>
    Private Function Is選択肢チェック(ByRef lbl As GrapeCity.ActiveReports.SectionReportModel.Label, 比較文字列 As String) As Boolean
        If lbl.Tag.ToString = 比較文字列 Then
            lbl.Text = "■"
            Return True
        Else
            lbl.Text = "□"
            Return False
        End If
    End Function


    ''' <summary>
    ''' An empty string stays blank. Otherwise a leading "0" is added before conversion, so ".5"
    ''' becomes "0.5" and prints "0.50", "60" prints "60.00", and "0" prints "0.00". Non-numeric
    ''' text makes CSng throw.
    ''' </summary>
    Private Function str0To空白(数字文字列 As String) As String
        If 数字文字列 = "" Then
            Return ""
        Else
            Return CSng("0" & 数字文字列).ToString("0.00")
        End If
    End Function

    Private Sub setLabel(ByRef lbl As GrapeCity.ActiveReports.SectionReportModel.TextBox, checkedText As String, largerSize As Single, smallerSize As Single, splitIndex As Integer)
        ' The limit is exclusive: with splitIndex 21, a 21-byte name keeps the larger size and a
        ' 22-byte name gets the smaller one.
        Dim wCount As Integer = fc.s文字関係.ByteLengthFromString(checkedText)
        If (wCount > splitIndex) Then
            ' Only the family name and size are carried into the new Font, so any bold or italic
            ' style set in the designer is dropped.
            lbl.Font = New System.Drawing.Font(lbl.Font.FontFamily.Name, smallerSize)
        Else
            lbl.Font = New System.Drawing.Font(lbl.Font.FontFamily.Name, largerSize)
        End If
    End Sub

End Class
