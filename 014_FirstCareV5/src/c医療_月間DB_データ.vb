' Holds one row of the medical monthly schedule tables, plus helpers that load, compare, save and
' convert such rows. Every public field is found by reflection through MyPublicFieldList, and that
' list drives loading, saving, cloning, equality and the change log, so adding a public field adds
' a column to all of them. WriteDB_介護スケジュールリストから保存 matches in-memory rows to the stored rows by
' 更新キー. It then appends the new rows, updates the changed ones and deletes stored rows absent from
' the list. The remaining members derive 療養費区分 categories and pick additional service codes from
' counts, companion type and same-building index.
Option Strict On
Imports System.Reflection
Imports FCLib

''' <summary>
''' One instance is one schedule row. Only its public fields are persisted; the underscore-prefixed
''' auto-properties are working values that are never saved.
''' </summary>
Public Class c医療_月間DB_データ

#Region " 定数・列挙 "

    ''' <summary>
    ''' Values count from 0 in declaration order, so 療養費Ⅱ３人以上 is 10 and 精神療養費Ⅲ３人以上 is 11. is同日日に３人以上
    ''' compares the stored text against these integers, so inserting or reordering members shifts
    ''' what it matches.
    ''' </summary>
    Enum en療養費区分
        未指定
        療養費Ⅰ
        療養費Ⅱ
        療養費Ⅲ
        精神療養費Ⅰ
        精神療養費Ⅱ
        精神療養費Ⅲ
        精神療養費Ⅳ
        情報提供療養費
        ターミナルケア療養費
        療養費Ⅱ３人以上
        精神療養費Ⅲ３人以上
        退院支援指導加算
        緊急訪問看護加算
        精神科緊急訪問看護加算
        管理療養費
    End Enum

    Enum en資格者区分
        未指定
        正看護師等
        理学療法士等
        作業療法士
        准看護師
        がんケア専門
        褥瘡ケア専門
    End Enum

    Enum en同行者区分
        未指定
        正看護師
        理学療法士等
        作業療法士
        准看護師
        看護補助者
        精神保健福祉士
    End Enum

    Enum en情報提供療養費区分
        未指定
        市区町村
        学校等
        医療機関
    End Enum

    Enum en時間外加算区分
        なし
        ajc
        深夜
    End Enum

    ''' <summary>
    ''' Holds only string constants and is MustInherit, so it is never instantiated. 同一日に２人 and
    ''' 同一建物_２人 share the same text, and 同一建物_３人以上 is "３人" rather than "３人以上".
    ''' </summary>
    Public MustInherit Class 療養費区分_定数
        Public Const サービスコード名_同一日に２人 As String = "２人"
        Public Const サービスコード名_同一日に３人以上 As String = "３人以上"
        Public Const サービスコード名_同一建物_１人 As String = "１人"
        Public Const サービスコード名_同一建物_２人 As String = "２人"
        Public Const サービスコード名_同一建物_３人以上 As String = "３人"
    End Class

#End Region

#Region " メンバー変数 「データベースを参照する必要のある変数、つまり保存するデータ」"

    Public ログ更新情報 As String
    Public 更新キー As String
    Public FK_メイン As String
    Public FK_利用者 As String
    Public 氏名 As String
    Public サービス開始日時 As Date
    Public サービス終了日時 As Date

    ''' <summary>
    ''' Stored as text. _療養費区分 converts it to and from en療養費区分, and every category check below reads
    ''' it through that property, except is同日日に３人以上.
    ''' </summary>
    Public 療養費区分 As String
    Public 資格者区分 As String

    Public 対象_サービス種類 As String
    Public 対象_サービスコード As String
    Public 対象_サービスコード名称 As String

    Public 難病複数回訪問加算 As Boolean
    Public 延長時間加算 As String
    Public 緊急訪問看護加算 As Boolean
    Public 長時間訪問看護加算 As Boolean
    Public 乳幼児加算 As Boolean
    Public 複数名訪問看護加算 As String
    ''' <summary>
    ''' Kept as text, unlike the integer working property _複数名訪問看護加算_回数.
    ''' </summary>
    Public 複数名訪問看護加算_回数 As String
    Public 訪問看護管理療養費 As String
    Public 退院時共同指導加算 As String
    Public 退院支援指導加算 As Boolean
    Public 在宅患者緊急時カンファレンス加算 As Boolean
    Public 体制加算_２４時間 As String
    Public 在宅患者連携指導加算 As Boolean
    ''' <summary>
    ''' Grows through ログ設定 and never holds more than its last 200 characters.
    ''' </summary>
    Public 処理ログ As String
    Public 夜間早朝加算 As Boolean
    Public 深夜加算 As Boolean
    Public 特別管理指導加算 As Boolean
    Public 特別管理加算 As String
    Public 精神科重症患者早期集中支援管理連携加算 As String
    Public 精神科複数回訪問加算 As Boolean
    Public 訪問看護情報提供療養費_区分 As String
    Public ターミナルケア療養費_区分 As String
    Public 看護介護職員連携強化加算 As Boolean
    Public 複数回訪問_同一建物区分 As String
    Public 複数名訪問_同一建物区分 As String

    Public 情報提供療養費2_提供した情報の概要 As String
    Public 情報提供療養費2_情報提供先の名称 As String
    Public 特別管理加算特例 As String

    ' 請求明細との対応（実績からプランへの上書きで、既存の明細行と照合する）
    Public 外部キー_請求明細 As String
    Public 外部キー_請求明細_毎__日付 As Date

    ''' <summary>
    ''' These are auto-properties, so their backing fields are private and GetFields leaves them out
    ''' of MyPublicFieldList. They are therefore neither saved nor loaded, and Clone has to copy
    ''' them explicitly.
    ''' </summary>
    Public Property Is既存スケジュール As Boolean '■ロードすると自動でTrueになる
    Public Property Is新規スケジュール As Boolean '■新規作成するとデフォルトでTrueになる

#End Region

#Region " メンバー変数 「保存されるデータだが使われない変数（意味のある変数）」"

#End Region

#Region " メンバー変数 「データベースを参照する必要のない変数（意味のある変数）」"

    '各担当者の更新情報の管理を行うのはスケジュールクラスではない
    '個々の変数はテーブルに保存されるが、その情報を参照するのはスケジュールクラスではない

    '●新規にスケジュールを作成した時点で月末日数だけ作成するのではなく、
    '　まず月初日分のデータだけ自動的に作成する。
    '●すなわち、
    ' ・保存されているデータを一行でもロードした段階で、各日付にデータをロードしなければならない
    ' ・画面上の顧客選択が変更された段階で、月初日からデータをロードしなければならない

#End Region

#Region " メンバー定数 "

    ''' <summary>
    ''' Whole minutes between start and end, passed as text through fc.ToInt. For example, 10:00 to
    ''' 11:30 gives a TotalMinutes of 90.
    ''' </summary>
    Public ReadOnly Property _Minute提供時間 As Integer
        Get
            Return fc.ToInt(CStr(サービス終了日時.Subtract(サービス開始日時).TotalMinutes), False)
        End Get
    End Property

    'テーブル名の取得（ACD_実績ログで参照されている）
    Public Shared ReadOnly Property _TBL名(予定または実績 As FCLib.en.プランまたは実績) As String
        Get
            ' 実績 selects the actual-results table; any other value selects the plan table.
            Return CStr(IIf(予定または実績 = FCLib.en.プランまたは実績.実績, "T_実績管理_医療_月間", "T_予定管理_医療_月間"))
        End Get
    End Property

    ''' <summary>
    ''' Builds a short label: the client's name from the cache, the start as a Japanese-era
    ''' date-time and the end time. A null date shows as "(不明)". ToString uses this label.
    ''' </summary>
    Public ReadOnly Property _aDebug As String
        Get
            Dim o取得データ As cCashRiyosya = mCashManager.Get利用者情報(Me.FK_利用者)
            Return o取得データ.simei & " " &
                "日時：" & CStr(IIf(mAdo.isNullDate(Me.サービス開始日時), "(不明)", fc.d日付関係.和暦YMDHM(Me.サービス開始日時))) &
                " ～ " & CStr(IIf(mAdo.isNullDate(Me.サービス終了日時), "(不明)", fc.d日付関係.時間HM(Me.サービス終了日時, False))) & " "
        End Get
    End Property

#End Region

#Region " Public Methods "

    Public Overrides Function ToString() As String
        Return String.Format("{0} {1} {2}", _
            _aDebug, _
            療養費区分, _
            対象_サービスコード _
        )
    End Function

    '=== 月間DBデータに合わせたランタイムメソッド ==========================
    'y変数は特に設けない。　MyPublicFieldListを実行し、fieldList(i変数番号)をやり取りする。
    Private Shared mPublicFieldList() As FieldInfo = {}
    ''' <summary>
    ''' Reflection runs once, on the first call. The initial empty array has UBound -1, which
    ''' triggers GetFields on a fresh instance; later calls reuse the cached array.
    ''' </summary>
    Public Shared ReadOnly Property MyPublicFieldList() As FieldInfo()
        Get
            If UBound(mPublicFieldList) < 0 Then mPublicFieldList = (New c医療_月間DB_データ).GetType.GetFields
            Return mPublicFieldList
        End Get
    End Property

    ''' <summary>
    ''' Returns the rows between the given week start and the end of that week start's month. Only
    ''' rows whose parent billing row has an FK_メイン beginning with the first 9 characters of this
    ''' FK_メイン plus the week start's year-month qualify. That parent row must not be in 状態 "試算", and
    ''' neither row may carry a deletion mark.
    ''' </summary>
    Public Function f_Get医療_前月最終週データ(ByVal w週初日 As Date, i予定or実績 As FCLib.en.プランまたは実績) As List(Of c医療_月間DB_データ)
        Dim ado As cAdo = fc.AdoObj_Seq
        Dim sql As String
        ' The month end is taken from the week start, so a week that begins in the previous month
        ' ends the range at that previous month's last day.
        Dim w月末日 As Date = fc.d日付関係.月末(w週初日)
        ' Quotes are doubled before formatting because the key is placed inside a LIKE literal.
        Dim wFk_メイン As String = Mid(Me.FK_メイン, 1, 9) & fc.d日付関係.西暦YM_Int(w週初日)

        Dim tbl請求 As String = c医療_請求_月単位情報._TBL名(i予定or実績)
        Dim tbl実績 As String = c医療_月間DB_データ._TBL名(i予定or実績)
        sql = "select B.* " &
            "FROM [{0}] AS B," &
            "(SELECT FK_メイン, 状態 FROM [{1}] WHERE (FK_メイン LIKE '{2}%') AND (状態 <> '{3}') AND (レコード削除情報 IS NULL)) AS A " &
            "where (B.サービス開始日時 BETWEEN '{4}' AND '{5}') AND (B.FK_メイン = A.FK_メイン) AND (レコード削除情報 IS NULL)"
        sql = String.Format(sql,
            tbl実績,
            tbl請求, Replace(wFk_メイン, "'", "''"), "試算",
            fc.d日付関係.西暦YMD(w週初日) & " 00:00:00",
            fc.d日付関係.西暦YMD(w月末日) & " 23:59:59"
        )
        ' Each result row becomes a new instance through LoadData_Ado, which marks it as existing.
        ado.GetRs_SelectAll("", sql, "")
        Dim lsコレクション As New List(Of c医療_月間DB_データ)
        Dim o As c医療_月間DB_データ
        Do Until ado.EOF
            o = New c医療_月間DB_データ
            o.LoadData_Ado(ado)
            lsコレクション.Add(o)
            ado.MoveNext()
        Loop
        Return lsコレクション
    End Function
    ''' <summary>
    ''' Returns an empty list when the schedule's week start falls in the same month as the
    ''' schedule. Otherwise it queries from the week start of the schedule month's first day. For
    ''' example, a schedule on a Wednesday 1st has a week start in the prior month, so the previous
    ''' month's tail of that week is loaded.
    ''' </summary>
    Public Function f_Get医療_前月最終週データ(ByVal iスケジュール As c医療_月間DB_データ, i予定or実績 As FCLib.en.プランまたは実績) As List(Of c医療_月間DB_データ)
        Dim wDate As Date = fc.d日付関係.週初日(iスケジュール.サービス開始日時)
        ' Only the month values from 西暦M_Int are compared here, not the years.
        If fc.d日付関係.西暦M_Int(wDate) = fc.d日付関係.西暦M_Int(iスケジュール.サービス開始日時) Then Return New List(Of c医療_月間DB_データ)
        Return Me.f_Get医療_前月最終週データ(fc.d日付関係.週初日(fc.d日付関係.月初(iスケジュール.サービス開始日時)), i予定or実績)
    End Function

    '同じフィールド名同士の値をコピーする
    Public Sub Clone(ByVal iOrgデータ As c医療_月間DB_データ)
        ' Copies every persisted public field by reflection, assigning the source's values to this
        ' instance.
        For Each f As FieldInfo In MyPublicFieldList
            f.SetValue(Me, f.GetValue(iOrgデータ))
        Next
        Me.Is新規スケジュール = iOrgデータ.Is新規スケジュール
        Me.Is既存スケジュール = iOrgデータ.Is既存スケジュール
        ' The copy carries over the source's update log.
        Me.ログ更新情報 = iOrgデータ.ログ更新情報
    End Sub

#End Region

#Region " Constructors "

    Public Sub New()
        '※入力区分はロード時に設定されます
        Me.Is新規スケジュール = True
        ' Format(3, "##") yields "3", the fixed medical service type.
        Me.対象_サービス種類 = Format(3, "##")    '医療＝３固定
    End Sub
    ''' <summary>
    ''' Runs the default constructor first, so a keyed instance is also flagged as new and gets
    ''' service type "3".
    ''' </summary>
    Public Sub New(iFK_利用者 As String, iFK_メイン As String)
        Me.New()
        Me.FK_利用者 = iFK_利用者
        Me.FK_メイン = iFK_メイン
    End Sub

#End Region

#Region " プロパティー "

    ''' <summary>
    ''' The mapping between stored text and the enum lives in Lib医療訪問看護; the category properties
    ''' further down all go through this getter.
    ''' </summary>
    Public Property _療養費区分() As en療養費区分
        Get
            Return Lib医療訪問看護.get療養費区分ForDBデータ(Me.療養費区分)
        End Get
        Set(ByVal Value As en療養費区分)
            Me.療養費区分 = Lib医療訪問看護.set療養費区分ForDBデータ(Value)
        End Set
    End Property

    Public ReadOnly Property is同日日に３人以上() As Boolean
        Get
            ' Reads the stored text directly as an integer instead of going through _療養費区分, so it
            ' matches only stored values of 10 or 11.
            Return (fc.ToInt(Me.療養費区分, False) = CInt(c医療_月間DB_データ.en療養費区分.療養費Ⅱ３人以上) Or fc.ToInt(Me.療養費区分, False) = CInt(c医療_月間DB_データ.en療養費区分.精神療養費Ⅲ３人以上))
        End Get
    End Property

    Public Property _機能強化型_区分 As String

    ''' <summary>月初日のサービスコード</summary>
    ''' <remarks>
    ''' 機能強化型2の折半計算では、月初日のサービスコードを元に計算している。
    ''' --なので加算無しは機能強化型3扱い
    ''' </remarks>
    Public ReadOnly Property 管理療養費_月初日のサービスコードコード As String
        Get
            ' The label must match exactly, including the numeric prefix; an empty or unknown
            ' label falls through to the default code, as the remark above describes.
            If Me._機能強化型_区分 = "2.機能強化型1" Then
                Return "B312"
            ElseIf Me._機能強化型_区分 = "3.機能強化型2" Then
                Return "B313"
            ElseIf Me._機能強化型_区分 = "4.機能強化型3" Then
                Return "B315"
            Else
                Return c月間スケジュール13_訪問看護.Code医療_訪問看護管理療養費１
            End If
        End Get
    End Property

    Public Property _基本療養費算定() As Boolean
    Public Property _Is算定OK_医療_日数制限() As Boolean

    Public Property _回数() As Integer
    Public Property _金額() As Integer
    Public Property _複数回訪問加算_回数() As Integer       'ここの入力値から難病複数回訪問加算をTrueにする
    Public Property _訪問看護管理療養費_回数() As Integer
    Public Property _幼児加算() As Boolean
    Public Property _乳幼児加算() As Boolean
    Public Property _夜間早朝加算() As Boolean
    Public Property _深夜加算() As Boolean
    Public Property _基本療養費Ⅲ_回数() As Integer
    Public Property _精神基本療養費Ⅳ_回数() As Integer
    Public Property _在宅患者連携指導加算() As Boolean
    Public Property _特別地域訪問看護加算() As Boolean
    Public Property _退院支援指導加算() As Boolean
    Public Property _２４時間体制加算_区分() As Integer
    Public Property _精神科複数回訪問加算_回数() As Integer
    Public Property _特別管理加算_区分() As Integer
    Public Property _退院時共同指導加算_区分() As Integer
    Public Property _特別管理指導加算_区分() As Integer
    Public Property _精神科重症患者早期集中支援管理連携加算() As Boolean = False
    Public Property _看護介護職員連携強化加算() As Boolean = False
    Public Property _在宅患者緊急時カンファレンス加算() As Boolean
    Public Property _複数名訪問看護加算() As String
    Public Property _複数名訪問看護加算_回数() As Integer
    Public Property _複数名訪問看護加算_1日内回数 As String
    Public Property _長時間訪問看護加算() As Boolean
    Public Property _長時間訪問看護加算_回数() As Integer
    Public Property _緊急訪問看護加算() As Boolean
    Public Property _複数回訪問_同一建物区分 As Integer
    Public Property _複数名訪問_同一建物区分 As Integer

#End Region

#Region " スケジュールデータ読込時に必要なメソッドとイベント"


    ''' <summary>
    ''' Joins the entries with "/", so ["a","b"] becomes "a/b", and appends that as one log entry. A
    ''' Nothing or empty list leaves 処理ログ untouched.
    ''' </summary>
    Public Sub ログ設定(iログ_リスト As List(Of String))
        If iログ_リスト Is Nothing OrElse iログ_リスト.Count = 0 Then Exit Sub
        Dim 更新情報 As String = ""
        For Each s更新情報 As String In iログ_リスト
            If "" <> 更新情報 Then 更新情報 &= "/"
            更新情報 &= s更新情報
        Next
        ログ設定(更新情報)
    End Sub
    Public Sub ログ設定(ByVal iログデータ As String)
        処理ログ = ログ設定(処理ログ, iログデータ)
    End Sub

    ''' <summary>
    ''' Prefixes the new entry with the current date and time, the login user and the computer name,
    ''' ending with "&gt;". Entries are separated by ChrW(27). Only the rightmost 200 characters
    ''' survive, so the oldest text is cut, possibly in the middle of an entry. A Nothing original
    ''' concatenates as empty.
    ''' </summary>
    Public Shared Function ログ設定(ByVal i元のログデータ As String, ByVal i追加ログ As String) As String
        '「処理ログ」を設定する
        Dim Now処理ログ As String = fc.d日付関係.西暦YMD(fc.d日付関係.当日(False)) & " " & _
            fc.d日付関係.時間HMS(fc.d日付関係.当日(False), False) & "." & _
            CStr(PropRes.LoginUser) & "." & _
            fc.nネットワーク関係.コンピュータ名() & ">"
        Now処理ログ &= i追加ログ
        '追加するとかなり長くなるので２００文字だけ残す
        Return Right(i元のログデータ & ChrW(27) & Now処理ログ, 200)
    End Function

    ''' <summary>
    ''' Fills all public fields from the current record, then flips the flags so the row counts as
    ''' existing. It always returns True.
    ''' </summary>
    Public Function LoadData_Ado(ByVal adoObj As cAdo) As Boolean
        adoObj.Load_1レコード(Me, MyPublicFieldList)
        Me.Is既存スケジュール = True
        Me.Is新規スケジュール = False
        Return True
    End Function

    ''' <summary>
    ''' Equality covers only the public fields, so the flags and working properties never affect it.
    ''' </summary>
    Public Function DataFieldsEqual(other As c医療_月間DB_データ) As Boolean
        Return cデータ_基本.DataFieldsEqual(Me, other, MyPublicFieldList)
    End Function

    ''' <summary>
    ''' With no original, it returns the single entry 【新規作成】. Otherwise it compares each public
    ''' field's ToString, treating Nothing as "", so Nothing and "" count as equal. Each difference
    ''' is recorded as name＝old→new. It returns Nothing, not an empty list, when nothing differs,
    ''' and callers test for Nothing.
    ''' </summary>
    Public Function Getフィールド更新情報(ByVal iOrgデータ As c医療_月間DB_データ) As List(Of String)
        If iOrgデータ Is Nothing Then Return New List(Of String)(New String() {"【新規作成】"})
        Dim w更新情報 As New List(Of String)
        For Each f As FieldInfo In MyPublicFieldList
            Dim value_next As String = "", value_org As String = ""
            If f.GetValue(Me) IsNot Nothing Then value_next = f.GetValue(Me).ToString()
            If f.GetValue(iOrgデータ) IsNot Nothing Then value_org = f.GetValue(iOrgデータ).ToString()
            If value_next <> value_org Then w更新情報.Add(f.Name & "＝" & value_org & "→" & value_next)
        Next
        If 0 < w更新情報.Count Then Return w更新情報 Else Return Nothing
    End Function

    Public Function SaveData_Ado(ByVal adoObj As cAdo) As Boolean
        ' 氏名 is refreshed from the client cache on every save, so whatever value the caller set is
        ' overwritten.
        Dim o取得データ As cCashRiyosya = mCashManager.Get利用者情報(Me.FK_利用者)
        Me.氏名 = o取得データ.simei
        adoObj.Save_1レコード(Me, MyPublicFieldList)
        Return True
    End Function

    ''' <summary>
    ''' Wraps the medical row in a care-style schedule that carries its key, owner, client, times
    ''' and service code. The care service type and office are taken from the visiting nursing
    ''' service settings. The medical data goes along as a clone, and the wrapper is marked as
    ''' loaded, not new.
    ''' </summary>
    Public Shared Function Make仮の介護訪問看護スケジュール(ByVal i医療_月間スケジュール As c医療_月間DB_データ) As c月間DB_データ
        Dim os As New c月間DB_データ
        With i医療_月間スケジュール
            os.更新キー = .更新キー
            os.FK_XXメイン = .FK_メイン
            os.FK_利用者 = .FK_利用者
            os.FK_サービス事業所 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(en.介護サービス種類ID.訪問看護)
            os.対象_サービス種類 = c請求_基本.Getサービス種類名称(en.介護サービス種類ID.訪問看護, en.Getサービス種類名称_オプション.番号つき, False)
            os.サービス開始日時 = .サービス開始日時
            os.サービス終了日時 = .サービス終了日時
            os.対象_サービスコード = .対象_サービスコード
            os.対象_サービスコード名称 = .対象_サービスコード名称
        End With
        os._医療_月間DB_データ = New c医療_月間DB_データ
        os._医療_月間DB_データ.Clone(i医療_月間スケジュール)
        os.Is新規スケジュール = False
        os.IsLoad = True
        Return os
    End Function

    ''' <summary>
    ''' Two rows match when both start and end times are equal; every other field is ignored.
    ''' </summary>
    Public Shared Function Isスケジュール_一致(x As c医療_月間DB_データ, y As c医療_月間DB_データ) As Boolean
        If x.サービス開始日時 <> y.サービス開始日時 Then Return False
        If x.サービス終了日時 <> y.サービス終了日時 Then Return False
        Return True
    End Function

    ''' <summary>
    ''' List(Of c医療_月間DB_データ)をList(Of c月間DB_データ)にコピーする
    ''' </summary>
    ''' <remarks>
    ''' 月間計算13をロードする際に使われる
    ''' </remarks>
    Public Shared Sub ReadDB_介護スケジュールリストへ追加(i医療_月間スケジュール_リスト As List(Of c医療_月間DB_データ), io月間DBスケジュール_リスト As List(Of c月間DB_データ))
        ' Each medical row is appended as a new wrapper; the target list is not cleared first.
        For Each o As c医療_月間DB_データ In i医療_月間スケジュール_リスト
            io月間DBスケジュール_リスト.Add(Make仮の介護訪問看護スケジュール(o))
        Next
    End Sub

    ''' <summary>
    ''' i医療データ_リストの内容をデータベースに書き込む
    ''' </summary>
    ''' <remarks>
    ''' スケジュールの変更を保存するルーチンの介護版を作った場合、元にする
    ''' スケジュールの変更を保存するルーチンは「タイミングとストレス回避」として医療データに対する変更はすべて「基本情報詳細属性」に保持する。
    ''' 削除したデータが介護データに同じものが含まれる場合、３重ループだからね。
    ''' </remarks>
    Public Shared Sub WriteDB_介護スケジュールリストから保存(adoObj As cAdo, i予定または実績 As FCLib.en.プランまたは実績, iFK_メイン As String, i医療データ_リスト As List(Of c医療_月間DB_データ))
        '以下、基本詳細の更新_SubKey1＝詳細属性.Text_Key_T_予定管理_介護_月間 が行われていた個所へコピーする

        For Each o As c医療_月間DB_データ In i医療データ_リスト
            ' Every row is bound to the given FK_メイン before the comparison with stored data, so
            ' those saved rows use this key.
            o.FK_メイン = iFK_メイン
            For Each o2 As c医療_月間DB_データ In i医療データ_リスト
                ' Each row meets itself in the inner loop; only pairs of different instances with
                ' the same 更新キー trigger the debug stop.
                If o.Equals(o2) Then '（注）要素は一致しない（クラスの異なるインスタンスなので）
                ElseIf o.更新キー = o2.更新キー Then
                    If fc._IsDebug() Then
                        MsgBox("スケジュールの更新キーが重複！")
                        Stop
                    End If
                End If
            Next
        Next
        '更新するデータを更新処理の判断の為にコピー
        '更新するのに十分なデータがもう一つあればよいのだが、更新の判断に成功した場合と内容に変化がある場合の場合分けが必要なので、生成して実行する
        Dim Lsコレクション As New List(Of c医療_月間DB_データ)
        ' Works on a copy so that matched rows can be removed, leaving only the rows to append.
        For Each oデータ As c医療_月間DB_データ In i医療データ_リスト
            Lsコレクション.Add(oデータ)
        Next
        Dim ls更新対象 As New List(Of c医療_月間DB_データ)
        Dim ls新規作成 As New List(Of c医療_月間DB_データ)
        ' Walks every stored row under this FK_メイン. A row whose key is found in memory is dropped
        ' from the append list, and it is queued for update only when some field differs. A stored
        ' row with no match is queued in ls新規作成, which is later deleted.
        For Each ado As cAdo In New SelectAll(c医療_月間DB_データ._TBL名(i予定または実績), String.Format("[FK_メイン] = '{0}'", Replace(iFK_メイン, "'", "''")), "", adoObj)
            Dim o時刻pos As New c医療_月間DB_データ
            o時刻pos.LoadData_Ado(ado)
            Dim bFound As Boolean = False
            For Each os As c医療_月間DB_データ In i医療データ_リスト
                If os.更新キー = o時刻pos.更新キー Then
                    'テーブルの更新情報をいったんメモリに全部読み込む
                    Dim lsログ更新情報 As List(Of String) = os.Getフィールド更新情報(o時刻pos)
                    If lsログ更新情報 IsNot Nothing Then
                        'メモリの更新情報とデータベース上の更新情報を突き合わせ、ログを有効にして更新を行うリストに登録する
                        os.ログ設定(lsログ更新情報)
                        ls更新対象.Add(os)
                    End If
                    Lsコレクション.Remove(os)
                    bFound = True
                    Exit For
                End If
            Next
            If Not bFound Then
                ls新規作成.Add(o時刻pos)
            End If
        Next

        If 0 < Lsコレクション.Count Then
            ' Rows never seen in storage are appended, each with "<追加>" added to its update log.
            For Each adoNEW As cAdo In New SelectAppend(c医療_月間DB_データ._TBL名(i予定または実績), adoObj)
                For Each os As c医療_月間DB_データ In Lsコレクション
                    adoNEW.Append()
                    os.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型(os.ログ更新情報, "<追加>")
                    os.SaveData_Ado(adoNEW)
                Next
            Next
        End If
        If 0 < ls更新対象.Count Then
            'まず更新リストに該当するレコードを読み込む
            Dim In_str As New cSqlString
            For Each oKOSHIN As c医療_月間DB_データ In ls更新対象
                In_str.Add(oKOSHIN.更新キー, "'", ",", "")
            Next
            ' Each selected record is matched back to its in-memory row by 更新キー before saving.
            For Each ado As cAdo In New SelectUpdate(c医療_月間DB_データ._TBL名(i予定または実績), In_str.Text("更新キー", False, False), adoObj)
                For Each os As c医療_月間DB_データ In ls更新対象
                    If os.更新キー = ado.GetString("更新キー") Then
                        os.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型(os.ログ更新情報, "<更新 「処理ログ」参照>")
                        os.SaveData_Ado(ado)
                        Exit For
                    End If
                Next
            Next
        End If
        ' Stored rows missing from the in-memory list are physically deleted by key.
        If 0 < ls新規作成.Count Then
            Dim In_str As New cSqlString
            For Each os As c医療_月間DB_データ In ls新規作成
                In_str.Add(os.更新キー, "'", ",", "")
            Next
            Dim adoDEL As cAdo = Nothing
            For Each adoDEL In New SelectUpdate(c医療_月間DB_データ._TBL名(i予定または実績), In_str.Text("更新キー", False, False), adoObj)
                For Each os As c医療_月間DB_データ In ls新規作成
                    If os.更新キー = adoDEL.GetString("更新キー") Then
                        adoDEL.PhysicalDelete()
                        Exit For
                    End If
                Next
            Next
            ' Update is called once, after the loop, on the last cursor from the enumeration; it
            ' is skipped when the loop never ran.
            If adoDEL IsNot Nothing Then adoDEL.Update()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the medical list from scratch. Only wrappers that carry medical data contribute,
    ''' and each contributes a clone flagged as existing, so later saves treat these rows as
    ''' updates, not appends.
    ''' </summary>
    Public Shared Sub Resetフラグ_医療スケジュール(i月間DB_データ_リスト As List(Of c月間DB_データ), io医療_月間スケジュール_リスト As List(Of c医療_月間DB_データ))
        io医療_月間スケジュール_リスト.Clear()
        For Each o月間DB_データ As c月間DB_データ In i月間DB_データ_リスト
            If o月間DB_データ._医療_月間DB_データ IsNot Nothing Then
                Dim o医療co As New c医療_月間DB_データ
                o医療co.Clone(o月間DB_データ._医療_月間DB_データ)
                o医療co.Is既存スケジュール = True
                o医療co.Is新規スケジュール = False
                io医療_月間スケジュール_リスト.Add(o医療co)
            End If
        Next
    End Sub

#End Region

#Region " データ定義 「特殊を要するデータ」 "

    ''' <summary>
    ''' True for the four psychiatric categories plus 精神療養費Ⅲ３人以上.
    ''' </summary>
    Public ReadOnly Property is精神基本療養費() As Boolean
        Get
            Select Case _療養費区分
                Case en療養費区分.精神療養費Ⅰ, en療養費区分.精神療養費Ⅱ, en療養費区分.精神療養費Ⅲ, en療養費区分.精神療養費Ⅳ, en療養費区分.精神療養費Ⅲ３人以上
                    Return True
                Case Else
                    Return False
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Checks only the code passed in, against the psychiatric under-30-minute codes; no field of
    ''' this instance is used.
    ''' </summary>
    Public ReadOnly Property is精神30分未満(serviceCode As String) As Boolean
        Get
            Select Case serviceCode
                Case c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ正看３_30分未満,
                     c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ正看４_30分未満,
                     c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅠＯＴ３_30分未満,
                     c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅠＯＴ４_30分未満,
                     c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ准看３_30分未満,
                     c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ准看４_30分未満,
                     c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ正看３_30分未満,
                     c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ正看４_30分未満,
                     c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅢＯＴ３_30分未満,
                     c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅢＯＴ４_30分未満,
                     c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ准看３_30分未満,
                     c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ准看４_30分未満,
                     "A321", "A323", "A331", "A333", "A341", "A343"
                    Return True
            End Select
            Return False
        End Get
    End Property

    '注記：　例え対象サービスコードが上記に該当せず、スケジュールが単独スケジュールである場合、下記もTrueとなる
    Public ReadOnly Property is単独算定可能スケジュール() As Boolean
        Get
            ' The six categories here are the four in is単独算定可能加算 plus the two in
            ' is情報提供療養費orターミナルケア療養費.
            Return (_療養費区分 = en療養費区分.情報提供療養費 OrElse _療養費区分 = en療養費区分.ターミナルケア療養費 OrElse _療養費区分 = en療養費区分.退院支援指導加算 OrElse
                _療養費区分 = en療養費区分.緊急訪問看護加算 OrElse
                _療養費区分 = en療養費区分.精神科緊急訪問看護加算 OrElse _療養費区分 = en療養費区分.管理療養費)
        End Get
    End Property

    '注記：　対象サービスコードをチェックしない
    Public ReadOnly Property is情報提供療養費orターミナルケア療養費() As Boolean
        Get
            Return (_療養費区分 = en療養費区分.情報提供療養費 OrElse _療養費区分 = en療養費区分.ターミナルケア療養費)
        End Get
    End Property

    '注記：　例え対象サービスコードが上記に該当せず、スケジュールが単独スケジュールである場合、下記もTrueとなる
    Public ReadOnly Property is単独算定可能加算() As Boolean
        Get
            Return (_療養費区分 = en療養費区分.緊急訪問看護加算 OrElse _療養費区分 = en療養費区分.精神科緊急訪問看護加算 OrElse
                _療養費区分 = en療養費区分.退院支援指導加算 OrElse _療養費区分 = en療養費区分.管理療養費)
        End Get
    End Property

    Public ReadOnly Property is療養費ⅡOr精神Ⅲ() As Boolean
        Get
            Return (_療養費区分 = en療養費区分.療養費Ⅱ OrElse _療養費区分 = en療養費区分.療養費Ⅱ３人以上 OrElse _療養費区分 = en療養費区分.精神療養費Ⅲ OrElse _療養費区分 = en療養費区分.精神療養費Ⅲ３人以上)
        End Get
    End Property

    '複数名訪問看護加算のコードを返す、複数訪問加算を同日に複数スケジュールとする場合、呼応する
    Public Function get複数名訪問加算コードby回数_正看護師() As String
        ' The default code applies unless 1日内回数 is exactly "2" or "3"; the other three
        ' companion-specific functions below follow the same pattern.
        Dim wCode As String = c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算看
        Select Case Me._複数名訪問看護加算_1日内回数
            Case "2" : wCode = "A400"
            Case "3" : wCode = "A401"
        End Select
        Return wCode
    End Function
    '複数名訪問看護加算のコードを返す、複数訪問加算を同日に複数スケジュールとする場合、呼応する
    Public Function get複数名訪問加算コードby回数_准看護師() As String
        Dim wCode As String = c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算准看
        Select Case Me._複数名訪問看護加算_1日内回数
            Case "2" : wCode = "A402"
            Case "3" : wCode = "A403"
        End Select
        Return wCode
    End Function
    '複数名訪問看護加算のコードを返す、複数訪問加算を同日に複数スケジュールとする場合、呼応する
    Public Function get複数名訪問加算コードby回数_ＯＴ() As String
        Dim wCode As String = c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算ＯＴ
        Select Case Me._複数名訪問看護加算_1日内回数
            Case "2" : wCode = "A407"
            Case "3" : wCode = "A408"
        End Select
        Return wCode
    End Function
    '複数名訪問看護加算のコードを返す、複数訪問加算を同日に複数スケジュールとする場合、呼応する
    Public Function get複数名訪問加算コードby回数_看護補助者() As String
        Dim wCode As String = "A404"
        Select Case Me._複数名訪問看護加算_1日内回数
            Case "2" : wCode = "A405"
            Case "3" : wCode = "A406"
        End Select
        Return wCode
    End Function

    '診療区分＝精神科訪問看護基本療養費Ⅰ、またはⅡ
    '同一建物の居住者に対する加算
    Public Function get複数回訪問加算コード(ByVal i複数回訪問加算_回数 As Integer, ByVal i同一建物居住者 As Integer, Optional ByVal is精神 As Boolean = False) As String
        ' A count of 3 or more selects one row of four codes, a count of 2 another, and any lower
        ' count returns "". The same-building index then picks the column. For example,
        ' non-psychiatric with count 2 and index 1 gives "A153".
        Dim sCode As String() = {""}
        Dim sCode1 As String = ""
        If is精神 Then
            If 3 <= i複数回訪問加算_回数 Then
                sCode = {"A672", "A676", "A677", "A678"}
            ElseIf 2 = i複数回訪問加算_回数 Then
                sCode = {"A671", "A673", "A674", "A675"}
            Else
                Return ""
            End If
        Else
            '049  2  A150 2AA0 複数回訪問加算Ⅱ 注１
            '049  2  A155 2ACS 複数回訪問加算Ⅱ（同一建物居住者の上限２人）
            '049  2  A156 2ACT 複数回訪問加算Ⅱ（同一建物居住者の上限３人）
            '049  2  A157 2ACU 複数回訪問加算Ⅱ（同一建物居住者の上限４人）
            '049  2  A158 2ACV 複数回訪問加算Ⅱ（同一建物居住者の上限５人）
            If 3 <= i複数回訪問加算_回数 Then
                sCode = {c月間スケジュール13_訪問看護.Code医療_難病複数回訪問加算３, "A156", "A157", "A158"}
            ElseIf 2 = i複数回訪問加算_回数 Then
                sCode = {c月間スケジュール13_訪問看護.Code医療_難病複数回訪問加算２, "A153", "A154", "A155"}
            Else
                Return ""
            End If
        End If
        ' An index below 0 or above 3 yields "".
        If 0 <= i同一建物居住者 AndAlso i同一建物居住者 < sCode.Count Then sCode1 = sCode(i同一建物居住者)
        Return sCode1
    End Function


    '複数名訪問看護加算のコードを返す
    '同一建物の居住者に対する加算
    Public Function get複数名訪問加算コード(ByVal is精神 As Boolean, ByVal i同行者区分 As String, ByVal i同一建物居住者 As Integer) As String
        ' Companion types are the single characters 正, 理, 作, 准, 補, 二 and 精; any other value keeps
        ' the one-element array, which yields "". For example, 准 with 1日内回数 "3" and index 2 gives
        ' "A428".
        Dim sCode As String() = {""}
        Dim sCode1 As String = ""
        ' For 正, 1日内回数 matters only when is精神 is True; 理, 補 and 精 never consult it.
        If i同行者区分 = "正" Then
            If is精神 Then
                Select Case _複数名訪問看護加算_1日内回数
                    Case "2"
                        sCode = New String() {"A400", "A414", "A415", "A416"}
                    Case "3"
                        sCode = New String() {"A401", "A417", "A418", "A419"}
                    Case Else
                        sCode = New String() {c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算看, "A411", "A412", "A413"}
                End Select
            Else
                sCode = New String() {c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算看, "A411", "A412", "A413"}
            End If
        ElseIf i同行者区分 = "理" Then
            sCode = New String() {c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算ＰＴ等, "A454", "A455", "A456"}
        ElseIf i同行者区分 = "作" Then
            Select Case _複数名訪問看護加算_1日内回数
                Case "2"
                    sCode = New String() {"A407", "A464", "A465", "A466"}
                Case "3"
                    sCode = New String() {"A408", "A467", "A468", "A469"}
                Case Else
                    sCode = New String() {c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算ＯＴ, "A461", "A462", "A463"}
            End Select
        ElseIf i同行者区分 = "准" Then
            Select Case _複数名訪問看護加算_1日内回数
                Case "2"
                    sCode = New String() {"A402", "A424", "A425", "A426"}
                Case "3"
                    sCode = New String() {"A403", "A427", "A428", "A429"}
                Case Else
                    sCode = New String() {c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算准看, "A421", "A422", "A423"}
            End Select
        ElseIf i同行者区分 = "補" Then
            sCode = New String() {c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算補助者, "A431", "A432", "A433"}
        ElseIf i同行者区分 = "二" Then
            Select Case _複数名訪問看護加算_1日内回数
                Case "2"
                    sCode = New String() {"A405", "A444", "A445", "A446"}
                Case "3"
                    sCode = New String() {"A406", "A447", "A448", "A449"}
                Case Else
                    sCode = New String() {"A404", "A441", "A442", "A443"}
            End Select
        ElseIf i同行者区分 = "精" Then
            sCode = New String() {c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算精神福祉士, "A451", "A452", "A453"}
        Else
        End If
        ' As in get複数回訪問加算コード, an index outside 0 to 3 yields "".
        If 0 <= i同一建物居住者 AndAlso i同一建物居住者 < sCode.Count Then sCode1 = sCode(i同一建物居住者)
        Return sCode1
    End Function
#End Region

End Class
