' Specializes the 経過記録 print flow for this screen. It supplies the Dlg印刷_経過記録_居宅介護支援 dialog, the
' document name and the creator caption, and it ties the print sort order to PropIni.支援経過記録_表示順,
' the same setting the screen's radio buttons write. doPrint経過記録 builds the report data from the
' dialog's fields.
Imports FCLib

Public Class c印刷_経過記録_居宅介護支援
    Inherits Abstract印刷_経過記録
    Public Sub New(ParentFom As Form, argFK_利用者 As String, argTargetListOf記録系_基本 As List(Of c記録系_基本))
        MyBase.New(ParentFom, argFK_利用者, argTargetListOf記録系_基本)

    End Sub

    Protected Overloads Overrides Sub Create印刷Dialog()
        ' mDlg印刷_経過記録 stays Nothing until the base calls this, and doPrint経過記録 reads the dialog
        ' through it.
        mDlg印刷_経過記録 = New Dlg印刷_経過記録_居宅介護支援()
    End Sub
    Private mDlg印刷_経過記録 As Dlg印刷_経過記録_居宅介護支援
    Protected Overloads Overrides ReadOnly Property Dlg印刷_記録系 As AbstractDlg印刷_経過記録
        Get
            Return mDlg印刷_経過記録
        End Get
    End Property
    Protected Overrides ReadOnly Property 印刷ドキュメント名 As String
        Get
            Return "介護支援経過記録"
        End Get
    End Property

    Protected Overrides Property 表示順byPropIni As String
        Get
            Return PropIni.支援経過記録_表示順
        End Get
        Set(ByVal value As String)
            PropIni.支援経過記録_表示順 = value
        End Set
    End Property
    ''' <summary>
    ''' Copies the dialog's date, creator and 介護予防 title choice into a new cデータ_介護支援経過, then prints
    ''' landscape when Its印刷方向 is 横 and portrait otherwise.
    ''' </summary>
    Protected Overrides Sub doPrint経過記録(arg印刷データ As List(Of List(Of c印刷_Cell)))
        Dim data As New cデータ_介護支援経過
        data.利用者氏名 = Ger表示利用者氏名(TargetFK_利用者)
        data.FK_利用者 = TargetFK_利用者
        data.作成年月日 = mDlg印刷_経過記録.date枠外作成年月日._My日付
        data.計画作成者 = mDlg印刷_経過記録.combo作成者.Text
        data.予防タイトル = mDlg印刷_経過記録.check題名に介護予防をつける.Checked
        data.詳細行リスト = 対象データ印刷用インスタンス
        If Its印刷方向 = en.印刷_方向.横 Then
            data.PrintKeikakusyoYoko(1, arg印刷データ)
        Else
            data.PrintKeikakusyoTate(1, arg印刷データ)
        End If

    End Sub
    Protected Overrides ReadOnly Property 作成者選択欄のキャプション As String
        Get
            Return "計画作成者（担当者）"
        End Get
    End Property
End Class
