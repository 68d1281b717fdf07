Imports FirstCareV5
Imports FCLib.mReflactionSample

''' <summary> 実施サービス「短期入所生活介護（特養・ユニット型・経過）」 </summary>
Public Class cデータ_事業者_特養
End Class
