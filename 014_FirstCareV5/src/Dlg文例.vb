' A dialog for the saved sentence examples stored in M_文例設定 for one table and field. The
' constructor sets the caption and the text length limit, then zMakeRirekiList loads matching
' rows, newest first, into List文例. Clicking a row stores it in SelectedObj and copies its text
' into TextBox. Insert and overwrite need a selection; they set 値 and one flag and close, and the
' caller reads these afterwards. Register, update and delete each lock the database, write, unlock
' and then reload the list.
Imports FCLib
Public Class Dlg文例
    ''' <summary>
    ''' Result text for the caller. It is the TextBox content after insert or overwrite, and empty
    ''' after cancel.
    ''' </summary>
    Public 値 As String
    Public Flg上書 As Boolean = False
    Public Flg挿入 As Boolean = False
    Private mFieldName As String = ""
    Private mBunreiList As List(Of String)
    ''' <summary>
    ''' The list row last clicked. Every reload resets it to Nothing, so update, delete, insert and
    ''' overwrite need a fresh click after any change.
    ''' </summary>
    Private SelectedObj As cComboData
    Private mTBLName As String = ""
    Public Sub New(ByVal iTBLName As String, ByVal FieldName As String, ByVal MaxLen As Integer, DisplayString As String)
        InitializeComponent()
        Me.mFieldName = FieldName
        If DisplayString = "" Then
            GroupBox.Text = FieldName
        Else
            GroupBox.Text = DisplayString
        End If
        ' Caps the input length, so a MaxLen of 5000 becomes 2000 while 400 stays 400.
        If 2000 < MaxLen Then MaxLen = 2000
        TextBox.MaxLength = MaxLen
        Me.mTBLName = iTBLName
        ' Must run after mTBLName and mFieldName are set, because the query and the row filter
        ' read both.
        zMakeRirekiList()
    End Sub
    Private Sub zMakeRirekiList()
        mBunreiList = New List(Of String)
        Dim asql As String
        Dim cur As cAdo = fc.AdoObj_Seq

        '' 新旧情報の変換作業用
        Dim tableColumn As OldNewTableColumn = OldNewTableColumn.CreateArrayFor履歴文例.FirstOrDefault(Function(o) (mTBLName = o.OldTableName AndAlso mFieldName = o.OldColumnName) OrElse (mTBLName = o.NewTableName AndAlso mFieldName = o.NewColumnName))
        If tableColumn IsNot Nothing Then
            asql = String.Format("Select * From [{0}] {1} (([テーブル名] = '{2}' And [項目名] = '{3}') Or ([テーブル名] = '{4}' And [項目名] = '{5}')) Order by [レコード作成情報] desc", "M_文例設定", mAdo.AdoMakeSqlWhere("", False), tableColumn.OldTableName, tableColumn.OldColumnName, tableColumn.NewTableName, tableColumn.NewColumnName)
            cur.GetRs(asql)
        Else
            ' With no mapping, the query filters on 項目名 only, and table matching happens row by
            ' row in the loop below.
            cur.GetRs(String.Format("Select * From [{0}] {1} {2} = '{3}' Order by [レコード作成情報] desc", "M_文例設定", mAdo.AdoMakeSqlWhere("", False), "[項目名]", Replace(mFieldName, "'", "''")))
        End If

        List文例.ListClear()
        List文例.BeginUpdate()

        Dim i As Integer
        Do While Not cur.EOF
            Dim s As String = cur.GetString("テーブル名")
            ' Without a mapping, a row with an empty テーブル名 is shown for any table, while a
            ' non-empty name must equal mTBLName. For example, with mTBLName "A", rows named ""
            ' and "A" are kept and "B" is skipped.
            If tableColumn Is Nothing AndAlso s <> "" Then
                If s <> mTBLName Then GoTo NextRow
            End If
            ' i is 0 for the first row built and 1 for every later row, so only the first item
            ' gets 0 as its second argument.
            Dim obj As New cComboData(" ", i)
            i = 1

            ' The row's 更新キー is kept so that update and delete can find the same record again.
            obj.内部キー = cur.GetString("更新キー")

            ' Each row gets text items at display positions 10, 120, 250 and 1000: creation date,
            ' update date, a shortened preview and the full decoded sentence.
            Dim 表示テキスト情報 As New cComboData.ComboTextItem
            表示テキスト情報.表示位置 = 10
            表示テキスト情報.表示色 = Color.Black
            表示テキスト情報.表示テキスト = fc.d日付関係.和暦YMD(cur.GetDate("レコード作成情報"), False)
            obj.表示テキスト情報.Add(表示テキスト情報)

            表示テキスト情報.表示位置 = 120
            表示テキスト情報.表示色 = Color.Black
            表示テキスト情報.表示テキスト = fc.d日付関係.和暦YMD(cur.GetDate("レコード更新情報"), False)
            obj.表示テキスト情報.Add(表示テキスト情報)

            ' The decoded sentence is broken into pieces of width 20, and element 1 of the result
            ' becomes the short preview.
            Dim MojiArray As String() = m印刷処理.MakeSentence(fc.s文字関係.DecodeChar(cur.GetString("文例"), True), 20, vbCrLf, False)
            表示テキスト情報 = New cComboData.ComboTextItem
            表示テキスト情報.表示位置 = 250
            表示テキスト情報.表示色 = Color.Black
            表示テキスト情報.表示テキスト = MojiArray(1)
            obj.表示テキスト情報.Add(表示テキスト情報)

            表示テキスト情報 = New cComboData.ComboTextItem
            表示テキスト情報.表示位置 = 1000
            表示テキスト情報.表示色 = Color.Black
            表示テキスト情報.表示テキスト = fc.s文字関係.DecodeChar(cur.GetString("文例"), True)
            obj.表示テキスト情報.Add(表示テキスト情報)
            List文例.ListAdd(obj)

' Skipped rows jump here so that the cursor still advances; without MoveNext the loop would never
' reach EOF.
NextRow: cur.MoveNext()
        Loop
        List文例.EndUpadte()
        ' The list was rebuilt, so any earlier selection no longer refers to a shown row.
        SelectedObj = Nothing
    End Sub


    ''' <summary>
    ''' Maps a control name to a stored item name through the ByRef argument and sets the caption to
    ''' match. An unlisted name leaves both unchanged.
    ''' </summary>
    Private Sub Get項目名(ByVal ItemName As String, ByRef KoumokuMei As String)
        Select Case ItemName
            Case "txt居宅S計画1_意向"
                KoumokuMei = "意向"
                Me.GroupBox.Text = "利用者及び家族の生活に対する意向"
            Case "txt居宅S計画1_意見"
                KoumokuMei = "意見"
                Me.GroupBox.Text = "介護認定審査会の意見及びサービス種類"
            Case "txt居宅S計画1_方針"
                KoumokuMei = "方針"
                Me.GroupBox.Text = "総合的な援助の方針"
            Case "txt居宅S計画1_ケアマネ特記"
                KoumokuMei = "ケアマネ特記"
                Me.GroupBox.Text = "ケアマネ特記事項"

            Case "ttb居宅_計画書2_課題"
                KoumokuMei = "課題"
                Me.GroupBox.Text = "課題"
            Case "ttb居宅_計画書2_長期目標"
                KoumokuMei = "長期目標"
                Me.GroupBox.Text = "長期目標"
            Case "ttb居宅_計画書2_短期目標"
                KoumokuMei = "短期目標"
                Me.GroupBox.Text = "短期目標"
            Case "ttb居宅_計画書2_サービス内容"
                KoumokuMei = "サービス内容"
                Me.GroupBox.Text = "サービス内容"
            Case "ttb居宅_計画書2_サービス種類"
                KoumokuMei = "サービス種別"
                Me.GroupBox.Text = "サービス種別"
            Case "ttb居宅_計画書2_サービス事業所"
                KoumokuMei = "提供事業所"
                Me.GroupBox.Text = "提供事業所"
            Case "ttb居宅_計画書2_頻度"
                KoumokuMei = "頻度"
                Me.GroupBox.Text = "頻度"
            Case "ttb居宅_計画書2_期間"
                KoumokuMei = "期間"
                Me.GroupBox.Text = "期間"

            Case "txt評価総括"
                KoumokuMei = "評価_考察"
                Me.GroupBox.Text = "モニタリング　考察"
            Case "txt本人変化"
                KoumokuMei = "本人_変化内容"
                Me.GroupBox.Text = "本人の変化"
            Case "txt家族変化"
                KoumokuMei = "家族_変化内容"
                Me.GroupBox.Text = "家族の変化"
            Case "txtニーズ"
                KoumokuMei = "新しいニーズ"
                Me.GroupBox.Text = "新しいニーズ"
            Case "txtモニタリング_備考"
                KoumokuMei = "備考"
                Me.GroupBox.Text = "備考"

            Case "txtモニタリング_満足度"
                KoumokuMei = "サービスの満足度_考察"
                Me.GroupBox.Text = "サービスの満足度　考察"
            Case "txtモニタリング_課題"
                KoumokuMei = "課題"
                Me.GroupBox.Text = "課題　内容"
            Case "txtモニタリング_評価内容"
                KoumokuMei = "評価内容"
                Me.GroupBox.Text = "評価内容"
            Case "txtモニタリング_所見"
                KoumokuMei = "所見"
                Me.GroupBox.Text = "所見"
            Case "txt会議_検討した項目"
                KoumokuMei = "検討した項目"
                Me.GroupBox.Text = "検討した項目"
            Case "txt会議_検討内容"
                KoumokuMei = "検討内容"
                Me.GroupBox.Text = "検討内容"
            Case "txt会議_結論"
                KoumokuMei = "結論"
                Me.GroupBox.Text = "結論"
            Case "txt会議_残された課題"
                KoumokuMei = "残された課題"
                Me.GroupBox.Text = "残された課題"
            Case Else
        End Select


    End Sub

    ''' <summary>
    ''' Loads the stored text into TextBox for editing and enables delete now that a row is chosen.
    ''' </summary>
    Private Sub List文例_MyListClick(ByVal Index As Integer, ByRef obj As cComboData) Handles List文例._MyListClick
        SelectedObj = obj
        Me.btn削除.Enabled = True
        ' Takes the item at index 4 of the row's text list as the sentence to edit.
        TextBox.Text = SelectedObj.表示テキスト情報(4).表示テキスト
    End Sub

    ''' <summary>
    ''' Returns the current TextBox text, which may have been edited after selection rather than
    ''' being the stored sentence.
    ''' </summary>
    Private Sub btn挿入_Click(sender As Object, e As EventArgs) Handles btn挿入.Click
        If SelectedObj Is Nothing Then
            MsgBox("リストから文章を選択してください。")
            Exit Sub
        End If
        値 = TextBox.Text
        Me.Flg挿入 = True
        Me.Close()
    End Sub

    Private Sub btn上書_Click(sender As Object, e As EventArgs) Handles btn上書.Click
        If SelectedObj Is Nothing Then
            MsgBox("リストから文章を選択してください。")
            Exit Sub
        End If
        値 = TextBox.Text
        Me.Flg上書 = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel leaves both Flg挿入 and Flg上書 False, so the caller can tell that nothing was chosen.
    ''' </summary>
    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click
        値 = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Registering needs no selection. It saves whatever is in TextBox as a new row.
    ''' </summary>
    Private Sub btn登録_Click(sender As Object, e As EventArgs) Handles btn登録.Click
        Dim cur As cAdo
        If TextBox.Text = "" Then
            MsgBox("文章を入力してください。")
            Exit Sub
        End If
        ' The new 登録Seq番号 is the current maximum plus 1, for example 41 when the largest existing
        ' value is 40.
        Dim DataNo As Integer = mBrivariaModule.Get最大_計画基準番号("M_文例設定", "登録Seq番号", "") + 1
        cur = mLock.LockDB(en.LOCK_TYPE.WAIT)
        ' Opens an update cursor filtered on a null 更新キー, and it is used only to Append the new
        ' row. The new row's 更新キー is not set here.
        cur.GetRs_Update("M_文例設定", String.Format("[{0}] Is Null", "更新キー"))
        cur.Append()
        cur.SetInt("登録Seq番号", DataNo)
        cur.SetString("文例", TextBox.Text)
        cur.SetString("項目名", mFieldName)
        cur.SetString("テーブル名", mTBLName)
        cur.Update()
        ' The lock is released only after Update has written the row, then the list reloads to
        ' show it.
        mLock.UnLockDB(cur, "", DateTime.MinValue)
        zMakeRirekiList()
    End Sub

    Private Sub btn更新_Click(sender As Object, e As EventArgs) Handles btn更新.Click
        Dim cur As cAdo
        If SelectedObj Is Nothing Then
            MsgBox("リストから文章を選択してください。")
            Exit Sub
        End If
        If TextBox.Text = "" Then
            MsgBox("文章を入力してください。")
            Exit Sub
        End If
        cur = mLock.LockDB(en.LOCK_TYPE.WAIT)
        cur.GetRs_Update("M_文例設定", String.Format("[更新キー] = '{0}'", Replace(SelectedObj.内部キー, "'", "''")))
        cur.SetString("文例", TextBox.Text)
        ' Updating also rewrites テーブル名 to mTBLName, so a row saved with an empty or old table name
        ' becomes tied to the current table.
        cur.SetString("テーブル名", mTBLName)
        cur.Update()
        mLock.UnLockDB(cur, "", DateTime.MinValue)
        zMakeRirekiList()
    End Sub

    Private Sub btn削除_Click(sender As Object, e As EventArgs) Handles btn削除.Click
        Dim cur As cAdo
        If SelectedObj Is Nothing Then
            MsgBox("リストから文章を選択してください。")
            Exit Sub
        End If
        cur = mLock.LockDB(en.LOCK_TYPE.WAIT)
        cur.GetRs_Update("M_文例設定", String.Format("[更新キー] = '{0}'", Replace(SelectedObj.内部キー, "'", "''")))
        ' Delete marks the matched row and Update commits the removal before the lock is released.
        cur.Delete()
        cur.Update()
        mLock.UnLockDB(cur, "", DateTime.MinValue)
        zMakeRirekiList()
    End Sub
End Class
