' Written from its one caller, Z_c提供サービス計画書_画面_基本Class.InvokePrintData (New Dlg印刷_提供サービス計画(mサービス種別)), on the shared provider-plan print dialog.
''' <summary>
''' Print dialog of the older provider-plan screens: the shared provider-plan print dialog, titled after
''' the service kind it was opened for (11 訪問介護, 13 訪問看護, 15 通所介護).
''' </summary>
Public Class Dlg印刷_提供サービス計画
    Inherits AbstractDlg印刷_サービス計画_提供サービス計画書

    Public ReadOnly サービス種別 As Integer

    Public Sub New(ByVal iサービス種別 As Integer)
        MyBase.New()
        サービス種別 = iサービス種別
        Select Case iサービス種別
            Case 11 : Me.Text = "訪問介護計画書の印刷"
            Case 13 : Me.Text = "訪問看護計画書の印刷"
            Case 15 : Me.Text = "通所介護計画書の印刷"
        End Select
    End Sub
End Class
