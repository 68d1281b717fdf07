' Picks the care-insurance master code and name for a schedule row when a balloon (吹き出し) service
' is dropped onto it, keeping those add-on and reduction segments of the row's current name that
' hold for the whole month. The monthly-row overload does the work. It splits the current name on
' "・" and uses f_make本体名称に含まれる月を通して一定の加減算リスト to separate month-constant segments from the others.
' It then builds the list of segments the target master row must contain, lets three short-stay
' helpers add or drop night and 特定 items, and takes the first Get介護保険マスタ row whose simplified base
' and segments fit. The weekly-row overload copies its fields into a temporary monthly row, runs
' the same logic and copies the result back.
Imports FCLib

Partial Module Ver4対応_サービスコード
   ''' <summary>
   ''' 加減算に施設区分別に異なるタイプがある場合
   ''' 吹き出しのコードだけ改変している場合
   ''' のための対応
   ''' </summary>
   Public Sub s_Getサービス名称_名称内に含まれる加減算をマージ後(ByVal i年月日 As DateTime, ByVal iサービス種類 As String, io月間スケジュール As c月間DB_データ, ByVal i吹き出しのサービスコード As String, ByVal i吹き出しのサービス名称 As String)
      ' For A2 and A6 the passed name is discarded and re-read from the master by code, giving an
      ' empty string when no master row starts with that code.
      If iサービス種類 = "A2" OrElse iサービス種類 = "A6" Then
         i吹き出しのサービス名称 = getサービス名称Fromサービスコード(i年月日, iサービス種類, i吹き出しのサービスコード)
      End If
      ' A row with no name yet has nothing to merge with, so it simply takes the balloon's code
      ' and name.
      If io月間スケジュール.対象_サービスコード名称 = "" Then
         io月間スケジュール.対象_サービスコード = i吹き出しのサービスコード
         io月間スケジュール.対象_サービスコード名称 = i吹き出しのサービス名称
         Exit Sub
      End If

      i吹き出しのサービス名称 = Trim(i吹き出しのサービス名称)
      ' All later kind tests, including those inside the helpers called below, compare only these
      ' first two characters.
      iサービス種類 = Mid(iサービス種類, 1, 2)

      '吹き出しのサービスに８０％などを含む期間区分別サービスの取得
      Dim wIs80x As Boolean = _
         iサービス種類 = "23" OrElse _
         iサービス種類 = "26" OrElse _
         iサービス種類 = "2A" OrElse _
         iサービス種類 = "2B"

      ' This is the same kind set that the constant-list function treats as 通所型; for these kinds a
      ' leading 30日超 prefix is handled below.
      Dim wIs地密型 As Boolean = _
         iサービス種類 = "21" OrElse _
         iサービス種類 = "24" OrElse _
         iサービス種類 = "22" OrElse _
         iサービス種類 = "25" OrElse _
         wIs80x OrElse _
         iサービス種類 = "38" OrElse _
         iサービス種類 = "39" OrElse _
         iサービス種類 = "27" OrElse _
         iサービス種類 = "28" OrElse _
         iサービス種類 = "68" OrElse _
         iサービス種類 = "69" OrElse _
         iサービス種類 = "79"

      '月を通じて一定のリスト作成
      Dim w本体名称に含まれる月を通して一定の加減算List As List(Of String)

      ' Working copy of the row's current name; prefix stripping and splitting below act on this
      ' copy and leave the row's own name untouched until a match is found.
      Dim w対象のサービスの現在の月間のサービス名称 As String = io月間スケジュール.対象_サービスコード名称
      If iサービス種類 = "A2" OrElse iサービス種類 = "A6" Then
         w対象のサービスの現在の月間のサービス名称 = getサービス名称Fromサービスコード(i年月日, iサービス種類, io月間スケジュール.対象_サービスコード)
      End If

      Dim w期間制 As String = "30日超"
      Dim wコード保険の名称 As String = ""

      '<<<<<介護保険で算定している単位数からコードと保険名称を抜き出す>>>>>
      If wIs地密型 Then  '不要にしては、地密型以外の自立型で行われるため・・
         ' A leading 30日超 is cut from the current name and saved in wコード保険の名称 so it can be put
         ' back in front of the chosen master name; e.g. "30日超ABC・夜" becomes "ABC・夜". The
         ' balloon's prefix is cut too but is not saved.
         If w期間制 = Mid(w対象のサービスの現在の月間のサービス名称, 1, Len(w期間制)) Then
            wコード保険の名称 = w期間制
            w対象のサービスの現在の月間のサービス名称 = Mid(w対象のサービスの現在の月間のサービス名称, Len(w期間制) + 1)
         End If
         If w期間制 = Mid(i吹き出しのサービス名称, 1, Len(w期間制)) Then
            i吹き出しのサービス名称 = Mid(i吹き出しのサービス名称, Len(w期間制) + 1)
         End If
      End If

      If wIs80x Then
         ' For 23/26/2A/2B, 夜勤 is folded to 夜 so that balloon, row and master texts compare on one
         ' spelling; the same folding is repeated at each later comparison.
         i吹き出しのサービス名称 = Replace(i吹き出しのサービス名称, "夜勤", "夜")
      End If

      ' The row is left unchanged when it is a 7X reduction or initial-addition line, or when its
      ' current name already includes 加算 or 緊急時治療管理.
      If io月間スケジュール.Is地域密着型_7X_減算独立行 OrElse io月間スケジュール.Is地域密着型_7X_初期加算行 Then
         Exit Sub
      ElseIf 0 < InStr(w対象のサービスの現在の月間のサービス名称, "加算") OrElse _
             0 < InStr(w対象のサービスの現在の月間のサービス名称, "緊急時治療管理") Then
         '加算を含む場合は対象外とする
         Exit Sub
      End If
      ' Temporary row that carries the balloon name, used only to ask the balloon service the same
      ' flag questions that were asked of the row above.
      Dim w対象_週間_予定日時行のサービス As New c月間DB_データ
      w対象_週間_予定日時行のサービス.対象_サービス種類 = iサービス種類
      w対象_週間_予定日時行のサービス.サービス開始日時 = io月間スケジュール.サービス開始日時
      w対象_週間_予定日時行のサービス.対象_サービスコード名称 = i吹き出しのサービス名称
      If w対象_週間_予定日時行のサービス.Is地域密着型_7X_減算独立行 OrElse w対象_週間_予定日時行のサービス.Is地域密着型_7X_初期加算行 Then
         Exit Sub
      ElseIf 0 < InStr(w対象_週間_予定日時行のサービス.対象_サービスコード名称, "加算") Then
         '加算を含む場合は対象外とする
         Exit Sub
      End If

      ' A balloon and a row that differ in the 看護_定期巡回 flag are never merged.
      If io月間スケジュール.Is看護_定期巡回 <> w対象_週間_予定日時行のサービス.Is看護_定期巡回 Then Exit Sub

#Region "減算・超単位等の吸い上げ条件"
      Dim w対象_XX_同一建物居住減算 As String = w対象_週間_予定日時行のサービス.対象_XX_同一建物居住減算
      Dim w対象_XX_減算指定 As String = w対象_週間_予定日時行のサービス.対象_XX_減算指定
      Dim w対象_11_サービス提供責任者減算 As String = w対象_週間_予定日時行のサービス.対象_11_サービス提供責任者減算
      Dim w対象_11_事業所加算 As String = w対象_週間_予定日時行のサービス.対象_11_事業所加算
      Dim w短期_夜勤勤務条件基準外 As String = w対象_週間_予定日時行のサービス.対象_短期_夜勤勤務条件基準外
      Dim w短期_ユニットケア体制未整備 As String = w対象_週間_予定日時行のサービス.対象_短期_ユニットケア体制未整備
#End Region

      '月を通じて一定のリスト作成
      w本体名称に含まれる月を通して一定の加減算List = f_make本体名称に含まれる月を通して一定の加減算リスト(iサービス種類, w対象のサービスの現在の月間のサービス名称)

      ' Candidate master rows for the row's start month and kind; the loop below reads each row's
      ' code from its first four characters and its name from the text after its last comma.
      Dim w介護保険マスタ() As String = Get介護保険マスタ(io月間スケジュール.サービス開始日時, iサービス種類)

      '<<<<< 加減算を同じインデックスで月間DB_データ行のサービス名称 ＆＆ 吹き出しのサービスを考慮した形で 作成  >>>>>
      'List(Of String)型の変数が名称をもたないサービスコードも含んでいる
      Dim w加減算後_月間スケジュールのサービス名称() As String = Split(w対象のサービスの現在の月間のサービス名称, "・")
      Dim w月間スケジュールのマスターに存在すべき加減算リスト As New List(Of String)
      ' A current name without "・" has no segments to carry over, so the target gets only the
      ' month-constant items that also appear in the balloon name.
      If 1 = w加減算後_月間スケジュールのサービス名称.Length Then
         For Each w部分名称 As String In w本体名称に含まれる月を通して一定の加減算List
            If 0 < InStr(i吹き出しのサービス名称, w部分名称) Then
               w月間スケジュールのマスターに存在すべき加減算リスト.Add(w部分名称)
            End If
         Next
      Else
         ' Month-constant items found in the balloon. Items also present in the current name are
         ' removed by the loop below, and any left over are new to the row and are appended at the
         ' end.
         Dim w可変加減算List As New List(Of String)
         For Each w部分名称 As String In w本体名称に含まれる月を通して一定の加減算List
            If 0 < InStr(i吹き出しのサービス名称, w部分名称) Then
               w可変加減算List.Add(w部分名称)
            End If
         Next

         ' Example with kind 21 (constants 超, 欠, 夜), current name "基本・夜・X" and balloon "基本・超". The
         ' variable list starts as [超]. Segment 夜 matches constant 夜 but the balloon lacks it, so
         ' it is dropped. X matches no constant and is kept. Finally 超 is appended, giving [X, 超].
         For wI As Integer = 1 To w加減算後_月間スケジュールのサービス名称.Length - 1
            Dim w月間スケジュールのサービス名称 As String = w加減算後_月間スケジュールのサービス名称(wI)
            If wIs80x Then
               w月間スケジュールのサービス名称 = Replace(w月間スケジュールのサービス名称, "夜勤", "夜")
            End If
            Dim wHIT As Boolean = False
            ' Matching is by substring and stops at the first hit. A segment holding a constant
            ' item is replaced by the balloon's choice for it: kept if the balloon has it, dropped
            ' if not.
            For Each w総定数加減算 As String In w本体名称に含まれる月を通して一定の加減算List
               If 0 < InStr(w月間スケジュールのサービス名称, w総定数加減算) Then
                  wHIT = True
                  If 0 < InStr(i吹き出しのサービス名称, w総定数加減算) Then
                     w月間スケジュールのマスターに存在すべき加減算リスト.Add(w総定数加減算)
                  End If
                  w可変加減算List.Remove(w総定数加減算)
                  Exit For
               End If
            Next
            If wHIT Then Continue For
            ' Segments that are not month-constant are carried over from the current name, with 夜勤
            ' already folded to 夜 for 23/26/2A/2B.
            w月間スケジュールのマスターに存在すべき加減算リスト.Add(w月間スケジュールのサービス名称)  'この時、全てうわ乗せ済み
         Next
         For Each w残りの可変加減算 In w可変加減算List  '発生すると同時に処理されることが実情
            w月間スケジュールのマスターに存在すべき加減算リスト.Add(w残りの可変加減算)
         Next
         '特定 VS 特定なし の判断
         s_keep短期老健_特定で指定時の他のスケジュールの名称(iサービス種類, i吹き出しのサービス名称, io月間スケジュール, w月間スケジュールのマスターに存在すべき加減算リスト)
         '22,23,2Aの特定の名称を保持する
         s_keep短期医療_特定で指定時の他のスケジュールの名称(iサービス種類, i吹き出しのサービス名称, w加減算後_月間スケジュールのサービス名称, w月間スケジュールのマスターに存在すべき加減算リスト)
      End If

      ' This runs in both branches, so even a single-segment name can lose night additions when
      ' the row is 特定 and the balloon is not.
      s_remove短期医療_特定では算定しない夜勤加算(iサービス種類, i吹き出しのサービス名称, io月間スケジュール, w月間スケジュールのマスターに存在すべき加減算リスト)

      ' Key for the base part of the current name. Master rows are reduced with the same function,
      ' so spelling variants it normalises do not block a match.
      Dim wベース名称 As String = f_サービス名称簡略化(iサービス種類, w加減算後_月間スケジュールのサービス名称(0))

      For Each w介護保険マスタ行 As String In w介護保険マスタ
         If "" = w介護保険マスタ行 Then
            fc._Assert(False, "介護マスター取得エラー")
         End If
         w介護保険マスタ行 = Trim(w介護保険マスタ行)
         ' The master name is the text after the last comma; with no comma, InStrRev returns 0 and
         ' the whole row is taken.
         Dim w名称 As String = Mid(w介護保険マスタ行, InStrRev(w介護保険マスタ行, ",") + 1)
         Dim w基本加減算リスト() As String = Split(w名称, "・")
         Dim w基本加減算0 As String = f_サービス名称簡略化(iサービス種類, w基本加減算リスト(0))

         '夜勤系加算の連続性判断での除外対策
         If wベース名称 <> w基本加減算0 Then Continue For
         If wIs80x Then
            ' For 23/26/2A/2B the simplified key drops the last two characters of the base part,
            ' so those two characters are compared here separately to tell apart rows that differ
            ' only there.
            Dim w基本加減算0の最終文字2 As String = Mid(w基本加減算リスト(0), Len(w基本加減算リスト(0)) - 1)
            Dim w対象サービス既存の基本加減算0の最終文字2 As String = Mid(w加減算後_月間スケジュールのサービス名称(0), Len(w加減算後_月間スケジュールのサービス名称(0)) - 1)
            If w基本加減算0の最終文字2 <> w対象サービス既存の基本加減算0の最終文字2 Then Continue For
         End If

         ' The master row must have exactly as many segments after its base as the required list
         ' has items, so rows with extra or missing adjustments are skipped.
         If w基本加減算リスト.Length - 1 <> w月間スケジュールのマスターに存在すべき加減算リスト.Count Then Continue For

         '定数のみか、計画に添わない加減算の包含を排除
         Dim wヒット無のHITあり As Boolean = False
         ' Each required item must be a substring of some master segment, and a single unplaced
         ' item rejects the row; e.g. required [X, 超] fails on a row whose segments are 夜 and 超.
         For Each w対象サービスの加減算 As String In w月間スケジュールのマスターに存在すべき加減算リスト
            If wIs80x Then w対象サービスの加減算 = Replace(w対象サービスの加減算, "夜勤", "夜")
            Dim wHITNo As Boolean = False
            For Each w判定加減 In w基本加減算リスト
               If wIs80x Then w判定加減 = Replace(w判定加減, "夜勤", "夜")
               If 0 < InStr(w判定加減, w対象サービスの加減算) Then
                  wHITNo = True
                  Exit For
               End If
            Next
            If wHITNo = False Then
               wヒット無のHITあり = True
               Exit For
            End If
         Next
         If wヒット無のHITあり = True Then Continue For
         ' The first row that passes every check wins, and its first four characters become the
         ' code.
         io月間スケジュール.対象_サービスコード = Mid(w介護保険マスタ行, 1, 4)
         ' For A2/A6 the name is re-read from the 総合事業 unit master by the new code; for other
         ' kinds the saved 30日超 prefix, if any, is put back in front of the master name.
         If io月間スケジュール.対象_サービス種類 = "A2" OrElse io月間スケジュール.対象_サービス種類 = "A6" Then
            io月間スケジュール.対象_サービスコード名称 = getA2A6_サービス名称再取得(io月間スケジュール)
         Else
            io月間スケジュール.対象_サービスコード名称 = wコード保険の名称 & w名称
         End If
         Exit Sub
      Next
      ' Reached only when no master row fits.
      fc._Assert(False, "介護マスターに存在しない - " & i吹き出しのサービス名称)
   End Sub

   Private Function getサービス名称Fromサービスコード(ByVal i年月日 As DateTime, ByVal iサービス種類 As String, ByVal iサービスコード As String) As String
      Dim w介護保険マスタExcelFrom As String = _
         (From v In Get介護保険マスタ(i年月日, iサービス種類)
          Where v.StartsWith(iサービスコード)).FirstOrDefault

      If w介護保険マスタExcelFrom IsNot Nothing Then
         ' The name starts at the 12th character of the matched row, and the characters before it
         ' are skipped.
         Return Mid(w介護保険マスタExcelFrom, 12)  'その他の項目省略
      Else
         Return String.Empty
      End If
   End Function

   ' サービス名称に含まれる施設区分から該当するサービス名称を取得する
   Private Function getA2A6_サービス名称再取得(ByVal io月間スケジュール As c月間DB_データ) As String
      ' The first of the insurer's rows for the month with the schedule's code gives the name (the
      ' master rows hold no facility category apart from the code). If none matches, the result is
      ' an empty string.
      Dim w総合事業_介護保険サービスコード As cデータ_登録情報_総合事業サービスコード = (From v総単マ月 In Get総合事業単位数マスタ(fc.d日付関係.西暦YM_Int(io月間スケジュール.サービス開始日時), io月間スケジュール.サービス種類, io月間スケジュール.対象_総合事業_保険者番号)
                                          Where v総単マ月.サービス項目コード = io月間スケジュール.対象_サービスコード).FirstOrDefault
      If w総合事業_介護保険サービスコード IsNot Nothing Then Return w総合事業_介護保険サービスコード.サービス名称
      Return String.Empty
   End Function

   Private Sub s_keep短期老健_特定で指定時の他のスケジュールの名称(ByVal iサービス種類 As String, ByVal i吹き出しのサービス名称 As String, io月間スケジュール As c月間DB_データ, ByRef w月間スケジュールのマスターに存在すべき加減算リスト As List(Of String))
      ' Applies only to 22/23/2A, when the balloon is 特定 but the row's full current name is not; a
      ' "・未" segment in that name then adds "未" to the required list.
      If "22" <> iサービス種類 AndAlso
             "23" <> iサービス種類 AndAlso
             "2A" <> iサービス種類 Then
         Exit Sub
      End If
      If i吹き出しのサービス名称.Contains("特定") = False Then Exit Sub
      If io月間スケジュール.対象_サービスコード名称.Contains("特定") Then Exit Sub

      If io月間スケジュール.対象_サービスコード名称.Contains("・未") Then
         w月間スケジュールのマスターに存在すべき加減算リスト.Add("未")
      End If
   End Sub

   Private Sub s_keep短期医療_特定で指定時の他のスケジュールの名称(ByVal iサービス種類 As String, ByVal i吹き出しのサービス名称 As String, ByVal i月間スケジュールのサービス名称List() As String, ByRef w月間スケジュールのマスターに存在すべき加減算リスト As List(Of String))
      ' Applies only to 23/2A, when the balloon is 特定 and the first segment of the current name is
      ' not.
      If "23" <> iサービス種類 AndAlso
             "2A" <> iサービス種類 Then
         Exit Sub
      End If
      If i吹き出しのサービス名称.Contains("特定") = False Then Exit Sub
      If i月間スケジュールのサービス名称List(0).Contains("特定") Then Exit Sub

      ' True when the balloon itself carries a night reduction (夜勤減 or 夜減).
      Dim w夜減対象 As Boolean = (0 < InStr(i吹き出しのサービス名称, "夜勤減") OrElse _
                                  0 < InStr(i吹き出しのサービス名称, "夜減"))

      ' Looks at segments of the current name that start with 夜. When the balloon is a night
      ' reduction, none are added. Otherwise night reductions are skipped and other night items
      ' such as 夜Ⅰ are appended to the required list.
      For wI As Integer = 1 To i月間スケジュールのサービス名称List.Length - 1
         Dim w名称 As String = i月間スケジュールのサービス名称List(wI)
         If "夜" = Mid(w名称, 1, 1) Then
            If w夜減対象 Then
            ElseIf 0 < InStr(w名称, "減") Then
               Continue For
            Else
               w月間スケジュールのマスターに存在すべき加減算リスト.Add(w名称)
            End If
         End If
      Next
      Exit Sub
   End Sub

   Private Sub s_remove短期医療_特定では算定しない夜勤加算(ByVal iサービス種類 As String, ByVal i吹き出しのサービス名称 As String, io月間スケジュール As c月間DB_データ, ByRef w月間スケジュールのマスターに存在すべき加減算リスト As List(Of String))
      ' Applies to 23/2A only when the row is 特定 and the balloon is not, the reverse of the
      ' condition in the two keep helpers.
      If "23" <> iサービス種類 AndAlso
          "2A" <> iサービス種類 Then
         Exit Sub
      End If
      If i吹き出しのサービス名称.Contains("特定") Then Exit Sub
      If io月間スケジュール.対象_サービスコード名称.Contains("特定") = False Then Exit Sub
      ' Walks backwards so RemoveAt never shifts an unvisited item. Every item that starts with 夜
      ' and lacks 減 is removed, e.g. [夜Ⅰ, 夜減, X] becomes [夜減, X].
      For wI As Integer = w月間スケジュールのマスターに存在すべき加減算リスト.Count - 1 To 0 Step -1
         Dim w名称 As String = w月間スケジュールのマスターに存在すべき加減算リスト(wI)
         If "夜" = Mid(w名称, 1, 1) Then
            If w名称.Contains("減") = False Then
               w月間スケジュールのマスターに存在すべき加減算リスト.RemoveAt(wI)
            End If
         End If
      Next
   End Sub

   ''' <summary>
   ''' 加減算に施設区分別に異なるタイプがある場合
   ''' 吹き出しのコードだけ改変している場合
   ''' のための対応
   ''' </summary>
   Public Sub s_Getサービス名称_名称内に含まれる加減算をマージ後(ByVal i年月日 As DateTime, ByVal iサービス種類 As String, io週間スケジュール As c週間DB_データ, ByVal i吹き出しのサービスコード As String, ByVal i吹き出しのサービス名称 As String)
      ' Builds a temporary monthly row, dated i年月日, holding the fields the merge reads, runs the
      ' monthly overload on it, then copies back the four fields it may change.
      iサービス種類 = Mid(iサービス種類, 1, 2)
      Dim w週間_予定日時行のサービス As New c月間DB_データ
      w週間_予定日時行のサービス.対象_サービス種類 = iサービス種類
      w週間_予定日時行のサービス.FK_サービス事業所 = io週間スケジュール.FK_サービス事業所
      w週間_予定日時行のサービス.サービス開始日時 = i年月日

      w週間_予定日時行のサービス.対象_サービスコード = io週間スケジュール.対象_サービスコード
      w週間_予定日時行のサービス.対象_サービスコード名称 = io週間スケジュール.対象_サービスコード名称
      w週間_予定日時行のサービス.対象_総合事業_適用開始年月 = io週間スケジュール.対象_総合事業_適用開始年月
      w週間_予定日時行のサービス.対象_総合事業_保険者番号 = io週間スケジュール.対象_総合事業_保険者番号

      s_Getサービス名称_名称内に含まれる加減算をマージ後(i年月日, iサービス種類, w週間_予定日時行のサービス, i吹き出しのサービスコード, i吹き出しのサービス名称)

      ' The fields are copied back even after an early exit; in that case they hold the values
      ' copied in, unless the empty-name path replaced them with the balloon's.
      io週間スケジュール.対象_サービスコード = w週間_予定日時行のサービス.対象_サービスコード
      io週間スケジュール.対象_サービスコード名称 = w週間_予定日時行のサービス.対象_サービスコード名称
      io週間スケジュール.対象_総合事業_適用開始年月 = w週間_予定日時行のサービス.対象_総合事業_適用開始年月
      io週間スケジュール.対象_総合事業_保険者番号 = w週間_予定日時行のサービス.対象_総合事業_保険者番号
   End Sub

   ''' <summary>
   ''' 吹き出しのサービス名称からキーとなる文字列
   ''' </summary>
   Private Function f_サービス名称簡略化(ByVal iサービス種類 As String, ByVal iサービス名称 As String) As String
      iサービス名称 = Trim(iサービス名称)
      Dim w作業 As New Text.StringBuilder(iサービス名称)
      With w作業
         .Replace("短期生活", "短期")
         ' Replacement order matters for 11: 身体介護 is first cut to 身体 and then every 身体 becomes 身,
         ' so both spellings end as 身; 生活援助 and 生活 likewise both end as 生.
         If "11" = iサービス種類 Then
            .Replace("身体介護", "身体")
            .Replace("身体", "身")
            .Replace("生活援助", "生活")
            .Replace("生活", "生")
         End If
         If "72" = iサービス種類 Then
            .Replace("認知症通所介護", "認知通所介護")
         End If
         If "74" = iサービス種類 Then
            .Replace("予防認知通所介護", "予認通所介護")
         End If

         If iサービス種類 = "23" OrElse _
            iサービス種類 = "26" OrElse _
            iサービス種類 = "2A" OrElse _
            iサービス種類 = "2B" Then
            Dim w現在名 As String = .ToString

            ' Cuts the two characters just before the first "・", or before the end when there is
            ' none. "ABCDE・F" gives position 5, reduced to 3, and the result "ABC・F". With two or
            ' fewer characters before the dot, the cut falls after it instead, so "AB・C" becomes
            ' "AB".
            Dim w検索文字位置 As Integer = InStr(w現在名, "・") - 1
            If 0 > w検索文字位置 Then w検索文字位置 = Len(w現在名)
            If 2 < w検索文字位置 Then w検索文字位置 -= 2
            w作業 = New Text.StringBuilder(Mid(w現在名, 1, w検索文字位置) & Mid(w現在名, w検索文字位置 + 3))   '区分において・を挟んで３文字目までは不要

            ' These shortenings run after the cut, on the shortened text.
            w作業.Replace("療養短期", "療短")
            w作業.Replace("経過短期", "経短")
         End If
      End With
      Return w作業.ToString
   End Function

   ''' <summary>
   ''' 加算で月を通じて一定のリスト作成
   ''' </summary>
   Private Function f_make本体名称に含まれる月を通して一定の加減算リスト(ByVal iサービス種類 As String, ByVal iサービス名称 As String) As List(Of String)
      ' Same two-character truncation as in the caller, so a full kind may be passed.
      iサービス種類 = Mid(iサービス種類, 1, 2)

      Dim wIs通所型 As Boolean = _
         iサービス種類 = "21" OrElse _
         iサービス種類 = "24" OrElse _
         iサービス種類 = "22" OrElse _
         iサービス種類 = "25" OrElse _
         iサービス種類 = "23" OrElse _
         iサービス種類 = "26" OrElse _
         iサービス種類 = "2A" OrElse _
         iサービス種類 = "2B" OrElse _
         iサービス種類 = "38" OrElse _
         iサービス種類 = "39" OrElse _
         iサービス種類 = "27" OrElse _
         iサービス種類 = "28" OrElse _
         iサービス種類 = "68" OrElse _
         iサービス種類 = "69" OrElse _
         iサービス種類 = "79"

      Dim w同 = "同"
      Dim w欠 = "欠"
      Dim w超 = "超"
      Dim w初任 = "初任"
      Dim w夜 = "夜"
      Dim w未 = "未"

      '<<<<<月を通じて一定のリスト作成>>>>>
      Dim w本体名称に含まれる月を通して一定の加減算List As New List(Of String)
      '且つ、約を含まない
      If "61" = iサービス種類 OrElse "A1" = iサービス種類 OrElse "A2" = iサービス種類 OrElse "71" = iサービス種類 Then  '同行加算は1,2で同じため、上位グループに一括りになる
         ' For 71, 同 is constant only when the name holds 介護Ⅱ; for 61, A1 and A2 it is always
         ' added.
         If "71" = iサービス種類 Then
            If 0 < InStr(iサービス名称, "介護Ⅱ") Then
               w本体名称に含まれる月を通して一定の加減算List.Add(w同)
            End If
         Else
            w本体名称に含まれる月を通して一定の加減算List.Add(w同)
         End If
      End If

      '除脱字と超単位を含む
      If wIs通所型 Then
         ' For 23/26/2A/2B finer tokens are used. Because callers match by substring, a bare 夜
         ' would match any night segment, while 夜Ⅰ matches only that variant and 夜減 is kept apart
         ' from the night additions.
         If "23" = iサービス種類 OrElse "26" = iサービス種類 OrElse "2A" = iサービス種類 OrElse "2B" = iサービス種類 Then
            w本体名称に含まれる月を通して一定の加減算List.Add(w超)
            w本体名称に含まれる月を通して一定の加減算List.Add("欠１")
            w本体名称に含まれる月を通して一定の加減算List.Add("欠３")
            w本体名称に含まれる月を通して一定の加減算List.Add("欠４")
            w本体名称に含まれる月を通して一定の加減算List.Add("欠５")
            w本体名称に含まれる月を通して一定の加減算List.Add("夜減")
            w本体名称に含まれる月を通して一定の加減算List.Add("夜Ⅰ")
            w本体名称に含まれる月を通して一定の加減算List.Add("夜Ⅱ")
            w本体名称に含まれる月を通して一定の加減算List.Add("夜Ⅲ")
            w本体名称に含まれる月を通して一定の加減算List.Add("夜Ⅳ")
            '中程度を中Ⅱとする加減算は除外されている
         Else
            w本体名称に含まれる月を通して一定の加減算List.Add(w超)
            w本体名称に含まれる月を通して一定の加減算List.Add(w欠)
            w本体名称に含まれる月を通して一定の加減算List.Add(w夜)
         End If
         ' The Then branch is empty: kinds starting with 2 get 未 only when the name contains ユ,
         ' while 38, 39, 68, 69 and 79 always get it.
         If "2" = Mid(iサービス種類, 1, 1) AndAlso 0 = InStr(iサービス名称, "ユ") Then
         Else
            w本体名称に含まれる月を通して一定の加減算List.Add(w未)
         End If

      Else
         ' 13 and 63 get no 超 or 欠. 11, 61, A1 and A2 also get 初任, so A2, for example, ends with
         ' [同, 超, 欠, 初任].
         If "13" = iサービス種類 OrElse "63" = iサービス種類 Then
         Else
            w本体名称に含まれる月を通して一定の加減算List.Add(w超)
            w本体名称に含まれる月を通して一定の加減算List.Add(w欠)
         End If
         If "11" = iサービス種類 OrElse "61" = iサービス種類 OrElse "A1" = iサービス種類 OrElse "A2" = iサービス種類 Then
            w本体名称に含まれる月を通して一定の加減算List.Add(w初任)
         End If
      End If
      ' Callers look for these tokens by substring inside name segments and remove them from their
      ' own lists by equality.
      Return w本体名称に含まれる月を通して一定の加減算List
   End Function

End Module
