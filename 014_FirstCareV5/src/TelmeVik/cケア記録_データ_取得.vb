' Gathers care records of many kinds for one search, reading every condition from the screen-side
' search object, and returns them as a single list of Iデータ_ケア記録. Each Load… method builds a WHERE
' fragment in which the table is written as the TABLE_NAME placeholder, swaps in the real table
' name, and runs the query through execSQLmakeDataList or a type-specific query. Each loader then
' appends its rows to the list it is given. Load検索条件 must run first, because it fills the date
' range, the user filter and the progress-record category and place fields that later loaders
' read. CreateListImpケア記録 calls the loaders in a fixed order and then sorts the combined list by
' kana name and record time.
Option Strict Off
Option Explicit On

Imports FirstCareV5
Imports FcLicense
Imports FcMireTra
Imports FCLib
Imports FCLib.DateJp
Imports System.Text
Imports TelmeVik
Imports FcMcsProvider

Public Class cケア記録_データ_取得

    ''' <summary>
    ''' Every fragment writes the table as "[TABLE_NAME]" so one fragment can serve any table.
    ''' Callers must run String.Replace after the last fragment is appended; otherwise the
    ''' placeholder reaches the database unchanged.
    ''' </summary>
    Private Const REPLACE_KEY_TABLE_NAME As String = "TABLE_NAME"

    ''' <summary>
    ''' Besides naming the progress category, this value acts as a sentinel. When it is the chosen
    ''' category (element 0 of a category array), every non-progress loader returns at once, and
    ''' Load経過記録 drops its single-category filter.
    ''' </summary>
    Private Const 分類_経過記録_名称 As String = "経過記録のみ"
    Private Const 分類_バイタル_名称 As String = "バイタル記録"
    Private Const 分類_入浴記録_名称 As String = "入浴記録"
    Private Const 分類_排泄記録_名称 As String = "排泄記録"
    Private Const 分類_食事水分_名称 As String = "食事/水分摂取記録"
    Private Const 分類_お便りノート_名称 As String = "お便りノート"
    Private Const 分類_サービス開始終了時刻_名称 As String = "出欠席"
    Private Const 分類_機能訓練記録_名称 As String = "機能訓練記録"
    Private Const 分類_課金記録_名称 As String = "居住・有料サービス"
    Private Const 分類_服薬記録_名称 As String = "服薬記録"

    ''' <summary>
    ''' The next five names are passed only when K_管理情報Provider.IsアサインProベータ is true. The first four
    ''' all query the one check-in/check-out table through LoadアサインPro記録.
    ''' </summary>
    Private Const 分類_チェックインチェックアウト As String = "ﾁｪｯｸｲﾝ・ﾁｪｯｸｱｳﾄ"
    Private Const 分類_オーダー記録 As String = "オーダー記録"
    Private Const 分類_利用者署名 As String = "利用者署名"
    Private Const 分類_訪問申し送り As String = "訪問申し送り"
    Private Const 分類_責任者指示 As String = "責任者指示"

    ''' <summary>
    ''' Loaders call get検索条件セット on this object each time they run, so they see the conditions as
    ''' they stand at call time.
    ''' </summary>
    Private _kensaku_subform As cケア記録_画面制御_検索条件

    ''' <summary>
    ''' Decides whether the user filter is a single selected key or an IN list over every cached
    ''' user; see Load検索条件 and Load連携記録.
    ''' </summary>
    Private _taishoRiyosha As TaishoRiyoshaKbn

    ''' <summary>
    ''' Set by Load検索条件 and read by Load経過記録. When the list is Nothing, Load経過記録 falls back to the
    ''' single category string.
    ''' </summary>
    Private 経過記録分類リスト() As cケア記録_データ_検索条件.経過記録条件
    Private 経過記録場所リスト() As cケア記録_データ_検索条件.経過記録条件

    ''' <summary>
    ''' Load連携記録 replaces this on every call, either with the screen's list or with rows rebuilt
    ''' from M_連携.
    ''' </summary>
    Private mLst連携システム() As cケア記録_データ_検索条件.連携記録条件

    ''' <summary>
    ''' Defaults to the currently selected user only.
    ''' </summary>
    Public Sub New(pKensaku_subform As cケア記録_画面制御_検索条件)
        _kensaku_subform = pKensaku_subform
        _taishoRiyosha = TaishoRiyoshaKbn.Selected
    End Sub
    ''' <summary>
    ''' Lets the caller choose All, which makes the user filter cover every user in
    ''' mCashManager.mRiyosya.
    ''' </summary>
    Public Sub New(pKensaku_subform As cケア記録_画面制御_検索条件, pTaishoRiyosha As TaishoRiyoshaKbn)
        _kensaku_subform = pKensaku_subform
        _taishoRiyosha = pTaishoRiyosha
    End Sub
    ''' <summary>
    ''' Builds the full result for one search. p検索_キーワードリスト is overwritten with the space-split
    ''' keywords so the caller can reuse them. list職種 is created empty here and never filled, so
    ''' Set報告者検索SQL only filters when a reporter number is set.
    ''' </summary>
    Public Function CreateListImpケア記録(is降順 As Boolean, ByRef p検索_キーワードリスト As List(Of String)) As List(Of Iデータ_ケア記録)


        ' Element 0 holds the range start and element 1 the range end; Load検索条件 fills both before
        ' any query is built.
        Dim startEndDate(1) As DateTime
        Dim FK_利用者 As String = String.Empty
        Dim 経過記録分類 As String = String.Empty
        Dim 報告者番号 As String = String.Empty
        Dim 検索キーワード As String = String.Empty
        Dim 経過記録表示有無 As Boolean

        ' Must come before every loader, because it fills FK_利用者, the reporter number and the
        ' progress category and place lists that the loaders depend on.
        p検索_キーワードリスト = Me.Load検索条件(startEndDate, FK_利用者, 経過記録分類, 報告者番号, 経過記録表示有無, 検索キーワード)

        Dim listImp As New List(Of Iデータ_ケア記録)

        Dim list職種 As New List(Of String)

        ' Progress records load only when a selected user key is present, even in All mode, where
        ' FK_利用者 is an IN list over every user.
        If Not "" = mFirstCare_共通情報.Selected利用者Key Then
            Me.Load経過記録(Of cデータ_ケア記録用_経過記録)(listImp, 分類_経過記録_名称, "支援経過内容", "報告者", "年月日", FCLib.mAdo.TBL_KAIGOSHIENKEIKA,
                                          startEndDate, FK_利用者, 経過記録分類, 報告者番号, list職種, 経過記録表示有無, 検索キーワード, p検索_キーワードリスト, 経過記録分類リスト, 経過記録場所リスト)
        End If


        '居宅支援は判断はここで終わる。
        If Not FCLib.fc.Is居宅支援モード Then

            ' Everything up to the linked records runs only outside 居宅支援 mode. Each call passes
            ' the per-category array from get個別分類, where element 0 is a category name and element
            ' 1 is the flag ("1" requires content, "2" excludes the category).
            If Not "" = mFirstCare_共通情報.Selected利用者Key Then
                Me.Loadケア記録(Of cデータ_ケア記録用_食事摂取記録)(listImp, 分類_食事水分_名称, "メモ", "職員コード", "対象年月日", "T_日常業務_食事摂取記録",
                                            startEndDate, FK_利用者, _kensaku_subform.get検索条件セット.get個別分類(分類_食事水分_名称), 報告者番号, list職種, 検索キーワード, p検索_キーワードリスト)
                Me.Loadケア記録(Of cデータ_ケア記録用_バイタル記録)(listImp, 分類_バイタル_名称, "コメント", "職員コード", "記録日時", "T_日常業務_バイタル",
                                            startEndDate, FK_利用者, _kensaku_subform.get検索条件セット.get個別分類(分類_バイタル_名称), 報告者番号, list職種, 検索キーワード, p検索_キーワードリスト)
                Me.Loadケア記録(Of cデータ_ケア記録用_排泄記録)(listImp, 分類_排泄記録_名称, "コメント", "記録者", "記録日時", "T_日常業務_排泄記録",
                                            startEndDate, FK_利用者, _kensaku_subform.get検索条件セット.get個別分類(分類_排泄記録_名称), 報告者番号, list職種, 検索キーワード, p検索_キーワードリスト)
                Me.Loadケア記録(Of cデータ_ケア記録用_入浴記録)(listImp, 分類_入浴記録_名称, "メモ", "職員コード", "対象年月日", "T_日常業務_入浴記録",
                                            startEndDate, FK_利用者, _kensaku_subform.get検索条件セット.get個別分類(分類_入浴記録_名称), 報告者番号, list職種, 検索キーワード, p検索_キーワードリスト)
                Me.Loadケア記録(Of cデータ_おたより帳)(listImp, 分類_お便りノート_名称, "内容", "職員コード", "対象年月日", "T_日常業務_おたより帳",
                                            startEndDate, FK_利用者, _kensaku_subform.get検索条件セット.get個別分類(分類_お便りノート_名称), 報告者番号, list職種, 検索キーワード, p検索_キーワードリスト)
                Me.Loadケア記録(Of cデータ_サービス開始終了記録)(listImp, 分類_サービス開始終了時刻_名称, "メモ", "職員コード", "対象年月日", "T_日常業務_サービス開始終了記録",
                                            startEndDate, FK_利用者, _kensaku_subform.get検索条件セット.get個別分類(分類_サービス開始終了時刻_名称), 報告者番号, list職種, 検索キーワード, p検索_キーワードリスト)

                ' Takes two tables: the keyword is searched in the detail table, while dates,
                ' reporter and user are taken from the base table.
                Me.Load機能訓練記録(Of cデータ_機能訓練記録01_基本)(listImp, 分類_機能訓練記録_名称, "特記事項", "報告者",
                                            "対象年月日", "T_日常業務_機能訓練記録01_基本", "T_日常業務_機能訓練記録02_詳細",
                                            startEndDate, FK_利用者,
                                            _kensaku_subform.get検索条件セット.get個別分類(分類_機能訓練記録_名称), 報告者番号, list職種, 検索キーワード, p検索_キーワードリスト)

                ' Service-type filtering for this category happens in memory after loading, not in
                ' SQL.
                Me.Load課金記録(Of cデータ_ケア記録用_課金記録)(listImp, 分類_課金記録_名称, "コメント", "職員コード", "記録日時", "T_実績管理_居住サービス割当",
                                            startEndDate, FK_利用者, _kensaku_subform.get検索条件セット.get個別分類(分類_課金記録_名称), 報告者番号, list職種, 検索キーワード, p検索_キーワードリスト)

                ' Medication records load only when the screen reports the feature as enabled.
                If _kensaku_subform.Is服薬記録有効 Then
                    '2020/09/08 服薬記録を追加
                    Me.Load服薬記録(Of cデータ_服やっくん服薬情報)(listImp, 分類_服薬記録_名称, "投薬メモ", "職員コード", "投薬日時", cデータ_服やっくん服薬情報._TBL名,
                                            startEndDate, FK_利用者, _kensaku_subform.get検索条件セット.get個別分類(分類_服薬記録_名称), 報告者番号, list職種, 検索キーワード, p検索_キーワードリスト)
                End If


                '2020/02/06     買取仕切のチェックインチェックアウト
                If K_管理情報Provider.IsアサインProベータ Then
                    ' One query on the check-in/check-out table covers four categories, which are
                    ' told apart by check-type codes built inside the method.
                    Me.LoadアサインPro記録(Of cデータ_チェックインチェックアウト記録)(listImp, 分類_チェックインチェックアウト, 分類_オーダー記録, 分類_利用者署名, 分類_訪問申し送り, "", "職員コード", "記録日時", cデータ_チェックインチェックアウト記録._TBL名,
                                            startEndDate, FK_利用者, _kensaku_subform.get検索条件セット.get個別分類(分類_チェックインチェックアウト),
                                           _kensaku_subform.get検索条件セット.get個別分類(分類_オーダー記録), _kensaku_subform.get検索条件セット.get個別分類(分類_利用者署名),
                                           _kensaku_subform.get検索条件セット.get個別分類(分類_訪問申し送り), 報告者番号, list職種, 検索キーワード, p検索_キーワードリスト)

                    ' The reporter is passed as the staff member's name from mCashManager.Get職員情報,
                    ' not as the number the other loaders use.
                    Me.Load責任者指示(Of cデータ_責任者指示)(listImp, 分類_責任者指示, "指示内容", "指示ユーザー", "指示日時", cデータ_責任者指示._TBL名,
                                            startEndDate, FK_利用者, _kensaku_subform.get検索条件セット.get個別分類(分類_責任者指示),
                                            mCashManager.Get職員情報(報告者番号).氏名, list職種, 検索キーワード, p検索_キーワードリスト)

                End If
            End If

            ' Linked records are loaded outside the selected-user check, so they are read in every
            ' non-居宅支援 search.
            Dim 検索条件 = _kensaku_subform.get検索条件セット
            Me.Load連携記録(Of cデータ_連携情報)(listImp, startEndDate, 報告者番号, p検索_キーワードリスト, 検索条件)

        End If


        ' LINQ OrderBy is stable. Records are grouped by the sort kana name, and within one name
        ' compareケア記録by記録日時 orders them by record time, descending when is降順 is true.
        listImp = listImp.OrderBy(Function(dat) dat.GetStringソート用利用者氏名カナ).ThenBy(Function(dat As Iデータ_ケア記録) dat, New cケア記録.compareケア記録by記録日時(is降順)).ToList()

        Return listImp


    End Function

    ''' <summary>
    ''' Turns one keyword into a SQL Server LIKE pattern wrapped in % on both sides. Each character
    ''' found in the special-character set is wrapped in brackets so LIKE reads it literally; a
    ''' comma becomes "&amp;C_" and a single quote becomes "&amp;Q_". For example, "a_b" gives
    ''' "%a[_]b%", "1,2" gives "%1&amp;C_2%", and "" gives "%%".
    ''' </summary>
    Public Shared Function Make正規表現_SQLServer_Like句_検索文字列(ByVal mojiStr As String) As String

        Dim kakikae_str As String = ""
        ' Mid is 1-based, so the loop runs from 1 to Len; an empty or Nothing string skips the
        ' loop.
        For i As Integer = 1 To Len(mojiStr)
            Dim s As String
            s = Mid(mojiStr, i, 1)
            'ワイルドカードを含む検索は行わない
            '●Accessでは「%」と「?」と「_」「_[]_」とか「_-_」「_!_」も可能。
            '●SQLServerでは「%[]-_^」    
            '※「[]」は「[[]」「[]]」の単体は表現できる。「[][]」の連続は表現できない。
            '  「-」はとりあえず無視で。
            '  この件と関係なく、「'」を入力すると「''」として検索をかけること。
            If 0 < InStr("%[<>()\?!*+-=/#^$,|:.'_", s) Then
                If "," = s Then
                    kakikae_str = kakikae_str & "&C_"
                ElseIf "'" = s Then
                    kakikae_str = kakikae_str & "&Q_"
                Else
                    kakikae_str = kakikae_str & "[" & CStr(IIf("'" = s, "''", s)) & "]"   'SQLServer 用で 「'」２つで１つの「'」になる
                End If
            Else
                kakikae_str = kakikae_str & s
            End If
        Next

        Return "%" & kakikae_str & "%"

    End Function

    '---------------------------------------------------------------------------------------------------------------------
    Private Function Load検索条件(ByRef startEndDate() As DateTime,
                                  ByRef FK_利用者 As String, ByRef 経過記録分類 As String, ByRef 報告者番号 As String, ByRef 経過記録表示有無 As Boolean, ByRef 検索キーワード As String) As List(Of String)

        ' Reads the screen conditions into the ByRef outputs and the two progress-list fields, and
        ' returns the keyword list. With no period, the range is 50 years either side of today.
        ' With a period, the end becomes 23:59 of the end date; a null start becomes 2000/1/1, and
        ' a null end becomes 23:59 of the start date.
        Dim listキーワード = New List(Of String)
        Dim 検索条件 = _kensaku_subform.get検索条件セット
        If 検索条件.期間指定有 Then
            startEndDate(0) = 検索条件.開始日
            startEndDate(1) = FCLib.DateJp.CDate(fc.d日付関係.西暦YMD(検索条件.終了日) & " 23:59")

            If mAdo.isNullDate(検索条件.開始日) Then startEndDate(0) = FCLib.DateJp.CDate("2000/1/1")
            ' Overrides the end computed two steps earlier; that earlier value is built from the
            ' null end date and is discarded in this case.
            If mAdo.isNullDate(検索条件.終了日) Then startEndDate(1) = FCLib.DateJp.CDate(fc.d日付関係.西暦YMD(検索条件.開始日) & " 23:59")

        Else
            startEndDate(0) = fc.d日付関係.翌年または前年(fc.d日付関係.当日(), -50)
            startEndDate(1) = fc.d日付関係.翌年または前年(fc.d日付関係.当日(), +50)
        End If

        ' The reporter number stays empty unless a reporter object is set, and an empty number
        ' adds no reporter filter downstream.
        If Not 検索条件.Get報告者() Is Nothing Then
            報告者番号 = 検索条件.報告者番号
        End If


        検索キーワード = 検索条件.キーワード
        Dim ringList1 As New List(Of String)(Split(Replace(検索条件.キーワード, ChrW(&H3000), " "), " "))

        listキーワード = New List(Of String)
        For Each 語句 In ringList1
            If Not "" = 語句 Then
                listキーワード.Add(語句)
            End If
        Next

        ' Each fragment ends with "And" because execSQLmakeDataList puts it directly before the
        ' date condition. Selected with key K gives "[FK_利用者] = 'K' And"; All gives "[FK_利用者] IN
        ' ('K1','K2') And" over every cached user that is not Nothing.
        Select Case Me._taishoRiyosha

            Case TaishoRiyoshaKbn.All
                Dim lstRiyousya = (From dat In mCashManager.mRiyosya
                                   Where Not dat Is Nothing
                                   Select String.Format("'{0}'", EscapeQuote(dat.PK_Key))).ToList()
                FK_利用者 = String.Format("[FK_利用者] IN ({0}) And", String.Join(",", lstRiyousya.ToArray))
            Case TaishoRiyoshaKbn.Selected
                FK_利用者 = String.Format("[FK_利用者] = '{0}' And", EscapeQuote(mFirstCare_共通情報.Selected利用者Key))

        End Select


        経過記録分類 = 検索条件.経過記録分類
        経過記録表示有無 = 検索条件.経過記録表示

        経過記録分類リスト = 検索条件.経過記録分類リスト
        経過記録場所リスト = 検索条件.経過記録場所リスト

        検索条件 = Nothing

        Return listキーワード

    End Function
    ''' <summary>
    ''' Selected filters on mFirstCare_共通情報.Selected利用者Key; All filters on every user in
    ''' mCashManager.mRiyosya.
    ''' </summary>
    Public Enum TaishoRiyoshaKbn
        Selected '選択された利用者のみ
        All     'すべての利用者
    End Enum


    ''' <summary>
    ''' Loads progress records when the display flag is on. Category and place names become separate
    ''' OR groups, and the two groups are ANDed, so a record must match one category and one place.
    ''' </summary>
    Private Sub Load経過記録(Of T As New)(argListImp As List(Of Iデータ_ケア記録), bunruiString As String,
                                         fieldName内容 As String, fieldName報告者 As String, fieldName記録日時 As String, tableName As String,
                                         startEndDate() As DateTime, FK_利用者 As String, 経過記録分類 As String, 報告者 As String, list職種 As List(Of String), 表示有無 As Boolean,
                                         検索キーワード As String, 検索_キーワードリスト As List(Of String),
                                         経過記録分類リスト() As cケア記録_データ_検索条件.経過記録条件,
                                         経過記録場所リスト() As cケア記録_データ_検索条件.経過記録条件)

        If 表示有無 = False Then
            Return
        End If

        Dim sqlString As String = ""
        Dim sql分類 As String = ""
        Dim sql場所 As String = ""



        ' With names A and B the fragment is "And ( [分類] = 'A' Or [分類] = 'B')". Entries with an
        ' empty name are skipped; if every entry is empty, no category filter is added.
        If Not 経過記録分類リスト Is Nothing Then
            For Each 分類条件 In 経過記録分類リスト
                If Not "" = 分類条件.名称 Then
                    If "" = sql分類 Then
                        sql分類 = String.Format(" [分類] = '{0}'", EscapeQuote(分類条件.名称))
                    Else
                        sql分類 = sql分類 & String.Format(" Or [分類] = '{0}'", EscapeQuote(分類条件.名称))
                    End If
                End If
            Next
            If Not "" = sql分類 Then
                sqlString = sqlString & String.Format("And ({0})", sql分類)
            End If
        Else
            ' Fallback for when there is no list: a single category filters by equality, except
            ' the progress-only sentinel, which means no category filter at all.
            If Not "" = 経過記録分類 Then
                If Not 分類_経過記録_名称 = 経過記録分類 Then
                    sqlString = String.Format("And [分類] = '{0}'", EscapeQuote(経過記録分類))
                End If
            End If
        End If


        If Not 経過記録場所リスト Is Nothing Then

            For Each 場所条件 In 経過記録場所リスト


                If Not "" = 場所条件.名称 Then
                    If "" = sql場所 Then
                        sql場所 = String.Format(" [場所] = '{0}'", EscapeQuote(場所条件.名称))
                    Else
                        sql場所 = sql場所 & String.Format(" Or [場所] = '{0}'", EscapeQuote(場所条件.名称))
                    End If
                End If
            Next
            If Not "" = sql場所 Then
                sqlString = sqlString & String.Format("And ({0})", sql場所)
            End If


        End If

        ' Keyword, reporter and service fragments are appended first. The placeholder replacement
        ' must come last, because each of those fragments writes [TABLE_NAME].
        makeSQL検索キーワード(fieldName内容, sqlString, True, 検索キーワード, 検索_キーワードリスト)
        makeSQL検索報告者(fieldName報告者, 報告者, list職種, sqlString)
        makeSQL検索サービス(sqlString)
        sqlString = sqlString.Replace(REPLACE_KEY_TABLE_NAME, tableName)

        For Each dat As Iデータ_ケア記録 In Me.execSQLmakeDataList(Of T)(fieldName記録日時, tableName, startEndDate, FK_利用者, sqlString)
            argListImp.Add(dat)
        Next

    End Sub

    ''' <summary>
    ''' Loads a simple record category. The sentinel category returns at once; flag "1" also
    ''' requires non-empty content. The query runs only when the category name is empty or equals
    ''' bunruiString and the flag is not "2". For example, {"", "1"} loads only records with
    ''' content, and {name, "2"} loads nothing.
    ''' </summary>
    Private Sub Loadケア記録(Of T As New)(argListImp As List(Of Iデータ_ケア記録), bunruiString As String, fieldName内容 As String, fieldName報告者 As String, fieldName記録日時 As String, tableName As String,
                                         startEndDate() As DateTime, FK_利用者 As String,
                                         分類() As String, 報告者 As String, list職種 As List(Of String),
                                         検索キーワード As String, 検索_キーワードリスト As List(Of String))

        If (分類_経過記録_名称 = 分類(0)) Then
            Return
        End If

        Dim sqlString As String = ""

        makeSQL検索キーワード(fieldName内容, sqlString, True, 検索キーワード, 検索_キーワードリスト)

        ' Appended after the keyword OR group, so both conditions must hold.
        If 分類(1) = "1" Then
            Me.make検索キーワードSQL_必須(fieldName内容, sqlString, True)
        End If
        makeSQL検索報告者(fieldName報告者, 報告者, list職種, sqlString)
        makeSQL検索サービス(sqlString)
        sqlString = sqlString.Replace(REPLACE_KEY_TABLE_NAME, tableName)

        If (分類(0) = "") Or (分類(0) = bunruiString) Then
            If Not 分類(1) = "2" Then
                For Each dat As Iデータ_ケア記録 In Me.execSQLmakeDataList(Of T)(fieldName記録日時, tableName, startEndDate, FK_利用者, sqlString)

                    argListImp.Add(dat)

                Next

            End If
        End If


    End Sub


    ''' <summary>
    ''' The keyword fragment is an EXISTS subquery on the detail table, and its placeholder is
    ''' replaced with the detail table before the reporter fragment is appended. The reporter
    ''' fragment's placeholder is then replaced with the base table. The subquery is added even with
    ''' no keyword, so base records without any detail row never load.
    ''' </summary>
    Private Sub Load機能訓練記録(Of T As New)(argListImp As List(Of Iデータ_ケア記録), bunruiString As String, fieldName内容 As String, fieldName報告者 As String, fieldName記録日時 As String, tableNameMain As String, tableNameSub As String,
                                         startEndDate() As DateTime, FK_利用者 As String,
                                         分類() As String, 報告者 As String, list職種 As List(Of String),
                                         検索キーワード As String, 検索_キーワードリスト As List(Of String))

        If (分類_経過記録_名称 = 分類(0)) Then
            Return
        End If

        Dim sqlString As String = ""

        '2020/04/19 追加条件を先にのせる
        makeSQL検索キーワード_機能訓練(fieldName内容, tableNameSub, sqlString, 検索キーワード, 検索_キーワードリスト)
        sqlString = sqlString.Replace(REPLACE_KEY_TABLE_NAME, tableNameSub)

        '報告者検索と検索キーワードが同時検索指定のときのSQLの形が異なり、1行目の「テーブル名.」はつく。
        makeSQL検索報告者(fieldName報告者, 報告者, list職種, sqlString)

        sqlString = sqlString.Replace(REPLACE_KEY_TABLE_NAME, tableNameMain)
        ' The fragment from this call uses a bare [サービス種類] column with no placeholder.
        makeSQL検索サービス_機能訓練(sqlString)
        sqlString = sqlString.Replace(REPLACE_KEY_TABLE_NAME, tableNameSub)

        If (分類(0) = "") Or (分類(0) = bunruiString) Then
            If Not 分類(1) = "2" Then
                ' Each result must be a cデータ_機能訓練記録01_基本 for DirectCast to succeed. Its detail
                ' list is built from the record's user key and primary key and attached before the
                ' record is added.
                For Each dat As Iデータ_ケア記録 In Me.execSQLmakeDataList(Of T)(fieldName記録日時, tableNameMain, startEndDate, FK_利用者, sqlString)
                    Dim data As cデータ_機能訓練記録01_基本
                    Dim datadetail As Listデータ_機能訓練記録02_詳細
                    data = DirectCast(dat, cデータ_機能訓練記録01_基本)
                    datadetail = New Listデータ_機能訓練記録02_詳細(data.FK_利用者, data.PK_機能訓練記録_基本, Nothing)
                    data._p詳細02データ_リスト = datadetail

                    argListImp.Add(dat)
                Next
            End If
        End If


    End Sub

    ''' <summary>
    ''' Loads charge records. No SQL service filter is applied; rows lacking ケア記録分類 are excluded.
    ''' After load有料サービス情報Atケア記録, each record's _サービス種類 is compared with the screen's service
    ''' conditions in memory.
    ''' </summary>
    Private Sub Load課金記録(Of T As New)(argListImp As List(Of Iデータ_ケア記録), bunruiString As String,
                                        fieldName内容 As String, fieldName報告者 As String, fieldName記録日時 As String, tableName As String,
                                        startEndDate() As DateTime, FK_利用者 As String,
                                        分類() As String, 報告者 As String, list職種 As List(Of String),
                                        検索キーワード As String, 検索_キーワードリスト As List(Of String))

        If (分類_経過記録_名称 = 分類(0)) Then
            Return
        End If


        Dim sqlString As String = ""

        makeSQL検索キーワード(fieldName内容, sqlString, True, 検索キーワード, 検索_キーワードリスト)

        If 分類(1) = "1" Then
            Me.make検索キーワードSQL_必須(fieldName内容, sqlString, True)
        End If

        makeSQL検索報告者(fieldName報告者, 報告者, list職種, sqlString)

        sqlString = sqlString & " And ケア記録分類 IS NOT NULL"
        sqlString = sqlString.Replace(REPLACE_KEY_TABLE_NAME, tableName)

        If (分類(0) = "") Or (分類(0) = bunruiString) Then
            If Not 分類(1) = "2" Then
                For Each dat As Iデータ_ケア記録 In Me.execSQLmakeDataList(Of T)(fieldName記録日時, tableName, startEndDate, FK_利用者, sqlString)
                    Dim data As cデータ_ケア記録用_課金記録
                    data = DirectCast(dat, cデータ_ケア記録用_課金記録)
                    data.load有料サービス情報Atケア記録()
                    ' With a service list, a record is added when any entry is "0", equals its
                    ' _サービス種類, or is 10 while Is小規模系短期利用スケジュール is true. Exit For stops a record
                    ' from being added twice when several entries match.
                    If _kensaku_subform.get検索条件セット.サービス種類リスト IsNot Nothing Then
                        '選択されたサービス種類のいずれかにヒットすれば表示する
                        For Each サービス種類条件 In _kensaku_subform.get検索条件セット.サービス種類リスト
                            If サービス種類条件.番号 = "0" OrElse サービス種類条件.番号 = data._サービス種類 Then
                                'あらゆるサービス種類 もしくは 検索条件と一致している場合
                                argListImp.Add(dat)
                                Exit For
                            Else
                                '他のサービス種類と異なる条件の場合、小規模系短期の表示をチェック
                                If 10 = Fc.ToInt(サービス種類条件.番号) AndAlso c請求_基本.Is小規模系短期利用スケジュール(fc.ToInt(data._サービス種類)) Then
                                    argListImp.Add(dat)
                                    Exit For
                                End If
                            End If
                        Next
                    Else
                        ' Same test against the single service number when the screen has no list.
                        If _kensaku_subform.get検索条件セット.サービス種類番号 = "0" OrElse _kensaku_subform.get検索条件セット.サービス種類番号 = data._サービス種類 Then
                            'あらゆるサービス種類 もしくは 検索条件と一致している場合
                            argListImp.Add(dat)
                        Else
                            '他のサービス種類と異なる条件の場合、小規模系短期の表示をチェック
                            If 10 = Fc.ToInt(_kensaku_subform.get検索条件セット.サービス種類番号) AndAlso c請求_基本.Is小規模系短期利用スケジュール(fc.ToInt(data._サービス種類)) Then
                                argListImp.Add(dat)
                            End If
                        End If

                    End If
                Next
            End If
        End If


    End Sub

    ''' <summary>
    ''' Medication-only loader; it throws at once for any T other than cデータ_服やっくん服薬情報. Rows must
    ''' have a non-null 投薬日時. The service condition does not filter SQL here: the whole category is
    ''' skipped unless the list holds a "0" or "" entry, or the single number is "0" or "".
    ''' </summary>
    Private Sub Load服薬記録(Of T As New)(argListImp As List(Of Iデータ_ケア記録), bunruiString As String, fieldName内容 As String, fieldName報告者 As String, fieldName記録日時 As String, tableName As String,
                                         startEndDate() As DateTime, FK_利用者 As String,
                                         分類() As String, 報告者 As String, list職種 As List(Of String),
                                         検索キーワード As String, 検索_キーワードリスト As List(Of String))


        If Not TypeOf (New T()) Is cデータ_服やっくん服薬情報 Then
            Throw New ArgumentException("タイプ指定が異なります。cデータ_服やっくん服薬情報専用メソッドです。")
        End If


        If (分類_経過記録_名称 = 分類(0)) Then
            Return
        End If

        Dim sqlString As String = ""

        makeSQL検索キーワード(fieldName内容, sqlString, True, 検索キーワード, 検索_キーワードリスト)

        If 分類(1) = "1" Then
            Me.make検索キーワードSQL_必須(fieldName内容, sqlString, True)
        End If
        makeSQL検索報告者(fieldName報告者, 報告者, list職種, sqlString)
        '投薬日時必須
        sqlString += String.Format(" AND ([{0}].[投薬日時] IS NOT NULL)", REPLACE_KEY_TABLE_NAME)

        sqlString = sqlString.Replace(REPLACE_KEY_TABLE_NAME, tableName)

        'サービス種類=""は対象


        Dim isOK As Boolean = False
        ' A list containing only specific service numbers makes the method exit before any query
        ' runs.
        If Not _kensaku_subform.get検索条件セット.サービス種類リスト Is Nothing Then
            For Each サービス種類条件 In _kensaku_subform.get検索条件セット.サービス種類リスト
                If サービス種類条件.番号 = "0" OrElse サービス種類条件.番号 = "" Then
                    isOK = True
                    Exit For
                End If
            Next
            If Not isOK Then
                Exit Sub
            End If
        Else
            If Not _kensaku_subform.get検索条件セット.サービス種類番号 = "0" AndAlso Not _kensaku_subform.get検索条件セット.サービス種類番号 = "" Then
                Exit Sub
            End If
        End If


        If (分類(0) = "") Or (分類(0) = bunruiString) Then
            If Not 分類(1) = "2" Then
                System.Diagnostics.Debug.WriteLine("Load服薬記録.sqlString:" & sqlString)

                For Each dat As Iデータ_ケア記録 In Me.execSQLmakeDataList(Of T)(fieldName記録日時, tableName, startEndDate, FK_利用者, sqlString)
                    argListImp.Add(dat)
                Next
            End If
        End If


    End Sub

    ''' <summary>
    ''' Loads records from linked systems in T_記録_共通, one system at a time. A single adoObj is
    ''' reused, and each GetRs replaces its open result set, so each read loop must finish before
    ''' the next query. The order is: system list, must-show items, item names, then records.
    ''' </summary>
    Private Sub Load連携記録(Of T As New)(ByRef argListImp As List(Of Iデータ_ケア記録), startEndDate() As DateTime,
                                          報告者 As String, 検索_キーワードリスト As List(Of String),
                                          xml検索条件 As cケア記録_データ_検索条件.検索条件)


        If Not TypeOf (New T()) Is cデータ_連携情報 Then
            Throw New ArgumentException("タイプ指定が異なります。共通連携記録専用メソッドです。")
        End If

        ' When display is off, the empty branch leaves the list untouched.
        If xml検索条件.連携記録_表示 = False Then

        Else
            Dim isリスト指定有 As Boolean = xml検索条件.連携記録_全て

            mLst連携システム = xml検索条件.連携記録_リスト

            Dim adoObj As cAdo = fc.AdoObj_Seq

            ' When 連携記録_全て is set, the screen's list is discarded and rebuilt from GetSql_M_連携.
            ' Each ID is 連携先ID concatenated with 連携ファイルID, which matches the concatenated
            ' comparison in the later queries.
            If isリスト指定有 Then
                Me.mLst連携システム = Nothing

                Dim i = 0
                adoObj.GetRs(Me.GetSql_M_連携())
                While adoObj.EOF = False
                    Dim 連携先ID = adoObj.GetString("連携先ID")
                    Dim 連携ファイルID = adoObj.GetString("連携ファイルID")
                    Dim 連携機器名称 = adoObj.GetString("連携機器名称")
                    ' ReDim Preserve grows the array by one element per row, keeping earlier
                    ' entries.
                    ReDim Preserve Me.mLst連携システム(i)

                    Me.mLst連携システム(i) = New cケア記録_データ_検索条件.連携記録条件()
                    Me.mLst連携システム(i).ID = 連携先ID & 連携ファイルID
                    Me.mLst連携システム(i).名称 = 連携機器名称
                    adoObj.MoveNext()
                    i = i + 1
                End While
            End If


            ' With no systems to read, no records are added.
            If Me.mLst連携システム Is Nothing OrElse Me.mLst連携システム.Count() = 0 Then
                Return
            End If


            For Each 一連携システム In Me.mLst連携システム

                '検索条件を作成
                Dim strFind As New StringBuilder()
                ' The range string comes from DateTime.ToString() with "/" replaced by "-" and is
                ' parsed with style 121. It therefore depends on the default format putting the
                ' year first and using "/".
                strFind.Append(
                     "             記録日時 BETWEEN CONVERT(DateTime, '" & startEndDate(0).ToString.Replace("/", "-") & "', 121) " &
                     "AND CONVERT(DateTime, '" & startEndDate(1).ToString().Replace("/", "-") & "', 121)"
                    )

                If Not String.IsNullOrEmpty(報告者) Then
                    strFind.Append("     AND 職員コード = '" & EscapeQuote(報告者) & "'")
                End If

                ' Filters T_記録_共通 on PK_利用者, using the same Selected/All rule as Load検索条件.
                Select Case Me._taishoRiyosha
                    Case TaishoRiyoshaKbn.All
                        Dim lstRiyousya = (From dat In mCashManager.mRiyosya
                                           Where Not dat Is Nothing
                                           Select String.Format("'{0}'", EscapeQuote(dat.PK_Key))).ToList()

                        strFind.Append(" AND PK_利用者 IN (" & String.Join(",", lstRiyousya.ToArray) & ")")
                    Case TaishoRiyoshaKbn.Selected
                        strFind.Append(" AND PK_利用者 = '" & EscapeQuote(mFirstCare_共通情報.Selected利用者Key) & "'")
                End Select

                ' For every keyword, builds an OR over the must-show columns 独自項目_<ID> and joins
                ' the keywords with OR. With IDs {1,3} and keywords {a,b} this gives AND ((独自項目_1
                ' LIKE '%a%' OR 独自項目_3 LIKE '%a%') OR (… '%b%' …)). Only numeric IDs are used, so
                ' every column name has a numeric suffix.
                If 検索_キーワードリスト.Count > 0 Then
                    '必ず表示する項目を取得する
                    Dim mustList = New List(Of String)
                    adoObj.GetRs("SELECT 独自項目_ID FROM M_連携_独自項目 WHERE 連携先ID + 連携ファイルID = '" & EscapeQuote(一連携システム.ID) & "' " _
                                 & " AND 表示フラグ = '1' AND IsNull(独自項目_ID, '') != ''")
                    While adoObj.EOF = False
                        Dim 独自項目_ID = adoObj.GetString("独自項目_ID")
                        If IsNumeric(独自項目_ID) Then
                            mustList.Add(独自項目_ID)
                        End If
                        adoObj.MoveNext()
                    End While
                    Dim isAndFirst = False
                    strFind.Append("     AND (")
                    For Each find独自項目 In 検索_キーワードリスト
                        If isAndFirst Then
                            strFind.Append("    OR")
                        End If
                        isAndFirst = True

                        ' Only quotes are doubled here; unlike Make正規表現_SQLServer_Like句_検索文字列, %
                        ' and _ inside a keyword keep their wildcard meaning.
                        Dim 検索語句 As String = find独自項目.Replace("'", "''")

                        strFind.Append("          (")
                        Dim isFirst = False
                        For Each must独自項目 In mustList
                            If isFirst Then
                                strFind.Append("      OR 独自項目_" & must独自項目 & " LIKE '%" & 検索語句 & "%'")
                            Else
                                strFind.Append("         独自項目_" & must独自項目 & " LIKE '%" & 検索語句 & "%'")
                                isFirst = True
                            End If
                        Next
                        strFind.Append("           )")
                    Next
                    strFind.Append("          )")
                End If


                ' Maps numeric item IDs to display names, and the first row for an ID wins. Every
                ' record of this system receives the same dictionary instance.
                Dim dic独自項目 = New Dictionary(Of String, String)
                adoObj.GetRs_SelectAll("M_連携_独自項目", "連携先ID + 連携ファイルID = '" & EscapeQuote(一連携システム.ID) & "' AND " _
                                       & "表示フラグ = '1' AND IsNull(独自項目_ID, '') != ''", "独自項目_ID")
                While adoObj.EOF = False
                    Dim 独自項目_ID = adoObj.GetString("独自項目_ID")
                    Dim 独自項目_名称 = adoObj.GetString("独自項目_名称")

                    If Not dic独自項目.ContainsKey(独自項目_ID) Then
                        If IsNumeric(独自項目_ID) Then
                            dic独自項目.Add(独自項目_ID, 独自項目_名称)
                        End If
                    End If

                    adoObj.MoveNext()
                End While

                adoObj.GetRs_SelectAll("T_記録_共通", "連携先ID + 連携ファイルID = '" & EscapeQuote(一連携システム.ID) & "' AND " _
                                       + strFind.ToString(), "")

                While adoObj.EOF = False
                    Dim connect As New cデータ_連携情報()


                    ' The class pool entry matching the record type decides which columns are
                    ' copied into the new object.
                    adoObj.Load_1レコード(connect, mClassPool.GetClassPool(connect.GetDataClassType()))

                    connect._p連携システム名 = 一連携システム.名称
                    connect._pDic独自項目名 = dic独自項目
                    argListImp.Add(connect)
                    adoObj.MoveNext()
                End While

            Next
        End If

    End Sub

    ''' <summary>
    ''' Builds an IN list of check-type codes. '1' and '2' are added for the check-in/out category
    ''' when a keyword is a substring of one of the matching word lists, or when there are no
    ''' keywords. '3' is always added for orders and filtered later in memory. '9' is added only
    ''' when there are no keywords. Visit hand-overs add a separate type-'10' branch with its own
    ''' keyword filter.
    ''' </summary>
    Private Sub LoadアサインPro記録(Of T As New)(argListImp As List(Of Iデータ_ケア記録),
                                        bunruiString_チェックインチェックアウト As String,
                                                 bunruiString_オーダー記録 As String,
                                                 bunruiString_利用者署名 As String,
                                                 bunruiString_訪問申し送り As String,
                                        fieldName内容 As String, fieldName報告者 As String, fieldName記録日時 As String, tableName As String,
                                        startEndDate() As DateTime, FK_利用者 As String,
                                        チェックインチェックアウト分類() As String,
                                                 オーダー記録分類() As String,
                                                 利用者署名分類() As String,
                                                 訪問申し送り分類() As String,
                                                 報告者 As String,
                                                 list職種 As List(Of String),
                                        検索キーワード As String, 検索_キーワードリスト As List(Of String))


        Dim sb As New StringBuilder()

        'チェックインチェックアウト 検索
        Dim チェックインWord = New List(Of String) From {"ちぇっくいん", "チェックイン", "ﾁｪｯｸｲﾝ"}
        Dim チェックアウトword = New List(Of String) From {"ちぇっくあうと", "チェックアウト", "ﾁｪｯｸｱｳﾄ"}

        Dim is訪問申し送り = False
        'チェックインチェックアウト分類チェック
        If 分類チェック(チェックインチェックアウト分類, bunruiString_チェックインチェックアウト) Then

            ' IsContain検索文字列 tests whether a word contains a keyword, so the keyword "チェック"
            ' matches both lists and yields '1' and '2'.
            If IsContain検索文字列(検索_キーワードリスト, チェックインword) Then
                sb.Append(String.Concat("'", 1, "'"))
                sb.Append(",")
            End If

            If IsContain検索文字列(検索_キーワードリスト, チェックアウトword) Then
                sb.Append(String.Concat("'", 2, "'"))
                sb.Append(",")
            End If
        End If

        'オーダー記録分類チェック
        If 分類チェック(オーダー記録分類, bunruiString_オーダー記録) Then

            sb.Append(String.Concat("'", 3, "'"))
            sb.Append(",")
        End If

        If 分類チェック(利用者署名分類, bunruiString_利用者署名) Then
            If 検索_キーワードリスト.Count = 0 Then
                sb.Append(String.Concat("'", 9, "'"))
                sb.Append(",")
            End If
        End If

        If 分類チェック(訪問申し送り分類, bunruiString_訪問申し送り) Then
            is訪問申し送り = True
        End If
        Dim チェック種別 As String = sb.ToString()
        ' With no code chosen and no hand-over category, no query runs.
        If Not String.IsNullOrEmpty(チェック種別) OrElse is訪問申し送り Then

            Dim sqlString As String = ""

            makeSQL検索報告者(fieldName報告者, 報告者, list職種, sqlString)
            makeSQL検索サービス(sqlString)

            sqlString &= " And ("
            If Not String.IsNullOrEmpty(チェック種別) Then
                ' TrimEnd removes the comma after the last code, so "'1','3'," becomes "'1','3'".
                sqlString &= String.Format("([{0}].[チェック種別] in ({1}))", REPLACE_KEY_TABLE_NAME, チェック種別.TrimEnd(","c))
                If is訪問申し送り Then
                    sqlString &= " Or "
                End If
            End If

            If is訪問申し送り Then
                ' The parenthesis opened here is closed after the keyword fragment, so the branch
                ' reads "([T].[チェック種別] = '10' And ( … Like … ))". The keyword therefore applies
                ' only to hand-over rows.
                sqlString &= String.Format("([{0}].[チェック種別] = '{1}'", REPLACE_KEY_TABLE_NAME, 10)
                If 検索_キーワードリスト.Count > 0 Then
                    makeSQL検索キーワード("申し送り内容", sqlString, True, 検索キーワード, 検索_キーワードリスト)
                End If
                sqlString &= ")"
            End If
            sqlString &= ")"

            sqlString = sqlString.Replace(REPLACE_KEY_TABLE_NAME, tableName)
            For Each dat As Iデータ_ケア記録 In Me.execSQLmakeDataList(Of T)(fieldName記録日時, tableName, startEndDate, FK_利用者, sqlString)

                Dim data As cデータ_チェックインチェックアウト記録
                data = DirectCast(dat, cデータ_チェックインチェックアウト記録)

                ' Order rows are kept only when one of their order contents contains a keyword.
                ' With no keywords, IsContain検索文字列 returns true, so every order row is kept.
                If data.Getチェック種別() = 3 Then

                    'listを作らないとわたせない
                    data.Makeオーダー記録データlist

                    If Not IsContain検索文字列(検索_キーワードリスト, data.オーダー記録_内容list) Then
                        '該当なし
                        Continue For
                    End If
                End If

                argListImp.Add(dat)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Two-step load. First it reads type-'11' rows of the check-in table for the users, with no
    ''' date limit, and collects their AP update keys. Then it reads instructions whose FK_AP_更新キー
    ''' is in that set and whose 指示日時 falls in the range. Each instruction copies service type, kana
    ''' name and user code from its matching check row.
    ''' </summary>
    Private Sub Load責任者指示(Of T As New)(argListImp As List(Of Iデータ_ケア記録), bunruiString As String, fieldName内容 As String, fieldName報告者 As String, fieldName記録日時 As String, tableName As String,
                                         startEndDate() As DateTime, FK_利用者 As String,
                                         分類() As String, 報告者 As String, list職種 As List(Of String),
                                         検索キーワード As String, 検索_キーワードリスト As List(Of String))

        Dim チェックインチェックアウトTBL As String = cデータ_チェックインチェックアウト記録._TBL名
        Dim FK_AP_更新キー_list As String

        If 分類チェック(分類, bunruiString) Then
            Dim チェックインチェックアウト情報list As List(Of cデータ_チェックインチェックアウト記録)

            Dim sqlString As String
            ' FK_利用者 already ends with "And", so the fragment reads "[TABLE_NAME].[FK_利用者] = 'K'
            ' And [TABLE_NAME].[チェック種別] = '11'".
            sqlString = String.Format("[{0}].{1} ", REPLACE_KEY_TABLE_NAME, FK_利用者)

            sqlString &= "[TABLE_NAME].[チェック種別] = '" & 11 & "'"
            makeSQL検索サービス(sqlString)

            sqlString = sqlString.Replace(REPLACE_KEY_TABLE_NAME, チェックインチェックアウトTBL)

            Dim sb As New StringBuilder()

            チェックインチェックアウト情報list = New List(Of cデータ_チェックインチェックアウト記録)(cデータ_チェックインチェックアウト記録.MakeリストOf基本データ(Of cデータ_チェックインチェックアウト記録)(チェックインチェックアウトTBL, sqlString, "", ""))

            For Each data As cデータ_チェックインチェックアウト記録 In チェックインチェックアウト情報list
                sb.Append("'")
                sb.Append(EscapeQuote(data.GetAP更新キー()))
                sb.Append("'")
                sb.Append(",")
            Next

            FK_AP_更新キー_list = sb.ToString()

            ' With no matching check rows, the instruction query is not run at all.
            If Not String.IsNullOrEmpty(FK_AP_更新キー_list) Then

                Dim sqlString_責任者 As String
                sqlString_責任者 = (String.Format("[{0}].[FK_AP_更新キー] in ({1}) And ([{0}].[指示日時] BETWEEN '{2}' And '{3}') ",
                                              REPLACE_KEY_TABLE_NAME, FK_AP_更新キー_list.TrimEnd(","c),
                                              startEndDate(0), startEndDate(1)))
                ' Here 報告者 is the staff name passed by CreateListImpケア記録, and it is compared with
                ' the instructing-user column.
                If Not String.IsNullOrWhiteSpace(報告者) Then
                    makeSQL検索報告者(fieldName報告者, 報告者, list職種, sqlString_責任者)
                End If


                makeSQL検索キーワード(fieldName内容, sqlString_責任者, True, 検索キーワード, 検索_キーワードリスト)
                sqlString_責任者 = sqlString_責任者.Replace(REPLACE_KEY_TABLE_NAME, tableName)
                Dim 責任者指示情報 As cデータ_責任者指示
                For Each dat As Iデータ_ケア記録 In New List(Of T)(cデータ_チェックインチェックアウト記録.MakeリストOf基本データ(Of T)(tableName, sqlString_責任者, "", ""))
                    責任者指示情報 = DirectCast(dat, cデータ_責任者指示)

                    'キーからリストから該当するものを取得
                    For Each チェック情報 As cデータ_チェックインチェックアウト記録 In チェックインチェックアウト情報list
                        ' The first check row with the same key supplies the copied values. An
                        ' instruction with no match is still added, with those values left as
                        ' loaded.
                        If 責任者指示情報.GetFkAP更新キー = チェック情報.GetAP更新キー() Then
                            責任者指示情報.Setサービス種類(チェック情報.Getサービス種類)
                            責任者指示情報.SetString利用者氏名カナ(チェック情報.GetStringソート用利用者氏名カナ())
                            責任者指示情報.SetStringFK利用者コード(チェック情報.GetString利用者キー())
                            Exit For
                        End If
                    Next
                    argListImp.Add(dat)
                Next
            End If

        End If

    End Sub

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a SQL string literal: "a'b" becomes "a''b".
    ''' Nothing is returned as Nothing.
    ''' </summary>
    Private Shared Function EscapeQuote(value As String) As String
        If value Is Nothing Then
            Return value
        End If
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Shared category test for the AssignPro and instruction loaders. Flag "2" gives False. An
    ''' empty or Nothing name gives True. Otherwise the result is True only when the name equals
    ''' bunruiString and is not the progress-only sentinel.
    ''' </summary>
    Private Function 分類チェック(分類() As String, bunruiString As String) As Boolean
        Dim result As Boolean = False
        Dim 経過記録分類 As String = 分類(0)
        Dim 分類_必須 As String = 分類(1)

        If Not String.IsNullOrEmpty(分類_必須) Then
            If 分類_必須.Equals("2") Then
                Return False
            End If
        End If

        If String.IsNullOrEmpty(経過記録分類) Then
            Return True
        Else
            If Not 経過記録分類.Equals(分類_経過記録_名称) _
                AndAlso 経過記録分類.Equals(bunruiString) Then
                Return True
            End If
        End If

        Return result
    End Function

    ''' <summary>
    ''' True when the keyword list is empty, or when any target string contains any keyword as an
    ''' ordinal substring. For example, keywords {"アウト"} against {"チェックアウト"} gives True.
    ''' </summary>
    Private Function IsContain検索文字列(検索キーワードlist As List(Of String), 検索対象文字列list As List(Of String)) As Boolean

        Dim result As Boolean = False

        If 検索キーワードlist.Count = 0 Then
            result = True
        Else

            For Each 検索キーワード In 検索キーワードlist
                For Each 検索対象 In 検索対象文字列list
                    If 検索対象.Contains(検索キーワード) Then
                        result = True
                        Exit For
                    End If
                Next
                If result Then
                    Exit For
                End If
            Next


        End If

        Return result
    End Function
    ''' <summary>
    ''' Gated on the raw keyword text, but the SQL is built from the split list. A keyword of only
    ''' spaces therefore produces an empty list and adds nothing.
    ''' </summary>
    Private Sub makeSQL検索キーワード(fieldName内容 As String, ByRef sqlString As String,
                                  andExists As Boolean, 検索キーワード As String, 検索_キーワードリスト As List(Of String))
        If Not "" = 検索キーワード Then
            sqlString = sqlString & make検索キーワードSQL(fieldName内容, 検索_キーワードリスト, andExists)
        End If
    End Sub

    Private Sub makeSQL検索報告者(fieldName報告者 As String, 報告者 As String, list職種 As List(Of String), ByRef sqlString As String)
        sqlString = sqlString & Set報告者検索SQL(報告者, fieldName報告者, list職種)
    End Sub

    ''' <summary>
    ''' With a service list, each non-empty number, "0" included, becomes an equality test, and an
    ''' empty number matches '' or NULL; all of them are ORed inside "And ( … )". Without a list,
    ''' "0" excludes '43' except in 居宅支援 mode, "" keeps only empty or NULL, and any other value is
    ''' an equality test.
    ''' </summary>
    Private Sub makeSQL検索サービス(ByRef sqlString As String)

        Dim sql_サービス As String = ""
        Dim 検索条件 = _kensaku_subform.get検索条件セット
        Dim xmlサービス種類class = 検索条件.サービス種類リスト

        If Not 検索条件.サービス種類リスト Is Nothing Then
            For Each xmlサービス種類 In xmlサービス種類class
                If Not xmlサービス種類.番号 = "" Then
                    If "" = sql_サービス Then
                        sql_サービス = String.Format("[{0}].[サービス種類] = '{1}'", REPLACE_KEY_TABLE_NAME, EscapeQuote(xmlサービス種類.番号))
                    Else
                        sql_サービス = sql_サービス & String.Format(" Or [{0}].[サービス種類] = '{1}'", REPLACE_KEY_TABLE_NAME, EscapeQuote(xmlサービス種類.番号))
                    End If
                Else
                    If "" = sql_サービス Then
                        sql_サービス = String.Format("[{0}].[サービス種類] = '' OR [{0}].[サービス種類] Is Null ", REPLACE_KEY_TABLE_NAME)
                    Else
                        sql_サービス = sql_サービス & String.Format(" Or ([{0}].[サービス種類] = '' OR [{0}].[サービス種類] Is Null) ", REPLACE_KEY_TABLE_NAME)
                    End If
                End If
            Next
            If Not "" = sql_サービス Then
                sqlString = sqlString & String.Format("And ({0})", sql_サービス)
            End If
        Else
            If 検索条件.サービス種類番号 = "0" Then
                If Not fc.Is居宅支援モード Then
                    sqlString = sqlString & String.Format(" And ([{0}].[サービス種類] <> '43' OR [{0}].[サービス種類] = '' OR [{0}].[サービス種類] Is Null)", REPLACE_KEY_TABLE_NAME)
                End If
            ElseIf 検索条件.サービス種類番号 = "" Then
                sqlString = sqlString & String.Format(" And ([{0}].[サービス種類] = '' OR [{0}].[サービス種類] Is Null) ", REPLACE_KEY_TABLE_NAME)
            Else
                sqlString = sqlString & String.Format(" And [{0}].[サービス種類] = '{1}'", REPLACE_KEY_TABLE_NAME, EscapeQuote(検索条件.サービス種類番号))
            End If
        End If

        検索条件 = Nothing

    End Sub


    ''' <summary>
    ''' クラスTを指定すると、基本記録クラスをsqlStringを元に取得＆リスト化
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="fieldName記録日時"></param>
    ''' <param name="tableName"></param>
    ''' <param name="startEndDate"></param>
    ''' <param name="FK_利用者"></param>
    ''' <param name="sqlString"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function execSQLmakeDataList(Of T As New)(fieldName記録日時 As String, tableName As String,
                                         startEndDate() As DateTime, FK_利用者 As String, sqlString As String) As List(Of T)

        sqlString = String.Format("[{5}].{0} [{5}].[{4}] >= '{1}' And [{5}].[{4}] <= '{2}' {3}",
                                    FK_利用者, startEndDate(0), startEndDate(1), sqlString, fieldName記録日時, tableName)


        System.Diagnostics.Debug.WriteLine(sqlString)
        Dim changeTypeList As List(Of T) = Nothing

        ' Only the start/end table takes the join query, which adds the schedule times and drops
        ' duplicate rows; every other table uses the generic loader.
        If tableName = "T_日常業務_サービス開始終了記録" Then
            'webAPI日付指定形式に変換の必要がない場合
            changeTypeList = New List(Of T)(Getサービス開始終了記録データ(Of T)(sqlString))
        Else
            'webAPI日付指定形式に変換の必要がある場合
            changeTypeList = New List(Of T)(cデータ_基本.MakeリストOf基本データ(Of T)(tableName, sqlString, "", ""))
        End If

        Return changeTypeList

    End Function


    ''' <summary>
    ''' Reads start/end records together with the day's monthly schedule rows for the same user and
    ''' date; CONVERT style 101 compares only the date part. A joined row is kept when its
    ''' two-character target type is not '99', when it is '99' and the relevant master marks the
    ''' charge code, or when no schedule row matched. findStr is then ANDed on.
    ''' </summary>
    Private Function Getサービス開始終了記録データ(Of T As New)(findStr As String) As List(Of T)
        If Not TypeOf (New T) Is cデータ_サービス開始終了記録 Then
            Throw New ArgumentException("タイプ指定が異なります。cデータ_サービス開始終了記録専用メソッドです。")
        End If
        Dim strSQL As New StringBuilder()

        strSQL.AppendFormat("SELECT").AppendLine()
        strSQL.AppendFormat("    [{0}].*,", "T_日常業務_サービス開始終了記録").AppendLine()
        strSQL.AppendFormat("    [{0}].サービス開始日時 As スケジュール_サービス開始日時,", "T_実績管理_居宅_月間").AppendLine()
        strSQL.AppendFormat("    [{0}].サービス終了日時 As スケジュール_サービス終了日時", "T_実績管理_居宅_月間").AppendLine()
        strSQL.AppendFormat("FROM").AppendLine()
        strSQL.AppendFormat("    (SELECT * FROM [{0}] WHERE レコード削除情報 IS NULL) AS [{0}]", "T_日常業務_サービス開始終了記録").AppendLine()
        strSQL.AppendFormat("").AppendLine()
        strSQL.AppendFormat("    LEFT OUTER JOIN").AppendLine()
        strSQL.AppendFormat("    (SELECT *, SUBSTRING([{0}].対象_サービス種類, 1, 2) AS 対象_サービス種類_二桁 FROM [{0}] WHERE レコード削除情報 IS NULL) AS [{0}]", "T_実績管理_居宅_月間").AppendLine()
        strSQL.AppendFormat("    ON").AppendLine()
        strSQL.AppendFormat("        [{0}].FK_利用者 = [{1}].FK_利用者", "T_日常業務_サービス開始終了記録", "T_実績管理_居宅_月間").AppendLine()
        strSQL.AppendFormat("    AND CONVERT(nvarchar, [{0}].対象年月日, 101) = CONVERT(nvarchar, [{1}].サービス開始日時, 101)", "T_日常業務_サービス開始終了記録", "T_実績管理_居宅_月間").AppendLine()
        strSQL.AppendFormat("    AND (").AppendLine()
        strSQL.AppendFormat("            ([{0}].サービス種類 = '15' AND SUBSTRING([{1}].対象_サービス種類, 1, 2) IN ('15','65','A5','A6','A7','A8','99'))", "T_日常業務_サービス開始終了記録", "T_実績管理_居宅_月間").AppendLine()
        strSQL.AppendFormat("        OR  ([{0}].サービス種類 = '78' AND SUBSTRING([{1}].対象_サービス種類, 1, 2) IN ('78','65','A5','A6','A7','A8','99'))", "T_日常業務_サービス開始終了記録", "T_実績管理_居宅_月間").AppendLine()
        strSQL.AppendFormat("        OR  ([{0}].サービス種類 = '72' AND SUBSTRING([{1}].対象_サービス種類, 1, 2) IN ('72','74','65','A5','A6','A7','A8','99'))", "T_日常業務_サービス開始終了記録", "T_実績管理_居宅_月間").AppendLine()
        strSQL.AppendFormat("        OR  ([{0}].サービス種類 = '16' AND SUBSTRING([{1}].対象_サービス種類, 1, 2) IN ('16','66','99'))", "T_日常業務_サービス開始終了記録", "T_実績管理_居宅_月間").AppendLine()
        strSQL.AppendFormat("    )").AppendLine()
        strSQL.AppendFormat("").AppendLine()
        strSQL.AppendFormat("    LEFT OUTER JOIN").AppendLine()
        strSQL.AppendFormat("    (SELECT 課金コード FROM [M_登録情報_保険外サービス] WHERE レコード削除情報 IS NULL AND 有効フラグ = '1' AND 通所日付別で表示対象とする = '1') AS [M_登録情報_保険外サービス]").AppendLine()
        strSQL.AppendFormat("    ON").AppendLine()
        strSQL.AppendFormat("        [{0}].対象_サービスコード = [M_登録情報_保険外サービス].課金コード", "T_実績管理_居宅_月間").AppendLine()
        strSQL.AppendFormat("    LEFT OUTER JOIN").AppendLine()
        strSQL.AppendFormat("    (SELECT 課金コード FROM [M_登録情報_保険外サービス_201910] WHERE レコード削除情報 IS NULL AND 有効フラグ = '1' AND 通所日付別で表示対象とする = '1') AS [M_登録情報_保険外サービス_201910]").AppendLine()
        strSQL.AppendFormat("    ON").AppendLine()
        strSQL.AppendFormat("        [{0}].対象_サービスコード = [M_登録情報_保険外サービス_201910].課金コード", "T_実績管理_居宅_月間").AppendLine()
        strSQL.AppendFormat("WHERE").AppendLine()
        strSQL.AppendFormat("(").AppendLine()
        strSQL.AppendFormat("        /* 保険サービスはすべて対象 */").AppendLine()
        strSQL.AppendFormat("        [T_実績管理_居宅_月間].対象_サービス種類_二桁 <> '99'").AppendLine()
        strSQL.AppendFormat("        /* 保険外サービスの場合は「保険外サービス情報」画面で「通所日付別で表示対象とする」が設定されていること */").AppendLine()
        strSQL.AppendFormat("	OR ([T_実績管理_居宅_月間].対象_サービス種類_二桁 = '99'").AppendLine()
        strSQL.AppendFormat("		AND (").AppendLine()
        strSQL.AppendFormat("			CASE").AppendLine()
        ' Records whose yyyyMM (the first six characters of style 112) is at or after the literal
        ' 201910 are checked against the _201910 master; earlier ones use the other master.
        strSQL.AppendFormat("				WHEN LEFT(CONVERT(varchar, [T_日常業務_サービス開始終了記録].[対象年月日], 112), 6) >= '{0}' THEN [M_登録情報_保険外サービス_201910].課金コード", 201910).AppendLine()
        strSQL.AppendFormat("				ELSE [M_登録情報_保険外サービス].課金コード").AppendLine()
        strSQL.AppendFormat("			END IS NOT NULL").AppendLine()
        strSQL.AppendFormat("			)").AppendLine()
        strSQL.AppendFormat("	)").AppendLine()
        strSQL.AppendFormat("        /* 後から実績を削除した場合も対象 */").AppendLine()
        strSQL.AppendFormat("    OR  [T_実績管理_居宅_月間].対象_サービス種類_二桁 IS NULL").AppendLine()
        strSQL.AppendFormat(")").AppendLine()
        strSQL.AppendFormat("AND {0}", findStr).AppendLine()
        strSQL.AppendFormat("ORDER BY").AppendLine()
        strSQL.AppendFormat("    スケジュール_サービス開始日時").AppendLine()

        Dim lst As New List(Of T)()

        Dim adoObj As FCLib.cAdo = FCLib.fc.AdoObj_Seq
        ' The joins can return several rows for one record. Rows arrive ordered by schedule start,
        ' so the key user$date$記録区分 keeps only the first row for each record, and later rows for
        ' the same key are skipped.
        Dim checkSet As New HashSet(Of String)()
        For Each rs As FCLib.cAdo In New FCLib.SelectAll(Nothing, strSQL.ToString(), "", Nothing)

            Dim memberAsCheckKey As String = String.Concat(rs.GetString("FK_利用者"), "$", rs.GetString("対象年月日"), "$", rs.GetString("記録区分"))

            If checkSet.Contains(memberAsCheckKey) Then
                '前回の日付は同じなら次の実績へ移る
                Continue For
            Else
                checkSet.Add(memberAsCheckKey)
            End If

            Dim data As New T()
            ' T cannot be cast directly to a concrete class, so the cast goes through Object. The
            ' type guard at the top ensures the result is not Nothing.
            Dim b As cデータ_サービス開始終了記録 = TryCast(DirectCast(data, [Object]), cデータ_サービス開始終了記録)
            rs.Load_1レコード(b, mClassPool.GetClassPool(b.GetDataClassType()))

            ' The schedule times come from the aliased columns and are set after the general load.
            b.Setスケジュール_サービス開始時間(rs.GetDate("スケジュール_サービス開始日時"))
            b.Setスケジュール_サービス終了時間(rs.GetDate("スケジュール_サービス終了日時"))

            lst.Add(data)
        Next

        Return lst

    End Function


    ''' <summary>
    ''' Requires the content column to be both non-empty and non-null; callers use this for category
    ''' flag "1".
    ''' </summary>
    Private Sub make検索キーワードSQL_必須(フィールド名 As String, ByRef sqlString As String, Optional isAnd追加 As Boolean = True)
        '　検索キーワード　AND　SQL文作成
        sqlString = sqlString & CStr(IIf(isAnd追加, " And", "")) & " [TABLE_NAME].[" & フィールド名 & "] <> '' AND [TABLE_NAME].[" & フィールド名 & "] IS NOT NULL "
    End Sub

    ''' <summary>
    ''' The subquery's correlation names FK_機能訓練記録_基本 and PK_機能訓練記録_基本 without a table prefix. Any
    ''' keyword group is placed inside the EXISTS, so it tests detail rows.
    ''' </summary>
    Private Sub makeSQL検索キーワード_機能訓練(fieldName内容 As String, tableNameSub As String, ByRef sqlString As String,
                                              検索キーワード As String, 検索_キーワードリスト As List(Of String))

        sqlString = sqlString & " AND EXISTS(SELECT * FROM "
        sqlString = sqlString & tableNameSub
        sqlString = sqlString & " WHERE FK_機能訓練記録_基本 = PK_機能訓練記録_基本 "

        makeSQL検索キーワード(fieldName内容, sqlString, True, 検索キーワード, 検索_キーワードリスト)

        sqlString = sqlString & " )"

    End Sub
    ''' <summary>
    ''' "0" adds no filter, even when a list exists. From a list, only entries "15", "72" and "78"
    ''' are kept, ORed and also allowing empty or NULL. If no entry survives, NOT EXISTS on the plan
    ''' table is appended, which removes every record whenever that table has any row.
    ''' </summary>
    Private Sub makeSQL検索サービス_機能訓練(ByRef sqlString As String)

        If _kensaku_subform.get検索条件セット.サービス種類番号 = "0" Then
            Return
        End If

        If Not _kensaku_subform.get検索条件セット.サービス種類リスト Is Nothing Then
            Dim xmlサービス種類class = _kensaku_subform.get検索条件セット.サービス種類リスト
            Dim sql_サービス As String = ""

            For Each xmlサービス種類 In xmlサービス種類class

                If Not xmlサービス種類.番号 = "15" AndAlso Not xmlサービス種類.番号 = "72" _
                        AndAlso Not xmlサービス種類.番号 = "78" Then
                    Continue For
                End If

                If "" = sql_サービス Then
                    sql_サービス = String.Format("[サービス種類] = '{0}'", xmlサービス種類.番号)
                Else
                    sql_サービス = sql_サービス & String.Format(" Or [サービス種類] = '{0}'", xmlサービス種類.番号)
                End If
            Next

            If Not "" = sql_サービス Then
                sqlString = sqlString & String.Format(" AND ( {0} OR [サービス種類] = '' OR [サービス種類] IS NULL ) ", sql_サービス)
            Else
                '項目として機能訓練はあるけれど、指定する種類に機能訓練はない場合
                sqlString = sqlString & " AND NOT EXISTS(SELECT * FROM T_サービス計画_提供_機能訓練計画書01_基本) "
            End If

            Return
        End If
        ' With no list, the same three numbers allow that type or an empty or NULL type; any other
        ' number appends the same NOT EXISTS.
        If _kensaku_subform.get検索条件セット.サービス種類番号 = "15" OrElse _kensaku_subform.get検索条件セット.サービス種類番号 = "72" _
                OrElse _kensaku_subform.get検索条件セット.サービス種類番号 = "78" Then

            sqlString = sqlString & String.Format(" AND ( [サービス種類] = '{0}' OR [サービス種類] = '' OR [サービス種類] IS NULL ) ", _kensaku_subform.get検索条件セット.サービス種類番号)
        Else
            '項目として機能訓練はあるけれど、指定する種類に機能訓練はない場合
            sqlString = sqlString & " AND NOT EXISTS(SELECT * FROM T_サービス計画_提供_機能訓練計画書01_基本) "
        End If

    End Sub

    ''' <summary>
    ''' The outer loop wraps the one input list, so it runs once. Each non-empty keyword becomes a
    ''' LIKE on the column, and the LIKEs are ORed. Keywords {"a","b%"} on メモ give " And
    ''' ([TABLE_NAME].[メモ] Like '%a%' Or [TABLE_NAME].[メモ] Like '%b[%]%') ". An empty list gives "".
    ''' </summary>
    Private Function make検索キーワードSQL(フィールド名 As String, 検索キーワードList_入力 As List(Of String), Optional isAnd追加 As Boolean = True) As String

        Dim s_or検索キーワード As String = ""
        For Each 検索キーワードList In New List(Of String)() {検索キーワードList_入力}

            For Each 検索キーワード In 検索キーワードList
                If Not "" = 検索キーワード Then

                    If Not "" = s_or検索キーワード Then
                        s_or検索キーワード = s_or検索キーワード & " Or "
                    End If
                    s_or検索キーワード = s_or検索キーワード & "[TABLE_NAME].[" & フィールド名 & "] Like '" & Make正規表現_SQLServer_Like句_検索文字列(検索キーワード) & "'"
                End If
            Next
        Next

        If Not "" = s_or検索キーワード Then
            s_or検索キーワード = CStr(IIf(isAnd追加, " And", "")) & " (" & s_or検索キーワード & ") "
        End If

        Return s_or検索キーワード
    End Function

    ''' <summary>
    ''' An empty target with exactly one job-type entry tests that entry. A non-empty target tests
    ''' the target. An empty target with several entries gives " And ([T].[f] = 'a' Or [T].[f] =
    ''' 'b')". An empty target with no entries gives "".
    ''' </summary>
    Private Function Set報告者検索SQL(検索対象 As String, 検索レコード As String, list職種 As List(Of String)) As String

        Dim s_And報告者 As String = ""
        Dim s_or職種 As String = ""

        If 検索対象 = "" And list職種.Count = 1 Then
            'データ閲覧時の氏名に対する検索
            s_And報告者 = s_And報告者 & String.Format("And [{0}].[{1}] = '{2}'", REPLACE_KEY_TABLE_NAME, 検索レコード, EscapeQuote(list職種(0)))
        ElseIf Not 検索対象 = "" Or (Not 検索対象 = "" And list職種.Count = 0) Then
            'データの入力者Coに対する検索
            s_And報告者 = s_And報告者 & String.Format("And [{0}].[{1}] = '{2}'", REPLACE_KEY_TABLE_NAME, 検索レコード, EscapeQuote(検索対象))
        ElseIf 検索対象 = "" And list職種.Count > 0 Then
            'データ閲覧時の職種選択肢リストに対する検索
            For index As Integer = 0 To list職種.Count - 1
                If index = 0 Then
                    s_or職種 = s_or職種 & String.Format(" And ([{0}].[{1}] = '{2}'", REPLACE_KEY_TABLE_NAME, 検索レコード, EscapeQuote(list職種(index)))
                Else
                    s_or職種 = s_or職種 & String.Format(" Or [{0}].[{1}] = '{2}'", REPLACE_KEY_TABLE_NAME, 検索レコード, EscapeQuote(list職種(index)))
                End If
            Next
            s_or職種 = s_or職種 & ")"
        End If

        Return s_And報告者 & s_or職種
    End Function

    ''' <summary>
    ''' Lists linked systems with display flag '1' that have at least one displayed custom item with
    ''' a non-empty ID, in ソート順 order. Load連携記録 reads 連携先ID, 連携ファイルID and 連携機器名称 from it.
    ''' </summary>
    Public Function GetSql_M_連携() As String

        Dim sql As New StringBuilder()
        sql.Append(" SELECT")
        sql.Append("     R.連携先ID")
        sql.Append("    ,R.連携ファイルID")
        sql.Append("    ,R.連携機器名称")
        sql.Append(" FROM")
        sql.Append("     M_連携 R")
        sql.Append(" WHERE")
        sql.Append("     R.表示フラグ = '1'")
        sql.Append(" AND EXISTS")
        sql.Append("     (")
        sql.Append("       SELECT")
        sql.Append("           *")
        sql.Append("       FROM")
        sql.Append("           M_連携_独自項目 D")
        sql.Append("       WHERE")
        sql.Append("           R.連携先ID       = D.連携先ID")
        sql.Append("       AND R.連携ファイルID = D.連携ファイルID")
        sql.Append("       AND D.表示フラグ     = '1'")
        sql.Append("       AND IsNull(D.独自項目_ID, '') != ''")
        sql.Append("     )")
        sql.Append(" ORDER BY")
        sql.Append("     R.ソート順")

        Return sql.ToString()
    End Function

End Class
