' Splits rows of text cells into pages and draws those pages cell by cell during PrintDocument
' page events. ChangePageList, its two 訪問看護計画書 variants and f_Make看護計画書_薬剤などXXリスト_改ページ対応 cut rows
' of c複数行 cells into pages by a line budget. Each cell's arrays hold one text line per index,
' counting from 1. At print time PrintMain runs once per page: it reads the shared
' PrintDataListOfList through PrintCurPageNo and passes the page to ExecPrintPage and
' PrintCellAll, which draw each cell's shape and then its text through printCell,
' f_printCell文字列_枠内調整あり, ConvertSecretString and calcHeightCenteringSize. PrintDataListOfList and
' PrintableSize must be set, and PrintCurPageNo set to the first page index, before printing
' starts, since nothing here resets them. Images drawn are kept in mImagePrintingList until
' 印刷データの後始末 releases them.
Imports Newtonsoft.Json.Linq
Imports BelriTix
Imports BelriTix.Functions
Imports FCLib
Imports System.Drawing

''' <summary>
''' All print state lives in module fields, so the values belong to one print job at a time and
''' callers must set them again for the next job.
''' </summary>
Public Module m印刷処理
#Region "印刷コメント"

#End Region
    ''' <summary>
    ''' 印刷イメージ
    ''' </summary>
    ''' <remarks></remarks>
    Private mImagePrintingList As New List(Of c印刷_Imageデータ)

#Region "印刷状態チェック用"
    ''' <summary>
    ''' 印刷プレビュー画面
    ''' </summary>
    ''' <remarks></remarks>
    Public IsPreview As Boolean = False
    ''' <summary>印刷中＝True</summary>
    Public IsPrinting As Boolean = False
    ''' <summary>印刷中キャンセル=True</summary>
    Public IsPrintCancel As Boolean = False
    ''' <summary>プレビュー中のページが複数（１行では対応不可）</summary>
    Public IsA3 As Boolean = False
    ''' <summary>全てのページを印刷</summary>
    Public PrintAll As Boolean = False
    ''' <summary>印刷完了までのカウント値</summary>
    Public PrintCurPageNo As Integer = 0
    ''' <summary>印刷データリスト</summary>
    ''' <remarks>印刷データリスト(koumoku_detail_name, koumoku_detail_value) </remarks>
    Public PrintDataListOfList As List(Of List(Of c印刷_Cell))
    ''' <summary>ハードコピー画像</summary>
    Public HardCopyImage As Bitmap
#End Region
    ''' <summary>
    ''' 印刷データの後始末
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub 印刷データの後始末()
        ' Disposes the image of each cached entry except those flagged IsDispose禁止, then empties
        ' the cache; images cached by PrintCellAll are disposed only here, so this belongs after
        ' the last page is drawn.
        Dim wRe As c印刷_Imageデータ

        'イメージの開放
        If 0 < mImagePrintingList.Count Then
            For Each wRe In mImagePrintingList
                If wRe.IsDispose禁止 = False Then
                    wRe.ImageData.Dispose()
                End If
            Next
            ' The list is cleared even for entries left undisposed, so AddImagePrintingList starts
            ' again at index 0 and an img_savedIndex kept from an earlier job no longer points at
            ' the same entry.
            mImagePrintingList.Clear()
        End If

    End Sub
    ''' <summary>
    ''' Imageデータの格納
    ''' </summary>
    ''' <param name="i">Imageデータ</param>
    ''' <param name="f">Falseの場合Image解放</param>
    ''' <returns>追加したイメージの配列数</returns>
    ''' <remarks>追加時同一なものは追加しない</remarks>
    Public Function AddImagePrintingList(i As Image, f As Boolean) As Integer
        Const pThis As String = "AddImagePrintingList" & "(" & "Image,bool" & ")"

        Dim r As Integer = 0

        ' Linear search: each stored entry's Equals is called with the given image, and the first
        ' entry that reports a match has its index returned without anything being added.
        For iX As Integer = 0 To mImagePrintingList.Count - 1
            If mImagePrintingList(iX).Equals(i) = True Then
                Return iX
            End If
        Next
        ' No match: the image and the flag are passed unchanged to the c印刷_Imageデータ constructor
        ' and the new entry is appended.
        Dim newClass As New c印刷_Imageデータ(i, f)
        mImagePrintingList.Add(newClass)

        ' The new entry is last, so with three entries already cached this returns 3; PrintCellAll
        ' stores the index in img_savedIndex and reads ImageData back through it, and it stays
        ' valid until 印刷データの後始末 clears the list.
        Return mImagePrintingList.Count - 1
    End Function

#Region "印刷用リストデータ作成"

    ''' <summary>
    ''' 印刷用の行リストをページングリストに変更する
    ''' </summary>
    ''' <param name="GyoList">行リスト</param>
    ''' <param name="ページ内描画可能行数">１ページ内で印刷できる行数</param>
    ''' <param name="Over1pageGyosu">１ページ内で印刷できる行数を超えた場合の印刷可能な行数</param>
    ''' <param name="Is空ページチェックする">空白ページを自動削除する場合=True</param>
    ''' <returns>作成したページングデータリスト</returns>
    ''' <remarks></remarks>
    Public Function ChangePageList(GyoList As List(Of List(Of c複数行)), ページ内描画可能行数 As Integer, Over1pageGyosu As Integer, Optional Is空ページチェックする As Boolean = True) As List(Of List(Of List(Of c複数行)))
        Const pThis As String = "ChangePageList" & "(" & "long lng_prInt_page_cell,long ページ内描画可能行数,long p_lng_prInt_na" & ")"
        Dim GyoCell As c複数行
        Dim ページリスト As List(Of List(Of c複数行))
        Dim iGyo As Integer '行数
        Dim ページ内の描画可能行数 As Integer                     '移行ロジック用
        Dim ページ内リスト As List(Of c複数行)
        Dim iGyo_LOOP_IN As Integer
        Dim iGyo_OVER As Integer
        Dim ISaiDaiGyo As Integer = 0
        Dim I As Integer
        Dim wReturen As New List(Of List(Of List(Of c複数行)))
        ページリスト = New List(Of List(Of c複数行))
        ページ内リスト = New List(Of c複数行)
        GyoCell = New c複数行
        ' Each GyoList entry is one printed row of cells side by side, and its height comes from
        ' the first cell only. An empty row throws at Row_list(0), and other cells with shorter
        ' arrays throw in the index copies below.
        For Each Row_list As List(Of c複数行) In GyoList
            iGyo += 1
            ISaiDaiGyo = Row_list(0).行数

            Debug.Print("行番号：" & iGyo & "　最大行数:" & ISaiDaiGyo & "  ページ内描画可能行数:" & ページ内描画可能行数)
            ' A row that exactly fills the free lines also takes this branch, so the page is
            ' closed after it; the overflow is then 0, no continuation is built, and the next page
            ' starts with Over1pageGyosu free lines.
            If ISaiDaiGyo >= ページ内描画可能行数 Then
                iGyo_LOOP_IN = 0
                'ページ内描画可能行に達する場合の処理
                'ページいっぱいに行を入れる処理
                iGyo_LOOP_IN = ページ内描画可能行数 + 1
                If iGyo_LOOP_IN = 0 Then
                Else
                    For Each Row_Cell As c複数行 In Row_list
                        GyoCell = New c複数行
                        For I = 0 To ページ内描画可能行数
                            ReDim Preserve GyoCell.見出し(I)
                            GyoCell.見出し(I) = Row_Cell.見出し(I)
                            ReDim Preserve GyoCell.本文(I)
                            GyoCell.本文(I) = Row_Cell.本文(I)
                            GyoCell.強調表示 = Row_Cell.強調表示
                            GyoCell.データ通しNo = Row_Cell.データ通しNo
                        Next
                        ページ内リスト.Add(GyoCell)
                    Next
                    ページリスト.Add(ページ内リスト)
                End If
                Debug.Print("行番号：" & iGyo & "　保存　ページ内描画可能行数:" & 0 & "～" & ページ内描画可能行数)
                Debug.Print("行番号：" & iGyo & "　ページ追加")
                ' The page is closed whatever it held before, and new page and row lists are
                ' created so later additions cannot reach the closed page.
                wReturen.Add(ページリスト)
                ページリスト = New List(Of List(Of c複数行))
                Debug.Print("行番号：" & iGyo & "　ページ内リストクリア:ページあふれ")
                ページ内リスト = New List(Of c複数行)
                ' iGyo_LOOP_IN already points at the first source index not yet copied (free lines
                ' + 1), and the overflow is the row height less the lines just placed; from here
                ' on the budget is a following page's.
                iGyo_OVER = ISaiDaiGyo - ページ内描画可能行数
                ページ内描画可能行数 = Over1pageGyosu
                'ページに入りきらない行数（LOOP）
                Do Until iGyo_OVER <= ページ内描画可能行数
                    Debug.Print("行番号：" & iGyo & "　【LOOPイン】 はみ出し行数:" & iGyo_OVER & " ページ内描画可能行数:" & ページ内描画可能行数)
                    ' Each pass builds a whole page from the next Over1pageGyosu lines. The loop
                    ' runs only while more than one page of lines remains, so an overflow equal to
                    ' Over1pageGyosu is left for the tail step on an open page.
                    For Each Row_Cell As c複数行 In Row_list
                        GyoCell = New c複数行
                        For I = 0 To ページ内描画可能行数 - 1
                            ReDim Preserve GyoCell.見出し(I + 1)
                            ReDim Preserve GyoCell.本文(I + 1)
                            ' Copies are written from index 1, so index 0 of a continuation cell
                            ' stays Nothing and its 行数 equals the number of lines copied.
                            GyoCell.見出し(I + 1) = Row_Cell.見出し(iGyo_LOOP_IN + I)
                            GyoCell.本文(I + 1) = Row_Cell.本文(iGyo_LOOP_IN + I)
                            GyoCell.強調表示 = Row_Cell.強調表示
                            GyoCell.データ通しNo = Row_Cell.データ通しNo
                        Next
                        ページ内リスト.Add(GyoCell)
                    Next
                    ページリスト.Add(ページ内リスト)
                    Debug.Print("行番号：" & iGyo & "　保存　Last行数:" & iGyo_LOOP_IN & "～" & iGyo_LOOP_IN + I)
                    iGyo_LOOP_IN = iGyo_LOOP_IN + ページ内描画可能行数
                    iGyo_OVER = iGyo_OVER - ページ内描画可能行数
                    Debug.Print("行番号：" & iGyo & "　はみ出し行数:" & iGyo_OVER)
                    Debug.Print("行番号：" & iGyo & "　ページ追加")

                    wReturen.Add(ページリスト)
                    If iGyo_OVER <= ページ内描画可能行数 Then
                        Debug.Print("行番号：" & iGyo & "　ページ内リストクリア:１行でページはみ出しした場合")
                    End If

                    ページリスト = New List(Of List(Of c複数行))
                    ページ内リスト = New List(Of c複数行)
                Loop
                ' The remaining lines form a row on a page that stays open, so the next rows of
                ' GyoList can follow it on the same page.
                If iGyo_OVER <> 0 Then
                    For Each Row_Cell As c複数行 In Row_list
                        GyoCell = New c複数行
                        For I = 0 To iGyo_OVER - 1
                            ReDim Preserve GyoCell.見出し(I + 1)
                            ReDim Preserve GyoCell.本文(I + 1)
                            GyoCell.見出し(I + 1) = Row_Cell.見出し(iGyo_LOOP_IN + I)
                            GyoCell.本文(I + 1) = Row_Cell.本文(iGyo_LOOP_IN + I)
                            GyoCell.強調表示 = Row_Cell.強調表示
                            GyoCell.データ通しNo = Row_Cell.データ通しNo
                        Next
                        ページ内リスト.Add(GyoCell)
                    Next
                    ページリスト.Add(ページ内リスト)
                    ページ内リスト = New List(Of c複数行)
                    Debug.Print("行番号：" & iGyo & "　保存　はみ出し行数:" & iGyo_OVER & "　Last行数:" & iGyo_LOOP_IN & "～" & iGyo_LOOP_IN + I)
                End If
                ページ内描画可能行数 = ページ内描画可能行数 - iGyo_OVER

            Else
                'ページ内描画可能行に達しない場合の処理
                Debug.Print("行番号：" & iGyo & "　保存")
                ページリスト.Add(Row_list)
                ページ内描画可能行数 = ページ内描画可能行数 - ISaiDaiGyo
            End If
        Next
        ' The page being filled is added even when empty, e.g. when the last row ended exactly at
        ' a page end or GyoList is empty.
        wReturen.Add(ページリスト)

        '空白ページ削除
        If Is空ページチェックする = True Then
            ' With the flag True only pages holding at least one row are returned; with False the
            ' caller also receives the empty ones.
            Dim wReturen_removeme As New List(Of List(Of List(Of c複数行)))
            For Each pag As List(Of List(Of c複数行)) In wReturen
                If 0 <> pag.Count Then
                    wReturen_removeme.Add(pag)
                End If
            Next
            Return wReturen_removeme
        End If
        Return wReturen
    End Function
    ''' <summary>
    ''' 訪問看護計画書専用ロジック　横持ち
    ''' </summary>
    ''' <param name="GyoList">行リスト</param>
    ''' <param name="ページ内描画可能行数">１ページ内で印刷できる行数</param>
    ''' <param name="Over1pageGyosu">１ページ内で印刷できる行数を超えた場合の印刷可能な行数</param>
    ''' <param name="Is空ページチェックする">空白ページを自動削除する場合=True</param>
    ''' <returns>作成したページングデータリスト</returns>
    ''' <remarks></remarks>
    Public Function ChangePageList_訪問看護計画書専用(GyoList As List(Of List(Of c複数行)), ページ内描画可能行数 As Integer, Over1pageGyosu As Integer, Optional Is空ページチェックする As Boolean = True) As List(Of List(Of List(Of c複数行)))

        Const pThis As String = "ChangePageList_訪問看護計画書専用" & "(" & "long lng_prInt_page_cell,long ページ内描画可能行数,long p_lng_prInt_na" & ")"
        Dim GyoCell As c複数行
        Dim ページリスト As List(Of List(Of c複数行))
        Dim iGyo As Integer '行数
        Dim ページ内の描画可能行数 As Integer                     '移行ロジック用
        Dim ページ内リスト As List(Of c複数行)
        Dim iGyo_LOOP_IN As Integer
        Dim iGyo_OVER As Integer
        Dim ISaiDaiGyo As Integer = 0
        Dim Row_Midashi_List As New List(Of String())
        Dim I As Integer
        Dim wreturen As New List(Of List(Of List(Of c複数行)))
        ページリスト = New List(Of List(Of c複数行))
        ページ内リスト = New List(Of c複数行)
        GyoCell = New c複数行
        ' Paging works as in ChangePageList, except that every slice of a row carries the heading
        ' array of that row's first cell, so the heading lines start again from the top on each
        ' page while the body lines continue.
        Dim Row_Midashi() As String = Nothing
        ' One heading array per row is collected in GyoList order, so Row_Midashi_List(ix) matches
        ' the row being paged. A Nothing heading becomes a one-element array holding an empty
        ' string. The guard tests only the first row.
        If Not GyoList Is Nothing AndAlso 0 < GyoList.Count AndAlso GyoList(0) IsNot Nothing AndAlso 0 < GyoList(0).Count Then
            For Each Row_list As List(Of c複数行) In GyoList
                Row_Midashi = Row_list(0).見出し
                If Row_Midashi Is Nothing Then Row_Midashi = {""}
                Row_Midashi_List.Add(Row_Midashi)
            Next
        End If
        Dim ix As Integer = -1
        For Each Row_list As List(Of c複数行) In GyoList
            ix += 1
            iGyo += 1
            ISaiDaiGyo = Row_list(0).行数

            Debug.Print("行番号：" & iGyo & "　最大行数:" & ISaiDaiGyo & "  ページ内描画可能行数:" & ページ内描画可能行数)
            If ISaiDaiGyo >= ページ内描画可能行数 Then
                iGyo_LOOP_IN = 0
                'ページ内描画可能行に達する場合の処理
                'ページいっぱいに行を入れる処理
                iGyo_LOOP_IN = ページ内描画可能行数 + 1
                If iGyo_LOOP_IN = 0 Then
                Else
                    For Each Row_Cell As c複数行 In Row_list
                        GyoCell = New c複数行
                        ' Every cell of the row receives the first cell's headings, not its own.
                        ' The array is shared with Row_Midashi_List until the ReDim Preserve
                        ' below, which gives the cell a new resized array and leaves the list
                        ' entry unchanged.
                        GyoCell.見出し = Row_Midashi_List(ix)

                        For I = 0 To ページ内描画可能行数
                            ReDim Preserve GyoCell.本文(I)
                            GyoCell.本文(I) = Row_Cell.本文(I)
                            GyoCell.強調表示 = Row_Cell.強調表示
                            GyoCell.データ通しNo = Row_Cell.データ通しNo
                        Next
                        ' Headings are cut, or padded with Nothing, to the body length, so the
                        ' slice's 行数 follows its body; with 10 free lines both arrays span indexes
                        ' 0-10.
                        ReDim Preserve GyoCell.見出し(GyoCell.本文.Length - 1)
                        ページ内リスト.Add(GyoCell)
                    Next
                    ページリスト.Add(ページ内リスト)
                End If
                Debug.Print("行番号：" & iGyo & "　保存　ページ内描画可能行数:" & 0 & "～" & ページ内描画可能行数)
                Debug.Print("行番号：" & iGyo & "　ページ追加")
                wreturen.Add(ページリスト)
                ページリスト = New List(Of List(Of c複数行))
                Debug.Print("行番号：" & iGyo & "　ページ内リストクリア:ページあふれ")
                ページ内リスト = New List(Of c複数行)
                iGyo_OVER = ISaiDaiGyo - ページ内描画可能行数
                ページ内描画可能行数 = Over1pageGyosu
                'ページに入りきらない行数（LOOP）
                Do Until ページ内描画可能行数 >= iGyo_OVER
                    Debug.Print("行番号：" & iGyo & "　【LOOPイン】 はみ出し行数:" & iGyo_OVER & " ページ内描画可能行数:" & ページ内描画可能行数)
                    For Each Row_Cell As c複数行 In Row_list
                        GyoCell = New c複数行
                        GyoCell.見出し = Row_Midashi_List(ix)
                        For I = 0 To ページ内描画可能行数 - 1
                            ReDim Preserve GyoCell.本文(I + 1)
                            GyoCell.本文(I + 1) = Row_Cell.本文(iGyo_LOOP_IN + I)
                            GyoCell.強調表示 = Row_Cell.強調表示
                            GyoCell.データ通しNo = Row_Cell.データ通しNo
                        Next
                        ' Each full continuation page gets headings 0 to Over1pageGyosu of the
                        ' row, i.e. the first heading lines again, beside body lines taken from
                        ' further down.
                        ReDim Preserve GyoCell.見出し(GyoCell.本文.Length - 1)
                        ページ内リスト.Add(GyoCell)
                    Next
                    ページリスト.Add(ページ内リスト)
                    Debug.Print("行番号：" & iGyo & "　保存　Last行数:" & iGyo_LOOP_IN & "～" & iGyo_LOOP_IN + I)
                    iGyo_LOOP_IN = iGyo_LOOP_IN + ページ内描画可能行数
                    iGyo_OVER = iGyo_OVER - ページ内描画可能行数
                    Debug.Print("行番号：" & iGyo & "　はみ出し行数:" & iGyo_OVER)
                    Debug.Print("行番号：" & iGyo & "　ページ追加")

                    wreturen.Add(ページリスト)
                    If iGyo_OVER <= ページ内描画可能行数 Then
                        Debug.Print("行番号：" & iGyo & "　ページ内リストクリア:１行でページはみ出しした場合")
                    End If

                    ページリスト = New List(Of List(Of c複数行))
                    ページ内リスト = New List(Of c複数行)
                Loop
                If iGyo_OVER <> 0 Then

                    For Each Row_Cell As c複数行 In Row_list
                        GyoCell = New c複数行
                        GyoCell.見出し = Row_Midashi_List(ix)
                        For I = 0 To iGyo_OVER - 1
                            ReDim Preserve GyoCell.本文(I + 1)
                            GyoCell.本文(I + 1) = Row_Cell.本文(iGyo_LOOP_IN + I)
                            GyoCell.強調表示 = Row_Cell.強調表示
                            GyoCell.データ通しNo = Row_Cell.データ通しNo
                        Next
                        ' The tail slice keeps every non-empty heading. When the last non-empty
                        ' heading lies beyond the body, both arrays are extended to that index.
                        ' Example: 2 overflow lines give body indexes 0-2; with a heading at index
                        ' 3 and only empty ones after it, both arrays become 0-3 and 行数 is 3.
                        Dim last見出しNo As Integer = GyoCell.本文.Length - 1
                        If GyoCell.見出し IsNot Nothing Then
                            For IL As Integer = GyoCell.見出し.Length - 1 To 0 Step -1
                                ' In Visual Basic a Nothing string compares equal to an empty
                                ' string, so Nothing entries also count as empty here.
                                If "" <> GyoCell.見出し(IL) Then
                                    If IL > last見出しNo Then
                                        last見出しNo = IL
                                    End If
                                    Exit For
                                End If
                            Next
                        End If
                        ReDim Preserve GyoCell.見出し(last見出しNo)
                        ReDim Preserve GyoCell.本文(last見出しNo)
                        ページ内リスト.Add(GyoCell)
                    Next
                    ページリスト.Add(ページ内リスト)
                    ページ内リスト = New List(Of c複数行)
                    Debug.Print("行番号：" & iGyo & "　保存　はみ出し行数:" & iGyo_OVER & "　Last行数:" & iGyo_LOOP_IN & "～" & iGyo_LOOP_IN + I)
                End If
                ページ内描画可能行数 = ページ内描画可能行数 - iGyo_OVER

            Else
                'ページ内描画可能行に達しない場合の処理
                Debug.Print("行番号：" & iGyo & "　保存")
                ページリスト.Add(Row_list)
                ページ内描画可能行数 = ページ内描画可能行数 - ISaiDaiGyo
            End If
        Next
        ' As in ChangePageList, the open page is added even when empty, and empty pages are
        ' dropped only when Is空ページチェックする is True.
        wreturen.Add(ページリスト)


        '空白ページ削除
        If Is空ページチェックする = True Then
            Dim wreturen_removeme As New List(Of List(Of List(Of c複数行)))
            For Each pag As List(Of List(Of c複数行)) In wreturen
                If 0 <> pag.Count Then
                    wreturen_removeme.Add(pag)
                End If
            Next
            Return wreturen_removeme
        End If
        Return wreturen
    End Function

    ''' <summary>
    ''' 訪問看護計画書専用ロジック　縦持ち（薬情報・処置情報・点滴情報・特記事項）
    ''' </summary>
    ''' <param name="GyoList">行リスト</param>
    ''' <param name="ページ内描画可能行数">１ページ内で印刷できる行数</param>
    ''' <param name="Over1pageGyosu">１ページ内で印刷できる行数を超えた場合の印刷可能な行数</param>
    ''' <param name="Is空ページチェックする">空白ページを自動削除する場合=True</param>
    ''' <returns>作成したページングデータリスト</returns>
    ''' <remarks></remarks>
    Public Function ChangePageList_Vertical_訪問看護計画書専用(GyoList As List(Of List(Of c複数行)), ページ内描画可能行数 As Integer, Over1pageGyosu As Integer, Optional Is空ページチェックする As Boolean = True) As List(Of List(Of List(Of c複数行)))

        Const pThis As String = "ChangePageList_Vertical_訪問看護計画書専用" & "(" & "long lng_prInt_page_cell,long ページ内描画可能行数,long p_lng_prInt_na" & ")"
        Dim GyoCell As c複数行
        Dim ページリスト As List(Of List(Of c複数行))
        Dim iGyo As Integer = 0
        Dim ページ内の描画可能行数 As Integer = 0                     '移行ロジック用
        Dim ページ内リスト As List(Of c複数行)
        Dim Row_Midashi_List As List(Of String)
        Dim iGyou As Integer
        Dim iSaidaiGyousuu As Integer = 0
        Dim wReturen As New List(Of List(Of List(Of c複数行)))
        ページリスト = New List(Of List(Of c複数行))
        ページ内リスト = New List(Of c複数行)
        GyoCell = New c複数行
        ページ内描画可能行数 -= 1
        ' Both budgets are lowered by one before use. With ページ内描画可能行数 4 and Over1pageGyosu 6,
        ' pages take 3 and then 5 lines, so 10 body lines give pages of 3, 5 and 2.
        Over1pageGyosu -= 1
        ' One heading array, from the first cell of the first row, is shared by every page; unlike
        ' the horizontal variant, a Nothing heading array stays Nothing.
        Dim Row_Midashi() As String = {""} : If Not GyoList Is Nothing AndAlso 0 < GyoList.Count AndAlso GyoList(0) IsNot Nothing AndAlso 0 < GyoList(0).Count Then Row_Midashi = GyoList(0)(0).見出し
        Dim iページ内の描画可能行数 As Integer = ページ内描画可能行数
        Dim Midashi_List As New List(Of List(Of String))
        Dim nページリスト As New List(Of String)
        ' Row and cell boundaries are ignored: the body lines of all cells, from index 1 on, are
        ' laid end to end in one stream and cut into pages only by count, so no cell's 本文 may be
        ' Nothing.
        For Each Row_list As List(Of c複数行) In GyoList
#Region "新ロジック　複数行の場合　行数を気にする縦持ちロジック"
            For Each Row_Cell As c複数行 In Row_list
                For i As Integer = 1 To Row_Cell.本文.Length - 1

                    nページリスト.Add(Row_Cell.本文(i))
                    iページ内の描画可能行数 -= 1
                    ' When the counter reaches 0 the chunk is closed right after a line was added,
                    ' so every chunk holds at least one line, and the next chunk gets the
                    ' following-page budget.
                    If 0 = iページ内の描画可能行数 Then
                        Midashi_List.Add(nページリスト)
                        nページリスト = New List(Of String)
                        iページ内の描画可能行数 = Over1pageGyosu
                    End If
                Next
            Next

#End Region
        Next

        ' Lines left after the last full chunk form the final page; no page is made when the
        ' stream ended exactly at a page boundary.
        If 0 < nページリスト.Count Then
            Midashi_List.Add(nページリスト)
        End If

        ' Each chunk becomes its own page holding one row with one cell.
        For Each item In Midashi_List
            GyoCell = New c複数行
            GyoCell.見出し = Row_Midashi
            ' The empty string at index 0 puts the lines at indexes 1 upward, the layout 行数
            ' assumes, so the cell's 行数 equals the chunk size.
            item.Insert(0, "")
            GyoCell.本文 = item.ToArray
            ページ内リスト.Add(GyoCell)
            ページリスト.Add(ページ内リスト)
            wReturen.Add(ページリスト)
            ページリスト = New List(Of List(Of c複数行))
            ページ内リスト = New List(Of c複数行)
        Next
        Return wReturen
    End Function
#End Region

#Region "印刷データ作成"
    Public Function f_Make看護計画書_薬剤などXXリスト_改ページ対応(i複数列項目リスト As List(Of List(Of c複数行)), iPage数 As Integer, i最初のページの残り行数 As Integer, i次ページ以降の印刷可能行数 As Integer, i列数 As Integer) As List(Of List(Of c複数行))
        ' Each run of i列数 consecutive cells in a record list forms one printed record, so each
        ' record list's Count must be a multiple of i列数. The result is a list of pages, each a
        ' flat cell list in column order; a Nothing first entry means the data starts on a new
        ' page.
        Dim r As New List(Of List(Of c複数行))
        Dim iListMAX行数 As Integer
        Dim nLast行数 As Integer
        Dim nDammy行数 As Integer

        'ページヘッダ行数
        Dim iヘッダ行数 As Integer
        '残りページ行数
        Dim i残りページ行数 As Integer
        Dim iレコードList As List(Of c複数行)
        Dim iページ内データ数 As Integer
        Dim i As Integer
        Dim nCell() As c複数行
        Dim ixRecord As Integer
        Dim i次ページ以降の行数 As Integer

        '事前準備(複数データ行の行数合わせ)
        For Each iレコードList In i複数列項目リスト
            ' First pass: all cells of a record get the height of the tallest among them by having
            ' their arrays resized in place, which changes the caller's cells.
            For ixRecord = 0 To iレコードList.Count - 1 Step i列数
                iListMAX行数 = 0
                For i = 0 To i列数 - 1
                    If iListMAX行数 < iレコードList(ixRecord + i).行数 Then
                        iListMAX行数 = iレコードList(ixRecord + i).行数
                    End If
                Next
                For col = 0 To i列数 - 1
                    ' Resizing to index iListMAX行数 makes every cell's 行数 equal to it; cells of 2,
                    ' 5 and 3 lines all become 5 lines, with the new slots Nothing.
                    ReDim Preserve iレコードList(ixRecord + col).見出し(iListMAX行数)
                    ReDim Preserve iレコードList(ixRecord + col).本文(iListMAX行数)

                    'ページ内データ数
                    iページ内データ数 = iレコードList(ixRecord + col).行数
                    '不要な見出し行削除
                    For n = iレコードList(ixRecord + col).見出し.Length - 1 To 1 Step -1
                        ' Walking back from the last index to 1, trailing empty or Nothing entries
                        ' become a single space, and the walk stops at the first non-empty entry;
                        ' index 0 is never changed.
                        If "" <> iレコードList(ixRecord + col).見出し(n) Then Exit For
                        iレコードList(ixRecord + col).見出し(n) = " "
                    Next
                    '不要な本文削除
                    For n = iレコードList(ixRecord + col).本文.Length - 1 To 1 Step -1
                        If "" <> iレコードList(ixRecord + col).本文(n) Then Exit For
                        iレコードList(ixRecord + col).本文(n) = " "
                    Next
                Next
            Next
        Next

        '残りページ行数計算
        i残りページ行数 = i最初のページの残り行数

        ' Four lines are held back for the header. With 5 or fewer lines free on the first page, a
        ' Nothing page is added and the budget restarts at i次ページ以降の印刷可能行数. Either way the four
        ' lines are then taken off: 20 free leaves 16, and 5 free with 40 per later page leaves
        ' 36.
        Dim i残りページ行数チェック As Integer = 4
        If i残りページ行数チェック + 1 >= i残りページ行数 Then
            r.Add(Nothing)
            '改ページ発生のため、初期化
            i残りページ行数 = i次ページ以降の印刷可能行数
        End If
        'ヘッダ分を考慮した残り行数
        i残りページ行数 = i残りページ行数 - i残りページ行数チェック

        Dim iNewベース As New List(Of c複数行)
        For Each iレコードList In i複数列項目リスト
            ' Second pass: a record's cells join the page being built before its height is tested,
            ' so a record that does not fit is still closed on the current page and then trimmed.
            For ixRecord = 0 To iレコードList.Count - 1 Step i列数
                For i = 0 To i列数 - 1
                    iNewベース.Add(iレコードList(ixRecord + i))
                Next

                '現在ページ内の追加行数
                iページ内データ数 = iレコードList(ixRecord).行数

                ' A record shorter than the budget stays and shrinks it. An exact fit closes the
                ' page, and the next page starts with the full following-page budget, with no
                ' header lines taken off.
                If iページ内データ数 < i残りページ行数 Then
                    'ページに格納
                    i残りページ行数 = i残りページ行数 - iページ内データ数
                ElseIf iページ内データ数 = i残りページ行数 Then

                    'ページに格納
                    '改ページ発生
                    r.Add(iNewベース)
                    iNewベース = New List(Of c複数行)
                    '改ページ発生のため、初期化
                    i残りページ行数 = i次ページ以降の印刷可能行数

                    '*** Last Rowの場合１
                    Dim iLastColCell As Integer = ixRecord + i列数
                    If iLastColCell < iレコードList.Count Then
                        For LCol As Integer = 0 To i列数 - 1
                            iレコードList(iLastColCell + LCol).見出し(1) = i複数列項目リスト(0)(LCol).見出し(1)
                        Next
                    End If
                Else
                    '該当ページに一部印刷 残りは次ページへ
                    r.Add(iNewベース)
                    iNewベース = New List(Of c複数行)
                    ReDim nCell(i列数)
                    nDammy行数 = iレコードList(ixRecord).行数 - i残りページ行数
                    For col = 0 To i列数 - 1
                        nCell(col) = New c複数行
                        ReDim nCell(col).見出し(nDammy行数)
                        ReDim nCell(col).本文(nDammy行数)
                        For i1 As Integer = 1 To nDammy行数
                            nCell(col).見出し(i1) = " "
                            nCell(col).本文(i1) = " "
                        Next
                        nCell(col).見出し(1) = i複数列項目リスト(0)(col).見出し(1)
                        ' The copy count is body length - budget - 1, which equals (height + 1) -
                        ' budget - 1 = nDammy行数, so the lines after the budget fill the new cell
                        ' exactly. This copy must come before the trimming below, which shortens
                        ' the same source arrays.
                        Array.Copy(iレコードList(ixRecord + col).本文, i残りページ行数 + 1, nCell(col).本文, 1, iレコードList(ixRecord + col).本文.Length - i残りページ行数 - 1)
                        nLast行数 = nCell(col).行数
                        nLast行数 = iレコードList(ixRecord + col).行数
                        iNewベース.Add(nCell(col))
                    Next

                    ' The last i列数 cells of the closed page are the split record's own cells, not
                    ' copies, so trimming them here also shortens the caller's cells.
                    Dim curPage As List(Of c複数行) = r(r.Count - 1)
                    For ix1 = curPage.Count - 1 To curPage.Count - i列数 Step -1
                        Dim bb As Integer = curPage(ix1).本文.Length - 1
                        If bb > nDammy行数 Then
                            ReDim Preserve curPage(ix1).本文(bb - nDammy行数) '1を抜いている分１つ戻してる
                            ReDim Preserve curPage(ix1).見出し(bb - nDammy行数) '1を抜いている分１つ戻してる
                            Dim aa As Integer = curPage(ix1).行数
                        End If
                    Next
                    '改ページ発生のため、初期化
                    i残りページ行数 = i次ページ以降の印刷可能行数
                    '*** Last Rowの場合２
                    i残りページ行数 = i残りページ行数 - (nDammy行数 - 1)
                End If
            Next
        Next

        '次のページを追加
        If 0 < iNewベース.Count Then r.Add(iNewベース)
        ' A page with no records is never added, so input without records yields either an empty
        ' list or only the leading Nothing page.
        Return r
    End Function

#End Region

    ''' <summary>
    ''' 画面のハードコピーを取得する
    ''' </summary>
    ''' <param name="is画面全体">True：画面全体に等しい場合</param>
    ''' <remarks></remarks>
    Public Sub 画面ハードコピー(is画面全体 As Boolean)
        Dim iLeft As Integer = 0
        Dim iTop As Integer = 0
        Dim g As System.Drawing.Graphics

        ' For the whole screen the bitmap has the primary screen's size and the copy starts at
        ' screen point (0,0), the primary screen's top-left. Otherwise it has the main form's size
        ' and starts at the form's Left and Top, so anything visible over that area, other windows
        ' included, is captured into fc._印刷ビットマップ_データ.
        If is画面全体 = True Then
            'Bitmapオブジェクトの作成
            fc._印刷ビットマップ_データ = New Bitmap(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)

        Else
            'Bitmapオブジェクトの作成
            fc._印刷ビットマップ_データ = New Bitmap(Run.メインフレームForm.Width, Run.メインフレームForm.Height)
            iLeft = Run.メインフレームForm.Left
            iTop = Run.メインフレームForm.Top

        End If
        'Graphicsオブジェクトの作成
        g = Graphics.FromImage(fc._印刷ビットマップ_データ)
        '画面をコピーする
        g.CopyFromScreen(New System.Drawing.Point(iLeft, iTop), New System.Drawing.Point(0, 0), fc._印刷ビットマップ_データ.Size)
        '解放
        g.Dispose()

    End Sub

#Region "Print処理用"

#End Region
    ''' <summary>
    ''' 印字描画開始点
    ''' </summary>
    ''' <remarks></remarks>
    Public PrintableSize As Rectangle
    ''' <summary>左余白</summary>
    Private mMarginLeft As Integer
    ''' <summary>上余白</summary>
    Private mMarginTop As Integer
    ''' <summary>書込み画像幅</summary>
    Private mCaptureDrawingWidth As Integer
    ''' <summary>書込み画像高さ</summary>
    Private mCaptureDrawingHeight As Integer
    ''' <summary>印刷方向＝よこ</summary>
    Public PrintDirection As FCLib.en.印刷_方向

#Region "印刷実行関数"
    ''' <summary>
    '''印刷処理本体
    ''' </summary>
    ''' <param name="pd">PrintDocument</param>
    ''' <param name="e">PrintPageEventArgs</param>
    ''' <remarks></remarks>
    Public Sub PrintMain(pd As System.Drawing.Printing.PrintDocument, e As System.Drawing.Printing.PrintPageEventArgs)
        ' IsPreview is refreshed from the print controller at every page event, so ExecPrintPage
        ' and the continuation test below see the mode of the current job.
        Const pThis As String = "PrintMain" & "(" & "PrintDocument,PrintPageEventArgs" & ")"


        '印刷プレビューか？
        IsPreview = pd.PrintController.IsPreview
        'mm単位にする
        fc.gグラフィック関係_印刷専用.Is単位_ミリ = True

        ' ExecPrintPage counts pages from 1, hence PrintCurPageNo + 1; with PrintCurPageNo at 0
        ' the first page of PrintDataListOfList is drawn.
        Try
            ''------------------------------------------------------------
            ''  PageNo にて印刷データをソートする
            ''------------------------------------------------------------
            ExecPrintPage(e, PrintCurPageNo + 1)
            fc._DoEvents()
            ''------------------------------------------------------------
            '' 次の印刷ページがあるか
            ''------------------------------------------------------------
            If IsPreview = False And PrintAll = False Then
                'プレビュー以外で、複数ページを印刷しない時
                'データが1件なら、全てのデータを表示する
                e.HasMorePages = False
                ' Real printing without PrintAll draws only the page at PrintCurPageNo and ends
                ' the job without advancing the counter; the Finally block still runs on this Exit
                ' Sub.
                Exit Sub
            End If

            ' Example with three pages in preview: the counter goes 0 to 1 and 1 to 2 with more
            ' pages to come, then 2 to 3, where 3 < 3 fails and the job ends; it stays at 3 until
            ' a caller resets it. IsPrintCancel stops the job after the page just drawn.
            PrintCurPageNo += 1
            If IsPrintCancel = False And PrintCurPageNo < PrintDataListOfList.Count Then
                '印刷キャンセルされていない場合
                e.HasMorePages = True
            Else
                '全てのデータを表示したなら、終了
                e.HasMorePages = False
            End If
        Catch ex As Exception
        Finally
            ' An exception from drawing is caught with no further handling, and the millimetre
            ' flag is switched off again on every exit path.
            fc.gグラフィック関係_印刷専用.Is単位_ミリ = False
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' １ページ毎の印刷データの作成
    ''' </summary>
    ''' <param name="e"></param>
    ''' <param name="PageNo"></param>
    ''' <remarks></remarks>
    Public Sub ExecPrintPage(e As System.Drawing.Printing.PrintPageEventArgs, PageNo As Integer)
        Dim sOutBoundText As String

        ' IsPrinting is True only while this page is being built and drawn.
        IsPrinting = True

        'printString用にデータのソート
        sOutBoundText = GetSortedPrintFileName(PageNo)
        ' The page is drawn only when GetSortedPrintFileName returns a non-empty string.
        If sOutBoundText <> "" Then

            Dim cellDataList As List(Of c印刷_Cell)

            If IsPreview = True Then

                'プレビュー時の作成シートを表示する
                Dim rct As Rectangle = e.MarginBounds
                ' MarginBounds is measured in hundredths of an inch, and each edge is passed
                ' through Inch2Mili before the margin area is painted in preview.
                fc.gグラフィック関係_印刷専用.draw四角形_塗りつぶし(e.Graphics, fc.gグラフィック関係_印刷専用.Inch2Mili(rct.Left), fc.gグラフィック関係_印刷専用.Inch2Mili(rct.Top), fc.gグラフィック関係_印刷専用.Inch2Mili(rct.Right), fc.gグラフィック関係_印刷専用.Inch2Mili(rct.Bottom), Color.FromArgb(220, 220, 220), Color.AliceBlue, 1)
            End If

            '0 base にあわせている
            '  1 base なら PageNo +1
            cellDataList = PrintDataListOfList(PageNo - 1)

            ' When fc_.Is体験版モード is True, a page-sized cell with large light-grey text is appended
            ' to the page's list; PrintCellAll draws in list order, so it lands on top of every
            ' other cell.
            If fc_.Is体験版モード = True Then
                'SAMPLE印字追加
                Dim newCell As New c印刷_Cell
                With newCell
                    .left = 0
                    .width = PrintableSize.Width
                    .height = PrintableSize.Height
                    .top = 0
                    .Text1 = "SAMPLE"
                    .FontColor = Color.FromArgb(220, 220, 220)
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 60
                    .TextAlignH = en.印刷セル_テキスト印刷位置.真ん中
                    .TextAlignV = en.印刷セル_テキスト印刷位置.真ん中
                    .NoFrame = True
                End With
                cellDataList.Add(newCell)
            End If
            ''------------------------------------------------------------
            ''  printString()の実行
            ''------------------------------------------------------------
            PrintCellAll(e, cellDataList)
        End If

        IsPrinting = False
    End Sub
    Private Function GetSortedPrintFileName(pageNo As Integer) As String
        Return "dummy"
    End Function

    ''' <summary>
    ''' ページデータをすべて描画する
    ''' </summary>
    ''' <param name="e">印刷イベント情報</param>
    ''' <param name="cellDataList"></param>
    ''' <remarks></remarks>
    Public Sub PrintCellAll(e As System.Drawing.Printing.PrintPageEventArgs, cellDataList As List(Of c印刷_Cell))
        ' On Error Resume Next skips a failing statement and carries on with the next one, so a
        ' bad cell can be partly drawn instead of stopping the page.
        On Error Resume Next
        Dim BackColor As Color
        BackColor = Color.White
        Dim newCell As c印刷_Cell
        Dim fontColor As Color
        Dim h As Integer
        Dim Is塗りつぶしあり As Boolean = False
        fontColor = Color.Black
        Dim Is線 As Boolean = False
        Dim x1 As Integer
        Dim y1 As Integer
        Dim thLine As Integer
        For Each newCell In cellDataList
            ' Is塗りつぶしあり is False for a cell with a non-white back colour, and only then do the
            ' fill calls below run, so white cells stay unfilled; BackColor is read only right
            ' after being set from the current cell.
            If newCell.BackColor <> Color.White Then
                BackColor = newCell.BackColor
                Is塗りつぶしあり = False
            Else
                Is塗りつぶしあり = True
            End If

            ' A cell whose FontColor is fully transparent black keeps the previous cell's colour
            ' for the shape calls that use fontColor; black is used when no earlier cell set one.
            If newCell.FontColor <> Color.FromArgb(0, 0, 0, 0) Then
                fontColor = newCell.FontColor
                Is線 = False
            Else
                Is線 = True
            End If

            ' Cell positions are offsets from the top-left of PrintableSize.
            x1 = PrintableSize.Left + newCell.left
            y1 = PrintableSize.Top + newCell.top
            If newCell.noShow = False Then
                ' Image cells use the image's own size when width or height is 0. A cell with
                ' image data gets it cached and img_savedIndex updated; a cell without data draws
                ' the cached entry that its stored index already points at.
                If newCell.AttrHardCopy = True Then
                    Dim iWidth As Integer
                    Dim iHeight As Integer
                    With newCell
                        If .width = 0 Or .height = 0 Then
                            iWidth = .img_data.Width
                            iHeight = .img_data.Height
                        Else
                            iWidth = .width
                            iHeight = .height
                        End If
                        If newCell.img_data IsNot Nothing Then
                            newCell.img_savedIndex = AddImagePrintingList(newCell.img_data, False)
                        End If

                        e.Graphics.DrawImage(mImagePrintingList(newCell.img_savedIndex).ImageData, fc.gグラフィック関係_印刷専用.M2I(x1), fc.gグラフィック関係_印刷専用.M2I(y1), fc.gグラフィック関係_印刷専用.M2I(iWidth), fc.gグラフィック関係_印刷専用.M2I(iHeight))
                    End With

                Else
                    ''------------------------------------------------------------
                    '' ラインの場合
                    ''------------------------------------------------------------
                    If newCell.AttrLineDot = True Then
                        ' Dotted-line cells only set a thickness of at least 1 here and draw no
                        ' shape in this method.
                        thLine = 1
                        If newCell.FrameBold > 0 Then
                            thLine = newCell.FrameBold
                        End If
                    Else
                        ' Draws a line from the cell's top-left to its bottom-right corner in
                        ' fontColor, with thickness at least 1.
                        If newCell.AttrGraphLine = True Then

                            Dim Sintop As Integer = 0
                            Dim Sinheight As Integer = newCell.height
                            thLine = Math.Max(1, newCell.FrameBold)
                            fc.gグラフィック関係_印刷専用.draw直線(e.Graphics, x1, y1 + Sintop, x1 + newCell.width, y1 + Sinheight, fontColor, thLine)

                        Else
                            If newCell.AttrLine = True Then
                                Dim Sintop As Integer = 0
                                Dim Sinheight As Integer = newCell.height
                                ' A negative height flips the line: with height -10 it runs from
                                ' (x1, y1+10) up to (x1+width, y1).
                                If Sinheight < 0 Then
                                    Sintop = 0 - Sinheight
                                    Sinheight = 0
                                End If
                                thLine = Math.Max(1, newCell.FrameBold)
                                fc.gグラフィック関係_印刷専用.draw直線(e.Graphics, x1, y1 + Sintop, x1 + newCell.width, y1 + Sinheight, fontColor, thLine)

                            Else
                                ' Circles take the cell width as their size; the outline form is
                                ' drawn with a fixed thickness of 5.
                                If newCell.AttrCircle = True Then
                                    fc.gグラフィック関係_印刷専用.draw円(e.Graphics, x1, y1, newCell.width, fontColor, 5)
                                Else
                                    If newCell.AttrCircleFill = True Then
                                        fc.gグラフィック関係_印刷専用.draw円_塗りつぶし(e.Graphics, x1, y1, newCell.width, fontColor)
                                    Else
                                        ' Framed cells use FrameBold only when it exceeds 1.
                                        ' FrameOnly draws just the outline in the cell's own
                                        ' FontColor; otherwise the fill, when due, comes first and
                                        ' a black outline is drawn over it.
                                        If newCell.NoFrame = False Then
                                            thLine = 1
                                            If newCell.FrameBold > 1 Then
                                                thLine = newCell.FrameBold  'フレームの太さ
                                            End If

                                            If newCell.FrameOnly = True Then
                                                Dim ptValue(3) As Point
                                                ptValue(0).X = x1
                                                ptValue(0).Y = y1
                                                ptValue(1).X = ptValue(0).X + newCell.width
                                                ptValue(1).Y = ptValue(0).Y
                                                ptValue(2).X = ptValue(1).X
                                                ptValue(2).Y = ptValue(1).Y + newCell.height
                                                ptValue(3).X = ptValue(0).X
                                                ptValue(3).Y = ptValue(2).Y
                                                fc.gグラフィック関係_印刷専用.draw多角形(e.Graphics, ptValue, newCell.FontColor, thLine)
                                            Else
                                                Dim ptValue(3) As Point
                                                ptValue(0).X = x1
                                                ptValue(0).Y = y1
                                                ptValue(1).X = ptValue(0).X + newCell.width
                                                ptValue(1).Y = ptValue(0).Y
                                                ptValue(2).X = ptValue(1).X
                                                ptValue(2).Y = ptValue(1).Y + newCell.height
                                                ptValue(3).X = ptValue(0).X
                                                ptValue(3).Y = ptValue(2).Y
                                                If Is塗りつぶしあり = False Then

                                                    fc.gグラフィック関係_印刷専用.draw多角形_塗りつぶし(e.Graphics, ptValue, BackColor)
                                                End If
                                                fc.gグラフィック関係_印刷専用.draw多角形(e.Graphics, ptValue, Color.Black, thLine)
                                            End If

                                        Else
                                            '枠なし cell
                                            If Is塗りつぶしあり = False Then
                                                ' Frameless cells get only the back-colour fill, and
                                                ' nothing when the back colour is white.
                                                fc.gグラフィック関係_印刷専用.draw四角形_塗りつぶし(e.Graphics, x1, y1 + 0, x1 + newCell.width, y1 + newCell.height, BackColor, BackColor, 1)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If


                ' WithCircle adds a circle of that size near the cell centre, 2 to the right; a
                ' 15-wide cell gives x1 + CInt(7.5) + 2 = x1 + 10, since CInt rounds halves to
                ' even.
                If newCell.WithCircle > 0 Then
                    fc.gグラフィック関係_印刷専用.draw円(e.Graphics, x1 + CInt(newCell.width / 2) + 2, y1 + CInt(newCell.height / 2), newCell.WithCircle, newCell.FontColor, 5)
                End If

                ' Text is drawn after the shapes, so it appears over them.
                printCell(e, newCell)

            End If
        Next


    End Sub
    ''' <summary>
    ''' セルのセンタリング寸法計算
    ''' </summary>
    ''' <param name="iHeight">セルの高さ</param>
    ''' <param name="iTextHeight">テキストの高さ</param>
    ''' <returns>センタリング高さ</returns>
    ''' <remarks></remarks>
    Private Function calcHeightCenteringSize(iHeight As Integer, iTextHeight As Single) As Integer
        Dim iRtn As Single
        ' The gap between cell height and text height is nudged by fixed steps before halving.
        ' Gaps from -50 to -30.1 get +4 and from -30.1 to -15.1 get +2; gaps of 5-7 become 10,
        ' 7.1-10 become 12 and 10.1-15 become 16; all others, including values between those
        ' ranges, stay. Examples: 30 and 24 give 6, then 10, then 5; 30 and 10 give 10; 10 and 30
        ' give -20, then -18, then -9.
        iRtn = iHeight - iTextHeight
        If iRtn < 0 Then
            'マイナスの場合調整
            If -50 < iRtn And iRtn <= -30.1 Then
                iRtn = iRtn + 4
            ElseIf -30.1 < iRtn And iRtn <= -15.1 Then
                iRtn = iRtn + 2  '20140414変更
            ElseIf -15.1 < iRtn And iRtn <= -5.1 Then
                iRtn = iRtn + 0
            End If
        Else
            If 5 <= iRtn And iRtn <= 7 Then
                iRtn = 10  '20140414変更
            ElseIf 7.1 <= iRtn And iRtn <= 10 Then
                iRtn = 12  '20140414変更
            ElseIf 10.1 <= iRtn And iRtn <= 15 Then
                iRtn = 16 '20140414変更
            End If
        End If
        ' Fix cuts toward zero, so -9.5 gives -9 and 7.5 gives 7.
        Return Fix(iRtn / 2)
    End Function

#Region "セキュリティー処理"
    ''' <summary>
    ''' セキュリティ処理（■変換）
    ''' </summary>
    ''' <param name="secretType">セキュリティータイプ（指定なし、ブランクのみ、全て）</param>
    ''' <param name="i文字列">文字列</param>
    ''' <param name="i最大文字数">変換結果の最大文字数</param>
    ''' <returns>変換された文字列</returns>
    ''' <remarks></remarks>
    Public Function ConvertSecretString(secretType As FCLib.en.印刷_セキュリティ考慮, i文字列 As String, Optional i最大文字数 As Integer = 0) As String
        Const pThis As String = "ConvertSecretString" & "(" & "secretType As en.印刷_セキュリティ考慮, argString As String, Optional argMaxLen As Integer = 0" & ")"
        ' Empty input comes back empty in every mode.
        If i文字列 = "" Then
            Return ""
        End If
        Dim secretString As String = "■"
        Dim AsciiSecretString As String = "X"
        'セキュリティー処理印刷
        If secretType = en.印刷_セキュリティ考慮.ブランクのみ変換 Then
            ' In the blank-only mode a single character always comes back as one ■.
            If 1 = Len(i文字列) Then
                Return secretString
            End If

            Dim firstOfMoji As String
            ' The first character is saved here and put back after masking.
            firstOfMoji = Mid(i文字列, 1, 1)

            Dim swork As New System.Text.StringBuilder
            For i As Integer = 1 To Len(i文字列)
                swork.Append(Mid(i文字列, i, 1))
            Next

            Dim wMozi As String
            ' Masks every second character counting back from the last, skipping half- and
            ' full-width spaces; a character becomes X when its Len equals fc.s文字関係.LenB for it,
            ' otherwise ■.
            For i As Integer = swork.Length - 1 To 0 Step -2
                wMozi = Mid(swork.ToString, i + 1, 1)
                If " " <> wMozi AndAlso "　" <> wMozi Then
                    swork.Remove(i, 1)
                    swork.Insert(i, CStr(IIf(Len(wMozi) = fc.s文字関係.LenB(wMozi), AsciiSecretString, secretString)))
                End If
            Next
            Dim secondOfMoji As String
            Dim secretStr As String
            secondOfMoji = Mid(swork.ToString, 2, 1)
            ' After the pass the first character is restored and the second replaced again. For 5
            ' characters, characters 2, 3 and 5 end up masked and 1 and 4 kept; for 6 characters,
            ' 2, 4 and 6 are masked.
            secretStr = firstOfMoji & Mid(swork.ToString, 2)

            If secretString <> secondOfMoji OrElse AsciiSecretString <> secondOfMoji Then
                If fc.s文字関係.LenB(secondOfMoji) <> Len(secondOfMoji) Then
                    secondOfMoji = secretString
                Else
                    secondOfMoji = AsciiSecretString
                End If
                secretStr = firstOfMoji & secondOfMoji & Mid(swork.ToString, 3)

            End If

            ' A positive maximum cuts the masked result to that many characters; 0 or less keeps
            ' all of it.
            If 0 < i最大文字数 Then
                Return Mid(secretStr, 1, i最大文字数)
            Else
                Return secretStr
            End If
        ElseIf secretType = en.印刷_セキュリティ考慮.すべてを変換 Then

            ' All-mask mode keeps spaces and replaces every other character, so the length does
            ' not change.
            Dim swork As New System.Text.StringBuilder
            For i As Integer = 1 To Len(i文字列)
                If " " = Mid(i文字列, i, 1) OrElse "　" = Mid(i文字列, i, 1) Then
                    swork.Append(Mid(i文字列, i, 1))
                Else
                    Dim wMozi As String = Mid(i文字列, i, 1)
                    swork.Append(CStr(IIf(Len(wMozi) = fc.s文字関係.LenB(wMozi), AsciiSecretString, secretString)))
                End If
            Next
            If 0 < i最大文字数 Then
                Return Mid(swork.ToString, 1, i最大文字数)
            Else
                Return swork.ToString
            End If
        Else
            ' Any other security type returns the text unchanged.
            Return i文字列
        End If
    End Function

#End Region
    ''' <summary>
    ''' セル内に文字列を印刷（枠内文字調整機能あり）
    ''' </summary>
    ''' <param name="e">印刷制御クラス</param>
    ''' <param name="cellData">セルデータ</param>
    ''' <returns>印刷したフォントを返す</returns>
    ''' <remarks></remarks>
    Private Function f_printCell文字列_枠内調整あり(e As System.Drawing.Printing.PrintPageEventArgs, cellData As c印刷_Cell, is枠内に印刷できない時はNothingで戻る As Boolean) As System.Drawing.Font
        ' Fits the cell's TextStrings into its box by shrinking the font, trying one line, two
        ' lines or n lines according to ExTextOption. It draws the text itself and returns the
        ' font used, which the caller must dispose; it returns Nothing only when it has drawn no
        ' text.
        Const pThis As String = "f_printCell文字列_枠内調整あり"
        Dim x1 As Integer
        Dim y1 As Integer

        Dim ClientWidth As Integer
        Dim ClientHeight As Integer

        '印刷データの選択
        'このセルの開始座標
        x1 = cellData.left + PrintableSize.Left
        y1 = cellData.top + PrintableSize.Top

        ClientWidth = cellData.width
        ClientHeight = cellData.height

        ' When PropIni.IsDeug枠内文字列自動調整印刷時の赤枠表示 is True, the cell box is outlined in red before
        ' fitting.
        If PropIni.IsDeug枠内文字列自動調整印刷時の赤枠表示 = True Then
            'テスト用セル枠を作成
            Dim ptValue2(3) As Point
            ptValue2(0).X = x1
            ptValue2(0).Y = y1
            ptValue2(1).X = ptValue2(0).X + ClientWidth
            ptValue2(1).Y = ptValue2(0).Y
            ptValue2(2).X = ptValue2(1).X
            ptValue2(2).Y = ptValue2(1).Y + ClientHeight
            ptValue2(3).X = ptValue2(0).X
            ptValue2(3).Y = ptValue2(2).Y
            fc.gグラフィック関係_印刷専用.draw多角形(e.Graphics, ptValue2, Color.Red, 1)
        End If

        '文字列印刷
        If cellData.TextStrings Is Nothing OrElse 0 = cellData.TextStrings.Length Then
            Return Nothing
        End If

        ' Works on a copy, so blank entries and split lines added later leave TextStrings
        ' untouched.
        Dim sBuf As New List(Of String)(cellData.TextStrings)

        If 0 = sBuf.Count Then sBuf.Add("")
        ' Every option except 指定_1行固定 gets at least two entries, so sBuf(1) exists for the
        ' two-line paths below.
        If cellData.ExTextOption <> c印刷_Cell.enText拡張Option.指定_1行固定 AndAlso 1 = sBuf.Count Then sBuf.Add("")
        ''文字列をまとめる
        Dim myString As String = ""
        ' The one-line and split attempts use all entries joined without a separator: {"AB", "CD"}
        ' is measured as "ABCD".
        For Each ixstr As String In sBuf
            myString = myString & ixstr
        Next
        If "" = myString Then
            Return Nothing
        End If

        '開始フォントサイズと、フォント名
        Dim iFname As String = cellData.FontName
        Dim iFsize As Integer = cellData.Fontsize
        ' Without a font name a default face at size 9 is used, whatever Fontsize says.
        If "" = iFname Then
            iFname = "ＭＳ ゴシック"
            iFsize = 9
        End If
        '開始時の凡例フォント：太字ならば、太字へ
        Dim iFB As FontStyle = FontStyle.Regular
        If cellData.FontBold Then iFB = FontStyle.Bold
        Dim jFsize As Integer '次に使用するフォントサイズ
        ' MinFontSize sets the smallest size tried; 0 means 4.
        jFsize = cellData.MinFontSize
        If 0 = jFsize Then jFsize = 4
        Dim fontAdjust As Font = Nothing
        Dim sizeAdjust As SizeF

        '枠内に文字列を印刷できた
        Dim Is印刷できた As Boolean

        Is印刷できた = False
        ' The single-line and single-line-first options always try one line first. Other options
        ' skip to the multi-line section when there is more than one entry, and otherwise fall
        ' through to the one-line attempt too.
        If cellData.ExTextOption = c印刷_Cell.enText拡張Option.指定_1行固定 OrElse cellData.ExTextOption = c印刷_Cell.enText拡張Option.指定_1行優先で2行可変 Then
            GoTo Jump改行印刷
        ElseIf cellData.ExTextOption = c印刷_Cell.enText拡張Option.指定_1行優先で2行固定 Then
            GoTo Jump改行印刷
        End If
        If 1 <> cellData.TextStrings.Length Then GoTo Jump強制的に２行印刷

Jump改行印刷:

        Dim wFontSizeDam As Single = 1.0
        Dim nFsize As Single
        '１行固定or「（１行優先の２行可変で１行であれば印字できる時）」強制的に１行印刷
        nFsize = iFsize
        ' Shrinks in whole steps until the joined text fits the width. Unless it fitted at the
        ' start size, it then goes back up one size and walks down in steps of 0.2, with the
        ' fitting size as the new floor. Example: start 12, first fit at 9, so 9.8, 9.6 and so on
        ' are tried toward 9, and the first fit is used.
        Do While nFsize >= jFsize
            ' Each earlier font is disposed before a new one is made, so only the last one created
            ' survives the loop.
            If fontAdjust IsNot Nothing Then fontAdjust.Dispose()
            fontAdjust = fc.gグラフィック関係_印刷専用.drawフォント作成(iFname, nFsize, iFB)
            sizeAdjust = fc.gグラフィック関係_印刷専用.calc文字列_高さと幅(e.Graphics, myString, fontAdjust)
            If sizeAdjust.Width <= ClientWidth Then
                If 0.2F = wFontSizeDam OrElse iFsize = nFsize Then
                    Is印刷できた = True
                    Exit Do
                Else
                    wFontSizeDam = 0.2
                    jFsize = nFsize
                    nFsize = nFsize + 1
                End If
            End If

            nFsize = nFsize - wFontSizeDam
        Loop
        ' Single-line-fixed cells are drawn even when no size fitted, at the last size tried;
        ' other options draw here only on a fit and otherwise go on to the two-line section.
        If cellData.ExTextOption = c印刷_Cell.enText拡張Option.指定_1行固定 OrElse Is印刷できた = True Then
            '上下寄せ計算
            If cellData.TextAlignV = en.印刷セル_テキスト印刷位置.真ん中 OrElse cellData.TextAlignV = en.印刷セル_テキスト印刷位置.左 Then
                ' Middle and 左 both centre vertically: the spare height is truncated and then
                ' halved, so a 30-high cell with an 11.5-high line moves down 9. 下 aligns to the
                ' bottom, and any other value leaves the text at the top.
                y1 = y1 + CInt(Fix(ClientHeight - sizeAdjust.Height) / 2)
            ElseIf cellData.TextAlignV = en.印刷セル_テキスト印刷位置.下 Then
                y1 = y1 + ClientHeight - CInt(sizeAdjust.Height)
            End If
            fc.gグラフィック関係_印刷専用.draw文字列(e.Graphics, x1 + cellData.AdjTextLeft, y1 + cellData.AdjTextTop, myString, cellData.FontColor, fontAdjust)
            Return fontAdjust
        End If
Jump強制的に２行印刷:

        ' Splits the joined text near its end. For each whole size from the start down to the
        ' minimum, the second line takes the last 1, 2, ... up to half of the characters, and the
        ' first split where both parts fit the width wins. 8 characters try 7+1, 6+2, 5+3 and 4+4,
        ' so the second line is never the longer one in characters.
        If cellData.ExTextOption = c印刷_Cell.enText拡張Option.指定_1行優先で2行可変 Then
            '（１行優先の２行可変で２行であれば印字できる時）
            For i As Integer = iFsize To jFsize Step -1
                If fontAdjust IsNot Nothing Then fontAdjust.Dispose()
                fontAdjust = fc.gグラフィック関係_印刷専用.drawフォント作成(iFname, i, iFB)
                For ii As Integer = 1 To Fix(Len(myString) / 2)
                    Dim wStrFirst As String
                    Dim wStrSecond As String
                    wStrFirst = Mid(myString, 1, Len(myString) - ii)
                    wStrSecond = Mid(myString, Len(myString) - ii + 1)
                    sizeAdjust = fc.gグラフィック関係_印刷専用.calc文字列_高さと幅(e.Graphics, wStrFirst, fontAdjust)
                    If sizeAdjust.Width <= ClientWidth Then
                        sizeAdjust = fc.gグラフィック関係_印刷専用.calc文字列_高さと幅(e.Graphics, wStrSecond, fontAdjust)
                        If sizeAdjust.Width <= ClientWidth Then
                            '前半部と後半部に分割
                            sBuf(0) = wStrFirst
                            sBuf(1) = wStrSecond
                            Is印刷できた = True
                            Exit For
                        End If
                    End If
                Next
                If Is印刷できた = True Then
                    Exit For
                End If
            Next
            ' When the caller passes True, this branch returns Nothing here without drawing;
            ' printCell passes False.
            If is枠内に印刷できない時はNothingで戻る Then Return Nothing

            '２行の高さがcellDataより小さい時に下に寄せる
            y1 = y1 + cellData.AdjTextTop
            ' When the cell is two to three line heights tall, both lines move down by half the
            ' spare room: line height 10 in a 26-high cell moves them 3 down. Taller cells keep
            ' the text at the top.
            If CInt(sizeAdjust.Height * 2) <= ClientHeight AndAlso ClientHeight <= CInt(sizeAdjust.Height * 3) Then '2-3行
                Dim sabun As Integer = Fix((ClientHeight - sizeAdjust.Height * 2) / 2)
                y1 = y1 + sabun
            End If

            ' If no split fitted, sBuf still holds its first two original entries, or the text
            ' plus an added blank, and they are drawn at the smallest size.
            fc.gグラフィック関係_印刷専用.draw文字列(e.Graphics, x1 + cellData.AdjTextLeft, y1, sBuf(0), cellData.FontColor, fontAdjust)
            y1 = y1 + CInt(sizeAdjust.Height)
            fc.gグラフィック関係_印刷専用.draw文字列(e.Graphics, x1 + cellData.AdjTextLeft, y1, sBuf(1), cellData.FontColor, fontAdjust)

            Return fontAdjust
        ElseIf cellData.ExTextOption = c印刷_Cell.enText拡張Option.指定_2行固定 OrElse cellData.ExTextOption = c印刷_Cell.enText拡張Option.指定_1行優先で2行固定 Then
            ' The fixed two-line options keep the given first two entries as the lines. They look
            ' for the largest whole size at which both fit the width and two line heights fit the
            ' cell height; further entries are not drawn.
            For i As Integer = iFsize To jFsize Step -1
                If fontAdjust IsNot Nothing Then fontAdjust.Dispose()
                fontAdjust = fc.gグラフィック関係_印刷専用.drawフォント作成(iFname, i, iFB)
                Dim wStrFirst As String = sBuf(0)
                Dim wStrSecond As String = sBuf(1)
                sizeAdjust = fc.gグラフィック関係_印刷専用.calc文字列_高さと幅(e.Graphics, wStrFirst, fontAdjust)
                If sizeAdjust.Width <= ClientWidth Then
                    sizeAdjust = fc.gグラフィック関係_印刷専用.calc文字列_高さと幅(e.Graphics, wStrSecond, fontAdjust)
                    If sizeAdjust.Width <= ClientWidth Then
                        If sizeAdjust.Height * 2 <= cellData.height Then
                            Is印刷できた = True
                            Exit For
                        End If
                    End If
                End If
            Next
            If is枠内に印刷できない時はNothingで戻る Then Return Nothing

            '２行の高さがcellDataより小さい時に下に寄せる
            y1 = y1 + cellData.AdjTextTop
            If CInt(sizeAdjust.Height * 2) <= ClientHeight AndAlso ClientHeight <= CInt(sizeAdjust.Height * 3) Then '2-3行
                Dim sabun As Integer = Fix((ClientHeight - sizeAdjust.Height * 2) / 2)
                y1 = y1 + sabun
            End If

            fc.gグラフィック関係_印刷専用.draw文字列(e.Graphics, x1 + cellData.AdjTextLeft, y1, sBuf(0), cellData.FontColor, fontAdjust)
            y1 = y1 + CInt(sizeAdjust.Height)
            fc.gグラフィック関係_印刷専用.draw文字列(e.Graphics, x1 + cellData.AdjTextLeft, y1, sBuf(1), cellData.FontColor, fontAdjust)

            Return fontAdjust
        ElseIf cellData.ExTextOption = c印刷_Cell.enText拡張Option.指定_n行 Then
            Dim tgt文字列 As String = ""
            For i As Integer = iFsize To jFsize Step -1
                If fontAdjust IsNot Nothing Then fontAdjust.Dispose()
                fontAdjust = fc.gグラフィック関係_印刷専用.drawフォント作成(iFname, i, iFB)

                ' At the first size the widest entry is found and remembered; later sizes measure
                ' only that entry, which assumes the width order found at the start size holds at
                ' smaller sizes.
                If "" = tgt文字列 Then
                    Dim define半角幅 As Double = 0
                    Dim Is幅以内 As Boolean = False
                    For Each sx As String In sBuf
                        sizeAdjust = fc.gグラフィック関係_印刷専用.calc文字列_高さと幅(e.Graphics, sx, fontAdjust)
                        If define半角幅 < sizeAdjust.Width Then
                            define半角幅 = sizeAdjust.Width
                            tgt文字列 = sx
                            Is幅以内 = sizeAdjust.Width <= ClientWidth
                        End If
                    Next
                    ' Both exits below leave the loop as soon as a size fits, and the lines are
                    ' then drawn at that size by the loop at the end. When no size from iFsize
                    ' down to jFsize fits, the smallest font is used.
                    If Is幅以内 = True Then Exit For
                Else
                    sizeAdjust = fc.gグラフィック関係_印刷専用.calc文字列_高さと幅(e.Graphics, tgt文字列, fontAdjust)
                    If sizeAdjust.Width <= ClientWidth Then
                        Exit For
                    End If
                End If
            Next

            If is枠内に印刷できない時はNothingで戻る Then Return Nothing

            y1 = y1 + cellData.AdjTextTop
            ' All entries are drawn one below another, one line height apart, starting at the cell
            ' top plus AdjTextTop.
            For Each sx As String In sBuf
                fc.gグラフィック関係_印刷専用.draw文字列(e.Graphics, x1 + cellData.AdjTextLeft, y1, sx, cellData.FontColor, fontAdjust)
                y1 = y1 + CInt(sizeAdjust.Height)
            Next
            Return fontAdjust
        End If
        ' Reached by other options; when no size was tried the font is Nothing and printCell goes
        ' on to plain drawing.
        Return fontAdjust
    End Function

    ''' <summary>
    ''' 印刷セル一つ分描画
    ''' </summary>
    ''' <param name="e">印刷制御クラス</param>
    ''' <param name="cellData">印刷セルデータ</param>
    ''' <remarks></remarks>
    Public Sub printCell(e As System.Drawing.Printing.PrintPageEventArgs, cellData As c印刷_Cell)
        ' A runtime error jumps to the handler at the end, which shows the error text in an
        ' OK/Cancel box.
        On Error GoTo ExitSub
        If cellData.noShow = True Then
            Exit Sub
        End If

        Dim i As Integer
        Dim x1 As Integer
        Dim y1 As Integer

        Dim ClientWidth As Integer
        Dim ClientHeight As Integer

        '印刷データの選択
        'このセルの開始座標
        x1 = cellData.left + PrintableSize.Left
        y1 = cellData.top + PrintableSize.Top
        '文字列処理
        If cellData.ExTextOption <> c印刷_Cell.enText拡張Option.何もしない Then
            If cellData.TextStrings Is Nothing OrElse 0 = cellData.TextStrings.Length Then
            Else
                ' A returned font means the fitting routine has already drawn the text, so the
                ' font is disposed and the method ends; Nothing falls through to the Text1-Text3
                ' drawing below.
                Dim i_fontSihen As Font = f_printCell文字列_枠内調整あり(e, cellData, False)
                If i_fontSihen IsNot Nothing Then
                    i_fontSihen.Dispose()
                    Exit Sub
                End If
            End If
        End If

        ''------------------------------------------------------------
        ''  テキスト部分処理
        ''------------------------------------------------------------
        '文字列のセキュリティー処理（? → ■）
        '初期値は出力させるロジックだが、ただの節約（フォント未定義にてメモ行数節約）
        Dim k1 As String = ConvertSecretString(cellData.secretPrint, cellData.Text1)
        ' Text1 to Text3 are masked according to secretPrint before they are measured and drawn.
        Dim k2 As String = ConvertSecretString(cellData.secretPrint, cellData.Text2)
        Dim k3 As String = ConvertSecretString(cellData.secretPrint, cellData.Text3)

        Dim newFont As Font = Nothing
        Dim x_Left As Integer = PrintableSize.Left
        Dim x_LeftB As Integer = PrintableSize.Left
        Dim y_Top As Integer = PrintableSize.Top
        Dim y_TopB As Integer = PrintableSize.Top

        ClientWidth = cellData.width - PrintableSize.Height
        ClientHeight = cellData.height - PrintableSize.Height

        ' A cell whose three texts are all empty after masking draws nothing.
        If k1 = "" And k2 = "" And k3 = "" Then '2014/12/02 内容のないセル枠をなくす
            Exit Sub
        End If


        Dim wFontStyle As FontStyle = FontStyle.Regular
        If cellData.FontBold = True Then
            wFontStyle = wFontStyle Or FontStyle.Bold
        End If
        If cellData.FontItalic = True Then
            wFontStyle = wFontStyle Or FontStyle.Italic
        End If
        ' Bold and italic combine as flags, so both can apply at once.
        newFont = fc.gグラフィック関係_印刷専用.drawフォント作成(cellData.FontName, cellData.Fontsize, wFontStyle)

        ' Only the first text is measured: its width sets the horizontal position and its height
        ' the line spacing for all three texts.
        Dim sizeMeasure As SizeF = fc.gグラフィック関係_印刷専用.calc文字列_高さと幅(e.Graphics, k1, newFont)

        ' A positive direction draws only the first text, vertically, in the whole cell box and
        ' then ends.
        If 0 < cellData.direction Then
            Dim iHeight As Integer = cellData.height
            Dim iWidth As Integer = cellData.width
            x_Left += cellData.left
            y_Top += cellData.top
            fc.gグラフィック関係_印刷専用.draw文字列_たて_印刷専用(e.Graphics, x_Left, y_Top, iWidth, iHeight, k1, cellData.FontColor, newFont)
            newFont.Dispose()
            Exit Sub
        End If

        If cellData.TextAlignH = en.印刷セル_テキスト印刷位置.真ん中 Then
            ' Centred text starts half the spare width in from the cell's left, so a 100-wide cell
            ' with 60-wide text starts 20 in; right alignment starts width minus text width in,
            ' and left alignment starts a fixed 2 in.
            x_Left += cellData.left + (cellData.width - sizeMeasure.Width) / 2
            ' y_TopB becomes the block height: one line height for Text1 plus one for each
            ' non-empty Text2 and Text3.
            y_Top = Fix(sizeMeasure.Height)
            y_TopB = y_Top
            If k2 <> "" Then
                y_TopB = y_TopB + y_Top
            End If
            If k3 <> "" Then
                y_TopB = y_TopB + y_Top
            End If
            ' Top placement (NoTextalignV, or a report call asking for top) puts the block 2 below
            ' the cell top; bottom placement ends it 1 above the cell bottom; otherwise
            ' calcHeightCenteringSize centres it. Example: line height 12, two lines, cell top 100
            ' and height 40 give a block of 24, a gap of 16, an offset of 8, and a first line at
            ' 108 once the line height is taken off.
            If cellData.NoTextalignV = True OrElse (cellData.Isレポート機能からの呼び出し AndAlso cellData.TextAlignV = en.印刷セル_テキスト印刷位置.上) Then
                y_Top += cellData.top + 2
            ElseIf cellData.TextAlignV = en.印刷セル_テキスト印刷位置.下 Then
                y_Top += cellData.top + cellData.height - y_TopB - 1
            Else
                y_Top += cellData.top + calcHeightCenteringSize(cellData.height, y_TopB)
            End If
        ElseIf cellData.TextAlignH = en.印刷セル_テキスト印刷位置.右 Then
            x_Left += cellData.left + cellData.width - sizeMeasure.Width
            y_Top = Fix(sizeMeasure.Height)
            y_TopB = y_Top
            If k2 <> "" Then
                y_TopB = y_TopB + y_Top
            End If
            If k3 <> "" Then
                y_TopB = y_TopB + y_Top
            End If
            If cellData.NoTextalignV = True OrElse (cellData.Isレポート機能からの呼び出し AndAlso cellData.TextAlignV = en.印刷セル_テキスト印刷位置.上) Then
                y_Top += cellData.top + 2
            ElseIf cellData.TextAlignV = en.印刷セル_テキスト印刷位置.下 Then
                y_Top += cellData.top + cellData.height - y_TopB - 1
            Else
                y_Top += cellData.top + calcHeightCenteringSize(cellData.height, y_TopB)
            End If
        Else
            x_Left += cellData.left + 2
            y_Top = Fix(sizeMeasure.Height)
            y_TopB = y_Top
            If k2 <> "" Then
                y_TopB = y_TopB + y_Top
            End If
            If k3 <> "" Then
                y_TopB = y_TopB + y_Top
            End If
            If cellData.NoTextalignV = True OrElse (cellData.Isレポート機能からの呼び出し AndAlso cellData.TextAlignV = en.印刷セル_テキスト印刷位置.上) Then
                y_Top += cellData.top + 2
            ElseIf cellData.TextAlignV = en.印刷セル_テキスト印刷位置.下 Then
                y_Top += cellData.top + cellData.height - y_TopB - 1
            Else
                y_Top += cellData.top + calcHeightCenteringSize(cellData.height, y_TopB)
            End If
        End If

        ' Each alignment above leaves y_Top at the foot of the first line; draw文字列 draws a line from its top.
        y_Top -= Fix(sizeMeasure.Height)
        fc.gグラフィック関係_印刷専用.draw文字列(e.Graphics, x_Left + cellData.AdjTextLeft, y_Top + cellData.AdjTextTop, k1, cellData.FontColor, newFont)
        Dim iySplitHeight As Integer
        Dim ixSplitWidth As Integer

        ' Later lines are spaced one line height plus 1 apart, while the block height used for
        ' alignment counts only one line height per line.
        iySplitHeight = Fix(sizeMeasure.Height + 1)
        ixSplitWidth = Fix(sizeMeasure.Width)
        ' The underline lies under the first line and spans its measured width, without the
        ' AdjTextLeft and AdjTextTop shifts applied to the text.
        If cellData.WithUnderLine > 0 Then
            fc.gグラフィック関係_印刷専用.draw直線(e.Graphics, x_Left, y_Top + iySplitHeight, x_Left + ixSplitWidth, y_Top + iySplitHeight, cellData.FontColor, cellData.WithUnderLine)
        End If

        If k2 <> "" Then
            fc.gグラフィック関係_印刷専用.draw文字列(e.Graphics, x_Left + cellData.AdjTextLeft, y_Top + iySplitHeight + cellData.AdjTextTop, k2, cellData.FontColor, newFont)
        End If

        If k3 <> "" Then
            ' Text3 always goes to the third line position, so an empty Text2 leaves a blank line
            ' between Text1 and Text3.
            fc.gグラフィック関係_印刷専用.draw文字列(e.Graphics, x_Left + cellData.AdjTextLeft, y_Top + iySplitHeight + iySplitHeight + cellData.AdjTextTop, k3, cellData.FontColor, newFont)
        End If
        newFont.Dispose()
        Exit Sub
ExitSub:
        ' Cancel in the error box calls fc.aシステム関係.強制終了; OK simply leaves the method.
        If MsgBox("印刷Cell エラー：" & Err.Description & " ()", vbOKCancel) = vbCancel Then fc.aシステム関係.強制終了()
    End Sub

    ''' <summary>
    ''' 入力文字列を文字数に合わせ配列にして返す
    ''' </summary>
    ''' <param name="InSentence">入力文字列</param>
    ''' <param name="mojiLen">１行の文字列長</param>
    ''' <param name="splitChar">分割文字</param>
    ''' <param name="isKaigyoChar"><b>True:</b>空行も区切り文字を返す。<b>False:</b>空行で文字列の終了</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function MakeSentence(inSentence As String, mojiLen As Integer, Optional splitChar As String = vbCrLf, Optional isKaigyoChar As Boolean = False) As String()
        ' Wraps text into lines whose width, counting a full-width character as 2 and any other as
        ' 1, stays within mojiLen * 2.
        Dim wIx As Integer
        Dim wPointer As Integer
        Dim index As Integer
        Dim Ix As Integer
        Dim iCount As Integer
        Dim iTotalSize As Integer
        Dim workValue(0) As String
        ' Each piece between separators is wrapped on its own, so a separator always starts a new
        ' line.
        Dim strWork() As String = Split(inSentence, splitChar)
        ' Lines are stored from index 1, leaving index 0 as Nothing, so callers read from index 1
        ' as SenteceToString does; at most 1024 lines are kept.
        Dim buffer(1024) As String

        ' A character counts as 2 when converting it to wide form with StrConv leaves it
        ' unchanged. Example with mojiLen 3 and "ABCDEFGH": the seventh character raises the count
        ' to 7, above 6, so "ABCDEF" is stored and "G" starts the next line, giving {Nothing,
        ' "ABCDEF", "GH"}.
        For iIndex2 As Integer = 0 To UBound(strWork)
            iTotalSize = 0
            'ポインタの位置
            wPointer = 1
            'テキスト・サイズの指定(2006.01.20追加)
            iCount = Len(strWork(iIndex2))
            'iCount・・・から抽出する文字列長を指定（2006.01.20追加）
            For wIx = wPointer To iCount
                '２倍の文字列と半角数が一致するかチェックれ
                If Mid(strWork(iIndex2), wIx, 1) = StrConv(Mid(strWork(iIndex2), wIx, 1), VbStrConv.Wide) Then
                    '一致する場合２byteをセット
                    Ix = 2
                Else
                    '一致しない場合１byteをセット
                    Ix = 1
                End If
                'カウントをアクセス
                iTotalSize = iTotalSize + Ix
                '指定されたカウントを越えた場合
                If iTotalSize > (mojiLen * 2) Then
                    'インデック・アクセス(2006.01.20追加)
                    index = index + 1
                    If index >= buffer.Length Then
                        Exit For
                    End If
                    'バッファへ文字列を追加
                    buffer(index) = Mid(strWork(iIndex2), wPointer, wIx - wPointer)
                    'ポインターを抽出位置へセット
                    wPointer = wIx
                    'カウンタ・ポインタをＩＸへセット
                    iTotalSize = Ix
                End If
            Next
            ' Text left after the last break becomes the piece's final line.
            If iTotalSize > 0 Then
                index = index + 1
                If index >= buffer.Length Then
                    Exit For
                End If
                buffer(index) = Mid(strWork(iIndex2), wPointer)
            Else
                ' An empty piece still yields a line: vbCr when isKaigyoChar is True, otherwise an
                ' empty string. Empty input gives one such line, since Split returns a single
                ' empty piece.
                index = index + 1
                If index >= buffer.Length Then
                    Exit For
                End If
                If isKaigyoChar = True Then
                    buffer(index) = vbCr
                Else
                    buffer(index) = ""
                End If
            End If
        Next
        ' The array is cut to the last index written.
        ReDim Preserve buffer(index)
        Return buffer
    End Function

    ''' <summary>
    ''' 文字列を決められた文字数に揃える関数
    ''' </summary>
    ''' <param name="argText">揃えるテキスト</param>
    ''' <param name="argLineLength">１行の字数</param>
    ''' <returns>整形された１つの文字列</returns>
    ''' <remarks></remarks>
    Public Function SenteceToString(argText As String, argLineLength As Integer) As String
        Dim wArray() As String
        Dim wCount As Integer
        Dim wValue As String

        ' The decoded text is wrapped at the default vbCrLf separator, and lines from index 1 are
        ' joined with vbCrLf with no trailing break, so {Nothing, "ABCDEF", "GH"} gives "ABCDEF",
        ' vbCrLf, "GH"; blank source lines come back as empty lines.
        wArray = MakeSentence(fc.s文字関係.DecodeChar(argText, True), argLineLength)
        wValue = ""
        For wCount = 1 To wArray.Length - 1
            wValue = wValue & wArray(wCount)
            If wCount < wArray.Length - 1 Then
                wValue = wValue & vbCrLf
            End If
        Next

        SenteceToString = wValue

    End Function

    ''' <summary>
    ''' PirntCellクラスをAr用に変換
    ''' </summary>
    ''' <returns>返還したクラス群</returns>
    ''' <remarks></remarks>
    Public Function Convert印刷CellsToActiveReports() As List(Of List(Of BelriTix.c印刷_Cell))
        ' Each page of PrintDataListOfList is converted in order by the shared conversion method
        ' of c印刷_Cell.
        Dim r As New List(Of List(Of BelriTix.c印刷_Cell))
        For Each listPage In PrintDataListOfList
            r.Add(c印刷_Cell.ConvertForActiveReports(listPage))
        Next
        ' The source list is then cleared and set to Nothing, so PrintMain and ExecPrintPage have
        ' no page data until it is filled again.
        PrintDataListOfList.Clear()
        PrintDataListOfList = Nothing
        Return r
    End Function


    ''' <summary>
    ''' 名前に敬称なしの場合 敬称つきで返す。敬称をすでに持っている場合は、変更しない
    ''' </summary>
    ''' <param name="i文字列">敬称付加前</param>
    ''' <param name="i敬称">非敬称なしで返す</param>
    ''' <param name="is文字列と敬称の間に空白あり">文字列と敬称の間にスペースがある場合</param>
    ''' <returns>敬称付きの名前</returns>
    ''' <remarks></remarks>
    Public Function append敬称_様など(i文字列 As String, Optional i敬称 As String = "様", Optional is文字列と敬称の間に空白あり As Boolean = True) As String
        Const pThis As String = "append敬称_様など" & "(i文字列 as string, optional i敬称 As string = ""様"") As string"

        ' The text comes back unchanged when it is empty, already ends in 様, 殿, 先生 or 机下, or ends
        ' in the given honorific, or when the honorific is empty. Each InStr test runs before its
        ' Mid call, so Mid never gets a start below 1: a one-character string cannot contain 先生.
        If "" = i文字列 OrElse "様" = Mid(i文字列, Len(i文字列)) OrElse "殿" = Mid(i文字列, Len(i文字列)) OrElse (0 < InStr(i文字列, "先生") AndAlso "先生" = Mid(i文字列, Len(i文字列) - 1)) OrElse (0 < InStr(i文字列, "机下") AndAlso "机下" = Mid(i文字列, Len(i文字列) - 1)) OrElse "" = i敬称 _
                    OrElse ("" <> i敬称 AndAlso 0 < InStr(i文字列, i敬称) AndAlso i敬称 = Mid(i文字列, Len(i文字列) - Len(i敬称) + 1)) Then
            Return i文字列
        Else
            ' Otherwise a space goes before the honorific unless the flag is False, so "ABC"
            ' becomes "ABC 様".
            If is文字列と敬称の間に空白あり Then
                i文字列 = i文字列 & " "
            End If
            Return i文字列 & i敬称
        End If
    End Function

    ''' <summary>
    ''' ARで使用する印刷関係機能の印刷用共通クラスを作成する
    ''' </summary>
    ''' <returns>印刷用データNewClassを返す</returns>
    ''' <remarks></remarks>
    Public Function Get印刷設定ForActiveReports() As BelriTix.c印刷関連_定義
        ' Each call builds a new settings object from the stored left and top offsets for A3 and
        ' A4 in portrait and landscape, the copy count in PropRes.DlgPrintBusu, fc_.Is体験版モード, and
        ' Run.クライアントForm as the parent form.
        Dim rtn As New BelriTix.c印刷関連_定義
        With rtn
            .印刷_A3たて_左位置 = mCashManager.m初期値情報.印刷_A3たて_左位置
            .印刷_A3たて_上位置 = mCashManager.m初期値情報.印刷_A3たて_上位置
            .印刷_A3よこ_左位置 = mCashManager.m初期値情報.印刷_A3よこ_左位置
            .印刷_A3よこ_上位置 = mCashManager.m初期値情報.印刷_A3よこ_上位置
            .印刷_A4たて_左位置 = mCashManager.m初期値情報.印刷_A4たて_左位置
            .印刷_A4たて_上位置 = mCashManager.m初期値情報.印刷_A4たて_上位置
            .印刷_A4よこ_左位置 = mCashManager.m初期値情報.印刷_A4よこ_左位置
            .印刷_A4よこ_上位置 = mCashManager.m初期値情報.印刷_A4よこ_上位置
            .印刷_部数 = PropRes.DlgPrintBusu
            .印刷_Is体験版 = fc_.Is体験版モード
            .印刷_親Form = Run.クライアントForm
        End With
        Return rtn
    End Function
    ''' <summary>
    ''' 印刷用：複数行クラス（縦幅などを持つ）
    ''' </summary>
    ''' <remarks></remarks>
    Public Class c複数行
        ''' <summary>強調表示フラグ</summary>
        Public 強調表示 As Boolean
        ''' <summary>見出し</summary>
        Public 見出し() As String
        ''' <summary>本文</summary>
        Public 本文() As String
        ''' <summary>行数</summary>
        Private _行数 As Integer
        ''' <summary>データ通しNo</summary>
        Public データ通しNo As Integer
        ''' <summary>
        ''' 行データの文字列化
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>単一行で返す</remarks>
        Public Overrides Function ToString() As String
            ' Shows index 1 of each array, where line text starts in this module's layout.
            Dim _見出し As String = ""
            If 見出し IsNot Nothing AndAlso 2 <= 見出し.Length Then _見出し = 見出し(1)
            Dim _本文 As String = ""
            If 本文 IsNot Nothing AndAlso 2 <= 本文.Length Then _本文 = 本文(1)
            ' _行数 changes only when the 行数 getter runs, so this shows the value from the last read
            ' of 行数, or 0 before any read.
            Return MyBase.ToString() & "  行数:" & _行数 & " 見出し:" & _見出し & " 本文:" & _本文
        End Function
        ''' <summary>行数</summary>
        ''' <returns>行数</returns>
        ''' <remarks>自動計算（記録したものではない）</remarks>
        Public Property 行数() As Integer
            Get
                ' Height is the longer array's length minus 1, so arrays spanning indexes 0-5 mean
                ' 5 lines; a single Nothing array is ignored, and two Nothing arrays give 0.
                If 見出し Is Nothing And 本文 Is Nothing Then
                    _行数 = 0
                ElseIf 見出し Is Nothing Then
                    _行数 = 本文.Length - 1
                ElseIf 本文 Is Nothing Then
                    _行数 = 見出し.Length - 1
                Else
                    If 見出し.Length > 本文.Length Then
                        _行数 = 見出し.Length - 1
                    ElseIf 見出し.Length < 本文.Length Then
                        _行数 = 本文.Length - 1
                    Else
                        _行数 = 本文.Length - 1
                    End If
                End If
                Return _行数
            End Get
            Set(value As Integer)
                value = _行数
            End Set
        End Property
    End Class

End Module
