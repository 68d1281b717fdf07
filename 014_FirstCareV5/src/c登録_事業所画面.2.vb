' Code-behind helpers for the business-office registration screen that enable, disable, relabel
' and re-check radio buttons on the client form. Their input is a facility-category code and, for
' some helpers, a staffing-category code, and only the first character of each code is used.
' Paired 23/26 and 2A/2B helpers apply the same rule to a regular control set and to a parallel
' 介護予防 control set. When a choice becomes unavailable, most helpers move the selection to a
' default button, so a disabled group never keeps a hidden choice. The staffing helpers first
' reset their three buttons and then rebuild them from the codes.
Imports FirstCareV5.cファイルパス
Imports System.Net.Http
Imports Newtonsoft.Json
Imports System.Security.Cryptography.X509Certificates
Imports FirstCareV5.Properties
Partial Public Class c登録_事業所画面
    Inherits c画面_基本
    ''' <summary>
    ''' Every helper reaches its controls through this field inside a With block, so it must already
    ''' hold the form before any show method runs.
    ''' </summary>
    Private WithEvents クライアントForm As f登録_事業所画面

#Region "初期表示処理"
#Region "個別表示対応"

    ''' <summary>
    ''' Sets which staffing-shortage reduction buttons can be chosen. All six buttons are re-enabled
    ''' first, so each call starts from the same state. A rule then disables a subset for certain
    ''' facility and staffing pairs. For example, facility "A" with staffing "3" matches no inner
    ''' rule and leaves all six enabled. Facility "1" with staffing "3" disables every button except
    ''' 1なし and b届有.
    ''' </summary>
    Private Sub show短期医療26_職員欠員(ByVal i施設区分 As String, ByVal i人員区分 As String)
        Dim w施設区分 As String = Mid(i施設区分, 1, 1)
        Dim w人員区分 As String = Mid(i人員区分, 1, 1)
        ' This returns before the re-enable step, so an empty code leaves the buttons as the
        ' previous call left them.
        If "" = w施設区分 OrElse "" = w人員区分 Then Exit Sub

        With Me.クライアントForm

            .radio介護予防短期医療_減算_2医師.Enabled = True
            .radio介護予防短期医療_減算_3看護.Enabled = True
            .radio介護予防短期医療_減算_4介護.Enabled = True
            .radio介護予防短期医療_減算_a正看.Enabled = True
            .radio介護予防短期医療_減算_b届有.Enabled = True
            .radio介護予防短期医療_減算_c届無.Enabled = True

            If "1" = w施設区分 OrElse "A" = w施設区分 Then
                ' The staffing "3" case applies only to facility "1", even though facility "A"
                ' also reaches this branch.
                If "2" = w人員区分 OrElse ("1" = w施設区分 AndAlso "3" = w人員区分) Then
                    .radio介護予防短期医療_減算_2医師.Enabled = False
                    .radio介護予防短期医療_減算_3看護.Enabled = False
                    .radio介護予防短期医療_減算_4介護.Enabled = False
                    .radio介護予防短期医療_減算_a正看.Enabled = False
                    .radio介護予防短期医療_減算_c届無.Enabled = False
                    ' Both branches move the selection to 1なし when the checked button has just
                    ' been disabled. A checked b届有 stays as it is because it remains enabled.
                    If .radio介護予防短期医療_減算_2医師.Checked OrElse _
                        .radio介護予防短期医療_減算_3看護.Checked OrElse _
                        .radio介護予防短期医療_減算_4介護.Checked OrElse _
                        .radio介護予防短期医療_減算_a正看.Checked Then
                        .radio介護予防短期医療_減算_1なし.Checked = True
                    ElseIf .radio介護予防短期医療_減算_c届無.Checked Then
                        .radio介護予防短期医療_減算_1なし.Checked = True
                    End If
                End If
            ElseIf "3" = w施設区分 Then
                ' For facility "3", staffing "6" or "7" gets the same restriction as the facility
                ' "1"/"A" case above.
                If "6" = w人員区分 OrElse "7" = w人員区分 Then
                    .radio介護予防短期医療_減算_2医師.Enabled = False
                    .radio介護予防短期医療_減算_3看護.Enabled = False
                    .radio介護予防短期医療_減算_4介護.Enabled = False
                    .radio介護予防短期医療_減算_a正看.Enabled = False
                    .radio介護予防短期医療_減算_c届無.Enabled = False
                    If .radio介護予防短期医療_減算_2医師.Checked OrElse _
                        .radio介護予防短期医療_減算_3看護.Checked OrElse _
                        .radio介護予防短期医療_減算_4介護.Checked OrElse _
                        .radio介護予防短期医療_減算_a正看.Checked Then
                        .radio介護予防短期医療_減算_1なし.Checked = True
                    ElseIf .radio介護予防短期医療_減算_c届無.Checked Then
                        .radio介護予防短期医療_減算_1なし.Checked = True
                    End If
                End If
            ElseIf "2" = w施設区分 OrElse "7" = w施設区分 Then
                ' For facility "2" or "7", the choice is fixed to 1なし, and b届有 is disabled here
                ' too.
                .radio介護予防短期医療_減算_1なし.Checked = True
                .radio介護予防短期医療_減算_2医師.Enabled = False
                .radio介護予防短期医療_減算_3看護.Enabled = False
                .radio介護予防短期医療_減算_4介護.Enabled = False
                .radio介護予防短期医療_減算_a正看.Enabled = False
                .radio介護予防短期医療_減算_b届有.Enabled = False
                .radio介護予防短期医療_減算_c届無.Enabled = False
            End If
            If "2" = w施設区分 OrElse "7" = w施設区分 Then
                .radio介護予防短期医療_減算_1なし.Checked = True
            End If
        End With
    End Sub

    ' 夜勤を行う看護職員または介護職員の員数の基準 
    ''' <summary>
    ''' 夜間勤務条件基準外
    ''' </summary>
    ''' <param name="i施設区分">施設区分</param>
    Private Sub show短期医療23_夜間勤務条件基準外(ByVal i施設区分 As String)
        ' 短期入所生活介護の場合
        ' 短期入所療養介護の指定病院または診療所の場合
        Dim w施設区分 As String = Mid(i施設区分, 1, 1)
        ' The whole group is switched through the container of the 基準型 button. For facility codes
        ' other than 1, 6, A and C, the group is disabled and 基準型 is checked. An empty code takes
        ' that branch as well.
        With Me.クライアントForm
            If "1" = w施設区分 OrElse "6" = w施設区分 OrElse _
                "A" = w施設区分 OrElse "C" = w施設区分 Then
                .radio短期医療_夜間勤務条件_基準型.Parent.Enabled = True
            Else
                .radio短期医療_夜間勤務条件_基準型.Parent.Enabled = False
                .radio短期医療_夜間勤務条件_基準型.Checked = True
            End If
        End With
    End Sub

    ' 夜勤を行う看護職員または介護職員の員数の基準(介護予防）
    ''' <summary>
    ''' 夜間勤務条件基準外(介護予防）
    ''' </summary>
    ''' <param name="i施設区分">施設区分</param>
    Private Sub show短期医療26_夜間勤務条件基準外(ByVal i施設区分 As String)
        ' 介護予防短期入所生活介護の場合
        ' 介護予防短期入所療養介護の指定病院又は診療所の場合
        Dim w施設区分 As String = Mid(i施設区分, 1, 1)
        ' This uses the same four-code rule as the regular version, applied to the 介護予防
        ' night-shift controls.
        With Me.クライアントForm
            If "1" = w施設区分 OrElse "6" = w施設区分 OrElse _
                "A" = w施設区分 OrElse "C" = w施設区分 Then
                .radio介護予防短期医療_夜間勤務条件_基準型.Parent.Enabled = True
            Else
                .radio介護予防短期医療_夜間勤務条件_基準型.Parent.Enabled = False
                .radio介護予防短期医療_夜間勤務条件_基準型.Checked = True
            End If
        End With
    End Sub

    ' 療養環境の基準 ※令和6年改定対応
    Private Sub show短期医療23_療養環境基準(ByVal i施設区分 As String)
        ' 特養以外は非表示・グレー
        Dim w施設区分 As String = Mid(i施設区分, 1, 1)
        ' The three care-environment buttons are switched one by one instead of through their
        ' container. The six listed codes enable all three. Any other code disables them and
        ' unchecks whichever is checked, which leaves the group with no selection rather than a
        ' default. For example, facility "4" ends with all three disabled and unchecked.
        With Me.クライアントForm
            If "1" = w施設区分 OrElse "6" = w施設区分 OrElse _
                "A" = w施設区分 OrElse _
                "2" = w施設区分 OrElse "7" = w施設区分 OrElse _
                "C" = w施設区分 Then
                .radio短期医療_療養環境_1.Enabled = True
                .radio短期医療_療養環境_2.Enabled = True
                .radio短期医療_療養環境_3.Enabled = True
            Else
                .radio短期医療_療養環境_1.Enabled = False
                If .radio短期医療_療養環境_1.Checked Then .radio短期医療_療養環境_1.Checked = False
                .radio短期医療_療養環境_2.Enabled = False
                If .radio短期医療_療養環境_2.Checked Then .radio短期医療_療養環境_2.Checked = False
                .radio短期医療_療養環境_3.Enabled = False
                If .radio短期医療_療養環境_3.Checked Then .radio短期医療_療養環境_3.Checked = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' This mirrors the regular care-environment rule on the 介護予防 buttons: six codes enable them,
    ''' and any other code disables them and clears the selection.
    ''' </summary>
    Private Sub show短期医療26_療養環境基準(ByVal i施設区分 As String)
        ' 特養以外は非表示・グレー
        Dim w施設区分 As String = Mid(i施設区分, 1, 1)
        With Me.クライアントForm
            If "1" = w施設区分 OrElse "6" = w施設区分 OrElse _
                "A" = w施設区分 OrElse _
                "2" = w施設区分 OrElse "7" = w施設区分 OrElse _
                "C" = w施設区分 Then
                .radio介護予防短期医療_療養環境_1.Enabled = True
                .radio介護予防短期医療_療養環境_2.Enabled = True
                .radio介護予防短期医療_療養環境_3.Enabled = True
            Else
                .radio介護予防短期医療_療養環境_1.Enabled = False
                If .radio介護予防短期医療_療養環境_1.Checked Then .radio介護予防短期医療_療養環境_1.Checked = False
                .radio介護予防短期医療_療養環境_2.Enabled = False
                If .radio介護予防短期医療_療養環境_2.Checked Then .radio介護予防短期医療_療養環境_2.Checked = False
                .radio介護予防短期医療_療養環境_3.Enabled = False
                If .radio介護予防短期医療_療養環境_3.Checked Then .radio介護予防短期医療_療養環境_3.Checked = False
            End If
        End With
    End Sub

    ' 医師の配置基準
    Private Sub show短期医療23_医師の配置基準(ByVal i施設区分 As String)
        ' 特養は非表示・グレー
        Dim w施設区分 As String = Mid(i施設区分, 1, 1)
        ' For doctor placement, the enabled codes are the same four as the night-shift rule. Other
        ' codes disable the container and force button 1.
        With Me.クライアントForm
            If "1" = w施設区分 OrElse "6" = w施設区分 OrElse _
                "A" = w施設区分 OrElse "C" = w施設区分 Then
                .radio短期医療_医師の配置_1.Parent.Enabled = True
            Else
                .radio短期医療_医師の配置_1.Parent.Enabled = False
                .radio短期医療_医師の配置_1.Checked = True
            End If
        End With
    End Sub

    ' 医師の配置基準(介護予防）
    Private Sub show短期医療26_医師の配置基準(ByVal i施設区分 As String)
        ' 特養は非表示・グレー
        Dim w施設区分 As String = Mid(i施設区分, 1, 1)
        ' This is the 介護予防 counterpart: codes 1, 6, A and C enable the group, and anything else
        ' disables it with button 1 checked.
        With Me.クライアントForm
            If "1" = w施設区分 OrElse "6" = w施設区分 OrElse _
                "A" = w施設区分 OrElse "C" = w施設区分 Then
                .radio介護予防短期医療_医師の配置_1.Parent.Enabled = True
            Else
                .radio介護予防短期医療_医師の配置_1.Parent.Enabled = False
                .radio介護予防短期医療_医師の配置_1.Checked = True
            End If
        End With
    End Sub

    ' 食堂の有無
    Private Sub show短期医療23_食堂の有無(ByVal i施設区分 As String)
        ' 短期入所生活介護のみ表示・OK
        Dim w施設区分 As String = Mid(i施設区分, 1, 1)
        ' Only codes "2" and "7" enable the dining-room group. Any other code, "1" for instance,
        ' disables it and checks button 1.
        With Me.クライアントForm
            If "2" = w施設区分 OrElse "7" = w施設区分 Then
                .radio短期医療_食堂の有無_1.Parent.Enabled = True
            Else
                .radio短期医療_食堂の有無_1.Parent.Enabled = False
                .radio短期医療_食堂の有無_1.Checked = True
            End If
        End With
    End Sub

    ' 食堂の有無(介護予防）
    Private Sub show短期医療26_食堂の有無(ByVal i施設区分 As String)
        ' 短期入所生活介護のみ表示・OK
        Dim w施設区分 As String = Mid(i施設区分, 1, 1)
        ' This is the same 2/7 rule applied to the 介護予防 dining-room controls.
        With Me.クライアントForm
            If "2" = w施設区分 OrElse "7" = w施設区分 Then
                .radio介護予防短期医療_食堂の有無_1.Parent.Enabled = True
            Else
                .radio介護予防短期医療_食堂の有無_1.Parent.Enabled = False
                .radio介護予防短期医療_食堂の有無_1.Checked = True
            End If
        End With
    End Sub


    ' 認知症専門ケア加算
    Private Sub show短期医療23_認知症専門ケア加算(ByVal i施設区分 As String)
        ' 「短期入所生活介護」「介護予防短期入所生活介護」「短期入所療養介護(病院（療養病床を有するものを除く。）又は診療所に限る。）」「介護予防短期入所療養介護(病院（療養病床を有するものを除く。）又は診療所に限る。）」
        'は非表示・グレー
        Dim w施設区分 As String = Mid(i施設区分, 1, 1)
        ' Six codes enable the dementia-care group, and any other code disables it with button 1
        ' checked. This is a wider set than the four-code rules above, because it also includes 2
        ' and 7.
        With Me.クライアントForm
            If "1" = w施設区分 OrElse "6" = w施設区分 OrElse
                "A" = w施設区分 OrElse "C" = w施設区分 OrElse
                "2" = w施設区分 OrElse "7" = w施設区分 Then
                .radio短期医療_認知症専門ケア加算_1.Parent.Enabled = True
            Else
                .radio短期医療_認知症専門ケア加算_1.Parent.Enabled = False
                .radio短期医療_認知症専門ケア加算_1.Checked = True
            End If
        End With
    End Sub

    ' 認知症専門ケア加算(介護予防）
    Private Sub show短期医療26_認知症専門ケア加算(ByVal i施設区分 As String)
        ' 「介護予防短期入所生活介護」「介護予防短期入所療養介護(病院（療養病床を有するものを除く。）又は診療所に限る。）」は非表示・グレー
        Dim w施設区分 As String = Mid(i施設区分, 1, 1)
        ' The 介護予防 group uses the same six-code rule as the regular one.
        With Me.クライアントForm
            If "1" = w施設区分 OrElse "6" = w施設区分 OrElse
                "A" = w施設区分 OrElse "C" = w施設区分 OrElse
                "2" = w施設区分 OrElse "7" = w施設区分 Then
                .radio介護予防短期医療_認知症専門ケア加算_1.Parent.Enabled = True
            Else
                .radio介護予防短期医療_認知症専門ケア加算_1.Parent.Enabled = False
                .radio介護予防短期医療_認知症専門ケア加算_1.Checked = True
            End If
        End With
    End Sub

    ' 人員区分 
    Private Sub show短期医療2A_人員区分(ByVal i施設区分2A As String, ByVal i人員区分 As String)
        ' 短期入所療養介護（介護老人保健施設の場合に限る。）
        With Me.クライアントForm
            ' Only the first character of each code is compared, so a code such as "31" is treated
            ' as "3".
            Dim w施設区分 As String = Mid(i施設区分2A, 1, 1)
            Dim w人員区分 As String = Mid(i人員区分, 1, 1)
            ' Each button is reset to hidden, enabled, unchecked and unlabeled, so a branch only
            ' needs to turn on the buttons it uses. Buttons left over from an earlier call with
            ' more options stay hidden.
            .radio短期介護医療院_人員区分_1.Visible = False
            .radio短期介護医療院_人員区分_1.Enabled = True
            .radio短期介護医療院_人員区分_1.Checked = False
            .radio短期介護医療院_人員区分_1.Text = ""
            .radio短期介護医療院_人員区分_2.Visible = False
            .radio短期介護医療院_人員区分_2.Enabled = True
            .radio短期介護医療院_人員区分_2.Checked = False
            .radio短期介護医療院_人員区分_2.Text = ""
            .radio短期介護医療院_人員区分_3.Visible = False
            .radio短期介護医療院_人員区分_3.Enabled = True
            .radio短期介護医療院_人員区分_3.Checked = False
            .radio短期介護医療院_人員区分_3.Text = ""

            ' Buttons 2 and 3 are stacked below button 1 with a 2-pixel gap. For example, if
            ' button 1 has Top 10 and Height 16, button 2 gets Top 28 and button 3 gets Top 46.
            Dim w_i As Integer = 2
            Dim w_h As Integer = .radio短期介護医療院_人員区分_1.Height
            .radio短期介護医療院_人員区分_2.Top = .radio短期介護医療院_人員区分_1.Top + w_h + w_i
            .radio短期介護医療院_人員区分_3.Top = .radio短期介護医療院_人員区分_2.Top + w_h + w_i

            ' An empty facility code is handled like "1". The Checked assignments store the result
            ' of comparing the staffing code with each button's digit. If the staffing code
            ' matches no visible button, the group ends with no selection.
            If "" = w施設区分 OrElse "1" = w施設区分 Then
                .radio短期介護医療院_人員区分_1.Visible = True
                .radio短期介護医療院_人員区分_1.Checked = "1" = w人員区分
                .radio短期介護医療院_人員区分_1.Text = "1.Ⅰ型（Ⅰ）"
                .radio短期介護医療院_人員区分_2.Visible = True
                .radio短期介護医療院_人員区分_2.Checked = "2" = w人員区分
                .radio短期介護医療院_人員区分_2.Text = "2.Ⅰ型（Ⅱ）"
                .radio短期介護医療院_人員区分_3.Visible = True
                .radio短期介護医療院_人員区分_3.Checked = "3" = w人員区分
                .radio短期介護医療院_人員区分_3.Text = "3.Ⅰ型（Ⅲ）"
            ElseIf "2" = w施設区分 Then
                .radio短期介護医療院_人員区分_1.Visible = True
                .radio短期介護医療院_人員区分_1.Checked = "1" = w人員区分
                .radio短期介護医療院_人員区分_1.Text = "1.Ⅱ型（Ⅰ）"
                .radio短期介護医療院_人員区分_2.Visible = True
                .radio短期介護医療院_人員区分_2.Checked = "2" = w人員区分
                .radio短期介護医療院_人員区分_2.Text = "2.Ⅱ型（Ⅱ）"
                .radio短期介護医療院_人員区分_3.Visible = True
                .radio短期介護医療院_人員区分_3.Checked = "3" = w人員区分
                .radio短期介護医療院_人員区分_3.Text = "3.Ⅱ型（Ⅲ）"
            ElseIf "3" = w施設区分 Then
                '' 短期入所療養介護（介護老人保健施設の場合に限る。）
                .radio短期介護医療院_人員区分_1.Visible = True
                .radio短期介護医療院_人員区分_1.Checked = "1" = w人員区分
                .radio短期介護医療院_人員区分_1.Text = "1.Ⅰ型"
                .radio短期介護医療院_人員区分_2.Visible = True
                .radio短期介護医療院_人員区分_2.Checked = "2" = w人員区分
                .radio短期介護医療院_人員区分_2.Text = "2.Ⅱ型"
            ElseIf "4" = w施設区分 Then
                '' 短期入所療養介護（病院、診療所（療養病床を有するものに限る。）の場合に限る。）施設サービスコード：21
                .radio短期介護医療院_人員区分_1.Visible = True
                .radio短期介護医療院_人員区分_1.Checked = "1" = w人員区分
                .radio短期介護医療院_人員区分_1.Text = "1.Ⅰ型（Ⅰ）"
                .radio短期介護医療院_人員区分_2.Visible = True
                .radio短期介護医療院_人員区分_2.Checked = "2" = w人員区分
                .radio短期介護医療院_人員区分_2.Text = "2.Ⅰ型（Ⅱ）"
            ElseIf "5" = w施設区分 Then
                '' 短期入所療養介護（指定介護療養型医療施設の場合に限る。）施設サービスコード：22
            ElseIf "6" = w施設区分 Then
                '' 地域密着型介護老人福祉施設
                .radio短期介護医療院_人員区分_1.Visible = True
                .radio短期介護医療院_人員区分_1.Checked = "1" = w人員区分
                .radio短期介護医療院_人員区分_1.Text = "1.Ⅰ型"
                .radio短期介護医療院_人員区分_2.Visible = True
                .radio短期介護医療院_人員区分_2.Checked = "2" = w人員区分
                .radio短期介護医療院_人員区分_2.Text = "2.Ⅱ型"
            End If
        End With
    End Sub

    ' 人員区分 
    Private Sub show短期医療2B_人員区分(ByVal i施設区分2B As String, ByVal i人員区分 As String)
        ' This applies the same reset, layout and labelling as the 2A staffing helper to the 介護予防
        ' buttons. An empty facility code again behaves like "1", and code "5" shows nothing.
        With Me.クライアントForm
            Dim w施設区分 As String = Mid(i施設区分2B, 1, 1)
            Dim w人員区分 As String = Mid(i人員区分, 1, 1)
            .radio介護予防短期介護医療院_人員区分_1.Visible = False
            .radio介護予防短期介護医療院_人員区分_1.Enabled = True
            .radio介護予防短期介護医療院_人員区分_1.Checked = False
            .radio介護予防短期介護医療院_人員区分_1.Text = ""
            .radio介護予防短期介護医療院_人員区分_2.Visible = False
            .radio介護予防短期介護医療院_人員区分_2.Enabled = True
            .radio介護予防短期介護医療院_人員区分_2.Checked = False
            .radio介護予防短期介護医療院_人員区分_2.Text = ""
            .radio介護予防短期介護医療院_人員区分_3.Visible = False
            .radio介護予防短期介護医療院_人員区分_3.Enabled = True
            .radio介護予防短期介護医療院_人員区分_3.Checked = False
            .radio介護予防短期介護医療院_人員区分_3.Text = ""

            Dim w_i As Integer = 2
            Dim w_h As Integer = .radio介護予防短期介護医療院_人員区分_1.Height
            ' The same 2-pixel stacking as above is applied, based on the height and position of
            ' the 介護予防 button 1.
            .radio介護予防短期介護医療院_人員区分_2.Top = .radio介護予防短期介護医療院_人員区分_1.Top + w_h + w_i
            .radio介護予防短期介護医療院_人員区分_3.Top = .radio介護予防短期介護医療院_人員区分_2.Top + w_h + w_i

            If "" = w施設区分 OrElse "1" = w施設区分 Then
                .radio介護予防短期介護医療院_人員区分_1.Visible = True
                .radio介護予防短期介護医療院_人員区分_1.Checked = "1" = w人員区分
                .radio介護予防短期介護医療院_人員区分_1.Text = "1.Ⅰ型（Ⅰ）"
                .radio介護予防短期介護医療院_人員区分_2.Visible = True
                .radio介護予防短期介護医療院_人員区分_2.Checked = "2" = w人員区分
                .radio介護予防短期介護医療院_人員区分_2.Text = "2.Ⅰ型（Ⅱ）"
                .radio介護予防短期介護医療院_人員区分_3.Visible = True
                .radio介護予防短期介護医療院_人員区分_3.Checked = "3" = w人員区分
                .radio介護予防短期介護医療院_人員区分_3.Text = "3.Ⅰ型（Ⅲ）"
            ElseIf "2" = w施設区分 Then
                .radio介護予防短期介護医療院_人員区分_1.Visible = True
                .radio介護予防短期介護医療院_人員区分_1.Checked = "1" = w人員区分
                .radio介護予防短期介護医療院_人員区分_1.Text = "1.Ⅱ型（Ⅰ）"
                .radio介護予防短期介護医療院_人員区分_2.Visible = True
                .radio介護予防短期介護医療院_人員区分_2.Checked = "2" = w人員区分
                .radio介護予防短期介護医療院_人員区分_2.Text = "2.Ⅱ型（Ⅱ）"
                .radio介護予防短期介護医療院_人員区分_3.Visible = True
                .radio介護予防短期介護医療院_人員区分_3.Checked = "3" = w人員区分
                .radio介護予防短期介護医療院_人員区分_3.Text = "3.Ⅱ型（Ⅲ）"
            ElseIf "3" = w施設区分 Then
                '' 短期入所療養介護（介護老人保健施設の場合に限る。）
                .radio介護予防短期介護医療院_人員区分_1.Visible = True
                .radio介護予防短期介護医療院_人員区分_1.Checked = "1" = w人員区分
                .radio介護予防短期介護医療院_人員区分_1.Text = "1.Ⅰ型"
                .radio介護予防短期介護医療院_人員区分_2.Visible = True
                .radio介護予防短期介護医療院_人員区分_2.Checked = "2" = w人員区分
                .radio介護予防短期介護医療院_人員区分_2.Text = "2.Ⅱ型"
            ElseIf "4" = w施設区分 Then
                '' 短期入所療養介護（病院、診療所（療養病床を有するものに限る。）の場合に限る。）施設サービスコード：21
                .radio介護予防短期介護医療院_人員区分_1.Visible = True
                .radio介護予防短期介護医療院_人員区分_1.Checked = "1" = w人員区分
                .radio介護予防短期介護医療院_人員区分_1.Text = "1.Ⅰ型（Ⅰ）"
                .radio介護予防短期介護医療院_人員区分_2.Visible = True
                .radio介護予防短期介護医療院_人員区分_2.Checked = "2" = w人員区分
                .radio介護予防短期介護医療院_人員区分_2.Text = "2.Ⅰ型（Ⅱ）"
            ElseIf "5" = w施設区分 Then
                '' 短期入所療養介護（指定介護療養型医療施設の場合に限る。）施設サービスコード：22
            ElseIf "6" = w施設区分 Then
                '' 地域密着型介護老人福祉施設
                .radio介護予防短期介護医療院_人員区分_1.Visible = True
                .radio介護予防短期介護医療院_人員区分_1.Checked = "1" = w人員区分
                .radio介護予防短期介護医療院_人員区分_1.Text = "1.Ⅰ型"
                .radio介護予防短期介護医療院_人員区分_2.Visible = True
                .radio介護予防短期介護医療院_人員区分_2.Checked = "2" = w人員区分
                .radio介護予防短期介護医療院_人員区分_2.Text = "2.Ⅱ型"
            End If
        End With
    End Sub

    ' 職員欠員
    Private Sub show短期医療2A_職員欠員(ByVal i施設区分 As String, ByVal i人員区分 As String)
        ' Unlike the staffing-category helper, this one does not treat an empty facility code as
        ' "1". An empty code returns at once and leaves a正看 as it was.
        Dim w施設区分 As String = Mid(i施設区分, 1, 1)
        Dim w人員区分 As String = Mid(i人員区分, 1, 1)
        If "" = w施設区分 OrElse "" = w人員区分 Then Exit Sub

        With Me.クライアントForm
            ' 短期入所療養介護(介護老人保健施設)-看護・介護小規模
            '' 短期入所療養介護(特別養護老人ホーム等)-看護・介護小規模
            If "1" = w施設区分 AndAlso "3" = w人員区分 OrElse
                    "3" = w施設区分 AndAlso "1" = w人員区分 OrElse
                    "4" = w施設区分 AndAlso "2" = w人員区分 OrElse
                    "6" = w施設区分 AndAlso "1" = w人員区分 Then
                .radio短期介護医療院_減算_a正看.Enabled = True
            Else
                ' For any other pair, a正看 is disabled, and if it was checked the selection moves
                ' to 1なし. For example, facility "3" with staffing "2" disables it.
                .radio短期介護医療院_減算_a正看.Enabled = False
                If .radio短期介護医療院_減算_a正看.Checked Then .radio短期介護医療院_減算_1なし.Checked = True
            End If
        End With
    End Sub

#End Region

#End Region


End Class
