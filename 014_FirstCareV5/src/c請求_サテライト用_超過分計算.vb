''' <summary>
''' Works out, for one billing row, how many units of a limit value it may use and how many exceed
''' it. The limit is shared by every row with the same service type and office, and those rows draw
''' on it in order of unit price, highest first, until the target row is reached.
''' </summary>
Public Class c請求_サテライト用_超過分計算

  Public Shared Function calc制限給付(ByVal taniListIdx As Integer, ByVal i制限給付値 As Integer, ByVal targetSeikyu As c請求_基本, ByVal originalList As List(Of c請求_基本)) As 超過_計算結果
    Dim res As New 超過_計算結果
    ' Rows with a higher unit price take their share of the limit first.
    Dim query = From sd In originalList Where sd.サービス種類 = targetSeikyu.サービス種類 And sd.FK_事業所 = targetSeikyu.FK_事業所 Order By sd.単位数単価 Descending
    Dim cp As Integer = i制限給付値
    For Each sd In query
      Dim 計算元_区分支給限度基準内の総単位数 As Integer = 0
      ' Rows flagged as outside the limit count as zero units, so they never use up any of the
      ' limit.
      If sd.Is限度基準対象外_データ = False Then
        計算元_区分支給限度基準内の総単位数 = sd.公費含む種類支給限度基準内単位数(taniListIdx) - sd.公費含む区分支給限度対象外_単位数(taniListIdx)
      End If
      Dim keeper As Integer = 0
      Dim 充当分 As Integer = 0
      Select Case True
        ' For example, with a limit of 100 and rows of 60 then 70 units, the first row takes 60
        ' and leaves 40. The second row takes 40, and its excess is 30.
        Case cp < 計算元_区分支給限度基準内の総単位数
          keeper = 計算元_区分支給限度基準内の総単位数 - cp
          充当分 = cp
          cp = 0
        Case cp >= 計算元_区分支給限度基準内の総単位数
          充当分 = 計算元_区分支給限度基準内の総単位数
          cp -= 計算元_区分支給限度基準内の総単位数
      End Select

      If sd.Equals(targetSeikyu) Then
        ' The excess is recorded only for list index 0. If the target row is never matched, both
        ' results stay 0.
        If taniListIdx = 0 Then res.区分支給限度基準を超える単位数 = keeper
        res.公費含む区分支給限度基準内単位数 = 充当分
        Exit For
      End If
    Next
    Return res
  End Function

  Public Class 超過_計算結果
    Public 区分支給限度基準を超える単位数 As Integer = 0
    Public 公費含む区分支給限度基準内単位数 As Integer = 0
  End Class
End Class
