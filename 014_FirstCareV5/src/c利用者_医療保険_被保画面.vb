' Runs the medical insurance card screen for the selected user. It lists that user's cards from
' M_利用者情報_被保険者証_医療, newest period first, loads a clicked card into the shared mData object, and
' validates and saves edits through the c画面_基本 base class. クライアントForm_Myプログラム開始 is the reset
' point: it runs at start, after a save or delete, on clear, and when the category list picks a
' different user. Radio handlers for insurance type and 本人/家族 set the insurer number length and
' prefix and suggest a default 給付割合, which IsDataOK later checks along with prefecture digits,
' reduction fields and duplicate card numbers. After a save or delete the medical billing is
' recalculated and the user cache and list are reloaded.
Imports FCLib

Public Class c利用者_医療保険_被保画面
    Inherits c画面_基本

#Region "クライアントFormプロパティ"
    ''' <summary>
    ''' Event handlers are attached by AddHandler_Sub in the constructor. The reference is set to
    ''' Nothing by クライアントForm_Nothing, so handlers that can run late check it first.
    ''' </summary>
    Private WithEvents クライアントForm As f利用者_医療保険_被保画面
#End Region

    ''' <summary>
    ''' Table used for loading, for listing, for both duplicate-number searches and for the appended
    ''' sample records.
    ''' </summary>
    Public Const DB_TBL_NAME As String = "M_利用者情報_被保険者証_医療"

    '***************************************************************************************
    ' キー情報は、それぞれの画面クラスで持つ
    '***************************************************************************************
    Private mFindStr As String = "[FK_利用者] = '{0}'"                                            '２）取得条件
    ''' <summary>
    ''' InvokeMakeList and InvokeLoadData replace these only with non-empty arguments, so an empty
    ''' argument keeps the earlier value; InvokeMakeList fills mFindStr's placeholders from them.
    ''' </summary>
    Private mKey1 As String = ""                                                                  '２）WHERE用キー情報
    Private mKey2 As String = ""                                                                  '２）WHERE用キー情報
    Private mKey3 As String = ""                                                                  '２）WHERE用キー情報
    Private mKey4 As String = ""                                                                  '２）WHERE用キー情報
    ''' <summary>
    ''' Stored by InvokeMakeList and InvokeLoadData, but the list query builds its own order from
    ''' aliased period columns.
    ''' </summary>
    Private mOrderStr As String = "Order By [有効期間_開始] desc, [有効期間_終了] desc"           '３）並び順指定

    '***************************************************************************************
    ' このデータクラスで作成した画面で扱うデータを宣言します
    '***************************************************************************************
    Private mData As cデータ_利用者_医療保険_被保
    '***************************************************************************************
    ' このデータクラスで作成した配列データ等を設定します
    ' リスト作成に使用します
    '***************************************************************************************
    Private mViewList As cデータ_利用者_医療保険_被保()

    ''' <summary>
    ''' 社保、国保、後期、退職者 共に同じ値を与えるのは非推奨なる模様
    ''' </summary>
    Const 給付割合_本人 As String = "7"
    Const 給付割合_家族 As String = "7"
    Const 給付割合_６歳 As String = "8"
    ''' <summary>
    ''' Only the two 高齢一 constants are read at class level; the other names are redeclared as locals
    ''' with the same values in クライアントForm_grp本人_家族Click.
    ''' </summary>
    Const 給付割合_高齢一_社保国保 As String = "8"
    Const 給付割合_高齢一_後期 As String = "9"
    Const 給付割合_高齢７ As String = "7"

#Region "Ｗ初期処理"
    ''' <summary>
    ''' Order matters: the form is created and its controls hidden, handlers are attached, then the
    ''' form is registered with Run and marked loaded, and mData is built last from
    ''' CreateControlList's item list and the table name.
    ''' </summary>
    Public Sub New()
        クライアントForm = New f利用者_医療保険_被保画面
        初期処理前_コントロール非表示()
        Me.AddHandler_Sub()

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim a As List(Of cItemData) = CreateControlList()
        mData = New cデータ_利用者_医療保険_被保(a, DB_TBL_NAME)
    End Sub
#End Region

#Region "Ｗ初期処理：空画面表示"
    Public Overrides Sub クライアントForm_Myプログラム開始()
        ' Clears the loaded data through the base before the list and controls are rebuilt.
        MyBase.InvokeClearData()

        クライアントForm.lst被保険者証.ListIndex = -1
        ' Controls are enabled only when a user is selected; an empty key means no user.
        Me.InvokeEnabledControls(mData.ItemList, "" <> mFirstCare_共通情報.Selected利用者Key)

        ' Rebuilds the card list for the selected user, newest 有効期間_開始 first; the filter template
        ' and key are stored in mFindStr and mKey1 for later calls without arguments.
        InvokeMakeList("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key, "", "", "", "[有効期間_開始] Desc, [有効期間_終了] Desc")

        ' All controls are shown, then the period group is hidden again, because its dates are
        ' copied from 資格取得年月日 and 有効期限 rather than typed.
        Me.初期処理前_コントロール全表示(Nothing)

        クライアントForm.grp有効期間.Visible = False

        ' After a reset the inputs start disabled; クライアントForm_My保険証リストClick calls this again with
        ' True when a card is opened.
        Me.初期状態_コントロール全有効化(False, Nothing)


        'フォーム上の新規ボタンをセット（保険証リストボタンの制御に使用）
        Me.SetForm新規ボタン("" <> mFirstCare_共通情報.Selected利用者Key)

        クライアントForm.lst被保険者証.Parent.Enabled = 0 < クライアントForm.lst被保険者証.List.Count

        クライアントForm.btn切替_被保.Enabled = True
        クライアントForm.btn切替_公費.Enabled = True

        クライアントForm.txt記号_番号.ImeMode = Windows.Forms.ImeMode.Off

        Me.bcShow利用者パネル(mFirstCare_共通情報.Selected利用者Key)
        Me.Notifyカテゴリ別共通リスト_Refresh()

        ' FK_利用者 is set last, after the clear, so the duplicate searches and the billing
        ' recalculation use the current user.
        mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
    End Sub
#End Region

#Region "新規作成時の動作を設定するプロパティ"
    Public Overrides ReadOnly Property Is新規作成時の複写あり() As Boolean
        Get
            ' Copy-on-new is on for every new record on this screen.
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property Is新規作成時のダイアログで複写を有効にする() As Boolean
        Get
            ' The copy option in the new-record dialog is offered only while a card row is
            ' selected.
            Return クライアントForm.lst被保険者証.ListIndex >= 0
        End Get
    End Property
#End Region

#Region "Ｗ終了処理"
    Public Overrides Sub クライアントForm_Nothing()
        ' クライアントForm_最小化 checks for Nothing because this can run before later VisibleChanged
        ' events.
        Me.クライアントForm = Nothing
    End Sub
#End Region

#Region "継承しているc画面処理を上書き：データクラスの実体のアクセス関数"
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function
#End Region

#Region "継承しているc画面処理を上書き：クライアントFormのアクセス関数"
    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return Me.クライアントForm
    End Function
#End Region

#Region "継承しているc画面処理を上書き：データチェック"
    ''' <summary>
    ''' Each failed check shows a message, usually focuses the field, and leaves with Exit Function,
    ''' which returns the default False; only reaching the end returns True. The checks run in this
    ''' order: required fields, reduction fields, other users with the same card number, dates,
    ''' insurer number length and prefix, prefecture digits, then the 給付割合 upper bound.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        With mData
            If .保険種類 = "" Then
                MsgBox("保険種類を選択してください。")
                Exit Function
            End If
            If .本人_家族 = "" Then
                MsgBox("本人／家族を選択してください。")
                Exit Function
            End If
            If .保険者番号 = "" Then
                MsgBox("保険者番号を入力してください。")
                クライアントForm.txt保険者番号.Focus()
                Exit Function
            End If
            If .保険者名 = "" Then
                MsgBox("保険者名を入力してください。")
                クライアントForm.txt保険者名.Focus()
                Exit Function
            End If
            If .記号_番号 = "" Then
                MsgBox("記号・番号を入力してください。")
                クライアントForm.txt記号_番号.Focus()
                Exit Function
            End If
            If mAdo.isNullDate(.資格取得年月日) Then
                MsgBox("資格取得年月日を入力してください。")
                クライアントForm.date資格取得年月日.Focus()
                Exit Function
            End If
            ' A 給付割合 of 0 counts as not entered; the upper limit of 10 is checked last.
            If .給付割合 = 0 Then
                MsgBox("給付割合を入力してください。")
                クライアントForm.txt給付割合.Focus()
                Exit Function
            End If

            '----------------
            '   被保画面
            '----------------
            If .減免_有無 = "" Then     '   数値型のフィールドが無い→nullで返ってくる
                ' With no reduction choice from the screen, the value comes from rdo減免なし.Tag,
                ' keeping only the text after the last comma. For example, a Tag of "a,b" gives
                ' "b", and an empty Tag leaves an empty string.
                Dim val As String = ""
                If "" <> CStr(クライアントForm.rdo減免なし.Tag) Then
                    val = CStr(クライアントForm.rdo減免なし.Tag)
                    If 0 < InStrRev(val, ",") Then
                        val = Mid(val, InStrRev(val, ",") + 1)
                    End If
                End If
                .減免_有無 = val
            End If

            ' Only 減額 requires an amount, a unit and a kind. Integer.MinValue is the marker
            ' written when 減免なし is clicked, so it counts as empty just like 0.
            If (.減免_有無 = "減額") Then
                If (.減免_金額or割合 = 0) OrElse (.減免_金額or割合 = Integer.MinValue) Then
                    MsgBox("減免される割合若しくは金額を入力してください。")
                    クライアントForm.txt減免金額割合.Focus()
                    Exit Function
                End If
                If (.減免_割or円 = "") Then
                    MsgBox("減免の単位(割、円)を選択してください。")
                    Exit Function
                End If
                ' With unit 割, values above 10 are rejected (for example 11); with 円 no upper
                ' bound is checked.
                If (.減免_割or円 = "割") AndAlso (10 < .減免_金額or割合) Then
                    MsgBox("正しい減免割合を入力、もしくは減免の単位(割、円)を確認してください。")
                    クライアントForm.txt減免金額割合.Focus()
                    Exit Function
                End If
                If (.減免_免除or猶予 = "") Then
                    MsgBox("減免の種類(免除、支払猶予)を選択してください。")
                    Exit Function
                End If
            End If

            '   ---------------------
            '   入力されているキーで既存のレコードが存在する場合
            '   ---------------------
            Dim rs As FCLib.cAdo = fc.AdoObj_Seq
            ' Finds other users' cards with the same 保険者番号 and 記号_番号; single quotes are doubled so
            ' the values stay inside the SQL literals.
            rs.GetRs_SelectAll(DB_TBL_NAME, String.Format("[FK_利用者] <> '{0}' And [保険者番号] = '{1}' And [記号_番号] = '{2}'", Replace(mData.FK_利用者, "'", "''"), Replace(mData.保険者番号, "'", "''"), Replace(mData.記号_番号, "'", "''")), "")
            ' Only the first hit that resolves to a cached user with a non-empty PK_Key prompts.
            ' Yes stops the search and validation continues; No aborts with focus on 記号_番号. Hits
            ' with no cached user are passed over.
            Do While rs.EOF = False
                Dim pr As cCashRiyosya
                pr = mCashManager.Get利用者情報(rs.GetString("FK_利用者"))
                If "" <> pr.PK_Key Then
                    If MsgBox("同一の記号・番号を持つ利用者が存在します。それでも登録しますか？[" & pr.simei & "さん]", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        クライアントForm.txt記号_番号.Focus()
                        Exit Function
                    End If
                    Exit Do
                End If
                rs.MoveNext()
            Loop

            '================
            '   日付チェック
            '================
            If Not mAdo.isNullDate(mData.有効期限) Then
                ' Compared only when 有効期限 is set; equal dates pass.
                If mData.資格取得年月日 > mData.有効期限 Then
                    MsgBox("[資格取得年月日]が[有効期限]よりも未来の日付を指定しています。")
                    クライアントForm.date有効期限.Focus()
                    Exit Function
                End If
            End If

            '================
            '   重複チェック
            '================
            If .保険者番号.Length <> クライアントForm.txt保険者番号.MaxLength Then
                MsgBox("[保険者番号]は" & クライアントForm.txt保険者番号.MaxLength & "桁で入力してください。")
                クライアントForm.txt保険者番号.Focus()
                Exit Function
            End If

            ' The first two digits must fit the type: 社保 may not start with 39 or 67, 後期 must
            ' start with 39, 退職者 must start with 67, and 国保 is not checked here.
            Select Case .保険種類
                Case "社保"
                    If "39" = Mid(.保険者番号, 1, 2) Then
                        MsgBox("[保険者番号]を確認してください。" & vbCrLf & "保険者番号の法別 39 は後期高齢者医療制度です。")
                        クライアントForm.txt保険者番号.Focus()
                        Exit Function
                    End If
                    If "67" = Mid(.保険者番号, 1, 2) Then
                        MsgBox("[保険者番号]を確認してください。" & vbCrLf & "保険者番号の法別 67 は退職者医療です。")
                        クライアントForm.txt保険者番号.Focus()
                        Exit Function
                    End If
                Case "後期"
                    If "39" <> Mid(.保険者番号, 1, 2) Then
                        MsgBox("[保険者番号]を正しく入力してください。" & vbCrLf & "後期高齢者医療制度の保険者番号は 39 で始まります。")
                        クライアントForm.txt保険者番号.Focus()
                        Exit Function
                    End If
                Case "退職者"
                    If "67" <> Mid(.保険者番号, 1, 2) Then
                        MsgBox("[保険者番号]を正しく入力してください。" & vbCrLf & "退職者医療の保険者番号は 67 で始まります。")
                        クライアントForm.txt保険者番号.Focus()
                        Exit Function
                    End If
                Case Else
            End Select

            '================
            '   49711方式
            '================
            'a) 第1、第2ケタ目は「都道府県」、第3、第4ケタ目は「後期高齢者医療広域連合、国民健康保険組合」等の団体を表す数字
            '    第 5 ケタ目が 0 の場合（「都道府県」の番号が 20 のときは「長野県」を表す） 
            'b) 第1、第2、第3、第4ケタ目の番号の組合せが被保険者の保険者を表し、第5ケタ目の番号が保険者の枝番（保険者が行う事業の単位を表す）を表す。
            '0 ―都道府県単位の保険事業等を行う場合の保険者
            '1 ～4 ―いわゆる「二分二乗方式」によって分けられた組合等の保険者（例：組合）
            '5 ～7 ―いわゆる「選定療養費第二の別」による保険者（例：事業所ごと）
            '【該当床なら】指定要件の適用を受ける第2、4、5 ケタ目の番号が保険者、加入者とも「0000 0」（零が 5 つ）の場合
            '【ヒジョーに例外】「国民健康保険団体連合会」・「国民健康保険中央会」が行う事業を行っている保険者は、第 1、第2ケタ目の番号が「0 0」
            Dim strNum As String = ""
            ' The two digits checked as a prefecture number are the 1st and 2nd for 国保 and the 3rd
            ' and 4th otherwise. For example, 国保 "140102" checks "14", and 後期 "39140102" also
            ' checks "14".
            Dim strName As String = ""
            Select Case .保険種類
                Case "国保"
                    strNum = Mid(.保険者番号, 1, 2)
                    strName = "1,2桁目"
                Case Else
                    strNum = Mid(.保険者番号, 3, 2)
                    strName = "3,4桁目"
            End Select
            ' Non-digits fail first; a numeric pair must then pass Lib医療訪問看護.verify都道府県コード.
            If FCLib.fc.s文字関係.Is全部数字(strNum) = False Then
                MsgBox("[保険者番号]の " & strName & " は都道府県番号です。" & _
                       vbCrLf & "数字を入力してください。")
                クライアントForm.txt保険者番号.Focus()
                Exit Function
            ElseIf Lib医療訪問看護.verify都道府県コード(strNum) = False Then
                MsgBox("[保険者番号]の " & strName & " を正しく入力してください。" & _
                       vbCrLf & "都道府県番号 " & strNum & " は不正です。")
                クライアントForm.txt保険者番号.Focus()
                Exit Function
            End If

            '================
            '   給付割合チェック
            '================
            If .給付割合 > 10 Then
                MsgBox("[給付割合]は10以内の値を入力してください。")
                クライアントForm.txt給付割合.Focus()
                Exit Function
            End If
        End With

        Return True
    End Function
#End Region

#Region "クライアントFormのイベント"
    ''' <summary>
    ''' Fills prefecture, city and area from a postal-code lookup. It is skipped while a record is
    ''' being copied to the screen, so lookup events raised during that copy do not overwrite the
    ''' stored address.
    ''' </summary>
    Private Sub クライアントForm_SearchedMyYubin(sender As MyYubin, addr As MyYubin.Yubin_Address)
        If IsData2Screen処理中 Then Exit Sub

        With クライアントForm
            .hist都道府県._Myデータ取得または設定 = addr.PrefectureKanji
            .hist市区町村._Myデータ取得または設定 = addr.CityKanji
            .txt住所１.Text = addr.AreaKanji
        End With
    End Sub

    ''' <summary>
    ''' Runs on VisibleChanged: the category list is shown while the form is visible and hidden
    ''' otherwise.
    ''' </summary>
    Private Sub クライアントForm_最小化(sender As Object, e As EventArgs)
        If クライアントForm Is Nothing Then Exit Sub

        If クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub

    ''' <summary>
    ''' Runs before a card row changes. The base Clicking is called with mIs画面切替え直前 raised, so a
    ''' save made there does not let bc保存成功 reset the screen and rebuild the list in the middle of
    ''' the click.
    ''' </summary>
    Private Sub クライアントForm_My保険証リストClicking(ByVal sender As MyButton, ByRef isCancel As Boolean, ByRef obj As FCLib.cComboData)
        With クライアントForm

            '２）他のリスト切り替えが無かったら、このリストの状態を再表示してみる
            mIs画面切替え直前 = True
            MyBase.カテゴリ別共通リスト_Clicking(isCancel)
            mIs画面切替え直前 = False

            ' When mClick保存ボタン_ステータス is 0, mData and the selected mViewList entry are passed to
            ' cデータ_基本.CopyTo and that row's text is rebuilt from mData. Row index i maps to
            ' mViewList(i) because List2MySelectList adds rows in array order.
            If mClick保存ボタン_ステータス = 0 Then
                If .lst被保険者証.ListIndex >= 0 Then
                    cデータ_基本.CopyTo(mData, mViewList(.lst被保険者証.ListIndex))
                    .lst被保険者証.List(.lst被保険者証.ListIndex) = editLine(mData)
                End If
            End If
        End With
        クライアントForm.lst被保険者証.Refresh()
    End Sub

    ''' <summary>
    ''' Loads the clicked card by [更新キー], using the row key that editLine gave to cComboData and
    ''' that comes back here as obj.内部キー, then shows it and enables editing. Ignored while data is
    ''' being copied to the screen.
    ''' </summary>
    Private Sub クライアントForm_My保険証リストClick(ByVal Index As Integer, ByRef obj As FCLib.cComboData)
        If IsData2Screen処理中 Then Exit Sub
        With クライアントForm
            InvokeLoadData("[更新キー] = '{0}'", obj.内部キー)
            InvokeData2Screen()
            Me.初期状態_コントロール全有効化(True, Nothing)

            ' The reduction panels are enabled to match the loaded choice; this is the state
            ' クライアントForm_grp負担金額減免Click would set, but without clearing the loaded values.
            If .rdo減免あり.Checked Then
                .pnl負担金減免_免除or支払猶予.Enabled = True
                .pnl負担金減免_割合or金額.Enabled = True
            Else
                .pnl負担金減免_免除or支払猶予.Enabled = False
                .pnl負担金減免_割合or金額.Enabled = False
            End If
            ' Passing Nothing as sender applies only the MaxLength and radio enabling for the
            ' loaded type; prefix rewriting and 給付割合 prompts run only for real clicks.
            Me.クライアントForm_grp保険種類Click(Nothing, Nothing)
        End With
    End Sub
#End Region

#Region "新規作成のデータ複写後の処理"
    ''' <summary>
    ''' Runs after a copied new record is shown. It deselects the list so the copy is not tied to
    ''' its source row, and clears all five dates so the new card starts without the old periods.
    ''' </summary>
    Public Overrides Sub 新規作成のデータ複写後の処理()
        With クライアントForm
            'リストボックス
            .lst被保険者証.ListIndex = -1

            '日付
            .date有効期間_開始._My日付 = Nothing
            .date有効期間_終了._My日付 = Nothing
            .date資格取得年月日._My日付 = Nothing
            .date交付年月日._My日付 = Nothing
            .date有効期限._My日付 = Nothing
        End With
    End Sub
#End Region

#Region "AddHandler設定処理"
    ''' <summary>
    ''' The four insurance type radios share one Click handler, as do the five 本人/家族 radios and the
    ''' two reduction radios. CheckedChanged on the type radios also feeds debug情報設定.
    ''' </summary>
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化
        AddHandler クライアントForm.lst被保険者証._MyListClicking, AddressOf クライアントForm_My保険証リストClicking
        AddHandler クライアントForm.lst被保険者証._MyListClick, AddressOf クライアントForm_My保険証リストClick
        AddHandler クライアントForm.zip住所.Searched, AddressOf クライアントForm_SearchedMyYubin
        AddHandler クライアントForm.rdo社保.Click, AddressOf クライアントForm_grp保険種類Click
        AddHandler クライアントForm.rdo国保.Click, AddressOf クライアントForm_grp保険種類Click
        AddHandler クライアントForm.rdo後期.Click, AddressOf クライアントForm_grp保険種類Click
        AddHandler クライアントForm.rdo退職者.Click, AddressOf クライアントForm_grp保険種類Click
        AddHandler クライアントForm.rdo本人.Click, AddressOf クライアントForm_grp本人_家族Click
        AddHandler クライアントForm.rdo家族.Click, AddressOf クライアントForm_grp本人_家族Click
        AddHandler クライアントForm.rdo６歳.Click, AddressOf クライアントForm_grp本人_家族Click
        AddHandler クライアントForm.rdo高齢一.Click, AddressOf クライアントForm_grp本人_家族Click
        AddHandler クライアントForm.rdo高齢７.Click, AddressOf クライアントForm_grp本人_家族Click
        AddHandler クライアントForm.rdo減免なし.Click, AddressOf クライアントForm_grp負担金額減免Click
        AddHandler クライアントForm.rdo減免あり.Click, AddressOf クライアントForm_grp負担金額減免Click
        AddHandler クライアントForm.date資格取得年月日._MyTextChanged, AddressOf クライアントForm_資格取得年月日Changed
        AddHandler クライアントForm.date有効期限._MyTextChanged, AddressOf クライアントForm_有効期限Changed
        AddHandler クライアントForm.btn切替_被保._MyClick, AddressOf btn切替_被保Click
        AddHandler クライアントForm.btn切替_公費._MyClick, AddressOf btn切替_公費Click
        AddHandler クライアントForm.btn切替_被保._MyClicking, AddressOf btn切替_被保Clicking
        AddHandler クライアントForm.btn切替_公費._MyClicking, AddressOf btn切替_公費Clicking
        AddHandler クライアントForm.rdo社保.CheckedChanged, AddressOf debug情報設定
        AddHandler クライアントForm.rdo国保.CheckedChanged, AddressOf debug情報設定
        AddHandler クライアントForm.rdo後期.CheckedChanged, AddressOf debug情報設定
        AddHandler クライアントForm.rdo退職者.CheckedChanged, AddressOf debug情報設定
        AddHandler クライアントForm.txt給付割合.Click, AddressOf クライアントForm_txt給付割合_Click
    End Sub
#End Region

#Region "リストの作成"
    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        ' Only non-empty arguments replace the stored filter, keys and order, so a call with no
        ' arguments rebuilds the list for the last user.
        If findStr <> "" Then mFindStr = findStr
        If key1 <> "" Then mKey1 = key1
        If key2 <> "" Then mKey2 = key2
        If key3 <> "" Then mKey3 = key3
        If key4 <> "" Then mKey4 = key4
        If orderStr <> "" Then mOrderStr = orderStr

        '   並び順を作成する
        Dim otherField As String = ""
        Dim otherField_key As String = ""
        Dim otherField_master As String = ""
        ' The period columns are selected again under alias names, and the list is ordered by
        ' those aliases: newest start first, then newest end.
        otherField = "[有効期間_開始] As [ソート用_有効期間_開始],  [有効期間_終了] As [ソート用_有効期間_終了]"
        orderStr = "[ソート用_有効期間_開始] Desc, [ソート用_有効期間_終了] Desc"

        ' The filter is mFindStr formatted with the stored keys. For example, "[FK_利用者] = '{0}'"
        ' with mKey1 "U1" gives "[FK_利用者] = 'U1'".
        mViewList = cデータ_基本.MakeList(Of cデータ_利用者_医療保険_被保)(Me.mData.SQL_TblName, String.Format(Me.mFindStr, Me.mKey1, Me.mKey2, Me.mKey3, Me.mKey4), orderStr, otherField, Nothing)

        '   リストにセットする
        List2MySelectList()
    End Sub

    ''' <summary>
    ''' Builds one list row: the period, then type, 本人/家族, insurer number, insurer name and card
    ''' number. The row carries 更新キー so the click handler can load the record.
    ''' </summary>
    Private Function editLine(ByVal data As cデータ_利用者_医療保険_被保) As FCLib.cComboData
        ' Each value is passed as the last argument of _MyAddItem for its column; the period item
        ' is given 2.
        Const COL幅_保険種類 As Integer = 305        '保険種類
        Const COL幅_本人家族 As Integer = 410        '本人／家族
        Const COL幅_保険者番号 As Integer = 492        '保険者番号
        Const COL幅_保険者 As Integer = 567        '保険者
        Const COL幅_記号番号 As Integer = 727        '[記号_番号]

        Dim str有効期間 As String = ""
        Dim iro As Color
        Dim cData As FCLib.cComboData = Nothing
        With data
            Dim str開始 As String
            Dim str終了 As String
            Dim str記号 As String

            cData = New FCLib.cComboData("", .更新キー)

            '    '有効期間
            str開始 = fc.d日付関係.和暦YMD(.有効期間_開始, False)
            str終了 = fc.d日付関係.和暦YMD(.有効期間_終了, False)
            If mAdo.isNullDate(.有効期間_終了) Then
                str終了 = ""
            End If
            iro = Color.Black
            str有効期間 = "   " & str開始 & " ～ " & str終了

            cData._MyAddItem(str有効期間, True, iro, 2)

            '    '保険種類
            cData._MyAddItem(.保険種類, True, iro, COL幅_保険種類)
            ' The stored value 高齢 is displayed as 高齢一.
            If "高齢" = .本人_家族 Then
                cData._MyAddItem("高齢一", True, iro, COL幅_本人家族)
            Else
                cData._MyAddItem(.本人_家族, True, iro, COL幅_本人家族)
            End If
            cData._MyAddItem(.保険者番号, True, iro, COL幅_保険者番号)
            ' The insurer name is cut to its first 10 characters.
            cData._MyAddItem(Mid(.保険者名, 1, 10), True, iro, COL幅_保険者)

            '    '記号・番号
            '処理：枝番の表示
            str記号 = .記号_番号
            ' A non-empty 枝番 is appended in parentheses; for example, 記号_番号 "123" with 枝番 "01"
            ' shows "123(01)".
            If "" <> .枝番 Then
                str記号 = str記号 & "(" & .枝番 & ")"
            End If
            cData._MyAddItem(str記号, True, iro, COL幅_記号番号)

        End With
        Return cData
    End Function

    ''' <summary>
    ''' Clears and refills the list in mViewList order, so row index i always corresponds to
    ''' mViewList(i); an empty array leaves the list empty.
    ''' </summary>
    Private Sub List2MySelectList()
        Dim listText As String = ""                     'リストの一行の文字列
        Dim i As Integer

        With クライアントForm.lst被保険者証
            .ListClear()
            For i = 0 To mViewList.Length - 1
                .ListAdd(editLine(mViewList(i)))
            Next
            .Refresh()
        End With
    End Sub
#End Region

#Region "データのロード"
    ''' <summary>
    ''' Loads one record into mData. Non-empty arguments replace the stored values as in
    ''' InvokeMakeList, and the filter is formatted with the key arguments as passed, for example
    ''' "[更新キー] = '{0}'" with a row key.
    ''' </summary>
    Public Sub InvokeLoadData(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        If findStr <> "" Then mFindStr = findStr
        If key1 <> "" Then mKey1 = key1
        If key2 <> "" Then mKey2 = key2
        If key3 <> "" Then mKey3 = key3
        If key4 <> "" Then mKey4 = key4
        If orderStr <> "" Then mOrderStr = orderStr

        With mData
            .LoadData("", String.Format(Me.mFindStr, key1, key2, key3, key4), "")
            ' Records without period dates take them from 資格取得年月日 and 有効期限, the same mirroring
            ' that InvokeScreen2Data applies before saving.
            If mAdo.isNullDate(.有効期間_開始) Then
                .有効期間_開始 = .資格取得年月日
            End If
            If mAdo.isNullDate(.有効期間_終了) Then
                .有効期間_終了 = .有効期限
            End If
        End With
    End Sub
#End Region

#Region "継承している利用者パネル表示をオーバーライド：利用者パネルに、引数の利用者情報を表示する"
    ''' <summary>
    ''' Shows the given user's cached details in this form's user panel.
    ''' </summary>
    Public Overrides Sub bcShow利用者パネル(ByVal PK_Key As String)
        Dim pr As cCashRiyosya = mCashManager.Get利用者情報(PK_Key)
        With クライアントForm
            m利用者パネル情報.Set利用者パネル情報(.My利用者パネル1, pr, Nothing)

        End With
    End Sub
#End Region

#Region "保存処理：保存成功後の処理"
    ''' <summary>
    ''' After a save made during a list switch (mIs画面切替え直前 raised) the screen is left as it is;
    ''' otherwise it is reset and the list rebuilt.
    ''' </summary>
    Public Overrides Sub bc保存成功()
        With mData
            If mIs画面切替え直前 Then
            Else
                クライアントForm_Myプログラム開始()
            End If
        End With
    End Sub
#End Region
#Region "保存処理：二重登録の可否を確認する"
    ''' <summary>
    ''' If any other user already has a card with the same 保険者番号 and 記号_番号, message 3340 with the
    ''' panel's surname and given name asks whether to save anyway; No returns False.
    ''' </summary>
    Public Overrides Function bc保存時に二重登録の可否確認() As Boolean
        With mData
            Dim rs As FCLib.cAdo = fc.AdoObj_Seq
            rs.GetRs(String.Format("select * From {0} {1} ([FK_利用者] <> '{2}' And [保険者番号] = '{3}' And [記号_番号] = '{4}')", DB_TBL_NAME, mAdo.AdoMakeSqlWhere("", False), Replace(.FK_利用者, "'", "''"), Replace(.保険者番号, "'", "''"), Replace(.記号_番号, "'", "''")))
            If rs.EOF = False Then
                If PropMsg.Show("3340", MsgBoxStyle.YesNo, クライアントForm.My利用者パネル1._My氏名_姓 & " " & クライアントForm.My利用者パネル1._My氏名_名) = MsgBoxResult.No Then
                    Return False
                End If
            End If
        End With
        Return True
    End Function
#End Region

#Region "画面からデータを取得する"
    ''' <summary>
    ''' The period dates are copied from the acquisition and expiry dates before the base reads the
    ''' screen, so the values it reads include them.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        クライアントForm.date有効期間_開始._My日付 = クライアントForm.date資格取得年月日._My日付
        クライアントForm.date有効期間_終了._My日付 = クライアントForm.date有効期限._My日付

        If MyBase.InvokeScreen2Data() = False Then
            Return False
        End If

        ' Card number and branch are stored in narrow (half-width) form, so "１２３" becomes "123",
        ' and the duplicate searches compare the same width whatever was typed.
        mData.記号_番号 = StrConv(mData.記号_番号, VbStrConv.Narrow)     '半角へ変換
        mData.枝番 = StrConv(mData.枝番, VbStrConv.Narrow)

        Return True
    End Function
#End Region

#Region "データの保存"
    ''' <summary>
    ''' On a successful save the medical billing is recalculated first, then the user cache and user
    ''' list are reloaded and the screen is reset.
    ''' </summary>
    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        Dim isSucceed As Boolean = MyBase.InvokeSaveData(isNew)

        If isSucceed Then
            '請求情報の金額を再計算する
            m_請求再計算_医療()

            mCashManager.ReloadCashData(False)
            m利用者リスト.RefreshRiyosyaList()

            Me.クライアントForm_Myプログラム開始()
        End If

        Return isSucceed
    End Function
    ''' <summary>
    ''' On delete, the cache and user list are reloaded before the billing recalculation, and then
    ''' the screen is reset.
    ''' </summary>
    Public Overrides Function InvokeDeleteData() As Boolean
        Dim isSucceed As Boolean = MyBase.InvokeDeleteData()

        If isSucceed Then
            mCashManager.ReloadCashData(False)
            m利用者リスト.RefreshRiyosyaList()
            '請求情報の金額を再計算する
            m_請求再計算_医療()

            Me.クライアントForm_Myプログラム開始()
        End If

        Return isSucceed
    End Function

    ''' <summary>
    ''' If a cache update is running, waits in 100 ms steps while pumping events and gives up after
    ''' the 21st sleep (about 2.1 seconds). The recalculation for mData.FK_利用者 then runs whether or
    ''' not the update has finished.
    ''' </summary>
    Private Sub m_請求再計算_医療()
        Const cnt秒 As Integer = 100

        If RunNew_タブボタン_タブシート.Isキャッシュ更新中 Then
            Dim int As Integer = 0
            Do
                If Not RunNew_タブボタン_タブシート.Isキャッシュ更新中 Then Exit Do
                fc._Sleep(cnt秒)    '---待機する
                fc._DoEvents()
                int = int + 1
                If 20 < int Then Exit Do
            Loop
        End If
        c利用者_医療保険_公費画面.m_変更後の請求再計算処理_医療(mData.FK_利用者, Nothing, Nothing, False)
    End Sub
#End Region

#Region "新規ボタンのクリックを上書き"
    ''' <summary>
    ''' After the base creates the new record, an empty 記号_番号 means nothing was copied, so the
    ''' address fields are prefilled from the selected user's cached data when that user exists.
    ''' 減免なし is checked when no reduction choice is set.
    ''' </summary>
    Public Overrides Sub Click_新規ボタン(sender As Object, e As EventArgs)
        MyBase.Click_新規ボタン(sender, e)
        If mData.記号_番号 = "" Then
            With クライアントForm
                Dim pr As cCashRiyosya
                pr = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
                If (pr.PK_Key <> "") Then
                    .zip住所.TextBox1.Text = pr.yubinNo
                    .hist都道府県._Myデータ取得または設定 = pr.JusyoKen
                    .hist市区町村._Myデータ取得または設定 = pr.JusyoSiku
                    .txt住所１.Text = pr.JusyoSonota1
                    .txt住所2.Text = pr.JusyoSonota2
                End If
            End With
        End If
        If "" = mData.減免_有無 Then
            クライアントForm.rdo減免なし.Checked = True
        End If
    End Sub
#End Region

#Region "データクリア"
    ''' <summary>
    ''' Clearing is the same as a full screen reset; no value is assigned, so the function returns
    ''' False.
    ''' </summary>
    Public Overrides Function InvokeClearData() As Boolean
        クライアントForm_Myプログラム開始()
    End Function
#End Region

#Region "カテゴリ別共通リストを再表示する処理を上書き"
    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        ' Runs the base refresh, then notifies the category list.
        MyBase.bcカテゴリ別共通リスト_Refresh()
        Me.Notifyカテゴリ別共通リスト_Refresh()
    End Sub
#End Region

#Region "カテゴリ別共通リストクリック処理を上書き"
    ''' <summary>
    ''' Raised while a list switch is in progress so that bc保存成功 skips its reset. It is set and
    ''' cleared around the base Clicking call, both here and in the card-list Clicking handler.
    ''' </summary>
    Private mIs画面切替え直前 As Boolean = False
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        mIs画面切替え直前 = True
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        mIs画面切替え直前 = False
    End Sub
    ''' <summary>
    ''' Remembers the last user shown, so clicking the same user again does not reset the screen; an
    ''' empty key is ignored.
    ''' </summary>
    Dim mOld_PK_Riyosya As String = ""
    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Riyosya As String)
        If PK_Riyosya = "" Then Exit Sub
        If mOld_PK_Riyosya <> PK_Riyosya Then
            mOld_PK_Riyosya = PK_Riyosya
            クライアントForm_Myプログラム開始()
        End If
    End Sub
#End Region

#Region "カテゴリ別共通リスト表示設定を上書き"
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        ' This screen shows the user list in the category list.
        Return en.XXリスト表示.利用者情報リスト
    End Function
#End Region

#Region "保険種類のオプションボタンの制御"
    ''' <summary>
    ''' Applies the rules of the checked insurance type: insurer number length and which 本人/家族
    ''' radios are allowed. When sender is not Nothing (a real click), it also sets the number
    ''' prefix and offers the 高齢一 default 給付割合.
    ''' </summary>
    Private Sub クライアントForm_grp保険種類Click(sender As Object, e As EventArgs)
        With クライアントForm
            If .rdo社保.Checked Then
                '　記号番号は、被保険者証の裏面に記載されている。
                '　全角３桁の数字と１桁の番号（枝番）で構成されている。
                '　杉並区の場合、１枚の被保険者証に全角３桁の家族分の記号番号が記載されているため、家族ごとに区別があり全角４桁で構成されている。
                .txt保険者番号.MaxLength = 8
                .rdo本人.Enabled = True
                .rdo家族.Enabled = True
                .rdo６歳.Enabled = True
                .rdo高齢一.Enabled = True
                .rdo高齢７.Enabled = True

                ' For 社保 the 高齢一 default is 給付割合_高齢一_社保国保 (8), offered through check本人家族_給付割合_初期値.
                If Not sender Is Nothing Then
                    '高齢一の時は給付割合の初期値は "8"つ
                    If .rdo高齢一.Checked Then
                        Me.check本人家族_給付割合_初期値(.txt給付割合, .rdo高齢一, 給付割合_高齢一_社保国保)
                    End If
                End If

                Exit Sub
            End If

            If .rdo国保.Checked Then
                '　１桁目から８桁目まで
                '　１，２桁目：保険者
                '　　国民健康保険のすべての保険者は都道府県ごとの連合会を構成しているため、必ず都道府県番号になる。
                '　３，４桁目：都道府県
                '　５，６桁目：都道府県内の保険者と１対１の関係にある番号
                .txt保険者番号.MaxLength = 6
                .rdo本人.Enabled = True
                .rdo家族.Enabled = True
                .rdo６歳.Enabled = True
                .rdo高齢一.Enabled = True
                .rdo高齢７.Enabled = True

                If Not sender Is Nothing Then
                    '高齢一の時は給付割合の初期値は "8"つ
                    If .rdo高齢一.Checked Then
                        Me.check本人家族_給付割合_初期値(.txt給付割合, .rdo高齢一, 給付割合_高齢一_社保国保)
                    End If
                End If

                Exit Sub
            End If

            If .rdo後期.Checked Then
                '　全角４桁もしくは４桁＋ハイフン＋数字１桁＋ハイフン＋数字１桁
                '　杉並区の場合、被保険者番号の異なる家族を同じ被保険者証で取り扱っているので家族ごとの区別がある。
                .txt保険者番号.MaxLength = 8
                .rdo本人.Enabled = False
                .rdo家族.Enabled = False
                .rdo６歳.Enabled = False
                .rdo高齢一.Enabled = True
                .rdo高齢７.Enabled = True

                If Not sender Is Nothing Then
                    ' The first two characters are replaced with 39, so "12345678" becomes
                    ' "39345678" and "1" becomes "39".
                    .txt保険者番号.Text = "39" & Mid(.txt保険者番号.Text, 3)
                    .rdo本人.Checked = False
                    .rdo家族.Checked = False
                    .rdo６歳.Checked = False
                    ' The data value is cleared as well, because those radios are disabled for 後期,
                    ' and IsDataOK then requires 本人/家族 to be chosen again.
                    Select Case mData.本人_家族
                        Case "本人", "家族", "６歳"
                            mData.本人_家族 = ""
                    End Select
                End If

                If Not sender Is Nothing Then
                    '高齢一の時は給付割合の初期値は "9"つ
                    If .rdo高齢一.Checked Then
                        ' For 後期 the 高齢一 default is 9 rather than 8.
                        Me.check本人家族_給付割合_初期値(.txt給付割合, .rdo高齢一, 給付割合_高齢一_後期)
                    End If
                End If

                Exit Sub
            End If

            If .rdo退職者.Checked Then
                '　杉並区の場合、被保険者番号の異なる家族を同じ被保険者証で取り扱っているので家族ごとの区別がある。
                .txt保険者番号.MaxLength = 8
                .rdo本人.Enabled = True
                .rdo家族.Enabled = True
                .rdo６歳.Enabled = True
                '退職者の場合、高齢一・高齢７の入力はない
                .rdo高齢一.Enabled = False
                .rdo高齢７.Enabled = False

                If Not sender Is Nothing Then
                    ' Same prefix rule with 67. 高齢一 and 高齢７ are cleared because 退職者 allows
                    ' neither, and the stored 高齢 or 高齢７ value is dropped.
                    .txt保険者番号.Text = "67" & Mid(.txt保険者番号.Text, 3)
                    .rdo高齢一.Checked = False
                    .rdo高齢７.Checked = False
                    Select Case mData.本人_家族
                        Case "高齢", "高齢７"
                            mData.本人_家族 = ""
                    End Select
                End If

                Exit Sub
            End If
        End With
    End Sub
    Private Sub クライアントForm_txt給付割合_Click(sender As Object, e As EventArgs)
        With クライアントForm
            ' int is 1 only when no 本人/家族 radio is checked. And with the 1 or 0 for an empty box
            ' gives non-zero only when both hold, so the warning appears only for an empty box
            ' with no choice made.
            Dim int As Integer = If(.rdo本人.Checked OrElse .rdo家族.Checked OrElse .rdo６歳.Checked OrElse .rdo高齢一.Checked OrElse .rdo高齢７.Checked, 0, 1)
            If int And If(String.IsNullOrEmpty(.txt給付割合.Text), 1, 0) Then
                MsgBox("「本人／家族」を先に選択してください。")
                .grp本人_家族.Focus()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Offers the default 給付割合 for the checked 本人/家族 radio. The 高齢一 default depends on the type, 8
    ''' for 社保/国保 and 9 for 後期, and stays empty for 退職者 or when no type is checked; in that case
    ''' nothing is offered.
    ''' </summary>
    Private Sub クライアントForm_grp本人_家族Click(sender As Object, e As EventArgs)
        Const 給付割合_本人 As String = "7"
        Const 給付割合_家族 As String = "7"
        Const 給付割合_６歳 As String = "8"
        Const 給付割合_高齢７ As String = "7"
        Dim 給付割合_高齢一 As String = ""

        With クライアントForm
            If .rdo高齢一.Checked Then
                If .rdo社保.Checked OrElse .rdo国保.Checked Then
                    給付割合_高齢一 = 給付割合_高齢一_社保国保
                ElseIf .rdo後期.Checked Then
                    給付割合_高齢一 = 給付割合_高齢一_後期
                End If
            End If
            ' All five radios are passed in turn; only the checked one can change the text box.
            check本人家族_給付割合_初期値(.txt給付割合, .rdo本人, 給付割合_本人)
            check本人家族_給付割合_初期値(.txt給付割合, .rdo家族, 給付割合_家族)
            check本人家族_給付割合_初期値(.txt給付割合, .rdo６歳, 給付割合_６歳)
            check本人家族_給付割合_初期値(.txt給付割合, .rdo高齢一, 給付割合_高齢一)
            check本人家族_給付割合_初期値(.txt給付割合, .rdo高齢７, 給付割合_高齢７)
        End With
    End Sub
    ''' <summary>
    ''' When rdo is checked, sets the box to arg初期値 if the box is empty or already equal. A
    ''' different value, such as 9 against a default of 8, is replaced only if the user answers Yes.
    ''' An empty default does nothing.
    ''' </summary>
    Private Sub check本人家族_給付割合_初期値(ByVal txtbox As System.Windows.Forms.TextBox, ByVal rdo As System.Windows.Forms.RadioButton, ByVal arg初期値 As String)
        If String.IsNullOrEmpty(arg初期値) Then Exit Sub

        If rdo.Checked Then
            If Not String.IsNullOrEmpty(txtbox.Text) AndAlso txtbox.Text <> arg初期値 Then
                If MsgBox("給付割合が既に入力されています。" & vbCrLf & String.Format("給付割合「{0}」で上書きしますか？", arg初期値), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    txtbox.Text = arg初期値
                End If
            Else
                txtbox.Text = arg初期値
            End If
        End If
    End Sub

#End Region

#Region "資格取得年月日・資格喪失年月日の相互セット"
    ''' <summary>
    ''' Keeps the hidden period start equal to 資格取得年月日 as it changes; Refresh redraws the control.
    ''' </summary>
    Private Sub クライアントForm_資格取得年月日Changed(sender As Object, e As EventArgs)
        クライアントForm.date有効期間_開始._My日付 = クライアントForm.date資格取得年月日._My日付
        クライアントForm.date有効期間_開始.Refresh()
    End Sub

    ''' <summary>
    ''' Same mirroring for the period end, from 有効期限.
    ''' </summary>
    Private Sub クライアントForm_有効期限Changed(sender As Object, e As EventArgs)
        クライアントForm.date有効期間_終了._My日付 = クライアントForm.date有効期限._My日付
        クライアントForm.date有効期間_終了.Refresh()
    End Sub
#End Region

#Region "リンクボタン"
    Private Sub btn切替_公費Click(sender As Object, e As EventArgs)
        ' Switches pages through Run.DispatchPage with the current major and minor numbers and 1
        ' as the third argument.
        Run.DispatchPage(Run.MajorNo, Run.MinorNo, 1, False)
    End Sub
    ''' <summary>
    ''' Runs before the page switch. In debug runs, with Shift or Ctrl held on a machine whose name
    ''' contains a fixed text, sample records are appended; after that the switch itself is guarded.
    ''' </summary>
    Private Sub btn切替_公費Clicking(ByVal sender As MyButton, ByRef isCancel As Boolean)
        If fc._IsDebug Then
            If ( _
                My.Computer.Keyboard.ShiftKeyDown = True) AndAlso _
                (0 < InStr(fc.nネットワーク関係.コンピュータ名(), UCase("TELRIVIA"))) Then
                Dim PK_RIYOSYA As String = ""
                Dim StrName As String = ""
                Dim StrOther As String = ""
                Dim rs As FCLib.cAdo = fc.AdoObj_Upd
                ' Each block takes a write lock from mLock.LockDB and releases it with UnLockDB
                ' before the next block locks again.
                rs = mLock.LockDB(FCLib.en.LOCK_TYPE.Write)

                ' For each entry of pArr政令指定都市リスト, the user scan stops at the first user whose
                ' surname equals the entry's insurer name.
                For Each p As c医療_請求_利用者情報.c医療_政令指定都市 In c医療_請求_利用者情報.c医療_政令指定都市.pArr政令指定都市リスト
                    For Each rs2 As cAdo In New SelectAll("M_利用者_個人", "", "", rs)
                        PK_RIYOSYA = rs2.GetString("PK_利用者")
                        StrName = rs2.GetString("姓")
                        If p.pStr名称_保険者 = StrName Then
                            Exit For
                        End If
                    Next

                    ' SelectAppend is iterated only once: one 国保 card is appended and Exit For
                    ' stops there. Its key joins the user, insurer number, card number and the
                    ' first and last day of the current month.
                    For Each rs3 As cAdo In New SelectAppend(DB_TBL_NAME, rs)
                        rs3.Append()
                        rs3.SetString("FK_利用者", PK_RIYOSYA)
                        rs3.SetString("保険者名", p.pStr名称_保険者)
                        rs3.SetString("保険者番号", p.pStr番号_保険者)
                        rs3.SetString("保険種類", "国保")
                        rs3.SetString("本人_家族", "本人")
                        rs3.SetString("記号_番号", p.pStr番号_政令指定都市)
                        rs3.SetDate("資格取得年月日", fc.d日付関係.月初(fc.d日付関係.当日(False)))
                        rs3.SetInt("給付割合", 7)
                        rs3.SetString("減免_有無", "減免なし")
                        rs3.SetDate("交付年月日", fc.d日付関係.月初(fc.d日付関係.当日(False)))
                        rs3.SetDate("有効期間_開始", fc.d日付関係.月初(fc.d日付関係.当日(False)))
                        rs3.SetDate("有効期間_終了", fc.d日付関係.月末(fc.d日付関係.当日(False)))
                        rs3.SetString("PK_被保険者証_医療", String.Format("{0}_{1}_{2}_{3}_{4}", PK_RIYOSYA, p.pStr番号_保険者, p.pStr番号_政令指定都市, fc.d日付関係.西暦YMD(fc.d日付関係.月初(fc.d日付関係.当日(False))), fc.d日付関係.西暦YMD(fc.d日付関係.月末(fc.d日付関係.当日(False)))))
                        rs3.Update()
                        Exit For
                    Next
                Next
                mLock.UnLockDB(rs, "", Nothing)

                '### （ｙ）請求明細チェック

                rs = mLock.LockDB(FCLib.en.LOCK_TYPE.Write)

                For Each p As c医療_請求_利用者情報.c医療_政令指定都市 In c医療_請求_利用者情報.c医療_政令指定都市.pArr政令指定都市リスト
                    For Each rs2 As cAdo In New SelectAll("M_利用者_個人", "", "", rs)
                        PK_RIYOSYA = rs2.GetString("PK_利用者")
                        StrName = rs2.GetString("姓")
                        StrOther = rs2.GetString("名")
                        If p.pStr名称_保険者 = StrName Then
                            Exit For
                        End If
                    Next
                    ' For the same user, one monthly billing row and one monthly DB row are
                    ' appended, linked by FK_メイン built from user, year-month and 0.
                    For Each rs3 As cAdo In New SelectAppend(c医療_請求_月単位情報._TBL名(FCLib.en.プランまたは実績.プラン), rs)
                        rs3.Append()
                        rs3.SetString("FK_利用者", PK_RIYOSYA)
                        rs3.SetString("氏名", StrName & " " & StrOther)
                        rs3.SetInt("対象年月", fc.d日付関係.西暦YM_Int(fc.d日付関係.当日(False)))
                        rs3.SetString("心身の状態", "debug")
                        rs3.SetString("基準告示第２の１に規定する疾病等の有無", "debug")
                        rs3.SetString("主たる傷病名１", "debug")
                        rs3.SetDate("指示期間_開始", fc.d日付関係.月初(fc.d日付関係.当日(False)))
                        rs3.SetDate("指示期間_終了", fc.d日付関係.月末(fc.d日付関係.翌年または前年(fc.d日付関係.当日(False), 1)))
                        rs3.SetString("主治医の属する医療機関の名称", "debug")
                        rs3.SetString("主治医の氏名", "debug")
                        rs3.SetDate("訪問開始年月日", fc.d日付関係.月初(fc.d日付関係.当日(False)))
                        rs3.SetString("FK_メイン", (String.Format("{0}_{1}_{2}", PK_RIYOSYA, CStr(fc.d日付関係.西暦YM_Int(fc.d日付関係.月初(fc.d日付関係.当日(False)))), "0")))
                        rs3.SetString("状態", "確定")
                        rs3.Update()
                        Exit For
                    Next
                    For Each rs3 As cAdo In New SelectAppend(c医療_月間DB_データ._TBL名(FCLib.en.プランまたは実績.プラン), rs)
                        rs3.Append()
                        rs3.SetString("FK_利用者", PK_RIYOSYA)
                        rs3.SetString("氏名", StrName & " " & StrOther)
                        rs3.SetDate("サービス開始日時", fc.d日付関係.当日(False))
                        rs3.SetDate("サービス終了日時", fc.d日付関係.当日(False))
                        rs3.SetString("療養費区分", "1.療養費Ⅰ")
                        rs3.SetString("資格者区分", "正")
                        rs3.SetString("訪問看護管理療養費", "1")
                        rs3.SetString("FK_メイン", (String.Format("{0}_{1}_{2}", PK_RIYOSYA, CStr(fc.d日付関係.西暦YM_Int(fc.d日付関係.月初(fc.d日付関係.当日(False)))), "0")))
                        rs3.Update()
                        Exit For
                    Next
                Next
                mLock.UnLockDB(rs, "", Nothing)
            End If
        End If

        If FCLib.fc._IsDebug Then
            If ( _
                My.Computer.Keyboard.CtrlKeyDown = True) AndAlso _
                (0 < InStr(fc.nネットワーク関係.コンピュータ名(), UCase("TELRIVIA"))) Then
                Dim PK_RIYOSYA As String = ""
                Dim StrName As String = ""
                Dim StrOther As String = ""
                Dim rs As FCLib.cAdo = fc.AdoObj_Upd
                rs = mLock.LockDB(FCLib.en.LOCK_TYPE.Write)

                For Each p As c医療_請求_利用者情報.c医療_政令指定都市 In c医療_請求_利用者情報.c医療_政令指定都市.pArr政令指定都市リスト
                    For Each rs2 As cAdo In New SelectAll("M_利用者_個人", "", "", rs)
                        PK_RIYOSYA = rs2.GetString("PK_利用者")
                        StrName = rs2.GetString("姓")
                        StrOther = rs2.GetString("名")
                        ' The Ctrl block matches users with surname 退職者 and a given name equal to
                        ' the insurer name, and appends 退職者 cards whose insurer number is 67
                        ' followed by the entry's number.
                        If "退職者" = StrName AndAlso _
                            p.pStr名称_保険者 = StrOther Then
                            Exit For
                        End If
                    Next

                    For Each rs3 As cAdo In New SelectAppend(DB_TBL_NAME, rs)
                        rs3.Append()
                        rs3.SetString("FK_利用者", PK_RIYOSYA)
                        rs3.SetString("保険者名", p.pStr名称_保険者)
                        rs3.SetString("保険者番号", "67" & p.pStr番号_保険者)
                        rs3.SetString("保険種類", "退職者")
                        rs3.SetString("本人_家族", "本人")
                        rs3.SetString("記号_番号", p.pStr番号_政令指定都市)
                        rs3.SetDate("資格取得年月日", fc.d日付関係.月初(fc.d日付関係.当日(False)))
                        rs3.SetInt("給付割合", 7)
                        rs3.SetString("減免_有無", "減免なし")
                        rs3.SetDate("交付年月日", fc.d日付関係.月初(fc.d日付関係.当日(False)))
                        rs3.SetDate("有効期間_開始", fc.d日付関係.月初(fc.d日付関係.当日(False)))
                        rs3.SetDate("有効期間_終了", fc.d日付関係.月末(fc.d日付関係.当日(False)))
                        rs3.SetString("PK_被保険者証_医療", String.Format("{0}_{1}_{2}_{3}_{4}", PK_RIYOSYA, p.pStr番号_保険者, p.pStr番号_政令指定都市, fc.d日付関係.西暦YMD(fc.d日付関係.月初(fc.d日付関係.当日(False))), fc.d日付関係.西暦YMD(fc.d日付関係.月末(fc.d日付関係.当日(False)))))
                        rs3.Update()
                        Exit For
                    Next
                Next
                mLock.UnLockDB(rs, "", Nothing)

                '### （ｙ）請求明細チェック

                rs = mLock.LockDB(FCLib.en.LOCK_TYPE.Write)

                For Each p As c医療_請求_利用者情報.c医療_政令指定都市 In c医療_請求_利用者情報.c医療_政令指定都市.pArr政令指定都市リスト
                    For Each rs2 As cAdo In New SelectAll("M_利用者_個人", "", "", rs)
                        PK_RIYOSYA = rs2.GetString("PK_利用者")
                        StrName = rs2.GetString("姓")
                        StrOther = rs2.GetString("名")
                        If "退職者" = StrName AndAlso _
                            p.pStr名称_保険者 = StrOther Then
                            Exit For
                        End If
                    Next
                    For Each rs3 As cAdo In New SelectAppend(c医療_請求_月単位情報._TBL名(FCLib.en.プランまたは実績.プラン), rs)
                        rs3.Append()
                        rs3.SetString("FK_利用者", PK_RIYOSYA)
                        rs3.SetString("氏名", StrName & " " & StrOther)
                        rs3.SetInt("対象年月", fc.d日付関係.西暦YM_Int(fc.d日付関係.当日(False)))
                        rs3.SetString("心身の状態", "debug")
                        rs3.SetString("基準告示第２の１に規定する疾病等の有無", "debug")
                        rs3.SetString("主たる傷病名１", "debug")
                        rs3.SetDate("指示期間_開始", fc.d日付関係.月初(fc.d日付関係.当日(False)))
                        rs3.SetDate("指示期間_終了", fc.d日付関係.月末(fc.d日付関係.翌年または前年(fc.d日付関係.当日(False), 1)))
                        rs3.SetString("主治医の属する医療機関の名称", "debug")
                        rs3.SetString("主治医の氏名", "debug")
                        rs3.SetDate("訪問開始年月日", fc.d日付関係.月初(fc.d日付関係.当日(False)))
                        rs3.SetString("FK_メイン", (String.Format("{0}_{1}_{2}", PK_RIYOSYA, CStr(fc.d日付関係.西暦YM_Int(fc.d日付関係.月初(fc.d日付関係.当日(False)))), "0")))
                        rs3.SetString("状態", "確定")
                        rs3.Update()
                        Exit For
                    Next
                    For Each rs3 As cAdo In New SelectAppend(c医療_月間DB_データ._TBL名(FCLib.en.プランまたは実績.プラン), rs)
                        rs3.Append()
                        rs3.SetString("FK_利用者", PK_RIYOSYA)
                        rs3.SetString("氏名", StrName & " " & StrOther)
                        rs3.SetDate("サービス開始日時", fc.d日付関係.当日(False))
                        rs3.SetDate("サービス終了日時", fc.d日付関係.当日(False))
                        rs3.SetString("療養費区分", "1.療養費Ⅰ")
                        rs3.SetString("資格者区分", "正")
                        rs3.SetString("訪問看護管理療養費", "1")
                        rs3.SetString("FK_メイン", (String.Format("{0}_{1}_{2}", PK_RIYOSYA, CStr(fc.d日付関係.西暦YM_Int(fc.d日付関係.月初(fc.d日付関係.当日(False)))), "0")))
                        rs3.Update()
                        Exit For
                    Next
                Next
                mLock.UnLockDB(rs, "", Nothing)
            End If
        End If

        ' Clicking the already selected button cancels. Otherwise the other-screen flag is raised
        ' for the category Clicking check and lowered again if that check cancels.
        If sender._MyIs選択状態 Then
            isCancel = True
        Else
            Is他の画面へ移ろうとしているとき = True
            カテゴリ別共通リスト_Clicking(isCancel)
            If isCancel Then Is他の画面へ移ろうとしているとき = False
        End If
    End Sub
    Private Sub btn切替_被保Click(sender As Object, e As EventArgs)
        With クライアントForm
        End With
    End Sub
    Private Sub btn切替_被保Clicking(ByVal sender As Object, ByRef isCancel As Boolean)
        With クライアントForm
        End With
    End Sub

#End Region

#Region "グループボックス内：負担金額減免"
    ''' <summary>
    ''' Only RadioButton senders are handled. 減免あり enables both panels and clears the unit and kind
    ''' choices so they must be picked again. 減免なし clears and disables them and resets the mData
    ''' fields, with Integer.MinValue as the no-amount marker that IsDataOK treats as empty.
    ''' </summary>
    Private Sub クライアントForm_grp負担金額減免Click(sender As Object, e As EventArgs)
        If Not (TypeOf sender Is System.Windows.Forms.RadioButton) Then
            Exit Sub
        End If
        Dim rdo As System.Windows.Forms.RadioButton = CType(sender, System.Windows.Forms.RadioButton)
        With クライアントForm
            If rdo.Equals(.rdo減免あり) AndAlso .rdo減免あり.Checked Then
                .pnl負担金減免_割合or金額.Enabled = True
                .rdo減免_割.Checked = False
                .rdo減免_円.Checked = False

                .pnl負担金減免_免除or支払猶予.Enabled = True
                .rdo減免_免除.Checked = False
                .rdo減免_支払猶予.Checked = False
            ElseIf rdo.Equals(.rdo減免なし) AndAlso .rdo減免なし.Checked Then
                .txt減免金額割合.Text = ""
                .rdo減免_割.Checked = False
                .rdo減免_円.Checked = False
                .pnl負担金減免_割合or金額.Enabled = False

                .rdo減免_免除.Checked = False
                .rdo減免_支払猶予.Checked = False
                .pnl負担金減免_免除or支払猶予.Enabled = False

                mData.減免_割or円 = ""
                mData.減免_金額or割合 = Integer.MinValue
                mData.減免_免除or猶予 = ""
            End If
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Runs only in debug with Shift held. When a type radio becomes checked, it fills sample
    ''' values that pass IsDataOK's length and prefix rules for that type (8 digits for 社保, 6 for
    ''' 国保, 39 or 67 prefixes for 後期 and 退職者), then applies the 本人/家族 default rate.
    ''' </summary>
    Private Sub debug情報設定(sender As Object, e As EventArgs)
        If My.Computer.Keyboard.ShiftKeyDown = True Then
            If fc._IsDebug = True Then
            Else
                Exit Sub
            End If
        Else
            Exit Sub
        End If

        With クライアントForm
            If sender.Equals(.rdo社保) AndAlso .rdo社保.Checked Then
                .txt保険者番号.Text = "01234567"
                .txt保険者名.Text = "デバッグ " & fc.nネットワーク関係.コンピュータ名()
                .txt記号_番号.Text = "社保-" & Replace(fc.d日付関係.時間HMS(fc.d日付関係.当日(False), False), ":", "")
                .date資格取得年月日._My日付 = fc.d日付関係.月初(fc.d日付関係.当日(False))
                .date有効期限._My日付 = Nothing
                .rdo本人.Checked = True
                ' Calling the 本人/家族 handler directly fills 給付割合, since setting Checked in code
                ' does not go through the Click handler.
                Me.クライアントForm_grp本人_家族Click(.rdo本人, e)

            ElseIf sender.Equals(.rdo国保) AndAlso .rdo国保.Checked Then
                .txt保険者番号.Text = "140102"
                .txt保険者名.Text = "デバッグ " & fc.nネットワーク関係.コンピュータ名()
                .txt記号_番号.Text = "国保-" & Replace(fc.d日付関係.時間HMS(fc.d日付関係.当日(False), False), ":", "")
                .date資格取得年月日._My日付 = fc.d日付関係.月初(fc.d日付関係.当日(False))
                ' Expiry is set to the end of the month 23 months ahead, using 翌月または前月 and then
                ' 月末.
                .date有効期限._My日付 = fc.d日付関係.月末(fc.d日付関係.翌月または前月(fc.d日付関係.当日(False), 23))
                .rdo本人.Checked = True
                Me.クライアントForm_grp本人_家族Click(.rdo本人, e)

            ElseIf sender.Equals(.rdo後期) AndAlso .rdo後期.Checked Then
                .txt保険者番号.Text = "39140102"
                .txt保険者名.Text = "デバッグ " & fc.nネットワーク関係.コンピュータ名()
                .txt記号_番号.Text = "後期-" & Replace(fc.d日付関係.時間HMS(fc.d日付関係.当日(False), False), ":", "")
                .date資格取得年月日._My日付 = fc.d日付関係.月初(fc.d日付関係.当日(False))
                .date有効期限._My日付 = fc.d日付関係.月末(fc.d日付関係.翌月または前月(fc.d日付関係.当日(False), 23))
                .rdo高齢一.Checked = True
                Me.クライアントForm_grp本人_家族Click(.rdo高齢一, e)

            ElseIf sender.Equals(.rdo退職者) AndAlso .rdo退職者.Checked Then
                .txt保険者番号.Text = "67140102"
                .txt保険者名.Text = "デバッグ " & fc.nネットワーク関係.コンピュータ名()
                .txt記号_番号.Text = "後期-" & Replace(fc.d日付関係.時間HMS(fc.d日付関係.当日(False), False), ":", "")
                .date資格取得年月日._My日付 = fc.d日付関係.月初(fc.d日付関係.当日(False))
                .date有効期限._My日付 = fc.d日付関係.月末(fc.d日付関係.翌月または前月(fc.d日付関係.当日(False), 23))
                .rdo本人.Checked = True
                Me.クライアントForm_grp本人_家族Click(.rdo本人, e)
            End If
        End With
    End Sub
End Class
