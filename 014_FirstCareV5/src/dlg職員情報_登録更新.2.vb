' Imports staff information from TMS when the dialog is shown. The cloud code, cloud ID, update
' user and log text are set first, because GetStaffInfoResponse reads the code and ID fields. The
' response is then checked step by step, and any failure ends through Terminate. A valid staff
' list goes to the background worker as its argument.
Imports System.Data.SqlClient
Imports FCLib

Partial Public Class dlg職員情報_登録更新
    Inherits System.Windows.Forms.Form

    Private Async Sub dlg住所録_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        btnClose.Visible = False
        lblProgress.Visible = False

        '*** 処理中のデータがないか確認する ***

        If bw.IsBusy Then
            ' RunWorkerAsync throws if the worker is still running, so a busy worker ends the
            ' import here.
            Terminate("ビジー状態のため、取り込み処理を行えませんでした。", True)
            Exit Sub
        End If

        '*** 処理を始める ***

        txtMsg.Text = "TMSから職員情報を取り込んでいます…"

        mCLOUD_CODE = FCLib.PropDB.FC_クラウドコード1 & FCLib.PropDB.FC_クラウドコード2
        mCLOUD_ID = GetCloudId(mCLOUD_CODE)
        mUPDATE_USER = "職員情報更新API（" & Environment.MachineName & "）"
        mLOG_INFO = Date.Now.ToString("yyyy/MM/dd HH:mm:ss") & ":" & mUPDATE_USER

        If String.IsNullOrEmpty(mCLOUD_ID) Then
            Terminate("クラウドIDを取得することができませんでした。", True)
            Exit Sub
        End If

        Dim res = Await GetStaffInfoResponse()

        ' A cancel requested while the call was awaited ends quietly, without Terminate.
        If mCancelRequested Then Exit Sub

        Dim ress = TryCast(res, FcTmgProvider.RenkeiModels.GetStaffInfo_Response)

        If ress Is Nothing Then
            Terminate("レスポンスオブジェクトがNullのため、取り込み処理を行えませんでした。", True)
            Exit Sub
        End If

        If ress.response_code = "NG" Then
            Terminate("戻り値がNGであったため、取り込み処理を行えませんでした。（" & ress.response_message & "）", True)
            Exit Sub
        End If

        If ress.staff_list Is Nothing Then
            Terminate("職員リストオブジェクトがNullであったため、取り込み処理を行えませんでした。（" & ress.response_message & "）", True)
            Exit Sub
        End If

        ' An empty list is passed False, unlike the failures above.
        If ress.staff_list.Count = 0 Then
            Terminate("更新対象はありませんでした。", False)
            Exit Sub
        End If

        prg.Minimum = 0
        ' One step per staff member: three staff give a range of 0 to 3.
        prg.Maximum = ress.staff_list.Count
        prg.Value = 0
        lblProgress.Text = ""

        bw.WorkerReportsProgress = True
        bw.WorkerSupportsCancellation = True
        bw.RunWorkerAsync(ress)

    End Sub

    Private Async Function GetStaffInfoResponse() As Task(Of FcTmgProvider.RenkeiModels.GetStaffInfo_Response)

        Dim cli = New FcTmgProvider.RenkeiStaff
        Return Await cli.GetStaffInfo(mCLOUD_CODE, mCLOUD_ID)

    End Function

End Class
