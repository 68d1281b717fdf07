' Shows one resident's care records as a paged list of 30 reusable row controls, with search,
' sorting, keyword highlighting, printing, CSV export and entry dialogs. Selecting a resident runs
' クライアントForm_Myプログラム開始, which loads records through cケア記録_データ_取得 using the conditions held in
' kensaku_subform. Adjustページボタン then works out the page count and the page of any remembered row,
' Setページ遷移ボタン表示 sets the page links, and Data2Screen fills the rows. ListImpケア記録, m現在表示ページ,
' mページボタン数 and m選択行_更新キー are shared by these steps, so they must run in that order.
Imports System.String
Imports System.Text
Imports FCLib
Imports System.Data.OleDb
Imports FCLib.cComboData
Imports FcFaxProvider
Imports System.Text.RegularExpressions

Partial Public Class cケア記録
    Inherits c画面_基本_利用者リストあり

    ''' <summary>
    ''' The form this screen drives; it is created in the constructor and also handed to Run.
    ''' </summary>
    Private WithEvents クライアントForm As FirstCareV5.fケア記録
    ''' <summary>
    ''' Holds the current search conditions; every load, print and CSV export reads them from here,
    ''' and it is replaced whenever the conditions change or are cleared.
    ''' </summary>
    Private kensaku_subform As FirstCareV5.cケア記録_画面制御_検索条件
    Private mIs画面切替え直前 As Boolean = False
    ''' <summary>
    ''' Key of the resident last shown, so clicking the same resident again does not reload.
    ''' </summary>
    Private Old_Selected利用者Key As String
    ''' <summary>
    ''' Rows per page, and also the number of row controls created; Data2Screen assumes the panel
    ''' holds exactly this many rows.
    ''' </summary>
    Private m表示行数 As Integer
    Private m検索_職種 As String
    Private mページ内相対位置 As Integer
    ''' <summary>
    ''' 更新キー of a record just saved in a dialog; the next load finds it, opens its page and
    ''' highlights its row, and Data2Screen then clears it.
    ''' </summary>
    Private m選択行_更新キー As String
    ' One bold font for the search highlights. A RichTextBox keeps the font it is given and
    ' draws with it later, so this font is reused and never disposed.
    Private m強調Font As Font

    Private mPrinter As c印刷_日常業務_ケア記録
    ''' <summary>
    ''' Records fetched again for printing, kept apart from the on-screen list so removing unprinted
    ''' notes does not change the display.
    ''' </summary>
    Private List印刷用Impケア記録 As New List(Of Iデータ_ケア記録)
    ''' <summary>
    ''' Search keywords; Data2Screen highlights up to nine of them in each row.
    ''' </summary>
    Private m検索_キーワードリスト As New List(Of String)
    ''' <summary>
    ''' Records matching the current search, in display order; pages are slices of this list.
    ''' </summary>
    Private ListImpケア記録 As New List(Of Iデータ_ケア記録)
    ''' <summary>コンボボックスにリストアップされるもの</summary>
    Private _pStr分類リスト() As cケア記録_データ_検索条件.コントロール情報
    Private m現在表示ページ As Integer = 1
    ''' <summary>
    ''' Number of pages, set by Adjustページボタン; it is 0 when no record matches.
    ''' </summary>
    Private mページボタン数 As Integer = 4
    ''' <summary>
    ''' Sort direction for 記録日時; True means newest first. It is passed to the data fetch and to the
    ''' comparer.
    ''' </summary>
    Private mIs降順 As Boolean = True

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing
    End Function
    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function
    ''' <summary>
    ''' Returns the default False, since the body is empty.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean

    End Function
    ''' <summary>
    ''' Screen ID passed to every entry dialog created here.
    ''' </summary>
    Public Shared Function ケア記録_画面設定ID() As String
        Return "3"
    End Function
    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        MyBase.bcカテゴリ別共通リスト_Refresh()
        Me.Notifyカテゴリ別共通リスト_Refresh()
    End Sub
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        ' The flag is True only while the base class handles the click, and is reset as soon as
        ' that call returns.
        mIs画面切替え直前 = True
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        mIs画面切替え直前 = False
    End Sub
    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Riyosya As String)
        '同一職員再クリックは何もしない

        If PK_Riyosya = "" Then Exit Sub
        ' Empty keys and repeat clicks on the shown resident are ignored, so the current page and
        ' scroll position stay as they are.
        If Old_Selected利用者Key = PK_Riyosya Then Exit Sub

        Old_Selected利用者Key = PK_Riyosya
        ' A new resident always starts on page 1.
        m現在表示ページ = 1
        クライアントForm_Myプログラム開始()
    End Sub
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Sub New()
        クライアントForm = New fケア記録
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        m表示行数 = 30

        ' Button handlers are wired before the rows are built, and only once, because the form is
        ' created only here.
        AddHandler_Sub()

        Dim top As Integer = 0
        Dim I行 As ケア記録行表示Ctl
        ' Creates all 30 row controls once and stacks them top to bottom; Data2Screen reuses them
        ' for every page instead of creating new ones.
        For i = 1 To m表示行数
            I行 = New ケア記録行表示Ctl
            I行.Top = top
            AddHandler I行._MyClick, AddressOf ケア記録業表示Ctl_Click
            AddHandler I行._MyClicking, AddressOf ケア記録行表示Ctl_MyClicking
            クライアントForm.pnl表示部_内.Controls.Add(I行)
            top = I行.Top + I行.Height
        Next
        With クライアントForm
            .lbl表示件数.Text = ""
            .btn外出外泊.Visible = False
            ' In this mode the meal, vital, excretion and bath entry buttons are hidden, so only
            ' the progress-note entry remains.
            If Is居宅支援モード() Then
                .btn食事水分.Visible = False
                .btnバイタル.Visible = False
                .btn排泄.Visible = False
                .btn入浴.Visible = False
            End If

            'プログラム起動時は条件はクリアーする
            Clear条件txt()

            .btnアサインPro記録データ_ダウンロード.Visible = False
            'アサインポータブルでは非表示
            If Isサービス提供モード() And K_管理情報Provider.IsアサインProベータ Then
                .btnアサインPro記録データ_ダウンロード.Visible = True
            End If
        End With
        Me.m現在表示ページ = 1
    End Sub

    ''' <summary>
    ''' itemList is not used; a single flag enables or disables the entry, search, clear, print and
    ''' CSV controls together.
    ''' </summary>
    Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), isEnabled As Boolean)

        With クライアントForm
            .Pnl登録ボタン.Enabled = isEnabled
            .btnクリア.Enabled = isEnabled
            .btn検索条件設定.Enabled = isEnabled
            .btn印刷.Enabled = isEnabled
            .btnCsv.Enabled = isEnabled

        End With
    End Sub
    Private Sub AddHandler_Sub()
        With クライアントForm
            AddHandler .btn印刷.Click, AddressOf Click_印刷ボタン
            AddHandler .btn経過記録.Click, AddressOf クライアントForm_btn経過記録_Click
            AddHandler .btn食事水分.Click, AddressOf クライアントForm_btn食事水分_Click
            AddHandler .btn排泄.Click, AddressOf クライアントForm_btn排泄_Click
            AddHandler .btnバイタル.Click, AddressOf クライアントForm_btnバイタル_Click
            AddHandler .btn入浴.Click, AddressOf クライアントForm_btn入浴_Click

            AddHandler .btn検索条件設定.Click, AddressOf クライアントForm_btn検索条件設定_Click
            AddHandler .btnクリア.Click, AddressOf クライアントForm_btnクリア_Click

            AddHandler .LinkLblページ遷移1.Click, AddressOf クライアントForm_btnページ遷移_Click
            AddHandler .LinkLblページ遷移2.Click, AddressOf クライアントForm_btnページ遷移_Click
            AddHandler .LinkLblページ遷移3.Click, AddressOf クライアントForm_btnページ遷移_Click
            AddHandler .LinkLblページ遷移4.Click, AddressOf クライアントForm_btnページ遷移_Click
            AddHandler .LinkLblページ遷移5.Click, AddressOf クライアントForm_btnページ遷移_Click
            AddHandler .LinkLbl前へ.Click, AddressOf クライアントForm_LinkLbl前へ_Clcik
            AddHandler .LinkLbl次へ.Click, AddressOf クライアントForm_LinkLbl次へ_Clcik
            AddHandler .LinkLbl最初へ.Click, AddressOf クライアントForm_LinkLbl最初へ_Clcik
            AddHandler .LinkLbl最後へ.Click, AddressOf クライアントForm_LinkLbl最後へ_Clcik
            AddHandler .LinkLbl記録日時.Click, AddressOf クライアントForm_LinkLbl記録日時_Click
            AddHandler .btnCsv.Click, AddressOf クライアントForm_btnCsv_Click
            AddHandler .btnアサインPro記録データ_ダウンロード.Click, AddressOf クライアントForm_btnアサインPro記録データ_ダウンロード_Click
        End With
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()

        ' Controls are enabled only when a resident is selected. The calls that follow must keep
        ' this order, because each step uses the fields set by the one before it.
        InvokeEnabledControls(Nothing, mFirstCare_共通情報.Selected利用者Key <> "")
        LoadData()
        Setページ遷移ボタン表示()
        Data2Screen()
        bcShow利用者パネル(mFirstCare_共通情報.Selected利用者Key)
    End Sub

    Public Overrides Sub bcShow利用者パネル(PK_Key As String)
        If クライアントForm.My利用者パネル1 Is Nothing Then Exit Sub
        Dim riyosyaObj As cCashRiyosya
        riyosyaObj = mCashManager.Get利用者情報(PK_Key)
        m利用者パネル情報.Set利用者パネル情報(Me.クライアントForm.My利用者パネル1, riyosyaObj, Nothing)
    End Sub

    Private Sub Click_印刷ボタン(sender As Object, e As System.EventArgs)
        With クライアントForm
            ' Fetches again with the current conditions, sort direction and keywords instead of
            ' reusing the on-screen list, because the print list is then filtered.
            Dim DataGetter As New cケア記録_データ_取得(kensaku_subform)
            List印刷用Impケア記録 = DataGetter.CreateListImpケア記録(mIs降順, m検索_キーワードリスト)
            '　印刷の時の処理
            '経過記録印刷対象外は除外
            印刷用ケア記録リスト_経過記録印刷対象外は除外(List印刷用Impケア記録)
            If List印刷用Impケア記録.Count = 0 Then
                MessageBox.Show("印刷対象のデータが存在しません。")
            Else
                With kensaku_subform.get検索条件セット

                    ' The printer gets the full filtered list and the condition set, so it can
                    ' print the search criteria too.
                    mPrinter = New c印刷_日常業務_ケア記録(クライアントForm _
                                                   , mFirstCare_共通情報.Selected利用者Key _
                                                   , List印刷用Impケア記録 _
                                                   , kensaku_subform.get検索条件セット)

                End With
                mPrinter.Show印刷Dialog()
            End If
        End With
    End Sub

    Private Sub 印刷用ケア記録リスト_経過記録印刷対象外は除外(ByVal argTargetList As List(Of Iデータ_ケア記録))

        ' Walks backwards so RemoveAt does not shift items that have not been checked yet.
        For i As Integer = argTargetList.Count - 1 To 0 Step -1
            If TypeOf (argTargetList(i)) Is cデータ_ケア記録用_経過記録 Then
                If CType(argTargetList(i), cデータ_ケア記録用_経過記録).印刷オプション <> "1" Then '経過記録で、印刷時に印刷するチェックがオンになっていないもの
                    argTargetList.RemoveAt(i)
                End If
            End If
        Next


    End Sub
    ''' <summary>
    ''' Builds a regex that matches a keyword in any width, kana form or letter case. Each character
    ''' becomes one character class. For example "?" becomes "[\?？]", and "a" becomes a class that
    ''' holds a, ａ, A and Ａ.
    ''' </summary>
    Public Shared Function Make正規表現_RichText_検索文字列(ByVal mojiStr As String) As String
        '戻り値は正規表現
        Dim ret As String = Empty
        For i As Integer = 1 To 1 * Len(mojiStr)
            Dim Char1 As String = StrConv(Mid(mojiStr, i, 1), vbNarrow) '半角化
            ' Regex metacharacters are escaped and paired only with their full-width form; '\' is
            ' paired with ￥ and ' with ’.
            If InStr("[]<>()\?!*+-=/#^$,|:.'", Char1) > 0 Then
                ret = ret & "[\" & Char1 & IIf(Char1 = "\", "￥", IIf(Char1 = "'", "’", StrConv(Char1, vbWide))) & "]"
            Else
                ' For other characters the class holds the narrow, wide, hiragana, katakana,
                ' narrow-katakana, lower-case and upper-case forms, so one keyword matches text
                ' typed in any of these forms.
                ret = ret & "[" & Char1 & StrConv(Char1, vbWide) & StrConv(StrConv(Char1, vbWide), vbHiragana) _
                          & StrConv(StrConv(Char1, vbWide), vbKatakana) & StrConv(StrConv(Char1, vbKatakana), vbNarrow) _
                          & LCase(Char1) & StrConv(LCase(Char1), vbWide) _
                          & UCase(Char1) & StrConv(UCase(Char1), vbWide) & "]"
            End If
        Next

        Return ret
    End Function
    Private Sub LoadData()
        クライアントForm.Cursor = Cursors.WaitCursor

        'データ取得
        Dim dataGetter As New cケア記録_データ_取得(kensaku_subform)
        ' Replaces the whole list. Adjustページボタン must then run, because the page count and any
        ' remembered row depend on the new list.
        ListImpケア記録 = dataGetter.CreateListImpケア記録(mIs降順, m検索_キーワードリスト)

        Me.Adjustページボタン()
        クライアントForm.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>ページ遷移ボタンを調整する</summary>
    Private Sub Adjustページボタン()
        ''ページ遷移リンクボタン数を計算します
        mページボタン数 = Math.Ceiling(Me.ListImpケア記録.Count / m表示行数)
        ''選択行が存在した場合は、更新キーを元にその場所を表示するように設定
        mページ内相対位置 = -1
        If "" <> m選択行_更新キー Then
            For i As Integer = 0 To Me.ListImpケア記録.Count - 1
                If CType(ListImpケア記録(i), cデータ_基本).更新キー = m選択行_更新キー Then
                    ' For example, a saved record found at index 45 gives page Fix(45/30)+1 = 2
                    ' and in-page position 45 - 30 = 15.
                    m現在表示ページ = CInt(Fix(i / m表示行数)) + 1
                    mページ内相対位置 = i - ((m現在表示ページ - 1) * m表示行数)
                    Exit For
                End If
            Next
        End If

    End Sub
    Private Sub Data2Screen()
        クライアントForm.lbl表示件数.Text = "全 0 件"
        'ページ内データをセット
        Dim 今回表示範囲 As Integer = m現在表示ページ * m表示行数
        ' For page 2 this covers list indexes 30 to 59; indexes past the end of the list hide the
        ' row.
        Dim ページ開始 As Integer = (m現在表示ページ - 1) * m表示行数
        Dim ページ内インデックス As Integer = 0
        Dim I行ctl As ケア記録行表示Ctl = Nothing
        Dim lineCount As Integer = 0
        ' With no records every row is hidden and every navigation link is disabled. This runs
        ' after Setページ遷移ボタン表示, so it overrides the links that method enabled when the page count
        ' was 0.
        If ListImpケア記録.Count = 0 Then
            For Each ctrl In クライアントForm.pnl表示部_内.Controls
                Dim c As ケア記録行表示Ctl = ctrl
                c.Visible = False
            Next
            With クライアントForm
                .LinkLbl前へ.Enabled = False
                .LinkLbl最初へ.Enabled = False
                .LinkLbl最後へ.Enabled = False
                .LinkLbl次へ.Enabled = False
                .LinkLbl記録日時.Enabled = False
            End With
            ' The empty-result message appears only when a resident is selected, so the first
            ' screen with no resident stays silent.
            If mFirstCare_共通情報.Selected利用者Key <> "" Then
                MsgBox("検索結果は0件でした。")
            End If
        Else
            クライアントForm.LinkLbl記録日時.Enabled = True

            For i As Integer = ページ開始 To 今回表示範囲 - 1
                ' Row controls are taken in panel order, so the panel must hold only ケア記録行表示Ctl
                ' rows, added in the constructor.
                Dim c As ケア記録行表示Ctl = クライアントForm.pnl表示部_内.Controls(ページ内インデックス)
                c.BackColor = Color.White
                ページ内インデックス += 1
                ' Each reused row is cleared first, so text and images from the previous page
                ' never stay behind.
                With c
                    .lbl記録日時.Text = ""
                    .lbl分類.Text = ""
                    .rtxt内容.Text = ""
                    .lblサービス種類.Text = ""
                    .lbl報告者.Text = ""
                    .MyImage1._Clear()
                    .MyImage1.Visible = False
                    .MyImage1.Width = 150
                    .MyImage1.Height = 100
                    .MyImage1._IsOrg拡大率 = True
                End With
                If i < ListImpケア記録.Count Then

                    ' ページ内インデックス has already been incremented, so the remembered in-page position
                    ' 15 matches when the counter is 16, which is panel control 15.
                    If ページ内インデックス = mページ内相対位置 + 1 Then
                        I行ctl = c
                    End If
                    c.Visible = True
                    c.rtxt内容.Location = New Point(290, 1)
                    c.rtxt内容.Width = 464
                    c.mデータ = ListImpケア記録(i)

                    ' Each record type fills the row itself; the job-type filter is passed so the
                    ' record can use it when filling the row.
                    ListImpケア記録(i).Showデータtoケア記録行Ctl(c, m検索_職種)
                Else
                    c.Visible = False
                End If
                'イメージサイズ調整
                With c
                    ' Rows are laid out again on every pass, because their heights change with the
                    ' text; lineCount holds the next row's top.
                    .Top = lineCount
                    .rtxt内容.BackColor = Color.White
                    .rtxt内容.ForeColor = Color.Black
                    ' The height fits the text: the index of the last line plus 2, times the font
                    ' height. For example, 3 lines gives index 2, so the box is 4 × FontHeight.
                    .rtxt内容.Height = (.rtxt内容.GetLineFromCharIndex(.rtxt内容.TextLength) + 2) * .FontHeight
                    ' A larger image makes the row taller; otherwise the image height is set to
                    ' the text height so both fill the row.
                    If (Not .MyImage1._IsEmpty) And (.rtxt内容.Height < .MyImage1.Height) Then
                        .rtxt内容.Height = .MyImage1.Height
                    Else
                        .MyImage1.Height = .rtxt内容.Height
                    End If
                    .lbl記録日時.Height = .rtxt内容.Height
                    .lbl分類.Height = .rtxt内容.Height
                    .lblサービス種類.Height = .rtxt内容.Height
                    .lbl報告者.Height = .rtxt内容.Height
                    .Height = .rtxt内容.Height

                    If .Visible Then

                        Dim iroArray() As Color = {Color.Pink, Color.Yellow, Color.LightSkyBlue, Color.RosyBrown,
                                                   Color.LightGreen, Color.LightSteelBlue, Color.HotPink, Color.Plum,
                                                   Color.DarkViolet, Color.Gray}
                        ' There are 10 colours, but at most 9 keywords are highlighted, each
                        ' keyword in its own colour by position.
                        For ColorNo As Integer = 0 To Math.Min(9, m検索_キーワードリスト.Count) - 1
                            RichTextSetColor(.rtxt内容, Make正規表現_RichText_検索文字列(m検索_キーワードリスト(ColorNo)), iroArray(ColorNo))
                        Next
                    End If
                    lineCount = .Top + .Height
                End With
            Next
            With クライアントForm
                Dim 開始 As Integer = m表示行数 * (m現在表示ページ - 1) + 1
                Dim 終了 As Integer = Math.Min(m表示行数 * (m現在表示ページ), ListImpケア記録.Count)
                ' For example, page 2 of 45 records shows "31 件 ～ 45 件 ／ 全 45 件".
                .lbl表示件数.Text = Format(開始, "#,##0") + " 件 ～ " + Format(終了, "#,##0") + " 件 ／ 全 " + Format(Me.ListImpケア記録.Count, "#,##0") + " 件"

            End With
            '同一選択行を示しているかフラグを初期化
            For Each ctl In クライアントForm.pnl表示部_内.Controls
                If TypeOf ctl Is ケア記録行表示Ctl Then
                    CType(ctl, ケア記録行表示Ctl).IsClicking = False 'フラグ初期化
                End If
            Next
            '同一選択行の再表示
            If I行ctl IsNot Nothing Then
                クライアントForm.pnl表示部_外.ScrollControlIntoView(I行ctl)
                ' The remembered row is scrolled into view and highlighted. The key and position
                ' are then cleared, so later paging does not jump back to it.
                I行ctl.IsClicking = True '再選択フラグON
                I行ctl.BackColor = I行ctl._p選択行_色
                I行ctl.Focus()
                'リセット
                mページ内相対位置 = -1
                m選択行_更新キー = ""
            End If
        End If
    End Sub
    Private Sub クライアントForm_btnページ遷移_Click(sender As Object, e As System.EventArgs)

        ' The label text converts to the page number. The current page's label is bracketed and
        ' disabled, so a bracketed text never reaches this handler.
        m現在表示ページ = DirectCast(sender, LinkLabel).Text
        Setページ遷移ボタン表示()
        Data2Screen()

    End Sub
    ''' <summary>ページ遷移ボタンを調整する</summary>
    Private Sub Setページ遷移ボタン表示()
        With クライアントForm
            ''ページ遷移ボタンは、5個を超える場合、選択されたものが真ん中に来るよう調整する。
            Dim ary As LinkLabel() = {.LinkLblページ遷移1, .LinkLblページ遷移2, .LinkLblページ遷移3, .LinkLblページ遷移4, .LinkLblページ遷移5}
            ' On pages 1 and 2 the links show 1 to 5 and hide numbers past the page count. From
            ' page 3 on, the current page sits in the middle. For example, page 7 of 8 shows 5 to
            ' 9 with 9 hidden.
            If m現在表示ページ < 3 Then
                For i_ As Integer = 0 To 5 - 1
                    If i_ + 1 > mページボタン数 Then
                        ary(i_).Visible = False
                    Else
                        ary(i_).Visible = True
                    End If
                    ary(i_).Text = CStr(i_ + 1)
                Next
            Else
                .LinkLblページ遷移1.Text = CStr(Me.m現在表示ページ - 2)
                .LinkLblページ遷移2.Text = CStr(Me.m現在表示ページ - 1)
                .LinkLblページ遷移3.Text = CStr(Me.m現在表示ページ)
                .LinkLblページ遷移4.Text = CStr(Me.m現在表示ページ + 1)
                .LinkLblページ遷移5.Text = CStr(Me.m現在表示ページ + 2)
                If m現在表示ページ + 1 > mページボタン数 Then
                    .LinkLblページ遷移4.Visible = False
                Else
                    .LinkLblページ遷移4.Visible = True
                End If
                If m現在表示ページ + 2 > mページボタン数 Then
                    .LinkLblページ遷移5.Visible = False
                Else
                    .LinkLblページ遷移5.Visible = True
                End If
            End If

            '現在のページは[]でくくって上げる。
            For i_ As Integer = 0 To 5 - 1
                ' Both branches above rewrite every link text as a plain number, so CDbl never
                ' sees a bracketed text from the previous call.
                If CDbl(ary(i_).Text) = m現在表示ページ Then
                    ary(i_).Text = String.Format("[{0}]", ary(i_).Text)
                    ary(i_).LinkBehavior = Windows.Forms.LinkBehavior.NeverUnderline
                    ary(i_).LinkColor = Color.Black
                    ary(i_).Enabled = False
                Else
                    ary(i_).LinkBehavior = Windows.Forms.LinkBehavior.AlwaysUnderline
                    ary(i_).LinkColor = Color.Blue
                    ary(i_).Enabled = True
                End If
            Next
            If m現在表示ページ = 1 Then
                .LinkLbl前へ.Enabled = False
                .LinkLbl最初へ.Enabled = False
                .LinkLbl最後へ.Enabled = True
            Else
                .LinkLbl前へ.Enabled = True
                .LinkLbl最初へ.Enabled = True
            End If
            ' On the last page, 次へ and 最後へ are disabled, including the single-page case where page
            ' 1 is also the last.
            If m現在表示ページ = mページボタン数 Then
                .LinkLbl次へ.Enabled = False
                .LinkLbl最後へ.Enabled = False
            Else
                .LinkLbl次へ.Enabled = True
                .LinkLbl最後へ.Enabled = True
            End If
        End With
    End Sub
    Private Sub クライアントForm_LinkLbl前へ_Clcik(sender As Object, e As System.EventArgs)
        m現在表示ページ -= 1
        Setページ遷移ボタン表示()
        Data2Screen()
        クライアントForm.pnl表示部_外.ScrollControlIntoView(クライアントForm.pnl表示部_内.Controls(クライアントForm.pnl表示部_内.Controls.Count - 1))
    End Sub
    Private Sub クライアントForm_LinkLbl次へ_Clcik(sender As Object, e As System.EventArgs)
        m現在表示ページ += 1
        Setページ遷移ボタン表示()
        Data2Screen()
        クライアントForm.pnl表示部_外.ScrollControlIntoView(クライアントForm.pnl表示部_内.Controls(0))
    End Sub
    Private Sub クライアントForm_LinkLbl最初へ_Clcik(sender As Object, e As System.EventArgs)
        m現在表示ページ = 1
        Setページ遷移ボタン表示()
        Data2Screen()
        クライアントForm.pnl表示部_外.ScrollControlIntoView(クライアントForm.pnl表示部_内.Controls(0))
    End Sub
    Private Sub クライアントForm_LinkLbl最後へ_Clcik(sender As Object, e As System.EventArgs)
        m現在表示ページ = mページボタン数
        Setページ遷移ボタン表示()
        Data2Screen()
        クライアントForm.pnl表示部_外.ScrollControlIntoView(クライアントForm.pnl表示部_内.Controls(0))
    End Sub
    ''' <summary>
    ''' True scrolls to the last row control and False to the first.
    ''' </summary>
    Private Sub SetScrollIntoView(iIsStrartOrEnd As Boolean)
        Dim sw As Integer = 0
        If iIsStrartOrEnd Then
            sw = クライアントForm.pnl表示部_内.Controls.Count - 1
        Else
            sw = 0
        End If
        クライアントForm.pnl表示部_外.ScrollControlIntoView(クライアントForm.pnl表示部_内.Controls(sw))
    End Sub
    ''' <summary>
    ''' Returns iSpaces spaces when the string is empty, and the string itself otherwise.
    ''' </summary>
    Private Function fun空文字ならスペース返却(iStr As String, iSpaces As Integer) As String
        fun空文字ならスペース返却 = If(iStr.Length = 0, Space(iSpaces), iStr)
    End Function
    Private Sub クライアントForm_LinkLbl記録日時_Click(sender As Object, e As System.EventArgs)
        If mIs降順 Then
            クライアントForm.picソート.Image = My.Resources.ケア記録_昇順アロー
            mIs降順 = False
        Else
            クライアントForm.picソート.Image = My.Resources.ケア記録_降順アロー
            mIs降順 = True
        End If

        ' Re-sorts the loaded list in memory without fetching again; the arrow image shows the new
        ' direction.
        ListImpケア記録.Sort(New cケア記録.compareケア記録by記録日時(mIs降順))
        m現在表示ページ = 1 ''ボタン遷移は降順に行くだけなのでなにもしません。
        Setページ遷移ボタン表示()
        Data2Screen()
        クライアントForm.pnl表示部_外.ScrollControlIntoView(クライアントForm.pnl表示部_内.Controls(0))
    End Sub
    Private Sub クライアントForm_btn検索条件設定_Click(sender As System.Object, e As System.EventArgs)
        Me.getData(True)
    End Sub
    Private Sub クライアントForm_btnクリア_Click(sender As System.Object, e As System.EventArgs)
        Me.getDefaultData()
    End Sub
    Private Sub getData(IsOpen As Boolean)
        ' The previous condition set is passed in, if there is one, so the dialog opens with the
        ' last search filled in.
        If kensaku_subform.get検索条件セット Is Nothing Then
            kensaku_subform = New cケア記録_画面制御_検索条件(IsOpen, Nothing, False)
        Else
            kensaku_subform = New cケア記録_画面制御_検索条件(IsOpen _
                                                            , kensaku_subform.get検索条件セット _
                                                            , False)
        End If
        ' A cancelled dialog leaves the list, page and scroll position as they were.
        If kensaku_subform.getIsキャンセル Then Exit Sub

        LoadData()
        ' Set after LoadData, so a new search always starts on page 1, even if Adjustページボタン picked
        ' another page.
        m現在表示ページ = 1
        Setページ遷移ボタン表示()
        Data2Screen()
        クライアントForm.pnl表示部_外.ScrollControlIntoView(クライアントForm.pnl表示部_内.Controls(0))

    End Sub
    Private Sub getDefaultData()
        ' Unlike getData, no dialog is shown and no earlier condition set is passed; the True flag
        ' is the only difference from Clear条件txt.
        kensaku_subform = New cケア記録_画面制御_検索条件(False, Nothing, True)
        LoadData()
        m現在表示ページ = 1
        Setページ遷移ボタン表示()
        Data2Screen()
        クライアントForm.pnl表示部_外.ScrollControlIntoView(クライアントForm.pnl表示部_内.Controls(0))
    End Sub
    Private Sub Clear条件txt()
        ' Creates the condition object in the constructor without opening the dialog, so the first
        ' load has conditions to read.
        kensaku_subform = New cケア記録_画面制御_検索条件(False, Nothing, False)

    End Sub
    Sub RichTextSetColor(ByVal RichTxtBox As RichTextBox, ByVal serchText As String, ByVal foreColor As Color)
        Dim CheckTxt As String = RichTxtBox.Text
        ' Carriage returns are removed before matching, so match indexes line up with the
        ' RichTextBox's own character positions used by Select.
        CheckTxt = CheckTxt.Replace(vbCr, "")
        If serchText.Length > 0 And RichTxtBox.Text.Length > 0 Then
            Dim _regerx As New Text.RegularExpressions.Regex(serchText)
            Dim matches As Text.RegularExpressions.MatchCollection = _regerx.Matches(CheckTxt)
            ' The selection changes made for each match are not drawn while the box is unfocused.
            RichTxtBox.HideSelection = True
            ' The bold font is rebuilt only when the box's font name or size differs from the
            ' cached one.
            If m強調Font Is Nothing OrElse m強調Font.Name <> RichTxtBox.Font.Name OrElse m強調Font.Size <> RichTxtBox.Font.Size Then
                m強調Font = New Font(RichTxtBox.Font.FontFamily, RichTxtBox.Font.Size, FontStyle.Bold)
            End If
            ' Each match is selected and given the keyword's colour as background plus the bold
            ' font.
            For Each matchTxt As Text.RegularExpressions.Match In matches
                RichTxtBox.Select(matchTxt.Index, matchTxt.Length)
                RichTxtBox.SelectionBackColor = foreColor
                RichTxtBox.SelectionFont = m強調Font
            Next
            ' Clears the selection, so no highlighted text is left selected.
            RichTxtBox.Select(0, 0)
        End If
    End Sub
    ''' <summary>
    ''' Runs before a row handles its click: every row goes back to white and loses its selected
    ''' flag, so only the clicked row is shown as selected.
    ''' </summary>
    Private Sub ケア記録行表示Ctl_MyClicking(sender As Object, e As System.EventArgs)
        '選択された行以外は全て、色を白にする
        For Each ctrl As Object In クライアントForm.pnl表示部_内.Controls
            CType(ctrl, ケア記録行表示Ctl).BackColor = Color.White
            CType(ctrl, ケア記録行表示Ctl).IsClicking = False 'フラグ初期化
        Next
    End Sub
    Private Sub ShowDlgケア記録(dlg As Form, mdata As cデータ_基本)
        ' A missing dialog means this record type is not edited on this screen, so only a message
        ' is shown. The wording depends on the record's type, and for training records on whether
        ' the service is a day-service type.
        If dlg Is Nothing Then
            If mdata.GetType = GetType(cデータ_服やっくん服薬情報) Then
                MsgBox("服薬記録は、ファーストケアでは入力できません。")
            ElseIf mdata.GetType = GetType(cデータ_連携情報) Then
                MsgBox("連携記録は、ファーストケアでは入力できません。")
            ElseIf (mdata.GetType = GetType(cデータ_チェックインチェックアウト記録) Or mdata.GetType = GetType(cデータ_責任者指示)) Then
                MsgBox("ファーストケアでは編集できません。" & vbCrLf & "アサインPro、アサインポータブルで編集してください。")
            ElseIf mdata.GetType = GetType(cデータ_機能訓練記録01_基本) Then
                If c請求_基本.Is通所系OrNot(CType(mdata, cデータ_機能訓練記録01_基本).サービス種類) = False Then
                    MsgBox("編集できません。")
                Else
                    MsgBox("通所日付別で入力してください。")
                End If
            End If
            Exit Sub
        End If

        If mdata.GetType = GetType(cデータ_ケア記録用_バイタル記録) Then
            Dim バイタル As cデータ_ケア記録用_バイタル記録 = mdata
            ' Vital records with screen ID "80" are refused, like other linked records.
            If バイタル.設定画面ID = "80" Then
                MsgBox("連携記録は、ファーストケアでは入力できません。")
                Exit Sub
            End If
        End If

        dlg.ShowDialog(クライアントForm)
        If dlg.DialogResult = DialogResult.OK Then
            ' After a successful save the record's key is remembered, so the reload jumps to its
            ' page and highlights it.
            m選択行_更新キー = mdata.更新キー
            クライアントForm_Myプログラム開始()
        End If
        ' The dialog is disposed whether or not it was confirmed.
        dlg.Dispose()
    End Sub
    Private Sub クライアントForm_btn経過記録_Click(sender As Object, e As System.EventArgs)
        Dim dat As New cデータ_ケア記録用_経過記録
        ShowDlgケア記録(dat.CreateDlgケア記録(True _
                               , ケア記録_画面設定ID) _
                               , dat)
        課金記録表示()

    End Sub
    Private Sub クライアントForm_btn食事水分_Click(sender As Object, e As System.EventArgs)
        Dim dat As New cデータ_ケア記録用_食事摂取記録
        ShowDlgケア記録(dat.CreateDlgケア記録(True _
                               , ケア記録_画面設定ID) _
                               , dat)
        ' Category text "number.category" for the billing dialog that 課金記録表示 may open next.
        dケア記録_課金記録.課金画面用ケア記録分類 = dat.GetString分類番号 & "." & dat.GetString分類
        課金記録表示()

    End Sub
    Private Sub クライアントForm_btn排泄_Click(sender As Object, e As System.EventArgs)
        Dim dat As New cデータ_ケア記録用_排泄記録
        ShowDlgケア記録(dat.CreateDlgケア記録(True _
             , ケア記録_画面設定ID) _
             , dat)
        dケア記録_課金記録.課金画面用ケア記録分類 = dat.GetString分類番号 & "." & dat.GetString分類
        課金記録表示()


    End Sub
    Private Sub クライアントForm_btnバイタル_Click(sender As Object, e As System.EventArgs)
        Dim dat As New cデータ_ケア記録用_バイタル記録
        ShowDlgケア記録(dat.CreateDlgケア記録(True _
                               , ケア記録_画面設定ID) _
                               , dat)
        dケア記録_課金記録.課金画面用ケア記録分類 = dat.GetString分類番号 & "." & dat.GetString分類
        課金記録表示()

    End Sub
    Private Sub 課金記録表示()
        ' The flag is read after the previous dialog closes, and a billing entry dialog opens only
        ' when it is set. The flag is then cleared, so the next entry does not open billing again.
        If dケア記録_課金記録.Is続けて課金を登録 Then
            Dim dat As New cデータ_ケア記録用_課金記録
            ShowDlgケア記録(dat.CreateDlgケア記録(True _
                                   , ケア記録_画面設定ID) _
                                   , dat)
            dケア記録_課金記録.Is続けて課金を登録 = False
        End If
    End Sub
    Private Sub クライアントForm_btn入浴_Click(sender As Object, e As System.EventArgs)
        Dim dat As New cデータ_ケア記録用_入浴記録
        ShowDlgケア記録(dat.CreateDlgケア記録(True _
                               , ケア記録_画面設定ID) _
                               , dat)
        dケア記録_課金記録.課金画面用ケア記録分類 = dat.GetString分類番号 & "." & dat.GetString分類
        課金記録表示()

    End Sub
    Private Sub ケア記録業表示Ctl_Click(sender As Object, e As System.EventArgs, ctl As ケア記録行表示Ctl)
        ' Opens the clicked row's record for editing (False) instead of creating a new one.
        Dim dat As Iデータ_ケア記録 = ctl.mデータ
        ShowDlgケア記録(ctl.mデータ.CreateDlgケア記録(False, ケア記録_画面設定ID), ctl.mデータ)
        If TypeOf dat Is cデータ_ケア記録用_経過記録 Then
            dケア記録_課金記録.課金画面用ケア記録分類 = dケア記録_課金記録.課金画面用ケア記録分類
        Else
            dケア記録_課金記録.課金画面用ケア記録分類 = dat.GetString分類番号 & "." & dat.GetString分類
        End If
        課金記録表示()
    End Sub
    ''' <summary>
    ''' Returns the display text of the entry whose key matches. For unknown keys it appends the
    ''' first entry's text from its last space onward. For example, key "3" with a first entry "5 X"
    ''' gives "3 X".
    ''' </summary>
    Public Shared Function Get食事摂取量From内部キー(comboList() As cComboData, i内部キー As String) As String
        ' Returns "" for an empty list or an empty key.
        If comboList Is Nothing OrElse 0 = comboList.Length Then Return "" '何か設定するときに使わないと困る

        If Not "" <> i内部キー Then Return ""

        For Each cdat In comboList
            If cdat.内部キー = i内部キー Then Return cdat.表示テキスト情報(0).表示テキスト
        Next

        Dim arg = comboList(0).表示テキスト情報(0).表示テキスト
        If 0 < InStr(arg, " ") Then
            arg = Mid(arg, InStrRev(arg, " "))
        Else
            arg = ""
        End If

        Return i内部キー & arg
    End Function
    ''' <summary>
    ''' Returns True without checking the date or the resident.
    ''' </summary>
    Public Shared Function Is利用者スケジュール存在チェック(ByVal i記録日時 As DateTime _
                                                 , ByVal i利用者Key As String) As Boolean
        Is利用者スケジュール存在チェック = True
        Exit Function
    End Function
    ''' <summary>Downloads the care records entered in アサインPro (the button shows only with its beta licence).</summary>
    Private Sub クライアントForm_btnアサインPro記録データ_ダウンロード_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        アサインProダウンロード()
    End Sub

    Private Sub クライアントForm_btnCsv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The export dialog reads the current search conditions, so the CSV follows the on-screen
        ' search.
        Using Dlg As New Dlg日常業務_ケア記録_CSV出力
            Dlg.KensakuSubform = Me.kensaku_subform
            If DialogResult.Cancel = Dlg.ShowDialog(クライアントForm) Then Exit Sub
        End Using
    End Sub

    ''' <summary>
    ''' Orders records by sort date. Within one calendar day, records with different sort numbers
    ''' are ordered by that number instead of by time. For example, two same-day records, one at
    ''' 09:00 with number 5 and one at 15:00 with number 3, put number 5 first when sorting newest
    ''' first.
    ''' </summary>
    Public Class compareケア記録by記録日時
        Implements IComparer(Of Iデータ_ケア記録)
        Private mIs降順 As Boolean
        Public Sub New(Is降順 As Boolean)
            mIs降順 = Is降順
        End Sub
        Public Function Compare(x As Iデータ_ケア記録, y As Iデータ_ケア記録) As Integer Implements IComparer(Of Iデータ_ケア記録).Compare
            '同一時刻なら採番の新しい方が上
            '記録日時 ※時刻を含めて記入した結果と 日付のみチェックした結果との不整合を避ける
            Dim xSort As Integer = x.GetIntソート用番号
            Dim ySort As Integer = y.GetIntソート用番号

            Dim X記録日時 As DateTime = x.GetDateソート用日付
            Dim Y記録日時 As DateTime = y.GetDateソート用日付

            If mIs降順 Then
                ' When the day matches but the numbers are equal, or the days differ, the full
                ' date and time decide the order.
                If X記録日時.Date = Y記録日時.Date AndAlso xSort <> ySort Then
                    If xSort > ySort Then Return -1
                    If xSort < ySort Then Return 1
                Else
                    If X記録日時 > Y記録日時 Then Return -1
                    If X記録日時 < Y記録日時 Then Return 1
                End If
            Else
                If X記録日時.Date = Y記録日時.Date AndAlso xSort <> ySort Then
                    If xSort < ySort Then Return -1
                    If xSort > ySort Then Return 1
                Else
                    If X記録日時 < Y記録日時 Then Return -1
                    If X記録日時 > Y記録日時 Then Return 1
                End If
            End If

            ' Records on the same day with the same number and the same timestamp compare as
            ' equal.
            Return 0

        End Function
    End Class

End Class
