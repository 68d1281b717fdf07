' The user register print, written from its callers: c印刷ダイアログ_利用者台帳 sets the shared 選択利用者Key, Isソート順_氏名 and 印刷日付, the 管理 screen calls Exec利用者台帳印刷 and previews m印刷処理.PrintDataListOfList, and c印刷_実績一覧印刷's sort reads Isソート順_氏名; the layout follows c印刷_利用者管理表 beside it (one portrait page per user).
Imports FCLib.en

Public Class c印刷_利用者台帳
    Inherits cデータ_基本

    ''' <summary> "" for every valid user, else the one user printed. </summary>
    Public Shared 選択利用者Key As String = ""
    ''' <summary> True: kana order; False: insurer and insured-number order. </summary>
    Public Shared Isソート順_氏名 As Boolean = True
    Public Shared 印刷日付 As Date = Nothing

    Private Const PrintPageWidth As Integer = 1900
    Private Const 行高 As Integer = 60
    Private Const 見出し幅 As Integer = 330
    Private Shared ReadOnly 見出し色 As Color = Color.FromArgb(212, 212, 212)

    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType
    End Function

    ''' <summary> Adds one page per user to m印刷処理.PrintDataListOfList. </summary>
    Public Sub Exec利用者台帳印刷()
        If m印刷処理.PrintDataListOfList Is Nothing Then m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
        Dim 基準日 As Date = If(印刷日付 = Nothing, FCLib.fc.d日付関係.当日(False), 印刷日付)
        Dim list As List(Of cCashRiyosya) = make利用者リスト(基準日)
        For Each r As cCashRiyosya In list
            Dim pdList As New List(Of c印刷_Cell)
            print利用者台帳(pdList, r, 基準日)
            m印刷処理.PrintDataListOfList.Add(pdList)
            FCLib.fc._DoEvents()
        Next
    End Sub

    Private Function make利用者リスト(ByVal 基準日 As Date) As List(Of cCashRiyosya)
        Dim r As New List(Of cCashRiyosya)
        If "" <> 選択利用者Key Then
            Dim one As cCashRiyosya = mCashManager.Get利用者情報(選択利用者Key)
            If one IsNot Nothing Then r.Add(one)
            Return r
        End If
        For Each u As cCashRiyosya In mCashManager.mRiyosya
            If u Is Nothing OrElse u.PK_Key = "" OrElse Not u.IsYuko Then Continue For
            ' As in c印刷_利用者一覧: with the dialog's option, users without a service of the company are left out.
            If FCLib.PropIni.PrintOption利用者台帳_自社サービス提供なし AndAlso u.対象_サービス種類(0) Then Continue For
            Dim hk As cCashHokensyo = u.GetHokensyoInf(基準日, False, "")
            u.印刷ソート用_保険者_被保番号 = Right("000000" & hk.HokensyaNo, 6) & Right("0000000000" & hk.HihoNo, 10)
            r.Add(u)
        Next
        r.Sort(Function(x, y)
                   Dim a As String, b As String
                   If Isソート順_氏名 Then
                       a = cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(x.KanaSei & " " & x.KanaMei)
                       b = cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(y.KanaSei & " " & y.KanaMei)
                   Else
                       a = x.印刷ソート用_保険者_被保番号
                       b = y.印刷ソート用_保険者_被保番号
                   End If
                   Dim c As Integer = String.CompareOrdinal(a, b)
                   If c = 0 Then c = String.CompareOrdinal(x.PK_Key, y.PK_Key)
                   Return c
               End Function)
        Return r
    End Function

    Private Sub print利用者台帳(ByVal pdList As List(Of c印刷_Cell), ByVal r As cCashRiyosya, ByVal 基準日 As Date)
        Dim hk As cCashHokensyo = r.GetHokensyoInf(基準日, False, "")

        Add(pdList, 0, 60, PrintPageWidth, 80, "利　用　者　台　帳", 15, False, True)
        Add(pdList, PrintPageWidth - 600, 150, 600, 50, "印刷日：" & FCLib.fc.d日付関係.和暦YMD(基準日, False), 9, False, True)

        Dim top As Integer = 230
        行(pdList, top, "利用者番号", r.PK_Key)
        行(pdList, top, "フリガナ", r.simeiKana)
        行(pdList, top, "氏名", r.simei)
        行(pdList, top, "性別", r.seibetu)
        行(pdList, top, "生年月日", FCLib.fc.d日付関係.和暦YMD(r.birth, True) & If(FCLib.mAdo.isNullDate(r.birth), "", "（" & FCLib.fc.d日付関係.年齢(r.birth, 基準日) & "歳）"))
        行(pdList, top, "郵便番号", r.yubinNo)
        行(pdList, top, "住所", r.JusyoKen & r.JusyoSiku & r.JusyoSonota1 & r.JusyoSonota2)
        行(pdList, top, "電話番号", r.TEL)
        行(pdList, top, "担当者", r.TantosyaSimei)

        top += 行高 \ 2
        行(pdList, top, "保険者番号", hk.HokensyaNo)
        行(pdList, top, "被保険者番号", hk.HihoNo)
        行(pdList, top, "要介護度", hk.Yokaigodo)
        行(pdList, top, "認定有効期間", FCLib.fc.d日付関係.和暦YMD(hk.kaisiBi(False), True) & " ～ " & FCLib.fc.d日付関係.和暦YMD(hk.syuryoBi(False), True))

        top += 行高 \ 2
        行(pdList, top, "連絡先１", 連絡先(r.Renraku1_Simei, r.Renraku1_Kankei, r.Renraku1_TEL))
        行(pdList, top, "　住所", r.Renraku1_JusyoKen & r.Renraku1_JusyoSiku & r.Renraku1_JusyoSonota1 & r.Renraku1_JusyoSonota2)
        行(pdList, top, "連絡先２", 連絡先(r.Renraku2_Simei, r.Renraku2_Kankei, r.Renraku2_TEL))
        行(pdList, top, "　住所", r.Renraku2_JusyoKen & r.Renraku2_JusyoSiku & r.Renraku2_JusyoSonota1 & r.Renraku2_JusyoSonota2)
        行(pdList, top, "連絡先３", 連絡先(r.Renraku3_Simei, r.Renraku3_Kankei, r.Renraku3_TEL))
        行(pdList, top, "　住所", r.Renraku3_JusyoKen & r.Renraku3_JusyoSiku & r.Renraku3_JusyoSonota1 & r.Renraku3_JusyoSonota2)
    End Sub

    Private Shared Function 連絡先(ByVal 氏名 As String, ByVal 関係 As String, ByVal TEL As String) As String
        Dim s As String = 氏名
        If "" <> 関係 Then s &= "（" & 関係 & "）"
        If "" <> TEL Then s &= "　TEL：" & TEL
        Return s
    End Function

    ''' <summary> One row: a grey heading cell and its value cell; top moves to the next row. </summary>
    Private Shared Sub 行(ByVal pdList As List(Of c印刷_Cell), ByRef top As Integer, ByVal 見出し As String, ByVal 値 As String)
        Dim h As c印刷_Cell = Add(pdList, 0, top, 見出し幅, 行高, 見出し, 10, True, False)
        h.BackColor = 見出し色
        Add(pdList, 見出し幅, top, PrintPageWidth - 見出し幅, 行高, If(値, ""), 10, False, False)
        top += 行高
    End Sub

    Private Shared Function Add(ByVal pdList As List(Of c印刷_Cell), ByVal left As Integer, ByVal top As Integer, ByVal width As Integer, ByVal height As Integer,
                                ByVal text As String, ByVal size As Integer, ByVal center As Boolean, ByVal noFrame As Boolean) As c印刷_Cell
        Dim c As New c印刷_Cell
        pdList.Add(c)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = size
            .Text1 = text
            .TextAlignH = If(center OrElse (noFrame AndAlso size >= 15), 印刷セル_テキスト印刷位置.真ん中, 印刷セル_テキスト印刷位置.左寄せ)
            .TextAlignV = 印刷セル_テキスト印刷位置.上下中央
            .NoFrame = noFrame
            .left = left
            .top = top
            .width = width
            .height = height
        End With
        Return c
    End Function

End Class
