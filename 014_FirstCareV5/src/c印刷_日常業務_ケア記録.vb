' Prints the care records of one selected user from a prepared list of Iデータ_ケア記録 items. The
' constructor stores the user key, the list and the search conditions. Create印刷Dialog then fills
' the dialog's three heading texts from the cached defaults, falling back to fixed words when a
' cached value is empty. Both print paths first call DbUpdate, which writes the dialog headings
' back to the cache and the defaults table. They then build a cケア記録_印刷 from the same arguments.
' The dialog must be created before printing, because both paths read its fields.
Imports FirstCareV5.FCLib.en

Public Class c印刷_日常業務_ケア記録
  Inherits Abstract印刷_日常業務
  Private mSelected利用者Key As String
  Private mケア記録_検索条件 As cケア記録_データ_検索条件.検索条件
  Private mList印刷用Impケア記録 As List(Of Iデータ_ケア記録)
  Public Sub New(ParentFom As Form, argSelected利用者Key As String, argList印刷用Impケア記録 As List(Of Iデータ_ケア記録), argケア記録_検索条件 As cケア記録_データ_検索条件.検索条件)
    MyBase.New(ParentFom)
    mSelected利用者Key = argSelected利用者Key
    mList印刷用Impケア記録 = argList印刷用Impケア記録
    mケア記録_検索条件 = argケア記録_検索条件
  End Sub

  Private m印刷ダイアログ As Dlg印刷_日常業務_ケア記録

  Protected Overrides Sub Create印刷Dialog()
    m印刷ダイアログ = New Dlg印刷_日常業務_ケア記録
    If mCashManager.m初期値情報.ケア記録_印刷_帳票タイトル = "" Then
      m印刷ダイアログ.txtタイトル.Text = "ケア記録"
    Else
      m印刷ダイアログ.txtタイトル.Text = mCashManager.m初期値情報.ケア記録_印刷_帳票タイトル
    End If

    If mCashManager.m初期値情報.ケア記録_印刷_記録日時列タイトル = "" Then
      m印刷ダイアログ.txt日付.Text = "記録日時"
    Else
      m印刷ダイアログ.txt日付.Text = mCashManager.m初期値情報.ケア記録_印刷_記録日時列タイトル
    End If

    If mCashManager.m初期値情報.ケア記録_印刷_作成日タイトル = "" Then
      m印刷ダイアログ.txt作成日タイトル.Text = "作成日"
    Else
      m印刷ダイアログ.txt作成日タイトル.Text = mCashManager.m初期値情報.ケア記録_印刷_作成日タイトル
    End If


    ' The creation date starts at d日付関係.当日 each time the dialog is built.
    m印刷ダイアログ.date作成日._My日付 = FCLib.fc.d日付関係.当日
  End Sub

  Protected Overrides ReadOnly Property Dlg印刷ダイアログ_日常業務 As AbstractDlg印刷_日常業務
    Get
      ' Returns Nothing until Create印刷Dialog has run.
      Return m印刷ダイアログ
    End Get
  End Property

  Protected Overrides Sub doPrint各計画書毎の印刷(arg印刷データ As List(Of List(Of c印刷_Cell)))

    DbUpdate()
    ' The report gets the dialog's current heading texts, so edited titles are saved and printed
    ' together.
    Dim pReport = New cケア記録_印刷("ケア記録", mCashManager.Get利用者情報(mSelected利用者Key), mCashManager.Get利用者情報(mSelected利用者Key).GetHokensyoInf(Date.MinValue, False, "").Yokaigodo, FCLib.PropRes.LoginUserName, m印刷ダイアログ.date作成日._My日付, GetSelected事業所名称, "ケア記録", mList印刷用Impケア記録, mケア記録_検索条件, m印刷ダイアログ.txtタイトル.Text, m印刷ダイアログ.txt日付.Text, m印刷ダイアログ.txt作成日タイトル.Text)
    pReport.doPrint()
  End Sub

  Private Sub DbUpdate()
    ' The cache is updated even if the table write below finds no row.
    With mCashManager.m初期値情報
      .ケア記録_印刷_帳票タイトル = m印刷ダイアログ.txtタイトル.Text
      .ケア記録_印刷_記録日時列タイトル = m印刷ダイアログ.txt日付.Text
      .ケア記録_印刷_作成日タイトル = m印刷ダイアログ.txt作成日タイトル.Text
    End With
    Dim uAdo = FCLib.fc.AdoObj_Upd
    ' The empty condition opens the table without filtering. Only the current row is written, and
    ' if the table has no rows, nothing is saved.
    uAdo.GetRs_Update("M_初期値情報", "")
    If Not uAdo.EOF Then
      uAdo.SetString("ケア記録_印刷_帳票タイトル", m印刷ダイアログ.txtタイトル.Text)
      uAdo.SetString("ケア記録_印刷_記録日時列タイトル", m印刷ダイアログ.txt日付.Text)
      uAdo.SetString("ケア記録_印刷_作成日タイトル", m印刷ダイアログ.txt作成日タイトル.Text)
      uAdo.Update()

    End If
  End Sub

  Public Overrides Sub DoPrint()
    DbUpdate()
    Dim pReport = New cケア記録_印刷("ケア記録", mCashManager.Get利用者情報(mSelected利用者Key), mCashManager.Get利用者情報(mSelected利用者Key).GetHokensyoInf(Date.MinValue, False, "").Yokaigodo, FCLib.PropRes.LoginUserName, m印刷ダイアログ.date作成日._My日付, GetSelected事業所名称, "ケア記録", mList印刷用Impケア記録, mケア記録_検索条件, m印刷ダイアログ.txtタイトル.Text, m印刷ダイアログ.txt日付.Text, m印刷ダイアログ.txt作成日タイトル.Text)
    ' Builds the report as doPrint各計画書毎の印刷 does, but prints through rpt印刷 and repeats the user,
    ' care level, login name, date and office arguments.
    pReport.rpt印刷("ケア記録", mCashManager.Get利用者情報(mSelected利用者Key), mCashManager.Get利用者情報(mSelected利用者Key).GetHokensyoInf(Date.MinValue, False, "").Yokaigodo, FCLib.PropRes.LoginUserName, m印刷ダイアログ.date作成日._My日付, GetSelected事業所名称, "ケア記録")

  End Sub

  Protected Overrides ReadOnly Property Its印刷方向 As FCLib.en.印刷_方向
    Get
      Return 0
    End Get
  End Property

  Protected Overrides ReadOnly Property 印刷ドキュメント名 As String
    Get
      Return "ケア記録"
    End Get
  End Property
End Class
