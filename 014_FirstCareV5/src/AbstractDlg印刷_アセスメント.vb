' Holds the printing types for the assessment ("アセスメント") category. The abstract class passes that
' fixed title and its constructor arguments to its base, and it gives the base a subclass-supplied
' dialog.
Imports FCLib.印刷ライブラリ
Imports FCLib

Public Class AbstractDlg印刷_アセスメント

End Class

Public MustInherit Class Abstract印刷_アセスメント
    Inherits Abstract印刷_計画書関連_作成リストあり


    Protected MustOverride ReadOnly Property Dlg印刷ダイアログ_アセスメント As AbstractDlg印刷_アセスメント

    Public Sub New(ByVal ParentFom As Form, ByVal argFK_利用者 As String, ByVal argArray作成状況リスト() As cデータ_基本, _
     ByVal argSelected作成状況リストIndex As Integer, ByVal argTargetデータ As cデータ_基本, ByVal argKeyOf関連データ As Integer)

        MyBase.New("アセスメント", ParentFom, argFK_利用者, argArray作成状況リスト, argSelected作成状況リストIndex, argTargetデータ, argKeyOf関連データ)
    End Sub

    ''' <summary>
    ''' The base class reaches its dialog through this override, so a subclass only has to supply
    ''' Dlg印刷ダイアログ_アセスメント.
    ''' </summary>
    Protected Overrides ReadOnly Property Dlg印刷ダイアログ_作成リストあり As AbstractDlg印刷_計画書関連_作成リストあり
        Get
            Return Me.Dlg印刷ダイアログ_アセスメント
        End Get
    End Property

    Protected Overrides Sub InvokeLoad時Controlセット()
        MyBase.InvokeLoad時Controlセット()
        ' The base setup runs first, so hiding the personal-information group is the last
        ' visibility change made on load.
        MyBase.Dlg印刷_計画書関連_基本.gb個人情報保護用印刷.Visible = False
    End Sub
End Class
