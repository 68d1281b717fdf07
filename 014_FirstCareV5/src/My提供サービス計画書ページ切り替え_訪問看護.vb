''' <summary>
''' Adds six visiting-nursing document buttons to the inherited page-switch button list, and takes
''' this control and its buttons out of the keyboard Tab order.
''' </summary>
Public Class My提供サービス計画書ページ切り替え_訪問看護

    Protected Overrides Sub AddButtonList()
        ' The base entries are added first, so these six buttons come after them in ButtonList.
        MyBase.AddButtonList()
        ButtonList.Add(btn訪問看護指示書)
        ButtonList.Add(btn訪問看護計画書)
        ButtonList.Add(btn訪問看護記録書Ⅰ)
        ButtonList.Add(btn訪問看護記録書Ⅱ)
        ButtonList.Add(btn訪問看護報告書)
        ButtonList.Add(btn訪問看護情報提供書)
        Me.TabStop = False
        Me.btn基本情報.TabStop = False
        Me.btn利用者状況.TabStop = False
        Me.btn訪問看護指示書.TabStop = False
        Me.btn訪問看護計画書.TabStop = False
        Me.btn訪問看護記録書Ⅰ.TabStop = False
        Me.btn訪問看護記録書Ⅱ.TabStop = False
        Me.btn訪問看護報告書.TabStop = False
        Me.btn訪問看護情報提供書.TabStop = False
    End Sub
End Class
