' Drives the print dialog for a day-care service plan or its evaluation, then builds the report
' data and shows a landscape preview. Create印刷Dialog builds and sizes the dialog and fills the
' staff combos. InvokeLoad時Controlセット then fills the controls from saved initial values and ini
' settings. InvokeDlg印刷Screen2Field writes changed texts back to both the cache and the M_初期値情報
' table. DoPrint assembles the data through GetH27通所介護計画書_印刷データ, picks the plan or evaluation
' report, and saves the chosen options back to the ini. Every branch depends on Is通所介護評価, and the
' evaluation and the plan keep separate agreement, delivery and title texts.
Imports FirstCareV5.FCLib
Imports FirstCareV5.xUtils
Imports FCLib
Imports FCLib.ADO_Alias


Public Class c提供サービス計画書_印刷_H27通所介護
   Inherits Abstract印刷_サービス計画_H27通書介護計画書

   ''' <summary>
   ''' The one dialog instance. It is created in Create印刷Dialog, and every other member reads its
   ''' controls, so that method must run before the load, save and print steps.
   ''' </summary>
   Private Dlg印刷_H27通所介護 As Dlg提供サービス計画書_印刷_H27通所介護


#Region "初期値管理自動学習項目タプル作成"
   Private Is印刷対象_通所介護計画書 As Boolean
   Private Is印刷対象_機能訓練計画書 As Boolean
#End Region


   Public Sub New(ByVal ParentFom As Form,
                  ByVal argFK_利用者 As String,
                  ByVal argTargetデータ As cデータ_提供サービス計画書_H27通所介護計画書,
                  ByVal argサービス種類 As en.サービス種類,
                  ByVal argKeyOf関連データ As Integer,
                  ByVal arg通所介護計画書 As String,
                  ByVal argタイトル As String,
                  ByVal argIs評価 As Boolean)
      MyBase.New(ParentFom, argFK_利用者, argTargetデータ, argサービス種類, argKeyOf関連データ, arg通所介護計画書, argタイトル, argIs評価)
   End Sub

   Protected Overrides ReadOnly Property 印刷ドキュメント名() As String
      Get
         Return "通所介護計画書"
      End Get
   End Property

   Protected Overrides Sub Create印刷Dialog()

      ' A new dialog is built on each call, so any control state from an earlier dialog is
      ' discarded.
      Dlg印刷_H27通所介護 = New Dlg提供サービス計画書_印刷_H27通所介護

#Region "初期化"
      With Dlg印刷_H27通所介護
         Dim w管理者 As cデータ_ログイン
         Dim w説明者 As cデータ_ログイン

         .lbl通所介護計画書.Text = 通所介護計画書

         '同意欄、交付欄の幅を会う度に生成時点で補正をかける
         '同意欄、交付欄の幅を会う度に認証後スコープで 最大長を読み込んで、且つ、 フォントメトリクスAPIによって幅を割り出して生成時点で補正をかけるのは直感的でないので
         '直接生成時点で補正をかける。
         .txt同意欄文章.Parent.Width = 447
         ' The box is 17 pixels narrower than its parent: 447 - 17 = 430. The input limit is 35
         ' characters.
         .txt同意欄文章.Width = .txt同意欄文章.Parent.Width - 17
         .txt同意欄文章.Left -= 2
         .txt同意欄文章.MaxLength = 35

         ' The delivery box copies the agreement box's final parent width, width, left edge and
         ' length limit, so both boxes line up exactly.
         .txt交付欄の文章.Parent.Width = .txt同意欄文章.Parent.Width
         .txt交付欄の文章.Width = .txt同意欄文章.Width
         .txt交付欄の文章.Left = .txt同意欄文章.Left
         .txt交付欄の文章.MaxLength = .txt同意欄文章.MaxLength


         ''ダイアログ印刷 - 自社事業所コンボボックスの初期化
         .MyComboBox自社事業所名称リスト._InitCombo_認証適用後_機能訓練計画書()

         '管理者
         .cmb管理者.Items.Clear()
         ' The manager and explainer combos are filled from the same staff cache. Entries that are
         ' Nothing or not valid (IsYuko) are skipped. Each item shows the surname and given name
         ' joined by a space and holds the staff code.
         For Each w管理者 In mCashManager.mSyokuinJoho
            If w管理者 IsNot Nothing AndAlso w管理者.IsYuko Then
               .cmb管理者.Items.Add(New cComboData(w管理者.Sei & " " & w管理者.Mei, w管理者.SyokuinCode))
            End If
         Next

         '説明者
         .cmb説明者.Items.Clear()
         For Each w説明者 In mCashManager.mSyokuinJoho
            If w説明者 IsNot Nothing AndAlso w説明者.IsYuko Then
               .cmb説明者.Items.Add(New cComboData(w説明者.Sei & " " & w説明者.Mei, w説明者.SyokuinCode))
            End If
         Next
      End With
#End Region

   End Sub

   ''' <summary>
   ''' Exposes the concrete dialog to the base class through its abstract base type.
   ''' </summary>
   Protected Overrides ReadOnly Property Dlg印刷_H27通所介護計画() As AbstractDlg印刷_計画書関連_基本
      Get
         Return Dlg印刷_H27通所介護
      End Get
   End Property

   Protected Overrides Sub InvokeDlg印刷Screen2Field()
      MyBase.InvokeDlg印刷Screen2Field()

      ' An evaluation and a plan each store their own three texts under separate initial-value
      ' keys. The manager and explainer names further down are shared by both.
      If Is通所介護評価 Then
         '初期値情報 - 通所介護計画書評価 - 利用者同意欄文章 
         If mCashManager.m初期値情報.通所介護計画書評価_利用者同意欄文章 <> Dlg印刷_H27通所介護.txt同意欄文章.Text Then
            mCashManager.m初期値情報.通所介護計画書評価_利用者同意欄文章 = Dlg印刷_H27通所介護.txt同意欄文章.Text
            Call Save同意欄_交付欄_文章To初期値情報("通所介護計画書評価_利用者同意欄文章", Dlg印刷_H27通所介護.txt同意欄文章.Text)
         End If

         '初期値情報 - 通所介護計画書評価 - 交付欄文章 
         If mCashManager.m初期値情報.通所介護計画書評価_交付欄文章 <> Dlg印刷_H27通所介護.txt交付欄の文章.Text Then
            mCashManager.m初期値情報.通所介護計画書評価_交付欄文章 = Dlg印刷_H27通所介護.txt交付欄の文章.Text
            Call Save同意欄_交付欄_文章To初期値情報("通所介護計画書評価_交付欄文章", Dlg印刷_H27通所介護.txt交付欄の文章.Text)
         End If

         '初期値情報 - 第一号通所事業タイトル
         If mCashManager.m初期値情報.通所介護計画書評価_第一号通所事業タイトル <> Dlg印刷_H27通所介護.txtその他タイトル.Text Then
            mCashManager.m初期値情報.通所介護計画書評価_第一号通所事業タイトル = Dlg印刷_H27通所介護.txtその他タイトル.Text
            Call Save同意欄_交付欄_文章To初期値情報("通所介護計画書評価_第一号通所事業タイトル", Dlg印刷_H27通所介護.txtその他タイトル.Text)
         End If
      Else

         '初期値情報 - 通所介護計画書 - 利用者同意欄文章 
         If mCashManager.m初期値情報.通所介護計画書_利用者同意欄文章 <> Dlg印刷_H27通所介護.txt同意欄文章.Text Then
            mCashManager.m初期値情報.通所介護計画書_利用者同意欄文章 = Dlg印刷_H27通所介護.txt同意欄文章.Text
            Call Save同意欄_交付欄_文章To初期値情報("通所介護計画書_利用者同意欄文章", Dlg印刷_H27通所介護.txt同意欄文章.Text)
         End If

         '初期値情報 - 通所介護計画書 - 交付欄文章 
         If mCashManager.m初期値情報.通所介護計画書_交付欄文章 <> Dlg印刷_H27通所介護.txt交付欄の文章.Text Then
            mCashManager.m初期値情報.通所介護計画書_交付欄文章 = Dlg印刷_H27通所介護.txt交付欄の文章.Text
            Call Save同意欄_交付欄_文章To初期値情報("通所介護計画書_交付欄文章", Dlg印刷_H27通所介護.txt交付欄の文章.Text)
         End If

         '初期値情報 - 第一号通所事業タイトル
         If mCashManager.m初期値情報.通所介護計画書_第一号通所事業タイトル <> Dlg印刷_H27通所介護.txtその他タイトル.Text Then
            mCashManager.m初期値情報.通所介護計画書_第一号通所事業タイトル = Dlg印刷_H27通所介護.txtその他タイトル.Text
            Call Save同意欄_交付欄_文章To初期値情報("通所介護計画書_第一号通所事業タイトル", Dlg印刷_H27通所介護.txtその他タイトル.Text)
         End If
      End If

      '初期値情報 - サービス計画書_通所介護_交付欄_管理者名
      If mCashManager.m初期値情報.通所介護計画書_交付欄_管理者名 <> Dlg印刷_H27通所介護.cmb管理者.Text Then
         mCashManager.m初期値情報.通所介護計画書_交付欄_管理者名 = Dlg印刷_H27通所介護.cmb管理者.Text
         Call Save同意欄_交付欄_文章To初期値情報("通所介護計画書_交付欄_管理者名", Dlg印刷_H27通所介護.cmb管理者.Text)
      End If

      '初期値情報 - サービス計画書_通所介護_交付欄_説明者名
      If mCashManager.m初期値情報.通所介護計画書_交付欄_説明者名 <> Dlg印刷_H27通所介護.cmb説明者.Text Then
         mCashManager.m初期値情報.通所介護計画書_交付欄_説明者名 = Dlg印刷_H27通所介護.cmb説明者.Text
         Call Save同意欄_交付欄_文章To初期値情報("通所介護計画書_交付欄_説明者名", Dlg印刷_H27通所介護.cmb説明者.Text)
      End If

   End Sub

   Protected Overrides Sub InvokeLoad時Controlセット()
      MyBase.InvokeLoad時Controlセット()

      If Is通所介護評価 Then
         '初期値情報 - 通所介護　同意欄文章
         If mCashManager.m初期値情報.通所介護計画書評価_利用者同意欄文章 <> "" Then
            Dlg印刷_H27通所介護.txt同意欄文章.Text = mCashManager.m初期値情報.通所介護計画書評価_利用者同意欄文章
         Else
            Dlg印刷_H27通所介護.txt同意欄文章.Text = "上記の評価について説明を受けました。"
         End If

         '初期値情報 - 通所介護　交付欄文章
         If mCashManager.m初期値情報.通所介護計画書評価_交付欄文章 <> "" Then
            Dlg印刷_H27通所介護.txt交付欄の文章.Text = mCashManager.m初期値情報.通所介護計画書評価_交付欄文章
         Else
            Dlg印刷_H27通所介護.txt交付欄の文章.Text = "上記評価に基づき説明を行いましたので、ご報告申し上げます。"
         End If

         '初期値情報 - 第一号通所事業タイトル
         If mCashManager.m初期値情報.通所介護計画書評価_第一号通所事業タイトル <> "" Then
            Dlg印刷_H27通所介護.txtその他タイトル.Text = mCashManager.m初期値情報.通所介護計画書評価_第一号通所事業タイトル
         Else
            ' The free-text title has no default, so an empty saved value leaves the box empty.
            Dlg印刷_H27通所介護.txtその他タイトル.Text = ""
         End If
      Else
         '初期値情報 - 通所介護　同意欄文章
         If mCashManager.m初期値情報.通所介護計画書_利用者同意欄文章 <> "" Then
            Dlg印刷_H27通所介護.txt同意欄文章.Text = mCashManager.m初期値情報.通所介護計画書_利用者同意欄文章
         Else
            Dlg印刷_H27通所介護.txt同意欄文章.Text = "上記の計画について説明を受けました。"
         End If

         '初期値情報 - 通所介護　交付欄文章
         If mCashManager.m初期値情報.通所介護計画書_交付欄文章 <> "" Then
            Dlg印刷_H27通所介護.txt交付欄の文章.Text = mCashManager.m初期値情報.通所介護計画書_交付欄文章
         Else
            Dlg印刷_H27通所介護.txt交付欄の文章.Text = "上記計画の説明を行い内容に同意いただきましたので、ご報告申し上げます。"
         End If

         '初期値情報 - 第一号通所事業タイトル
         If mCashManager.m初期値情報.通所介護計画書_第一号通所事業タイトル <> "" Then
            Dlg印刷_H27通所介護.txtその他タイトル.Text = mCashManager.m初期値情報.通所介護計画書_第一号通所事業タイトル
         Else
            Dlg印刷_H27通所介護.txtその他タイトル.Text = ""
         End If
      End If

#Region "帳票種類初期化読み込み"
      ' Each ini value is compared with "1", so each variable is a Boolean. Any other value,
      ' including an empty one, counts as not selected.
      Dim w通所介護 = FCLib.PropIni.通所介護サービス計画_帳票種類_通所介護 = "1"
      Dim w地域通所 = FCLib.PropIni.通所介護サービス計画_帳票種類_地域通所 = "1"
      Dim wその他通所 = FCLib.PropIni.通所介護サービス計画_帳票種類_第一号通所事業 = "1"
      '初期値が全て無選択の場合
      If w通所介護 = False AndAlso w地域通所 = False AndAlso wその他通所 = False Then
         w通所介護 = True
      End If
      Dlg印刷_H27通所介護.rb帳票種類_通所介護.Checked = w通所介護
      Dlg印刷_H27通所介護.rb帳票種類_地域通所.Checked = w地域通所
      Dlg印刷_H27通所介護.rb帳票種類_その他.Checked = wその他通所
      ' The free-text title box is editable only when the その他 type was restored as selected.
      Dlg印刷_H27通所介護.txtその他タイトル.Enabled = wその他通所
#End Region

#Region "同意欄、交付欄初期化読み込み"
      Dim s利用者同意欄印刷 = PropIni_.Is利用者同意欄文章_印刷
      Dim s交付欄印刷 = PropIni_.Is交付欄文章_印刷
      Dim b利用者同意欄印刷 As Boolean
      Dim b交付欄印刷 As Boolean

      '初期値が全て無選択の場合
      If s利用者同意欄印刷 = "" AndAlso s交付欄印刷 = "" Then
         b利用者同意欄印刷 = True
         b交付欄印刷 = True
      Else
         b利用者同意欄印刷 = s利用者同意欄印刷 = "1"
         b交付欄印刷 = s交付欄印刷 = "1"
      End If
      Dlg印刷_H27通所介護.chk同意欄.Checked = b利用者同意欄印刷
      Dlg印刷_H27通所介護.chk交付欄.Checked = b交付欄印刷
#End Region

      'サービス計画書_通所介護_交付欄_管理者名
      'サービス計画書_通所介護_交付欄_説明者名
      Dlg印刷_H27通所介護.cmb管理者.Text = mCashManager.m初期値情報.通所介護計画書_交付欄_管理者名
      ' The names are assigned straight to the combo Text, so a saved name that is missing from
      ' the staff list still appears.
      Dlg印刷_H27通所介護.cmb説明者.Text = mCashManager.m初期値情報.通所介護計画書_交付欄_説明者名

   End Sub

   Public Overrides Sub DoPrint()

      Dim w印刷データ As cデータ_提供サービス計画書_H27印刷 = GetH27通所介護計画書_印刷データ()

      ' Both lists are sorted in ascending number order. For numbers 3 and 1 the comparer returns
      ' 3 - 1 = 2, which places 1 before 3.
      With データ_通所介護
         '提供内容リスト　提供内容_No順 
         .mListデータ_提供内容.Sort(Function(a As cデータ_提供サービス計画書_H27通所介護_サービス提供内容, b As cデータ_提供サービス計画書_H27通所介護_サービス提供内容) (a.サービス提供内容_No - b.サービス提供内容_No))

         'プログラムリスト　プログラム_No順 
         .mListデータ_プログラム.Sort(Function(a As cデータ_提供サービス計画書_H27通所介護_プログラム, b As cデータ_提供サービス計画書_H27通所介護_プログラム) (a.プログラム_No - b.プログラム_No))
      End With

      '印刷データ保持インスタンス
      Dim list As New List(Of GrapeCity.ActiveReports.SectionReport)

      Dim R_Name As String = String.Empty

      ' For an evaluation, only the 地域通所 and 介護予防 choices replace the title with an evaluation
      ' title. For any other choice, the title set in GetH27通所介護計画書_印刷データ is kept.
      If w印刷データ.Is通所介護評価 Then
         Dim rpt As New rptH27通所介護計画書_評価
         If Dlg印刷_H27通所介護.rb帳票種類_地域通所.Checked Then
            w印刷データ.タイトル = "地域密着型通所介護計画評価書"
         End If
         If Dlg印刷_H27通所介護.rb帳票種類_介護予防.Checked Then
            w印刷データ.タイトル = "介護予防通所介護計画評価書"
         End If
         '通所介護計画書 印刷
         rpt.mData = データ_通所介護
         rpt.印刷データ = w印刷データ
         R_Name = データ_通所介護.利用者_氏名 & "様 " & "通所介護計画書（評価）"
         list.Add(rpt)
      Else
         Const c_通所_rpt名 As String = "H27通所介護計画書"
         R_Name = c_通所_rpt名
         Dim rpt As New rptH27通所介護計画書
         rpt.mData = データ_通所介護
         rpt.印刷データ = w印刷データ
         R_Name = データ_通所介護.利用者_氏名 & "様 " & "通所介護計画書"
         list.Add(rpt)
      End If

      '印刷実行
      Dim abv As New BelriTix.c印刷プレビューActiveReports(BelriTix.AR_en.印刷_方向.L, R_Name, fcReport印刷.Get印刷設定(True, True), False, True)
      abv.Show(list)

      ' The report-type choice is not saved when 介護予防 is selected. The previous ini values stay,
      ' because the load step cannot restore that radio.
      If Dlg印刷_H27通所介護.rb帳票種類_介護予防.Checked = False Then
         'プロパティに書く
         FCLib.PropIni.通所介護サービス計画_帳票種類_通所介護 = IIf(Dlg印刷_H27通所介護.rb帳票種類_通所介護.Checked, "1", "0")
         FCLib.PropIni.通所介護サービス計画_帳票種類_地域通所 = IIf(Dlg印刷_H27通所介護.rb帳票種類_地域通所.Checked, "1", "0")
         FCLib.PropIni.通所介護サービス計画_帳票種類_第一号通所事業 = IIf(Dlg印刷_H27通所介護.rb帳票種類_その他.Checked, "1", "0")
      End If

      'プロパティに書く
      PropIni_.Is利用者同意欄文章_印刷 = IIf(Dlg印刷_H27通所介護.chk同意欄.Checked, "1", "0")
      PropIni_.Is交付欄文章_印刷 = IIf(Dlg印刷_H27通所介護.chk交付欄.Checked, "1", "0")

      Dim wIsサービス番号 As String
      Dim w事業所名称 As String

      'コンボボックスが全て解除されている時を除く
      If Dlg印刷_H27通所介護.MyComboBox自社事業所名称リスト.SelectedIndex > -1 Then
         wIsサービス番号 = Dlg印刷_H27通所介護.MyComboBox自社事業所名称リスト._SelectedIsサービス番号
         w事業所名称 = Dlg印刷_H27通所介護.MyComboBox自社事業所名称リスト._GetSelected事業所名称
         PropIni_.サービス計画_通所介護印刷_選択事業所_サービス番号 = wIsサービス番号
         PropIni_.サービス計画_通所介護印刷_選択事業所_事業所名称 = w事業所名称
      End If

   End Sub

#Region "計画書帳票データ_H27通所介護を作成"

   ''' <summary>
   ''' 計画書帳票データ_H27通所介護を作成
   ''' </summary>
   ''' <returns></returns>
   ''' <remarks></remarks>
   Private Function GetH27通所介護計画書_印刷データ() As cデータ_提供サービス計画書_H27印刷

      '新処理 
      Dim w計画書帳票データ As New cデータ_提供サービス計画書_H27印刷

      Dim c_利用者 = mCashManager.Get利用者情報(データ_通所介護.FK_利用者)

      Dim h As cCashHokensyo = c_利用者.GetHokensyoInf(#12/31/2099#, False, "")

      With w計画書帳票データ

         ' The title checks run in order and the later ones override earlier ones. The free-text
         ' title of その他 therefore wins over the base title.
         .タイトル = Me.通所介護計画書タイトル

         If Dlg印刷_H27通所介護.rb帳票種類_地域通所.Checked Then
            .タイトル = "地域密着型通所介護計画書"
         End If

         If Dlg印刷_H27通所介護.rb帳票種類_介護予防.Checked Then
            .タイトル = "介護予防通所介護計画書"
         End If

         If Dlg印刷_H27通所介護.rb帳票種類_その他.Checked Then
            .タイトル = Dlg印刷_H27通所介護.txtその他タイトル.Text
         End If

         .計画作成日 = FCLib.fc.d日付関係.和暦YMD(データ_通所介護.作成日, False)
         ' A null previous-creation date becomes an empty string instead of a formatted
         ' Japanese-era date.
         .前回作成日 = If(FCLib.mAdo.isNullDate(データ_通所介護.前回作成日), String.Empty, FCLib.fc.d日付関係.和暦YMD(データ_通所介護.前回作成日, False))
         .計画作成者 = データ_通所介護.計画作成者
         .共同作成者 = データ_通所介護.共同作成者
         .評価者 = データ_通所介護.評価者
         .共同評価者 = データ_通所介護.共同評価者

         .ふりがな = c_利用者.simeiKana
         .氏名 = c_利用者.simei
         .性別 = c_利用者.seibetu
         .生年月日 = FCLib.fc.d日付関係.和暦YMD(c_利用者.birth, False)

         ' An evaluation takes the age at the re-evaluation date, and a plan takes the age at the
         ' creation date.
         If Is通所介護評価 Then
            .年齢 = FCLib.fc.d日付関係.年齢(c_利用者.birth, データ_通所介護.再評価日)
         Else
            .年齢 = FCLib.fc.d日付関係.年齢(c_利用者.birth, データ_通所介護.作成日)
         End If

         .介護度 = データ_通所介護.要介護度

         .障害老人の日常生活自立度 = データ_通所介護.障害老人の日常生活自立度
         .認知症老人の日常生活自立度 = データ_通所介護.認知症老人の日常生活自立度

         ' The print switches are passed to the report as 1 or 0, not as Booleans.
         .Is利用者同意欄印刷 = IIf(Dlg印刷_H27通所介護.chk同意欄.Checked, 1, 0)
         .利用者同意文章 = Dlg印刷_H27通所介護.txt同意欄文章.Text

         .Is交付欄印刷 = IIf(Dlg印刷_H27通所介護.chk交付欄.Checked, 1, 0)
         .交付文章 = Dlg印刷_H27通所介護.txt交付欄の文章.Text

         ' With no support office key, the name is blank and no office lookup happens.
         If データ_通所介護.FK_介護支援事業所 = "" Then
            .交付欄支援事業所名称 = ""
         Else
            Dim c As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(データ_通所介護.FK_介護支援事業所)
            ' Not binds tighter than And. The prevention-support name is used only when the office
            ' has prevention support but no home-care support. In every other case, the home-care
            ' support name is used.
            If Not c.GetTantoService(FCLib.en.サービス種類.居宅介護支援) And c.GetTantoService(FCLib.en.サービス種類.介護予防支援) Then
               .交付欄支援事業所名称 = c.GetKobetuMeisyo(FCLib.en.サービス種類.介護予防支援)
            Else
               .交付欄支援事業所名称 = c.GetKobetuMeisyo(FCLib.en.サービス種類.居宅介護支援)
            End If
         End If

         .交付欄介護支援専門員名称 = データ_通所介護.介護支援専門員名称

         ' An unset delivery date (Nothing) prints as an empty string.
         .交付欄_交付日 = If(Dlg印刷_H27通所介護.SMyDate交付日._My日付 = Nothing, String.Empty, FCLib.fc.d日付関係.和暦YMD(Dlg印刷_H27通所介護.SMyDate交付日._My日付, False))

         .交付欄_管理者名 = Dlg印刷_H27通所介護.cmb管理者.Text
         .交付欄_説明者名 = Dlg印刷_H27通所介護.cmb説明者.Text

         ' With no own office selected, all office fields are blanked so that the report shows no
         ' stale data.
         If Dlg印刷_H27通所介護.MyComboBox自社事業所名称リスト.SelectedIndex < 0 Then
            .事業所名称 = String.Empty
            .事業所番号 = String.Empty
            .事業所郵便番号 = String.Empty
            .事業所住所 = String.Empty
            .事業所電話番号 = String.Empty
            .事業所Fax = String.Empty
            .事業所Email = String.Empty
         Else
            ' Details come from the office cache by primary key, while the printed name comes from
            ' the combo's own selection.
            Dim w自社事業所情報 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(Dlg印刷_H27通所介護.MyComboBox自社事業所名称リスト._GetSelected事業所PK_Key)
            .事業所名称 = Dlg印刷_H27通所介護.MyComboBox自社事業所名称リスト._GetSelected事業所名称
            .事業所番号 = w自社事業所情報.事業所番号
            .事業所郵便番号 = w自社事業所情報.住所_郵便番号
            ' The address is the prefecture, city, and both remaining address lines joined with no
            ' separators.
            .事業所住所 = w自社事業所情報.住所_都道府県 + w自社事業所情報.住所_市区町村 + w自社事業所情報.住所_その他 + w自社事業所情報.住所_その他2
            .事業所電話番号 = w自社事業所情報.TEL
            .事業所Fax = w自社事業所情報.FAX
            .事業所Email = w自社事業所情報.eメール
         End If

         ' Each privacy-mask option becomes 1 or 0 from its own radio button.
         .個人情報保護虫食い = IIf(Dlg印刷_H27通所介護.rb個人情報保護用_虫食い.Checked, 1, 0)
         .個人情報保護塗り潰し = IIf(Dlg印刷_H27通所介護.rb個人情報保護用_塗り潰し.Checked, 1, 0)

         .Is通所介護評価 = Is通所介護評価

      End With


      Return w計画書帳票データ
   End Function

   ''' <summary>
   ''' Gives the base class a fresh, empty day-care plan data object to fill.
   ''' </summary>
   Protected Overrides Function Create印刷用_データ_基本情報インスタンス() As cデータ_提供サービス計画書_H27通所介護計画書
      Return New cデータ_提供サービス計画書_H27通所介護計画書
   End Function

#End Region

   Protected Overrides ReadOnly Property Its印刷方向() As FCLib.en.印刷_方向
      Get
         Return 0
      End Get
   End Property

   ''' <summary>
   ''' Writes one text value into the initial-values row matched by the cached update key. The
   ''' caller supplies the column name, which must exist in M_初期値情報.
   ''' </summary>
   Protected Sub Save同意欄_交付欄_文章To初期値情報(ByVal Field As String, ByVal Text As String)
      Dim adoU = FCLib.fc.AdoObj_Upd
      ' Opens an updatable recordset filtered on the update key. The value is placed between
      ' single quotes in the filter text.
      adoU.GetRs_Update("M_初期値情報", String.Format("[更新キー] =  '{0}'", mCashManager.m初期値情報.更新キー))
      adoU.SetString(Field, Text)
      adoU.Update()
   End Sub

End Class
