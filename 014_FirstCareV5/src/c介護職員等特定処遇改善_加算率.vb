' Computes the units and service codes for 介護職員等特定処遇改善加算 claim rows. Code and rate lookups go
' through the singleton コードリスト and take the first c介護職員等特定処遇改善加算_コード whose サービス種類 equals the first
' two characters of the service type. s_Calc介護職員等特定処遇改善加算行_単位数 works in three steps: it builds
' keyed totals from detail and total rows in the private aggregate class, folds 共生型 rows into
' those totals, and then rewrites each add-on row bucket by bucket. For each bucket it calls
' f_Calc介護職員等特定処遇改善加算_単位数, which rounds units × rate / 1000 and then rounds that × ratio / 100.
Imports FCLib

Public Class c介護職員等特定処遇改善_加算率

  '計算
  Public Shared ReadOnly Property Is処遇改善加算_超過分単位数に対しても請求計算する() As en介護職員処遇改善加算_計算方法
    Get
      '一回目
      Return en介護職員処遇改善加算_計算方法.超過分と30日超過スケジュールを自費分として計算する
    End Get
  End Property


  ''' <summary>
  ''' The Add method reads the property above to pick its behavior. The first member, which is the
  ''' one returned now, keeps the 30-day flag on each key and sums excess units. The second member
  ''' sums excess units but never sets the flag. The third member does neither.
  ''' </summary>
  Enum en介護職員処遇改善加算_計算方法
    超過分と30日超過スケジュールを自費分として計算する = 0
    超過分を含むが30日超過スケジュールは含まないで計算する   ' 2019.9.2 三回目
    超過分を含めないで計算する
  End Enum


  ''' <summary>
  ''' especially for 計算とは関係ない「単位数」の印字
  ''' </summary>
  Public Shared Function f_Is介護職員等特定処遇改善加算(ByVal iサービス種類 As String, ByVal iサービスコード As String) As Boolean
    ' The lookup key joins the first two characters of the type to the service code, so type
    ' "2301" with code "ABCD" is looked up as "23ABCD".
    Return c介護職員等特定処遇改善_コードリスト.GetInstance().特定処遇改善加算_コードリスト.Contains(Left(iサービス種類, 2) & iサービスコード)
  End Function

  ''' <summary>
  ''' 勘定項目に印字される加算率
  ''' </summary>
  Public Shared Function f_Getサービス種類別_介護職員等特定処遇改善加算コード( _
             ByVal iサービス種類 As String, _
             ByVal jjV2 As cCashJigyosyo, _
             ByVal i加算区分 As String, _
             ByVal i対象年月 As Date) As String

    ' Select Case compares the whole string, so a type such as "2301" goes to Case Else, even
    ' though the lookups below use only two characters.
    Select Case iサービス種類
      Case "23", "26"
        ' Only the first character of the facility division for the target month is kept, and the
        ' entry's 施設区分 list must contain it. If no entry matches, the result is an empty string.
        Dim w施設区分 As String = Left(jjV2.f_Get事象優先_事業所体制_施設区分(iサービス種類, fc.d日付関係.西暦YM_Int(i対象年月), Nothing), 1)
        Dim fa在宅特定処遇改善加算 As c介護職員等特定処遇改善加算_コード = Nothing
        fa在宅特定処遇改善加算 = (From tmpVar In c介護職員等特定処遇改善_コードリスト.GetInstance().特定処遇改善加算リスト Where tmpVar.サービス種類 = Left(iサービス種類, 2) AndAlso tmpVar.施設区分.Contains(w施設区分)).FirstOrDefault


        If Not fa在宅特定処遇改善加算 Is Nothing Then
          Return fa在宅特定処遇改善加算.getコードFrom算定値(i加算区分)
        Else
          Return String.Empty
        End If

      Case Else
        ' Other types ignore jjV2 and the facility division and use the first entry for the type.
        Return f_Getサービス区分指定_介護職員等特定処遇改善加算コード(iサービス種類, i加算区分, i対象年月)
    End Select

  End Function


  Public Shared Function f_Getサービス区分指定_介護職員等特定処遇改善加算コード(ByVal iサービス種類 As String, ByVal i加算区分 As String, ByVal i対象年月 As Date) As String
    Dim fa特定 As c介護職員等特定処遇改善加算_コード = Nothing
    ' When several entries share a type, list order decides which one is used.
    fa特定 = (From tmpVar In c介護職員等特定処遇改善_コードリスト.GetInstance().特定処遇改善加算リスト Where tmpVar.サービス種類 = Left(iサービス種類, 2)).FirstOrDefault


    If Not fa特定 Is Nothing Then
      Return fa特定.getコードFrom算定値(i加算区分)
    Else
      Return String.Empty
    End If
  End Function


  ''' <summary>
  '''  「介護職員等特定処遇改善加算」単位数を返す
  ''' 一単位 10.08円 で計算が必要
  '''  厚生労働大臣が定める基準に適合しているものとして知事に届け 出た指定居宅サービス事業所の所定単位数
  '''   {1から4 までは、居宅サービス単位数表 の、訪問介護費については100分 の 103を乗じた単位数、訪問入浴介護費、訪問看護費、訪問リハビリテー ション費、通所リハビリテーション費については 100分の 104、福祉用具貸与費については 100分の 102を乗じた単位数}
  '''  （当該単位数に1,000分の 27（認知症の行動・心理症状が顕著であるため 個別に担当者を定めて認知症の者に対する介護を行った場 合は1,000分の 54）を乗じて得た単位数（その単位数に 1単位未満の端数があるときは、その端数は各月ごとに 四捨五入するものとする。））を単位数に加え、下記計算式で計算した単位数
  '''  次の{}内の、（一）から（四）までの単位数
  '''  （一）地域区分に応じ、イに掲げるサービス費については（31／100 ）、ロに掲げるサービス費（２にかかるものに限る。）については（6／100 ）、ハに掲げるサービス費については（4／100 ）、ニに掲げるサービス費については （4／1 0 0 ）、ホに掲げ るサービス費（２にかかるものに限る。）については （4／100 ）、ヘに掲げるサービス費及びトに掲げるサービス費については （ 5／100 ）、チに掲げるサービス費については （5／100 ）、及びリに掲げるサービス費については（6／100 ）、ヌに掲げるサービス費については （4／100 ）、ルに掲げるサービス費については （5／100 ）、ヲに掲げるサービス費については（7／100）及びワに掲げるサービス費については（3／100）を乗じて得た数をその合計数が1,000分の 1,112（令和元年9月30日までの間については、1,000分の 1,067）を上限として加えて得た単位数
  '''  （三）地域区分に応じ、イ（ニからヌまでを除く。）に掲げるサービス費については（13／100 ）、ロからニまでに掲げるサービス費（３にかかるものに限る。）については（10／100 ）、ホ（ゐにかかるものに限る。）に掲げるサービス費については（6／ 100 ）、ヘ、ト及びチに掲げるサービス費については（6／100 ）、リに掲げるサービス費については（7／100 ）、ヌからヲまでに掲げるサービス費については（9／100 ）及びワに掲げる サービス費については（6／100 ）を乗じて得た数をその合計数が1,000分 の 1,079（令和元年9月30日までの間については、1,000分の 1,067）を上限として加えて得た単位数
  '''  （四）介護職員特定処遇改善加算（Ⅱ）を算定している場合 は、地域区分に応じ、イ（ニからヌまで及び２を除く。）に掲げるサービス費につい ては（4／100 ）、ロからニまで及び２に掲げるサービス費については （2／100 ）、ホからトまで（ゑを除く。）に掲げるサービス費については（1／100 ）、ヲからヨまでに掲げるサービス費については（1／100 ）、タに掲げるサービス費については（1／100 ）、レからネまで及びヰに掲げるサービス費については（5／100 ）、ナ及びムに掲げるサービス費については （1／100 ）並びにラからヰまでに掲げるサービス費（ヰに掲げるものを除く。）については（1／100）を乗じて得た数をその合計数が1,000分の 1,079（令和元年9月30日までの間については、1,000分の 1,067）を上限として加えて得た単位数
  ''' </summary>
  Public Shared Function f_Calc介護職員等特定処遇改善加算_単位数( _
      ByVal i処遇改善加算_区分 As String, _
      ByVal iサービス種類 As Int32, _
      ByVal i元となる単位数 As Int32, _
      ByVal i請求対象年月 As Int32, _
      Optional ByRef o加算率 As Object = Nothing, _
      Optional ByRef o区分比率 As Object = Nothing, _
      Optional ByRef o加算率計算後の単位数 As String = Nothing, _
      Optional ByRef o区分比率計算後の単位数 As String = Nothing _
      ) As Int32
    ' Formats the numeric type as two digits, so 2 becomes "02", and then calls the String
    ' overload.
    Return f_Calc介護職員等特定処遇改善加算_単位数(i処遇改善加算_区分, Format(iサービス種類, "00"), i元となる単位数, i請求対象年月, o加算率, o区分比率, o加算率計算後の単位数, o区分比率計算後の単位数)
  End Function

  Public Shared Function f_Calc介護職員等特定処遇改善加算_単位数( _
      ByVal i処遇改善加算_区分 As String, _
      ByVal iサービス種類 As String, _
      ByVal i元となる単位数 As Int32, _
      ByVal i請求対象年月 As Int32, _
      Optional ByRef o加算率 As Object = Nothing, _
      Optional ByRef o区分比率 As Object = Nothing, _
      Optional ByRef o加算率計算後の単位数 As String = Nothing, _
      Optional ByRef o区分比率計算後の単位数 As String = Nothing _
      ) As Int32

    iサービス種類 = Mid(iサービス種類, 1, 2)
    ' An output is written only when the caller passes a non-Nothing value. Omitted optional
    ' arguments stay Nothing and are skipped, so callers pass "" or New Object when they want the
    ' values back.
    If Not o加算率 Is Nothing Then
      o加算率 = 0
    End If
    If Not o区分比率 Is Nothing Then
      o区分比率 = 0
    End If
    If Not o加算率計算後の単位数 Is Nothing Then
      o加算率計算後の単位数 = "0"
    End If
    If Not o区分比率計算後の単位数 Is Nothing Then
      o区分比率計算後の単位数 = "0"
    End If

    Dim i加算率 As Int32
    Dim i加算後単位数 As Int32
    Dim i区分比率 As Int32

    Dim i比率 As Int32
    ' get比率 always returns 100, so the second rounding step leaves the first result unchanged.
    i比率 = get比率(i処遇改善加算_区分)
    If Not o区分比率 Is Nothing Then
      o区分比率 = i比率
    End If


    ' The rate is per mille. It is 0 when no entry matches or the 区分 contains neither Ⅰ nor Ⅱ,
    ' which makes the result 0.
    i加算率 = get加算率(iサービス種類, i処遇改善加算_区分)
    If Not o加算率 Is Nothing Then
      o加算率 = i加算率
    End If

    ' Fix(x + 0.5) rounds halves up for non-negative input. For example, 1234 units at rate 27
    ' give 33.318, then 33.818, then 33.
    i加算後単位数 = Fix((i元となる単位数 * i加算率 / 1000) + 0.5)
    If Not o加算率計算後の単位数 Is Nothing Then
      ' This text is the unrounded value to one decimal place, for example "33.3", and it is used
      ' only in the Debug.Print trace.
      o加算率計算後の単位数 = Format((i元となる単位数 * i加算率) / 1000, "#0.0")
    End If

    ' With a ratio of 100, 33 × 100 / 100 + 0.5 truncates back to 33.
    i区分比率 = Fix((i加算後単位数 * i比率 / 100) + 0.5)
    If Not o区分比率計算後の単位数 Is Nothing Then
      o区分比率計算後の単位数 = Format((i加算後単位数 * i比率) / 100, "#0.0")
    End If

    Return i区分比率
  End Function
  Private Shared Function get比率(ByVal i処遇改善加算_区分 As String) As Int32
    Return 100
  End Function

  Private Shared Function get加算率(ByVal iサービス種類 As String, ByVal i処遇改善加算_区分 As String) As Int32
    Dim fa特定 As c介護職員等特定処遇改善加算_コード = Nothing
    fa特定 = (From tmpVar In c介護職員等特定処遇改善_コードリスト.GetInstance().特定処遇改善加算リスト Where tmpVar.サービス種類 = Left(iサービス種類, 2)).FirstOrDefault

    If Not fa特定 Is Nothing Then
      Return fa特定.get加算率From区分(i処遇改善加算_区分)
    Else
      Return 0
    End If
  End Function


  ''' <summary>
  ''' The aggregate list must be complete before the last loop runs, because that loop looks up each
  ''' add-on row's total by type, 事業所, サテライト and 30-day flag.
  ''' </summary>
  Public Shared Sub s_Calc介護職員等特定処遇改善加算行_単位数( _
      ByVal i合計行別表リスト As List(Of c請求_基本), _
      ByVal io当加算がマージされる明細行別表リスト As List(Of c請求_基本), _
      ByVal is特地加算行の単位数は明細行にセット済み As Boolean, _
      ByVal i請求対象年月 As Int32)

    '各事業所毎に、サービス種類別単位数一覧を作成
    Dim w合計単位数_集計リスト As New List(Of cサービス種類_FK_事業所_合計単位数_集計)
    ' Detail rows are added only when the flag is set. Only special-area, 中山間 or 限度基準対象外 rows
    ' count, and 30-day rows, 処遇改善加算 rows and 居宅療養管理指導 rows are skipped.
    If is特地加算行の単位数は明細行にセット済み Then
      For Each row明細 As c請求_基本 In io当加算がマージされる明細行別表リスト
        If row明細.Is30日超スケジュール Then
          Continue For
        End If
        If row明細.Is介護職員処遇改善加算行 Then
          Continue For
        End If

        Dim is合計行に加算 As Boolean = row明細.Is特地加算行や中山間地域行 OrElse _
            row明細.Is限度基準対象外_データ
        If row明細.Is居宅療養管理指導行 Then
          is合計行に加算 = False
        End If
        If is合計行に加算 Then
          ' Because 30-day rows were skipped above, the IIf here always takes 区分支給限度基準を超える単位数.
          cサービス種類_FK_事業所_合計単位数_集計.Add(w合計単位数_集計リスト, row明細.サービス種類, row明細.FK_事業所, row明細.FK_サテライト, _
                                                       row明細.Is30日超スケジュール, _
                                                       row明細.公費含む区分支給限度基準内単位数, row明細.公費含む区分支給限度対象外_単位数, _
          IIf(row明細.Is30日超スケジュール, row明細.利用者全額負担分単位数, row明細.区分支給限度基準を超える単位数))
        End If
      Next
    End If

    For Each row合計 As c請求_基本 In i合計行別表リスト
      Dim i30日超過スケジュールの限度内対象外単位数 As Int32 = 0
      ' For a 30-day total, this sums 利用者全額負担分単位数 from 30-day 限度基準対象外 detail rows of the same 事業所
      ' and adds it to the excess. The match uses 事業所 only and ignores type and satellite.
      If row合計.Is30日超スケジュール Then
        For Each row明細 As c請求_基本 In io当加算がマージされる明細行別表リスト
          If row明細.Is30日超スケジュール AndAlso _
             row明細.FK_事業所 = row合計.FK_事業所 AndAlso _
             row明細.Is限度基準対象外_データ Then
            i30日超過スケジュールの限度内対象外単位数 += row明細.利用者全額負担分単位数
          End If
        Next
      End If
      Dim i公費含む区分支給限度対象外_単位数 As Int32()
      ' Only 居宅療養管理指導 totals contribute out-of-limit units. The other rows pass Nothing, and Add
      ' skips Nothing.
      If row合計.Is居宅療養管理指導行 Then
        i公費含む区分支給限度対象外_単位数 = row合計.公費含む区分支給限度対象外_単位数
      Else
        i公費含む区分支給限度対象外_単位数 = Nothing
      End If
      cサービス種類_FK_事業所_合計単位数_集計.Add(w合計単位数_集計リスト, row合計.サービス種類, row合計.FK_事業所, row合計.FK_サテライト, _
                                                    row合計.Is30日超スケジュール, _
                                                    row合計.公費含む区分支給限度基準内単位数, _
                                                    i公費含む区分支給限度対象外_単位数, _
                                                    IIf(row合計.Is30日超スケジュール, row合計.利用者全額負担分単位数 + i30日超過スケジュールの限度内対象外単位数, row合計.区分支給限度基準を超える単位数))
    Next
    ' This must run after the totals exist, because 共生型 rows with no matching total are ignored.
    calc共生型サービス減算(io当加算がマージされる明細行別表リスト, w合計単位数_集計リスト)

    ' cFor exposes the index of the current row, which the write-back at the end of the loop uses.
    Dim fFor As New cFor(Of c請求_基本)(io当加算がマージされる明細行別表リスト, cFor(Of c請求_基本).en処理順.先頭から)
    For Each row明細 As c請求_基本 In fFor
      Dim row加算 As c請求_基本

      If Not row明細.Is介護職員等特定処遇改善加算行 Then
        Continue For
      End If

      ' Add-on rows whose count in slot 8 is 0 are left untouched. Slot 8 is also set to 1 below
      ' once any bucket is charged.
      If 0 = row明細.公費含む回数(8) Then
        Continue For
      End If
      row加算 = row明細

      ' With the current mode, Add stores the 30-day flag as given, so 30-day add-on rows match
      ' 30-day totals. If no total is found, the code asserts and leaves the row unchanged.
      Dim o出力用単位数 As cサービス種類_FK_事業所_合計単位数_集計 = cサービス種類_FK_事業所_合計単位数_集計.Find(w合計単位数_集計リスト, row加算.サービス種類, row加算.FK_事業所, row加算.FK_サテライト, row加算.Is30日超スケジュール)
      If o出力用単位数 Is Nothing Then
        fc._Assert(False, "介護職員等特定遇改善加算行に対する「合計行」が見つからない")
        Continue For
      End If

      For tmp區分 As en.保険分と公費分 = 0 To 8
        ' The base for each bucket is the total's within-limit units plus its out-of-limit units.
        ' The loop below overwrites this slot with the computed add-on.
        row加算.公費含む区分支給限度対象外_単位数(tmp區分) = o出力用単位数.公費含む区分支給限度基準内単位数(tmp區分) + o出力用単位数.公費含む区分支給限度対象外_単位数(tmp區分)
      Next

      ' The excess is reset here. Only the insurance bucket sets it again below.
      row加算.区分支給限度基準を超える単位数 = 0
      Dim i超過単位数以外の請求額 As Int32
      Dim i超過単位数 As Int32
      i超過単位数 = 0
      i超過単位数以外の請求額 = 0
      Dim i1, i2 As Object
      i2 = New Object
      i1 = New Object
      Dim s3_1 As String = ""
      Dim s3_2 As String = ""
      For tmp區分 As en.保険分と公費分 = 0 To 8
        '加算率および比率を算出
        i超過単位数以外の請求額 = row加算.公費含む区分支給限度対象外_単位数(tmp區分)
        ' The gross figure adds the total's excess before the clamp below, so a base of 1000 with
        ' an excess of 200 gives 1200.
        i超過単位数 = i超過単位数以外の請求額 + o出力用単位数.区分支給限度基準を超える単位数
        ' Only the charged base is clamped to 0. The gross figure keeps the raw value.
        If i超過単位数以外の請求額 < 0 Then
          i超過単位数以外の請求額 = 0
        End If
        Dim tmpサービス名称 As String = row加算.サービス名称
        If c請求_基本.is総合事業_独自A2A6サービス(row加算.サービス種類) Then
          Dim lst = Ver4対応_サービスコード.Get介護保険マスタ(row加算.親データ.サービス開始_日時, Mid(row加算.サービス種類, 1, 2))
          If Not lst Is Nothing Then
            Dim item = (From tmpVar In lst Where row加算.サービスコード = Mid(tmpVar, 1, 4))
            If Not item Is Nothing AndAlso item.Count = 1 Then
              tmpサービス名称 = Mid(item(0), 12)
            End If
          End If
        End If
        ' i1, i2, s3_1 and s3_2 are non-Nothing, so they receive the rate, the ratio and the
        ' unrounded texts for the trace.
        row加算.公費含む区分支給限度対象外_単位数(tmp區分) = _
            f_Calc介護職員等特定処遇改善加算_単位数(row加算.対象_XX_介護職員等特定処遇改善加算, row加算.サービス種類, i超過単位数以外の請求額, i請求対象年月, i1, i2, s3_1, s3_2)

        ' A bucket that charges nothing when the total has no excess is skipped, unless the total
        ' is a 30-day one.
        If row加算.公費含む区分支給限度対象外_単位数(tmp區分) <= 0 AndAlso _
           0 >= o出力用単位数.区分支給限度基準を超える単位数 Then
          'まったく請求されていない
          If Not o出力用単位数.Is30日超過スケジュール Then
            Continue For
          End If
        End If
        ' The amount equals the units. The bucket's count becomes 1 only when the amount is
        ' positive, but the count in slot 8 becomes 1 for every bucket that gets this far.
        row加算.公費含むサービス単位数_金額(tmp區分) = row加算.公費含む区分支給限度対象外_単位数(tmp區分)
        If 0 < row加算.公費含むサービス単位数_金額(tmp區分) Then
          row加算.公費含む回数(tmp區分) = 1
        End If
        row加算.公費含む回数(8) = 1
        If tmp區分 = en.保険分と公費分.保険分 Then
          Debug.Print(String.Format("◆◇◆◇◆◇ 介護職員等特定処遇改善加算行({0}.{1}):① ＝ 単位数{2} × {3} ／ 1000 <{5}を四捨五入> → ① × {4} ／ 100 <{6}を四捨五入>", _
                      row明細.サービス種類, row明細.サービス名称, i超過単位数以外の請求額, i1, i2, s3_1, s3_2))
        End If

        ' The add-on is recomputed on the gross units, and the difference becomes the self-pay
        ' excess. For example, at rate 27 a base of 1000 gives 27 and 1200 gives 32, so the excess
        ' is 5.
        If 0 < o出力用単位数.区分支給限度基準を超える単位数 Then
          Dim i超過単位数出力用サービス単位数1_1 As Int32
          i超過単位数出力用サービス単位数1_1 = f_Calc介護職員等特定処遇改善加算_単位数(row加算.対象_XX_介護職員等特定処遇改善加算, row加算.サービス種類, i超過単位数, i請求対象年月, i1, i2, s3_1, s3_2)
          Debug.Print(String.Format("◆◇◆◇◆◇ (超過分)処遇改善加算行({0}.{1}):① ＝ 全体単位数({2}) × {3} ／ 1000 <{5}を四捨五入> → ① × {4} ／ 100 <{6}を四捨五入> ①{7} - {8} = 自費分の超過単位{9}", _
                      row明細.サービス種類, row明細.サービス名称, i超過単位数, i1, i2, s3_1, s3_2, _
                      i超過単位数出力用サービス単位数1_1, row加算.公費含む区分支給限度対象外_単位数(tmp區分), i超過単位数出力用サービス単位数1_1 - row加算.公費含む区分支給限度対象外_単位数(tmp區分)))

          ' Only the insurance bucket writes the excess, and only when the gross add-on is
          ' positive.
          If tmp區分 = en.保険分と公費分.保険分 AndAlso _
             0 < i超過単位数出力用サービス単位数1_1 Then
            row加算.区分支給限度基準を超える単位数 = i超過単位数出力用サービス単位数1_1 - row加算.公費含む区分支給限度対象外_単位数(tmp區分)
          End If
        End If

      Next
      ' Stores the updated row at the position cFor is processing.
      io当加算がマージされる明細行別表リスト(fFor._pInt処理中Index) = row加算
    Next
  End Sub
  ''' <summary>
  ''' Folds 共生型 rows into their total. If the total already has excess, only the insurance units go
  ''' to the excess; otherwise within-limit units are added per bucket. When no total matches,
  ''' the row is skipped.
  ''' </summary>
  Private Shared Sub calc共生型サービス減算(ByVal io当加算がマージされる明細行別表リスト As List(Of c請求_基本), ByRef w合計単位数_集計リスト As List(Of cサービス種類_FK_事業所_合計単位数_集計))
    For Each r As c請求_基本 In io当加算がマージされる明細行別表リスト.Where(Function(row) row.Is共生型行)
      Dim item合計 = cサービス種類_FK_事業所_合計単位数_集計.Find(w合計単位数_集計リスト, r.サービス種類, r.FK_事業所, r.FK_サテライト, r.Is30日超スケジュール)
      If item合計 Is Nothing Then
        Continue For
      End If

      For tmp區分 As en.保険分と公費分 = 0 To 8
        If item合計.区分支給限度基準を超える単位数 > 0 Then
          If tmp區分 = en.保険分と公費分.保険分 Then
            item合計.区分支給限度基準を超える単位数 += r.公費含む区分支給限度基準内単位数(tmp區分)
          End If
        Else
          item合計.公費含む区分支給限度基準内単位数(tmp區分) += r.公費含む区分支給限度基準内単位数(tmp區分)
        End If
      Next
    Next
  End Sub
  ''' <summary>
  ''' Holds one accumulator per key of two-character type, 事業所, サテライト and 30-day flag. Each array
  ''' has slots 0 to 8, one for each 保険分と公費分 bucket.
  ''' </summary>
  Private Class cサービス種類_FK_事業所_合計単位数_集計
    Public サービス種類 As String
    Public FK_事業所 As String
    Public FK_サテライト As Int32
    Public Is30日超過スケジュール As Boolean
    Public 公費含む区分支給限度対象外_単位数 As Int32()
    Public 公費含む区分支給限度基準内単位数 As Int32()
    Public 区分支給限度基準を超える単位数 As Int32

    Public Sub New()
      ReDim 公費含む区分支給限度対象外_単位数(8)
      ReDim 公費含む区分支給限度基準内単位数(8)
    End Sub
    Public Overrides Function ToString() As String
      ' A satellite equal to Int32.MinValue prints as blank, and only bucket 0 is shown.
      Return String.Format("{0}:{1} ST:{2} 単位数 内:{3} 外:{4} 超:{5}", _
                           サービス種類, _
                           FK_事業所, _
                           If(FK_サテライト = Int32.MinValue, String.Empty, Convert.ToString(FK_サテライト)), _
                           公費含む区分支給限度基準内単位数(0), _
                           公費含む区分支給限度対象外_単位数(0), _
                           区分支給限度基準を超える単位数)
    End Function

    Public Shared Sub Add( _
            ByVal ioリスト As List(Of cサービス種類_FK_事業所_合計単位数_集計), _
            ByVal iサービス種類 As String, _
            ByVal iFK_事業所 As String, _
            ByVal iFK_サテライト As Int32, _
            ByVal is30日超過スケジュール As Boolean, _
            ByVal i限度内単位数List As Int32(), _
            ByVal i限度対象外単位数List As Int32(), _
            ByVal i支給限度を超える単位数 As Int32)

      ' The type is trimmed to two characters so that "2301" and "23" share one key.
      iサービス種類 = Mid(iサービス種類, 1, 2)
      Dim item As cサービス種類_FK_事業所_合計単位数_集計 = Find(ioリスト, iサービス種類, iFK_事業所, iFK_サテライト, is30日超過スケジュール)
      If item Is Nothing Then
        item = New cサービス種類_FK_事業所_合計単位数_集計
        ioリスト.Add(item)
      End If
      With item
        .サービス種類 = iサービス種類
        .FK_事業所 = iFK_事業所
        .FK_サテライト = iFK_サテライト
        ' With the current mode the flag is stored. Under the other two modes a new item keeps
        ' False.
        If Is処遇改善加算_超過分単位数に対しても請求計算する = en介護職員処遇改善加算_計算方法.超過分を含めないで計算する OrElse _
            Is処遇改善加算_超過分単位数に対しても請求計算する = en介護職員処遇改善加算_計算方法.超過分を含むが30日超過スケジュールは含まないで計算する Then
        Else
          .Is30日超過スケジュール = is30日超過スケジュール
        End If
        For 種別 As en.保険分と公費分 = 0 To 8
          ' The within-limit list must hold at least nine items. The out-of-limit list may be
          ' Nothing.
          .公費含む区分支給限度基準内単位数(種別) += i限度内単位数List(種別)
          If Not i限度対象外単位数List Is Nothing Then
            .公費含む区分支給限度対象外_単位数(種別) += i限度対象外単位数List(種別)
          End If
        Next
        ' Excess units are summed unless the mode excludes them.
        If Is処遇改善加算_超過分単位数に対しても請求計算する = en介護職員処遇改善加算_計算方法.超過分を含めないで計算する Then
        Else
          .区分支給限度基準を超える単位数 += i支給限度を超える単位数
        End If

      End With
    End Sub

    Public Shared Function Find( _
            ByVal ioリスト As List(Of cサービス種類_FK_事業所_合計単位数_集計), _
            ByVal iサービス種類 As String, _
            ByVal iFK_事業所 As String, _
            ByVal iFK_サテライト As Int32, _
            ByVal is30日超過スケジュール As Boolean) As cサービス種類_FK_事業所_合計単位数_集計

      ' A linear search that returns the first item whose four key fields all match, or Nothing.
      iサービス種類 = Mid(iサービス種類, 1, 2)
      For Each it As cサービス種類_FK_事業所_合計単位数_集計 In ioリスト
        If it.サービス種類 = iサービス種類 AndAlso _
           it.FK_事業所 = iFK_事業所 AndAlso _
           it.FK_サテライト = iFK_サテライト AndAlso _
           it.Is30日超過スケジュール = is30日超過スケジュール Then
          Return it
        End If
      Next
      Return Nothing
    End Function
  End Class

End Class
