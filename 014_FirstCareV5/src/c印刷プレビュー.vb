' Drives the d印刷プレビュー form around the shared m印刷処理 renderer, which draws pages from its
' PrintDataListOfList. The constructor sizes the form for the orientation, binds m印刷処理 to the
' form's PrintDocument, restores the saved zoom and then wires the handlers. Show sets the page
' spinner range and opens the form modally. Zoom and the print buttons stay disabled until a
' PrintPage pass ends with no more pages. Printing either sets PrintCurPageNo for one page or cuts
' the page list to a chosen range. Closing resets the copy count and clears the page data.
Imports FCLib

Public Class c印刷プレビュー
    Public dForm As New d印刷プレビュー
    Private m印刷ドキュメント名 As String = ""

    Sub New(ByVal Landscape As FCLib.en.印刷_方向, 印刷ドキュメント名 As String)
        With dForm

            Dim wk As Double
            m印刷ドキュメント名 = 印刷ドキュメント名
            .numページ.Enabled = False
            .cmb倍率.Enabled = False
            .btn当ページのみ印刷.Enabled = False
            .btn全ページ印刷.Enabled = False

            If Landscape = FCLib.en.印刷_方向.Yoko Then

                ' Landscape width is screen width minus 100, clamped to 1010..1200: a 1920 screen
                ' gives 1820, so 1200; a 1024 screen gives 924, so 1010.
                .Width = Math.Max(1010, Math.Min(1200, My.Computer.Screen.Bounds.Width - 100))
                .Height = Math.Max(750, My.Computer.Screen.Bounds.Height - 100)
                m印刷処理.InitPrintInfo(.PrintDocument1, Landscape, "")
            Else
                ' Portrait width is screen width minus 400, clamped to 730..900: 1920 gives 1520,
                ' so 900; 1024 gives 624, so 730.
                .Width = Math.Max(730, Math.Min(900, My.Computer.Screen.Bounds.Width - 400))
                .Height = Math.Max(750, My.Computer.Screen.Bounds.Height - 100)
                m印刷処理.InitPrintInfo(.PrintDocument1, Landscape, "")
            End If
            .PrintPreviewControl1.Zoom = 0.85
            .PrintPreviewControl1.StartPage = 0

            .numページ.Enabled = False

            With .cmb倍率.Items
                .Clear()
                .Add(" 50%")
                .Add(" 85%")
                .Add("100%")
                .Add("150%")
                .Add("200%")
                .Add("400%")
            End With
            ' 印刷倍率 stores a combo index, not a percentage. Empty selects index 1 (" 85%"),
            ' matching the 0.85 set above. The handlers are not wired yet, so a restored index
            ' needs its zoom applied by hand: index 3 "150%" gives Val 150, so 1.5.
            If PropIni.印刷倍率 = "" Then
                .cmb倍率.SelectedIndex = 1
            Else
                .cmb倍率.SelectedIndex = CType(PropIni.印刷倍率, Integer)
                wk = Val(.cmb倍率.Text)
                dForm.PrintPreviewControl1.Zoom = wk / 100
                dForm.PrintPreviewControl1.Refresh()
            End If
            ' On an OS version string starting with "5", a few controls are nudged by a pixel or
            ' so.
            If Mid(My.Computer.Info.OSVersion, 1, 1) = "5" Then
                .numページ.Left = .numページ.Left - 10
                .numページ.Top = .numページ.Top - 0
                .cmb倍率.Left = .cmb倍率.Left - 10
                .btn全ページ印刷.Height = .btn全ページ印刷.Height - 1
                .btn当ページのみ印刷.Height = .btn当ページのみ印刷.Height - 1
            End If
            addHander_Sub()
        End With

    End Sub

    Private Sub addHander_Sub()
        AddHandler dForm.Load, AddressOf d印刷プレビュー_Load
        AddHandler dForm.Resize, AddressOf d印刷プレビュー_Resize
        AddHandler dForm.FormClosed, AddressOf d印刷プレビュー_Close
        AddHandler dForm.PrintDocument1.PrintPage, AddressOf PrintDocument1_PrintPage
        AddHandler dForm.PrintDocument1.QueryPageSettings, AddressOf PrintDocument1_QueryPageSettings

        AddHandler dForm.btn当ページのみ印刷.Click, AddressOf btn当ページのみ印刷_Click
        AddHandler dForm.btn全ページ印刷.Click, AddressOf btn全ページ印刷_Click
        AddHandler dForm.numページ.ValueChanged, AddressOf numページ_ValueChanged

        AddHandler dForm.cmb倍率.SelectedIndexChanged, AddressOf cmb倍率_SelectedIndexChanged
    End Sub


    Public Sub Show(ByVal startPage As Integer,
            ByVal endPage As Integer)
        ' endPage is the zero-based last page, so a negative value means no pages. For endPage 2
        ' the spinner runs 1..3, the tooltip reads "全 3 ページ" and the spinner is enabled.
        If endPage < 0 Then
            MsgBox("印刷データはありません。")
            Exit Sub
        End If
        With dForm


            .numページ.Minimum = 1
            .numページ.Maximum = endPage + 1
            .ToolTip1.SetToolTip(.numページ, "全 " & .numページ.Maximum.ToString() & " ページ")
            .numページ.Enabled = (1 < .numページ.Maximum)
        End With
        If dForm.ShowDialog() = DialogResult.OK Then
            Exit Sub
        End If
    End Sub

    Private Sub PrintDocument1_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
        ' Preview passes get a fixed name; a real print job is named with the document name and
        ' the total page count.
        If dForm.PrintDocument1.PrintController.IsPreview Then
            dForm.PrintDocument1.DocumentName = "印 刷 "

        Else
            dForm.PrintDocument1.DocumentName = m印刷ドキュメント名 & " 全 " & dForm.numページ.Maximum.ToString() & " 枚 "

        End If

        m印刷処理.PrintMain(dForm.PrintDocument1, e)
        ' Only when the final page has rendered are zoom and the print buttons enabled, so
        ' printing can't start mid-render.
        If Not e.HasMorePages Then
            With dForm
                .cmb倍率.Enabled = True
                .btn当ページのみ印刷.Enabled = True
                .btn全ページ印刷.Enabled = True

            End With
        End If

    End Sub
    Private Sub PrintDocument1_QueryPageSettings(sender As Object, e As System.Drawing.Printing.QueryPageSettingsEventArgs)
    End Sub

    Private Sub btn当ページのみ印刷_Click(sender As Object, e As EventArgs)
        With dForm

            ' DlgPrintBusu above 1 becomes the copy count; 0 or less prints one copy.
            If PropRes.DlgPrintBusu > 1 Then
                .PrintDialog1.PrinterSettings.Copies = PropRes.DlgPrintBusu
            Else
                .PrintDialog1.PrinterSettings.Copies = 1
            End If
            If .PrintDialog1.ShowDialog() = DialogResult.OK Then
                m印刷処理.PrintAll = False
                Try

                    ' The 1-based spinner value becomes a 0-based page number, and PrintAll False
                    ' makes m印刷処理 print only that page.
                    m印刷処理.PrintCurPageNo = CInt(Val(.numページ.Value)) - 1
                    .PrintDocument1.Print()
                Catch ex As Exception
                    MsgBox("印刷でエラーが発生しました。" + vbCr + vbCr + ex.Message)


                End Try
            End If
        End With
    End Sub
    Private Sub btn全ページ印刷_Click(sender As Object, e As EventArgs)
        With dForm
            If PropRes.DlgPrintBusu > 1 Then
                .PrintDialog1.PrinterSettings.Copies = PropRes.DlgPrintBusu
            Else
                .PrintDialog1.PrinterSettings.Copies = 1
            End If

            ' A page range is offered only when there is more than one page.
            If 1 < m印刷処理.PrintDataListOfList.Count Then
                .PrintDialog1.AllowSomePages = True
                .PrintDialog1.PrinterSettings.FromPage = 1
                .PrintDialog1.PrinterSettings.ToPage = m印刷処理.PrintDataListOfList.Count
            End If
            If .PrintDialog1.ShowDialog() = DialogResult.OK Then

                ' From and To both 0 means no range was chosen, so all pages print. Otherwise a
                ' range with From 0, From above To, or To past the page count is rejected.
                If .PrintDialog1.PrinterSettings.FromPage = 0 AndAlso
                   .PrintDialog1.PrinterSettings.ToPage = 0 Then
                ElseIf .PrintDialog1.PrinterSettings.FromPage = 0 OrElse
                       .PrintDialog1.PrinterSettings.FromPage > .PrintDialog1.PrinterSettings.ToPage OrElse
                       .PrintDialog1.PrinterSettings.ToPage > m印刷処理.PrintDataListOfList.Count Then
                    MsgBox("ページ指定が不正です - " &
                           .PrintDialog1.PrinterSettings.FromPage & "-" &
                           .PrintDialog1.PrinterSettings.ToPage)
                    Exit Sub
                End If
                ' A partial range replaces PrintDataListOfList with just those pages: with 5 pages
                ' and range 2-4, indices 1..3 are kept, leaving 3 pages.
                If 0 < .PrintDialog1.PrinterSettings.FromPage Then
                    If .PrintDialog1.PrinterSettings.FromPage <> 1 OrElse .PrintDialog1.PrinterSettings.ToPage <> m印刷処理.PrintDataListOfList.Count Then
                        Dim WK As List(Of List(Of c印刷_Cell))
                        Dim i As Integer
                        WK = New List(Of List(Of c印刷_Cell))
                        For i = .PrintDialog1.PrinterSettings.FromPage - 1 To Math.Min(m印刷処理.PrintDataListOfList.Count, .PrintDialog1.PrinterSettings.ToPage) - 1
                            WK.Add(m印刷処理.PrintDataListOfList.Item(i))
                        Next
                        m印刷処理.PrintDataListOfList = WK
                    End If
                End If
                m印刷処理.PrintCurPageNo = 0
                m印刷処理.PrintAll = True
                Try

                    .PrintDocument1.Print()
                Catch ex As Exception
                    MsgBox("印刷でエラーが発生しました。" + vbCr + vbCr + ex.Message)

                End Try
                ' Closes after any print attempt, success or failure, which runs the cleanup in
                ' d印刷プレビュー_Close.
                .Close()
            End If

        End With
    End Sub
    Private Sub numページ_ValueChanged(sender As Object, e As EventArgs)
        Dim wf As d印刷プレビュー = dForm
        With wf
            If .numページ.Visible Then
                ' PrintCurPageNo takes the 1-based spinner value, and StartPage is that value
                ' minus one, because the preview's pages are 0-based.
                m印刷処理.PrintCurPageNo = Convert.ToInt32(.numページ.Value)
                .PrintPreviewControl1.StartPage = m印刷処理.PrintCurPageNo - 1
                .PrintPreviewControl1.Refresh()
            End If
        End With

    End Sub

    Private Sub d印刷プレビュー_Close(ByVal sender As Object,
        ByVal e As FormClosedEventArgs)
        ' Resets the copy count so the next print dialog starts at one copy, then releases and
        ' empties the page data.
        PropRes.DlgPrintBusu = 0
        m印刷処理.印刷データの後始末()
        m印刷処理.PrintDataListOfList.Clear()
    End Sub

    Private Sub d印刷プレビュー_Load(ByVal sender As Object,
        ByVal e As EventArgs)
        With dForm

        End With
    End Sub

    Private Sub d印刷プレビュー_Resize(ByVal sender As Object,
        ByVal e As EventArgs)
        With dForm
        End With
    End Sub
    Private Sub cmb倍率_SelectedIndexChanged(sender As Object, e As EventArgs)

        Dim wk As Double
        With dForm
            If .cmb倍率.Visible Then
                ' Ignores a cleared selection (-1) and saves the index, which the constructor uses
                ' to restore this zoom next time.
                If .cmb倍率.SelectedIndex < 0 Then Exit Sub
                wk = Val(.cmb倍率.Text)
                .PrintPreviewControl1.Zoom = wk / 100
                .PrintPreviewControl1.Refresh()
                PropIni.印刷倍率 = .cmb倍率.SelectedIndex
            End If

        End With
    End Sub
End Class
