Option Strict Off
Option Explicit On

''' <summary>
''' 訪問看護 print from the 基本情報 / 利用者状況記録 screens and from the 提供サービス計画書 TOP list.
''' Written from its callers: all printing is done by Abstract提供サービス計画書_印刷_訪問看護, which
''' tells a list print (no target data) from a 基本情報 print by the target data it is given.
''' </summary>
Public Class c提供サービス計画書_印刷_訪問看護_基本情報
    Inherits Abstract提供サービス計画書_印刷_訪問看護

    ''' <param name="arg画面SelectedKey">key of the record selected on the calling screen, if any</param>
    Public Sub New(ParentFom As Form, argFK_利用者 As String,
                   argArray作成状況リスト() As cデータ_基本, argSelected作成状況リストIndex As Integer,
                   argTargetデータ As cデータ_基本, argKeyOf関連データ As Integer,
                   Optional arg画面SelectedKey As String = Nothing)
        MyBase.New(ParentFom, argFK_利用者, argArray作成状況リスト, argSelected作成状況リストIndex, argTargetデータ, argKeyOf関連データ)
        Me._画面selectedKey = arg画面SelectedKey
    End Sub

End Class
