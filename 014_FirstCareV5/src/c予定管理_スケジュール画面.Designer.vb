Imports FCLib

Partial Class c予定管理_スケジュール画面
    Inherits c画面_基本

    Private mGrp提供票View_単位数情報 As System.Windows.Forms.GroupBox
    Private mGrp提供票View_負担額情報 As System.Windows.Forms.GroupBox
    Private mGrp提供票View_ショート日数 As System.Windows.Forms.GroupBox
    Private WithEvents クライアントForm As f予定管理_スケジュール_画面

    Private Sub layout計画書の活動状況または回数()
        Dim ud As en.View表示形式

        With Me.クライアントForm
            .pic計画活動_提供回数.Visible = Me.mView表示形式 <> en.View表示形式.ビューなし

            .lst週間活動_提供回数.Visible = .pic計画活動_提供回数.Visible

            .chk計画書参照.Visible = Me.mView表示形式 = en.View表示形式.スケジュール週間 OrElse Me.mView表示形式 = en.View表示形式.スケジュール月間

            Select Case Me.mView表示形式
                Case en.View表示形式.スケジュール週間
                    With .pic計画活動_提供回数
                        .Top = Me.クライアントForm.pic曜日_日付ゲージ.Top
                        .Left = Me.クライアントForm.pic曜日_日付ゲージ.Left + Me.クライアントForm.pic曜日_日付ゲージ.Width

                        .Height = 34
                        .Width = 152
                    End With

                    With .lst週間活動_提供回数
                        .Left = Me.クライアントForm.pic計画活動_提供回数.Left
                        .Width = Me.クライアントForm.pic計画活動_提供回数.Width
                        .Height = Me.クライアントForm.picゲージ_24時間.Height
                        Dim i As Integer

                        Dim li As cComboData
                        For i = 0 To .List.Count - 1
                            li = .List(i)
                            li.内部キー = i
                        Next

                        With .VScrollBar1
                            .SmallChange = 2
                            .LargeChange = 12
                            .Minimum = 0
                            .Maximum = 17802 \ 500
                        End With


                        .SetVScroll_TopIndex(Me.mView週間_Top時間 * 2)
                    End With

                Case en.View表示形式.スケジュール月間, en.View表示形式.月間_リスト
                    With .pic計画活動_提供回数
                        .Top = Me.クライアントForm.pic曜日_日付ゲージ.Top
                        .Left = Me.クライアントForm.pic曜日_日付ゲージ.Left + Me.クライアントForm.pic曜日_日付ゲージ.Width

                        .Height = 34
                        .Width = 48
                    End With

                    With .lst週間活動_提供回数
                        .Left = Me.クライアントForm.pic計画活動_提供回数.Left
                        .Width = Me.クライアントForm.pic計画活動_提供回数.Width
                        .Height = Me.クライアントForm.picゲージ_24時間.Height

                        With .VScrollBar1
                            .SmallChange = 1
                            .LargeChange = 16
                            .Minimum = 0
                            .Maximum = 23
                        End With

                        .SetVScroll_TopIndex(Me.mView月間_Top時間)
                    End With
                Case en.View表示形式.ビューなし
            End Select

            .pic計画活動_提供回数.Refresh()
        End With
    End Sub

    Private Sub disp計画活動_提供回数タイトル(sender As Object, e As System.Windows.Forms.PaintEventArgs)
        If fc._Isデザインモード() Then Exit Sub

        With Me.クライアントForm

            Dim g As System.Drawing.Graphics = e.Graphics
            Dim c1, c2 As System.Drawing.Color
            c1 = New Color
            c2 = New Color

            Dim startX As Integer = 0
            Dim startY As Integer = 0
            Dim w As Integer = .pic計画活動_提供回数.Width
            Dim h As Integer = 0


            ' ヘッダー部
            startY = 0
            h = 18
            c1 = Color.FromArgb(&HE6, &HEA, &HED)
            c2 = Color.FromArgb(&HD4, &HD8, &HDC)
            fc.gグラフィック関係.draw四角形_グラデーション(g, startX, startY, startX + w - 1, h, c2, c1)

            startY += 17
            fc.gグラフィック関係.draw直線(g, startX, startY, startX + w - 1, startY + h, Color.FromArgb(&HE4, &HE6, &HE9), 1)

            startY += 1
            h = 16
            c1 = Color.FromArgb(&HE7, &HEB, &HEE)
            c2 = Color.FromArgb(&HD7, &HDB, &HDF)
            fc.gグラフィック関係.draw四角形_グラデーション(g, startX, startY, startX + w - 1, startY + h, c2, c1)

            '' 端
            startY = .pic曜日_日付ゲージ.Height - 1
            fc.gグラフィック関係.draw直線(g, startX, 0, startX, startY, Color.FromArgb(&HA8, &HA8, &HA8), 1)
            fc.gグラフィック関係.draw直線(g, startX + 1, 0, startX + 1, startY, Color.White, 1)
            fc.gグラフィック関係.draw直線(g, startX + w - 1, 0, startX + w - 1, startY, Color.FromArgb(&HA8, &HA8, &HA8), 1)

            '' 文字列
            If Me.mView表示形式 = en.View表示形式.スケジュール週間 Then
                Dim f As System.Drawing.Font
                If .chk計画書参照.Checked = True Then
                    f = New Font("ＭＳ Ｐゴシック", 10, FontStyle.Bold)
                Else
                    f = New Font("ＭＳ Ｐゴシック", 10, FontStyle.Regular)
                End If
                fc.gグラフィック関係.draw文字列(g, 5, 10, "主な日常生活上の活動", Color.Black, f)
                f.Dispose()

            ElseIf Me.mView表示形式 = en.View表示形式.月間_リスト Then
                ' 月間リストではタイトルなし

            End If


        End With
    End Sub

    Private Sub layout時間ゲージ()
        Dim ud As en.View表示形式

        With Me.クライアントForm.picゲージ_24時間

            .Visible = Me.mView表示形式 = en.View表示形式.スケジュール週間 OrElse Me.mView表示形式 = en.View表示形式.スケジュール月間

            Select Case Me.mView表示形式

                Case en.View表示形式.スケジュール週間
                    .Height = 408
                Case en.View表示形式.スケジュール月間
                    .Height = 272

                Case en.View表示形式.ビューなし

                Case en.View表示形式.月間_リスト

            End Select

            .Refresh()
        End With
    End Sub


    Private Sub disp時間ゲージ(sender As Object, e As System.Windows.Forms.PaintEventArgs)
        Dim ud As en.View表示形式

        If fc._Isデザインモード() Then Exit Sub

        With Me.クライアントForm
            Dim g As System.Drawing.Graphics = e.Graphics
            Dim startX As Integer = 0
            Dim startY As Integer = 0
            Dim h As Integer = 0
            Dim w As Integer = .picゲージ_24時間.Width

            Dim c As System.Drawing.Color = Color.FromArgb(&HD1, &HD2, &HB3)
            Select Case mView表示形式
                Case en.View表示形式.スケジュール週間
                    Dim indexFlg As Boolean = False
                    h = .My週間ビュー1._MyTimeHeight
                    Dim index As Integer = Me.mView週間_Top時間

                    For i As Integer = 0 To 27 - 3
                        Dim c1, c2 As System.Drawing.Color
                        c1 = Color_夜朝_明色
                        c2 = Color_夜朝_暗色
                        If 8 <= index And index < 18 Then
                            c1 = Color_日中_明色
                            c2 = Color_日中_暗色

                        ElseIf index < 6 Or 22 <= index Then
                            c1 = Color_深夜_明色
                            c2 = Color_深夜_暗色

                        End If

                        fc.gグラフィック関係.draw四角形_グラデーション(g, 0, startY, w - 1, startY + h - 0, c2, c1)

                        Dim minusTop As Integer = 0
                        If startY = 0 Then minusTop = 1

                        fc.gグラフィック関係.draw四角形(g, 0, startY, w - 1, startY + h - minusTop, Color_時間帯_枠色, 1)
                        If indexFlg = False Then
                            fc.gグラフィック関係.draw文字列(g, 1, startY - 7, String.Format("{0,2}", index), Color.Black, "Times New Roman", 10, True)

                        End If

                        indexFlg = Not indexFlg
                        If indexFlg = False Then index += 1
                        If startY = 0 Then startY -= 1
                        startY += (h - 0)
                    Next i

                Case en.View表示形式.スケジュール月間, en.View表示形式.月間_リスト
                    Dim index As Integer = Me.mView月間_Top時間
                    Dim indexFlg As Boolean = False
                    If index Mod 2 > 0 Then indexFlg = True

                    h = .My月間_スケジュールビュー1._MyTimeHeight

                    For i As Integer = 0 To 16
                        Dim c1, c2 As System.Drawing.Color
                        c1 = Color_夜朝_明色
                        c2 = Color_夜朝_暗色
                        If 8 <= index And index < 18 Then
                            c1 = Color_日中_明色
                            c2 = Color_日中_暗色

                        ElseIf index < 6 Or 22 <= index Then
                            c1 = Color_深夜_明色
                            c2 = Color_深夜_暗色
                        End If

                        fc.gグラフィック関係.draw四角形_グラデーション(g, 0, startY, w - 1, startY + h - 0, c2, c1)

                        Dim minusTop As Integer = 0
                        If startY = 0 Then minusTop = 1
                        fc.gグラフィック関係.draw四角形(g, 0, startY, w - 1, startY + h - minusTop, Color_時間帯_枠色, 1)
                        If indexFlg = False Then
                            fc.gグラフィック関係.draw文字列(g, 1, startY - 7, String.Format("{0,2}", index), Color.Black, "Times New Roman", 10, True)
                        End If

                        indexFlg = Not indexFlg
                        index += 1
                        If startY = 0 Then startY -= 1
                        startY += (h - 0)
                    Next i

            End Select
        End With
    End Sub

    Private Sub layout事業所別_単位数リスト()
        Dim ud As System.Drawing.Color

        With Me.クライアントForm.base事業所別_単位数

            .Top = 542
            .Visible = Me.mView表示形式 = en.View表示形式.スケジュール月間 Or Me.mView表示形式 = en.View表示形式.ビューなし Or Me.mView表示形式 = en.View表示形式.月間_リスト


            With Me.クライアントForm
                .lbl自費優先.Text = "超過分"
                .lbl自費優先.Width = 100
                .lbl自費優先.ForeColor = Color.FromArgb(192, 0, 0)
                .Label14.Visible = False


                If fc.Is居宅支援モード Then
                    .btn自費優先順位のクリア.Visible = .base事業所別_単位数.Visible
                    .btn自費優先順位のクリア.Text = "超過単位数の調整"
                Else
                    .btn自費優先順位のクリア.Visible = False
                    .btn自費優先1.Visible = False
                    .btn自費優先2.Visible = False
                    .btn自費優先3.Visible = False
                End If

            End With

        End With
    End Sub

    Private Sub layout月間スケジュールリスト()
        With Me.クライアントForm.base月間_スケジュール
            .Visible = Not (Me.mView表示形式 = en.View表示形式.月間_リスト)

        End With
    End Sub

    Private Sub layout単位数情報_負担額情報グループ()
        Dim ud As en.View表示形式

        With Me.クライアントForm
            Select Case mView表示形式
                Case en.View表示形式.スケジュール週間, en.View表示形式.スケジュール月間, en.View表示形式.ビューなし
                    .tab一覧や単位数情報.Visible = True
                    Me.mGrp提供票View_単位数情報.Visible = False
                    Me.mGrp提供票View_負担額情報.Visible = False
                    Me.mGrp提供票View_ショート日数.Visible = False
                    layout介護のみ_医療のみトグルボタン()

                Case en.View表示形式.月間_リスト
                    .tab一覧や単位数情報.Visible = False
                    Me.mGrp提供票View_単位数情報.Visible = True
                    Me.mGrp提供票View_負担額情報.Visible = True
                    Me.mGrp提供票View_ショート日数.Visible = True
                    layout介護のみ_医療のみトグルボタン()

            End Select

            .grp医療訪問看護情報.Top = 610
            .grp医療訪問看護情報.Width = Me.mGrp提供票View_単位数情報.Width
            .grp医療訪問看護情報.Left = .cmb対象年月.Left


        End With

    End Sub

    Private Sub dispView週間(ByRef weekList As List(Of c表示用スケジュール_共通))
        With Me.クライアントForm
            Dim v As Myビュー_週間_スケジュール
            v = .My週間ビュー1
            .lst週間活動_提供回数.Refresh()

            v._My当月 = Me.m請求計算情報.請求年月_月初
            v._MyTop時間 = CInt(.lst週間活動_提供回数.VScrollBar1.Value / 2)
            v._MyTimeHeight = 17
            v._MyTimeWidth = 78

            v.LoadData(weekList)
            v._Myエラー月表示 = Me.m請求計算情報.Is保険証期限切れ
            v.Refresh()
            v = Nothing
        End With

    End Sub

    Private Sub dispView週間_計画書表示(ByRef keikakuWeekList As List(Of c表示用スケジュール_共通), ByRef katudoList() As String)

        With Me.クライアントForm
            Dim v As Myビュー_週間_スケジュール
            v = .My週間ビュー1

            v.LoadData_計画書(keikakuWeekList)
            v.Refresh()
            v = Nothing

            Dim g As MyGradSelectList
            g = Me.クライアントForm.lst週間活動_提供回数

            For i As Integer = 0 To 47
                g.List(i) = New cComboData(katudoList(i), i)
            Next
            g.Refresh()
            g = Nothing

            .pic計画活動_提供回数.Refresh()

        End With

    End Sub

    Private Sub dispView月間_ペアとなるプランまたは実績表示(ByRef iScheduleList As List(Of c表示用スケジュール_共通))
        iScheduleList.Sort(New cソート_月間_期間スケジュール)

        With Me.クライアントForm

            Dim v As Myビュー_月間_スケジュール
            v = .My月間_スケジュールビュー1
            v.LoadData_ペアとなるプランまたは実績(iScheduleList)
            v.Refresh()
            v = Nothing

            Dim v2 As Myビュー_月間_短期系_福祉用具
            v2 = .My月間_短期系_福祉用具ビュー1
            v2.LoadData_ペアとなるプランまたは実績(iScheduleList)
            v2.Refresh()
            v2 = Nothing

        End With
    End Sub

    Private Sub dispViewカレンダー(ByRef monthList As List(Of c表示用スケジュール_共通))
        Dim w, h As Integer
        With Me.クライアントForm


            '' ヘッダーは月間表示に合わせてしまう。
            h = 14


            w = 102


            With .Myビュー_月間_カレンダー1
                ._My当月 = m請求計算情報.請求年月_月初
                ._MyDayWidth = w
                ._MyDayHeight = h


                ' The first commit filtered with "not short-stay plan Or not short-stay plan-or-schedule", which
                ' every schedule meets, so the calendar gets the whole list.
                .LoadData(monthList.ToList)

                ._Myエラー月表示 = m請求計算情報.Is保険証期限切れ

                .Refresh()
            End With
        End With
    End Sub


    Private Sub dispView提供票(ByRef i請求計算後の提供票リスト As List(Of c請求_基本))

        With Me.クライアントForm

            With .Myビュー_提供票1
                .Visible = True
                .Width = 930
                .Height = 267
                ._My当月 = Me.m請求計算情報.請求年月_月初
                If Me.Isプラン Then
                Else

                End If
                ._Myエラー月表示 = Me.m請求計算情報.Is保険証期限切れ

                ._My医療訪問看護_背景色変更_開始日付1 = Me.m請求計算情報_医療.スケジュール表示用_指示期間開始日
                ._My医療訪問看護_背景色変更_終了日付1 = Me.m請求計算情報_医療.スケジュール表示用_指示期間終了日
                .Refresh()
            End With


        End With

    End Sub

    Private Sub dispView月間(ByRef monthList As List(Of c表示用スケジュール_共通))
        monthList.Sort(New cソート_月間_期間スケジュール)
        Dim w, h As Integer
        Dim t As Integer
        Dim v As Myビュー_月間_スケジュール
        Dim j0 As Integer
        Dim max As Integer
        Dim i As Integer
        With Me.クライアントForm

            ' ヘッダーは月間表示に合わせてしまう。
            h = 17

            w = 21

            ' 縦スクロール


            v = .My月間_スケジュールビュー1
            With v
                ._My当月 = Me.m請求計算情報.請求年月_月初
                ._MyTop時間 = Me.クライアントForm.lst週間活動_提供回数.VScrollBar1.Value
                ._MyTimeHeight = h
                ._MyDayWidth = w
                .LoadData(monthList)

                ._Myエラー月表示 = Me.m請求計算情報.Is保険証期限切れ

                ._My医療訪問看護_背景色変更_開始日付1 = Me.m請求計算情報_医療.スケジュール表示用_指示期間開始日
                ._My医療訪問看護_背景色変更_終了日付1 = Me.m請求計算情報_医療.スケジュール表示用_指示期間終了日
                .Refresh()
            End With

            With .lst月間_短期系_福祉用具
                .BeginUpdate()
                .ListClear()
                ._My行表示_無変化 = True
                max = 0
                max = Myビュー_月間_短期系_福祉用具.f_Make表示行決定List({monthList}).List.Length
                max = Math.Max(3, max)
                For i = 1 To max
                    .ListAdd(New cComboData(" ", ""))
                Next
                .EndUpadte()
                With .VScrollBar1
                    j0 = .Left
                    t = .Top

                    .Dock = DockStyle.None
                    .Left = 31
                    .Top = 16
                    .Height = 17 * 2 + 1

                    .Minimum = 0
                    .Value = 0

                    .Maximum = max - 1
                    .SmallChange = 1
                    .LargeChange = 2

                    .Enabled = max > .LargeChange


                End With
                .Refresh()
            End With

            dispView月間_短期系と福祉用具(monthList)
        End With
    End Sub

    Private Sub dispView月間_短期系と福祉用具(ByRef monthList As List(Of c表示用スケジュール_共通))
        Dim w, h As Integer
        Dim dt As Date
        Dim v As Myビュー_月間_短期系_福祉用具

        dt = fc.d日付関係.月初(mFirstCare_共通情報.Selected基準年月)


        '' ヘッダーは月間表示に合わせてしまう。
        h = 17


        w = 21

        With Me.クライアントForm

            v = .My月間_短期系_福祉用具ビュー1
            With v
                ._My当月 = m請求計算情報.請求年月_月初
                ._MyTop行 = Me.クライアントForm.lst月間_短期系_福祉用具.VScrollBar1.Value
                ._MyLineHeight = h
                ._MyDayWidth = w
                .LoadData(monthList)

                ._My医療訪問看護_背景色変更_開始日付1 = Me.m請求計算情報_医療.スケジュール表示用_指示期間開始日
                ._My医療訪問看護_背景色変更_終了日付1 = Me.m請求計算情報_医療.スケジュール表示用_指示期間終了日
                .Refresh()
            End With

        End With

    End Sub


    ''' <summary>
    ''' 1画面(1ページ)に表示している一覧を作成する
    ''' </summary>
    ''' <param name="monthList">月間データリスト</param>
    Private Sub dispList月間スケジュール(ByRef monthList As List(Of c月間DB_データ))
        monthList.Sort(New cソート_月間_値比較)

        Dim liList As New List(Of cComboData)
        make種類別_月間スケジュールリスト(monthList, liList)

        Dim cnt As Integer
        With Me.クライアントForm
            cnt = 0
            Dim li As cComboData
            For Each li In liList
                If li.内部キー <> "" Then cnt += 1
            Next

            .lbl月間スケジュール_件数.Text = String.Format("{0,3:###}件", cnt)
            .lbl月間スケジュール_単位数.Text = .単位数_利用分.Text


            With .lst種類別_月間スケジュール
                .ListClear()
                .BeginUpdate()
                Dim keikakuli As cComboData
                For Each keikakuli In liList
                    .ListAdd(keikakuli)
                Next
                .EndUpadte()
            End With

        End With


    End Sub


End Class
