' Sets up radio-button groups on クライアントForm from the first character of a facility classification
' code and of a staffing classification code. The two 人員区分 routines work the same way on two
' parallel groups of six radios. Each one resets the group, stacks the rows, and then, depending
' on the facility code, shows, labels, reorders and checks a subset of them. show短期医療23_職員欠員 works
' on the reduction (減算) radios of the short-term group. It enables or disables them from the same
' pair of codes and moves the selection to 1なし when the current choice becomes unavailable. The
' routines share no state of their own; the form's controls carry all results back to the caller.
Option Explicit On


Imports FirstCareV5
Partial Public Class c登録_事業所画面
    Inherits c画面_基本

    '-------------------------------------------------------------------------------
    '　各種機能
    '-------------------------------------------------------------------------------
    '   入力選択機能       ：入力した内容によってその後の選択機能を決定
    '   入力制限機能       ：入力した内容によってその後の入力を制限
    '-------------------------------------------------------------------------------
    Private Sub show短期医療23_人員区分(ByVal i施設区分23 As String, ByVal i人員区分 As String)

        ' 高さ is read from radio 1 and 間隔 is a fixed gap of 2. Their sum is the row pitch used for
        ' every Top assignment in this routine, so radio 1's Top and Height anchor the whole
        ' layout.
        Dim 高さ As Integer
        Dim 間隔 As Integer
        Dim 施特区分_主 As String
        Dim 人員区分_主 As String

        ' Only the first character of each argument is compared. Mid(…, 1, 1) on an empty string
        ' yields "", and the first branch below treats that the same as facility code "1".
        With クライアントForm

            施特区分_主 = Mid(i施設区分23, 1, 1)
            人員区分_主 = Mid(i人員区分, 1, 1)

            '　ラジオグループ「人員区分」の初期設定
            .radio短期医療_人員区分_1.Visible = False
            ' Every radio starts hidden, enabled, unchecked and unlabelled. Any row that a branch
            ' does not re-show stays hidden and unselected, and all six stay that way when the
            ' facility code matches no branch.
            .radio短期医療_人員区分_1.Enabled = True
            .radio短期医療_人員区分_1.Checked = False
            .radio短期医療_人員区分_1.Text = ""

            .radio短期医療_人員区分_2.Visible = False
            .radio短期医療_人員区分_2.Enabled = True
            .radio短期医療_人員区分_2.Checked = False
            .radio短期医療_人員区分_2.Text = ""

            .radio短期医療_人員区分_3.Visible = False
            .radio短期医療_人員区分_3.Enabled = True
            .radio短期医療_人員区分_3.Checked = False
            .radio短期医療_人員区分_3.Text = ""

            .radio短期医療_人員区分_4.Visible = False
            .radio短期医療_人員区分_4.Enabled = True
            .radio短期医療_人員区分_4.Checked = False
            .radio短期医療_人員区分_4.Text = ""

            .radio短期医療_人員区分_5.Visible = False
            .radio短期医療_人員区分_5.Enabled = True
            .radio短期医療_人員区分_5.Checked = False
            .radio短期医療_人員区分_5.Text = ""

            .radio短期医療_人員区分_6.Visible = False
            .radio短期医療_人員区分_6.Enabled = True
            .radio短期医療_人員区分_6.Checked = False
            .radio短期医療_人員区分_6.Text = ""

            '　選択した施設・サービス種類によって可視状態と選択肢を切り替える
            間隔 = 2
            高さ = .radio短期医療_人員区分_1.Height
            '　可視・不可視の繰り返し配置をした時の基本位置設定
            .radio短期医療_人員区分_2.Top = .radio短期医療_人員区分_1.Top + 高さ + 間隔
            ' Default stack: each row sits one pitch below the previous one. For example, with
            ' radio 1 at Top 10 and Height 20, the rows land at 10, 32, 54, 76, 98 and 120.
            ' Branches that need another order overwrite these values afterwards.
            .radio短期医療_人員区分_3.Top = .radio短期医療_人員区分_2.Top + 高さ + 間隔
            .radio短期医療_人員区分_4.Top = .radio短期医療_人員区分_3.Top + 高さ + 間隔
            .radio短期医療_人員区分_5.Top = .radio短期医療_人員区分_4.Top + 高さ + 間隔
            .radio短期医療_人員区分_6.Top = .radio短期医療_人員区分_5.Top + 高さ + 間隔

            ' Each label begins with the staffing code it stands for. A radio is checked only when
            ' 人員区分_主 equals that prefix, so an unmatched staffing code leaves every row unchecked.
            If 施特区分_主 = "" OrElse 施特区分_主 = "1" Then
                .radio短期医療_人員区分_1.Visible = True
                .radio短期医療_人員区分_1.Checked = (人員区分_主 = "2")
                .radio短期医療_人員区分_1.Text = "2.Ⅰ型"
                .radio短期医療_人員区分_2.Visible = True
                .radio短期医療_人員区分_2.Checked = (人員区分_主 = "3")
                .radio短期医療_人員区分_2.Text = "3.Ⅱ型"
                .radio短期医療_人員区分_3.Visible = True
                .radio短期医療_人員区分_3.Checked = (人員区分_主 = "4")
                .radio短期医療_人員区分_3.Text = "4.Ⅲ型"
                .radio短期医療_人員区分_4.Visible = True
                .radio短期医療_人員区分_4.Checked = (人員区分_主 = "5")
                .radio短期医療_人員区分_4.Text = "5.Ⅰ型(強化型Ａ)"
                .radio短期医療_人員区分_5.Visible = True
                .radio短期医療_人員区分_5.Checked = (人員区分_主 = "6")
                .radio短期医療_人員区分_5.Text = "6.Ⅰ型(強化型Ｂ)"
                .radio短期医療_人員区分_6.Visible = True
                .radio短期医療_人員区分_6.Checked = (人員区分_主 = "7")
                .radio短期医療_人員区分_6.Text = "7.Ⅱ型(強化型)"
                '　7行を4行化に合わせて上に上げる
                .radio短期医療_人員区分_4.Top = .radio短期医療_人員区分_1.Top + 高さ + 間隔
                .radio短期医療_人員区分_5.Top = .radio短期医療_人員区分_4.Top + 高さ + 間隔
                .radio短期医療_人員区分_2.Top = .radio短期医療_人員区分_5.Top + 高さ + 間隔
                .radio短期医療_人員区分_6.Top = .radio短期医療_人員区分_2.Top + 高さ + 間隔
                .radio短期医療_人員区分_3.Top = .radio短期医療_人員区分_6.Top + 高さ + 間隔

            ElseIf 施特区分_主 = "6" OrElse 施特区分_主 = "7" Then
                '　介護療養型医療施設
                .radio短期医療_人員区分_1.Visible = True
                ' Three options coded 1–3, kept in the default stack; radios 4–6 remain hidden
                ' from the reset.
                .radio短期医療_人員区分_1.Checked = (人員区分_主 = "1")
                .radio短期医療_人員区分_1.Text = "1.強化型以外"
                .radio短期医療_人員区分_2.Visible = True
                .radio短期医療_人員区分_2.Checked = (人員区分_主 = "2")
                .radio短期医療_人員区分_2.Text = "2.強化型Ａ"
                .radio短期医療_人員区分_3.Visible = True
                .radio短期医療_人員区分_3.Checked = (人員区分_主 = "3")
                .radio短期医療_人員区分_3.Text = "3.強化型Ｂ"

            ElseIf 施特区分_主 = "2" Then
                '　看護職員
                .radio短期医療_人員区分_1.Visible = True
                ' Four options coded 1–4, with radios 5 and 6 hidden.
                .radio短期医療_人員区分_1.Checked = (人員区分_主 = "1")
                .radio短期医療_人員区分_1.Text = "1.Ⅰ型"
                .radio短期医療_人員区分_2.Visible = True
                .radio短期医療_人員区分_2.Checked = (人員区分_主 = "2")
                .radio短期医療_人員区分_2.Text = "2.Ⅱ型"
                .radio短期医療_人員区分_3.Visible = True
                .radio短期医療_人員区分_3.Checked = (人員区分_主 = "3")
                .radio短期医療_人員区分_3.Text = "3.Ⅰ型(強化型Ａ)"
                .radio短期医療_人員区分_4.Visible = True
                .radio短期医療_人員区分_4.Checked = (人員区分_主 = "4")
                .radio短期医療_人員区分_4.Text = "4.Ⅰ型(強化型Ｂ)"
                '　4行を3行化に合わせて上に上げる
                .radio短期医療_人員区分_3.Top = .radio短期医療_人員区分_2.Top
                .radio短期医療_人員区分_4.Top = .radio短期医療_人員区分_3.Top + 高さ + 間隔
                .radio短期医療_人員区分_2.Top = .radio短期医療_人員区分_4.Top + 高さ + 間隔

            ElseIf 施特区分_主 = "8" Then
                '　ⅡaⅡb
                .radio短期医療_人員区分_1.Visible = True
                ' Only two options, coded 1 and 2, in the default positions.
                .radio短期医療_人員区分_1.Checked = (人員区分_主 = "1")
                .radio短期医療_人員区分_1.Text = "1.Ⅰ型"
                .radio短期医療_人員区分_2.Visible = True
                .radio短期医療_人員区分_2.Checked = (人員区分_主 = "2")
                .radio短期医療_人員区分_2.Text = "2.Ⅱ型"
            ElseIf 施特区分_主 = "3" Then
                '　介護支援専門員
                .radio短期医療_人員区分_1.Visible = True
                ' Five options coded 5–9 in the default stack; radio 6 stays hidden.
                .radio短期医療_人員区分_1.Checked = (人員区分_主 = "5")
                .radio短期医療_人員区分_1.Text = "5.Ⅰ型"
                .radio短期医療_人員区分_1.Enabled = True
                .radio短期医療_人員区分_2.Visible = True
                .radio短期医療_人員区分_2.Checked = (人員区分_主 = "6")
                .radio短期医療_人員区分_2.Text = "6.Ⅱ型"
                .radio短期医療_人員区分_2.Enabled = True
                .radio短期医療_人員区分_3.Visible = True
                .radio短期医療_人員区分_3.Checked = (人員区分_主 = "7")
                .radio短期医療_人員区分_3.Text = "7.Ⅲ型"
                .radio短期医療_人員区分_3.Enabled = True
                .radio短期医療_人員区分_4.Visible = True
                .radio短期医療_人員区分_4.Checked = (人員区分_主 = "8")
                .radio短期医療_人員区分_4.Text = "8.Ⅳ型"
                .radio短期医療_人員区分_4.Enabled = True
                .radio短期医療_人員区分_5.Visible = True
                .radio短期医療_人員区分_5.Checked = (人員区分_主 = "9")
                .radio短期医療_人員区分_5.Text = "9.Ⅴ型"
                .radio短期医療_人員区分_5.Enabled = True
            ElseIf 施特区分_主 = "A" Then
                '　認知症対応型
                .radio短期医療_人員区分_1.Visible = True
                ' Two options, coded 2 and 3, reuse the first two rows.
                .radio短期医療_人員区分_1.Checked = (人員区分_主 = "2")
                .radio短期医療_人員区分_1.Text = "2.Ⅰ型"
                .radio短期医療_人員区分_2.Visible = True
                .radio短期医療_人員区分_2.Checked = (人員区分_主 = "3")
                .radio短期医療_人員区分_2.Text = "3.Ⅱ型"
                If .radio短期医療_人員区分_3.Checked = True OrElse _
                    .radio短期医療_人員区分_4.Checked = True OrElse _
                        .radio短期医療_人員区分_5.Checked = True Then
                    .radio短期医療_人員区分_3.Checked = False
                    .radio短期医療_人員区分_4.Checked = False
                    .radio短期医療_人員区分_5.Checked = False
                End If
            ElseIf 施特区分_主 = "4" OrElse 施特区分_主 = "B" OrElse 施特区分_主 = "C" Then
                '  登録されている可能性があるので
                .radio短期医療_人員区分_1.Checked = False
                .radio短期医療_人員区分_2.Checked = False
                .radio短期医療_人員区分_3.Checked = False
                .radio短期医療_人員区分_4.Checked = False
                .radio短期医療_人員区分_5.Checked = False
            End If
        End With

    End Sub
    '　-----------------------------------------------------------------------
    '　４　短期入所生活介護23年版
    '　-----------------------------------------------------------------------
    '   4-2　人員欠員区分選択
    Private Sub show短期医療26_人員区分(ByVal i施設区分26 As String, ByVal i人員区分 As String)

        ' Applies the same code table, labels and reordering as show短期医療23_人員区分, but to the
        ' radio介護予防短期医療 group. The two routines do not call each other, so a change made in one is
        ' not reflected in the other.
        Dim 高さ As Integer
        Dim 間隔 As Integer
        Dim 施特区分_主 As String
        Dim 人員区分_主 As String

        ' As in the short-term routine, only the first character of each code is used, and an
        ' empty facility code falls into the first branch.
        With クライアントForm

            施特区分_主 = Mid(i施設区分26, 1, 1)
            人員区分_主 = Mid(i人員区分, 1, 1)

            '　ラジオグループ「人員区分」の初期設定
            .radio介護予防短期医療_人員区分_1.Visible = False
            ' The reset hides, enables, unchecks and clears every row, so rows not re-shown below
            ' stay hidden and unchecked.
            .radio介護予防短期医療_人員区分_1.Enabled = True
            .radio介護予防短期医療_人員区分_1.Checked = False
            .radio介護予防短期医療_人員区分_1.Text = ""

            .radio介護予防短期医療_人員区分_2.Visible = False
            .radio介護予防短期医療_人員区分_2.Enabled = True
            .radio介護予防短期医療_人員区分_2.Checked = False
            .radio介護予防短期医療_人員区分_2.Text = ""

            .radio介護予防短期医療_人員区分_3.Visible = False
            .radio介護予防短期医療_人員区分_3.Enabled = True
            .radio介護予防短期医療_人員区分_3.Checked = False
            .radio介護予防短期医療_人員区分_3.Text = ""

            .radio介護予防短期医療_人員区分_4.Visible = False
            .radio介護予防短期医療_人員区分_4.Enabled = True
            .radio介護予防短期医療_人員区分_4.Checked = False
            .radio介護予防短期医療_人員区分_4.Text = ""

            .radio介護予防短期医療_人員区分_5.Visible = False
            .radio介護予防短期医療_人員区分_5.Enabled = True
            .radio介護予防短期医療_人員区分_5.Checked = False
            .radio介護予防短期医療_人員区分_5.Text = ""

            .radio介護予防短期医療_人員区分_6.Visible = False
            .radio介護予防短期医療_人員区分_6.Enabled = True
            .radio介護予防短期医療_人員区分_6.Checked = False
            .radio介護予防短期医療_人員区分_6.Text = ""

            .radio介護予防短期医療_人員区分_6.Visible = False
            .radio介護予防短期医療_人員区分_6.Enabled = True
            .radio介護予防短期医療_人員区分_6.Checked = False
            .radio介護予防短期医療_人員区分_6.Text = ""

            '　選択した施設・サービス種類によって可視状態と選択肢を切り替える
            間隔 = 2
            高さ = .radio介護予防短期医療_人員区分_1.Height
            '　可視・不可視の繰り返し配置をした時の基本位置設定
            .radio介護予防短期医療_人員区分_2.Top = .radio介護予防短期医療_人員区分_1.Top + 高さ + 間隔
            ' Default stack with a pitch of radio 1's height plus 2, anchored on radio 1's Top.
            .radio介護予防短期医療_人員区分_3.Top = .radio介護予防短期医療_人員区分_2.Top + 高さ + 間隔
            .radio介護予防短期医療_人員区分_4.Top = .radio介護予防短期医療_人員区分_3.Top + 高さ + 間隔
            .radio介護予防短期医療_人員区分_5.Top = .radio介護予防短期医療_人員区分_4.Top + 高さ + 間隔
            .radio介護予防短期医療_人員区分_6.Top = .radio介護予防短期医療_人員区分_5.Top + 高さ + 間隔

            ' Six options coded 2–7. A row is checked only when its label's leading code equals
            ' 人員区分_主.
            If 施特区分_主 = "" OrElse 施特区分_主 = "1" Then
                .radio介護予防短期医療_人員区分_1.Visible = True
                .radio介護予防短期医療_人員区分_1.Checked = (人員区分_主 = "2")
                .radio介護予防短期医療_人員区分_1.Text = "2.Ⅰ型"
                .radio介護予防短期医療_人員区分_2.Visible = True
                .radio介護予防短期医療_人員区分_2.Checked = (人員区分_主 = "3")
                .radio介護予防短期医療_人員区分_2.Text = "3.Ⅱ型"
                .radio介護予防短期医療_人員区分_3.Visible = True
                .radio介護予防短期医療_人員区分_3.Checked = (人員区分_主 = "4")
                .radio介護予防短期医療_人員区分_3.Text = "4.Ⅲ型"
                .radio介護予防短期医療_人員区分_4.Visible = True
                .radio介護予防短期医療_人員区分_4.Checked = (人員区分_主 = "5")
                .radio介護予防短期医療_人員区分_4.Text = "5.Ⅰ型(強化型Ａ)"
                .radio介護予防短期医療_人員区分_5.Visible = True
                .radio介護予防短期医療_人員区分_5.Checked = (人員区分_主 = "6")
                .radio介護予防短期医療_人員区分_5.Text = "6.Ⅰ型(強化型Ｂ)"
                .radio介護予防短期医療_人員区分_6.Visible = True
                .radio介護予防短期医療_人員区分_6.Checked = (人員区分_主 = "7")
                .radio介護予防短期医療_人員区分_6.Text = "7.Ⅱ型(強化型)"
                '　7行を4行化に合わせて上に上げる
                .radio介護予防短期医療_人員区分_4.Top = .radio介護予防短期医療_人員区分_1.Top + 高さ + 間隔
                .radio介護予防短期医療_人員区分_5.Top = .radio介護予防短期医療_人員区分_4.Top + 高さ + 間隔
                .radio介護予防短期医療_人員区分_2.Top = .radio介護予防短期医療_人員区分_5.Top + 高さ + 間隔
                .radio介護予防短期医療_人員区分_6.Top = .radio介護予防短期医療_人員区分_2.Top + 高さ + 間隔
                .radio介護予防短期医療_人員区分_3.Top = .radio介護予防短期医療_人員区分_6.Top + 高さ + 間隔

            ElseIf 施特区分_主 = "6" OrElse 施特区分_主 = "7" Then
                '　介護療養型医療施設
                .radio介護予防短期医療_人員区分_1.Visible = True
                ' Three options coded 1–3 in the default positions.
                .radio介護予防短期医療_人員区分_1.Checked = (人員区分_主 = "1")
                .radio介護予防短期医療_人員区分_1.Text = "1.強化型以外"
                .radio介護予防短期医療_人員区分_2.Visible = True
                .radio介護予防短期医療_人員区分_2.Checked = (人員区分_主 = "2")
                .radio介護予防短期医療_人員区分_2.Text = "2.強化型Ａ"
                .radio介護予防短期医療_人員区分_3.Visible = True
                .radio介護予防短期医療_人員区分_3.Checked = (人員区分_主 = "3")
                .radio介護予防短期医療_人員区分_3.Text = "3.強化型Ｂ"

            ElseIf 施特区分_主 = "2" Then
                '　看護職員
                .radio介護予防短期医療_人員区分_1.Visible = True
                ' Four options coded 1–4.
                .radio介護予防短期医療_人員区分_1.Checked = (人員区分_主 = "1")
                .radio介護予防短期医療_人員区分_1.Text = "1.Ⅰ型"
                .radio介護予防短期医療_人員区分_2.Visible = True
                .radio介護予防短期医療_人員区分_2.Checked = (人員区分_主 = "2")
                .radio介護予防短期医療_人員区分_2.Text = "2.Ⅱ型"
                .radio介護予防短期医療_人員区分_3.Visible = True
                .radio介護予防短期医療_人員区分_3.Checked = (人員区分_主 = "3")
                .radio介護予防短期医療_人員区分_3.Text = "3.Ⅰ型(強化型Ａ)"
                .radio介護予防短期医療_人員区分_4.Visible = True
                .radio介護予防短期医療_人員区分_4.Checked = (人員区分_主 = "4")
                .radio介護予防短期医療_人員区分_4.Text = "4.Ⅰ型(強化型Ｂ)"
                '　4行を3行化に合わせて上に上げる
                .radio介護予防短期医療_人員区分_3.Top = .radio介護予防短期医療_人員区分_2.Top
                .radio介護予防短期医療_人員区分_4.Top = .radio介護予防短期医療_人員区分_3.Top + 高さ + 間隔
                .radio介護予防短期医療_人員区分_2.Top = .radio介護予防短期医療_人員区分_4.Top + 高さ + 間隔

            ElseIf 施特区分_主 = "8" Then
                '　ⅡaⅡb
                .radio介護予防短期医療_人員区分_1.Visible = True
                ' Two options coded 1 and 2.
                .radio介護予防短期医療_人員区分_1.Checked = (人員区分_主 = "1")
                .radio介護予防短期医療_人員区分_1.Text = "1.Ⅰ型"
                .radio介護予防短期医療_人員区分_2.Visible = True
                .radio介護予防短期医療_人員区分_2.Checked = (人員区分_主 = "2")
                .radio介護予防短期医療_人員区分_2.Text = "2.Ⅱ型"
            ElseIf 施特区分_主 = "3" Then
                '　介護支援専門員
                .radio介護予防短期医療_人員区分_1.Visible = True
                ' Five options coded 5–9; radio 6 stays hidden.
                .radio介護予防短期医療_人員区分_1.Checked = (人員区分_主 = "5")
                .radio介護予防短期医療_人員区分_1.Text = "5.Ⅰ型"
                .radio介護予防短期医療_人員区分_1.Enabled = True
                .radio介護予防短期医療_人員区分_2.Visible = True
                .radio介護予防短期医療_人員区分_2.Checked = (人員区分_主 = "6")
                .radio介護予防短期医療_人員区分_2.Text = "6.Ⅱ型"
                .radio介護予防短期医療_人員区分_2.Enabled = True
                .radio介護予防短期医療_人員区分_3.Visible = True
                .radio介護予防短期医療_人員区分_3.Checked = (人員区分_主 = "7")
                .radio介護予防短期医療_人員区分_3.Text = "7.Ⅲ型"
                .radio介護予防短期医療_人員区分_3.Enabled = True
                .radio介護予防短期医療_人員区分_4.Visible = True
                .radio介護予防短期医療_人員区分_4.Checked = (人員区分_主 = "8")
                .radio介護予防短期医療_人員区分_4.Text = "8.Ⅳ型"
                .radio介護予防短期医療_人員区分_4.Enabled = True
                .radio介護予防短期医療_人員区分_5.Visible = True
                .radio介護予防短期医療_人員区分_5.Checked = (人員区分_主 = "9")
                .radio介護予防短期医療_人員区分_5.Text = "9.Ⅴ型"
                .radio介護予防短期医療_人員区分_5.Enabled = True
            ElseIf 施特区分_主 = "A" Then
                '　認知症対応型
                .radio介護予防短期医療_人員区分_1.Visible = True
                ' Two options coded 2 and 3 on the first two rows.
                .radio介護予防短期医療_人員区分_1.Checked = (人員区分_主 = "2")
                .radio介護予防短期医療_人員区分_1.Text = "2.Ⅰ型"
                .radio介護予防短期医療_人員区分_2.Visible = True
                .radio介護予防短期医療_人員区分_2.Checked = (人員区分_主 = "3")
                .radio介護予防短期医療_人員区分_2.Text = "3.Ⅱ型"
                If .radio介護予防短期医療_人員区分_3.Checked = True OrElse _
                    .radio介護予防短期医療_人員区分_4.Checked = True OrElse _
                        .radio介護予防短期医療_人員区分_5.Checked = True Then
                    .radio介護予防短期医療_人員区分_3.Checked = False
                    .radio介護予防短期医療_人員区分_4.Checked = False
                    .radio介護予防短期医療_人員区分_5.Checked = False
                End If
            ElseIf 施特区分_主 = "4" OrElse 施特区分_主 = "B" OrElse 施特区分_主 = "C" Then
                '  登録されている可能性があるので
                .radio介護予防短期医療_人員区分_1.Checked = False
                .radio介護予防短期医療_人員区分_2.Checked = False
                .radio介護予防短期医療_人員区分_3.Checked = False
                .radio介護予防短期医療_人員区分_4.Checked = False
                .radio介護予防短期医療_人員区分_5.Checked = False
            End If
        End With

    End Sub


    '　-----------------------------------------------------------------------
    '　４　短期入所生活介護23年版、２４年版GH
    '　-----------------------------------------------------------------------
    Private Sub show短期医療23_職員欠員(ByVal i施設区分 As String, ByVal i人員区分 As String)

        ' Restricts which reduction radios of the short-term group can be chosen, based on the
        ' first character of the facility and staffing codes. It changes only Enabled on the
        ' reduction options and the checked state of 1なし.
        Dim 施特区分_主 As String
        Dim 人員区分_主 As String

        施特区分_主 = Mid(i施設区分, 1, 1)
        人員区分_主 = Mid(i人員区分, 1, 1)

        ' Facility codes 2 and 7 go on even with an empty staffing code. For any other facility
        ' code, an empty facility or staffing code leaves every reduction control exactly as a
        ' previous call left it.
        If 施特区分_主 = "2" OrElse 施特区分_主 = "7" Then
            '　現行と同じなので制御しない
        ElseIf 施特区分_主 = "" OrElse 人員区分_主 = "" Then
            Exit Sub
        End If

        With クライアントForm
            '　一度すべて許容する
            .radio短期医療_減算_2医師.Enabled = True
            .radio短期医療_減算_3看護.Enabled = True
            .radio短期医療_減算_4介護.Enabled = True
            .radio短期医療_減算_a正看.Enabled = True
            .radio短期医療_減算_b届有.Enabled = True
            .radio短期医療_減算_c届無.Enabled = True

            ' Restriction applies to staffing 2 under facility 1 or A, and to staffing 3 only
            ' under facility 1. For example, facility "1…" with staffing "3…" restricts, while
            ' facility "A…" with staffing "3…" leaves all six enabled.
            If 施特区分_主 = "1" OrElse 施特区分_主 = "A" Then
                If 人員区分_主 = "2" OrElse (施特区分_主 = "1" AndAlso 人員区分_主 = "3") Then
                    ' Every reduction option except b届有 is disabled, so 1なし and b届有 are the only
                    ' remaining choices.
                    .radio短期医療_減算_2医師.Enabled = False
                    .radio短期医療_減算_3看護.Enabled = False
                    .radio短期医療_減算_4介護.Enabled = False
                    .radio短期医療_減算_a正看.Enabled = False
                    .radio短期医療_減算_c届無.Enabled = False
                    ' If the current selection is one of the options just disabled, the selection
                    ' is moved to 1なし. A selection of b届有 is left in place.
                    If .radio短期医療_減算_2医師.Checked = True OrElse _
                        .radio短期医療_減算_3看護.Checked = True OrElse _
                        .radio短期医療_減算_4介護.Checked = True OrElse _
                        .radio短期医療_減算_a正看.Checked = True OrElse _
                        .radio短期医療_減算_c届無.Checked = True Then
                        If 人員区分_主 = "2" OrElse 人員区分_主 = "3" Then
                            .radio短期医療_減算_1なし.Checked = True
                        End If
                    End If
                End If
            ElseIf 施特区分_主 = "3" Then
                '　H24年6月1日介護予防指定基準
                '　看護職員では減算が選択できない。
                If 人員区分_主 = "6" OrElse 人員区分_主 = "7" Then
                    ' Facility 3 restricts only for staffing codes 6 and 7, with the same five
                    ' options disabled as above. Other staffing codes keep all six enabled.
                    .radio短期医療_減算_2医師.Enabled = False
                    .radio短期医療_減算_3看護.Enabled = False
                    .radio短期医療_減算_4介護.Enabled = False
                    .radio短期医療_減算_a正看.Enabled = False
                    .radio短期医療_減算_c届無.Enabled = False
                    If .radio短期医療_減算_2医師.Checked = True OrElse _
                        .radio短期医療_減算_3看護.Checked = True OrElse _
                        .radio短期医療_減算_4介護.Checked = True OrElse _
                        .radio短期医療_減算_a正看.Checked = True OrElse _
                        .radio短期医療_減算_c届無.Checked = True Then
                        .radio短期医療_減算_1なし.Checked = True
                    End If
                End If
            ElseIf 施特区分_主 = "2" OrElse 施特区分_主 = "7" Then
                ' For facility 2 or 7, the selection is forced to 1なし and all six other options,
                ' including b届有, are disabled, leaving 1なし as the only usable choice. Facility
                ' codes that match no branch here, such as 4, 6, 8, B or C, keep all six options
                ' enabled.
                .radio短期医療_減算_1なし.Checked = True
                .radio短期医療_減算_2医師.Enabled = False
                .radio短期医療_減算_3看護.Enabled = False
                .radio短期医療_減算_4介護.Enabled = False
                .radio短期医療_減算_a正看.Enabled = False
                .radio短期医療_減算_b届有.Enabled = False
                .radio短期医療_減算_c届無.Enabled = False
            End If

            If 施特区分_主 = "2" OrElse 施特区分_主 = "7" Then
                .radio短期医療_減算_1なし.Checked = True
            End If

        End With

    End Sub


End Class
