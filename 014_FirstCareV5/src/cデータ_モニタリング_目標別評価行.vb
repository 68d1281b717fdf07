''' <summary>
''' Holds one goal-evaluation row of a monitoring record and exposes print-ready values derived from
''' it. Construction hands the table name and item list to the base class, then passes the key and
''' identity fields to ModifyList. The sort-number property maps onto the evaluation detail number.
''' Text properties pass the issue, evaluation and findings through MakeSentence with different
''' numbers and join the pieces with CrLf. Code properties turn digits in the achievement and
''' next-step fields into "○" marks.
''' </summary>
Public Class cデータ_モニタリング_目標別評価行
    Inherits cデータ_基本
    Implements Iデータ_複数行入力クラス

    Public FK_計画_基準 As Integer
    Public 基本_詳細番号 As Integer
    Public 評価_詳細番号 As Integer
    Public FK_利用者 As String
    Public 姓名 As String

    Public 課題_見出し As String '「他者と関わる」「通院」「能力」「自律的」/要介護状態区分を追加
    Public 課題 As String       '課題内容追加
    Public 評価内容 As String
    Public 達成状況 As String
    Public 今後の対応 As String
    Public 所見 As String

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Sub New()
        Me.New(Nothing, "T_サービス計画_居宅_モニタリング評価_03評価詳細")
    End Sub

    ''' <summary>
    ''' Both constructors end here; the five key and identity fields go to ModifyList after the base
    ''' constructor runs.
    ''' </summary>
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList("FK_計画_基準")
        ModifyList("FK_利用者")
        ModifyList("姓名")
        ModifyList("基本_詳細番号")
        ModifyList("評価_詳細番号")
    End Sub

    ''' <summary>
    ''' Reads and writes 評価_詳細番号 directly, so setting the sort number changes the stored detail
    ''' number.
    ''' </summary>
    Public Property 表示用ソート番号 As Integer Implements Iデータ_複数行入力クラス.表示用ソート番号
        Get
            Return 評価_詳細番号
        End Get
        Set(value As Integer)
            評価_詳細番号 = value
        End Set
    End Property

    Public ReadOnly Property p_課題 As String
        Get
            Dim 内容 As String = 課題

            ' The heading is put on its own line ahead of the issue text: 課題_見出し "通院" and 課題 "X"
            ' give "通院" & CrLf & "X" before MakeSentence runs with 14. An empty heading leaves the
            ' text unchanged.
            If String.IsNullOrEmpty(課題_見出し) = False Then
                内容 = 内容.Insert(0, 課題_見出し & vbCrLf)
            End If

            ' Element 0 of the MakeSentence result is left out by starting the join at index 1.
            ' p_長期短期目標 and p_所見 do the same with 16 and 22.
            Return String.Join("" & vbCrLf & "", m印刷処理.MakeSentence(内容, 14), 1, m印刷処理.MakeSentence(内容, 14).Length - 1)
        End Get
    End Property

    Public ReadOnly Property p_長期短期目標 As String
        Get
            Return String.Join("" & vbCrLf & "", m印刷処理.MakeSentence(評価内容, 16), 1, m印刷処理.MakeSentence(評価内容, 16).Length - 1)
        End Get
    End Property

    Public ReadOnly Property p_所見 As String
        Get
            Return String.Join("" & vbCrLf & "", m印刷処理.MakeSentence(所見, 22), 1, m印刷処理.MakeSentence(所見, 22).Length - 1)
        End Get
    End Property


    Public ReadOnly Property p_達成状況_1 As String
        Get
            ' Tests for containment, so "25" marks _2 and _5, and a Nothing value marks none
            ' because InStr returns 0.
            Return IIf(InStr(達成状況, "1") > 0, "○", "")
        End Get
    End Property
    Public ReadOnly Property p_達成状況_2 As String
        Get
            Return IIf(InStr(達成状況, "2") > 0, "○", "")
        End Get
    End Property
    Public ReadOnly Property p_達成状況_3 As String
        Get
            Return IIf(InStr(達成状況, "3") > 0, "○", "")
        End Get
    End Property
    Public ReadOnly Property p_達成状況_4 As String
        Get
            Return IIf(InStr(達成状況, "4") > 0, "○", "")
        End Get
    End Property
    Public ReadOnly Property p_達成状況_5 As String
        Get
            Return IIf(InStr(達成状況, "5") > 0, "○", "")
        End Get
    End Property

    Public ReadOnly Property p_今後の対応_1 As String
        Get
            ' Codes 1 to 4 are checked the same way as the achievement codes, so several can be
            ' marked at once.
            Return IIf(InStr(今後の対応, "1") > 0, "○", "")
        End Get
    End Property
    Public ReadOnly Property p_今後の対応_2 As String
        Get
            Return IIf(InStr(今後の対応, "2") > 0, "○", "")
        End Get
    End Property
    Public ReadOnly Property p_今後の対応_3 As String
        Get
            Return IIf(InStr(今後の対応, "3") > 0, "○", "")
        End Get
    End Property
    Public ReadOnly Property p_今後の対応_4 As String
        Get
            Return IIf(InStr(今後の対応, "4") > 0, "○", "")
        End Get
    End Property

End Class
