''' <summary>
''' 特定事業所調査用: the office whose own-office entries are under investigation (神奈川ケアさまFK_事業所),
''' and the office keys last seen before a service balloon opened, for the investigation's log lines.
''' </summary>
Module m神奈川ケアさま調査用

    Public 神奈川ケアさまFK_事業所 As String = ""

    Public 吹き出し直前_ClickObj_FK_事業所 As String = ""
    Public 吹き出し直前_sd_FK_事業所 As String = ""
    Public 吹き出し直前_jjV2_Key As String = ""
    Public 吹き出し直前_jjV2_名称 As String = ""

    ''' <summary>True while an office is under investigation.</summary>
    Public ReadOnly Property Is神奈川ケアさま As Boolean
        Get
            Return "" <> 神奈川ケアさまFK_事業所
        End Get
    End Property

End Module
