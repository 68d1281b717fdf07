' Builds per-user billing CSV exports from the invoice data prepared for printing, in two shapes:
' a detailed record file and a one-line-per-user list file. Exec picks the shape, gets a path from
' GetCSVFilePath and hands it to Exec個別 or Exec一覧. Both writers read the same shared state: the
' user list and invoice list on c印刷_利用者請求書, and the target month on cデータ_請求_利用者請求書. They apply the
' same zero-amount and empty-detail filters, ask the user to confirm the count, then write every
' line at once through FCLib.cCsvFile.WriteAll. Column layouts widen for target months of 201910
' or later.
Option Explicit On
Imports FCLib
''' <summary>
''' 利用者請求CSVデータを作成する
''' </summary>
Public Class cCSV_利用者請求データ_詳細

    ''' <summary>
    '''実行
    ''' </summary>
    Public Sub Exec()

        ' The ini flag gates the choice dialog; when it is off, only the list CSV can be produced
        ' and the detailed writer is never reached from Exec.
        If PropIni.IsDebug利用者請求書CSV出力ボタン表示_個別 Then

            'インスタンス
            Dim MyDlg As New Dlg利用者請求csv

            '表示
            MyDlg.ShowDialog()

            '保存先パス
            Dim SelectedFilePath As String = ""

            ' Only an OK result leads to the detailed file; any other result, including closing
            ' the dialog, falls through to the list CSV instead of cancelling the export.
            If MyDlg.DialogResult = Windows.Forms.DialogResult.OK Then
                '--------------------
                '個別CSV
                '--------------------

                'なんかしらのファイルがあれば実行
                If GetCSVFilePath(False, SelectedFilePath) Then
                    ' Reached only when the save dialog was not cancelled, so SelectedFilePath
                    ' holds the chosen name; 出力日 is omitted, so the header date becomes today.
                    Me.Exec個別(fullFilePath:=SelectedFilePath)
                End If

            Else
                '--------------------
                '一覧CSV
                '--------------------

                If GetCSVFilePath(Is一覧:=True, RefFileName:=SelectedFilePath) Then
                    Me.Exec一覧(fullFilePath:=SelectedFilePath)
                End If

            End If

            ' Disposed once, after whichever export ran, since DialogResult was read above.
            MyDlg.Dispose()

        Else

            '--------------------
            '一覧CSV
            '--------------------

            Dim SelectedFilePath As String = ""

            ' Same list export as the dialog's non-OK branch, used when the dialog is switched
            ' off.
            If GetCSVFilePath(Is一覧:=True, RefFileName:=SelectedFilePath) Then
                Me.Exec一覧(fullFilePath:=SelectedFilePath)
            End If

        End If


    End Sub

    ''' <summary>
    ''' CSV保存場所のパスを取得する。キャンセル場合、False
    ''' </summary>
    Public Function GetCSVFilePath(Is一覧 As Boolean, ByRef RefFileName As String) As Boolean

        ' Returns True with RefFileName set to the chosen path, or False on Cancel with
        ' RefFileName left as the caller passed it; callers then hand that same variable to the
        ' writers.
        Dim dc As New SaveFileDialog
        Dim sTmpPath As String = ""

        With dc

            .Title = "実績CSVデータを保存するフォルダとファイル名を指定してください。"
            .CheckPathExists = True
            ' The default name is 利用者請求 followed by the target month formatted yyyyMM with its
            ' first two characters dropped, giving a two-digit year plus month, with 一覧 added for
            ' the list export.
            If "" = .FileName Then
                .FileName = "利用者請求" _
                    & Mid(Format(cデータ_請求_利用者請求書.請求対象年月, "yyyyMM"), 3)

                If Is一覧 Then
                    .FileName &= "一覧"
                End If

            End If
            ' sTmpPath is never assigned, so the dialog opens at its default location.
            .InitialDirectory = sTmpPath
            ' CSV is listed first, so it is the filter selected when the dialog opens; the second
            ' entry allows any extension.
            .Filter = "CSVファイル(*.CSV)|*.CSV|全てのファイル(*.*)|*.*"

            ' The dialog is disposed on the cancel path too, because the early return skips the
            ' Dispose below.
            If DialogResult.Cancel = .ShowDialog Then
                dc.Dispose()
                Return False
            End If

            RefFileName = .FileName

        End With

        dc.Dispose()

        Return True
    End Function


    ''' <summary>
    ''' [通常出力]CSV出力
    ''' </summary>
    ''' <param name="出力日"></param>
    Public Sub Exec個別(fullFilePath As String, Optional 出力日 As Date? = Nothing)

        ' Rows mixes four record types (basic, detail, summary, tax bucket) in output order; the
        ' writer below tells them apart with TypeOf, so insertion order is file order. i件数 counts
        ' users written, not records.
        Dim Rows As New List(Of Object)
        Dim i件数 As Integer = 0

        ' Each entry is both the key for the invoice lookup and, through c.実績_別表リスト, the source of
        ' service type and code for insured detail rows.
        For Each c In c印刷_利用者請求書.請求計算結果_利用者リスト

            Dim cSeikyuuUserInfo As c請求_利用者情報 = c
            Dim cSeikyu As cデータ_請求_利用者請求書

            '請求金額がある場合
            '自立支援のみの場合でも、クエリで条件指定している
            cSeikyu = cデータ_請求_利用者請求書.Find(c印刷_利用者請求書.請求書データ_リスト,
                                                    cSeikyuuUserInfo.FK_利用者)

            ' Users with no matching invoice produce no records and do not count toward i件数.
            If Not IsNothing(cSeikyu) Then

                'Print Option ON=0円でも印刷 
                If False = PropIni_.PrintOption利用者請求書_Is請求金額0円でも印刷 Then

                    '0円は印刷しない場合
                    If 0 = cSeikyu.合計_請求額 Then
                        ' With the print-zero option off, a user whose total billing is 0 produces
                        ' no records at all.
                        Continue For
                    End If

                End If

                '直営の場合、請求金額 > 0だが明細がない場合がある。
                If 0 = cSeikyu.行ごとの請求データ_リスト.Count Then
                    ' An invoice with no detail lines is skipped even when its total is non-zero,
                    ' because every record group below is built from those lines.
                    Continue For
                End If


                ' Counted only after both filters pass, so the header's user count matches the
                ' number of basic records written.
                i件数 += 1   '件数カウント

                '●基本情報の行の「事業所」は請求書っぽくしたいため、請求書テーブル上のものを使用している。

                '医療訪問看護利用の場合の対象保険者番号
                Dim Is医療訪問看護 As Boolean = False               'フラグ

                '保険者番号
                Dim s保険者番号 As String = cSeikyu.保険者番号

                '被保険者番号
                Dim s被保険者番号 As String = cSeikyu.被保険者番号

                Dim s医療_保険者番号 As String = ""        'デフォルト=空
                Dim s医療_記号_番号 As String = ""       'デフォルト=空

                '--------------------------------------------------
                '明細データを洗い出し、「医療訪問看護を利用している」場合に、記号・番号を取得する
                '--------------------------------------------------
                For Each r In cSeikyu.行ごとの請求データ_リスト

                    ' Pre-scan: the first medical visiting-nursing total line supplies the medical
                    ' insurer number and symbol/number used on the basic and summary records;
                    ' later matching lines are ignored here, though the main loop below still
                    ' emits a record for each of them.
                    If r.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_医療訪問看護サービス AndAlso _
                        r.明細または合計 = en.利用者請求書_行区分.合計行 Then

                        '医療訪問看護利用ありフラグON
                        Is医療訪問看護 = True
                        '取得
                        s医療_保険者番号 = r.医療_保険者番号
                        s医療_記号_番号 = r.医療_記号_番号

                        Exit For
                    End If

                Next

                '--------------------------------------------------
                '基本データ行
                '--------------------------------------------------
                Dim 基本 As New c利用者請求CSV_基本情報

                基本.保険者番号 = s保険者番号
                基本.被保険者番号 = s被保険者番号
                基本.サービス区分 = "0"
                基本.サービス区分明細 = "0"
                基本.利用者名 = cSeikyu.氏名
                基本.利用者名フリガナ = cSeikyu.氏名_カナ
                基本.請求書送付先宛名 = cSeikyu.請求書送付先_宛名
                基本.請求書送付先郵便番号 = cSeikyu.請求書送付先_郵便番号
                基本.請求書送付先住所 = cSeikyu.請求書送付先_住所1 + cSeikyu.請求書送付先_住所2
                基本.事業所番号 = cデータ_請求_利用者請求書.サービス提供_事業所番号
                基本.事業所名 = cデータ_請求_利用者請求書.サービス提供_事業所名称
                基本.事業所電話番号 = cデータ_請求_利用者請求書.サービス提供_連絡先_電話番号
                基本.事業所住所 = cデータ_請求_利用者請求書.サービス提供_所在地
                基本.居宅介護支援事業所番号 = cSeikyu.支援事業者_事業所番号
                基本.居宅介護支援事業所名称 = cSeikyu.支援事業者_事業所名称

                '医療訪問看護
                If Is医療訪問看護 Then
                    基本.Is医療訪問看護 = True
                    基本.医療_保険者番号 = s医療_保険者番号
                    基本.医療_記号_番号 = s医療_記号_番号
                End If

                ' The basic record comes before the user's detail records, the summary record and,
                ' for later months, the four tax-bucket records.
                Rows.Add(基本)


                '--------------------------------------------------------------------------------
                '保険内外、計 変数
                '明細行で、各サービスを取り出す
                '--------------------------------------------------------------------------------
                Dim i医療訪問看護_請求額 As Integer = 0
                ' These accumulators are declared inside the user loop, so they restart at 0 for
                ' each user and feed only that user's summary record.
                Dim i医療訪問看護_公費負担額 As Integer = 0
                Dim i医療訪問看護_公費本人負担額 As Integer = 0
                Dim i負担額減額 As Integer = 0

                ' Guards the incidental-service expansion so it runs once per user even when
                ' several incidental lines exist.
                Dim is付帯サービス出力済 As Boolean = False

                '--------------------------------------------------
                '請求・月額・回数単位位置
                '--------------------------------------------------
                For Each row In cSeikyu.行ごとの請求データ_リスト

                    ' Branch order matters: each line lands in the first matching case only, so a
                    ' medical total line never reaches the generic total branch, and lines
                    ' matching no case are dropped.
                    Dim Row小項目 As New c利用者請求CSV_明細

                    '医療訪問看護
                    If row.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_医療訪問看護サービス AndAlso _
                        row.明細または合計 = en.利用者請求書_行区分.合計行 Then
                        Row小項目.医療_保険者番号 = row.医療_保険者番号
                        Row小項目.医療_記号_番号 = row.医療_記号_番号
                        ' Medical amounts accumulate across all medical total lines; the public
                        ' amount is stored net of the reduction, so a public claim of 3000 with a
                        ' reduction of 500 adds 2500, while the reduction itself is summed
                        ' separately for the summary.
                        i医療訪問看護_請求額 += row.医療_請求額
                        i負担額減額 += row.医療_負担額減額
                        i医療訪問看護_公費負担額 += (row.医療_公費請求額 - row.医療_負担額減額)
                        i医療訪問看護_公費本人負担額 += row.医療_公費本人負担額

                        Row小項目.保険者番号 = cSeikyu.保険者番号
                        Row小項目.被保険者番号 = cSeikyu.被保険者番号
                        ' Medical total lines become category 3 with detail 5; the writer keys its
                        ' medical layout on detail values 4 and 5.
                        Row小項目.サービス区分 = 3
                        Row小項目.サービス区分明細 = 5                      'サービス区分明細
                        Row小項目.サービス名称 = ""                        'サービス名称
                        Row小項目.保険請求額 = row.保険請求額             '保険者請求額
                        Row小項目.利用者負担額 = row.利用者負担額           '利用者負担額
                        Row小項目.医療_保険種類 = row.医療_保険種類         '保険種類
                        Row小項目.医療_利用者負担率 = row.医療_利用者負担率    '利用者負担率
                        Row小項目.医療_公費負担額 = row.医療_公費請求額
                        Row小項目.医療_請求金額 = row.医療_請求額

                        Rows.Add(Row小項目)

                    ElseIf row.請求単位数 <> 0 And
                           InStr(row.サービス名称, "合計") = 0 Then
                        '合計を含まない場合

                        '該当サービス月額・回数 サービス
                        Row小項目.保険者番号 = s保険者番号
                        Row小項目.被保険者番号 = s被保険者番号
                        ' Insured per-service line: non-zero units and no 合計 in the service name.
                        Row小項目.サービス区分 = "1"
                        Row小項目.サービス区分明細 = "1" 'サービス区分明細

                        '保険対象のレコード
                        For Each r別表 In c.実績_別表リスト

                            ' Service type and code come from the first 別表 entry whose name equals
                            ' the line's name; with no match both stay unset and are written
                            ' empty.
                            If row.サービス名称 = r別表.サービス名称 Then
                                Row小項目.サービス種類 = r別表.サービス種類             'サービス種類
                                Row小項目.サービスコード = r別表.サービスコード         'サービスコード
                                Exit For
                            End If

                        Next

                        Row小項目.サービス名称 = row.サービス名称             'サービス名称
                        Row小項目.単位 = row.単位                             '単位
                        Row小項目.回数 = row.回数                             '回数
                        Row小項目.請求単位数 = row.請求単位数                 '請求単位数
                        ' 補足情報 is carried into the product code column.
                        Row小項目.福祉用具貸与_商品コード = row.補足情報       '商品コード

                        Rows.Add(Row小項目)

                    ElseIf (row.請求単位数 <> 0 And InStr(row.サービス名称, "合計") > 0) OrElse
                        (InStr(row.サービス名称, "合計") > 0 AndAlso 0 < i医療訪問看護_請求額) Then
                        '該当サービス月額・回数 合計

                        Row小項目.保険者番号 = s保険者番号
                        Row小項目.被保険者番号 = s被保険者番号
                        Row小項目.サービス区分 = "1"
                        ' Total line: either non-zero units with 合計 in the name, or any 合計 line
                        ' once medical billing for this user has accumulated above 0. A 合計 line
                        ' with 0 units is therefore written only if a medical total line, say of
                        ' 8000, came earlier in the list.
                        Row小項目.サービス区分明細 = "2" 'サービス区分明細

                        For Each r別表 In c.実績_別表リスト

                            ' For totals only the service type is looked up; the service code
                            ' stays empty.
                            If row.サービス名称 = r別表.サービス名称 Then
                                Row小項目.サービス種類 = r別表.サービス種類             'サービス種類
                                Exit For
                            End If

                        Next

                        Row小項目.請求単位数 = row.請求単位数                     '請求単位数
                        Row小項目.単位数単価 = row.単位数単価                     '単位数単価
                        Row小項目.保険請求額 = row.保険請求額                     '請求金額
                        Row小項目.利用者負担額 = row.利用者負担額                 '利用者負担額（保険内外）

                        Rows.Add(Row小項目)

                    ElseIf row.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_支給限度基準超過分 Then

                        Row小項目.保険者番号 = s保険者番号
                        Row小項目.被保険者番号 = s被保険者番号
                        ' Over-limit lines carry only the out-of-insurance user amount and the tax
                        ' class.
                        Row小項目.サービス区分 = "2"
                        Row小項目.サービス区分明細 = "1" 'サービス区分明細

                        Row小項目.保険外_利用者負担額 = row.利用者負担額   '保険外_利用者負担額
                        Row小項目.保険外_税区分 = row.税区分            '保険外_税区分

                        Rows.Add(Row小項目)

                    ElseIf row.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_医療訪問看護サービス Then

                        '見出しを分けている場合のみ
                        Row小項目.保険者番号 = cSeikyu.保険者番号
                        Row小項目.被保険者番号 = cSeikyu.被保険者番号
                        Row小項目.医療_保険者番号 = row.医療_保険者番号
                        Row小項目.医療_記号_番号 = row.医療_記号_番号
                        ' Reached only for medical lines that are not total lines; they become
                        ' detail 4 records carrying their own medical identifiers.
                        Row小項目.サービス区分 = 3          'サービス区分
                        Row小項目.サービス区分明細 = 4      'サービス区分明細
                        Row小項目.サービス名称 = row.サービス名称  'サービス名称
                        Row小項目.医療_サービス単価 = CInt(row.単位数単価)  'サービス単価
                        Row小項目.医療_日数または時間数 = row.回数               '回数
                        If 0 = Row小項目.医療_日数または時間数 Then '回数が0の場合は1とする
                            Row小項目.医療_日数または時間数 = 1
                        End If
                        ' Amount is price times days, with a count of 0 treated as 1: price 5000
                        ' with count 0 gives 5000, with count 3 gives 15000. The price is
                        ' converted from 単位数単価 with CInt.
                        Row小項目.医療_サービス金額 = Row小項目.医療_サービス単価 * Row小項目.医療_日数または時間数 'サービス金額

                        Rows.Add(Row小項目)

                    ElseIf row.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_付帯サービス Then

                        '付帯
                        If False = is付帯サービス出力済 Then

                            ' The incidental line on the invoice only triggers this block; the
                            ' records come from 付帯_保険外サービス_リスト, one per entry, not from the line
                            ' itself.
                            For Each r付帯 In cSeikyu.付帯_保険外サービス_リスト

                                Dim r小 As New c利用者請求CSV_明細

                                r小.保険者番号 = s保険者番号                  'Key小項目
                                r小.被保険者番号 = s被保険者番号 'Key小項目
                                r小.サービス区分 = "2"
                                r小.サービス区分明細 = "2"
                                r小.保険外_サービスコード = r付帯.保険外サービスコード

                                r小.保険外_サービス名称 = r付帯.サービス名称      '保険外_サービス名称
                                ' From target month 201910 the 本体金額 and 本体単価 fields are written;
                                ' earlier months use 金額 and 単価.
                                If FCLib.fc.d日付関係.西暦YM_Int(cデータ_請求_利用者請求書.請求対象年月) >= 201910 Then
                                    r小.保険外_利用者負担額 = r付帯.本体金額  '保険外_利用者負担額
                                    r小.保険外_単価 = r付帯.本体単価    '保険外_単価
                                Else
                                    r小.保険外_利用者負担額 = r付帯.金額  '保険外_利用者負担額
                                    r小.保険外_単価 = r付帯.単価    '保険外_単価
                                End If
                                r小.保険外_回数 = r付帯.個数  '保険外_回数
                                r小.保険外_税区分 = r付帯.税区分    '保険外_税区分

                                Rows.Add(r小)

                            Next

                            ' Set after the expansion so later incidental lines for this user add
                            ' nothing.
                            is付帯サービス出力済 = True

                        End If

                    ElseIf row.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_保険外サービス Then

                        '保険外サービス(サービス区分=3の項目)
                        Row小項目.保険者番号 = s保険者番号
                        Row小項目.被保険者番号 = s被保険者番号
                        Row小項目.サービス区分 = "2"
                        Row小項目.サービス区分明細 = "3" 'サービス区分明細
                        Dim mhk() As cデータ_登録_保険外サービスBase
                        ' The master used to find the charge code depends on the target month; the
                        ' first entry whose 課金名称 equals the line name wins, and with no match the
                        ' code stays unset.
                        If FCLib.fc.d日付関係.西暦YM_Int(cデータ_請求_利用者請求書.請求対象年月) >= 201910 Then
                            mhk = mCashManager.mHokengaiService_201910
                        Else
                            mhk = mCashManager.mHokengaiService
                        End If
                        For Each r保険外 In mhk
                            If r保険外.課金名称 = row.サービス名称 Then
                                Row小項目.保険外_サービスコード = r保険外.課金コード
                                Exit For
                            End If
                        Next
                        Row小項目.保険外_サービス名称 = row.サービス名称 '保険外_サービス名称
                        Row小項目.保険外_利用者負担額 = row.利用者負担額 '保険外_利用者負担額
                        ' 単位数単価 is converted with CInt before it is stored as the unit price.
                        Row小項目.保険外_単価 = CInt(row.単位数単価) '保険外_単価
                        Row小項目.保険外_回数 = row.回数 '保険外_回数
                        Row小項目.保険外_税区分 = row.税区分   '保険外_税区分

                        Rows.Add(Row小項目)

                    End If

                Next

                '--------------------------------------------------
                '(行の情報を追加)集計(合計行)情報
                '--------------------------------------------------

                Dim Row集計 As New c利用者請求CSV_集計情報()

                Row集計.保険者番号 = cSeikyu.保険者番号
                Row集計.被保険者番号 = cSeikyu.被保険者番号
                Row集計.医療_保険者番号 = s医療_保険者番号
                Row集計.医療_記号_番号 = s医療_記号_番号

                Row集計.サービス区分 = "9"
                Row集計.サービス区分明細 = "0"
                ' The reduction total sums the invoice's three reduction fields plus the medical
                ' reductions gathered above, and the public amount adds it back onto 公費請求額: 公費請求額
                ' 1000 with reductions 150, 50, 0 and 0 gives 負担額減額 200 and 公費負担額 1200.
                Row集計.負担額減額 = cSeikyu.負担軽減額_全サービス種類 + cSeikyu.負担軽減額_訪問介護 + cSeikyu.負担軽減額_社会福祉法人 + i負担額減額
                Row集計.公費負担額 = cSeikyu.公費請求額 + Row集計.負担額減額
                Row集計.公費本人負担額 = cSeikyu.公費本人負担額

                Row集計.医療_公費負担額 = i医療訪問看護_公費負担額
                Row集計.医療_公費本人負担額 = i医療訪問看護_公費本人負担額
                ' The user total is the sum of four invoice totals: insured share, incidental
                ' services, out-of-insurance charges and full self-pay.
                Row集計.合計_利用者負担額 = cSeikyu.合計_利用者負担額_保険請求分 +
                                            cSeikyu.合計_利用者_付帯サービス +
                                            cSeikyu.合計_利用者_保険外課金分 +
                                            cSeikyu.合計_利用者負担額_全額自費分
                Row集計.Is医療訪問看護 = Is医療訪問看護
                Row集計.請求日 = c印刷_利用者請求書.請求日                   '請求日
                Row集計.請求領収額 = cSeikyu.合計_請求額           '請求額

                Row集計.領収額内_医療費控除金額 = cSeikyu.医療費控除額
                'PrintOption 医療費控除額 表示オプション
                If Not c印刷_利用者請求書.Is印刷_医療費控除_金額 Then
                    ' With the deduction print option off, the column is written as 0 rather than
                    ' dropped, keeping the column count fixed.
                    Row集計.領収額内_医療費控除金額 = 0
                End If

                Row集計.合計_消費税額 = cSeikyu.合計_消費税額
                Rows.Add(Row集計)

                ' From target month 201910 each user gets four extra records of category 10, one
                ' per tax bucket in fixed order; only the two taxable buckets carry a
                ' consumption-tax name and amount.
                If FCLib.fc.d日付関係.西暦YM_Int(cデータ_請求_利用者請求書.請求対象年月) >= 201910 Then
                    '改訂で追加されたF列～J列
                    For i As Integer = 1 To 4

                        Dim Row保険外税別対象額 As New c利用者請求CSV_保険外税別対象額
                        Row保険外税別対象額.保険者番号 = cSeikyu.保険者番号
                        Row保険外税別対象額.被保険者番号 = cSeikyu.被保険者番号
                        Row保険外税別対象額.サービス区分 = "10"
                        Row保険外税別対象額.サービス区分明細 = "0"

                        Select Case i

                            Case 1
                                Row保険外税別対象額.対象額名称 = "保険外：税区分対象外"
                                Row保険外税別対象額.合計_税別対象額 = cSeikyu.合計_保険外_税区分対象外
                                Row保険外税別対象額.消費税名称 = ""
                                Row保険外税別対象額.合計_税別消費税額 = Nothing

                            Case 2
                                Row保険外税別対象額.対象額名称 = "保険外：非課税対象額"
                                Row保険外税別対象額.合計_税別対象額 = cSeikyu.合計_保険外_非課税対象額
                                Row保険外税別対象額.消費税名称 = ""
                                Row保険外税別対象額.合計_税別消費税額 = Nothing

                            Case 3
                                Row保険外税別対象額.対象額名称 = "保険外：課税標準税率対象額"
                                Row保険外税別対象額.合計_税別対象額 = cSeikyu.合計_保険外_課税対象_本体金額
                                Row保険外税別対象額.消費税名称 = "消費税額"
                                Row保険外税別対象額.合計_税別消費税額 = cSeikyu.合計_保険外_課税対象_消費税額

                            Case 4
                                Row保険外税別対象額.対象額名称 = "保険外：軽減税率対象額"
                                Row保険外税別対象額.合計_税別対象額 = cSeikyu.合計_保険外_軽減税率対象_本体金額
                                Row保険外税別対象額.消費税名称 = "消費税額"
                                Row保険外税別対象額.合計_税別消費税額 = cSeikyu.合計_保険外_軽減税率対象_消費税額

                        End Select

                        Rows.Add(Row保険外税別対象額)

                    Next

                End If

            End If

        Next

        ' Confirmation, formatting and writing share one Try: under unit testing an exception is
        ' rethrown, otherwise its message is shown and no completion message appears.
        Try

            '確認
            If Not FCLib.fc.IsUnitTesting Then
                '発行件数を表示（保存しますか？を兼ねる）
                If vbNo = MsgBox(i件数 & " 件を書き出しますが、よろしいですか？",
                          MsgBoxStyle.YesNo) Then
                    ' Answering No discards the collected records and writes nothing; under unit
                    ' testing the prompt is skipped and the file is written without asking.
                    Rows = Nothing
                    Exit Sub
                End If
            End If

            ' Sized for header, one line per record and footer: Rows.Count + 2 elements, indexes 0
            ' to Rows.Count + 1. Two users each with 1 basic, 3 detail and 1 summary record before
            ' 201910 give 10 records and 12 lines.
            Dim lines(Rows.Count + 1) As String

            '--------------------------------------------------
            'CSV書き出し
            '--------------------------------------------------

            'ヘッダー 
            lines(0) = String.Format("""01"",""{0}"",""{1}"",""{2}"",""{3}""",
                                     Format(If(出力日 Is Nothing,
                                               FCLib.fc.d日付関係.当日(False),
                                               出力日), "yyyyMMdd"),
                                     Format(cデータ_請求_利用者請求書.請求対象年月, "yyyyMM"),
                                     Rows.Count,
                                     i件数)

            'データレコード 
            Dim idx As Integer = 0
            ' idx starts at 1 because slot 0 holds the header, which carries the output date
            ' (today unless 出力日 is given), the target month, the total record count and the user
            ' count.
            For Each row In Rows

                idx += 1

                ' Basic record; the two medical identifiers are appended only for medical
                ' visiting-nursing users, so the column count varies from user to user.
                If TypeOf row Is c利用者請求CSV_基本情報 Then

                    Dim Row_ As c利用者請求CSV_基本情報 = row
                    lines(idx) = """02"",""" & Row_.保険者番号 & """,""" _
                        & Row_.被保険者番号 & """,""" & Row_.サービス区分 & """,""" _
                        & Row_.サービス区分明細 & """,""" & Row_.利用者名 & """,""" _
                        & Row_.利用者名フリガナ & """,""" _
                        & Row_.請求書送付先宛名 & """,""" _
                        & Row_.請求書送付先郵便番号 & """,""" _
                        & Row_.請求書送付先住所 & """,""" _
                        & Row_.事業所番号 & """,""" _
                        & Row_.事業所名 & """,""" _
                        & Row_.事業所住所 & """,""" _
                        & Row_.事業所電話番号 & """,""" _
                        & Row_.居宅介護支援事業所番号 & """,""" _
                        & Row_.居宅介護支援事業所名称 & """"

                    If Row_.Is医療訪問看護 Then
                        lines(idx) &= ",""" _
                            & Row_.医療_保険者番号 & """,""" _
                            & Row_.医療_記号_番号 & """"
                    End If

                ElseIf TypeOf row Is c利用者請求CSV_明細 Then
                    Dim Row_ As c利用者請求CSV_明細 = row
                    ' Layout is chosen by detail category: 4 and 5 are the medical lines, every
                    ' other value uses the standard detail layout.
                    Select Case Row_.サービス区分明細

                        Case 4, 5
                            '医療訪問看護行
                            lines(idx) = """02"",""" _
                                & "" & """,""" _
                                & "" & """,""" _
                                & Row_.サービス区分 & """,""" _
                                & Row_.サービス区分明細 & """,""" _
                                & """,""" _
                                & """,""" _
                                & Row_.サービス名称 & """,""" _
                                & """,""" _
                                & "0" & """,""" _
                                & "0" & """,""" _
                                & "0" & """,""" _
                                & "0" & """,""" _
                                & Row_.保険請求額 & """,""" _
                                & Row_.利用者負担額 & """,""" _
                                & """,""" _
                                & """,""" _
                                & "0" & """,""" _
                                & "0" & """,""" _
                                & "0"""

                            ' Medical records leave insurer numbers, service type and code blank
                            ' and fill fixed 0 columns, then add a tail that differs: detail 4
                            ' adds price, days and amount, detail 5 adds insurance type, rate,
                            ' public and billed amounts; both end with the medical insurer number
                            ' and symbol/number.
                            If Row_.サービス区分明細 = CStr(4) Then
                                lines(idx) &= ",""" _
                                & Row_.医療_サービス単価 & """,""" _
                                & Row_.医療_日数または時間数 & """,""" _
                                & Row_.医療_サービス金額 & """,""" _
                                & Row_.医療_保険者番号 & """,""" _
                                & Row_.医療_記号_番号 & """"

                            ElseIf Row_.サービス区分明細 = CStr(5) Then

                                lines(idx) &= ",""" _
                                & Row_.医療_保険種類 & """,""" _
                                & Row_.医療_利用者負担率 & """,""" _
                                & Row_.医療_公費負担額 & """,""" _
                                & Row_.医療_請求金額 & """,""" _
                                & Row_.医療_保険者番号 & """,""" _
                                & Row_.医療_記号_番号 & """"

                            End If

                        Case Else
                            ' Standard detail layout; from target month 201910 a trailing
                            ' tax-class column is added, earlier months end at the
                            ' out-of-insurance user amount.
                            If FCLib.fc.d日付関係.西暦YM_Int(cデータ_請求_利用者請求書.請求対象年月) >= 201910 Then
                                '通常行
                                lines(idx) = """02"",""" _
                                    & Row_.保険者番号 & """,""" _
                                    & Row_.被保険者番号 & """,""" _
                                    & Row_.サービス区分 & """,""" _
                                    & Row_.サービス区分明細 & """,""" _
                                    & Row_.サービス種類 & """,""" _
                                    & Row_.サービスコード & """,""" _
                                    & Row_.サービス名称 & """,""" _
                                    & Row_.福祉用具貸与_商品コード & """,""" _
                                    & Row_.単位 & """,""" _
                                    & Row_.回数 & """,""" _
                                    & Row_.請求単位数 & """,""" _
                                    & Row_.単位数単価 & """,""" _
                                    & Row_.保険請求額 & """,""" _
                                    & Row_.利用者負担額 & """,""" _
                                    & Row_.保険外_サービスコード & """,""" _
                                    & Row_.保険外_サービス名称 & """,""" _
                                    & Row_.保険外_単価 & """,""" _
                                    & Row_.保険外_回数 & """,""" _
                                    & Row_.保険外_利用者負担額 & """,""" _
                                    & Row_.保険外_税区分 & """"
                            Else
                                '通常行
                                lines(idx) = """02"",""" _
                                    & Row_.保険者番号 & """,""" _
                                    & Row_.被保険者番号 & """,""" _
                                    & Row_.サービス区分 & """,""" _
                                    & Row_.サービス区分明細 & """,""" _
                                    & Row_.サービス種類 & """,""" _
                                    & Row_.サービスコード & """,""" _
                                    & Row_.サービス名称 & """,""" _
                                    & Row_.福祉用具貸与_商品コード & """,""" _
                                    & Row_.単位 & """,""" _
                                    & Row_.回数 & """,""" _
                                    & Row_.請求単位数 & """,""" _
                                    & Row_.単位数単価 & """,""" _
                                    & Row_.保険請求額 & """,""" _
                                    & Row_.利用者負担額 & """,""" _
                                    & Row_.保険外_サービスコード & """,""" _
                                    & Row_.保険外_サービス名称 & """,""" _
                                    & Row_.保険外_単価 & """,""" _
                                    & Row_.保険外_回数 & """,""" _
                                    & Row_.保険外_利用者負担額 & """"
                            End If

                    End Select

                ElseIf TypeOf row Is c利用者請求CSV_集計情報 Then
                    Dim Row_ As c利用者請求CSV_集計情報 = row

                    ' Summary record: from 201910 the consumption-tax total is appended last,
                    ' after the optional medical columns; earlier months stop after those columns.
                    If FCLib.fc.d日付関係.西暦YM_Int(cデータ_請求_利用者請求書.請求対象年月) >= 201910 Then
                        lines(idx) = """02"",""" _
                            & Row_.保険者番号 & """,""" _
                            & Row_.被保険者番号 & """,""" _
                            & Row_.サービス区分 & """,""" _
                            & Row_.サービス区分明細 & """,""" _
                            & Row_.負担額減額 & """,""" _
                            & Row_.公費負担額 & """,""" _
                            & Row_.公費本人負担額 & """,""" _
                            & Row_.合計_利用者負担額 & """,""" _
                            & Row_.請求日 & """,""" _
                            & Row_.請求領収額 & """,""" _
                            & Row_.領収額内_医療費控除金額 & """"

                        If Row_.Is医療訪問看護 Then

                            lines(idx) &= ",""" _
                                & Row_.医療_公費負担額 & """,""" _
                                & Row_.医療_公費本人負担額 & """,""" _
                                & Row_.医療_保険者番号 & """,""" _
                                & Row_.医療_記号_番号 & """"

                        End If

                        lines(idx) &= ",""" _
                            & Row_.合計_消費税額 & """"
                    Else
                        lines(idx) = """02"",""" _
                            & Row_.保険者番号 & """,""" _
                            & Row_.被保険者番号 & """,""" _
                            & Row_.サービス区分 & """,""" _
                            & Row_.サービス区分明細 & """,""" _
                            & Row_.負担額減額 & """,""" _
                            & Row_.公費負担額 & """,""" _
                            & Row_.公費本人負担額 & """,""" _
                            & Row_.合計_利用者負担額 & """,""" _
                            & Row_.請求日 & """,""" _
                            & Row_.請求領収額 & """,""" _
                            & Row_.領収額内_医療費控除金額 & """"

                        If Row_.Is医療訪問看護 Then

                            lines(idx) &= ",""" _
                                & Row_.医療_公費負担額 & """,""" _
                                & Row_.医療_公費本人負担額 & """,""" _
                                & Row_.医療_保険者番号 & """,""" _
                                & Row_.医療_記号_番号 & """"

                        End If

                    End If
                ElseIf TypeOf row Is c利用者請求CSV_保険外税別対象額 Then
                    ' Tax-bucket records exist only for target months from 201910, because only
                    ' then are they created above.
                    Dim Row_ As c利用者請求CSV_保険外税別対象額 = row
                    lines(idx) = """02"",""" _
                        & Row_.保険者番号 & """,""" _
                        & Row_.被保険者番号 & """,""" _
                        & Row_.サービス区分 & """,""" _
                        & Row_.サービス区分明細 & """,""" _
                        & Row_.対象額名称 & """,""" _
                        & Row_.合計_税別対象額 & """,""" _
                        & Row_.消費税名称 & """,""" _
                        & Row_.合計_税別消費税額 & """"

                End If

            Next

            'フッター
            lines(Rows.Count + 1) = """03"""

            ' The footer 03 fills the last slot; if WriteAll reports failure the method returns
            ' without the completion message.
            If Not FCLib.cCsvFile.WriteAll(lines, fullFilePath, Nothing) Then Exit Sub

            '完了を表示
            If Not FCLib.fc.IsUnitTesting Then
                MsgBox(
                        "利用者請求CSVデータのCSV出力が完了しました。" _
                        )
            End If

            Rows = Nothing


        Catch ex As Exception

            If FCLib.fc.IsUnitTesting Then
                ' Rethrow keeps the original exception visible to the test instead of a message
                ' box.
                Throw
            End If
            MsgBox("CSVファイルの書き出しに失敗しました。" & ex.Message)

        End Try

    End Sub

    Public Sub Exec一覧(ByVal fullFilePath As String)
        ' FC62に付属する一覧CSVを作成する
        Dim cSeikyuList As List(Of c請求_利用者情報) = New List(Of c請求_利用者情報)(c印刷_利用者請求書.請求計算結果_利用者リスト)
        Dim Seikyu As cデータ_請求_利用者請求書

        '請求詳細の自立支援のみの利用者でも一覧に出すため
        For i As Integer = cSeikyuList.Count - 1 To 0 Step -1
            ' Walking backwards lets RemoveAt run without skipping entries: removing index 2 of 3
            ' leaves indexes 0 and 1 where they were. The filters match Exec個別, so both exports
            ' drop the same invoiced users.
            Seikyu = cデータ_請求_利用者請求書.Find(c印刷_利用者請求書.請求書データ_リスト,
               cSeikyuList(i).FK_利用者)
            If Not IsNothing(Seikyu) Then
                'Print Option ON=0円でも印刷 
                If False = PropIni_.PrintOption利用者請求書_Is請求金額0円でも印刷 Then

                    '0円は印刷しない場合
                    If 0 = Seikyu.合計_請求額 Then
                        cSeikyuList.RemoveAt(i)
                        Continue For
                    End If

                End If

                '直営の場合、請求金額 > 0だが明細がない場合がある。
                If 0 = Seikyu.行ごとの請求データ_リスト.Count Then
                    cSeikyuList.RemoveAt(i)
                End If
            End If
        Next

        If Not FCLib.fc.IsUnitTesting Then
            ' The count shown is the size of the filtered list.
            If vbNo = MsgBox(cSeikyuList.Count & " 件を書き出しますが、よろしいですか？",
                      MsgBoxStyle.YesNo) Then
                Exit Sub
            End If
        End If

        Dim 行 As Integer
        ' Sized for a header plus one line per remaining user, with a spare slot trimmed after the
        ' loop.
        Dim lines(cSeikyuList.Count + 1) As String
        行 = 0
        For Each seikyuUserinfo As c請求_利用者情報 In cSeikyuList
            Dim cSeikyuUserInfo As c請求_利用者情報 = seikyuUserinfo
            Seikyu = cデータ_請求_利用者請求書.Find(c印刷_利用者請求書.請求書データ_リスト, cSeikyuUserInfo.FK_利用者)

            If Not IsNothing(Seikyu) Then
                ' The header is reassigned for every written user with the same text; from 201910
                ' it gains six tax-bucket columns matching the extra values in each data line.
                If FCLib.fc.d日付関係.西暦YM_Int(cデータ_請求_利用者請求書.請求対象年月) >= 201910 Then        '場所によって＄と" "が混ざってたから
                    lines(0) = """ "",""氏名カナ"",""氏名"",""保険者番号"",""被保険者番号"",""保険請求額"",""保険対象分"",""保険対象外"",""付帯サービス"",""請求額"",""お支払方法"",""保険外：税区分対象外"",""保険外：非課税対象額"",""保険外：課税標準税率対象額"",""保険外：軽減税率対象額"",""消費税：税率10％"",""消費税：税率8％"""
                    行 += 1
                    With Seikyu
                        ' The first column is the running line number; 保険対象外 is full self-pay plus
                        ' out-of-insurance charges, so 1200 and 300 give 1500.
                        lines(行) = """" & 行 & """,""" & .氏名_カナ & """,""" & .氏名 & """,""" & .保険者番号 & """,""" & .被保険者番号 & """,""" & .合計_国保連請求額 & """,""" & .合計_利用者負担額_保険請求分 & """,""" & .合計_利用者負担額_全額自費分 + .合計_利用者_保険外課金分 & """,""" & .合計_利用者_付帯サービス & """,""" & .合計_請求額 & """,""" & .請求_お支払い方法 & """,""" & .合計_保険外_税区分対象外 & """,""" & .合計_保険外_非課税対象額 & """,""" & .合計_保険外_課税対象_本体金額 & """,""" & .合計_保険外_軽減税率対象_本体金額 & """,""" & .合計_保険外_課税対象_消費税額 & """,""" & .合計_保険外_軽減税率対象_消費税額 & """"
                    End With
                Else
                    lines(0) = """ "",""氏名カナ"",""氏名"",""保険者番号"",""被保険者番号"",""保険請求額"",""保険対象分"",""保険対象外"",""付帯サービス"",""請求額"",""お支払方法"""
                    行 += 1
                    With Seikyu
                        lines(行) = """" & 行 & """,""" & .氏名_カナ & """,""" & .氏名 & """,""" & .保険者番号 & """,""" & .被保険者番号 & """,""" & .合計_国保連請求額 & """,""" & .合計_利用者負担額_保険請求分 & """,""" & .合計_利用者負担額_全額自費分 + .合計_利用者_保険外課金分 & """,""" & .合計_利用者_付帯サービス & """,""" & .合計_請求額 & """,""" & .請求_お支払い方法 & """"
                    End With
                End If

            End If
        Next

        ' Trims the array to the header plus the lines filled, dropping slots left by users whose
        ' invoice lookup returned nothing; the list format has no footer record.
        ReDim Preserve lines(行)

        ' If WriteAll reports failure the method returns without the completion message.
        If Not FCLib.cCsvFile.WriteAll(lines, fullFilePath, Nothing) Then Exit Sub

        '完了を表示
        If Not fc.IsUnitTesting Then
            MsgBox(
                            "利用者請求CSVデータのCSV出力が完了しました。")
        End If
    End Sub

End Class
