' Prints the service-provision progress record for one user through the shared progress-record
' print base. Create印刷Dialog makes the dialog, and the overridden properties expose it along with
' the caption, document name and stored display order. doPrint経過記録 reads the dialog's date, author
' and office to fill a cデータ_提供_経過記録 before printing.
Imports FCLib.DateJp
Imports ralriria

Public Class c印刷_経過記録_提供サービス
    Inherits Abstract印刷_経過記録
    Private m印刷ダイアログ As Dlg印刷_経過記録_提供サービス

    Sub New(ByVal ParentFom As Form, ByVal argFK_利用者 As String, ByVal argTargetListOf記録系_基本 As List(Of c記録系_基本))
        MyBase.New(ParentFom, argFK_利用者, argTargetListOf記録系_基本)
    End Sub

    Protected Overrides Sub Create印刷Dialog()
        m印刷ダイアログ = New Dlg印刷_経過記録_提供サービス()

    End Sub

    Protected Overrides ReadOnly Property Dlg印刷_記録系 As AbstractDlg印刷_経過記録
        Get
            Return m印刷ダイアログ
        End Get
    End Property

    ''' <summary>
    ''' The dialog must already exist from Create印刷Dialog. Its印刷方向 横 selects PrintKeikakusyoYoko,
    ''' and any other value selects PrintKeikakusyoTate, both starting at 1.
    ''' </summary>
    Protected Overrides Sub doPrint経過記録(arg印刷データ As List(Of List(Of c印刷_Cell)))
        Dim dataProc As New cデータ_提供_経過記録

        dataProc.利用者氏名 = Ger表示利用者氏名(TargetFK_利用者)
        dataProc.FK_利用者 = TargetFK_利用者
        dataProc.作成年月日 = m印刷ダイアログ.date枠外作成年月日._My日付
        dataProc.計画作成者 = m印刷ダイアログ.combo作成者.Text
        dataProc.印刷用事業所名 = GetSelected事業所名称

        dataProc.詳細行リスト = Me.対象データ印刷用インスタンス
        If Its印刷方向 = FCLib.en.印刷_方向._横 Then
            dataProc.PrintKeikakusyoYoko(1, arg印刷データ)
        Else
            dataProc.PrintKeikakusyoTate(1, arg印刷データ)
        End If
    End Sub

    Protected Overrides ReadOnly Property 印刷ドキュメント名 As String
        Get
            Return "経過記録"
        End Get
    End Property

    Protected Overrides ReadOnly Property 作成者選択欄のキャプション As String
        Get
            Return "作成者（担当者）"
        End Get
    End Property

    Protected Overrides Property 表示順byPropIni () As String
        Get
            ' This is the same PropIni setting that the screen's ascending and descending buttons
            ' write.
            Return FCLib.PropIni.提供経過記録_表示順
        End Get
        Set (ByVal value As String)
            FCLib.PropIni.提供経過記録_表示順 = value
        End Set
    End Property


    Protected Overrides Sub InvokeLoad時Controlセット()
        MyBase.InvokeLoad時Controlセット()
        With m印刷ダイアログ
            .MyComboBox自社事業所名称リスト1._InitCombo()
            ' The office list is filled first, then index 0 is selected without the
            ' second-argument option.
            .MyComboBox自社事業所名称リスト1._SeletetedIndexBy業務モード(0, False)

        End With
    End Sub

    Protected ReadOnly Property GetSelected事業所名称 As String
        Get
            Return m印刷ダイアログ.MyComboBox自社事業所名称リスト1._GetSelected事業所名称
        End Get
    End Property
End Class

Public Class Dlg印刷_経過記録_提供サービス

End Class
