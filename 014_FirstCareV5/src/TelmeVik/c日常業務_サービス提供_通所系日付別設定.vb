' Builds the per-day list of day-service users and the filter controls around it. The constructor
' creates the form, picks the target date, chooses the old or new extra-service list for that
' date's era, and sets up the service-type combo and grid columns. It then loads data for that one
' date. Loading walks every cached user over the date range and keeps one record for each user-day
' with a day service, adding insurance details and a tooltip. It also collects start times and
' attendance values, which refill the start-time and attendance combos. Changing either combo
' calls Reload画面上のリスト, which redraws the grid and the note label.
Option Strict Off
Option Explicit On

Imports FirstCareV5
Imports FCLib


Partial Public Class c日常業務_サービス提供_通所系日付別設定
    Inherits c一覧表示_基本クラス


    ''' <summary>
    ''' Loads the records for the single date _p対象年月日 and rebuilds the start-time and attendance
    ''' filters from them. The start-time item selected before the rebuild is captured first, so it
    ''' can be reselected if its key still appears in the new data.
    ''' </summary>
    Private Sub s_create対象年月日_データ()

        Dim pSql開始時間 As New cSqlString  'where条件
        Dim s開始時間 As cComboData = CType(クライアントForm.cmb開始時間.SelectedItem, cComboData)
        Dim pSql出欠席 As New cSqlString  'where条件

        ' The start and end dates are the same, so only one day is loaded. Passing False includes
        ' users that are not IsYuko as well.
        s_create対象年月日_データ(_p対象年月日, _p対象年月日, False, _p全利用者データ_リスト, _p表示用_利用者データ_リスト, pSql開始時間, pSql出欠席)

        With クライアントForm.cmb開始時間
            ' The handler is detached while the items are replaced. Clearing and reselecting would
            ' otherwise fire cmb開始時間Click and reload the grid several times. It is reattached at
            ' the end of this block.
            RemoveHandler .SelectedIndexChanged, AddressOf cmb開始時間Click
            Dim selItem As cComboData = Nothing
            .Items.Clear()
            .Items.Add(New cComboData("(無指定)", ""))
            Array.Sort(pSql開始時間.List)
            For Each s As String In pSql開始時間.List
                ' The display text is the full-width time with "～" added, while the key stays as
                ' collected, so "09:30" shows as "０９：３０～" with key "09:30". The key is what gets
                ' compared with the previous selection.
                Dim cd As New cComboData(StrConv(s, VbStrConv.Wide) & "～", s)
                .Items.Add(cd)
                If s開始時間 IsNot Nothing AndAlso s開始時間.内部キー = s Then
                    selItem = cd
                End If
            Next
            ' If the previous start time is absent from this date's data, the selection falls back
            ' to index 0, "(無指定)".
            If selItem IsNot Nothing Then
                .SelectedItem = selItem
            Else
                .SelectedIndex = 0
            End If
            AddHandler .SelectedIndexChanged, AddressOf cmb開始時間Click
        End With

        With クライアントForm.cmb出欠席
            ' Same detach, refill, reattach pattern as the start-time combo. Here the selection is
            ' always reset to "(無指定)" rather than restored.
            RemoveHandler .SelectedIndexChanged, AddressOf cmb出欠席Click
            .Items.Clear()
            .Items.Add(New cComboData("(無指定)", ""))
            Array.Sort(pSql出欠席.List)
            For Each s As String In pSql出欠席.ExtraList
                ' Display text and key are both the narrow form of the collected attendance value.
                Dim cd As New cComboData(StrConv(s, VbStrConv.Narrow), StrConv(s, VbStrConv.Narrow))
                .Items.Add(cd)
            Next
            .SelectedIndex = 0
            AddHandler .SelectedIndexChanged, AddressOf cmb出欠席Click
        End With

        ' The grid is redrawn once here, after both combos are settled, because their handlers
        ' were detached during the refill.
        Reload画面上のリスト(False)

    End Sub

    ''' <summary>
    ''' Fills the all-users list with one record for each user and day in the inclusive range where
    ''' f_Create本日の通所系サービス_利用者 returns a record. It adds each record's start time to pSql開始時間 and
    ''' its attendance entry to pSql出欠席. Both lists must already exist, because they are cleared
    ''' first. The display list is only cleared here, not filled.
    ''' </summary>
    Private Sub s_create対象年月日_データ(p開始年月日 As Date, p終了年月日 As Date, pIsYukoRiyosyaOnly As Boolean,
                                   ByRef p全利用者データ_リスト As List(Of c通所系日付別設定DataSet),
                                   ByRef p表示用_利用者データ_リスト As List(Of c通所系日付別設定DataSet),
                                   ByRef pSql開始時間 As cSqlString,
                                   ByRef pSql出欠席 As cSqlString)

        p全利用者データ_リスト.Clear()
        p表示用_利用者データ_リスト.Clear()

        ' Record data for the whole range is prepared before any per-user record is created.
        c通所系日付別設定DataSet.s_Create記録データ_リスト(p開始年月日, p終了年月日)

        For Each cr As cCashRiyosya In mCashManager.mRiyosya
            If cr Is Nothing Then Continue For
            ' When pIsYukoRiyosyaOnly is True, users that are not IsYuko are skipped. The
            ' no-argument overload passes False.
            If pIsYukoRiyosyaOnly AndAlso Not cr.IsYuko Then Continue For

            Dim d対象日 As Date = p開始年月日
            ' Both ends are inclusive, so equal start and end dates give exactly one pass per
            ' user.
            Do While d対象日 <= p終了年月日
                Dim ds As c通所系日付別設定DataSet = c通所系日付別設定DataSet.f_Create本日の通所系サービス_利用者(cr, d対象日)
                ' Nothing means the user has no day service on that date, and no row is added.
                If ds IsNot Nothing Then
                    p全利用者データ_リスト.Add(ds)

                    Dim s開始時間 As String = ds.開始終了時間
                    ' Only the part cut at "-" from the start–end time text is collected as the
                    ' start time.
                    s開始時間 = fc.s文字関係.Mid_指定文字直前まで(s開始時間, "-")
                    pSql開始時間.Add(s開始時間, True, "", ",", "")

                    Dim hk As cCashHokensyo = cr.GetHokensyoInf(d対象日, True, "")
                    With ds
                        .Is予防 = hk.IsYobo
                        .Is事業対象者 = hk.IsJigyoTaisyo
                        .要介護度 = hk.Yokaigodo

                        Dim s事業所ID As String = ""
                        Dim s事業所名 As String = ""
                        Dim s担当ケアマネ As String = ""
                        ' The care-manager office is looked up by the number stored in
                        ' SiteiJigyosyoNo43_Jno, first under type 43. For preventive (IsYobo)
                        ' users, the lookup is retried under type 46 when the first finds no
                        ' office ID.
                        mCashManager.Get_サービス事業所情報_JigyosyoNo(43, hk.SiteiJigyosyoNo43_Jno, s事業所ID, s事業所名, False, "", "", True)
                        If "" = s事業所ID AndAlso hk.IsYobo Then
                            mCashManager.Get_サービス事業所情報_JigyosyoNo(46, hk.SiteiJigyosyoNo43_Jno, s事業所ID, s事業所名, False, "", "", True)
                        End If

                        s担当ケアマネ = hk.SiteiJigyosyoNo43_Tanto
                        ' The stored care-manager text is kept only for another office
                        ' (IsTajigyosyo). Otherwise it is replaced by the assigned staff member's
                        ' name and mobile number, taken from cr.TantosyaId.
                        If Not hk.IsTajigyosyo Then
                            Dim 職員 As cデータ_ログイン = mCashManager.Get職員情報(cr.TantosyaId)
                            s担当ケアマネ = 職員.Sei & " " & 職員.Mei & " 携帯TEL：" & 職員.KeitaiTel
                        End If

                        Dim s利用者TEL As String = cr.TEL
                        ' The home number falls back to the mobile number when empty. The contact
                        ' number below follows the same rule.
                        If "" = s利用者TEL Then s利用者TEL = cr.TEL_keitai
                        Dim s連絡先TEL As String = cr.Renraku1_TEL
                        If "" = s連絡先TEL Then s連絡先TEL = cr.Renraku1_TEL_Keitai

                        ' The tooltip has four lines separated by vbCr: name with care level,
                        ' phone numbers, care-manager office, and attending doctor.
                        .ツールチップ_利用者名 = "" & cr.simei & "【" & .要介護度 & "】" & vbCr &
                            "利用者TEL：" & s利用者TEL & " <" & cr.Renraku1_Kankei & ">連絡先TEL：" & s連絡先TEL & vbCr &
                            "居宅介護支援事業所名：" & hk.SiteiJigyosyoNo43_Jno & " " & s事業所名 & " 担当ケアマネ：" & s担当ケアマネ & vbCr &
                            "主治医 氏名：" & cr.Syujii_Simei & " TEL：" & cr.Syujii_TEL

                        ' The record-type name from f_Get記録区分 is added to the list. The first line
                        ' of 出欠席 (up to vbCr) goes as the extra value, which the attendance combo
                        ' later reads through ExtraList.
                        pSql出欠席.Add(en.enumToString(.f_Get記録区分(Nothing, Nothing, Nothing), True), True, "'", ",", fc.s文字関係.Mid_指定文字直前まで(.出欠席, vbCr))
                    End With
                End If
                ' Advances one day; the loop ends once the date passes p終了年月日.
                d対象日 = d対象日.AddDays(1)
            Loop
        Next

    End Sub

    ''' <summary>
    ''' Both filter combos only trigger a redraw. The filtering itself happens in the reload path.
    ''' </summary>
    Private Sub cmb開始時間Click(sender As Object, e As EventArgs)
        Reload画面上のリスト(False)
    End Sub

    Private Sub cmb出欠席Click(sender As Object, e As EventArgs)
        Reload画面上のリスト(False)
    End Sub

    ''' <summary>
    ''' Redraws the grid, refreshes the functional-training master cache, then shows the "today's
    ''' note not entered" label only when get本日のお便り設定状態 returns True. The label text is the message
    ''' that function returns through sMessage.
    ''' </summary>
    Public Overrides Sub Reload画面上のリスト(Optional isRenew As Boolean = False)
        s_show一覧全データ_再表示()
        cデータ_機能訓練記録02_詳細.CreateCashList機能訓練マスター()

        Dim sMessage As String = String.Empty
        クライアントForm.lbl本日のおたより_未入力.Visible = get本日のお便り設定状態(_p表示用_利用者データ_リスト, _p対象年月日, sMessage)
        クライアントForm.lbl本日のおたより_未入力.Text = sMessage
    End Sub

    ''' <summary>
    ''' Order matters here. s_initControls sets _p対象年月日, and s_initView needs it to pick the old or
    ''' new extra-service list. The grid column setup needs that list's count. s_initView also
    ''' creates both user lists, which the data build clears.
    ''' </summary>
    Public Sub New()  ' クライアントからcのコンストラクタが、本処理が完成するまでは呼ばないこと。
        ' The base constructor runs before the form exists, so nothing here can reach クライアントForm
        ' until the next line.
        MyBase.New()


        クライアントForm = New f日常業務_サービス提供_通所日付別設定
        ' The shared base date is set to today before s_initControls reads it back to choose
        ' _p対象年月日.
        mFirstCare_共通情報.Selected付帯サービス_基準年月日 = fc.d日付関係.当日(False)

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        s_initControls()

        s_initView()


        s_create対象年月日_データ()
    End Sub

    Private Function f_getColor日常業務背景色() As Color
        Return Run.Get背景色と枠色(Run.MajorNo)
    End Function

    ''' <summary>
    ''' Colors the header labels, clears the count text, and fixes _p対象年月日. It then fills the
    ''' service-type combo, which depends on that date, and wires the control events. The start-time
    ''' and attendance combos are wired later, in s_create対象年月日_データ.
    ''' </summary>
    Private Sub s_initControls()

        With クライアントForm
            .lbl対象日.BackColor = f_getColor日常業務背景色()

            .zBase合計.BackColor = f_getColor日常業務背景色()

            .lbl画面別_対象XX件数.BackColor = f_getColor日常業務背景色()
            .lbl画面別_対象XX件数.Text = ""

            .lbl表示件数.BackColor = Run.Get背景色と枠色(Run.MajorNo)


            Dim d日付 As Date = mFirstCare_共通情報.Selected付帯サービス_基準年月日
            ' A null base date becomes today. A base date that is the 1st of the current month is
            ' also replaced by today, while the 1st of an earlier month is kept.
            If isNullDate(d日付) Then
                d日付 = fc.d日付関係.当日(False)
            Else
                If fc.d日付関係.西暦YM_Int(d日付) = fc.d日付関係.西暦YM_Int(fc.d日付関係.当日(False)) Then
                    If 1 = fc.d日付関係.日付D_Int(d日付) Then
                        d日付 = fc.d日付関係.当日(False)
                    End If
                End If
            End If
            _p対象年月日 = d日付
            クライアントForm.My日付表示パネル1._My日付 = fc.d日付関係.当日(False)

            s_initCmbサービス種類選択()
        End With
        s_addHandler()
    End Sub
    ''' <summary>
    ''' When any of types 15/65, 78 or 72/74 is authorised, the guide text is changed to mention
    ''' functional-training additions as well as bathing.
    ''' </summary>
    Private Sub s_initCmbサービス種類選択()
        Dim is通所系サービス利用あり As Boolean = False

        addItem_cmbサービス種類選択(is通所系サービス利用あり)

        If is通所系サービス利用あり = True Then
            クライアントForm.lblガイドメッセージ.Text = Replace(クライアントForm.lblガイドメッセージ.Text, "入浴加算", "入浴・機能訓練加算")
        End If

    End Sub

    ''' <summary>
    ''' Adds combo items in a fixed order, with keys "0" for all and "2" or "3" for type 15 or 78
    ''' together with the A-codes. Key "1" is for all A-type services, followed by the single codes.
    ''' is通所系サービス利用あり is set only by types 15/65, 78 or 72/74, not by A5–A8, 16 or 99.
    ''' </summary>
    Private Sub addItem_cmbサービス種類選択(ByRef is通所系サービス利用あり As Boolean)
        Dim is通所A5 As Boolean = False
        Dim is通所A6 As Boolean = False
        Dim is通所A7 As Boolean = False
        Dim is通所A8 As Boolean = False

        With クライアントForm.cmbサービス種類選択
            .Items.Clear()
            .Items.Add(New cComboData("（すべて）", "0"))
            .SelectedIndex = 0

            ' True only for dates before the first day of that month. s_init付帯サービス uses the
            ' matching ">=" test, so both pick the same era.
            Dim is201910以前 As Boolean = _p対象年月日 < fc.d日付関係.西暦YM_Int2Date月初(201910)

            Dim 認証されているサービス As String = c通所系日付別設定DataSet.f_MakeSQL_自社サービス種類と事業所(is201910以前, True)

            ' The codes are matched in their quoted form, as they appear in the SQL fragment
            ' returned above.
            is通所A5 = 認証されているサービス.Contains("'A5'")
            is通所A6 = 認証されているサービス.Contains("'A6'")
            is通所A7 = 認証されているサービス.Contains("'A7'")
            is通所A8 = 認証されているサービス.Contains("'A8'")

            If 認証されているサービス.Contains("'15'") OrElse
                    認証されているサービス.Contains("'65'") Then

                If is通所A5 OrElse is通所A6 OrElse
                        is通所A7 OrElse is通所A8 Then
                    .Items.Add(New cComboData(c請求_基本.Getサービス種類名称("15", en.Getサービス種類名称_オプション.番号なし, False) & "（すべて）", "2"))
                End If
                .Items.Add(New cComboData(c請求_基本.Getサービス種類名称("15", en.Getサービス種類名称_オプション.番号なし, False), "15"))

                is通所系サービス利用あり = True
            End If
            If 認証されているサービス.Contains("'78'") Then

                If is通所A5 OrElse is通所A6 OrElse
                        is通所A7 OrElse is通所A8 Then
                    .Items.Add(New cComboData(c請求_基本.Getサービス種類名称("78", en.Getサービス種類名称_オプション.番号なし, False) & "（すべて）", "3"))
                End If
                .Items.Add(New cComboData(c請求_基本.Getサービス種類名称("78", en.Getサービス種類名称_オプション.番号なし, False), "78"))

                is通所系サービス利用あり = True
            End If
            If 認証されているサービス.Contains("'72'") OrElse
                 認証されているサービス.Contains("'74'") Then
                .Items.Add(New cComboData(c請求_基本.Getサービス種類名称("72", en.Getサービス種類名称_オプション.番号なし, False), "72"))
                is通所系サービス利用あり = True
            End If

            ' Each flag converts to 1 or 0, so A5 and A7 together give 2 and the "all A-type
            ' services" item is added. A single A-code gives 1, and the item is skipped.
            If Convert.ToInt32(is通所A5) + Convert.ToInt32(is通所A6) + Convert.ToInt32(is通所A7) + Convert.ToInt32(is通所A8) >= 2 Then
                .Items.Add(New cComboData("通所型サービス（すべて）", "1"))
            End If
            If is通所A5 = True Then
                .Items.Add(New cComboData(c請求_基本.Getサービス種類名称("A5", en.Getサービス種類名称_オプション.番号なし, False), "A5"))
            End If
            If is通所A6 = True Then
                .Items.Add(New cComboData(c請求_基本.Getサービス種類名称("A6", en.Getサービス種類名称_オプション.番号なし, False), "A6"))
            End If
            If is通所A7 = True Then
                .Items.Add(New cComboData(c請求_基本.Getサービス種類名称("A7", en.Getサービス種類名称_オプション.番号なし, False), "A7"))
            End If
            If is通所A8 = True Then
                .Items.Add(New cComboData(c請求_基本.Getサービス種類名称("A8", en.Getサービス種類名称_オプション.番号なし, False), "A8"))
            End If

            If 認証されているサービス.Contains("'16'") OrElse
                     認証されているサービス.Contains("'66'") Then
                .Items.Add(New cComboData(c請求_基本.Getサービス種類名称("16", en.Getサービス種類名称_オプション.番号なし, False), "16"))

            End If

            ' Type 99 is listed only when the list for the current era has at least one valid
            ' entry.
            If 認証されているサービス.Contains("'99'") Then
                Dim 保証期間内OrNot As IEnumerable(Of cデータ_登録_保険外サービスBase) = Nothing
                If is201910以前 Then
                    保証期間内OrNot = mCashManager.mHokengaiService.Where(Function(pData) pData.有効フラグ)
                Else
                    保証期間内OrNot = mCashManager.mHokengaiService_201910.Where(Function(pData) pData.有効フラグ)
                End If
                Dim iCount As Integer = 保証期間内OrNot.Count

                If iCount > 0 Then
                    .Items.Add(New cComboData(c請求_基本.Getサービス種類名称("99", en.Getサービス種類名称_オプション.番号なし, False), "99"))
                End If
            End If

        End With
    End Sub

    ''' <summary>
    ''' Sets up extra services, grid and column headers in that order. The grid step reads the
    ''' extra-service list that s_init付帯サービス chooses.
    ''' </summary>
    Private Sub s_initView()

        s_init付帯サービス()

        s_initDataGridView()


        s_init列ヘッダ()

        ' Both must exist before s_create対象年月日_データ runs, because that method calls Clear on them.
        _p全利用者データ_リスト = New List(Of c通所系日付別設定DataSet)
        _p表示用_利用者データ_リスト = New List(Of c通所系日付別設定DataSet)

    End Sub

    Private Sub s_initDataGridView()
        With クライアントForm.view日付別利用者一覧
            .BackgroundColor = Color.FromArgb(CType(CType(249, Integer), Byte), CType(CType(253, Integer), Byte), CType(CType(255, Integer), Byte))
            .Rows.Clear()
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect

            .ColumnHeadersVisible = False
            .RowHeadersVisible = False

            .Columns("開始終了時間").Frozen = True
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False

            For Each col As DataGridViewColumn In .Columns
                col.Resizable = DataGridViewTriState.False
                col.AutoSizeMode = DataGridViewAutoSizeColumnMode.None

                If is表示列_By初期値情報(col.Name) = False Then

                    ''クライアントDGVではcDGVのコードが実行されないので、ここで初期化する
                    col.Visible = False

                Else
                    If 0 < InStr(col.Name, "付帯サービス") Then

                        ' The column number comes from its last two characters, so a name ending
                        ' in "03" gives 3. With two extra services, that column is hidden.
                        Dim iNo As Integer = Val(Mid(col.Name, Len(col.Name) - 1))

                        If iNo <= _p通所系保険外サービス_リスト.Count Then
                            col.Visible = True
                        Else
                            col.Visible = False
                        End If

                    End If
                End If
            Next

        End With
    End Sub
    ''' <summary>
    ''' Decides whether a column is shown. Three rules first hide column groups whose service types
    ''' have no authorised office. Columns outside the record, bathing, training, adjustment and
    ''' extra-service groups are then always shown. The rest follow a Boolean setting found by
    ''' reflection in m初期値情報.
    ''' </summary>
    Private Function is表示列_By初期値情報(colName As String) As Boolean
        Dim is通所総合_単位ありOrNot As Boolean =
            (mCashManager.認証適用後のサービス種類別自社FK_事業所List(15) <> "" OrElse
            mCashManager.認証適用後のサービス種類別自社FK_事業所List(65) <> "")

        Dim is通所リハビリOrNot As Boolean =
            (mCashManager.認証適用後のサービス種類別自社FK_事業所List(16) <> "" OrElse
            mCashManager.認証適用後のサービス種類別自社FK_事業所List(66) <> "")

        Dim is地域密着_単位ありOrNot As Boolean =
            (mCashManager.認証適用後のサービス種類別自社FK_事業所List(72) <> "" OrElse
            mCashManager.認証適用後のサービス種類別自社FK_事業所List(74) <> "")

        Dim is地域密着型通所介護OrNot As Boolean =
            (mCashManager.認証適用後のサービス種類別自社FK_事業所List(78) <> "")

        ' With none of types 15/65, 16/66 or 78, columns for multi-service, group activity and
        ' motor-function items are hidden. Only the first two names are compared in full-width
        ' form.
        If is通所総合_単位ありOrNot = False AndAlso
            is通所リハビリOrNot = False AndAlso
            is地域密着型通所介護OrNot = False Then
            If 0 < InStr(StrConv(colName, VbStrConv.Wide), "複数サービス") OrElse
            0 < InStr(StrConv(colName, VbStrConv.Wide), "グループ活動") OrElse
            0 < InStr(colName, "運動器機能") Then

                Return False
            End If
        End If

        ' Rehabilitation-specific columns are hidden unless type 16 or 66 has an authorised
        ' office.
        If is通所リハビリOrNot = False Then
            If 0 < InStr(StrConv(colName, VbStrConv.Wide), "理学療法士") OrElse
            0 < InStr(StrConv(colName, VbStrConv.Wide), "リハマネ") OrElse
            0 < InStr(StrConv(colName, VbStrConv.Wide), "短期集中リハ") OrElse
            0 < InStr(StrConv(colName, VbStrConv.Wide), "重度療養") OrElse
            0 < InStr(StrConv(colName, VbStrConv.Wide), "訪問指導") OrElse
            0 < InStr(StrConv(colName, VbStrConv.Wide), "個別リハ") Then

                Return False
            End If
        End If

        If is通所総合_単位ありOrNot = False AndAlso
            is地域密着_単位ありOrNot = False AndAlso
            is地域密着型通所介護OrNot = False Then
            If 0 < InStr(StrConv(colName, VbStrConv.Wide), "機能訓練") OrElse
            0 < InStr(StrConv(colName, VbStrConv.Wide), "グループ活動") Then

                Return False
            End If
        End If

        ' The empty Then branch is deliberate. Names in these groups, and 付帯サービス names, skip the
        ' early True and go on to the settings lookup.
        If 0 < InStr(colName, "記録_") OrElse
            0 < InStr(colName, "入浴記録") OrElse
            0 < InStr(colName, "機能訓練記録") OrElse
            0 < InStr(colName, "加減算_") Then
        Else

            ' The "<" comparison is evaluated before "= False", so this reads as "the name does
            ' not contain 付帯サービス".
            If 0 < InStr(colName, "付帯サービス") = False Then
                Return True
            End If
        End If

        ' The lookup key is normally the first two characters of the name. For vital-sign and
        ' meal-intake columns, it is everything after the first "_" instead.
        Dim LEFT2 As String = Mid(colName, 1, 2)

        If 0 < InStr(colName, "バイタル記録") OrElse
                0 < InStr(colName, "食事摂取記録") Then
            LEFT2 = Mid(colName, (InStr(colName, "_") + 1))
        End If

        ' The first public field whose name contains both the prefix and the key decides the
        ' result. GetFields returns fields in no guaranteed order, so a key found in several field
        ' names depends on reflection order.
        For Each myInfo As System.Reflection.FieldInfo In GetType(cデータ_登録_初期値情報).GetFields
            If 0 < InStr(myInfo.Name, "通所日付別設定_表示有無_") Then
                If 0 < InStr(myInfo.Name, LEFT2) Then
                    Return CBool(myInfo.GetValue(mCashManager.m初期値情報))
                End If
            End If

        Next

        ' No matching setting means the column is hidden.
        Return False
    End Function


    ''' <summary>
    ''' Builds old-format and new-format lists of valid extra services that apply to at least one of
    ''' types 15, 16, 72 or 78, skipping null entries. It then picks the one matching _p対象年月日's era
    ''' as _p通所系保険外サービス_リスト.
    ''' </summary>
    Private Sub s_init付帯サービス()

        _p通所系保険外サービス_リスト_新 = New List(Of cデータ_登録_保険外サービスBase)
        _p通所系保険外サービス_リスト_旧 = New List(Of cデータ_登録_保険外サービスBase)

        Dim Sv旧() As cデータ_登録_保険外サービス = mCashManager.mHokengaiService
        Dim Sv新() As cデータ_登録_保険外サービス_201910 = mCashManager.mHokengaiService_201910
        For Each Sv As cデータ_登録_保険外サービス In Sv旧
            If Sv Is Nothing Then Continue For
            If Not Sv.有効フラグ Then Continue For
            If Sv.種類15_通所介護 OrElse
                Sv.種類16_通所リハ OrElse
                    Sv.種類72_地域密着通所介護 OrElse
                    Sv.種類78_地域密着型通所介護 Then
            Else
                Continue For
            End If

            _p通所系保険外サービス_リスト_旧.Add(Sv)
        Next

        For Each Sv As cデータ_登録_保険外サービス_201910 In Sv新
            If Sv Is Nothing Then Continue For
            If Not Sv.有効フラグ Then Continue For
            If Sv.種類15_通所介護 OrElse
                Sv.種類16_通所リハ OrElse
                    Sv.種類72_地域密着通所介護 OrElse
                    Sv.種類78_地域密着型通所介護 Then
            Else
                Continue For
            End If

            _p通所系保険外サービス_リスト_新.Add(Sv)
        Next

        If _p対象年月日 >= fc.d日付関係.西暦YM_Int2Date月初(201910) Then
            _p通所系保険外サービス_リスト = _p通所系保険外サービス_リスト_新
        Else
            _p通所系保険外サービス_リスト = _p通所系保険外サービス_リスト_旧
        End If
    End Sub


    ''' <summary>
    ''' Wires every form event except the start-time and attendance combos, which are attached after
    ''' each refill.
    ''' </summary>
    Private Sub s_addHandler()
        With クライアントForm
            AddHandler .date対象年月日._MyTextChanged, AddressOf クライアントForm_cmb対象年月日Click      'datetimepickerの値を参照
            AddHandler .view日付別利用者一覧.CellMouseEnter, AddressOf クライアントForm_DataGridView1_CellMouseEnter
            AddHandler .view日付別利用者一覧.CellMouseLeave, AddressOf クライアントForm_DataGridView1_CellMouseLeave
            AddHandler .view日付別利用者一覧.CellPainting, AddressOf クライアントForm_DataGridView1_CellPainting

            AddHandler .view日付別利用者一覧.CellMouseClick, AddressOf クライアントForm_DataGridView1_行SingleClick
            AddHandler .view日付別利用者一覧.CellMouseDoubleClick, AddressOf クライアントForm_DataGridView1_行DoubleClick
            AddHandler .view日付別利用者一覧.CellClick, AddressOf クライアントForm_DataGridView1_CellClick
            AddHandler .view日付別利用者一覧.Scroll, AddressOf DataGridView1_Scroll

            AddHandler .btn本日の始まり.Click, AddressOf evBtn本日の始まり_Click
            AddHandler .btn本日の終わり.Click, AddressOf evBtn本日の終わり_Click
            AddHandler .btn本日のおたより入力.Click, AddressOf evBtn本日のおたより入力Click
            AddHandler .btn本日の〆.Click, AddressOf evBtn本日の〆Click
            AddHandler .btn印刷.Click, AddressOf evBtnおたより帳印刷Click
            AddHandler .btnCsv.Click, AddressOf クライアントForm_btnCsv_Click
            AddHandler .btn連携システム.Click, AddressOf ev連携システム_Click
            AddHandler .MyBtn今日へ._MyClick, AddressOf evBtn今日へClick
            AddHandler .MyBtn前日へ._MyClick, AddressOf evBtn前日へClick
            AddHandler .MyBtn翌日へ._MyClick, AddressOf evBtn翌日へClick

            AddHandler クライアントForm.LinkLabel1.LinkClicked, AddressOf クライアントForm_LinkClicked_出欠席の見方使い方

            AddHandler クライアントForm.cmbサービス種類選択.SelectedIndexChanged, AddressOf クライアントForm_cmbサービス種類選択_SelectedIndexChanged
        End With
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing
    End Function
    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    Public Overrides Sub クライアントForm_Nothing()

        ' Clears the record data list and the column header and footer lists when the form is
        ' released.
        c通所系日付別設定DataSet.s_Clear記録データ_リスト()

        cView列ヘッダ._pView列ヘッダ_リスト.Clear()
        cView列フッタ._pView列フッタ_リスト.Clear()

    End Sub

    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        Return True
    End Function

    Public Overrides ReadOnly Property 画面_lbl表示件数 As Label
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_よみSelect As MySelectYomi
        Get
            Return クライアントForm.MySelectYomi1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_居宅ボタン As MyButton
        Get
            Return クライアントForm.MyBtn居宅
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_予防ボタン As MyButton
        Get
            Return クライアントForm.MyBtn予防
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_SelectList As My一覧SelectList
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_Btnサービス種類15 As MyButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_Btnサービス種類16 As MyButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_Btnサービス種類72 As MyButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_Btnサービス種類78 As MyButton
        Get
            Return Nothing
        End Get
    End Property

End Class

