' Drives the アサインPro link TOP screen. It creates the form, hides its controls until the program
' starts, wires its events and hands the form to Run. The c画面_基本 overrides return no data, accept
' any input and request no shared list. Buttons open the upload dialog after a permission check or
' start helper assignment, and the form's visibility toggles the category list. Shared helpers
' pause and resume a control's redraw.
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Public Class cアサインPro連携_TOP画面 : Inherits c画面_基本

    Private WithEvents クライアントForm As fアサインPro連携_TOP画面
    Private アサインPro連携基本 As New cアサインPro_連携基本

    Public Sub New()
        クライアントForm = New fアサインPro連携_TOP画面
        初期処理前_コントロール非表示()
        AddHandler_Sub()
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing
    End Function
    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        Return True
    End Function

    Public Overrides Sub クライアントForm_Myプログラム開始()
        Call 初期処理前_コントロール全表示(Nothing)
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing 'クライアントFormを消す。
    End Sub
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function


#Region "AddHandler,Sub"

    Private Sub AddHandler_Sub()

        AddHandler クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化
        AddHandler クライアントForm.Button1.Click, AddressOf クライアントForm_アップロードClick
        AddHandler クライアントForm.Button2.Click, AddressOf button3_Click
        AddHandler クライアントForm.Button3.Click, AddressOf クライアントForm_ヘルパーアサイン起動Click

        AddHandler クライアントForm.Shown, AddressOf クライアントForm_Shown
    End Sub

    Private Sub クライアントForm_最小化(sender As Object, e As EventArgs)
        ' クライアントForm_Nothing clears the form reference, so a late VisibleChanged must not use it.
        If クライアントForm Is Nothing Then Exit Sub
        If クライアントForm.Visible Then
            Call カテゴリ別共通リスト_通常表示()
        Else
            Call カテゴリ別共通リスト_非表示()
        End If

    End Sub

    Private Sub クライアントForm_アップロードClick(sender As Object, e As EventArgs)
        ' Without the link permission the upload dialog is never created. With it, the modal
        ' dialog is disposed when it closes.
        If アサインPro連携基本.Is権限_アサインPro連携 = False Then
            MsgBox("アサインProデータ連携の権限がありません。")
            Exit Sub
        Else
            Using d利用者情報_各種登録情報のアップロード = New d利用者情報_各種登録情報のアップロード()
                d利用者情報_各種登録情報のアップロード.ShowDialog()
            End Using
        End If

    End Sub
    Private Sub クライアントForm_ヘルパーアサイン起動Click(sender As Object, e As EventArgs)

        Call RunNew_タブボタン_タブシート.ヘルパーアサインの起動()

    End Sub

    ''' <summary>
    ''' Shown fires after the form is first displayed, so initialization runs with the form already
    ''' on screen.
    ''' </summary>
    Private Sub クライアントForm_Shown(sender As Object, e As EventArgs)
        画面の初期化()
    End Sub

#End Region

#Region "コントロール一時停止"
    <DllImport("user32.dll")>
    Public Shared Function SendMessage(ByVal hWnd As HandleRef, ByVal msg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    End Function

    Private Const WM_SETREDRAW As Integer = 11

    Public Shared Sub BeginControlUpdate(ByVal control As Control)
        ' Reading Handle creates the window if it does not exist yet, and HandleRef keeps the
        ' control alive during the native call. A wParam of 0 stops the control from repainting.
        Dim wparam As New HandleRef(control, control.Handle)
        SendMessage(wparam, WM_SETREDRAW, IntPtr.Zero, IntPtr.Zero)
    End Sub

    Public Shared Sub EndControlUpdate(ByVal control As Control)
        Dim wparam As New HandleRef(control, control.Handle)
        ' A wParam of 1 turns redraw back on, and Invalidate repaints changes made while redraw
        ' was off. Each Begin call needs a matching End call, or the control never repaints.
        SendMessage(wparam, WM_SETREDRAW, New IntPtr(1), IntPtr.Zero)
        control.Invalidate()
    End Sub
#End Region

End Class
