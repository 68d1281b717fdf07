' Declares a data-free marker attribute in System.Security that may appear several times on one
' method.
Imports FcBackup
Imports System
Imports System.Runtime.CompilerServices

Namespace Global.System.Security
    <AttributeUsage(AttributeTargets.Method, AllowMultiple:=True, Inherited:=False)>
    Friend NotInheritable Class DynamicSecurityMethodAttribute
        Inherits Attribute
    End Class
End Namespace
