''' <summary>
''' Dialog for creating a new page either from scratch or by copying existing data, and for pages 3
''' and 4 for choosing the home-care plan that the new page links to. The constructor stores the
''' data count, enables the copy option only when that count is above zero, and loads the selected
''' user's plans, newest plan number first. Only plans with at least one undeleted long-term-goal
''' row sharing their FK_計画基準 are loaded. OK checks the choices, sets DialogResult to OK and stores
''' the chosen plan in p紐付け元_計画書データ, which the caller reads after the dialog closes.
''' </summary>
Public Class Dlg提供サービス計画_訪問介護_新規作成
    Private m計画書List() As cデータ_提供サービス計画書_訪問介護計画書
    Private m援助目標_短期List() As cデータ_訪問介護計画書_援助目標02_短期目標
    Private m援助内容_区分List() As cデータ_訪問介護計画書_援助内容01_サービス区分

    Public Property 固定複写先_FK_計画基準 As Integer

    Private Const TBL_T_KEIKAKUSYO11_長期目標 = "T_サービス計画_提供_訪問介護計画書_援助目標01_長期目標"
    Private Const TBL_T_KEIKAKUSYO11_短期目標 = "T_サービス計画_提供_訪問介護計画書_援助目標02_短期目標"
    Private Const TBL_T_KEIKAKUSYO11_サービス区分 = "T_サービス計画_提供_訪問介護計画書_援助内容01_サービス区分"


    Public Sub New(ByVal DataCount As Integer)
        ' Set before the copy option's Enabled check below, which reads it.
        mDataCount = DataCount
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.rdo複写.Enabled = (0 < mDataCount)

        Dim s = ""

        Dim p = Me
        Dim mtbl = "T_サービス計画_提供_訪問介護計画書"
        ' {2} qualifies the outer plan's FK_計画基準, while the bare {3} inside the subquery refers to
        ' the goal table's column.
        Dim selW = String.Format("[FK_利用者] = '{0}' And Exists (Select {3} From {1} Where [レコード削除情報] Is Null And {2}.{3} = {3})", mFirstCare_共通情報.Selected利用者Key, TBL_T_KEIKAKUSYO11_長期目標, mtbl, "FK_計画基準")
        p.m計画書List = cデータ_基本.MakeList(Of cデータ_提供サービス計画書_訪問介護計画書)(mtbl, selW, "Order By [計画書番号] Desc", "", Nothing)

        Dim c As ComboBox
        c = cmb計画書
        c.Text = ""
        c.Items.Clear()
        For Each r In m計画書List
            Dim d As String
            d = FCLib.fc.d日付関係.和暦YMD(r.作成日, False)
            ' Shown as the two-digit plan number, a full-width space and the era date, so plan 5
            ' shows as "05" followed by the date.
            c.Items.Add(New FCLib.cComboData(Format(FCLib.mAdo.Null2Int(r.計画書番号), "0#") & ChrW(&H3000) & d, CStr(r.計画書番号)))
        Next
        ' Because of the descending order, the default selection is the highest plan number.
        If c.Items.Count > 0 Then c.SelectedIndex = 0
        c = Nothing

        Select Case PageNo
            Case 3 : s = "訪問介護指示書"
            Case 4 : s = "訪問介護評価書"
        End Select
        Me.gbタイトル.Text = s & "  新規作成時のオプション"
        Me.Text = s & "の新規作成…"
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If Me.rdo複写.Checked Then
        End If
        If Me.rdo複写.Checked And mDataCount = 0 Then
            MsgBox("複写するデータが存在しません。")
            Exit Sub
        End If
        Select Case PageNo
            Case 3, 4
                ' A source plan is required only when creating new; a copy may leave it
                ' unselected.
                If Me.cmb計画書.SelectedIndex < 0 AndAlso Not Me.rdo複写.Checked Then
                    MsgBox("計画書が選択されていません。")
                    Exit Sub
                End If
        End Select
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Select Case PageNo
            Case 3, 4
                ' Items were added in m計画書List order, so SelectedIndex indexes that array
                ' directly. A copy needs no plan, so with none chosen the link stays Nothing.
                If Me.cmb計画書.SelectedIndex >= 0 Then Me.p紐付け元_計画書データ = Me.m計画書List(Me.cmb計画書.SelectedIndex)
        End Select

        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stays Nothing after Cancel, or when OK is pressed with no plan selected.
    ''' </summary>
    Public p紐付け元_計画書データ As cデータ_提供サービス計画書_訪問介護計画書

    ''' <summary>
    ''' Choosing copy disables the plan list, because a copy needs no source plan.
    ''' </summary>
    Private Sub RadioButton_Click(sender As Object, e As EventArgs) Handles rdo新規作成.Click, rdo複写.Click
        Select Case PageNo
            Case 3, 4
                If Me.rdo複写.Checked Then
                    Me.grp選択リスト.Enabled = False
                Else
                    Me.grp選択リスト.Enabled = True
                End If
        End Select

    End Sub

    Dim mDataCount As Integer = 0
End Class
