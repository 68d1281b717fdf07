' Written from Run.vb (the 請求_TMS_アップロード sheet, titled "TMS アップロード" with the TMS option and "売上データ出力" without it), its form f請求_TMS (list headers, 開始年月 "から一年間", "対象年月で最新のみ表示", the buttons), cTMS_請求計算, cデータ_TMS_アップロード用_売上情報データ, cデータ_TMS_DB格納用 (table T_請求管理_売上情報CSV), cTMS売上情報_CSV一覧_Row and the list dialog dlgCSV_データ一覧 (which calls s_SaveCSV_DataToFile).

''' <summary>
''' 売上データ出力 / TMS アップロード: makes the month's sales data from the users' billing
''' calculation, keeps each run in T_請求管理_売上情報CSV and lists the runs of one year with their
''' totals. A double click opens a run's records (dlgCSV_データ一覧).
''' </summary>
Public Class c画面_TMS_アップロード
    Inherits c画面_基本

    Private WithEvents クライアントForm As f請求_TMS

    ''' <summary>出力区分 of a run: the CSV written to a file, or the data sent to TMS.</summary>
    Public Enum en出力区分 As Integer
        CSV出力 = 0
        アップロード = 1
    End Enum

    ''' <summary>The runs shown in the list, in list order.</summary>
    Private m表示リスト As New List(Of cデータ_TMS_DB格納用)

    Private mData As New cデータ_TMS_DB格納用

    Public Sub New()
        クライアントForm = New f請求_TMS()

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        With クライアントForm
            AddHandler .btn売上情報作成.Click, AddressOf btn売上情報作成_Click
            AddHandler .btnアップロード売上.Click, AddressOf btnアップロード売上_Click
            AddHandler .btnアップロード利用者職員.Click, AddressOf btnアップロード利用者職員_Click
            AddHandler .cmb開始年月.SelectedIndexChanged, AddressOf 表示条件_Changed
            AddHandler .CheckBox1.CheckedChanged, AddressOf 表示条件_Changed
            AddHandler .My一覧SelectListコントロール付き1._MyListDoubleClick, AddressOf 一覧_DoubleClick
        End With
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            ' The upload buttons belong to the TMS option; without it the sheet only writes CSV files.
            .btnアップロード売上.Visible = m認証.IsTMSアップロード
            .btnアップロード利用者職員.Visible = m認証.IsTMSアップロード
            .lbl一覧出力日時.Text = If(m認証.IsTMSアップロード, "アップロード日時", "出力日時")
            .lbl一覧実行結果.Visible = m認証.IsTMSアップロード

            ' 開始年月: the last 36 months, newest first; the list shows one year from the chosen month.
            .cmb開始年月.Items.Clear()
            Dim 当月 As Date = fc.d日付関係.西暦YM_Int2Date月初(fc.d日付関係.西暦YM_Int(Now))
            For i As Integer = 0 To 35
                Dim d As Date = 当月.AddMonths(-i)
                .cmb開始年月.Items.Add(New cComboData(fc.d日付関係.和暦YM(d, False), CStr(fc.d日付関係.西暦YM_Int(d))))
            Next
            ' 11 months back: the year that ends with this month.
            .cmb開始年月.SelectedIndex = 11
        End With
        Show一覧()
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        Me.クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function

    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        Return True
    End Function

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

#Region "一覧"
    Private Sub 表示条件_Changed(ByVal sender As Object, ByVal e As EventArgs)
        Show一覧()
    End Sub

    ''' <summary>開始年月 of the combo as YYYYMM (0 when none is chosen).</summary>
    Private Function Get開始年月() As Integer
        Dim cd As cComboData = TryCast(クライアントForm.cmb開始年月.SelectedItem, cComboData)
        If cd Is Nothing Then Return 0
        Return fc.ToInt(cd.内部キー, False)
    End Function

    ''' <summary>Reads the runs of the year from 開始年月 and fills the list, newest first.</summary>
    Private Sub Show一覧()
        If クライアントForm Is Nothing Then Exit Sub
        Dim 開始 As Integer = Get開始年月()
        If 開始 = 0 Then Exit Sub
        Dim 終了 As Integer = fc.d日付関係.西暦YM_Int翌月または前月(開始, 11)

        Dim findStr As String = String.Format(" [対象年月] >= {0} And [対象年月] <= {1}", 開始, 終了)
        Dim all As List(Of cデータ_TMS_DB格納用) = cデータ_基本.MakeリストOf基本データ(Of cデータ_TMS_DB格納用)(cデータ_TMS_DB格納用._TBL名, findStr, "[対象年月] Desc, [作成日時] Desc")

        m表示リスト.Clear()
        Dim 表示済み年月 As New HashSet(Of Integer)
        For Each o In all
            ' 対象年月で最新のみ表示: only the newest run of each month.
            If クライアントForm.CheckBox1.Checked AndAlso 表示済み年月.Contains(o.対象年月) Then Continue For
            表示済み年月.Add(o.対象年月)
            m表示リスト.Add(o)
        Next

        With クライアントForm.My一覧SelectListコントロール付き1.My一覧SelectList1
            .BeginUpdate()
            .ListClear()
            For Each o In m表示リスト
                .ListAdd(Make一覧行(o))
            Next
            .EndUpdate()
            .Refresh()
        End With
        クライアントForm.lbl表示件数.Text = "表示件数：" & m表示リスト.Count & " 件"
    End Sub

    ''' <summary>One list row: month, time, result, number of users and the totals under their headers.</summary>
    Private Function Make一覧行(ByVal o As cデータ_TMS_DB格納用) As c一覧ComboData
        Dim records As List(Of cデータ_TMS_アップロード用_売上情報データ.cTMS_売上情報データ) = Get売上情報データ_リスト(o)
        Dim sum As New cTMS売上情報_CSV一覧_Row
        If 201910 <= o.対象年月 Then
            sum.sum金額AtTMSアップロード_CSVデータ一覧_201910(records)
        Else
            sum.sum金額AtTMSアップロード_CSVデータ一覧(records)
        End If
        Dim 人数 As Integer = (From r In records Select r.FK_利用者).Distinct().Count()

        Dim cd As New c一覧ComboData(False, "", "", o.更新キー)
        cd.表示テキスト情報 = New List(Of cComboData.ComboTextItem)
        Dim black As Drawing.Color = Drawing.Color.Black
        Const 右寄せ As Integer = 66
        With クライアントForm
            c一覧表示_基本クラス.Create表示項目(cd, fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(o.対象年月), False) & "分", .Label8.Left + 2, black)
            c一覧表示_基本クラス.Create表示項目(cd, fc.d日付関係.和暦YMDHMS(o.作成日時), .lbl一覧出力日時.Left + 2, black)
            If m認証.IsTMSアップロード Then
                Dim 色 As Drawing.Color = If(0 < InStr(o.実行結果, "失敗"), Drawing.Color.FromArgb(&HC0, 0, 0), black)
                c一覧表示_基本クラス.Create表示項目(cd, o.実行結果, .lbl一覧実行結果.Left + 2, 色)
            End If
            c一覧表示_基本クラス.Create表示項目(cd, Format(人数, "#,0").PadLeft(5), .Label1.Left + .Label1.Width - 右寄せ, black)
            c一覧表示_基本クラス.Create表示項目(cd, Format(sum.総売上, "#,0").PadLeft(11), .lbl費用総額.Left + .lbl費用総額.Width - 右寄せ, black)
            c一覧表示_基本クラス.Create表示項目(cd, Format(sum.国保連分, "#,0").PadLeft(11), .lbl国保連分.Left + .lbl国保連分.Width - 右寄せ, black)
            c一覧表示_基本クラス.Create表示項目(cd, Format(sum.利用者総額, "#,0").PadLeft(11), .lbl利用者分.Left + .lbl利用者分.Width - 右寄せ, black)
            c一覧表示_基本クラス.Create表示項目(cd, Format(sum.介護保険分, "#,0").PadLeft(11), .lbl介護保険分.Left + .lbl介護保険分.Width - 右寄せ, black)
            c一覧表示_基本クラス.Create表示項目(cd, Format(sum.保険外分, "#,0").PadLeft(11), .lbl保険外分.Left + .lbl保険外分.Width - 右寄せ, black)
            c一覧表示_基本クラス.Create表示項目(cd, Format(sum.その他分, "#,0").PadLeft(11), .lblその他.Left + .lblその他.Width - 右寄せ, black)
        End With
        Return cd
    End Function

    ''' <summary>The records of a stored run (its CSV lines, joined by line feeds).</summary>
    Private Shared Function Get売上情報データ_リスト(ByVal o As cデータ_TMS_DB格納用) As List(Of cデータ_TMS_アップロード用_売上情報データ.cTMS_売上情報データ)
        Dim lines As String() = (From s In Split(If(o.CSVデータ, ""), vbLf) Let t = s.TrimEnd(ChrW(13)) Where t <> "" Select t).ToArray()
        If lines.Length < 2 Then Return New List(Of cデータ_TMS_アップロード用_売上情報データ.cTMS_売上情報データ)
        Dim ret = cデータ_TMS_アップロード用_売上情報データ.f_MakeFromCSV行データListToTMS_売上情報データ_リスト(lines)
        For Each r In ret
            r._pアップロード日時 = o.作成日時
            r._p実行結果 = o.実行結果
        Next
        Return ret
    End Function

    Private Sub 一覧_DoubleClick(ByVal Index As Integer, ByRef obj As c一覧ComboData)
        If Index < 0 OrElse m表示リスト.Count <= Index Then Exit Sub
        Dim o As cデータ_TMS_DB格納用 = m表示リスト(Index)
        Using dlg As New dlgCSV_データ一覧
            dlg.対象年月 = o.対象年月
            dlg.TMSデータ_CSVリスト = Get売上情報データ_リスト(o)
            dlg.ShowDialog(クライアントForm)
        End Using
    End Sub
#End Region

#Region "作成・出力"
    ''' <summary>The month the sales data is made for: the month chosen on the users' billing sheet, else last month.</summary>
    Private Function Get対象年月() As Integer
        Dim d As Date = mFirstCare_共通情報.Selected利用者請求_対象年月日
        If d = Nothing OrElse d.Year < 2000 Then d = Now.AddMonths(-1)
        Return fc.d日付関係.西暦YM_Int(d)
    End Function

    ''' <summary>
    ''' Runs the billing calculation of every user for the month and turns it into sales records.
    ''' Returns Nothing when the calculation was stopped.
    ''' </summary>
    Private Function Make売上情報データ(ByVal 対象年月 As Integer) As cデータ_TMS_アップロード用_売上情報データ
        Dim 対象年月日 As Date = fc.d日付関係.西暦YM_Int2Date月初(対象年月)
        Dim 結果 As New List(Of cデータ_請求_利用者請求書)
        Application.UseWaitCursor = True
        Try
            Dim 対象者 As List(Of cデータ_請求手順_利用者別) = cTMS_請求計算.f_Create請求計算_対象利用者_全員のリスト(対象年月日)
            cTMS_請求計算.s_Calc請求計算(対象者, 対象年月, 結果)
        Finally
            Application.UseWaitCursor = False
        End Try
        If c印刷_利用者請求書.Is処理中断 Then Return Nothing
        Return New cデータ_TMS_アップロード用_売上情報データ(PropDB.FC_クラウドID, 結果)
    End Function

    ''' <summary>Keeps a run in T_請求管理_売上情報CSV.</summary>
    Private Shared Sub Save実行結果(ByVal 対象年月 As Integer, ByVal 出力区分 As en出力区分, ByVal 実行結果 As String, ByVal lines As List(Of String))
        Dim o As New cデータ_TMS_DB格納用
        o.SQL_TblName = cデータ_TMS_DB格納用._TBL名
        o.対象年月 = 対象年月
        o.出力区分 = 出力区分
        o.作成日時 = Now
        o.実行結果 = 実行結果
        o.CSVデータ = String.Join(vbLf, lines)
        o.SaveData(True, cデータ_TMS_DB格納用._TBL名)
    End Sub

    ''' <summary>売上データCSV出力: makes the month's sales data, writes it to a CSV file and keeps the run.</summary>
    Private Sub btn売上情報作成_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim 対象年月 As Integer = Get対象年月()
        If MsgBox(fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(対象年月), False) & "分の売上データを作成します。よろしいですか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub

        Dim data As cデータ_TMS_アップロード用_売上情報データ = Make売上情報データ(対象年月)
        If data Is Nothing Then Exit Sub
        Dim lines As List(Of String) = data.f_MakeTMS_CSVファイル_行イメージ()
        If Not s_SaveCSV_DataToFile(対象年月, lines) Then Exit Sub
        Save実行結果(対象年月, en出力区分.CSV出力, "CSV出力", lines)
        Show一覧()
    End Sub

    ''' <summary>
    ''' The TMS upload: this program holds no client for the TMS service, so nothing is sent; the
    ''' user is told so and the month's data can still be written with 売上データCSV出力.
    ''' </summary>
    Private Sub btnアップロード売上_Click(ByVal sender As Object, ByVal e As EventArgs)
        MsgBox("TMS への接続先が設定されていないため、アップロードできません。" & vbCrLf & "「売上データCSV出力」でCSVファイルを作成してください。", MsgBoxStyle.Exclamation)
    End Sub

    Private Sub btnアップロード利用者職員_Click(ByVal sender As Object, ByVal e As EventArgs)
        MsgBox("TMS への接続先が設定されていないため、アップロードできません。", MsgBoxStyle.Exclamation)
    End Sub

    ''' <summary>
    ''' Asks for a file name (売上データ_YYYYMM.csv by default) and writes the lines in Shift_JIS.
    ''' Returns False when the user cancels or the file cannot be written.
    ''' </summary>
    Public Shared Function s_SaveCSV_DataToFile(ByVal 対象年月 As Integer, ByVal lines As List(Of String)) As Boolean
        If lines Is Nothing Then Return False
        Using dlg As New SaveFileDialog
            dlg.Filter = "CSVファイル (*.csv)|*.csv|すべてのファイル (*.*)|*.*"
            dlg.FileName = "売上データ_" & CStr(対象年月) & ".csv"
            dlg.OverwritePrompt = True
            If dlg.ShowDialog() <> DialogResult.OK Then Return False
            Try
                IO.File.WriteAllLines(dlg.FileName, lines, System.Text.Encoding.GetEncoding("shift_jis"))
            Catch ex As Exception
                MsgBox("ファイルを保存できませんでした。" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
                Return False
            End Try
            MsgBox("保存しました。" & vbCrLf & dlg.FileName, MsgBoxStyle.Information)
        End Using
        Return True
    End Function
#End Region

End Class
