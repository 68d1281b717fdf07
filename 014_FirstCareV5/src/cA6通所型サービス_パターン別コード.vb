''' <summary>
''' Builds arrays of service-code strings read from the shared constants of c月間スケジュールA6_通所型サービス独自,
''' one array per addition or reduction. Each array always has five entries in a fixed order: index
''' 0 holds the constant with no variant digit, and indexes 1 to 4 hold the constants carrying the
''' digits 2 to 5. The only work is done in the constructor, which fills every field. A caller can
''' therefore use one index to take the matching variant from any list. The fields are public and
''' writable, so any code holding an instance can replace or change an array after construction.
''' </summary>
Public Class cA6通所型サービス_パターン別コード
    ''' <summary>
    ''' Every field stays Nothing until the constructor has run. After that, each field holds a new
    ''' five-element array owned by this instance.
    ''' </summary>
    Public 運動器機能向上加算List As String()
    Public 栄養改善加算List As String()
    Public 口腔機能向上加算List As String()
    Public 事業所評価加算List As String()
    Public 若年性認知症利用者受入加算List As String()
    Public サービス提供体制強化加算ⅠXイ１_List As String()
    Public サービス提供体制強化加算ⅠXロ１_List As String()
    Public サービス提供体制強化加算ⅠXイ２_List As String()
    Public サービス提供体制強化加算ⅠXロ２_List As String()
    Public サービス提供体制強化加算ⅡX１_List As String()
    Public サービス提供体制強化加算ⅡX２_List As String()
    Public 生活機能向上グループ活動加算List As String()
    Public 選択的サービス複数実施加算ⅠX１_List As String()
    Public 選択的サービス複数実施加算ⅠX２_List As String()
    Public 選択的サービス複数実施加算ⅠX３_List As String()
    Public 選択的サービス複数実施加算ⅡX_List As String()
    Public 同一建物減算１List As String()
    Public 同一建物減算２List As String()
    Public 生活機能向上連携加算１List As String()
    Public 生活機能向上連携加算２List As String()
    Public 栄養スクリーニング加算List As String()

    ''' <summary>
    ''' All assignments follow the same shape, so adding a variant means adding one element to every
    ''' array in the same position. Otherwise a shared index would point at different variants in
    ''' different lists.
    ''' </summary>
    Sub New()
        ' Index n-1 holds the variant with digit n. For example, element 2 is Code運動器機能向上加算3, and
        ' element 0 is the constant with no digit.
        Me.運動器機能向上加算List =
            New String() {c月間スケジュールA6_通所型サービス独自.Code運動器機能向上加算,
                          c月間スケジュールA6_通所型サービス独自.Code運動器機能向上加算2,
                          c月間スケジュールA6_通所型サービス独自.Code運動器機能向上加算3,
                          c月間スケジュールA6_通所型サービス独自.Code運動器機能向上加算4,
                          c月間スケジュールA6_通所型サービス独自.Code運動器機能向上加算5}

        Me.栄養改善加算List =
            New String() {c月間スケジュールA6_通所型サービス独自.Code栄養改善加算,
                          c月間スケジュールA6_通所型サービス独自.Code栄養改善加算2,
                          c月間スケジュールA6_通所型サービス独自.Code栄養改善加算3,
                          c月間スケジュールA6_通所型サービス独自.Code栄養改善加算4,
                          c月間スケジュールA6_通所型サービス独自.Code栄養改善加算5}


        Me.口腔機能向上加算List =
            New String() {c月間スケジュールA6_通所型サービス独自.Code口腔機能向上加算,
                          c月間スケジュールA6_通所型サービス独自.Code口腔機能向上加算2,
                          c月間スケジュールA6_通所型サービス独自.Code口腔機能向上加算3,
                          c月間スケジュールA6_通所型サービス独自.Code口腔機能向上加算4,
                          c月間スケジュールA6_通所型サービス独自.Code口腔機能向上加算5}


        Me.事業所評価加算List =
            New String() {c月間スケジュールA6_通所型サービス独自.Code事業所評価加算,
                          c月間スケジュールA6_通所型サービス独自.Code事業所評価加算2,
                          c月間スケジュールA6_通所型サービス独自.Code事業所評価加算3,
                          c月間スケジュールA6_通所型サービス独自.Code事業所評価加算4,
                          c月間スケジュールA6_通所型サービス独自.Code事業所評価加算5}


        ' Uses the same five-entry layout as the other lists. It is written with the opening brace
        ' on the assignment line, which does not change the array.
        Me.若年性認知症利用者受入加算List = New String() {
            c月間スケジュールA6_通所型サービス独自.Code若年性認知症利用者受入加算,
            c月間スケジュールA6_通所型サービス独自.Code若年性認知症利用者受入加算2,
            c月間スケジュールA6_通所型サービス独自.Code若年性認知症利用者受入加算3,
            c月間スケジュールA6_通所型サービス独自.Code若年性認知症利用者受入加算4,
            c月間スケジュールA6_通所型サービス独自.Code若年性認知症利用者受入加算5}

        ' In the constant names the variant digit sits right after Ⅰ and before イ１; the field name
        ' marks that slot with X. For example, element 3 is Codeサービス提供体制加算Ⅰ4イ１.
        Me.サービス提供体制強化加算ⅠXイ１_List =
            New String() {c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰイ１,
                          c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ2イ１,
                          c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ3イ１,
                          c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ4イ１,
                          c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ5イ１}

        ' Built like the イ１ list but reads the ロ１ constants. The variant digit again follows Ⅰ.
        Me.サービス提供体制強化加算ⅠXロ１_List =
             New String() {c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰロ１,
                          c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ2ロ１,
                          c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ3ロ１,
                          c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ4ロ１,
                          c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ5ロ１}


        ' The trailing ２ belongs to the addition name, not the variant. Element 1 is
        ' Codeサービス提供体制加算Ⅰ2イ２, the variant 2 of the イ２ code.
        Me.サービス提供体制強化加算ⅠXイ２_List =
             New String() {c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰイ２,
                          c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ2イ２,
                          c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ3イ２,
                          c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ4イ２,
                          c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ5イ２}


        Me.サービス提供体制強化加算ⅠXロ２_List =
             New String() {c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰロ２,
                          c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ2ロ２,
                          c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ3ロ２,
                          c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ4ロ２,
                          c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ5ロ２}

        ' For type Ⅱ the variant digit comes right after Ⅱ and before the trailing １. For example,
        ' element 4 is Codeサービス提供体制加算Ⅱ5１.
        Me.サービス提供体制強化加算ⅡX１_List =
            New String() {c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ１,
                          c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ2１,
                          c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ3１,
                          c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ4１,
                          c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ5１}


        Me.サービス提供体制強化加算ⅡX２_List =
             New String() {c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ２,
                          c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ2２,
                          c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ3２,
                          c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ4２,
                          c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ5２}

        ' The field name says 生活機能向上 but the constants read are named Code生活向上グループ活動加算. Search for
        ' that spelling when tracing where the values come from.
        Me.生活機能向上グループ活動加算List =
            New String() {c月間スケジュールA6_通所型サービス独自.Code生活向上グループ活動加算,
                          c月間スケジュールA6_通所型サービス独自.Code生活向上グループ活動加算2,
                          c月間スケジュールA6_通所型サービス独自.Code生活向上グループ活動加算3,
                          c月間スケジュールA6_通所型サービス独自.Code生活向上グループ活動加算4,
                          c月間スケジュールA6_通所型サービス独自.Code生活向上グループ活動加算5}

        ' The constants behind the 選択的サービス複数実施加算 fields are named Code複数サービス実施加算. The variant
        ' digit follows Ⅰ, and the trailing １ is part of the name.
        Me.選択的サービス複数実施加算ⅠX１_List =
             New String() {c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ１,
                          c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ2１,
                          c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ3１,
                          c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ4１,
                          c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ5１}

        Me.選択的サービス複数実施加算ⅠX２_List =
             New String() {c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ２,
                          c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ2２,
                          c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ3２,
                          c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ4２,
                          c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ5２}

        Me.選択的サービス複数実施加算ⅠX３_List =
            New String() {c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ３,
                          c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ2３,
                          c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ3３,
                          c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ4３,
                          c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ5３}


        ' The Ⅱ list has no trailing sub-number, so the variant digit is the last character.
        ' Element 0 is Code複数サービス実施加算Ⅱ and element 4 is Code複数サービス実施加算Ⅱ5.
        Me.選択的サービス複数実施加算ⅡX_List =
            New String() {c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅱ,
                          c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅱ2,
                          c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅱ3,
                          c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅱ4,
                          c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅱ5}

        ' The variant digit comes before the trailing １. For example, 同一建物減算１List(2) is
        ' Code同一建物減算3１.
        Me.同一建物減算１List =
            New String() {c月間スケジュールA6_通所型サービス独自.Code同一建物減算１,
                          c月間スケジュールA6_通所型サービス独自.Code同一建物減算2１,
                          c月間スケジュールA6_通所型サービス独自.Code同一建物減算3１,
                          c月間スケジュールA6_通所型サービス独自.Code同一建物減算4１,
                          c月間スケジュールA6_通所型サービス独自.Code同一建物減算5１}

        ' Mirrors the １ list for the ２ codes. 同一建物減算２List(2) is Code同一建物減算3２, not Code同一建物減算２3.
        Me.同一建物減算２List =
            New String() {c月間スケジュールA6_通所型サービス独自.Code同一建物減算２,
                          c月間スケジュールA6_通所型サービス独自.Code同一建物減算2２,
                          c月間スケジュールA6_通所型サービス独自.Code同一建物減算3２,
                          c月間スケジュールA6_通所型サービス独自.Code同一建物減算4２,
                          c月間スケジュールA6_通所型サービス独自.Code同一建物減算5２}

        ' The variant digit again comes before the trailing full-width １.
        Me.生活機能向上連携加算１List =
            New String() {c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算１,
                          c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算2１,
                          c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算3１,
                          c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算4１,
                          c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算5１}

        Me.生活機能向上連携加算２List =
            New String() {c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算２,
                          c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算2２,
                          c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算3２,
                          c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算4２,
                          c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算5２}

        ' This is the last list. It keeps the same five-entry, unsuffixed-first order as every
        ' other list.
        Me.栄養スクリーニング加算List =
            New String() {c月間スケジュールA6_通所型サービス独自.Code栄養スクリーニング加算,
                          c月間スケジュールA6_通所型サービス独自.Code栄養スクリーニング加算2,
                          c月間スケジュールA6_通所型サービス独自.Code栄養スクリーニング加算3,
                          c月間スケジュールA6_通所型サービス独自.Code栄養スクリーニング加算4,
                          c月間スケジュールA6_通所型サービス独自.Code栄養スクリーニング加算5}
    End Sub
End Class
