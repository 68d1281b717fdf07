' Concrete print driver that creates its own dialog, exposes it to the base through
' Dlg印刷_居宅サービス計画, and always reports landscape orientation.
Imports FCLib.en
Imports FCLib

Public Class c印刷_サービス計画_居宅サービス計画_1_2_3
    Inherits Abstract印刷_サービス計画_居宅サービス計画
#Region "Declaration"
    Dim ItsDlg印刷_居宅サービス計画 As Dlg印刷_サービス計画_居宅サービス計画_1_2_3
    Sub New(ParentFom As Form, argFK_利用者 As String, argArray作成状況リスト() As cデータ_基本, argSelected作成状況リストIndex As Integer, arg印刷方向 As FCLib.en.印刷_方向, argTargetデータ As cデータ_基本, argKeyOf関連データ As Integer)
        MyBase.New(ParentFom, argFK_利用者, argArray作成状況リスト, argSelected作成状況リストIndex, argTargetデータ, argKeyOf関連データ)
    End Sub
#End Region
#Region "From Implements"
    ''' <summary>
    ''' The property below returns the field set here, so that field stays Nothing until this method
    ''' runs.
    ''' </summary>
    Protected Overrides Sub Create印刷Dialog()
        ItsDlg印刷_居宅サービス計画 = New Dlg印刷_サービス計画_居宅サービス計画_1_2_3
    End Sub
#End Region
#Region "From Parent"
    Public Overrides ReadOnly Property Dlg印刷_居宅サービス計画 As AbstractDlg印刷_サービス計画_居宅サービス計画
        Get
            Return ItsDlg印刷_居宅サービス計画
        End Get
    End Property
    Protected Overrides ReadOnly Property Its印刷方向 As FCLib.en.印刷_方向
        Get
            Return FCLib.en.印刷_方向.LandScape
        End Get
    End Property

#End Region

End Class
