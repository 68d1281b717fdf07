' Loads, for one date and optionally one user, the start/end records marked キャンセル or 欠席 and the
' bath records, and keeps them in two lists. The public functions test a c月間DB_データ schedule row
' against those lists by user and day: one reports a cancellation or absence, and the other two
' rewrite the row's 対象_通所_入浴. The lists are filled only in the constructor, so later records need
' a new instance.
Imports 一括登録ツール.cZero更新確認
Imports FirstCare.Kensaku
Imports FCLib


''' <summary>
'''日常業務履歴からスケジュール確認データを生成する
''' </summary>
''' <remarks>Logicのクラス</remarks>
Public Class c通所系記録からのスケジュール更新確認

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    Public Sub New(ByVal i対象年月日 As Date, Optional iFK_利用者_未指定は全利用者 As String = "", Optional ByVal iAdoObj As cAdo = Nothing)

        Dim A_ As cAdo = iAdoObj
        If A_ Is Nothing Then A_ = fc.AdoObj_Seq
        'SQL条件

        Dim 普通にWhere As String = ""

        普通にWhere = mV4_Ado.SQL_検索_日時を年月日で絞込み("", i対象年月日)

        'FK_利用者_NoKey_非表示 を条件に含める
        If "" <> iFK_利用者_未指定は全利用者 Then
            普通にWhere &= " And [FK_利用者] = '" & Replace(iFK_利用者_未指定は全利用者, "'", "''") & "'"
        End If

        普通にWhere &= String.Format(" And ([{0}] = 'キャンセル' Or [{0}] = '欠席')", "記録区分")


        ' Rows are limited to i対象年月日 and, when a user key is given, to that user with single
        ' quotes doubled; an empty key means all users.
        For Each cc As cAdo In New FCLib.SelectAll(cデータ_サービス開始終了記録._TBL名, 普通にWhere, "", A_)
            Dim 行データ As New cデータ_サービス開始終了記録
            行データ.LoadData_Ado(cc)
            m出欠席記録_リスト.Add(行データ)
        Next

        ' Bath rows match when 対象年月日 equals the 西暦YMD text of the date, with the same optional
        ' user filter.
        For Each cc As cAdo In New FCLib.SelectAll("T_日常業務_入浴記録", String.Format("[対象年月日] = '{0}' {1}", fc.d日付関係.西暦YMD(i対象年月日), CStr(IIf("" = iFK_利用者_未指定は全利用者, "", " And [FK_利用者] = '" & Replace(iFK_利用者_未指定は全利用者, "'", "''") & "'"))), "", A_)
            Dim 行データ As New cデータ_入浴記録
            行データ.LoadData_Ado(cc)
            m入浴記録_リスト.Add(行データ)
        Next

    End Sub

#Region "出欠席記録"
    ''' <summary>
    ''' 出欠席記録を格納するリスト
    ''' </summary>
    ''' <remarks></remarks>
    Private m出欠席記録_リスト As New List(Of cデータ_サービス開始終了記録)
    Private m入浴記録_リスト As New List(Of cデータ_入浴記録)


    Public Function f_Is指定日の出欠席データはキャンセルまたは欠席(i月間DBデータ As c月間DB_データ) As Boolean


        ' A 通所 schedule whose service office equals the non-empty own office for its service type
        ' returns False before any record is checked.
        If i月間DBデータ.Is通所系スケジュール AndAlso
            "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(i月間DBデータ.対象_サービス種類) AndAlso
            i月間DBデータ.FK_サービス事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(i月間DBデータ.対象_サービス種類) Then
            Return False
        End If

        For Each item As cデータ_サービス開始終了記録 In m出欠席記録_リスト
            With item
                ' Days are compared as Y/M/D values, so time parts do not matter; the first
                ' matching cancellation or absence returns True.
                If i月間DBデータ.FK_利用者 = .FK_利用者 AndAlso
                    fc.d日付関係.西暦YMD_Date(i月間DBデータ.サービス開始日時) = fc.d日付関係.西暦YMD_Date(.対象年月日) Then


                    '.対象年月日 と i月間DBデータ.サービス開始日時の年月日が同じならリターン
                    If ._p記録区分 = en.サービス開始終了記録.キャンセル OrElse
                                            ._p記録区分 = en.サービス開始終了記録.欠席 Then
                        Return True
                    End If
                End If
            End With
        Next

        Return False
    End Function

#Region "入浴"
    ''' <summary>
    ''' 入浴記録『実施』*で確認後
    ''' </summary>
    Public Function f_Is指定日の入浴記録は実施のため加算を算定する(i月間DBデータ As c月間DB_データ) As Boolean


        ' The effect is the change to the row: 対象_通所_入浴 becomes "2.あり" only when a matching 実施
        ' record exists.
        If f_Is指定日の入浴記録は実施または未実施(i月間DBデータ, True) Then
            i月間DBデータ.対象_通所_入浴 = "2.あり"
        End If

    End Function
    ''' <summary>
    ''' 入浴記録『未実施』*で確認後
    ''' </summary>
    Public Function f_Is指定日の入浴記録は未実施のため加算を算定しない(i月間DBデータ As c月間DB_データ) As Boolean


        If f_Is指定日の入浴記録は実施または未実施(i月間DBデータ, False) Then
            i月間DBデータ.対象_通所_入浴 = "1.なし"
        End If

    End Function

    ''' <summary>
    ''' is実施が『実施』の確認
    ''' </summary>
    ''' <param name="is実施">実施有無</param>
    Private Function f_Is指定日の入浴記録は実施または未実施(i月間DBデータ As c月間DB_データ, is実施 As Boolean) As Boolean


        If i月間DBデータ.Is通所系スケジュール AndAlso
            "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(i月間DBデータ.対象_サービス種類) AndAlso
            i月間DBデータ.FK_サービス事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(i月間DBデータ.対象_サービス種類) Then
            Return False
        End If

        For Each item As cデータ_入浴記録 In m入浴記録_リスト
            With item
                If i月間DBデータ.FK_利用者 = .FK_利用者 AndAlso
                    fc.d日付関係.西暦YMD_Date(i月間DBデータ.サービス開始日時) = .対象年月日 Then


                    '.対象年月日 と i月間DBデータ.サービス開始日時の年月日が同じならリターン
                    If is実施 AndAlso "実施" = .入浴実施 OrElse
                                            Not is実施 AndAlso "未実施" = .入浴実施 Then
                        Return True
                    End If
                End If
            End With
        Next

        Return False
    End Function

#End Region
#End Region

End Class
