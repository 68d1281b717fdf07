' Writes the downloaded selection-item list into M_記録設定_選択項目, the table that
' cデータ_アサインPro_記録設定_選択項目 reads.
Imports FirstCareV5
Imports FCLib
Imports FCLib.fc

Public Class cデータ_アサインPro_記録設定_選択項目_DL
    Inherits cデータ_アサインPro_基本

    Public ITEM_NAME As String
    Public SELECTION_ITEM As System.Nullable(Of Integer)
    Public ITEM_VALUE As String
    Public REGISTRATION_SEQ_NUMBER As System.Nullable(Of Integer)
    Public HISTORY_INFO As System.Nullable(Of Integer)

    ''' <summary>
    ''' Rows to insert; each entry becomes one new table row.
    ''' </summary>
    Public 選択項目リスト As New List(Of cデータ_アサインPro_記録設定_選択項目_DL)

    Protected Overrides Sub SaveListToDB()

        With AdoObj_Upd

            For Each model As cデータ_アサインPro_記録設定_選択項目_DL In 選択項目リスト

                ' Unlike the record savers, there is no key lookup: the table is opened with an
                ' empty filter and every item is appended, so an existing row is never rewritten.
                .GetRs_Update("M_記録設定_選択項目", "")

                .Append()
                .SetString("項目名", model.ITEM_NAME)
                ' Each empty nullable integer is passed to SetInt as Integer.MinValue; a value
                ' such as 2 is passed unchanged.
                .SetInt("選択項目", If(model.SELECTION_ITEM.HasValue, CInt(model.SELECTION_ITEM), Integer.MinValue))
                .SetString("値", model.ITEM_VALUE)
                .SetInt("登録seq番号", If(model.REGISTRATION_SEQ_NUMBER.HasValue, CInt(model.REGISTRATION_SEQ_NUMBER), Integer.MinValue))
                .SetInt("履歴情報", If(model.HISTORY_INFO.HasValue, CInt(model.HISTORY_INFO), Integer.MinValue))
                .Update()

            Next

        End With

    End Sub

    Public Sub Save選択項目リストToDB()
        SaveListToDB()
    End Sub

End Class
