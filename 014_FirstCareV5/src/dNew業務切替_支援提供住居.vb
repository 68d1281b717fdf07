''' <summary>
''' A dialog for switching between the 支援, 提供 and 居住 modes. On load it puts the three buttons back
''' at fixed positions, shows the icon for the current mode and disables that mode's button. The
''' other buttons are enabled from the fc_ flags and from the user's permissions in FCLib.PropRes.
''' Clicking any enabled button closes the dialog with OK and sets the matching shared flag. The
''' caller reads that flag after ShowDialog returns and does the actual switch itself.
''' </summary>
Public Class dNew業務切替_支援提供住居
    ''' <summary>
    ''' These are shared so the caller can read the choice after the dialog has closed. Each button
    ''' sets only its own flag.
    ''' </summary>
    Public Shared Is選択_支援モードへ, Is選択_提供モードへ, Is選択_居住モードへ As Boolean

    Private Sub dNew業務切替_支援提供住居_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '切り替え用ボタンの位置
        Dim aMyPointY As New Point(326, 81)
        Dim aMyPointR As New Point(375, 175)
        Dim aMyPointL As New Point(274, 175)

        '初期状態 : すべてのアイコンは非表示
        pic現在のモード_支援.Visible = False
        pic現在のモード_提供.Visible = False
        pic現在のモード_居住.Visible = False

        '初期状態 : すべてのボタンはEnable Trueかつ所定の位置に配置
        Me.MyImgボタン_支援.Enabled = True
        Me.MyImgボタン_支援.Location = aMyPointR
        Me.MyImgボタン_提供.Enabled = True
        Me.MyImgボタン_提供.Location = aMyPointL
        Me.MyImgボタン_居住.Enabled = True
        Me.MyImgボタン_居住.Location = aMyPointY

        '対象ボタンは無効（誤クリック防止のため）
        If FCLib.fc.Is居宅支援モード Then
            pic現在のモード_支援.Visible = True
            MyImgボタン_支援.Enabled = False

            Me.MyImgボタン_支援.Refresh()
            ' 提供 is offered only when fc_.Is居宅介護支援のみ is False and the user is an admin or passes
            ' IsUserRunNot43. 居住 has its own separate check.
            MyImgボタン_提供.Enabled = Not fc_.Is居宅介護支援のみ AndAlso (FCLib.PropRes.IsUserAdmin OrElse FCLib.PropRes.IsUserRunNot43)
            Me.MyImgボタン_提供.Refresh()
            MyImgボタン_居住.Enabled = FCLib.PropRes.IsUserAdmin OrElse FCLib.PropRes.IsUser居住モード
            Me.MyImgボタン_居住.Refresh()
        End If
        If FCLib.fc.Isサービス提供モード Then
            pic現在のモード_提供.Visible = True
            MyImgボタン_提供.Enabled = False

            Me.MyImgボタン_提供.Refresh()
            MyImgボタン_支援.Enabled = Not fc_.Isサービス提供のみ AndAlso (FCLib.PropRes.IsUserAdmin OrElse FCLib.PropRes.IsUserRun43)
            Me.MyImgボタン_支援.Refresh()
            MyImgボタン_居住.Enabled = FCLib.PropRes.IsUserAdmin OrElse FCLib.PropRes.IsUser居住モード
            Me.MyImgボタン_居住.Refresh()
        End If
        ' The three mode checks are independent. If more than one mode flag were True, the later
        ' block's Enabled settings would replace the earlier ones.
        If FCLib.fc.Is居住モード Then
            pic現在のモード_居住.Visible = True
            MyImgボタン_居住.Enabled = False

            Me.MyImgボタン_居住.Refresh()
            MyImgボタン_支援.Enabled = Not fc_.Isサービス提供のみ AndAlso (FCLib.PropRes.IsUserAdmin OrElse FCLib.PropRes.IsUserRun43)
            Me.MyImgボタン_支援.Refresh()
            MyImgボタン_提供.Enabled = Not fc_.Is居宅介護支援のみ AndAlso (FCLib.PropRes.IsUserAdmin OrElse FCLib.PropRes.IsUserRunNot43)
            Me.MyImgボタン_提供.Refresh()
        End If
        AddHandler MyImgボタン_支援._MyClick, AddressOf click遷移ボタン
        AddHandler MyImgボタン_提供._MyClick, AddressOf click遷移ボタン
        AddHandler MyImgボタン_居住._MyClick, AddressOf click遷移ボタン

        ' These are cleared on every load so that a choice from an earlier showing is not read
        ' again. The caller must therefore read them before this form is loaded again.
        Is選択_支援モードへ = False
        Is選択_提供モードへ = False
        Is選択_居住モードへ = False
    End Sub

    Private Sub click遷移ボタン(sender As Object, e As EventArgs)
        ' Close does not end this handler, so the flag below is still set before the OK result
        ' reaches the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

        'それ以降の処理は、元の画面に戻ってから処理する
        If sender.Equals(Me.MyImgボタン_支援) Then
            Is選択_支援モードへ = True
        End If
        If sender.Equals(Me.MyImgボタン_提供) Then
            Is選択_提供モードへ = True
        End If
        If sender.Equals(Me.MyImgボタン_居住) Then
            Is選択_居住モードへ = True
        End If
    End Sub

End Class
