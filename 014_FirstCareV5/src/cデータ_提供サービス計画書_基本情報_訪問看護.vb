''' <summary>
''' Holds a user's visiting-nursing base plan record, deletes the documents that hang off it, and
''' lays out the header block of each visiting-nursing document. DeleteData_Ado first removes the
''' base record through the parent class. It then calls f_Delete関連帳票_看護, which deletes the
''' instruction rows for the same 利用者 and 計画基準 and, through the keys gathered from them, the plans,
''' records, reports and info sheets linked to those rows, before the cached user management data is
''' refreshed. PrintKeikakusyoHeader turns a printType from en訪問看護帳票 into c印刷_Cell rows appended to
''' pdList: title, optional envelope address, name/birth/age, address, contacts, doctor and care
''' office. For most layouts it reports through RefTop where the caller's body should start. For
''' plan and report forms without the custom layout it hands the data rows to
''' s_Print計画書及び報告書_国指定書式用Header, which reads the heading color that PrintKeikakusyoHeader sets
''' first.
''' </summary>
Public Class cデータ_提供サービス計画書_基本情報_訪問看護
    Inherits Abstractデータ_提供サービス計画書_基本情報v5
    ''' <summary>
    ''' Fill color for heading cells. PrintKeikakusyoHeader sets it to gray or white at the start of
    ''' every call, and s_Print計画書及び報告書_国指定書式用Header reads whatever value was left there.
    ''' </summary>
    Private w見出し背景色 As Drawing.Color

    ''' <summary>
    ''' Document kinds passed as printType to PrintKeikakusyoHeader, which chooses the title,
    ''' vertical offsets and rows from these values; any other value, including 0, falls to the
    ''' 利用者状況記録 layout.
    ''' </summary>
    Public Enum en訪問看護帳票
        計画書_通常 = 130
        計画書_精神 = 131
        報告書_介護 = 132
        報告書_医療 = 133
        報告書_精神 = 134
        指示書_通常 = 135
        指示書_特別 = 136
        指示書_精神 = 137
        指示書_点滴 = 138
        記録書Ⅰ_フェイスシート = 139
        記録書Ⅰ_初回訪問看護記録 = 140
        記録書Ⅱ = 141
        情報提供書_市町村 = 142
        情報提供書_保健所 = 143
        情報提供書_学校 = 144
        情報提供書_医療機関 = 145
    End Enum
    ''' <summary>
    ''' Numbers 0 to 7, one per page kind named by the members, from 基本情報 to 情報提供書.
    ''' </summary>
    Public Enum en訪問看護PageNo
        基本情報 = 0
        利用者状況記録 = 1
        指示書 = 2
        計画書 = 3
        記録書Ⅰ = 4
        記録書Ⅱ = 5
        報告書 = 6
        情報提供書 = 7
    End Enum


    Public Sub New()
        MyBase.New(Nothing, "T_サービス計画_提供_基本情報")
    End Sub
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ' Runs only in this overload, after the base constructor; the parameterless constructor
        ' does not call ModifyList for 保険者名.
        Me.ModifyList("保険者名")
    End Sub
    ''' <summary>
    ''' Deletes the instruction rows for this record's FK_利用者 and PK_計画基準, then every child and
    ''' sibling table reached through the keys collected while deleting each parent. Returns True
    ''' when all loops finish, including when no instruction row matches. On any exception it shows
    ''' a message, stops under the debug flag and returns False.
    ''' </summary>
    Public Function f_Delete関連帳票_看護(adoObj As FCLib.cAdo) As Boolean
        Dim SQL As New FCLib.cSqlString
        Dim WHERE As String
        Try
            ' FK_利用者 is quoted with embedded single quotes doubled, so ab'c becomes 'ab''c';
            ' PK_計画基準 is inserted unquoted as a number.
            WHERE = String.Format("[FK_利用者] = '{0}' and [FK_計画基準] = {1}", Replace(Me.FK_利用者, "'", "''"), Me.PK_計画基準)

            ' Each instruction row's PK_指示書基準 is collected before the row is deleted, because the
            ' medication, plan, record, report and info-sheet tables below are found only through
            ' these keys.
            For Each adoRec As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_訪問看護指示書", WHERE, adoObj)
                ' The key is added with ' and , as the quote and separator arguments; SQL.Text
                ' later turns the gathered keys into a condition on the named column.
                SQL.Add(adoRec.GetString("PK_指示書基準"), "'", ",", "")

                adoRec.Delete()
                adoRec.Update()
            Next

            ' All later deletions sit inside this check. When the user has no instruction rows for
            ' this 計画基準, nothing else is touched and SQL.Text is never built from an empty key
            ' list.
            If Not SQL.IsEmpty Then
                ' Medication rows are matched by FK_指示書基準 against the collected instruction keys.
                For Each adoRec As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_訪問看護指示書_薬剤", SQL.Text("FK_指示書基準", False, False), adoObj)
                    Debug.Print(adoRec.PreviousSqlText)
                    adoRec.Delete()
                    adoRec.Update()
                Next

                'for loop
                WHERE = SQL.Text("FK_指示書基準", False, False) & String.Format("and [FK_利用者] = '{0}'", Replace(Me.FK_利用者, "'", "''"))
                ' WHERE has just been rebuilt from the instruction keys plus the user filter, so
                ' SQL can now be reset. Resetting first would lose the keys that the plan, record,
                ' report and info-sheet queries depend on.
                SQL = New FCLib.cSqlString
                ' Plans are deleted when they point to one of the deleted instruction sheets and
                ' belong to the same user; their PK_計画書基準 values are gathered for the
                ' problem/solution table.
                For Each adoRec As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_訪問看護計画書", WHERE, adoObj)
                    Debug.Print(adoRec.PreviousSqlText)
                    SQL.Add(adoRec.GetString("PK_計画書基準"), "'", ",", "")

                    adoRec.Delete()
                    adoRec.Update()
                Next
                ' With no matching plan rows SQL stays empty and the child delete is skipped.
                If Not SQL.IsEmpty Then
                    For Each adoRec As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_訪問看護計画書_問題点解決策", SQL.Text("FK_計画書基準", False, False), adoObj)
                        Debug.Print(adoRec.PreviousSqlText)
                        adoRec.Delete()
                        adoRec.Update()
                    Next
                End If

                'for loop
                SQL = New FCLib.cSqlString
                For Each adoRec As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_訪問看護記録書Ⅰ", WHERE, adoObj)
                    SQL.Add(adoRec.GetString("PK_記録書Ⅰ基準"), "'", ",", "")

                    adoRec.Delete()
                    adoRec.Update()
                Next
                If Not SQL.IsEmpty Then

                    For Each adoRec As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_訪問看護記録書Ⅰ_公費", SQL.Text("FK_記録書Ⅰ基準", False, False), adoObj)
                        adoRec.Delete()
                        adoRec.Update()
                    Next
                End If

                'for loop
                SQL = New FCLib.cSqlString
                ' For 記録書Ⅱ the collected value is FK_バイタル rather than the row's own key. It is
                ' matched against 訪問看護記録書Ⅱキー in T_日常業務_バイタル, so vital rows linked to the deleted
                ' records are removed too.
                For Each adoRec As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_訪問看護記録書Ⅱ", WHERE, adoObj)
                    SQL.Add(adoRec.GetString("FK_バイタル"), "'", ",", "")

                    adoRec.Delete()
                    adoRec.Update()
                Next
                If Not SQL.IsEmpty Then
                    For Each adoRec As FCLib.cAdo In New FCLib.SelectUpdate("T_日常業務_バイタル", SQL.Text("訪問看護記録書Ⅱキー", False, False), adoObj)
                        adoRec.Delete()
                        adoRec.Update()
                    Next
                End If

                ' Reports and info sheets have no child table here, so they are deleted directly
                ' with the shared WHERE and no keys are collected.
                For Each adoRec As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_訪問看護報告書", WHERE, adoObj)
                    adoRec.Delete()
                    adoRec.Update()
                Next

                For Each adoRec As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_訪問看護情報提供書", WHERE, adoObj)
                    adoRec.Delete()
                    adoRec.Update()
                Next

            End If

        Catch ex As Exception
            ' Any exception anywhere in the cascade lands here, and DeleteData_Ado then returns
            ' False as well.
            MsgBox("削除した訪問看護指示書に対して作成された帳票の削除に失敗しました")
            If FCLib.fc._IsDebug Then Stop
            Return False
        End Try
        ' Also reached when no instruction rows matched and nothing was deleted.
        Return True
    End Function


    ''' <summary>
    ''' Order of work: the base record is deleted first, the related nursing documents only after
    ''' that succeeds, and the cached 利用者 management info is refreshed only after both succeed.
    ''' </summary>
    Public Overrides Function DeleteData_Ado(adoObj As FCLib.cAdo) As Boolean
        If Not MyBase.DeleteData_Ado(adoObj) Then Return False

        If Not f_Delete関連帳票_看護(adoObj) Then Return False
        ' False is passed as the third argument; once both deletions have passed, the method
        ' returns True.
        mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)
        Return True

    End Function

    ''' <summary>
    ''' Appends the header cells for one document to pdList and, for most layouts, sets RefTop to
    ''' the y position where the body begins. printType picks the title and rows. 印刷種別 1 and 3 add
    ''' an envelope address block above the title, 1 for the user's address and 3 for the care
    ''' office's, and with 2 they push plan and report titles down. 0 allows the office-copy tag.
    ''' 初回訪問看護記録 and 記録書Ⅱ return after the title without changing RefTop.
    ''' </summary>
    Public Sub PrintKeikakusyoHeader(printWidth As Integer, printType As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, 年齢基準日 As Date, Optional 印刷種別 As Integer = 0,
                                     Optional iIs自作書式印刷なし As Boolean = False, Optional iIsヘッダー印刷なし As Boolean = False,
                                     Optional iIs事業所控印刷あり As Boolean = False, Optional i計画書_計画対象年月YYYYMM_Int As Integer = 0,
                                     Optional iIs定期巡回 As Boolean = False, Optional iShizisyoData As cデータ_提供サービス計画書_訪問看護指示書 = Nothing,
                                     Optional iIs見出し網掛け指定 As Boolean = True)
        ' Set only in the Case Else branch of the title select; later it adds the family-diagram
        ' and housing boxes under the care-office row.
        Dim ThreeCol As Boolean
        Dim 保険区分 As String = ""
        ' 保険区分 and 指示書区分 come from the optional instruction data. With Nothing both stay empty, so
        ' the 記録書 titles use the non-psychiatric wording and the 保険区分 = "介護" tests are false.
        If iShizisyoData IsNot Nothing Then
            保険区分 = iShizisyoData.保険区分
        End If
        Dim ShiziStr As String = ""
        If Not iShizisyoData Is Nothing Then ShiziStr = iShizisyoData.指示書区分


        ' Receives the envelope address lines. The code below reads from index 1 upward, so index
        ' 0 is never printed.
        Dim pstrA3封筒宛先住所(0) As String

        ' Must run before any heading cell is built, including those in
        ' s_Print計画書及び報告書_国指定書式用Header, since both read w見出し背景色.
        If iIs見出し網掛け指定 Then
            Me.w見出し背景色 = mBrivariaModule.mPrintBackColor_Gray
        Else
            Me.w見出し背景色 = Drawing.Color.White
        End If

        ' The cached user info supplies sex and birth date for the name row.
        Dim rd As cCashRiyosya = mCashManager.Get利用者情報(Me.FK_利用者)

        ' The title cell is the first cell this call adds; the month label later copies its
        ' position.
        Dim pd As New c印刷_Cell

        pdList.Add(pd)

        With pd
            .FontName = "ＭＳ ゴシック"

            .Fontsize = 15
            .FontBold = True
            ' Full-width spaces appended to the title when the target month is printed, leaving
            ' room for the month label drawn over the same cell further right; 定期巡回 uses five
            ' instead of six.
            Dim pageSp = "　　　　　　"

            Select Case printType
                Case en訪問看護帳票.計画書_通常
                    If iIs定期巡回 Then
                        .Text1 = "定期巡回・随時対応型"
                        .Text2 = "訪問介護看護計画書"
                        pageSp = "　　　　　"
                    Else
                        .Text1 = "訪問看護計画書"
                    End If
                    ' The month suffix applies only when the INI option is on and a positive
                    ' YYYYMM is given; 0, the default, skips it.
                    If FCLib.PropIni.訪問看護計画報告_計画書に何月分かを印刷する Then
                        If 0 < i計画書_計画対象年月YYYYMM_Int Then
                            .Text1 &= pageSp
                        End If
                    End If

                Case en訪問看護帳票.計画書_精神
                    .Text1 = "精神科訪問看護計画書"
                    If FCLib.PropIni.訪問看護計画報告_計画書に何月分かを印刷する Then
                        If 0 < i計画書_計画対象年月YYYYMM_Int Then
                            ' When the month is printed, the psychiatric plan title drops to size
                            ' 14 and is no longer bold.
                            .FontSet(14, "ＭＳ ゴシック", False, False)
                            pageSp = "　　　　　　"
                            .Text1 &= pageSp
                        End If
                    End If

                Case en訪問看護帳票.報告書_介護
                    If iIs定期巡回 Then
                        .Text1 = "定期巡回・随時対応型"
                        .Text2 = "訪問介護看護報告書"
                    Else
                        .Text1 = "訪問看護報告書"
                    End If

                Case en訪問看護帳票.報告書_医療
                    If iIs定期巡回 Then
                        .Text1 = "定期巡回・随時対応型"
                        .Text2 = "訪問介護看護報告書"
                    Else
                        .Text1 = "訪問看護報告書"
                    End If

                Case en訪問看護帳票.報告書_精神
                    .Text1 = "精神科訪問看護報告書"

                Case en訪問看護帳票.指示書_通常
                    .Text1 = "訪問看護指示書" & vbCrLf & "在宅患者訪問点滴注射指示書"

                Case en訪問看護帳票.指示書_特別
                    .Text1 = "特別訪問看護指示書" & vbCrLf & "在宅患者訪問点滴注射指示書"

                Case en訪問看護帳票.指示書_精神
                    .Text1 = "精神科訪問看護指示書"
                Case en訪問看護帳票.情報提供書_市町村
                    .Text1 = "訪問看護の情報提供書"
                Case en訪問看護帳票.情報提供書_保健所
                    .Text1 = "訪問看護の情報提供書"
                Case en訪問看護帳票.情報提供書_学校
                    .Text1 = "訪問看護の情報提供書"
                Case en訪問看護帳票.情報提供書_医療機関
                    .Text1 = "訪問看護の情報（療養に係る情報）提供書"
                    .Fontsize = 11
                ' Both 記録書Ⅰ page kinds share one title. The psychiatric wording depends only on
                ' 指示書区分 being exactly 精神指示書.
                Case en訪問看護帳票.記録書Ⅰ_フェイスシート, en訪問看護帳票.記録書Ⅰ_初回訪問看護記録
                    If ShiziStr = "精神指示書" Then
                        .Text1 = "精神科訪問看護記録書Ⅰ" & "　　　　　　　　　　"
                    Else
                        .Text1 = "訪問看護記録書Ⅰ" & "　　　　　　　　　　"
                    End If
                Case en訪問看護帳票.記録書Ⅱ
                    If ShiziStr = "精神指示書" Then
                        .Text1 = "精神科訪問看護記録書Ⅱ" & ""
                    Else
                        .Text1 = "訪問看護記録書Ⅱ" & ""
                    End If
                ' Any printType not listed, including 0, is treated as the 利用者状況記録 sheet and turns
                ' on the three-column lower layout.
                Case Else
                    .Text1 = "利用者状況記録"
                    ThreeCol = True
            End Select
            ' The 介護予防 prefix is added for every type except 0 whenever the 介護予防 print flag is on.
            If printType <> 0 And FCLib.PropRes.Is提供サービス計画書_介護予防印刷 Then .Text1 = "介護予防" & .Text1

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上下中央

            .NoFrame = True
            .left = 0
            ' Vertical title position works as follows. Plan and report types printed with
            ' envelope 印刷種別 1 to 3 go below the address block at 450, or 490 for 定期巡回, whose title
            ' has two lines. 記録書 types go at 200, other 定期巡回 plans and reports at 140, and
            ' everything else at 100.
            If (printType = en訪問看護帳票.計画書_通常 OrElse printType = en訪問看護帳票.計画書_精神 OrElse printType = en訪問看護帳票.報告書_介護 OrElse printType = en訪問看護帳票.報告書_医療 OrElse printType = en訪問看護帳票.報告書_精神) AndAlso
                (印刷種別 = 1 OrElse 印刷種別 = 2 OrElse 印刷種別 = 3) Then
                If Not iIs定期巡回 Then
                    .top = 450
                Else
                    .top = 490
                End If

            ElseIf printType = en訪問看護帳票.記録書Ⅰ_フェイスシート OrElse printType = en訪問看護帳票.記録書Ⅰ_初回訪問看護記録 OrElse printType = en訪問看護帳票.記録書Ⅱ Then
                .top = 200

            ElseIf (printType = en訪問看護帳票.計画書_通常 OrElse printType = en訪問看護帳票.報告書_介護 OrElse printType = en訪問看護帳票.報告書_医療) AndAlso iIs定期巡回 Then
                .top = 140
            Else
                .top = 100

            End If
            .height = 0
            .width = printWidth

        End With



        ' The plan month label is a copy of the title cell at the same spot. It moves right by 240
        ' and up 5 at size 9 for psychiatric plans, right by 240 at size 10 for 定期巡回, or right by
        ' 200 at size 12 otherwise.
        If printType = en訪問看護帳票.計画書_通常 Or printType = en訪問看護帳票.計画書_精神 Then
            If FCLib.PropIni.訪問看護計画報告_計画書に何月分かを印刷する Then
                If 0 < i計画書_計画対象年月YYYYMM_Int Then
                    Dim pd2 As c印刷_Cell = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)
                    With pd2
                        If printType = en訪問看護帳票.計画書_精神 Then
                            .top -= 5
                            .left += 240
                            .FontSet(9, "ＭＳ ゴシック", False, False)
                        Else
                            If iIs定期巡回 Then
                                .left += 240
                                .FontSet(10, "ＭＳ ゴシック", False, False)
                            Else
                                .left += 200
                                .FontSet(12, "ＭＳ ゴシック", False, False)
                            End If
                        End If
                        ' The YYYYMM integer becomes the first day of that month and prints as the
                        ' Japanese-era year and month followed by 分 in parentheses.
                        .Text1 = "(" & FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.西暦YM_Int2Date月初(i計画書_計画対象年月YYYYMM_Int), False) & "分)"
                    End With
                End If
            End If
        End If

        ' Y of the first data row: 500 for plan and report types under 印刷種別 1 to 3, which clears
        ' the envelope block and title, and 150 otherwise. Type-specific offsets are added further
        ' down.
        Dim topToStartData As Integer
        Select Case printType
            Case en訪問看護帳票.計画書_通常, en訪問看護帳票.計画書_精神, en訪問看護帳票.報告書_介護, en訪問看護帳票.報告書_医療, en訪問看護帳票.報告書_精神
                Select Case 印刷種別
                    Case 1, 2, 3
                        topToStartData = 500

                        Select Case 印刷種別
                            ' 印刷種別 1: the user's postal code sits at y 80, then two address lines
                            ' and the name with 様 follow at 50-unit steps (130, 180, 230).
                            Case 1 'a3用住所氏名
                                pd = New c印刷_Cell
                                pdList.Add(pd)
                                With pd
                                    .FontName = "ＭＳ ゴシック"
                                    .Fontsize = 10
                                    .FontBold = False

                                    .NoFrame = True
                                    ' The postal-code line stays blank when the code is empty;
                                    ' otherwise the code is masked per the personal-info print
                                    ' option.
                                    If 利用者_郵便番号.Length > 0 Then
                                        .Text1 = "〒" & m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 利用者_郵便番号, 0)
                                    End If
                                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
                                    .width = printWidth
                                    .left = 20
                                    .top = 80
                                    .height = 50
                                End With

                                Dim str As String = 本人連絡先_都道府県 & 本人連絡先_市区町村 & 利用者_住所1
                                Dim NoteFontSize As Integer = 12
                                ' Prefecture, city and address 1 are joined and masked before
                                ' being split into envelope lines. NoteFontSize is passed along
                                ' and then used as the font size of those lines.
                                pstrA3封筒宛先住所 = Abstract提供サービス計画書_印刷_訪問看護.f_Make窓付き封筒用_住所(m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, str, 0), "", "", NoteFontSize)
                                ReDim Preserve pstrA3封筒宛先住所(2)

                                ' Each copy here is made at the same position, and the following
                                ' top += 50 moves it one line below the previous cell.
                                pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
                                With pd
                                    .FontSet(NoteFontSize, "ＭＳ ゴシック", False, False)
                                    .top += 50
                                    .Text1 = pstrA3封筒宛先住所(1)
                                End With

                                pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
                                With pd
                                    .top += 50
                                    .Text1 = pstrA3封筒宛先住所(2)
                                End With

                                pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
                                With pd
                                    .FontName = "ＭＳ ゴシック"
                                    .Fontsize = 12
                                    .FontBold = False
                                    .top += 50
                                    ' The name is taken from the cache's simei with 様 appended.
                                    .Text1 = m印刷処理.append敬称_様など(mCashManager.Get利用者情報(Me.FK_利用者).simei, "様", True)
                                End With

                            Case 2
                                'Nothing

                            Case 3 'A4封筒用住所氏名」
#Region "3"
                                Dim jigyousyoBango As String = ""
                                ' 印刷種別 3 prints the care office's address. The office number is
                                ' looked up for service type 43 and, if jigyousyoBango comes back
                                ' empty, for 46.
                                mCashManager.Get_サービス事業所情報_JigyosyoNo(43, Me.支援事業所_番号, jigyousyoBango, Me.支援事業所_名称, False, "", "", True)
                                If jigyousyoBango = "" Then
                                    mCashManager.Get_サービス事業所情報_JigyosyoNo(46, Me.支援事業所_番号, jigyousyoBango, Me.支援事業所_名称, False, "", "", True)
                                End If

                                ' The office record is fetched by that number; its postal code
                                ' prints only when it is present and non-empty.
                                Dim jigyousyo = mCashManager.Get_サービス事業所情報_PK_Key(jigyousyoBango)
                                pd = New c印刷_Cell
                                pdList.Add(pd)
                                With pd
                                    .FontName = "ＭＳ ゴシック"
                                    .Fontsize = 10
                                    .FontBold = False

                                    .NoFrame = True
                                    If Not jigyousyo.住所_郵便番号 Is Nothing AndAlso jigyousyo.住所_郵便番号.Length > 0 Then
                                        .Text1 = "〒" & jigyousyo.住所_郵便番号
                                    End If
                                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
                                    .width = printWidth
                                    .left = 20
                                    .top = 80
                                    .height = 50
                                End With

                                Dim NoteFontSize As Integer = 12
                                ' The office address is split from its own parts: prefecture,
                                ' city, and the two 'other' fields joined.
                                pstrA3封筒宛先住所 = Abstract提供サービス計画書_印刷_訪問看護.f_Make窓付き封筒用_住所(jigyousyo.住所_都道府県, jigyousyo.住所_市区町村, jigyousyo.住所_その他 & jigyousyo.住所_その他2, NoteFontSize)
                                ' Four or more entries mean three address lines, the first at +50
                                ' and the next two packed at +25 each; otherwise two lines at +50
                                ' each, as in 印刷種別 1.
                                If 4 <= pstrA3封筒宛先住所.Length Then
                                    pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
                                    With pd
                                        .FontSet(NoteFontSize, "ＭＳ ゴシック", False, False)
                                        .top += 50
                                        .Text1 = pstrA3封筒宛先住所(1)
                                    End With

                                    pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
                                    With pd
                                        .top += 25
                                        .Text1 = pstrA3封筒宛先住所(2)
                                    End With

                                    pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
                                    With pd
                                        .top += 25
                                        .Text1 = pstrA3封筒宛先住所(3)
                                    End With
                                Else
                                    ReDim Preserve pstrA3封筒宛先住所(2)

                                    pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
                                    With pd
                                        .FontSet(NoteFontSize, "ＭＳ ゴシック", False, False)
                                        .top += 50
                                        .Text1 = pstrA3封筒宛先住所(1)
                                    End With

                                    pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
                                    With pd
                                        .top += 50
                                        .Text1 = pstrA3封筒宛先住所(2)
                                    End With

                                End If

                                ' JigyousyoMinTop is the gap from the office-name line down to the
                                ' care-manager line: 50 normally, 60 when the office name takes
                                ' two lines.
                                Dim JigyousyoMinTop As Integer = 0
                                Dim JigyosyoCodeFontSize As Integer = 0
                                pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
                                With pd
                                    .FontName = "ＭＳ ゴシック"
                                    .Fontsize = 12
                                    .FontBold = False
                                    .top += 50
                                    .Text1 = 支援事業所_名称

                                    JigyosyoCodeFontSize = .Fontsize
                                    JigyousyoMinTop = 50

                                    ' Tests whether the office name fits at width 17; a non-empty
                                    ' index 2 means it wraps onto a second line.
                                    Dim pstr支援事業所() As String = m印刷処理.MakeSentence(.Text1, 17, vbCrLf, False)
                                    ReDim Preserve pstr支援事業所(2)

                                    If "" <> pstr支援事業所(2) Then
                                        pstr支援事業所 = m印刷処理.MakeSentence(.Text1, 25, vbCrLf, False)
                                        ReDim Preserve pstr支援事業所(2)
                                        .Text1 = ""
                                        Dim pd2 As c印刷_Cell = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)
                                        With pd2
                                            .FontSet(JigyosyoCodeFontSize - 2, "ＭＳ Ｐゴシック", False, False)
                                            .Text1 = pstr支援事業所(1)
                                            .Text2 = pstr支援事業所(2)
                                            JigyousyoMinTop = 60
                                        End With

                                    End If

                                End With


                                ' The care-manager line sits JigyousyoMinTop below the office
                                ' name. A name that wraps at width 17 only lowers the font by 2
                                ' and still prints as one line, with an empty honorific.
                                pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
                                With pd
                                    .top += JigyousyoMinTop
                                    If 支援事業所_ケアマネ.Length > 0 Then
                                        Dim pstr() As String = m印刷処理.MakeSentence(支援事業所_ケアマネ, 17, vbCrLf, False)
                                        ReDim Preserve pstr(2)
                                        If "" <> pstr(2) Then
                                            pd.FontSet(JigyosyoCodeFontSize - 2, "ＭＳ Ｐゴシック", False, False)

                                        End If
                                        .Text1 = "　　　" & m印刷処理.append敬称_様など(支援事業所_ケアマネ, "", True)
                                    End If
                                End With
#End Region


                        End Select

                    Case Else
                        ' Other 印刷種別 values for plan and report types start data at 150, like the
                        ' non-envelope types.
                        topToStartData = 150
                End Select

            Case Else
                topToStartData = 150
        End Select

        Dim dleft As Integer


        ' dleft stays 0, so every row of this header starts at the left margin.
        dleft = 0
        ' The office-copy tag goes in the top-left corner, only for normal printing (印刷種別 0) and
        ' only when requested.
        If 0 = 印刷種別 Then
            If iIs事業所控印刷あり Then
                pd = New c印刷_Cell
                pdList.Add(pd)

                With pd
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 9
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
                    .Text1 = " 事業所控"
                    .top = 0
                    .height = 50
                    .width = 170
                End With
            End If
        End If

        ' For plan and report types with the custom layout turned off, the rest of the header
        ' comes from the national-format routine starting at (dleft, topToStartData). The title,
        ' month label, envelope block and tag already added are kept.
        If printType = en訪問看護帳票.計画書_通常 OrElse printType = en訪問看護帳票.計画書_精神 OrElse
            printType = en訪問看護帳票.報告書_医療 OrElse
            printType = en訪問看護帳票.報告書_介護 OrElse
            printType = en訪問看護帳票.報告書_精神 Then
            If iIs自作書式印刷なし Then
                s_Print計画書及び報告書_国指定書式用Header(rd, printWidth, printType, pdList, RefTop, 年齢基準日, 印刷種別, dleft, topToStartData, 保険区分)
                Exit Sub
            End If
        End If

        ' Offsets added to topToStartData for the rows below: instruction types +120 (150 becomes
        ' 270), the facesheet +80 (230), info sheets +250 (400); other types keep 150 or 500.
        If (printType = en訪問看護帳票.指示書_通常) _
          OrElse (printType = en訪問看護帳票.指示書_特別) _
          OrElse (printType = en訪問看護帳票.指示書_精神) Then
            topToStartData += 120
        End If
        '訪問看護記録書ⅠとⅡ
        If printType = en訪問看護帳票.記録書Ⅰ_初回訪問看護記録 OrElse
               printType = en訪問看護帳票.記録書Ⅱ Then
            ' 初回訪問看護記録 and 記録書Ⅱ end here with only the title and possible tag; RefTop is left as
            ' passed in.
            topToStartData += 70
            Exit Sub
        Else
            If printType = en訪問看護帳票.記録書Ⅰ_フェイスシート Then topToStartData += 80
        End If

        Select Case printType
            Case en訪問看護帳票.情報提供書_市町村, en訪問看護帳票.情報提供書_保健所, en訪問看護帳票.情報提供書_学校, en訪問看護帳票.情報提供書_医療機関
                topToStartData += 250
        End Select


        pd = New c印刷_Cell
        pdList.Add(pd)


        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            ' Info sheets, plans and reports print 利用者. The facesheet prints 利用者氏名 on one line,
            ' and the remaining kinds (instruction sheets, 点滴, 利用者状況記録) print 患者 with 氏名 on a
            ' second line.
            If printType = en訪問看護帳票.情報提供書_保健所 OrElse
                    printType = en訪問看護帳票.情報提供書_市町村 OrElse
                    printType = en訪問看護帳票.情報提供書_学校 OrElse
                    printType = en訪問看護帳票.情報提供書_医療機関 OrElse
                    printType = en訪問看護帳票.計画書_通常 And 保険区分 = "介護" Or
                    printType = en訪問看護帳票.報告書_介護 Then
                .Text1 = "利用者"
            ElseIf printType = en訪問看護帳票.計画書_通常 OrElse printType = en訪問看護帳票.計画書_精神 OrElse
                    printType = en訪問看護帳票.報告書_医療 OrElse printType = en訪問看護帳票.報告書_精神 Then
                .Text1 = "利用者"
            Else
                If printType = en訪問看護帳票.記録書Ⅰ_フェイスシート Then
                    .Text1 = "利用者氏名"
                Else
                    .Text1 = "患  者"
                End If
            End If

            ' The facesheet gets a wider single-line label (210) and no second line.
            If printType = en訪問看護帳票.記録書Ⅰ_フェイスシート Then
                .width = 210
            Else
                .Text2 = "氏　名"
                .width = 150
            End If

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .NoFrame = False
            .left = dleft
            .top = topToStartData
            .height = 70
            .BackColor = Me.w見出し背景色

        End With


        ' The copy below the name label marks the left cell of the next row; it becomes the anchor
        ' for the 被保険者番号 row or the address row.
        Dim pd_利用者氏名左 As c印刷_Cell = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pd_利用者氏名左.Fontsize = 10

        If printType = en訪問看護帳票.記録書Ⅰ_フェイスシート Then pd_利用者氏名左.width = 150

        ' Row 1 widths after the 150 label are name 390, 性別 100+100, 生年月日 180+310 and 年齢 100+120,
        ' reaching 1450; a final pair totalling 370 brings the row to 1820. The facesheet instead
        ' has 210 + 700 for the name and no final pair, which also ends at 1820.
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)

        With pd
            .FontName = "ＭＳ ゴシック"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
            .width = 390
            .BackColor = Drawing.Color.White
        End With
        If printType = en訪問看護帳票.記録書Ⅰ_フェイスシート Then pd.width += 310
        ' The name is masked per the personal-info option before 様 is appended.
        Dim str利用者氏名 As String = m印刷処理.append敬称_様など(m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 利用者_氏名, 0), "様", True)

        ' The name is laid into the value cell through f_create枠内印刷_氏名など_1行優先後2行分割 instead of
        ' being assigned to the cell's text.
        Dim pd_氏名見出し As c印刷_Cell = c印刷_Cell.f_create枠内印刷_氏名など_1行優先後2行分割(pdList, pd, str利用者氏名, 10, 7, " ", 4, 0, 0)


        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Text1 = "性別"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 100
            .BackColor = Me.w見出し背景色
        End With

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Text1 = rd.seibetu

            .width = 100
            .BackColor = Drawing.Color.White
        End With

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Text1 = "生年月日"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 180
            .BackColor = Me.w見出し背景色
        End With

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Text1 = FCLib.fc.d日付関係.和暦YMD(rd.birth, False)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
            .width = 310
            .BackColor = Drawing.Color.White
        End With

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Text1 = "年齢"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 100
            .BackColor = Me.w見出し背景色
        End With

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            ' Age is computed against 年齢基準日, not the current date.
            .Text1 = CStr(FCLib.fc.d日付関係.年齢(rd.birth, 年齢基準日)) & " 歳"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
            .width = 120
            .BackColor = Drawing.Color.White
        End With

        ' The last pair of row 1 is 80 + 290 = 370. Normal instructions show 保険区分, psychiatric
        ' instructions show 施設名 one size smaller, and both leave the value cell empty.
        If printType = en訪問看護帳票.指示書_通常 OrElse
            printType = en訪問看護帳票.指示書_精神 Then
            Dim larger As Integer
            pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With pd
                .FontName = "ＭＳ ゴシック"
                .Fontsize -= 1
                ' larger keeps the size after the first decrement, so the value cell returns to it
                ' even when the psychiatric heading was shrunk twice.
                larger = pd.Fontsize

                If printType = en訪問看護帳票.指示書_精神 Then
                    .Fontsize -= 1
                    .Text1 = "施設名"
                    .Text2 = ""
                Else
                    .Text1 = "保険"

                    .Text2 = "区分"
                End If
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
                .width = 80
                .BackColor = Me.w見出し背景色
            End With

            pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)

            With pd
                .Fontsize = larger
                .FontName = "ＭＳ ゴシック"
                .Text1 = ""
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
                .width = 290
                .BackColor = Drawing.Color.White
            End With
        ElseIf printType = en訪問看護帳票.情報提供書_市町村 OrElse
            printType = en訪問看護帳票.情報提供書_保健所 OrElse
            printType = en訪問看護帳票.情報提供書_医療機関 Then
            pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With pd
                .FontName = "ＭＳ ゴシック"
                .Text1 = "職業"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .width = 80
                .BackColor = Me.w見出し背景色
            End With

            pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With pd
                .FontName = "ＭＳ ゴシック"
                .Text1 = ""
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
                .width = 290
                .BackColor = Drawing.Color.White
            End With
        Else
            ' The school info sheet adds no pair; instead its age cell widens from 120 to 490, the
            ' same 370 the other kinds add.
            If printType = en訪問看護帳票.情報提供書_学校 Then
                With pd
                    .width = 490
                End With

            ElseIf printType <> en訪問看護帳票.記録書Ⅰ_フェイスシート Then
                ' The remaining kinds, except the facesheet, end row 1 with 要介護度 160 + 210.
                pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With pd
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = "要介護度"
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                    .width = 160
                    .BackColor = Me.w見出し背景色
                End With

                pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With pd
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = 要介護度
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
                    .width = 210
                    .BackColor = Drawing.Color.White
                End With
            End If
        End If
        ' Instruction sheets, the facesheet and info sheets skip the insured-number row. pd moves
        ' to a copy of the left anchor, so the address row starts directly under row 1.
        If printType = en訪問看護帳票.指示書_通常 OrElse
            printType = en訪問看護帳票.指示書_特別 OrElse
            printType = en訪問看護帳票.指示書_精神 OrElse
            printType = en訪問看護帳票.指示書_点滴 OrElse
            printType = en訪問看護帳票.記録書Ⅰ_フェイスシート OrElse
            printType = en訪問看護帳票.情報提供書_市町村 OrElse
            printType = en訪問看護帳票.情報提供書_保健所 OrElse
            printType = en訪問看護帳票.情報提供書_学校 OrElse
            printType = en訪問看護帳票.情報提供書_医療機関 Then
            pd = pd_利用者氏名左.CellCopy(pd_利用者氏名左, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        Else
            ' The other kinds turn the anchor into row 2: 被保険者番号 270, number 220, 保険者番号 220, its
            ' first 6 characters 130, 認定の有効期間 300 and period 680, again 1820 in total.
            With pd_利用者氏名左
                .FontName = "ＭＳ ゴシック"
                .Text1 = "被保険者番号"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .width = 270
                .BackColor = Me.w見出し背景色
            End With

            ' pd is set to the cell under row 2's label before the anchor moves right, so the
            ' address row follows row 2.
            pd = pd_利用者氏名左.CellCopy(pd_利用者氏名左, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            pd_利用者氏名左 = pd_利用者氏名左.CellCopy(pd_利用者氏名左, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With pd_利用者氏名左
                .FontName = "ＭＳ ゴシック"
                .Text1 = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 被保険者番号, 0)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
                .width = 220
                .BackColor = Drawing.Color.White
            End With

            pd_利用者氏名左 = pd_利用者氏名左.CellCopy(pd_利用者氏名左, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With pd_利用者氏名左
                .FontName = "ＭＳ ゴシック"
                .Text1 = "保険者番号"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .width = 220
                .BackColor = Me.w見出し背景色
            End With

            pd_利用者氏名左 = pd_利用者氏名左.CellCopy(pd_利用者氏名左, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With pd_利用者氏名左
                .FontName = "ＭＳ ゴシック"
                .Text1 = Left(保険者番号, 6)
                .width = 130
                .BackColor = Drawing.Color.White
            End With

            pd_利用者氏名左 = pd_利用者氏名左.CellCopy(pd_利用者氏名左, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With pd_利用者氏名左
                .FontName = "ＭＳ ゴシック"
                .Text1 = "認定の有効期間"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .width = 300
                .BackColor = Me.w見出し背景色
            End With

            pd_利用者氏名左 = pd_利用者氏名左.CellCopy(pd_利用者氏名左, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With pd_利用者氏名左
                .FontName = "ＭＳ ゴシック"
                Dim YearFormS1, YearFromS2 As String
                ' A null start or end date prints as a blank era-date placeholder, so the range
                ' still shows both sides of the tilde.
                If Not FCLib.mAdo.isNullDate(認定有効期間開始) Then
                    YearFormS1 = FCLib.fc.d日付関係.和暦YMD(認定有効期間開始, False)
                Else
                    YearFormS1 = "　　　年　月　日"
                End If
                If Not FCLib.mAdo.isNullDate(認定有効期間終了) Then
                    YearFromS2 = FCLib.fc.d日付関係.和暦YMD(認定有効期間終了, False)
                Else
                    YearFromS2 = "　　　年　月　日"
                End If
                .Text1 = YearFormS1 & "～" & YearFromS2
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
                .width = 680
                .BackColor = Drawing.Color.White
            End With
        End If
        ' Address row: label 150, postal-code box 1240, 電話番号 160 and number 270, totalling 1820.
        With pd
            .FontName = "ＭＳ ゴシック"
            .Text1 = "住　所"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 150
            .BackColor = Me.w見出し背景色
        End With

        ' The anchor moves below the address label for the contact or doctor row that follows.
        pd_利用者氏名左 = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Text1 = "〒 " & m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 利用者_郵便番号, 0)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
            .width = 1240
            .BackColor = Drawing.Color.White
        End With


        ' A borderless, transparent overlay on the postal box, 220 to the right and 2 down,
        ' carries the masked address, so it prints after the postal code inside the same frame.
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With pd
            .top += 2
            .FontName = "ＭＳ ゴシック"
            .NoFrame = True
            .left += 220
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .BackColor = Drawing.Color.Transparent

            .width = 1240
        End With
        Dim 住所 As String = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 本人連絡先_都道府県 & 本人連絡先_市区町村 & 利用者_住所1, 0)
        Dim pd_住所 As c印刷_Cell = c印刷_Cell.f_create枠内印刷_住所など_1行優先後2行可変(pdList, pd,
                                                  住所, 8, 7, 0, pd.left - 10, 1020)


        ' The phone heading is copied from the overlay, so the +2 and +220 shifts are undone to
        ' place it directly after the 1240 box.
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .top -= 2
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .NoFrame = False
            .left -= 220
            .Text1 = "電話番号"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 160
            .BackColor = Me.w見出し背景色
            .height = .height
        End With

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Text1 = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 利用者_TEL, 0)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
            .width = 270
            .BackColor = Drawing.Color.White
        End With

        ' What follows the address row depends on the kind: instruction sheets stop here, info
        ' sheets draw no contact row, and all other kinds add the two-row emergency contact block.
        Select Case printType
            Case en訪問看護帳票.指示書_通常, en訪問看護帳票.指示書_特別, en訪問看護帳票.指示書_精神, en訪問看護帳票.指示書_点滴
                ' For instruction sheets, RefTop is the top of the row under the address, where
                ' the caller continues; that anchor cell is shortened to 40.
                RefTop = pd_利用者氏名左.top
                pd_利用者氏名左.height = 40
                Exit Sub
            Case en訪問看護帳票.情報提供書_市町村, en訪問看護帳票.情報提供書_保健所, en訪問看護帳票.情報提供書_学校, en訪問看護帳票.情報提供書_医療機関
                ' For info sheets, pd becomes the start of the doctor row: a copy under the phone
                ' value moved to the left margin and 20 lower. The cell under the address label is
                ' made borderless and uncolored.
                pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
                With pd
                    .left = 0
                    .top += 20
                    .NoFrame = True
                    .BackColor = Drawing.Color.Empty
                End With
                With pd_利用者氏名左
                    .NoFrame = True
                    .BackColor = Drawing.Color.Empty
                End With
            Case Else
                ' The 連絡先 label spans two rows (140), to the left of the emergency address row and
                ' the 続柄/氏名/電話 row.
                With pd_利用者氏名左
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = "連絡先"
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                    .width = 150
                    .height = 140
                    .BackColor = Me.w見出し背景色
                End With


                ' pd is taken from under the 140-high label, so the doctor row starts below both
                ' contact rows.
                pd = pd_利用者氏名左.CellCopy(pd_利用者氏名左, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

                pd_利用者氏名左 = pd_利用者氏名左.CellCopy(pd_利用者氏名左, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With pd_利用者氏名左
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = "住所"

                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央

                    .width = 120
                    .height = 70

                    .BackColor = Me.w見出し背景色
                End With

                ' pd_緊住所 starts the second contact row, under the 住所 sub-label.
                Dim pd_緊住所 As c印刷_Cell = pd_利用者氏名左.CellCopy(pd_利用者氏名左, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

                Dim 緊急連絡先住所 As String = 緊急連絡先_住所1 & 緊急連絡先_住所2 & 緊急連絡先_住所3
                Dim pstr() As String = m印刷処理.MakeSentence(緊急連絡先住所, 35, vbCrLf, False)
                ReDim Preserve pstr(2)

                pd_利用者氏名左 = pd_利用者氏名左.CellCopy(pd_利用者氏名左, pdList, FCLib.en.印刷セル_コピー方向.右, 1)

                With pd_利用者氏名左
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = "〒 " & m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 緊急連絡先_郵便番号, 0)
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
                    ' 150 + 120 + 1550 fills the 1820 width.
                    .width = 1550
                    .BackColor = Drawing.Color.White
                End With


                ' This uses the same overlay as the user address. A borderless cell 220 to the
                ' right holds the masked emergency address, fitted in width 1550 - 220 at 2 points
                ' below the cell's size.
                pd_利用者氏名左 = pd_利用者氏名左.CellCopy(pd_利用者氏名左, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
                With pd_利用者氏名左
                    .FontName = "ＭＳ ゴシック"
                    .NoFrame = True
                    .left += +220
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
                    .width = 1550
                    .BackColor = Drawing.Color.White
                End With
                緊急連絡先住所 = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 緊急連絡先住所, 0)

                Dim pd_住所2 As c印刷_Cell = c印刷_Cell.f_create枠内印刷_住所など_1行優先後2行可変(pdList, pd_利用者氏名左,
                                                     緊急連絡先住所, pd_利用者氏名左.Fontsize - 2, pd_利用者氏名左.Fontsize - 2, 0, 0, pd_利用者氏名左.width - 220)

                ' Second contact row widths: 続柄 120 + 280, 氏名 140 + 700 and 電話番号 160 + 270; with
                ' the 150 label column they make 1820.
                With pd_緊住所
                    .Text1 = "続柄"
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                    .width = 120
                    .height = 70
                    .BackColor = Me.w見出し背景色
                End With

                pd_緊住所 = pd_緊住所.CellCopy(pd_緊住所, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With pd_緊住所
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = ""
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
                    .width = 280
                    .BackColor = Drawing.Color.White
                End With

                ' The relationship prints through a borderless same-position copy fitted in width
                ' 280 - 2, while the framed cell keeps an empty Text1.
                Dim pd_続柄2 As c印刷_Cell = pd_緊住所.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)
                With pd_続柄2
                    .NoFrame = True
                End With
                Dim pd_緊住所3 As c印刷_Cell = c印刷_Cell.f_create枠内印刷_氏名など_1行固定(pdList, pd_続柄2, " " & 緊急連絡先_続柄, 0, 0, 0, 0, pd_続柄2.width - 2)

                pd_緊住所 = pd_緊住所.CellCopy(pd_緊住所, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With pd_緊住所
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = "氏　名"
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                    .width = 140
                    .height = 70
                    .BackColor = Me.w見出し背景色
                End With

                pd_緊住所 = pd_緊住所.CellCopy(pd_緊住所, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With pd_緊住所
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = m印刷処理.append敬称_様など(m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 緊急連絡先_氏名, 0), "様", True)
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
                    .width = 700
                    .BackColor = Drawing.Color.White
                End With

                pd_緊住所 = pd_緊住所.CellCopy(pd_緊住所, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With pd_緊住所
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = "電話番号"
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                    .width = 160
                    .BackColor = Me.w見出し背景色
                End With

                pd_緊住所 = pd_緊住所.CellCopy(pd_緊住所, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With pd_緊住所
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 緊急連絡先_TEL, 0)
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
                    .width = 270
                    .BackColor = Drawing.Color.White
                End With
        End Select
        ' When true (info sheets, facesheet, plans and reports), the code writes no hospital name,
        ' doctor name, second hospital name or doctor phone into the doctor row.
        Dim isママ見のベース As Boolean = False
        Select Case printType
            Case en訪問看護帳票.情報提供書_市町村, en訪問看護帳票.情報提供書_保健所, en訪問看護帳票.情報提供書_学校, en訪問看護帳票.情報提供書_医療機関,
                 en訪問看護帳票.記録書Ⅰ_フェイスシート,
                 en訪問看護帳票.計画書_精神, en訪問看護帳票.計画書_通常, en訪問看護帳票.報告書_医療, en訪問看護帳票.報告書_介護, en訪問看護帳票.報告書_精神
                isママ見のベース = True
        End Select
        With pd
            .FontName = "ＭＳ ゴシック"
            .NoFrame = False
            .Text1 = "主治医"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 150
            ' Info sheets make the 主治医 label two rows tall, to cover the doctor address row added
            ' below.
            Select Case printType
                Case en訪問看護帳票.情報提供書_市町村, en訪問看護帳票.情報提供書_保健所, en訪問看護帳票.情報提供書_学校, en訪問看護帳票.情報提供書_医療機関
                    .height = 140
                Case Else
                    .height = 70
            End Select


            .BackColor = Me.w見出し背景色
        End With
        ' The copy below the 主治医 label anchors the next row: the care-office row, or a hidden cell
        ' for info sheets.
        Dim pd_主治医 As c印刷_Cell = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

        ' Doctor row widths after the 150 label: 医療機関名 210 + 590, 主治医名 160 + 280 and 電話番号 160 +
        ' 270, totalling 1820.
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Text1 = "医療機関名"

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 210
            .height = 70
            .BackColor = Me.w見出し背景色
        End With

        Dim 主治医病院名 As String = 主治医_病院名1
        Dim pstr2() As String = m印刷処理.MakeSentence(主治医病院名, 16, vbCrLf, False)
        ReDim Preserve pstr2(2)

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)

        With pd
            .FontName = "ＭＳ ゴシック"
            .width = 590
            .BackColor = Drawing.Color.White
            If Not isママ見のベース Then
                Dim pd_主治医病院2 As c印刷_Cell = c印刷_Cell.f_create枠内印刷_氏名など_1行固定(pdList, pd, 主治医_病院名1, 0, 0, 0, 0, .width - 4)
            End If
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
        End With

        Dim pd_主治医2 As c印刷_Cell
        Dim pd_主治医3 As c印刷_Cell

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Text1 = "主治医名"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 160
            .BackColor = Me.w見出し背景色
        End With

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
            .width = 280
            .BackColor = Drawing.Color.White
        End With

        ' The doctor name and second hospital name share the 280 cell. The name overlay is moved
        ' 14 down, and hospital name 2 is drawn at size 6, cut to 24 half-width units.
        If Not isママ見のベース Then
            pd_主治医2 = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)
            With pd_主治医2
                .top += 14
            End With


            Abstract提供サービス計画書_印刷_訪問看護.s_Setヘッダー_主治医Cell(pdList, pd_主治医2, 主治医_医師名)

            pd_主治医3 = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)

            With pd_主治医3
                .FontSet(6, "ＭＳ ゴシック", False, False)
                ' Halving the height keeps the small hospital line in the upper half, above the
                ' name.
                .height /= 2
                .Text1 = FCLib.fc.s文字関係.Mid_半角文字数指定(主治医_病院名2, 24, False)
            End With
        End If

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Text1 = "電話番号"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 160
            .BackColor = Me.w見出し背景色
        End With

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            If Not isママ見のベース Then
                .Text1 = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 主治医_TEL, 0)
            End If
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
            .width = 270
            .BackColor = Drawing.Color.White
        End With
        ' Info sheets finish with a doctor address row; the other kinds finish with the
        ' care-office block.
        Select Case printType
            Case en訪問看護帳票.情報提供書_市町村, en訪問看護帳票.情報提供書_保健所, en訪問看護帳票.情報提供書_学校, en訪問看護帳票.情報提供書_医療機関

                ' The anchor under the two-row 主治医 label is hidden, since the label already covers
                ' that row.
                With pd_主治医
                    .NoFrame = True
                    .BackColor = Drawing.Color.Empty
                End With


                ' The doctor address row is copied under the phone value, then moved to x 150 with
                ' a 210 label beside the tall 主治医 label. Its value starts at 360 and runs to the
                ' right edge.
                pd_主治医 = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
                With pd_主治医
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = "住所"
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                    .width = 210
                    .left = 150
                    .BackColor = Me.w見出し背景色
                End With

                pd_主治医 = pd_主治医.CellCopy(pd_主治医, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                Dim pstr() As String = m印刷処理.MakeSentence(主治医住所_都道府県 & 主治医住所_市区町村 & 主治医住所_その他, 38, vbCrLf, False)
                With pd_主治医
                    .BackColor = Drawing.Color.White
                    .width = printWidth - .left
                    .NoFrame = False
                End With
                ' RefTop becomes the bottom of the doctor address row.
                RefTop = pd_主治医.top + pd_主治医.height

                If Not isママ見のベース Then
                    pd_主治医 = pd_主治医.CellCopy(pd_主治医, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)

                    With pd_主治医
                        .Text1 = pstr(1)
                        .BackColor = Drawing.Color.White
                        .NoFrame = True
                        .height = 35
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
                    End With
                    If (pstr.Length > 2) Then
                        pd_主治医 = pd_主治医.CellCopy(pd_主治医, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
                        With pd_主治医
                            .Text1 = pstr(2)
                            .width = printWidth - .left
                        End With
                    End If
                End If

            ' The remaining kinds (plans, reports, facesheet, 利用者状況記録) get a 居宅介護支援事業所名 label 450
            ' wide and 150 high, with three 50-high text lines beside it.
            Case Else
                With pd_主治医
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = "居宅介護支援事業所名"
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                    .width = 450
                    .height = 150
                    .BackColor = Me.w見出し背景色
                End With
                ' For 利用者状況記録, the anchor moves under this label to start the two half-width
                ' boxes.
                If ThreeCol Then
                    pd_利用者氏名左 = pd_主治医.CellCopy(pd_主治医, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
                End If

                ' RefTop is the bottom of the label; the ThreeCol branch later moves it further
                ' down.
                RefTop = pd_主治医.top + pd_主治医.height
                pd_主治医 = pd_主治医.CellCopy(pd_主治医, pdList, FCLib.en.印刷セル_コピー方向.右, 1)

                With pd_主治医
                    .BackColor = Drawing.Color.White
                    ' The copy starts at x 450. Because .width still holds the copied 450,
                    ' printWidth - .width makes the cell reach the right edge.
                    .width = printWidth - .width
                End With

                pd_主治医 = pd_主治医.CellCopy(pd_主治医, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
                With pd_主治医
                    .height = 50
                    .NoFrame = True
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
                    ' The office name is looked up for service type 43, falling back to 46 when
                    ' that is empty. It is moved out of Text1 and fitted into the line by
                    ' f_create枠内印刷_氏名など_1行固定.
                    If mBrivariaModule.Get事業所名称_サービス種別(Me.支援事業所_番号, 43) <> "" Then
                        .Text1 = mBrivariaModule.Get事業所名称_サービス種別(Me.支援事業所_番号, 43)
                    Else
                        .Text1 = mBrivariaModule.Get事業所名称_サービス種別(Me.支援事業所_番号, 46)
                    End If
                    Dim str As String = .Text1
                    .Text1 = ""


                    c印刷_Cell.f_create枠内印刷_氏名など_1行固定(pdList, pd_主治医, str, 0, 0, 0, 0, 0)

                End With

                ' The care-manager and TEL lines follow at 50-unit steps, filling the 150-high
                ' label together with the office line.
                pd_主治医 = pd_主治医.CellCopy(pd_主治医, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
                With pd_主治医
                    .height = 50
                    .Text1 = "担当ケアマネジャー：" & m印刷処理.append敬称_様など(m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 支援事業所_ケアマネ, 0), "様", True)

                End With

                pd_主治医 = pd_主治医.CellCopy(pd_主治医, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
                With pd_主治医
                    .height = 50
                    .Text1 = "TEL：" & m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 支援事業所_TEL, 0)
                End With

                ' 利用者状況記録 only: two boxes, each half of printWidth and 700 high. The left one
                ' holds the family diagram and the right one a housing caption, and RefTop ends at
                ' their bottom.
                If ThreeCol Then
                    With pd_利用者氏名左
                        .Text1 = ""
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                        .width = printWidth / 2
                        .height = 700
                        .BackColor = Drawing.Color.White
                    End With
                    RefTop = pd_利用者氏名左.top + pd_利用者氏名左.height

                    pd = pd_利用者氏名左.CellCopy(pd_利用者氏名左, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
                    With pd
                        .FontName = "ＭＳ ゴシック"
                        .Text1 = "【家族構成図（介護者の状況等）】"
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
                        .NoFrame = True
                        .width = 500
                        .height = 50
                        .top += 5
                        .left += 5
                    End With
                    pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
                    ' The family diagram is drawn from the top of the cell under its caption.
                    PrintCell家族図(pdList, 家族図, pd.top, 50, 8, 36)


                    pd_利用者氏名左 = pd_利用者氏名左.CellCopy(pd_利用者氏名左, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                    With pd_利用者氏名左
                        .Text1 = ""
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
                        .width = printWidth / 2
                        .BackColor = Drawing.Color.White
                    End With

                    pd = pd_利用者氏名左.CellCopy(pd_利用者氏名左, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
                    With pd
                        .FontName = "ＭＳ ゴシック"
                        .Text1 = "【住居の状況（間取り等）】"
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
                        .NoFrame = True
                        .width = 500
                        .height = 50
                        .top += 5
                        .left += 5
                    End With
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Builds the national-format header for plans and reports: three rows starting at (l, t). They
    ''' are name/birth/age, the 要介護 status line with the current level circled, and the address,
    ''' each ending at the right edge. RefTop is updated after each row and ends at the bottom of
    ''' the address row. It reads w見出し背景色, so it depends on PrintKeikakusyoHeader having set it.
    ''' </summary>
    Private Sub s_Print計画書及び報告書_国指定書式用Header(rd As cCashRiyosya,
                                                        printWidth As Integer,
                                                        printType As Integer,
                                                        ByRef pdList As List(Of c印刷_Cell),
                                                        ByRef RefTop As Integer,
                                                        年齢基準日 As Date,
                                                        Optional 印刷種別 As Integer = 0,
                                                        Optional l As Integer = 0,
                                                        Optional t As Integer = 0,
                                                        Optional 保険区分 As String = "")


        Dim pd As New c印刷_Cell


        pdList.Add(pd)

        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            ' Both branches print 利用者氏名 for plan and report types; any other printType gets 患者氏名.
            If printType = en訪問看護帳票.報告書_介護 Or printType = en訪問看護帳票.計画書_通常 And 保険区分 = "介護" Then
                .Text1 = "利用者氏名"
            ElseIf printType = en訪問看護帳票.計画書_通常 OrElse printType = en訪問看護帳票.計画書_精神 OrElse
                    printType = en訪問看護帳票.報告書_医療 OrElse printType = en訪問看護帳票.報告書_精神 Then
                .Text1 = "利用者氏名"
            Else
                .Text1 = "患者氏名"
            End If

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .NoFrame = False
            .left = l
            .top = t
            .height = 70
            .width = 200
            .BackColor = Me.w見出し背景色
        End With


        ' pd2 tracks the left cell of the next row, so each row can restart at x l.
        Dim pd2 As c印刷_Cell = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
            .width = 500
            .BackColor = Drawing.Color.Transparent


        End With
        Dim str利用者氏名 As String = m印刷処理.append敬称_様など(m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 利用者_氏名, 0), "様", True)
        Dim pd_氏名見出し As c印刷_Cell = c印刷_Cell.f_create枠内印刷_氏名など_1行優先後2行分割(pdList, pd, str利用者氏名, 10, 7, " ", 4, 0, 0)


        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Text1 = "生年月日"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 200
            .BackColor = Me.w見出し背景色
        End With


        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Text1 = " " & FCLib.fc.d日付関係.和暦YMD(rd.birth, False)

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
            .width = 550
            .BackColor = Drawing.Color.White
        End With

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Text1 = "年齢"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 200
            .BackColor = Me.w見出し背景色
        End With

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Text1 = "  " & CStr(FCLib.fc.d日付関係.年齢(rd.birth, 年齢基準日)) & " 歳"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
            ' The age value starts at l + 200 + 500 + 200 + 550 + 200 = l + 1650 and runs to the
            ' right edge.
            .width = printWidth - .left
            .BackColor = Drawing.Color.White

        End With

        RefTop = pd.top + pd.height
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

        With pd
            .Text1 = "要介護認"
            .Text2 = "定の状況"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            ' Row 2 restarts at l because the copy below the age value sits at the far right.
            .left = l
            .width = 200
            .BackColor = Me.w見出し背景色
        End With


        pd2 = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)

        With pd
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
            .Text1 = "　 自立　　要支援　（１　 　２）　要介護　（１　 　２　 　３　 　４　 　５）"
            .width = printWidth - .left
            .BackColor = Drawing.Color.White

        End With

        ' A same-position copy draws a circle of 20 at a fixed x for the level. Values are 270 for
        ' 自立, 540 and 655 for 要支援1 and 2, and 915 to 1375 in steps of 115 for 要介護1 to 5. These x
        ' values are absolute and do not include l.
        Dim pd_要介護度 As c印刷_Cell = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With pd_要介護度
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .NoFrame = True
            .WithCircle = 20
            Select Case 要介護度
                Case "自立"
                    .left = 270
                Case "要支援１"
                    .left = 540
                Case "要支援２"
                    .left = 655
                Case "要介護１"
                    .left = 915
                Case "要介護２"
                    .left = 1030
                Case "要介護３"
                    .left = 1145
                Case "要介護４"
                    .left = 1260
                Case "要介護５"
                    .left = 1375
                ' Any other 要介護度 value, including empty, draws no circle.
                Case Else
                    .WithCircle = 0
            End Select
            .width = 50
        End With


        RefTop = pd.top + pd.height
        ' Row 3 starts from pd2, the cell under the 要介護 label.
        pd = pd2.CellCopy(pd2, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Text1 = "住　　所"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 200
            .BackColor = Me.w見出し背景色
        End With

        ' The address value cell is transparent and reaches the right edge.
        pd = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右)
        With pd
            .BackColor = Drawing.Color.Transparent
            .width = printWidth - .left

        End With
        Dim 住所 As String = ""
        ' This overlay holds the postal code; the address is then fitted 170 to its right, in its
        ' width reduced by 170.
        Dim pd_住所2 As c印刷_Cell = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)

        With pd_住所2
            .NoFrame = True
            .BackColor = Drawing.Color.Transparent
            .width = printWidth - .left
            .Text1 = "〒" & m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 利用者_郵便番号, 0)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上
        End With


        住所 = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 本人連絡先_都道府県 & 本人連絡先_市区町村 & 利用者_住所1 & 利用者_住所2, 50)


        ' Here the address includes 住所2 and is masked with 50 as the third argument, where the
        ' other header passes 0.
        Dim pd_住所2軌道 As c印刷_Cell = c印刷_Cell.f_create枠内印刷_住所など_1行優先後2行可変(pdList, pd_住所2,
                                                      住所,
                                                  0, pd_住所2.Fontsize - 2, 0, pd_住所2.left + 170, pd_住所2.width - 170)
        ' RefTop ends at the bottom of the address row.
        RefTop = pd.top + pd.height

    End Sub
End Class
