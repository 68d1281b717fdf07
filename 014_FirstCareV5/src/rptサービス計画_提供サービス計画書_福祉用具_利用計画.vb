' Fills a printable report from a plan data object and print options, then sizes fonts to fit the
' text. The constructor sets the header fields once, copies the user's name and company details
' from cache lookups, and binds the detail section to a table of selected items.
' Detail_BeforePrint then resizes the model fields of each detail row. The setLabel overloads
' choose a font size from the text's byte length, and getShortenAddress trims the address to a
' byte budget.
Option Strict Off
Option Explicit On

Imports BelriTix.帳票関係
Imports System.Text
Imports FCLib

Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_利用計画
    Inherits BelriTix.レポート_base


    ''' <summary>
    ''' Only initializes the designer controls, so no fields are filled and no data source is bound.
    ''' </summary>
    Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub
    Sub New(ByVal データ As cデータ_サービス計画_提供サービス計画書_福祉用具, 印刷オプション As cデータ_サービス計画_提供サービス計画書_福祉用具_印刷オプション)
        ' InitializeComponent must run before the With block, because every control assigned below
        ' is created there.
        MyBase.New()

        InitializeComponent()

        With データ

            ' When the option is off, Txt管理番号 keeps its designer text.
            If 印刷オプション.Is管理番号印刷 Then
                Txt管理番号.Text = ._管理番号
            Else
                '利用者側限定で特に処理はしない
            End If

            Txt作成日.Text = fc.d日付関係.和暦YMD(.作成日, False)
            Txt作成者.Text = .作成者
            ' Stays at 7pt up to 24 bytes and drops to 3.8pt above that.
            setLabel(Txt作成者, Txt作成者.Text, 7, 3.8, 24)

            ' The name comes from the cached record of the currently selected user, not from データ.
            Dim 利用者 As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
            Txtご利用者.Text = m印刷処理.ConvertSecretString(印刷オプション.Is個人情報印刷抑止, 利用者.simei, 0)
            setLabel(Txtご利用者, Txtご利用者.Text, 9, 4.3, 21)
            ' Gives the honorific the same font as the name, so both shrink together.
            txt様.Font = Txtご利用者.Font

            Txt生活全般の解決すべき課題.Text = .生活全般の解決すべき課題
            Txt福祉用具利用目標.Text = .福祉用具利用目標

            If mAdo.isNullDate(.納入予定日) = False Then
                Dim 納入予定日文字列 As String = fc.d日付関係.和暦YMD(.納入予定日, False)
                ' Assumes the date string has at least ten characters, with the year in the first
                ' four, the month at index 5 and the day at index 8.
                Lbl納入予定日_和暦年.Text = 納入予定日文字列.Substring(0, 4)
                Lbl納入予定日_月.Text = 納入予定日文字列.Substring(5, 2)
                Lbl納入予定日_日.Text = 納入予定日文字列.Substring(8, 2)
            Else
                Lbl納入予定日_和暦年.Text = ""
                Lbl納入予定日_月.Text = ""
                Lbl納入予定日_日.Text = ""
            End If

            Txt留意点.Text = .留意点

            データ_DataTable = .選定福祉用具リスト.Get_印刷データテーブル()
            ' Binding the table makes the detail section repeat once per row.
            Me.DataSource = データ_DataTable

            If 印刷オプション.Is自社情報印刷 Then
                Dim 自社情報 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報().自己_PK_事業所_17)
                Lbl法人名称.Text = 自社情報.GetKobetuMeisyo(17)

                Dim maxLenghtName As Integer = 50
                ' Byte thresholds 38 and 50: a 45-byte name falls between them and prints at
                ' 6.8pt, while one over 50 bytes prints at 5pt.
                setLabel(Lbl法人名称, Lbl法人名称.Text, 9, 6.8, 5, 38, maxLenghtName)

                Lbl住所.Text = "〒" & 自社情報.住所_郵便番号 & "　" & 自社情報.住所_都道府県 & 自社情報.住所_市区町村 & 自社情報.住所_その他 & 自社情報.住所_その他2
                Lbl住所.Text = getShortenAddress(Lbl住所.Text, 160)

                LblTel.Text = 自社情報.TEL
                LblFax.Text = 自社情報.FAX

            Else
                Lbl法人名称.Text = ""
                Lbl住所.Text = ""
                LblTel.Text = ""
                LblFax.Text = ""
            End If

            lbl同意欄.Text = 印刷オプション.同意欄文言
            setLabel(lbl同意欄, lbl同意欄.Text, 12, 9.7, 84)

        End With

    End Sub

    ''' <summary>
    ''' Runs for each detail row after its values are bound, so each row's model text is measured on
    ''' its own.
    ''' </summary>
    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail.BeforePrint

        setLabel(Txt機種型式1, Txt機種型式1.Text, 9, 5.4, 36)
        setLabel(Txt機種型式2, Txt機種型式2.Text, 9, 5.4, 36)
        setLabel(Txt機種型式3, Txt機種型式3.Text, 9, 5.4, 36)
        setLabel(Txt機種型式4, Txt機種型式4.Text, 9, 5.4, 36)
        setLabel(Txt機種型式5, Txt機種型式5.Text, 9, 5.4, 36)
        setLabel(Txt機種型式6, Txt機種型式6.Text, 9, 5.4, 36)
        setLabel(Txt機種型式7, Txt機種型式7.Text, 9, 5.4, 36)
        setLabel(Txt機種型式8, Txt機種型式8.Text, 9, 5.4, 36)
        setLabel(Txt機種型式9, Txt機種型式9.Text, 9, 5.4, 36)
        setLabel(Txt機種型式10, Txt機種型式10.Text, 9, 5.4, 36)

    End Sub
    ''' <summary>
    ''' The boundary is inclusive, so text of exactly splitIndex bytes keeps the larger size. Only
    ''' the size changes; the font family is kept.
    ''' </summary>
    Private Overloads Sub setLabel(ByRef lbl As GrapeCity.ActiveReports.SectionReportModel.TextBox, ByVal checkedText As String, ByVal largerSize As Single, ByVal smallerSize As Single, ByVal splitIndex As Integer)
        Dim length As Integer = fc.s文字関係.ByteLengthFromString(checkedText)
        If length <= splitIndex Then
            lbl.Font = New Font(lbl.Font.FontFamily.Name, largerSize)
        Else
            lbl.Font = New Font(lbl.Font.FontFamily.Name, smallerSize)
        End If
    End Sub

    Private Overloads Sub setLabel(ByRef lbl As GrapeCity.ActiveReports.SectionReportModel.Label, ByVal checkedText As String, ByVal largerSize As Single, ByVal smallerSize As Single, ByVal splitIndex As Integer)
        Dim length As Integer = fc.s文字関係.ByteLengthFromString(checkedText)
        If length <= splitIndex Then
            lbl.Font = New Font(lbl.Font.FontFamily.Name, largerSize)
        Else
            lbl.Font = New Font(lbl.Font.FontFamily.Name, smallerSize)
        End If
    End Sub

    Private Overloads Sub setLabel(ByRef lbl As GrapeCity.ActiveReports.SectionReportModel.Label, ByVal checkedText As String, ByVal Size1 As Single, ByVal Size2 As Single, ByVal Size3 As Single, ByVal splitIndex1 As Integer, ByVal splitIndex2 As Integer)
        Dim length As Integer = fc.s文字関係.ByteLengthFromString(checkedText)
        ' The higher threshold is tested first, so text longer than both gets Size3.
        If length > splitIndex2 Then
            lbl.Font = New Font(lbl.Font.FontFamily.Name, Size3)
        ElseIf length > splitIndex1 Then
            lbl.Font = New Font(lbl.Font.FontFamily.Name, Size2)
        Else
            lbl.Font = New Font(lbl.Font.FontFamily.Name, Size1)
        End If
    End Sub

    ''' <summary>
    ''' Text within strLength bytes is returned unchanged.
    ''' </summary>
    Private Function getShortenAddress(ByVal value As String, ByVal strLength As Integer) As String
        Dim _value As String = value
        If fc.s文字関係.ByteLengthFromString(_value) <= strLength Then
            Return _value
        End If

        Dim _string As New StringBuilder
        For i = 0 To _value.Length - 1
            ' The builder is measured before each append, so copying stops once the prefix reaches
            ' strLength minus 3 bytes (157 for 160) and leaves room for the ellipsis.
            If fc.s文字関係.ByteLengthFromString(_string.ToString) >= strLength - 3 Then
                Exit For
            End If
            _string.Append(_value(i))
        Next
        _string.Append("…")

        Return _string.ToString
    End Function
End Class
