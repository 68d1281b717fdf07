''' <summary>
''' A combo or list item: the text shown (ToString) and the key behind it (内部キー). The text is the
''' first column of 表示テキスト情報; an item with columns is built as (text1, text2, width1, text3,
''' width2, ..., key): each further text is drawn at the given offset. An item made without a key (the text
''' alone, or nothing) has none (Nothing).
''' </summary>
Public Class cComboData
    ''' <summary>One drawn column of an item (a value: callers fill a local one and add it).</summary>
    Public Structure ComboTextItem
        Public 表示テキスト As String
        Public 表示位置 As Integer
        Public 表示色 As Color
        ''' <summary>The column's color was given by the caller.</summary>
        Public Is色指定 As Boolean
        Public Is表示テキスト太字 As Boolean
        ''' <summary>Drawn in a proportional font of フォントサイズ instead of the list's fixed-width one.</summary>
        Public Isプロポーショナルフォント As Boolean
        Public フォントサイズ As Integer
    End Structure

    Public 表示テキスト As String
    Public 内部キー As String
    ''' <summary>The key as the caller gave it (an object when not text).</summary>
    Public キー値 As Object
    Public 表示テキスト情報 As List(Of ComboTextItem)

    Public Sub New()
        Me.New("")
    End Sub
    Public Sub New(ByVal text As String, ByVal ParamArray rest() As Object)
        表示テキスト = If(text, "")
        表示テキスト情報 = New List(Of ComboTextItem) From {New ComboTextItem With {.表示テキスト = 表示テキスト, .表示色 = Color.Black}}
        If rest Is Nothing OrElse rest.Length = 0 Then Exit Sub
        キー値 = rest(rest.Length - 1)
        内部キー = If(キー値 Is Nothing, "", キー値.ToString())
        If rest.Length >= 3 Then
            Dim x As Integer = 0
            For i As Integer = 0 To rest.Length - 3 Step 2
                x += Global.FCLib.fc.fc.ToInt(rest(i + 1))
                表示テキスト情報.Add(New ComboTextItem With {.表示テキスト = If(rest(i), "").ToString(), .表示位置 = x, .表示色 = Color.Black})
            Next
        End If
    End Sub

    ''' <summary>The key of the item a combo shows: its selected item's, or "" when it shows none.</summary>
    Public Shared Function get__pValue(ByVal cmb As ComboBox) As String
        Dim cd = TryCast(cmb.SelectedItem, cComboData)
        If cd Is Nothing Then Return ""
        Return cd.内部キー
    End Function

    ''' <summary>Adds a column drawn at x in the given color.</summary>
    Public Sub _MyAddItem(ByVal text As String, ByVal is色指定 As Boolean, ByVal color As Color, ByVal x As Integer)
        If 表示テキスト情報 Is Nothing Then 表示テキスト情報 = New List(Of ComboTextItem)
        表示テキスト情報.Add(New ComboTextItem With {.表示テキスト = If(text, ""), .Is色指定 = is色指定, .表示色 = color, .表示位置 = x})
    End Sub

    Public Overrides Function ToString() As String
        Return 表示テキスト
    End Function
End Class

''' <summary>A list row with a check box: checked state, two texts, a key, and drawn columns: the second text is
''' column 0 (at x 0; 推移グラフ's rows carry their service label there, and the rows' readers count their
''' columns from 1 after it), then the columns added by _MyAddItem.</summary>
Public Class c一覧ComboData
    Inherits cComboData
    Public IsChecked As Boolean
    Public 表示テキスト2 As String

    Public Sub New(ByVal isChecked As Boolean, ByVal text As String, ByVal text2 As String, ByVal key As Object)
        MyBase.New(text)
        Me.IsChecked = isChecked
        表示テキスト2 = If(text2, "")
        キー値 = key
        内部キー = If(key Is Nothing, "", key.ToString())
        表示テキスト情報 = New List(Of cComboData.ComboTextItem) From {New cComboData.ComboTextItem With {.表示テキスト = 表示テキスト2, .表示色 = Color.Black}}
    End Sub
End Class
