' Sums sales records into per-category statistics rows and then into a totals row. The constructor
' copies the parameter's row-check flags into an array ordered like 集計idx. s_sum統計情報 sorts each
' non-detail record by レコード区分 and サービス種類 and drops it if it does not match the selected office or
' service type. It then adds the record's amounts to the list entry at that index. Finally, it
' adds every property of each earlier entry into the last entry, so the list must follow 集計idx
' order and end with the totals row.
Imports FCLib

Public Class cTMS売上情報_集計
 Dim TMS集計パラメータ As New cTMS集計パラメータ
 Public is消費税を総額で計算する As Boolean

 Public is旧保険外 As Boolean


 ''' <summary>
 ''' Each element's position must equal its 集計idx value (0 to 12), because is行チェックあり indexes this
 ''' array directly; reordering either one breaks the mapping.
 ''' </summary>
 Private checkValues As Boolean()

 ''' <summary>
 ''' Being private, this forces callers to pass parameters, so checkValues is always filled.
 ''' </summary>
 Private Sub New()
 End Sub

 Public Sub New(ByVal argTMS集計パラメータ As cTMS集計パラメータ)
  TMS集計パラメータ = argTMS集計パラメータ
  With TMS集計パラメータ
   checkValues = {
    .isサービス提供費,
    .is居宅介護支援費,
    .is予防居宅介護支援費,
    .is予防ケアマネジメント費,
    .is医療保険分,
    .is特定入所者サービス費,
    .is特別療養費,
    .is特定治療,
    .is付帯サービス,
    .is単独サービス,
    .is居住サービス,
    .is30日超ショートステイ,
    .is消費税
   }
  End With
 End Sub

 ''' <summary>
 ''' Updates io統計情報_リスト in place. When is令和元年10月以降 is False, the simple branch is used. When it is
 ''' True, is消費税概算 chooses where tax goes: tax from 付帯/単独/居住 records is moved into the 消費税 row, or
 ''' 区分13 records feed that row.
 ''' </summary>
 Public Sub s_sum統計情報(ByVal io統計情報_リスト As List(Of dlgTMSデータ_集計情報.cTMS_統計情報), ByVal iTMSデータ_CSVリスト As List(Of cデータ_TMS_アップロード用_売上情報データ.cTMS_売上情報データ), Optional is消費税概算 As Boolean = False, Optional is令和元年10月以降 As Boolean = False)
  For Each target売上情報 As cデータ_TMS_アップロード用_売上情報データ.cTMS_売上情報データ In iTMSデータ_CSVリスト
   With target売上情報
    If (target売上情報.is明細系レコード) Then
     Continue For
    End If

    ' Records that match no branch, such as 区分 10 or 区分 8 while 居住 is unchecked, keep -1 and are
    ' skipped.
    Dim tIdx = 集計idx.idx非選択

    ' The 43/46/AF checks must come before the bare 区分1 branch; otherwise those records would fall
    ' into サービス提供費.
    If fc.toint(.レコード区分, False) = 1 AndAlso .サービス種類 = "43" Then
     tIdx = 集計idx.idx居宅介護支援費
    ElseIf fc.toint(.レコード区分, False) = 1 AndAlso .サービス種類 = "46" Then
     tIdx = 集計idx.idx予防居宅介護支援費
    ElseIf fc.toint(.レコード区分, False) = 1 AndAlso .サービス種類 = "AF" Then
     tIdx = 集計idx.idx予防ケアマネジメント費
    ElseIf fc.toint(.レコード区分, False) = 1 Then
     tIdx = 集計idx.idxサービス提供費

     ' サービス提供費を選択している場合　かつ 選択したパラメータと違うなら スキップ
     Dim selected事業所 = TMS集計パラメータ.selectedサービス提供費_FK事業所
     ' An empty selection accepts every office. Otherwise both the office and the service type
     ' must match, or the record is dropped from every row.
     If selected事業所 = "" Then
     Else
      If selected事業所 = .FK_事業所 And
       TMS集計パラメータ.selectedサービス提供費_サービス種類 = .サービス種類 Then
      Else
       Continue For
      End If
     End If
    ElseIf fc.toint(.レコード区分, False) = 5 Then
     tIdx = 集計idx.idx医療保険分
    ElseIf fc.toint(.レコード区分, False) = 6 Then
     tIdx = 集計idx.idx付帯サービス

     ' 付帯を選択している場合　かつ 選択したパラメータと違うなら スキップ
     Dim selected事業所 = TMS集計パラメータ.selected付帯サービス_FK事業所
     If selected事業所 = "" Then
     Else
      If selected事業所 = .FK_事業所 And
       TMS集計パラメータ.selected付帯サービス_サービス種類 = .サービス種類 Then
      Else
       Continue For
      End If
     End If
    ElseIf fc.toint(.レコード区分, False) = 7 Then
     tIdx = 集計idx.idx単独サービス

     ' 単独を選択している場合　かつ 選択したパラメータと違うなら スキップ
     Dim selected種類 = Mid(TMS集計パラメータ.selected単独サービス_サービス種類, 1, 2)
     If selected種類 = "" Then
     ElseIf selected種類 = "00" Then
     Else
      If selected種類 = .サービス種類 Then
      Else
       Continue For
      End If
     End If

    ElseIf fc.toint(.レコード区分, False) = 8 AndAlso is行チェックあり(集計idx.idx居住サービス) Then
     tIdx = 集計idx.idx居住サービス

     ' 居住を選択している場合
     Dim selected種類 = Mid(TMS集計パラメータ.selected居住サービス_サービス種類, 1, 2)
     If selected種類 = "" Then
     ElseIf selected種類 = "00" Then
     Else
      If selected種類 = .サービス種類 Then
      Else
       Continue For
      End If
     End If

    ElseIf fc.toint(.レコード区分, False) = 2 Then
     tIdx = 集計idx.idx特定入所者サービス費

     '　かつ 選択事業所違ったらスキップ
     Dim selected事業所 = TMS集計パラメータ.selected特定入所者サービス費_FK事業所
     If selected事業所 = "" Then
     Else
      If selected事業所 = .FK_事業所 Then
      Else
       Continue For
      End If
     End If
    ElseIf fc.toint(.レコード区分, False) = 4 AndAlso is行チェックあり(集計idx.idx特別療養費) Then
     tIdx = 集計idx.idx特別療養費

     '　かつ 選択事業所違ったらスキップ
     Dim selected事業所 = TMS集計パラメータ.selected特別療養費_FK事業所
     If selected事業所 = "" Then
     Else
      If selected事業所 = .FK_事業所 Then
      Else
       Continue For
      End If
     End If
    ElseIf fc.toint(.レコード区分, False) = 3 Then
     tIdx = 集計idx.idx特定治療
     '　かつ 選択事業所違ったらスキップ
     Dim selected事業所 = TMS集計パラメータ.selected特定治療_FK事業所
     If selected事業所 = "" Then
     Else
      If selected事業所 = .FK_事業所 Then
      Else
       Continue For
      End If
     End If

    ElseIf fc.toint(.レコード区分, False) = 9 Then
     tIdx = 集計idx.idx30日超ショートステイ
    ElseIf fc.toint(.レコード区分, False) = 13 Then
     tIdx = 集計idx.idx消費税

     If Not (TMS集計パラメータ.is消費税 AndAlso ( Not is消費税概算)) Then
      Continue For
     End If

    End If


    If (tIdx >= 0) Then

     If is行チェックあり(tIdx) Then
      If (is令和元年10月以降) Then

       If (Not is消費税概算) Then
        If (tIdx = 集計idx.idx付帯サービス OrElse tIdx = 集計idx.idx単独サービス OrElse tIdx = 集計idx.idx居住サービス) Then
         ' Pre-tax amount plus 社福軽減分, so tax stays out of these rows. For example, 税抜 1000 and 軽減
         ' 200 add 1200 to 費用合計 and 1000 to 利用者分総額.
         io統計情報_リスト(tIdx).費用合計 += (.利用者分総額_税抜 + .社福軽減分)
         io統計情報_リスト(tIdx).利用者分総額 += (.利用者分総額_税抜)
         io統計情報_リスト(tIdx).利用者負担額 += (.利用者分総額_税抜 + .社福軽減分)
        ElseIf (tIdx = 集計idx.idx消費税) Then
         io統計情報_リスト(tIdx).費用合計 += (.消費税額)
         io統計情報_リスト(tIdx).利用者分総額 += (.消費税額)
         io統計情報_リスト(tIdx).利用者負担額 += (.消費税額)
        Else
         io統計情報_リスト(tIdx).費用合計 += .費用総額
         io統計情報_リスト(tIdx).利用者分総額 += .利用者分総額
         io統計情報_リスト(tIdx).利用者負担額 += (.利用者負担額 + .公費本人負担額)
        End If

       Else
        If (tIdx = 集計idx.idx付帯サービス OrElse tIdx = 集計idx.idx単独サービス OrElse tIdx = 集計idx.idx居住サービス) Then
         io統計情報_リスト(tIdx).費用合計 += (.利用者分総額_税抜 + .社福軽減分)
         io統計情報_リスト(tIdx).利用者分総額 += (.利用者分総額_税抜)
         io統計情報_リスト(tIdx).利用者負担額 += (.利用者分総額_税抜 + .社福軽減分)

         ' Adds to the 消費税 row even when that row's check flag is False.
         io統計情報_リスト(集計idx.idx消費税).費用合計 += (.消費税額)
         io統計情報_リスト(集計idx.idx消費税).利用者分総額 += (.消費税額)
         io統計情報_リスト(集計idx.idx消費税).利用者負担額 += .消費税額
        Else
         io統計情報_リスト(tIdx).費用合計 += .費用総額
         io統計情報_リスト(tIdx).利用者分総額 += .利用者分総額
         io統計情報_リスト(tIdx).利用者負担額 += (.利用者負担額 + .公費本人負担額)
        End If

       End If

       io統計情報_リスト(tIdx).保険請求額 += .保険請求額
       io統計情報_リスト(tIdx).公費請求額 += .公費負担額
       io統計情報_リスト(tIdx).社福軽減額 += .社福軽減分
       io統計情報_リスト(tIdx).制度１軽減額 += .制度１軽減分
       io統計情報_リスト(tIdx).制度３軽減額 += .制度３軽減分
       io統計情報_リスト(tIdx).限度額超過分 += .限度額超過分金額
      Else


       ' Older path with no pre-tax split; the full 費用総額 is used for every row type.
       io統計情報_リスト(tIdx).費用合計 += .費用総額
       io統計情報_リスト(tIdx).保険請求額 += .保険請求額
       io統計情報_リスト(tIdx).公費請求額 += .公費負担額
       io統計情報_リスト(tIdx).利用者負担額 += (.利用者負担額 + .公費本人負担額)
       io統計情報_リスト(tIdx).社福軽減額 += .社福軽減分
       io統計情報_リスト(tIdx).制度１軽減額 += .制度１軽減分
       io統計情報_リスト(tIdx).制度３軽減額 += .制度３軽減分
       io統計情報_リスト(tIdx).限度額超過分 += .限度額超過分金額
       io統計情報_リスト(tIdx).利用者分総額 += .利用者分総額
      End If
     End If

    End If

   End With
  Next

  ' The loop stops at Count-2 so the totals row is not added to itself. Its current values are the
  ' starting point. Each property is read through reflection and passed through CInt, so
  ' properties must be numeric, and fractional values are rounded.
  Dim idxString As Integer = io統計情報_リスト.Count - 1
  For i = 0 To io統計情報_リスト.Count - 1 - 1
   For Each member In io統計情報_リスト(i).GetType.GetMembers()
    If member.MemberType = System.Reflection.MemberTypes.Property Then
     Dim valueOFTarget As Integer = CInt(CType(member, System.Reflection.PropertyInfo).GetValue(io統計情報_リスト(i), Nothing))

     Dim valueOFString As Integer = CInt(CType(member, System.Reflection.PropertyInfo).GetValue(io統計情報_リスト(idxString), Nothing))

     CType(member, System.Reflection.PropertyInfo).SetValue(io統計情報_リスト(idxString), valueOFString + valueOFTarget, Nothing)
    End If
   Next
  Next


 End Sub

 ''' <summary>
 ''' idx must be 0 to 12. Callers pass either constants or a tIdx already checked to be &gt;= 0.
 ''' </summary>
 Private Function is行チェックあり(ByVal idx As 集計idx) As Boolean
  Return checkValues(idx)
 End Function

 ''' <summary>
 ''' Empty selected strings mean "no filter". The is flags decide which rows accumulate amounts.
 ''' </summary>
 Public Class cTMS集計パラメータ
  Public selectedサービス提供費_FK事業所 As String
  Public selectedサービス提供費_サービス種類 As String
  Public selected付帯サービス_FK事業所 As String
  Public selected付帯サービス_サービス種類 As String
  Public selected単独サービス_サービス種類 As String
  Public selected居住サービス_サービス種類 As String
  Public selected特定入所者サービス費_FK事業所 As String
  Public selected特別療養費_FK事業所 As String
  Public selected特定治療_FK事業所 As String

  Public isサービス提供費 As Boolean
  Public is居宅介護支援費 As Boolean
  Public is予防居宅介護支援費 As Boolean
  Public is予防ケアマネジメント費 As Boolean
  Public is医療保険分 As Boolean
  Public is特定入所者サービス費 As Boolean
  Public is特別療養費 As Boolean
  Public is特定治療 As Boolean
  Public is付帯サービス As Boolean
  Public is単独サービス As Boolean
  Public is居住サービス As Boolean
  Public is30日超ショートステイ As Boolean
  Public is消費税 As Boolean

 End Class

 ''' <summary>
 ''' The values serve as positions both in checkValues and in io統計情報_リスト; -1 marks a record that
 ''' goes to no row.
 ''' </summary>
 Public Enum 集計idx As Integer
  idx非選択 = -1
  idxサービス提供費 = 0
  idx居宅介護支援費 = 1
  idx予防居宅介護支援費 = 2
  idx予防ケアマネジメント費 = 3
  idx医療保険分 = 4
  idx特定入所者サービス費 = 5
  idx特別療養費 = 6
  idx特定治療 = 7
  idx付帯サービス = 8
  idx単独サービス = 9
  idx居住サービス = 10
  idx30日超ショートステイ = 11
  idx消費税 = 12

 End Enum
End Class
