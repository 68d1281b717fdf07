' Holds one bath record from T_日常業務_入浴記録. It provides a text summary, a field-by-field copy, and a
' sort timestamp built from the target date plus either the bath time or the time-of-day slot.
Imports FCLib
Imports FirstCareV5.Lib共通クラス

Public Class cデータ_入浴記録
    Inherits cデータ_基本
    Public FK_利用者 As String
    Public 氏名 As String
    Public 設定画面ID As String

    Public 対象年月日 As Date
    Public 時間帯 As String
    Public 入浴時刻 As Date
    Public 入浴方法 As String
    Public 入浴実施 As String
    Public メモ As String
    Public 職員コード As String
    Public 職員名 As String
    Public 連絡メール_グループ名 As String
    Public 掲載期限日 As Date
    Public 期間_選択項目 As Integer
    Public サービス種類 As String


    ''' <summary>
    ''' Declared Overloads rather than Overrides, so only calls through a reference typed as this
    ''' class reach it. The time appears as the bath time in parentheses when 時間帯 is empty, and
    ''' otherwise as the slot in brackets.
    ''' </summary>
    Public Overloads Function ToString() As String
        Dim 戻り As String = ""
        戻り = 戻り & Me.氏名 & "(" & Me.FK_利用者 & ")"
        戻り = 戻り & " " & "サービス種類：" & Me.サービス種類
        戻り = 戻り & " " & fc.d日付関係.和暦YMD(Me.対象年月日) & CStr(IIf("" = Me.時間帯, " (" & fc.d日付関係.時間HM(Me.入浴時刻) & ")", "[" & Me.時間帯 & "]"))
        戻り = 戻り & " " & Me.入浴実施
        戻り = 戻り & " " & Me.入浴方法
        Return 戻り
    End Function


    Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Sub New()
        Me.New(Nothing, "T_日常業務_入浴記録")
    End Sub
    Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        ' Registers 13 field names by hand; 掲載期限日 and 期間_選択項目 are not among them.
        Me.ModifyList("サービス種類")
        Me.ModifyList("FK_利用者")
        Me.ModifyList("氏名")
        Me.ModifyList("設定画面ID")
        Me.ModifyList("対象年月日")
        Me.ModifyList("時間帯")
        Me.ModifyList("入浴時刻")
        Me.ModifyList("入浴方法")
        Me.ModifyList("入浴実施")
        Me.ModifyList("メモ")
        Me.ModifyList("職員コード")
        Me.ModifyList("職員名")
        Me.ModifyList("連絡メール_グループ名")
    End Sub
    Sub Clone(ByVal iOrgデータ As cデータ_入浴記録)
        Dim 変数 As System.Reflection.FieldInfo

        ' Copies every public field, inherited public ones included, by reflection as a shallow
        ' copy. 更新キー is then assigned separately after the loop.
        For Each 変数 In GetType(cデータ_入浴記録).GetFields
            変数.SetValue(Me, 変数.GetValue(iOrgデータ))
        Next
        Me.更新キー = iOrgデータ.更新キー
    End Sub
    ''' <summary>
    ''' ソートに使う日付
    ''' </summary>
    ''' <returns></returns>
    Public Function Getソート用日付() As Date
        Dim tmp As String
        tmp = fc.d日付関係.西暦YMD_SQL形式111_Slash(Me.対象年月日)
        ' Without a bath time, the slot picks a fixed hour: 午前 gives 10:00, 午後 gives 15:00 and
        ' anything else gives 00:00. For example, a date with slot 午後 yields that date at 15:00.
        If mAdo.isNullDate(Me.入浴時刻) Then
            Select Case Me.時間帯
                Case "午前"
                    tmp &= " 10:00"
                Case "午後"
                    tmp &= " 15:00"
                Case Else
                    tmp &= " 00:00"
            End Select
        Else
            tmp &= " " & fc.d日付関係.時間HM(Me.入浴時刻)
        End If
        Return DateJp.CDate(tmp)
    End Function
End Class
