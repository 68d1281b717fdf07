Imports ralriria.Common
Imports FCLib
Imports FCLib.fc
''' <summary>
''' 注意事項 (points to watch) of the selected user: dated records shown as rows, like the progress
''' records. Written from its dispatch line (mRun_Brivaria, 利用者情報_注意事項) and its data class
''' cデータ_利用者_注意事項, in the pattern of c提供_経過記録 (same record form and row control); it
''' prints through c印刷_利用者_注意事項.
''' </summary>
Public Class c利用者_注意事項
    Inherits Abstract画面_記録系クラス
    Private WithEvents クライアントForm As f介護支援経過

    Private myData As cデータ_利用者_注意事項
    Private my詳細行 As My介護支援経過_行
    Private m分類Items As FCLib.cComboData()
    Private m場所Items As FCLib.cComboData()
    Private m印刷処理クラス As c印刷_利用者_注意事項
    ''' <summary>The list order chosen on this screen (降順 or 昇順) while the program runs.</summary>
    Private Shared m表示順 As String = ""

    ''' <summary>
    ''' 画面設定のみのための、形式的なオーバーライド
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub
    ''' <summary>
    ''' 画面設定のみのための、形式的なオーバーライド
    ''' </summary>
    Public Overrides ReadOnly Property 画面_クライアントForm As System.Windows.Forms.Form
        Get
            Return クライアントForm
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_利用者パネル As My利用者パネル
        Get
            Return クライアントForm.My利用者パネル1
        End Get
    End Property

    Public Overrides ReadOnly Property DB_TBL_NAME As String
        Get
            Return "T_利用者情報_注意事項"
        End Get
    End Property

    '検索パネル
    Public Overrides ReadOnly Property 画面_My検索パネル As My記録系_検索パネル
        Get
            Return クライアントForm.My日常業務_検索パネル1
        End Get
    End Property


    Public Overrides ReadOnly Property 画面_Pnl追加行 As System.Windows.Forms.Panel
        Get
            Return クライアントForm.Panel追加行
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_Pnl追加行ベース As System.Windows.Forms.Panel
        Get
            Return クライアントForm.Panel追加行ベース
        End Get
    End Property


    Public Overrides ReadOnly Property 画面_btn先頭 As System.Windows.Forms.Button
        Get
            Return クライアントForm.btn先頭
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_btn前ページ表示 As System.Windows.Forms.Button
        Get
            Return クライアントForm.btn前10件
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_btn次ページ表示 As System.Windows.Forms.Button
        Get
            Return クライアントForm.btn次10件
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_btn末尾 As System.Windows.Forms.Button
        Get
            Return クライアントForm.btn末尾
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl現在表示件数 As System.Windows.Forms.Label
        Get
            Return クライアントForm.lbl現在表示件数
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_rb昇順 As System.Windows.Forms.RadioButton

        Get
            Return クライアントForm.rb昇順
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_rb降順 As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.rb降順
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_rb番号順 As System.Windows.Forms.RadioButton
        Get
            Return New System.Windows.Forms.RadioButton
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl登録件数 As System.Windows.Forms.Label
        Get
            Return クライアントForm.lbl登録件数
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_btn行追加 As System.Windows.Forms.Button
        Get
            Return クライアントForm.btn行追加
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_btn行削除 As System.Windows.Forms.Button
        Get
            Return クライアントForm.btn行削除
        End Get
    End Property

    ''' <summary>
    ''' 画面設定のみのための、形式的なオーバーライド
    ''' </summary>
    Public Overrides ReadOnly Property 画面_btn上移動 As System.Windows.Forms.Button
        Get
            Return New System.Windows.Forms.Button()
        End Get
    End Property
    ''' <summary>
    ''' 画面設定のみのための、形式的なオーバーライド
    ''' </summary>
    Public Overrides ReadOnly Property 画面_btn下移動 As System.Windows.Forms.Button
        Get
            Return New System.Windows.Forms.Button()
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_chk全表示 As System.Windows.Forms.CheckBox
        Get
            Return Me.クライアントForm.chk全表示
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_cmb対象年月 As System.Windows.Forms.ComboBox
        Get
            Return Me.クライアントForm.cmb対象年月
        End Get
    End Property


#Region "AddHandler"
    Public Sub New()

        '初期表示行数の指定
        表示行数 = mCashManager.m初期値情報.介護経過記録読込み件数
        If 表示行数 < 5 Then 表示行数 = 5

        クライアントForm = New f介護支援経過

        'Debug モードを見て、全表示の表示、非表示を切り替える
        クライアントForm.chk全表示.Visible = FCLib.PropIni.IsDebug_経過記録_全表示

        Init画面Cntrls()

        Me.AddHandler_Sub()
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Dim ctlList = MyBase.CreateControlList

        myData = New cデータ_利用者_注意事項

        For n As Integer = 0 To 表示行数 - 1
            Dim gyo As My介護支援経過_行 = New My介護支援経過_行(False)
            行Init(gyo, n)
            gyo.cmb分類.Tag = "分類"
            gyo.cmb場所.Tag = "区分"
            ' A 注意事項 record holds 年月日, 分類, 区分 (the second combo), 報告者 and 内容 only.
            For Each c As Control In New Control() {gyo.時刻, gyo.強調印字オプション, gyo.印刷オプション, gyo.chk写真, gyo.chk情報公開, gyo.MyImage1}
                c.Visible = False
            Next

        Next

        If mFirstCare_共通情報.Selected利用者Key = "" Then
            Me.画面_rb昇順.Enabled = False
            Me.画面_rb降順.Enabled = False
            Me.画面_rb番号順.Enabled = False
        End If
            End Sub

    Public Overrides Sub Init画面Cntrls()
        MyBase.Init画面Cntrls()

        With Me.クライアントForm
            .btn前10件.Text = "前の" & 表示行数 & "件"
            .btn次10件.Text = "次の" & 表示行数 & "件"
        End With
    End Sub
#End Region

    Public Overrides Sub クライアントForm_Myプログラム開始()
        If m表示順 = "" OrElse m表示順 = "降順" Then
            Me.画面_rb降順.Checked = True
        ElseIf m表示順 = "昇順" Then
            Me.画面_rb昇順.Checked = True
        End If

        MyBase.クライアントForm_Myプログラム開始()

        makeComboItems()

        For Each c As Object In Me.画面_Pnl追加行.Controls
            Dim se = DirectCast(c, My介護支援経過_行)
            se.PrepareForHistoryComboLazyLoading(m分類Items, m場所Items)
        Next

    End Sub
    Public Overrides ReadOnly Property mData As cデータ_記録系クラス_基本
        Get
            Return myData
        End Get
    End Property

    Protected Overrides Sub Create印刷処理クラスインスタンス()
        With myData
            .利用者氏名 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key).simei
            .作成年月日 = Today
        End With
        m印刷処理クラス = New c印刷_利用者_注意事項(myData)
    End Sub

    Protected Overrides ReadOnly Property 印刷処理クラス As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property

    Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), ByVal isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)

        Me.画面_cmb対象年月.Enabled = isEnabled
        Me.画面_btn行追加.Enabled = isEnabled
        Me.画面_btn行削除.Enabled = isEnabled
        Me.画面_btn上移動.Enabled = isEnabled
        Me.画面_btn下移動.Enabled = isEnabled

    End Sub
    Public Overrides Sub InvokeLoadData()
        MyBase.InvokeLoadData()

        If mFirstCare_共通情報.Selected利用者Key = "" Then
            mData.詳細行リスト = New List(Of c記録系_基本)
        Else
            Dim Joiken As String = ""

            mData.LoadInf(Me.DB_TBL_NAME, String.Format("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key.Replace("'", "''")), Joiken)
            '昇順ソート
            mData.詳細行リスト.Sort()
            '複数情報を事前に取り込んでいる場合は、ソート順を画面の選択に基づいて見直す
            If Me.画面_rb降順.Checked Then
                mData.詳細行リスト.Reverse()
            End If
        End If
    End Sub

    ''' <summary>
    ''' 指定された１行にデータ（行情報）を表示する
    ''' </summary>
    ''' <param name="n">行情報の取りだし場所（インデクス）</param>
    ''' <param name="GyoCtl">表示する画面行</param>
    Public Overrides Sub Invoke行Data2Screen(ByVal n As Integer, ByVal GyoCtl As My記録系_行_基本)
        MyBase.Invoke行Data2Screen(n, GyoCtl)
        Dim gyoctl2 = DirectCast(GyoCtl, My介護支援経過_行)

        If mAdo.isNullDate(行データ検索後リスト(n).時刻) Then
            gyoctl2.時刻.Text = "  :  "
        Else
            gyoctl2.時刻.Text = 行データ検索後リスト(n).時刻
        End If


        If 行データ検索後リスト(n).強調印字オプション = "1" Then
            gyoctl2.強調印字オプション.Checked = True
        Else
            gyoctl2.強調印字オプション.Checked = False
        End If

        If 行データ検索後リスト(n).印刷オプション = "1" Then
            gyoctl2.印刷オプション.Checked = True
        Else
            gyoctl2.印刷オプション.Checked = False
        End If

        gyoctl2.cmb分類.ComboBox1.Text = fc.s文字関係.DecodeChar(行データ検索後リスト(n).分類, True)
        gyoctl2.cmb場所.ComboBox1.Text = fc.s文字関係.DecodeChar(行データ検索後リスト(n).区分, True)

        gyoctl2.chk写真.Checked = (行データ検索後リスト(n).写真あり = "1")

        gyoctl2.chk情報公開.Checked = (行データ検索後リスト(n).情報公開 = "1")
        gyoctl2.MyImage1._Clear()
        If 行データ検索後リスト(n).写真バイナリキー <> "" Then

            gyoctl2.MyImage1._Data2Screen(cデータ_バイナリ管理._SharedLoadバイナリ(AdoObj_Seq, 行データ検索後リスト(n).写真バイナリキー, Nothing))
        End If

        gyoctl2.MyImage1._Data2Screen(行データ検索後リスト(n).写真バイナリデータ)

        If gyoctl2.chk情報公開.Checked And mCashManager.m初期値情報.利用者状況提供サービスフラグ Then
            gyoctl2.BackColor = cBrivariaMethods.BackColor経過記録_ご家族へ公開
        Else
            gyoctl2.BackColor = Color.FromArgb(235, 235, 235)
        End If

        gyoctl2.cmbMyサービス種別._Selectedbyサービス種別番号 = 行データ検索後リスト(n).サービス種類

    End Sub

    ''' <summary>
    ''' 記録行を全部データへ保存
    ''' </summary>
    Public Overrides Function ClsSaveData() As Boolean

        '入所者が登録されていなければ……未登録と分かるはず。
        For Each d As c記録系_基本 In mData.詳細行リスト
            If d.FK_利用者 = "" Then
                MsgBox("利用者のキーが取得できないので、保存できませんでした。")

                Return False
            End If
        Next


        mData.SaveInf(Me.DB_TBL_NAME)

        Save写真データ()

        Return True
    End Function

    Public Overrides Sub 利用者リスト更新()
        mBrivariaModule.利用者個人_計画書作成日_update(Me.DB_TBL_NAME, "", "注意事項_回数", "年月日", "注意事項_最新作成日", True, "", Nothing)
        Call MyBase.利用者リスト更新()
    End Sub

    ''' <summary>
    ''' 画面への表示どおり仮保存（一行分で保存し、その直後に再取得し画面再表示。）
    ''' </summary>
    ''' <param name="GyoData">記録系一行データ</param>
    Public Overrides Sub Invoke行Screen2Data(ByRef GyoData As c記録系_基本, ByVal GyoCtl As My記録系_行_基本)
        MyBase.Invoke行Screen2Data(GyoData, GyoCtl)
        Dim GyoCtl2 = DirectCast(GyoCtl, My介護支援経過_行)
        '空では作れないので、行作成されたときにデータ設定するものがある

        With GyoData
            .姓名 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key).simei
            .FK_利用者 = mFirstCare_共通情報.Selected利用者Key

            .年月日 = GyoCtl2.年月日._My日付
            '日付がクリアされていたら時刻も壊れていたので、そのままコピーするように修正
            If GyoCtl2.時刻.TextBox1.Text = "  :  " Then
                .時刻 = Nothing
            Else
                .時刻 = FCLib.DateJp.CDate(fc.d日付関係.西暦YMD(GyoCtl2.年月日._My日付) & " " & GyoCtl2.時刻.Text)
            End If


            If GyoCtl2.強調印字オプション.Checked Then
                .強調印字オプション = 1
            Else
                .強調印字オプション = 0
            End If
            If GyoCtl2.印刷オプション.Checked Then
                .印刷オプション = 1
            Else
                .印刷オプション = 0
            End If

            .分類 = GyoCtl2.cmb分類.ComboBox1.Text
            .区分 = GyoCtl2.cmb場所.ComboBox1.Text

            .写真バイナリデータ = GyoCtl2.MyImage1._Screen2Data
            If GyoCtl2.chk写真.Checked Then
                .写真あり = "1"
            Else
                .写真あり = "0"
            End If

            If GyoCtl2.chk情報公開.Checked Then
                .情報公開 = "1"
            Else
                .情報公開 = "0"
            End If

            .サービス種類 = GyoCtl2.cmbMyサービス種別._Selectedbyサービス種別番号
        End With
    End Sub

    Public Overrides Sub rb降順_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.rb降順_Click(sender, e)
        m表示順 = "降順"
    End Sub

    Public Overrides Sub rb昇順_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.rb昇順_Click(sender, e)
        m表示順 = "昇順"
    End Sub

    Public Overrides Sub btn行追加Click(sender As Object, e As EventArgs)
        MyBase.btn行追加Click(sender, e)
    End Sub


    Public Overrides Sub 行追加後init(i追加行 As My記録系_行_基本)
        Dim my介護支援経過_行 = DirectCast(i追加行, My介護支援経過_行)
        my介護支援経過_行.cmbMyサービス種別._Selectedbyサービス種別番号 = PropIni.ケア記録サービス種類
    End Sub
#Region "選択コンボのためのデータ再取り込みと、再設定"
    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        Dim rtn = MyBase.InvokeSaveData(isNew)
        If rtn Then

            For Each c As Object In Me.画面_Pnl追加行.Controls
                Dim se = DirectCast(c, My介護支援経過_行)
                'MySentakuComboのリスト追加
                MySentakuCombo.saveToDBヒストリー項目("経過記録_分類", se.cmb分類.ComboBox1.Text)
                MySentakuCombo.saveToDBヒストリー項目("注意事項_区分", se.cmb場所.ComboBox1.Text)

            Next
            '施設_選択コンボをデータベースから取り直し
            makeComboItems()
        End If
        Return rtn
    End Function

    Private Sub makeComboItems()
        Dim mc As New MySentakuCombo
        mc._Myデータ読込み("経過記録_分類", True, True)
        m分類Items = mc.ComboBox1.Items.Cast(Of FCLib.cComboData).ToArray

        Dim mc2 As New MySentakuCombo
        mc2._Myデータ読込み("注意事項_区分", True, True)
        m場所Items = mc2.ComboBox1.Items.Cast(Of FCLib.cComboData).ToArray

    End Sub

#End Region
End Class
