' Drives the care-record search-condition dialog and keeps each login user's conditions in an XML
' file. The constructor builds the form, fills its lists and per-category rows, and applies any
' default it was given. It then either shows the form modally, or, without showing it, restores
' this user's saved conditions from the file or writes the current form state back to it.
' GetDataClassFromForm turns the form into a 検索条件 object, which get検索条件セット hands out. On search,
' MakeWriteXML merges the form into the per-user list read from the file and OutputXmlFile
' rewrites the file. The 居宅支援 mode flag selects the file name, so each mode keeps its own file.
Imports FCLib
Public Class cケア記録_画面制御_検索条件
    '外部参照用プロパティ
    Public ReadOnly Property get検索条件セット() As cケア記録_データ_検索条件.検索条件
        Get
            ' After a cancel, the default passed to the constructor is returned if there was one.
            ' Otherwise it returns the snapshot that makeClass took in the constructor, before
            ' SetValue filled the form.
            If _pIsキャンセル Then
                If _pOLD検索条件 IsNot Nothing Then
                    Return _pOLD検索条件
                Else
                    Return _p検索条件
                End If
            Else
                ' When not cancelled, the conditions are rebuilt from the live form on every read.
                ' A read after the dialog closes reflects the controls as they were left, and each
                ' read returns a new object.
                makeClass()
                Return _p検索条件
            End If
        End Get
    End Property
    ''' <summary>
    ''' True only after the cancel button is pressed. The search button resets it, and closing the
    ''' window any other way leaves the False set in the constructor.
    ''' </summary>
    Public ReadOnly Property getIsキャンセル() As Boolean
        Get
            Return _pIsキャンセル
        End Get
    End Property

    '内部変数
    Private _p検索条件 As cケア記録_データ_検索条件.検索条件
    ''' <summary>
    ''' The DefalutValue given to the constructor, possibly Nothing. It is used only as the cancel
    ''' result.
    ''' </summary>
    Private _pOLD検索条件 As cケア記録_データ_検索条件.検索条件
    ''' <summary>
    ''' Set by the two button handlers. It decides whether get検索条件セット rebuilds from the form.
    ''' </summary>
    Private _pIsキャンセル As Boolean
    '内部変数-Xmlデータ
    Private _pFileNameXml As String
    ''' <summary>
    ''' Filled by RemakePanel分類リスト. The order of this list sets each row's vertical position in
    ''' pnlサブ and its index in the 分類 arrays built from the panel.
    ''' </summary>
    Dim _p分類コントロールリスト As List(Of ケア記録_検索_分類行表示Ctl)
    ''' <summary>
    ''' One instance per object. SetClassToForm adds it to pnl連携記録 at most once, under the
    ''' conditions checked there. SetClassFromForm reads it directly, while GetDataClassFromForm
    ''' finds it through the panel's controls.
    ''' </summary>
    Dim m連携記録Ctl As ケア記録_検索_連携記録Ctl = New ケア記録_検索_連携記録Ctl()

    ''' <summary>
    ''' Declared WithEvents, but its events are wired by hand in AddHandler_Sub.
    ''' </summary>
    Private WithEvents fm As fケア記録_検索条件指定
    '分類名称
    Dim m分類_バイタル_名称 As String
    ''' <summary>
    ''' These display names are set in SetValue. RemakePanel分類リスト uses each one as a row label and,
    ''' with a sequence number appended, as the row's last constructor argument.
    ''' </summary>
    Dim m分類_入浴記録_名称 As String
    Dim m分類_排泄記録_名称 As String
    Dim m分類_食事水分_名称 As String
    Dim m分類_お便りノート_名称 As String
    Dim m分類_サービス開始終了時刻_名称 As String
    Dim m分類_機能訓練記録_名称 As String
    Dim m分類_居住サービス記録_名称 As String
    Dim m分類_服薬記録_名称 As String
    Dim m分類_チェックインチェックアウト_名称 As String
    Dim m分類_オーダー記録_名称 As String
    Dim m分類_利用者署名_名称 As String
    Dim m分類_訪問申し送り_名称 As String
    Dim m分類_責任者指示_名称 As String

    ''' <summary>
    ''' Offsets and vertical spacing for the category rows in pnlサブ. Row i sits at Y = 0 + 37 * i,
    ''' so the third row (i = 2) is at 74.
    ''' </summary>
    Const LocationY As Integer = 0
    Const LocationX As Integer = 0
    ''' <summary>
    ''' Also added to pnlサブ's height in SetClassToForm whenever the linked-record panel is not
    ''' shown.
    ''' </summary>
    Const Interval As Integer = 37

    ''' <summary>
    ''' IsOpen True shows the dialog modally. With IsOpen False and IsClear False, the user's saved
    ''' conditions are loaded into the hidden form. With IsOpen False and IsClear True, the current
    ''' form state (the SetValue defaults plus any DefalutValue) is written to the file as this
    ''' user's entry, replacing what was stored.
    ''' </summary>
    Public Sub New(Optional ByVal IsOpen As Boolean = True, Optional ByVal DefalutValue As cケア記録_データ_検索条件.検索条件 = Nothing, Optional ByVal IsClear As Boolean = False)
        _pIsキャンセル = False

        ' The file sits beside the executable, and the mode decides which of the two names is
        ' used.
        If FCLib.fc.Is居宅支援モード Then
            _pFileNameXml = My.Application.Info.DirectoryPath + "\CareDataInput_Shien.xml"
        Else
            _pFileNameXml = My.Application.Info.DirectoryPath + "\CareDataInput.xml"
        End If

        _pOLD検索条件 = DefalutValue
        fm = New fケア記録_検索条件指定()
        ' The handlers are attached before SetValue, so the check changes that SetValue makes run
        ' through them. For example, checking an ALL box clears that list's selection.
        AddHandler_Sub()
        ' Taken before SetValue sets dates and lists. This is what a cancel returns when no
        ' default was given.
        makeClass()
        SetValue()
        If DefalutValue IsNot Nothing Then
            ' Only this call applies the period flag and the dates. The restore from XML below
            ' leaves the dates at the SetValue defaults.
            SetClassToForm(DefalutValue, True)
        End If
        If IsOpen Then
            ' Blocks until Click_btn検索 or Click_btnキャンセル closes the form. The caller then reads
            ' the result through the two properties.
            fm.ShowDialog()
        Else
            If IsOpen = False And IsClear = False Then
                ' A missing, unreadable or invalid file yields Nothing, which leaves the form at
                ' its defaults.
                Dim RetClass As cケア記録_データ_検索条件.職員一覧 = ReadXml()
                If RetClass IsNot Nothing Then
                    SetXmlToClass(RetClass)
                End If
            ElseIf IsOpen = False And IsClear = True Then
                ' MakeWriteXML merges the current form into the file's list as this user's entry.
                ' OutputXmlFile then overwrites the file with that list.
                Dim work As cケア記録_データ_検索条件.職員一覧 = MakeWriteXML()
                OutputXmlFile(work)
            End If
        End If
    End Sub

    Private Sub makeClass()
        ' Replaces _p検索条件 with a new object built from the form's current state.
        _p検索条件 = GetDataClassFromForm()
    End Sub
    Private Sub SetValue()
        With fm
            ' The start date is 翌月または前月 applied to today with -1, and the end date is today.
            .Date開始日._My日付 = FCLib.fc.d日付関係.翌月または前月(FCLib.fc.d日付関係.当日(False), -1)
            .Date終了日._My日付 = FCLib.fc.d日付関係.当日(False)
            ' If this changes the value, rb期間指定_CheckedChanged enables both date pickers.
            .rb期間指定有.Checked = True

            m分類_バイタル_名称 = "バイタル記録"
            m分類_入浴記録_名称 = "入浴記録"
            m分類_排泄記録_名称 = "排泄記録"
            m分類_食事水分_名称 = "食事/水分摂取記録"
            m分類_機能訓練記録_名称 = "機能訓練記録"
            m分類_サービス開始終了時刻_名称 = "出欠席"
            m分類_お便りノート_名称 = "お便りノート"
            ' Unlike the fixed literals around it, this name comes from FCLib.xConst.
            m分類_居住サービス記録_名称 = FCLib.xConst.Get居住サービス_名称()
            m分類_服薬記録_名称 = "服薬記録"
            m分類_チェックインチェックアウト_名称 = "ﾁｪｯｸｲﾝ・ﾁｪｯｸｱｳﾄ"
            m分類_オーダー記録_名称 = "オーダー記録"
            m分類_利用者署名_名称 = "利用者署名"
            m分類_訪問申し送り_名称 = "訪問申し送り"
            m分類_責任者指示_名称 = "責任者指示"

            ' The lists are filled before the ALL boxes are checked, so the ALL handlers clear any
            ' selection on freshly loaded items.
            Remake分類ComboList()

            .chk経過記録分類ALL.Checked = True
            .chk経過記録場所ALL.Checked = True
            .chkサービス種類ALL.Checked = True

            ' In 居宅支援 mode the service-type controls and the category panel are hidden, and the
            ' category label and panel move up into the freed space. RemakePanel分類表示 is not called
            ' in this branch, so no category rows are added to pnlサブ.
            If FCLib.fc.Is居宅支援モード Then
                .lbl検索_サービス.Visible = False
                .rb経過記録表示.Visible = False
                .rb経過記録非表示.Visible = False
                .lstサービス種類.Visible = False
                .chkサービス種類ALL.Visible = False
                .lbl検索_分類.Top = .lbl検索_サービス.Top
                .pnl分類.Top = .chkサービス種類ALL.Top
                .grp経過記録.Height += .lst経過記録_場所.Height
                .lst経過記録_分類.Height = .lst経過記録_分類.Height * 2
                .lst経過記録_場所.Height = .lst経過記録_場所.Height * 2
                .pnlサブ.Visible = False
            Else
                ' Service types are copied from a Myサービス種別ComboBox initialised with init(False,
                ' False). They are added one item at a time as cComboData.
                Dim cmb As New Myサービス種別ComboBox()
                Dim i As Integer
                .lstサービス種類.Items.Clear()
                cmb.init(False, False)
                For i = 0 To cmb.Items.Count - 1
                    .lstサービス種類.Items.Add(CType(cmb.Items(i), cComboData))
                Next
                ' A trailing entry with an empty 内部キー. Restoring a condition whose service number
                ' is "" selects this entry.
                .lstサービス種類.Items.Add(New cComboData("(未設定)", ""))
                .rb経過記録表示.Checked = True
                ' Builds and lays out the category rows in pnlサブ below grp経過記録.
                RemakePanel分類表示()
            End If

            ' No blank first row is requested, because RemakeCombo職員情報List inserts "(全員)" at index
            ' 0 itself.
            .MyCombo職員情報1._Isリスト先頭に空行あり = False
            RemakeCombo職員情報List(Nothing)
        End With
    End Sub

    Private Sub AddHandler_Sub()
        With fm
            AddHandler .btn検索.Click, AddressOf Click_btn検索
            AddHandler .btnキャンセル.Click, AddressOf Click_btnキャンセル

            AddHandler .rb期間指定有.CheckedChanged, AddressOf rb期間指定_CheckedChanged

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
    ''' Validates the date range first. On success it saves this user's conditions to the XML file,
    ''' clears the cancel flag and closes the form. On failure the form stays open. MakeWriteXML
    ''' returns Nothing when reading or merging fails.
    ''' </summary>
    Private Sub Click_btn検索(ByVal sender As Object, ByVal e As EventArgs)
        If 日付チェック() = False Then
            ShowMessage()
            Return
        End If
        Dim work As cケア記録_データ_検索条件.職員一覧 = MakeWriteXML()
        OutputXmlFile(work)
        _pIsキャンセル = False
        fm.Close()
    End Sub
    Private Sub Click_btnキャンセル(ByVal sender As Object, ByVal e As EventArgs)
        _pIsキャンセル = True
        fm.Close()
    End Sub
    Private Function 日付チェック() As Boolean
        ' Checked only when a period is specified. Equal dates pass. A start on the 10th with an
        ' end on the 1st of the same month returns False.
        If fm.rb期間指定有.Checked And fm.Date開始日._My日付 > fm.Date終了日._My日付 Then
            '開始日付>終了日付
            Return False
        End If
        Return True
    End Function
    Private Sub ShowMessage()
        MsgBox("開始日が終了日よりも未来の日付です。")
    End Sub
    '--------------------
    '検索条件の入力補助
    '--------------------
    Private Sub rb期間指定_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Both date pickers follow the period radio button, so they are disabled when no period is
        ' set.
        With fm
            .Date開始日.Enabled = .rb期間指定有.Checked
            .Date終了日.Enabled = .rb期間指定有.Checked
        End With
    End Sub

    '経過記録表示用検索コンボ分類・場所のCheckControl
    Private Sub rb経過記録表示_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' The category and place lists can be used only while progress records are shown.
        With fm
            .lst経過記録_分類.Enabled = .rb経過記録表示.Checked
            .lst経過記録_場所.Enabled = .rb経過記録表示.Checked
        End With
    End Sub

    Private Sub chk経過記録分類ALL_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Clearing the selection also raises SelectedValueChanged. With nothing selected, that
        ' handler leaves ALL checked.
        If fm.chk経過記録分類ALL.Checked Then
            fm.lst経過記録_分類.ClearSelected()
        End If
    End Sub
    Private Sub chk経過記録場所ALL_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If fm.chk経過記録場所ALL.Checked Then
            fm.lst経過記録_場所.ClearSelected()
        End If
    End Sub

    Private Sub lst経過記録_分類_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim i As Integer
        ' Any selected item unchecks ALL, but deselecting every item never re-checks it. ALL then
        ' stays unchecked with an empty selection.
        For i = 0 To fm.lst経過記録_分類.Items.Count - 1
            If fm.lst経過記録_分類.GetSelected(i) Then
                '1つでもチェックがあればチェックALL解除
                fm.chk経過記録分類ALL.Checked = False
            End If
        Next
    End Sub
    Private Sub lst経過記録_場所_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim i As Integer
        For i = 0 To fm.lst経過記録_場所.Items.Count - 1
            If fm.lst経過記録_場所.GetSelected(i) Then
                '1つでもチェックがあればチェックALL解除
                fm.chk経過記録場所ALL.Checked = False
            End If
        Next
    End Sub
    Private Sub chkサービス種類ALL_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If fm.chkサービス種類ALL.Checked Then
            'フォームの選択解除
            fm.lstサービス種類.ClearSelected()
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the category list: one selection unchecks ALL, and clearing all selections does
    ''' not re-check it.
    ''' </summary>
    Private Sub lstサービス種類_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim i As Integer
        For i = 0 To fm.lstサービス種類.Items.Count - 1
            If fm.lstサービス種類.GetSelected(i) Then
                fm.chkサービス種類ALL.Checked = False
            End If
        Next
    End Sub

    '------------------------
    'コントロールの再生成
    '------------------------
    Private Sub Remake分類ComboList()
        ' A MySentakuCombo is used only as a loader. Setting its history item name and calling
        ' _Myデータ読込み fills its ComboBox1, whose items are copied into the form's list. The copied
        ' 内部キー values are what the conditions store.
        Dim d経過記録分類 As MySentakuCombo
        Dim d経過記録場所 As MySentakuCombo
        Dim i As Integer
        With fm
            d経過記録分類 = New MySentakuCombo()
            .lst経過記録_分類.Items.Clear()
            d経過記録分類._Myヒストリ項目名 = "経過記録_分類"
            d経過記録分類._Myデータ読込み("", True, False)
            For i = 0 To d経過記録分類.ComboBox1.Items.Count - 1
                .lst経過記録_分類.Items.Add(CType(d経過記録分類.ComboBox1.Items(i), cComboData))
            Next
            ' The same load for places, under the history item name 経過記録_場所.
            d経過記録場所 = New MySentakuCombo()
            .lst経過記録_場所.Items.Clear()
            d経過記録場所._Myヒストリ項目名 = "経過記録_場所"
            d経過記録場所._Myデータ読込み("", True, False)
            For i = 0 To d経過記録場所.ComboBox1.Items.Count - 1
                .lst経過記録_場所.Items.Add(CType(d経過記録場所.ComboBox1.Items(i), cComboData))
            Next
        End With
    End Sub
    ''' <summary>
    ''' The combo is rebuilt through _InitCombo検索 with the given finder, and "(全員)" is added at
    ''' index 0 with an empty key. SetClassToForm matches 報告者番号 against these keys, so a saved ""
    ''' selects "(全員)" again.
    ''' </summary>
    Private Sub RemakeCombo職員情報List(ByVal argFinder As Finder職員情報)
        With fm
            .MyCombo職員情報1._InitCombo検索(argFinder)
            .MyCombo職員情報1.Items.Insert(0, New cComboData("(全員)", ""))
            .MyCombo職員情報1.SelectedIndex = 0
        End With
    End Sub
    Private Sub RemakePanel分類表示()
        With fm
            RemakePanel分類リスト()
            Dim panelHeight As Integer = 0
            ' pnlサブ is placed directly under grp経過記録 and given the same width.
            .pnlサブ.Location = New Point(.grp経過記録.Location.X, .grp経過記録.Location.Y + .grp経過記録.Height)
            .pnlサブ.Width = .grp経過記録.Width
            panelHeight = 0
            Dim i As Integer = 0
            ' Rows are spaced by Interval, but the panel height is the sum of each row's gb
            ' height. Five rows whose gb is 37 high give a height of 185.
            For Each ctl As ケア記録_検索_分類行表示Ctl In _p分類コントロールリスト
                ctl.Location = New Point(LocationX, LocationY + Interval * i)
                .pnlサブ.Controls.Add(ctl)
                i += 1
                panelHeight += ctl.gb.Height
            Next
            .pnlサブ.Height = panelHeight
        End With
    End Sub
    Private Sub RemakePanel分類リスト()
        With fm
            ' The first four rows are always present. The rest depend on the flags below, so the
            ' row count, and with it the size of the 分類 arrays, varies from install to install.
            _p分類コントロールリスト = New List(Of ケア記録_検索_分類行表示Ctl)
            Dim ctl As ケア記録_検索_分類行表示Ctl
            ctl = New ケア記録_検索_分類行表示Ctl(1, 1, 1, m分類_バイタル_名称, m分類_バイタル_名称, 0, m分類_バイタル_名称 + "1")
            _p分類コントロールリスト.Add(ctl)

            ctl = New ケア記録_検索_分類行表示Ctl(1, 1, 1, m分類_食事水分_名称, m分類_食事水分_名称, 0, m分類_食事水分_名称 + "2")
            _p分類コントロールリスト.Add(ctl)

            ctl = New ケア記録_検索_分類行表示Ctl(1, 1, 1, m分類_排泄記録_名称, m分類_排泄記録_名称, 0, m分類_排泄記録_名称 + "3")
            _p分類コントロールリスト.Add(ctl)

            ctl = New ケア記録_検索_分類行表示Ctl(1, 1, 1, m分類_入浴記録_名称, m分類_入浴記録_名称, 0, m分類_入浴記録_名称 + "4")
            _p分類コントロールリスト.Add(ctl)

            ' Each flag is True when either of its two lookups returns a non-empty string.
            Dim is訪問看護 As Boolean = If(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(15) = "" AndAlso mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(65) = "", False, True)
            Dim is介護予防看護 As Boolean = If(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(16) = "" AndAlso mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(66) = "", False, True)
            Dim isデイ機能訓練 As Boolean = If(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(72) = "" AndAlso mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(74) = "", False, True)
            ' The 機能訓練 row needs the first or the third flag. The お便りノート and 出欠席 rows also appear
            ' with the 介護予防看護 flag alone.
            If is訪問看護 OrElse isデイ機能訓練 Then
                ctl = New ケア記録_検索_分類行表示Ctl(1, 0, 1, m分類_機能訓練記録_名称, m分類_機能訓練記録_名称, 0, m分類_機能訓練記録_名称 + "5")
                _p分類コントロールリスト.Add(ctl)
            End If
            If is訪問看護 OrElse is介護予防看護 OrElse isデイ機能訓練 Then
                ctl = New ケア記録_検索_分類行表示Ctl(1, 0, 1, m分類_お便りノート_名称, m分類_お便りノート_名称, 0, m分類_お便りノート_名称 + "6")
                _p分類コントロールリスト.Add(ctl)
                ctl = New ケア記録_検索_分類行表示Ctl(1, 0, 1, m分類_サービス開始終了時刻_名称, m分類_サービス開始終了時刻_名称, 0, m分類_サービス開始終了時刻_名称 + "7")
                _p分類コントロールリスト.Add(ctl)
            End If

            ' This row's label is fixed, while its key uses the xConst name. Its memo radio button
            ' is relabelled.
            ctl = New ケア記録_検索_分類行表示Ctl(1, 1, 1, "居住・有料サービス", "居住・有料サービス", 0, m分類_居住サービス記録_名称 + "8")
            ctl.rbメモあり.Text = "コメントあり"
            _p分類コントロールリスト.Add(ctl)

            'サービスお薬連携の有無
            If Is服薬記録有効() Then
                ' Added only when the query in Is服薬記録有効 returns at least one row.
                ctl = New ケア記録_検索_分類行表示Ctl(1, 0, 1, m分類_服薬記録_名称, m分類_服薬記録_名称, 0, m分類_服薬記録_名称 + "9")
                _p分類コントロールリスト.Add(ctl)
            End If

            ' These five rows appear only when K_管理情報Provider.IsアサインProベータ returns True.
            If K_管理情報Provider.IsアサインProベータ() Then
                ctl = New ケア記録_検索_分類行表示Ctl(1, 0, 1, m分類_チェックインチェックアウト_名称, m分類_チェックインチェックアウト_名称, 0, m分類_チェックインチェックアウト_名称 + "10")
                _p分類コントロールリスト.Add(ctl)
                ctl = New ケア記録_検索_分類行表示Ctl(1, 0, 1, m分類_オーダー記録_名称, m分類_オーダー記録_名称, 0, m分類_オーダー記録_名称 + "11")
                _p分類コントロールリスト.Add(ctl)
                ctl = New ケア記録_検索_分類行表示Ctl(1, 0, 1, m分類_利用者署名_名称, m分類_利用者署名_名称, 0, m分類_利用者署名_名称 + "12")
                _p分類コントロールリスト.Add(ctl)
                ctl = New ケア記録_検索_分類行表示Ctl(1, 0, 1, m分類_訪問申し送り_名称, m分類_訪問申し送り_名称, 0, m分類_訪問申し送り_名称 + "13")
                _p分類コントロールリスト.Add(ctl)
                ctl = New ケア記録_検索_分類行表示Ctl(1, 0, 1, m分類_責任者指示_名称, m分類_責任者指示_名称, 0, m分類_責任者指示_名称 + "14")
                _p分類コントロールリスト.Add(ctl)
            End If

        End With
    End Sub

#Region "サービスお薬連携の有無"
    ''' <summary>
    ''' A SelectAll query runs on every call, and the result is True when it returns at least one
    ''' record.
    ''' </summary>
    Public Function Is服薬記録有効() As Boolean
        '取得
        Dim Cado As New SelectAll("K_服やっくん連携", "", "", Nothing)
        '件数
        Return Cado.Count > 0
    End Function
#End Region

    '------------------------
    'Xml処理
    '------------------------
    Public Function MakeWriteXML() As cケア記録_データ_検索条件.職員一覧
        ' Builds the list to save. When the file has no usable list, the result is a one-entry
        ' list made from the form. Otherwise the entry whose 職員番号 equals LoginUserId is
        ' overwritten in place, or a new entry is appended. Date and period fields are never
        ' written here, so saved entries keep whatever they held.
        Dim RetClass As cケア記録_データ_検索条件.職員一覧
        Try
            RetClass = ReadXml()
            If RetClass Is Nothing OrElse RetClass.職員 Is Nothing Then
                'データがない場合
                RetClass = New cケア記録_データ_検索条件.職員一覧()
                ' ReDim to upper bound 0 gives a one-element array.
                ReDim RetClass.職員(0)
                ' InitXmlClass_ALL replaces the element through ByRef with a fresh object and
                ' sizes its 分類 array. SetClassFromForm then fills it.
                InitXmlClass_ALL(RetClass.職員(0), fm.pnlサブ.Controls.Count)
                SetClassFromForm(RetClass.職員(0))
                Return RetClass
            Else
                '該当IDの職員データを探す
                'データがある場合
                Dim cntbango As Integer = RetClass.職員.Length - 1
                Dim IsFindbango As Boolean = False
                For i As Integer = 0 To cntbango
                    '該当データがあった場合
                    '該当データに上書きする
                    If RetClass.職員(i).職員番号 = LoginUserId Then
                        ' Only the first matching entry is updated. Any later entries with the
                        ' same number are left as they are.
                        SetClassFromForm(RetClass.職員(i))
                        IsFindbango = True
                        Exit For
                    End If
                Next
                If IsFindbango = False Then
                    '該当データが無かった場合
                    'クラス再編成
                    Dim i As Integer = RetClass.職員.Length
                    Dim WriteClass As New cケア記録_データ_検索条件.職員一覧()
                    ReDim WriteClass.職員(i)
                    For j As Integer = 0 To i - 1
                        WriteClass.職員(j) = RetClass.職員(j)
                    Next
                    InitXmlClass_ALL(WriteClass.職員(i), fm.pnlサブ.Controls.Count)
                    SetClassFromForm(WriteClass.職員(i))
                    Return WriteClass
                End If
            End If
            Return RetClass
        Catch ex As Exception
            ' Any failure deletes the file so that the next read starts from nothing. Errors from
            ' the delete itself are ignored.
            Try
                System.IO.File.Delete(_pFileNameXml)
            Catch
            End Try
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Creates the file if needed, then opens a StreamWriter, which truncates it, and serialises
    ''' the list. All exceptions are swallowed, so a failed save is silent.
    ''' </summary>
    Private Sub OutputXmlFile(ByVal WriteClass As cケア記録_データ_検索条件.職員一覧)
        Try
            If System.IO.File.Exists(_pFileNameXml) = False Then
                ' File.Create returns an open stream, which is closed at once so the StreamWriter
                ' can open the file.
                System.IO.File.Create(_pFileNameXml).Close()
            End If
            Dim xmlWriter As System.IO.StreamWriter = New System.IO.StreamWriter(_pFileNameXml)
            Try
                If WriteClass Is Nothing Then
                    Return
                Else
                    Dim xs As New System.Xml.Serialization.XmlSerializer(GetType(cケア記録_データ_検索条件.職員一覧))
                    xs.Serialize(xmlWriter, WriteClass)
                    xmlWriter.Close()
                End If
            Catch ex As Exception
                If xmlWriter IsNot Nothing Then
                    xmlWriter.Close()
                End If
            End Try
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Fills a stored entry from the form. Unlike GetDataClassFromForm, it sets 職員番号 to the login
    ''' id, skips the period and dates, and reads the linked-record settings straight from m連携記録Ctl.
    ''' </summary>
    Private Sub SetClassFromForm(ByRef WriteClass As cケア記録_データ_検索条件.検索条件)
        With WriteClass
            Dim count分類 As Integer = fm.pnlサブ.Controls.Count
            ' Re-allocates 分類 to the current row count when there is more than one row. ReDim
            ' without Preserve drops the old entries.
            InitXmlClass_Control(WriteClass, count分類)
            .職員番号 = LoginUserId.ToString
            .キーワード = fm.txtキーワード.Text
            .経過記録表示 = fm.rb経過記録表示.Checked
            Dim index経過分類 As Integer = 0
            Dim index経過場所 As Integer = 0
            ' Selected categories go into the list. When exactly one is selected it is moved into
            ' the scalar 経過記録分類 and the list is set to Nothing. Selecting A alone gives 経過記録分類 =
            ' A; selecting A and B gives a two-item list with the scalar "".
            If fm.chk経過記録分類ALL.Checked = False Then
                .経過記録分類 = ""
                For i As Integer = 0 To fm.lst経過記録_分類.Items.Count - 1
                    If fm.lst経過記録_分類.GetSelected(i) Then
                        'チェックされている
                        ReDim Preserve .経過記録分類リスト(index経過分類)
                        .経過記録分類リスト(index経過分類) = New cケア記録_データ_検索条件.経過記録条件()
                        .経過記録分類リスト(index経過分類).名称 = CType(fm.lst経過記録_分類.Items(i), cComboData).内部キー
                        index経過分類 += 1
                    End If
                Next
                If index経過分類 = 1 Then
                    .経過記録分類 = .経過記録分類リスト(0).名称
                    .経過記録分類リスト = Nothing
                End If
            Else
                .経過記録分類 = ""
                .経過記録分類リスト = Nothing
            End If
            ' Unlike categories, places have no single-value form: every selection stays in the
            ' list.
            If fm.chk経過記録場所ALL.Checked = False Then
                For i As Integer = 0 To fm.lst経過記録_場所.Items.Count - 1
                    If fm.lst経過記録_場所.GetSelected(i) Then
                        'チェックされている
                        ReDim Preserve .経過記録場所リスト(index経過場所)
                        .経過記録場所リスト(index経過場所) = New cケア記録_データ_検索条件.経過記録条件()
                        .経過記録場所リスト(index経過場所).名称 = CType(fm.lst経過記録_場所.Items(i), cComboData).内部キー
                        index経過場所 += 1
                    End If
                Next
            Else
                .経過記録場所リスト = Nothing
            End If
            .報告者番号 = fm.MyCombo職員情報1._Selected職員Key

            ' In 居宅支援 mode the service type is always "43" with its display name, and the service
            ' list is not touched.
            If fc.Is居宅支援モード Then
                .サービス種類番号 = "43"
                .サービス種類名 = "43.居宅介護支援"
            Else
                .サービス種類番号 = ""
                .サービス種類名 = ""
                Dim index As Integer = 0
                ' Service types use the same collapse rule as categories. With ALL checked, the
                ' number "0" and "(全て)" are stored instead.
                If fm.chkサービス種類ALL.Checked = False Then
                    For i As Integer = 0 To fm.lstサービス種類.Items.Count - 1
                        If fm.lstサービス種類.GetSelected(i) Then
                            'チェックされている
                            ReDim Preserve .サービス種類リスト(index)
                            .サービス種類リスト(index) = New cケア記録_データ_検索条件.サービス種類条件()
                            .サービス種類リスト(index).番号 = CType(fm.lstサービス種類.Items(i), cComboData).内部キー
                            .サービス種類リスト(index).名称 = CType(fm.lstサービス種類.Items(i), cComboData).ToString
                            index += 1
                        End If
                    Next
                    If index = 1 Then
                        .サービス種類名 = .サービス種類リスト(0).名称
                        .サービス種類番号 = .サービス種類リスト(0).番号
                        .サービス種類リスト = Nothing
                    End If
                Else
                    .サービス種類番号 = "0"
                    .サービス種類名 = "(全て)"
                    .サービス種類リスト = Nothing
                End If
            End If
            ' Each row's chosen radio button is stored with its label. SetClassToForm matches rows
            ' by label text, not by position.
            For i As Integer = 0 To count分類 - 1
                Dim ctl As ケア記録_検索_分類行表示Ctl = fm.pnlサブ.Controls.Item(i)
                .分類(i) = New cケア記録_データ_検索条件.コントロール情報()
                .分類(i).選択 = ctl.CheckedRadioBtn
                .分類(i).名称 = ctl.lbl分類.Text
            Next
            ' With 全て checked no list is kept. Otherwise each selected DataRowView contributes its
            ' ID and NAME columns.
            .連携記録_表示 = m連携記録Ctl.rb表示.Checked
            .連携記録_全て = m連携記録Ctl.chk全て.Checked
            If m連携記録Ctl.chk全て.Checked Then
                .連携記録_リスト = Nothing
            Else
                .連携記録_リスト = Nothing
                Dim selectedItem As DataRowView
                Dim id As String
                Dim name As String
                Dim count As Integer = 0
                For Each selectedItem In m連携記録Ctl.lstシステム名.SelectedItems
                    id = selectedItem.Row.Item("ID").ToString
                    name = selectedItem.Row.Item("NAME").ToString
                    ReDim Preserve .連携記録_リスト(count)
                    .連携記録_リスト(count) = New cケア記録_データ_検索条件.連携記録条件()
                    .連携記録_リスト(count).ID = id
                    .連携記録_リスト(count).名称 = name
                    count += 1
                Next
            End If
        End With
    End Sub
    ''' <summary>
    ''' Builds a new condition object from the form, including the period and dates. 職員番号 is left
    ''' empty. The result feeds get検索条件セット and is not saved to the file.
    ''' </summary>
    Private Function GetDataClassFromForm() As cケア記録_データ_検索条件.検索条件
        Dim ret As New cケア記録_データ_検索条件.検索条件()
        Dim count分類 As Integer = fm.pnlサブ.Controls.Count
        InitXmlClass_ALL(ret, count分類)
        With fm
            ret.職員番号 = ""
            ret.期間指定有 = .rb期間指定有.Checked
            ret.キーワード = .txtキーワード.Text
            ret.開始日 = .Date開始日._My日付
            ret.終了日 = .Date終了日._My日付
            If fc.Is居宅支援モード Then
                ret.サービス種類番号 = "43"
                ret.サービス種類名 = "43.居宅介護支援"
            Else
                Dim index As Integer = 0
                If fm.chkサービス種類ALL.Checked = False Then
                    For i As Integer = 0 To fm.lstサービス種類.Items.Count - 1
                        If fm.lstサービス種類.GetSelected(i) Then
                            'チェックされている
                            ReDim Preserve ret.サービス種類リスト(index)
                            ret.サービス種類リスト(index) = New cケア記録_データ_検索条件.サービス種類条件()
                            ret.サービス種類リスト(index).番号 = CType(fm.lstサービス種類.Items(i), cComboData).内部キー
                            ret.サービス種類リスト(index).名称 = CType(fm.lstサービス種類.Items(i), cComboData).ToString
                            index += 1
                        End If
                    Next
                    ' One selected service type is stored as the scalar number and name. More than
                    ' one stays as a list.
                    If index = 1 Then
                        ret.サービス種類名 = ret.サービス種類リスト(0).名称
                        ret.サービス種類番号 = ret.サービス種類リスト(0).番号
                        ret.サービス種類リスト = Nothing
                    End If
                Else
                    ret.サービス種類番号 = "0"
                    ret.サービス種類名 = "(全て)"
                    ret.サービス種類リスト = Nothing
                End If
            End If
            ret.経過記録表示 = .rb経過記録表示.Checked
            Dim index経過分類 As Integer = 0
            Dim index経過場所 As Integer = 0
            If fm.chk経過記録分類ALL.Checked = False Then
                For i As Integer = 0 To fm.lst経過記録_分類.Items.Count - 1
                    If fm.lst経過記録_分類.GetSelected(i) Then
                        'チェックされている
                        ReDim Preserve ret.経過記録分類リスト(index経過分類)
                        ret.経過記録分類リスト(index経過分類) = New cケア記録_データ_検索条件.経過記録条件()
                        ret.経過記録分類リスト(index経過分類).名称 = CType(fm.lst経過記録_分類.Items(i), cComboData).内部キー
                        index経過分類 += 1
                    End If
                Next
                If index経過分類 = 1 Then
                    ret.経過記録分類 = ret.経過記録分類リスト(0).名称
                    ret.経過記録分類リスト = Nothing
                End If
            Else
                ret.経過記録分類 = ""
                ret.経過記録分類リスト = Nothing
            End If
            If fm.chk経過記録場所ALL.Checked = False Then
                For i As Integer = 0 To fm.lst経過記録_場所.Items.Count - 1
                    If fm.lst経過記録_場所.GetSelected(i) Then
                        'チェックされている
                        ReDim Preserve ret.経過記録場所リスト(index経過場所)
                        ret.経過記録場所リスト(index経過場所) = New cケア記録_データ_検索条件.経過記録条件()
                        ret.経過記録場所リスト(index経過場所).名称 = CType(fm.lst経過記録_場所.Items(i), cComboData).内部キー
                        index経過場所 += 1
                    End If
                Next
            Else
                ret.経過記録場所リスト = Nothing
            End If
            ' Without this check a missing combo would raise; in that case 報告者番号 keeps the new
            ' object's value.
            If fm.MyCombo職員情報1 IsNot Nothing Then
                ret.報告者番号 = fm.MyCombo職員情報1._Selected職員Key
            End If
            ' Reads every row in pnlサブ. ret.分類 was sized from the same count by InitXmlClass_ALL.
            For i As Integer = 0 To count分類 - 1
                Dim ctl As ケア記録_検索_分類行表示Ctl = fm.pnlサブ.Controls.Item(i)
                ret.分類(i) = New cケア記録_データ_検索条件.コントロール情報()
                ret.分類(i).選択 = ctl.CheckedRadioBtn
                ret.分類(i).名称 = ctl.lbl分類.Text
            Next

            '20160603_42711 連携記録有時の処理追加
            For pi As Integer = 0 To .pnl連携記録.Controls.Count - 1
                ' The linked-record settings are found by control name inside pnl連携記録. If
                ' SetClassToForm never added the control, these fields keep the new object's
                ' values.
                If .pnl連携記録.Controls.Item(pi).Name = "ケア記録_検索_連携記録Ctl" Then
                    Dim sent連携記録Ctl As ケア記録_検索_連携記録Ctl = CType(.pnl連携記録.Controls.Item(0), ケア記録_検索_連携記録Ctl)
                    Dim sentGroup As GroupBox
                    ' The first child is treated as the GroupBox, and its children are matched by
                    ' name to fill the display flag, the 全て flag and the selected list rows.
                    sentGroup = CType(sent連携記録Ctl.Controls.Item(0), GroupBox)
                    For i As Integer = 0 To sentGroup.Controls.Count - 1
                        Dim ctrlG As String = sentGroup.Controls.Item(i).Name
                        Select Case ctrlG
                            Case "rb表示"
                                ret.連携記録_表示 = CType(sentGroup.Controls.Item(i), RadioButton).Checked
                            Case "chk全て"
                                ret.連携記録_全て = CType(sentGroup.Controls.Item(i), CheckBox).Checked
                            Case "lstシステム名"
                                Dim lsb As ListBox = CType(sentGroup.Controls.Item(i), ListBox)
                                Dim selectedItem As DataRowView
                                Dim id As String
                                Dim name As String
                                Dim count As Integer = 0
                                ' Here the selected rows are collected even when 全て is checked,
                                ' unlike SetClassFromForm.
                                For Each selectedItem In lsb.SelectedItems
                                    id = selectedItem.Row.Item("ID").ToString
                                    name = selectedItem.Row.Item("NAME").ToString
                                    ReDim Preserve ret.連携記録_リスト(count)
                                    ret.連携記録_リスト(count) = New cケア記録_データ_検索条件.連携記録条件()
                                    ret.連携記録_リスト(count).ID = id
                                    ret.連携記録_リスト(count).名称 = name
                                    count += 1
                                Next
                        End Select
                    Next
                End If
            Next
            Return ret
        End With
    End Function
    ''' <summary>
    ''' Through ByRef, the caller's variable is replaced with a new object. 分類 is sized only when
    ''' there is more than one row: a count of 5 gives 分類(0) to 分類(4).
    ''' </summary>
    Private Sub InitXmlClass_ALL(ByRef arg As cケア記録_データ_検索条件.検索条件, ByVal Count分類 As Integer)
        arg = New cケア記録_データ_検索条件.検索条件()
        If Count分類 > 1 Then
            ReDim arg.分類(Count分類 - 1)
        End If
    End Sub
    ''' <summary>
    ''' Same sizing rule as InitXmlClass_ALL, but it keeps the existing object and its other fields.
    ''' </summary>
    Private Sub InitXmlClass_Control(ByRef arg As cケア記録_データ_検索条件.検索条件, ByVal Count分類 As Integer)
        If Count分類 > 1 Then
            ReDim arg.分類(Count分類 - 1)
        End If
    End Sub
    ''' <summary>
    ''' Returns Nothing when the file is missing, unreadable or fails to deserialise. Callers
    ''' therefore treat a corrupt file the same as no file.
    ''' </summary>
    Private Function ReadXml() As cケア記録_データ_検索条件.職員一覧
        Try
            Dim objStreamReader As New System.Xml.XmlTextReader(_pFileNameXml)
            ' With DTD processing prohibited, a document with a DOCTYPE raises an error and ends
            ' as Nothing.
            objStreamReader.DtdProcessing = System.Xml.DtdProcessing.Prohibit
            Try
                If System.IO.File.Exists(_pFileNameXml) = True Then
                    Dim readClass As cケア記録_データ_検索条件.職員一覧
                    Dim objXmlSerializer As New System.Xml.Serialization.XmlSerializer(GetType(cケア記録_データ_検索条件.職員一覧))
                    readClass = CType(objXmlSerializer.Deserialize(objStreamReader), cケア記録_データ_検索条件.職員一覧)
                    objStreamReader.Close()
                    Return readClass
                Else
                    '担当者となるデータクラスがない場合
                    '新規にクラスを作る
                    Return Nothing
                End If
            Catch ex As Exception
                If objStreamReader IsNot Nothing Then
                    objStreamReader.Close()
                End If
                Return Nothing
            End Try

        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Applies each entry whose 職員番号 equals LoginUserId and skips Nothing entries. An exception
    ''' stops the loop silently, which can leave the form partly set.
    ''' </summary>
    Private Sub SetXmlToClass(ByVal ReadClass As cケア記録_データ_検索条件.職員一覧)
        Try
            For Each item As cケア記録_データ_検索条件.検索条件 In ReadClass.職員
                If item Is Nothing Then Continue For
                If item.職員番号 = LoginUserId Then
                    'フォームへセットする
                    SetClassToForm(item, False)
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Applies a stored condition to the form. Only the constructor's default passes IsSetDate
    ''' True.
    ''' </summary>
    Private Sub SetClassToForm(ByVal ReadClass As cケア記録_データ_検索条件.検索条件, ByVal IsSetDate As Boolean)
        With ReadClass
            If IsSetDate Then
                fm.rb期間指定有.Checked = .期間指定有
                fm.rb期間指定無.Checked = Not .期間指定有
                fm.Date開始日._My日付 = .開始日
                fm.Date終了日._My日付 = .終了日
            End If
            fm.txtキーワード.Text = .キーワード
            fm.rb経過記録表示.Checked = .経過記録表示
            fm.rb経過記録非表示.Checked = Not .経過記録表示
            Dim IsAll経過分類 As Boolean = True
            Dim IsAll経過場所 As Boolean = True
            ' The scalar category is tried first, then the list. ALL stays checked only when
            ' nothing matched, for example when a saved key is no longer in the list.
            If .経過記録分類 <> "" Then
                For i As Integer = 0 To fm.lst経過記録_分類.Items.Count - 1
                    If .経過記録分類 = CType(fm.lst経過記録_分類.Items(i), cComboData).内部キー Then
                        fm.lst経過記録_分類.SetSelected(i, True)
                        IsAll経過分類 = False
                        Exit For
                    End If
                Next
            End If
            ' Exit For leaves only the inner loop, so every list item is checked against the saved
            ' names.
            If .経過記録分類リスト IsNot Nothing Then
                For i As Integer = 0 To fm.lst経過記録_分類.Items.Count - 1
                    For Each item As cケア記録_データ_検索条件.経過記録条件 In .経過記録分類リスト
                        If item.名称 = CType(fm.lst経過記録_分類.Items(i), cComboData).内部キー Then
                            fm.lst経過記録_分類.SetSelected(i, True)
                            IsAll経過分類 = False
                            Exit For
                        End If
                    Next
                Next
            End If
            fm.chk経過記録分類ALL.Checked = IsAll経過分類

            If .経過記録場所リスト IsNot Nothing Then
                For i As Integer = 0 To fm.lst経過記録_場所.Items.Count - 1
                    For Each item As cケア記録_データ_検索条件.経過記録条件 In .経過記録場所リスト
                        If item.名称 = CType(fm.lst経過記録_場所.Items(i), cComboData).内部キー Then
                            fm.lst経過記録_場所.SetSelected(i, True)
                            IsAll経過場所 = False
                            Exit For
                        End If
                    Next
                Next
            End If
            fm.chk経過記録場所ALL.Checked = IsAll経過場所

            Dim IsAllサービス種類 As Boolean = True
            ' A saved list takes precedence over the scalar number. A saved "0" selects nothing
            ' unless an item has that key, so ALL stays checked. A saved "" selects "(未設定)".
            If .サービス種類リスト IsNot Nothing Then
                For i As Integer = 0 To fm.lstサービス種類.Items.Count - 1
                    For Each item As cケア記録_データ_検索条件.サービス種類条件 In .サービス種類リスト
                        If item.番号 = CType(fm.lstサービス種類.Items(i), cComboData).内部キー Then
                            fm.lstサービス種類.SetSelected(i, True)
                            IsAllサービス種類 = False
                            Exit For
                        End If
                    Next
                Next
            Else
                For i As Integer = 0 To fm.lstサービス種類.Items.Count - 1
                    If .サービス種類番号 = CType(fm.lstサービス種類.Items(i), cComboData).内部キー Then
                        fm.lstサービス種類.SetSelected(i, True)
                        IsAllサービス種類 = False
                        Exit For
                    End If
                Next
            End If
            fm.chkサービス種類ALL.Checked = IsAllサービス種類
            ' Rows are matched by label text. Saved entries for rows that no longer exist are
            ' ignored, and unmatched rows keep their current choice.
            For i As Integer = 0 To fm.pnlサブ.Controls.Count - 1
                For Each item As cケア記録_データ_検索条件.コントロール情報 In .分類
                    If item Is Nothing Then Continue For
                    Dim ctl As ケア記録_検索_分類行表示Ctl = fm.pnlサブ.Controls.Item(i)
                    If item.名称 = ctl.lbl分類.Text Then
                        ctl.CheckedRadioBtn = item.選択
                        Exit For
                    End If
                Next
            Next
            ' Selects the reporter whose key matches. If none matches, the current selection
            ' stays.
            For i As Integer = 0 To fm.MyCombo職員情報1.Items.Count - 1
                If .報告者番号 = CType(fm.MyCombo職員情報1.Items(i), cComboData).内部キー Then
                    fm.MyCombo職員情報1.SelectedIndex = i
                    Exit For
                End If
            Next

            ' The panel is hidden first and shown again only when all of these hold: not 居宅支援
            ' mode, the control not yet in the panel, and its system list has items. This adds it
            ' at most once per instance.
            fm.pnl連携記録.Visible = False

            If FCLib.fc.Is居宅支援モード = False AndAlso fm.pnl連携記録.Controls.Contains(m連携記録Ctl) = False AndAlso m連携記録Ctl.lstシステム名.Items.Count > 0 Then
                fm.pnl連携記録.Visible = True
                m連携記録Ctl.Load検索条件(ReadClass)
                fm.pnl連携記録.Location = New Point(fm.pnlサブ.Location.X, fm.pnlサブ.Location.Y + fm.pnlサブ.Height)
                fm.pnl連携記録.Controls.Add(m連携記録Ctl)
                ' The linked-record panel sits under pnlサブ and grows by 25 on adding.
                fm.pnl連携記録.Height += 25
            Else
                ' Every call that takes this branch, including a second call after the control was
                ' already added, makes pnlサブ taller by Interval again.
                fm.pnlサブ.Height += Interval
            End If

        End With
    End Sub

End Class
