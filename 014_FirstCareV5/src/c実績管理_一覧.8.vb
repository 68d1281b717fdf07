' Part of the results-management list class. It prints the page-number footer, adding a
' printed-count line on the last page. For medical home-visit nursing it adds a toggle to the
' filter area that sets m集計タイプ_介護と医療 and reloads the list data and screen; the service-type button
' handler enables or locks that toggle. It also reorders list rows by reading through a wrapper
' derived from the user cache and a kana-order comparer.
Option Explicit On
Option Strict On

Imports FCLib


Partial Public Class c実績管理_一覧
  Inherits c一覧表示_基本クラス

  '主要区分で管理している時はこちらの変数を使うこと。 IdAll_ではない

  '----クラスモジュール変数宣言

#Region "管理票一覧_expand"


  ''' <summary>
  ''' Adds a borderless cell across the full print width, 80 below oTop, showing the page as "- n -"
  ''' centred; the count cell is added only when pageNo equals maxPageSu.
  ''' </summary>
  Private Sub print事業者_利用者別一覧Footer(pdList As List(Of FirstCareV5.c印刷_Cell), printWidth As Integer, ByRef oTop As Integer, pageNo As Integer, maxPageSu As Integer,
                                     ByRef oCellRiyoTanniSu As c印刷_Cell, ByRef oCellKyufuTanniSu As c印刷_Cell, ByRef oCellJihiTanniSu As c印刷_Cell,
                                     ByRef oCellHokenFutan As c印刷_Cell, ByRef oCellKohiFutan As c印刷_Cell, ByRef oCellRiyosyaFutan As c印刷_Cell)

    '行開始　ページ集計行
    Dim cellPage As New c印刷_Cell                                   '新規インスタンス生成
    pdList.Add(cellPage)                                                 '印刷リストに追加
    With cellPage
      .NoFrame = True
      .left = 0
      .top = oTop + 80                                                          'ページ数の場所は行の上下の中央に
      .width = printWidth
      .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置._中央
      .Text1 = "- " & pageNo & " -"
    End With
    'ページNoセル 行終了

    If maxPageSu = pageNo Then
      '利用者単位集計行
      Dim cellKensuu As c印刷_Cell
      Dim nTop As Integer = 0
      ' The count cell is copied from the page cell to its right, then moved up 30 and
      ' left-aligned to show how many rows 表示データリスト holds.
      cellKensuu = cellPage.CellCopy(cellPage, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
      With cellKensuu
        .top = .top - 30
        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置._左
        .Text1 = "印刷件数：" & 表示データリスト.Count & " 件"
        nTop = .top - 30
      End With
    End If

  End Sub

#End Region

#Region "機能_一覧表示_サービス提供証明官印刷用data"
  Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
    Return en.XXリスト表示.リスト表示なし
  End Function


  ''' <summary>
  ''' Runs only for medical home-visit nursing; the new button is added to the parent of grp絞込み条件 on
  ''' whichever of the three form types 実績一覧画面ID names, and the CType fails if the form is of
  ''' another type.
  ''' </summary>
  Private Sub init介護_医療_絞り込みトグルボタン(ByRef oクライアントForm As Form)
    If m認証.Is医療訪問看護 Then

      m介護_医療_絞り込みトグル_ボタン = New MyComboButton()
      Select Case 実績一覧画面ID
        Case en.実績一覧画面.利用者別一覧
          With CType(oクライアントForm, f実績管理_利用者別_一覧)
            .grp絞込み条件.Parent.Controls.Add(m介護_医療_絞り込みトグル_ボタン)
          End With
        Case en.実績一覧画面.利用者_事業者別
          With CType(oクライアントForm, f実績管理_利用者_事業者別_一覧)
            .grp絞込み条件.Parent.Controls.Add(m介護_医療_絞り込みトグル_ボタン)

          End With
        Case en.実績一覧画面.事業者_利用者別
          With CType(oクライアントForm, f実績管理_事業者_利用者別_一覧)
            .grp絞込み条件.Parent.Controls.Add(m介護_医療_絞り込みトグル_ボタン)

          End With
      End Select
      With m介護_医療_絞り込みトグル_ボタン
        .Width = 70
        layout介護_医療_絞り込みトグルボタン(oクライアントForm)
        ._MyIs非選択状態なし = True
        .BringToFront()
      End With

      AddHandler m介護_医療_絞り込みトグル_ボタン.SelectedIndexChanged, AddressOf クライアントForm_btn介護_医療_絞り込みトグルボタンClick
      ' After the handler is attached the unselected state is turned on, shown as "介護と医療" in the
      ' nursing colours, and SelectedIndex -1 starts the button unselected.
      With m介護_医療_絞り込みトグル_ボタン
        ._MyIsクリックのトグル条件に非選択状態あり = True
        ._MyIs非選択状態なし = False
        ._My非選択_表面色 = mAdo_Welnolio.医療訪問看護_ボタン表面色
        ._My非選択_明影色 = mAdo_Welnolio.医療訪問看護_ボタン左上色
        ._My非選択_暗影色 = mAdo_Welnolio.医療訪問看護_ボタン右下色
        ._My非選択_文字色 = Color.Black
        ._My非選択時_文字列 = "介護と医療"
        .Items = New List(Of cComboData)(New cComboData() {New cComboData("介護のみ", "kaigo"), New cComboData("医療のみ", "iryo")})
        .SelectedIndex = -1
      End With
    End If

  End Sub

  ''' <summary>
  ''' Shows the button only on the per-user list, placing it relative to grp絞込み条件 by mode; in
  ''' neither mode its position is left unchanged.
  ''' </summary>
  Private Sub layout介護_医療_絞り込みトグルボタン(ByRef oクライアントForm As Form)


    If m認証.Is医療訪問看護 Then

      Dim bool介護_医療_絞り込みトグルボタンを表示 As Boolean = True

      If m介護_医療_絞り込みトグル_ボタン IsNot Nothing Then
        Select Case 実績一覧画面ID
          Case en.実績一覧画面.利用者別一覧
            bool介護_医療_絞り込みトグルボタンを表示 = True
            With CType(oクライアントForm, f実績管理_利用者別_一覧)
              If (fc.Is居宅支援モード) Then
                m介護_医療_絞り込みトグル_ボタン.Left = .grp絞込み条件.Left + 760
                m介護_医療_絞り込みトグル_ボタン.Top = .grp絞込み条件.Top + 16
              ElseIf fc.Isサービス提供モード Then
                m介護_医療_絞り込みトグル_ボタン.Left = .grp絞込み条件.Left + 720
                m介護_医療_絞り込みトグル_ボタン.Top = .grp絞込み条件.Top + 15
              End If
            End With
          Case en.実績一覧画面.利用者_事業者別
            bool介護_医療_絞り込みトグルボタンを表示 = False
          Case en.実績一覧画面.事業者_利用者別
            bool介護_医療_絞り込みトグルボタンを表示 = False
        End Select

        m介護_医療_絞り込みトグル_ボタン.Visible = bool介護_医療_絞り込みトグルボタンを表示
      End If

    End If
  End Sub


  ''' <summary>
  ''' Maps the selection to an aggregation type: nothing selected gives 0, key "kaigo" gives 1, and
  ''' key "iryo" gives 2, compared case-insensitively; the data is re-read before the on-screen list
  ''' is reloaded.
  ''' </summary>
  Private Sub クライアントForm_btn介護_医療_絞り込みトグルボタンClick(sender As Object, e As System.EventArgs)
    Dim rc As Form = クライアントForm
    m集計タイプ_介護と医療 = 0
    If TypeOf sender Is MyComboButton Then
      Dim buttn As MyComboButton = TryCast(sender, MyComboButton)
      If 0 <= buttn.SelectedIndex Then
        If LCase(buttn.SelectedItem.内部キー) = LCase("kaigo") Then
          m集計タイプ_介護と医療 = 1
        ElseIf LCase(buttn.SelectedItem.内部キー) = LCase("iryo") Then
          m集計タイプ_介護と医療 = 2
        End If
      End If
    End If
    一覧表示データ_読み直し()
    Reload画面上のリスト(True)
    ' The previous-selection state is stored only after the reload, as the numeric type cast to
    ' en.介護と医療.
    mPre集計タイプ選択状態_介護と医療 = CType(m集計タイプ_介護と医療, en.介護と医療)
    rc = Nothing
  End Sub

#End Region

  ''' <summary>
  ''' Each row is wrapped with KanaSei set to its reading and KanaMei empty, so the cache comparer
  ''' sorts by reading alone; a new list is returned in that order.
  ''' </summary>
  Public Shared Function s_Sort一覧表示データ(i一覧表示データ_リスト As List(Of c一覧表示_データクラス)) As List(Of c一覧表示_データクラス)
    Dim retList As New List(Of c一覧表示_データクラス)
    Dim sortList As New List(Of cソート用_一覧表示データ_利用者キャッシュを継承)

    For Each ld As c一覧表示_データクラス In i一覧表示データ_リスト
      Dim sd As New cソート用_一覧表示データ_利用者キャッシュを継承
      With sd
        .KanaSei = ld.よみ
        .KanaMei = ""
        .一覧表示データ = ld
      End With
      sortList.Add(sd)
    Next

    sortList.Sort(New cCashComparer(Of cソート用_一覧表示データ_利用者キャッシュを継承)(FCLib.en.ソート順.カナ順))

    For Each sd As cソート用_一覧表示データ_利用者キャッシュを継承 In sortList
      retList.Add(sd.一覧表示データ)
    Next

    Return retList
  End Function

  Public Class c一覧表示データ_ソート
    Implements IComparer(Of c一覧表示_データクラス)

    ''' <summary>
    ''' Nothing sorts before any row; otherwise rows are ordered by comparing their readings as
    ''' strings.
    ''' </summary>
    Public Function Compare(x As c一覧表示_データクラス, y As c一覧表示_データクラス) As Integer Implements IComparer(Of c一覧表示_データクラス).Compare
      If x Is Nothing AndAlso y Is Nothing Then Return 0
      If x Is Nothing AndAlso y IsNot Nothing Then Return -1
      If x IsNot Nothing AndAlso y Is Nothing Then Return 1
      If x.よみ > y.よみ Then Return 1
      If x.よみ < y.よみ Then Return -1
      Return 0
    End Function
  End Class


#Region "補助情報"
  Private Class c一覧_補助情報
    Public Is前月分の実績データあり As Boolean
    Public 利用単位数 As Integer
    Public 給付単位数 As Integer
    Public 自費単位数 As Integer
    Public 保険分負担額 As Integer
    Public 公費分負担額 As Integer
    Public 利用者負担額 As Integer
    Public XXメイン_担当者ID As String
    Public Is医療データあり As Boolean
    Public 計画単位数 As Integer
  End Class
#End Region

  '事業者単位集計時、事業者名でソートする変数を利用者情報キャッシュから追加で定義
  Private Class cソート用_一覧表示データ_利用者キャッシュを継承
    Inherits cCashRiyosya
    Public 一覧表示データ As c一覧表示_データクラス
  End Class
  ''' <summary>
  ''' The base handler runs first; the toggle is touched only if it was created.
  ''' </summary>
  Protected Overrides Sub 利用者リストForm_サービス種類ボタン_Clicking(sender As MyButton, ByRef isCancel As Boolean)
    MyBase.利用者リストForm_サービス種類ボタン_Clicking(sender, isCancel)

    If m介護_医療_絞り込みトグル_ボタン Is Nothing = False Then

      Select Case Optionサービス種類
        Case "", "13"
          '有効にする
          m介護_医療_絞り込みトグル_ボタン.Enabled = True
          m介護_医療_絞り込みトグル_ボタン.SelectedIndex = -1
        ' Any other service type disables the toggle and forces index 0, the care-only item;
        ' calling the click handler directly sets the aggregation type to 1 and reloads the list.
        Case Else
          '無効にする
          m介護_医療_絞り込みトグル_ボタン.Enabled = False
          m介護_医療_絞り込みトグル_ボタン.SelectedIndex = 0

          Me.クライアントForm_btn介護_医療_絞り込みトグルボタンClick(m介護_医療_絞り込みトグル_ボタン, Nothing)

      End Select

    End If
  End Sub
End Class
