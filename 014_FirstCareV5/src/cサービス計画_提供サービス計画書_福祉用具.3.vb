' Holds the save-time validation, input control, print setup and the row grid for reasons a
' welfare device is needed, all for one screen of the welfare-equipment service plan. IsDataOK
' checks the date order for every record; for edition 2 it then checks reasons, proposed devices
' and selected devices in a fixed order and stops at the first category that fails. The reasons
' grid is a TableLayoutPanel of row controls, each bound to one data item in mData.必要な理由リスト. Load,
' add, delete and move all end by renumbering through 必要な理由_採番. Print setup first copies every row
' grid back into mData.
Imports FCLib
Imports FirstCareV5.cMyForm

Partial Public Class cサービス計画_提供サービス計画書_福祉用具
    Inherits Abstract画面_基本_計画書関連

#Region "Propaty"

    ''' <summary>
    ''' Width that 必要な理由_Load and the add handler give the reasons panel.
    ''' </summary>
    Private Const Const_Pnl必要な理由一覧_Width As Integer = 758

    ''' <summary>
    ''' Created in Create印刷処理クラスインスタンス and handed out through the 印刷処理クラス property, so it stays
    ''' Nothing until that method runs.
    ''' </summary>
    Dim m印刷処理クラス As c印刷_サービス計画_提供サービス計画書_福祉用具

    ''' <summary>
    ''' Selected reasons row. The Enter handler sets it, 必要な理由_Load and delete clear it, and the
    ''' delete and up-move handlers refuse to act while it is Nothing.
    ''' </summary>
    Private m選択行_必要な理由 As Myサービス計画_提供サービス計画書_福祉用具_必要な理由_行
#End Region

#Region "独自チェック処理"
    ''' <summary>
    ''' Returns False after showing the first error message found, or True when nothing blocks the
    ''' save. The date checks run only when both dates in a pair are set, so an empty date never
    ''' fails.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        '前回実施日が、モニタリング実施日よりも未来の場合
        If Not FCLib.mADO.isNullDate(mData.モニタリング実施日) And Not FCLib.mADO.isNullDate(mData.前回実施日) Then
            If mData.モニタリング実施日 < mData.前回実施日 Then
                MsgBox("「前回実施日」が「モニタリング実施日」よりも未来の日付を指定しています。")
                Return False
            End If
        End If
        If Not FCLib.mADO.isNullDate(mData.次回実施予定日) And Not FCLib.mADO.isNullDate(mData.モニタリング実施日) Then
            If mData.次回実施予定日 < mData.モニタリング実施日 Then
                MsgBox("「モニタリング実施日」が「次回実施予定日」よりも未来の日付を指定しています。")
                Return False
            End If
        End If

        ' Only edition 2 gets the list checks. Each category lists at most five rows and adds a
        ' count of the rest; for example, 7 errors show 5 rows plus "以下 2件". Every category
        ' returns False at once, so later categories are not reported in the same message.
        If Me.mData.エディション = 2 Then

            Dim msg As String = "エラー内容：" & vbCrLf
            '■必要な理由の件数を数える
            Dim c必要な理由 As Integer = 0
            Dim msg必要な理由 As String = ""
            Dim c必要な理由2 As Integer = 0
            Dim msg必要な理由2 As String = ""
            Dim chkCount_必要な理由 As Integer = 0
            For Each itm As cデータ_サービス計画_提供サービス計画書_福祉用具_必要な理由 In Me.mData.必要な理由リスト.List
                ' Rows with an empty reason number are skipped here, so they are neither
                ' comma-checked nor reported as duplicates themselves.
                If String.IsNullOrEmpty(itm.福祉用具貸与計画書_必要な理由No) Then
                    Continue For
                End If
                If itm._is削除 = True Then
                    Continue For
                End If
                'カンマが含まれているデータが存在した場合エラー
                If itm.福祉用具貸与計画書_必要な理由No.IndexOf(",") <> -1 Then
                    If c必要な理由 < 5 Then
                        msg必要な理由 &= "行数：" & CStr(itm._現在行) & vbCrLf
                        msg必要な理由 &= "※の内容：" & itm.福祉用具貸与計画書_必要な理由No & vbCrLf
                        msg必要な理由 &= vbCrLf
                    End If
                    c必要な理由 += 1
                End If

                '重複チェック
                ' 空白文字、改行コードは含まれない状態にこの時点でしておく
                Dim チェック対象 As String = itm.福祉用具貸与計画書_必要な理由No.Replace(vbCr, "").Replace(vbLf, "").Replace(" ", "").Replace("　", "")
                ' The inner loop also matches the current row against itself, so a count above 1
                ' means at least one other non-deleted row has the same normalized value. For
                ' example, "1 " and "1" both become "1" and both rows are reported.
                For Each itm2 As cデータ_サービス計画_提供サービス計画書_福祉用具_必要な理由 In Me.mData.必要な理由リスト.List
                    If itm2._is削除 = True Then
                        Continue For
                    End If
                    Dim 比較対象 As String = itm2.福祉用具貸与計画書_必要な理由No.Replace(vbCr, "").Replace(vbLf, "").Replace(" ", "").Replace("　", "")
                    If チェック対象 = 比較対象 Then
                        chkCount_必要な理由 += 1
                    End If
                Next
                If 1 < chkCount_必要な理由 Then
                    If c必要な理由2 < 5 Then
                        msg必要な理由2 &= "行数：" & CStr(itm._現在行) & vbCrLf
                        msg必要な理由2 &= "※の内容：" & チェック対象 & vbCrLf
                        msg必要な理由2 &= vbCrLf
                    End If
                    c必要な理由2 += 1
                End If
                ' Reset per outer row, because the counter is declared outside the loop.
                chkCount_必要な理由 = 0
            Next
            If 0 < c必要な理由 Then
                msg &= "【必要な理由】" & vbCrLf
                msg &= "「※」にはカンマを含まない文字を設定してください。" & vbCrLf & msg必要な理由
                If 5 < c必要な理由 Then
                    MsgBox(msg & vbCrLf & "以下 " & CStr(c必要な理由 - 5) & "件のエラーがあります...")
                Else
                    MsgBox(msg)
                End If
                Return False
            End If
            If 0 < c必要な理由2 Then
                msg &= "【必要な理由】" & vbCrLf
                msg &= "「※」には重複しない値を設定してください。" & vbCrLf & msg必要な理由2
                If 5 < c必要な理由2 Then
                    MsgBox(msg & vbCrLf & "以下 " & CStr(c必要な理由2 - 5) & "件のエラーがあります...")
                Else
                    MsgBox(msg)
                End If
                Return False
            End If

            '提案福祉用具一覧
            Dim msg貸与価格 As String = ""
            Dim c貸与価格 As Integer = 0
            For Each itm As cデータ_サービス計画_提供サービス計画書_福祉用具_提案福祉用具 In Me.mData.提案福祉用具リスト.List
                If String.IsNullOrEmpty(itm.貸与価格_円) Then
                    Continue For
                End If
                If itm._is削除 = True Then
                    Continue For
                End If

                Dim val貸与価格 As Integer
                ' A value that parses as Long but not as Integer fails here, which the message
                ' describes as exceeding the allowed maximum. The row is also counted if it is not
                ' numeric at all.
                If Not Integer.TryParse(itm.貸与価格_円, val貸与価格) Then
                    If c貸与価格 < 5 Then
                        msg貸与価格 &= "行数：" & itm._現在行 & vbCrLf
                        msg貸与価格 &= "貸与価格：" & Format(Val(itm.貸与価格_円), "#,###") & vbCrLf
                        msg貸与価格 &= vbCrLf
                    End If
                    c貸与価格 += 1
                End If
            Next
            If 0 < c貸与価格 Then
                msg &= "【提案福祉用具】" & vbCrLf
                msg &= "厚労省データの価格に許容される最大値を超えた値が設定されています。" & vbCrLf
                msg &= "データを見直してください。" & vbCrLf & msg貸与価格
                If 5 < c貸与価格 Then
                    MsgBox(msg & vbCrLf & "以下 " & CStr(c貸与価格 - 5) & "件のエラーがあります...")
                Else
                    MsgBox(msg)
                End If
                Return False
            End If
            '提案貸与価格と上限金額に数値が設定されていた場合、チェックを行う
            Dim msgUnitAmount As String = ""
            Dim cMsgUnitAmount As Integer = 0
            For Each itm As cデータ_サービス計画_提供サービス計画書_福祉用具_提案福祉用具 In Me.mData.提案福祉用具リスト.List
                If itm._is削除 = True Then
                    Continue For
                End If
                ' Both prices must be non-empty; the proposed price must not exceed the upper
                ' limit. This check runs after the parse check above, so invalid text has already
                ' caused a return before Long.Parse is reached.
                If Not String.IsNullOrEmpty(itm.貸与価格_円) And Not String.IsNullOrEmpty(itm.貸与価格の上限_円) Then
                    If Long.Parse(itm.貸与価格_円) > Long.Parse(itm.貸与価格の上限_円) Then
                        If cMsgUnitAmount < 5 Then
                            msgUnitAmount &= "行数：" & itm._現在行 & vbCrLf
                            msgUnitAmount &= "提案貸与価格（円）：" & Format(Val(itm.貸与価格_円), "#,###") & vbCrLf
                            msgUnitAmount &= "貸与価格の上限（円）：" & Format(Val(itm.貸与価格の上限_円), "#,###") & vbCrLf
                            msgUnitAmount &= vbCrLf
                        End If
                        cMsgUnitAmount += 1
                    End If
                End If
            Next
            If 0 < cMsgUnitAmount Then
                msg &= "【提案福祉用具】" & vbCrLf
                msg &= "「提案貸与価格（円）」が上限金額を超えています。" & vbCrLf & msgUnitAmount
                If 5 < cMsgUnitAmount Then
                    MsgBox(msg & vbCrLf & "以下 " & CStr(cMsgUnitAmount - 5) & "件のエラーがあります...")
                Else
                    MsgBox(msg)
                End If
                Return False
            End If
            '選定福祉用具一覧
            Dim msg示方書なし As String = ""
            Dim c示方書なし As Integer = 0

            Dim msgUnitAmount_Select As String = ""
            Dim cMsgUnitAmount_Select As Integer = 0
            Dim msgUnitNumber As String = ""
            Dim cMsgUnitNumber As Integer = 0

            For Each itm As cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具 In Me.mData.選定福祉用具リスト.List
                If itm._is削除 = True Then
                    Continue For
                End If

                'マスタの方に単位数と価格を持っているので、目視チェックによる発生を仕方ないものとする
                Dim unitVal As Long
                ' Units that parse as Long but whose value times ten no longer fits an Integer are
                ' counted as out of range. This is checked for every non-deleted row, even one
                ' without a model.
                If Long.TryParse(itm.単位数, unitVal) Then
                    Dim NotThing As Integer
                    If Integer.TryParse(Math.Round(unitVal * 10.0).ToString, NotThing) = False Then
                        If cMsgUnitNumber < 5 Then
                            msgUnitNumber &= "行数：" & itm._現在行 & vbCrLf
                            msgUnitNumber &= "単位数：" & Format(Val(itm.単位数), "#,###") & vbCrLf
                            msgUnitNumber &= vbCrLf
                        End If
                        cMsgUnitNumber += 1
                    End If
                End If

                If String.IsNullOrEmpty(itm.機種_型式) Then
                    Continue For
                End If

                '品名の設定を求められたためチェック処理を追加
                Dim shohinCode As String = ""
                Dim isOK As Boolean = False
                ' The product list is fetched again for each selected row, keyed by the base
                ' year-month and the own office key.
                Dim ns As List(Of cデータ_福祉用具_商品) = cデータ_福祉用具_商品.getItem福祉用具List(get基準年月(), mCashManager.mJisyaJoho.自己_PK_事業所_17)
                Dim tempName As String
                For Each group In ns
                    tempName = itm.機種_型式
                    ' A leading "予防" (two characters) is removed before matching the product name,
                    ' so "予防X" matches a product named "X".
                    If itm.機種_型式.StartsWith("予防") = True Then
                        tempName = itm.機種_型式.Substring(2)
                    End If

                    If tempName = group.商品名 Then
                        shohinCode = group.商品コード
                        isOK = True
                        Exit For
                    End If
                Next
                Dim wk基準年月 As String = "201909"
                ' The record's own base year-month is used for the upper-price lookup; the fixed
                ' default applies only when that field is empty.
                If Me.mData.基準年月 <> "" Then wk基準年月 = Me.mData.基準年月

                If Not String.IsNullOrEmpty(shohinCode) Then
                    If Not String.IsNullOrEmpty(itm.単位数) Then
                        Dim ls As List(Of cデータ_上限価格) = cデータ_上限価格.get上限価格一覧(wk基準年月, shohinCode)
                        ' The limit check applies only when exactly one upper-price row comes
                        ' back. Units times ten is compared with it; for example, 1200 units gives
                        ' 12000, which fails against a limit of 11000.
                        If 1 = ls.Count Then
                            If Long.TryParse(itm.単位数, unitVal) AndAlso unitVal * 10 > Long.Parse(ls(0).貸与価格の上限) Then
                                If cMsgUnitAmount_Select < 5 Then
                                    msgUnitAmount_Select &= "行数：" & itm._現在行 & vbCrLf
                                    msgUnitAmount_Select &= "単位数：" & Format(Val(itm.単位数), "#,###") & vbCrLf
                                    msgUnitAmount_Select &= "対象の上限価格：" & Format(Val(ls(0).貸与価格の上限), "#,###") & vbCrLf
                                    msgUnitAmount_Select &= vbCrLf
                                End If
                                cMsgUnitAmount_Select += 1
                            End If
                        End If
                    End If
                End If

                ' A model that matches no product name is collected separately; it does not block
                ' the save on its own.
                If Not isOK Then
                    If c示方書なし < 5 Then
                        msg示方書なし &= "行数：" & itm._現在行 & vbCrLf
                        msg示方書なし &= "機種（型式）：" & itm.機種_型式 & vbCrLf
                        msg示方書なし &= vbCrLf
                    End If
                    c示方書なし += 1
                End If
            Next
            ' Order of reporting for selected devices: price over the limit, then units out of
            ' range, then the Yes/No prompt for unknown models. The first two block the save; the
            ' prompt lets the user continue.
            If 0 < cMsgUnitAmount_Select Then
                msg &= "【選定福祉用具】" & vbCrLf
                msg &= "価格が上限金額を超えています。" & vbCrLf
                msg &= "「単位数」を見直してください。" & vbCrLf & msgUnitAmount_Select
                If 5 < cMsgUnitAmount_Select Then
                    MsgBox(msg & vbCrLf & "以下 " & CStr(cMsgUnitAmount_Select - 5) & "件のエラーがあります...")
                Else
                    MsgBox(msg)
                End If
                Return False
            End If

            '単位数についても、数値外エラーがあれば表示して注意を促す
            If 0 < cMsgUnitNumber Then
                msg &= "【選定福祉用具】" & vbCrLf
                msg &= "「単位数」に許容される最大値を超えた値が設定されています。" & vbCrLf & "データを見直してください。" & vbCrLf & msgUnitNumber
                If 5 < cMsgUnitNumber Then
                    MsgBox(msg & vbCrLf & "以下 " & CStr(cMsgUnitNumber - 5) & "件のエラーがあります...")
                Else
                    MsgBox(msg)
                End If
                Return False
            End If

            If 0 < c示方書なし Then
                msg &= "【選定福祉用具】" & vbCrLf
                msg &= "マスタに登録されていない「機種（型式）」が設定されていますが、保存を続行しますか？" & vbCrLf & msg示方書なし
                Dim _result As DialogResult
                If 5 < c示方書なし Then
                    _result = MessageBox.Show(msg & vbCrLf & "以下 " & CStr(c示方書なし - 5) & "件のエラーがあります...", "FirstCareV7.exe".Substring(0, "FirstCareV7.exe".IndexOf(".exe")), MessageBoxButtons.YesNo)
                Else
                    _result = MessageBox.Show(msg, "FirstCareV7.exe".Substring(0, "FirstCareV7.exe".IndexOf(".exe")), MessageBoxButtons.YesNo)
                End If
                ' Yes falls through to return True; No cancels the save.
                If _result = Windows.Forms.DialogResult.Yes Then
                    msg = ""
                Else
                    Return False
                End If
            End If
        End If

        Return True
    End Function

#End Region

#Region "入力制御"

    ''' <summary>
    ''' Runs the base enabling first, then overrides three controls. Each free-text box is enabled
    ''' only while its radio button is both checked and enabled, so disabling the form keeps them
    ''' disabled.
    ''' </summary>
    Public Overrides Sub InvokeEnabledControls(ByRef itemList As System.Collections.Generic.List(Of cItemData), isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)

        With Me.クライアントForm

            Me.クライアントForm.Txt階数.Enabled = Me.クライアントForm.Rdo集合住宅.Checked And Me.クライアントForm.Rdo集合住宅.Enabled
            Me.クライアントForm.txtお話を伺った人他.Enabled = Me.クライアントForm.Rdo他.Checked And Me.クライアントForm.Rdo他.Enabled

            '基準年月は表示専用にするので常に無効にしておく
            Me.クライアントForm.cmb福祉用具基準年月.Enabled = False

        End With

    End Sub

    ''' <summary>
    ''' Key filter for the height and weight combos. Backspace, Delete, the left and right arrows,
    ''' numpad digits and unshifted top-row digits pass through. A decimal point moves focus to the
    ''' matching first-decimal combo and is itself suppressed, as is every other key.
    ''' </summary>
    Private Sub combo_ValueChanged(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Back, Keys.Left, Keys.Right, Keys.Delete
                Exit Sub
            Case Keys.NumPad0, Keys.NumPad1, Keys.NumPad2, Keys.NumPad3, Keys.NumPad4,
                 Keys.NumPad5, Keys.NumPad6, Keys.NumPad7, Keys.NumPad8, Keys.NumPad9
                Exit Sub
            Case Keys.D0, Keys.D1, Keys.D2, Keys.D3, Keys.D4,
                 Keys.D5, Keys.D6, Keys.D7, Keys.D8, Keys.D9
                If Not e.Shift Then Exit Sub
            Case Keys.Decimal, Keys.OemPeriod
                With Me.クライアントForm
                    If sender.Equals(.cmb体重) Then
                        .cmb体重_小数点第一位.Focus()
                    End If
                    If sender.Equals(.cmb身長) Then
                        .cmb身長_小数点第一位.Focus()
                    End If
                End With

        End Select
        e.SuppressKeyPress = True
    End Sub

#End Region

#Region "印刷処理実装"
    ''' <summary>
    ''' The four row grids are copied back into mData before the print object is built, so printing
    ''' sees edits not yet saved.
    ''' </summary>
    Protected Overrides Sub Create印刷処理クラスインスタンス()

        Me.選定福祉用具_行InvokeScreen2Data()
        Me.課題と目標_行InvokeScreen2Data()
        Me.必要な理由_行InvokeScreen2Data()
        Me.提案福祉用具_行InvokeScreen2Data()

        Me.m印刷処理クラス = New c印刷_サービス計画_提供サービス計画書_福祉用具(Me.クライアントForm, mFirstCare_共通情報.Selected利用者Key, Me.mViewList, Me.mSelIndex, Me.mData, Me.mData.PK_福祉用具貸与計画書)

    End Sub


    Protected Overrides ReadOnly Property 印刷処理クラス As I印刷_計画書系_基本
        Get
            Return Me.m印刷処理クラス
        End Get
    End Property

    ''' <summary>
    ''' Left empty: the print dialog needs no extra load step on this screen.
    ''' </summary>
    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(sender As Object, e As System.EventArgs)
    End Sub
#End Region


#Region "【必要な理由】"

    ''' <summary>
    ''' Row controls are disposed from the last index down. Each row's context menu is disposed
    ''' explicitly because setToolTip_必要な理由 creates it separately. The table is then reset to a
    ''' single AutoSize row style.
    ''' </summary>
    Private Sub 必要な理由初期化()

        With Me.クライアントForm.Tbl福祉用具が必要な理由一覧
            For i As Integer = .Controls.Count - 1 To 0 Step -1
                Dim w行 As Myサービス計画_提供サービス計画書_福祉用具_必要な理由_行 = TryCast(.Controls(i), Myサービス計画_提供サービス計画書_福祉用具_必要な理由_行)
                If w行 IsNot Nothing AndAlso w行.Txt必要な理由.ContextMenuStrip IsNot Nothing Then
                    w行.Txt必要な理由.ContextMenuStrip.Dispose()
                End If
                .Controls(i).Dispose()
            Next
            .Controls.Clear()
            .RowStyles.Clear()
            Dim s1 As New RowStyle
            s1.Height = 54 - 1
            s1.SizeType = SizeType.AutoSize
            .RowStyles.Add(s1)
            .AutoSize = False
        End With

    End Sub

    ''' <summary>
    ''' Deleted items get no row, but they stay in the list. For edition 2, an empty result adds
    ''' three blank items to both the data list and the table. Height starts at 1 and grows by each
    ''' row's height plus 1.
    ''' </summary>
    Private Sub 必要な理由_Load(ByRef 必要な理由リスト As cデータ_サービス計画_提供サービス計画書_福祉用具_必要な理由リスト)
        Dim w必要な理由_行 As Myサービス計画_提供サービス計画書_福祉用具_必要な理由_行
        Dim h As Integer
        Dim cnt As Integer

        With Me.クライアントForm.Tbl福祉用具が必要な理由一覧
            Dim t As cデータ_サービス計画_提供サービス計画書_福祉用具_必要な理由

            Me.m選択行_必要な理由 = Nothing
            Me.必要な理由初期化()
            cnt = 0
            h = 1
            For Each t In 必要な理由リスト.List
                If t._is削除 Then
                    Continue For
                End If
                w必要な理由_行 = New Myサービス計画_提供サービス計画書_福祉用具_必要な理由_行(t)
                w必要な理由_行.InvokeData2Screen()
                Me.Add必要な理由(w必要な理由_行)
                h += w必要な理由_行.Height + 1
                cnt += 1
            Next

            If Me.mData.エディション = 2 Then
                '空行設定
                If cnt = 0 Then
                    For i = 0 To 2
                        Dim t_New As New cデータ_サービス計画_提供サービス計画書_福祉用具_必要な理由
                        Dim w必要な理由_行_New As New Myサービス計画_提供サービス計画書_福祉用具_必要な理由_行(t_New)
                        w必要な理由_行_New.InvokeData2Screen()
                        h += w必要な理由_行_New.Height + 1
                        Me.mData.必要な理由リスト.List.Add(t_New)
                        Me.Add必要な理由(w必要な理由_行_New)
                    Next
                End If
            End If

            .Height = h
            .Width = 740

            Me.クライアントForm.Pnl福祉用具が必要な理由一覧.Height = 303
            Me.クライアントForm.Pnl福祉用具が必要な理由一覧.Width = Const_Pnl必要な理由一覧_Width


            Me.必要な理由_採番()

        End With

    End Sub

    ''' <summary>
    ''' Every control in the table is cast to a row, so the table must hold only row controls. 行
    ''' gets the 1-based grid row, so the data order follows the on-screen order after moves.
    ''' </summary>
    Private Sub 必要な理由_行InvokeScreen2Data()

        With Me.クライアントForm.Tbl福祉用具が必要な理由一覧
            For Each c As Object In .Controls
                Dim w必要な理由_行 As Myサービス計画_提供サービス計画書_福祉用具_必要な理由_行
                w必要な理由_行 = CType(c, Myサービス計画_提供サービス計画書_福祉用具_必要な理由_行)
                w必要な理由_行.InvokeScreen2Data()
                w必要な理由_行.行 = .GetPositionFromControl(w必要な理由_行).Row + 1
            Next
        End With

    End Sub

    ''' <summary>
    ''' The new item goes into the data list and the table together, the table grows by the row
    ''' height plus 1, and the panel scrolls to the new row so the number box can take focus.
    ''' </summary>
    Private Sub btn行追加_必要な理由Click(sender As Object, e As System.EventArgs)

        With Me.クライアントForm
            Dim t As New cデータ_サービス計画_提供サービス計画書_福祉用具_必要な理由
            Dim w必要な理由_行 As New Myサービス計画_提供サービス計画書_福祉用具_必要な理由_行(t)
            w必要な理由_行.InvokeData2Screen()
            If .Height + w必要な理由_行.Height + 1 > Const_Pnl選定福祉用具一覧_Height Then
                Me.クライアントForm.Pnl福祉用具が必要な理由一覧.Width = Const_Pnl必要な理由一覧_Width
            End If

            .Tbl福祉用具が必要な理由一覧.Height += w必要な理由_行.Height + 1

            Me.mData.必要な理由リスト.List.Add(t)
            Me.Add必要な理由(w必要な理由_行)

            Me.必要な理由_採番()

            Me.Event_値変更(.btn必要な理由_行追加, e)

            .Pnl福祉用具が必要な理由一覧.AutoScrollPosition = New Drawing.Point(0, w必要な理由_行.Top)

            w必要な理由_行.Txt必要な理由No.Select()
        End With

    End Sub

    ''' <summary>
    ''' Enter calls both the selection handler and row_select_changed_3. Text changes in either box
    ''' mark the screen as changed.
    ''' </summary>
    Private Sub Add必要な理由(ByRef w必要な理由_行 As Myサービス計画_提供サービス計画書_福祉用具_必要な理由_行)
        AddHandler w必要な理由_行.Click, AddressOf Myサービス計画_提供サービス計画書_福祉用具_必要な理由_行_Click
        AddHandler w必要な理由_行.Enter, AddressOf Myサービス計画_提供サービス計画書_福祉用具_必要な理由_行_Enter

        AddHandler w必要な理由_行.Click, AddressOf Me.row_select_changed_3
        AddHandler w必要な理由_行.Enter, AddressOf Me.row_select_changed_3
        AddHandler w必要な理由_行.Txt必要な理由No.GotFocus, AddressOf Me.row_select_changed_3
        AddHandler w必要な理由_行.Txt必要な理由.GotFocus, AddressOf Me.row_select_changed_3

        AddHandler w必要な理由_行.Txt必要な理由No.TextChanged, AddressOf Me.Event_値変更
        AddHandler w必要な理由_行.Txt必要な理由.TextChanged, AddressOf Me.Event_値変更
        Me.クライアントForm.Tbl福祉用具が必要な理由一覧.Controls.Add(w必要な理由_行)

        Me.setToolTip_必要な理由(w必要な理由_行)
    End Sub

    ''' <summary>
    ''' Each row gets its own context menu, and 必要な理由初期化 disposes it later.
    ''' </summary>
    Private Sub setToolTip_必要な理由(ByRef w必要な理由_行 As Myサービス計画_提供サービス計画書_福祉用具_必要な理由_行)

        With w必要な理由_行.Txt必要な理由

            Me.tt.SetToolTip(w必要な理由_行.Txt必要な理由, Me.toolTipString)

            .ContextMenuStrip = New cMy福祉用具ContextMenu(Me.必要な理由TBL, "福祉用具が必要な理由", "")

        End With


    End Sub

    ''' <summary>
    ''' Focus moves to the add button first. The selected row is then swapped down one position at a
    ''' time until it is last, so rows below it move up. For example, with 4 rows and row 1
    ''' selected, swaps (1,2) and (2,3) carry it to row 3. It is then flagged with 削除 and removed
    ''' from the table, while its data item stays in the list.
    ''' </summary>
    Private Sub btn行削除_必要な理由Click(sender As Object, e As System.EventArgs)
        Dim i As Integer
        Dim j As Integer

        With Me.クライアントForm.Tbl福祉用具が必要な理由一覧
            Me.クライアントForm.btn必要な理由_行追加.Focus()

            If .Controls.Count = 0 Then
                MsgBox("×")
                Exit Sub
            End If
            If Me.m選択行_必要な理由 Is Nothing Then
                MsgBox("×")
                Exit Sub
            End If

            .Height -= Me.m選択行_必要な理由.Height + 1

            i = .GetPositionFromControl(Me.m選択行_必要な理由).Row


            For j = i To .Controls.Count - 2
                Me.行入れ替え_必要な理由(j, j + 1)
            Next

            Me.m選択行_必要な理由.削除()

            .Controls.Remove(Me.m選択行_必要な理由)
            Me.m選択行_必要な理由 = Nothing

            Me.必要な理由_採番()

            Me.Event_値変更(sender, e)
        End With

    End Sub

    Private Sub btn上移動_必要な理由Click(sender As Object, e As System.EventArgs)
        Dim i As Integer
        Dim s開始位置 As Integer
        Dim e表示行数 As Integer

        With Me.クライアントForm.Tbl福祉用具が必要な理由一覧
            If .Controls.Count = 0 Then
                MsgBox("×")
                Exit Sub
            End If
            If Me.m選択行_必要な理由 Is Nothing Then
                MsgBox("×")
                Exit Sub
            End If
            ' Row 0 cannot move up. After the swap, the panel scrolls so the row's top is visible
            ' if the row lies outside the visible range (scroll offset to offset plus panel
            ' height).
            i = .GetPositionFromControl(Me.m選択行_必要な理由).Row
            If i = 0 Then
                MsgBox("×")
                Exit Sub
            End If
            Me.行入れ替え_必要な理由(i, i - 1)

            Me.必要な理由_採番()
            Me.Event_値変更(sender, e)
            e表示行数 = Me.クライアントForm.Pnl福祉用具が必要な理由一覧.Height
            s開始位置 = Me.クライアントForm.Pnl福祉用具が必要な理由一覧.AutoScrollPosition.Y * -1
            If s開始位置 > Me.m選択行_必要な理由.Top OrElse Me.m選択行_必要な理由.Bottom > s開始位置 + e表示行数 Then
                Me.クライアントForm.Pnl福祉用具が必要な理由一覧.AutoScrollPosition = New Drawing.Point(0, Me.m選択行_必要な理由.Top)
            End If
        End With

    End Sub


    Private Sub btn下移動_必要な理由Click(sender As Object, e As System.EventArgs)
        Dim i As Integer
        Dim s開始位置 As Integer
        Dim e表示行数 As Integer

        With Me.クライアントForm.Tbl福祉用具が必要な理由一覧
            ' Unlike the up handler, this reads the selected row's position directly. After the
            ' swap, the panel scrolls so the row's bottom edge meets the bottom of the panel.
            i = .GetPositionFromControl(Me.m選択行_必要な理由).Row

            Me.行入れ替え_必要な理由(i, i + 1)

            Me.必要な理由_採番()
            Me.Event_値変更(sender, e)
            e表示行数 = Me.クライアントForm.Pnl福祉用具が必要な理由一覧.Height
            s開始位置 = Me.クライアントForm.Pnl福祉用具が必要な理由一覧.AutoScrollPosition.Y * -1
            If s開始位置 > Me.m選択行_必要な理由.Top OrElse Me.m選択行_必要な理由.Bottom > s開始位置 + e表示行数 Then
                Me.クライアントForm.Pnl福祉用具が必要な理由一覧.AutoScrollPosition = New Drawing.Point(0, Me.m選択行_必要な理由.Bottom - Me.クライアントForm.Pnl福祉用具が必要な理由一覧.Height + 1)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Swaps two rows by exchanging their column-0 cell positions; the controls collection itself
    ''' is not reordered.
    ''' </summary>
    Private Sub 行入れ替え_必要な理由(ByVal 行1 As Integer, ByVal 行2 As Integer)

        With Me.クライアントForm.Tbl福祉用具が必要な理由一覧
            Dim c2 As Control
            Dim c1 As Control
            c2 = .GetControlFromPosition(0, 行2)
            c1 = .GetControlFromPosition(0, 行1)

            .SetCellPosition(c2, New TableLayoutPanelCellPosition(0, 行1))
            .SetCellPosition(c1, New TableLayoutPanelCellPosition(0, 行2))

        End With
    End Sub

    Private Sub Myサービス計画_提供サービス計画書_福祉用具_必要な理由_行_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Puts focus on the number box unless one of the row's text boxes already has it. Only one row
    ''' is marked _Selected at a time: the previous selection is cleared before the new row is
    ''' stored. The button state is refreshed after every Enter.
    ''' </summary>
    Private Sub Myサービス計画_提供サービス計画書_福祉用具_必要な理由_行_Enter(sender As Object, e As EventArgs)

        Dim w必要な理由_行 As Myサービス計画_提供サービス計画書_福祉用具_必要な理由_行 = CType(sender, Myサービス計画_提供サービス計画書_福祉用具_必要な理由_行)

        With w必要な理由_行
            If Not .Txt必要な理由No.Focused AndAlso Not .Txt必要な理由.Focused Then
                .Txt必要な理由No.Select()
            End If

            If Not ._Selected Then
                If Me.m選択行_必要な理由 IsNot Nothing Then
                    Me.m選択行_必要な理由._Selected = False
                End If
                w必要な理由_行._Selected = True
                Me.m選択行_必要な理由 = w必要な理由_行
            End If

        End With
        Me.必要な理由_ボタン制御()
    End Sub

#End Region

End Class
