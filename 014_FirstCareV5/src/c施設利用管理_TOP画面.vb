''' <summary>
''' Drives a facility-use top screen that shows either a statistics page or a function-description
''' image page. The constructor lays the two panels over each other, sets up the two page buttons
''' from residence mode and the statistics permission, wires the event handlers and hands the form
''' to Run. At program start, calc統計情報 fills the five inquiry counters, then dispPage shows the page
''' held in Run.PageNo (0 statistics, 1 description). Each button click stores its page number in
''' Run.PageNo and calls dispPage again. The screen edits no data, so Getデータ_基本 returns Nothing and
''' IsDataOK returns True.
''' </summary>
Public Class c施設利用管理_TOP画面
    Inherits c画面_基本

    ''' <summary>
    ''' Set to Nothing by クライアントForm_Nothing, which is why the VisibleChanged handler checks it
    ''' before use.
    ''' </summary>
    Private WithEvents クライアントForm As f施設利用管理_TOP画面

    ''' <summary>
    ''' Inquiry counts filled by calc統計情報 and read by showPage: the phone, visit and other counts
    ''' make up the method chart and the total, while the processed and needs-answer counts make up
    ''' the result chart.
    ''' </summary>
    Public 人数_電話 As Integer
    Public 人数_来所 As Integer
    Public 人数_その他 As Integer
    Public 人数_要回答 As Integer
    Public 人数_処理済 As Integer

    Public Sub New()
        Me.クライアントForm = New f施設利用管理_TOP画面

        '初期処理前にコントロールを非表示にする
        Me.初期処理前_コントロール非表示()

        With Me.クライアントForm
            Call c統計情報.Clear数値項目_デザイン値(.zBase統計情報)
            ' Both panels get identical bounds, so only their z-order decides which one is seen,
            ' and dispPage switches pages by sending the unwanted panel to the back.
            .zBase統計情報.Width = 1020
            .zBase統計情報.Height = 667
            .zBase統計情報.Top = 0
            .zBase統計情報.Left = 0
            .zBase機能説明.Width = .zBase統計情報.Width
            .zBase機能説明.Height = .zBase統計情報.Height
            .zBase機能説明.Top = .zBase統計情報.Top
            .zBase機能説明.Left = .zBase統計情報.Left
            .PictureBox1.Image = My.Resources.Resources.BK_居住_J2_入居管理_機能説明

            ' In residence mode both page buttons are hidden and the page is fixed to the
            ' description page.
            If FCLib.fc.Is居住モード Then
                Run.PageNo = 1
                .btn表示内容_機能説明.Visible = False
                .btn表示内容_統計情報.Visible = False
            Else
                With .btn表示内容_機能説明
                    ' dispPage disables the button of the page being shown, so copying the
                    ' selected colours into the disabled colours makes that button look selected
                    ' instead of greyed out.
                    ._My無効_文字色 = ._My選択中_文字色
                    ._My無効_表面色 = ._My選択中_表面色
                    ._My無効_左上枠色 = ._My選択中_左上枠色
                    ._My無効_右下枠色 = ._My選択中_右下枠色
                End With
                With .btn表示内容_統計情報
                    If FCLib.PropRes.IsUser統計情報_アセスメント Then
                        ._My無効_文字色 = ._My選択中_文字色
                        ._My無効_表面色 = ._My選択中_表面色
                        ._My無効_左上枠色 = ._My選択中_左上枠色
                        ._My無効_右下枠色 = ._My選択中_右下枠色
                    Else
                        ' Without the statistics permission the statistics button stays disabled
                        ' and the description page is forced; with it, Run.PageNo keeps whatever
                        ' value it already held.
                        .Enabled = False
                        Run.PageNo = 1
                    End If
                End With
            End If
        End With

        Me.AddHandler_Sub()

        '一般処理用にオブジェクトを移送
        Run.クライアントForm = Me.クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim lst As List(Of cItemData) = Me.CreateControlList()
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        '======================================================================================
        '「メイン」の場合には、全てのコントロールを表示する
        'それ以外は、全てのクライアント個別処理終了後(「クライアントForm_Nothing」)
        '======================================================================================
        Call calc統計情報()
        ' The counters must be filled before dispPage, because showPage reads them to draw page 0.
        Call dispPage(Run.PageNo)

        '初期処理前にコントロール全表示
        Dim lst As List(Of Control) = Nothing
        Me.初期処理前_コントロール全表示(lst)
    End Sub

    Private Sub calc統計情報()
        Call c統計情報.Sum合計_施設_問合せ情報(Me.人数_電話, Me.人数_来所, Me.人数_その他, Me.人数_要回答, Me.人数_処理済)
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        Me.クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        '読込画面なので、データは生成しない
        'データ生成しない時にはNothingをセットすること
        Return Nothing
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return Me.クライアントForm
    End Function

    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean

        '入力データ無し

        Return True

    End Function

    ''' <summary>
    ''' Runs on VisibleChanged and shows the category common list while the form is visible, hiding
    ''' it otherwise.
    ''' </summary>
    Private Sub クライアントForm_最小化(sender As Object, e As EventArgs)
        If Me.クライアントForm Is Nothing Then
            Exit Sub
        End If

        If Me.クライアントForm.Visible = True Then
            'タイトルバー表示
            Me.カテゴリ別共通リスト_通常表示()
        Else
            'タイトルバー非表示
            Me.カテゴリ別共通リスト_非表示()
        End If
    End Sub

    Private Sub AddHandler_Sub()
        With クライアントForm
            AddHandler .VisibleChanged, AddressOf クライアントForm_最小化
            AddHandler .btn表示内容_機能説明._MyClick, AddressOf クライアントForm_btn機能説明Click
            AddHandler .btn表示内容_統計情報._MyClick, AddressOf クライアントForm_btn統計情報Click
        End With
    End Sub
    Private Sub クライアントForm_btn機能説明Click(sender As Object, e As EventArgs)
        Run.PageNo = 1
        Call dispPage(Run.PageNo)
    End Sub

    Private Sub クライアントForm_btn統計情報Click(sender As Object, e As EventArgs)
        Run.PageNo = 0
        Call dispPage(Run.PageNo)
    End Sub

    Private Sub dispPage(ByVal pNo As Integer)
        With クライアントForm
            ' A page number other than 0 or 1 leaves the buttons and panels unchanged, and
            ' showPage then draws nothing.
            Select Case pNo
                Case 0 '統計情報表示
                    With .btn表示内容_統計情報
                        ._MyIs選択状態 = True
                        .Enabled = False
                        .Refresh()
                    End With
                    With .btn表示内容_機能説明
                        ._MyIs選択状態 = False
                        .Enabled = True
                        .Refresh()
                    End With
                    .zBase機能説明.SendToBack()

                Case 1 '機能説明表示
                    With .btn表示内容_統計情報
                        ._MyIs選択状態 = False
                        ' On the description page the statistics button is re-enabled only for
                        ' users with the statistics permission, which matches the constructor.
                        .Enabled = FCLib.PropRes.IsUser統計情報_アセスメント
                        .Refresh()
                    End With
                    With .btn表示内容_機能説明
                        ._MyIs選択状態 = True
                        .Enabled = False
                        .Refresh()
                    End With
                    .zBase統計情報.SendToBack()
            End Select

            ' Keeps the button container above the two overlaid panels after the SendToBack calls.
            .btn表示内容_機能説明.Parent.BringToFront()
            Call showPage(pNo)
        End With
    End Sub

    Private Sub showPage(ByVal pNo As Integer)
        With クライアントForm
            If pNo = 0 Then
                .lbl総合計.Visible = True
                ' The total covers only the method categories; for example, 3 phone, 5 visit and 2
                ' other calls pass 10 to EditNum with the "#,##0" format and the " 件" suffix.
                .lbl総合計.Text = c統計情報.EditNum(人数_電話 + 人数_来所 + 人数_その他, "#,##0", " 件")
                ' The arrays are parallel, so the value at index i is paired with the label, panel
                ' colour and second label at the same index.
                Call c統計情報.Draw円グラフと統計情報(.My円グラフ_施設_問合せ_方法, New Integer() {人数_電話, 人数_来所, 人数_その他},
                                                        New Label() {.Label58, .Label56, .Label54}, New Color() {.Panel5.BackColor, .Panel6.BackColor, .Panel7.BackColor},
                                                        New Label() {.Label66, .Label64, .Label62}, "", "")
                Call c統計情報.Draw円グラフと統計情報(.My円グラフ_施設_問合せ_対応結果, New Integer() {人数_処理済, 人数_要回答},
                                                        New Label() {.Label95, .Label93}, New Color() {.Panel20.BackColor, .Panel21.BackColor},
                                                        New Label() {.Label97, .Label101}, "", "")
            End If
        End With
    End Sub

    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        '所属機関が変わったときに呼ばれる
    End Sub
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        'カテゴリ別共通リストがクリックされて、カテゴリが遷移される前に呼ばれる
        'キャンセルをTrueにすれば、選択できなくなる
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal hokensyaNo As String)
    End Sub

    ''' <summary>
    ''' This screen shows no category common list.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

End Class
