' Permanently deletes rows that are flagged as logically deleted (non-null レコード削除情報) from
' schedule, record and related tables. NeedToExecute checks only two of those tables and returns
' True at the first flagged row it finds. The execute button runs the deletion and then closes the
' dialog with OK.
Imports System.Data.Common
Imports FCLib

Public Class dスケジュール論理削除To物理削除

    Private Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        Me.Cursor = Cursors.WaitCursor
        Me.Enabled = False
        Try
            ' The form stays disabled while Execute runs, and Finally re-enables it even when a
            ' DELETE throws; in that case DialogResult is not set.
            Execute()
        Finally
            Me.Enabled = True
        End Try
        Me.Cursor = Cursors.Default

        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Public Function NeedToExecute() As Boolean
        Dim adoSeq = fc.AdoObj_Seq
        For Each tableName As String In New String() {
            "T_予定管理_居宅月間",
            "T_実績管理_居宅_月間"
        }
            Using dbCmd = adoSeq.con.CreateCommand
                dbCmd.CommandText = String.Format(
                    "SELECT TOP 1 1 FROM [{0}] WHERE [レコード削除情報] IS NOT NULL",
                    tableName
                )
                Using rd = dbCmd.ExecuteReader
                    ' A single matching row is enough, because the query only asks whether any
                    ' flagged row exists.
                    If rd.HasRows Then
                        Return True
                    End If
                End Using
            End Using
        Next
        Return False
    End Function

    Private Sub Execute()
        Dim tableNames As String() = New String() {
            "T_予定管理_居宅月間",
            "T_予定管理_月単位情報",
            "T_予定管理_単位数管理",
            "T_予定管理_居宅週間",
            "T_実績管理_居宅_月間",
            "T_実績管理_月単位情報",
            "T_実績管理_単位数管理",
            cデータ_居住利用._TBL名,
            c医療_月間DB_データ._TBL名(en.プランまたは実績.実績),
            c医療_月間DB_データ._TBL名(en.プランまたは実績.プラン),
            c医療_週間DB_データ._TBL名,
            c医療_請求_月単位情報._TBL名(en.プランまたは実績.実績),
            c医療_請求_月単位情報._TBL名(en.プランまたは実績.プラン),
            c介護予防ケアマネジメント費_DBデータ.TBL
        }
        ' Progress is counted per table, not per row, so 14 tables give a Maximum of 14.
        pbar進行状況.Maximum = tableNames.Length
        pbar進行状況.Value = 0

        Dim adoSeq = fc.AdoObj_Upd
        For Each tableName As String In tableNames
            pbar進行状況.Value += 1

            Dim affectedRows As Integer
            ' Rows are deleted in batches of 1000 until a batch affects none; 2500 flagged rows
            ' take batches of 1000, 1000, 500 and 0.
            Do
                ' Lets the form repaint the progress bar between batches.
                Application.DoEvents()
                Dim dbCmdString = String.Format(
                    "DELETE TOP(1000) FROM [{0}] WHERE [レコード削除情報] IS NOT NULL",
                    tableName
                )
                Using dbCmd = adoSeq.con.CreateCommand
                    dbCmd.CommandText = dbCmdString
                    dbCmd.CommandTimeout = 0 'タイムアウト無効
                    affectedRows = dbCmd.ExecuteNonQuery
                End Using
            Loop While affectedRows > 0
        Next
    End Sub
End Class
