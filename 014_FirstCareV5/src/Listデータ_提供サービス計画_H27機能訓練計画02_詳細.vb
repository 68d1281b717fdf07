''' <summary>
''' Holds the detail rows of one H27 functional-training plan and moves them to and from the table
''' named by TBL_NAME. LoadData appends one object per matching record without clearing the list
''' first. SaveData stamps the list's header keys onto each item, then updates or appends its record
''' by 更新キー. DeleteData finds each item's record by 更新キー and deletes it. IsCopy switches both
''' methods to a check for live records that share the item's 表示SEQ番号 within the same plan.
''' </summary>
Public Class Listデータ_提供サービス計画_H27機能訓練計画02_詳細

    Inherits List(Of cデータ_提供サービス計画_H27機能訓練計画02_詳細)

    Public Property FK_利用者 As String
    Public Property 利用者_氏名 As String
    Public Property FK_機能訓練計画書_基本 As Integer
    Public Property FK_計画基準 As Integer

    Public Property IsCopy As Boolean

    Public Function LoadData(
                    adoobj As FCLib.cAdo,
                    arg検索条件 As String,
                    argソート条件 As String
                   ) As Boolean

        For Each obj In New FCLib.SelectAll(cデータ_提供サービス計画_H27機能訓練計画02_詳細.TBL_NAME(), arg検索条件, argソート条件, Nothing)

            Dim データ As New cデータ_提供サービス計画_H27機能訓練計画02_詳細

            ' Copies the current record's columns into the fresh object's public fields, which are
            ' found through reflection.
            adoobj.Load_1レコード(データ, データ.GetType.GetFields)

            Me.Add(データ)
        Next

        Return True

    End Function

    Public Function SaveData(adoObj As FCLib.cAdo) As Boolean

        For Each data As cデータ_提供サービス計画_H27機能訓練計画02_詳細 In Me

            ' The list's header values overwrite each item's own values, so they must be set on
            ' the list before SaveData is called.
            data.FK_利用者 = Me.FK_利用者
            data.利用者_氏名 = Me.利用者_氏名
            data.FK_機能訓練計画書_基本 = Me.FK_機能訓練計画書_基本
            data.FK_計画基準 = Me.FK_計画基準


            ' On copy, an item gets a new PK and update key only if the plan has no live
            ' record with the same 表示SEQ番号; otherwise it is not saved.
            If Me.IsCopy Then

                Dim ret = adoObj.GetRs_SelectCount(cデータ_提供サービス計画_H27機能訓練計画02_詳細.TBL_NAME(),
                                         $"FK_機能訓練計画書_基本 = '{data.FK_機能訓練計画書_基本}' AND 表示SEQ番号 = {data.表示SEQ番号} AND [レコード削除情報] IS NULL", "", False)
                If ret < 1 Then

                    'Copyの場合、一覧取得して、同一の計画書に同じSEQ番号がなければ保存を実行する
                    'PK_機能訓練計画書_詳細　＆更新キー付与
                    'cデータ_提供サービス計画_H27機能訓練計画02_詳細.get_max_PK_機能訓練計画書_詳細を実行する
                    data.PK_機能訓練計画書_詳細 = cデータ_提供サービス計画_H27機能訓練計画02_詳細.get_max_PK_機能訓練計画書_詳細(adoObj)
                    data.更新キー = Guid.NewGuid.ToString

                Else
                    '同じ内容は保存しない
                    Continue For

                End If

            Else

                '更新キーがないデータについては、初回保存と判断する
                If data.更新キー = "" Then
                    'PK_機能訓練計画書_詳細　＆更新キー付与
                    'cデータ_提供サービス計画_H27機能訓練計画02_詳細.get_max_PK_機能訓練計画書_詳細を実行する
                    data.PK_機能訓練計画書_詳細 = cデータ_提供サービス計画_H27機能訓練計画02_詳細.get_max_PK_機能訓練計画書_詳細(adoObj)
                    data.更新キー = Guid.NewGuid.ToString

                End If

            End If

            ' Opens this item's record by 更新キー, doubling single quotes inside the SQL literal; EOF
            ' means no such row exists, so Append adds one before the fields are written.
            adoObj.GetRs_Update(cデータ_提供サービス計画_H27機能訓練計画02_詳細.TBL_NAME(),
                $"更新キー = '{data.更新キー.Replace("'", "''")}'")

            If adoObj.EOF Then
                adoObj.Append()
            End If

            adoObj.Save_1レコード(data, data.GetType.GetFields)

        Next

        Return True

    End Function

    Public Function DeleteData(adoObj As FCLib.cAdo) As Boolean

        For Each data As cデータ_提供サービス計画_H27機能訓練計画02_詳細 In Me

            data.FK_機能訓練計画書_基本 = Me.FK_機能訓練計画書_基本

            Dim 対象表示SEQ番号 = 0
            ' Maps 表示SEQ番号 to the number its stored record is checked by. With 加算区分 "1", values up
            ' to 1000 get 1000 added. With any other 加算区分, values up to 2000 get 2000 added. For
            ' example, 5 becomes 1005 or 2005, and 1500 stays 1500 with "1" but becomes 3500
            ' otherwise.
            If data.加算区分 = "1" Then
                If data.表示SEQ番号 <= 1000 Then
                    対象表示SEQ番号 = data.表示SEQ番号 + 1000
                Else
                    対象表示SEQ番号 = data.表示SEQ番号
                End If
            Else
                If data.表示SEQ番号 <= 2000 Then
                    対象表示SEQ番号 = data.表示SEQ番号 + 2000
                Else
                    対象表示SEQ番号 = data.表示SEQ番号
                End If
            End If

            ' In copy mode the mapped number only decides whether to skip the item; the delete
            ' itself still finds the record through 更新キー.
            If Me.IsCopy Then

                Dim ret = adoObj.GetRs_SelectCount(cデータ_提供サービス計画_H27機能訓練計画02_詳細.TBL_NAME(),
                                         $"FK_機能訓練計画書_基本 = '{data.FK_機能訓練計画書_基本}' AND 表示SEQ番号 = {対象表示SEQ番号} AND [レコード削除情報] IS NULL", "", False)
                If ret < 1 Then
                    Continue For
                End If

            Else

                '更新キーがないデータについては、対象無しと判断する
                If data.更新キー = "" Then
                    Continue For

                End If
            End If

            adoObj.GetRs_Update(cデータ_提供サービス計画_H27機能訓練計画02_詳細.TBL_NAME(),
                    $"更新キー = '{data.更新キー.Replace("'", "''")}'")

            ' Only an existing record is deleted; a key with no matching row is passed over.
            If adoObj.EOF Then
            Else

                data.DeleteData_Ado(adoObj)

            End If

        Next

        Return True

    End Function

End Class
