' Fills the A5 code fields of c月間スケジュールA5_通所型サービス from the string rows that Get介護保険マスタ returns for
' "A5". A first scan finds the first row containing "加算", then one shared counter walks forward,
' each read storing the first four characters of the current row in the next field. Four _H2903
' fields are copied from codes already read rather than taken from rows. A second scan moves the
' counter to the next row containing "加算" before the three 中山間地域 codes are read, so every field
' depends on the row order of the master.
Option Strict Off
Option Explicit On

Partial Module Ver4対応_サービスコード

    ''' <summary>
    ''' Each field takes the row at a fixed offset from the first "加算" row. The master's row order
    ''' must therefore match this assignment order, and adding or removing a row shifts every later
    ''' code.
    ''' </summary>
    Public Sub InitServiceCodeTable_A5()
        '通所サービスに該当するマスタ名称は"A5"
        'この部分のＳｗｉｔｃｈは、InitServiceCodeTableでも使用している
        '更新時は双方に変更を行ってください
        'また、コードセレクトは、通所型サービスのコードをグレードが変更する可能性があるので
        'Code設定時に、グレードごとにセットする
        Dim ServiceCodes() As String = Ver4対応_サービスコード.Get介護保険マスタ(#12/31/2099#, "A5") '新総合事業の算定可能期間の確認は随時行うこと(運動機能加算等が該当する可能性あり)
        ' Declared outside the loops because VB keeps the loop variable's value after Exit For,
        ' and that index is the starting point for every later read.
        Dim ServiceCodeDimCounter As Integer = 0
        ' InStr returns 0 when "加算" is absent. If no row contains it, the counter ends at
        ' ServiceCodes.Length and the next read throws IndexOutOfRangeException.
        For ServiceCodeDimCounter = 0 To ServiceCodes.Length - 1
            ' InStr matches anywhere in the row, so the first row that holds "加算" at any position
            ' sets the start.
            If 0 < InStr(ServiceCodes(ServiceCodeDimCounter), "加算") Then
                Exit For
            End If
        Next ServiceCodeDimCounter
        ' Only the first four characters of each row are kept as the code, and a shorter row is
        ' kept whole.
        c月間スケジュールA5_通所型サービス.Code生活機能向上連携加算１ = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ' Every read is preceded by an increment like this one, and nothing checks the bound. A
        ' master with too few rows therefore throws at the first missing row, leaving the fields
        ' assigned before it updated and the rest at their earlier values.
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        c月間スケジュールA5_通所型サービス.Code生活機能向上連携加算２ = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        c月間スケジュールA5_通所型サービス.Code運動器機能向上加算 = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        c月間スケジュールA5_通所型サービス.Code栄養改善加算 = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        c月間スケジュールA5_通所型サービス.Code口腔機能向上加算 = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        c月間スケジュールA5_通所型サービス.Code事業所評価加算 = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)

        ' Worked offset: if the first "加算" row is index 3, reads run from index 3 for 生活機能向上連携加算１
        ' through index 8 for 事業所評価加算, and this read takes index 9.
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        c月間スケジュールA5_通所型サービス.Code複数サービス実施加算Ⅰ１ = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        c月間スケジュールA5_通所型サービス.Code複数サービス実施加算Ⅰ２ = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        c月間スケジュールA5_通所型サービス.Code複数サービス実施加算Ⅰ３ = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)

        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        c月間スケジュールA5_通所型サービス.Code複数サービス実施加算Ⅱ = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        c月間スケジュールA5_通所型サービス.Code生活向上グループ活動加算 = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        c月間スケジュールA5_通所型サービス.Codeサービス提供体制加算Ⅰロ１ = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        c月間スケジュールA5_通所型サービス.Codeサービス提供体制加算Ⅰロ２ = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        c月間スケジュールA5_通所型サービス.Codeサービス提供体制加算Ⅱ１ = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        c月間スケジュールA5_通所型サービス.Codeサービス提供体制加算Ⅱ２ = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        ' Rows inside the run are not tested for "加算" again, so this row, like every other one
        ' here, is taken purely by its position.
        c月間スケジュールA5_通所型サービス.Code同一建物減算１ = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)

        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        c月間スケジュールA5_通所型サービス.Code同一建物減算２ = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        ' The Ⅰイ pair is read after 同一建物減算２ rather than beside the Ⅰロ pair, because each code
        ' comes from its position in the master, not from its name.
        c月間スケジュールA5_通所型サービス.Codeサービス提供体制加算Ⅰイ１ = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        c月間スケジュールA5_通所型サービス.Codeサービス提供体制加算Ⅰイ２ = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        c月間スケジュールA5_通所型サービス.Code若年性認知症利用者受入加算 = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        c月間スケジュールA5_通所型サービス.Code処遇改善加算Ⅰ = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        c月間スケジュールA5_通所型サービス.Code処遇改善加算Ⅱ = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        c月間スケジュールA5_通所型サービス.Code処遇改善加算Ⅲ = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        c月間スケジュールA5_通所型サービス.Code処遇改善加算Ⅳ = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        c月間スケジュールA5_通所型サービス.Code処遇改善加算Ⅴ = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        ' These four copies consume no row. Each _H2903 field takes the code one grade up, so
        ' Ⅰ_H2903 gets Ⅱ's code and Ⅳ_H2903 gets Ⅴ's. The counter was already advanced past Ⅴ, so
        ' 特定処遇改善加算Ⅰ reads the next row.
        c月間スケジュールA5_通所型サービス.Code処遇改善加算Ⅰ_H2903 = c月間スケジュールA5_通所型サービス.Code処遇改善加算Ⅱ '２９年４月から、加算Ⅰが無くなりⅡからのスライド対応のため
        c月間スケジュールA5_通所型サービス.Code処遇改善加算Ⅱ_H2903 = c月間スケジュールA5_通所型サービス.Code処遇改善加算Ⅲ
        c月間スケジュールA5_通所型サービス.Code処遇改善加算Ⅲ_H2903 = c月間スケジュールA5_通所型サービス.Code処遇改善加算Ⅳ
        c月間スケジュールA5_通所型サービス.Code処遇改善加算Ⅳ_H2903 = c月間スケジュールA5_通所型サービス.Code処遇改善加算Ⅴ
        c月間スケジュールA5_通所型サービス.Code特定処遇改善加算Ⅰ = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        c月間スケジュールA5_通所型サービス.Code特定処遇改善加算Ⅱ = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        c月間スケジュールA5_通所型サービス.Code栄養スクリーニング加算 = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ' The run from the first "加算" row covers 28 rows, so with a start index of 3 the counter
        ' now stands at 31.
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1

        '2024/03移動 ここから
        For ServiceCodeDimCounter = ServiceCodeDimCounter To ServiceCodes.Length - 1
            ' The scan starts at the current counter, so if that row already contains "加算" nothing
            ' is skipped; otherwise rows are passed over until one does. Example: with the counter
            ' at 31 and row 33 the first later row containing "加算", 中山間地域利用者加算 takes row 33. If no
            ' row matches, the counter ends at ServiceCodes.Length and the next read throws.
            If 0 < InStr(ServiceCodes(ServiceCodeDimCounter), "加算") Then
                Exit For
            End If
        Next ServiceCodeDimCounter
        '2024/03移動ここまで

        c月間スケジュールA5_通所型サービス.Code中山間地域利用者加算 = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1

        '2024/03追加
        c月間スケジュールA5_通所型サービス.Code中山間地域利用者加算_日割 = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        c月間スケジュールA5_通所型サービス.Code中山間地域利用者加算_回数 = Microsoft.VisualBasic.Mid(ServiceCodes(ServiceCodeDimCounter), 1, 4)
        ServiceCodeDimCounter = ServiceCodeDimCounter + 1
        '2024/03追加ここまで

    End Sub

End Module
