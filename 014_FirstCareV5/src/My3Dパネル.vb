Imports FCLib

''' <summary>
''' A raised (or flat) 3D panel that shows a caption: labels, headings and period boxes on many screens.
''' Handlers of _MyPainting may add g3D_Data items to g3dList to replace the default face, or set
''' IsNoDisp to draw nothing themselves.
''' </summary>
Public Class My3Dパネル
    Inherits System.Windows.Forms.UserControl

    Public Event _MyPainting(ByVal sender As My3Dパネル, ByVal g As System.Drawing.Graphics, ByRef IsNoDisp As Boolean, ByRef g3dList As Microsoft.VisualBasic.Collection)

    Private mText As String = ""
    Private mFont As Font
    Private mAlign As en.文字列表示位置 = en.文字列表示位置.中央
    Private mShape As en.PanelType = en.PanelType.凸
    Private mTextColor As Color = Color.Black
    Private mFaceColor As Color = SystemColors.Control
    Private mLightColor As Color = Color.White
    Private mDarkColor As Color = Color.Gray
    Private mToolTipText As String = ""
    Private ReadOnly mToolTip As New ToolTip()

    Public Sub New()
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
    End Sub

    Public Property _My文字列() As String
        Get
            Return mText
        End Get
        Set(ByVal value As String)
            mText = If(value, "")
            Invalidate()
        End Set
    End Property

    ''' <summary>The caption font; Nothing means the control's own Font.</summary>
    Public Property _My文字列フォント() As Font
        Get
            Return mFont
        End Get
        Set(ByVal value As Font)
            mFont = value
            Invalidate()
        End Set
    End Property

    Public Property _My文字表示位置() As en.文字列表示位置
        Get
            Return mAlign
        End Get
        Set(ByVal value As en.文字列表示位置)
            mAlign = value
            Invalidate()
        End Set
    End Property

    ''' <summary>凸 is raised (light top-left edge, dark bottom-right); the other shapes are drawn flat.</summary>
    Public Property _Myパネル形状() As en.PanelType
        Get
            Return mShape
        End Get
        Set(ByVal value As en.PanelType)
            mShape = value
            Invalidate()
        End Set
    End Property

    Public Property _My通常_文字色() As Color
        Get
            Return mTextColor
        End Get
        Set(ByVal value As Color)
            mTextColor = value
            Invalidate()
        End Set
    End Property

    Public Property _My通常_表面色() As Color
        Get
            Return mFaceColor
        End Get
        Set(ByVal value As Color)
            mFaceColor = value
            Invalidate()
        End Set
    End Property

    Public Property _My通常_左上枠色() As Color
        Get
            Return mLightColor
        End Get
        Set(ByVal value As Color)
            mLightColor = value
            Invalidate()
        End Set
    End Property

    Public Property _My通常_右下枠色() As Color
        Get
            Return mDarkColor
        End Get
        Set(ByVal value As Color)
            mDarkColor = value
            Invalidate()
        End Set
    End Property

    Public Property _Myツールチップ() As String
        Get
            Return mToolTipText
        End Get
        Set(ByVal value As String)
            mToolTipText = If(value, "")
            mToolTip.SetToolTip(Me, mToolTipText)
        End Set
    End Property

    ''' <summary>The drawing position of a caption alignment (left/right, top/middle, as its name says).</summary>
    Friend Shared Function To表示位置(ByVal a As en.文字列表示位置) As en.表示位置
        Dim name As String = a.ToString()
        Dim isLeft As Boolean = name.Contains("左")
        Dim isRight As Boolean = name.Contains("右")
        Dim isTop As Boolean = name.Contains("上")
        If isLeft AndAlso isTop Then Return en.表示位置.左上
        If isLeft Then Return en.表示位置.左中
        If isRight AndAlso isTop Then Return en.表示位置.右上表示
        If isRight Then Return en.表示位置.右寄せ
        Return en.表示位置.中央
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g3d As New g3D_Data
        g3d.文字列 = mText
        g3d.文字色 = mTextColor
        g3d.文字フォント = If(mFont, Me.Font)
        g3d.文字表示位置 = To表示位置(mAlign)
        g3d.表面色 = mFaceColor
        If mShape = en.PanelType.凸 Then
            g3d.明影色 = mLightColor
            g3d.暗影色 = mDarkColor
        Else
            g3d.明影色 = mDarkColor
            g3d.暗影色 = mDarkColor
        End If

        Dim isNoDisp As Boolean = False
        Dim g3dList As New Microsoft.VisualBasic.Collection
        RaiseEvent _MyPainting(Me, e.Graphics, isNoDisp, g3dList)
        If isNoDisp Then Exit Sub
        If g3dList.Count = 0 Then g3dList.Add(g3d)
        fc.gグラフィック関係.draw3Dボタン(e.Graphics, 0, 0, Width - 1, Height - 1, g3dList, True)
    End Sub

End Class
