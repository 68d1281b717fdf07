' A modal dialog for registering insurers by prefecture. Choosing a prefecture in the combo box
' fills the checkbox list with that prefecture's insurers from the initial-data table, pre-ticking
' those already valid in the cache. OK confirms the ticked count and saves through saveData, which
' runs under a DB update lock. On success it refreshes the cached insurer and unit-price data and
' releases the lock; on failure it cancels the lock. The count label is recomputed after every
' checkbox click and after each reload.
Imports FCLib
Public Class dlg保険者県別設定

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        '選択件数
        Dim iCnt As Integer = 0

        ' Counts ticked rows only to confirm with the user; saveData walks the items again on its
        ' own.
        For ix As Integer = 0 To Me.My一覧SelectList1.Items.Count - 1 Step 1
            If Me.My一覧SelectList1.Items(ix).IsChecked Then
                iCnt += 1
            End If
        Next

        '選択件数が一件もない
        If 0 = iCnt Then
            MsgBox("一件も選択されていません")
            Exit Sub
        End If

        ' Answering No leaves the dialog open with its ticks intact.
        If MsgBoxResult.No = MsgBox(iCnt & " 件を登録しますか？", MsgBoxStyle.YesNo) Then
            Exit Sub
        End If

        ' The dialog closes even when saving fails, but with Cancel, so the caller can tell
        ' whether anything was stored.
        If Me.saveData = True Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If

        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlg保険者県別設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call initControls()
    End Sub

    Private Sub initControls()

        With Me
            '一覧の設定
            With .My一覧SelectList1
                ' This must be set before _CreateCheckBox, which builds the row checkboxes from
                ' it.
                ._CheckBox_X = 1
                Call ._CreateCheckBox()
            End With
            .lbl件数.Text = "0/0 件"
        End With

        ' initCombo runs last because selecting its first entry triggers loadData against the list
        ' set up above.
        Call initCombo()
    End Sub


    Private Sub initCombo()
        With Me.ComboBox1.Items
            .Clear()
            ' The blank first entry is the "no prefecture" state; loadData adds no rows while it
            ' is selected.
            .Add(New cComboData("", ""))
            .Add(New cComboData("01 北海道", "01"))
            .Add(New cComboData("02 青森県", "02"))
            .Add(New cComboData("03 岩手県", "03"))
            .Add(New cComboData("04 宮城県", "04"))
            .Add(New cComboData("05 秋田県", "05"))
            .Add(New cComboData("06 山形県", "06"))
            .Add(New cComboData("07 福島県", "07"))
            .Add(New cComboData("08 茨城県", "08"))
            .Add(New cComboData("09 栃木県", "09"))
            .Add(New cComboData("10 群馬県", "10"))
            .Add(New cComboData("11 埼玉県", "11"))
            .Add(New cComboData("12 千葉県", "12"))
            .Add(New cComboData("13 東京都", "13"))
            .Add(New cComboData("14 神奈川県", "14"))
            .Add(New cComboData("15 新潟県", "15"))
            .Add(New cComboData("16 富山県", "16"))
            .Add(New cComboData("17 石川県", "17"))
            .Add(New cComboData("18 福井県", "18"))
            .Add(New cComboData("19 山梨県", "19"))
            .Add(New cComboData("20 長野県", "20"))
            .Add(New cComboData("21 岐阜県", "21"))
            .Add(New cComboData("22 静岡県", "22"))
            .Add(New cComboData("23 愛知県", "23"))
            .Add(New cComboData("24 三重県", "24"))
            .Add(New cComboData("25 滋賀県", "25"))
            .Add(New cComboData("26 京都府", "26"))
            .Add(New cComboData("27 大阪府", "27"))
            .Add(New cComboData("28 兵庫県", "28"))
            .Add(New cComboData("29 奈良県", "29"))
            .Add(New cComboData("30 和歌山県", "30"))
            .Add(New cComboData("31 鳥取県", "31"))
            .Add(New cComboData("32 島根県", "32"))
            .Add(New cComboData("33 岡山県", "33"))
            .Add(New cComboData("34 広島県", "34"))
            .Add(New cComboData("35 山口県", "35"))
            .Add(New cComboData("36 徳島県", "36"))
            .Add(New cComboData("37 香川県", "37"))
            .Add(New cComboData("38 愛媛県", "38"))
            .Add(New cComboData("39 高知県", "39"))
            .Add(New cComboData("40 福岡県", "40"))
            .Add(New cComboData("41 佐賀県", "41"))
            .Add(New cComboData("42 長崎県", "42"))
            .Add(New cComboData("43 熊本県", "43"))
            .Add(New cComboData("44 大分県", "44"))
            .Add(New cComboData("45 宮崎県", "45"))
            .Add(New cComboData("46 鹿児島県", "46"))
            .Add(New cComboData("47 沖縄県", "47"))
        End With

        ' The handler is attached after the items exist, so the Clear and Add calls do not fire
        ' loadData.
        AddHandler Me.ComboBox1.SelectedIndexChanged, AddressOf ComboBox1_SelectedChanged

        ' Moving from no selection to index 0 raises SelectedIndexChanged, so loadData runs once
        ' and the count label is refreshed.
        Me.ComboBox1.SelectedIndex = 0
    End Sub


    Private Sub ComboBox1_SelectedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call loadData()
    End Sub


    ''' <summary>
    ''' 一覧のデータを読み込みます
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub loadData()
        With Me.My一覧SelectList1

            '初期設定
            .Isチェックされたら選択行とみなす = True

            'サスペンド
            .BeginUpdate()

            ' Index 0 is the blank entry, so no rows are added for it.
            If 0 < Me.ComboBox1.SelectedIndex Then
                ' Column 0 of the initial-data table is read as the insurer number, column 1 as
                ' its name and column 2 as its furigana.
                For i As Integer = 0 To UBound(m保険者_初期データ.保険者_初期データリスト, 1)
                    With CType(Me.ComboBox1.SelectedItem, cComboData)
                        ' Keeps only insurers whose number begins with the prefecture code. For
                        ' example, choosing "13 東京都" (key "13") keeps numbers starting with "13".
                        If Mid(.内部キー, 1, 2) <> Mid(m保険者_初期データ.保険者_初期データリスト(i, 0), 1, 2) Then
                            Continue For
                        End If
                    End With

                    Dim bChecked As Boolean = False
                    ' A row starts ticked when a valid cached insurer has the same number. Empty
                    ' cache slots are skipped.
                    For Each hoken As cデータ_保険者 In mCashManager.mHokensyaJoho
                        If hoken Is Nothing Then Continue For

                        If hoken.IsYuko AndAlso hoken.保険者番号 = m保険者_初期データ.保険者_初期データリスト(i, 0) Then
                            bChecked = True
                            Exit For
                        End If
                    Next

                    Dim obj As c一覧ComboData

                    obj = New c一覧ComboData(bChecked, "", "", m保険者_初期データ.保険者_初期データリスト(i, 0))

                    With obj
                        Dim iDX As Integer = 16
                        Dim col As Color = Color.Black
                        ' Columns sit at x = 16, 76 and 236 (16, then +60, then +160). saveData
                        ' reads these three display texts back as indexes 1, 2 and 3.
                        iDX = iDX + 0 : c一覧表示_基本クラス.Create表示項目(obj, m保険者_初期データ.保険者_初期データリスト(i, 0), iDX, col, False, False, 9) '保険者番号
                        iDX = iDX + 60 : c一覧表示_基本クラス.Create表示項目(obj, m保険者_初期データ.保険者_初期データリスト(i, 1), iDX, col, False, False, 9) '保険者名
                        iDX = iDX + 160 : c一覧表示_基本クラス.Create表示項目(obj, m保険者_初期データ.保険者_初期データリスト(i, 2), iDX, col, False, False, 9) 'フリガナ
                    End With

                    .Items.Add(obj)
                    ' Adding stops once the list holds exactly 300 items.
                    If .Items.Count = 300 Then
                        Exit For
                    End If
                Next
            End If

            .EndUpdate()

            '明細クリック
            Me.My一覧SelectList1__MyCheckBoxClick(-1, Nothing)

        End With

    End Sub


    ''' <summary>
    ''' 保険者情報を保存します
    ''' </summary>
    ''' <returns>処理の成否</returns>
    Private Function saveData() As Boolean
        Dim tList As New List(Of c一覧ComboData)
        Dim tSql As New cSqlString
        ' Only ticked rows are collected. Their keys go both into tList and into the condition
        ' text that tSql builds for the record query.
        For Each item As c一覧ComboData In Me.My一覧SelectList1.Items
            If item.IsChecked Then
                tList.Add(item)
                tSql.Add(item.内部キー, "'", ",", "")
            End If
        Next

        '保険者リストを更新
        Dim bRet As Boolean = False
        Try
            '他端末でDBが更新済みの場合は更新不可、全クライアントでDBをRead~Unlockするまで更新を許可しない
            Dim Adook As cAdo = LockDB(en.LOCK_TYPE.更新)
            ' If LockDB throws, bRet stays False, so the Finally block cancels the lock instead of
            ' unlocking.
            With Adook
                .GetRs_Update("M_登録情報_保険者", tSql.Text("保険者番号", False, False))  'オープン
                Do Until .EOF
                    '既存リスト
                    For Each obj As c一覧ComboData In tList
                        ' Matching uses the number shown in column 1 rather than the item's
                        ' internal key.
                        If .GetString("保険者番号") = obj.表示テキスト情報(1).表示テキスト Then
                            ' Existing rows get their furigana filled only when it is empty. A
                            ' ticked row that is not valid gets its 有効フラグ set.
                            If "" = .GetString("保険者名_フリガナ") Then
                                '差分更新
                                .SetString("保険者名_フリガナ", obj.表示テキスト情報(3).表示テキスト)
                                .SetBoolean("有効フラグ", True)
                                .Update()
                            ElseIf Not .GetBoolean("有効フラグ") Then
                                .SetBoolean("有効フラグ", True)
                                .Update()
                            End If
                            ' Removing from tList during its own For Each is only safe because
                            ' Exit For follows immediately. The removal leaves tList holding only
                            ' numbers with no existing record.
                            tList.Remove(obj)
                            Exit For
                        End If
                    Next
                    .MoveNext()
                Loop
                '新規登録分
                For Each obj As c一覧ComboData In tList
                    ' Each remaining number becomes a new record with a fresh GUID as its 更新キー.
                    .Append() '追加
                    .SetString("保険者番号", obj.表示テキスト情報(1).表示テキスト)
                    .SetString("保険者名", obj.表示テキスト情報(2).表示テキスト)
                    .SetString("保険者名_フリガナ", obj.表示テキスト情報(3).表示テキスト)
                    .SetBoolean("有効フラグ", True)
                    .SetString("更新キー", System.Guid.NewGuid.ToString)
                    .Update()
                Next
                '基本単価の差分更新
                For Each obj As c一覧ComboData In tList
                    cデータ_登録_保険者.Save単価(Adook, obj.表示テキスト情報(1).表示テキスト, obj.表示テキスト情報(2).表示テキスト)
                Next

                ' The cache is reloaded through the same locked connection before bRet is set. A
                ' failure here still cancels the lock.
                Call mCashManager.Update管理情報_保険者情報(Adook)
                Call mCashManager.Update管理情報_総合事業単価(Adook, False)
                bRet = True

            End With
        Catch ex As Exception
            ' Errors are shown to the user and swallowed, and saveData reports them as a False
            ' return.
            MsgBox(ex.Message)
        Finally
            If bRet = True Then
                '通常のDB更新
                UnLockDB(fc.AdoObj_Upd, "", DateTime.MinValue)
            Else
                CancelLockDB(fc.AdoObj_Upd)
            End If
        End Try
        Return bRet
    End Function

    Private Sub My一覧SelectList1__MyCheckBoxClick(ByVal Index As Integer, ByRef obj As c一覧ComboData) Handles My一覧SelectList1._MyCheckBoxClick
        Dim cnt As Integer = 0

        For Each item As c一覧ComboData In Me.My一覧SelectList1.Items
            If item.IsChecked Then
                cnt += 1
            End If
        Next
        ' Shows the result as ticked/total, for example "3/12 件".
        Me.lbl件数.Text = cnt.ToString & "/" & Me.My一覧SelectList1.Items.Count & " 件"
    End Sub
End Class
