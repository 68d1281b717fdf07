' Tallies how many times each code occurs in a list of c集計 entries, and runs the option dialog for
' the resident tally print. The shared Add, Get件数 and Get合計 methods work on a list the caller
' owns, so one list collects counts across many calls and is then queried or totalled. The dialog
' wrapper builds a d在所者集計表 form and attaches its button and radio handlers before it sets up the
' controls. On OK it copies the output mode, print date and provisional-user flag into the shared
' print settings and the INI file, and it reports acceptance through IsOK.
Imports FCLib.PropRes

#Region "c集計"
Public Class c集計
    Implements IComparable
#Region "Add, Get件数, Get合計"
    Public _コード As String, _名称 As String, _件数 As Integer
    ''' <summary>
    ''' Searches the list by code. A match increments its count and returns; otherwise a new entry
    ''' with count 1 is appended. The name is stored only on the first call for a code. Example:
    ''' adding codes A, A, B yields A=2 and B=1.
    ''' </summary>
    Public Shared Sub Add(ByVal i集計リスト As List(Of c集計), ByVal iコード As String, ByVal i名称 As String)
        For Each M集計 In i集計リスト
            If M集計._コード = iコード Then
                M集計._件数 += 1
                Exit Sub
            End If
        Next
        Dim M = New c集計 With {._コード = iコード, ._名称 = i名称, ._件数 = 1}
        i集計リスト.Add(M)
    End Sub
    Public Sub New()
    End Sub
    Public Sub New(ByVal _コード As String, ByVal _名称 As String, ByVal _件数 As Integer)
        Me._コード = _コード
        Me._名称 = _名称
        Me._件数 = _件数
    End Sub
    ''' <summary>
    ''' Returns the count of the first entry with this code, or the Integer default 0 when no entry
    ''' matches.
    ''' </summary>
    Public Shared Function Get件数(ByVal i集計リスト As List(Of c集計), ByVal iコード As String) As Integer
        For Each M集計 In i集計リスト
            If M集計._コード = iコード Then Return M集計._件数
        Next
    End Function
    Public Shared Function Get合計(ByVal i集計リスト As List(Of c集計)) As Integer
        Dim iGoukei = 0
        For Each M集計 In i集計リスト
            iGoukei += M集計._件数
        Next
        Return iGoukei
    End Function
#End Region
    Public Function CompareTo(obj As Object) As Integer Implements IComparable.CompareTo
        ''比較対象が null の場合は 1 を返す
        If obj Is Nothing Then Return (1)
        If Me.GetType IsNot obj.GetType Then
            Throw New ArgumentException("別の型とは比較できません。", "obj")
        End If
        Dim other As c集計 = CType(obj, c集計)
        ' Sorting a tally list orders it by code string alone; name and count are ignored.
        Return Me._コード.CompareTo(other._コード)
    End Function
End Class
#End Region
Public Class c印刷ダイアログ_在所者集計表印刷
    Public IsOK As Boolean = False
    Public WithEvents クライアントForm As d在所者集計表
    Public Sub New()
        クライアントForm = New d在所者集計表
        ' Handlers are attached before InitContorols, so checking RadioPrint there runs the radio
        ' handler, which sets the button text and the GroupBox2 state.
        AddHandler_Sub()
        InitContorols()
    End Sub
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.Cancel_Button.Click, AddressOf クライアントForm_キャンセルボタンClick
        AddHandler クライアントForm.OK_Button.Click, AddressOf クライアントForm_プレビューボタンClick
        AddHandler クライアントForm.RadioCsv.CheckedChanged, AddressOf クライアントForm_ラジオボタン変更
        AddHandler クライアントForm.RadioPrint.CheckedChanged, AddressOf クライアントForm_ラジオボタン変更
    End Sub
    Private Sub クライアントForm_プレビューボタンClick(sender As Object, e As EventArgs)
        With クライアントForm
            ' The checkbox state is saved to the INI file so the next dialog opens with the same
            ' choice.
            FCLib.fc.IniFc.PutString("印刷オプション", "住宅版_仮登録利用者を集計に含む", .chk集計条件.Checked.ToString)
            c入居管理_在所者集計表.c印刷_入居者集計表印刷.IsCSV = .RadioCsv.Checked
            c入居管理_在所者集計表.c印刷_入居者集計表印刷.IsPrint = .RadioPrint.Checked
            c入居管理_在所者集計表.c印刷_入居者集計表印刷.印刷日付 = .MyDate1._My日付
            c入居管理_在所者集計表.c印刷_入居者集計表印刷.Is仮登録利用者を集計に含む = .chk集計条件.Checked
            DlgPrintDate = .MyDate1._My日付
            Me.IsOK = True
        End With
        クライアントForm.Close()
    End Sub
    Private Sub クライアントForm_キャンセルボタンClick(sender As Object, e As EventArgs)
        Me.IsOK = False
    End Sub
    Private Sub クライアントForm_ラジオボタン変更(sender As Object, e As EventArgs)
        ' CSV output disables GroupBox2 and relabels the OK button as output; print mode restores
        ' the preview label and enables the group.
        If クライアントForm.RadioCsv.Checked Then
            クライアントForm.OK_Button.Text = "出力"
            クライアントForm.GroupBox2.Enabled = False
        Else
            クライアントForm.OK_Button.Text = "次へ(プレビュー)"
            クライアントForm.GroupBox2.Enabled = True
        End If
    End Sub
    Sub InitContorols()
        With クライアントForm
            .MyDate1._My日付 = Now
            .RadioPrint.Checked = True
            .MyDate基準日._My日付 = FCLib.fc.d日付関係.当日(False)
            .MyComboBox自社事業所名称リスト1._InitCombo()
            .MyComboBox自社事業所名称リスト1._SeletetedIndexBy業務モード(0, False)
            Dim iStr As String = FCLib.fc.IniFc.GetString("印刷オプション", "住宅版_仮登録利用者を集計に含む")
            ' Only a stored value equal to TRUE, ignoring case, ticks the box; any other value
            ' leaves it unticked.
            .chk集計条件.Checked = IIf(iStr.ToUpper = "TRUE", True, False)
        End With
    End Sub
End Class
