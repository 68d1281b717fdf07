''' <summary>
''' Lets the user pick a valid cached person and one of that person's plan records, choose which
''' plan sections to print and in what layout, and then build print pages and open a preview. The
''' constructor fills the person combo from the shared Selected利用者Key, loads that person's plan
''' records through List2MySelectList, restores saved settings and then lets InitPrintSettei enable
''' controls according to Run.MinorNo and Run.PageNo. Changing the person rewrites the shared key
''' and reloads the plan list. OK saves the choices to PropIni and PropRes, loads each checked
''' section by the chosen plan key and appends its pages to m印刷処理.PrintDataListOfList. It then
''' stamps a creation date on every page and shows the preview.
''' </summary>
Public Class Dlg印刷_予防計画書
    ''' <summary>
    ''' Header record loaded in btnOK_Click and passed to each section printer.
    ''' </summary>
    Dim DataKeikakusyo1 As New cデータ_予防計画書_基本情報1
    ''' <summary>
    ''' Filled by List2MySelectList; btnOK_Click refuses to print while it is empty.
    ''' </summary>
    Dim Keikakusyo1List() As cデータ_予防計画書_基本情報1 '計画書での選択可能な利用者リスト
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        With Me.cmb利用者リスト
            ' Only entries that are not Nothing and have IsYuko set are offered, each shown by
            ' simei and keyed by PK_Key.
            .Items.Clear()
            For Each Riyosya As cCashRiyosya In mCashManager.mRiyosya
                If Riyosya IsNot Nothing Then
                    If Riyosya.IsYuko Then
                        .Items.Add(New FCLib.cComboData(Riyosya.simei, Riyosya.PK_Key))
                    End If
                End If
            Next
            ' nSelectedIndex counts items until the key matches the shared Selected利用者Key; a match
            ' on the third item gives index 2. Setting SelectedIndex raises SelectedIndexChanged,
            ' which reloads the plan list.
            Dim HitObj As FCLib.cComboData = Nothing
            Dim nSelectedIndex As Integer
            For Each ComboData As FCLib.cComboData In .Items
                With ComboData
                    If .内部キー = mFirstCare_共通情報.Selected利用者Key Then
                        mFirstCare_共通情報.Selected利用者Key = ComboData.内部キー
                        Me.cmb利用者リスト.SelectedIndex = nSelectedIndex
                        HitObj = ComboData
                        Exit For
                    End If
                End With
                nSelectedIndex = nSelectedIndex + 1
            Next

            ' With no match nothing is selected, but the shared key is kept, so the call below
            ' still loads plans for that key.
            If HitObj Is Nothing Then .SelectedIndex = -1
        End With
        ' Covers the no-match case, where no selection event has loaded the plan list.
        List2MySelectList()

        txtWakugaiInsatuBi.TextBox1.Text = FCLib.fc.d日付関係.和暦YMD(Now, False)
        chk署名_利用者.Checked = FCLib.PropIni.計画書_予防_利用者同意欄印刷
        If FCLib.PropIni.計画書_予防_支援計画フォント大 Then
            rbフォント大.Checked = True
        Else
            rbフォント小.Checked = True
        End If
        ' Offers 1 to 10 copies, shown as "n部" and keyed by the number as text; index 0 means one
        ' copy, and SetPropres reads the key.
        With Me.cmbBusu
            .Text = ""
            .Items.Clear()
            For i As Integer = 1 To 10
                .Items.Add(New FCLib.cComboData(i & "部", CStr(i)))
            Next
            .SelectedIndex = 0
        End With

        ' Saved formats 0 to 3 map to the four radios, and any other value falls back to A3.
        ' Checking a radio fires its CheckedChanged handler, which sets the font, A3 and section
        ' groups.
        Select Case FCLib.PropRes.Dlg予防計画書_支援計画表_印刷形式
            Case 0
                Me.rbA4Triple.Checked = True
            Case 1
                Me.rbA4Double.Checked = True
            Case 2
                Me.rbTwin.Checked = True
            Case 3
                rbA3.Checked = True
            Case Else
                rbA3.Checked = True
        End Select
        ' Runs after the radios are set, so its clearing of rbA3 and its context rules decide the
        ' final state.
        InitPrintSettei()

        chk確認印.Checked = FCLib.PropIni.予防支援計画表_確認印印刷しない
    End Sub

    ''' <summary>
    ''' First disables the person, plan and section controls and the layout group and clears A3. It
    ''' then re-enables them for the tab: the list tab opens sections 1 to 4 and both combos, while
    ''' the plan tab opens only the section for the current page.
    ''' </summary>
    Private Sub InitPrintSettei()
        With Me
            .cmb計画書1作成日.Enabled = False
            .cmb利用者リスト.Enabled = False
            .chkKeikaku1.Enabled = False
            .chkKeikaku2.Enabled = False
            .chkKeikaku3.Enabled = False
            .chkKeikaku4.Enabled = False
            .chkKeikaku5.Enabled = False
            .chkKeikaku6.Enabled = False
            ' The signature choice is fixed to radioSyomei2 and locked; SetPropres saves this
            ' state.
            .radioSyomei2.Checked = True
            .radioSyomei1.Enabled = False
            .radioSyomei2.Enabled = False

            .gb支援計画印刷形式.Enabled = False
            Me.rbA3.Checked = False

            Select Case Run.MinorNo
                Case Is = en.タブシート_番号.居宅サービス計画書_一覧
                    ' The plan list is sorted newest first, so index 0 is the latest plan.
                    If cmb計画書1作成日.Items.Count > 0 Then _
                   Me.cmb計画書1作成日.SelectedIndex = 0 Else Me.cmb計画書1作成日.SelectedIndex = -1
                    .cmb計画書1作成日.Enabled = True
                    .cmb利用者リスト.Enabled = True
                    .chkKeikaku1.Enabled = True : .chkKeikaku1.Checked = True
                    .chkKeikaku2.Enabled = True : .chkKeikaku2.Checked = True
                    .chkKeikaku3.Enabled = True : .chkKeikaku3.Checked = True
                    .chkKeikaku4.Enabled = True : .chkKeikaku4.Checked = True
                    .chkKeikaku5.Enabled = False : .chkKeikaku5.Checked = False
                    .chkKeikaku6.Enabled = False
                    .gb支援計画印刷形式.Enabled = True
                    .gb_A3.Enabled = True
                    If FCLib.PropRes.Dlg予防計画書_支援計画表_印刷形式 = 3 Then
                        Me.rbA3.Checked = True
                    End If

                Case Is = en.タブシート_番号.居宅サービス計画書_予防計画書
                    ' The plan tab reuses the index held in m予防計画書SelectedIndex rather than the
                    ' newest plan.
                    If cmb計画書1作成日.Items.Count > 0 Then _
                    Me.cmb計画書1作成日.SelectedIndex = m予防計画書SelectedIndex

                    ' PageNo 0 to 5 each maps to one section, and only that section is enabled and
                    ' checked.
                    Select Case Run.PageNo
                        Case 0 '基本情報１
                            .chkKeikaku1.Enabled = True : .chkKeikaku1.Checked = True
                        Case 1 '基本情報２
                            .chkKeikaku2.Enabled = True : .chkKeikaku2.Checked = True
                        Case 2 'チェックリスト
                            .chkKeikaku3.Enabled = True : .chkKeikaku3.Checked = True
                        Case 3 '支援計画表
                            .chkKeikaku4.Enabled = True : .chkKeikaku4.Checked = True
                            .gb支援計画印刷形式.Enabled = True
                            If FCLib.PropRes.Dlg予防計画書_支援計画表_印刷形式 = 3 Then
                                Me.rbA3.Checked = True
                            End If
                            ' The row-alignment choice is restored only on the support plan page.
                            .chk行整列.Checked = FCLib.PropIni.予防支援計画表_A3行整列
                        Case 4 '週間計画書
                            .chkKeikaku5.Enabled = True : .chkKeikaku5.Checked = True
                        Case 5 'サービス評価表
                            .chkKeikaku6.Enabled = True : .chkKeikaku6.Checked = True
                    End Select
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Writes the chosen key to the shared state so it persists beyond this dialog, then reloads
    ''' the plan list for it.
    ''' </summary>
    Private Sub cmb利用者リスト_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb利用者リスト.SelectedIndexChanged
        Dim myCombo As FCLib.cComboData = DirectCast(cmb利用者リスト.SelectedItem, FCLib.cComboData)
        If Not myCombo Is Nothing Then
            mFirstCare_共通情報.Selected利用者Key = myCombo.内部キー
        End If
        List2MySelectList()
    End Sub
    Private Sub List2MySelectList()
        ' Loads the person's plan records sorted by 計画書番号 descending, with the key inserted into
        ' the filter text.
        Me.Keikakusyo1List = cデータ_基本.MakeList(Of cデータ_予防計画書_基本情報1)("T_サービス計画_予防_基本情報1", String.Format("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key), "[計画書番号] desc", "", Nothing)

        With Me.cmb計画書1作成日
            .Text = ""
            .Items.Clear()
            For Each o As cデータ_予防計画書_基本情報1 In Me.Keikakusyo1List
                ' Plan number 3 is shown as "03", a full-width space and the era date; the key is
                ' PK_計画_基準, which btnOK uses to load every section.
                .Items.Add(New FCLib.cComboData(Format(o.計画書番号, "0#") & "　" & FCLib.fc.d日付関係.和暦YMD(o.計画基準日, False), CStr(o.PK_計画_基準)))
            Next
            ' Selects the newest plan; an empty list leaves nothing selected, and btnOK stops
            ' before using the selection.
            If .Items.Count <> 0 Then .SelectedIndex = 0
        End With

    End Sub
    ''' <summary>
    ''' Must run before the pages are stamped, because print枠外作成年月日 reads the date stored here.
    ''' </summary>
    Private Sub SetPropres()
        With Me
            FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日 = .txtWakugaiInsatuBi._My日付
            FCLib.PropRes.DlgKeikakusyoPrtSyomei = .radioSyomei2.Checked
            ' The key is the copy count as text, "1" to "10".
            FCLib.PropRes.DlgPrintBusu = FCLib.fc.ToInt(DirectCast(.cmbBusu.SelectedItem, FCLib.cComboData).内部キー, False)
        End With
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The person is checked first, then whether the person has any plan records.
        If mFirstCare_共通情報.Selected利用者Key = "" Then
            MsgBox("利用者が選択されていません。")
        ElseIf Keikakusyo1List.Length = 0 Then
            MsgBox("計画書(1)が選択されていません。")
        Else
            FCLib.PropIni.計画書_予防_利用者同意欄印刷 = Me.chk署名_利用者.Checked
            FCLib.PropIni.予防支援計画表_確認印印刷しない = Me.chk確認印.Checked
            If Run.PageNo = en.PageNo_KeikakusyoYobou.支援計画表 Then
                FCLib.PropIni.予防支援計画表_A3印刷 = rbA3.Checked
                FCLib.PropIni.予防支援計画表_A3行整列 = chk行整列.Checked
            End If


            ' Select Case True takes the first checked radio; if none is checked, the saved format
            ' is left unchanged.
            Select Case True
                Case rbA4Triple.Checked : FCLib.PropRes.Dlg予防計画書_支援計画表_印刷形式 = 0
                Case rbA4Double.Checked : FCLib.PropRes.Dlg予防計画書_支援計画表_印刷形式 = 1
                Case rbTwin.Checked : FCLib.PropRes.Dlg予防計画書_支援計画表_印刷形式 = 2
                Case rbA3.Checked : FCLib.PropRes.Dlg予防計画書_支援計画表_印刷形式 = 3
            End Select
            FCLib.PropIni.計画書_予防_支援計画フォント大 = rbフォント大.Checked

            ' Each print starts from an empty page list, and every section printer appends its
            ' pages to it.
            m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
            SetPropres()
            Dim pv As c印刷プレビュー
            ' A3 gives a landscape preview and sets IsA3, which moves the date cell; IsA3 is reset
            ' after the preview is shown.
            If rbA3.Checked Then
                m印刷処理.IsA3 = True
                pv = New c印刷プレビュー(FCLib.en.印刷_方向.横, "予防支援計画(A3)")
            Else
                ' The whole preview is landscape if the weekly or evaluation section is chosen,
                ' and portrait otherwise.
                pv = New c印刷プレビュー(IIf(chkKeikaku5.Checked OrElse chkKeikaku6.Checked, FCLib.en.印刷_方向.横, FCLib.en.印刷_方向.縦), "予防サービス計画書")
            End If
            Dim selected_計画基準 As FCLib.cComboData = DirectCast(cmb計画書1作成日.SelectedItem, FCLib.cComboData)
            Dim DataKeikakusyo2 As New cデータ_予防計画書_基本情報2
            Dim Data需給以外 As New cデータ_予防_基本チェックリスト

            Dim ShienKeikakuData As New cデータ_予防計画書_支援計画表
            Dim DataServiceHyoka As New cデータ_予防計画書_サービス評価表
            Dim DataWeekKeikaku As New cデータ_計画書_計画書3("T_サービス計画_予防_週間計画表01_基本", "T_サービス計画_予防_週間計画表02_スケジュール")
            '基本情報取り出し
            DataKeikakusyo1.LoadData("T_サービス計画_予防_基本情報1", String.Format("[PK_計画_基準] = '{0}'", selected_計画基準.内部キー), "")
            With Me
                ' The A3 layout prints only the support plan and ignores the section checkboxes.
                If rbA3.Checked Then
                    ShienKeikakuData.LoadData("T_サービス計画_予防_支援計画表01_基本", String.Format("[FK_計画_基準] = '{0}'", selected_計画基準.内部キー), "")

                    If FCLib.PropIni.予防支援計画表_A3行整列 Then
                        ShienKeikakuData.PrintA3_各行を揃えて印刷(1, m印刷処理.PrintDataListOfList, DataKeikakusyo1)
                    Else
                        ShienKeikakuData.PrintA3_通常(1, m印刷処理.PrintDataListOfList, DataKeikakusyo1)
                    End If

                Else

                    If .chkKeikaku1.Checked Then DataKeikakusyo1.PrintKeikakusyo(1, m印刷処理.PrintDataListOfList, Data需給以外)
                    If .chkKeikaku2.Checked Then
                        DataKeikakusyo2.LoadData("T_サービス計画_予防_基本情報2", String.Format("[FK_計画_基準] = '{0}'", selected_計画基準.内部キー), "")
                        DataKeikakusyo2.PrintKeikakusyo(1, m印刷処理.PrintDataListOfList, DataKeikakusyo1)
                    End If
                    If .chkKeikaku3.Checked Then
                        Data需給以外.LoadData("T_サービス計画_予防_基本チェックリスト", String.Format("[FK_計画_基準] = '{0}'", selected_計画基準.内部キー), "")
                        Data需給以外.PrintKeikakusyo(1, m印刷処理.PrintDataListOfList, DataKeikakusyo1)
                    End If
                    If .chkKeikaku4.Checked Then
                        ShienKeikakuData.LoadData("T_サービス計画_予防_支援計画表01_基本", String.Format("[FK_計画_基準] = '{0}'", selected_計画基準.内部キー), "")
                        ' Format 0 prints three A4 pages, format 1 prints two, and format 2 prints
                        ' both sets; format 3 is handled by the A3 branch above.
                        If FCLib.PropRes.Dlg予防計画書_支援計画表_印刷形式 = 0 Then
                            ShienKeikakuData.PrintA4_三枚分割(1, m印刷処理.PrintDataListOfList, DataKeikakusyo1)
                        ElseIf FCLib.PropRes.Dlg予防計画書_支援計画表_印刷形式 = 1 Then
                            ShienKeikakuData.PrintA4_二枚分割(1, m印刷処理.PrintDataListOfList, DataKeikakusyo1)
                        ElseIf FCLib.PropRes.Dlg予防計画書_支援計画表_印刷形式 = 2 Then
                            ShienKeikakuData.PrintA4_三枚分割(1, m印刷処理.PrintDataListOfList, DataKeikakusyo1)
                            ShienKeikakuData.PrintA4_二枚分割(1, m印刷処理.PrintDataListOfList, DataKeikakusyo1)
                        End If

                    End If
                    If .chkKeikaku5.Checked Then
                        ' Filters by the loaded header's PK_計画_基準, which is the same record chosen
                        ' in the combo. The 週単位以外のサービス column is then read separately and decoded.
                        DataWeekKeikaku.LoadData("", String.Format("[FK_計画_基準] = '{0}'", DataKeikakusyo1.PK_計画_基準), "")
                        With FCLib.fc.AdoObj_Seq
                            .GetRs(String.Format("Select [週単位以外のサービス] From [{0}] {1} [FK_計画_基準] = '{2}'", "T_サービス計画_予防_週間計画表01_基本", FCLib.mAdo.AdoMakeSqlWhere("", False), DataKeikakusyo1.PK_計画_基準))
                            DataWeekKeikaku.週単位以外のサービス = FCLib.fc.s文字関係.DecodeChar(.GetString("週単位以外のサービス"), True)


                        End With

                        ' Looks up the office by the value in 包括_名称 and prints its name in the
                        ' weekly plan heading.
                        Dim o As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(DataKeikakusyo1.包括_名称)
                        DataWeekKeikaku.Print週間計画書(DataKeikakusyo1.利用者氏名, DataKeikakusyo1.利用者性別, DataKeikakusyo1.計画基準日, DataKeikakusyo1.計画書番号, o.GetKobetuMeisyo(en.事業者別名称.事業所名種別名), m印刷処理.PrintDataListOfList)

                    End If
                    If .chkKeikaku6.Checked Then
                        DataServiceHyoka.LoadData("T_サービス計画_予防_サービス評価表01_基本", String.Format("[FK_計画_基準] = '{0}'", selected_計画基準.内部キー), "")
                        DataServiceHyoka.PrintKeikakusyo(1, m印刷処理.PrintDataListOfList, DataKeikakusyo1)
                    End If
                End If
            End With


            ' Adds the creation date to every page, including pages appended by any section.
            For Each pdList As List(Of c印刷_Cell) In m印刷処理.PrintDataListOfList
                print枠外作成年月日(pdList, m印刷処理.PrintableSize.Width)
            Next

            ' Shows pages 0 through Count - 1.
            pv.Show(0, m印刷処理.PrintDataListOfList.Count - 1)
            m印刷処理.IsA3 = False
            Me.Close()
        End If
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Adds a 570-wide, right-aligned cell at the top of the page, placed only when a date is set.
    ''' With printwidth 2000 the left edge is 1430, or 1230 when IsA3 is set.
    ''' </summary>
    Private Sub print枠外作成年月日(ByVal pdList As List(Of c印刷_Cell), ByVal printwidth As Integer)
        Dim r As New c印刷_Cell
        If Not FCLib.mAdo.isNullDate(FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日) Then
            r = New c印刷_Cell
            pdList.Add(r)
            With r
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .FontBold = False
                .Text1 = "作成年月日　" & FCLib.fc.d日付関係.__和暦YMD_MyDate内部用(FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日, "")
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右寄
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
                .width = 570
                .left = printwidth - .width
                If m印刷処理.IsA3 Then
                    .left -= 200
                End If
                .top = 0
                .height = 35
            End With
        End If
    End Sub

    Private Sub chkA3Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The font-size group is disabled only for the three-page A4 layout; the A3 group follows
    ''' rbA3.
    ''' </summary>
    Private Sub rbA4Triple_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbA4Triple.CheckedChanged
        Me.gbFontSize.Enabled = False : Me.gb_A3.Enabled = Me.rbA3.Checked
        Me.gb印刷対象.Enabled = True
    End Sub

    Private Sub rbA4Double_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbA4Double.CheckedChanged
        Me.gbFontSize.Enabled = True : Me.gb_A3.Enabled = Me.rbA3.Checked
        Me.gb印刷対象.Enabled = True
    End Sub

    Private Sub rbTwin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTwin.CheckedChanged
        Me.gbFontSize.Enabled = True : Me.gb_A3.Enabled = Me.rbA3.Checked
        Me.gb印刷対象.Enabled = True
    End Sub

    Private Sub rbA3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbA3.CheckedChanged
        Me.gbFontSize.Enabled = True
        Me.gb_A3.Enabled = Me.rbA3.Checked
        '印刷対象は利用者の画面以外の場合は切り替えない
        If Run.MinorNo = en.タブシート_番号.居宅サービス計画書_一覧 Then
            Me.gb印刷対象.Enabled = Not Me.rbA3.Checked
        End If

    End Sub
End Class
