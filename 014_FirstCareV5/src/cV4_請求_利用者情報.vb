' Extends the billing user record with a per-call choice between the plan and actual discharge
' date for type 16, plus a leave date and an old-measure flag.
Option Strict On
Option Explicit On

Public Class cV4_請求_利用者情報
    Inherits c請求_利用者情報

    Public Sub New(ByVal i請求計算方式 As en.請求計算方式)
        MyBase.New(i請求計算方式)
    End Sub
    Public 退所年月日 As Date


    Default Public Property 月単位_種類16_退院日(ByVal iプランまたは実績 As FCLib.en.プランまたは実績) As Date
        Get
            If (iプランまたは実績 = FCLib.en.プランまたは実績.プラン) Then
                Return DB月単位情報_プラン.対象_16_退院日
            Else
                Return DB月単位情報_実績.対象_16_退院日
            End If
        End Get
        Set(ByVal value As Date)

        End Set
    End Property

    Public Is旧措置 As Boolean
End Class
