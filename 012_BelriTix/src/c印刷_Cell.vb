''' <summary>
''' One cell of cell-based print data (coordinates in tenths of a millimetre from the printable area's corner).
''' The caller's own cell type fills it field by field by name (so names must match theirs); the alignment and
''' security fields take the caller's enum values as they come (the report reads alignment by the value's name).
''' </summary>
Public Class c印刷_Cell
    Public Isレポート機能からの呼び出し As Boolean
    Public direction As Int32
    Public left As Int32
    Public top As Int32
    Public width As Int32
    Public height As Int32

    Public NoFrame As Boolean
    Public FrameOnly As Boolean
    Public FrameBold As Int32
    Public FrameLeftBold As Int32

    Public Text1 As String
    Public Text2 As String
    Public Text3 As String

    Public NoTextalignV As Boolean
    Public TextAlignV As Object
    Public TextAlignH As Object
    Public FontName As String
    Public Fontsize As Int32
    Public FontBold As Boolean
    Public FontItalic As Boolean
    Public FontColor As System.Drawing.Color = Color.Black
    Public BackColor As System.Drawing.Color = Color.White
    Public WithCircle As Int32
    Public WithUnderLine As Int16
    Public AttrGraphLine As Boolean
    Public AttrLine As Boolean
    Public AttrLineDot As Boolean
    Public AttrCircle As Boolean
    Public AttrCircleFill As Boolean
    Public noShow As Boolean
    Public AttrHardCopy As Boolean
    Public Copies As Int32
    Public prefix As String
    Public Suffix As String

    Public img_data As System.Drawing.Image
    Public img_savedIndex As Int32
    Public secretPrint As Object
    Public Tag As String
    Public Name As String
    Public AdjTextTop As Int32
    Public AdjTextLeft As Int32
    Public ArOffset As System.Drawing.Point
End Class
