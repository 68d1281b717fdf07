' Prints the service-use application form in portrait through the shared plan-document base.
' Create印刷Dialog stores the dialog that the Dlg印刷_計画書関連_基本 property returns, so that property
' yields Nothing until it has run. doPrint各計画書毎の印刷 passes the cell grid to the record's
' PrintKeikakusyo.
Imports FCLib

Public Class c印刷_サービス計画_サービス利用申込み : Inherits Abstract印刷_計画書関連_基本

    Private m印刷ダイアログ As Dlg印刷_サービス計画_サービス利用申込み

    Public Sub New(ParentFom As Form, argFK_利用者 As String, argTargetデータ As cデータ_サービス計画_サービス利用申込み, argKeyOf関連データ As Integer)
        ' The key handed to the base is the target record's 登録seq番号.
        MyBase.New(ParentFom, argFK_利用者, argTargetデータ, argTargetデータ.登録seq番号)
    End Sub
    ''' <summary>
    ''' This form always prints in portrait.
    ''' </summary>
    Protected Overrides ReadOnly Property Its印刷方向 As en.印刷_方向
        Get
            Return en.印刷_方向.縦
        End Get
    End Property

    Protected Overrides Sub Create印刷Dialog()
        m印刷ダイアログ = New Dlg印刷_サービス計画_サービス利用申込み
    End Sub

    Protected Overrides ReadOnly Property Dlg印刷_計画書関連_基本 As AbstractDlg印刷_計画書関連_基本
        Get
            Return m印刷ダイアログ
        End Get
    End Property


    Protected Overrides Sub doPrint各計画書毎の印刷(arg印刷データ As List(Of List(Of c印刷_Cell)))

        Dim wデータ As cデータ_サービス計画_サービス利用申込み
        ' When the target is another type, the record is reloaded by 登録Seq番号 from mKeyOf関連データ.
        If TypeOf (Me.PrintTargetData) Is cデータ_サービス計画_サービス利用申込み Then
            wデータ = CType(Me.PrintTargetData, cデータ_サービス計画_サービス利用申込み)
        Else
            wデータ = New cデータ_サービス計画_サービス利用申込み
            wデータ.LoadData("", $"登録Seq番号 = {mKeyOf関連データ}", "")
        End If
        ' Both branches end with a typed record, so the cell grid always goes to that record's
        ' PrintKeikakusyo.
        wデータ.PrintKeikakusyo(arg印刷データ)

    End Sub

    Protected Overrides ReadOnly Property 印刷ドキュメント名 As String
        Get
            Return "サービス利用申込み"
        End Get
    End Property

End Class
