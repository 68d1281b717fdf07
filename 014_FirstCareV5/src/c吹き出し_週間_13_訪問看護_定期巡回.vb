''' <summary>
''' Weekly form of the monthly regular-visit nursing balloon, built without a date list.
''' </summary>
Public Class c吹き出し_週間_13_訪問看護_定期巡回
    Inherits c吹き出し_月間_13_訪問看護_定期巡回

    Public Sub New(ByVal i介護保険_13訪問看護_定期巡回 As c介護保険_13訪問看護_定期巡回, ByRef riyosyaInf As c請求_利用者情報)
        MyBase.New(i介護保険_13訪問看護_定期巡回, riyosyaInf, Nothing)

        データ_週間or月間 = FCLib.en.吹き出し_週間or月間.week
    End Sub
End Class
