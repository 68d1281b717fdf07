' Short-term variant of the shared small-scale multifunction insurance info. It reads its info
' object from a short-term monthly schedule and sets the service kind to short-term before handing
' over to the shared base code for writing or propagation.
Option Strict On
Option Explicit On

Public Class c介護保険_79看護小規模多機能_短期利用
    Inherits c介護保険_73_75_77_共通

    Public Overrides Function f_Getサービス種類別介護情報インスタンス_スケジュールデータから(ByVal iスケジュール_データ As c請求_基本) As c介護保険_00基本

        Dim i月間スケジュール As c月間スケジュール79_看護小規模多機能_短期利用
        ' CType throws InvalidCastException if the schedule is not a short-term monthly schedule.
        i月間スケジュール = CType(iスケジュール_データ, c月間スケジュール79_看護小規模多機能_短期利用)


        Return i月間スケジュール._s介護保険情報_79看護小規模多機能_短期利用

    End Function
    Public Overrides Sub s_Set介護保険情報To月間スケジュール等(ByVal io月間スケジュール As c月間DB_データ)
        ' Set before the base write, so the schedule receives the short-term kind whatever value
        ' was loaded.
        MyBase.dbサービス種別 = en.enumToString(en.小規模多機能サービス種別.短期利用, True)

        MyBase.s_Set介護保険情報To月間スケジュール等(io月間スケジュール)

    End Sub
    Public Overrides Sub s_do吹き出しClose後に他の月間と週間全スケジュールにも反映(ByVal i元となるスケジュール As c請求_基本,
                                                                                    ByVal io週間スケジュール_リスト As System.Collections.Generic.List(Of c週間DB_データ),
                                                                                    ByVal io月間スケジュール_リスト As System.Collections.Generic.List(Of c月間DB_データ), ByVal i要介護度List() As String,
                                                                                    ByVal i月単位情報 As c請求_月単位情報, ByVal i日割List() As String)
        Dim i介護保険 As c介護保険_73_75_77_共通
        ' The kind is changed on the source schedule's own info object, not on Me, before the base
        ' propagation runs.
        i介護保険 = CType(Me.f_Getサービス種類別介護情報インスタンス_スケジュールデータから(i元となるスケジュール), c介護保険_73_75_77_共通)
        ' Changes the source's info to the short-term kind before propagation.
        i介護保険.dbサービス種別 = en.enumToString(en.小規模多機能サービス種別.短期利用, True)

        MyBase.s_do吹き出しClose後に他の月間と週間全スケジュールにも反映(i元となるスケジュール, io週間スケジュール_リスト, io月間スケジュール_リスト, i要介護度List, i月単位情報, i日割List)

    End Sub

End Class
