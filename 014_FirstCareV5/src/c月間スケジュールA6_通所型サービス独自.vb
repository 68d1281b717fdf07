' Declares shared string slots for A6 service codes, one for each add-on, 減算 and 処遇 variant. None
' has an initializer, so each is Nothing until assigned. Being Shared, each value is held once per
' process and seen by every instance. The constructor reads the three 中山間 slots directly, while
' the other add-ons are looked up through cA6通所型サービス_パターン別コード lists.
Partial Public Class c月間スケジュールA6_通所型サービス独自
    Inherits c請求_基本

    '算定項目
    Public Shared Code運動器機能向上加算 As String
    Public Shared Code栄養改善加算 As String
    Public Shared Code口腔機能向上加算 As String
    Public Shared Code事業所評価加算 As String

    Public Shared Code若年性認知症利用者受入加算 As String
    Public Shared Codeサービス提供体制加算Ⅰイ１ As String
    Public Shared Codeサービス提供体制加算Ⅰイ２ As String
    Public Shared Codeサービス提供体制加算Ⅰロ１ As String
    Public Shared Codeサービス提供体制加算Ⅰロ２ As String
    Public Shared Codeサービス提供体制加算Ⅱ１ As String
    Public Shared Codeサービス提供体制加算Ⅱ２ As String

    ''' <summary>
    ''' The constructor picks one of these three for the 中山間 row: _日割 when the row is 日割, otherwise
    ''' _回数 when it is 回数, otherwise the plain slot. getサービスコードエラー uses the plain or _回数 slot.
    ''' </summary>
    Public Shared Code中山間地域利用者加算 As String
    Public Shared Code中山間地域利用者加算_日割 As String
    Public Shared Code中山間地域利用者加算_回数 As String
    Public Shared Code同一建物減算１ As String
    Public Shared Code同一建物減算２ As String
    Public Shared Code生活向上グループ活動加算 As String
    Public Shared Code複数サービス実施加算Ⅰ１ As String
    Public Shared Code複数サービス実施加算Ⅰ２ As String
    Public Shared Code複数サービス実施加算Ⅰ３ As String
    Public Shared Code複数サービス実施加算Ⅱ As String
    ''' <summary>
    ''' The Ⅰ to Ⅴ slots and the _H2903-suffixed Ⅰ to Ⅳ slots are separate sets. The shown code
    ''' picks 処遇 codes through c介護職員処遇改善_加算率, not from these fields.
    ''' </summary>
    Public Shared Code処遇改善加算Ⅰ As String
    Public Shared Code処遇改善加算Ⅱ As String
    Public Shared Code処遇改善加算Ⅲ As String
    Public Shared Code処遇改善加算Ⅳ As String
    Public Shared Code処遇改善加算Ⅴ As String
    Public Shared Code処遇改善加算Ⅰ_H2903 As String
    Public Shared Code処遇改善加算Ⅱ_H2903 As String
    Public Shared Code処遇改善加算Ⅲ_H2903 As String
    Public Shared Code処遇改善加算Ⅳ_H2903 As String
    Public Shared Code特定処遇改善加算Ⅰ As String
    Public Shared Code特定処遇改善加算Ⅱ As String

    'list1
    Public Shared Code運動器機能向上加算2 As String
    Public Shared Code栄養改善加算2 As String
    Public Shared Code口腔機能向上加算2 As String
    Public Shared Code事業所評価加算2 As String
    Public Shared Code複数サービス実施加算Ⅰ2１ As String
    Public Shared Code複数サービス実施加算Ⅰ2２ As String
    Public Shared Code複数サービス実施加算Ⅰ2３ As String
    Public Shared Code複数サービス実施加算Ⅱ2 As String
    Public Shared Code生活向上グループ活動加算2 As String

    'list2
    Public Shared Code運動器機能向上加算3 As String
    Public Shared Code栄養改善加算3 As String
    Public Shared Code口腔機能向上加算3 As String
    Public Shared Code事業所評価加算3 As String
    Public Shared Code複数サービス実施加算Ⅰ3１ As String
    Public Shared Code複数サービス実施加算Ⅰ3２ As String
    Public Shared Code複数サービス実施加算Ⅰ3３ As String
    Public Shared Code複数サービス実施加算Ⅱ3 As String
    Public Shared Code生活向上グループ活動加算3 As String

    'list3
    Public Shared Code運動器機能向上加算4 As String
    Public Shared Code栄養改善加算4 As String
    Public Shared Code口腔機能向上加算4 As String
    Public Shared Code事業所評価加算4 As String
    Public Shared Code複数サービス実施加算Ⅰ4１ As String
    Public Shared Code複数サービス実施加算Ⅰ4２ As String
    Public Shared Code複数サービス実施加算Ⅰ4３ As String
    Public Shared Code複数サービス実施加算Ⅱ4 As String
    Public Shared Code生活向上グループ活動加算4 As String

    'list4
    Public Shared Code運動器機能向上加算5 As String
    Public Shared Code栄養改善加算5 As String
    Public Shared Code口腔機能向上加算5 As String
    Public Shared Code事業所評価加算5 As String
    Public Shared Code複数サービス実施加算Ⅰ5１ As String
    Public Shared Code複数サービス実施加算Ⅰ5２ As String
    Public Shared Code複数サービス実施加算Ⅰ5３ As String
    Public Shared Code複数サービス実施加算Ⅱ5 As String
    Public Shared Code生活向上グループ活動加算5 As String

    'サービス提供体制強化加算_list1
    Public Shared Codeサービス提供体制加算Ⅰ2ロ１ As String
    Public Shared Codeサービス提供体制加算Ⅰ2ロ２ As String
    Public Shared Codeサービス提供体制加算Ⅱ2１ As String
    Public Shared Codeサービス提供体制加算Ⅱ2２ As String
    Public Shared Code同一建物減算2１ As String
    Public Shared Code同一建物減算2２ As String
    Public Shared Codeサービス提供体制加算Ⅰ2イ１ As String
    Public Shared Codeサービス提供体制加算Ⅰ2イ２ As String
    Public Shared Code若年性認知症利用者受入加算2 As String

    'サービス提供体制強化加算_list2
    Public Shared Codeサービス提供体制加算Ⅰ3ロ１ As String
    Public Shared Codeサービス提供体制加算Ⅰ3ロ２ As String
    Public Shared Codeサービス提供体制加算Ⅱ3１ As String
    Public Shared Codeサービス提供体制加算Ⅱ3２ As String
    Public Shared Code同一建物減算3１ As String
    Public Shared Code同一建物減算3２ As String
    Public Shared Codeサービス提供体制加算Ⅰ3イ１ As String
    Public Shared Codeサービス提供体制加算Ⅰ3イ２ As String
    Public Shared Code若年性認知症利用者受入加算3 As String

    'サービス提供体制強化加算_list3
    Public Shared Codeサービス提供体制加算Ⅰ4ロ１ As String
    Public Shared Codeサービス提供体制加算Ⅰ4ロ２ As String
    Public Shared Codeサービス提供体制加算Ⅱ4１ As String
    Public Shared Codeサービス提供体制加算Ⅱ4２ As String
    Public Shared Code同一建物減算4１ As String
    Public Shared Code同一建物減算4２ As String
    Public Shared Codeサービス提供体制加算Ⅰ4イ１ As String
    Public Shared Codeサービス提供体制加算Ⅰ4イ２ As String
    Public Shared Code若年性認知症利用者受入加算4 As String

    'サービス提供体制強化加算_list4
    Public Shared Codeサービス提供体制加算Ⅰ5ロ１ As String
    Public Shared Codeサービス提供体制加算Ⅰ5ロ２ As String
    Public Shared Codeサービス提供体制加算Ⅱ5１ As String
    Public Shared Codeサービス提供体制加算Ⅱ5２ As String
    Public Shared Code同一建物減算5１ As String
    Public Shared Code同一建物減算5２ As String
    Public Shared Codeサービス提供体制加算Ⅰ5イ１ As String
    Public Shared Codeサービス提供体制加算Ⅰ5イ２ As String
    Public Shared Code若年性認知症利用者受入加算5 As String

    Public Shared Code生活機能向上連携加算１ As String
    Public Shared Code生活機能向上連携加算２ As String

    '生活機能向上連携加算
    Public Shared Code生活機能向上連携加算2１ As String
    Public Shared Code生活機能向上連携加算2２ As String
    Public Shared Code生活機能向上連携加算3１ As String
    Public Shared Code生活機能向上連携加算3２ As String
    Public Shared Code生活機能向上連携加算4１ As String
    Public Shared Code生活機能向上連携加算4２ As String
    Public Shared Code生活機能向上連携加算5１ As String
    Public Shared Code生活機能向上連携加算5２ As String


    ''' <summary>
    ''' The unsuffixed slot and suffixes 2 to 5 follow the same numbering as the other groups.
    ''' </summary>
    Public Shared Code栄養スクリーニング加算 As String
    Public Shared Code栄養スクリーニング加算2 As String
    Public Shared Code栄養スクリーニング加算3 As String
    Public Shared Code栄養スクリーニング加算4 As String
    Public Shared Code栄養スクリーニング加算5 As String

End Class
