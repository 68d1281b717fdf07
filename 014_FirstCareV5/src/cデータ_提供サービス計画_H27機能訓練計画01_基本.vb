''' <summary>
''' Holds one functional-training plan header and drives its child records: a goal record, an
''' evaluation record, and two detail lists split by 加算区分 "1" and "2", each paired with a list of
''' rows queued for deletion. LoadData_Ado reads the header, then loads the children by the header's
''' PK. For a new header, SaveData_Lock直後 assigns the keys; SaveData_Ado then writes the header, a
''' row in T_サービス計画_提供_基本情報, the goal, both detail lists and, when flagged, the evaluation.
''' Evaluation handling is steered by Shared properties, so they act as process-wide state that
''' callers set and that this class resets after use. DeleteData_Ado removes either only the
''' evaluation or the header with its goal and detail lists.
''' </summary>
Public Class cデータ_提供サービス計画_H27機能訓練計画01_基本
    Inherits cデータ_基本
    Implements Iデータ_計画書系_新規_複写_関連データ有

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
    Public FK_通所介護計画書 As String  '提供_通所介護計画書01_基本
    Public 共同作成者 As String
    Public 評価者 As String
    Public 共同評価者 As String
    Public 前回作成日 As Date
    Public 介護認定 As Date '20190420
    Public 本人の希望 As String
    Public 家族の希望 As String
    Public 障害老人の日常生活自立度 As String
    Public 認知症老人の日常生活自立度 As String
    Public 病名_合併症 As String
    Public 運動時のリスク As String
    Public 生活課題 As String
    Public 在宅環境 As String
    Public 加算1_プログラム立案者 As String
    Public 加算2_プログラム立案者 As String
    Public プログラム実施後の変化 As String
    Public 再評価日 As Date
    ' 変更: 20190531 変更理由: 新規項目追加 
    Public 加算1_短期_設定日 As Date
    Public 加算1_短期_達成予定日 As Date
    Public 加算2_短期_設定日 As Date
    Public 加算2_短期_達成予定日 As Date
    ''' <summary>
    ''' Always saved as "1" in the companion basic-info row written by SaveData_Ado.
    ''' </summary>
    Public H27フォーマット As String


    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return New cデータ_提供サービス計画_H27機能訓練計画01_基本
    End Function
    ''' <summary>
    ''' ParentData must be a cデータ_提供サービス計画書_H27通所介護計画書; the assignment below is a late-bound
    ''' conversion, and any other type throws InvalidCastException.
    ''' </summary>
    Public Sub SetParamaterTo関連データAt新規作成時(ByVal ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
        Dim Parent As cデータ_提供サービス計画書_H27通所介護計画書
        Parent = ParentData
        With Parent
            Me.FK_通所介護計画書 = .PK_通所介護計画書
            Me.FK_利用者 = .FK_利用者
            Me.利用者_氏名 = .利用者_氏名

            Dim last終了日 As Date = Nothing
            Dim Data As String = ""  'DateTimePickerに作成日を設定するため
            Dim mAdoSeq As FCLib.cAdo = FCLib.fc.AdoObj_Seq
            ' The rows for this user are sorted by 終了日 descending, and the loop exits after the
            ' first one, so last終了日 is the latest end date on file for the user. The filter has no
            ' レコード削除情報 condition.
            For Each ado As FCLib.cAdo In New FCLib.SelectAll(Me.TBL_NAME, String.Format("[FK_利用者] = '{0}'", Me.FK_利用者), _
                         "[終了日] desc", mAdoSeq)
                last終了日 = ado.GetDate("終了日")
                Exit For
            Next

            '前回の終了日があるならば、その後から
            If FCLib.mAdo.isNullDate(last終了日) Then
                Me.開始日 = FCLib.fc.d日付関係.翌日または前日(Me.終了日, 1)
                Me.終了日 = FCLib.fc.d日付関係.三ヶ月後の前日(Me.開始日)
            Else
                Me.開始日 = FCLib.fc.d日付関係.翌日または前日(last終了日, 1)
                Me.終了日 = FCLib.fc.d日付関係.三ヶ月後の前日(Me.開始日)
            End If

            Me.作成日 = .作成日
            Me.作成者 = FCLib.PropRes.LoginUserName
            ' The comparison ignores case, so "Admin" or "ADMIN" also leaves the author blank.
            If LCase(FCLib.PropRes.LoginUserId) = "admin" Then
                Me.作成者 = ""
            End If
        End With
    End Sub

    ''' <summary>
    ''' Shadows rather than Overrides: this version runs only through a reference typed as this
    ''' class, while a call through cデータ_基本 or Object uses the inherited ToString. Example: PK 7
    ''' formats as "PK007".
    ''' </summary>
    Public Shadows Function ToString() As String
        Dim retStr As String = ""
        retStr &= "PK" & Format(Me.PK_機能訓練計画書_基本, "000") & " "
        retStr &= 利用者_氏名 & "(" & Me.FK_利用者 & ")"
        retStr &= " FK計画基準(" & Me.FK_計画基準 & ")"
        retStr &= " " & FCLib.fc.d日付関係.和暦YMD(Me.開始日, False) & " ～ " & FCLib.fc.d日付関係.和暦YMD(Me.終了日, False)
        retStr &= " T名=" & TBL_NAME()
        Return retStr
    End Function

    '加算1の情報
    Public Property mList加算1データ_詳細 As New Listデータ_提供サービス計画_H27機能訓練計画02_詳細()
    ''' <summary>
    ''' Rows removed from addition 1 are kept here until save, where they are deleted before the
    ''' remaining rows are written.
    ''' </summary>
    Public Property mList加算1削除データ_詳細 As New Listデータ_提供サービス計画_H27機能訓練計画02_詳細()   '<<< 追加 20190130
    '加算2の情報
    Public Property mList加算2データ_詳細 As New Listデータ_提供サービス計画_H27機能訓練計画02_詳細()
    Public Property mList加算2削除データ_詳細 As New Listデータ_提供サービス計画_H27機能訓練計画02_詳細()   '<<< 追加 20190130

    '計画書複写時、前回計画書の情報が必要な項目でのみ使用
    Public Shared Property IsCopyH27 As Boolean

    '機能訓練計画_評価系に使用
    Public Shared Property w機能訓練計画書_評価No As Integer = 0
    '---20190514 どの評価情報を入力・変更・削除しようとしているのかを判断していたのを廃止
    '評価の追加・変更・削除が一回でも発生した時、True に設定する。
    'すべての評価が削除される場合も考慮し、削除フラグは倒す操作が必要
    Public Shared Property Is機能訓練計画書_評価 As Boolean = False '評価が変更されたフラグ
    ''' <summary>
    ''' These flags are Shared, so one value covers every instance; SaveData_Ado clears
    ''' IsNew_機能訓練計画書_評価 and DeleteData_Ado clears IsDelete_機能訓練計画書_評価 once acted on.
    ''' </summary>
    Public Shared Property IsNew_機能訓練計画書_評価 As Boolean = False '新規かを示すフラグ
    Public Shared Property IsDelete_機能訓練計画書_評価 As Boolean = False '評価データ全体が削除された時に設定する
    '------END

    'コード追加: 20111207
    Private _詳細データ As cデータ_提供サービス計画_H27機能訓練計画02_詳細
    Private _目標データ As cデータ_提供サービス計画_H27機能訓練計画03_目標
    Private _評価データ As cデータ_提供サービス計画_H27機能訓練計画04_評価

    Public Property 詳細データ() As cデータ_提供サービス計画_H27機能訓練計画02_詳細
        Get
            Return _詳細データ
        End Get
        Set(ByVal value As cデータ_提供サービス計画_H27機能訓練計画02_詳細)
            _詳細データ = value
        End Set
    End Property
    Public Property 目標データ() As cデータ_提供サービス計画_H27機能訓練計画03_目標
        Get
            Return _目標データ
        End Get
        Set(ByVal value As cデータ_提供サービス計画_H27機能訓練計画03_目標)
            _目標データ = value
        End Set
    End Property
    Public Property 評価データ() As cデータ_提供サービス計画_H27機能訓練計画04_評価
        Get
            Return _評価データ
        End Get
        Set(ByVal value As cデータ_提供サービス計画_H27機能訓練計画04_評価)
            _評価データ = value
        End Set
    End Property


    ''' <summary>
    ''' Shared, so the Shared key and number queries below can name the table without an instance.
    ''' </summary>
    Public Shared Function TBL_NAME() As String
        TBL_NAME = "T_サービス計画_提供_機能訓練計画書01_基本"
    End Function

    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' Chains to the item-list constructor with Nothing. That constructor already creates the three
    ''' child objects, so the lines below replace them with fresh ones.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, TBL_NAME)

        _詳細データ = New cデータ_提供サービス計画_H27機能訓練計画02_詳細()
        _目標データ = New cデータ_提供サービス計画_H27機能訓練計画03_目標()
        _評価データ = New cデータ_提供サービス計画_H27機能訓練計画04_評価()
    End Sub

    ''' <summary>
    ''' Creates no child objects, so 詳細データ, 目標データ and 評価データ stay Nothing for instances built this
    ''' way.
    ''' </summary>
    Public Sub New(ByVal adoObj As FCLib.cAdo)
        MyBase.New(adoObj)
    End Sub
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList("PK_機能訓練計画書_基本")
        ModifyList("FK_計画基準")
        ModifyList("計画書番号")
        ModifyList("FK_利用者")
        ModifyList("利用者_氏名")
        ModifyList("FK_通所介護計画書")
        ModifyList("H27フォーマット")

        _詳細データ = New cデータ_提供サービス計画_H27機能訓練計画02_詳細()
        _目標データ = New cデータ_提供サービス計画_H27機能訓練計画03_目標()
        _評価データ = New cデータ_提供サービス計画_H27機能訓練計画04_評価()
    End Sub

    ''' <summary>
    ''' Each of these filters excludes rows whose レコード削除情報 is set.
    ''' </summary>
    Private Function SqlIs関連レコード_通所FK() As String
        Return String.Format("[FK_通所介護計画書] = '{0}' AND [レコード削除情報] IS NULL", Me.FK_通所介護計画書)
    End Function

    Private Function SqlIs関連レコード_訓練FK() As String
        Return String.Format("[FK_機能訓練計画書_基本] = '{0}' AND [レコード削除情報] IS NULL", Me.PK_機能訓練計画書_基本)
    End Function

    Private Function SqlIs関連レコード_評価() As String
        ' Depends on the Shared w機能訓練計画書_評価No, so the evaluation row selected changes with
        ' whatever number was last stored there.
        Return String.Format("[FK_機能訓練計画書_基本] = '{0}' AND [評価No] = '{1}' AND [レコード削除情報] IS NULL", Me.PK_機能訓練計画書_基本, w機能訓練計画書_評価No)
    End Function

    ''' <summary>
    ''' Both deletion lists are cleared too, so no pending deletions carry over to the next plan.
    ''' </summary>
    Public Overrides Sub ClearData()
        Me.mList加算1データ_詳細.Clear()
        Me.mList加算1削除データ_詳細.Clear() '<<<追加 20190131
        Me.mList加算2データ_詳細.Clear()
        Me.mList加算2削除データ_詳細.Clear() '<<<追加 20190131
        MyBase.ClearData()
    End Sub

    Public Overrides Function LoadData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean
        Dim b_計画 As Boolean = MyBase.LoadData_Ado(adoObj)
        ' The goal query is opened on adoObj first, because the goal's LoadData_Ado reads from
        ' that same object.
        adoObj.GetRs_SelectAll("T_サービス計画_提供_機能訓練計画書03_目標", SqlIs関連レコード_訓練FK, "")
        Dim b_目標 As Boolean = _目標データ.LoadData_Ado(adoObj)

        Dim b_加算1 As Boolean
        ' Each reload also empties its deletion list, which drops any unsaved removals.
        Me.mList加算1データ_詳細.Clear()
        Me.mList加算1削除データ_詳細.Clear()
        ' Only rows with 加算区分 '1' for this header are loaded, ordered by 表示SEQ番号; the addition-2
        ' load below does the same with '2'.
        b_加算1 = Me.mList加算1データ_詳細.LoadData(adoObj, _
             String.Format("FK_機能訓練計画書_基本 = {0} And 加算区分 = '{1}'", _
                           Me.PK_機能訓練計画書_基本, "1"), "表示SEQ番号")
        Dim b_加算2 As Boolean
        Me.mList加算2データ_詳細.Clear()
        Me.mList加算2削除データ_詳細.Clear()
        b_加算2 = Me.mList加算2データ_詳細.LoadData(adoObj, _
                                                     String.Format("FK_機能訓練計画書_基本 = {0} And 加算区分 = '{1}'", _
                                                                   Me.PK_機能訓練計画書_基本, "2"), "表示SEQ番号")


        Dim b_評価 As Boolean
        '20170119  機能訓練計画書一覧表 処遇改善加算追加
        If isExist機能訓練計画書評価(Me.PK_機能訓練計画書_基本, FK_利用者) Then
            If Is機能訓練計画書_評価 AndAlso w機能訓練計画書_評価No <> 0 Then
                adoObj.GetRs_SelectAll( _
                "T_サービス計画_提供_機能訓練計画書04_評価", SqlIs関連レコード_評価, "")
                b_評価 = _評価データ.LoadData_Ado(adoObj)
            Else
                b_評価 = True
            End If
        Else
            b_評価 = True
        End If


        ' And, unlike AndAlso, combines results that were all computed already; one failed part
        ' makes the whole load return False.
        Return b_計画 And b_目標 And b_加算1 And b_加算2 And b_評価
    End Function


    ''' <summary>
    ''' SaveData_Ado copies Me.PK_機能訓練計画書_基本 and Me.FK_計画基準 into the child lists, so for a new
    ''' record they must be assigned here before that save. Existing records keep their keys.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean
        If isNew Then
            ' The key is the current maximum plus one; the plan number uses the per-day-care-plan
            ' numbering of cデータ_提供サービス計画_機能訓練計画01_基本.
            Me.PK_機能訓練計画書_基本 = get_max_PK_機能訓練計画書_基本(adoObj)
            Me.計画書番号 = cデータ_提供サービス計画_機能訓練計画01_基本.get_max_計画書番号(adoObj, Me.FK_通所介護計画書, mFirstCare_共通情報.Selected利用者Key)

            '機能訓練計画書_詳細
            Me.詳細データ.PK_機能訓練計画書_詳細 = cデータ_提供サービス計画_H27機能訓練計画02_詳細.get_max_PK_機能訓練計画書_詳細(adoObj)
            Me.詳細データ.FK_機能訓練計画書_基本 = Me.PK_機能訓練計画書_基本

            '機能訓練計画書_目標
            Me.目標データ.PK_機能訓練計画書_目標 = cデータ_提供サービス計画_H27機能訓練計画03_目標.get_max_PK_機能訓練計画書_目標(adoObj)
            Me.目標データ.FK_機能訓練計画書_基本 = Me.PK_機能訓練計画書_基本

            '基本情報
            Dim i基準番号 As Integer = mBrivariaModule.Get最大_計画基準番号_改(adoObj, "T_サービス計画_提供_基本情報", "PK_計画基準", True, "")

            Me.FK_計画基準 = i基準番号
            Me.詳細データ.FK_計画基準 = i基準番号
            Me.目標データ.FK_計画基準 = i基準番号
        End If


        Return True
    End Function

    Public Overrides Function SaveData_Ado(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean
        Dim b_Base As Boolean = MyBase.SaveData_Ado(adoObj, isNew)

        Dim b_基本情報 As Boolean
        Dim b_目標 As Boolean
        Dim b_加算1 As Boolean, b_加算2 As Boolean
        Dim b_評価 As Boolean

        '20120714
        '起動している計画基準レコードのidxbangouを参照してDB上を検索し、更新
        Dim WK基本情報 As New cデータ_提供サービス計画書_基本
        ' A temporary basic-info record mirrors this header with service category 15 and H27
        ' format "1". The matching row is opened by PK_計画基準 and then written through it.
        WK基本情報.PK_計画基準 = Me.FK_計画基準
        WK基本情報.計画書番号 = Me.計画書番号
        WK基本情報.サービス区分 = 15
        WK基本情報.FK_利用者 = Me.FK_利用者
        WK基本情報.利用者_氏名 = Me.利用者_氏名
        WK基本情報.H27フォーマット = "1"

        adoObj.GetRs_Update("T_サービス計画_提供_基本情報", String.Format("[PK_計画基準] = '{0}' AND [レコード削除情報] IS NULL", Me.FK_計画基準))
        b_基本情報 = WK基本情報.SaveData_Ado(adoObj, isNew)
        '======================END=========================================

        '機能訓練計画書_目標
        '20120313  修正済
        Me.目標データ.FK_利用者 = Me.FK_利用者
        Me.目標データ.利用者_氏名 = Me.利用者_氏名

        ' The goal row is located by the header PK, so for a new plan the key assigned in
        ' SaveData_Lock直後 must already be set.
        adoObj.GetRs_Update("T_サービス計画_提供_機能訓練計画書03_目標", SqlIs関連レコード_訓練FK)
        b_目標 = Me.目標データ.SaveData_Ado(adoObj, isNew)


        '加算1情報の保存
        Me.mList加算1データ_詳細.FK_機能訓練計画書_基本 = Me.PK_機能訓練計画書_基本
        Me.mList加算1データ_詳細.FK_計画基準 = Me.FK_計画基準
        Me.mList加算1データ_詳細.FK_利用者 = Me.FK_利用者
        Me.mList加算1データ_詳細.利用者_氏名 = Me.利用者_氏名
        Me.mList加算1削除データ_詳細.FK_機能訓練計画書_基本 = Me.PK_機能訓練計画書_基本 '<<< 追加 20190131
        Me.mList加算1データ_詳細.IsCopy = cデータ_提供サービス計画_H27機能訓練計画01_基本.IsCopyH27
        Me.mList加算1削除データ_詳細.IsCopy = cデータ_提供サービス計画_H27機能訓練計画01_基本.IsCopyH27
        ' The queued deletions run before the remaining rows are saved, and And evaluates both
        ' calls, so the save still runs when a deletion fails.
        b_加算1 = Me.mList加算1削除データ_詳細.DeleteData(adoObj) And Me.mList加算1データ_詳細.SaveData(adoObj)   '<<< 変更 20190131


        '加算2情報の保存
        Me.mList加算2データ_詳細.FK_機能訓練計画書_基本 = Me.PK_機能訓練計画書_基本
        Me.mList加算2データ_詳細.FK_計画基準 = Me.FK_計画基準
        Me.mList加算2データ_詳細.FK_利用者 = Me.FK_利用者
        Me.mList加算2データ_詳細.利用者_氏名 = Me.利用者_氏名
        Me.mList加算2削除データ_詳細.FK_機能訓練計画書_基本 = Me.PK_機能訓練計画書_基本 '<<< 追加 20190131
        Me.mList加算2データ_詳細.IsCopy = cデータ_提供サービス計画_H27機能訓練計画01_基本.IsCopyH27
        Me.mList加算2削除データ_詳細.IsCopy = cデータ_提供サービス計画_H27機能訓練計画01_基本.IsCopyH27
        b_加算2 = Me.mList加算2削除データ_詳細.DeleteData(adoObj) And Me.mList加算2データ_詳細.SaveData(adoObj)   '<<<  変更 20190131

        ' Stays True when no evaluation change is flagged, so an untouched evaluation never fails
        ' the save.
        b_評価 = True '評価データに変更がない場合を考慮してここで初期化
        '評価が追加・変更・削除された時
        If Is機能訓練計画書_評価 Then
            '評価データの保存
            Me.評価データ.FK_利用者 = Me.FK_利用者
            Dim b保存isNew As Boolean = isNew

            '前画面が新規でNEW判定がされている際にisNew書き換え
            If IsNew_機能訓練計画書_評価 Then
                isNew = True
                IsNew_機能訓練計画書_評価 = False
                Me.評価データ.PK_機能訓練計画書_評価 = GetPK機能訓練計画書評価(adoObj, True)

                '20111018  修正済
                Me.評価データ.FK_機能訓練計画書_基本 = Me.PK_機能訓練計画書_基本
                Me.評価データ.評価No = Get評価No(adoObj, Me.PK_機能訓練計画書_基本, _
                                                  mFirstCare_共通情報.Selected利用者Key, True)
                '------------
                w機能訓練計画書_評価No = Me.評価データ.評価No
            End If

            adoObj.GetRs_Update( _
             "T_サービス計画_提供_機能訓練計画書04_評価", SqlIs関連レコード_評価)
            b_評価 = Me.評価データ.SaveData_Ado(adoObj, isNew)

            '保存isNewを戻す
            isNew = b保存isNew
        End If

        Dim r As Boolean = b_Base And b_基本情報 And b_目標 And b_加算1 And b_加算2 And b_評価

        ' The cache update and the IsCopyH27 reset happen only after every part succeeded; on
        ' failure the copy flag stays set for a retry.
        If r Then
            mCashManager.Update管理情報_利用者基本(adoObj, mFirstCare_共通情報.Selected利用者Key, False)
            'データベースへの保存が終わった時点で、複製フラグは倒しておく必要がある
            cデータ_提供サービス計画_H27機能訓練計画01_基本.IsCopyH27 = False
            Return True
        Else
            Return False
        End If
    End Function

    Public Overrides Function DeleteData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean

        '機能訓練計画書_評価が削除された時
        If IsDelete_機能訓練計画書_評価 Then
            If Me.評価データ.DeleteData_Ado(adoObj) Then
                IsDelete_機能訓練計画書_評価 = False
                w機能訓練計画書_評価No = 0  '追加
                mCashManager.Update管理情報_利用者基本(adoObj, mFirstCare_共通情報.Selected利用者Key, False)
                Return True
            Else
                Return False
            End If
        Else

            ' All four deletions run because And does not short-circuit, and the result is True
            ' only if each one succeeded.
            If MyBase.DeleteData_Ado(adoObj) And Me.mList加算1データ_詳細.DeleteData(adoObj) And Me.mList加算2データ_詳細.DeleteData(adoObj) And Me.目標データ.DeleteData_Ado(adoObj) Then
                mCashManager.Update管理情報_利用者基本(adoObj, mFirstCare_共通情報.Selected利用者Key, False)
                Return True
            Else
                Return False
            End If


        End If

    End Function

    ''' <summary>
    ''' Max+1 over the whole table, with no deletion filter; a current maximum of 41 gives 42.
    ''' </summary>
    Public Shared Function get_max_PK_機能訓練計画書_基本(ByVal adoObj As FCLib.cAdo) As Integer
        adoObj.GetRs(String.Format("Select Max([PK_機能訓練計画書_基本]) As [MAXPK] From [{0}]", TBL_NAME))
        If Not adoObj.EOF Then
            Return FCLib.mAdo.Null2Int(adoObj.GetInt("MAXPK")) + 1
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' Numbers plans within one day-care plan and user, so each pair counts on from its own
    ''' maximum; for example, an existing maximum of 3 gives 4.
    ''' </summary>
    Public Shared Function Get_計画書番号_通所介護計画書指定(ByVal adoObj As FCLib.cAdo, ByVal PK_通所介護計画書 As String, ByVal FK_利用者 As String) As Integer
        adoObj.GetRs(String.Format("Select Max([計画書番号]) AS [NO] From [{0}] WHERE FK_通所介護計画書 = '{1}' AND FK_利用者 = '{2}'", TBL_NAME, PK_通所介護計画書, FK_利用者))
        If Not adoObj.EOF Then
            Return FCLib.mAdo.Null2Int(adoObj.GetInt("NO")) + 1
        Else
            Return 1
        End If
    End Function

    ' 変更: 20190401 変更理由: 新規処理追加 
    '64.サービス計画_提供_機能訓練計画書04_評価_評価フォーマット~
    Shared Function GetPK機能訓練計画書評価(ByVal adoObj As FCLib.cAdo, _
                                             Optional ByVal DB登録用番号 As Boolean = False) As Integer

        ' Takes the table-wide maximum evaluation PK. When GetString yields an empty string the
        ' count starts at 0, so with DB登録用番号 the first key is 1.
        Dim strPK評価NO As String
        Dim iPK As Integer = 0

        adoObj.GetRs(String.Format( _
                        "SELECT MAX(PK_機能訓練計画書_評価) AS [MAXNO] FROM T_サービス計画_提供_機能訓練計画書04_評価"))
        strPK評価NO = adoObj.GetString("MAXNO")

        If strPK評価NO <> "" Then
            iPK = Integer.Parse(strPK評価NO)
        End If

        If DB登録用番号 Then
            iPK += 1
        End If

        Return iPK
    End Function

    '20111102
    Shared Function isExist機能訓練計画書評価(ByVal PK_機能訓練計画書 As Integer, ByVal FK_利用者 As String) As Boolean
        ' Counts every evaluation row for the plan and user with no レコード削除情報 filter, so rows
        ' marked as deleted still make this True.
        Dim mAdoseq As FCLib.cAdo = FCLib.fc.AdoObj_Seq
        Dim iCount As Integer = mAdoseq.GetRs_SelectCount(cデータ_提供サービス計画_H27機能訓練計画04_評価.TBL_NAME, _
                         String.Format("[FK_機能訓練計画書_基本] = '{0}' And [FK_利用者] = '{1}'", _
                                       PK_機能訓練計画書, FK_利用者), "", False)
        If iCount > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    '人員増員対応 変更 20200513

    Shared Function IsExistsPK機能訓練計画書評価(ByVal PK_機能訓練計画書評価 As Integer) As Boolean
        ' Checks for a single evaluation by its PK, counting rows regardless of レコード削除情報.
        Dim mAdoseq As FCLib.cAdo = FCLib.fc.AdoObj_Seq
        Dim iCount As Integer = mAdoseq.GetRs_SelectCount(cデータ_提供サービス計画_H27機能訓練計画04_評価.TBL_NAME, _
                         String.Format("[PK_機能訓練計画書_評価] = '{0}'", _
                                       PK_機能訓練計画書評価), "", False)
        If iCount > 0 Then
            Return True
        Else
            Return False
        End If
    End Function


    '人員増員対応 変更 20200513

    ''20111102
    Shared Function Get評価No(ByVal adoObj As FCLib.cAdo, ByVal PK機能訓練計画書 As Integer, _
                                ByVal FK利用者 As String, Optional ByVal DB登録用番号 As Boolean = False) As Integer
        ' Unlike GetPK機能訓練計画書評価, this maximum is scoped to one plan and user and skips deleted
        ' rows, so numbering restarts for each plan; for example, a maximum of 2 returns 3 when
        ' DB登録用番号 is True.
        Dim strPK評価NO As String
        Dim iPK As Integer = 0

        adoObj.GetRs(String.Format( _
             "SELECT MAX(評価No) AS [MAXNO] FROM T_サービス計画_提供_機能訓練計画書04_評価 WHERE [FK_機能訓練計画書_基本] = '{0}' AND [FK_利用者] = '{1}' AND [レコード削除情報] IS NULL", _
             PK機能訓練計画書, FK利用者))
        strPK評価NO = adoObj.GetString("MAXNO")

        If strPK評価NO <> "" Then
            iPK = Integer.Parse(strPK評価NO)
        End If

        If DB登録用番号 Then
            iPK += 1
        End If

        Return iPK
    End Function

    ''------------------------<終>

End Class
