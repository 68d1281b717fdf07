Imports FCLib

''' <summary>
''' Care check sheet 7 of a 包括的自立支援プログラム assessment (T_アセスメント_包括的自立支援_チェック7), created
''' with its 在宅の検討 record and tied to it by 登録seq番号. Written from its use in
''' cデータ_包括的自立支援プログラム_在宅の検討 (new, copy and delete of the related sheets) in the pattern of
''' the guideline sheets; no file names the sheet's own items, so it holds the shared keys only.
''' </summary>
Public Class cデータ_包括的自立支援プログラム_ケアチェック表7
    Inherits Abstractデータ_アセスメント_包括的自立支援プログラム
    Implements Iデータ_計画書系_新規_複写_関連データ有

    Public Sub New()
        MyClass.New(Nothing, TBL_包括的自立支援プログラム_ケアチェック表7)
    End Sub
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
    End Sub

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return New cデータ_包括的自立支援プログラム_ケアチェック表7
    End Function

    ''' <summary>
    ''' A new sheet takes the user, the name and the registration number of its 在宅の検討 record.
    ''' </summary>
    Public Sub SetParamaterTo関連データAt新規作成時(ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
        Dim p As Abstractデータ_アセスメント_包括的自立支援プログラム = DirectCast(ParentData, Abstractデータ_アセスメント_包括的自立支援プログラム)
        Me.FK_利用者 = p.FK_利用者
        Me.利用者氏名 = p.利用者氏名
        Me.登録seq番号 = p.登録seq番号
    End Sub

End Class
