' Holds one row of the price-cap history table M_登録情報_福祉用具_厚労省 as string fields, adds read-only
' properties that show year-months in the Japanese era and prices with thousands separators, and
' supplies shared routines that load, filter and save that history. 価格設定保存 drives saving: it
' checks each imported row against the full history, puts it on one of four lists (master product
' codes, keys to close, rows to insert, rows to update), then runs the four SQL steps in a fixed
' order. Updates are staged through the work table W_登録情報_福祉用具_厚労省 and joined back on 更新キー.
' Year-months are six-digit YYYYMM strings, and an end month of "999999" marks a period with no
' end. Values are built into SQL text only after EscapeSql doubles quotes or ToSqlNumber reparses
' numbers.
Imports FCLib

' なぜこれは viewモデル にならないのだ ... いっしょじゃんね...
Public Class cデータ_上限価格 : Inherits cデータ_基本

#Region "定数定義"
    Public Shared ReadOnly TBL_福祉用具_厚労省 As String = "M_登録情報_福祉用具_厚労省"
    ''' <summary>
    ''' Staging table: 履歴の新規作成 fills it when its flag is True, and ワークテーブルを用いて履歴を更新 joins it onto
    ''' the main table and then truncates it.
    ''' </summary>
    Public Shared ReadOnly ワークテーブル_福祉用具_厚労省 As String = "W_登録情報_福祉用具_厚労省"

#End Region

#Region "メンバ定義"
    ''' <summary>
    ''' Row key read from column 更新キー; the work-table UPDATE matches rows on it, and 履歴の価格適用終了年月を更新
    ''' replaces it with NEWID() when it closes a row.
    ''' </summary>
    Public __更新キー__ As String
    Public 商品コード As String
    ''' <summary>
    ''' Six-digit YYYYMM. The display properties take Substring(0, 4) and Substring(4, 2), so
    ''' shorter values throw, and the filters pass it through CInt.
    ''' </summary>
    Public 価格適用開始年月 As String
    Public 価格適用終了年月 As String
    Public 法人名 As String
    Public 商品名 As String
    Public 型番 As String
    ''' <summary>
    ''' The loaders fill 全国平均貸与価格 and 貸与価格の上限 from the database columns that end in _円.
    ''' </summary>
    Public 全国平均貸与価格 As String
    Public 貸与価格の上限 As String
    ''' <summary>
    ''' Only 価格設定履歴取得 fills these two _円 fields. The display properties _全国平均貸与価格 and _貸与価格の上限 parse
    ''' them, so on objects from other loaders they hold Nothing and Int64.Parse throws.
    ''' </summary>
    Public 全国平均貸与価格_円 As String
    Public 貸与価格の上限_円 As String
    Public ログ更新情報 As String
#End Region


    Public ReadOnly Property _商品コード As String
        Get
            Return 商品コード
        End Get
    End Property

    ''' <summary>
    ''' DataGridView に表示できるように和暦年月に編集して返す
    ''' </summary>
    ''' <returns></returns>
    Public ReadOnly Property _価格適用開始年月 As String
        Get
            ' Example: "202104" becomes "2021-04-01", is turned into a date by DateJp.CDate, is
            ' formatted by 和暦YM, and has " ～" appended.
            Return fc.d日付関係.和暦YM(DateJp.CDate(String.Format("{0}-{1}-01", 価格適用開始年月.Substring(0, 4), 価格適用開始年月.Substring(4, 2))), False) & " ～"
        End Get
    End Property

    ''' <summary>
    ''' DataGridView に表示できるように和暦年月に編集して返す
    ''' </summary>
    ''' <returns></returns>
    Public ReadOnly Property _価格適用終了年月 As String
        Get
            ' "999999" is compared as a string, so a value padded with spaces or of another length
            ' does not count as the no-end marker.
            If 価格適用終了年月 = "999999" Then
                ' 規定の値が入っていた場合は（現在、有効であれば）空欄にする
                Return ""
            Else
                Return fc.d日付関係.和暦YM(DateJp.CDate(String.Format("{0}-{1}-01", 価格適用終了年月.Substring(0, 4), 価格適用終了年月.Substring(4, 2))), False)
            End If
        End Get
    End Property

    ''' <summary>
    ''' XtraInputBox などで使用可
    ''' </summary>
    ''' <returns></returns>
    Public ReadOnly Property _価格適用年月 As String
        Get
            ' Joins start and end into one text. When the end month is "999999", the result ends
            ' with " ～ " and nothing after it.
            Dim t As String = fc.d日付関係.和暦YM(DateJp.CDate(String.Format("{0}-{1}-01", 価格適用開始年月.Substring(0, 4), 価格適用開始年月.Substring(4, 2))), False) & " ～ "
            If 価格適用終了年月 = "999999" Then
                ' 規定の値が入っていた場合は（現在、有効であれば）空欄にする
            Else
                t &= fc.d日付関係.和暦YM(DateJp.CDate(String.Format("{0}-{1}-01", 価格適用終了年月.Substring(0, 4), 価格適用終了年月.Substring(4, 2))), False)
            End If
            Return t
        End Get
    End Property

    Public ReadOnly Property _法人名 As String
        Get
            Return 法人名
        End Get
    End Property

    Public ReadOnly Property _商品名 As String
        Get
            Return 商品名
        End Get
    End Property

    Public ReadOnly Property _型番 As String
        Get
            Return 型番
        End Get
    End Property

    Public ReadOnly Property _更新キー As String
        Get
            Return __更新キー__
        End Get
    End Property

    Public ReadOnly Property _全国平均貸与価格 As String
        Get
            ' Example: "12500" gives "12,500 円". A value that is not an integer makes Int64.Parse
            ' throw.
            Return String.Format("{0:#,0} 円", Int64.Parse(全国平均貸与価格_円))
        End Get
    End Property

    Public ReadOnly Property _貸与価格の上限 As String
        Get
            Return String.Format("{0:#,0} 円", Int64.Parse(貸与価格の上限_円))
        End Get
    End Property

    ''' <summary>
    ''' Returns the runtime type of the instance, so a subclass reports its own type.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

    ''' <summary>
    ''' Builds one list from two queries: rows whose period contains targetYYYYMM, then, for each
    ''' product, the earliest row that starts after targetYYYYMM. The adoObj argument is replaced by
    ''' fc.AdoObj_Seq, so the caller's object is not used.
    ''' </summary>
    Public Shared Function Load価格設定履歴(ByVal targetYYYYMM As String, ByVal adoObj As cAdo) As List(Of cデータ_上限価格)
        Dim r As New List(Of cデータ_上限価格)
        adoObj = fc.AdoObj_Seq
        ' Comparing as strings gives the right order because both sides are six-digit YYYYMM
        ' values.
        adoObj.GetRs_SelectAll(TBL_福祉用具_厚労省, String.Format("([価格適用開始年月] <= '{0}') AND ('{0}' <= [価格適用終了年月])", EscapeSql(targetYYYYMM)), "")
        Do While Not adoObj.EOF()
            Dim 価格設定履歴 As New cデータ_上限価格
            With 価格設定履歴
                .__更新キー__ = adoObj.GetString("更新キー")
                .商品コード = adoObj.GetString("商品コード")
                .価格適用開始年月 = adoObj.GetString("価格適用開始年月")
                .価格適用終了年月 = adoObj.GetString("価格適用終了年月")
                .法人名 = adoObj.GetString("法人名")
                .商品名 = adoObj.GetString("商品名")
                .型番 = adoObj.GetString("型番")
                .全国平均貸与価格 = adoObj.GetString("全国平均貸与価格_円")
                .貸与価格の上限 = adoObj.GetString("貸与価格の上限_円")
                .ログ更新情報 = adoObj.GetString("ログ更新情報")
                r.Add(価格設定履歴)
            End With
            adoObj.MoveNext()
        Loop

        ' 対象の年月で まだ存在しないレコードだけを表示
        adoObj.GetRs(String.Format("SELECT * FROM {0} AS a INNER JOIN (SELECT [商品コード], MIN([価格適用開始年月]) AS 価格適用開始年月 FROM {0} WHERE '{1}' < 価格適用開始年月 GROUP BY [商品コード]) AS b ON a.商品コード = b.商品コード AND a.価格適用開始年月 = b.価格適用開始年月 WHERE [レコード削除情報] IS NULL", TBL_福祉用具_厚労省, EscapeSql(targetYYYYMM)))
        ' These rows come from the join: for each 商品コード, the row with the smallest start month
        ' later than the target, leaving out deleted rows. Example: target 202104 and starts
        ' 202010, 202110, 202204 give 202110 here.
        Do While Not adoObj.EOF()
            Dim 価格設定履歴 As New cデータ_上限価格
            With 価格設定履歴
                .__更新キー__ = adoObj.GetString("更新キー")
                .商品コード = adoObj.GetString("商品コード")
                .価格適用開始年月 = adoObj.GetString("価格適用開始年月")
                .価格適用終了年月 = adoObj.GetString("価格適用終了年月")
                .法人名 = adoObj.GetString("法人名")
                .商品名 = adoObj.GetString("商品名")
                .型番 = adoObj.GetString("型番")
                .全国平均貸与価格 = adoObj.GetString("全国平均貸与価格_円")
                .貸与価格の上限 = adoObj.GetString("貸与価格の上限_円")
                .ログ更新情報 = adoObj.GetString("ログ更新情報")
                r.Add(価格設定履歴)
            End With
            adoObj.MoveNext()
        Loop

        ' The list can hold both a current row and a future row for the same product. 価格設定保存 tells
        ' them apart with the filters below.
        Return r

    End Function

    ''' <summary>
    ''' Exact string match on product code; the order of the source list is kept.
    ''' </summary>
    Public Shared Function Get価格設定履歴_商品コード絞込(ByVal 元の価格設定履歴 As List(Of cデータ_上限価格), ByVal 商品コード As String) As List(Of cデータ_上限価格)
        Dim r As New List(Of cデータ_上限価格)
        For Each item In 元の価格設定履歴
            If item.商品コード = 商品コード Then
                r.Add(item)
            End If
        Next
        Return r
    End Function

    ''' <summary>
    ''' Exact string match on start month, so "202104" does not match "202104 " or a different
    ''' length.
    ''' </summary>
    Public Shared Function Get価格設定履歴_開始年月絞込(ByVal 元の価格設定履歴 As List(Of cデータ_上限価格), ByVal 価格適用開始年月 As String) As List(Of cデータ_上限価格)
        Dim r As New List(Of cデータ_上限価格)
        For Each item In 元の価格設定履歴
            If item.価格適用開始年月 = 価格適用開始年月 Then
                r.Add(item)
            End If
        Next
        Return r
    End Function

    ''' <summary>
    ''' Numeric test, inclusive at both ends. An end month of 999999 lets any later target fall
    ''' inside the period.
    ''' </summary>
    Public Shared Function Get価格設定履歴_適用期間内絞込(ByVal 元の価格設定履歴 As List(Of cデータ_上限価格), ByVal 対象の年月 As String) As List(Of cデータ_上限価格)
        Dim r As New List(Of cデータ_上限価格)
        For Each item In 元の価格設定履歴
            If CInt(item.価格適用開始年月) <= CInt(対象の年月) AndAlso CInt(対象の年月) <= CInt(item.価格適用終了年月) Then
                r.Add(item)
            End If
        Next
        Return r
    End Function

    ''' <summary>
    ''' If no start month is later than the target, the new empty object is returned unchanged with
    ''' 商品コード Nothing, and the caller checks for that. Example: target 202104 and starts 202110 and
    ''' 202204 give the 202110 row.
    ''' </summary>
    Public Shared Function Get価格設定履歴_対象年月から見て未来直近1レコード(ByVal 元の価格設定履歴 As List(Of cデータ_上限価格), ByVal 対象の年月 As String) As cデータ_上限価格
        Dim r As New cデータ_上限価格
        Dim 開始年月直近1件 As String = "999999"   ' 検索用の元の価格設定履歴には 対象年月 より未来の 価格適用開始年月群がある前提なので、大きい数字で初期化
        For Each item In 元の価格設定履歴
            If CInt(対象の年月) < CInt(item.価格適用開始年月) Then
                If CInt(item.価格適用開始年月) < CInt(開始年月直近1件) Then
                    r = item
                    開始年月直近1件 = item.価格適用開始年月
                End If
            End If
        Next
        Return r
    End Function

    ''' <summary>
    ''' The loop does not stop at the first hit, but the result is the same: True if any start month
    ''' is later than the target.
    ''' </summary>
    Public Shared Function Is対象の年月より未来の履歴有り(ByVal 検索用の価格設定履歴 As List(Of cデータ_上限価格), ByVal 対象の年月 As String) As Boolean
        ' 検索用の価格設定履歴に 対象年月 より未来の 価格適用開始年月群 があれば True
        Dim r As Boolean = False
        For Each d In 検索用の価格設定履歴
            If CInt(対象の年月) < CInt(d.価格適用開始年月) Then
                r = True
            End If
        Next
        Return r
    End Function

    ''' <summary>
    ''' Expects 取り込んだ価格設定履歴 to hold at least one row, because the final step reads element 0. That
    ''' element's start month is used for the master stamp and for the month every queued row is
    ''' closed at. progressDialog is updated once per imported row.
    ''' </summary>
    Public Shared Sub 価格設定保存( _
                                ByVal 価格設定履歴_全データ As List(Of cデータ_上限価格), _
                                ByVal 取り込んだ価格設定履歴 As List(Of cデータ_上限価格), _
                                ByRef progressDialog As ProgressDialog, _
                                ByVal adoObj As cAdo)
        ' Starts at 1 so the first message reads "1/N".
        Dim 進捗 As Integer = 1
        ' M_登録情報_福祉用具_厚労省 上で、[価格適用開始年月] が同じ取り込みのレコードがあれば、全項目更新 (in reality ログコメントの文字数が増えることになる)
        ' M_登録情報_福祉用具_厚労省 上で、[価格適用開始年月] が同じの取り込みがない かつ 期間内にすでに有効なレコードがある場合は、そのレコードを締める（[価格適用終了年月] を更新）

        ' マスタデータ.価格適用開始年月 更新用 配列
        Dim list商品コード As New List(Of String)

        ' 履歴.価格適用終了年月 更新対象 配列
        Dim list終了年月を更新しなければならない更新キー As New List(Of String)

        ' 履歴.新規レコード追加用 配列
        Dim list追加するべき履歴レコード As New List(Of cデータ_上限価格)

        ' 履歴.レコード更新対象 配列 -> ワークテーブルに追加 -> ワークテーブルから更新
        Dim list更新するべき履歴レコード As New List(Of cデータ_上限価格)

        Dim TBL_福祉用具_厚労省 As String = cデータ_上限価格.TBL_福祉用具_厚労省

        For Each value In 取り込んだ価格設定履歴

            progressDialog.Value = 進捗
            progressDialog.Message = String.Format("進捗状況 : {0}/{1}", 進捗, 取り込んだ価格設定履歴.Count)
            進捗 += 1

            ' Added before any skip, so the master update covers every imported product, including
            ' unchanged ones.
            list商品コード.Add(value.商品コード)

            Dim log_list As New List(Of String)
            ' Narrows the history to this product first; both branches below search only within
            ' this narrower list.
            Dim 商品コード合致の価格設定履歴 = cデータ_上限価格.Get価格設定履歴_商品コード絞込(価格設定履歴_全データ, value.商品コード)

            ' 一旦 [商品コード] と [価格適用開始年月] 双方合致の履歴を絞る
            Dim 商品コード_開始年月合致の価格設定履歴 = cデータ_上限価格.Get価格設定履歴_開始年月絞込(商品コード合致の価格設定履歴, value.価格適用開始年月)
            ' A row with the same product and start month means the import edits that row;
            ' otherwise the import becomes a new row.
            If 0 < 商品コード_開始年月合致の価格設定履歴.Count Then

                ' (1) 取り込んだ情報と 商品コード_開始年月合致の価格設定履歴 の各値が全部等しければ無視、でなければログを作ったりする
                ' (1) [商品コード] と [価格適用開始年月] 双方合致の履歴があれば他項目が異なる時は [レコード更新情報] と [ログ更新情報] の更新 かつ [T_履歴_価格設定].[更新キー] を見つけることで UPDATE 判定だが UPDATE 先が一時テーブルと化す
                Dim 値が全部等しかったかも As Boolean = True
                ' Compares only the first matching row, field by field. Each difference adds one
                ' old/new entry to log_list.
                If Not value.法人名.Equals(商品コード_開始年月合致の価格設定履歴(0).法人名) Then
                    log_list.Add(cデータ_基本.f_Editログ情報_新旧フィールド値(Of String)("法人名", 商品コード_開始年月合致の価格設定履歴(0).法人名, value.法人名))
                    値が全部等しかったかも = False
                End If
                If Not value.商品名.Equals(商品コード_開始年月合致の価格設定履歴(0).商品名) Then
                    log_list.Add(cデータ_基本.f_Editログ情報_新旧フィールド値(Of String)("商品名", 商品コード_開始年月合致の価格設定履歴(0).商品名, value.商品名))
                    値が全部等しかったかも = False
                End If
                If Not value.型番.Equals(商品コード_開始年月合致の価格設定履歴(0).型番) Then
                    log_list.Add(cデータ_基本.f_Editログ情報_新旧フィールド値(Of String)("型番", 商品コード_開始年月合致の価格設定履歴(0).型番, value.型番))
                    値が全部等しかったかも = False
                End If
                If Not value.全国平均貸与価格.Equals(商品コード_開始年月合致の価格設定履歴(0).全国平均貸与価格) Then
                    log_list.Add(cデータ_基本.f_Editログ情報_新旧フィールド値(Of String)("全国平均貸与価格_円", 商品コード_開始年月合致の価格設定履歴(0).全国平均貸与価格, value.全国平均貸与価格))
                    値が全部等しかったかも = False
                End If
                If Not value.貸与価格の上限.Equals(商品コード_開始年月合致の価格設定履歴(0).貸与価格の上限) Then
                    log_list.Add(cデータ_基本.f_Editログ情報_新旧フィールド値(Of String)("貸与価格の上限_円", 商品コード_開始年月合致の価格設定履歴(0).貸与価格の上限, value.貸与価格の上限))
                    値が全部等しかったかも = False
                End If

                ' 値が全部等しかったならば無視
                If 値が全部等しかったかも Then Continue For

                ' 変更あったかもですねー？ → 考慮の結果、値が不一致であった

                value.__更新キー__ = 商品コード_開始年月合致の価格設定履歴(0).__更新キー__
                ' The stored key is copied onto the imported row so the work-table join finds the
                ' stored row. The new log is the stored log with this run's entries appended.
                Dim edit内容_log更新情報 As String = 商品コード_開始年月合致の価格設定履歴(0).ログ更新情報
                Dim edit_log更新情報 As String = cデータ_基本.f_Appendログ更新情報(edit内容_log更新情報, log_list)
                value.ログ更新情報 = edit_log更新情報
                ' Queued for ワークテーブルを用いて履歴を更新; start and end months are not part of that update.
                list更新するべき履歴レコード.Add(value)
            Else

                ' No row starts in the same month, so this looks for the row whose period covers
                ' the new start month. Example: a stored row 202004–999999 and an import starting
                ' 202104 match, and if they differ, that row's key is queued to be closed at
                ' 202103.
                Dim 適用期間後有効な価格設定履歴 = cデータ_上限価格.Get価格設定履歴_適用期間内絞込(商品コード合致の価格設定履歴, value.価格適用開始年月)
                ' If every compared field is equal, the import is skipped entirely; no row is
                ' inserted.
                If 0 < 適用期間後有効な価格設定履歴.Count Then
                    ' 対象の年月で 有効な価格設定がある

                    If value.法人名.Equals(適用期間後有効な価格設定履歴(0).法人名) AndAlso _
                            value.商品名.Equals(適用期間後有効な価格設定履歴(0).商品名) AndAlso _
                            value.型番.Equals(適用期間後有効な価格設定履歴(0).型番) AndAlso _
                            value.全国平均貸与価格.Equals(適用期間後有効な価格設定履歴(0).全国平均貸与価格) AndAlso _
                            value.貸与価格の上限.Equals(適用期間後有効な価格設定履歴(0).貸与価格の上限) Then
                        ' 値が全部等しければ無視
                        Continue For
                    Else
                        ' 差分があれば更新確定
                        list終了年月を更新しなければならない更新キー.Add(適用期間後有効な価格設定履歴(0).__更新キー__)
                    End If

                End If

                ' 対象の年月で 現時点以降に登録されている価格設定がある
                Dim 対象年月から見て未来直近1レコード As cデータ_上限価格 = cデータ_上限価格.Get価格設定履歴_対象年月から見て未来直近1レコード(商品コード合致の価格設定履歴, value.価格適用開始年月)
                ' When a later row exists, the new row ends the month before it starts, so periods
                ' do not overlap. Example: a later start of 202110 gives an end of 202109.
                ' Otherwise the imported end month is kept.
                If Not String.IsNullOrEmpty(対象年月から見て未来直近1レコード.商品コード) Then
                    value.価格適用終了年月 = Get1ヵ月前の年月(対象年月から見て未来直近1レコード.価格適用開始年月)
                End If

                ' A new row starts its log from an empty string with no entries.
                value.ログ更新情報 = cデータ_基本.f_Appendログ更新情報("", Nothing)
                list追加するべき履歴レコード.Add(value)

            End If

        Next

        ' From here the four SQL steps run. Each step returns at once when its list is empty.
        progressDialog.Message = "保存しています。"

        ' Order: stamp the master with YYYYMM plus "01", close the covering rows at the month
        ' before the import start, insert the new rows, then apply edits through the work table.
        ' Any failure is rethrown with only the message, prefixed 【SQL実行エラー】.
        Try
            マスタデータ価格適用開始年月更新(list商品コード, String.Format("{0}01", 取り込んだ価格設定履歴(0).価格適用開始年月), adoObj)
            履歴の価格適用終了年月を更新(list終了年月を更新しなければならない更新キー, Get1ヵ月前の年月(取り込んだ価格設定履歴(0).価格適用開始年月), adoObj)
            履歴の新規作成(list追加するべき履歴レコード, adoObj)
            ワークテーブルを用いて履歴を更新(list更新するべき履歴レコード, adoObj)
        Catch ex As Exception
            Throw New Exception("【SQL実行エラー】" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Updates M_登録情報_福祉用具, not the history table. Only rows whose start-month column is still NULL
    ''' are set, so an existing value is never overwritten. With an empty list nothing runs.
    ''' </summary>
    Public Shared Sub マスタデータ価格適用開始年月更新(ByVal list商品コード As List(Of String), ByVal targetYYYYMMDD As String, adoObj As cAdo)

        Dim sSQL As String

        Dim comma_sepalated_items As String

        If 0 < list商品コード.Count Then
            Dim sb As New Text.StringBuilder
            For Each item In list商品コード
                sb.Append("'")
                sb.Append(EscapeSql(item))
                sb.Append("',")
            Next
            comma_sepalated_items = sb.ToString()
            comma_sepalated_items = comma_sepalated_items.TrimEnd(","c)
        Else
            Exit Sub
        End If

        ' The log entry holds a timestamp, computer name, version, Run.MinorNo, "$" and the new
        ' start date, and is put in front of the existing log.
        Dim pg As String = fc.d日付関係.西暦YMDHMS(fc.d日付関係.当日(False)) & ":" & fc.nネットワーク関係.コンピュータ名() & ":" & fc.aシステム関係.バージョン番号_簡易() & ":" & Run.MinorNo.ToString & "$" & "価格適用開始年月=→" & targetYYYYMMDD & " "
        Dim 更新日 As String = fc.d日付関係.西暦YMDHMS(fc.d日付関係.当日(False))

        ' DB（得）に接続
        adoObj = fc.AdoObj_Upd
        ' 更新用のユーザー
        Dim UserInfo As String = adoObj.Get更新ユーザー情報()

        sSQL = "UPDATE {0} SET "
        ' An 8-digit YYYYMMDD string compared as a string; from the threshold on, the column
        ' 価格適用開始年月_201910 is written instead of 価格適用開始年月. The WHERE clause below uses the same
        ' choice.
        If targetYYYYMMDD >= "20191001" Then
            sSQL &= " [価格適用開始年月_201910] = '{1}', "
        Else
            sSQL &= " [価格適用開始年月] = '{1}', "
        End If
        ' The new entry goes first. CONVERT to VARCHAR(1000) cuts the end off, so the oldest text
        ' is lost once the log grows past 1000 characters.
        sSQL &= " [ログ更新情報] = CONVERT(VARCHAR({2}), ('{3}' + ISNULL([ログ更新情報], ''))), "
        sSQL &= " [レコード更新情報] = '{4}', "
        sSQL &= " [更新ユーザー情報] = '{5}' "
        sSQL &= "WHERE ([商品コード] in ({6})) "
        If targetYYYYMMDD >= "20191001" Then
            sSQL &= " AND [価格適用開始年月_201910] IS NULL "
        Else
            sSQL &= " AND [価格適用開始年月] IS NULL "
        End If

        adoObj.ExecCmd(String.Format(sSQL, _
                                     "M_登録情報_福祉用具", _
                                     EscapeSql(targetYYYYMMDD), _
                                     1000, _
                                     EscapeSql(pg), 更新日, EscapeSql(UserInfo), comma_sepalated_items _
                                     ), False, False, True, Nothing)

    End Sub


    ''' <summary>
    ''' 履歴上に新規レコードを作成して登録する
    ''' </summary>
    ''' <param name="list追加する履歴"></param>
    ''' <param name="adoObj"></param>
    ''' <param name="isワークテーブルへ追加">デフォルトはFalse</param>
    Public Shared Sub 履歴の新規作成(ByVal list追加する履歴 As List(Of cデータ_上限価格), ByVal adoObj As cAdo, Optional ByVal isワークテーブルへ追加 As Boolean = False)

        ' An empty list sends no SQL and leaves the passed adoObj unused.
        If 0 < list追加する履歴.Count Then

            ' DB（得）に接続
            adoObj = fc.AdoObj_Upd()

            Dim TBL_福祉用具_厚労省 = cデータ_上限価格.TBL_福祉用具_厚労省
            ' With the flag set, rows go to the work table and keep their existing keys so the
            ' later join finds them; rows for the main table get a fresh GUID.
            If isワークテーブルへ追加 Then
                TBL_福祉用具_厚労省 = cデータ_上限価格.ワークテーブル_福祉用具_厚労省
            End If

            ' 条件作成
            Dim SPLITTER = "###"
            Dim sb As New Text.StringBuilder

            sb.Append("INSERT INTO [")
            sb.Append(TBL_福祉用具_厚労省)
            sb.Append("] ")
            sb.Append("(更新キー,商品コード,価格適用開始年月,価格適用終了年月,法人名,商品名,型番,全国平均貸与価格_円,貸与価格の上限_円,ログ更新情報,更新ユーザー情報,レコード作成情報,レコード更新情報,レコード削除情報) ")
            sb.Append("VALUES ")

            ' Every 1000 rows the separator and a new INSERT header are appended, so no VALUES
            ' list exceeds SQL Server's 1000-row limit. Example: 2500 rows become statements of
            ' 1000, 1000 and 500. After the last row no header is added, so exactly 1000 rows make
            ' one statement.
            Dim queue_count = 1
            For Each 上限価格情報 In list追加する履歴
                Dim __更新キー__ = Guid.NewGuid().ToString()
                If isワークテーブルへ追加 Then
                    __更新キー__ = 上限価格情報.__更新キー__
                End If
                sb.Append("(")

                sb.Append("'")
                sb.Append(EscapeSql(__更新キー__))
                sb.Append("'")
                sb.Append(",")

                sb.Append("'")
                sb.Append(EscapeSql(上限価格情報.商品コード))
                sb.Append("'")
                sb.Append(",")

                sb.Append("'")
                sb.Append(EscapeSql(上限価格情報.価格適用開始年月))
                sb.Append("'")
                sb.Append(",")

                sb.Append("'")
                sb.Append(EscapeSql(上限価格情報.価格適用終了年月))
                sb.Append("'")
                sb.Append(",")

                sb.Append("'")
                sb.Append(EscapeSql(上限価格情報.法人名))
                sb.Append("'")
                sb.Append(",")

                sb.Append("'")
                sb.Append(EscapeSql(上限価格情報.商品名))
                sb.Append("'")
                sb.Append(",")

                sb.Append("'")
                sb.Append(EscapeSql(上限価格情報.型番))
                sb.Append("'")
                sb.Append(",")

                ' Prices go in unquoted as numbers. A value that does not parse throws before any
                ' SQL runs.
                sb.Append(ToSqlNumber(上限価格情報.全国平均貸与価格))
                sb.Append(",")

                sb.Append(ToSqlNumber(上限価格情報.貸与価格の上限))
                sb.Append(",")

                sb.Append("'")
                sb.Append(EscapeSql(上限価格情報.ログ更新情報))
                sb.Append("'")
                sb.Append(",")

                sb.Append("'")
                sb.Append(EscapeSql(adoObj.Get更新ユーザー情報()))
                sb.Append("'")
                sb.Append(",")

                sb.Append("'")
                ' Creation and update info both get the current timestamp. Deletion info is NULL,
                ' so queries that filter on レコード削除情報 IS NULL see the row.
                sb.Append(fc.d日付関係.西暦YMDHMS(fc.d日付関係.当日(False)))
                sb.Append("'")
                sb.Append(",")

                sb.Append("'")
                sb.Append(fc.d日付関係.西暦YMDHMS(fc.d日付関係.当日(False)))
                sb.Append("'")
                sb.Append(",")

                sb.Append("NULL")

                sb.Append(")")
                sb.Append(",")

                If queue_count = 1000 AndAlso 上限価格情報 IsNot list追加する履歴(list追加する履歴.Count - 1) Then
                    sb.Append(SPLITTER)
                    sb.Append("INSERT INTO [")
                    sb.Append(TBL_福祉用具_厚労省)
                    sb.Append("] ")
                    sb.Append("(更新キー,商品コード,価格適用開始年月,価格適用終了年月,法人名,商品名,型番,全国平均貸与価格_円,貸与価格の上限_円,ログ更新情報,更新ユーザー情報,レコード作成情報,レコード更新情報,レコード削除情報) ")
                    sb.Append("VALUES ")
                    queue_count = 0
                End If
                queue_count += 1
            Next

            Dim sSQL As String = sb.ToString()
            ' Splits the text back into separate INSERT statements. Each piece ends with a comma
            ' after its last row, removed below.
            Dim sSQL_array() As String = Split(sSQL, SPLITTER, -1, CompareMethod.Binary)
            For i = 0 To sSQL_array.Length - 1
                sSQL_array(i) = sSQL_array(i).TrimEnd(","c)
            Next
            For Each item As String In sSQL_array
                ' Each batch runs as its own command, so rows from an earlier batch stay in place
                ' if a later one fails.
                adoObj.ExecCmd(item, False, False, True, Nothing)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Stages the rows in the work table under their stored keys, copies the five data fields and
    ''' the log onto the main rows with matching 更新キー, stamps user and update time, then truncates
    ''' the work table so the next run starts empty.
    ''' </summary>
    Public Shared Sub ワークテーブルを用いて履歴を更新(ByVal list更新する履歴 As List(Of cデータ_上限価格), ByVal adoObj As cAdo)
        If 0 < list更新する履歴.Count Then

            履歴の新規作成(list更新する履歴, adoObj, True)

            Dim 更新日 As String = fc.d日付関係.西暦YMDHMS(fc.d日付関係.当日(False))
            ' DB（得）に接続
            adoObj = fc.AdoObj_Upd
            Dim UserInfo As String = adoObj.Get更新ユーザー情報()

            adoObj.ExecCmd(String.Format("UPDATE [{0}] SET [{0}].[法人名] = [{1}].[法人名], [{0}].[商品名] = [{1}].[商品名], [{0}].[型番] = [{1}].[型番], [{0}].[全国平均貸与価格_円] = [{1}].[全国平均貸与価格_円], [{0}].[貸与価格の上限_円] = [{1}].[貸与価格の上限_円], [{0}].[ログ更新情報] = [{1}].[ログ更新情報], [{0}].[更新ユーザー情報] = '{2}', [{0}].[レコード更新情報] = '{3}' FROM [{1}] WHERE [{0}].[更新キー] = [{1}].[更新キー]", cデータ_上限価格.TBL_福祉用具_厚労省, cデータ_上限価格.ワークテーブル_福祉用具_厚労省, EscapeSql(UserInfo), 更新日), False, False, True, Nothing)
            adoObj.ExeCmd_Truncate(cデータ_上限価格.ワークテーブル_福祉用具_厚労省)

        End If
    End Sub

    ''' <summary>
    ''' Closes rows: sets the end month, gives each row a new key with NEWID(), and logs the change
    ''' from the old end month to the new one. Keys held in memory for these rows no longer match
    ''' afterwards.
    ''' </summary>
    Public Shared Sub 履歴の価格適用終了年月を更新(ByVal list更新キー As List(Of String), ByVal targetYYYYMM As String, adoObj As cAdo)

        Dim sSQL As String

        Dim comma_sepalated_items As String

        If 0 < list更新キー.Count Then
            Dim sb As New Text.StringBuilder
            For Each item In list更新キー
                sb.Append("'")
                sb.Append(EscapeSql(item))
                sb.Append("',")
            Next
            comma_sepalated_items = sb.ToString()
            comma_sepalated_items = comma_sepalated_items.TrimEnd(","c)
        Else
            Exit Sub
        End If

        Dim pg As String = fc.d日付関係.西暦YMDHMS(fc.d日付関係.当日(False)) & ":" & fc.nネットワーク関係.コンピュータ名() & ":" & fc.aシステム関係.バージョン番号_簡易() & ":" & Run.MinorNo.ToString & "$" & "価格適用開始年月="
        Dim 更新日 As String = fc.d日付関係.西暦YMDHMS(fc.d日付関係.当日(False))

        ' DB（得）に接続
        adoObj = fc.AdoObj_Upd
        ' 更新用のユーザー
        Dim UserInfo As String = adoObj.Get更新ユーザー情報()

        ' Example log entry: "…$価格適用開始年月=999999→202103 " put in front of the existing log, cut to
        ' 1000 characters.
        sSQL = "UPDATE [{0}] SET [更新キー] = NEWID(), [価格適用終了年月] = '{1}', [ログ更新情報] = CONVERT(VARCHAR({2}), ('{3}' + [価格適用終了年月] + '→{4} ' + ISNULL([ログ更新情報], ''))), "
        sSQL = sSQL & "[レコード更新情報] = '{5}', "
        sSQL = sSQL & "[更新ユーザー情報] = '{6}' "
        sSQL = sSQL & "WHERE [更新キー] in ({7})"

        adoObj.ExecCmd(String.Format(sSQL, TBL_福祉用具_厚労省, EscapeSql(targetYYYYMM), 1000, EscapeSql(pg), EscapeSql(targetYYYYMM), 更新日, EscapeSql(UserInfo), comma_sepalated_items), False, False, True, Nothing)

    End Sub

    ''' <summary>
    ''' 新基本報酬単位数価格設定（得）（未使用）
    ''' </summary>
    ''' <param name="itemCode"></param>
    ''' <param name="is最新の1件のみ取得">デフォルトは False （全件取得）</param>
    ''' <returns></returns>
    Public Shared Function 価格設定履歴取得(ByVal itemCode As String, Optional ByVal is最新の1件のみ取得 As Boolean = False) As List(Of cデータ_上限価格)
        ' 主キー検索なので Rs(前方最適)
        Dim adoObj As cAdo
        ' With the flag set, TOP 1 and the descending order return only the row with the latest
        ' start month. This loader also fills the _円 fields used by the display price properties.
        Dim r As New List(Of cデータ_上限価格)

        Dim Top1_query As String = ""
        If is最新の1件のみ取得 Then
            Top1_query = "TOP 1"
        End If

        adoObj = fc.AdoObj_Seq()
        Try
            ' 主キー検索なので Rs(前方最適)
            adoObj.GetRs(String.Format("SELECT {0} * FROM {1} WHERE ([商品コード] = '{2}') AND ([レコード削除情報] IS NULL) ORDER BY [価格適用開始年月] DESC", Top1_query, TBL_福祉用具_厚労省, EscapeSql(itemCode)))
            Do While Not adoObj.EOF()
                Dim item As New cデータ_上限価格
                With item
                    .ログ更新情報 = adoObj.GetString("ログ更新情報")
                    .商品コード = adoObj.GetString("商品コード")
                    .法人名 = adoObj.GetString("法人名")
                    .商品名 = adoObj.GetString("商品名")
                    .型番 = adoObj.GetString("型番")
                    .全国平均貸与価格 = adoObj.GetString("全国平均貸与価格_円")
                    .全国平均貸与価格_円 = adoObj.GetString("全国平均貸与価格_円")
                    .貸与価格の上限 = adoObj.GetString("貸与価格の上限_円")
                    .貸与価格の上限_円 = adoObj.GetString("貸与価格の上限_円")
                    .価格適用開始年月 = adoObj.GetString("価格適用開始年月")
                    .価格適用終了年月 = adoObj.GetString("価格適用終了年月")
                    r.Add(item)
                End With
                adoObj.MoveNext()
            Loop
        Catch ex As Exception
            ' Errors are only printed to debug output, so the caller gets whatever rows were read
            ' before the failure, possibly none.
            Debug.Print(ex.Message)
        Finally
            ' Runs on both success and failure.
            mLock.UnLockDB(adoObj, "", DateTime.MinValue)
        End Try

        Return r
    End Function

    ''' <summary>
    ''' 新基本報酬単位数価格設定取得
    ''' </summary>
    ''' <param name="itemCode"></param>
    ''' <param name="targetYYYYMM">対象年月</param>
    ''' <returns></returns>
    Public Shared Function 価格設定取得(ByVal itemCode As String, ByVal targetYYYYMM As String) As List(Of cデータ_上限価格)
        ' 主キー検索なので Rs(前方最適)
        Dim adoObj As cAdo
        Dim r As New List(Of cデータ_上限価格)

        adoObj = fc.AdoObj_Seq()
        Try
            ' 主キー検索なので Rs(前方最適)
            adoObj.GetRs_SelectAll(TBL_福祉用具_厚労省, String.Format("[商品コード] = '{0}' AND '{1}' BETWEEN [価格適用開始年月] AND [価格適用終了年月] ", EscapeSql(itemCode), EscapeSql(targetYYYYMM)), "[価格適用開始年月] DESC")
            ' BETWEEN is inclusive at both ends and compares as strings, which orders correctly
            ' for six-digit YYYYMM values.
            Do While Not adoObj.EOF()
                Dim item As New cデータ_上限価格
                With item
                    .ログ更新情報 = adoObj.GetString("ログ更新情報")
                    .商品コード = adoObj.GetString("商品コード")
                    .法人名 = adoObj.GetString("法人名")
                    .商品名 = adoObj.GetString("商品名")
                    .型番 = adoObj.GetString("型番")
                    .全国平均貸与価格 = adoObj.GetString("全国平均貸与価格_円")
                    .貸与価格の上限 = adoObj.GetString("貸与価格の上限_円")
                    .価格適用開始年月 = adoObj.GetString("価格適用開始年月")
                    .価格適用終了年月 = adoObj.GetString("価格適用終了年月")
                    r.Add(item)
                End With
                adoObj.MoveNext()
            Loop
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            mLock.UnLockDB(adoObj, "", DateTime.MinValue)
        End Try

        Return r
    End Function

    ''' <summary>
    ''' 入力された価格が上限価格を超えていないか判定（登録可の場合　True を返す)
    ''' </summary>
    ''' <param name="商品コード"></param>
    ''' <param name="開始年月"></param>
    ''' <param name="価格"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Is上限価格以下(ByVal 商品コード As String, ByVal 開始年月 As String, ByVal 価格 As Long) As Boolean
        ' Starts as True, so a missing row or a query error counts as allowed. Example: with a cap
        ' of 12000, 12000 gives True and 12001 gives False.
        Dim r As Boolean = True
        Dim adoObj As cAdo
        adoObj = fc.AdoObj_Seq()
        Try
            ' 主キー検索なので Rs(前方最適)
            adoObj.GetRs(String.Format("SELECT TOP 1 [貸与価格の上限_円] FROM {0} WHERE ([商品コード] = '{1}') AND ([価格適用開始年月] = '{2}') AND ([レコード削除情報] IS NULL)", TBL_福祉用具_厚労省, EscapeSql(商品コード), EscapeSql(開始年月)))
            If Not adoObj.EOF() Then
                ' Read as Integer and compared against the Long 価格; VB widens the Integer before
                ' comparing.
                Dim 上限価格 As Integer = adoObj.GetInt("貸与価格の上限_円")
                r = 価格 <= 上限価格
            End If
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            mLock.UnLockDB(adoObj, "", DateTime.MinValue)
        End Try

        Return r
    End Function

    ''' <summary>
    ''' Example: "202101" is January, so 202101 − 100 + 11 = 202012; "202104" gives 202103.
    ''' Substring(4) must be exactly "01" for January to count.
    ''' </summary>
    Private Shared Function Get1ヵ月前の年月(ByVal 元の年月 As String) As String

        Dim LATEST_YYYYMM As Integer = 999999   ' 最新年月

        If 元の年月.Substring(4).Equals("01") Then
            LATEST_YYYYMM = CInt(元の年月) - 100 + 11
        Else
            LATEST_YYYYMM = CInt(元の年月) - 1
        End If

        Return LATEST_YYYYMM.ToString()

    End Function

    ''' <summary>
    ''' SQL の文字列リテラルに埋め込む値の引用符をエスケープする
    ''' </summary>
    Private Shared Function EscapeSql(ByVal value As String) As String
        ' Nothing is returned as Nothing. Each single quote is doubled, so O'Neil becomes O''Neil.
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' SQL の数値リテラルとして埋め込む値を数値として解釈して書式化する
    ''' </summary>
    Private Shared Function ToSqlNumber(ByVal value As String) As String
        ' Allows thousands separators, sign, decimals and an exponent under the invariant culture.
        ' Example: "1,200" becomes "1200". Nothing or text that is not a number makes
        ' Decimal.Parse throw.
        Dim styles As Globalization.NumberStyles = Globalization.NumberStyles.Number Or Globalization.NumberStyles.AllowExponent
        Return Decimal.Parse(value, styles, Globalization.CultureInfo.InvariantCulture).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Sub New()
        ' Passes no item list and the main history table name to the base class.
        MyClass.New(Nothing, cデータ_上限価格.TBL_福祉用具_厚労省)
    End Sub

    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
    End Sub

    ''' <summary>
    ''' Returns live rows whose period contains baseYYYYMM, ordered by product and start month. It
    ''' opens its own cAdo(True) instead of taking one from the caller.
    ''' </summary>
    Public Shared Function get上限価格一覧(ByVal baseYYYYMM As String, ByVal taisCD As String) As List(Of cデータ_上限価格)
        Dim adoObj As cAdo
        Dim r As New List(Of cデータ_上限価格)

        adoObj = New cAdo(True)
        'SQL文の生成
        Dim SQL As String = "SELECT *"
        SQL &= "FROM M_登録情報_福祉用具_厚労省 "
        SQL &= "WHERE レコード削除情報 IS NULL "

        SQL &= "		AND 価格適用開始年月 <= '" & EscapeSql(baseYYYYMM) & "' "
        SQL &= "		AND 価格適用終了年月 >= '" & EscapeSql(baseYYYYMM) & "' "

        ' In VB, Nothing compared with "" counts as equal, so both an empty string and Nothing
        ' list every product.
        If taisCD <> "" Then
            '対象CDが指定されていた場合
            SQL &= "		AND 商品コード = '" & EscapeSql(taisCD) & "' "
        End If

        SQL &= "ORDER BY 商品コード,価格適用開始年月 "

        adoObj.GetRs(SQL)

        Do While Not adoObj.EOF()
            Dim item As New cデータ_上限価格
            With item
                .__更新キー__ = adoObj.GetString("更新キー")
                .商品コード = adoObj.GetString("商品コード")
                .価格適用開始年月 = adoObj.GetString("価格適用開始年月")
                .価格適用終了年月 = adoObj.GetString("価格適用終了年月")
                .法人名 = adoObj.GetString("法人名")
                .商品名 = adoObj.GetString("商品名")
                .型番 = adoObj.GetString("型番")
                .全国平均貸与価格 = adoObj.GetString("全国平均貸与価格_円")
                .貸与価格の上限 = adoObj.GetString("貸与価格の上限_円")
                .ログ更新情報 = adoObj.GetString("ログ更新情報")
                r.Add(item)
            End With
            adoObj.MoveNext()
        Loop

        Return r
    End Function

    ''' <summary>
    ''' True when at least one live row starts exactly in baseYYYYMM. A row whose period only covers
    ''' that month does not count.
    ''' </summary>
    Public Shared Function exist上限価格一覧(ByVal baseYYYYMM As String) As Boolean
        Dim adoObj As cAdo

        adoObj = New cAdo(True)
        'SQL文の生成
        Dim SQL As String = "SELECT *"
        SQL &= "FROM M_登録情報_福祉用具_厚労省 "
        SQL &= "WHERE レコード削除情報 IS NULL "

        SQL &= "		AND 価格適用開始年月 = '" & EscapeSql(baseYYYYMM) & "' "

        adoObj.GetRs(SQL)

        If adoObj.EOF() Then
            Return False
        Else
            Return True
        End If

    End Function

End Class
