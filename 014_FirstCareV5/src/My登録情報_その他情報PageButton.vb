''' <summary>
''' A row of page buttons for the other-information registration sheet. Each click first raises
''' _MyButtonsClick, then switches to the matching page through Run.DispatchPage unless 変更フラグ is
''' True. On load, the buttons are mapped by page number and hidden by mode. The visible ones are
''' then repacked left to right, the current page's button is disabled, and a shared clicking
''' handler is attached that can cancel navigation.
''' </summary>
Public Class My登録情報_その他情報PageButton
    ''' <summary>
    ''' Read right after _MyButtonsClick is raised, so a subscriber can set it to True to keep the
    ''' current page instead of dispatching.
    ''' </summary>
    Public 変更フラグ As Boolean

    Public Event _MyButtonsClick(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event _MyButtonsClicking(ByVal sender As MyButton, ByRef isCancel As Boolean)

    Private Sub btn職員グループ_MyClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn職員グループ._MyClick
        RaiseEvent _MyButtonsClick(sender, e)
        If Not 変更フラグ Then _
            Run.DispatchPage(en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_その他情報, en.画面PageNo_登録情報_その他情報.職員グループ, False)
    End Sub
    
    Private Sub btn福祉用具貸与情報_MyClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn福祉用具貸与情報._MyClick
        RaiseEvent _MyButtonsClick(sender, e)
        If Not 変更フラグ Then _
            Run.DispatchPage(en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_その他情報, en.画面PageNo_登録情報_その他情報.福祉用具貸与品情報, False)
    End Sub

    Private Sub btn祝祭日情報_MyClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn祝祭日情報._MyClick
        RaiseEvent _MyButtonsClick(sender, e)
        If Not 変更フラグ Then _
            Run.DispatchPage(en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_その他情報, en.画面PageNo_登録情報_その他情報.祝祭日情報, False)
    End Sub

    Private Sub btnViNurse_MyClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViNurse._MyClick
        RaiseEvent _MyButtonsClick(sender, e)
        If Not 変更フラグ Then _
            Run.DispatchPage(en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_その他情報, en.画面PageNo_登録情報_その他情報.ViNurse, False)
    End Sub

    Private Sub btn部屋登録情報_MyClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn部屋登録情報._MyClick
        RaiseEvent _MyButtonsClick(sender, e)
        If Not 変更フラグ Then _
            Run.DispatchPage(en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_その他情報, en.画面PageNo_登録情報_その他情報.部屋登録情報, False)
    End Sub
    
    Private Sub btn機能訓練_訓練内容_MyClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn機能訓練_訓練内容._MyClick
        RaiseEvent _MyButtonsClick(sender, e)
        If Not 変更フラグ Then _
            Run.DispatchPage(en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_その他情報, en.画面PageNo_登録情報_その他情報.機能訓練内容, False)
    End Sub
    
    Private Sub btn飲食品軽減税率__MyClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn飲食品軽減税率._MyClick
        RaiseEvent _MyButtonsClick(sender, e)
        If Not 変更フラグ Then _
            Run.DispatchPage(en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_その他情報, en.画面PageNo_登録情報_その他情報.飲食品軽減税率, False)
    End Sub

    Private Sub My居宅_計画書PageButton_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' GetValues returns values sorted, so Last is the highest page number; Dim btns(idx) then
        ' has idx+1 slots, one per page number.
        Dim idx As en.画面PageNo_登録情報_その他情報 = [Enum].GetValues(GetType(en.画面PageNo_登録情報_その他情報)).Cast(Of en.画面PageNo_登録情報_その他情報)().Last
        Dim btns(idx) As MyButton

        btns(en.画面PageNo_登録情報_その他情報.部屋登録情報) = btn部屋登録情報
        btns(en.画面PageNo_登録情報_その他情報.職員グループ) = btn職員グループ
        btns(en.画面PageNo_登録情報_その他情報.祝祭日情報) = btn祝祭日情報
        btns(en.画面PageNo_登録情報_その他情報.福祉用具貸与品情報) = btn福祉用具貸与情報
        btns(en.画面PageNo_登録情報_その他情報.機能訓練内容) = btn機能訓練_訓練内容
        btns(en.画面PageNo_登録情報_その他情報.ViNurse) = btnViNurse
        btns(en.画面PageNo_登録情報_その他情報.飲食品軽減税率) = btn飲食品軽減税率

        ' In 居住モード the rental and training buttons are hidden and ViNurse stays only if the ini
        ' setting enables it; otherwise ViNurse, room and tax-rate buttons are hidden.
        If fc.Is居住モード Then
            If Not PropIni_.各種登録情報_ViNurseEnabled Then btnViNurse.Visible = False
            btn福祉用具貸与情報.Visible = False
            btn機能訓練_訓練内容.Visible = False
        Else
            btnViNurse.Visible = False
            btn部屋登録情報.Visible = False
            btn飲食品軽減税率.Visible = False
        End If

        ' The 居宅介護支援のみ check runs only outside design mode.
        If Not fc._Isデザインモード() Then
            ' 居宅介護支援のみ
            If fc_.Is居宅介護支援のみ Then
                btn機能訓練_訓練内容.Visible = False
            End If
        End If

        ' The two leftmost designer positions give the origin and pitch, e.g. Left 10 and 110 give
        ' width 100, so visible buttons land at 10, 110, 210. At least two buttons are required.
        Dim btns_sorted As MyButton() = (From b As MyButton In btns Order By b.Left).ToArray
        Dim left As Integer = btns_sorted(0).Left
        Dim width As Integer = btns_sorted(1).Left - left

        ' Iterates btns, not btns_sorted, so visible buttons are laid out in page-number order,
        ' closing gaps left by hidden ones.
        For Each b As MyButton In btns.Where(Function(vb As MyButton) vb.Visible)
            b.Left = left
            left += width
        Next

        For i = 0 To btns.Length - 1
            If Not btns(i).Visible Then Continue For

            ' The button for the page already shown is disabled.
            If i = PageNo Then
                btns(i).Enabled = False
            Else
                btns(i).Enabled = True
            End If

            ' Hidden buttons get no clicking handler.
            AddHandler btns(i)._MyClicking, AddressOf 画面遷移ボタン_MyClicking
        Next
    End Sub

    ''' <summary>
    ''' The host sees isCancel first, then the category list update receives the same flag;
    ''' Is他の画面へ移ろうとしているとき is True only for the duration of that call.
    ''' </summary>
    Private Sub 画面遷移ボタン_MyClicking(sender As MyButton, ByRef isCancel As Boolean)
        RaiseEvent _MyButtonsClicking(sender, isCancel)

        'カテゴリ別リストの更新
        クライアントClass.Is他の画面へ移ろうとしているとき = True
        クライアントClass.カテゴリ別共通リスト_Clicking(isCancel)
        クライアントClass.Is他の画面へ移ろうとしているとき = False
    End Sub

End Class
