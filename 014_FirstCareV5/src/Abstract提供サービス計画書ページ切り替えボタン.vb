' A bar of page-switch buttons for the plan document screens. On load, the buttons from
' AddButtonList get TabIndex set to their list position, get click handlers, and the button for
' the current page is disabled. A click is re-raised as this class's own event. Then, unless 変更フラグ
' is set, Run.DispatchPage is called with the button's TabIndex as the page.
Option Compare Binary
Option Strict On
Option Explicit On

Public Class Abstract提供サービス計画書ページ切り替えボタン
    Public 変更フラグ As Boolean
    Public Event _MyButtonsClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Public Event _MyButtonsClicking(ByVal sender As MyButton, ByRef isCancel As Boolean)

    Public ReadOnly Property タブボタン番号() As en.タブボタン_番号
        Get
            Return en.タブボタン_番号.居宅サービス計画
        End Get
    End Property

    Private mタブシート_番号 As en.タブシート_番号
    Public Property タブシート_番号() As en.タブシート_番号
        Get
            Return mタブシート_番号
        End Get
        Set(value As en.タブシート_番号)
            mタブシート_番号 = value
        End Set
    End Property

    Private Sub btn_MyClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sndr As MyButton = CType(sender, MyButton)

        ' The H27 button stores its format in PropIni_ before listeners or navigation run.
        If sndr.Name = "btnH27フォーマット" Then
            PropIni_.計画書_選択フォーマット = "H27"
        End If

        RaiseEvent _MyButtonsClick(sender, e)

        ' Listeners to _MyButtonsClick can set this public flag to stop navigation.
        If Not 変更フラグ Then
            Run.DispatchPage(タブボタン番号, mタブシート_番号, sndr.TabIndex, False)
        End If
    End Sub

    Public Sub btn_MyClicking(ByVal sender As MyButton, ByRef isCancel As Boolean)
        ' isCancel is ByRef, so changes made by handlers flow back to the clicked button.
        RaiseEvent _MyButtonsClicking(sender, isCancel)
    End Sub

    Protected ButtonList As New List(Of MyButton)
    ''' <summary>
    ''' Overrides can append buttons; list order sets each TabIndex and therefore the page it
    ''' dispatches to.
    ''' </summary>
    Protected Overridable Sub AddButtonList()
        ButtonList.Add(btn基本情報)
        ButtonList.Add(btn利用者状況)
    End Sub

    Private Sub My居宅_計画書PageButton_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AddButtonList()
        For i As Integer = 0 To ButtonList.Count - 1
            ButtonList(i).TabIndex = i
            AddHandler ButtonList(i)._MyClick, AddressOf btn_MyClick
            AddHandler ButtonList(i)._MyClicking, AddressOf btn_MyClicking
            ' With only the two base buttons and Run.PageNo 1, btn利用者状況 (index 1) is disabled.
            ButtonList(i).Enabled = Not (ButtonList(i).TabIndex = Run.PageNo)

            ' The H27 button stays enabled even when its index matches the current page.
            If ButtonList(i).Name = "btnH27フォーマット" Then
                ButtonList(i).Enabled = True
            End If
        Next
    End Sub
End Class
