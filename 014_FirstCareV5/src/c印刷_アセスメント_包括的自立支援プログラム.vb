' Written from its caller (f2アセスメント_一覧表示's 包括的自立支援印刷), its sibling c印刷_アセスメント_簡易アセスメント and the sheet printer Abstractアセスメント_包括的自立支援プログラム.GoPrint.

''' <summary>
''' Print class of the 包括的自立支援プログラム assessment: the dialog lists the user's 在宅の検討 records by
''' 作成番号 and date, and GoPrint adds the chosen one and its care-check sheets to the pages.
''' </summary>
Public Class c印刷_アセスメント_包括的自立支援プログラム
    Inherits Abstract印刷_アセスメント

    Private m印刷ダイアログ As AbstractDlg印刷_アセスメント

    Public Sub New(ByVal ParentFom As System.Windows.Forms.Form,
                   ByVal argFK_利用者 As String,
                   ByVal argArray作成状況リスト() As cデータ_基本,
                   ByVal argSelected作成状況リストIndex As Integer,
                   ByVal argTargetデータ As cデータ_基本,
                   ByVal argKeyOf関連データ As Integer)
        MyBase.New(ParentFom, argFK_利用者, argArray作成状況リスト, argSelected作成状況リストIndex, argTargetデータ, argKeyOf関連データ)
    End Sub

    Protected Overrides Function make作成状況リストcombodata(ByVal TargetData As cデータ_基本) As cComboData
        Dim d As cデータ_包括的自立支援プログラム_在宅の検討 = DirectCast(TargetData, cデータ_包括的自立支援プログラム_在宅の検討)
        Return New cComboData(Format(d.作成番号, "0#") & "　" & fc.d日付関係.和暦YMD(d.作成年月日, False), CStr(d.登録seq番号))
    End Function

    Protected Overrides Sub Create印刷Dialog()
        ' No dialog of its own was shipped: the plain assessment print dialog serves.
        m印刷ダイアログ = New AbstractDlg印刷_アセスメント
        m印刷ダイアログ.Text = "包括的自立支援プログラムの印刷"
    End Sub

    Protected Overrides ReadOnly Property Dlg印刷ダイアログ_アセスメント() As AbstractDlg印刷_アセスメント
        Get
            Return m印刷ダイアログ
        End Get
    End Property

    Protected Overrides Sub doPrint各計画書毎の印刷(arg印刷データ As List(Of List(Of c印刷_Cell)))
        ' GoPrint appends to m印刷処理.PrintDataListOfList, which DoPrint has set to arg印刷データ.
        m印刷処理.PrintDataListOfList = arg印刷データ
        Abstractアセスメント_包括的自立支援プログラム.GoPrint(DirectCast(PrintTargetData, cデータ_包括的自立支援プログラム_在宅の検討))
    End Sub

    Protected Overrides ReadOnly Property Its印刷方向() As en.印刷_方向
        Get
            Return en.印刷_方向.縦
        End Get
    End Property

    Protected Overrides ReadOnly Property 印刷ドキュメント名() As String
        Get
            Return "包括的自立支援プログラム"
        End Get
    End Property
End Class
