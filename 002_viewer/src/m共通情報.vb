' Holds module-wide state and helpers for the viewer's printing code. The state covers print flags
' and widths, data paths, holders for office, user and staff data, and a shared user list, all set
' and read elsewhere. The helpers read the product version of the FirstCare executable beside this
' program and the modified time of 請求viewer.exe. They also format era year-month headings, turn
' yyyymmdd text into dates, split integers into right-aligned per-digit cells for boxed forms, and
' map form identification codes to form labels.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports fc.aシステム関係
Imports fc.fファイル関係
Imports fc.d日付関係

Module m共通情報
    ''バージョン番号
    Public Const FcVersion As String = "FirstCareV7"
    Public Const DebugPath As String = "D:\FirstCareV5\FirstCareV5\bin\Debug\"

    Public Is一覧印刷 As Boolean
    Public Is一覧印刷_医療分 As Boolean
    Public printWidth As Integer
    ''' <summary>The top the forms' headers are laid out from (their cells start at printTop + 30); nothing moves it, so 0.</summary>
    Public printTop As Integer
    Public 起動時データパス As String
    Public 伝送データパス As String
    Public FC事業所情報データ As cFC事業所データ
    Public FC利用者情報データ As cFC利用者情報データ
    Public FC職員情報データ As cFC職員情報データ

    ''' <summary>
    ''' Because of the Ansi modifier, strings are marshalled as ANSI; szOutput and dwSize pass an
    ''' output buffer and its size to the native unlha32 routine.
    ''' </summary>
    Public Declare Ansi Function Unlha Lib "unlha32" (ByVal hWnd As Integer, ByVal szCmdLine As String, ByVal szOutput As String, ByVal dwSize As Integer) As Integer

    Public 印刷方向_よこ As Boolean = False
    ''' <summary>
    ''' Starts empty and is shared by every caller of the module, so entries persist until someone
    ''' clears the list.
    ''' </summary>
    Public mRiyosyaList As New List(Of c利用者リスト)

    ''' <summary>
    ''' Returns "major.minor.third" for the first executable found, or "" after showing a message
    ''' when neither exists; in the non-6 case, FileMajorPart 7 and FileMinorPart 1 give "7.1.0".
    ''' </summary>
    Function FCバージョン番号() As String
        Dim isV7 As Integer
        'FirstCareV7使用中の場合、FirstCareV7のバージョン番号を返す
        Dim s As String

        s = IO.Path.GetFullPath(実行時のEXEパス() & "\FirstCareV7.exe")
        ' FirstCareV7.exe is tried first; the S variant is only checked when it is absent, and the
        ' message names the S path.
        If Isファイルが存在(s) = False Then
            s = IO.Path.GetFullPath(実行時のEXEパス() & "\FirstCareV7S.exe")
            If Isファイルが存在(s) = False Then
                MsgBox("ファイルが存在しません。- " & s)
                Return ""
            End If
        End If

        Dim u As System.Diagnostics.FileVersionInfo

        u = System.Diagnostics.FileVersionInfo.GetVersionInfo(s)

        Dim sVer As String
        Dim iMaj, iMin As Integer
        sVer = u.ProductVersion
        iMaj = u.FileMajorPart
        iMin = u.FileMinorPart
        isV7 = 0
        ' For a 6.x product version the minor part and third part come from fixed character
        ' positions in the text, so "6.2.105" gives minor 2 (char 3) and third part 105 (chars
        ' 5–7), yielding "6.2.105" when FileMajorPart is 6.
        If "6." = Mid(sVer, 1, 2) Then
            iMin = Fix(Val(Mid(sVer, 3, 1)))
            isV7 = Fix(Val(Mid(sVer, 5, 3)))
        End If
        Return iMaj & "." & iMin & "." & isV7

    End Function
    Function exe更新日() As String
        ' Looks in the running executable's folder and formats that file's last-modified time
        ' through 西暦YMDHMS.
        Return 西暦YMDHMS(ファイルの更新日を取得(実行時のEXEパス() & "\請求viewer.exe"))
    End Function

#Region "概要"
    ''************************************************************************
    ''' <summary>
    ''' Print時の対象年月の文字列設定
    ''' </summary>
    ''' <param name="Nengetu">基となる対象処理月</param>
    ''************************************************************************
#End Region
    Function Print対象年月_文字列設定(ByVal Nengetu As Date) As String
        Dim RetStr As String = ""

        ' Joins the first two characters of the 和暦YMD text, two spaces, the era year from
        ' GetJapaneseEraYearAs元Or00, " 年 ", and the first two characters of the 和暦MD text.
        RetStr = Mid(和暦YMD(Nengetu), 1, 2) & "  " & GetJapaneseEraYearAs元Or00(Nengetu).ToString & " 年 " & Mid(和暦MD(Nengetu), 1, 2)

        Return RetStr
    End Function

#Region "概要"
    ''************************************************************************
    ''' <summary>
    ''' Print時の西暦年月日のデータ型を返す
    ''' </summary>
    ''************************************************************************
#End Region
    Function Pinrt西暦年月日StrToData(ByVal StrDate As String) As Date
        Dim RetData As Date

        ' An empty string skips conversion and returns the default Date value; non-empty text must
        ' be yyyymmdd, since characters 1–4, 5–6 and 7–8 become year, month and day, and CDate
        ' raises on anything unparsable.
        If StrDate <> "" Then
            RetData = CDate(Left(StrDate, 4) & "/" & Mid(StrDate, 5, 2) & "/" & Mid(StrDate, 7, 2) & " 00:00:00")
        End If

        Return RetData
    End Function

#Region "解説"
    ''' <summary>
    ''' 数値_枠_変換
    ''' </summary>
#End Region
    ''' <summary>
    ''' Returns one string per box, right-aligned. With 桁数 5 and value 123 the result is {" ","
    ''' ","1","2","3"}: unused leading boxes hold a space, not "".
    ''' </summary>
    Function 数値_枠_変換(ByVal 桁数 As Integer, ByVal value As Integer, Optional ByVal 表示判定 As Boolean = True) As String()
        Dim p() As String
        Dim n, i As Integer
        Dim s As String


        ' Widens the result so no digit is lost; a minus sign counts as a character and takes its
        ' own box, and the array is always at least one cell long.
        If 桁数 < Len(CStr(value)) Then 桁数 = Len(CStr(value))

        ReDim Preserve p(桁数 - 1)

        ' Zero is special-cased so every box is empty except the last, which shows "0" only when
        ' 表示判定 is True.
        If value = 0 Then                                              '金額がゼロの場合
            For n = 0 To 桁数 - 1                                     '金額の桁数だけループ
                If n = 桁数 - 1 Then                               '一番後ろの場合
                    If 表示判定 = True Then                             '表示判定が真なら
                        p(n) = "0"                                    '0を設定する
                    Else                                                    '表示判定が偽なら
                        p(n) = ""                                       '表示しない
                    End If
                Else                                                    '一番後ろでない場合
                    p(n) = ""                                         '"0"を表示しない
                End If
            Next
        Else

            '金額を桁詰めする
            s = Space(桁数 - Len(CStr(value))) & CStr(value)
            For i = 0 To 桁数 - 1
                p(i) = Mid(s, i + 1, 1)
            Next
        End If

        Return p
    End Function
    ''' <summary>
    ''' Unrecognised codes fall through the Select and return "".
    ''' </summary>
    Private Function Get様式番号(ByVal 識別番号 As String) As String
        Dim ret様式 As String = ""
        Select Case 識別番号
            Case num識別番号.様式一
                ret様式 = "第一"
            Case num識別番号.様式一の二
                ret様式 = "第一の二"
            Case num識別番号.様式二
                ret様式 = "第二"
            Case num識別番号.様式二の二
                ret様式 = "第二の二"
            Case num識別番号.様式二の三
                ret様式 = "第二の三"
            Case num識別番号.様式三
                ret様式 = "第三"
            Case num識別番号.様式三の二
                ret様式 = "第三の二"
            Case num識別番号.様式四
                ret様式 = "第四"
            Case num識別番号.様式四の二
                ret様式 = "第四の二"
            Case num識別番号.様式六
                ret様式 = "第六"
            Case num識別番号.様式六の二
                ret様式 = "第六の二"
            Case num識別番号.様式六の三
                ret様式 = "第六の三"
            Case num識別番号.様式六の四
                ret様式 = "第六の四"
            Case num識別番号.様式六の五
                ret様式 = "第六の五"
            Case num識別番号.様式六の六
                ret様式 = "第六の六"
            Case num識別番号.様式六の七
                ret様式 = "第六の七"
            ' Old and current codes share one label, as do the two 第九 codes and the two 第七の二
            ' codes.
            Case num識別番号.様式七, num識別番号.様式七_旧
                ret様式 = "第七"
            Case num識別番号.様式八
                ret様式 = "第八"
            Case num識別番号.様式九, num識別番号.様式九_平成24年以降
                ret様式 = "第九"
            Case num識別番号.様式七の二, num識別番号.様式七の二_旧
                ret様式 = "第七の二"
            Case num識別番号.様式七の三
                ret様式 = "第七の三"
            Case num識別番号.様式十一
                ret様式 = "第十一"
            Case num識別番号.様式四の三
                ret様式 = "第四の三"
            Case num識別番号.様式四の四
                ret様式 = "第四の四"
            Case num識別番号.様式九の二
                ret様式 = "第九の二"
        End Select

        Return ret様式
    End Function
    ''' <summary>
    ''' MustInherit with only constants, so it is never instantiated and serves purely as a named
    ''' group of code strings.
    ''' </summary>
    Public MustInherit Class num識別番号
        Public Const 様式一 As String = "7111"
        Public Const 様式一の二 As String = "7113"
        Public Const 様式二 As String = "7131"
        Public Const 様式二の二 As String = "7132"
        ''' <summary>
        ''' This code contains a letter, which is why the codes are compared as text rather than
        ''' numbers.
        ''' </summary>
        Public Const 様式二の三 As String = "71R1"
        Public Const 様式三 As String = "7143"
        Public Const 様式三の二 As String = "7144"
        Public Const 様式四 As String = "7155"
        Public Const 様式四の二 As String = "7156"
        Public Const 様式四の三 As String = "7157"
        Public Const 様式四の四 As String = "7158"

        Public Const 様式六 As String = "7171"
        Public Const 様式六の二 As String = "7172"
        Public Const 様式六の三 As String = "7173"
        Public Const 様式六の四 As String = "7174"
        Public Const 様式六の五 As String = "7175"
        Public Const 様式六の六 As String = "7176"
        Public Const 様式六の七 As String = "7177"

        Public Const 様式七_旧 As String = "8122"
        Public Const 様式七の二_旧 As String = "8123"
        Public Const 様式七 As String = "8124"
        Public Const 様式七の二 As String = "8125"
        Public Const 様式七の三 As String = "8171"
        Public Const 様式八 As String = "7183"
        Public Const 様式九 As String = "7194"
        Public Const 様式九_平成24年以降 As String = "7195"
        Public Const 様式九の二 As String = "7196"
        Public Const 様式十一 As String = "8222"
    End Class

End Module
