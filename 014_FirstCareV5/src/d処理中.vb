' Written from its callers (the アサインPro record downloads: a modeless "processing" window whose txtMsg they set, closed when the work ends).

''' <summary>A small modeless window telling that a long piece of work is running (the text in txtMsg).</summary>
Public Class d処理中
End Class
