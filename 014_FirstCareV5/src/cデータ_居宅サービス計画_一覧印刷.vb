' Written from its callers (c一覧表示_サービス計画_居宅サービス計画's list print builds one per listed client) and the fields rptサービス計画作成状況一覧 binds (DataField).
''' <summary>
''' One printed row of the care-plan status list: the client's insurance columns and, for each plan
''' document, "No:date" of the latest one as the list shows it. The card's expiry carries the same dots
''' as on screen (fewer than 30/60/90 days left), judged against date作成状況計算基準 rather than now.
''' </summary>
Public Class cデータ_居宅サービス計画_一覧印刷

    Private ReadOnly mData As c一覧表示_データクラス

    Public Sub New(ByVal data As c一覧表示_データクラス)
        mData = data
    End Sub

    ''' <summary>The row's number from 1 in print order.</summary>
    Public Property 行番号 As Integer
    ''' <summary>The page (from 0) the row is printed on; the report groups by it.</summary>
    Public Property ページ番号 As Integer
    ''' <summary>The date the expiry marks are judged against (one for the whole print).</summary>
    Public Property date作成状況計算基準 As Date

    Public ReadOnly Property 表示用_行番号 As String
        Get
            Return CStr(行番号)
        End Get
    End Property

    Public ReadOnly Property 利用者名 As String
        Get
            Return mData.Dis利用者名
        End Get
    End Property

    Public ReadOnly Property 被保険者番号 As String
        Get
            Return mData.Dis被保険者番号
        End Get
    End Property

    Public ReadOnly Property 申請区分 As String
        Get
            Return mData.Dis申請区分
        End Get
    End Property

    Public ReadOnly Property 要介護度 As String
        Get
            Return mData.Dis要介護度
        End Get
    End Property

    Public ReadOnly Property 被保険者証有効期限 As String
        Get
            Dim dots As String = ""
            If mData.被保険者証データ IsNot Nothing Then
                Dim d As Date = mData.被保険者証データ.syuryoBi
                Dim days As Long = DateDiff(DateInterval.Day, date作成状況計算基準, d)
                If date作成状況計算基準 < d Then
                    If days < 30 Then
                        dots = "."
                    ElseIf days < 60 Then
                        dots = ".."
                    ElseIf days < 90 Then
                        dots = "..."
                    End If
                End If
            End If
            Return mData.Dis被保険者証有効期限 & "　" & dots
        End Get
    End Property

    Public ReadOnly Property 担当者 As String
        Get
            Return mData.Dis担当者名
        End Get
    End Property

    Public ReadOnly Property 作成日1_居宅サービス計画 As String
        Get
            If Cash Is Nothing Then Return ""
            Return NoDate(Cash.K_サービス計画書_最新作成番号, Cash.K_サービス計画書_最新作成日, "0#")
        End Get
    End Property

    Public ReadOnly Property 作成日2_担当者会議 As String
        Get
            If Cash Is Nothing Then Return ""
            Return NoDate(Cash.K_会議要点_回数, Cash.K_会議要点_最新作成日, "0#")
        End Get
    End Property

    Public ReadOnly Property 作成日3_予防サービス計画 As String
        Get
            If Cash Is Nothing Then Return ""
            Return NoDate(Cash.K_予防S計画書_最新作成番号, Cash.K_予防S計画書_最新作成日, "0#")
        End Get
    End Property

    Public ReadOnly Property 作成日4_モニタリングOr評価表 As String
        Get
            If Cash Is Nothing Then Return ""
            Return NoDate(Cash.K_モニタリングOr評価表_回数, Cash.K_モニタリングOr評価表_最新作成日, "0#")
        End Get
    End Property

    Public ReadOnly Property 作成日5_経過記録 As String
        Get
            If Cash Is Nothing Then Return ""
            Return NoDate(Cash.K_経過記録_回数, Cash.K_経過記録_最新作成日, "0##")
        End Get
    End Property

    Private ReadOnly Property Cash As cCashRiyosya
        Get
            Return mData.利用者キャッシュデータ
        End Get
    End Property

    ''' <summary>"No:date" as the list shows it; blank when there is no number or no date.</summary>
    Private Shared Function NoDate(ByVal no As Integer, ByVal d As Date, ByVal fmt As String) As String
        If no = 0 OrElse mAdo.isNullDate(d) Then Return ""
        Return Format(no, fmt) & ":" & fc.d日付関係.和暦簡略Dot表示YMD(d)
    End Function

End Class
