' Reads the month-level records for the target month from the plan table or the actual table,
' filters them with the shared batch-print settings, sorts them, and builds each remaining user's
' billing calculation. For each user it appends usage-ticket, provision-ticket and attachment
' pages to m印刷処理.PrintDataListOfList. Exec利用提供票_別表印刷 drives the per-user loop and calls
' 個別_オプション指定による印刷処理, which calls Print利用票 and Print提供票. Each page list gets a string prefix so
' that later sorting puts the pages in order. The shared 一括印刷_ fields must be set before the run,
' and 一括印刷_ソート順 is reset to なし once the run ends.
Option Strict Off
Option Explicit On

Imports FCLib

Imports System.Linq
Imports System.Collections.Generic


'-------------------------------------------------------------------------------
'　機能：利用票・提供票・別表を印刷を行う
'-------------------------------------------------------------------------------
Partial Public Class c印刷_利用提供票_別表

    ''' <summary>
    ''' Detail and total rows for the attachment. They are trimmed after the provision-ticket data
    ''' is rebuilt, and both print helpers pass them to Print利用提供票_別表, so they must match the ticket
    ''' type being printed at that moment.
    ''' </summary>
    Dim m別表_明細行と合計行リスト As List(Of c請求_基本)
    Dim 予定_別表_明細行と合計行リスト As New List(Of c請求_基本)
    Dim 実績_別表_明細行と合計行リスト As New List(Of c請求_基本)
    Dim m単位数_利用分 As Integer
    Dim m単位数_種類支給限度基準を超える単位数 As Integer
    Dim m単位数_種類支給限度内 As Integer
    Dim m単位数_区分支給限度基準を超える単位数 As Integer
    Dim m単位数_区分支給限度内 As Integer
    Dim m単位数_区分支給限度対象外単位数 As Integer
    Dim m金額_費用総額 As Integer
    Dim m金額_保険負担分 As Integer
    Dim m金額_公費負担分 As Integer
    Dim m金額_利用者負担分 As Integer
    Dim m金額_利用者負担_全額自費分 As Integer
    Dim m単位数_サービス単位数_金額 As Integer
    Dim m単位数_その他事業所分_利用分 As Integer
    Dim m単位数_その他事業所分_種類支給限度基準を超える単位数 As Integer
    Dim m単位数_その他事業所分_種類支給限度内 As Integer
    Dim m単位数_その他事業所分_区分支給限度基準を超える単位数 As Integer
    Dim m単位数_その他事業所分_区分支給限度内 As Integer
    Dim m単位数_その他事業所分_区分支給限度対象外単位数 As Integer
    Dim m金額_その他事業所分_費用総額 As Integer
    Dim m金額_その他事業所分_保険負担分 As Integer
    Dim m金額_その他事業所分_公費負担分 As Integer
    Dim m金額_その他事業所分_利用者負担分 As Integer
    Dim m金額_その他事業所分_利用者負担_全額自費分 As Integer

    ''' <summary>
    ''' Set at the start of each per-user print: the label depends on whether all service types
    ''' share one page, and the out-of-limit label below adds a suffix to it.
    ''' </summary>
    Dim mConst名称_他事業所計 As String
    Dim mConst名称_他事業所計_限度対象外 As String

    ''' <summary>
    ''' Shared settings the caller fills in before a batch run. They shape the SQL filter and the
    ''' per-record skip checks, and because they are Shared they keep their values between runs.
    ''' </summary>
    Public Shared 一括印刷_Is利用者指定 As Boolean
    Public Shared 一括印刷_利用者指定時のKey As String
    Public Shared 一括印刷_Is担当者指定 As Boolean
    Public Shared 一括印刷_担当者指定時のCode As String
    Public Shared 一括印刷_Is包括支援センター指定 As Boolean
    Public Shared 一括印刷_包括支援センター指定時のFK_事業所 As String
    Public Shared 一括印刷_Is利用者の限定 As Boolean
    Public Shared 一括印刷_Is利用者_居宅のみ As Boolean
    Public Shared 一括印刷_Is利用者_予防のみ As Boolean
    Public Shared 一括印刷_Is申請中請求対象外を除外 As Boolean
    Public Shared 一括印刷_対象年月_YMD As Date
    Public Shared 一括印刷_ソート順 As en.印刷_ソート順
    Public Shared 一括印刷_ソート支援事業所ごと As Boolean
    Public Shared 一括印刷_PDF事業所ごと As Boolean
    Public Shared 一括印刷_Isプランが暫定は印刷しない As Boolean

    Private Shared 印刷オプション_事業所_時間順_事業所番号 As String = ""
    Private Shared 印刷オプション_事業所_時間順_宛先事業所名 As String = ""
    Private Shared 印刷オプション_事業所_時間順_Is自社_事業所 As Boolean = False

    Public Shared 送信票出力 As Boolean
    Public Shared 送信票_送信元事業所情報 As cCashJigyosyo
    Public Shared 送信票_送信元事業所名 As String
    Public Shared 送信票_送信元Is施設 As Boolean
    Public Shared 送信票_送信者名 As String
    Public Shared 送信票_コメント As String
    Public Shared 送信票_明細出力 As Boolean

    ''' <summary>
    ''' When its 事業所番号Array is not Nothing, only the listed offices get provision tickets and
    ''' attachments. It is also passed to the per-service-type printer with its service-type
    ''' mapping.
    ''' </summary>
    Public Shared 提供票や別表で指定事業所のみ印刷_事業所情報 As New ComboJigyosyo

#Region "内部向　印刷用エリア作成"

    ''' <summary>
    ''' Returns early without building page indexes if the progress form is cancelled. Otherwise it
    ''' fills pageIndexesByGroupKey from the final, sorted page list.
    ''' </summary>
    Public Sub Exec利用提供票_別表印刷(isプランまたは実績 As FCLib.en.プランまたは実績,
                                        ByVal formx As d印刷中, ByVal lblMsg As Label, ByVal pBar As ProgressBar,
                                        Optional ByRef pageIndexesByGroupKey As PairList(Of GroupKey, Integer()) = Nothing)

        ' Plan data is the default; for actual data both the table and the month column are
        ' switched together so the WHERE clause stays consistent.
        Dim tableName_月単位情報 = "T_予定管理_月単位情報"
        Dim FK_対象年月カラム = "ケアプラン_対象年月"

        If isプランまたは実績 = FCLib.en.プランまたは実績.実績 Then
            tableName_月単位情報 = "T_実績管理_月単位情報"
            FK_対象年月カラム = "実績_対象年月"
        End If

        Dim ado = AdoObj_Seq

        '対象月にある利用者を全て取得する
        Dim dictCellsBy印刷CellList = New Dictionary(Of List(Of c印刷_Cell), GroupKey)

        ' Only the FROM/WHERE part is built, so the same text can serve both the Count(*) query
        ' and the Select * query with identical criteria.
        Dim sql As String = String.Format( _
                            "From [{0}] {1} [{3}] = '{2}' ", tableName_月単位情報, _
                            mAdo.AdoMakeSqlWhere("", False), d日付関係.西暦YM_Int(一括印刷_対象年月_YMD), FK_対象年月カラム)

        ' The user, staff and center filters are mutually exclusive in that order of priority. An
        ' empty key or code adds no condition, and single quotes are doubled before being
        ' embedded.
        If 一括印刷_Is利用者指定 Then
            If "" <> 一括印刷_利用者指定時のKey Then
                sql = String.Format("{0} And [FK_利用者] = '{1}'", sql, 一括印刷_利用者指定時のKey.Replace("'", "''"))
            End If
        Else
            If 一括印刷_Is担当者指定 Then
                If "" <> 一括印刷_担当者指定時のCode Then
                    ' Rows with a null staff code are also kept here; the record loop then keeps
                    ' them only when the user's own TantosyaId matches the requested code.
                    sql = String.Format("{0} And ([ケアプラン_担当者コード] Is Null Or [ケアプラン_担当者コード] = '{1}')", sql, 一括印刷_担当者指定時のCode.Replace("'", "''"))
                End If
            Else
                ' Builds the list of user keys from the cache. A user matches when its center
                ' office equals the requested one, or, when no office is requested, when its
                ' insurer info is IsYobo.
                If 一括印刷_Is包括支援センター指定 Then
                    Dim work As New cSqlString
                    For Each cash利用者情報 In mCashManager.mRiyosya
                        If cash利用者情報 Is Nothing Then Continue For
                        Dim cash保険者情報 = cash利用者情報.GetHokensyoInf(一括印刷_対象年月_YMD, False, "")
                        Dim 事業所番号 = cash保険者情報.HokatuJigyosyoNo
                        ' In this edition the office comes from the code-46 lookup through
                        ' SiteiJigyosyoNo43_Jno. If that office is the company's own or is marked
                        ' as entrusted, its PK replaces HokatuJigyosyoNo for the comparison.
                        If Is包括支援版 Then
                            Dim dumy1, dummy2 As String
                            dumy1 = "" : dummy2 = ""
                            mCashManager.Get_サービス事業所情報_JigyosyoNo(46, cash保険者情報.SiteiJigyosyoNo43_Jno, dumy1, dummy2, False, "", "", True)
                            Dim cashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(dumy1)

                            If cCashJigyosyo.Is自社_FK_事業所(46, cashJigyosyo.PK_サービス事業者) OrElse cashJigyosyo.詳細_介護予防居宅介護支援_委託先 Then
                                '一括印刷されるときに自社の場合は包括事業所が作成する時
                                事業所番号 = cashJigyosyo.PK_サービス事業者
                                '一括印刷されるときに委託の場合は受託した事業所が作成する時
                            End If
                        End If
                        If 一括印刷_包括支援センター指定時のFK_事業所 <> "" AndAlso 一括印刷_包括支援センター指定時のFK_事業所 = 事業所番号 Then
                            work.Add(cash利用者情報.PK_Key, "'", ",", "")
                        ElseIf 一括印刷_包括支援センター指定時のFK_事業所 = "" Then
                            If cash保険者情報.IsYobo Then
                                work.Add(cash利用者情報.PK_Key, "'", ",", "")
                            End If
                        End If
                    Next
                    ' When no user matched, no user-key condition can be built, so the [更新キー] Is
                    ' Null condition is appended in its place.
                    If 0 < work.List.Length Then
                        sql = String.Format("{0} {1}", sql, work.Text("FK_利用者", True, False))
                    Else
                        sql = String.Format("{0} And [更新キー] Is Null", sql)
                    End If
                End If
            End If
        End If

        ' Plan records in the 試算 state are never printed.
        If isプランまたは実績 = FCLib.en.プランまたは実績.プラン Then
            sql = String.Format("{0} And [ケアプラン_状態] <> '試算'", sql)
        End If

        ' The count is taken before the per-record skips below, so it can be larger than the
        ' number of users actually printed; it sets the progress maximum and the total in the
        ' status label.
        ado.GetRs("Select Count(*) As Cnt " & sql)
        Dim allCnt As Integer = ado.GetInt("Cnt")

        If pBar IsNot Nothing Then
            With pBar
                .Value = 0
                .Maximum = allCnt
            End With
        End If

        Dim i As Integer = 0
        Dim 月単位情報_List As New List(Of c請求_月単位情報)
        ado.GetRs("Select * " & sql)

        ' Every check below can only set the skip flag, except the medical-insurance branch for
        ' plans, which can clear it again.
        Do While ado.EOF = False

            Dim xx月単位情報 As New c請求_月単位情報("", 0)
            With xx月単位情報
                .LoadData_Ado(ado, isプランまたは実績)

                Dim cash利用者情報 As cCashRiyosya = mCashManager.Get利用者情報(.FK_利用者)

                Dim cash保険者情報 = cash利用者情報.GetHokensyoInf(一括印刷_対象年月_YMD, False, "")

                Dim i以降_Isスキップする As Boolean = False
                ' Invalid users are skipped unless one specific user was requested.
                If 一括印刷_Is利用者指定 = False And cash利用者情報.IsYuko = False Then
                    i以降_Isスキップする = True
                End If

                If 一括印刷_Is担当者指定 Then
                    If "" <> 一括印刷_担当者指定時のCode Then
                        If "" = .ケアプラン_担当者コード AndAlso cash利用者情報.TantosyaId <> 一括印刷_担当者指定時のCode Then
                            '担当者指定の場合は、最初に出ている人
                            i以降_Isスキップする = True
                        End If
                    End If
                End If

                If 一括印刷_Is利用者の限定 Then
                    If 一括印刷_Is利用者_予防のみ AndAlso cash保険者情報.IsYobo = False Then
                        i以降_Isスキップする = True
                    End If
                    If 一括印刷_Is利用者_居宅のみ AndAlso cash保険者情報.IsYobo Then
                        i以降_Isスキップする = True
                    End If
                End If

                ' Pending applications and the その他 application category are always dropped. For
                ' actual data, users excluded from billing and records in the 暫定 state are dropped
                ' as well.
                If 一括印刷_Is申請中請求対象外を除外 Then
                    If cash保険者情報.Is申請中 OrElse cash保険者情報.GetSinseiKubunEnum = cCashHokensyo.SinseiKubunEnum.その他 Then
                        i以降_Isスキップする = True
                    Else
                        If isプランまたは実績 = FCLib.en.プランまたは実績.実績 Then
                            If cash利用者情報.Is請求対象外 OrElse .XX_状態 = "暫定" Then
                                i以降_Isスキップする = True
                            End If
                        End If
                    End If
                End If

                ' In service-provider mode only users marked IsTajigyosyo are kept, and in
                ' care-support mode those users and users with no insured number are dropped.
                If isプランまたは実績 = FCLib.en.プランまたは実績.プラン Then
                    If (Isサービス提供モード) AndAlso cash保険者情報.IsTajigyosyo = False Then i以降_Isスキップする = True
                    If (Is居宅支援モード) AndAlso cash保険者情報.IsTajigyosyo Then
                        i以降_Isスキップする = True
                    ElseIf (Is居宅支援モード) AndAlso cash保険者情報.HihoNo = "" Then
                        i以降_Isスキップする = True
                    ElseIf i以降_Isスキップする AndAlso cash保険者情報.HihoNo = "" Then
                        Dim cashIryouHokens = cash利用者情報.GetHokensyoInf_IryoN(一括印刷_対象年月_YMD)

                        If 0 < cashIryouHokens.Count Then
                            i以降_Isスキップする = False
                        Else
                            Dim cashIryouKohi = cash利用者情報.GetKohiInf_IryoN(一括印刷_対象年月_YMD, #12:00:00 AM#, 190001)
                            If cashIryouKohi IsNot Nothing AndAlso 0 < cashIryouKohi.Count Then
                                i以降_Isスキップする = False
                            End If
                        End If
                    End If

                    ' Applied after the medical re-inclusion, so a plan that is not 確定 stays
                    ' skipped when this option is on.
                    If 一括印刷_Isプランが暫定は印刷しない Then
                        If xx月単位情報.XX_状態 <> "確定" Then
                            i以降_Isスキップする = True
                        End If
                    End If

                Else
                    If Is居宅支援モード AndAlso cash保険者情報.IsTajigyosyo Then
                        i以降_Isスキップする = True
                    End If
                End If

                ' MoveNext is needed before continuing; without it the loop would read the same
                ' row forever.
                If i以降_Isスキップする Then
                    ado.MoveNext()
                    Continue Do
                End If

                '追加情報設定...被保険者番号
                .印刷ソート用_氏名カナ = cash利用者情報.KanaSei & " " & cash利用者情報.KanaMei
                '被保険者証番号
                .印刷ソート用_被保険者番号 = cash保険者情報.HokensyaNo & "_" & cash保険者情報.HihoNo
            End With

            月単位情報_List.Add(xx月単位情報)

            ado.MoveNext()
        Loop

        ' The sort order is copied into a shared field of c請求_月単位情報 before sorting with its
        ' comparer, and sort values other than the two listed leave that field unchanged. When
        ' printing by office this step is skipped and the page list is sorted after the loop
        ' instead.
        If PropRes.DlgPrintByJigyosyo = False Then
            Select Case 一括印刷_ソート順
                Case en.印刷_ソート順.氏名順
                    c請求_月単位情報.印刷ソート順 = en.印刷_ソート順.氏名順
                Case en.印刷_ソート順.被保険者番号順
                    c請求_月単位情報.印刷ソート順 = en.印刷_ソート順.被保険者番号順
            End Select

            月単位情報_List.Sort(New c請求_月単位情報.印刷用_ソート)
        End If

        For Each xx月単位情報 In 月単位情報_List

            ' Lets the UI process the cancel button. Returning here also skips the final office
            ' sort, the page-index build and the sort-order reset.
            _DoEvents()
            If formx.Isキャンセル Then Return

            ' i counts only records that passed the filters, so it is the position shown in the
            ' label and on the progress bar.
            i += 1
            If lblMsg IsNot Nothing Then
                Dim cash利用者 As cCashRiyosya = mCashManager.Get利用者情報(xx月単位情報.FK_利用者)
                With lblMsg
                    .Text = "[ " & cash利用者.simei & " ] さんを計算中です... (" & i & "/" & allCnt & ")"
                    .Refresh()
                End With
            End If
            If pBar IsNot Nothing Then
                With pBar
                    .Value = i
                    .Refresh()
                End With
            End If

            ' Plans read both the weekly DB and the monthly plan/actual data; actual data reads
            ' only the weekly DB.
            Dim xxオプション As FCLib.en.請求_初期DB読込み_オプション = (FCLib.en.請求_初期DB読込み_オプション.週間予定DB読込 Or FCLib.en.請求_初期DB読込み_オプション.月間予定実績読込)
            If isプランまたは実績 = FCLib.en.プランまたは実績.実績 Then xxオプション = FCLib.en.請求_初期DB読込み_オプション.週間予定DB読込

            '計算などはすべて実績情報で行います

            Dim xx請求計算情報 = New c請求_利用者情報(en.請求計算方式.利用提供票別表_方式)

            Dim xx = xx請求計算情報

            ' The order matters: InitLoad fills the data that the public-expense, burden-reduction
            ' and short-stay steps use. Short-stay days up to the previous month are always
            ' counted from plan data.
            xx.InitLoad(xx月単位情報.FK_利用者, 一括印刷_対象年月_YMD, xxオプション, False)
            xx.Make公費情報(一括印刷_対象年月_YMD, Nothing)
            xx.Make負担額減額(一括印刷_対象年月_YMD, Nothing)

            xx.Calc前月までの短期利用日数情報(FCLib.en.プランまたは実績.プラン, xx.請求年月_月初)

            '#2015.08.23 仮の対応　急遽こっそりつくった部分
            Dim xx医療請求計算情報 = New c医療_請求_利用者情報
            ' Medical data is loaded using the primary keys of the care plan and actual month
            ' records. For plans, its weekly and monthly schedules are then merged into the care
            ' lists so that they print together.
            xx医療請求計算情報.InitLoad(xx月単位情報.FK_利用者,
                            一括印刷_対象年月_YMD, xxオプション, xx請求計算情報.DB月単位情報_プラン.PK_XXメイン,
                            xx請求計算情報.DB月単位情報_実績.PK_XXメイン, False)

            If isプランまたは実績 = FCLib.en.プランまたは実績.プラン Then
                c医療_週間DB_データ.ReadDB_介護スケジュールリストへ追加(xx医療請求計算情報.DB週間予定_リスト, xx請求計算情報.DB週間プラン_リスト)
                c医療_月間DB_データ.ReadDB_介護スケジュールリストへ追加(xx医療請求計算情報.DB月間予定_リスト, xx請求計算情報.DB月間プラン_リスト)
                c医療_月間DB_データ.ReadDB_介護スケジュールリストへ追加(xx医療請求計算情報.DB月間実績_リスト, xx請求計算情報.DB月間実績_リスト)
            End If
            'ここまで

            PropRes.DlgPrintTaisyoNengetu = xx.請求年月_月初

            ' Users with neither monthly plan entries nor monthly actual entries produce no pages.
            If xx.DB月間プラン_リスト.Count > 0 OrElse xx.DB月間実績_リスト.Count > 0 Then

                ' The sort order is derived from two settings; for example, 被保険者番号順 together with
                ' center mode gives 包括支援センター優先_被保険者番号順.
                Dim ソート順 = en.印刷_ソート順.氏名順
                If 一括印刷_Is包括支援センター指定 Then
                    ソート順 = en.印刷_ソート順.包括支援センター優先_氏名順
                End If
                If 一括印刷_ソート順 = en.印刷_ソート順.被保険者番号順 Then
                    If 一括印刷_Is包括支援センター指定 Then
                        ソート順 = en.印刷_ソート順.包括支援センター優先_被保険者番号順
                    Else
                        ソート順 = en.印刷_ソート順.被保険者番号順
                    End If
                End If

                個別_オプション指定による印刷処理(isプランまたは実績, ソート順, xx請求計算情報, dictCellsBy印刷CellList)
            End If

        Next

        ' In office mode the whole page list is reordered once, after all users are done, using
        ' the string prefixes assigned per page list.
        If PropRes.DlgPrintByJigyosyo Then
            m印刷処理.PrintDataListOfList.Sort(New cソート用_印刷データ_事業所ごと順)
        End If

        ' Built from the final list order, so this must follow the sort above.
        pageIndexesByGroupKey = GroupKey.BuildPageIndexesByGroupKey(m印刷処理.PrintDataListOfList, dictCellsBy印刷CellList)
        一括印刷_ソート順 = en.印刷_ソート順.なし

    End Sub

    ''' <summary>
    ''' Builds one user's pages. After make利用票データ, the later steps read m請求計算情報 rather than the
    ''' i請求計算情報 parameter.
    ''' </summary>
    Public Sub 個別_オプション指定による印刷処理(iプランまたは実績 As FCLib.en.プランまたは実績, _
                                  iソート順 As en.印刷_ソート順, ByVal i請求計算情報 As c請求_利用者情報, _
                                  groupKeysBy印刷CellList As Dictionary(Of List(Of c印刷_Cell), GroupKey))
        Try
            ' This shared flag stays true only while this method runs and is cleared in Finally
            ' even on error. Errors are shown in a message box and are not rethrown.
            c請求_基本._p利用票別表印刷のための計算中 = True

            If PropRes_.DlgPrintAllServicesInPage Then
                mConst名称_他事業所計 = "他事業所計"
            Else
                mConst名称_他事業所計 = "他事業所・サービス種類計"
            End If
            mConst名称_他事業所計_限度対象外 = mConst名称_他事業所計 & "(限度対象外分)"

            Dim i As Integer

            Dim 利用票文字列 As String


            ' First builds the usage-ticket data; the provision-ticket data is rebuilt later with
            ' different settings.
            make利用票データ(iプランまたは実績, FCLib.en.利用票または提供票.利用票, PropRes.DlgPrintSyurui99, False, i請求計算情報)

            'カレンダー行の追加
            If PropRes.DlgPrintCalendar AndAlso iプランまたは実績 = FCLib.en.プランまたは実績.プラン Then
                ' Only the first cell of the last page list gets the prefix. In office mode the
                ' ten zeros put it ahead of office-number prefixes; for the 12th list the prefix
                ' ends with "_010_012".
                Dim カレンダークラス = New c印刷_カレンダ
                With カレンダークラス
                    .printカレンダ(m請求計算情報, m印刷処理.PrintDataListOfList, groupKeysBy印刷CellList)
                End With
                If m印刷処理.PrintDataListOfList.Count > 0 Then
                    Dim csに先頭追加で機能 = m印刷処理.PrintDataListOfList(m印刷処理.PrintDataListOfList.Count - 1)(0)
                    csに先頭追加で機能.prefix = ""
                    If PropRes.DlgPrintByJigyosyo Then csに先頭追加で機能.prefix = "0000000000"
                    csに先頭追加で機能.prefix &= m請求計算情報.Get利用提供票印刷時ソートキー(iソート順) & "_010_" & Format(m印刷処理.PrintDataListOfList.Count, "000")
                End If
            End If

            If PropRes.DlgPrint月間予定表 AndAlso iプランまたは実績 = FCLib.en.プランまたは実績.プラン Then
                ' Same prefix scheme as the calendar, using "_015_" so these pages sort after the
                ' calendar pages and before the tickets.
                Dim cs月間予定列作成 = New c印刷_利用者月間予定表
                With cs月間予定列作成
                    .Print月間予定表(m請求計算情報, PropRes.DlgPrintSyurui99, m印刷処理.PrintDataListOfList, groupKeysBy印刷CellList)
                End With

                If m印刷処理.PrintDataListOfList.Count > 0 Then
                    Dim csに先頭追加で機能 = m印刷処理.PrintDataListOfList(m印刷処理.PrintDataListOfList.Count - 1)(0)
                    csに先頭追加で機能.prefix = ""
                    If PropRes.DlgPrintByJigyosyo Then csに先頭追加で機能.prefix = "0000000000"
                    csに先頭追加で機能.prefix &= m請求計算情報.Get利用提供票印刷時ソートキー(iソート順) & "_015_" & Format(m印刷処理.PrintDataListOfList.Count, "000")
                End If
            End If

            '利用提供票作成
            利用票文字列 = ""
            ' At least one copy is printed. Each copy index shifts the code, so copy 0 uses
            ' "_020_"/"_021_" and copy 1 uses "_022_"/"_023_".
            For i = 0 To Math.Max(1, PropRes.DlgPrint利用提供票別表_印刷部数) - 1
                Print利用票(i, iプランまたは実績, groupKeysBy印刷CellList, iソート順)
            Next

            ' The data is rebuilt as provision-ticket data, per service type when the services are
            ' not all on one page, so that non-insurance services are counted as outside the
            ' limit.
            If PropRes.DlgPrintTeikyohyo OrElse PropRes.DlgPrintTeikyoBepyo Then

                m処理対象_事業所番号 = ""

                'サービス種類毎の「保険外サービス」を限度対象外にするべく計算仕直し
                Dim サービス種類別に印刷ver = Not PropRes_.DlgPrintAllServicesInPage
                make利用票データ(iプランまたは実績, FCLib.en.利用票または提供票.提供票, PropRes.DlgPrintSyurui99, サービス種類別に印刷ver, m請求計算情報)

                m別表_明細行と合計行リスト = trim特地加算_明細行(m別表_明細行と合計行リスト, False)

                Dim jigyosyoInf = New cSqlString
                ' Office numbers are collected from total rows only, leaving out non-insurance
                ' services when Syurui99 is set.
                For Each oCell In m別表_明細行と合計行リスト
                    With oCell
                        If (.Is合計行 = False) Then Continue For
                        If PropRes.DlgPrintSyurui99 AndAlso .Is保険外サービス Then Continue For

                        Dim str事業所番号 = .事業所番号_保険外変換
                        jigyosyoInf.Add(str事業所番号, True, "", ",", "")
                    End With
                Next oCell

                ' For actual data with no offices found, the offices fall back to the scheduled
                ' provision-ticket list.
                If iプランまたは実績 = FCLib.en.プランまたは実績.実績 AndAlso 0 = jigyosyoInf.List.Length Then
                    For Each oCell In m請求計算情報.予定_提供票リスト
                        With oCell
                            If PropRes.DlgPrintSyurui99 AndAlso .Is保険外サービス Then Continue For

                            Dim str事業所番号 = .事業所番号_保険外変換
                            jigyosyoInf.Add(str事業所番号, True, "", ",", "")
                        End With
                    Next oCell
                End If

                If PropRes_.DlgPrintAllServicesInPage Then
                    Print提供票(iプランまたは実績, groupKeysBy印刷CellList, iソート順, jigyosyoInf)
                Else
                    '「サービス種類ごとに作成」用処理
                    m請求計算情報.提供票サービス種類毎Printing = True
                    Try
                        Print提供票_サービス種類毎(iプランまたは実績, groupKeysBy印刷CellList, iソート順, _
                                               提供票や別表で指定事業所のみ印刷_事業所情報.事業所番号Array, _
                                               提供票や別表で指定事業所のみ印刷_事業所情報.サービス種類_予防To居宅_総合事業To介護)
                    Finally
                        m請求計算情報.提供票サービス種類毎Printing = False
                    End Try
                End If
            End If
        Catch ex As Exception
            MsgBox("利用・提供票／別表 印刷でエラーが発生しました。 - " & ex.Message)
        Finally
            c請求_基本._p利用票別表印刷のための計算中 = False
        End Try
    End Sub

    ''' <summary>
    ''' 利用提供票、別表を出力
    ''' </summary>
    Private Sub Print利用票(ByVal busu As Int32, isプランまたは実績 As FCLib.en.プランまたは実績, groupKeysBy印刷CellList As Dictionary(Of List(Of c印刷_Cell), GroupKey), iソート順 As en.印刷_ソート順)
        Dim prefix As String
        If PropRes.DlgPrintRiyohyo Then

            prefix = ""
            If PropRes.DlgPrintByJigyosyo Then
                prefix = "0000000000"
            End If

            ' With the + evaluated before the &, copy 0 gives "_020_" and copy 1 gives "_022_",
            ' placed after the sort key.
            prefix &= m請求計算情報.Get利用提供票印刷時ソートキー(iソート順) & "_0" & 20 + busu * 2 + 0 & "_"

            Print利用提供票(FCLib.en.利用票または提供票.利用票, isプランまたは実績, PropRes.DlgPrintSyurui99, False, m請求計算情報, m印刷処理.PrintDataListOfList, prefix, False, "", (New List(Of String)), groupKeysBy印刷CellList, m請求計算情報.表示印刷用_提供票リスト, Nothing)
        End If

        If PropRes.DlgPrintRiyoBepyo Then
            prefix = ""
            If PropRes.DlgPrintByJigyosyo Then
                prefix = "0000000000"
            End If
            ' The attachment takes the odd code next to its ticket, for example "_021_" for copy
            ' 0.
            prefix &= m請求計算情報.Get利用提供票印刷時ソートキー(iソート順) & "_0" & 20 + busu * 2 + 1 & "_"
            Print利用提供票_別表(
                            FCLib.en.利用票または提供票.利用票, isプランまたは実績, PropRes.DlgPrintSyurui99, False,
                            m請求計算情報, m別表_明細行と合計行リスト, m印刷処理.PrintDataListOfList, prefix, "", False, "", (New List(Of String)), groupKeysBy印刷CellList, "", "", "")
        End If


    End Sub

    ''' <summary>
    ''' Prints the provision ticket and its attachment for each collected office.
    ''' </summary>
    Private Sub Print提供票(isプランまたは実績 As FCLib.en.プランまたは実績, _
                      groupKeysBy印刷CellList As Dictionary(Of List(Of c印刷_Cell), GroupKey), _
                      iソート順 As en.印刷_ソート順, ByVal jigyosyoInf As cSqlString)

        '全サービス種類同一ページに印刷する場合
        Dim isまだ一度も印刷していない As Boolean = True
        Dim works As IEnumerable(Of String)
        ' For plans in service-provider mode only the first collected office is printed.
        If Isサービス提供モード AndAlso isプランまたは実績 = FCLib.en.プランまたは実績.プラン Then
            works = jigyosyoInf.List.Take(1)
        Else
            works = jigyosyoInf.List
        End If
        For Each jigyosyoNo In works

            If 提供票や別表で指定事業所のみ印刷_事業所情報.事業所番号Array IsNot Nothing Then
                If 提供票や別表で指定事業所のみ印刷_事業所情報.事業所番号Array.Contains(jigyosyoNo) = False Then
                    Continue For
                End If
            End If

            If PropRes.DlgPrintTeikyohyo Then

                ' Without office mode the ticket is printed once, for the first allowed office,
                ' with no office prefix. In office mode with one copy it is printed once with a
                ' nine-zero prefix. In office mode otherwise it is printed for every office,
                ' prefixed with that office's number.
                If isまだ一度も印刷していない Then
                    Dim prefix As String = ""
                    If PropRes.DlgPrintByJigyosyo Then
                        prefix = jigyosyoNo
                        If PropRes.DlgPrintBy1CopyByJigyosyo Then
                            prefix = "000000000"
                        End If
                    End If
                    prefix &= m請求計算情報.Get利用提供票印刷時ソートキー(iソート順) & "_040_"

                    Print利用提供票(FCLib.en.利用票または提供票.提供票,
                                     isプランまたは実績, PropRes.DlgPrintSyurui99, False,
                                     m請求計算情報, m印刷処理.PrintDataListOfList,
                                     prefix, False, "", (New List(Of String)),
                                     groupKeysBy印刷CellList, m請求計算情報.表示印刷用_提供票リスト, jigyosyoNo)
                End If

                If PropRes.DlgPrintByJigyosyo Then
                    If PropRes.DlgPrintBy1CopyByJigyosyo Then
                        isまだ一度も印刷していない = False
                    End If
                Else
                    isまだ一度も印刷していない = False
                End If
            End If

            If PropRes.DlgPrintTeikyoBepyo Then

                ' Attachments are printed for every allowed office, and the office number is used
                ' as the prefix only in office mode.
                Dim prefix As String = ""
                If PropRes.DlgPrintByJigyosyo Then
                    prefix = jigyosyoNo
                End If
                prefix &= m請求計算情報.Get利用提供票印刷時ソートキー(iソート順) & "_050_"
                Print利用提供票_別表(FCLib.en.利用票または提供票.提供票, _
                                isプランまたは実績, PropRes.DlgPrintSyurui99, False, _
                                m請求計算情報, m別表_明細行と合計行リスト, m印刷処理.PrintDataListOfList, _
                                prefix, jigyosyoNo, False, "", (New List(Of String)), _
                                groupKeysBy印刷CellList, "", "", "")

            End If
        Next


    End Sub


#End Region

End Class
