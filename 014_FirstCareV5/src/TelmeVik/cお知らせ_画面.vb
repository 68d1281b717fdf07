' Builds the notice screen from a JSON feed, with no data object and no list display. The
' constructor starts an asynchronous download, and the completion handler deserializes the items
' and parses their dates, sorting newest first. It then writes osirase.html beside the executable
' and points the form's WebBrowser at it. The style sheet is rewritten from the embedded resource
' whenever it is missing or differs from that resource. Any failure is logged, and the form shows
' a fallback label and a link to the notices page instead.
Imports FirstCareV5
Imports System.Linq
Imports Newtonsoft.Json
Imports System.Runtime.Serialization.Json
Imports FCLib
Public Class cお知らせ_画面
    Inherits c画面_基本


    Private WithEvents クライアントForm As fお知らせ_画面

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function

    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean

    End Function

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

    Public Sub New()
        クライアントForm = New fお知らせ_画面
        ' The feed address is the base URL setting followed directly by the max-count setting,
        ' with no separator added.
        Dim jsonDataUrl As String = My.Settings.GetJSonDataURL & My.Settings.GetJsonDataMax
        Dim wc As New Net.WebClient
        AddHandler wc.OpenReadCompleted, AddressOf openReadCompleted
        '証明書の信頼問題を解決しておく
        System.Net.ServicePointManager.SecurityProtocol = System.Net.ServicePointManager.SecurityProtocol Or System.Net.SecurityProtocolType.Tls12
        ' TLS 1.2 is OR-ed into the process-wide protocol setting before the request starts, so
        ' protocols already enabled stay enabled.
        wc.OpenReadAsync(New Uri(jsonDataUrl))
    End Sub

    ''' <summary>
    ''' Runs when the download finishes; if it failed, reading e.Result throws and control goes to
    ''' the Catch fallback.
    ''' </summary>
    Private Sub openReadCompleted(sender As Object, e As Net.OpenReadCompletedEventArgs)
        Dim writer As System.IO.StreamWriter = Nothing
        Try

            '受信データを取得
            Dim ms As New System.IO.MemoryStream
            Dim sw As New System.IO.StreamWriter(ms)
            Dim sr As New System.IO.StreamReader(e.Result, System.Text.Encoding.UTF8)
            Dim jsonStr As String = sr.ReadToEnd
            sr.Close()


            ' The UTF-8 text is written back into a memory stream and rewound to position 0 so the
            ' serializer reads from the start.
            sw.Write(jsonStr)
            sw.Flush()
            ms.Position = 0

            'JSONデシリアライズ
            Dim serializer As New DataContractJsonSerializer(
                GetType(List(Of serviceinfo)))
            Dim arrayOfImg As List(Of serviceinfo) =
                DirectCast(serializer.ReadObject(ms), List(Of serviceinfo))

            For Each item In arrayOfImg
                ' Parsing each raw date string into date_dt lets the sort below compare real dates
                ' rather than strings.
                item.date_dt = FCLib.DateJp.Parse(item.[date])
            Next

            ' Newest notice first in the generated page.
            Dim results = arrayOfImg.OrderByDescending(Function(c) c.date_dt).ToList()

            If Not System.IO.File.Exists(fc.aシステム関係.実行時のEXEパス & "\osiraseStyle.css") Then
                writeCss()
            Else
                Dim sr2 As New System.IO.StreamReader(fc.aシステム関係.実行時のEXEパス & "\osiraseStyle.css", System.Text.Encoding.UTF8)
                Dim cssStr As String = sr2.ReadToEnd()
                sr2.Close()
                ' Any difference from the embedded resource, including local edits, causes the
                ' file to be overwritten.
                If String.Compare(cssStr, My.Resources.osiraseStyle) <> 0 Then
                    writeCss()
                End If
            End If


            ' False means the page is overwritten on every load, not appended to.
            writer = New System.IO.StreamWriter(fc.aシステム関係.実行時のEXEパス & "\osirase.html", False, System.Text.Encoding.UTF8)
            writer.WriteLine("<!DOCTYPE html>")
            writer.WriteLine("<html>")
            writer.WriteLine("<head>")
            writer.WriteLine("<meta charset=""utf-8"">")
            writer.WriteLine("<link rel=""stylesheet"" type=""text/css"" href=""osiraseStyle.css"">")
            writer.WriteLine("</head>")
            writer.WriteLine("<body>")

            For Each item In results


                writer.WriteLine("<div class=""date-title"">")
                writer.WriteLine(String.Format("<div class=""date"">{0}</div>", item.date_dt.ToShortDateString))
                writer.WriteLine(String.Format("<div class=""title"">{0}</div>", item.title))
                writer.WriteLine("</div>")


                ' Removing target="_blank" keeps link clicks as in-browser navigations that the
                ' form's Navigating handler can intercept.
                Dim content As String = item.content.Replace("target=""_blank""", "")

                ' imgタグが含まれていれば削除
                Dim index As Integer = content.IndexOf("<img")
                ' Each pass removes one tag from "<img" through its first ">", so "a<img src=x>b"
                ' becomes "ab". With no closing ">", the rest of the string is cut.
                While index <> -1
                    Dim img As String = content.Substring(index)
                    Dim tempLenght As Integer = img.IndexOf(">") + 1
                    If tempLenght = 0 Then tempLenght = img.Length
                    content = content.Remove(index, tempLenght)
                    index = content.IndexOf("<img")
                End While

                writer.WriteLine(String.Format("<div class=""content"">{0}</div>", content))
                writer.WriteLine("<hr>")
            Next
            writer.WriteLine("</body>")
            writer.WriteLine("</html>")
            writer.Close()

            クライアントForm.SuspendLayout()
            クライアントForm.WebBrowser1.SuspendLayout()

            クライアントForm.WebBrowser1.Visible = True
            クライアントForm.WebBrowser1.Url = New Uri(fc.aシステム関係.実行時のEXEパス & "\osirase.html")

            クライアントForm.WebBrowser1.ResumeLayout()
            クライアントForm.ResumeLayout()

        Catch ex As Exception
            ' The writer is declared outside the Try so that a page left half-written by an error
            ' can still be closed here.
            PropLog.WriteTextLog("お知らせ画面表示エラー:" & ex.ToString)
            ' A writer left open by an error while writing the page is closed here.
            If writer IsNot Nothing Then writer.Close()
            ' The form may have been cleared by クライアントForm_Nothing, so it is recreated to show the
            ' fallback label and link.
            If IsNothing(クライアントForm) Then
                クライアントForm = New fお知らせ_画面
            End If
            クライアントForm.Label2.Visible = True
            クライアントForm.LinkLabel1.Visible = True
            クライアントForm.LinkLabel1.BringToFront()
        End Try
    End Sub

    ''' <summary>
    ''' For screens opened second or later, hands the existing form to Run and marks it as already
    ''' loaded.
    ''' </summary>
    Public Sub new2()
        '２つ目以降開かれたとき用
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
    End Sub

    ''' <summary>
    ''' Overwrites the style sheet beside the executable with the embedded resource text.
    ''' </summary>
    Private Sub writeCss()
        Dim writer2 As System.IO.StreamWriter
        writer2 = New System.IO.StreamWriter(fc.aシステム関係.実行時のEXEパス & "\osiraseStyle.css", False, System.Text.Encoding.UTF8)
        writer2.Write(My.Resources.osiraseStyle)
        writer2.Close()
    End Sub



End Class

''' <summary>
''' Public field names are matched to the JSON keys by the serializer; date_dt is not in the feed
''' and is filled after deserialization.
''' </summary>
Public Class serviceinfo
    Public [date] As String
    Public date_dt As DateTime
    Public link As String
    Public title As String
    Public content As String
End Class
