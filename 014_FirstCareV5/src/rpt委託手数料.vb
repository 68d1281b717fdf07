' Builds the 委託手数料 report page: the constructor sets fixed header and footer texts, then gives the
' ordered rows to a detail subreport whose page breaking follows the flag passed in.
Imports BelriTix.Utility

Public Class rpt委託手数料
    Inherits BelriTix.AbstractRptFc標準フォーマット_横

    Public Sub New(ByVal dataList As IOrderedEnumerable(Of cデータ_委託手数料_印刷用), is包括事業所ごと改ページ As Boolean)

        'デザイナ
        InitializeComponent()

        '基本要素を登録
        Me.textHeaderCenter.Text = "委託手数料一覧"

        'フッタ
        Me.textFooterLeft.Text = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報().自己_PK_事業所_43).KobetuMeisyo(43)
        Me.textFooterRight.Text = ""

        'ヘッダ－右上
        Me.textHeaderUpperRight.Text = ""
        Me.textHeaderUnderRight.Text = "印刷日：" + FCLib.fc.d日付関係.和暦YMD(Now, False) + " " + FCLib.fc.d日付関係.曜日_カッコつき1文字(Now)

        'ヘッダー左上
        Me.textHeaderUpperLeft.Text = ""
        Me.textHeaderUnderLeft.Text = ""

        '明細をセット
        Me.sr_委託手数料.Report = New rpt_詳細_委託手数料(is包括事業所ごと改ページ)
        ' ToList reads the ordered sequence once, so the subreport gets a fixed list in the
        ' caller's order.
        Me.sr_委託手数料.Report.DataSource = dataList.ToList

    End Sub

End Class
