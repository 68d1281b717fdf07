''' <summary>
''' Print class of the visiting-nursing 計画書 screen.
''' </summary>
Public Class c提供サービス計画書_印刷_訪問看護_指示書以降_計画書
    Inherits Abstract提供サービス計画書_印刷_訪問看護_指示書以降

    Public Sub New(ParentFom As Form, argFK_利用者 As String,
                   argArray基本情報リスト() As cデータ_提供サービス計画書_基本情報_訪問看護, argSelected作成状況リストIndex As Integer,
                   argTargetデータ As cデータ_基本, argKeyOf関連データ As Integer, arg帳票名 As String,
                   argArray指示書リスト() As cデータ_提供サービス計画書_訪問看護指示書,
                   Optional argArray帳票リスト() As cデータ_基本 = Nothing, Optional arg画面SelectedKey As String = "")
        MyBase.New(ParentFom, argFK_利用者, argArray基本情報リスト, argSelected作成状況リストIndex, argTargetデータ, argKeyOf関連データ,
                   arg帳票名, argArray指示書リスト, argArray帳票リスト, arg画面SelectedKey)
    End Sub

End Class
