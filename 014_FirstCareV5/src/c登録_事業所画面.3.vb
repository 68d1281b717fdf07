' Drives the option radio buttons of the service-office registration form and hooks the form's
' save, delete and load steps. Each show helper takes only the first character of a category code,
' checks it against a fixed set of codes, and then enables or disables radio options on
' クライアントForm. When an option is disabled, the helper either clears its check or moves the
' selection to a fallback option, so a disabled option is not left checked. The save path works in
' order. Click_保存ボタン first commits any grid edit still open. InvokeScreen2Data then copies the
' radio selections and the grid lists into mData. Finally InvokeSaveData and bc保存成功 record the
' saved office as the selected one.
Partial Public Class c登録_事業所画面
    Inherits c画面_基本

    ''' <summary>
    '''     人員配置区分をクリックした時に最少人員のラジオボタンを有効にする
    ''' </summary>
    Private Sub show短期医療2B_職員欠員(ByVal i施設区分 As String, ByVal i人員区分 As String)
        ' Only the leading character of each category string matters. For example, "3：xxx" and "3"
        ' both give "3".
        Dim s施設区分 As String = ""
        Dim s人員区分 As String = ""
        s施設区分 = Mid(i施設区分, 1, 1)
        s人員区分 = Mid(i人員区分, 1, 1)
        ' When either code is empty, the method returns before touching any control, so the
        ' current enabled state stays as it was. The other helpers have no such guard.
        If "" = s施設区分 OrElse "" = s人員区分 Then
            Exit Sub
        End If
        With クライアントForm
            ' Exactly four facility and staffing pairs enable the a正看 option. Facility "4" with
            ' staffing "2" enables it. Facility "4" with staffing "1" falls to the Else branch and
            ' disables it.
            If ("1" = s施設区分 AndAlso "3" = s人員区分) _
                OrElse ("3" = s施設区分 AndAlso "1" = s人員区分) _
                OrElse ("4" = s施設区分 AndAlso "2" = s人員区分) _
                OrElse ("6" = s施設区分 AndAlso "1" = s人員区分) Then

                .radio介護予防短期介護医療院_減算_a正看.Enabled = True
            Else
                .radio介護予防短期介護医療院_減算_a正看.Enabled = False
                ' Moving the check to 1なし keeps the group with a valid, enabled selection instead
                ' of a disabled checked one.
                If .radio介護予防短期介護医療院_減算_a正看.Checked = True Then
                    .radio介護予防短期介護医療院_減算_1なし.Checked = True
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' For facility codes 3 and 6, this disables the whole container that holds option _1 and
    ''' forces _1 checked, so no other option in that group can be chosen. For any other code, it
    ''' re-enables the container and leaves the current selection as it is.
    ''' </summary>
    Private Sub show短期医療2A_特定診療(ByVal i施設区分 As String)
        Dim s施設区分 As String = ""
        s施設区分 = Mid(i施設区分, 1, 1)
        With クライアントForm
            If ("3" = s施設区分 OrElse "6" = s施設区分) Then
                .radio短期介護医療院_特定診療_1.Parent.Enabled = False
                .radio短期介護医療院_特定診療_1.Checked = True
            Else
                .radio短期介護医療院_特定診療_1.Parent.Enabled = True
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same rule as show短期医療2A_特定診療, applied to the 介護予防 controls.
    ''' </summary>
    Private Sub show短期医療2B_特定診療(ByVal i施設区分 As String)
        Dim s施設区分 As String = ""
        s施設区分 = Mid(i施設区分, 1, 1)
        With クライアントForm
            If ("3" = s施設区分 OrElse "6" = s施設区分) Then
                .radio介護予防短期介護医療院_特定診療_1.Parent.Enabled = False
                .radio介護予防短期介護医療院_特定診療_1.Checked = True
            Else
                .radio介護予防短期介護医療院_特定診療_1.Parent.Enabled = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same container-lock pattern as the 特定診療 helpers. For codes 3 and 6, option _7 is forced
    ''' checked and its parent is disabled.
    ''' </summary>
    Private Sub show短期医療2A_リハビリ体制(ByVal i施設区分 As String)
        Dim s施設区分 As String = ""
        s施設区分 = Mid(i施設区分, 1, 1)
        With クライアントForm
            If ("3" = s施設区分 OrElse "6" = s施設区分) Then
                .radio短期介護医療院_リハビリ体制_7.Parent.Enabled = False
                .radio短期介護医療院_リハビリ体制_7.Checked = True
            Else
                .radio短期介護医療院_リハビリ体制_7.Parent.Enabled = True
            End If
        End With
    End Sub
    ''' <summary>
    ''' Mirror of show短期医療2A_リハビリ体制 for the 介護予防 controls.
    ''' </summary>
    Private Sub show短期医療2B_リハビリ体制(ByVal i施設区分 As String)
        Dim s施設区分 As String = ""
        s施設区分 = Mid(i施設区分, 1, 1)
        With クライアントForm
            If ("3" = s施設区分 OrElse "6" = s施設区分) Then
                .radio介護予防短期介護医療院_リハビリ体制_7.Parent.Enabled = False
                .radio介護予防短期介護医療院_リハビリ体制_7.Checked = True
            Else
                .radio介護予防短期介護医療院_リハビリ体制_7.Parent.Enabled = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' 短期老健に表示されている「在宅復帰・在宅療養支援機能加算」の選択肢を有効にする
    ''' </summary>
    ''' <remarks>介護老人保健施設 (Ⅰ) (Ⅱ)のとき true
    ''' </remarks>
    Private Sub show短期老健22_在宅復帰在宅療養支援機能加算(ByVal i施設区分 As String)
        ' Facility codes "1" and "2" enable all three add-on options. Any other leading character,
        ' including an empty string, disables them.
        Dim s施設区分 As String = Mid(i施設区分, 1, 1)
        With クライアントForm
            If "1" = s施設区分 OrElse "2" = s施設区分 Then
                .radio短期老健_在宅復帰在宅療養支援機能加算_1.Enabled = True
                .radio短期老健_在宅復帰在宅療養支援機能加算_2.Enabled = True
                .radio短期老健_在宅復帰在宅療養支援機能加算_3.Enabled = True
            Else
                .radio短期老健_在宅復帰在宅療養支援機能加算_1.Enabled = False
                ' Unlike show短期医療2B_職員欠員, no fallback option is checked here. After this branch,
                ' none of the three options is checked.
                If True = .radio短期老健_在宅復帰在宅療養支援機能加算_1.Checked Then _
                    .radio短期老健_在宅復帰在宅療養支援機能加算_1.Checked = False
                .radio短期老健_在宅復帰在宅療養支援機能加算_2.Enabled = False
                If True = .radio短期老健_在宅復帰在宅療養支援機能加算_2.Checked Then _
                    .radio短期老健_在宅復帰在宅療養支援機能加算_2.Checked = False
                .radio短期老健_在宅復帰在宅療養支援機能加算_3.Enabled = False
                If True = .radio短期老健_在宅復帰在宅療養支援機能加算_3.Checked Then _
                    .radio短期老健_在宅復帰在宅療養支援機能加算_3.Checked = False
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same logic as the 短期老健22 version, applied to the 介護予防 short-stay controls.
    ''' </summary>
    Private Sub show短期老健25_在宅復帰在宅療養支援機能加算(ByVal i施設区分 As String)
        Dim s施設区分 As String = Mid(i施設区分, 1, 1)
        With クライアントForm
            If "1" = s施設区分 OrElse "2" = s施設区分 Then
                .radio介護予防短期老健_在宅復帰在宅療養支援機能加算_1.Enabled = True
                .radio介護予防短期老健_在宅復帰在宅療養支援機能加算_2.Enabled = True
                .radio介護予防短期老健_在宅復帰在宅療養支援機能加算_3.Enabled = True
            Else
                .radio介護予防短期老健_在宅復帰在宅療養支援機能加算_1.Enabled = False
                If True = .radio介護予防短期老健_在宅復帰在宅療養支援機能加算_1.Checked Then _
                    .radio介護予防短期老健_在宅復帰在宅療養支援機能加算_1.Checked = False
                .radio介護予防短期老健_在宅復帰在宅療養支援機能加算_2.Enabled = False
                If True = .radio介護予防短期老健_在宅復帰在宅療養支援機能加算_2.Checked Then _
                    .radio介護予防短期老健_在宅復帰在宅療養支援機能加算_2.Checked = False
                .radio介護予防短期老健_在宅復帰在宅療養支援機能加算_3.Enabled = False
                If True = .radio介護予防短期老健_在宅復帰在宅療養支援機能加算_3.Checked Then _
                    .radio介護予防短期老健_在宅復帰在宅療養支援機能加算_3.Checked = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Only facility codes "3" and "4" enable the two unit-care options. Other codes disable both
    ''' options and clear whichever one was checked.
    ''' </summary>
    Private Sub show短期生活21_ユニットケア体制(ByVal i施設区分 As String)
        Dim s施設区分 As String
        s施設区分 = Mid(i施設区分, 1, 1)
        With クライアントForm
            If "3" = s施設区分 OrElse "4" = s施設区分 Then
                .radio短期生活_ユニットケア体制_1.Enabled = True
                .radio短期生活_ユニットケア体制_2.Enabled = True
            Else
                .radio短期生活_ユニットケア体制_1.Enabled = False
                If True = .radio短期生活_ユニットケア体制_1.Checked Then .radio短期生活_ユニットケア体制_1.Checked = False
                .radio短期生活_ユニットケア体制_2.Enabled = False
                If True = .radio短期生活_ユニットケア体制_2.Checked Then .radio短期生活_ユニットケア体制_2.Checked = False
            End If
        End With


    End Sub
    ''' <summary>
    ''' Mirror of show短期生活21_ユニットケア体制 for the 介護予防 controls.
    ''' </summary>
    Private Sub show短期生活24_ユニットケア体制(ByVal i施設区分 As String)
        Dim s施設区分 As String
        s施設区分 = Mid(i施設区分, 1, 1)
        With クライアントForm
            If "3" = s施設区分 OrElse "4" = s施設区分 Then
                .radio介護予防短期生活_ユニットケア体制_1.Enabled = True
                .radio介護予防短期生活_ユニットケア体制_2.Enabled = True
            Else
                .radio介護予防短期生活_ユニットケア体制_1.Enabled = False
                If True = .radio介護予防短期生活_ユニットケア体制_1.Checked Then .radio介護予防短期生活_ユニットケア体制_1.Checked = False
                .radio介護予防短期生活_ユニットケア体制_2.Enabled = False
                If True = .radio介護予防短期生活_ユニットケア体制_2.Checked Then .radio介護予防短期生活_ユニットケア体制_2.Checked = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Codes are compared as strings, which is why the letter "A" can appear next to digits. The
    ''' enabling codes are 2, 6, 8 and A.
    ''' </summary>
    Private Sub show短期老健22_ユニットケア体制(ByVal i施設区分 As String)
        Dim s施設区分 As String
        s施設区分 = Mid(i施設区分, 1, 1)
        With クライアントForm
            If ("2" = s施設区分 OrElse "6" = s施設区分 OrElse "8" = s施設区分 OrElse "A" = s施設区分) Then
                .radio短期老健_ユニットケア体制_1.Enabled = True
                .radio短期老健_ユニットケア体制_2.Enabled = True
            Else
                .radio短期老健_ユニットケア体制_1.Enabled = False
                If True = .radio短期老健_ユニットケア体制_1.Checked Then .radio短期老健_ユニットケア体制_1.Checked = False
                .radio短期老健_ユニットケア体制_2.Enabled = False
                If True = .radio短期老健_ユニットケア体制_2.Checked Then .radio短期老健_ユニットケア体制_2.Checked = False
            End If
        End With
    End Sub
    ''' <summary>
    ''' Mirror of show短期老健22_ユニットケア体制 for the 介護予防 controls.
    ''' </summary>
    Private Sub show短期老健25_ユニットケア体制(ByVal i施設区分 As String)
        Dim s施設区分 As String
        s施設区分 = Mid(i施設区分, 1, 1)
        With クライアントForm
            If ("2" = s施設区分 OrElse "6" = s施設区分 OrElse "8" = s施設区分 OrElse "A" = s施設区分) Then
                .radio介護予防短期老健_ユニットケア体制_1.Enabled = True
                .radio介護予防短期老健_ユニットケア体制_2.Enabled = True
            Else
                .radio介護予防短期老健_ユニットケア体制_1.Enabled = False
                If True = .radio介護予防短期老健_ユニットケア体制_1.Checked Then .radio介護予防短期老健_ユニットケア体制_1.Checked = False
                .radio介護予防短期老健_ユニットケア体制_2.Enabled = False
                If True = .radio介護予防短期老健_ユニットケア体制_2.Checked Then .radio介護予防短期老健_ユニットケア体制_2.Checked = False
            End If
        End With
    End Sub
    ''' <summary>
    ''' The enabling set is 6, 7, 8 and C. For example, a code starting with "9" disables both
    ''' unit-care options and unchecks them.
    ''' </summary>
    Private Sub show短期医療23_ユニットケア体制(ByVal i施設区分 As String)
        Dim s施設区分 As String
        s施設区分 = Mid(i施設区分, 1, 1)
        With クライアントForm
            If ("6" = s施設区分 OrElse "7" = s施設区分 OrElse "8" = s施設区分 OrElse "C" = s施設区分) Then
                .radio短期医療_ユニットケア体制_1.Enabled = True
                .radio短期医療_ユニットケア体制_2.Enabled = True
            Else
                .radio短期医療_ユニットケア体制_1.Enabled = False
                If True = .radio短期医療_ユニットケア体制_1.Checked Then .radio短期医療_ユニットケア体制_1.Checked = False
                .radio短期医療_ユニットケア体制_2.Enabled = False
                If True = .radio短期医療_ユニットケア体制_2.Checked Then .radio短期医療_ユニットケア体制_2.Checked = False
            End If
        End With
    End Sub
    ''' <summary>
    ''' Mirror of show短期医療23_ユニットケア体制 for the 介護予防 controls.
    ''' </summary>
    Private Sub show短期医療26_ユニットケア体制(ByVal i施設区分 As String)
        Dim s施設区分 As String
        s施設区分 = Mid(i施設区分, 1, 1)
        With クライアントForm
            If ("6" = s施設区分 OrElse "7" = s施設区分 OrElse "8" = s施設区分 OrElse "C" = s施設区分) Then
                .radio介護予防短期医療_ユニットケア体制_1.Enabled = True
                .radio介護予防短期医療_ユニットケア体制_2.Enabled = True
            Else
                .radio介護予防短期医療_ユニットケア体制_1.Enabled = False
                If True = .radio介護予防短期医療_ユニットケア体制_1.Checked Then .radio介護予防短期医療_ユニットケア体制_1.Checked = False
                .radio介護予防短期医療_ユニットケア体制_2.Enabled = False
                If True = .radio介護予防短期医療_ユニットケア体制_2.Checked Then .radio介護予防短期医療_ユニットケア体制_2.Checked = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Facility codes 4, 5 and 6 enable unit-care for this group. Codes 3 and 6 are the ones that
    ''' lock the 特定診療 and リハビリ体制 groups, so code 6 does both.
    ''' </summary>
    Private Sub show短期医療2A_ユニットケア体制(ByVal i施設区分 As String)
        Dim s施設区分 As String
        s施設区分 = Mid(i施設区分, 1, 1)
        With クライアントForm
            If "4" = s施設区分 OrElse "5" = s施設区分 OrElse "6" = s施設区分 Then
                .radio短期介護医療院_ユニットケア体制_1.Enabled = True
                .radio短期介護医療院_ユニットケア体制_2.Enabled = True
            Else
                .radio短期介護医療院_ユニットケア体制_1.Enabled = False
                If True = .radio短期介護医療院_ユニットケア体制_1.Checked Then .radio短期介護医療院_ユニットケア体制_1.Checked = False
                .radio短期介護医療院_ユニットケア体制_2.Enabled = False
                If True = .radio短期介護医療院_ユニットケア体制_2.Checked Then .radio短期介護医療院_ユニットケア体制_2.Checked = False
            End If
        End With
    End Sub
    ''' <summary>
    ''' Mirror of show短期医療2A_ユニットケア体制 for the 介護予防 controls.
    ''' </summary>
    Private Sub show短期医療2B_ユニットケア体制(ByVal i施設区分 As String)
        Dim s施設区分 As String
        s施設区分 = Mid(i施設区分, 1, 1)
        With クライアントForm
            If "4" = s施設区分 OrElse "5" = s施設区分 OrElse "6" = s施設区分 Then
                .radio介護予防短期介護医療院_ユニットケア体制_1.Enabled = True
                .radio介護予防短期介護医療院_ユニットケア体制_2.Enabled = True
            Else
                .radio介護予防短期介護医療院_ユニットケア体制_1.Enabled = False
                If True = .radio介護予防短期介護医療院_ユニットケア体制_1.Checked Then .radio介護予防短期介護医療院_ユニットケア体制_1.Checked = False
                .radio介護予防短期介護医療院_ユニットケア体制_2.Enabled = False
                If True = .radio介護予防短期介護医療院_ユニットケア体制_2.Checked Then .radio介護予防短期介護医療院_ユニットケア体制_2.Checked = False
            End If
        End With
    End Sub
    ''' <summary>
    ''' Facility codes 1, 5, 7 and 9 enable both dementia-care options. Other codes disable them and
    ''' clear any check.
    ''' </summary>
    Private Sub show短期老健22_認知症ケア加算(ByVal i施設区分 As String)
        Dim s施設区分 As String
        s施設区分 = Mid(i施設区分, 1, 1)
        With クライアントForm
            If ("1" = s施設区分 OrElse "5" = s施設区分 OrElse "7" = s施設区分 OrElse "9" = s施設区分) Then
                .radio短期老健_認知症ケア加算_1.Enabled = True
                .radio短期老健_認知症ケア加算_2.Enabled = True
            Else
                .radio短期老健_認知症ケア加算_1.Enabled = False
                If True = .radio短期老健_認知症ケア加算_1.Checked Then .radio短期老健_認知症ケア加算_1.Checked = False
                .radio短期老健_認知症ケア加算_2.Enabled = False
                If True = .radio短期老健_認知症ケア加算_2.Checked Then .radio短期老健_認知症ケア加算_2.Checked = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Takes the office record from the cache by PK_Key, then overwrites its key, name and kana
    ''' with the values in mData before passing it on. As a result, the panel labels show the name
    ''' currently held in mData rather than the one read into the cache. The six Nothing arguments
    ''' pass no control for the remaining panel fields.
    ''' </summary>
    Public Overrides Sub bcShow利用者パネル(ByVal PK_Key As String)
        Dim iCashObj As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(PK_Key)

        With クライアントForm
            iCashObj.PK_サービス事業者 = Me.mData.PK_サービス事業者
            iCashObj.名称 = Me.mData.名称
            iCashObj.名称_フリガナ = Me.mData.名称_ﾌﾘｶﾞﾅ

            m利用者パネル情報.Set利用者パネル情報_事業所情報(iCashObj, .lbl名称ふりがな, .lbl名称, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

        End With

    End Sub

    ''' <summary>
    ''' EndEdit commits a satellite-grid cell that is still being edited. The base save then runs
    ''' InvokeScreen2Data, which reads the grid's lists. Without this call, a value still being
    ''' typed would not reach those lists.
    ''' </summary>
    Public Overrides Sub Click_保存ボタン(ByVal sender As Object, ByVal e As System.EventArgs)

        クライアントForm.Myサテライト情報GridView1.DataGridView1.EndEdit()
        MyBase.Click_保存ボタン(sender, e)

    End Sub

    Public Overrides Sub Click_削除ボタン(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Deletion is refused only when both the office number equals the self-created prefix and
        ' the name is exactly 自己作成. In that case the message is shown and the base delete is never
        ' called.
        If mData.事業所番号 = d被保険者証新規作成.Prefix仮事業所番号_自己作成 AndAlso mData.名称 = "自己作成" Then
            MsgBox("「自己作成」は削除できません。")
            Exit Sub
        End If
        MyBase.Click_削除ボタン(sender, e)
    End Sub

#Region "        _Invokeイベント処理             "

    ''' <summary>
    ''' Copies screen state into mData, then lets the base class copy the remaining fields and
    ''' returns the base result.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean

        With クライアントForm
            Me.mData.Is自社 = .アイコン自社.Visible
            ' The field is reset to "" first, so it stays empty when no option is checked. Each
            ' checked option stores its Text. If more than one were checked, the last one tested
            ' would win.
            Me.mData.詳細_短期医療_人員区分 = ""
            If .radio短期医療_人員区分_1.Checked = True Then Me.mData.詳細_短期医療_人員区分 = .radio短期医療_人員区分_1.Text
            If .radio短期医療_人員区分_2.Checked = True Then Me.mData.詳細_短期医療_人員区分 = .radio短期医療_人員区分_2.Text
            If .radio短期医療_人員区分_3.Checked = True Then Me.mData.詳細_短期医療_人員区分 = .radio短期医療_人員区分_3.Text
            If .radio短期医療_人員区分_4.Checked = True Then Me.mData.詳細_短期医療_人員区分 = .radio短期医療_人員区分_4.Text
            If .radio短期医療_人員区分_5.Checked = True Then Me.mData.詳細_短期医療_人員区分 = .radio短期医療_人員区分_5.Text
            If .radio短期医療_人員区分_6.Checked = True Then Me.mData.詳細_短期医療_人員区分 = .radio短期医療_人員区分_6.Text

            Me.mData.詳細_介護予防短期医療_人員区分 = ""
            If .radio介護予防短期医療_人員区分_1.Checked = True Then Me.mData.詳細_介護予防短期医療_人員区分 = .radio介護予防短期医療_人員区分_1.Text
            If .radio介護予防短期医療_人員区分_2.Checked = True Then Me.mData.詳細_介護予防短期医療_人員区分 = .radio介護予防短期医療_人員区分_2.Text
            If .radio介護予防短期医療_人員区分_3.Checked = True Then Me.mData.詳細_介護予防短期医療_人員区分 = .radio介護予防短期医療_人員区分_3.Text
            If .radio介護予防短期医療_人員区分_4.Checked = True Then Me.mData.詳細_介護予防短期医療_人員区分 = .radio介護予防短期医療_人員区分_4.Text
            If .radio介護予防短期医療_人員区分_5.Checked = True Then Me.mData.詳細_介護予防短期医療_人員区分 = .radio介護予防短期医療_人員区分_5.Text
            If .radio介護予防短期医療_人員区分_6.Checked = True Then Me.mData.詳細_介護予防短期医療_人員区分 = .radio介護予防短期医療_人員区分_6.Text

            ' This group has only three staffing options, compared with six for the 短期医療 groups.
            ' The same reset-then-overwrite rule applies.
            Me.mData.詳細_短期介護医療院_人員区分 = ""
            If .radio短期介護医療院_人員区分_1.Checked = True Then Me.mData.詳細_短期介護医療院_人員区分 = .radio短期介護医療院_人員区分_1.Text
            If .radio短期介護医療院_人員区分_2.Checked = True Then Me.mData.詳細_短期介護医療院_人員区分 = .radio短期介護医療院_人員区分_2.Text
            If .radio短期介護医療院_人員区分_3.Checked = True Then Me.mData.詳細_短期介護医療院_人員区分 = .radio短期介護医療院_人員区分_3.Text

            Me.mData.詳細_介護予防短期介護医療院_人員区分 = ""
            If .radio介護予防短期介護医療院_人員区分_1.Checked = True Then Me.mData.詳細_介護予防短期介護医療院_人員区分 = .radio介護予防短期介護医療院_人員区分_1.Text
            If .radio介護予防短期介護医療院_人員区分_2.Checked = True Then Me.mData.詳細_介護予防短期介護医療院_人員区分 = .radio介護予防短期介護医療院_人員区分_2.Text
            If .radio介護予防短期介護医療院_人員区分_3.Checked = True Then Me.mData.詳細_介護予防短期介護医療院_人員区分 = .radio介護予防短期介護医療院_人員区分_3.Text

            ' Slot 99 of the service-type arrays takes the value of its own checkbox and name box.
            Me.mData.サービス種類nn_種類(99) = .chkサービス99.Checked
            Me.mData.サービス種類nn_名称(99) = .txtサービス種類別事業所名99.Text

            ' copyOriginalList is called before originalList and originalDeleteList are read, for
            ' each grid. Keep that order when adding another grid.
            .Myサテライト情報GridView1.copyOriginalList()
            Me.mData.updateListサテライト情報 = Me.クライアントForm.Myサテライト情報GridView1.originalList
            Me.mData.deleteListサテライト情報 = Me.クライアントForm.Myサテライト情報GridView1.originalDeleteList
            .My通所介護_施設区分履歴情報GridView1.copyOriginalList()
            Me.mData.updateList通所介護_施設区分履歴情報 = Me.クライアントForm.My通所介護_施設区分履歴情報GridView1.originalList
            Me.mData.deleteList通所介護_施設区分履歴情報 = Me.クライアントForm.My通所介護_施設区分履歴情報GridView1.originalDeleteList


        End With
        Return MyBase.InvokeScreen2Data()

    End Function

    ''' <summary>
    ''' For an ordinary save, the saved office becomes the selected one and the program start
    ''' routine runs again. When the save comes just before a screen switch, the code only prints a
    ''' debug message.
    ''' </summary>
    Public Overrides Sub bc保存成功()
        With mData
            If Not mIs画面切替え直前 Then
                mFirstCare_共通情報.Selected事業所Key = .PK_サービス事業者
                クライアントForm_Myプログラム開始()
            Else
                Debug.Print("bc保存成功(): 別事業所のクリック時は、事業所リストのリフレッシュは最低必要なはず")
            End If
        End With
    End Sub

    ''' <summary>
    ''' Asks the user whether to continue when another row has the same 事業所番号 and 名称. Returns False
    ''' only if the user answers No. With no match, or a Yes answer, it returns True.
    ''' </summary>
    Public Overrides Function bc保存時に二重登録の可否確認() As Boolean

        With Me.mData
            Dim iAdo As FCLib.cAdo = FCLib.fc.AdoObj_Seq
            ' The extra WHERE text from AdoMakeSqlWhere goes between the table name and the key
            ' condition. Single quotes in the number and name are doubled, so the name O'Hara is
            ' sent as 'O''Hara'. The current row is excluded by its own PK, so saving an existing
            ' office does not match itself.
            iAdo.GetRs(String.Format("select * From {0} {1} [PK_サービス事業者] <> '{2}' " _
                                 & "And ([事業所番号] = '{3}' And [名称] = '{4}')",
                                 DB_TBL_NAME,
                                 FCLib.mAdo.AdoMakeSqlWhere("", False),
                                 .PK_サービス事業者,
                                 Replace(.事業所番号, "'", "''"), Replace(.名称, "'", "''")))
            If Not (iAdo.EOF) Then
                If Microsoft.VisualBasic.MsgBoxResult.No = MsgBox("同一の事業所情報が存在します。処理を続行しますか？", MsgBoxStyle.YesNo) Then
                    Return False
                End If
            End If
        End With
        Return True
    End Function

    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean

        ' このオーバーライドが無いと保存ボタンを押したときの挙動と
        ' 別事業所クリックでの保存の挙動が異なるので必要
        Dim hr As Boolean = MyBase.InvokeSaveData(isNew)

        ' Setting the selected key here covers both the save button and the save triggered by
        ' clicking another office. bc保存成功 sets the key only for a save not followed by a screen
        ' switch.
        If hr = True Then
            ' 保存ボタンを押した時には bc保存成功() で行っていた処理を移動
            mFirstCare_共通情報.Selected事業所Key = mData.PK_サービス事業者
        End If
        ' The base result is returned unchanged. On failure, the selected office key is left as it
        ' was.
        Return hr

    End Function

#End Region ' _Invokeイベント処理 

End Class
