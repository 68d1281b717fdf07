' Builds a report listing record rows from a DataTable, one detail band per row, with optional
' images, page breaks and highlighted rows. The table passed to the constructor becomes the
' report's data source. The detail Format and BeforePrint handlers each keep their own counter and
' use it as the index of the current row, so both rely on those events firing once per row in
' table order. Format sets the row's images, page breaking and bold styling. BeforePrint evens out
' control heights and sizes the highlight frames by looking at the following row. The group footer
' is hidden when the rows just handled both ask for a page break.
Partial Public Class rpt_sレポート一覧表

    Protected mデータ As DataTable
    ''' <summary>
    ''' Advanced at the end of each Detail BeforePrint and used there as the index of the row being
    ''' printed. It is kept apart from mDetail_FormatCount because the two events fire at different
    ''' times.
    ''' </summary>
    Protected mDetailCount As Integer = 0 'デテール行を数える
    ''' <summary>
    ''' Advanced at the end of each Detail Format and used as the index of the row being formatted.
    ''' </summary>
    Protected mDetail_FormatCount As Integer = 0 'デテール行を数える
    ''' <summary>
    ''' Design height of PicV掲載, saved before any row sets it to zero so that Detail_Format can
    ''' restore it.
    ''' </summary>
    Private mPicV掲載Height As Single

    Public ReadOnly Property データ As DataTable
        Get
            Return mデータ
        End Get
    End Property

    Public Sub New()
        MyBase.New()

        InitializeComponent()
        mPicV掲載Height = PicV掲載.Height
    End Sub

    Public Sub New(データ As DataTable, 記録日時タイトル As String)
        MyBase.New()
        InitializeComponent()
        mPicV掲載Height = PicV掲載.Height
        Me.mデータ = データ
        ' Binding the same table means the handlers' row counters index the very rows the report
        ' engine is iterating.
        Me.DataSource = mデータ
        txtH記録日時.Text = 記録日時タイトル
    End Sub

    ''' <summary>
    ''' Copies the strings into a new row by column position, so the array must not be longer than
    ''' the table's column count. Columns past the array's end keep their defaults. Because mデータ is
    ''' the data source, the row joins the report's rows.
    ''' </summary>
    Public Overloads Sub _AddRowデータ(文字列_配列() As String)
        Dim i As Integer
        Dim nR As DataRow
        nR = mデータ.NewRow
        For i = 0 To 文字列_配列.Length - 1
            nR(i) = 文字列_配列(i)
        Next
        mデータ.Rows.Add(nR)

        For i = 0 To 文字列_配列.Length - 1
            If 文字列_配列(i) IsNot Nothing Then Continue For
        Next
    End Sub

    ''' <summary>
    ''' Heights are evened out first, so the frame heights set below are taken from txtV記録日時 after
    ''' that step.
    ''' </summary>
    Private Sub Detail_BeforePrint(sender As Object, e As System.EventArgs) Handles Detail.BeforePrint
        '高さの調整
        BeforePrint_高さの調整処理()
        '強調表示の処理
        If mデータ.Columns.Contains("強調表示") Then
            If UCase(mデータ.Rows(mDetailCount)("強調表示").ToString) = "TRUE" Then
                ' OrElse stops at the last row, so the next row is read only when one exists.
                ' Example: with 3 rows and mDetailCount = 2, 3 - 1 <= 2 is true, row 3 is never
                ' read, and the taller frame is used.
                If mデータ.Rows.Count - 1 <= mDetailCount OrElse UCase(mデータ.Rows(mDetailCount + 1)("強調表示").ToString) = "TRUE" Then
                    '最終行か、次の行も強調表示なら
                    Shape記録日時.Height = txtV記録日時.Height + 0.012!
                    Shape分類.Height = txtV記録日時.Height + 0.012!
                    Shape3.Height = txtV記録日時.Height + 0.012!
                    Shape4.Height = txtV記録日時.Height + 0.012!
                    Shape掲載.Height = txtV記録日時.Height + 0.012!
                Else
                    '次の行は強調表示ではない
                    Shape記録日時.Height = txtV記録日時.Height
                    Shape分類.Height = txtV記録日時.Height
                    Shape3.Height = txtV記録日時.Height
                    Shape4.Height = txtV記録日時.Height
                    Shape掲載.Height = txtV記録日時.Height
                End If
            Else
                '形状の高さの調整
                Shape記録日時.Height = txtV記録日時.Height
                Shape分類.Height = txtV記録日時.Height
                Shape3.Height = txtV記録日時.Height
                Shape4.Height = txtV記録日時.Height
                Shape掲載.Height = txtV記録日時.Height
            End If
        End If
        mDetailCount += 1
    End Sub

    ''' <summary>
    ''' Makes two passes over Detail's controls. The first finds the tallest TextBox, and the second
    ''' raises every shorter TextBox and Shape to that height, so heights only grow. Example: text
    ''' boxes of 0.2 and 0.5 and a shape of 0.3 all end at 0.5. Shapes never set the maximum. Types
    ''' are matched by exact type name. Nothing happens when the table has no rows.
    ''' </summary>
    Public Overridable Sub BeforePrint_高さの調整処理()
        If mデータ.Rows.Count = 0 Then Exit Sub
        Dim R As GrapeCity.ActiveReports.SectionReportModel.ARControl
        Dim Ctrl As GrapeCity.ActiveReports.SectionReportModel.TextBox
        Dim shp As GrapeCity.ActiveReports.SectionReportModel.Shape
        Dim maxHeight As Single = 0

        'TextBoxの一番高いのを調べる
        For Each R In Me.Detail.Controls
            Select Case R.GetType.ToString
                Case GetType(GrapeCity.ActiveReports.SectionReportModel.TextBox).ToString
                    Ctrl = CType(R, GrapeCity.ActiveReports.SectionReportModel.TextBox)
                    If maxHeight < Ctrl.Height Then maxHeight = Ctrl.Height
            End Select
        Next

        'TextBoxの一番高いのに合わせる
        For Each R In Me.Detail.Controls
            Select Case R.GetType.ToString
                Case GetType(GrapeCity.ActiveReports.SectionReportModel.TextBox).ToString
                    Ctrl = CType(R, GrapeCity.ActiveReports.SectionReportModel.TextBox)
                    If Ctrl.Height < maxHeight Then Ctrl.Height = maxHeight

                    '形状も高さを変更
                Case GetType(GrapeCity.ActiveReports.SectionReportModel.Shape).ToString
                    shp = CType(R, GrapeCity.ActiveReports.SectionReportModel.Shape)
                    If shp.Height < maxHeight Then shp.Height = maxHeight
            End Select
        Next
    End Sub

    Private Sub Detail_Format(sender As Object, e As System.EventArgs) Handles Detail.Format
        ' The row is chosen by the Format counter, which must stay below the row count.
        With mデータ.Rows(mDetail_FormatCount)
            '掲載イメージの処理
            If .Item("掲載").ToString <> "" Then
                ' A blank or DBNull cell gives an empty string, which hides the picture with zero
                ' height. Otherwise the cell goes through CInt, so it must hold an integer, and
                ' the saved design height is restored.
                PicV掲載.Image = cレポート一覧.Get掲載イメージ(CInt(.Item("掲載")), False)
                PicV掲載.Height = mPicV掲載Height
                PicV掲載.Visible = True
            Else
                PicV掲載.Height = 0
                PicV掲載.Visible = False
            End If

            '内容_imgが空でなければ
            If .Item("内容_img").ToString <> "" Then
                'データをクラスに読み込み、イメージを取り出す
                Dim MyI As New MyImage
                ' The string cell is handed to MyImage to load, and its _MyOrgImage is shown at a
                ' fixed height. An empty cell clears the picture and leaves a thin fixed height.
                MyI._LoadData(.Item("内容_img").ToString)
                picV内容.Image = MyI._MyOrgImage
                picV内容.Height = 2.440945!
            Else
                picV内容.Image = Nothing
                picV内容.Height = 0.07874016!
            End If

            '改ページの処理
            If mデータ.Columns.Contains("PageBreak") Then
                ' UCase makes the match case-insensitive, so Boolean text such as True counts.
                ' Detail is one section shared by all rows, so NewPage is set back to None when
                ' the flag is off; otherwise an earlier row's break would carry over.
                If UCase(.Item("PageBreak").ToString) = "TRUE" Then
                    Detail.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
                Else
                    Detail.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.None
                End If
            End If

            '強調表示の処理
            If mデータ.Columns.Contains("強調表示") Then
                Dim M_Font As System.Drawing.Font
                ' One Font built from txtV分類's family and size is shared by the three text boxes.
                ' Highlighted frames get weight 2 and extend 0.006 past each side of their boxes
                ' (left minus 0.006, width plus 0.012). The date frame is the exception and only
                ' widens to the right.
                If UCase(.Item("強調表示").ToString) = "TRUE" Then
                    With txtV分類.Font
                        M_Font = New System.Drawing.Font(.FontFamily, .Size, FontStyle.Bold)
                        txtV分類.Font = M_Font
                        txtV内容.Font = M_Font
                        txtV報告者.Font = M_Font

                        Shape記録日時.LineWeight = 2!
                        Shape分類.LineWeight = 2!
                        Shape3.LineWeight = 2!
                        Shape4.LineWeight = 2!
                        Shape掲載.LineWeight = 2!

                        Shape記録日時.Left = txtV記録日時.Left
                        Shape分類.Left = txtV分類.Left - 0.006!
                        Shape3.Left = txtV内容.Left - 0.006!
                        Shape4.Left = txtV報告者.Left - 0.006!
                        Shape掲載.Left = txtH掲載.Left - 0.006!
                        Shape記録日時.Width = txtV記録日時.Width + 0.006!
                        Shape分類.Width = txtV分類.Width + 0.012!
                        Shape3.Width = txtV内容.Width + 0.012!
                        Shape4.Width = txtV報告者.Width + 0.012!
                        Shape掲載.Width = txtH掲載.Width + 0.012!
                    End With

                    '記録日時の日時が表示されない場合があったので
                    txtV記録日時.Font = New System.Drawing.Font(txtV記録日時.Font.FontFamily, 7.3!, FontStyle.Bold)
                Else
                    With txtV分類.Font
                        ' Undoes every highlight change, since these controls keep their settings
                        ' from row to row.
                        M_Font = New System.Drawing.Font(.FontFamily, .Size, FontStyle.Regular)
                        txtV分類.Font = M_Font
                        txtV内容.Font = M_Font
                        txtV報告者.Font = M_Font
                        Shape記録日時.LineWeight = 0!
                        Shape分類.LineWeight = 0!
                        Shape3.LineWeight = 0!
                        Shape4.LineWeight = 0!
                        Shape掲載.LineWeight = 0!

                        Shape記録日時.Left = txtV記録日時.Left
                        Shape分類.Left = txtV分類.Left
                        Shape3.Left = txtV内容.Left
                        Shape4.Left = txtV報告者.Left
                        Shape掲載.Left = txtH掲載.Left

                        Shape記録日時.Width = txtV記録日時.Width
                        Shape分類.Width = txtV分類.Width
                        Shape3.Width = txtV内容.Width
                        Shape4.Width = txtV報告者.Width
                        Shape掲載.Width = txtH掲載.Width
                    End With

                    '記録日時の日時が表示されない場合があったので
                    txtV記録日時.Font = New System.Drawing.Font(txtV記録日時.Font.FontFamily, 7.3!, FontStyle.Regular)
                End If
            End If
        End With
        ' The footer handlers read index mDetail_FormatCount - 1 as the last formatted row.
        mDetail_FormatCount += 1
    End Sub

    Private Sub 利用者GroupFooter_BeforePrint(sender As Object, e As System.EventArgs) Handles 利用者GroupFooter.BeforePrint
        If mデータ.Columns.Contains("PageBreak") Then
            If mDetail_FormatCount - 1 > 0 AndAlso UCase(mデータ.Rows(mDetail_FormatCount - 1)("PageBreak").ToString) = "TRUE" Then
            End If
        End If
    End Sub

    Private Sub 利用者GroupFooter_Format(sender As Object, e As System.EventArgs) Handles 利用者GroupFooter.Format
        利用者GroupFooter.Visible = True
        ' Visibility is set back to True for each group first, because a hidden state would
        ' otherwise persist. The footer is hidden only when the last printed row (mDetailCount -
        ' 1) and the last formatted row (mDetail_FormatCount - 1) both have PageBreak TRUE. The >
        ' 0 checks keep both indexes from being -1.
        If mデータ.Columns.Contains("PageBreak") Then
            If mDetailCount > 0 AndAlso UCase(mデータ.Rows(mDetailCount - 1)("PageBreak").ToString) = "TRUE" AndAlso
                mDetail_FormatCount > 0 AndAlso UCase(mデータ.Rows(mDetail_FormatCount - 1)("PageBreak").ToString) = "TRUE" Then
                利用者GroupFooter.Visible = False
            End If
        End If
    End Sub

    Private Sub 利用者GroupHeader_BeforePrint(sender As Object, e As System.EventArgs) Handles 利用者GroupHeader.BeforePrint
        If Detail.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.None Then
        End If
    End Sub

    Private Sub 利用者GroupHeader_Format(sender As Object, e As System.EventArgs) Handles 利用者GroupHeader.Format
        If mデータ.Columns.Contains("PageBreak") Then
            If mDetail_FormatCount - 1 > 1 AndAlso UCase(mデータ.Rows(mDetail_FormatCount - 1)("PageBreak").ToString) = "TRUE" Then
            End If
        End If
    End Sub
End Class
