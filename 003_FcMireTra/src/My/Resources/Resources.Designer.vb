Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>The program's resources (My\Resources\Resources.resx).</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("FcMireTra.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>The log4net configuration of the program (a log file under Log\ and the console).</summary>
        Friend ReadOnly Property FcMireTra_Log4net() As String
            Get
                Return ResourceManager.GetString("FcMireTra_Log4net")
            End Get
        End Property
    End Module
End Namespace
