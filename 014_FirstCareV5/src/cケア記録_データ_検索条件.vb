' Holds the care-record search criteria and turns them into display text for the screen summary
' and for printouts. 検索条件 stores the period, service types, categories, progress-record filters,
' reporter and keyword. Get条件txt and the two 印刷用 properties draw their text from the private
' builders Getサービス表示 and Get分類表示. Those builders use the list fields when they are set and fall
' back to the single-value fields otherwise. Get報告者 resolves the reporter code against the cached
' staff list in mCashManager, and the small nested classes only hold list entries.
Imports FCLib

Public Class cケア記録_データ_検索条件

  ''' <summary> ケア記録検索条件を複数 </summary>
  Public Class 職員一覧
    Public 職員() As 検索条件
  End Class

  ''' <summary> ケア記録検索条件 </summary>
  Public Class 検索条件

    Public 職員番号 As String = ""
    Public 期間指定有 As Boolean = True
    Public 開始日 As Date = Nothing
    Public 終了日 As Date = Nothing
    Public キーワード As String = ""
    Public 報告者番号 As String = ""
    Public 経過記録表示 As Boolean = True
    Public 経過記録分類 As String = ""
    Public サービス種類番号 As String = ""
    Public サービス種類名 As String = ""
    Public サービス種類リスト As サービス種類条件()
    Public 分類() As コントロール情報
    Public 経過記録分類リスト() As 経過記録条件
    Public 経過記録場所リスト() As 経過記録条件
    Public 連携記録_表示 As Boolean = True
    Public 連携記録_全て As Boolean = True
    Public 連携記録_リスト As 連携記録条件()

    ''' <summary>
    ''' Builds a multi-line summary of period, service types, categories, reporter and keyword.
    ''' Service types and categories wrap three per line with an indented continuation, so five
    ''' names give "A、B、C、", a new line, then the indent and "D、E".
    ''' </summary>
    ReadOnly Property Get条件txt As String
      Get
        Dim bunrui As ArrayList
        Dim ret As String = ""
        ret = "期間："
        If 期間指定有 Then
          ret += fc.d日付関係.和暦YMD(開始日, False)
          ret += "～"
          ret += fc.d日付関係.和暦YMD(終了日, False)
        Else
          ret += "指定なし"
        End If
        ret += Environment.NewLine
        ret += "サービス種類："
        Dim pc As ArrayList = New ArrayList
        pc = Getサービス表示()
        For i As Integer = 0 To pc.Count - 1
          ret += pc.Item(i).ToString
          ' Worked case: i = 2 gives (2+1) Mod 3 = 0, so a comma, line break and indent follow
          ' unless it is the last item, which never gets a trailing comma.
          If (i + 1) Mod 3 = 0 AndAlso i <> pc.Count - 1 Then
            ret += "、"
            ret += Environment.NewLine
            ret += "　　　 "
          Else
            If i <> pc.Count - 1 Then ret += "、"
          End If
        Next
        ret += Environment.NewLine
        ret += "分類："
        bunrui = New ArrayList
        bunrui = Get分類表示()
        For j As Integer = 0 To bunrui.Count - 1
          ret += bunrui.Item(j).ToString
          If (j + 1) Mod 3 = 0 AndAlso j <> bunrui.Count - 1 Then
            ret += "、"
            ret += Environment.NewLine
            ret += "　　　 "
          Else
            If j <> bunrui.Count - 1 Then ret += "、"
          End If
        Next
        ret += Environment.NewLine
        ret = ret & "報告者：" & Get報告者()
        ret += Environment.NewLine
        ret = ret & "キーワード：" & キーワード
        Return ret
      End Get
    End Property

    Private Property Get職種表示 As ArrayList

    Public Function Get報告者() As String

      ' An empty code means no reporter filter; a code not found among the cached staff yields an
      ' empty string rather than an error.
      If Me.報告者番号 = "" Then Return "(全員)"

      For Each i As cデータ_ログイン In mCashManager.mSyokuinJoho
        If i.SyokuinCode = 報告者番号 Then Return i.氏名
      Next
      Return ""
    End Function

    ''' <summary>
    ''' Print version joins the same category entries with 、 on one line, without the three-per-line
    ''' wrapping.
    ''' </summary>
    ReadOnly Property 印刷用_分類文字列作成 As String
      Get
        Dim ret As String = ""
        Dim pc As ArrayList
        pc = New ArrayList
        pc = Get分類表示()
        For i As Integer = 0 To pc.Count - 1
          ret += pc.Item(i).ToString
          If i <> pc.Count - 1 Then
            ret += "、"
          End If
        Next
        Return ret
      End Get
    End Property

    Private Function Get分類表示() As ArrayList
      Dim ret As New ArrayList

      If Me.経過記録表示 = True Then
        Dim 表示 As String = ""
        表示 += "経過記録"


        ' When no progress-record filter is set at all, a single "(全て)" entry is added; otherwise
        ' two entries follow, one for category and one for location.
        If Me.経過記録分類リスト Is Nothing And Me.経過記録場所リスト Is Nothing And 経過記録分類 = "" Then
          表示 = "経過記録"
          表示 += "(全て)"
          ret.Add(表示)
        Else
          '分類
          Dim bun As String = ""
          ' The list takes precedence over the single 経過記録分類 value, blank names are skipped, and
          ' an empty result is shown as 全て.
          If (Me.経過記録分類リスト IsNot Nothing) Then
            For Each k As 経過記録条件 In Me.経過記録分類リスト
              If k.名称 <> "" Then
                If bun <> "" Then bun += "、"
                bun += k.名称
              End If
            Next
          Else
            If Me.経過記録分類 <> "" Then bun = Me.経過記録分類
          End If
          If bun = "" Then bun = "全て"
          表示 = String.Format("経過記録(分類={0})", bun)
          ret.Add(表示)
          '場所
          Dim 場所 As String = ""
          If (Me.経過記録場所リスト IsNot Nothing) Then
            For Each k As 経過記録条件 In Me.経過記録場所リスト
              If k.名称 <> "" Then
                If 場所 <> "" Then 場所 += "、"
                場所 += k.名称
              End If
            Next
          End If
          If 場所 = "" Then 場所 = "全て"
          表示 = String.Format("経過記録(場所={0})", 場所)
          ret.Add(表示)
        End If

      End If

      ' Without 分類 the result holds only the progress-record entries, or nothing if those are
      ' hidden.
      If Me.分類 Is Nothing Then Return ret

      For Each i As コントロール情報 In Me.分類
        ' Entries with 選択 = 2 are left out, 1 adds the memo suffix, and any other value, such as
        ' the default -1, shows the name alone.
        If i.選択 <> 2 Then
          Dim t As String = ""
          t += i.名称
          If i.選択 = 1 Then '選択はメモ有無によって変わるのでメモありを追加
            t += "(メモあり)"
          End If
          ret.Add(t)
        End If
      Next
      Return ret

    End Function

    ''' <summary>
    ''' Print version joins the service-type entries with 、 on one line.
    ''' </summary>
    ReadOnly Property 印刷用_サービス種類文字列作成 As String
      Get
        Dim ret As String = ""
        Dim pc As ArrayList
        pc = New ArrayList
        pc = Getサービス表示()
        For i As Integer = 0 To pc.Count - 1
          ret += pc.Item(i).ToString
          If i <> pc.Count - 1 Then
            ret += "、"
          End If
        Next
        Return ret
      End Get
    End Property

    Private Function Getサービス表示() As ArrayList
      Dim ret As New ArrayList

      Dim 表示 As String = ""
      ' With no list, "0" shows (全て), an empty number shows (未設定), and otherwise the "番号." prefix
      ' is stripped, so 番号 "12" with name "12.訪問介護" gives "訪問介護". An empty list yields no entries.
      If サービス種類リスト Is Nothing Then
        If サービス種類番号 <> "" Then
          If サービス種類番号 = "0" Then
            表示 = "(全て)"
          Else
            表示 = サービス種類名.Replace(サービス種類番号 & ".", "")
          End If
        Else
          表示 += "(未設定)"
        End If

        ret.Add(表示)
      Else
        For Each k As サービス種類条件 In サービス種類リスト
          If k.番号 <> "" Then
            表示 = k.名称.Replace(k.番号 & ".", "")
          Else
            表示 = "(未設定)"
          End If
          ret.Add(表示)
        Next
      End If

      Return ret

    End Function

    ''' <summary>
    ''' Returns the name and 選択 of the first matching category, or {"", "2"} when none matches,
    ''' which reads like an excluded entry. Expects 分類 to be set.
    ''' </summary>
    Function get個別分類(bunrui As String) As String()
      For Each i As コントロール情報 In Me.分類
        If i.名称 = bunrui Then
          Dim ret(1) As String
          ret(0) = i.名称
          ret(1) = i.選択.ToString
          Return ret
        End If
      Next
      Dim ret2(1) As String
      ret2(0) = ""
      ret2(1) = "2"
      Return ret2
    End Function

  End Class

  Public Class コントロール情報
    Public 名称 As String = ""
    Public 選択 As Integer = -1
  End Class

  Public Class 経過記録条件
    Public 名称 As String = ""
  End Class

  Public Class サービス種類条件
    Public 番号 As String = ""
    Public 名称 As String = ""
  End Class

  Public Class 連携記録条件
    Public ID As String = ""
    Public 名称 As String = ""
  End Class

End Class
