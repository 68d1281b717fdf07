' Prepares a list screen in one of four page modes chosen by Run.PageNo. At start, Myプログラム開始 runs
' the base start, lays out the controls for the page, picks a service type, loads data for it, and
' only then wires the event handlers. Because the handlers come last, the date and combo values
' set during layout reach none of the handlers here. The target month comes from the date control
' on page 0 and from the base-month combo on pages 1 to 3. The initial data list is always rebuilt
' from all users before the base class receives it.
Option Strict Off
Option Explicit On
Imports FCLib
Imports Microsoft.VisualBasic
Imports System
Imports System.Collections.Generic
Imports System.Data.SqlTypes
Imports System.Linq
Imports System.Windows.Forms

Partial Public Class c実績管理_サービス提供_V6_加算設定と表示
    Inherits c一覧表示_基本クラス

    ''' <summary>
    ''' Gives the target year-month as an integer. On page 0 it comes from the date control, and on
    ''' pages 1 to 3 from the selected combo item's internal key, parsed as a date. It is 0 when no
    ''' item is selected or the page is any other number. The setter discards its value.
    ''' </summary>
    Private Property _p対象年月() As Integer
        Get
            With クライアントForm

                Select Case Run.PageNo
                    Case 0
                        Return fc.d日付関係.西暦YM_Int(.date対象年月日._My日付)
                    Case 1, 2, 3
                        If .cmb基準年月.SelectedItem IsNot Nothing Then
                            Return fc.d日付関係.西暦YM_Int(DateJp.CDate(CType(.cmb基準年月.SelectedItem, cComboData).内部キー))
                        End If
                End Select


            End With
            Return 0
        End Get
        Set(ByVal value As Integer)
        End Set
    End Property

    ''' <summary>
    ''' Column count used at the end of s_initControls to create the column buttons; it must be set
    ''' before that method runs.
    ''' </summary>
    Private m列数 As Integer
    ''' <summary>
    ''' Heading labels whose first element places and sizes the column buttons, so the array needs
    ''' at least one element before s_initControls runs.
    ''' </summary>
    Private m見出しLabel() As System.Windows.Forms.Label

    ''' <summary>
    ''' Created only on pages 2 and 3; it stays Nothing on pages 0 and 1.
    ''' </summary>
    Private mLbl月別表示用_回数合計 As System.Windows.Forms.Label


    ''' <summary>
    ''' Called last in Myプログラム開始, after layout and the first data load. AddHandler adds again on
    ''' every call, so a second call would make each event run its handler twice.
    ''' </summary>
    Private Sub s_addHandler_Sub()
        With クライアントForm
            'ここが 親のReadyメソッドの代わり
            mBtn保存 = .btn保存
            AddHandler .btn保存.Click, AddressOf Click_保存ボタン
            AddHandler .btn印刷.Click, AddressOf Click_印刷ボタン

            ' Both radios share one handler, and CheckedChanged fires when a radio is checked and
            ' again when it is unchecked.
            AddHandler .radio一括設定.CheckedChanged, AddressOf クライアントForm_radio一括設定または解除Click
            AddHandler .radio一括解除.CheckedChanged, AddressOf クライアントForm_radio一括設定または解除Click
            For Each cBtn As Button In m一括Button
                AddHandler cBtn.Click, AddressOf クライアントForm_btn一括設定または解除Click
            Next

            AddHandler .date対象年月日._MyTextChanged, AddressOf クライアントForm_date年月日Click
            AddHandler .cmb基準年月.SelectedIndexChanged, AddressOf クライアントForm_cmb基準年月Click

            ' For each of the two buttons, click and unclick go to the same handler, while the
            ' Clicking event of both goes to one shared handler.
            AddHandler .MyBtn居宅._MyClicking, AddressOf クライアントForm_btn居宅または予防Clicking
            AddHandler .MyBtn居宅._MyClick, AddressOf クライアントForm_btn居宅Click
            AddHandler .MyBtn居宅._MyUnClick, AddressOf クライアントForm_btn居宅Click
            AddHandler .MyBtn予防._MyClicking, AddressOf クライアントForm_btn居宅または予防Clicking
            AddHandler .MyBtn予防._MyClick, AddressOf クライアントForm_btn予防Click
            AddHandler .MyBtn予防._MyUnClick, AddressOf クライアントForm_btn予防Click

            AddHandler .My一覧SelectList_加減算設定_MyComboButton1._MyButtonClick, AddressOf クライアントForm_加減算ボタンClick
            AddHandler .My一覧SelectList_加減算設定_MyComboButton1._MyButtonClicking値付き, AddressOf クライアントForm_加減算ボタンClicking
            AddHandler .My一覧SelectList_加減算設定_MyComboButton1._MyDisp行_表示直前, AddressOf クライアントForm_show加減算_列ボタン

            AddHandler .My一覧SelectList_加減算設定_MyComboButton1._MyListDoubleClick, AddressOf クライアントForm_行DoubleClickによるリハビリ起算日設定

            '固有で.My一覧SelectList_サービス提供_MyComboButton1.My一覧SelectList1._MyListClickを使う時は、クライアントForm_行Clickを呼ぶ
            AddHandler .My一覧SelectList_加減算設定_MyComboButton1.My一覧SelectList1._MyListClick, AddressOf クライアントForm_行Click

            AddHandler .LinkLabel1.Click, AddressOf クライアントForm_Link説明Click

            AddHandler .btn前へ.Click, AddressOf クライアントForm_btn前へClick
            AddHandler .btn次へ.Click, AddressOf クライアントForm_btn次へClick

        End With
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()

        MyBase.クライアントForm_Myプログラム開始()

        s_initControls()

        ' Uses the service type kept in shared info. When it is empty, it falls back to the first
        ' own-office key whose authorized office list is not empty.
        Dim serviceType As String = mFirstCare_共通情報.Selected加減算設定_サービス種類
        If "" = serviceType Then
            Dim serviceTypeKey As String
            For Each kvp In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含まない
                serviceTypeKey = kvp.Key
                If "" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(serviceTypeKey) Then
                    serviceType = serviceTypeKey
                    Exit For
                End If
            Next
            ' These edition checks run after the loop and override its pick. For example, if the
            ' loop chose key 11 but the composite edition is authenticated and type 77 has
            ' offices, the result is 77. If the loop found nothing and no edition applies,
            ' serviceType stays empty.
            If fc_.Is複合型サービス版_認証済み Then
                If "" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(77) Then
                    serviceType = "77"
                End If
            ElseIf fc.Is小規模多機能版_認証済み Then
                If "" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(73) Then
                    serviceType = "73"
                End If
            End If
        End If
        ' When the chosen type has no authorized offices, no data is loaded at all, but the
        ' handlers are still attached below.
        If mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(serviceType) <> "" Then

            ' A type with no item list is shown as type 0, with a zero count label.
            If (f_get加減算_項目List(fc.ToInt(serviceType, False)) IsNot Nothing) Then
                クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 = fc.ToInt(serviceType, False)
                If Run.PageNo = 0 Then
                    s_データ読込み(f_get選択中_サービス種類())
                ElseIf Run.PageNo = 1 Then
                    ' On page 1, a user already selected elsewhere is applied again before the
                    ' data loads.
                    If mFirstCare_共通情報.Selected利用者Key <> "" Then カテゴリ別共通リスト_Click(mFirstCare_共通情報.Selected利用者Key)
                    s_データ読込み(f_get選択中_サービス種類())
                ElseIf Run.PageNo = 2 Then
                    s_データ読込み(f_get選択中_サービス種類())
                ElseIf Run.PageNo = 3 Then
                    s_データ読込み(f_get選択中_サービス種類())
                End If

            Else
                クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 = 0
                s_データ読込み(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類)

                ' Page 0 counts per day; every other page counts per month.
                Dim Bottom部分Lbl表示Str As String = CStr(IIf(Run.PageNo = 0, "対象日件数", "対象月件数"))
                クライアントForm.lbl画面別_対象XX件数.Text = Bottom部分Lbl表示Str & " " & Format(0, "#,##0") & " 件"
            End If
        End If
        s_addHandler_Sub()
    End Sub
    Private Sub s_initControls()
        With クライアントForm
            mFirstCare_共通情報.Selected付帯サービス_基準年月日 = m利用者リスト.RiyosyaListOptionNengetu
            ' The base date is the stored date, replaced by today when it falls in the current
            ' month, or today when no date is stored.
            Dim 対象年月日 As Date = New Date
            If mAdo.isNullDate(mFirstCare_共通情報.Selected付帯サービス_基準年月日) = False Then
                対象年月日 = mFirstCare_共通情報.Selected付帯サービス_基準年月日
                If (d日付関係.西暦YM_Int(対象年月日) = d日付関係.西暦YM_Int(d日付関係.当日(False))) Then
                    対象年月日 = d日付関係.当日(False)
                End If
            Else
                対象年月日 = d日付関係.当日(False)
            End If

            If Run.PageNo = 0 Then    '日常業務
                .My日付表示パネル1.Visible = True
                .lbl対象日.Visible = True
                .date対象年月日.Visible = True
                ' When opened from the daily-work tab, page 0 always starts at today and writes
                ' that date back to shared info.
                If Run.MajorNo = en.タブボタン_番号.日常業務 Then
                    対象年月日 = d日付関係.当日(False)
                    mFirstCare_共通情報.Selected付帯サービス_基準年月日 = 対象年月日
                End If
                .date対象年月日._My日付 = 対象年月日
                .My利用者パネル1.Visible = False
                .lbl基準年月.Visible = False
                .cmb基準年月.Visible = False
            ElseIf Run.PageNo = 1 Then
                .My利用者パネル1.Visible = True
                ' Moves Label1 up 4 pixels and aligns the validity-period label with it.
                .My利用者パネル1.Label1.Top = .My利用者パネル1.Label1.Top - 4
                .My利用者パネル1.lbl認定有効期間.Top = .My利用者パネル1.Label1.Top
                .lbl利用者名_月日.Text = "月日"
                .lbl基準年月.Visible = True
                .cmb基準年月.Visible = True
                ' Fills the base-month combo around the target month before the combo handler is
                ' attached, so this fill triggers no reload.
                c統計情報.MakeCombo基準年月(.cmb基準年月, d日付関係.西暦YM_Int(対象年月日), DateTime.MinValue)
                .My日付表示パネル1.Visible = False
                .lbl対象日.Visible = False
                .date対象年月日.Visible = False
            ElseIf Run.PageNo = 2 Then    '予定実施
                .My日付表示パネル1.Visible = True
                .lbl対象日.Visible = False
                .My利用者パネル1.Visible = False
                .lbl利用者名_月日.Text = "月日"
                .lbl開始時間.Text = "         利用者数　　　       件数"
                .lbl介護保険サービス名称.Text = ""
                .lbl基準年月.Visible = True
                .cmb基準年月.Visible = True
                c統計情報.MakeCombo基準年月(.cmb基準年月, d日付関係.西暦YM_Int(対象年月日), DateTime.MinValue)
                .date対象年月日.Visible = False
                ' Hides the bulk set/clear group and moves the count label's container up into its
                ' place.
                .radio一括解除.Parent.Visible = False
                画面_lbl表示件数.Parent.Top = .radio一括解除.Parent.Top

                ' Adds a total label 10 pixels to the right of the count label, on the same row.
                ' It goes into the container of the per-screen count label, which shifts 50 pixels
                ' right to make room.
                mLbl月別表示用_回数合計 = New System.Windows.Forms.Label
                With mLbl月別表示用_回数合計
                    .Left = クライアントForm.lbl表示件数.Left + クライアントForm.lbl表示件数.Width + 10
                    .Top = クライアントForm.lbl表示件数.Top
                    .Visible = True
                    .Text = "　　人数 "
                End With
                .lbl画面別_対象XX件数.Parent.Controls.Add(mLbl月別表示用_回数合計)
                .lbl画面別_対象XX件数.Left = .lbl画面別_対象XX件数.Left + 50
            ElseIf Run.PageNo = 3 Then    '月別利用者回数一覧
                .My日付表示パネル1.Visible = True
                .lbl対象日.Visible = False
                .My利用者パネル1.Visible = False
                .lbl開始時間.Text = "         利用回数　　　       件数"
                .lbl介護保険サービス名称.Text = ""
                .lbl基準年月.Visible = True
                .cmb基準年月.Visible = True
                c統計情報.MakeCombo基準年月(.cmb基準年月, d日付関係.西暦YM_Int(対象年月日), DateTime.MinValue)
                .date対象年月日.Visible = False
                .radio一括解除.Parent.Visible = False
                画面_lbl表示件数.Parent.Top = .radio一括解除.Parent.Top

                ' Same layout as page 2; only the label text differs.
                mLbl月別表示用_回数合計 = New System.Windows.Forms.Label
                With mLbl月別表示用_回数合計
                    .Left = クライアントForm.lbl表示件数.Left + クライアントForm.lbl表示件数.Width + 10
                    .Top = クライアントForm.lbl表示件数.Top
                    .Visible = True
                    .Text = "利用回数 "
                End With
                .lbl画面別_対象XX件数.Parent.Controls.Add(mLbl月別表示用_回数合計)
                .lbl画面別_対象XX件数.Left = .lbl画面別_対象XX件数.Left + 50
            End If

            ' Creates m列数 column buttons over the list, aligned with the first heading. For
            ' example, a heading at Left 10 in a parent at Left 100 with Width 80 gives buttons at
            ' left 113, one pixel above the list, and 78 wide.
            .My一覧SelectList_加減算設定_MyComboButton1._CreateButton(m列数,
                                                         m見出しLabel(0).Left + m見出しLabel(0).Parent.Left + 3,
                                                         .My一覧SelectList_加減算設定_MyComboButton1.Top - 1,
                                                        m見出しLabel(0).Width - 2)


        End With
    End Sub

    ''' <summary>
    ''' The LoadList passed in is ignored. The full user list built by s_make全利用者リスト is handed to
    ''' the base class instead.
    ''' </summary>
    Public Overrides Sub Make初期データリスト(LoadList() As Object)
        'データリストの生成(追加または削除時)

        s_make全利用者リスト()

        MyBase.Make初期データリスト(m全利用者_一覧リスト.ToArray())

    End Sub

End Class
