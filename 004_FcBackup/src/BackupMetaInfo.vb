' Data contract for the metadata stored with a backup: app version, legacy-binary flag, install
' time, two auth column/number pairs, backup time and data file paths. Only members marked
' DataMember are serialized. GetAuthNumber maps a column name to its stored number.
Imports System.Runtime.Serialization

<DataContract>
Public Class BackupMetaInfo
    <DataMember>
    Public Property AppVersion As String
    ''' <summary>
    ''' バイナリフィールドをレガシーな形式で保存しているか否か
    ''' </summary>
    <DataMember>
    Public Property BinaryAsLegacyString As Boolean
    <DataMember>
    Public Property InstallDateTime As Date?

    <DataMember>
    Public Property CurrentAuthColumnName As String
    <DataMember>
    Public Property CurrentAuthNumber As String
    <DataMember>
    Public Property PreviousAuthColumnName As String
    <DataMember>
    Public Property PreviousAuthNumber As String

    <DataMember>
    Public Property BackupDateTime As DateTime
    <DataMember>
    Public Property DataFilePaths As String()

    ''' <summary>
    ''' The match is ordinal and ignores case, and Current is tested first, so it wins if both
    ''' column names are equal. For example "ver6認証番号" matches a PreviousAuthColumnName of
    ''' "Ver6認証番号" and returns PreviousAuthNumber, while a name matching neither returns Nothing.
    ''' </summary>
    Public Function GetAuthNumber(columnName As String) As String
        If String.Equals(columnName, CurrentAuthColumnName, StringComparison.OrdinalIgnoreCase) Then
            Return CurrentAuthNumber
        ElseIf String.Equals(columnName, PreviousAuthColumnName, StringComparison.OrdinalIgnoreCase) Then
            Return PreviousAuthNumber
        Else
            Return Nothing
        End If
    End Function

End Class
