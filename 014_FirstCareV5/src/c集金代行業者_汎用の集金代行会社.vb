' Written from c登録_自社情報画面 (the 【汎用】 group: コード区分, 新規コード, 顧客番号上14桁) and the checks of c集金代行業者_0基本 that name 汎用.
Option Strict Off
Option Explicit On

''' <summary>
''' The generic agent: the code kind and the new-code of the text, and the upper 14 digits of every
''' customer number, come from the company setting. The last 6 digits are the user key's number.
''' </summary>
Public Class c集金代行業者_汎用の集金代行会社
    Inherits c集金代行業者_0基本

    Public Overrides Function f_Check_ヘッダ_コード区分() As en項目チェック
        Return en項目チェック.汎用_集金代行業者_コード区分_自社情報より
    End Function

    Public Overrides Function f_Check_データ_利用者_新規コード() As en項目チェック
        Return en項目チェック.汎用_集金代行業者_新規コード_自社情報より
    End Function

    Private ReadOnly Property _p顧客番号上14桁 As String
        Get
            Return f_9(Trim("" & mJisya.集金代行会社_汎用_顧客番号上14桁), 14)
        End Get
    End Property

    Public Overrides Function f_Get自社情報_汎用_顧客番号14桁_名称() As String
        Return "顧客番号上14桁"
    End Function

    Public Overrides Function f_IsDataOK_自社情報_汎用_コード区分() As Boolean
        If "0" = Trim("" & mJisya.集金代行会社_汎用_コード区分) OrElse "1" = Trim("" & mJisya.集金代行会社_汎用_コード区分) Then Return True
        s_Message("【汎用】のコード区分を選択してください。")
        Return False
    End Function

    Public Overrides Function f_IsDataOK_自社情報_汎用_新規コード() As Boolean
        If "0" = Trim("" & mJisya.集金代行会社_汎用_新規コード) OrElse "1" = Trim("" & mJisya.集金代行会社_汎用_新規コード) Then Return True
        s_Message("【汎用】の新規コードを選択してください。")
        Return False
    End Function

    Public Overrides Function f_IsDataOK_自社情報_汎用_顧客番号14桁() As Boolean
        Dim s As String = Trim("" & mJisya.集金代行会社_汎用_顧客番号上14桁)
        If "" = s Then Return True
        If fc.s文字関係.Is全部数字(s) AndAlso 14 = Len(s) Then Return True
        s_Message("【汎用】の顧客番号上14桁は数字14桁で入力してください。")
        Return False
    End Function

    Public Overrides Function f_顧客番号Check_集金代行業者別(ByVal value As String) As Boolean
        If 20 <> Len(value) OrElse Not fc.s文字関係.Is全部数字(value) Then Return False
        Return _p顧客番号上14桁 = Mid(value, 1, 14)
    End Function

    Public Overrides Function f_Make口座自動引落し用Text出力_1ヘッダレコード() As String
        Dim s As String = MyBase.f_Make口座自動引落し用Text出力_1ヘッダレコード()
        Return Mid(s, 1, 3) & f_9(mJisya.集金代行会社_汎用_コード区分, 1) & Mid(s, 5)
    End Function

    Protected Overrides Function f_Make新規コード(ByVal i利用者 As cCashRiyosya) As String
        Return f_9(mJisya.集金代行会社_汎用_新規コード, 1)
    End Function

    Protected Overrides Function f_Make顧客番号(ByVal i利用者 As cCashRiyosya) As String
        Return _p顧客番号上14桁 & f_9(Mid("" & i利用者.PK_Key, 3), 6)
    End Function

    Public Overrides ReadOnly Property _p消込み用Text_FK_利用者を顧客番号から取得 As String
        Get
            Dim n As Integer = fc.ToInt(Mid(m消込み_顧客番号, 15, 6), False)
            If 0 >= n Then Return ""
            Return "KY" + Format(n, "000000")
        End Get
    End Property

    '顧客番号にエディション情報を持たない
    Public Overrides ReadOnly Property _pIs居宅版_消込み用Text_顧客番号内のエディション情報から As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property _pIs施設版_消込み用Text_顧客番号内のエディション情報から As Boolean
        Get
            Return False
        End Get
    End Property

End Class
