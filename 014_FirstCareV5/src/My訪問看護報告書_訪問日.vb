' Shows one month as a grid of day cells, each a red label laid over a disabled button, and lets
' the user set a symbol for each day. The constructor builds the labels into lbl_List and loads
' the default symbol list, which m_SetLabelList later replaces by category after asking the
' _IsH26年度新様式 handler whether the H26 form applies. A click steps a label through the symbol list
' and raises _Mycahnge. The SetbyDate methods find a date's cell through getLabelIndexByDate, and
' Data2Screen and Screen2Data move all cells to and from one slash-prefixed string.
Imports FCLib

Public Class My訪問看護報告書_訪問日
    Inherits MyCalendar
    Public Enum en訪問看護報告書区分
        介護 = 0
        医療
        精神
    End Enum
    Public p区分 As en訪問看護報告書区分
    Private m記号リスト As List(Of String)
    ''' <summary>
    ''' Labels are added in Panel1.Controls order, and the date methods index this list by grid
    ''' position, so that order has to follow the calendar cells.
    ''' </summary>
    Public lbl_List As List(Of Label) = New List(Of Label)
    ''' <summary>
    ''' The handler sets the ByRef flag; with no handler attached it stays False.
    ''' </summary>
    Public Event _IsH26年度新様式(ByVal sender As Object, ByRef isH26年度新様式 As Boolean)
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        For Each o As Object In Panel1.Controls
            Dim my As MyButton = TryCast(o, MyButton)
            If my IsNot Nothing Then
                ' Only buttons whose name contains "MyButton" get a label and are disabled, so
                ' clicks land on the label instead of the button.
                If InStr(my.Name, "MyButton") > 0 Then
                    With my
                        .Enabled = False
                        Dim lbl As New Label
                        .PictureBox1.Controls.Add(lbl)
                        lbl.Text = ""
                        lbl.Font = fc.gグラフィック関係.drawフォント作成("ＭＳ ゴシック", 13, True)
                        AddHandler lbl.Click, AddressOf lbl_Click
                        lbl.ForeColor = Color.Red
                        lbl.BackColor = Color.Transparent
                        lbl.Height = .Height
                        lbl.Width = .Width + 2
                        lbl.Top = .PictureBox1.Top
                        lbl.Left = .PictureBox1.Left - 2
                        lbl_List.Add(lbl)
                    End With
                End If
            End If
        Next
        ' The list has not been built yet at this point, so the defaults apply: the 介護 symbols
        ' with iIs令和02年度4月以降 True.
        If m記号リスト Is Nothing OrElse 0 = m記号リスト.Count Then

            m_SetLabelList()
        End If

    End Sub
    Private mIsチェックのみ As Boolean
    ''' <summary>
    ''' true-チェックのみ/false-バツルーブ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property _Isチェックのみ() As Boolean
        Get
            Return mIsチェックのみ
        End Get
        Set(ByVal Value As Boolean)
            mIsチェックのみ = Value
        End Set
    End Property

    ''' <summary>
    ''' 記号リスト設定
    ''' </summary>
    ''' <param name="iIs令和02年度4月以降"></param>
    ''' <remarks></remarks>
    Public Sub m_SetLabelList(Optional ByVal i区分 As en訪問看護報告書区分 = en訪問看護報告書区分.介護, Optional ByVal iIs令和02年度4月以降 As Boolean = True)
        Dim isH26年度新様式 As Boolean = False
        ' The handler's answer is read only in the branches where iIs令和02年度4月以降 is False, and
        ' never for 介護.
        RaiseEvent _IsH26年度新様式(Me, isH26年度新様式)
        ' Every list starts with "", so cycling past the last symbol returns the cell to blank.
        m記号リスト = New List(Of String)
        Select Case i区分
            Case en訪問看護報告書区分.介護
                m記号リスト.AddRange(New String() {"", "○", "△", "◇", "＃", "×"})
            Case en訪問看護報告書区分.医療
                If iIs令和02年度4月以降 Then
                    m記号リスト.AddRange(New String() {"", "○", "◇", "◎", "□", "△"})
                Else
                    If isH26年度新様式 Then

                        m記号リスト.AddRange(New String() {"", "○", "◎", "□", "△"})
                    Else
                        m記号リスト.AddRange(New String() {"", "○", "◎", "□"})
                    End If
                End If
            Case en訪問看護報告書区分.精神
                If iIs令和02年度4月以降 Then
                    m記号リスト.AddRange(New String() {"", "○", "◇", "◎", "□", "△", "✔"})
                Else
                    If isH26年度新様式 Then
                        m記号リスト.AddRange(New String() {"", "○", "◎", "□", "△", "✔"})
                    Else
                        m記号リスト.AddRange(New String() {"", "○", "△", "◎"})
                    End If
                End If
        End Select
        ' p区分 changes only here, after the list for that category has been built.
        p区分 = i区分
    End Sub


    Private Sub lbl_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim my As Label = TryCast(sender, Label)
        Dim 記号 As String = ""
        ' In check-only mode the label toggles between "" and "○". Any other symbol becomes ""
        ' because 記号 starts empty.
        If mIsチェックのみ Then
            Select Case my.Text
                Case "○"
                    記号 = ""
                Case ""
                    記号 = "○"
            End Select
        Else
            ' For example, with the 介護 list, clicking "◇" (index 3) gives "＃", and clicking "×"
            ' (the last index) wraps to "". A text not found in the list also becomes "".
            For i As Integer = 0 To m記号リスト.Count - 1
                If m記号リスト((i)) = my.Text Then
                    Dim nextindex As Integer = i
                    If nextindex = (m記号リスト.Count - 1) Then
                        記号 = m記号リスト(0)
                    Else
                        記号 = m記号リスト(i + 1)
                    End If
                End If
            Next
        End If
        my.Text = 記号
        RaiseEvent _Mycahnge(sender, e)
    End Sub

    ''' <summary>
    ''' Returns True when no label has text, including when lbl_List is empty.
    ''' </summary>
    Public Function f_IsLblEmpty() As Boolean
        For Each l As Label In lbl_List
            If "" <> l.Text Then Return False
        Next
        Return True
    End Function
    Public Event _Mycahnge(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Overridable Sub ClearData()
        For Each lbl As Label In Me.lbl_List
            lbl.Text = ""
        Next
    End Sub
    ''' <summary>
    ''' 画面にデータをセトする
    ''' </summary>
    ''' <param name="DataString"></param>
    ''' <remarks></remarks>
    Public Overridable Sub Data2Screen(ByVal DataString As String)
        ' Expects the Screen2Data format, where each cell is preceded by "/", so data(0) is the
        ' empty text before the first slash.
        Dim data() As String = Split(DataString, "/")
        ' Pads or cuts the array to 43 slots (0 to 42), so a short string fills the remaining
        ' cells without running past the array.
        ReDim Preserve data(42)
        For i As Integer = 0 To Me.lbl_List.Count - 1
            Me.lbl_List((i)).Text = data(i + 1)
        Next
    End Sub

    ''' <summary>
    ''' 画面からデータを取得
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Function Screen2Data() As String
        Dim screen(lbl_List.Count - 1) As String
        For i As Integer = 0 To screen.Length - 1
            screen((i)) = Me.lbl_List((i)).Text
        Next
        Dim ret As String = ""
        For Each s As String In screen
            ' For example, labels "○", "" and "△" give "/○//△".
            ret += "/" & s
        Next
        Return ret
    End Function


    Public Sub SetbyDate(ByVal SetDate As Date, ByVal value As String)
        ' getLabelIndexByDate returns a 1-based grid slot, and subtracting 1 turns it into the
        ' zero-based lbl_List index.
        Me.lbl_List((getLabelIndexByDate(SetDate) - 1)).Text = value
    End Sub
    ''' <summary>指定した日時より前に値が設定されている場合は上書きしない</summary>
    Public Sub SetbyDate上書きしない(ByVal SetDate As Date, ByVal value As String)
        If Me.lbl_List((getLabelIndexByDate(SetDate) - 1)).Text = "" Then
            Me.lbl_List((getLabelIndexByDate(SetDate) - 1)).Text = value
        End If
    End Sub

    ''' <summary>指定した日時より前に値が設定されている場合は重ね表記する</summary>
    Public Sub SetbyDate上書きしない_重ね表記あり(ByVal SetDate As Date, ByVal value As String)
        If Me.lbl_List((getLabelIndexByDate(SetDate) - 1)).Text = "" Then
            Me.lbl_List((getLabelIndexByDate(SetDate) - 1)).Text = value
        ElseIf (Me.lbl_List((getLabelIndexByDate(SetDate) - 1)).Text = "○" AndAlso value = "◇") OrElse (Me.lbl_List((getLabelIndexByDate(SetDate) - 1)).Text = "◇" AndAlso value = "○") Then
            Me.lbl_List((getLabelIndexByDate(SetDate) - 1)).Text = "＃"
        Else
            Return
        End If

    End Sub

    Public Function getLabelIndexByDate(ByVal SetDate As Date) As Integer
        Dim i As Integer
        Dim col As Integer
        Dim t(42) As Integer
        ' 月頭曜日 is used as the t slot that holds day 1, so slots before it stay 0 as blank leading
        ' cells.
        Dim 月頭曜日 As Integer = fc.d日付関係.曜日_Index(fc.d日付関係.月初(Me._Myデフォルト年月), True)
        Dim returni As Integer
        Dim lastday As Integer = fc.d日付関係.日付D_Int(fc.d日付関係.月末(Me._Myデフォルト年月))
        For i = 1 To (月頭曜日 - 1)
            t(i) = 0
        Next
        col = 1
        ' For example, with 月頭曜日 = 3 and 30 days, slots 3 to 32 hold days 1 to 30, so day 5 is in
        ' slot 7, which is label index 6.
        For i = 月頭曜日 To (月頭曜日 + lastday - 1)
            t(i) = col
            col += 1
        Next
        For i = 月頭曜日 + 1 + lastday To 42
            t(i) = 0
        Next
        Dim a As Integer = 0
        For Each n As Integer In t
            ' SetDate is compared only through its 日付D_Int value, so its month is not checked
            ' against _Myデフォルト年月. If nothing matches, returni stays 0 and the callers' index
            ' becomes -1.
            If n = fc.d日付関係.日付D_Int(SetDate) Then
                returni = a
            End If
            a += 1
        Next
        Return returni
    End Function
End Class
