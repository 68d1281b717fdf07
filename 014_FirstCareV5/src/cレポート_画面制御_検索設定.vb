' Drives the report search-condition dialog by filling the form's lists and defaults, holding one
' committed 検索条件 object, and copying between that object and the form controls in both directions.
' The constructor wires control events and loads defaults, then either snapshots the form into a
' new condition or applies a supplied one to it. OpenForm reapplies the committed condition before
' showing the dialog modally. Click_btn検索 validates and, on success, replaces the committed
' condition from the form, while Click_btnキャンセル reapplies the unchanged condition, discarding
' edits. Event handlers keep each ALL checkbox and its list from both being in effect, and 居宅支援
' mode hides the service-type controls and leaves the category row panel empty.
Imports FCLib
Imports FirstCareV5.cレポート_データ_検索条件
Imports FirstCareV5.cレポート_データ_検索条件.検索条件

Public Class cレポート_画面制御_検索設定
    ''' <summary>
    ''' The committed condition: replaced with a new object by makeClassFromForm (on search, clear
    ''' and construction without a condition), and read back onto the form on open and cancel.
    ''' </summary>
    Private m検索条件 As 検索条件
    Private WithEvents fm As fレポート_検索条件指定
    Private m分類_経過記録_名称 As String
    ''' <summary>
    ''' These display names are passed to each category row control, and the row's 名称 is what saved
    ''' 分類 entries are later matched against in SetClassToForm.
    ''' </summary>
    Private m分類_バイタル_名称 As String
    Private m分類_入浴記録_名称 As String
    Private m分類_排泄記録_名称 As String
    Private m分類_食事水分_名称 As String
    Private m分類_機能訓練記録_名称 As String
    Private Const LocationY As Integer = 0
    Private Const LocationX As Integer = 0
    ''' <summary>
    ''' Vertical step in pixels between stacked category rows in pnl分類_サブ.
    ''' </summary>
    Private Const Interval_vertival_分類 As Integer = 35

    ''' <summary>
    ''' Returns the held object itself; because search and clear assign a new object to the field, a
    ''' reference obtained earlier does not follow later changes.
    ''' </summary>
    Public ReadOnly Property get検索条件セット() As 検索条件
        Get
            Return m検索条件
        End Get
    End Property
    ''' <summary>
    ''' Handlers are attached before defaults are set, so the default Checked values already drive
    ''' the enable/disable handlers. SetDefaultValue must fill the lists before SetClassToForm runs,
    ''' since restoring works by matching saved keys against list items.
    ''' </summary>
    Public Sub New(ByRef 検索設定Form As fレポート_検索条件指定, _
                   ByVal _検索条件 As 検索条件)

        fm = 検索設定Form


        AddHandler_Sub()
        SetDefaultValue()

        If _検索条件 Is Nothing Then
            makeClassFromForm()
        Else
            m検索条件 = _検索条件
            SetClassToForm(m検索条件, True)

        End If


    End Sub


    Public Sub OpenForm()

        If m検索条件 IsNot Nothing Then
            SetClassToForm(m検索条件, True)
        End If
        ' ShowDialog fails on a form that is already visible, so the form is hidden first.
        fm.Visible = False
        fm.ShowDialog()
    End Sub
    Public Sub ClearForm()
        SetDefaultValue()
        makeClassFromForm()
    End Sub
    Private Sub makeClassFromForm()

        m検索条件 = GetDataClassFromForm()

    End Sub

    ''' <summary>
    ''' Start date is fc.d日付関係.翌月または前月 applied to today with -1, end date is today. Also called by
    ''' ClearForm, which is why the 居宅支援 layout change below is guarded against running twice.
    ''' </summary>
    Private Sub SetDefaultValue()

        With fm

            .Date開始日._My日付 = fc.d日付関係.翌月または前月(fc.d日付関係.当日, -1)
            .Date終了日._My日付 = fc.d日付関係.当日

            .rb期間指定有.Checked = True

            m分類_バイタル_名称 = "バイタル記録"
            m分類_入浴記録_名称 = "入浴記録"
            m分類_排泄記録_名称 = "排泄記録"
            m分類_食事水分_名称 = "食事/水分摂取記録"
            m分類_機能訓練記録_名称 = "機能訓練記録"
            .chk掲載期間1.Checked = True
            .chk掲載期間2.Checked = True
            .chk掲載期間3.Checked = True


            ' Category and place lists are rebuilt from scratch here, so earlier selections are
            ' lost on clear.
            Remake分類ComboList()

            .rb経過記録表示.Checked = True
            .chk経過記録分類ALL.Checked = True
            .chk経過記録場所ALL.Checked = True

            .chkサービス種類ALL.Checked = True


            If fc.Is居宅支援モード Then '居宅支援の場合==============
                .lbl検索_サービス.Visible = False
                .rb経過記録表示.Visible = False
                .rb経過記録非表示.Visible = False
                .lstサービス種類.Visible = False
                .chkサービス種類ALL.Visible = False

                ' The first run moves pnl分類 up to chkサービス種類ALL's Top, so on a later call the two
                ' Tops are equal and the panel is not moved or the lists doubled again.
                If .pnl分類.Top <> .chkサービス種類ALL.Top Then ' クリアで再度呼ばれても、広げるのは最初の一回だけ
                    .lbl分類.Top = .lbl検索_サービス.Top
                    .pnl分類.Top = .chkサービス種類ALL.Top

                    With .grp経過記録
                        .Height = .Height + fm.lst経過記録_場所.Height
                    End With
                    .lst経過記録_分類.Height = .lst経過記録_分類.Height * 2
                    .lst経過記録_場所.Height = .lst経過記録_場所.Height * 2
                End If

                .pnl分類_サブ.Visible = False

            Else  '居宅支援以外の場合=================================


                Dim cmb As Myサービス種別ComboBox = New Myサービス種別ComboBox
                Dim i As Integer
                ' Cleared before refilling so that a repeated call through ClearForm does not
                ' duplicate entries.
                .lstサービス種類.Items.Clear()
                cmb.init(False, False)

                For i = 0 To cmb.Items.Count - 1 'サービス種類リスト
                    .lstサービス種類.Items.Add(CType(cmb.Items(i), cComboData))
                Next

                ' Extra entry with an empty key after the service types supplied by the combo.
                .lstサービス種類.Items.Add(New cComboData("(未設定)", ""))

                .rb経過記録表示.Checked = True
                ' Only this branch builds the category row panel; in 居宅支援 mode pnl分類_サブ stays
                ' empty and hidden, so GetDataClassFromForm saves no 分類 entries.
                RemakePanel分類表示()


            End If


            ' Set before _InitCombo検索 runs, so it is already in effect when the list is built.
            .MyCombo職員情報1._Isリスト先頭に空行あり = False
            RemakeCombo職員情報List(Nothing)

            .txtキーワード.Text = ""

            Dim a() As Integer = New Integer() _
                   {mCashManager.m初期値情報.レポート掲載期間1, _
                    mCashManager.m初期値情報.レポート掲載期間2, _
                    mCashManager.m初期値情報.レポート掲載期間3}

            Dim l() As Label = New Label() {fm.lbl掲載期間1, fm.lbl掲載期間2, fm.lbl掲載期間3}

            ' Each label shows its configured day count, or 未使用 when the value is zero or
            ' negative; for example, 7 gives "7日間" and 0 gives "未使用".
            For i As Integer = 0 To 2

                If a(i) > 0 Then
                    l(i).Text = String.Format("{0}日間", a(i))
                Else
                    l(i).Text = "未使用"
                End If
            Next

        End With
    End Sub
    Private Sub AddHandler_Sub()
        With fm
            AddHandler .rb期間指定有.CheckedChanged, AddressOf rb期間指定_checkedchanged
            AddHandler .rb経過記録表示.CheckedChanged, AddressOf rb経過記録表示_CheckedChanged
            AddHandler .chk経過記録分類ALL.CheckedChanged, AddressOf chk経過記録分類ALL_CheckedChanged
            AddHandler .chk経過記録場所ALL.CheckedChanged, AddressOf chk経過記録場所ALL_CheckedChanged
            AddHandler .lst経過記録_分類.SelectedValueChanged, AddressOf lst経過記録_分類_SelectedValueChanged
            AddHandler .lst経過記録_場所.SelectedValueChanged, AddressOf lst経過記録_場所_SelectedValueChanged
            AddHandler .chkサービス種類ALL.CheckedChanged, AddressOf chkサービス種類ALL_CheckedChanged
            AddHandler .lstサービス種類.SelectedValueChanged, AddressOf lstサービス種類_SelectedValueChanged
        End With
    End Sub

    ''' <summary>
    ''' Returns False with the dialog still open when validation fails; 掲載期間 is checked first, so
    ''' only one message appears per click. Only on success is the committed condition replaced and
    ''' the form closed.
    ''' </summary>
    Public Function Click_btn検索() As Boolean

        '掲載期間が一つも選ばれていない場合のチェック
        If 掲載期間チェック() = False Then
            '再入力を促して終了
            Show掲載期間Message()
            '処理続行
            Return False
        ElseIf 記録期間チェック() = False Then
            Show記録期間Message()
            '処理続行
            Return False
        End If

        makeClassFromForm()

        fm.Close()
        Return True

    End Function
    Public Sub Click_btnキャンセル()

        ' Undoes edits made since the dialog opened by reapplying the last committed condition.
        SetClassToForm(m検索条件, True)

        fm.Close()
    End Sub


    Private Function 掲載期間チェック() As Boolean

        If fm.chk掲載期間1.Checked = False AndAlso _
           fm.chk掲載期間2.Checked = False AndAlso _
           fm.chk掲載期間3.Checked = False Then
            Return False
        Else
            Return True
        End If

    End Function
    Private Sub Show掲載期間Message()

        MsgBox("掲載期間が一つも選択されていません。")

    End Sub

    ''' <summary>
    ''' Fails only when a period is specified and start is later than end; equal dates pass, and
    ''' with no period specified the dates are not compared.
    ''' </summary>
    Private Function 記録期間チェック() As Boolean
        If fm.rb期間指定有.Checked = True And fm.Date開始日._My日付 > fm.Date終了日._My日付 Then
            Return False
        Else
            Return True
        End If
    End Function
    Private Sub Show記録期間Message()
        MsgBox("開始日が終了日よりも未来の日付です。")
    End Sub


    Private Sub rb期間指定_checkedchanged(ByVal sender As Object, _
                                          ByVal e As System.EventArgs)
        fm.Date開始日.Enabled = fm.rb期間指定有.Checked
        fm.Date終了日.Enabled = fm.rb期間指定有.Checked
    End Sub
    Private Sub rb経過記録表示_CheckedChanged(sender As Object, e As EventArgs)
        With fm
            .lst経過記録_分類.Enabled = .rb経過記録表示.Checked
            .lst経過記録_場所.Enabled = .rb経過記録表示.Checked
            .chk経過記録分類ALL.Enabled = .rb経過記録表示.Checked
            .chk経過記録場所ALL.Enabled = .rb経過記録表示.Checked
        End With
    End Sub
    ''' <summary>
    ''' Checking ALL clears the list selection. ClearSelected raises SelectedValueChanged, but with
    ''' nothing selected that handler leaves ALL checked, so the two handlers do not fight.
    ''' </summary>
    Private Sub chk経過記録分類ALL_CheckedChanged(sender As Object, e As EventArgs)
        If fm.chk経過記録分類ALL.Checked Then
            fm.lst経過記録_分類.ClearSelected()
        End If
    End Sub
    Private Sub chk経過記録場所ALL_CheckedChanged(sender As Object, e As EventArgs)
        If fm.chk経過記録場所ALL.Checked Then
            fm.lst経過記録_場所.ClearSelected()
        End If
    End Sub

    ''' <summary>
    ''' Any selected item unchecks ALL. Deselecting every item does not check ALL again, so a state
    ''' with ALL unchecked and nothing selected can be saved.
    ''' </summary>
    Private Sub lst経過記録_分類_SelectedValueChanged(sender As Object, e As EventArgs)
        Dim i As Integer
        For i = 0 To fm.lst経過記録_分類.Items.Count - 1
            If fm.lst経過記録_分類.GetSelected(i) Then
                fm.chk経過記録分類ALL.Checked = False
            End If
        Next


    End Sub
    Private Sub lst経過記録_場所_SelectedValueChanged(sender As Object, e As EventArgs)
        Dim i As Integer
        For i = 0 To fm.lst経過記録_場所.Items.Count - 1
            If fm.lst経過記録_場所.GetSelected(i) Then
                fm.chk経過記録場所ALL.Checked = False
            End If
        Next

    End Sub

    Private Sub chkサービス種類ALL_CheckedChanged(sender As Object, e As EventArgs)
        If fm.chkサービス種類ALL.Checked Then
            fm.lstサービス種類.ClearSelected()
        End If
    End Sub
    Private Sub lstサービス種類_SelectedValueChanged(sender As Object, e As EventArgs)
        Dim i As Integer
        For i = 0 To fm.lstサービス種類.Items.Count - 1
            If fm.lstサービス種類.GetSelected(i) Then
                fm.chkサービス種類ALL.Checked = False
            End If
        Next

    End Sub


    Private Sub Remake分類ComboList()
        With fm
            Dim c経過記録_分類 As MySentakuCombo
            '分類
            c経過記録_分類 = New MySentakuCombo
            Dim i As Integer
            .lst経過記録_分類.Items.Clear()
            c経過記録_分類._Myヒストリ項目名 = "経過記録_分類"
            ' Both lists are copied item by item from a MySentakuCombo loaded under a history item
            ' name, so list entries are the same cComboData objects whose 内部キー values are saved
            ' and matched.
            c経過記録_分類._Myデータ読込み("", True, False)

            For i = 0 To c経過記録_分類.ComboBox1.Items.Count - 1
                .lst経過記録_分類.Items.Add(CType(c経過記録_分類.ComboBox1.Items(i), cComboData))
            Next

            '場所
            Dim c記録場所 As MySentakuCombo
            c記録場所 = New MySentakuCombo
            .lst経過記録_場所.Items.Clear()
            c記録場所._Myヒストリ項目名 = "経過記録_場所"
            c記録場所._Myデータ読込み("", True, False)

            For i = 0 To c記録場所.ComboBox1.Items.Count - 1
                .lst経過記録_場所.Items.Add(CType(c記録場所.ComboBox1.Items(i), cComboData))
            Next


        End With
    End Sub

    Private Sub RemakeCombo職員情報List(ByVal argFinder As Finder職員情報)
        fm.MyCombo職員情報1._InitCombo検索(argFinder)
        ' "(全員)" with an empty key is inserted at index 0 and selected, so an empty 報告者番号 restores
        ' to it.
        fm.MyCombo職員情報1.Items.Insert(0, New cComboData("(全員)", ""))
        fm.MyCombo職員情報1.SelectedIndex = 0
    End Sub

    Private Sub RemakePanel分類表示()

        fm.pnl分類_サブ.Controls.Clear()
        Dim LstCtl As List(Of レポート_検索行表示Ctl_分類)
        LstCtl = RemakePanel分類リスト()
        Dim gbTotalHeight As Integer
        Dim gbTmp As レポート_検索行表示Ctl_分類
        ' The panel sits 137 pixels below the top of grp経過記録 and matches its width.
        fm.pnl分類_サブ.Location = New System.Drawing.Point(fm.grp経過記録.Location.X, fm.grp経過記録.Location.Y + 137)
        fm.pnl分類_サブ.Width = fm.grp経過記録.Width
        gbTotalHeight = 0
        Dim i As Integer = 0
        For Each gbTmp In LstCtl
            ' Rows are stacked at 35-pixel steps in list order; with five rows the tops are 0, 35,
            ' 70, 105 and 140.
            gbTmp.Location = New System.Drawing.Point(0, 0 + (Interval_vertival_分類 * i))
            fm.pnl分類_サブ.Controls.Add(gbTmp)
            i += 1
            gbTotalHeight += gbTmp.gb.Height
        Next

        ' The panel height is the sum of each row's gb height, not the step times the row count.
        fm.pnl分類_サブ.Height = gbTotalHeight

    End Sub
    Private Function RemakePanel分類リスト() As List(Of レポート_検索行表示Ctl_分類)
        Dim lstCtl As New List(Of レポート_検索行表示Ctl_分類)
        Dim ctl分類 As レポート_検索行表示Ctl_分類

        Dim btmp As Boolean
        Dim bホーム入浴記録有無, bホーム入居者活動1有無, bホーム入居者活動2有無 As Boolean

        With fm

            ' Four rows are always built, in a fixed order, each with its name plus a distinct
            ' digit suffix as the last argument.
            ctl分類 = New レポート_検索行表示Ctl_分類(1, 1, 1, m分類_バイタル_名称, m分類_バイタル_名称, Nothing, m分類_バイタル_名称 & "1")
            lstCtl.Add(ctl分類)

            ctl分類 = New レポート_検索行表示Ctl_分類(1, 1, 1, m分類_食事水分_名称, m分類_食事水分_名称, Nothing, m分類_食事水分_名称 & "2")
            lstCtl.Add(ctl分類)

            ctl分類 = New レポート_検索行表示Ctl_分類(1, 1, 1, m分類_排泄記録_名称, m分類_排泄記録_名称, Nothing, m分類_排泄記録_名称 & "3")
            lstCtl.Add(ctl分類)

            ctl分類 = New レポート_検索行表示Ctl_分類(1, 1, 1, m分類_入浴記録_名称, m分類_入浴記録_名称, Nothing, m分類_入浴記録_名称 & "4")
            lstCtl.Add(ctl分類)


            '機能訓練

            ''ホームの入浴記録 使用チェック ========================================================


            btmp = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(15) <> "" OrElse _
                                                  mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(65) <> ""

            bホーム入浴記録有無 = btmp
            ''================================================================================

            ''入居者の活動 使用チェック ========================================================
            btmp = (mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(16) <> "" OrElse _
                                                  mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(66) <> "")

            bホーム入居者活動1有無 = btmp
            ''================================================================================
            ''入居者の活動 使用チェック ========================================================
            btmp = (mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(72) <> "" OrElse _
                                     mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(74) <> "")

            bホーム入居者活動2有無 = btmp
            ''================================================================================

            If bホーム入浴記録有無 OrElse bホーム入居者活動1有無 OrElse bホーム入居者活動2有無 Then
                ' The fifth row appears when any of the three checks passes, and is built with 0
                ' instead of 1 as its second argument.
                ctl分類 = New レポート_検索行表示Ctl_分類(1, 0, 1, m分類_機能訓練記録_名称, m分類_機能訓練記録_名称, Nothing, m分類_機能訓練記録_名称 & "5")
                lstCtl.Add(ctl分類)
            End If

        End With


        Return lstCtl

    End Function

    Private Function GetDataClassFromForm() As 検索条件
        Dim Data As New 検索条件
        Dim Count分類 As Integer = fm.pnl分類_サブ.Controls.Count

        ' InitXmlClass_ALL replaces Data with a fresh object whose 分類 array is sized to the
        ' panel's row count.
        InitXmlClass_ALL(Data, Count分類)


        With Data

            .期間指定有 = fm.rb期間指定有.Checked
            .キーワード = fm.txtキーワード.Text
            .開始日 = fm.Date開始日._My日付
            .終了日 = fm.Date終了日._My日付
            .掲載期間1 = fm.chk掲載期間1.Checked
            .掲載期間2 = fm.chk掲載期間2.Checked
            .掲載期間3 = fm.chk掲載期間3.Checked

            If fc.Is居宅支援モード Then  '========================
                ' In 居宅支援 mode the service type is always the fixed pair "43" and "43.居宅介護支援",
                ' whatever the hidden list holds.
                Data.サービス種類番号 = "43"
                Data.サービス種類名 = "43.居宅介護支援"

            Else    '居宅支援の場合以外===========================

                Dim j As Integer = 0
                Dim i As Integer
                If fm.chkサービス種類ALL.Checked = False Then
                    For i = 0 To fm.lstサービス種類.Items.Count - 1
                        If fm.lstサービス種類.GetSelected(i) Then
                            ' Grows the array by one slot per selected item while keeping earlier
                            ' entries.
                            ReDim Preserve .サービス種類リスト(j)
                            .サービス種類リスト(j) = New サービス種類条件
                            .サービス種類リスト(j).番号 = CType(fm.lstサービス種類.Items(i), cComboData).内部キー
                            .サービス種類リスト(j).名称 = CType(fm.lstサービス種類.Items(i), cComboData).ToString
                            j = j + 1
                        End If
                    Next

                    ' Exactly one selection is stored as the scalar number and name with the list
                    ' set to Nothing; with two or more, only the list is filled. SetClassToForm
                    ' reads the scalar only when the list is Nothing.
                    If j = 1 Then
                        Data.サービス種類名 = .サービス種類リスト(0).名称
                        Data.サービス種類番号 = .サービス種類リスト(0).番号
                        Data.サービス種類リスト = Nothing
                    End If

                Else
                    ' ALL is stored as number "0" and name "(全て)" with no list.
                    Data.サービス種類番号 = "0"
                    Data.サービス種類名 = "(全て)"
                    Data.サービス種類リスト = Nothing
                End If
            End If

            .経過記録表示 = fm.rb経過記録表示.Checked

            Dim j1 As Integer = 0
            Dim j2 As Integer = 0
            Dim i1 As Integer
            Dim i2 As Integer

            If fm.chk経過記録分類ALL.Checked = False Then
                For i1 = 0 To fm.lst経過記録_分類.Items.Count - 1
                    If fm.lst経過記録_分類.GetSelected(i1) Then
                        ReDim Preserve .経過記録分類リスト(j1)
                        .経過記録分類リスト(j1) = New 経過記録条件
                        .経過記録分類リスト(j1).名称 = CType(fm.lst経過記録_分類.Items(i1), cComboData).内部キー
                        j1 = j1 + 1
                    End If
                Next

                ' The first selected category key is also copied into the scalar 経過記録分類, so
                ' SetClassToForm, which reads both the scalar and the list, still selects it.
                If j1 > 0 Then
                    .経過記録分類 = .経過記録分類リスト(0).名称
                End If
            Else
                .経過記録分類 = ""
                .経過記録分類リスト = Nothing
            End If


            ' Places are kept only as a list; unlike categories there is no scalar copy.
            If fm.chk経過記録場所ALL.Checked = False Then
                For i2 = 0 To fm.lst経過記録_場所.Items.Count - 1
                    If fm.lst経過記録_場所.GetSelected(i2) Then
                        ReDim Preserve .経過記録場所リスト(j2)
                        .経過記録場所リスト(j2) = New 経過記録条件
                        .経過記録場所リスト(j2).名称 = CType(fm.lst経過記録_場所.Items(i2), cComboData).内部キー
                        j2 = j2 + 1
                    End If
                Next
            Else
                '未選択
                .経過記録場所リスト = Nothing
            End If

            If fm.MyCombo職員情報1 IsNot Nothing Then
                .報告者番号 = fm.MyCombo職員情報1._Selected職員Key
            End If

            Dim ctlBtm As レポート_検索行表示Ctl_分類
            Dim i3 As Integer
            ' Row state is saved by panel position, with each entry carrying the row's 名称 so
            ' SetClassToForm can match rows by name.
            For i3 = 0 To Count分類 - 1
                ctlBtm = CType(fm.pnl分類_サブ.Controls(i3), レポート_検索行表示Ctl_分類)
                .分類(i3) = New コントロール情報
                .分類(i3).選択 = ctlBtm.CheckedRadioBtn
                .分類(i3).名称 = ctlBtm.名称
            Next

        End With

        Return Data
    End Function


    ''' <summary>
    ''' ByRef lets the new object replace the caller's variable. The array is resized only when
    ''' there are at least two rows.
    ''' </summary>
    Private Sub InitXmlClass_ALL(ByRef arg As 検索条件, ByVal Count分類 As Integer)
        arg = New 検索条件

        If Count分類 > 1 Then
            ReDim arg.分類(Count分類 - 1)
        End If

    End Sub


    ''' <summary>
    ''' The ALL checkboxes are set last, after list items are selected, because SetSelected fires
    ''' the handler that unchecks ALL; the computed flag is then written explicitly. A saved key
    ''' that matches no current item leaves its ALL checked.
    ''' </summary>
    Private Sub SetClassToForm(ByVal ReadClass As 検索条件, ByVal IsSetDate As Boolean)
        Dim iクラスStructureCount As Integer = fm.pnl分類_サブ.Controls.Count


        With ReadClass

            fm.rb期間指定有.Checked = .期間指定有
            fm.rb期間指定無.Checked = Not (.期間指定有)

            ' Both dates must be set (not the default Date) to be restored; otherwise the same
            ' defaults as SetDefaultValue are used.
            If IsSetDate AndAlso .開始日 <> Nothing AndAlso .終了日 <> Nothing Then
                fm.Date開始日._My日付 = .開始日
                fm.Date終了日._My日付 = .終了日
            Else
                fm.Date開始日._My日付 = FCLib.fc.d日付関係.翌月または前月(FCLib.fc.d日付関係.当日, -1)
                fm.Date終了日._My日付 = FCLib.fc.d日付関係.当日
            End If

            fm.chk掲載期間1.Checked = .掲載期間1
            fm.chk掲載期間2.Checked = .掲載期間2
            fm.chk掲載期間3.Checked = .掲載期間3

            fm.txtキーワード.Text = .キーワード

            fm.rb経過記録表示.Checked = .経過記録表示
            fm.rb経過記録非表示.Checked = Not .経過記録表示


            '経過記録==================================================================
            Dim blnKeika_分類_All As Boolean = True
            Dim blnKeika_場所_All As Boolean = True

            Dim i1, i2 As Integer


            ' Selections left from before (such as one made and then cancelled) are cleared first,
            ' so only the saved ones are restored.
            fm.lst経過記録_分類.ClearSelected()
            If .経過記録分類 <> "" Then
                For i1 = 0 To fm.lst経過記録_分類.Items.Count - 1

                    If .経過記録分類 = CType(fm.lst経過記録_分類.Items(i1), cComboData).内部キー Then
                        fm.lst経過記録_分類.SetSelected(i1, True)
                        blnKeika_分類_All = False
                        Exit For
                    End If
                Next
            End If

            ' The scalar and list paths can both select items; selecting the same index twice has
            ' no further effect.
            If .経過記録分類リスト Is Nothing = False Then

                For i1 = 0 To fm.lst経過記録_分類.Items.Count - 1

                    For Each op As 経過記録条件 In .経過記録分類リスト
                        If op.名称 = CType(fm.lst経過記録_分類.Items(i1), cComboData).内部キー Then
                            fm.lst経過記録_分類.SetSelected(i1, True)
                            blnKeika_分類_All = False
                            Exit For
                        End If
                    Next
                Next

            End If

            fm.chk経過記録分類ALL.Checked = blnKeika_分類_All


            fm.lst経過記録_場所.ClearSelected()
            If .経過記録場所リスト Is Nothing = False Then

                For i2 = 0 To fm.lst経過記録_場所.Items.Count - 1

                    For Each op As 経過記録条件 In .経過記録場所リスト
                        If op.名称 = CType(fm.lst経過記録_場所.Items(i2), cComboData).内部キー Then
                            fm.lst経過記録_場所.SetSelected(i2, True)
                            blnKeika_場所_All = False
                            Exit For
                        End If
                    Next
                Next
            End If

            fm.chk経過記録場所ALL.Checked = blnKeika_場所_All

            'コントロールパネル=========================================================
            Dim srcCtl As レポート_検索行表示Ctl_分類

            ' Rows are matched to saved entries by 名称; Nothing entries are skipped, and a row with
            ' no matching entry keeps the choice it already has.
            If .分類 Is Nothing = False Then
                For i1 = 0 To fm.pnl分類_サブ.Controls.Count - 1

                    For Each op As cレポート_データ_検索条件.コントロール情報 In .分類
                        If op Is Nothing = False Then

                            srcCtl = CType(fm.pnl分類_サブ.Controls(i1), レポート_検索行表示Ctl_分類)
                            If op.名称 = srcCtl.名称 Then

                                srcCtl.CheckedRadioBtn = op.選択
                                Exit For
                            End If
                        End If
                    Next
                Next
            End If

            'サービス種類==================================================================
            Dim blnサービス種類_All As Boolean = True
            fm.lstサービス種類.ClearSelected()
            ' A saved list selects each matching item. Otherwise the scalar number is used, which
            ' covers both the single-selection case and the "0" written for ALL; when no item
            ' carries that key, nothing is selected and ALL stays checked.
            If .サービス種類リスト Is Nothing = False Then
                For i1 = 0 To fm.lstサービス種類.Items.Count - 1
                    For Each op As サービス種類条件 In .サービス種類リスト
                        If op.番号 = CType(fm.lstサービス種類.Items(i1), cComboData).内部キー Then
                            fm.lstサービス種類.SetSelected(i1, True)
                            blnサービス種類_All = False
                            Exit For
                        End If
                    Next
                Next
            Else
                Dim i3 As Integer
                For i3 = 0 To fm.lstサービス種類.Items.Count - 1
                    If .サービス種類番号 = CType(fm.lstサービス種類.Items(i3), cComboData).内部キー Then
                        fm.lstサービス種類.SetSelected(i3, True)
                        blnサービス種類_All = False
                        Exit For
                    End If
                Next

            End If

            fm.chkサービス種類ALL.Checked = blnサービス種類_All

            Dim i4 As Integer
            ' The first item whose key equals 報告者番号 is selected; with no match, the combo keeps
            ' its current selection.
            For i4 = 0 To fm.MyCombo職員情報1.Items.Count - 1
                If .報告者番号 = CType(fm.MyCombo職員情報1.Items(i4), cComboData).内部キー Then
                    fm.MyCombo職員情報1.SelectedIndex = i4
                    Exit For
                End If
            Next

        End With

    End Sub

End Class
