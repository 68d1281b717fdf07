Imports FCLib

''' <summary>Print cells the care-plan sheets share.</summary>
Public Module サービス計画_共通_印刷Cell

    ''' <summary>
    ''' The creation date outside the frame (PropRes.印刷設定_居宅サービス計画_枠外作成年月日, captioned
    ''' 印刷設定_枠外作成日タイトル or 作成年月日) at left/top in the sheet title's font; with no date set,
    ''' a blank date when 印刷設定_居宅サービス計画_枠外作成年月日_未入力でも印刷, else nothing.
    ''' </summary>
    Public Sub Create印刷Cell_枠外作成年月日(ByVal pdList As List(Of c印刷_Cell), ByVal titleCell As c印刷_Cell, ByVal top As Integer, ByVal left As Integer, ByVal width As Integer, ByVal height As Integer)
        Dim d As Date = PropRes.印刷設定_居宅サービス計画_枠外作成年月日
        If mAdo.isNullDate(d) AndAlso Not PropRes.印刷設定_居宅サービス計画_枠外作成年月日_未入力でも印刷 Then Exit Sub
        Dim title As String = If(String.IsNullOrEmpty(PropRes.印刷設定_枠外作成日タイトル), "作成年月日", PropRes.印刷設定_枠外作成日タイトル)
        Dim cell As New c印刷_Cell
        pdList.Add(cell)
        With cell
            .FontName = If(titleCell Is Nothing OrElse String.IsNullOrEmpty(titleCell.FontName), "ＭＳ ゴシック", titleCell.FontName)
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            If mAdo.isNullDate(d) Then
                .Text1 = " " & title & "　　　　年　　月　　　日"
            Else
                .Text1 = " " & title & "　" & fc.d日付関係.和暦YMD(d, False)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.右
            .left = left
            .top = top
            .width = width
            .height = height
        End With
    End Sub

    ''' <summary>The client's name as the care-plan sheets print it: masked by the personal-information print option
    ''' of the plans and assessments (PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等).</summary>
    Public Function Get個人情報保護用_利用者名(ByVal FK_利用者 As String) As String
        Return m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(FK_利用者).simei, 0)
    End Function

End Module
