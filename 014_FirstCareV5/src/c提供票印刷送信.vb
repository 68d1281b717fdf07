' Builds the landscape print preview for the 提供票別表 and 実績報告 reports, maps their pages to PDF file
' names, can insert FAX cover sheets (送信票) and faxes the pages office by office. Print提供票別表 and
' Print実績報告 first compute the file-name-to-page map. They then register a ModifyDocument callback,
' which renders the cover sheets, inserts them into the finished document and shifts every stored
' page index, and a SendFax callback, which opens the FAX target dialog. The cover-sheet indexes
' returned by the insertion step sit in a local variable that both callbacks capture, so the
' dialog sees them only once the document has been modified. Page indexes are zero-based document
' positions held in arrays that SlidePageIndexes rewrites in place, so the group-key list and the
' file-name list must not share an array. Faxing exports each office's pages to a temporary PDF,
' sends it through the Faximo provider and gathers all errors into one final message.
Partial Public Class c提供票印刷送信


#Region "提供票別表印刷 / 送信票出力"

    Public Sub Print提供票別表(pageIndexesByGroupKey As PairList(Of c印刷_利用提供票_別表.GroupKey, Integer()), FAX送信Enabled As Boolean)

        ' The preview is landscape, and its print settings come from the stored initial offsets
        ' and the current copy count.
        Dim report As BelriTix.c印刷プレビュー変換 = Nothing
        Dim print定義 = Get印刷設定ForActiveReports()
        report = New BelriTix.c印刷プレビュー変換(BelriTix.AR_en.印刷_方向.横, "提供票・別表", print定義, True)

        report.FAX送信Enabled = FAX送信Enabled
        ' The preview's page data comes from the cells already laid out by m印刷処理; the range passed
        ' to Show later is derived from this list's count.
        report.PrintDataListOfList = m印刷処理.Convert印刷CellsToActiveReports
        ' The file map is built from the original indexes; if cover sheets are inserted,
        ' Add送信票To提供票別表 shifts and extends this same object in place, and it is also the object
        ' handed to the report below.
        Dim pageIndexesByFileName = Relocate提供票別表PagesForPdf(pageIndexesByGroupKey)
        Dim 送信票pageIndexes As PairList(Of String, Integer()) = Nothing
        If c印刷_利用提供票_別表.送信票出力 Then
            ' The lambda assigns the captured local 送信票pageIndexes, and the SendFax lambda reads
            ' that same variable; when cover sheets are off it stays Nothing, and the dialog then
            ' lists no cover rows.
            report.ModifyDocument = Sub(doc) 送信票pageIndexes = Add送信票To提供票別表(doc, pageIndexesByGroupKey, pageIndexesByFileName)
        End If
        report.SendFax = Sub(doc) Show提供票別表FAX送信ダイアログ(doc, pageIndexesByGroupKey, 送信票pageIndexes)
        Dim saveFolder = PropIni_.PrintOption利用提供票別表_PDF出力フォルダ
        ' An empty stored folder leaves the report's default export folder in place.
        If Not String.IsNullOrEmpty(saveFolder) Then
            report.SelectedPdfExportFolder = saveFolder
        End If
        report.PageIndexesByFileName = pageIndexesByFileName
        report.Show(0, report.PrintDataListOfList.Count - 1)
        ' Show returns only after the preview closes, so whatever folder the user chose for the
        ' PDF export is persisted for the next run.
        PropIni_.PrintOption利用提供票別表_PDF出力フォルダ = report.SelectedPdfExportFolder
    End Sub

    Public Sub Print実績報告(pageIndexesBy請求_利用者情報 As PairList(Of c請求_利用者情報, Integer()), FAX送信Enabled As Boolean)

        Dim report As BelriTix.c印刷プレビュー変換 = Nothing
        Dim print定義 = Get印刷設定ForActiveReports()
        report = New BelriTix.c印刷プレビュー変換(BelriTix.AR_en.印刷_方向.横, "提供票（実績報告）", print定義, True)
        report.FAX送信Enabled = FAX送信Enabled
        report.PrintDataListOfList = m印刷処理.Convert印刷CellsToActiveReports
        ' These support-office numbers drive the PDF grouping, the cover sheets and the FAX
        ' dialog, and the code later relies on each of them being present in
        ' pageIndexesBy請求_利用者情報.
        Dim 支援事業所番号リスト = pageIndexesBy請求_利用者情報.CreateDictinctList(Function(p) p.Key.保険証情報.月末の居宅サービス計画_事業所番号)
        Dim pageIndexesByFileName = Relocate実績報告PagesForPdf(pageIndexesBy請求_利用者情報, 支援事業所番号リスト)
        Dim 送信票pageIndexes As PairList(Of String, Integer()) = Nothing
        If c印刷_利用提供票_別表.送信票出力 Then
            ' The callback runs against the rendered document; the cover indexes it returns reach
            ' the FAX dialog through the captured variable, as in Print提供票別表.
            report.ModifyDocument = Sub(doc) 送信票pageIndexes = Add送信票To実績報告(doc, 支援事業所番号リスト, pageIndexesBy請求_利用者情報, pageIndexesByFileName)
        End If
        ' The dialog receives its own copy of the office list rather than the list shared with the
        ' other callbacks.
        report.SendFax = Sub(doc) Show実績報告FAX送信ダイアログ(doc, New List(Of String)(支援事業所番号リスト), pageIndexesBy請求_利用者情報, 送信票pageIndexes)
        Dim saveFolder = PropIni_.PrintOption利用提供票別表_PDF出力フォルダ
        If Not String.IsNullOrEmpty(PropIni_.PrintOption利用提供票別表_PDF出力フォルダ) Then
            report.SelectedPdfExportFolder = saveFolder
        End If
        report.PageIndexesByFileName = pageIndexesByFileName
        report.Show(0, report.PrintDataListOfList.Count - 1)
        PropIni_.PrintOption利用提供票別表_PDF出力フォルダ = report.SelectedPdfExportFolder
    End Sub


    ''' <summary>
    ''' PDF保存用のファイル名毎のページインデックスを作成します。
    ''' </summary>
    ''' <param name="pageIndexesByGroupKey"></param>
    ''' <returns></returns>
    Protected Function Relocate提供票別表PagesForPdf(pageIndexesByGroupKey As PairList(Of c印刷_利用提供票_別表.GroupKey, Integer())) As PairList(Of String, Integer())

        ' In office-wise mode the result is built in three passes, so all user-level annex files
        ' come first, then user-level 提供票 files, then one file per provider office; otherwise each
        ' user gets one file holding all of their pages.
        Dim result As New PairList(Of String, Integer())
        Dim fileName As String
        Dim pageIndexes As Integer()
        If c印刷_利用提供票_別表.一括印刷_PDF事業所ごと Then
            ' The filter drops 提供票 keys that are not 予定カレンダー, so this pass collects the remaining
            ' form types and groups them per user into one 予定利用票別表 file each.
            For Each pil In pageIndexesByGroupKey.Where(Function(p) Not (p.Key.帳票種別 <> c印刷_利用提供票_別表.帳票種別.予定カレンダー AndAlso p.Key.帳票種別 = c印刷_利用提供票_別表.帳票種別.提供票)).GroupBy(Function(p) p.Key.利用者FK)
                'ファイル名生成
                Dim r利用者 = Get利用者情報(pil.Key)
                ' The name joins the target month as yyyyMM, the user's kana name and the insured
                ' number valid in that month; invalid file-name characters are replaced before the
                ' entry is added.
                fileName = $"予定利用票別表_{c印刷_利用提供票_別表.一括印刷_対象年月_YMD:yyyyMM}_{r利用者.KanaSei} {r利用者.KanaMei}_{r利用者.GetHokensyoInf(c印刷_利用提供票_別表.一括印刷_対象年月_YMD, False, String.Empty).HihoNo}.pdf"
                'PageIndexesを取得
                pageIndexes = pil.Value.SelectMany(Function(p) p.Value)
                result.Add(EscapeInvalidFileNameChars(fileName), pageIndexes)
            Next
            ' 提供票 keys without a provider office number belong to the user rather than to an
            ' office, so they are grouped per user.
            For Each pil In pageIndexesByGroupKey.Where(Function(p) p.Key.帳票種別 = c印刷_利用提供票_別表.帳票種別.提供票 AndAlso p.Key.提供事業所番号 Is Nothing).GroupBy(Function(p) p.Key.利用者FK)
                'ファイル名生成
                Dim r利用者 = Get利用者情報(pil.Key)
                fileName = $"提供票_{c印刷_利用提供票_別表.一括印刷_対象年月_YMD:yyyyMM}_{r利用者.KanaSei} {r利用者.KanaMei}_{r利用者.GetHokensyoInf(c印刷_利用提供票_別表.一括印刷_対象年月_YMD, False, String.Empty).HihoNo}.pdf"
                'PageIndexesを取得
                pageIndexes = pil.Value.SelectMany(Function(p) p.Value)
                result.Add(EscapeInvalidFileNameChars(fileName), pageIndexes)
            Next
            ' 提供票 keys that have a provider office number are grouped per office, and the first
            ' key of each group supplies the office name used in the file name.
            For Each pil In pageIndexesByGroupKey.Where(Function(p) p.Key.帳票種別 = c印刷_利用提供票_別表.帳票種別.提供票 AndAlso p.Key.提供事業所番号 IsNot Nothing).GroupBy(Function(p) p.Key.提供事業所番号)
                'ファイル名生成
                fileName = $"提供票別表_{c印刷_利用提供票_別表.一括印刷_対象年月_YMD:yyyyMM}_{pil.Value(0).Key.提供事業所名}_{pil.Key}.pdf"
                'PageIndexesを取得
                pageIndexes = pil.Value.SelectMany(Function(p) p.Value)
                result.Add(EscapeInvalidFileNameChars(fileName), pageIndexes)
            Next
        Else
            ' When the office-wise setting is off, every key, whatever its form type, is grouped
            ' only by user.
            For Each pil In pageIndexesByGroupKey.GroupBy(Function(p) p.Key.利用者FK)
                'ファイル名生成
                Dim r利用者 = Get利用者情報(pil.Key)
                fileName = $"利用提供票別表_{c印刷_利用提供票_別表.一括印刷_対象年月_YMD:yyyyMM}_{r利用者.KanaSei} {r利用者.KanaMei}_{r利用者.GetHokensyoInf(c印刷_利用提供票_別表.一括印刷_対象年月_YMD, False, String.Empty).HihoNo}.pdf"
                pageIndexes = pil.Value.SelectMany(Function(p) p.Value)
                result.Add(EscapeInvalidFileNameChars(fileName), pageIndexes)
            Next
        End If
        Return result
    End Function

    ''' <summary>
    ''' Overridable, so a derived class can supply user records without going through the cache
    ''' manager.
    ''' </summary>
    Protected Overridable Function Get利用者情報(FK_Riyosya As String) As cCashRiyosya
        Return mCashManager.Get利用者情報(FK_Riyosya)
    End Function

    Protected Overridable Function CreateFaximoProvider() As FcFaxProvider.FaximoProvider
        ' Credentials come from the application settings; SendFax creates the provider once per
        ' run and reuses it for every office.
        Return FcFaxProvider.FaximoProvider.CreateWithEncryptedPassword(My.MySettings.Default.FcFaxProvider_faximoAPIFS_UserId, My.MySettings.Default.FcFaxProvider_faximoAPIFS_Password)
    End Function

#Region "送信票関連"

    Protected Shared Function Add送信票To提供票別表(doc As GrapeCity.ActiveReports.Document.SectionDocument, pageIndexesByGroupKey As PairList(Of c印刷_利用提供票_別表.GroupKey, Integer()),
                ByVal pageIndexesByFileName As PairList(Of String, Integer())) As PairList(Of String, Integer())
        ' Maps each provider office number to its rendered cover pages; they are built before any
        ' insertion, so the rendering never depends on shifted indexes.
        Dim dic送信票pages As New Dictionary(Of String, GrapeCity.ActiveReports.Document.Section.Page())
        Dim print定義 = fcReport印刷.Get印刷設定(True, True)
        'FAXの場合 事業所以下利用者以上ごとに送信票を作成して挿入
        For Each pagesKVP In pageIndexesByGroupKey.Where(Function(p) p.Key.帳票種別 = c印刷_利用提供票_別表.帳票種別.提供票).GroupBy(Function(p) p.Key.提供事業所番号)
            ' The group whose office number is Nothing holds user-level 提供票 pages, and no cover
            ' sheet is made for it.
            If pagesKVP.Key Is Nothing Then Continue For
            Using rpt As New rpt提供票別表_送信票
                Dim ds請求利用者情報 As New PairList(Of String, c請求_利用者情報)
                ' One 請求利用者情報 is taken per user, from that user's first key, so a user with
                ' several keys appears once on the sheet.
                For Each r利用者を取得 In pagesKVP.Value.GroupBy(Function(m) m.Key.利用者FK)
                    ds請求利用者情報.Add(r利用者を取得.Key, r利用者を取得.Value(0).Key.Get請求利用者情報)
                Next
                Dim 事業所名 = c印刷_利用提供票_別表.Get宛先提供事業所名(pagesKVP.Value.Select(Function(m) m.Key.提供事業所名), pagesKVP.Value(0).Key.提供事業所代表FK)
                rpt.DataSourceAsList = ds請求利用者情報.Select(Function(p) p.Value)
                ' The counts printed on the cover are the numbers of main-table and annex pages
                ' for this office, found by filtering the office's keys on 表種別.
                rpt.本表ページ数 = pagesKVP.Value.Where(Function(p) p.Key.表種別 = c印刷_利用提供票_別表.表種別.本表).SelectMany(Function(p) p.Value).Length
                rpt.別表ページ数 = pagesKVP.Value.Where(Function(p) p.Key.表種別 = c印刷_利用提供票_別表.表種別.別表).SelectMany(Function(p) p.Value).Length
                rpt.送信元事業所情報 = c印刷_利用提供票_別表.送信票_送信元事業所情報
                rpt.送信元事業所名 = c印刷_利用提供票_別表.送信票_送信元事業所名
                rpt.送信元Is施設 = c印刷_利用提供票_別表.送信票_送信元Is施設
                rpt.送信者名 = c印刷_利用提供票_別表.送信票_送信者名
                rpt.提供事業所PK = pagesKVP.Value(0).Key.提供事業所代表FK
                rpt.提供事業所名 = 事業所名
                rpt.コメント = c印刷_利用提供票_別表.送信票_コメント
                rpt.明細出力 = c印刷_利用提供票_別表.送信票_明細出力
                belriTix.c印刷関連.AdjustMargins(rpt, print定義)
                rpt.Run()
                Dim pages As New List(Of GrapeCity.ActiveReports.Document.Section.Page)
                ' The pages are cloned before the Using block disposes rpt, so the copies stay
                ' available for insertion into the main document.
                For Each source As GrapeCity.ActiveReports.Document.Section.Page In rpt.Document.Pages
                    pages.Add(source.Clone)
                Next
                dic送信票pages.Add(pagesKVP.Key, pages.ToArray)
            End Using
        Next

        Dim result As New PairList(Of String, Integer())
        'FAX送信用PageIndexesの作成
        If FCLib.PropRes.DlgPrintByJigyosyo Then
            For Each pagesBy事業所 In pageIndexesByGroupKey.Where(Function(p) p.Key.帳票種別 = c印刷_利用提供票_別表.帳票種別.提供票 AndAlso p.Key.提供事業所番号 IsNot Nothing).GroupBy(Function(p) p.Key.提供事業所番号)
                Dim firstPage = pagesBy事業所.Value(0)
                ' This reads the office's first page after earlier iterations have already shifted
                ' it, because SlidePageIndexes rewrites the arrays in place.
                Dim insertIndex As Integer = firstPage.Value(0)
                '送信票インデックスの取得、PairListに事業所番号の順で追加
                Dim insertedIndexes = Add送信票Pages(doc, dic送信票pages(firstPage.Key.提供事業所番号), insertIndex)
                result.Add(firstPage.Key.提供事業所番号, insertedIndexes)
                'Skipした分の印刷不要ページをシフトする
                SlidePageIndexes(insertIndex - insertedIndexes.Length, insertedIndexes.Length, pageIndexesByGroupKey, pageIndexesByFileName)
            Next
        Else
            'FAXの場合 事業所以下利用者以上事業所ごとに送信票を作成して挿入
            Dim insertIndex As Integer = 0
            ' insertIndex is passed ByRef and is never reset, so each office's covers follow the
            ' previous office's covers at the front.
            For Each c提供事業所番号 In pageIndexesByGroupKey.Where(Function(p) p.Key.提供事業所番号 IsNot Nothing).CreateDictinctList(Function(p) p.Key.提供事業所番号)
                '送信票インデックスの取得、PairListに事業所番号の順で追加
                Dim insertedIndexes = Add送信票Pages(doc, dic送信票pages(c提供事業所番号), insertIndex)
                result.Add(c提供事業所番号, insertedIndexes)
            Next
            'Skipした分の印刷不要ページをシフトする
            SlidePageIndexes(0, insertIndex, pageIndexesByGroupKey, pageIndexesByFileName)
        End If

        ' In office-wise mode the covers are prepended to the existing file that holds the
        ' office's pages; otherwise each office gets an extra file made up of its covers only.
        If c印刷_利用提供票_別表.一括印刷_PDF事業所ごと Then
            For i = 0 To pageIndexesByFileName.Count - 1
                Dim 事業所 = pageIndexesByFileName(i)
                'Skipした分の印刷不要ページをシフトしたら、挿入した送信票pageIndexesの取得
                Dim pageIndexes As IList(Of Integer) = 事業所.Value
                ' This finds the 提供票 key with an office number whose first page lies in this file;
                ' user-level files have no such key and are left unchanged.
                Dim firstPageKey = pageIndexesByGroupKey.FirstOrDefault(Function(p) pageIndexes.Contains(p.Value(0)) AndAlso p.Key.帳票種別 = c印刷_利用提供票_別表.帳票種別.提供票 AndAlso p.Key.提供事業所番号 IsNot Nothing)
                If firstPageKey.HasValue Then
                    Dim pageIndexes_add = New List(Of Integer)(pageIndexes)
                    ' The office's cover indexes come first, so the exported file starts with its
                    ' cover sheet.
                    pageIndexes_add.InsertRange(0, result(firstPageKey.Value.Key.提供事業所番号))
                    pageIndexesByFileName.ReplaceValue(i, pageIndexes_add.ToArray)
                End If
            Next
        Else
            'PairListに事業所ごとにIndexを追加
            For Each p In result
                Dim 事業所番号 = p.Key
                Dim pageIndexes = p.Value
                ' The first key with this office number supplies the office name for the
                ' cover-only file name.
                Dim firstPageKey As c印刷_利用提供票_別表.GroupKey = pageIndexesByGroupKey.First(Function(prop) prop.Key.提供事業所番号 = 事業所番号).Key
                Dim fileName As String = $"提供票_{c印刷_利用提供票_別表.一括印刷_対象年月_YMD:yyyyMM}_{firstPageKey.提供事業所名}_{事業所番号}_送信票.pdf"
                pageIndexesByFileName.Add(EscapeInvalidFileNameChars(fileName), pageIndexes)
            Next
        End If
        ' The returned map, keyed by provider office number, gives the FAX dialog and SendFax the
        ' cover pages of each office.
        Return result

    End Function

    Protected Shared Function Relocate実績報告PagesForPdf(pageIndexesBy請求_利用者情報 As PairList(Of c請求_利用者情報, Integer()),
                                               支援事業所番号リスト As List(Of String)) As PairList(Of String, Integer())
        Dim result As New PairList(Of String, Integer())
        Dim fileName As String
        If c印刷_利用提供票_別表.一括印刷_PDF事業所ごと Then
            For i = 0 To 支援事業所番号リスト.Count - 1
                Dim cJigyosyoNo = 支援事業所番号リスト(i)
                ' Every number in the list was taken from these same entries, so list(0) always
                ' exists here.
                Dim list = pageIndexesBy請求_利用者情報.Where(Function(p) p.Key.保険証情報.月末の居宅サービス計画_事業所番号 = cJigyosyoNo)
                Dim r請求利用者 = list(0).Key
                ' The file name uses the billing month as yyyyMM, the support-office name and its
                ' number, and the pages of all of the office's users are merged into one array.
                fileName = $"実績報告_{r請求利用者.請求年月_月初:yyyyMM}_{Get事業所名(r請求利用者)}_{r請求利用者.保険証情報.月末の居宅サービス計画_事業所番号}.pdf"
                Dim pageIndexes = list.SelectMany(Function(p) p.Value)
                result.Add(EscapeInvalidFileNameChars(fileName), pageIndexes)
            Next
        Else
            For Each 請求利用者 As KeyValuePair(Of c請求_利用者情報, Integer()) In pageIndexesBy請求_利用者情報
                Dim r請求利用者 = 請求利用者.Key
                fileName = $"実績報告_{r請求利用者.請求年月_月初:yyyyMM}_{Get事業所名(r請求利用者)}_{r請求利用者.氏名_フリガナ}_{r請求利用者.保険証情報.被保険者番号}.pdf"
                ' Clone gives the file entry its own array; SlidePageIndexes shifts both the key
                ' list and the file list in place, so a shared array would be shifted twice.
                result.Add(EscapeInvalidFileNameChars(fileName), CType(請求利用者.Value.Clone, Integer()))
            Next
        End If


        Return result
    End Function

    Protected Shared Function Add送信票To実績報告(doc As GrapeCity.ActiveReports.Document.SectionDocument, 支援事業所番号リスト As List(Of String),
                                          pageIndexesBy請求_利用者情報 As PairList(Of c請求_利用者情報, Integer()),
                                                ByVal pageIndexesByFileName As PairList(Of String, Integer())) As PairList(Of String, Integer())
        ' Maps each support-office number to its distinct users; it is used for the cover data,
        ' for the page totals and for finding each office's first page.
        Dim dic支援単位 As New Dictionary(Of String, c請求_利用者情報())
        For i = 0 To 支援事業所番号リスト.Count - 1
            Dim 支援事業所番号 = 支援事業所番号リスト(i)
            Dim i請求利用者 = pageIndexesBy請求_利用者情報.Where(Function(p) p.Key.保険証情報.月末の居宅サービス計画_事業所番号 = 支援事業所番号).CreateDictinctList(Function(p) p.Key)

            dic支援単位.Add(支援事業所番号, i請求利用者.ToArray)
        Next

        'FAXの場合 事業所以下利用者以上ごとに送信票を作成して挿入
        Dim print定義 = fcReport印刷.Get印刷設定(True, True)
        Dim dic送信票pages As New Dictionary(Of String, GrapeCity.ActiveReports.Document.Section.Page())
        For Each 支援事業所番号 In 支援事業所番号リスト
            Dim i請求利用者 As c請求_利用者情報() = dic支援単位(支援事業所番号)
            ' This sums the page counts of all users of the office, and that total is printed on
            ' the cover as the report page count.
            Dim 日数 As Integer = 0
            For Each r利用者を取得 As c請求_利用者情報 In i請求利用者
                日数 += pageIndexesBy請求_利用者情報(r利用者を取得).Length
            Next
            Using rpt As New rpt提供票実績報告_送信票
                rpt.DataSourceAsList = i請求利用者
                rpt.実績報告ページ数 = 日数
                rpt.送信元事業所情報 = c印刷_利用提供票_別表.送信票_送信元事業所情報
                rpt.送信元事業所名 = c印刷_利用提供票_別表.送信票_送信元事業所名
                rpt.送信元Is施設 = c印刷_利用提供票_別表.送信票_送信元Is施設
                rpt.送信者名 = c印刷_利用提供票_別表.送信票_送信者名
                rpt.コメント = c印刷_利用提供票_別表.送信票_コメント
                rpt.明細出力 = c印刷_利用提供票_別表.送信票_明細出力
                belriTix.c印刷関連.AdjustMargins(rpt, print定義)
                rpt.Run()
                Dim pages As New List(Of GrapeCity.ActiveReports.Document.Section.Page)
                For Each source As GrapeCity.ActiveReports.Document.Section.Page In rpt.Document.Pages
                    pages.Add(source.Clone)
                Next
                '送信票Pagesの取得
                dic送信票pages.Add(支援事業所番号, pages.ToArray)
            End Using
        Next

        Dim result As New PairList(Of String, Integer())
        ' With office-ordered output, each office's covers go before the first page of its first
        ' user; otherwise all covers are stacked at the front, as in the 提供票別表 case.
        If c印刷_利用提供票_別表.一括印刷_ソート支援事業所ごと Then
            For Each 支援事業所番号 In 支援事業所番号リスト
                Dim i請求利用者 As c請求_利用者情報() = dic支援単位(支援事業所番号)
                ' This reads the first page after earlier shifts, so it points at the office's
                ' current position in the modified document.
                Dim insertIndex2 = pageIndexesBy請求_利用者情報(i請求利用者(0))(0)
                Dim insertedIndexes = Add送信票Pages(doc, dic送信票pages(支援事業所番号), insertIndex2)
                result.Add(支援事業所番号, insertedIndexes)
                ' insertIndex2 has been advanced by Add送信票Pages, so subtracting the count recovers
                ' the insertion point, and every later index moves up by the number of pages
                ' inserted.
                SlidePageIndexes(insertIndex2 - insertedIndexes.Length, insertedIndexes.Length, pageIndexesBy請求_利用者情報, pageIndexesByFileName)
            Next
        Else
            Dim insertIndex2 As Integer = 0
            For Each 支援事業所番号 In 支援事業所番号リスト
                Dim insertedIndexes = Add送信票Pages(doc, dic送信票pages(支援事業所番号), insertIndex2)
                result.Add(支援事業所番号, insertedIndexes)
            Next
            ' insertIndex2 now equals the number of all inserted cover pages, so every original
            ' index shifts by that total.
            SlidePageIndexes(0, insertIndex2, pageIndexesBy請求_利用者情報, pageIndexesByFileName)
        End If


        If c印刷_利用提供票_別表.一括印刷_PDF事業所ごと Then
            For i = 0 To pageIndexesByFileName.Count - 1
                Dim pageIndexes = New List(Of Integer)(pageIndexesByFileName(i).Value)
                ' The pairing is by position: in office-wise mode Relocate実績報告PagesForPdf made
                ' exactly one file per support office in list order, and result was filled in the
                ' same order.
                pageIndexes.InsertRange(0, result(i).Value)
                pageIndexesByFileName.ReplaceValue(i, pageIndexes.ToArray)
            Next
        Else
            For Each p In result
                Dim 支援事業所番号 = p.Key
                Dim pageIndexes = p.Value
                ' The office's first user supplies the billing month and the office name for the
                ' cover-only file name.
                Dim 請求利用者 As c請求_利用者情報 = dic支援単位(支援事業所番号)(0)
                Dim pName = Get事業所名(請求利用者)
                Dim fileName = $"実績報告_{請求利用者.請求年月_月初:yyyyMM}_{pName}_{支援事業所番号}_送信票.pdf"
                pageIndexesByFileName.Add(EscapeInvalidFileNameChars(fileName), pageIndexes)
            Next
        End If
        Return result

    End Function

    ''' <summary>
    ''' Inserts the pages one after another starting at insertIndex and returns their positions; the
    ''' caller's insertIndex ends just past the last page inserted.
    ''' </summary>
    Private Shared Function Add送信票Pages(doc As GrapeCity.ActiveReports.Document.SectionDocument, pages As GrapeCity.ActiveReports.Document.Section.Page(), ByRef insertIndex As Integer) As Integer()
        '送信票の挿入
        Dim indexes As New List(Of Integer)
        For Each p In pages
            doc.Pages.Insert(insertIndex, p)
            indexes.Add(insertIndex)
            insertIndex += 1
        Next
        Return indexes.ToArray
    End Function

    Private Sub Show提供票別表FAX送信ダイアログ(doc As GrapeCity.ActiveReports.Document.SectionDocument,
                               pageIndexesByGroupKey As PairList(Of c印刷_利用提供票_別表.GroupKey, Integer()),
                               送信票PageIndexesBy提供事業所番号 As PairList(Of String, Integer()))

        ' Sending needs at least one 提供票 annex page in the document; without one, the dialog is
        ' not opened.
        If Not pageIndexesByGroupKey.Any(Function(p) p.Key.帳票種別 = c印刷_利用提供票_別表.帳票種別.提供票 AndAlso p.Key.表種別 = c印刷_利用提供票_別表.表種別.別表) Then
            ShowMessage("FAX送信する場合、提供票別表を出力してください。")
            Return
        End If
        ' Sending is only allowed when printing is grouped by office and is not the
        ' single-copy-per-office mode, so that each office's pages form one block.
        If FCLib.PropRes.DlgPrintByJigyosyo = False OrElse FCLib.PropRes.DlgPrintBy1CopyByJigyosyo Then
            ShowMessage("FAX送信する場合、提供票/別表をセットで印刷してください。")
            Return
        End If
        ' Missing cover sheets do not block sending, but the user must confirm with Yes before it
        ' goes on.
        If Not c印刷_利用提供票_別表.送信票出力 AndAlso ShowMessage("送信票が出力されていませんが、このまま送信してよろしいですか？", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            Return
        End If
        If Not FcFaxProvider.FaximoProvider.TestInternetAccesible(True) Then
            Return
        End If
        If String.IsNullOrEmpty(My.MySettings.Default.FcFaxProvider_faximoAPIFS_UserId) Then
            ShowMessage("FAX認証情報が設定されていません。")
            Return
        End If

        ' This list can contain Nothing for user-level keys; SendFax skips null or empty office
        ' numbers.
        Dim 提供事業所番号リスト = pageIndexesByGroupKey.CreateDictinctList(Function(p) p.Key.提供事業所番号)
        ' The dialog calls this to fill its table: for each office, an optional cover row, then
        ' one row per user with that user's page count, each carrying the office's FAX target
        ' flag.
        Dim dataSourcePagesHolder = Sub(table As DataTable)
                                        Dim groupedByFaxPage = pageIndexesByGroupKey.Where(Function(p) p.Key.帳票種別 = c印刷_利用提供票_別表.帳票種別.提供票 AndAlso p.Key.提供事業所番号 IsNot Nothing).GroupBy(Function(p) p.Key.提供事業所番号)
                                        For Each 事業所Group In groupedByFaxPage
                                            Dim 提供事業所番号 = 事業所Group.Key
                                            Dim gk = 事業所Group.Value(0).Key
                                            Dim 事業所情報 As cCashJigyosyo = gk.Get提供事業所情報
                                            If 送信票PageIndexesBy提供事業所番号 IsNot Nothing Then
                                                ' Cover indexes exist only when the ModifyDocument
                                                ' callback ran, which is why Nothing is checked
                                                ' first.
                                                Dim 送信票pageIndexes = 送信票PageIndexesBy提供事業所番号(提供事業所番号)
                                                If 送信票pageIndexes.Length > 0 Then
                                                    dlg利用提供票_FAX送信対象.AddTableRow(table, 事業所情報.FAX送信対象フラグ, 提供事業所番号, gk.提供事業所名, "（送信票）", 送信票pageIndexes.Length)
                                                End If
                                            End If

                                            For Each 利用者Group In 事業所Group.Value.GroupBy(Function(m) m.Key.利用者FK)
                                                Dim 請求利用者情報 = 利用者Group.Value(0).Key.Get請求利用者情報()
                                                dlg利用提供票_FAX送信対象.AddTableRow(table, 事業所情報.FAX送信対象フラグ, 提供事業所番号, gk.提供事業所名, 請求利用者情報.氏名, 利用者Group.Value.SelectMany(Function(m) m.Value).Length)
                                            Next
                                        Next
                                    End Sub
        Dim worker = New System.ComponentModel.DoWorkEventHandler(
                        Sub(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
                            Dim modeText = TryCast(e.Argument, String)
                            ' Only 提供票 keys are passed, and "提" marks the FAX subject; a False
                            ' result sets e.Cancel so the dialog can tell that the send failed.
                            If SendFax(doc, 提供事業所番号リスト, pageIndexesByGroupKey.Where(Function(p) p.Key.帳票種別 = c印刷_利用提供票_別表.帳票種別.提供票),
                               送信票PageIndexesBy提供事業所番号, modeText, "提",
                               Function(gk) gk.提供事業所番号, Function(gk) gk.Get提供事業所情報, Function(gk) gk.Get請求利用者情報) = False Then
                                e.Cancel = True
                            End If
                        End Sub)
        Using dlg = New dlg利用提供票_FAX送信対象(dataSourcePagesHolder, worker, 提供事業所番号リスト)
            dlg.ShowDialog()
            ' The send history is shown only when the dialog closes with OK.
            If dlg.DialogResult <> Windows.Forms.DialogResult.OK Then Return
        End Using
        Using dlg = dlgFAX送信履歴.Create(Of dlgFAX送信履歴.FAX種別提供票別表)()
            dlg.ShowDialog()
        End Using
    End Sub
    Private Sub Show実績報告FAX送信ダイアログ(doc As GrapeCity.ActiveReports.Document.SectionDocument,
                                              支援事業所番号リスト As List(Of String), pageIndexesBy請求_利用者情報 As PairList(Of c請求_利用者情報, Integer()),
                                              送信票PageIndexesBy支援事業所番号 As PairList(Of String, Integer()))

        ' The rows below are grouped by noticing when the office number changes, so with more than
        ' one entry the order must be by support office.
        If pageIndexesBy請求_利用者情報.Count > 1 AndAlso Not c印刷_利用提供票_別表.一括印刷_ソート支援事業所ごと Then
            ShowMessage("FAX送信する場合、一括印刷の順序に「事業所ごと」を選択してください。")
            Return
        End If

        If Not c印刷_利用提供票_別表.送信票出力 AndAlso ShowMessage("送信票が出力されていませんが、このまま送信してよろしいですか？", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            Return
        End If
        If Not FcFaxProvider.FaximoProvider.TestInternetAccesible(True) Then
            Return
        End If
        If String.IsNullOrEmpty(My.MySettings.Default.FcFaxProvider_faximoAPIFS_UserId) Then
            ShowMessage("FAX認証情報が設定されていません。")
            Return
        End If

        Dim dataSourcePagesHolder = Sub(table As DataTable)
                                        Dim 支援事業所番号_前回 As String = Nothing
                                        Dim 事業所情報 As cCashJigyosyo = Nothing
                                        For Each r請求利用者 In pageIndexesBy請求_利用者情報
                                            With r請求利用者.Key
                                                ' A new office starts whenever the number differs
                                                ' from the previous row's; the office record looked
                                                ' up here is reused for that office's user rows.
                                                If .保険証情報.月末の居宅サービス計画_事業所番号 <> 支援事業所番号_前回 Then
                                                    支援事業所番号_前回 = .保険証情報.月末の居宅サービス計画_事業所番号
                                                    Dim 利用者 = mCashManager.Get利用者情報(.FK_利用者)
                                                    Dim hokensyo = 利用者.GetHokensyoInf(c印刷_利用提供票_別表.一括印刷_対象年月_YMD, False, "")
                                                    ' The service kind code depends on the insurance
                                                    ' flags: "46" when IsYobo, else "AF" when
                                                    ' IsJigyoTaisyo, else "43"; it picks which office
                                                    ' record is looked up.
                                                    Dim サービス種類 = If(hokensyo.IsYobo, "46", If(hokensyo.IsJigyoTaisyo, "AF", "43"))
                                                    Dim JigyosyoNo As String = Nothing
                                                    mCashManager.Get_サービス事業所情報_JigyosyoNo(サービス種類, hokensyo.SiteiJigyosyoNo43_Jno, JigyosyoNo, Nothing, False, "", "", True)
                                                    事業所情報 = mCashManager.Get_サービス事業所情報_PK_Key(JigyosyoNo)
                                                    If 送信票PageIndexesBy支援事業所番号 IsNot Nothing Then
                                                        Dim 送信票pageIndexes = 送信票PageIndexesBy支援事業所番号(支援事業所番号_前回)
                                                        If 送信票pageIndexes.Length > 0 Then
                                                            dlg利用提供票_FAX送信対象.AddTableRow(table, 事業所情報.FAX送信対象フラグ, 支援事業所番号_前回, Get事業所名(r請求利用者.Key), "（送信票）", 送信票pageIndexes.Length)
                                                        End If
                                                    End If
                                                End If

                                                ' Each user row shows the number of that user's
                                                ' report pages, taken from the length of its index
                                                ' array.
                                                dlg利用提供票_FAX送信対象.AddTableRow(table, 事業所情報.FAX送信対象フラグ, 支援事業所番号_前回, Get事業所名(r請求利用者.Key), .氏名, r請求利用者.Value.Length)
                                            End With
                                        Next
                                    End Sub
        Dim worker = New System.ComponentModel.DoWorkEventHandler(
                        Sub(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
                            Dim modeText = TryCast(e.Argument, String)
                            ' "実" marks the subject, and the office record for FAX is resolved
                            ' with the same service-kind lookup that the table rows use.
                            If SendFax(doc, 支援事業所番号リスト, pageIndexesBy請求_利用者情報,
                               送信票PageIndexesBy支援事業所番号, modeText, "実",
                               Function(i請求利用者) i請求利用者.保険証情報.月末の居宅サービス計画_事業所番号,
                               Function(i請求利用者 As c請求_利用者情報)
                                   Dim 利用者 = Get利用者情報(i請求利用者.FK_利用者)
                                   Dim hokensyo = 利用者.GetHokensyoInf(c印刷_利用提供票_別表.一括印刷_対象年月_YMD, False, "")
                                   Dim サービス種類 = If(hokensyo.IsYobo, "46", If(hokensyo.IsJigyoTaisyo, "AF", "43"))
                                   Dim JigyosyoNo As String = Nothing
                                   mCashManager.Get_サービス事業所情報_JigyosyoNo(サービス種類, hokensyo.SiteiJigyosyoNo43_Jno, JigyosyoNo, Nothing, False, "", "", True)
                                   Return mCashManager.Get_サービス事業所情報_PK_Key(JigyosyoNo)
                               End Function,
                               Function(i請求利用者) i請求利用者) = False Then
                                e.Cancel = True
                            End If
                        End Sub)
        Using dlg = New dlg利用提供票_FAX送信対象(dataSourcePagesHolder, worker, 支援事業所番号リスト)
            dlg.ShowDialog()
            If dlg.DialogResult <> Windows.Forms.DialogResult.OK Then Return
        End Using
        Using dlg = dlgFAX送信履歴.Create(Of dlgFAX送信履歴.FAX種別実績報告)()
            dlg.ShowDialog()
        End Using
    End Sub

    Protected Function ShowMessage(message As String) As MsgBoxResult
        Return ShowMessage(message, MsgBoxStyle.OkOnly)
    End Function
    ''' <summary>
    ''' Overridable, so a derived class can replace the message box, for example to answer prompts
    ''' without a UI.
    ''' </summary>
    Protected Overridable Function ShowMessage(message As String, Buttons As MsgBoxStyle) As MsgBoxResult
        Return MsgBox(message, Buttons)
    End Function
    ''' <summary>
    ''' Sends, office by office, the pages of the keys whose office number is in 事業所番号リスト (the
    ''' office's cover pages first) as one PDF to the office's FAX number. Offices not marked
    ''' FAX送信対象 are skipped; an office without a FAX number is reported. Every failure is collected
    ''' and shown at the end; the result is False when any office failed. modeText goes into the fax
    ''' header, 種別 ("提" or "実") into the subject.
    ''' </summary>
    Private Function SendFax(Of TKey)(doc As GrapeCity.ActiveReports.Document.SectionDocument, 事業所番号リスト As List(Of String),
                                      pageIndexesByKey As PairList(Of TKey, Integer()), 送信票PageIndexes As PairList(Of String, Integer()),
                                      modeText As String, 種別 As String,
                                      key事業所番号 As Func(Of TKey, String), key事業所情報 As Func(Of TKey, cCashJigyosyo),
                                      key請求利用者 As Func(Of TKey, c請求_利用者情報)) As Boolean
        Dim errors As New Dictionary(Of String, String)
        Dim provider As FcFaxProvider.FaximoProvider = CreateFaximoProvider()
        For Each 事業所番号 As String In 事業所番号リスト
            ' Entries without an office number, such as user-level 提供票 pages, are never faxed.
            If String.IsNullOrEmpty(事業所番号) Then Continue For
            Dim 事業所番号Copy As String = 事業所番号
            Dim keys As PairList(Of TKey, Integer()) = pageIndexesByKey.Where(Function(p) key事業所番号(p.Key) = 事業所番号Copy)
            If keys.Count = 0 Then Continue For
            Dim 事業所情報 As cCashJigyosyo = key事業所情報(keys(0).Key)
            ' Offices that are not flagged for FAX are skipped silently and are not counted as
            ' errors.
            If 事業所情報 Is Nothing OrElse Not 事業所情報.FAX送信対象フラグ Then Continue For
            If String.IsNullOrEmpty(事業所情報.FAX) Then
                errors(事業所番号) = "FAX番号が登録されていません。"
                Continue For
            End If

            Dim pages As New List(Of Integer)
            Dim cover As Integer() = Nothing
            If 送信票PageIndexes IsNot Nothing AndAlso 送信票PageIndexes.TryGetValue(事業所番号, cover) Then pages.AddRange(cover)
            pages.AddRange(keys.SelectMany(Function(p) p.Value))
            ' Cover and content pages are merged, de-duplicated and sorted, so the PDF follows
            ' document order; for example, cover [0] plus content [2,1] gives [0,1,2].
            pages = pages.Distinct().OrderBy(Function(i) i).ToList()
            If pages.Count = 0 Then Continue For

            ' Counts distinct users among the office's keys; keys with no 請求利用者情報 are left out of
            ' the subject's user count.
            Dim 利用者数 As Integer = keys.Select(Function(p) key請求利用者(p.Key)).Where(Function(r) r IsNot Nothing).Select(Function(r) r.FK_利用者).Distinct().Count()
            ' A timestamp down to the second keeps each temporary file name unique per office and
            ' run.
            Dim fileName As String = EscapeInvalidFileNameChars(String.Format("{0}_{1}_{2:yyyyMMddHHmmss}.pdf", 種別, 事業所番号, Now))
            Dim path As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), fileName)
            Dim param As New FcFaxProvider.FaxSendParameter
            Try
                Using pdf As New GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport()
                    ' PdfExport takes a 1-based page range string, so indexes 0,1,2 become
                    ' "1,2,3".
                    pdf.Export(doc, path, String.Join(",", pages.Select(Function(i) (i + 1).ToString())))
                End Using
                param.AddFile(path, fileName, pages.Count)
                param.FaxNumbers = New String() {事業所情報.FAX}
                param.Subject = String.Format("{0} {1} {2}（利用者{3}名）", 種別, 事業所番号, 事業所情報.名称, 利用者数)
                param.HeaderText = modeText
                Dim result As FcFaxProvider.FaxSendResult = provider.SendFax(param)
                If Not result.Success Then
                    For Each kv As KeyValuePair(Of String, String) In result.Erros
                        ' Provider errors are keyed by office number plus the provider's own key,
                        ' so several errors from one office stay apart.
                        errors(事業所番号 & " " & kv.Key) = kv.Value
                    Next
                End If
            Catch ex As Exception
                ' An exception overwrites any entry already stored under the bare office number,
                ' and the loop moves on to the next office.
                errors(事業所番号) = ex.Message
            Finally
                ' param.DeleteFiles runs whether the export and the send succeeded or threw.
                param.DeleteFiles()
            End Try
        Next
        If errors.Count > 0 Then
            ' All offices are tried before errors are reported, so one failing office does not
            ' stop the others.
            ShowFaxSendError(errors)
            Return False
        End If
        Return True
    End Function

    Private Sub ShowFaxSendError(errors As Dictionary(Of String, String))
        Dim sb As New System.Text.StringBuilder
        ' The leading blank line separates the headline from the error list, which has one
        ' key：value line per entry.
        sb.AppendLine()
        For Each errorKVP In errors
            sb.AppendFormat("{0}：{1}", errorKVP.Key, errorKVP.Value)
            sb.AppendLine()
        Next
        ShowMessage("FAX送信でエラーが発生しました。" & sb.ToString)
    End Sub

    Private Function Get印刷設定ForActiveReports() As BelriTix.c印刷関連_定義

        ' The A3 and A4 portrait and landscape offsets come from the stored initial values, and
        ' the copy count, trial-mode flag and parent form are added for the preview.
        Dim print定義 As New BelriTix.c印刷関連_定義
        With print定義
            .印刷_A3たて_左位置 = mCashManager.m初期値情報.印刷_A3たて_左位置
            .印刷_A3たて_上位置 = mCashManager.m初期値情報.印刷_A3たて_上位置
            .印刷_A3よこ_左位置 = mCashManager.m初期値情報.印刷_A3よこ_左位置
            .印刷_A3よこ_上位置 = mCashManager.m初期値情報.印刷_A3よこ_上位置
            .印刷_A4たて_左位置 = mCashManager.m初期値情報.印刷_A4たて_左位置
            .印刷_A4たて_上位置 = mCashManager.m初期値情報.印刷_A4たて_上位置
            .印刷_A4よこ_左位置 = mCashManager.m初期値情報.印刷_A4よこ_左位置
            .印刷_A4よこ_上位置 = mCashManager.m初期値情報.印刷_A4よこ_上位置
            .印刷_部数 = FCLib.PropRes.DlgPrintBusu
            .印刷_Is体験版 = fc_.Is体験版モード
            .印刷_親Form = Run.クライアントForm
        End With
        Return print定義
    End Function

    Private Shared Sub SlidePageIndexes(Of T)(insertIndex As Integer, insertCount As Integer,
                      pageIndexesByGroupKey As PairList(Of T, Integer()),
                      pageIndexesByFileName As List(Of KeyValuePair(Of String, Integer())))
        ' Nothing to shift when no pages were inserted.
        If insertCount = 0 Then Return
        'pageIndexesByGroupKey と pageIndexesByFileName を書き換える
        For Each mp In pageIndexesByGroupKey
            Dim r = mp.Value
            For i = 0 To r.Length - 1
                If r(i) >= insertIndex Then
                    r(i) += insertCount
                End If
            Next
        Next
        'pageIndexesByFileName の値をシフトする
        For Each p In pageIndexesByFileName
            Dim r = p.Value
            For i = 0 To r.Length - 1
                If r(i) >= insertIndex Then
                    r(i) += insertCount
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Each character that is invalid in a file name on this platform becomes '-', so office or
    ''' user names containing such characters still yield a usable file name.
    ''' </summary>
    Private Shared Function EscapeInvalidFileNameChars(s As String) As String
        Dim t = s
        For Each ig In System.IO.Path.GetInvalidFileNameChars
            t = t.Replace(ig, "-"c)
        Next
        Return t
    End Function

    Private Shared Function Get事業所名(i請求利用者情報 As c請求_利用者情報) As String
        ' The office name is the month-end care-plan office name from the user's insurance data,
        ' and it is used for both file names and FAX table rows.
        Return i請求利用者情報.保険証情報.月末の居宅サービス計画_事業所名
    End Function

#End Region

#End Region


End Class
