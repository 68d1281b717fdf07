Imports FCLib

''' <summary>
''' Prints one basic assessment sheet (基本調査票) in portrait; the pages come from the sheet's own
''' PrintKeikakusyo. The plain plan-document print dialog is used.
''' </summary>
Public Class c印刷_サービス計画_基本調査票 : Inherits Abstract印刷_計画書関連_基本

    Private m印刷ダイアログ As AbstractDlg印刷_計画書関連_基本
    Private m更新キー As String

    Public Sub New(ParentFom As Form, argFK_利用者 As String, argTargetデータ As cデータ_サービス計画_基本調査票, arg更新キー As String)
        MyBase.New(ParentFom, argFK_利用者, argTargetデータ, argTargetデータ.基本調査票_番号)
        m更新キー = arg更新キー
    End Sub

    Protected Overrides ReadOnly Property Its印刷方向 As en.印刷_方向
        Get
            Return en.印刷_方向.縦
        End Get
    End Property

    Protected Overrides Sub Create印刷Dialog()
        m印刷ダイアログ = New AbstractDlg印刷_計画書関連_基本
    End Sub

    Protected Overrides ReadOnly Property Dlg印刷_計画書関連_基本 As AbstractDlg印刷_計画書関連_基本
        Get
            Return m印刷ダイアログ
        End Get
    End Property

    ''' <summary>
    ''' When the target is not a sheet, the sheet is read again by its update key.
    ''' </summary>
    Protected Overrides Sub doPrint各計画書毎の印刷(arg印刷データ As List(Of List(Of c印刷_Cell)))
        Dim wデータ As cデータ_サービス計画_基本調査票
        If TypeOf (Me.PrintTargetData) Is cデータ_サービス計画_基本調査票 Then
            wデータ = CType(Me.PrintTargetData, cデータ_サービス計画_基本調査票)
        Else
            wデータ = New cデータ_サービス計画_基本調査票
            wデータ.LoadData("", String.Format("[更新キー] = '{0}'", Replace(m更新キー, "'", "''")), "")
        End If
        wデータ.PrintKeikakusyo(arg印刷データ)
    End Sub

    Protected Overrides ReadOnly Property 印刷ドキュメント名 As String
        Get
            Return "基本調査票"
        End Get
    End Property

End Class
