' A dialog where the user ticks visit records and then, in one run, either marks them confirmed or
' clears that confirmation. It updates both the ファーストケア monthly record table and the linked
' アサインPro visit table. The caller sets mIs一括確認, mIs日付別, 対象年月日 and 表示利用者_リスト before showing it;
' Load calls initControls, which calls loadData to build one checkable row per record. Each
' checkbox click passes through ValidateListItem and is選択可能データ and then recounts the selection,
' and the three helper buttons change checks and reuse the same recount. OK_Button_Click checks
' the counts through isDataOK, collects the keys of the checked rows and runs the updates.
Option Explicit On

Imports FirstCareV5.my一覧SelectList


Public Class dlgAS実績_一括設定

    ''' <summary>
    ''' Chooses the mode: True for bulk confirm, False for bulk release. It decides which rows are
    ''' selectable, the title and label texts, and which updates OK runs.
    ''' </summary>
    Public mIs一括確認 As Boolean
    ''' <summary>
    ''' Shown as a full date when mIs日付別 is True and as year and month otherwise; it is also the
    ''' date used to look up each user's insurance info in loadData.
    ''' </summary>
    Public 対象年月日 As Date
    ''' <summary>
    ''' Rows to show. List items are added in this order, and ValidateListItem relies on a list
    ''' index pointing at the same record here.
    ''' </summary>
    Public 表示利用者_リスト As New List(Of cアサインPro実績.cアサインPro実績_訪問実績DataSet)
    ''' <summary>
    ''' True shows one date with a user name per row; False shows one selected user with a date per
    ''' row.
    ''' </summary>
    Public mIs日付別 As Boolean

    Public タイトル_氏名 As String = ""

    ''' <summary>
    ''' Number of checked rows, recomputed on every recount; isDataOK refuses to run when it is 0.
    ''' </summary>
    Private m選択対象件数 As Integer
    ''' <summary>
    ''' Rows the current mode cannot act on, counted once while loadData builds the list.
    ''' </summary>
    Private m選択不可件数 As Integer = 0
    ''' <summary>
    ''' Rows that were selectable when the list was built; 最初に戻す restores checks from it.
    ''' </summary>
    Private m初期表示チェック済み利用者リスト As New List(Of cアサインPro実績.cアサインPro実績_訪問実績DataSet)

    ''' <summary>
    ''' アサインPro訪問実績データのファーストケア下書き行を、
    ''' 確認済し(フラグ付与)とする場合のキーリスト
    ''' </summary>
    ''' <remarks></remarks>
    Private m確認済付与_実績情報リスト As New List(Of cアサインPro実績.cアサインPro実績_訪問実績DataSet)
    ''' <summary>
    ''' アサインPro keys of every checked row, including 医療 rows that are left out of the list above.
    ''' </summary>
    Private m確認済付与_AP更新キー_リスト As New List(Of String)

    ''' <summary>
    ''' 確認済解除する場合の、ファーストケア実績レコードキー
    ''' </summary>
    ''' <remarks></remarks>
    Private m確認済削除_実績キー_リスト As New List(Of String)

    ''' <summary>
    ''' 確認済解除する場合の、アサインPro訪問実績レコードキー
    ''' </summary>
    ''' <remarks></remarks>
    Private m確認済削除_AP更新キー_リスト As New List(Of String)

    ''' <summary>
    ''' Runs only when isDataOK passes and the user answers Yes. In either mode it first matches
    ''' each list item to its record by key, then updates the ファーストケア table for non-医療 rows and the
    ''' アサインPro table for all checked rows.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        If Not isDataOK() Then
            Exit Sub
        Else
            Dim strActName As String = If(mIs一括確認, "一括確認", "一括解除")

            Dim dbpt As FCLib.cAdo

            If Microsoft.VisualBasic.MsgBox(String.Format("{0}を実施しますか？", strActName), MsgBoxStyle.YesNo) = vbNo Then
                '確認メッセージで「いいえ」の場合（終了）
                Exit Sub
            End If

            If mIs一括確認 Then
                '一括確認
                '-------------------------------------------------------------
                '確認済付与データの選別
                '-------------------------------------------------------------
                For Each li In My一覧SelectList1.Items
                    For Each aas実績 In 表示利用者_リスト
                        ' Items carry the 実績更新キー as their inner key; Exit For stops at the first
                        ' record with that key.
                        If li.内部キー = aas実績.実績更新キー Then
                            If li.IsChecked Then
                                ' 医療 rows get no ファーストケア update, but their アサインPro key is still
                                ' collected below.
                                If Not aas実績.ファーストケア実績_サービス種類.Equals("医療") Then
                                    m確認済付与_実績情報リスト.Add(aas実績)
                                End If
                                m確認済付与_AP更新キー_リスト.Add(aas実績.AP_更新キー)
                            End If
                            Exit For
                        End If
                    Next
                Next

                '-------------------------------------------------------------
                '対象ファーストケア実績の「確認済フラグ」を付与します
                '-------------------------------------------------------------
                dbpt = FCLib.fc.AdoObj_Upd
                If m確認済付与_実績情報リスト.Count > 0 Then
                    For Each r As cアサインPro実績.cアサインPro実績_訪問実績DataSet In m確認済付与_実績情報リスト
                        Dim strSQL As String

                        ' Quotes inside the key are doubled so it stays one SQL string literal; a
                        ' Nothing key is turned into text first so Replace can run.
                        strSQL = String.Format("更新キー = '{0}'", If(r.実績更新キー, "").Replace("'", "''"))
                        ' Each record is updated on its own: the row matched by the condition is
                        ' opened, the four staff IDs and the flag 1 are set, then it is written
                        ' back.
                        dbpt.GetRs_Update("T_実績管理_居宅_月間", strSQL)

                        dbpt.SetString("担当者_ID1", r.担当者ID1)
                        dbpt.SetString("担当者_ID2", r.担当者ID2)
                        dbpt.SetString("担当者_ID3", r.担当者ID3)
                        dbpt.SetString("担当者_ID4", r.担当者ID4)

                        dbpt.SetString("アサインPro実績_確認済フラグ", "1")

                        dbpt.Update()
                    Next
                End If

                '確認済フラグ付与対象のアサインPro訪問実績の「責任者の確認」状態を「済」とする
                If m確認済付与_AP更新キー_リスト.Count > 0 Then
                    ' Keys are joined with Or, e.g. keys A and B give AP_更新キー = 'A' Or AP_更新キー =
                    ' 'B'. The parentheses below keep that whole Or group under the AND on
                    ' レコード削除情報, so rows carrying deletion info are not touched.
                    Dim sb As New System.Text.StringBuilder
                    For Each strキー As String In m確認済付与_AP更新キー_リスト
                        If sb.Length > 0 Then sb.Append(" Or ")
                        sb.Append(String.Format("AP_更新キー = '{0}'", If(strキー, "").Replace("'", "''")))
                    Next

                    dbpt.ExecCmd(String.Format("UPDATE [T_AP_訪問実績] SET [責任者の確認] = '済' WHERE [レコード削除情報] IS NULL " & _
                                                "AND ({0})", sb.ToString), False)
                End If

            Else
                '一括解除

                For Each li In My一覧SelectList1.Items
                    For Each aas実績 In 表示利用者_リスト
                        If li.内部キー = aas実績.実績更新キー Then
                            If li.IsChecked Then
                                ' Same selection as in confirm mode, but only keys are kept, since
                                ' release needs no per-record values.
                                If Not aas実績.ファーストケア実績_サービス種類.Equals("医療") Then
                                    m確認済削除_実績キー_リスト.Add(aas実績.実績更新キー)
                                End If
                                m確認済削除_AP更新キー_リスト.Add(aas実績.AP_更新キー)
                            End If
                            Exit For
                        End If
                    Next
                Next

                '-------------------------------------------------------------
                '対象ファーストケア実績の「確認済フラグ」を解除し、
                '付与されていた「担当者ID1～4」の情報を削除します
                '-------------------------------------------------------------
                dbpt = FCLib.fc.AdoObj_Upd
                ' Release uses one statement: the key conditions are Or-joined as in confirm mode,
                ' and the staff IDs and the flag are set to NULL together.
                If m確認済削除_実績キー_リスト.Count > 0 Then
                    Dim sb As New System.Text.StringBuilder
                    For Each strキー As String In m確認済削除_実績キー_リスト
                        If sb.Length > 0 Then sb.Append(" Or ")
                        sb.Append(String.Format("更新キー = '{0}'", If(strキー, "").Replace("'", "''")))
                    Next

                    Dim sb更新内容 As New System.Text.StringBuilder
                    sb更新内容.Append("[担当者_ID1] = NULL, ")
                    sb更新内容.Append("[担当者_ID2] = NULL, ")
                    sb更新内容.Append("[担当者_ID3] = NULL, ")
                    sb更新内容.Append("[担当者_ID4] = NULL, ")
                    sb更新内容.Append("[アサインPro実績_確認済フラグ] = NULL")

                    ' {0} is the table, {2} the SET list and {1} the Or-joined key conditions.
                    dbpt.ExecCmd(String.Format("UPDATE {0} SET {2} WHERE [レコード削除情報] IS NULL " & _
                                                "AND ({1})",
                                                "T_実績管理_居宅_月間", sb.ToString, sb更新内容.ToString), False)
                End If

                '確認済フラグ消去対象のアサインPro訪問実績の「責任者の確認」状態を解除する
                If m確認済削除_AP更新キー_リスト.Count > 0 Then
                    Dim sb As New System.Text.StringBuilder
                    For Each strキー As String In m確認済削除_AP更新キー_リスト
                        If sb.Length > 0 Then sb.Append(" Or ")
                        sb.Append(String.Format("AP_更新キー = '{0}'", If(strキー, "").Replace("'", "''")))
                    Next

                    ' Sets 責任者の確認 back to NULL for the same undeleted アサインPro rows.
                    dbpt.ExecCmd(String.Format("UPDATE [T_AP_訪問実績] SET [責任者の確認] = NULL WHERE [レコード削除情報] IS NULL " & _
                                                "AND ({0})", sb.ToString), False)
                End If
            End If

            Microsoft.VisualBasic.MsgBox(String.Format("{0}が完了しました。", strActName))
        End If

        ' Reached only after the updates and the completion message, because every earlier path
        ' exits the sub.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Two checks in order. First it checks whether any row is selectable at all: e.g. 5 rows that
    ''' are all already 済 in confirm mode give 5 = 5 and the no-targets message, and an empty list
    ''' gives 0 = 0 with the same message. Otherwise it checks that at least one row is checked.
    ''' </summary>
    Private Function isDataOK() As Boolean

        If m選択不可件数 = Me.My一覧SelectList1.List.Count Then

            Dim strActName As String = If(mIs一括確認, "一括確認", "一括解除")

            Microsoft.VisualBasic.MsgBox(String.Format("{0}対象が1件も存在しないため実施できません。", strActName), MsgBoxStyle.Exclamation)

            Return False

        ElseIf 0 = m選択対象件数 Then
            Microsoft.VisualBasic.MsgBox("1件以上選択してください。", MsgBoxStyle.Exclamation)
            Return False
        End If

        Return True

    End Function


    ''' <summary>
    ''' Called for a clicked row. If the row is checked but the mode cannot act on it, the check is
    ''' undone, the list redrawn and False returned, so the caller skips the recount. Unchecked rows
    ''' always pass.
    ''' </summary>
    Private Function ValidateListItem(ByVal index As Integer) As Boolean
        Dim Msg As String

        If Me.My一覧SelectList1.List(index).IsChecked Then
            Dim s As cアサインPro実績.cアサインPro実績_訪問実績DataSet = 表示利用者_リスト(index)

            Msg = Nothing

            If Not is選択可能データ(s) Then

                Me.My一覧SelectList1.List(index).IsChecked = False

                Me.My一覧SelectList1.Refresh()
                Return False

            End If

        End If

        Return True
    End Function

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the controls and rows when the dialog opens, so the caller's public fields must
    ''' already be set.
    ''' </summary>
    Private Sub dlgAS実績_責任者の確認_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        initControls()
    End Sub

    ''' <summary>
    ''' Sets texts by mode and by layout, then creates the checkboxes before loadData fills the
    ''' rows.
    ''' </summary>
    Private Sub initControls()

        With Me
            If Me.mIs一括確認 Then
                .Text &= "一括確認"
            Else
                .Text &= "一括解除"

                '操作説明の文言変更
                .lbl操作説明.Text = "※ファーストケア実績の「確認状態」「担当職員」を一括でクリアします。"

                .lbl操作説明2.Visible = False
                .lbl操作説明3.Visible = False

            End If

            If mIs日付別 Then
                ' 和暦 formatting: full date for the per-date layout, year and month in the other
                ' branch.
                Me.lbl対象年月日.Text = FCLib.fc.d日付関係.和暦YMD(対象年月日, False)
                Me.lbl利用者名.Visible = False
                Me.lbl見出し.Text = "利用者名"
            Else
                Me.lbl対象年月日.Text = FCLib.fc.d日付関係.和暦YM(対象年月日, False)
                Me.lbl利用者名.Visible = True

                ' In the per-user layout the name comes from the currently selected user, not from
                ' the rows.
                Dim cr As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
                Me.lbl利用者名.Text = "利用者名：" & cr.simei

                Me.lbl見出し.Text = "月日"

            End If

            .My一覧SelectList1._CheckBox_X = 1

            .My一覧SelectList1._CreateCheckBox()

            '件数ラベルの表示文言をクリアする
            .lbl件数.Text = ""

        End With

        loadData()

    End Sub
    ''' <summary>
    ''' Builds one list row per record, with each column placed at the Left of its header label so
    ''' the rows line up under the headings.
    ''' </summary>
    Private Sub loadData()

        m初期表示チェック済み利用者リスト = New List(Of cアサインPro実績.cアサインPro実績_訪問実績DataSet)

        With Me.My一覧SelectList1

            'List内の項目によって文字色を変える場合、
            'ValueChagedで文字色変更するとオーナードローの働き的に、
            'リストの表示（変更される文字色）が遅れるので、
            'ListBound前に色変えて登録させてる

            .Isチェックされたら選択行とみなす = True

            Dim cl As System.Drawing.Color = Drawing.Color.Black

            '--------------------------------------------------------
            '追加を一旦停止
            '--------------------------------------------------------
            .BeginUpdate()

            Dim nLeft As Integer

            Dim canWork As Boolean

            For Each vi In 表示利用者_リスト
                Dim li As c一覧ComboData
                Dim c As System.Drawing.Color
                Dim cht As cCashHokensyo
                Dim cr As cCashRiyosya

                nLeft = 20
                canWork = False
                ' The selectable flag is passed into the item and also decides whether the record
                ' joins the initial list or the unselectable count.
                canWork = is選択可能データ(vi)

                If canWork Then
                    m初期表示チェック済み利用者リスト.Add(vi)
                Else
                    Me.m選択不可件数 += 1
                End If

                '--------------------------------------------------------
                '一覧の人数１件分の設定
                '--------------------------------------------------------
                li = New c一覧ComboData(canWork, "", "", vi.実績更新キー)

                li._MyAddItem("", True, cl, nLeft)

                '確認
                nLeft = Me.lbl確認.Left
                li._MyAddItem(vi.ファーストケア実績_確認, False, cl, nLeft)

                nLeft = Me.lbl見出し.Left
                If mIs日付別 Then

                    cr = mCashManager.Get利用者情報(vi.利用者キー)

                    '介護保険情報を取得する
                    cht = cr.GetHokensyoInf(Me.対象年月日, False, "")

                    ' Red marks a user with no insurance info or no insured number for 対象年月日;
                    ' preventive or 事業対象 users get the color set in PropIni; everyone else is
                    ' black.
                    If cht Is Nothing OrElse cht.HihoNo = "" Then
                        c = Drawing.Color.Red
                    ElseIf cht.IsYobo OrElse cht.IsJigyoTaisyo Then
                        c = FCLib.PropIni.Get介護予防_文字色
                    Else
                        c = Drawing.Color.Black
                    End If

                    ' Names are cut to 13 half-width characters to fit the column; the service
                    ' name below is cut to 20.
                    li._MyAddItem(FCLib.fc.s文字関係.Mid_半角文字数指定(vi.利用者名, 13, True), True, c, nLeft)

                Else

                    li._MyAddItem(vi.月日, False, cl, nLeft)

                End If

                '開始終了時間
                nLeft = Me.lbl開始終了時間.Left
                li._MyAddItem(vi.ファーストケア実績_開始終了時間, False, cl, nLeft)

                'サービス種類
                nLeft = Me.lblサービス種類.Left
                li._MyAddItem(vi.ファーストケア実績_サービス種類, False, cl, nLeft)

                '介護保険サービス名称
                nLeft = Me.lblサービス名称.Left
                li._MyAddItem(FCLib.fc.s文字関係.Mid_半角文字数指定(vi.ファーストケア実績_介護保険サービス名称, 20, True), _
                              False, cl, nLeft)

                '訪問実績
                nLeft = Me.lblAS実績.Left
                li._MyAddItem(vi.アサインPro訪問実績_開始終了時間, False, cl, nLeft)

                '実績差分
                '背景グレーのため、+20とした
                nLeft = Me.lbl実績差分.Left + 20
                li._MyAddItem(vi.実績差分, False, cl, nLeft)

                .Items.Add(li)

            Next vi

            .EndUpdate()

            ' Index -1 skips validation and only recounts, so lbl件数 shows the initial checks.
            My一覧SelectList1_MyCheckBoxClick(-1, Nothing)

        End With

    End Sub

    ''' <summary>
    ''' Handles each checkbox click and is also called with -1 after bulk changes. It recounts all
    ''' items and writes, e.g., 3件 / 全 5件 when 3 of 5 are checked.
    ''' </summary>
    Private Sub My一覧SelectList1_MyCheckBoxClick(ByVal Index As Integer, ByRef obj As FCLib.c一覧ComboData) Handles My一覧SelectList1._MyCheckBoxClick
        If 0 <= Index Then
            If Not ValidateListItem(Index) Then
                Exit Sub
            End If
        End If

        m選択対象件数 = 0

        Dim cnt_False As Integer = 0

        With Me.My一覧SelectList1
            For Each chk In .Items
                If chk.IsChecked Then
                    m選択対象件数 += 1
                Else
                    cnt_False += 1
                End If
            Next
            Me.lbl件数.Text = String.Format("{0}件 / 全 {1}件", m選択対象件数, .Items.Count)
        End With

    End Sub

    ''' <summary>
    ''' Unchecks every row after a Yes, then redraws and recounts.
    ''' </summary>
    Private Sub btnチェックをはずすClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnチェックをはずす.Click

        If Microsoft.VisualBasic.MsgBox("全件のチェックをはずしますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        For Each li In Me.My一覧SelectList1.Items
            li.IsChecked = False
        Next

        Me.My一覧SelectList1.Refresh()

        My一覧SelectList1_MyCheckBoxClick(-1, Nothing)

    End Sub

    ''' <summary>
    ''' Sets each row's check back to whether its key was selectable when loadData ran, discarding
    ''' manual changes.
    ''' </summary>
    Private Sub btn最初に戻すClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn最初に戻す.Click
        If Microsoft.VisualBasic.MsgBox("最初の選択状態に戻しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim canWork As Boolean

        For Each li In Me.My一覧SelectList1.Items
            canWork = False

            For Each vi In Me.m初期表示チェック済み利用者リスト
                If li.内部キー = vi.実績更新キー Then
                    canWork = True
                    Exit For
                End If
            Next

            li.IsChecked = canWork

        Next

        Me.My一覧SelectList1.Refresh()

        My一覧SelectList1_MyCheckBoxClick(-1, Nothing)
    End Sub

    ''' <summary>
    ''' Only rows that are already checked are looked at: those whose record shows 実績差分 有 are
    ''' unchecked, and the others keep their state.
    ''' </summary>
    Private Sub btnチェックをはずす_差分有Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnチェックをはずす_差分有.Click
        If Microsoft.VisualBasic.MsgBox("実績差分有についてのみチェックをはずしますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        For Each li In Me.My一覧SelectList1.Items
            If Not li.IsChecked Then
                Continue For
            End If

            For Each vi In Me.表示利用者_リスト
                If li.内部キー = vi.実績更新キー Then

                    If vi.実績差分 = "有" Then
                        li.IsChecked = False
                    End If

                    Exit For
                End If
            Next
        Next

        Me.My一覧SelectList1.Refresh()

        My一覧SelectList1_MyCheckBoxClick(-1, Nothing)

    End Sub


    ''' <summary>
    ''' Used both when rows are built and on each click, so a row can be checked only when the mode
    ''' can act on it. Confirm needs a state other than 済, and release needs 済.
    ''' </summary>
    Private Function is選択可能データ(ByVal item As cアサインPro実績.cアサインPro実績_訪問実績DataSet) As Boolean
        Dim rtn As Boolean = False
        If mIs一括確認 Then
            '一括確認の場合
            '　実績の「確認状態」が既に「済」の場合は、選択できないアイテムとする
            If item.ファーストケア実績_確認 <> "済" Then
                rtn = True
            End If
        Else
            '一括解除の場合
            '　実績の「確認状態」が「済」でない場合は、選択できないアイテムとする
            If item.ファーストケア実績_確認 = "済" Then
                rtn = True
            End If

        End If
        Return rtn
    End Function
End Class
