' Lays out and handles the service-type icons on the business-office registration screen, answers
' which list kind the screen uses, and switches the day-care facility-category input between
' per-year panels and a dated history grid. The icons are shown from the service flags in mData,
' and clicking one selects the matching row in mサービス種類コントロール. Both history buttons set
' mIs通所介護_施設区分_履歴管理 before calling 通所介護_施設管理履歴_入力切替, which reads that flag to choose which
' controls are visible and where the discount box goes. is地域密着型指定でも警告表示しない only reads the selected
' service keys and returns a yes/no answer.
Partial Public Class c登録_事業所画面
    Inherits c画面_基本


    ''' <summary>
    ''' Hides every icon first, so an icon whose service was cleared does not stay on screen, then
    ''' places only the icons that should be visible.
    ''' </summary>
    Private Sub ShowIconサービス種類()
        For Each obj In mIconサービス種類コントロールリスト.GetList_ALL(True)
            If obj.Value IsNot Nothing Then CType(obj.Value, MyImageボタン).Visible = False
        Next

        Dim Left As Integer = 385
        Dim X As Integer = 385
        Dim Y As Integer = 47

        ' Each row pairs the key of the icon to place with a second key that also turns that icon
        ' on; "00" means the row has no second key.
        Dim serviceItem(,) As String =
            {{"43", "00"}, {"46", "00"},
             {"11", "00"}, {"12", "62"}, {"13", "63"}, {"14", "64"}, {"15", "00"},
             {"16", "66"}, {"17", "67"}, {"21", "24"}, {"22", "25"}, {"23", "26"},
             {"31", "34"}, {"38", "39"}, {"71", "00"}, {"72", "74"}, {"73", "75"},
             {"27", "00"}, {"28", "00"}, {"76", "00"}, {"77", "00"},
             {"68", "69"}, {"79", "00"}, {"78", "00"},
             {"2A", "2B"}}

        Dim vcnt As Integer = 0

        ' Length counts all 50 strings, so stepping by 2 and halving k visits each of the 25 rows
        ' once; k / 2 is a Double, but it is always whole because k is even.
        For k As Integer = 0 To serviceItem.Length - 1 Step 2
            Dim s1 As String = serviceItem(k / 2, 0)
            Dim s2 As String = serviceItem(k / 2, 1)
            Dim stemp As String
            Dim btemp As Boolean

            stemp = s1
            btemp = False
            ' Icon "11" is also shown when any of A1–A4 is set, and icon "15" when any of A5–A8 is
            ' set, even if their own keys are off.
            If "11" = stemp Then
                If mData.サービス種類nn_種類("A1") OrElse
                   mData.サービス種類nn_種類("A2") OrElse
                   mData.サービス種類nn_種類("A3") OrElse
                   mData.サービス種類nn_種類("A4") Then
                    btemp = True
                End If
            ElseIf "15" = stemp Then
                If mData.サービス種類nn_種類("A5") OrElse
                   mData.サービス種類nn_種類("A6") OrElse
                   mData.サービス種類nn_種類("A7") OrElse
                   mData.サービス種類nn_種類("A8") Then
                    btemp = True
                End If

            End If
            If mData.サービス種類nn_種類(s1) OrElse
               ("00" <> s2 AndAlso mData.サービス種類nn_種類(s2)) OrElse
               btemp Then

                If (Not (mIconサービス種類コントロールリスト(s1)) Is Nothing) OrElse
                   (Not (mIconサービス種類コントロールリスト(s2)) Is Nothing) Then
                    ' Only the s1 icon is positioned and shown, even when s2 is the key that
                    ' qualified this row.
                    With mIconサービス種類コントロールリスト(s1)
                        ' "43" and "46" take fixed slots on the top row, 67 px apart, and do not
                        ' advance vcnt, so they never push the other icons along.
                        If "43" = s1 Then
                            .Left = X
                            .Top = Y
                        ElseIf "46" = s1 Then
                            .Left = X + 67
                            .Top = Y
                        Else
                            ' A new row starts after every five other icons. The first five sit at
                            ' 385, 452, 519, 586 and 653 at Y + 22. Each later group of five goes
                            ' on the next row, 22 px lower, starting again from 385.
                            vcnt = vcnt + 1
                            If vcnt > 1 AndAlso 1 = vcnt Mod 5 Then
                                Left = X
                                Y = Y + 22
                            End If
                            .Left = Left
                            Left = Left + 67
                            .Top = Y + 22
                        End If
                        .Visible = True
                    End With
                End If

            End If
        Next
    End Sub

    Private Sub クライアントForm_Clickサービス種類ボタン(sender As Object, e As EventArgs)
        Dim sTmp As String = ""

        ' Searches for the key whose icon raised the click, leaving that key in sTmp.
        For Each obj In mIconサービス種類コントロールリスト.GetList_ALL(True)
            sTmp = obj.Key

            If Not mIconサービス種類コントロールリスト(sTmp) Is Nothing Then
                If mIconサービス種類コントロールリスト(sTmp).Equals(sender) Then Exit For
            End If
        Next

        Dim Index1 As Integer = 0

        For Each obj As cObjList.ObjListData In mサービス種類コントロール.Items
            With obj
                ' A list row matches when the first two characters of its service name equal the
                ' icon key.
                If Mid(obj.列1サービス名称, 1, 2) = sTmp Then
                    ' Clearing to -1 first makes the next assignment a real change even when that
                    ' row is already selected.
                    mサービス種類コントロール.ListIndex = -1
                    mサービス種類コントロール.ListIndex = Index1
                    ' The selection handler is called directly so the screen updates the same way
                    ' as when the row is picked in the list.
                    mサービス種類コントロール_MyServiceSelected(mサービス種類コントロール, obj)
                    Exit For
                End If
            End With
            Index1 = Index1 + 1
        Next
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.事業所情報リスト
    End Function

    Private Sub TabControl_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' The satellite grid is reloaded only when TabPage4 is the selected tab, using the current
        ' selectedService.
        If クライアントForm.TabControl1.SelectedTab Is クライアントForm.TabPage4 Then
            クライアントForm.Myサテライト情報GridView1.reloadGridView(selectedService)
        End If
    End Sub

    ''' <summary>
    ''' 選択されたサービスの中に地域密着型サービスが含まれない場合、
    ''' または地域密着型サービスのみが選択されている場合にTrueを返す
    ''' </summary>
    ''' <returns></returns>
    Private Function is地域密着型指定でも警告表示しない() As Boolean
        '地域密着型サービスを含まない場合
        If mData.サービス種類nn_種類.GetList_ALL(True).ToArray.Count(Function(item) item.Value = True) = 0 Then
            Return True
        End If
        '地域密着型以外の1つのサービスのみが選択されている場合。(個別サービスが1つのみの選択)
        If mData.サービス種類nn_種類.GetList_ALL(True).ToArray.Count(Function(item) item.Value = True) = 1 AndAlso
                mData.サービス種類nn_種類.GetList_ALL(True).ToArray.Count(Function(item) item.Value = True AndAlso item.Key.StartsWith("A")) = 1 Then
            Return True
        End If
        '地域密着型以外の複数サービスのみが選択されている場合。
        '※製品版要件：1サービス以上選ばれている地域密着型以外のサービスの中で
        '「特定短期入所者生活介護」が全て選ばれていれば警告しない。

        '選択されているサービスの全て
        Dim tmp1 = (From item In mData.サービス種類nn_種類.GetList_ALL(True) Where item.Value = True)

        ' Keys are counted among the selected entries only. For example, if AE and one key not
        ' starting with "A" are selected, then AE counts 1 and the non-A count is 1, so the result
        ' is True.
        If tmp1.ToArray.Count(Function(item) item.Key = "AE") = 1 AndAlso
                tmp1.ToArray.Count(Function(item) Not item.Key.StartsWith("A")) = 1 Then
            Return True
        End If
        If tmp1.ToArray.Count(Function(item) item.Key = "AF") = 1 AndAlso
                tmp1.ToArray.Count(Function(item) Not item.Key.StartsWith("A")) = 1 Then
            Return True
        End If
        If tmp1.ToArray.Count(Function(item) item.Key = "AD") = 1 AndAlso
                tmp1.ToArray.Count(Function(item) Not item.Key.StartsWith("A")) = 1 Then
            Return True
        End If
        ' The pair and triple checks accept AD, AE and AF together only when the number of non-A
        ' keys equals the number of those A keys.
        If tmp1.ToArray.Count(Function(item) item.Key = "AD" OrElse item.Key = "AE") = 2 AndAlso
                tmp1.ToArray.Count(Function(item) Not item.Key.StartsWith("A")) = 2 Then
            Return True
        End If
        If tmp1.ToArray.Count(Function(item) item.Key = "AD" OrElse item.Key = "AF") = 2 AndAlso
                tmp1.ToArray.Count(Function(item) Not item.Key.StartsWith("A")) = 2 Then
            Return True
        End If
        If tmp1.ToArray.Count(Function(item) item.Key = "AE" OrElse item.Key = "AF") = 2 AndAlso
                tmp1.ToArray.Count(Function(item) Not item.Key.StartsWith("A")) = 2 Then
            Return True
        End If
        If tmp1.ToArray.Count(Function(item) item.Key = "AD" OrElse item.Key = "AE" OrElse item.Key = "AF") = 3 AndAlso
                tmp1.ToArray.Count(Function(item) Not item.Key.StartsWith("A")) = 3 Then
            Return True
        End If
        ' True when every selected key is AD.
        If tmp1.ToArray.Count(Function(item) item.Key = "AD") = tmp1.ToArray.Count(Function(item) item.Value = True) Then
            Return True
        End If

        '地域密着型以外の選択されているサービス
        Dim tmp2 = (From item In tmp1 Where Not item.Key.StartsWith("A"))

        '選択されているサービスの中で
        '地域密着型以外のサービスが１つ以上選択されている場合のみ(地域密着型も1つ以上選択されていることが条件)でその数を確認する
        If tmp2.ToArray.Count(Function(item) item.Value = True) > 0 Then
            ' sckaTmp is the count of selected A keys minus the count of selected non-A keys. For
            ' example, AD, AE and one other key give 2 − 1 = 1.
            Dim sckaTmp As Integer = tmp1.ToArray.Count(Function(item) item.Key.StartsWith("A")) - tmp2.ToArray.Count(Function(item) item.Value = True)
            If sckaTmp = 1 Then
                'まず現在選択されている「地域密着型以外」が１つのみであり、
                If tmp1.ToArray.Count(Function(item) item.Key = "AE") = 1 OrElse
                    tmp1.ToArray.Count(Function(item) item.Key = "AF") = 1 OrElse
                    tmp1.ToArray.Count(Function(item) item.Value = True) = 1 Then
                    Return True
                End If
            End If
            If sckaTmp = 2 Then
                'まず現在選択されている「地域密着型以外」が２つのみであり、
                If tmp1.ToArray.Count(Function(item) item.Key = "AD") = 2 OrElse
                    tmp1.ToArray.Count(Function(item) item.Key = "AF") = 2 OrElse
                    tmp1.ToArray.Count(Function(item) item.Value = True) = 2 Then
                    Return True
                End If
            End If
            If sckaTmp = 3 Then
                If tmp1.ToArray.Count(Function(item) item.Key = "AD") = 3 Then
                    Return True
                End If
            End If
        End If
        ' Any selection not accepted above returns False.
        Return False
    End Function

    ''' <summary>
    ''' Copies each checked facility-category radio into the history grid as a new row, then
    ''' switches the screen into history mode.
    ''' </summary>
    Private Sub クライアントForm_btn通所介護_施設管理履歴_ボタン_Click(sender As Object, e As EventArgs)

        With クライアントForm
            For Each rdo As RadioButton In New RadioButton() _
            {.radio26_通所施設区分_通常規模, .radio26_通所施設区分_大規模Ⅰ, .radio26_通所施設区分_大規模Ⅱ,
                        .radio25_通所施設区分_通常規模, .radio25_通所施設区分_大規模Ⅰ, .radio25_通所施設区分_大規模Ⅱ,
                        .radio24_通所施設区分_通常規模, .radio24_通所施設区分_大規模Ⅰ, .radio24_通所施設区分_大規模Ⅱ}

                If rdo.Checked Then

                    ' The Tag is expected to be comma-separated, with the year marker in part 0
                    ' and the value stored in the grid in part 3.
                    Dim vData() As String = Split(rdo.Tag, ",")

                    ' Each fiscal-year group maps to a start date of April 1 of that year: 2020,
                    ' 2019 or 2018.
                    If InStr(vData(0), "詳細_通所介護_平成32年度_施設区分") > 0 Then
                        .My通所介護_施設区分履歴情報GridView1.addNewRow(DateSerial(2020, 4, 1), vData(3))
                    ElseIf InStr(vData(0), "詳細_通所介護_平成31年度_施設区分") > 0 Then
                        .My通所介護_施設区分履歴情報GridView1.addNewRow(DateSerial(2019, 4, 1), vData(3))
                    ElseIf InStr(vData(0), "詳細_通所介護_平成30年度_施設区分") > 0 Then
                        .My通所介護_施設区分履歴情報GridView1.addNewRow(DateSerial(2018, 4, 1), vData(3))
                    End If
                End If
            Next
        End With

        クライアントForm.My通所介護_施設区分履歴情報GridView1.reloadGridView(True)

        ' Flags the screen as changed because rows were added.
        Me.IsUpdate = True

        mIs通所介護_施設区分_履歴管理 = True
        通所介護_施設管理履歴_入力切替()


    End Sub

    Private Sub クライアントForm_btn通所介護_施設管理履歴_中止ボタン_Click(sender As Object, e As EventArgs)

        ' Answering No leaves the history rows and the mode untouched.
        If MsgBox("年度別の設定に切り替えますか？" & vbNewLine & "※注意：適用開始日別の設定はすべてクリアされます。", vbYesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        With クライアントForm.My通所介護_施設区分履歴情報GridView1
            ' Rows already flagged for deletion are dropped from the list first. The remaining
            ' rows are flagged rather than removed, and the screen is marked changed only when
            ' there were rows left to flag.
            .originalList.RemoveAll(Function(x) x.編集用_削除フラグ = True)
            If .originalList.Count > 0 Then
                For Each obj In .originalList
                    obj.編集用_削除フラグ = True
                Next
                Me.IsUpdate = True
            End If
        End With

        mIs通所介護_施設区分_履歴管理 = False
        通所介護_施設管理履歴_入力切替()
    End Sub

    Private Sub 通所介護_施設管理履歴_入力切替()

        With クライアントForm

            ' The year panels and the history group are shown the opposite way round, so exactly
            ' one input style is visible.
            For Each pnl As Panel In New Panel() {.panel平成32年度_通所施設区分, .panel平成31年度_通所施設区分, .panel平成30年度_通所施設区分}
                pnl.Visible = Not mIs通所介護_施設区分_履歴管理
            Next

            .base通所介護_施設区分履歴情報.Visible = mIs通所介護_施設区分_履歴管理
            .base通所介護_施設区分.Visible = Not mIs通所介護_施設区分_履歴管理

            Dim b As GroupBox
            If mIs通所介護_施設区分_履歴管理 Then
                b = .base通所介護_施設区分履歴情報
            Else
                b = .base通所介護_施設区分
            End If
            ' The discount box moves to 15 px below whichever group is showing. For example, a
            ' group with Top 100 and Height 200 puts it at Top 315.
            .base通所介護_割引.Top = b.Top + b.Height + 15

        End With

    End Sub

    ''' <summary>
    ''' Adding a row is left entirely to the grid's own method.
    ''' </summary>
    Private Sub クライアントForm_btn通所介護_施設管理履歴_追加ボタン_Click(sender As Object, e As EventArgs)
        クライアントForm.My通所介護_施設区分履歴情報GridView1.dgv通所介護_施設区分履歴_新規追加()

    End Sub
End Class
