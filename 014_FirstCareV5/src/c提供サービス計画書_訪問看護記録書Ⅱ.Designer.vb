Imports FCLib

'説明：このフォームから呼び出すクラス
Public Class c提供サービス計画書_訪問看護記録書Ⅱ
    Inherits c提供サービス計画_訪問看護Renew_画面_基本Class


    Private m印刷処理クラス As Abstract提供サービス計画書_印刷_訪問看護_指示書以降
    Private MyList As New List(Of cデータ_提供サービス計画書_訪問看護記録書Ⅱ)
    Private WithEvents クライアントForm As f提供サービス計画書_訪問看護記録書Ⅱ
    Protected Overrides Sub Create印刷処理クラスインスタンス()
        MyList.Clear()
        Dim a As cデータ_基本
        For Each a In mViewList
            MyList.Add(a)
        Next

        m印刷処理クラス = New c提供サービス計画書_印刷_訪問看護_指示書以降_記録書Ⅱ(クライアントForm, _
                                                   mFirstCare_共通情報.Selected利用者Key, _
                                                   mKihonList, _
                                                   mSelIndex, _
                                                   mData, _
                                                   mData.記録書Ⅱ番号, _
                                                   "訪問看護記録書Ⅱ", _
                                                   mShizisyoList, _
                                                   MyList.ToArray, _
                                                   mTelriviaModule.m提供計画書_記録書ⅡSelectedKey)
    End Sub
    Protected Overrides ReadOnly Property 印刷処理クラス As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property
    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(sender As Object, e As EventArgs)
    End Sub
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub
    Public Overrides ReadOnly Property 画面_提供_Form As Form
        Get
            Return クライアントForm
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_提供_利用者パネル As My利用者パネル
        Get
            Return クライアントForm.My利用者パネル1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_提供_DataSelectList As ComboBox
        Get
            Return クライアントForm.cmb記録書Ⅱリスト
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_提供_Pagebuttons As My提供サービス計画書ページ切り替え_訪問看護
        Get
            Return クライアントForm.My提供サービス計画書ページ切り替え_訪問看護1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_cmb対象年月 As ComboBox
        Get
            Return クライアントForm.cmb対象年月
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_指示期間ラベル As Label
        Get
            Return クライアントForm.lbl指示期間_表示用
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_指示書種類ラベル As Label
        Get
            Return クライアントForm.lbl指示書種類_表示用
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_区分ラベル As Label
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 作成者1コンボボックス As ComboBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 作成者2コンボボックス As ComboBox
        Get
            Return Nothing
        End Get
    End Property
    Public Sub New()
        mSelIndex = mBrivariaModule.m提供計画書_記録書ⅡSelectedIndex

        クライアントForm = New f提供サービス計画書_訪問看護記録書Ⅱ
        クライアントForm.My訪問看護記録書Ⅱ_提供S計画.s_InitPanel(My訪問看護記録書Ⅱ.en画面.提供サービス計画)
        '無視するコントロールを設定 2010/02/20 
        ReDim m無視するコントロール(0)
        m無視するコントロール(0) = 画面_提供_Pagebuttons      'タブ切り替えは無視
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Dim mコントロールList = CreateControlList()
        bcInitCombo(クライアントForm.cmb対象年月)

        '② MyPanel内のコントロールリストを生成
        Dim mList As ArrayList = クライアントForm.My訪問看護記録書Ⅱ_提供S計画.f_GetControlList()

        Dim TagName As String
        For Each c As Control In mList
            TagName = fc.s文字関係.Null2String(c.Tag)
            AddControl_List(c, TagName, mコントロールList)
        Next
        '⑥ デフォルト項目定義
        mBrivariaModule.SetContextMenu(DB_TBL_NAME, mコントロールList, "")
        mData = New cデータ_提供サービス計画書_訪問看護記録書Ⅱ(mコントロールList, DB_TBL_NAME)

        With クライアントForm
            'タブ関係追加 2011/12/13
            .My提供サービス計画書ページ切り替え_訪問看護1.タブシート_番号 = Run.MinorNo
            .My訪問看護記録書Ⅱ_提供S計画.grp施設名.Visible = False   '初期値設定
            .My訪問看護記録書Ⅱ_提供S計画.numGAF尺度判定値.TextBox1.MaxLength = 3
        End With
        AddHandler_Sub()
    End Sub
    Private mData As cデータ_提供サービス計画書_訪問看護記録書Ⅱ
    Public Overrides ReadOnly Property PropData As cデータ_基本
        Get
            Return mData
        End Get
    End Property

    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()
        AddHandler クライアントForm.My訪問看護記録書Ⅱ_提供S計画._MyValueChanged, AddressOf s_MyValueChanged
    End Sub
    Private Sub s_MyValueChanged(sender As Object, e As EventArgs)
        IsUpdate = True
        画面_cmb対象年月.Enabled = False
    End Sub

    Public Const DB_TBL_NAME As String = "T_サービス計画_提供_訪問看護記録書Ⅱ"

    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        Dim myWhere As String = String.Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"))
        If findStr IsNot Nothing AndAlso "" <> findStr Then
            myWhere &= String.Format("and [訪問日時] BETWEEN '{0}' and '{1}'", fc.d日付関係.西暦YM_Int2Date月初(fc.ToInt(findStr, False)), fc.d日付関係.西暦YM_Int2Date月末(fc.ToInt(findStr, False)))
        End If
        mViewList = cデータ_基本.MakeList(Of cデータ_提供サービス計画書_訪問看護記録書Ⅱ)(DB_TBL_NAME,
                                                    myWhere,
                                                    "[FK_指示書基準] desc, [記録書Ⅱ番号] desc",
                                                    "",
                                                    Nothing)
        Dim mList() As cデータ_基本 = mViewList
        mViewList = New cデータ_基本() {}
        Dim mSelectCount As Integer = 0
        For Each 指示書 As cデータ_提供サービス計画書_訪問看護指示書 In mShizisyoList
            For Each 記録書ⅡData As cデータ_提供サービス計画書_訪問看護記録書Ⅱ In mList
                If 指示書.PK_指示書基準 = 記録書ⅡData.FK_指示書基準 Then
                    ReDim Preserve mViewList(mSelectCount)
                    mViewList(mSelectCount) = 記録書ⅡData
                    mSelectCount += 1
                End If
            Next
        Next
        ReDim Preserve mViewList(mSelectCount - 1)
        MyBase.InvokeMakeList("", "", "", "", "", "")
    End Sub

    Public Function f_GetDataBelong対象年月(ByVal iStr対象年月 As String) As Integer()
        If mViewList Is Nothing Then
            If mKihonList Is Nothing Then m_LoadKihonList()
            InvokeMakeList()
        End If
        Dim myList As New List(Of Integer)
        For Each dataB As cデータ_基本 In mViewList
            If TypeOf dataB Is cデータ_提供サービス計画書_訪問看護記録書Ⅱ Then
                Dim data As cデータ_提供サービス計画書_訪問看護記録書Ⅱ = dataB
                If CStr(fc.d日付関係.西暦YM_Int(data.訪問日時)) = iStr対象年月 Then
                    myList.Add(data.PK_記録書Ⅱ基準)
                End If
            End If
        Next
        IsUpdate = False
        Return myList.ToArray
    End Function

    Public Overrides Sub クライアントForm_DataListSelected(sender As Object, e As EventArgs)
        MyBase.クライアントForm_DataListSelected(sender, e)


        mBrivariaModule.m提供計画書_記録書ⅡSelectedIndex = mSelIndex

        If 画面_DataSelectList.SelectedItem Is Nothing = False Then
            mTelriviaModule.m提供計画書_記録書ⅡSelectedKey = CType(画面_DataSelectList.SelectedItem, FCLib.cComboData).内部キー
            mTelriviaModule.m提供計画書_削除用SelectedKey = mTelriviaModule.m提供計画書_記録書ⅡSelectedKey
        End If

    End Sub

    Public Overrides Function InvokeClearData() As Boolean

        With クライアントForm.My訪問看護記録書Ⅱ_提供S計画
            .Time訪問日時_開始.Text = ""
            .Time訪問日時_終了.Text = ""
            .time次回訪問予定時間_開始.Text = ""
            .time次回訪問予定時間_終了.Text = ""
            .TrackBarペインスケール.Value = 0
            .cmb血圧_高.SelectedIndex = -1
            .cmb血圧_低.SelectedIndex = -1
            .cmb呼吸.SelectedIndex = -1
            .cmb酸素.SelectedIndex = -1
            .cmb体温.SelectedIndex = -1
            .cmb体重.SelectedIndex = -1
            .cmb体重_小数点第一位.SelectedIndex = -1
            .cmb脈拍.SelectedIndex = -1
            .Ttxtコメント_バイタル._MyText = ""
            .FK_バイタル = ""
            .numGAF尺度判定値.TextBox1.Text = ""
        End With
        IsUpdate = False

        'My訪問看護記録書Ⅱ開始時処理
        クライアントForm.My訪問看護記録書Ⅱ_提供S計画._IsInvokeClear中 = True
        Dim OKFlg As Boolean = MyBase.InvokeClearData()
        クライアントForm.My訪問看護記録書Ⅱ_提供S計画._IsInvokeClear中 = False

        Return OKFlg
    End Function
    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        クライアントForm.My訪問看護記録書Ⅱ_提供S計画.FK_利用者 = mData.FK_利用者
        If クライアントForm.My訪問看護記録書Ⅱ_提供S計画.f_SaveData(Nothing) = False Then
            Return False
        Else
            mData.FK_バイタル = クライアントForm.My訪問看護記録書Ⅱ_提供S計画.FK_バイタル
            If MyBase.InvokeSaveData(isNew) = False Then Return False
        End If
        Return True
    End Function
    Public Overrides Sub InvokeLoadData(Optional ByVal findStr As String = "")
        Dim cdt As FCLib.cComboData = クライアントForm.cmb記録書Ⅱリスト.SelectedItem
        MyBase.InvokeLoadData(findStr)

        クライアントForm.My訪問看護記録書Ⅱ_提供S計画.grp施設名.Visible = mData.Is精神
        クライアントForm.My訪問看護記録書Ⅱ_提供S計画.s_LoadData(Nothing, cdt.内部キー, mData.FK_バイタル)
        クライアントForm.My訪問看護記録書Ⅱ_提供S計画.s_SetHokenKubun(mData.保険区分, mData.Is精神)

        s_Set指示期間Label(mData.FK_指示書基準, True, False)
        クライアントForm.My訪問看護記録書Ⅱ_提供S計画.pnlGAF.Visible = mData.Is精神
    End Sub
    Public Overrides Sub クライアントForm_Myプログラム開始()
        'My訪問看護記録書Ⅱ開始時処理
        クライアントForm.My訪問看護記録書Ⅱ_提供S計画._IsMyプログラム開始中 = True
        MyBase.クライアントForm_Myプログラム開始()
        クライアントForm.My訪問看護記録書Ⅱ_提供S計画._IsMyプログラム開始中 = False
    End Sub
    Public Overrides Sub InvokeData2Screen()
        With クライアントForm.My訪問看護記録書Ⅱ_提供S計画
            .s_Set訪問職種(mData.Is精神)
            If IsDate(mData.訪問日時_開始時刻) Then .Time訪問日時_開始.Text = mData.訪問日時_開始時刻 Else .Time訪問日時_開始.Text = ""
            If IsDate(mData.訪問日時_終了時刻) Then .Time訪問日時_終了.Text = mData.訪問日時_終了時刻 Else .Time訪問日時_終了.Text = ""
            If IsDate(mData.次回訪問予定日_開始時刻) Then .time次回訪問予定時間_開始.Text = mData.次回訪問予定日_開始時刻 Else .time次回訪問予定時間_開始.Text = ""
            If IsDate(mData.次回訪問予定日_終了時刻) Then .time次回訪問予定時間_終了.Text = mData.次回訪問予定日_終了時刻 Else .time次回訪問予定時間_終了.Text = ""
            .TrackBarペインスケール.Value = mAdo.Null2Int(mData.ペインスケール_値)

            'My訪問看護記録書Ⅱ開始時処理
            ._IsInvokeData2Screen中 = True
            MyBase.InvokeData2Screen()
            ._IsInvokeData2Screen中 = False
            クライアントForm.My訪問看護記録書Ⅱ_提供S計画._IsNew = False

            .numGAF尺度判定値.TextBox1.Text = mData.実施項目_GAF尺度判定値
            .s_ReizeDisp(Nothing, Nothing)

        End With

        IsUpdate = False

    End Sub
    Public Overrides Function InvokeScreen2Data() As Boolean
        With クライアントForm.My訪問看護記録書Ⅱ_提供S計画

            If IsDate(.Time訪問日時_開始.Text) Then mData.訪問日時_開始時刻 = .Time訪問日時_開始.Text Else mData.訪問日時_開始時刻 = ""
            If IsDate(.Time訪問日時_終了.Text) Then mData.訪問日時_終了時刻 = .Time訪問日時_終了.Text Else mData.訪問日時_終了時刻 = ""
            If IsDate(.time次回訪問予定時間_開始.Text) Then mData.次回訪問予定日_開始時刻 = .time次回訪問予定時間_開始.Text Else mData.次回訪問予定日_開始時刻 = ""
            If IsDate(.time次回訪問予定時間_終了.Text) Then mData.次回訪問予定日_終了時刻 = .time次回訪問予定時間_終了.Text Else mData.次回訪問予定日_終了時刻 = ""

            mData.ペインスケール_値 = mAdo.Null2Int(.TrackBarペインスケール.Value)
            mData.実施項目_GAF尺度判定値 = .numGAF尺度判定値.TextBox1.Text
        End With

        Return MyBase.InvokeScreen2Data()

    End Function

    Public Overrides Sub Invoke新規ボタンクリック後の処理()
        MyBase.Invoke新規ボタンクリック後の処理()
        'My訪問看護記録書Ⅱ開始時処理
        クライアントForm.My訪問看護記録書Ⅱ_提供S計画._IsNew = True
        クライアントForm.My訪問看護記録書Ⅱ_提供S計画.Date作成日._My日付 = Today

        '指示種類で保険区分を設定。（通常指示書以降で使用）
        Select Case pBase指示書情報._m指示書区分
            Case My訪問看護指示期間.en訪問看護指示書区分.通常指示書
                If pBase指示書情報.保険区分 = "医療" Then
                    mData.保険区分 = "医療"
                Else
                    mData.保険区分 = "介護"
                End If
                mData.Is精神 = False
            Case My訪問看護指示期間.en訪問看護指示書区分.特別指示書
                mData.保険区分 = "医療"
                mData.Is精神 = False
            Case My訪問看護指示期間.en訪問看護指示書区分.精神指示書
                mData.保険区分 = "医療"
                mData.Is精神 = True
        End Select
        クライアントForm.My訪問看護記録書Ⅱ_提供S計画.s_SetHokenKubun(mData.保険区分, mData.Is精神)

        '指示種類で保険区分を設定ここまで

        ' ''指示書モジュール変数が生成前(この時点ではまだ生成されていない(画面全体)が新規計画書の指示書基準が設定されるように修正
        mData._pBase指示書情報 = New cデータ_提供サービス計画書_訪問看護指示書
        mData._pBase指示書情報 = pBase指示書情報
        s_Set指示期間Label(mData._pBase指示書情報.PK_指示書基準, True, False)
        '計画書に対して指示書を付与

        With クライアントForm.My訪問看護記録書Ⅱ_提供S計画
            .s_Set訪問職種(mData.Is精神)
            If mData.訪問職種 <> "" Then
                Dim msItem As FCLib.cComboData
                For Each msItem In .cmb訪問職種.Items
                    If mData.訪問職種 = msItem.ToString Then
                        .cmb訪問職種.SelectedItem = msItem
                        Exit For
                    End If
                Next
            End If
            .pnlGAF.Visible = mData.Is精神
        End With

        If Is複写 Then

            '複写の時クリアー
            クライアントForm.My訪問看護記録書Ⅱ_提供S計画.numGAF尺度判定値.TextBox1.Text = ""
            クライアントForm.My訪問看護記録書Ⅱ_提供S計画.chkGAF_家族への訪問.Checked = False
            クライアントForm.My訪問看護記録書Ⅱ_提供S計画.chkGAF判定値.Checked = False


        End If

    End Sub
    Public Overrides Sub クライアントform_対象年月MouseUp(sender As Object, e As EventArgs)
        With Me.クライアントForm
            .ToolTip1.Show("訪問年月日" & vbCrLf & "を対象に絞り込みます", Me.画面_cmb対象年月, 10000)
        End With
    End Sub
    Public Overrides Sub クライアントform_年月SelectedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.クライアントform_年月SelectedChanged(sender, e)
        With クライアントForm
            .My訪問看護記録書Ⅱ_提供S計画.Enabled = Not (-1 = mSelIndex)
        End With
    End Sub

    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        '2013/10/14 入力された値のエラーチェック
        Dim s訪問エラー As String = ""
        Dim iControl As Object = Nothing
        Dim iControlPage As Integer = 0

        With クライアントForm.My訪問看護記録書Ⅱ_提供S計画

            '日時関係
            If .Date訪問日._My日付 = CDate(Nothing) Then
                s訪問エラー &= "【訪問日等】訪問日を設定してください" & vbCrLf
                iControl = .Date訪問日
            End If
            If .Time訪問日時_開始.TextBox1.Text = "  :  " Then
                s訪問エラー &= "【訪問日等】訪問開始時刻を設定してください" & vbCrLf
                If iControl Is Nothing Then iControl = .Time訪問日時_開始
            End If
            If .Time訪問日時_終了.TextBox1.Text = "  :  " Then
                s訪問エラー &= "【訪問日等】訪問終了時刻を設定してください" & vbCrLf
                If iControl Is Nothing Then iControl = .Time訪問日時_終了
            End If
            If .cmb訪問者.Text = "" Then
                s訪問エラー &= "【訪問日等】訪問者を設定してください" & vbCrLf
                If iControl Is Nothing Then iControl = .cmb訪問者
            End If

            If .chkGAF判定値.Checked AndAlso .numGAF尺度判定値.TextBox1.Text = "" AndAlso .chkGAF_家族への訪問.Checked = False Then
                s訪問エラー &= "【実施内容】GAF尺度判定値を入力するか、判定しなかった理由にチェックしてください" & vbCrLf
                If iControl Is Nothing Then
                    iControl = .numGAF尺度判定値
                    iControlPage = 1
                End If
            End If


            If s訪問エラー <> "" Then
                MsgBox(s訪問エラー)
                If iControlPage = 1 Then
                    .訪問看護.SelectedTab = .TabPage実施項目
                Else
                    .訪問看護.SelectedTab = .TabPage日程
                End If
                If TypeOf iControl Is MyDate Then
                    CType(iControl, MyDate).Focus()
                ElseIf TypeOf iControl Is MyTime Then
                    CType(iControl, MyTime).Focus()
                ElseIf TypeOf iControl Is ComboBox Then
                    CType(iControl, ComboBox).Focus()
                ElseIf TypeOf iControl Is MyNumeric Then
                    CType(iControl, MyNumeric).Focus()
                End If

                Return False
            End If
        End With

        '各モジュール内のチェックを実行
        Return MyBase.IsDataOK(isNew)

    End Function

    Public Overrides Sub 新規作成のデータ複写後の処理()
        MyBase.新規作成のデータ複写後の処理()
        With クライアントForm.My訪問看護記録書Ⅱ_提供S計画
            .pListバイタルデータ.Clear()
            ._IsNew = True
            .FK_バイタル = ""
        End With
    End Sub
    Private Sub クライアントForm_ページ切り替えボタンClicking(ByVal sender As MyButton, ByRef isCancel As Boolean)
        Dim IsRenew As Boolean
        カテゴリ別共通リスト_Clicking(IsRenew)
        クライアントForm.My提供サービス計画書ページ切り替え_訪問看護1.変更フラグ = IsRenew
    End Sub

End Class
