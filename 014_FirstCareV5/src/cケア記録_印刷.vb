' Prints one user's care records as a vertical form. The constructor stores the records and
' criteria, and rpt印刷 hands them to rptケア記録 for an ActiveReports preview. The shared make改ページデータ
' turns the records into four column lists: date, category, content and recorder. It filters
' progress records by their print option, flags emphasis and pads content to leave room for a
' photo. Two shared predicates let page-break logic push a record's first line to the next page
' when it would not fit.
Imports FirstCareV5.PrintPageBreak
Imports FCLib

Public Class cケア記録_印刷
  Inherits Abstractドキュメント_FC縦書き帳票_利用者指定

  Private mListIデータ_ケア記録 As List(Of Iデータ_ケア記録)
  Private m検索条件 As cケア記録_データ_検索条件.検索条件
  Private m帳票タイトル As String
  Private m記録日時タイトル As String
  Private m作成日タイトル As String

  ''' <summary> Column order of make改ページデータ's group (date, category, content, recorder). </summary>
  Public Enum Items
    記録日時
    分類
    内容
    報告者
  End Enum

  Public Sub New(ByVal argタイトル As String, _
                 ByVal arg利用者データ As cCashRiyosya, _
                 ByVal arg要介護度 As String, _
                 ByVal arg作成者 As String, _
                 ByVal arg印刷日 As DateTime, _
                 ByVal arg事業所名 As String, _
                 ByVal argFooterタイトル As String, _
                 ByVal argListIデータ_ケア記録 As List(Of Iデータ_ケア記録), _
                 ByVal arg検索条件 As cケア記録_データ_検索条件.検索条件, _
                 ByVal arg帳票タイトル As String, _
                 ByVal arg記録日時タイトル As String, _
                 ByVal arg作成日タイトル As String)

    MyBase.New(argタイトル, arg利用者データ, arg要介護度, arg作成者, arg印刷日, arg事業所名, argFooterタイトル)

    mListIデータ_ケア記録 = argListIデータ_ケア記録
    m検索条件 = arg検索条件
    m帳票タイトル = arg帳票タイトル
    m記録日時タイトル = arg記録日時タイトル
    m作成日タイトル = arg作成日タイトル
  End Sub

#Region "オーバーライドメソッド"
  Protected Overrides Function MakePrintDataListOfList() As List(Of List(Of c印刷_Cell))

    '印刷参照用のデータリストは作ってないので、この中で全部やる
    Return Nothing

  End Function

#End Region

#Region "独自のTurbFere"
  ''' <summary>
  ''' True when the line starts an item and only the page's last line remains, so an item's opening
  ''' line is not left alone at the page bottom.
  ''' </summary>
  Shared Function Is描画可能残り1行で項目毎の先頭行(ByVal argPrintOneLineString As PrintOneLineString, ByRef PageLines As Integer, ByRef NowLine As Integer) As Boolean
    Return NowLine = PageLines - 1 And argPrintOneLineString.IsFastLine
  End Function

  ''' <summary>
  ''' True for the first line of a content cell with a photo when fewer than 16 lines remain; 16
  ''' matches the blank lines reserved for the photo. For example, PageLines 60 and NowLine 50 leave
  ''' 10, so this is true. Expects the line's parent cell to be a PrintSentenceCell内容.
  ''' </summary>
  Shared Function Is当ページに経過記録の写真が描画できない(ByVal argPrintOneLineString As PrintOneLineString, _
                                                       ByVal PageLines As Integer, ByVal NowLine As Integer) As Boolean
    Return argPrintOneLineString.IsFastLine And _
           DirectCast(argPrintOneLineString.ParentPrintSentenceCell, cケア記録_印刷.PrintSentenceCell内容).Is写真あり And _
           PageLines - NowLine < 16
  End Function

  ''' <summary>
  ''' Each printable record becomes one row of four cells. Each cell registers with its column list
  ''' through the constructor argument, and line widths are 16, 9, 29 or 30, and 8.
  ''' </summary>
  Shared Function make改ページデータ(ByVal argListIデータ_ケア記録 As List(Of Iデータ_ケア記録), _
                                      ByVal arg検索条件 As cケア記録_データ_検索条件.検索条件) As PrintOneLineStringColumListGroup
    Dim c開始日時 As New PrintOneLineStringColumList
    Dim c分類 As New PrintOneLineStringColumList
    Dim c内容 As New PrintOneLineStringColumList
    Dim C記録者 As New PrintOneLineStringColumList

    Dim ret As PrintOneLineStringColumListGroup
    Dim pp As New PrintSentenceOneLineListGroup

    For index1 As Integer = 0 To argListIデータ_ケア記録.Count - 1
      If Is経過記録で印刷対象(argListIデータ_ケア記録(index1)) = False Then
        Continue For
      End If

      Dim i As New PrintSentenceOneLineList
      '日付(５行、スパン１,２)は開始日だけ印刷(終了がNothingでも)
      Dim is強調印刷 As Boolean = Get強調印刷有りFromデータ経過記録(argListIデータ_ケア記録(index1))
      Dim str写真バイナリキー As String = Get写真バイナリキーFromデータ経過記録(argListIデータ_ケア記録(index1))
      Dim str内容 As String = Get写真あり時の高さ補完改行付Text(argListIデータ_ケア記録(index1).GetString内容(), str写真バイナリキー)
      i.Add(New PrintSentenceCellNormalText(is強調印刷, Get記録日時_Format(argListIデータ_ケア記録(index1).GetString記録日時), 16, c開始日時))
      i.Add(New PrintSentenceCellNormalText(is強調印刷, argListIデータ_ケア記録(index1).GetString分類(), 9, c分類))
      ' おたより帳 records wrap content at 30 per line, all others at 29.
      If TypeOf argListIデータ_ケア記録(index1) Is cデータ_おたより帳 Then
        i.Add(New PrintSentenceCell内容(is強調印刷, str内容, 30, c内容, str写真バイナリキー))
      Else
        i.Add(New PrintSentenceCell内容(is強調印刷, str内容, 29, c内容, str写真バイナリキー))
      End If

      ' The recorder cell holds the name alone, or the name followed by one line per short
      ' service-type name from the comma-separated codes.
      If argListIデータ_ケア記録(index1).Getサービス種類 Is Nothing OrElse _
          argListIデータ_ケア記録(index1).Getサービス種類.Length = 0 Then
        i.Add(New PrintSentenceCellNormalText(is強調印刷, argListIデータ_ケア記録(index1).GetString記録者, 8, C記録者))
      Else
        Dim サービス種類文字列Get As String = ""
        For Each str As String In Split(argListIデータ_ケア記録(index1).Getサービス種類, ",")
          If サービス種類文字列Get <> "" Then サービス種類文字列Get += Environment.NewLine
          Dim temp As String = str

          '小規模系短期利用スケジュールの時は修正する
          If c請求_基本.Is小規模系短期利用スケジュール(fc.ToInt(temp, False)) Then temp = CStr(en.サービス種類.小規模短期利用スケジュール)

          サービス種類文字列Get += KaigoSeriveTypeInfos.getサービス種類情報(en.StringToenum(Of en.サービス種類)(temp, True)).短縮名称
        Next
        i.Add(New PrintSentenceCellNormalText(is強調印刷, argListIデータ_ケア記録(index1).GetString記録者 & vbNewLine & _
                                              サービス種類文字列Get, 8, C記録者))
      End If
      ' The row's cell list is built before the row is collected.
      i.CreatePrintCellList()
      pp.Add(i)
    Next

    ret = New PrintOneLineStringColumListGroup()
    ret.Add(c開始日時)
    ret.Add(c分類)
    ret.Add(c内容)
    ret.Add(C記録者)
    ' Runs only after all four columns are in the group, so it works across every column.
    ret.SetLinesMaxSentenceLength()
    Return ret
  End Function

  ''' <summary>
  ''' Records other than progress records are always printed; progress records print only when
  ''' 印刷オプション is "1".
  ''' </summary>
  Private Shared Function Is経過記録で印刷対象(ByVal argIデータ_経過記録 As Iデータ_ケア記録) As Boolean
    If TypeOf argIデータ_経過記録 Is cデータ_ケア記録用_経過記録 Then
      Return DirectCast(argIデータ_経過記録, cデータ_ケア記録用_経過記録).印刷オプション = "1"
      '(db値⇔プローバティーは逆なので。なるべく注意)
    Else
      Return True
    End If
  End Function

  ''' <summary>
  ''' Only progress records can be printed with emphasis.
  ''' </summary>
  Private Shared Function Get強調印刷有りFromデータ経過記録(ByVal argIデータ_経過記録 As Iデータ_ケア記録) As Boolean
    If TypeOf argIデータ_経過記録 Is cデータ_ケア記録用_経過記録 Then
      Return DirectCast(argIデータ_経過記録, cデータ_ケア記録用_経過記録).強調印字オプション = "1"
    Else
      Return False
    End If
  End Function

  Private Shared Function Get写真バイナリキーFromデータ経過記録(ByVal argIデータ_経過記録 As Iデータ_ケア記録) As String
    If TypeOf argIデータ_経過記録 Is cデータ_ケア記録用_経過記録 Then
      Return DirectCast(argIデータ_経過記録, cデータ_ケア記録用_経過記録).写真バイナリキー
    Else
      Return ""
    End If
  End Function

  Private Shared Function Get写真あり時の高さ補完改行付Text(ByVal argText As String,
                                               ByVal argKey写真 As String) As String
    Dim ret As String = ""
    ' A photo key prepends 16 line breaks to reserve vertical space for the photo, so "メモ" becomes
    ' 16 empty lines then "メモ"; without a key the text is unchanged.
    If argKey写真 <> "" Then
      For i As Integer = 1 To 16
        ret &= vbNewLine
      Next
    End If
    Return ret & argText
  End Function

  ''' <summary>
  ''' Date strings over 25 bytes are split into two lines, with the second line left-padded with
  ''' spaces until it reaches at least 27 bytes. An existing line break is used as the split point;
  ''' otherwise the split falls after the 14th character.
  ''' </summary>
  Private Shared Function Get記録日時_Format(ByVal arg記録日時 As String) As String
    If fc.s文字関係.ByteLengthFromString(arg記録日時) > 25 Then
      Dim DG記載行() As String = arg記録日時.Split(New String() {vbNewLine}, StringSplitOptions.None)
      If DG記載行.Length > 1 Then
        Dim temp As String = DG記載行(1)
        While fc.s文字関係.ByteLengthFromString(temp) < 27

          temp = temp.PadLeft(temp.Length + 1)
        End While
        Return DG記載行(0) & vbNewLine & temp
      Else
        Dim tempstr As String = arg記録日時.Substring(14, arg記録日時.Length - 14)
        While fc.s文字関係.ByteLengthFromString(tempstr) < 27

          tempstr = tempstr.PadLeft(tempstr.Length + 1)
        End While
        Return arg記録日時.Substring(0, 14) & vbNewLine & tempstr
      End If
    Else
      Return arg記録日時
    End If
  End Function

#End Region

  ''' <summary>
  ''' Builds a portrait preview and passes the stored records, criteria and titles together with
  ''' these header arguments into rptケア記録.
  ''' </summary>
  Public Sub rpt印刷(ByVal argタイトル As String, _
                     ByVal arg利用者データ As cCashRiyosya, _
                     ByVal arg要介護度 As String, _
                     ByVal arg作成者 As String, _
                     ByVal arg印刷日 As DateTime, _
                     ByVal arg事業所名 As String, _
                     ByVal argFooterタイトル As String)
    Dim prvActiveReport As New BelriTix.c印刷プレビューActiveReports( _
      BelriTix.AR_en.印刷_方向.縦, argタイトル, fcReport印刷.Get印刷設定(True, True), False, False
    )
    Dim rpt As rptケア記録
    Dim SectionReports As New List(Of GrapeCity.ActiveReports.SectionReport)
    rpt = New rptケア記録(argタイトル, arg利用者データ, arg要介護度, arg作成者, arg印刷日, arg事業所名, argFooterタイトル, mListIデータ_ケア記録, m検索条件, m帳票タイトル, m記録日時タイトル, m作成日タイトル)
    SectionReports.Add(rpt)

    prvActiveReport.Show(SectionReports)

  End Sub

  Public Class PrintSentenceCellNormalText
    Inherits AbstracePrintSentenceCell

    Public Overrides Function ToString() As String
      Return MyBase.ToString & " Text:" & mText
    End Function

    Private mText As String
    Private mIs強調表示 As Boolean

    Public ReadOnly Property Text As String
      Get
        Return mText
      End Get
    End Property

    Public ReadOnly Property Is強調表示 As Boolean
      Get
        Return mIs強調表示
      End Get
    End Property

    Public Sub New(ByVal argIs強調表示 As Boolean, argText As String, LineLength As Integer, ByVal argColumCollection As PrintOneLineStringColumList)
      mIs強調表示 = argIs強調表示
      mText = argText
      ' Text is split into lines of LineLength by line break and width; these lines are what the
      ' column lists measure.
      ArraySentence = m印刷処理.MakeSentence(mText, LineLength, vbNewLine, False)

      mColumCollection = argColumCollection
    End Sub


    ''' <summary>
    ''' Filler cell with no emphasis, empty text and line length 1 for the given column.
    ''' </summary>
    Public Overrides Function CreateNullCell(argColumCollection As PrintOneLineStringColumList) As AbstracePrintSentenceCell
      Return New PrintSentenceCellNormalText(False, "", 1, argColumCollection)
    End Function

    Public Overrides Sub PrintParts(ByVal argCount As Integer, ByVal printWidth As Integer, ByRef PrintStartTop As Integer, pdList As List(Of c印刷_Cell), ByVal argOneLineString As PrintOneLineString, ByRef argLeft As Integer, ByVal argWidth As Integer)

    End Sub

  End Class

  ''' <summary>
  ''' Adds a photo key to a content cell; Is写真あり (a non-empty key) is what the page-break predicate
  ''' checks.
  ''' </summary>
  Public Class PrintSentenceCell内容
    Inherits PrintSentenceCellNormalText

    Private mKey写真 As String
    Public ReadOnly Property Key写真 As String
      Get
        Return mKey写真
      End Get
    End Property
    Public ReadOnly Property Is写真あり As Boolean
      Get
        Return mKey写真 <> ""
      End Get
    End Property

    Public Sub New(argIs強調表示 As Boolean, argText As String, LineLength As Integer, ByVal argColumCollection As PrintOneLineStringColumList, ByVal argKey写真 As String)
      MyBase.New(argIs強調表示, argText, LineLength, argColumCollection)
      mKey写真 = argKey写真
    End Sub


    Public Overrides Sub PrintParts(ByVal argCount As Integer, ByVal printWidth As Integer, ByRef PrintStartTop As Integer, pdList As List(Of c印刷_Cell), ByVal argOneLineString As PrintOneLineString, ByRef argLeft As Integer, ByVal argWidth As Integer)

    End Sub

  End Class

End Class
