' Written from its callers (Calc請求計算, 国保連請求CSVCreator, c画面_国保連or包括.Output請求ファイル, cデータ_様式第一.MakeCSV_様式第一データ, c実績管理_一覧.2) and the 伝送データ record classes whose 項番 fields give the CSV columns.
Option Strict Off
Option Explicit On

''' <summary>
''' The claim of one office for one month: the summary (様式第一), the statements (様式第二), the
''' care-management statements (様式第七) and the benefit-management forms (様式第十一), and the
''' keys of the claim history rows marked when the files are output.
''' </summary>
Public Class cデータ_請求_国保連

    Public 事業所番号 As String = ""
    Public 請求対象年月 As Date
    ''' <summary>Set to force the creation date written in the files; Nothing uses today.</summary>
    Public 請求_システム当日 As Date? = Nothing

    Public 様式第一 As New cデータ_様式第一
    Public 様式第二_リスト As New List(Of cデータ_様式第二)
    Public 様式第七_リスト As New List(Of cデータ_様式第七)
    Public 様式第十一_リスト As New List(Of cデータ_様式第十一)

    Public 請求履歴_様式第二_更新キー As String = ""
    Public 請求履歴_様式第七_更新キー As String = ""
    Public 請求履歴_様式第十一_更新キー As String = ""

    ''' <summary>The entry for the office and month, added to the list when there is none yet.</summary>
    Public Shared Function FindOrAdd(ByVal io国保連データ_リスト As List(Of cデータ_請求_国保連), ByVal i事業所番号 As String, ByVal i請求対象年月 As Date) As cデータ_請求_国保連
        Dim d月初 As Date = fc.d日付関係.月初(i請求対象年月)
        For Each r As cデータ_請求_国保連 In io国保連データ_リスト
            If r.事業所番号 = i事業所番号 AndAlso r.請求対象年月 = d月初 Then Return r
        Next
        Dim n As New cデータ_請求_国保連
        n.事業所番号 = i事業所番号
        n.請求対象年月 = d月初
        n.様式第一.事業所番号 = i事業所番号
        n.様式第一.請求対象年月 = d月初
        io国保連データ_リスト.Add(n)
        Return n
    End Function

    Private ReadOnly Property p作成日 As Date
        Get
            If 請求_システム当日.HasValue Then Return 請求_システム当日.Value
            Return fc.d日付関係.当日(False)
        End Get
    End Property

    ''' <summary>
    ''' The claim files of this office: "M…" with the summary, the statements and the
    ''' care-management statements, and "K…" with the benefit-management forms. Each name is the kind letter, the
    ''' 和暦 year-month and serial 01.
    ''' </summary>
    Public Function Make伝送データ_リスト(ByVal is包括支援 As Boolean) As List(Of c画面_国保連or包括.c伝送データ_フォーマット)
        Dim r As New List(Of c画面_国保連or包括.c伝送データ_フォーマット)
        Dim sYM As String = CStr(fc.d日付関係.西暦YM_Int(請求対象年月))

        Dim l請求 As New List(Of String)
        If 0 < 様式第二_リスト.Count OrElse 0 < 様式第七_リスト.Count Then
            cデータ_様式第一.MakeCSV_様式第一データ(Me, l請求)
        End If
        For Each d As cデータ_様式第二 In 様式第二_リスト
            d.MakeCSV(l請求)
        Next
        For Each d As cデータ_様式第七 In 様式第七_リスト
            d.MakeCSV(l請求)
        Next
        If 0 < l請求.Count Then
            Dim f As New c画面_国保連or包括.c伝送データ_フォーマット
            f.事業所番号 = 事業所番号
            f.ファイル名 = "M" & sYM & "01.csv"
            f.データ種別 = IIf(0 < 様式第二_リスト.Count, 請求Utility.交換情報識別番号.様式第二, 請求Utility.交換情報識別番号.様式七)
            f.対象年月_開始 = 請求対象年月
            f.対象年月List.Add(請求対象年月)
            f.データ行_リスト = l請求
            r.Add(f)
        End If

        Dim l給付 As New List(Of String)
        For Each d As cデータ_様式第十一 In 様式第十一_リスト
            d.MakeCSV(l給付, p作成日)
        Next
        If 0 < l給付.Count Then
            Dim f As New c画面_国保連or包括.c伝送データ_フォーマット
            f.事業所番号 = 事業所番号
            f.ファイル名 = "K" & sYM & "01.csv"
            f.データ種別 = "821"   ' the control record's kind of a 給付管理票 file (001 takes only 821)
            f.Is様式第十一 = True
            f.対象年月_開始 = 請求対象年月
            f.対象年月List.Add(請求対象年月)
            f.データ行_リスト = l給付
            r.Add(f)
        End If
        Return r
    End Function

    ''' <summary>
    ''' Writes this office's claim files into the folder. o成功 is False (after a message) when a
    ''' file cannot be written; it is left as it was when there is nothing to write.
    ''' </summary>
    Public Sub create国保連請求ファイル(ByVal iKind As FCLib.en.請求_CSV出力_タイプ, ByVal is包括支援 As Boolean, ByVal iFolder As String, ByRef o成功 As Boolean)
        Dim s媒体区分 As String = "4"
        For Each f As c画面_国保連or包括.c伝送データ_フォーマット In Make伝送データ_リスト(is包括支援)
            If Not c画面_国保連or包括.c伝送データ_フォーマット.Save_File(True, iFolder.TrimEnd("\"c) & "\" & f.ファイル名, s媒体区分, f) Then
                o成功 = False
                Return
            End If
            o成功 = True
        Next
    End Sub

End Class
