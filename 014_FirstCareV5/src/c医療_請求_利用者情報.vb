' Builds the billing rows for one user and one target month from the user's medical insurance
' certificates and public-expense (公費) records. A deleted user, or an invalid user while the
' billing tab is active, yields a single error row. Otherwise each certificate valid in the month
' gives one row, tagged with the first public expense found inside its period. The days of the
' month that no certificate covers are then searched for public expenses, which become rows of
' type "公費". An error row is appended only if no later step cleared the error flag.
Option Explicit On

Imports FCLib
Imports FCLib.fc
Partial Public Class c医療_請求_利用者情報

    '利用者情報

    ''' <param name="i最新被保証情報">利用者一覧の右ペインで表示する保険証情報の照会に使う</param>
    Public Shared Function get対象保険証(i利用者情報 As cCashRiyosya, i対象年月 As Date, i最新被保証情報 As cデータ_利用者_医療保険_被保) As List(Of cデータ_請求手順_利用者別)

        ' Rows are appended in the order they are found: certificate rows first, then
        ' public-expense rows for the gaps after each certificate, then at most one row for the
        ' leading gap of the month.
        Dim 戻り値 As New List(Of cデータ_請求手順_利用者別)
        Dim w保険証情報 As New cデータ_請求手順_利用者別
        Dim w公費情報 As cデータ_利用者_医療保険_公費
        ' Hold the start and end dates of each certificate and are grown by ReDim Preserve. With
        ' no certificate, the single slot keeps Date.MinValue, which makes the gap walk below
        ' search the whole month.
        Dim w開始日(0) As Date
        Dim w終了日(0) As Date
        Dim w期間_日付 As Date
        ' Number of certificate periods stored so far, which is also the next free index in the
        ' two arrays.
        Dim w件数 As Integer = 0
        Dim w_期間開始 As Date
        Dim w_期間終了 As Date
        ' Set by the error branches and cleared whenever a gap search produces a public-expense
        ' row; it decides at the end whether the current row is appended as an error row.
        Dim bエラー発生 As Boolean

        ' This preset row is the one returned for a deleted or invalid user, or when no
        ' certificate exists and no public expense is found.
        w保険証情報.FK_利用者 = i利用者情報.PK_Key
        w保険証情報.氏名 = i利用者情報.simei
        w保険証情報.氏名_フリガナ = i利用者情報.KanaSei & " " & i利用者情報.KanaMei
        w保険証情報.エラー要因 = en.請求_利用者JOB_定義.エラー_なし
        w保険証情報.ErrMsg = ""
        w保険証情報.医療_保険種類 = ""
        w保険証情報.医療_保険者番号 = ""
        w保険証情報.医療_保険者名 = ""
        w保険証情報.医療_記号番号 = ""
        w保険証情報.医療_月内_保険開始日DD = 0
        w保険証情報.医療_月内_保険終了日DD = 0

        bエラー発生 = False

        ' An empty key marks a deleted user; it is checked before validity, so the deleted message
        ' takes precedence.
        If "" = i利用者情報.PK_Key Then
            w保険証情報.エラー要因 = en.請求_利用者JOB_定義.エラー_削除された利用者
            w保険証情報.ErrMsg = "削除された利用者です"
            bエラー発生 = True
        ElseIf (i利用者情報.IsYuko = False) AndAlso (Run.MajorNo = en.タブボタン_番号.請求) Then
            'マイナンバーの請求対象は基本的に無効者にはならないことにする。マイナンバーの請求対象は介護保険分で、介護保険分をチェックする場合は
            '請求利用者管理の「除外」機能を使うことにする   20160526
            w保険証情報.エラー要因 = en.請求_利用者JOB_定義.エラー_無効
            w保険証情報.ErrMsg = "無効な利用者です"
            bエラー発生 = True
        Else


            '被保険者証
            Dim w医療保険_被保険者証 = i利用者情報.GetHokensyoInf_IryoN(i対象年月)
            ' When the target month has no certificate, the message shows the latest certificate's
            ' period from i最新被保証情報, which is used only here. Invalid users get the invalid cause
            ' instead of the missing-certificate cause, but the message text is the same.
            If w医療保険_被保険者証.Count = 0 Then
                If (i利用者情報.IsYuko = False) Then
                    w保険証情報.エラー要因 = en.請求_利用者JOB_定義.エラー_無効
                Else
                    w保険証情報.エラー要因 = en.請求_利用者JOB_定義.エラー_被保_なし
                End If
                w保険証情報.ErrMsg = "被保険者証が存在しません"
                w保険証情報.ErrMsg = w保険証情報.ErrMsg & "(" & FCLib.fc.d日付関係.__和暦HYY年MM月DD日_内部用(i最新被保証情報.kaisiBi(False)) & " ～ " & FCLib.fc.d日付関係.__和暦HYY年MM月DD日_内部用(i最新被保証情報.syuryoBi(False)) & ")"
                bエラー発生 = True
            Else

                ' Each certificate gets a new row object, because the previous one has already
                ' been added to the list and must not be overwritten.
                For Each s In w医療保険_被保険者証
                    w保険証情報 = New cデータ_請求手順_利用者別
                    w保険証情報.FK_利用者 = i利用者情報.PK_Key
                    w保険証情報.氏名 = i利用者情報.simei
                    w保険証情報.氏名_フリガナ = i利用者情報.KanaSei & " " & i利用者情報.KanaMei
                    w保険証情報.エラー要因 = en.請求_利用者JOB_定義.エラー_なし
                    w保険証情報.ErrMsg = ""
                    w保険証情報.医療_保険種類 = ""
                    w保険証情報.医療_保険者番号 = ""
                    w保険証情報.医療_保険者名 = ""
                    w保険証情報.医療_記号番号 = ""
                    w保険証情報.医療_月内_保険開始日DD = 0
                    w保険証情報.医療_月内_保険終了日DD = 0

                    w保険証情報.医療_保険種類 = s.保険種類
                    w保険証情報.医療_保険者番号 = s.保険者番号
                    w保険証情報.医療_保険者名 = s.保険者名
                    w保険証情報.医療_記号番号 = s.記号_番号
                    w保険証情報.医療_月内_保険開始日DD = FCLib.fc.d日付関係.日付D_Int(s.有効期間_開始)
                    w保険証情報.医療_月内_保険終了日DD = FCLib.fc.d日付関係.日付D_Int(s.有効期間_終了)

                    ' Remember this certificate's period for the gap walk after the loop.
                    ReDim Preserve w開始日(w件数)
                    ReDim Preserve w終了日(w件数)
                    w開始日(w件数) = s.有効期間_開始
                    w終了日(w件数) = s.有効期間_終了
                    w件数 += 1

                    '公費情報の取得
                    Dim w公費情報s = i利用者情報.GetKohiInf_IryoN(s.有効期間_開始, s.有効期間_終了, 190001)
                    ' Only the first public expense returned for the certificate's period is used
                    ' (Exit For), and its dates are clipped to the overlap with the certificate.
                    ' E.g. certificate 6/1–6/30 and public expense 6/10–7/31 give 6/10–6/30.
                    If Not w公費情報s Is Nothing Then
                        For Each w公費情報 In w公費情報s
                            w保険証情報.医療_保険種類 &= "・公"
                            '公費は証の期間で取得した中で最優先のもの(被保険者証の中で最初に出てくるもの)が採用されるから、
                            'それが採用される期間を設定してやる。
                            '複数の被保険者証があるケースではそういった複数の被保険者証の複数の重複取得条件のうち先頭に出てくるもの
                            '期間開始終了を計算することは難しい。それが対象になるケースは混乱しそうだ。そういう想定はしないことにする。
                            If s.有効期間_開始 < w公費情報.有効期間_開始 Then
                                w保険証情報.医療_公費_当月開始日 = w公費情報.有効期間_開始
                            Else
                                w保険証情報.医療_公費_当月開始日 = s.有効期間_開始
                            End If
                            If s.有効期間_終了 > w公費情報.有効期間_終了 Then
                                w保険証情報.医療_公費_当月終了日 = w公費情報.有効期間_終了
                            Else
                                w保険証情報.医療_公費_当月終了日 = s.有効期間_終了
                            End If
                            Exit For
                        Next
                    End If
                    戻り値.Add(w保険証情報)

                Next

            End If  '医療保険_被保険者証
            '公費情報の取得
            'これで被保険者証の空白期間の公費情報を取得する。
            '被保険者証に存在する期間の公費情報はここで一緒に取得されてしまうが、被保険者証優先で取得済みなので上書きされることはない

            w_期間開始 = fc.d日付関係.月初(i対象年月)
            ' Gap walk: the bound wKikan_henkan starts at month end. For each stored certificate,
            ' the span from the day after its end up to the bound is searched, then the bound
            ' moves to the day before its start, so the spans line up with the certificates taken
            ' from the latest back. E.g. June with one certificate 6/1–6/15: 6/16–6/30 is
            ' searched, then the bound becomes 5/31 and the leading-gap search is skipped.
            w_期間終了 = fc.d日付関係.月末(i対象年月)
            Dim wKikan_henkan As Date
            wKikan_henkan = w_期間終了
            For I = 0 To UBound(w開始日)
                ' A certificate ending on or after the bound leaves no gap after it, so nothing is
                ' searched.
                If wKikan_henkan > w終了日(I) Then
                    Dim w公費情報s As List(Of cデータ_利用者_医療保険_公費)

                    ' The initial slot still holds Date.MinValue when no certificate was stored,
                    ' so the gap then starts on the first of the month.
                    If Date.MinValue = w終了日(I) Then
                        w期間_日付 = w_期間開始
                    Else
                        w期間_日付 = fc.d日付関係.翌日または前日(w終了日(I), 1)
                    End If
                    w公費情報s = i利用者情報.GetKohiInf_IryoN(w期間_日付, wKikan_henkan, 190001)
                    If Not w公費情報s Is Nothing Then
                        ' w公費件数 counts the public expenses in this span. w前々回公費 holds the one that
                        ' opened the current row and is compared by 制度 when a later one does not
                        ' overlap the row's dates.
                        Dim w公費件数 As Integer = 0
                        Dim w前々回公費 As New cデータ_利用者_医療保険_公費
                        Dim b同一医療請求 As Boolean = False
                        For Each w公費情報 In w公費情報s
                            w公費件数 += 1
                            If 1 < w公費件数 Then
                                ' A later public expense starts a new row only if its period is
                                ' disjoint from the current row's dates and it has the same 制度 as
                                ' the one that opened the row; the finished row is added first. A
                                ' different 制度, or any overlap, merges it into the current row.
                                If w保険証情報.医療_公費_当月開始日 > w公費情報.有効期間_終了 OrElse w保険証情報.医療_公費_当月終了日 < w公費情報.有効期間_開始 Then
                                    '１つの医療請求でなんか違う
                                    If w前々回公費.制度 = w公費情報.制度 Then
                                        戻り値.Add(w保険証情報)
                                        w保険証情報 = New cデータ_請求手順_利用者別
                                        b同一医療請求 = False
                                    Else
                                        '異なる制度なら同一の医療請求
                                        b同一医療請求 = True
                                    End If
                                Else
                                    '同一期間に複数存在するで同一請求だ
                                    b同一医療請求 = True
                                End If
                            Else
                                ' The first public expense always opens a new row, since w保険証情報
                                ' may still refer to a row already in the list.
                                w保険証情報 = New cデータ_請求手順_利用者別
                                b同一医療請求 = False
                            End If

                            ' A newly opened row gets cleared insurer fields, type "公費" and the
                            ' user's identity, because it carries no certificate.
                            If b同一医療請求 = False Then
                                w保険証情報.エラー要因 = en.請求_利用者JOB_定義.エラー_なし
                                w保険証情報.ErrMsg = ""
                                w保険証情報.医療_保険種類 = ""
                                w保険証情報.医療_保険者番号 = ""
                                w保険証情報.医療_保険者名 = ""
                                w保険証情報.医療_記号番号 = ""
                                w保険証情報.医療_月内_保険開始日DD = 0
                                w保険証情報.医療_月内_保険終了日DD = 0

                                '医療保険種類作成（ただし被保険者証から取得した中にない公費種類であることもあり得る。）
                                w保険証情報.医療_保険種類 = "公費"

                                w保険証情報.FK_利用者 = i利用者情報.PK_Key
                                w保険証情報.氏名 = i利用者情報.simei
                                w保険証情報.氏名_フリガナ = i利用者情報.KanaSei & " " & i利用者情報.KanaMei
                            Else

                            End If
                            ' An opening public expense clips its period to the gap span w期間_日付 to
                            ' wKikan_henkan. E.g. span 6/16–6/30 and public expense 6/20–7/31 give
                            ' 6/20–6/30.
                            If 1 = w公費件数 OrElse (1 < w公費件数 AndAlso b同一医療請求 = False) Then
                                If w期間_日付 < w公費情報.有効期間_開始 Then
                                    '公費は例外規定なので、一つの公費が請求対象期間の被保険者証で区切られた他の公費種類期間にをまたがることはあり得る
                                    w保険証情報.医療_公費_当月開始日 = w公費情報.有効期間_開始
                                Else
                                    w保険証情報.医療_公費_当月開始日 = w期間_日付
                                End If
                                If wKikan_henkan > w公費情報.有効期間_終了 Then
                                    w保険証情報.医療_公費_当月終了日 = w公費情報.有効期間_終了
                                Else
                                    w保険証情報.医療_公費_当月終了日 = wKikan_henkan
                                End If
                                w前々回公費 = w公費情報
                            Else
                                ' For a merged public expense, the start moves to its own start
                                ' only when that is earlier than the row's start yet inside the
                                ' span; otherwise the start is reset to the span start. The end is
                                ' handled the same way against the span end.
                                If w保険証情報.医療_公費_当月開始日 > w公費情報.有効期間_開始 AndAlso w期間_日付 < w公費情報.有効期間_開始 Then
                                    w保険証情報.医療_公費_当月開始日 = w公費情報.有効期間_開始
                                Else
                                    w保険証情報.医療_公費_当月開始日 = w期間_日付
                                End If
                                If w保険証情報.医療_公費_当月終了日 < w公費情報.有効期間_終了 AndAlso wKikan_henkan > w公費情報.有効期間_終了 Then
                                    w保険証情報.医療_公費_当月終了日 = w公費情報.有効期間_終了
                                Else
                                    w保険証情報.医療_公費_当月終了日 = wKikan_henkan
                                End If
                            End If
                            'このブロックに続く戻り値.add(w保険証情報)を実行することのないループのための対策   204409
                            If w公費情報s.Count = w公費件数 Then
                                戻り値.Add(w保険証情報)
                            End If
                            ' The row is added once, after the last public expense in the span.
                            ' Finding any public expense here clears the error flag, so no error
                            ' row is appended at the end.
                            bエラー発生 = False
                        Next
                    End If
                End If
                ' Move the bound to the day before this certificate's start, so the next step
                ' searches the span before it.
                wKikan_henkan = fc.d日付関係.翌日または前日(w開始日(I), -1)
            Next
            ' Leading gap: the days from the first of the month up to the final bound that no
            ' certificate covers. E.g. June with one certificate 6/10–6/30 searches 6/1–6/9.
            If wKikan_henkan >= w_期間開始 Then
                Dim w公費情報s As List(Of cデータ_利用者_医療保険_公費)

                w公費情報s = i利用者情報.GetKohiInf_IryoN(w_期間開始, wKikan_henkan, 190001)
                If Not w公費情報s Is Nothing Then
                    ' Only the first public expense in the leading gap becomes a row (Exit For),
                    ' clipped to the span like the other gap rows.
                    For Each w公費情報 In w公費情報s
                        w保険証情報 = New cデータ_請求手順_利用者別
                        w保険証情報.FK_利用者 = i利用者情報.PK_Key
                        w保険証情報.氏名 = i利用者情報.simei
                        w保険証情報.氏名_フリガナ = i利用者情報.KanaSei & " " & i利用者情報.KanaMei
                        w保険証情報.エラー要因 = en.請求_利用者JOB_定義.エラー_なし
                        w保険証情報.ErrMsg = ""
                        w保険証情報.医療_保険種類 = ""
                        w保険証情報.医療_保険者番号 = ""
                        w保険証情報.医療_保険者名 = ""
                        w保険証情報.医療_記号番号 = ""
                        w保険証情報.医療_月内_保険開始日DD = 0
                        w保険証情報.医療_月内_保険終了日DD = 0


                        w保険証情報.医療_保険種類 = "公費"

                        If w_期間開始 < w公費情報.有効期間_開始 Then
                            w保険証情報.医療_公費_当月開始日 = w公費情報.有効期間_開始
                        Else
                            w保険証情報.医療_公費_当月開始日 = w_期間開始
                        End If
                        If wKikan_henkan > w公費情報.有効期間_終了 Then
                            w保険証情報.医療_公費_当月終了日 = w公費情報.有効期間_終了
                        Else
                            w保険証情報.医療_公費_当月終了日 = wKikan_henkan
                        End If
                        戻り値.Add(w保険証情報)
                        bエラー発生 = False
                        Exit For
                    Next
                End If

            End If
        End If
        ' Reached with the flag still set in the deleted, invalid and no-certificate cases when no
        ' gap search added a row; w保険証情報 is then the preset error row.
        If bエラー発生 Then
            戻り値.Add(w保険証情報)
        End If

        Return 戻り値
    End Function

End Class
