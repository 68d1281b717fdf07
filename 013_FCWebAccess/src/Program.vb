Imports FCLib

''' <summary>
''' Start of FCWebAccess.exe: "FCWebAccess.exe &lt;command&gt; [arguments]" (commands in MainAction.Commands.vb).
''' MainAction.Main (the backup upload) is Async and so can't be the entry point; this start hands the
''' arguments to MainAction.Dispatch, which runs the command and writes its result line. FCLib's messages go
''' to this program's log, as standard output carries only the result.
''' </summary>
Module Program

    <STAThread>
    Function Main(args As String()) As Integer
        aシステム関係_DATA._アウトプット_出力形式 = aシステム関係_DATA._アウトプット_出力形式_enum.Log4net
        AddHandler aシステム関係_DATA._evLog, Sub(message, ex) logger.WriteTraceLog(message, ex, "", False)
        Return MainAction.Dispatch(args)
    End Function

End Module
