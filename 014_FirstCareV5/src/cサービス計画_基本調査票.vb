' Drives the basic-survey screen of a service plan. The constructor creates the f基本調査票 form, wires
' its events, collects its controls into a cItemData list and gives that list with the table name
' to the data object, which the base class reads and writes. bcInitCombo fills combo boxes by
' their Tag. The record list is rebuilt for the selected user, and a new record is prefilled from
' cached user and insurer data through the same routine as the copy button. A print-in-progress
' flag lets a save reached through printing refresh the user list and restart the form.
Imports System.Data.SqlClient
Imports FCLib
Imports FCLib.cCalendar_Static

Public Class cサービス計画_基本調査票
   Inherits Abstract画面_基本_計画書関連

   Public Const DB_TBL_NAME As String = "T_サービス計画_居宅_基本調査"

   Dim mData As cデータ_サービス計画_基本調査票

   Public Overrides ReadOnly Property PropData() As cデータ_基本
      Get
         Return mData
      End Get
   End Property

   Dim WithEvents クライアントForm As f基本調査票

   ''' <summary>
   ''' The form is created first because AddHandler_Sub and CreateControlList both work on it. The
   ''' one itemlist then feeds both the context menu and the data object, so both see the same set
   ''' of controls.
   ''' </summary>
   Public Sub New()
      クライアントForm = New f基本調査票()

      Me.AddHandler_Sub()
      Run.クライアントForm = クライアントForm
      Run.クライアントFormLoadCompeted = True

      Dim itemlist As System.Collections.Generic.List(Of cItemData)
      itemlist = MyBase.CreateControlList()

      mBrivariaModule.SetContextMenu(DB_TBL_NAME, itemlist)
      mData = New cデータ_サービス計画_基本調査票(itemlist, DB_TBL_NAME)

   End Sub
   ''' <summary>
   ''' The copy button runs the same prefill routine that 新規作成時の処理 uses for a new record.
   ''' </summary>
   Public Overrides Sub AddHandler_Sub()
      MyBase.AddHandler_Sub()
      '各画面の独自処理
      'スーパークラスのコントロール群読み取り処理で、全ての項目の設定を行うため
      '個別での設定は必要なし
      AddHandler クライアントForm.btn複写.Click, AddressOf クライアントForm_現在情報複写Click

   End Sub

   ''' <summary>
   ''' Chooses the item list by a substring of the combo's Tag, not its name. Each test is
   ''' independent and each branch clears the items first, so a tag matching two keys ends with the
   ''' later list. A combo without a Tag keeps what the base set up.
   ''' </summary>
   Public Overrides Sub bcInitCombo(combo As ComboBox)
      MyBase.bcInitCombo(combo)
      If combo Is Nothing OrElse combo.Tag Is Nothing Then Exit Sub
      With combo
         Dim s名称tag As String = CType(combo.Tag, String)
         Dim コメント As String = combo.Name
         Dim findData1() As String = Nothing

         If InStr(s名称tag, "介護区分") > 0 Then
            .Items.Clear()
            ' The blank first entry lets the field stay unset. The support-office and staff lists
            ' get no blank entry.
            .Items.Add(New cComboData("", ""))

            .Items.Add(New cComboData("事業対象者", "事業対象者"))
            .Items.Add(New cComboData("要支援１", "要支援１"))
            .Items.Add(New cComboData("要支援２", "要支援２"))
            .Items.Add(New cComboData("要介護１", "要介護１"))
            .Items.Add(New cComboData("要介護２", "要介護２"))
            .Items.Add(New cComboData("要介護３", "要介護３"))
            .Items.Add(New cComboData("要介護４", "要介護４"))
            .Items.Add(New cComboData("要介護５", "要介護５"))

         End If

         If InStr(s名称tag, "支援事業所_番号") > 0 Then
            .Items.Clear()
            ' Each office is added at most once, because the inner loop stops at the first service
            ' type it handles. That type picks the display name, and the office number becomes the
            ' key that the copy routine matches against the insurer's designated office.
            For Each j As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2
               For Each s As String In mCashManager.支援事業サービス種類群
                  If j IsNot Nothing AndAlso j.PK_サービス事業者 <> "" AndAlso j.GetTantoService(s) Then
                     If j.有効フラグ <> "" Then
                        .Items.Add(New cComboData(j.GetKobetuMeisyo(s), j.事業所番号))
                        Exit For
                     End If
                  End If
               Next
            Next
         End If

         If InStr(s名称tag, "計画作成者コード") > 0 Then
            .Items.Clear()
            For Each d As cデータ_ログイン In mCashManager.mSyokuinJoho
               ' Only staff with IsYuko are listed. Each is shown as surname, space, given name,
               ' with the staff code as key, which the copy routine matches against TantosyaId.
               If d IsNot Nothing AndAlso d.IsYuko Then .Items.Add(New cComboData(d.Sei & " " & d.Mei, d.SyokuinCode))
            Next
         End If

         If InStr(s名称tag, "寝たきり度") > 0 Then
            .Items.Clear()
            .Items.Add(New cComboData("", ""))
            .Items.Add(New cComboData("自立", "自立"))
            .Items.Add(New cComboData("Ｊ１", "Ｊ１"))
            .Items.Add(New cComboData("Ｊ２", "Ｊ２"))
            .Items.Add(New cComboData("Ａ１", "Ａ１"))
            .Items.Add(New cComboData("Ａ２", "Ａ２"))
            .Items.Add(New cComboData("Ｂ１", "Ｂ１"))
            .Items.Add(New cComboData("Ｂ２", "Ｂ２"))
            .Items.Add(New cComboData("Ｃ１", "Ｃ１"))
            .Items.Add(New cComboData("Ｃ２", "Ｃ２"))
         End If

         If InStr(s名称tag, "認知症度") > 0 Then
            .Items.Clear()
            .Items.Add(New cComboData("", ""))
            .Items.Add(New cComboData("自立", "自立"))
            .Items.Add(New cComboData("Ⅰ", "Ⅰ"))
            .Items.Add(New cComboData("Ⅱa", "Ⅱa"))
            .Items.Add(New cComboData("Ⅱb", "Ⅱb"))
            .Items.Add(New cComboData("Ⅲa", "Ⅲa"))
            .Items.Add(New cComboData("Ⅲb", "Ⅲb"))
            .Items.Add(New cComboData("Ⅳ", "Ⅳ"))
            .Items.Add(New cComboData("Ｍ", "Ｍ"))
         End If
      End With

   End Sub

   Protected Overrides Sub Create印刷処理クラスインスタンス()
      m印刷処理クラス = New c印刷_サービス計画_基本調査票(クライアントForm, mFirstCare_共通情報.Selected利用者Key, mData, mData.更新キー)
   End Sub

   Dim m印刷処理クラス As c印刷_サービス計画_基本調査票

   Protected Overrides ReadOnly Property 印刷処理クラス() As I印刷_計画書系_基本
      Get
         Return m印刷処理クラス
      End Get
   End Property

   Protected Overrides Sub 印刷処理クラス_ダイアログLoad(sender As Object, e As EventArgs)

   End Sub

   Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), isEnabled As Boolean)
      MyBase.InvokeEnabledControls(itemList, isEnabled)
   End Sub

   Public Overrides Sub InvokeMakeList(Optional findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")
      '全件検索仕様
      mViewList = cデータ_基本.MakeList(Of cデータ_サービス計画_基本調査票)(DB_TBL_NAME, "[FK_利用者] = '" & Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''") & "'", "[基本調査票_番号] desc")
      MyBase.InvokeMakeList()
   End Sub

   Public Overrides Function InvokeMakeListData(d As cデータ_基本) As cComboData
      Dim d1 As cデータ_サービス計画_基本調査票
      d1 = d
      ' Pads the number to two digits and adds the Japanese-era creation date. For example, number
      ' 3 becomes 03, then a full-width space, then the date. The update key is the value behind
      ' each entry.
      Return New cComboData(Format(d1.基本調査票_番号, "0#") & "　" & fc.d日付関係.和暦YMD(d1.基本調査票_作成日), d1.更新キー)

   End Function

   Public Overrides Sub Invoke新規作成時DataSet(NewDate As Date, NewK1Data As cデータ_計画書_計画書1, NewService As String, Newひな型 As cデータ_日常業務_日誌_基本)
      '新規作成用データセットを備える
      '値の初期化
      mData.基本調査票_作成日 = NewDate
      ' Only the creation date and the user key are set here. The other parameters are not used.
      mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key

   End Sub
   ''' <summary>
   ''' After copying into a new record, resets the creation date in both the data and the date
   ''' control to NewDate, so a copied date does not carry over, and sets IsUpdate to False.
   ''' </summary>
   Public Overrides Sub 新規作成のデータ複写後の処理()
      With クライアントForm
         mData.基本調査票_作成日 = NewDate
         クライアントForm.MyDate3._My日付 = NewDate
         Me.IsUpdate = False
      End With
   End Sub

   ''' <summary>
   ''' The name panels are cleared by hand before the base clear, whose result is returned.
   ''' </summary>
   Public Overrides Function InvokeClearData() As Boolean
      クライアントForm.NameKanaPanel.Text = ""
      クライアントForm.NamePanel.Text = ""
      Return MyBase.InvokeClearData()
   End Function

   ''' <summary>
   ''' After the base fills the controls, the name panels are filled from the cache for the record's
   ''' own user, each with a leading full-width space. The kana panel shows surname and given name
   ''' separated by a space.
   ''' </summary>
   Public Overrides Sub InvokeData2Screen()
      MyBase.InvokeData2Screen()
      クライアントForm.NamePanel.Text = "　" & mCashManager.Get利用者情報(mData.FK_利用者).simei
      クライアントForm.NameKanaPanel.Text = "　" & mCashManager.Get利用者情報(mData.FK_利用者).KanaSei & " " & mCashManager.Get利用者情報(mData.FK_利用者).KanaMei

   End Sub
   Public Overrides Function InvokeScreen2Data() As Boolean
      Return MyBase.InvokeScreen2Data()
   End Function

   Public Overrides Sub 利用者リスト更新()
      ' Hands this table's number and date column names, and the user list's latest-number and
      ' date column names, to the shared update before the base refresh.
      mBrivariaModule.利用者個人_計画書作成日_update(DB_TBL_NAME, "基本調査票_番号", "基本調査票_最新作成番号", "基本調査票_作成日", "基本調査票_最終更新日")
      MyBase.利用者リスト更新()
   End Sub

   ''' <summary>
   ''' Prefills a new record exactly as pressing the copy button does. The handler ignores sender
   ''' and e, so Nothing is passed.
   ''' </summary>
   Public Overrides Sub 新規作成時の処理()
      クライアントForm_現在情報複写Click(Nothing, Nothing)
   End Sub
   ''' <summary>
   ''' Copies the selected user's cached profile, plus the insurer data taken at cCalendar.MaxDate,
   ''' into the form. Text is cut with Left to each control's limit. For example, a 40-character
   ''' address going into a 30-character box keeps its first 30 characters.
   ''' </summary>
   Private Sub クライアントForm_現在情報複写Click(sender As Object, e As EventArgs)
      Dim r As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
      Dim h As cCashHokensyo = r.GetHokensyoInf(cCalendar.MaxDate)

      With クライアントForm
         .txt利用者氏名.Text = Left(r.Sei & " " & r.Mei, .txt利用者氏名.MaxLength)
         .txtフリガナ.Text = Left(r.KanaSei & " " & r.KanaMei, .txtフリガナ.MaxLength)
         .date生年月日._My日付 = r.birth
         .hist都道府県_利用者住所._Myデータ取得または設定 = r.JusyoKen
         .hist市区町村_利用者住所._Myデータ取得または設定 = r.JusyoSiku
         .txt利用者_住所.Text = Left(r.JusyoSonota1 & r.JusyoSonota2, .txt利用者_住所.MaxLength)
         .txt利用者TEL.Text = r.TEL
         .txt被保険者番号.Text = h.HihoNo
         .zip利用者住所._My郵便番号 = r.yubinNo
         ' Any other value leaves both radio buttons as they were.
         If r.seibetu = "男性" Then
            .rb男性.Checked = True
         ElseIf r.seibetu = "女性" Then
            .rb女性.Checked = True
         End If
         .cmb介護区分.Text = h.Yokaigodo
         .Date有効FROM._My日付 = h.kaisiBi          '事業所 開始日
         ' MaxDate marks an open-ended period, so the end date is set only when there is a real
         ' end. Otherwise the control keeps its current value.
         If cCalendar.MaxDate <> h.syuryoBi Then .Date有効TO._My日付 = h.syuryoBi          '     終了日

         Dim CD As cComboData, CD2 As cComboData
         ' Selection is made by internal key. If no item matches, the current selection stays.
         For Each CD In .cmb支援事業所名.Items
            If h.SiteiJigyosyoNo43_Jno = CD.内部キー Then .cmb支援事業所名.SelectedItem = CD : Exit For
         Next

         For Each CD2 In .cmb作成担当者.Items
            If r.TantosyaId = CD2.内部キー Then .cmb作成担当者.SelectedItem = CD2 : Exit For
         Next
         .txt緊急氏名.Text = Left(r.Renraku1_Simei, .txt緊急氏名.MaxLength)

         .hist都道府県_緊急._Myデータ取得または設定 = r.Renraku1_JusyoKen
         .hist市区町村_緊急._Myデータ取得または設定 = r.Renraku1_JusyoSiku
         .Zip緊急連絡先._My郵便番号 = r.Renraku1_YubinNo
         .txt緊急住所.Text = Left(r.Renraku1_JusyoSonota1 & r.Renraku1_JusyoSonota2, .txt緊急住所.MaxLength)
         .txt緊急TEL.Text = r.Renraku1_TEL

         ' These are custom combo wrappers, so their limit is _MyMax漢字文字数 rather than MaxLength.
         .cmb主治医施設.ComboBox1.Text = Left(r.Syujii_ByoinMei, .cmb主治医施設._MyMax漢字文字数)
         .cmb主治医名.ComboBox1.Text = Left(r.Syujii_Simei & " " & r.Syujii_ByoinKaMei, .cmb主治医名._MyMax漢字文字数)
         .hist都道府県_主治医._Myデータ取得または設定 = r.Syujii_JusyoKen
         .hist市区町村_主治医._Myデータ取得または設定 = r.Syujii_JusyoSiku
         .txt主治医住所.Text = Left(r.Syujii_JusyoSonota1 & r.Syujii_JusyoSonota2, .txt主治医住所.MaxLength)
         .zip主治医._My郵便番号 = r.Syujii_YubinNo
         .txt主治医TEL.Text = r.Syujii_TEL

         Dim msg As String = "「基本情報」から家族図を取得しますか？"
         ' The family diagram is replaced only if the user answers Yes.
         If MessageBox.Show(msg, "FirstCare", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            .My家族図_画面用1.Data2Screen(mBrivariaModule.Get家族構成図From基本情報(mFirstCare_共通情報.Selected利用者Key))
         End If
      End With

   End Sub


   ''' <summary>
   ''' True only while Click_印刷ボタン is inside the base print call.
   ''' </summary>
   Private mIs印刷処理中 As Boolean = False
   Public Overrides Sub bc保存成功()
      MyBase.bc保存成功()

      ' A save reached from the print flow also renews the user-list cache and restarts the form.
      If mIs印刷処理中 Then
         m利用者リスト.RenewCashAndRiyosyaList(False)
         クライアントForm_Myプログラム開始()
      End If
   End Sub

   Public Overrides Sub Click_印刷ボタン(sender As Object, e As EventArgs)
      mIs印刷処理中 = True
      MyBase.Click_印刷ボタン(sender, e)
      mIs印刷処理中 = False
   End Sub

   Public Overrides ReadOnly Property 画面_クライアントForm As Form
      Get
         Return クライアントForm
      End Get
   End Property

   Public Overrides Sub クライアントForm_Nothing()
      クライアントForm = Nothing
   End Sub

   Public Overrides ReadOnly Property 画面_利用者パネル As My利用者パネル
      Get
         Return クライアントForm.My利用者パネル1
      End Get
   End Property

   Public Overrides ReadOnly Property 画面_DataSelectList As ComboBox
      Get
         ' The base uses this combo as the record selector: here it is the survey-date list.
         Return クライアントForm.cmb調査票作成日
      End Get
   End Property
End Class
