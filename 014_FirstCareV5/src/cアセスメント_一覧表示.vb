' Runs an assessment list screen on top of the shared list base class: the 画面_ properties hand the
' base the form's own controls, and each row is drawn with certificate expiry, staff name and the
' latest number and date of three assessment kinds plus a survey record. The constructor binds the
' form, registers it on Run and builds the first list from the cached users. InitContorols wires
' three print buttons and three sortable column headers. Each print handler loads the selected
' user's records and opens a print dialog whose document-date combo is enabled once the dialog has
' loaded.
Imports FirstCareV5.一覧表示1
Imports FcLicense.mKengen
Imports FCLib.mATF
Imports FCLib.mAdo
Imports FCLib.fc.d日付関係

Public Class cアセスメント_一覧表示
    Inherits c一覧表示_基本クラス

    ''' <summary>
    ''' Set in the constructor; every 画面_ property reads through it, so they throw once
    ''' クライアントForm_Nothing has cleared it.
    ''' </summary>
    Private WithEvents クライアントForm As f2アセスメント_一覧表示
    Private RiyosyaList As cCashRiyosya()

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function

    Public Overrides ReadOnly Property 画面_SelectList As My一覧SelectList
        Get
            Return クライアントForm.My一覧SelectList1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_担当者combo As ComboBox
        Get
            Return クライアントForm.cmb担当者
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_基準年月combo As ComboBox
        Get
            Return クライアントForm.cmb対象年月
        End Get
    End Property

    ''' <summary>
    ''' Nothing is returned wherever this form supplies no matching control; the same holds for the
    ''' 国保連, 包括 and care-level checkbox properties below.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_事業所情報combo As ComboBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_よみSelect As MySelectYomi
        Get
            Return クライアントForm.MySelectYomi1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_無効Check As CheckBox
        Get
            Return クライアントForm.chk無効
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_国保連Check As CheckBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_包括Check As CheckBox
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

    Public Overrides ReadOnly Property 画面_lbl表示件数 As Label
        Get
            Return クライアントForm.lbl表示件数
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_要支援1Check As CheckBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_要支援2Check As CheckBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_要介護1Check As CheckBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_要介護2Check As CheckBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_要介護3Check As CheckBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_要介護4Check As CheckBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_要介護5Check As CheckBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_経過介護Check As CheckBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_未定Check As CheckBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides Sub InitContorols()
        ' The base controls are set up first, then this screen's own buttons and header labels get
        ' their handlers.
        MyBase.InitContorols()
        AddHandler クライアントForm.btn簡易アセスメント.Click, AddressOf クライアントForm_簡易印刷_Click
        AddHandler クライアントForm.btnガイドライン.Click, AddressOf クライアントForm_ガイドライン印刷_Click
        AddHandler クライアントForm.btn包括的自立支援.Click, AddressOf クライアントForm_包括的自立支援印刷_Click
        ' All three header labels share one sort handler; the sender tells which was clicked.
        AddHandler クライアントForm.標準アセスメント.Click, AddressOf クライアントForm_項目ソート
        AddHandler クライアントForm.ガイドライン.Click, AddressOf クライアントForm_項目ソート
        AddHandler クライアントForm.包括的自立支援.Click, AddressOf クライアントForm_項目ソート
    End Sub

    Public Overrides Sub クライアントForm_項目ソート(ByVal sender As Object, ByVal e As System.EventArgs)
        ' After the base handles the sort, the two headers that were not clicked get their Name
        ' back as Text, so only the clicked header keeps the text the base gave it.
        MyBase.クライアントForm_項目ソート(sender, e)

        Dim クリックされたLabel = TryCast(sender, Label)
        With クライアントForm
            For Each lbl In {.標準アセスメント, .ガイドライン, .包括的自立支援}
                If lbl.Name <> クリックされたLabel.Name Then
                    lbl.Text = lbl.Name
                End If
            Next
        End With
    End Sub

    Public Overrides Sub Display1行分(ByRef cd As c一覧ComboData, id As c一覧表示_データクラス)
        ' Rows without cached user data keep only what the base drew.
        MyBase.Display1行分(cd, id)
        If id.利用者キャッシュデータ Is Nothing Then Exit Sub

        'NOTE:選択行のキーをセット
        cd.内部キー = id.利用者キャッシュデータ.PK_Key
        Dim 表示月 As String
        Dim 表示日 As String
        Dim 表示色 As Color = FCLib.PropIni.Get介護予防_文字色()
        Dim 表示色_品川 As Color = Color.Black
        Dim 表示色_印字色 As Color = Color.Black
        ' Columns sit at running offsets: 294 expiry, +125 = 419 staff, +65 = 484 simple
        ' assessment, +100 = 584 guideline, +80 = 664 survey, +100 = 764 comprehensive program.
        Dim Left_項目 As Integer = 294
        c一覧表示_基本クラス.Create表示項目(cd, id.Dis被保険者証有効期限 + "    " + m更新期限_ドット設定_被保険者証(id.被保険者証データ.syuryoBi(False)),
                          Left_項目, m更新期限カラー設定_被保険者証(id.被保険者証データ.syuryoBi(False)), False, False, 9)
        Left_項目 += 125
        c一覧表示_基本クラス.Create表示項目(cd, id.Dis担当者名, Left_項目, 表示色_印字色, False, False, 9)

        表示月 = "  "
        ' A number such as 3 is shown as "03" with format "0#"; zero or null keeps two spaces so
        ' the colon stays in the same place on every row.
        If Null2Int(id.利用者キャッシュデータ.A_簡易アセスメント_最新作成番号_表示モード別) <> 0 Then
            表示月 = Format(id.利用者キャッシュデータ.A_簡易アセスメント_最新作成番号_表示モード別, "0#")
        End If
        表示日 = Space(12)
        ' A null date becomes twelve spaces, so columns to the right stay aligned in the list
        ' text.
        If Not isNullDate(id.利用者キャッシュデータ.A_簡易アセスメント_最新作成日_表示モード別) Then
            表示日 = 和暦簡略Dot表示YMD(id.利用者キャッシュデータ.A_簡易アセスメント_最新作成日_表示モード別)
        Else
            表示日 = Space(12)
        End If
        Left_項目 += 65
        ' The text color comes from the same assessment date that is displayed.
        c一覧表示_基本クラス.Create表示項目(cd, 表示月 + ":" + 表示日, Left_項目, m更新期限カラー設定_アセスand居宅S計画(id.利用者キャッシュデータ.A_簡易アセスメント_最新作成日_表示モード別), False, False, 9)

        'ガイドライン
        表示月 = "  "
        If Null2Int(id.利用者キャッシュデータ.A_ガイドライン_最新作成番号) <> 0 Then
            表示月 = Format(id.利用者キャッシュデータ.A_ガイドライン_最新作成番号, "0#")
        End If
        表示日 = Space(12)
        If Not isNullDate(id.利用者キャッシュデータ.A_ガイドライン_最新作成日) Then
            表示日 = 和暦簡略Dot表示YMD(id.利用者キャッシュデータ.A_ガイドライン_最新作成日)
        Else
            表示日 = Space(12)
        End If
        Left_項目 += 100
        c一覧表示_基本クラス.Create表示項目(cd, 表示月 + ":" + 表示日, Left_項目, m更新期限カラー設定_アセスand居宅S計画(id.利用者キャッシュデータ.A_ガイドライン_最新作成日), False, False, 9)

        '認定調査表
        表示月 = "  "
        ' The survey column shows the guideline's survey number and survey date, wrapped in
        ' parentheses.
        If Null2Int(id.利用者キャッシュデータ.A_ガイドライン_認定調査作成番号) <> 0 Then
            表示月 = Format(id.利用者キャッシュデータ.A_ガイドライン_認定調査作成番号, "0#")
        End If
        表示日 = Space(12)
        If Not isNullDate(id.利用者キャッシュデータ.A_ガイドライン_認定調査実施日) Then
            表示日 = 和暦簡略Dot表示YMD(id.利用者キャッシュデータ.A_ガイドライン_認定調査実施日)
        Else
            表示日 = Space(9)
        End If
        Left_項目 += 80
        c一覧表示_基本クラス.Create表示項目(cd, "(" + 表示月 + ":" + 表示日 + ")", Left_項目, m更新期限カラー設定_アセスand居宅S計画(id.利用者キャッシュデータ.A_ガイドライン_最新作成日), False, False, 9)

        '包括的支援事業
        表示月 = "  "
        If Null2Int(id.利用者キャッシュデータ.A_包括的自立支援プログラム_最新作成番号) <> 0 Then
            表示月 = Format(id.利用者キャッシュデータ.A_包括的自立支援プログラム_最新作成番号, "0#")
        End If
        表示日 = Space(12)
        If Not isNullDate(id.利用者キャッシュデータ.A_包括的自立支援プログラム_最終更新日) Then
            表示日 = 和暦簡略Dot表示YMD(id.利用者キャッシュデータ.A_包括的自立支援プログラム_最終更新日)
        Else
            表示日 = Space(12)
        End If
        Left_項目 += 100
        ' After drawing, the comprehensive program header is moved to this column's offset (764)
        ' so it lines up with the values.
        c一覧表示_基本クラス.Create表示項目(cd, 表示月 + ":" + 表示日, Left_項目, m更新期限カラー設定_アセスand居宅S計画(id.利用者キャッシュデータ.A_包括的自立支援プログラム_最終更新日), False, False, 9)
        クライアントForm.包括的自立支援.Left = Left_項目

    End Sub

    ''' <summary>
    ''' Counts whole days from LoadDate to today, so both thresholds are in days: at or past kiknan1
    ''' gives gray, else at or past kikan2 gives red, else black. With 180 and 150, a 160-day-old
    ''' date is red.
    ''' </summary>
    Private Function 計画書作成日_表示色(LoadDate As Date, kiknan1 As Integer, kikan2 As Integer) As System.Drawing.Color
        Dim resultColor As Color = Color.Black
        Dim 経過月数 As Long = DateDiff(DateInterval.Day, LoadDate, 当日(False))
        If 経過月数 >= kiknan1 Then
            resultColor = Color.FromArgb(&HAA, &HAA, &HAA)
        ElseIf 経過月数 >= kikan2 Then
            resultColor = Color.Red
        End If
        Return resultColor
    End Function

    ''' <summary>
    ''' A date in the previous month is black before the 25th and green-yellow from the 25th; a date
    ''' in the current month stays black; any other month is red.
    ''' </summary>
    Private Function 支援経過作成日_表示色(LoadDate As Date) As System.Drawing.Color
        Dim resultColor As Color = Color.Black
        If 和暦YM(LoadDate, False) = 和暦YM(翌月または前月(当日(False), -1), False) Then
            '月末の1週間にあたる
            If CInt(日付D(当日(False))) >= 25 Then
                resultColor = Color.GreenYellow
            End If
        Else
            If 和暦YM(LoadDate, False) <> 和暦YM(当日(False), False) Then
                resultColor = Color.Red
            End If
        End If
        Return resultColor
    End Function

    Private Sub クライアントForm_簡易印刷_Click(sender As Object, e As EventArgs)
        ' With the display-mode flag on, records are loaded in ascending 作成番号 order under an extra
        ' filter, then numbered 1..n in that order. Numbers 4, 7, 9 become 1, 2, 3, and the
        ' descending sort hands 3, 2, 1 to the printer.
        If mCashManager.m初期値情報.標準アセスメント_表示モード制御 Then
            '表示順目を独自にする場合。
            Dim a作成番号 =
                cデータ_基本.MakeList(Of cデータ_簡易アセスメント)(FCLib.mAdo.TBL_ASESUMENTO,
                 $"[FK_利用者] = '{Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")}'{mCashManager.m初期値情報(True)}", "[作成番号]", "", Nothing)
            For Each ai In a作成番号.Select(Function(value, index) New With {value, index})
                ai.value.表示用_作成番号 = ai.index + 1
            Next

            Dim a作成番号_ソート済 As cデータ_簡易アセスメント() = a作成番号.OrderByDescending(Function(i) i.表示用_作成番号).ToArray
            アセスメント_印刷(New c印刷_アセスメント_簡易アセスメント(クライアントForm, mFirstCare_共通情報.Selected利用者Key, a作成番号_ソート済, 0, Nothing, 0, Nothing))
        Else
            アセスメント_印刷(New c印刷_アセスメント_簡易アセスメント(クライアントForm, mFirstCare_共通情報.Selected利用者Key, cデータ_基本.MakeList(Of cデータ_簡易アセスメント)(FCLib.mAdo.TBL_ASESUMENTO, $"[FK_利用者] = '{Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")}'", "[作成番号] desc", "", Nothing), 0, Nothing, 0, Nothing))
        End If
    End Sub

    Private Sub クライアントForm_ガイドライン印刷_Click(sender As Object, e As EventArgs)
        アセスメント_印刷(New c印刷_アセスメント_全社協ガイドライン(クライアントForm, mFirstCare_共通情報.Selected利用者Key, cデータ_基本.MakeList(Of cデータ_ガイドライン00_基準)("T_アセスメント_ガイドライン00_メイン", $"[FK_利用者] = '{Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")}'", "[作成番号] desc", "", Nothing), 0, Nothing, 0))
    End Sub

    Private Sub クライアントForm_包括的自立支援印刷_Click(sender As Object, e As EventArgs)
        アセスメント_印刷(New c印刷_アセスメント_包括的自立支援プログラム(クライアントForm, mFirstCare_共通情報.Selected利用者Key, cデータ_基本.MakeList(Of cデータ_包括的自立支援プログラム_在宅の検討)("T_アセスメント_包括的自立支援_在宅医療の検討", $"[FK_利用者] = '{Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")}'", "[作成番号] desc", "", Nothing), 0, Nothing, 0))
    End Sub

    Private Sub アセスメント_印刷(argPrinter As Abstract印刷_アセスメント)
        ' The handler is attached before the dialog is shown, so it is in place when the load
        ' event is raised.
        AddHandler argPrinter.Loaded印刷ダイアログ, AddressOf EventHandlerLoaded印刷ダイアログ
        argPrinter.Show印刷Dialog()
    End Sub
    Private Sub EventHandlerLoaded印刷ダイアログ(sender As Object, e As EventArgs)
        With AbstractDlg印刷_アセスメント
            ' Makes the document-date combo usable as soon as the dialog has loaded.
            .cmb対象帳票作成日.Enabled = True
        End With
    End Sub
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        ' This screen asks the base to show no shared list for any tab or category.
        Return en.XXリスト表示.リスト表示なし
    End Function
    Public Sub New()
        クライアントForm = f2アセスメント_一覧表示
        ' Run gets the form and the load-complete flag before the list is built.
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        クライアントForm.Cursor = Cursors.WaitCursor
        ' The wait cursor stays on while the initial rows are built from the cached users.
        Make初期データリスト(mCashManager.mRiyosya)
        クライアントForm.Cursor = Cursors.Default
    End Sub
End Class
