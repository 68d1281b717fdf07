' Prints the home-care instruction sheet (訪問介護指示書) for one care plan as an ActiveReports preview.
' Create印刷Dialog builds the dialog. InvokeLoad時Controlセット fills it from the target record and from
' values saved in PropIni_, and InvokeDlg印刷Screen2Field writes the user's choices back to
' PropIni_. DoPrint turns the sheet, the related plan and its service categories into one report
' page per category. DoPrint reads mデータ_指示書, which only InvokeLoad時Controlセット assigns, so the load
' step must run first.
Imports fc = FCLib.fc
Imports ArReport = BelriTix.AR_en

Public Class c提供サービス計画書_印刷_訪問介護指示書
    Inherits Abstract印刷_計画書関連_基本
    ''' <summary>
    ''' Created by Create印刷Dialog and handed to the base class through the Dlg印刷_計画書関連_基本 property.
    ''' </summary>
    Private Dlg印刷_訪問介護 As Dlg提供サービス計画書_印刷_訪問介護指示書
    ''' <summary>
    ''' Assigned in InvokeLoad時Controlセット by casting PrintTargetData, and Nothing until then.
    ''' </summary>
    Private mデータ_指示書 As cデータ_提供サービス計画書_訪問介護指示書
    Private mデータ_計画書 As cデータ_提供サービス計画書_訪問介護計画書
    ''' <summary>
    ''' This is the category printed when bundled printing is off. When chkまとめて印刷 is checked,
    ''' DoPrint overwrites it with each of the plan's categories in turn, and Get訪問介護指示書_印刷データ reads
    ''' whatever it holds at that moment.
    ''' </summary>
    Private mデータ_サービス区分 As cデータ_訪問介護計画書_援助内容01_サービス区分
    ''' <summary>
    ''' Keeps the related plan and its chosen service category for DoPrint. The user key, target
    ''' record and related key go to the base constructor.
    ''' </summary>
    Public Sub New(ParentFom As Form,
                   argFK_利用者 As String,
                   argArray作成状況リスト() As cデータ_基本,
                   argSelected作成状況リストIndex As Integer,
                   argTargetデータ As cデータ_基本,
                   argKeyOf関連データ As Integer,
                   arg関連計画書 As cデータ_提供サービス計画書_訪問介護計画書,
                   arg関連サービス区分 As cデータ_訪問介護計画書_援助内容01_サービス区分)
        MyBase.New(ParentFom, argFK_利用者, argTargetデータ, argKeyOf関連データ)
        mデータ_計画書 = arg関連計画書
        mデータ_サービス区分 = arg関連サービス区分
    End Sub

    Protected Overrides ReadOnly Property 印刷ドキュメント名 As String
        Get
            Return "訪問介護指示書"
        End Get
    End Property

    Protected Overrides ReadOnly Property Dlg印刷_計画書関連_基本 As AbstractDlg印刷_計画書関連_基本
        Get
            Return Dlg印刷_訪問介護
        End Get
    End Property

    Protected Overrides ReadOnly Property Its印刷方向 As FCLib.en.印刷_方向
        Get
            Return FCLib.en.印刷_方向.縦
        End Get
    End Property
    Protected Overrides Sub Create印刷Dialog()
        Dlg印刷_訪問介護 = New Dlg提供サービス計画書_印刷_訪問介護指示書
    End Sub

    ''' <summary>
    ''' Saves the chosen manager, the service-provision lead and the basic-items-only flag to
    ''' PropIni_, and InvokeLoad時Controlセット restores them the next time the dialog opens.
    ''' </summary>
    Protected Overrides Sub InvokeDlg印刷Screen2Field()
        MyBase.InvokeDlg印刷Screen2Field()
        PropIni_.訪問介護指示書_管理者 = Dlg印刷_訪問介護.cmb管理者.Text
        PropIni_.訪問介護指示書_サービス提供責任者 = Dlg印刷_訪問介護.cmbサービス提供責任者.Text
        PropIni_.訪問介護指示書_利用者情報基本項目のみ = Dlg印刷_訪問介護.chk基本項目のみ.Checked
    End Sub

    Protected Overrides Sub InvokeLoad時Controlセット()
        MyBase.InvokeLoad時Controlセット()
        With Me.Dlg印刷_訪問介護
            ' DirectCast throws InvalidCastException if the target record is not an instruction
            ' sheet.
            mデータ_指示書 = DirectCast(Me.PrintTargetData, cデータ_提供サービス計画書_訪問介護指示書)
            ' The "0#" format pads each number to two digits, so plan 3 with sheet 12 gives
            ' "03-12", followed by a full-width space and the Japanese-calendar creation date.
            .lbl訪問介護指示書.Text = Format(mデータ_指示書.計画書番号, "0#") &
                                      "-" &
                                      Format(mデータ_指示書.指示書番号, "0#") &
                                      "　" &
                                      fc.d日付関係.和暦YMD(mデータ_指示書.作成日)

            'comboboxの初期化
            .cmb管理者.Items.Clear()
            ' Lists only valid staff, skipping Nothing entries and those with IsYuko False. Each
            ' item shows "Sei Mei" and carries SyokuinCode.
            For Each d職員 As cデータ_ログイン In mCashManager.mSyokuinJoho
                If d職員 Is Nothing OrElse d職員.IsYuko = False Then Continue For
                .cmb管理者.Items.Add(New FCLib.cComboData(d職員.Sei & " " & d職員.Mei, d職員.SyokuinCode))
            Next
            ' The last saved name is restored by matching its text, and an empty saved value
            ' leaves the combo text as it is.
            If PropIni_.訪問介護指示書_管理者 <> String.Empty Then
                .cmb管理者.Text = PropIni_.訪問介護指示書_管理者
            End If

            'comboboxの初期化
            .cmbサービス提供責任者.Items.Clear()
            ' Builds the same valid-staff list again, so the lead's selection is kept apart from
            ' the manager's.
            For Each d職員 As cデータ_ログイン In mCashManager.mSyokuinJoho
                If d職員 Is Nothing OrElse d職員.IsYuko = False Then Continue For
                .cmbサービス提供責任者.Items.Add(New FCLib.cComboData(d職員.Sei & " " & d職員.Mei, d職員.SyokuinCode))
            Next
            If PropIni_.訪問介護指示書_サービス提供責任者 <> String.Empty Then
                .cmbサービス提供責任者.Text = PropIni_.訪問介護指示書_サービス提供責任者
            End If

            .chk基本項目のみ.Checked = PropIni_.訪問介護指示書_利用者情報基本項目のみ
        End With
    End Sub

    Public Overrides Sub DoPrint()
        Dim work指示書 As cデータ_提供サービス計画書_訪問介護指示書 = mデータ_指示書
        Dim work関連計画書 As New cデータ_提供サービス計画書_基本情報_訪問介護
        ' Loads the related plan's basic information by the key mKeyOf関連データ. Every page shares it
        ' as its basic-information section.
        work関連計画書.LoadData(, $"[PK_計画基準] = {Me.mKeyOf関連データ}")

        Dim r As New List(Of GrapeCity.ActiveReports.SectionReport)

        Dim WfileName As String = mデータ_指示書.利用者_氏名 & "様 訪問介護指示書"

        '②基本情報印刷データ生成
        Dim PrintdataBase As New cデータ_サービス計画_基本情報_印刷(mデータ_指示書.FK_利用者, mデータ_指示書.作成日, work関連計画書, False, Me.Dlg印刷_訪問介護.chk基本項目のみ.Checked)

        ' With bundled printing, one report is added per plan category and mデータ_サービス区分 is
        ' reassigned on each pass. Otherwise the loop exits after its first pass and prints only
        ' the constructor's category. An empty category list adds no report, and the preview gets
        ' an empty list.
        For Each i計画書_サービス区分 In mデータ_計画書.訪問介護計画書_サービス区分List
            If Me.Dlg印刷_訪問介護.chkまとめて印刷.Checked Then
                mデータ_サービス区分 = i計画書_サービス区分
            End If

            ' Matches on both the plan key and the category link number, and if several procedures
            ' match, the first is used.
            Dim i手順 As cデータ_訪問介護指示書_手順 = mデータ_指示書.訪問介護指示書_手順List.FirstOrDefault(Function(d) d.FK_計画基準 = mデータ_サービス区分.FK_計画基準 AndAlso
                                                                                             d.サービス区分_関連付番号 = mデータ_サービス区分.サービス区分_関連付番号)
            ' A category the sheet holds no procedure for (one added to the plan later, or not yet paged to) prints blank, as the screen shows it.
            If i手順 Is Nothing Then i手順 = New cデータ_訪問介護指示書_手順
            Dim PrintData指示書 As cデータ_訪問介護指示書_印刷 = Get訪問介護指示書_印刷データ(i手順)

            '③ページタイトル印刷データ生成
            Dim WPrintData_Title As New cデータ_Title訪問介護_印刷("訪問介護サービス指示書",
                                                               mデータ_指示書.FK_利用者,
                                                               Format(mデータ_指示書.計画書番号, "0#") & "-" & Format(mデータ_指示書.指示書番号, "0#"),
                                                               mデータ_指示書.作成日,
                                                                mデータ_指示書.作成者,
                                                               3,
                                                      ,
                                                               mデータ_サービス区分.訪問予定ヘルパー)

            ' Each page gets its own report object, but all of them share the same
            ' basic-information data.
            Dim printObj As New rpt訪問介護指示書
            ' 訪問介護指示書印刷データ
            printObj.印刷データ = PrintData指示書
            ' Title印刷データ
            printObj.印刷データ_Title = WPrintData_Title
            printObj.印刷データ_基本情報 = PrintdataBase
            r.Add(printObj)
            If Not Me.Dlg印刷_訪問介護.chkまとめて印刷.Checked Then
                Exit For
            End If

        Next

        Dim p印刷 As New BelriTix.c印刷プレビューActiveReports(ArReport.印刷_方向.縦, WfileName, fcReport印刷.Get印刷設定(True, True), False, True)
        p印刷.Show(r)

    End Sub
    ''' <summary>
    ''' Builds one page's print data from a procedure record, the plan's wishes text, the current
    ''' mデータ_サービス区分 and the texts of the dialog's two combos.
    ''' </summary>
    Private Function Get訪問介護指示書_印刷データ(ByVal i手順情報 As cデータ_訪問介護指示書_手順) As cデータ_訪問介護指示書_印刷
        Dim pData As New cデータ_訪問介護指示書_印刷
        With pData
            .短期目標 = i手順情報.短期目標
            .ご本人及びご家族の希望 = Me.mデータ_計画書.本人家族の希望
            .訪問に関する留意事項 = i手順情報.訪問に関する留意事項
            ' A colon is inserted only when both parts are non-empty: "A" and "B" give "A:B", "A"
            ' and "" give "A", and "" and "B" give "B". The 褥瘡 line below follows the same rule.
            .補足事項 = i手順情報.wy _
                  & If(i手順情報.wy = "" OrElse i手順情報.装着_中黒_使用機器_内容 = "", "", ":") _
                  & i手順情報.装着_中黒_使用機器_内容
            .褥瘡 = i手順情報.褥瘡 _
                  & If(i手順情報.褥瘡 = "" OrElse i手順情報.褥瘡_内容 = "", "", ":") _
                  & i手順情報.褥瘡_内容
            ' The report expects a list, so the single current category is wrapped in a
            ' one-element list.
            Dim サービス区分List_wk As New List(Of cデータ_訪問介護計画書_援助内容01_サービス区分)
            サービス区分List_wk.Add(Me.mデータ_サービス区分)
            .サービス区分List = サービス区分List_wk
            .手順 = i手順情報.手順
            .特記事項 = i手順情報.特記事項
            .is特記事項欄出力 = i手順情報.印刷対象_特記事項
            .管理者 = Dlg印刷_訪問介護.cmb管理者.Text
            .サービス提供責任者 = Dlg印刷_訪問介護.cmbサービス提供責任者.Text
        End With
        Return pData
    End Function

    Protected Overrides Sub doPrint各計画書毎の印刷(arg印刷データ As List(Of List(Of c印刷_Cell)))

    End Sub
    ''' <summary>
    ''' Writes one text field of the M_初期値情報 row whose 更新キー matches the cached key. Single quotes in
    ''' the key are doubled so that the SQL literal stays intact.
    ''' </summary>
    Protected Sub Save印刷ダイアログ情報To初期値情報(ByVal Field As String, ByVal Text As String)
        Dim tmpAdo As FCLib.cAdo = FCLib.fc.AdoObj_Upd
        tmpAdo.GetRs_Update("M_初期値情報", $"[更新キー] =  '{Replace(CStr(mCashManager.m初期値情報.更新キー), "'", "''")}'")
        tmpAdo.SetString(Field, Text)
        tmpAdo.Update()
    End Sub
End Class
