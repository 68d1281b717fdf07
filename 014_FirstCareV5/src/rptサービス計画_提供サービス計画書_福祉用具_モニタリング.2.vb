' Fills the header of a welfare-equipment monitoring report from a plan data object and print
' options, then binds the selected-equipment print table as the report's data source. Font sizes
' are picked by comparing a text's byte length, as measured by ByteLengthFromString, with a
' threshold through the two setLabel overloads. The address is cut short by getShortenAddress
' before its font is picked. Detail_BeforePrint repeats the sizing for each detail row's model
' columns.
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Text
Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_モニタリング
    Inherits BelriTix.レポート_base

#Region " コンストラクタ "

    Public Sub New()
        ' このメソッド呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
    ''' <summary> データセットから出力をする場合、このコンストラクタを使用してください。 </summary>
    Public Sub New(ByVal データ As cデータ_サービス計画_提供サービス計画書_福祉用具, 印刷オプション As cデータ_サービス計画_提供サービス計画書_福祉用具_印刷オプション)
        ' このメソッド呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        With データ
            ' When the option is off, both management-number boxes keep whatever text the designer
            ' gave them.
            If 印刷オプション.Is管理番号印刷 Then
                Me.Txt管理番号.Text = ._管理番号
                Me.Txt管理番号2.Text = ._管理番号
            End If
            If 印刷オプション.Is自社情報印刷 Then
                Dim 事業所li = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報().自己_PK_事業所_17)
                Me.Lbl法人名称.Text = 事業所li.GetKobetuMeisyo(17)
                setLabel(Lbl法人名称, Lbl法人名称.Text, 6.8, 4.6, 50)
                Me.Lbl住所.Text = "〒" & 事業所li.住所_郵便番号 & "　" & 事業所li.住所_都道府県 & 事業所li.住所_市区町村 & 事業所li.住所_その他 & 事業所li.住所_その他2
                ' Truncation runs before setLabel so that the font choice is based on the
                ' shortened text.
                Me.Lbl住所.Text = getShortenAddress(Me.Lbl住所.Text, 160)
                setLabel(Lbl住所, Lbl住所.Text, 6.5, 4.3, 50)
                Me.LblTel.Text = 事業所li.TEL
                Me.Lbl作成者.Text = .作成者
            Else
                ' Clearing the labels keeps any designer text from printing when company
                ' information is suppressed.
                Me.Lbl法人名称.Text = ""
                Me.Lbl住所.Text = ""
                Me.LblTel.Text = ""
                Me.Lbl作成者.Text = ""
            End If

            ' The user comes from the shared selected-user key, not from the data object passed
            ' in.
            Dim li = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)

            ' The text printed here depends on the personal-information suppression flag passed to
            ' ConvertSecretString.
            Me.Txtフリガナ.Text = ConvertSecretString(印刷オプション.Is個人情報印刷抑止, li.simeiKana, 0)
            setLabel(Txtフリガナ, Txtフリガナ.Text, 8, 4.6, 26)

            Me.Txt利用者氏名.Text = ConvertSecretString(印刷オプション.Is個人情報印刷抑止, li.simei, 0)
            setLabel(Txt利用者氏名, Txt利用者氏名.Text, 9, 4.3, 21)
            ' This is copied after resizing, so Label81 matches the name's chosen size.
            Label81.Font = Txt利用者氏名.Font

            Me.Txt支援事業所.Text = mCashManager.Get_サービス事業所情報_PK_Key(.支援事業所_PK_事業所キー).GetKobetuMeisyo(43)
            Me.Txt介護度.Text = .介護度
            Me.Txt認定期間.Text = FCLib.fc.d日付関係.和暦YMD(.認定期間_開始_年月日, False) & " ～ " & FCLib.fc.d日付関係.和暦YMD_無期限対応(.認定期間_終了_年月日, True)
            Me.Txt利用目標.Text = .福祉用具利用目標
            Me.Txt担当ケアマネジャー.Text = .担当ケアマネジャー
            setLabel(Txt担当ケアマネジャー, Txt担当ケアマネジャー.Text, 5.8, 4.7, 24)
            データ_DataTable = .選定福祉用具リスト.Get_印刷データテーブル
            ' This is assigned last, so the header fields are already set before any detail row is
            ' bound.
            Me.DataSource = データ_DataTable
        End With

    End Sub
#End Region
#Region " イベント "
    ''' <summary>
    ''' This runs once per detail record after its fields are filled. Each of the ten model boxes
    ''' drops from 9 to 4.8 points when its text exceeds 36 bytes.
    ''' </summary>
    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail.BeforePrint
        Call setLabel(Me.Txt機種_型式1, Me.Txt機種_型式1.Text, 9, 4.8, 36)
        Call setLabel(Me.Txt機種_型式2, Me.Txt機種_型式2.Text, 9, 4.8, 36)
        Call setLabel(Me.Txt機種_型式3, Me.Txt機種_型式3.Text, 9, 4.8, 36)
        Call setLabel(Me.Txt機種_型式4, Me.Txt機種_型式4.Text, 9, 4.8, 36)
        Call setLabel(Me.Txt機種_型式5, Me.Txt機種_型式5.Text, 9, 4.8, 36)
        Call setLabel(Me.Txt機種_型式6, Me.Txt機種_型式6.Text, 9, 4.8, 36)
        Call setLabel(Me.Txt機種_型式7, Me.Txt機種_型式7.Text, 9, 4.8, 36)
        Call setLabel(Me.Txt機種_型式8, Me.Txt機種_型式8.Text, 9, 4.8, 36)
        Call setLabel(Me.Txt機種_型式9, Me.Txt機種_型式9.Text, 9, 4.8, 36)
        Call setLabel(Me.Txt機種_型式10, Me.Txt機種_型式10.Text, 9, 4.8, 36)
    End Sub
#End Region
#Region " private 変数 "

#End Region
#Region " function "
    ''' <summary>
    ''' The text must exceed splitIndex to get the smaller size. For example, with splitIndex 50,
    ''' text of 50 bytes prints at the larger size and text of 51 bytes at the smaller one. Only the
    ''' font family name carries over to the new font.
    ''' </summary>
    Public Sub setLabel(ByRef lbl As GrapeCity.ActiveReports.SectionReportModel.TextBox, ByVal checkedText As String, ByVal largerSize As Single, ByVal smallerSize As Single, ByVal splitIndex As Integer)
        Dim b = FCLib.fc.s文字関係.ByteLengthFromString(checkedText)
        If b > splitIndex Then
            lbl.Font = New Font(lbl.Font.FontFamily.Name, smallerSize)
        Else
            lbl.Font = New Font(lbl.Font.FontFamily.Name, largerSize)
        End If
    End Sub
    ''' <summary>
    ''' This is the Label counterpart of the TextBox overload, with the same threshold rule.
    ''' </summary>
    Private Sub setLabel(ByRef lbl As GrapeCity.ActiveReports.SectionReportModel.Label, ByVal checkedText As String, ByVal largerSize As Single, ByVal smallerSize As Single, ByVal splitIndex As Integer)
        Dim b = FCLib.fc.s文字関係.ByteLengthFromString(checkedText)
        If b > splitIndex Then
            lbl.Font = New Font(lbl.Font.FontFamily.Name, smallerSize)
        Else
            lbl.Font = New Font(lbl.Font.FontFamily.Name, largerSize)
        End If
    End Sub

    ''' <summary>
    ''' A 200-byte address with limit 160 is copied one character at a time until the prefix reaches
    ''' 157 bytes or more, then "…" is appended. Input within the limit is returned unchanged.
    ''' </summary>
    Private Function getShortenAddress(ByVal value As String, ByVal strLength As Integer) As String
        Dim str = value
        If FCLib.fc.s文字関係.ByteLengthFromString(str) <= strLength Then
            Return str
        End If
        Dim sb As StringBuilder = New StringBuilder()

        For i As Integer = 0 To str.Length - 1
            ' The check runs before each append, so a multi-byte character can push the prefix a
            ' little past strLength - 3.
            If FCLib.fc.s文字関係.ByteLengthFromString(sb.ToString()) >= strLength - 3 Then
                Exit For
            End If
            sb.Append(str.Chars(i))
        Next
        sb.Append("…")
        Return sb.ToString
    End Function
#End Region

    Private WithEvents Label81 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label

End Class
