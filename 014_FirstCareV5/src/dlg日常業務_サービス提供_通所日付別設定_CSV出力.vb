''' <summary>
''' Dialog that asks for a CSV output date range and sort order. On load it fills the two date
''' controls from StartDate and EndDate, setting both to today when StartDate is a null date. The
''' CSV button validates the input, copies the dates and the chosen sort into the public properties,
''' and closes with DialogResult.OK so the caller can read them after the dialog closes.
''' </summary>
Public Class dlg日常業務_サービス提供_通所日付別設定_CSV出力
    ''' <summary>
    ''' Longest range allowed, in months; also shown in the guide label.
    ''' </summary>
    Private Const KIKAN_MAX_MONTH As Integer = 3
    ''' <summary>
    ''' CSV出力開始日
    ''' </summary>
    Public Property StartDate As Date
    ''' <summary>
    ''' CSV出力終了日
    ''' </summary>
    Public Property EndDate As Date
    Public Enum eソート区分
        利用者
        開始日
    End Enum
    Public Property ソート区分 As eソート区分


    Private Sub dlg日常業務_サービス提供_通所日付別設定_CSV出力_Load(sender As Object, e As EventArgs) Handles Me.Load
        '初期表示
        InitializeControl()
    End Sub

    Private Sub btnCsv_Click(sender As Object, e As EventArgs) Handles btnCsv.Click
        'validate
        Dim msg As String = ValidateData()
        If Not String.IsNullOrEmpty(msg) Then
            MsgBox(msg)
            Exit Sub
        End If

        '結果を保持
        Me.StartDate = date開始日._My日付
        Me.EndDate = date終了日._My日付
        If Me.radio開始日.Checked Then
            Me.ソート区分 = eソート区分.開始日
        Else
            Me.ソート区分 = eソート区分.利用者
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


    Private Sub InitializeControl()
        If FCLib.mAdo.isNullDate(StartDate) Then
            '開始日を当日に
            StartDate = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(FCLib.fc.d日付関係.当日(False)))
            ' EndDate is reset only together with a null StartDate; a caller-set EndDate is
            ' otherwise kept.
            EndDate = StartDate
        End If

        '年月
        date開始日._My日付 = StartDate
        date終了日._My日付 = EndDate

        'ソート区分
        Me.ソート区分 = eソート区分.利用者

        lblKikanGuide.Text = String.Format("※最大{0}か月分を出力します", KIKAN_MAX_MONTH)
    End Sub

    Private Function ValidateData() As String
        If FCLib.mAdo.isNullDate(date開始日._My日付) Then
            'エラー
            date開始日.Focus()
            Return "開始日を入力してください。"
        End If
        If FCLib.mAdo.isNullDate(date終了日._My日付) Then
            'エラー
            date終了日.Focus()
            Return "終了日を入力してください。"
        End If

        If date開始日._My日付 > date終了日._My日付 Then
            'エラー
            date開始日.Focus()
            Return "開始日＞終了日です。"
        End If

        ' Holding Shift while clicking skips the month limit check.
        If My.Computer.Keyboard.ShiftKeyDown Then

        Else
            ' A start on the 15th gives the 14th three months later as the last allowed end date.
            Dim maxEndDate As Date = date開始日._My日付.AddMonths(KIKAN_MAX_MONTH).AddDays(-1)

            If maxEndDate < date終了日._My日付 Then
                'エラー
                date終了日.Focus()
                Return String.Format("期間は{0}か月以内で入力してください。", KIKAN_MAX_MONTH)
            End If
        End If

        ' Empty string means the input is valid.
        Return String.Empty
    End Function

End Class
