' Prints one work journal in portrait orientation under the document name 業務日誌 using its own
' dialog. The page cells are built by the journal record's PrintKeikakusyoTate, which is given the
' selected facility name.
Imports FCLib

Public Class c印刷_日常業務_業務日誌
    Inherits Abstract印刷_日常業務

    Private mData As cデータ_日常業務_日誌_基本
    Private m印刷ダイアログ As Dlg印刷_日常業務_業務日誌

    Public Sub New(ByVal ParentFom As Form, ByVal argTargetデータ As cデータ_日常業務_日誌_基本)
        MyBase.New(ParentFom)
        mData = argTargetデータ
    End Sub

    Protected Overrides Sub Create印刷Dialog()
        m印刷ダイアログ = New Dlg印刷_日常業務_業務日誌
    End Sub

    Protected Overrides ReadOnly Property Dlg印刷ダイアログ_日常業務() As AbstractDlg印刷_日常業務
        Get
            Return m印刷ダイアログ
        End Get
    End Property

    Protected Overrides Sub doPrint各計画書毎の印刷(ByVal arg印刷データ As List(Of List(Of c印刷_Cell)))

        ' Pages are appended to arg印刷データ, so their numbering follows any pages already in it.
        mData.PrintKeikakusyoTate(Me.GetSelected事業所名称, arg印刷データ)

    End Sub

    Protected Overrides ReadOnly Property Its印刷方向() As en.印刷_方向
        Get
            Return en.印刷_方向.Tate
        End Get
    End Property

    Protected Overrides ReadOnly Property 印刷ドキュメント名() As String
        Get
            Return "業務日誌"
        End Get
    End Property
End Class
