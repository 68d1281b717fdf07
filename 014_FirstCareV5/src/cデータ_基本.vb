' Base class for table-bound data records: public fields of a subclass are mapped by reflection to
' database columns, loaded from and saved to an FCLib.cAdo recordset, and shown in or read back
' from screen controls. initData builds the item list of cItemData entries, each pairing a field
' with its column type, size and optional control, and takes field and item lists from mClassPool
' by class type; ModifyList adds one entry per matched field using the table schema. LoadData and
' LoadData_Ado clear the fields and then copy columns in, while SaveData takes a DB lock, selects
' the row by 更新キー and calls SaveData_Ado, which writes the values and appends to a change log.
' Overridable hooks (LoadData_直後の処理, SaveData_直前の処理, SaveData_Lock直後, SaveData_Extra,
' List2Combo_1行編集) let subclasses add steps. Shared helpers read lists of records and fill
' ListView, ComboBox and ListBox controls with them.
Imports FCLib

Public MustInherit Class cデータ_基本 : Implements IDataClass


  '基本
  'SELECT文を作成するための情報

  Public Property SQL_TblName As String = ""

  ''' <summary>
  ''' WHERE condition text. View2Data, Combo2Data and the save of a new record set it to an 更新キー
  ''' match, and LoadData falls back to it when no condition is passed.
  ''' </summary>
  Public Property SQL_Find As String = ""

  ''' <summary>
  ''' ORDER BY text that LoadData uses when no order is passed; a non-empty order argument to
  ''' LoadData replaces it.
  ''' </summary>
  Public Property SQL_Order As String = ""


  '各種設定
  '更新条件
  '最終更新情報(参照のみ)
  Public Property 更新キー As String = ""          '自動生成キー(cAdo.cs 参照)
  ''' <summary>
  ''' Filled from the レコード更新情報 column on load and from adoObj.GetObjDate after an update; ClearData
  ''' resets it to Nothing.
  ''' </summary>
  Public Property 最終更新日 As DateTime = Nothing

  ''' <summary>
  ''' Items pairing each mapped public field with its column name, type, size and optional screen
  ''' control. When it is empty, ClearData, LoadData_Ado, SaveData and DeleteData call
  ''' initData(Nothing) first.
  ''' </summary>
  Private mItemList As New List(Of FCLib.cItemData)
  ''' <summary>
  ''' Reflected public fields of the concrete class, fetched from mClassPool on first use.
  ''' ModifyList reloads it when the array is empty, while initData and MakeリストOf基本データ reload it
  ''' when it holds at most one entry.
  ''' </summary>
  Private mPublicFieldList() As Reflection.FieldInfo = New Reflection.FieldInfo() {}

  ''' <summary>ユーザー定義項目一覧</summary>
  Public ReadOnly Property ItemList As List(Of FCLib.cItemData)
    Get
      Return mItemList
    End Get
  End Property

  ''' <summary>
  ''' Subclasses return their own type. It keys the class pool and the item pool, so the fields
  ''' reflected are those of the subclass and not those of this base.
  ''' </summary>
  Public MustOverride Function GetDataClassType() As Type

  Public Sub New()
  End Sub

  ''' <summary>
  ''' An empty table name leaves the instance without items, and the first method that finds
  ''' mItemList empty builds them. Passing itemList binds fields to the given screen items instead
  ''' of the pooled list.
  ''' </summary>
  Public Sub New(ByRef itemList As List(Of FCLib.cItemData), ByVal dbTableName As String)
    If "" = dbTableName Then Exit Sub
    SQL_TblName = dbTableName
    initData(itemList)
  End Sub

  ''' <summary>
  ''' Loads the current record of adoObj straight into this instance; no table name or item list is
  ''' set up here.
  ''' </summary>
  Public Sub New(ByVal adoObj As FCLib.cAdo)
    '1レコード読込み
    adoObj.Load_1レコード(Me, Nothing)
  End Sub

  '内部変数に結びついた項目設定を読込む
  Public Sub ModifyList(DbFieldName As String)
    Dim classType As Type = GetDataClassType()
    If mPublicFieldList.Length <= 0 Then
      mPublicFieldList = mClassPool.GetClassPool(classType)
    End If

    '該当項目検索
    Dim pubField As Reflection.FieldInfo
    For Each pubField In mPublicFieldList
      ' Both sides are compared with leading and trailing underscores removed, after the DB name's
      ' symbols are converted to their public spelling. For example, the DB name 住所〒 becomes 住所_郵番
      ' and pairs with a field of that name.
      If trimUnderLine(pubField.Name) = trimUnderLine(Convertフィールド名(en.フィールド名_変換モード.To_Publicフィールド名, DbFieldName)) Then
        '?ライブラリー(fcLib)に元ある場合のみ
        Dim itemName As String = ""
        Dim sqlType As String = ""
        Dim sqlSize As Integer = 0
        itemName = trimUnderLine(DbFieldName)
        ' Looks up the column's type and size in the table definition held in an embedded
        ' CreateTable script; sqlType stays empty when the column is not found there.
        mSchema.Schema_GetColInf(SQL_TblName, itemName, sqlType, sqlSize, My.Resources.CreateTable_SQL_V6_居宅版)
        ' A column found in the script, or a DB name that begins with an underscore, is
        ' registered. String and Boolean fields are stored as varchar and DateTime as datetime
        ' whatever the script says, while Integer and other types keep the script's type.
        If sqlType <> "" Or Mid(DbFieldName, 1, 1) = "_" Then
          If pubField.FieldType.Equals(GetType(String)) Then
            sqlType = "varchar"
          ElseIf pubField.FieldType.Equals(GetType(Boolean)) Then
            sqlType = "varchar"
          ElseIf pubField.FieldType.Equals(GetType(DateTime)) Then
            sqlType = "datetime"
          End If

          Dim tmpStr As String = ""
          ' Schema string in the form name,type,size,radio value, for example "氏名,varchar,20," for
          ' a 20-character column; the fourth part is left empty here.
          tmpStr = String.Format("{0},{1},{2},{3}", itemName, sqlType, sqlSize, "")
          ' Once per field: the constructors and MakeList ask again for fields the (pooled, shared) list holds.
          If Not mItemList.Exists(Function(x) x.FI_項目 Is pubField AndAlso x.DB_項目名 = itemName) Then cItemData.Add(mItemList, Nothing, "", tmpStr, pubField) '全て登録する
          Exit Sub  'サブルーチン完了
        End If
        ' A matched field with no schema entry passes silently when its name marks it as display
        ' or search only. Either way, scanning goes on with the remaining fields.
        If InStr(DbFieldName, "_表示用") > 0 Or
           InStr(DbFieldName, "_画面表示用") > 0 Or
           InStr(DbFieldName, "_検索用") > 0 Then
          '表示用出力用変数専用の為、エラーにしないでスルー
        Else

          Debug.Print("ModifyList: SQL定義体に指定のフィールドが見つからない（ただし、本当にDBに存在しないPublic変数フィールドならOK） - " & DbFieldName)
        End If
      End If
    Next pubField

    ' Reached only when no field was registered; the same suffix test suppresses the debug
    ' message.
    If InStr(DbFieldName, "_表示用") > 0 Or
       InStr(DbFieldName, "_画面表示用") > 0 Or
       InStr(DbFieldName, "_検索用") > 0 Then
      '表示用出力用変数専用の為、エラーにしないでスルー
    Else
      Debug.Print("ModifyList: 項目が見つからない（ただし、本当にDBに存在しないPublic変数フィールドならOK）- " & DbFieldName)
    End If
  End Sub

  '内部変数に結びついた項目設定を読込む
  Sub ModifyList_View(Of T)(ListView As T)
    ' The double cast lets any T be passed, but T must be a Control or the cast throws
    ' InvalidCastException.
    Dim lv As Control = CType(CType(ListView, Object), Control)
    Dim tagList() As String
    Dim tagStr As String = fc.s文字関係.Null2String(lv.Tag)
    If "" = tagStr Then Exit Sub 'サブルーチン完了

    'Tagに項目が指定されている場合
    tagList = Split(tagStr, ",") : For Each tag2 In tagList
      Dim tag As String = tag2 '10項目目以降も指定可能にする！1バイト対策
      If InStr(tag, "/") > 0 Then
        ' Keeps only the text before the first slash, so "氏名/2" becomes "氏名".
        tag = Mid$(tag, 1, InStr(tag, "/") - 1) '/で始まる1バイト目はソート用(10項目目以降も先頭に何々/とすればソート可能)
      End If

      ModifyList(tag)
    Next
  End Sub

  ''' <summary>
  ''' Marks as 未定義 the first item whose DB name matches publicName, compared case-insensitively with
  ''' the surrounding underscores of publicName removed. LoadData_Ado then skips that item.
  ''' </summary>
  Sub NoDBItem(publicName As String)
    Dim item As cItemData
    For Each item In mItemList
      If trimUnderLine(publicName.ToLower) = item.DB_項目名.ToLower Then
        item.DB_タイプ = "未定義"
        Exit For
      End If
    Next
  End Sub

  Public Sub initData(ByRef itemList As List(Of cItemData))
    Dim classType As Type = GetDataClassType()

    ' First-time path. With at most one field known, the field list comes from the pool. Without
    ' caller items, the pooled item list for this class is reused, or, if there is none, built
    ' once by running ModifyList on each field's DB name and stored back into the pool.
    If mPublicFieldList.Length <= 1 Then
      mPublicFieldList = mClassPool.GetClassPool(classType)
      If itemList Is Nothing Then
        mItemList = mClassPool.GetItemDataPool(classType)
        If mItemList Is Nothing Then
          mItemList = New List(Of cItemData)
          Dim pubField As Reflection.FieldInfo
          For Each pubField In mPublicFieldList
            ModifyList(Convertフィールド名(en.フィールド名_変換モード.To_DBフィールド名, pubField.Name))
          Next
          mClassPool.SetItemDataPool(classType, mItemList)
        End If
        ' The pooled or newly built item list is final here, so the per-field pass below does not
        ' run again.
        Exit Sub
      End If
    End If

    ' The field list is already loaded, so rerunning ModifyList for each field adds only the
    ' entries not yet in mItemList.
    If itemList Is Nothing Then
      Dim pubField As Reflection.FieldInfo
      For Each pubField In mPublicFieldList
        ModifyList(Convertフィールド名(en.フィールド名_変換モード.To_DBフィールド名, pubField.Name))
      Next
    Else
      Dim tagStr As String = ""
      Dim tagCnt As Integer = 0
      ' Caller-supplied items: each DB name is converted to its public spelling and bound to the
      ' field whose underscore-trimmed name equals it, carrying the item's control and screen type
      ' along.
      For Each item In itemList
        Dim tagName As String = Convertフィールド名(en.フィールド名_変換モード.To_Publicフィールド名, item.DB_項目名)
        ' Debug-only list of converted names, collected on a machine whose name contains the given
        ' text. Names are space-separated until more than 170 have been collected and one per line
        ' after that, and the list is shown when a name is not found.
        If fc._IsDebug() AndAlso 0 < InStr(fc.nネットワーク関係.コンピュータ名(), UCase("DEVPC")) Then
          If 170 < tagCnt Then
            tagStr &= tagName & vbCrLf
          Else
            tagStr &= tagName & " "
          End If
          tagCnt = tagCnt + 1
        End If
        Dim isFound項目名 As Boolean = False
        Dim pubField As Reflection.FieldInfo
        For Each pubField In mPublicFieldList
          If trimUnderLine(pubField.Name) = tagName Then
            Dim dbSchema As String = ""
            dbSchema = String.Format("{0},{1},{2},{3}", item.DB_項目名, item.DB_タイプ, item.DB_長さ, item.ラジオボタン値)
            ' An inverted item puts 反 in the fourth schema part in place of its radio value.
            If item.Is値反転 Then
              dbSchema = String.Format("{0},{1},{2},{3}", item.DB_項目名, item.DB_タイプ, item.DB_長さ, "反")
            End If
            Call cItemData.Add(mItemList, item.画面_コントロール, item.画面_項目タイプ, dbSchema, pubField)
            isFound項目名 = True
            Exit For
          End If
        Next
        If Not isFound項目名 Then
          If fc._IsDebug() AndAlso 0 < InStr(fc.nネットワーク関係.コンピュータ名(), UCase("DEVPC")) Then
            MsgBox(tagCnt & "件")
            MsgBox(tagStr)
          End If
          ' An item with no matching field is skipped in release builds; in debug builds it halts
          ' execution.
          If fc._IsDebug() Then MsgBox("フィールドが見つかりません(Public変数未定義) - " & tagName) : Stop
        End If
      Next
    End If
  End Sub

  ''' <summary>
  ''' Resets each settable public field to a blank for its type: an empty string, False,
  ''' Integer.MinValue or DateTime.MinValue. Fields of other types keep their values. LoadData and
  ''' LoadDataBy更新キー call it before reading, so when no record is found the fields are left blank.
  ''' </summary>
  Public Overridable Sub ClearData()
    '一旦初期化:初期化する事によってnew で この関数を呼び出す
    '通常の処理では必ず初回は、クラス内のコンストラクターによって、
    '初期化しておく、ただし、リストからの復帰などの場合には、
    '古いデータが残る恐れがある為、セーブする前のクリアーは必ずコールすべき処理

    If mItemList.Count = 0 Then
      ' initData fills mPublicFieldList, which the loop below walks.
      Call initData(Nothing)
    End If

    Dim Field As Reflection.FieldInfo : For Each Field In mPublicFieldList
      If Field.IsLiteral Then Continue For ' a data class's Public Const (its table name) can't be set
      With Field
        If .FieldType.Equals(GetType(String)) Then
          .SetValue(Me, "")
        ElseIf .FieldType.Equals(GetType(Boolean)) Then
          .SetValue(Me, False)
        ElseIf .FieldType.Equals(GetType(Integer)) Then
          ' Integers are blanked to Integer.MinValue rather than 0, so a cleared integer differs
          ' from a stored 0.
          .SetValue(Me, Integer.MinValue)
        ElseIf .FieldType.Equals(GetType(DateTime)) Then
          .SetValue(Me, DateTime.MinValue)
        Else
          '未実装
        End If
      End With
    Next

    更新キー = "" : 最終更新日 = Nothing

  End Sub

  ''' <summary>
  ''' Reads every row matching findStr from tblName into a new List(Of T), and T must derive from
  ''' this class. Each row gets its pooled field list and the table name and is loaded with
  ''' Load_1レコード, without building an item list. On a database error a message is shown and the rows
  ''' read so far are returned, including the row that was being loaded.
  ''' </summary>
  Public Shared Function MakeリストOf基本データ(Of T As New)(tblName As String, findStr As String, orderStr As String,
                                            Optional additionalSelectField As String = "") As List(Of T)
    Dim makeList As List(Of T) = New List(Of T)
    ' While a lock is held the update connection is used instead of the sequential one.
    Dim adoObj As FCLib.cAdo = fc.AdoObj_Seq : If FCLib.cAdo.Isロック中 Then adoObj = fc.AdoObj_Upd

    Try
      Dim orderProc As String = orderStr
      ' Order text without the word order, in any case, gets " Order By " prepended, so "日付 DESC"
      ' becomes " Order By 日付 DESC"; text already containing the word passes through unchanged.
      If orderProc <> "" AndAlso InStr(LCase(orderProc), LCase("order")) = 0 Then
        orderProc = " Order By " & orderProc
      End If
      If additionalSelectField = "" Then
        adoObj.GetRs_SelectAll(tblName, findStr, orderProc)
      Else
        ' The extra select expressions are appended after *, so each row carries the table columns
        ' plus the extra ones.
        adoObj.GetRs(String.Format("Select *, " & additionalSelectField & " From [{0}] {1} {2} {3}",
                                   tblName, mAdo.AdoMakeSqlWhere("", False), findStr, orderProc))
      End If
      While Not adoObj.EOF
        Dim item As T = New T
        makeList.Add(item)
        Dim i As cデータ_基本 = DirectCast(CObj(item), cデータ_基本)
        With i
          If .mPublicFieldList.Length <= 1 Then
            Dim classType As Type = .GetDataClassType()
            .mPublicFieldList = mClassPool.GetClassPool(classType)
          End If
          .SQL_TblName = tblName
          adoObj.Load_1レコード(i, .mPublicFieldList)
        End With
        adoObj.MoveNext()
      End While
      Return makeList
    Catch ex As Exception
      MsgBox("データベース関連のエラーです。cデータ_基本.MakeリストOf基本データ() - " & ex.Message & vbCr & vbCr & ex.StackTrace)
      If fc._IsDebug() Then Stop
    End Try
    Return makeList
  End Function

  Const LIST_SIZE_ONEBLOCK As Integer = 100
  ''' <summary>
  ''' Works like MakeリストOf基本データ but returns an exactly sized array. Each row is loaded through
  ''' initData, ModifyList and LoadData_Ado, so LoadData_直後の処理 runs for every row. A caller-supplied
  ''' adoObj is used as is.
  ''' </summary>
  Public Shared Function MakeList(Of T As New)(tblName As String, findStr As String, orderStr As String,
                                            Optional additionalSelectField As String = "",
                                            Optional adoObj As FCLib.cAdo = Nothing) As T()
    ' Declaring the array with 100 gives 101 slots, indices 0 to 100.
    Dim resultList(LIST_SIZE_ONEBLOCK) As T

    If adoObj Is Nothing Then
      ' The update connection is taken only when maintenance made this call and a lock is held.
      adoObj = fc.AdoObj_Seq : If mMaintenance.IsCalledMaintenance AndAlso FCLib.cAdo.Isロック中 Then adoObj = fc.AdoObj_Upd
    End If

    Try
      If orderStr <> "" AndAlso InStr(LCase(orderStr), LCase("order")) = 0 Then
        orderStr = " Order By " & orderStr
      End If
      If additionalSelectField = "" Then
        adoObj.GetRs_SelectAll(tblName, findStr, orderStr)
      Else
        adoObj.GetRs(String.Format("Select *, " & additionalSelectField & " From [{0}] {1} {2} {3}",
                                   tblName, mAdo.AdoMakeSqlWhere("", False), findStr, orderStr))
      End If
      Dim recIndex As Integer
      For recIndex = 0 To 999999
        If adoObj.EOF Then Exit For
        ' Grows in blocks. At the 102nd row, recIndex 101 exceeds the upper bound 100 and the
        ' array is resized to run from 0 to 201.
        If UBound(resultList) < recIndex Then
          ReDim Preserve resultList(recIndex + LIST_SIZE_ONEBLOCK)
        End If
        resultList(recIndex) = New T
        Dim i As cデータ_基本 = DirectCast(CObj(resultList(recIndex)), cデータ_基本)
        With i
          .SQL_TblName = tblName
          ' Builds or reuses the item list so that LoadData_Ado has entries for this instance's
          ' fields.
          .initData(Nothing)
          For Each p In i.ItemList
            .ModifyList(p.DB_項目名)
          Next
          .LoadData_Ado(adoObj)
        End With
        adoObj.MoveNext()
      Next
      ' Trims the array to the rows read. After 3 rows recIndex is 3 and the upper bound becomes
      ' 2; with no rows the bound -1 gives an empty array.
      ReDim Preserve resultList(recIndex - 1)
      Return resultList
    Catch ex As Exception
      MsgBox("データベース関連のエラーです。MakeList() - " & ex.Message & vbCr & vbCr & ex.StackTrace)
      If fc._IsDebug() Then Stop
    End Try
    ' On failure the result is an empty array, so the control ends up empty.
    ReDim resultList(-1) : Return resultList
  End Function

  ''' <summary>
  ''' Fills a ListView whose Tag lists field names separated by commas. The first name becomes the
  ''' row text and each further name a subitem, in tag order. A name that matches no public field
  ''' gives an empty cell, so the columns stay aligned. Each element's mPublicFieldList must already
  ''' be loaded.
  ''' </summary>
  Public Shared Function List2View(Of T)(dataList() As T, ListView As ListView) As Boolean
    Dim tagList() As String = Split(ListView.Tag, ",")
    With ListView.Items
      .Clear()
      Dim data As T
      For Each data In dataList
        Dim i As cデータ_基本 = DirectCast(CObj(data), cデータ_基本)
        Dim tagIndex As Integer
        For tagIndex = 0 To tagList.Length - 1
          Dim findFlag As Boolean = False
          Dim foundFI As Reflection.FieldInfo = Nothing
          Dim pubField As Reflection.FieldInfo
          For Each pubField In i.mPublicFieldList
            If tagList(tagIndex) = trimUnderLine(pubField.Name) Then
              findFlag = True
              foundFI = pubField
              Exit For
            End If
          Next pubField
          Dim showData As String = ""
          ' The field value is converted implicitly to String for display.
          If findFlag Then showData = foundFI.GetValue(i)
          If tagIndex = 0 Then
            .Add(showData)
          Else
            With .Item(.Count - 1).SubItems
              Dim subItem As New ListViewItem.ListViewSubItem
              subItem.Text = showData
              .Add(subItem)
            End With
          End If
        Next
      Next data
    End With
  End Function

  ''' <summary>
  ''' Copies the element at the first selected row into this instance and points SQL_Find at its
  ''' 更新キー, so a following LoadData or SaveData works on that record. viewList must be in the same
  ''' order as the rows.
  ''' </summary>
  Public Overridable Sub View2Data(ByVal lv As ListView, ByVal viewList() As cデータ_基本)
    If lv.SelectedIndices.Count = 0 Then
      If fc._IsDebug() Then
        MsgBox("cデータ_基本:View2Data() : 行が未選択")
        Stop
      End If
    End If
    Call cデータ_基本.CopyTo(viewList(lv.SelectedIndices.Item(0)), Me)
    SQL_Find = String.Format("[{0}] = '{1}'", "更新キー", 更新キー)
  End Sub

  ''' <summary>
  ''' Each combo entry holds the row text and the record's 更新キー. A subclass override of
  ''' List2Combo_1行編集 builds the text; otherwise the values of the fields named in Tag, looked up
  ''' through ItemList, are joined with spaces. For example, Tag "区分,名称" with the values "A" and
  ''' "本店" gives "A 本店". A Nothing element ends the fill, and the row whose key equals selecting更新キー
  ''' is selected, the last one if several match.
  ''' </summary>
  Public Shared Function List2Combo(Of T)(dataList() As T, Combo As ComboBox, selecting更新キー As String) As Boolean
    Dim tagList() As String = Split(Combo.Tag, ",")
    With Combo.Items
      .Clear()
      Dim data As T
      For Each data In dataList
        Dim i As cデータ_基本 = DirectCast(CObj(data), cデータ_基本)
        If i Is Nothing Then Exit For
        Dim oneLine As Text.StringBuilder = New Text.StringBuilder()
        Dim isReplacedOurSelf = i.List2Combo_1行編集(oneLine)
        If Not isReplacedOurSelf Then
          Dim tagIndex As Integer
          For tagIndex = 0 To tagList.Length - 1
            Dim findFlag As Boolean = False
            Dim foundFI As cItemData = Nothing
            For Each fi As cItemData In i.ItemList
              If tagList(tagIndex) = trimUnderLine(fi.FI_項目.Name) Then
                findFlag = True
                foundFI = fi
                Exit For
              End If
            Next fi
            If findFlag Then
              If oneLine.Length > 0 Then oneLine.Append(" ")
              oneLine.Append(foundFI.FI_項目.GetValue(i))
            End If
          Next tagIndex
        End If
        ' Rows whose text is empty are added too. Combo2Data indexes comboList by SelectedIndex,
        ' so the two lists line up.
        Dim comboData As cComboData = New cComboData(oneLine.ToString, i.更新キー)
        .Add(comboData)
        If i.更新キー = selecting更新キー Then Combo.SelectedIndex = .Count - 1
      Next data
    End With
  End Function

  ''' <summary>
  ''' Same fill as the ComboBox overload, but into a ListBox.
  ''' </summary>
  Public Shared Function List2Combo(Of T)(dataList() As T, ListBox1 As ListBox, selecting更新キー As String) As Boolean
    Dim tagList() As String = Split(ListBox1.Tag, ",")
    With ListBox1.Items
      .Clear()
      Dim data As T
      For Each data In dataList
        Dim i As cデータ_基本 = DirectCast(CObj(data), cデータ_基本)
        If i Is Nothing Then Exit For
        Dim oneLine As Text.StringBuilder = New Text.StringBuilder()
        Dim isReplacedOurSelf = i.List2Combo_1行編集(oneLine)
        If Not isReplacedOurSelf Then
          Dim tagIndex As Integer
          For tagIndex = 0 To tagList.Length - 1
            Dim findFlag As Boolean = False
            Dim foundFI As cItemData = Nothing
            For Each fi As cItemData In i.ItemList
              If tagList(tagIndex) = trimUnderLine(fi.FI_項目.Name) Then
                findFlag = True
                foundFI = fi
                Exit For
              End If
            Next fi
            If findFlag Then
              If oneLine.Length > 0 Then oneLine.Append(" ")
              oneLine.Append(foundFI.FI_項目.GetValue(i))
            End If
          Next tagIndex
        End If
        Dim comboData As cComboData = New cComboData(oneLine.ToString, i.更新キー)
        .Add(comboData)
        If i.更新キー = selecting更新キー Then ListBox1.SelectedIndex = .Count - 1
      Next data
    End With
  End Function

  ''' <summary>List2Comboにて、独自で行編集する場合、trueを返すようにしてください。</summary>
  Public Overridable Function List2Combo_1行編集(editLine As Text.StringBuilder) As Boolean
    Return False  'Falseならdefaultの行の処理を行う
  End Function


  ''' <summary>
  ''' Copies the element at the combo's selected index into this instance and points SQL_Find at its
  ''' record.
  ''' </summary>
  Public Overridable Sub Combo2Data(ByVal combo As ComboBox, ByVal comboList() As cデータ_基本)
    If combo.SelectedIndex < 0 Then
      If fc._IsDebug() Then
        MsgBox("cデータ_基本:Combo2Data() : 行が未選択")
        Stop
      End If
    End If
    Call cデータ_基本.CopyTo(comboList(combo.SelectedIndex), Me)
    SQL_Find = String.Format("[{0}] = '{1}'", "更新キー", 更新キー)
  End Sub

  ''' <summary>
  ''' ListBox overload of the same copy.
  ''' </summary>
  Public Overridable Sub Combo2Data(ByVal ListBox1 As ListBox, ByVal comboList() As cデータ_基本)
    If ListBox1.SelectedIndex < 0 Then
      If fc._IsDebug() Then
        MsgBox("cデータ_基本:Combo2Data() : 行が未選択")
        Stop
      End If
    End If
    Call cデータ_基本.CopyTo(comboList(ListBox1.SelectedIndex), Me)
    SQL_Find = String.Format("[{0}] = '{1}'", "更新キー", 更新キー)
  End Sub

  ''' <summary>同種クラス間のフィールドコピー(Publicフィールド対象)</summary>
  Public Shared Sub CopyTo(fromInstance As cデータ_基本, toInstance As cデータ_基本)
    Dim pubField As Reflection.FieldInfo
    ' The field list is taken from the source, so the source must have its list loaded and the
    ' target must be of a type that declares those fields; the SQL_* properties are not copied.
    For Each pubField In fromInstance.mPublicFieldList
      pubField.SetValue(toInstance, pubField.GetValue(fromInstance))
    Next pubField
    toInstance.更新キー = fromInstance.更新キー
    toInstance.最終更新日 = fromInstance.最終更新日
  End Sub

  ''' <summary>
  ''' Loads the first record matching the condition into this instance. Empty arguments fall back to
  ''' SQL_TblName, SQL_Find and SQL_Order, and non-empty find and order arguments are stored in
  ''' those properties for later calls. The fields are cleared first, so when nothing matches they
  ''' stay blank and the result is still True.
  ''' </summary>
  Public Overridable Function LoadData(Optional ByVal defaultTblName As String = "", Optional ByVal defaultFindStr As String = "", Optional ByVal defaultOrderStr As String = "") As Boolean
    If "" = defaultTblName Then defaultTblName = SQL_TblName
    If "" <> defaultFindStr Then
      SQL_Find = defaultFindStr
    Else
      defaultFindStr = SQL_Find
    End If
    If "" = defaultFindStr Then
      If fc._IsDebug() Then
        MsgBox("LoadData():条件指定なし！") : Stop
      End If
    End If
    If "" = defaultTblName Then
      If fc._IsDebug() Then
        MsgBox("LoadData():テーブル名指定なし！") : Stop
      End If
    End If
    If "" <> defaultOrderStr Then
      SQL_Order = defaultOrderStr
    Else
      defaultOrderStr = SQL_Order
    End If

    Call Me.ClearData()
    Dim dbObj As FCLib.cAdo = fc.AdoObj_Seq
    ' The logged statement is for tracing only; GetRs_SelectAll builds the query actually run.
    PropLog.Debugログ出力("Select * From " & defaultTblName & " Where " & defaultFindStr & " Order By " & defaultOrderStr)
    dbObj.GetRs_SelectAll(defaultTblName, defaultFindStr, defaultOrderStr)
    If dbObj.EOF = False Then
      Return LoadData_Ado(dbObj)
    Else
      ' レコードなしは正常終了
      Return True
    End If
  End Function

  ''' <summary>
  ''' Loads by key, defaulting to this instance's own 更新キー. Single quotes are doubled so the key
  ''' stays one SQL string literal, turning a'b into 'a''b'. SQL_Find is left unchanged.
  ''' </summary>
  Public Function LoadDataBy更新キー(Optional p更新キー As String = "") As Boolean
    If p更新キー = "" Then p更新キー = 更新キー
    Call Me.ClearData()
    Dim adoObj As FCLib.cAdo = fc.AdoObj_Seq
    adoObj.GetRs_SelectAll(SQL_TblName, String.Format("[更新キー] = '{0}'", Replace(p更新キー, "'", "''")), "")
    If adoObj.EOF = False Then
      Return LoadData_Ado(adoObj)
    Else
      ' レコードなしは正常終了
      Return True
    End If
  End Function

  ''' <summary>データベース接続に失敗した場合画面だけは立ち上がった状態でNULLか必須入力で落ちないようにする(ユーザビリティ向上)</summary>
  Public Sub LoadDataキャッシュ専用()
    ' Reads M_初期値情報 through the cache-only connection. The fields are not cleared first, and
    ' nothing changes when the table is empty.
    Dim dbObj As FCLib.cAdo = fc.__キャッシュ読込み専用_AdoObj
    With dbObj
      .GetRs_SelectAll("M_初期値情報", "", "")
      If .EOF = False Then
        LoadData_Ado(dbObj)
      End If
    End With
  End Sub

  ''' <summary>
  ''' Hook run at the end of LoadData_Ado, after all fields are set; empty here.
  ''' </summary>
  Public Overridable Sub LoadData_直後の処理()
  End Sub

  Public Overridable Function LoadData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean
    'レコードにエントリが無い場合、クラスのフィールドはClearDataによって
    'DB_Field用（表示用を含む）クラスの初期化値でリセットされているものとする
    ' A class made without a table name (cデータ_サテライト情報) takes the table of the recordset it reads.
    If "" = SQL_TblName Then SQL_TblName = adoObj.TableName
    ' The item list is built on demand so the columns can be mapped.
    If mItemList.Count = 0 Then Call initData(Nothing)
    更新キー = adoObj.GetString("更新キー")
    最終更新日 = adoObj.GetDate("レコード更新情報")

    Dim i As cItemData : For Each i In mItemList
      With i
        Dim wkValStr As String = ""
        Dim sqlFieldName As String
        ' Items marked 未定義 by NoDBItem, or without a field, are skipped. The column name is the
        ' field name with its surrounding underscores removed and its symbols converted back, so
        ' the field 住所_郵番 reads the column 住所〒.
        If .DB_タイプ <> "未定義" And (.FI_項目 IsNot Nothing) Then
          sqlFieldName = Convertフィールド名(en.フィールド名_変換モード.To_DBフィールド名, trimUnderLine(.FI_項目.Name))
          If .FI_項目.FieldType.Equals(GetType(String)) Then
            ' Strings are read through GetDecodeString; fields of types other than String,
            ' Boolean, Integer and DateTime are not read.
            wkValStr = adoObj.GetDecodeString(sqlFieldName)
            .FI_項目.SetValue(Me, wkValStr)
          ElseIf .FI_項目.FieldType.Equals(GetType(Boolean)) Then
            .FI_項目.SetValue(Me, adoObj.GetBoolean(sqlFieldName))
          ElseIf .FI_項目.FieldType.Equals(GetType(Integer)) Then
            .FI_項目.SetValue(Me, adoObj.GetInt(sqlFieldName))
          ElseIf .FI_項目.FieldType.Equals(GetType(DateTime)) Then
            .FI_項目.SetValue(Me, adoObj.GetDate(sqlFieldName))
          Else
            '未実装
          End If
        End If
      End With
    Next

    LoadData_直後の処理()
    Return True
  End Function

  ''' <summary>
  ''' Shows each item's value in its control through cItemData.DispVal; a history combo also reloads
  ''' the history list for its history name.
  ''' </summary>
  Public Overridable Sub Data2Screen()
    Dim i As cItemData
    For Each i In ItemList
      cItemData.DispVal(i, Me)
      If TypeOf i.画面_コントロール Is MyHistoryCombo Then
        Dim MyHistCmb As MyHistoryCombo = DirectCast(i.画面_コントロール, MyHistoryCombo)
        MyHistCmb._Myデータ読込み(MyHistCmb._Myヒストリ項目名)
      End If
    Next
  End Sub

  ''' <summary>
  ''' Reads each control back into its field through cItemData.ReadVal. All fields bound to radio
  ''' buttons are reset before any read, so the reads that follow start from False or an empty
  ''' string.
  ''' </summary>
  Public Overridable Function Screen2Data() As Boolean
    Debug.Print("Base >>>>>>Screen2Data()")
    Dim i As cItemData
    For Each i In ItemList
      If TypeOf i.画面_コントロール Is RadioButton Then
        If i.FI_項目.FieldType.Equals(GetType(Boolean)) Then
          i.FI_項目.SetValue(Me, False)
        ElseIf i.FI_項目.FieldType.Equals(GetType(String)) Then
          i.FI_項目.SetValue(Me, "")
        End If
      End If
    Next

    For Each i In ItemList
      cItemData.ReadVal(i, Me)
    Next

    Return True
  End Function

  ''' <summary>
  ''' The base answer is that no confirmation is needed, with an empty message; subclasses override
  ''' it to ask before a new record is added.
  ''' </summary>
  Public Overridable Function Is保存時に新規追加確認必要(ByRef oMsgInf As String) As Boolean
    '新規追加かどうかの最終判定材料(画面入力対象項目が無いものは、漏洩を起こさない為、常時「新規追加」を自動的に行う)
    'データが何も入力されていない場合は保存処理自体をやり直す（新規追加の強行）
    oMsgInf = ""
    Return False
  End Function

  ''' <summary>
  ''' Saves this instance under a DB update lock. An update needs a table name and a key, defaulting
  ''' to SQL_TblName and 更新キー, while a new record needs only the table. Returns False when the key
  ''' check, SaveData_Lock直後 or SaveData_Ado fails or an exception is thrown; exceptions are not
  ''' rethrown but stored in PropLog.ErrCatchMsg.
  ''' </summary>
  Public Overridable Function SaveData(ByVal isNew As Boolean, Optional ByVal defaultTblName As String = "", Optional ByVal defaultUniqueKey As String = "") As Boolean
    Dim RetStatus As Boolean = False

    If mItemList.Count = 0 Then Call initData(Nothing)
    Debug.Print("Base >>>>>>SaveData()")
    If "" = defaultTblName Then defaultTblName = SQL_TblName
    If "" = defaultUniqueKey Then defaultUniqueKey = 更新キー
    If Not isNew And ("" = defaultTblName Or "" = defaultUniqueKey) Then
      If fc._IsDebug() Then MsgBox("SaveData():テーブル名かUniqueKeyが空文字列") : Stop
      Return False ' Quit Sub
    End If

    ' Placeholder that stays in the failure log when a step fails before a condition is built.
    Dim FindStr As String = "<Lock直前>"

    With mLock.LockDB(en.LOCK_TYPE.cCurrDB更新)
      Try
        ' A False result from the hook still passes through Finally, which cancels the lock
        ' because RetStatus is False.
        If Not Me.SaveData_Lock直後(mLock.mDBObj, isNew) Then
          Return RetStatus
        End If

        If isNew Then
          ' A new record is selected by a Null key, and an update by its own key with single
          ' quotes doubled.
          FindStr = String.Format("[{0}] Is Null", "更新キー") : .GetRs_Update(defaultTblName, FindStr)
        Else
          FindStr = String.Format("[{0}] = '{1}'", "更新キー", Replace(defaultUniqueKey, "'", "''")) : .GetRs_Update(defaultTblName, FindStr)
        End If

        RetStatus = SaveData_Ado(mLock.mDBObj, isNew)

      Catch ex As Exception
        PropLog.ErrCatchMsg = "データ保存時エラー：" & ex.Message & vbCr & vbCr & ex.StackTrace
      Finally
        ' Only after a successful save is the lock released normally and each history combo stores
        ' its saved field value; any failure cancels the lock and logs the table and condition.
        If RetStatus = True Then
          Call .UnLockDB()

          For Each i As cItemData In Me.ItemList
            With i
              Select Case .画面_項目タイプ
                Case "MyHistoryCombo"
                  DirectCast(.画面_コントロール, MyHistoryCombo)._Myデータ保存(.FI_項目.GetValue(Me))
              End Select
            End With
          Next

        Else
          Call .CancelLockDB()
          PropLog.ExceptionLog("cデータ基本.SaveData() TBL=" & defaultTblName & ",Find=" & FindStr & " ：")
        End If
      End Try
    End With

    Return RetStatus
  End Function

  Public Overridable Function SaveData_Lock直後(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
    Return True
  End Function

  Public Overridable Sub SaveData_直前の処理()
  End Sub

  ''' <summary>
  ''' Writes the items into the current recordset row. It runs SaveData_直前の処理, appends a row when a
  ''' new record meets an empty recordset, and saves each item through cItemData.SaveVal while
  ''' collecting old→new entries. Those entries go into the ログ更新情報 column, and SaveData_Extra can
  ''' still stop the save before Update. For a new record, the generated GuidKey becomes 更新キー and
  ''' SQL_Find.
  ''' </summary>
  Public Overridable Function SaveData_Ado(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
    Dim isUpdate As Boolean = False
    SaveData_直前の処理()

    If adoObj.EOF Then
      If isNew Then
        adoObj.Append()
        isUpdate = True
      Else
        MsgBox("データ保存時エラー：レコードが存在しません")
        Return False
      End If
    End If

    Dim 新旧変更フィールド値リスト As List(Of String) = New List(Of String)

    For Each i As cItemData In Me.mItemList
      With i
        ' The log column is written only by the log helper below, never as an item.
        If i.DB_項目名 = "ログ更新情報" Then Continue For
        If .FI_項目.Name = trimUnderLine(.FI_項目.Name) Then
          cItemData.SaveVal(adoObj, i, Me, 新旧変更フィールド値リスト)
          isUpdate = True 'SaveValでTrue判定不具合の為
        Else
          'フィールドにアンダーラインを含む場合、入力用の為、DB更新すべきでない。
          Debug.Print("SaveData_Ado() : アンダーラインが含まれる項目名なので更新せず！ - " & .FI_項目.Name)
        End If
      End With
    Next

    ' A new record logs a single <新規追加> entry instead of its field changes.
    If isNew Then 新旧変更フィールド値リスト = New List(Of String)({"<新規追加>"})
    cデータ_基本.s_putログ更新情報_データ基本のSaveData_Ado専用(adoObj, Me, 新旧変更フィールド値リスト)

    ' SaveData_Extra receives isUpdate by reference, so an override can add its own writes and
    ' force the Update below; a False result leaves the row unwritten.
    If SaveData_Extra(adoObj, isUpdate) = False Then Return False

    ' isUpdate is False only when no item was saved and no row was appended, unless SaveData_Extra
    ' set it.
    If isUpdate Then
      adoObj.Update()
      If isNew Then
        更新キー = adoObj.GuidKey
        SQL_Find = String.Format("[更新キー] = '{0}'", 更新キー)
      End If
      最終更新日 = adoObj.GetObjDate(False)
    End If
    Return True
  End Function

  ''' <summary>
  ''' True when the class has a public field named exactly ログ更新情報; only then is the log column
  ''' written.
  ''' </summary>
  Private Shared Function isFoundログ更新情報(fiList() As System.Reflection.FieldInfo) As Boolean
    Dim fi As System.Reflection.FieldInfo
    For Each fi In fiList
      If fi.Name = "ログ更新情報" Then Return True
    Next
    Return False
  End Function

  ''' <summary>元のデータ構造と新しいデータ構造がどのフィールドにおいて異なっているかを文字列リストで返す</summary>
  ''' <param name="i旧値データ">Database更新前のデータ</param>
  ''' <param name="i新値データ">Database更新後のデータ</param>
  ''' <returns></returns>
  Public Shared Function IsUpdate_フィールド新旧値リスト作成(i旧値データ As Object, i新値データ As Object) As List(Of String)
    Dim r = New List(Of String)
    ' Null inputs: when both are Nothing, or only the new data is Nothing, a one-entry marker list
    ' is returned; when only the old data is Nothing the list is empty.
    If i旧値データ Is Nothing OrElse i新値データ Is Nothing Then
      If i旧値データ Is Nothing AndAlso i新値データ Is Nothing Then
        r.Add("<新旧データがNothingのため比較不可>")
      ElseIf i旧値データ Is Nothing Then
        'データが新規追加されたことを意味する為、通常のSaveデータ_Ado()にすべてのチェックを委ねる。
      ElseIf i新値データ Is Nothing Then
        r.Add("<新データがNothingのため比較不可>")
      End If
      Return r
    End If

    Dim fi As System.Reflection.FieldInfo
    ' Fields are taken from the new object's type, so the old object must have the same fields for
    ' GetValue to work. Values are compared as strings, so 金額 changing from 100 to 120 gives
    ' "金額=100→120". A field whose new value is Nothing is not recorded.
    For Each fi In i新値データ.GetType().GetFields()  'i旧値データ.GetType().GetFields()も然り。
      With fi
        If "ログ更新情報" = fi.Name Then Continue For
        If "処理ログ" = fi.Name Then Continue For
        If .GetValue(i新値データ) Is Nothing AndAlso .GetValue(i旧値データ) Is Nothing Then
          '何も存在しないなら無視して
        ElseIf .GetValue(i新値データ) Is Nothing Then
          'Noting指定されたことは、i新値データ => Nothing を意味する為、Null値が設定されたとみなす。ゆえに一致判定でINSERT、UPDATE時にNullで更新する事になる。
        ElseIf .GetValue(i旧値データ) Is Nothing Then
          r.Add(f_Editログ情報_新旧フィールド値(.Name, "<NULL>", .GetValue(i新値データ).ToString()))
        ElseIf .GetValue(i新値データ).ToString() <> .GetValue(i旧値データ).ToString() Then
          r.Add(f_Editログ情報_新旧フィールド値(.Name, .GetValue(i旧値データ).ToString(), .GetValue(i新値データ).ToString()))
        End If
      End With
    Next
    Return r
  End Function

  ''' <summary>
  ''' Compares the given fields of two objects with Object.Equals, so boxed values compare by value
  ''' and strings by content, and it ignores the key and the log and audit fields. An empty field
  ''' list gives True.
  ''' </summary>
  Public Shared Function DataFieldsEqual(one As Object, other As Object, publicFields As IEnumerable(Of Reflection.FieldInfo)) As Boolean
    For Each fi As System.Reflection.FieldInfo In publicFields
      If fi.Name.Equals("更新キー") OrElse fi.Name.Equals("ログ更新情報") OrElse
         fi.Name.Equals("更新ユーザー情報") OrElse fi.Name.Equals("レコード作成情報") Then Continue For
      Dim oneFieldValue As Object = fi.GetValue(one)
      Dim otherFieldValue As Object = fi.GetValue(other)
      If Not Object.Equals(oneFieldValue, otherFieldValue) Then Return False
    Next
    Return True
  End Function


  ''' <summary>
  ''' Formats one change as name=old→new, printing a Nothing value as empty.
  ''' </summary>
  Public Shared Function f_Editログ情報_新旧フィールド値(Of T)(i項目名 As String, oldValue As T, newValue As T) As String
    Dim oldValue_AsString As String = ""
    Dim newValue_AsString As String = ""
    If oldValue IsNot Nothing Then oldValue_AsString = oldValue.ToString
    If newValue IsNot Nothing Then newValue_AsString = newValue.ToString
    Return i項目名 & "=" & oldValue_AsString & "→" & newValue_AsString
  End Function

  ''' <summary>記録する為の追加ログをDatabaseから直接呼ばれるPublicフィールド(大文字)の変更フィールド情報に整形する。</summary>
  ''' <param name="i過去のログ更新情報">同じDatabase上のログ情報を取得する</param>
  ''' <param name="i新旧変更フィールド値リスト">f_Editログ情報_新旧フィールド値()を参照の事</param>
  ''' <returns></returns>
  Public Shared Function f_Appendログ更新情報(i過去のログ更新情報 As String, i新旧変更フィールド値リスト As List(Of String)) As String
    ' Joins the entries with ';' and then prefixes the timestamp, computer name, version and minor
    ' number, separated by ':' and ended by '$'. Two entries give
    ' "<time>:<pc>:<ver>:<minor>$a=1→2;b=x→y".
    Dim oneLine = ""
    If i新旧変更フィールド値リスト IsNot Nothing Then
      For Each str As String In i新旧変更フィールド値リスト
        If "" <> oneLine Then oneLine &= ";"
        oneLine &= str
      Next
    End If
    oneLine = fc.d日付関係.西暦YMDHMS(fc.d日付関係.当日(False)) & ":" &
              fc.nネットワーク関係.コンピュータ名() & ":" &
              fc.aシステム関係.バージョン番号_簡易() & ":" &
              Run.MinorNo.ToString & "$" & oneLine

    Dim num As Integer = 990   'Stringの4000/4バイト=1,000文字、ただし、制御記号（タブ、改行）の余剰を考慮
    ' The encoded new line goes before the previous log, separated by a tab, and the result is
    ' limited to num half-width characters.
    Dim result As String = fc.s文字関係.EncodeChar(oneLine, True) & vbTab & i過去のログ更新情報
    result = fc.s文字関係.Mid_半角文字数指定(result, num, False)
    Return result
  End Function

  Public Shared Function f_Appendログ更新情報_ログ内容はString型(i過去のログ更新情報 As String, iログ内容_1行のみ As String) As String
    Return f_Appendログ更新情報(i過去のログ更新情報, New List(Of String)({iログ内容_1行のみ}))
  End Function

  Private Shared Sub s_putログ更新情報_データ基本のSaveData_Ado専用(adoObj As FCLib.cAdo, dataInstance As Object, i新旧変更フィールド値リスト As List(Of String))
    If dataInstance Is Nothing Then Exit Sub
    ' Nothing is logged when there is no instance or no change.
    If i新旧変更フィールド値リスト Is Nothing OrElse 0 = i新旧変更フィールド値リスト.Count Then Exit Sub
    If isFoundログ更新情報(dataInstance.GetType.GetFields()) Then
      Dim pastログ更新情報 As String = adoObj.GetString("ログ更新情報")
      Dim result As String = f_Appendログ更新情報(pastログ更新情報, i新旧変更フィールド値リスト)
      adoObj.SetString("ログ更新情報", result)
    End If
  End Sub

  ''' <summary>
  ''' Appends one entry to the ログ更新情報 column of the current row without checking that the class has
  ''' such a field.
  ''' </summary>
  Public Shared Sub s_Putログ更新情報_ログ情報に直接書込み(adoObj As FCLib.cAdo, iログ内容 As String)
    Dim pastログ更新情報 As String = adoObj.GetString("ログ更新情報")
    Dim result As String = f_Appendログ更新情報(pastログ更新情報, New List(Of String)({iログ内容}))
    adoObj.SetString("ログ更新情報", result)
  End Sub

  ''' <summary>
  ''' Hook run after the log is written and before Update; returning False stops the save.
  ''' </summary>
  Public Overridable Function SaveData_Extra(ByVal adoObj As FCLib.cAdo, ByRef isUpdate As Boolean) As Boolean
    Return True
  End Function

  ''' <summary>
  ''' Deletes the record with the given key, or this instance's own key, under a DB update lock. An
  ''' empty table name or key stops before any lock is taken, and errors are logged and the lock
  ''' cancelled.
  ''' </summary>
  Public Overridable Function DeleteData(Optional ByVal defaultTblName As String = "", Optional ByVal defaultUniqueKey As String = "") As Boolean
    Dim FindStr As String
    Dim RetStatus As Boolean = False

    If mItemList.Count = 0 Then Call initData(Nothing)
    Debug.Print("Base >>>>>>DeleteData()")
    If "" = defaultTblName Then defaultTblName = SQL_TblName
    If "" = defaultUniqueKey Then defaultUniqueKey = 更新キー
    If "" = defaultTblName Or "" = defaultUniqueKey Then
      If fc._IsDebug() Then PropLog.ErrCatchMsg = "DeleteData():テーブル名かUniqueKeyが空文字列" : Stop
      Return False '条件指定なしの場合、動作を中断し、念のため開発者に知らせ、開発者は情報更新前に原因調査を行う為。
    End If

    ' Single quotes are doubled so the key stays one SQL literal.
    FindStr = String.Format("[{0}] = '{1}'", "更新キー", Replace(defaultUniqueKey, "'", "''"))

    '相手を確認後、ロック開始し、更新
    With mLock.LockDB(en.LOCK_TYPE.cCurrDB更新)
      Try
        .GetRs_Update(defaultTblName, FindStr)
        RetStatus = DeleteData_Ado(mLock.mDBObj)

      Catch ex As Exception
        PropLog.ErrCatchMsg = "データ削除時エラー：" & ex.Message & vbCr & vbCr & ex.StackTrace
      Finally
        If RetStatus = True Then
          Call .UnLockDB()
        Else
          Call .CancelLockDB()
          PropLog.ExceptionLog("cデータ基本.DeleteData() TBL=" & defaultTblName & ",Find=" & FindStr & " ：")
        End If
      End Try
    End With

    Return True 'interfaceは常にTrue返す必要あり
  End Function

  ''' <summary>
  ''' Removes the current row physically. An empty recordset shows a message and returns False,
  ''' which makes DeleteData cancel its lock.
  ''' </summary>
  Public Overridable Function DeleteData_Ado(adoObj As FCLib.cAdo) As Boolean
    If adoObj.EOF Then
      MsgBox("データ削除時エラー：レコードが存在しません")
      Return False
    End If

    adoObj.Delete()
    adoObj.Update()
    Return True
  End Function

  ''' <param name="encloseByQuote">TrueならaddingLogはシングルクオーテーションで囲われる（デフォルト:True）。</param>
  ''' <returns>論理的に削除された行数。</returns>
  Public Shared Function DeleteRowsLogically(adoObj As FCLib.cAdo, tableName As String, filter As String, addingLog As String, Optional encloseByQuote As Boolean = True) As Integer
    ' Builds the log entry the same way as a save, starting from an empty past log. With
    ' encloseByQuote it becomes a quoted SQL literal with its quotes doubled; otherwise it is
    ' inserted as a raw SQL expression.
    Dim result As String = f_Appendログ更新情報("", New List(Of String)({addingLog}))
    If encloseByQuote Then result = "'" & result.Replace("'", "''") & "'"
    Dim dateNow As String = fc.d日付関係.西暦YMDHMS(fc.d日付関係.当日(False))
    Dim queryBuilder As New Text.StringBuilder
    queryBuilder.AppendLine("UPDATE")
    queryBuilder.AppendFormat("[{0}]", tableName).AppendLine()
    queryBuilder.AppendLine("SET")
    ' Puts the new entry in front of the stored log and converts the result to VARCHAR(1000).
    queryBuilder.AppendFormat("[ログ更新情報] = CONVERT(VARCHAR({0}), {1} + [ログ更新情報]),", 1000, result).AppendLine()
    queryBuilder.AppendFormat("[レコード削除情報] = '{0}',", dateNow).AppendLine()
    queryBuilder.AppendFormat("[レコード更新情報] = '{0}'", dateNow).AppendLine()
    queryBuilder.AppendLine("WHERE")
    ' Only rows not yet logically deleted are touched, and filter is wrapped in parentheses so an
    ' OR inside it cannot bypass that condition.
    queryBuilder.AppendLine("  ([レコード削除情報] IS NULL) AND (")
    queryBuilder.AppendLine(filter)
    queryBuilder.AppendLine(")")
    adoObj.ExecCmd(queryBuilder.ToString(), False)
    ' Row count reported by the last ExecCmd.
    Return adoObj.ExecCmd後の処理件数
  End Function

  ''' <returns>物理的に削除された行数。</returns>
  Public Shared Function DeleteRowsPhysically(adoObj As FCLib.cAdo, tableName As String, filter As String) As Integer
    ' There is no deleted-flag check here, so every row matching filter is removed, including rows
    ' already logically deleted.
    Dim queryBuilder As New Text.StringBuilder
    queryBuilder.AppendLine("DELETE FROM")
    queryBuilder.AppendFormat("[{0}]", tableName).AppendLine()
    queryBuilder.AppendLine("WHERE")
    queryBuilder.AppendLine(filter)
    adoObj.ExecCmd(queryBuilder.ToString(), False)
    Return adoObj.ExecCmd後の処理件数
  End Function

  ''' <summary>
  ''' The base class has nothing to print and reports success.
  ''' </summary>
  Public Overridable Function PrintData(Optional ByVal defaultTblName As String = "", Optional ByVal defaultUniqueKey As String = "") As Boolean
    Return True '0ではなく1用の関数
  End Function

  ''' <summary>
  ''' Turns leading and trailing underscores into spaces and trims them, so "_氏名_" gives "氏名" while
  ''' inner underscores stay, as in "住所_郵番". A name made only of underscores gives an empty string,
  ''' and spaces already at either end are trimmed too.
  ''' </summary>
  Private Shared Function trimUnderLine(value As String) As String
    Dim JpnBuf As New System.Text.StringBuilder(value)
    Dim counter As Integer = 0
    '前部
    For Each c In value
      If c = "_" Then
        JpnBuf.Chars(counter) = " "c
      Else
        Exit For
      End If
      counter += 1
    Next
    '後部
    counter = JpnBuf.Length - 1
    While 0 <= counter
      If JpnBuf.Chars(counter) = "_" Then
        JpnBuf.Chars(counter) = " "c
      Else
        Exit While
      End If
      counter -= 1
    End While
    Return Trim(JpnBuf.ToString())
  End Function

  ''' <summary>
  ''' Maps DB column symbols to spellings usable in field names and back, by their position in the
  ''' two arrays. Only the first symbol in table order that occurs is replaced, in all its
  ''' occurrences, so "住所〒" becomes "住所_郵番" and back; in a name with two different symbols, the
  ''' later one is left as it is.
  ''' </summary>
  Public Shared Function Convertフィールド名(ByVal i変換モード As en.フィールド名_変換モード, ByVal iフィールド名 As String) As String
    Dim oDBVal() As String = {"〒", "①", "②", "③", "●", "■", "・"}
    Dim oPubVal() As String = {"_郵番", "_丸1", "_丸2", "_丸3", "_黒丸", "黒四角_", "_中黒_"}
    '可能なものを置き換えて返す。

    Dim i As Integer
    Dim resultField As String = iフィールド名
    If i変換モード = en.フィールド名_変換モード.To_Publicフィールド名 Then
      For i = 0 To oDBVal.Length - 1
        If 0 < InStr(iフィールド名, oDBVal(i)) Then
          resultField = Replace(iフィールド名, oDBVal(i), oPubVal(i))
          Exit For
        End If
      Next
    Else
      For i = 0 To oPubVal.Length - 1
        If 0 < InStr(iフィールド名, oPubVal(i)) Then
          resultField = Replace(iフィールド名, oPubVal(i), oDBVal(i))
          Exit For
        End If
      Next
    End If
    Return resultField
  End Function

  ''' <summary>
  ''' Swaps selectedItem with its neighbour above or below by reversing a two-element range and
  ''' returns its new index; moving B up in [A,B,C] gives [B,A,C] and returns 0. At the top or
  ''' bottom the list is unchanged and the current index is returned. selectedItem must be in the
  ''' list.
  ''' </summary>
  Public Shared Function MoveItem(Of T As cデータ_基本)(list As List(Of T), selectedItem As cデータ_基本, is上移動 As Boolean) As Integer
    Dim reverseIndex As Integer = list.IndexOf(selectedItem)
    If is上移動 Then
      If 0 < reverseIndex Then
        list.Reverse(reverseIndex - 1, 2)
        Return reverseIndex - 1
      Else
        Return reverseIndex
      End If
    Else
      If reverseIndex < (list.Count - 1) Then
        list.Reverse(reverseIndex, 2)
        Return reverseIndex + 1
      Else
        Return reverseIndex
      End If
    End If
  End Function

End Class
