' A MustInherit base for balloon-shaped daily-work dialogs. Subclasses supply their controls
' through the abstract properties, and InitContorols wires the click, paint and title-drag
' handlers and clips the client form to a rounded outline from make吹き出し輪郭. 初期表示_共通 fills defaults
' into the report/contact data and its labels, and picking a user from the category list writes
' that user into the same data. OK, cancel and delete all close the dialog through
' btnCancel_Click, with the result left in the shared Run return value. Subclasses add their own
' work through btnOK_Click_Extra and btn削除_Click_Extra.
Imports System.Drawing.Drawing2D
Imports FCLib

Public MustInherit Class c日常業務吹き出し_共通
	Inherits c画面_基本

	MustOverride ReadOnly Property 画面_base背景 As PictureBox
    MustOverride ReadOnly Property 画面_picタイトル As PictureBox
    MustOverride ReadOnly Property 画面_lbl姓名 As Label
	MustOverride ReadOnly Property 画面_dateカレンダー As MyCalendar
	MustOverride ReadOnly Property 画面_text時間 As MyTime
	MustOverride ReadOnly Property 画面_lbl年月日 As Label
	MustOverride ReadOnly Property 画面_lbl時間 As Label
	MustOverride ReadOnly Property 画面_lblMsg As Label
	MustOverride ReadOnly Property 画面_OK_ボタン As Button
	MustOverride ReadOnly Property 画面_Cancel_ボタン As Button
	MustOverride ReadOnly Property 画面_削除_ボタン As Button
    MustOverride ReadOnly Property 画面_ツールチップ As ToolTip

    Private mToolTipXY As Point
    ''' <summary>
    ''' Diameter of each corner arc. InitContorols sets it to 10 before building the form region, so
    ''' base背景_Paint draws with 10 from then on.
    ''' </summary>
    Private mArcSize As Integer = 8
    ''' <summary>
    ''' One-shot flag. 初期表示_共通 reads it and then clears it, so it affects only the next display.
    ''' </summary>
    Public Shared Is初期値_時刻セットしない As Boolean

    Sub InitContorols()
        AddHandler 画面_OK_ボタン.Click, AddressOf btnOK_Click
        ' The cancel and delete buttons are optional, because a subclass may return Nothing for
        ' them.
        If Not 画面_Cancel_ボタン Is Nothing Then AddHandler 画面_Cancel_ボタン.Click, AddressOf btnCancel_Click
        If Not 画面_削除_ボタン Is Nothing Then AddHandler 画面_削除_ボタン.Click, AddressOf btn削除_Click

        '//----吹き出し形状 form---------------------------------------------------------------------
        AddHandler 画面_base背景.Paint, AddressOf base背景_Paint
        '//----title-----------------------------------------------------------------------------
        AddHandler 画面_picタイトル.Paint, AddressOf picタイトル_Paint
        AddHandler 画面_picタイトル.MouseDown, AddressOf picタイトル_MouseDown
        AddHandler 画面_picタイトル.MouseMove, AddressOf picタイトル_MouseMove
        AddHandler 画面_picタイトル.MouseUp, AddressOf picタイトル_MouseUp
        '//------------------------------------------------------------------------------------------
        Dim f = Me.Getフォーム_クライアント
        mArcSize = 10
        ' The outline is built at the form's full client size and becomes the form's Region, so
        ' the corners outside the arcs are not shown.
        Dim gp As System.Drawing.Drawing2D.GraphicsPath = Me.make吹き出し輪郭(0, 0, f.Width, f.Height)
        '吹き出しの輪郭で範囲を取得する
        Dim reg As System.Drawing.Region = New System.Drawing.Region(gp)
        'リージョンを設定する
        f.Region = reg
        'リソースを解放する
        gp.Dispose()
        reg.Dispose()
    End Sub

    Private Function make吹き出し輪郭(ByVal left As Integer, ByVal top As Integer, ByVal width As Integer, ByVal height As Integer) As GraphicsPath
        Dim gp As New GraphicsPath

        ' The bottom arcs sit at height minus two arc sizes, so adding one arc size here makes
        ' them end exactly at the given height. For example, with height 200 and arc 10 the value
        ' becomes 210, and the arc rectangle spans Y 190 to 200.
        height = height + mArcSize
        gp.StartFigure()

        ' Corners are added clockwise from top-left, and GraphicsPath joins consecutive arcs in
        ' one figure with straight lines. The right arcs start at width minus arc size, so width
        ' acts as the right edge coordinate and left is not added to it.
        gp.AddArc(New Rectangle(left, top, mArcSize, mArcSize), 180, 90)
        gp.AddArc(New Rectangle(width - mArcSize, top, mArcSize, mArcSize), -90, 90)
        gp.AddArc(New Rectangle(width - mArcSize, height - mArcSize - mArcSize, mArcSize, mArcSize), 0, 90)
        gp.AddArc(New Rectangle(left, height - mArcSize - mArcSize, mArcSize, mArcSize), 90, 90)
        gp.CloseFigure()
        Return gp
    End Function

    '--------------------------------------------------------------------------------------------
    '特殊描画
    '--------------------------------------------------------------------------------------------
    Private Sub base背景_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        '吹き出し形状 form
        Dim gp As GraphicsPath = make吹き出し輪郭(1, 1, 画面_base背景.Width - 1 - 1, 画面_base背景.Height - 1 - 1)
        Dim g As Graphics = e.Graphics()
        'GraphicsPathを描画
        g.DrawPath(Pens.Black, gp)
        'リソースを解放する
        gp.Dispose()
    End Sub

    Sub 初期表示_共通()

        ' The return value is reset to its initial value, and btnOK_Click ignores clicks while it
        ' is still that value.
        Run.利用者一覧リスト付き_ダイアログ_戻り値 = en.吹き出し_戻り値.吹き出し_初期値
        画面_OK_ボタン.Enabled = False

        ' Mail data gets none of the defaults below.
        If TypeOf (Me.Getデータ_基本()) Is cデータ_連絡メール Then

        Else

            Dim d As cデータ_日常業務_報告と連絡 = CType(Me.Getデータ_基本(), cデータ_日常業務_報告と連絡)

            With d

                ' A missing date defaults to today.
                If FCLib.mAdo.isNullDate(.年月日) = True Then .年月日 = FCLib.fc.d日付関係.当日(False)

            End With

            If Not 画面_lbl年月日 Is Nothing Then
                画面_lbl年月日.Text = FCLib.fc.d日付関係.和暦YMD(d.年月日, False)
            End If

            ' The flag is copied and cleared at once, so it cannot carry over to a later dialog.
            Dim is初期時間をセットしない = Is初期値_時刻セットしない : Is初期値_時刻セットしない = False
            ' Only a new record (empty 更新キー) with no time gets the current time, unless the flag
            ' asked to skip it.
            If "" = d.更新キー AndAlso mAdo.isNullDate(d.時刻) AndAlso is初期時間をセットしない = False Then d.時刻 = FCLib.fc.d日付関係.当日(False)

            If Not 画面_lbl時間 Is Nothing Then
                If FCLib.mAdo.isNullDate(d.時刻) Then
                    画面_lbl時間.Text = ""
                Else
                    画面_lbl時間.Text = FCLib.fc.d日付関係.H時M分(d.時刻, False)
                End If
            End If

            If "" = d.表示区分 Then d.表示区分 = "利用者名"
            If "" = d.表示色 Then d.表示色 = "黒" '{黒;赤;緑;青;紫;褐色}

            ' A record with a user selects that user in the shared user list and takes the name
            ' from the cache only if none is stored.
            If "" <> d.FK_利用者 Then
                Dim r = mCashManager.Get利用者情報(d.FK_利用者)
                mFirstCare_共通情報.Selected利用者Key = d.FK_利用者
                m利用者リスト.RefreshRiyosyaList()

                If "" = d.姓名 Then d.姓名 = r.simei

            Else
                m利用者リスト.UnSelectRiyosyaList()
                ' With no user, the name becomes a red prompt and the list selection is cleared.
                d.姓名 = "一覧からお選びください"
                画面_lbl姓名.ForeColor = Color.FromArgb(192, 0, 0)
            End If

            ' An unsaved record has nothing to delete.
            If "" = d.更新キー AndAlso Not 画面_削除_ボタン Is Nothing Then
                画面_削除_ボタン.Enabled = False
            End If
        End If

    End Sub

    Public Overrides Function InvokeScreen2Data() As Boolean
        Return MyBase.InvokeScreen2Data()
    End Function

    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)

    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Key As System.String)
        MyBase.カテゴリ別共通リスト_Click(PK_Key)

        ' Only report/contact data takes the chosen user, and IsUpdate marks the data as changed.
        If TypeOf (Me.Getデータ_基本()) Is cデータ_日常業務_報告と連絡 Then
            Dim r = mCashManager.Get利用者情報(PK_Key)

            画面_lbl姓名.ForeColor = Color.Blue
            画面_lbl姓名.Text = r.simei
            With CType(Me.Getデータ_基本(), cデータ_日常業務_報告と連絡)
                .FK_利用者 = r.PK_Key
                .姓名 = r.simei
                IsUpdate = True
            End With

        End If

        画面_base背景.Focus()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' OK stays inert until something moves the return value off its initial value.
        If Run.利用者一覧リスト付き_ダイアログ_戻り値 = en.吹き出し_戻り値.吹き出し_初期値 Then
            Exit Sub
        End If
        btnOK_Click_Extra()
        Run.利用者一覧リスト付き_ダイアログ_戻り値 = en.吹き出し_戻り値.吹き出し_OK
        If TypeOf (Me.Getデータ_基本()) Is cデータ_日常業務_報告と連絡 Then
            Run.日常業務吹き出し_データ = Me.Getデータ_基本()
        End If
        ' OK closes through the cancel path after setting the OK result and storing the data in
        ' Run.
        btnCancel_Click(sender, e)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Run.クライアントForm.Close()
        Run.Closed利用者一覧リスト付き_ダイアログ(False)
    End Sub

    Overridable Sub btnOK_Click_Extra()

    End Sub

    Private Sub btn削除_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ans = MsgBox("削除しますか？", MsgBoxStyle.YesNo)
        If ans = MsgBoxResult.No Then Exit Sub

        ' If DeleteData fails, the dialog stays open and the return value is not changed.
        If CType(Me.Getデータ_基本(), cデータ_日常業務_報告と連絡).DeleteData("", "") = False Then Exit Sub
        btn削除_Click_Extra()
        Run.利用者一覧リスト付き_ダイアログ_戻り値 = en.吹き出し_戻り値.吹き出し_削除
        btnCancel_Click(sender, e)
    End Sub

    Overridable Sub btn削除_Click_Extra()

    End Sub

    '--------------------------------------------------------------------------------------------
    '特殊描画
    '--------------------------------------------------------------------------------------------
    Private Sub picタイトル_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim g As Graphics = e.Graphics()
        If FCLib.fc._Isデザインモード() Then
            Exit Sub
        End If

    End Sub

    Private mIsタイトル_ドラッグ As Boolean
    Private mタイトルXY As Point
    ''' <summary>
    ''' The grab point is in title-picture coordinates. The picture moves with the form, so each
    ''' MouseMove shifts the form by the pointer's offset from that point.
    ''' </summary>
    Private Sub picタイトル_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        mIsタイトル_ドラッグ = True
        mタイトルXY.X = e.Location.X
        mタイトルXY.Y = e.Location.Y
    End Sub

    Private Sub picタイトル_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If mIsタイトル_ドラッグ Then
            Dim f = Me.Getフォーム_クライアント
            With f
                ' For example, grabbing at (40,5) and moving to (45,7) moves the form 5 right and
                ' 2 down.
                .Left = .Left + (e.Location.X - mタイトルXY.X)
                .Top = .Top + (e.Location.Y - mタイトルXY.Y)
                ' The new position is stored under the current service type from the office list,
                ' so each type keeps its own balloon position.
                mFirstCare_共通情報.サービス種類吹き出し_XY座標.Item(m事業所リスト.JigyosyoListOptionSyurui) = New Point(.Left, .Top)
            End With
        End If
    End Sub

    Private Sub picタイトル_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        mIsタイトル_ドラッグ = False
    End Sub

    ''' <summary>メモをヘルプメモに表示する</summary>
    Private Sub Showツールチップ(ByVal x As Integer, ByVal y As Integer, ByVal text As String)
        画面_ツールチップ.Show(text, Me.Getフォーム_クライアント, x, y, 30 * 1000)
    End Sub

    ''' <summary>
    ''' Overridable. The base version only stores the clicked date into the data.
    ''' </summary>
    Overridable Sub クライアントForm_Clickカレンダー日付(ByVal sender As MyCalendar, ByVal clickDate As DateTime, ByVal dayList As Boolean())
        With CType(Me.Getデータ_基本(), cデータ_日常業務_報告と連絡)
            .年月日 = clickDate
        End With
    End Sub

    ''' <summary>
    ''' This dialog always asks for the user information list.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function
End Class
