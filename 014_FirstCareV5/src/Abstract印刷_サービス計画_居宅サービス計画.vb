' Prints the in-home care plan forms checked in a dialog that each subclass supplies. DoPrint
' first reads the two output modes from settings. doPrint各計画書毎の印刷 then resolves the plan (1)
' record and loads every other checked form, either from the print target or by the related plan
' key. Those forms go into one report preview, while the old mode appends cells to a shared list
' that is previewed afterwards. The dialog load and confirm routines copy print options between
' the settings and the checkboxes.
Imports FCLib
Imports GrapeCity.ActiveReports

Public MustInherit Class Abstract印刷_サービス計画_居宅サービス計画
    Inherits Abstract印刷_計画書関連_作成リストあり_サービス計画書系
    Private mデータ_計画書1 As cデータ_計画書_計画書1
    Private mデータ_課題整理総括表 As cデータ_計画書_課題整理総括表01_基本
    Private mデータ_週間計画表 As cデータ_計画書_計画書3
    Private mデータ_担当者会議 As cデータ_サービス担当者会議
    Private mデータ_照会内容 As cデータ_照会内容
    Private mデータ_モニタリング As cデータ_モニタリング評価
    Private mデータ_評価表 As cデータ_計画書_評価表
    ''' <summary>
    ''' DoPrint overwrites both flags before each run, and the form loop reads them to decide which
    ''' outputs to build.
    ''' </summary>
    Private mIsActiveReports印刷 As Boolean = True
    Private mIs旧式印刷 As Boolean = False

    Sub New(ParentFom As Form, argFK_利用者 As String, argArray作成状況リスト() As cデータ_基本, argSelected作成状況リストIndex As Integer, argTargetデータ As cデータ_基本, argKeyOf関連データ As Integer)
        MyBase.New("サービス計画書（１）の計画作成（変更）日", ParentFom, argFK_利用者, argArray作成状況リスト, argSelected作成状況リストIndex, argTargetデータ, argKeyOf関連データ)
    End Sub
    Protected Overrides ReadOnly Property Dlg印刷ダイアログ_作成リストあり_サービス計画書系 As AbstractDlg印刷_計画書関連_作成リストあり_サービス計画書系
        Get
            Return Dlg印刷_居宅サービス計画
        End Get
    End Property
    Public MustOverride ReadOnly Property Dlg印刷_居宅サービス計画 As AbstractDlg印刷_サービス計画_居宅サービス計画

    ''' <summary>
    ''' Builds reports in a fixed order: plan (1) and its office copy, issue summary, plan (2),
    ''' weekly table, staff meeting, inquiry, monitoring, then evaluation. The title ends with the
    ''' name of the form that matches the target's type, or with the document name.
    ''' </summary>
    Protected Overrides Sub doPrint各計画書毎の印刷(arg印刷データ As List(Of List(Of c印刷_Cell)))
        Dim modoriDefault As Boolean

        Dim wPrintタイトル As String = 印刷ドキュメント名
        modoriDefault = False
        ' If the target is a plan (1) without plan (2) detail rows, those rows are loaded and
        ' modoriDefault takes the signature-on-plan-(1)-only setting. If the rows are already
        ' present, the title names plan (1) or plan (2) according to the dialog checkbox.
        If Me.PrintTargetData IsNot Nothing AndAlso TypeOf (PrintTargetData) Is cデータ_計画書_計画書1 Then
            Me.mデータ_計画書1 = PrintTargetData
            If mデータ_計画書1.計画書2_詳細行データ Is Nothing Then
                mデータ_計画書1.Load計画書2_詳細行データ()
                modoriDefault = FCLib.PropIni.計画書_居宅_署名欄計画書1のみ
            Else
                If Dlg印刷_居宅サービス計画.chkサービス計画書1.Checked Then
                    wPrintタイトル = "計画書（１）"
                Else
                    wPrintタイトル = "計画書（２）"
                End If

            End If
        Else
            ' Any other target type loads plan (1) by the related plan key, because every report
            ' below takes it.
            mデータ_計画書1 = New cデータ_計画書_計画書1
            mデータ_計画書1.LoadData("", String.Format("[FK_計画_基準] = {0}", mKeyOf関連データ))
        End If
        Dim list As New List(Of SectionReport)

        With Dlg印刷_居宅サービス計画
            If .chkサービス計画書1.Checked Then
                If mIsActiveReports印刷 Then
                    Dim wReprt As New rpt居宅サービス計画書1(mデータ_計画書1, False)
                    list.Add(wReprt)
                End If
                If mIs旧式印刷 Then
                    mデータ_計画書1.PrintKeikakusyo1(1, arg印刷データ)
                End If

                ' The office copy is a second plan (1) report built with True. Here it is added
                ' only when plan (1) is checked, while plan (2) checks the same box separately.
                If .chk計画書1事業者用.Checked Then
                    If mIsActiveReports印刷 Then
                        Dim wReprt2 As New rpt居宅サービス計画書1(mデータ_計画書1, True)
                        list.Add(wReprt2)
                    End If
                    If mIs旧式印刷 Then
                        mデータ_計画書1.PrintKeikakusyo1(2, arg印刷データ)
                    End If
                End If
            End If
            If .chk課題整理総括表.Checked Then
                ' Each form below follows the same pattern: it reuses the target when the target
                ' is that form, and otherwise loads the record by plan key, newest first.
                If TypeOf (PrintTargetData) Is cデータ_計画書_課題整理総括表01_基本 Then
                    wPrintタイトル = "課題整理総括表"
                    mデータ_課題整理総括表 = PrintTargetData
                Else
                    mデータ_課題整理総括表 = New cデータ_計画書_課題整理総括表01_基本
                    mデータ_課題整理総括表.LoadData("", String.Format("[FK_計画_基準] = {0}", mKeyOf関連データ), "Order by [作成年月日] desc, [計画書番号] desc, [基本seq番号] desc")

                End If

                Dim wReprt As New rpt計画書_課題整理総括表(mデータ_計画書1, mデータ_課題整理総括表)
                list.Add(wReprt)

            End If
            If .chkサービス計画書2.Checked Then
                ' Plan (2) records in the old format use a separate report layout.
                If mデータ_計画書1.計画書2Is旧形式 Then
                    Dim wReprt As New rpt居宅サービス計画書2_Old(mデータ_計画書1, False, modoriDefault)
                    list.Add(wReprt)

                    If .chk計画書1事業者用.Checked Then
                        Dim wReprt2 As New rpt居宅サービス計画書2_Old(mデータ_計画書1, True, modoriDefault)
                        list.Add(wReprt2)
                    End If
                Else
                    Dim wReprt As New rpt居宅サービス計画書2(mデータ_計画書1, False, modoriDefault)
                    list.Add(wReprt)

                    If .chk計画書1事業者用.Checked Then
                        Dim wReprt2 As New rpt居宅サービス計画書2(mデータ_計画書1, True, modoriDefault)
                        list.Add(wReprt2)
                    End If

                End If

            End If

            If .chk週間計画表.Checked Then
                If TypeOf (PrintTargetData) Is cデータ_計画書_計画書3 Then
                    wPrintタイトル = "週間計画表"
                    mデータ_週間計画表 = PrintTargetData
                Else
                    mデータ_週間計画表 = New cデータ_計画書_計画書3(mAdo.TBL_KEIKAKUSYO_3, mAdo.TBL_KEIKAKUSYO_WEEK)
                    mデータ_週間計画表.LoadData("", String.Format("[FK_計画_基準] = '{0}'", mKeyOf関連データ))

                End If
                If mIsActiveReports印刷 Then
                    Dim wReprt As New rpt週間サービス計画表(mデータ_計画書1, mデータ_週間計画表, modoriDefault)
                    list.Add(wReprt)

                End If
                If mIs旧式印刷 Then
                    mデータ_週間計画表.Print週間計画書(mデータ_計画書1.利用者_氏名, mデータ_計画書1.利用者_性別, mデータ_計画書1.S計画変更日, mデータ_計画書1.計画書番号, "", arg印刷データ)
                End If

            End If

            If .chk担当者会議.Checked Then
                If TypeOf (PrintTargetData) Is cデータ_サービス担当者会議 Then
                    wPrintタイトル = "担当者会議"
                    mデータ_担当者会議 = PrintTargetData
                Else
                    mデータ_担当者会議 = New cデータ_サービス担当者会議
                    mデータ_担当者会議.LoadData("", String.Format("[FK_計画_基準] = '{0}'", mKeyOf関連データ), "Order by [開催日] desc, [回数] desc")
                End If
                ' An empty 更新キー means no record was found. The user is told the form does not
                ' exist yet, and no report is added.
                If mデータ_担当者会議.更新キー <> "" Then
                    If mIsActiveReports印刷 Then
                        Dim wReprt As New rpt居宅サービス担当者会議(mデータ_担当者会議, mデータ_計画書1, modoriDefault)
                        list.Add(wReprt)
                    End If
                    If mIs旧式印刷 Then
                        mデータ_担当者会議.PrintKeikakusyo(1, arg印刷データ, mデータ_計画書1)
                    End If

                Else
                    MsgBox("「担当者会議」は未作成です。")
                End If

            End If

            If .chk照会内容.Checked Then
                If TypeOf (PrintTargetData) Is cデータ_照会内容 Then
                    wPrintタイトル = "照会内容"
                    mデータ_照会内容 = PrintTargetData
                Else
                    mデータ_照会内容 = New cデータ_照会内容
                    mデータ_照会内容.LoadData("", String.Format("[FK_計画_基準] = '{0}'", mKeyOf関連データ), "Order by [作成年月日] desc, [計画書番号] desc, [基本seq番号] desc")
                End If
                If mデータ_照会内容.更新キー <> "" Then
                    If mIsActiveReports印刷 Then
                        Dim wReprt As New rpt居宅サービス照会内容(mデータ_計画書1, mデータ_照会内容, modoriDefault)
                        list.Add(wReprt)
                    End If

                    If mIs旧式印刷 Then
                        mデータ_照会内容.PrintKeikakusyo(1, arg印刷データ, mデータ_計画書1)
                    End If

                Else
                    MsgBox("「照会内容」は未作成です。")
                End If
            End If
            If .chkモニタリング.Checked Then
                If TypeOf (PrintTargetData) Is cデータ_モニタリング評価 Then
                    wPrintタイトル = "モニタリング"
                    mデータ_モニタリング = PrintTargetData
                Else
                    mデータ_モニタリング = New cデータ_モニタリング評価
                    mデータ_モニタリング.LoadData("", String.Format("[FK_計画_基準] = '{0}'", mKeyOf関連データ), "Order by [作成年月日] desc, [計画書番号] desc, [基本_詳細番号] desc")
                End If
                If mデータ_モニタリング.更新キー <> "" Then
                    If mIsActiveReports印刷 Then
                        Dim wReprt As New rptモニタリング評価(mデータ_計画書1, mデータ_モニタリング)
                        list.Add(wReprt)

                    End If
                    If mIs旧式印刷 Then
                        mデータ_モニタリング.PrintKeikakusyo(1, arg印刷データ, mデータ_計画書1)
                    End If

                Else
                    MsgBox("「モニタリング＆評価」は未作成です。")
                End If
            End If

            If .chk評価表.Checked Then
                If TypeOf (PrintTargetData) Is cデータ_計画書_評価表 Then
                    wPrintタイトル = "評価表"
                    mデータ_評価表 = PrintTargetData
                Else
                    mデータ_評価表 = New cデータ_計画書_評価表
                    mデータ_評価表.LoadData("", String.Format("[FK_計画_基準] = '{0}'", mKeyOf関連データ), "Order by [評価日] desc, [計画書番号] desc, [評価表_番号] desc")
                End If
                ' The evaluation details are attached to plan (1) before the existence check, so
                ' this runs even when no evaluation exists.
                mデータ_計画書1.Include評価表詳細(mデータ_評価表)

                If mデータ_評価表.更新キー <> "" Then
                    If mIsActiveReports印刷 Then
                        Dim wReprt As New rpt計画書_評価表(mデータ_計画書1, mデータ_評価表)
                        list.Add(wReprt)
                    End If
                Else
                    MsgBox("「評価表」は未作成です。")
                End If
            End If

            If mIsActiveReports印刷 Then
                ' Nothing is previewed when every checked form was skipped. Orientation is
                ' landscape unless the title is "モニタリング", which gives portrait and a final title
                ' of the user name, "様 " and "モニタリング".
                If list.Count > 0 Then
                    Dim wValue As BelriTix.AR_en.印刷_方向 = BelriTix.AR_en.印刷_方向.LandScape
                    If wPrintタイトル = "モニタリング" Then
                        wValue = BelriTix.AR_en.印刷_方向.Portrait
                    End If
                    wPrintタイトル = mデータ_計画書1.利用者_氏名 & "様 " & wPrintタイトル
                    Dim wPrint = New BelriTix.c印刷プレビューActiveReports(wValue, wPrintタイトル, fcReport印刷.Get印刷設定(True, True), False, False)
                    wPrint.Show(list)
                End If

            End If
        End With

    End Sub
    ''' <summary>
    ''' Saves the dialog choices to settings. The two signature boxes map to one code: both checked
    ''' is 0, issuer only is 1, consent only is 2, and neither is 3. The load routine decodes the
    ''' same table.
    ''' </summary>
    Protected Overrides Sub InvokeDlg印刷Screen2Field()
        MyBase.InvokeDlg印刷Screen2Field()
        With Dlg印刷_居宅サービス計画
            '署名
            If (.chk交付者署名.Checked And .chk利用者同意署名.Checked) Then
                PropIni.計画書_居宅_署名欄 = 0
            ElseIf (.chk交付者署名.Checked And Not .chk利用者同意署名.Checked) Then
                PropIni.計画書_居宅_署名欄 = 1
            ElseIf (Not .chk交付者署名.Checked And .chk利用者同意署名.Checked) Then
                PropIni.計画書_居宅_署名欄 = 2
            Else
                PropIni.計画書_居宅_署名欄 = 3

            End If


            PropIni.計画書_居宅_事業所用 = .chk計画書1事業者用.Checked
            PropIni.計画書_居宅_モニタリング記録者 = .chkモニタリング記録者.Checked
            PropIni.計画書_居宅_担当者会議出席者捺印 = .chk担当者会議_出席者捺印欄.Checked
            PropIni.計画書_計画書2行中改ページしない = .chk計画書2改ページしない.Checked
            PropRes.Dlg計画書_利用者同意欄の文章 = .txt同意欄文章.Text
            PropRes.印刷設定_居宅サービス計画_枠外作成年月日_未入力でも印刷 = .chk作成年月日_未入力でも印刷する.Checked

            ' A disabled checkbox leaves its stored setting unchanged.
            If .chk署名捺印欄計画書1のみ.Enabled = True Then
                PropIni.計画書_居宅_署名欄計画書1のみ = .chk署名捺印欄計画書1のみ.Checked
            End If
            If .chk代筆者名_続柄欄を設ける.Enabled = True Then
                PropIni.計画書_代筆者名_続柄欄を設ける = .chk代筆者名_続柄欄を設ける.Checked
            End If

            PropIni_.Is居宅サービス計画書_原案作成日を印刷 = .chk原案作成日を印刷.Checked
            PropIni_.Is居宅サービス計画書_原案印刷 = .chk原案印刷.Checked


        End With

    End Sub
    ''' <summary>
    ''' Restores the checkboxes from settings. A signature code outside 0 to 3 leaves both boxes as
    ''' they were. The page-break box is only ever set here, never cleared.
    ''' </summary>
    Protected Overrides Sub InvokeLoad時Controlセット()
        MyBase.InvokeLoad時Controlセット()
        With Dlg印刷_居宅サービス計画
            '署名
            Select Case PropIni.計画書_居宅_署名欄
                Case 0
                    .chk交付者署名.Checked = True
                    .chk利用者同意署名.Checked = True
                Case 1
                    .chk交付者署名.Checked = True
                    .chk利用者同意署名.Checked = False
                Case 2
                    .chk交付者署名.Checked = False
                    .chk利用者同意署名.Checked = True
                Case 3
                    .chk交付者署名.Checked = False
                    .chk利用者同意署名.Checked = False

            End Select

            .chk計画書1事業者用.Checked = PropIni.計画書_居宅_事業所用
            .chkモニタリング記録者.Checked = PropIni.計画書_居宅_モニタリング記録者
            .chk担当者会議_出席者捺印欄.Checked = PropIni.計画書_居宅_担当者会議出席者捺印
            If PropIni.計画書_計画書2行中改ページしない Then
                .chk計画書2改ページしない.Checked = True
            End If
            .chk署名捺印欄計画書1のみ.Checked = PropIni.計画書_居宅_署名欄計画書1のみ
            .chk代筆者名_続柄欄を設ける.Checked = PropIni.計画書_代筆者名_続柄欄を設ける

        End With
    End Sub
    Protected Overrides ReadOnly Property 印刷ドキュメント名 As String
        Get
            Return "居宅サービス計画"
        End Get
    End Property
    ''' <summary>
    ''' The display text is the prefix, the two-digit plan number and the change date in Japanese
    ''' era form, so small-scale plan 3 starts "小:03 ". The internal key is FK_計画_基準. Unlike
    ''' Get小規模多機能で作成, this has no "No " case.
    ''' </summary>
    Protected Overrides Function make作成状況リストcombodata(TargetData As cデータ_基本) As FCLib.cComboData
        Dim wData As cデータ_計画書_計画書1 = TargetData
        Dim 小規模表記 As String
        小規模表記 = Space(3)
        If wData.Is小規模多機能計画 Then
            小規模表記 = "小:"
            If fc_.Is複合型サービス版_認証済み Then
                小規模表記 = Replace(小規模表記, "小", "看")
            End If
        End If
        Return New FCLib.cComboData(小規模表記 & Format(wData.計画書番号, "0#") & " " & fc.d日付関係.和暦YMD(wData.S計画変更日, False), CStr(wData.FK_計画_基準))

    End Function
    ''' <summary>
    ''' Both a selected user and a selected plan (1) entry are required before the base handler
    ''' runs.
    ''' </summary>
    Protected Overrides Sub Dlg印刷_btnOK_Click(sender As Object, e As EventArgs)
        If Me.mFK_利用者 = "" Then
            MsgBox("利用者が選択されていません。")
            Exit Sub

        End If
        With Dlg印刷_居宅サービス計画
            '-----------------------------------
            If .cmb対象帳票作成日.SelectedIndex = -1 Then
                MsgBox("計画書(1)が選択されていません。")
                Exit Sub
            End If
        End With
        MyBase.Dlg印刷_btnOK_Click(sender, e)
    End Sub
    Protected Overrides Property 初期値情報_利用者同意欄文章 As String
        Get
            Return mCashManager.m初期値情報.計画書2_利用者同意欄文章
        End Get
        Set(value As String)
            mCashManager.m初期値情報.計画書2_利用者同意欄文章 = value
        End Set
    End Property
    Protected Overrides ReadOnly Property 利用者同意欄文章_フィールド名 As String
        Get
            Return "計画書2_利用者同意欄文章"
        End Get
    End Property
    Protected Overrides ReadOnly Property 利用者同意欄文章_未設定時文字列 As String
        Get
            Return "上記の内容について交付及び説明を受け同意いたします。"
        End Get
    End Property
    ''' <summary>
    ''' The mode flags are read first because the form loop consults them. A new cell list keeps
    ''' earlier runs out of the preview, which shows entries 0 through Count − 1.
    ''' </summary>
    Public Overrides Sub DoPrint()
        mIsActiveReports印刷 = PropIni.Is居宅サービス計画書_AR印刷
        mIs旧式印刷 = PropIni.Is居宅サービス計画書_通常印刷
        Module上の印刷データ = New List(Of List(Of c印刷_Cell))
        doPrint各計画書毎の印刷(Module上の印刷データ)

        If mIs旧式印刷 Then
            Dim wPrintPreview As New c印刷プレビュー(Me.Its印刷方向, 印刷ドキュメント名)
            wPrintPreview.Show(0, Module上の印刷データ.Count - 1)
        End If

    End Sub

End Class
