' Declares the public fields of the visiting-nursing instruction sheet that the print routines
' read directly. They hold the disease names, the special-sheet texts prefixed 特別_, the
' psychiatric-sheet texts prefixed 精神_, and seven 有無 flags for the psychiatric 留意事項 items.
Imports FCLib.fc

Partial Public Class cデータ_提供サービス計画書_訪問看護指示書
    Inherits cデータ_基本
    Implements Iデータ_提供サービス計画_訪問看護指示書以降
#Region "メンバー変数"
    '共通
    Public 計画書番号 As Integer

    ''' <summary>
    ''' Shown with kd.計画書番号 in the message raised when the drug table has too many rows.
    ''' </summary>
    Public 指示書番号 As Integer
    '基本のデータについてはcデータ_基本に定義
    'データのままでいいものはイテレートとかせずデータのまま。


#Region "変数定義_現在の状況"
    ''' <summary>
    ''' The psychiatric sheet pads names 1 to 3 into 13-character slots; 主たる傷病名他 prints on its own
    ''' line after them.
    ''' </summary>
    Public 主たる傷病名１ As String
    Public 主たる傷病名２ As String
    Public 主たる傷病名３ As String
    Public 主たる傷病名他 As String

    Public 緊急時の連絡先 As String '訪問看護指示用
    Public 不在時の対応法 As String '訪問看護指示用
    Public 特記すべき留意事項 As String '訪問看護指示用
#End Region

#Region "変数定義_留意事項及び指示事項"
    ''' <summary>
    ''' The special sheet wraps these at 55 characters; the last three get a computed value from 1
    ''' to 5 as the third argument.
    ''' </summary>
    Public 特別_病状主訴 As String
    Public 特別_留意事項及び指示事項 As String
    Public 特別_点滴注射指示内容 As String
    Public 特別_緊急時の連絡先 As String


    Public 精神_病状_中黒_治療状態 As String


    Public 精神_病名告知 As String

    Public 精神_病識 As String

    Public 精神_治療の目標 As String
    Public 精神_留意事項_生活習慣 As String
    Public 精神_留意事項_生活技術 As String
    Public 精神_留意事項_対人関係 As String
    Public 精神_留意事項_社会資源 As String
    Public 精神_留意事項_薬物療法 As String
    Public 精神_留意事項_身体合併症 As String
    Public 精神_留意事項_その他 As String

    Public 精神_緊急時の連絡先 As String
    Public 精神_不在時の対応法 As String
    Public 精神_特記すべき留意事項 As String

    Public 精神_短時間訪問の必要性 As String
    Public 精神_複数回訪問の必要性 As String

    Public 精神_主治医との情報交換の手段 As String
#End Region

#Region "変数定義_左端のブロック"
    ''' <summary>
    ''' Flag n is passed alongside 精神_留意事項 item n when the seven numbered items are printed.
    ''' </summary>
    Public 留意事項1_有無 As Boolean
    Public 留意事項2_有無 As Boolean
    Public 留意事項3_有無 As Boolean
    Public 留意事項4_有無 As Boolean
    Public 留意事項5_有無 As Boolean
    Public 留意事項6_有無 As Boolean
    Public 留意事項7_有無 As Boolean
#End Region

    '画面上で印刷位置を定義
    '印刷位置の定義後、空白行を入れるなど設定した後に印刷する


#End Region

End Class
