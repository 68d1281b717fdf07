' Holds one registered non-insurance service charge item as a record bound to a table through
' cデータ_基本, and gives derived classes shared defaults and lookups. After the base loads a row,
' LoadData_Ado fills in an empty insurance-link setting and forces per-visit pricing for linked
' items. ClearData leaves a fresh record valid, and ToString builds a one-line summary. The
' default property answers whether the item applies to a care service type code by mapping that
' code onto one of the 種類 flags.
Option Explicit On

Imports System.Diagnostics.Contracts
Imports FCLib

Public MustInherit Class cデータ_登録_保険外サービスBase
  Inherits cデータ_基本

  Public ログ更新情報 As String

  Public 課金コード As String
  Public 名称カナ As String
  Public 課金名称 As String
  Public FK_サービス事業者 As String
  Public 有効フラグ As Boolean
  Public 無効理由 As String

  Public 備考 As String

  Public 分類 As String

  Public 金額 As Integer
  '  /** “1回毎”        **/
  '  /** “時間“         **/
  '  /** “都度 ”        **/
  Public 料金計算単位 As String
  '  /** “25.無し",        **/
  '  /** “30.１０分",      **/
  '  /** “40.１５分",      **/
  '  /** “50.３０分",      **/
  '  /** “70.１時間",      **/
  '  /** “90.3か月"        **/
  Public 刻み単位 As String
  Public 医療費控除の対象とする As Boolean
  '  /** “1.環境設定に従う", **/
  '  /** “0.そのまま",       **/
  '  /** “1.単位計算毎（現状のまま)", **/
  '  /** “5.単位計算毎",    **/
  '  /** “6.合計毎 ",    **/
  Public 小数点以下処理 As String

  '  /** “0.なし",        **/
  '  /** “2.あり",        **/
  '  /** “1.あり・単独である",        **/

  Public 介護保険サービス種類との関連 As String
  ''' <summary>
  ''' Per-service-type flags read by the default property Is対象_サービス種類; several codes can map onto
  ''' one flag.
  ''' </summary>
  Public 種類11_訪問介護 As Boolean
  Public 種類12_訪問入浴 As Boolean
  Public 種類13_訪問看護 As Boolean
  Public 種類14_訪問リハ As Boolean
  Public 種類15_通所介護 As Boolean
  Public 種類16_通所リハ As Boolean
  Public 種類17_用具貸与 As Boolean
  Public 種類31_療養指導 As Boolean
  Public 種類71_夜間対応型訪問介護 As Boolean
  Public 種類72_地域密着通所介護 As Boolean
  Public 種類73_小規模多機能 As Boolean
  Public 種類68_小規模多機能_短期利用 As Boolean
  Public 種類76_定期巡回 As Boolean
  Public 種類77_複合型サービス As Boolean
  Public 種類78_地域密着型通所介護 As Boolean
  Public 種類79_複合型サービス_短期利用 As Boolean
  Public 種類99_ダミー As Boolean


  '  /** “0.指定なし",       **/
  '  /** “2.訪問介護",       **/
  '  /** “3.訪問入浴",       **/
  '  /** “4.訪問看護",       **/
  '  /** “5.訪問リハ",       **/
  '  /** “6.通所介護",       **/
  '  /** “7.通所リハ",       **/
  '  /** “8.福祉用具",       **/
  '  /** “71.夜間訪問介護",   **/
  '  /** “72.地域密着通所介護",   **/
  '  /** “73.小規模多機能",   **/
  '  /** “76.定期巡回随時対応サービス",   **/
  '  /** “77.複合型サービス",   **/
  '  /** “78.地域密着型通所介護",   **/
  Public 保険外単独専用_サービス種類 As String

  Public 回数を印刷しない As Boolean

  ''' <summary>true＝軽減対象、false=軽減対象外、""=指定しない</summary>
  Public 社会福祉法人軽減の対象とする As String

  Public 通所日付別で表示対象とする As Boolean

  Public axf As Boolean


  ''' <summary>
  ''' Returns the runtime type, so each derived class reports itself rather than this abstract base.
  ''' </summary>
  Public Overrides Function GetDataClassType() As Type
    Return Me.GetType()
  End Function

  ''' <summary>
  ''' Builds the summary left to right: "＿" or "×" for valid or invalid, the name with the code in
  ''' brackets, and 【単独】 or 《付帯》 from the link setting. Next comes the pricing unit from the leading
  ''' number of 料金計算単位 (1, 2 or 3, with anything else giving " ？？"), then the price grouped by
  ''' thousands, so 12000 prints as 12,000.
  ''' </summary>
  Public Overloads Function ToString() As String
    Dim wRtn As String = ""
    wRtn &= IIf(Me.有効フラグ, "＿", "×")

    wRtn &= "" & Me.課金名称 & "(" & Me.課金コード & ")"

    wRtn &= " " & IIf(cVal.Isなし(介護保険サービス種類との関連), "【単独】", "《付帯》")

    If 1 = fc.ToInt(Me.料金計算単位, False) Then
      wRtn &= " １回"
    ElseIf 2 = fc.ToInt(Me.料金計算単位, False) Then
      wRtn &= " 時間"
    ElseIf 3 = fc.ToInt(Me.料金計算単位, False) Then
      wRtn &= " 都度"
    Else
      wRtn &= " ？？"
    End If
    wRtn &= " 単価：" & Format(Me.金額, "##,##0")

    wRtn &= " 対象サービス種類：" & Me.保険外単独専用_サービス種類 & " " & IIf(Me.通所日付別で表示対象とする, "●通所日付別用●", "")
    Return wRtn
  End Function

  Public Property 回数 As Integer

  ''' <summary>月額計算・週計算・頻度計算で自動登録するときは、必ず New(Nothing, "登録ツールCsvから作成") を設定</summary>
  Public 一括作成情報 As String

  Public 仕訳科目ID As String

  ''' <summary>
  ''' Protected, so only derived classes construct it; after the base constructor runs, 一括作成情報 is
  ''' passed to ModifyList.
  ''' </summary>
  Protected Sub New(itemList As List(Of cItemData), tblName As String)
    MyBase.New(itemList, tblName)
    Call ModifyList("一括作成情報")
  End Sub


  Public Overrides Sub ClearData()
    MyBase.ClearData()

    ' A cleared record starts out valid rather than at the Boolean default False.
    Me.有効フラグ = True
  End Sub
  Public Overrides Function LoadData_Ado(adoObj As cAdo) As Boolean
    Dim wRtn As Boolean = MyBase.LoadData_Ado(adoObj)

    ' In VB, Nothing compares equal to "", so a missing setting and an empty one both become
    ' "2.あり".
    If "" = Me.介護保険サービス種類との関連 Then
      Me.介護保険サービス種類との関連 = "2.あり"
    End If

    ' Only the first character is read as a number. "2.あり" gives 2 and forces per-visit pricing,
    ' while "0.なし" and "1.あり・単独である" keep the loaded unit. Because this runs after the defaulting
    ' above, a row with no setting also ends up as "1.１回毎".
    If 2 <= fc.ToInt(Mid(Me.介護保険サービス種類との関連, 1, 1), False) Then
      Me.料金計算単位 = "1.１回毎"
    End If
    Return wRtn
  End Function

  ''' <summary>
  ''' Exit Function returns the Boolean default, so this always reports False and leaves oMsgInf as
  ''' passed.
  ''' </summary>
  Public Overrides Function Is保存時に新規追加確認必要(ByRef oMsgInf As String) As Boolean
    Exit Function
  End Function

  ''' <summary>
  ''' The number check and the two-character prefix check are alternatives, so a code starting "A3"
  ''' reaches 種類11_訪問介護 through its prefix. Codes 61 to 67 share the flags of 11 to 17, and any code
  ''' not listed returns False.
  ''' </summary>
  Default Public ReadOnly Property Is対象_サービス種類(iサービス種類 As String) As Boolean
    Get
      Dim wNo As Integer = fc.ToInt(iサービス種類, False)

      If 11 = wNo OrElse 61 = wNo OrElse
        "A1" = Mid(iサービス種類, 1, 2) OrElse "A2" = Mid(iサービス種類, 1, 2) OrElse
        "A3" = Mid(iサービス種類, 1, 2) OrElse "A4" = Mid(iサービス種類, 1, 2) Then
        Return Me.種類11_訪問介護
      ElseIf 12 = wNo OrElse 62 = wNo Then
        Return Me.種類12_訪問入浴
      ElseIf 13 = wNo OrElse 63 = wNo Then
        Return Me.種類13_訪問看護
      ElseIf 14 = wNo OrElse 64 = wNo Then
        Return Me.種類14_訪問リハ
      ElseIf 15 = wNo OrElse 65 = wNo OrElse
        "A5" = Mid(iサービス種類, 1, 2) OrElse "A6" = Mid(iサービス種類, 1, 2) OrElse
        "A7" = Mid(iサービス種類, 1, 2) OrElse "A8" = Mid(iサービス種類, 1, 2) Then
        Return Me.種類15_通所介護
      ElseIf 16 = wNo OrElse 66 = wNo Then
        Return Me.種類16_通所リハ
      ElseIf 17 = wNo OrElse 67 = wNo Then
        Return Me.種類17_用具貸与
      ElseIf 31 = wNo OrElse 34 = wNo Then
        Return Me.種類31_療養指導
      ElseIf 72 = wNo OrElse 74 = wNo Then
        Return Me.種類72_地域密着通所介護
      ElseIf 71 = wNo Then
        Return Me.種類71_夜間対応型訪問介護
      ElseIf 73 = wNo OrElse 75 = wNo Then
        Return Me.種類73_小規模多機能
      ElseIf 77 = wNo Then
        Return Me.種類77_複合型サービス
      ElseIf 68 = wNo OrElse 69 = wNo Then
        Return Me.種類68_小規模多機能_短期利用
      ElseIf 79 = wNo Then
        Return Me.種類79_複合型サービス_短期利用
      ElseIf 76 = wNo Then
        Return Me.種類76_定期巡回
      ElseIf 78 = wNo Then
        Return Me.種類78_地域密着型通所介護
      Else
        Return False
      End If
    End Get
  End Property

End Class
