' Holds one inquiry record as public fields and ties it to a table name through the base class.
' The parameterless constructor chains to the two-argument one, passing no item list and the
' inquiry table constant. That constructor hands both to the base constructor and then calls
' ModifyList with the user foreign-key column name, so every instance goes through that call after
' base setup.
Option Strict Off
Option Explicit On
Public Class cデータ_施設利用管理_問合せ
    Inherits cデータ_基本
    Public 非表示 As Boolean
    Public 処理済 As Boolean
    Public 処理済_年月日 As Date
    Public 要回答 As Boolean
    Public 種類_11 As Boolean
    Public 種類_12 As Boolean
    Public 種類_13 As Boolean
    Public 種類_14 As Boolean
    Public 種類_15 As Boolean
    Public 種類_16 As Boolean
    Public 種類_17 As Boolean
    Public 種類_21 As Boolean
    Public 種類_22 As Boolean
    Public 種類_31 As Boolean
    Public 種類_32 As Boolean
    Public 種類_33 As Boolean
    Public 種類_51 As Boolean
    Public 種類_52 As Boolean
    Public 種類_71 As Boolean
    Public 種類_72 As Boolean
    Public 種類_73 As Boolean
    Public 苦情対象サービス種類 As String
    Public 連絡区分 As String
    Public 問合せ_区分 As String
    Public 問合せ_内容 As String
    Public 受付_日付 As Date
    Public 受付_時刻 As Date
    Public 受付_担当者ID As String
    Public 受付_担当者カナ As String
    Public 受付_担当者名 As String
    Public FK_利用者 As String
    Public 本人_フリガナ As String
    Public 本人_氏名 As String
    Public 本人_性別 As String
    Public 本人_TEL As String
    Public 本人_携帯 As String
    Public 本人_要介護度 As String
    Public 本人_生年月日 As Date
    Public 本人_郵便番号 As String
    Public 本人_都道府県 As String
    Public 本人_市区町村 As String
    Public 本人_住所 As String
    Public 申立者と同居 As Boolean
    Public 相談者_フリガナ As String
    Public 相談者_氏名 As String
    Public 相談者_性別 As String
    Public 相談者_TEL As String
    Public 相談者_携帯 As String
    Public 相談者_本人との関係 As String
    Public 相談者_郵便番号 As String
    Public 相談者_都道府県 As String
    Public 相談者_市区町村 As String
    Public 相談者_住所 As String

    ''' <summary>
    ''' Returns the runtime type through GetType rather than a fixed type, so an instance of a
    ''' derived class reports the derived class.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function
    Public Sub New()
        ' Passes Nothing as the item list, leaving the base constructor to handle that case.
        Me.New(Nothing, FCLib.mV4_Ado.TBL_施設_問合せ)
    End Sub
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ' Runs only after MyBase.New has finished with the item list and table name.
        Call ModifyList("FK_利用者")
    End Sub
End Class
