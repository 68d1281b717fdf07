' Base of the portrait record documents printed for one user (cケア記録_印刷, cレポート_印刷), written from their constructors (title, user, care level, author, print date, office name, footer title), their MakePrintDataListOfList overrides and the callers' doPrint.
Public MustInherit Class Abstractドキュメント_FC縦書き帳票_利用者指定

    Protected ReadOnly mタイトル As String
    Protected ReadOnly m利用者データ As cCashRiyosya
    Protected ReadOnly m要介護度 As String
    Protected ReadOnly m作成者 As String
    Protected ReadOnly m印刷日 As DateTime
    Protected ReadOnly m事業所名 As String
    Protected ReadOnly mFooterタイトル As String

    ''' <summary> arg利用者データ may be Nothing for documents that list several users. </summary>
    Public Sub New(ByVal argタイトル As String, ByVal arg利用者データ As cCashRiyosya, ByVal arg要介護度 As String, ByVal arg作成者 As String,
                   ByVal arg印刷日 As DateTime, ByVal arg事業所名 As String, ByVal argFooterタイトル As String)
        mタイトル = argタイトル
        m利用者データ = arg利用者データ
        m要介護度 = arg要介護度
        m作成者 = arg作成者
        m印刷日 = arg印刷日
        m事業所名 = arg事業所名
        mFooterタイトル = argFooterタイトル
    End Sub

    ''' <summary>
    ''' The cell pages of the document, one List(Of c印刷_Cell) per page. Nothing when the document is
    ''' printed another way (through an ActiveReports report).
    ''' </summary>
    Protected MustOverride Function MakePrintDataListOfList() As List(Of List(Of c印刷_Cell))

    ''' <summary>
    ''' Appends the document's cell pages to m印刷処理.PrintDataListOfList, the page list the cell
    ''' preview prints; a document that makes no cell pages adds nothing.
    ''' </summary>
    Public Overridable Sub doPrint()
        Dim pages As List(Of List(Of c印刷_Cell)) = MakePrintDataListOfList()
        If pages Is Nothing Then Return
        If m印刷処理.PrintDataListOfList Is Nothing Then m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
        m印刷処理.PrintDataListOfList.AddRange(pages)
    End Sub

End Class
