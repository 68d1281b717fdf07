''' <summary>
''' Provides a double-buffered grid, a panel that holds its scroll position, and a print job for the
''' report list. The constructor used fixes the mode. The shorter one prints directly through
''' cレポート_印刷. The longer one switches to PDF output: DoPrint builds an rptレポート一覧, shifts its margins
''' by the stored print-position settings, and writes a dated file to the save folder. Callers then
''' read IsOK and PrintDialogResult to see what happened.
''' </summary>
Public Class MyReportDataGridView
    Inherits DataGridView

    Public Sub New()
        MyBase.New()
        Me.DoubleBuffered = True
    End Sub

End Class
Public Class MyReportPanel
    Inherits Panel

    ''' <summary>
    ''' Returns the current vertical offset with horizontal 0, so focusing a child does not scroll
    ''' the view vertically.
    ''' </summary>
    Protected Overrides Function ScrollToControl(activeControl As Control) As Point
        Return New Point(0, Me.VerticalScroll.Value * -1)
    End Function


End Class

Public Class c印刷_日常業務_レポート
    Inherits Abstract印刷_日常業務

    Private mレポート_検索条件 As cレポート_データ_検索条件.検索条件
    Private mList印刷用Impレポート As List(Of Iデータ_レポート)
    Private Const ReportTitle As String = "レポート"
    Private mIsPDF発行 As Boolean = False
    Private mファイル名 As String
    Private m保存フォルダ As String
    Private mファイル名_日付形式 As cファイル名_共通.en_日付形式
    Private mIsOK As Boolean = False
    Private mPrintDialogResult As DialogResult
    Private m印刷ダイアログ As Dlg印刷_日常業務_レポート

    Public Sub New(ByVal ParentFom As Form, ByVal argList印刷用Impレポート As List(Of Iデータ_レポート), ByVal argレポート_検索条件 As cレポート_データ_検索条件.検索条件)
        MyBase.New(ParentFom)
        mList印刷用Impレポート = argList印刷用Impレポート
        mレポート_検索条件 = argレポート_検索条件
    End Sub
    ''' <summary>
    ''' This is the only constructor that sets mIsPDF発行, so it alone sends DoPrint down the PDF
    ''' branch. PrintDialogResult reads None until DoPrint runs.
    ''' </summary>
    Public Sub New(ByVal ParentFom As Form, ByVal argList印刷用Impレポート As List(Of Iデータ_レポート), ByVal argレポート_検索条件 As cレポート_データ_検索条件.検索条件, ByVal ファイル名 As String, ByVal ファイル名_日付形式 As cファイル名_共通.en_日付形式, ByVal 保存フォルダ As String)
        MyBase.New(ParentFom)
        mList印刷用Impレポート = argList印刷用Impレポート
        mレポート_検索条件 = argレポート_検索条件
        mファイル名 = ファイル名
        m保存フォルダ = 保存フォルダ
        mファイル名_日付形式 = ファイル名_日付形式

        mIsPDF発行 = True
        mPrintDialogResult = DialogResult.None

    End Sub
    Protected Overrides Sub Create印刷Dialog()
        m印刷ダイアログ = New Dlg印刷_日常業務_レポート()
        ' The OK button is relabelled only in PDF mode; the direct-print mode keeps the dialog's
        ' default text.
        If mIsPDF発行 Then
            m印刷ダイアログ.btnOK.Text = "次へ"
        End If
    End Sub

    Protected Overrides ReadOnly Property Dlg印刷ダイアログ_日常業務() As AbstractDlg印刷_日常業務
        Get
            Return m印刷ダイアログ
        End Get
    End Property
    Public Overrides Sub DoPrint()
        ' This is set before either branch, so PrintDialogResult reads OK even when the PDF export
        ' later fails; IsOK carries the outcome.
        mPrintDialogResult = DialogResult.OK
        If mIsPDF発行 = False Then
            Dim r = New cレポート_印刷(ReportTitle, FCLib.PropRes.LoginUserName, Now, GetSelected事業所名称, ReportTitle _
                                                      , mList印刷用Impレポート, mレポート_検索条件, ReportTitle, "記録日時")
            r.rpt印刷(ReportTitle, FCLib.PropRes.LoginUserName, Now, GetSelected事業所名称, ReportTitle)
        Else
            ' Cleared first, so an export that returns False or throws leaves IsOK False.
            mIsOK = False

            Try
                Dim pr As New BelriTix.c印刷プレビューActiveReports(0, mCashManager.m初期値情報.日常業務_レポート_ファイル名, fcReport印刷.Get印刷設定(True, True), False, False)
                Dim r As New rptレポート一覧(ReportTitle, FCLib.PropRes.LoginUserName, Now, GetSelected事業所名称, ReportTitle _
                                           , mList印刷用Impレポート, mレポート_検索条件, ReportTitle, "記録日時")

                Dim fn As String = cファイル名_共通.Createファイル名_日付形式_時間付(mファイル名, Now(), mファイル名_日付形式, "")
                If r.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape Then
                    ' Stored positions are in tenths of an inch. A top setting of 3 gives 0.45 +
                    ' 0.3 = 0.75 top and 0.70000005 − 0.3 ≈ 0.4 bottom. The content moves down
                    ' while the sum of top and bottom stays at 1.15 until the clamp applies.
                    r.PageSettings.Margins.Top = 0.45F + PDF出力用_余白設定toインチ(pr.m印刷関連_定義.印刷_A4よこ_上位置)
                    r.PageSettings.Margins.Left = 0.36F + PDF出力用_余白設定toインチ(pr.m印刷関連_定義.印刷_A4よこ_左位置)
                    ' Clamped at zero. A top setting of 8 gives 0.7 − 0.8 = −0.1, which is stored
                    ' as 0.
                    r.PageSettings.Margins.Bottom = PDF出力用_マイナスto0(0.70000005F - PDF出力用_余白設定toインチ(pr.m印刷関連_定義.印刷_A4よこ_上位置))
                    r.PageSettings.Margins.Right = PDF出力用_マイナスto0(0.47F - PDF出力用_余白設定toインチ(pr.m印刷関連_定義.印刷_A4よこ_左位置))
                Else
                    r.PageSettings.Margins.Top = 0.17F + PDF出力用_余白設定toインチ(pr.m印刷関連_定義.印刷_A4たて_上位置)
                    r.PageSettings.Margins.Left = 0.76F + PDF出力用_余白設定toインチ(pr.m印刷関連_定義.印刷_A4たて_左位置)
                    r.PageSettings.Margins.Bottom = PDF出力用_マイナスto0(0.2F - PDF出力用_余白設定toインチ(pr.m印刷関連_定義.印刷_A4たて_上位置))
                    r.PageSettings.Margins.Right = PDF出力用_マイナスto0(0.4F - PDF出力用_余白設定toインチ(pr.m印刷関連_定義.印刷_A4たて_左位置))
                End If
                ' IsOK becomes True only when the export call reports success.
                If BelriTix.c印刷関連.PDF出力_呼び出し(r, fn, m保存フォルダ, False) Then
                    mIsOK = True
                End If

            Catch ex As Exception
                ' The exception is recorded through the log property instead of propagating, and
                ' IsOK stays False.
                FCLib.PropLog.ErrCatchMsg = "データ保存時エラー：" & ex.Message & vbCr & vbCr & ex.StackTrace
                mIsOK = False
                Return
            End Try
        End If
    End Sub
    Protected Overrides Sub doPrint各計画書毎の印刷(ByVal arg印刷データ As List(Of List(Of c印刷_Cell)))

    End Sub
    Protected Overrides ReadOnly Property Its印刷方向() As FCLib.en.印刷_方向
        Get
            Return FCLib.en.印刷_方向.横
        End Get
    End Property
    Protected Overrides ReadOnly Property 印刷ドキュメント名() As String
        Get
            Return ReportTitle
        End Get
    End Property


    ''' <summary>
    ''' Any value at or below zero becomes 0; for example, −0.1 becomes 0 and 0.25 stays 0.25.
    ''' </summary>
    Private Function PDF出力用_マイナスto0(ByVal 設定値 As Single) As Single
        If 0 < 設定値 Then Return 設定値
        Return 0
    End Function

    ''' <summary>
    ''' Division yields a fractional inch value, so a setting of 5 becomes 0.5 and −2 becomes −0.2.
    ''' </summary>
    Private Function PDF出力用_余白設定toインチ(ByVal 設定値 As Integer) As Single
        Return 設定値 / 10
    End Function

    ''' <summary>
    ''' The direct-print branch never sets this, so it stays False there; in PDF mode it reflects
    ''' the last export.
    ''' </summary>
    Public ReadOnly Property IsOK As Boolean
        Get
            Return mIsOK
        End Get
    End Property

    Public ReadOnly Property PrintDialogResult As DialogResult
        Get
            Return mPrintDialogResult
        End Get
    End Property
End Class
