' The layout form of the user list, written from cNew印刷_利用者一覧, which fills it through My印刷用紙1's events: header values h0 (title), h1 (page), h2 (print date); 16 row values d0 to d15 (No., insurer, insured number, name, kana, sex, 山, dementia, 独, birth date, age, longevity, care level, expiry, staff, cost-limit stage); d99 a rule moved under each row; f0 the user count.
Public Class rep印刷_利用者一覧
    Inherits System.Windows.Forms.Form

    Friend WithEvents My印刷用紙1 As My印刷用紙

    Private Const 行高 As Integer = 50
    Private Const 明細Top As Integer = 200

    Public Sub New()
        My印刷用紙1 = New My印刷用紙()
        Me.SuspendLayout()
        With My印刷用紙1
            .Name = "My印刷用紙1"
            ._印刷_方向 = FCLib.en.印刷_方向.横
            ._印刷_明細行_行数 = 30
            .Location = New System.Drawing.Point(0, 0)
            .Size = New System.Drawing.Size(2800, 1950)
        End With

        ' Page header: title, page number, print date.
        AddCell("h0", "", 50, 40, 1500, 70, My印刷_Cell.enumフォントサイズ.極々大, My印刷_Cell.enum印刷Cell_タイプ.枠なし, FCLib.en.印刷セル_テキスト印刷位置.よこ_左で)
        AddCell("h1", "", 1250, 1860, 300, 50, My印刷_Cell.enumフォントサイズ.デフォルトis9, My印刷_Cell.enum印刷Cell_タイプ.枠なし, FCLib.en.印刷セル_テキスト印刷位置.中央で)
        AddCell("h2", "", 2250, 60, 500, 50, My印刷_Cell.enumフォントサイズ.デフォルトis9, My印刷_Cell.enum印刷Cell_タイプ.枠なし, FCLib.en.印刷セル_テキスト印刷位置.よこ_右で)

        ' Column headings (fixed text, printed on every page) and the row cells below them.
        Dim 見出し As String() = {"No.", "保険者番号", "被保険者番号", "氏名", "フリガナ", "性別", "山", "認知症", "独", "生年月日", "年齢", "長寿", "要介護度", "有効期限", "担当者", "段階"}
        Dim 幅 As Integer() = {80, 150, 180, 260, 260, 60, 50, 100, 50, 220, 70, 170, 150, 300, 240, 140}
        Dim x As Integer = 50
        For i As Integer = 0 To 見出し.Length - 1
            Dim hc As My印刷_Cell = AddCell(Nothing, 見出し(i), x, 明細Top - 行高, 幅(i), 行高, My印刷_Cell.enumフォントサイズ.小, My印刷_Cell.enum印刷Cell_タイプ.枠あり_細線, FCLib.en.印刷セル_テキスト印刷位置.中央で)
            hc._Is文字列_固定 = True
            hc._背景色 = System.Drawing.Color.FromArgb(230, 230, 230)
            AddCell("d" & i, "", x, 明細Top, 幅(i), 行高, My印刷_Cell.enumフォントサイズ.小, My印刷_Cell.enum印刷Cell_タイプ.枠あり_極細,
                    If(i = 0 OrElse i = 10, FCLib.en.印刷セル_テキスト印刷位置.よこ_右で, FCLib.en.印刷セル_テキスト印刷位置.よこ_左で))
            x += 幅(i)
        Next
        ' The rule under the last row (moved to the next row's top after each row).
        Dim rule As My印刷_Cell = AddCell("d99", "", 50, 明細Top + 行高, x - 50, 0, My印刷_Cell.enumフォントサイズ.小, My印刷_Cell.enum印刷Cell_タイプ.直線_よこ_細線, FCLib.en.印刷セル_テキスト印刷位置.よこ_左で)
        rule._Is文字列_固定 = True

        ' Footer: the number of users.
        AddCell("f0", "", x - 300, 明細Top + 行高 * 31, 300, 行高, My印刷_Cell.enumフォントサイズ.デフォルトis9, My印刷_Cell.enum印刷Cell_タイプ.枠なし, FCLib.en.印刷セル_テキスト印刷位置.よこ_右で)

        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(My印刷用紙1)
        Me.Name = "rep印刷_利用者一覧"
        Me.Text = "利用者一覧"
        Me.ResumeLayout(False)
    End Sub

    Private Function AddCell(ByVal tag As String, ByVal text As String, ByVal left As Integer, ByVal top As Integer, ByVal width As Integer, ByVal height As Integer,
                             ByVal size As My印刷_Cell.enumフォントサイズ, ByVal kind As My印刷_Cell.enum印刷Cell_タイプ, ByVal alignH As FCLib.en.印刷セル_テキスト印刷位置) As My印刷_Cell
        Dim c As New My印刷_Cell()
        c.Name = "My印刷_Cell" & (My印刷用紙1.Controls.Count + 1).ToString
        c.Tag = tag
        c.Location = New System.Drawing.Point(left, top)
        c.Size = New System.Drawing.Size(width, height)
        c._文字列1 = text
        c._フォントサイズ = size
        c.__印刷Cell_タイプ = kind
        c._文字列の左右マージン調整 = alignH
        ' Controls(0) is the front; My印刷用紙 walks them backwards, so adding at the front keeps
        ' the cells in the order they are made here.
        My印刷用紙1.Controls.Add(c)
        My印刷用紙1.Controls.SetChildIndex(c, 0)
        Return c
    End Function

End Class
