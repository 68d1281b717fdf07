''' <summary>
''' A composite control that stacks a reading selector (MySelectYomi1), a header panel, a list of
''' FCLib.cComboData rows and a footer panel inside Panel1. Layout is recomputed in the constructor
''' and on every Panel1 resize, and the list height is snapped to whole rows. List methods (add,
''' get, update, delete, index, update bracketing) forward to MySelectList1. Events from the child
''' controls are re-raised as this control's own events, so a host can paint rows, header and
''' footer, pick selector colours, and cancel or react to clicks.
''' </summary>
Public Class MyNameList
    Public Sub 表示形式(ByVal majorNo As Integer, ByVal minorNo As Integer _
                                        , ByVal pageNo As Integer)
    End Sub
	''' <summary>
	''' Rerunning the layout on each resize keeps the children at Panel1's width and lets the number
	''' of visible rows follow its height.
	''' </summary>
	Private Sub Panel1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.SizeChanged
		repositioning()
	End Sub
	Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        repositioning()

    End Sub
	''' <summary>
	''' The steps must run in this order: the header first, then the list, whose Top depends on the
	''' header, then the footer, whose Top depends on the list's final height.
	''' </summary>
	Private Sub repositioning()

        With Me.My3Dパネル1
			.Left = 0
            .Width = Me.Panel1.Width
            .Top = MySelectYomi1.Height + 1
            ' The footer takes the header's height here, before h is computed below, so h
            ' subtracts a footer band of that height.
            Me.My3Dパネル2.Height = .Height
        End With
        With Me.MySelectList1
            .Left = 0
            .Width = Me.Panel1.Width
            .Top = My3Dパネル1.Top + My3Dパネル1.Height
            Dim h, l As Integer
            ' h is the room left for the list. For example, a Panel1 height of 330 with a selector
            ' of 30 and header and footer of 18 each gives h = 264.
            h = Me.Panel1.Height - MySelectYomi1.Height  - My3Dパネル1.Height - My3Dパネル2.Height
            ' l is the pitch of one row: the row height plus the gap between rows.
            l = Me.MySelectList1._My行の高さ + Me.MySelectList1._My行間
            ' h \ l keeps only whole rows, so the list does not run past the space h. Example:
            ' h = 264, l = 17 gives 15 rows, so the height is 1 + 255 = 256. l must not be 0,
            ' because the integer division then throws.
            .Height = 1 + (h \ l) * l

        End With
        With Me.My3Dパネル2
            .Left = 0
            .Width = Me.My3Dパネル1.Width
            ' The footer sits directly under the snapped list, so any leftover height from the row
            ' rounding falls below the footer.
            .Top = Me.MySelectList1.Top + Me.MySelectList1.Height + 0

        End With

        ' The control's height can only grow here. It is raised when the footer's bottom would
        ' fall outside it and is never reduced.
        If Me.Height < My3Dパネル2.Top + My3Dパネル2.Height Then
            Me.Height = My3Dパネル2.Top + My3Dパネル2.Height
        End If

    End Sub
    Public Sub SetYomiBackColor(ByVal color As Color)
        Me.MySelectYomi1.SetBackColor(color)

    End Sub
    Public Function ListCount() As Integer
        Return MySelectList1.List.Count

    End Function
    Public Sub ListClear()
        MySelectList1.ListClear()

    End Sub
    ''' <summary>
    ''' An index outside 0 to Count-1 returns Nothing instead of throwing, so callers must test the
    ''' result.
    ''' </summary>
    Public Function ListGet(ByVal Index As Integer) As FCLib.cComboData
        If 0 <= Index AndAlso Index < MySelectList1.List.Count Then
            Return MySelectList1.List.Item(Index)
        Else
            Return Nothing
        End If
    End Function
    Public Sub ListAdd(ByVal obj As FCLib.cComboData)
        MySelectList1.ListAdd(obj)
    End Sub
    ''' <summary>
    ''' The update works directly on List by removing the item and inserting the new one at the same
    ''' position. Index must already exist, or RemoveAt throws.
    ''' </summary>
    Public Sub ListUpd(ByVal Index As Integer, ByVal obj As FCLib.cComboData)
        MySelectList1.List.RemoveAt(Index)
        MySelectList1.List.Insert(Index, obj)
    End Sub
    Public Sub ListDel(ByVal Index As Integer)
        MySelectList1.ListDel(Index)
    End Sub
    Public Property ListIndex() As Integer
        Get
            Return MySelectList1.ListIndex
        End Get
        Set(ByVal value As Integer)
            MySelectList1.ListIndex = value
        End Set
    End Property
    Public Sub BeginUpdate()
        MySelectList1.BeginUpdate()

    End Sub
    Public Sub EndUpdate()
        ' The header and footer are repainted too, so they redraw alongside the rebuilt list.
        MySelectList1.EndUpadte()
        My3Dパネル1.Refresh()
        My3Dパネル2.Refresh()

    End Sub
    Public Overrides Sub Refresh()
        My3Dパネル1.Refresh()
        My3Dパネル2.Refresh()
        MySelectList1.Refresh()
    End Sub
    Private Sub MySelectYomi1_MyPaintingButton(ByVal sender As MyButton, _
                            ByVal g As System.Drawing.Graphics, _
                            ByVal Status As FCLib.en.ボタン_表示状態, _
                            ByRef IsNoDisp As Boolean, _
                            ByRef g3dList As Microsoft.VisualBasic.Collection) Handles MySelectYomi1._MyPaintingButton
        ' One g3D_Data is built with the button's text, font and 3D colours and appended to
        ' g3dList, which is handed back ByRef to the selector for drawing.
        Dim g3d As New FCLib.g3D_Data
        With sender
            g3d.文字列 = ._My文字列
            g3d.文字表示位置 = FCLib.fc.gグラフィック関係.eVal_g3d表示位置(0)
            ' The selected button gets white text and every other button gets black text.
            If ._MyIs選択状態 Then
                g3d.文字色 = System.Drawing.Color.White
            Else
                g3d.文字色 = System.Drawing.Color.Black
            End If
            g3d.文字フォント = FCLib.fc.gグラフィック関係.drawフォント作成("ＭＳ ゴシック", 9, System.Drawing.FontStyle.Regular)

            ' The defaults are a Gainsboro face and highlight with a mid-grey shadow. Handlers of
            ' _MySelectYomiColor get these ByRef and may replace them before they are applied
            ' below.
            Dim bkColor, kageColor, meiKage As System.Drawing.Color
            bkColor = System.Drawing.Color.Gainsboro
            kageColor = System.Drawing.Color.Gainsboro
            meiKage = Color.FromArgb(134, 134, 134)
            RaiseEvent _MySelectYomiColor(bkColor, kageColor, meiKage)
            g3d.表面色 = bkColor
            g3d.明影色 = kageColor
            g3d.暗影色 = meiKage
            ' The selector's background is set to the same face colour, so the area around the
            ' buttons matches them.
            MySelectYomi1.SetBackColor(bkColor)

            g3dList.Add(g3d)
        End With

    End Sub
    Private Sub MySelectYomi1_MySelectYomi(ByVal Index As Integer) Handles MySelectYomi1._MySelectYomi
        RaiseEvent _MySelectYomi(Index)
    End Sub
    Private Sub MySelectYomi1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MySelectYomi1.Load
        ' When the selector loads, the first reading, at index 0, is selected.
        Me.MySelectYomi1.SelectYomi(0)

    End Sub
    Private Sub MySelectList1_MyBeforePaint(ByVal sender As MyButton, _
                        ByVal Index As Integer, _
                        ByVal g As System.Drawing.Graphics, _
                        ByVal Status As FCLib.en.ボタン_表示状態, _
                        ByRef cd As FCLib.cComboData, _
                        ByRef IsNoDisp As Boolean, _
                        ByRef g3dList As Microsoft.VisualBasic.Collection) Handles MySelectList1._MyPainting
        ' All ByRef arguments pass straight through, so a host handler's changes to cd, IsNoDisp
        ' or g3dList reach the list's row painting.
        RaiseEvent _My行情報_Painting(sender, Index, g, Status, cd, IsNoDisp, g3dList)

    End Sub
    Private Sub MySelectList1_MyListBeforeClick(ByVal sender As MyButton, _
                    ByRef isCancel As Boolean, _
                    ByRef obj As FCLib.cComboData, _
                    ByRef クリック直前のObj As FCLib.cComboData, _
                    ByRef クリックされようとしているObj As FCLib.cComboData) Handles MySelectList1._MyListClicking


        ' Because isCancel and the objects are ByRef, any value a host handler sets is what
        ' MySelectList1 sees once the event returns.
        RaiseEvent _MyClicking(sender, isCancel, obj, クリック直前のObj, クリックされようとしているObj)

    End Sub
    Private Sub MySelectList1_MyListClick(ByVal Index As Integer, _
                        ByRef obj As FCLib.cComboData) Handles MySelectList1._MyListClick
        RaiseEvent _MyClick(Index, obj)

    End Sub
    Private Sub My3Dパネル1_MyPainting(ByVal sender As My3Dパネル, _
        ByVal g As System.Drawing.Graphics, _
        ByRef IsNoDisp As Boolean, _
        ByRef g3dList As Microsoft.VisualBasic.Collection) Handles My3Dパネル1._MyPainting
        RaiseEvent _Myヘッダ_Painting(sender, g, IsNoDisp, g3dList)

    End Sub
    Private Sub My3Dパネル2_MyPainting(ByVal sender As My3Dパネル, _
        ByVal g As System.Drawing.Graphics, _
        ByRef IsNoDisp As Boolean, _
        ByRef g3dList As Microsoft.VisualBasic.Collection) Handles My3Dパネル2._MyPainting
        RaiseEvent _Myフッタ_Painting(sender, g, IsNoDisp, g3dList)

    End Sub
    Public Event _MyClicking(ByVal sender As MyButton, _
                    ByRef isCancel As Boolean, _
                    ByRef clickObj As FCLib.cComboData, _
                    ByRef クリック直前のObj As FCLib.cComboData, _
                    ByRef クリックされようとしているObj As FCLib.cComboData)
    Public Event _MyClick(ByVal Index As Integer, _
                        ByRef obj As FCLib.cComboData)
    Public Event _MySelectYomi(ByVal Index As Integer)
    ''' <summary>
    ''' This event is raised while each selector button is painted, with the three default colours
    ''' that the handler may overwrite.
    ''' </summary>
    Public Event _MySelectYomiColor(ByRef o表面色 As Color, ByRef o明影色 As Color, ByRef o暗影色 As Color)
    Public Event _My行情報_Painting(ByVal sender As MyButton, _
                        ByVal Index As Integer, _
                        ByVal g As System.Drawing.Graphics, _
                        ByVal Status As FCLib.en.ボタン_表示状態, _
                        ByRef cd As FCLib.cComboData, _
                        ByRef IsNoDisp As Boolean, _
                        ByRef g3dList As Microsoft.VisualBasic.Collection)
    Public Event _Myヘッダ_Painting(ByVal sender As My3Dパネル, _
        ByVal g As System.Drawing.Graphics, _
        ByRef IsNoDisp As Boolean, _
        ByRef g3dList As Microsoft.VisualBasic.Collection)
    Public Event _Myヘッダ_Painted(ByVal sender As My3Dパネル, _
        ByVal g As System.Drawing.Graphics, _
        ByVal g3dList As Microsoft.VisualBasic.Collection)
    Public Event _Myフッタ_Painting(ByVal sender As My3Dパネル, _
        ByVal g As System.Drawing.Graphics, _
        ByRef IsNoDisp As Boolean, _
        ByRef g3dList As Microsoft.VisualBasic.Collection)
    Public Event _Myフッタ_Painted(ByVal sender As My3Dパネル, _
        ByVal g As System.Drawing.Graphics, _
        ByVal g3dList As Microsoft.VisualBasic.Collection)

End Class
