Imports FCLib

''' <summary>
''' A certification survey (認定調査票) of a client, T_利用者情報_認定調査票: one row per survey,
''' numbered per client by 作成番号. The K* fields hold the answers of the basic survey items: the
''' multi-choice items 1-1 and 1-2 one Boolean per option, the others the chosen option number as
''' text ("" when unanswered). The guideline assessment prints them beside its own sections.
''' </summary>
Public Class cデータ_利用者情報_認定調査票
    Inherits cデータ_基本

    Public Const TBL_NAME As String = "T_利用者情報_認定調査票"

    Public FK_利用者 As String
    Public 作成番号 As Integer
    Public P11_実施日時 As Date

    '第1群 身体機能・起居動作
    Public K1_1_麻痺_1_ない As Boolean
    Public K1_1_麻痺_2_左上肢 As Boolean
    Public K1_1_麻痺_3_右上肢 As Boolean
    Public K1_1_麻痺_4_左下肢 As Boolean
    Public K1_1_麻痺_5_右下肢 As Boolean
    Public K1_1_麻痺_6_その他 As Boolean
    Public K1_2_拘縮_1_ない As Boolean
    Public K1_2_拘縮_2_肩関節 As Boolean
    Public K1_2_拘縮_3_股関節 As Boolean
    Public K1_2_拘縮_4_膝関節 As Boolean
    Public K1_2_拘縮_5_その他 As Boolean
    Public K1_3_寝返り As String
    Public K1_4_起きあがり As String
    Public K1_5_座位保持 As String
    Public K1_6_両足での立位 As String
    Public K1_7_歩行 As String
    Public K1_8_立ち上がり As String
    Public K1_9_片足での立位 As String
    Public K1_10_洗身 As String
    Public K1_11_つめ切り As String
    Public K1_12_視力 As String
    Public K1_13_聴力 As String

    '第2群 生活機能
    Public K2_1_移乗 As String
    Public K2_2_移動 As String
    Public K2_3_えん下 As String
    Public K2_4_食事摂取 As String
    Public K2_5_排尿 As String
    Public K2_6_排便 As String
    Public K2_7_口腔清潔 As String
    Public K2_8_洗顔 As String
    Public K2_9_整髪 As String
    Public K2_10_上衣の着脱 As String
    Public K2_11_ズボン等の着脱 As String
    Public K2_12_外出頻度 As String

    '第3群 認知機能
    Public K3_1_意思の伝達 As String
    Public K3_2_毎日の日課を理解 As String
    Public K3_3_生年月日をいう As String
    Public K3_4_短期記憶 As String
    Public K3_5_自分の名前を言う As String
    Public K3_6_今の季節を理解 As String
    Public K3_7_場所の理解 As String
    Public K3_8_徘徊 As String
    Public K3_9_外出して戻れない As String

    '第4群 精神・行動障害
    Public K4_1_被害的 As String
    Public K4_2_作話 As String
    Public K4_3_感情が不安定 As String
    Public K4_4_昼夜逆転 As String
    Public K4_5_同じ話をする As String
    Public K4_6_大声を出す As String
    Public K4_7_介護に抵抗 As String
    Public K4_8_落ち着きなし As String
    Public K4_9_一人で出たがる As String
    Public K4_10_収集癖 As String
    Public K4_11_物や衣類を壊す As String
    Public K4_12_ひどい物忘れ As String
    Public K4_13_独り言独り笑い As String
    Public K4_14_自分勝手に行動する As String
    Public K4_15_話がまとまらない As String

    '第5群 社会生活への適応
    Public K5_1_薬の内服 As String
    Public K5_2_金銭の管理 As String
    Public K5_3_日常の意思決定 As String
    Public K5_4_集団への不適応 As String
    Public K5_5_買い物 As String
    Public K5_6_簡単な調理 As String

    '第6群 特別な医療(受けている処置に印)
    Public K6_1_点滴の管理 As Boolean
    Public K6_2_中心静脈栄養 As Boolean
    Public K6_3_透析 As Boolean
    Public K6_4_ストーマの処置 As Boolean
    Public K6_5_酸素療法 As Boolean
    Public K6_6_レスピレーター As Boolean
    Public K6_7_気管切開の処置 As Boolean
    Public K6_8_疼痛の介護 As Boolean
    Public K6_9_経管栄養 As Boolean
    Public K6_10_モニター測定 As Boolean
    Public K6_11_じょくそうの処置 As Boolean
    Public K6_12_カテーテル As Boolean

    Public Sub New()
        Me.New(Nothing, TBL_NAME)
    End Sub
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        ' Untagged: the screen sets them (Click_新規ボタン, InvokeScreen2Data).
        ModifyList("FK_利用者")
        ModifyList("作成番号")
    End Sub

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' Prints the survey as one or more pages added to arg印刷データ: a heading with the client and
    ''' the survey date, then one row per item, "1-3 寝返り" and its answer. A multi-choice item
    ''' (1-1, 1-2) prints the numbers of its ticked options, e.g. "25".
    ''' </summary>
    Public Overloads Sub PrintData(ByVal arg印刷データ As List(Of List(Of c印刷_Cell)))
        Const rowHeight As Integer = 60
        Const pageTop As Integer = 250
        Const rowsPerPage As Integer = 40
        Dim width As Integer = m印刷処理.PrintableSize.Width

        '項目と回答の一覧(複数選択の項目は選択肢番号をつなげる)
        Dim rows As New List(Of String())
        Dim multi As New Dictionary(Of String, String)
        For Each fi In Me.GetType.GetFields()
            Dim parts = fi.Name.Split("_"c)
            If Not fi.Name.StartsWith("K") OrElse parts.Length < 3 Then Continue For
            Dim no As String = Mid(parts(0), 2) & "-" & parts(1)
            If fi.FieldType Is GetType(Boolean) Then
                If Not multi.ContainsKey(no) Then
                    multi(no) = ""
                    rows.Add(New String() {no, parts(2), ""})
                End If
                If CBool(fi.GetValue(Me)) Then multi(no) &= If(parts.Length > 3, parts(3), "○")
            Else
                rows.Add(New String() {no, String.Join("", parts, 2, parts.Length - 2), fc.s文字関係.Null2String(fi.GetValue(Me))})
            End If
        Next
        For Each r In rows
            If multi.ContainsKey(r(0)) Then r(2) = multi(r(0))
        Next

        Dim 氏名 As String = ""
        If "" <> FK_利用者 Then 氏名 = mCashManager.Get利用者情報(FK_利用者).simei
        Dim 実施日 As String = ""
        If Not mAdo.isNullDate(P11_実施日時) Then 実施日 = fc.d日付関係.和暦YMD(P11_実施日時)

        Dim page As List(Of c印刷_Cell) = Nothing
        Dim top As Integer = 0
        For i As Integer = 0 To rows.Count - 1
            If i Mod rowsPerPage = 0 Then
                page = New List(Of c印刷_Cell)
                arg印刷データ.Add(page)
                page.Add(NewCell("認定調査票", 0, 50, width, 80, 16, True))
                page.Add(NewCell(String.Format("利用者：{0}　　実施日：{1}　　作成番号：{2}", 氏名, 実施日, 作成番号), 0, 150, width, 60, 11, True))
                top = pageTop
            End If
            page.Add(NewCell(rows(i)(0), 0, top, 200, rowHeight, 10, False))
            page.Add(NewCell(rows(i)(1), 200, top, width - 600, rowHeight, 10, False))
            page.Add(NewCell(rows(i)(2), width - 400, top, 400, rowHeight, 10, False))
            top += rowHeight
        Next
    End Sub

    Private Shared Function NewCell(text As String, left As Integer, top As Integer, width As Integer, height As Integer, size As Integer, noFrame As Boolean) As c印刷_Cell
        Dim cell As New c印刷_Cell
        With cell
            .Text1 = text
            .Fontsize = size
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央寄せ
            .NoFrame = noFrame
            .left = left
            .top = top
            .width = width
            .height = height
        End With
        Return cell
    End Function
End Class
