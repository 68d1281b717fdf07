' Holds the row, record and total shapes that cListRecord fills and prints for its billing lists
' and summary sheets. Two record classes implement IComparable, so lists of them can be sorted:
' each builds a string key from its own fields and compares it with the other record's key. Which
' fields form the key depends on PropIni settings, and for c様式7_一覧 also on PropRes.Is包括請求. Because
' those settings are read on every comparison, they must stay fixed while a sort runs, or the
' order can come out inconsistent.
Imports FCLib

Partial Public Class cListRecord
    ''' <summary>
    ''' Is先頭行 and 利用者先頭行 are row flags set by the code that fills these rows. The 特定入所者サービス費 and 医療分
    ''' amounts are Integer, while the other money and unit fields are Long, so they have the
    ''' smaller range.
    ''' </summary>
    Private Structure Type様式2_3_4_一覧
        Public Is先頭行 As Boolean
        Public 利用者先頭行 As Boolean
        Public 公費情報識別グラフ As Integer
        Public 交換情報識別番号 As String
        Public 要介護度 As String
        Public 請求年月 As String
        Public 保険者番号 As String
        Public 被保番号 As String
        Public 氏名 As String
        Public 単位数 As Long
        Public 費用合計 As Long
        Public 利用者負担額 As Long
        Public 保険請求額 As Long
        Public 保険利用者負担額 As Long
        Public 合計_限度額管理単位数_対象外 As Long
        Public 公費請求額 As Long
        Public 公費本人負担額 As Long
        Public 種類 As String
        Public 日数 As Integer
        Public 計画単位数 As Long
        Public 限度内単位数 As Long
        Public 限度外単位数 As Long
        Public 給付単位数 As Long
        Public 公費単位数 As Long
        Public 単価 As Long
        Public 保険給付率 As Integer
        Public 特定入所者サービス費_保険請求額 As Integer
        Public 特定入所者サービス費_利用者負担額 As Integer
        Public 特定入所者サービス費_公費請求額 As Integer
        Public 特定入所者サービス費_公費本人負担額 As Integer
        Public 医療分_保険請求額 As Integer
        Public 医療分_利用者負担額 As Integer
        Public 医療分_公費請求額 As Integer
        Public 医療分_公費本人負担額 As Integer
    End Structure
    Private Structure Type様式6_8_9_一覧
        Public Is先頭行 As Boolean
        Public 請求年月 As String
        Public 保険者番号 As String
        Public 被保険者番号 As String
        Public 氏名 As String
        Public 日数 As Integer
        Public 外泊 As Integer
        Public 単位数 As Long
        Public 単価 As Long
        Public 費用合計 As Long
        Public 利用者負担額 As Long
        Public 保険請求額 As Long
        Public 保険利用者負担額 As Long
        Public 公費請求額 As Long
        Public 公費本人負担額 As Long
        Public 夜間 As String
        Public 初期加算 As String
        Public 訓練 As String
        Public 保険給付率 As Integer
        Public 特定入所者サービス費_保険請求額 As Integer
        Public 特定入所者サービス費_利用者負担額 As Integer
        Public 特定入所者サービス費_公費請求額 As Integer
        Public 特定入所者サービス費_公費本人負担額 As Integer
        Public 医療分_保険請求額 As Integer
        Public 医療分_利用者負担額 As Integer
        Public 医療分_公費請求額 As Integer
        Public 医療分_公費本人負担額 As Integer
    End Structure
    Private Structure Type様式11_一覧
        Public 請求年月 As DateTime
        Public 保険者番号 As String
        Public 被保番号 As String
        Public 氏名 As String
        Public 限度額 As Long
        Public 単位数 As Long
        Public 包括番号 As String
        Public 作成区分 As String
    End Structure
    Private Partial Class pc印刷データクラス
        Implements IComparable

        ''' <summary>
        ''' Anything that is not a pc印刷データクラス throws ArgumentException, and so does Nothing, because
        ''' TypeOf Nothing Is ... is False. With 五十音ソート on, the key is 氏名カナ followed by 交換情報識別番号;
        ''' otherwise it is 保険者番号, 被保険者番号 and 交換情報識別番号 joined with no separator. 交換情報識別番号 sits at
        ''' the end of both keys, so it only breaks ties between records whose leading parts match.
        ''' </summary>
        Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
            If Not (TypeOf obj Is pc印刷データクラス) Then
                Throw New ArgumentException("o must be of type 'MyType'")
            End If
            Dim a As pc印刷データクラス = CType(obj, pc印刷データクラス)
            Dim thisKey As String = ""
            Dim otherKey As String = ""
            If PropIni.Print請求_五十音ソート Then
                thisKey = Me.氏名カナ & Me.交換情報識別番号
                otherKey = a.氏名カナ & a.交換情報識別番号
            Else
                thisKey = Me.保険者番号 & Me.被保険者番号 & Me.交換情報識別番号
                otherKey = a.保険者番号 & a.被保険者番号 & a.交換情報識別番号
            End If

            ' Equal keys return 0, so a sort may leave such records in any relative order.
            If thisKey = otherKey Then
                Return 0
            ElseIf thisKey < otherKey Then
                Return -1
            ElseIf thisKey > otherKey Then
                Return 1
            End If
        End Function
    End Class
    Private Class c様式7_一覧
        Implements IComparable

        ''' <summary>
        ''' Only 保険者番号, 被保番号, 氏名カナ and 包括番号 take part in CompareTo; the other fields are print
        ''' values. 単位数合計 and 保険請求額 are Double here, unlike the Long amounts in the structures.
        ''' </summary>
        Public 保険者番号, 被保番号, 氏名, 氏名カナ, 要介護度, 中山間地域, 支援費区分, _
        初回加算, 特定加算, 医療連携加算, 退院退所加算, 認知症加算, 独居加算, 小規模連携加算, 運営基準減算, 入院時情報連携加算, 緊急時カンファレンス加算, 複合サービス連携加算, ターミナルケア加算 As String

        Public 単位数合計 As Double
        Public 保険請求額 As Double
        Public 届出年月日 As String
        Public 包括名称, 包括番号 As String

        ''' <summary>
        ''' Builds the key from 氏名カナ when 五十音ソート is on, otherwise from 保険者番号 &amp; 被保番号. The 包括番号
        ''' prefix is added only when both 包括 conditions are True.
        ''' </summary>
        Public Function CompareTo(ByVal o As Object) As Integer Implements IComparable.CompareTo
            If Not (TypeOf o Is c様式7_一覧) Then
                Throw New ArgumentException("o must be of type 'MyType'")
            End If
            Dim other As c様式7_一覧 = CType(o, c様式7_一覧)
            Dim v, ov As String
            If PropIni.Print請求_五十音ソート Then
                v = 氏名カナ
                ov = other.氏名カナ
            Else
                v = 保険者番号 & 被保番号
                ov = other.保険者番号 & other.被保番号
            End If
            '********************************************************************************
            '2013年包括化対応 包括請求かつ様式11_1覧-包括単位で印刷の場合、包括単位で並び替え
            '********************************************************************************
            If PropRes.Is包括請求 = True And PropIni.Print請求_様式十一一覧_包括ソート = True Then
                ' Putting 包括番号 first groups records by it before any name or number. For example,
                ' 包括番号 "01" with name key "ア" sorts before 包括番号 "02" with name key "イ" or "ア".
                v = Me.包括番号 & v
                ov = other.包括番号 & ov
            End If
            '********************************************************************************

            If StrComp(v, ov, CompareMethod.Binary) = 0 Then
                Return 0
            ElseIf StrComp(v, ov, CompareMethod.Binary) < 0 Then
                Return -1
            ElseIf StrComp(v, ov, CompareMethod.Binary) > 0 Then
                Return 1
            End If

        End Function
    End Class
    Private Class c様式7_一覧FooterData
        Public 件数 As Integer
        Public 単位数全合計 As Double
        Public 請求金額全合計 As Double
    End Class
    ''' <summary>
    ''' There are 24 count fields, covering 他県分/自県分 × 訪問通所/短期入所 × 新規/修正/取消, each with a 枚数 and a 件数.
    ''' Both 作成 flags start False, and the code that fills the object sets them.
    ''' </summary>
    Public Class c給付管理総括票
        Public 提出年月日 As String
        Public 居宅介護支援事業所番号 As String
        Public 居宅介護支援事業所名 As String
        Public 居宅介護支援事業所連絡先 As String
        Public 他県分_訪問通所_新規分_枚数 As Integer
        Public 他県分_訪問通所_新規分_件数 As Integer
        Public 他県分_訪問通所_修正分_枚数 As Integer
        Public 他県分_訪問通所_修正分_件数 As Integer
        Public 他県分_訪問通所_取消分_枚数 As Integer
        Public 他県分_訪問通所_取消分_件数 As Integer
        Public 他県分_短期入所_新規分_枚数 As Integer
        Public 他県分_短期入所_新規分_件数 As Integer
        Public 他県分_短期入所_修正分_枚数 As Integer
        Public 他県分_短期入所_修正分_件数 As Integer
        Public 他県分_短期入所_取消分_枚数 As Integer
        Public 他県分_短期入所_取消分_件数 As Integer
        Public 自県分_訪問通所_新規分_枚数 As Integer
        Public 自県分_訪問通所_新規分_件数 As Integer
        Public 自県分_訪問通所_修正分_枚数 As Integer
        Public 自県分_訪問通所_修正分_件数 As Integer
        Public 自県分_訪問通所_取消分_枚数 As Integer
        Public 自県分_訪問通所_取消分_件数 As Integer
        Public 自県分_短期入所_新規分_枚数 As Integer
        Public 自県分_短期入所_新規分_件数 As Integer
        Public 自県分_短期入所_修正分_枚数 As Integer
        Public 自県分_短期入所_修正分_件数 As Integer
        Public 自県分_短期入所_取消分_枚数 As Integer
        Public 自県分_短期入所_取消分_件数 As Integer
        Public Is居宅介護支援事業所作成 As Boolean = False
        Public Is介護予防支援事業所作成 As Boolean = False
    End Class
    Private Class c緊急時療養病名
        Public 番号, 傷病名, 治療開始年月日 As String
    End Class
    Private Class c印刷用_軽減額データ
        ''' <summary>
        ''' c軽減額 is created together with each instance, so it is not Nothing unless something
        ''' reassigns it.
        ''' </summary>
        Public c軽減額 As New cRecord
        Public 印刷用_サービス種類コード As String
        Public 印刷用_サービス名称 As String
    End Class
    Private Class c特定治療など
        Public pCell As c印刷_Cell
        Public text As String
        ''' <summary>
        ''' Stores the given cell reference and text as they are, pairing a print cell with the text
        ''' to place in it.
        ''' </summary>
        Public Sub New(ByVal pCell As c印刷_Cell, ByVal text As String)
            Me.pCell = pCell
            Me.text = text
        End Sub
    End Class
    ''' <summary>
    ''' Unlike the other row structures, this one is Public, so code outside cListRecord can use it.
    ''' 請求年月 and 届出年月日 are held as DateTime rather than strings.
    ''' </summary>
    Public Structure Type様式7_旧_一覧
        Public 請求年月 As DateTime
        Public 保険者番号 As String
        Public 被保番号 As String
        Public 氏名 As String
        Public 氏名カナ As String
        Public 初回加算 As String
        Public 介護支援費 As String
        Public 運営減算 As String
        Public 集中減算 As String
        Public 保険請求額 As Long
        Public 届出年月日 As DateTime
        Public 包括名称 As String
        Public 包括番号 As String
    End Structure

End Class
