' A user control around ComboBox1 that keeps a history of entered strings per history item name in
' the M_履歴 table. It loads up to 50 values, newest registration sequence first, saves new values
' with a rising sequence number, and deletes an entry on Shift+Delete. Setting _Myヒストリ項目名 at run
' time fills the list through initControl, while _Myデータ読込み and the shared Loadヒストリ項目ToArray run
' the same read. Saving goes through _Myデータ保存 to the shared saveToDBヒストリー項目. List items are
' cComboData objects built with the same string as text and internal key, and the control forwards
' the inner combo's click, text and selection events.
Imports FCLib
Imports System.Text

Public Class MyHistoryCombo

    ''' <summary>
    ''' Event data for the deletion events: 対象_文字列 holds the displayed text and SQLキー文字列 the
    ''' internal key used to find the M_履歴 row.
    ''' </summary>
    Public Class EventArgsMyHistoryCombo
        Inherits EventArgs
        Public 対象_文字列 As String
        Public SQLキー文字列 As String
    End Class

    Public Event _MySelectedValueChanged(sender As Object, e As EventArgs)
    Public Event _MyTextChanged(sender As Object, e As EventArgs)
    ''' <summary>
    ''' _MyTextDeleting is raised before the M_履歴 row is deleted, and _MyTextDeleted after the list
    ''' item has been removed.
    ''' </summary>
    Public Event _MyTextDeleting(ByVal sender As Object, ByVal e As EventArgsMyHistoryCombo)   '20170126 追加
    Public Event _MyTextDeleted(ByVal sender As Object, ByVal e As EventArgsMyHistoryCombo)  '20170126 追加
    Dim mItemName As String
    Dim mIME_OnOff As Boolean
    Dim mToolTipText As String
    ''' <summary>
    ''' Last text passed to showToolTip, so that repeated mouse-enter events with the same text do
    ''' not show the tooltip again.
    ''' </summary>
    Dim oldToolTip As String = ""

    '   ＴＯＯＬＴＩＰ
    Public Property _Myツールチップ As String
        Get
            Return mToolTipText
        End Get
        Set(ByVal value As String)
            ' Nothing and empty values are ignored, so once set, the tooltip text cannot be
            ' cleared through this property.
            If value IsNot Nothing Then
                If value <> "" Then
                    mToolTipText = value
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' An empty value hides the tooltip and resets oldToolTip so the next hover shows it again. A
    ''' non-empty value attaches the text to ComboBox1 and shows it for 5000 ms, while the very long
    ''' automatic delays leave that explicit Show call as the one that displays it.
    ''' </summary>
    Private Sub showToolTip(ByVal value As String)
        If oldToolTip = value Then
            Return
        End If
        oldToolTip = value
            If value <> "" Then
                ToolTip1.AutomaticDelay = 500000
                ToolTip1.AutoPopDelay = 50000000
                ToolTip1.SetToolTip(Me.ComboBox1, value)
                ToolTip1.Show(_Myツールチップ, ComboBox1, 5000)
            Else
                ToolTip1.AutomaticDelay = 0
                ToolTip1.Hide(Me.ComboBox1)
                oldToolTip = ""
            End If
    End Sub

    Private Sub ComboBox1_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ComboBox1.MouseEnter
        If "" <> _Myツールチップ Then
            showToolTip(_Myツールチップ)
        End If
    End Sub

    Private Sub ComboBox1_MouseLeave(sender As Object, e As System.EventArgs) Handles ComboBox1.MouseLeave
        showToolTip("")
    End Sub


    '   見出し項目名(履歴項目名)
    Public Property _Myヒストリ項目名() As String
        Get
            Return mItemName
        End Get
        Set(ByVal value As String)
            ' Reloads only on the first set or on an actual change, and only outside design mode,
            ' so the designer never queries the database; a Nothing value is stored without
            ' loading.
            If mItemName Is Nothing OrElse mItemName <> value Then
                mItemName = value
                If fc._Isデザインモード() Then
                Else
                    If value IsNot Nothing Then
                        initControl()
                    End If
                End If
            End If
        End Set
    End Property

    Public Property _Myかな漢字モード() As Boolean
        Get
            Return mIME_OnOff
        End Get
        Set(ByVal value As Boolean)
            mIME_OnOff = value
            '１．ControlのImeModeプロパティを操作します。
            If value Then
                If _Myかな漢字モード_半角カタカナ固定 Then
                    ComboBox1.ImeMode = Windows.Forms.ImeMode.KatakanaHalf
                Else
                    ComboBox1.ImeMode = Windows.Forms.ImeMode.On
                End If
            Else
                ComboBox1.ImeMode = Windows.Forms.ImeMode.Off
            End If
        End Set
    End Property

    '  #MyMemo#  20140219半角カナモードとして使用している場合はパス。
    '           『_Myかな漢字モード_半角カタカナ固定』プロパティで設定します。
    Public Property _Myかな漢字モード_半角カタカナ固定() As Boolean

    '   データー読込み
    Public Function _Myデータ読込み(Optional itemName As String = "") As String()

        ' An empty argument reuses the current item name. A non-empty one overwrites mItemName
        ' directly, without the initControl reload that the property setter would start.
        If itemName = "" Then
            itemName = mItemName
        Else
            mItemName = itemName
        End If
        Dim ghd() As String

        ghd = Loadヒストリ項目ToArray(itemName)
        With ComboBox1
            .BeginUpdate()
            .Items.Clear()
            Dim cd As cComboData
            For Each v As String In ghd
                cd = New cComboData(v, v)
                .Items.Add(cd)
            Next
            .EndUpdate()
        End With
        Return ghd
    End Function

    ''' <summary>
    ''' Returns at most 50 values for itemName, newest registration sequence first; with no rows it
    ''' returns an empty array, not Nothing. The array grows by one element per row through ReDim
    ''' Preserve.
    ''' </summary>
    Public Shared Function Loadヒストリ項目ToArray(itemName As String) As String()
        Dim mAdo As cAdo
        Dim z() As String = {}  '  #MyMemo#  要素を持たない配列。
        '       [履歴に登録]-mItemNameによるSQL
        mAdo = fc.AdoObj_Seq
        ' Single quotes in the item name are doubled so that it stays inside the SQL string
        ' literal; the result of AdoMakeSqlWhere("", False) is placed between the table name and
        ' the 項目名 condition.
        mAdo.GetRs(String.Format("Select TOP 50 * From [{0}] {1} [項目名] = '{2}' Order By [登録Seq番号] Desc",
                                 "M_履歴", FCLib.mAdo.AdoMakeSqlWhere("", False), Replace(itemName, "'", "''")))
        While mAdo.EOF = False
            Dim val As String = mAdo.GetDecodeString("値")
            ReDim Preserve z(0 To UBound(z) + 1)
            z(UBound(z)) = val
            mAdo.MoveNext()
        End While

        Return z

    End Function

    '   データーリストの作成
    Public Sub _Myデータリスト作成(ByVal hd() As String)
        With ComboBox1
            .BeginUpdate()
            .Items.Clear()
            Dim cd As cComboData
            For Each v As String In hd
                cd = New cComboData(v, v)
                .Items.Add(cd)
            Next
            .EndUpdate()
        End With
    End Sub

    '   データー追加
    Public Sub _Myヒストリデータの追加(ByVal hd() As String, Optional ByVal is先頭へ追加 As Boolean = True)

        With ComboBox1
            Dim i As Integer
            Dim newData As List(Of String) = New List(Of String)
            Dim isExistItem As Boolean
            Dim cd As cComboData
            '追加項目で既に存在する項目か、判定する.
            For Each h As String In hd
                isExistItem = False
                For Each Item As cComboData In .Items()
                    If h = Item.内部キー Then
                        isExistItem = True
                        Exit For
                    End If
                Next
                If Not isExistItem Then
                    newData.Add(h)
                End If
            Next

            ' Returns before BeginUpdate when there is nothing new, so no list redraw is started.
            If newData.Count = 0 Then Exit Sub

            .BeginUpdate()
            If is先頭へ追加 Then
                i = 0
                For Each h As String In newData
                    cd = New cComboData(h, h)
                    .Items.Insert(i, cd)
                    i = i + 1
                Next
            Else
                For Each h As String In newData
                    cd = New cComboData(h, h)
                    .Items.Add(cd)
                Next
            End If
            .EndUpdate()

        End With
    End Sub

    ''' <summary>
    ''' データーの追加: 追加データは先頭へ挿入し既存データがある場合は先頭へ移動します。
    ''' </summary>
    ''' <param name="hd"></param>
    ''' <remarks></remarks>
    Public Sub _Myヒストリデータの追加_先頭固定(ByVal ParamArray hd() As String)
        '       ①既存データを削除
        '       ②新データを追加
        Dim i As Integer
        ' Example: list [A,B,C] and arguments ("C","X"): C is removed, giving [A,B], and then C
        ' and X are inserted at the top in argument order, giving [C,X,A,B].
        Dim mistring As List(Of String) = New List(Of String)
        With ComboBox1
            .BeginUpdate()
            '①
            For Each d As String In hd
                Dim isExistItem As Boolean = False
                Dim cd As cComboData
                For Each Item As cComboData In .Items()
                    If d = Item.内部キー Then
                        ' Exit For ends the loop right after Remove, so the item collection is not
                        ' enumerated again after it has changed.
                        .Items.Remove(Item)
                        Exit For
                    End If
                Next
            Next
            '②
            i = 0
            For Each d As String In hd
                Dim cd As cComboData
                cd = New cComboData(d, d)
                .Items.Insert(i, cd)
                i += 1
            Next
            .EndUpdate()
        End With
    End Sub

    '   データー取得
    Public Property _Myデータ取得または設定() As String
        Get
            ' Returns only the text before the first tab: "abc" followed by a tab and "def" gives
            ' "abc", and empty text gives "".
            Dim wd() As String
            wd = Split(ComboBox1.Text, vbTab)
            Return wd(0)
        End Get
        Set(value As String)
            ' Nothing or empty clears both the text and the selection. Otherwise the first item
            ' whose key (for cComboData) or string equals value is selected; if none matches, only
            ' the text is set and no item is selected.
            If value Is Nothing OrElse "" = value Then
                ComboBox1.Text = ""
                ComboBox1.SelectedIndex = -1
            Else

                '   ( MyMemo )Indexの初期化
                For i As Integer = 0 To ComboBox1.Items.Count - 1
                    Dim wItemData As String = ""
                    If TypeOf ComboBox1.Items(i) Is cComboData Then
                        wItemData = CType(ComboBox1.Items(i), cComboData).内部キー
                    Else
                        If TypeOf ComboBox1.Items(i) Is String Then
                            wItemData = ComboBox1.Items(i)
                        End If
                    End If
                    If value = wItemData Then
                        ComboBox1.SelectedIndex = i
                        Exit Property
                    End If
                Next
                ComboBox1.Text = value
            End If
        End Set
    End Property

    Public Sub _Myデータ保存(Optional ByVal value As String = "")
        ' Saving needs a history item name, and Nothing compares equal to "" here. An empty value
        ' falls back to the combo's current text.
        If "" = _Myヒストリ項目名 Then
            Exit Sub
        End If
        If value = "" Then
            value = ComboBox1.Text
        End If
        MyHistoryCombo.saveToDBヒストリー項目(_Myヒストリ項目名, value)
    End Sub

    ''' <summary>
    ''' Exits on an empty value, or when the value equals the newest stored value for the item.
    ''' Otherwise the new sequence number is the highest plus one, and either an existing row with
    ''' the same value gets it or a new row is appended. Example: highest seq 7 holds "B", and
    ''' saving "A", which exists at seq 3, sets that row to 8, so "A" sorts first on the next load.
    ''' </summary>
    Public Shared Sub saveToDBヒストリー項目(itemName As String, value As String)

        If value = "" Then Exit Sub
        Dim mAdo As cAdo
        Dim seqNo As Integer
        Dim isInsertRecord As Boolean
        Dim historyID As String = ""

        mAdo = fc.AdoObj_Upd
        '       ①項目の最高Seq番号の取得
        mAdo.GetRs_Update("M_履歴", String.Format("[項目名] = '{0}' Order By [登録seq番号] Desc", Replace(itemName, "'", "''")))
        If mAdo.EOF Then
            seqNo = 0
        Else
            ' The descending order puts the row with the highest sequence number, which is also
            ' the newest value, first.
            seqNo = Null2Int(mAdo.GetInt("登録seq番号"))
            '           20141114 最新の内容と同じ場合は登録をやめる.
            If mAdo.GetString("値") = value Then
                Exit Sub
            End If
        End If

        '       ②同一データーが存在するか？
        seqNo += 1
        ' LIKE search under a Japanese collation that is case-, kana- and width-sensitive, with
        ' wildcards in value escaped first; the loop below still compares 値 with =, so only an
        ' exact match is reused instead of appending.
        mAdo.GetRs_Update("M_履歴", String.Format(" [項目名] = '{0}' And [値] Like '{1}' COLLATE Japanese_CS_AS_KS_WS",
                        Replace(itemName, "'", "''"), fc.s文字関係.EncodeChar(fc.s文字関係.Replace_Like文_WildCard(value), True)))

        isInsertRecord = True

        If mAdo.EOF Then
            isInsertRecord = True
        Else
            While mAdo.EOF = False
                If value = mAdo.GetString("値") Then
                    isInsertRecord = False
                    Exit While
                End If
                mAdo.MoveNext()
            End While
        End If
        '       ③挿入または更新
        If isInsertRecord Then
            mAdo.Append()
            mAdo.SetString("項目名", itemName)
            mAdo.SetString("値", value)
        End If
        ' Applies to the appended row, or to the matching row where the loop stopped.
        mAdo.SetInt("登録seq番号", seqNo)


        mAdo.Update()

    End Sub

    Public Property _MyMax漢字文字数() As Integer
        ' 20130822 追加
        Get
            Return ComboBox1.MaxLength
        End Get
        Set(ByVal value As Integer)
            If value > 0 Then
                ComboBox1.MaxLength = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Sets the same ComboBox1.MaxLength as _MyMax漢字文字数; zero or negative values are ignored.
    ''' </summary>
    Public WriteOnly Property MaxLength() As Integer
        ' 20130822 追加
        Set(ByVal value As Integer)
            If value > 0 Then
                ComboBox1.MaxLength = value
            End If
        End Set
    End Property

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.Width = ComboBox1.Width
        Me.Height = ComboBox1.Height


    End Sub
    ''' <summary>
    ''' Runs the same 50-row query as Loadヒストリ項目ToArray but fills the list directly from 値 read with
    ''' GetString; the item-name setter calls it.
    ''' </summary>
    Private Sub initControl()
        Dim mAdo As cAdo
        Dim cd As cComboData
        Dim sql As String
        mAdo = fc.AdoObj_Seq
        sql = String.Format("Select Top 50 * From [{0}] {1} [項目名] = '{2}' Order By [登録Seq番号] Desc",
                            "M_履歴", FCLib.mAdo.AdoMakeSqlWhere("", False), Replace(_Myヒストリ項目名, "'", "''"))
        mAdo.GetRs(sql)
        ' The list is cleared before BeginUpdate, so an item name with no rows leaves an empty
        ' list.
        ComboBox1.Items.Clear()
        With ComboBox1
            .BeginUpdate()
            While mAdo.EOF = False
                cd = New cComboData(mAdo.GetString("値"), mAdo.GetString("値"))
                ComboBox1.Items.Add(cd)
                mAdo.MoveNext()
            End While
            .EndUpdate()
        End With
    End Sub

    Public Event Click(sender As Object, e As EventArgs)

    Private Sub ComboBox1_Click(sender As Object, e As EventArgs) Handles ComboBox1.Click
        RaiseEvent Click(sender, e)
    End Sub

    ''' <summary>
    ''' Applies the stored IME setting again each time the inner combo receives focus.
    ''' </summary>
    Private Sub ComboBox1_GotFocus(sender As Object, e As EventArgs) Handles ComboBox1.GotFocus
        '     日本語変換するなら
        _Myかな漢字モード = mIME_OnOff
    End Sub

    ''' <summary>
    ''' On Shift+Delete, finds the item and asks for confirmation. It then raises _MyTextDeleting,
    ''' deletes the M_履歴 row, clears the text when needed, removes the item and raises
    ''' _MyTextDeleted. SuppressKeyPress keeps the Delete key from editing the text.
    ''' </summary>
    Private Sub ComboBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboBox1.KeyDown
        Dim eh As EventArgsMyHistoryCombo
        Dim mcd As cComboData
        Dim wText As String
        Dim queryCd As cComboData
        Dim adclass As cAdo
        If e.KeyCode = Windows.Forms.Keys.Delete AndAlso My.Computer.Keyboard.ShiftKeyDown Then
            '           20170126 削除の場合、イベントを返す.
            '       ********************************************************
            e.SuppressKeyPress = True
            mcd = CType(ComboBox1.SelectedItem, cComboData)
            ' When nothing is selected, the first item whose text equals the typed text is used
            ' instead.
            If mcd Is Nothing AndAlso "" <> ComboBox1.Text Then
                For Each queryCd In ComboBox1.Items
                    If queryCd.ToString = ComboBox1.Text Then
                        mcd = queryCd
                        Exit For
                    End If
                Next
            End If

            ' With no item found or empty text, nothing is asked, deleted or raised.
            If mcd Is Nothing OrElse mcd.ToString = "" Then Exit Sub
            ' ここに来てnullになることは無いから
            '           #Mymemo#  リストから削除
            '           ********************************************************
            wText = mcd.ToString
            If MsgBox("このキーワード[ " & wText & " ]を削除しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
            eh = New EventArgsMyHistoryCombo
            If Not mcd Is Nothing Then
                eh.対象_文字列 = wText
                eh.SQLキー文字列 = mcd.内部キー
                RaiseEvent _MyTextDeleting(Me, eh)

                adclass = fc.AdoObj_Upd
                adclass.GetRs_Update("M_履歴",
                                     String.Format(" [項目名] = '{0}' And [値] Like '{1}' COLLATE Japanese_CS_AS_KS_WS",
                                                   Replace(_Myヒストリ項目名, "'", "''"), fc.s文字関係.EncodeChar(fc.s文字関係.Replace_Like文_WildCard(eh.SQLキー文字列), True)))

                ' Only the first row of the result is deleted.
                If adclass.EOF = False Then
                    adclass.Delete()
                    adclass.Update()
                End If
                ' Items are built with the same string as text and key, so this normally clears
                ' the box before the item is removed.
                If mcd.内部キー = wText Then
                    Me._Myデータ取得または設定 = ""
                End If
                ComboBox1.Items.Remove(mcd)
            End If

            RaiseEvent _MyTextDeleted(Me, eh)
        End If

    End Sub

    Private Sub ComboBox1_LostFocus(sender As Object, e As EventArgs) Handles ComboBox1.LostFocus
        For Each cd As cComboData In ComboBox1.Items
            If cd.ToString = ComboBox1.Text Then
                Exit Sub

            End If
        Next

    End Sub


    ''' <summary>
    ''' Selection changes are passed on only while the inner combo is visible.
    ''' </summary>
    Private Sub ComboBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedValueChanged
        If ComboBox1.Visible Then
            RaiseEvent _MySelectedValueChanged(sender, e)
        End If
    End Sub

    Private Sub ComboBox1_TextChanged(sender As Object, e As EventArgs) Handles ComboBox1.TextChanged
        RaiseEvent _MyTextChanged(sender, e)
    End Sub

    Private Sub ComboBox1_Validated(sender As Object, e As EventArgs) Handles ComboBox1.Validated
        For Each cd As cComboData In ComboBox1.Items
            If cd.ToString = ComboBox1.Text Then
                Exit Sub
            End If
        Next
    End Sub


    Private Sub MyHistoryCombo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The inner combo takes the control's back color when it loads.
        ComboBox1.BackColor = Me.BackColor
    End Sub

End Class
