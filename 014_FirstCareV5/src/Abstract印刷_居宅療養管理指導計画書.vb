' Prints a home-care management guidance plan in portrait orientation for one record taken from a
' per-month creation-status list. The constructor passes the list, selected index and target
' record to the base class with "対象年月" as the list label, and keeps its own reference to the list.
' Subclasses supply the print dialog and the caption prefix for the copy checkbox. The load and
' screen-to-field hooks keep that checkbox in step with a PropIni setting. Before the base OK
' handler runs, the OK override switches the print target to the record for the month chosen in
' the dialog, or stops with a message if that month has no record.
Imports FCLib

Public MustInherit Class Abstract印刷_居宅療養管理指導計画書
    Inherits Abstract印刷_計画書関連_作成リストあり_サービス計画書系

    Protected MustOverride ReadOnly Property 控印刷CheckBoxキャプション As String
    Protected MustOverride ReadOnly Property Its印刷ダイアログ As AbstractDlg印刷_居宅療養管理指導計画書

    ''' <summary>
    ''' Held here so the OK-click check can search the list for the month picked in the dialog.
    ''' </summary>
    Private m居宅療養管理指導計画書_作成状況リスト() As Iデータ_居宅療養管理指導計画書
    Public ReadOnly Property 居宅療養管理指導計画書_作成状況リスト() As Iデータ_居宅療養管理指導計画書()
        Get
            Return m居宅療養管理指導計画書_作成状況リスト
        End Get
    End Property

    Public Sub New(ParentFom As Form, _
                    argFK_利用者 As String, _
                    arg居宅療養管理指導計画書_作成状況リスト() As Iデータ_居宅療養管理指導計画書, _
                    argSelected作成状況リストIndex As Integer, _
                    argTargetデータ As cデータ_基本, _
                    argKeyOf関連データ As Integer)
        MyBase.New("対象年月", _
          ParentFom, _
          argFK_利用者, _
          arg居宅療養管理指導計画書_作成状況リスト, _
          argSelected作成状況リストIndex, _
          argTargetデータ, _
          argKeyOf関連データ)

        m居宅療養管理指導計画書_作成状況リスト = arg居宅療養管理指導計画書_作成状況リスト
    End Sub


    Protected Overrides ReadOnly Property Its印刷方向 As FCLib.en.印刷_方向
        Get
            Return FCLib.en.印刷_方向.縦
        End Get
    End Property


    ''' <summary>
    ''' Routes the base class's dialog accessor to the subclass-provided dialog, so base code and
    ''' this class work on the same dialog instance.
    ''' </summary>
    Protected Overrides ReadOnly Property Dlg印刷ダイアログ_作成リストあり_サービス計画書系 As AbstractDlg印刷_計画書関連_作成リストあり_サービス計画書系
        Get
            Return Its印刷ダイアログ
        End Get
    End Property

    Protected Overrides Sub Init印刷Dialog()
        MyBase.Init印刷Dialog()
    End Sub
    ''' <summary>
    ''' Saves the copy checkbox as "1" when checked and as an empty string otherwise; the load hook
    ''' treats any non-empty value as checked.
    ''' </summary>
    Protected Overrides Sub InvokeDlg印刷Screen2Field()
        MyBase.InvokeDlg印刷Screen2Field()

        With Its印刷ダイアログ
            If .chk控印刷.Checked Then
                PropIni.計画書_療養管理指導_控印刷 = "1"
            Else
                PropIni.計画書_療養管理指導_控印刷 = ""
            End If
        End With

    End Sub
    ''' <summary>
    ''' Base setup runs first, then the caption is built from the subclass prefix. The checkbox is
    ''' then restored from the saved setting; it is only ever set to checked here, never cleared.
    ''' </summary>
    Protected Overrides Sub InvokeLoad時Controlセット()
        MyBase.InvokeLoad時Controlセット()

        With Its印刷ダイアログ
            .chk控印刷.Text = Me.控印刷CheckBoxキャプション + "計画書の利用者控・事業者控を印刷"
            If PropIni.計画書_療養管理指導_控印刷 <> "" Then
                .chk控印刷.Checked = True
            End If
        End With

    End Sub
    Protected Overrides Sub Dlg印刷_btnOK_Click(sender As Object, e As EventArgs)
        With Dlg印刷ダイアログ_作成リストあり
            ' Leaves before the base handler is called, so nothing is printed when the chosen
            ' month has no record.
            If SelectPrintTargetDataAt印刷ダイアログ上で画面上の選択と別の対象年月を選択した() Then
                MsgBox("対象年月のデータは存在しません。")
                Exit Sub
            End If
        End With

        MyBase.Dlg印刷_btnOK_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Returns True only when the dialog's month differs from the current target's month and no
    ''' list entry has that month. When a list entry has that month, the first such entry becomes
    ''' PrintTargetData and mKeyOf関連データ, and the function returns False. Example: the screen shows
    ''' one month and the dialog selects another month that has a record, so printing goes ahead
    ''' with that other record and its key.
    ''' </summary>
    Private Function SelectPrintTargetDataAt印刷ダイアログ上で画面上の選択と別の対象年月を選択した() As Boolean
        If CType(PrintTargetData, Iデータ_居宅療養管理指導計画書).Get対象年月 _
            <> CType(Dlg印刷ダイアログ_作成リストあり.cmb対象帳票作成日.SelectedItem, FCLib.cComboData).内部キー Then
            For Each targetData As Iデータ_居宅療養管理指導計画書 In m居宅療養管理指導計画書_作成状況リスト
                If targetData.Get対象年月 = CType(Dlg印刷ダイアログ_作成リストあり.cmb対象帳票作成日.SelectedItem, FCLib.cComboData).内部キー Then
                    mKeyOf関連データ = targetData.GetPK_Key
                    PrintTargetData = targetData
                    Return False
                End If
            Next

            Return True

        Else
            Return False

        End If
    End Function


End Class
