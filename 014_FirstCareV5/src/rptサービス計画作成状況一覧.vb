''' <summary>
''' 集計一覧表
''' </summary>
''' <remarks></remarks>
Partial Public Class rptサービス計画作成状況一覧
    Inherits BelriTix.AbstractRptFc標準フォーマット_横

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="listOfデータ_居宅サービス計画_一覧印刷"></param>
    ''' <remarks></remarks>
    Public Sub New(listOfデータ_居宅サービス計画_一覧印刷 As List(Of cデータ_居宅サービス計画_一覧印刷))

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        Me.DataSource = listOfデータ_居宅サービス計画_一覧印刷
    End Sub

End Class
