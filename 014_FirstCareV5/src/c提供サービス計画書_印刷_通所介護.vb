' Builds the print job for the day-care plan and the function-training plan from a print dialog.
' On load, the dialog defaults come from cached and saved settings. InvokeDlg印刷Screen2Field copies
' the checkboxes and delivery text into fields, and doPrint各計画書毎の印刷 then appends cell lists to
' m印刷処理.PrintDataListOfList. The day-care plan record is loaded into mデータ_計画書 and reshaped into a
' v5 print object by Get通所介護計画書データ_印刷用, which also carries the dialog's office and report-type
' choices. The training plan output reuses such an object to append its consent and delivery
' section.
Imports FCLib
Public Class c提供サービス計画書_印刷_通所介護
    Inherits Abstract印刷_サービス計画_提供サービス計画書

    Private Dlg印刷_通所介護 As Dlg提供サービス計画書_印刷_通所介護
    ''' <summary>
    ''' Day-care plan record used by both print branches; the training branch loads it only if the
    ''' plan branch left it empty.
    ''' </summary>
    Private mデータ_計画書 As cデータ_提供サービス計画書_通所介護計画書

    ''' <summary>
    ''' Copied from the dialog's checkboxes in InvokeDlg印刷Screen2Field and read in doPrint各計画書毎の印刷
    ''' to decide which documents are produced.
    ''' </summary>
    Private Is印刷対象_通所介護計画書 As Boolean
    Private Is印刷対象_機能訓練計画書 As Boolean

    Public Sub New(ByVal ParentFom As Form _
                   , ByVal argFK_利用者 As String _
                   , ByVal argArray作成状況リスト() As cデータ_基本 _
                   , ByVal argSelected作成状況リストIndex As Integer _
                   , ByVal argTargetデータ As cデータ_基本 _
                   , ByVal argKeyOf関連データ As Integer)

        ' Fixes the service type to 通所介護 for the base print class.
        MyBase.New(ParentFom, argFK_利用者, argArray作成状況リスト, argSelected作成状況リストIndex, argTargetデータ, argKeyOf関連データ, en.サービス種類.通所介護)
    End Sub

    Protected Overrides ReadOnly Property 印刷ドキュメント名() As String
        Get
            Return "通所介護計画書・通所介護機能訓練計画書"
        End Get
    End Property


    Protected Overrides Sub Create印刷Dialog()

        Me.Dlg印刷_通所介護 = New Dlg提供サービス計画書_印刷_通所介護

        With Dlg印刷_通所介護

            ' Widens the consent box's container to 447 and sizes the box 17 narrower (430),
            ' nudged 2 to the left, with input capped at 35 characters.
            .txt同意欄文章.Parent.Width = 447
            .txt同意欄文章.Width = .txt同意欄文章.Parent.Width - 17
            .txt同意欄文章.Left -= 2
            .txt同意欄文章.MaxLength = 35

            ' The delivery text box copies the consent box's container width, width, position and
            ' limit so both fields line up on the dialog.
            .txt交付欄の文章.Parent.Width = .txt同意欄文章.Parent.Width
            .txt交付欄の文章.Width = .txt同意欄文章.Width
            .txt交付欄の文章.Left = .txt同意欄文章.Left
            .txt交付欄の文章.MaxLength = .txt同意欄文章.MaxLength

            .MyComboBox自社事業所名称リスト._InitCombo_認証適用後_機能訓練計画書()

        End With


    End Sub

    Protected Overrides ReadOnly Property Dlg印刷_提供サービス計画() As AbstractDlg印刷_サービス計画_提供サービス計画書
        Get
            Return Me.Dlg印刷_通所介護
        End Get
    End Property

    Protected Overrides Function Create印刷用_データ_基本情報インスタンス() As Abstractデータ_提供サービス計画書_基本情報v5

        Return New cデータ_提供サービス計画書_基本情報_通所介護
    End Function


    Protected Overrides Property 初期値情報_利用者同意欄文章() As String
        Get

            Return mCashManager.m初期値情報.通所介護計画書_利用者同意欄文章
        End Get
        Set(value As String)

            mCashManager.m初期値情報.通所介護計画書_利用者同意欄文章 = value
        End Set
    End Property

    Protected Overrides ReadOnly Property 利用者同意欄文章_フィールド名() As String
        Get

            Return "通所介護計画書_利用者同意欄文章"
        End Get
    End Property

    Protected Overrides ReadOnly Property 利用者同意欄文章_未設定時文字列() As String
        Get

            Return "上記の通所介護計画について説明を受け、同意しました。"
        End Get
    End Property

    '--------------------------------ここから印刷processing------------------------------

    Protected Overrides Sub InvokeDlg印刷Screen2Field()
        MyBase.InvokeDlg印刷Screen2Field()

        Me.Is印刷対象_通所介護計画書 = Me.Dlg印刷_通所介護.chk通所介護計画書.Checked
        Me.Is印刷対象_機能訓練計画書 = Me.Dlg印刷_通所介護.chk機能訓練計画書.Checked

        ' Only an edited delivery text updates the cached initial settings and is saved under the
        ' 通所介護計画書_交付欄文章 field, so unchanged text causes no save.
        If mCashManager.m初期値情報.通所介護計画書_交付欄文章 <> Me.Dlg印刷_通所介護.txt交付欄の文章.Text Then

            mCashManager.m初期値情報.通所介護計画書_交付欄文章 = Me.Dlg印刷_通所介護.txt交付欄の文章.Text
            Me.Save同意欄_交付欄_文章To初期値情報("通所介護計画書_交付欄文章", Me.Dlg印刷_通所介護.txt交付欄の文章.Text)
        End If

    End Sub

    Protected Overrides Sub InvokeLoad時Controlセット()
        MyBase.InvokeLoad時Controlセット()
        ' Every dialog opens with the user-status, day-care plan and training plan boxes ticked.
        Me.Dlg印刷_提供サービス計画.chk利用者状況.Checked = True

        Me.Dlg印刷_通所介護.chk通所介護計画書.Checked = True
        Me.Dlg印刷_通所介護.chk機能訓練計画書.Checked = True

        ' An empty cached delivery text falls back to the built-in sentence.
        If mCashManager.m初期値情報.通所介護計画書_交付欄文章 <> "" Then

            Me.Dlg印刷_通所介護.txt交付欄の文章.Text = mCashManager.m初期値情報.通所介護計画書_交付欄文章
        Else

            Me.Dlg印刷_通所介護.txt交付欄の文章.Text = "上記通所介護計画書の内容を説明し、交付しました。"
        End If

        Me.Dlg印刷_通所介護.gb介護予防.Visible = False

        '通所介護サービス計画_帳票種類系
        With Me.Dlg印刷_通所介護
            ' A stored value of "1" selects a report type; if neither setting is "1", the normal
            ' day-care type is chosen, so at least one radio button starts checked.
            Dim xIs通所介護 As Boolean = PropIni.通所介護サービス計画_帳票種類_通所介護 = "1"
            Dim xIs地域通所 As Boolean = PropIni.通所介護サービス計画_帳票種類_地域通所 = "1"
            If xIs通所介護 = False AndAlso xIs地域通所 = False Then xIs通所介護 = True
            .rb帳票種類_通所介護.Checked = xIs通所介護
            .rb帳票種類_地域通所.Checked = xIs地域通所
        End With

    End Sub

    Protected Overrides Sub doPrint各計画書毎の印刷(ByVal arg印刷データ As List(Of List(Of c印刷_Cell)))
        MyBase.doPrint各計画書毎の印刷(arg印刷データ)

        Dim tDataList As New List(Of c印刷_Cell)
        Dim 全体の印刷可能幅 As Integer

        全体の印刷可能幅 = m印刷処理.PrintableSize.Width

        '帳票種類系
        With Me.Dlg印刷_通所介護
            ' The chosen report type is saved for the next load only when the preventive-care
            ' option is not selected; choosing that option leaves the stored settings unchanged.
            If .rb帳票種類_介護予防.Checked = False Then
                PropIni.通所介護サービス計画_帳票種類_通所介護 = If(.rb帳票種類_通所介護.Checked, "1", "0")
                PropIni.通所介護サービス計画_帳票種類_地域通所 = If(.rb帳票種類_地域通所.Checked, "1", "0")
            End If
        End With


        '通所介護計画書
        If Me.Is印刷対象_通所介護計画書 Then

            Dim xデータForcast計画 As cデータ_提供サービス計画書_通所介護計画書v5

            ' A day-care plan passed as the print target is used as is; otherwise the plan is
            ' loaded by the related-data key.
            If TypeOf (Me.PrintTargetData) Is cデータ_提供サービス計画書_通所介護計画書 Then

                Me.mデータ_計画書 = Me.PrintTargetData
            Else

                Me.mデータ_計画書 = New cデータ_提供サービス計画書_通所介護計画書
                Me.mデータ_計画書.LoadData("", String.Format("[FK_計画基準] = {0}", Me.mKeyOf関連データ), "")
            End If

            ' Converts the record into the v5 print object, which also picks up the dialog's
            ' office and report-type choices.
            xデータForcast計画 = Me.Get通所介護計画書データ_印刷用()

            ' PrintKeikakusyo fills tDataList, which is then added to the job as a single list.
            xデータForcast計画.PrintKeikakusyo(Me.データ_基本情報, 全体の印刷可能幅, tDataList, Me.Is題名に介護予防をつける)
            'tDataListをAddする以外の約束は無い

            m印刷処理.PrintDataListOfList.Add(tDataList)
        End If

        '機能訓練計画書
        If Me.Is印刷対象_機能訓練計画書 Then

            ' Covers the case where only the training plan is ticked, so the plan branch above did
            ' not load the record.
            If Me.mデータ_計画書 Is Nothing Then

                Me.mデータ_計画書 = New cデータ_提供サービス計画書_通所介護計画書
                Me.mデータ_計画書.LoadData("", String.Format("[FK_計画基準] = {0}", Me.mKeyOf関連データ), "")
            End If

            c提供サービス計画_機能訓練計画書.s_CreateDictionary訓練内容マスター()

            Dim xData機能訓練計画書_Selected As cデータ_提供サービス計画_機能訓練計画01_基本 = Nothing

            ' A training plan passed as the print target is used directly, borrowing the user key
            ' from the day-care plan when its own is empty.
            If TypeOf (Me.PrintTargetData) Is cデータ_提供サービス計画_機能訓練計画01_基本 Then

                xData機能訓練計画書_Selected = Me.PrintTargetData

                If "" = xData機能訓練計画書_Selected.FK_利用者 Then
                    xData機能訓練計画書_Selected.FK_利用者 = Me.mデータ_計画書.FK_利用者
                End If

            Else

                ' Each matching row replaces the previous one, so the last row in the query's
                ' order is the one printed.
                For Each xAdoObj As cAdo In New SelectAll(cデータ_提供サービス計画_機能訓練計画01_基本.TBL_NAME, String.Format("[FK_利用者] = '{0}' And [FK_計画基準] = '{1}'", Me.mFK_利用者, Me.mKeyOf関連データ), "", FCLib.fc.AdoObj_Seq)

                    xData機能訓練計画書_Selected = New cデータ_提供サービス計画_機能訓練計画01_基本
                    xData機能訓練計画書_Selected.LoadData_Ado(xAdoObj)
                Next
            End If

            ' With no training plan found, an empty one carrying the user key is printed instead,
            ' giving a blank form.
            If xData機能訓練計画書_Selected Is Nothing Then

                xData機能訓練計画書_Selected = New cデータ_提供サービス計画_機能訓練計画01_基本

                xData機能訓練計画書_Selected.FK_利用者 = Me.mFK_利用者
            End If


            If Not xData機能訓練計画書_Selected Is Nothing Then

                Dim xPrint機能訓練計画書 As New c印刷_機能訓練計画書(Me.データ_基本情報, xData機能訓練計画書_Selected, PropRes.印刷設定_居宅サービス計画_枠外作成年月日)

                ' The training plan starts at 2800 - 450 = 2350 and is drawn 50 units narrower
                ' than the full printable width.
                Dim refTop As Integer = 2800 - 450

                xPrint機能訓練計画書.doPrint機能訓練計画書(m印刷処理.PrintDataListOfList, refTop, 全体の印刷可能幅 - 50)

                ' The consent and delivery section is appended to the last cell list in the
                ' collection, drawn from refTop as it stands after the training plan call, at full
                ' width.
                Dim x機能訓練同意欄列 As List(Of c印刷_Cell) = m印刷処理.PrintDataListOfList(m印刷処理.PrintDataListOfList.Count - 1)

                ' Builds a fresh v5 object for this, which again saves the office selection to the
                ' settings.
                Me.Get通所介護計画書データ_印刷用.PrintBody同意欄_交付欄_機能訓練計画書印刷用(x機能訓練同意欄列, refTop, 全体の印刷可能幅)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Copies the loaded plan into a new v5 print object, renaming fields on the way: assistance
    ''' items 1, 2 and 3 become morning, daytime and afternoon, and 報酬区分1 and 2 become the minimum
    ''' and maximum time. mデータ_計画書 must be loaded before the call.
    ''' </summary>
    Private Function Get通所介護計画書データ_印刷用() As cデータ_提供サービス計画書_通所介護計画書v5

        Dim xNewData As New cデータ_提供サービス計画書_通所介護計画書v5
        With xNewData
            .FK_利用者 = Me.mデータ_計画書.FK_利用者
            .利用者名 = Me.mデータ_計画書.利用者_氏名
            .作成年月日 = Me.mデータ_計画書.作成日
            .作成者名 = Me.mデータ_計画書.作成者

            .解決すべき課題 = Me.mデータ_計画書.援助目標データ.解決すべき課題
            .長期目標 = Me.mデータ_計画書.援助目標データ.長期目標
            .短期目標 = Me.mデータ_計画書.援助目標データ.短期目標
            .本人家族の希望 = Me.mデータ_計画書.援助目標データ.本人家族の希望
            .お願い = Me.mデータ_計画書.援助目標データ.お願い

            .送り_有無 = Me.mデータ_計画書.送り
            .迎え_有無 = Me.mデータ_計画書.迎え

            ' Times 1 to 16 are copied; contents run 1 to 13 plus プログラム内容14_旧昼食.
            .プログラム_時刻1 = Me.mデータ_計画書.プログラム時間1
            .プログラム_時刻2 = Me.mデータ_計画書.プログラム時間2
            .プログラム_時刻3 = Me.mデータ_計画書.プログラム時間3
            .プログラム_時刻4 = Me.mデータ_計画書.プログラム時間4
            .プログラム_時刻5 = Me.mデータ_計画書.プログラム時間5
            .プログラム_時刻6 = Me.mデータ_計画書.プログラム時間6
            .プログラム_時刻7 = Me.mデータ_計画書.プログラム時間7
            .プログラム_時刻8 = Me.mデータ_計画書.プログラム時間8
            .プログラム_時刻9 = Me.mデータ_計画書.プログラム時間9
            .プログラム_時刻10 = Me.mデータ_計画書.プログラム時間10
            .プログラム_時刻11 = Me.mデータ_計画書.プログラム時間11
            .プログラム_時刻12 = Me.mデータ_計画書.プログラム時間12
            .プログラム_時刻13 = Me.mデータ_計画書.プログラム時間13
            .プログラム_時刻14 = Me.mデータ_計画書.プログラム時間14
            .プログラム_時刻15 = Me.mデータ_計画書.プログラム時間15
            .プログラム_時刻16 = Me.mデータ_計画書.プログラム時間16

            .プログラム_内容1 = Me.mデータ_計画書.プログラム内容1
            .プログラム_内容2 = Me.mデータ_計画書.プログラム内容2
            .プログラム_内容3 = Me.mデータ_計画書.プログラム内容3
            .プログラム_内容4 = Me.mデータ_計画書.プログラム内容4
            .プログラム_内容5 = Me.mデータ_計画書.プログラム内容5
            .プログラム_内容6 = Me.mデータ_計画書.プログラム内容6
            .プログラム_内容7 = Me.mデータ_計画書.プログラム内容7
            .プログラム_内容8 = Me.mデータ_計画書.プログラム内容8
            .プログラム_内容9 = Me.mデータ_計画書.プログラム内容9
            .プログラム_内容10 = Me.mデータ_計画書.プログラム内容10
            .プログラム_内容11 = Me.mデータ_計画書.プログラム内容11
            .プログラム_内容12 = Me.mデータ_計画書.プログラム内容12
            .プログラム_内容13 = Me.mデータ_計画書.プログラム内容13
            .プログラム_内容14_旧昼食 = Me.mデータ_計画書.プログラム内容14_旧昼食

            .項目_午前 = Me.mデータ_計画書.援助内容データ.項目1
            .項目_日中 = Me.mデータ_計画書.援助内容データ.項目2
            .項目_午後 = Me.mデータ_計画書.援助内容データ.項目3

            .内容_午前 = Me.mデータ_計画書.援助内容データ.内容1
            .内容_日中 = Me.mデータ_計画書.援助内容データ.内容2
            .内容_午後 = Me.mデータ_計画書.援助内容データ.内容3

            .留意事項_午前 = Me.mデータ_計画書.援助内容データ.留意事項1
            .留意事項_日中 = Me.mデータ_計画書.援助内容データ.留意事項2
            .留意事項_午後 = Me.mデータ_計画書.援助内容データ.留意事項3

            .提供開始時刻 = Me.mデータ_計画書.提供時間開始
            .提供終了時刻 = Me.mデータ_計画書.提供時間終了

            .報酬区分_最低時間 = Me.mデータ_計画書.報酬区分1
            .報酬区分_最高時間 = Me.mデータ_計画書.報酬区分2

            .Is利用予定_月 = Me.mデータ_計画書.利用予定_月
            .Is利用予定_火 = Me.mデータ_計画書.利用予定_火
            .Is利用予定_水 = Me.mデータ_計画書.利用予定_水
            .Is利用予定_木 = Me.mデータ_計画書.利用予定_木
            .Is利用予定_金 = Me.mデータ_計画書.利用予定_金
            .Is利用予定_土 = Me.mデータ_計画書.利用予定_土
            .Is利用予定_日 = Me.mデータ_計画書.利用予定_日

            .評価年月日 = Me.mデータ_計画書.評価年月日
            .評価者名 = Me.mデータ_計画書.評価者
            .評価 = Me.mデータ_計画書.評価

            ' With no office selected (index -1), the office name and key keep their empty
            ' defaults.
            If Me.Dlg印刷_通所介護.MyComboBox自社事業所名称リスト.SelectedIndex > -1 Then

                .jigsyosyoNameSelectedBySettingDlg = Me.Dlg印刷_通所介護.MyComboBox自社事業所名称リスト._GetSelected事業所名称
                .jigyosyoKeySelectedBySettingDlg = Me.Dlg印刷_通所介護.MyComboBox自社事業所名称リスト._GetSelected事業所PK_Key
            End If

            ' Report type is set here because PrintKeikakusyo and the provision statement text
            ' depend on it.
            .Set帳票種類_PrintKeikakusyoの前にこれを呼ぶ(Me.Dlg印刷_通所介護.rb帳票種類_通所介護.Checked _
                                               , Me.Dlg印刷_通所介護.rb帳票種類_地域通所.Checked _
                                               , Me.Dlg印刷_通所介護.rb帳票種類_介護予防.Checked)

        End With

        ' The selected office's service number and name are written to the settings file whenever
        ' an office is selected.
        If Me.Dlg印刷_通所介護.MyComboBox自社事業所名称リスト.SelectedIndex > -1 Then

            Dim xLastFixedサービス番号 As String = Me.Dlg印刷_通所介護.MyComboBox自社事業所名称リスト._SelectedIsサービス番号
            Dim xLastFixed事業所名称 As String = Me.Dlg印刷_通所介護.MyComboBox自社事業所名称リスト._GetSelected事業所名称

            PropIni_.サービス計画_通所介護印刷_選択事業所_サービス番号 = xLastFixedサービス番号
            PropIni_.サービス計画_通所介護印刷_選択事業所_事業所名称 = xLastFixed事業所名称

        End If

        Return xNewData
    End Function

End Class

''' <summary>
''' Basic information screen for the day-care plan, supplying its print class, data type and cache
''' field names, and asking for confirmation before deleting a plan whose training plans have
''' records.
''' </summary>
Public Class c提供サービス計画書_基本情報_通所介護計画書
    Inherits Abstract画面_提供サービス計画書_基本情報

    Public Overrides Function CreateMyページ切り替えボタン() As Abstract提供サービス計画書ページ切り替えボタン
        Return New My提供サービス計画書ページ切り替え_通所介護
    End Function

    Public Overrides Function Create印刷クラスインスタンス() As Abstract印刷_サービス計画_提供サービス計画書

        ' Passes PK_計画基準 as the related-data key, which the print class uses to find the plan and
        ' the training plan rows.
        Return New c提供サービス計画書_印刷_通所介護(クライアントForm _
                   , mFirstCare_共通情報.Selected利用者Key _
                   , mViewList _
                   , mSelIndex _
                   , mData _
                   , mData.PK_計画基準)
    End Function

    Public Overrides Function Create基本情報データインスタンス() As Abstractデータ_提供サービス計画書_基本情報v5

        Return New cデータ_提供サービス計画書_基本情報_通所介護
    End Function

    Public Overrides Sub Create基本情報データインスタンスWithItemData(itemList As List(Of cItemData))

        ' myData is assigned only here, so mData returns Nothing until this has run.
        myData = New cデータ_提供サービス計画書_基本情報_通所介護(itemList, "T_サービス計画_提供_基本情報")
    End Sub
    Private myData As cデータ_提供サービス計画書_基本情報_通所介護
    Public Overrides ReadOnly Property mData As Abstractデータ_提供サービス計画書_基本情報v5
        Get
            Return myData
        End Get
    End Property

    Public Overrides Function サービス種類() As en.サービス種類

        Return en.サービス種類.通所介護
    End Function
    ''' <summary>
    ''' Shared across instances and also used by the user-status record screen, so the last
    ''' creation-status choice is kept when switching screens.
    ''' </summary>
    Public Shared Property 通所介護作成状況ComboLastSelectedIndex As Integer


    Public Overrides Property 作成状況ComboLastSelectedIndex() As Integer
        Get
            Return 通所介護作成状況ComboLastSelectedIndex
        End Get
        Set(value As Integer)
            通所介護作成状況ComboLastSelectedIndex = value
        End Set
    End Property

    Public Overrides ReadOnly Property 利用者キャッシュ最新作成日フィールド名() As String
        Get
            Return "通所介護計画書_最終更新日"
        End Get
    End Property

    Public Overrides ReadOnly Property 利用者キャッシュ最新作成番号フィールド名() As String
        Get
            Return "通所介護計画書_最新作成番号"
        End Get
    End Property

    Public Overrides Sub Click_削除ボタン(sender As Object, e As EventArgs)

        ' Confirmation is asked only when a linked training plan has records; answering No returns
        ' before the base delete runs.
        If is機能訓練計画書が存在し記録も存在する() Then

            Dim ret As MsgBoxResult = MsgBox("機能訓練記録が存在します。続行しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical)

            If ret = MsgBoxResult.No Then Return

        End If
        MyBase.Click_削除ボタン(sender, e)

    End Sub

    ''' <summary>
    ''' For each training plan tied to this plan's PK_計画基準, looks for any training record of that
    ''' plan dated from its 開始日 to its 終了日, both ends included by BETWEEN, and returns True on the
    ''' first hit. For example, a single record dated on the 終了日 is enough to trigger the prompt.
    ''' </summary>
    Private Function is機能訓練計画書が存在し記録も存在する() As Boolean

        With Me.mData

            For Each xAdoObj As cAdo In New SelectAll(cデータ_提供サービス計画_機能訓練計画01_基本.TBL_NAME, String.Format("[FK_計画基準] = '{0}'", .PK_計画基準), "", fc.AdoObj_Seq)

                Dim x機能訓練計画 As New cデータ_提供サービス計画_機能訓練計画01_基本(xAdoObj)

                For Each xAdoObj機能訓練記録 As cAdo In New SelectAll(cデータ_機能訓練記録01_基本._TBL名, String.Format("[FK_機能訓練計画書_基本] = '{0}' And [対象年月日] Between '{1}' And '{2}'", x機能訓練計画.PK_機能訓練計画書_基本, x機能訓練計画.開始日, x機能訓練計画.終了日), "", xAdoObj)

                    Return True
                Next
            Next

        End With

        Return False
    End Function
End Class
