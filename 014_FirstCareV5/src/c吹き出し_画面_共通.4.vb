' Keeps a day calendar for the balloon screens, trims the stored therapeutic-meal day string to
' the service period, and shows the previous nutrition-screening billing month. The factory builds
' the H30 medical visiting-nursing balloon for monthly or weekly use. The weekly subclasses reuse
' their monthly bases with no date list, then switch the mode to weekly.
Partial Public MustInherit Class c吹き出し_画面_共通
    Inherits c画面_基本

    ' Days 1 to 31 (slot 0 unused): 初期表示_共通 fills it and hands it to the calendar.
    Public カレンダ_日付List(31) As Boolean

    Private Sub renew療養食加算_日付リスト()
        '各スケジュールに保存している療養食加算_日付リストを更新する
        If カレンダ_日付List.Count(Function(v) v) >= 3 Then Return
        ' Only a 32-character string is edited: character 1 is unused and day i sits at character
        ' i+1.
        If String.IsNullOrEmpty(スケジュール_請求_基本()._s療養食_日付リスト) = False AndAlso スケジュール_請求_基本()._s療養食_日付リスト.Length = 32 Then
            ' A null start or end date becomes 0; with both null, every day from 1 to 31 falls
            ' outside the range and gets a dot.
            Dim s1 As Integer = IIf(FCLib.mAdo.isNullDate(スケジュール_請求_基本().サービス開始_日時), 0, FCLib.fc.d日付関係.日付D_Int(スケジュール_請求_基本().サービス開始_日時))
            Dim i週間or月間 As Integer = IIf(FCLib.mAdo.isNullDate(スケジュール_請求_基本().サービス終了_日時), 0, FCLib.fc.d日付関係.日付D_Int(スケジュール_請求_基本().サービス終了_日時))
            ' A start later than the end masks nothing; with start 5 and end 20, days 1-4 and
            ' 21-31 become dots.
            If s1 <= i週間or月間 Then
                For i As Integer = 1 To 31
                    If i >= s1 AndAlso i <= i週間or月間 Then
                        '有効範囲内
                    Else
                        '無効な日付
                        Mid$(スケジュール_請求_基本()._s療養食_日付リスト, i + 1) = "."
                    End If
                Next
            End If

            ' Runs whenever the string has 32 characters, even when no day was masked.
            show短期系_療養食加算_合計数()
        End If
    End Sub
    Private Sub show栄養スクリーニング_前回算定年月()
        Dim s1 As String = ""
        Dim r6月以内の算定 As Boolean = False
        ' Without user info the label reads 6月以内の算定なし, with no colon or month.
        If 請求_利用者情報() IsNot Nothing Then
            If FCLib.mAdo.isNullDate(請求_利用者情報().栄養スクリーニング_前回算定年月) = False Then
                s1 = String.Format("({0})", FCLib.fc.d日付関係.和暦YM(請求_利用者情報().栄養スクリーニング_前回算定年月, True))
            End If
            r6月以内の算定 = 請求_利用者情報().栄養スクリーニング_６月以内の算定
        End If
        画面_栄養スクリーニング前回算定年月.Text = String.Format("6月以内の算定{0}{1}{2}" _
            , IIf(r6月以内の算定, "あり", "なし") _
            , IIf(s1 = "", "", "：") _
            , s1
            )
    End Sub

End Class

Public Class c吹き出し_画面クラス_医療訪問看護_Factory

    Public Shared Function createInstance月間(ByRef iスケジュールデータ As c月間スケジュール13_訪問看護 _
        , ByRef riyosyaInf As c請求_利用者情報 _
        , ByRef i提供票_日付リスト() As Boolean _
        , ByVal i中山間地域事業所リスト As List(Of String) _
        , ByVal i中山間地域利用者リスト As List(Of String) _
        , ByVal i初回加算事業所リスト As List(Of String) _
        , ByVal iスケジュール内全事業所リスト As List(Of String) _
        , Optional ByVal i医療_請求_利用者情報 As c医療_請求_利用者情報 = Nothing _
        , Optional ByVal i月間スケジュール_リスト As List(Of c月間DB_データ) = Nothing _
        , Optional ByVal i週間スケジュール_リスト As List(Of c週間DB_データ) = Nothing) As c吹き出し_画面_共通
        ' The monthly instance keeps the caller's date list, while the weekly one below passes
        ' Nothing instead.
        Dim ret As c吹き出し_月間_03_医療訪問看護_H30 = New c吹き出し_月間_03_医療訪問看護_H30(iスケジュールデータ, riyosyaInf, i提供票_日付リスト, i中山間地域事業所リスト, i中山間地域利用者リスト, i初回加算事業所リスト, iスケジュール内全事業所リスト, i医療_請求_利用者情報 _
                                                       , i月間スケジュール_リスト, i週間スケジュール_リスト)
        Return ret
    End Function
    Public Shared Function createInstance週間(ByVal i曜日 As String _
        , ByRef iスケジュールデータ As c月間スケジュール13_訪問看護 _
        , ByRef riyosyaInf As c請求_利用者情報 _
        , ByVal i中山間地域事業所リスト As List(Of String) _
        , ByVal i中山間地域利用者リスト As List(Of String) _
        , ByVal i初回加算事業所リスト As List(Of String) _
        , ByVal iスケジュール内全事業所リスト As List(Of String) _
        , Optional ByVal i医療_請求_利用者情報 As c医療_請求_利用者情報 = Nothing _
        , Optional ByVal i月間スケジュール_リスト As List(Of c月間DB_データ) = Nothing _
        , Optional ByVal i週間スケジュール_リスト As List(Of c週間DB_データ) = Nothing) As c吹き出し_画面_共通


        Dim ret As c吹き出し_月間_03_医療訪問看護_H30 = New c吹き出し_月間_03_医療訪問看護_H30(iスケジュールデータ, riyosyaInf, Nothing, i中山間地域事業所リスト, i中山間地域利用者リスト, i初回加算事業所リスト, iスケジュール内全事業所リスト, i医療_請求_利用者情報 _
                                                       , i月間スケジュール_リスト, i週間スケジュール_リスト)
        ' Sets the weekday on the caller's schedule object only after construction, so the
        ' constructor does not see it; the mode is then switched to weekly.
        iスケジュールデータ._週間データ用_曜日 = i曜日
        ret.データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間
        Return ret
    End Function
End Class
Public Class c吹き出し_週間_73_小規模多機能
    Inherits c吹き出し_月間_73_小規模多機能
    Public Sub New(ByVal i介護保険_73小規模多機能 As c介護保険_73小規模多機能, ByRef riyosyaInf As c請求_利用者情報)
        ' Passes Nothing as the date list, then marks the object as weekly; the two sibling
        ' classes below do the same.
        MyBase.New(i介護保険_73小規模多機能, riyosyaInf, Nothing)

        データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間
    End Sub
End Class
Public Class c吹き出し_週間_75_予防小規模多機能
    Inherits c吹き出し_月間_75_予防小規模多機能
    Public Sub New(ByVal i介護保険_73小規模多機能 As c介護保険_73小規模多機能, ByRef riyosyaInf As c請求_利用者情報)
        MyBase.New(i介護保険_73小規模多機能, riyosyaInf, Nothing)

        データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間
    End Sub
End Class
Public Class c吹き出し_週間_77_看護小規模多機能
    Inherits c吹き出し_月間_77_看護小規模多機能
    Public Sub New(ByVal i介護保険_77複合型サービス As c介護保険_77複合型サービス, ByRef riyosyaInf As c請求_利用者情報)
        MyBase.New(i介護保険_77複合型サービス, riyosyaInf, Nothing)

        データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間
    End Sub
End Class
