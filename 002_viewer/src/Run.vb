''' <summary>
''' The viewer's frame: the main window, the screen shown in it, the preview of the last print and
''' the list of the users printed.
''' </summary>
Module Run

    Public メインフレームForm As f請求viewer_メインフレーム
    Public クライアントForm As Form
    Public クライアントFormLoadCompeted As Boolean = False
    ''' <summary>The preview window of the last print (closed before the next one is built).</summary>
    Public 印刷プレビューForm As Form = New Form
    ''' <summary>Started by 014 in trial mode (-体験版): the prints are marked as such.</summary>
    Public Is体験版 As Boolean = False

    ''' <summary>Shows the pages collected in m印刷処理.PrintDataListOfList in a new preview.</summary>
    Public Sub 印刷FormRenew()
        Dim pages = m印刷処理.PrintDataListOfList
        If pages Is Nothing OrElse pages.Count = 0 Then Exit Sub
        Dim 定義 As New BelriTix.c印刷関連_定義
        定義.印刷_Is体験版 = Is体験版
        定義.印刷_親Form = メインフレームForm
        Dim 方向 = If(m共通情報.印刷方向_よこ, BelriTix.AR_en.印刷_方向.横, BelriTix.AR_en.印刷_方向.縦)
        Dim report As New BelriTix.c印刷プレビュー変換(方向, "請求viewer", 定義, True)
        report.PrintDataListOfList = m印刷処理.Convert印刷CellsToActiveReports()
        印刷プレビューForm = report.dForm_AR
        report.Show(0, report.PrintDataListOfList.Count - 1)
    End Sub

    ''' <summary>Lists the users of the last print with the page each starts on.</summary>
    Public Sub RenewRiyosyaList(ByVal list As List(Of c利用者リスト), ByVal isClear As Boolean)
        With メインフレームForm.ListView_利用者
            .BeginUpdate()
            If isClear Then .Items.Clear()
            For Each r As c利用者リスト In list
                Dim lvi = .Items.Add(r.利用者氏名)
                lvi.SubItems.Add(r.様式)
                lvi.SubItems.Add(r.年月)
                lvi.SubItems.Add(CStr(r.ページ))
            Next
            .EndUpdate()
        End With
    End Sub

End Module
