Partial Public Class cデータ_ガイドラインN0603_認知精神
    Inherits Abstractデータ_アセスメント_ガイドライン
    Implements Iデータ_計画書系_新規_複写_関連データ有

    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return New cデータ_ガイドラインN0603_認知精神
    End Function
    Public Sub SetParamaterTo関連データAt新規作成時(ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
        With CType(ParentData, cデータ_ガイドライン00_基準)
            Me.FK_利用者 = .FK_利用者
            Me.氏名 = .氏名
            Me.登録seq番号 = .登録seq番号
        End With
    End Sub
#Region " データ・モジュール "
    '--------------------------------------------------------------
    ' データクラス 
    '--------------------------------------------------------------
    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType
    End Function

#Region " New "
    Public Sub New()
        MyClass.New(Nothing, "T_アセスメント_ガイドライン0603_認知精神")
    End Sub
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
    End Sub
#End Region

    Public Overrides Sub Printガイドライン(ByRef pdList As List(Of c印刷_Cell), ByVal printWidth As Short, grayColor As Color, arg基準データ As cデータ_ガイドライン00_基準, argデータ_認定調査 As cデータ_利用者情報_認定調査票)
        pdList = New List(Of c印刷_Cell)
        With Me
            Dim kCells1() As mガイドライン_印刷.cPrint要介護認定項目欄
            Dim pdCell As New c印刷_Cell
            Dim frameCell, baseCell, topCell As c印刷_Cell
            Dim kCells(0) As String

            pdCell = New c印刷_Cell
            pdList.Add(pdCell)
            Dim s_row As Integer

            With pdCell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 11
                .FontBold = False
                .Text1 = "６-③認知機能"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
                .NoFrame = True
                .left = 0
                .top = 50
                .height = 50
                .width = 780
            End With

            baseCell = pdCell
            kCells1 = New mガイドライン_印刷.cPrint要介護認定項目欄() {
             New mガイドライン_印刷.cPrint要介護認定項目欄("3-1", "意思の伝達", argデータ_認定調査.K3_1_意思の伝達, 4),
             New mガイドライン_印刷.cPrint要介護認定項目欄("3-2", "毎日の日課を理解する", argデータ_認定調査.K3_2_毎日の日課を理解, 2),
             New mガイドライン_印刷.cPrint要介護認定項目欄("3-3", "生年月日や年齢を答える", argデータ_認定調査.K3_3_生年月日をいう, 2),
             New mガイドライン_印刷.cPrint要介護認定項目欄("3-4", "面接調査の直前記憶", argデータ_認定調査.K3_4_短期記憶, 2),
             New mガイドライン_印刷.cPrint要介護認定項目欄("3-5", "自分の名前を答える", argデータ_認定調査.K3_5_自分の名前を言う, 2),
             New mガイドライン_印刷.cPrint要介護認定項目欄("3-6", "今の季節を理解する", argデータ_認定調査.K3_6_今の季節を理解, 2),
             New mガイドライン_印刷.cPrint要介護認定項目欄("3-7", "自分のいる場所を答える", argデータ_認定調査.K3_7_場所の理解, 2),
             New mガイドライン_印刷.cPrint要介護認定項目欄("3-8", "徘徊", argデータ_認定調査.K3_8_徘徊, 3),
             New mガイドライン_印刷.cPrint要介護認定項目欄("3-9", "外出すると戻れない（迷子）", argデータ_認定調査.K3_9_外出して戻れない, 3),
             New mガイドライン_印刷.cPrint要介護認定項目欄("3-10", "介護者への発言", Me.N3_10_発言対応, 3)
            }
            mガイドライン_印刷.Printガイドライン要介護認定項目欄(
             pdList, pdCell, kCells1, 60, 460, 140, 1, s_row)

            kCells1 = New mガイドライン_印刷.cPrint要介護認定項目欄() {
             New mガイドライン_印刷.cPrint要介護認定項目欄("4-1", "被害妄想（物を盗られたなど）", argデータ_認定調査.K4_1_被害的, 3),
             New mガイドライン_印刷.cPrint要介護認定項目欄("4-2", "作話をする", argデータ_認定調査.K4_2_作話, 3),
             New mガイドライン_印刷.cPrint要介護認定項目欄("4-3", "感情が不安定になる", argデータ_認定調査.K4_3_感情が不安定, 3),
             New mガイドライン_印刷.cPrint要介護認定項目欄("4-4", "昼夜の逆転", argデータ_認定調査.K4_4_昼夜逆転, 3),
             New mガイドライン_印刷.cPrint要介護認定項目欄("4-5", "しつこく同じ話をする", argデータ_認定調査.K4_5_同じ話をする, 3),
             New mガイドライン_印刷.cPrint要介護認定項目欄("4-6", "大声を出す", argデータ_認定調査.K4_6_大声を出す, 3),
             New mガイドライン_印刷.cPrint要介護認定項目欄("4-7", "介護に抵抗する", argデータ_認定調査.K4_7_介護に抵抗, 3),
             New mガイドライン_印刷.cPrint要介護認定項目欄("4-8", "落ち着きがない（「家に帰る」等）", argデータ_認定調査.K4_8_落ち着きなし, 3),
             New mガイドライン_印刷.cPrint要介護認定項目欄("4-9", "外に出たがり目が離せない", argデータ_認定調査.K4_9_一人で出たがる, 3),
             New mガイドライン_印刷.cPrint要介護認定項目欄("4-10", "ものを集める、無断で持ってくる", argデータ_認定調査.K4_10_収集癖, 3),
             New mガイドライン_印刷.cPrint要介護認定項目欄("4-11", "物を壊す、衣服を破く", argデータ_認定調査.K4_11_物や衣類を壊す, 3),
             New mガイドライン_印刷.cPrint要介護認定項目欄("4-12", "ひどい物忘れ", argデータ_認定調査.K4_12_ひどい物忘れ, 3),
             New mガイドライン_印刷.cPrint要介護認定項目欄("4-13", "独り言や独り笑い", argデータ_認定調査.K4_13_独り言独り笑い, 3),
             New mガイドライン_印刷.cPrint要介護認定項目欄("4-14", "自分勝手な行動", argデータ_認定調査.K4_14_自分勝手に行動する, 3),
             New mガイドライン_印刷.cPrint要介護認定項目欄("4-15", "話がまとまらない、会話にならない", argデータ_認定調査.K4_15_話がまとまらない, 3),
             New mガイドライン_印刷.cPrint要介護認定項目欄("4-16", "幻視・幻聴", Me.N4_16_幻視幻聴, 3),
             New mガイドライン_印刷.cPrint要介護認定項目欄("4-17", "暴言・暴力", Me.N4_17_暴言暴行, 3),
             New mガイドライン_印刷.cPrint要介護認定項目欄("4-18", "目的なく動き回る", Me.N4_18_徘徊, 3),
             New mガイドライン_印刷.cPrint要介護認定項目欄("4-19", "火の始末・管理", Me.N4_19_火の始末, 3),
             New mガイドライン_印刷.cPrint要介護認定項目欄("4-20", "不潔行為", Me.N4_20_不潔行為, 3),
             New mガイドライン_印刷.cPrint要介護認定項目欄("4-21", "異食行動", Me.N4_21_異食行動, 3)
            }
            pdCell = CType(pdCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下), c印刷_Cell)
            With pdCell
                .Text1 = "●6-④精神・行動障害"
                .top = s_row + 50
            End With
            mガイドライン_印刷.Printガイドライン要介護認定項目欄(
             pdList, pdCell, kCells1, 70, 460, 120, 6, 0)


            pdCell = CType(baseCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下), c印刷_Cell)
            With pdCell
                .Fontsize = 8
                .NoFrame = False
                .left = CType(.left + 760, Integer)
                .height = 600
                .width = 60
            End With
            topCell = pdCell
            pdCell.Cell縦書き(pdList, "家族等からの情報と観察", 100, 30, 8, pdCell.FontName)
            pdCell = pdCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右)
            pdCell.width = 1000

            kCells = m印刷処理.MakeSentence(Me.家族からの情報と観察, 32, vbCrLf, False)
            ReDim Preserve kCells(15)
            For i As Integer = 1 To 15
                If (i = 1) Then
                    baseCell = pdCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.なし)
                    baseCell.top = CType(baseCell.top + 10, Integer)
                Else
                    baseCell = baseCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
                End If
                With baseCell
                    .NoFrame = True
                    .Text1 = kCells(i)
                    .height = 40
                End With
            Next

            pdCell = topCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
            With pdCell
                .top = CType(.top + 20, Integer)
                .height = 350
            End With
            topCell = pdCell
            pdCell.Cell縦書き(pdList, "援助の現状", 100, 30, 8, pdCell.FontName)
            For j As Integer = 1 To 2
                pdCell = CType(pdCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右), c印刷_Cell)
                pdCell.width = 500
                If j = 1 Then
                    kCells = m印刷処理.MakeSentence(Me.援助の現状_家族, 16, vbCrLf, False)
                Else
                    kCells = m印刷処理.MakeSentence(Me.援助の現状_サービス, 16, vbCrLf, False)
                End If

                ReDim Preserve kCells(10)
                For i As Integer = 0 To 7
                    If i = 0 Then
                        baseCell = pdCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.なし)
                        baseCell.top = CType(baseCell.top + 10, Integer)
                    Else
                        baseCell = baseCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
                    End If
                    With baseCell
                        .NoFrame = True
                        If i = 0 Then
                            If j = 1 Then
                                .Text1 = "（家族）"
                            Else
                                .Text1 = "（サービス）"
                            End If
                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                        Else
                            .Text1 = kCells(i)
                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                        End If

                        .height = 40
                    End With
                Next
            Next


            pdCell = topCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
            With pdCell
                .top = CType(.top + 20, Integer)
                .height = 350
            End With
            topCell = pdCell
            frameCell = pdCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.なし)
            With frameCell
                .FrameBold = 5
                .width = CType(.width + 1000, Integer)
            End With
            pdCell.Cell縦書き(pdList, "援助の希望 本人", 50, 30, 8, pdCell.FontName)
            pdCell = CType(pdCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右), c印刷_Cell)
            pdCell.width = 1000
            kCells = m印刷処理.MakeSentence(Me.援助の希望_本人, 32, vbCrLf, False)
            ReDim Preserve kCells(8)
            For i As Integer = 1 To 8
                If (i = 1) Then
                    baseCell = pdCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.なし)
                    baseCell.top = CType(baseCell.top + 10, Integer)
                Else
                    baseCell = baseCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
                End If
                With baseCell
                    .NoFrame = True
                    .Text1 = kCells(i)
                    .height = 40
                End With
            Next

            pdCell = topCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
            With pdCell
                .top = CType(.top + 20, Integer)
                .height = 170
            End With
            topCell = pdCell
            pdCell.Cell縦書き(pdList, "援助の希望", 10, 30, 8, pdCell.FontName)
            pdCell = pdCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右)
            pdCell.width = 1000
            kCells = m印刷処理.MakeSentence(Me.援助の希望_家族, 32, vbCrLf, False)
            ReDim Preserve kCells(4)
            For i As Integer = 1 To 4
                If (i = 1) Then
                    baseCell = pdCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.なし)
                    baseCell.top = CType(baseCell.top + 10, Integer)
                Else
                    baseCell = baseCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
                End If
                With baseCell
                    .NoFrame = True
                    .Text1 = kCells(i)
                    .height = 40
                End With
            Next

            pdCell = topCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
            With pdCell
                .top = CType(.top + 20, Integer)
                .height = 350
            End With
            topCell = pdCell
            frameCell = pdCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.なし)
            With frameCell
                .FrameBold = 5
                .width = CType(.width + 1000, Integer)
            End With
            pdCell.Cell縦書き(pdList, "援助の計画", 80, 30, 8, pdCell.FontName)
            pdCell = CType(pdCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右), c印刷_Cell)
            pdCell.width = 1000
            kCells = m印刷処理.MakeSentence(Me.援助の計画, 32, vbCrLf, False)
            ReDim Preserve kCells(8)
            For i As Integer = 1 To 8
                If (i = 1) Then
                    baseCell = pdCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.なし)
                    baseCell.top = CType(baseCell.top + 10, Integer)
                Else
                    baseCell = baseCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
                End If
                With baseCell
                    .NoFrame = True
                    .Text1 = kCells(i)
                    .height = 40
                End With
            Next

            pdCell = CType(topCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下), c印刷_Cell)
            With pdCell
                .top = CType(.top + 20, Integer)
                .NoFrame = True
            End With

            mガイドライン_印刷.Printガイドライン特記(pdList, pdCell, .特記_認知精神行動, 5, 34, 240, 1060, 0)

            m印刷処理.PrintDataListOfList.Add(pdList)

        End With
    End Sub

#End Region

End Class
