Imports FCLib

Friend Module mComSub

    ''' <summary>
    ''' Panel, GroupBox, TabControl and TableLayoutPanel are descended into but never added. TabPage
    ''' derives from Panel, so tab contents are reached. ListView is never added.
    ''' </summary>
    Function GetChildControlsList(parent As Control, Optional isSetTagOnly As Boolean = True) As ArrayList
        Dim resultArray As New ArrayList
        For Each c As Control In parent.Controls
            If TypeOf c Is Panel OrElse TypeOf c Is GroupBox OrElse TypeOf c Is TabControl OrElse TypeOf c Is TableLayoutPanel Then
                '再帰処理
                resultArray.AddRange(GetChildControlsList(c))
                Continue For
            Else
                If isSetTagOnly Then
                    If c.Tag IsNot Nothing Then
                        If TypeOf c Is ListView Then
                            Continue For
                        End If
                        resultArray.Add(c)
                    End If
                Else
                    If TypeOf c Is ListView Then
                        Continue For
                    End If
                    resultArray.Add(c)
                End If
            End If
        Next
        Return resultArray
    End Function
    ''' <summary>
    ''' yomiIndex 2 to 11 select the rows ｱ to ﾜ of half-width katakana. Any other index returns
    ''' True. An empty kanaYomi also passes, because InStr with an empty search string returns 1. ｶﾞ
    ''' passes for 3 because its first character is ｶ.
    ''' </summary>
    Function IsKanaYomi(yomiIndex As Integer, kanaYomi As String) As Boolean
        Dim ok As Boolean = True
        If yomiIndex = 2 Then
            If InStr("ｱｲｳｴｵ", Mid(kanaYomi, 1, 1)) = 0 Then ok = False
        ElseIf yomiIndex = 3 Then
            If InStr("ｶｷｸｹｺ", Mid(kanaYomi, 1, 1)) = 0 Then ok = False
        ElseIf yomiIndex = 4 Then
            If InStr("ｻｼｽｾｿ", Mid(kanaYomi, 1, 1)) = 0 Then ok = False
        ElseIf yomiIndex = 5 Then
            If InStr("ﾀﾁﾂﾃﾄ", Mid(kanaYomi, 1, 1)) = 0 Then ok = False
        ElseIf yomiIndex = 6 Then
            If InStr("ﾅﾆﾇﾈﾉ", Mid(kanaYomi, 1, 1)) = 0 Then ok = False
        ElseIf yomiIndex = 7 Then
            If InStr("ﾊﾋﾌﾍﾎ", Mid(kanaYomi, 1, 1)) = 0 Then ok = False
        ElseIf yomiIndex = 8 Then
            If InStr("ﾏﾐﾑﾒﾓ", Mid(kanaYomi, 1, 1)) = 0 Then ok = False
        ElseIf yomiIndex = 9 Then
            If InStr("ﾔﾕﾖ", Mid(kanaYomi, 1, 1)) = 0 Then ok = False
        ElseIf yomiIndex = 10 Then
            If InStr("ﾗﾘﾙﾚﾛ", Mid(kanaYomi, 1, 1)) = 0 Then ok = False
        ElseIf yomiIndex = 11 Then
            If InStr("ﾜｦ", Mid(kanaYomi, 1, 1)) = 0 Then ok = False
        End If
        Return ok
    End Function
    ''' <summary>
    ''' Light green by default. White when there is no office number or it equals either of the two
    ''' given numbers.
    ''' </summary>
    Function Get_居宅介護支援_Color(jigyosyoNo As String, Jigyosyo43 As String, jigyosyo46 As String) As Color
        Dim c As Color = Color.FromArgb(224, 249, 219)
        If jigyosyoNo = "" Then
            c = Color.White '未提供
        ElseIf jigyosyoNo = Jigyosyo43 Then
            c = Color.White
        ElseIf jigyosyoNo = jigyosyo46 Then
            c = Color.White
        End If
        Return c
    End Function


    ''' <summary>
    ''' Drops only the listed characters. Every other character, including spaces, is kept.
    ''' </summary>
    Function TrimCharForFileName(s As String) As String
        Dim ss As String = ""
        For i As Integer = 1 To Len(s)
            Select Case Mid(s, i, 1)
                Case "\"
                Case ":"
                Case "/"
                Case "*"
                Case "?"
                Case "<"
                Case ">"
                Case vbCr
                Case vbLf
                Case vbTab
                Case Else
                    ss = ss & Mid(s, i, 1)
            End Select
        Next
        Return ss
    End Function

    ''' <summary>
    ''' 任意の文字を除去する
    ''' </summary>
    ''' <param name="trimValue">デフォルトは半角スペース</param>
    Function TrimChar(s As String, Optional trimValue As String = " ") As String
        If Len(s) = 0 Then
            Return ""
        End If
        ' Only trailing matches are removed. The last single character is compared, so a trimValue
        ' longer than one character never matches and s comes back unchanged.
        Do While Mid(s, Len(s)) = trimValue
            s = Mid(s, 1, Len(s) - 1)
            If Len(s) = 0 Then Exit Do
        Loop
        Return s
    End Function
    ''' <summary>
    ''' 902-0071 のようにハイフンつきでもどってきます
    ''' </summary>
    Function GetYubinNo(yno As String) As String
        ' Strips trailing underscores and hyphens, e.g. "902-____" becomes "902".
        Dim s As String = TrimChar(TrimChar(TrimChar(Trim(yno), "_"), "-"), "_")
        ' Inserts a hyphen after the third digit, e.g. "9020071" becomes "902-0071". "902" stays
        ' as it is.
        If InStr(s, "-") = 0 And Len(s) > 3 Then
            '902_
            s = Mid(s, 1, 3) & "-" & Mid(s, 4)
        End If
        ' Anything still non-numeric without hyphens comes back as "".
        If fc.s文字関係.Is数値(Replace(s, "-", ""), True, True) = False Then
            s = ""
        End If
        Return s
    End Function

    Function Get_中止理由() As String()
        Dim s As String
        ' Codes skip 2, so an array index is not the code. Read the number before the dot.
        s = "1.非該当/3.医療機関入院/4.死亡/5.その他/6.介護老人福祉施設入所/7.介護老人保健施設入所/8.介護療養型医療施設入院/9.介護医療院入所"
        Return Split(s, "/")
    End Function
    Function Get_退所後の状況() As String()
        Dim s As String
        s = "1.居宅/3.医療機関入院/4.死亡/5.その他/6.介護老人福祉施設入所/7.介護老人保健施設入所/8.介護療養型医療施設入院/9.介護医療院入所"

        Return Split(s, "/")
    End Function
    Function Get_入所前の状況() As String()
        Dim s As String
        ' Here the array index plus one equals the code.
        s = "1.居宅/2.医療機関入院/3.介護老人福祉施設/4.介護老人保健施設/5.介護療養型医療施設/6.認知症対応型共同生活介護/7.特定施設入居者生活介護/8.その他/9.介護医療院"

        Return Split(s, "/")
    End Function

    Function Get訪問看護_訪問職種(iIs精神 As Boolean) As String()
        If iIs精神 Then
            ' The psychiatric list has no midwife, physical therapist or speech therapist.
            Return Split("保健師/看護師/准看護師/作業療法士", "/")
        End If
        Return Split("保健師/助産師/看護師/准看護師/理学療法士/作業療法士/言語聴覚士", "/")
    End Function

End Module
