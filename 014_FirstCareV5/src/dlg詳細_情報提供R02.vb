' Imports FCLib: A modal dialog for entering information-provision details for one of three
' recipient categories. The caller fills the public fields and then shows the dialog. Load loads
' the controls from the fields that match d提供先区分. OK validates the input, shortens the text and
' writes it back into only the selected category's fields before returning DialogResult.OK.
' Category 2 shows an extra group with the previous-calculation-month combo, the enrolment and
' transfer checkboxes and the transfer count. The form shrinks when that group is hidden.
Imports FCLib

Public Class dlg詳細_情報提供R02

    ''' <summary>
    ''' Holds "1", "2" or "3". Load reads it to pick the radio button and OK writes it back. Any
    ''' other value leaves every radio button unchecked, so OK refuses to save until one is chosen.
    ''' </summary>
    Public d提供先区分 As String
    ''' <summary>
    ''' Each category keeps its own summary and name. Switching the radio button reloads the
    ''' controls from these fields, so text typed before the switch is discarded.
    ''' </summary>
    Public d提供した情報の概要_市区町村 As String     '提供した情報の概要
    Public d提供した情報の概要_学校 As String         '提供した情報の概要
    Public d提供した情報の概要_医療機関 As String     '提供した情報の概要

    Public d情報提供先の市区町村の名称 As String      '情報提供先の名称
    Public d情報提供先の学校の名称 As String          '情報提供先の名称
    Public d情報提供先の医療機関の名称 As String      '情報提供先の名称

    ''' <summary>
    ''' Nothing means no month is selected. OK stores the first day of the chosen month.
    ''' </summary>
    Public 前回算定年月日 As Date                     '前回算定年月
    Public Is入園入学 As Boolean = False               '入園入学項目かどうか
    Public Is転園転学 As Boolean = False               '転園転学項目かどうか
    Public 転園転学回数 As String                      '転園転学時の回数

    '実績取得用 -->
    Public 対象年月 As Integer
    Public FK_利用者 As String
    '実績取得用 <--

    Private pnlボタンTop位置 As Integer = 0
    Private 画面Height区分2 As Integer = 0
    Private 画面Height区分2以外 As Integer = 0

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim msg As String

        If rb区分1.Checked = False And rb区分2.Checked = False And rb区分3.Checked = False Then
            MsgBox("区分 を選択してください")
            Return
        End If

        If "" = txt提供した情報の概要.Text Then
            MsgBox("提供した情報の概要 を入力してください")
            Return
        End If

        If "" = hist情報提供先の名称._Myデータ取得または設定 Then
            MsgBox("情報提供先の名称 を入力してください")
            Return
        End If

        Dim 前回算定年月value As String = ""

        ' Only category 2 validates its extra fields. A missing month or a count that converts to
        ' 0 only asks for confirmation, and answering Yes still saves.
        If rb区分2.Checked Then
            If Me.cmb前回算定年月.SelectedItem IsNot Nothing Then
                前回算定年月value = Me.cmb前回算定年月.SelectedItem.ToString()
            End If

            If String.IsNullOrEmpty(前回算定年月value) Then
                msg = "前回算定年月の入力がありません。" _
                     + vbCrLf + "このまま保存しますか？"
                If MsgBoxResult.Yes <> MsgBox(msg, MsgBoxStyle.YesNo) Then
                    Return
                End If
            End If

            If chk学校等_転園転学.Checked Then

                Dim 転園転学回数val As String = txt学校等_転園転学回数.Text

                ' A non-empty, non-numeric count stops the save outright.
                If "" <> 転園転学回数val AndAlso FCLib.fc.s文字関係.Is数値(転園転学回数val, True, False) = False Then
                    MsgBox("転園・転学回数は数値を設定してください。")
                    Return
                End If

                If FCLib.fc.ToInt(転園転学回数val, False) = 0 Then
                    msg = "転園・転学回数の入力がありません。" _
                        + vbCrLf + "このまま保存しますか？"

                    If MsgBoxResult.Yes <> MsgBox(msg, MsgBoxStyle.YesNo) Then
                        Return
                    End If
                End If
            End If
        End If

        Dim d情報提供先の名称 As String
        Dim 提供した情報の概要 As String
        提供した情報の概要 = fcLib.fc.s文字関係.Mid_半角文字数指定(txt提供した情報の概要.Text, 500, False)

        d情報提供先の名称 = FCLib.fc.s文字関係.Mid_半角文字数指定(hist情報提供先の名称._Myデータ取得または設定, 200, False)

        ' Fields of the categories that are not selected keep whatever the caller passed in.
        If rb区分1.Checked Then
            d提供先区分 = "1"

            d提供した情報の概要_市区町村 = 提供した情報の概要
            d情報提供先の市区町村の名称 = d情報提供先の名称
        ElseIf rb区分2.Checked Then
            d提供先区分 = "2"

            d提供した情報の概要_学校 = 提供した情報の概要
            d情報提供先の学校の名称 = d情報提供先の名称

            '追加情報 -->
            Is入園入学 = chk学校等_入園入学.Checked
            Is転園転学 = chk学校等_転園転学.Checked
            If chk学校等_転園転学.Checked = True Then
                転園転学回数 = txt学校等_転園転学回数.Text
            Else
                転園転学回数 = ""
            End If
            ' The wareki combo text is parsed with DateJp.CDate, turned into an integer year-month
            ' and back into a date, so the stored day is always the 1st.
            If 前回算定年月value <> String.Empty Then
                前回算定年月日 = fc.d日付関係.西暦YM_Int2Date月初(fc.d日付関係.西暦YM_Int(DateJp.CDate(前回算定年月value)))
            Else
                前回算定年月日 = Nothing
            End If
            '追加情報 <--

        ElseIf rb区分3.Checked Then
            d提供先区分 = "3"

            d提供した情報の概要_医療機関 = 提供した情報の概要
            d情報提供先の医療機関の名称 = d情報提供先の名称
        End If

        '　ヒストリフォーカスアウト時、値がなくてもデータ保存している
        hist情報提供先の名称._Myデータ保存("")

        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btn前回算定日取得_Click(sender As Object, e As EventArgs) Handles btn実績取得.Click
        ' A Date left at its default equals Nothing, which is the not-found check below.
        Dim d As New Date
        ' Orders matching results rows for this user by start time, newest first, and takes only
        ' the first row. That row is the latest one before the first day of the target month.
        For Each cado As FCLib.cAdo In New SelectAll(c医療_月間DB_データ._TBL名(FCLib.en.プランまたは実績.実績), _
                                                                 String.Format("[FK_利用者] = '{0}' AND SUBSTRING([療養費区分], 1, 1) = '{1}' AND [訪問看護情報提供療養費_区分] = '{2}' AND [サービス開始日時] < '{3}'", _
                                                                               FK_利用者, "8", "2", fc.d日付関係.西暦YM_Int2Date月初(Me.対象年月)), _
                                                                 "[サービス開始日時]　DESC", fc.AdoObj_Seq)
            d = cado.GetDate("サービス開始日時")
            Exit For
        Next

        If d = Nothing Then
            MsgBox("前回算定年月は見つかりませんでした")
            Return
        End If

        set前回算定年月(d)
    End Sub


    ''' <summary>
    ''' Layout values are captured before anything is hidden. The combo is filled before set前回算定年月
    ''' searches it. Handlers are attached last so the radio and checkbox changes made here do not
    ''' trigger them.
    ''' </summary>
    Private Sub dlg詳細_情報提供_Load(sender As Object, e As EventArgs) Handles Me.Load
        pnlボタンTop位置 = pnlボタン.Top
        画面Height区分2 = Me.Height
        画面Height区分2以外 = Me.Height - grp学校等_入転出区分.Height

        set前回算定年月コンボボックスItem()

        Select Case d提供先区分
            Case "1"     '市区町村の場合
                rb区分1.Checked = True
                txt提供した情報の概要.Text = FCLib.fc.s文字関係.DecodeChar(d提供した情報の概要_市区町村, True)
                hist情報提供先の名称._Myデータ取得または設定 = d情報提供先の市区町村の名称
            Case "2"     '学校の場合
                rb区分2.Checked = True
                txt提供した情報の概要.Text = FCLib.fc.s文字関係.DecodeChar(d提供した情報の概要_学校, True)
                hist情報提供先の名称._Myデータ取得または設定 = d情報提供先の学校の名称

                '前回算定年月日セット
                set前回算定年月(前回算定年月日)

                '入園入学
                chk学校等_入園入学.Checked = Is入園入学
                chk学校等_転園転学.Checked = Is転園転学

            Case "3"     '医療機関の場合
                rb区分3.Checked = True
                txt提供した情報の概要.Text = FCLib.fc.s文字関係.DecodeChar(d提供した情報の概要_医療機関, True)
                hist情報提供先の名称._Myデータ取得または設定 = d情報提供先の医療機関の名称
        End Select
        set学校等の追加情報()

        AddHandler rb区分1.CheckedChanged, AddressOf rb区分_CheckedChanged
        AddHandler rb区分2.CheckedChanged, AddressOf rb区分_CheckedChanged
        AddHandler rb区分3.CheckedChanged, AddressOf rb区分_CheckedChanged
        AddHandler chk学校等_転園転学.CheckedChanged, AddressOf chk転園転学_CheckedChanged
    End Sub

    ''' <summary>
    ''' Runs for whichever radio button raised the event without testing its Checked state. It also
    ''' restores every category-2 extra from the fields, which reverts unsaved checkbox and count
    ''' edits.
    ''' </summary>
    Private Sub rb区分_CheckedChanged(sender As Object, e As EventArgs)
        If sender.Equals(rb区分1) = True Then
            txt提供した情報の概要.Text = FCLib.fc.s文字関係.DecodeChar(d提供した情報の概要_市区町村, True)
            hist情報提供先の名称._Myデータ取得または設定 = d情報提供先の市区町村の名称
        ElseIf sender.Equals(rb区分2) = True Then
            txt提供した情報の概要.Text = FCLib.fc.s文字関係.DecodeChar(d提供した情報の概要_学校, True)
            hist情報提供先の名称._Myデータ取得または設定 = d情報提供先の学校の名称

        ElseIf sender.Equals(rb区分3) = True Then
            txt提供した情報の概要.Text = FCLib.fc.s文字関係.DecodeChar(d提供した情報の概要_医療機関, True)
            hist情報提供先の名称._Myデータ取得または設定 = d情報提供先の医療機関の名称
        End If

        set前回算定年月(前回算定年月日)
        chk学校等_入園入学.Checked = Is入園入学
        chk学校等_転園転学.Checked = Is転園転学
        txt学校等_転園転学回数.Text = 転園転学回数

        set学校等の追加情報()
    End Sub

    ''' <summary>
    ''' Clearing the checkbox also clears the count, so OK then saves an empty count.
    ''' </summary>
    Private Sub chk転園転学_CheckedChanged(sender As Object, e As EventArgs)
        If chk学校等_転園転学.Checked Then
            txt学校等_転園転学回数.Enabled = True
        Else
            txt学校等_転園転学回数.Text = ""
            txt学校等_転園転学回数.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' For category 2 the form uses its full height. Otherwise the form is shorter by the group's
    ''' height, and the button panel moves up by the same amount. For example, with a form height of
    ''' 500 and a group height of 120, the form becomes 380.
    ''' </summary>
    Private Sub set学校等の追加情報()
        If rb区分2.Checked Then
            grp学校等_入転出区分.Visible = True

            Me.Height = 画面Height区分2
            pnlボタン.Top = pnlボタンTop位置

            ' When no transfer is recorded the count box starts disabled. Otherwise it is filled
            ' with the saved count.
            If Is転園転学 = False Then
                txt学校等_転園転学回数.Enabled = False
            Else
                txt学校等_転園転学回数.Text = 転園転学回数
            End If
        Else
            grp学校等_入転出区分.Visible = False

            Me.Height = 画面Height区分2以外
            pnlボタン.Top = pnlボタンTop位置 - grp学校等_入転出区分.Height
        End If
    End Sub

    ''' <summary>
    ''' The first item is blank to allow "not selected". Months are then added newest first,
    ''' starting one month before 対象年月.
    ''' </summary>
    Private Sub set前回算定年月コンボボックスItem()
        Dim 算定月 As Date

        With Me
            .cmb前回算定年月.Items.Clear()
            .cmb前回算定年月.Items.Add("")
            算定月 = fc.d日付関係.西暦YM_Int2Date月初(Me.対象年月)

            Do
                算定月 = 算定月.AddMonths(-1)

                ' The loop stops once a month falls before the fixed date literal, so that date is
                ' the oldest month offered.
                If fc.d日付関係.西暦YM_Int(算定月) < fc.d日付関係.西暦YM_Int(#4/1/2018#) Then
                    Exit Do
                End If

                .cmb前回算定年月.Items.Add(fc.d日付関係.和暦YM(算定月, False))
            Loop
        End With

    End Sub

    ''' <summary>
    ''' Nothing clears the selection. Otherwise the date is formatted the same way as the list items
    ''' and matched by text. A month not in the list leaves the current selection unchanged.
    ''' </summary>
    Private Sub set前回算定年月(I年月日 As Date)

        If I年月日 = Nothing Then
            '未選択
            cmb前回算定年月.SelectedItem = Nothing
            Return
        End If

        Dim 年月str As String = fc.d日付関係.和暦YM(I年月日, False)

        For Each strItem As Object In Me.cmb前回算定年月.Items
            If strItem.ToString() = 年月str Then
                cmb前回算定年月.SelectedItem = strItem
                Exit For
            End If

        Next
    End Sub

End Class
