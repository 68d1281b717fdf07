''' <summary>
''' Dialog that lets the user pick one of five patterns for a named addition, shows the matching
''' service code, name and unit count, and enables OK only when that pattern has a registered code.
''' The constructor stores the schedule record and addition name before Load runs. InitContorols
''' then picks the code list, wires the handlers and preselects a radio button. Each newly checked
''' radio calls Get加算コード through the change handler, which looks the code up in the cached
''' service-code list. OK copies the checked pattern number into mPattern for the caller to read
''' after DialogResult.OK.
''' </summary>
Public Class dlg加算別パターン設定

    Private mスケジュールデータ As c請求_基本
    Private m加算名 As String
    Private mLblサービスコードと名称 As Label

    ''' <summary>
    ''' Holds one code per pattern, indexed by pattern number minus one. It stays Nothing unless the
    ''' service type starts with "A6", the addition is サービス提供体制強化加算 and 対象 starts with 4, 2 or 3; in
    ''' that case OK can never be enabled.
    ''' </summary>
    Private m対象コードリスト() As String       '加算名に入っているパターンコードに対応

    ''' <summary>
    ''' Only btnOK_Click sets this, to a value from 1 to 5.
    ''' </summary>
    Public mPattern As Integer

    Private Sub dlgパターン_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitContorols()
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.radioパターン1.Checked Then
            mPattern = 1
        ElseIf Me.radioパターン2.Checked Then
            mPattern = 2
        ElseIf Me.radioパターン3.Checked Then
            mPattern = 3
        ElseIf Me.radioパターン4.Checked Then
            mPattern = 4
        ElseIf Me.radioパターン5.Checked Then
            mPattern = 5
        End If
        Dim sch As c月間スケジュールA6_通所型サービス独自 = CType(mスケジュールデータ, c月間スケジュールA6_通所型サービス独自)

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub InitContorols()

        ''サービス名をラベルに置き換える
        mLblサービスコードと名称 = New Label
        ' The new label sits at lblMsg's position and beneath it. Get加算コード writes to one of the
        ' two and clears the other, so only one message shows at a time.
        Me.lblMsg.Parent.Controls.Add(mLblサービスコードと名称)
        With mLblサービスコードと名称
            .BackColor = Me.lblMsg.BackColor
            .Left = Me.lblMsg.Left
            .Top = Me.lblMsg.Top
            .TextAlign = ContentAlignment.MiddleLeft
            .AutoSize = True

            .BringToFront()
        End With
        Me.lblMsg.BringToFront()

        Me.Text = String.Format("加算別パターンの設定（{0}）", m加算名)
        '単位数 
        Me.lbl単位数.Text = ""
        Me.lblMsg.Text = "パターンを選択してください。"
        Dim sパターン As Integer
        If Mid$(mスケジュールデータ.サービス種類, 1, 2) = "A6" Then
            'A6
            Dim sch As c月間スケジュールA6_通所型サービス独自 = CType(mスケジュールデータ, c月間スケジュールA6_通所型サービス独自)
            Dim cコードListsA6 As New cA6通所型サービス_パターン別コード
            'パターン番号から使うコードリストを設定
            If m加算名 = "サービス提供体制強化加算" Then
                ' Integer.MinValue means no pattern has been saved for this addition, so the
                ' schedule's general pattern is used instead.
                If sch._sパターン_サービス提供加算 = Integer.MinValue Then
                    sパターン = sch._sパターン
                Else
                    sパターン = sch._sパターン_サービス提供加算
                End If
                Dim s対象 As String = sch.対象_XX_サービス提供体制強化
                Dim s要介護度 As String = sch._要介護度
                ' The first character of 対象 picks the code family. 要支援１, or 事業対象者 with 通所介護費区分 1,
                ' takes the "１" list and every other case takes the "２" list. For example, 対象
                ' starting "2" with 事業対象者 and 区分 2 gives the ロ２ list.
                If "4" = Mid$(s対象, 1, 1) Then
                    If "要支援１" = s要介護度 Then
                        m対象コードリスト = cコードListsA6.サービス提供体制強化加算ⅠXイ１_List
                    ElseIf "事業対象者" = s要介護度 Then
                        If 1 = sch._s通所介護費区分 Then
                            m対象コードリスト = cコードListsA6.サービス提供体制強化加算ⅠXイ１_List
                        Else
                            m対象コードリスト = cコードListsA6.サービス提供体制強化加算ⅠXイ２_List
                        End If
                    Else
                        m対象コードリスト = cコードListsA6.サービス提供体制強化加算ⅠXイ２_List
                    End If
                ElseIf "2" = Mid$(s対象, 1, 1) Then
                    If "要支援１" = s要介護度 Then
                        m対象コードリスト = cコードListsA6.サービス提供体制強化加算ⅠXロ１_List
                    ElseIf "事業対象者" = s要介護度 Then
                        If 1 = sch._s通所介護費区分 Then
                            m対象コードリスト = cコードListsA6.サービス提供体制強化加算ⅠXロ１_List
                        Else
                            m対象コードリスト = cコードListsA6.サービス提供体制強化加算ⅠXロ２_List
                        End If
                    Else
                        m対象コードリスト = cコードListsA6.サービス提供体制強化加算ⅠXロ２_List
                    End If
                ElseIf "3" = Mid$(s対象, 1, 1) Then
                    If "要支援１" = s要介護度 Then
                        m対象コードリスト = cコードListsA6.サービス提供体制強化加算ⅡX１_List
                    ElseIf "事業対象者" = s要介護度 Then
                        If 1 = sch._s通所介護費区分 Then
                            m対象コードリスト = cコードListsA6.サービス提供体制強化加算ⅡX１_List
                        Else
                            m対象コードリスト = cコードListsA6.サービス提供体制強化加算ⅡX２_List
                        End If
                    Else
                        m対象コードリスト = cコードListsA6.サービス提供体制強化加算ⅡX２_List
                    End If
                End If

            End If
        End If

        ''Fnc
        AddHandler OK_ボタン.Click, AddressOf btnOK_Click
        AddHandler Cancel_ボタン.Click, AddressOf btnCancel_Click
        AddHandler Me.radioパターン1.CheckedChanged, AddressOf クライアントForm_radioパターン_Changed
        AddHandler Me.radioパターン2.CheckedChanged, AddressOf クライアントForm_radioパターン_Changed
        AddHandler Me.radioパターン3.CheckedChanged, AddressOf クライアントForm_radioパターン_Changed
        AddHandler Me.radioパターン4.CheckedChanged, AddressOf クライアントForm_radioパターン_Changed
        AddHandler Me.radioパターン5.CheckedChanged, AddressOf クライアントForm_radioパターン_Changed

        With Me
            ' The handlers are already attached, so setting Checked below raises the change
            ' handler, which validates the preselected pattern and may enable OK again.
            .OK_ボタン.Enabled = False
            ' sパターン stays 0 when no list was chosen, so pattern 1 is selected by default.
            If 1 = sパターン Then
                .radioパターン1.Checked = True
            ElseIf 2 = sパターン Then
                .radioパターン2.Checked = True
            ElseIf 3 = sパターン Then
                .radioパターン3.Checked = True
            ElseIf 4 = sパターン Then
                .radioパターン4.Checked = True
            ElseIf 5 = sパターン Then
                .radioパターン5.Checked = True
            Else
                .radioパターン1.Checked = True
            End If
        End With


    End Sub


    Private Sub クライアントForm_radioパターン_Changed(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim r As RadioButton = CType(sender, RadioButton)
        ' CheckedChanged fires for both the button being unchecked and the one being checked, and
        ' only the checked one continues.
        If Not r.Checked Then Exit Sub
        Dim iパターン番号 As Integer
        With Me
            If .radioパターン1.Checked Then
                iパターン番号 = 1
            ElseIf .radioパターン2.Checked Then
                iパターン番号 = 2
            ElseIf .radioパターン3.Checked Then
                iパターン番号 = 3
            ElseIf .radioパターン4.Checked Then
                iパターン番号 = 4
            ElseIf .radioパターン5.Checked Then
                iパターン番号 = 5
            End If
        End With
        ' Pattern 3 gives index 2. Math.Max keeps the index at 0 if no radio is checked.
        Dim i As Integer = Math.Max(iパターン番号 - 1, 0)
        If m対象コードリスト IsNot Nothing AndAlso Me.Get加算コード(m対象コードリスト(i)) = True Then
            Me.OK_ボタン.Enabled = True
        Else
            Me.OK_ボタン.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Returns True and fills the labels when exactly the insurer number, the two-character service
    ''' type and the item code match a cached record whose validity range includes the schedule's
    ''' start month. Otherwise it shows a message and returns False.
    ''' </summary>
    Private Function Get加算コード(ByVal iサービスコード As String) As Boolean
        ' The year-month is compared as text against the record's start and end months, so the
        ' range test relies on both sides having the same number of digits.
        Dim s適用開始 As String = CStr(fc.d日付関係.西暦YM_Int(mスケジュールデータ.サービス開始_日時))
        Dim sサービス種類コード As String = Mid$(mスケジュールデータ.サービス種類, 1, 2)

        Dim rec As cデータ_登録情報_総合事業サービスコード = _
            cデータ_登録情報_総合事業サービスコード.事業サービスコードListキャッシュ.Where( _
            Function(a As cデータ_登録情報_総合事業サービスコード) _
            0 = a.証記載保険者番号.CompareTo(mスケジュールデータ._対象_総合事業_保険者番号) AndAlso _
            0 >= a.適用開始年月.CompareTo(s適用開始) AndAlso _
            0 <= a.適用終了年月.CompareTo(s適用開始) AndAlso _
            0 = a.サービス種類コード.CompareTo(sサービス種類コード) AndAlso _
            0 = a.サービス項目コード.CompareTo(iサービスコード) _
            ).FirstOrDefault

        If Not rec Is Nothing Then
            Me.lblMsg.Text = ""
            ' The unit count is right-aligned in six characters with a thousands separator, so
            ' 1234 becomes " 1,234".
            Me.lbl単位数.Text = String.Format("単位数{0,6:##,##0}単位", rec.単位数)

            If "" <> rec.サービス項目コード Then
                ' Shows the service type, item code and service name, for example "A6" followed by
                ' the item code, a space and the name.
                mLblサービスコードと名称.Text = Mid$(sサービス種類コード, 1, 2) & rec.サービス項目コード & " " & rec.サービス名称
            End If
        Else
            ' Clears the code and unit labels so that no details from the previous pattern stay on
            ' screen.
            Me.lblMsg.Text = m加算名 & "にこのパターンのコードは設定されていません。"
            mLblサービスコードと名称.Text = ""
            Me.lbl単位数.Text = ""

            Return False
        End If

        Return True

    End Function

    '本当はOKキャンセルパスを受取返したかった

    Public Sub New(ByRef iスケジュールデータ As c請求_基本, ByVal i加算名 As String)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        mスケジュールデータ = iスケジュールデータ
        ' Only the reference is stored here. InitContorols reads both fields during Load, so they
        ' must be set before the form is shown.
        m加算名 = i加算名

    End Sub
End Class
