' Shows the feature-explanation page, whose background image is chosen by Run.MinorNo, with two
' tab buttons. Its own tab is marked selected and its clicks are cancelled. The contact-mail tab
' sends control back through Run.DispatchPage with page index 0. It loads no data: Getデータ_基本
' returns Nothing and IsDataOK always accepts.
Imports FcBackup
Imports SeltaLor
Imports FcMcsProvider
Imports fcZipCode
Imports FCLib

Public Class cV4_日常業務_TOP_機能説明画面
    Inherits c画面_基本

    Private WithEvents クライアントForm As fV4_日常業務_TOP_機能説明画面

    Public Sub New()
        クライアントForm = New fV4_日常業務_TOP_機能説明画面
        初期処理前_コントロール非表示()

        '======================================================================
        'イベントハンドラーの設定
        Call AddHandler_Sub()
        ' Unlike the mail screen, the handlers are added before the form is registered with Run.
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Dim cItemList = Me.CreateControlList()

        With クライアントForm
            ' The background image depends on the current minor page number, so each minor page
            ' can show its own explanation.
            .pic背景_機能説明.Image = RunNew_タブボタン_タブシート.Get機能説明Image(Run.MinorNo)
            .zBase機能説明.Location = New System.Drawing.Point(0, 0)
            ' Fill docking makes the explanation panel track the form size, so the location set
            ' above matters only until docking applies.
            .zBase機能説明.Dock = System.Windows.Forms.DockStyle.Fill
            .zBase機能ボタン.Top = .zBase機能ボタン.Top + 10 'パネルをちょっと下におろす
            With .btn表示内容_機能説明
                .Visible = True
                ' Only this tab is marked selected, and the disabled colours copy the selected
                ' colours so a disabled tab still looks selected.
                ._MyIs選択状態 = True
                ._My無効_文字色 = ._My選択中_文字色
                ._My無効_表面色 = ._My選択中_表面色
                ._My無効_左上枠色 = ._My選択中_左上枠色
                ._My無効_右下枠色 = ._My選択中_右下枠色
            End With
            With .btn表示内容_連絡メール
                .Visible = True
                ._MyIs選択状態 = False
                ._My無効_文字色 = ._My選択中_文字色
                ._My無効_表面色 = ._My選択中_表面色
                ._My無効_左上枠色 = ._My選択中_左上枠色
                ._My無効_右下枠色 = ._My選択中_右下枠色
            End With
        End With
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            初期処理前_コントロール全表示()
            .Cursor = System.Windows.Forms.Cursors.Default
        End With
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function


    ''' <summary>
    ''' With no data on this page, input checks always pass.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' MyBase.VisibleChanged += new EventHandler(クライアントForm_最小化);
    ''' MyBase = クライアントForm
    ''' </summary>
    Private Sub クライアントForm_最小化(ByVal sender As Object, ByVal e As EventArgs)
        ' Guard for VisibleChanged arriving after クライアントForm_Nothing has cleared the form.
        If クライアントForm Is Nothing Then Exit Sub
        If クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub
    Private Sub AddHandler_Sub()
        With クライアントForm
            '======================================================================
            'クライアントフォームのイベント
            AddHandler .VisibleChanged, AddressOf クライアントForm_最小化

            '======================================================================
            'btn...のイベント
            AddHandler .btn表示内容_機能説明._MyClicking, AddressOf クライアントForm_btn表示内容_機能説明Clicking
            AddHandler .btn表示内容_連絡メール._MyClick, AddressOf クライアントForm_btn表示内容_連絡メールClick
        End With
    End Sub

    ''' <summary>
    ''' The explanation tab is already showing, so its click is cancelled.
    ''' </summary>
    Private Sub クライアントForm_btn表示内容_機能説明Clicking(ByVal sender As MyButton, ByRef isCancel As Boolean)
        isCancel = True
    End Sub

    Private Sub クライアントForm_btn表示内容_連絡メールClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Page index 0 returns to the contact-mail page of the same major and minor page.
        Call Run.DispatchPage(Run.MajorNo, Run.MinorNo, 0, False)
    End Sub

    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
    End Sub
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
    End Sub
    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal hokensyaNo As String)
    End Sub
    ''' <summary>
    ''' No category common list is shown here, which is why the list overrides above are left empty.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

End Class
