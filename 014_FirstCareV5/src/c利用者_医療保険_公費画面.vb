' Manages the screen where a person's public-expense medical coverage records are listed, checked,
' edited and saved, between the form f利用者_医療保険_公費画面 and a data object bound to the table
' M_利用者情報_公費_医療. On program start or a user change, the user's records go into mViewList and are
' drawn one-to-one into lst公費. A row click loads that single record into mData and onto the
' screen. Radio buttons pick a predefined scheme from c医療_請求_公費情報.KohiIryoData, while one further
' choice lets the user type a free "other" scheme, which is remembered in a history combo as
' comma-separated text. Saves and deletes start a shared month-by-month billing recalculation for
' the user, and a priority dialog reorders the non-default schemes.
Option Explicit On

Imports System.Text
Imports FCLib
Imports FCLib.mdlMastarExtend
Imports System.Collections.Generic

Imports FCLib.en
Imports FirstCareV5.d請求計算_進行状況
Imports FCLib.Const


''' <summary>
''' Screen controller layered on c画面_基本: the base class drives the general load, save and clear flow
''' and calls the overrides here, while the handlers wired in AddHandler_Sub react to this form's
''' own controls.
''' </summary>
Public Class c利用者_医療保険_公費画面
    Inherits c画面_基本

    ''' <summary>
    ''' The table read and written by this screen; it is also used in raw SQL for the
    ''' duplicate-number check, the priority counting on a row click, and the priority dialog.
    ''' </summary>
    Public Const DB_TBL_NAME As String = "M_利用者情報_公費_医療"

    ''' <summary>
    ''' Set in the constructor and cleared by クライアントForm_Nothing; only the VisibleChanged handler
    ''' tests it for Nothing before use.
    ''' </summary>
    Private WithEvents クライアントForm As f利用者_医療保険_公費画面

    '全てstringのSQL検索文字列 : 初期値 = すべてのレコード
    Private mFindStr As String = "[FK_利用者] = '{0}'"
    ''' <summary>
    ''' The four key fields fill the {0} to {3} placeholders of mFindStr; InvokeMakeList and
    ''' InvokeLoadData overwrite a field only when given a non-empty argument, so values from an
    ''' earlier call stay in place.
    ''' </summary>
    Private mKey1 As String = ""
    Private mKey2 As String = ""
    Private mKey3 As String = ""
    Private mKey4 As String = ""
    ''' <summary>
    ''' Default ordering, replaced by any non-empty orderStr passed to the Invoke methods; program
    ''' start asks for end date first, then start date, both descending.
    ''' </summary>
    Private mOrderStr As String = "Order By [有効期間_開始] desc, [有効期間_終了] desc"
    '----------------------------------------------------------------------------

    Private mData As cデータ_利用者_医療保険_公費

    ''' <summary>
    ''' The records shown in lst公費, rebuilt by InvokeMakeList; List2MySelectList adds one row per
    ''' element in the same order, so a list index is also an index into this array.
    ''' </summary>
    Private mViewList() As cデータ_利用者_医療保険_公費   ' _Base()

    ''' <summary>
    ''' Filled at the end of the constructor with the nineteen scheme buttons; getSel制度 and
    ''' InvokeData2Screen scan it in this order and stop at the first checked button.
    ''' </summary>
    Private radioList() As RadioButton
    ''' <summary>
    ''' Parsed copies of the "other" scheme entries kept in the history combo, rebuilt by
    ''' その他公費セッティング; it stays Nothing until that method first runs.
    ''' </summary>
    Private my公費その他リスト As List(Of 医療公費_その他)

    ''' <summary>
    ''' True only while a base save check, started by a list row switch or a category switch, is
    ''' running; bc保存成功 skips its screen reload while it is set.
    ''' </summary>
    Private mIs画面切替え直前 As Boolean = False        ''2012/03/02 add
    ''' <summary>
    ''' The last user key handled by カテゴリ別共通リスト_Click, so the screen reloads only when the selected
    ''' user really changes.
    ''' </summary>
    Private mOld_PK_Riyosya As String = ""   ''2012/03/02 add

    ''' <summary>
    ''' Creates the form, hides its controls until program start, wires the events, registers the
    ''' form with Run, then binds mData to the table through the control list; radioList is filled
    ''' last.
    ''' </summary>
    Public Sub New()
        クライアントForm = New f利用者_医療保険_公費画面
        初期処理前_コントロール非表示()
        Call AddHandler_Sub()

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        ''_Baseに関することはここでInstanceを生成する
        Dim aCtrlList As List(Of cItemData)
        ' The control list from the base CreateControlList is the screen-to-field mapping that
        ' mData uses to move values between controls and the record.
        aCtrlList = CreateControlList()

        mData = New cデータ_利用者_医療保険_公費(aCtrlList, DB_TBL_NAME)     ' 200407
        With クライアントForm
            radioList = New RadioButton() { _
                    .RadioButton1, .RadioButton2, .RadioButton3, .RadioButton4, .RadioButton5, _
                    .RadioButton6, .RadioButton7, .RadioButton8, .RadioButton9, .RadioButton10, _
                    .RadioButton11, .RadioButton12, .RadioButton13, .RadioButton14, .RadioButton15, _
                    .RadioButton16, .RadioButton17, .RadioButton18, .RadioButton19}
        End With

    End Sub

    ''' <summary>
    ''' Resets the screen for the user in mFirstCare_共通情報.Selected利用者Key. It clears the record and
    ''' the scheme controls, reloads the user's records, and leaves the data controls disabled until
    ''' a row is picked or a new record is begun. It then works out again whether the priority
    ''' button may be used.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        Dim f As f利用者_医療保険_公費画面

        f = クライアントForm
        f = Nothing

        ' Calling MyBase bypasses this class's InvokeClearData override, so the lines below reset
        ' the list selection, the free-entry fields and the priority radios by hand.
        Call MyBase.InvokeClearData()
        クライアントForm.lst公費.ListIndex = -1
        クライアントForm.txt法別番号.Text = ""
        クライアントForm.RadioButton18.Checked = False
        クライアントForm.hist医療公費_その他._Myデータ取得または設定 = ""
        クライアントForm.rdo医療保険優先.Checked = False
        クライアントForm.rdo公費優先.Checked = False
        クライアントForm.rdo医療保険優先.Enabled = False
        クライアントForm.rdo公費優先.Enabled = False
        ' The data controls are enabled only when a user is selected; with an empty key they stay
        ' off.
        Me.InvokeEnabledControls(Me.mData.ItemList, ("" <> mFirstCare_共通情報.Selected利用者Key))
        ' End date is ordered before start date, so the record that expires latest comes first.
        Call InvokeMakeList("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key, "", "", "", "[有効期間_終了] Desc, [有効期間_開始] Desc")

        ' The clear above emptied mData, so the foreign key is set again for any new record made
        ' next.
        Me.mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        Call 初期処理前_コントロール全表示()
        ' Controls start disabled; 公費リストClick enables them once a row is loaded.
        Call MyBase.初期状態_コントロール全有効化(False, Nothing)

        ''パネルが１つだけなので、全体を初期化すればよい
        クライアントForm.lst公費.Parent.Enabled = (クライアントForm.lst公費.List.Count > 0)
        クライアントForm.btn切替_被保.Enabled = True
        クライアントForm.btn切替_公費.Enabled = True
        Me.bcShow利用者パネル(mFirstCare_共通情報.Selected利用者Key)

        Notifyカテゴリ別共通リスト_Refresh()

        ' Clearing the flag after all the programmatic changes above keeps the freshly loaded
        ' screen from counting as edited.
        IsUpdate = False

        ''優先度ボタンの操作
        Dim aHoken As List(Of String) = New List(Of String)

        ' Collects distinct 制度 values among the loaded records, leaving out any that share a
        ' number with the default scheme. For example, rows numbered 12, 12 and 54, none of them a
        ' default number, give two entries, so the priority button is enabled.
        For Each data As cデータ_利用者_医療保険_公費 In mViewList
            If c医療_請求_公費情報.Isデフォルト公費と同じ法別番号(data.制度) Then
                '医療保険を含む公費は除外（ただしその他公費の場合は必須項目のため残す）
            Else
                If aHoken.Contains(data.制度) Then '追加する前に同じものがあるか検索
                Else
                    aHoken.Add(data.制度) '同じものがなければ追加
                End If
            End If
        Next

        If 2 <= aHoken.Count Then '2つ以上あればボタン操作許可
            クライアントForm.btn優先度設定.Enabled = True
        Else
            クライアントForm.btn優先度設定.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Always offers copying from an existing record when a new one is created.
    ''' </summary>
    Public Overrides ReadOnly Property Is新規作成時の複写あり As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Copying in the new-record dialog is possible only while a list row is selected.
    ''' </summary>
    Public Overrides ReadOnly Property Is新規作成時のダイアログで複写を有効にする As Boolean
        Get
            Return 0 <= クライアントForm.lst公費.ListIndex
        End Get
    End Property

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function
    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    ''' <summary>
    ''' Checks mData, already filled from the screen, in a fixed order and stops at the first
    ''' failure: both numbers, then the scheme fields, then the number prefix match, then the
    ''' validity dates. Each failure shows a message and, for most checks, moves focus to the
    ''' control concerned.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        Dim intCnt As Integer
        ' -1 means no scheme button is checked; a value equal to KohiIryoData.Length means the
        ' free "other" choice.
        Dim sel制度 As Integer = getSel制度()
        Dim d As 医療公費_その他

        With Me.mData
            If "" = .公費負担者番号 Then
                PropMsg.Show("6201", , "公費負担者番号") '6001 
                クライアントForm.cmb負担者番号.Focus()
                Return False
            Else
                ' The payer number must be numeric and exactly 8 characters long.
                If fc.s文字関係.Is数値(.公費負担者番号, True, True) AndAlso 8 = Len(.公費負担者番号) Then
                Else
                    Call PropMsg.Show("7033")
                    クライアントForm.cmb負担者番号.Focus()
                    Return False
                End If
            End If
            If "" = .公費受給者番号 Then
                PropMsg.Show("6201", , "公費受給者番号")  '6001 
                クライアントForm.cmb受給者番号.Focus()
                Return False
            Else
                ' The recipient number must be numeric and exactly 7 characters long.
                If fc.s文字関係.Is数値(.公費受給者番号, True, True) AndAlso 7 = Len(.公費受給者番号) Then
                Else
                    Call PropMsg.Show("7034")
                    クライアントForm.cmb受給者番号.Focus()
                    Return False
                End If
            End If
            ' Only the free-entry scheme needs these checks; predefined schemes take their name
            ' and priority from KohiIryoData in InvokeScreen2Data.
            If sel制度 = c医療_請求_公費情報.KohiIryoData.Length Then
                If .制度名称 = "" Then
                    PropMsg.Show("6201", , "その他の制度名称") '6001 
                    クライアントForm.hist医療公費_その他.Focus()
                    Return False
                End If
                ' For example "5" or "5A" fails and "51" passes.
                If fc.s文字関係.Is数値(.制度, True, True) AndAlso (2 = Len(.制度)) Then
                Else
                    Call MsgBox("[法別番号] は2桁の数字です。")
                    クライアントForm.txt法別番号.Focus()
                    Return False
                End If
                ' 0 is also what InvokeScreen2Data stores when the rate text is not numeric, so
                ' non-numeric input is rejected here as missing.
                If .給付率 = 0 Then
                    PropMsg.Show("6201", , "公費の給付率") '6001 
                    クライアントForm.txt公費の給付率.Focus()
                    Return False
                End If
                If .給付率 > 100 Then
                    Call MsgBox("[公費の給付率] は100以下の値です。")
                    クライアントForm.txt公費の給付率.Focus()
                    Return False
                End If
                ' Focus is not moved here, because the priority is chosen with two radio buttons
                ' rather than one field.
                If "" = .優先_公費or医療保険 Then
                    PropMsg.Show("6202", , "公費の優先度") '6001 
                    Return False
                End If
                ' A free entry may not copy a predefined scheme on number, rate and priority
                ' together; matching only one or two of the three is allowed.
                For intCnt = 0 To UBound(c医療_請求_公費情報.KohiIryoData)
                    If (.制度 = c医療_請求_公費情報.KohiIryoData(intCnt).法別番号) And _
                       (.給付率 = c医療_請求_公費情報.KohiIryoData(intCnt).給付率) And _
                       (.優先_公費or医療保険 = c医療_請求_公費情報.KohiIryoData(intCnt).優先区分) Then
                        MsgBox("法別番号、給付率、優先度が " & vbCrLf & _
                               "  " & c医療_請求_公費情報.KohiIryoData(intCnt).名称 & vbCrLf & _
                               "と同一です。" & vbCrLf & _
                               "制度を選択し直すか、法別番号等の条件を確認してください。")
                        クライアントForm.txt法別番号.Focus()
                        Return False
                    End If
                Next


                ''公費リストに同一内容（名称、法別番号、給付率、優先区分）の情報があるかチェックする。
                For Each d In Me.my公費その他リスト
                    If d.名称 = .制度名称 Then
                        If (d.法別番号 = .制度 AndAlso d.給付率 = CStr(.給付率)) AndAlso
                            (d.優先 = .優先_公費or医療保険) _
                            Then
                            ''同一データが存在するため次へ
                        Else
                            ''名称は同じだが、他の情報が異なる
                            PropMsg.Show("6204", , d.名称)
                            クライアントForm.hist医療公費_その他.Focus()
                            Return False
                        End If
                    End If
                Next

            Else
                ' For a predefined choice, only an empty scheme number is rejected.
                If .制度 = "" Then
                    PropMsg.Show("6202", , "制度") '6001 
                    Return False
                End If
            End If
            ' The first two digits of the payer number must equal the scheme number; for example,
            ' payer number "12345678" requires scheme "12".
            If Mid(.公費負担者番号, 1, 2) <> Mid(.制度, 1, 2) Then
                PropMsg.Show("3361")
                クライアントForm.cmb負担者番号.Focus()
                Return False
            End If
            If isNullDate(.有効期間_開始) Then
                PropMsg.Show("6201", , "有効期間(開始)") '6001 
                クライアントForm.date有効期間_開始.Focus()
                Return False
            End If
            If isNullDate(.有効期間_終了) Then
                PropMsg.Show("6201", , "有効期間(終了)") '6001 
                クライアントForm.date有効期間_終了.Focus()
                Return False
            End If
            ' A start on the same day as the end passes; only a start later than the end fails.
            If .有効期間_開始 > .有効期間_終了 Then
                PropMsg.Show("7031")
                クライアントForm.date有効期間_終了.Focus()
                Return False
            End If

            ' When this check reports True the validation fails, and this method shows no message
            ' of its own.
            If c医療_請求_公費情報.is有効期間開始before難病法公費_施行日(.制度, .有効期間_開始) Then
                Return False
            End If

        End With
        Return True
    End Function

    ''' <summary>
    ''' Follows the form's visibility: the shared category list is shown while the form is visible
    ''' and hidden otherwise, so it also runs when the form is hidden.
    ''' </summary>
    Private Sub クライアントForm_最小化(sender As System.Object, e As System.EventArgs)
        If クライアントForm Is Nothing Then Exit Sub

        If クライアントForm.Visible Then 'かっこ悪いのでシンプルなフォーム制御は使用しない。（かっこわるいのは気のせいだろうか・・・）
            Call カテゴリ別共通リスト_通常表示()
        Else
            Call カテゴリ別共通リスト_非表示()
        End If
    End Sub

    ''' <summary>
    ''' Applies the chosen scheme to the entry fields. A predefined scheme fills and locks number,
    ''' rate and priority from KohiIryoData. The free choice unlocks them and, when the loaded
    ''' record is not a predefined one, refills them from mData. InvokeData2Screen also calls it
    ''' directly with e set to Nothing.
    ''' </summary>
    Private Sub クライアントForm_Click制度(sender As System.Object, e As System.EventArgs)
        Dim rdo As RadioButton = DirectCast(sender, RadioButton)
        Dim sel制度 As Integer = getSel制度()
        Dim is医療公費その他 As Boolean
        Dim isSameData As Boolean
        Dim i As Integer

        ' A shift-click on a checked button other than RadioButton18 fills sample numbers and
        ' current-month dates, and only when fc._IsDebug() is true.
        If My.Computer.Keyboard.ShiftKeyDown AndAlso _
            (Not sender.Equals(クライアントForm.RadioButton18) AndAlso DirectCast(sender, RadioButton).Checked) Then

            If fc._IsDebug() Then
                With クライアントForm
                    .cmb負担者番号.Text = c医療_請求_公費情報.KohiIryoData(sel制度).法別番号 & Replace(fc.d日付関係.時間HMS(fc.d日付関係.当日(False), False), ":", "")
                    .cmb受給者番号.Text = c医療_請求_公費情報.KohiIryoData(sel制度).法別番号 & Mid(Replace(fc.d日付関係.時間HMS(fc.d日付関係.当日(False), False), ":", ""), 2)
                    .date有効期間_開始._My日付 = fc.d日付関係.月初(fc.d日付関係.当日(False))
                    .date有効期間_終了._My日付 = fc.d日付関係.月末(fc.d日付関係.当日(False))
                End With
            End If
        End If

        ' An index equal to Length has no KohiIryoData element, so it must not be used to index
        ' that array below.
        If sel制度 = c医療_請求_公費情報.KohiIryoData.Length Then
            is医療公費その他 = True
        Else
            is医療公費その他 = False
        End If

        With クライアントForm
            If Not is医療公費その他 Then
                .txt法別番号.Text = c医療_請求_公費情報.KohiIryoData(sel制度).法別番号
                .txt法別番号.Refresh()
                .txt法別番号.Enabled = False
                .txt公費の給付率.Text = c医療_請求_公費情報.KohiIryoData(sel制度).給付率
                .txt公費の給付率.Refresh()
                .txt公費の給付率.Enabled = False

                ' A 優先区分 other than these two values leaves the priority radios as they were.
                Select Case c医療_請求_公費情報.KohiIryoData(sel制度).優先区分
                    Case "医療保険"
                        .rdo医療保険優先.Checked = True
                        .rdo公費優先.Checked = False
                    Case "公費"
                        .rdo医療保険優先.Checked = False
                        .rdo公費優先.Checked = True
                End Select

                .hist医療公費_その他.Enabled = False
                .hist医療公費_その他._Myデータ取得または設定 = ""
                .rdo医療保険優先.Enabled = False
                .rdo公費優先.Enabled = False

            Else
                ' The free-entry fields are cleared first, and below they are refilled from mData
                ' only when the loaded record is not a predefined scheme.
                .RadioButton18.Checked = True
                .txt法別番号.Text = ""
                .txt公費の給付率.Text = ""
                .hist医療公費_その他._Myデータ取得または設定 = ""

                ' A record counts as predefined only when number, rate and name all match a
                ' KohiIryoData row; otherwise its own values are shown for editing.
                If "" <> mData.制度 Then
                    isSameData = False
                    For i = 0 To UBound(c医療_請求_公費情報.KohiIryoData)
                        If (mData.制度 = c医療_請求_公費情報.KohiIryoData(i).法別番号) And _
                           (mData.給付率 = c医療_請求_公費情報.KohiIryoData(i).給付率) And _
                           (c医療_請求_公費情報.is公費の名称が同一(mData.制度名称, c医療_請求_公費情報.KohiIryoData(i).名称)) Then
                            isSameData = True
                        End If
                    Next
                    If Not isSameData Then          ' その他の公費
                        .txt法別番号.Text = mData.制度
                        .txt公費の給付率.Text = mData.給付率
                        .hist医療公費_その他._Myデータ取得または設定 = mData.制度名称
                        .rdo医療保険優先.Checked = False
                        .rdo公費優先.Checked = False
                        Select Case mData.優先_公費or医療保険
                            Case "医療保険"
                                .rdo医療保険優先.Checked = True
                            Case "公費"
                                .rdo公費優先.Checked = True
                        End Select
                    End If
                End If

                .txt法別番号.Enabled = True
                .txt公費の給付率.Enabled = True
                .hist医療公費_その他.Enabled = True
                .rdo医療保険優先.Enabled = True
                .rdo公費優先.Enabled = True
            End If
        End With

    End Sub

    ''' <summary>
    ''' Runs before a list row switch. The base save check may prompt and save, and the flag keeps
    ''' bc保存成功 from reloading the whole screen during the switch. When the save status is 0 and a
    ''' row is selected, the selected entry in mViewList is synced with mData and its list text is
    ''' redrawn through editLine.
    ''' </summary>
    Private Sub クライアントForm_My公費リストClicking(sender As MyButton, ByRef isCancel As Boolean, ByRef obj As cComboData)
        Dim f As f利用者_医療保険_公費画面 = クライアントForm
        With f
            Me.mIs画面切替え直前 = True ''2012/03/02 add
            Call MyBase.カテゴリ別共通リスト_Clicking(isCancel)
            Me.mIs画面切替え直前 = False '' 2012/03/02

            If Me.mClick保存ボタン_ステータス = 0 Then
                If .lst公費.ListIndex >= 0 Then
                    cデータ_基本.CopyTo(Me.mData, Me.mViewList(.lst公費.ListIndex))
                    .lst公費.List(.lst公費.ListIndex) = editLine(mData)
                End If
            End If


            .lst公費.Refresh()
        End With
    End Sub

    ''' <summary>
    ''' Loads the clicked row by its 更新キー, shows it, and enables every control except the priority
    ''' button, whose state is decided from the table rows read below.
    ''' </summary>
    Private Sub クライアントForm_My公費リストClick(Index As Integer, ByRef obj As cComboData)
        Dim aAdo As FCLib.cAdo
        Dim aSql As String

        With クライアントForm
            ' The find string passed here is remembered in mFindStr for later InvokeLoadData
            ' calls.
            Call InvokeLoadData("[更新キー] = '{0}'", obj.内部キー)
            Call InvokeData2Screen()
            Call MyBase.初期状態_コントロール全有効化(True, New Control() {クライアントForm.btn優先度設定})

            ''優先度ボタンの操作
            aAdo = FCLib.fc.AdoObj_Seq
            ' Doubling single quotes keeps a key that contains an apostrophe inside the SQL string
            ' literal.
            aSql = _
                String.Format("Select * From [{0}] {1} [FK_利用者] = '{2}' ", _
                              DB_TBL_NAME, FCLib.mAdo.AdoMakeSqlWhere(), Replace(mData.FK_利用者, "'", "''"))

            aAdo.GetRs(aSql)

            Dim aHokenAry As List(Of String) = New List(Of String) '
            Dim key As String

            ' Unlike program start, this count reads the table directly. It skips default schemes
            ' (checked by number, rate, name and priority) as well as schemes that share the
            ' default number, and keeps distinct numbers only, so two rows with the same number
            ' count once.
            While Not aAdo.EOF

                If c医療_請求_公費情報.Isデフォルト公費(aAdo.GetString("制度"), aAdo.GetInt("給付率"), aAdo.GetString("制度名称"), aAdo.GetString("優先_公費or医療保険")) Then
                    ''2015/02/10 デフォルト公費（医療保険・自己負担）の場合はこの処理をしない。法別番号の内容により対象とするかしないか判定する処理を追加
                    ''医療保険データは対象外
                Else
                    '保険ではなかったら
                    key = aAdo.GetString("制度")
                    If Not c医療_請求_公費情報.Isデフォルト公費と同じ法別番号(key) Then
                        If aHokenAry.Contains(key) Then '追加する前に同じものがあるか検索
                        Else
                            aHokenAry.Add(key) '同じものがなければ追加
                        End If
                    End If
                End If


                aAdo.MoveNext()
            End While

            If 2 <= aHokenAry.Count Then '2つ以上あればボタン操作許可
                クライアントForm.btn優先度設定.Enabled = True
            Else
                クライアントForm.btn優先度設定.Enabled = False
            End If

        End With
    End Sub

    ''' <summary>
    ''' データ複写する際に、直前の情報が残る場合に必要な処理（オーバーライド）
    ''' </summary>
    ''' <remarks>
    ''' 日付の項目がある場合は、直前の情報が残らない（nullになる）ので、
    ''' 必要であればオーバーライドしてください。
    ''' </remarks>
    Public Overrides Sub 新規作成のデータ複写後の処理()
        Dim i As Integer
        Dim sA() As String
        Dim d As 医療公費_その他

        With クライアントForm
            ' A copy keeps the source row's selection and dates; both dates are cleared so the new
            ' record needs its own period, and the history entries are loaded into the combo
            ' again.
            .lst公費.ListIndex = -1
            .date有効期間_開始._My日付 = Nothing
            .date有効期間_終了._My日付 = Nothing

            Call その他公費セッティング()

            ' Builds the names array in list order; when the history holds no entries, the combo's
            ' list is left untouched.
            sA = New String() {}
            i = -1


            For Each d In Me.my公費その他リスト
                i = i + 1
                ReDim Preserve sA(i)
                sA(i) = my公費その他リスト(i).名称
            Next

            If 0 < sA.Length Then
                .hist医療公費_その他._Myデータリスト作成(sA)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Every scheme button shares one Click handler. RadioButton16 is wired only when
    ''' PropIni.Is公費_中国残留邦人 is true; otherwise clicking it does not refresh the entry fields.
    ''' </summary>
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化
        AddHandler クライアントForm.btn新規作成.Click, AddressOf クライアントForm_btn新規_Click
        AddHandler クライアントForm.lst公費._MyListClicking, AddressOf クライアントForm_My公費リストClicking
        AddHandler クライアントForm.lst公費._MyListClick, AddressOf クライアントForm_My公費リストClick
        AddHandler クライアントForm.RadioButton1.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton2.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton3.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton4.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton5.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton6.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton7.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton8.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton9.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton10.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton11.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton12.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton13.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton14.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton15.Click, AddressOf クライアントForm_Click制度
        If PropIni.Is公費_中国残留邦人 Then
            AddHandler クライアントForm.RadioButton16.Click, AddressOf クライアントForm_Click制度
        End If
        AddHandler クライアントForm.RadioButton17.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton18.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton19.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.date有効期間_開始._MyTextChanged, AddressOf クライアントForm_有効期間開始Changed
        AddHandler クライアントForm.btn切替_被保._MyClick, AddressOf btn切替_被保Click
        AddHandler クライアントForm.btn切替_公費._MyClick, AddressOf btn切替_公費Click
        AddHandler クライアントForm.btn切替_被保._MyClicking, AddressOf btn切替_被保Clicking
        AddHandler クライアントForm.btn切替_公費._MyClicking, AddressOf btn切替_公費Clicking
        ' Edits to the number or the rate go to the base Event_値変更.
        AddHandler クライアントForm.txt法別番号.TextChanged, AddressOf Event_値変更
        AddHandler クライアントForm.txt公費の給付率.TextChanged, AddressOf Event_値変更

        ' History combo events: choosing an entry fills the fields, deleting one gets its stored
        ' key built, and typing marks the screen as changed.
        AddHandler クライアントForm.hist医療公費_その他._MySelectedValueChanged, AddressOf クライアントForm_Changed公費その他
        AddHandler クライアントForm.hist医療公費_その他._MyTextDeleting, AddressOf クライアントForm_Deleting公費その他
        AddHandler クライアントForm.hist医療公費_その他._MyTextDeleted, AddressOf クライアントForm_Deleted公費その他
        AddHandler クライアントForm.hist医療公費_その他._MyTextChanged, AddressOf クライアントForm_TextChanged公費その他
        AddHandler クライアントForm.btn優先度設定.Click, AddressOf クライアントForm_優先度設定Click

        ' Whenever the save button becomes enabled, the priority button is turned off.
        AddHandler クライアントForm.btn保存.EnabledChanged, AddressOf クライアントForm_保存btn状態Changed
    End Sub

    ''' <summary>
    ''' Only marks the screen as edited, so a later screen switch will run the save prompt.
    ''' </summary>
    Private Sub クライアントForm_TextChanged公費その他(sender As Object, e As EventArgs)
        ''画面を切り替える時に保存ボタン押し処理を行うので、その時にTrueになるよう
        ''もし、const.vb、cScreenRelation.vbを修正しても対応できないONLY公費その他項目テキストの場合は
        ''IsUpdateを設定する処理を追加する。一行でも多く書くなの法則
        IsUpdate = True
    End Sub

    Public Overrides Sub bcInitCombo(combo As ComboBox)
        If combo Is Nothing OrElse combo.Tag Is Nothing Then Exit Sub

        Dim tag As String = CType(combo.Tag, String)
        Dim list As String() = Nothing

        With combo
        End With
    End Sub

    ''' <summary>
    ''' Fills the payer-number combo with a blank item plus each distinct non-empty payer number
    ''' from mViewList, in first-seen order; for example, records with A, B, A give "", A, B.
    ''' </summary>
    Private Sub makeCmb公費負担者番号(No As String)
        Dim s As String()
        Dim aData As cデータ_利用者_医療保険_公費
        Dim i As Integer
        Dim n As String

        s = New String() {}
        For Each aData In mViewList
            If (aData IsNot Nothing) AndAlso ("" <> aData.公費負担者番号) Then
                ' The inner loop leaves i at the index of a match, or at s.Length when nothing
                ' matched, which signals that the value should be appended.
                For i = 0 To s.Length - 1
                    If s(i) = aData.公費負担者番号 Then
                        Exit For
                    End If
                Next
                If i >= s.Length Then
                    ReDim Preserve s(i)
                    s(i) = aData.公費負担者番号
                End If
            End If
        Next

        With クライアントForm.cmb負担者番号
            .Items.Clear()
            .Items.Add("")
            For Each n In s
                .Items.Add(n)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Same distinct, first-seen collection as the payer-number combo, here for recipient numbers.
    ''' </summary>
    Private Sub makeCmb公費受給者番号(No As String)
        Dim s As String()
        Dim aData As cデータ_利用者_医療保険_公費
        Dim i As Integer
        Dim n As String

        s = New String() {}
        For Each aData In mViewList
            If (aData IsNot Nothing) AndAlso ("" <> aData.公費受給者番号) Then
                For i = 0 To s.Length - 1
                    If s(i) = aData.公費受給者番号 Then
                        Exit For
                    End If
                Next
                If i >= s.Length Then
                    ReDim Preserve s(i)
                    s(i) = aData.公費受給者番号
                End If
            End If
        Next

        With クライアントForm.cmb受給者番号
            .Items.Clear()
            .Items.Add("")
            For Each n In s
                .Items.Add(n)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Same distinct collection for 利用者負担額, skipping zero amounts; the amounts are held as text in
    ''' the string array.
    ''' </summary>
    Private Sub makeCmb支払い額(No As Integer)
        Dim s As String()
        Dim aData As cデータ_利用者_医療保険_公費
        Dim i As Integer
        Dim n As String

        s = New String() {}
        For Each aData In mViewList
            If (aData IsNot Nothing) AndAlso (0 <> aData.利用者負担額) Then
                For i = 0 To s.Length - 1
                    If fc.ToInt(s(i)) = aData.利用者負担額 Then
                        Exit For
                    End If
                Next
                If i >= s.Length Then
                    ReDim Preserve s(i)
                    s(i) = aData.利用者負担額
                End If
            End If
        Next

        With クライアントForm.cmb支払い額    ''ComboBox
            .Items.Clear()
            .Items.Add("")
            For Each n In s
                .Items.Add(n)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds mViewList from the table using the remembered filter, then redraws the list and all
    ''' three suggestion combos from it; each non-empty argument first replaces its remembered
    ''' field.
    ''' </summary>
    Public Overrides Sub InvokeMakeList(Optional findStr As String = "",
                                                 Optional key1 As String = "",
                                                 Optional key2 As String = "",
                                                 Optional key3 As String = "", Optional key4 As String = "",
                                                 Optional orderStr As String = "")

        If "" <> findStr Then mFindStr = findStr
        If "" <> key1 Then mKey1 = key1
        If "" <> key2 Then mKey2 = key2
        If "" <> key3 Then mKey3 = key3
        If "" <> key4 Then mKey4 = key4
        If "" <> orderStr Then mOrderStr = orderStr

        Dim avTblName, 適用 As String
        Dim スタッフ As String = ""

        適用 = ""
        avTblName = ""
        avTblName = ""

        ' The filter is mFindStr with the four remembered keys put in, for example "[FK_利用者] =
        ' '{0}'" with mKey1 holding the user key.
        Me.mViewList = cデータ_利用者_医療保険_公費.MakeList(Of cデータ_利用者_医療保険_公費)(Me.mData.SQL_TblName, String.Format(mFindStr, mKey1, mKey2, mKey3, mKey4), orderStr, avTblName, Nothing)

        List2MySelectList()
        Me.makeCmb公費負担者番号("")
        Me.makeCmb公費受給者番号("")
        Me.makeCmb支払い額(0)
    End Sub

    ''' <summary>
    ''' Turns one record into a list row: period, scheme number, rate, user charge, both numbers and
    ''' the scheme name, each text paired with a column constant.
    ''' </summary>
    Private Function editLine(ByVal data As cデータ_利用者_医療保険_公費) As FCLib.cComboData
        Dim result As cComboData

        Dim 行数 As String = ""

        ' Column constants, passed to cComboData after each text from the second one onward,
        ' rising from 280 to 660.
        Const c有効期間 As Integer = 280
        Const c法別番号 As Integer = 352
        Const c給付率 As Integer = 408
        Const c利用者負担額 As Integer = 510
        Const c公費負担者番号 As Integer = 585
        Const c公費受給者番号 As Integer = 660

        Dim a有効期間 As String = ""
        Dim a法別番号 As String = ""
        Dim a給付率 As String = ""
        Dim a利用者負担額 As String = ""
        Dim a公費負担者番号 As String = ""
        Dim a公費受給者番号 As String = ""

        Dim a制度名称 As String = ""

        With data
            a有効期間 = "   " & fc.d日付関係.和暦YMD(.有効期間_開始, False) & " ～ " & fc.d日付関係.和暦YMD(.有効期間_終了, False)
            a法別番号 = fc.s文字関係.To文字列_半角文字数桁固定(.制度, 2, True)
            a給付率 = fc.s文字関係.To文字列_半角文字数桁固定(.給付率 & "%", 3, False)
            ' The amount gets thousands separators before the 円 suffix, for example 12345 becomes
            ' "12,345円" before padding.
            a利用者負担額 = fc.s文字関係.To文字列_半角文字数桁固定(Format(.利用者負担額, "###,##0") & "円", 7, False)
            a公費負担者番号 = .公費負担者番号
            a公費受給者番号 = .公費受給者番号

            ' Rewrites an older spelling of this scheme name on the record itself, not only in the
            ' row text, so the corrected name stays in mViewList; only rows with number "30", rate
            ' text "100%" and no priority set are changed.
            If InStr(.制度名称, "04.心身喪失等") > 0 Then '心身表記変更
                If a法別番号 = "30" Then
                    If a給付率 = "100%" Then
                        If .優先_公費or医療保険 = "" Then
                            .制度名称 = "04.心神喪失等"
                        End If
                    End If
                End If
            End If

            ' The same in-place rename for the 15 scheme at 90% or 100%, when the priority text is
            ' empty or 優先度 is 0.
            If InStr(.制度名称, "07.障害者自立支援法・厚生医療") > 0 Then '自立表記制度名称変更
                If a法別番号 = "15" Then
                    If a給付率 = "90%" OrElse a給付率 = "100%" Then
                        If .優先_公費or医療保険 = "" OrElse .優先度 = 0 Then
                            .制度名称 = "07.障害者自立支援法・更生医療"
                        End If
                    End If
                End If
            End If


            a制度名称 = .制度名称
            行数 = .更新キー
        End With

        ' The last value is the record's 更新キー; 公費リストClick reloads a record by 更新キー using obj.内部キー.
        result = New cComboData(a有効期間, a法別番号, c有効期間, a給付率, c法別番号, _
                                a利用者負担額, c給付率, a公費負担者番号, c利用者負担額, a公費受給者番号, _
                                c公費負担者番号, a制度名称, c公費受給者番号, 行数)

        Return result
    End Function

    ''' <summary>
    ''' Clears lst公費 and fills it again from mViewList in order, keeping list index and array index
    ''' aligned.
    ''' </summary>
    Private Sub List2MySelectList()
        Dim str As String = ""
        Dim i As Integer

        With クライアントForm.lst公費
            .ListClear()
            For i = 0 To mViewList.Length - 1
                .ListAdd(editLine(mViewList(i)))
            Next
            .Refresh()
        End With
    End Sub

    ''' <summary>
    ''' Loads one record into mData. Non-empty arguments are remembered, but the filter is built
    ''' from the arguments of this call.
    ''' </summary>
    Public Overloads Sub InvokeLoadData(Optional findStr As String = "",
                                        Optional key1 As String = "",
                                        Optional key2 As String = "",
                                        Optional key3 As String = "",
                                        Optional key4 As String = "",
                                        Optional orderStr As String = "")
        If "" <> findStr Then mFindStr = findStr
        If "" <> key1 Then mKey1 = key1
        If "" <> key2 Then mKey2 = key2
        If "" <> key3 Then mKey3 = key3
        If "" <> key4 Then mKey4 = key4
        If "" <> orderStr Then mOrderStr = orderStr

        Call Me.mData.LoadData("", String.Format(mFindStr, key1, key2, key3, key4), "")
    End Sub

    ''' <summary>
    ''' Shows mData on screen after the base mapping. It sets control states by whether a user is
    ''' set and decides between a predefined scheme and the free one. It then reloads the history
    ''' list, replays the checked button through Click制度, and finally clears IsUpdate.
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()
        Dim i As Integer
        Dim s() As String
        Dim hoken As Boolean = False

        Call MyBase.InvokeData2Screen()

        With クライアントForm
            If "" = mData.FK_利用者 Then
                .RadioButton18.Enabled = False
                .hist医療公費_その他.Enabled = False
                .txt法別番号.Enabled = False
                .btn優先度設定.Enabled = False
                .btn優先度設定.Refresh()
            Else
                .RadioButton18.Enabled = True
                .hist医療公費_その他.Enabled = True
                .txt法別番号.Enabled = True

                ' Here every non-default row is counted, including repeated scheme numbers; for
                ' example, two rows both numbered 54 give 2 and enable the button.
                Dim countServ As Integer = 0
                ''優先度ボタンの操作
                For Each data As cデータ_利用者_医療保険_公費 In Me.mViewList 'データを確認
                    If c医療_請求_公費情報.Isデフォルト公費(data) Then
                    Else
                        countServ = countServ + 1 'カウント加算
                    End If
                Next

                If 2 <= countServ Then '2つ以上あればボタン操作許可
                    クライアントForm.btn優先度設定.Enabled = True
                Else
                    クライアントForm.btn優先度設定.Enabled = False
                End If
            End If
            ' A record that matches a KohiIryoData row on number and rate is predefined when its
            ' name also matches, or when it is exactly "14.肝炎治療".
            If "" <> mData.制度 Then
                For i = 0 To UBound(c医療_請求_公費情報.KohiIryoData)
                    If (mData.制度 = c医療_請求_公費情報.KohiIryoData(i).法別番号) AndAlso _
                    (mData.給付率 = c医療_請求_公費情報.KohiIryoData(i).給付率) Then
                        If (c医療_請求_公費情報.is公費の名称が同一(mData.制度名称, c医療_請求_公費情報.KohiIryoData(i).名称) OrElse (mData.制度名称 = "14.肝炎治療")) Then '2016/09/30 肝炎治療対応
                            ''法別番号・給付率だけでは「肝炎治療」と「肝炎治療（入院時食事療養費）」の区別ができないため
                            .hist医療公費_その他._Myデータ取得または設定 = "" 'その他公費をクリア
                            .txt法別番号.Text = ""
                            .txt公費の給付率.Text = ""
                            .rdo公費優先.Checked = False
                            .rdo医療保険優先.Checked = False
                            hoken = True
                            Exit For
                        End If
                    End If
                Next
                ' No predefined row matched, so every scheme button is unchecked before
                ' RadioButton18 is checked; only the free choice stays selected, and the record's
                ' own values go into the entry fields.
                If Not hoken Then
                    For Each r As RadioButton In Me.radioList
                        r.Checked = False
                    Next
                    .RadioButton18.Checked = True
                    .hist医療公費_その他._Myデータ取得または設定 = mData.制度名称
                    .txt法別番号.Text = mData.制度
                    .txt公費の給付率.Text = mData.給付率

                    .rdo医療保険優先.Checked = False
                    .rdo公費優先.Checked = False

                    Select Case mData.優先_公費or医療保険
                        Case "医療保険"
                            .rdo医療保険優先.Checked = True
                        Case "公費"
                            .rdo公費優先.Checked = True
                    End Select
                End If
            End If

            ' The history entries are parsed again each time a record is shown, so names saved
            ' since the last load appear in the combo.
            Call その他公費セッティング()

            s = New String() {}
            i = -1
            For Each d As 医療公費_その他 In Me.my公費その他リスト
                i = i + 1
                ReDim Preserve s(i)
                s(i) = my公費その他リスト(i).名称
            Next

            If 0 < s.Length Then
                .hist医療公費_その他._Myデータリスト作成(s)
            End If
        End With

        ' Click制度 applies the lock or unlock and the default values again for the button now
        ' checked, using the first checked one in radioList order.
        With クライアントForm
            Dim r2 As RadioButton
            For Each r2 In Me.radioList
                If r2.Checked Then
                    Call クライアントForm_Click制度(r2, Nothing)
                    Exit For
                End If
            Next
        End With

        ' The programmatic changes above fire text and selection handlers that set IsUpdate;
        ' resetting it last keeps a just-loaded record from looking edited.
        IsUpdate = False

    End Sub

    ''' <summary>
    ''' Rebuilds my公費その他リスト from the history combo's stored strings. Only strings containing a comma
    ''' are kept, and each is split into name, number, rate and priority, the order bc保存成功 writes.
    ''' </summary>
    Public Sub その他公費セッティング()
        Dim l As Integer
        Dim s, t As String

        With クライアントForm
            Dim ss As New List(Of String)

            For Each t In .hist医療公費_その他._Myデータ読込み("")
                If InStr(t, ",") > 0 Then
                    ss.Add(t)
                End If
            Next

            Me.my公費その他リスト = New List(Of 医療公費_その他)

            l = -1
            For Each s In ss
                l = l + 1
                Dim obj As New 医療公費_その他
                obj.add(Split(s, ","))
                my公費その他リスト.Add(obj)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Fetches the user from mCashManager and fills the form's user panel with it.
    ''' </summary>
    Public Overrides Sub bcShow利用者パネル(ByVal PK_Key As String)
        Dim riyo As cCashRiyosya

        riyo = mCashManager.Get利用者情報(PK_Key)
        With クライアントForm
            m利用者パネル情報.Set利用者パネル情報(.My利用者パネル1, riyo, Nothing)
        End With
    End Sub

    ''' <summary>
    ''' After a successful save of a free-entry record, stores its settings in the history combo so
    ''' later records can pick them by name, then reloads the screen unless a screen switch is under
    ''' way.
    ''' </summary>
    Public Overrides Sub bc保存成功()
        Dim str As String

        With クライアントForm
            If .RadioButton18.Checked Then
                Dim 優先順 As String = ""

                If .rdo医療保険優先.Checked Then
                    優先順 = "医療保険"
                ElseIf .rdo公費優先.Checked Then
                    優先順 = "公費"
                End If

                ' For example name "A", number "51", rate "100" and health-insurance priority give
                ' "A,51,100,医療保険"; with neither priority radio on, the last part is empty.
                str = .hist医療公費_その他._Myデータ取得または設定 & "," & _
                      .txt法別番号.Text & "," & _
                      .txt公費の給付率.Text & "," & _
                      優先順

                .hist医療公費_その他._Myデータ保存(fc.s文字関係.EncodeChar(str, True))
            End If
        End With
        With mData
            If Not mIs画面切替え直前 Then
                Call クライアントForm_Myプログラム開始()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Before a save, looks for other users who already hold the same pair of payer and recipient
    ''' numbers; if any exist the user is asked, and answering No stops the save. Rows of the same
    ''' user are excluded, so reusing numbers within one user's own records never prompts.
    ''' </summary>
    Public Overrides Function bc保存時に二重登録の可否確認() As Boolean
        Dim sql As String

        With mData
            Dim ado As cAdo
            ado = fc.AdoObj_Seq
            sql = "select * From {0} {1} ([FK_利用者] <> '{2}' And [公費負担者番号] = '{3}' And [公費受給者番号] = '{4}')"
            ado.GetRs(String.Format(sql, DB_TBL_NAME, AdoMakeSqlWhere(), Replace(.FK_利用者, "'", "''"), Replace(.公費負担者番号, "'", "''"), Replace(.公費受給者番号, "'", "''")))
            If Not ado.EOF Then
                If PropMsg.Show("7032", MsgBoxStyle.YesNo, クライアントForm.My利用者パネル1._My氏名_姓 & " " & クライアントForm.My利用者パネル1._My氏名_名) = MsgBoxResult.No Then
                    Return False
                End If
            End If
        End With

        Return True
    End Function

    ''' <summary>
    ''' The base mapping runs first, then the scheme fields are set from the checked button. With
    ''' none checked they are cleared. A predefined button sets name and priority from KohiIryoData.
    ''' The free choice takes number, name and rate from the entry fields.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        If Not MyBase.InvokeScreen2Data() Then Return False

        Dim sel制度 As Integer = getSel制度()

        With クライアントForm
            If -1 = sel制度 Then
                mData.制度 = ""
                mData.制度名称 = ""
                mData.給付率 = 0
                mData.優先_公費or医療保険 = ""
            ElseIf sel制度 < c医療_請求_公費情報.KohiIryoData.Length Then
                mData.制度名称 = c医療_請求_公費情報.KohiIryoData(sel制度).名称
                mData.優先_公費or医療保険 = c医療_請求_公費情報.KohiIryoData(sel制度).優先区分
            Else
                mData.制度 = .txt法別番号.Text
                mData.制度名称 = .hist医療公費_その他._Myデータ取得または設定
                ' Non-numeric rate text becomes 0, which IsDataOK then rejects as missing.
                If fc.s文字関係.Is数値(.txt公費の給付率.Text, True, True) Then
                    mData.給付率 = .txt公費の給付率.Text
                Else
                    mData.給付率 = 0
                End If
            End If

        End With
        Return True
    End Function

    ''' <summary>
    ''' Only after a successful save: recalculates this user's billing, reloads the cache and
    ''' refreshes the user list; the recalculation can show its own notice and progress dialog.
    ''' </summary>
    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        Dim aRet As Boolean
        aRet = MyBase.InvokeSaveData(isNew)
        If aRet Then

            ''2016/09/30 cash処理追加 利用者給付率の変更の場合再計算処理できるか？ START
            m_変更後の請求再計算処理_医療(Me.mData.FK_利用者)
            ''2016/09/30 cash処理追加 利用者給付率の変更の場合再計算処理できるか？ END

            '全てのリストをリフレッシュ
            mCashManager.ReloadCashData()
            m利用者リスト.RefreshRiyosyaList()
        End If
        Return aRet
    End Function
    ''' <summary>
    ''' The same follow-up as a save, plus a full screen reload so the deleted record leaves the
    ''' list.
    ''' </summary>
    Public Overrides Function InvokeDeleteData() As Boolean
        Dim aRet As Boolean
        aRet = MyBase.InvokeDeleteData()
        If aRet Then

            ''2016/09/30 cash処理追加 利用者給付率の変更の場合再計算処理できるか？ START
            m_変更後の請求再計算処理_医療(Me.mData.FK_利用者)
            ''2016/09/30 cash処理追加 利用者給付率の変更の場合再計算処理できるか？ END

            '全てのリストをリフレッシュ
            mCashManager.ReloadCashData()
            m利用者リスト.RefreshRiyosyaList()
            クライアントForm_Myプログラム開始()
        End If

        Return aRet
    End Function

    ''' <summary>
    ''' After the base clear, binds mData again to the selected user and resets the scheme entry
    ''' controls and the list selection, leaving RadioButton18 enabled but unchecked.
    ''' </summary>
    Public Overrides Function InvokeClearData() As Boolean
        Call MyBase.InvokeClearData()

        mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key

        With クライアントForm
            .RadioButton18.Enabled = True
            .RadioButton18.Checked = False
            .txt法別番号.Text = ""
            .txt法別番号.Refresh()
            .txt公費の給付率.Text = ""
            .txt公費の給付率.Refresh()
            .lst公費.ListIndex = -1
            .lst公費.Refresh()
            .hist医療公費_その他._Myデータ取得または設定 = ""
            .rdo医療保険優先.Checked = False
            .rdo公費優先.Checked = False
        End With

        Return True
    End Function

    '   カテゴリ別共通リストが、すべてのカテゴリで共通表示すべき内容に変更
    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        Call MyBase.bcカテゴリ別共通リスト_Refresh()
        Call Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    ''' <summary>
    ''' The same flag wrapping as the list row switch, so a save started by a category change does
    ''' not reload this screen.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        Me.mIs画面切替え直前 = True ''2012/03/02 add
        Call MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        Me.mIs画面切替え直前 = False '' 2012/03/02
    End Sub


    ''' <summary>
    ''' Ignores an empty key and reloads only when the key differs from the last one, so clicking
    ''' the same user again keeps the current screen state.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Riyosya As String)
        If "" = PK_Riyosya Then
            Exit Sub
        End If
        If Me.mOld_PK_Riyosya <> PK_Riyosya Then
            Me.mOld_PK_Riyosya = PK_Riyosya
            Call クライアントForm_Myプログラム開始()
        End If
    End Sub

    Private Sub クライアントForm_有効期間開始Changed(sender As System.Object, e As System.EventArgs)
        If isNullDate(クライアントForm.date有効期間_終了._My日付) Then
            Dim dummy As Integer = 0
        End If
    End Sub

    ''' <summary>
    ''' 変更後の再計算処理
    ''' </summary>
    ''' <returns>更新した場合はTrue、更新をキャンセルした場合はFalseを返す</returns>
    ''' <remarks></remarks>
    Public Shared Function m_変更後の請求再計算処理_医療(iFK_利用者 As String,
                                             Optional i開始年月日 As Date = #12:00:00 AM#,
                                             Optional i終了年月日 As Date = #12:00:00 AM#,
                                             Optional iNoProgBarMsg As Boolean = False) As Boolean

        ' Recalculates medical billing for one user month by month and writes the new totals into
        ' the actual-results monthly rows; it is Shared, so other screens can call it without an
        ' instance. The cached user is used only for the name shown in messages.
        Dim msg As cCashRiyosya = mCashManager.Get利用者情報(iFK_利用者)

        ' With PropIni.IsDebug請求_再計算あり off, nothing is recalculated and True is returned. When it
        ' is on and messages are allowed, holding Shift after the notice skips the run, which also
        ' returns True.
        If PropIni.IsDebug請求_再計算あり Then
            If iNoProgBarMsg Then
            Else
                Call MsgBox(msg.simei & " さんの医療保険請求・利用者請求などの再計算を行います。")
                If My.Computer.Keyboard.ShiftKeyDown Then
                    Return True
                End If
            End If
        Else
            Return True
        End If

        Dim dlg As d請求計算_進行状況 = Nothing
        Dim fin As Boolean = False
        Try
            Dim 請求_初期DB読込み_オプション As en.請求_初期DB読込み_オプション
            Dim 請求 As c医療_請求_利用者情報

            Dim 月初 As Date
            Dim bf予定メイン As String
            Dim bf実績メイン As String
            Dim FK_処理年月 As Date

            Dim dbクエリ用 As cAdo
            Dim msgCount As Integer
            Dim AdoWhere As String
            Dim tりょう基本情報ado As FCLib.cAdo

            Try
                Using New cWaitカーソル(Run.メインフレームForm, True)
                    請求 = New c医療_請求_利用者情報()

                    請求_初期DB読込み_オプション = 5

                    ' The shared cancel flag is reset before the dialog opens, so a cancel from an
                    ' earlier run does not stop this one.
                    d請求計算_進行状況.Is強制終了 = False
                    dlg = New d請求計算_進行状況()
                    dlg.Show()

                    月初 = fc.d日付関係.月初(fc.d日付関係.当日(False))

                    ' Default range: the start is three months before the first day of this month
                    ' and the end six months after it; dates that are given are moved to the first
                    ' day of their month.
                    If isNullDate(i開始年月日) Then
                        i開始年月日 = fc.d日付関係.翌月または前月(月初, -3)    '３ヶ月前から
                    Else
                        i開始年月日 = fc.d日付関係.月初(i開始年月日)
                    End If

                    If isNullDate(i終了年月日) Then
                        i終了年月日 = fc.d日付関係.翌月または前月(月初, 6)     '今月で６ヶ月後まで
                    Else
                        i終了年月日 = fc.d日付関係.月初(i終了年月日)
                    End If

                    FK_処理年月 = i開始年月日

                    With dlg.pbar進行状況
                        .Value = 0
                        ' For example, a start three months back and an end six months ahead give
                        ' 9 + 1 = 10. The loop below runs msgCount from 0 to 10 but leaves as soon
                        ' as the value reaches 10, so exactly ten months are processed.
                        .Maximum = DateDiff(DateInterval.Month, i開始年月日, i終了年月日) + 1
                        .Refresh()
                    End With
                    bf予定メイン = ""
                    bf実績メイン = ""
                    For msgCount = 0 To dlg.pbar進行状況.Maximum
                        dlg.pbar進行状況.Value = msgCount
                        fc._DoEvents()

                        If dlg.pbar進行状況.Value = dlg.pbar進行状況.Maximum Then
                            Exit For
                        End If

                        dbクエリ用 = fc.AdoObj_Upd

                        ' Trial rows (状態 '試算') are excluded, and 対象年月 is matched against the
                        ' year-month integer form of the month being processed.
                        AdoWhere = String.Format("[FK_利用者] = '{0}' And [対象年月] = '{1}' And [状態] {2}", Replace(iFK_利用者, "'", "''"), fc.d日付関係.西暦YM_Int(FK_処理年月), "<> '試算'")

                        請求 = New c医療_請求_利用者情報
                        With 請求
                            ' Each part is loaded only when the query returns a row; otherwise it
                            ' keeps the defaults of the fresh object.
                            dbクエリ用.GetRs_SelectAll(c医療_請求_月単位情報._TBL名(en.プランまたは実績.プラン), AdoWhere, "")
                            If Not dbクエリ用.EOF Then
                                .DB月単位情報_予定.LoadData_Ado(dbクエリ用)

                            End If

                            dbクエリ用.GetRs_SelectAll(c医療_請求_月単位情報._TBL名(en.プランまたは実績.実績), AdoWhere, "")
                            If Not dbクエリ用.EOF Then
                                .DB月単位情報_実績.LoadData_Ado(dbクエリ用)

                            End If

                            ' Months with neither a plan nor an actual record are skipped. A month
                            ' whose plan and actual FK_メイン both equal the previous month's is
                            ' skipped too, because those same records were just computed.
                            If .DB月単位情報_予定.FK_メイン Is Nothing AndAlso .DB月単位情報_実績.FK_メイン Is Nothing Then
                            Else
                                ''2013/11/06 月跨ぎのあるサービスの請求した場合に連動して請求する処理を抑止（処理にかなり時間が掛かる）
                                If bf予定メイン = .DB月単位情報_予定.FK_メイン AndAlso
                                    bf実績メイン = .DB月単位情報_実績.FK_メイン Then

                                Else
                                    If iNoProgBarMsg Then
                                        dlg.lblMsg.Text = msg.simei & " さんの " & fc.d日付関係.和暦YM(FK_処理年月, False) & " 分を再計算しています"
                                    Else
                                        dlg.lblMsg.Text = fc.d日付関係.和暦YM(FK_処理年月, False) & " 分を再計算しています"
                                    End If

                                    ' InitLoad runs only while FK_利用者 of the object is empty; each
                                    ' month gets a freshly created object.
                                    If "" = .FK_利用者 Then
                                        .InitLoad(iFK_利用者, FK_処理年月, 請求_初期DB読込み_オプション,
                                                  .DB月単位情報_予定.FK_メイン, .DB月単位情報_実績.FK_メイン, True)
                                    Else

                                    End If

                                    .calc請求計算_医療()
                                    .Calc医療_請求計算_利用者請求書など(en.プランまたは実績.実績)

                                    ''実績の請求書に保存
                                    If .DB月単位情報_実績.FK_メイン Is Nothing Then
                                    Else
                                        ' The totals are copied to the actual record and written
                                        ' back to every row with that FK_メイン, while plan rows are
                                        ' not updated. Adjustment entries tied to coverage changes
                                        ' are then removed through kouhiTyouseigakuCollector.
                                        .DB月単位情報_実績.請求金額 = ._合計_請求金額          ''真の請求額
                                        .DB月単位情報_実績.保険給付額 = ._合計_保険分 ''保険分
                                        .DB月単位情報_実績.公費請求額 = ._合計_公費分
                                        .DB月単位情報_実績.利用者負担額 = ._合計_利用者負担分

                                        AdoWhere = String.Format("[FK_メイン] = '{0}' ", Replace(.DB月単位情報_実績.FK_メイン, "'", "''"))
                                        For Each tりょう基本情報ado In New SelectUpdate(c医療_請求_月単位情報._TBL名(en.プランまたは実績.実績), AdoWhere, dbクエリ用)
                                            dbクエリ用.SetInt("請求金額", .DB月単位情報_実績.請求金額)
                                            dbクエリ用.SetInt("保険給付額", .DB月単位情報_実績.保険給付額)
                                            dbクエリ用.SetInt("公費請求額", .DB月単位情報_実績.公費請求額)
                                            dbクエリ用.SetInt("利用者負担額", .DB月単位情報_実績.利用者負担額)

                                            tりょう基本情報ado.Update()
                                        Next

                                        Call .kouhiTyouseigakuCollector.delete公費負担額調整At保険証Or公費変更(dbクエリ用)
                                    End If

                                End If

                            End If

                            ' Remembered so the next month can recognise the same plan and actual
                            ' pair.
                            bf予定メイン = .DB月単位情報_予定.FK_メイン
                            bf実績メイン = .DB月単位情報_実績.FK_メイン

                        End With

                        FK_処理年月 = fc.d日付関係.翌月または前月(FK_処理年月, 1)
                        ' A cancel is honoured between months; answering No clears the flag and
                        ' the run goes on.
                        If dlg.Is強制終了 Then
                            If MsgBox("請求再計算をキャンセルしますか？", vbYesNo) = vbYes Then
                                Exit For
                            Else
                                dlg.Is強制終了 = False
                            End If
                        End If

                    Next

                    If dlg.Is強制終了 Then
                        MsgBox("請求再計算をキャンセルしました")
                        d請求計算_進行状況.Is強制終了 = False
                    Else
                        If iNoProgBarMsg Then
                        Else
                            MsgBox("請求再計算が終了しました")
                        End If

                    End If

                    ' fin is set once the loop ends, whether it completed or was cancelled, so
                    ' False is returned only when an exception was caught.
                    fin = True

                End Using
            Catch ex As Exception
                MsgBox("請求再計算でエラーが発生しました。 - " + ex.Message + vbCr + ex.StackTrace)
            End Try
        Finally
            dlg.Close()
        End Try

        Return fin

    End Function

    Private Shared Sub calc請求計算(iFK_利用者List As String(),
                                                ByVal i対象年月_1日 As Date,
                                                msgCount As Integer,
                                                dlg As d請求計算_進行状況)
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As XXリスト表示
        Return XXリスト表示.利用者情報リスト
    End Function

    ''' <summary>
    ''' Always passes the priority button as the only ignored control, dropping the caller's list,
    ''' so enabling or disabling everything never touches that button; its state comes from the
    ''' counting logic elsewhere.
    ''' </summary>
    Public Overrides Sub 初期状態_コントロール全有効化(isEnable As Boolean, Optional i無視するコントロールリスト() As Control = Nothing)
        Call MyBase.初期状態_コントロール全有効化(isEnable, New Control() {クライアントForm.btn優先度設定})
    End Sub

    Private Sub btn切替_被保Click(sender As Object, e As EventArgs)
        Run.DispatchPage(Run.MajorNo, Run.MinorNo, 0, False)
    End Sub

    ''' <summary>
    ''' Refuses the click when this button is already selected. Otherwise it marks that the screen
    ''' is being left and runs the shared save check, clearing the mark again if the check cancels.
    ''' </summary>
    Private Sub btn切替_被保Clicking(sender As MyButton, ByRef isCancel As Boolean)

        If sender._MyIs選択状態 Then
            isCancel = True
            Exit Sub
        End If
        Is他の画面へ移ろうとしているとき = True
        Call カテゴリ別共通リスト_Clicking(isCancel)
        If isCancel Then
            Is他の画面へ移ろうとしているとき = False
        End If
    End Sub

    Private Sub btn切替_公費Click(sender As Object, e As EventArgs)
        With クライアントForm
        End With
    End Sub

    Private Sub btn切替_公費Clicking(sender As Object, ByRef isCancel As Boolean)
        With クライアントForm
        End With
    End Sub

    ''' <summary>
    ''' Reloads the history entries so a new record can use names saved so far.
    ''' </summary>
    Private Sub クライアントForm_btn新規_Click(sender As Object, e As EventArgs)
        その他公費セッティング()

        With クライアントForm
        End With
    End Sub

    ''' <summary>
    ''' When the chosen history name matches a parsed entry, fills number, rate and priority from
    ''' it; a priority text other than the two known values leaves the radios unchanged. The screen
    ''' is always marked as edited.
    ''' </summary>
    Private Sub クライアントForm_Changed公費その他(sender As Object, e As EventArgs)
        With クライアントForm
            Dim 公費その他 As 医療公費_その他

            If Me.my公費その他リスト IsNot Nothing Then

                For Each 公費その他 In my公費その他リスト
                    If 公費その他.名称 = .hist医療公費_その他._Myデータ取得または設定 Then
                        .txt法別番号.Text = 公費その他.法別番号
                        .txt公費の給付率.Text = 公費その他.給付率
                        Select Case 公費その他.優先
                            Case "医療保険"
                                .rdo医療保険優先.Checked = True
                                .rdo公費優先.Checked = False
                            Case "公費"
                                .rdo医療保険優先.Checked = False
                                .rdo公費優先.Checked = True
                        End Select
                    End If
                Next
            Else
                ''公費その他リストはインスタンス化済みのはず
            End If

        End With

        IsUpdate = True

    End Sub

    ''' <summary>
    ''' Gives the history combo the full stored text for the entry being deleted, rebuilt in the
    ''' name, number, rate, priority order; if no entry matches, SQLキー文字列 stays as it came in.
    ''' </summary>
    Private Sub クライアントForm_Deleting公費その他(sender As Object, e As MyHistoryCombo.EventArgsMyHistoryCombo)
        Dim 公費その他 As 医療公費_その他

        With クライアントForm
            For Each 公費その他 In Me.my公費その他リスト
                If 公費その他.名称 = .hist医療公費_その他._Myデータ取得または設定 Then
                    e.SQLキー文字列 = 公費その他.名称 & "," & _
                                      公費その他.法別番号 & "," & _
                                      公費その他.給付率 & "," & _
                                      公費その他.優先
                    Exit For
                End If
            Next
        End With

    End Sub

    Private Sub クライアントForm_Deleted公費その他(sender As Object, e As MyHistoryCombo.EventArgsMyHistoryCombo)
        クライアントForm.hist医療公費_その他.Refresh()
    End Sub

    ''' <summary>
    ''' Opens the priority dialog for this user. Its list is built from the user's stored priority
    ''' text and from the priority values in the user's scheme rows, and those values are then
    ''' zeroed in the table. On OK the screen is read back and billing recalculated, and the screen
    ''' is reloaded afterwards in either case.
    ''' </summary>
    Private Sub クライアントForm_優先度設定Click(sender As Object, e As EventArgs)
        Dim dlg優先度設定１ As dlg優先度設定２_医療保険
        dlg優先度設定１ = New dlg優先度設定２_医療保険(Me.mData.FK_利用者)

        With dlg優先度設定１
            Dim buf優先度() As String
            Dim ado As cAdo
            Dim Sql As String
            '利用者名選択の際に優先度情報を取得する処理をここに移動
            ado = FCLib.fc.AdoObj_Upd
            Sql = String.Format(" [PK_利用者] = '{0}' ", Replace(mData.FK_利用者, "'", "''"))
            ' The stored order lives in M_利用者_個人.医療保険_公費優先度 as comma-separated text, which is
            ' decoded before splitting.
            ado.GetRs_SelectAll("M_利用者_個人", Sql)
            Dim buf優先度情報() As String = New String() {}

            If ado.EOF AndAlso (Not ado.GetString("医療保険_公費優先度") Is Nothing) AndAlso ("" <> ado.GetString("医療保険_公費優先度")) Then
            Else
                ReDim buf優先度情報(Split(ado.GetString("医療保険_公費優先度"), ",").Length + 1)
                buf優先度情報 = Split(fc.s文字関係.DecodeChar(ado.GetString("医療保険_公費優先度"), True), ",")
            End If

            Sql = String.Format(" [FK_利用者] = '{0}' ", Replace(mData.FK_利用者, "'", "''"))       ''2012/01/17 RuntimeError対応
            ' Opens the user's scheme rows for update, because the 優先度 of each non-default row is
            ' set back to 0 below.
            ado.GetRs_Update(Me.DB_TBL_NAME, Sql)
            .list法別番号_その他公費.BeginUpdate()

            If 0 < buf優先度情報.Length Then
                ' Starts at index 1, so the first part of the split text never becomes a list
                ' item.
                For i = 1 To UBound(buf優先度情報)
                    .list法別番号_その他公費.Items.Add(buf優先度情報(i))
                Next
            End If

            ' Indexed by scheme number; each slot gathers comma-ended names for that number.
            ReDim buf優先度(99)

            While Not ado.EOF
                If c医療_請求_公費情報.Isデフォルト公費(ado.GetString("制度"), ado.GetInt("給付率"), ado.GetString("制度名称"), ado.GetString("優先_公費or医療保険")) Then
                    'デフォルト公費（医療保険・自己負担）の場合はこの処理をしない
                Else
                    If (c医療_請求_公費情報.Isデフォルト公費と同じ法別番号(ado.GetString("制度"))) Then
                        'デフォルト公費の法別番号の保険だったら
                        '向こうでやってくれます
                    Else
                        'デフォルト公費の法別番号でなかったら
                        Dim 取得新法別番号 As String = ado.GetString("制度")
                        Dim 取得新法別番号名称 As String = ado.GetString("制度名称")
                        Dim 取得新優先度 As Integer = Null2Int(ado.GetInt("優先度"))

                        ' Priority 50 moves the number to the top, and 55 puts it second (or first
                        ' when the list is empty). Any other non-zero value inserts it at that
                        ' index unless it is already present, and 0 appends it. For example, list
                        ' 12, 54 with a row 51 at 50 becomes 51, 12, 54, and a row 21 at 55 then
                        ' gives 51, 21, 12, 54.
                        If (50 = 取得新優先度) Then '優先
                            If (.list法別番号_その他公費.Items.Contains(取得新法別番号)) Then .list法別番号_その他公費.Items.Remove(取得新法別番号)
                            .list法別番号_その他公費.Items.Insert(0, 取得新法別番号)
                        ElseIf (55 = 取得新優先度) Then 'ブロック固定
                            If (.list法別番号_その他公費.Items.Contains(取得新法別番号)) Then .list法別番号_その他公費.Items.Remove(取得新法別番号)
                            If (.list法別番号_その他公費.Items.Count = 0) Then
                                .list法別番号_その他公費.Items.Add(取得新法別番号)
                            Else
                                .list法別番号_その他公費.Items.Insert(1, 取得新法別番号)
                            End If
                        Else
                            'すでに登録されていたら
                            If (.list法別番号_その他公費.Items.Contains(取得新法別番号)) Then
                                'すでに登録されていないなら
                            ElseIf (取得新優先度 = 0) Then '//最後だったら
                                .list法別番号_その他公費.Items.Add(取得新法別番号)
                            Else
                                .list法別番号_その他公費.Items.Insert(取得新優先度, 取得新法別番号)
                            End If
                        End If
                        'その他公費一部情報すり替え
                        If 0 < InStr(取得新法別番号名称, buf優先度(取得新法別番号)) Then
                            If ("" = buf優先度(取得新法別番号)) Then
                            Else
                                If buf優先度(取得新法別番号) Is Nothing Then
                                Else
                                    GoTo jump
                                End If
                            End If
                        End If
                        buf優先度(取得新法別番号) &= 取得新法別番号名称 & ","
jump:
                        '一旦優先度を削除
                        ado.SetInt("優先度", 0)
                        ' Each processed row's 優先度 is written back as 0 before the dialog is
                        ' shown, whether or not the user later confirms.
                        ado.Update()
                    End If
                End If
                ado.MoveNext()
            End While

            For m = 0 To UBound(buf優先度)

                For m2 = 0 To (.list法別番号_その他公費.Items.Count - 1)

                    If (0 < InStr(CStr(m), CStr(.list法別番号_その他公費.Items(m2)))) Then
                        ' Matching items get the gathered names added in parentheses, cut to 40
                        ' half-width characters.
                        .list法別番号_その他公費.Items(m2) = fc.s文字関係.Mid_半角文字数指定((CStr(.list法別番号_その他公費.Items(m2)) & " (" & Mid(buf優先度(m), 1, Len(buf優先度(m)) - 1) & ") "), 40, True)
                        Exit For
                    End If
                Next
            Next
            .list法別番号_その他公費.EndUpdate()
            If .ShowDialog(クライアントForm) = Windows.Forms.DialogResult.OK Then
                InvokeScreen2Data()
                m_変更後の請求再計算処理_医療(Me.mData.FK_利用者)
            End If

        End With
        クライアントForm_Myプログラム開始()
    End Sub

    Private Sub クライアントForm_保存btn状態Changed(sender As Object, e As EventArgs)
        With クライアントForm

            If .btn保存.Enabled Then
                If .btn優先度設定.Enabled Then
                    .btn優先度設定.Enabled = False
                End If
            Else
            End If

        End With
    End Sub

    ''' <summary>
    ''' Returns fc.ToInt of the first checked button's Text minus 1, or -1 when none is checked; the
    ''' value indexes KohiIryoData, and KohiIryoData.Length stands for the free choice.
    ''' </summary>
    Private Function getSel制度() As Integer
        ' 制度コードは、選択されたラジオボタンのインデックス。（０から始まる）
        Dim ret As Integer = -1
        Dim r As RadioButton

        For Each r In radioList
            If r.Checked Then
                ret = fc.ToInt(r.Text) - 1
                Exit For
            End If
        Next
        Return ret
    End Function

    ''' <summary>
    ''' One saved "other" scheme as four text fields, parsed from a comma-separated history string.
    ''' </summary>
    Private Class 医療公費_その他
        Public 名称 As String
        Public 法別番号 As String
        Public 給付率 As String
        Public 優先 As String

        Sub New()
            名称 = ""
            法別番号 = ""
            給付率 = ""
            優先 = ""
        End Sub

        ''' <summary>
        ''' ReDim Preserve pads or cuts the parts to exactly four, so "A,51" leaves rate and
        ''' priority as Nothing and a fifth part is dropped.
        ''' </summary>
        Public Sub add(公費データ() As String)
            ReDim Preserve 公費データ(3)
            名称 = 公費データ(0)
            法別番号 = 公費データ(1)
            給付率 = 公費データ(2)
            優先 = 公費データ(3)
        End Sub

    End Class
End Class
