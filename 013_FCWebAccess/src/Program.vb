''' <summary>
''' Start of FCWebAccess.exe: "FCWebAccess.exe &lt;command&gt; [arguments]" (commands in MainAction.Commands.vb).
''' MainAction.Main (the backup upload) is Async and so can't be the entry point; this start hands the
''' arguments to MainAction.Dispatch, which runs the command and writes its result line.
''' </summary>
Module Program

    <STAThread>
    Function Main(args As String()) As Integer
        Return MainAction.Dispatch(args)
    End Function

End Module
