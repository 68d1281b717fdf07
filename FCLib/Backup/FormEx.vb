' FCLib's: the project form base that 004 (FcBackup) derives FrmBase from.
Namespace ProjExt
    ''' <summary>
    ''' プロジェクト共通のフォーム基底
    ''' </summary>
    Public Class FormEx
        Inherits Form
    End Class
End Namespace
