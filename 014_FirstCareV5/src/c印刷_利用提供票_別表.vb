' Builds the print cell lists for provision slips (提供票) and their attached tables (別表), split by
' office and service type. Print提供票_サービス種類毎 combines the plan and actual attached-table rows and
' derives sorted (office, service type) keys from them with Get提供票対象事業所サービス種類情報Array. For each key
' it recomputes the total rows and passes the matching rows to Print利用提供票 and Print利用提供票_別表 under
' a sort prefix. Print利用提供票 first sets the 印刷オプション_事業所_時間順_* fields, which Get事業所サービス種類リスト reads
' to filter rows, and then emits one header cell list per page into the shared output list.
Imports FCLib
Imports FCLib.Ex
Imports FCLib.AppLog
Imports FCLib.fc
Imports FCLib.PropIni
Imports FCLib.PropPageSetup
Imports FCLib.PropRes
Imports GrapeCity.ActiveReports.Export
Imports FirstCareV2
Imports FirstCareV3

Partial Public Class c印刷_利用提供票_別表
    ''' <summary>
    ''' Reset to an empty string by Print利用提供票 just before make利用票データ runs.
    ''' </summary>
    Public m処理対象_事業所番号 As String
    ''' <summary>
    ''' Shared, so one value applies to every instance; Print利用提供票 reads it only when the debug ini
    ''' flag for office-then-time order is on.
    ''' </summary>
    Public Shared 提供票印刷_事業所_時間順 As Boolean
    ''' <summary>
    ''' When True, the vertical offset passed to s_Print居宅版Free版_情報 grows from 1720 to 1780.
    ''' </summary>
    Private mIs実績報告欄印刷 As Boolean
    ''' <summary>
    ''' Print提供票_サービス種類毎 reads its lists directly and calls its total-row handler itself, saving and
    ''' restoring _生保単独専用_公費本人負担額計算済みリスト around those calls.
    ''' </summary>
    Private WithEvents m請求計算情報 As c請求_利用者情報

#Region "利用提供票　別表"


#Region "プラン印刷"



    ''' <summary>
    ''' Loops over the (office, service type) keys. For each key it reruns the total-row handler on
    ''' that key's plan and actual rows, then prints the slip if DlgPrintTeikyohyo is set and the
    ''' attached table if DlgPrintTeikyoBepyo is set.
    ''' </summary>
    Private Sub Print提供票_サービス種類毎(
         iプランまたは実績 As FCLib.en.プランまたは実績,
         groupKeysBy印刷CellList As Dictionary(Of List(Of c印刷_Cell), c印刷_利用提供票_別表.GroupKey),
         iソート順 As en.印刷_ソート順,
         i事業所番号Array() As String, iサービス種類 As String)

        ' Starts True and turns False after the first key when one-copy-per-office mode is on, so
        ' the merged slip list is printed for the first key only.
        Dim 提供票印刷_時間順_Is1copy As Boolean = True
        Dim 請求計算情報 As c請求_利用者情報 = Me.m請求計算情報
        Dim teikyohifile As String

        Dim 予定_別表_明細行と合計行リスト As List(Of c請求_基本)
        ' Plan rows come first, then actual rows, so the keys cover offices that appear in either
        ' list.
        Dim allList As New List(Of c請求_基本)
        allList.AddRange(Me.予定_別表_明細行と合計行リスト)
        allList.AddRange(Me.実績_別表_明細行と合計行リスト)


        Dim 提供票対象事業所サービス種類情報Array() As 提供票サービス毎印刷キー = Get提供票対象事業所サービス種類情報Array(allList, i事業所番号Array, iサービス種類)
        予定_別表_明細行と合計行リスト = New List(Of c請求_基本)(Me.予定_別表_明細行と合計行リスト.ToArray())
        Dim 実績_別表_明細行と合計行リスト = New List(Of c請求_基本)(Me.実績_別表_明細行と合計行リスト.ToArray())

        For Each 対象事業所情報 In 提供票対象事業所サービス種類情報Array
            ' Rows match a key on both the converted office number and the full service type
            ' string.
            Dim _予定_別表_明細行と合計行リスト = 予定_別表_明細行と合計行リスト.Where(Function(q) q.事業所番号_保険外変換 = 対象事業所情報.事業所番号 AndAlso q.サービス種類 = 対象事業所情報.サービス種類).ToList
            Dim _実績_別表_明細行と合計行リスト = 実績_別表_明細行と合計行リスト.Where(Function(q) q.事業所番号_保険外変換 = 対象事業所情報.事業所番号 AndAlso q.サービス種類 = 対象事業所情報.サービス種類).ToList

            Dim _保険公費別の印刷用_提供票リスト As List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行) = Me.m請求計算情報.表示印刷用_提供票リスト.Where(Function(q) q(False).事業所番号_保険外変換 = 対象事業所情報.事業所番号 AndAlso q(False).サービス種類 = 対象事業所情報.サービス種類).ToList

            ' Held in a local because the two handler calls below may replace the list; it is put
            ' back afterwards.
            Dim store生保単独専用_公費本人負担額計算済みリスト As List(Of c請求_利用者情報.c生保単独専用_公費請求額_利用者負担額_公費本人負担額_再計算) = Me.m請求計算情報._生保単独専用_公費本人負担額計算済みリスト
            ' Plan rows are handled first, then actual rows, each with its own unit-count list and
            ' with False as the last argument.
            Me.m請求計算情報_Notify合計行作成完了(en.プランまたは実績.予定, _予定_別表_明細行と合計行リスト, 請求計算情報.公費リスト, 請求計算情報.DB単位数管理プラン_リスト, False)
            Me.m請求計算情報_Notify合計行作成完了(en.プランまたは実績.実績, _実績_別表_明細行と合計行リスト, 請求計算情報.公費リスト, 請求計算情報.DB単位数管理実績_リスト, False)
            Me.m請求計算情報._生保単独専用_公費本人負担額計算済みリスト = store生保単独専用_公費本人負担額計算済みリスト

            If FCLib.PropRes.DlgPrintTeikyohyo Then
                If 提供票印刷_時間順_Is1copy Then
                    teikyohifile = ""
                    Dim wor提供票リスト As List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行) = _保険公費別の印刷用_提供票リスト
                    If FCLib.PropRes.DlgPrintByJigyosyo Then
                        ' For example, office 1234567890 and type 11 give the prefix
                        ' 1234567890_11_.
                        teikyohifile = String.Format("{0}_{1}_", 対象事業所情報.事業所番号, 対象事業所情報.サービス種類)
                        If FCLib.PropRes.DlgPrintBy1CopyByJigyosyo Then
                            teikyohifile = "000000000" '1copyの場合、ソートを統一するため
                            ' In one-copy mode the whole merged list is printed instead of only
                            ' this key's rows.
                            wor提供票リスト = Me.m請求計算情報.表示印刷用_提供票リスト
                        End If
                    End If
                    ' The slip uses _040_ and the attached table uses _050_, so under the same
                    ' office and sort key the slip prefix sorts first in a string ordering.
                    teikyohifile = String.Format("{0}{1}_040_", teikyohifile, Me.m請求計算情報.Get利用提供票印刷時ソートキー(iソート順))
                    Me.Print利用提供票(en.利用票または提供票.提供票, iプランまたは実績, FCLib.PropRes.DlgPrintSyurui99, True, 請求計算情報, m印刷処理.PrintDataListOfList, _
                                   teikyohifile, False, "", New List(Of String), groupKeysBy印刷CellList, wor提供票リスト, 対象事業所情報.事業所番号)
                End If
                If FCLib.PropRes.DlgPrintByJigyosyo Then
                    If FCLib.PropRes.DlgPrintBy1CopyByJigyosyo Then
                        提供票印刷_時間順_Is1copy = False '１回だけ
                    End If
                End If
            End If

            If FCLib.PropRes.DlgPrintTeikyoBepyo Then
                teikyohifile = ""
                If FCLib.PropRes.DlgPrintByJigyosyo Then
                    teikyohifile = String.Format("{0}_{1}_", 対象事業所情報.事業所番号, 対象事業所情報.サービス種類)
                End If
                teikyohifile = String.Format("{0}{1}_050_", teikyohifile, Me.m請求計算情報.Get利用提供票印刷時ソートキー(iソート順))
                ' Chooses the member list, not the per-key filtered copy, based on whether plan or
                ' actual is being printed.
                Dim _wor別表_明細行と合計リスト As List(Of c請求_基本) = If(iプランまたは実績 = en.プランまたは実績.予定, Me.予定_別表_明細行と合計行リスト, Me.実績_別表_明細行と合計行リスト)
                Me.Print利用提供票_別表(en.利用票または提供票.提供票, iプランまたは実績, FCLib.PropRes.DlgPrintSyurui99, True, 請求計算情報,
                                         _wor別表_明細行と合計リスト, m印刷処理.PrintDataListOfList, _
                                   teikyohifile,
                                  対象事業所情報.事業所番号, False, "", New List(Of String), groupKeysBy印刷CellList, 対象事業所情報.サービス種類, 対象事業所情報.事業所番号, "")
            End If

        Next 対象事業所情報
    End Sub


    'サービス種類,事業所単位に印刷(またぎなし)
    Public Shared Function Get提供票対象事業所サービス種類情報Array(
        work別表_明細行と合計リスト As List(Of c請求_基本), i事業所番号Array() As String, iサービス種類 As String) As 提供票サービス毎印刷キー()

        Dim inputサービス種類 As String = ""
        inputサービス種類 = iサービス種類

        ' Wraps each row as office and service type information.
        Dim first_Result = From _サービス種類 In work別表_明細行と合計リスト
                          Select New 事業所サービス種類情報(_RC:=_サービス種類)

        ' When the office array is Nothing, no filtering is done and the service type argument is
        ' ignored.
        If i事業所番号Array IsNot Nothing Then
            first_Result = From q In first_Result Where i事業所番号Array.Contains(q.事業所番号)

            If Not String.IsNullOrEmpty(inputサービス種類) Then
                ' Keeps only the first row whose type matches. For example, type 11 rows at
                ' offices A and B reduce to A's row alone, so only one key survives.
                first_Result = From grp In (From q In first_Result Group By q.サービス種類 Into Group Where サービス種類 = iサービス種類)
                               Select grp.Group.First
            End If
        End If

        ' One key per distinct office and type pair, built from the first row of each group.
        Dim two_Result = From q In first_Result Group By q.事業所番号, q.サービス種類 Into Group
                         Select New 提供票サービス毎印刷キー(_RC:=Group.First)

        ' Sorted by office number and then by service type, which sets the order in which keys are
        ' printed.
        Dim thre_Result = From _result In two_Result Order By _result.事業所番号, _result.サービス種類

        Return thre_Result.ToArray
    End Function


    ''' <summary>
    ''' For provision slips it fills the destination fields, builds the usage data, and then pages
    ''' through the merged rows. Each page's header cell list is appended to pAllDataList and, if a
    ''' dictionary is given, also registered with a GroupKey.
    ''' </summary>
    Public Sub Print利用提供票(ByVal is利用票または提供票 As FCLib.en.利用票または提供票, ByVal isプランまたは実績 As FCLib.en.プランまたは実績, _
                             ByVal is保険外サービスを印刷しない As Boolean, _
                             ByVal isサービス毎印刷 As Boolean, _
                             ByVal i請求データ As c請求_利用者情報, _
                             ByVal pAllDataList As List(Of List(Of c印刷_Cell)), ByVal PrefixId As String, _
                             ByVal is連携 As Boolean, ByVal i連携_加入者ID As String, ByVal i連携_指定FK_事業所リスト As List(Of String), _
                             ByVal groupKeysBy印刷CellList As Dictionary(Of List(Of c印刷_Cell), c印刷_利用提供票_別表.GroupKey), ByVal i印刷用_提供票リスト As List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行), _
                             ByVal i事業所番号 As String)
        印刷オプション_事業所_時間順_事業所番号 = ""
        印刷オプション_事業所_時間順_宛先事業所名 = ""
        印刷オプション_事業所_時間順_Is自社_事業所 = False


        Dim iHeader1CellList As List(Of c印刷_Cell)

        Dim groupKey_fkJigyosyo As String = Nothing
        Dim groupKey_cashJigyosyouNO As String = Nothing

        ' For usage slips the destination fields keep the empty values set above, and both group
        ' key parts stay Nothing.
        If is利用票または提供票 = FCLib.en.利用票または提供票.提供票 Then
            印刷オプション_事業所_時間順_事業所番号 = i事業所番号 'ALLの時""

            Dim サービス種類リスト As List(Of String) = Nothing
            Dim FK_事業所リスト As List(Of String) = Nothing
            Dim 入力_保険外サービス事業所名リスト As List(Of String) = Nothing

            ' Has to follow the assignment of 印刷オプション_事業所_時間順_事業所番号, because rows are filtered
            ' against that number.
            Me.Get事業所サービス種類リスト(i印刷用_提供票リスト, サービス種類リスト, FK_事業所リスト, 入力_保険外サービス事業所名リスト)

            ' Exactly one service type: the name and number come from that type's first office.
            ' With zero types every field keeps its reset value.
            If 1 = サービス種類リスト.Count Then
                Dim 事業所情報 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(FK_事業所リスト(0))
                ' When the cached office key equals this fixed key, the entered name is used
                ' instead of the cached office's name.
                If 事業所情報.PK_サービス事業者 = "000000000000_" & "0" Then
                    印刷オプション_事業所_時間順_宛先事業所名 = 入力_保険外サービス事業所名リスト(0) '自社なのでポストは通過してないから補正する
                    印刷オプション_事業所_時間順_事業所番号 = 事業所情報.事業所番号
                    印刷オプション_事業所_時間順_Is自社_事業所 = False
                Else
                    印刷オプション_事業所_時間順_宛先事業所名 = 事業所情報.GetKobetuMeisyo(サービス種類リスト(0))
                    印刷オプション_事業所_時間順_事業所番号 = 事業所情報.事業所番号
                    ' The own-office flag is set only from the first office and first type.
                    If c請求_基本.Is自社事業所(FK_事業所リスト.First, サービス種類リスト.First) Then
                        印刷オプション_事業所_時間順_Is自社_事業所 = True
                    End If
                End If

                groupKey_fkJigyosyo = 事業所情報.事業所番号
                groupKey_cashJigyosyouNO = FK_事業所リスト(0)
            ElseIf 1 < サービス種類リスト.Count Then
                Dim 事業所情報 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(FK_事業所リスト(0)) '名称に更新されたPK_サービス事業者名になっているため一覧の事業所名に変換
                ' Collects entered names that differ from the first one. For example, [A, B] gives
                ' B, while [A, B, C] or [A, A] fall back to the cached name.
                Dim 入力_保険外サービス事業所名s = From q In 入力_保険外サービス事業所名リスト Where q <> 入力_保険外サービス事業所名リスト.First

                If 入力_保険外サービス事業所名s.Count = 1 Then
                    印刷オプション_事業所_時間順_宛先事業所名 = 入力_保険外サービス事業所名s.Single 'DB保存if PostDataであればあらかじめ変更されている
                Else
                    印刷オプション_事業所_時間順_宛先事業所名 = 事業所情報.名称
                End If
                印刷オプション_事業所_時間順_事業所番号 = 事業所情報.事業所番号
                If c請求_基本.Is自社事業所(FK_事業所リスト.First, サービス種類リスト.First) Then
                    印刷オプション_事業所_時間順_Is自社_事業所 = True
                End If

                groupKey_fkJigyosyo = 事業所情報.事業所番号
                groupKey_cashJigyosyouNO = FK_事業所リスト(0)
            End If
        End If

        ' Rebuilds the usage data from the billing data before any page is emitted.
        m処理対象_事業所番号 = ""
        Me.make利用票データ(isプランまたは実績, is利用票または提供票, is保険外サービスを印刷しない, isサービス毎印刷, i請求データ)
        Dim 提供票印刷_時間順_Is1copy As Boolean = False

        Dim i印刷用_提供票リスト_WORK As List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行) = i印刷用_提供票リスト
        ' Collects rows in list order. When the type or office changes while a working type is
        ' set, the first matching improvement-addition row is appended, then the first matching
        ' specific-improvement row.
        Dim 追加キャンセル保険情報参照_利用者負担額 As New List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行)

        Dim 作業サービス種類 As String = ""
        Dim 作業事業所番号 As String = ""

        For Each i印刷用_提供票明細情報 In i印刷用_提供票リスト_WORK

            ' Takes the first two characters of the plan row's service type, falls back to the
            ' actual row, and gives an empty string when neither row exists.
            Dim i印刷用_提供票明細情報_予定_明細_サービス種類 As String = If(i印刷用_提供票明細情報.予定_提供票 IsNot Nothing, Mid(i印刷用_提供票明細情報.予定_提供票.サービス種類, 1, 2), If(i印刷用_提供票明細情報.実績_提供票 IsNot Nothing, Mid(i印刷用_提供票明細情報.実績_提供票.サービス種類, 1, 2), ""))
            Dim i印刷用_提供票明細情報_予定_明細_事業所番号 As String = If(i印刷用_提供票明細情報.予定_提供票 IsNot Nothing, i印刷用_提供票明細情報.予定_提供票.FK_事業所, If(i印刷用_提供票明細情報.実績_提供票 IsNot Nothing, i印刷用_提供票明細情報.実績_提供票.FK_事業所, ""))
            ' A row counts as over 30 days when its service name contains 30日超.
            Dim i印刷用_提供票明細情報_予定_明細_Is30日超 As Boolean = If(i印刷用_提供票明細情報.予定_提供票 IsNot Nothing, 0 < InStr(i印刷用_提供票明細情報.予定_提供票.サービス名称, "30日超"), If(i印刷用_提供票明細情報.実績_提供票 IsNot Nothing, 0 < InStr(i印刷用_提供票明細情報.実績_提供票.サービス名称, "30日超"), False))
            If i印刷用_提供票明細情報_予定_明細_サービス種類 <> 作業サービス種類 OrElse i印刷用_提供票明細情報_予定_明細_事業所番号 <> 作業事業所番号 Then
                If "" <> 作業サービス種類 Then
                    For Each i印刷用_提供票明細情報確認 In i印刷用_提供票リスト
                        Dim i印刷用_提供票明細情報確認_種類 As String = If(i印刷用_提供票明細情報確認.予定_提供票 IsNot Nothing, Mid(i印刷用_提供票明細情報確認.予定_提供票.サービス種類, 1, 2), If(i印刷用_提供票明細情報確認.実績_提供票 IsNot Nothing, Mid(i印刷用_提供票明細情報確認.実績_提供票.サービス種類, 1, 2), ""))
                        Dim i印刷用_提供票明細情報確認_提供票種類 As String = If(i印刷用_提供票明細情報確認.予定_提供票 IsNot Nothing, i印刷用_提供票明細情報確認.予定_提供票.サービスコード, If(i印刷用_提供票明細情報確認.実績_提供票 IsNot Nothing, i印刷用_提供票明細情報確認.実績_提供票.サービスコード, ""))
                        Dim i印刷用_提供票明細情報確認_確認_事業所番号 As String = If(i印刷用_提供票明細情報確認.予定_提供票 IsNot Nothing, i印刷用_提供票明細情報確認.予定_提供票.FK_事業所, If(i印刷用_提供票明細情報確認.実績_提供票 IsNot Nothing, i印刷用_提供票明細情報確認.実績_提供票.FK_事業所, ""))
                        Dim i印刷用_提供票明細情報確認_確認_Is30日超 As Boolean = If(i印刷用_提供票明細情報確認.予定_提供票 IsNot Nothing, 0 < InStr(i印刷用_提供票明細情報確認.予定_提供票.サービス名称, "30日超"), If(i印刷用_提供票明細情報確認.実績_提供票 IsNot Nothing, 0 < InStr(i印刷用_提供票明細情報確認.実績_提供票.サービス名称, "30日超"), False))

                        ' The check uses the current row's type with the candidate's service code.
                        ' A candidate must also match the working type, the working office and the
                        ' current row's over-30-days state.
                        If c介護職員処遇改善_加算率.f_Is介護職員処遇改善加算(i印刷用_提供票明細情報_予定_明細_サービス種類, i印刷用_提供票明細情報確認_提供票種類) Then
                            If i印刷用_提供票明細情報確認_種類 = 作業サービス種類 AndAlso i印刷用_提供票明細情報確認_確認_事業所番号 = 作業事業所番号 AndAlso
                                i印刷用_提供票明細情報_予定_明細_Is30日超 = i印刷用_提供票明細情報確認_確認_Is30日超 Then
                                追加キャンセル保険情報参照_利用者負担額.Add(i印刷用_提供票明細情報確認)
                                ' Only the first match per scan is appended.
                                Exit For
                            End If
                        End If
                    Next i印刷用_提供票明細情報確認

                    For Each i印刷用_提供票明細情報確認 In i印刷用_提供票リスト
                        Dim i印刷用_提供票明細情報確認_種類 As String = If(i印刷用_提供票明細情報確認.予定_提供票 IsNot Nothing, Mid(i印刷用_提供票明細情報確認.予定_提供票.サービス種類, 1, 2), If(i印刷用_提供票明細情報確認.実績_提供票 IsNot Nothing, Mid(i印刷用_提供票明細情報確認.実績_提供票.サービス種類, 1, 2), ""))
                        Dim i印刷用_提供票明細情報確認_提供票種類 As String = If(i印刷用_提供票明細情報確認.予定_提供票 IsNot Nothing, i印刷用_提供票明細情報確認.予定_提供票.サービスコード, If(i印刷用_提供票明細情報確認.実績_提供票 IsNot Nothing, i印刷用_提供票明細情報確認.実績_提供票.サービスコード, ""))
                        Dim i印刷用_提供票明細情報確認_確認_事業所番号 As String = If(i印刷用_提供票明細情報確認.予定_提供票 IsNot Nothing, i印刷用_提供票明細情報確認.予定_提供票.FK_事業所, If(i印刷用_提供票明細情報確認.実績_提供票 IsNot Nothing, i印刷用_提供票明細情報確認.実績_提供票.FK_事業所, ""))
                        Dim i印刷用_提供票明細情報確認_確認_Is30日超 As Boolean = If(i印刷用_提供票明細情報確認.予定_提供票 IsNot Nothing, 0 < InStr(i印刷用_提供票明細情報確認.予定_提供票.サービス名称, "30日超"), If(i印刷用_提供票明細情報確認.実績_提供票 IsNot Nothing, 0 < InStr(i印刷用_提供票明細情報確認.実績_提供票.サービス名称, "30日超"), False))
                        If c介護職員等特定処遇改善_加算率.f_Is介護職員等特定処遇改善加算(i印刷用_提供票明細情報_予定_明細_サービス種類, i印刷用_提供票明細情報確認_提供票種類) Then
                            If i印刷用_提供票明細情報確認_種類 = 作業サービス種類 AndAlso i印刷用_提供票明細情報確認_確認_事業所番号 = 作業事業所番号 AndAlso
                                i印刷用_提供票明細情報_予定_明細_Is30日超 = i印刷用_提供票明細情報確認_確認_Is30日超 Then
                                追加キャンセル保険情報参照_利用者負担額.Add(i印刷用_提供票明細情報確認)
                                Exit For
                            End If
                        End If
                    Next i印刷用_提供票明細情報確認
                    作業サービス種類 = i印刷用_提供票明細情報_予定_明細_サービス種類
                    作業事業所番号 = i印刷用_提供票明細情報_予定_明細_事業所番号
                End If
                追加キャンセル保険情報参照_利用者負担額.Add(i印刷用_提供票明細情報)
            End If
        Next i印刷用_提供票明細情報

        '現在の印刷行
        Dim index As Integer = 0

        'ページ処理
        Do While index < i印刷用_提供票リスト.Count
            'ヘッダ情報
            iHeader1CellList = New List(Of c印刷_Cell)
            ' A new header list is created for each page, so each page gets its own output entry.
            Print利用提供票_印刷_ヘッダ(isプランまたは実績, is利用票または提供票, Me.m請求計算情報, iHeader1CellList, False, i請求データ.保険証情報.Is予防, is連携, i連携_加入者ID, i請求データ.保険証情報.Is事業対象者, "")


            ' The local flag starts False, so the office-order sort runs at most once per call.
            If FCLib.PropIni.IsDebug提供票印刷_サービス事業所_時間順 Then
                If is利用票または提供票 = en.利用票または提供票.提供票 Then
                    If 提供票印刷_事業所_時間順 Then
                        If 提供票印刷_時間順_Is1copy = False Then
                            提供票印刷_時間順_Is1copy = True
                            i印刷用_提供票リスト.Sort(New cソート用_提供票印刷時_事業所ごと順に並べ替え)
                        End If
                    End If
                End If
            End If

            If fc.Isサービス提供モード Then
                ' In service-provision mode the list variable is replaced by a re-sorted list
                ' before each page's details are printed.
                i印刷用_提供票リスト = f_sort表示印刷用_提供用リスト_限度対象外行を考慮(i印刷用_提供票リスト, False)
            End If

            Print利用提供票_印刷_明細(isプランまたは実績, is利用票または提供票, i印刷用_提供票リスト, iHeader1CellList, index)

            ' Dictionary.Add throws on a duplicate key. Each page's list is a new instance, and
            ' List compares by reference.
            pAllDataList.Add(iHeader1CellList)
            If groupKeysBy印刷CellList IsNot Nothing Then
                Dim 帳票種別 As c印刷_利用提供票_別表.帳票種別 = If(is利用票または提供票 = en.利用票または提供票.利用票, c印刷_利用提供票_別表.帳票種別.利用票, c印刷_利用提供票_別表.帳票種別.提供票)
                groupKeysBy印刷CellList.Add(iHeader1CellList, New c印刷_利用提供票_別表.GroupKey(i請求データ, 帳票種別, c印刷_利用提供票_別表.表種別.本表, groupKey_fkJigyosyo, groupKey_cashJigyosyouNO, 印刷オプション_事業所_時間順_宛先事業所名))
            End If
            If PropRes.DlgPrintByJigyosyo Then '_BUG 事業所毎だけなのにプレフィックスが複数だった
                If 0 < iHeader1CellList.Count Then
                    ' The count already includes this page. For example, prefix X_ with three
                    ' lists gives X_004.
                    iHeader1CellList(0).prefix = PrefixId & Format(pAllDataList.Count + 1, "000")
                End If
            End If

            ' The offset is 1720, or 1780 when the report column is printed.
            Dim subY As Integer = 1720
            If mIs実績報告欄印刷 Then
                subY += 60
            End If
            Me.s_Print居宅版Free版_情報(iHeader1CellList, is利用票または提供票 = FCLib.en.利用票または提供票.提供票, False, subY)
        Loop
    End Sub
    ''' <summary>
    ''' Fills three index-aligned lists. Each distinct service number is added once, together with
    ''' the office and destination name of its first row.
    ''' </summary>
    Private Sub Get事業所サービス種類リスト(ByVal i印刷用_提供票リスト As List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行), _
                                    ByRef jnoサービス種類リスト As List(Of String), ByRef jnoFK_事業所リスト As List(Of String), ByRef jno入力_保険外サービス事業所名リスト As List(Of String))
        jnoサービス種類リスト = New List(Of String)
        jnoFK_事業所リスト = New List(Of String)
        jno入力_保険外サービス事業所名リスト = New List(Of String)

        For Each a印刷用_提供票_予定と実績_マージ後の行 In i印刷用_提供票リスト
            If a印刷用_提供票_予定と実績_マージ後の行 Is Nothing Then Continue For
            ' Rows that match on neither the plan nor the actual converted office number are
            ' skipped.
            If (a印刷用_提供票_予定と実績_マージ後の行.予定_提供票 Is Nothing OrElse 印刷オプション_事業所_時間順_事業所番号 <> a印刷用_提供票_予定と実績_マージ後の行.予定_提供票.事業所番号_保険外変換) _
                AndAlso 印刷オプション_事業所_時間順_事業所番号 <> a印刷用_提供票_予定と実績_マージ後の行.実績_提供票.事業所番号_保険外変換 Then Continue For

            Dim a提供票 As c請求_基本
            ' The plan row is preferred when its office number matches. Otherwise the actual row
            ' is used.
            If a印刷用_提供票_予定と実績_マージ後の行.予定_提供票 IsNot Nothing AndAlso 印刷オプション_事業所_時間順_事業所番号 = a印刷用_提供票_予定と実績_マージ後の行.予定_提供票.事業所番号_保険外変換 Then
                a提供票 = a印刷用_提供票_予定と実績_マージ後の行.予定_提供票
            Else
                a提供票 = a印刷用_提供票_予定と実績_マージ後の行.実績_提供票
            End If

            Dim 宛先事業所名 As String
            Dim srvNo As String = Nothing
            Dim jigyosyoNo As String = Nothing
            宛先事業所名 = Me.Get宛先提供事業所名(a提供票, jigyosyoNo, srvNo)

            ' Only the first occurrence of a service number is kept, so a later office with the
            ' same number is not recorded.
            If Not jnoサービス種類リスト.Contains(srvNo) Then
                jnoサービス種類リスト.Add(srvNo)
                jnoFK_事業所リスト.Add(jigyosyoNo)

                jno入力_保険外サービス事業所名リスト.Add(宛先事業所名)
            End If
        Next
    End Sub

    ''' <summary>
    ''' All three outputs start empty, so unset paths return empty strings.
    ''' </summary>
    Private Sub set包括支援センターと委託事業所情報(ByVal i請求データ As c請求_利用者情報, ByRef o居宅または包括事業所名 As String, ByRef o委託事業所名 As String, ByRef oケアプランナー名 As String)
        o居宅または包括事業所名 = ""
        o委託事業所名 = ""
        oケアプランナー名 = ""
        With i請求データ
            ' Uses the report person name when one is given. Otherwise it uses the care manager's
            ' name, prefixed with the specialist number and a space when the option is off and the
            ' number is non-empty; for example, number 12345678 and name N give "12345678 N".
            If .提供票実績報告用_担当者名 = "" Then
                oケアプランナー名 = .ケアマネージャ_氏名
                If Not FCLib.PropIni.PrintOptionSenmon AndAlso "" <> .ケアマネージャ_専門員番号 Then
                    oケアプランナー名 = .ケアマネージャ_専門員番号 & " " & oケアプランナー名
                End If
            Else
                oケアプランナー名 = .提供票実績報告用_担当者名
            End If

            ' For prevention or program-eligible cases the support center's name is used. A
            ' delegated office name is added only when the center key and the plan office number
            ' are both set and the plan office number differs from the center's.
            If .保険証情報.Is予防 OrElse .保険証情報.Is事業対象者 Then
                o居宅または包括事業所名 = .保険証情報.月末の包括支援センター_事業所名
                If "" <> .保険証情報.月末の包括支援センター_FK_事業所番号 Then
                    If "" <> .保険証情報.月末の居宅サービス計画_事業所番号 AndAlso .保険証情報.月末の包括支援センター_事業所番号 <> .保険証情報.月末の居宅サービス計画_事業所番号 Then
                        o委託事業所名 = .保険証情報.月末の居宅サービス計画_事業所名
                    End If

                End If
            Else
                ' In all other cases the end-of-month care plan office name is used and no
                ' delegated office name is set.
                o居宅または包括事業所名 = .保険証情報.月末の居宅サービス計画_事業所名

            End If
        End With
    End Sub
#End Region

#Region "実績印刷"


#End Region

#End Region
End Class
