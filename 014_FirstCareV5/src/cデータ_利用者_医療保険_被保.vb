''' <summary>
''' Holds one medical insurance certificate record for a care recipient, with one public field per
''' table column, and plugs into the save and delete flow of cデータ_基本. Right after the lock, a new
''' record gets its primary and foreign keys from the currently selected recipient. SaveData_Ado
''' then persists the record and, only on success, refreshes that recipient's management info
''' through mCashManager; DeleteData_Ado refreshes it the same way. The kaisiBi and syuryoBi
''' properties combine the stored validity period with a separately set internal period.
''' </summary>
Public Class cデータ_利用者_医療保険_被保
  Inherits cデータ_基本

  ' テーブルから自動生成 ----------------------------------------------------------------
  Public ログ更新情報 As String
  Public PK_被保険者証_医療 As String     'PK 

  Public FK_利用者 As String

  Public 保険種類 As String
  Public 本人_家族 As String
  Public 保険者番号 As String
  Public 保険者名 As String

  Public 記号_番号 As String
  Public 枝番 As String
  Public 交付年月日 As Date
  Public 資格取得年月日 As Date
  Public 有効期限 As Date

  Public 有効期間_開始 As Date
  Public 有効期間_終了 As Date


  Public 住所_郵便番号 As String
  Public 住所_都道府県 As String
  Public 住所_市区町村 As String
  Public 住所_その他 As String
  Public 住所_その他2 As String

  '----------------------------------------------------------------
  '給付割合
  '----------------------------------------------------------------
  Public 給付割合 As Integer

  Public 減免_有無 As String
  Public 減免_金額or割合 As Integer
  Public 減免_割or円 As String
  Public 減免_免除or猶予 As String


  ''' <summary>
  ''' When True, Is保存時に新規追加確認必要 returns False, so the base class is told no confirmation is needed.
  ''' </summary>
  Private mIs新規追加_不可 As Boolean = False   '増やすときは False

  ''' <summary>
  ''' Written only through the kaisiBi and syuryoBi setters; each getter returns its internal date
  ''' when asked to prefer it or when the stored validity date tests as null.
  ''' </summary>
  Private m内部_KaisiBi As Date = Nothing
  Private m内部_syuryoBi As Date = Nothing

  Public IsTajigyosyo As Boolean = False
  Public TajigyosyoColor As System.Drawing.Color = Color.White
  Public SiteiJigyosyoNo43_Jno As String = ""

  Public Overrides Function GetDataClassType() As System.Type
    Return Me.GetType
  End Function

  Public Property Is新規追加_不可() As Boolean
    Get
      Return mIs新規追加_不可
    End Get
    Set(ByVal value As Boolean)
      mIs新規追加_不可 = value
    End Set
  End Property

  Public Sub New()
    Me.New(Nothing, "M_利用者情報_被保険者証_医療")
  End Sub

  Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
    MyBase.New(itemList, tblName)
    Me.ModifyList("PK_被保険者証_医療")
    Me.ModifyList("FK_利用者")
  End Sub

  Public Overrides Sub ClearData()
    MyBase.ClearData()
  End Sub
  '---------------------------------------------------------------------------------------------
  'OverrideでOKを返すときのための関数
  '---------------------------------------------------------------------------------------------
  Public Overrides Function Is保存時に新規追加確認必要(ByRef oMsgInf As String) As Boolean
    Return Not (Is新規追加_不可)
  End Function

  Public Overrides Function SaveData_Lock直後(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
    Dim userKey As String
    Dim kaisi As DateTime
    Dim syuryo As DateTime

    userKey = mFirstCare_共通情報.Selected利用者Key
    kaisi = Me.有効期間_開始
    syuryo = Me.有効期間_終了

    If (isNew) Then
      ' Runs only when isNew is True, so the key is fixed at insert and later date edits do not
      ' change it. For example, recipient key U1, insurer 123 and number A-1 give
      ' U1_123_A-1_<start>_<end>, with each date formatted by 西暦YMD.
      Me.PK_被保険者証_医療 = String.Format("{0}_{1}_{2}_{3}_{4}", userKey, Me.保険者番号, Me.記号_番号, FCLib.fc.d日付関係.西暦YMD(kaisi), FCLib.fc.d日付関係.西暦YMD(syuryo))
      Me.FK_利用者 = userKey
    End If
    Return True
  End Function

  Public Overrides Function SaveData_Ado(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean

    If (isNew) Then
    End If

    ' If the base save fails, the method returns before the management-info refresh runs.
    If (Not (MyBase.SaveData_Ado(adoObj, isNew))) Then
      If (isNew) Then
        Me.更新キー = ""    '失敗してしまったら、キーもう１回ゲットする
      End If
      Return False
    End If
    ' Uses FK_利用者 rather than the current selection, so updated existing records refresh their own
    ' recipient.
    mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)
    Return True
  End Function

  Public Overrides Function DeleteData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean
    If Not MyBase.DeleteData_Ado(adoObj) Then
      Return False
    End If
    mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)
    Return True
  End Function

  Public Property kaisiBi(Optional ByVal is内部の請求用期間を使用する As Boolean = False) As Date
    Set(ByVal value As Date)
      Me.m内部_KaisiBi = value
    End Set
    Get
      ' With the flag set, a non-null internal start wins. Otherwise a non-null 有効期間_開始 is
      ' returned, and the internal start is the fallback. For example, with the flag False, a null
      ' 有効期間_開始 and an internal start set, the internal start is returned.
      If (is内部の請求用期間を使用する) Then
        If (Not (FCLib.mAdo.isNullDate(Me.m内部_KaisiBi))) Then
          Return Me.m内部_KaisiBi
        End If
      End If
      If (Not (FCLib.mAdo.isNullDate(Me.有効期間_開始))) Then
        Return Me.有効期間_開始
      Else
        Return Me.m内部_KaisiBi
      End If
    End Get
  End Property
  Public Property syuryoBi(Optional ByVal is内部の請求用期間を使用する As Boolean = False) As Date
    Set(ByVal value As Date)
      Me.m内部_syuryoBi = value
    End Set
    Get
      ' Same precedence as kaisiBi, applied to the end date and 有効期間_終了.
      If (is内部の請求用期間を使用する) Then
        If (Not (FCLib.mAdo.isNullDate(Me.m内部_syuryoBi))) Then
          Return Me.m内部_syuryoBi
        End If
      End If
      If (Not (FCLib.mAdo.isNullDate(Me.有効期間_終了))) Then
        Return Me.有効期間_終了
      Else
        Return Me.m内部_syuryoBi
      End If
    End Get
  End Property


End Class
