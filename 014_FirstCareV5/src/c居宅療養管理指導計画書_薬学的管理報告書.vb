' Drives the report screen: it binds a shared form instance, wires its events and owns the data
' object that the base class reaches through PropData. When a record is shown, the calendar is set
' to the month taken from the selected creation-date key and then filled from 訪問日. On save, the
' calendar is flattened into txt訪問日 before the base InvokeScreen2Data runs. One button copies
' fields from the plan record with the same PK_計画基準. Another marks actual schedule days through
' the shared routine of the plan screen class.
Imports FCLib
Public Class c居宅療養管理指導計画書_薬学的管理報告書
        Inherits Abstract画面_居宅療養管理指導計画書_薬剤師
        Public Const DB_TBL_NAME As String = "T_サービス計画_療養管理_薬剤師_薬学的管理指導報告書"
        Private mData As cデータ_居宅療養管理指導計画書_薬学的管理指導報告書


        Public Overrides Sub クライアントForm_Nothing()
            Me.クライアントForm = Nothing
        End Sub
        Private WithEvents クライアントForm As f居宅療養管理指導計画書_薬学的管理報告書

        Public Overrides ReadOnly Property 画面_My_Form() As Form
            Get
                Return Me.クライアントForm
            End Get
        End Property

        Public Overrides ReadOnly Property 画面_My_利用者パネル() As My利用者パネル
            Get
                Return Me.クライアントForm.My利用者パネル1
            End Get
        End Property

        Public Overrides ReadOnly Property 画面_My_DataSelectList() As ComboBox
            Get
                Return Me.クライアントForm.cmb計画作成日
            End Get
        End Property

        Public Overrides ReadOnly Property 画面_My_Pagebuttons() As My居宅療養管理指導_計画書PageButton
            Get
                Return Me.クライアントForm.My居宅療養管理指導_計画書PageButton1
            End Get
        End Property

        Public Sub New()
            ' My.Forms returns the project's default instance of this form, not a new one. The
            ' page-button control then becomes the only entry of m無視するコントロール.
            Me.クライアントForm = My.Forms.f居宅療養管理指導計画書_薬学的管理報告書
            ReDim m無視するコントロール(0)
            m無視するコントロール(0) = Me.クライアントForm.My居宅療養管理指導_計画書PageButton1
            ' Handlers are wired and the form is registered with Run before the control list is
            ' built. mData is assigned last, so PropData returns Nothing until the constructor has
            ' finished.
            Me.AddHandler_Sub()
            Run.クライアントForm = Me.クライアントForm
            Run.クライアントFormLoadCompeted = True


            ' セットオブジェクト
            Dim listCon As List(Of cItemData) = Me.CreateControlList()
            SetContextMenu(DB_TBL_NAME, listCon, "")

            Me.mData = New cデータ_居宅療養管理指導計画書_薬学的管理指導報告書(listCon, DB_TBL_NAME)

        End Sub

        Public Overrides ReadOnly Property PropData() As cデータ_基本
            Get
                Return Me.mData
            End Get
        End Property


        Public Overrides Sub AddHandler_Sub()
            MyBase.AddHandler_Sub()
            With Me.クライアントForm
                AddHandler .btn取得.Click, AddressOf クライアントForm_btn取得_Click
                AddHandler .tb2.SizeChanged, AddressOf クライアントForm_TextSizeChanged
                AddHandler .tb3.SizeChanged, AddressOf クライアントForm_TextSizeChanged
                AddHandler .tb5.SizeChanged, AddressOf クライアントForm_TextSizeChanged
                AddHandler .tb6.SizeChanged, AddressOf クライアントForm_TextSizeChanged
                AddHandler .tb7.SizeChanged, AddressOf クライアントForm_TextSizeChanged
                AddHandler .tb8.SizeChanged, AddressOf クライアントForm_TextSizeChanged

                ' Both handlers are attached to the same calendar event and run in the order
                ' added, so the visit count is refreshed after Event_値変更 on every calendar change.
                AddHandler .My訪問看護報告書_訪問日1._Mycahnge, AddressOf Event_値変更
                AddHandler .My訪問看護報告書_訪問日1._Mycahnge, AddressOf クライアントForm_カレンダーCheckCount

                AddHandler .btn月間スケジュール取得.Click, AddressOf クライアントForm_btn月間スケジュール取得_Click
            End With
        End Sub
        ''' <summary>
        ''' Restacks the group boxes after a text box resizes. Each box grows to end 10 pixels below
        ''' its text box, and the next box starts 10 pixels below that; for example, tb2.Top 20 and
        ''' Height 100 give gb2.Height 130. gb4 is not moved here, and gb5 through gb9 are placed
        ''' from its current bottom.
        ''' </summary>
        Private Sub クライアントForm_TextSizeChanged(sender As Object, e As EventArgs)
            With Me.クライアントForm
                .gb2.Height = .tb2.Top + .tb2.Height + 10
                .gb3.Top = .gb2.Top + .gb2.Height + 10
                .gb3.Height = .tb3.Top + .tb3.Height + 10
                .gb5.Top = .gb4.Top + .gb4.Height + 10
                .gb5.Height = .tb5.Top + .tb5.Height + 10
                .gb6.Top = .gb5.Top + .gb5.Height + 10
                .gb6.Height = .tb6.Top + .tb6.Height + 10
                .gb7.Top = .gb6.Top + .gb6.Height + 10
                .gb7.Height = .tb7.Top + .tb7.Height + 10
                .gb8.Top = .gb7.Top + .gb7.Height + 10
                .gb8.Height = .tb8.Top + .tb8.Height + 10
                .gb9.Top = .gb8.Top + .gb8.Height + 10
            End With
        End Sub

        Public Overrides Sub InvokeData2Screen()
            MyBase.InvokeData2Screen()
            With Me.クライアントForm
                Dim dateValue As cComboData = CType(Me.クライアントForm.cmb計画作成日.SelectedItem, cComboData)
                ' The start's clear shows the empty record before the month list is made; the month is shown once one is selected.
                If dateValue Is Nothing Then Exit Sub

                ' The first four characters of the key are taken as the year and the next two as
                ' the month. A key starting "202104" therefore yields 2021/04/01 00:00:00 as the
                ' calendar's default month.
                Dim mDate = DateJp.CDate(Left(dateValue.内部キー, 4) & "/" & Mid(dateValue.内部キー, 5, 2) & "/01 00:00:00") '20210127
                .My訪問看護報告書_訪問日1._Myデフォルト年月 = mDate
                .My訪問看護報告書_訪問日1.Data2Screen(mData.訪問日)
            End With

        End Sub

        ''' <summary>
        ''' Fills the form from the plan record that shares this report's PK_計画基準. A radio button is
        ''' set only when its caption equals the stored text exactly; when neither caption matches,
        ''' the current selection is left unchanged.
        ''' </summary>
        Private Sub クライアントForm_btn取得_Click(sender As Object, e As EventArgs)
            Dim ksCalc As New cデータ_居宅療養管理指導計画書_薬学的管理指導計画書

            ksCalc.LoadData("T_サービス計画_療養管理_薬剤師_薬学的管理指導計画書", String.Format("[PK_計画基準] ={0}", Me.mData.PK_計画基準), "")

            With Me.クライアントForm
                .tb2.Text = ksCalc.傷病名
                .tb3.Text = ksCalc.経過状況
                .tb8.Text = ksCalc.処方内容

                If .rb服薬_良好.Text = ksCalc.服薬状況 Then
                    .rb服薬_良好.Checked = True
                ElseIf .rb服薬_不安.Text = ksCalc.服薬状況 Then
                    .rb服薬_不安.Checked = True
                End If
                .hist服薬_管理者._Myデータ取得または設定 = ksCalc.服薬状況_管理者

                If .rb保管_良好.Text = ksCalc.保管状況 Then
                    .rb保管_良好.Checked = True
                ElseIf .rb保管_不安.Text = ksCalc.保管状況 Then
                    .rb保管_不安.Checked = True
                End If
                .hist保管_管理者._Myデータ取得または設定 = ksCalc.保管状況_管理者

                If .rb栄養薬有.Text = ksCalc.栄養薬有無 Then
                    .rb栄養薬有.Checked = True
                ElseIf .rb栄養薬無.Text = ksCalc.栄養薬有無 Then
                    .rb栄養薬無.Checked = True
                End If

                ' The visit count is copied as stored in the plan rather than counted from the
                ' calendar. A later calendar change recounts it through
                ' クライアントForm_カレンダーCheckCount.
                .txt訪問回数.Text = ksCalc.訪問回数

                .My訪問看護報告書_訪問日1.Data2Screen(ksCalc.訪問日)

            End With

        End Sub

        Public Overrides Function InvokeScreen2Data() As Boolean
            ' The calendar's contents are written into txt訪問日 first, so the value is in place when
            ' the base InvokeScreen2Data runs.
            Me.クライアントForm.txt訪問日.Text = Me.クライアントForm.My訪問看護報告書_訪問日1.Screen2Data()
            Return MyBase.InvokeScreen2Data()
        End Function

        ''' <summary>
        ''' Counts the calendar labels whose text is exactly "○" and writes the total, so three
        ''' marked days show 3. The Integer is converted to text implicitly.
        ''' </summary>
        Private Sub クライアントForm_カレンダーCheckCount(sender As Object, e As EventArgs)

            Dim dayCount As Integer = 0

            For Each create_Day In Me.クライアントForm.My訪問看護報告書_訪問日1.lbl_List
                If create_Day.Text = "○" Then
                    dayCount += 1
                End If

            Next

            Me.クライアントForm.txt訪問回数.Text = dayCount


        End Sub

        ''' <summary>
        ''' Marks actual (実績) schedule days on the calendar for the record's user and target month,
        ''' using the shared routine of the plan screen class. That routine clears the calendar
        ''' first.
        ''' </summary>
        Private Sub クライアントForm_btn月間スケジュール取得_Click(sender As Object, e As EventArgs)
            Dim strFK_利用者 As String = mData.FK_利用者
            Dim str対象年月 As String = mData.対象年月


            With Me.クライアントForm
                c居宅療養管理指導計画書_薬学的管理計画書.スケジュール取得(strFK_利用者, str対象年月, .My訪問看護報告書_訪問日1, en.プランまたは実績.実績)

            End With

        End Sub

    End Class
