' Binds the f介護支援経過 form to the shared record-screen base class Abstract画面_記録系クラス. The 画面_
' properties hand the base class this form's paging buttons, sort radios, row panels and labels,
' and the row overrides copy each record's time, print options, 分類, 場所, photo and 情報公開 flag
' between c記録系_基本 objects and My介護支援経過_行 controls. The constructor builds the form and a fixed
' pool of row panels, and クライアントForm_Myプログラム開始 restores the saved sort order and gives every row
' the combo history. InvokeLoadData fetches and orders the selected user's records. InvokeSaveData
' stores them, then writes the typed 分類 and 場所 values back into that history. The sort choice is
' kept in PropIni.支援経過記録_表示順, which the print class reads and writes too.
Imports System.Windows.Forms
Imports FCLib

Partial Public Class c介護支援経過記録
    Inherits Abstract画面_記録系クラス

#Region "フォーム関連"
    Private WithEvents クライアントForm As f介護支援経過
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub
    Public Overrides ReadOnly Property 画面_クライアントForm As Form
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
            Return mAdo.TBL_KAIGOSHIENKEIKA
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_My検索パネル As My記録系_検索パネル
        Get
            Return クライアントForm.My日常業務_検索パネル1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_Pnl追加行 As Panel
        Get
            Return クライアントForm.Panel追加行
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_Pnl追加行ベース As Panel
        Get
            Return クライアントForm.Panel追加行ベース
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_btn先頭 As Button
        Get
            Return クライアントForm.btn先頭
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_btn前ページ表示 As Button
        Get
            Return クライアントForm.btn前10件
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_btn次ページ表示 As Button
        Get
            Return クライアントForm.btn次10件
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_btn末尾 As Button
        Get
            Return クライアントForm.btn末尾
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl現在表示件数 As Label
        Get
            Return クライアントForm.lbl現在表示件数
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_rb昇順 As RadioButton
        Get
            Return クライアントForm.rb昇順
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_rb降順 As RadioButton
        Get
            Return クライアントForm.rb降順
        End Get
    End Property

    ''' <summary>
    ''' Returns a new RadioButton that is not on the form, and a different one on every read, so
    ''' whatever the base class or this class sets on it never shows on screen.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_rb番号順 As RadioButton
        Get
            Return New RadioButton
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl登録件数 As Label
        Get
            Return クライアントForm.lbl登録件数
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_btn行追加 As Button
        Get
            Return クライアントForm.btn行追加
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_btn行削除 As Button
        Get
            Return クライアントForm.btn行削除
        End Get
    End Property

    ''' <summary>
    ''' Like 画面_btn下移動 below, this returns a fresh Button that is not on the form, so enabling or
    ''' disabling it changes nothing visible.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_btn上移動 As Button
        Get
            Return New Button
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_btn下移動 As Button
        Get
            Return New Button
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_chk全表示 As CheckBox
        Get
            Return クライアントForm.chk全表示
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_cmb対象年月 As ComboBox
        Get
            Return クライアントForm.cmb対象年月
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Order matters here: 表示行数 must be set before Init画面Cntrls, which puts it into the paging
    ''' captions, and before the loop, which creates one row panel per displayed record. A
    ''' configured count of 3 is raised to 5, while 8 stays 8.
    ''' </summary>
    Public Sub New()
        '表示行数の設定
        表示行数 = mCashManager.m初期値情報.介護経過記録読込み件数
        If 表示行数 < 5 Then
            表示行数 = 5
        End If
        クライアントForm = New f介護支援経過


        クライアントForm.chk全表示.Visible = PropIni.IsDebug_経過記録_全表示
        Init画面Cntrls()
        '--------------------------------
        AddHandler_Sub()
        '--------------------------------
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Dim 利用者情報テーブルのコントロール一覧 As List(Of cItemData)
        利用者情報テーブルのコントロール一覧 = MyBase.CreateControlList()
        '------------------------------------------
        myData = New cデータ_介護支援経過
        '-------------------------------------------
        '新規行の作成
        Dim newPnl As My介護支援経過_行
        Dim n As Integer
        ' Builds the fixed pool of 表示行数 rows, indexed from 0. Paging reuses these panels instead
        ' of creating new ones.
        For n = 0 To 表示行数 - 1
            newPnl = New My介護支援経過_行(False)
            行Init(newPnl, n)
            newPnl.cmb分類.Tag = "分類"
            newPnl.cmb場所.Tag = "場所"
        Next

        ' With no user selected there is nothing to sort, so all three sort radios are disabled.
        If mFirstCare_共通情報.Selected利用者Key = "" Then
            画面_rb昇順.Enabled = False
            画面_rb降順.Enabled = False
            画面_rb番号順.Enabled = False
        End If

        m経過記録モード = 1

    End Sub

    Public Overrides Sub Init画面Cntrls()
        MyBase.Init画面Cntrls()
        With クライアントForm
            ' With 表示行数 = 10 the captions become "前の10件" and "次の10件".
            .btn前10件.Text = "前の" & Me.表示行数 & "件"
            .btn次10件.Text = "次の" & Me.表示行数 & "件"
        End With
    End Sub

    ''' <summary>
    ''' フォーム・パネル等Myコントロール作成後に必要な初期処理（デザイナ次第では不要かも）
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        ' An empty setting or "降順" selects descending and "昇順" selects ascending. Any other stored
        ' value leaves both radios untouched. This runs before the base start-up code.
        If PropIni.支援経過記録_表示順 = "" Or PropIni.支援経過記録_表示順 = "降順" Then
            画面_rb降順.Checked = True
        ElseIf PropIni.支援経過記録_表示順 = "昇順" Then
            画面_rb昇順.Checked = True
        End If


        MyBase.クライアントForm_Myプログラム開始()


        '分類と場所の備忘録
        makeComboItems()
        ' Every control in Panel追加行 is converted to My介護支援経過_行, so that panel must hold only row
        ' controls or the conversion throws.
        For Each ctrl As Object In 画面_Pnl追加行.Controls
            Dim gyo As My介護支援経過_行 = ctrl
            gyo.PrepareForHistoryComboLazyLoading(m分類Items, m場所Items)
        Next
    End Sub

    Public Overrides ReadOnly Property mData As cデータ_記録系クラス_基本
        Get
            Return myData
        End Get
    End Property


    Protected Overrides Sub Create印刷処理クラスインスタンス()

        ' Captures the selected user key and the current 詳細行リスト at the moment the print instance
        ' is created.
        m印刷処理クラス = New c印刷_経過記録_居宅介護支援(クライアントForm, mFirstCare_共通情報.Selected利用者Key, mData.詳細行リスト)
    End Sub

    Private m印刷処理クラス As c印刷_経過記録_居宅介護支援
    Protected Overrides ReadOnly Property 印刷処理クラス As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property

#Region "画面設定"


    ''' <summary>
    ''' Extends the base enable/disable to the month combo and the row buttons. The move buttons are
    ''' the unattached instances described above.
    ''' </summary>
    Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)
        画面_cmb対象年月.Enabled = isEnabled
        画面_btn行追加.Enabled = isEnabled
        画面_btn行削除.Enabled = isEnabled
        画面_btn上移動.Enabled = isEnabled
        画面_btn下移動.Enabled = isEnabled
    End Sub
#End Region

#Region "データ"
    Private myData As cデータ_介護支援経過
    Private my詳細行 As My介護支援経過_行
    ''' <summary>
    ''' データをロード、あるいは再検索する際に
    ''' 利用者.Keyを使って介護支援経過のデータテーブルから
    ''' FK_利用者をキーとして全てのデータを取得する or どれか１件を取得する
    ''' </summary>
    Public Overrides Sub InvokeLoadData()
        MyBase.InvokeLoadData()

        ' With no user selected the list is replaced by an empty one, so no stale rows from a
        ' previous user remain.
        If mFirstCare_共通情報.Selected利用者Key = "" Then
            mData.詳細行リスト = New List(Of c記録系_基本)
        Else

            Dim orderByString As String = ""
            Dim str検索 As String = ""
            ' Doubles single quotes so the key stays inside the SQL string literal; a key such as
            ' ab'c becomes ab''c.
            Dim key利用者 As String = Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")
            ' With the shared-DB debug flag on, the filter also keeps only rows whose [サービス名称] is
            ' '43'. Otherwise str検索 and orderByString stay empty, so the rows are filtered by user
            ' alone and not ordered in SQL.
            If PropIni.IsDebug_DB共有あり Then
                mData.LoadInf(DB_TBL_NAME, $"[FK_利用者] = '{key利用者}' And ([サービス名称] = '43')", orderByString)
            Else
                mData.LoadInf(DB_TBL_NAME, $"[FK_利用者] = '{key利用者}'" & str検索, orderByString)
            End If
            ' Display order comes from the list's default ordering of c記録系_基本, reversed when the
            ' descending radio is checked, and not from the database.
            mData.詳細行リスト.Sort()
            If 画面_rb降順.Checked Then
                mData.詳細行リスト.Reverse()
            End If
            '---------------------------------------------------------------------------------------------------------


        End If
    End Sub

    ''' <summary>
    ''' Fills row control GyoCtl from 行データ検索後リスト(n) after the base has filled the common fields.
    ''' </summary>
    Public Overrides Sub Invoke行Data2Screen(n As Integer, GyoCtl As My記録系_行_基本)
        MyBase.Invoke行Data2Screen(n, GyoCtl)
        Dim wGyoCtl As My介護支援経過_行 = GyoCtl
        '------------------------------
        If mAdo.isNullDate(行データ検索後リスト(n).時刻) Then
            ' A null date shows the empty mask "  :  ". Invoke行Screen2Data checks for that exact
            ' text and stores Nothing, so the two must stay identical.
            wGyoCtl.時刻.Text = "  :  "
        Else
            wGyoCtl.時刻.Text = 行データ検索後リスト(n).時刻
        End If
        ' Only the string "1" checks a box. Any other stored value, including empty, leaves it
        ' unchecked.
        If 行データ検索後リスト(n).強調印字オプション = "1" Then
            wGyoCtl.強調印字オプション.Checked = True
        Else
            wGyoCtl.強調印字オプション.Checked = False
        End If
        If 行データ検索後リスト(n).印刷オプション = "1" Then
            wGyoCtl.印刷オプション.Checked = True
        Else
            wGyoCtl.印刷オプション.Checked = False
        End If
        wGyoCtl.cmb分類.ComboBox1.Text = fc.s文字関係.DecodeChar(行データ検索後リスト(n).分類, True)
        wGyoCtl.cmb場所.ComboBox1.Text = fc.s文字関係.DecodeChar(行データ検索後リスト(n).場所, True)
        wGyoCtl.chk写真.Checked = (行データ検索後リスト(n).写真あり = "1")
        wGyoCtl.chk情報公開.Checked = (行データ検索後リスト(n).情報公開 = "1")


        ' The image is cleared first because row panels are reused across pages and would
        ' otherwise keep the previous record's photo.
        wGyoCtl.MyImage1._Clear()
        ' When a binary key is present, the photo is loaded from binary storage through a sequence
        ' ado object.
        If 行データ検索後リスト(n).写真バイナリキー <> "" Then
            Dim adoクラス As cAdo = fc.AdoObj_Seq
            wGyoCtl.MyImage1._Data2Screen(cデータ_バイナリ管理._SharedLoadバイナリ(adoクラス, 行データ検索後リスト(n).写真バイナリキー))
        End If

        wGyoCtl.MyImage1._Data2Screen(行データ検索後リスト(n).写真バイナリデータ)
        '-------------------------------------------

        '公開オプションがチェックされていれば緑
        If wGyoCtl.chk情報公開.Checked And mCashManager.m初期値情報.利用者状況提供サービスフラグ Then
            wGyoCtl.BackColor = cBrivariaMethods.BackColor経過記録_ご家族へ公開
        Else
            '薄いグレーにする
            Dim ud背景色 As Color = Color.FromArgb(235, 235, 235)
            wGyoCtl.BackColor = ud背景色
        End If
    End Sub

    ''' <summary>
    ''' Checks every row before saving anything. A single row with an empty FK_利用者 shows the
    ''' message, saves nothing and returns False. Otherwise the rows are saved, then the photo data,
    ''' and True is returned.
    ''' </summary>
    Public Overrides Function ClsSaveData() As Boolean
        For Each GyoData As c記録系_基本 In mData.詳細行リスト
            If GyoData.FK_利用者 = "" Then
                MsgBox("利用者のキーが取得できないので、保存できませんでした。")
                Return False
            End If
        Next
        mData.SaveInf(DB_TBL_NAME)
        Save写真データ()
        Return True
    End Function

    Public Overrides Sub 利用者リスト更新()
        '-----リストの更新----------------------------------------------
        Const col_回数 As String = "サービス計画書_支援経過_回数"
        Const col_年月日 As String = "年月日"
        Const col_最終更新日 As String = "サービス計画書_支援経過_最終更新日"
        ' With the shared-DB debug flag on, the user-list count and last-update columns are
        ' computed only over rows whose [サービス名称] is '43'.
        If PropIni.IsDebug_DB共有あり Then
            Str支援経過記録DB検索 = "[サービス名称] = '43'"
        End If
        利用者個人_計画書作成日_update(DB_TBL_NAME, "", col_回数, col_年月日, col_最終更新日, True, Str支援経過記録DB検索, Nothing)
        MyBase.利用者リスト更新()
        '--------------------------------------------------------------
        If PropIni.IsDebug_経過記録重複作成チェック = True Then
            Dim msgs重複作成チェック As List(Of String) = New List(Of String)
            Dim data As cデータ_介護支援経過
            data = New cデータ_介護支援経過
            data.LoadInf(DB_TBL_NAME, "[FK_利用者] = '" & Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''") & "'", "")
            For Each i記録系_基本 As c記録系_基本 In data.詳細行リスト
                ' Records dated before the day returned by 翌日または前日(当日(False), -5) are skipped, so
                ' only recent entries are checked as the first record of a pair.
                If i記録系_基本.年月日 < fc.d日付関係.翌日または前日(fc.d日付関係.当日(False), -5) Then
                    Continue For
                End If

                For Each i記録系_基本2 As c記録系_基本 In data.詳細行リスト
                    ' Equals skips the record itself. A pair counts as a duplicate when 年月日, 内容,
                    ' 場所 and 分類 all match.
                    If i記録系_基本2.Equals(i記録系_基本) Then
                    ElseIf i記録系_基本2.年月日 = i記録系_基本.年月日 AndAlso
                        i記録系_基本2.内容 = i記録系_基本.内容 AndAlso
                        i記録系_基本2.場所 = i記録系_基本.場所 AndAlso
                        i記録系_基本2.分類 = i記録系_基本.分類 Then
                        msgs重複作成チェック.Add(" User:" & PropRes.LoginUserName & " PC:" & fc.nネットワーク関係.コンピュータ名() & " " & mFirstCare_共通情報.Selected利用者Key & " 年月日：" & fc.d日付関係.和暦YMD(i記録系_基本.年月日, False) & " 分類：" & i記録系_基本.分類 & " 場所：" & i記録系_基本.場所 & "  更新キー1：" & i記録系_基本.更新キー & " 更新キー2：" & i記録系_基本2.更新キー & " 内容：" & fc.s文字関係.Mid_半角文字数指定(i記録系_基本.内容, 200, True))
                        Exit For
                    End If
                Next
                ' Stops at the first duplicate found, so at most one message is collected.
                If 0 < msgs重複作成チェック.Count Then
                    Exit For
                End If
            Next
            msgs重複作成チェック = msgs重複作成チェック
            If 0 < msgs重複作成チェック.Count Then
                ' Logging is forced on so the dump is written, and afterwards it is set to False
                ' whatever its value was before.
                PropIni.IsDebug_ログ出力 = True
                MsgBox(" 経過記録重複登録エラー " & msgs重複作成チェック(0))
                PropLog.Debugログ出力("---------- 経過記録重複登録エラー Start----------" & msgs重複作成チェック(0))

                ' The dump lists every loaded record, newest-first by the default ordering, with
                ' line breaks removed from 内容 and 内容 cut to 200 half-width characters.
                data.詳細行リスト.Sort()
                data.詳細行リスト.Reverse()
                For Each i記録系_基本 As c記録系_基本 In data.詳細行リスト
                    PropLog.Debugログ出力(" User:" & PropRes.LoginUserName & " " & mFirstCare_共通情報.Selected利用者Key & " 年月日：" & fc.d日付関係.和暦YMD(i記録系_基本.年月日, False) & " 分類：" & i記録系_基本.分類 & " 場所：" & i記録系_基本.場所 & "  更新キー：" & i記録系_基本.更新キー & " 内容：" & fc.s文字関係.Mid_半角文字数指定(Replace(i記録系_基本.内容, vbCrLf, ""), 200, True))
                Next
                PropLog.Debugログ出力("---------- 経過記録重複登録エラー End----------")
                PropIni.IsDebug_ログ出力 = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Fills the record GyoData from its row control after the base has copied the common fields.
    ''' The name and key come from the currently selected user, not from the row.
    ''' </summary>
    Public Overrides Sub Invoke行Screen2Data(ByRef GyoData As c記録系_基本, GyoCtl As My記録系_行_基本)
        MyBase.Invoke行Screen2Data(GyoData, GyoCtl)
        Dim data As c記録系_基本 = GyoData
        Dim wGyoCtl As My介護支援経過_行
        wGyoCtl = GyoCtl
        '-------------------------------------
        data.姓名 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key).simei
        data.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        data.年月日 = wGyoCtl.年月日._My日付
        ' The empty mask gives a null time. Otherwise the row's date in 西暦YMD form, a space and
        ' the typed text such as "10:30" are parsed together into one date-time.
        If wGyoCtl.時刻.TextBox1.Text = "  :  " Then
            data.時刻 = Nothing
        Else
            data.時刻 = DateJp.CDate(fc.d日付関係.西暦YMD(wGyoCtl.年月日._My日付) & " " & wGyoCtl.時刻.Text)
        End If
        If wGyoCtl.強調印字オプション.Checked Then
            data.強調印字オプション = 1
        Else
            data.強調印字オプション = 0
        End If
        If wGyoCtl.印刷オプション.Checked Then
            data.印刷オプション = 1
        Else
            data.印刷オプション = 0
        End If
        data.場所 = wGyoCtl.cmb場所.ComboBox1.Text
        data.分類 = wGyoCtl.cmb分類.ComboBox1.Text


        ' The photo bytes are always taken from the image control, while 写真あり follows the checkbox
        ' on its own.
        data.写真バイナリデータ = wGyoCtl.MyImage1._Screen2Data()
        If wGyoCtl.chk写真.Checked Then
            data.写真あり = "1"
        Else
            data.写真あり = "0"
        End If
        If wGyoCtl.chk情報公開.Checked Then
            data.情報公開 = "1"
        Else
            data.情報公開 = "0"
        End If
    End Sub

    Public Overrides Sub rb降順_Click(sender As Object, e As EventArgs)
        MyBase.rb降順_Click(sender, e)

        ' Persists the choice so the next screen start and the print class use the same order.
        PropIni.支援経過記録_表示順 = "降順"

    End Sub

    Public Overrides Sub rb昇順_Click(sender As Object, e As EventArgs)
        MyBase.rb昇順_Click(sender, e)

        PropIni.支援経過記録_表示順 = "昇順"

    End Sub


    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        Dim isSaveSuccessed As Boolean = MyBase.InvokeSaveData(isNew)
        If isSaveSuccessed Then
            ' Runs only after a successful save. Every row's 分類 and 場所 text is written to the
            ' history keys "経過記録_分類" and "経過記録_場所", including rows left blank. The item arrays are
            ' then rebuilt.
            For Each gyo As My介護支援経過_行 In 画面_Pnl追加行.Controls
                MySentakuCombo.saveToDBヒストリー項目("経過記録_分類", gyo.cmb分類.ComboBox1.Text)
                MySentakuCombo.saveToDBヒストリー項目("経過記録_場所", gyo.cmb場所.ComboBox1.Text)
            Next
            makeComboItems()
        End If
        Return isSaveSuccessed
    End Function

    ''' <summary>
    ''' Loads each history list into a throwaway MySentakuCombo and copies its items into an array
    ''' for the rows' lazy combo loading.
    ''' </summary>
    Private Sub makeComboItems()
        With New MySentakuCombo
            ._Myデータ読込み("経過記録_分類", True, True)
            m分類Items = .ComboBox1.Items.Cast(Of cComboData)().ToArray
        End With
        With New MySentakuCombo
            ._Myデータ読込み("経過記録_場所", True, True)
            m場所Items = .ComboBox1.Items.Cast(Of cComboData)().ToArray
        End With

    End Sub

#End Region

#Region "印刷"

    Private m分類Items As cComboData()
    Private m場所Items As cComboData()
#End Region

End Class
