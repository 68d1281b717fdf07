''' <summary>M_記録設定_選択項目.履歴情報: how a selection item came in. 0 (not from the input history) shows no history mark.</summary>
Public Enum 履歴情報 As Integer
    ''' <summary>An item of the old fixed settings, carried over as a set item.</summary>
    マスト管理_旧 = 0
End Enum
