' Drives the plan screen with the same form binding, calendar handling and layout logic as the
' report screen, and owns the data object the base class uses through PropData. Its fetch button
' builds the diagnosis, progress and guidance text from the medical information record and the
' guidance log that share this plan's PK_計画基準. The shared スケジュール取得 routine is called here for
' planned days and by the report screen for actual days. It queries monthly schedule rows for one
' user and month, and marks each qualifying service start date on a calendar control with "○".
Imports FCLib
Public Class c居宅療養管理指導計画書_薬学的管理計画書
        Inherits Abstract画面_居宅療養管理指導計画書_薬剤師
        Public Const DB_TBL_NAME As String = "T_サービス計画_療養管理_薬剤師_薬学的管理指導計画書"
        Private mData As cデータ_居宅療養管理指導計画書_薬学的管理指導計画書


        Public Overrides Sub クライアントForm_Nothing()
            Me.クライアントForm = Nothing
        End Sub
        Private WithEvents クライアントForm As f居宅療養管理指導計画書_薬学的管理計画書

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
            ' Follows the same construction order as the report screen: default form instance,
            ' page button as the sole m無視するコントロール entry, handlers, Run registration, then the
            ' control list and data object. PropData is Nothing until the last step.
            Me.クライアントForm = My.Forms.f居宅療養管理指導計画書_薬学的管理計画書
            ReDim m無視するコントロール(0)
            m無視するコントロール(0) = Me.クライアントForm.My居宅療養管理指導_計画書PageButton1
            Me.AddHandler_Sub()
            Run.クライアントForm = Me.クライアントForm
            Run.クライアントFormLoadCompeted = True


            ' セットオブジェクト
            Dim listCon As List(Of cItemData) = Me.CreateControlList()
            SetContextMenu(DB_TBL_NAME, listCon, "")

            Me.mData = New cデータ_居宅療養管理指導計画書_薬学的管理指導計画書(listCon, DB_TBL_NAME)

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
                AddHandler .btn月間スケジュール取得.Click, AddressOf クライアントForm_btn月間スケジュール取得_Click
                AddHandler .tb2.SizeChanged, AddressOf クライアントForm_TextSizeChanged
                AddHandler .tb3.SizeChanged, AddressOf クライアントForm_TextSizeChanged
                AddHandler .tb6.SizeChanged, AddressOf クライアントForm_TextSizeChanged
                AddHandler .tb5.SizeChanged, AddressOf クライアントForm_TextSizeChanged

                ' The two handlers on the calendar event run in the order added, so the visit
                ' count is recalculated after Event_値変更.
                AddHandler .My訪問看護報告書_訪問日1._Mycahnge, AddressOf Event_値変更
                AddHandler .My訪問看護報告書_訪問日1._Mycahnge, AddressOf クライアントForm_カレンダーCheckCount

            End With
        End Sub

        ''' <summary>
        ''' Restacks the group boxes: each grows to 10 pixels below its text box, and the following
        ''' box starts 10 pixels below that. Only the gb2–gb3 and gb5–gb7 chains are recomputed; gb4
        ''' stays where it is and anchors gb5.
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
            End With
        End Sub

        ''' <summary>
        ''' Loads the medical information record and the guidance log for this plan's PK_計画基準, then
        ''' builds headed sections from their non-empty fields. Every section except the last of its
        ''' group ends with a blank line.
        ''' </summary>
        Private Sub クライアントForm_btn取得_Click(sender As Object, e As EventArgs)
            Dim ksKeikaji As New cデータ_居宅療養管理指導計画書_診療情報提供書

            ksKeikaji.LoadData("T_サービス計画_療養管理_薬剤師_診療情報提供書", String.Format("[PK_計画基準] ={0}", mData.PK_計画基準), "")

            Dim ksKansatsu As New cデータ_居宅療養管理指導計画書_指導記録簿

            ksKansatsu.LoadData("T_サービス計画_療養管理_薬剤師_管理指導記録簿", String.Format("[PK_計画基準] ={0}", mData.PK_計画基準), "")
            ' With 治療経過 "A", an empty 検査結果 and 特記事項 "B", tb3 becomes 【治療経過】, A, a blank line,
            ' 【特記事項】, B. An empty field contributes nothing, not even its heading.
            Dim keika As String = "" '経過
            If ksKeikaji.治療経過 <> "" Then
                keika = "【治療経過】" & vbCrLf & ksKeikaji.治療経過 & vbCrLf & vbCrLf
            End If
            Dim kekka As String = ""

            If ksKeikaji.検査結果 <> "" Then
                kekka = "【検査結果】" & vbCrLf & ksKeikaji.検査結果 & vbCrLf & vbCrLf
            End If
            Dim tokki As String = "" '特記
            If ksKeikaji.特記事項 <> "" Then
                tokki = "【特記事項】" & vbCrLf & ksKeikaji.特記事項
            End If

            Dim sisin As String = ""
            If ksKansatsu.指導上の注意 <> "" Then
                sisin = "【指導上の注意】" & vbCrLf & ksKansatsu.指導上の注意 & vbCrLf & vbCrLf
            End If
            Dim tyouzai As String = ""
            If ksKansatsu.調剤上の注意 <> "" Then
                tyouzai = "【調剤上の注意】" & vbCrLf & ksKansatsu.調剤上の注意 & vbCrLf & vbCrLf
            End If
            Dim sonota As String = "" 'その他
            If ksKansatsu.その他 <> "" Then
                sonota = "【その他】" & vbCrLf & ksKansatsu.その他
            End If


            With Me.クライアントForm
                .tb2.Text = ksKeikaji.傷病名
                .tb3.Text = keika + kekka + tokki
                .tb6.Text = ksKeikaji.処方

                ' Radio buttons follow the log's stored status only on an exact caption match;
                ' otherwise the existing choice stays.
                If .rb服薬_良好.Text = ksKansatsu.服薬状況 Then
                    .rb服薬_良好.Checked = True
                ElseIf .rb服薬_不安.Text = ksKansatsu.服薬状況 Then
                    .rb服薬_不安.Checked = True
                End If
                .hist服薬_管理者._Myデータ取得または設定 = ksKansatsu.服薬状況_管理者

                If .rb保管_良好.Text = ksKansatsu.保管状況 Then
                    .rb保管_良好.Checked = True
                ElseIf .rb保管_不安.Text = ksKansatsu.保管状況 Then
                    .rb保管_不安.Checked = True
                End If
                .hist保管_管理者._Myデータ取得または設定 = ksKansatsu.保管状況_管理者

                ' The guidance sections are joined in a fixed order: 指導上の注意, 調剤上の注意, then その他.
                .tb5.Text = sisin + tyouzai + sonota

            End With
        End Sub

        Public Overrides Sub InvokeData2Screen()
            MyBase.InvokeData2Screen()
            With Me.クライアントForm
                Dim dateValue As cComboData = CType(Me.クライアントForm.cmb計画作成日.SelectedItem, cComboData)
                ' The start's clear shows the empty record before the month list is made; the month is shown once one is selected.
                If dateValue Is Nothing Then Exit Sub

                Dim mDate = DateJp.CDate(Left(dateValue.内部キー, 4) & "/" & Mid(dateValue.内部キー, 5, 2) & "/01 00:00:00") '20210127
                .My訪問看護報告書_訪問日1._Myデフォルト年月 = mDate
                .My訪問看護報告書_訪問日1.Data2Screen(mData.訪問日)
            End With

        End Sub

        Public Overrides Function InvokeScreen2Data() As Boolean
            ' Flattens the calendar into txt訪問日 before the base InvokeScreen2Data runs.
            Me.クライアントForm.txt訪問日.Text = Me.クライアントForm.My訪問看護報告書_訪問日1.Screen2Data()
            Return MyBase.InvokeScreen2Data()
        End Function

        ''' <summary>
        ''' Marks planned (プラン) schedule days on the calendar for the record's user and target
        ''' month.
        ''' </summary>
        Private Sub クライアントForm_btn月間スケジュール取得_Click(sender As Object, e As EventArgs)
            Dim strFK_利用者 As String = mData.FK_利用者
            Dim str対象年月 As String = mData.対象年月


            With Me.クライアントForm
                スケジュール取得(strFK_利用者, str対象年月, .My訪問看護報告書_訪問日1, en.プランまたは実績.プラン)

            End With

        End Sub

        '共通
        Public Shared Sub スケジュール取得(ByVal mFK_利用者 As String, ByVal m対象年月 As String, ByRef CalenderCtl As My訪問看護報告書_訪問日, ByVal mプランまたは実績 As en.プランまたは実績)
            ' The calendar is cleared first, so afterwards it shows only the days marked by this
            ' query, or none if no row qualifies.
            CalenderCtl.ClearData()
            Dim cAdoObj As cAdo = fc.AdoObj_Upd
            Dim mTblName As String, mTblName_月単位情報 As String
            Dim mPKエリアKey As String, mFKエリアKey As String
            Dim mScheduleKijunField As String
            Dim mStateField As String
            Dim mKaigoYobo As c請求_月単位情報 = New c請求_月単位情報("", 0)
            Dim 月間スケジュールDataList As New List(Of c月間DB_データ)
            Dim ex1 As String, ex2 As String, ex3 As String, sqlTxt As String

            ' The plan tables and keys are the defaults. 実績 swaps in the actual-results tables,
            ' join keys, month field and state field, so both cases share one query shape.
            mTblName = "T_予定管理_居宅月間"
            mTblName_月単位情報 = "T_予定管理_月単位情報"
            mPKエリアKey = "PK_プラン_メイン"
            mFKエリアKey = "FK_プラン_メイン"

            mScheduleKijunField = "ケアプラン_対象年月"
            mStateField = "ケアプラン_状態"
            If mプランまたは実績 = en.プランまたは実績.実績 Then '20210928 ログイン職員がサービス提供時間に設定されている場合に月間スケジュールに表示されない
                mTblName = "T_実績管理_居宅_月間"
                mTblName_月単位情報 = "T_実績管理_月単位情報"
                mPKエリアKey = "PK_実績_メイン"
                mFKエリアKey = "FK_実績_メイン"

                mScheduleKijunField = "実績_対象年月"
                mStateField = "実績_状態"
            End If

            ' The user and month are embedded as quoted literals with single quotes doubled. Rows
            ' are limited to the two listed service types, and month rows whose state is '試算' are
            ' excluded.
            ex1 = String.Format("And  P.[FK_利用者] = '{0}'", Replace(mFK_利用者, "'", "''"))
            ex2 = "And (P.[対象_サービス種類] = '31.居宅療養管理指導'" & " or P.[対象_サービス種類] = '34.介護予防居宅療養管理指導')"
            ex3 = String.Format("And M.[{0}] = '{1}' And M.[{2}] <> '試算'", mScheduleKijunField, Replace(m対象年月, "'", "''"), mStateField)

            '20210927 ログイン職員でサービス種類がログイン職員でない場合でも表示される問題修正
            sqlTxt = "Select * {6} From [{0}] P Left Join [{1}] M On M.[レコード削除情報] Is Null" &
                                " And M.[{2}] = P.[{3}] {4} {5}"
            ' P is the monthly schedule table and M the month-unit table. They are joined on M's
            ' primary key equal to P's foreign key and on M not being deleted. The fragment from
            ' AdoMakeSqlWhere for alias P comes before the extra conditions, which begin with And.
            ' The {6} slot receives an empty string, leaving plain Select *.
            Dim sql = String.Format(sqlTxt, mTblName, mTblName_月単位情報, mPKエリアKey, mFKエリアKey,
                                FCLib.mAdo.AdoMakeSqlWhere("P", True), ex3 & ex1 & ex2, "")
            cAdoObj.GetRs(sql)
            Dim intRecordCnt As Integer = cAdoObj.RecordCount

            Dim dataClass As c月間DB_データ

            ' Each row is loaded in plan or actual mode. A day is marked only when Is自社_サービス提供事業所
            ' accepts the row's service type and provider. Val reads the leading number, so
            ' "31.居宅療養管理指導" gives 31.
            Do Until cAdoObj.EOF
                dataClass = New c月間DB_データ
                With dataClass
                    .LoadData_Ado(cAdoObj, mプランまたは実績)

                    If mCashManager.Get自社情報().Is自社_サービス提供事業所(CInt(Val(.対象_サービス種類)), .FK_サービス事業所) = True Then
                        CalenderCtl.SetbyDate(.サービス開始日時, "○")
                    End If
                End With
                cAdoObj.MoveNext()
            Loop

        End Sub

        ''' <summary>
        ''' Counts the calendar labels whose text is exactly "○" and writes the total into txt訪問回数
        ''' through an implicit Integer-to-text conversion.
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

    End Class
