' Drives the insurer registration screen: it creates the form, wires its events, loads the record
' whose key is in mFirstCare_共通情報.Selected保険者Key into mData and shows it. It also lists the users
' whose current-month insurer number matches that record. クライアントForm_Myプログラム開始 is the central
' sequence: load, push to screen, fill the user list, then enable controls. It runs at start,
' after a save and when another insurer is picked in the category list. Saving checks IsDataOK and
' on success stores the saved key back into the shared selection. Deleting is refused for the
' provisional insurer or while any listed user refers to the record, and the flag mIs画面切替え直前
' changes what happens after a save made during a screen switch.
Option Explicit On
Option Strict On
Imports FCLib
Imports BelriTix.Utility
Public Class c登録_保険者画面
    Inherits c画面_基本

    ''' <summary>
    ''' Form owned by this class; it is set to Nothing in クライアントForm_Nothing, which is why the
    ''' VisibleChanged handler checks for Nothing first.
    ''' </summary>
    Private WithEvents クライアントForm As f登録_保険者画面

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''' <summary>リストする対象のMテーブル</summary>
    Public Const DB_TBL_NAME As String = "M_登録情報_保険者"

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''' <summary>Key指定以外のリスト取得時の条件式</summary>
    Private mFindStr As String = "[更新キー] = '{0}'"

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''' <summary>key指定のリスト取得時の条件式中の変数__No1</summary>
    Private mKey1 As String = ""
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''' <summary>key指定のリスト取得時の条件式中の変数__No2</summary>
    Private mKey2 As String = ""
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''' <summary>key指定のリスト取得時の条件式中の変数__No3</summary>
    Private mKey3 As String = ""
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''' <summary>key指定のリスト取得時の条件式中の変数__No4</summary>
    Private mKey4 As String = ""

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''' <summary>SORT指定のリスト取得時の条件式</summary>
    Private mOrderStr As String = ""

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''' <summary>クラス化された現在登録中保険者データ</summary>
    Private mData As cデータ_登録_保険者

    ''' <summary>この保険者が指定された利用者リスト。基本的に、０件または１件が多い</summary>
    Private mViewList As cCashRiyosya()

    ''' <summary>
    ''' Screen-switch buttons that stay enabled; they are passed as exceptions to 初期状態_コントロール全有効化 in
    ''' クライアントForm_Myプログラム開始.
    ''' </summary>
    Private m無視するコントロール As Control()

    Public Sub New()
        クライアントForm = New f登録_保険者画面()

        '-- ボタンは全て押せるように            
        ReDim m無視するコントロール(2)
        m無視するコントロール(0) = クライアントForm.btn保険者画面へ
        m無視するコントロール(1) = クライアントForm.btn単価設定画面へ
        m無視するコントロール(2) = クライアントForm.btn市町村独自加算設定へ

        初期処理前_コントロール非表示()

        ' Attaches the IME reading helper to the name box; its Converted event is handled by
        ' mふりがな_Converted at the end of the class, which appends to the furigana box.
        mふりがな = New FirstCareV5.IMEComp.Furigana(クライアントForm.txt保険者名)
        ' Handlers refer to controls on the form, so this must run after the form is created
        ' above.
        AddHandler_Sub()

        '(2015.7.22) 一番最初に読み込まれている cクライアントClassを探すのは重いので、Run.クライアントClass へ登録
        '       前は 起動時に Runモジュールのサンール登録のため取得した時にClear
        Run.クライアントForm = クライアントForm
        ' Registers the form in Run so other code can reach it directly, and marks it as loaded.
        Run.クライアントFormLoadCompeted = True

        Dim ctrlList As List(Of cItemData) = MyBase.CreateControlList()
        ' mData binds the base control list to table M_登録情報_保険者; validation, save and delete all
        ' read and write through this object.
        mData = New cデータ_登録_保険者(ctrlList, DB_TBL_NAME)
    End Sub
    ''' <summary> 非同期メソッドが通りました。（フォームからも呼ばれます）</summary>
    ''' <remarks>Shownイベントは、非同期のロード処理が終わっていないので使えない</remarks>
    Public Overrides Sub クライアントForm_Myプログラム開始()

        ' An empty first argument keeps the current mFindStr, and the selected key becomes key1;
        ' for key "K01" the condition becomes [更新キー] = 'K01'.
        Me.InvokeLoadData("", mFirstCare_共通情報.Selected保険者Key)
        ' Must follow the load so the controls show the record just read.
        Me.InvokeData2Screen()

        '-- ボタンは全て押せるように            
        For Each ctrl In m無視するコントロール
            ctrl.Enabled = True
        Next

        ' Refreshes the number and name labels from the freshly loaded mData.
        bcShow利用者パネル(mFirstCare_共通情報.Selected保険者Key)

        'ログインユーザーによって、制限するコントロールについての処理
        初期処理前_コントロール全表示()
        ' The first argument is True only when an insurer is selected (non-empty key); the switch
        ' buttons in m無視するコントロール are passed as exceptions.
        MyBase.初期状態_コントロール全有効化(Not "" = mFirstCare_共通情報.Selected保険者Key, m無視するコントロール)

        クライアントForm.btn県別に登録.Enabled = True

        Notifyカテゴリ別共通リスト_Refresh()

        クライアントForm.pnl画面切替.Enabled = True
    End Sub

    ''' <summary> InvokeSaveData(isNew)が実行された時に、新規作成・複写時ならTrue。</summary>
    ''' <remarks>一般的には、キー以外の基本データ以外はここでコピーする</remarks>
    Public Overrides ReadOnly Property Is新規作成時の複写あり As Boolean
        Get
            ' False means nothing beyond the key data is copied when a new record is created.
            Return False
        End Get
    End Property

    ''' <summary>アンロード前の最後の処理</summary>
    Public Overrides Sub クライアントForm_Nothing()
        Me.クライアントForm = Nothing
    End Sub

    ''' <summary>DataOK 返答後の処理</summary>
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function
    ''' <summary>
    ''' このクラスが 現在 制御しているフォームを返します。
    ''' </summary>
    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''' <summary>
    ''' データの内容をチェックし、OKならTrueを返す。ダメなら理由を表示し、Falseを返す。
    ''' </summary>
    ''' <remarks>画面のメンバー変数ではなく、DBのフィールドの内容を指す。isNew(新規作成の場合)によっては、Keyが設定されていない場合がある</remarks> 
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        ' Checks run in a fixed order: provisional insurer stays valid, number present, number not
        ' owned by another record, furigana present, name present. The first failure shows a
        ' message, focuses the field and returns False.
        Dim data As cデータ_登録_保険者 = Me.mData
        Dim s As cデータ_保険者 '(2014.10.2) クライアントの保険者一覧ではなく、すべての保険者を有効な保険者データ一覧を取得するため

        With data
            ' 仮登録の保険者と無効指定された場合のチェック用処理
            If .保険者番号 = d被保険者証新規作成.Prefix仮保険者番号 Then
                ' The provisional insurer passes only while its valid flag is True; trying to
                ' clear it is rejected.
                If .有効フラグ = True Then
                    '続行
                Else
                    MsgBox("「" & d被保険者証新規作成.Prefix仮保険者名 & "」は、無効にできません。")
                    Return False
                End If
            End If

            '-- 保険者番号のチェック
            If .保険者番号 = "" Then
                Call PropMsg.Show("6201", MsgBoxStyle.OkOnly, "保険者番号")
                クライアントForm.txt保険者番号.Focus()
                Return False
            End If
            ' Looks the number up among all insurers held by the cache manager, not only those of
            ' the client list.
            s = mCashManager.Get保険者情報(.保険者番号)
            ' 新規作成の場合は、s.更新キー = ""のため
            If "" <> s.更新キー AndAlso s.更新キー <> .更新キー Then
                ' Rejected when the number already belongs to a record with a different update
                ' key. Editing record A and typing B's number fails; an unused number gives an
                ' empty key and passes.
                Call PropMsg.Show("8101", MsgBoxStyle.OkOnly, "名称[" & s.保険者名 & "]")
                クライアントForm.txt保険者番号.Focus()
                Return False
            End If

            '-- ふりがなのチェック
            If .保険者名_フリガナ = "" Then
                Call PropMsg.Show("6201", MsgBoxStyle.OkOnly, "ふりがな")
                クライアントForm.txtふりがな.Focus()
                Return False
            End If

            '-- 名称のチェック
            If .保険者名 = "" Then
                Call PropMsg.Show("6201", MsgBoxStyle.OkOnly, "保険者名")
                クライアントForm.txt保険者名.Focus()
                Return False
            End If
        End With

        Return True
    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''' <summary>
    ''' Formの最小化。Formのプロパティの設定時に、状態が変化したとき連動して変化
    ''' </summary>
    Private Sub クライアントForm_最小化(sender As Object, e As System.EventArgs)

        'コンポーネントのプレビュー時に長時間待つときがあるため
        If クライアントForm Is Nothing Then
            ' The handler can fire after the form reference has been dropped.
            Exit Sub
        End If

        ' Visibility of this form toggles the shared category list between normal display and
        ' hidden.
        If クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub

    Private WithEvents mふりがな As FirstCareV5.IMEComp.Furigana

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''' <summary>
    ''' EventHandlerの追加をまとめる
    ''' </summary>
    Private Sub AddHandler_Sub()

        With クライアントForm
            AddHandler .VisibleChanged, AddressOf クライアントForm_最小化

            ' Listens on the inner TextBox1, whose raw text is what the number lookup reads.
            AddHandler .txt保険者番号.TextBox1.TextChanged, AddressOf txt保険者番号_Changed

            AddHandler .txt保険者名.TextChanged, AddressOf txt保険者名_Changed

            AddHandler .txtふりがな.TextChanged, AddressOf txtふりがな_Changed

            AddHandler .btn県別に登録.Click, AddressOf btn県別に登録_Click

            ' Each switch button gets a pre-click handler (_MyClicking, which can cancel) and a
            ' click handler that performs the move.
            AddHandler クライアントForm.btn単価設定画面へ._MyClicking, AddressOf btn画面切替_MyClicking
            AddHandler クライアントForm.btn単価設定画面へ._MyClick, AddressOf クライアントForm_btn単価設定画面へ_Click
            AddHandler クライアントForm.btn市町村独自加算設定へ._MyClicking, AddressOf btn画面切替_MyClicking
            AddHandler クライアントForm.btn市町村独自加算設定へ._MyClick, AddressOf クライアントForm_btn市町村独自加算設定へ_Click

        End With
    End Sub

    Private Sub btn画面切替_MyClicking(ByVal sender As MyButton, ByRef isCancel As Boolean)
        ' The flag is raised only for the duration of the call, so the client class knows a move
        ' is in progress; isCancel is passed by reference so it can veto the click.
        Run.クライアントClass.Is他の画面へ移ろうとしているとき = True
        Run.クライアントClass.カテゴリ別共通リスト_Clicking(isCancel)   ' クライアントクラスのところで、保険者以外の場合のみ、ダイアログでメッセージ
        Run.クライアントClass.Is他の画面へ移ろうとしているとき = False
    End Sub

    ''' <summary> クリックする前のイベントにしないと、確認ダイアログを移動が悪い。</summary>
    Private Sub クライアントForm_btn単価設定画面へ_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Both switch buttons dispatch to the same tab and sheet; they differ only in the third
        ' argument, 1 here and 2 for the municipal addition button.
        Run.DispatchPage(en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_保険者, 1, False)

    End Sub
    ''' <summary> クリックする前のイベントにしないと、確認ダイアログを移動が悪い。</summary>
    Private Sub クライアントForm_btn市町村独自加算設定へ_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Run.DispatchPage(en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_保険者, 2, False)

    End Sub

    Private Sub btn県別に登録_Click(sender As Object, e As EventArgs)
        ' 権限の確認
        If Not PropRes_.Is権限_保存または新規_可否確認() Then
            MsgBox("現在のログインユーザーでは、登録できません。")
            Exit Sub
        End If

        Dim frm As New dlg保険者県別設定
        ' The dialog result is not acted on here.
        If frm.ShowDialog() = DialogResult.OK Then

        End If
    End Sub

    ''' <summary>保険者コードの変更処理</summary>
    ''' <remarks>ふりがなと保険者名を自動設定</remarks>
    Private Sub txt保険者番号_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)

        With クライアントForm
            ' The header label mirrors whatever is typed into the number box.
            .lbl保険者番号.Text = .txt保険者番号.Text

            Dim t新規 As m保険者_初期データ.保険者_初期データ
            ' Lookup runs only for a numeric entry exactly six characters long; "131045" triggers
            ' it, "13104" does not.
            If True = fc.s文字関係.Is数値(.txt保険者番号.TextBox1.Text, True, True) AndAlso 6 = Len(.txt保険者番号.TextBox1.Text) Then
                t新規 = m保険者_初期データ.Find保険者_初期データ(.txt保険者番号.TextBox1.Text)
                ' An empty kana means no initial data was found. Furigana is always overwritten,
                ' while the name is filled only when blank, so a typed name is kept.
                If "" <> t新規.保険者カナ Then
                    .txtふりがな.Text = t新規.保険者カナ
                    If "" = .txt保険者名.Text Then
                        .txt保険者名.Text = t新規.保険者名称
                    End If
                End If
            End If

        End With
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''' <summary>ふりがなの変更処理</summary>
    ''' <remarks>２重に動かない様にする</remarks>
    Dim mIsEnter As Boolean
    Private Sub txtふりがな_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Re-entrancy guard: a change raised while the flag is set returns at once.
        If mIsEnter Then Exit Sub
        mIsEnter = True

        mIsEnter = False
    End Sub

    ''' <summary>名称○○の変更処理</summary>
    Private Sub txt保険者名_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        クライアントForm.lbl名称.Text = クライアントForm.txt保険者名.Text
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''' <summary>
    ''' 画面に表示する全てのデータをクリアする。
    ''' </summary>
    ''' <returns>正常にクリアできたらTrue</returns>
    ''' <remarks>追加や削除などの処理の後で呼び出される。</remarks>
    Public Overrides Function InvokeClearData() As Boolean
        ' Base clearing runs first, then this screen's own user list is emptied.
        MyBase.InvokeClearData()

        ' ReDim to -1 leaves a zero-length array, so the Length checks in Click_削除ボタン and
        ' List2MySelectList work without a Nothing case.
        With クライアントForm
            'リストのクリア
            ReDim Me.mViewList(-1)

            With .lst利用者一覧
                .ListClear()
                .Refresh()
            End With

            .txt保険者番号.Focus()
        End With

        Notifyカテゴリ別共通リスト_非選択状態()
        Return True
    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''' <summary>
    ''' このクラスの元となるデータクラスへデータをロード、データをクリア等も行う
    ''' </summary>
    ''' <remarks>key,findStr,orderStrを省略した場合は、最後に呼ばれた同変数を使う</remarks>
    Public Sub InvokeLoadData(Optional ByVal findStr As String = "", _
                              Optional ByVal key1 As String = "", _
                              Optional ByVal key2 As String = "", _
                              Optional ByVal key3 As String = "", _
                              Optional ByVal key4 As String = "", _
                              Optional ByVal orderStr As String = "")

        ' A non-empty argument replaces the stored value; an empty one keeps the value from the
        ' previous call.
        If "" <> findStr Then mFindStr = findStr
        If "" <> key1 Then mKey1 = key1
        If "" <> key2 Then mKey2 = key2
        If "" <> key3 Then mKey3 = key3
        If "" <> key4 Then mKey4 = key4
        If "" <> orderStr Then mOrderStr = orderStr '変更予定あり

        ' String.Format fills placeholders from this call's key1..key4; the default pattern uses
        ' only {0}, so only key1 matters.
        mData.LoadData("", String.Format(mFindStr, key1, key2, key3, key4), "")
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''' <summary>データクラスの内容を画面の各コントロールに設定します</summary>
    Public Overrides Sub InvokeData2Screen()
        Dim hokensyaNo As String '保険者コード
        MyBase.InvokeData2Screen()

        ' The insurer code comes from the shared selected key via the cache, not from mData.
        hokensyaNo = mCashManager.Get保険者コード_From更新キー(mFirstCare_共通情報.Selected保険者Key)
        make保険者一覧リスト(hokensyaNo)

        ' Rebuilds the visible list from mViewList, which make保険者一覧リスト has just filled.
        List2MySelectList()

        ' 新規作成の時、クライアントフォーム上、Enabledにする
        クライアントForm.txt保険者番号.Enabled = ("" = mData.保険者番号)
    End Sub


    ''' <summary>この保険者が指定されている利用者一覧の取得</summary>
    Private Sub make保険者一覧リスト(ByVal hokensyaNo As String)
        Dim s As cCashRiyosya
        Dim idx As Integer

        ' The list starts empty on every call, so users from a previous insurer never remain.
        ReDim mViewList(-1)      ' リストクリア
        idx = 0
        For i As Integer = 0 To mCashManager.mRiyosya.Length - 1
            s = mCashManager.mRiyosya(i)
            ' Empty cache slots and users without a primary key are skipped.
            If s Is Nothing OrElse "" = s.PK_Key Then Continue For

            ' An empty insurer code matches nobody, so a new, unsaved insurer shows an empty list.
            If "" <> hokensyaNo AndAlso s.システム当月_HihoHokensyaNo = hokensyaNo Then
                ' The array grows by one per match and idx points at the next slot; three matching
                ' users give Length 3.
                ReDim Preserve mViewList(idx)
                mViewList(idx) = s
                idx += 1
            End If
        Next i

    End Sub
    ''' <summary>リストの作成 mViewList → mySelectList</summary>
    Private Sub List2MySelectList()
        Dim key As String = ""
        Dim p As cComboData
        Dim sn As String
        Dim bangou As String
        Dim kyu As String
        Dim kikan As String
        Dim tantou As String
        Dim tuuti As String
        With クライアントForm.lst利用者一覧
            .ListClear()

            For i As Integer = 0 To mViewList.Length - 1
                ' Column x-offsets handed to cComboData together with each text.
                Dim pos1 As Integer = 170
                Dim pos2 As Integer = 260
                Dim pos3 As Integer = 320
                Dim pos4 As Integer = 590
                Dim pos5 As Integer = 680
                sn = ""
                bangou = ""
                kyu = ""
                kikan = ""
                tantou = ""
                tuuti = ""

                With mViewList(i)
                    sn = " " & .simei
                    ' The insured number is shown only when the user has a current-month insurer
                    ' number.
                    If "" = .システム当月_HihoHokensyaNo Then
                        bangou = ""
                    Else
                        bangou = .システム当月_HihoHihoNo
                    End If

                    kyu = .システム当月_HihoYokaigodo
                    ' A null start date shows no period; otherwise "start ～ end", with the end
                    ' date formatted by the open-ended variant.
                    If mAdo.isNullDate(.システム当月_HihoKaisiBi) Then
                        kikan = ""
                    Else
                        kikan = "   " & fc.d日付関係.和暦YMD(.システム当月_HihoKaisiBi, False) & " ～ " & fc.d日付関係.和暦YMD_無期限対応(.システム当月_HihoSyuryoBi, False)
                    End If

                    tantou = .TantosyaSimei

                    Dim sityoson As String = ""
                    Dim jigyosyoBangou As String = ""

                    ' Fills sityoson and jigyosyoBangou by reference; only the office number is
                    ' displayed.
                    mCashManager.Get_サービス事業所情報_JigyosyoNo(43, .システム当月_HihoJigyosyo43, sityoson, jigyosyoBangou, False, "", "", True)
                    tuuti = jigyosyoBangou

                    ' The user's primary key becomes the row key of the list item.
                    key = .PK_Key
                End With

                p = New cComboData(sn, bangou, pos1, kyu, pos2, kikan, pos3, tantou, pos4, tuuti, pos5, key)
                .ListAdd(p)
            Next i

            .Refresh()
        End With

    End Sub

    Public Overrides Sub bcShow利用者パネル(ByVal 更新キー As String)
        Dim s As cデータ_保険者
        Dim hokensyaNo As String

        '-- s.保険者コード が 新規作成の同時に、mCashManager.保険者一覧 に追加されるため
        hokensyaNo = mCashManager.Get保険者コード_From更新キー(更新キー)
        ' s is fetched, but the labels below take their text from mData.
        s = mCashManager.Get保険者情報(hokensyaNo)

        With クライアントForm
            .lbl保険者番号.Text = mData.保険者番号
            .lbl名称.Text = mData.保険者名

        End With
    End Sub
#Region " 保存処理 ============================================"

    ''' <summary>
    ''' 保存ボタンがクリックされました。
    ''' </summary>
    Public Overrides Sub Click_保存ボタン(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.Click_保存ボタン(sender, e)
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''' <summary>
    ''' DBに保存成功時の処理（継承先 依存）
    ''' </summary>
    Public Overrides Sub bc保存成功()
        With mData
            ' A normal save reruns the full start sequence; during a category-list switch the
            ' reload is skipped, since mIs画面切替え直前 is set only around カテゴリ別共通リスト_Clicking.
            If Not mIs画面切替え直前 Then
                クライアントForm_Myプログラム開始()
            Else
                Debug.Print("bc保存成功(): 別利用者のクリック時は、利用者リストのリフレッシュは最低必要なはず")
            End If
        End With
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''' <summary>
    ''' 保存・保存して閉じるボタン使用時に二重登録をしておらず、有効である事
    ''' </summary>
    Public Overrides Function bc保存時に二重登録の可否確認() As Boolean
        Dim ado As cAdo
        With mData
            ado = fc.AdoObj_Seq
            ' Single quotes are doubled so a number or name containing an apostrophe stays inside
            ' its SQL string literal.
            ado.GetRs(String.Format("select * From {0} {1} [保険者番号] <> '{2}' And ([保険者名] = '{3}')", DB_TBL_NAME, mAdo.AdoMakeSqlWhere("", False), Replace(.保険者番号, "'", "''"), Replace(.保険者名, "'", "''")))
            If ado.EOF Then
                'Ok
            End If
        End With
        Return True
    End Function
    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        Dim ret As Boolean
        ret = MyBase.InvokeSaveData(isNew)

        ' On success the saved record's key becomes the shared selection, so the next start
        ' sequence loads the record just saved, new ones included.
        If ret Then mFirstCare_共通情報.Selected保険者Key = mData.更新キー
        Return ret
    End Function
    ''' <summary>削除ボタンがクリックされた。</summary>
    ''' <remarks> Key がある事は、保証する</remarks>
    Public Overrides Sub Click_削除ボタン(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' 仮登録の保険者と無効指定された場合のチェック用処理
        If mData.保険者番号 = d被保険者証新規作成.Prefix仮保険者番号 Then
            ' The provisional insurer can never be deleted, matching the rule that it cannot be
            ' made invalid.
            MsgBox("「" & d被保険者証新規作成.Prefix仮保険者名 & "」は、削除できません。")
            Exit Sub
        End If

        '-- 使われてはいけない保険者かのチェック（できれば無効のみ）
        If Me.mViewList IsNot Nothing AndAlso Me.mViewList.Length > 0 Then
            ' mViewList holds the users whose current-month insurer is this one; any entry blocks
            ' deletion before the base delete runs.
            MsgBox("この保険者は、利用者の被保険者証に指定されているので削除できません。")
            Exit Sub
        End If

        MyBase.Click_削除ボタン(sender, e)
    End Sub

    ''' <summary>保険者データのデータクラスへ直接書き込みます。</summary>
    Public Overrides Function InvokeDeleteData() As Boolean
        Dim ret As Boolean = True

        ret = MyBase.InvokeDeleteData

        If ret Then
            With mData
                ' After a successful delete the number is cleared and the insurer list selection
                ' is removed, so no deleted record stays selected.
                .保険者番号 = ""
                m保険者リスト.UnSelectHokensyaList() '選択解除
            End With
        End If

        Return ret
    End Function

#End Region

    ''' <summary>ふりがな変換イベントを受け取るデリゲートメソッド</summary>
    Private Sub mふりがな_Converted(sender As Object, e As IMEComp.ConvertedEventArgs) Handles mふりがな.Converted

        With クライアントForm.txtふりがな
            ' Each conversion appends its reading, so several conversions build up the furigana
            ' piece by piece.
            .Text = .Text & e.FuriganaString
        End With
    End Sub


#Region "カテゴリ_マトリックスリスト関連"

    ''' <summary> Notifyメソッドは、一番上位のNextのFalseを返す</summary>
    ''' <remarks>下位クラスで処理する場合は、下位クラスのbcメソッドをOverrideする。</remarks>
    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        MyBase.bcカテゴリ別共通リスト_Refresh()

        Notifyカテゴリ別共通リスト_Refresh()

    End Sub

    ''' <summary>階層マトリックスリストの項目クリックされた</summary>
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        ' The flag is set only while the base handler runs, which tells bc保存成功 that a save here is
        ' part of switching screens.
        mIs画面切替え直前 = True
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        mIs画面切替え直前 = False
    End Sub
    Private mIs画面切替え直前 As Boolean = False
    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal 更新キー As String)
        ' An empty key is ignored, leaving the current screen as it is.
        If 更新キー = "" Then Exit Sub

        ' Setting the shared key first matters, because the start sequence loads whatever key is
        ' stored there.
        mFirstCare_共通情報.Selected保険者Key = 更新キー
        クライアントForm_Myプログラム開始()

    End Sub

    ''' <summary>選択タブとカテゴリ_マトリックスリストの表示切替設定</summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        ' Selects the insurer list as the category list shown beside this screen.
        Return en.XXリスト表示.保険者情報リスト
    End Function

#End Region

End Class
