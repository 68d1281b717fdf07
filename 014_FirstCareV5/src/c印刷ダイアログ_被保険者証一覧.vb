''' <summary>
''' A print dialog for a list of insured persons. The constructor creates the form, wires its OK and
''' Cancel buttons, and fills the controls through InitContorols. Clicking OK copies the chosen
''' options into members reached through the c印刷_被保険者証一覧 class name rather than through mData, saves
''' the two exclusion checkboxes to PropIni, sets the dialog result to OK and closes the form.
''' </summary>
Public Class c印刷ダイアログ_被保険者証一覧
    Inherits c画面_基本

    Public WithEvents クライアントForm As d被保険者証一覧印刷
    Public mData As c印刷_被保険者証一覧
    Private mIs初期化中 As Boolean = True

    Public Sub New()
        クライアントForm = New d被保険者証一覧印刷

        ' The form must exist before this call, because the handlers attach to its buttons.
        AddHandler_Sub()

        mData = New c印刷_被保険者証一覧
        クライアントForm_Myプログラム開始()
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function


    ''' <summary>
    ''' Checks no data and always returns True, setting the shared dialog result to OK as a side
    ''' effect.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        With mData
        End With
        Run.利用者一覧リスト付き_ダイアログ_戻り値 = FCLib.en.吹き出し_戻り値.OK
        Return True
    End Function

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            Me.InitContorols()
        End With
    End Sub

    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.Cancel_Button.Click, AddressOf クライアントForm_キャンセルボタンClick
        AddHandler クライアントForm.OK_Button.Click, AddressOf クライアントForm_プレビューボタンClick
    End Sub

    Private Sub クライアントForm_プレビューボタンClick(sender As Object, e As EventArgs)
        Dim cd As FCLib.cComboData
        With クライアントForm
            c印刷_被保険者証一覧.Isソート順_氏名 = .RadioButton1.Checked
            c印刷_被保険者証一覧.印刷日付 = .MyDate1._My日付

            ' SelectedIndex is zero-based, so index 0 (the default set in InitContorols) gives 1
            ' copy, and no selection (-1) gives 0.
            FCLib.PropRes.DlgPrintBusu = .ComboBox1.SelectedIndex + 1

            c印刷_被保険者証一覧.Is開始日付指定 = .radio開始年月.Checked
            c印刷_被保険者証一覧.Is終了日付指定 = .radio終了年月.Checked

            ' With no selection, 指定年月日 keeps its earlier value.
            If .ComboBox2.SelectedItem IsNot Nothing Then
                cd = CType(.ComboBox2.SelectedItem, FCLib.cComboData)
                ' The internal key was written with CStr in InitContorols and is parsed back here
                ' as a date.
                c印刷_被保険者証一覧.指定年月日 = FCLib.DateJp.CDate(cd.内部キー)
            End If

            c印刷_被保険者証一覧.Is無効の利用者を印刷しない = .chk無効利用者を印刷しない.Checked
            ' Saved to PropIni and restored in InitContorols.
            FCLib.PropIni.Is印刷_被保険者証_無効利用者を印刷しない = .chk無効利用者を印刷しない.Checked
            c印刷_被保険者証一覧.Is死亡した利用者を印刷しない = .chk死亡した利用者を印刷しない.Checked
            FCLib.PropIni.Is印刷_被保険者証_死亡した利用者を印刷しない = .chk死亡した利用者を印刷しない.Checked

            c印刷_被保険者証一覧.Is3ヶ月後以内に終了する利用者のみ印刷する = .radio3ヶ月後以内に終了する利用者のみ印刷する.Checked
        End With
        ' The cancel path only closes the form and leaves the result unchanged.
        Run.利用者一覧リスト付き_ダイアログ_戻り値 = FCLib.en.吹き出し_戻り値.OK
        クライアントForm_キャンセルボタンClick(Nothing, Nothing)
    End Sub

    Private Sub クライアントForm_キャンセルボタンClick(sender As Object, e As EventArgs)
        クライアントForm.Close()
    End Sub


    ''' <summary>
    ''' Sets the initialisation flag to False before filling any controls.
    ''' </summary>
    Sub InitContorols()
        Dim d As DateTime

        With クライアントForm
            mIs初期化中 = False

            .ComboBox1.SelectedIndex = 0

            d = FCLib.fc.d日付関係.当日
            .MyDate1._My日付 = d
            ' DateSerial with day 0 gives the last day of the previous month. If today is in month
            ' M, this is the last day of month M+23.
            d = DateSerial(FCLib.fc.d日付関係.西暦Y_Int(d), FCLib.fc.d日付関係.西暦M_Int(d) + 24, 0)

            .ComboBox2.BeginUpdate()
            With .ComboBox2.Items
                .Clear()
                ' There are 49 entries, each a month-end, running from M+23 back to M-25, newest
                ' first.
                For i = 0 To 48
                    Dim cd As New FCLib.cComboData(FCLib.fc.d日付関係.和暦YM(d), CStr(d))
                    .Add(cd)
                    ' Day 0 of the entry's own month steps back one month end; for example 30
                    ' April becomes 31 March.
                    d = DateSerial(FCLib.fc.d日付関係.西暦Y_Int(d), FCLib.fc.d日付関係.西暦M_Int(d), 0)
                Next
            End With
            .ComboBox2.EndUpdate()

            ' Restores the choices saved by the preview handler, so they persist between dialogs.
            .chk無効利用者を印刷しない.Checked = FCLib.PropIni.Is印刷_被保険者証_無効利用者を印刷しない
            .chk死亡した利用者を印刷しない.Checked = FCLib.PropIni.Is印刷_被保険者証_死亡した利用者を印刷しない

        End With
    End Sub

    ''' <summary>
    ''' This dialog asks the caller not to show any list.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

End Class
