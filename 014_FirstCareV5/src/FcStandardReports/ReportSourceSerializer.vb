' Written from c印刷_利用者請求書 (Clone, one copy per printed title) and c画面_利用者請求 (SerializeToFile under the debug setting).
Option Strict Off
Option Explicit On

Namespace Global.FcStandardReports

    ''' <summary>Copies and saves invoice report sources as XML.</summary>
    Public Class ReportSourceSerializer

        Private Shared ReadOnly mSourceSerializer As New System.Xml.Serialization.XmlSerializer(GetType(c利用者請求書ReportSource))
        Private Shared ReadOnly mOptionSerializer As New System.Xml.Serialization.XmlSerializer(GetType(c利用者請求書PrintOption))

        ''' <summary>count independent copies of the source (an empty array for 0).</summary>
        Public Function Clone(ByVal source As c利用者請求書ReportSource, ByVal count As Integer) As c利用者請求書ReportSource()
            Dim r As New List(Of c利用者請求書ReportSource)
            If source Is Nothing OrElse count <= 0 Then Return r.ToArray
            Dim xml As String
            Using sw As New System.IO.StringWriter
                mSourceSerializer.Serialize(sw, source)
                xml = sw.ToString
            End Using
            For i As Integer = 1 To count
                Using sr As New System.IO.StringReader(xml)
                    r.Add(CType(mSourceSerializer.Deserialize(sr), c利用者請求書ReportSource))
                End Using
            Next
            Return r.ToArray
        End Function

        ''' <summary>
        ''' Writes the option and every source into one zip file: option.xml and source_0001.xml,
        ''' source_0002.xml, ... An existing file is replaced.
        ''' </summary>
        Public Sub SerializeToFile(ByVal printOption As c利用者請求書PrintOption, ByVal sources As IEnumerable(Of c利用者請求書ReportSource), ByVal fileName As String)
            If System.IO.File.Exists(fileName) Then System.IO.File.Delete(fileName)
            Using fs As New System.IO.FileStream(fileName, System.IO.FileMode.Create),
                  zip As New System.IO.Compression.ZipArchive(fs, System.IO.Compression.ZipArchiveMode.Create)
                If printOption IsNot Nothing Then
                    Using s As System.IO.Stream = zip.CreateEntry("option.xml").Open()
                        mOptionSerializer.Serialize(s, printOption)
                    End Using
                End If
                Dim n As Integer = 0
                If sources IsNot Nothing Then
                    For Each src In sources
                        n += 1
                        Using s As System.IO.Stream = zip.CreateEntry(String.Format("source_{0:0000}.xml", n)).Open()
                            mSourceSerializer.Serialize(s, src)
                        End Using
                    Next
                End If
            End Using
        End Sub

    End Class

End Namespace
