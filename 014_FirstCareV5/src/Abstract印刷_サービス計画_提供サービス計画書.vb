' Abstract print base for the 提供サービス計画書 set: the user picks a plan from a creation list, and the
' user-status record (利用者状況記録) for that plan is printed. InvokeDlg印刷Screen2Field copies the
' dialog's checkboxes into fields. The print routines then resolve the basic-info and
' status-record data, either from PrintTargetData or by loading them with mKeyOf関連データ, and output
' cell lists or an ActiveReports report. Get利用者状況記録_印刷データ flattens the record for the report, and
' make作成状況リストcombodata builds the selection-list entries.
Imports GrapeCity.ActiveReports

Public MustInherit Class Abstract印刷_サービス計画_提供サービス計画書
  Inherits FirstCareV5.Abstract印刷_計画書関連_作成リストあり_サービス計画書系

  Private mデータ_基本情報 As Abstractデータ_提供サービス計画書_基本情報v5
  Private mデータ_利用者状況記録 As cデータ_提供サービス計画書_利用者状況記録1v5
  Private mサービス種類 As en.サービス種類
  Private mIs題名に介護予防をつける As Boolean

  ''' <summary>
  ''' False until InvokeDlg印刷Screen2Field copies chk利用者状況. While it is false, both print routines
  ''' add nothing to their output list.
  ''' </summary>
  Private mIs印刷対象_利用者状況記録 As Boolean

  ''' <summary>
  ''' Typed to the concrete dialog class so that chk利用者状況, chk介護予防 and date枠外作成年月日 can be read here.
  ''' </summary>
  Protected MustOverride ReadOnly Property Dlg印刷_提供サービス計画 As AbstractDlg印刷_サービス計画_提供サービス計画書
  Protected MustOverride Function Create印刷用_データ_基本情報インスタンス() As Abstractデータ_提供サービス計画書_基本情報v5

  Public Sub New(ParentFom As Form _
                  , argFK_利用者 As String _
                  , argArray作成状況リスト() As cデータ_基本 _
                  , argSelected作成状況リストIndex As Integer _
                  , argTargetデータ As cデータ_基本 _
                  , argKeyOf関連データ As Integer _
                  , argサービス種類 As en.サービス種類 _
                 )
    ' The caption, the creation list and its selected index are passed to the base class; only the
    ' service type is kept here.
    MyBase.New("計画書作成日を選択", ParentFom, argFK_利用者, argArray作成状況リスト, argSelected作成状況リストIndex, argTargetデータ, argKeyOf関連データ)
    Me.mサービス種類 = argサービス種類
  End Sub

  Protected Overrides ReadOnly Property Its印刷方向 As FCLib.en.印刷_方向
    Get
      Return FCLib.en.印刷_方向.プロパティ設定
    End Get
  End Property
  Protected Overrides ReadOnly Property Dlg印刷ダイアログ_作成リストあり_サービス計画書系 As AbstractDlg印刷_計画書関連_作成リストあり_サービス計画書系
    Get
      Return Me.Dlg印刷_提供サービス計画
    End Get
  End Property
  Protected ReadOnly Property データ_基本情報 As Abstractデータ_提供サービス計画書_基本情報v5
    Get
      Return mデータ_基本情報
    End Get
  End Property

  Protected ReadOnly Property データ_利用者状況記録 As cデータ_提供サービス計画書_利用者状況記録1v5
    Get
      Return Me.mデータ_利用者状況記録
    End Get
  End Property

  Protected ReadOnly Property サービス種類 As en.サービス種類
    Get
      Return mサービス種類
    End Get
  End Property

  Protected ReadOnly Property Is題名に介護予防をつける As Boolean
    Get
      Return mIs題名に介護予防をつける
    End Get
  End Property

  Protected Overrides Sub doPrint各計画書毎の印刷(arg印刷データ As List(Of List(Of c印刷_Cell)))
    Dim buf印刷データ As New List(Of c印刷_Cell)

    Dim mWidth利用者状況記録 As Integer = m印刷処理.PrintableSize.Width
    Dim mTop利用者状況記録 As Integer = 0

    ' Reuses the target when it already is basic-info data. Otherwise the subclass factory makes
    ' an instance and loads it by primary key; for example, key 12 gives the filter [PK_計画基準] =
    ' 12.
    If TypeOf (PrintTargetData) Is Abstractデータ_提供サービス計画書_基本情報v5 Then
      mデータ_基本情報 = DirectCast(PrintTargetData, Abstractデータ_提供サービス計画書_基本情報v5)
    Else
      mデータ_基本情報 = Create印刷用_データ_基本情報インスタンス()
      mデータ_基本情報.LoadData("", String.Format("[PK_計画基準] = {0}", Me.mKeyOf関連データ), "")
    End If

    If Me.mIs印刷対象_利用者状況記録 Then
      ' The status record is looked up with the same key, but as a foreign key ([FK_計画基準]), so it
      ' belongs to the plan whose basic info was just resolved.
      If TypeOf (PrintTargetData) Is cデータ_提供サービス計画書_利用者状況記録1v5 Then
        mデータ_利用者状況記録 = DirectCast(PrintTargetData, cデータ_提供サービス計画書_利用者状況記録1v5)
      Else
        mデータ_利用者状況記録 = New cデータ_提供サービス計画書_利用者状況記録1v5
        mデータ_利用者状況記録.LoadData("", String.Format("[FK_計画基準] = {0}", Me.mKeyOf関連データ), "")
      End If

      ' The header is written into the same buffer before the body, starting at top 0 and spanning
      ' the full printable width.
      mデータ_基本情報.PrintKeikakusyoHeader(mWidth利用者状況記録, buf印刷データ, mTop利用者状況記録, "利用者状況記録", False, mデータ_利用者状況記録.作成日)

      ' Header suppression follows the PropIni setting only for 訪問看護; every other service type
      ' passes False. The last flag is True only for 訪問看護.
      Me.mデータ_利用者状況記録.PrintKeikakusyo(mデータ_基本情報 _
                                                , mWidth利用者状況記録 _
                                                , buf印刷データ _
                                                , mTop利用者状況記録 _
                                                , CBool(IIf(Me.サービス種類 = en.サービス種類.訪問看護, FCLib.PropIni.訪問看護帳票_ヘッダーなし, False)) _
                                                , Me.サービス種類 = en.サービス種類.訪問看護 _
                                                )

      arg印刷データ.Add(buf印刷データ)
    End If
  End Sub
  ''' <summary>
  ''' ActiveReports counterpart of doPrint各計画書毎の印刷. It resolves the data the same way but adds one
  ''' rpt利用者状況記録 report instead of a cell list.
  ''' </summary>
  Protected Overridable Sub doPrint各計画書毎の印刷ToAR(arg印刷データ As List(Of SectionReport))
    If TypeOf (PrintTargetData) Is Abstractデータ_提供サービス計画書_基本情報v5 Then
      mデータ_基本情報 = DirectCast(PrintTargetData, Abstractデータ_提供サービス計画書_基本情報v5)
    Else
      mデータ_基本情報 = Create印刷用_データ_基本情報インスタンス()
      mデータ_基本情報.LoadData("", String.Format("[PK_計画基準] = {0}", Me.mKeyOf関連データ), "")
    End If

    If Me.mIs印刷対象_利用者状況記録 Then
      If TypeOf (PrintTargetData) Is cデータ_提供サービス計画書_利用者状況記録1v5 Then
        mデータ_利用者状況記録 = DirectCast(PrintTargetData, cデータ_提供サービス計画書_利用者状況記録1v5)
      Else
        mデータ_利用者状況記録 = New cデータ_提供サービス計画書_利用者状況記録1v5
        mデータ_利用者状況記録.LoadData("", String.Format("[FK_計画基準] = {0}", Me.mKeyOf関連データ), "")
      End If

      Dim ar帳票 As rpt利用者状況記録
      Dim data As cデータ_利用者状況記録_印刷 = Get利用者状況記録_印刷データ()

      'ｲﾝｽﾀﾝｽ生成時のisAR：Trueで生成される
      Dim data_基本情報 As New cデータ_サービス計画_基本情報_印刷(Me.mデータ_利用者状況記録.FK_利用者 _
                                                                   , mデータ_基本情報.計画基準日 _
                                                                   , mデータ_基本情報 _
                                                                   , True _
                                                                   , False
                                                                   )

      ar帳票 = New rpt利用者状況記録
      ar帳票.印刷データ = data
      ar帳票.印刷データ_基本情報 = data_基本情報


      ' Only 訪問介護 plans get the title block. The plan number uses the 0# format, so 3 prints as 03
      ' and 12 as 12, and the creation date comes from the dialog's date枠外作成年月日 control.
      If mデータ_基本情報.サービス区分 = en.提供サービス計画書作成区分.訪問介護 Then
        Dim data_Title訪問介護_印刷 As New cデータ_Title訪問介護_印刷("利用者状況記録",
                                                                       Me.mデータ_利用者状況記録.FK_利用者,
                                                                       Format(mデータ_利用者状況記録.計画書番号, "0#"),
                                                                       mデータ_基本情報.計画基準日,
                                                                       Me.mデータ_利用者状況記録.作成者,
                                                                       1,
                                                                       Me.Dlg印刷_提供サービス計画.date枠外作成年月日._My日付,
                                                                       "",
                                                                       False
                                                                       )
        ar帳票.印刷データ_Title訪問介護 = data_Title訪問介護_印刷
      End If

      arg印刷データ.Add(ar帳票)
    End If

  End Sub

  ''' <summary>
  ''' Maps the loaded status record onto the print data object. mデータ_利用者状況記録 must already be set,
  ''' because reading through Nothing throws.
  ''' </summary>
  Private Function Get利用者状況記録_印刷データ() As cデータ_利用者状況記録_印刷
    Dim data As New cデータ_利用者状況記録_印刷
    Dim dataSeikatsu As cデータ_利用者状況記録_印刷.cデータ_生活状態
    With data
      .健康状態 = mデータ_利用者状況記録.記録3データ.健康状態
      .通院状況 = mデータ_利用者状況記録.記録3データ.通院状況
      ' The family care-method text goes into the field named ws.
      .ws = mデータ_利用者状況記録.記録3データ.家族の介護方法

      ' Seven 生活状態 rows are added in a fixed order, each with its state, necessity and assistance
      ' values. The two-character labels are padded with full-width spaces to four characters.
      dataSeikatsu = New cデータ_利用者状況記録_印刷.cデータ_生活状態("歩　　行", Me.mデータ_利用者状況記録.生活状態_歩行, Me.mデータ_利用者状況記録.生活状態_歩行_必要性, Me.mデータ_利用者状況記録.生活状態_歩行_介助)
      .生活状態List.Add(dataSeikatsu)

      dataSeikatsu = New cデータ_利用者状況記録_印刷.cデータ_生活状態("食　　事", Me.mデータ_利用者状況記録.生活状態_食事, Me.mデータ_利用者状況記録.生活状態_食事_必要性, Me.mデータ_利用者状況記録.生活状態_食事_介助)
      .生活状態List.Add(dataSeikatsu)

      dataSeikatsu = New cデータ_利用者状況記録_印刷.cデータ_生活状態("排　　泄", Me.mデータ_利用者状況記録.生活状態_排泄, Me.mデータ_利用者状況記録.生活状態_排泄_必要性, Me.mデータ_利用者状況記録.生活状態_排泄_介助)
      .生活状態List.Add(dataSeikatsu)

      dataSeikatsu = New cデータ_利用者状況記録_印刷.cデータ_生活状態("入　　浴", Me.mデータ_利用者状況記録.生活状態_入浴, Me.mデータ_利用者状況記録.生活状態_入浴_必要性, Me.mデータ_利用者状況記録.生活状態_入浴_介助)
      .生活状態List.Add(dataSeikatsu)

      dataSeikatsu = New cデータ_利用者状況記録_印刷.cデータ_生活状態("整　　容", Me.mデータ_利用者状況記録.生活状態_整容, Me.mデータ_利用者状況記録.生活状態_整容_必要性, Me.mデータ_利用者状況記録.生活状態_整容_介助)
      .生活状態List.Add(dataSeikatsu)

      dataSeikatsu = New cデータ_利用者状況記録_印刷.cデータ_生活状態("意思疎通", Me.mデータ_利用者状況記録.生活状態_意思疎通, Me.mデータ_利用者状況記録.生活状態_意思疎通_必要性, Me.mデータ_利用者状況記録.生活状態_意思疎通_介助)
      .生活状態List.Add(dataSeikatsu)

      dataSeikatsu = New cデータ_利用者状況記録_印刷.cデータ_生活状態("その他", Me.mデータ_利用者状況記録.生活状態_その他, Me.mデータ_利用者状況記録.生活状態_その他_必要性, Me.mデータ_利用者状況記録.生活状態_その他_介助)
      .生活状態List.Add(dataSeikatsu)

      .ケアプランの概要 = Me.mデータ_利用者状況記録.記録2データ.ケアプランの概要
      .希望するサービス内容_曜日時間 = Me.mデータ_利用者状況記録.記録2データ.希望サービス曜日時間
      .希望するサービス内容_内容 = Me.mデータ_利用者状況記録.記録2データ.希望サービス内容
      .サービス提供上の留意点 = Me.mデータ_利用者状況記録.記録2データ.サービス提供上の留意点

    End With

    Return data
  End Function

  Protected Overrides Sub InvokeLoad時Controlセット()
    MyBase.InvokeLoad時Controlセット()

  End Sub

  Protected Overrides Sub InvokeDlg印刷Screen2Field()
    MyBase.InvokeDlg印刷Screen2Field()

    Dim DlgTarget = Dlg印刷_提供サービス計画
    ' These two checkboxes decide whether the status record prints and what Is題名に介護予防をつける returns.
    mIs印刷対象_利用者状況記録 = DlgTarget.chk利用者状況.Checked
    mIs題名に介護予防をつける = DlgTarget.chk介護予防.Checked

  End Sub


  Protected Overrides Function make作成状況リストcombodata(TargetData As cデータ_基本) As FCLib.cComboData
    Dim data As Abstractデータ_提供サービス計画書_基本情報v5
    ' CType throws InvalidCastException for any other type, so every creation-list entry must be
    ' basic-info data.
    data = CType(TargetData, Abstractデータ_提供サービス計画書_基本情報v5)

    ' The display text is the 0#-formatted plan number, a full-width space and the base date in
    ' Japanese era form; for example, number 5 starts with 05. The value is PK_計画基準 as a string.
    Return New FCLib.cComboData(Format(data.計画書番号, "0#") + "　" + FCLib.fc.d日付関係.和暦YMD(data.計画基準日, False),
                                CType(data.PK_計画基準, String))

  End Function

  Protected Overrides ReadOnly Property 印刷ドキュメント名 As String
    Get
      Return "提供サービス計画書"
    End Get
  End Property

End Class
