' Provides a shared abstract base for a balloon-shaped reservation dialog whose controls are
' supplied by subclasses through the abstract properties. InitContorols wires the button, paint
' and mouse handlers and clips the client form to a rounded outline, so it must run after the form
' has its final size. OK and delete store the reservation data and a return value in shared
' fields, then close through the cancel handler. Dragging the title picture moves the form and
' saves its position per list option type.
Option Strict On
Option Explicit On

Imports System.Drawing.Drawing2D
Imports FCLib
Imports FcNpoi.code
Imports Microsoft.VisualBasic

Public MustInherit Class cV4_吹き出し_予約_共通
    Inherits c画面_基本
    Public タイトル_サービスコードと名称 As String = ""
    Private mToolTipXY As System.Drawing.Point
    ''' <summary>
    ''' Arc diameter of the rounded corners. InitContorols raises it to 10 before building the form
    ''' region, and later outline paints reuse that value.
    ''' </summary>
    Private mArcSize As Integer = 8 '吹き出し図形の角丸の大きさ
    Private mIsタイトル_ドラッグ As Boolean
    Private mタイトルXY As Point
    Public MustOverride ReadOnly Property 画面_base背景 As System.Windows.Forms.PictureBox
    Public MustOverride ReadOnly Property 画面_picタイトル As PictureBox
    Public MustOverride ReadOnly Property 画面_lblサービス種類タイトル As Label
    Public MustOverride ReadOnly Property 画面_dateカレンダー As MyCalendar
    Public MustOverride ReadOnly Property 画面_OK_ボタン As Button
    Public MustOverride ReadOnly Property 画面_Cancel_ボタン As Button
    Public MustOverride ReadOnly Property 画面_削除_ボタン As Button
    Public MustOverride ReadOnly Property 画面_ツールチップ As ToolTip

    Public Function 予約データ() As cデータ_予約情報
        Return CType(Me.Getデータ_基本, cデータ_予約情報)
    End Function
    Public Sub InitContorols()
        画面_lblサービス種類タイトル.Visible = False
        AddHandler Me.画面_OK_ボタン.Click, AddressOf btnOK_Click
        AddHandler Me.画面_Cancel_ボタン.Click, AddressOf btnCancel_Click
        AddHandler Me.画面_削除_ボタン.Click, AddressOf btn削除_Click
        AddHandler 画面_base背景.Paint, AddressOf base背景_Paint
        AddHandler 画面_picタイトル.Paint, AddressOf picタイトル_Paint
        AddHandler 画面_picタイトル.MouseDown, AddressOf picタイトル_MouseDown
        AddHandler 画面_picタイトル.MouseMove, AddressOf picタイトル_MouseMove
        AddHandler 画面_picタイトル.MouseUp, AddressOf picタイトル_MouseUp

        Dim frm = Me.Getフォーム_クライアント
        mArcSize = 10
        Dim path = make吹き出し輪郭(0, 0, frm.Width, frm.Height)
        ' The region built from the outline is what makes the form balloon-shaped: everything
        ' outside the rounded path is clipped away.
        Dim rg As New Region(path)
        frm.Region = rg
        ' Only the path: the form keeps the region it was given (Mono clips each paint to it).
        path.Dispose()
    End Sub

    ''' <summary>
    ''' 吹き出し型の輪郭を作る
    ''' </summary>
    Private Function make吹き出し輪郭(ByVal left As Integer, ByVal top As Integer, ByVal width As Integer, ByVal height As Integer) As GraphicsPath
        Dim gp As New GraphicsPath()
        ' Height is extended and the bottom arcs are placed at height minus two arc sizes, so the
        ' outline still ends at the original bottom. For example, height 100 and arc 10 give a
        ' bottom arc box spanning 90 to 100. Width is used directly as the right edge, not as left
        ' plus width.
        height += mArcSize
        gp.StartFigure()
        gp.AddArc(New Rectangle(left, top, mArcSize, mArcSize), 180, 90)
        gp.AddArc(New Rectangle(width - mArcSize, top, mArcSize, mArcSize), -90, 90)
        gp.AddArc(New Rectangle(width - mArcSize, height - mArcSize - mArcSize, mArcSize, mArcSize), 0, 90)
        gp.AddArc(New Rectangle(left, height - mArcSize - mArcSize, mArcSize, mArcSize), 90, 90)
        gp.CloseFigure()
        Return gp
    End Function

    Private Sub base背景_Paint(sender As Object, e As PaintEventArgs)
        ' The outline is inset by one pixel on each side so the black border stays inside the
        ' control.
        Dim gp = make吹き出し輪郭(1, 1, 画面_base背景.Width - 1 - 1, 画面_base背景.Height - 1 - 1)
        e.Graphics.DrawPath(System.Drawing.Pens.Black, gp)
        gp.Dispose()
    End Sub

    ''' <param name="i提供票用_日付リスト">          
    ''' 1:利用者一覧で、複数行追加。日毎のサービス提供票。
    ''' 0:複数行追加だけど、まだ、事前準備中  
    '''</param>
    Sub 初期表示_共通(ByRef i提供票用_日付リスト() As Boolean)
        サービス種類吹き出し_戻り値 = en.吹き出し_戻り値.追加
        画面_OK_ボタン.Enabled = False
    End Sub

    Public Overrides Function InvokeScreen2Data() As Boolean

    End Function
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)

    End Sub
    Private Sub btnOK_Click(sender As Object, e As EventArgs)
        ' When validation fails, the dialog stays open and no data or return value is stored.
        If IsDataOK(True) = False Then Return
        ' The subclass hook runs before the reservation data is captured, so any changes it makes
        ' are included.
        btnOK_Click_Extra()
        吹き出し_予約_スケジュール = 予約データ()
        サービス種類吹き出し_戻り値 = en.吹き出し_戻り値.OK
        ' Closing goes through the cancel handler, so the OK return value set above is the only
        ' thing that distinguishes this path from a cancel.
        btnCancel_Click(sender, e)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs)
        クライアントForm.Close()
        Closedサービス種類吹き出し(False)
    End Sub

    Public Overridable Sub btnOK_Click_Extra()
    End Sub

    Private Sub btn削除_Click(sender As Object, e As EventArgs)
        Click吹き出し_削除ボタン()
    End Sub

    Public Overridable Sub Click吹き出し_削除ボタン()
        ' Answering No leaves the data and the return value untouched and keeps the dialog open.
        If MsgBox(Prompt:="削除しますか？", Buttons:=MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return

        サービス種類吹き出し_戻り値 = en.吹き出し_戻り値.削除
        吹き出し_予約_スケジュール = 予約データ()
        ' Nothing is passed because the cancel handler ignores its arguments.
        btnCancel_Click(Nothing, Nothing)
    End Sub


    Private Sub picタイトル_Paint(sender As Object, e As PaintEventArgs)
        Dim gr = e.Graphics
        ' The title text is drawn only at run time, at offset (3,3), taken from the label that
        ' InitContorols hides.
        If (Not fc._Isデザインモード()) Then
            fc.gグラフィック関係.draw文字列(gr, 3, 3, 画面_lblサービス種類タイトル.Text, System.Drawing.Color.Black, "ＭＳ ゴシック", 10, True)
        End If
    End Sub
    Private Sub picタイトル_MouseDown(sender As Object, e As MouseEventArgs)
        mIsタイトル_ドラッグ = True

        ' Records the grab point relative to the title control; MouseMove measures movement from
        ' this point.
        mタイトルXY.X = e.Location.X
        mタイトルXY.Y = e.Location.Y
    End Sub

    Private Sub picタイトル_MouseMove(sender As Object, e As MouseEventArgs)
        If mIsタイトル_ドラッグ Then
            Dim frm = Me.Getフォーム_クライアント
            With frm
                ' The form moves by the cursor's offset from the grab point. For example, a grab
                ' at (20,5) and a move to (25,7) shift the form by (5,2).
                .Left = frm.Left + (e.Location.X - mタイトルXY.X)
                .Top = frm.Top + (e.Location.Y - mタイトルXY.Y)
                ' Saves the form's new top-left in shared info, keyed by the current list option
                ' type.
                mFirstCare_共通情報.サービス種類吹き出し_XY座標(m事業所リスト.JigyosyoListOptionSyurui) = New System.Drawing.Point(frm.Left, frm.Top)
            End With
        End If
    End Sub

    Private Sub picタイトル_MouseUp(sender As Object, e As MouseEventArgs)
        mIsタイトル_ドラッグ = False
    End Sub
    Private Sub Showツールチップ(x As Integer, y As Integer, text As String)
    End Sub
    Public Function ShowMsg(ByVal msg As String, Optional ByVal button As MsgBoxStyle = MsgBoxStyle.OkOnly) As MsgBoxResult
        Select Case button
            Case MsgBoxStyle.OkOnly, MsgBoxStyle.OkCancel, MsgBoxStyle.YesNo, MsgBoxStyle.YesNoCancel
                ' These four styles gain SystemModal; for example, YesNo becomes YesNo Or
                ' SystemModal. Any other style is passed through unchanged.
                button = MsgBoxStyle.SystemModal Or button
        End Select
        Return MsgBox(msg, buttons:=button)
    End Function
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        ' This dialog always reports that no list is to be shown.
        Return en.XXリスト表示.リスト表示なし
    End Function

End Class
