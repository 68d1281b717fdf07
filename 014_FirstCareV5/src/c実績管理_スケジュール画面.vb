''' <summary>
''' 実績管理 schedule screen. Written from its dispatch line (Run.vb) and its base: the plan screen
''' c予定管理_スケジュール画面 does all the work and switches to the actual-record behaviour through
''' Is実績, which is True for an instance of this class.
''' </summary>
Public Class c実績管理_スケジュール画面
    Inherits c予定管理_スケジュール画面

End Class
