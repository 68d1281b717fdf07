''' <summary>
''' Writes the per-user billing CSV pair for one target month. execute first puts the tab number and
''' billing date into shared state and loads the initial user job list. It then builds a lookup of
''' billable service-kind codes, and the codes in it depend on which certified edition is active.
''' Only the company's own service offices whose kind is in that lookup are copied into the printing
''' class's office list. That list goes to Calc請求計算 with the job list, and then a detail file and a
''' 一覧 list file are written to the output directory.
''' </summary>
Public Class 利用者請求CSVCreator
    Public Sub New()

    End Sub
    Public Sub execute(outputDirectoryPath As String, i対象年月_Int As Integer, 請求日 As DateTime, 出力日 As DateTime)
        Run.MinorNo = en.タブシート_番号.請求_利用者請求
        c印刷_利用者請求書.請求日 = 請求日
        Dim mJobList() As cデータ_請求手順_利用者別 = New c画面_利用者請求().Get初期_利用者リスト(i対象年月_Int)
        Dim s請求対象サービス種類F_Kis請求対象 As New _SS(Of Boolean)(True)
        ' Format(3, "00") yields "03", so both arrays end with that code. The loop below walks
        ' both arrays with one index, so the preventive array must be at least as long as the
        ' normal one, which holds for every replacement pair here.
        Dim m請求_通常系サービスサービス種類F_K = {"11", "12", "13", "14", "15", "16", "17", "31", "71", "72", "76", "99", Format(3, "00")}
        Dim m請求_通常系予防サービスサービス種類F_K = {"61", "62", "63", "64", "65", "66", "67", "34", "71", "74", "76", "99", Format(3, "00")}
        If FCLib.fc.Is小規模多機能版_認証済み Then
            If mCashManager.認証適用後のサービス種類別自社FK_事業所List(73) <> "" OrElse mCashManager.認証適用後のサービス種類別自社FK_事業所List(75) <> "" Then
                m請求_通常系サービスサービス種類F_K = {"73", "68", "99"}
                m請求_通常系予防サービスサービス種類F_K = {"75", "69", "99"}
            End If
        End If
        ' This check runs after the 小規模多機能 one, so when both editions are certified and office 77
        ' is set, its three-code lists replace the 小規模多機能 ones.
        If fc_.Is複合型サービス版_認証済み Then
            If mCashManager.認証適用後のサービス種類別自社FK_事業所List(77) <> "" Then
                m請求_通常系サービスサービス種類F_K = {"77", "79", "99"}
                m請求_通常系予防サービスサービス種類F_K = {"77", "79", "99"}
            End If
        End If
        For mCount = 0 To m請求_通常系サービスサービス種類F_K.Length - 1
            s請求対象サービス種類F_Kis請求対象(m請求_通常系サービスサービス種類F_K(mCount)) = True
            s請求対象サービス種類F_Kis請求対象(m請求_通常系予防サービスサービス種類F_K(mCount)) = True

        Next
        s請求対象サービス種類F_Kis請求対象("A1") = True
        s請求対象サービス種類F_Kis請求対象("A2") = True
        s請求対象サービス種類F_Kis請求対象("A3") = True
        s請求対象サービス種類F_Kis請求対象("A4") = True
        s請求対象サービス種類F_Kis請求対象("A5") = True
        s請求対象サービス種類F_Kis請求対象("A6") = True
        s請求対象サービス種類F_Kis請求対象("A7") = True
        s請求対象サービス種類F_Kis請求対象("A8") = True


        ' Clearing first keeps offices from an earlier call out of the shared list.
        c印刷_利用者請求書.利用者請求書_サービス事業所リスト.Clear()
        For Each pair In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含む()
            Dim mサービス種類F_K = pair.Key
            If s請求対象サービス種類F_Kis請求対象(mサービス種類F_K) Then
                c印刷_利用者請求書.利用者請求書_サービス事業所リスト(mサービス種類F_K) = mCashManager.認証適用後のサービス種類別自社FK_事業所List(mサービス種類F_K)
            End If
        Next
        If s請求対象サービス種類F_Kis請求対象(3) Then
            c印刷_利用者請求書.利用者請求書_サービス事業所リスト(3) = mCashManager.認証適用後のサービス種類別自社FK_事業所List(13)
        End If

        Dim m新規利用者FK_指定済み利用者city As HashSet(Of cCashRiyosya) = Nothing
        c印刷_利用者請求書.Calc請求計算(
            i対象年月_Int, mJobList, c印刷_利用者請求書.利用者請求書_サービス事業所リスト,
            c印刷_利用者請求書.請求書データ_リスト,
            c印刷_利用者請求書.請求計算結果_利用者リスト, Nothing, False, m新規利用者FK_指定済み利用者city, True, False, Nothing, Nothing, Nothing)
        Dim m利用者請求CSVデータ_詳細 As cCSV_利用者請求データ_詳細
        ' The name is the target year-month of cデータ_請求_利用者請求書 as a two-digit year followed by a
        ' two-digit month, so the files are that name plus .csv and the same name plus 一覧.csv.
        Dim ファイル名 = String.Format("利用者請求{0:yyMM}", cデータ_請求_利用者請求書.請求対象年月)
        m利用者請求CSVデータ_詳細 = New cCSV_利用者請求データ_詳細()
        m利用者請求CSVデータ_詳細.Exec個別(IO.Path.Combine(outputDirectoryPath, String.Format("{0}.csv", ファイル名)), 出力日)
        m利用者請求CSVデータ_詳細.Exec一覧(IO.Path.Combine(outputDirectoryPath, String.Format("{0}一覧.csv", ファイル名)))
    End Sub

End Class
