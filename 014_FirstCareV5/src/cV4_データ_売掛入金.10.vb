' Builds the printed receivables and payments list and checks a user's automatic debit account
' details. The print entry point walks each month in the requested range. It collects that month's
' records for the users in the supplied list and adds zero-amount records for listed users that
' have none. It drops records that should not print, groups the rest by payment method and sorts
' the groups. It then hands them to one of two page-layout routines, which append finished pages
' to the shared m印刷処理.PrintDataListOfList. Both layout routines keep per-group subtotals and a
' running grand total, and share a page counter passed by reference.
Option Strict Off
Option Explicit On
Imports System.Collections.Generic
Imports System.Linq
Imports FCLib

Partial Public Class cV4_データ_売掛入金
    Inherits cデータ_基本

    ''' <summary>
    ''' Validates the user's bank debit fields in a fixed order and stops at the first failure,
    ''' leaving its reason in エラー詳細_利用者_自動引落し情報. It returns True without checking anything when the
    ''' mandatory-field check is switched off or the record's payment method is not automatic debit.
    ''' </summary>
    Public Function Check利用者_自動引落し情報(jj As cデータ_登録_自社情報) As Boolean
        エラー詳細_利用者_自動引落し情報 = ""

        If _p引落し必須項目チェックなし = True Then Return True
        If _p支払い方法 <> en支払い方法.口座自動引落 Then Return True

        '利用者自動引落し情報
        Dim ckr利用者 As cCashRiyosya
        ckr利用者 = mCashManager.Get利用者情報(FK_利用者)
        ' An empty key means the lookup found no user; this failure returns False with the detail
        ' message still empty.
        If "" = ckr利用者.PK_Key Then Return False

        If ckr利用者.支払方法 <> cデータ_利用者_基本.支払い方法_自動引落し Then
            エラー詳細_利用者_自動引落し情報 = "支払い方法が「自動引落」ではありません"
            Return (False)
        End If
        If "" = ckr利用者.引落とし銀行番号 Then
            エラー詳細_利用者_自動引落し情報 = "金融機関コードが未設定です"
            Return (False)
        End If
        ' The bank code must be exactly 4 digits; "123" and "12A4" both fail.
        If (fc.s文字関係.Is全部数字(ckr利用者.引落とし銀行番号) = False) OrElse (4 <> Len(ckr利用者.引落とし銀行番号)) Then
            エラー詳細_利用者_自動引落し情報 = "金融機関コードが不正です<4桁の数字でない>"
            Return (False)
        End If
        ' When the collection agent is the one named by that enum member, the bank code must also
        ' be exactly "9900".
        If (jj.集金代行会社) = c集金代行業者_0基本.en集金代行業者.ゆうちょ銀行.ToString Then
            If ("9900" <> ckr利用者.引落とし銀行番号) Then
                エラー詳細_利用者_自動引落し情報 = "金融機関コードが 9900(ゆうちょ銀行)ではありません。"
                Return (False)
            End If
        End If
        If "" = ckr利用者.引落とし銀行支店番号 Then
            エラー詳細_利用者_自動引落し情報 = "引落し支店コードが未設定です"
            Return (False)
        End If
        ' The branch code must be exactly 3 digits.
        If (fc.s文字関係.Is全部数字(ckr利用者.引落とし銀行支店番号) = False) OrElse (3 <> Len(ckr利用者.引落とし銀行支店番号)) Then
            エラー詳細_利用者_自動引落し情報 = "引落し支店コードが不正です<3桁の数字でない>"
            Return (False)
        End If
        If "" = ckr利用者.預金科目 Then
            エラー詳細_利用者_自動引落し情報 = "預金種目が未設定です"
            Return (False)
        End If
        ' Only 1 or 2 passes, after conversion with fc.ToInt.
        If (1 <> fc.ToInt(ckr利用者.預金科目, False)) AndAlso (2 <> fc.ToInt(ckr利用者.預金科目, False)) Then
            エラー詳細_利用者_自動引落し情報 = "預金種目が不正です<1.普通預金、2.当座預金でない>"
            Return (False)
        End If
        If "" = ckr利用者.口座番号 Then
            エラー詳細_利用者_自動引落し情報 = "口座番号が未設定です"
            Return (False)
        End If
        ' Up to 7 digits is accepted, so "123" passes and "12345678" fails.
        If (fc.s文字関係.Is全部数字(ckr利用者.口座番号) = False) OrElse (7 < Len(ckr利用者.口座番号)) Then
            エラー詳細_利用者_自動引落し情報 = "口座番号が不正です<7桁までの数字でない>"
            Return (False)
        End If
        If "" = ckr利用者.預金者名_カナ Then
            エラー詳細_利用者_自動引落し情報 = "口座名義カナが未設定です"
            Return (False)
        End If
        ' LenB must equal Len, meaning each character counts as one byte, and the name may be at
        ' most 30 characters.
        If (fc.s文字関係.LenB(ckr利用者.預金者名_カナ) <> Len(ckr利用者.預金者名_カナ)) OrElse (30 < Len(ckr利用者.預金者名_カナ)) Then
            エラー詳細_利用者_自動引落し情報 = "口座名義カナが不正です<半角30文字以内でない>"
            Return (False)
        End If

        Return (True)

    End Function


    ''' <summary>
    ''' Adds one entry to ログ更新情報 through f_Appendログ更新情報 and keeps the result.
    ''' </summary>
    Public Sub ログ設定(iログデータ As String)
        ログ更新情報 = f_Appendログ更新情報(ログ更新情報, New List(Of String) From {iログデータ})
    End Sub

    ''' <summary>
    ''' Empty iFK_利用者 or i支払い方法 means no filter on that field. A user not in i全利用者_一覧リスト is never
    ''' printed.
    ''' </summary>
    Public Shared Sub PrintMain売掛入金管理一覧_印刷処理(iリスト As List(Of cV4_データ_売掛入金), i全利用者_一覧リスト As List(Of c一覧表示_データクラス), _
                                iFK_利用者 As String, i対象年月_開始YYYYMM_Int As Integer, i対象年月_終了YYYYMM_Int As Integer, i支払い方法 As String, is連続印刷指定 As Boolean, is合計0円は印刷しない As Boolean)

        ' Reset here so pages from an earlier print run are not carried over; the layout routines
        ' only append to this list.
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
        ''対象年月_指定期間の各月分   月初日付

        Dim th対象年月 As Integer
        ' A separate list, so placeholder records inserted below and the carry-over calculation
        ' work on this copy, not on the caller's list.
        Dim w売掛入金 As List(Of cV4_データ_売掛入金) = New List(Of cV4_データ_売掛入金)(iリスト)
        Dim wSwp_int As Integer

        Dim wあった対象年月データ As List(Of cV4_データ_売掛入金)
        Dim wある As Boolean

        ' The range is accepted in either order; for example, 202405 to 202401 becomes 202401 to
        ' 202405.
        If i対象年月_開始YYYYMM_Int > i対象年月_終了YYYYMM_Int Then
            '入れ替え
            wSwp_int = i対象年月_開始YYYYMM_Int
            i対象年月_開始YYYYMM_Int = i対象年月_終了YYYYMM_Int
            i対象年月_終了YYYYMM_Int = wSwp_int
        End If

        th対象年月 = i対象年月_開始YYYYMM_Int
        Do While th対象年月 <= i対象年月_終了YYYYMM_Int
            wあった対象年月データ = New List(Of cV4_データ_売掛入金)
            ' Keeps the month's records that pass the user and payment-method filters and whose
            ' user appears in the display list.
            For Each w As cV4_データ_売掛入金 In w売掛入金
                If w.対象年月 <> th対象年月 Then Continue For
                If "" <> iFK_利用者 Then
                    If w.FK_利用者 <> iFK_利用者 Then Continue For
                End If
                Dim w支払い方法 As cV4_データ_売掛入金.en支払い方法 = w._p支払い方法
                If "" <> i支払い方法 Then
                    If w支払い方法.ToString <> i支払い方法 Then Continue For    '印刷対象外
                End If
                wある = False
                For Each w一覧 As c一覧表示_データクラス In i全利用者_一覧リスト
                    If w一覧.利用者キャッシュデータ.PK_Key = w.FK_利用者 Then
                        wある = True
                        Exit For
                    End If
                Next
                If wある = False Then Continue For
                wあった対象年月データ.Add(w)
            Next

            ' Each listed user who passes the filters but has no record this month gets a
            ' zero-amount record, so they still appear on the list.
            For Each w一覧 As c一覧表示_データクラス In i全利用者_一覧リスト
                If "" <> iFK_利用者 Then
                    If w一覧.利用者キャッシュデータ.PK_Key <> iFK_利用者 Then Continue For
                End If
                ' Here the filter uses the payment method from the list entry's own record, not a
                ' record for this month.
                Dim w支払い方法 As cV4_データ_売掛入金.en支払い方法 = w一覧.売掛入金管理_データ._p支払い方法

                If "" <> i支払い方法 Then
                    If w支払い方法.ToString <> i支払い方法 Then Continue For    '印刷対象外
                End If

                wある = False
                For Each we In wあった対象年月データ
                    If (we.FK_利用者 = w一覧.利用者キャッシュデータ.PK_Key) Then
                        wある = True
                        Exit For
                    End If
                Next
                If wある = False Then

                    '印刷すrう売掛入金管理データのInsert
                    Dim w As New cV4_データ_売掛入金
                    w.Set初期設定(w一覧.利用者キャッシュデータ, "", "", th対象年月, Nothing, 0, 0, 0)
                    ' The returned instance is the one kept, so an existing record found by
                    ' Insertデータが存在しないときだけ is printed instead of the new one.
                    w = Insertデータが存在しないときだけ(w売掛入金, w)
                    wあった対象年月データ.Add(w)
                End If
            Next
            Dim wIdx As Integer
            Dim w売掛 As cV4_データ_売掛入金
            Dim w利用者 As cCashRiyosya
            ' The loop walks backwards so that RemoveAt does not shift rows not yet visited.
            For wIdx = wあった対象年月データ.Count - 1 To 0 Step -1
                w売掛 = wあった対象年月データ(wIdx)
                w利用者 = mCashManager.Get利用者情報(w売掛.FK_利用者)
                If is合計0円は印刷しない = True Then
                    If 0 = w売掛.合計_当月請求金額 Then
                        wあった対象年月データ.RemoveAt(wIdx)
                        Continue For
                    End If
                End If
                ' A user who is no longer active is dropped when the monthly total is zero, even
                ' when zero totals are meant to print.
                If w利用者.IsYuko = False Then
                    If 0 = w売掛.合計_当月請求金額 Then wあった対象年月データ.RemoveAt(wIdx) : Continue For
                    '利用終了済みの人のレコードはとりあえず、出さないことにする
                End If

            Next


            ' Only months with at least one row left produce pages.
            If 0 < wあった対象年月データ.Count Then

                ' Recomputes the previous-month and next-month carry-over and held amounts over
                ' the working copy before any amounts are read for printing.
                Calc利用者指定_前月_次月繰越分と保留分(w売掛入金, "", Nothing)

                For Each w1 As cV4_データ_売掛入金 In iリスト
                    ' Only a debug build reports that printing changed existing data; in either
                    ' case the scan stops at the first changed record.
                    If w1.Is更新あり = True Then
                        If fc._IsDebug Then
                            MsgBox("印刷時に、既存のデータに更新あり")
                        End If
                        Exit For
                    End If
                Next

                Dim wSerialPageNo As Integer = 0

                '対象年月_支払い方法別_データList
                Dim w対象年月_支払い方法別_データListOfList As List(Of List(Of cV4_データ_売掛入金)) = New List(Of List(Of cV4_データ_売掛入金))
                ' Grand totals over all groups for the month; 11 slots, of which the layout
                ' routines fill the first 8.
                Dim w合計金額List(10) As Integer

                ' Groups rows by payment method. The first row of each group sets its key, and
                ' groups keep the order in which they first appear.
                For Each w As cV4_データ_売掛入金 In wあった対象年月データ

                    Dim wある2 As Boolean = False
                    For Each w対象年月_支払い方法別_データList As List(Of cV4_データ_売掛入金) In w対象年月_支払い方法別_データListOfList
                        Dim w支払い方法 As cV4_データ_売掛入金.en支払い方法 = w._p支払い方法
                        Dim w既定の支払い方法 As cV4_データ_売掛入金.en支払い方法 = w対象年月_支払い方法別_データList(0)._p支払い方法

                        If w既定の支払い方法 = w支払い方法 Then
                            w対象年月_支払い方法別_データList.Add(w)
                            wある2 = True
                            Exit For
                        End If
                    Next
                    If wある2 = False Then
                        Dim w対象年月_支払い方法別_データList As List(Of cV4_データ_売掛入金) = New List(Of cV4_データ_売掛入金)
                        w対象年月_支払い方法別_データList.Add(w)
                        w対象年月_支払い方法別_データListOfList.Add(w対象年月_支払い方法別_データList)
                    End If
                Next
                Dim w支払い方法順 As en支払い方法   'シリアル番号で並び替え
                Dim w対象年月_支払い方法別_データListArray() As List(Of cV4_データ_売掛入金) = w対象年月_支払い方法別_データListOfList.ToArray
                ' Sort keys fix the group order: cash collection 10, designated transfer 20,
                ' automatic debit 30, any other method 90, unspecified 99. For example, groups
                ' [automatic debit, cash] get keys ["30","10"] and print cash first.
                Dim w支払い方法ListArray(w対象年月_支払い方法別_データListArray.Length - 1) As String
                For wIdx = 0 To w対象年月_支払い方法別_データListArray.Length - 1
                    w支払い方法順 = w対象年月_支払い方法別_データListArray(wIdx)(0)._p支払い方法
                    If w支払い方法順 = en支払い方法.現金集金 Then
                        w支払い方法ListArray(wIdx) = "10"
                    ElseIf w支払い方法順 = en支払い方法.指定口座振込 Then
                        w支払い方法ListArray(wIdx) = "20"
                    ElseIf w支払い方法順 = en支払い方法.口座自動引落 Then
                        w支払い方法ListArray(wIdx) = "30"
                    ElseIf w支払い方法順 = en支払い方法.無指定 Then
                        w支払い方法ListArray(wIdx) = "99"
                    Else
                        w支払い方法ListArray(wIdx) = "90"
                    End If
                Next

                ' Sorts the groups array using the parallel key array, so groups and keys stay
                ' paired.
                Array.Sort(w支払い方法ListArray, w対象年月_支払い方法別_データListArray)
                w対象年月_支払い方法別_データListOfList = New List(Of List(Of cV4_データ_売掛入金))(w対象年月_支払い方法別_データListArray)

                '20180501 増大するサービス数に対応するため行数 40　⇒　⇒　45　⇒　50
                '20200323 追加データ対応に伴い、行数を減らす。(放文から14日分へ増加に伴い)
                Dim i行数 As Integer = 30
                ' Height of each detail row, passed to the detail printer.
                Dim i明細行の高さ = 46

                If is連続印刷指定 Then
                    ' When one payment method is selected, this flag becomes is支払い方法指定あり. The
                    ' header is then drawn with the opposite value.
                    Dim i改ページしない As Boolean = Not ("" = i支払い方法)
                    print一覧印刷_連続印刷(w対象年月_支払い方法別_データListOfList, th対象年月, i改ページしない, i行数, i明細行の高さ, w合計金額List, wSerialPageNo)
                Else
                    ' In this mode every payment-method group starts on a new page.
                    print一覧印刷_支払い方法ごと改ページ(w対象年月_支払い方法別_データListOfList, th対象年月, i行数, i明細行の高さ, w合計金額List, wSerialPageNo)
                End If
            End If

            ' Moves to the next month: YYYYMM goes to the first day of that month, forward one
            ' month, then back to YYYYMM. For example, 202312 becomes 202401.
            th対象年月 = fc.d日付関係.西暦YM_Int(fc.d日付関係.翌月または前月(fc.d日付関係.西暦YM_Int2Date月初(th対象年月), 1))
        Loop


    End Sub

    ''' <summary>
    ''' Lays out all groups as one running list. A page is cut only when it reaches i行数 rows, so a
    ''' group can end partway down a page and the next group continues on it. wページの行数 and i空白のfooter
    ''' carry over between groups for this reason.
    ''' </summary>
    Private Shared Sub print一覧印刷_連続印刷(i対象年月_支払い方法別_データListOfList As List(Of List(Of cV4_データ_売掛入金)), _
                                  i処理中_対象年月 As Integer, is支払い方法指定あり As Boolean, _
                                  i行数 As Integer, i明細行の高さ As Integer, i合計金額List() As Integer, _
                                  ByRef ioSerialPageNo As Integer)

        Dim wページ毎印刷データ As List(Of c印刷_Cell) = New List(Of c印刷_Cell)
        Dim i空白のfooter As List(Of c印刷_Cell) = New List(Of c印刷_Cell)
        Dim wHeader As List(Of c印刷_Cell) = New List(Of c印刷_Cell)
        Dim w_X As Integer = 2690   '1ページの幅
        Dim i処理対象行Index As Integer = 0
        Dim wページの行数 As Integer
        Dim w現在 As Date = fc.d日付関係.当日(False)

        i処理対象行Index = 0
        wページの行数 = 0
        Dim i支払い方法別_処理対象行Index As Integer = 0

        For wIdx As Integer = 0 To i対象年月_支払い方法別_データListOfList.Count - 1
            Dim i対象年月_支払い方法別_データList As List(Of cV4_データ_売掛入金) = i対象年月_支払い方法別_データListOfList(wIdx)
            ' Per-group subtotals, in the same column order as the amounts array below.
            Dim i支払い方法ごと合計金額 As Integer() = New Integer(10) {}
            Dim i対象年月_支払い方法別_データArray As cV4_データ_売掛入金() = s_Sort売掛入金データ(i対象年月_支払い方法別_データList).ToArray

            i支払い方法別_処理対象行Index = 0
            Dim i一旦行End As Boolean = False

            Do
                ' Resumes from the row count already on the current page, which may be partly
                ' filled by the previous group.
                For wページの行数 = wページの行数 To i行数 - 1
                    If i支払い方法別_処理対象行Index >= i対象年月_支払い方法別_データArray.Length Then
                        i一旦行End = True      'この支払い方法分終わり
                        Exit For
                    End If

                    Dim w印刷対象データ As cV4_データ_売掛入金 = i対象年月_支払い方法別_データArray(i支払い方法別_処理対象行Index)

                    Dim wx As Integer() = New Integer() {w印刷対象データ.当月時点_未収分累計, w印刷対象データ.合計_前月繰越し分, w印刷対象データ.当月請求金額_保険内, w印刷対象データ.当月請求金額_保険外,
                                 w印刷対象データ.当月調整金額1, w印刷対象データ.合計_当月請求金額, w印刷対象データ.合計_回収済み金額, w印刷対象データ.合計_次月繰越し分}
                    Dim wcomp As Integer
                    For wcomp = 0 To wx.Length - 1
                        i支払い方法ごと合計金額(wcomp) += wx(wcomp)
                    Next

                    ' The first row of a page starts a fresh header and page body; the header page
                    ' number is the serial page number plus one.
                    If 0 = wページの行数 Then
                        wHeader = New List(Of c印刷_Cell)
                        wページ毎印刷データ = New List(Of c印刷_Cell)
                        print一覧印刷_Header(i空白のfooter, w_X, w印刷対象データ, Not is支払い方法指定あり, w現在, ioSerialPageNo + 1, wHeader)
                        wページ毎印刷データ = New List(Of c印刷_Cell)(wHeader)
                    End If
                    ' Row numbers come from i処理対象行Index, so numbering runs on across groups
                    ' instead of restarting.
                    print一覧印刷_Detail(i空白のfooter, w_X, i明細行の高さ, i処理対象行Index + 1, w印刷対象データ, wページ毎印刷データ)

                    i処理対象行Index += 1
                    i支払い方法別_処理対象行Index += 1

                Next
                If i支払い方法別_処理対象行Index >= i対象年月_支払い方法別_データArray.Length Then
                    i一旦行End = True      'この支払い方法分終わり
                End If
                ' A footer is drawn whenever the page has rows, whether the page filled up or the
                ' group ended. A shared page can therefore receive several footers.
                If 0 < wページの行数 Then
                    Dim i支払い方法別_処理対象行indexList() As Integer = Nothing
                    ' At the end of a group, its subtotal is passed to the footer and added to the
                    ' grand total. The row count grows by one to take up a row for the subtotal. A
                    ' group ending on row 30 of 30 thus reaches 31 and forces a page break.
                    If i一旦行End = True Then
                        '１分レセ終わり
                        i支払い方法別_処理対象行indexList = i支払い方法ごと合計金額
                        For wcomp As Integer = 0 To i合計金額List.Length - 1
                            i合計金額List(wcomp) += i支払い方法ごと合計金額(wcomp)
                        Next
                        wページの行数 += 1
                    End If

                    Dim i合計金額 As Integer() = Nothing
                    ' The grand total is printed only after the last group's rows.
                    If True = i一旦行End Then
                        If wIdx = i対象年月_支払い方法別_データListOfList.Count - 1 Then
                            i合計金額 = i合計金額List
                        End If
                    End If

                    print一覧印刷_Footer(i空白のfooter, ioSerialPageNo + 1, i処理中_対象年月, i対象年月_支払い方法別_データList(0)._p支払い方法.ToString,
                                          wHeader, wページ毎印刷データ, i支払い方法別_処理対象行indexList, i合計金額)


                    ' Each header cell is replaced with a row-wise copy of the matching page cell,
                    ' placed in the current page list, for use if the page continues with the next
                    ' group.
                    For wNo As Integer = 0 To wHeader.Count - 1
                        wHeader(wNo) = wページ毎印刷データ(wNo).CellCopy(i空白のfooter, en.印刷セル_コピー方向.行単位コピー)
                    Next
                End If

                ' A full page is appended and a new empty page list starts; the serial page
                ' counter moves only here.
                If i行数 <= wページの行数 Then
                    ioSerialPageNo += 1
                    m印刷処理.PrintDataListOfList.Add(i空白のfooter)
                    i空白のfooter = New List(Of c印刷_Cell)
                    wページの行数 = 0
                End If

            Loop Until i一旦行End = True

        Next
        ' Appends the last, partly filled page.
        If 0 < wページの行数 Then
            m印刷処理.PrintDataListOfList.Add(i空白のfooter)
        End If


    End Sub


    ''' <summary>
    ''' Lays out each payment-method group on its own sheets. Sheet count, row positions and
    ''' subtotals are worked out per group, and the grand total goes on the last sheet of the last
    ''' group.
    ''' </summary>
    Private Shared Sub print一覧印刷_支払い方法ごと改ページ(i対象年月_支払い方法別_データListOfList As List(Of List(Of cV4_データ_売掛入金)), _
                                  i処理中_対象年月 As Integer, _
                                  i行数 As Integer, i明細行の高さ As Integer, i合計金額List() As Integer, _
                                  ByRef ioSerialPageNo As Integer)

        Dim w1分レセの当月分Idx As Integer = 0
        For w1分レセの当月分Idx = 0 To i対象年月_支払い方法別_データListOfList.Count - 1
            Dim i対象年月_支払い方法別_データList As List(Of cV4_データ_売掛入金) = i対象年月_支払い方法別_データListOfList(w1分レセの当月分Idx)
            Dim i支払い方法ごと合計金額 As Integer() = New Integer(10) {}

            ' Ceiling division; with 61 rows and 30 per sheet, (61 + 29) / 30 = 3 sheets. An empty
            ' group gives 0 sheets.
            Dim i支払い方法別_レセ枚数 As Integer = Fix((i対象年月_支払い方法別_データList.Count + i行数 - 1) / i行数)

            Dim i対象年月_支払い方法別_データArray As cV4_データ_売掛入金() = s_Sort売掛入金データ(i対象年月_支払い方法別_データList).ToArray
            For w1分レセ As Integer = 0 To i支払い方法別_レセ枚数 - 1
                '1分レセの行
                Dim wx_X As Integer = 2690   '1ページの幅
                Dim w現在 As Date = fc.d日付関係.当日(False)

                Dim wレセ内行 As Integer = 0

                Dim i空白のfooter As List(Of c印刷_Cell)
                Dim wHeader As List(Of c印刷_Cell)
                Dim w額面 As List(Of c印刷_Cell)
                i空白のfooter = New List(Of c印刷_Cell)
                wHeader = New List(Of c印刷_Cell)
                w額面 = New List(Of c印刷_Cell)

                For wレセ内行 = 0 To i行数 - 1
                    Dim i対象行INdex = w1分レセ * i行数 + wレセ内行
                    If i対象行INdex >= i対象年月_支払い方法別_データArray.Length Then Exit For

                    Dim w印刷対象データ As cV4_データ_売掛入金 = i対象年月_支払い方法別_データArray(i対象行INdex)

                    Dim wx As Integer() = New Integer() {w印刷対象データ.当月時点_未収分累計, w印刷対象データ.合計_前月繰越し分, w印刷対象データ.当月請求金額_保険内, w印刷対象データ.当月請求金額_保険外,
                                 w印刷対象データ.当月調整金額1, w印刷対象データ.合計_当月請求金額, w印刷対象データ.合計_回収済み金額, w印刷対象データ.合計_次月繰越し分}
                    Dim wcomp As Integer

                    For wcomp = 0 To wx.Length - 1
                        i支払い方法ごと合計金額(wcomp) += wx(wcomp)
                    Next

                    If 0 = wレセ内行 Then
                        ' The header shows the sheet number within this group (w1分レセ + 1). The
                        ' footer shows the serial number across the whole print.
                        print一覧印刷_Header(i空白のfooter, wx_X, w印刷対象データ, False, w現在, w1分レセ + 1, wHeader)
                        w額面 = New List(Of c印刷_Cell)(wHeader)
                    End If
                    ' Row numbers here restart at 1 for each group.
                    print一覧印刷_Detail(i空白のfooter, wx_X, i明細行の高さ, i対象行INdex + 1, w印刷対象データ, w額面)

                Next

                ' After a full sheet, wレセ内行 equals i行数; it stays 0 only when the sheet got no
                ' rows.
                If 0 < wレセ内行 Then
                    Dim i支払い方法別_処理対象行indexList() As Integer = Nothing
                    ' Only the group's last sheet gets the group subtotal, which is also added to
                    ' the month's grand total.
                    If w1分レセ = i支払い方法別_レセ枚数 - 1 Then
                        '１枚レセ終わり
                        i支払い方法別_処理対象行indexList = i支払い方法ごと合計金額
                        For wcomp As Integer = 0 To i合計金額List.Length - 1
                            i合計金額List(wcomp) += i支払い方法ごと合計金額(wcomp)
                        Next
                    End If

                    Dim i合計金額 As Integer() = Nothing
                    ' The grand total goes only on the final sheet of the final group.
                    If w1分レセ = i支払い方法別_レセ枚数 - 1 AndAlso w1分レセの当月分Idx = i対象年月_支払い方法別_データListOfList.Count - 1 Then
                        i合計金額 = i合計金額List
                    End If
                    print一覧印刷_Footer(i空白のfooter, ioSerialPageNo + 1, i処理中_対象年月, i対象年月_支払い方法別_データList(0)._p支払い方法.ToString,
                                              wHeader, w額面, i支払い方法別_処理対象行indexList, i合計金額)


                    ' Every sheet is appended as its own page, and the serial counter rises by one
                    ' each time.
                    ioSerialPageNo += 1
                    m印刷処理.PrintDataListOfList.Add(i空白のfooter)
                End If
            Next

        Next

    End Sub


End Class
