' Partial schedule-screen code that paints two owner-drawn controls, the calendar-format button
' and the per-office unit-count list rows, and handles the row-level controls laid over that list.
' The painting routine reads one display row from m事業所別_表示用単位数リスト and uses it to set the overlay
' controls (priority, limit-benefit, out-of-management excess buttons and the done checkbox) for
' that visible position. The checkbox and limit-button handlers work backwards from a control to
' the same row using the list's top-row index plus the control's position. They write the change
' into the display row and into the matching unit record of the plan or actual list in m請求計算情報,
' then set IsUpdate. A confirmed limit change also reruns the billing calculation and refreshes
' the three schedule views.
Imports System.Runtime.InteropServices
Imports FCLib
Imports FCLib.ap

Partial Public Class c予定管理_スケジュール画面

    Inherits FirstCareV5.c画面_基本

#Region "メンバー"
    '優先ボタンのリスト
    Private m優先ボタン_List As MyButton()

    '制限給付値のリスト
    Private m制限給付ボタン_List As MyButton()

    '総合事業の管理外超過-独自定率定額のリスト
    Private m管理外超過_総合事業定率定額ボタン_List As MyButton()

    '実施チェックボックスのリスト
    Private m実施チェックボックス_List As CheckBox()

    ''' <summary>
    ''' Display rows for the unit list; painting indexes it by the combo item's 内部キー, while the
    ''' click and check handlers index it by the list's top-row index plus the control's position.
    ''' </summary>
    Private m事業所別_表示用単位数リスト As c表示用_事業所別単位数()
#End Region


    ''' <summary>
    ''' Paints the calendar-format button entirely in this handler and sets IsNoDisp, choosing a
    ''' flat grey face for focus, a white face with grey text for disabled, and a gradient face
    ''' otherwise.
    ''' </summary>
    Private Sub クライアントForm_btn表示形式_カレンダーPainting(ByVal sender As FirstCareV5.MyButton,
                                           ByVal g As System.Drawing.Graphics,
                                           ByVal Status As FCLib.en.ボタン_表示状態,
                                           ByRef IsNoDisp As Boolean,
                                           ByRef g3dList As Collection)

        Dim g3d As FCLib.g3D_Data
        Dim h% '高さ
        Dim w% '幅

        IsNoDisp = True

        ' Width and height are reduced by one so the bottom and right edge lines at w and h fall
        ' inside the control.
        w = sender.Width - 1
        h = sender.Height - 1
        g3d = New FCLib.g3D_Data
        g3d.Isグラデーション = True
        g3d.開始_暗影色 = Color.FromArgb(213, 218, 222)
        g3d.終了_明影色 = Color.FromArgb(228, 232, 235)
        g3d.文字色 = Color.Black
        g3d.文字列 = "カレンダー表示"

        If Status = FCLib.en.ボタン_表示状態.選択フォーカス Then
            g3d.Isグラデーション = False
            g3d.表面色 = Color.FromArgb(192, 192, 192)
            g3d.明影色 = Color.FromArgb(128, 128, 128)
            g3d.文字色 = Color.White
            ' The focused face is drawn over w + 1 by h + 1, the full control size, with no extra
            ' edge lines.
            fc.gグラフィック関係.draw3Dボタン(g, 0, 0, w + 1, h + 1, g3d)

        ElseIf Status = FCLib.en.ボタン_表示状態.使用不可 Then
            g3d.Isグラデーション = False
            g3d.表面色 = Color.White
            g3d.明影色 = Color.White
            g3d.暗影色 = Color.White
            g3d.文字色 = Color.FromArgb(200, 200, 200)
            fc.gグラフィック関係.draw3Dボタン(g, 0, 0, w + 1, h + 1, g3d)

            ' The disabled state still draws the dark bottom and right edges so the button keeps
            ' its outline on the white face.
            fc.gグラフィック関係.draw直線(g, 0, h, w, h, Color.FromArgb(106, 104, 105), 1)
            fc.gグラフィック関係.draw直線(g, w, 1, w, h, Color.FromArgb(106, 104, 105), 1)
        Else

            ' The normal face uses the reduced size, then a white frame and the dark bottom-right
            ' lines give it a raised look.
            fc.gグラフィック関係.draw3Dボタン(g, 0, 0, w, h, g3d)

            '枠線を描く
            fc.gグラフィック関係.draw四角形(g, 0, 0, w, h, Color.White, 1)

            fc.gグラフィック関係.draw直線(g, 0, h, w, h, Color.FromArgb(106, 104, 105), 1)
            fc.gグラフィック関係.draw直線(g, w, 1, w, h, Color.FromArgb(106, 104, 105), 1)

        End If


    End Sub
    ''' <summary>
    ''' Paints one row of the per-office unit list: a background by state, then, for a non-empty
    ''' key, the overlay controls for that row position and the text columns for service, office,
    ''' units and excess.
    ''' </summary>
    Private Sub dispListサービス種類_事業所別単位数リスト(ByVal sender As FirstCareV5.MyButton,
                                            ByVal g As System.Drawing.Graphics,
                                            ByVal Status As FCLib.en.ボタン_表示状態,
                                            ByRef cd As FCLib.cComboData,
                                            ByRef IsNoDisp As Boolean,
                                            ByRef g3dList As Collection)

        IsNoDisp = True
        Dim c As FCLib.cComboData = cd

        Dim fc色 As Color = Color.FromArgb(236, 240, 244)
        Dim fc色_extra As Color = Color.FromArgb(247, 249, 252)
        Dim g1色 As Color = Color.FromArgb(235, 235, 235)
        Dim g2色 As Color = Color.FromArgb(203, 203, 203)
        Dim fc色_選択 As Color = Color.FromArgb(192, 192, 192)

        ' 未使用 keeps the two-tone gradient, while focus, highlight and disabled make both colours
        ' the same, so the fill is flat; disabled keeps the default base colour.
        Select Case Status
            Case FCLib.en.ボタン_表示状態.未使用
            Case FCLib.en.ボタン_表示状態.選択フォーカス
                fc色 = fc色_選択
                fc色_extra = fc色
            Case FCLib.en.ボタン_表示状態.選択ハイライト
                fc色 = Color.FromArgb(225, 241, 253)
                fc色_extra = fc色
            Case FCLib.en.ボタン_表示状態.使用不可
                fc色 = fc色
                fc色_extra = fc色
        End Select

        ' The fill starts at y = 1 so the light top line and grey bottom line drawn next frame the
        ' row.
        fc.gグラフィック関係.draw四角形_グラデーション(g, 0, 1, sender.Width, sender.Height - 1, fc色, fc色_extra)
        fc.gグラフィック関係.draw直線(g, 0, sender.Height - 1, sender.Width, sender.Height - 1, g2色, 1)
        fc.gグラフィック関係.draw直線(g, 0, 0, sender.Width, 0, g1色, 1)


        Dim x, y As Integer
        Dim clr As Color = Color.Black
        y = 0
        x = 0

        ' An empty key leaves the row with only its background, no text and no change to the
        ' overlay controls.
        If c.内部キー <> "" Then

            'ボタンのインデックス
            Dim i事業所別単位数Index As Integer
            ' The row position comes from the digits after "MyButton" in the sender's name, made
            ' zero-based: "MyButton3" gives Mid from character 9, "3", then 3 − 1 = 2.
            i事業所別単位数Index = fc.ToInt(Mid(sender.Name, Len("MyButton") + 1), False) - 1

            ' The combo item's key is parsed as the index of the display row to draw.
            Dim lst事業所別_単位数 As c表示用_事業所別単位数 = m事業所別_表示用単位数リスト(fc.ToInt(c.内部キー, False))
            Dim 総合事業サービスコード As cデータ_登録情報_総合事業サービスコード = Nothing

            With lst事業所別_単位数

                '優先の訪問事業所か否かを表示する
                If (0 <= i事業所別単位数Index And i事業所別単位数Index < m優先ボタン_List.Length) Then

                    m優先ボタン_List(i事業所別単位数Index).Visible = False


                    '制限給付値 基本表示（後で条件により消す）
                    m制限給付ボタン_List(i事業所別単位数Index)._My文字列 = ""
                    ' The limit text is formatted with "##,##0", fixed to five half-width
                    ' characters, then trimmed and right-aligned; a null value leaves it empty.
                    If mAdo.isNullInt(.単位数_給付管理) = False Then
                        m制限給付ボタン_List(i事業所別単位数Index)._My文字列 = fc.s文字関係.To文字列_半角文字数桁固定(Format(.単位数_給付管理, "##,##0"), 5, True)
                    End If

                    m制限給付ボタン_List(i事業所別単位数Index)._My文字列 = Trim(m制限給付ボタン_List(i事業所別単位数Index)._My文字列)
                    m制限給付ボタン_List(i事業所別単位数Index)._My文字表示位置 = FCLib.en.文字列表示位置.右詰め


                    '管理外超過-独自定率定額 基本表示（後で条件により消す）
                    m管理外超過_総合事業定率定額ボタン_List(i事業所別単位数Index).Visible = False
                    m管理外超過_総合事業定率定額ボタン_List(i事業所別単位数Index)._My文字列 = ""

                    ' The tooltip is cleared on every paint and only set again below for an
                    ' independent-rate or fixed-amount service whose code was found.
                    Call クライアントForm.ToolTip1.SetToolTip(sender.PictureBox1, "")
                    クライアントForm.ToolTip1.ShowAlways = False


                    '27作業_Ver40対応
                    '総合事業-定率-定額サービス
                    If c請求_基本.is総合事業_独自定率サービス(.サービス種類) OrElse
                       c請求_基本.is総合事業_独自定額サービス(.サービス種類) Then

                        総合事業サービスコード = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(.証記載保険者番号, .適用開始年月, Mid(.サービス種類, 1, 2), .サービスコード)

                        ' For own-company clients the limit button is hidden; otherwise it shows
                        ' only when no service code was found or its limit category equals 3.
                        If m請求計算情報.保険証情報.Is自社の利用者 = True Then
                            m制限給付ボタン_List(i事業所別単位数Index).Visible = False
                        Else
                            '支給限度額区分が限度対象外の場合、制限給付ボタンは非表示にすること
                            If 総合事業サービスコード IsNot Nothing AndAlso fc.ToInt(総合事業サービスコード.支給限度額対象区分, False) <> 3 Then
                                m制限給付ボタン_List(i事業所別単位数Index).Visible = False
                            Else
                                m制限給付ボタン_List(i事業所別単位数Index).Visible = True

                            End If
                        End If

                        If 総合事業サービスコード IsNot Nothing Then

                            Dim str取込みサービス名称 As String = ""

                            ' The tooltip lists the joined type and item code, the trimmed name,
                            ' then the rate or user charge, and the limit-target label or "×" when
                            ' that label is empty.
                            str取込みサービス名称 &= 総合事業サービスコード.サービス種類コード + 総合事業サービスコード.サービス項目コード
                            str取込みサービス名称 &= System.Environment.NewLine
                            str取込みサービス名称 &= 総合事業サービスコード.サービス名称.Trim

                            If c請求_基本.is総合事業_独自定率サービス(.サービス種類) Then
                                str取込みサービス名称 &= System.Environment.NewLine & "給付率：" & 総合事業サービスコード.給付率_表示 & "%"
                            ElseIf c請求_基本.is総合事業_独自定額サービス(.サービス種類) Then
                                str取込みサービス名称 &= System.Environment.NewLine & "利用者負担額：" & 総合事業サービスコード.利用者負担額_表示
                            End If

                            str取込みサービス名称 &= System.Environment.NewLine & "支給限度額対象：" & IIf("" = 総合事業サービスコード.支給限度額対象区分_表示, "×", 総合事業サービスコード.支給限度額対象区分_表示).ToString

                            Call クライアントForm.ToolTip1.SetToolTip(sender.PictureBox1, str取込みサービス名称)
                            クライアントForm.ToolTip1.ShowAlways = True
                            クライアントForm.ToolTip1.AutoPopDelay = 50000

                        End If

                    Else
                        ' Other services hide the limit button for types "31" and "34" and for
                        ' own-company clients.
                        If .サービス種類 = "31" OrElse _
                            .サービス種類 = "34" OrElse _
                            m請求計算情報.保険証情報.Is自社の利用者 = True Then

                            m制限給付ボタン_List(i事業所別単位数Index).Visible = False

                        Else
                            m制限給付ボタン_List(i事業所別単位数Index).Visible = True
                        End If
                    End If
                    ' Refreshed so the new text and visibility set above appear at once.
                    Call m制限給付ボタン_List(i事業所別単位数Index).Refresh()

                    With m実施チェックボックス_List(i事業所別単位数Index)
                        ' The shown flag depends on mode: the done check in home-care-support
                        ' mode, otherwise the receipt check for the plan screen, otherwise the
                        ' service-confirmation check; the CheckedChanged handler writes back to
                        ' the same three fields.
                        Dim is実施 As Boolean = If(fc.Is居宅支援モード, lst事業所別_単位数.実施チェック, If(Me.Isプラン, lst事業所別_単位数.受取チェック, lst事業所別_単位数.サービス提供_実績確認))
                        ' Hidden before Checked changes so that the CheckedChanged handler, which
                        ' exits for an invisible box, does not write this repaint back to the unit
                        ' records or set IsUpdate. Hidden only then: hiding a shown box repaints
                        ' this list, which painted it again without end (a first user picked on
                        ' 月間個人実績 never left its start's DoEvents).
                        If .Checked <> is実施 Then .Visible = False
                        .Checked = is実施
                        ' The checkbox is shown only on the actual-results screen or in
                        ' service-provision mode, and brought to the front so it sits above the
                        ' painted row.
                        .Visible = Me.Is実績 = True OrElse fc.Isサービス提供モード = True
                        .BringToFront()
                    End With

                End If
                ' All four listed states draw the text columns; any other state leaves the row
                ' with only its background.
                Select Case Status
                    Case FCLib.en.ボタン_表示状態.未使用, _
                         FCLib.en.ボタン_表示状態.選択フォーカス, _
                         FCLib.en.ボタン_表示状態.選択ハイライト, _
                         FCLib.en.ボタン_表示状態.使用不可

                        y = 2
                        ' A 10×10 square in the service type's colour marks the row at x = 2
                        ' before the name at x = 14.
                        clr = PropIni_.SS_FaceColor(.サービス種類, FCLib.en.定義_透明度.不透明, False)
                        x = 2
                        Call fc.gグラフィック関係.draw四角形_塗りつぶし(g, x, y, x + 10, y + 10, clr, clr, 1)

                        clr = Color.Black
                        x = 14

                        ' Names containing "・随時" are drawn in three pieces: the part before "・" at
                        ' 14, the dot at 62 and "随時" at 72.
                        If InStr(.短縮_サービス種類名, "・随時") > 0 Then
                            Call fc.gグラフィック関係.draw文字列(g, x, y, fc.s文字関係.Mid_指定文字直前まで(.短縮_サービス種類名, "・"), clr)
                            x += 48
                            Call fc.gグラフィック関係.draw文字列(g, x, y, "・", clr)
                            x += 10
                            Call fc.gグラフィック関係.draw文字列(g, x, y, "随時", clr)
                        Else
                            Call fc.gグラフィック関係.draw文字列(g, x, y, .短縮_サービス種類名, clr)
                        End If


                        x = 100
                        Call fc.gグラフィック関係.draw文字列(g, x, y, .事業所番号, clr)

                        '事業所名称
                        x = 181
                        ' The office name is cut to 40 half-width characters, or 30 for
                        ' independent-rate and fixed-amount services so it ends before the service
                        ' code drawn at x = 380.
                        Dim s事業所 As String = fc.s文字関係.Mid_半角文字数指定(.事業所名, 40, True)

                        If c請求_基本.is総合事業_独自定率サービス(.サービス種類) OrElse
                           c請求_基本.is総合事業_独自定額サービス(.サービス種類) Then

                            s事業所 = fc.s文字関係.Mid_半角文字数指定(.事業所名, 30, True)

                        End If

                        ' The office chosen as priority for the provision sheet is drawn with
                        ' explicit font arguments to set it apart.
                        If m提供票_指定表示優先事業所_FK_事業所 = .FK_事業所番号 Then
                            Call fc.gグラフィック関係.draw文字列(g, x, y, s事業所, clr, "ＭＳ ゴシック", 9, True)
                        Else
                            Call fc.gグラフィック関係.draw文字列(g, x, y, s事業所, clr)
                        End If

                        '社会資源コード
                        If c請求_基本.is総合事業_独自定率サービス(.サービス種類) OrElse
                           c請求_基本.is総合事業_独自定額サービス(.サービス種類) Then

                            x = 380
                            Call fc.gグラフィック関係.draw文字列(g, x, y, .サービスコード, clr)

                        End If


                        '単位数
                        Dim iOffset% = 10
                        ' The unit column starts at 432 − 10 = 422, then moves 10 right, so the
                        ' first figure is drawn at 432.
                        x = 432 - iOffset

                        Dim sユニット数 As String = "      "
                        Dim color色_差比 As Color = Color.Black

                        x += 10


                        If Me.Is実績 Then
                            Dim i実績単位数 As Integer = 0

                            If Not m請求計算情報.DB単位数管理プラン_リスト Is Nothing Then
                                ' On the actual screen the plan unit list is searched for the
                                ' record matching this row, comparing only the first two
                                ' characters of its service type code; no match leaves 0.
                                For Each s管 As c単位数管理DB_データ In m請求計算情報.DB単位数管理プラン_リスト
                                    If c単位数管理DB_データ.isEqual単位数管理(s管.FK_サービス提供事業所番号, Mid(s管.サービス種類コード, 1, 2), s管.サービスコード, s管.適用開始年月, s管.証記載保険者番号,
                                                                        lst事業所別_単位数.FK_事業所番号, lst事業所別_単位数.サービス種類, lst事業所別_単位数.サービスコード, lst事業所別_単位数.適用開始年月, lst事業所別_単位数.証記載保険者番号) Then

                                        i実績単位数 = s管.訪通_当月単位数
                                        Exit For

                                    End If
                                Next
                            End If
                            ' Numbers are left-padded to six characters by prefixing six spaces
                            ' and keeping the rightmost six: 1234 becomes "1,234" then " 1,234"; a
                            ' figure longer than six characters keeps only its last six.
                            Call fc.gグラフィック関係.draw文字列(g, x, y, Microsoft.VisualBasic.Right("      " & String.Format("{0:##,##0}", i実績単位数), 6), clr)

                            Dim s差比 As String = "="

                            ' The sign compares the plan-list count with this row's count: plan
                            ' 1,000 against row 800 gives ">" and the row figure in green, and the
                            ' reverse gives "<" in red.
                            If i実績単位数 > lst事業所別_単位数.単位数_予定分または実績分 Then
                                s差比 = ">"
                                color色_差比 = Color.FromArgb(0, 128, 0)
                            ElseIf i実績単位数 < lst事業所別_単位数.単位数_予定分または実績分 Then
                                s差比 = "<"
                                color色_差比 = Color.FromArgb(192, 0, 0)
                            End If
                            x = 484 - iOffset
                            Call fc.gグラフィック関係.draw文字列(g, x, y, s差比, clr)

                            x = 490 - iOffset
                            Call fc.gグラフィック関係.draw文字列(g, x, y, Microsoft.VisualBasic.Right("      " & String.Format("{0:##,##0}", lst事業所別_単位数.単位数_予定分または実績分), 6), color色_差比)
                        Else
                            ' On the plan screen only the row's own count is drawn, in black, at
                            ' the same x the actual screen uses for the plan figure.
                            Call fc.gグラフィック関係.draw文字列(g, x, y, Microsoft.VisualBasic.Right("      " & String.Format("{0:##,##0}", lst事業所別_単位数.単位数_予定分または実績分), 6), color色_差比)
                        End If

                        '国保請求
                        ' 26CP
                        If (c請求_基本.is総合事業_独自定率サービス(.サービス種類) OrElse
                            c請求_基本.is総合事業_独自定額サービス(.サービス種類)) AndAlso
                           (総合事業サービスコード Is Nothing OrElse fc.ToInt(総合事業サービスコード.支給限度額対象区分, False) <> 3) Then

                            m管理外超過_総合事業定率定額ボタン_List(i事業所別単位数Index).Visible = True
                            m管理外超過_総合事業定率定額ボタン_List(i事業所別単位数Index)._My文字列 = String.Format("{0:##,##0}", lst事業所別_単位数.単位数_国保請求)

                        Else

                            x = 544 - iOffset

                            Call fc.gグラフィック関係.draw文字列(g, x, y, Microsoft.VisualBasic.Right("      " & String.Format("{0:##,##0}", lst事業所別_単位数.単位数_国保請求), 6), clr)

                            If mAdo.isNullInt(lst事業所別_単位数.単位数_給付管理) = False Then
                                ' The benefit-management column stays six spaces when that value
                                ' is null.
                                sユニット数 = Microsoft.VisualBasic.Right("      " & String.Format("{0,6:##,##0}", lst事業所別_単位数.単位数_給付管理), 6)
                            End If
                            x = 596 - iOffset

                            Call fc.gグラフィック関係.draw文字列(g, x, y, sユニット数, clr)

                        End If

                        '超過
                        x = 626

                        ' The excess column shows the over-limit units less the part that is
                        ' outside the limit: 150 − 30 = 120, drawn red with the explicit font
                        ' arguments because it is above zero.
                        Dim i超過 As Integer = lst事業所別_単位数.単位数_超過分 - lst事業所別_単位数.単位数_超過分_限度対象外

                        If c請求_基本.is総合事業_独自定率サービス(.サービス種類) OrElse
                           c請求_基本.is総合事業_独自定額サービス(.サービス種類) Then
                            ' For independent-rate and fixed-amount rows this column is drawn only
                            ' when a code was found and its limit category is 3.
                            If (総合事業サービスコード Is Nothing OrElse fc.ToInt(総合事業サービスコード.支給限度額対象区分, False) <> 3) Then

                            Else

                                If i超過 > 0 Then
                                    clr = Color.FromArgb(192, 0, 0)
                                    Call fc.gグラフィック関係.draw文字列(g, x, y, Microsoft.VisualBasic.Right("      " & String.Format("{0:##,##0}", i超過), 6), clr, "ＭＳ ゴシック", 9, True)
                                Else
                                    Call fc.gグラフィック関係.draw文字列(g, x, y, Microsoft.VisualBasic.Right("      " & String.Format("{0:##,##0}", i超過), 6), clr)
                                End If
                            End If

                        Else

                            If i超過 > 0 Then
                                clr = Color.FromArgb(192, 0, 0)
                                Call fc.gグラフィック関係.draw文字列(g, x, y, Microsoft.VisualBasic.Right("      " & String.Format("{0:##,##0}", i超過), 6), clr, "ＭＳ ゴシック", 9, True)
                            Else
                                Call fc.gグラフィック関係.draw文字列(g, x, y, Microsoft.VisualBasic.Right("      " & String.Format("{0:##,##0}", i超過), 6), clr)
                            End If
                        End If

                        x = 665
                        ' The next column shows only the outside-the-limit units in angle
                        ' brackets, for example 45 as "  <45>".
                        i超過 = lst事業所別_単位数.単位数_超過分_限度対象外

                        If c請求_基本.is総合事業_独自定率サービス(.サービス種類) OrElse
                           c請求_基本.is総合事業_独自定額サービス(.サービス種類) Then
                            ' This condition is the exact opposite of the one for the previous
                            ' column, so an independent-rate or fixed-amount row shows one of the
                            ' two excess columns, while other rows show both.
                            If (総合事業サービスコード IsNot Nothing AndAlso fc.ToInt(総合事業サービスコード.支給限度額対象区分, False) = 3) Then
                            Else

                                If i超過 > 0 Then
                                    clr = Color.FromArgb(192, 0, 0)
                                    Call fc.gグラフィック関係.draw文字列(g, x, y, Microsoft.VisualBasic.Right("      " & String.Format("<{0:###0}>", i超過), 6), clr, "ＭＳ ゴシック", 9, False)
                                Else
                                    Call fc.gグラフィック関係.draw文字列(g, x, y, Microsoft.VisualBasic.Right("      " & String.Format("<{0:###0}>", i超過), 6), clr)
                                End If

                            End If

                        Else

                            If i超過 > 0 Then
                                clr = Color.FromArgb(192, 0, 0)
                                Call fc.gグラフィック関係.draw文字列(g, x, y, Microsoft.VisualBasic.Right("      " & String.Format("<{0:###0}>", i超過), 6), clr, "ＭＳ ゴシック", 9, False)
                            Else
                                Call fc.gグラフィック関係.draw文字列(g, x, y, Microsoft.VisualBasic.Right("      " & String.Format("<{0:###0}>", i超過), 6), clr)
                            End If
                        End If

                End Select
            End With
        End If

    End Sub
    ''' <summary>
    ''' The list's paint event handler, passing every argument unchanged to the row-painting
    ''' routine.
    ''' </summary>
    Private Sub クライアントForm_事業所別単位数リストPainting(ByVal sender As FirstCareV5.MyButton,
                                                      ByVal g As System.Drawing.Graphics,
                                                      ByVal Status As FCLib.en.ボタン_表示状態,
                                                      ByRef cd As FCLib.cComboData,
                                                      ByRef IsNoDisp As Boolean,
                                                      ByRef g3dList As Collection)

        Call dispListサービス種類_事業所別単位数リスト(sender, g, Status, cd, IsNoDisp, g3dList)

    End Sub

    ''' <summary>
    ''' Sets the provision-sheet view's actual-count display from the checkbox, repaints it and
    ''' stores the choice in the settings file so it is restored next time.
    ''' </summary>
    Private Sub クライアントForm_chk実績回数を表示_CheckedChanged(ByVal sender As Object,
                                                   ByVal e As EventArgs)
        With クライアントForm.Myビュー_提供票1
            .Is実回数の表示 = DirectCast(sender, CheckBox).Checked
            .Refresh()
            '初期設定保存
            PropIni.Is提供票画面の実績回数の表示 = .Is実回数の表示
        End With

    End Sub

    ''' <summary>
    ''' Writes a done-checkbox change into the matching display row and unit record for the current
    ''' mode, then marks the screen as updated.
    ''' </summary>
    Private Sub クライアントForm_chk実施チェック_CheckedChanged(ByVal sender As Object,
                                             ByVal e As EventArgs)
        Dim chk_実施 As CheckBox = sender
        ' Invisible boxes are ignored; the painting routine hides a box before changing its
        ' Checked value so that repaint does not count as a user edit.
        If chk_実施.Visible = False Then
            Exit Sub
        End If

        Dim i事業所_単位数List用 As Integer
        Dim i事業所別_単位数Index As Integer
        Dim i事業所_単位数Index As Integer
        ' The box's position is found by identity in the array; the scan continues after a match,
        ' but only one element equals the sender.
        For i事業所別_単位数Index = 0 To Me.m実施チェックボックス_List.Length - 1
            'チェックボックスはグループ化されているものではないので
            'ハンドラが実行されている場合は、一覧の中から、ボタンに該当するシーケンシャル番号の件番を
            '単位数一覧の配列参照インデックスとして割り当てる事で
            'indexを特定する
            If chk_実施.Equals(Me.m実施チェックボックス_List(i事業所別_単位数Index)) = True Then
                i事業所_単位数List用 = クライアントForm.lst事業所別_単位数._My行頭Index

                ' Row index is the list's top row plus the box position: top row 5 and box 2 give
                ' display row 7.
                i事業所_単位数Index = i事業所_単位数List用 + i事業所別_単位数Index
                If 0 <= i事業所_単位数Index And i事業所_単位数Index < Me.m事業所別_表示用単位数リスト.Length Then
                    With Me.m請求計算情報

                        Dim 月単位情報 As c請求_月単位情報 = .DB月単位情報_プラン
                        Dim 単位数リスト As List(Of c単位数管理DB_データ) = .DB単位数管理プラン_リスト
                        ' The actual screen updates the actual unit list, the plan screen the plan
                        ' list.
                        If Me.Is実績 = True Then
                            単位数リスト = .DB単位数管理実績_リスト
                            月単位情報 = .DB月単位情報_実績
                        End If

                        For Each 単位数DB単位 As c単位数管理DB_データ In 単位数リスト

                            With 単位数DB単位
                                ' Records match on all five keys, here with the full service type
                                ' code rather than its first two characters.
                                If c単位数管理DB_データ.isEqual単位数管理(.FK_サービス提供事業所番号, .サービス種類コード, .サービスコード, .適用開始年月, .証記載保険者番号,
                                                              Me.m事業所別_表示用単位数リスト(i事業所_単位数Index).FK_事業所番号, Me.m事業所別_表示用単位数リスト(i事業所_単位数Index).サービス種類, Me.m事業所別_表示用単位数リスト(i事業所_単位数Index).サービスコード, Me.m事業所別_表示用単位数リスト(i事業所_単位数Index).適用開始年月, Me.m事業所別_表示用単位数リスト(i事業所_単位数Index).証記載保険者番号) Then


                                    '実施チェック
                                    If fc.Is居宅支援モード Then
                                        Me.m事業所別_表示用単位数リスト(i事業所_単位数Index).実施チェック = chk_実施.Checked
                                        ' The record stores "1" for checked and an empty string
                                        ' for unchecked, in the field chosen by the same mode
                                        ' rules the painting uses.
                                        .実績回収 = IIf(chk_実施.Checked, "1", "")
                                    Else
                                        If Me.Isプラン Then
                                            Me.m事業所別_表示用単位数リスト(i事業所_単位数Index).受取チェック = chk_実施.Checked
                                            .プラン受取 = IIf(chk_実施.Checked, "1", "")
                                        Else
                                            Me.m事業所別_表示用単位数リスト(i事業所_単位数Index).サービス提供_実績確認 = chk_実施.Checked
                                            .サービス提供_実績回収 = IIf(chk_実施.Checked, "1", "")
                                        End If
                                    End If
                                    ' Set only when a matching record was found, after which the
                                    ' inner search stops.
                                    Me.IsUpdate = True

                                    Exit For
                                End If
                            End With
                        Next
                    End With
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Opens the limit-benefit dialog for the clicked row's unit record, stores the entered limit
    ''' and self-pay units, updates the display row and button text, and on confirmation reruns the
    ''' billing calculation.
    ''' </summary>
    Private Sub クライアントForm_btn制限給付_ボタン_Click(ByVal sender As Object,
                                                   ByVal e As System.EventArgs)
        Dim btn As MyButton = sender

        Dim i事業所_単位数Index As Integer
        Dim i事業所_単位数List用 As Integer
        Dim B_IsNeed計算 As Boolean = False
        ' The row index is the list's top row plus the number after "btn制限給付" minus one: top row
        ' 10 and "btn制限給付2" give 10 + 2 − 1 = 11.
        i事業所_単位数List用 = クライアントForm.lst事業所別_単位数._My行頭Index


        'ボタンのオーナーとボタン名称部分のシーケンシャル番号を取得し、
        'ボタン名称から直接取得する事で
        'indexを特定する
        i事業所_単位数Index = i事業所_単位数List用 + fc.ToInt(Mid(btn.Name, Len("btn制限給付") + 1), False) - 1

        If 0 <= i事業所_単位数Index And i事業所_単位数Index < Me.m事業所別_表示用単位数リスト.Length Then

            With Me.m請求計算情報

                Dim 月単位情報 As c請求_月単位情報 = .DB月単位情報_プラン
                Dim 単位数リスト As List(Of c単位数管理DB_データ) = .DB単位数管理プラン_リスト
                If Me.Is実績 = True Then
                    月単位情報 = .DB月単位情報_実績
                    単位数リスト = .DB単位数管理実績_リスト
                End If

                For Each 単位数DB単位 As c単位数管理DB_データ In 単位数リスト
                    With 単位数DB単位
                        If 単位数DB単位.isEqualスケジュール(Me.m事業所別_表示用単位数リスト(i事業所_単位数Index).FK_事業所番号, Me.m事業所別_表示用単位数リスト(i事業所_単位数Index).サービス種類, Me.m事業所別_表示用単位数リスト(i事業所_単位数Index).サービスコード, Me.m事業所別_表示用単位数リスト(i事業所_単位数Index).適用開始年月, Me.m事業所別_表示用単位数リスト(i事業所_単位数Index).証記載保険者番号) Then

                            ' The area limit is read before the dialog opens, for plan or actual
                            ' as judged from the screen, and is only shown for reference.
                            Dim 区分支給限度額 As Integer = Me.m請求計算情報.get請求計算用_区分支給限度額(Me.プランまたは実績_画面から判定)

                            Using dlg制限給付値の設定 As New dlg制限給付値の設定
                            With dlg制限給付値の設定

                                ' Ordinary services keep the limit per service type in the month
                                ' information, while independent-rate and fixed-amount services
                                ' keep it on the unit record itself.
                                If c請求_基本.is総合事業_独自定率サービス(単位数DB単位.サービス種類コード) = False AndAlso
                                    c請求_基本.is総合事業_独自定額サービス(単位数DB単位.サービス種類コード) = False Then

                                    .Dlg制限給付値_当月単位数 = 単位数DB単位.訪通_当月単位数
                                    .Dlg区分支給限度 = 区分支給限度額
                                    .Dlg限度内単位数 = 単位数DB単位.単位数_支給限度内単位数
                                    .Dlg制限給付値_制限給付単位数 = 月単位情報.サービス種類別_制限給付値(単位数DB単位.サービス種類コード)
                                    .Dlg限度額基準外_単位数 = 単位数DB単位.単位数_特地加算や療養指導など + 単位数DB単位.単位数_限度対象外_超過分
                                    .ShowDialog(Run.メインフレームForm)

                                    ' Cancel leaves through Exit Sub, so nothing is stored, no
                                    ' recalculation runs and the Using block still disposes the
                                    ' dialog.
                                    If .DialogResult = Windows.Forms.DialogResult.Cancel Then
                                        Exit Sub
                                    End If

                                    月単位情報.サービス種類別_制限給付値(単位数DB単位.サービス種類コード) = .Dlg制限給付値_制限給付単位数
                                    単位数DB単位.自費分振分け単位数 = .Dlg制限給付値_自費分単位数


                                    Dim sユ制限単位_数 As String = ""
                                    ' The display row is found again by the record's five keys so
                                    ' its figures stay in step with what was just stored.
                                    Dim ユニット数 As c表示用_事業所別単位数 = c表示用_事業所別単位数.Find(Me.m事業所別_表示用単位数リスト, 単位数DB単位.FK_サービス提供事業所番号, 単位数DB単位.サービス種類コード, 単位数DB単位.サービスコード, 単位数DB単位.適用開始年月, 単位数DB単位.証記載保険者番号)
                                    If ユニット数 Is Nothing = False Then
                                        B_IsNeed計算 = True

                                        ユニット数.単位数_給付管理 = 月単位情報.サービス種類別_制限給付値(単位数DB単位.サービス種類コード)
                                        ユニット数.単位数_超過分 = 単位数DB単位.自費分振分け単位数
                                        If mAdo.isNullInt(ユニット数.単位数_給付管理) = False Then
                                            ' The button text uses "##,###", so 1500 is shown as
                                            ' "1,500"; a null benefit figure leaves it empty.
                                            sユ制限単位_数 = Format(ユニット数.単位数_給付管理, "##,###")
                                        End If
                                    Else
                                        sユ制限単位_数 = ""
                                    End If



                                    btn._My文字表示位置 = en.文字列表示位置.右詰め
                                    btn._My文字列 = sユ制限単位_数

                                Else

                                    '総合事業-独自定率定額サービス


                                    .Dlg制限給付値_当月単位数 = 単位数DB単位.訪通_当月単位数
                                    .Dlg区分支給限度 = 区分支給限度額
                                    .Dlg限度内単位数 = 単位数DB単位.単位数_支給限度内単位数
                                    .Dlg制限給付値_制限給付単位数 = 単位数DB単位.制限給付値
                                    .Dlg限度額基準外_単位数 = 単位数DB単位.単位数_特地加算や療養指導など + 単位数DB単位.単位数_限度対象外_超過分
                                    .ShowDialog(Run.メインフレームForm)

                                    If .DialogResult = Windows.Forms.DialogResult.Cancel Then
                                        Exit Sub
                                    End If

                                    単位数DB単位.制限給付値 = .Dlg制限給付値_制限給付単位数
                                    単位数DB単位.自費分振分け単位数 = .Dlg制限給付値_自費分単位数


                                    Dim sユ制限単位_数 As String = ""
                                    Dim ユニット数 As c表示用_事業所別単位数 = c表示用_事業所別単位数.Find(Me.m事業所別_表示用単位数リスト, 単位数DB単位.FK_サービス提供事業所番号, 単位数DB単位.サービス種類コード, 単位数DB単位.サービスコード, 単位数DB単位.適用開始年月, 単位数DB単位.証記載保険者番号)
                                    If ユニット数 Is Nothing = False Then
                                        B_IsNeed計算 = True

                                        ユニット数.単位数_超過分 = 単位数DB単位.自費分振分け単位数
                                        If mAdo.isNullInt(ユニット数.単位数_給付管理) = False Then
                                            sユ制限単位_数 = Format(ユニット数.単位数_給付管理, "##,###")
                                        End If
                                    Else
                                        sユ制限単位_数 = ""
                                    End If


                                    btn._My文字表示位置 = FCLib.en.文字列表示位置.右詰め
                                    btn._My文字列 = sユ制限単位_数

                                End If

                            End With
                            End Using
                            ' Only the first matching record is edited; the button is repainted
                            ' with its new text before the search stops.
                            Call btn.Refresh()
                            Exit For
                        End If
                    End With
                Next

            End With

        End If


        ' The need-calculation flag is chosen by the plan screen flag, then the calculation runs
        ' and the provision sheet, monthly schedule and short-term or welfare-equipment views are
        ' repainted.
        If B_IsNeed計算 = True Then
            If Me.Isプラン Then
                Me.mIsNeed請求計算_プラン = True
            Else
                Me.mIsNeed請求計算_実績 = True
            End If
            Call calc請求計算(True)
            With Me.クライアントForm
                Call .Myビュー_提供票1.Refresh()
                Call .My月間_スケジュールビュー1.Refresh()
                Call .My月間_短期系_福祉用具ビュー1.Refresh()
            End With

            ' Set only when a display row was updated, so a click with no matching row leaves the
            ' screen unchanged.
            Me.IsUpdate = True
        End If

    End Sub

End Class
