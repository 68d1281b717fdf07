''' <summary>
''' Print driver opened from a detail record derived from Abstractデータ_サービス計画_居宅サービス計画_4_5_6.
''' Alongside the plan (1) list, it keeps a list of detail records shown in a second combo box. On
''' load it preselects the plan (1) that matches the target. On confirm it reloads the target when
''' the user has picked a different detail record.
''' </summary>
Public Class c印刷_サービス計画_居宅サービス計画_4_5_6
    Inherits Abstract印刷_サービス計画_居宅サービス計画
#Region "Declaration"
    Dim m印刷対象帳票名 As String
    Dim m印刷方向 As FCLib.en.印刷_方向
    Dim ItsDlg印刷_居宅サービス計画 As Dlg印刷_サービス計画_居宅サービス計画_4_5_6
    Dim m詳細作成状況リスト() As cデータ_基本
    Sub New(argm印刷対象帳票名 As String, ParentFom As Form, argFK_利用者 As String, argArray計画書1作成状況リスト() As cデータ_基本, argSelected作成状況リストIndex As Integer, arg印刷方向 As FCLib.en.印刷_方向, argTargetデータ As cデータ_基本, argKeyOf関連データ As Integer, array詳細作成状況リスト() As cデータ_基本)
        MyBase.New(ParentFom, argFK_利用者, argArray計画書1作成状況リスト, argSelected作成状況リストIndex, argTargetデータ, argKeyOf関連データ)
        ' Every element must derive from Abstractデータ_サービス計画_居宅サービス計画_4_5_6, because
        ' make詳細作成状況ComboList casts each one.
        m詳細作成状況リスト = array詳細作成状況リスト
        m印刷対象帳票名 = argm印刷対象帳票名
        m印刷方向 = arg印刷方向
    End Sub

#End Region
#Region "サブクラスでの実装が必要"
#Region "From Implements"
    Protected Overrides Sub Create印刷Dialog()
        ItsDlg印刷_居宅サービス計画 = New Dlg印刷_サービス計画_居宅サービス計画_4_5_6
    End Sub
#End Region
#Region "From Parent"
    Protected Overrides ReadOnly Property Its印刷方向 As FCLib.en.印刷_方向
        Get
            Return m印刷方向
        End Get
    End Property
    Public Overrides ReadOnly Property Dlg印刷_居宅サービス計画 As AbstractDlg印刷_サービス計画_居宅サービス計画
        Get
            Return ItsDlg印刷_居宅サービス計画
        End Get
    End Property
    ''' <summary>
    ''' Before the base load runs, this picks the first plan (1) whose 計画書番号 equals the target's
    ''' related plan number. With no match, the index given to the constructor stays.
    ''' </summary>
    Protected Overrides Sub InvokeLoad時Controlセット()
        For index_ As Integer = 0 To 作成状況データリスト.Length - 1
            If DirectCast(作成状況データリスト(index_), cデータ_計画書_計画書1).計画書番号 = CType(PrintTargetData, Abstractデータ_サービス計画_居宅サービス計画_4_5_6).関連計画書1_計画書番号 Then
                mSelected作成状況リストIndex = index_
                Exit For
            End If

        Next

        MyBase.InvokeLoad時Controlセット()
        ItsDlg印刷_居宅サービス計画.gb詳細_作成日.Text = m印刷対象帳票名
        make詳細作成状況ComboList()
    End Sub
    ''' <summary>
    ''' Adds each record's own list entry, then selects the entry whose internal key equals the
    ''' target's 更新キー. If several match, the last one wins; if none match, nothing is selected.
    ''' </summary>
    Private Sub make詳細作成状況ComboList()
        With Me.ItsDlg印刷_居宅サービス計画.cmb詳細_作成日
            .Items.Clear()
            For Each data As cデータ_基本 In m詳細作成状況リスト
                Dim dataX As Abstractデータ_サービス計画_居宅サービス計画_4_5_6 = data
                .Items.Add(dataX.CreateComboDataBy計画書毎)

            Next
            For Each combo As FCLib.cComboData In .Items
                If combo.内部キー = PrintTargetData.更新キー Then
                    .SelectedItem = combo
                End If
            Next
        End With


    End Sub
    Protected Overrides Sub Dlg印刷_btnOK_Click(sender As Object, e As EventArgs)
        With Me.ItsDlg印刷_居宅サービス計画
            If .cmb詳細_作成日.SelectedIndex = -1 Then
                MsgBox(印刷ドキュメント名 & "が選択されていません。")
                Exit Sub
            End If
            Dim wval As String
            wval = DirectCast(.cmb詳細_作成日.SelectedItem, FCLib.cComboData).内部キー
            ' The target is reloaded by update key only when the choice differs. The related plan
            ' key then follows that record, so the base prints the forms of its plan.
            If Me.PrintTargetData.更新キー <> wval Then
                Me.PrintTargetData.LoadData("", String.Format("[更新キー] = '{0}'", Replace(wval, "'", "''")))
                Me.mKeyOf関連データ = CType(PrintTargetData, Abstractデータ_サービス計画_居宅サービス計画_4_5_6).FK計画Keyフィールド
            End If

        End With
        MyBase.Dlg印刷_btnOK_Click(sender, e)
    End Sub
#End Region
#End Region

End Class
