''' <summary>
''' Base class for the plan screens of three service kinds, which picks a service-type code (11, 13
''' or 15) from the current tab in its constructor and uses that code to filter records, fill lists
''' and update user data. Derived screens supply the form, user panel, selection combo and page
''' buttons, and the base-class properties pass these along. The constructor keeps the saved list
''' selection only when the previous plan screen had the same service type. It also builds the find
''' key that later record lookups format with a plan key. After a list selection, the chosen index
''' is saved in shared state so the next screen of the same type can restore it.
''' </summary>
Public MustInherit Class Z_c提供サービス計画書_画面_基本Class
    Inherits Abstract画面_基本_計画書関連

    Public mサービス種別 As Integer
    Public Sub New()
        Select Case Run.MinorNo
            Case en.タブシート_番号.提供サービス計画書_訪問介護
                mサービス種別 = 11
            Case en.タブシート_番号.提供サービス計画書_訪問看護
                mサービス種別 = 13
            Case en.タブシート_番号.提供サービス計画書_通所介護
                mサービス種別 = 15
        End Select

        ' Moving to a different service type resets the selection to the first entry; reopening
        ' the same type restores the saved index.
        If m提供計画書_直前の計画書 <> mサービス種別 Then
            mSelIndex = 0
        Else
            mSelIndex = m提供計画書SelectedIndex
        End If
        ' Record the current type so the next constructor can compare against it.
        m提供計画書_直前の計画書 = mサービス種別

        Dim findstr As String
        Dim shimei As en.タブシート_番号
        ' Page 0 matches plans by their own key, and other pages match by the foreign key.
        Select Case Run.PageNo
            Case 0
                findstr = "[PK_計画基準] = '{0}'"
            Case Else
                findstr = "[FK_計画基準] = '{0}'"
        End Select
        ' The `{0}` placeholder stays unformatted for later use. For example, page 1 with type 13
        ' gives `[FK_計画基準] = '{0}'And [サービス区分] = 13`.
        If Run.PageNo = 0 Or Run.PageNo = 1 Then
            '1=ケアプランのリストボックスを表示している時にVIEWを更新
            mFindKey = findstr & String.Format("And [サービス区分] = {0}", mサービス種別)
        Else
            '1=仮ケアプランの時には、専用のデータテーブルに保持しているので更新の必要がない
            mFindKey = findstr
        End If
    End Sub

    Public MustOverride ReadOnly Property 画面_提供_Form As Form
    Public MustOverride ReadOnly Property 画面_提供_利用者パネル As My利用者パネル
    Public MustOverride ReadOnly Property 画面_提供_DataSelectList As ComboBox
    Public MustOverride ReadOnly Property 画面_提供_Pagebuttons As My提供_計画書PageButton

    Public Overrides ReadOnly Property 画面_クライアントForm As Form
        Get
            Return 画面_提供_Form
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_利用者パネル As My利用者パネル
        Get
            Return 画面_提供_利用者パネル
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_DataSelectList As ComboBox
        Get
            Return 画面_提供_DataSelectList
        End Get
    End Property

    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()
        ' The page-button handler is added after the base handlers are wired.
        AddHandler 画面_提供_Pagebuttons._MyButtonsClicking, AddressOf クライアントForm_計画書PageButtonsCliking
    End Sub

    Public Overrides Sub bcInitCombo(combo As ComboBox)
        MyBase.bcInitCombo(combo)
        ' Combos with no tag keep whatever the base initialisation put in them.
        If combo Is Nothing OrElse combo.Tag Is Nothing Then Exit Sub
        Dim stags As String = combo.Tag
        Dim cname As String = combo.Name
        Dim cd As String() = Nothing
        Dim v As cCashJigyosyo
        Dim t As cデータ_ログイン

        With combo

            ' Tags are matched by substring and each matching block clears the items first, so if
            ' a tag contains several keywords, the last matching block decides the contents.
            If InStr(stags, "介護区分") > 0 Then
                .Items.Clear()
                .Items.Add(New FCLib.cComboData("", ""))
                .Items.Add(New FCLib.cComboData("要支援１", "要支援１"))
                .Items.Add(New FCLib.cComboData("要支援２", "要支援２"))
                .Items.Add(New FCLib.cComboData("経過介護", "経過介護"))
                .Items.Add(New FCLib.cComboData("要介護１", "要介護１"))
                .Items.Add(New FCLib.cComboData("要介護２", "要介護２"))
                .Items.Add(New FCLib.cComboData("要介護３", "要介護３"))
                .Items.Add(New FCLib.cComboData("要介護４", "要介護４"))
                .Items.Add(New FCLib.cComboData("要介護５", "要介護５"))
            End If

            If InStr(stags, "支援事業所_番号") > 0 Then
                .Items.Clear()
                For Each v In mJigyosyoJoho_V2
                    ' Offices are skipped if they are missing, have no key, do not handle service
                    ' 43, or have an empty valid flag. The office name is shown and the office
                    ' number is the value.
                    If v Is Nothing OrElse v.PK_サービス事業者 = "" OrElse Not v.GetTantoService(43) OrElse v.有効フラグ = "" Then
                        Continue For
                    End If
                    .Items.Add(New FCLib.cComboData(v.GetKobetuMeisyo(43), v.事業所番号))
                Next
            End If

            If InStr(stags, "作成者") > 0 Or
                    InStr(stags, "評価者") > 0 Then
                .Items.Clear()
                For Each t In mSyokuinJoho
                    ' Only staff marked valid are listed, displayed as family and given name with
                    ' the staff code as the value.
                    If t Is Nothing OrElse t.IsYuko = False Then
                        Continue For
                    End If
                    .Items.Add(New FCLib.cComboData(t.Sei & " " & t.Mei, t.SyokuinCode))
                Next
            End If

        End With
    End Sub

    Public Overrides Function InvokePrintData() As Boolean
        If MyBase.InvokePrintData Then
            ' The print dialog opens only when the base check succeeds, and it receives this
            ' screen's service type.
            Using frm As New Dlg印刷_提供サービス計画(mサービス種別)
                frm.ShowDialog(Run.クライアントForm)
            End Using
        End If
    End Function
    Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)

    End Sub
    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        ' The arguments are ignored; the list always holds the selected user's plans of this
        ' service type, with the newest plan number first.
        mViewList = cデータ_基本.MakeList(Of cデータ_提供サービス計画書_基本)("T_サービス計画_提供_基本情報", String.Format("[FK_利用者] = '{0}' And [サービス区分] = {1}", mFirstCare_共通情報.Selected利用者Key, mサービス種別), "[計画書番号] desc", "", Nothing)
        MyBase.InvokeMakeList("", "", "", "", "", "")
    End Sub


    Public Overrides Sub クライアントForm_DataListSelected(sender As System.Object, e As System.EventArgs)

        MyBase.クライアントForm_DataListSelected(sender, e)
        ' Save the index for the constructor of the next screen of the same type.
        m提供計画書SelectedIndex = mSelIndex

    End Sub
    Public Overrides Function InvokeMakeListData(d As cデータ_基本) As FCLib.cComboData
        Dim je1 As cデータ_提供サービス計画書_基本 = d
        If en.タブシート_番号.提供サービス計画書_訪問看護 = Run.MinorNo Then
            ' The number is padded by "0#", so plan 3 becomes "03", followed by a full-width space
            ' and the base date. Home nursing uses the shorter era format, and the value is the
            ' plan key.
            Return New FCLib.cComboData(Format(je1.計画書番号, "0#") & "　" & FCLib.fc.d日付関係.和暦年号のみ簡略YMD(je1.計画基準日), je1.PK_計画基準)
        Else
            Return New FCLib.cComboData(Format(je1.計画書番号, "0#") & "　" & FCLib.fc.d日付関係.和暦YMD(je1.計画基準日, False), je1.PK_計画基準)
        End If
    End Function
    Public Overrides Sub 利用者リスト更新()
        Dim saidaiStr As String = ""
        Dim kousinStr As String = ""
        ' Choose the user-record columns that hold the latest plan number and the last update date
        ' for this service.
        Select Case Run.MinorNo
            Case en.タブシート_番号.提供サービス計画書_訪問介護
                saidaiStr = "訪問介護計画書_最新作成番号"
                kousinStr = "訪問介護計画書_最終更新日"
            Case en.タブシート_番号.提供サービス計画書_訪問看護
                saidaiStr = "訪問看護計画書_最新作成番号"
                kousinStr = "訪問看護計画書_最終更新日"
            Case en.タブシート_番号.提供サービス計画書_通所介護
                saidaiStr = "通所介護計画書_最新作成番号"
                kousinStr = "通所介護計画書_最終更新日"
        End Select
        '利用者個人データの更新
        mBrivariaModule.利用者個人_計画書作成日_update("T_サービス計画_提供_基本情報", _
                                            "計画書番号", _
                                            saidaiStr, _
                                            "計画基準日", _
                                            kousinStr, _
                                            False, _
                                            String.Format("[サービス区分] = '{0}'", mサービス種別), _
                                            Nothing)

        ' Home nursing needs an extra user-list update before the base refresh.
        If en.タブシート_番号.提供サービス計画書_訪問看護 = Run.MinorNo Then
            Call Z_c提供サービス計画書_基本.s_Update利用者リスト_訪問看護("")
        End If
        MyBase.利用者リスト更新()
    End Sub
    Private Sub クライアントForm_計画書PageButtonsCliking(ByVal sender As MyButton, ByRef isCancel As Boolean)

        Dim isHennkou As Boolean
        ' The shared category clicking logic reports whether anything changed, and that result
        ' becomes the page buttons' change flag; isCancel is left untouched.
        Call カテゴリ別共通リスト_Clicking(isHennkou)
        画面_提供_Pagebuttons.変更フラグ = isHennkou

    End Sub
End Class
