' Builds one user's medical-insurance billing data for a month. InitLoad copies the user's
' identity, the month range and per-day insurance card info from the cache, then, unless the
' option is 0, loadDB reads the plan and actual monthly records from the database. calc請求計算_医療
' then rebuilds the plan and actual schedule lists from those records. The lists it reads are only
' filled after InitLoad has run with a nonzero option. The Is… functions report whether insurance
' cards or public funding cover the month.
Imports FCLib
Imports FCLib.fc

Partial Public Class c医療_請求_利用者情報

    Private w精神基本療養費Ⅱ_日数_公費 As Integer
    Const str起算曜日 As String = "日曜日"
    '---------------------------------------------------------------------
    '請求　利用者情報
    '---------------------------------------------------------------------

    '--------------------------------

    Public 予定_月間スケジュールリスト As List(Of c請求_基本)
    ''' <summary>
    ''' Both schedule lists are replaced with new empty lists at the start of every calc請求計算_医療, so
    ''' entries never carry over between runs.
    ''' </summary>
    Public 実績_月間スケジュールリスト As List(Of c請求_基本)

    '---------------------------------------------------

    '---------------
    '医療用公費
    '---------------------------------------------------
    Public kouhiTyouseigakuCollector As c医療_請求_公費調整額Collector

    '--------------------------------------
    Public Overrides Function ToString() As String
        Return String.Format("{0}:{1} 請求金額:{2} 保険分:{3} 公費分:{4} 利用者負担分:{5}", FK_利用者, 氏名_フリガナ, _合計_請求金額, _合計_保険分, _合計_公費分, _合計_利用者負担分)
    End Function
    ReadOnly Property _aDebug As String
        Get
            Return 氏名
        End Get
    End Property
    ''' <summary>
    ''' Expects a fresh object: the first assertion requires FK_利用者 to still be empty, and the
    ''' second checks that the cache lookup filled it.
    ''' </summary>
    Public Sub InitLoad(ByVal iKey_利用者 As String, ByVal i対象年月日 As Date, ByVal i初期化オプション As fcLib.en.請求_初期DB読込み_オプション, ByVal iKey_プランメイン As String, ByVal iKey_実績メイン As String, _
                        Optional ByVal is保険証なしメッセージ表示 As Boolean = True)

        _Assert(FK_利用者 = "", "医療_請求_初期化処理：データが未初期化")
        Me.set利用者情報_Cash(iKey_利用者:=iKey_利用者, i対象年月日:=i対象年月日, is保険証なしメッセージ表示:=is保険証なしメッセージ表示)
        _Assert(FK_利用者 <> "", "医療_請求_初期化処理：利用者データ読込み不可 - " & iKey_利用者)

        ' Option 0 loads only the user and insurance info and reads no plan or actual records.
        If i初期化オプション = 0 Then Exit Sub
        Me.loadDB(iKey_プランメイン:=iKey_プランメイン, iKey_実績メイン:=iKey_実績メイン)
    End Sub
    Private Sub set利用者情報_Cash(ByVal iKey_利用者 As String, ByVal i対象年月日 As Date, ByVal is保険証なしメッセージ表示 As Boolean)

        Dim o利用者 As cCashRiyosya
        o利用者 = mCashManager.Get利用者情報(iKey_利用者)
        _Assert(o利用者 IsNot Nothing AndAlso o利用者.PK_Key <> "", "医療 請求：利用者情報の取得不可(" & iKey_利用者 & ")")

        ' An empty key leaves every field unset, which the second assertion in InitLoad then
        ' reports.
        If "" = o利用者.PK_Key Then Exit Sub
        Me.FK_利用者 = o利用者.PK_Key
        Me.氏名 = o利用者.simei
        Me.氏名_フリガナ = o利用者.simeiKana
        Me.生年月日 = o利用者.birth
        Me.性別 = o利用者.seibetu

        Me.請求年月_月初 = fc.d日付関係.月初(i対象年月日)
        Me.請求年月_月末 = fc.d日付関係.月末(Me.請求年月_月初)

        Dim i日付 As Integer
        ' Fills one entry per calendar day, indexed by day number; for February 2024 that is days
        ' 1 to 29.
        For i日付 = 1 To fc.d日付関係.日付D_Int(fc.d日付関係.月末(i対象年月日))
            Me.保険証情報(i日付) = o利用者.GetHokensyoInf_Iryo(fc.d日付関係.西暦YMD_Date日指定(i対象年月日, i日付), True, "")
        Next
    End Sub
    ''' <summary>
    ''' Plan rows are matched on the exact main key, while actual rows are matched on the key
    ''' without its last two characters.
    ''' </summary>
    Private Sub loadDB(ByVal iKey_プランメイン As String, ByVal iKey_実績メイン As String)
        Dim Ado As cAdo = fc.AdoObj_Seq
        If "" <> iKey_プランメイン Then
            ' Single quotes are doubled so the key stays inside the SQL string literal.
            Dim StrWhere As String = String.Format("[FK_メイン] = '{0}'", iKey_プランメイン.Replace("'", "''"))
            For Each cAd In New SelectAll(c医療_請求_月単位情報._TBL名(FCLib.en.プランまたは実績.予定), StrWhere, "", Ado)
                Me.DB月単位情報_予定.LoadData_Ado(cAd)
                ' Only the first matching monthly-info row is loaded.
                Exit For
            Next

            For Each cAd In New SelectAll(c医療_週間DB_データ._TBL名, StrWhere, "", Ado)
                Dim o週間DB As New c医療_週間DB_データ
                o週間DB.LoadData_Ado(cAd)
                Me.DB週間予定_リスト.Add(o週間DB)

            Next

            For Each cAd In New SelectAll(c医療_月間DB_データ._TBL名(FCLib.en.プランまたは実績.予定), StrWhere, "", Ado)
                Dim o月間DB As New c医療_月間DB_データ
                o月間DB.LoadData_Ado(cAd)

                '-------------------------------------
                Dim str単位名 As String = "", str種別名 As String = "", str当月最終_延長区分名 As String = ""
                ' Only plan rows get their service code recomputed here; actual rows keep the code
                ' stored in the database.
                Ver4対応_サービスコード.Get_03_ServiceCode_医療(
                       o月間DB.サービス開始日時, o月間DB.療養費区分, o月間DB.資格者区分,
                       Ver4対応_サービスコード.en訪問先区_医療.居宅,
                       o月間DB.訪問看護情報提供療養費_区分, o月間DB.ターミナルケア療養費_区分,
                       str種別名, str単位名, str当月最終_延長区分名,
                       o月間DB._Minute提供時間, o月間DB._訪問看護管理療養費_回数, o月間DB._機能強化型_区分)

                o月間DB.対象_サービスコード = str単位名
                '-------------------------------------

                DB月間予定_リスト.Add(o月間DB)

            Next
            '旧バージョン対応
            m_Set退院時共同指導加算_旧バージョン対応(o医療スケジュール_リスト:=Me.DB月間予定_リスト)

        End If
        If "" <> iKey_実績メイン Then
            ' Outside the billing tab, actual records are looked up with the plan key instead.
            If Run.MajorNo <> en.タブボタン_番号.請求 AndAlso "" <> iKey_プランメイン Then iKey_実績メイン = iKey_プランメイン
            ' For a key "ABC0101" the core is "ABC01", so every row whose FK_メイン starts with it
            ' and is two characters longer matches. A key shorter than two characters throws here.
            Dim strKeyCore$ = iKey_実績メイン.Substring(0, iKey_実績メイン.Length - 2)
            Dim StrWhere As String = String.Format(" SUBSTRING([FK_メイン],1,LEN([FK_メイン]) -2) = '{0}'", strKeyCore.Replace("'", "''"))
            For Each cAd In New SelectAll(c医療_請求_月単位情報._TBL名(FCLib.en.プランまたは実績.実績), StrWhere, "", Ado)
                Me.DB月単位情報_実績.LoadData_Ado(cAd)
                Exit For
            Next

            For Each cAd In New SelectAll(c医療_月間DB_データ._TBL名(FCLib.en.プランまたは実績.実績), StrWhere, "", Ado)
                Dim o月間DB As New c医療_月間DB_データ
                o月間DB.LoadData_Ado(cAd)

                DB月間実績_リスト.Add(o月間DB)

            Next
            '旧バージョン対応
            m_Set退院時共同指導加算_旧バージョン対応(o医療スケジュール_リスト:=Me.DB月間実績_リスト)

        End If

    End Sub

    ''' <summary>
    ''' Returns True only if every day of the month has a card number or at least one public-funding
    ''' entry.
    ''' </summary>
    Public Function Is医療保険証が存在_一ヶ月間() As Boolean
        Dim i日付 As Integer
        For i日付 = 1 To fc.d日付関係.日付D_Int(Me.請求年月_月末)
            If 保険証情報(i日付) Is Nothing OrElse "" = 保険証情報(i日付).記号_番号 Then
                Dim i対象ymd As Date = fc.d日付関係.西暦YMD_Date日指定(Me.請求年月_月末, i日付)
                Dim o公費情報 As List(Of cデータ_利用者_医療保険_公費) = mCashManager.Get利用者情報(Me.FK_利用者).Get医療公費_n件分リスト(i対象ymd, i対象ymd)
                If 0 = o公費情報.Count Then Return False
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Returns True at the first day that has a card number, and False if no day has one.
    ''' </summary>
    Public Function Is医療保険証が存在_一日以上() As Boolean

        Dim i日付 As Integer
        For i日付 = 1 To fc.d日付関係.日付D_Int(Me.請求年月_月末)
            If 保険証情報(i日付) Is Nothing OrElse "" = 保険証情報(i日付).記号_番号 Then Continue For
            Return True
        Next
        Return False
    End Function
    Public Shared Function Is対象月に医療保険証Or医療公費が一ヶ月存在(ByVal cr As cCashRiyosya, ByVal i対象年月YYYYMM_Int As Integer) As Boolean
        Dim w対象年月月末 As Date = fc.d日付関係.西暦YM_Int2Date月末(i対象年月YYYYMM_Int)
        Dim i日付 As Integer
        For i日付 = 1 To fc.d日付関係.日付D_Int(w対象年月月末)
            Dim 対象年月日 As Date = fc.d日付関係.西暦YMD_Date日指定(w対象年月月末, i日付)
            ' And, not AndAlso, so the funding lookup runs even when a card number exists. A day
            ' fails only when both are missing.
            If "" = cr.GetHokensyoInf_Iryo(対象年月日, True, "").記号_番号 _
            And cr.Get医療公費_n件分リスト(対象年月日, 対象年月日).Count = 0 Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Converts the legacy flag "1" into a count stored on one record. Every "1" is cleared, and
    ''' then the first flagged record gets "2" for one flag or "3" for two. With three or more
    ''' flags, all of them are cleared and none is set.
    ''' </summary>
    Public Sub m_Set退院時共同指導加算_旧バージョン対応(ByRef o医療スケジュール_リスト As List(Of c医療_月間DB_データ))
        If o医療スケジュール_リスト Is Nothing Then Exit Sub

        Dim oBase退院時共同指導加算 As c医療_月間DB_データ = Nothing
        Dim i退院時共同指導加算_件数 As Integer = 0
        For Each scd In o医療スケジュール_リスト
            If "1" <> scd.退院時共同指導加算 Then Continue For
            If oBase退院時共同指導加算 Is Nothing Then oBase退院時共同指導加算 = scd
            i退院時共同指導加算_件数 += 1
            scd.退院時共同指導加算 = ""
        Next
        If 0 < i退院時共同指導加算_件数 Then
            For Each scd In o医療スケジュール_リスト
                ' Matches by update key, so any record sharing the first flagged record's key
                ' receives the same value.
                If scd.更新キー <> oBase退院時共同指導加算.更新キー Then Continue For

                Select Case i退院時共同指導加算_件数
                    Case 1
                        scd.退院時共同指導加算 = "2"
                    Case 2
                        scd.退院時共同指導加算 = "3"
                End Select
            Next
        End If

    End Sub

    Public Sub m_Set乳幼児_幼児_自動算定(ByRef o医療スケジュール_リスト As List(Of c医療_月間DB_データ))
        If o医療スケジュール_リスト Is Nothing Then Exit Sub
        Dim w生年月日 As Date = Nothing

        For Each scd In o医療スケジュール_リスト
            ' The birth date is read once, from the first record's user, and then reused for all
            ' records.
            If Date.MinValue = w生年月日 Then
                w生年月日 = mCashManager.Get利用者情報(scd.FK_利用者).birth
            End If
            If scd._療養費区分 = c医療_月間DB_データ.en療養費区分.療養費Ⅰ OrElse scd._療養費区分 = c医療_月間DB_データ.en療養費区分.療養費Ⅱ Then

                Select Case scd.資格者区分
                    Case "正", "理", "准"
                    ' Records with other qualifications are skipped, so their existing flag stays
                    ' as it was.
                    Case Else
                        Continue For

                End Select

                Dim i年齢 As Integer = fc.d日付関係.年齢(w生年月日, scd.サービス開始日時)
                ' A patient aged 5 on the service date gets True; a patient aged 6 gets False.
                If i年齢 < 6 Then
                    scd.乳幼児加算 = True
                Else
                    scd.乳幼児加算 = False
                End If

            Else
                scd.乳幼児加算 = False
            End If
        Next

    End Sub

    ''' <summary>
    ''' Plan data is processed before actual data. For each, the monthly info is reset and the
    ''' infant flag is set before the schedule entries are built from the records.
    ''' </summary>
    Public Sub calc請求計算_医療()
        Clearスケジュール情報()

        '予定
        DB月単位情報_予定.Set月単位情報_再設定(DB月間予定_リスト, FCLib.en.プランまたは実績.予定, Nothing, Nothing, Nothing)
        m_Set乳幼児_幼児_自動算定(DB月間予定_リスト)
        医療_月間スケジュール_月情報等設定(DB月間予定_リスト, DB月単位情報_予定, FCLib.en.プランまたは実績.予定)
        For Each o月間DB As c医療_月間DB_データ In DB月間予定_リスト
            Make訪問看護医療スケジュール_リスト追加(DB月単位情報_予定, o月間DB, FCLib.en.プランまたは実績.予定)
        Next

        '実績
        DB月単位情報_実績.Set月単位情報_再設定(DB月間実績_リスト, FCLib.en.プランまたは実績.実績, Nothing, Nothing, Nothing)
        m_Set乳幼児_幼児_自動算定(DB月間実績_リスト)
        医療_月間スケジュール_月情報等設定(DB月間実績_リスト, DB月単位情報_実績, FCLib.en.プランまたは実績.実績)
        For Each o月間DB As c医療_月間DB_データ In DB月間実績_リスト
            Make訪問看護医療スケジュール_リスト追加(DB月単位情報_実績, o月間DB, FCLib.en.プランまたは実績.実績)
        Next
    End Sub

    Public Sub Clearスケジュール情報()
        予定_月間スケジュールリスト = New List(Of c請求_基本)
        実績_月間スケジュールリスト = New List(Of c請求_基本)
    End Sub
End Class
