' Shared base for the AssignPro data classes, each of which reads one table and produces JSON. A
' subclass overrides one GetDBtoJson overload; the others return Nothing. It fills rows from cAdo,
' wraps them with SetJsonTop and then runs DecodeCharForJson, which turns the "&x_" markers in
' stored text into JSON escapes. DeleteExtraItem can drop the record time fields first. Each new
' instance takes the current time and the cloud code in its field initializers, and subclasses
' copy the outer object's values onto every row.
Imports FirstCareV5
Imports System.Collections.Generic
Imports log4net
Imports System.Text
Imports FCLib

Public MustInherit Class cデータ_アサインPro_基本

    Public アップロード日時 As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")        'アサインProとの連携用
    ''' <summary>
    ''' Each code part is left-padded to four zeros, so parts "12" and "3" give "00120003".
    ''' </summary>
    Public クラウドコード As String = $"{PropDB.FC_クラウドコード1.PadLeft(4, "0"c)}{PropDB.FC_クラウドコード2.PadLeft(4, "0"c)}"

    Public レコード作成情報 As String
    Public レコード削除情報 As String
    Public レコード更新情報 As String

    'アサインPro側と決定している記録系_設定画面IDの値(仮)
    Public Const 記録系_設定画面ID As String = "9"
    Public Const 経過記録_サービス名称 As String = "提供"

    Public Enum 記録チェック種別
        不明 = 0
        チェックイン = 1
        チェックアウト = 2
        オーダー記録 = 3
        利用者署名 = 9
        訪問申し送り = 10
        責任者指示 = 11
    End Enum

    ''' <summary>
    ''' Serializing the result gives {"value":[...]}, the shape IsNoDataJson checks for.
    ''' </summary>
    Public Function SetJsonTop(ByVal list As Object) As Hashtable
        Dim newCollection As Hashtable = New Hashtable()
        newCollection("value") = list
        Return newCollection
    End Function

    ''' <summary>
    ''' Only an exact match counts, so an empty list wrapped by SetJsonTop returns True; any added
    ''' whitespace or extra key returns False.
    ''' </summary>
    Public Function IsNoDataJson(val As String) As Boolean
        If val = "{""value"":[]}" Then Return True
        Return False
    End Function

    ''' <summary>
    ''' All three overloads return Nothing unless a subclass overrides them; callers use the one
    ''' matching the table's filter.
    ''' </summary>
    Protected Overridable Function GetDBtoJson(ByVal メインキー As List(Of String), アサインPro_アップロード日時 As String) As String
        Return Nothing
    End Function

    Protected Overridable Function GetDBtoJson(ByVal アサインPro_アップロード日時 As String) As String
        Return Nothing
    End Function

    Protected Overridable Function GetDBtoJson() As String
        Return Nothing
    End Function

    ''' <summary>
    ''' Reads the text two hex digits at a time, so "0AFF" gives {10, 255}; a Nothing input returns
    ''' a 2048-byte array of zeros.
    ''' </summary>
    Public Function ConvertByteArray(iString As String) As Byte()
        Dim i As Integer
        Dim wByte As Byte() = New Byte(2048 - 1) {}

        i = -1
        If iString IsNot Nothing Then
            With iString
                ReDim wByte(CInt(Fix(.Length / 2.0R)) - 1)
                For j As Integer = 0 To .Length - 1 Step 2
                    i += 1
                    wByte(i) = Convert.ToByte(Mid(iString, j + 1, 2), 16)
                Next j
            End With
        End If
        Return wByte
    End Function

    ''' <summary>
    ''' Inverse of ConvertByteArray: {10, 255} gives "0aff", with lowercase digits and a zero pad
    ''' for values below 16.
    ''' </summary>
    Public Function ConvertByte2String(ByVal byteData As Byte()) As String

        If byteData Is Nothing Then
            Return ""
        End If

        Dim i As Integer
        Dim retData As String
        Dim buffer As String
        Dim sb As StringBuilder

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        retData = ""
        sb = New StringBuilder

        '16進化文字列化
        For i = 0 To byteData.Length() - 1
            buffer = Convert.ToString(byteData(i), 16)
            If 1 = Len(buffer) Then
                sb.Append("0")
            End If
            sb.Append(buffer)
            ' The builder is flushed into retData every 4096 characters, which is 2048 bytes, and
            ' a fresh builder is started.
            If 4096 = sb.Length() Then
                retData &= sb.ToString()
                sb = New StringBuilder
            End If
        Next i

        If 0 < sb.Length() Then
            retData &= sb.ToString()
        End If
        System.Windows.Forms.Cursor.Current = Cursors.Arrow

        Return retData

    End Function

    ''' <summary>
    ''' null許容int型の値を取得
    ''' </summary>
    ''' <param name="adoObj"></param>
    ''' <param name="列名"></param>
    ''' <returns></returns>
    Public Function GetNullableOfInt(adoObj As cAdo, 列名 As String) As Integer?

        'Consoleアプリでは(adoObj.GetInt(列名) = Nothing)とすればOKだが、win/Webでは一旦Integer?型に格納しないと事故になる(Nothingにならなかったりする)
        Dim ret As Integer? = adoObj.GetInt(列名)
        Dim strRet = adoObj.GetString(列名)

        ' A NULL column is taken to be a 0 from GetInt together with an empty string from
        ' GetString; a stored 0 reads as "0" and is kept.
        If ret.GetValueOrDefault() = 0 AndAlso strRet = "" Then
            Return Nothing
        Else
            Return ret
        End If

    End Function

    ''' <summary>
    ''' Walks the text once and rebuilds it: "&amp;" or "\" begins a pending sequence; "_" ends it
    ''' and maps &amp;r, &amp;l, &amp;q, &amp;Q and &amp;c to \r, \n, \", ' and , (so "a&amp;c_b"
    ''' becomes "a,b"). Unknown sequences are written back unchanged with the "_".
    ''' </summary>
    Public Function DecodeCharForJson(ByVal i入力文字列 As String) As String

        'ここでもi入力文字列 = Nothingだったら、intoでExceptionが出る。記録読み込みで発生した。

        If i入力文字列 Is Nothing Then
            Return ""
        End If
        Dim st As StringBuilder = New StringBuilder
        Dim cmode As Boolean = False

        Dim specialString As String = ""
        '文字列の調査
        For Each i As Char In i入力文字列
            If AscW(i) = 11 Then 'vbVerticalTab=ASW11 =の場合は、タグの終端
                '機種依存文字の対応
                st.Append("\r\n")
            ElseIf i = "_" And cmode Then
                Select Case specialString
                    Case "&r"
                        st.Append("\r")
                    Case "&l"
                        st.Append("\n")
                    Case "&q"
                        st.Append("\""")
                    Case "&Q"
                        st.Append("'")
                    Case "&c"
                        st.Append(",")
                    Case Else
                        st.Append(specialString)
                        st.Append(i)
                End Select
                cmode = False
            ElseIf cmode Then
                ' A new "&" or "\" before the sequence has ended writes out the pending text and
                ' starts again from this character.
                If i = "&"c Or i = "\"c Then
                    st.Append(specialString)
                    specialString = i
                Else
                    specialString &= i
                    If specialString = "\u000b" Then
                        st.Append("\r\n")
                        cmode = False
                    ElseIf specialString.Count = 6 Then
                        st.Append(specialString)
                        cmode = False
                    End If
                End If
            Else    '特殊開始文字が出てくるまでbuffer
                If i = "&"c Or i = "\"c Then
                    cmode = True
                    specialString = i
                Else
                    st.Append(i)
                End If
            End If
        Next
        ' A sequence still open at the end of the input is written out unchanged.
        If cmode Then st.Append(specialString)
        Return st.ToString

    End Function

    ''' <summary>
    ''' Each element's JSON text is deserialized into T and appended to the list that was passed in,
    ''' which is also the list returned.
    ''' </summary>
    Public Function GetJsonToList(Of T As New)(ByVal array As ArrayList, ByVal list As List(Of T)) As List(Of T)

        Dim data As New T
        Dim jsonData As Newtonsoft.Json.Linq.JObject

        For Each jsonData In array
            data = Newtonsoft.Json.JsonConvert.DeserializeObject(Of T)(jsonData.ToString)
            list.Add(data)
        Next

        Return list

    End Function

    ''' <summary>
    ''' Empty hook that subclasses may override.
    ''' </summary>
    Protected Overridable Sub SaveListToDB()

    End Sub

    ''' <summary>
    ''' json文字列取得時に、不要項目を削除する。
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="list"></param>
    ''' <param name="isDelete削除情報">アサインProからダウンロードするデータについてはレコード削除情報を消さない</param>
    ''' <returns></returns>
    Public Function DeleteExtraItem(Of T As New)(ByVal list As List(Of T), isDelete削除情報 As Boolean) As List(Of Newtonsoft.Json.Linq.JObject)

        Dim newJsonData As Newtonsoft.Json.Linq.JObject
        Dim retList As New List(Of Newtonsoft.Json.Linq.JObject)
        Dim sJsonData As String
        For Each data As T In list
            ' A round trip through JSON gives a JObject whose keys are the field names, so fields
            ' can be removed by name.
            sJsonData = Newtonsoft.Json.JsonConvert.SerializeObject(data)
            newJsonData = Newtonsoft.Json.Linq.JObject.Parse(sJsonData)
            newJsonData.Remove("レコード作成情報")
            newJsonData.Remove("レコード更新情報")
            If isDelete削除情報 Then
                newJsonData.Remove("レコード削除情報")
            End If
            retList.Add(newJsonData)
        Next

        Return retList

    End Function

End Class
