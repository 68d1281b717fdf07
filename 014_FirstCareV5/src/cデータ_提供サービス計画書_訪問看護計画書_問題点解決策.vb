''' <summary>
''' Holds one dated problem-and-solution row of a home-visit nursing plan, keyed by PK_問題点解決策, with
''' problem, solution and evaluation texts. As with the treatment row, the constructor leaves the
''' patient and plan foreign keys and the plan number for the caller to set.
''' </summary>
Public Class cデータ_提供サービス計画書_訪問看護計画書_問題点解決策
    Inherits cデータ_基本
    Public Property _IsUpdate As Boolean
        Get
            Return mIsUpdate
        End Get
        Set(value As Boolean)
            mIsUpdate = value
        End Set
    End Property
    Dim mIsUpdate As Boolean = False
    Public pNo As Integer     'オンライン画面の時に使用する一連計算処理番号  DBには登録されません
    Public PK_問題点解決策 As Integer  'PKキー
    Public p日付 As Date
    Public p問題点 As String
    Public p解決策 As String
    Public p評価 As String
    Public FK_利用者 As String       'FKキー
    Public FK_計画基準 As Integer    'FKキー
    Public 計画書番号 As Integer

    Public Sub New(i更新キー As String, i日付 As Date _
                   , i問題点 As String, i解決策 As String _
                   , i評価 As String, iKey As Integer)


        更新キー = i更新キー
        p日付 = i日付
        p問題点 = i問題点
        p解決策 = i解決策
        p評価 = i評価

        PK_問題点解決策 = iKey
    End Sub
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' Declared without Overrides, so a call through an Object-typed reference runs Object.ToString
    ''' instead of this summary.
    ''' </summary>
    Public Function ToString() As String

        Dim aStr As String = ""
        aStr = aStr & "項番(PKキー)：" & Format(Me.PK_問題点解決策, "00")
        aStr = aStr & " 日付：" & FCLib.fc.d日付関係.和暦YMD(p日付, False)
        aStr = aStr & " 問題点：" & FCLib.fc.s文字関係.Mid_半角文字数指定(p問題点, 40, True)
        aStr = aStr & " 解決策：" & FCLib.fc.s文字関係.Mid_半角文字数指定(p解決策, 40, True)
        aStr = aStr & " 評価：" & FCLib.fc.s文字関係.Mid_半角文字数指定(p評価, 40, True)
        Return aStr

    End Function

End Class
