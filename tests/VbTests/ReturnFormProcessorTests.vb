Imports System.IO
Imports System.Text
Imports 給付管理票の返戻対応ツール

Public Class ReturnFormProcessorTests

    <Fact>
    Public Sub Iplus_CountsTheRowsAfterTheHeader()
        Dim csv = Path.GetTempFileName()
        File.WriteAllLines(csv, {"1,1,0", "2,2,0", "2,3,0", "3,4,0"}, Encoding.GetEncoding("Shift_JIS"))
        Dim processor As New ReturnFormProcessor With {.filepath = csv}

        Assert.Equal(3, CInt(processor.iplus(0)))
        File.Delete(csv)
    End Sub

    ' Two 給付管理 files of one office: header (field 4 = 821, field 7 = office number), records, trailer.
    Private Shared Function MakeFolder(secondOffice As String) As String
        Dim root = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim folder = Directory.CreateDirectory(Path.Combine(root, "kyufu")).FullName
        Dim sjis = Encoding.GetEncoding("Shift_JIS")
        File.WriteAllLines(Path.Combine(folder, "K0604_01.csv"), {
            "1,1,0,1,821,0,13,1310000001,13,2,202405,1",
            "2,2,7131,202404,1,131001,0000000001,1,1,1310000001,43,00005000,1",
            "3,3"}, sjis)
        File.WriteAllLines(Path.Combine(folder, "K0605_01.csv"), {
            "1,1,0,1,821,0," & "13," & secondOffice & ",13,2,202406,1",
            "2,2,7131,202405,1,131001,0000000003,1,3," & secondOffice & ",43,00012000,1",
            "3,3"}, sjis)
        Return root
    End Function

    ' As the start runs it: find, number1, number2.
    Private Shared Function Merge(root As String) As ReturnFormProcessor
        Dim processor As New ReturnFormProcessor With {
            .検索フォルダパス = root, .Fname = Path.Combine(root, "kyufu"), .チェック判定 = 0}
        processor.GetHolder()
        Assert.Equal(0, processor.終了フラグ)
        ' A refusal shows a message box; close it as a user would.
        Using closer As New Timer With {.Interval = 300, .Enabled = True}
            AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form)().ToList().ForEach(Sub(f) f.Close())
            processor.number1()
        End Using
        If processor.終了フラグ = 0 Then processor.number2()
        Return processor
    End Function

    <Fact>
    Public Sub TwoFilesOfOneOffice_AreMergedIntoOneResubmissionFile()
        Dim root = MakeFolder("1310000001")
        Dim processor = Merge(root)

        Dim merged = File.ReadAllLines(Path.Combine(root, "kyufu", "K0604_99.csv"))
        Assert.StartsWith("1,1,0,2,821,0,13,1310000001,13,", merged(0))
        Assert.Equal({
            "2,2,""7131"",""202404"",""1"",""131001"",""0000000001"",""1"",""1"",""1310000001"",""43"",""00005000"",""1""",
            "2,3,""7131"",""202405"",""1"",""131001"",""0000000003"",""1"",""3"",""1310000001"",""43"",""00012000"",""1""",
            "3,4"}, merged.Skip(1).ToArray())
        Assert.Equal(vbNewLine & "ver4:　令和06年04月分" & vbNewLine & "ver4:　令和06年05月分", processor.ver別)
        Directory.Delete(root, True)
    End Sub

    <Fact>
    Public Sub FilesOfTwoOffices_AreRefused()
        Dim root = MakeFolder("1310000099")
        Dim processor = Merge(root)

        Assert.Equal(2, processor.終了フラグ)
        Assert.False(File.Exists(Path.Combine(root, "kyufu", "K0604_99.csv")))
        Directory.Delete(root, True)
    End Sub

End Class
