' Builds form 11 print pages per user: detail records fill fixed 15-row slots, and each "99"
' record emits header, user-list entry, detail rows and footer as one page.
Option Strict Off
Option Explicit On

Partial Public Class cListRecord
    Private Sub print様式11_DoPrint()
        Dim printData As New List(Of c印刷_Cell)
        Dim totalData(10) As Short  'ページ内合計 1:回数, 2:単位数, 3:保険請求額, 4:公費請求額
        Dim Row As Integer  'データ行数
        Dim ListOfsvDetail(14) As cRecord
        Dim counter As Integer
        Dim i As Integer

        For Each riyosyaRecords As cListRiyosyaRecords In _MyList利用者毎_ソート(_MyList利用者毎)
            '明細行が15行未満でもでも計15行分のArrayを作成→この配列には現状のレイアウトではちょうど15行のため、15行未満の際には不足行に空のレコードを作成する
            counter = 0
            ' Each slot starts as an empty cRecord so fewer than 15 detail rows still print 15
            ' rows; a 16th non-"99" record would index past slot 14.
            For i = 0 To 14
                ListOfsvDetail(i) = New cRecord
            Next
            '全利用者毎
            For Each kyufuRec As cRecord In riyosyaRecords.ListOfRecord

                Select Case kyufuRec._給付管理票明細行番号 '明細行の行メモに基づき、処理をコントロール
                    ' "01" is stored exactly like Case Else; only "99" differs.
                    Case "01"
                        ListOfsvDetail(counter) = kyufuRec
                        counter += 1
                    Case "99"

                        'ヘッダー
                        printData = New List(Of c印刷_Cell)
                        print様式11_header(printData, totalData, kyufuRec)
                        ' The page is stored before detail and footer run, so cells they add to
                        ' printData appear in it.
                        PrintDataListOfList.Add(printData)

                        ' Passes the page's position, e.g. 3 when it is the third stored.
                        Make利用者リスト(kyufuRec, PrintDataListOfList.Count())

                        '明細  ListOfsvDetail() の後、Rowを戻す
                        print様式11_Detail(printData, totalData, ListOfsvDetail, Row)

                        '合計
                        print様式11_Footer(printData, totalData, kyufuRec, Row)
                    Case Else
                        ListOfsvDetail(counter) = kyufuRec
                        counter += 1
                End Select
            Next
        Next
    End Sub

End Class
