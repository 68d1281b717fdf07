' Keeps the client form of the office registration screen consistent: when a facility-type,
' staffing-type, training or nursing add-on radio button is clicked, dependent option groups are
' relabelled, checked, cleared, hidden or enabled to match. Facility-type handlers pass the
' clicked button's text, or its first character as a code, to show routines for each related
' group. Staffing-type handlers first find which facility-type button is checked and pass that
' text with their own. Every handler works through the shared クライアントForm field, and the staffing
' handlers also set the shared IsUpdate flag.
Partial Public Class c登録_事業所画面
    Inherits c画面_基本

#Region "クライアントForm"
#Region "コントロールイベント"
    ''' <summary>
    ''' Despite the name, this follows the form's Visible state, showing the category common list
    ''' when the form is visible and hiding it otherwise; it does nothing while the form has not
    ''' been assigned.
    ''' </summary>
    Private Sub クライアントForm_最小化(ByVal sender As Object, ByVal e As System.EventArgs)

        If クライアントForm Is Nothing Then Exit Sub

        If クライアントForm.Visible = True Then
            'カテゴリー'
            カテゴリ別共通リスト_通常表示()
        Else
            'カテゴリー'
            カテゴリ別共通リスト_非表示()

        End If


    End Sub

    Private Sub クライアントForm_txt名称_GotFocus(sender As System.Object, e As System.EventArgs)
        'フォーカスIN時に全角入力モード
        クライアントForm.txt名称.ImeMode = System.Windows.Forms.ImeMode.[On]
    End Sub

    ''' <summary>
    ''' The 21 and 24 handlers differ only in which unit-care routine receives the clicked button's
    ''' full text.
    ''' </summary>
    Private Sub クライアントForm_Click施設区分21(sender As Object, e As EventArgs)
        Dim sen = CType(sender, RadioButton)
        show短期生活21_ユニットケア体制(sen.Text)
    End Sub
    Private Sub クライアントForm_Click施設区分24(sender As Object, e As EventArgs)
        Dim sen = CType(sender, RadioButton)
        show短期生活24_ユニットケア体制(sen.Text)
    End Sub
    ''' <summary>
    ''' Runs four refreshes with the same facility text; unlike the 23 and 26 handlers it does not
    ''' test sender.Checked first.
    ''' </summary>
    Private Sub クライアントForm_Click施設区分22(sender As Object, e As EventArgs)
        Dim sen = CType(sender, RadioButton)
        show短期老健22_人員区分(sen.Text)
        show短期老健22_ユニットケア体制(sen.Text)
        show短期老健22_認知症ケア加算(sen.Text)
        show短期老健22_在宅復帰在宅療養支援機能加算(sen.Text)
    End Sub
    ''' <summary>
    ''' The code is the first character of the button text, so "1.xxx" gives "1". Codes 1 and 2 show
    ''' and enable the staffing group and label its two options; any other code, including empty
    ''' text, forces option 1 to the recuperation label, clears option 2 and hides the group.
    ''' </summary>
    Private Sub show短期老健22_人員区分(i施設区分 As String)
        Dim 施設区分 As String = Mid(i施設区分, 1, 1)
        With クライアントForm
            If 施設区分 = "1" OrElse 施設区分 = "2" Then
                .radio短期老健_人員区分_1.Parent.Visible = True
                .radio短期老健_人員区分_1.Parent.Enabled = True
                .radio短期老健_人員区分_1.Text = "1.基本型"
                .radio短期老健_人員区分_2.Text = "2.在宅強化型"
            Else
                .radio短期老健_人員区分_1.Text = "1.療養型"
                ' Option 1 is checked before the group is hidden, so a staffing value stays
                ' selected even though the user can no longer change it.
                .radio短期老健_人員区分_1.Checked = True
                .radio短期老健_人員区分_2.Checked = False
                .radio短期老健_人員区分_1.Parent.Visible = False
            End If
        End With

    End Sub

    Private Sub クライアントForm_Click施設区分25(sender As Object, e As EventArgs)
        Dim sen = CType(sender, RadioButton)
        show短期老健25_人員区分(sen.Text)
        show短期老健25_ユニットケア体制(sen.Text)
        show短期老健25_在宅復帰在宅療養支援機能加算(sen.Text)
    End Sub
    ''' <summary>
    ''' Same mapping as the 22 version for the preventive group, but the code 1 or 2 branch only
    ''' sets Visible, so the group's Enabled state is left as it was.
    ''' </summary>
    Private Sub show短期老健25_人員区分(i施設区分 As String)
        Dim 施設区分 As String = Mid(i施設区分, 1, 1)
        With クライアントForm
            If 施設区分 = "1" OrElse 施設区分 = "2" Then
                .radio介護予防短期老健_人員区分_1.Parent.Visible = True
                .radio介護予防短期老健_人員区分_1.Text = "1.基本型"
                .radio介護予防短期老健_人員区分_2.Text = "2.在宅強化型"
            Else
                .radio介護予防短期老健_人員区分_1.Text = "1.療養型"
                .radio介護予防短期老健_人員区分_1.Checked = True
                .radio介護予防短期老健_人員区分_2.Checked = False
                .radio介護予防短期老健_人員区分_1.Parent.Visible = False
            End If
        End With


    End Sub

    Private Sub クライアントForm_Click施設区分23(sender As Object, e As EventArgs)
        Dim sen = CType(sender, RadioButton)
        Dim i基本型 As String = ""
        Dim i人員区分 As String = ""
        ' Returns for a button that is not checked, so only the selected facility type drives the
        ' refreshes below.
        If sen.Checked = False Then
            Return
        End If
        '現在の人員区分の値を取得する
        With クライアントForm
            ' These tests run in sequence and the last checked button wins; if none is checked,
            ' i人員区分 stays empty.
            If .radio短期医療_人員区分_1.Checked Then
                i人員区分 = .radio短期医療_人員区分_1.Text
            End If
            If .radio短期医療_人員区分_2.Checked Then
                i人員区分 = .radio短期医療_人員区分_2.Text
            End If
            If .radio短期医療_人員区分_3.Checked Then
                i人員区分 = .radio短期医療_人員区分_3.Text
            End If
            If .radio短期医療_人員区分_4.Checked Then
                i人員区分 = .radio短期医療_人員区分_4.Text
            End If
            If .radio短期医療_人員区分_5.Checked Then
                i人員区分 = .radio短期医療_人員区分_5.Text
            End If

        End With

        ' Passes both the new facility text and the current staffing text to the staffing refresh.
        show短期医療23_人員区分(sen.Text, i人員区分)

        ' Vacancy routine gets only the facility code, e.g. "1" for "1.xxx", and an empty staffing
        ' value, because i基本型 is never assigned in this handler.
        show短期医療23_職員欠員(Mid(sen.Text, 1, 1), i基本型)
        show短期医療23_夜間勤務条件基準外(sen.Text)
        show短期医療23_医師の配置基準(sen.Text)
        show短期医療23_療養環境基準(sen.Text)
        show短期医療23_ユニットケア体制(sen.Text)
        show短期医療23_食堂の有無(sen.Text)
        show短期医療23_認知症専門ケア加算(sen.Text)
    End Sub

    Private Sub クライアントForm_Click施設区分26(sender As Object, e As EventArgs)
        Dim sen = CType(sender, RadioButton)
        Dim i人員区分 As String = ""

        If sen.Checked = False Then
            Return
        End If

        '現在の人員区分の値を取得する
        With クライアントForm
            If .radio介護予防短期医療_人員区分_1.Checked Then
                i人員区分 = .radio介護予防短期医療_人員区分_1.Text
            End If
            If .radio介護予防短期医療_人員区分_2.Checked Then
                i人員区分 = .radio介護予防短期医療_人員区分_2.Text
            End If
            If .radio介護予防短期医療_人員区分_3.Checked Then
                i人員区分 = .radio介護予防短期医療_人員区分_3.Text
            End If
            If .radio介護予防短期医療_人員区分_4.Checked Then
                i人員区分 = .radio介護予防短期医療_人員区分_4.Text
            End If
            If .radio介護予防短期医療_人員区分_5.Checked Then
                i人員区分 = .radio介護予防短期医療_人員区分_5.Text
            End If
        End With
        show短期医療26_人員区分(sen.Text, i人員区分)
        ' Codes 1 and 3 skip the vacancy refresh. Any other code calls it with an empty staffing
        ' value: "2.xxx" calls show短期医療26_職員欠員("2", ""), while "3.xxx" calls nothing.
        If Mid(sen.Text, 1, 1) = "1" OrElse Mid(sen.Text, 1, 1) = "3" Then
        Else
            show短期医療26_職員欠員(Mid(sen.Text, 1, 1), "")
        End If
        show短期医療26_夜間勤務条件基準外(sen.Text)
        show短期医療26_医師の配置基準(sen.Text)
        show短期医療26_療養環境基準(sen.Text)
        show短期医療26_ユニットケア体制(sen.Text)
        show短期医療26_食堂の有無(sen.Text)
        show短期医療26_認知症専門ケア加算(sen.Text)
    End Sub

    ''' <summary>
    ''' Works in the opposite direction to the facility handler: it scans the eight facility buttons
    ''' (1, 6, A, 2, 7, 3, 8, B) and passes the checked one's full text, not just its code, with the
    ''' clicked staffing text. There is no Checked guard, so it runs for whichever button raised it.
    ''' </summary>
    Private Sub クライアントForm_Click人員区分23(sender As Object, e As EventArgs)
        Dim sen = CType(sender, RadioButton)
        Dim i基本型 As String = ""
        With クライアントForm
            If .radio短期医療_施設区分_1.Checked Then
                i基本型 = .radio短期医療_施設区分_1.Text
            End If
            If .radio短期医療_施設区分_6.Checked Then
                i基本型 = .radio短期医療_施設区分_6.Text
            End If
            If .radio短期医療_施設区分_A.Checked Then
                i基本型 = .radio短期医療_施設区分_A.Text
            End If
            If .radio短期医療_施設区分_2.Checked Then
                i基本型 = .radio短期医療_施設区分_2.Text
            End If
            If .radio短期医療_施設区分_7.Checked Then
                i基本型 = .radio短期医療_施設区分_7.Text
            End If
            If .radio短期医療_施設区分_3.Checked Then
                i基本型 = .radio短期医療_施設区分_3.Text
            End If
            If .radio短期医療_施設区分_8.Checked Then
                i基本型 = .radio短期医療_施設区分_8.Text
            End If
            If .radio短期医療_施設区分_B.Checked Then
                i基本型 = .radio短期医療_施設区分_B.Text
            End If
            ' IsUpdate is set here whether or not a facility button was found.
            IsUpdate = True
        End With
        ' If no facility button is checked, i基本型 is still empty when it reaches the vacancy
        ' routine.
        show短期医療23_職員欠員(i基本型, sen.Text)
    End Sub

    ''' <summary>
    ''' Preventive counterpart of the 23 staffing handler, scanning the same eight facility letters
    ''' and digits on the preventive controls.
    ''' </summary>
    Private Sub クライアントForm_Click人員区分26(sender As Object, e As EventArgs)
        Dim sen = CType(sender, RadioButton)
        Dim i基本型 As String = ""
        With クライアントForm
            If .radio介護予防短期医療_施設区分_1.Checked Then
                i基本型 = .radio介護予防短期医療_施設区分_1.Text
            End If
            If .radio介護予防短期医療_施設区分_6.Checked Then
                i基本型 = .radio介護予防短期医療_施設区分_6.Text
            End If
            If .radio介護予防短期医療_施設区分_A.Checked Then
                i基本型 = .radio介護予防短期医療_施設区分_A.Text
            End If
            If .radio介護予防短期医療_施設区分_2.Checked Then
                i基本型 = .radio介護予防短期医療_施設区分_2.Text
            End If
            If .radio介護予防短期医療_施設区分_7.Checked Then
                i基本型 = .radio介護予防短期医療_施設区分_7.Text
            End If
            If .radio介護予防短期医療_施設区分_3.Checked Then
                i基本型 = .radio介護予防短期医療_施設区分_3.Text
            End If
            If .radio介護予防短期医療_施設区分_8.Checked Then
                i基本型 = .radio介護予防短期医療_施設区分_8.Text
            End If
            If .radio介護予防短期医療_施設区分_B.Checked Then
                i基本型 = .radio介護予防短期医療_施設区分_B.Text
            End If
            IsUpdate = True
        End With
        show短期医療26_職員欠員(i基本型, sen.Text)
    End Sub
#End Region

    ''' <summary>
    ''' Same flow as the 23 facility handler over three staffing buttons; i基本型 is never assigned, so
    ''' the vacancy routine always receives an empty staffing value here.
    ''' </summary>
    Private Sub クライアントForm_Click施設区分2A(sender As Object, e As EventArgs)
        Dim sen = CType(sender, RadioButton)
        Dim i人員区分 As String = ""
        Dim i基本型 As String = ""
        If sen.Checked = False Then
            Return
        End If
        '現在の人員区分の値を取得する
        With クライアントForm
            If .radio短期介護医療院_人員区分_1.Checked Then
                i人員区分 = .radio短期介護医療院_人員区分_1.Text
            End If
            If .radio短期介護医療院_人員区分_2.Checked Then
                i人員区分 = .radio短期介護医療院_人員区分_2.Text
            End If
            If .radio短期介護医療院_人員区分_3.Checked Then
                i人員区分 = .radio短期介護医療院_人員区分_3.Text
            End If
        End With
        show短期医療2A_人員区分(sen.Text, i人員区分)
        show短期医療2A_職員欠員(Mid(sen.Text, 1, 1), i基本型)
        show短期医療2A_ユニットケア体制(sen.Text)
        show短期医療2A_特定診療(sen.Text)
        show短期医療2A_リハビリ体制(sen.Text)


    End Sub

    ''' <summary>
    ''' Preventive counterpart of the 2A handler; it passes an empty string literal as the staffing
    ''' value.
    ''' </summary>
    Private Sub クライアントForm_Click施設区分2B(sender As Object, e As EventArgs)
        Dim sen = CType(sender, RadioButton)
        Dim i人員区分 As String = ""

        If sen.Checked = False Then
            Return
        End If

        '現在の人員区分の値を取得する
        With クライアントForm
            If .radio介護予防短期介護医療院_人員区分_1.Checked Then
                i人員区分 = .radio介護予防短期介護医療院_人員区分_1.Text
            End If
            If .radio介護予防短期介護医療院_人員区分_2.Checked Then
                i人員区分 = .radio介護予防短期介護医療院_人員区分_2.Text
            End If
            If .radio介護予防短期介護医療院_人員区分_3.Checked Then
                i人員区分 = .radio介護予防短期介護医療院_人員区分_3.Text
            End If
        End With

        show短期医療2B_人員区分(sen.Text, i人員区分)
        show短期医療2B_職員欠員(Mid(sen.Text, 1, 1), "")
        show短期医療2B_ユニットケア体制(sen.Text)
        show短期医療2B_特定診療(sen.Text)
        show短期医療2B_リハビリ体制(sen.Text)
    End Sub

    ''' <summary>
    ''' Scans six numbered facility buttons and passes the checked one's full text with the clicked
    ''' staffing text; empty if none is checked.
    ''' </summary>
    Private Sub クライアントForm_Click人員区分2A(sender As Object, e As EventArgs)
        Dim sen = CType(sender, RadioButton)
        Dim i基本型 As String = ""
        With クライアントForm
            If .radio短期介護医療院_施設区分_1.Checked Then
                i基本型 = .radio短期介護医療院_施設区分_1.Text
            End If
            If .radio短期介護医療院_施設区分_2.Checked Then
                i基本型 = .radio短期介護医療院_施設区分_2.Text
            End If
            If .radio短期介護医療院_施設区分_3.Checked Then
                i基本型 = .radio短期介護医療院_施設区分_3.Text
            End If
            If .radio短期介護医療院_施設区分_4.Checked Then
                i基本型 = .radio短期介護医療院_施設区分_4.Text
            End If
            If .radio短期介護医療院_施設区分_5.Checked Then
                i基本型 = .radio短期介護医療院_施設区分_5.Text
            End If
            If .radio短期介護医療院_施設区分_6.Checked Then
                i基本型 = .radio短期介護医療院_施設区分_6.Text
            End If
            IsUpdate = True
        End With
        show短期医療2A_職員欠員(i基本型, sen.Text)
    End Sub

    ''' <summary>
    ''' Preventive counterpart of the 2A staffing handler, using the same six facility buttons.
    ''' </summary>
    Private Sub クライアントForm_Click人員区分2B(sender As Object, e As EventArgs)
        Dim sen = CType(sender, RadioButton)
        Dim i基本型 As String = ""

        With クライアントForm
            If .radio介護予防短期介護医療院_施設区分_1.Checked Then
                i基本型 = .radio介護予防短期介護医療院_施設区分_1.Text
            End If
            If .radio介護予防短期介護医療院_施設区分_2.Checked Then
                i基本型 = .radio介護予防短期介護医療院_施設区分_2.Text
            End If
            If .radio介護予防短期介護医療院_施設区分_3.Checked Then
                i基本型 = .radio介護予防短期介護医療院_施設区分_3.Text
            End If
            If .radio介護予防短期介護医療院_施設区分_4.Checked Then
                i基本型 = .radio介護予防短期介護医療院_施設区分_4.Text
            End If
            If .radio介護予防短期介護医療院_施設区分_5.Checked Then
                i基本型 = .radio介護予防短期介護医療院_施設区分_5.Text
            End If
            If .radio介護予防短期介護医療院_施設区分_6.Checked Then
                i基本型 = .radio介護予防短期介護医療院_施設区分_6.Text
            End If
            IsUpdate = True
        End With
        show短期医療2B_職員欠員(i基本型, sen.Text)
    End Sub

    ''' <summary>
    ''' Derives the combined training choice from the two yes/no pairs: none/none gives なし, none/yes
    ''' gives Ⅱ, yes/none gives Ⅰ, and yes/yes gives ⅠとⅡ. If either pair has nothing checked, no
    ''' branch matches and the combined choice keeps its previous value.
    ''' </summary>
    Private Sub set通所介護_個別機能訓練体制()

        With クライアントForm

            If .radio通所介護_個別機能訓練体制Ⅰ_なし.Checked AndAlso .radio通所介護_個別機能訓練体制Ⅱ_なし.Checked Then
                .radio通所介護_機能訓練体制_なし.Checked = True
            ElseIf .radio通所介護_個別機能訓練体制Ⅰ_なし.Checked AndAlso .radio通所介護_個別機能訓練体制Ⅱ_あり.Checked Then
                .radio通所介護_機能訓練体制_Ⅱ.Checked = True
            ElseIf .radio通所介護_個別機能訓練体制Ⅰ_あり.Checked AndAlso .radio通所介護_個別機能訓練体制Ⅱ_なし.Checked Then
                .radio通所介護_機能訓練体制_Ⅰ.Checked = True
            ElseIf .radio通所介護_個別機能訓練体制Ⅰ_あり.Checked AndAlso .radio通所介護_個別機能訓練体制Ⅱ_あり.Checked Then
                .radio通所介護_機能訓練体制_ⅠとⅡ.Checked = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same four-way mapping as the day-service version, applied to the 78 regional day-service
    ''' controls.
    ''' </summary>
    Private Sub set78_地域密着型通所介護_個別機能訓練体制()

        With クライアントForm

            If .radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_なし.Checked AndAlso .radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_なし.Checked Then
                .radio78_地域密着型通所介護_機能訓練体制_なし.Checked = True
            ElseIf .radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_なし.Checked AndAlso .radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_あり.Checked Then
                .radio78_地域密着型通所介護_機能訓練体制_Ⅱ.Checked = True
            ElseIf .radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_あり.Checked AndAlso .radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_なし.Checked Then
                .radio78_地域密着型通所介護_機能訓練体制_Ⅰ.Checked = True
            ElseIf .radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_あり.Checked AndAlso .radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_あり.Checked Then
                .radio78_地域密着型通所介護_機能訓練体制_ⅠとⅡ.Checked = True
            End If
        End With
    End Sub

#Region "コントロールイベント"
    ''' <summary>
    ''' Both handlers recompute from the full state of both pairs rather than from the clicked
    ''' button, so the result does not depend on click order.
    ''' </summary>
    Private Sub クライアントForm_Click通所介護_個別機能訓練体制(sender As Object, e As EventArgs)
        set通所介護_個別機能訓練体制()
    End Sub

    Private Sub クライアントForm_Click78_地域密着型通所介護_個別機能訓練体制(sender As Object, e As EventArgs)
        set78_地域密着型通所介護_個別機能訓練体制()
    End Sub

    ''' <summary>
    ''' A capacity choice is kept only while nursing add-on 3 or 4 is checked. In that case the
    ''' group is enabled and the option named by the first character is re-checked ("1" or "2"); any
    ''' other value, including empty, clears both. Otherwise the group is disabled and both options
    ''' are cleared.
    ''' </summary>
    Private Sub set21_短期生活_看護加算利用定員(i定員区分 As String)
        Dim 利用定員区分 As String = Mid(i定員区分, 1, 1)
        With クライアントForm
            If .radio短期生活_看護加算_3.Checked OrElse .radio短期生活_看護加算_4.Checked Then
                .grp利用定員.Enabled = True
                If 利用定員区分 = "1" Then
                    .radio定員数区分_1.Checked = True
                ElseIf 利用定員区分 = "2" Then
                    .radio定員数区分_2.Checked = True
                Else
                    .radio定員数区分_1.Checked = False
                    .radio定員数区分_2.Checked = False
                End If
            Else
                .grp利用定員.Enabled = False
                .radio定員数区分_1.Checked = False
                .radio定員数区分_2.Checked = False
            End If
        End With
    End Sub


#End Region


    ''' <summary>
    ''' The current capacity selection is read before the set routine runs, because that routine may
    ''' clear the buttons. For example, if option 2 is checked and its text begins with "2", it
    ''' stays checked when add-on 3 or 4 is on.
    ''' </summary>
    Private Sub クライアントForm_Click短期生活_看護加算(sender As Object, e As EventArgs)
        Dim i定員区分 As String = ""
        With クライアントForm
            If .radio定員数区分_1.Checked Then
                i定員区分 = .radio定員数区分_1.Text
            End If
            If .radio定員数区分_2.Checked Then
                i定員区分 = .radio定員数区分_2.Text
            End If

        End With
        set21_短期生活_看護加算利用定員(i定員区分)

    End Sub

    Private Sub クライアントForm_Click自社フラグ(sender As Object, e As EventArgs)
        '自社フラグの再制御はいらない
    End Sub
#End Region 'クライアントForm
End Class
