' Base class for the program's section reports: it builds page header and footer contents from
' controls held in a layout object, updates an optional indicator object as pages are produced,
' and draws "SAMPLE" over every finished page when c印刷_共通設定.印刷関連_定義.印刷_Is体験版 is set.
' レポート_Baseレイアウト registers each header or footer control in a name-keyed dictionary the first time
' its property is read or set. At ReportStart the report first sets the indicator maximum when
' 自動インジケータ is on, then レイアウト反映 replaces the PageHeader and PageFooter controls with those
' dictionaries' contents. PageEnd updates the indicator per page, and ReportEnd draws the
' watermark.
Imports System.Collections.Generic

Imports System.ComponentModel
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel


'****************************************************************
'　機能：帳票ベース
'****************************************************************
Partial Public Class レポート_base : Inherits SectionReport


  ''' <summary>
  ''' May stay Nothing; PageEnd checks for that, but 最大値自動設定 calls into it unchecked.
  ''' </summary>
  Private mdFormインジケータ As d印刷インジケータ_base
  ''' <summary>
  ''' Starts True, and PageEnd updates the indicator only while it is True.
  ''' </summary>
  Private mdインジケータ稼働 As Boolean = True

  ''' <summary>
  ''' Subclasses can set this field directly, but that skips the indicator creation done by the
  ''' 自動インジケータ setter.
  ''' </summary>
  Protected m自動インジケータ As Boolean = False

  ''' <summary>
  ''' Both layout enums default to their first member なし, so an unchanged layout hides the header
  ''' and footer when ReportStart applies it.
  ''' </summary>
  Private mレイアウト As New レポート_Baseレイアウト

  ''' <summary>
  ''' Controls enter _ヘッダコントロール or _フッタコントロール only when their property is first read or set, so
  ''' positions never touched never appear on the page.
  ''' </summary>
  Public Class レポート_Baseレイアウト
    Enum em_ヘッダーレイアウト
      なし
      通常
    End Enum
    Public Property ヘッダーレイアウト As em_ヘッダーレイアウト

    Private _mTxtヘッダ左上 As TextBox
    Public Property Txtヘッダ左上 As TextBox
      Get
        If _mTxtヘッダ左上 Is Nothing Then
          _mTxtヘッダ左上 = New TextBox
          With _mTxtヘッダ左上
            .Height = 0.2
            .Left = 0
            .Name = "Txtヘッダ左上"
            .Style = "vertical-align: bottom"
            .Top = 0.2559055!
            .Width = 2.087!
            ' Registration happens only on creation, so later reads return the same instance
            ' without adding it again.
            _ヘッダコントロール.Add(.Name, _mTxtヘッダ左上)
          End With
        End If
        Return _mTxtヘッダ左上
      End Get
      Set(value As TextBox)
        ' The name is forced so that the dictionary key always matches the position.
        ' Dictionary.Add throws ArgumentException if that key already exists, so the setter works
        ' only before the getter or an earlier set has registered this position.
        value.Name = "Txtヘッダ左上"
        _mTxtヘッダ左上 = value
        _ヘッダコントロール.Add(value.Name, _mTxtヘッダ左上)
      End Set
    End Property
    Private _mTxtヘッダ右上 As TextBox
    Public Property Txtヘッダ右上 As TextBox
      Get
        If _mTxtヘッダ右上 Is Nothing Then
          _mTxtヘッダ右上 = New TextBox
          With _mTxtヘッダ右上
            .Height = 0.2
            ' Left 5.0 plus Width 2.087 puts the right edge at 7.087, level with the end of the
            ' 7.0866-wide header line.
            .Left = 5.0!
            .Name = "Txtヘッダ右上"
            .Style = "vertical-align: bottom"
            .Top = 0.2559055!
            .Width = 2.087!
            _ヘッダコントロール.Add(.Name, _mTxtヘッダ右上)
          End With
        End If
        Return _mTxtヘッダ右上
      End Get
      Set(value As TextBox)
        value.Name = "Txtヘッダ右上"
        _mTxtヘッダ右上 = value
        _ヘッダコントロール.Add(value.Name, _mTxtヘッダ右上)
      End Set
    End Property
    Private _mTxtヘッダ中央 As TextBox
    Public Property Txtヘッダ中央 As TextBox
      Get
        If _mTxtヘッダ中央 Is Nothing Then
          _mTxtヘッダ中央 = New TextBox
          With _mTxtヘッダ中央
            .Height = 0.3251969!
            .Left = 0.1051181!
            .Name = "Txtヘッダ中央"
            .Style = "font-size: 14pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
            .Top = 0.3889764!
            .Width = 6.877953!
            _ヘッダコントロール.Add(.Name, _mTxtヘッダ中央)
          End With
        End If
        Return _mTxtヘッダ中央
      End Get
      Set(value As TextBox)
        value.Name = "Txtヘッダ中央"
        _mTxtヘッダ中央 = value
        _ヘッダコントロール.Add(value.Name, _mTxtヘッダ中央)
      End Set
    End Property
    Private _mTxtヘッダ左下 As TextBox
    Public Property Txtヘッダ左下 As TextBox
      Get
        If _mTxtヘッダ左下 Is Nothing Then
          _mTxtヘッダ左下 = New TextBox
          With _mTxtヘッダ左下
            .Height = 0.2
            .Left = 0.0!
            .Name = "Txtヘッダ左下"
            .Style = "vertical-align: bottom"
            ' Top 0.456 places this row below the upper row at 0.2559; both rows are 0.2 high.
            .Top = 0.456!
            .Width = 2.087!
            _ヘッダコントロール.Add(.Name, _mTxtヘッダ左下)
          End With
        End If
        Return _mTxtヘッダ左下
      End Get
      Set(value As TextBox)
        value.Name = "Txtヘッダ左下"
        _mTxtヘッダ左下 = value
        _ヘッダコントロール.Add(value.Name, _mTxtヘッダ左下)
      End Set
    End Property
    Private _mTxtヘッダ右下 As TextBox
    Public Property Txtヘッダ右下 As TextBox
      Get
        If _mTxtヘッダ右下 Is Nothing Then
          _mTxtヘッダ右下 = New TextBox
          With _mTxtヘッダ右下
            .Height = 0.2!
            .Left = 5.0!
            .Name = "Txtヘッダ右下"
            .Style = "vertical-align: bottom"
            .Top = 0.456!
            .Width = 2.087!
            _ヘッダコントロール.Add(.Name, _mTxtヘッダ右下)
          End With
        End If
        Return _mTxtヘッダ右下
      End Get
      Set(value As TextBox)
        value.Name = "Txtヘッダ右下"
        _mTxtヘッダ右下 = value
        _ヘッダコントロール.Add(value.Name, _mTxtヘッダ右下)
      End Set
    End Property
    Private _mLineヘッダ As Line
    Public Property Lineヘッダ As Line
      Get
        If _mLineヘッダ Is Nothing Then
          _mLineヘッダ = New Line
          With _mLineヘッダ

            ' Zero height with Y1 = Y2 = Top gives a horizontal rule across the full header width.
            .Height = 0.0!
            .Left = 0.0!
            .LineColor = System.Drawing.Color.LightGray
            .LineWeight = 9.0!
            .Name = "Lineヘッダ"
            .Top = 0.737!
            .Width = 7.086614!
            .X1 = 0.0!
            .X2 = 7.086614!
            .Y1 = 0.737!
            .Y2 = 0.737!
            _ヘッダコントロール.Add(.Name, _mLineヘッダ)
          End With
        End If
        Return _mLineヘッダ
      End Get
      Set(value As Line)
        value.Name = "Lineヘッダ"
        _mLineヘッダ = value
        _ヘッダコントロール.Add(value.Name, _mLineヘッダ)
      End Set
    End Property

    Enum em_フッターレイアウト
      なし
      通常
    End Enum
    Public Property フッターレイアウト As em_フッターレイアウト

    Private _mTxtフッタ左 As TextBox
    Public Property Txtフッタ左 As TextBox
      Get
        If _mTxtフッタ左 Is Nothing Then
          _mTxtフッタ左 = New TextBox
          With _mTxtフッタ左
            .Height = 0.2!
            .Left = 0.0!
            .Name = "Txtフッタ左"
            .Top = 0.07244095!
            .Width = 6.877953!
            _フッタコントロール.Add(.Name, _mTxtフッタ左)
          End With
        End If
        Return _mTxtフッタ左
      End Get
      Set(value As TextBox)
        value.Name = "Txtフッタ左"
        _mTxtフッタ左 = value
        _フッタコントロール.Add(value.Name, _mTxtフッタ左)
      End Set
    End Property
    Private _mTxtフッタ右 As TextBox
    Public Property Txtフッタ右 As TextBox
      Get
        If _mTxtフッタ右 Is Nothing Then
          _mTxtフッタ右 = New TextBox
          With _mTxtフッタ右
            .Height = 0.2!
            ' Left 0.2086614 plus Width 6.877953 ends at about 7.0866, where the footer line ends;
            ' this box overlaps the left box, which spans 0 to 6.878.
            .Left = 0.2086614!
            .Name = "Txtフッタ右"
            .Style = "text-align: right"
            .Top = 0.07244095!
            .Width = 6.877953!
            _フッタコントロール.Add(.Name, _mTxtフッタ右)
          End With
        End If
        Return _mTxtフッタ右
      End Get
      Set(value As TextBox)
        value.Name = "Txtフッタ右"
        _mTxtフッタ右 = value
        _フッタコントロール.Add(value.Name, _mTxtフッタ右)
      End Set
    End Property

    Private _mLineフッタ As Line
    Public Property Lineフッタ As Line
      Get
        If _mLineフッタ Is Nothing Then
          _mLineフッタ = New Line
          With _mLineフッタ
            .Height = 0.0!
            .Left = 0.0!
            ' RGB 211,211,211 is the same gray as Color.LightGray, which the header line uses.
            .LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
            .LineWeight = 5.0!
            .Name = "Lineフッタ"
            .Top = 0.04094489!
            .Width = 7.086611!
            .X1 = 0.0!
            .X2 = 7.086611!
            .Y1 = 0.04094489!
            .Y2 = 0.04094489!
            _フッタコントロール.Add(.Name, _mLineフッタ)
          End With
        End If
        Return _mLineフッタ
      End Get
      Set(value As Line)
        value.Name = "Lineフッタ"
        _mLineフッタ = value
        _フッタコントロール.Add(value.Name, _mLineフッタ)
      End Set
    End Property


    ''' <summary>
    ''' These are public because レイアウト反映 also adds the report's page number controls to the footer
    ''' dictionary.
    ''' </summary>
    Public _ヘッダコントロール As New Dictionary(Of String, ARControl)
    Public _フッタコントロール As New Dictionary(Of String, ARControl)

  End Class


  Public Overridable Property dFormインジケータ As d印刷インジケータ_base
    Get
      Return mdFormインジケータ
    End Get
    Set(ByVal value As d印刷インジケータ_base)
      mdFormインジケータ = value
    End Set
  End Property

  Public Property 自動インジケータ As Boolean
    Get
      Return m自動インジケータ
    End Get
    Set(value As Boolean)
      m自動インジケータ = value
      ' Turning the flag on creates a default indicator only when none exists; turning it off
      ' keeps the existing one.
      If m自動インジケータ And mdFormインジケータ Is Nothing Then
        mdFormインジケータ = New d印刷インジケータ_base()
      End If
    End Set
  End Property

  Public Property レイアウト As レポート_Baseレイアウト
    Get
      Return mレイアウト
    End Get
    Set(value As レポート_Baseレイアウト)
      mレイアウト = value
    End Set
  End Property

  ''' <summary>
  ''' Runs once per rendered page and passes -1 to 現在値更新.
  ''' </summary>
  Protected Overridable Sub レポート_base_PageEnd(sender As Object, e As EventArgs) Handles MyBase.PageEnd
    If Not mdFormインジケータ Is Nothing Then
      If mdインジケータ稼働 Then
        mdFormインジケータ.現在値更新(-1)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Passes the page count at the time of the call to 最大値更新 and returns the same count.
  ''' </summary>
  Public Overridable Function 最大値自動設定() As Integer
    dFormインジケータ.最大値更新(Document.Pages.Count, 0)
    Return Document.Pages.Count
  End Function

  ''' <summary>
  ''' The indicator maximum is set before the layout is applied.
  ''' </summary>
  Protected Overridable Sub レポート_base_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
    If 自動インジケータ Then 最大値自動設定()
    レイアウト反映(mレイアウト)
  End Sub

  ''' <summary>
  ''' Empty overridable hook that derived reports can replace to format the page footer.
  ''' </summary>
  Protected Overridable Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format

  End Sub

  ''' <summary>
  ''' Reads 0 after レイアウト反映 has applied a header layout of なし.
  ''' </summary>
  Public ReadOnly Property ヘッダ高さ As Single
    Get
      Return PageHeader.Height
    End Get
  End Property

  Public ReadOnly Property フッタ高さ As Single
    Get
      Return PageFooter.Height
    End Get
  End Property

  ''' <summary>
  ''' With Nothing, nothing changes and the report keeps its current sections.
  ''' </summary>
  Public Overridable Sub レイアウト反映(Optional ByRef レイアウト As レポート_Baseレイアウト = Nothing)
    If レイアウト Is Nothing Then Exit Sub

    With レイアウト
      ' ヘッダーの設定
      Select Case .ヘッダーレイアウト
        Case レポート_Baseレイアウト.em_ヘッダーレイアウト.なし
          Me.PageHeader.Visible = False
          Me.PageHeader.Height = 0.0
        Case レポート_Baseレイアウト.em_ヘッダーレイアウト.通常

      End Select

      ' フッターの設定
      Select Case .フッターレイアウト
        Case レポート_Baseレイアウト.em_フッターレイアウト.なし
          Me.PageFooter.Visible = False
          Me.PageFooter.Height = 0.0
        ' The page number controls are already in PageFooter.Controls, but the Clear below would
        ' drop them, so they are registered here to be re-added. Because Dictionary.Add rejects
        ' duplicate keys, applying the same layout object twice with 通常 throws.
        Case レポート_Baseレイアウト.em_フッターレイアウト.通常
          レイアウト._フッタコントロール.Add(Me.Txt現在ページ.Name, Me.Txt現在ページ)
          レイアウト._フッタコントロール.Add(Me.Txtスラッシュ.Name, Me.Txtスラッシュ)
          レイアウト._フッタコントロール.Add(Me.Txt最大ページ.Name, Me.Txt最大ページ)
      End Select

      ' Clearing first means the header holds only the layout's registered controls. This runs
      ' even for なし, where the section is hidden.
      Me.PageHeader.Controls.Clear()
      For Each kvp As KeyValuePair(Of String, ARControl) In ._ヘッダコントロール
        Me.PageHeader.Controls.Add(kvp.Value)
      Next

      ' Re-adds every footer control from the dictionary, including the page number controls
      ' registered above.
      Me.PageFooter.Controls.Clear()
      For Each kvp As KeyValuePair(Of String, ARControl) In ._フッタコントロール
        Me.PageFooter.Controls.Add(kvp.Value)
      Next
    End With
  End Sub

  Protected Overridable Sub レポート_base_ReportEnd(sender As Object, e As EventArgs) Handles MyBase.ReportEnd

    ' Runs at ReportEnd because Document.Pages is complete only then.
    Draw体験版Text(Me)

  End Sub

  ''' <summary>
  ''' Shared, so any SectionReport can be stamped. It does nothing unless the 印刷_Is体験版 flag is set.
  ''' </summary>
  Public Shared Sub Draw体験版Text(rpt As SectionReport)
    If Not c印刷_共通設定.印刷関連_定義.印刷_Is体験版 Then Exit Sub
    ' Computed as written, for example PaperHeight 11.69 with Top 0.4 and Bottom 0.3 gives 11.69 −
    ' 0.4 + 0.3 = 11.59.
    Dim H As Single = rpt.PageSettings.PaperHeight -
                      rpt.PageSettings.Margins.Top +
                      rpt.PageSettings.Margins.Bottom

    Dim W As Single = rpt.PageSettings.PaperWidth -
                      rpt.PageSettings.Margins.Left +
                      rpt.PageSettings.Margins.Right

    ' Each page gets a light gray (220,220,220), 60-point font, centered both horizontally and
    ' vertically.
    For Each p As GrapeCity.ActiveReports.Document.Section.Page In rpt.Document.Pages
      p.ForeColor = Color.FromArgb(220, 220, 220)
      p.Font = New System.Drawing.Font("ＭＳ ゴシック", 60)
      p.VerticalTextAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Middle
      p.TextAlignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Center

      ' The text is drawn into a box that starts at the page origin and measures W by H, so the
      ' alignment centers it within that box.
      p.DrawText("SAMPLE", 0, 0, W, H)
    Next
  End Sub

End Class
