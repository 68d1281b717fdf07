' Prints the pharmacist version of the home care management plan forms by overriding the hooks of
' Abstract印刷_居宅療養管理指導計画書. Create印刷Dialog and Its印刷ダイアログ supply the pharmacist dialog to the base
' class, and a checkbox switches between one user and every user for the month chosen in the date
' combo. doPrint各計画書毎の印刷 picks the basic records to print and hands each one to
' doPrint居宅療養管理指導計画書_薬剤師. That method prints the ticked forms in a fixed order, using
' PrintTargetData when its type matches a form and otherwise loading the form by PK_計画基準.
Imports FCLib

Public Class c印刷_居宅療養管理指導計画書_薬剤師
    Inherits Abstract印刷_居宅療養管理指導計画書

    ''' <summary>
    ''' Assigned only in Create印刷Dialog. Keeping the concrete dialog type here gives access to the
    ''' pharmacist-only checkboxes, while Its印刷ダイアログ returns the same object as its abstract type.
    ''' </summary>
    Private m印刷ダイアログ As Dlg印刷_居宅療養管理指導計画書_薬剤師
    Public Sub New(ParentFom As Form, argFK_利用者 As String, argArray作成状況リスト() As cデータ_居宅療養管理指導計画書_基本, argSelected作成状況リストIndex As Integer, argTargetデータ As Iデータ_居宅療養管理指導計画書, argKeyOf関連データ As Integer)
        MyBase.New(ParentFom, argFK_利用者, argArray作成状況リスト, argSelected作成状況リストIndex, argTargetデータ, argKeyOf関連データ)

    End Sub

    Protected Overrides Sub Create印刷Dialog()
        m印刷ダイアログ = New Dlg印刷_居宅療養管理指導計画書_薬剤師()
    End Sub
    Protected Overrides ReadOnly Property Its印刷ダイアログ As AbstractDlg印刷_居宅療養管理指導計画書
        Get
            Return m印刷ダイアログ
        End Get
    End Property

    Protected Overrides ReadOnly Property 印刷ドキュメント名 As String
        Get
            Return "薬学的管理指導計画書"
        End Get
    End Property

    Protected Overrides Property 初期値情報_利用者同意欄文章 As String
        Get
            ' Reads and writes go through the shared mCashManager.m初期値情報 cache, so a value set
            ' here is what later reads return.
            Return mCashManager.m初期値情報.薬学的管理指導計画書_利用者同意欄文章
        End Get
        Set(value As String)
            mCashManager.m初期値情報.薬学的管理指導計画書_利用者同意欄文章 = value
        End Set
    End Property

    Protected Overrides ReadOnly Property 利用者同意欄文章_フィールド名 As String
        Get
            ' Matches the name of the cached member used by 初期値情報_利用者同意欄文章.
            Return "薬学的管理指導計画書_利用者同意欄文章"
        End Get
    End Property

    Protected Overrides ReadOnly Property 利用者同意欄文章_未設定時文字列 As String
        Get
            Return "上記の薬学的管理計画について説明を受け、同意しました。"
        End Get
    End Property

    Protected Overrides Sub AddItemsTo作成対象帳票ComboList(TargetCombo As ComboBox)
        ' Builds the date combo from the current user's status list, the same call the checkbox
        ' handler makes when single-user mode is restored.
        Abstract画面_居宅療養管理指導計画書_薬剤師.Make年月毎作成状況(居宅療養管理指導計画書_作成状況リスト, TargetCombo, DateTime.MinValue)
    End Sub


    Protected Overrides ReadOnly Property 控印刷CheckBoxキャプション As String
        Get
            Return "指導"
        End Get
    End Property

    Protected Overrides Sub InvokeLoad時Controlセット()
        MyBase.InvokeLoad時Controlセット()
        ' m印刷ダイアログ must already exist at this point, because it is only created in Create印刷Dialog.
        AddHandler m印刷ダイアログ.chkすべての利用者.CheckedChanged, AddressOf EventHandelr_chkすべての利用者_CheckedChanged


    End Sub

    Private Sub EventHandelr_chkすべての利用者_CheckedChanged(sender As Object, e As EventArgs)
        With m印刷ダイアログ
            ' The arrival filter is only used in all-users printing, so it is shown only while
            ' that mode is on.
            .chk提供書到着.Visible = .chkすべての利用者.Checked
            If .chkすべての利用者.Checked Then
                .lbl利用者.Text = "（すべての利用者）"
                ' In all-users mode no per-user status list is passed. The selected item's 内部キー
                ' later becomes the 対象年月 filter in doPrint各計画書毎の印刷.
                Abstract画面_居宅療養管理指導計画書_薬剤師.Make年月毎作成状況(Nothing, .cmb対象帳票作成日, DateTime.MinValue)
            Else
                .lbl利用者.Text = Ger表示利用者氏名(mFK_利用者)
                Abstract画面_居宅療養管理指導計画書_薬剤師.Make年月毎作成状況(居宅療養管理指導計画書_作成状況リスト, .cmb対象帳票作成日, DateTime.MinValue)
            End If
        End With
    End Sub
    Protected Overrides Sub doPrint各計画書毎の印刷(arg印刷データ As List(Of List(Of c印刷_Cell)))
        ' Identifies the record being edited. For example, when mKeyOf関連データ is 12 this gives
        ' "[PK_計画基準] = '12'", and only the loop record with PK_計画基準 12 produces an identical
        ' string.
        Dim FindStr As String = String.Format("[PK_計画基準] = '{0}'", mKeyOf関連データ)

        With m印刷ダイアログ
            If .chkすべての利用者.Checked Then

                '全利用者対象の時の処理
                Dim 基本データリスト As New List(Of cデータ_居宅療養管理指導計画書_基本)
                ' Each row of the selected month is copied into a new basic record by filling its
                ' fields through reflection.
                For Each row As cAdo In New SelectAll("T_サービス計画_療養管理_薬剤師_計画書_基本情報", String.Format("[対象年月] = '{0}'", CType(.cmb対象帳票作成日.SelectedItem, cComboData).内部キー), "", Nothing)
                    Dim temp基本データ As New cデータ_居宅療養管理指導計画書_基本
                    row.Load_1レコード(temp基本データ, temp基本データ.GetType.GetFields)

                    '提供書到着チェック処理
                    If .chk提供書到着.Checked And temp基本データ.提供書到着 = False Then
                        'チェックマークが入っていて、データの提供書到着がFasle
                        '-> 印刷対象外なのでスキップ
                        Continue For
                    ElseIf temp基本データ.更新キー = PrintTargetData.更新キー Then
                        '更新キーが一致する場合はそのまま印刷するのではなく、
                        'データ内容を適用してから印刷する
                        temp基本データ = PrintTargetData
                    Else
                        '同じ月の達の計画書などを印刷するには基本データも含める
                    End If
                    基本データリスト.Add(temp基本データ)
                Next
                For Each a基本データ As cデータ_居宅療養管理指導計画書_基本 In 基本データリスト
                    ' Only the current record's patient gets PrintTargetData, and the filter is built from
                    ' that patient's own PK_計画基準, not from mKeyOf関連データ.
                    Dim a個別FindStr As String = String.Format("[PK_計画基準] = '{0}'", a基本データ.PK_計画基準)
                    If a個別FindStr = FindStr Then
                        doPrint居宅療養管理指導計画書_薬剤師(arg印刷データ, PrintTargetData, a基本データ, a個別FindStr)
                    Else
                        doPrint居宅療養管理指導計画書_薬剤師(arg印刷データ, a基本データ, a基本データ, a個別FindStr)
                    End If
                Next

            Else
                '単数利用者対象の時の処理

                Dim a基本データ As cデータ_居宅療養管理指導計画書_基本
                ' When the edited data is itself the basic record, it is used unchanged. Otherwise
                ' the basic record is loaded with the same PK_計画基準 filter.
                If TypeOf PrintTargetData Is cデータ_居宅療養管理指導計画書_基本 Then
                    a基本データ = CType(PrintTargetData, cデータ_居宅療養管理指導計画書_基本)
                Else
                    a基本データ = New cデータ_居宅療養管理指導計画書_基本
                    a基本データ.LoadData("", String.Format("[PK_計画基準] = '{0}'", mKeyOf関連データ), "")

                End If
                ' PrintTargetData is passed as the target, so whichever form type it holds prints
                ' from memory instead of being reloaded.
                doPrint居宅療養管理指導計画書_薬剤師(arg印刷データ, PrintTargetData, a基本データ, String.Format("[PK_計画基準] = '{0}'", mKeyOf関連データ))
            End If
        End With
    End Sub

    Private Sub doPrint居宅療養管理指導計画書_薬剤師(arg印刷データ As List(Of List(Of c印刷_Cell)), argTargetData As cデータ_基本, mデータ_居宅療養管理指導計画書_基本 As cデータ_居宅療養管理指導計画書_基本, FindStr As String)

        ' Read once per record and shared by every form printed for that record.
        Dim m印刷領域の幅 = m印刷処理.PrintableSize.Width

        With m印刷ダイアログ


            If .chk提供書.Checked Then

                Dim データ_居宅療養管理指導計画書_診療情報提供書 As cデータ_居宅療養管理指導計画書_診療情報提供書
                ' Same pattern for each form: reuse the in-memory target when its type matches,
                ' otherwise load the form with FindStr.
                If TypeOf argTargetData Is cデータ_居宅療養管理指導計画書_診療情報提供書 Then
                    データ_居宅療養管理指導計画書_診療情報提供書 = CType(argTargetData, cデータ_居宅療養管理指導計画書_診療情報提供書)
                Else
                    データ_居宅療養管理指導計画書_診療情報提供書 = New cデータ_居宅療養管理指導計画書_診療情報提供書
                    データ_居宅療養管理指導計画書_診療情報提供書.LoadData("", FindStr, "")
                End If
                データ_居宅療養管理指導計画書_診療情報提供書.PrintKeikakusyo(mデータ_居宅療養管理指導計画書_基本, m印刷領域の幅)


            End If

            If .chk指導記録簿.Checked Then
                Dim m居宅療養管理指導計画書_指導記録簿 As cデータ_居宅療養管理指導計画書_指導記録簿
                If TypeOf argTargetData Is cデータ_居宅療養管理指導計画書_指導記録簿 Then
                    m居宅療養管理指導計画書_指導記録簿 = CType(argTargetData, cデータ_居宅療養管理指導計画書_指導記録簿)
                Else
                    m居宅療養管理指導計画書_指導記録簿 = New cデータ_居宅療養管理指導計画書_指導記録簿
                    m居宅療養管理指導計画書_指導記録簿.LoadData("", FindStr, "")
                End If
                m居宅療養管理指導計画書_指導記録簿.PrintKeikakusyo(mデータ_居宅療養管理指導計画書_基本, m印刷領域の幅)

            End If

            If .chk指導計画書.Checked Then
                Dim m指導計画書 As cデータ_居宅療養管理指導計画書_薬学的管理指導計画書
                If TypeOf argTargetData Is cデータ_居宅療養管理指導計画書_薬学的管理指導計画書 Then
                    m指導計画書 = CType(argTargetData, cデータ_居宅療養管理指導計画書_薬学的管理指導計画書)
                Else
                    m指導計画書 = New cデータ_居宅療養管理指導計画書_薬学的管理指導計画書
                    m指導計画書.LoadData("", FindStr, "")
                End If
                ' The plan is printed once with False. A second copy with True follows only when
                ' the 控印刷 ini setting is non-empty.
                m指導計画書.PrintKeikakusyo(mデータ_居宅療養管理指導計画書_基本, m印刷領域の幅, False)
                If PropIni.計画書_療養管理指導_控印刷 <> "" Then
                    m指導計画書.PrintKeikakusyo(mデータ_居宅療養管理指導計画書_基本, m印刷領域の幅, True)

                End If

            End If

            If .chk訪問記録簿.Checked Then

                Dim m訪問記録簿 As cデータ_居宅療養管理指導計画書_訪問記録簿
                If TypeOf argTargetData Is cデータ_居宅療養管理指導計画書_訪問記録簿 Then
                    m訪問記録簿 = CType(argTargetData, cデータ_居宅療養管理指導計画書_訪問記録簿)
                Else
                    m訪問記録簿 = New cデータ_居宅療養管理指導計画書_訪問記録簿
                    m訪問記録簿.LoadData("", FindStr, "")
                End If
                m訪問記録簿.PrintKeikakusyo(mデータ_居宅療養管理指導計画書_基本, m印刷領域の幅)


            End If

            If .chk指導報告書.Checked Then

                Dim m指導報告書 As cデータ_居宅療養管理指導計画書_薬学的管理指導報告書
                If TypeOf argTargetData Is cデータ_居宅療養管理指導計画書_薬学的管理指導報告書 Then
                    m指導報告書 = CType(argTargetData, cデータ_居宅療養管理指導計画書_薬学的管理指導報告書)
                Else
                    m指導報告書 = New cデータ_居宅療養管理指導計画書_薬学的管理指導報告書
                    m指導報告書.LoadData("", FindStr, "")
                End If
                ' The report prints once, always with the flag set to True.
                m指導報告書.PrintKeikakusyo(mデータ_居宅療養管理指導計画書_基本, m印刷領域の幅, True)
            End If

        End With
    End Sub

    Protected Overrides Function make作成状況リストcombodata(TargetData As cデータ_基本) As cComboData
        Return Nothing

    End Function

End Class
