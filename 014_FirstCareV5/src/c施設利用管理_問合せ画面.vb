''' <summary>
''' Runs a screen for recording and browsing facility-use inquiries: one inquiry record, mData, is
''' bound to the form's controls, and the stored inquiries are listed in the form's inquiry list.
''' Starting the screen, saving and deleting all go through クライアントForm_Myプログラム開始, which clears the
''' screen and rebuilds the list by way of InvokeMakeList, List2MySelectList and editLine. Clicking
''' a row loads that record by its 更新キー and shows it. Before the switch, a copy of the record being
''' edited replaces its entry in mViewList. The filter string and keys passed to the list and load
''' routines are kept in fields between calls. A separate button adds the inquiry's person as a new
''' user record inside a locked database update, taking the next number from the management table.
''' </summary>
Public Class c施設利用管理_問合せ画面
    Inherits c画面_基本

#Region "定型プロパティ"
    ''' <summary>
    ''' Table name shared by the data object, the content box's context menu and the list query.
    ''' </summary>
    Public Shared ReadOnly DB_TBL_NAME As String = FCLib.mV4_Ado.TBL_施設_問合せ
    Private WithEvents クライアントForm As f施設利用管理_問い合わせ
#End Region
    ''' <summary>
    ''' Composite format string whose {0} to {3} are filled from mKey1 to mKey4. InvokeMakeList and
    ''' InvokeLoadData replace it whenever they get a non-empty filter, so after a row click it
    ''' holds the single-key filter until the next list rebuild passes its own.
    ''' </summary>
    Private mFindStr As String = "[更新キー] Is Not Null"
    ''' <summary>
    ''' Key fields are overwritten only by non-empty arguments and are never reset to "" afterwards.
    ''' </summary>
    Private mKey1 As String = ""
    Private mKey2 As String = ""
    Private mKey3 As String = ""
    Private mKey4 As String = ""
    ''' <summary>
    ''' Default ordering is newest reception date first, then newest time.
    ''' </summary>
    Private mOrderStr As String = "Order By [受付_日付] desc, [受付_時刻] desc"
    ''' <summary>
    ''' Record bound to the screen; the base class reaches it through Getデータ_基本, and validation and
    ''' printing read it directly.
    ''' </summary>
    Private mData As cデータ_施設利用管理_問合せ
    ''' <summary>
    ''' Holds every fetched row, hidden ones included; List2MySelectList filters while adding, so
    ''' list positions need not match array positions, which is why rows are matched by 更新キー.
    ''' </summary>
    Private mViewList() As cデータ_施設利用管理_問合せ
    Private m表示用List() As cデータ_施設利用管理_問合せ
    ''' <summary>
    ''' Furigana helpers tied to the consultant and person name boxes; their Converted events append
    ''' each reading to the matching kana box.
    ''' </summary>
    Private WithEvents m相談者ふりがな As IMEComp.Furigana
    Private WithEvents m本人氏名ふりがな As IMEComp.Furigana
    ''' <summary>
    ''' Set by the duplicate-name prompt in the register button handler and read by addProc to
    ''' decide whether to append a row even though the same name exists.
    ''' </summary>
    Private mIs同姓同名でも登録 As Boolean


    ''' <summary>
    ''' The form is created, hidden and wired up first; mData is then built from the control list
    ''' returned by the base class, and the furigana helpers and layout tweaks follow.
    ''' </summary>
    Public Sub New()

        '新規オブジェクト生成
        MyBase.New()
        クライアントForm = New f施設利用管理_問い合わせ
        初期処理前_コントロール非表示()

        'クライアントFormについて設定する必要のあるイベントハンドラを設定
        AddHandler_Sub()

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True


        Dim ClientControls As List(Of cItemData)
        ClientControls = MyBase.CreateControlList()
        mData = New cデータ_施設利用管理_問合せ(ClientControls, DB_TBL_NAME)

        '画面のコントロール初期設定
        With クライアントForm
            m相談者ふりがな = New IMEComp.Furigana(.txt相談者氏名)
            m本人氏名ふりがな = New IMEComp.Furigana(.txt本人氏名)

            ' The context menu is keyed by the table name plus the part of the content box's Tag
            ' that comes before its first comma.
            .txt問合せ_内容.ContextMenuStrip = New cMyContextMenu(DB_TBL_NAME, FCLib.fc.s文字関係.Mid_指定文字直前まで(.txt問合せ_内容.Tag, ","), "", Nothing, Nothing)

            .MyTime2.TextBox1.BackColor = Color.FromArgb(232, 255, 232)


            ' In residence mode the alternative service-type panel takes the standard panel's left
            ' position, 6 pixels higher, and the standard panel is hidden; otherwise only the
            ' alternative panel is hidden.
            If FCLib.fc.Is居住モード Then
                .baseサービス種類.Visible = False
                .base居住用_サービス種類.Top = .baseサービス種類.Top - 6
                .base居住用_サービス種類.Left = .baseサービス種類.Left
            Else
                .base居住用_サービス種類.Visible = False
            End If

        End With

    End Sub

    ''' <summary>
    ''' Resets the shared print cell list before the receipt is built from mData, so earlier print
    ''' data is not carried over; the preview is given indexes 0 to Count - 1 of that list, and the
    ''' function returns True every time.
    ''' </summary>
    Public Overrides Function InvokePrintData() As Boolean
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
        Dim preview As New c印刷プレビュー(FCLib.en.印刷_方向.縦, "")
        cデータ_苦情処理.Print問い合わせ_苦情受付票(mData)
        preview.Show(0, m印刷処理.PrintDataListOfList.Count - 1)
        Return True
    End Function

#Region "基本情報の設定"
    ''' <summary>
    ''' Full reset of the screen, reused after a save, after a successful delete and when the
    ''' selected user changes.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()


        With クライアントForm

            '生活介護版ではサービス種類項目が不要のため非表示に
            If FCLib.fc.Is生活介護版 Then
                .Panel1.Visible = False
                .lblサービス種類.Visible = False
                .lbl見出し_サービス種類.Visible = False
            End If

        End With

        ' Clears the screen before the list is rebuilt, so no record stays shown while the
        ' selection is -1.
        MyBase.InvokeClearData()

        クライアントForm.lst問合せ.ListIndex = -1
        '全数　取得のため
        InvokeMakeList("[更新キー] Is Not Null", "", "", "", "", mOrderStr)

        初期処理前_コントロール全表示(Nothing)
        ' Input controls start disabled; only a row click in the inquiry list enables them again.
        MyBase.初期状態_コントロール全有効化(False, Nothing)

        クライアントForm.lst問合せ.Parent.Enabled = True
        クライアントForm.lst問合せ.Enabled = (クライアントForm.lst問合せ.List.Count > 0)

        ' Refreshes the user panel from mData's names; bcShow利用者パネル does not use the key argument.
        Call bcShow利用者パネル(mFirstCare_共通情報.Selected利用者Key)
        Call Notifyカテゴリ別共通リスト_Refresh()

    End Sub
    Public Overrides ReadOnly Property Is新規作成時の複写あり() As Boolean
        Get
            ' Creating a new record always offers to copy the current one.
            Return True
        End Get
    End Property

    ''' <summary>
    ''' 新規作成時にデータを複写しますか？をYesにした場合、現在選択されている　データの情報を複写します
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides ReadOnly Property Is新規作成時のダイアログで複写を有効にする() As Boolean
        Get
            ' Copying is offered only while a list row is selected.
            Return (クライアントForm.lst問合せ.ListIndex >= 0)
        End Get
    End Property


    ''' <summary>
    ''' After a copy, clears the identity and status of the copied record; the empty 更新キー makes
    ''' InvokeData2Screen treat it as new and fill in today's date, time and the login user.
    ''' </summary>
    Public Overrides Sub 新規作成のデータ複写後の処理()
        With Me.mData
            .更新キー = ""
            ' The date is formatted as a western year-month-day string and parsed back, which
            ' drops the time part; the next line keeps the full timestamp for the time field.
            .受付_日付 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(FCLib.fc.d日付関係.当日(False)))
            .受付_時刻 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMDHMS(FCLib.fc.d日付関係.当日(False)))
            .要回答 = False
            .処理済 = False
            .処理済_年月日 = Nothing
        End With
        Call Me.InvokeData2Screen()
    End Sub
#End Region
    ''' <summary>
    ''' Releases the form when the screen closes; クライアントForm_最小化 checks for Nothing because of this.
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        '***画面を閉じるときの処理
        クライアントForm = Nothing
    End Sub

    '(要)各々の画面で設定する
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    'フォームを返す
    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function

#Region "事前処理"



    ''' <summary>
    ''' VisibleChanged handler: shows the shared category list while the form is visible and hides
    ''' it otherwise.
    ''' </summary>
    Private Sub クライアントForm_最小化(sender As Object, e As EventArgs)
        If クライアントForm Is Nothing Then
            '何もしない
        ElseIf クライアントForm.Visible = True Then
            Call カテゴリ別共通リスト_通常表示()
        Else
            Call カテゴリ別共通リスト_非表示()
        End If
    End Sub


#End Region


#Region "IsDataOK"


    ''' <summary>
    ''' Checks run in a fixed order; the first failing field shows its message and returns False, so
    ''' only one problem is reported per attempt.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        With Me.mData
            If FCLib.mAdo.isNullDate(.受付_日付) = True Then
                Call PropMsg.Show("6201", MsgBoxStyle.OkOnly, "受付日付")
                Return False
            End If
            If FCLib.mAdo.isNullDate(.受付_時刻) = True Then
                Call PropMsg.Show("6201", MsgBoxStyle.OkOnly, "受付時刻")
                Return False
            End If

            If "" = .受付_担当者ID Then
                Call PropMsg.Show("6202", MsgBoxStyle.OkOnly, "担当者")
                Return False
            End If



            If "" = .連絡区分 Then
                Call PropMsg.Show("6202", MsgBoxStyle.OkOnly, "連絡区分")
                Return False
            End If

            ' At least one of 要回答 and 処理済 must be set; both may be set together.
            If .要回答 = False AndAlso
                .処理済 = False Then
                Call PropMsg.Show("6202", MsgBoxStyle.OkOnly, "「要回答」または「処理済み」")
                Return False
            End If

            If "" = .問合せ_区分 Then
                Call PropMsg.Show("6201", MsgBoxStyle.OkOnly, "問合せ区分")
                Return False
            End If

            If "" = .問合せ_内容 Then
                Call PropMsg.Show("6201", MsgBoxStyle.OkOnly, "問合せ内容")
                Return False
            End If
        End With

        Return True
    End Function
#End Region


#Region "問い合わせリストItemClick"
    ''' <summary>
    ''' True only while the base click-switch handling runs, so that a save it triggers does not
    ''' make bc保存成功 rerun the start routine and rebuild the list in the middle of the click.
    ''' </summary>
    Private mIs画面切替え直前 As Boolean = False

    ''' <summary>
    ''' Runs before a row switch; the flag brackets the base call that may save the current record.
    ''' </summary>
    Private Sub クライアントForm_My問合せリストClicking(sender As MyButton, ByRef isCancel As Boolean, ByRef obj As FCLib.cComboData)
        With クライアントForm
            '** カテゴリ別共通リスト　表示中に他のリストの要素が　クリックされた時の対応
            Me.mIs画面切替え直前 = True
            Call MyBase.カテゴリ別共通リスト_Clicking(isCancel)
            Me.mIs画面切替え直前 = False

            '** 旧 処理　******************************
            Dim data As cデータ_施設利用管理_問合せ
            ' Only in update status with a row selected: copies mData into a new object, puts it
            ' into mViewList in place of the element with the same 更新キー, and rewrites the selected
            ' row's text. If no key matches, mViewList stays unchanged but the row text is still
            ' replaced.
            If mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.更新 Then
                If .lst問合せ.ListIndex >= 0 Then
                    data = New cデータ_施設利用管理_問合せ
                    Call cデータ_基本.CopyTo(mData, data)
                    For i As Integer = 0 To mViewList.Length - 1
                        If mViewList(i).更新キー = data.更新キー Then
                            mViewList(i) = data
                            Exit For
                        End If
                    Next
                    .lst問合せ.List(.lst問合せ.ListIndex) = editLine(data)
                End If
            End If
            .lst問合せ.Refresh()
        End With
    End Sub
    ''' <summary>
    ''' Loads the clicked record by its key with single quotes doubled, so a key O'X is queried as
    ''' O''X, then shows it and enables the inputs.
    ''' </summary>
    Private Sub クライアントForm_My問合せリストClick(ByVal Index As Integer, ByRef obj As FCLib.cComboData)

        With クライアントForm
            'データロード
            Call Me.InvokeLoadData("[更新キー] = '{0}'", Replace(obj.内部キー, "'", "''"), "", "", "", "")
            'データ → Form
            Call Me.InvokeData2Screen()
            ' An empty key is enough because the panel reads the names from the freshly loaded
            ' mData.
            Call bcShow利用者パネル("")
            'リストItemClickされた場合のみ利用可とする
            MyBase.初期状態_コントロール全有効化(True, Nothing)
        End With
    End Sub
#End Region

#Region "定型ハンドラーの設定"
    ''' <summary>
    ''' Both postal-code controls share one handler, which tells them apart by sender.
    ''' </summary>
    Private Sub AddHandler_Sub()
        With クライアントForm
            AddHandler クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化

            AddHandler クライアントForm.PictureBox5.Paint, AddressOf クライアントForm_見出し背景_Paint

            AddHandler クライアントForm.zip住所.Searched, AddressOf クライアントForm_SearchedMyYubin
            AddHandler クライアントForm.MyYubin1.Searched, AddressOf クライアントForm_SearchedMyYubin


            AddHandler クライアントForm.lst問合せ._MyListClicking, AddressOf クライアントForm_My問合せリストClicking
            AddHandler クライアントForm.lst問合せ._MyListClick, AddressOf クライアントForm_My問合せリストClick
            AddHandler クライアントForm.chk全表示.CheckedChanged, AddressOf クライアントForm_全表示Click
            AddHandler クライアントForm.btn利用者基本情報に登録.Click, AddressOf クライアントForm_btn利用者基本情報に登録Click
            AddHandler クライアントForm.chk処理済み.CheckedChanged, AddressOf クライアントForm_chk処理済Click

        End With
    End Sub

    ''' <summary>
    ''' Copies the screen into mData so the printout shows the current inputs, then restores
    ''' IsUpdate to its value before the copy.
    ''' </summary>
    Public Overrides Sub Click_印刷ボタン(sender As Object, e As EventArgs)
        Dim bIsUpdate As Boolean = Me.IsUpdate
        Call Me.InvokeScreen2Data()
        Me.InvokePrintData()
        Me.IsUpdate = bIsUpdate
    End Sub
#End Region
#Region "画面共通処理 InitCombo"
    ''' <summary>
    ''' Picks the item set by a substring of the combo's Tag, testing 担当者, 性別, 要介護 and サービス種類 in
    ''' that order; the first match wins, so a Tag containing both 担当者 and 性別 gets the staff list.
    ''' </summary>
    Public Overrides Sub bcInitCombo(combo As System.Windows.Forms.ComboBox)
        If combo Is Nothing OrElse combo.Tag Is Nothing Then
            Exit Sub
        End If

        Dim TagStr As String = combo.Tag

        Dim DataStr() As String
        DataStr = Nothing

        With combo
            If 0 < InStr(TagStr, "担当者") Then

                Dim syokuin_data As cデータ_ログイン
                Dim syokuinName As String
                .Items.Clear()
                ' A blank first entry makes index 0 mean nothing is selected.
                .Items.Add(New FCLib.cComboData("", "")) '未選択用
                For Each syokuin_data In mCashManager.mSyokuinJoho
                    If syokuin_data Is Nothing Then
                        Continue For
                    End If
                    syokuinName = syokuin_data.氏名
                    ' Inactive staff stay selectable so older records still show their handler,
                    ' but they are marked in the label.
                    If syokuin_data.IsYuko = False Then syokuinName = "*無効* " & syokuinName
                    .Items.Add(New FCLib.cComboData(syokuinName, syokuin_data.SyokuinCode))
                Next
            ElseIf 0 < InStr(TagStr, "性別") Then
                .Items.Clear()
                .Items.Add(New FCLib.cComboData("", "")) '未選択用
                .Items.Add(New FCLib.cComboData("男性", "男性"))
                .Items.Add(New FCLib.cComboData("女性", "女性"))
            ElseIf 0 < InStr(TagStr, "要介護") Then
                .Items.Clear()
                .Items.Add(New FCLib.cComboData("", "")) '未選択用
                .Items.Add(New FCLib.cComboData("事業対象者", "事業対象者"))
                .Items.Add(New FCLib.cComboData("要支援１", "要支援１"))
                .Items.Add(New FCLib.cComboData("要支援２", "要支援２"))
                .Items.Add(New FCLib.cComboData("要介護１", "要介護１"))
                .Items.Add(New FCLib.cComboData("要介護２", "要介護２"))
                .Items.Add(New FCLib.cComboData("要介護３", "要介護３"))
                .Items.Add(New FCLib.cComboData("要介護４", "要介護４"))
                .Items.Add(New FCLib.cComboData("要介護５", "要介護５"))
            ElseIf 0 < InStr(TagStr, "サービス種類") Then
                .Items.Add(New FCLib.cComboData("", "")) '未選択用

                ' Key 9 is the same value editLine turns into その他 in residence mode.
                .Items.Add(New FCLib.cComboData("その他", "9"))

                ' Each listed service code is added, under its short name, only when the
                ' per-service office list returns a non-empty value for it.
                For Each 種類 As Integer In {43, 11, 12, 13, 14, 15, 16, 17, 31, 71, 72, 73}
                    If "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(種類) Then
                        .Items.Add(New FCLib.cComboData(c請求_基本.Getサービス種類名称(種類, en.Getサービス種類名称_オプション.短縮名, False), CStr(種類)))
                    End If
                Next
                .SelectedIndex = 0

            End If
        End With
    End Sub

#End Region

#Region "相談者　本人"
    ''' <summary>
    ''' Draws a gray-to-light-gray gradient over the header picture box and a 1-pixel blue line on
    ''' its bottom row, Height - 1.
    ''' </summary>
    Private Sub クライアントForm_見出し背景_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs)
        Dim g As Graphics = e.Graphics
        Dim pic As PictureBox = sender

        Dim cLightGray As Color = Color.FromArgb(228, 230, 233)
        Dim cGray As Color = Color.FromArgb(212, 216, 220)

        FCLib.fc.gグラフィック関係.draw四角形_グラデーション(g, 0, 0, pic.Width, pic.Height, cGray, cLightGray)
        FCLib.fc.gグラフィック関係.draw直線(g, 0, pic.Height - 1, pic.Width, pic.Height - 1, Color.FromArgb(0, 153, 255), 1)
    End Sub
#End Region


#Region "リスト件数変更(全・処理表示含めるか)"

    ''' <summary>
    ''' Refetches all rows; List2MySelectList reads this checkbox to decide whether hidden rows are
    ''' shown.
    ''' </summary>
    Private Sub クライアントForm_全表示Click(sender As Object, e As EventArgs)

        クライアントForm.lst問合せ.ListIndex = -1
        '全数　取得のため
        InvokeMakeList("[更新キー] Is Not Null", "", "", "", "", mOrderStr)

    End Sub
    ''' <summary>
    ''' Checking 処理済み fills an empty completion date with today; an existing date is kept, and
    ''' unchecking leaves the date as it is.
    ''' </summary>
    Private Sub クライアントForm_chk処理済Click(sender As Object, e As EventArgs)

        If (DirectCast(sender, CheckBox).Checked) Then
            If (FCLib.mAdo.isNullDate(クライアントForm.MyDate1._My日付)) Then
                クライアントForm.MyDate1._My日付 = FCLib.fc.d日付関係.当日(False)
            End If
        End If

    End Sub

#End Region


    ''' <summary>
    ''' Requires a name with a space between family and given name (full-width spaces count), a kana
    ''' reading, a combo choice at index 1 or above, and a birth date.
    ''' </summary>
    Private Sub クライアントForm_btn利用者基本情報に登録Click(sender As Object, e As EventArgs)


        With クライアントForm
            If "" = .txt本人氏名.Text OrElse
                0 = InStr(Replace(.txt本人氏名.Text, "　", " "), " ") OrElse
                "" = .txt本人氏名フリガナ.Text OrElse
                .ComboBox1.SelectedIndex < 1 OrElse
                FCLib.mAdo.isNullDate(.date生年月日._My日付) Then
                MsgBox("利用者基本情報に登録する情報が不足しています。" & vbCr &
                       "本人の氏名(姓と名の間に空白必要)・フリガナ・性別・生年月日 を確認してください")
                Exit Sub
            End If
        End With


        Dim sei As String
        Dim mei As String
        Dim str As String
        str = Replace(クライアントForm.txt本人氏名.Text, "　", " ")
        sei = ""
        mei = ""
        If 0 < InStr(str, " ") Then
            sei = Mid(str, 1, InStr(str, " ") - 1)
            mei = Mid(str, InStr(str, " ") + 1)
        End If

        mIs同姓同名でも登録 = False
        ' The loop only tests whether a row exists. On the first same-name row, No aborts and Yes
        ' sets the flag and stops; with no match the body never runs, the flag stays False and a
        ' plain confirmation follows.
        For Each ado As FCLib.cAdo In New FCLib.SelectAll("M_利用者_個人", String.Format("[姓] = '{0}' And [名] = '{1}'", Replace(sei, "'", "''"), Replace(mei, "'", "''")), "", Nothing)
            If MsgBox("同姓同名の利用者が登録済みです。それでも登録しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            Else
                mIs同姓同名でも登録 = True
                Exit For
            End If
        Next

        If mIs同姓同名でも登録 = False Then
            If MsgBox(str & " さんを利用者基本情報に登録しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        ' The insert runs as addProc inside the locked update so that taking the number and
        ' writing the user happen under one lock.
        With FCLib.fc.AdoObj_Upd
            Call .LockありのDB更新(AddressOf addProc)
        End With
    End Sub

    ''' <summary>
    ''' Returns True every time, whether or not a row was appended.
    ''' </summary>
    Private Function addProc(ByVal AdoObj As FCLib.cAdo) As Boolean
        With AdoObj
            '登録番号は空き番をさがすのでなく　必ず最大+1とする。
            Dim rno As Integer = 0
            ' Takes the first management row, adds one to 登録番号 and writes it back; a stored 41
            ' gives rno 42. If the table has no rows, rno stays 0.
            For Each rsKanri As FCLib.cAdo In New FCLib.SelectUpdate("K_管理情報", "", AdoObj)
                rno = FCLib.mAdo.Null2Int(rsKanri.GetInt("登録番号")) + 1
                rsKanri.SetInt("登録番号", rno)
                rsKanri.Update()
                Exit For
            Next

            Dim arrFullName() As String
            ' Split breaks on every space, so the stored given name is only the second token; "A B
            ' C" stores 名 "B", while the duplicate check above compared against "B C".
            arrFullName = Split(Replace(クライアントForm.txt本人氏名.Text, "　", " "))

            Dim arrKana() As String
            arrKana = Split(Replace(クライアントForm.txt本人氏名フリガナ.Text, "　", " "))
            ' Resizing to two elements lets arrKana(1) be read when the kana has no space; tokens
            ' after the second are dropped.
            ReDim Preserve arrKana(1)

            Dim seibetsu As String = CType(クライアントForm.ComboBox1.SelectedItem, FCLib.cComboData).内部キー
            Dim DDate As Date = クライアントForm.date生年月日._My日付

            Const RsName As String = "M_利用者_個人"
            Dim PK_Riyosya As String
            .GetRs_Update(RsName, String.Format("[姓] = '{0}' And [名] = '{1}'", Replace(arrFullName(0), "'", "''"), Replace(arrFullName(1), "'", "''")))
            ' Appends when the user accepted a duplicate, or when no row with this exact name
            ' exists; otherwise nothing is written.
            If mIs同姓同名でも登録 OrElse AdoObj.EOF = True Then
                ' The user key comes from the new number, so rno 42 gives "KY000042".
                PK_Riyosya = "KY" & Format(rno, "000000")
                .Append()
                .SetString("更新キー", System.Guid.NewGuid.ToString)
                .SetString("PK_利用者", PK_Riyosya)
                .SetString("姓", arrFullName(0))
                .SetString("名", arrFullName(1))
                .SetString("姓_ﾌﾘｶﾞﾅ", arrKana(0))
                .SetString("名_ﾌﾘｶﾞﾅ", arrKana(1))
                .SetDate("生年月日", DDate)
                .SetString("性別", seibetsu)
                .SetBoolean("有効フラグ", True)
                .SetString("電話番号", クライアントForm.MyTel1._My電話番号)
                .SetString("携帯番号", クライアントForm.MyTel2._My電話番号)
                If FCLib.fc.Is居住モード Then
                    .SetBoolean("高齢者住宅版_入居の利用者", True)

                End If

                .SetString("連絡先1_関係", クライアントForm.MyHistoryCombo2._Myデータ取得または設定)
                .SetString("連絡先1_氏名", クライアントForm.txt相談者氏名.Text)
                .SetString("連絡先1_郵便番号", クライアントForm.zip住所._My郵便番号)
                .SetString("連絡先1_TEL", クライアントForm.txt相談者TEL._My電話番号)
                .SetString("連絡先1_都道府県", クライアントForm.hist都道府県._Myデータ取得または設定)
                .SetString("連絡先1_市区町村", クライアントForm.hist市区町村._Myデータ取得または設定)
                .SetString("連絡先1_住所", クライアントForm.txt住所１.Text)
                .SetString("連絡先1_携帯", クライアントForm.MyTel3._My電話番号)

                ' When CheckBox4 is checked, the user's address is taken from the consultant's
                ' address block, and the consultant's TEL fills the phone only when the user's own
                ' phone is empty; otherwise the separate address fields are used.
                If クライアントForm.CheckBox4.Checked Then
                    If "" = クライアントForm.MyTel1._My電話番号 AndAlso "" <> クライアントForm.txt相談者TEL._My電話番号 Then
                        .SetString("電話番号", クライアントForm.txt相談者TEL._My電話番号)
                    End If
                    .SetString("住所_郵便番号", クライアントForm.zip住所._My郵便番号)
                    .SetString("住所_都道府県", クライアントForm.hist都道府県._Myデータ取得または設定)
                    .SetString("住所_市区町村", クライアントForm.hist市区町村._Myデータ取得または設定)
                    .SetString("住所_その他", クライアントForm.txt住所１.Text)
                Else
                    .SetString("住所_郵便番号", クライアントForm.MyYubin1._My郵便番号)
                    .SetString("住所_都道府県", クライアントForm.MyHistoryCombo4._Myデータ取得または設定)
                    .SetString("住所_市区町村", クライアントForm.MyHistoryCombo1._Myデータ取得または設定)
                    .SetString("住所_その他", クライアントForm.TextBox1.Text)
                End If
                .Update()
                ' Passes the new key to the cache manager together with the same connection.
                mCashManager.Update管理情報_利用者基本(AdoObj, PK_Riyosya, False)
            End If
        End With
        Return True
    End Function

    Private Sub 相談者ふりがな_Converted(sender As Object, e As IMEComp.ConvertedEventArgs) Handles m相談者ふりがな.Converted
        クライアントForm.txt相談者フリガナ.Text &= e.FuriganaString
    End Sub
    Private Sub 本人氏名ふりがな_Converted(sender As Object, e As IMEComp.ConvertedEventArgs) Handles m本人氏名ふりがな.Converted
        クライアントForm.txt本人氏名フリガナ.Text &= e.FuriganaString
    End Sub

#Region "郵便処理"


    ''' <summary>
    ''' Ignored while data is being pushed to the screen, so that loading a record does not
    ''' overwrite its stored address; the sender decides which address block receives the result.
    ''' </summary>
    Private Sub クライアントForm_SearchedMyYubin(sender As MyYubin, addr As MyYubin.Yubin_Address)
        If IsData2Screen処理中 = True Then Exit Sub '画面クリア時の　コンボルーチン即発動を　回避するため
        With クライアントForm
            If sender.Equals(.zip住所) Then
                .hist都道府県._Myデータ取得または設定 = addr.PrefectureKanji
                .hist市区町村._Myデータ取得または設定 = addr.CityKanji
                .txt住所１.Text = addr.AreaKanji

            Else
                .MyHistoryCombo4._Myデータ取得または設定 = addr.PrefectureKanji
                .MyHistoryCombo1._Myデータ取得または設定 = addr.CityKanji
                .TextBox1.Text = addr.AreaKanji


            End If
        End With
    End Sub


#End Region


#Region "MyListに　Setするデータの一覧　を　Where条件と　Order By　で作成"

    ''' <summary>
    ''' Non-empty arguments replace the stored filter, keys and order; the stored filter is
    ''' formatted with the stored keys, so "[更新キー] Is Not Null", which has no placeholders, ignores
    ''' them. The orderStr argument as received is passed to MakeList.
    ''' </summary>
    Public Overrides Sub InvokeMakeList(Optional findStr As String = "",
                               Optional key1 As String = "",
                               Optional key2 As String = "",
                               Optional key3 As String = "",
                               Optional key4 As String = "",
                               Optional orderStr As String = "")
        If findStr <> "" Then mFindStr = findStr
        If key1 <> "" Then mKey1 = key1
        If key2 <> "" Then mKey2 = key2
        If key3 <> "" Then mKey3 = key3
        If key4 <> "" Then mKey4 = key4
        If orderStr <> "" Then mOrderStr = orderStr
        Dim valueStr As String = ""
        Dim addWhere As String = ""
        Dim fieldStr As String = ""

        fieldStr = ""
        mViewList = cデータ_基本.MakeList(Of cデータ_施設利用管理_問合せ)(mData.SQL_TblName, String.Format(mFindStr, mKey1, mKey2, mKey3, mKey4), orderStr, fieldStr, Nothing)
        List2MySelectList()

    End Sub

    ''' <summary>
    ''' Builds one list row: eight text columns placed at tab positions, coloured by state, with the
    ''' record's 更新キー as the row key that the click handler loads.
    ''' </summary>
    Private Function editLine(ByVal data As cデータ_施設利用管理_問合せ) As FCLib.cComboData
        Dim LINEKEY As String = ""

        Dim 詳細見出し要素() As String
        Dim Tab() As Integer

        Dim 受付_日時 As String = "", 受付連絡区分 As String = ""
        Dim 相談者氏名 As String = ""
        Dim 本人氏名 As String = ""
        Dim 苦情対象 As String = ""
        Dim 苦情種別 As String = ""

        Dim 対応者 As String = ""
        Dim 処理状態 As String = ""


        ' Reception text is the Japanese-era date, the first character of the weekday in
        ' parentheses, then hours and minutes.
        With data
            受付_日時 = " " &
                FCLib.fc.d日付関係.和暦YMD(.受付_日付, False) & "(" &
                Mid(FCLib.fc.d日付関係.曜日_String(.受付_日付), 1, 1) & ")" &
                FCLib.fc.d日付関係.時間HM(.受付_時刻, False)
            受付連絡区分 = .連絡区分

            Dim syokuin As cデータ_ログイン = mCashManager.Get職員情報(.受付_担当者ID)
            対応者 = Mid(FCLib.fc.s文字関係.Mid_半角文字数指定(syokuin.氏名, 13, False), 1, 13)

            相談者氏名 = Mid(FCLib.fc.s文字関係.Mid_半角文字数指定(.相談者_氏名, 13, False), 1, 13)
            本人氏名 = Mid(FCLib.fc.s文字関係.Mid_半角文字数指定(.本人_氏名, 13, False), 1, 13)

            ' Residence mode shows one service name, with code 9 shown as その他 and the word サービス
            ' removed; otherwise three flags are padded with full-width spaces so the columns stay
            ' aligned.
            If FCLib.fc.Is居住モード Then
                If 9 = FCLib.fc.ToInt(.苦情対象サービス種類, False) Then
                    苦情対象 = "その他"
                Else
                    苦情対象 = c請求_基本.Getサービス種類名称(FCLib.fc.ToInt(.苦情対象サービス種類, False), en.Getサービス種類名称_オプション.短縮名, False)
                    苦情対象 = Replace(苦情対象, "サービス", "")
                End If
            Else
                If .種類_16 Then
                    苦情対象 = "デイケア"
                Else
                    苦情対象 = "　　　　"
                End If
                苦情対象 &= "・"

                If .種類_22 Then
                    苦情対象 &= "ショート"
                Else
                    苦情対象 &= "　　　　"
                End If
                苦情対象 &= "・"

                If .種類_52 Then
                    苦情対象 &= "老健"
                Else
                    苦情対象 &= "　　"
                End If
            End If
            苦情種別 = Mid(FCLib.fc.s文字関係.Mid_半角文字数指定(.問合せ_区分, 20, False), 1, 20)
            If .要回答 Then
                処理状態 = "要回答"
            Else
                処理状態 = "　　　"
            End If
            処理状態 &= "・"
            If .処理済 Then
                処理状態 &= "処理済み"
            Else
                処理状態 &= "　　　"
            End If

            LINEKEY = .更新キー
        End With

        詳細見出し要素 = New String() _
                        {受付_日時, 受付連絡区分, 対応者, 相談者氏名, 本人氏名, 苦情対象, 苦情種別, 処理状態}
        ' In residence mode the sixth column, 苦情対象, moves 18 to the right, from 503 to 521, to fit
        ' the longer service names.
        Tab = New Integer() _
                        {4, 172, 225, 316, 408, 503, 660, 795}

        If FCLib.fc.Is居住モード Then
            Tab(5) += 18
        End If


        Dim Item As New FCLib.cComboData("", LINEKEY)

        Dim i As Integer
        For i = 0 To 詳細見出し要素.Length - 1
            Dim setColor As Color = Color.Black

            ' Hidden rows are grey, rows that need an answer and are not yet done are blue, and
            ' all other rows are black; one colour covers the whole row.
            If data.非表示 Then
                setColor = Color.FromArgb(160, 160, 160)
            ElseIf data.要回答 AndAlso
                data.処理済 = False Then
                setColor = Color.Blue
            End If
            Item._MyAddItem(詳細見出し要素(i), True, setColor, Tab(i))
        Next
        Return Item
    End Function


    ''' <summary>
    ''' Skips hidden rows unless full view is checked, returns the scroll to the top row and
    ''' disables the list when it ends up empty.
    ''' </summary>
    Private Sub List2MySelectList()
        Dim bIsAllView As Boolean = False
        If クライアントForm.chk全表示.Checked Then
            bIsAllView = True
        End If
        With クライアントForm.lst問合せ
            Dim i As Integer
            .ListClear()
            For i = 0 To mViewList.Length - 1
                If bIsAllView = False AndAlso mViewList(i).非表示 Then Continue For
                .ListAdd(editLine(mViewList(i)))
            Next
            ._My行頭Index = 0
            .Refresh()
            .Enabled = (.List.Count > 0)
        End With
    End Sub
    ''' <summary>
    ''' Stores non-empty arguments as InvokeMakeList does, but formats the filter with its own key
    ''' arguments rather than the stored ones, and loads the single matching record into mData.
    ''' </summary>
    Public Sub InvokeLoadData(Optional findStr As String = "",
                           Optional key1 As String = "",
                           Optional key2 As String = "",
                           Optional key3 As String = "",
                           Optional key4 As String = "",
                           Optional orderStr As String = "")
        If findStr <> "" Then mFindStr = findStr
        If key1 <> "" Then mKey1 = key1
        If key2 <> "" Then mKey2 = key2
        If key3 <> "" Then mKey3 = key3
        If key4 <> "" Then mKey4 = key4
        If orderStr <> "" Then mOrderStr = orderStr
        Me.mData.LoadData("", String.Format(mFindStr, key1, key2, key3, key4), "")
    End Sub
#End Region


#Region "InvokeData 関連"
    ''' <summary>
    ''' After the base class fills the controls, a new record gets no selected row, today's date and
    ''' time, the phone contact type and the login user as handler when that user appears in the
    ''' combo.
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()
        With クライアントForm

            If "" = Me.mData.更新キー Then
                'NEW 新規
                .lst問合せ.ListIndex = -1

                .MyDate2._My日付 = FCLib.fc.d日付関係.当日(False)
                .MyTime2.Text = FCLib.fc.d日付関係.時間HM(FCLib.fc.d日付関係.当日(False), False)

                .radio連絡区分_電話.Checked = True
                Dim item As FCLib.cComboData
                For Each item In .cmb受付担当.Items
                    If "" <> FCLib.PropRes.LoginUserId AndAlso
                        FCLib.PropRes.LoginUserId = item.内部キー Then
                        .cmb受付担当.SelectedItem = item
                        Exit For
                    End If
                Next
                ' Reset so the defaults just filled in do not count as user edits.
                Me.IsUpdate = False '画面情報と元データが一致しているので
            End If
        End With

    End Sub
#End Region

    ''' <summary>
    ''' The key argument is not used; the panel is built from the person name and kana held in
    ''' mData.
    ''' </summary>
    Public Overrides Sub bcShow利用者パネル(PK_Key As String)
        With クライアントForm
            Call m利用者パネル情報.Set利用者パネル情報_問合せ管理画面(.My利用者パネル1, mData.本人_氏名, mData.本人_フリガナ)
        End With
    End Sub

    Public Overrides Sub bc保存成功()

        With mData
            ' Rebuilds the whole screen after a save unless the save happened during a row or
            ' category switch.
            If mIs画面切替え直前 = False Then クライアントForm_Myプログラム開始()
        End With
    End Sub

    Public Overrides Function InvokeDeleteData() As Boolean

        Dim result As Boolean = MyBase.InvokeDeleteData

        ' The screen is rebuilt only after a successful delete; the base result is returned
        ' unchanged.
        If result = True Then
            クライアントForm_Myプログラム開始()
        End If
        Return result
    End Function
    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        MyBase.bcカテゴリ別共通リスト_Refresh()
        ' Runs the base refresh first, then notifies the category list.
        Notifyカテゴリ別共通リスト_Refresh()
    End Sub


    ''' <summary>
    ''' カテゴリ別共通リスト　クリック時に他の項目をクリアしたりする処理
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        ' Uses the same guard as the row-click path, so a save made during a category switch does
        ' not rebuild the screen.
        mIs画面切替え直前 = True
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        mIs画面切替え直前 = False
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Riyosya As String)
        ' Empty keys are ignored, and the screen restarts only when the user key differs from the
        ' one remembered in mOld_PK_Riyosya.
        If PK_Riyosya = "" Then Exit Sub
        If mOld_PK_Riyosya <> PK_Riyosya Then
            mOld_PK_Riyosya = PK_Riyosya
            クライアントForm_Myプログラム開始()
        End If
    End Sub
    Private mOld_PK_Riyosya As String = ""

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        ' This screen always reports that no category list is displayed.
        Return en.XXリスト表示.リスト表示なし
    End Function
End Class
