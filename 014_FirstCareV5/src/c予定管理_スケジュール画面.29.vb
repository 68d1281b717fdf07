' Checks and clean-up steps for the schedule screen's monthly billing data: a pairwise check for
' additions that cannot be billed together, the list of day-split start days for the delivery
' view, and several passes that drop standalone reduction rows when no matching service row at the
' same office covers their start date. Each clean-up pass picks the plan or actual month list
' (from Is実績, or from the combined plan-or-actual property) and collects its candidates first. It
' removes them only after the scan, so no list is changed while it is being enumerated. The rest
' handles the form's help link, the payment-limit change button, the charge-ratio label and the
' bulk deletion button at closing. After a limit change, the screen is recalculated and redrawn
' through refresh画面表示.
Option Strict Off
Option Explicit On

Imports FCLib

Partial Public Class c予定管理_スケジュール画面
    Inherits c画面_基本


#Region " 変数、プロパティー "

#End Region

#Region "テーブル定数"


#End Region


#Region "提供票データ入力チェック関連"

    '医療系のサービス種類設定に関する併算定チェック処理
    Private Shared Function f_check医療系_加算別重複算定(
    ByVal wサービス種類List As String(),
    ByVal wチェック加算名List As String(),
    ByVal w加算値List As Boolean(),
    Optional ByVal is医療に対し介護のチェックのみ As Boolean = False) As Boolean
        ' result starts True and only the full pairwise mode can set it to False; the
        ' medical-versus-care mode only warns and still returns True.
        Dim result As Boolean = True
        Dim indexA As Integer = 0
        Dim indexB As Integer = 0

        ' The three arrays are read with the same index, so w加算値List and wチェック加算名List must be at
        ' least as long as wサービス種類List.
        For indexA = 0 To wサービス種類List.Length - 1
            '2011/11/4通常は同時に算定できない事を知らせるためここを変更
            If is医療に対し介護のチェックのみ AndAlso 0 < indexA Then
                Exit For
            End If
            If w加算値List(indexA) Then
                ' indexB starts after indexA, so each pair is visited once; in full mode flags
                ' {T,T,T} give three messages, for (0,1), (0,2) and (1,2), and return False.
                For indexB = indexA + 1 To wサービス種類List.Length - 1
                    If w加算値List(indexB) Then
                        If is医療に対し介護のチェックのみ Then
                            MsgBox("【医療系】" & vbCrLf &
                                   wサービス種類List(indexA) & "の「" & wチェック加算名List(indexA) & "」と" & vbCrLf &
                                   wサービス種類List(indexB) & "の「" & wチェック加算名List(indexB) & "」が、両方設定されています。" & vbCrLf &
                                   "通常は同時に算定できないため再確認してください。")
                        Else
                            MsgBox("【医療系】" & vbCrLf &
                                    wサービス種類List(indexA) & "の「" & wチェック加算名List(indexA) & "」と" & vbCrLf &
                                    wサービス種類List(indexB) & "の「" & wチェック加算名List(indexB) & "」が、両方設定されています。" & vbCrLf &
                                    "同月に両方算定することはできません。")
                            result = False
                        End If
                    End If
                Next
            End If
        Next

        Return result

    End Function

    Private Sub クライアントForm_LinkClicked_単位数の説明(
    sender As Object, e As EventArgs) Handles クライアントForm.LinkClicked_単位数の説明
        Dim help_url As String = "http://www.manual.example/support/604.html"

        ' Actual mode opens a different help page than plan mode.
        If Me.Is実績 Then help_url = "http://www.manual.example/support/603.html"

        fc.aシステム関係.URLまたはMailで開く(help_url)
    End Sub
    Private Sub s_set日割開始_線()

        ' The list is replaced on every call, so days from an earlier call never carry over.
        Myビュー_提供票._My日割開始日リスト = New List(Of Integer)
        ' Plan monthly info is the default; actual mode switches to the actual record.
        Dim wCur月単位 As c請求_月単位情報 = m請求計算情報.DB月単位情報_プラン

        If Me.Is実績 Then
            wCur月単位 = m請求計算情報.DB月単位情報_実績
        End If

        Dim wTgs As Integer()
        Dim strs As Integer
        With wCur月単位
            ' Each of the ten split periods contributes its start day and the day after its end;
            ' e.g. a period from day 5 to day 12 adds 5 and 13.
            wTgs = New Integer() {.対象_76_給付単位_日割1_開始日, .対象_76_給付単位_日割1_終了日 + 1,
                                  .対象_76_給付単位_日割2_開始日, .対象_76_給付単位_日割2_終了日 + 1,
                                  .対象_76_給付単位_日割3_開始日, .対象_76_給付単位_日割3_終了日 + 1,
                                  .対象_76_給付単位_日割4_開始日, .対象_76_給付単位_日割4_終了日 + 1,
                                  .対象_76_給付単位_日割5_開始日, .対象_76_給付単位_日割5_終了日 + 1,
                                  .対象_76_給付単位_日割6_開始日, .対象_76_給付単位_日割6_終了日 + 1,
                                  .対象_76_給付単位_日割7_開始日, .対象_76_給付単位_日割7_終了日 + 1,
                                  .対象_76_給付単位_日割8_開始日, .対象_76_給付単位_日割8_終了日 + 1,
                                  .対象_76_給付単位_日割9_開始日, .対象_76_給付単位_日割9_終了日 + 1,
                                  .対象_76_給付単位_日割10_開始日, .対象_76_給付単位_日割10_終了日 + 1}
        End With
        For Each strs In wTgs

            ' Only days after day 1 and up to the month's last day are kept. An unset period gives
            ' 0 and 0+1=1, and both are dropped; a period ending on the last day gives last+1,
            ' which is also dropped. Duplicate days are not removed.
            If 1 < strs AndAlso strs <= fc.d日付関係.日付D_Int(m請求計算情報.請求年月_月末) Then
                Myビュー_提供票._My日割開始日リスト.Add(strs)
            End If
        Next
    End Sub
    ''' <summary> 複合型サービス(77)内の
    ''' '複合型サービス内は、訪問・通所・宿泊のどのサービスを利用の場合も、「初期加算（3月以内の時or医療時は30日以内)」「医療連携」「サ体制」「サ継3」は、一回算定（同時に複数の減算行の加算はできない）
    ''' </summary>
    Private Sub s_delete複合型サービス_医療特別指示書減算行()
        ' The plan list is the default; actual mode works on the actual list instead.
        Dim cur月間スケジュールList = m請求計算情報.DB月間プラン_リスト
        If Me.Is実績 Then
            cur月間スケジュールList = m請求計算情報.DB月間実績_リスト
        End If

        ' Candidates are the type 77 standalone reduction rows; they are gathered first so the
        ' later removal does not alter the list while it is scanned.
        Dim tgリスト As New List(Of c月間DB_データ)
        For Each cur月間sch As c月間DB_データ In cur月間スケジュールList
            With cur月間sch
                If 77 = .Intサービス種類 AndAlso
                    .Is地域密着型_7X_減算独立行 Then
                    tgリスト.Add(cur月間sch)
                End If
            End With
        Next

        Dim deleteList = New List(Of c月間DB_データ)
        For Each del月間sch In tgリスト
            Dim is減算対象 As Boolean = False

            For Each ck月間sch In cur月間スケジュールList
                With ck月間sch
                    ' The kind is read for every row, but it only matters for type 77 rows of the
                    ' candidate's office.
                    Dim cur小規模多機能サービス種別 As en.小規模多機能サービス種別 = fc.ToInt(.対象_7X_小規模多機能_サービス種別, False)
                    If 77 = .Intサービス種類 Then
                    Else
                        ' This Continue For moves to the next row of the inner scan, not to the
                        ' next candidate.
                        Continue For
                    End If

                    If del月間sch.FK_サービス事業所 = .FK_サービス事業所 Then
                        ' Only rows of kind 訪問, 複合型サービス_訪問看護, 通所 or 宿泊 can keep a candidate; rows
                        ' of other kinds are passed over.
                        If cur小規模多機能サービス種別 = en.小規模多機能サービス種別.訪問 _
                                OrElse cur小規模多機能サービス種別 = en.小規模多機能サービス種別.複合型サービス_訪問看護 Then
                        ElseIf cur小規模多機能サービス種別 = en.小規模多機能サービス種別.通所 Then
                        ElseIf cur小規模多機能サービス種別 = en.小規模多機能サービス種別.宿泊 Then
                        Else
                            Continue For
                        End If

                        ' A covering row with no split start (0) counts for the whole month, so
                        ' any candidate of the same office is kept at once.
                        If 0 < .対象_XX_日割開始日 Then
                            Dim begin = .対象_XX_日割開始日
                            ' The period ends at month end unless a later split starts. E.g. split
                            ' 1 starts on day 1 and split 2 on day 16: begin 1 gives end 15, so a
                            ' candidate starting on day 20 is not covered by this row.
                            Dim [end] = fc.d日付関係.日付D_Int(m請求計算情報.請求年月_月末)
                            Dim w月単位 = m請求計算情報._p予定または実績_月単位情報DBデータ
                            If w月単位.対象_77_給付単位_日割3_開始日 = begin Then
                            ElseIf w月単位.対象_77_給付単位_日割2_開始日 = begin Then
                                If 0 < w月単位.対象_77_給付単位_日割3_開始日 Then
                                    [end] = w月単位.対象_77_給付単位_日割3_開始日 - 1
                                Else
                                    'OK
                                End If
                            ElseIf w月単位.対象_77_給付単位_日割1_開始日 = begin Then
                                If 0 < w月単位.対象_77_給付単位_日割2_開始日 Then
                                    [end] = w月単位.対象_77_給付単位_日割2_開始日 - 1
                                Else
                                    'OK
                                End If
                            Else
                                ' When begin matches none of the three split starts, the assert
                                ' fires and end stays at month end.
                                fc._Assert(False, "医療指示書減算行削除：月単位と月間スケジュールの日割期間の矛盾あり - 日割開始日が一致しない")
                            End If

                            ' A candidate whose start day falls inside [begin, end] is kept and
                            ' the scan stops.
                            If begin <= fc.d日付関係.日付D_Int(del月間sch.サービス開始日時) AndAlso fc.d日付関係.日付D_Int(del月間sch.サービス開始日時) <= [end] Then
                                is減算対象 = True
                                Exit For
                            End If
                        Else
                            is減算対象 = True
                            Exit For
                        End If
                    End If
                End With
            Next
            ' Candidates that no row covered are queued for removal.
            If is減算対象 = False Then
                deleteList.Add(del月間sch)
            End If
        Next

        ' Removal happens only after all candidates are scanned.
        For Each del月間sch In deleteList
            cur月間スケジュールList.Remove(del月間sch)
        Next

        If Me.mView表示形式 = FCLib.en.View表示形式.提供票 Then
        End If
    End Sub

    ''' <summary> 訪問看護のサービス種別に定期巡回（訪問）を選択した場合
    '''　”看護体制強化加算、緊急時訪問看護加算”と”特別指示減算”は、同時に複数の減算行の加算はできない</summary>
    Private Sub s_delete訪問看護の定期巡回_特別指示減算行()

        ' This pass takes the combined plan-or-actual property rather than branching on Is実績.
        Dim dblCurPlanList = m請求計算情報._p予定または実績_月間DBデータ_リスト
        Dim デリートされる減算行リスト As List(Of c月間DB_データ)

        ' Candidates are the type 13 rows of kind 訪問看護特別指示減算; they are checked against the
        ' type 13 rows of kind 訪問.
        Dim tgリスト As New List(Of c月間DB_データ)
        For Each scDatas In dblCurPlanList
            With scDatas
                If .Intサービス種類 = 13 _
                    AndAlso fc.ToInt(.対象_13_サービス種別, False) = en.訪問看護_定期巡回用サービス種別.訪問看護特別指示減算 Then
                    tgリスト.Add(scDatas)
                End If
            End With
        Next

        デリートされる減算行リスト = New List(Of c月間DB_データ)
        For Each DEL_SC_DATA In tgリスト
            Dim is減算対象 As Boolean = False

            For Each chk_sc_data In dblCurPlanList
                With chk_sc_data
                    Dim cur訪問看護_定期巡回用サービス種別 As en.訪問看護_定期巡回用サービス種別 = fc.ToInt(.対象_13_サービス種別, False)
                    ' A covering row must have type 13, the same office as the candidate and kind
                    ' 訪問.
                    If .Intサービス種類 = 13 AndAlso
                        DEL_SC_DATA.FK_サービス事業所 = .FK_サービス事業所 AndAlso
                        cur訪問看護_定期巡回用サービス種別 = en.訪問看護_定期巡回用サービス種別.訪問 Then

                        ' The date test matches the type 77 pass, but it uses the type 13 split
                        ' starts from the monthly info.
                        If 0 < .対象_XX_日割開始日 Then
                            Dim begin = .対象_XX_日割開始日
                            Dim [end] = fc.d日付関係.日付D_Int(m請求計算情報.請求年月_月末)
                            Dim w月単位 = m請求計算情報._p予定または実績_月単位情報DBデータ
                            If w月単位.対象_13_給付単位_日割3_開始日 = begin Then
                            ElseIf w月単位.対象_13_給付単位_日割2_開始日 = begin Then
                                If 0 < w月単位.対象_13_給付単位_日割3_開始日 Then
                                    [end] = w月単位.対象_13_給付単位_日割3_開始日 - 1
                                Else
                                    'OK
                                End If
                            ElseIf w月単位.対象_13_給付単位_日割1_開始日 = begin Then
                                If 0 < w月単位.対象_13_給付単位_日割2_開始日 Then
                                    [end] = w月単位.対象_13_給付単位_日割2_開始日 - 1
                                Else
                                    'OK
                                End If
                            Else
                                ' When begin matches none of the three type 13 split starts, the
                                ' assert fires and end stays at month end.
                                fc._Assert(False, "特別指示減算行削除：月単位と月間スケジュールの日割期間の矛盾あり - 日割開始日が一致しない")
                            End If
                            If begin <= fc.d日付関係.日付D_Int(DEL_SC_DATA.サービス開始日時) _
                                AndAlso fc.d日付関係.日付D_Int(DEL_SC_DATA.サービス開始日時) <= [end] Then
                                is減算対象 = True
                                Exit For
                            End If
                        Else
                            is減算対象 = True
                            Exit For
                        End If
                    End If
                End With
            Next
            ' A reduction row with no covering 訪問 row for its start date is queued and then
            ' removed from the list.
            If is減算対象 = False Then
                デリートされる減算行リスト.Add(DEL_SC_DATA)
            End If
        Next

        For Each dsd In デリートされる減算行リスト
            dblCurPlanList.Remove(dsd)
        Next

    End Sub

    ''' <summary> 定期巡回　訪問看護のサービス種別がリハビリ以外の時
    ''' 通所利用）減算行を自動挿入
    ''' とならない場合に削除の処理</summary>
    Private Sub s_delete定期巡回_通所利用減算行()
        ' The plan list is the default; actual mode uses the actual list.
        Dim cur月間スケジュールList = m請求計算情報.DB月間プラン_リスト
        If Me.Is実績 Then
            cur月間スケジュールList = m請求計算情報.DB月間実績_リスト
        End If

        Dim tgリスト As New List(Of c月間DB_データ)
        For Each cur月間sch As c月間DB_データ In cur月間スケジュールList
            With cur月間sch
                ' Candidates here are the type 76 standalone reduction rows.
                If 76 = .Intサービス種類 AndAlso
                    .Is地域密着型_7X_減算独立行 Then
                    tgリスト.Add(cur月間sch)
                End If
            End With
        Next

        Dim deleteList = New List(Of c月間DB_データ)
        For Each del月間sch In tgリスト
            Dim is減算対象 As Boolean = False

            For Each ck月間sch In cur月間スケジュールList
                With ck月間sch
                    Dim cur定期巡回随時訪問介護看護サービス種別 As en.定期巡回随時訪問介護看護サービス種別 = fc.ToInt(.対象_7X_小規模多機能_サービス種別, False)
                    If 76 = .Intサービス種類 _
                        AndAlso del月間sch.FK_サービス事業所 = .FK_サービス事業所 Then
                        ' Kinds 定期巡回, 随時対応 and 随時訪問 can cover a candidate; rows of other kinds are
                        ' passed over.
                        If cur定期巡回随時訪問介護看護サービス種別 = en.定期巡回随時訪問介護看護サービス種別.定期巡回 _
                            OrElse cur定期巡回随時訪問介護看護サービス種別 = en.定期巡回随時訪問介護看護サービス種別.随時対応 Then
                        ElseIf cur定期巡回随時訪問介護看護サービス種別 = en.定期巡回随時訪問介護看護サービス種別.随時訪問 Then
                        Else
                            Continue For
                        End If

                        ' Without a split start, the row covers the whole month; otherwise the
                        ' type 76 split starts bound its period, as in the type 77 pass.
                        If 0 < .対象_XX_日割開始日 Then
                            Dim begin = .対象_XX_日割開始日
                            Dim [end] = fc.d日付関係.日付D_Int(m請求計算情報.請求年月_月末)
                            Dim w月単位 = m請求計算情報._p予定または実績_月単位情報DBデータ
                            If w月単位.対象_76_給付単位_日割3_開始日 = begin Then
                            ElseIf w月単位.対象_76_給付単位_日割2_開始日 = begin Then
                                If 0 < w月単位.対象_76_給付単位_日割3_開始日 Then
                                    [end] = w月単位.対象_76_給付単位_日割3_開始日 - 1
                                Else
                                    'OK
                                End If
                            ElseIf w月単位.対象_76_給付単位_日割1_開始日 = begin Then
                                If 0 < w月単位.対象_76_給付単位_日割2_開始日 Then
                                    [end] = w月単位.対象_76_給付単位_日割2_開始日 - 1
                                Else
                                    'OK
                                End If
                            Else
                                ' When begin matches none of the three type 76 split starts, the
                                ' assert fires and end stays at month end.
                                fc._Assert(False, "通所利用減算行削除：月単位と月間スケジュールの日割期間の矛盾あり - 日割開始日が一致しない")
                            End If

                            If begin <= fc.d日付関係.日付D_Int(del月間sch.サービス開始日時) AndAlso fc.d日付関係.日付D_Int(del月間sch.サービス開始日時) <= [end] Then
                                is減算対象 = True
                                Exit For
                            End If
                        Else
                            is減算対象 = True
                            Exit For
                        End If
                    End If
                End With
            Next
            ' Uncovered candidates are queued for removal after the scan.
            If is減算対象 = False Then
                deleteList.Add(del月間sch)
            End If
        Next

        For Each del月間sch In deleteList
            cur月間スケジュールList.Remove(del月間sch)
        Next

        ' In the delivery view, the weekly plan list is cleaned as well, using the same candidate
        ' and kind rules.
        If Me.mView表示形式 = FCLib.en.View表示形式.提供票 Then
            Dim del週間List = New List(Of c週間DB_データ)
            Dim cur週間List = New List(Of c週間DB_データ)
            ' Weekly candidates are standalone reduction rows of type 76; the rows checked against
            ' must also be type 76.
            For Each cur週間sch In m請求計算情報.DB週間プラン_リスト
                If 76 = cur週間sch.Intサービス種類 AndAlso cur週間sch.Is地域密着型_7X_減算独立行 Then
                    cur週間List.Add(cur週間sch)
                End If
            Next

            For Each del週間sch In cur週間List
                Dim is減算対象 As Boolean = False

                ' Weekly rows have no date test: any same-office type 76 row of a covering kind
                ' keeps the candidate.
                For Each ck週間sch In m請求計算情報.DB週間プラン_リスト
                    With ck週間sch
                        Dim cur定期巡回随時訪問介護看護サービス種別 As en.定期巡回随時訪問介護看護サービス種別 = fc.ToInt(.対象_7X_小規模多機能_サービス種別, False)
                        If 76 = .Intサービス種類 _
                            AndAlso del週間sch.FK_サービス事業所 = .FK_サービス事業所 Then
                            If cur定期巡回随時訪問介護看護サービス種別 = en.定期巡回随時訪問介護看護サービス種別.定期巡回 _
                                OrElse cur定期巡回随時訪問介護看護サービス種別 = en.定期巡回随時訪問介護看護サービス種別.随時対応 Then
                            ElseIf cur定期巡回随時訪問介護看護サービス種別 = en.定期巡回随時訪問介護看護サービス種別.随時訪問 Then
                            Else
                                Continue For
                            End If

                            '抑制済のスケジュールに減算行が存在する場合は削除OK 2017/03/16
                            is減算対象 = True
                            Exit For
                        End If
                    End With
                Next
                If is減算対象 = False Then
                    del週間List.Add(del週間sch)
                End If
            Next


            ' Removal from the weekly plan list happens after all weekly candidates are scanned.
            For Each del週間sch In del週間List
                m請求計算情報.DB週間プラン_リスト.Remove(del週間sch)
            Next
        End If
    End Sub

    ''' <summary>
    ''' 減算行　初期加算行のFK_事業所の変更書き込み
    ''' </summary>
    Private Sub s_change減算行や初期加算行のFK_事業所(
     ByVal i変更直前のFK_事業所 As String,
     ByVal i変更後FK_事業所 As String,
     ByVal i日割_開始日付 As Integer,
     ByVal i日割_終了日付 As Integer)

        ' Plan rows are changed by default; in actual mode, actual rows are changed instead.
        Dim cur月間スケジュールList = m請求計算情報.DB月間プラン_リスト
        If Me.Is実績 Then
            cur月間スケジュールList = m請求計算情報.DB月間実績_リスト
        End If

        For Each cur月間sch As c月間DB_データ In cur月間スケジュールList
            ' Only rows that still carry the old office key are touched.
            If i変更直前のFK_事業所 = cur月間sch.FK_サービス事業所 Then
                If cur月間sch.Is地域密着型_7X_減算独立行 Then
                    ' Reduction rows move only when their split start and end equal the given
                    ' period, so rows for another period of the same office keep the old key.
                    If i日割_開始日付 = cur月間sch.対象_XX_日割開始日 _
                        AndAlso i日割_終了日付 = cur月間sch.対象_XX_日割終了日 Then
                        cur月間sch.FK_サービス事業所 = i変更後FK_事業所
                    End If
                ElseIf cur月間sch.Is地域密着型_7X_初期加算行 Then
                    cur月間sch.FK_サービス事業所 = i変更後FK_事業所
                End If
            End If
        Next
    End Sub

    Private Sub set負担割合(
        当月 As Date)

        With クライアントForm
            ' With no selected user, the label shows the ratio as blank.
            If mFirstCare_共通情報.Selected利用者Key IsNot Nothing Then

                Dim cash = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
                Dim hoken As cCashHokensyo = cash.GetHokensyoInf(当月, False, "")

                Dim iryou_list As List(Of cデータ_利用者_医療保険_被保) = cash.GetHokensyoInf_IryoN(当月)
                Dim iryou As cデータ_利用者_医療保険_被保 = Nothing
                ' Only the first medical insurance entry is used; with none, Nothing is passed on.
                If iryou_list.Count > 0 Then

                    iryou = iryou_list.Item(0)
                End If

                ' PadLeft keeps the ratio two characters wide, e.g. "1" becomes " 1".
                .lbl負担割合.Text = "(介護 利用者負担割合：" & c利用者_一覧.getSiteikyufuSeigen_Futanritu(cash, hoken, iryou, 当月).PadLeft(2, " "c) & "割)"

            Else
                .lbl負担割合.Text = "(介護 利用者負担割合：  割)"
            End If

            ' The screen's own label mirrors the form label's text.
            Me.mlbl負担割合.Text = .lbl負担割合.Text
        End With
    End Sub

    Private Sub クライアントForm_区分支給限度額変更_Click(sender As Object, e As EventArgs) Handles クライアントForm.区分支給限度額変更_Click
        ' With no schedule rows for the current mode, the dialog is never shown.
        If If(Me.Is実績, Me.m請求計算情報.DB月間実績_リスト, Me.m請求計算情報.DB月間プラン_リスト).Count = 0 Then
            MsgBox("スケジュールが存在しないので、設定できません。")
            Exit Sub
        End If

        Dim dlgFc_newDataOrOldDataUse As New dlg区分支給限度額変更(propSelected_対象年月_年月日)

        With dlgFc_newDataOrOldDataUse
            .Text = m請求計算情報.保険証情報.create区分支給限度額btnText()

            .現在の要介護度 = m請求計算情報.保険証情報.月内_最高要介護度

            ' The dialog opens with the current limit taken from the plan or actual monthly info.
            .区分支給限度額 = IIf(Me.Isプラン,
                                  Me.m請求計算情報.DB月単位情報_プラン.区分支給限度基準額,
                                  Me.m請求計算情報.DB月単位情報_実績.区分支給限度基準額)
            ' Cancel leaves the limit and the management rows unchanged.
            If .ShowDialog(クライアントForm) = DialogResult.Cancel Then
                Exit Sub
            End If
        End With
        Dim 定率定額超過自動解除List As List(Of c単位数管理DB_データ)

        ' The new limit is written to the monthly info of the current mode, and the matching
        ' management list is picked for the reset below.
        If Isプラン Then
            Me.m請求計算情報.DB月単位情報_プラン.区分支給限度基準額 = dlgFc_newDataOrOldDataUse.区分支給限度額
            定率定額超過自動解除List = Me.m請求計算情報.DB単位数管理プラン_リスト
        Else
            Me.m請求計算情報.DB月単位情報_実績.区分支給限度基準額 = dlgFc_newDataOrOldDataUse.区分支給限度額
            定率定額超過自動解除List = Me.m請求計算情報.DB単位数管理実績_リスト
        End If

        Dim del定額定率超過List = New List(Of c単位数管理DB_データ)
        ' Over-limit resets apply only in 居宅支援モード.
        If fc.Is居宅支援モード Then

            Dim result_list単位数管理_xxdata = From d In 定率定額超過自動解除List
                Where d.Is定率定額サービス
            If result_list単位数管理_xxdata IsNot Nothing Then
                For Each cur単位数管理 In result_list単位数管理_xxdata
                    Dim cur総合事業加算マスタ = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(cur単位数管理.証記載保険者番号, cur単位数管理.適用開始年月, Mid(cur単位数管理.サービス種類コード, 1, 2), cur単位数管理.サービスコード)
                    ' A fixed-rate or fixed-amount row qualifies when its master exists, its limit
                    ' category is not 3 and its over-limit count is positive. Its count is then
                    ' reset to 0, and the row is remembered for the check after recalculation.
                    If cur総合事業加算マスタ IsNot Nothing _
                        AndAlso fc.ToInt(cur総合事業加算マスタ.支給限度額対象区分, False) <> 3 _
                        AndAlso 0 < cur単位数管理.総合事業_独自定率定額_管理外超過回数 Then
                        del定額定率超過List.Add(cur単位数管理)
                        cur単位数管理.総合事業_独自定率定額_管理外超過回数 = 0
                    End If
                Next
            End If
        End If
        ' Recalculation and redraw run before the check below, so the check reads the management
        ' rows as they stand afterwards.
        refresh画面表示()

        If fc.Is居宅支援モード Then
            Dim target月間List As List(Of c月間DB_データ)
            Dim target単位数管理All As List(Of c単位数管理DB_データ)
            If Me.Isプラン Then
                target月間List = Me.m請求計算情報.DB月間プラン_リスト
            Else
                target月間List = Me.m請求計算情報.DB月間実績_リスト
            End If
            target単位数管理All = del定額定率超過List

            If target単位数管理All IsNot Nothing Then
                For Each target単位数管理 In target単位数管理All
                    Dim 表示給付初日AND自費返還AND超過日数canUse As Boolean = False
                    ' The key is the service code followed by the year-month integer; month rows
                    ' are matched when their option code equals this key exactly.
                    Dim target_sckey As String = target単位数管理.サービスコード & fc.d日付関係.西暦YM_Int(target単位数管理.適用開始年月).ToString
                    Dim list対象月間データ = From d
                        In target月間List
                        Where d.対象_総合事業_オプションサービスコード = target_sckey
                    If list対象月間データ IsNot Nothing Then
                        If list対象月間データ.Count() > 0 Then


                            For Each target月間 In list対象月間データ
                                ' This looks for management rows with the same service code whose
                                ' start month is not after the row's billing start. Where uses
                                ' And, so both conditions are always evaluated.
                                Dim resultお得な非課税_List = From d
                                    In 定率定額超過自動解除List
                                    Where d.サービスコード = target単位数管理.サービスコード _
                                        And 適用開始年月_is_less_equal(target月間.サービス_給付額開始日時, d.適用開始年月)

                                ' A flag is set when exactly one such row exists and it has
                                ' positive 自費分振分け単位数; Exit For then leaves the month-row loop.
                                If resultお得な非課税_List IsNot Nothing AndAlso resultお得な非課税_List.Count() = 1 _
                                    AndAlso resultお得な非課税_List(0).自費分振分け単位数 > 0 Then
                                    表示給付初日AND自費返還AND超過日数canUse = True
                                    Exit For

                                End If
                                ' The option code holds "/"-separated items, each a 4-character
                                ' service code followed by 6 characters of yyyyMM. Empty items and
                                ' the row's own code are skipped.
                                Dim scKeys = Split(target月間.対象_総合事業_オプションサービスコード, "/")
                                For Each key_item_sc_YM As String In scKeys
                                    If "" = key_item_sc_YM Then Continue For
                                    If target単位数管理.サービスコード = Mid(key_item_sc_YM, 1, 4) Then Continue For
                                    Dim target_sc As String = Mid(key_item_sc_YM, 1, 4)
                                    Dim 期間 As String = Mid(key_item_sc_YM, 5, 6)
                                    Dim 適用開始年月 = New Date()

                                    ' Characters 5 to 10 become yyyy/MM/01 for parsing; items that
                                    ' fail to parse are ignored.
                                    If DateJp.TryParse(Mid(期間, 1, 4) & "/" & Mid(期間, 5, 2) & "/" & "01", 適用開始年月) Then
                                        Dim resultお得な非課税_List_depend_Opt = From d
                                            In 定率定額超過自動解除List
                                            Where d.サービスコード = target_sc _
                                                And 適用開始年月_is_less_equal(適用開始年月, d.適用開始年月)
                                        If resultお得な非課税_List_depend_Opt IsNot Nothing AndAlso resultお得な非課税_List_depend_Opt.Count() = 1 _
                                            AndAlso resultお得な非課税_List_depend_Opt(0).自費分振分け単位数 > 0 Then

                                            表示給付初日AND自費返還AND超過日数canUse = True
                                            ' This Exit For only leaves the loop over option
                                            ' items; the month-row loop continues, and the flag
                                            ' stays True.
                                            Exit For

                                        End If
                                    End If
                                Next
                            Next
                            ' The first flagged row shows the message and ends the handler, so
                            ' later reset rows are not checked. The new limit and the resets stay
                            ' applied.
                            If 表示給付初日AND自費返還AND超過日数canUse = True Then
                                MsgBox("定率・定額の＜区分支給限度額管理対象外＞超過の設定を見直してください。", vbOKOnly, "上乗せサービス")
                                Exit Sub
                            End If
                        End If
                    End If
                Next
            End If
        End If

    End Sub
    Private Sub refresh画面表示()

        ' The need-flag for the current mode is set before calc請求計算, which marks which side needs
        ' recalculating.
        If Me.Isプラン Then
            Me.mIsNeed請求計算_プラン = True
        Else
            Me.mIsNeed請求計算_実績 = True
        End If

        Me.calc請求計算(True)

        ' The view is flagged for refresh and redrawn, and IsUpdate then marks the screen as
        ' having unsaved changes.
        Me.mIsNeedRefreshView = True
        Me.dispViewMain()

        Me.IsUpdate = True
    End Sub

    Private ReadOnly Property プランまたは実績_画面から判定() As FCLib.en.プランまたは実績
        Get

            ' The mode is derived only from Isプラン; anything else counts as 実績.
            If Isプラン Then
                Return FCLib.en.プランまたは実績.プラン
            Else
                Return FCLib.en.プランまたは実績.実績
            End If

        End Get
    End Property

    ''' <summary>
    ''' True when the management row's 適用開始年月 (second argument) falls in or before the month of the first
    ''' argument; only year and month are compared.
    ''' </summary>
    Private Shared Function 適用開始年月_is_less_equal(ByVal i基準日時 As Date, ByVal i適用開始年月 As Date) As Boolean
        Return Format(i適用開始年月, "yyyyMM") <= Format(i基準日時, "yyyyMM")
    End Function

    ''' <param name="isJigyoTaiysyo">総合事業で使っています。　当り前だけど</param>
    Private Function is事業対象者_作成不可スケジュール(
        ByVal serviceNo As String,
        ByVal isJigyoTaiysyo As Boolean,
        ByVal canIryoCreate As Boolean,
        ByVal _p吹き出し_訪問看護_サービス別 As c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別) As Boolean

        ' Branches are tested in order. Input matching none of them falls through to the Boolean
        ' default False.
        If False = isJigyoTaiysyo Then
            Return False

        ElseIf Left(serviceNo, 2) = "99" Then
            Return False

        ElseIf Left(serviceNo, 1) <> "A" _
            AndAlso Left(serviceNo, 2) <> "13" _
            AndAlso False = canIryoCreate Then
            Return True

        ElseIf Left(serviceNo, 2) = "13" _
            AndAlso _p吹き出し_訪問看護_サービス別 = c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.介護保険用 Then
            Return True
        Else

        End If
    End Function
    Private Function Is_Term_78(
    ByVal 対象年月 As Date) As Boolean
        ' サービス開始年月_78 is parsed again on every call.
        Dim w訪看_サービス開始年月 As Date = DateJp.Parse(サービス開始年月_78)

        Dim result = Date.Compare(対象年月, w訪看_サービス開始年月)
        ' Only a target month earlier than the start gives False; the same month or a later one
        ' gives True.
        If -1 = result Then
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub クライアントForm_btn締め一括削除_Click(sender As Object, e As EventArgs) Handles クライアントForm.btn締め一括削除_Click
        ' A user and a year-month must both be selected before the dialog opens.
        If String.IsNullOrEmpty(m利用者リスト.mClick利用者_内部キー) Then
            MsgBox("一括削除対象の利用者を選択してください。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim 対象年月 = Me.Get選択年月
        If 対象年月 = Date.MinValue Then
            MsgBox("一括削除対象の年月を選択してください。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' An enabled save button is taken to mean unsaved edits, so bulk deletion is refused until
        ' they are saved.
        If Me.クライアントForm.btn保存.Enabled Then
            MsgBox("編集中の状態で一括削除は行えません。" & vbCrLf &
                   "保存を行ってから再度クリックしてください。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim dlg = New dlg締めの一括削除()
        dlg._選択年月 = 対象年月
        dlg.ShowDialog()
        ' The screen is restarted only when the dialog reports a change; the dialog is disposed
        ' either way.
        If dlg._IsReflesh Then
            クライアントForm_Myプログラム開始()
        End If
        dlg.Dispose()
        dlg = Nothing
    End Sub

    Private Sub InitBtn締め一括削除()
        If Me.クライアントForm Is Nothing Then Exit Sub
        ' The button is shown only in actual mode while in 提供モード, and only with a selected
        ' year-month.
        If Not Me.Is実績 OrElse Not Is提供モード Then
            クライアントForm.btn締め一括削除.Visible = False
            Exit Sub
        End If

        Dim 対象年月 = Me.Get選択年月
        If 対象年月 = Date.MinValue Then
            クライアントForm.btn締め一括削除.Visible = False
            Exit Sub
        End If

        ' The dialog is created only to fill its service combo. The button stays visible when the
        ' combo holds more than one item.
        Dim dlg = New dlg締めの一括削除()
        dlg._選択年月 = 対象年月
        dlg.InitCmbサービス()

        クライアントForm.btn締め一括削除.Visible = (1 < dlg.cmbサービス.Items.Count)
        dlg = Nothing


    End Sub

#End Region
End Class
