' Holds one header record of T_サービス計画_提供_機能訓練計画書01_基本 with its detail rows, and keeps header and
' details in step on load, save and delete. Loading reads the header through the base class, then
' the detail rows whose FK_機能訓練計画書_基本 equals this key, ordered by 表示SEQ番号. On save,
' SaveData_Lock直後 gives an unsaved header the next key, and SaveData_Ado copies the header keys
' onto the detail list before writing the header, deleting queued rows and saving details.
' SetParamaterTo関連データAt新規作成時 fills the keys from a parent plan, and during a copy it also sets
' dates and the creator. MultiRowCreater機能訓練計画_行 supplies row controls.
Imports FCLib
Imports FirstCareV5.Abstractデータ_提供サービス計画書_基本情報v5
Public Class cデータ_提供サービス計画_機能訓練計画01_基本 : Inherits cデータ_基本 : Implements Iデータ_計画書系_新規_複写_関連データ有

    Public PK_機能訓練計画書_基本 As Integer
    Public FK_計画基準 As Integer
    Public 計画書番号 As Integer

    Public FK_利用者 As String
    Public 利用者_氏名 As String

    Public 作成日 As Date
    Public 作成者 As String

    Public 開始日 As Date
    Public 終了日 As Date

    Public 初回評価 As String
    Public 特記事項 As String

    'データリスト データ関連 *********************************************
    Public Property mListデータ_詳細 As New Listデータ_提供サービス計画_機能訓練計画02_詳細
    ''' <summary>
    ''' Rows placed here are deleted from the database by SaveData_Ado before the remaining details
    ''' are saved.
    ''' </summary>
    Public Property mList削除データ As New Listデータ_提供サービス計画_機能訓練計画02_詳細

    Public Overloads Function ToString() As String
        Dim strRet As String = ""

        ' For example, PK 7 gives "PK007 ".
        strRet = strRet & "PK" & Format(PK_機能訓練計画書_基本, "000") & " "
        strRet += 利用者_氏名 & "(" & FK_利用者 & ")"
        strRet += " FK計画基準(" & FK_計画基準 & ")"
        strRet += " " & fc.d日付関係.和暦YMD(開始日, False) & " ～ " & fc.d日付関係.和暦YMD(終了日, False)
        strRet += " T名=" & TBL_NAME()

        Return strRet
    End Function

    Public Shared Function TBL_NAME() As String
        Return "T_サービス計画_提供_機能訓練計画書01_基本"
    End Function

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

#Region " コンストラクタ "

    Public Sub New()
        MyClass.New(Nothing, TBL_NAME)
    End Sub

    Public Sub New(ByVal adoObj As FCLib.cAdo)
        MyBase.New(adoObj)
    End Sub

    ''' <summary>
    ''' The parameterless constructor comes here with no item list and this class's table name; the
    ''' five key and user field names are then passed to ModifyList.
    ''' </summary>
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)

        ModifyList("PK_機能訓練計画書_基本")
        ModifyList("FK_計画基準")
        ModifyList("計画書番号")
        ModifyList("FK_利用者")
        ModifyList("利用者_氏名")

    End Sub
#End Region

    Public Overrides Sub ClearData()
        mListデータ_詳細.Clear()
        mList削除データ.Clear()

        MyBase.ClearData()
    End Sub

    Public Overloads Overrides Function LoadData_Ado(adoObj As cAdo) As Boolean

        mListデータ_詳細.Clear()
        mList削除データ.Clear()

        ' The filter is built only after the base load returns, so it uses the key just read.
        ' Because this is And, not AndAlso, the detail load runs even when the header load fails,
        ' and the result is True only if both succeed.
        Return MyBase.LoadData_Ado(adoObj) And
            mListデータ_詳細.LoadData(adoObj, String.Format("FK_機能訓練計画書_基本 = {0}", PK_機能訓練計画書_基本), "表示SEQ番号")

    End Function

    Public Overrides Function SaveData_Lock直後(adoObj As cAdo, isNew As Boolean) As Boolean

        ' A key of zero or less means the header has no row yet, so it takes the table maximum
        ' plus one. For example, a maximum of 41 gives 42.
        If PK_機能訓練計画書_基本 <= 0 Then
            PK_機能訓練計画書_基本 = get_max_PK_機能訓練計画書_基本(adoObj)
        End If

        Return True
    End Function
    Public Overrides Function SaveData_Ado(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean

        ' Each detail row must point at this header, so these values have to be set before the
        ' details are saved. This relies on PK_機能訓練計画書_基本 having been assigned already.
        mListデータ_詳細.FK_機能訓練計画書_基本 = PK_機能訓練計画書_基本
        mListデータ_詳細.FK_計画基準 = FK_計画基準
        mListデータ_詳細.FK_利用者 = FK_利用者
        mListデータ_詳細.利用者_氏名 = 利用者_氏名
        ' All three steps always run because And does not short-circuit. Queued deletions happen
        ' before the current details are written.
        Return MyBase.SaveData_Ado(adoObj, isNew) And
                mList削除データ.DeleteData(adoObj) And
                mListデータ_詳細.SaveData(adoObj)

    End Function

    Public Shared Function get_max_PK_機能訓練計画書_基本(adoObj As FCLib.cAdo) As Integer

        ' There is no Where clause, so every row counts toward the maximum, whichever user or plan
        ' it belongs to.
        adoObj.GetRs(String.Format("Select Max([PK_機能訓練計画書_基本]) As [Max番号] From [{0}]",
                                                TBL_NAME))
        If adoObj.EOF = False Then
            Return FCLib.mAdo.Null2Int(adoObj.GetInt("Max番号")) + 1
        Else
            Return 1
        End If

    End Function
    Public Shared Function get_max_計画書番号(adoObj As FCLib.cAdo, FK_通所介護計画書 As String, FK_利用者 As String) As Integer

        ' Only rows that are not marked in レコード削除情報 and match both keys are counted. Single quotes
        ' are doubled so the values stay inside the SQL literals. For example, a maximum of 3
        ' gives 4.
        adoObj.GetRs(String.Format("Select Max([計画書番号]) As [Max番号] From [{0}] Where [FK_通所介護計画書] = '{1}' AND [FK_利用者] = '{2}' AND [レコード削除情報] IS NULL",
                                                TBL_NAME, Replace(FK_通所介護計画書, "'", "''"), Replace(FK_利用者, "'", "''")))
        If adoObj.EOF = False Then
            Return FCLib.mAdo.Null2Int(adoObj.GetInt("Max番号")) + 1
        Else
            Return 1
        End If

    End Function
    Public Overrides Function DeleteData_Ado(adoObj As cAdo) As Boolean

        ' Both the header and its loaded detail rows are deleted, and the result is True only if
        ' both deletes succeed.
        Return MyBase.DeleteData_Ado(adoObj) And
            mListデータ_詳細.DeleteData(adoObj)

    End Function

#Region " 関連データ有 Interface 実装 " '**************************************

    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return New cデータ_提供サービス計画_機能訓練計画01_基本
    End Function

    Public Sub SetParamaterTo関連データAt新規作成時(ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時

        ' The parent must be an Abstractデータ_提供サービス計画書_基本情報v5, or DirectCast throws
        ' InvalidCastException.
        Dim aParentData As Abstractデータ_提供サービス計画書_基本情報v5 = DirectCast(ParentData, Abstractデータ_提供サービス計画書_基本情報v5)
        With aParentData

            FK_計画基準 = .PK_計画基準
            計画書番号 = .計画書番号
            FK_利用者 = .FK_利用者
            利用者_氏名 = .利用者_氏名

            ' The dates, 作成日 and 作成者 are set only while a copy is running; a plain new record gets
            ' just the keys.
            If .IsRunning複写処理 Then
                '複写処理中

                Dim dt As Date = Nothing
                ' Sorting by 終了日 descending and leaving after the first row picks this user's
                ' latest end date.
                For Each adoObj In New FCLib.SelectAll(TBL_NAME,
                                                         String.Format("[FK_利用者] = '{0}'", Replace(FK_利用者, "'", "''")),
                                                         "[終了日] desc", fc.AdoObj_Seq)
                    dt = adoObj.GetDate("終了日")
                    Exit For
                Next

                ' If no row was found, dt keeps its default value, so the new period starts the
                ' day after this record's own current 終了日.
                If mAdo.isNullDate(dt) Then

                    ' ない時は取りあえず、基本データの終了日の翌日より3月間
                    開始日 = fc.d日付関係.翌日または前日(終了日, 1)
                    終了日 = fc.d日付関係.三ヶ月後の前日(開始日)
                Else

                    ' (最新)の終了日の翌日より三ヶ月 
                    開始日 = fc.d日付関係.翌日または前日(dt, 1)
                    終了日 = fc.d日付関係.三ヶ月後の前日(開始日)
                End If
                作成日 = .計画基準日

                作成者 = PropRes.LoginUserId
                ' The login id "admin" is compared case-insensitively and leaves 作成者 empty.
                If "admin" = LCase(作成者) Then
                    作成者 = ""
                End If
            End If

        End With

    End Sub

#End Region

End Class

''' <summary>
''' Every CreateInstance call returns a new My提供サービス計画_機能訓練計画_行 control for a multi-row display.
''' </summary>
Public Class MultiRowCreater機能訓練計画_行
    Inherits MultiRowCreater

#Region "インスタンスメソッド"

    Public Overrides Function CreateInstance() As Control

        Return New My提供サービス計画_機能訓練計画_行

    End Function

#End Region

End Class
