' Drives a per-user list screen of service-provision documents (plans, reports, instructions,
' evaluations, progress records) on top of the shared list base class. Headers, columns and print
' behaviour switch with the active service-type button. That button's name is tested for the
' substrings "11", "13", "15", "16" and "17", and this one test drives the header layout in
' changeヘッダー情報, the sort dates in データセット_キャッシュ利用者, the cell text and x positions in Display1行分,
' and the printer chosen in the print handler. A service-button click reruns the header layout
' before rebuilding the data list, so labels and cells stay aligned. The print and export handlers
' read the selected user key and the current staff data from shared application state.
Imports FCLib
Imports FcMcsProvider

Public Class c一覧表示_サービス計画_提供サービス計画
    Inherits c一覧表示_基本クラス

    ''' <summary>
    ''' The form this controller drives; every screen property and every handler below reads its
    ''' controls.
    ''' </summary>
    Private WithEvents クライアントForm As fサービス計画_提供サービス計画_一覧表示

    Private RiyosyaList() As cCashRiyosya

    ''' <summary>
    ''' Owns the ten service-type buttons; its clicked-state button name and selected service number
    ''' decide which service's documents each method shows, sorts and prints.
    ''' </summary>
    Private mサービス種別ボタンController As サービス種別ボタンController

    ''' <summary>
    ''' Left edge of the plan header as set by changeヘッダー情報 at construction; the 通所介護 layout moves
    ''' the header 12 pixels left of this base.
    ''' </summary>
    Private lbl提供サービスLeft As Integer

    ''' <summary>
    ''' Set per row by Display1行分 in the 通所介護 case: True when the H27-format plan is the one shown,
    ''' which keeps the function-training add-on columns filled; False blanks them.
    ''' </summary>
    Private isH27 As Boolean = False

    Public Overrides Sub クライアントForm_Nothing()
        Me.クライアントForm = Nothing
    End Sub

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return Me.クライアントForm
    End Function

    Public Overrides ReadOnly Property 画面_SelectList As My一覧SelectList
        Get
            Return クライアントForm.My一覧SelectList1
        End Get
    End Property

    ''' <summary>
    ''' Properties that return Nothing stand for base-class filter controls this screen's form does
    ''' not have; the others hand the base class the form's own combo, checkboxes, buttons and count
    ''' label.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_担当者combo As System.Windows.Forms.ComboBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_基準年月combo As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb対象年月
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_事業所情報combo As System.Windows.Forms.ComboBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_よみSelect As FirstCareV5.MySelectYomi
        Get
            Return クライアントForm.MySelectYomi1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_無効Check As System.Windows.Forms.CheckBox
        Get
            Return クライアントForm.chk無効
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_国保連Check As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_包括Check As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_居宅ボタン As MyButton
        Get
            Return クライアントForm.MyBtn居宅
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_予防ボタン As MyButton
        Get
            Return クライアントForm.MyBtn予防
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl表示件数 As System.Windows.Forms.Label
        Get
            Return クライアントForm.lbl表示件数
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_要支援1Check As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_要支援2Check As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_要介護1Check As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_要介護2Check As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_要介護3Check As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_要介護4Check As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_要介護5Check As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_経過介護Check As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_未定Check As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property

    Public Sub New()
        クライアントForm = New fサービス計画_提供サービス計画_一覧表示
        クライアントForm.btn提供印刷.Visible = Not (FCLib.fc.Is小規模多機能版_認証済み)
        クライアントForm.btn帳票フォーマット出力.Visible = Not (FCLib.fc.Is小規模多機能版_認証済み)
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        With Me.クライアントForm
            .Cursor = Cursors.WaitCursor

            ' サービス選択イベントの初期化
            Me.mサービス種別ボタンController = New サービス種別ボタンController( _
                .btn訪問介護11 _
                , .btn訪問入浴12 _
                , .btn訪問看護13 _
                , .btn訪問リハ14 _
                , .btn通所介護15 _
                , .btn通所リハ16 _
                , .btn福祉用具17 _
                , .btn療養管理31 _
                , .btn認知通所72 _
                , .btn夜間訪問71 _
            )
            ' Every service-button click goes through the controller to
            ' クライアントForm_サービス種別btn_Click, which re-lays the headers and reloads the list.
            AddHandler Me.mサービス種別ボタンController.サービス種別btn_Click, AddressOf クライアントForm_サービス種別btn_Click

            ' Header layout runs before the initial data list is built so the columns match the
            ' selected service.
            changeヘッダー情報()

            Make初期データリスト(mCashManager.mRiyosya)
            .Cursor = Cursors.Default
            ' Captured after changeヘッダー情報, so it holds that layout's Left (460 for the general
            ' layout, 620 for 訪問看護) rather than the designer value.
            Me.lbl提供サービスLeft = .提供サービス計画.Left
        End With
    End Sub

    ''' <summary>
    ''' Adds the sort handler to each sortable header label; the two 機能訓練 labels are visible only
    ''' under 通所介護. Set訪問介護初期設定 runs after the wiring to preload 訪問介護 documents for all cached
    ''' users.
    ''' </summary>
    Public Overrides Sub InitContorols()
        MyBase.InitContorols()
        With Me.クライアントForm
            AddHandler .btn提供印刷.Click, AddressOf クライアントForm_計画書印刷_Click
            AddHandler .提供サービス計画.Click, AddressOf クライアントForm_項目ソート
            AddHandler .提供サービス報告.Click, AddressOf クライアントForm_項目ソート
            AddHandler .訪問看護_指示書.Click, AddressOf クライアントForm_項目ソート
            AddHandler .訪問看護_指示書_終了.Click, AddressOf クライアントForm_項目ソート
            AddHandler .訪問看護_情報提供書.Click, AddressOf クライアントForm_項目ソート
            AddHandler .提供経過記録.Click, AddressOf クライアントForm_項目ソート
            AddHandler .btn帳票フォーマット出力.Click, AddressOf クライアントForm_帳票フォーマット出力_Click
            AddHandler .機能訓練計画書加算Ⅰ.Click, AddressOf クライアントForm_項目ソート
            AddHandler .機能訓練計画書加算Ⅱ.Click, AddressOf クライアントForm_項目ソート
        End With
        Set訪問介護初期設定()
    End Sub

    Public Overrides Sub クライアントForm_項目ソート(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim lbl As Label
        lbl = TryCast(sender, Label)
        ' The clicked label stays hidden while the base sort runs and its caption is rewritten,
        ' and it is shown again at the end.
        lbl.Visible = False


        MyBase.クライアントForm_項目ソート(sender, e)
        Dim lbls() As Label
        With クライアントForm
            ' Labels other than the clicked one have their Text reset to their control Name, which
            ' drops any ▲ or ▼ left by an earlier sort. Under 通所介護 the two 機能訓練 labels join the
            ' set and 提供サービス報告 leaves it.
            lbls = New Label() {.提供サービス計画, .提供サービス報告, .提供経過記録}
            If InStr(Me.mサービス種別ボタンController.クリック状態ボタン.Name, "15") > 0 Then
                lbls = New Label() {.提供サービス計画, .機能訓練計画書加算Ⅰ, .機能訓練計画書加算Ⅱ, .提供経過記録}
            End If
        End With
        For Each lb As Label In lbls
            If lb.Name <> lbl.Name Then
                lb.Text = lb.Name
            End If
        Next


        ' For 訪問看護 and 訪問介護 the captions are rebuilt explicitly: the clicked label keeps its ▲ or
        ' ▼ and every other label gets its plain service-specific caption. Example: under 13 with
        ' 計画書▲ clicked, that label stays 計画書▲ while 報告書▼ on another label becomes 報告書.
        If InStr(Me.mサービス種別ボタンController.クリック状態ボタン.Name, "13") > 0 Then
            'リストラベル(クリックしたラベル)
            With クライアントForm
                .訪問看護_指示書.Text = IIf(lbl Is .訪問看護_指示書, IIf(InStr(.訪問看護_指示書.Text, "▲") > 0, "指示書_開始▲", IIf(InStr(.訪問看護_指示書.Text, "▼") > 0, "指示書_開始▼", "指示書_開始")), "指示書_開始")
                .訪問看護_指示書_終了.Text = IIf(lbl Is .訪問看護_指示書_終了, IIf(InStr(.訪問看護_指示書_終了.Text, "▲") > 0, "指示書_終了▲", IIf(InStr(.訪問看護_指示書_終了.Text, "▼") > 0, "指示書_終了▼", "指示書_終了")), "指示書_終了")
                .訪問看護_情報提供書.Text = IIf(lbl Is .訪問看護_情報提供書, IIf(InStr(.訪問看護_情報提供書.Text, "▲") > 0, "情報提供書▲", IIf(InStr(.訪問看護_情報提供書.Text, "▼") > 0, "情報提供書▼", "情報提供書")), "情報提供書")
                .提供サービス計画.Text = IIf(lbl Is .提供サービス計画, IIf(InStr(.提供サービス計画.Text, "▲") > 0, "計画書▲", IIf(InStr(.提供サービス計画.Text, "▼") > 0, "計画書▼", "計画書")), "計画書")
                .提供サービス報告.Text = IIf(lbl Is .提供サービス報告, IIf(InStr(.提供サービス報告.Text, "▲") > 0, "報告書▲", IIf(InStr(.提供サービス報告.Text, "▼") > 0, "報告書▼", "報告書")), "報告書")
            End With
        ElseIf InStr(Me.mサービス種別ボタンController.クリック状態ボタン.Name, "11") > 0 Then
            With クライアントForm
                .訪問看護_情報提供書.Text = IIf(lbl Is .訪問看護_情報提供書, IIf(InStr(.訪問看護_情報提供書.Text, "▲") > 0, "評価書▲", IIf(InStr(.訪問看護_情報提供書.Text, "▼") > 0, "評価書▼", "評価書")), "評価書")
                .提供サービス計画.Text = IIf(lbl Is .提供サービス計画, IIf(InStr(.提供サービス計画.Text, "▲") > 0, "提供サービス計画▲", IIf(InStr(.提供サービス計画.Text, "▼") > 0, "提供サービス計画▼", "提供サービス計画")), "提供サービス計画")
                .提供サービス報告.Text = IIf(lbl Is .提供サービス報告, IIf(InStr(.提供サービス報告.Text, "▲") > 0, "指示書▲", IIf(InStr(.提供サービス報告.Text, "▼") > 0, "指示書▼", "指示書")), "指示書")
            End With
        End If
        lbl.Visible = True
    End Sub

    ''' <summary>
    ''' Builds one row's cells. Each Create表示項目 call places text at x position sy, with a colour
    ''' from the deadline helpers, so the running sy values must line up with the header Left values
    ''' set in changeヘッダー情報. Header label visibility is reset for every row and turned back on only
    ''' in the 通所介護 branch.
    ''' </summary>
    Public Overrides Sub Display1行分(ByRef cd As c一覧ComboData, ByVal id As c一覧表示_データクラス)
        MyBase.Display1行分(cd, id)
        With クライアントForm
            .提供サービス計画.Visible = True
            .機能訓練計画書加算Ⅰ.Visible = False
            .機能訓練計画書加算Ⅱ.Visible = False
        End With
        With id
            If id.利用者キャッシュデータ IsNot Nothing Then
                Dim sy As Integer
                cd.内部キー = .利用者キャッシュデータ.PK_Key

                Dim fc内 As System.Drawing.Color
                Dim fc外 As System.Drawing.Color
                Dim fc関連 As System.Drawing.Color

                fc内 = Color.Black
                fc外 = PropIni.Get介護予防_文字色
                fc関連 = Color.Black

                ' Worked positions: the insurance-card expiry goes at 300 and sy becomes 400; for
                ' 訪問介護 the next cells land at 460, 595 and 730, exactly the header Left values of
                ' that layout.
                sy = 300

                c一覧表示_基本クラス.Create表示項目(cd, id.Dis被保険者証有効期限 & "" & m更新期限_ドット設定_被保険者証(.被保険者証データ.syuryoBi(False)), sy, m更新期限カラー設定_被保険者証(.被保険者証データ.syuryoBi(False)), False, False, 9)
                sy = sy + 100

                ' Placeholders are padded with spaces so a row with no document still shows an
                ' aligned number:date cell.
                Dim 計画番号 As String = "  "
                Dim 計画Date As String = Space(12)

                Dim 部分評価番号 As String = Space(2)
                Dim 部分評価_認定Date As String = Space(9)
                Dim 部分評価_3か月Date As String = Space(9)
                Dim 総合評価番号 As String = Space(2)
                Dim 総合評価_認定Date As String = Space(9)
                Dim 総合評価_3か月Date As String = Space(9)

                Dim D目標達成日_部分評価 As Date
                Dim D目標達成日_総合評価 As Date

                Dim 指示書番号S As String = " "
                Dim 指示書DateS As String = Space(12)
                Dim D指示書S As Date
                Dim 評価書番号 As String = " "
                Dim 評価書Date As String = Space(12)
                Dim D評価書 As Date

                Dim D作成日 As Date

                ' Each document is shown only when its number is non-zero and its date is not
                ' null; numbers are formatted "0#", so 3 becomes "03" and 12 stays "12".
                If InStr(mサービス種別ボタンController.クリック状態ボタン.Name, "11") > 0 Then '訪問介護計画書作成日
                    '訪問介護（個別支援計画書）
                    If .利用者キャッシュデータ.K_訪問介護計画書_最新作成番号_個別 <> 0 And isNullDate(.利用者キャッシュデータ.K_訪問介護計画書_最新作成日_個別) = False Then
                        計画番号 = Format(.利用者キャッシュデータ.K_訪問介護計画書_最新作成番号_個別, "0#")
                        計画Date = fc.d日付関係.和暦簡略Dot表示YMD(.利用者キャッシュデータ.K_訪問介護計画書_最新作成日_個別)
                        D作成日 = .利用者キャッシュデータ.K_訪問介護計画書_最新作成日_個別
                    End If
                    '訪問介護（指示書）
                    If .利用者キャッシュデータ.K_訪問介護指示書_最新作成番号 <> 0 And isNullDate(.利用者キャッシュデータ.K_訪問介護指示書_最新作成日) = False Then
                        指示書番号S = Format(.利用者キャッシュデータ.K_訪問介護指示書_最新作成番号, "0#")
                        指示書DateS = fc.d日付関係.和暦簡略Dot表示YMD(.利用者キャッシュデータ.K_訪問介護指示書_最新作成日)
                        D指示書S = .利用者キャッシュデータ.K_訪問介護指示書_最新作成日
                    End If
                    '訪問介護（評価書）
                    If .利用者キャッシュデータ.K_訪問介護評価書_最新作成番号 <> 0 And isNullDate(.利用者キャッシュデータ.K_訪問介護評価書_最新作成日) = False Then
                        評価書番号 = Format(.利用者キャッシュデータ.K_訪問介護評価書_最新作成番号, "0#")
                        評価書Date = fc.d日付関係.和暦簡略Dot表示YMD(.利用者キャッシュデータ.K_訪問介護評価書_最新作成日)
                        D評価書 = .利用者キャッシュデータ.K_訪問介護評価書_最新作成日
                    End If
                ElseIf InStr(mサービス種別ボタンController.クリック状態ボタン.Name, "15") > 0 Then '通所介護 計画書作成日
                    ' 通所介護 starts its cells 15 to the left of the other layouts (sy 385, plan at
                    ' 445, add-ons at 580 and 715, progress record at 846), in step with the
                    ' header moved 12 left.
                    sy = sy - 15 '通所介護　計画書 計画書日付　文字小２ポイント
                    With クライアントForm
                        .提供サービス計画.Visible = True
                        .提供サービス計画.Left = lbl提供サービスLeft - 12
                        .機能訓練計画書加算Ⅰ.Visible = True
                        .機能訓練計画書加算Ⅱ.Visible = True
                    End With
                    '旧計画書 "P" & P項目名.KEY_通所介護_通所介護計画
                    '新計画書 "P" & P項目名.KEY_通所介護_通所介護計画_2_H27
                    Dim d旧依存作成日 As Date
                    Dim 旧依存計画書番号 As String = ""
                    Dim 旧依存計画書日付 As String = ""
                    Dim d新依存作成日 As Date
                    Dim 新依存計画書番号 As String = ""
                    Dim 新依存計画書日付 As String = ""

                    If .利用者キャッシュデータ.K_通所介護計画書_最新作成番号 <> 0 And isNullDate(.利用者キャッシュデータ.K_通所介護計画書_最新作成日) = False Then
                        旧依存計画書番号 = Format(.利用者キャッシュデータ.K_通所介護計画書_最新作成番号, "0#")
                        旧依存計画書日付 = fc.d日付関係.和暦簡略Dot表示YMD(.利用者キャッシュデータ.K_通所介護計画書_最新作成日)
                        d旧依存作成日 = .利用者キャッシュデータ.K_通所介護計画書_最新作成日
                    End If
                    If .利用者キャッシュデータ.K_H27通所介護計画書_計画書番号 <> 0 And isNullDate(.利用者キャッシュデータ.K_H27通所介護計画書_最新作成日) = False Then
                        新依存計画書番号 = Format(.利用者キャッシュデータ.K_H27通所介護計画書_計画書番号, "0#")
                        新依存計画書日付 = fc.d日付関係.和暦簡略Dot表示YMD(.利用者キャッシュデータ.K_H27通所介護計画書_最新作成日)
                        d新依存作成日 = .利用者キャッシュデータ.K_H27通所介護計画書_最新作成日
                    End If
                    ' DateTime.Compare returns 1 only when the old-format date is later. A tie or
                    ' a later H27 date, including both dates unset, picks the H27 plan. An old
                    ' plan is prefixed "旧 ", an H27 plan gets three spaces, and a missing plan
                    ' becomes five spaces, so an empty cell reads Space(5) & ":", the text the
                    ' print handler tests for.
                    Select Case DateTime.Compare(d旧依存作成日, d新依存作成日)
                        Case 1
                            If 旧依存計画書番号 <> "" Then
                                計画番号 = "旧 " & 旧依存計画書番号
                            Else
                                計画番号 = Space(5)
                            End If
                            計画Date = 旧依存計画書日付
                            D作成日 = d旧依存作成日
                            isH27 = False
                        Case Else
                            If 新依存計画書番号 <> "" Then
                                計画番号 = Space(3) & 新依存計画書番号
                            Else
                                計画番号 = Space(5)
                            End If
                            計画Date = 新依存計画書日付
                            D作成日 = d新依存作成日
                            isH27 = True
                    End Select

                    ' The add-on columns use the achievement date (達成日) rather than a creation
                    ' date, and they are coloured by the overdue-goal helper.
                    If .利用者キャッシュデータ.K_H27機能訓練計画書_加算1_計画書番号 <> 0 And isNullDate(.利用者キャッシュデータ.K_H27機能訓練計画書_加算1_達成日) = False Then
                        部分評価番号 = Format(.利用者キャッシュデータ.K_H27機能訓練計画書_加算1_計画書番号, "0#")
                        部分評価_3か月Date = fc.d日付関係.和暦簡略Dot表示YMD(.利用者キャッシュデータ.K_H27機能訓練計画書_加算1_達成日)
                        D目標達成日_部分評価 = .利用者キャッシュデータ.K_H27機能訓練計画書_加算1_達成日
                    End If
                    If .利用者キャッシュデータ.K_H27機能訓練計画書_加算2_計画書番号 <> 0 And isNullDate(.利用者キャッシュデータ.K_H27機能訓練計画書_加算2_達成日) = False Then
                        総合評価番号 = Format(.利用者キャッシュデータ.K_H27機能訓練計画書_加算2_計画書番号, "0#")
                        総合評価_3か月Date = fc.d日付関係.和暦簡略Dot表示YMD(.利用者キャッシュデータ.K_H27機能訓練計画書_加算2_達成日)
                        D目標達成日_総合評価 = .利用者キャッシュデータ.K_H27機能訓練計画書_加算2_達成日
                    End If

                ElseIf InStr(mサービス種別ボタンController.クリック状態ボタン.Name, "16") > 0 Then '通所リハ 計画書作成日
                    If .利用者キャッシュデータ.K_通所リハビリ計画書_最新作成番号 <> 0 And isNullDate(.利用者キャッシュデータ.K_通所リハビリ計画書_最新作成日) = False Then
                        計画番号 = Format(.利用者キャッシュデータ.K_通所リハビリ計画書_最新作成番号, "0#")
                        計画Date = fc.d日付関係.和暦簡略Dot表示YMD(.利用者キャッシュデータ.K_通所リハビリ計画書_最新作成日)
                        D作成日 = .利用者キャッシュデータ.K_通所リハビリ計画書_最新作成日
                    End If
                ElseIf InStr(mサービス種別ボタンController.クリック状態ボタン.Name, "17") > 0 Then
                    If .利用者キャッシュデータ.K_福祉用具貸与計画書_最新作成番号 <> 0 And isNullDate(.利用者キャッシュデータ.K_福祉用具貸与計画書_最新作成日) = False Then
                        計画番号 = Format(.利用者キャッシュデータ.K_福祉用具貸与計画書_最新作成番号, "0#")
                        計画Date = fc.d日付関係.和暦簡略Dot表示YMD(.利用者キャッシュデータ.K_福祉用具貸与計画書_最新作成日)
                        D作成日 = .利用者キャッシュデータ.K_福祉用具貸与計画書_最新作成日
                    End If
                End If

                ' 訪問看護 skips this block and places all its cells at fixed positions further down;
                ' the other services place the plan cell 60 after the expiry cell.
                If InStr(mサービス種別ボタンController.クリック状態ボタン.Name, "13") > 0 Then
                Else
                    sy = sy + 60
                    c一覧表示_基本クラス.Create表示項目(cd, 計画番号 & ":" & 計画Date, sy, m更新期限カラー設定_アセスand居宅S計画(D作成日), False, False, 9)

                    If InStr(mサービス種別ボタンController.クリック状態ボタン.Name, "15") > 0 Then '通所介護
                        ' When the old-format plan is shown, the add-on numbers, dates and colour
                        ' dates are cleared, so those columns stay blank for that row.
                        If isH27 = False Then
                            部分評価番号 = Space(2)
                            部分評価_3か月Date = ""
                            D目標達成日_部分評価 = Nothing
                            総合評価番号 = Space(2)
                            総合評価_3か月Date = ""
                            D目標達成日_総合評価 = Nothing
                        End If

                        sy = sy + 135
                        c一覧表示_基本クラス.Create表示項目(cd, 部分評価番号 & ":" & 部分評価_3か月Date, sy, m目標達成日超過カラー設定_居宅(D目標達成日_部分評価), False, False, 9)
                        sy = sy + 135
                        c一覧表示_基本クラス.Create表示項目(cd, 総合評価番号 & ":" & 総合評価_3か月Date, sy, m目標達成日超過カラー設定_居宅(D目標達成日_総合評価), False, False, 9)

                    ElseIf InStr(mサービス種別ボタンController.クリック状態ボタン.Name, "11") > 0 Then '訪問介護 計画書作成日
                        sy = sy + 135
                        c一覧表示_基本クラス.Create表示項目(cd, 指示書番号S & ":" & 指示書DateS, sy, m更新期限カラー設定_アセスand居宅S計画(D指示書S), False, False, 9)
                        sy = sy + 135
                        c一覧表示_基本クラス.Create表示項目(cd, 評価書番号 & ":" & 評価書Date, sy, m更新期限カラー設定_アセスand居宅S計画(D評価書), False, False, 9)
                    End If
                End If

                ' After the middle cells sy moves on by 105. 訪問看護, 訪問介護 and 通所介護 then overwrite or
                ' adjust it, while 通所リハ and 福祉用具 reach 565 here and add 286 to reach 851.
                sy = sy + 105
                If InStr(mサービス種別ボタンController.クリック状態ボタン.Name, "13") > 0 Then '訪問看護
                    ' 訪問看護 uses fixed x positions that match its header Lefts: plan 620, report
                    ' 690, instruction period 450, information document 760, progress record 850.
                    sy = 620
                    If .利用者キャッシュデータ.K_訪問看護計画書Renew_登録数 <> 0 AndAlso isNullDate(.利用者キャッシュデータ.K_訪問看護計画書Renew_最新作成日) = False Then
                        計画番号 = Format(.利用者キャッシュデータ.K_訪問看護計画書Renew_登録数, "0#")
                        計画Date = fc.d日付関係.和暦簡略Dot表示YMD(.利用者キャッシュデータ.K_訪問看護計画書Renew_最新作成日)
                    End If
                    ' Only the date appears in 訪問看護 document cells; the formatted number is not
                    ' part of the cell text.
                    c一覧表示_基本クラス.Create表示項目(cd, 計画Date, sy, m更新期限カラー設定_提供S計画_訪問看護(.利用者キャッシュデータ.K_訪問看護計画書Renew_最新作成日), False, False, 9)
                    sy = 690
                    Dim 訪問看護報告書番号 As String = "  "
                    Dim 訪問看護報告書Date As String = Space(12)
                    If .利用者キャッシュデータ.K_訪問看護報告書_登録数 <> 0 AndAlso isNullDate(.利用者キャッシュデータ.K_訪問看護報告書_最新作成日) = False Then
                        訪問看護報告書番号 = Format(.利用者キャッシュデータ.K_訪問看護報告書_登録数, "0#")
                        訪問看護報告書Date = fc.d日付関係.和暦簡略Dot表示YMD(.利用者キャッシュデータ.K_訪問看護報告書_最新作成日)
                    End If
                    c一覧表示_基本クラス.Create表示項目(cd, 訪問看護報告書Date, sy, m更新期限カラー設定_提供S計画_訪問看護(.利用者キャッシュデータ.K_訪問看護報告書_最新作成日), False, False, 9)

                    sy = 450
                    Dim 訪問看護指示書DateS As String = Space(9)
                    Dim 訪問看護指示書DateE As String = Space(9)
                    ' The special-instruction period is shown when both of its dates exist and it
                    ' overlaps the current month: it starts on or before the month end and ends on
                    ' or after the month start. For example, a period ending on the 3rd of this
                    ' month still qualifies. It is drawn 19 to the left with a "特 " prefix and
                    ' replaces the row's instruction sort dates set in データセット_キャッシュ利用者.
                    If isNullDate(.利用者キャッシュデータ.K_訪問看護指示書_最新期間_開始日_特別) = False AndAlso
                        isNullDate(.利用者キャッシュデータ.K_訪問看護指示書_最新期間_終了日_特別) = False AndAlso
                        fc.d日付関係.月末(Now()) >= .利用者キャッシュデータ.K_訪問看護指示書_最新期間_開始日_特別 AndAlso
                        fc.d日付関係.月初(Now()) <= .利用者キャッシュデータ.K_訪問看護指示書_最新期間_終了日_特別 Then
                        訪問看護指示書DateS = fc.d日付関係.和暦簡略Dot表示YMD(.利用者キャッシュデータ.K_訪問看護指示書_最新期間_開始日_特別)
                        訪問看護指示書DateE = fc.d日付関係.和暦簡略Dot表示YMD(.利用者キャッシュデータ.K_訪問看護指示書_最新期間_終了日_特別)
                        c一覧表示_基本クラス.Create表示項目(cd, "特 " & 訪問看護指示書DateS & " ～ " & 訪問看護指示書DateE, sy - 19, m更新期限カラー設定_提供S計画_訪問看護(.利用者キャッシュデータ.K_訪問看護指示書_最新期間_終了日_特別), False, False, 9)
                        .Dis提供サービス計画_訪問看護指示書_開始Date = .利用者キャッシュデータ.K_訪問看護指示書_最新期間_開始日_特別
                        .Dis提供サービス計画_訪問看護指示書_終了Date = .利用者キャッシュデータ.K_訪問看護指示書_最新期間_終了日_特別
                    Else
                        ' Otherwise the regular period is filled in only when both of its dates
                        ' exist; if either is null, both sides stay blank, and the colour follows
                        ' the regular end date.
                        If isNullDate(.利用者キャッシュデータ.K_訪問看護指示書_最新期間_開始日) = False AndAlso isNullDate(.利用者キャッシュデータ.K_訪問看護指示書_最新期間_終了日) = False Then
                            訪問看護指示書DateS = fc.d日付関係.和暦簡略Dot表示YMD(.利用者キャッシュデータ.K_訪問看護指示書_最新期間_開始日)
                            訪問看護指示書DateE = fc.d日付関係.和暦簡略Dot表示YMD(.利用者キャッシュデータ.K_訪問看護指示書_最新期間_終了日)
                        End If
                        c一覧表示_基本クラス.Create表示項目(cd, 訪問看護指示書DateS & " ～ " & 訪問看護指示書DateE, sy, m更新期限カラー設定_提供S計画_訪問看護(.利用者キャッシュデータ.K_訪問看護指示書_最新期間_終了日), False, False, 9)
                    End If
                    sy = 760
                    Dim 訪問看護情報提供書番号 As String = "  "
                    Dim 訪問看護情報提供書Date As String = Space(12)
                    If .利用者キャッシュデータ.K_訪問看護情報提供書_登録数 <> 0 AndAlso isNullDate(.利用者キャッシュデータ.K_訪問看護情報提供書_最新作成日) = False Then
                        訪問看護情報提供書番号 = Format(.利用者キャッシュデータ.K_訪問看護情報提供書_登録数, "0#")
                        訪問看護情報提供書Date = fc.d日付関係.和暦簡略Dot表示YMD(.利用者キャッシュデータ.K_訪問看護情報提供書_最新作成日)
                    End If
                    c一覧表示_基本クラス.Create表示項目(cd, 訪問看護情報提供書Date, sy, m更新期限カラー設定_提供S計画_訪問看護(.利用者キャッシュデータ.K_訪問看護情報提供書_最新作成日), False, False, 9)
                End If

                ' The progress-record count is formatted "0##", so 7 shows as "007".
                Dim 経過記録回数 As String = "  "
                Dim 経過記録date As String = Space(12)
                If .利用者キャッシュデータ.K_提供_経過記録_回数 <> 0 And isNullDate(.利用者キャッシュデータ.K_提供_経過記録_最新作成日) = False Then
                    経過記録回数 = Format(.利用者キャッシュデータ.K_提供_経過記録_回数, "0##")
                    経過記録date = fc.d日付関係.和暦簡略Dot表示YMD(.利用者キャッシュデータ.K_提供_経過記録_最新作成日)
                End If
                ' 訪問看護 and 訪問介護 pin this cell at 850; 通所介護 adds 26 to its running 820 to reach
                ' 846.
                If InStr(mサービス種別ボタンController.クリック状態ボタン.Name, "13") > 0 Then
                    sy = 850
                ElseIf InStr(mサービス種別ボタンController.クリック状態ボタン.Name, "15") > 0 Then
                    sy = sy + 26
                ElseIf InStr(mサービス種別ボタンController.クリック状態ボタン.Name, "11") > 0 Then
                    sy = 850
                Else
                    sy = sy + 286
                End If
                c一覧表示_基本クラス.Create表示項目(cd, 経過記録回数 & ":" & 経過記録date, sy, m更新期限カラー設定_モニタリングand支援経過(.利用者キャッシュデータ.K_提供_経過記録_最新作成日), False, False, 9)
            End If
        End With

    End Sub

    ''' <summary>
    ''' 計画書印刷
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub クライアントForm_計画書印刷_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Picks the print class by active service; p stays Nothing, and no dialog opens, when no
        ' branch builds one.
        Dim p As Abstract印刷_計画書関連_作成リストあり = Nothing
        If InStr(Me.mサービス種別ボタンController.クリック状態ボタン.Name, "11") > 0 Then
            p = New c提供サービス計画書_印刷_訪問介護(Me.クライアントForm, mFirstCare_共通情報.Selected利用者Key, Me.Make作成状況リスト_11, c提供サービス計画書_基本情報_訪問介護計画書.訪問介護作成状況ComboLastSelectedIndex, Nothing, 0)
        ElseIf InStr(Me.mサービス種別ボタンController.クリック状態ボタン.Name, "13") > 0 Then
            p = New c提供サービス計画書_印刷_訪問看護_基本情報(Me.クライアントForm, mFirstCare_共通情報.Selected利用者Key, Me.Make作成状況リスト(Of cデータ_提供サービス計画書_基本情報_訪問看護)(13), c提供サービス計画書_基本情報_訪問看護.訪問看護作成状況ComboLastSelectedIndex, Nothing, 0, Nothing)
        ElseIf InStr(Me.mサービス種別ボタンController.クリック状態ボタン.Name, "15") > 0 Then
            ' For 通所介護 the choice rests on the selected row's latest-plan text. A "旧" marks an
            ' old-format plan, which is printed with the remembered combo index. An empty cell,
            ' Space(5) & ":", opens the dialog with index -1. Any H27 plan is refused with a
            ' message pointing to the 通所介護 plan screen.
            If mFirstCare_共通情報.Selected最新計画書作成日.IndexOf("旧") > -1 Then
                p = New c提供サービス計画書_印刷_通所介護(Me.クライアントForm, mFirstCare_共通情報.Selected利用者Key, Me.Make作成状況リスト(Of cデータ_提供サービス計画書_基本情報_通所介護)(15), c提供サービス計画書_基本情報_通所介護計画書.通所介護作成状況ComboLastSelectedIndex, Nothing, 0)
            Else
                If mFirstCare_共通情報.Selected最新計画書作成日 = Space(5) & ":" Then
                    p = New c提供サービス計画書_印刷_通所介護(Me.クライアントForm, mFirstCare_共通情報.Selected利用者Key, Me.Make作成状況リスト(Of cデータ_提供サービス計画書_基本情報_通所介護)(15), -1, Nothing, 0)
                Else
                    MsgBox("平成27年度版計画書の印刷は、サービス計画、通所介護から印刷ください。")
                End If
            End If
        ElseIf InStr(Me.mサービス種別ボタンController.クリック状態ボタン.Name, "16") > 0 Then
            p = New c提供サービス計画書_印刷_通所リハビリ(Me.クライアントForm, mFirstCare_共通情報.Selected利用者Key, Me.Make作成状況リスト(Of cデータ_提供サービス計画書_基本情報_通所リハビリ)(16), c提供サービス計画書_基本情報_通所リハビリ.通所リハビリ作成状況ComboLastSelectedIndex, Nothing, 0)
        ElseIf InStr(Me.mサービス種別ボタンController.クリック状態ボタン.Name, "17") > 0 Then
            ' 福祉用具 plans are loaded newest plan number first, and each plan's four child lists are
            ' filled by its key before the printer receives them.
            Dim 福祉用具計画書s() As cデータ_サービス計画_提供サービス計画書_福祉用具 = _
            cデータ_基本.MakeList(Of cデータ_サービス計画_提供サービス計画書_福祉用具)( _
                "T_サービス計画_提供_福祉用具貸与個別援助計画書" _
                , String.Format("[FK_利用者] = '{0}'", SqlEscape(mFirstCare_共通情報.Selected利用者Key)) _
                , "[計画書番号] desc" _
                , "" _
                , Nothing _
            )
            For Each f As cデータ_サービス計画_提供サービス計画書_福祉用具 In 福祉用具計画書s
                f.選定福祉用具リスト.LoadDataByFK_親キー(f.PK_福祉用具貸与計画書)
                f.課題と目標リスト.LoadDataByFK_親キー(f.PK_福祉用具貸与計画書)
                f.必要な理由リスト.LoadDataByFK_親キー(f.PK_福祉用具貸与計画書)
                f.提案福祉用具リスト.LoadDataByFK_親キー(f.PK_福祉用具貸与計画書)
            Next
            p = New c印刷_サービス計画_提供サービス計画書_福祉用具(Me.クライアントForm, mFirstCare_共通情報.Selected利用者Key, 福祉用具計画書s, 0, Nothing, 0)
        End If
        If p IsNot Nothing Then
            ' The Loaded handler enables the document-date combo once the dialog has loaded.
            AddHandler p.Loaded印刷ダイアログ, AddressOf EventHandlerLoaded計画書_印刷ダイアログ
            p.Show印刷Dialog()
        End If
    End Sub

    ''' <summary>
    ''' 計画書印刷_初期表示
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub EventHandlerLoaded計画書_印刷ダイアログ(ByVal sender As Object, ByVal e As EventArgs)
        With CType(sender, AbstractDlg印刷_計画書関連_作成リストあり)
            .cmb対象帳票作成日.Enabled = True
        End With
    End Sub

    ''' <summary>
    ''' SQL文字列リテラル用に単一引用符をエスケープする
    ''' </summary>
    Private Shared Function SqlEscape(ByVal value As Object) As String
        ' Converts the value to a string and doubles each single quote so it can sit inside a
        ' quoted SQL literal; for example, a'b becomes a''b.
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' サービスタイプ別計画書作成状況をcData_計画書に取り込む
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="argサービス番号"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Make作成状況リスト(Of T As New)(ByVal argサービス番号 As Integer) As cデータ_基本()
        ' Starts as a zero-length array, so a user with no records yields an empty result, and
        ' grows by one slot per record through ReDim Preserve.
        Dim ans(-1) As cデータ_基本
        Dim cnt As Integer = 0
        ' Rows are limited to the selected user, the given service number and records whose H27
        ' format column is null, newest plan number first.
        For Each ado As cAdo In New SelectAll("T_サービス計画_提供_基本情報", _
            "[FK_利用者] = '" & SqlEscape(mFirstCare_共通情報.Selected利用者Key) & "' And [サービス区分] = " & argサービス番号 & " And [H27フォーマット] IS NULL" _
            , "[計画書番号] desc", Nothing)
            Dim D As New T
            ReDim Preserve ans(cnt)
            ' Each record is loaded into a fresh T by matching its fields, then cast through
            ' Object because T is constrained only to New.
            ado.Load_1レコード(D, D.GetType().GetFields())
            ans(cnt) = CType(CObj(D), cデータ_基本)
            cnt = cnt + 1
        Next
        Return ans
    End Function

    ''' <summary>
    ''' 訪問介護（個別支援計画書）の計画書作成状況をcData_計画書に取り込む
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Make作成状況リスト_11() As cデータ_提供サービス計画書_訪問介護計画書()
        ' Returns the selected user's 訪問介護 plans, newest plan number first, through the shared
        ' MakeList loader.
        Make作成状況リスト_11 = {}
        Dim 条件 As String = "[FK_利用者]" & ChrW(&HA0) & "=" & ChrW(&HA0) & "'" & SqlEscape(mFirstCare_共通情報.Selected利用者Key) & "'"
        Make作成状況リスト_11 =
            cデータ_基本.MakeList(Of cデータ_提供サービス計画書_訪問介護計画書)(
                "T_サービス計画_提供_訪問介護計画書",
                条件,
                "[計画書番号]" & ChrW(&HA0) & "Desc",
                "",
                Nothing)
    End Function

    ''' <summary>
    ''' Header layout runs first so the new labels are in place; the cached users are then turned
    ''' into list data again and the on-screen list is reloaded, under a wait cursor.
    ''' </summary>
    Private Sub クライアントForm_サービス種別btn_Click(ByVal sender As Object, ByVal e As EventArgs)
        changeヘッダー情報()
        Dim frm As fサービス計画_提供サービス計画_一覧表示 = Me.クライアントForm
        frm.Cursor = Cursors.WaitCursor
        Make初期データリスト(mCashManager.mRiyosya)
        Reload画面上のリスト(True)
        frm.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Three layouts. 訪問看護 shows all five document labels between 445 and 758. 訪問介護 reuses three
    ''' labels as plan, instruction and evaluation at 460, 595 and 730. Every other service shows
    ''' only the plan label at 460.
    ''' </summary>
    Private Sub changeヘッダー情報()
        If InStr(Me.mサービス種別ボタンController.クリック状態ボタン.Name, "13") > 0 Then
            With クライアントForm
                .提供サービス報告.Visible = True
                .提供サービス計画.Text = "計画書"
                .提供サービス計画.Left = 620
                .提供サービス報告.Text = "報告書"
                .提供サービス報告.Left = 690
                .訪問看護_指示書.Visible = True
                .訪問看護_指示書.Left = 445
                .訪問看護_指示書_終了.Visible = True
                .訪問看護_指示書_終了.Left = 525
                .訪問看護_情報提供書.Visible = True
                .訪問看護_情報提供書.Text = "情報提供書"
                .訪問看護_情報提供書.Left = 758
            End With
        ElseIf InStr(Me.mサービス種別ボタンController.クリック状態ボタン.Name, "11") > 0 Then
            クライアントForm.提供サービス計画.Text = "提供サービス計画"
            クライアントForm.提供サービス計画.Left = 460
            クライアントForm.提供サービス報告.Text = "指示書"
            クライアントForm.提供サービス報告.Left = 595
            クライアントForm.提供サービス報告.Visible = True
            クライアントForm.訪問看護_情報提供書.Text = "評価書"
            クライアントForm.訪問看護_情報提供書.Left = 730
            クライアントForm.訪問看護_情報提供書.Visible = True
            クライアントForm.訪問看護_指示書.Visible = False
            クライアントForm.訪問看護_指示書_終了.Visible = False
        Else
            With クライアントForm
                .提供サービス計画.Text = "提供サービス計画"
                .提供サービス計画.Left = 460
                .提供サービス報告.Text = "提供サービス報告"
                .訪問看護_指示書.Visible = False
                .訪問看護_情報提供書.Visible = False
                .訪問看護_指示書_終了.Visible = False
                .提供サービス報告.Visible = False
            End With
        End If
    End Sub

    ''' <summary>
    ''' Sets the dates the list sorts on for the active service, after the base class fills the
    ''' common fields; nothing service-specific is set while no button is in clicked state.
    ''' </summary>
    Public Overrides Sub データセット_キャッシュ利用者(ByVal rd As cCashRiyosya, ByRef id As c一覧表示_データクラス)
        MyBase.データセット_キャッシュ利用者(rd, id)
        If Me.mサービス種別ボタンController.クリック状態ボタン IsNot Nothing Then
            Select Case Me.mサービス種別ボタンController.選択中サービス番号
                Case 11 '訪問介護
                    id.Dis提供サービス計画Date = rd.K_訪問介護計画書_最新作成日_個別
                    id.Dis提供サービス報告Date = rd.K_訪問介護指示書_最新作成日
                    id.Dis提供サービス計画_訪問看護情報提供書Date = rd.K_訪問介護評価書_最新作成日
                Case 13 '訪問看護
                    id.Dis提供サービス計画Date = rd.K_訪問看護計画書Renew_最新作成日
                    id.Dis提供サービス報告Date = rd.K_訪問看護報告書_最新作成日
                    id.Dis提供サービス計画_訪問看護指示書_開始Date = rd.K_訪問看護指示書_最新期間_開始日
                    id.Dis提供サービス計画_訪問看護指示書_終了Date = rd.K_訪問看護指示書_最新期間_終了日
                    id.Dis提供サービス計画_訪問看護情報提供書Date = rd.K_訪問看護情報提供書_最新作成日
                Case 15 '通所介護、H27版対応
                    ' The sort date uses the later of the old-format and H27 dates, matching
                    ' the displayed plan.
                    If DateTime.Compare(rd.K_通所介護計画書_最新作成日, rd.K_H27通所介護計画書_最新作成日) > 0 Then
                        id.Dis提供サービス計画Date = rd.K_通所介護計画書_最新作成日
                    Else
                        id.Dis提供サービス計画Date = rd.K_H27通所介護計画書_最新作成日
                    End If
                    id.Dis機能訓練加算1_達成日 = rd.K_H27機能訓練計画書_加算1_達成日
                    id.Dis機能訓練加算2_達成日 = rd.K_H27機能訓練計画書_加算2_達成日
                Case 16 '通所リハ
                    id.Dis提供サービス計画Date = rd.K_通所リハビリ計画書_最新作成日
                Case 17
                    id.Dis提供サービス計画Date = rd.K_福祉用具貸与計画書_最新作成日
            End Select
        End If
    End Sub

    ''' <summary>
    ''' This screen never shows the shared tab/category list.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

    ''' <summary>
    ''' Launches the document generator with the login user's name and the provider's office keys as
    ''' arguments, and keeps the form disabled until the generator exits.
    ''' </summary>
    Private Sub クライアントForm_帳票フォーマット出力_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim rd As cデータ_ログイン = mCashManager.Get職員情報(PropRes.LoginUserId)

        ' Half-width and full-width spaces in the name are replaced with tokens so the name stays
        ' a single command-line argument; the office keys follow as a second argument.
        Dim parameter As String = rd.氏名.Replace(" ", "[han_space]").Replace("　", "[_zen_space]")

        Dim builder As New System.Text.StringBuilder()

        Dim flg最初 As Boolean = True

        ' Office keys are joined with "$" and have no leading separator, so keys A and B give
        ' "A$B".
        For Each d As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報) In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含まない()
            If Not (flg最初) Then
                builder.Append("$")
            End If
            builder.Append(d.Key)
            flg最初 = False
        Next

        Me.クライアントForm.Enabled = False
        Dim pro As Process = Process.Start(My.Application.Info.DirectoryPath & "\\FcDocGenerator.exe", parameter & " " & builder.ToString())
        ' WaitForExit blocks the UI thread until the generator closes; DoEvents then lets pending
        ' messages run before the form is enabled again, and any exception raised while enabling
        ' is swallowed.
        pro.WaitForExit()
        pro.Dispose()
        pro = Nothing

        fc._DoEvents()
        Try
            Me.クライアントForm.Enabled = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads the 訪問介護 plan, instruction and evaluation data into each cached user and skips Nothing
    ''' entries; the whole step is skipped when the 訪問介護 button is disabled.
    ''' </summary>
    Private Sub Set訪問介護初期設定()
        If クライアントForm.btn訪問介護11.Enabled = False Then Exit Sub
        For Each r As cCashRiyosya In mCashManager.mRiyosya
            If r Is Nothing Then Continue For
            r.LoadData_訪問介護計画書()
            r.LoadData_訪問介護指示書()
            r.LoadData_訪問介護評価書()
        Next
    End Sub
End Class
