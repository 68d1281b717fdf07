' A PictureBox subclass that holds the settings for one printed cell: its type, up to three
' strings, font, colours, alignment, masking option, copy count and flags. Most setters store the
' value and call Refresh so the control repaints at once. _Is印刷しない, _Is墨消し印刷, _部数 and _Is文字列_固定
' only store. The image setter depends on the cell type already being set. At InitLayout and on
' every resize, the layout is forced back to no border, a fully transparent back colour and no
' auto-size. Two read-only properties turn the alignment settings into small pixel offsets.
Partial Public Class My印刷_Cell
    Inherits System.Windows.Forms.PictureBox
    Private m印刷Cell_タイプ As enum印刷Cell_タイプ = enum印刷Cell_タイプ.枠あり_細線
    Private mIs印刷しない As Boolean = False
    Private mイメージ_データ As Image
    ''' <summary>
    ''' Field initializers run when the instance is created, so this copies Name as it is at that
    ''' moment and does not follow later changes to Name.
    ''' </summary>
    Private m文字列1 As String = Me.Name
    Private m文字列2 As String = ""
    Private m文字列3 As String = ""
    Private mIs墨消し印刷 As FCLib.en.印刷_セキュリティ考慮 = FCLib.en.印刷_セキュリティ考慮.考慮なし
    Private m文字列のたて方向調整 As FCLib.en.印刷セル_テキスト印刷位置 = FCLib.en.印刷セル_テキスト印刷位置.中央で
    Private m文字列のよこ方向調整 As FCLib.en.印刷セル_テキスト印刷位置 = FCLib.en.印刷セル_テキスト印刷位置.よこ_左で

    Private mフォント名 As String = "ＭＳ ゴシック"
    Private mフォントサイズ As enumフォントサイズ = enumフォントサイズ.デフォルトis9
    Private mIsフォント飾り付き As enumフォント飾り付き = enumフォント飾り付き.通常
    Private m文字色 As Color = Color.Black
    Private m背景色 As Color = Color.White
    Private m部数 As Integer = 0
    Private mIs文字列変更不可 As Boolean
    ''' <summary>
    ''' Shadows, so only calls through a My印刷_Cell reference get this text. Example: Left 10, Top
    ''' 20, Width 30 and Height 5 give "(10,20)-(40,25) (w30,h5)". The tail shows ●非印字● for a
    ''' non-printing cell, otherwise the font size.
    ''' </summary>
    Public Shadows Function ToString() As String
        Return "" + Me.Name + " Tag<" + CStr(Me.Tag) + ">" + "【" + Me.__印刷Cell_タイプ.ToString + "】" + Me._文字列1 + " (" + CStr(Me.Left) + "," + CStr(Me.Top) + ")-(" + CStr(Me.Left + Me.Width) + "," + CStr(Me.Top + Me.Height) + ") (w" + CStr(Me.Width) + ",h" + CStr(Me.Height) + ") " + CStr(IIf(Me._Is印刷しない = True, "●非印字●", Me._フォントサイズ.ToString + "ポ"))
    End Function

    Public Property __印刷Cell_タイプ() As enum印刷Cell_タイプ
        Get
            Return Me.m印刷Cell_タイプ
        End Get
        Set(ByVal value As enum印刷Cell_タイプ)
            m印刷Cell_タイプ = value
            ' Refresh invalidates and repaints immediately, so each setter that calls it costs one
            ' redraw; setting many properties in a row repaints each time.
            Me.Refresh()
        End Set
    End Property
    Public Property _Is印刷しない() As Boolean
        Get
            Return Me.mIs印刷しない
        End Get
        Set(ByVal value As Boolean)
            ' No Refresh here; changing this flag does not repaint the control.
            mIs印刷しない = value
        End Set
    End Property
    Public Property _イメージ_データ() As Image
        Get
            Return Me.mイメージ_データ
        End Get
        Set(ByVal value As Image)
            ' The value is dropped silently unless the cell type is already one of the two image
            ' types, so set __印刷Cell_タイプ first. Under a text type the previously stored image
            ' stays in place.
            If Me.__印刷Cell_タイプ = enum印刷Cell_タイプ.イメージ_伸縮あり OrElse Me.__印刷Cell_タイプ = enum印刷Cell_タイプ.イメージ_実寸 Then
                Me.mイメージ_データ = value
            End If
        End Set
    End Property
    Public Property _文字列1() As String
        Get
            Return Me.m文字列1
        End Get
        Set(ByVal value As String)
            m文字列1 = value
            Me.Refresh()
        End Set
    End Property
    Public Property _文字列2() As String
        Get
            Return Me.m文字列2
        End Get
        Set(ByVal value As String)
            m文字列2 = value
            Me.Refresh()
        End Set
    End Property
    Public Property _文字列3() As String
        Get
            Return Me.m文字列3
        End Get
        Set(ByVal value As String)
            m文字列3 = value
            Me.Refresh()
        End Set
    End Property
    Public Property _Is墨消し印刷() As FCLib.en.印刷_セキュリティ考慮
        Get
            Return Me.mIs墨消し印刷
        End Get
        Set(ByVal value As FCLib.en.印刷_セキュリティ考慮)
            mIs墨消し印刷 = value
        End Set
    End Property
    Public Property _文字列の上下マージン調整() As FCLib.en.印刷セル_テキスト印刷位置
        Get
            Return Me.m文字列のたて方向調整
        End Get
        Set(ByVal value As FCLib.en.印刷セル_テキスト印刷位置)
            ' よこ_左で and よこ_右で are ignored without error or repaint. Any other value, including the
            ' default 中央で, is stored.
            If value <> FCLib.en.印刷セル_テキスト印刷位置.よこ_左で AndAlso value <> FCLib.en.印刷セル_テキスト印刷位置.よこ_右で Then
                m文字列のたて方向調整 = value
                Me.Refresh()
            End If
        End Set
    End Property
    Public Property _文字列の左右マージン調整() As FCLib.en.印刷セル_テキスト印刷位置
        Get
            Return Me.m文字列のよこ方向調整
        End Get
        Set(ByVal value As FCLib.en.印刷セル_テキスト印刷位置)
            ' Mirror of the vertical setter: たて_下で and たて_上で are ignored, and any other value is
            ' stored and repainted.
            If value <> FCLib.en.印刷セル_テキスト印刷位置.たて_下で AndAlso value <> FCLib.en.印刷セル_テキスト印刷位置.たて_上で Then
                m文字列のよこ方向調整 = value
                Me.Refresh()
            End If
        End Set
    End Property


    Public Property _フォント名() As String
        Get
            Return Me.mフォント名
        End Get
        Set(ByVal value As String)
            mフォント名 = value
            Me.Refresh()
        End Set
    End Property
    Public Property _フォントサイズ() As enumフォントサイズ
        Get
            Return Me.mフォントサイズ
        End Get
        Set(ByVal value As enumフォントサイズ)
            mフォントサイズ = value
            Me.Refresh()
        End Set
    End Property
    Public Property _フォント飾り付き() As enumフォント飾り付き
        Get
            Return Me.mIsフォント飾り付き
        End Get
        Set(ByVal value As enumフォント飾り付き)
            mIsフォント飾り付き = value
            Me.Refresh()
        End Set
    End Property
    Public Property _文字色() As Color
        Get
            Return Me.m文字色
        End Get
        Set(ByVal value As Color)
            m文字色 = value
            Me.Refresh()
        End Set
    End Property
    Public Property _背景色() As Color
        Get
            Return Me.m背景色
        End Get
        Set(ByVal value As Color)
            m背景色 = value
            Me.Refresh()
        End Set
    End Property

    Public Property _部数() As Integer
        Get
            Return Me.m部数
        End Get
        Set(ByVal value As Integer)
            ' Stored without any range check or repaint; the default is 0.
            m部数 = value
        End Set
    End Property
    Public Property _Is文字列_固定() As Boolean
        Get
            Return Me.mIs文字列変更不可
        End Get
        Set(ByVal value As Boolean)
            mIs文字列変更不可 = value
        End Set
    End Property
    '************************************************************************************************
    '機能          :COLUMN印刷テスト用。印刷で、マス目の罫線とかぶらないように調整する｡
    '               文字列の左右マージン調整を設定している場合のみ、
    '戻り値        :印刷X座標調整値。
    '引数          :なし
    '備考          :現在対応している調整は右寄せ。
    '作成日時      :2011/04/04　00:00
    '************************************************************************************************
    Public ReadOnly Property _r左マージン調整() As Integer
        Get
            Return CInt(IIf(Me._文字列の左右マージン調整 = FCLib.en.印刷セル_テキスト印刷位置.よこ_右で, -4, 0))
        End Get
    End Property
    Public ReadOnly Property _r上マージン調整() As Integer
        Get
            ' Gives +4 only for たて_下で and 0 for every other vertical setting, including the
            ' default 中央で.
            Return CInt(IIf(Me._文字列の上下マージン調整 = FCLib.en.印刷セル_テキスト印刷位置.たて_下で, 4, 0))
        End Get
    End Property
#Region "見てくれ"
    Private Sub My印刷_Cell_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
    End Sub
    Private Sub My印刷_Cell_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Reapplies the fixed layout after every resize, so a border or auto-size set elsewhere
        ' does not survive a size change.
        Me.myInitLayout()
    End Sub
    Protected Overrides Sub InitLayout()
        MyBase.InitLayout()
        ' Runs after the base so these values win over anything the base layout set.
        Me.myInitLayout()
    End Sub

    Protected Friend Sub myInitLayout()
        Me.BorderStyle = Windows.Forms.BorderStyle.None
        ' Alpha 0 makes the control's back colour fully transparent; _背景色 is stored separately and
        ' is not applied here.
        Me.BackColor = Color.FromArgb(0, 0, 0, 0)
        Me.AutoSize = False
    End Sub
#End Region
End Class
