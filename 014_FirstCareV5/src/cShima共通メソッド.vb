''' <summary>
''' Looks up cached cCashJigyosyo records by number in two steps through mCashManager. The first
''' step is a number lookup that is given an empty sKey and iサービス種類, and the second is a fetch by
''' sKey, so that fetch uses whatever key the first call leaves. The Integer and String overloads
''' differ only in the type of iServiceNo.
''' </summary>
Public Class cShima共通メソッド
    ''' <summary>
    ''' キャッシュから、サービス事業所情報を取得する
    ''' </summary>
    ''' <param name="iServiceNo"></param>
    ''' <param name="iJ_No"></param>
    ''' <returns></returns>
    Public Shared Function Get事業所情報From番号(ByVal iServiceNo As Integer, ByVal iJ_No As String) As cCashJigyosyo
        Dim sKey As String = ""
        Dim iサービス種類 As String = ""

        Call mCashManager.Get_サービス事業所情報_JigyosyoNo(iServiceNo, iJ_No, sKey, iサービス種類, False, "", "", True)
        Return mCashManager.Get_サービス事業所情報_PK_Key(sKey)
    End Function
    Public Shared Function Get事業所情報From番号(ByVal iServiceNo As String, ByVal iJ_No As String) As cCashJigyosyo
        Dim sKey As String = ""
        Dim iサービス種類 As String = ""

        Call mCashManager.Get_サービス事業所情報_JigyosyoNo(iServiceNo, iJ_No, sKey, iサービス種類, False, "", "", True)
        Return mCashManager.Get_サービス事業所情報_PK_Key(sKey)
    End Function



End Class
