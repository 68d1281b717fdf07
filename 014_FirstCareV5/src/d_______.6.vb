Option Strict Off
Option Explicit On

Partial Class d宛名ラベル印刷
    Inherits System.Windows.Forms.Form

    Private Sub DgvRiyosha_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvRiyosha.CurrentCellDirtyStateChanged
        ' Pushes a checkbox click into the bound data at once. Without this the value changes only
        ' when the cell loses focus.
        DgvRiyosha.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    ''' <summary>
    ''' Row styles are set per grid row. After a sort they must be worked out again from each row's
    ''' checkbox in column 0. Ticked rows are grey with white text. The selection colours match so
    ''' the current row looks the same.
    ''' </summary>
    Private Sub DgvRiyosha_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvRiyosha.Sorted
        For ix As Integer = 0 To DgvRiyosha.RowCount - 1
            If CBool(DgvRiyosha.Rows(ix).Cells(0).Value) = True Then
                DgvRiyosha.Rows(ix).DefaultCellStyle.BackColor = Color.Gray
                DgvRiyosha.Rows(ix).DefaultCellStyle.SelectionBackColor = Color.Gray
                DgvRiyosha.Rows(ix).DefaultCellStyle.ForeColor = Color.White
                DgvRiyosha.Rows(ix).DefaultCellStyle.SelectionForeColor = Color.White
            Else
                DgvRiyosha.Rows(ix).DefaultCellStyle.BackColor = SystemColors.Window
                DgvRiyosha.Rows(ix).DefaultCellStyle.SelectionBackColor = SystemColors.Window
                DgvRiyosha.Rows(ix).DefaultCellStyle.ForeColor = Color.Black
                DgvRiyosha.Rows(ix).DefaultCellStyle.SelectionForeColor = Color.Black
            End If
        Next
        DgvRiyosha.Refresh()

    End Sub

    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' The button caption doubles as the toggle state. This text must match the caption set
        ' below exactly, or the button will only ever tick.
        If btnSelect.Text.Equals("全員のチェックをはずす") Then
            If Not IsNothing(vwRiyosha) Then
                For Each vRow As DataRowView In vwRiyosha
                    vRow("選択") = False
                Next
            End If
            btnSelect.Text = "全員にチェックを入れる"
        Else
            If Not IsNothing(vwRiyosha) Then
                For Each vRow As DataRowView In vwRiyosha
                    vRow("選択") = True
                Next
            End If
            btnSelect.Text = "全員のチェックをはずす"
        End If
        ' Marks the bulk change as accepted so the toggled rows no longer show as modified.
        tblRiyosha.AcceptChanges()
        ' Same colouring as after a sort. It reads the grid cells, so it runs after the bound
        ' values have changed.
        For index As Integer = 0 To DgvRiyosha.RowCount - 1
            If CBool(DgvRiyosha.Rows(index).Cells(0).Value) = True Then
                DgvRiyosha.Rows(index).DefaultCellStyle.BackColor = Color.Gray
                DgvRiyosha.Rows(index).DefaultCellStyle.SelectionBackColor = Color.Gray
                DgvRiyosha.Rows(index).DefaultCellStyle.ForeColor = Color.White
                DgvRiyosha.Rows(index).DefaultCellStyle.SelectionForeColor = Color.White
            Else
                DgvRiyosha.Rows(index).DefaultCellStyle.BackColor = SystemColors.Window
                DgvRiyosha.Rows(index).DefaultCellStyle.SelectionBackColor = SystemColors.Window
                DgvRiyosha.Rows(index).DefaultCellStyle.ForeColor = Color.Black
                DgvRiyosha.Rows(index).DefaultCellStyle.SelectionForeColor = Color.Black
            End If
        Next
        DgvRiyosha.Refresh()
        ' Recounts the ticked users after the bulk change.
        SetKensu()
    End Sub

    Private Sub ChkAtena1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkAtena1.CheckedChanged
        ' The second option is usable only while the first is ticked. Unticking the first also
        ' clears the second.
        Me.ChkAtena2.Enabled = Me.ChkAtena1.Checked
        If Not Me.ChkAtena1.Checked Then
            Me.ChkAtena2.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Each label picks a start position from 1 to 12 on the label sheet.
    ''' </summary>
    Private Sub LblPrint1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrint1.Click
        SetPrintPosition(1)
    End Sub

    Private Sub LblPrint2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrint2.Click
        SetPrintPosition(2)
    End Sub

    Private Sub LblPrint3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrint3.Click
        SetPrintPosition(3)
    End Sub

    Private Sub LblPrint4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrint4.Click
        SetPrintPosition(4)
    End Sub

    Private Sub LblPrint5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrint5.Click
        SetPrintPosition(5)
    End Sub

    Private Sub LblPrint6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrint6.Click
        SetPrintPosition(6)
    End Sub

    Private Sub LblPrint7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrint7.Click
        SetPrintPosition(7)
    End Sub

    Private Sub LblPrint8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrint8.Click
        SetPrintPosition(8)
    End Sub

    Private Sub LblPrint9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrint9.Click
        SetPrintPosition(9)
    End Sub

    Private Sub LblPrint10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrint10.Click
        SetPrintPosition(10)
    End Sub

    Private Sub LblPrint11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrint11.Click
        SetPrintPosition(11)
    End Sub

    Private Sub LblPrint12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrint12.Click
        SetPrintPosition(12)
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        '2014/8/27 No.72の処理
        CreatePrintData()

        ' CreatePrintData has to leave tblResult filled before this check. With zero rows the
        ' dialog stays open and nothing is saved.
        If tblResult.Rows.Count.Equals(0) Then
            MessageBox.Show("印刷対象利用者が選択されていません。")
        Else
            ' Settings are saved only when there is something to print.
            SetIni()

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ChkTodofuken_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkTodofuken.CheckedChanged
        SetTodofuken()
    End Sub

    Private Sub RbtnNengetsu_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnNengetsu.CheckedChanged
        ' CheckedChanged fires on both radio buttons when the choice moves. Only the newly checked
        ' one goes on, so GetData runs once.
        If Not Me.RbtnNengetsu.Checked Then
            Exit Sub
        End If
        CmbKijunNengetsu.Enabled = True
        CmbKijunbi.Enabled = False
        CmbKikan.Enabled = False

        ' The disabled range combos go back to their first item, so an old range does not linger.
        If CmbKijunbi.Items.Count > 0 Then
            CmbKijunbi.SelectedIndex = 0
        End If
        If CmbKikan.Items.Count > 0 Then
            CmbKikan.SelectedIndex = 0
        End If
        GetData()

    End Sub

    Private Sub RbtnKikan_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnKikan.CheckedChanged
        If Not RbtnKikan.Checked Then
            Exit Sub
        End If
        CmbKijunNengetsu.Enabled = False
        CmbKijunbi.Enabled = True
        CmbKikan.Enabled = True

        ' The disabled month combo goes back to its first item before loading.
        If Me.CmbKijunNengetsu.Items.Count > 0 Then
            CmbKijunNengetsu.SelectedIndex = 0
        End If
        GetData()

    End Sub
End Class

''' <summary>
''' Maps a care service name to the service type codes in three groups. A name not listed leaves all
''' three lists empty. Some services have no prevention or community-programme codes.
''' </summary>
Friend Class cServiceData
    Public 居宅サービス As New List(Of String)
    Public 予防サービス As New List(Of String)
    Public 事業サービス As New List(Of String)

    Sub New(サービス名称 As String)
        Select Case サービス名称
            Case "訪問介護"
                居宅サービス.Add("11")
                事業サービス.Add("A1")
                事業サービス.Add("A2")
                事業サービス.Add("A3")
                事業サービス.Add("A4")
            Case "訪問入浴"
                居宅サービス.Add("12")
                予防サービス.Add("62")
            Case "訪問看護"
                居宅サービス.Add("13")
                予防サービス.Add("63")
            Case "訪問リハビリ"
                居宅サービス.Add("14")
                予防サービス.Add("64")
            Case "通所介護"
                居宅サービス.Add("15")
                事業サービス.Add("A5")
                事業サービス.Add("A6")
                事業サービス.Add("A7")
                事業サービス.Add("A8")
            Case "通所リハビリ"
                居宅サービス.Add("16")
                予防サービス.Add("66")
            Case "福祉用具貸与"
                居宅サービス.Add("17")
                予防サービス.Add("67")
            Case "認知症対応型通所介護"
                居宅サービス.Add("72")
                予防サービス.Add("74")
            Case "居宅療養管理指導"
                居宅サービス.Add("31")
                予防サービス.Add("34")
            Case "夜間対応型訪問介護"
                居宅サービス.Add("71")
            Case "定期巡回・随時対応型訪問介護"
                居宅サービス.Add("76")
            ' This service and the entry below it each carry two codes per group.
            Case "小規模多機能型居宅介護"
                居宅サービス.Add("68")
                居宅サービス.Add("73")
                予防サービス.Add("69")
                予防サービス.Add("75")
            Case "看護小規模多機能"
                居宅サービス.Add("77")
                居宅サービス.Add("79")
            Case "地域密着型通所介護"
                居宅サービス.Add("78")
        End Select
    End Sub

End Class
