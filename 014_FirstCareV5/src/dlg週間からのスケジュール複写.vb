' Written from its caller (c計画書_居宅_計画書3: copying a weekly plan's schedule into the plan); the plans listed are the client's rows of T_予定管理_月単位情報.
''' <summary>
''' Picks one of the client's monthly plans (T_予定管理_月単位情報: its month and state, newest first)
''' whose weekly schedule (T_予定管理_居宅週間) is copied; OK hands its PK_プラン_メイン back in
''' 選択後_週間_FK_プラン_メイン.
''' </summary>
Public Class dlg週間からのスケジュール複写

    ''' <summary>The client whose plans are listed; set before the dialog is shown.</summary>
    Public Property FK_利用者 As String = ""

    ''' <summary>The PK_プラン_メイン of the plan chosen ("" until OK).</summary>
    Public ReadOnly Property 選択後_週間_FK_プラン_メイン As String
        Get
            Return m選択後_FK_プラン_メイン
        End Get
    End Property
    Private m選択後_FK_プラン_メイン As String = ""

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lstプラン.Items.Clear()
        Using cmd As System.Data.Common.DbCommand = fc.AdoObj_Seq.Con.CreateCommand()
            cmd.CommandText = "SELECT [PK_プラン_メイン], [ケアプラン_対象年月], [ケアプラン_状態] FROM [T_予定管理_月単位情報] WHERE [FK_利用者] = @p1 ORDER BY [ケアプラン_対象年月] DESC"
            Dim p As System.Data.Common.DbParameter = cmd.CreateParameter()
            p.ParameterName = "@p1"
            p.Value = If(FK_利用者, "")
            cmd.Parameters.Add(p)
            Using r As System.Data.Common.DbDataReader = cmd.ExecuteReader()
                While r.Read()
                    Dim pk As String = fc.s文字関係.Null2String(r(0))
                    lstプラン.Items.Add(New cComboData(fc.s文字関係.Null2String(r(1)) & "　" & fc.s文字関係.Null2String(r(2)), pk))
                End While
            End Using
        End Using
        If lstプラン.Items.Count > 0 Then lstプラン.SelectedIndex = 0
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If lstプラン.SelectedItem Is Nothing Then
            MsgBox("複写するプランを選んでください。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        m選択後_FK_プラン_メイン = CType(lstプラン.SelectedItem, cComboData).内部キー
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
