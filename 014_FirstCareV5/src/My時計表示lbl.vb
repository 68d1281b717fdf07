' Shows the current Japanese-era date, time and weekday in a set of labels, refreshed on each
' Timer1 tick. The constructor blanks every label, and nothing appears until タイマー開始 enables the
' timer. The tick handler also keeps mOldTime, the last moment a minute boundary was seen.
Imports System.Windows.Forms
Imports FCLib

Public Class My時計表示lbl
    Dim mOldTime As Date
    Dim mOldTime_Data As Date

    ''' <summary>
    ''' Every part comes from fc.d日付関係.当日(False). Month, day, hour, minute and second are cut from
    ''' one formatted string, so those five fields always come from the same reading.
    ''' </summary>
    Private Sub クライアントForm_タイマー(sender As Object, e As EventArgs) Handles Timer1.Tick
        With Me
            .lbl年月_元号.Text = fc.d日付関係.Get元号(fc.d日付関係.当日(False))
            .lbl年月_年.Text = fc.d日付関係.GetJapaneseEraYearAs元Or00(fc.d日付関係.当日(False))

            Dim t As String
            t = fc.d日付関係.和暦YMDHMS_YearAsNumber(fc.d日付関係.当日(False))

            ' Fixed character positions (6, 9, 13, 16, 19, each two wide) assume the layout of the
            ' string from 和暦YMDHMS_YearAsNumber.
            .lbl年月_月.Text = Mid(t, 6, 2)
            .lbl年月_日.Text = Mid(t, 9, 2)

            .lbl年月_時.Text = Mid(t, 13, 2)
            .lbl年月_分.Text = Mid(t, 16, 2)
            .lbl年月_秒.Text = Mid(t, 19, 2)

            .lbl年月_曜日.Text = fc.d日付関係.曜日_String(fc.d日付関係.当日(False))
            ' Gray is reset first so a weekday never keeps the Saturday blue or Sunday red from an
            ' earlier tick.
            .lbl年月_曜日.ForeColor = Color.FromArgb(108, 108, 108)
            If Mid(.lbl年月_曜日.Text, 1, 1) = "土" Then
                Me.lbl年月_曜日.ForeColor = System.Drawing.Color.Blue
            ElseIf Mid(.lbl年月_曜日.Text, 1, 1) = "日" Then
                Me.lbl年月_曜日.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
            End If

            Dim bFlag As Boolean
            Dim bFlag_Data As Boolean

            bFlag = mAdo.isNullDate(mOldTime)
            bFlag_Data = mAdo.isNullDate(mOldTime_Data)

            ' With mOldTime unset, bFlag is already True and it simply gets the current time.
            ' Example: mOldTime is 10:00:30 and now is 10:01:00. Only 30 seconds have passed, but
            ' the seconds label reads "00", so the block still fires.
            If bFlag = False Then
                Dim curbTime As Long

                curbTime = DateDiff(DateInterval.Second, mOldTime, fc.d日付関係.当日(False))
                If curbTime >= 60 Or .lbl年月_秒.Text = "00" Then
                    bFlag = True
                    curbTime = DateDiff(DateInterval.Second, mOldTime_Data, fc.d日付関係.当日(False))
                    If curbTime >= 60 * 15 Then bFlag_Data = True
                End If
            End If

            If bFlag = True Then
                mOldTime = fc.d日付関係.当日(False)
            End If
        End With
    End Sub

    Public Sub タイマー開始()
        Timer1.Enabled = True
    End Sub

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.lbl年月_元号.Text = ""
        Me.lbl年月_年.Text = ""
        Me.lbl年月_月.Text = ""
        Me.lbl年月_日.Text = ""
        Me.lbl年月_時.Text = ""
        Me.lbl年月_分.Text = ""
        Me.lbl年月_秒.Text = ""
        Me.lbl年月_曜日.Text = ""

    End Sub

End Class
