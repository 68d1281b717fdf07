' Validates the medical-insurance settings of the 訪問看護 and 複合型サービス service types on the office
' registration screen and manages the panel that holds them. Isサービス種類エラーチェック walks the ticked
' service rows and passes each name to the Welnolio check, which appends formatted messages to a
' shared list and records the two-character prefix of the first failing service in a shared ByRef
' string. The panel, its clear button and the click handler exist only when
' mWelnolio_PropIni.IsDebug_訪問看護_医療保険 is on. check_医療入力有無 and the click handler scan the same
' controls in the same way. A comparer orders 保険者 data by an adjusted name string. Option Strict
' Off lets the control casts below be written as plain assignments.
Option Strict Off

Imports FCLib
Imports FirstCareV5.FcUtil
Imports FirstCareV5.FcUtil.c文字列結合
Imports FirstCareV5.c画面項目集合_基本.cコントロールコレクション.cハンドラーコレクション
Imports System.Collections.Generic
Imports FClib.z_others

Partial Public Class c登録_事業所画面
    Inherits c画面_基本




    ''' <summary>
    ''' Checks the settings of every service type ticked in the service list (its rows' "nn.名称"),
    ''' with the checks this class holds (Isサービス種類エラーチェック_Welnolio, the medical-insurance
    ''' items of 訪問看護 and 複合型サービス). Every message found is shown at once, the row of the first
    ''' failing type is selected, and False is returned; True when nothing is wrong. The message form
    ''' "【section】text" is chosen here.
    ''' </summary>
    Private Function Isサービス種類エラーチェック() As Boolean
        ' Filled by the Welnolio check as section = service name plus "(医療保険)" and text = message,
        ' e.g. "【13.訪問看護(医療保険)】「事業者名」を入力してください".
        Const wMsgPtn As String = "【{0}】{1}"
        Dim errMsg As New List(Of String)
        ' Shared with every per-service call; it stays "" until a check fails, then holds that
        ' service's prefix such as "13". Later calls leave it unchanged.
        Dim syurui As String = ""

        ' Rows whose 列1サービス種類 is false are skipped, so unticked services are never validated.
        For Each d As cObjList.ObjListData In mサービス種類コントロール.Items
            If Not d.列1サービス種類 Then Continue For
            Isサービス種類エラーチェック_Welnolio(errMsg, wMsgPtn, d.列1サービス名称, syurui)
        Next

        If 0 = errMsg.Count Then Return True

        ' Messages are separated by a blank line and shown together, so the user sees every
        ' problem in one dialog.
        MsgBox(String.Join(vbCrLf & vbCrLf, errMsg), MsgBoxStyle.Exclamation)
        For i As Integer = 0 To mサービス種類コントロール.Items.Count - 1
            ' Matches on the first two characters of the row name, e.g. "77.複合型サービス" gives "77".
            ' The loop stops at the first match.
            If Mid(mサービス種類コントロール.Items(i).列1サービス名称, 1, 2) = syurui Then
                mサービス種類コントロール.ListIndex = i
                Exit For
            End If
        Next
        Return False
    End Function


    ''' <summary>
    ''' Adds nothing unless the service is one of the two names, the debug flag is on, and
    ''' check_医療入力有無 reports that something was entered. A fully empty medical panel therefore
    ''' passes without messages.
    ''' </summary>
    Private Sub Isサービス種類エラーチェック_Welnolio(ByRef errMsg As List(Of String), ByVal wMsgPtn As String, _
                                            ByVal wServiceName As String, ByRef syurui As String)
        Dim wS As cデータ_登録_事業所 = mData
        '********************************************
        'FREE START 170311
        '********************************************
        If wServiceName = "13.訪問看護" OrElse wServiceName = "77.複合型サービス" Then

            If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then

                If check_医療入力有無() = False Then
                    ' 病院又は診療所の場合、残りのチェックは省略
                    If wS.詳細_訪問看護_施設区分 <> "1.訪問看護ステーション" Then
                        ' Exactly one message is added for a facility class other than a station,
                        ' and the Return skips every later field check for this service.
                        errMsg.Add(String.Format(wMsgPtn, wServiceName & "(医療保険)",
                                            "病院又は診療所では、医療保険対応機能は使用できません。病院又は診療所の場合は、医療保険対応項目をクリアしてください。" & vbCrLf &
                                            "訪問看護ステーションの場合は、[施設等の区分]で訪問看護ステーションを選択してください。"))
                        If syurui = "" Then syurui = Mid(wServiceName, 1, 2)
                        Return
                    End If


                    ' Exactly one of these three messages is possible for the prefecture number:
                    ' empty, not all digits, or digits that verify都道府県コード rejects.
                    If "" = wS.詳細_訪問看護_医療_都道府県番号 Then
                        errMsg.Add(String.Format(wMsgPtn, wServiceName & "(医療保険)",
                                             "「都道府県番号」を入力してください"))
                        If syurui = "" Then syurui = Mid(wServiceName, 1, 2)
                    Else
                        If Not FCLib.fc.s文字関係.Is全部数字(wS.詳細_訪問看護_医療_都道府県番号) Then
                            errMsg.Add(String.Format(wMsgPtn, wServiceName & "(医療保険)",
                                             "「都道府県番号」には数字を入力してください"))
                            If syurui = "" Then syurui = Mid(wServiceName, 1, 2)
                        Else
                            'FREE START 【エラーチェックに反映の追加】 2017/09/13
                            If Not Lib医療訪問看護.verify都道府県コード(wS.詳細_訪問看護_医療_都道府県番号) Then
                                errMsg.Add(String.Format(wMsgPtn, wServiceName & "(医療保険)",
                                                  "「都道府県番号」を正しく入力してください。" &
                                                   "都道府県番号 " & wS.詳細_訪問看護_医療_都道府県番号 & " は不正です。"))
                                If syurui = "" Then syurui = Mid(wServiceName, 1, 2)
                            End If
                        End If
                    End If


                    ' Only the length is tested here, so "123456" (6 characters) fails while any 7
                    ' characters pass.
                    If "" = wS.詳細_訪問看護_医療_ステーションコード Then
                        errMsg.Add(String.Format(wMsgPtn, wServiceName & "(医療保険)",
                                             "「ステーションコード」を入力してください"))
                        If syurui = "" Then syurui = Mid(wServiceName, 1, 2)
                    ElseIf 7 <> wS.詳細_訪問看護_医療_ステーションコード.Length Then
                        errMsg.Add(String.Format(wMsgPtn, wServiceName & "(医療保険)",
                                             "「ステーションコード」は７桁で入力してください。"))
                        If syurui = "" Then syurui = Mid(wServiceName, 1, 2)
                    End If

                    If "" = wS.詳細_訪問看護_医療_事業者名 Then
                        errMsg.Add(String.Format(wMsgPtn, wServiceName & "(医療保険)",
                                             "「事業者名」を入力してください"))
                        If syurui = "" Then syurui = Mid(wServiceName, 1, 2)
                    End If


                    ' Each selection from here on is tested on its own, so one service can add
                    ' several messages, one for each empty item.
                    If "" = wS.詳細_訪問看護_医療_特別地域 Then
                        errMsg.Add(String.Format(wMsgPtn, wServiceName & "(医療保険)",
                                            "「特別地域加算」を選択してください"))
                        If syurui = "" Then syurui = Mid(wServiceName, 1, 2)
                    End If

                    If "" = wS.詳細_訪問看護_医療_緊急時訪問看護加算 Then
                        errMsg.Add(String.Format(wMsgPtn, wServiceName & "(医療保険)",
                                             "「緊急時訪問看護加算」を選択してください"))
                        If syurui = "" Then syurui = Mid(wServiceName, 1, 2)
                    End If

                    If "" = wS.詳細_訪問看護_医療_24時間_対応連絡_体制加算 Then
                        errMsg.Add(String.Format(wMsgPtn, wServiceName & "(医療保険)",
                                             "「24時間対応体制加算」を選択してください"))
                        If syurui = "" Then syurui = Mid(wServiceName, 1, 2)
                    End If

                    If "" = wS.詳細_訪問看護_医療_特別管理加算 Then
                        errMsg.Add(String.Format(wMsgPtn, wServiceName & "(医療保険)",
                                             "「特別管理加算」を選択してください"))
                        If syurui = "" Then syurui = Mid(wServiceName, 1, 2)
                    End If

                    If "" = wS.詳細_訪問看護_医療_機能強化型_区分 Then
                        errMsg.Add(String.Format(wMsgPtn, wServiceName & "(医療保険)",
                                            "「機能強化型」を選択してください"))
                        If syurui = "" Then syurui = Mid(wServiceName, 1, 2)
                    End If

                    If "" = wS.詳細_訪問看護_医療_精神科重症患者早期集中支援管理連携加算 Then
                        errMsg.Add(String.Format(wMsgPtn, wServiceName & "(医療保険)",
                                          "「精神科重症患者支援管理連携加算」を選択してください"))
                        If syurui = "" Then syurui = Mid(wServiceName, 1, 2)
                    End If
                End If
            End If
        End If
        ' Clears only the local reference to mData. The Return above leaves without reaching this
        ' line.
        wS = Nothing
        '********************************************
        'FREE END 170314
        '********************************************
    End Sub


    ''' <summary>
    ''' Shows the panel and enables its clear button when the flag is on, and hides the panel
    ''' otherwise.
    ''' </summary>
    Private Sub show訪問看護_医療保険_Welnolio()
        'FREE START 訪問看護_医療保険 Mod 2014/04/03------------------------

        If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
            クライアントForm.grp訪問看護_医療保険.Visible = True
            クライアントForm.btnクリア_医療保険.Enabled = True
            ' Looks up the cached office for service type 13 and compares its 事業所番号 with the one
            ' on the form.
            Dim w事業所クAS As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(13))

            If (w事業所クAS.事業所番号 = クライアントForm.txt事業所番号.Text) Then
                Dim wAdo As cAdo = fc.AdoObj_Seq
                Dim w検索条件 As String = ""
                Dim wTableName As String = c医療_請求_月単位情報._TBL名(FCLib.en.プランまたは実績.実績)

                ' The three conditions are joined with OR, so any actual-results row with a start
                ' of an instruction period, an attending doctor's name or a special-instruction
                ' start counts.
                w検索条件 = String.Format("[指示期間_開始] is not NULL or [主治医の氏名] is not NULL Or [特別指示１_開始] is not NULL")
                wAdo.GetRs_SelectAll(wTableName, w検索条件, "")
                ' One matching row disables the clear button. With no rows, the button stays
                ' enabled as set above.
                If wAdo.EOF = False Then
                    クライアントForm.btnクリア_医療保険.Enabled = False
                End If
            End If
        Else
            クライアントForm.grp訪問看護_医療保険.Visible = False
        End If
        'FREE END 訪問看護_医療保険 Mod 2014/04/03--------------------------
    End Sub

    Private Sub AddHandler_Sub_Welnolio()
        'FREE START 訪問看護_医療保険 Mod 2014/04/04------------------------
        If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
            ' Attached under the same flag that shows the panel, so the handler exists only when
            ' the button is visible.
            AddHandler クライアントForm.btnクリア_医療保険.Click, AddressOf クライアントForm_btnクリア_医療保険_ボタン_Click
        End If
        'FREE END 訪問看護_医療保険 Mod 2014/04/04--------------------------
    End Sub

    'FREE START 訪問看護_医療保険 Add 2014/04/04------------------------
    Private Sub クライアントForm_btnクリア_医療保険_ボタン_Click(sender As Object, _
                                                         e As EventArgs)

        ' Scans the group's direct children and, for panels, one level deeper. This is the same
        ' depth check_医療入力有無 uses, so after a click that check returns True.
        For Each ctl As System.Windows.Forms.Control In クライアントForm.grp訪問看護_医療保険.Controls
            If TypeOf ctl Is System.Windows.Forms.TextBox Then
                Dim txtBox As System.Windows.Forms.TextBox = ctl
                txtBox.Text = ""
            ElseIf TypeOf ctl Is System.Windows.Forms.RadioButton Then
                Dim rdoBtn As System.Windows.Forms.RadioButton = ctl
                rdoBtn.Checked = False
            ElseIf TypeOf ctl Is System.Windows.Forms.Panel Then
                For Each rCtl As System.Windows.Forms.Control In ctl.Controls
                    If TypeOf rCtl Is System.Windows.Forms.RadioButton Then
                        Dim rdoBtn As System.Windows.Forms.RadioButton = rCtl
                        rdoBtn.Checked = False
                    End If
                Next
            End If
        Next

        ' Resets the six selection fields in mData, so the validation sees them as unselected
        ' after the controls are cleared.
        mData.詳細_訪問看護_医療_24時間_対応連絡_体制加算 = ""
        mData.詳細_訪問看護_医療_緊急時訪問看護加算 = ""
        mData.詳細_訪問看護_医療_特別管理加算 = ""
        mData.詳細_訪問看護_医療_特別地域 = ""
        mData.詳細_訪問看護_医療_機能強化型_区分 = ""
        mData.詳細_訪問看護_医療_精神科重症患者早期集中支援管理連携加算 = ""

    End Sub

    ''' <summary>
    ''' Returns True only when every text box is empty and no radio button is checked. The first
    ''' filled box or checked button returns False, and False is what triggers the medical-insurance
    ''' checks.
    ''' </summary>
    Private Function check_医療入力有無() As Boolean
        For Each ctl As System.Windows.Forms.Control In クライアントForm.grp訪問看護_医療保険.Controls
            If TypeOf ctl Is System.Windows.Forms.TextBox Then
                Dim txtBox As System.Windows.Forms.TextBox = ctl
                If "" <> txtBox.Text Then
                    Return False
                End If
            ElseIf TypeOf ctl Is System.Windows.Forms.RadioButton Then
                Dim rdoBtn As System.Windows.Forms.RadioButton = ctl
                If rdoBtn.Checked Then
                    Return False
                End If
            ElseIf TypeOf ctl Is System.Windows.Forms.Panel Then
                For Each rCtl As System.Windows.Forms.Control In ctl.Controls
                    If TypeOf rCtl Is System.Windows.Forms.RadioButton Then
                        Dim rdoBtn As System.Windows.Forms.RadioButton = rCtl
                        If rdoBtn.Checked Then
                            Return False
                        End If
                    End If
                Next
            End If
        Next

        Return True

    End Function
    'FREE END 訪問看護_医療保険 Add 2014/04/04--------------------------

#Region "クラス：ソート クラス"
    ''' <summary>
    ''' データ_保険者 を 名称(姓名) で ソート していく
    ''' </summary>
    ''' <remarks></remarks>
    Private Class cソート_保険者 : Implements IComparer(Of cデータ_保険者)
        ''' <summary>
        ''' Nothing sorts before any instance, and two Nothing values are equal.
        ''' </summary>
        Public Function Compare(ByVal x As cデータ_保険者, ByVal y As cデータ_保険者) As Integer Implements System.Collections.Generic.IComparer(Of cデータ_保険者).Compare
            If x Is Nothing AndAlso y Is Nothing Then
                Return 0
            End If
            If x IsNot Nothing AndAlso y Is Nothing Then
                Return 1
            End If
            If x Is Nothing AndAlso y IsNot Nothing Then
                Return -1
            End If

            ' Both sides are compared on the adjusted form of their ToString value, not on the raw
            ' text.
            Dim strX As String = cCashComparer(Of cデータ_保険者).f_Adjustソート用_姓名(x.ToString)
            Dim strY As String = cCashComparer(Of cデータ_保険者).f_Adjustソート用_姓名(y.ToString)

            ' Uses VB string comparison operators. Strings that compare neither less nor greater
            ' fall through to 0.
            If strX < strY Then
                Return -1
            End If
            If strX > strY Then
                Return 1
            End If

            Return 0

        End Function

    End Class
#End Region


End Class
