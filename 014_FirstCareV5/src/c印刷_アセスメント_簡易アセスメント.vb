' Prints the standard assessment sheet. The first class builds the print dialog and the entries of
' the created-record list, and reads the style choice and the issues/wishes-only option from the
' dialog. It writes the style choice back to PropIni_ before each print and passes the assessment
' data with both flags to the second class. The second class fills the cell lists through
' PrintKeikakusyo and shows either a plain preview or an ActiveReports preview.
Imports FCLib
Public Class c印刷_アセスメント_簡易アセスメント
	Inherits Abstract印刷_アセスメント

       Private m画面の入力中データ As cデータ_簡易アセスメント
       Private m印刷ダイアログ As Dlg印刷_アセスメント_簡易アセスメント


       Public Sub New(ByVal ParentFom As System.Windows.Forms.Form,
                      ByVal argFK_利用者 As String,
                      ByVal argArray作成状況リスト() As cデータ_基本,
                      ByVal argSelected作成状況リストIndex As Integer,
                      ByVal argTargetデータ As cデータ_基本,
                      ByVal argKeyOf関連データ As Integer,
                      ByVal argアセスメントデータ As cデータ_簡易アセスメント)

           MyBase.New(ParentFom, argFK_利用者, argArray作成状況リスト, argSelected作成状況リストIndex, argTargetデータ, argKeyOf関連データ)
           ' Holds data still being edited on screen. When it is set, the date selector is
           ' disabled and DoPrint prints this data instead of the selected record.
           m画面の入力中データ = argアセスメントデータ

       End Sub


       Protected Overrides Function make作成状況リストcombodata(ByVal TargetData As cデータ_基本) As cComboData

           Dim w作成番号 As Integer
           Dim アセスメントデータ As cデータ_簡易アセスメント = DirectCast(TargetData, cデータ_簡易アセスメント)
           w作成番号 = アセスメントデータ.作成番号
           ' With display-mode control on, the display number replaces the stored creation number.
           ' For example, 3 formats as "03", then a full-width space and the era date; the item's
           ' value is the registration sequence as a string.
           If mCashManager.m初期値情報.標準アセスメント_表示モード制御 Then
               w作成番号 = アセスメントデータ.表示用_作成番号
           End If
           Return New cComboData(Format(w作成番号, "0#") & "　" &
                                               fc.d日付関係.和暦YMD(アセスメントデータ.作成年月日, False), CStr(アセスメントデータ.登録seq番号))


       End Function

       Protected Overrides Sub Create印刷Dialog()

           m印刷ダイアログ = New Dlg印刷_アセスメント_簡易アセスメント
           If m画面の入力中データ IsNot Nothing Then m印刷ダイアログ.cmb対象帳票作成日.Enabled = False


           ' The handler is attached before the initial radio selection, so restoring the old
           ' style already disables the issues/wishes checkbox.
           AddHandler m印刷ダイアログ.rdo旧様式.CheckedChanged, AddressOf evrdo様式Click
           If PropIni_.PrintOptionアセスメントシート_旧様式印刷 Then
               m印刷ダイアログ.rdo旧様式.Checked = True
           Else
               m印刷ダイアログ.rdo新様式.Checked = True
           End If

       End Sub

       Protected Overrides ReadOnly Property Dlg印刷ダイアログ_アセスメント() As AbstractDlg印刷_アセスメント
           Get
               Return m印刷ダイアログ
           End Get
       End Property

       Protected Overrides Sub doPrint各計画書毎の印刷(arg印刷データ As List(Of List(Of c印刷_Cell)))

           ' The style choice is saved before printing, so the next dialog opens with the same
           ' style.
           PropIni_.PrintOptionアセスメントシート_旧様式印刷 = m印刷ダイアログ.rdo旧様式.Checked
           ' The old-style flag fills the executor's 簡易アセスメント印刷 parameter, so old style takes the
           ' plain preview branch there.
           Dim w印刷 As New c印刷_アセスメント_簡易アセスメント_実行メソッド(DirectCast(PrintTargetData, cデータ_簡易アセスメント),
                                                          PropIni_.PrintOptionアセスメントシート_旧様式印刷,
                                                          m印刷ダイアログ.chk課題希望のみ印刷.Checked)

           w印刷.PrintAt設定ダイアログあり(arg印刷データ)

       End Sub
       Protected Overrides ReadOnly Property Its印刷方向() As en.印刷_方向
           Get
               Return en.印刷_方向.縦
           End Get
       End Property

       Protected Overrides ReadOnly Property 印刷ドキュメント名() As String
           Get
               Return "標準アセスメント"
           End Get
       End Property

       Public Overrides Sub DoPrint()

           ' Without on-screen data, falls back to the record chosen in the list.
           If m画面の入力中データ Is Nothing Then m画面の入力中データ = DirectCast(PrintTargetData, cデータ_簡易アセスメント)
           PropIni_.PrintOptionアセスメントシート_旧様式印刷 = m印刷ダイアログ.rdo旧様式.Checked

           Dim w印刷 As New c印刷_アセスメント_簡易アセスメント_実行メソッド(m画面の入力中データ,
                                                                  PropIni_.PrintOptionアセスメントシート_旧様式印刷,
                                                                  m印刷ダイアログ.chk課題希望のみ印刷.Checked)

           w印刷.DoPrint()
       End Sub

   Private Sub evrdo様式Click(ByVal sender As Object, ByVal e As System.EventArgs)

       ' The issues/wishes-only option can only be changed while the new style is selected.
       If m印刷ダイアログ.rdo新様式.Checked Then
           m印刷ダイアログ.chk課題希望のみ印刷.Enabled = True
       Else
           m印刷ダイアログ.chk課題希望のみ印刷.Enabled = False

       End If

   End Sub


End Class

   Public Class c印刷_アセスメント_簡易アセスメント_実行メソッド
       Inherits Abstract印刷

       Private mデータ_簡易アセスメント As cデータ_簡易アセスメント
       Private m_Is簡易アセスメント印刷 As Boolean = False
       Private m_Is課題希望のみ印刷 As Boolean = False
       ''' <summary>
       ''' If both flags are left out, printing takes the ActiveReports branch and prints all
       ''' content.
       ''' </summary>
       Public Sub New(ByVal argデータ_簡易アセスメント As cデータ_簡易アセスメント,
                       Optional ByVal Is簡易アセスメント印刷 As Boolean = False,
                      Optional ByVal Is課題希望のみ印刷 As Boolean = False)
           mデータ_簡易アセスメント = argデータ_簡易アセスメント
           m_Is簡易アセスメント印刷 = Is簡易アセスメント印刷
           m_Is課題希望のみ印刷 = Is課題希望のみ印刷
       End Sub
       Public Sub PrintAt設定ダイアログあり(ByVal arg印刷データ As List(Of List(Of c印刷_Cell)))
           ' Fills the caller's cell list directly and opens no preview of its own.
           doPrint各計画書毎の印刷(arg印刷データ)
       End Sub

       Protected Overrides Sub doPrint各計画書毎の印刷(ByVal arg印刷データ As List(Of List(Of c印刷_Cell)))

           mデータ_簡易アセスメント.PrintKeikakusyo(arg印刷データ, False)

       End Sub

       Protected Overrides ReadOnly Property Its印刷方向() As en.印刷_方向
           Get
               Return en.印刷_方向.縦

           End Get
       End Property

       Protected Overrides ReadOnly Property 印刷ドキュメント名() As String
           Get
               Return "標準アセスメント"
           End Get
       End Property

       Public Overrides Sub DoPrint()

           Dim w印刷データ As New List(Of List(Of c印刷_Cell))
           Dim w印刷プレビュー As New c印刷プレビュー(Its印刷方向, 印刷ドキュメント名)


           ' Old style puts all cell pages, from index 0 to Count - 1, into the plain preview.
           If m_Is簡易アセスメント印刷 = True Then
               mデータ_簡易アセスメント.PrintKeikakusyo(w印刷データ, False)
               m印刷処理.PrintDataListOfList = w印刷データ
               w印刷プレビュー.Show(0, w印刷データ.Count - 1)
           Else

               Dim wプレビュー As BelriTix.c印刷プレビュー変換
               Dim w印刷定義 As BelriTix.c印刷関連_定義 = m印刷処理.Get印刷設定ForActiveReports
               Dim w利用者 As cCashRiyosya = mCashManager.Get利用者情報(mデータ_簡易アセスメント.FK_利用者)

               ' The preview title is the user's name followed by "様 標準アセスメント".
               wプレビュー = New BelriTix.c印刷プレビュー変換(BelriTix.AR_en.印刷_方向.縦, w利用者.simei & "様 標準アセスメント", w印刷定義, True)
               ' Here the second argument is True, unlike the plain branch, where it is False.
               mデータ_簡易アセスメント.PrintKeikakusyo(w印刷データ, True)
               m印刷処理.PrintDataListOfList = w印刷データ
               wプレビュー.PrintDataListOfList = m印刷処理.Convert印刷CellsToActiveReports
               ' cnt starts as the last index of the converted pages. The delegate adds 1 for each
               ' report page it appends, and Show receives cnt's value at the moment it is called.
               Dim cnt As Integer = wプレビュー.PrintDataListOfList.Count - 1

               Using w帳票 As New rptアセスメント("標準アセスメント", mデータ_簡易アセスメント, m_Is課題希望のみ印刷)

                   ' ActiveReports margins are in inches.
                   With w帳票.PageSettings.Margins
                       .Top = 0.375F
                       .Left = 0.9F
                       .Right = 0.25F
                       .Bottom = 0.15F
                   End With

                   ' Runs the report so its Document.Pages exist for the delegate to append to the
                   ' preview document.
                   w帳票.Run(False)
                   wプレビュー.ModifyDocument =
                           Sub(doc As GrapeCity.ActiveReports.Document.SectionDocument)

                               For Each pg As GrapeCity.ActiveReports.Document.Section.Page In w帳票.Document.Pages

                                   doc.Pages.Add(pg)
                                   cnt += 1
                               Next pg

                           End Sub
                   ' The report is disposed at End Using, after Show returns.
                   wプレビュー.Show(0, cnt)
               End Using


           End If

       End Sub



   End Class
