' Lets the user pick a service type and register, change or delete the おたより text for 対象年月日. The
' caller sets 対象年月日, list有効なサービス and selectedServiceAt通所日付別 before showing the dialog. On Load,
' initControls builds the combo and preselects an item, which fires cmbサービス_SelectedIndexChanged;
' that handler stores selectedServiceKey, loads any saved text and unlocks editing. OK and 削除 look
' the record up again by selectedServiceKey and write through SelectAppend or SelectUpdate, using
' the filter from dpupdateQuery, then close with DialogResult.OK.
Option Strict Off
Imports FCLib
Public Class dlg本日のおたより
    ''' <summary>対象年月日</summary>
    Public 対象年月日 As Date

    ''' <summary>
    ''' Set only by cmbサービス_SelectedIndexChanged from the chosen item's 内部キー, so it is empty until
    ''' an item is chosen and also when the blank item is chosen.
    ''' </summary>
    Private selectedServiceKey As String = String.Empty
    ''' <summary>有効なサービス</summary>
    ''' <remarks>1)チェックは呼び出し側で 2)すでにおたよりが登録されている等を画面で通知する場合、本体側 で検査か？</remarks>
    Public list有効なサービス As New List(Of String)

    ''' <summary>通所系対象"あり"の、登録済みサービスのヘッダキー（FK_サービス提供票_通所系)</summary>
    ''' <remarks></remarks>
    Public selectedServiceAt通所日付別 As String = String.Empty

    ''' <summary>
    ''' Filters rows by date, with no user and a matching service type; quotes in serviceNo are
    ''' doubled. For example, "15" gives [サービス種類] = '15', and an empty key gives [サービス種類] IS NULL,
    ''' so the blank combo item targets the record that has no service type.
    ''' </summary>
    Private Function dpupdateQuery(ByVal serviceNo As String) As String
        Return String.Format("[対象年月日] = '{0}' And [FK_利用者] Is Null And [サービス種類] {1}",
                                 fc.d日付関係.西暦YMD(対象年月日),
                                 If(String.IsNullOrEmpty(serviceNo), " IS NULL", String.Format("= '{0}'", serviceNo.Replace("'", "''"))))
    End Function

    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        Dim data As cデータ_おたより帳 = c日常業務_サービス提供_通所系日付別設定.c通所系日付別設定DataSet.find対象サービスの本日のおたよりデータ(selectedServiceKey, Date.MinValue)

        ' The prompt reads 登録 when no record exists for the selected service and 変更 otherwise;
        ' validation runs only after the user answers Yes.
        If MsgBox("" & IIf((data Is Nothing), "登録", "変更") & "しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            '処理中止
        ElseIf Not isDataOK() Then
            '処理中止
        Else
            ' db更新 runs inside the locked update; if that returns False the dialog stays open with
            ' its text intact.
            If Not fc.AdoObj_Upd.LockありのDB更新(AddressOf db更新) Then

            Else
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If

        End If
    End Sub

    Private Function isDataOK() As Boolean
        ' Only an empty box is rejected. Whitespace-only text passes, and length and line limits
        ' are left to the text box settings from initControls.
        If "" = txt本日のおたより帳.Text Then
            MsgBox("「本日のおたより」を入力して下さい。", MsgBoxStyle.Exclamation)
            Return False
        End If

        Return True
    End Function

    Private Function db更新(adoObj As cAdo) As Boolean
        ' The record is looked up again here, so the choice between insert and update follows a
        ' fresh lookup made inside the lock.
        Dim data As cデータ_おたより帳 = c日常業務_サービス提供_通所系日付別設定.c通所系日付別設定DataSet.find対象サービスの本日のおたよりデータ(selectedServiceKey, Date.MinValue)
        Dim appendAdo As cAdo
        Dim updateAdo As cAdo

        If data Is Nothing Then
            'insert

            For Each appendAdo In New SelectAppend(cデータ_おたより帳._TBL名, adoObj)
                data = New cデータ_おたより帳
                With data
                    ' Each new row gets a fresh GUID as its 更新キー; the user and service identity
                    ' come from the login and the combo.
                    .更新キー = Guid.NewGuid.ToString
                    .対象年月日 = fc.d日付関係.西暦YMD_Date(対象年月日)
                    ._p設定画面ID = en.設定画面ID.デイ日別設定
                    .サービス種類 = selectedServiceKey
                    .内容 = fc.s文字関係.EncodeChar(txt本日のおたより帳.Text, True)
                    .職員コード = PropRes.LoginUserId
                    .職員名 = PropRes.LoginUserName
                    .SaveData_Ado(appendAdo, True)
                End With
            Next
        Else
            'update
            For Each updateAdo In New SelectUpdate(cデータ_おたより帳._TBL名, dpupdateQuery(data.サービス種類), adoObj)
                ' Rows are chosen by the filter built from the stored record's own サービス種類, so an
                ' existing NULL-type record is matched with IS NULL; the content is encoded the
                ' same way as on insert.
                With data
                    .内容 = fc.s文字関係.EncodeChar(txt本日のおたより帳.Text, True)
                    .職員コード = PropRes.LoginUserId
                    .職員名 = PropRes.LoginUserName
                    .SaveData_Ado(updateAdo, False)
                End With
            Next
        End If

        ' Returns True whether or not any row was written.
        Return True
    End Function

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlg本日のおたより_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        txt本日のおたより帳.Focus()
    End Sub

    Private Sub dlg本日のおたより_Load(sender As Object, e As EventArgs) Handles Me.Load
        initControls()
    End Sub

    Private Sub initControls()
        txt本日のおたより帳.Text = String.Empty
        ' The empty key finds a record saved without a service type; when one exists, the combo
        ' later gets a blank item for it.
        Dim data As cデータ_おたより帳 = c日常業務_サービス提供_通所系日付別設定.c通所系日付別設定DataSet.find対象サービスの本日のおたよりデータ(String.Empty, Date.MinValue)

        If data IsNot Nothing Then
            selectedServiceAt通所日付別 = String.Empty
        End If

        With cmbサービス
            Dim str名称 As String
            Dim tmp種類 As String

            .Items.Clear()
            ' The placeholder sits at index 0, and the change handler treats index 0 as no
            ' selection.
            .Items.Add(New cComboData("（選択してください）", "0"))
            ' True only when both the 15 and 78 office lists are non-empty; in that case a 78
            ' entry is shown as the combined 15 item.
            Dim 所有_地域密着特養 As Boolean = Not (mCashManager.認証適用後のサービス種類別自社FK_事業所List("15") = String.Empty OrElse
                                                 mCashManager.認証適用後のサービス種類別自社FK_事業所List("78") = String.Empty)
            If list有効なサービス.Contains("78") Then
                If 所有_地域密着特養 Then
                    list有効なサービス(list有効なサービス.IndexOf("78")) = "15"
                End If
            End If
            ' By De Morgan, this is True only when the 15 list is empty and both the 65 and 78
            ' lists are non-empty; in that case a 15 entry is turned into 78.
            Dim 所有_従来型特養 As Boolean = Not (mCashManager.認証適用後のサービス種類別自社FK_事業所List("15") <> String.Empty OrElse
                                                 mCashManager.認証適用後のサービス種類別自社FK_事業所List("65") = String.Empty OrElse
                                                 mCashManager.認証適用後のサービス種類別自社FK_事業所List("78") = String.Empty)
            If list有効なサービス.Contains("15") Then
                If 所有_従来型特養 Then
                    list有効なサービス(list有効なサービス.IndexOf("15")) = "78"
                End If
            End If

            ' The replacements above can leave two equal keys, for example 15 and 78 becoming 15
            ' and 15, so duplicates are removed here.
            list有効なサービス = list有効なサービス.Distinct.ToList
            For Each tmp種類 In list有効なサービス
                ' Only 15, 72, 78 and 16 get combo items; every other key is skipped.
                Select Case tmp種類
                    Case "15", "72", "78"
                    Case "16"
                    Case Else
                        Continue For
                End Select
                str名称 = c請求_基本.Getサービス種類名称(tmp種類, en.Getサービス種類名称_オプション.番号なし, False)
                If tmp種類 = "15" Then
                    If 所有_地域密着特養 Then str名称 &= "/" & c請求_基本.Getサービス種類名称("78", en.Getサービス種類名称_オプション.番号なし, False)
                End If

                .Items.Add(New cComboData(str名称, tmp種類))
            Next
            If data IsNot Nothing Then
                ' The blank item has key String.Empty, which lets the user edit or delete the
                ' record that has no service type.
                .Items.Add(New cComboData(String.Empty, String.Empty))
            End If

            ' The handler is attached after the items exist, so the preselection below runs it and
            ' sets up the controls.
            AddHandler .SelectedIndexChanged, AddressOf cmbサービス_SelectedIndexChanged

            ' With only the placeholder and one service, that service is selected directly.
            ' Otherwise a matching key is searched for; a 1, 2, 3 or 総合事業 通所型 value maps to the
            ' first 15 or 78 item.
            If .Items.Count > 2 Then
                If c請求_基本.is総合事業_通所型(selectedServiceAt通所日付別) OrElse
                    selectedServiceAt通所日付別 = "1" OrElse selectedServiceAt通所日付別 = "2" OrElse
                    selectedServiceAt通所日付別 = "3" Then
                    For Each obj As Object In .Items
                        Dim key As String = CType(obj, cComboData).内部キー
                        If key = "15" OrElse key = "78" Then
                            selectedServiceAt通所日付別 = key
                            Exit For
                        End If
                    Next
                Else
                    If selectedServiceAt通所日付別 = "99" Then selectedServiceAt通所日付別 = "0"
                End If
                ' A 78 key is folded into 15 when both are owned, because the combined item uses
                ' key 15.
                If 所有_地域密着特養 AndAlso selectedServiceAt通所日付別 = "78" Then selectedServiceAt通所日付別 = "15"
                For Each obj As Object In .Items
                    ' If no item matches, nothing is selected and the handler does not run, so the
                    ' editing controls stay as designed.
                    If CType(obj, cComboData).内部キー = selectedServiceAt通所日付別 Then
                        .SelectedItem = obj
                        Exit For
                    End If
                Next
            Else
                If .Items.Count = 2 Then
                    cmbサービス.SelectedIndex = 1
                Else
                    cmbサービス.SelectedIndex = 0
                End If
            End If

        End With
        lbl対象年月日.Text = FCLib.fc.d日付関係.和暦YMD(対象年月日, False)

        ' The text box allows 128 characters and 4 lines; its handlers are attached last, so
        ' clearing Text at the start does not trigger them.
        txt本日のおたより帳.MaxLength = 128
        mおたより帳_最大行数 = 4
        c画面_基本.s_Init複数行テキストボックス_データ初期設定(txt本日のおたより帳, mおたより帳_最大行数, txt本日のおたより帳.Text)
        AddHandler txt本日のおたより帳.TextChanged, AddressOf evTextBox_値変更
        AddHandler txt本日のおたより帳.KeyDown, AddressOf evTextBox_KeyDown_最大行数
    End Sub

    Private mおたより帳_最大行数 As Integer
    Private mKeyDownイベント発生時の範囲選択の文字列 As String

    ''' <summary>
    ''' Shared, so every instance of this dialog passes the same flag to the line-limit helper.
    ''' </summary>
    Private Shared mIs文字削除中 As Boolean
    Private Sub evTextBox_値変更(ByVal sender As System.Object, ByVal e As System.EventArgs)
        c画面_基本.f_TextChanged_テキストボックス_行数制限(sender, e, mIs文字削除中, mKeyDownイベント発生時の範囲選択の文字列, mおたより帳_最大行数)
    End Sub

    Private Sub evTextBox_KeyDown_最大行数(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        c画面_基本.f_KeyDown_テキストボックス_最大行数(sender, e, mおたより帳_最大行数)
    End Sub

    Private Sub btn削除Click(sender As Object, e As EventArgs) Handles btn削除.Click
        Dim data As cデータ_おたより帳 = c日常業務_サービス提供_通所系日付別設定.c通所系日付別設定DataSet.find対象サービスの本日のおたよりデータ(selectedServiceKey, Date.MinValue)
        If data Is Nothing Then
            MsgBox("「本日のおたより」データは存在しません。")
        Else
            'はいの時、削除データ無しでも処理実行OK
            If MsgBox("「本日のおたより」データを削除しますか？", MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return

            Dim updObj As cAdo = fc.AdoObj_Upd
            Dim rowObj As cAdo

            ' Deletes every row that matches the record's date and service filter, then closes
            ' with OK so the caller can refresh.
            For Each rowObj In New SelectUpdate(cデータ_おたより帳._TBL名, dpupdateQuery(data.サービス種類), updObj)
                rowObj.Delete()
                rowObj.Update()
            Next

            txt本日のおたより帳.Text = ""
            MsgBox("「本日のおたより」を削除しました。")

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub cmbサービス_SelectedIndexChanged(sender As Object, e As EventArgs)
        Dim cmb As ComboBox = CType(sender, ComboBox)
        Dim cmbItem As cComboData = CType(cmbサービス.SelectedItem, cComboData)

        If cmbItem IsNot Nothing Then
            selectedServiceKey = cmbItem.内部キー
        End If

        ' Everything is locked first; only a real service choice (index above 0) re-enables
        ' editing and disables the combo, so the service cannot be changed afterwards.
        cmb.Enabled = True
        txt本日のおたより帳.Enabled = False
        OK_Button.Enabled = False
        btn削除.Enabled = False

        If cmb.SelectedIndex > 0 Then
            cmb.Enabled = False
            txt本日のおたより帳.Enabled = True
            txt本日のおたより帳.Focus()

            OK_Button.Enabled = True
            btn削除.Enabled = True

            Dim data As cデータ_おたより帳 = c日常業務_サービス提供_通所系日付別設定.c通所系日付別設定DataSet.find対象サービスの本日のおたよりデータ(selectedServiceKey, Date.MinValue)
            If data IsNot Nothing Then
                ' Existing content is loaded for the chosen key; with no record, the box is
                ' cleared.
                txt本日のおたより帳.Text = data.内容
            Else
                txt本日のおたより帳.Text = String.Empty
            End If
        End If
    End Sub

End Class
