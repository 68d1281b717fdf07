' Drives the print dialog for one FAX contact sheet and turns the chosen record and dialog options
' into printed cells. The dialog is created first. Printing then copies the record and the dialog
' choices into a search/print object and calls its PrintFAX連絡票. The checkbox handlers keep the
' date box enabled state and the saved prefecture setting in step with the dialog.
Imports FirstCareV5
Imports FCLib
Imports FcStandardReports
Public Class c印刷_日常業務_FAX連絡票
    Inherits Abstract印刷_日常業務

    Private mData As c記録系_基本

    Public Sub New(ByVal ParentFom As Form, argTargetデータ As c記録系_基本)
        MyBase.New(ParentFom)
        mData = argTargetデータ
    End Sub

    Private m印刷ダイアログ As Dlg印刷_日常業務_FAX連絡票
    ''' <summary>
    ''' The handlers are attached before the initial values are set, so those assignments run them
    ''' when they change a checked state. The prefecture checkbox starts from the saved ini value
    ''' "1".
    ''' </summary>
    Protected Overrides Sub Create印刷Dialog()
        m印刷ダイアログ = New Dlg印刷_日常業務_FAX連絡票
        AddHandler m印刷ダイアログ.chk日付有無.CheckedChanged, AddressOf Me.chk日付有無_CheckedChanged
        AddHandler m印刷ダイアログ.chk送付元都道府県名出力フラグ.CheckedChanged, AddressOf Me.chk送付元都道府県名出力フラグ_CheckedChanged

        m印刷ダイアログ.chk日付有無.Checked = True
        m印刷ダイアログ.txt日付._My日付 = fc.d日付関係.当日(False)
        m印刷ダイアログ.chk送付元都道府県名出力フラグ.Checked = (PropIni.日常業務_FAX連絡票_都道府県出力 = "1")
    End Sub

    Protected Overrides ReadOnly Property Dlg印刷ダイアログ_日常業務 As AbstractDlg印刷_日常業務
        Get
            Return m印刷ダイアログ
        End Get
    End Property

    Protected Overrides Sub doPrint各計画書毎の印刷(arg印刷データ As List(Of List(Of c印刷_Cell)))
        Dim txInfo As New cデータ_日常業務_FAX連絡票_検索印刷用
        With mData

            txInfo.年月日 = mData.年月日
            txInfo.時刻 = mData.時刻
            txInfo.区分 = mData.区分
            txInfo.宛先_種類 = mData.宛先_種類
            txInfo.作成者 = mData.作成者
            txInfo.表題 = mData.表題
            txInfo.内容 = mData.内容
            ' This overwrites the 作成者 assigned above. The print object ends up holding 報告者, which
            ' PrintFAX連絡票 uses to look up the staff name.
            txInfo.作成者 = mData.報告者
            txInfo.送信先 = mData.送信先
            txInfo.担当者1 = mData.担当者1
            txInfo.担当者2 = mData.担当者2
            txInfo.TEL = mData.TEL
            txInfo.FAX = mData.FAX
            txInfo.送信枚数 = mData.送信枚数

            ' The office selection decides the sender block: a facility selection or an empty key
            ' uses the company's own data.
            txInfo.印刷用_PK_事業所番号 = m印刷ダイアログ.MyComboBox自社事業所名称リスト1._GetSelected事業所PK_Key
            txInfo.印刷用_事業所名称 = m印刷ダイアログ.MyComboBox自社事業所名称リスト1._GetSelected事業所名称
            txInfo.印刷用_Selected住宅 = m印刷ダイアログ.MyComboBox自社事業所名称リスト1._Selected住宅施設
            txInfo.印刷用_送付元都道府県名出力フラグ = m印刷ダイアログ.chk送付元都道府県名出力フラグ.Checked
            txInfo.印刷用_日付有無フラグ = m印刷ダイアログ.chk日付有無.Checked
            txInfo.印刷用_日付 = m印刷ダイアログ.txt日付._My日付

            txInfo.PrintFAX連絡票(arg印刷データ)
        End With
    End Sub

    Protected Overrides ReadOnly Property Its印刷方向 As en.印刷_方向
        Get
            Return en.印刷_方向.縦
        End Get
    End Property


    Protected Overrides ReadOnly Property 印刷ドキュメント名 As String
        Get
            Return "FAX連絡票"
        End Get
    End Property
    Private Sub chk日付有無_CheckedChanged(sender As Object, e As EventArgs)
        m印刷ダイアログ.txt日付.Enabled = m印刷ダイアログ.chk日付有無.Checked
    End Sub

    Private Sub chk送付元都道府県名出力フラグ_CheckedChanged(sender As Object, e As EventArgs)
        ' Saves the choice as "1" or "0", so the next dialog starts with the same setting.
        PropIni.日常業務_FAX連絡票_都道府県出力 = IIf(m印刷ダイアログ.chk送付元都道府県名出力フラグ.Checked, "1", "0").ToString
    End Sub
End Class
