' Saves one 利用者's schedule for one month by diffing what the screen holds in m請求計算情報 against the
' rows already stored, and it works in either プラン or 実績 mode. After validation and confirmation
' prompts, it reads the stored 週間 rows (プラン only), 月間 rows, 単位数管理 rows and the 実績 month header
' outside any lock. Under the DB lock it deletes stored rows missing from the screen, rewrites
' changed ones, appends new ones (matched by 更新キー, or by schedule equality for 単位数管理) and writes
' the 月単位情報 header with an appended change log. In プラン mode, mプランの確定方法 then decides whether the 実績
' tables are rebuilt from the plan or updated only where the plan changed. In 実績 mode a death date
' in the schedule is copied to the user master. The lock is released on success, cancelled on
' failure, and mプランの確定方法 is reset on every exit.
Imports FCLib
Imports FCLib.DateJp

Imports BelriTix.制御_帳票_基本

Imports FC配布用.Library

Partial Public Class c予定管理_スケジュール画面
    Inherits c画面_基本

#Region "DB保存_予定管理"

    ''' <summary>
    ''' Returns True only when the whole locked write block reaches its end; validation failure, a
    ''' declined prompt, a read error or a write exception all give False.
    ''' </summary>
    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean

        ' Set only as the last step of the write block; the inner Finally uses it to choose
        ' between releasing and cancelling the lock.
        Dim is保存しました As Boolean = False

        Try
            ' Validation runs before any DB access, so a failure here leaves nothing read or
            ' written.
            If Me.IsDataOK(False) = False Then Return False

            Dim ado As cAdo
            ' Reads use the AdoObj_Seq connection by default; when cAdo.Isロック中 reports a held
            ' lock, the AdoObj_Upd connection is used instead.
            ado = fc.AdoObj_Seq

            If cAdo.Isロック中 Then
                ado = fc.AdoObj_Upd
            End If

            Dim sql As String = ""

            '----------------------------------------------------------------------
            '前処理
            Dim dbP週間DB As List(Of c週間DB_データ) = New List(Of c週間DB_データ)
            ' The dbP lists hold rows as they are stored now; they are compared later with the
            ' screen-side (dbN) lists to decide which rows to delete, update or append.
            Dim dbP月間DB As List(Of c月間DB_データ) = New List(Of c月間DB_データ)
            Dim dbP単位数DB As List(Of c単位数管理DB_データ) = New List(Of c単位数管理DB_データ)
            ' Stored 実績 単位数管理 rows, kept so their 実績回収 values can be carried over when the 実績 side
            ' is rewritten in 予定_変更だけ更新 mode.
            Dim dbP単位数_実績DB As List(Of c単位数管理DB_データ) = New List(Of c単位数管理DB_データ)

            ' Starts as the プラン header and is switched to the 実績 header in 実績 mode; every write to
            ' this month's header goes through this object.
            Dim dbP月単位情報 As c請求_月単位情報 = m請求計算情報.DB月単位情報_プラン
            ' Empty 実績 header, filled only if a 実績 row exists for this user and month; while it
            ' has no 更新キー, the 実績 rebuild treats the 実績 header as new and creates one.
            Dim dbP月単位情報_Basic As New c請求_月単位情報("", 0)

            '予定と実績の共通
            Dim FK_Key As String = "FK_プラン_メイン"
            ' Table names, FK column and list sources default to the プラン side; the Is実績 block
            ' swaps them all, so the generic 月間 and 単位数管理 code below works on whichever side the
            ' screen shows.
            Dim table_name_月単位情報 As String = DB_TBL_NAME
            Dim table_name_XX月間 As String = "T_予定管理_居宅月間"
            ' Chosen after the 医療 split, pointing at the non-医療 プラン or 実績 月間 list that the 月間 and
            ' 単位数管理 diffs compare against.
            Dim g_DB月間_現在の読み込み対象 As List(Of c月間DB_データ) = Nothing
            Dim table_name_XX単位数 As String = "T_予定管理_単位数管理"
            Dim dbN単位数_画面 As List(Of c単位数管理DB_データ) = m請求計算情報.DB単位数管理プラン_リスト
            Dim sys種類 As en.プランまたは実績 = en.プランまたは実績.プラン

            If Is実績 Then
                dbP月単位情報 = m請求計算情報.DB月単位情報_実績
                FK_Key = "FK_実績_メイン"
                table_name_月単位情報 = "T_実績管理_月単位情報"
                table_name_XX月間 = "T_実績管理_居宅_月間"
                g_DB月間_現在の読み込み対象 = Nothing
                table_name_XX単位数 = "T_実績管理_単位数管理"
                dbN単位数_画面 = m請求計算情報.DB単位数管理実績_リスト
                sys種類 = en.プランまたは実績.実績

                ' Only warns: a 医療 実績 header with 月間 rows but no input shows a message, and the
                ' save still continues.
                If m請求計算情報_医療 IsNot Nothing Then
                    If m請求計算情報_医療.DB月単位情報_実績 IsNot Nothing Then
                        If 0 < m請求計算情報_医療.DB月間実績_リスト.Count Then
                            If m請求計算情報_医療.DB月単位情報_実績._Isデータ入力あり = False Then
                                MsgBox("医療の月単位情報が未入力だと、請求できません。" & vbCr & "画面下の「明細」ボタンで設定してください。")
                            End If
                        End If
                    End If
                End If
            End If

            '保存前の妥当性チェック
            Dim warningメッセージ As String = f_do訪問看護_妥当性エラー_メッセージ(Me.m請求計算情報._p予定または実績_月間DBデータ_リスト)
            ' An empty message means no validity warning; answering No cancels before anything is
            ' written.
            If "" <> warningメッセージ Then
                If MsgBox(warningメッセージ & vbCr & vbCr & "続行しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Return False
                End If
            End If

            If Me.Is実績 Then
                ' In 実績 mode the 小規模多機能 check can ask the user, and a False result stops the save.
                If f_IsWarning小規模多機能系サービスで同一建物減算が混在も続行する() = True Then
                Else
                    Return False
                End If
            End If

            ' A header already in "確定" state cannot be saved while createMsg保険外サービス returns any
            ' message; the user only gets an OK dialog and nothing is written.
            If "確定" = dbP月単位情報.XX_状態 Then
                Dim msg保険外 As String = createMsg保険外サービス(Me.m請求計算情報, dbP月単位情報.XX_対象年月)
                If msg保険外 <> "" Then
                    MsgBox(msg保険外, MsgBoxStyle.OkOnly)
                    Return False
                End If
            End If

            Dim 更新キー As String = dbP月単位情報.更新キー
            ' These assertions document what the rest relies on: the header must have its 更新キー,
            ' PK, 利用者 FK and a nonzero 対象年月 before any key-based SQL is built.
            fc._Assert(更新キー <> "", "プラン(実績)メイン<請求_月単位情報>の更新キーが空")
            fc._Assert(dbP月単位情報.PK_XXメイン <> "", "プラン(実績)メイン<請求_月単位情報>のPKキーが空")
            fc._Assert(dbP月単位情報.FK_利用者 <> "", "プラン(実績)メイン<請求_月単位情報>のFK_利用者キーが空")
            fc._Assert(dbP月単位情報.XX_対象年月 <> 0, "プラン(実績)メイン<請求_月単位情報>の対象年月が空")

            Dim is記録による更新あり As Boolean = False

            Dim 中山間地域_サービス提供加算 As String = ""

            ' Death date seed: taken from the 実績 header when it is loaded, overridden by a stored
            ' 月間 ターミナルケア row in 実績 mode, and used at the end to decide whether the user's end date
            ' is cleared.
            Dim 自動作成_対象年月 As DateTime = Nothing
            ' Collects every screen 月間 row of the current side, whether matched or new, for the
            ' death-date scan at the end.
            Dim 自動作成_対象_月間 As List(Of c月間DB_データ) = New List(Of c月間DB_データ)

            ' Prefix pattern for LIKE on this user's rows of this month; e.g. FK_利用者 "U01" and
            ' 対象年月 202404 give "U01_202404_%", which matches a PK built as "U01_202404_0". Quotes
            ' in the FK are doubled so they stay inside the SQL literal.
            Dim Like更新検索 As String = String.Format("{0}_{1}_%", Replace(dbP月単位情報.FK_利用者, "'", "''"), dbP月単位情報.XX_対象年月)

            '予定は週間読込み、実績は月間を読込む
            Try
                If Me.Isプラン Then
                    ' Only the first 実績 header row for the same user and month is read, just to
                    ' take its 中山間地域_サービス提供加算 value for the later 実績 rebuild.
                    For Each ado実績Lock As cAdo In New SelectAll("T_実績管理_月単位情報", String.Format("[FK_利用者] = '{0}' And [実績_対象年月] = '{1}'", Replace(dbP月単位情報.FK_利用者, "'", "''"), fc.d日付関係.西暦YM_Int(Me.m請求計算情報.請求年月_月初)), "", ado)
                        中山間地域_サービス提供加算 = ado実績Lock.GetString("中山間地域_サービス提供加算")
                        Exit For
                    Next

                    sql = String.Format("[FK_プラン_メイン] = '{0}'", Replace(dbP月単位情報.PK_XXメイン, "'", "''"))
                    ado.GetRs_SelectAll("T_予定管理_居宅週間", sql, "")
                    While Not ado.EOF
                        Dim dbP週 As New c週間DB_データ
                        dbP週.LoadData_Ado(ado)
                        ' Loaded 週間 rows get the billing month as an integer 年月 in _対象年月.
                        dbP週._対象年月 = fc.d日付関係.西暦YM_Int(Me.m請求計算情報.請求年月_月初)
                        dbP週間DB.Add(dbP週)

                        ado.MoveNext()
                    End While
                End If

                '-------------------------------
                sql = String.Format("[{0}] = '{1}'", FK_Key, Replace(dbP月単位情報.PK_XXメイン, "'", "''"))
                ' Stored 月間 rows of this header; the FK column and table follow the mode chosen
                ' above, and LoadData_Ado gets sys種類 so the right column set is read.
                ado.GetRs_SelectAll(table_name_XX月間, sql, "")
                While Not ado.EOF
                    Dim dbP月 As New c月間DB_データ
                    dbP月.LoadData_Ado(ado, sys種類)
                    dbP月間DB.Add(dbP月)

                    ado.MoveNext()
                End While

                '-------------------------------
                sql = String.Format("[FK_メイン] = '{0}'", Replace(dbP月単位情報.PK_XXメイン, "'", "''"))
                ado.GetRs_SelectAll(table_name_XX単位数, sql, "")
                While Not ado.EOF
                    Dim dbP単 As New c単位数管理DB_データ("", "", DateTime.MinValue, "", "", "", DateTime.MinValue, "")
                    ' Each 単位数管理 row is loaded against the current header and the insurance card's
                    ' Is自社の利用者 flag.
                    dbP単.LoadData_Ado(ado, dbP月単位情報, Me.m請求計算情報.保険証情報.Is自社の利用者)
                    dbP単位数DB.Add(dbP単)
                    ado.MoveNext()
                End While

                ' The 実績 header is read in both modes; in プラン mode it is the target that the 実績
                ' rebuild later updates.
                sql = String.Format("[FK_利用者] = '{0}' And [実績_対象年月] = '{1}'", Replace(m請求計算情報.FK_利用者, "'", "''"), fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                ado.GetRs_SelectAll("T_実績管理_月単位情報", sql, "")
                If Not ado.EOF Then
                    dbP月単位情報_Basic.LoadData_Ado(ado, en.プランまたは実績.実績)
                    自動作成_対象年月 = dbP月単位情報_Basic.ターミナルケア_摘要_死亡日

                    If Me.Is実績 Then
                        ' In 実績 mode the first stored 月間 row whose ターミナルケア flag starts with "Y" or
                        ' "2" and has a non-null 死亡日 replaces the header's death date.
                        For Each dbP月 As c月間DB_データ In dbP月間DB
                            With dbP月
                                If "Y" = Mid(.対象_13_ターミナルケア, 1, 1) OrElse
                                    "2" = Mid(.対象_13_ターミナルケア, 1, 1) Then
                                    If mAdo.isNullDate(.対象_13_死亡日) = False Then
                                        自動作成_対象年月 = .対象_13_死亡日

                                        Exit For
                                    End If
                                End If
                            End With
                        Next

                        ' The ターミナルケア fields are taken from the in-memory 実績 header rather than
                        ' the DB, so the 単位数管理 deletion check below sees the values currently on
                        ' screen.
                        dbP月単位情報_Basic.ターミナルケア_摘要_死亡日 = m請求計算情報.DB月単位情報_実績.ターミナルケア_摘要_死亡日
                        dbP月単位情報_Basic.ターミナルケア算定_FK_事業所 = m請求計算情報.DB月単位情報_実績.ターミナルケア算定_FK_事業所
                        dbP月単位情報_Basic.ターミナルケア算定_サービス種類 = m請求計算情報.DB月単位情報_実績.ターミナルケア算定_サービス種類
                        dbP月単位情報_Basic.ターミナルケア_FK_サテライト = m請求計算情報.DB月単位情報_実績.ターミナルケア_FK_サテライト
                    End If

                End If

                ' Loads the stored 実績 単位数管理 rows of the header just read; their 実績回収 fields are
                ' copied into the rewritten rows in 予定_変更だけ更新 mode.
                sql = String.Format("Select * From [{0}] {1} [FK_メイン] = '{2}'", "T_実績管理_単位数管理", mAdo.AdoMakeSqlWhere("", False), Replace(dbP月単位情報_Basic.PK_XXメイン, "'", "''"))
                ado.GetRs(sql)
                While Not ado.EOF
                    Dim dbP単 As New c単位数管理DB_データ("", "", DateTime.MinValue, "", "", "", DateTime.MinValue, "")
                    dbP単.LoadData_Ado(ado, dbP月単位情報_Basic, Me.m請求計算情報.保険証情報.Is自社の利用者)
                    dbP単位数_実績DB.Add(dbP単)
                    ado.MoveNext()
                End While

                ' Record lists on m請求計算情報 are rebuilt with the same read connection before any
                ' write starts.
                Me.m請求計算情報.s_Makeサービス開始終了記録(ado)
                Me.m請求計算情報.s_Make入浴介助記録(ado)
                Me.m請求計算情報.s_Make機能訓練記録(ado)

                If Me.Is実績 Then
                    ' In 実績 mode with 予定のみ保存, records may change the 実績 schedule first; if they
                    ' do, the view is flagged for refresh and the 請求計算 is rerun under an EX lock.
                    If mプランの確定方法 = en.プランの確定方法.予定のみ保存 Then
                        is記録による更新あり = Me.f_update記録による実績スケジュールの更新(m請求計算情報.DB月間実績_リスト, Nothing, False)
                        If is記録による更新あり Then
                            Me.mIsNeedRefreshView = is記録による更新あり
                            '単位数計算は必須.
                            Dim ado更新 As cAdo = mLock.LockDB(en.LOCK_TYPE.ロック中_EX更新中)
                            ' Errors from the recalculation are swallowed on purpose; the Finally
                            ' still releases the lock taken just before.
                            Try
                                Me.calc請求計算(True)
                            Catch ex As Exception
                                'エラー発生しても、非表示で処理は落としておく
                            Finally
                                mLock.UnLockDB(ado更新, "", DateTime.MinValue)
                            End Try
                        End If
                    End If
                End If

            Catch ex As Exception
                ' A read failure is reported with its stack trace and ends the save before the
                ' write lock is taken.
                MsgBox("保存処理(DB読込み)でエラー : " & ex.Message & vbCr & ex.StackTrace)

                Return False
            End Try

            ' Screen-side result lists: new 週間 rows, new 月間 rows, new 単位数管理 rows, all 月間 rows
            ' written or matched, and all 単位数管理 rows written or matched.
            Dim dbNToAdd追加週間 As List(Of c週間DB_データ) = New List(Of c週間DB_データ)
            Dim dbN月間 As List(Of c月間DB_データ) = New List(Of c月間DB_データ)
            Dim dbN単位数 As List(Of c単位数管理DB_データ) = New List(Of c単位数管理DB_データ)
            ' Ends up holding every screen 月間 row, matched or added, and is the source the 実績
            ' rebuild copies from.
            Dim dbN_実績_月間_追加分 As List(Of c月間DB_データ) = New List(Of c月間DB_データ)
            Dim dbN_更新 As List(Of c単位数管理DB_データ) = New List(Of c単位数管理DB_データ)

            Dim sqlS As cSqlString = Nothing
            Dim sqlW As cSqlString = Nothing

            'SQLの宣言
            Dim db As cAdo = Nothing
            ' With no external connection the method takes its own EX lock and releases it in the
            ' Finally; with mAdoObj set, locking is left to the caller and the Finally skips it.
            If mAdoObj Is Nothing Then
                db = mLock.LockDB(en.LOCK_TYPE.ロック中_EX更新中)
            Else
                db = mAdoObj
            End If

            Dim is更新あり As Boolean = False

            Try
                Dim is対象者の更新を強制的に未更新扱いにする As Boolean = False

                Dim dbN週間 As New List(Of c週間DB_データ)
                Dim dbN週間_医療 As New List(Of c週間DB_データ)
                ' Rows carrying _医療_週間DB_データ are saved by the 医療 helper; only the others are
                ' diffed here. The two 月間 loops below split the same way.
                For Each o週間 As c週間DB_データ In m請求計算情報.DB週間プラン_リスト
                    If o週間._医療_週間DB_データ Is Nothing Then
                        dbN週間.Add(o週間)
                    Else
                        dbN週間_医療.Add(o週間)
                    End If
                Next

                Dim dbN月間プラン As New List(Of c月間DB_データ)
                Dim dbN月間プラン_医療 As New List(Of c月間DB_データ)
                Dim dbN月間実績 As New List(Of c月間DB_データ)
                Dim dbN月間実績_医療 As New List(Of c月間DB_データ)
                For Each o月間 As c月間DB_データ In m請求計算情報.DB月間プラン_リスト
                    If o月間._医療_月間DB_データ Is Nothing Then
                        dbN月間プラン.Add(o月間)
                    Else
                        dbN月間プラン_医療.Add(o月間)
                    End If
                Next
                For Each o月間 As c月間DB_データ In m請求計算情報.DB月間実績_リスト
                    If o月間._医療_月間DB_データ Is Nothing Then
                        dbN月間実績.Add(o月間)
                    Else
                        dbN月間実績_医療.Add(o月間)
                    End If
                Next

                ' 医療 rows are saved first, on the same locked connection, before the 介護 tables are
                ' touched.
                InvokeSaveDataExtractedFor医療(dbP月単位情報, dbP月単位情報_Basic, db, is対象者の更新を強制的に未更新扱いにする, dbN週間_医療,
                                              dbN月間プラン_医療, dbN月間実績_医療)

                ' The 月間 and 単位数管理 diffs compare stored rows with this list: the プラン list by
                ' default, the 実績 list in 実績 mode.
                g_DB月間_現在の読み込み対象 = dbN月間プラン
                If Me.Is実績 Then g_DB月間_現在の読み込み対象 = dbN月間実績

                Dim is追加あり As Boolean = False

                sqlS = New cSqlString
                Dim is保存対象あり As Boolean = False

                '----------------------------------------------------------------------
                '週間DB_予定への反映
                If Me.Isプラン Then

                    ' When the plan is being confirmed, other non-試算 headers of the same user and
                    ' month (any 更新キー but this one) are physically deleted, so this header is the
                    ' only one left of that kind.
                    If mプラン状態の遷移 = en.プラン状態の遷移.プラン確定時 Then
                        cデータ_基本.DeleteRowsPhysically(db, DB_TBL_NAME, String.Format("[更新キー] <> '{0}' And [ケアプラン_対象年月] = '{1}' And [FK_利用者] = '{2}' And [ケアプラン_状態] <> '試算'",
                                                                        Replace(dbP月単位情報.更新キー, "'", "''"), dbP月単位情報.XX_対象年月, Replace(Me.m請求計算情報.FK_利用者, "'", "''")))
                    End If

                    '削除すべきもの
                    Dim SQl削除_週間 As String = ""
                    ' Stored 週間 rows whose 更新キー is absent on screen are OR-ed into one delete
                    ' clause, each limited by the LIKE prefix; e.g. stored A,B and screen B,C
                    ' delete A, update B and append C.
                    For Each o予定_週間 As c週間DB_データ In dbP週間DB
                        is追加あり = False

                        For Each o画面_週間 As c週間DB_データ In dbN週間
                            If o予定_週間.更新キー = o画面_週間.更新キー Then is追加あり = True : Exit For
                        Next

                        If is追加あり = False Then
                            If "" <> SQl削除_週間 Then SQl削除_週間 &= " OR "
                            SQl削除_週間 &= "([更新キー] = '" & Replace(o予定_週間.更新キー, "'", "''") & "' And [FK_プラン_メイン] Like '" & Like更新検索 & "')"
                        End If
                    Next

                    If "" <> SQl削除_週間 Then
                        cデータ_基本.DeleteRowsPhysically(db, "T_予定管理_居宅週間", "(" & SQl削除_週間 & ")")
                    End If

                    '追加されるもの
                    sqlW = New cSqlString
                    is追加あり = False
                    is保存対象あり = False

                    ' Screen rows found among the stored keys go into sqlW for the update query;
                    ' the rest are queued for Append.
                    For Each o画面_週間 As c週間DB_データ In dbN週間
                        is追加あり = False

                        For Each o予定_週間 As c週間DB_データ In dbP週間DB
                            If o画面_週間.更新キー = o予定_週間.更新キー Then
                                is追加あり = True
                                Exit For
                            End If
                        Next

                        If is追加あり = True Then
                            sqlW.Add(o画面_週間.更新キー, "'", ",", "")
                        Else
                            dbNToAdd追加週間.Add(o画面_週間)
                        End If
                    Next

                    ' With nothing to update, a recordset on "[更新キー] Is Null" is still opened, so
                    ' the Append calls below have an open update recordset to add to.
                    If 0 = sqlW.List.Length Then
                        db.GetRs_Update("T_予定管理_居宅週間", "[更新キー] Is Null")
                    Else
                        db.GetRs_Update("T_予定管理_居宅週間", String.Format("[FK_プラン_メイン] Like '{0}' AND {1}", Like更新検索, sqlW.Text("更新キー", False, False)))
                    End If

                    '更新作業
                    While db.EOF = False

                        For Each o予定_週間 As c週間DB_データ In dbP週間DB
                            If db.GetString("更新キー") = o予定_週間.更新キー Then
                                For Each o画面_週間 As c週間DB_データ In dbN週間
                                    If o画面_週間.更新キー = o予定_週間.更新キー Then
                                        If o画面_週間.IsUpdate(o予定_週間) Then

                                            ' Helper assignment is copied from the stored row only
                                            ' while the service type's first two characters,
                                            ' start, end and 事業所 are all unchanged; otherwise the
                                            ' screen row keeps its own assignment.
                                            If Mid(o予定_週間.対象_サービス種類, 1, 2) = Mid(o画面_週間.対象_サービス種類, 1, 2) AndAlso
                                                o予定_週間.サービス開始日時 = o画面_週間.サービス開始日時 AndAlso
                                                o予定_週間.サービス終了日時 = o画面_週間.サービス終了日時 AndAlso
                                                o予定_週間.FK_サービス事業所 = o画面_週間.FK_サービス事業所 Then
                                                o画面_週間.Setヘルパーアサイン情報(o予定_週間)
                                            End If

                                            ' The field-level old/new list is appended to the
                                            ' row's own log before saving, so each row keeps its
                                            ' change history.
                                            Dim upd週間 As List(Of String) = cデータ_基本.IsUpdate_フィールド新旧値リスト作成(o予定_週間, o画面_週間)

                                            o画面_週間.ログ更新情報 = cデータ_基本.f_Appendログ更新情報(o画面_週間.ログ更新情報, upd週間)

                                            o画面_週間.SaveData_Ado(db)

                                            is保存対象あり = True
                                        End If

                                        Exit For
                                    End If
                                Next

                                Exit For
                            End If
                        Next

                        db.MoveNext()
                    End While

                    '追加作業
                    For Each oAdd週間 As c週間DB_データ In dbNToAdd追加週間
                        db.Append()

                        ' New 週間 rows get Setヘルパーアサイン情報(Nothing) and a log that starts fresh with
                        ' the add marker and the current 確定方法.
                        oAdd週間.Setヘルパーアサイン情報(Nothing)

                        oAdd週間.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<追加>(" & mプランの確定方法.ToString() & ")")

                        oAdd週間.SaveData_Ado(db)
                    Next

                    ' One Update commits both the edited and the appended 週間 rows of this
                    ' recordset.
                    db.Update()
                End If

                '----------------------------------------------------------------------
                '月間DBへの反映
                sqlS = New cSqlString
                '削除すべきもの
                For Each o予定_月間 As c月間DB_データ In dbP月間DB
                    is追加あり = False
                    For Each o画面_月間 As c月間DB_データ In g_DB月間_現在の読み込み対象
                        If o予定_月間.更新キー = o画面_月間.更新キー Then is追加あり = True : Exit For
                    Next
                    If is追加あり = False Then
                        '削除対象
                        sqlS.Add(o予定_月間.更新キー, "'", ",", "")
                    End If
                Next

                ' An empty key text means no stored 月間 row vanished from the screen, so no delete
                ' is issued.
                If "" <> sqlS.Text("", True, False) Then
                    If Me.Isプラン Then
                        cデータ_基本.DeleteRowsPhysically(db, table_name_XX月間, String.Format("[FK_プラン_メイン] Like '{0}'", Like更新検索) & " AND " & sqlS.Text("更新キー", False, False))
                    Else
                        cデータ_基本.DeleteRowsPhysically(db, table_name_XX月間, String.Format("[FK_実績_メイン] Like '{0}'", Like更新検索) & " AND " & sqlS.Text("更新キー", False, False))
                    End If
                End If

                sqlW = New cSqlString
                is保存対象あり = False
                For Each o画面_月間 As c月間DB_データ In g_DB月間_現在の読み込み対象
                    is追加あり = False
                    For Each o予定_月間 As c月間DB_データ In dbP月間DB
                        If o画面_月間.更新キー = o予定_月間.更新キー Then is追加あり = True : Exit For
                    Next
                    ' Matched screen rows are fetched for update, unmatched ones are appended;
                    ' every row also goes into 自動作成_対象_月間.
                    If is追加あり = True Then
                        sqlW.Add(o画面_月間.更新キー, "'", ",", "")
                    Else
                        dbN月間.Add(o画面_月間)
                    End If

                    自動作成_対象_月間.Add(o画面_月間)
                Next

                If "" = sqlW.Text("", False, False) Then
                    db.GetRs_Update(table_name_XX月間, "[更新キー] Is Null")
                Else
                    If Me.Isプラン Then
                        db.GetRs_Update(table_name_XX月間, String.Format("[FK_プラン_メイン] Like '{0}' AND {1}", Like更新検索, sqlW.Text("更新キー", False, False)))
                    Else
                        db.GetRs_Update(table_name_XX月間, String.Format("[FK_実績_メイン] Like '{0}' AND {1}", Like更新検索, sqlW.Text("更新キー", False, False)))
                    End If
                End If

                '更新作業
                While db.EOF = False

                    For Each o予定_月 As c月間DB_データ In dbP月間DB
                        If db.GetString("更新キー") = o予定_月.更新キー Then
                            For Each o画面_月 As c月間DB_データ In g_DB月間_現在の読み込み対象
                                If o画面_月.更新キー = o予定_月.更新キー Then
                                    With o画面_月
                                        dbN_実績_月間_追加分.Add(o画面_月)

                                        If c月間DB_データ.IsUpdate(o予定_月, o画面_月) Then

                                            Debug.Print(table_name_XX月間 & "<変更>: 日時:" & .サービス開始日時 & "～" & .サービス終了日時 & ":" & .対象_サービス種類 & ":" & .FK_サービス事業所)

                                            If Mid(o予定_月.対象_サービス種類, 1, 2) = Mid(.対象_サービス種類, 1, 2) AndAlso
                                                o予定_月.サービス開始日時 = .サービス開始日時 AndAlso
                                                o予定_月.サービス終了日時 = .サービス終了日時 AndAlso
                                                o予定_月.FK_サービス事業所 = .FK_サービス事業所 Then
                                                .Setヘルパーアサイン情報(o予定_月)
                                            End If

                                            Dim upd月間 As List(Of String) = cデータ_基本.IsUpdate_フィールド新旧値リスト作成(o予定_月, o画面_月)
                                            ' The log block for a changed row starts with a "<更新>"
                                            ' marker naming the 確定方法 in use.
                                            upd月間.Insert(0, "<更新>(" & mプランの確定方法.ToString() & ")")

                                            o画面_月.ログ更新情報 = cデータ_基本.f_Appendログ更新情報(o画面_月.ログ更新情報, upd月間)

                                            .SaveData_Ado(db, sys種類)

                                            is保存対象あり = True
                                        Else
                                            ' Unchanged rows are only traced with Debug.Print;
                                            ' their stored values stay as they are.
                                            Debug.Print(table_name_XX月間 & "<<<<<スキップ>>>>>: 日時:" & .サービス開始日時 & "～" & .サービス終了日時 & ":" & .対象_サービス種類 & ":" & .FK_サービス事業所)
                                        End If
                                    End With

                                    Exit For
                                End If
                            Next

                            Exit For
                        End If
                    Next

                    db.MoveNext()
                End While

                '追加作業
                For Each o画面_月 As c月間DB_データ In dbN月間
                    db.Append()

                    With o画面_月
                        Debug.Print(table_name_XX月間 & "<追加>: 日時:" & .サービス開始日時 & "～" & .サービス終了日時 & ":" & .対象_サービス種類 & ":" & .FK_サービス事業所)

                        ' New 月間 rows are tied to the current header's PK and 利用者, and any helper
                        ' assignment is cleared.
                        .FK_XXメイン = dbP月単位情報.PK_XXメイン
                        .FK_利用者 = dbP月単位情報.FK_利用者
                        .Clearヘルパーアサイン情報()

                        o画面_月.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<追加>(" & mプランの確定方法.ToString() & ")")
                        .SaveData_Ado(db, sys種類)
                        dbN_実績_月間_追加分.Add(o画面_月)
                    End With
                Next

                db.Update()

                If Me.Isプラン Then
                    ' For the two 確定方法 that feed 実績, records may adjust the schedule; if they do,
                    ' DB月間実績_リスト is swapped for the plan-derived list during calc請求計算(False) and
                    ' then restored, so the screen's 実績 list object is left in place.
                    If Me.mプランの確定方法 = en.プランの確定方法.すべて更新_実績を再作成 OrElse
                        Me.mプランの確定方法 = en.プランの確定方法.予定_変更だけ更新 Then

                        is記録による更新あり = Me.f_update記録による実績スケジュールの更新(dbN_実績_月間_追加分, m請求計算情報.DB月間実績_リスト, False)

                        If is記録による更新あり Then
                            Me.mIsNeedRefreshView = is記録による更新あり
                            Dim dbLockList実績_bk As List(Of c月間DB_データ) = m請求計算情報.DB月間実績_リスト

                            m請求計算情報.DB月間実績_リスト = dbN_実績_月間_追加分
                            Me.calc請求計算(False)

                            m請求計算情報.DB月間実績_リスト = dbLockList実績_bk
                        End If

                    End If
                End If

                '----------------------------------------------------------------------
                '単位数管理への反映
                sqlS = New cSqlString
                '削除すべきもの
                For Each oP_単位数管理 As c単位数管理DB_データ In dbP単位数DB
                    is追加あり = False
                    If oP_単位数管理.Is有効なデータ Then
                        For Each N月間_一件 As c月間DB_データ In g_DB月間_現在の読み込み対象
                            If oP_単位数管理.isEqualスケジュール(N月間_一件.FK_サービス事業所, N月間_一件.対象_サービス種類, N月間_一件.対象_サービスコード, N月間_一件.対象_総合事業_適用開始年月, N月間_一件.対象_総合事業_保険者番号) Then
                                is追加あり = True : Exit For
                            ElseIf c請求_基本.is総合事業_独自定率サービス(oP_単位数管理.サービス種類コード) OrElse
                                c請求_基本.is総合事業_独自定額サービス(oP_単位数管理.サービス種類コード) Then

                                'オプションサービス含み
                                For Each oneOPサービス As String In Split(N月間_一件.対象_総合事業_オプションサービスコード, "/")
                                    'サービスコードが無い場合あり.
                                    If "" = oneOPサービス Then Continue For

                                    Dim srv名 As String = Mid(oneOPサービス, 1, 4)
                                    Dim 適用開始年月文字列 As String = Mid(oneOPサービス, 5, 6)
                                    Dim 適用開始年月 As DateTime = Nothing
                                    is追加あり = False

                                    If DateJp.TryParse(Mid(適用開始年月文字列, 1, 4) & "/" & Mid(適用開始年月文字列, 5, 2) & "/01", 適用開始年月) = True Then
                                        If oP_単位数管理.isEqualスケジュール(N月間_一件.FK_サービス事業所,
                                                                      N月間_一件.対象_サービス種類,
                                                                      srv名,
                                                                      適用開始年月,
                                                                      N月間_一件.対象_総合事業_保険者番号) Then
                                            is追加あり = True : Exit For
                                        End If
                                    End If
                                Next

                                If is追加あり = True Then Exit For
                            End If
                        Next
                    End If

                    If is追加あり = False Then
                        ' An unmatched row is still kept when its type's first two characters
                        ' equal the ターミナルケア算定 type and the ターミナルケア算定 事業所 equals the own 事業所 value
                        ' returned for that type; every other unmatched row is deleted.
                        If Mid(oP_単位数管理.サービス種類コード, 1, 2) = Mid(dbP月単位情報_Basic.ターミナルケア算定_サービス種類, 1, 2) AndAlso
                            dbP月単位情報_Basic.ターミナルケア算定_FK_事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(dbP月単位情報_Basic.ターミナルケア算定_サービス種類) Then
                        Else
                            sqlS.Add(oP_単位数管理.更新キー, "'", ",", "")
                        End If
                    End If
                Next

                If "" <> sqlS.Text("", True, False) Then
                    ' Deletion uses only the 更新キー list, because the keys came from rows already
                    ' selected by this header's FK_メイン.
                    cデータ_基本.DeleteRowsPhysically(db, table_name_XX単位数, sqlS.Text("更新キー", False, False))
                End If

                sqlW = New cSqlString
                '追加されるもの
                is保存対象あり = False
                ' Screen 単位数管理 rows are matched to stored ones by schedule equality rather than by
                ' 更新キー; unmatched rows are appended only when Is有効なデータ.
                For Each oN_単位数管理 As c単位数管理DB_データ In dbN単位数_画面
                    is追加あり = False
                    For Each oP_単位数管理 As c単位数管理DB_データ In dbP単位数DB
                        If oN_単位数管理.isEqualスケジュール(oP_単位数管理) Then
                            is追加あり = True : Exit For
                        End If
                    Next

                    If is追加あり = True Then
                        sqlW.Add(oN_単位数管理.更新キー, "'", ",", "")
                    Else
                        If oN_単位数管理.Is有効なデータ Then
                            dbN単位数.Add(oN_単位数管理)
                        End If
                    End If
                Next

                If "" = sqlW.Text("", False, False) Then
                    db.GetRs_Update(table_name_XX単位数, "[更新キー] Is Null")
                Else
                    db.GetRs_Update(table_name_XX単位数, sqlW.Text("更新キー", False, False))
                End If

                '更新作業
                While db.EOF = False

                    For Each oP_単位数管理 As c単位数管理DB_データ In dbP単位数DB
                        If db.GetString("更新キー") = oP_単位数管理.更新キー Then
                            For Each oN_単位数管理 As c単位数管理DB_データ In dbN単位数_画面
                                ' A fetched row is paired with a screen row when either the 更新キー
                                ' or the schedule matches; the pair joins dbN_更新 whether or not it
                                ' changed.
                                If oN_単位数管理.更新キー = oP_単位数管理.更新キー OrElse
                                    oN_単位数管理.isEqualスケジュール(oP_単位数管理) Then

                                    With oN_単位数管理
                                        dbN_更新.Add(oN_単位数管理)

                                        If .IsUpdate(oP_単位数管理) Then
                                            Dim upd単位数 As List(Of String) = cデータ_基本.IsUpdate_フィールド新旧値リスト作成(oP_単位数管理, oN_単位数管理)
                                            upd単位数.Insert(0, "<変更>(" & mプランの確定方法.ToString() & ")")
                                            .ログ更新情報 = cデータ_基本.f_Appendログ更新情報(.ログ更新情報, upd単位数)

                                            .SaveData_Ado(db)

                                            is保存対象あり = True
                                        Else
                                            Debug.Print(table_name_XX単位数 & "<<<<<スキップ>>>>>: " & .サービス種類コード & ":" & .FK_サービス提供事業所番号)
                                        End If
                                    End With

                                    Exit For
                                End If
                            Next

                            Exit For
                        End If
                    Next

                    db.MoveNext()
                End While

                '追加作業
                For Each oN_単位数管理 As c単位数管理DB_データ In dbN単位数
                    If Not oN_単位数管理.Is有効なデータ Then Continue For

                    db.Append()
                    With oN_単位数管理
                        ' FK_メイン and 利用者 are filled from the header only when the row has none
                        ' yet; rows that already carry an FK keep it.
                        If "" = .FK_メイン Then
                            .FK_メイン = dbP月単位情報.PK_XXメイン
                            .FK_利用者 = dbP月単位情報.FK_利用者
                        End If

                        .ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<追加>(" & mプランの確定方法.ToString() & ")")

                        .SaveData_Ado(db)

                        is保存対象あり = True
                        dbN_更新.Add(oN_単位数管理)
                    End With
                Next

                ' is保存対象あり was reset before the 単位数管理 step, so it only reflects writes made in
                ' this step.
                If is保存対象あり Then
                    db.Update()
                End If

                If is記録による更新あり Then
                    ' After a record-driven update, the recalculated in-memory 実績 単位数管理 list
                    ' replaces dbN_更新 as the source for the 実績 rewrite.
                    dbN_更新 = m請求計算情報.DB単位数管理実績_リスト
                End If

                '------月単位情報
                Dim sql状態文 As String
                ' A 試算 header is looked up only among 試算 rows and any other header only among
                ' non-試算 rows, so the two never overwrite each other.
                sql状態文 = "<> '試算'"
                If "試算" = dbP月単位情報.XX_状態 Then
                    sql状態文 = "= '試算'"
                End If

                Dim sql更新検索_年月項目 As String = "ケアプラン_対象年月"
                Dim sql更新検索_状態項目 As String = "ケアプラン_状態"

                If Is実績 Then
                    sql更新検索_年月項目 = "実績_対象年月"
                    sql更新検索_状態項目 = "実績_状態"
                End If

                ' Opens this user's header row for the billing month; the year-month and state
                ' columns depend on the mode.
                db.GetRs_Update(table_name_月単位情報, String.Format("[FK_利用者] = '{0}' And [{1}] = '{2}' And [{3}] {4}", Replace(Me.m請求計算情報.FK_利用者, "'", "''"), sql更新検索_年月項目, fc.d日付関係.西暦YM_Int(Me.m請求計算情報.請求年月_月初), sql更新検索_状態項目, sql状態文))

                ' Snapshot of the stored header, left as Nothing when none is found; it is the
                ' "old" side of the change log built for the header.
                Dim dbS月単位情報_Select As c請求_月単位情報 = Nothing
                If db.EOF Then
                Else
                    dbS月単位情報_Select = New c請求_月単位情報(Me.m請求計算情報.FK_利用者, fc.d日付関係.西暦YM_Int(Me.m請求計算情報.請求年月_月初))
                    dbS月単位情報_Select.LoadData_Ado(db, sys種類)
                End If

                Dim isAddタイプ As Boolean = False
                Dim is月単位情報_AddあるいはUpd As Boolean = Not db.EOF
                If Me.Isプラン Then
                    ' In プラン mode a missing row is searched again by this header's 更新キー and
                    ' appended if still absent; 実績 mode never appends a header here.
                    If db.EOF Then
                        db.GetRs_Update(table_name_月単位情報, String.Format("[更新キー] = '{0}'", Replace(更新キー, "'", "''")))

                        Dim upd_month As New List(Of String)
                        If db.EOF Then
                            db.Append()
                            isAddタイプ = True

                            upd_month.Add("<追加 更新キー検索>(" & mプランの確定方法.ToString() & ")")
                            ' A newly appended header starts its log empty, so only the add marker
                            ' is carried in.
                            dbP月単位情報.ログ更新情報 = ""
                        Else
                            ' When found by key, the stored row is loaded first so the log lists
                            ' each changed field.
                            Dim dbS月単位情報_Selfに逃げておく As New c請求_月単位情報("", 0)
                            dbS月単位情報_Selfに逃げておく.LoadData_Ado(db, sys種類)

                            upd_month = cデータ_基本.IsUpdate_フィールド新旧値リスト作成(dbS月単位情報_Selfに逃げておく, dbP月単位情報)
                            upd_month.Insert(0, "<変更 更新キー検索>(" & mプランの確定方法.ToString() & ")")
                        End If

                        dbP月単位情報.ログ更新情報 = cデータ_基本.f_Appendログ更新情報(dbP月単位情報.ログ更新情報, upd_month)
                        dbP月単位情報.SaveData_Ado(db, en.プランまたは実績.プラン)

                        is月単位情報_AddあるいはUpd = True
                    End If
                End If

                '更新ログ配列の追加
                If is月単位情報_AddあるいはUpd = True Then

                    '担当者情報の反映
                    If m担当者コンボ.SelectedIndex > 0 Then
                        Dim o担当者 As cデータ_ログイン = mCashManager.Get職員情報(CType(m担当者コンボ.SelectedItem, cComboData).内部キー)
                        If "" <> o担当者.SyokuinCode Then
                            dbP月単位情報.ケアプラン_担当者コード = o担当者.SyokuinCode
                            dbP月単位情報.ケアプラン_専門員番号 = o担当者.SenmonCode
                            dbP月単位情報.ケアプラン_担当者名 = o担当者.Sei & " " & o担当者.Mei
                        End If
                    End If

                    '更新ログ配列の作成
                    Dim hint As String
                    ' The log header reads e.g. "追加(実績を再作成)" for a new プラン header rebuilt into 実績,
                    ' or "変更(実績を更新)" in 実績 mode.
                    hint = "変更"
                    If isAddタイプ Then hint = "追加"

                    If Me.Isプラン Then
                        Select Case mプランの確定方法
                            Case en.プランの確定方法.ロック前実績を確定
                                hint &= "(予定確定のみ)"

                            Case en.プランの確定方法.予定_変更だけ更新
                                hint &= "(変更のみ更新)"

                            Case en.プランの確定方法.すべて更新_実績を再作成
                                hint &= "(実績を再作成)"

                            Case en.プランの確定方法.予定のみ保存
                                hint &= "(予定保存のみ)"

                        End Select
                    Else
                        hint &= "(実績を更新)"
                    End If

                    Dim ToAdd_upd_month As New List(Of String)
                    ToAdd_upd_month.Add(hint)
                    ' Row counts are logged from the in-memory lists, including 医療 counts when 医療
                    ' data is present.
                    If Me.Isプラン Then
                        ToAdd_upd_month.Add("週間：" & CStr(m請求計算情報.DB週間プラン_リスト.Count) & "件")
                        ToAdd_upd_month.Add("月間：" & CStr(m請求計算情報.DB月間プラン_リスト.Count) & "件")
                        ToAdd_upd_month.Add("単位数：" & CStr(m請求計算情報.DB単位数管理プラン_リスト.Count) & "件")

                        If Me.m請求計算情報_医療 IsNot Nothing Then
                            ToAdd_upd_month.Add("医療週間：" & CStr(m請求計算情報_医療.DB週間予定_リスト.Count) & "件")
                            ToAdd_upd_month.Add("医療月間：" & CStr(m請求計算情報_医療.DB月間予定_リスト.Count) & "件")
                        End If
                    Else
                        ToAdd_upd_month.Add("実績：" & CStr(m請求計算情報.DB月間実績_リスト.Count) & "件")
                        ToAdd_upd_month.Add("単位数：" & CStr(m請求計算情報.DB単位数管理実績_リスト.Count) & "件")

                        If Me.m請求計算情報_医療 IsNot Nothing Then
                            ToAdd_upd_month.Add("医療実績：" & CStr(m請求計算情報_医療.DB月間実績_リスト.Count) & "件")
                        End If
                    End If

                    '変更内容を上記ヘッダーの下へ追加
                    Dim ToAdd_upd_Unit As List(Of String)
                    ToAdd_upd_Unit = cデータ_基本.IsUpdate_フィールド新旧値リスト作成(dbS月単位情報_Select, dbP月単位情報)

                    For Each s As String In ToAdd_upd_Unit
                        ToAdd_upd_month.Add(s)
                    Next

                    dbP月単位情報.ログ更新情報 = cデータ_基本.f_Appendログ更新情報(dbP月単位情報.ログ更新情報, ToAdd_upd_month)
                    ' The header is saved into whichever row the recordset is positioned on: the
                    ' one found by state, or the one found or appended by 更新キー.
                    dbP月単位情報.SaveData_Ado(db, sys種類)

                    If Me.Isプラン Then

                        Dim is訪問看護を作成 As Boolean
                        ' is訪問看護を作成 is False only when no insured 月間 row was written and there is
                        ' no 医療 予定 header with a 更新キー; it seeds 請求外フラグ of a new 実績 header.
                        If dbN_実績_月間_追加分.Where(Function(o予定_月) Not o予定_月.Is保険外_スケジュール).Count() <= 0 AndAlso
                                (m請求計算情報_医療 Is Nothing OrElse String.IsNullOrEmpty(m請求計算情報_医療.DB月単位情報_予定.更新キー)) Then
                            is訪問看護を作成 = False
                        Else
                            is訪問看護を作成 = True
                        End If

                        ' In 居宅支援モード, 実績事象 rows are created for the month; its result turns on the
                        ' 実績事象 refresh near the end.
                        If fc.Is居宅支援モード Then
                            Dim o実績事象Creater As c居宅介護支援_実績事象Creater = New c居宅介護支援_実績事象Creater
                            o実績事象Creater.createWith事業所の体制値(db, dbP月単位情報.XX_対象年月_Date)
                            is更新あり = o実績事象Creater.isAppend_実績事象
                        End If

                        ' Full rebuild: original keys and 加算 values of the 実績 header are kept
                        ' aside, the header is cloned from the plan header, then keys, state and,
                        ' if configured, the 加算 values are put back.
                        If mプランの確定方法 = en.プランの確定方法.すべて更新_実績を再作成 Then
                            '実績を再作成する

                            Dim org更新キー As String = dbP月単位情報_Basic.更新キー
                            Dim orgPK_XXメイン As String = dbP月単位情報_Basic.PK_XXメイン
                            Dim is更新キーが無かったか As Boolean = ("" = dbP月単位情報_Basic.更新キー)
                            Dim org居宅介護支援費 As String = dbP月単位情報_Basic.居宅介護支援費
                            Dim org居宅介護支援_初回加算 As String = dbP月単位情報_Basic.居宅介護支援_初回加算
                            Dim org退院_退所加算 As String = dbP月単位情報_Basic.退院_退所加算
                            Dim org小規模多機能連携加算 As String = dbP月単位情報_Basic.小規模多機能連携加算

                            Dim org入院時連携加算 As String = dbP月単位情報_Basic.入院時連携加算
                            Dim org緊急時カンファレンス連携加算 As String = dbP月単位情報_Basic.緊急時カンファレンス連携加算
                            Dim org看護小規模連携加算 As String = dbP月単位情報_Basic.看護小規模連携加算

                            Dim org中山間加算 As String = dbP月単位情報_Basic.中山間地域_サービス提供加算
                            Dim orgH15_43_運営基準減算 As String = dbP月単位情報_Basic.H15_43_運営基準減算

                            dbP月単位情報_Basic.Clone(dbP月単位情報)

                            ' 請求外フラグ is False for 居宅介護支援のみ, set from is訪問看護を作成 when the 請求対象外
                            ' default is on, and False otherwise.
                            If fc_.Is居宅介護支援のみ Then
                                dbP月単位情報_Basic.請求外フラグ = False

                            ElseIf mCashManager.m初期値情報.実績_初期値_請求対象外 Then
                                dbP月単位情報_Basic.請求外フラグ = is訪問看護を作成

                            Else
                                dbP月単位情報_Basic.請求外フラグ = False

                            End If

                            With dbP月単位情報_Basic
                                Dim model利用者情報 As cCashRiyosya = mCashManager.Get利用者情報(Me.m請求計算情報.FK_利用者)
                                Dim model保険証情報 As cCashHokensyo = model利用者情報.GetHokensyoInf(.XX_対象年月_Date, False, "")

                                ' The 中山間 value read from the old 実績 header is set to "2.あり" for a
                                ' resident of a 中山間 area when fc.ToInt does not give 2, and
                                ' cleared for a non-resident when it does.
                                If 2 <> fc.ToInt(中山間地域_サービス提供加算, False) AndAlso model利用者情報.Is中山間地域に居住 Then
                                    中山間地域_サービス提供加算 = "2.あり"
                                End If
                                If 2 = fc.ToInt(中山間地域_サービス提供加算, False) AndAlso model利用者情報.Is中山間地域に居住 = False Then
                                    中山間地域_サービス提供加算 = ""
                                End If
                                .中山間地域_サービス提供加算 = 中山間地域_サービス提供加算
                            End With

                            ' A new 実績 header gets a new GUID key and PK "<FK_利用者>_<対象年月>_0"; its
                            ' state is "暫定" only when the 暫定 default is on and the user is the
                            ' company's own, else "確定".
                            If is更新キーが無かったか Then
                                With dbP月単位情報_Basic
                                    .更新キー = System.Guid.NewGuid.ToString()
                                    .XX_状態 = CStr(IIf(mCashManager.m初期値情報.実績_初期値_暫定 AndAlso
                                                         m請求計算情報.保険証情報.Is自社の利用者, "暫定", "確定"))
                                    .PK_XXメイン = dbP月単位情報.FK_利用者 & "_" & dbP月単位情報.XX_対象年月 & "_0"
                                End With
                            Else
                                With dbP月単位情報_Basic
                                    .更新キー = org更新キー
                                    .XX_状態 = CStr(IIf(mCashManager.m初期値情報.実績_初期値_暫定 AndAlso
                                                         m請求計算情報.保険証情報.Is自社の利用者, "暫定", "確定"))
                                    .PK_XXメイン = orgPK_XXメイン

                                    ' Without the keep-加算 setting, the 加算 values cloned from the
                                    ' plan stand; with it, the old 実績 values are restored.
                                    If mCashManager.m初期値情報.実績_初期値_加算を初期化しない Then
                                        .居宅介護支援費 = org居宅介護支援費
                                        .居宅介護支援_初回加算 = org居宅介護支援_初回加算
                                        .退院_退所加算 = org退院_退所加算
                                        .中山間地域_サービス提供加算 = org中山間加算
                                        .入院時連携加算 = org入院時連携加算
                                        .緊急時カンファレンス連携加算 = org緊急時カンファレンス連携加算
                                        .看護小規模連携加算 = org看護小規模連携加算
                                        .小規模多機能連携加算 = org小規模多機能連携加算
                                        .H15_43_運営基準減算 = orgH15_43_運営基準減算
                                    End If
                                End With
                            End If

                            ' The 実績 header row is located by its original PK and key, and
                            ' appended when nothing is found.
                            If "" = org更新キー Then
                                db.GetRs_Update("T_実績管理_月単位情報", "[更新キー] Is Null")
                            Else
                                db.GetRs_Update("T_実績管理_月単位情報", String.Format("[PK_実績_メイン] Like '{0}' AND [更新キー] = '{1}'", Replace(orgPK_XXメイン, "'", "''"), Replace(org更新キー, "'", "''")))
                            End If

                            If db.EOF Then
                                db.Append()
                            End If

                            Dim HintStr As New List(Of String)
                            HintStr.Add("実績確定")
                            HintStr.Add("実績：" & CStr(m請求計算情報.DB月間実績_リスト.Count) & "件")
                            HintStr.Add("単位数：" & CStr(m請求計算情報.DB単位数管理実績_リスト.Count) & "件")
                            ' The log is restarted from an empty string, so a rebuilt header
                            ' carries only the "実績確定" block with the new counts.
                            dbP月単位情報_Basic.ログ更新情報 = cデータ_基本.f_Appendログ更新情報("", HintStr)
                            dbP月単位情報_Basic.SaveData_Ado(db, en.プランまたは実績.実績)

                            ' All 実績 月間 rows of this user and month are deleted, then each plan
                            ' row is written with a new GUID, the 実績 header's PK and 付帯 info for
                            ' the selected month.
                            cデータ_基本.DeleteRowsPhysically(db, "T_実績管理_居宅_月間", String.Format("[FK_実績_メイン] Like '{0}'", Like更新検索))
                            db.GetRs_Update("T_実績管理_居宅_月間", "[更新キー] Is Null")

                            For Each oN需要月間 As c月間DB_データ In dbN_実績_月間_追加分
                                db.Append()
                                oN需要月間.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<新規登録>(再作成)")

                                Dim 年月日 As Integer = fc.d日付関係.西暦YM_Int(Me.propSelected_対象年月_年月日)
                                oN需要月間.Set付帯サービス情報(年月日)

                                oN需要月間.更新キー = System.Guid.NewGuid.ToString
                                oN需要月間.FK_XXメイン = dbP月単位情報_Basic.PK_XXメイン

                                oN需要月間.SaveData_Ado(db, en.プランまたは実績.実績)
                                db.Update()
                            Next

                            ' 実績 単位数管理 rows are rebuilt the same way from dbN_更新, skipping rows
                            ' that are not Is有効なデータ.
                            cデータ_基本.DeleteRowsPhysically(db, "T_実績管理_単位数管理", String.Format("[FK_メイン] = '{0}'", Replace(dbP月単位情報_Basic.PK_XXメイン, "'", "''")))
                            db.GetRs_Update("T_実績管理_単位数管理", "[更新キー] Is Null")
                            For Each oN需要単位数管理 As c単位数管理DB_データ In dbN_更新
                                If oN需要単位数管理.Is有効なデータ = False Then Continue For

                                db.Append()
                                oN需要単位数管理.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<新規登録>(再作成)")
                                oN需要単位数管理.更新キー = System.Guid.NewGuid.ToString
                                oN需要単位数管理.FK_メイン = dbP月単位情報_Basic.PK_XXメイン
                                oN需要単位数管理.SaveData_Ado(db)
                                db.Update()
                            Next
                        ElseIf mプランの確定方法 = en.プランの確定方法.予定_変更だけ更新 Then
                            '変更されたものだけ実績へ反映する
                            Dim org更新キー As String = dbP月単位情報_Basic.更新キー
                            Dim orgPK_XXメイン As String = dbP月単位情報_Basic.PK_XXメイン
                            Dim is更新キーが無かったか As Boolean = ("" = dbP月単位情報_Basic.更新キー)

                            ' 請求外フラグ of an existing 実績 header is kept, while a new header sets it
                            ' only when the 請求対象外 default is on.
                            Dim org請求外フラグ As Boolean = dbP月単位情報_Basic.請求外フラグ

                            Dim org居宅介護支援費 As String = dbP月単位情報_Basic.居宅介護支援費
                            Dim org居宅介護支援_初回加算 As String = dbP月単位情報_Basic.居宅介護支援_初回加算
                            Dim org退院_退所加算 As String = dbP月単位情報_Basic.退院_退所加算

                            Dim org小規模多機能連携加算 As String = dbP月単位情報_Basic.小規模多機能連携加算

                            Dim org入院時連携加算 As String = dbP月単位情報_Basic.入院時連携加算
                            Dim org緊急時カンファレンス連携加算 As String = dbP月単位情報_Basic.緊急時カンファレンス連携加算
                            Dim org看護小規模連携加算 As String = dbP月単位情報_Basic.看護小規模連携加算

                            Dim org中山間加算 As String = dbP月単位情報_Basic.中山間地域_サービス提供加算
                            Dim orgH15_43_運営基準減算 As String = dbP月単位情報_Basic.H15_43_運営基準減算

                            dbP月単位情報_Basic.Clone(dbP月単位情報)

                            With dbP月単位情報_Basic
                                Dim model利用者情報 As cCashRiyosya = mCashManager.Get利用者情報(Me.m請求計算情報.FK_利用者)
                                Dim model保険証情報 As cCashHokensyo = model利用者情報.GetHokensyoInf(.XX_対象年月_Date, False, "")

                                If 2 <> fc.ToInt(中山間地域_サービス提供加算, False) AndAlso model利用者情報.Is中山間地域に居住 Then
                                    中山間地域_サービス提供加算 = "2.あり"
                                End If
                                If 2 = fc.ToInt(中山間地域_サービス提供加算, False) AndAlso model利用者情報.Is中山間地域に居住 = False Then
                                    中山間地域_サービス提供加算 = ""
                                End If
                                .中山間地域_サービス提供加算 = 中山間地域_サービス提供加算
                            End With

                            If is更新キーが無かったか Then
                                If mCashManager.m初期値情報.実績_初期値_請求対象外 Then
                                    dbP月単位情報_Basic.請求外フラグ = is訪問看護を作成
                                End If
                                With dbP月単位情報_Basic
                                    .更新キー = System.Guid.NewGuid.ToString()
                                    .XX_状態 = CStr(IIf(mCashManager.m初期値情報.実績_初期値_暫定 AndAlso
                                                         m請求計算情報.保険証情報.Is自社の利用者, "暫定", "確定"))
                                    .PK_XXメイン = dbP月単位情報.FK_利用者 & "_" & dbP月単位情報.XX_対象年月 & "_0"
                                End With
                            Else
                                With dbP月単位情報_Basic
                                    .更新キー = org更新キー
                                    .XX_状態 = CStr(IIf(mCashManager.m初期値情報.実績_初期値_暫定 AndAlso
                                                         m請求計算情報.保険証情報.Is自社の利用者, "暫定", "確定"))
                                    .PK_XXメイン = orgPK_XXメイン

                                    .請求外フラグ = org請求外フラグ

                                    If mCashManager.m初期値情報.実績_初期値_加算を初期化しない Then
                                        .居宅介護支援費 = org居宅介護支援費
                                        .居宅介護支援_初回加算 = org居宅介護支援_初回加算
                                        .退院_退所加算 = org退院_退所加算
                                        .中山間地域_サービス提供加算 = org中山間加算
                                        .入院時連携加算 = org入院時連携加算
                                        .緊急時カンファレンス連携加算 = org緊急時カンファレンス連携加算
                                        .看護小規模連携加算 = org看護小規模連携加算
                                        .小規模多機能連携加算 = org小規模多機能連携加算
                                        .H15_43_運営基準減算 = orgH15_43_運営基準減算
                                    End If

                                    'プランメインから実績メインへの移送
                                    .Setプランメインから実績メインの情報引継ぎ(dbP月単位情報)
                                End With
                            End If

                            If "" = org更新キー Then
                                db.GetRs_Update("T_実績管理_月単位情報", "[更新キー] Is Null")
                            Else
                                db.GetRs_Update("T_実績管理_月単位情報", String.Format("[PK_実績_メイン] Like '{0}' AND [更新キー] = '{1}'", Replace(orgPK_XXメイン, "'", "''"), Replace(org更新キー, "'", "''")))
                            End If

                            '変更点の抽出.
                            Dim org更新前実績情報 As c請求_月単位情報
                            org更新前実績情報 = Nothing

                            ' An existing 実績 header is loaded first so its log lists each field
                            ' changed by the clone.
                            If db.EOF Then
                                db.Append()
                                dbP月単位情報_Basic.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<新規作成>(変更のみ更新)")
                            Else
                                org更新前実績情報 = New c請求_月単位情報(m請求計算情報.FK_利用者, fc.d日付関係.西暦YM_Int(Me.m請求計算情報.請求年月_月初))
                                org更新前実績情報.LoadData_Ado(db, en.プランまたは実績.実績)

                                Dim upd_month As List(Of String) = cデータ_基本.IsUpdate_フィールド新旧値リスト作成(org更新前実績情報, dbP月単位情報_Basic)

                                upd_month.Insert(0, "<変更>(変更のみ更新)")
                                dbP月単位情報_Basic.ログ更新情報 = cデータ_基本.f_Appendログ更新情報(dbP月単位情報_Basic.ログ更新情報, upd_month)
                            End If

                            dbP月単位情報_Basic.SaveData_Ado(db, en.プランまたは実績.実績)
                            db.Update()

                            sqlS = New cSqlString

                            '現在の実績月間情報を読み込み
                            db.GetRs_SelectAll("T_実績管理_居宅_月間", String.Format("[FK_実績_メイン] Like '{0}'", Like更新検索), "")

                            Dim dbP_実績_月間_逃げ_Temp As New List(Of c月間DB_データ)
                            While db.EOF = False
                                Dim tmp月間DB As New c月間DB_データ
                                tmp月間DB.LoadData_Ado(db, en.プランまたは実績.実績)

                                If tmp月間DB.Is福祉用具 Then
                                    sqlS.Add(tmp月間DB.更新キー, "'", ",", "")
                                Else
                                    dbP_実績_月間_逃げ_Temp.Add(tmp月間DB)
                                End If

                                db.MoveNext()
                            End While

                            If sqlS.IsEmpty Then
                            Else
                                cデータ_基本.DeleteRowsPhysically(db, "T_実績管理_居宅_月間", String.Format("[FK_実績_メイン] Like '{0}'", Like更新検索) & " AND " & sqlS.Text("更新キー", False, False))
                            End If

                            ' Copy of the plan list, so matched 保険外 rows can be removed without
                            ' touching dbN_実績_月間_追加分.
                            Dim dbP月間_実績予定変更_既存分 As New List(Of c月間DB_データ)(dbN_実績_月間_追加分)
                            Dim dbTMP予定変更 As New List(Of c月間DB_データ)

                            sqlS = New cSqlString
                            '予定に含まれていない実績は削除
                            For Each oP_月間 As c月間DB_データ In dbP_実績_月間_逃げ_Temp
                                is追加あり = False
                                For Each oN_月間 As c月間DB_データ In dbP月間_実績予定変更_既存分
                                    ' A stored 実績 row survives only if it belongs to the 実績
                                    ' header's PK and equals some plan row with dates included;
                                    ' 保険外 rows also need the same 99 unit, time class, price and
                                    ' code.
                                    Dim is一致スケジュール_厳密日付 As Boolean = oP_月間.Equals_スケジュール一致_日付も一致(oN_月間, False)

                                    If oP_月間.Is保険外_スケジュール Then
                                        If oP_月間.対象_99_サービス単位 <> oN_月間.対象_99_サービス単位 OrElse
                                            oP_月間.対象_99_時間指定区分 <> oN_月間.対象_99_時間指定区分 OrElse
                                            oP_月間.対象_99_単価 <> oN_月間.対象_99_単価 OrElse
                                            oP_月間.対象_99_保険外コード <> oN_月間.対象_99_保険外コード Then
                                            is一致スケジュール_厳密日付 = False
                                        End If
                                    End If

                                    If oP_月間.FK_XXメイン = dbP月単位情報_Basic.PK_XXメイン Then
                                        If is一致スケジュール_厳密日付 Then
                                            If oP_月間.Is保険外_スケジュール Then
                                                ' Removing the matched 保険外 plan row pairs each plan
                                                ' row with one stored row; e.g. two identical stored
                                                ' 保険外 rows and one plan row keep the first and
                                                ' delete the second.
                                                dbP月間_実績予定変更_既存分.Remove(oN_月間)
                                            End If
                                            is追加あり = True : Exit For
                                        End If
                                    End If
                                Next

                                If is追加あり = False Then
                                    sqlS.Add(oP_月間.更新キー, "'", ",", "")
                                End If

                                dbTMP予定変更.Add(oP_月間)
                            Next

                            For Each o削除月間更新済み As c月間DB_データ In dbTMP予定変更
                                dbP_実績_月間_逃げ_Temp.Remove(o削除月間更新済み)
                            Next
                            For Each o削除月間 As c月間DB_データ In dbP_実績_月間_逃げ_Temp
                                If o削除月間.Is福祉用具 Then sqlS.Add(o削除月間.更新キー, "'", ",", "")
                            Next
                            If "" <> sqlS.Text("", True, False) Then
                                cデータ_基本.DeleteRowsPhysically(db, "T_実績管理_居宅_月間", String.Format("[FK_実績_メイン] Like '{0}'", Like更新検索) & " AND " & sqlS.Text("更新キー", False, False))
                            End If

                            '残った実績を読み直す
                            db.GetRs_SelectAll("T_実績管理_居宅_月間", String.Format("[FK_実績_メイン] = '{0}'", Replace(dbP月単位情報_Basic.PK_XXメイン, "'", "''")), "")

                            dbP_実績_月間_逃げ_Temp = New List(Of c月間DB_データ)
                            While db.EOF = False
                                Dim tmp月間DB As New c月間DB_データ
                                tmp月間DB.LoadData_Ado(db, en.プランまたは実績.実績)
                                dbP_実績_月間_逃げ_Temp.Add(tmp月間DB)
                                db.MoveNext()
                            End While

                            '既存の実績と一致する予定を探す
                            Dim dbN_実績_予定変更_月間追加分 As New List(Of c月間DB_データ)

                            ' Each surviving 実績 row is paired with the first plan row that matches
                            ' it and is not yet paired; the plan row then takes that row's helper
                            ' assignment and 付帯 info.
                            For Each o実績_月間 As c月間DB_データ In dbP_実績_月間_逃げ_Temp
                                For Each oN_月間2 As c月間DB_データ In dbN_実績_月間_追加分

                                    ' Two 保険外 rows are only paired when the plan row has not been
                                    ' used, which keeps duplicate 保険外 entries one-to-one.
                                    If oN_月間2.Is保険外_スケジュール AndAlso
                                        o実績_月間.Is保険外_スケジュール Then
                                        Dim is保険外追加済み As Boolean = False
                                        For Each o追加済み As c月間DB_データ In dbN_実績_予定変更_月間追加分
                                            If o追加済み.更新キー = oN_月間2.更新キー Then
                                                is保険外追加済み = True
                                                Exit For
                                            End If
                                        Next
                                        If is保険外追加済み Then Continue For
                                    End If

                                    Dim is福祉用具一致 As Boolean = False

                                    ' 福祉用具 pairing needs a date match with the False flag and the
                                    ' same 貸与品の価格; other rows need a match with the True flag.
                                    If oN_月間2.Is福祉用具 Then
                                        If o実績_月間.Equals_スケジュール一致_日付も一致(oN_月間2, False) Then
                                            '貸与品の価格を比較
                                            If o実績_月間.対象_17_貸与品の価格 = oN_月間2.対象_17_貸与品の価格 Then
                                                Dim is福祉用具追加済み As Boolean = False
                                                For Each o追加済み As c月間DB_データ In dbN_実績_予定変更_月間追加分
                                                    If oN_月間2.更新キー = o追加済み.更新キー Then
                                                        is福祉用具追加済み = True
                                                        Exit For
                                                    End If
                                                Next
                                                If is福祉用具追加済み Then Continue For
                                                is福祉用具一致 = True
                                            End If
                                        End If
                                    End If

                                    If is福祉用具一致 OrElse
                                        (Not oN_月間2.Is福祉用具 AndAlso
                                        o実績_月間.Equals_スケジュール一致_日付も一致(oN_月間2, True)) Then
                                        If dbN_実績_予定変更_月間追加分.Where(Function(o追加済み) o追加済み.FK_XXメイン = oN_月間2.FK_XXメイン AndAlso o追加済み.更新キー = oN_月間2.更新キー).Count() > 0 Then
                                            Continue For
                                        End If

                                        oN_月間2.Clone_プランの確定でヘルパーアサインや付帯サービス情報を引き継ぐ(o実績_月間)
                                        '同一更新キーが重複する場合は採番し直す
                                        If oN_月間2.Is福祉用具 Then
                                            ' If, after the clone, another plan row shares this
                                            ' 福祉用具 row's 更新キー, the key is replaced by a new GUID
                                            ' so the 実績 rows stay distinct.
                                            For Each oN_月間3 As c月間DB_データ In dbN_実績_月間_追加分

                                                If oN_月間2.Equals(oN_月間3) Then Continue For

                                                If oN_月間2.更新キー = oN_月間3.更新キー Then
                                                    oN_月間2.更新キー = System.Guid.NewGuid.ToString
                                                    Exit For
                                                End If
                                            Next
                                        End If

                                        dbN_実績_予定変更_月間追加分.Add(oN_月間2)
                                        Exit For
                                    End If
                                Next
                            Next

                            '予定を実績へ書き込み
                            For Each oN_月 As c月間DB_データ In dbN_実績_月間_追加分
                                is追加あり = False
                                Dim o一致_月間 As c月間DB_データ = Nothing
                                ' The loop variable is declared outside the loop, so after Exit
                                ' For it still holds the paired row that the change log below
                                ' compares against.
                                For Each o一致_月間 In dbN_実績_予定変更_月間追加分
                                    If oN_月.Equals(o一致_月間) Then
                                        is追加あり = True
                                        Exit For
                                    End If
                                Next

                                ' Each plan row is written to the 実績 row with its 更新キー; when none
                                ' exists it is appended and treated as new even if it was paired.
                                db.GetRs_Update("T_実績管理_居宅_月間", String.Format("[FK_実績_メイン] Like '{0}' AND [更新キー] = '{1}'", Like更新検索, Replace(oN_月.更新キー, "'", "''")))
                                If db.EOF Then
                                    is追加あり = False
                                    db.Append()
                                End If

                                oN_月.FK_XXメイン = dbP月単位情報_Basic.PK_XXメイン

                                If is追加あり Then
                                    Dim upd月間 As List(Of String) = cデータ_基本.IsUpdate_フィールド新旧値リスト作成(o一致_月間, oN_月)
                                    upd月間.Insert(0, "<変更>(変更のみ更新)")
                                    oN_月.ログ更新情報 = cデータ_基本.f_Appendログ更新情報(oN_月.ログ更新情報, upd月間)
                                    oN_月.SaveData_Ado(db, en.プランまたは実績.実績)
                                Else
                                    ' New rows get 付帯 info for the selected month and lose any
                                    ' helper assignment; paired rows keep what the clone copied.
                                    oN_月.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<新規追加>(変更のみ更新)")
                                    Dim 年月日 As Integer = fc.d日付関係.西暦YM_Int(Me.propSelected_対象年月_年月日)
                                    oN_月.Set付帯サービス情報(年月日)
                                    oN_月.Clearヘルパーアサイン情報()
                                    oN_月.SaveData_Ado(db, en.プランまたは実績.実績)
                                End If

                                db.Update()
                            Next

                            '実績回収情報の引継ぎ
                            For Each oN_単位数管理_月 As c単位数管理DB_データ In dbN_更新
                                For Each oP_実績_単位数管理_月 As c単位数管理DB_データ In dbP単位数_実績DB
                                    If oN_単位数管理_月.isEqualスケジュール(oP_実績_単位数管理_月) Then
                                        oN_単位数管理_月.実績回収 = oP_実績_単位数管理_月.実績回収
                                        oN_単位数管理_月.サービス提供_実績回収 = oP_実績_単位数管理_月.サービス提供_実績回収
                                        Exit For
                                    End If
                                Next
                            Next

                            cデータ_基本.DeleteRowsPhysically(db, "T_実績管理_単位数管理", String.Format("[FK_メイン] = '{0}'", Replace(dbP月単位情報_Basic.PK_XXメイン, "'", "''")))
                            db.GetRs_Update("T_実績管理_単位数管理", "[更新キー] Is Null")
                            For Each oN_単位数管理_月 As c単位数管理DB_データ In dbN_更新
                                db.Append()
                                oN_単位数管理_月.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<新規追加>(変更のみ更新)")
                                oN_単位数管理_月.更新キー = System.Guid.NewGuid.ToString
                                oN_単位数管理_月.FK_メイン = dbP月単位情報_Basic.PK_XXメイン
                                oN_単位数管理_月.SaveData_Ado(db)
                                db.Update()
                            Next
                        ElseIf mプランの確定方法 = en.プランの確定方法.ロック前実績を確定 Then
                        End If

                        If fc.Is高齢者住宅版_認証済み Then
                        End If

                        If Me.Isプラン AndAlso fc.Is小規模多機能版_認証済み AndAlso PropIni.IsDebug_小規模多機能版で毎月繰り返しの居住サービスに対応済み Then
                        End If

                        '予定タブの請求対象年月の表示更新
                        With クライアントForm.cmb対象年月
                            Dim cbItem As cComboData
                            For i As Integer = 0 To .Items.Count - 1
                                cbItem = CType(.Items(i), cComboData)

                                If "試算" <> dbP月単位情報.XX_状態 Then
                                    If InStr(cbItem.表示テキスト情報(0).表示テキスト, "なし") > 0 Then
                                        If Mid(cbItem.表示テキスト情報(0).表示テキスト, 1, 8) = fc.d日付関係.和暦YM(dbP月単位情報.XX_対象年月_Date, False) Then
                                            .Visible = False
                                            cbItem = dbP月単位情報.MakeCombo行情報()
                                            .Items(i) = cbItem
                                            .Visible = True

                                            Exit For
                                        End If
                                    End If
                                End If
                            Next
                        End With
                    Else

                    End If
                End If

                '実績の死亡日を利用者情報に反映
                If Me.Is実績 Then
                    Dim org_死亡月間データ As DateTime
                    org_死亡月間データ = m請求計算情報.DB月単位情報_実績.ターミナルケア_摘要_死亡日

                    ' The first screen 月間 row with a ターミナルケア death date, or the first 小規模多機能 看取り
                    ' row, replaces the header's death date.
                    For Each o月間 As c月間DB_データ In 自動作成_対象_月間
                        With o月間

                            If "Y" = Mid(.対象_13_ターミナルケア, 1, 1) OrElse
                                "2" = Mid(.対象_13_ターミナルケア, 1, 1) Then

                                If mAdo.isNullDate(.対象_13_死亡日) = False Then
                                    org_死亡月間データ = .対象_13_死亡日

                                    Exit For
                                End If
                            End If

                            If .Is小規模多機能_看取りスケジュール Then
                                org_死亡月間データ = .対象_73_小規模多機能_看取り連携体制加算_死亡日
                                Exit For
                            End If
                        End With
                    Next

                    Dim dbP_現在の利用者情報 As cCashRiyosya = mCashManager.Get利用者情報(mSelected利用者Key)

                    ' With no death date from the schedule, the user's current end date is used
                    ' when the end reason starts with "4".
                    If mAdo.isNullDate(自動作成_対象年月) Then
                        If "4" = Mid(dbP_現在の利用者情報.serviceSyuryoRiyu, 1, 1) Then
                            自動作成_対象年月 = dbP_現在の利用者情報.ServiceSyuryoBi
                        End If
                    End If

                    ' When no death date remains but one existed before and the user has an end
                    ' date, the end date and reason are cleared.
                    If mAdo.isNullDate(org_死亡月間データ) Then
                        '死亡日が無くなった場合はサービス終了日を消す
                        If mAdo.isNullDate(自動作成_対象年月) = False AndAlso mAdo.isNullDate(dbP_現在の利用者情報.ServiceSyuryoBi) = False Then
                            With db
                                .GetRs_Update("M_利用者_個人", String.Format("[PK_利用者] = '{0}'", Replace(mSelected利用者Key, "'", "''")))
                                If Not .EOF Then
                                    .SetDate("サービス終了日", DateTime.MinValue)
                                    .SetString("サービス終了理由", "")
                                    .Update()
                                End If
                            End With
                        End If
                    Else
                        ' Otherwise the user's end date is set to the death date with reason
                        ' "4.死亡", but only when it differs.
                        If dbP_現在の利用者情報.ServiceSyuryoBi <> org_死亡月間データ Then
                            With db
                                .GetRs_Update("M_利用者_個人", String.Format("[PK_利用者] = '{0}'", Replace(mSelected利用者Key, "'", "''")))
                                If Not .EOF Then
                                    .SetDate("サービス終了日", org_死亡月間データ)
                                    .SetString("サービス終了理由", "4.死亡")
                                    .Update()
                                End If
                            End With
                        End If
                    End If

                End If

                ' Cached user management info is refreshed on the same locked connection.
                mCashManager.Update管理情報_利用者基本(db, mSelected利用者Key, False)

                ' The SQL Server time, taken after all writes, is stored in DB読み込み更新チェック用時間.
                db.GetRs("Select GetDate() As SysDate")
                m請求計算情報.DB読み込み更新チェック用時間 = db.GetDate("SysDate")

                If is更新あり Then
                    mCashManager.Update管理情報_実績事象(db)
                End If

                is保存しました = True

            Catch ex As Exception
                ' Write errors are only logged here; is保存しました stays False, so the Finally cancels
                ' the lock and False is returned.
                PropLog.ErrCatchMsg = "保存処理でエラー(1) : " & ex.Message & vbCr & ex.StackTrace
            Finally
                ' Only a lock taken by this method is ended: released when saved, cancelled with
                ' the header keys logged when not.
                If mAdoObj Is Nothing Then
                    If is保存しました Then
                        mLock.UnLockDB(db, "", DateTime.MinValue)
                    Else
                        mLock.CancelLockDB(db)
                        PropLog.ExceptionLog("プラン情報_スケジュール.InvokedSaveData()： " & table_name_月単位情報 & "=" & dbP月単位情報.PK_XXメイン & ", FK_利用者=" & dbP月単位情報.FK_利用者)
                    End If
                End If
            End Try

        Catch ex As Exception
            PropLog.ErrCatchMsg = "保存処理でエラー(0) : " & ex.Message & vbCr & ex.StackTrace
            ' Errors outside the locked block, such as in validation or the prompts, are logged
            ' and shown in a critical dialog.
            MsgBox("保存処理でエラーが発生しました。 - " & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The 確定方法 falls back to 予定のみ保存 on every exit, early Returns included, so each caller
            ' must set it again before the next save.
            mプランの確定方法 = en.プランの確定方法.予定のみ保存
        End Try

        Return is保存しました
    End Function

#End Region

End Class
