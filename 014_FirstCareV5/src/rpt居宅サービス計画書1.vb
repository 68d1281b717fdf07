' Lays out the first sheet of a home care service plan as an ActiveReports section report. The
' constructor fills the header, user and office fields from a cデータ_計画書_計画書1. It then wraps four
' long text fields into lines and passes them to 項目作成, which cuts them into page-sized table
' sub-reports collected in mサブレポートリスト. Those sub-reports are stacked in the Detail section,
' pushing the controls below them down, and the chosen consent block is attached to the page
' footer. The footer's BeforePrint handler shows that block only on the last page, using the size
' saved at the end of construction.
Option Strict Off
Option Explicit On
Imports BelriTix
Imports BelriTix.c印刷関連
Partial Public Class rpt居宅サービス計画書1
    Inherits AbstractRptFc標準フォーマット_横_HF無し

#Region "メンバー"
    '１ページ目の行数
    Dim 行数1ページ目 As Integer = 24
    '２ページ目の行数
    Dim 行数2ページ目 As Integer = 42
    '印字同意欄何行
    Private 現在_行数 As Integer = 0
    ''' <summary>
    ''' Row limit of the page 項目作成 is filling, with 現在_行数 counting rows already used on it. It
    ''' starts at the first-page budget and switches to 行数2ページ目 after the first break.
    ''' </summary>
    Private 最大_行数 As Integer = 行数1ページ目
    ''' <summary>
    ''' Table sub-reports built by 項目作成, in print order; the constructor places each one in Detail.
    ''' </summary>
    Private mサブレポートリスト As New List(Of GrapeCity.ActiveReports.SectionReport)

    ''' <summary>
    ''' Counts page footer prints; compared with the total page count to detect the last page.
    ''' </summary>
    Private PageFooter_beforePrint_count As Integer = 0
    ''' <summary>
    ''' Consent sub-report height as configured by the constructor, restored on the last page after
    ''' being collapsed on the others.
    ''' </summary>
    Private m同意欄Height As Single
    Private m同意欄CanGrow As Boolean


#End Region

#Region "ch非表示"
    ''' <summary>
    ''' Controls shown or hidden together by 介護利用状況_Visible; the constructor reassigns this array
    ''' after InitializeComponent.
    ''' </summary>
    Private 介護利用状況_ctls() As GrapeCity.ActiveReports.SectionReportModel.ARControl = {txt_c_継続, txt_c_初回, txt_c_紹介, txt継続, txt初回, txt紹介, s_介護利用状況}
    Private Is介護利用状況_Visible As Boolean = True
    ''' <summary>
    ''' Controls shown or hidden together by 区分認定状況_Visible; the constructor also reassigns this
    ''' array.
    ''' </summary>
    Private 区分認定状況_ctls() As GrapeCity.ActiveReports.SectionReportModel.ARControl = {txt_r_認定済, txt_r_申請中, txt認定済, txt申請中, s_区分認定状況}
    Private Is区分認定状況_Visible As Boolean = True

#End Region

#Region ""
    ''' <summary>
    ''' Passing Nothing for c計画書1 prints a blank form: the header still follows the settings, and
    ''' three empty rows are reserved for each text section. Is事業所控 picks the copy heading and
    ''' whether the care manager notes section is added.
    ''' </summary>
    Public Sub New(Optional ByVal c計画書1 As cデータ_計画書_計画書1 = Nothing, Optional ByVal Is事業所控 As Boolean = False)
        MyBase.New()
        Me.InitializeComponent()
        ' Rebuilt here because the controls exist only after InitializeComponent has run.
        Me.介護利用状況_ctls = New GrapeCity.ActiveReports.SectionReportModel.ARControl() {txt_c_継続, txt_c_初回, txt_c_紹介, txt継続, txt初回, txt紹介, s_介護利用状況}
        Me.区分認定状況_ctls = New GrapeCity.ActiveReports.SectionReportModel.ARControl() {txt_r_認定済, txt_r_申請中, txt認定済み, txt申請中, s_区分認定状況}
        '表題
        ''自動設定
        Me.txtH_タイトル.Text = "居宅サービス計画書（１）"
        txtH_見出し1.Text = "第１表"
        ' The copy heading is printed only when the office-copy setting is on.
        If FCLib.PropIni.計画書_居宅_事業所用 Then Me.txtH_見出し2.Text = IIf(Is事業所控, "事業所控", "利用者控")


        Me.txtH_タイトル.Text = "居宅サービス計画書（１）"
        ' Draft suffix; the small-multifunction branch below replaces the whole title and adds the
        ' suffix again.
        If PropIni_.Is居宅サービス計画書_原案印刷 Then
            Me.txtH_タイトル.Text &= "（原案）"
        End If

        Dim d原案作成日 As Date
        ' The default date comes from the print settings and is replaced by the plan's draft date
        ' only when that option is on and a plan is given.
        d原案作成日 = FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日
        If PropIni_.Is居宅サービス計画書_原案作成日を印刷 AndAlso c計画書1 IsNot Nothing Then
            d原案作成日 = c計画書1.原案作成日
        End If
        ' Prints the date when there is one, or a blank date template when the print-even-if-empty
        ' setting is on; otherwise the field is hidden.
        If FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日_未入力でも印刷 OrElse Not FCLib.mAdo.isNullDate(d原案作成日) Then
            If FCLib.mAdo.isNullDate(d原案作成日) Then
                Me.txtH_作成年月日.Text = "作成年月日　　　年　　月　　日"
            Else
                Me.txtH_作成年月日.Text = "作成年月日　" & FCLib.fc.d日付関係.和暦YMD(d原案作成日, False)
            End If
        Else
            Me.txtH_作成年月日.Visible = False
        End If
        If c計画書1 IsNot Nothing Then
            With c計画書1
                ' The title is built from the inside out: with 複合型 authorized and a care level
                ' containing 要支援, it becomes "介護予防看護小規模多機能型居宅介護サービス計画書（１）". ShrinkToFit is set
                ' only when the draft suffix lengthens it.
                If .Is小規模多機能計画 Then
                    Me.txtH_タイトル.Text = "小規模多機能型居宅介護サービス計画書（１）"
                    If fc_.Is複合型サービス版_認証済み Then Me.txtH_タイトル.Text = "看護" & Me.txtH_タイトル.Text
                    If InStr(.介護区分, "要支援") > 0 Then Me.txtH_タイトル.Text = "介護予防" & Me.txtH_タイトル.Text

                    If PropIni_.Is居宅サービス計画書_原案印刷 Then
                        Me.txtH_タイトル.Text &= "（原案）"
                        Me.txtH_タイトル.ShrinkToFit = True
                    End If
                End If
                Me.介護利用状況_初回 = .介護利用状況_初回
                Me.介護利用状況_紹介 = .介護利用状況_紹介
                Me.介護利用状況_継続 = .介護利用状況_継続
                区分認定状況_認定済 = InStr(.区分認定状況, "認定") > 0
                区分認定状況_申請中 = InStr(.区分認定状況, "申請") > 0
            End With

            With c計画書1
                ' The name passes through ConvertSecretString with the privacy print option before
                ' any layout choice is made.
                Dim str氏名 As String = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(.FK_利用者).simei, 0)
                ' Names longer than 8 characters print at 9 pt instead of 11 pt.
                If Len(str氏名) > 8 Then
                    Dim hankaku_spase_index As Integer = 0

                    If InStr(str氏名, " ") > 0 Then
                        hankaku_spase_index = InStr(str氏名, " ")
                    Else
                        hankaku_spase_index = 8
                    End If

                    Me.txt利用者.Font = New System.Drawing.Font("ＭＳ ゴシック", 9)
                    Me.txt利用者.Text = Mid(str氏名, 1, hankaku_spase_index) & Mid(str氏名, hankaku_spase_index + 1)
                    Me.txt利用者.VerticalAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Bottom
                Else
                    Me.txt利用者.Font = New System.Drawing.Font("ＭＳ ゴシック", 11)
                    Me.txt利用者.Text = str氏名
                    Me.txt利用者.VerticalAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Bottom
                End If
                If Not FCLib.mAdo.isNullDate(.利用者_生年月日) Then lbl生年月日.Text = FCLib.fc.d日付関係.和暦YMD(.利用者_生年月日, False)

                ' "〒 " is prefixed only when the stored address does not already contain 〒.
                Dim 住所 As String = IIf(InStr(.利用者_住所, "〒") > 0, "", "〒 ")

                '住所(施設名)はセキュリティ設定適用
                Dim is_secret As FCLib.en.印刷_セキュリティ考慮 = FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等
                Dim 利用者住所 As String() = {.利用者_郵便番号, " ", .利用者住所_都道府県, .利用者住所_市区町村, .利用者_住所}
                住所 &= m印刷処理.ConvertSecretString(is_secret, String.Concat(利用者住所), 0)
                ' Above 64 bytes by LenB, the address is wrapped at 39 and at most two lines are
                ' printed at 8.5 pt. ReDim Preserve to three elements makes indexes 1 and 2 exist
                ' even for short results. Index 0 is never printed.
                If FCLib.fc.s文字関係.LenB(住所) > 64 Then
                    Dim tmp_strs() As String = m印刷処理.MakeSentence(住所, 39, vbCrLf, False)
                    ReDim Preserve tmp_strs(2)
                    txt住所.Text = tmp_strs(1)
                    If tmp_strs(2) IsNot Nothing Then
                        txt住所.Text &= vbCrLf & tmp_strs(2)
                    End If
                    Me.txt住所.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.5)

                Else
                    txt住所.Text = 住所
                    Me.txt住所.Font = New System.Drawing.Font("ＭＳ ゴシック", 10)
                    Me.txt住所.VerticalAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Bottom
                End If


                lbl作成者.Text = mCashManager.Get職員情報(.計画作成者コード).氏名

                lbl被保険者番号.Text = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, .被保険者番号, 0)


                '事業者情報
                '■事業所名の取得
                Dim str事業所名 As String = ""
                Dim str事業所コード As String = ""
                ' Tries each support service type in turn and stops at the first that yields a
                ' non-empty name for this office number.
                For Each sc As String In mCashManager.支援事業サービス種類群
                    mCashManager.Get_サービス事業所情報_JigyosyoNo(sc, .支援事業所_番号, str事業所名, str事業所コード, False, "", "", True)
                    If Not String.IsNullOrEmpty(str事業所名) Then Exit For
                Next sc
                ' The value found by the loop is passed as the lookup key.
                Dim sjc As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(str事業所名)
                Dim JigyosyoName As String = sjc.KobetuMeisyo(43)
                ''2016 施設名の場合は、事業所名称が取得できない（ブランクで取得される為）
                If JigyosyoName = "" Then
                    JigyosyoName = sjc.名称
                End If
                If JigyosyoName Is Nothing Then
                    JigyosyoName = ""
                End If
                Dim br_name() As String
                ' Wrap width is 25 for names over 20 characters, otherwise 20. The font size is
                ' chosen separately from LenB > 40 further down.
                If JigyosyoName.Length > 20 Then
                    br_name = m印刷処理.MakeSentence(JigyosyoName, 25, vbCrLf, False)
                Else
                    br_name = m印刷処理.MakeSentence(JigyosyoName, 20, vbCrLf, False)
                End If
                ReDim Preserve br_name(2)


                '住所
                Dim 事業者住所 As String = String.Concat(CStr(IIf(InStr(.支援事業所_住所, "〒") > 0, "", "〒 ")), .支援事業所_郵便番号, " ", .支援事業所_都道府県, .支援事業所_市区町村, .支援事業所_住所)

                Dim br() As String
                ' Same rule as the office name: over 40 bytes the address wraps at 25, otherwise
                ' at 20. ReDim guarantees br(1) and br(2).
                If FCLib.fc.s文字関係.LenB(事業者住所) > 40 Then
                    br = m印刷処理.MakeSentence(事業者住所, 25, vbCrLf, False)
                Else
                    br = m印刷処理.MakeSentence(事業者住所, 20, vbCrLf, False)
                End If
                ReDim Preserve br(2)
                If FCLib.fc.s文字関係.LenB(br(1)) > 44 Then
                    Me.txt事業所住所.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.5)
                    Me.txt事業所住所.Text = br(1)
                    If br(2) IsNot Nothing Then
                        Me.txt事業所住所.Text &= vbCrLf & br(2)
                    End If
                Else
                    Me.txt事業所住所.Font = New System.Drawing.Font("ＭＳ ゴシック", 10)
                    Me.txt事業所住所.Text = br(1)
                    Me.txt事業所住所.VerticalAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Bottom
                End If
                If FCLib.fc.s文字関係.LenB(JigyosyoName) > 40 Then
                    Me.txt事業所名.Font = New System.Drawing.Font("ＭＳ ゴシック", 9)
                    Me.txt事業所名.Text = br_name(1)
                    If br_name(2) IsNot Nothing Then
                        Me.txt事業所名.Text &= vbCrLf & br_name(2)
                    End If
                Else
                    Me.txt事業所名.Font = New System.Drawing.Font("ＭＳ ゴシック", 10)
                    Me.txt事業所名.Text = br_name(1)
                    Me.txt事業所名.VerticalAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Bottom
                End If


                If Not FCLib.mAdo.isNullDate(.S計画変更日) Then lbl計画書変更日.Text = FCLib.fc.d日付関係.和暦YMD(.S計画変更日, False)
                If Not FCLib.mAdo.isNullDate(.初回計画作成日) Then lbl計画書作成日.Text = FCLib.fc.d日付関係.和暦YMD(.初回計画作成日, False)
                If Not FCLib.mAdo.isNullDate(.認定日) Then lbl認定日.Text = FCLib.fc.d日付関係.和暦YMD(.認定日, False)
                If Not FCLib.mAdo.isNullDate(.有効FROM) Then lbl認定有効日_開始.Text = FCLib.fc.d日付関係.和暦YMD(.有効FROM, False)
                If Not FCLib.mAdo.isNullDate(.有効TO) Then lbl認定有効日_終了.Text = FCLib.fc.d日付関係.和暦YMD(.有効TO, False)

                '小規模多機能計画の場合はサービス名のチェックボックスを右寄せにする
                If Not FCLib.fc.Is小規模多機能版_認証済み OrElse Not .介護区分.Contains("要支援") Then
                    Dim sabun As Single = 0
                    For Each ctl As GrapeCity.ActiveReports.SectionReportModel.TextBox In {Me.txt要支援_r_1, Me.txt要支援_r_2, Me.txt要支援1, Me.txt要支援2}
                        ctl.Visible = False
                        sabun += ctl.Width
                    Next
                    For Each ctl As GrapeCity.ActiveReports.SectionReportModel.TextBox In {Me.txt要介護_r_1, Me.txt要介護_r_2, Me.txt要介護_r_3, Me.txt要介護_r_4, Me.txt要介護_r_5, Me.txt要介護1, Me.txt要介護2, Me.txt要介護3, Me.txt要介護4, Me.txt要介護5}
                        ctl.Left -= sabun
                    Next
                End If

                '要介護１，要支援１．□を全部□にして，該当するものを■にする
                Select Case .介護区分
                    Case "要支援１"
                        txt要支援_r_1.Text = "●"
                    Case "要支援２"
                        txt要支援_r_2.Text = "●"
                    Case "要介護１"
                        txt要介護_r_1.Text = "●"
                    Case "要介護２"
                        txt要介護_r_2.Text = "●"
                    Case "要介護３"
                        txt要介護_r_3.Text = "●"
                    Case "要介護４"
                        txt要介護_r_4.Text = "●"
                    Case "要介護５"
                        txt要介護_r_5.Text = "●"
                End Select

                '生活援助中心型への算定理由←2かにのチェックを■にする
                Select Case Val(.生活援助中心)
                    Case 1
                        txt生活援護_c_1.Text = "■"
                    Case 2
                        txt生活援護_c_2.Text = "■"
                    Case 3
                        txt生活援護_c_3.Text = "■"
                        txtその他.Text = "（" & .生活援助中心その他 & "）"
                End Select

                ' Options 0–2 print a consent block, so 4 rows are taken from each page budget.
                ' This must run before the 項目作成 calls below, which read 最大_行数.
                Select Case FCLib.PropIni.計画書_居宅_署名欄

                    Case 0, 1, 2 '同意欄_交付_同意、同意欄_交付のみ、同意欄_同意のみ
                        行数1ページ目 = 20
                        行数2ページ目 = 38
                        Me.最大_行数 = 行数1ページ目

                    Case 3 'なし

                End Select

                '依向
                Dim str意向() As String = m印刷処理.MakeSentence(.意向, 63, vbCrLf, False)
                '総合的援助の方針
                Dim str方針() As String = m印刷処理.MakeSentence(.意見, 63, vbCrLf, False)
                '生活援助中心型の算定理由
                Dim str理由() As String = m印刷処理.MakeSentence(.方針, 63, vbCrLf, False)
                'ケアマネ特記
                Dim strKM() As String = m印刷処理.MakeSentence(.ケアマネ特記, 63, vbCrLf, False)
                項目作成("", str意向)
                項目作成("", str方針)
                項目作成("", str理由)
                ' The care manager notes section appears only on the office copy.
                If Is事業所控 Then 項目作成("", strKM)
            End With
        Else
            ' Empty arrays; 項目作成 pads each one so that three blank rows are reserved.
            Dim aStr1() As String = {}
            Dim aStr2() As String = {}
            Dim aStr3() As String = {}
            Dim aStr4() As String = {}
            項目作成("", aStr1)
            項目作成("", aStr2)
            項目作成("", aStr3)
            If Is事業所控 Then 項目作成("", aStr4)

        End If

        ' Each sub-report gets a slot this tall, measured from the bottom of txt要介護状態区分 to the
        ' start line.
        Dim 高さ As Single = Me.lineSr_開始位置.Top - (Me.txt要介護状態区分.Top + Me.txt要介護状態区分.Height)
        For i As Integer = 0 To mサブレポートリスト.Count - 1
            Dim sr1 As New GrapeCity.ActiveReports.SectionReportModel.SubReport()
            With sr1
                .Report = mサブレポートリスト(i)
                .Left = lineSr_開始位置.Left
                .Width = lineSr_開始位置.Width
                .Height = 0
                .CanGrow = True
                ' The 0.001 offset sets sr1 just below the nominal line. Because Control_Top変更
                ' compares strictly, controls at that line, including lineSr_開始位置, stay put.
                .Top = lineSr_開始位置.Top + (高さ * i) + 0.001!
            End With
            '本来はreportのページ数を調べてページ数分ずらすレポートの行数分ずらす
            Me.Control_Top変更(高さ, sr1.Top)
            Me.Detail.Controls.Add(sr1)
        Next i
        '挿入分余白を利用者控，事業所控は選んだほうがよくない？
        '一旦ここに置く…何ページ目かによって、量が増えるか減るか判定してから追加してただ
        Select Case FCLib.PropIni.計画書_居宅_署名欄
            ' The consent block type follows the same setting that reduced the row budgets; each
            ' printing case then enlarges the footer.
            Case 0 '同意欄_交付_同意
                Dim rsd1 As New rpt_s居宅サービス計画書_同意欄(FCLib.PropRes.Dlg計画書_利用者同意欄の文章, FCLib.PropIni.計画書_代筆者名_続柄欄を設ける)
                Me.sr_同意欄.Report = rsd1
                同意欄_表示_調整()
            Case 1 '同意欄_交付のみ
                Dim rsd1 As New rpt_s居宅サービス計画書_同意欄_交付のみ(FCLib.PropRes.Dlg計画書_利用者同意欄の文章)
                Me.sr_同意欄.Report = rsd1
                同意欄_表示_調整()
            Case 2 '同意欄_同意のみ
                Dim rsd1 As New rpt_s居宅サービス計画書_同意欄_同意のみ(FCLib.PropRes.Dlg計画書_利用者同意欄の文章, FCLib.PropIni.計画書_代筆者名_続柄欄を設ける)
                Me.sr_同意欄.Report = rsd1
                同意欄_表示_調整()
            Case 3 'なし

        End Select
        ' Saved after the enlargement so BeforePrint can restore it on the last page.
        m同意欄Height = sr_同意欄.Height
        m同意欄CanGrow = sr_同意欄.CanGrow
    End Sub

    ''' <summary>
    ''' Grows the page footer and the consent sub-report by the same fixed amount. The three page
    ''' number controls move down by that amount to stay below the enlarged area.
    ''' </summary>
    Private Sub 同意欄_表示_調整()
        Dim 挿入分 As Single = 0.7106299
        Me.PageFooter1.Height += 挿入分

        Me.sr_同意欄.Height += 挿入分
        Me.Txt現在ページ.Top += 挿入分
        Me.Txtスラッシュ.Top += 挿入分
        Me.Txt最大ページ.Top += 挿入分

    End Sub


    ''' <summary>
    ''' Splits one section into table sub-reports that fit the remaining rows. Example: with 最大_行数
    ''' 24, 現在_行数 20 and 7 lines, 4 lines close page one with a break. The other 3 start page two
    ''' with a budget of 42.
    ''' </summary>
    Private Sub 項目作成(ByVal タイトル As String, ByVal strs() As String)
        Dim i As Integer = 0
        Dim s項目名 As String = タイトル
        ' Pads to four elements so even empty text reserves three rows (indexes 1–3); unset
        ' elements join as empty lines.
        If strs.Length < 4 Then
            ReDim Preserve strs(3)
            strs(3) = " "
        End If

        Do While i < strs.Length - 1
            Dim sr1 As rpt_sテーブル = コントロール1(0.1)
            sr1.Group設定(GrapeCity.ActiveReports.SectionReportModel.GroupKeepTogether.None, False, GrapeCity.ActiveReports.SectionReportModel.RepeatStyle.All)

            ' Keeps a three-row margin: a chunk goes in without a break only if at least three
            ' rows stay free afterwards.
            If 現在_行数 + (strs.Length - 1 - i) <= 最大_行数 - 3 Then
                sr1._AddRowデータ({s項目名, String.Join(vbCrLf, strs, i + 1, strs.Length - 1 - i)})
                現在_行数 += strs.Length - 1 - i
                i += strs.Length - 1 - i
                Me.mサブレポートリスト.Add(sr1)
            Else
                ' The rest fits only within the margin, so it is added whole but flagged "TRUE" to
                ' force a page break after it.
                If 現在_行数 + (strs.Length - 1 - i) <= 最大_行数 Then
                    sr1._AddRowデータ({s項目名, String.Join(vbCrLf, strs, i + 1, strs.Length - 1 - i), "TRUE"})
                Else
                    ' Overflow: only the rows left on this page are taken, and the loop continues
                    ' with the remaining lines on the next page.
                    sr1._AddRowデータ({s項目名, String.Join(vbCrLf, strs, i + 1, 最大_行数 - 現在_行数), "TRUE"})
                End If
                ' Advances by the rows that were free on this page. When the whole rest fitted,
                ' this can move past the end and stop the loop.
                i += 最大_行数 - 現在_行数
                現在_行数 = 0
                最大_行数 = 行数2ページ目
                Me.mサブレポートリスト.Add(sr1)
            End If
            ' The title is printed only beside the first chunk of a section.
            s項目名 = ""
        Loop

    End Sub

    ''' <summary>
    ''' Moves Detail controls whose Top is strictly between the bounds. The defaults cover
    ''' everything except controls exactly at 0.
    ''' </summary>
    Private Sub Control_Top変更(ByVal 増減値 As Single, Optional ByVal 範囲下限 As Single = 0, Optional ByVal 範囲上限 As Single = Single.MaxValue)
        '※「Singleは浮動小数点型なので、境界値に等しい場合は、動作保証しません」の為、0と最大値の境界は移動しない
        Dim tmp As GrapeCity.ActiveReports.SectionReportModel.ARControl
        For Each tmp In Me.Detail.Controls
            If 範囲下限 < tmp.Top AndAlso tmp.Top < 範囲上限 Then
                tmp.Top += 増減値
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds an empty two-column table sub-report: an unbordered item-name column and a bordered
    ''' 9.5 pt text column, with rows sized to their content.
    ''' </summary>
    Private Function コントロール1(Optional ByVal 高さ As Single = 0.1) As rpt_sテーブル_細線用

        Dim o_テーブルレイアウト As New BelriTix.c印刷関連.テーブル_レイアウト
        With o_テーブルレイアウト
            .行高さ_Detail = 高さ
            .行高さ_Auto = True
        End With
        With o_テーブルレイアウト.列情報_Detail
            Dim Detail_align As GrapeCity.ActiveReports.Document.Section.TextAlignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Left
            Dim Detail_valign As GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Top
            Dim DetailFont = New System.Drawing.Font("ＭＳ ゴシック", 9.5)
            Dim bd1 As New GrapeCity.ActiveReports.Border() With {.Style = GrapeCity.ActiveReports.BorderLineStyle.None}
            Dim bd2 As New GrapeCity.ActiveReports.Border() With {.Style = GrapeCity.ActiveReports.BorderLineStyle.Solid}
            .Add(New BelriTix.c印刷関連.テーブル_レイアウト.列情報("項目名", 1.570866F, Detail_align, Detail_valign, Nothing, 2, 0, bd1, New GrapeCity.ActiveReports.PaddingEx(1)))
            .Add(New BelriTix.c印刷関連.テーブル_レイアウト.列情報("表示文字列", 8.381891F, GrapeCity.ActiveReports.Document.Section.TextAlignment.Left, GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Top, DetailFont, 1, 0, bd2, New GrapeCity.ActiveReports.PaddingEx(1)))
        End With

        Dim テーブルSource As New DataTable
        With テーブルSource.Columns
            .Add("項目名")
            .Add("表示文字列")
            ' 項目作成 writes "TRUE" into this column to request a page break after that row.
            .Add("PageBreak")
        End With

        Dim sr1 As New rpt_sテーブル_細線用(テーブルSource, o_テーブルレイアウト)
        Return sr1
    End Function

    ''' <summary>
    ''' Collapses the consent block on every page but the last. This relies on the footer printing
    ''' once per page and on Txt最大ページ holding a numeric total by then.
    ''' </summary>
    Private Sub PageFooter1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.BeforePrint
        PageFooter_beforePrint_count += 1
        If PageFooter_beforePrint_count = CInt(Me.Txt最大ページ.Text) Then
            Me.sr_同意欄.Height = m同意欄Height
            Me.sr_同意欄.CanGrow = m同意欄CanGrow
            Select Case FCLib.PropIni.計画書_居宅_署名欄

                Case 0, 1, 2
                    Me.sr_同意欄.Visible = True

            End Select
        Else
            Me.sr_同意欄.Height = 0
            Me.sr_同意欄.CanGrow = False
        End If
    End Sub

#Region "public Property ch非表示"
    'Visible=FalseにすることでNBSPがつかないのか？ｗ
    Public Property 介護利用状況_Visible() As Boolean
        Get
            Return Is介護利用状況_Visible
        End Get
        Set(ByVal Value As Boolean)
            ' The flag is stored so the getter returns it, and the same value is applied to every
            ' grouped control.
            Is介護利用状況_Visible = Value
            For Each ct As GrapeCity.ActiveReports.SectionReportModel.ARControl In Me.介護利用状況_ctls
                ct.Visible = Value
            Next
        End Set
    End Property

    Public Property 介護利用状況_継続() As Boolean
        Get
            ' The check state exists only as the box text: ■ is checked and □ is unchecked.
            Return Me.txt_c_継続.Text = "■"
        End Get
        Set(ByVal Value As Boolean)
            Me.txt_c_継続.Text = IIf(Value, "■", "□").ToString
        End Set
    End Property

    Public Property 介護利用状況_初回() As Boolean
        Get
            Return Me.txt_c_初回.Text = "■"
        End Get
        Set(ByVal Value As Boolean)
            Me.txt_c_初回.Text = IIf(Value, "■", "□").ToString
        End Set
    End Property

    Public Property 介護利用状況_紹介() As Boolean
        Get
            Return Me.txt_c_紹介.Text = "■"
        End Get
        Set(ByVal Value As Boolean)
            Me.txt_c_紹介.Text = IIf(Value, "■", "□").ToString
        End Set
    End Property

    Public Property 区分認定状況_Visible() As Boolean
        Get
            Return Is区分認定状況_Visible
        End Get
        Set(ByVal Value As Boolean)
            ' Stores the flag and applies it to every control in 区分認定状況_ctls.
            Is区分認定状況_Visible = Value
            For Each ct As GrapeCity.ActiveReports.SectionReportModel.ARControl In Me.区分認定状況_ctls
                ct.Visible = Value
            Next
        End Set
    End Property

    Public Property 区分認定状況_認定済() As Boolean
        Get
            ' The radio state is kept in the text: ● is selected and ○ is not.
            Return Me.txt_r_認定済.Text = "●"
        End Get
        Set(ByVal Value As Boolean)
            Me.txt_r_認定済.Text = IIf(Value, "●", "○").ToString
        End Set
    End Property

    Public Property 区分認定状況_申請中() As Boolean
        Get
            Return Me.txt_r_申請中.Text = "●"
        End Get
        Set(ByVal Value As Boolean)
            Me.txt_r_申請中.Text = IIf(Value, "●", "○").ToString
        End Set
    End Property

#End Region

#End Region

End Class
