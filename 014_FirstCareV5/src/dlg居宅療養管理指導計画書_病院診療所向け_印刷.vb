''' <summary>
''' A print dialog for home-care management plans for hospitals and clinics. The constructor fills
''' the month, print-date and copies controls, restores the office-copy option and preselects a
''' document type from Run.PageNo. Choosing a target month loads that month's plan records into
''' mViewList and lists their users. OK then picks the selected user's rows, or all rows, has each
''' row print the checked documents, shows one preview over the collected pages and closes the
''' dialog.
''' </summary>
Public Class dlg居宅療養管理指導計画書_病院診療所向け_印刷
    Private mViewList() As cデータ_療養管理_在宅医療計画書

    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        Abstract画面_居宅療養管理指導計画書_薬剤師.make基準年月コンボ(cmb対象年月, DateTime.MinValue)
        For Each cCombo As FCLib.cComboData In cmb対象年月.Items
            ' Characters 1–4 and 6–7 of the key skip the separator at position 5, giving a
            ' year-month string to compare with the stored target month.
            If Mid(cCombo.内部キー, 1, 4) & Mid(cCombo.内部キー, 6, 2) = Abstract画面_居宅療養管理指導計画書_薬剤師.mSelected対象年月 Then cmb対象年月.SelectedItem = cCombo
        Next

        date印刷日._My日付 = Now

        With cmb印刷部数
            .Text = ""
            .Items.Clear()
            Dim i As Integer
            For i = 1 To 10
                ' Each item shows "n部" and keeps n as its key; OK converts that key back to the
                ' copy count.
                .Items.Add(New FCLib.cComboData(i & "部", CStr(i)))
            Next
            .SelectedIndex = 0
        End With

        ' Page 6 preselects the home-care plan and page 7 the clinical information letter; any
        ' other page leaves both boxes as the designer set them.
        Select Case Run.PageNo
            Case 6
                chk在宅医療計画書.Checked = True
                chk診療情報提供書.Checked = False
            Case 7
                chk在宅医療計画書.Checked = False
                chk診療情報提供書.Checked = True
        End Select

        ' Restores the saved office-copy choice, which OK writes back before printing.
        If FCLib.PropIni.計画書_療養管理指導_控印刷 <> "" Then chk控印刷.Checked = True
    End Sub

    Private Sub cmb対象年月_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb対象年月.SelectedValueChanged
        Dim key As String = DirectCast(cmb対象年月.SelectedItem, FCLib.cComboData).内部キー
        Dim dt月 As DateTime = FCLib.DateJp.CDate(key)
        Dim sWhere As String = String.Format("[対象年月] = '{0}'", FCLib.fc.d日付関係.西暦YM_Int(dt月))

        mViewList = cデータ_基本.MakeList(Of cデータ_療養管理_在宅医療計画書)("T_サービス計画_療養管理_病院_在宅医療計画書", sWhere, "[患者氏名]", "", Nothing)

        With cmb利用者
            .Items.Clear()

            ' With no records the user combo stays empty and has no "all users" entry, so OK
            ' reports that no user is selected.
            If mViewList.Length = 0 Then Exit Sub

            ' The empty key means "all users"; OK checks for it.
            .Items.Add(New FCLib.cComboData("(すべての利用者)", ""))
            For Each row As cデータ_療養管理_在宅医療計画書 In mViewList
                ' Names are padded to 18 half-width characters so entries line up; the key is the
                ' user's FK.
                .Items.Add(New FCLib.cComboData(FCLib.fc.s文字関係.To文字列_半角文字数桁固定(mCashManager.Get利用者情報(row.FK_利用者).simei, 18, True), row.FK_利用者))
            Next

            For Each Item As FCLib.cComboData In .Items
                ' Reselects the user chosen elsewhere in the application, if that user has a
                ' record this month.
                If Item.内部キー = mFirstCare_共通情報.Selected利用者Key Then .SelectedItem = Item
            Next

        End With
    End Sub

    Private Sub cmb利用者_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb利用者.SelectedValueChanged

    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click

        ' Saved first, because the plan loop below reads this setting to decide on office copies.
        If chk控印刷.Checked Then
            FCLib.PropIni.計画書_療養管理指導_控印刷 = "1"
        Else
            FCLib.PropIni.計画書_療養管理指導_控印刷 = ""
        End If

        Dim 控 As Integer = 0

        Dim dataList As New List(Of cデータ_療養管理_在宅医療計画書)

        If cmb利用者.SelectedItem Is Nothing Then
            MsgBox("利用者が選択されていません")
        Else


            If DirectCast(cmb利用者.SelectedItem, FCLib.cComboData).内部キー = "" Then
                For Each row As cデータ_療養管理_在宅医療計画書 In mViewList
                    dataList.Add(row)
                Next
            Else
                For Each row As cデータ_療養管理_在宅医療計画書 In mViewList
                    If row.FK_利用者 = DirectCast(cmb利用者.SelectedItem, FCLib.cComboData).内部キー Then
                        dataList.Add(row)
                    End If
                Next
            End If

            FCLib.PropRes.DlgPrintBusu = FCLib.fc.ToInt(DirectCast(cmb印刷部数.SelectedItem, FCLib.cComboData).内部キー, False)
            FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日 = date印刷日._My日付
            Dim p As New c印刷プレビュー(FCLib.en.印刷_方向.横, "提供サービス計画書")


            Dim width As Integer = m印刷処理.PrintableSize.Width
            ' A new empty page list replaces the old one, so pages from an earlier print do not
            ' reach this preview.
            m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))

            For Each row As cデータ_療養管理_在宅医療計画書 In dataList

                Dim wStr As String = String.Format("[PK_計画基準] = '{0}'", row.PK_計画基準)

                If chk日常生活自立度説明書.Checked Then
                    row.Print説明書(width)
                End If

                If chk在宅医療計画書.Checked Then
                    row.Is事業所控 = False
                    row.PrintKeikakusyo(width)
                    ' With office copies on, each plan prints twice: once normally and once with
                    ' Is事業所控 set.
                    If FCLib.PropIni.計画書_療養管理指導_控印刷 <> "" Then
                        row.Is事業所控 = True
                        row.PrintKeikakusyo(width)
                    End If
                End If

                If chk診療情報提供書.Checked Then
                    Dim supplyInfo = New cデータ_療養管理_支援向け診療情報提供書
                    ' The letter is loaded with the row's PK_計画基準 filter, so it belongs to the
                    ' same plan.
                    supplyInfo.LoadData("", wStr, "")
                    supplyInfo.PrintKeikakusyo(width)
                End If
            Next

            ' The preview covers every collected page, from index 0 to Count − 1.
            p.Show(0, m印刷処理.PrintDataListOfList.Count - 1)
            Me.Close()

        End If


    End Sub
End Class
