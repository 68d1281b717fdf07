''' <summary>
''' Runs the registration screen for welfare rental equipment. It binds the form to one cデータ_登録_用具貸与
''' record, loaded by 登録コード, and moves data between screen and record through the base class's
''' hooks, IsDataOK and the save and delete overrides. Startup, a save, a category-list click and
''' the import buttons all end in クライアントForm_Myプログラム開始. That method reloads the record, rebuilds the
''' price-history grid and both start-month combos, and resets button states. Typing a 商品コード can
''' pull the product name and the prices before and from 201910 out of the cデータ_上限価格 history.
''' Is自社selected, set by the provider combo, makes 商品コード mandatory. mIs画面切替え直前 stops bc保存成功 from
''' reloading while a list click is being handled.
''' </summary>
Public Class c登録_用具貸与

    Inherits c画面_基本

    ''' <summary>
    ''' Created in New and set to Nothing by クライアントForm_Nothing. Of the handlers here, only the
    ''' VisibleChanged handler checks it for Nothing.
    ''' </summary>
    Private WithEvents クライアントForm As f登録_福祉用具画面

    Public Const DB_TBL_NAME As String = "M_登録情報_福祉用具"
    ''' <summary>
    ''' Filter template formatted by InvokeLoadData; with key1 "A001" it becomes [登録コード] = 'A001'.
    ''' </summary>
    Private mFindStr As String = "[登録コード] = '{0}'"

    ''' <summary>
    ''' Updated by InvokeLoadData only from arguments that are not empty, so earlier values survive
    ''' calls that omit them.
    ''' </summary>
    Private mKey1 As String = ""
    Private mKey2 As String = ""
    Private mKey3 As String = ""
    Private mKey4 As String = ""
    Private mOrderStr As String = ""
    ''' <summary>
    ''' The single record that every method here reads and writes; screen edits reach it through the
    ''' base class.
    ''' </summary>
    Private mData As cデータ_登録_用具貸与

    Private mViewList As cCashRiyosya()

    Private mViewGridList As cデータ_上限価格()
    Private mcGridViewBind As cGridViewBind(Of cデータ_上限価格)
    ''' <summary>
    ''' Attached to txt商品名; its Converted event feeds the kana box through mふりがな_Converted.
    ''' </summary>
    Private WithEvents mふりがな As IMEComp.Furigana

    Public Const ZEIKUBUN_KAZEI As String = "課税"
    Public Const ZEIKUBUN_HIKAZEI As String = "非課税"

    ' 価格テキストボックスの値保存用
    Private 変更前新価格 As String

    ' 画面切替え直前フラグ
    Private mIs画面切替え直前 As Boolean = False

    ' 自社のサービス実施場所の選択フラグ
    Private Is自社selected As Boolean = True
    ''' <summary>
    ''' The form must exist before the Furigana component and AddHandler_Sub, since both reach into
    ''' its controls. mData is built last, from CreateControlList.
    ''' </summary>
    Public Sub New()
        クライアントForm = New f登録_福祉用具画面
        初期処理前_コントロール非表示()
        mふりがな = New IMEComp.Furigana(クライアントForm.txt商品名)
        AddHandler_Sub()

        '開いたフォーム参照の格納（これはどこでも必要な決まり文句）-------------
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True


        ' The record is tied to the form's control list and to the table M_登録情報_福祉用具.
        mData = New cデータ_登録_用具貸与(CreateControlList, DB_TBL_NAME)

    End Sub


    ''' <summary>
    ''' Full refresh sequence: load the selected key, rebuild the history list, push data to the
    ''' screen, reveal and enable controls, apply rights to the import buttons, then clear IsUpdate
    ''' and notify the category list.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()

        ' An empty Selected福祉用具Key gives the filter [登録コード] = ''.
        InvokeLoadData(key1:=mFirstCare_共通情報.Selected福祉用具Key)

        価格設定履歴リスト表示()
        ' The history list and combos are rebuilt from the 商品コード loaded just above, before the
        ' record is pushed to the screen.
        InvokeData2Screen()

        Dim ctls As New List(Of Control)
        ctls.Add(mBtn印刷)
        ctls.Add(クライアントForm.btn新価格一括取込)
        初期処理前_コントロール全表示(ctls)


        ' True only when some equipment key is selected; it goes to 初期状態_コントロール全有効化 together with
        ' cmb事業者.
        Dim yoHojyuuRiyou As Boolean = mFirstCare_共通情報.Selected福祉用具Key <> ""

        初期状態_コントロール全有効化(yoHojyuuRiyou, New Control() {クライアントForm.cmb事業者})


        ' 「その他情報」ボタンを有効にする
        クライアントForm.My登録情報_その他情報PageButton1.Enabled = True

        ' 権限により、ボタンを無効にする（当面は上限種目月結果の取り込みだけの「使用中の利用者の画面を使うで」の扱い）
        If PropRes_.Is権限_保存または新規_可否確認() Then
            クライアントForm.btn上限一覧取り込み.Enabled = True
            クライアントForm.btn新価格一括取込.Enabled = True
        Else
            クライアントForm.btn上限一覧取り込み.Enabled = False
            クライアントForm.btn新価格一括取込.Enabled = False
        End If


        ' 下処理 （ 保存ボタンを無効にする）
        IsUpdate = False
        ' 共通リストのNotify処理（通知を送る）
        Notifyカテゴリ別共通リスト_Refresh()

    End Sub

    Public Overrides ReadOnly Property Is新規作成時の複写あり As Boolean
        Get
            Return False

        End Get
    End Property


    ''' <summary>
    ''' The VisibleChanged handler tests for this Nothing before touching the form.
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Getフォーム_クライアント = クライアントForm

    End Function

    ''' <summary>
    ''' After the base setup, fills a combo by a case-insensitive substring match on its Tag. Combos
    ''' with no Tag, or with a Tag matching neither branch, keep only what the base did.
    ''' </summary>
    Public Overrides Sub bcInitCombo(combo As ComboBox)
        MyBase.bcInitCombo(combo)

        If combo Is Nothing OrElse combo.Tag Is Nothing Then Exit Sub

        Dim tag As String = combo.Tag
        Dim Name As String = combo.Name
        Dim code As String() = Nothing

        Dim jigyosyo As cCashJigyosyo
        Dim name1 As String
        With combo
            ' Thirteen kinds. The text carries a running number and the key runs from 1001 to
            ' 1013, so the third entry stores "1003".
            If InStr(tag, "貸与品の種類", CompareMethod.Text) > 0 Then
                .Items.Clear()
                .Items.Add(New cComboData("1.車いす", "1001"))
                .Items.Add(New cComboData("2.車いす付属品", "1002"))
                .Items.Add(New cComboData("3.特殊寝台", "1003"))
                .Items.Add(New cComboData("4.特殊寝台付属品", "1004"))
                .Items.Add(New cComboData("5.床ずれ防止用具", "1005"))
                .Items.Add(New cComboData("6.体位変換器", "1006"))
                .Items.Add(New cComboData("7.手すり", "1007"))
                .Items.Add(New cComboData("8.スロープ", "1008"))
                .Items.Add(New cComboData("9.歩行器", "1009"))
                .Items.Add(New cComboData("10.歩行補助つえ", "1010"))
                .Items.Add(New cComboData("11.徘徊感知機器", "1011"))
                .Items.Add(New cComboData("12.移動用リフト", "1012"))
                .Items.Add(New cComboData("13.自動排泄処理装置", "1013"))

            ElseIf InStr(tag, "FK_サービス事業者", CompareMethod.Text) > 0 Then
                ' The own office goes in first and is preselected. The loop then adds the other
                ' offices that have a non-empty 有効フラグ and serve service 17.
                .Items.Clear()
                ' 自社を最初に出す
                If mCashManager.Get自社情報().自己_PK_事業所_17 <> "" Then
                    .Items.Add(New cComboData(mCashManager.Get自社情報.自己_事業所番号_17 & " " & mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報.自己_PK_事業所_17).GetKobetuMeisyo(17),
                                          mCashManager.Get自社情報.自己_PK_事業所_17))
                    .SelectedIndex = 0
                End If

                For Each jigyosyo In mCashManager.mJigyosyoJoho_V2
                    If jigyosyo Is Nothing Then Continue For
                    If jigyosyo.有効フラグ = "" Then Continue For
                    ' Skipped because the own office was already added as item 0.
                    If jigyosyo.PK_サービス事業者 = mCashManager.Get自社情報.自己_PK_事業所_17 Then Continue For
                    If Not jigyosyo.GetTantoService(17) Then Continue For
                    ' The office name for service 17 is preferred; 名称 is used when it is empty.
                    If jigyosyo.KobetuMeisyo(17) <> "" Then
                        name1 = jigyosyo.KobetuMeisyo(17)
                    Else
                        name1 = jigyosyo.名称
                    End If
                    .Items.Add(New cComboData(jigyosyo.事業所番号 & " " & name1, jigyosyo.PK_サービス事業者))
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order: provider, kind, kana, name, prices, product code, then tax and
    ''' ceiling. The first failure shows a message, usually focuses the field, and returns False.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean

        Dim d用具貸与 As cデータ_登録_用具貸与 = mData
        Dim d用具貸与W As cデータ_登録_用具貸与

        If d用具貸与.FK_サービス事業者 = "" Then
            PropMsg.Show("6202", , "提供事業者")
            クライアントForm.cmb事業者.Focus()
            Return False
        End If

        If d用具貸与.貸与品の種類 = "" Then
            PropMsg.Show("6202", , "貸与品の種類")
            クライアントForm.cmb貸与品の種類.Focus()
            Return False
        End If

        If d用具貸与.商品名_カナ = "" Then
            PropMsg.Show("6201", , "カナ")
            クライアントForm.txt商品名_カナ.Focus()
            Return False
        End If

        If d用具貸与.商品名 = "" Then
            PropMsg.Show("6201", , "商品名")
            クライアントForm.txt商品名.Focus()
            Return False
        End If

        ' An active record always needs the new price. Otherwise the new price is needed only when
        ' the old price is filled and 変更前新価格, the value captured by InvokeData2Screen, was not
        ' empty.
        If d用具貸与.有効フラグ = True Then
            If d用具貸与.価格_201910 = "" Then
                MsgBox("価格が入力されていません。[令和元年10月以降]")
                クライアントForm.txt新価格.Focus()
                Return False
            End If
        Else
            If Not String.IsNullOrEmpty(d用具貸与.価格) Then
                If 変更前新価格 = "" Then
                    ' nop
                Else
                    If d用具貸与.価格_201910 = "" Then
                        MsgBox("価格が入力されていません。[令和元年10月以降]")
                        クライアントForm.txt新価格.Focus()
                        Return False
                    End If
                End If
            End If
        End If

        ' Picking an old start month makes the old price mandatory.
        If Not String.IsNullOrEmpty(d用具貸与.価格適用開始年月) Then
            If d用具貸与.価格 = "" Then
                MsgBox("価格が入力されていません。[令和元年9月以前]")
                クライアントForm.txt価格.Focus()
                Return False
            End If
        End If

        ' Is自社selected comes from the provider combo handler, so 商品コード is required only when the
        ' own office is chosen.
        If Is自社selected Then
            If d用具貸与.商品コード = "" Then
                PropMsg.Show("6201", , "商品コード")
                クライアントForm.txt商品コード.Focus()
                Return False
            End If
        End If

        ' Compares the character count with the byte count. Any character that counts for more
        ' than one byte makes them differ and rejects the code.
        If Len(d用具貸与.商品コード) <> fc.s文字関係.ByteLengthFromString(d用具貸与.商品コード) Then
            MsgBox("「商品コード」は半角で入力してください。")
            クライアントForm.txt商品コード.Focus()
            Return False
        End If

        ' 商品コードは各成分0x20にできない
        If 0 < d用具貸与.商品コード.Length AndAlso
        d用具貸与.商品コード.Length = d用具貸与.商品コード.Count(Function(c As Char) CStr(c) = " ") Then

            ' Reached only for a non-empty code made wholly of spaces, such as "   ". An empty
            ' code passes this check.
            MsgBox("「商品コード」はスペース以外を入力してください。")
            クライアントForm.txt商品コード.Focus()
            Return False
        End If

        ' Unlike the checks above, this one moves no focus.
        If String.IsNullOrEmpty(d用具貸与.税区分) Then
            PropMsg.Show("6202", , "税区分")

            Return False
        End If


        ' 当社の介護保険の場合は、上限価格以下なことをチェック
        If cCashJigyosyo.Is自社_FK_事業所(17, d用具貸与.FK_サービス事業者) Then

            ' The ceiling check runs only for the own service-17 office. Substring(0, 6) keeps
            ' yyyyMM of the stored key, so "20191001" becomes "201910".
            If Not String.IsNullOrEmpty(d用具貸与.価格_201910) Then
                If Not String.IsNullOrEmpty(d用具貸与.価格適用開始年月_201910) Then
                    If Not cデータ_上限価格.Is上限価格以下(d用具貸与.商品コード,
                                                d用具貸与.価格適用開始年月_201910.Substring(0, 6), d用具貸与.価格_201910) Then

                        MsgBox("価格には、上限価格以下を設定してください。[令和元年10月以降]")
                        Return False
                    End If
                End If
            End If

            ' The old start month can also be the 6-character key "201809" from the combo;
            ' Substring(0, 6) leaves it unchanged.
            If Not String.IsNullOrEmpty(d用具貸与.価格適用開始年月) Then
                If Not cデータ_上限価格.Is上限価格以下(d用具貸与.商品コード,
                                            d用具貸与.価格適用開始年月.Substring(0, 6), d用具貸与.価格) Then

                    MsgBox("価格には、上限価格以下を設定してください。[令和元年9月以前]")
                    Return False
                End If
            End If
        End If


        If isNew Then


            ' 同一品名のデータが存在する場合にアラートを表示
            For Each d用具貸与W In mCashManager.m用具貸与List
                If d用具貸与W Is Nothing Then Continue For

                If d用具貸与W.商品名 = d用具貸与.商品名 Then
                    If MsgBox("同じ商品名の用具が他にも存在します。" & vbCr &
                                          "それでも保存しますか？" & vbCr & vbCr &
                                          "　　商品名：" & d用具貸与W.商品名, MsgBoxStyle.YesNo) =
                        MsgBoxResult.No Then

                        Return False
                    End If
                End If
            Next
        End If

        Return True
    End Function


    ''' <summary>
    ''' VisibleChanged handler: the category list is shown while the form is visible and hidden
    ''' otherwise.
    ''' </summary>
    Private Sub クライアントForm_最小化(sender As Object, e As EventArgs)
        If クライアントForm Is Nothing Then
            'Do Nothing 
        ElseIf クライアントForm.Visible = True Then
            カテゴリ別共通リスト_通常表示()

        Else
            カテゴリ別共通リスト_非表示()

        End If
    End Sub

    ''' <summary>
    ''' Both price boxes share one digit-only key filter and one text cleaner. Only the old
    ''' start-month combo recolours txt価格.
    ''' </summary>
    Private Sub AddHandler_Sub()

        With クライアントForm
            AddHandler .VisibleChanged, AddressOf クライアントForm_最小化
            AddHandler .cmb事業者.SelectedIndexChanged, AddressOf クライアントForm_cmb事業者_selectchanged
            AddHandler .btn上限一覧取り込み.Click, AddressOf クライアントForm_btn上限一覧取り込み_Click

            '20190710
            AddHandler .btn新価格一括取込.Click, AddressOf クライアントForm_btn新価格一括登録_Click
            AddHandler .txt商品コード.LostFocus, AddressOf txt商品コード_LostFocus
            AddHandler .cmb価格適用開始年月.SelectedIndexChanged, AddressOf cmb上限一覧年月_SelectedIndexChanged
            AddHandler .txt価格.KeyDown, AddressOf txtPrice_KeyDown
            AddHandler .txt新価格.KeyDown, AddressOf txtPrice_KeyDown
            AddHandler .txt価格.TextChanged, AddressOf txtPrice_TextChanged
            AddHandler .txt新価格.TextChanged, AddressOf txtPrice_TextChanged

        End With
    End Sub
    ''' <summary>
    ''' After the base clear, it empties the history list and deselects the category list. It then
    ''' reopens the provider combo and the import buttons and ends with IsUpdate cleared.
    ''' </summary>
    Public Overrides Function InvokeClearData() As Boolean
        MyBase.InvokeClearData()

        mData.商品コード = ""  '空ならSaveで無意味なDeleteがかかる（エラーは出ない）

        価格設定履歴リスト表示()
        Notifyカテゴリ別共通リスト_非選択状態()
        クライアントForm.cmb事業者.Enabled = True

        ' 下段150200
        クライアントForm.btn上限一覧取り込み.Enabled = True
        クライアントForm.btn新価格一括取込.Enabled = True

        IsUpdate = False
    End Function


    ''' <summary>
    ''' Stores the non-empty arguments, then loads with mFindStr formatted from the arguments passed
    ''' in this call.
    ''' </summary>
    Public Sub InvokeLoadData(Optional findStr As String = "",
                            Optional key1 As String = "", Optional key2 As String = "",
                            Optional key3 As String = "", Optional key4 As String = "",
                            Optional orderStr As String = "")

        If findStr <> "" Then mFindStr = findStr
        If key1 <> "" Then mKey1 = key1
        If key2 <> "" Then mKey2 = key2
        If key3 <> "" Then mKey3 = key3
        If key4 <> "" Then mKey4 = key4
        If orderStr <> "" Then mOrderStr = orderStr

        mData.LoadData("", String.Format(mFindStr, key1, key2, key3, key4), "")


    End Sub
    ''' <summary>
    ''' The provider combo stays editable only while the record has no provider. 変更前新価格 keeps the
    ''' loaded new price for IsDataOK.
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()

        MyBase.InvokeData2Screen()

        クライアントForm.cmb事業者.Enabled = ("" = mData.FK_サービス事業者)
        変更前新価格 = mData.価格_201910
    End Sub

    ''' <summary>
    ''' When the base save reports InterruptMovedNew while the user is leaving for another screen,
    ''' the form is cleared.
    ''' </summary>
    Public Overrides Sub Click_保存ボタン(sender As Object, e As EventArgs)

        MyBase.Click_保存ボタン(sender, e)

        If Is他の画面へ移ろうとしているとき AndAlso
            mClick保存ボタン_ステータス = en.保存ボタン_ステータス.InterruptMovedNew Then
            InvokeClearData()
        End If

    End Sub

    ''' <summary>
    ''' Checks rights and permission, saves pending edits, and asks for the way to create the
    ''' record. It then either builds a blank record, optionally filled from the ceiling history, or
    ''' keeps the current values as a copy.
    ''' </summary>
    Public Overrides Sub Click_新規ボタン(sender As Object, e As EventArgs)

        ' 権限を確認するサンプル事例
        If Not PropRes_.Is権限_保存または新規_可否確認() Then
            MsgBox("現在のログインユーザーでは、新規作成の権限がありません。")
            '  有効化の関数かIs許可の関数を使ってmClick保存ボタン_ステータス は1以外にしておくこと
            mClick保存ボタン_ステータス = en.保存ボタン_ステータス.Cancel
            Exit Sub
        End If

        If Not Is新規作成の許可あり Then

            mClick保存ボタン_ステータス = en.保存ボタン_ステータス.Cancel
            Exit Sub
        End If

        ' 保存操作は下処理（保存操作のみ）に任せて、以降は下処理結果により振り分ける
        '    後続のブロックでmClick保存ボタン_ステータスにより、振り分け
        '    cancelならこの中で抜ける
        '    保存OKならInvokeClearData()をして後続処理（0）だが、
        '                mClick保存ボタン_ステータスに代入（0）だけの表記で画面で振り分けるようにする
        '    保存NGのイベント発生だとcancelならスルーして後続処理
        ' 　保存NG（2）ならInvokeClearData()をして後続処理（0）


        ' 今は保存NGは必ず！処理する
        mClick保存ボタン_ステータス = en.保存ボタン_ステータス.OK
        If IsUpdate Then
            Click_保存ボタン(Nothing, Nothing)
            If mClick保存ボタン_ステータス = en.保存ボタン_ステータス.InterruptMovedNew Then
                InvokeClearData()
            End If
        End If

        ' Only OK or InterruptMovedNew lets creation continue; Cancel or an error from the save
        ' stops here.
        If mClick保存ボタン_ステータス <> en.保存ボタン_ステータス.OK AndAlso mClick保存ボタン_ステータス <> en.保存ボタン_ステータス.InterruptMovedNew Then

            Exit Sub

        End If

        Dim key As String
        Dim ToriaezuAftercare As Boolean
        key = ""
        ToriaezuAftercare = True

        m新規作成ダイアログ_Closeステータス = en.保存ボタン_ステータス.OK
        ' RadioButton2 is preselected when the current record has a 商品コード. Otherwise RadioButton1
        ' is forced and RadioButton2 is disabled.
        Dim dlg As New d新規作成_福祉用具
        If Not String.IsNullOrEmpty(mData.商品コード) Then
            dlg.RadioButton2.Checked = True
        Else
            dlg.RadioButton1.Checked = True
            dlg.RadioButton2.Enabled = False
        End If
        If dlg.ShowDialog() = DialogResult.OK Then
            If dlg.RadioButton2.Checked Then

                ToriaezuAftercare = False
            Else
                ' TextBox1 becomes the key only when it is non-empty and differs from
                ' dlg.SampleText.
                If 0 < dlg.TextBox1.Text.Length Then
                    If dlg.TextBox1.Text <> dlg.SampleText Then
                        key = dlg.TextBox1.Text
                    End If
                End If
            End If
            ' Reached only after OK; closing the dialog any other way sets the close status to
            ' Cancel and exits.
            SetForm削除ボタン(False)
        Else
            m新規作成ダイアログ_Closeステータス = en.保存ボタン_ステータス.Cancel
            Exit Sub
        End If


        ' Blank-record branch: clear, redisplay, enable all controls and lock the new, save and
        ' delete buttons.
        If ToriaezuAftercare Then
            InvokeClearData()
            InvokeData2Screen()

            初期状態_コントロール全有効化(True, Nothing)

            SetForm新規ボタン(False)
            SetForm保存ボタン(False)
            SetForm削除ボタン(False)


            ' Index 0 is the own office, because bcInitCombo adds it first whenever the own office
            ' key exists.
            If mCashManager.Get自社情報().自己_事業所番号_17 <> "" Then
                クライアントForm.cmb事業者.SelectedIndex = 0
            End If


            If key <> "" Then
                mData.商品コード = key
                クライアントForm.txt商品コード.Text = key
                ' 2019年度改定処理
                Dim list As List(Of cデータ_上限価格)
                ' The first history entry supplies the name, with 型番 appended when CheckBox1 is
                ' ticked. The 201810 entry gives the old price with start 20181001. An entry
                ' ending 999999 gives the new price, with the month plus "01", so "202104" becomes
                ' "20210401".
                list = cデータ_上限価格.価格設定履歴取得(key, False)
                If 0 < list.Count Then
                    If dlg.CheckBox1.Checked Then
                        クライアントForm.txt商品名.Text = String.Format("{0} {1}", list(0).商品名, list(0).型番)
                    Else
                        クライアントForm.txt商品名.Text = list(0).商品名
                    End If
                    For Each c As cデータ_上限価格 In list
                        Select Case c.価格適用開始年月
                            Case "201810"
                                クライアントForm.txt価格.Text = c.全国平均貸与価格
                                mData.価格適用開始年月 = "20181001"
                            Case Else
                                If c.価格適用終了年月 = "999999" Then
                                    クライアントForm.txt新価格.Text = c.全国平均貸与価格
                                    mData.価格適用開始年月_201910 = c.価格適用開始年月 & "01"
                                End If
                        End Select
                    Next
                End If
            End If

            価格設定履歴リスト表示()
        Else
            ' Copy branch: the screen values stay, 更新キー is emptied and IsUpdate is set so the copy
            ' counts as unsaved.
            Getデータ_基本().更新キー = ""

            新規作成のデータ複写後の処理()
            SetForm新規ボタン(False)
            IsUpdate = True


            ' 上段150200
            クライアントForm.cmb事業者.Enabled = True
            価格設定履歴リスト表示(True)

        End If

        '下段150200
        '    処理ボタン
        クライアントForm.btn上限一覧取り込み.Enabled = False
        クライアントForm.btn新価格一括取込.Enabled = False
        クライアントForm.Button4.Enabled = False
    End Sub

    ''' <summary>
    ''' Skipped while a category-list click is being handled, which mIs画面切替え直前 marks.
    ''' </summary>
    Public Overrides Sub bc保存成功()
        If Not mIs画面切替え直前 Then
            クライアントForm_Myプログラム開始()
        Else
            Debug.Print("bc保存成功(): 別利用者のクリック時は、利用者リストのリフレッシュは最低必要なはず")

        End If
    End Sub

    ''' <summary>
    ''' On success it remembers the saved 登録コード as the selected key, refreshes the cached equipment
    ''' list and reloads the screen.
    ''' </summary>
    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        Dim ret As Boolean = MyBase.InvokeSaveData(isNew)
        If ret Then
            mFirstCare_共通情報.Selected福祉用具Key = mData.登録コード
            m用具貸与リスト.RenewCashAnd用具貸与List(False)
            クライアントForm_Myプログラム開始()
        End If
        Return ret
    End Function


    ''' <summary>
    ''' On success it clears the code and deselects the list entry.
    ''' </summary>
    Public Overrides Function InvokeDeleteData() As Boolean
        Dim ret As Boolean = MyBase.InvokeDeleteData()
        If ret Then

            mData.登録コード = ""
            m用具貸与リスト.UnSelect用具貸与List()


        End If
        Return ret

    End Function


    ''' <summary>
    ''' Reads the ceiling history for the current 商品コード and binds it to the grid. Both combos are
    ''' rebuilt unless the caller asks to keep them.
    ''' </summary>
    Private Sub 価格設定履歴リスト表示(Optional is開始年月コンボの初期化無し As Boolean = False)

        Dim 価格設定履歴List As List(Of cデータ_上限価格)
        価格設定履歴List = cデータ_上限価格.価格設定履歴取得(mData.商品コード, False)

        If is開始年月コンボの初期化無し = False Then
            クライアントForm.txt価格.BackColor = Color.White
            create上限一覧年月(価格設定履歴List, クライアントForm.cmb価格適用開始年月, "old", mData.価格適用開始年月)
            create上限一覧年月(価格設定履歴List, クライアントForm.cmb新価格適用開始年月, "new", mData.価格適用開始年月_201910)
        End If

        With クライアントForm.grid価格履歴
            .AutoGenerateColumns = False
            .DataSource = 価格設定履歴List

            ' ソート記号を消す
            .CurrentCell = Nothing
        End With
    End Sub
    ''' <summary>
    ''' Always starts with a blank item. The "old" type keeps months before 201910, and the string
    ''' compare works because yyyyMM is fixed width; "new" keeps the rest. Keys are yyyyMM plus
    ''' "01".
    ''' </summary>
    Private Sub create上限一覧年月(baseList As List(Of cデータ_上限価格), ctl As ComboBox, type As String, selYM As String)

        With ctl
            .Items.Clear()
            .Items.Add(New cComboData("", ""))

            For Each d As cデータ_上限価格 In baseList
                Select Case type
                    Case "old"
                        If d.価格適用開始年月 < "201910" Then
                            .Items.Add(New cComboData(replace上限一覧年月テキスト(d.価格適用開始年月), d.価格適用開始年月 & "01"))   'キーは第1週
                        End If
                    Case "new"
                        If d.価格適用開始年月 >= "201910" Then
                            .Items.Add(New cComboData(replace上限一覧年月テキスト(d.価格適用開始年月), d.価格適用開始年月 & "01"))   'キーは第1週
                        End If
                    Case Else
                        .Items.Add(New cComboData(replace上限一覧年月テキスト(d.価格適用開始年月), d.価格適用開始年月 & "01"))   'キーは第1週
                End Select
            Next
            ' Every type but "new" ends with a 201809 item whose key is just "201809", shown with
            ' the 以前 suffix.
            If type <> "new" Then
                .Items.Add(New cComboData(replace上限一覧年月テキスト("201809"), "201809"))   'キーは第1週
            End If


            ' Finds the item by display text, so selYM "20181001" matches the item built from
            ' "201810". When no item matches, FindStringExact returns -1 and nothing is selected.
            .SelectedIndex = .FindStringExact(replace上限一覧年月テキスト(selYM))
        End With
    End Sub
    ''' <summary>
    ''' Turns a value starting with yyyyMM into era year-month text through 和暦YM on the 1st of that
    ''' month. An empty or blank value gives "", and "201809" gets the 以前 suffix.
    ''' </summary>
    Private Function replace上限一覧年月テキスト(val As String) As String
        Dim s和暦年月 As String
        If val.Trim = "" Then
            replace上限一覧年月テキスト = ""
        Else
            Select Case val
                Case "201809"
                    s和暦年月 = fc.d日付関係.和暦YM(DateJp.CDate(val.Substring(0, 4) & "/" & val.Substring(4, 2) & "/01"), False)
                    replace上限一覧年月テキスト = s和暦年月 & "以前"
                Case Else
                    s和暦年月 = fc.d日付関係.和暦YM(DateJp.CDate(val.Substring(0, 4) & "/" & val.Substring(4, 2) & "/01"), False)
                    replace上限一覧年月テキスト = s和暦年月
            End Select
        End If
    End Function

    ''' <summary>
    ''' Appends to the kana box, so each conversion adds its reading after the existing text.
    ''' </summary>
    Private Sub mふりがな_Converted(sender As Object, e As IMEComp.ConvertedEventArgs) Handles mふりがな.Converted
        With クライアントForm.txt商品名_カナ
            .Text &= e.FuriganaString
        End With
    End Sub

    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        MyBase.bcカテゴリ別共通リスト_Refresh()
        Notifyカテゴリ別共通リスト_Refresh()

    End Sub

    ''' <summary>
    ''' The flag is raised only for the base call, so a save triggered inside it makes bc保存成功 skip
    ''' its reload.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        mIs画面切替え直前 = True
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)    ' NOPだが念の為の呼び出し
        mIs画面切替え直前 = False

    End Sub
    ' カテゴリ別共通リストで選択されたデータの変更通知を受ける
    Public Overrides Sub カテゴリ別共通リスト_Click(更新キー As String)


        ' An empty key is ignored. Any other key becomes the selection and reloads the screen.
        If 更新キー = "" Then
            ' NOP
        Else
            mFirstCare_共通情報.Selected福祉用具Key = 更新キー
            クライアントForm_Myプログラム開始()
        End If

    End Sub
    ''' <summary> 事業所選択変更時の処理 </summary>
    Private Sub クライアントForm_cmb事業者_selectchanged(sender As Object, e As EventArgs)
        ' Choosing the own office tints 商品コード green and sets Is自社selected for IsDataOK. Choosing
        ' any other office resets both, and with no selection neither changes.
        With クライアントForm
            If .cmb事業者.SelectedItem IsNot Nothing Then
                If mCashManager.Get自社情報().自己_PK_事業所_17 = CType(.cmb事業者.SelectedItem, cComboData).内部キー Then
                    .txt商品コード.BackColor = Color.FromArgb(&HE8, &HFF, &HE8)
                    Is自社selected = True
                Else
                    .txt商品コード.BackColor = Color.White
                    Is自社selected = False
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' After OK, PrintDataListOfList is replaced by a new empty list, so Show receives 0 and -1.
    ''' </summary>
    Public Overrides Function InvokePrintData() As Boolean

        Dim dlg As New Dlg印刷_用具貸与情報
        If dlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then

            m印刷処理.PrintDataListOfList = New Generic.List(Of Generic.List(Of c印刷_Cell))

            Dim frm As New c印刷プレビュー(en.印刷_方向.横, "用具貸与情報一覧")
            frm.Show(0, m印刷処理.PrintDataListOfList.Count - 1)

            dlg.Close()
        End If
        dlg.Dispose()

    End Function

    ''' <summary>
    ''' Tells the base class which category list to display for this screen.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.福祉用具貸与リスト
    End Function

    Public Overrides Sub Event_値変更(sender As Object, e As EventArgs)

        MyBase.Event_値変更(sender, e)
        If IsUpdate Then
            ' 上限一覧を取り込んだ値に変更された場合、そこで「取消」になれば孤立データが残るので
            ' 保存されるまでは無効にしておく
            クライアントForm.btn上限一覧取り込み.Enabled = False
            クライアントForm.btn新価格一括取込.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Acts only when the typed code differs from mData. Both start months are then reset and the
    ''' history is rebuilt, even when the code was cleared.
    ''' </summary>
    Private Sub txt商品コード_LostFocus(sender As Object, e As EventArgs)

        If クライアントForm.txt商品コード.Text = mData.商品コード Then
            ' 値変更なし
        Else
            ' データクラスに代入
            mData.商品コード = クライアントForm.txt商品コード.Text
            mData.価格適用開始年月 = ""
            mData.価格適用開始年月_201910 = ""

            If mData.商品コード = "" Then


            Else

                ' 上限一覧から取り込み確認
                Dim price As List(Of cデータ_上限価格)
                ' Both prices are written after the loop, so a price with no matching history
                ' entry ends up as "".
                price = cデータ_上限価格.価格設定履歴取得(mData.商品コード, False)
                If 0 < price.Count Then
                    If MsgBox("貸与価格の上限一覧から商品名、価格を引き込みますか？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                        クライアントForm.txt商品名.Text = price(0).商品名
                        Dim 価格 As String = ""
                        Dim 新価格 As String = ""
                        For Each c As cデータ_上限価格 In price
                            Select Case c.価格適用開始年月
                                Case "201810"
                                    価格 = c.全国平均貸与価格
                                    mData.価格適用開始年月 = "20181001"
                                Case Else
                                    If c.価格適用終了年月 = "999999" Then
                                        新価格 = c.全国平均貸与価格
                                        mData.価格適用開始年月_201910 = c.価格適用開始年月 & "01"
                                    End If
                            End Select
                        Next


                        クライアントForm.txt価格.Text = 価格
                        クライアントForm.txt新価格.Text = 新価格
                    Else

                    End If
                End If
            End If
            価格設定履歴リスト表示()
        End If

    End Sub

    ''' <summary>
    ''' Pending edits are saved first. Cancel or Errorr stops the import, and OK or
    ''' InterruptMovedNew reloads or clears before the dialog opens.
    ''' </summary>
    Private Sub クライアントForm_btn上限一覧取り込み_Click(sender As Object, e As EventArgs)

        ' 状態によって、続行をストップさせる可能性
        If IsUpdate Then
            Click_保存ボタン(Nothing, Nothing)
            If mClick保存ボタン_ステータス = en.保存ボタン_ステータス.InterruptMovedNew Then
                InvokeClearData()
            ElseIf mClick保存ボタン_ステータス = en.保存ボタン_ステータス.OK Then
                クライアントForm_Myプログラム開始()
            ElseIf mClick保存ボタン_ステータス = en.保存ボタン_ステータス.Cancel OrElse
                mClick保存ボタン_ステータス = en.保存ボタン_ステータス.Errorr Then
                ' 以降の処理は中断する
                Exit Sub
            End If
        End If

        Dim dlg As New Dlg上限価格一覧取込
        dlg.ShowDialog()

        クライアントForm_Myプログラム開始()
    End Sub

    ''' <summary>
    ''' Today's date, formatted yyyyMMdd, goes to the batch screen with the login user. Afterwards
    ''' the master is reloaded in master mode and the equipment list is refreshed.
    ''' </summary>
    Private Sub クライアントForm_btn新価格一括登録_Click(sender As Object, e As EventArgs)

        Dim d As String = Date.Now.ToString("yyyyMMdd")

        ' バッチ起動画面を読み込み（いつもの）
        Dim dlg As New 一括登録ツール.福祉用具貸与品情報画面(PropRes.LoginUserId, d)

        dlg.StartPosition = FormStartPosition.CenterParent
        dlg.ShowDialog()

        ' マスターモードで再読み込み
        Dim IsMaster As Boolean = True
        mCashManager.Reload福祉用具マスター専用(IsMaster, #1/1/1901#)
        m用具貸与リスト.RenewCashAnd用具貸与List(False)

    End Sub
    ''' <summary>
    ''' Shared only by the old start-month combo. txt価格 turns green when the selected item's
    ''' ToString is not empty and white for the leading blank item.
    ''' </summary>
    Private Sub cmb上限一覧年月_SelectedIndexChanged(sender As Object, e As EventArgs)

        Dim cmb As ComboBox = CType(sender, ComboBox)

        With クライアントForm.txt価格
            If cmb.SelectedItem.ToString = "" Then
                .BackColor = Color.White
            Else
                .BackColor = Color.FromArgb(&HE8, &HFF, &HE8)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Allows digits without Shift, keypad digits, Backspace, Delete, the Left and Right arrows,
    ''' and Ctrl+C/V/X/A; every other key press is suppressed. Ctrl+A selects all the text here.
    ''' </summary>
    Private Sub txtPrice_KeyDown(sender As Object, e As KeyEventArgs)
        ' 入力を許可するキー入力を判定する

        ' 数字の入力を許可する
        Dim IsCancel As Boolean = True
        Dim テキストボックス As TextBox = CType(sender, TextBox)

        Select Case e.KeyCode
            Case Keys.D0 To Keys.D9      ' 数字キーの判定
                If e.Shift = False Then
                    IsCancel = False
                End If
            Case Keys.NumPad0 To Keys.NumPad9 ' テンキーの判定
                IsCancel = False
            Case Keys.Back  ' バックスペースキーの判定
                IsCancel = False
            Case Keys.Delete ' デリートキーの判定
                IsCancel = False
            Case Keys.Left, Keys.Right  ' 左右矢印キーの判定
                IsCancel = False
            Case Keys.C, Keys.V, Keys.X   ' コントロール+V, コントロール+C, コントロール+X の判定
                If e.Control = True Then
                    IsCancel = False
                End If
            Case Keys.A   ' コントロール+A の判定
                If e.Control = True Then
                    テキストボックス.SelectionStart = 0
                    テキストボックス.SelectionLength = テキストボックス.Text.Length
                    IsCancel = False
                End If
        End Select

        ' キーの押下を無効にする
        e.SuppressKeyPress = IsCancel
    End Sub

    ''' <summary>
    ''' Removes anything outside "0" to "9", which catches pasted text, so "1,200" becomes "1200"
    ''' with the caret moved to the end. The rewrite raises TextChanged again, but that pass finds
    ''' only digits and changes nothing.
    ''' </summary>
    Private Sub txtPrice_TextChanged(sender As Object, e As EventArgs)

        Dim txt As TextBox = CType(sender, TextBox)

        Dim saveStr As String = ""
        Dim cut As Boolean = False
        For i As Integer = 1 To txt.Text.Length
            Dim c As String = Mid(txt.Text, i, 1)
            Select Case c
                Case "0" To "9"
                    ' NOP
                Case Else
                    cut = True
                    Continue For ' ここで次に行く
            End Select

            saveStr &= c
        Next

        If cut Then
            txt.Text = saveStr
            txt.SelectionStart = txt.Text.Length
        End If

    End Sub

End Class
