' Sets up an address-printing dialog and the data behind it. SetControlProperty fills the filter
' controls: month, base day, period, service buttons, staff, floor and remarks. It also binds the
' grid columns to table column names and lists the twelve print-position labels. InitializeTable
' builds tblRiyosha, whose column names must match those grid bindings, plus an empty copy, a view
' and a staff table. GetData then fills the data by the same residence-mode flag that picks which
' filter panel SetControlProperty shows.
Imports FCLib

Partial Public Class d宛名ラベル印刷
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Which controls appear depends on fc.Is居住モード and fc.Is居宅支援モード, and on license and own-office
    ''' settings, so the visible set differs from one installation to another.
    ''' </summary>
    Private Sub SetControlProperty()
        '対象を選ぶコンボボックスの設定

        c統計情報.MakeCombo基準年月(CmbKijunNengetsu, 0, DateTime.MinValue)
        ' Position 0 is inserted after the month list is built, with a value of Nothing meaning no
        ' month filter; the month MakeCombo基準年月 chose (基準年月) stays chosen.
        Dim 基準年月 As Object = CmbKijunNengetsu.SelectedItem
        CmbKijunNengetsu.Items.Insert(0, New cComboData("（指定なし）", Nothing))
        CmbKijunNengetsu.SelectedItem = 基準年月
        ' CmbKijunbi gets the same month list and the same leading "（指定なし）" entry, but unlike
        ' CmbKijunNengetsu it starts on that no-filter entry.
        c統計情報.MakeCombo基準年月(CmbKijunbi, 0, DateTime.MinValue)
        CmbKijunbi.Items.Insert(0, New cComboData("（指定なし）", Nothing))
        CmbKijunbi.SelectedIndex = 0

        ' Index 0 means no period (value Nothing); indexes 1 to 12 carry the month count as a
        ' string, for example index 3 shows "3ヶ月" with value "3", not the integer 3.
        CmbKikan.Items.Clear()
        CmbKikan.Items.Add(New cComboData("（指定なし）", Nothing))
        For i As Integer = 1 To 12
            CmbKikan.Items.Add(New cComboData(i.ToString + "ヶ月", i.ToString))
        Next
        CmbKikan.SelectedIndex = 0

        ' In residence mode only PnlSelect2 is shown; otherwise pnlSelect1 is shown and the
        ' service controls inside it are decided below.
        If fc.Is居住モード Then
            Me.pnlSelect1.Visible = False
            Me.PnlSelect2.Visible = True
        Else
            Me.pnlSelect1.Visible = True
            Me.PnlSelect2.Visible = False

            If fc.Is居宅支援モード Then
                Me.LblService.Visible = False
                Me.CmbService.Visible = False
                Me.MyBtn居宅.Visible = False
                Me.MyBtn予防.Visible = False
                Me.MyBtn事業.Visible = False
                Me.MyCmbBtn介護医療.Visible = False
            Else
                Me.LblService.Visible = True
                Me.CmbService.Visible = True
                Me.MyBtn居宅.Visible = True
                Me.MyBtn予防.Visible = True
                Me.MyBtn事業.Visible = True
                Me.MyCmbBtn介護医療.Visible = True

                ' The 事業 button is hidden only when all eight own-office keys A1 to A8 equal ""; a
                ' single non-empty key keeps it visible.
                If mCashManager.mJisyaJoho.自己_PK_事業所_A1.Equals("") AndAlso
                    mCashManager.mJisyaJoho.自己_PK_事業所_A2.Equals("") AndAlso
                    mCashManager.mJisyaJoho.自己_PK_事業所_A3.Equals("") AndAlso
                    mCashManager.mJisyaJoho.自己_PK_事業所_A4.Equals("") AndAlso
                    mCashManager.mJisyaJoho.自己_PK_事業所_A5.Equals("") AndAlso
                    mCashManager.mJisyaJoho.自己_PK_事業所_A6.Equals("") AndAlso
                    mCashManager.mJisyaJoho.自己_PK_事業所_A7.Equals("") AndAlso
                    mCashManager.mJisyaJoho.自己_PK_事業所_A8.Equals("") Then
                    Me.MyBtn事業.Visible = False
                End If

                ' Even outside 居宅支援 mode, the 介護医療 button stays hidden unless m認証 reports 医療訪問看護.
                If m認証.Is医療訪問看護 = False Then
                    Me.MyCmbBtn介護医療.Visible = False
                End If
            End If

        End If

        '担当者のコンボボックス設定
        CmbTantosha.Items.Clear()
        ' "(全員)" becomes index 0 of the staff combo before SetServiceList runs.
        CmbTantosha.Items.Add("(全員)")
        SetServiceList()

        ' All three service toggle buttons start unselected.
        MyBtn居宅._MyIs選択状態 = False
        MyBtn予防._MyIs選択状態 = False
        MyBtn事業._MyIs選択状態 = False

        With MyCmbBtn介護医療
            ._MyIs非選択状態なし = True
            ._MyIsクリックのトグル条件に非選択状態あり = True
            ._MyIs非選択状態なし = False

            ' When nothing is chosen the button shows "介護と医療" in the 医療訪問看護 colors; choosing an
            ' item gives the value "kaigo" or "iryo", and SelectedIndex -1 starts it with neither
            ' chosen.
            ._My非選択_表面色 = mAdo_Welnolio.医療訪問看護_ボタン表面色
            ._My非選択_明影色 = mAdo_Welnolio.医療訪問看護_ボタン左上色
            ._My非選択_暗影色 = mAdo_Welnolio.医療訪問看護_ボタン右下色
            ._My非選択_文字色 = Color.Black
            ._My非選択時_文字列 = "介護と医療"
            .Items = New List(Of cComboData)({New cComboData("介護のみ", "kaigo"), New cComboData("医療のみ", "iryo")})
            .SelectedIndex = -1

        End With


        GetIni()

        '部屋選択セット
        Dim rs As cAdo = fc.AdoObj_Seq
        Dim sql As String
        Dim wstr As String

        ' DISTINCT covers 備考 too, so one floor can come back several times with different remarks;
        ' the Contains checks below keep each floor and each remark once. 階 is the single second
        ' character of コード.
        sql = "SELECT DISTINCT レコード削除情報, SUBSTRING(コード, 2, 1) AS 階, 棟名, 棟コード, 備考 FROM M_登録情報_部屋 WHERE (レコード削除情報 IS NULL)" & _
            " ORDER BY 棟コード, SUBSTRING(コード, 2, 1)"
        rs.GetRs(sql)

        cmbフロア.Items.Clear()
        cmbフロア.Items.Add("(全フロア)")
        cmb備考ユニット名等.Items.Clear()
        cmb備考ユニット名等.Items.Add("(全て)")
        Do Until rs.EOF

            ' 棟コード 1 is treated as 別館 and every other code as 本館. Each building's "(…全フロア)" entry
            ' is added the first time that building appears. Because rows are ordered by 棟コード,
            ' codes 0 and 1 give "(全フロア)", "(本館全フロア)", "本館 1階"…, "(別館全フロア)", "別館 1階"….
            If rs.GetInt("棟コード").Equals(1) Then
                If cmbフロア.Items.Contains("(別館全フロア)") = False Then
                    cmbフロア.Items.Add("(別館全フロア)")
                End If
                wstr = "別館 " & rs.GetInt("階") & "階"
            Else
                '本館処理
                If cmbフロア.Items.Contains("(本館全フロア)") = False Then
                    cmbフロア.Items.Add("(本館全フロア)")
                End If

                wstr = "本館 " & rs.GetInt("階") & "階"
            End If

            If cmbフロア.Items.Contains(wstr) = False Then
                cmbフロア.Items.Add(wstr)
            End If

            '備考
            If rs.GetString("備考").Equals("") = False Then
                If cmb備考ユニット名等.Items.Contains(rs.GetString("備考")) = False Then
                    cmb備考ユニット名等.Items.Add(rs.GetString("備考"))
                End If
            End If

            rs.MoveNext()

        Loop

        ' Both combos start on their "all" entry at index 0.
        cmbフロア.SelectedItem = cmbフロア.Items(0)
        cmb備考ユニット名等.SelectedItem = cmb備考ユニット名等.Items(0)

        With DgvRiyosha
            ' Only the designed columns below are bound (a generated column per table column would show them all).
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
        End With

        ' Each DataPropertyName must equal a column name created in InitializeTable; a misspelt
        ' name leaves that grid column without data. Only 宛名, 郵便番号 and 印刷住所 of each addressee are
        ' shown.
        ClmSelect.DataPropertyName = "選択"
        ClmName.DataPropertyName = "利用者名"
        ClmKana.DataPropertyName = "カナ名"
        ClmAtena_Seikyusaki.DataPropertyName = "宛名_請求先"
        ClmYubinBango_Seikyusaki.DataPropertyName = "郵便番号_請求先"
        ClmJusho_Seikyusaki.DataPropertyName = "印刷住所_請求先"
        ClmAtena_Riyosha.DataPropertyName = "宛名_利用者"
        ClmYubinBango_Riyosha.DataPropertyName = "郵便番号_利用者"
        ClmJusho_Riyosha.DataPropertyName = "印刷住所_利用者"
        ClmAtena_Renrakusaki1.DataPropertyName = "宛名_連絡先１"
        ClmYubinBango_Renrakusaki1.DataPropertyName = "郵便番号_連絡先１"
        ClmJusho_Renrakusaki1.DataPropertyName = "印刷住所_連絡先１"
        ClmAtena_Renrakusaki2.DataPropertyName = "宛名_連絡先２"
        ClmYubinBango_Renrakusaki2.DataPropertyName = "郵便番号_連絡先２"
        ClmJusho_Renrakusaki2.DataPropertyName = "印刷住所_連絡先２"
        ClmAtena_Renrakusaki3.DataPropertyName = "宛名_連絡先３"
        ClmYubinBango_Renrakusaki3.DataPropertyName = "郵便番号_連絡先３"
        ClmJusho_Renrakusaki3.DataPropertyName = "印刷住所_連絡先３"




        ' The button starts with the "check everyone" caption before SetKensu is called.
        btnSelect.Text = "全員にチェックを入れる"
        SetKensu()

        ' Label order matters: list index 0 holds LblPrint1 and index 11 holds LblPrint12.
        ' SetPrintPosition(1) is called only after all twelve are added.
        lstStartPosition = New List(Of Label)
        lstStartPosition.Add(Me.LblPrint1)
        lstStartPosition.Add(Me.LblPrint2)
        lstStartPosition.Add(Me.LblPrint3)
        lstStartPosition.Add(Me.LblPrint4)
        lstStartPosition.Add(Me.LblPrint5)
        lstStartPosition.Add(Me.LblPrint6)
        lstStartPosition.Add(Me.LblPrint7)
        lstStartPosition.Add(Me.LblPrint8)
        lstStartPosition.Add(Me.LblPrint9)
        lstStartPosition.Add(Me.LblPrint10)
        lstStartPosition.Add(Me.LblPrint11)
        lstStartPosition.Add(Me.LblPrint12)

        SetPrintPosition(1)

    End Sub

    ''' <summary>
    ''' Each of the five addressees (請求先, 利用者, 連絡先１ to ３) gets the same seven string columns: 宛名,
    ''' 郵便番号, 印刷住所, 都道府県, 市区町村, 住所1 and 住所2, so 35 address columns in all.
    ''' </summary>
    Private Sub InitializeTable()
        tblRiyosha = New DataTable

        With tblRiyosha.Columns
            .Add("選択", GetType(Boolean))
            .Add("FK_利用者", GetType(String))
            .Add("利用者名", GetType(String))
            .Add("カナ名", GetType(String))
            .Add("宛名_請求先", GetType(String))
            .Add("郵便番号_請求先", GetType(String))
            .Add("印刷住所_請求先", GetType(String))
            .Add("都道府県_請求先", GetType(String))
            .Add("市区町村_請求先", GetType(String))
            .Add("住所1_請求先", GetType(String))
            .Add("住所2_請求先", GetType(String))
            .Add("宛名_利用者", GetType(String))
            .Add("郵便番号_利用者", GetType(String))
            .Add("印刷住所_利用者", GetType(String))
            .Add("都道府県_利用者", GetType(String))
            .Add("市区町村_利用者", GetType(String))
            .Add("住所1_利用者", GetType(String))
            .Add("住所2_利用者", GetType(String))
            .Add("宛名_連絡先１", GetType(String))
            .Add("郵便番号_連絡先１", GetType(String))
            .Add("印刷住所_連絡先１", GetType(String))
            .Add("都道府県_連絡先１", GetType(String))
            .Add("市区町村_連絡先１", GetType(String))
            .Add("住所1_連絡先１", GetType(String))
            .Add("住所2_連絡先１", GetType(String))
            .Add("宛名_連絡先２", GetType(String))
            .Add("郵便番号_連絡先２", GetType(String))
            .Add("印刷住所_連絡先２", GetType(String))
            .Add("都道府県_連絡先２", GetType(String))
            .Add("市区町村_連絡先２", GetType(String))
            .Add("住所1_連絡先２", GetType(String))
            .Add("住所2_連絡先２", GetType(String))
            .Add("宛名_連絡先３", GetType(String))
            .Add("郵便番号_連絡先３", GetType(String))
            .Add("印刷住所_連絡先３", GetType(String))
            .Add("都道府県_連絡先３", GetType(String))
            .Add("市区町村_連絡先３", GetType(String))
            .Add("住所1_連絡先３", GetType(String))
            .Add("住所2_連絡先３", GetType(String))

            ' The remaining columns are not shown in the grid; they hold the service, 医療 and staff
            ' values the filters compare against.
            .Add("居宅", GetType(String))
            .Add("予防", GetType(String))
            .Add("事業", GetType(String))
            .Add("医療", GetType(Boolean))
            .Add("担当者", GetType(String))
            .Add("担当者コード", GetType(String))

            ' Floors are fixed at 1 to 9 per building: 18 Boolean floor flags, 18 matching remark
            ' columns, and three all-floor remark columns.
            .Add("有効", GetType(Boolean))
            .Add("本館1階", GetType(Boolean))
            .Add("本館2階", GetType(Boolean))
            .Add("本館3階", GetType(Boolean))
            .Add("本館4階", GetType(Boolean))
            .Add("本館5階", GetType(Boolean))
            .Add("本館6階", GetType(Boolean))
            .Add("本館7階", GetType(Boolean))
            .Add("本館8階", GetType(Boolean))
            .Add("本館9階", GetType(Boolean))
            .Add("別館1階", GetType(Boolean))
            .Add("別館2階", GetType(Boolean))
            .Add("別館3階", GetType(Boolean))
            .Add("別館4階", GetType(Boolean))
            .Add("別館5階", GetType(Boolean))
            .Add("別館6階", GetType(Boolean))
            .Add("別館7階", GetType(Boolean))
            .Add("別館8階", GetType(Boolean))
            .Add("別館9階", GetType(Boolean))
            .Add("本館1階備考", GetType(String))
            .Add("本館2階備考", GetType(String))
            .Add("本館3階備考", GetType(String))
            .Add("本館4階備考", GetType(String))
            .Add("本館5階備考", GetType(String))
            .Add("本館6階備考", GetType(String))
            .Add("本館7階備考", GetType(String))
            .Add("本館8階備考", GetType(String))
            .Add("本館9階備考", GetType(String))
            .Add("別館1階備考", GetType(String))
            .Add("別館2階備考", GetType(String))
            .Add("別館3階備考", GetType(String))
            .Add("別館4階備考", GetType(String))
            .Add("別館5階備考", GetType(String))
            .Add("別館6階備考", GetType(String))
            .Add("別館7階備考", GetType(String))
            .Add("別館8階備考", GetType(String))
            .Add("別館9階備考", GetType(String))
            .Add("全フロア備考", GetType(String))
            .Add("本館全フロア備考", GetType(String))
            .Add("別館全フロア備考", GetType(String))
        End With

        ' Copy runs while tblRiyosha has no rows, so tblRiyoshaORG holds the same schema with no
        ' data.
        tblRiyoshaORG = tblRiyosha.Copy()

        ' The view wraps tblRiyosha itself, not the copy, so rows added to tblRiyosha later appear
        ' in it.
        vwRiyosha = New DataView(tblRiyosha)

        tblTantosha = New DataTable

        With tblTantosha.Columns
            .Add("職員コード", GetType(String))
            .Add("氏名", GetType(String))
            .Add("カナ名", GetType(String))
        End With

    End Sub

    ''' <summary>
    ''' The same fc.Is居住モード flag that chose the filter panel in SetControlProperty picks the loader
    ''' here.
    ''' </summary>
    Private Sub GetData()

        If fc.Is居住モード Then
            GetData居住()
        Else
            GetData支援提供()
        End If

    End Sub

End Class
