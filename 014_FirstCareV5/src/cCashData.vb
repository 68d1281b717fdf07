Option Strict On
Imports FCLib

''' <summary>
''' SingletonのListに保持するデータの基本構造。利用者のデータにしているが、システムデータにも使える。
''' </summary>
''' <remarks>
''' 格納を条件に関係なく全てにして、72時間0件で消す。負担上、0件なら消す方向でし、また属性によってはForceで連続する条件削除もある。
''' </remarks>
Public MustInherit Class cCashData
    ''' <summary>
    ''' cCashList reads this without a Nothing check, for example for 最終更新日 in Get最新更新日, so
    ''' every cached entry must carry data.
    ''' </summary>
    Public mData As cデータ_基本

    ''' <summary>
    ''' キーには、検索Keyを使用。キーに一貫性があれば、Dicで重複しない。
    ''' </summary>
    ''' <remarks></remarks>
    Public MustOverride ReadOnly Property Key As String

    ''' <summary>
    ''' マウス動作、色条件の条件分岐、を確認した上で、共通もあるので実行時の結果。
    ''' Sort_固有
    ''' </summary>
    ''' <remarks></remarks>
    Public MustOverride ReadOnly Property SortKey_固有 As String

    ''' <summary>
    ''' Sort_フリガナ
    ''' </summary>
    ''' <remarks></remarks>
    Public MustOverride ReadOnly Property SortKey_フリガナ As String

End Class
