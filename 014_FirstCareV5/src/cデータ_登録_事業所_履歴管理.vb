' Holds dated history values for each service provider, service type and item, such as a facility
' category, with the date each value takes effect. The lookups search only the shared cacheList,
' so they return blank until that list holds rows. A per-day lookup picks the newest record that
' has started by the given date. The per-month lookup calls it for the first and last day of the
' month to detect a change within the month. The list builder instead queries the table through
' the base class.
Imports FCLib

''' <summary>
''' データクラス　：　事業所サービス情報　履歴管理情報 登録データ
''' </summary>
Public Class cデータ_登録_事業所_履歴管理
    Inherits cデータ_基本

    Public FK_サービス事業者 As String
    Public サービス種類 As String
    Public 適用開始日 As Date
    Public 項目ID As String
    Public 項目内容 As String
    Public ログ更新情報 As String
    Public レコード更新情報 As Date

    Shared ReadOnly Property TBL_NAME() As String
        Get
            Return "M_登録情報_サービス事業者_履歴管理"
        End Get
    End Property

    Property 編集用_削除フラグ As Boolean = False
    Property 編集用_更新フラグ As Boolean = False


    ''' <summary>
    ''' Shared by every instance. Both lookups return a blank string when it is Nothing.
    ''' </summary>
    Shared Property cacheList As New List(Of cデータ_登録_事業所_履歴管理)      'キャッシュリスト


    ''' <summary>
    ''' 指定年月日のサービス種類のものを取得する
    ''' </summary>
    ''' <returns>指定年月日のサービス事業所情報 履歴管理レコードを取得する</returns>
    Shared Function GETサービス事業所情報_履歴管理_個別内容(ByVal i事業所番号 As String, ByVal iサービス種類 As String, ByVal i項目ID As String, ByVal i対象年月日 As Date) As String

        If (cacheList Is Nothing) Then
            Return ""
        End If

        ' Finds the value in force on the target date: the newest start date on or before it. For
        ' example, with records starting on the 1st and the 20th of a month and a target of the
        ' 25th, the record from the 20th is returned.
        Dim data As cデータ_登録_事業所_履歴管理 = (From n In cacheList
                                       Where n.FK_サービス事業者 = i事業所番号 And
                                        Mid(n.サービス種類, 1, 2) = iサービス種類 And
                                        fc.d日付関係.西暦YMD(n.適用開始日) <= fc.d日付関係.西暦YMD(i対象年月日) And
                                        n.項目ID = i項目ID
                                       Order By n.適用開始日 Descending).FirstOrDefault

        If (data IsNot Nothing) Then
            Return data.項目内容
        End If

        '無い場合はブランクを返す
        Return ""
    End Function

    ''' <summary>
    ''' 指定年月日のサービス種類のものを取得する
    ''' </summary>
    ''' <returns>指定年月日のサービス事業所情報 履歴管理レコードを取得する</returns>
    Shared Function GETサービス事業所情報_履歴管理_個別内容_月内(ByVal i事業所番号 As String, ByVal iサービス種類 As String, ByVal i項目ID As String, ByVal i対象年月日 As Date) As String

        If (cacheList Is Nothing) Then
            Return ""
        End If

        '単純に月内の一番始めを取得するのは問題がある。
        '　たとえば、月途中での変更の場合は、変更をログに出力する必要がある為。
        Dim ret As String = ""
        ' Compares the values in force on the first and last day of the month, not every day
        ' between.
        Dim sd As Date = fc.d日付関係.月初(i対象年月日)
        Dim ed As Date = fc.d日付関係.月末(i対象年月日)

        'とりあえず、月初にしておく
        '　ただし、その月のうちに変更がある場合ret += "(ed)より変更"
        Dim r1 As String = GETサービス事業所情報_履歴管理_個別内容(i事業所番号, iサービス種類, i項目ID, sd)
        Dim r2 As String = GETサービス事業所情報_履歴管理_個別内容(i事業所番号, iサービス種類, i項目ID, ed)

        If (r1 = r2) Then
            ret = r1

        Else
            ' Rerun at the month end to get the start date of the record behind r2. That record
            ' exists whenever r1 and r2 differ, because any record found for the month start also
            ' qualifies for the month end.
            Dim data As cデータ_登録_事業所_履歴管理 = (From n In cacheList
                                                        Where n.FK_サービス事業者 = i事業所番号 And
                                                    Mid(n.サービス種類, 1, 2) = iサービス種類 And
                                                    fc.d日付関係.西暦YMD(n.適用開始日) <= fc.d日付関係.西暦YMD(ed) And
                                                    n.項目ID = i項目ID
                                                        Order By n.適用開始日 Descending).FirstOrDefault

            ' Produces, for example, "A → B", a line break, then the Japanese-era date on which B
            ' took effect followed by より変更.
            ret = $"{r1} → {r2}{vbCrLf}（{fc.d日付関係.和暦YMD(data.適用開始日) }より変更）"
        End If

        Return ret
    End Function


    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Overrides Function SaveData_Ado(adoObj As cAdo, isNew As Boolean) As Boolean

        ' Only the base class save is performed. Its failure is passed back as False.
        If MyBase.SaveData_Ado(adoObj, isNew) = False Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' 　表示用 適用年月日
    ''' </summary>
    ReadOnly Property 表示用_適用年月日() As String
        Get
            ' An unset Date equals Nothing, so a record with no start date shows blank instead of
            ' a minimum date.
            If (適用開始日 <> Nothing) Then
                Return $"{fc.d日付関係.和暦YMD(適用開始日)}～"
            Else
                Return ""
            End If
        End Get
    End Property

#Region "項目ID別"
    '　施設区分　▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼
    Property 施設区分() As String
        Get
            Return Me.項目内容
        End Get
        Set(value As String)
            Me.項目内容 = value
        End Set
    End Property

    ''' <summary>
    ''' 　施設区分　GET ByDate
    ''' </summary>
    Shared Function GET通所介護_施設区分_By適用開始日(ByVal i事業所番号 As String, ByVal i対象年月日 As Date) As String
        Dim ret = ""
        ' "15" is the service-type prefix and "施設区分" is the item ID searched in the cache.
        ret = cデータ_登録_事業所_履歴管理.GETサービス事業所情報_履歴管理_個別内容(i事業所番号, "15", "施設区分", i対象年月日)
        Return ret
    End Function

    ''' <summary>
    ''' 　施設区分　GET ByDate_月内
    ''' </summary>
    Shared Function GET通所介護_施設区分_By適用年月(ByVal i事業所番号 As String, ByVal i対象年月日 As Date) As String
        Dim ret = ""
        ret = cデータ_登録_事業所_履歴管理.GETサービス事業所情報_履歴管理_個別内容_月内(i事業所番号, "15", "施設区分", i対象年月日)
        Return ret
    End Function

    ''' <summary>
    ''' 　施設区分　GET ListByDate
    ''' </summary>
    Shared Function makeList通所介護_施設区分_履歴情報(ByVal i事業所番号 As String) As List(Of cデータ_登録_事業所_履歴管理)
        ' Reads from the table rather than the cache. Nothing becomes blank and single quotes are
        ' doubled before going into the filter. Rows come newest start date first, then newest
        ' update.
        Return cデータ_基本.MakeリストOf基本データ(Of cデータ_登録_事業所_履歴管理)(TBL_NAME,
                                                String.Format("FK_サービス事業者 = '{0}' And Substring(サービス種類, 1, 2) = '{1}'",
                                                                If(i事業所番号, "").Replace("'", "''"),
                                                                "15"),
                                                "適用開始日 desc, レコード更新情報 desc", "")

    End Function
#End Region


End Class
