Imports FCLib

''' <summary>
''' Base of the 包括的自立支援プログラム records: the main record (在宅の検討, one per assessment,
''' numbered per user) and the care check sheets 1-7 it creates with it, all tied together by
''' 登録seq番号. Written from its subclass cデータ_包括的自立支援プログラム_在宅の検討 (the fields it sets
''' and the print routine it overrides), in the pattern of Abstractデータ_アセスメント_ガイドライン.
''' </summary>
Public MustInherit Class Abstractデータ_アセスメント_包括的自立支援プログラム
    Inherits cデータ_基本

    Public FK_利用者 As String
    Public 利用者氏名 As String
    Public 登録seq番号 As Integer

    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        Me.ModifyList("FK_利用者")
        Me.ModifyList("利用者氏名")
        Me.ModifyList("登録seq番号")
        ' 作成番号, the number 新規作成時の処理AtSaveDataLocked gives the main record (在宅の検討); the check sheets have none.
        Me.ModifyList("作成番号")
    End Sub

    ''' <summary>
    ''' Adds the record's printed page to m印刷処理; a record without a print layout adds none.
    ''' </summary>
    Public Overridable Sub PrintKeikakusyo(ByVal printWidth As Integer, ByVal KihonData As cデータ_包括的自立支援プログラム_在宅の検討)
    End Sub

End Class
