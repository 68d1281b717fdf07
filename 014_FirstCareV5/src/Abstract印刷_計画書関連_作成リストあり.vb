''' <summary>
''' Adds a record-selection combo box to the plan-document print dialog. The constructor stores the
''' record array, the preselected index and the caption of the group box that holds the combo. On
''' load, the subclass's make作成状況リストcombodata turns each record into one combo item, in array order.
''' On OK, a missing selection only shows a message. Otherwise, if no print target was passed in,
''' the chosen item's key and the record at the same index become the print target before the base
''' OK handling runs. Item order must therefore match array order.
''' </summary>
Public MustInherit Class Abstract印刷_計画書関連_作成リストあり
    Inherits Abstract印刷_計画書関連_基本

    Private m作成状況データリスト() As cデータ_基本
    Protected mSelected作成状況リストIndex As Integer
    Private m項目名Is対象帳票作成日 As String

    Protected MustOverride Function make作成状況リストcombodata(TargetData As cデータ_基本) As FCLib.cComboData
    Protected MustOverride ReadOnly Property Dlg印刷ダイアログ_作成リストあり() As AbstractDlg印刷_計画書関連_作成リストあり

    Protected ReadOnly Property 作成状況データリスト() As cデータ_基本()
        Get
            Return m作成状況データリスト
        End Get
    End Property


    Public Sub New(arg項目名Is対象帳票作成日 As String, ParentFom As Form, argFK_利用者 As String, argArray作成状況リスト() As cデータ_基本, argSelected作成状況リストIndex As Integer,
                   argTargetデータ As cデータ_基本, argKeyOf関連データ As Integer)
        MyBase.New(ParentFom, argFK_利用者, argTargetデータ, argKeyOf関連データ)

        ' The index is applied only when the combo has items, so it must lie within the record
        ' array, because an out-of-range SelectedIndex throws.
        mSelected作成状況リストIndex = argSelected作成状況リストIndex
        m項目名Is対象帳票作成日 = arg項目名Is対象帳票作成日
        m作成状況データリスト = argArray作成状況リスト

    End Sub

    ''' <summary>
    ''' Routes the base class's dialog to the dialog the subclass provides, so the base load and
    ''' read-back steps work on the same form.
    ''' </summary>
    Protected Overrides ReadOnly Property Dlg印刷_計画書関連_基本() As AbstractDlg印刷_計画書関連_基本
        Get
            Return Dlg印刷ダイアログ_作成リストあり
        End Get

    End Property
    Protected Overrides Sub Init印刷Dialog()
        MyBase.Init印刷Dialog()
        Dlg印刷ダイアログ_作成リストあり.gb対象帳票作成日.Text = m項目名Is対象帳票作成日

    End Sub

    Protected Overrides Sub InvokeLoad時Controlセット()
        MyBase.InvokeLoad時Controlセット()
        With Dlg印刷ダイアログ_作成リストあり
            Call make作成対象帳票ComboList()
        End With
    End Sub
    Private Sub make作成対象帳票ComboList()
        AddItemsTo作成対象帳票ComboList(Dlg印刷ダイアログ_作成リストあり.cmb対象帳票作成日)
        With Dlg印刷ダイアログ_作成リストあり.cmb対象帳票作成日
            ' An empty list leaves nothing selected (-1), so OK then shows the "not selected"
            ' message instead of printing.
            If 0 < .Items.Count Then
                .SelectedIndex = mSelected作成状況リストIndex
            Else
                .SelectedIndex = -1
            End If

        End With

    End Sub
    ''' <summary>
    ''' Overrides must keep the items parallel to 作成状況データリスト, because the OK handler indexes that
    ''' array with the combo's SelectedIndex.
    ''' </summary>
    Protected Overridable Sub AddItemsTo作成対象帳票ComboList(TargetCombo As ComboBox)

        TargetCombo.Items.Clear()
        Dim data As cデータ_基本
        For Each data In 作成状況データリスト
            TargetCombo.Items.Add(make作成状況リストcombodata(data))

        Next
    End Sub

    Protected Overrides Sub Dlg印刷_btnOK_Click(sender As Object, e As EventArgs)
        With Dlg印刷ダイアログ_作成リストあり
            If .cmb対象帳票作成日.SelectedIndex = -1 Then
                MsgBox(印刷ドキュメント名 & "が選択されていません。")
            Else
                ' Only a list print (no target passed to the constructor) takes the target from
                ' the combo; a preset target is kept as given.
                If Is一覧印刷() Then
                    ' 内部キー is converted with CInt, so it must hold a numeric value.
                    mKeyOf関連データ = CInt(DirectCast(.cmb対象帳票作成日.SelectedItem, FCLib.cComboData).内部キー)
                    PrintTargetData = m作成状況データリスト(.cmb対象帳票作成日.SelectedIndex)
                End If
                MyBase.Dlg印刷_btnOK_Click(sender, e)
            End If
        End With

    End Sub

    Private Function Is一覧印刷() As Boolean
        Return (PrintTargetData Is Nothing)
    End Function
End Class
