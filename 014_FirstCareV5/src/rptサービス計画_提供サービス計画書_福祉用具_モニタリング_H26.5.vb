' Builds the printed monitoring sheet for a welfare-equipment service plan with ActiveReports. The
' data constructor fills the header fields from the data object, the cached office and user
' records and the print options. It turns each choice value into a row of ■/□ marks, then sets the
' combined data table as the DataSource that feeds the Detail rows. setLabel picks one of two font
' sizes from a text's byte length, and getShortenAddress cuts long addresses. Detail_BeforePrint
' applies setLabel to each row's model fields before that row prints.
Option Strict Off
Option Explicit On

Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_モニタリング_H26
    Inherits BelriTix.レポート_base

    'モニタリング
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

#Region " デフォルトのコンストラクタ "

    ''' <summary>
    ''' Parameterless constructor: it sets no data table and no DataSource, so the report has no
    ''' rows to print.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        ' コード・エラー回避用に作成
        データ_DataTable = Nothing

        ' この呼び出しは、Windows Form デザイナで必要です。
        InitializeComponent()
    End Sub

#End Region

    Public Sub New(ByVal データ As cデータ_サービス計画_提供サービス計画書_福祉用具, ByVal 印刷オプション As cデータ_サービス計画_提供サービス計画書_福祉用具_印刷オプション)
        MyBase.New()

        ' コード・エラー回避用に作成
        データ_DataTable = Nothing

        ' この呼び出しは、Windows Form デザイナで必要です。
        InitializeComponent()

        Dim Auser As cCashRiyosya = Nothing
        Dim j As cCashJigyosyo = Nothing

        'データクラスの読込
        Dim cdata As cデータ_サービス計画_提供サービス計画書_福祉用具 = データ

        '管理番号
        If 印刷オプション.Is管理番号印刷 Then
            Me.Txt管理番号.Text = cdata._管理番号
        End If

        ' 自社情報
        If 印刷オプション.Is自社情報印刷 Then
            ' The office record is found through the own-company key held in the cache manager,
            ' and the corporate name is then taken from it.
            j = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報().自己_PK_事業所_17)
            Me.Lbl法人名称.Text = j.GetKobetuMeisyo(17)
            setLabel(Me.Lbl法人名称, Me.Lbl法人名称.Text, 8, 5.5, 50)

            ' The address is built from postcode, prefecture, city and two free lines, then cut to
            ' 160 bytes; the font drops to 5.0 only above 50 bytes.
            Me.Lbl住所.Text = "〒" & j.住所_郵便番号 & "  " & j.住所_都道府県 & j.住所_市区町村 & j.住所_その他 & j.住所_その他2
            Me.Lbl住所.Text = Me.getShortenAddress(Me.Lbl住所.Text, 160)
            setLabel(Me.Lbl住所, Me.Lbl住所.Text, 8, 5.0, 50)

            Me.LblTel.Text = j.TEL

            'マージ時に変則的な「作成者」としてマージデータに仮設定してあります。
            Me.Lbl福祉用具専門相談員.Text = cdata.作成者
            setLabel(Me.Lbl福祉用具専門相談員, Me.Lbl福祉用具専門相談員.Text, 9, 8.0, 24)

        Else
            Me.Lbl法人名称.Text = ""
            Me.Lbl住所.Text = ""
            Me.LblTel.Text = ""
            Me.Lbl福祉用具専門相談員.Text = ""
        End If

        ' The user comes from the currently selected user key, not from the data object, so the
        ' caller must select the matching user before printing.
        Auser = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)

        '氏名フリガナ
        Me.Txtフリガナ.Text = ConvertSecretString(印刷オプション.Is個人情報印刷抑止, Auser.simeiKana, 0)
        setLabel(Me.Txtフリガナ, Me.Txtフリガナ.Text, 9, 4, 26)

        '利用者氏名
        Me.Txt利用者氏名.Text = ConvertSecretString(印刷オプション.Is個人情報印刷抑止, Auser.simei, 0)
        setLabel(Me.Txt利用者氏名, Me.Txt利用者氏名.Text, 9, 4.9, 21)
        ' The 様 suffix copies the name's font, so it stays the same size as the name after
        ' setLabel resizes it.
        Me.lbl様.Font = Me.Txt利用者氏名.Font

        '支援事業所
        Me.Txt支援事業所.Text = mCashManager.Get_サービス事業所情報_PK_Key(cdata.支援事業所_PK_事業所キー).GetKobetuMeisyo(43)
        '介護度
        Me.Txt介護度.Text = cdata.介護度
        '認定期間
        Me.Txt認定期間.Text = FCLib.fc.d日付関係.和暦YMD(cdata.認定期間_開始_年月日, False) & " ～ " & FCLib.fc.d日付関係.和暦YMD_無期限対応(cdata.認定期間_終了_年月日, True)
        '担当ケアマネジャー
        Me.Txt担当ケアマネジャー.Text = cdata.担当ケアマネジャー
        setLabel(Me.Txt担当ケアマネジャー, Me.Txt担当ケアマネジャー.Text, 7.5, 5.0, 24)


        Txtモニタリング実施日.Text = FCLib.fc.d日付関係.和暦YMD(cdata.モニタリング実施日, True)
        Txt前回実施日.Text = FCLib.fc.d日付関係.和暦YMD(cdata.前回実施日, True)
        'チェック項目
        Select Case cdata.お話を伺った人
            Case "利用者"
                Txtお話を伺った人.Text = "■ 利用者　　　　□ 家族　　　　□ 他(　　　　　　　)"
            Case "家族"
                Txtお話を伺った人.Text = "□ 利用者　　　　■ 家族　　　　□ 他(　　　　　　　)"
            Case "他"
                Txtお話を伺った人.Text = "□ 利用者　　　　□ 家族　　　　■ 他(" & cdata.お話を伺った人他 & ")"
            Case Else
                Txtお話を伺った人.Text = "□ 利用者　　　　□ 家族　　　　□ 他(　　　　　　　)"
        End Select

        Select Case cdata.確認手段
            Case "訪問"
                Txt確認手段.Text = "■ 訪問　　　　　□ 電話"
            Case "電話"
                Txt確認手段.Text = "□ 訪問　　　　　■ 電話"
            Case Else
                Txt確認手段.Text = "□ 訪問　　　　　□ 電話"
        End Select

        'チェック項目
        Me.Is選択肢チェック(Lbl身体状況ADLの変化_なし, cdata.身体状況ADLの変化_有無)
        Me.Is選択肢チェック(Lbl身体状況ADLの変化_あり, cdata.身体状況ADLの変化_有無)
        Me.Is選択肢チェック(Lbl意欲意向等の変化_なし, cdata.意欲意向等の変化_有無)
        Me.Is選択肢チェック(Lbl意欲意向等の変化_あり, cdata.意欲意向等の変化_有無)
        Me.Is選択肢チェック(Lbl介護環境1の変化_なし, cdata.介護環境1の変化_有無)
        Me.Is選択肢チェック(Lbl介護環境1の変化_あり, cdata.介護環境1の変化_有無)
        Me.Is選択肢チェック(Lbl介護環境2_なし, cdata.介護環境2の変化_有無)
        Me.Is選択肢チェック(Lbl介護環境2_あり, cdata.介護環境2の変化_有無)
        Me.Is選択肢チェック(Lbl見直しの必要性_なし, cdata.見直しの必要性_有無)
        Me.Is選択肢チェック(Lbl見直しの必要性_あり, cdata.見直しの必要性_有無)
        Me.Txt身体状況ADLの変化.Text = cdata.身体状況ADLの変化_内容
        Me.Txt意欲意向等の変化.Text = cdata.意欲意向等の変化_内容
        Me.Txt介護環境1の変化.Text = cdata.介護環境1の変化_内容
        Me.Txt介護環境2の変化.Text = cdata.介護環境2の変化_内容
        Me.Txt見直しの必要性.Text = cdata.見直しの必要性_内容

        Me.Txt次回実施予定日.Text = FCLib.fc.d日付関係.和暦YMD(cdata.次回実施予定日, True)

        '************データ取得**************
        'レポートタイプ判定(今回、統一ID:H26  )
        データ_DataTable = cdata.Get_Combined印刷データテーブル_H26()

        'reportsオブジェクトに作成したデータテーブルをセット
        Me.DataSource = データ_DataTable
        ' This clears only the local reference; the caller still holds the data object.
        cdata = Nothing
    End Sub

    ''' <summary>
    ''' Runs for each Detail row after that row's fields are bound. A model field longer than 36
    ''' bytes prints at 4.9pt, otherwise at 8.1pt.
    ''' </summary>
    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail.BeforePrint
        Me.setLabel(Me.Txt機種_型式1, Me.Txt機種_型式1.Text, 8.1, 4.9, 36)
        Me.setLabel(Me.Txt機種_型式2, Me.Txt機種_型式2.Text, 8.1, 4.9, 36)
        Me.setLabel(Me.Txt機種_型式3, Me.Txt機種_型式3.Text, 8.1, 4.9, 36)
        Me.setLabel(Me.Txt機種_型式4, Me.Txt機種_型式4.Text, 8.1, 4.9, 36)
        Me.setLabel(Me.Txt機種_型式5, Me.Txt機種_型式5.Text, 8.1, 4.9, 36)
        Me.setLabel(Me.Txt機種_型式6, Me.Txt機種_型式6.Text, 8.1, 4.9, 36)
        Me.setLabel(Me.Txt機種_型式7, Me.Txt機種_型式7.Text, 8.1, 4.9, 36)
        Me.setLabel(Me.Txt機種_型式8, Me.Txt機種_型式8.Text, 8.1, 4.9, 36)
    End Sub

    ''' <summary>
    ''' Example with (8, 5.5, 50): 50 bytes keeps 8pt and 51 bytes gives 5.5pt. The new Font takes
    ''' only the family name, so any bold or italic style falls back to regular.
    ''' </summary>
    Public Sub setLabel(ByRef lbl As GrapeCity.ActiveReports.SectionReportModel.TextBox, ByVal checkedText As String, largerSize As Single, smallerSize As Single, splitIndex As Integer)
        Dim length As Integer = FCLib.fc.s文字関係.ByteLengthFromString(checkedText)
        If length > splitIndex Then
            lbl.Font = New System.Drawing.Font(lbl.Font.FontFamily.Name, smallerSize)
        Else
            lbl.Font = New System.Drawing.Font(lbl.Font.FontFamily.Name, largerSize)
        End If
    End Sub

    ''' <summary>
    ''' Label version with the same rule as the TextBox version, used for report Label controls.
    ''' </summary>
    Private Sub setLabel(ByRef lbl As GrapeCity.ActiveReports.SectionReportModel.Label, ByVal checkedText As String, 大きい文字サイズ As Single, 小さい文字サイズ As Single, splitIndex As Integer)
        Dim length As Integer = FCLib.fc.s文字関係.ByteLengthFromString(checkedText)
        If length > splitIndex Then
            lbl.Font = New System.Drawing.Font(lbl.Font.FontFamily.Name, 小さい文字サイズ)
        Else
            lbl.Font = New System.Drawing.Font(lbl.Font.FontFamily.Name, 大きい文字サイズ)
        End If
    End Sub

    ''' <summary>
    ''' Returns the text unchanged when it fits in strLength bytes. Otherwise it copies characters
    ''' while the copy is still under strLength-2 bytes, then adds "…".
    ''' </summary>
    Private Function getShortenAddress(ByVal value As String, strLength As Integer) As String

        Dim str As String = value

        If FCLib.fc.s文字関係.ByteLengthFromString(str) <= strLength Then
            Return str
        End If

        Dim total As New System.Text.StringBuilder
        For i As Integer = 0 To str.Length - 1
            ' The check runs before each append. With 160, a two-byte character added at 157 bytes
            ' leaves 159, so the body ends at 158 or 159 bytes before the ellipsis.
            If FCLib.fc.s文字関係.ByteLengthFromString(total.ToString) >= strLength - 2 Then
                Exit For
            End If
            total.Append(str(i))
        Next
        total.Append("…")

        Return total.ToString
    End Function


    ''' <summary>
    ''' Each label's Tag must hold the option value it stands for. The Boolean result is not used by
    ''' the calls in this class.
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
