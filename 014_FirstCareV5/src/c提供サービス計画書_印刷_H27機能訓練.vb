' Prints the functional training plan, or its evaluation variant, from a print dialog by
' overriding hooks of the base class. Create印刷Dialog builds and captions the dialog,
' InvokeLoad時Controlセット fills it from cached initial values and ini settings, and
' InvokeDlg印刷Screen2Field writes changed texts back to the M_初期値情報 table. DoPrint then assembles
' the print data and the lookup tables and shows an ActiveReports preview. After that it stores
' the dialog choices in the ini settings, so the next load shows them again. Is機能訓練評価 selects the
' wording, the storage columns and the report class throughout, and mCashManager.m初期値情報 is the
' cache kept in step with the table.
Option Explicit On
Option Strict On

Imports FCLib
Imports FCLib.fc
Imports FCLib.PropIni

Public Class c提供サービス計画書_印刷_H27機能訓練
    Inherits Abstract印刷_サービス計画_H27機能訓練計画書

    ''' <summary>
    ''' The dialog is created only in Create印刷Dialog. Every other member reads its controls, so that
    ''' method must have run first.
    ''' </summary>
    Private Dlg印刷_H27機能訓練 As Dlg提供サービス計画書_印刷_H27機能訓練
    Private Is印刷対象_通所介護計画書 As Boolean
    Private Is印刷対象_機能訓練計画書 As Boolean

    Public Sub New(ByVal ParentFom As System.Windows.Forms.Form, ByVal argFK_利用者 As String,
                   ByVal argTargetデータ As cデータ_提供サービス計画_H27機能訓練計画01_基本, ByVal argサービス種類 As en.サービス種類,
                   ByVal argKeyOf関連データ As Integer, ByVal arg通所介護計画書 As String, ByVal arg機能訓練計画書 As String, ByVal argタイトル As String, ByVal argIs評価 As Boolean)
        MyBase.New(ParentFom, argFK_利用者, argTargetデータ, argサービス種類, argKeyOf関連データ, arg通所介護計画書, arg機能訓練計画書, argタイトル, argIs評価)
    End Sub
    Protected Overrides ReadOnly Property 印刷ドキュメント名 As String
        Get
            Return "機能訓練計画書"
        End Get
    End Property

    ''' <summary>
    ''' Each call builds a new dialog, so the caption suffix added in evaluation mode is applied
    ''' only once per dialog.
    ''' </summary>
    Protected Overrides Sub Create印刷Dialog()
        Dlg印刷_H27機能訓練 = New Dlg提供サービス計画書_印刷_H27機能訓練()

        With Dlg印刷_H27機能訓練
            If Me.Is機能訓練評価 = True Then
                .grp機能訓練計画書.Text &= " - 機能訓練計画書評価No."
                .rb帳票種類_個別機能訓練.Text = "個別機能訓練計画評価書"
                .rb帳票種類_その他.Text = "その他(運動器機能向上実施計画評価書等)"
            Else
                .rb帳票種類_個別機能訓練.Text = "個別機能訓練計画書"
                .rb帳票種類_その他.Text = "その他(運動器機能向上実施計画書等)"
            End If


            .lbl機能訓練計画書.Text = 機能訓練計画書

            ' The agreement box's panel is set to 447 and the box to 17 narrower, so 447 - 17 =
            ' 430. The box is shifted 2 left and capped at 35 characters. The delivery box then
            ' copies all four values, so the two boxes always share one layout and one limit.
            .txt同意欄文章.Parent.Width = 447
            .txt同意欄文章.Width = .txt同意欄文章.Parent.Width - 17
            .txt同意欄文章.Left -= 2
            .txt同意欄文章.MaxLength = 35

            .txt交付欄の文章.Parent.Width = .txt同意欄文章.Parent.Width
            .txt交付欄の文章.Width = .txt同意欄文章.Width
            .txt交付欄の文章.Left = .txt同意欄文章.Left
            .txt交付欄の文章.MaxLength = .txt同意欄文章.MaxLength

            .MyComboBox自社事業所名称リスト._InitCombo_認証適用後_機能訓練計画書()

            ' Both staff combos are cleared and then refilled from the same cache. Null entries
            ' and staff whose IsYuko is not True are skipped. Each item shows "Sei Mei" and
            ' carries the SyokuinCode.
            .cmb管理者.Items.Clear()
            For Each scWork As cデータ_ログイン In mCashManager.mSyokuinJoho
                If scWork IsNot Nothing Then
                    If scWork.IsYuko = True Then
                        .cmb管理者.Items.Add(New cComboData(scWork.Sei & " " & scWork.Mei, scWork.SyokuinCode))
                    End If
                End If
            Next
            .cmb説明者.Items.Clear()
            For Each scWork As cデータ_ログイン In mCashManager.mSyokuinJoho
                If scWork IsNot Nothing Then
                    If scWork.IsYuko = True Then
                        .cmb説明者.Items.Add(New cComboData(scWork.Sei & " " & scWork.Mei, scWork.SyokuinCode))
                    End If
                End If
            Next

        End With

    End Sub
    ''' <summary>
    ''' Hands the derived dialog to the base class under the base dialog type.
    ''' </summary>
    Protected Overrides ReadOnly Property Dlg印刷_H27機能訓練計画 As AbstractDlg印刷_計画書関連_基本
        Get
            Return Dlg印刷_H27機能訓練
        End Get
    End Property

    ''' <summary>
    ''' The base runs first. Each text is then compared with its cached value, and only a changed
    ''' one is written to both the cache and its single column. Plan and evaluation keep separate
    ''' columns for the agreement text, the delivery text and the other title.
    ''' </summary>
    Protected Overrides Sub InvokeDlg印刷Screen2Field()
        MyBase.InvokeDlg印刷Screen2Field()

        If Is機能訓練評価 = True Then
            If mCashManager.m初期値情報.機能訓練計画書評価_利用者同意欄文章 <> Dlg印刷_H27機能訓練.txt同意欄文章.Text Then
                mCashManager.m初期値情報.機能訓練計画書評価_利用者同意欄文章 = Dlg印刷_H27機能訓練.txt同意欄文章.Text
                Save同意欄_交付欄_文章To初期値情報("機能訓練計画書評価_利用者同意欄文章", Dlg印刷_H27機能訓練.txt同意欄文章.Text)
            End If
            If mCashManager.m初期値情報.機能訓練計画書評価_交付欄文章 <> Dlg印刷_H27機能訓練.txt交付欄の文章.Text Then
                mCashManager.m初期値情報.機能訓練計画書評価_交付欄文章 = Dlg印刷_H27機能訓練.txt交付欄の文章.Text
                Save同意欄_交付欄_文章To初期値情報("機能訓練計画書評価_交付欄文章", Dlg印刷_H27機能訓練.txt交付欄の文章.Text)
            End If
            If mCashManager.m初期値情報.機能訓練計画書評価_その他タイトル <> Dlg印刷_H27機能訓練.txtその他タイトル.Text Then
                mCashManager.m初期値情報.機能訓練計画書評価_その他タイトル = Dlg印刷_H27機能訓練.txtその他タイトル.Text
                Save同意欄_交付欄_文章To初期値情報("機能訓練計画書評価_その他タイトル", Dlg印刷_H27機能訓練.txtその他タイトル.Text)
            End If
        Else
            If mCashManager.m初期値情報.機能訓練計画書_利用者同意欄文章 <> Dlg印刷_H27機能訓練.txt同意欄文章.Text Then
                mCashManager.m初期値情報.機能訓練計画書_利用者同意欄文章 = Dlg印刷_H27機能訓練.txt同意欄文章.Text
                Save同意欄_交付欄_文章To初期値情報("機能訓練計画書_利用者同意欄文章", Dlg印刷_H27機能訓練.txt同意欄文章.Text)
            End If
            If mCashManager.m初期値情報.機能訓練計画書_交付欄文章 <> Dlg印刷_H27機能訓練.txt交付欄の文章.Text Then
                mCashManager.m初期値情報.機能訓練計画書_交付欄文章 = Dlg印刷_H27機能訓練.txt交付欄の文章.Text
                Save同意欄_交付欄_文章To初期値情報("機能訓練計画書_交付欄文章", Dlg印刷_H27機能訓練.txt交付欄の文章.Text)
            End If
            If mCashManager.m初期値情報.機能訓練計画書_その他タイトル <> Dlg印刷_H27機能訓練.txtその他タイトル.Text Then
                mCashManager.m初期値情報.機能訓練計画書_その他タイトル = Dlg印刷_H27機能訓練.txtその他タイトル.Text
                Save同意欄_交付欄_文章To初期値情報("機能訓練計画書_その他タイトル", Dlg印刷_H27機能訓練.txtその他タイトル.Text)
            End If
        End If


        ' The manager and explainer names use one pair of columns for both modes, so a choice made
        ' in one mode also shows up in the other.
        If mCashManager.m初期値情報.機能訓練計画書_交付欄_管理者名 <> Dlg印刷_H27機能訓練.cmb管理者.Text Then
            mCashManager.m初期値情報.機能訓練計画書_交付欄_管理者名 = Dlg印刷_H27機能訓練.cmb管理者.Text
            Save同意欄_交付欄_文章To初期値情報("機能訓練計画書_交付欄_管理者名", Dlg印刷_H27機能訓練.cmb管理者.Text)
        End If
        If mCashManager.m初期値情報.機能訓練計画書_交付欄_説明者名 <> Dlg印刷_H27機能訓練.cmb説明者.Text Then
            mCashManager.m初期値情報.機能訓練計画書_交付欄_説明者名 = Dlg印刷_H27機能訓練.cmb説明者.Text
            Save同意欄_交付欄_文章To初期値情報("機能訓練計画書_交付欄_説明者名", Dlg印刷_H27機能訓練.cmb説明者.Text)
        End If
    End Sub
    ''' <summary>
    ''' The base runs first. Any empty cached text falls back to a built-in default sentence that
    ''' matches the mode, while an empty other title stays empty.
    ''' </summary>
    Protected Overrides Sub InvokeLoad時Controlセット()
        MyBase.InvokeLoad時Controlセット()
        If Me.Is機能訓練評価 = True Then
            If mCashManager.m初期値情報.機能訓練計画書評価_利用者同意欄文章 = "" Then
                Dlg印刷_H27機能訓練.txt同意欄文章.Text = "上記の評価について説明を受けました。"
            Else
                Dlg印刷_H27機能訓練.txt同意欄文章.Text = mCashManager.m初期値情報.機能訓練計画書評価_利用者同意欄文章
            End If
            If mCashManager.m初期値情報.機能訓練計画書評価_交付欄文章 = "" Then
                Dlg印刷_H27機能訓練.txt交付欄の文章.Text = "上記評価に基づき説明を行いましたので、ご報告申し上げます。"
            Else
                Dlg印刷_H27機能訓練.txt交付欄の文章.Text = mCashManager.m初期値情報.機能訓練計画書評価_交付欄文章
            End If
            If mCashManager.m初期値情報.機能訓練計画書評価_その他タイトル = "" Then
                Dlg印刷_H27機能訓練.txtその他タイトル.Text = ""
            Else
                Dlg印刷_H27機能訓練.txtその他タイトル.Text = mCashManager.m初期値情報.機能訓練計画書評価_その他タイトル
            End If
        Else
            If mCashManager.m初期値情報.機能訓練計画書_利用者同意欄文章 = "" Then
                Dlg印刷_H27機能訓練.txt同意欄文章.Text = "上記の計画について説明を受けました。"
            Else
                Dlg印刷_H27機能訓練.txt同意欄文章.Text = mCashManager.m初期値情報.機能訓練計画書_利用者同意欄文章
            End If
            If mCashManager.m初期値情報.機能訓練計画書_交付欄文章 = "" Then
                Dlg印刷_H27機能訓練.txt交付欄の文章.Text = "上記計画の説明を行い内容に同意いただきましたので、ご報告申し上げます。"
            Else
                Dlg印刷_H27機能訓練.txt交付欄の文章.Text = mCashManager.m初期値情報.機能訓練計画書_交付欄文章
            End If
            If mCashManager.m初期値情報.機能訓練計画書_その他タイトル = "" Then
                Dlg印刷_H27機能訓練.txtその他タイトル.Text = ""
            Else
                Dlg印刷_H27機能訓練.txtその他タイトル.Text = mCashManager.m初期値情報.機能訓練計画書_その他タイトル
            End If
        End If

        ' If both ini flags are False, the individual type is checked, so the dialog never opens
        ' with neither report type chosen. The other-title box is enabled only when the other type
        ' is checked.
        Dim k機能訓練計画書_個別 As Boolean = PropIni.通所介護サービス計画_帳票種類_機能訓練
        Dim k機能訓練計画書_その他 As Boolean = PropIni.通所介護サービス計画_帳票種類_機能訓練その他
        If k機能訓練計画書_個別 = False AndAlso k機能訓練計画書_その他 = False Then
            k機能訓練計画書_個別 = True
        End If

        Dlg印刷_H27機能訓練.rb帳票種類_個別機能訓練.Checked = k機能訓練計画書_個別
        Dlg印刷_H27機能訓練.rb帳票種類_その他.Checked = k機能訓練計画書_その他
        Dlg印刷_H27機能訓練.txtその他タイトル.Enabled = k機能訓練計画書_その他


        ' The ini values are strings. When both are empty, both boxes are checked. Otherwise each
        ' box is checked only for "1": for example, "1" and "" give agreement checked and delivery
        ' unchecked.
        Dim ISX同意欄 As Boolean
        Dim ISX交付欄 As Boolean
        Dim k同意欄文章印刷 As String = PropIni_.Is利用者同意欄文章_印刷
        Dim k交付欄文章印刷 As String = PropIni_.Is交付欄文章_印刷

        If k同意欄文章印刷 = "" AndAlso k交付欄文章印刷 = "" Then
            ISX同意欄 = True
            ISX交付欄 = True
        Else
            ISX同意欄 = If(k同意欄文章印刷 = "1", True, False)
            ISX交付欄 = If(k交付欄文章印刷 = "1", True, False)
        End If

        Dlg印刷_H27機能訓練.chk同意欄.Checked = ISX同意欄
        Dlg印刷_H27機能訓練.chk交付欄.Checked = ISX交付欄

        ' Setting Text directly lets a saved name show up even when that person is no longer in
        ' the list.
        Dlg印刷_H27機能訓練.cmb管理者.Text = mCashManager.m初期値情報.機能訓練計画書_交付欄_管理者名
        Dlg印刷_H27機能訓練.cmb説明者.Text = mCashManager.m初期値情報.機能訓練計画書_交付欄_説明者名

    End Sub

    ''' <summary>
    ''' The order is data first, then lookup tables, then the report, then the preview, and finally
    ''' the dialog choices are saved to the ini settings.
    ''' </summary>
    Public Overrides Sub DoPrint()

        Dim d As cデータ_提供サービス計画_H27機能訓練計画01_基本 = データ_機能訓練

        Dim pData As cデータ_提供サービス計画書_H27印刷 = GetH27機能訓練計画書_印刷データ()

        'データの並べ換え
        d.mList加算1データ_詳細.Sort(Function(a, b) a.表示SEQ番号 - b.表示SEQ番号)
        d.mList加算2データ_詳細.Sort(Function(a, b) a.表示SEQ番号 - b.表示SEQ番号)

        ' Six tables, one per addition list (1 or 2) and per column: content name, category 1 and
        ' category 2. Each is keyed by FK_訓練内容.
        Dim k訓練内容_加算1データ As System.Collections.Hashtable = Get訓練内容データ(d, "1")
        Dim k訓練内容_加算2データ As System.Collections.Hashtable = Get訓練内容データ(d, "2")
        Dim kカテゴリ1_加算1データ As System.Collections.Hashtable = Getカテゴリ1データ(d, "1")
        Dim kカテゴリ1_加算2データ As System.Collections.Hashtable = Getカテゴリ1データ(d, "2")
        Dim kカテゴリ2_加算1データ As System.Collections.Hashtable = Getカテゴリ2データ(d, "1")
        Dim kカテゴリ2_加算2データ As System.Collections.Hashtable = Getカテゴリ2データ(d, "2")

        ' In both branches the list ends up holding a single report.
        Dim k印刷レポートList As New System.Collections.Generic.List(Of GrapeCity.ActiveReports.SectionReport)

        Dim 印刷物Docment名 As String = String.Empty

        ' The mode comes from pData, which copies Me.Is機能訓練評価. Evaluation mode prints
        ' rptH27機能訓練計画書_評価; otherwise rptH27機能訓練計画書 is printed. Both get the same data and tables.
        If pData.Is機能訓練評価 Then
            Dim rpt機能訓練計画書 As New rptH27機能訓練計画書_評価

            rpt機能訓練計画書.mData = d

            rpt機能訓練計画書.訓練内容_加算1データ = k訓練内容_加算1データ
            rpt機能訓練計画書.訓練内容_加算2データ = k訓練内容_加算2データ
            rpt機能訓練計画書.カテゴリ1_加算1データ = kカテゴリ1_加算1データ
            rpt機能訓練計画書.カテゴリ1_加算2データ = kカテゴリ1_加算2データ
            rpt機能訓練計画書.カテゴリ2_加算1データ = kカテゴリ2_加算1データ
            rpt機能訓練計画書.カテゴリ2_加算2データ = kカテゴリ2_加算2データ

            rpt機能訓練計画書.印刷データ = pData

            印刷物Docment名 = d.利用者_氏名 & "様 機能訓練計画書（評価）"

            k印刷レポートList.Add(rpt機能訓練計画書)

        Else

            印刷物Docment名 = "H27機能訓練計画書"

            Dim rpt機能訓練計画書評価 As New rptH27機能訓練計画書

            rpt機能訓練計画書評価.mData = d

            rpt機能訓練計画書評価.訓練内容_加算1データ = k訓練内容_加算1データ
            rpt機能訓練計画書評価.訓練内容_加算2データ = k訓練内容_加算2データ
            rpt機能訓練計画書評価.カテゴリ1_加算1データ = kカテゴリ1_加算1データ
            rpt機能訓練計画書評価.カテゴリ1_加算2データ = kカテゴリ1_加算2データ
            rpt機能訓練計画書評価.カテゴリ2_加算1データ = kカテゴリ2_加算1データ
            rpt機能訓練計画書評価.カテゴリ2_加算2データ = kカテゴリ2_加算2データ

            rpt機能訓練計画書評価.印刷データ = pData

            印刷物Docment名 = d.利用者_氏名 & "様 機能訓練計画書"

            k印刷レポートList.Add(rpt機能訓練計画書評価)

        End If

        ' The preview uses Normal orientation and the document name built above as its title.
        Dim prv As New BelriTix.c印刷プレビューActiveReports(BelriTix.AR_en.印刷_方向.Normal, 印刷物Docment名, fcReport印刷.Get印刷設定(True, True), False, True)
        Call prv.Show(k印刷レポートList)

        ' The flags are written as "1"/"0", the format that InvokeLoad時Controlセット reads back.
        FCLib.PropIni.通所介護サービス計画_帳票種類_機能訓練 = Dlg印刷_H27機能訓練.rb帳票種類_個別機能訓練.Checked
        FCLib.PropIni.通所介護サービス計画_帳票種類_機能訓練その他 = Dlg印刷_H27機能訓練.rb帳票種類_その他.Checked

        PropIni_.Is利用者同意欄文章_印刷 = If(Dlg印刷_H27機能訓練.chk同意欄.Checked = True, "1", "0")
        PropIni_.Is交付欄文章_印刷 = If(Dlg印刷_H27機能訓練.chk交付欄.Checked = True, "1", "0")

        ' The office is saved only when one is selected, so an empty selection keeps the office
        ' saved before.
        If Dlg印刷_H27機能訓練.MyComboBox自社事業所名称リスト.SelectedIndex > -1 Then
            Dim k自社Is番号 As String = Dlg印刷_H27機能訓練.MyComboBox自社事業所名称リスト._SelectedIsサービス番号
            Dim k自社事業所名称 As String = Dlg印刷_H27機能訓練.MyComboBox自社事業所名称リスト._GetSelected事業所名称
            PropIni_.サービス計画_通所介護印刷_選択事業所_サービス番号 = k自社Is番号
            PropIni_.サービス計画_通所介護印刷_選択事業所_事業所名称 = k自社事業所名称
        End If

    End Sub

    ''' <summary>
    ''' Fills the print record from the plan data, the user cache, the linked day-care plan and the
    ''' dialog's current state.
    ''' </summary>
    Private Function GetH27機能訓練計画書_印刷データ() As cデータ_提供サービス計画書_H27印刷

        Dim r印刷Data As New cデータ_提供サービス計画書_H27印刷

        Dim k利用者Cash As cCashRiyosya = mCashManager.Get利用者情報(データ_機能訓練.FK_利用者)
        Dim k保険情報 As cCashHokensyo = k利用者Cash.GetHokensyoInf(#12/31/2099#, False, "")

        ' The linked day-care plan supplies the care level, the key of the care-support office and
        ' the care manager's name.
        Dim 通所介護計画書 As cデータ_提供サービス計画書_H27通所介護計画書 = Get_通所介護計画書データ(データ_機能訓練.FK_利用者, データ_機能訓練.FK_通所介護計画書)

        With r印刷Data
            ' The default title is replaced by the free text whenever the other report type is
            ' checked.
            .タイトル = 機能訓練計画書タイトル
            If Dlg印刷_H27機能訓練.rb帳票種類_その他.Checked = True Then
                .タイトル = Dlg印刷_H27機能訓練.txtその他タイトル.Text
            End If

            .計画作成日 = FCLib.fc.d日付関係.和暦YMD(データ_機能訓練.作成日, False)
            ' A null previous date prints as empty instead of an era date.
            .前回作成日 = If(mAdo.isNullDate(データ_機能訓練.前回作成日), String.Empty, FCLib.fc.d日付関係.和暦YMD(データ_機能訓練.前回作成日, False))
            .計画作成者 = データ_機能訓練.作成者
            .共同作成者 = データ_機能訓練.共同作成者

            .評価者 = データ_機能訓練.評価データ.評価者
            .共同評価者 = データ_機能訓練.評価データ.共同評価者

            .ふりがな = k利用者Cash.simeiKana
            .氏名 = k利用者Cash.simei
            .性別 = k利用者Cash.seibetu
            .生年月日 = FCLib.fc.d日付関係.和暦YMD(k利用者Cash.birth, False)
            If Me.Is機能訓練評価 Then
                .年齢 = fc.d日付関係.年齢(k利用者Cash.birth, データ_機能訓練.評価データ.評価日)
            Else
                .年齢 = fc.d日付関係.年齢(k利用者Cash.birth, データ_機能訓練.作成日)
            End If


            .介護度 = 通所介護計画書.要介護度
            .障害老人の日常生活自立度 = データ_機能訓練.障害老人の日常生活自立度
            .認知症老人の日常生活自立度 = データ_機能訓練.認知症老人の日常生活自立度

            ' CBool(If(x, 1, 0)) gives back the checkbox state itself.
            .Is利用者同意欄印刷 = CBool(If(Dlg印刷_H27機能訓練.chk同意欄.Checked, 1, 0))
            .利用者同意文章 = Dlg印刷_H27機能訓練.txt同意欄文章.Text
            .Is交付欄印刷 = CBool(If(Dlg印刷_H27機能訓練.chk交付欄.Checked, 1, 0))
            .交付文章 = Dlg印刷_H27機能訓練.txt交付欄の文章.Text


            ' If the office handles 居宅介護支援 but not its 介護予防 form, the 居宅介護支援 name is used. In
            ' every other case, including both or neither, the 介護予防 name is used. An empty key
            ' leaves the name empty.
            If 通所介護計画書.FK_介護支援事業所 <> "" Then
                Dim k介護支援事業所 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(通所介護計画書.FK_介護支援事業所)
                .交付欄支援事業所名称 = If(k介護支援事業所.GetTantoService(en.サービス種類.居宅介護支援_介護予防) = False And k介護支援事業所.GetTantoService(en.サービス種類.居宅介護支援) = True, k介護支援事業所.GetKobetuMeisyo(en.サービス種類.居宅介護支援), k介護支援事業所.GetKobetuMeisyo(en.サービス種類.居宅介護支援_介護予防))
            Else
                .交付欄支援事業所名称 = ""
            End If


            .交付欄介護支援専門員名称 = 通所介護計画書.介護支援専門員名称

            ' An unset delivery date prints as empty.
            .交付欄_交付日 = If(Dlg印刷_H27機能訓練.SMyDate交付日._My日付 = Nothing, String.Empty, FCLib.fc.d日付関係.和暦YMD(Dlg印刷_H27機能訓練.SMyDate交付日._My日付, False))
            .交付欄_管理者名 = Dlg印刷_H27機能訓練.cmb管理者.Text
            .交付欄_説明者名 = Dlg印刷_H27機能訓練.cmb説明者.Text

            ' With no office selected, every office field is empty. Otherwise the name comes from
            ' the combo and the rest from the office cache. The address parts are joined with no
            ' separator.
            If Dlg印刷_H27機能訓練.MyComboBox自社事業所名称リスト.SelectedIndex < 0 Then
                .事業所名称 = String.Empty
                .事業所番号 = String.Empty
                .事業所郵便番号 = String.Empty
                .事業所住所 = String.Empty
                .事業所電話番号 = String.Empty
                .事業所Fax = String.Empty
                .事業所Email = String.Empty
            Else
                Dim k事業所Cash As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(Dlg印刷_H27機能訓練.MyComboBox自社事業所名称リスト._GetSelected事業所PK_Key)

                .事業所名称 = Dlg印刷_H27機能訓練.MyComboBox自社事業所名称リスト._GetSelected事業所名称
                .事業所番号 = k事業所Cash.事業所番号
                .事業所郵便番号 = k事業所Cash.住所_郵便番号
                .事業所住所 = k事業所Cash.住所_都道府県 & k事業所Cash.住所_市区町村 & k事業所Cash.住所_その他 & k事業所Cash.住所_その他2
                .事業所電話番号 = k事業所Cash.TEL
                .事業所Fax = k事業所Cash.FAX
                .事業所Email = k事業所Cash.eメール

            End If

            .個人情報保護虫食い = CBool(If(Dlg印刷_H27機能訓練.rb個人情報保護用_虫食い.Checked, 1, 0))
            .個人情報保護塗り潰し = CBool(If(Dlg印刷_H27機能訓練.rb個人情報保護用_塗り潰し.Checked, 1, 0))

            .Is機能訓練評価 = Me.Is機能訓練評価

        End With

        Return r印刷Data

    End Function

    ''' <summary>
    ''' w加算区分 "1" selects list 1, and any other value selects list 2. One query runs per detail row,
    ''' and for a repeated FK the first result is kept: FKs 5, 3, 5 give keys 5 and 3 after three
    ''' queries.
    ''' </summary>
    Private Function Get訓練内容データ(ByVal pList訓練内容 As cデータ_提供サービス計画_H27機能訓練計画01_基本, ByVal w加算区分 As String) As System.Collections.Hashtable
        Dim CTRL As New System.Collections.Hashtable
        Dim iX As Integer
        Dim k加算1訓練内容SEQ As Integer
        Dim w加算1訓練内容 As String

        Dim k加算2訓練内容SEQ As Integer
        Dim w加算2訓練内容 As String

        If w加算区分 = "1" Then
            For iX = 0 To pList訓練内容.mList加算1データ_詳細.Count - 1
                k加算1訓練内容SEQ = pList訓練内容.mList加算1データ_詳細(iX).FK_訓練内容
                w加算1訓練内容 = Get_機能訓練計画_提供内容(pList訓練内容.mList加算1データ_詳細(iX).FK_訓練内容)
                If CTRL.ContainsKey(k加算1訓練内容SEQ) = False Then
                    CTRL.Add(k加算1訓練内容SEQ, w加算1訓練内容)
                End If

            Next

        Else
            For iX = 0 To pList訓練内容.mList加算2データ_詳細.Count - 1
                k加算2訓練内容SEQ = pList訓練内容.mList加算2データ_詳細(iX).FK_訓練内容
                w加算2訓練内容 = Get_機能訓練計画_提供内容(pList訓練内容.mList加算2データ_詳細(iX).FK_訓練内容)
                If CTRL.ContainsKey(k加算2訓練内容SEQ) = False Then
                    CTRL.Add(k加算2訓練内容SEQ, w加算2訓練内容)
                End If
            Next
        End If
        Return CTRL
    End Function
    ''' <summary>
    ''' Same pattern as Get訓練内容データ. Both branches read the カテゴリ1 column.
    ''' </summary>
    Private Function Getカテゴリ1データ(ByVal pList訓練内容 As cデータ_提供サービス計画_H27機能訓練計画01_基本, ByVal w加算区分 As String) As System.Collections.Hashtable
        Dim CTRL As New System.Collections.Hashtable
        Dim iX As Integer
        Dim k加算1訓練内容SEQ As Integer
        Dim wカテゴリ1 As String

        Dim k加算2訓練内容SEQ As Integer
        Dim wカテゴリ2 As String

        If w加算区分 = "1" Then
            For iX = 0 To pList訓練内容.mList加算1データ_詳細.Count - 1
                k加算1訓練内容SEQ = pList訓練内容.mList加算1データ_詳細(iX).FK_訓練内容
                wカテゴリ1 = Get_機能訓練計画_カテゴリ1(pList訓練内容.mList加算1データ_詳細(iX).FK_訓練内容)
                If CTRL.ContainsKey(k加算1訓練内容SEQ) = False Then
                    CTRL.Add(k加算1訓練内容SEQ, wカテゴリ1)
                End If

            Next

        Else
            For iX = 0 To pList訓練内容.mList加算2データ_詳細.Count - 1
                k加算2訓練内容SEQ = pList訓練内容.mList加算2データ_詳細(iX).FK_訓練内容
                wカテゴリ2 = Get_機能訓練計画_カテゴリ1(pList訓練内容.mList加算2データ_詳細(iX).FK_訓練内容)
                If CTRL.ContainsKey(k加算2訓練内容SEQ) = False Then
                    CTRL.Add(k加算2訓練内容SEQ, wカテゴリ2)
                End If
            Next
        End If
        Return CTRL
    End Function
    ''' <summary>
    ''' Same pattern again. Both branches read the カテゴリ2 column.
    ''' </summary>
    Private Function Getカテゴリ2データ(ByVal pList訓練内容 As cデータ_提供サービス計画_H27機能訓練計画01_基本, ByVal w加算区分 As String) As System.Collections.Hashtable
        Dim CTRL As New System.Collections.Hashtable
        Dim iX As Integer
        Dim k加算1訓練内容SEQ As Integer
        Dim wカテゴリ1 As String

        Dim k加算2訓練内容SEQ As Integer
        Dim wカテゴリ2 As String

        If w加算区分 = "1" Then
            For iX = 0 To pList訓練内容.mList加算1データ_詳細.Count - 1
                k加算1訓練内容SEQ = pList訓練内容.mList加算1データ_詳細(iX).FK_訓練内容
                wカテゴリ1 = Get_機能訓練計画_カテゴリ2(pList訓練内容.mList加算1データ_詳細(iX).FK_訓練内容)
                If CTRL.ContainsKey(k加算1訓練内容SEQ) = False Then
                    CTRL.Add(k加算1訓練内容SEQ, wカテゴリ1)
                End If

            Next

        Else
            For iX = 0 To pList訓練内容.mList加算2データ_詳細.Count - 1
                k加算2訓練内容SEQ = pList訓練内容.mList加算2データ_詳細(iX).FK_訓練内容
                wカテゴリ2 = Get_機能訓練計画_カテゴリ2(pList訓練内容.mList加算2データ_詳細(iX).FK_訓練内容)
                If CTRL.ContainsKey(k加算2訓練内容SEQ) = False Then
                    CTRL.Add(k加算2訓練内容SEQ, wカテゴリ2)
                End If
            Next
        End If
        Return CTRL
    End Function

    ''' <summary>
    ''' Gives the base class an empty plan instance of the type this report uses.
    ''' </summary>
    Protected Overrides Function Create印刷用_データ_基本情報インスタンス() As cデータ_提供サービス計画_H27機能訓練計画01_基本
        Return New cデータ_提供サービス計画_H27機能訓練計画01_基本
    End Function
    Protected Overrides ReadOnly Property Its印刷方向 As en.印刷_方向
        Get
            Return en.印刷_方向.Normal
        End Get
    End Property

    ''' <summary>
    ''' Updates the M_初期値情報 row whose 更新キー matches the cache, setting the column named by Field to
    ''' Text. Single quotes in the key are doubled inside the filter.
    ''' </summary>
    Protected Sub Save同意欄_交付欄_文章To初期値情報(ByVal Field As String, ByVal Text As String)
        Dim adow As cAdo = fc.AdoObj_Upd
        adow.GetRs_Update("M_初期値情報", String.Format("[更新キー] =  '{0}'", Replace(Convert.ToString(mCashManager.m初期値情報.更新キー), "'", "''")))
        adow.SetString(Field, Text)
        adow.Update()
    End Sub

    ''' <summary>
    ''' Reads three columns under the aliases FK, Name and Kaigodo for the given user and plan key.
    ''' Quotes in both keys are doubled.
    ''' </summary>
    Private Function Get_通所介護計画書データ(ByVal pFK_利用者 As String, ByVal 通所介護計画書 As String) As cデータ_提供サービス計画書_H27通所介護計画書
        Dim ad As cAdo = fc.AdoObj_Seq
        Dim sql As String = "SELECT [FK_介護支援事業所] AS FK,[介護支援専門員名称] AS Name,[要介護度] As Kaigodo FROM " & cデータ_提供サービス計画書_H27通所介護計画書.TBL_NAME & " WHERE "
        sql = sql & String.Format("FK_利用者 = '{0}' AND PK_通所介護計画書 = '{1}'", Replace(pFK_利用者, "'", "''"), Replace(通所介護計画書, "'", "''"))
        ad.GetRs(sql)

        Dim r As New cデータ_提供サービス計画書_H27通所介護計画書
        With r
            .FK_介護支援事業所 = ad.GetString("FK")
            .介護支援専門員名称 = ad.GetString("Name")
            .要介護度 = ad.GetString("Kaigodo")
        End With
        Return r
    End Function
    ''' <summary>
    ''' The integer key is formatted into a quoted literal, and each call of this helper and the two
    ''' below runs its own query.
    ''' </summary>
    Private Function Get_機能訓練計画_提供内容(ByVal PK_訓練内容 As Integer) As String
        Dim ad_seq As FCLib.cAdo = FCLib.fc.AdoObj_Seq
        Dim sql As String
        sql = "SELECT [訓練内容名] AS CONTENT FROM M_登録情報_機能訓練_訓練内容 WHERE " & String.Format("PK_訓練内容 = '{0}'", PK_訓練内容)
        ad_seq.GetRs(sql)
        Return ad_seq.GetString("CONTENT")
    End Function
    Private Function Get_機能訓練計画_カテゴリ1(ByVal PK_訓練内容 As Integer) As String
        Dim ad_seq As FCLib.cAdo = FCLib.fc.AdoObj_Seq
        Dim sql As String
        sql = "SELECT [カテゴリ1] AS CAT1 FROM M_登録情報_機能訓練_訓練内容 WHERE " & String.Format("PK_訓練内容 = '{0}'", PK_訓練内容)
        ad_seq.GetRs(sql)
        Return ad_seq.GetString("CAT1")
    End Function
    Private Function Get_機能訓練計画_カテゴリ2(ByVal PK_訓練内容 As Integer) As String
        Dim ad_seq As FCLib.cAdo = FCLib.fc.AdoObj_Seq
        Dim sql As String
        sql = "SELECT [カテゴリ2] AS CAT2 FROM M_登録情報_機能訓練_訓練内容 WHERE " & String.Format("PK_訓練内容 = '{0}'", PK_訓練内容)
        ad_seq.GetRs(sql)
        Return ad_seq.GetString("CAT2")
    End Function
End Class
