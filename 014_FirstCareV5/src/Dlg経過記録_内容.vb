' Shows stored example sentences for one field, filtered by category, and returns the one the user
' picks to the caller. The constructor fills the category combo, then queries M_記録設定_経過記録 once for
' each combo entry. For each entry it keeps two lists in the same row order: display rows for
' List文例, and record objects holding 選択項目, 文例 and 場所. Changing the category only swaps which
' prebuilt list is shown, with no new query. Clicking a row fills the preview. The insert or
' overwrite button then copies the chosen sentence, place and category into public members, sets
' its flag and closes.
Imports FCLib

Public Class Dlg経過記録_内容
    Public 値 As String '選択項目テキスト

    ''' <summary>
    ''' Set by btn上書 or btn挿入 just before closing. Both stay False on cancel or when the window is
    ''' closed, so callers check them rather than 値.
    ''' </summary>
    Public Flg上書 As Boolean = False
    Public Flg挿入 As Boolean = False


    Dim mFieldName As String = ""
    Dim SelectedObj As cComboData

    Dim mTBLName As String = ""


    ''' <summary>
    ''' The outer index matches the cmb分類 item index. Row i of an inner list describes record i of
    ''' the matching collectionクラスarray list, except for an appended blank row.
    ''' </summary>
    Private collection内容array As List(Of List(Of cComboData))
    Private selectedクラスArray As List(Of cデータ_記録設定_経過記録)
    Private collectionクラスarray As List(Of List(Of cデータ_記録設定_経過記録))
    Private selectedクラス As cデータ_記録設定_経過記録

    Public ReadOnly Property get分類comboData As cComboData
        Get
            Return 分類comboData
        End Get
    End Property

    Private 分類comboData As cComboData

    Public ReadOnly Property get場所 As String
        Get
            Return 場所
        End Get
    End Property

    Private 場所 As String


    ''' <summary>
    ''' Order matters: the combo must be filled before zMakeRirekiList builds one list per combo
    ''' entry. set内容 then shows the list for the selected index 0.
    ''' </summary>
    Public Sub New(ByVal iTBLName As String, ByVal FieldName As String, ByVal MaxLen As Integer, Optional ByVal displayString As String = "")

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        mFieldName = FieldName

        If displayString = "" Then
            GroupBox.Text = FieldName
        Else
            GroupBox.Text = displayString
        End If

        mTBLName = iTBLName

        TextBox.ReadOnly = True
        Me.lbl場所.Text = ""
        Me.lbl分類.Text = ""

        initCombo()
        zMakeRirekiList()
        set内容()

    End Sub


    Private Sub initCombo()

        cmb分類.ComboBox1.Items.Clear()
        cmb分類._Myデータ読込み_経過記録文例あり()
        ' The "(全て)" entry has an empty key. At index 0 it means no category filter, and the
        ' key-matching loops skip it.
        cmb分類.ComboBox1.Items.Insert(0, New cComboData("(全て)", ""))
        cmb分類.ComboBox1.SelectedIndex = 0 '無しを選択

    End Sub

    Private Sub zMakeRirekiList()

        collection内容array = New List(Of List(Of cComboData))()
        collectionクラスarray = New List(Of List(Of cデータ_記録設定_経過記録))()

        For index As Integer = 0 To cmb分類.ComboBox1.Items.Count - 1
            '文字登録してるdataをコンボボックス項目分だけループ(選択項目で分類される)

            Dim collectionクラス As New List(Of cデータ_記録設定_経過記録)()

            Dim wdata As cComboData = CType(cmb分類.ComboBox1.Items(index), cComboData)
            With fc.AdoObj_Seq
                ' Index 0 lists every record for mFieldName, while other indices also require 選択項目
                ' to equal the entry's 内部キー. Newest records come first in both cases.
                If index > 0 Then
                    'cboindexが1以上の場合...
                    '対象テーブル、項目名、選択項目が一致の 一覧
                    .GetRs(String.Format("Select * From [{0}] {1} {2} = '{3}' AND {4} = {5} Order by [レコード作成情報] desc", "M_記録設定_経過記録", mAdo.AdoMakeSqlWhere("", False), "[項目名]", Replace(mFieldName, "'", "''"), "[選択項目]", wdata.内部キー))
                Else
                    'cboindexが0の場合...
                    '対象テーブル、項目名 一覧
                    .GetRs(String.Format("Select * From [{0}] {1} {2} = '{3}' Order by [レコード作成情報] desc", "M_記録設定_経過記録", mAdo.AdoMakeSqlWhere("", False), "[項目名]", Replace(mFieldName, "'", "''")))
                End If

            Dim cdList = New List(Of cComboData)() 'コンボボックス用
            Dim num As Integer
            Dim d As cComboData

            While Not .EOF

                Dim c As New cデータ_記録設定_経過記録()

                d = New cComboData(" ", num)
                num = 1

                d.内部キー = .GetString("更新キー")

                Dim info As New cComboData.ComboTextItem

                info.表示位置 = 10
                info.表示色 = System.Drawing.Color.Black
                info.表示テキスト = fc.d日付関係.和暦YMD(.GetDate("レコード作成情報"), False)
                d.表示テキスト情報.Add(info)

                info.表示位置 = 120
                info.表示色 = System.Drawing.Color.Black
                info.表示テキスト = fc.d日付関係.和暦YMD(.GetDate("レコード更新情報"), False)
                d.表示テキスト情報.Add(info)

                ' Line breaks are removed from the decoded sentence before MakeSentence splits it
                ' at width 20. Element 1 of the result becomes the preview column at position 250,
                ' and the column at 1000 holds the full decoded text.
                Dim Sentence() As String = m印刷処理.MakeSentence(fc.s文字関係.DecodeChar(.GetString("文例"), True).Replace(Environment.NewLine, ""), 20, vbCrLf, False)

                info = New cComboData.ComboTextItem
                info.表示位置 = 250
                info.表示色 = Color.Black
                info.表示テキスト = Sentence(1)
                d.表示テキスト情報.Add(info)

                info = New cComboData.ComboTextItem
                info.表示位置 = 1000
                info.表示色 = System.Drawing.Color.Black
                info.表示テキスト = fc.s文字関係.DecodeChar(.GetString("文例"), True)
                d.表示テキスト情報.Add(info)

                cdList.Add(d)


                c.選択項目 = .GetString("選択項目")
                c.文例 = fc.s文字関係.DecodeChar(.GetString("文例"), True)
                c.場所 = fc.s文字関係.DecodeChar(.GetString("場所"), True)

                collectionクラス.Add(c)

                .MoveNext()

            End While

            ' The blank row has no matching record, so its index equals the record count and the
            ' click handler treats it as clearing the selection. Example: 5 records give 6 rows,
            ' and clicking row 5 clears the preview.
            If cdList.Count > 4 Then
                'リストが４を超える場合ブランクを追加
                d = New cComboData(" ", num)
                cdList.Add(d)
            End If

            collection内容array.Add(cdList)

            collectionクラスarray.Add(collectionクラス)
            SelectedObj = Nothing
            selectedクラスArray = Nothing
            End With
        Next

    End Sub

    Private Sub set内容()

        ' Both lists are picked by the same combo index, which keeps rows and records aligned for
        ' the click handler.
        Dim selectedlist As List(Of cComboData) = collection内容array(cmb分類.ComboBox1.SelectedIndex)
        selectedクラスArray = collectionクラスarray(cmb分類.ComboBox1.SelectedIndex)

        List文例.ListClear()

        List文例.BeginUpdate()
        For Each data As cComboData In selectedlist
            List文例.List.Add(data)
        Next
        List文例.EndUpadte()

    End Sub

    Private Sub List文例_MyListClick(ByVal Index As Integer, ByRef obj As cComboData) Handles List文例._MyListClick

        ' Selecting the padding row resets the preview and labels, and SelectedObj becomes Nothing
        ' so both buttons refuse to proceed.
        If Index >= selectedクラスArray.Count Then
            SelectedObj = Nothing
            Me.TextBox.Text = ""
            Me.lbl場所.Text = ""
            Me.lbl分類.Text = ""
            Exit Sub
        End If
        SelectedObj = obj
        selectedクラス = selectedクラスArray(Index)
        Me.TextBox.Text = SelectedObj.表示テキスト情報.Item(4).表示テキスト
        Me.lbl場所.Text = selectedクラスArray(Index).場所
        Me.lbl分類.Text = ""
        ' Looks up the category name for the record's 選択項目. The empty-keyed "(全て)" entry is
        ' excluded, and if keys repeat the last match wins.
        For Each dataObj As cComboData In cmb分類.ComboBox1.Items
            If dataObj.内部キー <> "" AndAlso dataObj.内部キー = selectedクラスArray(Index).選択項目 Then
                Me.lbl分類.Text = dataObj.ToString
            End If
        Next


    End Sub

    Private Sub btn挿入_Click(sender As Object, e As EventArgs) Handles btn挿入.Click
        If SelectedObj Is Nothing Then
            MsgBox("リストから文章を選択してください。")
            Exit Sub
        End If
        ' If no combo entry matches, 分類comboData keeps whatever it held before, possibly Nothing.
        ' btn上書 instead resets it first.
        For Each dataObj As cComboData In cmb分類.ComboBox1.Items
            If dataObj.内部キー <> "" AndAlso dataObj.内部キー = selectedクラス.選択項目 Then
                分類comboData = dataObj
            End If
        Next

        値 = selectedクラス.文例
        場所 = selectedクラス.場所
        Flg挿入 = True
        Me.Close()
    End Sub

    Private Sub btn上書_Click(sender As Object, e As EventArgs) Handles btn上書.Click
        If SelectedObj Is Nothing Then
            MsgBox("リストから文章を選択してください。")
            Exit Sub
        End If

        分類comboData = New cComboData("", "")
        ' 分類comboData was reset to an empty item just above, so the caller gets a non-Nothing
        ' value even when the record has no category.
        If selectedクラス.選択項目 <> "" Then
            For Each dataObj As cComboData In cmb分類.ComboBox1.Items
                If dataObj.内部キー = selectedクラス.選択項目 Then
                    分類comboData = dataObj
                End If
            Next
        End If

        値 = selectedクラス.文例
        場所 = selectedクラス.場所
        Flg上書 = True
        Me.Close()
    End Sub

    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click
        値 = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only the displayed list changes here. SelectedObj and selectedクラス keep the previous pick
    ''' until another row is clicked.
    ''' </summary>
    Private Sub cmb分類__MySelectedValueChanged(sender As Object, e As EventArgs) Handles cmb分類._MySelectedValueChanged
        set内容()
    End Sub
End Class
