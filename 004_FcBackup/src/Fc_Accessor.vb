''' <summary>
''' フォームから FirstCare のデータベースに触れるための入口
''' </summary>
Public Class Fc_Accessor
    Friend Property Ado As New FcAdoInstance
End Class
