''' <summary>
''' The coded values the billing lines (c介護保険_XX) read and write: 減算区分 "1.なし"/"2.定超"/"3.人欠", 訪問看護の資格者区分
''' "00.正看護師"/"01.准看護師"/"02.理学/作業療法士 又は 言語聴覚士", and the 小規模多機能 service kinds by number.
''' </summary>
Partial Public Class cVal
    Public Shared ReadOnly Property _2定超 As String = "2.定超"
    Public Shared ReadOnly Property _3人欠 As String = "3.人欠"
    Public Shared ReadOnly Property _00正看護師 As String = "00.正看護師"
    Public Shared ReadOnly Property _01准看護師 As String = "01.准看護師"
    Public Shared ReadOnly Property _02理学療法士 As String = "02.理学/作業療法士 又は 言語聴覚士"

    ''' <summary>減算区分が定員超過か人員欠如（なし・空以外）か。</summary>
    Public Shared Function Isあり_減算区分(ByVal value As String) As Boolean
        Return Not Isなし(value)
    End Function
    ''' <summary>減算区分の値を「1.なし」「2.定超」「3.人欠」にそろえる（空はなし）。</summary>
    Public Shared Function Toなし_定超_人欠(ByVal value As String) As String
        If InStr(value, "超") > 0 OrElse Mid(value, 1, 1) = "2" Then Return _2定超
        If InStr(value, "欠") > 0 OrElse Mid(value, 1, 1) = "3" Then Return _3人欠
        Return _1なし
    End Function

    ''' <summary>資格者区分の番号（0～2）からその値。</summary>
    Public Shared Function To_00正看護師_or_01准看護師_or_02理学療法士(ByVal value As Integer) As String
        Select Case value
            Case 1 : Return _01准看護師
            Case 2 : Return _02理学療法士
            Case Else : Return _00正看護師
        End Select
    End Function
    Public Shared Function Is資格者区分_01准看護師(ByVal value As String) As Boolean
        Return Mid(value, 1, 2) = "01"
    End Function

    ''' <summary>小規模多機能のサービス種別の番号（対象_7X_小規模多機能_サービス種別の先頭の数字）。</summary>
    Public Enum e小規模サービス種別
        訪問 = en.小規模多機能サービス種別.訪問
        通所 = en.小規模多機能サービス種別.通所
        宿泊 = en.小規模多機能サービス種別.宿泊
        初期加算 = en.小規模多機能サービス種別.初期加算
        看取り = en.小規模多機能サービス種別.看取り
    End Enum
End Class
