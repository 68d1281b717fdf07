' Decides the staff-vacancy reduction status of one office and service type on a target date, and
' writes it to a monthly string and a per-month-unit string. A status passed in by the caller is
' kept when it is neither empty nor "なし". Otherwise a per-type record from the cache manager, or
' the office's own per-type vacancy detail, supplies the status.
Option Explicit On

Imports System.Math
Imports FCLib

Partial Public Class c月間DB_データ
    Implements IComparable, I介護スケジュール_初回加算




#Region "static"

    Public Shared Sub Set欠員または超過_減算状況(ByVal iSyurui As String, ByVal iFK_事業所 As String, ByVal i対象日 As DateTime, ByRef o月間_情報 As String, ByRef o月単位_情報 As String)

        Dim S自社FK_事業所s As String
        Dim fk_事業所 As String

        ' The unit output starts empty and stays empty unless a branch below assigns it.
        o月単位_情報 = ""

        S自社FK_事業所s = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(iSyurui)
        ' An empty list becomes a tab, so an empty office key no longer matches it in the test
        ' below.
        If ("" = S自社FK_事業所s) Then
            S自社FK_事業所s = vbTab
        End If

        fk_事業所 = ""

        ' This compares the whole string and does not search within the list.
        If (S自社FK_事業所s = iFK_事業所) Then

            If ("15" = iSyurui) OrElse ("16" = iSyurui) OrElse ("65" = iSyurui) OrElse ("66" = iSyurui) OrElse ("72" = iSyurui) OrElse ("74" = iSyurui) OrElse ("73" = iSyurui) OrElse ("75" = iSyurui) OrElse ("77" = iSyurui) OrElse ("78" = iSyurui) Then

                fk_事業所 = mCashManager.GetJissekiJisyo_Inf_職員欠員(fc.ToInt(iSyurui, False), False, i対象日)
                ' A converted value above 1 clears the caller's status, so the record decides the
                ' status below.
                If (1 < fc.ToInt(fk_事業所, False)) Then
                    o月間_情報 = ""
                End If

            End If

        End If

        If ("" <> o月間_情報 AndAlso "なし" <> o月間_情報) Then
            o月単位_情報 = o月間_情報
        Else

            If (1 <= fc.ToInt(fk_事業所, False)) Then
                ' Mid from position 3 drops the first two characters of the record string.
                o月間_情報 = Mid(fk_事業所, 3)
                o月単位_情報 = o月間_情報
            Else

                Dim o事業所 As cCashJigyosyo
                Dim I単位数 As String = ""

                o事業所 = mCashManager.Get_サービス事業所情報_PK_Key(iFK_事業所)

                ' A5 and A6 only reach this branch, because the record lookup above skips them.
                ' Any type not listed leaves I単位数 empty.
                If ("15" = iSyurui) Then
                    I単位数 = o事業所.詳細_H15_通所介護_職員欠員
                ElseIf ("16" = iSyurui) Then
                    I単位数 = o事業所.詳細_H15_通所リハ_職員欠員
                ElseIf ("65" = iSyurui) Then
                    I単位数 = o事業所.詳細_介護予防通所介護_職員欠員
                ElseIf ("66" = iSyurui) Then
                    I単位数 = o事業所.詳細_介護予防通所リハ_職員欠員
                ElseIf ("72" = iSyurui) Then
                    I単位数 = o事業所.詳細_地域密着通所介護_職員欠員
                ElseIf ("74" = iSyurui) Then
                    I単位数 = o事業所.詳細_介護予防地域密着通所介護_職員欠員
                ElseIf ("73" = iSyurui) Then
                    I単位数 = o事業所.詳細_小規模多機能_職員欠員
                ElseIf ("75" = iSyurui) Then
                    I単位数 = o事業所.詳細_介護予防小規模多機能_職員欠員
                ElseIf ("77" = iSyurui) Then
                    I単位数 = o事業所.詳細_複合型サービス_職員欠員
                ElseIf ("78" = iSyurui) Then
                    I単位数 = o事業所.詳細_78_地域密着型通所介護_職員欠員
                ElseIf ("A5" = iSyurui) Then
                    I単位数 = o事業所.詳細_通所型サービスA5_職員欠員
                ElseIf ("A6" = iSyurui) Then
                    I単位数 = o事業所.詳細_通所型サービスA6_職員欠員
                End If

                ' Only a value above 1 flags a vacancy. A value of 0 or 1 leaves the outputs
                ' unchanged.
                If (1 < fc.ToInt(I単位数, False)) Then
                    o月間_情報 = "職員欠員"
                    o月単位_情報 = o月間_情報
                End If

            End If

        End If

    End Sub

#End Region

End Class
