' Implements the dialog where the user picks options before creating a new visit-nursing document,
' and hands the choices back through public fields. The constructor loads the user's
' basic-information and instruction records once and, depending on Run.PageNo, fills the selection
' combo and the category combo. The suffix characters it appends to instruction labels (特, 精, 医,
' 介) are read back by text search in the selection-change handler and in OK_Button_Click. The
' caller reads p新規作成日, mSelected区分 and the linked record fields only after DialogResult is OK.
Imports FCLib

Public Class dlg提供サービス計画_訪問看護_新規作成
    ''' <summary>
    ''' Each enum value is stored as the string key of a cmb区分選択 item through CStr, so mSelected区分
    ''' ends up holding text such as "1", not the enum itself.
    ''' </summary>
    Enum en情報提供書区分
        市町村用 = 0
        保健所用 = 1
        学校用 = 2
        医療機関用 = 3
        学校等用 = 4
    End Enum
    Enum en報告書区分
        介護保険用 = 0
        医療保険用 = 1
        精神用 = 2
    End Enum
    Enum en指示書種類
        通常_介護 = 0
        通常_医療 = 1
        特別 = 2
        精神 = 3
    End Enum
    Enum en計画書区分
        通常 = 0
        精神 = 1
    End Enum
    ''' <summary>
    ''' Copied from Date作成日 only when OK succeeds; it starts as the control's default of Now.
    ''' </summary>
    Public p新規作成日 As DateTime
    ''' <summary>
    ''' Both arrays are filled once in the constructor, and their order matches the order of the
    ''' items in cmb作成日1.
    ''' </summary>
    Private m基本情報List() As cデータ_提供サービス計画書_基本
    Private m指示書List() As cデータ_提供サービス計画書_訪問看護指示書
    ''' <summary>
    ''' Set only when the category group is visible and copy mode is off; otherwise it keeps
    ''' whatever value it already had.
    ''' </summary>
    Public mSelected区分 As String
    Public p紐付け元_基本情報データ As cデータ_提供サービス計画書_基本
    Public p紐付け元_指示書データ As cデータ_提供サービス計画書_訪問看護指示書
    Dim mDataCount As Integer = 0
    Dim mIs計画書_H26年度新様式モード As Boolean


    ''' <summary>
    ''' DataCount decides whether copying is possible: with 0 the copy radio button is disabled, and
    ''' OK refuses copy mode anyway.
    ''' </summary>
    Public Sub New(ByVal DataCount As Integer, Optional is計画書_H26年度版新様式モード As Boolean = False)
        mDataCount = DataCount
        mIs計画書_H26年度新様式モード = is計画書_H26年度版新様式モード
        InitializeComponent()
        btn複写.Enabled = 0 < mDataCount
        Date作成日._My日付 = Now
        Dim Title As String = ""


        ' Newest plan numbers come first, so index 0, which is selected by default, is the latest
        ' basic record.
        m基本情報List = cデータ_基本.MakeList(Of cデータ_提供サービス計画書_基本)("T_サービス計画_提供_基本情報",
            String.Format("[FK_利用者] = '{0}' and [サービス区分] = '{1}'", mFirstCare_共通情報.Selected利用者Key, 13), "Order By [計画書番号] desc", "", Nothing)

        ' Sorted by plan number and then instruction number, both descending, so the newest
        ' instruction is listed first.
        m指示書List = cデータ_基本.MakeList(Of cデータ_提供サービス計画書_訪問看護指示書)("T_サービス計画_提供_訪問看護指示書",
                String.Format("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key), "Order By [計画書番号] desc , [指示書番号] desc", "", Nothing)
        chk平成24年度版の旧様式で作成する.Visible = False
        lbl平成24年度版の旧様式で作成する.Visible = False
        ' Pages 0 and 1 keep the creation-date group and hide the category group; every other page
        ' swaps them.
        Select Case Run.PageNo
            Case 0, 1
                grp区分選択.Visible = False
            Case Else
                grp作成日.Visible = False
                grp区分選択.Visible = True
                With cmb作成日1
                    .Text = ""
                    .Items.Clear()
                    ' On page 2 every basic record gets exactly one item in list order, which lets
                    ' OK_Button_Click index m基本情報List by SelectedIndex.
                    If Run.PageNo = 2 Then
                        For Each obj In m基本情報List
                            .Items.Add(New cComboData(
                                    Format(mAdo.Null2Int(obj.計画書番号), "0#") & "　" &
                                    fc.d日付関係.和暦YMD(obj.計画基準日, False), CStr(obj.PK_計画基準)))
                        Next
                        grp選択リスト.Text = "対応する基本情報を選択"
                    Else
                        For Each obj指示書 As cデータ_提供サービス計画書_訪問看護指示書 In m指示書List
                            ' Skips records that have no complete instruction period but do have a
                            ' drip period.
                            If (mAdo.isNullDate(obj指示書.指示書期間_開始) OrElse mAdo.isNullDate(obj指示書.指示書期間_終了)) AndAlso (mAdo.isNullDate(obj指示書.点滴期間_開始) = False OrElse mAdo.isNullDate(obj指示書.点滴期間_終了) = False) Then
                                ' 指示書期間なし点滴に関しては、新規作成しない
                                Continue For
                            End If
                            ' An instruction is listed only if its FK_計画基準 matches a loaded basic
                            ' record, so items here can be fewer than m指示書List; for that reason OK
                            ' looks records up by key rather than by index.
                            For Each objKeikaku As cデータ_提供サービス計画書_基本 In m基本情報List
                                If objKeikaku.PK_計画基準 = obj指示書.FK_計画基準 Then
                                    Dim H_kikan As String = ""
                                    If mAdo.isNullDate(obj指示書.指示書期間_開始) AndAlso mAdo.isNullDate(obj指示書.指示書期間_終了) Then
                                        H_kikan = "（指示期間未設定）"
                                    Else
                                        H_kikan = "(" & fc.d日付関係.和暦YMD(obj指示書.指示書期間_開始, False) & "～" & fc.d日付関係.和暦YMD(obj指示書.指示書期間_終了, False) & ")"
                                    End If

                                    ' The suffixes are not just for display: 特 makes the category
                                    ' group appear on pages 3 and 6, and 介 forces the old-format
                                    ' checkbox on in OK.
                                    If obj指示書._m指示書区分 = My訪問看護指示期間.en訪問看護指示書区分.特別指示書 Then
                                        H_kikan &= "特"
                                    End If
                                    If My訪問看護指示期間.en訪問看護指示書区分.精神指示書 = obj指示書._m指示書区分 Then
                                        H_kikan &= "精"
                                    ElseIf My訪問看護指示期間.en訪問看護指示書区分.通常指示書 = obj指示書._m指示書区分 Then
                                        If "医療" = obj指示書.保険区分 Then
                                            H_kikan &= "医"
                                        Else
                                            H_kikan &= "介"
                                        End If
                                    End If

                                    .Items.Add(New cComboData(Format(mAdo.Null2Int(obj指示書.計画書番号), "0#") & "-" & Format(mAdo.Null2Int(obj指示書.指示書番号), "0#") & "　" & H_kikan, CStr(obj指示書.PK_指示書基準)))
                                    Exit For
                                End If
                            Next
                        Next
                        grp選択リスト.Text = "対応する指示書を選択"
                    End If
                    ' With no matching records the combo stays unselected, and OK then leaves the
                    ' linked-record fields untouched.
                    If 0 < .Items.Count Then
                        .SelectedIndex = 0
                    End If
                End With
                Select Case Run.PageNo
                    Case 2
                        Title = "訪問看護指示書"
                        With cmb区分選択
                            .Items.Clear()
                            .Items.Add(New cComboData("指示書(介護保険・点滴指示含む)", CStr(en指示書種類.通常_介護)))
                            .Items.Add(New cComboData("指示書(医療保険・点滴指示含む)", CStr(en指示書種類.通常_医療)))
                            .Items.Add(New cComboData("特別指示書(点滴指示含む)", CStr(en指示書種類.特別)))
                            .Items.Add(New cComboData("精神指示書", CStr(en指示書種類.精神)))
                        End With
                    Case 3
                        Title = "訪問看護計画書"
                        With cmb区分選択
                            .Items.Clear()
                            .Items.Add(New cComboData("計画書", CStr(en計画書区分.通常)))
                            .Items.Add(New cComboData("精神計画書", CStr(en計画書区分.精神)))
                        End With

                        ' The category group is hidden here, then the handler is attached and run
                        ' once so the first selected item decides whether it shows.
                        grp区分選択.Visible = False
                        AddHandler cmb作成日1.SelectedIndexChanged, AddressOf s_指示書SelectedChanged
                        Call s_指示書SelectedChanged(cmb作成日1, Nothing)

                    Case 4
                        Title = "訪問看護記録書Ⅰ"
                        grp区分選択.Visible = False
                        ' With the category group hidden, the list group is moved down 25 pixels.
                        grp選択リスト.Top += 25

                    Case 6
                        Title = "訪問看護報告書"
                        With cmb区分選択
                            .Items.Clear()
                            .Items.Add(New cComboData("報告書(医療保険)", CStr(en報告書区分.医療保険用)))
                            .Items.Add(New cComboData("精神報告書", CStr(en報告書区分.精神用)))
                        End With
                        grp区分選択.Visible = False
                        AddHandler cmb作成日1.SelectedIndexChanged, AddressOf s_指示書SelectedChanged
                        Call s_指示書SelectedChanged(cmb作成日1, Nothing)

                    Case 5
                        Title = "訪問看護記録書Ⅱ"
                        grp区分選択.Visible = False
                        grp選択リスト.Top += 25

                    Case 7
                        Title = "訪問看護情報提供書"
                        ' The category group stays visible from the earlier step. Only four of the
                        ' five enum values are offered; 学校用 is not listed.
                        With cmb区分選択
                            .Items.Clear()
                            .Items.Add(New cComboData("情報提供書　様式１（市町村宛）", CStr(en情報提供書区分.市町村用)))
                            .Items.Add(New cComboData("情報提供書　様式２（保健所宛）", CStr(en情報提供書区分.保健所用)))
                            .Items.Add(New cComboData("情報提供書　様式３（学校等宛）", CStr(en情報提供書区分.学校等用)))
                            .Items.Add(New cComboData("情報提供書　様式４（医療機関宛）", CStr(en情報提供書区分.医療機関用)))
                        End With
                End Select
        End Select
        gbタイトル.Text = Title & "  新規作成時のオプション"
        Me.Text = Title & "の新規作成…"
    End Sub
    ''' <summary>
    ''' Only the label text is checked: an item whose label contains 特 (a special instruction) shows
    ''' the category choice, and anything else, including no selection, hides it.
    ''' </summary>
    Private Sub s_指示書SelectedChanged(sender As Object, e As EventArgs)
        If cmb作成日1.SelectedItem IsNot Nothing AndAlso InStr(CType(cmb作成日1.SelectedItem, cComboData).ToString, "特") > 0 Then
            grp区分選択.Visible = True
        Else
            grp区分選択.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order, and each failing check shows a message and returns before DialogResult
    ''' is set, so the dialog stays open.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If btn複写.Checked Then

            If chk平成24年度版の旧様式で作成する.Checked Then
                If mIs計画書_H26年度新様式モード Then
                    MsgBox("平成26年度版新様式データを旧様式に複写できません。")
                    Exit Sub
                End If
            End If
        End If
        If btn複写.Checked And mDataCount = 0 Then
            MsgBox("複写するデータが存在しません。")
            Exit Sub
        End If
        ' In copy mode no category is needed, because RadioButton_Click clears and disables the
        ' combo.
        If grp区分選択.Visible AndAlso cmb区分選択.SelectedIndex = -1 AndAlso (Not btn複写.Checked) Then
            MsgBox("種類を選択してください")
            Exit Sub
        End If

        ' A selection labelled 介 always turns the old-format option on, after the copy check above
        ' has already run.
        If cmb作成日1.SelectedItem IsNot Nothing AndAlso 0 < InStr(CType(cmb作成日1.SelectedItem, cComboData).ToString, "介") Then
            chk平成24年度版の旧様式で作成する.Checked = True
        End If

        ' Set before the outputs are filled; Close follows at the end of the method.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        p新規作成日 = Date作成日._My日付

        Select Case Run.PageNo

            Case 0, 1
            Case 2
                If m基本情報List IsNot Nothing Then
                    If 0 < m基本情報List.Length Then
                        ' Relies on the one-item-per-record order set in the constructor, so
                        ' SelectedIndex points at the same basic record.
                        p紐付け元_基本情報データ = m基本情報List(cmb作成日1.SelectedIndex)
                        If grp区分選択.Visible AndAlso Not btn複写.Checked Then
                            mSelected区分 = CType(cmb区分選択.SelectedItem, cComboData).内部キー
                        End If
                    End If
                End If
            Case Else
                If m指示書List IsNot Nothing Then
                    If 0 < m指示書List.Length AndAlso cmb作成日1.SelectedItem IsNot Nothing Then
                        ' Matches the selected item's key string against PK_指示書基準; if no record
                        ' matches, p紐付け元_指示書データ keeps its earlier value.
                        Dim tmpSelectedSirasyouKey As Integer = fc.ToInt(CType(cmb作成日1.SelectedItem, cComboData).内部キー, False)
                        For Each obj In m指示書List
                            If obj.PK_指示書基準 = tmpSelectedSirasyouKey Then
                                p紐付け元_指示書データ = obj
                                Exit For
                            End If
                        Next

                        If grp区分選択.Visible AndAlso Not btn複写.Checked Then
                            mSelected区分 = CType(cmb区分選択.SelectedItem, cComboData).内部キー
                        End If
                    End If
                End If
        End Select

        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel sets no output fields, so the caller should ignore them.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shared by both radio buttons. Copy mode clears the category and disables its group, and new
    ''' mode enables it again; a hidden group is left alone in both cases.
    ''' </summary>
    Private Sub RadioButton_Click(sender As Object, e As EventArgs) Handles btn複写.Click, btn新規作成.Click
        If btn複写.Checked Then
            If grp区分選択.Visible Then
                cmb区分選択.SelectedIndex = -1
                grp区分選択.Enabled = False
            End If
        Else
            If grp区分選択.Visible Then
                grp区分選択.Enabled = True
            End If
        End If

    End Sub

End Class
