''' <summary>
''' Builds a strip of page-switch buttons and routes their clicks. On load, ButtonList is filled,
''' each button's TabIndex is set to its list position, click handlers are attached, and the button
''' matching Run.PageNo is disabled. A click raises _MyButtonsClick, then calls Run.DispatchPage
''' with that index unless 変更フラグ is set.
''' </summary>
Public Class Abstract提供サービス_H27計画書ページ切り替えボタン
    ''' <summary>
    ''' 解除、選択フラグは変更で利用
    ''' </summary>
    ''' <remarks></remarks>
    Public 変更フラグ As Boolean
    Public Event _MyButtonsClick(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event _MyButtonsClicking(ByVal sender As MyButton, ByRef isCancel As Boolean)

    Private mタブシート_番号 As en.タブシート_番号

    Public ReadOnly Property タブボタン番号 As en.タブボタン_番号
        Get
            Return en.タブボタン_番号.居宅サービス計画
        End Get
    End Property

    Public Property タブシート_番号 As en.タブシート_番号
        Get
            Return mタブシート_番号
        End Get
        Set(ByVal value As en.タブシート_番号)
            mタブシート_番号 = value
        End Set
    End Property
    Private Sub btn_MyClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim clickedButton As MyButton = DirectCast(sender, MyButton)
        If clickedButton.Name = btn旧フォーマット.Name Then
            ' The old-format button clears the selected format before listeners or the page
            ' dispatch see the click.
            PropIni_.計画書_選択フォーマット = ""
        End If

        RaiseEvent _MyButtonsClick(sender, e)

        ' While 変更フラグ is set, only listeners react and no page is dispatched.
        If Not 変更フラグ Then Run.DispatchPage(タブボタン番号, mタブシート_番号, clickedButton.TabIndex, False)
    End Sub
    Public Sub btn_MyClicking(ByVal sender As MyButton, ByRef isCancel As Boolean)
        ' isCancel is ByRef, so a handler that sets it True passes that back to the caller.
        RaiseEvent _MyButtonsClicking(sender, isCancel)
    End Sub

    ''' <summary>
    ''' This order sets each button's TabIndex, so reordering changes which page each button
    ''' dispatches.
    ''' </summary>
    Protected Overridable Sub AddButtonList()
        ButtonList.Add(btn通所介護計画書)
        ButtonList.Add(btn機能訓練計画書)
        ButtonList.Add(btn通所介護計画書評価)
        ButtonList.Add(btn機能訓練計画書評価)
        ButtonList.Add(btn旧フォーマット)
    End Sub

    Protected ButtonList As New List(Of MyButton)
    Private Sub My居宅_H27計画書PageButton_Load(sender As Object, e As EventArgs) Handles Me.Load
        AddButtonList()
        Dim i As Integer
        For i = 0 To ButtonList.Count - 1
            With ButtonList(i)
                .TabIndex = i
                AddHandler ._MyClick, AddressOf btn_MyClick
                AddHandler ._MyClicking, AddressOf btn_MyClicking
                ' With Run.PageNo 2, the third button is disabled, since it points to the current
                ' page.
                .Enabled = (.TabIndex <> Run.PageNo)
                If .Name = btn旧フォーマット.Name Then
                    .Enabled = True
                End If

            End With
        Next
    End Sub

End Class
