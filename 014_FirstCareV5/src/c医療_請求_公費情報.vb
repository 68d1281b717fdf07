' Written from its callers (the medical public-expense screen, cCashRiyosya.GetKohiInf_IryoN, the care public-expense screen, cデータ_利用者_医療保険_公費) and the 公費法別 enum of the medical claim screen.
' The built-in table follows the public scheme: the 法別番号 of the national public-expense medical schemes (公費負担医療) and
' their order of application in the statement-writing rules (法別番号及び制度の略称表), restricted to the schemes the enum names.
' KohiIryoDataAfter201501 covers claims from 2015/01 (難病法 54 in force from 2015/01/01); KohiIryoDataBefore201501 covers earlier ones (no 54).
' 給付率 100 for every entry: the scheme pays what is left after the insurance (up to the holder's own monthly share, stored per person).
' 優先区分 "公費" for the schemes paid by the state ahead of the insurance (13, 14, 18, 30), "医療保険" for the others.
Option Strict Off
Option Explicit On

Public Class c医療_請求_公費情報

    Public 法別番号 As String = ""
    Public 名称 As String = ""
    Public 給付率 As Integer
    Public 優先区分 As String = ""   ' "公費" or "医療保険"
    Public 優先度 As Integer          ' 1 = applied first

    Public Sub New()
    End Sub

    Public Sub New(ByVal i法別番号 As String, ByVal i名称 As String, ByVal i給付率 As Integer, ByVal i優先区分 As String, ByVal i優先度 As Integer)
        法別番号 = i法別番号
        名称 = i名称
        給付率 = i給付率
        優先区分 = i優先区分
        優先度 = i優先度
    End Sub

    Public Const 優先区分_公費 As String = "公費"
    Public Const 優先区分_医療保険 As String = "医療保険"

    ''' <summary>難病法（特定医療 法別番号54）の施行日</summary>
    Public Shared ReadOnly 難病法公費_施行日 As Date = New Date(2015, 1, 1)

    ' The position in the array is the screen's radio button number minus one, and 名称 carries that number.
    Public Shared ReadOnly KohiIryoDataAfter201501 As c医療_請求_公費情報() = New c医療_請求_公費情報() {
        New c医療_請求_公費情報("13", "1.戦傷病者 療養給付", 100, 優先区分_公費, 1),
        New c医療_請求_公費情報("14", "2.戦傷病者 更生医療", 100, 優先区分_公費, 2),
        New c医療_請求_公費情報("18", "3.原爆 認定疾病", 100, 優先区分_公費, 3),
        New c医療_請求_公費情報("30", "4.医療観察法", 100, 優先区分_公費, 4),
        New c医療_請求_公費情報("11", "5.結核 入院", 100, 優先区分_医療保険, 5),
        New c医療_請求_公費情報("21", "6.精神通院医療", 100, 優先区分_医療保険, 6),
        New c医療_請求_公費情報("15", "7.更生医療", 100, 優先区分_医療保険, 7),
        New c医療_請求_公費情報("16", "8.育成医療", 100, 優先区分_医療保険, 8),
        New c医療_請求_公費情報("24", "9.療養介護医療", 100, 優先区分_医療保険, 9),
        New c医療_請求_公費情報("19", "10.原爆 一般疾病", 100, 優先区分_医療保険, 10),
        New c医療_請求_公費情報("54", "11.難病法 特定医療", 100, 優先区分_医療保険, 11),
        New c医療_請求_公費情報("51", "12.特定疾患治療", 100, 優先区分_医療保険, 12),
        New c医療_請求_公費情報("52", "13.小児慢性特定疾病", 100, 優先区分_医療保険, 13),
        New c医療_請求_公費情報("38", "14.肝炎治療", 100, 優先区分_医療保険, 14),
        New c医療_請求_公費情報("53", "15.児童福祉法措置", 100, 優先区分_医療保険, 15),
        New c医療_請求_公費情報("66", "16.石綿健康被害", 100, 優先区分_医療保険, 16),
        New c医療_請求_公費情報("25", "17.中国残留邦人等", 100, 優先区分_医療保険, 17),
        New c医療_請求_公費情報("12", "18.生活保護", 100, 優先区分_医療保険, 18)}

    ' Before 2015/01 there was no 54; the others keep their names and order.
    Public Shared ReadOnly KohiIryoDataBefore201501 As c医療_請求_公費情報() = MakeBefore201501()

    ''' <summary>The table in use: After201501, swapped for Before201501 while months before 2015/01 are ranked.</summary>
    Public Shared KohiIryoData As c医療_請求_公費情報() = KohiIryoDataAfter201501

    Private Shared Function MakeBefore201501() As c医療_請求_公費情報()
        Dim list As New List(Of c医療_請求_公費情報)
        For Each d As c医療_請求_公費情報 In KohiIryoDataAfter201501
            If d.法別番号 = "54" Then Continue For
            list.Add(New c医療_請求_公費情報(d.法別番号, d.名称, d.給付率, d.優先区分, list.Count + 1))
        Next
        Return list.ToArray()
    End Function

    ''' <summary>
    ''' Two subsidy names are the same when they match after the leading "N." number and spaces are taken off
    ''' (the number is the entry's place on the screen and moved when entries were added).
    ''' </summary>
    Public Shared Function is公費の名称が同一(ByVal 名称1 As String, ByVal 名称2 As String) As Boolean
        Return 名称の本体(名称1) = 名称の本体(名称2)
    End Function

    Private Shared Function 名称の本体(ByVal s As String) As String
        If s Is Nothing Then Return ""
        s = StrConv(s, VbStrConv.Narrow).Replace(" ", "")
        Dim i As Integer = 0
        While i < s.Length AndAlso Char.IsDigit(s(i))
            i += 1
        End While
        If 0 < i AndAlso i < s.Length AndAlso s(i) = "."c Then s = s.Substring(i + 1)
        Return s
    End Function

    ''' <summary>A built-in entry with this 法別番号, 給付率 and name (and 優先区分, when one is given).</summary>
    Public Shared Function Isデフォルト公費(ByVal 制度 As String, ByVal 給付率 As Integer, ByVal 制度名称 As String, Optional ByVal 優先_公費or医療保険 As String = "") As Boolean
        Return findデフォルト公費(制度, 給付率, 制度名称, 優先_公費or医療保険) IsNot Nothing
    End Function
    Public Shared Function Isデフォルト公費(ByVal data As cデータ_利用者_医療保険_公費) As Boolean
        If data Is Nothing Then Return False
        Return Isデフォルト公費(data.制度, data.給付率, data.制度名称, data.優先_公費or医療保険)
    End Function

    Private Shared Function findデフォルト公費(ByVal 制度 As String, ByVal 給付率 As Integer, ByVal 制度名称 As String, ByVal 優先_公費or医療保険 As String) As c医療_請求_公費情報
        For Each d As c医療_請求_公費情報 In KohiIryoData
            If d.法別番号 = 制度 AndAlso d.給付率 = 給付率 AndAlso is公費の名称が同一(制度名称, d.名称) Then
                If "" = 優先_公費or医療保険 OrElse 優先_公費or医療保険 = d.優先区分 Then Return d
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>A built-in entry has this 法別番号.</summary>
    Public Shared Function Isデフォルト公費と同じ法別番号(ByVal 制度 As String) As Boolean
        Return findデフォルト公費_法別番号(制度) IsNot Nothing
    End Function

    Private Shared Function findデフォルト公費_法別番号(ByVal 制度 As String) As c医療_請求_公費情報
        For Each d As c医療_請求_公費情報 In KohiIryoData
            If d.法別番号 = 制度 Then Return d
        Next
        Return Nothing
    End Function

    ''' <summary>The 優先度 of the built-in entry with this 法別番号; 0 when there is none.</summary>
    Public Shared Function f_Getデフォルト公費の優先順位(ByVal 制度 As String) As Integer
        Dim d As c医療_請求_公費情報 = findデフォルト公費_法別番号(制度)
        If d Is Nothing Then Return 0
        Return d.優先度
    End Function

    ''' <summary>
    ''' The 優先区分 of the built-in entry for a record that has none stored: the entry with the same number, rate and
    ''' name, else the first with the same number; "医療保険" (insurance first, the general rule) for any other number.
    ''' </summary>
    Public Shared Function findデフォルト公費の優先区別(ByVal 制度 As String, ByVal 給付率 As Integer, ByVal 制度名称 As String) As String
        Dim d As c医療_請求_公費情報 = findデフォルト公費(制度, 給付率, 制度名称, "")
        If d Is Nothing Then d = findデフォルト公費_法別番号(制度)
        If d Is Nothing Then Return 優先区分_医療保険
        Return d.優先区分
    End Function

    ''' <summary>
    ''' True (after telling the user) when a 難病法 subsidy (法別番号 54) starts before the law came into force.
    ''' </summary>
    Public Shared Function is有効期間開始before難病法公費_施行日(ByVal 制度 As String, ByVal 有効期間_開始 As Date) As Boolean
        If "54" <> Mid(制度, 1, 2) Then Return False
        If isNullDate(有効期間_開始) OrElse 難病法公費_施行日 <= 有効期間_開始 Then Return False
        MsgBox("「難病法」公費の開始日には 『" & fc.d日付関係.和暦YMD(難病法公費_施行日) & "』 以降を指定してください。")
        Return True
    End Function

End Class
