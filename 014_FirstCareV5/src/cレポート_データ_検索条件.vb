''' <summary>
''' Holds the conditions a report search was run with and turns them into the short texts printed
''' with the report. 検索条件 carries the filters, with "" or Nothing meaning "not narrowed". Its two
''' read-only print properties each build a list of entries, through Get分類表示 or Getサービス表示, and then
''' join the entries with "、". Get報告者 resolves the reporter number to a name from
''' mCashManager.mSyokuinJoho. The small nested classes are the item types of the condition arrays.
''' </summary>
Public Class cレポート_データ_検索条件
    Public Class 職員一覧
        Public 職員() As cレポート_データ_検索条件.検索条件
    End Class

    Public Class 検索条件
        ''' <summary>
        ''' 期間指定をするか？
        ''' </summary>
        ''' <remarks>
        ''' True=する
        ''' False=しない
        ''' </remarks>
        Public 期間指定有 As Boolean = True

        ''' <summary>
        ''' 日付範囲開始
        ''' </summary>
        Public 開始日 As Date = Nothing

        ''' <summary>
        ''' 日付範囲終了
        ''' </summary>
        Public 終了日 As Date = Nothing

        Public 掲載期間1 As Boolean
        Public 掲載期間2 As Boolean
        Public 掲載期間3 As Boolean

        ''' <summary>
        ''' キーワード検索
        ''' </summary>
        Public キーワード As String = ""

        ''' <summary>
        ''' 報告者番号
        ''' </summary>
        Public 報告者番号 As String = ""

        ''' <summary>
        ''' 経過記録分類を表示するか？
        ''' </summary>
        Public 経過記録表示 As Boolean = True
        ''' <summary>
        ''' Single-category form of the filter; Get分類表示 reads it only when 経過記録分類リスト is Nothing.
        ''' </summary>
        Public 経過記録分類 As String = ""
        ''' <summary>
        ''' When set, this list replaces 経過記録分類 in the printed text; items with an empty 名称 are
        ''' skipped.
        ''' </summary>
        Public 経過記録分類リスト() As 経過記録条件

        ''' <summary>
        ''' Nothing, or only empty names, prints as "場所=全て".
        ''' </summary>
        Public 経過記録場所リスト() As 経過記録条件

        ''' <summary>
        ''' Read only when サービス種類リスト is Nothing: "0" prints "(全て)", "" prints "(未設定)", and any other
        ''' value prints サービス種類名 with its number prefix removed.
        ''' </summary>
        Public サービス種類番号 As String = ""
        Public サービス種類名 As String = ""
        Public サービス種類リスト() As サービス種類条件

        ''' <summary>
        ''' 表示する経過記録分類
        ''' </summary>
        Public 分類() As コントロール情報

        ''' <summary>
        ''' An empty 報告者番号 gives "(全員)". Otherwise this returns the 氏名 of the first staff record
        ''' whose SyokuinCode matches. If no record matches, it returns "".
        ''' </summary>
        Public Function Get報告者() As String
            Dim ret As String = ""

            If 報告者番号 = "" Then '全員の場合
                ret = "(全員)"
            Else
                For Each sRec As cデータ_ログイン In mCashManager.mSyokuinJoho
                    If sRec.SyokuinCode = 報告者番号 Then
                        Return sRec.氏名
                    End If
                Next
            End If

            Return ret

        End Function

        ''' <summary>
        ''' 分類文字列について
        ''' </summary>
        Public ReadOnly Property 印刷用_分類文字列作成() As String
            Get
                Return m_印刷用_分類文字列作成()
            End Get
        End Property

        ''' <summary>
        ''' Joins the entries with "、" and adds no trailing separator, so ["A","B","C"] gives
        ''' "A、B、C". An empty list gives "".
        ''' </summary>
        Private Function m_印刷用_分類文字列作成() As String
            Dim ret As String = ""
            Dim strList As New ArrayList
            Dim i As Integer

            strList = Get分類表示()


            For i = 0 To strList.Count - 1
                ret &= strList(i).ToString
                If Not i = strList.Count - 1 Then
                    ret &= "、"
                End If
            Next

            Return ret
        End Function

        ''' <summary>
        ''' Builds the category entries in a fixed order. If 経過記録表示 is set, it adds one "経過記録(全て)"
        ''' entry when no category or place filter exists; otherwise it adds one category entry and
        ''' one place entry. After that come the 分類 items that are not hidden.
        ''' </summary>
        Private Function Get分類表示() As ArrayList
            Dim ret As New ArrayList
            Dim str As String

            If 経過記録表示 Then
                Dim str経過記録分類 As String
                str経過記録分類 = ""
                ' The single entry is used only when the category list, the place list and the
                ' single category are all unset. Setting any one of them yields the two-entry
                ' form, where an unset side reads "全て".
                If 経過記録分類リスト Is Nothing And 経過記録場所リスト Is Nothing And 経過記録分類 = "" Then
                    str = "経過記録"
                    str &= "(全て)"
                    ret.Add(str)
                Else
                    Dim pitem As 経過記録条件
                    Dim s経過記録分類 As String
                    Dim s経過記録場所 As String

                    s経過記録分類 = ""
                    If 経過記録分類リスト IsNot Nothing Then
                        ' The non-empty names are joined with "、", so items "A", "" and "B" give
                        ' "A、B".
                        For Each pitem In 経過記録分類リスト
                            If pitem.名称 <> "" Then
                                If s経過記録分類 <> "" Then
                                    s経過記録分類 &= "、"
                                End If
                                s経過記録分類 &= pitem.名称
                            End If
                        Next
                    Else
                        If 経過記録分類 <> "" Then
                            s経過記録分類 = 経過記録分類
                        End If
                    End If

                    If s経過記録分類 = "" Then
                        s経過記録分類 = "全て"
                    End If

                    str = String.Format("経過記録(分類={0})", s経過記録分類)
                    ret.Add(str)

                    s経過記録場所 = ""
                    If 経過記録場所リスト IsNot Nothing Then
                        For Each pitem In 経過記録場所リスト
                            If pitem.名称 <> "" Then
                                If s経過記録場所 <> "" Then
                                    s経過記録場所 &= "、"
                                End If
                                s経過記録場所 &= pitem.名称
                            End If
                        Next
                    End If

                    If s経過記録場所 = "" Then
                        s経過記録場所 = "全て"
                    End If

                    str = String.Format("経過記録(場所={0})", s経過記録場所)
                    ret.Add(str)

                End If
            End If

            ' With no 分類 array, only the 経過記録 entries are returned; these may be none when 経過記録表示
            ' is False.
            If 分類 Is Nothing Then
                Return ret
            End If

            For Each citem As コントロール情報 In 分類
                ' A 選択 of 2 hides the item. A 選択 of 1 prints the name plus "(メモあり)", and any other
                ' value, including the default -1, prints the name alone.
                If Not citem.選択 = 2 Then
                    str = ""

                    str &= citem.名称
                    If citem.選択 = 1 Then
                        str &= "(メモあり)"
                    End If

                    ret.Add(str)
                End If
            Next

            Return ret
        End Function

        ''' <summary>
        ''' サービス種類文字列について
        ''' </summary>
        Public ReadOnly Property 印刷用_サービス種類文字列作成() As String
            Get
                Return m_印刷用_サービス種類文字列作成()
            End Get
        End Property

        Private Function m_印刷用_サービス種類文字列作成() As String
            Dim ret As String = ""
            Dim strList As New ArrayList
            Dim i As Integer

            strList = Getサービス表示()


            For i = 0 To strList.Count - 1
                ret &= strList(i).ToString
                If Not i = strList.Count - 1 Then
                    ret &= "、"
                End If
            Next

            Return ret
        End Function

        ''' <summary>
        ''' With no list, this always yields exactly one entry. With a list, it yields one entry per
        ''' item, so an empty list gives no entries and the printed text is "".
        ''' </summary>
        Private Function Getサービス表示() As ArrayList
            Dim ret As New ArrayList
            Dim str As String
            str = ""
            If サービス種類リスト Is Nothing Then
                If サービス種類番号 <> "" Then
                    If サービス種類番号 = "0" Then
                        str = "(全て)"
                    Else
                        ' Replace removes every occurrence of the number followed by ".", so 番号
                        ' "3" with 名 "3.訪問" prints "訪問".
                        str = サービス種類名.Replace(サービス種類番号 & ".", "")
                    End If
                Else
                    str &= "(未設定)"
                End If
                ret.Add(str)
            Else
                Dim pitem As サービス種類条件
                For Each pitem In サービス種類リスト
                    If pitem.番号 <> "" Then
                        str = pitem.名称.Replace(pitem.番号 & ".", "")
                    Else
                        str = "(未設定)"
                    End If
                    ret.Add(str)
                Next
            End If

            Return ret
        End Function
    End Class


    ''' <summary>
    ''' Per-category display setting; Get分類表示 interprets 選択 as described there.
    ''' </summary>
    Public Class コントロール情報
        Public 名称 As String = ""
        Public 選択 As Integer = -1     '-1=不明
        '2=非表示
    End Class

    Public Class 経過記録条件
        Public 名称 As String
    End Class

    ''' <summary>
    ''' One service type, whose 名称 is expected to carry a "番号." prefix that is stripped for
    ''' printing.
    ''' </summary>
    Public Class サービス種類条件
        Public 番号 As String = ""
        Public 名称 As String = ""
    End Class

End Class
