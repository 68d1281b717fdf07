' Writes timestamped diagnostic entries to a daily log file in a FaxLog folder beside the
' executing assembly. Each entry is either a message followed by a reflection dump of an object,
' or an exception's full text. Both public entry points prune log files older than thirty days,
' then, only if Enabled is set, write a header line, the body and a blank separator line, and
' flush. The object dump walks the public fields and properties declared in this assembly,
' recursing one indent level at a time until a depth budget runs out. Exceptions raised inside
' either entry point are caught and discarded, so a logging failure does not reach the caller.
Imports System.IO
Imports System.Text.RegularExpressions

Friend Class LogWriter

    Shared Sub New()
        ' Shared field initializers run before this body in VB, so _logging already exists here
        ' even though it is declared further down.
        With _logging
            .Location = Logging.LogFileLocation.Custom
            .CustomLocation = Path.Combine( _
                Path.GetDirectoryName( _
                Reflection.Assembly.GetExecutingAssembly.Location), "FaxLog")
            .BaseFileName = "fax"
            ' With the daily schedule, file names are the base name, a hyphen, the date and
            ' ".log". DeleteOldFiles parses that date back out of the name.
            .LogFileCreationSchedule = Logging.LogFileCreationScheduleOption.Daily
            Debug.WriteLine(.FullLogFileName)
        End With

    End Sub

    ''' <summary>
    ''' The private constructor stops instances from being created; all state and behaviour are
    ''' shared.
    ''' </summary>
    Private Sub New()

    End Sub

    Shared Sub WriteInfo(info As String, o As Object)
        Try
            ' Pruning runs before the Enabled check, so old files are still deleted while logging
            ' is switched off.
            DeleteOldFiles()
            If Not Enabled Then Return

            WriteHeader()
            _logging.WriteLine(info)
            ' Passing o as owner makes the root print its ToString line and skips any member that
            ' points back to it. Depth 2 gives three levels of member lines: the root's members at
            ' indent 0, theirs at indent 1 and theirs at indent 2, after which recursion stops.
            WriteProperties(o, 2, Nothing, 0, o)
            _logging.WriteLine("")

            ' Flushing after every entry puts it on disk even if the process ends soon after.
            _logging.Flush()
        Catch
        End Try
    End Sub

    Shared Sub WriteException(ex As Exception)
        Try
            DeleteOldFiles()
            If Not Enabled Then Return

            WriteHeader()
            ' Exception.ToString includes the type, message, stack trace and any inner exceptions.
            _logging.WriteLine(ex.ToString)
            _logging.WriteLine("")

            _logging.Flush()
        Catch
        End Try
    End Sub

    Private Shared ReadOnly _logging As New Logging.FileLogTraceListener

    Private Shared Sub WriteHeader()
        _logging.WriteLine(String.Format( _
            "{0:yyyy/MM/dd HH:mm:ss}", DateTime.Now))
    End Sub

    ''' <summary>
    ''' childDepth is the remaining recursion budget and indentLevel the number of two-space
    ''' indents. childTypeIsMatch filters which child types are expanded, and owner is the root
    ''' object whose back-references are skipped.
    ''' </summary>
    Private Shared Sub WriteProperties(o As Object, childDepth As Integer, _
            childTypeIsMatch As Predicate(Of Type), indentLevel As Integer, owner As Object)
        If o Is Nothing Then Return
        If childTypeIsMatch Is Nothing Then _
            childTypeIsMatch = Function(type) True

        Dim sb As New Text.StringBuilder
        For i = 0 To indentLevel - 1
            sb.Append("  ")
        Next
        ' Only the root prints its own ToString. Nested objects are introduced by the caller's
        ' "name : value" or "type : item" line.
        If indentLevel = 0 Then
            _logging.Write(sb)
            _logging.WriteLine(o.ToString)
        End If

        ' Methods, events and constructors are also returned here; the loop below keeps only
        ' fields and properties.
        Dim ms = o.GetType.GetMembers( _
            Reflection.BindingFlags.Instance _
            Or Reflection.BindingFlags.Static _
            Or Reflection.BindingFlags.Public _
            Or Reflection.BindingFlags.FlattenHierarchy)
        ' A collection is shown as its items rather than its members. Each non-null matching item
        ' gets a "type name : ToString" line and is then dumped one level deeper.
        If GetType(ICollection).IsAssignableFrom(o.GetType) Then
            For Each item In GetArray(DirectCast(o, ICollection), childTypeIsMatch)
                If item Is owner Then Continue For
                _logging.Write(sb)
                _logging.WriteLine(String.Format("{0} : {1}", _
                    item.GetType.Name, item.ToString))
                WriteProperties(item, childDepth - 1, childTypeIsMatch, _
                    indentLevel + 1, owner)
            Next
        Else
            For Each mi As Reflection.MemberInfo In ms
                ' Members declared by types from other assemblies, such as framework base classes,
                ' are skipped.
                If mi.DeclaringType.Assembly IsNot _
                    Reflection.Assembly.GetExecutingAssembly Then _
                    Continue For

                Dim pi As Reflection.PropertyInfo
                Dim fi As Reflection.FieldInfo
                Dim value As Object
                Dim collection As ICollection

                pi = TryCast(mi, Reflection.PropertyInfo)
                If pi IsNot Nothing Then
                    If Not pi.CanRead Then Continue For
                    ' Indexed properties cannot be read without arguments, so they are left out.
                    If pi.GetIndexParameters.Length > 0 Then Continue For
                    Try
                        value = pi.GetValue(o, Nothing)
                    Catch ex As Exception
                        ' A throwing getter logs its exception message as the value, and the dump
                        ' continues with the next member.
                        value = ex.Message
                    End Try
                Else
                    fi = TryCast(mi, Reflection.FieldInfo)
                    If fi IsNot Nothing Then
                        value = fi.GetValue(o)
                    Else
                        Continue For
                    End If
                End If
                ' Collections print their Count instead of their ToString, for example "Items :
                ' 3".
                collection = TryCast(value, ICollection)

                _logging.Write(sb)
                If collection Is Nothing Then
                    _logging.WriteLine(String.Format("{0} : {1}", _
                        mi.Name, If(value, "")))
                Else
                    _logging.WriteLine(String.Format("{0} : {1}", _
                        mi.Name, collection.Count))
                End If

                ' Once the budget reaches zero, members are still listed but not expanded.
                If childDepth <= 0 Then Continue For
                If value Is Nothing Then Continue For
                If value Is owner Then Continue For
                Dim vt As Type = value.GetType
                ' Primitives and strings are already fully shown by their ToString.
                If vt.IsPrimitive OrElse vt Is GetType(String) Then
                    Continue For
                End If
                ' A non-matching value is still expanded when it is a collection holding at least
                ' one non-null matching item. With the default always-true predicate, this branch
                ' is never taken.
                If Not childTypeIsMatch(vt) Then
                    If collection Is Nothing Then Continue For
                    If Not GetArray(collection, childTypeIsMatch).GetEnumerator.MoveNext Then Continue For
                End If
                WriteProperties(value, childDepth - 1, childTypeIsMatch, indentLevel + 1, owner)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns the collection's non-null items that pass typeIsMatch. For example, {a, Nothing, b}
    ''' with an always-true predicate gives {a, b}.
    ''' </summary>
    Private Shared Function GetArray(collection As ICollection, typeIsMatch As Predicate(Of Type)) As Object()
        Dim list As New List(Of Object)
        For Each item In collection
            If item Is Nothing Then
                Continue For
            ElseIf typeIsMatch(item.GetType) Then
                list.Add(item)
            End If
        Next
        Return list.ToArray
    End Function

    ''' <summary>
    ''' Log files whose name date is more than 30 days old are deleted.
    ''' </summary>
    Shared ReadOnly _fileSaveSpan As TimeSpan = TimeSpan.FromDays(30)

    Private Shared Sub DeleteOldFiles()
        Dim targetFiles As IO.FileInfo() = New IO.DirectoryInfo( _
            Path.GetDirectoryName(_logging.FullLogFileName)).GetFiles("*.log")
        For Each fi In targetFiles
            ' The file currently being written is never deleted, whatever its date.
            If fi.FullName.Equals(_logging.FullLogFileName, _
                StringComparison.OrdinalIgnoreCase) Then _
                Continue For
            If fi.IsReadOnly Then Continue For

            ' Group 1 captures everything between the base name's hyphen and ".log". Other files
            ' in the folder are ignored.
            Dim m As Match = Regex.Match(fi.Name, _
                "^" & Regex.Escape(_logging.BaseFileName) & _
                "\-(.+)\.log$")
            If Not m.Success Then Continue For

            Dim dt As DateTime
            ' A suffix that does not parse as a date leaves the file in place. For a file dated 31
            ' days ago, date plus 30 days is already past now, so it is deleted; one dated 29 days
            ' ago is kept.
            If DateTime.TryParse(m.Groups(1).Value, dt) Then
                If dt.Add(_fileSaveSpan).CompareTo(DateTime.Now) < 0 Then
                    ' If a delete throws, the exception jumps to the caller's Catch, which skips
                    ' the remaining files and that call's log entry.
                    fi.Delete()
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Setting this to False suppresses writing in both entry points; pruning still runs.
    ''' </summary>
    Public Shared Enabled As Boolean = True

End Class
