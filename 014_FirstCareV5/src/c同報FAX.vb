' Builds a broadcast-fax report addressed to several offices and sends it through the Faximo
' provider. It can send at once (Send) or from a preview window whose fax button calls back into
' SendFromPreview. Both paths hand the rendered rpt同報FAX document to the private Send, which
' checks connectivity and credentials and then runs SendByWorker inside a progress dialog.
' SendByWorker splits the pages by the bookmark that opens each office's section, exports each
' office's pages to its own temporary PDF and submits one fax job per office. It deletes the PDFs
' afterwards.
Imports System.Text
Imports FCLib
Imports BelriTix
Imports GrapeCity.ActiveReports

Public Class c同報FAX
    Const FAX種別 As String = "同"
    Public Property 送信元事業所情報 As cCashJigyosyo
    Public Property 送信元事業所名 As String
    Public Property 送信元Is施設 As Boolean
    Public Property 送信者名 As String
    Public Property タイトル As String
    Public Property コメント As String
    Public Property 送信先事業所Array As cCashJigyosyo()
    Private mPreview As c印刷プレビューActiveReports

    Public Sub ShowPreview()
        Dim rpt = CreateReport()
        mPreview = New c印刷プレビューActiveReports(AR_en.印刷_方向.Vertical, "同報FAX",
                                                fcReport印刷.Get印刷設定())
        mPreview.dForm_AR.FAX送信Enabled = True
        mPreview.dForm_AR.SendFax = AddressOf SendFromPreview
        mPreview.Show(rpt)
    End Sub

    Public Function Send(show送信履歴OnSent As Boolean) As Boolean
        Using rpt = CreateReport()
            rpt.Run(False)
            Return Send(rpt.Document, show送信履歴OnSent)
        End Using
    End Function

    Private Function CreateReport() As rpt同報FAX
        Dim rpt As New rpt同報FAX
        rpt.送信元事業所情報 = 送信元事業所情報
        rpt.送信元事業所名 = 送信元事業所名
        rpt.送信元Is施設 = 送信元Is施設
        rpt.送信者名 = 送信者名
        rpt.タイトル = タイトル
        rpt.コメント = コメント
        ' Each element is one recipient office. SendByWorker later maps pages back to these
        ' elements by matching the PK that follows "支援事業所\" in the page bookmarks.
        rpt.DataSource = 送信先事業所Array
        Return rpt
    End Function

    Private Sub SendFromPreview(doc As Document.SectionDocument)
        Dim style = MsgBox("同報FAXを一括送信します。" & vbCrLf & "よろしいですか？", MsgBoxStyle.YesNo)
        Select Case style
            Case MsgBoxResult.Yes
                Send(doc, True)
            Case Else
                Return
        End Select
    End Sub

    Private Function Send(doc As Document.SectionDocument, show送信履歴OnSent As Boolean) As Boolean

        If FcFaxProvider.FaximoProvider.TestInternetAccesible() = False Then Return False

        If String.IsNullOrEmpty(My.Settings.FcFaxProvider_faximoAPIFS_UserId) Then
            ShowMessage("FAX認証情報が設定されていません。")
            Return False
        End If

        Using d As New d印刷インジケータ_base(AddressOf SendByWorker, doc,
                                              "FAXを送信依頼中です・・・",
                                              送信先事業所Array.Length, 0)
            d.SupportsCancellation = False
            d.ShowStaticMessageInsteadOfProgress("しばらくお待ちください。")
            d.StartPosition = FormStartPosition.CenterScreen
            d.ShowDialog()
            ' A non-null AsyncError counts as failure: its text is logged and False is returned
            ' before any completion message.
            If d.AsyncError IsNot Nothing Then
                PropLog.ErrCatchMsg = d.AsyncError.ToString
                PropLog.ExceptionLog("FAX送信依頼エラー：" & Reflection.MethodBase.GetCurrentMethod().Name)
                Return False
            End If
            If d.DialogResult = DialogResult.Cancel Then
                ShowMessage("キャンセルされました。")
                Return False
            End If
        End Using

        ShowMessage("FAX送信依頼が完了しました。")
        If show送信履歴OnSent Then Show送信履歴画面()

        Return True
    End Function

    ''' <summary>
    ''' Overridable, so a derived class can replace the actual transmission; SendByWorker calls it
    ''' once per office.
    ''' </summary>
    Protected Overridable Function SendFax(provider As FcFaxProvider.FaximoProvider,
                                           param As FcFaxProvider.FaxSendParameter) As FcFaxProvider.FaxSendResult
        Return provider.SendFax(param)
    End Function

    Protected Overridable Sub ShowMessage(message As String)
        MsgBox(message)
    End Sub

    Private Sub Show送信履歴画面()
        Using d = dlgFAX送信履歴.Create(Of dlgFAX送信履歴.FAX種別同報)()
            d.ShowDialog()
        End Using
    End Sub

    Private Sub SendByWorker(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Dim worker = CType(sender, System.ComponentModel.BackgroundWorker)
        Dim doc As GrapeCity.ActiveReports.Document.SectionDocument =
            CType(e.Argument, GrapeCity.ActiveReports.Document.SectionDocument)

        ' Maps each recipient office to the zero-based page indices of its section. Example:
        ' bookmarks for A on page 0 and for B on page 2 give A → [0,1] and B → [2]. A page with no
        ' matching bookmark joins the most recent office.
        Dim 支援事業所pages = New Dictionary(Of cCashJigyosyo, List(Of Integer))
        Dim pages As List(Of Integer) = Nothing
        For i = 0 To doc.Pages.Count - 1
            Dim page As Document.Section.Page = doc.Pages(i)

            For Each b In page.Bookmarks
                Dim lv = b.Label.Split("\"c)
                If lv.Length < 2 Then Continue For
                If lv(0) <> "支援事業所" Then Continue For
                pages = New List(Of Integer)
                支援事業所pages.Add(Get送信先事業所(lv(1)), pages)
                ' Only the first matching bookmark on a page opens a new group.
                Exit For
            Next
            pages.Add(i)
        Next

        Dim pramList As New List(Of FcFaxProvider.FaxSendParameter)
        For Each s In 支援事業所pages
            Dim 送信先事業所 = s.Key
            Dim file = c印刷関連.ExportPagesToTempPdfFile(doc, s.Value.ToArray())
            Dim param = New FcFaxProvider.FaxSendParameter()
            ' While Files is still empty, Files.Count + 1 formats as "01", giving "01_<PK>.pdf".
            Dim i = String.Format("{0:00}_{1}.pdf", param.Files.Count + 1, 送信先事業所.PK_サービス事業者)
            param.AddFile(file, i, s.Value.Count)
            ' Both cloud codes are left-padded with zeros to four digits, e.g. "12" and "345" give
            ' "00120345". This serves as the user key and as the first field of the subject
            ' "00120345|同|<PK>".
            Dim msgId = String.Format("{0}{1}", PropDB.FC_クラウドコード1.PadLeft(4, "0"c), PropDB.FC_クラウドコード2.PadLeft(4, "0"c))
            param.FaxNumbers = New String() {送信先事業所.FAX}
            param.Subject = String.Format("{0}|{1}|{2}",
                                          msgId, FAX種別,
                                          送信先事業所.PK_サービス事業者)
            param.UserKey = msgId
            param.HeaderText = "@d@ @t@  To: @T@  p.@p@"
            param.RetryCount = 3
            param.ResultMailAddress = ""
            pramList.Add(param)
        Next
        Try
            For Each param In pramList
                If worker.CancellationPending Then
                    e.Cancel = True
                    Exit For
                End If

                ' A new provider is created for each office from the stored user id and encrypted
                ' password.
                Dim provider = FcFaxProvider.FaximoProvider.CreateWithEncryptedPassword(My.Settings.FcFaxProvider_faximoAPIFS_UserId, My.Settings.FcFaxProvider_faximoAPIFS_Password)
                Dim result = SendFax(provider, param)
                If result.Success = False Then
                    Dim msgb = New StringBuilder
                    msgb.AppendLine()
                    For Each err As KeyValuePair(Of String, String) In result.Erros
                        msgb.AppendFormat("{0}：{1}", err.Key, err.Value)
                        msgb.AppendLine()
                    Next
                    ' The first failed job ends the loop, so later offices are not sent while
                    ' earlier ones already were. The message lists every error key and value that
                    ' the result returned.
                    Throw New Exception("FAX送信でエラーが発生しました。" & msgb.ToString())
                End If
            Next
        Finally
            ' Runs whether sending succeeded, failed or stopped early, and removes the temporary
            ' PDFs of every prepared office, including unsent ones.
            For Each p In pramList
                p.DeleteFiles()
            Next
        End Try
    End Sub

    Private Function Get送信先事業所(pk As String) As cCashJigyosyo
        For Each i In 送信先事業所Array
            ' Linear search by service-provider PK; returns Nothing when no office matches.
            If i.PK_サービス事業者 = pk Then Return i
        Next
        Return Nothing
    End Function

End Class
