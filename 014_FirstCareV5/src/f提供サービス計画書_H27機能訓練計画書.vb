''' <summary>
''' This public class declaration itself adds no members, state or behavior.
''' </summary>
Public Class f提供サービス計画書_H27機能訓練計画書

End Class
