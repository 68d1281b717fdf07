' Holds one record of the table named by TBL名, exposing its two amounts as text so that an empty
' value and Integer.MinValue stand for each other. It also checks whether either amount is set,
' computes the next primary key from the table's maximum, and makes member-wise copies.
Imports FCLib

Public Class c医療_請求_公費負担額調整DBデータ
  Inherits cデータ_基本
  Implements ICloneable

  Public ログ更新情報         As String ' 保存時に項目が設定されている
  Public PK_医療_公費負担額   As Integer
  Public FK_利用者            As String
  Public FK_メイン            As String
  Public 対象年月             As Integer
  Public 保険種別             As String
  Public 記号番号             As String
  Public 保険者番号           As String
  Public 公費1負担者番号      As String
  Public 公費1受給者番号      As String
  Public 公費2負担者番号      As String
  Public 公費2受給者番号      As String
  Public 公費1負担額          As Integer  '実績管理票での入力項目
  Public 公費2負担額          As Integer  '実績管理票での入力項目

  Public ReadOnly Property p保険種別() As String
    Get
      Return 保険種別
    End Get
  End Property

  Public ReadOnly Property p記号番号() As String
    Get
      Return 記号番号
    End Get
  End Property

  Public ReadOnly Property p保険者番号() As String
    Get
      Return 保険者番号
    End Get
  End Property

  ''' <summary>
  ''' An empty or null value stores Integer.MinValue, which the getter returns as ""; non-numeric
  ''' text such as "abc" makes Integer.Parse throw.
  ''' </summary>
  Public Property p公費1負担額() As String
    Get
      If 公費1負担額 = Integer.MinValue Then
        Return String.Empty
      Else
        Return Convert.ToString(公費1負担額)
      End If
    End Get
    Set(ByVal value As String)
      If String.IsNullOrEmpty(value) Then
        公費1負担額 = Integer.MinValue
      Else
        公費1負担額 = Integer.Parse(value)
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same empty-to-MinValue mapping as p公費1負担額, applied to the second amount.
  ''' </summary>
  Public Property p公費2負担額() As String
    Get
      If 公費2負担額 = Integer.MinValue Then
        Return String.Empty
      Else
        Return Convert.ToString(公費2負担額)
      End If
    End Get
    Set(ByVal value As String)
      If String.IsNullOrEmpty(value) Then
        公費2負担額 = Integer.MinValue
      Else
        公費2負担額 = Integer.Parse(value)
      End If
    End Set
  End Property

  Public ReadOnly Property is公費負担額設定有り() As Boolean
    Get
      ' True when mAdo.isNullInt does not report both amounts as null; And evaluates both calls.
      Return Not (mAdo.isNullInt(公費1負担額) And mAdo.isNullInt(公費2負担額))
    End Get
  End Property

  Public Property p公費1計算結果 As Integer
  Public Property p公費2計算結果 As Integer

  Public Shared Function TBL名() As String
    Return "T_実績管理_医療_公費負担額"
  End Function

  Public Overrides Function GetDataClassType() As Type
    Return Me.GetType
  End Function

  ''' <summary>
  ''' Returns 1 when the query yields no row; otherwise Null2Int of the maximum plus one, so a
  ''' maximum of 41 gives 42.
  ''' </summary>
  Public Function getMaxNoPK_医療_公費負担額(ByVal ado As cAdo) As Integer
    ado.GetRs(String.Format("Select Max([PK_医療_公費負担額]) As [MaxNo] From [{0}]", TBL名()))
    If ado.EOF Then
      Return 1
    End If

    Return mAdo.Null2Int(ado.GetInt("MaxNo")) + 1
  End Function

  Public Function Clone() As System.Object Implements System.ICloneable.Clone
    ' Copies every field, including the backing fields of the two calculation-result properties.
    Return Me.MemberwiseClone
  End Function

End Class
