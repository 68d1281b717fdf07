' Keeps a shared in-memory cache of residential paid-service registration rows and hands out
' lookups, sorted lists and arrays from it. CreateCash fills the cache incrementally from the
' table, reading only rows updated at or after the newest cached timestamp. It removes rows marked
' as deleted and adds the rest. SaveData_Ado and DeleteData_Ado write through the base class,
' update management information and then call CreateCash, so readers see the change at once.
Imports FCLib

''' <summary>
''' 居宅サービスの登録クラス
''' </summary>
Public Class cデータ_登録_有料サービス
    Inherits cデータ_登録_有料サービスBase
    Public Shared ReadOnly Property _TBL名 As String
        Get
            Return "M_登録情報_居住サービス"
        End Get
    End Property
    ''' <summary>
    ''' Shared by every instance and read by Find, SortedList, SortedArray and GetMax_SEQ番号, so it
    ''' only holds what CreateCash has loaded.
    ''' </summary>
    Private Shared mCashList As New cCashList
    Private Shared mPublicFieldList() As Reflection.FieldInfo = {}

    ''' <summary>
    ''' 家賃データを生成します。
    ''' </summary>
    Public Shared Function Create家賃データ() As cデータ_登録_有料サービス
        Dim ret As New cデータ_登録_有料サービス
        With ret
            .有効フラグ = True
            .課金コード = 家賃コード
            .課金名称 = "家賃"
            ' Unit strings are stored as the numeric enum value, a dot, and the enum member name.
            .課金単位 = CStr(en課金単位.月単位) & "." & en課金単位.月単位.ToString()
            .料金計算単位 = CStr(en料金計算単位.指定) & "." & en料金計算単位.指定.ToString()
            .初期値あり = False
            .金額 = 0
        End With
        Return ret
    End Function

    ''' <summary>
    ''' 班員用の居住サービスデータ要素を新規生成するのに使用する
    ''' フィールドを書き込み可としてオープンすること
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, "M_登録情報_居住サービス")
    End Sub

    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
    End Sub

    Public Overrides Function SaveData_Ado(ByVal adoObj As cAdo, isNew As Boolean) As Boolean
        If isNew = True Then
            ' The display order is set before the base save so the new row is written with it;
            ' with an empty cache the maximum is -1, so the first row gets 0.
            Me.表示順SEQ番号 = GetMax_SEQ番号() + 1
        End If

        If MyBase.SaveData_Ado(adoObj, isNew) = False Then Return False
        mCashManager.Update管理情報_旧有料サービス情報(adoObj)
        ' Passing True rereads rows whose timestamp equals the newest cached one, so the row just
        ' saved is picked up even if it shares that timestamp.
        CreateCash(True)
        Return True
    End Function
    Public Overrides Function DeleteData_Ado(ByVal adoObj As cAdo) As Boolean
        If MyBase.DeleteData_Ado(adoObj) = False Then Return False
        mCashManager.Update管理情報_旧有料サービス情報(adoObj)
        CreateCash(True)
        Return True
    End Function

    Public Shared Function GetMax_SEQ番号() As Integer
        Dim ret As Integer = -1
        For Each mItem As cCashData In mCashList.Sort_固有(enサービス種類による絞込み.全てが対象)
            ret = Math.Max(ret, CType(mItem.mData, cデータ_登録_有料サービス).表示順SEQ番号)
        Next
        Return ret
    End Function
    Public Shared Function Get最終更新日() As DateTime
        Return mCashList.Get最新更新日()
    End Function
    Public Shared Sub ReNumbering()
    End Sub


    Public Shared Sub CreateCash(Optional ByVal is最終更新日時も読み込む As Boolean = False)
        ' Outside the c登録_旧保険外サービス画面_居住 client, the refresh is skipped entirely while cAdo reports
        ' a lock; that screen reads through the update connection instead.
        Dim db As cAdo = fc.AdoObj_Seq
        If TypeOf Run.クライアントClass Is c登録_旧保険外サービス画面_居住 Then
            db = fc.AdoObj_Upd
        ElseIf cAdo.Isロック中 = True Then
            Return
        End If

        Dim kudo As String = ">"
        If is最終更新日時も読み込む = True Then kudo = ">="
        db.GetRs(String.Format("Select * From [{0}] Where [レコード更新情報] {1} '{2}'", _TBL名, kudo, fc.d日付関係.__西暦YYYY_MM_DD_HH_MM_SS_内部用(mCashList.Get最新更新日)))
        While db.EOF = False
            ' A non-empty deletion field marks a deleted row, which is removed from the cache by
            ' its 課金コード; every other row is loaded into a new cache entry.
            If "" <> db.GetString("レコード削除情報") Then
                '削除の場合
                Dim bid As String = db.GetString("課金コード")
                For Each m As cCashData In mCashList.Sort_固有(enサービス種類による絞込み.全てが対象)
                    Dim sid As String = CType(m.mData, cデータ_登録_有料サービス).課金コード
                    If bid = sid Then
                        mCashList.Del(bid)
                        Exit For
                    End If
                Next
            Else
                'もし後日、居宅と保険外の有料サービス情報を分けるなら、ここでキャッシュの種類を分ければよい
                Dim kcc As New cデータ_登録_有料サービスBase.cCashData_有料サービス
                kcc.mData = New cデータ_登録_有料サービス
                kcc.mData.LoadData_Ado(db)
                mCashList.Add(kcc, True)
            End If
            db.MoveNext()
        End While
    End Sub

    Public Shared Function Find(iKey As String) As cデータ_登録_有料サービス
        Dim key As cCashData = mCashList.Find(iKey)
        ' Never returns Nothing: an unknown key yields a fresh empty instance.
        If key Is Nothing Then Return New cデータ_登録_有料サービス
        Return CType(key.mData, cデータ_登録_有料サービス)
    End Function

    Public Shared Function SortedList(iサービス種類による絞り込み条件 As cデータ_登録_有料サービスBase.enサービス種類による絞込み, Optional is無効も対象とする As Boolean = False) As List(Of cデータ_登録_有料サービス)
        Dim ret As New List(Of cデータ_登録_有料サービス)
        For Each mItem As cCashData In mCashList.Sort_固有(iサービス種類による絞り込み条件)
            If CType(mItem.mData, cデータ_登録_有料サービス).有効フラグ = True OrElse is無効も対象とする Then ret.Add(CType(mItem.mData, cデータ_登録_有料サービス))
        Next
        Return ret
    End Function
    Public Shared Function SortedArray(iサービス種類による絞り込み条件 As cデータ_登録_有料サービスBase.enサービス種類による絞込み, Optional is無効も対象とする As Boolean = False) As cデータ_登録_有料サービス()
        Dim srcList As List(Of cCashData) = mCashList.Sort_固有(iサービス種類による絞り込み条件)
        ' The array is sized for every cached entry and then trimmed. For example, 5 entries with
        ' 3 valid end with j = 2, giving length 3; with no matches j stays -1, giving an empty
        ' array.
        Dim ret(srcList.Count - 1) As cデータ_登録_有料サービス
        Dim j As Integer = -1
        For i As Integer = 0 To srcList.Count - 1
            If CType(srcList(i).mData, cデータ_登録_有料サービス).有効フラグ = True OrElse is無効も対象とする Then
                j += 1
                ret(j) = CType(srcList(i).mData, cデータ_登録_有料サービス)
            End If
        Next
        ReDim Preserve ret(j)
        Return ret
    End Function


    Public Shared ReadOnly Property MyPublicFieldList() As Reflection.FieldInfo()

        Get
            ' The field list starts empty, so it is filled by reflection on first access and
            ' reused afterwards.
            If UBound(mPublicFieldList) < 0 Then
                mPublicFieldList = New cデータ_登録_有料サービス().GetType.GetFields
            End If
            Return mPublicFieldList
        End Get
    End Property

    Public Sub Clone(iOrgデータ As cデータ_登録_有料サービス)
        ' Each field returned by reflection is copied, so new fields are cloned without changing
        ' this method.
        For Each fi As Reflection.FieldInfo In MyPublicFieldList
            fi.SetValue(Me, fi.GetValue(iOrgデータ))
        Next
        Me.更新キー = iOrgデータ.更新キー
    End Sub

End Class
