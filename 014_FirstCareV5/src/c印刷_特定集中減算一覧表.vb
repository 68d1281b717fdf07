' Written from its caller (c実績管理_一覧: Shared options set by dlg特定集中減算印刷, then Exec特定集中減算一覧表_印刷(d印刷中, c印刷プレビュー変換) and the preview or a CSV message), the record reading of its sibling c印刷_実績集計印刷 and the cell pages of c印刷_Cell.
' The rule is the public one for 居宅介護支援 特定事業所集中減算 as in force from 2018-04-01 (平成30年度改定):
' periods 3/1-8/31 (前期) and 9/1-end of February (後期); kinds 訪問介護, 通所介護, 地域密着型通所介護, 福祉用具貸与;
' 減算 when one provider takes more than 80% of the plans that hold the kind. The rule counts by 法人; the
' program keeps no 法人 of an office, so the count here is by office (事業所).

''' <summary>
''' Works out, for the chosen half-year, how the plans of each kind are shared among the providers: a
''' plan is one user in one month whose record of the month holds the kind. Per kind it gives the number
''' of plans, the provider with most of them, its share, and whether the 80% line is passed; with the
''' detail option every provider is listed. The result is a landscape list or a CSV file.
''' </summary>
Public Class c印刷_特定集中減算一覧表

    Public Shared 判定期間開始 As Date
    Public Shared Is申請中も対象 As Boolean
    Public Shared Is詳細を印刷する As Boolean
    Public Shared IsCsv As Boolean
    Public Shared CSVファイル名 As String = ""

    Private Shared ReadOnly 対象種類() As String = {"11", "15", "78", "17"}
    Private Shared ReadOnly 対象種類名() As String = {"訪問介護", "通所介護", "地域密着型通所介護", "福祉用具貸与"}
    Private Const 減算割合 As Double = 0.8

    ''' <summary>The first day of the judgement period that holds iDate (March 1 or September 1).</summary>
    Public Shared Function Get判定期間開始(ByVal iDate As Date) As Date
        If iDate.Month >= 3 AndAlso iDate.Month <= 8 Then Return New Date(iDate.Year, 3, 1)
        If iDate.Month >= 9 Then Return New Date(iDate.Year, 9, 1)
        Return New Date(iDate.Year - 1, 9, 1)
    End Function

    ''' <summary>One kind's result: plans in all, and plans per office.</summary>
    Private Class c種類別集計
        Public 種類 As String
        Public 種類名 As String
        Public 計画数 As Integer
        Public 事業所別 As New Dictionary(Of String, Integer)
        Public Function 最多事業所() As KeyValuePair(Of String, Integer)
            Dim best As New KeyValuePair(Of String, Integer)("", 0)
            For Each kv In 事業所別
                If kv.Value > best.Value Then best = kv
            Next
            Return best
        End Function
        Public Function 割合(ByVal 件数 As Integer) As Double
            If 計画数 = 0 Then Return 0
            Return 件数 / 計画数
        End Function
    End Class

    Private Shared Function 種類Of(ByVal i対象種類 As String) As String
        Select Case Left(fc.s文字関係.Null2String(i対象種類), 2)
            Case "11" : Return "11"
            Case "15" : Return "15"
            Case "78" : Return "78"
            Case "17" : Return "17"
        End Select
        Return ""
    End Function

    Private Shared Function 事業所名(ByVal pk As String) As String
        Dim j As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(pk)
        If j Is Nothing Then Return pk
        Return j.名称
    End Function

    Public Sub Exec特定集中減算一覧表_印刷(ByVal formx As d印刷中, ByVal preview As BelriTix.c印刷プレビュー変換)
        Dim d開始 As Date = If(mAdo.isNullDate(判定期間開始), Get判定期間開始(Today), 判定期間開始)
        Dim d終了 As Date = d開始.AddMonths(6).AddSeconds(-1)

        ' Records of the period, as the results summary reads them (not deleted, not 請求外).
        Dim ad As FCLib.cAdo = FCLib.fc.AdoObj_Upd
        Dim sql As String = String.Format("Select P.* From [{0}] P Inner Join [{1}] M On M.[レコード削除情報] Is Null And M.[請求外フラグ] Is Null And M.[{2}] = P.[{3}] {4} And {5}",
                  "T_実績管理_居宅_月間", "T_実績管理_月単位情報", "PK_実績_メイン", "FK_実績_メイン", FCLib.mAdo.AdoMakeSqlWhere("P", True),
                  mV4_Ado.SQL_検索_任意のキー_Between("P.[サービス開始日時]", d開始.ToString("yyyy/MM/dd HH:mm:ss"), d終了.ToString("yyyy/MM/dd HH:mm:ss")))
        ad.GetRs(sql)
        Dim total As Integer = ad.RecordCount
        formx.pbar進行状況.Maximum = Math.Max(1, total)
        formx.pbar進行状況.Value = 0

        ' plan key (kind, user, month) -> offices of that plan
        Dim plans As New Dictionary(Of String, HashSet(Of String))
        Dim n As Integer = 0
        Do While Not ad.EOF
            fc._DoEvents()
            If formx.Isキャンセル Then Return
            n += 1
            formx.lblMsg.Text = String.Format("実績データを集計中です... ({0}/{1})", n, total)
            formx.pbar進行状況.Value = Math.Min(n, formx.pbar進行状況.Maximum)
            Dim r As New c月間DB_データ
            r.LoadData_Ado(ad, FCLib.en.プランまたは実績.実績)
            Dim kind As String = 種類Of(r.対象_サービス種類)
            If "" <> kind Then
                Dim ok As Boolean = True
                If Not Is申請中も対象 Then
                    Dim cr As cCashRiyosya = mCashManager.Get利用者情報(r.FK_利用者)
                    Dim hd As cCashHokensyo = If(cr Is Nothing, Nothing, cr.GetHokensyoInf(r.サービス開始日時, True, ""))
                    If hd IsNot Nothing AndAlso hd.Is申請中 Then ok = False
                End If
                If ok Then
                    Dim key As String = kind & vbTab & r.FK_利用者 & vbTab & r.サービス開始日時.ToString("yyyyMM")
                    If Not plans.ContainsKey(key) Then plans(key) = New HashSet(Of String)
                    plans(key).Add(fc.s文字関係.Null2String(r.FK_サービス事業所))
                End If
            End If
            ad.MoveNext()
        Loop

        Dim results As New List(Of c種類別集計)
        For i As Integer = 0 To 対象種類.Length - 1
            Dim s As New c種類別集計 With {.種類 = 対象種類(i), .種類名 = 対象種類名(i)}
            For Each kv In plans.Where(Function(p) p.Key.StartsWith(s.種類 & vbTab))
                s.計画数 += 1
                For Each pk As String In kv.Value
                    s.事業所別(pk) = If(s.事業所別.ContainsKey(pk), s.事業所別(pk), 0) + 1
                Next
            Next
            results.Add(s)
        Next

        Dim title As String = String.Format("特定事業所集中減算 判定期間 {0}～{1}", fc.d日付関係.和暦YM(d開始), fc.d日付関係.和暦YM(d終了))
        If IsCsv Then
            WriteCsv(title, results)
        Else
            MakePages(title, results, preview)
        End If
    End Sub

    Private Sub WriteCsv(ByVal title As String, ByVal results As List(Of c種類別集計))
        Dim sb As New System.Text.StringBuilder
        sb.AppendLine(title)
        sb.AppendLine("サービス種類,計画数,事業所,件数,割合(%),判定")
        For Each s In results
            Dim best = s.最多事業所()
            Dim over As Boolean = s.割合(best.Value) > 減算割合
            If Is詳細を印刷する Then
                For Each kv In s.事業所別.OrderByDescending(Function(x) x.Value)
                    sb.AppendLine(String.Join(",", s.種類名, s.計画数, """" & 事業所名(kv.Key).Replace("""", """""") & """", kv.Value, (s.割合(kv.Value) * 100).ToString("0.0"), If(kv.Key = best.Key AndAlso over, "80%超", "")))
                Next
            Else
                sb.AppendLine(String.Join(",", s.種類名, s.計画数, """" & 事業所名(best.Key).Replace("""", """""") & """", best.Value, (s.割合(best.Value) * 100).ToString("0.0"), If(over, "80%超", "")))
            End If
        Next
        System.IO.File.WriteAllText(If("" = CSVファイル名, System.IO.Path.Combine(System.IO.Path.GetTempPath, "特定事業所集中減算.csv"), CSVファイル名), sb.ToString, System.Text.Encoding.GetEncoding(932))
    End Sub

    Private Sub MakePages(ByVal title As String, ByVal results As List(Of c種類別集計), ByVal preview As BelriTix.c印刷プレビュー変換)
        Dim pages As New List(Of List(Of c印刷_Cell))
        Dim w As Integer = preview.PrintableSize.Width
        Dim h As Integer = preview.PrintableSize.Height
        Dim rowH As Integer = Math.Max(1, h \ 36)
        Dim cols() As Integer = {w * 20 \ 100, w * 10 \ 100, w * 40 \ 100, w * 10 \ 100, w * 10 \ 100, w * 10 \ 100}
        Dim heads() As String = {"サービス種類", "計画数", "事業所", "件数", "割合", "判定"}
        Dim page As List(Of c印刷_Cell) = Nothing
        Dim y As Integer = 0
        Dim newPage = Sub()
                          page = New List(Of c印刷_Cell)
                          pages.Add(page)
                          Dim t As New c印刷_Cell(page, 0, 0, w, rowH * 2, Color.White, title, FCLib.en.印刷_枠指定.枠なし)
                          t.Fontsize = 12
                          y = rowH * 2
                          Dim x As Integer = 0
                          For i As Integer = 0 To heads.Length - 1
                              Dim c As New c印刷_Cell(page, x, y, cols(i), rowH, Color.LightGray, heads(i))
                              x += cols(i)
                          Next
                          y += rowH
                      End Sub
        Dim addRow = Sub(values() As String)
                         If page Is Nothing OrElse y + rowH > h Then newPage()
                         Dim x As Integer = 0
                         For i As Integer = 0 To values.Length - 1
                             Dim c As New c印刷_Cell(page, x, y, cols(i), rowH, Color.White, values(i))
                             If i = 1 OrElse i = 3 OrElse i = 4 Then c.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                             x += cols(i)
                         Next
                         y += rowH
                     End Sub
        For Each s In results
            Dim best = s.最多事業所()
            Dim over As Boolean = s.割合(best.Value) > 減算割合
            If Is詳細を印刷する AndAlso s.事業所別.Count > 0 Then
                For Each kv In s.事業所別.OrderByDescending(Function(x) x.Value)
                    addRow({s.種類名, CStr(s.計画数), 事業所名(kv.Key), CStr(kv.Value), (s.割合(kv.Value) * 100).ToString("0.0") & "%", If(kv.Key = best.Key AndAlso over, "80%超", "")})
                Next
            Else
                addRow({s.種類名, CStr(s.計画数), If(best.Value = 0, "", 事業所名(best.Key)), CStr(best.Value), (s.割合(best.Value) * 100).ToString("0.0") & "%", If(over, "80%超", "")})
            End If
        Next
        If pages.Count = 0 Then newPage()
        preview.PrintDataListOfList = New List(Of List(Of BelriTix.c印刷_Cell))
        For Each p In pages
            preview.PrintDataListOfList.Add(c印刷_Cell.ConvertForActiveReports(p))
        Next
    End Sub
End Class
