' Lays out and reads a modal options dialog shown before a new record is created. The constructor
' arranges and fills the controls according to Run.MinorNo and Run.PageNo, and loads either a list
' of plan (1) records or a list of diary templates into the same combo box. The radio click
' handler switches which controls are enabled for new creation versus copying. The OK handler
' checks the choices and stores them in the public fields and shared flags for the caller. Each
' list array is kept in the order its combo items were added, so the combo's SelectedIndex indexes
' straight into it.
Imports FCLib

Public Class d島村_新規作成_基本Dlg


    ''' <summary>
    ''' These hold the results the caller reads after OK: the chosen date, the plan matched to the
    ''' combo selection, the combo text and the chosen template.
    ''' </summary>
    Public 新規作成日 As Date
    Public 新規_計画書1データ As cデータ_計画書_計画書1
    Public 新規サービス種類 As String
    Public 新規ひな型 As cデータ_日常業務_日誌_基本

    ''' <summary>
    ''' mK1List stays Nothing except on plan-book pages other than page 0, and mHinagataList is
    ''' loaded only on the diary tabs.
    ''' </summary>
    Private mK1List() As cデータ_計画書_計画書1
    Private mHinagataList() As cデータ_日常業務_日誌_基本

    Public Property CurrentData As cデータ_基本
    ''' <summary>
    ''' When this is above zero and copy is chosen, the radio handler preselects the plan whose
    ''' FK_計画_基準 equals it.
    ''' </summary>
    Public Property 固定複写先_FK_計画_基準 As Integer

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        '複写ですがデータがありません メッセージ
        If rdo複写.Checked And mDataCount = 0 Then
            MsgBox("複写するデータが存在しません。")
            Exit Sub
        End If

        新規作成日 = Date作成日._My日付

        If mK1List IsNot Nothing Then
            ' With no plan to choose (none made yet, or all filtered out on page 7) OK is refused.
            If cmb計画作成日.SelectedIndex < 0 Then
                MsgBox("対応する計画書(1)を選択してください。")
                Exit Sub
            End If
            新規_計画書1データ = mK1List(cmb計画作成日.SelectedIndex)
        End If

        '2020/03/11
        If Run.PageNo = 0 AndAlso rdo複写.Checked AndAlso chk計画書2旧形式.Checked Then
            ' On page 0 the old-form option may only copy from a record whose plan (2) is
            ' old-form. CurrentData is cast to a plan (1) record, so on this page it must hold
            ' one.
            If CType(CurrentData, cデータ_計画書_計画書1).計画書2Is旧形式 = False Then
                MsgBox("新形式で作成した計画書（2）は旧形式に複写できません。")
                Exit Sub
            End If
        End If


        ' The diary checks below can overwrite OK with Cancel (no templates) or with None, and
        ' None keeps the modal dialog open so the date can be entered.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        新規サービス種類 = cmb計画作成日.Text

        If Run.MinorNo = en.タブシート_番号.日常業務_業務日誌 _
                Or Run.MinorNo = en.タブシート_番号.日常業務_提供_業務日誌 _
                Or Run.MinorNo = en.タブシート_番号.フロント業務_業務日誌 Then
            ' Mode 1 needs both a template and a date. The template is taken by combo index, which
            ' matches the order of mHinagataList.
            If m日誌作成モード = 1 Then
                If mHinagataList IsNot Nothing AndAlso mHinagataList.Length > 0 Then
                    新規ひな型 = mHinagataList(cmb計画作成日.SelectedIndex)
                Else
                    MsgBox("ひな型を選択してください。")
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                    Exit Sub
                End If
                If mAdo.isNullDate(新規作成日) Then
                    System.Windows.Forms.MessageBox.Show("対象日が空欄です。")
                    Me.DialogResult = Windows.Forms.DialogResult.None
                    Exit Sub
                End If
            End If
        End If
        ' The checkbox states are copied into these flags outside the class only after every check
        ' has passed.
        Is予防サービス評価表を複写しない = chkサービス評価表.Checked
        Is計画書2を旧形式で作成 = chk計画書2旧形式.Checked
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private mDataCount As Integer = 0
    ''' <summary>
    ''' DataCount is the number of existing records that could be copied, and zero disables the copy
    ''' option. When mAdo.isNullDate judges defalutCreateDate empty, as with the default Nothing,
    ''' the date box starts at Now().
    ''' </summary>
    Public Sub New(ByVal DataCount As Integer, Optional ByVal defalutCreateDate As Date = Nothing)


        mDataCount = DataCount

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        rdo複写.Enabled = 0 < mDataCount

        Date作成日._My日付 = If(mAdo.isNullDate(defalutCreateDate), Now(), defalutCreateDate)
        Dim gbText徒歩 As String = ""
        chkサービス評価表.Visible = False
        chkサービス評価表.Enabled = rdo複写.Checked


        ' The old-form checkbox is moved onto the row of chk福祉用具様式 and hidden, and only plan page
        ' 0 shows it.
        chk計画書2旧形式.Location = New Point(chk計画書2旧形式.Location.X, chk福祉用具様式.Location.Y)
        chk計画書2旧形式.Visible = False

        Select Case Run.MinorNo

            Case en.タブシート_番号.居宅サービス計画書_居宅計画書
                ' Page 0 needs only a date, so the list and combo are hidden and the date group
                ' moves up 30 pixels.
                If Run.PageNo = 0 Then
                    gbText徒歩 = "居宅サービス計画書"
                    gbリスト.Visible = False
                    cmb計画作成日.Visible = False
                    gb作成日.Top = gb作成日.Top - 30
                    chk計画書2旧形式.Visible = True
                Else
                    gb作成日.Visible = False
                    ' The other plan pages choose which plan (1) the new record belongs to. This
                    ' loads all plans of the selected user, highest number first, with single
                    ' quotes in the key doubled so the SQL literal stays intact.
                    mK1List = cデータ_基本.MakeList(Of cデータ_計画書_計画書1)(TBL_KEIKAKUSYO_1, $"[FK_利用者] = '{Replace(Selected利用者Key, "'", "''")}'", "Order By [計画書番号] desc", "", Nothing)

                    ' Page 7 loads each plan's plan (2) rows to learn its form and keeps only the
                    ' new-form plans.
                    If Run.PageNo = 7 Then
                        For Each plan As cデータ_計画書_計画書1 In mK1List
                            plan.Load計画書2_詳細行データ()
                        Next
                        mK1List = (From d As cデータ_計画書_計画書1 In mK1List Where d.計画書2Is旧形式 = False).ToArray()
                    End If

                    With cmb計画作成日
                        .Text = ""
                        .Items.Clear()
                        For Each k1 As cデータ_計画書_計画書1 In mK1List
                            Dim kana As String = ""
                            ' For example, plan number 3 becomes "03", then a full-width space,
                            ' then its change date in Japanese era form. When the small
                            ' multi-function edition is certified, its plans get a "小：" prefix
                            ' ("看：" if the composite edition is also certified) and other plans
                            ' get four spaces.
                            If fc.Is小規模多機能版_認証済み Then
                                If k1.Is小規模多機能計画 Then
                                    kana = "小："
                                    If fc_.Is複合型サービス版_認証済み Then
                                        kana = Replace(kana, "小", "看")
                                    End If
                                Else
                                    kana = Space(4)
                                End If
                            End If
                            .Items.Add(New cComboData(kana & Format(mAdo.Null2Int(k1.計画書番号), "0#") & "　" & fc.d日付関係.和暦YMD(k1.S計画変更日, False), k1.FK_計画_基準))
                        Next

                        ' The newest plan is selected by default. With an empty list the index
                        ' stays -1, which the OK handler refuses.
                        If .Items.Count > 0 Then .SelectedIndex = 0
                    End With

                    gbリスト.Text = "対応する計画書(1)を選択"
                    gbリスト.Top = gbリスト.Top + 25

                    Select Case Run.PageNo
                        Case 4
                            gbText徒歩 = "担当者会議"
                        Case 5
                            gbText徒歩 = "照会内容"
                        Case 6
                            gbText徒歩 = "モニタリング＆評価"
                        Case 7
                            gbText徒歩 = "評価表"
                    End Select

                End If

            Case en.タブシート_番号.居宅サービス計画書_サービス利用申込み
                gbText徒歩 = "サービス利用申込み"
                gbリスト.Text = "サービス種類"
                With cmb計画作成日
                    .Items.Clear()

                    ' The OK handler returns the selected text, code prefix included, through
                    ' 新規サービス種類.
                    .Items.Add("11.訪問介護")
                    .Items.Add("12.訪問入浴介護")
                    .Items.Add("13.訪問看護")
                    .Items.Add("14.訪問リハビリ")
                    .Items.Add("15.通所介護")
                    .Items.Add("16.通所リハビリ")
                    .Items.Add("17.福祉用具貸与")
                    .Items.Add("21.短期入所・療養")
                    .Items.Add("78.地域密着型通所介護")
                    .SelectedIndex = 0

                End With

            Case en.タブシート_番号.日常業務_業務日誌, en.タブシート_番号.日常業務_提供_業務日誌, en.タブシート_番号.フロント業務_業務日誌

                If m日誌作成モード = 1 Then
                    gbText徒歩 = "業務日誌"

                    gb作成日.Visible = True
                    gb作成日.Text = "対象日"

                ElseIf m日誌作成モード = 2 Then
                    gbText徒歩 = "業務日誌　ひな形作成"

                    gb作成日.Visible = False
                End If

                If mIs日誌_ひな型作成モード Then
                    gbリスト.Visible = False
                Else
                    gbリスト.Text = "ひな型選択"
                End If

                ' Templates are the diary rows with no staff code, highest template number first.
                mHinagataList = cデータ_基本.MakeList(Of cデータ_日常業務_日誌_基本)("T_日常業務_業務日誌_基本", "[職員コード] is null", "[ひな型番号] desc", "", Nothing)


                With cmb計画作成日
                    .Items.Clear()
                    For Each hinagata As cデータ_日常業務_日誌_基本 In mHinagataList
                        .Items.Add(New cComboData(hinagata.ひな型名, hinagata.ひな型番号))
                    Next

                    If mHinagataList.Length > 0 Then .SelectedIndex = 0
                End With


            Case Else

                ' This tab shows neither the list nor the date, and its copy option is relabelled
                ' as copying the previous month.
                If Run.MinorNo = en.タブシート_番号.提供サービス計画書_療養指導 Then
                    gbリスト.Visible = False
                    gb作成日.Top = gb作成日.Top - 30
                    gb作成日.Visible = False
                    rdo複写.Text = "前月の内容を複写します"
                Else
                    gbリスト.Visible = False
                    cmb計画作成日.Visible = False
                    gb作成日.Top = gb作成日.Top - 30
                    Select Case Run.MinorNo
                        Case en.タブシート_番号.アセスメント_簡易
                            gbText徒歩 = "標準アセスメント"

                        Case en.タブシート_番号.アセスメント_ガイドライン
                            gbText徒歩 = "居宅サービス計画ガイドライン"

                        Case en.タブシート_番号.居宅サービス計画書_基本調査
                            gbText徒歩 = "基本調査票"
                    End Select

                    ' Only the preventive plan shows the evaluation-table checkbox, checked by
                    ' default and enabled only while copy is chosen.
                    If Run.MinorNo = en.タブシート_番号.居宅サービス計画書_予防計画書 Then
                        chkサービス評価表.Visible = True
                        chkサービス評価表.Checked = True
                    End If

                    If Run.MinorNo = en.タブシート_番号.提供サービス計画書_訪問介護 Then
                        ' With HA reference permission, the hand-over checkbox appears in the
                        ' position of chk福祉用具様式.
                        If K_管理情報Provider.IsHA_参照権限() Then
                            chkヘルパーアサインから引継ぎ.Location = New Point(chk福祉用具様式.Location.X, chk福祉用具様式.Location.Y)
                            chkヘルパーアサインから引継ぎ.Visible = True
                        End If
                    End If

                End If


        End Select

        ' Tabs with no title text leave gbText徒歩 empty, so the caption starts with the spaces.
        gbタイトル.Text = gbText徒歩 & "  新規作成時のオプション"

    End Sub
    Private Sub RadioButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdo新規作成.Click, rdo複写.Click

        ' By default the list is usable only for new creation, and the plan-page cases below
        ' override that.
        gbリスト.Enabled = rdo新規作成.Checked
        chkサービス評価表.Enabled = rdo複写.Checked

        Select Case Run.MinorNo
            Case en.タブシート_番号.居宅サービス計画書_居宅計画書
                Select Case Run.PageNo
                    Case 0
                        chk計画書2旧形式.Visible = True

                    ' Pages 4 to 6 always need a plan (1) choice, whether new or copied, while
                    ' page 7 needs one only when not copying.
                    Case 4, 5, 6
                        gbリスト.Enabled = True

                    Case 7
                        gbリスト.Enabled = rdo複写.Checked = False
                End Select
        End Select

        If chkヘルパーアサインから引継ぎ.Visible = True Then

            ' Hand-over from helper assignment applies only to new creation, and choosing copy
            ' also clears it.
            If sender.Equals(rdo新規作成) Then
                chkヘルパーアサインから引継ぎ.Enabled = True
            Else
                chkヘルパーアサインから引継ぎ.Enabled = False
                chkヘルパーアサインから引継ぎ.Checked = False
            End If
        End If

        If rdo複写.Checked Then
            ' This scans mK1List for the fixed target and selects its combo row. If no plan
            ' matches, the selection is left unchanged.
            If 固定複写先_FK_計画_基準 > 0 Then
                For i = 0 To mK1List.Length - 1
                    If mK1List(i).FK_計画_基準 = 固定複写先_FK_計画_基準 Then
                        cmb計画作成日.SelectedIndex = i
                        Exit For
                    End If
                Next
            End If
        End If

    End Sub

End Class
