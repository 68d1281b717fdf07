' Chooses the title printed on a user's bill. The default depends on whether the user is a
' resident, and it is replaced by a configured title when one exists for the kinds of service the
' bill's rows contain. The rows are scanned into three flags, and their combination picks an index
' from 0 to 6 into 利用者請求書領収書_タイトル_初期値情報.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class c印刷_利用者請求書

    '***********************************************************************************************************

    ''' <summary>
    ''' 印刷するタイトルを取得します
    ''' </summary>
    Public Shared Function GetTitle(ByVal seikyusyoData As cデータ_請求_利用者請求書) As String
        Dim RetStr As String
        Dim idx As Integer
        Dim keft_row As cデータ_請求_利用者請求書.c請求_1行分_データ

        If seikyusyoData.Is居住者 Then
            RetStr = "居住者サービス利用等"
        Else
            RetStr = "介護保険サービス利用料等"
        End If

        ' With no rows, or with Isタイトル設定あり False, the default title is kept.
        If seikyusyoData.行ごとの請求データ_リスト Is Nothing Then
            Return RetStr
        ElseIf Not Isタイトル設定あり Then
            Return RetStr
        End If

        Dim 介護 As Boolean = False
        Dim 医療 As Boolean = False
        Dim 保険外 As Boolean = False

        ' Flags are only set and never cleared, so every kind of service present in any row
        ' counts.
        For idx = 0 To seikyusyoData.行ごとの請求データ_リスト.Count - 1
            keft_row = Nothing
            keft_row = seikyusyoData.行ごとの請求データ_リスト(idx)

            If keft_row Is Nothing Then Continue For

            Select Case keft_row.見出し明細情報区分
                Case en.利用者請求書_見出し明細情報区分.見出し_介護保険サービス
                    介護 = True
                Case en.利用者請求書_見出し明細情報区分.明細_保険外サービス
                    ' The care-insurance total row takes precedence, and the incidental or
                    ' residence service is read only when that row is Nothing. Kind "99" means
                    ' non-insurance, "03" means medical, and anything else means care.
                    If (keft_row.TMS_介護保険_別表_合計行 IsNot Nothing) Then

                        Select Case keft_row.TMS_介護保険_別表_合計行._pIntサービス種類_保険外サービス限定で利用者請求用のサービス種類

                            Case "99" '居住者サービス・・・居住費、食費、日常生活費等の保険外費用であることを示します
                                保険外 = True
                            Case "03" '居宅サービス（医療）
                                医療 = True
                            Case Else
                                介護 = True
                        End Select

                    ElseIf (keft_row.TMS_付帯または居住サービス IsNot Nothing) Then

                        Select Case keft_row.TMS_付帯または居住サービス.サービス種類
                            Case "99" '居住者サービス・・・居住費、食費、日常生活費等の保険外費用であることを示します
                                保険外 = True
                            Case "03" '居宅サービス（医療）
                                医療 = True
                            Case Else
                                介護 = True
                        End Select

                    End If
                Case en.利用者請求書_見出し明細情報区分.見出し_医療訪問看護サービス
                    医療 = True
            End Select
        Next

        '別表・・・居宅サービス
        '別表・・・居宅サービス（医療）
        '居住者以外サービス等別表・・・居住者サービス

        Dim CheckMode As Integer

        ' Care alone gives 0, non-insurance alone 1, care plus non-insurance 2, medical alone 3,
        ' care plus medical 4, medical plus non-insurance 5, and all three 6. For example, a care
        ' header plus a "99" detail row gives 2. If no flag is set, the default title is returned.
        If 介護 Then
            If 医療 Then
                If 保険外 Then
                    CheckMode = 6
                Else
                    CheckMode = 4
                End If
            Else
                If 保険外 Then
                    CheckMode = 2
                Else
                    CheckMode = 0
                End If
            End If
        Else
            If 医療 Then
                If 保険外 Then
                    CheckMode = 5
                Else
                    CheckMode = 3
                End If
            Else
                If 保険外 Then
                    CheckMode = 1
                Else
                    Return RetStr
                End If
            End If
        End If

        ' An empty or Nothing entry at that index leaves the default title in place.
        If Not String.IsNullOrEmpty(利用者請求書領収書_タイトル_初期値情報(CheckMode)) Then
            RetStr = 利用者請求書領収書_タイトル_初期値情報(CheckMode)
        End If

        Return RetStr
    End Function

    '***********************************************************************************************************

    Private Class cソート用_利用者請求データ_利用者キャッシュを継承
        Inherits cCashRiyosya

        ''' <summary>
        ''' Holds the billing data tied to the cached user record that this class extends.
        ''' </summary>
        Public 利用者請求データ As c請求_利用者情報
    End Class

End Class
