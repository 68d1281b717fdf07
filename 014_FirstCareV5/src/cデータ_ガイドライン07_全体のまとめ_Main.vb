' Loads, saves and lays out for printing the "overall summary" sheet of the assessment guideline,
' numbered 7 on the page. A main record holds the yes/no answers and the three free-text aspect
' fields, and a list of child rows holds the special notes. LoadData_Ado reads those rows and
' joins them into 特記事項, and SaveSequences replaces them under a database lock. Printing either
' builds one three-aspect page or splits 特記事項 over as many numbered pages as it needs. Each page
' is a list of c印刷_Cell objects, and every finished page is added to PrintDataListOfList.
Imports FCLib
Imports System.Collections.Generic
''' <summary>
''' Main record of the summary sheet; its child rows are cデータ_ガイドライン07_全体のまとめ_Seq objects kept in
''' Seqデータリスト.
''' </summary>
Public Class cデータ_ガイドライン07_全体のまとめ_Main
    Inherits Abstractデータ_アセスメント_ガイドライン
    Implements Iデータ_計画書系_新規_複写_関連データ有

    ''' <summary>
    ''' Printed as a checkbox pair: only the exact strings "なし" and "あり" tick a box, so any other
    ''' value, empty included, leaves both boxes unticked.
    ''' </summary>
    Public 安全確保 As String
    Public 権利擁護 As String
    Public 身体機能的状況 As String
    Public 精神心理的状況 As String
    Public 社会環境的状況 As String
    ''' <summary>
    ''' Free text for the "not yet confirmed / other" box of the three-aspect page, wrapped at 61
    ''' per line and cut to ten lines there.
    ''' </summary>
    Public 現段階 As String
    ''' <summary>
    ''' Exactly "あり" selects the three-aspect page in Printガイドライン; any other value prints the paged
    ''' 特記事項 text instead.
    ''' </summary>
    Public 全体のまとめ印刷 As String
    ''' <summary>
    ''' Child rows filled by LoadData_Ado in [全体のまとめ_Seq] order; SaveSequences deletes rows by the
    ''' 更新キー of these entries, so it must hold the rows currently stored.
    ''' </summary>
    Public Seqデータリスト() As cデータ_ガイドライン07_全体のまとめ_Seq


    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return New cデータ_ガイドライン07_全体のまとめ_Main
    End Function
    ''' <summary>
    ''' Copies user key, name and registration sequence number from the parent base record; CType
    ''' throws if ParentData is not a cデータ_ガイドライン00_基準.
    ''' </summary>
    Public Sub SetParamaterTo関連データAt新規作成時(ByVal ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
        Dim par算定 As cデータ_ガイドライン00_基準 = CType(ParentData, cデータ_ガイドライン00_基準)
        Me.FK_利用者 = par算定.FK_利用者
        Me.氏名 = par算定.氏名
        Me.登録seq番号 = par算定.登録seq番号
        par算定 = Nothing
    End Sub

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' Not a stored column: LoadData_Ado rebuilds it from the child rows, and Printガイドライン wraps it
    ''' into page lines.
    ''' </summary>
    Public Property 特記事項 As String

    ''' <summary>
    ''' Binds the record to its table name with no item list.
    ''' </summary>
    Public Sub New()
        MyClass.New(Nothing, "T_アセスメント_ガイドライン07_全体のまとめ")
    End Sub
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)

    End Sub
    ''' <summary>
    ''' Only the base clearing runs; fields declared in this class keep their values.
    ''' </summary>
    Public Overrides Sub ClearData()
        MyBase.ClearData()
    End Sub
    ''' <summary>
    ''' Returns True once the base load succeeds and the child rows are read; when the base load
    ''' fails, nothing else runs and the function returns the default False.
    ''' </summary>
    Public Overrides Function LoadData_Ado(adoobj As cAdo) As Boolean
        If MyBase.LoadData_Ado(adoobj) Then
            ' Rows are selected by the globally selected user key, with single quotes doubled, and
            ' by this record's 登録seq番号, and are sorted by [全体のまとめ_Seq].
            Me.Seqデータリスト = cデータ_基本.MakeList(Of cデータ_ガイドライン07_全体のまとめ_Seq) _
                ("Z_アセスメント_ガイドラインv4_全体のまとめ",
                 String.Format("[FK_利用者] = '{0}' And [登録seq番号] = '{1}'",
                               Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"), Me.登録seq番号), "[全体のまとめ_Seq]", "", Nothing)

            ' Reset first so a reload does not append to the previous text; it stays "" when no
            ' list is returned.
            Me.特記事項 = ""
            If Seqデータリスト IsNot Nothing Then
                Dim dt As cデータ_ガイドライン07_全体のまとめ_Seq
                ' Pieces are joined with no separator, so rows "AB" and "CD" give "ABCD"; any line
                ' breaks must already be inside the stored text.
                For Each dt In Me.Seqデータリスト
                    Me.特記事項 = Me.特記事項 & dt.全体のまとめ_特記事項
                Next
            End If
            Return True
        End If
    End Function
    ''' <summary>
    ''' When IsNot複写 is True, the rows listed in Seqデータリスト are deleted before NewDataList is
    ''' inserted; when it is False, nothing is deleted and the new rows are only added.
    ''' </summary>
    Public Sub SaveSequences(ByVal NewDataList As List(Of cデータ_ガイドライン07_全体のまとめ_Seq), Optional ByVal IsNot複写 As Boolean = True)
        Dim ad As cAdo
        ' The read-write lock is held across the deletes and inserts, and is released only after
        ' the last row is written; a failed write rolls them all back.
        ad = mLock.LockDB(en.LOCK_TYPE.READWRITE)
        Try
            Dim sql As String
            If IsNot複写 Then
                Dim dt As cデータ_ガイドライン07_全体のまとめ_Seq
                ' Deletes one row per loaded entry, matched by its 更新キー with single quotes
                ' doubled.
                For Each dt In Me.Seqデータリスト
                    sql = String.Format("Delete From [{0}] Where [更新キー] = '{1}'",
                                        "Z_アセスメント_ガイドラインv4_全体のまとめ",
                                        Replace(dt.更新キー, "'", "''"))
                    ad.ExecCmd(sql, False)
                Next
            End If
            Dim dt1 As cデータ_ガイドライン07_全体のまとめ_Seq
            ' Each new row gets a fresh appended record; the key fields are taken from the row
            ' object, not from this main record.
            For Each dt1 In NewDataList
                ' The filter asks for rows whose 更新キー is null and serves only as the updatable
                ' target for Append.
                ad.GetRs_Update("Z_アセスメント_ガイドラインv4_全体のまとめ", String.Format("[{0}] Is Null", "更新キー"))
                ad.Append()
                ad.SetString("FK_利用者", dt1.FK_利用者)
                ad.SetString("氏名", dt1.氏名)
                ad.SetInt("登録seq番号", dt1.登録seq番号)
                ad.SetInt("全体のまとめ_Seq", dt1.全体のまとめ_Seq)
                ad.SetString("全体のまとめ_特記事項", dt1.全体のまとめ_特記事項)
                ad.Update()
            Next
            mLock.UnLockDB(ad, "", Date.MinValue)
        Catch
            ' Cancels the lock so the partial deletes and inserts are not kept, then rethrows the
            ' original error to the caller.
            mLock.CancelLockDB(ad)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' On return, pdList refers to the last page list built here or in PrintData_三面.
    ''' </summary>
    Public Overrides Sub Printガイドライン(ByRef pdList As List(Of c印刷_Cell), ByVal printWidth As Short, ByVal grayColor As System.Drawing.Color, ByVal arg基準データ As cデータ_ガイドライン00_基準, ByVal argデータ_認定調査 As cデータ_利用者情報_認定調査票)
        ' This first list gets a page-1 header but is not added to PrintDataListOfList here; the
        ' text branch replaces it on its first line.
        pdList = New List(Of c印刷_Cell)
        Printガイドライン07_全体のまとめ(pdList, printWidth, grayColor, 1, arg基準データ, argデータ_認定調査)
        Dim s() As String
        ' Wraps 特記事項 at 61 per line; the loop below starts at index 1, so element 0 is never
        ' printed.
        s = MakeSentence(Me.特記事項, 61, vbCrLf, False)

        '全体のまとめ印刷が「あり」の場合
        Dim pt As Integer
        Dim page As Integer = 1
        pt = 80
        ' The three-aspect page replaces the 特記事項 pages entirely; the notes are not printed in
        ' this branch.
        If Me.全体のまとめ印刷 = "あり" Then
            PrintData_三面(pdList, printWidth, grayColor, arg基準データ)
        Else
            '全体のまとめ印刷が「あり」以外の場合
            Dim i As Integer
            ' When MakeSentence yields one element or none, this loop does not run and no page is
            ' added.
            For i = 1 To s.Length - 1
                If i = 1 OrElse i Mod 59 = 0 Then
                    pdList = New List(Of c印刷_Cell)
                    PrintDataListOfList.Add(pdList)
                    Printガイドライン07_全体のまとめ(pdList, printWidth, grayColor, page, arg基準データ, argデータ_認定調査)
                    pt = 80
                    page += 1
                End If
                ' Places the line at pt and moves pt down 40 for the next line.
                PrinDataBody(pdList, s(i), pt)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Builds the page frame and header used by every 特記事項 page; the body lines are added
    ''' afterwards by PrinDataBody.
    ''' </summary>
    Private Sub Printガイドライン07_全体のまとめ(ByVal pdList As List(Of c印刷_Cell), ByVal printWidth As Short, ByVal grayColor As System.Drawing.Color, _
                                           ByVal ItsPageNo As Integer, ByVal arg基準データ As cデータ_ガイドライン00_基準, ByVal argデータ_認定調査 As cデータ_利用者情報_認定調査票)
        Dim p As c印刷_Cell
        Dim arr() As String = New String(0) {}
        '-------------------- ヘッダー ----------------------
        '黒箱 NO
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = False
            .BackColor = Color.Black
            .left = 0
            .top = 0
            .height = 50
            .width = 150
        End With
        '黒箱の中のNO
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .Text1 = "7"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .FontColor = Color.White
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = 100
            .top = 0
            .height = 50
            .width = 150
        End With
        'タイトル
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .Text1 = "全体のまとめ"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.下
            .NoFrame = True
            .left = 150
            .top = 48
            .height = 0
            .width = printWidth
        End With
        '枠
        p = New c印刷_Cell
        pdList.Add(p)
        ' Outer frame from top 80 to 2600; the body lines start at 80 and the checkbox rows sit
        ' inside it at 2480 and 2530.
        With p
            .NoFrame = False
            .left = 0
            .top = 80
            .height = 2520
            .width = 1800
        End With

        '----------------- 枠の下側 -----------------------
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "1. 安全確保への対応の必要性"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = 10
            .top = 2480
            .height = 50
            .width = 700
        End With
        ' CellCopy gets pdList and the copy is not added again, so the "なし" and "あり" boxes rely on
        ' it to register each copy as a new cell of the page.
        p = p.CellCopy(p, pdList, 1, 1)
        p.Text1 = "なし"
        ' The ticked box ■ marks the stored answer; if 安全確保 is "あり", this reads □なし and the next
        ' reads ■あり.
        If Me.安全確保 = "なし" Then
            p.Text1 = "■" & p.Text1
        Else
            p.Text1 = "□" & p.Text1
        End If
        p.width = 150
        p = p.CellCopy(p, pdList, 1, 1)
        p.Text1 = "あり"
        If Me.安全確保 = "あり" Then
            p.Text1 = "■" & p.Text1
        Else
            p.Text1 = "□" & p.Text1
        End If

        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "2. 権利擁護に関する対応の必要性"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = 10
            .top = 2530
            .height = 50
            .width = 700
        End With
        p = p.CellCopy(p, pdList, 1, 1)
        p.Text1 = "なし"
        If Me.権利擁護 = "なし" Then
            p.Text1 = "■" & p.Text1
        Else
            p.Text1 = "□" & p.Text1
        End If
        p.width = 150
        p = p.CellCopy(p, pdList, 1, 1)
        p.Text1 = "あり"
        If Me.権利擁護 = "あり" Then
            p.Text1 = "■" & p.Text1
        Else
            p.Text1 = "□" & p.Text1
        End If

        ' Reuses the last checkbox cell, moved 450 to the right, as the page label; ItsPageNo 2
        ' gives "全体のまとめ：2P".
        p = p.CellCopy(p, pdList, 1, 1)
        p.left = p.left + 450
        p.Text1 = "全体のまとめ：" & ItsPageNo & "P"

    End Sub

    ''' <summary>
    ''' Builds the single three-aspect page into a new list and adds it to PrintDataListOfList
    ''' itself before returning.
    ''' </summary>
    Public Function PrintData_三面(ByRef pdList As List(Of c印刷_Cell), ByVal printWidth As Short, _
                                 ByVal grayColor As System.Drawing.Color, _
                                 ByVal KijunData As cデータ_ガイドライン00_基準) As Boolean
        pdList = New List(Of c印刷_Cell)


        Dim p As c印刷_Cell
        Dim arr() As String = New String(0) {}

        '----------------- ヘッダー周辺 -----------------------
        '黒箱
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = False
            .BackColor = Color.Black
            .left = 0
            .top = 0
            .height = 50
            .width = 150
        End With
        '黒箱の中のNO
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .Text1 = "7"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .FontColor = Color.White
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = 100
            .top = 0
            .height = 50
            .width = 150
        End With
        'タイトル
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .Text1 = "全体のまとめ・人の３面"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.下
            .NoFrame = True
            .left = 150
            .top = 48
            .height = 0
            .width = printWidth
        End With

        ' Right-aligned cell with no text set in this method.
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 12
            .FontBold = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.右
            .NoFrame = True
            .left = 1200
            .top = 20
            .height = 50
            .width = 600
        End With

        '----------------- 三面の文字列 -----------------------
        p = New c印刷_Cell
        ' Three gray labels of width 600, one per column; the two copies below change only the
        ' text.
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.右
            .Text1 = "身体機能的状況"
            .NoFrame = False
            .left = 0
            .top = 80
            .height = 50
            .width = 600
            .BackColor = grayColor
        End With
        p = p.CellCopy(p, pdList, 1, 1)
        p.Text1 = "精神心理的状況"

        p = p.CellCopy(p, pdList, 1, 1)
        p.Text1 = "社会環境的状況"

        '----------------- 三面の枠 -----------------------
        Dim sankefleft As Integer
        Dim sankefTop As Integer
        ' Column frame top 130, height 1970; the other two columns use the same frame at left 600
        ' and 1200.
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .NoFrame = False
            .left = 0
            sankefleft = .left
            .top = 130
            sankefTop = .top
            .height = 1970
            .width = 600
        End With
        '-------------------- CELL 枠の中の文章　---------------------------
        arr = New String(0) {}
        ' Wrapped at 18 per line to fit the 600-wide column; index 0 is again skipped.
        arr = MakeSentence(Me.身体機能的状況, 18, vbCrLf, False)

        ' Pads or cuts the array to indexes 0..49, so arr(1) to arr(49) always exist: 49 rows of
        ' 40 take 1960 of the 1970 frame, and any further lines are dropped.
        ReDim Preserve arr(49)
        p = p.CellCopy(p, pdList, 0, 1)
        With p
            .Fontsize = 8
            .FontName = "ＭＳ ゴシック"
            .FontBold = False
            .NoFrame = True
            .Text1 = arr(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .height = 40
            .left = sankefleft + 20
        End With
        Dim i As Integer
        For i = 2 To 49
            p = p.CellCopy(p, pdList, 2, 1)
            p.Text1 = arr(i)
        Next

        '----------------- 三面の線群 -----------------------
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .AttrLineDot = True
            .FrameBold = 1
            .height = 0
            .BackColor = grayColor
            .left = sankefleft + 20
            .width = 540
            .top = sankefTop + 40
        End With

        Dim j As Integer
        ' Dotted rule tops are sankefTop + 40 + 40 × j, from 170 for j = 0 up to 2050 for j = 47,
        ' so they fall on the boundaries of the 40-high text rows.
        For j = 0 To 47
            p = p.CellCopy(p, pdList, 2, 1)
            p.top = sankefTop + 40 + 40 * j
        Next

        '----------------- 三面の枠その２　ここから ------精神心理的状況---------------
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .NoFrame = False
            .left = 600
            sankefleft = .left
            .top = 130
            sankefTop = .top
            .height = 1970
            .width = 600
        End With
        '-------------------- CELL 枠の中の文章　---------------------------
        arr = New String(0) {}
        arr = MakeSentence(Me.精神心理的状況, 18, vbCrLf, False)

        ' Same 49-row padding as the first column, for 精神心理的状況.
        ReDim Preserve arr(49)
        p = p.CellCopy(p, pdList, 0, 1)
        With p
            .Fontsize = 8
            .FontName = "ＭＳ ゴシック"
            .FontBold = False
            .NoFrame = True
            .Text1 = arr(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .height = 40
            .top = sankefTop
            .left = sankefleft + 20
        End With
        Dim m As Integer
        For m = 2 To 49
            p = p.CellCopy(p, pdList, 2, 1)
            p.Text1 = arr(m)
        Next

        '----------------- 三面の線群 -----------------------
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .AttrLineDot = True
            .FrameBold = 1
            .height = 0
            .BackColor = grayColor
            .left = sankefleft + 20
            .width = 540
            .top = sankefTop + 40
        End With

        Dim k As Integer
        For k = 0 To 47
            p = p.CellCopy(p, pdList, 2, 1)
            p.top = sankefTop + 40 + 40 * k
        Next

        '----------------- 三面の枠その3　----------社会環境的状況----------------
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .NoFrame = False
            .left = 1200
            sankefleft = .left
            .top = 130
            sankefTop = .top
            .height = 1970
            .width = 600
        End With
        '-------------------- CELL 枠の中の文章　---------------------------
        arr = New String(0) {}
        arr = MakeSentence(Me.社会環境的状況, 18, vbCrLf, False)

        ' Same 49-row padding as the first column, for 社会環境的状況.
        ReDim Preserve arr(49)
        p = p.CellCopy(p, pdList, 0, 1)
        With p
            .Fontsize = 8
            .FontName = "ＭＳ ゴシック"
            .FontBold = False
            .NoFrame = True
            .Text1 = arr(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .height = 40
            .top = sankefTop
            .left = sankefleft + 20
        End With
        Dim n As Integer
        For n = 2 To 49
            p = p.CellCopy(p, pdList, 2, 1)
            p.Text1 = arr(n)
        Next

        '----------------- 三面の線群 -----------------------
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .AttrLineDot = True
            .FrameBold = 1
            .height = 0
            .BackColor = grayColor
            .left = sankefleft + 20
            .width = 540
            .top = sankefTop + 40
        End With

        Dim q As Integer
        For q = 0 To 47
            p = p.CellCopy(p, pdList, 2, 1)
            p.top = sankefTop + 40 + 40 * q
        Next

        '----------------- 3面マトリクスの下 ヘッダー -----------------------
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .Text1 = " <現段階で確認できていないこと・その他>"
            .NoFrame = False
            .left = 0
            .top = 2100
            .height = 50
            .width = 1800
            .BackColor = grayColor
        End With

        '--------------- 3面じゃない枠 --------------------------

        Dim left As Integer
        Dim ptop As Integer
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .NoFrame = False
            .left = 0
            left = .left
            .top = 2150
            ptop = .top
            .height = 400
            .width = 1800
        End With

        '-------------------- CELL 枠の中の文章　---------------------------
        arr = New String(0) {}
        ' Wrapped at 61 per line to span the full 1800 width.
        arr = MakeSentence(Me.現段階, 61, vbCrLf, False)

        ' Pads to index 10 so that arr(1) to arr(10) always exist, the ten 40-high rows of the
        ' 400-high frame. 現段階 lines after the 10th are not printed.
        ReDim Preserve arr(10)
        p = p.CellCopy(p, pdList, 0, 1)
        With p
            .Fontsize = 8
            .FontName = "ＭＳ ゴシック"
            .FontBold = False
            .NoFrame = True
            .Text1 = arr(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .height = 40
            .left = left + 20
        End With
        Dim r As Integer
        For r = 2 To 10
            p = p.CellCopy(p, pdList, 2, 1)
            p.Text1 = arr(r)

        Next

        '----------------- 3面じゃない枠用の罫線 -----------------------
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .AttrLine = True
            .FrameBold = 1
            .height = 0
            .BackColor = grayColor
            .left = left + 20
            .width = 1770
            .top = ptop + 40
        End With

        Dim l As Integer
        ' Solid rules at 2190 to 2550 in steps of 40, one under each of the ten text rows; the
        ' last one meets the bottom of the 400-high frame.
        For l = 0 To 9
            p = p.CellCopy(p, pdList, 2, 1)
            p.top = ptop + 40 + 40 * l
        Next

        '----------------- 3面じゃない枠の下 ヘッダー -----------------------
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .NoFrame = False
            .left = 0
            .top = 2550
            .height = 50
            .width = 1800
        End With
        ' The checkbox rows sit on one line at top 2550: 安全確保 from left 10 and 権利擁護 from left 910,
        ' ticked by the same "なし"/"あり" rule as on the text pages.
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "1. 安全確保への対応の必要性"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = 10
            .top = 2550
            .height = 50
            .width = 500
        End With
        p = p.CellCopy(p, pdList, 1, 1)
        p.Text1 = "なし"
        If Me.安全確保 = "なし" Then
            p.Text1 = "■" & p.Text1
        Else
            p.Text1 = "□" & p.Text1
        End If
        p.width = 150
        p = p.CellCopy(p, pdList, 1, 1)
        p.Text1 = "あり"
        If Me.安全確保 = "あり" Then
            p.Text1 = "■" & p.Text1
        Else
            p.Text1 = "□" & p.Text1
        End If

        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "2. 権利擁護に関する対応の必要性"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = 910
            .top = 2550
            .height = 50
            .width = 540
        End With

        p = p.CellCopy(p, pdList, 1, 1)
        p.Text1 = "なし"
        If Me.権利擁護 = "なし" Then
            p.Text1 = "■" & p.Text1
        Else
            p.Text1 = "□" & p.Text1
        End If
        p.width = 150
        p = p.CellCopy(p, pdList, 1, 1)
        p.Text1 = "あり"
        If Me.権利擁護 = "あり" Then
            p.Text1 = "■" & p.Text1
        Else
            p.Text1 = "□" & p.Text1
        End If

        ' Adds the page itself, so the caller does not add it again.
        PrintDataListOfList.Add(pdList)
    End Function

    ''' <summary>
    ''' Adds one 8-point text row of height 40 at RefTop and advances RefTop by the height: 80
    ''' becomes 120. Callers reset RefTop to 80 on each new page.
    ''' </summary>
    Public Sub PrinDataBody(ByRef pdList As List(Of c印刷_Cell), ByVal s As String, ByRef RefTop As Integer)
        Dim p As New c印刷_Cell
        pdList.Add(p)
        With p
            .Fontsize = 8
            .FontName = "ＭＳ ゴシック"
            .FontBold = False
            .NoFrame = True
            .Text1 = s
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .height = 40
            .top = RefTop
            .left = 20
            RefTop = .top + .height
        End With
    End Sub

End Class

''' <summary>
''' One child row of the summary notes, stored in the table named by its default constructor and
''' keyed by user, registration sequence number and 全体のまとめ_Seq.
''' </summary>
Public Class cデータ_ガイドライン07_全体のまとめ_Seq
    Inherits cデータ_基本
    Implements Iデータ_計画書系_新規_複写_関連データ有

    Public FK_利用者 As String
    Public 氏名 As String
    Public 登録seq番号 As Integer

    Public 全体のまとめ_Seq As Integer
    Public 全体のまとめ_特記事項 As String

    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return New cデータ_ガイドライン07_全体のまとめ_Seq
    End Function
    ''' <summary>
    ''' Takes the same three key fields from the parent base record as the main record does, so the
    ''' child rows share its user and registration sequence number.
    ''' </summary>
    Public Sub SetParamaterTo関連データAt新規作成時(ByVal ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
        Dim par算定 As cデータ_ガイドライン00_基準 = CType(ParentData, cデータ_ガイドライン00_基準)
        Me.FK_利用者 = par算定.FK_利用者
        Me.氏名 = par算定.氏名
        Me.登録seq番号 = par算定.登録seq番号
        par算定 = Nothing
    End Sub
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function
    Public Sub New()
        MyClass.New(Nothing, "Z_アセスメント_ガイドラインv4_全体のまとめ")
    End Sub
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)

        MyBase.New(itemList, tblName)
    End Sub
End Class
