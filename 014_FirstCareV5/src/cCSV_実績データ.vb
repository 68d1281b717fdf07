' Collects service-record rows that match a set of search conditions held in shared DlgCsv*
' fields, turns each row into one instance of this class, sorts them and writes them out as a CSV
' file. Exec実績データCSV_出力 must run first: it queries the monthly record table, optionally adds
' plan-based medical home-nursing rows, and sorts through the nested comparer, which reads the
' shared sort fields at compare time. CSVデータ_書出し then writes a header from GetCSVHeader and one
' line per instance from GetCSVBody, and clears the list. The shared dialog methods fill or reset
' the dialog controls, using the saved values in PropIni.
Option Explicit On
Option Strict On
Imports FCLib
Imports FcLicense

''' <summary>
''' 実績CSVデータ出力用クラス
''' </summary>
''' <remarks></remarks>
Public Class cCSV_実績データ

    ''' <summary>
    ''' Chains up to three sort keys with their orders from DlgCsvSort1..3. Because those shared
    ''' fields are read on every comparison, they must be set before Exec実績データCSV_出力 calls Sort. A
    ''' Nothing instance sorts before any non-Nothing one.
    ''' </summary>
    Private Class CSV_実績データ_ソート
        Implements System.Collections.Generic.IComparer(Of cCSV_実績データ)

        Public Function Compare(x As cCSV_実績データ, y As cCSV_実績データ) As Integer Implements IComparer(Of cCSV_実績データ).Compare
            If x Is Nothing AndAlso y Is Nothing Then
                Return 0
            ElseIf x Is Nothing AndAlso y IsNot Nothing Then
                Return -1
            ElseIf x IsNot Nothing AndAlso y Is Nothing Then
                Return 1
            Else
                ' Key 2 is consulted only when key 1 ties, and key 3 only when keys 1 and 2 both
                ' tie. For example, with key 1 = 開始日・日時 and key 2 = フリガナ, two rows with the same
                ' start time are ordered by reading.
                Dim result = cCSV_実績データ.ソート請負Sub(x, y, cCSV_実績データ.DlgCsvSort1, cCSV_実績データ.DlgCsvSort1Order)
                If 0 <> result Then
                    Return result
                Else
                    result = cCSV_実績データ.ソート請負Sub(x, y, cCSV_実績データ.DlgCsvSort2, cCSV_実績データ.DlgCsvSort2Order)
                    If 0 <> result Then
                        Return result
                    Else
                        result = cCSV_実績データ.ソート請負Sub(x, y, cCSV_実績データ.DlgCsvSort3, cCSV_実績データ.DlgCsvSort3Order)
                        If 0 <> result Then
                            Return result
                        Else
                            Return 0
                        End If
                    End If
                End If
            End If
        End Function
    End Class

    Public Shared CsvJokenList As String
    Public Shared CsvJokenListSort As String
    ''' <summary>
    ''' Search conditions shared by all instances and read by Exec実績データCSV_出力 and by the comparer.
    ''' DlgCsvService holds the selected service combo id: "0" turns the service-type filter off,
    ''' and a value that converts to 3 selects the medical home-nursing path.
    ''' </summary>
    Public Shared DlgCsvService As String
    ''' <summary>
    ''' Record-level insurance filter in the first pass. 0 drops users whose insurance is 予防 or
    ''' 事業対象, 1 keeps only 予防, and 3 keeps only 総合事業 service types. Any other value applies no
    ''' filter.
    ''' </summary>
    Public Shared DlgCsvKyotakuType As Integer
    Public Shared DlgCsvSiteiKikan As Boolean
    Public Shared DlgCsvSiteiNengetu As Boolean
    Public Shared DlgCsvSiteiKijitu As Boolean
    ''' <summary>
    ''' With SiteiNengetu set, the period runs from the first day of DlgCsvNengetu over
    ''' DlgCsvKikanSu months. Otherwise it runs from DlgCsvKaisiBi to the end of DlgCsvSyuryoBi.
    ''' None of these is used unless DlgCsvSiteiKikan is set.
    ''' </summary>
    Public Shared DlgCsvKaisiBi As Date
    Public Shared DlgCsvSyuryoBi As Date
    Public Shared DlgCsvNengetu As Date
    Public Shared DlgCsvKikanSu As Integer
    Public Shared DlgCsvSiteiYuko As Boolean
    Public Shared DlgCsvYuko As String
    Public Shared DlgCsvSiteiYokaigodo As Boolean
    Public Shared DlgCsvYokaigodo As String
    Public Shared DlgCsvSiteiHokensya As Boolean
    Public Shared DlgCsvHokensya As String
    Public Shared DlgCsvSiteiRiyosya As Boolean
    Public Shared DlgCsvRiyosya As String
    Public Shared DlgCsvSiteiSeibetu As Boolean
    Public Shared DlgCsvSeibetu As String
    Public Shared DlgCsvSiteiJigyosyo As Boolean
    Public Shared DlgCsvJigyosyo As String
    ''' <summary>
    ''' Each sort key is one of the field names listed in 検索条件の最新の値設定. "なし" still orders by フリガナ.
    ''' </summary>
    Public Shared DlgCsvSort1 As String
    Public Shared DlgCsvSort1Order As FCLib.en.ソート順
    Public Shared DlgCsvSort2 As String
    Public Shared DlgCsvSort2Order As FCLib.en.ソート順
    Public Shared DlgCsvSort3 As String
    Public Shared DlgCsvSort3Order As FCLib.en.ソート順

    ''' <summary>
    ''' Per-row values. Each instance is one CSV body line, and GetCSVBody reads these fields
    ''' directly.
    ''' </summary>
    Private FK_利用者 As String
    Private サービス開始日時 As DateTime
    Private サービス終了日時 As DateTime
    Private 対象_サービス種類 As String
    Private 対象_サービスコード As String
    Private 対象_FK_サービス事業者 As String
    Private 事業所番号 As String
    Private 名称 As String
    ''' <summary>
    ''' The rental-item fields are filled only for service types 17 and 67. Other rows keep the
    ''' defaults: Nothing for strings and 0 for numbers.
    ''' </summary>
    Private 対象_17_商品コード As String
    Private 対象_17_貸与品の種類 As String
    Private 対象_17_貸与品の価格 As Integer
    Private 対象_17_商品名 As String
    Private 対象_17_運搬費 As Integer
    Private 氏名 As String
    Private フリガナ As String
    Private 生年月日 As Date
    Private 年齢 As Integer
    Private 性別 As String
    Private 郵便番号 As String
    Private 住所 As String
    Private TEL As String
    Private 保険者番号 As String
    Private 被保険者番号 As String
    Private 要介護度 As String
    ''' <summary>
    ''' Set only under the 小規模多機能 license, and only for the service types listed in Exec実績データCSV_出力.
    ''' </summary>
    Private 小規模多機能_サービス種別 As en.小規模多機能サービス種別
    ''' <summary>
    ''' Filled only when the record is a non-insurance schedule. Otherwise the count and amount stay
    ''' 0.
    ''' </summary>
    Private 保険外サービス_名称 As String
    Private 保険外サービス_回数 As Integer
    Private 保険外サービス_金額 As Integer

    '医療訪問看護
    Private 医療訪問看護_療養費区分 As String
    ''' <summary>
    ''' The medical home-nursing fields are filled only by the second, plan-based pass. Rows from
    ''' the first pass leave them as Nothing.
    ''' </summary>
    Private 医療訪問看護_保険種類 As String
    Private 医療訪問看護_保険者番号 As String
    Private 医療訪問看護_記号_番号 As String
    Private 医療訪問看護_公費制度名称1 As String
    Private 医療訪問看護_公費負担者番号1 As String
    Private 医療訪問看護_公費受給者番号1 As String
    Private 医療訪問看護_公費制度名称2 As String
    Private 医療訪問看護_公費負担者番号2 As String
    Private 医療訪問看護_公費受給者番号2 As String
    Private 医療訪問看護_公費制度名称3 As String
    Private 医療訪問看護_公費負担者番号3 As String
    Private 医療訪問看護_公費受給者番号3 As String

    ''' <summary>
    ''' Built by Exec実績データCSV_出力 and consumed by CSVデータ_書出し, which sets it to Nothing after a write
    ''' or when the write is declined.
    ''' </summary>
    Public 実績CSVデータ_リスト As List(Of cCSV_実績データ)
    ''' <summary>
    ''' When set together with the office filter, the office condition becomes an OR over every own
    ''' office per service type, instead of the single chosen office.
    ''' </summary>
    Public Shared Is自社の実績のみ出力する As Boolean


    ''' <summary>
    ''' Runs two passes. The first reads T_実績管理_居宅_月間 with a SQL filter, then filters each row in
    ''' memory against the user's insurance. The second reads the medical monthly table, and only
    ''' when both isIncludeJisekiOnly and isSum計画実績系列 are set. The combined list is then sorted.
    ''' formx drives cancellation and progress; when it is Nothing neither happens. Cancelling exits
    ''' before sorting, so the list keeps the rows gathered so far, unsorted.
    ''' </summary>
    Public Sub Exec実績データCSV_出力(formx As d印刷中, lblMsg As Label, pBar As ProgressBar)

        Me.実績CSVデータ_リスト = New List(Of cCSV_実績データ)

        ' sqlWhere starts empty. The service block either opens a parenthesised OR group or writes
        ' [更新キー] Is Not Null, so every later clause can begin with " And".
        Dim sqlWhere As String = ""
        Dim sqlFrom As String
        Dim sqlOrder As String

        Dim adoExec As cAdo = fc.AdoObj_Seq
        Dim isSum計画実績系列 As Boolean = False
        Dim isIncludeJisekiOnly As Boolean = False
        Dim sql実績Only As String = ""
        Dim strKaisiBi As Date
        Dim strSyuryoBi As Date
        Dim list請求月単位情報 As List(Of c請求_月単位情報)
        Dim kyotakuKeikakuWhere As String = ""

        'サービス種類指定　＝　「なし」以外　の場合
        If "0" <> DlgCsvService Then
            '居宅サービス種の項目を「予防＊＊サービス種類名」の形にする
            Dim service予防 As String = c請求_基本.Get居宅To予防_サービス種類(Mid(DlgCsvService, 1, 2))
            '複合型サービス版のとき　79 看護小規模多機能　
            Dim conditions複合型サービス As String = ""
            ' The 複合型 license adds 79. Otherwise the 小規模多機能 license adds 68 and 69, matching the
            ' combo labels that say those short-stay codes are included.
            If fc_.Is複合型サービス版_認証済み OrElse Is小規模多機能版_認証済み Then
                If fc_.Is複合型サービス版_認証済み Then
                    conditions複合型サービス = $" Or SubString([対象_サービス種類], 1, 2) = '79'"
                Else '小規模多機能版
                    conditions複合型サービス = $" Or SubString([対象_サービス種類], 1, 2) = '68' Or SubString([対象_サービス種類], 1, 2) = '69'"
                End If
            End If
            ' The parentheses keep the OR chain grouped, so each " And" clause added later applies
            ' to every alternative.
            sqlWhere = "(" & sqlWhere
            sqlWhere = $"{sqlWhere} SubString([対象_サービス種類], 1, 2) = '{Mid(DlgCsvService, 1, 2)}' Or SubString([対象_サービス種類], 1, 2) = '{service予防}'{conditions複合型サービス} "
            '
            '総合支援サービスでも出す
            Dim listサービス種類 As String() = c請求_基本.Get居宅Or予防To総合支援_サービス種類すべて(Mid(DlgCsvService, 1, 2))
            Dim sb = New Text.StringBuilder
            For Each work As String In listサービス種類
                sb.Append($" Or SubString([対象_サービス種類], 1, 2) = '{work}'")
            Next
            sqlWhere &= sb.ToString
            sqlWhere &= ")"
            '医療訪問看護
            If 3 = fc.ToInt(DlgCsvService, False) Then isIncludeJisekiOnly = True
        Else '「なし」の場合
            '計画書を作成しないサービスでも対象として出力する
            sqlWhere = $"{sqlWhere} [更新キー] Is Not Null"
            '医療訪問看護
            If m認証.Is医療訪問看護 AndAlso DlgCsvKyotakuType <> 3 Then isIncludeJisekiOnly = True
        End If

        ' When no period is chosen, both dates stay at the Date default. They are passed as is to
        ' makeList請求_月単位情報, which adds a date range only when neither is a null date.
        strKaisiBi = Nothing
        strSyuryoBi = Nothing
        If dlgCsvSiteiKikan = True Then
            If dlgCsvSiteiNengetu = True Then
                strKaisiBi = d日付関係.月初(dlgCsvNengetu)
                ' The end month comes from 翌月または前月 moved by DlgCsvKikanSu. DateSerial with day 0
                ' then gives the last day of the month before it. For example, if the moved date
                ' falls in May, the end becomes April 30 at 23:59:59.
                strSyuryoBi = d日付関係.翌月または前月(strKaisiBi, dlgCsvKikanSu)
                strSyuryoBi = DateJp.CDate(CStr(DateSerial(d日付関係.西暦Y_Int(strSyuryoBi), d日付関係.西暦M_Int(strSyuryoBi), 0)) & " 23:59:59")
            Else
                strKaisiBi = dlgCsvKaisiBi
                ' Extending the end date to 23:59:59 lets Between include records that start at
                ' any time on the last day.
                strSyuryoBi = DateJp.CDate(d日付関係.西暦YMD(dlgCsvSyuryoBi) & " 23:59:59")
            End If
            ' Only the start time decides membership. A record starting inside the period and
            ' ending after it is still included.
            sqlWhere = sqlWhere & $" And ([サービス開始日時] Between '{strKaisiBi}' And '{strSyuryoBi}')"
        End If

        '利用者
        If dlgCsvSiteiRiyosya = True AndAlso dlgCsvRiyosya <> "" Then sqlWhere = sqlWhere & $" And ([FK_利用者] = '{Replace(dlgCsvRiyosya, "'", "''")}')"

        '請求月単位情報（リスト）：計画IDを取得するため
        'スケジュール分のサービスコードを再計算するときに指定する
        list請求月単位情報 = makeList請求_月単位情報(strKaisiBi, strSyuryoBi)

        ' This snapshot is taken before the office clause is added. The plan-based medical pass is
        ' therefore filtered by service, period and user, but never by office.
        kyotakuKeikakuWhere = sqlWhere   '計画書を作成しないサービスで検索する

        ' The second pass runs by default. It is switched off only when a single office is chosen
        ' that is not the own office for service 13.
        isSum計画実績系列 = True
        '事業所
        If dlgCsvSiteiJigyosyo = True Then
            ' In own-offices-only mode, each service type that has an own office adds one (type,
            ' office) pair to an OR group. If no pair is found, no office clause is added at all.
            If dlgCsvJigyosyo <> "" OrElse Is自社の実績のみ出力する = True Then
                If Is自社の実績のみ出力する Then
                    sql実績Only = ""
                    For Each keyValue As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報) In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含む()
                        Dim schSvc = keyValue.Key
                        If "" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(schSvc) Then
                            If "" <> sql実績Only Then sql実績Only &= " Or "
                            sql実績Only &= "(SubString([対象_サービス種類], 1, 2) = '" & schSvc & "' And [FK_サービス事業所] = '" & mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(schSvc) & "')"
                        End If
                    Next
                    If "" <> sql実績Only Then
                        sql実績Only = $"({sql実績Only})"
                        sqlWhere = $"{sqlWhere} And {sql実績Only}"
                    End If
                Else
                    sqlWhere = sqlWhere & $" And ([FK_サービス事業所] = '{Replace(dlgCsvJigyosyo, "'", "''")}')"

                    '自社の訪問看護事業所以外のときは、計画書ベースのレコードを出力しない
                    Dim firstcare = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(13)
                    If firstcare = "" OrElse dlgCsvJigyosyo <> firstcare Then
                        isSum計画実績系列 = False
                    End If
                End If
            End If
        End If
        sqlOrder = ""
        ' Both queries put the shown condition after the AdoMakeSqlWhere output. sqlOrder is
        ' empty, so the database returns rows unordered and all ordering is done by the in-memory
        ' Sort.
        kyotakuKeikakuWhere = $" From [{c医療_月間DB_データ._TBL名(FCLib.en.プランまたは実績.実績)}] {mAdo.AdoMakeSqlWhere("", False)} {kyotakuKeikakuWhere} {sqlOrder}"
        sqlFrom = $" From [T_実績管理_居宅_月間] {mAdo.AdoMakeSqlWhere("", False)} {sqlWhere}"
        ' The row count sets the progress maximum. Skipped rows still advance the bar, because it
        ' is incremented before the filters run.
        adoExec.GetRs($"Select Count(*) As Cnt {sqlFrom}")
        Dim intMax As Integer = mAdo.Null2Int(adoExec.GetInt("Cnt"))
        '医療訪問看護の場合、主サービス以外も取得するため計画書ベースのレコード数を追加
        If isIncludeJisekiOnly Then
            If isSum計画実績系列 Then
                adoExec.GetRs($"Select Count(*) As Cnt {kyotakuKeikakuWhere}")
                intMax += mAdo.Null2Int(adoExec.GetInt("Cnt"))
            End If
        End If

        If pBar IsNot Nothing Then
            pBar.Value = 0
            pBar.Maximum = intMax + 1
        End If

        adoExec.GetRs($"Select * {sqlFrom}")
        Do While Not adoExec.EOF
            Dim fkuser As String = adoExec.GetString("FK_利用者")
            Dim 利用者 As cCashRiyosya = mCashManager.Get利用者情報(fkuser)
            ' Insurance is resolved at the date the service starts, so a user whose insurance
            ' changes within the period is judged row by row.
            Dim 保険 As cCashHokensyo = 利用者.GetHokensyoInf(DateJp.CDate(d日付関係.西暦YMD(adoExec.GetDate("サービス開始日時"))), True, "")
            Dim 事業所 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(adoExec.GetString("FK_サービス事業所"))

            ' The cancel flag is checked once per row, before any filtering.
            If formx IsNot Nothing Then
                If formx.Isキャンセル = True Then Exit Sub
                'ProgressBarを更新　ラベルに利用者名を表示
                pBar.Value += 1
                pBar.Refresh()
            End If

            '指定サービス種類（予防・居宅・総合・医療）と、利用者の保険（予防・居宅）が異なる場合は次レコードへ
            If DlgCsvKyotakuType = 0 AndAlso (保険.IsYobo OrElse 保険.IsJigyoTaisyo) Then
            ElseIf DlgCsvKyotakuType = 1 AndAlso 保険.IsYobo = False Then
            ElseIf DlgCsvKyotakuType = 3 AndAlso c請求_基本.Is総合事業サービス種類(adoExec.GetString("対象_サービス種類")) = False Then

                '利用者.有効性　＝Null かつ 指定有効性　＝Null　以外で、指定有効性と一致しない場合次レコードへ
            ElseIf dlgCsvSiteiYuko AndAlso dlgCsvYuko <> "なし" AndAlso dlgCsvYuko = "有効" <> 利用者.IsYuko Then
                '利用者.要介護度　＝Null かつ 指定要介護度　＝Null　以外で、指定要介護度と一致しない場合次レコードへ
            ElseIf dlgCsvSiteiYokaigodo AndAlso dlgCsvYokaigodo <> "なし" AndAlso dlgCsvYokaigodo <> 保険.Yokaigodo Then
            ElseIf dlgCsvSiteiHokensya AndAlso dlgCsvHokensya <> "" AndAlso dlgCsvHokensya <> 保険.HokensyaNo Then
                '同上　保険者
            ElseIf dlgCsvSiteiSeibetu AndAlso dlgCsvSeibetu <> "なし" AndAlso Mid(dlgCsvSeibetu, 1, 1) <> Mid(利用者.seibetu, 1, 1) Then
            Else

                ' Reached only when none of the skip conditions above matched; each empty branch
                ' drops the row. For 有効性, if dlgCsvYuko is "有効" and 利用者.IsYuko is False, then
                ' (True <> False) is True and the row is skipped.
                If formx IsNot Nothing Then
                    lblMsg.Text = "(" & fc.s文字関係.To文字列_半角文字数桁固定(CStr(pBar.Value), 6, False) & "/" & fc.s文字関係.To文字列_半角文字数桁固定(CStr(pBar.Maximum), 6, False) & ") [ " & 利用者.simei & " ] を処理しています..."
                    lblMsg.Refresh()
                End If

                Dim csv実績データ As New cCSV_実績データ
                With csv実績データ
                    Dim drTarget月間DB As New c月間DB_データ
                    ' Loading the row into c月間DB_データ exposes the derived flags used below and
                    ' allows the service code to be recalculated.
                    drTarget月間DB.LoadData_Ado(adoExec, FCLib.en.プランまたは実績.実績)

                    With drTarget月間DB
                        '初期加算・単独算定可能スケジュールは対象としない
                        If .対象_7X_初期加算 OrElse .Is単独算定可能スケジュール Then
                            adoExec.MoveNext()
                            Continue Do
                        End If
                        'サービスコード名称に「減算」と入っている場合も対象としない
                        If .Intサービス種類 = 13 OrElse .Intサービス種類 = 76 OrElse .Intサービス種類 = 77 Then
                            If 0 < InStr(.対象_サービスコード名称, "減算") Then
                                adoExec.MoveNext()
                                Continue Do
                            End If
                        End If
                    End With
                    ' Month information is matched through FK_XXメイン. When no match exists, the
                    ' service code stored on the record is output unchanged.
                    Dim reqday As c請求_月単位情報 = list請求月単位情報.FirstOrDefault(Function(d) d.PK_XXメイン = drTarget月間DB.FK_XXメイン)
                    If reqday IsNot Nothing Then
                        drTarget月間DB.Setサービスコード再計算(reqday, 利用者)
                    End If
                    .対象_サービスコード = drTarget月間DB.対象_サービスコード

                    .FK_利用者 = adoExec.GetString("FK_利用者")
                    .サービス開始日時 = adoExec.GetDate("サービス開始日時")
                    .サービス終了日時 = adoExec.GetDate("サービス終了日時")

                    .対象_サービス種類 = adoExec.GetString("対象_サービス種類")
                    .対象_FK_サービス事業者 = adoExec.GetString("FK_サービス事業所")
                    .事業所番号 = 事業所.事業所番号
                    .名称 = 事業所.名称
                    ' Item values are read from the 個別項目 columns by stripping their label
                    ' prefixes. The price stays 0 unless the text is numeric. For example,
                    ' "価格：1,200" becomes "1,200" and then 1200 once the comma is removed.
                    If 17 = fc.ToInt(adoExec.GetString("対象_サービス種類"), False) OrElse 67 = fc.ToInt(adoExec.GetString("対象_サービス種類"), False) Then
                        .対象_17_商品コード = Replace(adoExec.GetString("対象_個別項目02"), "商品：", "")
                        .対象_17_貸与品の種類 = Replace(adoExec.GetString("対象_個別項目01"), "種類：", "")
                        .対象_17_貸与品の価格 = 0

                        Dim strWork As String = Replace(adoExec.GetString("対象_個別項目03"), "価格：", "")
                        If fc.s文字関係.Is数値(strWork, True, True) Then .対象_17_貸与品の価格 = fc.ToInt(Replace(strWork, ",", ""), True)

                        Dim 用具貸与コード = Replace(adoExec.GetString("対象_個別項目06"), "登録：", "")
                        Dim 用具貸与情報 = mCashManager.Get用具貸与情報(用具貸与コード)
                        .対象_17_商品名 = 用具貸与情報.商品名
                        .対象_17_運搬費 = fc.ToInt(Replace(adoExec.GetString("対象_個別項目05"), "運搬：", ""), True)
                    End If

                    If Is小規模多機能版_認証済み() Then
                        ' The category number follows the "種別：" prefix in 個別項目01 and is cast
                        ' straight to the enum. GetCSVBody prints its name.
                        If 73 = fc.ToInt(adoExec.GetString("対象_サービス種類"), False) OrElse 75 = fc.ToInt(adoExec.GetString("対象_サービス種類"), False) OrElse 77 = fc.ToInt(adoExec.GetString("対象_サービス種類"), False) OrElse 68 = fc.ToInt(adoExec.GetString("対象_サービス種類"), False) OrElse 69 = fc.ToInt(adoExec.GetString("対象_サービス種類"), False) OrElse 79 = fc.ToInt(adoExec.GetString("対象_サービス種類"), False) Then
                            .小規模多機能_サービス種別 = CType(fc.ToInt(Replace(adoExec.GetString("対象_個別項目01"), "種別：", ""), False), en.小規模多機能サービス種別)
                        End If
                    End If
                    '
                    '保険外サービス情報　出力 - 2014/11
                    If drTarget月間DB.Is保険外_スケジュール Then
                        ' Chooses which non-insurance lookup to use by comparing the six-digit
                        ' yyyyMM text of the start date with a fixed year-month. String comparison
                        ' orders correctly here because both sides have the same length.
                        Dim dy As String = .サービス開始日時.ToString("yyyyMM")
                        Dim data保険外 As cデータ_登録_保険外サービスBase
                        If dy >= 201910.ToString Then
                            data保険外 = mCashManager.Get保険外サービス情報_201910(drTarget月間DB.対象_99_保険外コード)
                        Else
                            data保険外 = mCashManager.Get保険外サービス情報(drTarget月間DB.対象_99_保険外コード)
                        End If

                        .保険外サービス_名称 = data保険外.課金名称
                        .保険外サービス_回数 = 1
                        ' Unit 2 charges per interval: the count is the minutes divided by 刻み単位,
                        ' truncated, with an interval of 0 treated as 1. For example, 100 minutes
                        ' at 30 gives 3. Unit 3 replaces the amount with the record's 単価. Any
                        ' other unit uses a count of 1.
                        If fc.ToInt(data保険外.料金計算単位, False) = 2 Then
                            Dim interval As Integer = fc.ToInt(data保険外.刻み単位, False)
                            If interval = 0 Then interval = 1
                            Dim Minute As Long = DateDiff(DateInterval.Minute, drTarget月間DB.サービス開始日時, drTarget月間DB.サービス終了日時)
                            .保険外サービス_回数 = CInt(Fix(Minute / interval))
                        End If

                        .保険外サービス_金額 = data保険外.金額 * .保険外サービス_回数
                        If fc.ToInt(data保険外.料金計算単位, False) = 3 Then .保険外サービス_金額 = fc.ToInt(Replace(drTarget月間DB.対象_99_単価, ",", ""), True)
                    End If

                    .氏名 = 利用者.simei
                    .フリガナ = 利用者.KanaSei & " " & 利用者.KanaMei
                    .生年月日 = 利用者.birth
                    .年齢 = d日付関係.年齢(利用者.birth, DateTime.MinValue)
                    .性別 = 利用者.seibetu
                    .郵便番号 = 利用者.yubinNo
                    .住所 = 利用者.jusyo
                    .TEL = 利用者.TEL
                    .保険者番号 = 保険.HokensyaNo
                    .被保険者番号 = 保険.HihoNo
                    .要介護度 = 保険.Yokaigodo
                End With
                Me.実績CSVデータ_リスト.Add(csv実績データ)
            End If

            adoExec.MoveNext()
            _DoEvents()
        Loop

        ' The second pass adds plan-based medical rows. All of them take the own office for
        ' service 13, so office columns are the same on every row. The KyotakuType filter is not
        ' applied here, but the other filters use the care insurance in 介保.
        If isIncludeJisekiOnly Then
            If isSum計画実績系列 Then
                For Each workAdo As cAdo In New SelectSQL($"Select * {kyotakuKeikakuWhere}", adoExec)
                    With workAdo
                        Dim 利用者 As cCashRiyosya = mCashManager.Get利用者情報(.GetString("FK_利用者"))
                        Dim サービス開始日 As Date = d日付関係.西暦YMD_Date(.GetDate("サービス開始日時"))

                        Dim 保険 As cデータ_利用者_医療保険_被保 = 利用者.GetHokensyoInf_Iryo(サービス開始日, True, "")
                        Dim 公費 As List(Of cデータ_利用者_医療保険_公費) = 利用者.GetKohiInf_IryoN(サービス開始日, サービス開始日, 190001)
                        Dim 介保 = 利用者.GetHokensyoInf(サービス開始日, True, "")
                        Dim 事業所 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(13))


                        If formx IsNot Nothing Then
                            If formx.Isキャンセル = True Then Exit Sub
                            'ProgressBarを更新　ラベルに利用者名を表示
                            pBar.Value += 1
                            pBar.Refresh()
                        End If

                        If dlgCsvSiteiYuko AndAlso dlgCsvYuko <> "なし" AndAlso dlgCsvYuko = "有効" <> 利用者.IsYuko Then
                        ElseIf dlgCsvSiteiYokaigodo AndAlso dlgCsvYokaigodo <> "なし" AndAlso dlgCsvYokaigodo <> 介保.Yokaigodo Then
                        ElseIf dlgCsvSiteiHokensya AndAlso dlgCsvHokensya <> "" AndAlso dlgCsvHokensya <> 介保.HokensyaNo Then
                        ElseIf dlgCsvSiteiSeibetu AndAlso dlgCsvSeibetu <> "なし" AndAlso Mid(dlgCsvSeibetu, 1, 1) <> Mid(利用者.seibetu, 1, 1) Then
                        Else

                            If formx IsNot Nothing Then
                                lblMsg.Text = "(" & fc.s文字関係.To文字列_半角文字数桁固定(CStr(pBar.Value), 6, False) & "/" & fc.s文字関係.To文字列_半角文字数桁固定(CStr(pBar.Maximum), 6, False) & ") [ " & 利用者.simei & " ] を処理しています..."
                                lblMsg.Refresh()
                            End If

                            Dim csv実績データ As New cCSV_実績データ
                            With csv実績データ

                                csv実績データ.FK_利用者 = workAdo.GetString("FK_利用者")
                                csv実績データ.サービス開始日時 = workAdo.GetDate("サービス開始日時")
                                csv実績データ.サービス終了日時 = workAdo.GetDate("サービス終了日時")

                                csv実績データ.対象_サービス種類 = workAdo.GetString("対象_サービス種類")
                                csv実績データ.対象_FK_サービス事業者 = 事業所.PK_サービス事業者
                                csv実績データ.事業所番号 = 事業所.事業所番号
                                csv実績データ.名称 = 事業所.名称
                                csv実績データ.氏名 = 利用者.simei
                                csv実績データ.フリガナ = 利用者.KanaSei & " " & 利用者.KanaMei
                                csv実績データ.生年月日 = 利用者.birth
                                csv実績データ.年齢 = d日付関係.年齢(利用者.birth, DateTime.MinValue)
                                csv実績データ.性別 = 利用者.seibetu
                                csv実績データ.郵便番号 = 利用者.yubinNo
                                csv実績データ.住所 = 利用者.jusyo
                                csv実績データ.TEL = 利用者.TEL
                                csv実績データ.保険者番号 = 介保.HokensyaNo
                                csv実績データ.被保険者番号 = 介保.HihoNo
                                csv実績データ.要介護度 = 介保.Yokaigodo

                                '医療訪問看護
                                csv実績データ.医療訪問看護_療養費区分 = workAdo.GetString("療養費区分")

                                ' When no medical insurance is found, its three fields stay
                                ' Nothing. Only the first three public-funding entries fill slots
                                ' 1 to 3; any further entries are not output.
                                If 保険 IsNot Nothing Then
                                    csv実績データ.医療訪問看護_保険種類 = 保険.保険種類
                                    csv実績データ.医療訪問看護_保険者番号 = 保険.保険者番号
                                    csv実績データ.医療訪問看護_記号_番号 = 保険.記号_番号
                                End If
                                If 公費 IsNot Nothing AndAlso 1 <= 公費.Count Then
                                    csv実績データ.医療訪問看護_公費制度名称1 = 公費(0).制度名称
                                    csv実績データ.医療訪問看護_公費負担者番号1 = 公費(0).公費負担者番号
                                    csv実績データ.医療訪問看護_公費受給者番号1 = 公費(0).公費受給者番号

                                    If 2 <= 公費.Count Then
                                        csv実績データ.医療訪問看護_公費制度名称2 = 公費(1).制度名称
                                        csv実績データ.医療訪問看護_公費負担者番号2 = 公費(1).公費負担者番号
                                        csv実績データ.医療訪問看護_公費受給者番号2 = 公費(1).公費受給者番号
                                    End If
                                    If 3 <= 公費.Count Then
                                        csv実績データ.医療訪問看護_公費制度名称3 = 公費(2).制度名称
                                        csv実績データ.医療訪問看護_公費負担者番号3 = 公費(2).公費負担者番号
                                        csv実績データ.医療訪問看護_公費受給者番号3 = 公費(2).公費受給者番号
                                    End If
                                End If

                            End With
                            Me.実績CSVデータ_リスト.Add(csv実績データ)
                        End If
                    End With
                Next
            End If
        End If

        ' Progress is shown at a fixed 20% while sorting, because Sort reports no progress.
        If lblMsg IsNot Nothing Then
            lblMsg.Text = "ソートしています..."
            lblMsg.Refresh()
            pBar.Value = 0
            pBar.Maximum = 100
            pBar.Value = 20
            pBar.Refresh()
        End If
        ' List.Sort is not stable. Rows that tie on all three keys may end up in any order.
        Me.実績CSVデータ_リスト.Sort(New CSV_実績データ_ソート)

        ' An empty result shows a message and leaves the list empty rather than Nothing.
        If 0 = Me.実績CSVデータ_リスト.Count Then
            MsgBox("該当する実績データが、見つかりませんでした。")
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' Compares two rows on a single key. re is 1 for ascending and -1 for descending, and
    ''' multiplies every non-zero result. A key name that matches none of the cases, or any tie,
    ''' returns 0, which passes control to the next key in Compare.
    ''' </summary>
    Private Shared Function ソート請負Sub(x As cCSV_実績データ, y As cCSV_実績データ, compareKey As String, ソート順 As FCLib.en.ソート順) As Integer
        Dim isX_医療 As Boolean = (3 = fc.ToInt(x.対象_サービス種類, False))
        Dim isY_医療 As Boolean = (3 = fc.ToInt(y.対象_サービス種類, False))

        Dim re As Integer = 0
        re = 1

        If ソート順 = FCLib.en.ソート順.降順 Then
            re = -1
        End If

        ' Even "なし" orders rows, by normalised フリガナ. If all three keys are "なし", the list is
        ' sorted by reading in each key's direction.
        If "なし" = compareKey Then
            Dim ichi As String = cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(x.フリガナ)
            Dim nii As String = cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(y.フリガナ)

            If StrComp(ichi, nii) < 0 Then
                Return -1 * re
            ElseIf StrComp(ichi, nii) > 0 Then
                Return 1 * re
            Else
                Return 0
            End If
        Else

            If "開始日・日時" = compareKey Then
                If x.サービス開始日時 < y.サービス開始日時 Then
                    Return -1 * re
                ElseIf x.サービス開始日時 > y.サービス開始日時 Then
                    Return 1 * re
                End If
            End If
            If "終了日・日時" = compareKey Then
                If x.サービス終了日時 < y.サービス終了日時 Then
                    Return -1 * re
                ElseIf x.サービス終了日時 > y.サービス終了日時 Then
                    Return 1 * re
                End If
            End If
            ' Medical rows (type 3) go after the others when ascending and before them when
            ' descending, because re also multiplies this result. Codes are compared without their
            ' two-character type prefix.
            If "サービスコード" = compareKey Then
                '医療訪問看護はソートの最後に
                If isX_医療 = False Then If isY_医療 Then Return -1 * re
                If isX_医療 AndAlso isY_医療 = False Then Return 1 * re

                If x.対象_サービスコード < y.対象_サービスコード Then
                    Return -1 * re
                ElseIf x.対象_サービスコード > y.対象_サービスコード Then
                    Return 1 * re
                End If
            End If
            ' Ranks the levels as 要支援 11–12, 事業対象者 20 and 要介護 21–25. Any other text ranks 0 and
            ' sorts first when ascending. For example, x = 要介護１ (21) and y = 要支援２ (12) gives 1 ×
            ' re.
            If "要介護度" = compareKey Then
                Dim iX要介護度 As Integer = 0
                Dim iY要介護度 As Integer = 0

                If "要支援１" = x.要介護度 Then iX要介護度 = 11
                If "要支援２" = x.要介護度 Then iX要介護度 = 12
                If "事業対象者" = x.要介護度 Then iX要介護度 = 20
                If "要介護１" = x.要介護度 Then iX要介護度 = 21
                If "要介護２" = x.要介護度 Then iX要介護度 = 22
                If "要介護３" = x.要介護度 Then iX要介護度 = 23
                If "要介護４" = x.要介護度 Then iX要介護度 = 24
                If "要介護５" = x.要介護度 Then iX要介護度 = 25

                If "要支援１" = y.要介護度 Then iY要介護度 = 11
                If "要支援２" = y.要介護度 Then iY要介護度 = 12
                If "事業対象者" = y.要介護度 Then iY要介護度 = 20
                If "要介護１" = y.要介護度 Then iY要介護度 = 21
                If "要介護２" = y.要介護度 Then iY要介護度 = 22
                If "要介護３" = y.要介護度 Then iY要介護度 = 23
                If "要介護４" = y.要介護度 Then iY要介護度 = 24
                If "要介護５" = y.要介護度 Then iY要介護度 = 25

                If iX要介護度 < iY要介護度 Then
                    Return -1 * re
                ElseIf iX要介護度 > iY要介護度 Then
                    Return 1 * re
                End If
            End If
            ' When both rows are medical, the key is 保険者番号_記号番号. A row with no insurer number but
            ' with public funding 1 uses a "99999999_" key instead, so it sorts after keys that
            ' begin with a lower digit. Mixed pairs put the medical row last; two non-medical rows
            ' use the care-insurance numbers.
            If "保・被保険者番号" = compareKey Then
                If isX_医療 AndAlso isY_医療 Then
                    '保険者番号＋記号番号
                    Dim x保険Key As String = x.医療訪問看護_保険者番号 & "_" & x.医療訪問看護_記号_番号
                    Dim y保険Key As String = y.医療訪問看護_保険者番号 & "_" & y.医療訪問看護_記号_番号

                    '保険者番号が未入力の場合、公費の負担者番号_公費受給者番号を見ることとする
                    If "" = x.医療訪問看護_保険者番号 AndAlso "" <> x.医療訪問看護_公費負担者番号1 Then
                        x保険Key = "99999999_" & x.医療訪問看護_公費負担者番号1 & "_" & x.医療訪問看護_公費受給者番号1
                    End If
                    If "" = y.医療訪問看護_保険者番号 AndAlso "" <> y.医療訪問看護_公費負担者番号1 Then
                        y保険Key = "99999999_" & y.医療訪問看護_公費負担者番号1 & "_" & y.医療訪問看護_公費受給者番号1
                    End If

                    If x保険Key < y保険Key Then
                        Return -1 * re
                    ElseIf x保険Key > y保険Key Then
                        Return 1 * re
                    End If
                Else
                    '医療空白をソートの最後に（順サブはすぐに戻るので下に来る)
                    If isX_医療 = False Then If isY_医療 Then Return -1 * re
                    If isX_医療 AndAlso isY_医療 = False Then Return 1 * re

                    Dim x保険Key As String = x.保険者番号 & "_" & x.被保険者番号
                    Dim y保険Key As String = y.保険者番号 & "_" & y.被保険者番号
                    If x保険Key < y保険Key Then
                        Return -1 * re
                    ElseIf x保険Key > y保険Key Then
                        Return 1 * re
                    End If
                End If
            End If

            If "生年月日" = compareKey Then
                If x.生年月日 < y.生年月日 Then
                    Return -1 * re
                ElseIf x.生年月日 > y.生年月日 Then
                    Return 1 * re
                End If
            End If
            ' Only a 男 row against a 女 row is ordered. Equal or other first characters tie.
            If "性別" = compareKey Then
                If "男" = Mid(x.性別, 1, 1) AndAlso "女" = Mid(y.性別, 1, 1) Then
                    Return -1 * re
                ElseIf "女" = Mid(x.性別, 1, 1) AndAlso "男" = Mid(y.性別, 1, 1) Then
                    Return 1 * re
                End If
            End If
            If "事業所番号" = compareKey Then
                If x.事業所番号 < y.事業所番号 Then
                    Return -1 * re
                ElseIf x.事業所番号 > y.事業所番号 Then
                    Return 1 * re
                End If
            End If
            If "フリガナ" = compareKey Then
                Dim ichi As String = cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(x.フリガナ)
                Dim nii As String = cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(y.フリガナ)

                If StrComp(ichi, nii) < 0 Then
                    Return -1 * re
                ElseIf StrComp(ichi, nii) > 0 Then
                    Return 1 * re
                End If
            End If

        End If

        ' Reached when the key is unrecognised or the compared values are equal.
        Return 0
    End Function

    ''' <summary>
    ''' CSVファイル書き出し用メソッド
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CSVデータ_書出し(fullFilePath As String)

        ' Declining the confirmation discards the list, so a further write needs a new
        ' Exec実績データCSV_出力. Any exception thrown inside is reported in a message box instead of
        ' being raised.
        Try
            If MsgBox(Me.実績CSVデータ_リスト.Count & " 件を書き出しますが、よろしいですか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Me.実績CSVデータ_リスト = Nothing
                Exit Sub
            End If

            ' A VB array bound of Count gives Count + 1 slots: index 0 holds the header and
            ' 1..Count hold the rows, in sorted order.
            Dim datas(Me.実績CSVデータ_リスト.Count) As String

            datas(0) = GetCSVHeader()

            Dim cnt As Integer = 0
            For Each 利用者データ As cCSV_実績データ In Me.実績CSVデータ_リスト
                cnt += 1
                datas(cnt) = GetCSVBody(利用者データ)
            Next
            ' If WriteAll reports failure, the method returns with no message and the list kept.
            If Not cCsvFile.WriteAll(datas, fullFilePath, Nothing) Then Exit Sub

            MsgBox("実績CSVデータのCSV出力が完了しました。")
            Me.実績CSVデータ_リスト = Nothing
            Exit Sub

        Catch ex As Exception
            MsgBox("CSVファイルの書き出しに失敗しました。" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The column order must match GetCSVBody exactly. The 小規模多機能 license inserts サービス種別 after
    ''' 終了時間, and the medical license appends 13 columns that match the medi string.
    ''' </summary>
    Private Function GetCSVHeader() As String
        Dim Header As String = ""

        If Is小規模多機能版_認証済み() Then
            Header = "開始日,開始時間,終了日,終了時間,サービス種別,サービスコード,要介護度,保険者番号,被保険者番号,名前,フリガナ,生年月日,年齢,性別,〒番号,住所,電話番号,事業所番号,事業所名,貸与品の種類,貸与品の商品名,貸与品の価格,貸与品の運搬費,貸与品の商品コード"
        Else
            Header = "開始日,開始時間,終了日,終了時間,サービスコード,要介護度,保険者番号,被保険者番号,名前,フリガナ,生年月日,年齢,性別,〒番号,住所,電話番号,事業所番号,事業所名,貸与品の種類,貸与品の商品名,貸与品の価格,貸与品の運搬費,貸与品の商品コード"
        End If
        Header &= ",(保険外サービス)名称,(保険外サービス)回数,(保険外サービス)金額"
        If m認証.Is医療訪問看護 Then
            Header &= ",(医療訪問看護)療養費区分,(医療訪問看護)保険種類,(医療訪問看護)保険者番号,(医療訪問看護)記号・番号,(医療訪問看護)公費制度名称1,(医療訪問看護)公費負担者番号1,(医療訪問看護)公費受給者番号1,(医療訪問看護)公費制度名称2,(医療訪問看護)公費負担者番号2,(医療訪問看護)公費受給者番号2,(医療訪問看護)公費制度名称3,(医療訪問看護)公費負担者番号3,(医療訪問看護)公費受給者番号3"
        End If
        Return Header
    End Function

    Private Function GetCSVBody(csv実績データ As cCSV_実績データ) As String
        Dim Body As String = ""

        With csv実績データ
            ' A row spanning 00:00 to 23:59 is treated as a whole day, and both time columns are
            ' left blank.
            Dim strKaisi As String = d日付関係.時間HM(.サービス開始日時, False)
            Dim strSyuryo As String = d日付関係.時間HM(.サービス終了日時, False)
            If "00:00" = strKaisi AndAlso strSyuryo = "23:59" Then strKaisi = "" : strSyuryo = ""

            ' The service column is the two-character type followed by the code. For example, type
            ' "15" and code "1111" give "151111". Medical rows replace it with "(医療)" below.
            Dim saabisu As String = Mid(.対象_サービス種類, 1, 2) & .対象_サービスコード
            Dim medi As String = ""
            If m認証.Is医療訪問看護 Then
                medi = "" &
                     "," & .医療訪問看護_療養費区分 &
                     "," & .医療訪問看護_保険種類 &
                     "," & .医療訪問看護_保険者番号 &
                     "," & .医療訪問看護_記号_番号 &
                     "," & .医療訪問看護_公費制度名称1 &
                     "," & .医療訪問看護_公費負担者番号1 &
                     "," & .医療訪問看護_公費受給者番号1 &
                     "," & .医療訪問看護_公費制度名称2 &
                     "," & .医療訪問看護_公費負担者番号2 &
                     "," & .医療訪問看護_公費受給者番号2 &
                     "," & .医療訪問看護_公費制度名称3 &
                     "," & .医療訪問看護_公費負担者番号3 &
                     "," & .医療訪問看護_公費受給者番号3
            End If
            ' For medical rows whose 療養費区分 converts to 8 or 9, the times are blanked as well.
            If 3 = fc.ToInt(.対象_サービス種類, False) Then
                saabisu = "(医療)"
                If fc.ToInt(.医療訪問看護_療養費区分, False) = 8 OrElse
                   fc.ToInt(.医療訪問看護_療養費区分, False) = 9 Then
                    strKaisi = "" : strSyuryo = ""
                End If

            End If

            ' The category column normally shows the enum name. 訪問 is renamed 訪問介護 only under the
            ' 複合型 license, and 複合型サービス_訪問看護 is always shown as 訪問看護.
            If Is小規模多機能版_認証済み() Then
                Dim serviceName As String = .小規模多機能_サービス種別.ToString
                If en.小規模多機能サービス種別.訪問 = .小規模多機能_サービス種別 Then
                    If fc_.Is複合型サービス版_認証済み Then serviceName = "訪問介護"
                ElseIf en.小規模多機能サービス種別.複合型サービス_訪問看護 = .小規模多機能_サービス種別 Then
                    serviceName = "訪問看護"
                End If
                ' Free-text fields go through CsvWriter.Quote, while codes, numbers and dates are
                ' written as is. The birth date uses the Japanese era format.
                Body = $"{d日付関係.西暦YMD(.サービス開始日時)},{strKaisi},{d日付関係.西暦YMD(.サービス終了日時)},{strSyuryo},{serviceName},{saabisu},{.要介護度},{.保険者番号},{.被保険者番号},{CsvWriter.Quote(.氏名)},{CsvWriter.Quote(.フリガナ)},{d日付関係.和暦YMD(.生年月日, False)},{.年齢},{.性別},{CsvWriter.Quote(.郵便番号)},{CsvWriter.Quote(.住所)},{CsvWriter.Quote(.TEL)},{.事業所番号},{CsvWriter.Quote(.名称)},{CsvWriter.Quote(.対象_17_貸与品の種類)},{CsvWriter.Quote(.対象_17_商品名)},{.対象_17_貸与品の価格},{.対象_17_運搬費},{CsvWriter.Quote(.対象_17_商品コード)}"
            Else
                Body = $"{d日付関係.西暦YMD(.サービス開始日時)},{strKaisi},{d日付関係.西暦YMD(.サービス終了日時)},{strSyuryo},{saabisu},{.要介護度},{.保険者番号},{.被保険者番号},{CsvWriter.Quote(.氏名)},{CsvWriter.Quote(.フリガナ)},{d日付関係.和暦YMD(.生年月日, False)},{.年齢},{.性別},{CsvWriter.Quote(.郵便番号)},{CsvWriter.Quote(.住所)},{CsvWriter.Quote(.TEL)},{.事業所番号},{CsvWriter.Quote(.名称)},{CsvWriter.Quote(.対象_17_貸与品の種類)},{CsvWriter.Quote(.対象_17_商品名)},{.対象_17_貸与品の価格},{.対象_17_運搬費},{CsvWriter.Quote(.対象_17_商品コード)}"
            End If


            Body &= $",{CsvWriter.Quote(.保険外サービス_名称)},{.保険外サービス_回数},{.保険外サービス_金額}"

            ' medi is empty without the medical license, which keeps the body in step with the
            ' header.
            Body &= medi

        End With

        Return Body

    End Function


    ''' <summary>
    ''' 検索条件のコントロールを初期化する
    ''' </summary>
    Public Shared Sub InitControls(dlg As dlg実績データCSV出力)
        検索条件の最新の値設定(dlg)

    End Sub

    ''' <summary>
    ''' Rebuilds every combo from scratch and selects saved PropIni values where they can be found,
    ''' so it can be called again to refresh the lists.
    ''' </summary>
    Public Shared Sub 検索条件の最新の値設定(dlg As dlg実績データCSV出力)
        With dlg
            .radio両方.Checked = True
            '   サービス種類
            .cmbサービス種類選択.Items.Clear()

            Dim sstr() As String = New String(19) {"なし",
                                                 "11.訪問介護",
                                                 "12.訪問入浴",
                                                 "13.訪問看護",
                                                 "14.訪問リハビリ",
                                                 "15.通所介護",
                                                 "16.通所リハビリ",
                                                 "17.福祉用具",
                                                 "21.短期生活",
                                                 "22.短期老健",
                                                 "23.短期医療",
                                                 "2A.短期医療院",
                                                 "31.療養指導",
                                                 "38.GH短期",
                                                 "71.夜間訪問",
                                                 "72.認知通所",
                                                 "73.小規模多機能(68.短期利用含む)",
                                                 "76.定期巡回",
                                                 "77.看護小規模多機能(79.短期利用含む)",
                                                 "78.地域密着型通所介護"}
            For Each s As String In sstr
                Dim idcode As String
                ' "2A" has a letter in it, so its id is taken as its first two characters. Other
                ' items use fc.ToInt of the whole label as their id.
                If s.StartsWith("2A") Then
                    idcode = s.Substring(0, 2)
                Else
                    idcode = CStr(fc.ToInt(s, False))
                End If
                Dim wC = New cComboData(s, idcode)
                .cmbサービス種類選択.Items.Add(wC)
            Next

            ' The medical item uses id "3", which Exec実績データCSV_出力 checks to choose the medical
            ' home-nursing path.
            If m認証.Is医療訪問看護 Then
                .cmbサービス種類選択.Items.Add(New cComboData("医療訪問看護", "3"))
            End If

            .cmbサービス種類選択.SelectedIndex = 0
            .cmbサービス種類選択.DropDownWidth = 200

            '   期間指定
            .chk期間指定.Checked = PropIni.CSV出力_実績データ_期間指定
            .radio年月指定.Checked = PropIni.CSV出力_実績データ_指定年月
            .radio期日指定.Checked = PropIni.CSV出力_実績データ_指定期日

            c統計情報.MakeCombo基準年月(.cmb年月から, 0, DateTime.MinValue)
            ' Controls of the inactive mode are disabled. In month mode the month count is reset
            ' to 1 whatever was saved.
            If .chk期間指定.Checked = False Then
                .radio年月指定.Enabled = False
                .radio期日指定.Enabled = False
                .cmb年月から.Enabled = False
                .num月間.Enabled = False
                .date期日から.Enabled = False
                .date期日まで.Enabled = False
            Else
                If .radio年月指定.Checked Then
                    .date期日から.Enabled = False
                    .date期日まで.Enabled = False
                    .num月間.Value = 1
                ElseIf .radio期日指定.Checked Then
                    .cmb年月から.Enabled = False
                    .num月間.Enabled = False
                End If
            End If

            '　有効性
            .chk利用者有効性.Checked = PropIni.CSV出力_実績データ_利用者有効性_有無
            .cmb利用者有効性.Items.Clear()
            .cmb利用者有効性.Items.Add("なし")
            .cmb利用者有効性.Items.Add("有効")
            .cmb利用者有効性.Items.Add("無効")
            ' Saved text that matches no item falls back to "なし" at index 0.
            If "有効" = PropIni.CSV出力_実績データ_利用者有効性_文字 Then
                .cmb利用者有効性.SelectedIndex = 1
            ElseIf "無効" = PropIni.CSV出力_実績データ_利用者有効性_文字 Then
                .cmb利用者有効性.SelectedIndex = 2
            Else
                .cmb利用者有効性.SelectedIndex = 0
            End If

            '   要介護度
            .chk要介護度.Checked = PropIni.CSV出力_実績データ_要介護度_有無
            .cmb要介護度.Items.Clear()
            .cmb要介護度.Items.Add("なし")
            .cmb要介護度.Items.Add("事業対象者")
            .cmb要介護度.Items.Add("要支援１")
            .cmb要介護度.Items.Add("要支援２")
            .cmb要介護度.Items.Add("要介護１")
            .cmb要介護度.Items.Add("要介護２")
            .cmb要介護度.Items.Add("要介護３")
            .cmb要介護度.Items.Add("要介護４")
            .cmb要介護度.Items.Add("要介護５")
            If "事業対象者" = PropIni.CSV出力_実績データ_要介護度_文字 Then
                .cmb要介護度.SelectedIndex = 1
            ElseIf "要支援１" = PropIni.CSV出力_実績データ_要介護度_文字 Then
                .cmb要介護度.SelectedIndex = 2
            ElseIf "要支援２" = PropIni.CSV出力_実績データ_要介護度_文字 Then
                .cmb要介護度.SelectedIndex = 3
            ElseIf "要介護１" = PropIni.CSV出力_実績データ_要介護度_文字 Then
                .cmb要介護度.SelectedIndex = 4
            ElseIf "要介護２" = PropIni.CSV出力_実績データ_要介護度_文字 Then
                .cmb要介護度.SelectedIndex = 5
            ElseIf "要介護３" = PropIni.CSV出力_実績データ_要介護度_文字 Then
                .cmb要介護度.SelectedIndex = 6
            ElseIf "要介護４" = PropIni.CSV出力_実績データ_要介護度_文字 Then
                .cmb要介護度.SelectedIndex = 7
            ElseIf "要介護５" = PropIni.CSV出力_実績データ_要介護度_文字 Then
                .cmb要介護度.SelectedIndex = 8
            Else
                .cmb要介護度.SelectedIndex = 0
            End If

            Dim idx As Integer
            Dim i As Integer = 0

            '   保険者
            idx = 0 : i = 0
            ' Index 0 is "なし", and i counts only the entries actually added. idx therefore points
            ' at the right item even when invalid insurers are skipped, and an unmatched saved
            ' number stays at 0.
            .chk保険者名.Checked = PropIni.CSV出力_実績データ_保険者_有無
            .cmb保険者名.Items.Clear()
            .cmb保険者名.Items.Add(New cComboData("なし", ""))
            For Each 保険 As cデータ_保険者 In mCashManager.mHokensyaJoho
                If 保険 Is Nothing OrElse 保険.IsYuko = False Then Continue For
                i += 1
                .cmb保険者名.Items.Add(New cComboData(保険.保険者番号 & " " & 保険.保険者名, 保険.保険者番号))
                If PropIni.CSV出力_実績データ_保険者_文字 = 保険.保険者番号 Then idx = i
            Next
            .cmb保険者名.SelectedIndex = idx

            '   利用者名
            idx = 0 : i = 0
            .chk利用者名.Checked = PropIni.CSV出力_実績データ_利用者_有無
            .cmb利用者名.Items.Clear()
            .cmb利用者名.Items.Add(New cComboData("なし", ""))
            For Each 利用者 As cCashRiyosya In mCashManager.mRiyosya
                If 利用者 Is Nothing OrElse 利用者.IsYuko = False Then Continue For
                i += 1
                .cmb利用者名.Items.Add(New cComboData(利用者.simei, 利用者.PK_Key))
                If PropIni.CSV出力_実績データ_利用者_文字 = 利用者.PK_Key Then idx = i
            Next
            .cmb利用者名.SelectedIndex = idx

            '　性別
            .chk性別.Checked = PropIni.CSV出力_実績データ_性別_有無
            .cmb性別.Items.Clear()
            .cmb性別.Items.Add("なし")
            .cmb性別.Items.Add("男性")
            .cmb性別.Items.Add("女性")
            If "男性" = PropIni.CSV出力_実績データ_性別_文字 Then
                .cmb性別.SelectedIndex = 1
            ElseIf "女性" = PropIni.CSV出力_実績データ_性別_文字 Then
                .cmb性別.SelectedIndex = 2
            Else
                .cmb性別.SelectedIndex = 0
            End If


            '   事業所名
            idx = 0 : i = 0
            .chk事業所名.Checked = PropIni.CSV出力_実績データ_事業所_有無
            .cmb事業所名.Items.Clear()
            .cmb事業所名.Items.Add(New cComboData("なし", ""))
            For Each 事業所 As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2
                ' Offices with an empty 有効フラグ are left out, so a saved office that is no longer
                ' valid falls back to "なし".
                If 事業所 Is Nothing OrElse 事業所.有効フラグ = "" Then Continue For
                i += 1
                .cmb事業所名.Items.Add(New cComboData(事業所.事業所番号 & " " & 事業所.名称, 事業所.PK_サービス事業者))
                If PropIni.CSV出力_実績データ_事業所_文字 = 事業所.PK_サービス事業者 Then idx = i
            Next
            .cmb事業所名.SelectedIndex = idx

            ' These names must match the keys tested in ソート請負Sub. A name added here without a
            ' matching case there would always tie.
            Dim strsfield As String() = New String(9) {"なし",
                                                       "開始日・日時",
                                                       "終了日・日時",
                                                       "サービスコード",
                                                       "要介護度",
                                                       "保・被保険者番号",
                                                       "フリガナ",
                                                       "生年月日",
                                                       "性別",
                                                       "事業所番号"
                                                      }


            '   ソートキー1
            idx = 0 : i = 0
            .cmbソートキー1.Items.Clear()
            For Each str As String In strsfield
                If PropIni.CSV出力_実績データ_ソート1_フィールド名 = str Then
                    idx = i
                End If
                i += 1
                .cmbソートキー1.Items.Add(str)
            Next
            .cmbソートキー1.SelectedIndex = idx

            ' If the saved order is neither 昇順 nor 降順, both radio buttons are left unchecked.
            .radio昇順1.Checked = (PropIni.CSV出力_実績データ_ソート1_ソート順 = FCLib.en.ソート順.昇順)
            .radio降順1.Checked = (PropIni.CSV出力_実績データ_ソート1_ソート順 = FCLib.en.ソート順.降順)

            '   ソートキー2
            idx = 0 : i = 0
            .cmbソートキー2.Items.Clear()
            For Each str As String In strsfield
                If PropIni.CSV出力_実績データ_ソート2_フィールド名 = str Then
                    idx = i
                End If
                i += 1
                .cmbソートキー2.Items.Add(str)
            Next
            .cmbソートキー2.SelectedIndex = idx

            .radio昇順2.Checked = (PropIni.CSV出力_実績データ_ソート2_ソート順 = FCLib.en.ソート順.昇順)
            .radio降順2.Checked = (PropIni.CSV出力_実績データ_ソート2_ソート順 = FCLib.en.ソート順.降順)

            '   ソートキー3
            idx = 0 : i = 0
            .cmbソートキー3.Items.Clear()
            For Each str As String In strsfield
                If PropIni.CSV出力_実績データ_ソート3_フィールド名 = str Then
                    idx = i
                End If
                i += 1
                .cmbソートキー3.Items.Add(str)
            Next
            .cmbソートキー3.SelectedIndex = idx

            .radio昇順3.Checked = (PropIni.CSV出力_実績データ_ソート3_ソート順 = FCLib.en.ソート順.昇順)
            .radio降順3.Checked = (PropIni.CSV出力_実績データ_ソート3_ソート順 = FCLib.en.ソート順.降順)

            ' The own-office-only option is not restored from PropIni and always starts cleared.
            .chk自社の実績のみ出力する.Checked = False
        End With

    End Sub

    ''' <summary>
    ''' Resets the selections to defaults without rebuilding the combo items or writing to PropIni.
    ''' The 年月 and 期日 radio buttons and the date controls keep their current state.
    ''' </summary>
    Public Shared Sub 検索条件の初期化(dlg As dlg実績データCSV出力)
        With dlg
            .cmbサービス種類選択.SelectedIndex = 0
            .radio両方.Checked = True
            '   期間指定
            .chk期間指定.Checked = False
            '　有効性
            .chk利用者有効性.Checked = False
            .cmb利用者有効性.SelectedIndex = 0
            '   要介護度
            .chk要介護度.Checked = False
            .cmb要介護度.SelectedIndex = 0
            '   保険者
            .chk保険者名.Checked = False
            .cmb保険者名.SelectedIndex = 0

            '   利用者名
            .chk利用者名.Checked = False
            .cmb利用者名.SelectedIndex = 0

            '　性別
            .chk性別.Checked = False
            .cmb性別.SelectedIndex = 0

            '   事業所名
            .chk事業所名.Checked = False
            .cmb事業所名.SelectedIndex = 0

            '   ソートキー1
            .cmbソートキー1.SelectedIndex = 0
            .radio昇順1.Checked = True
            '   ソートキー2
            .cmbソートキー2.SelectedIndex = 0
            .radio昇順2.Checked = True
            '   ソートキー3
            .cmbソートキー3.SelectedIndex = 0
            .radio昇順3.Checked = True
        End With

    End Sub

    ''' <summary>
    ''' Loads monthly summary rows from T_実績管理_月単位情報 so that Exec実績データCSV_出力 can recalculate service
    ''' codes. Only the period and the user filter apply; office and service filters do not.
    ''' </summary>
    Public Shared Function makeList請求_月単位情報(kaisiBi As Date, SyuryoBi As Date) As List(Of c請求_月単位情報)

        Dim list As List(Of c請求_月単位情報)
        Dim sqlWhere As String = String.Empty
        ' The year-month range is added only when both dates are set. With no period and no user
        ' filter, the condition stays empty and every row is loaded.
        If mAdo.isNullDate(kaisiBi) = False And mAdo.isNullDate(SyuryoBi) = False Then sqlWhere = $"[実績_対象年月] Between '{d日付関係.西暦YM_Int(kaisiBi)}' And '{d日付関係.西暦YM_Int(SyuryoBi)}'"
        If dlgCsvSiteiRiyosya = True AndAlso dlgCsvRiyosya <> "" Then
            If String.IsNullOrEmpty(sqlWhere) = False Then sqlWhere &= " And "
            sqlWhere &= $"[FK_利用者] = '{Replace(dlgCsvRiyosya, "'", "''")}'"
        End If

        list = New List(Of c請求_月単位情報)
        Dim work As c請求_月単位情報
        For Each ad As cAdo In New SelectAll("T_実績管理_月単位情報", sqlWhere, "", Nothing)
            ' Each row is read into a fresh object created with empty arguments, and LoadData_Ado
            ' then fills it as record (実績) data.
            work = New c請求_月単位情報("", 0)
            work.LoadData_Ado(ad, FCLib.en.プランまたは実績.実績)
            list.Add(work)
        Next

        Return list

    End Function

End Class
