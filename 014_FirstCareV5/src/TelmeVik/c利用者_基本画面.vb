' Links a pending TMS client ID to the recipient record that was just saved, and reports each
' failure in a critical message box. It also clears the postcode boxes' "address found" flags. The
' link is started only from the save path and is not awaited there. The flag reset walks the whole
' control tree of the form.
Imports FirstCareV5
Imports FCLib
Imports FcLicense
Imports FcTmgProvider
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document


Partial Public Class c利用者_基本画面
    Inherits c画面_基本

    ''' <summary>
    ''' Stops quietly when the TMS button is hidden or no ID is pending. Every later failure is
    ''' shown to the user, and the message tells them to merge the records manually.
    ''' </summary>
    Private Async Function mtRenkeiTryCsuBundle() As Task
        If Not IsVisibleBtnTmsから取得() Then Exit Function

        If String.IsNullOrEmpty(mTmsCsuId) Then Exit Function

        Dim execTitle = "【名寄せエラー】" & Environment.NewLine
        Dim execMsg = "TMSアップロードで利用者情報をアップロードし、" & Environment.NewLine & "手動で名寄せする必要があります。"
        Dim renkeiCsuId = mTmsCsuId
        ' The pending ID is cleared before any check runs, so each ID is tried at most once. A
        ' failed attempt is not retried on the next save.
        mTmsCsuId = String.Empty

        ' Both cloud-code parts are joined, so the result is empty only when both parts are empty;
        ' for example "AB" & "" still passes.
        Dim ccode As String = PropDB.FC_クラウドコード1 & PropDB.FC_クラウドコード2
        If String.IsNullOrEmpty(ccode) Then
            MsgBox(execTitle & Environment.NewLine & "クラウドコードを取得することができなかったため、" & Environment.NewLine & "名寄せ処理を行うことができませんでした。" & Environment.NewLine & Environment.NewLine & execMsg, MsgBoxStyle.Critical)
            Exit Function
        End If

        If String.IsNullOrEmpty(renkeiCsuId) Then
            MsgBox(execTitle & Environment.NewLine & "TMSの利用者IDを取得することができなかったため、" & Environment.NewLine & "名寄せ処理を行うことができませんでした。" & Environment.NewLine & Environment.NewLine & execMsg, MsgBoxStyle.Critical)
            Exit Function
        End If

        If mData Is Nothing OrElse String.IsNullOrEmpty(mData.PK_利用者) Then
            MsgBox(execTitle & Environment.NewLine & "利用者IDを取得することができなかったため、" & Environment.NewLine & "名寄せ処理を行うことができませんでした。" & Environment.NewLine & Environment.NewLine & execMsg, MsgBoxStyle.Critical)
            Exit Function
        End If

        Dim renkeiClient As New RenkeiRiyosha
        ' The Await keeps the captured context, so the message boxes below run on the UI thread.
        Dim ResponseObject = Await renkeiClient.CsuBundle(ccode, renkeiCsuId, mData.PK_利用者)
        If ResponseObject Is Nothing Then
            MsgBox(execTitle & Environment.NewLine & "レスポンスオブジェクトがNullのため、" & Environment.NewLine & "名寄せ処理を行うことができませんでした。" & Environment.NewLine & Environment.NewLine & execMsg, MsgBoxStyle.Critical)
            Exit Function
        End If

        ' Only the code "NG" is reported, and any other response code passes silently as success.
        If ResponseObject.response_code = "NG" Then
            MsgBox(execTitle & Environment.NewLine & "ネットワーク接続等の原因で、" & Environment.NewLine & "名寄せ処理を行うことができませんでした。" & Environment.NewLine & Environment.NewLine & execMsg & Environment.NewLine & ResponseObject.response_message, MsgBoxStyle.Critical)
        End If
    End Function

    ''' <summary>
    ''' After a save (bc保存成功): bundles a pending TMS client ID with the saved record. It is not
    ''' awaited; mtRenkeiTryCsuBundle reports its own failures.
    ''' </summary>
    Private Async Sub CallApi_Bundle()
        Await mtRenkeiTryCsuBundle()
    End Sub

    ''' <summary>
    ''' Clears every postcode box's "address found" flag before another recipient is loaded, so
    ''' the flag left by the previous recipient's lookups is not read for this one.
    ''' </summary>
    Private Sub initialize郵便番号住所取得可能フラグ()
        initialize郵便番号住所取得可能フラグ(クライアントForm)
    End Sub

    Private Sub initialize郵便番号住所取得可能フラグ(ByVal parent As Control)
        For Each c As Control In parent.Controls
            If TypeOf c Is MyYubin Then CType(c, MyYubin).is郵便番号住所取得可能 = False
            ' Recursing into every child also reaches boxes nested inside panels and other
            ' containers.
            initialize郵便番号住所取得可能フラグ(c)
        Next
    End Sub

End Class
