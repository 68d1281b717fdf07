' Holds the shared state for the user billing calculation and for printing invoices and receipts,
' plus the three steps that use it. Exec利用者請求書印刷_請求計算 clears the per-service-type totals and
' rebuilds the office list, then calls Calc請求計算, which fills 請求書データ_リスト and 請求計算結果_利用者リスト. Both
' print methods read those two lists, so the calculation must run first. One print method builds
' cell lists page by page; the other builds report sources, one per selected title. Is処理完了 is
' cleared at the start of each step and set at its end, so callers can tell whether the last step
' finished.
Imports FCLib

Partial Public Class c印刷_利用者請求書

#Region "印刷　印刷対象者絞り込み"

    Public Shared 選択済み利用者Key As String
    Public Shared 選択済み対象年月_1日 As DateTime

#End Region

#Region "印刷　スケジュール対象者の指定"
#End Region     '//印刷　スケジュール対象者の指定

#Region "請求計算"

  ''' <summary>
  ''' Both Exec methods set this to False on entry. The calculation sets it to True only after
  ''' Calc請求計算 returns, so if an exception is caught in the dialog path it stays False.
  ''' </summary>
  Public Shared Is処理完了 As Boolean
  Public Shared Is処理中断 As Boolean

  Public Shared Is医療費控除の計算中 As Boolean


  ''' <summary>
  ''' 選択されたサービス事業所のリスト
  ''' </summary>
  Public Shared 利用者請求書_サービス事業所リスト As New _SS(Of String)(true)

  ''' <summary>
  ''' These totals are keyed by service type and cleared at the start of every calculation, so
  ''' totals from an earlier run never carry over.
  ''' </summary>
  Public Shared サービス種類別_利用者負担額合計 As New _SS(Of Integer)( True )
  Public Shared サービス種類別_公費請求額合計 As New _SS(Of Integer)( True )
  Public Shared サービス種類別_公費本人負担額合計 As New _SS(Of Integer)( True )
  ''' <summary>
  ''' 「給付率を優先させる」機能で使用
  ''' </summary>
  ''' <remarks>
  ''' 20191129 - 追加機能</remarks>
  Public Shared サービス種類別_負担額減額合計 As New _SS(Of Integer)( True )
  ''' <summary>
  ''' 20191129 - 追加機能</summary>
  Public Shared サービス種類別_付帯サービス金額合計 As New _SS( Of Integer )(True)
  Public Shared サービス種類別_人数 As New _SS( Of Integer)(True)
  ''' <summary>
  ''' 計算中変数／小規模多機能（訪問介護）
  ''' </summary>
  Public Shared 利用者請求書_計算中_訪問介護の自費制限単位数 As Integer = -1

  Public Shared 入力_医療費控除額 As Integer = -1
  Public Shared Is印刷_請求書 As Boolean
  Public Shared Is印刷_請求書控 As Boolean
  Public Shared Is印刷_領収書 As Boolean
  Public Shared Is印刷_領収書控 As Boolean
  Public Shared Is印刷_引き落とし日 As Boolean
  Public Shared 引き落とし日文言_前 As String
  Public Shared 引き落とし日 As DateTime
  Public Shared 引き落とし日文言_後 As String
  Public Shared Is印刷_医療費控除_金額 As Boolean
  Public Shared Is印刷_医療費控除_文言印刷 As Boolean
  Public Shared Is印刷_医療保険請求額 As Boolean
  Public Shared Is印刷_小規模多機能_医療系サービスと併用の時に医療費控除対象額を印刷 As Boolean
  Public Shared 有料サービス_金額合計 As Integer

  Public Shared 有料サービス_人数 As Integer

  Public Shared 全体_消費税 As Integer

  ''' <summary>
  ''' Passed into Calc請求計算 and read by both print methods. Each print method also replaces it with a
  ''' copy sorted by kana name.
  ''' </summary>
  Public Shared 請求計算結果_利用者リスト As List(Of c請求_利用者情報)


    Public Shared 請求書データ_リスト As List(Of cデータ_請求_利用者請求書)

  Public Shared 請求日 As DateTime

  Public Shared 領収日 As DateTime
    Public Shared 領収日空欄元号印字 As Boolean

  Public Shared 利用者請求書領収書_タイトル_初期値情報() As String
  Public Shared Isタイトル設定あり As Boolean = False

    ''' <summary>
    ''' Number of detail rows per printed page. It sets the page count and each page's starting row
    ''' offset.
    ''' </summary>
    Private mページ内行数 As Integer

    Public Sub New()
        mページ内行数 = 20
    End Sub

    ''' <summary>
    ''' Shows only the counts of the two result lists that are not Nothing. If both are Nothing, it
    ''' returns an empty string.
    ''' </summary>
    Public Shadows Function ToString() As String
        Dim str As String = ""
        If Not 請求計算結果_利用者リスト Is Nothing Then
            str &= " 計算結果人数=" & 請求計算結果_利用者リスト.Count
        End If
        If Not 請求書データ_リスト Is Nothing Then
            str &= " 請求書データ_人数=" & 請求書データ_リスト.Count
        End If
        Return str
    End Function

    ''' <summary>
    ''' Entry point for the calculation. When hide進捗状況Progress is False it shows a progress dialog,
    ''' catches errors and shows warning messages. Otherwise it runs silently, does not pass the
    ''' 2019 base-amount check arguments, and lets exceptions reach the caller.
    ''' </summary>
    Public Sub Exec利用者請求書印刷_請求計算(
      ByVal i対象年月_Int As Integer, ByVal i請求_利用者List() As cデータ_請求手順_利用者別, _
      ByVal iサービス種類List As _SS( Of Boolean), ByVal is申請中介護保険除外 As Boolean, Optional ByVal is居住サービスを請求計算する As Boolean = True, _
      Optional hide進捗状況Progress As Boolean = False, Optional is令和元年10月本体金額の未入力チェックする As Boolean = false _
    )
      Is処理完了 = False
      Is処理中断 = False

      Dim 自社情報 As cデータ_登録_自社情報 = mCashManager.Get自社情報

      利用者請求書_サービス事業所リスト.Clear()

      ' Only service types flagged in iサービス種類List get an entry, and each entry is the office list
      ' that remains after authorization is applied.
      For Each pair In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含む()
        Dim サービス種類 As String = pair.Key
        If iサービス種類List( サービス種類 ) Then
          利用者請求書_サービス事業所リスト( サービス種類 ) = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(サービス種類)
        End If
      Next

      ' When type 3 is selected, its entry is filled from type 13 and overwrites whatever the loop
      ' stored under 3.
      If iサービス種類List(3) Then
        利用者請求書_サービス事業所リスト( 3 ) = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List( 13 ) '※短期を削除するので、13(特定施設）を混ぜ込む
      End If

      ' Selecting type 61 brings in types A1 to A4, and selecting type 65 brings in types A5 to
      ' A8.
      If iサービス種類List(61) Then
        利用者請求書_サービス事業所リスト( "A1" ) = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List( "A1" )
        利用者請求書_サービス事業所リスト( "A2" ) = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List( "A2" )
        利用者請求書_サービス事業所リスト( "A3" ) = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List( "A3" )
        利用者請求書_サービス事業所リスト( "A4" ) = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List( "A4" )
      End If

      If iサービス種類List( 65 ) Then
        利用者請求書_サービス事業所リスト( "A5" ) = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List( "A5" )
        利用者請求書_サービス事業所リスト( "A6" ) = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List( "A6" )
        利用者請求書_サービス事業所リスト( "A7" ) = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List( "A7" )
        利用者請求書_サービス事業所リスト( "A8" ) = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List( "A8" )
      End If

      有料サービス_金額合計 = 0
      有料サービス_人数 = 0
      全体_消費税 = 0
      サービス種類別_利用者負担額合計.Clear()
      サービス種類別_公費請求額合計.Clear()
      サービス種類別_公費本人負担額合計.Clear()
      サービス種類別_負担額減額合計.Clear()
      サービス種類別_付帯サービス金額合計.Clear()
      サービス種類別_人数.Clear()

      ' These sets start as Nothing and are expected to be filled by Calc請求計算, because the code
      ' calls .Any on them afterwards.
      Dim 申請中介護保険除外の利用者群 As HashSet(Of cCashRiyosya) = Nothing
      Dim 令和元年10月15日と16日を含む期間の本体金額未登録の利用者群_居住 As HashSet(Of cCashRiyosya) = Nothing
      Dim 令和元年10月15日と16日を含む期間の本体金額未登録の利用者群_有料 As HashSet(Of cCashRiyosya) = Nothing
      Dim 令和元年10月15日と16日を含む期間の本体金額未登録の利用者群_単独 As HashSet(Of cCashRiyosya) = Nothing

      If hide進捗状況Progress = False Then
        Dim 進行状況 As New d請求計算_進行状況
        Try
          進行状況.Show(Run.メインフレームForm)
          Calc請求計算(i対象年月_Int, i請求_利用者List, 利用者請求書_サービス事業所リスト, 請求書データ_リスト, 請求計算結果_利用者リスト, 進行状況, is申請中介護保険除外, 申請中介護保険除外の利用者群, is居住サービスを請求計算する, is令和元年10月本体金額の未入力チェックする, 令和元年10月15日と16日を含む期間の本体金額未登録の利用者群_居住, 令和元年10月15日と16日を含む期間の本体金額未登録の利用者群_有料, 令和元年10月15日と16日を含む期間の本体金額未登録の利用者群_単独)
          Is処理完了 = True

          ' Lists every excluded user by name, with no limit, unlike the base-amount messages,
          ' which stop after 15 names.
          If 申請中介護保険除外の利用者群.Any Then
            Dim iMsgText As New Text.StringBuilder
            iMsgText.AppendLine("被保険者証が申請中である利用者様の介護保険サービス及び介護保険サービスに付随した保険外サービス分は除外しました。")
            iMsgText.AppendLine("認定された後、介護保険サービスを指定して請求してください。")
            iMsgText.AppendLine()
            For Each 利用者 In 申請中介護保険除外の利用者群
              iMsgText.AppendLine(利用者.simei + " 様")
            Next
            MsgBox(iMsgText.ToString)
          End If

          If is令和元年10月本体金額の未入力チェックする Then

            本体金額未入力エラーメッセージ表示(令和元年10月15日と16日を含む期間の本体金額未登録の利用者群_居住, _
            "居住サービスに本体金額が入力されていない利用者が見つかりました。", _
            "以下の利用者は、本体金額を入力してから請求してください。")

            本体金額未入力エラーメッセージ表示(令和元年10月15日と16日を含む期間の本体金額未登録の利用者群_有料, _
                        "有料サービスに本体金額が入力されていない利用者が見つかりました。", _
                        "以下の利用者は、本体金額を入力してから請求してください。")

            本体金額未入力エラーメッセージ表示(令和元年10月15日と16日を含む期間の本体金額未登録の利用者群_単独, _
            "単独サービスに本体金額が入力されていない利用者が見つかりました。", _
            "以下の利用者は、月間個人実績画面でスケジュールに本体金額を入力してから請求してください。")
          End If

        Catch ex As FcReceptErrorException
          ' For this exception type only the message is shown; any other exception also shows its
          ' stack trace.
          MsgBox("請求計算でエラーが発生しました。" & vbCr & ex.Message)
        Catch ex As Exception
          MsgBox("請求計算でエラーが発生しました。 - " & ex.Message & vbCr & ex.StackTrace)
        Finally
          進行状況.Close()
        End Try
      Else
        ' In this path no progress dialog and no exclusion message are shown, and the three
        ' base-amount sets are not passed.
        Calc請求計算(i対象年月_Int, i請求_利用者List, 利用者請求書_サービス事業所リスト, 請求書データ_リスト, 請求計算結果_利用者リスト, Nothing, is申請中介護保険除外, 申請中介護保険除外の利用者群, is居住サービスを請求計算する)
        Is処理完了 = True

      End If
      利用者請求書_計算中_訪問介護の自費制限単位数 = -1
    End Sub

    ''' <summary>
    ''' Shows a message box only when the set is non-empty. It prints the first 15 names and then
    ''' the number of remaining users. For example, 20 users gives 15 names and the line
    ''' "以下、5名が該当します。"
    ''' </summary>
    Private Shared Sub 本体金額未入力エラーメッセージ表示(i対象利用者群 As HashSet(Of cCashRiyosya), Optional iメッセージ1行目 As String = "", Optional iメッセージ2行目 As String = "", Optional iメッセージ3行目 As String = "")
      If i対象利用者群.Any Then
        Dim iMsgText As New Text.StringBuilder
        iMsgText.AppendLine(iメッセージ1行目)
        iMsgText.AppendLine(iメッセージ2行目)
        iMsgText.AppendLine(iメッセージ3行目)
        Dim i As Integer = 0
        For Each 利用者 In i対象利用者群
          i += 1
          If i <= 15 Then
            iMsgText.AppendLine(利用者.simei + " 様")
          End If
        Next
        If i > 15 Then
          iMsgText.AppendLine("　　... 以下、" + CStr(i - 15) + "名が該当します。")
        End If

        MsgBox(iMsgText.ToString)
      End If
    End Sub

    ''' <summary>
    ''' Pairs each billing record with the user's kana surname and given name from the cache, sorts
    ''' ascending with cCashComparer, and then unwraps the records into a new list.
    ''' </summary>
    Public Shared Function s_Sort請求利用者情報データ(i請求利用者情報データ_リスト As List(Of c請求_利用者情報)) As List(Of c請求_利用者情報)
    Dim result As New List(Of c請求_利用者情報)
    Dim tmp As New List(Of cソート用_利用者請求データ_利用者キャッシュを継承)
    For Each v In i請求利用者情報データ_リスト
      Dim item As New cソート用_利用者請求データ_利用者キャッシュを継承
      With item
        Dim 利用者 As cCashRiyosya = mCashManager.Get利用者情報(v.FK_利用者)
        .KanaSei = 利用者.KanaSei
        .KanaMei = 利用者.KanaMei
        .利用者請求データ = v
      End With
      tmp.Add(item)
    Next

    tmp.Sort(New cCashComparer( Of cソート用_利用者請求データ_利用者キャッシュを継承 )(en.ソート順.Up))

    For Each row In tmp
      result.Add(row.利用者請求データ)
    Next
    Return result
  End Function

  Public Sub Exec利用者請求書印刷_印刷処理()

    Is処理完了 = False
    ' Replaces any earlier print data, so each run prints only this run's pages.
    m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
    Dim 請求書データ_対象利用者 As New List(Of cデータ_請求_利用者請求書)

    '請求利用者をソートする
    請求計算結果_利用者リスト = s_Sort請求利用者情報データ(請求計算結果_利用者リスト)

    For Each 請求計算結果 In 請求計算結果_利用者リスト
      Dim _請求計算結果 As c請求_利用者情報 = 請求計算結果

      ' A zero-yen bill is skipped unless the ini option to print zero-yen bills is on.
      If 請求計算結果.Is利用者請求書_金額が０円 Then
        If PropIni_.PrintOption利用者請求書_Is請求金額0円でも印刷 Then
        Else
          Debug.Print("利用者請求書の印刷で、金額０円のため印刷をスキップ >" + 請求計算結果.氏名)
          Continue For
        End If
      End If


      ' Users with no matching invoice data are skipped without a message.
      Dim 請求書データ As cデータ_請求_利用者請求書 = cデータ_請求_利用者請求書.Find(請求書データ_リスト, _請求計算結果.FK_利用者)

      If 請求書データ IsNot Nothing Then
        請求書データ_対象利用者.Add(請求書データ)

        ' The flags and titles are parallel arrays, so index n of one goes with index n of the
        ' other, from invoice through receipt copy.
        Dim iPrint_請求_領収() As Boolean = { _
         Is印刷_請求書, _
         Is印刷_請求書控, _
         Is印刷_領収書, _
         Is印刷_領収書控 _
         }
        Dim iPrint_Title() As String = { _
         "請求書", _
         "請求書（控）", _
         "領収書", _
         "領収書（控）" _
         }

        For iPrint_請求書_iTitle = 0 To iPrint_請求_領収.Length - 1
          If iPrint_請求_領収(iPrint_請求書_iTitle) Then
            ' 1ページ目に記載させるときは -1する
            Dim 印刷する枚数 As Integer = CInt(Fix((請求書データ.行ごとの請求データ_リスト.Count + mページ内行数 - 1) / mページ内行数))

            For i As Integer = 0 To 印刷する枚数 - 1
              Dim kanjiCharSize As Integer = 1700
              Dim RectHeight As Int32 = 0
              Dim iPrintDataList As New List(Of c印刷_Cell)

              print_請求書または領収書_Header(iPrintDataList, 請求書データ, kanjiCharSize, RectHeight, iPrint_Title(iPrint_請求書_iTitle) )

              ' Page i starts at row i × 20, so page 2 (i = 1) shows rows 20 to 39.
              print_請求書または領収書_Detail(iPrintDataList, 請求書データ, kanjiCharSize, i * mページ内行数, RectHeight)

              ' The footer is drawn only on the last page of each title, after that page's
              ' details.
              If i = 印刷する枚数 - 1 Then
                print_請求書または領収書_Footer(iPrintDataList, 請求書データ, kanjiCharSize, RectHeight, iPrint_Title(iPrint_請求書_iTitle))
              End If
              m印刷処理.PrintDataListOfList.Add(iPrintDataList)
            Next
          End If

        Next
      End If
    Next
        Is処理完了 = True

  End Sub
    ''' <summary>
    ''' アクティブレポートでプレビューを行う場合
    ''' </summary>
    Public Function Exec利用者請求書印刷_印刷処理_ActiveReport(ByVal printOption As FcStandardReports.c利用者請求書PrintOption) As FcStandardReports.rpt利用者請求書
        Is処理完了 = False

        Dim 印刷要素 As New List(Of FcStandardReports.c利用者請求書ReportSource)
        Dim reportSerializer As New FcStandardReports.ReportSourceSerializer
        Dim 請求書データ_対象利用者 As New List(Of cデータ_請求_利用者請求書)

        '請求利用者をソートする
        請求計算結果_利用者リスト = s_Sort請求利用者情報データ(請求計算結果_利用者リスト)

        Dim printFormKindList As New PairList(Of String, Boolean)
        printFormKindList.Add("請求書", Is印刷_請求書)
        printFormKindList.Add("請求書（控）", Is印刷_請求書控)
        printFormKindList.Add("領収書", Is印刷_領収書)
        printFormKindList.Add("領収書（控）", Is印刷_領収書控)
        ' Keeps only the titles whose flags are on, in a fixed order: invoice, invoice copy,
        ' receipt, receipt copy.
        Dim printTitleKindArray As String() = printFormKindList.Where(Function(x) x.Value = True).Select(Function(x) x.Key).ToArray

        For Each 請求計算結果 In 請求計算結果_利用者リスト
            Dim _請求計算結果 As c請求_利用者情報 = 請求計算結果

            If 請求計算結果.Is利用者請求書_金額が０円 Then
                If PropIni_.PrintOption利用者請求書_Is請求金額0円でも印刷 Then
                Else
                    Debug.Print("利用者請求書の印刷で、金額０円のため印刷をスキップ >" + 請求計算結果.氏名)
                    Continue For
                End If
            End If

            Dim 請求書データ As cデータ_請求_利用者請求書 = cデータ_請求_利用者請求書.Find(請求書データ_リスト, _請求計算結果.FK_利用者)
            If 請求書データ Is Nothing Then
                Continue For
            End If

            請求書データ_対象利用者.Add(請求書データ)
            If 請求書データ.行ごとの請求データ_リスト.Any = False Then
                Continue For
            End If

            Dim converter As New cデータ_請求_利用者請求書Converter(cデータ_請求_利用者請求書.請求対象年月)
            Dim noPreviewReport As FcStandardReports.c利用者請求書ReportSource = converter.ConvertToReport(請求書データ)
            ' The clone count equals the number of selected titles, so each clone receives exactly
            ' one title in the loop below.
            Dim reports As FcStandardReports.c利用者請求書ReportSource() = reportSerializer.Clone(noPreviewReport, printTitleKindArray.Length)
            For i = 0 To printTitleKindArray.Length - 1
                Dim report As FcStandardReports.c利用者請求書ReportSource = reports(i)
                report.文書名 = printTitleKindArray(i)
                印刷要素.Add(report)
            Next

        Next
        Is処理完了 = True
        If 印刷要素.Any Then
            Return New FcStandardReports.rpt利用者請求書(印刷要素, printOption)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Uses the first two characters of iSyurui. If they are neither empty nor "00", only that
    ''' service type's entry is compared. Otherwise every entry is searched, and empty entries never
    ''' match.
    ''' </summary>
    Private Shared Function find事業所(ByRef i事業所List As _SS(Of String), ByVal iSyurui As String, ByVal iPK_Jigyosyo As String) As Boolean
    iSyurui = Mid(iSyurui, 1, 2)
    If "" <> iSyurui AndAlso "00" <> iSyurui Then
      If "" <> i事業所List(iSyurui) AndAlso i事業所List(iSyurui) = iPK_Jigyosyo Then
        Return True
      Else
        Return False
      End If
    End If

    For Each pair In i事業所List.GetList_ALL(True)
      If "" <> pair.Value AndAlso iPK_Jigyosyo = pair.Value Then
        Return True
      End If
    Next
    Return False
  End Function

  ''' <summary>
  ''' Applies only during the TMS upload calculation. An insured number starting with "H" whose
  ''' public expense list has no scheme 12 or 25 gets its first character replaced, for example
  ''' "H123" becomes "X123", and its limit benefit rate set to 90.
  ''' </summary>
  Private Shared Sub s_TMS_アップロード_生保単独で公費なしを通常に調整(i請求_利用者情報 As c請求_利用者情報)
    With i請求_利用者情報
      If cTMS_請求計算.IsTMS_アップロード用の請求計算中() Then
        If "H" = Mid(.保険証情報.被保険者番号, 1, 1) Then
          Dim is公費医療の記載がある As Boolean = False
          For Each row As c請求_公費情報 In .公費リスト
            If 12 = fc.ToInt(row.制度) OrElse 25 = fc.ToInt(row.制度) Then
              is公費医療の記載がある = True
              Exit For
            End If
          Next
          If is公費医療の記載がある Then
            'nop
          Else
            .保険証情報.被保険者番号 = "X" + Mid(.保険証情報.被保険者番号, 2) '先頭を「X」に上書きすることで、TMS_UPLOADの請求書対象として扱って貰う
            .保険証情報.制限給付率 = 90
          End If
        End If
      End If
    End With
  End Sub

#End Region

End Class
