''' <summary>
''' Registers the home-care plan, instruction and evaluation buttons after the base class's own
''' buttons.
''' </summary>
Public Class My提供サービス計画書ページ切り替え_訪問介護
    Protected Overrides Sub AddButtonList()
        MyBase.AddButtonList()
        ButtonList.Add(btn訪問介護計画書)
        ButtonList.Add(btn訪問介護指示書)
        ButtonList.Add(btn訪問介護評価書)
    End Sub

End Class
