''' <summary>
''' A user control for entering a visiting-nurse instruction period and a drip-injection period,
''' each switched on by its own checkbox. The constructor wires the buttons, date boxes and
''' checkboxes, and re-raises every date or checkbox change as _MyValueChanded. Unchecking a box
''' saves its dates in private buffers and clears them, and rechecking restores them unless
''' _IsInvokeData2Screen処理中 is True. Preset buttons derive the nursing end date from the start date,
''' limited to two weeks when m指示書区分 is 特別指示書. f_Is指示期間OK validates both periods, fills in missing
''' end dates, shows a message box and returns a state.
''' </summary>
Public Class My訪問看護指示期間
 
    Public Event _MyValueChanded(sender As Object, e As System.EventArgs)

    ''' <summary>
    ''' State returned by f_Is指示期間OK. The drip check can overwrite an earlier nursing failure, so
    ''' the last failure recorded is the one returned.
    ''' </summary>
    Public Enum en看護指示期間状態
        OK = 0
        開始日未入力_看護 = 1
        開始日未入力_点滴 = 2
        時間逆転_看護 = 3
        時間逆転_点滴 = 4
    End Enum

    ''' <summary>
    ''' Callers set this before relying on the button states or validation. Its default is 通常指示書,
    ''' the first member.
    ''' </summary>
    Public m指示書区分 As en訪問看護指示書区分
    Public Enum en訪問看護指示書区分
        通常指示書
        ' A normal instruction made under medical insurance (the instruction screen's new-record choice).
        通常指示書_医療保険
        特別指示書
        精神指示書
    End Enum

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        With Me
            AddHandler .btn二週間_指示期間.Click, AddressOf クライアントForm_期間Click
            AddHandler .btn一ヶ月_指示期間.Click, AddressOf クライアントForm_期間Click
            AddHandler .btn三ヶ月_指示期間.Click, AddressOf クライアントForm_期間Click
            AddHandler .btn六ヶ月_指示期間.Click, AddressOf クライアントForm_期間Click
            ' The drip start box has two handlers: this one fills in the end date, and a later one
            ' raises _MyValueChanded.
            AddHandler .MyD点滴期間_開始._MyTextChanged, AddressOf クライアントForm_点滴期間changed
            AddHandler .chk訪問看護期間.CheckedChanged, AddressOf クライアントForm_区分CheckedChanged
            AddHandler .chk点滴注射期間.CheckedChanged, AddressOf クライアントForm_区分CheckedChanged
            AddHandler .MyD指示期間_開始._MyTextChanged, AddressOf s_ValueChanged
            AddHandler .MyD指示期間_終了._MyTextChanged, AddressOf s_ValueChanged
            AddHandler .MyD点滴期間_開始._MyTextChanged, AddressOf s_ValueChanged
            AddHandler .MyD点滴期間_終了._MyTextChanged, AddressOf s_ValueChanged
            AddHandler .chk訪問看護期間.CheckedChanged, AddressOf s_ValueChanged
            AddHandler .chk点滴注射期間.CheckedChanged, AddressOf s_ValueChanged
        End With
        ' When all four dates are empty, inputs and buttons start disabled and only the checkbox
        ' handler enables them. Nothing compared with a Date means the default Date.
        If MyD指示期間_開始._My日付 = Nothing AndAlso MyD指示期間_終了._My日付 = Nothing _
        AndAlso MyD点滴期間_開始._My日付 = Nothing AndAlso MyD点滴期間_終了._My日付 = Nothing Then
            Me.MyD指示期間_開始.Enabled = False
            Me.MyD指示期間_終了.Enabled = False
            Me.MyD点滴期間_開始.Enabled = False
            Me.MyD点滴期間_終了.Enabled = False
            Me.btn二週間_指示期間.Enabled = False
            Me.btn一ヶ月_指示期間.Enabled = False
            Me.btn三ヶ月_指示期間.Enabled = False
            Me.btn六ヶ月_指示期間.Enabled = False
        End If
        ' Assigning Nothing to a Date stores the default Date, so an unfilled buffer restores an
        ' "empty" date.
        Me._DateBuf指示期間_開始 = Nothing
        Me._DateBuf指示期間_終了 = Nothing
        Me._DateBuf点滴期間_開始 = Nothing
        Me._DateBuf点滴期間_終了 = Nothing

    End Sub


    Sub s_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent _MyValueChanded(sender, e)
    End Sub

    ''' <summary>
    ''' These buffers keep the dates while a checkbox is unchecked, so that rechecking brings them
    ''' back.
    ''' </summary>
    Private Property _DateBuf指示期間_開始 As Date
    Private Property _DateBuf指示期間_終了 As Date
    Private Property _DateBuf点滴期間_開始 As Date
    Private Property _DateBuf点滴期間_終了 As Date
    ''' <summary>
    ''' The caller sets this while loading data onto the screen, so checkbox changes then neither
    ''' save nor restore the buffers.
    ''' </summary>
    Public Property _IsInvokeData2Screen処理中 As Boolean
    Sub クライアントForm_区分CheckedChanged(sender As Object, e As EventArgs)

        Dim is点滴 As Boolean = False

        ' The period is chosen by whether the sender's name contains "点滴". A sender that is not a
        ' CheckBox is handled as the nursing box.
        If sender IsNot Nothing AndAlso TypeOf sender Is CheckBox Then
            If InStr(CType(sender, CheckBox).Name, "点滴") > 0 Then
                is点滴 = True
            Else
                is点滴 = False
            End If
        End If

        ' Everything is disabled first and then re-enabled from the checkbox states. Only the
        ' nursing branch re-enables the preset buttons.
        MyD指示期間_開始.Enabled = False
        MyD指示期間_終了.Enabled = False
        MyD点滴期間_開始.Enabled = False
        MyD点滴期間_終了.Enabled = False
        Me.btn二週間_指示期間.Enabled = False
        Me.btn一ヶ月_指示期間.Enabled = False
        Me.btn三ヶ月_指示期間.Enabled = False
        Me.btn六ヶ月_指示期間.Enabled = False

        If chk訪問看護期間.Checked Then
            MyD指示期間_開始.Enabled = True
            MyD指示期間_終了.Enabled = True

            ' The nursing dates are restored only when the nursing checkbox fired, so toggling
            ' drip leaves the nursing dates as they are.
            If _IsInvokeData2Screen処理中 = False Then
                ' 点滴ボタン再度押下時の処理　START
                If is点滴 = False Then
                    Me.MyD指示期間_開始._My日付 = _DateBuf指示期間_開始
                    Me.MyD指示期間_終了._My日付 = _DateBuf指示期間_終了
                End If
                ' 点滴ボタン再度押下時の処理　END
            End If

            m_Set期間ボタン状態()
        Else
            ' The dates are saved before they are cleared. The clearing itself also runs during
            ' loading.
            If _IsInvokeData2Screen処理中 = False Then
                If is点滴 = False Then
                    _DateBuf指示期間_開始 = Me.MyD指示期間_開始._My日付
                    _DateBuf指示期間_終了 = Me.MyD指示期間_終了._My日付
                End If
            End If
            MyD指示期間_開始._My日付 = Nothing
            MyD指示期間_終了._My日付 = Nothing
        End If

        If chk点滴注射期間.Checked Then
            MyD点滴期間_開始.Enabled = True
            MyD点滴期間_終了.Enabled = True

            If _IsInvokeData2Screen処理中 = False Then
                ' 点滴ボタン再度押下時の処理　START
                If is点滴 Then
                    Me.MyD点滴期間_開始._My日付 = _DateBuf点滴期間_開始
                    Me.MyD点滴期間_終了._My日付 = _DateBuf点滴期間_終了
                End If
                ' 点滴ボタン再度押下時の処理　END
            End If

        Else
            ' For drip, both saving and clearing sit inside the loading guard, so during a load
            ' the dates of an unchecked drip period stay as loaded.
            If _IsInvokeData2Screen処理中 = False Then
                ' 点滴ボタン再度押下時の処理　START
                If is点滴 Then
                    _DateBuf点滴期間_開始 = Me.MyD点滴期間_開始._My日付
                    _DateBuf点滴期間_終了 = Me.MyD点滴期間_終了._My日付
                End If
                ' 点滴ボタン再度押下時の処理　END

                MyD点滴期間_開始._My日付 = Nothing
                MyD点滴期間_終了._My日付 = Nothing
            End If
        End If
    End Sub
    Private Sub クライアントForm_期間Click(sender As Object, e As EventArgs)
        With Me
            ' An empty start date defaults to today before the end date is derived.
            If Nothing = .MyD指示期間_開始._My日付 Then
                .MyD指示期間_開始._My日付 = FCLib.fc.d日付関係.当日(False)
            End If
            ' Dispatch is by the button's caption text, which must match these full-width strings
            ' exactly. Any other caption does nothing.
            Select Case CType(sender, Button).Text
                Case "２週間"
                    ' With offset 13, a start of April 1 gives April 14, which is 14 days counting
                    ' both ends.
                    .MyD指示期間_終了._My日付 = FCLib.fc.d日付関係.翌日または前日(.MyD指示期間_開始._My日付, 13)

                Case "１ヶ月"
                    ' One month is added and one day taken away: April 1 gives May 1, minus a day
                    ' is April 30. The 3- and 6-month cases work the same way.
                    .MyD指示期間_終了._My日付 = FCLib.fc.d日付関係.翌日または前日(FCLib.fc.d日付関係.翌月または前月(.MyD指示期間_開始._My日付, 1), -1)

                Case "３ヶ月"
                    .MyD指示期間_終了._My日付 = FCLib.fc.d日付関係.翌日または前日(FCLib.fc.d日付関係.翌月または前月(.MyD指示期間_開始._My日付, 3), -1)

                Case "６ヶ月"
                    .MyD指示期間_終了._My日付 = FCLib.fc.d日付関係.翌日または前日(FCLib.fc.d日付関係.翌月または前月(.MyD指示期間_開始._My日付, 6), -1)

                Case Else
            End Select
        End With
    End Sub

    Private Sub クライアントForm_点滴期間changed(sender As Object, e As EventArgs)
        ' With no drip start date, the end date is left untouched.
        If Nothing = MyD点滴期間_開始._My日付 Then
            Exit Sub
        End If
        ' A fixed 7-day span, for example a start on the 1st gives an end on the 7th.
        MyD点滴期間_終了._My日付 = FCLib.fc.d日付関係.翌日または前日(MyD点滴期間_開始._My日付, 6)

    End Sub

    ''' <summary>
    ''' Gated on the start box being enabled, which the checkbox handler sets only when nursing is
    ''' checked.
    ''' </summary>
    Sub m_Set期間ボタン状態()
        If MyD指示期間_開始.Enabled Then
            change指示期間buttonEnabled()
        End If
    End Sub
    ''' <summary>
    ''' Gated on the checkbox itself rather than the box's enabled state.
    ''' </summary>
    Sub m_Set期間ボタン状態_利用者選択変更後()
        If chk訪問看護期間.Checked Then
            change指示期間buttonEnabled()
        End If
    End Sub

    Private Sub change指示期間buttonEnabled()
        ' Special instructions allow only the two-week preset.
        If en訪問看護指示書区分.特別指示書 = m指示書区分 Then
            Me.btn二週間_指示期間.Enabled = True
            Me.btn一ヶ月_指示期間.Enabled = False
            Me.btn三ヶ月_指示期間.Enabled = False
            Me.btn六ヶ月_指示期間.Enabled = False
        Else
            Me.btn二週間_指示期間.Enabled = True
            Me.btn一ヶ月_指示期間.Enabled = True
            Me.btn三ヶ月_指示期間.Enabled = True
            Me.btn六ヶ月_指示期間.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' The dates are cleared before unchecking. If a box was checked, unchecking fires the checkbox
    ''' handler, which saves these now-empty dates and so also empties the buffers.
    ''' </summary>
    Sub ClearData()
        MyD指示期間_開始._My日付 = Nothing
        MyD指示期間_終了._My日付 = Nothing
        MyD点滴期間_開始._My日付 = Nothing
        MyD点滴期間_終了._My日付 = Nothing
        chk訪問看護期間.Checked = False
        chk点滴注射期間.Checked = False
    End Sub



    Function f_Is指示期間OK() As en看護指示期間状態
        Dim msg As String = ""
        Dim msg2 As String = ""
        Dim sm As en看護指示期間状態 = en看護指示期間状態.OK
        Dim 区分 As String = ""
        ' Both 通常 kinds share the label 訪問看護指示期間.
        If m指示書区分 = en訪問看護指示書区分.特別指示書 Then
            区分 = "特別看護指示期間"
        ElseIf m指示書区分 = en訪問看護指示書区分.精神指示書 Then
            区分 = "指示期間"
        Else
            区分 = "訪問看護指示期間"
        End If
        If chk訪問看護期間.Checked Then
            ' 開始日入力チェック
            If FCLib.mAdo.isNullDate(Me.MyD指示期間_開始._My日付) Then
                msg += (区分 & "の開始日が設定されていません。" & vbCrLf)
                sm = en看護指示期間状態.開始日未入力_看護
            End If
            ' The end date is checked only once a start date exists.
            If en看護指示期間状態.OK = sm Then
                If FCLib.mAdo.isNullDate(Me.MyD指示期間_終了._My日付) Then
                    If en訪問看護指示書区分.特別指示書 = m指示書区分 Then
                        ' A missing end date is filled in rather than rejected: two weeks for
                        ' special instructions, one month otherwise.
                        Me.MyD指示期間_終了._My日付 = FCLib.fc.d日付関係.翌日または前日(Me.MyD指示期間_開始._My日付, 13)
                        msg2 += (区分 & "の終了日が未設定のため、開始日の二週間後に設定しました。")
                    Else
                        Me.MyD指示期間_終了._My日付 = FCLib.fc.d日付関係.翌日または前日(FCLib.fc.d日付関係.翌月または前月(Me.MyD指示期間_開始._My日付, 1), -1)
                        msg2 += (区分 & "の終了日が未設定のため、開始日の一ヶ月後に設定しました。")
                    End If
                    msg2 += (vbCrLf & 区分 & "：" & FCLib.fc.d日付関係.和暦YMD(Me.MyD指示期間_開始._My日付, False) & "～" & FCLib.fc.d日付関係.和暦YMD(Me.MyD指示期間_終了._My日付, False))
                Else
                    ' 入力されている場合は、開始日＞終了日　比較
                    If MyD指示期間_開始._My日付 > MyD指示期間_終了._My日付 Then
                        msg += (区分 & "の[開始日]が[終了日]よりも未来の日付を指定しています。" & vbCrLf)
                        sm = en看護指示期間状態.時間逆転_看護
                    End If
                End If
            End If
        End If
        If chk点滴注射期間.Checked Then
            ' 開始日入力チェック
            If FCLib.mAdo.isNullDate(Me.MyD点滴期間_開始._My日付) Then
                msg += "点滴指示期間の開始日を設定されていません。"
                sm = en看護指示期間状態.開始日未入力_点滴
            End If
            ' sm also carries nursing failures, so a nursing error skips the drip end-date
            ' handling.
            If en看護指示期間状態.OK = sm Then

                If FCLib.mAdo.isNullDate(Me.MyD点滴期間_終了._My日付) Then
                    Me.MyD点滴期間_終了._My日付 = FCLib.fc.d日付関係.翌日または前日(Me.MyD点滴期間_開始._My日付, 6)
                    msg2 += "点滴指示期間の終了日が未設定のため、開始日の一週間後に設定しました。"
                    msg2 += (vbCrLf & "点滴指示期間：" & FCLib.fc.d日付関係.和暦YMD(Me.MyD点滴期間_開始._My日付, False) & "～" & FCLib.fc.d日付関係.和暦YMD(Me.MyD点滴期間_終了._My日付, False))
                Else
                    ' 入力されている場合は、開始日≦終了日　比較
                    If MyD点滴期間_開始._My日付 > MyD点滴期間_終了._My日付 Then
                        msg += "点滴指示期間の[開始日]が[終了日]よりも未来の日付を指定しています。" & vbCrLf
                        sm = en看護指示期間状態.時間逆転_点滴
                    End If
                End If
            End If
        End If

        ' Errors are shown instead of the auto-fill notices. msg2 appears only when everything
        ' passed.
        If en看護指示期間状態.OK <> sm Then
            MsgBox(msg)
        Else
            If "" <> msg2 Then
                MsgBox(msg2)
            End If
        End If

        Return sm
    End Function

End Class
