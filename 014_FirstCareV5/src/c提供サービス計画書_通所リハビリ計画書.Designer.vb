Imports FCLib
Imports FCLib.fc.d日付関係

Public Class c提供サービス計画書_通所リハビリ計画書
    Inherits Abstract画面_基本_計画書関連

    Private WithEvents クライアントForm As f提供サービス計画書_通所リハビリ計画書

    Private mData As cデータ_提供サービス計画書_通所リハビリ計画書
    Private Myページ切り替えボタン As My提供サービス計画書ページ切り替えボタン_通所リハビリ
    Private m印刷処理クラス As c提供サービス計画書_印刷_通所リハビリ

    Public Overrides ReadOnly Property PropData As cデータ_基本
        Get
            Return mData
        End Get
    End Property

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides ReadOnly Property 画面_DataSelectList As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb計画作成日
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_クライアントForm As System.Windows.Forms.Form
        Get
            Return クライアントForm
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_利用者パネル As My利用者パネル
        Get
            Return クライアントForm.My利用者パネル1
        End Get
    End Property

    Public Sub New()

        クライアントForm = New f提供サービス計画書_通所リハビリ計画書
        クライアントForm.My提供_計画書PageButton1.Visible = False


        Myページ切り替えボタン = New My提供サービス計画書ページ切り替えボタン_通所リハビリ
        Myページ切り替えボタン.Location = クライアントForm.My提供_計画書PageButton1.Location
        クライアントForm.Controls.Add(Myページ切り替えボタン)
        Myページ切り替えボタン.BringToFront()

        m無視するコントロール = New Control() {Myページ切り替えボタン}

        AddHandler_Sub()

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim itemList As List(Of cItemData) = CreateControlList()
        SetContextMenu(cデータ_提供サービス計画書_通所リハビリ計画書.TableName, itemList, "")
        mData = New cデータ_提供サービス計画書_通所リハビリ計画書(itemList, cデータ_提供サービス計画書_通所リハビリ計画書.TableName)


        Me.mFindKey = "[FK_計画基準] = '{0}'"
        Me.mSelIndex = c提供サービス計画書_基本情報_通所リハビリ.通所リハビリ作成状況ComboLastSelectedIndex
    End Sub

    Protected Overrides Function Createデータ_基本インスタンス() As cデータ_基本
        Return New cデータ_提供サービス計画書_基本情報_通所リハビリ
    End Function

    Public Overrides Sub InvokeMakeList(Optional findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")
        mViewList = MakeListOfNew("T_サービス計画_提供_基本情報", String.Format("[FK_利用者] = '{0}' And [サービス区分] = {1}", mFirstCare_共通情報.Selected利用者Key, 16), "[計画書番号] desc")
        MyBase.InvokeMakeList("", "", "", "", "", "")
    End Sub

    Public Overrides Function InvokeMakeListData(d As cデータ_基本) As cComboData
        Dim 基本情報 As Abstractデータ_提供サービス計画書_基本情報v5 = DirectCast(d, Abstractデータ_提供サービス計画書_基本情報v5)
        Return New cComboData(Format(基本情報.計画書番号, "0#") & "　" & 和暦YMD(基本情報.計画基準日, False), CStr(基本情報.PK_計画基準))
    End Function

    Public Overrides Sub クライアントForm_DataListSelected(sender As Object, e As EventArgs)
        MyBase.クライアントForm_DataListSelected(sender, e)
        c提供サービス計画書_基本情報_通所リハビリ.通所リハビリ作成状況ComboLastSelectedIndex = mSelIndex
    End Sub

    Protected Overrides Sub Create印刷処理クラスインスタンス()
        m印刷処理クラス = New c提供サービス計画書_印刷_通所リハビリ(クライアントForm, mFirstCare_共通情報.Selected利用者Key, mViewList, c提供サービス計画書_基本情報_通所リハビリ.通所リハビリ作成状況ComboLastSelectedIndex, mData, mData.FK_計画基準)
    End Sub

    Protected Overrides ReadOnly Property 印刷処理クラス As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property

    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(sender As Object, e As EventArgs)

    End Sub

    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()

        With クライアントForm
            AddHandler .My提供_計画書PageButton1._MyButtonsClicking, AddressOf クライアントForm_ページ切り替えボタンClicking

            AddHandler .tb解決すべき課題.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Tab1
            AddHandler .tb長期目標.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Tab1
            AddHandler .tb短期目標.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Tab1
            AddHandler .tb本人及び家族の希望.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Tab1
            AddHandler .tbお願い.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Tab1

            AddHandler .tb項目1.TextChanged, AddressOf クライアントForm_TextSizeChanged_Tab2
            AddHandler .tb項目2.TextChanged, AddressOf クライアントForm_TextSizeChanged_Tab2
            AddHandler .tb項目3.TextChanged, AddressOf クライアントForm_TextSizeChanged_Tab2
            AddHandler .tb内容1.TextChanged, AddressOf クライアントForm_TextSizeChanged_Tab2
            AddHandler .tb内容2.TextChanged, AddressOf クライアントForm_TextSizeChanged_Tab2
            AddHandler .tb内容3.TextChanged, AddressOf クライアントForm_TextSizeChanged_Tab2
            AddHandler .tb留意事項1.TextChanged, AddressOf クライアントForm_TextSizeChanged_Tab2
            AddHandler .tb留意事項2.TextChanged, AddressOf クライアントForm_TextSizeChanged_Tab2
            AddHandler .tb留意事項3.TextChanged, AddressOf クライアントForm_TextSizeChanged_Tab2

            AddHandler .tb評価.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Tab3
        End With
    End Sub

    Private Sub クライアントForm_ページ切り替えボタンClicking(sender As MyButton, ByRef isCancel As Boolean)
        Dim isChanged As Boolean

        カテゴリ別共通リスト_Clicking(isChanged)

        クライアントForm.My提供_計画書PageButton1.変更フラグ = isChanged
    End Sub

    Public Overrides Sub bcInitCombo(combo As ComboBox)
        MyBase.bcInitCombo(combo)
        If combo Is Nothing OrElse combo.Tag Is Nothing Then Exit Sub
        Dim keyStr As String = CStr(combo.Tag)
        Dim p1 As String() = Nothing
        Dim p2 As String = combo.Name

        Dim 個々のデータ As cデータ_ログイン

        With combo
            If InStr(keyStr, "作成者") > 0 Or InStr(keyStr, "評価者") > 0 Then       '[補足情報]に職員リストを表示
                .Items.Clear()
                For Each 個々のデータ In mCashManager.mSyokuinJoho
                    If 個々のデータ Is Nothing Then
                        Continue For
                    End If

                    If 個々のデータ.IsYuko Then
                        .Items.Add(New cComboData(個々のデータ.Sei & " " & 個々のデータ.Mei, 個々のデータ.SyokuinCode))
                    End If
                Next
            End If

            If InStr(keyStr, "報酬区分") > 0 Then
                .Items.Clear()
                For i As Integer = 1 To 10
                    .Items.Add(i)
                Next
            End If
        End With
    End Sub

    Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)

    End Sub

    Public Overrides Function InvokeScreen2Data() As Boolean
        If MyBase.InvokeScreen2Data Then
            With クライアントForm
                If .time1.TextBox1.Text = "  :  " Then
                    mData.プログラム_時刻1 = Nothing
                Else
                    mData.プログラム_時刻1 = DateJp.CDate(西暦YMD(Now) & " " & 時間HM(mData.プログラム_時刻1, False))
                End If
                If .time2.TextBox1.Text = "  :  " Then
                    mData.プログラム_時刻2 = Nothing
                Else
                    mData.プログラム_時刻2 = DateJp.CDate(西暦YMD(Now) & " " & 時間HM(mData.プログラム_時刻2, False))
                End If

                If .Time3.TextBox1.Text = "  :  " Then
                    mData.プログラム_時刻3 = Nothing
                Else
                    mData.プログラム_時刻3 = DateJp.CDate(西暦YMD(Now) & " " & 時間HM(mData.プログラム_時刻3, False))
                End If
                If .time4.TextBox1.Text = "  :  " Then
                    mData.プログラム_時刻4 = Nothing
                Else
                    mData.プログラム_時刻4 = DateJp.CDate(西暦YMD(Now) & " " & 時間HM(mData.プログラム_時刻4, False))
                End If
                If .time5.TextBox1.Text = "  :  " Then
                    mData.プログラム_時刻5 = Nothing
                Else
                    mData.プログラム_時刻5 = DateJp.CDate(西暦YMD(Now) & " " & 時間HM(mData.プログラム_時刻5, False))
                End If
                If .time6.TextBox1.Text = "  :  " Then
                    mData.プログラム_時刻6 = Nothing
                Else
                    mData.プログラム_時刻6 = DateJp.CDate(西暦YMD(Now) & " " & 時間HM(mData.プログラム_時刻6, False))
                End If
                If .time7.TextBox1.Text = "  :  " Then
                    mData.プログラム_時刻7 = Nothing
                Else
                    mData.プログラム_時刻7 = DateJp.CDate(西暦YMD(Now) & " " & 時間HM(mData.プログラム_時刻7, False))
                End If
                If .time8.TextBox1.Text = "  :  " Then
                    mData.プログラム_時刻8 = Nothing
                Else
                    mData.プログラム_時刻8 = DateJp.CDate(西暦YMD(Now) & " " & 時間HM(mData.プログラム_時刻8, False))
                End If
                If .time9.TextBox1.Text = "  :  " Then
                    mData.プログラム_時刻9 = Nothing
                Else
                    mData.プログラム_時刻9 = DateJp.CDate(西暦YMD(Now) & " " & 時間HM(mData.プログラム_時刻9, False))
                End If
                If .time10.TextBox1.Text = "  :  " Then
                    mData.プログラム_時刻10 = Nothing
                Else
                    mData.プログラム_時刻10 = DateJp.CDate(西暦YMD(Now) & " " & 時間HM(mData.プログラム_時刻10, False))
                End If
                If .time11.TextBox1.Text = "  :  " Then
                    mData.プログラム_時刻11 = Nothing
                Else
                    mData.プログラム_時刻11 = DateJp.CDate(西暦YMD(Now) & " " & 時間HM(mData.プログラム_時刻11, False))
                End If
                If .time12.TextBox1.Text = "  :  " Then
                    mData.プログラム_時刻12 = Nothing
                Else
                    mData.プログラム_時刻12 = DateJp.CDate(西暦YMD(Now) & " " & 時間HM(mData.プログラム_時刻12, False))
                End If
                If .time13.TextBox1.Text = "  :  " Then
                    mData.プログラム_時刻13 = Nothing
                Else
                    mData.プログラム_時刻13 = DateJp.CDate(西暦YMD(Now) & " " & 時間HM(mData.プログラム_時刻13, False))
                End If
                If .time14.TextBox1.Text = "  :  " Then
                    mData.プログラム_時刻14 = Nothing
                Else
                    mData.プログラム_時刻14 = DateJp.CDate(西暦YMD(Now) & " " & 時間HM(mData.プログラム_時刻14, False))
                End If
                If .time15.TextBox1.Text = "  :  " Then
                    mData.プログラム_時刻15 = Nothing
                Else
                    mData.プログラム_時刻15 = DateJp.CDate(西暦YMD(Now) & " " & 時間HM(mData.プログラム_時刻15, False))
                End If
                If .time16.TextBox1.Text = "  :  " Then
                    mData.プログラム_時刻16 = Nothing
                Else
                    mData.プログラム_時刻16 = DateJp.CDate(西暦YMD(Now) & " " & 時間HM(mData.プログラム_時刻16, False))
                End If
                If .time開始.TextBox1.Text = "  :  " Then
                    mData.提供開始時刻 = Nothing
                Else
                    mData.提供開始時刻 = DateJp.CDate(西暦YMD(Now) & " " & 時間HM(mData.提供開始時刻, False))
                End If
                If .time終了.TextBox1.Text = "  :  " Then
                    mData.提供終了時刻 = Nothing
                Else
                    mData.提供終了時刻 = DateJp.CDate(西暦YMD(Now) & " " & 時間HM(mData.提供終了時刻, False))
                End If

            End With
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub クライアントForm_TextSizeChanged_Tab1(sender As Object, e As EventArgs)
        With クライアントForm
            .gb解決すべき課題.Height = .tb解決すべき課題.Top + .tb解決すべき課題.Height + 10

            .gb本人及び家族の希望.Top = .gb解決すべき課題.Top + .gb解決すべき課題.Height + 10
            .gb本人及び家族の希望.Height = .tb本人及び家族の希望.Top + .tb本人及び家族の希望.Height + 10

            .gb長期目標.Height = .tb長期目標.Top + .tb長期目標.Height + 10
            .gb短期目標.Height = .tb短期目標.Top + .tb短期目標.Height + 10


            Dim i1 As Integer
            If .gb長期目標.Height > .gb短期目標.Height Then
                i1 = .gb長期目標.Top + .gb長期目標.Height + 10
            Else
                i1 = .gb短期目標.Top + .gb短期目標.Height + 10
            End If
            .gbお願い.Top = i1
            .gbお願い.Height = .tbお願い.Top + .tbお願い.Height + 10

            Dim i2 As Integer
            If .gbお願い.Top + .gbお願い.Height > .gb本人及び家族の希望.Top + .gb本人及び家族の希望.Height Then
                i2 = .gbお願い.Top + .gbお願い.Height + 5
            Else
                i2 = .gb本人及び家族の希望.Top + .gb本人及び家族の希望.Height + 5
            End If
            .gb援助目標.Height = .gb解決すべき課題.Top + i2 + 5

        End With

    End Sub
    Private Sub クライアントForm_TextSizeChanged_Tab2(sender As Object, e As EventArgs)
        With クライアントForm
            Dim tbs As TransTextbox() = New TransTextbox() {.tb項目1, .tb内容1, .tb留意事項1}
            SetMaxGyo(tbs)
            .lbl午前.Top = .tb項目1.Top + (.tb項目1.Height / 2)

            Dim i() As Integer = New Integer() {.tb項目1.Top + .tb項目1.Height, .tb内容1.Top + .tb内容1.Height, .tb留意事項1.Top + .tb留意事項1.Height}
            .tb項目2.Top = Max(i)
            .tb内容2.Top = Max(i)
            .tb留意事項2.Top = Max(i)

            Dim tbs2 As TransTextbox() = New TransTextbox() {.tb項目2, .tb内容2, .tb留意事項2}
            SetMaxGyo(tbs2)
            .lbl日中.Top = .tb項目2.Top + (.tb項目2.Height / 2)

            Dim i2() As Integer = New Integer() {.tb項目2.Top + .tb項目2.Height, .tb内容2.Top + .tb内容2.Height, .tb留意事項2.Top + .tb留意事項2.Height}
            .tb項目3.Top = Max(i2)
            .tb内容3.Top = Max(i2)
            .tb留意事項3.Top = Max(i2)

            Dim tbs3 As TransTextbox() = New TransTextbox() {.tb項目3, .tb内容3, .tb留意事項3}
            SetMaxGyo(tbs3)
            .lbl午後.Top = .tb項目3.Top + (.tb項目3.Height / 2)

            .gb個別援助内容.Height = .tb項目1.Height + .tb項目2.Height + .tb項目3.Height + 90

        End With
    End Sub
    Private Sub クライアントForm_TextSizeChanged_Tab3(sender As Object, e As EventArgs)
        With クライアントForm
            .gb評価.Height = .tb評価.Height + 90
        End With
    End Sub
    Private Function Max(i() As Integer) As Integer
        Dim r As Integer = 0
        For j As Integer = 0 To i.Length - 1
            If i(j) > r Then
                r = i(j)
            End If
        Next
        Return r
    End Function
    Private Sub SetMaxGyo(ByRef tbs As TransTextbox())
        Dim i_max As Integer = 0

        For Each tb As TransTextbox In tbs
            If i_max < tb.入力行数 Then
                i_max = tb.入力行数
            End If
        Next

        For Each tb As TransTextbox In tbs
            tb.グループ最大行数 = i_max
            tb.ChangeHeight()
        Next

    End Sub

End Class
