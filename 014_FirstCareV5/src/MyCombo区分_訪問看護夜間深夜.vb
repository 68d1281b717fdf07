''' <summary>
''' A drop-down-only combo box offering a blank item, 夜間・早朝 and 深夜 at indexes 0 to 2. It maps the
''' selected index to en.訪問看護_時間帯区分, maps that value back to an index, or picks the index from a
''' service name.
''' </summary>
Public Class MyCombo区分_訪問看護夜間深夜
    Inherits ComboBox
    Sub New()
        With Me
            MyBase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.Items.Clear()
            Me.Items.Add("")
            Me.Items.Add("夜間・早朝")
            Me.Items.Add("深夜")
        End With
    End Sub
    Public ReadOnly Property selected区分() As en.訪問看護_時間帯区分
        Get
            ' Index -1 (nothing selected) and index 0 both give なし.
            Select Case Me.SelectedIndex
                Case 1
                    Return en.訪問看護_時間帯区分.夜間早朝
                Case 2
                    Return en.訪問看護_時間帯区分.深夜
                Case Else
                    Return en.訪問看護_時間帯区分.なし
            End Select
        End Get
    End Property
    ''' <summary>
    ''' ・夜 is checked before ・深, so a name containing both selects index 1. A null or empty name
    ''' clears the selection to -1, while any other name selects the blank item.
    ''' </summary>
    Sub selectIndexFromサービス名称(meisyo As String)
        If String.IsNullOrEmpty(meisyo) Then
            Me.SelectedIndex = -1
            Return
        End If

        If True = meisyo.Contains("・夜") Then
            Me.SelectedIndex = 1
        ElseIf True = meisyo.Contains("・深") Then
            Me.SelectedIndex = 2
        Else
            Me.SelectedIndex = 0
        End If
    End Sub
    Sub selectIndexFrom時間帯区分(i時間帯区分 As en.訪問看護_時間帯区分)
        Select Case i時間帯区分
            Case en.訪問看護_時間帯区分.夜間早朝
                Me.SelectedIndex = 1
            Case en.訪問看護_時間帯区分.深夜
                Me.SelectedIndex = 2
            Case Else
                Me.SelectedIndex = 0
        End Select
    End Sub
End Class
