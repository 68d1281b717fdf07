' Nine one-time data-migration batches, each a subclass of AbstractMentenanceBatch that overrides
' execute to rewrite stored rows and 管理情報_対象フィールド名 to return a fixed name string. Every execute
' takes a lock object from mLock.LockDB, does all its work through that object, and then hands the
' same object back to mLock.UnLockDB. Some batches build SQL text and run it through ExecCmd.
' Others walk a table row by row with SelectUpdate, which shares the lock's object, and write each
' row back with Update. None of the shown execute bodies use the lblMsg or pbar arguments.
Imports System.Text
Imports FCLib

Public Class MentenanceBatchデータ更新情報_V7_医療訪問看護_データ移行
    Inherits AbstractMentenanceBatch

    Protected Overrides Sub execute(Optional lblMsg As System.Windows.Forms.Label = Nothing, Optional pbar As System.Windows.Forms.ProgressBar = Nothing)

        Dim lockObj = mLock.LockDB()

        Dim sb As New StringBuilder()
        ' The four UPDATE statements sit inside one begin...end block, so a single ExecCmd call
        ' runs them all as one batch.
        sb.Append(" begin")
        ' _TBL名 gives the plan (予定) table or the actual (実績) table, so each reclassification is
        ' applied to both tables in turn.
        sb.Append(String.Format(" update {0}", c医療_月間DB_データ._TBL名(en.プランまたは実績.予定)))
        sb.Append(" set 訪問看護情報提供療養費_区分 = '1'")
        sb.Append(" Where 療養費区分 = '8.情報提供療養費';")

        sb.Append(String.Format(" update {0}", c医療_月間DB_データ._TBL名(en.プランまたは実績.実績)))
        sb.Append(" set 訪問看護情報提供療養費_区分 = '1'")
        sb.Append(" Where 療養費区分 = '8.情報提供療養費';")

        ' Same pattern as the information-provision block above, but for terminal-care rows, which
        ' set their own 区分 column to '1'.
        sb.Append(String.Format(" update {0}", c医療_月間DB_データ._TBL名(en.プランまたは実績.予定)))
        sb.Append(" set ターミナルケア療養費_区分 = '1'")
        sb.Append(" Where 療養費区分 = '9.ターミナルケア療養費';")

        sb.Append(String.Format(" update {0}", c医療_月間DB_データ._TBL名(en.プランまたは実績.実績)))
        sb.Append(" set ターミナルケア療養費_区分 = '1'")
        sb.Append(" Where 療養費区分 = '9.ターミナルケア療養費';")


        sb.Append(" end;")
        lockObj.ExecCmd(sb.ToString())

        mLock.UnLockDB(lockObj)

    End Sub

    Protected Overrides ReadOnly Property 管理情報_対象フィールド名 As String
        Get
            Return "データ更新情報_V7_医療訪問看護_データ移行"
        End Get
    End Property
End Class

Public Class MentenanceBatchデータ更新情報_予防通リハ_個別項目_修正
    Inherits AbstractMentenanceBatch

    Protected Overrides Sub execute(Optional lblMsg As System.Windows.Forms.Label = Nothing, Optional pbar As System.Windows.Forms.ProgressBar = Nothing)
        Dim lockObj = mLock.LockDB()

        Dim sb As New StringBuilder()
        Dim sbLine As New StringBuilder

        sb.Append(" begin")

        sbLine = New StringBuilder
        ' A {0} placeholder is filled with a table name by String.Format, so the same statement
        ' text is reused for the plan and actual monthly tables.
        sbLine.Append(" update {0}")
        sbLine.Append(" set 対象_個別項目06 = '選択：1.なし'")
        ' Only preventive day-rehab rows whose item 06 holds one of the two マネ values are reset to
        ' '選択：1.なし'; other item 06 values are left alone.
        sbLine.Append(" Where 対象_サービス種類 = '66.介護予防通所リハ' and 対象_個別項目06 in ('マネ：1.なし','マネ：2.あり');")

        sb.Append(String.Format(sbLine.ToString, "T_予定管理_居宅月間"))
        sb.Append(String.Format(sbLine.ToString, "T_実績管理_居宅_月間"))

        ' The second statement fills item 08 only where it is null, so existing item 08 values
        ' survive, and running the batch again changes nothing.
        sbLine = New StringBuilder
        sbLine.Append(" update {0}")
        sbLine.Append(" set 対象_個別項目08 = 'マネ：1.なし'")
        sbLine.Append(" Where 対象_サービス種類 = '66.介護予防通所リハ' and 対象_個別項目08 is null;")

        sb.Append(String.Format(sbLine.ToString, "T_予定管理_居宅月間"))
        sb.Append(String.Format(sbLine.ToString, "T_実績管理_居宅_月間"))

        sb.Append(" end;")

        lockObj.ExecCmd(sb.ToString())

        mLock.UnLockDB(lockObj)
    End Sub

    Protected Overrides ReadOnly Property 管理情報_対象フィールド名 As String
        Get
            Return "データ更新情報_予防通リハ_個別項目_修正"
        End Get
    End Property
End Class

Public Class MentenanceBatchアセスメント_精神状態_複数選択化
    Inherits AbstractMentenanceBatch

    Protected Overrides Sub execute(Optional lblMsg As System.Windows.Forms.Label = Nothing, Optional pbar As System.Windows.Forms.ProgressBar = Nothing)

        Dim lockObj = mLock.LockDB()

        updateField("T_アセスメント_簡易アセスメント", lockObj)


        mLock.UnLockDB(lockObj)
    End Sub

    ''' <summary>
    ''' For each row, a 精神状態 of 妄想, 幻覚, 興奮 or せん妄 sets the flag column named after it to "1"; for
    ''' example, "興奮" sets 精神状態_興奮. Any other value, empty included, sets no flag.
    ''' </summary>
    Private Sub updateField(tblName As String, ByRef adoObj As cAdo)
        For Each adoTrg As cAdo In New SelectUpdate(tblName, , adoObj)

            Dim 精神状態 As String = adoTrg.GetString("精神状態")

            Select Case 精神状態
                Case "妄想", "幻覚", "興奮", "せん妄"
                    adoTrg.SetString("精神状態_" & 精神状態, "1")
            End Select

            ' Update is called for every row, including rows where no flag was set.
            adoTrg.Update()
        Next
    End Sub

    Protected Overrides ReadOnly Property 管理情報_対象フィールド名 As String
        Get
            Return "データ更新情報_アセスメント_精神状態_複数選択化"
        End Get
    End Property
End Class

Public Class MentenanceBatch月単位情報_自費優先数拡張
    Inherits AbstractMentenanceBatch

    Protected Overrides Sub execute(Optional lblMsg As System.Windows.Forms.Label = Nothing, Optional pbar As System.Windows.Forms.ProgressBar = Nothing)
        Dim lockObj = mLock.LockDB()

        ' Both the plan and the actual 月単位情報 tables are converted with the same routine.
        updateField("T_予定管理_月単位情報", lockObj)
        updateField("T_実績管理_月単位情報", lockObj)

        mLock.UnLockDB(lockObj)
    End Sub

    ''' <summary>
    ''' The three decoded priority codes are joined in first, second, third order with CRLF, then
    ''' encoded into the single 自費_優先_指定事業所番号 column. Empty slots keep their place, so a line's
    ''' index still gives its priority. For example, "A", "", "C" becomes "A" &amp; vbCrLf &amp;
    ''' vbCrLf &amp; "C" before encoding.
    ''' </summary>
    Private Sub updateField(tblName As String, ByRef adoObj As cAdo)
        For Each adoTrg In New SelectUpdate(tblName, , adoObj)
            Dim 第一優先 = adoTrg.GetDecodeString("自費_第一優先_指定事業所番号")
            Dim 第二優先 = adoTrg.GetDecodeString("自費_第二優先_指定事業所番号")
            Dim 第三優先 = adoTrg.GetDecodeString("自費_第三優先_指定事業所番号")
            Dim 優先事業所() As String = {第一優先, 第二優先, 第三優先}

            adoTrg.SetString("自費_優先_指定事業所番号", fc.s文字関係.EncodeChar(String.Join(vbCrLf, 優先事業所), True))
            adoTrg.Update()
        Next
    End Sub

    Protected Overrides ReadOnly Property 管理情報_対象フィールド名 As String
        Get
            Return "データ更新情報_月単位情報_自費優先数拡張"
        End Get
    End Property
End Class

Public Class MentenanceBatch職員情報_訪問介護資格_H25年4月改正対応
    Inherits AbstractMentenanceBatch

    Protected Overrides Sub execute(Optional lblMsg As System.Windows.Forms.Label = Nothing, Optional pbar As System.Windows.Forms.ProgressBar = Nothing)
        Dim lockObj = mLock.LockDB()

        For Each tmp In New SelectUpdate("M_登録情報_職員", , lockObj)
            Dim has訪問介護員01資格 = tmp.GetBoolean("資格_訪問介護員１級")
            Dim has介護職員基礎研修 = tmp.GetBoolean("資格_介護職員基礎研修")

            ' Only staff who have 基礎研修 but lack 1級 are changed and written back. Rows that already
            ' have 1級 are neither modified nor updated.
            If has訪問介護員01資格 = False AndAlso has介護職員基礎研修 = True Then
                tmp.SetBoolean("資格_訪問介護員１級", True)
                tmp.Update()
            End If
        Next

        mLock.UnLockDB(lockObj)
    End Sub

    Protected Overrides ReadOnly Property 管理情報_対象フィールド名 As String
        Get
            Return "データ更新情報_職員情報_訪問介護資格_H25年4月改正対応"
        End Get
    End Property
End Class

Public Class MentenanceBatch13初期値情報_医療保険_情報提供書_敬称
    Inherits AbstractMentenanceBatch

    Protected Overrides Sub execute(Optional lblMsg As System.Windows.Forms.Label = Nothing, Optional pbar As System.Windows.Forms.ProgressBar = Nothing)
        Dim lockObj = mLock.LockDB()

        ' Each name is added as a column suffix; for example, "学校" targets [医療看護_情報提供書_宛先_敬称_学校].
        ' There is no WHERE clause, so every M_初期値情報 row gets '殿'.
        For Each tmp As String In New String() {"市町村", "保健所", "学校", "医療機関", "共有先"}
            lockObj.ExecCmd(String.Format("UPDATE M_初期値情報 SET [医療看護_情報提供書_宛先_敬称_{0}] = '殿'", tmp))
        Next

        ' Both honorific columns are overwritten on every information-provision document, whatever
        ' they held before.
        lockObj.ExecCmd("UPDATE T_サービス計画_提供_訪問看護情報提供書 SET [宛先_敬称] = '殿'")
        lockObj.ExecCmd("UPDATE T_サービス計画_提供_訪問看護情報提供書 SET [宛先_共有先_敬称] = '殿'")

        mLock.UnLockDB(lockObj)
    End Sub

    Protected Overrides ReadOnly Property 管理情報_対象フィールド名 As String
        Get
            Return "データ更新情報_訪問看護情報提供書_敬称_更新日"
        End Get
    End Property
End Class

Public Class MentenanceBatch課題整理総括表_状況事実_表示順補正
    Inherits AbstractMentenanceBatch

    Protected Overrides ReadOnly Property 管理情報_対象フィールド名 As String
        Get
            Return "データ更新情報_課題整理総括表_状況事実_表示順補正"
        End Get
    End Property

    Protected Overrides Sub execute(Optional lblMsg As System.Windows.Forms.Label = Nothing, Optional pbar As System.Windows.Forms.ProgressBar = Nothing)
        ' The position of each constant field gives its correct detail number. Field i maps to
        ' i+1, and anything unmatched maps to Length+1.
        Dim 状況事実 = cデータ_計画書_課題整理総括表01_基本.状況事実_項目Const.GetFields
        Dim sb As New StringBuilder
        sb.AppendLine(";WITH cte AS")
        sb.AppendLine("(")
        sb.AppendLine("  SELECT")
        sb.AppendLine("    [FK_計画_基準],")
        sb.AppendLine("    [状況事実_詳細番号],")
        sb.AppendLine("    [表示順],")
        sb.AppendLine("    [状況事実_詳細番号_正] = CASE [項目]")

        Dim f As Reflection.FieldInfo
        ' With five fields, the CASE maps the third field's value to 3, and any other 項目 falls to
        ' ELSE 6.
        For i As Integer = 0 To 状況事実.Length - 1
            f = 状況事実(i)
            sb.AppendFormat("      WHEN '{0}' THEN {1}", f.GetValue(Nothing), i + 1).AppendLine()
        Next

        sb.AppendFormat("      ELSE {0}", 状況事実.Length + 1).AppendLine()
        sb.AppendLine("    END")
        sb.AppendLine("  FROM")
        sb.AppendLine("    [T_サービス計画_居宅_課題整理総括表02_詳細_状況事実]")
        sb.AppendLine("  WHERE")
        ' Rows whose current detail number is already above Length+1 are left out of the CTE, so
        ' the UPDATE leaves them unchanged.
        sb.AppendFormat("    [状況事実_詳細番号] <= {0}", 状況事実.Length + 1).AppendLine()
        sb.AppendLine(")")
        sb.AppendLine()
        ' Updating the CTE writes through to the underlying 状況事実 table, because the CTE selects
        ' from that one table.
        sb.AppendLine("UPDATE")
        sb.AppendLine("  cte")
        sb.AppendLine("SET")
        sb.AppendLine("  [状況事実_詳細番号] = [状況事実_詳細番号_正],")
        ' 表示順 normally follows the corrected number. A row in the catch-all slot keeps a larger
        ' existing 表示順. With five fields, an unmatched row with 表示順 8 keeps 8, while one with 表示順
        ' 4 becomes 6.
        sb.AppendFormat("  [表示順] = CASE WHEN [状況事実_詳細番号_正] = {0} AND [表示順] > {0} THEN [表示順] ELSE [状況事実_詳細番号_正] END;", 状況事実.Length + 1).AppendLine()

        ' The lock is taken only after the SQL text is fully built, so it is held just for the
        ' single ExecCmd call.
        Dim lo = mLock.LockDB
        Call lo.ExecCmd(sb.ToString)
        Call mLock.UnLockDB(lo)
    End Sub
End Class

Public Class MentenanceBatch委託手数料_201910
    Inherits AbstractMentenanceBatch

    Protected Overrides Sub execute(Optional lblMsg As System.Windows.Forms.Label = Nothing, Optional pbar As System.Windows.Forms.ProgressBar = Nothing)

        Dim sb As New StringBuilder
        ' There is no WHERE clause, so every provider row copies its current eight fee columns
        ' into the matching _201910 columns.
        sb.AppendLine("  Update M_登録情報_サービス事業者 set ")
        sb.AppendLine("    ケアプラン委託手数料_予防支援費のみ_201910 = ケアプラン委託手数料_予防支援費のみ,")
        sb.AppendLine("    ケアプラン委託手数料_予防支援費と初回加算_201910 = ケアプラン委託手数料_予防支援費と初回加算,")
        sb.AppendLine("    ケアプラン委託手数料_予防支援費と連携加算_201910 = ケアプラン委託手数料_予防支援費と連携加算,")
        sb.AppendLine("    ケアプラン委託手数料_予防支援費と初回加算と連携加算_201910 = ケアプラン委託手数料_予防支援費と初回加算と連携加算,")
        sb.AppendLine("    ケアプラン委託手数料_AF予防ケアマネジメント費のみ_201910 = ケアプラン委託手数料_AF予防ケアマネジメント費のみ,")
        sb.AppendLine("    ケアプラン委託手数料_AF予防ケアマネジメント費と初回加算_201910 = ケアプラン委託手数料_AF予防ケアマネジメント費と初回加算,")
        sb.AppendLine("    ケアプラン委託手数料_AF予防ケアマネジメント費と連携加算_201910 = ケアプラン委託手数料_AF予防ケアマネジメント費と連携加算,")
        sb.AppendLine("    ケアプラン委託手数料_AF予防ケアマネジメント費と初回加算と連携加算_201910 = ケアプラン委託手数料_AF予防ケアマネジメント費と初回加算と連携加算")

        Dim lo = mLock.LockDB
        Call lo.ExecCmd(sb.ToString)
        Call mLock.UnLockDB(lo)

    End Sub

    Protected Overrides ReadOnly Property 管理情報_対象フィールド名 As String
        Get
            Return "データ更新情報_ケアプラン委託手数料_201910"
        End Get
    End Property
End Class

Public Class MentenanceBatch賃金計算基礎情報
    Inherits AbstractMentenanceBatch

    Protected Overrides Sub execute(Optional lblMsg As System.Windows.Forms.Label = Nothing, Optional pbar As System.Windows.Forms.ProgressBar = Nothing)
        Dim sb As New StringBuilder
        sb.AppendLine("Update M_初期値情報 set ")
        sb.AppendLine("賃金計算基礎情報_賃金計算締日を基準 = ")
        sb.AppendLine("(case")
        ' A closing day that is neither null nor empty marks closing-day basis as '1'; otherwise
        ' the column becomes ''.
        sb.AppendLine("when HA_賃金計算締日 IS NOT null and HA_賃金計算締日 <> '' then '1'")
        sb.AppendLine("else ''")
        sb.AppendLine("end),")
        sb.AppendLine("賃金計算基礎情報_土曜日を休日扱い = ")
        sb.AppendLine("(case")
        ' 'YES' maps to '1' and 'NO' maps to '0'; any other value, null included, maps to ''.
        sb.AppendLine("when HA_土曜日を休日扱い = 'YES' then '1'")
        sb.AppendLine("when HA_土曜日を休日扱い = 'NO' then '0'")
        sb.AppendLine("else ''")
        sb.AppendLine("end),")
        ' The raw HA_ closing day is copied unchanged. Every assignment reads only HA_ source
        ' columns, so the order of the SET list does not affect the result.
        sb.AppendLine("賃金計算基礎情報_賃金計算締日 = HA_賃金計算締日")

        Dim lo = mLock.LockDB
        Call lo.ExecCmd(sb.ToString)
        Call mLock.UnLockDB(lo)
    End Sub

    Protected Overrides ReadOnly Property 管理情報_対象フィールド名 As String
        Get
            Return "データ更新情報_賃金計算基礎情報"
        End Get
    End Property
End Class
