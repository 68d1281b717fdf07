Option Strict Off
Option Explicit On
Imports FCLib.fc

Partial Module Ver4対応_サービスコード
End Module
