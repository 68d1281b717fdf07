' Prints the daily report-and-contact list for the records given at construction. On load, the
' print dialog made by Create印刷Dialog gets its defaults: today's dates and the logged-in user as
' creator. Both DoPrint and doPrint各計画書毎の印刷 read the dialog's date and creator fields into a new
' c記録系データ_日常業務_報告連絡, whose detail rows are that same record list. DoPrint previews only when a row
' falls on the target date.
Imports FCLib
Imports BelriTix

Public Class c印刷_日常業務_報告連絡管理 : Inherits Abstract印刷_日常業務

    Protected ReadOnly Property TargetListOf記録系_基本 As List(Of c記録系_基本)
        Get
            Return mTargetListOf記録系_基本
        End Get
    End Property
    Public Sub New(ParentFom As Form, argTargetListOf記録系_基本 As List(Of c記録系_基本))
        MyBase.New(ParentFom)
        ' Keeps the caller's list reference itself, so rows added to or changed in that list later
        ' are what get printed.
        mTargetListOf記録系_基本 = argTargetListOf記録系_基本
    End Sub

    Private m印刷ダイアログ As Dlg印刷_日常業務_報告連絡管理
#Region "overrides"
    Protected Overrides Sub Create印刷Dialog()
        m印刷ダイアログ = New Dlg印刷_日常業務_報告連絡管理
    End Sub
    Protected Overrides ReadOnly Property Dlg印刷ダイアログ_日常業務 As AbstractDlg印刷_日常業務
        Get
            Return m印刷ダイアログ
        End Get
    End Property

    Protected Overrides Sub doPrint各計画書毎の印刷(arg印刷データ As List(Of List(Of c印刷_Cell)))
        Dim mData = New c記録系データ_日常業務_報告連絡
        With m印刷ダイアログ
            mData.作成年月日 = .date枠外作成年月日._My日付
            mData.計画作成者 = .combo作成者.Text
            mData.対象年月日 = .Date対象日._My日付
        End With
        mData.詳細行リスト = mTargetListOf記録系_基本
        ' Prints with the selected office name and the print data held by m印刷処理.
        mData.Print報告連絡(
                    GetSelected事業所名称,
                    m印刷処理.PrintDataListOfList
                    )
    End Sub
    Public Overrides Sub DoPrint()
        Dim mData = New c記録系データ_日常業務_報告連絡
        With m印刷ダイアログ
            mData.作成年月日 = .date枠外作成年月日._My日付
            mData.計画作成者 = .combo作成者.Text
            mData.対象年月日 = .Date対象日._My日付
        End With
        mData.詳細行リスト = mTargetListOf記録系_基本
        ' The preview is always landscape. A report is added only when Is印刷対象データ有 finds a row on
        ' the target date; otherwise Show receives an empty list.
        Dim printP = New c印刷プレビューActiveReports(AR_en.印刷_方向.横, 印刷ドキュメント名, fcReport印刷.Get印刷設定(True, True), False, False)
        Dim ListOfAR As New List(Of GrapeCity.ActiveReports.SectionReport)
        If Is印刷対象データ有(mData) Then
            Dim ar = New rpt連絡報告一覧(GetSelected事業所名称, mData)
            ListOfAR.Add(ar)
        End If
        printP.Show(ListOfAR)
    End Sub
    Protected Overrides ReadOnly Property Its印刷方向 As en.印刷_方向
        Get
            Return en.印刷_方向.横
        End Get
    End Property

    Protected Overrides ReadOnly Property 印刷ドキュメント名 As String
        Get
            Return "報告連絡一覧"
        End Get
    End Property

    Protected Overrides Sub InvokeLoad時Controlセット()
        MyBase.InvokeLoad時Controlセット()
        With Me.m印刷ダイアログ
            ' Target date and creation date both default to now, and the creator combo is set to
            ' the logged-in user after being initialised.
            .Date対象日._My日付 = Now()
            .combo作成者._InitCombo検索(Nothing)
            .combo作成者._Selected職員Key = PropRes.LoginUserId
            .date枠外作成年月日._My日付 = Now()
        End With
    End Sub

#End Region
    Private mTargetListOf記録系_基本 As List(Of c記録系_基本)
    ''' <summary>
    ''' Compares both dates through the same 西暦YMD conversion and returns at the first matching row.
    ''' An empty list gives False.
    ''' </summary>
    Private Function Is印刷対象データ有(mData As c記録系データ_日常業務_報告連絡) As Boolean
        For Each item As c記録系_基本 In mData.詳細行リスト
            If fc.d日付関係.西暦YMD(mData.対象年月日) = fc.d日付関係.西暦YMD(item.年月日) Then
                Return True
            End If
        Next

        Return False
    End Function

End Class
