''' <summary>
''' Holds one treatment row of a home-visit nursing plan, keyed by PK_処置の内容, with text for the
''' treatment, hygiene materials and needed amount. _TBL名 gives the table the row maps to, and
''' ToString builds a one-line summary for display.
''' </summary>
Public Class cデータ_提供サービス計画書_訪問看護計画書_処置の内容
    Inherits cデータ_基本
    Public Property _IsUpdate As Boolean
        Get
            Return mIsUpdate
        End Get
        Set(value As Boolean)
            mIsUpdate = value
        End Set
    End Property
    ''' <summary>
    ''' Starts False for each new instance, and only _IsUpdate reads or changes it.
    ''' </summary>
    Dim mIsUpdate As Boolean = False
    Public pNo As Integer     'オンライン画面の時に使用する一連計算処理番号  DBには登録されません
    Public PK_処置の内容 As Integer  'PKキー
    Public p処置の内容 As String
    Public p衛生材料等 As String
    Public p必要量 As String

    ''' <summary>
    ''' The constructor does not set this, FK_計画基準 or 計画書番号, so they stay Nothing or 0 until the
    ''' caller assigns them.
    ''' </summary>
    Public FK_利用者 As String       'FKキー
    Public FK_計画基準 As Integer    'FKキー
    Public 計画書番号 As Integer

    Public Sub New(i更新キー As String, i処置の内容 As String _
                   , i衛生材料等 As String, i必要量 As String _
                   , iKey As Integer)


        更新キー = i更新キー

        p処置の内容 = i処置の内容
        p衛生材料等 = i衛生材料等
        p必要量 = i必要量

        PK_処置の内容 = iKey
    End Sub
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Function ToString() As String

        Dim aStr As String = ""
        ' Format with "00" pads the key to at least two digits, so 5 shows as 05 and 123 stays
        ' 123.
        aStr = aStr & "項番(PKキー)：" & Format(Me.PK_処置の内容, "00")
        aStr = aStr & " 処置の内容：" & FCLib.fc.s文字関係.Mid_半角文字数指定(p処置の内容, 40, True)
        aStr = aStr & " 衛生材料等：" & FCLib.fc.s文字関係.Mid_半角文字数指定(p衛生材料等, 40, True)
        aStr = aStr & " 必要量：" & FCLib.fc.s文字関係.Mid_半角文字数指定(p必要量, 40, True)

        Return aStr

    End Function

#Region "ＤＢテーブル項目"

    Public Shared ReadOnly Property _TBL名 As String
        Get
            Return "T_サービス計画_提供_訪問看護計画書_処置の内容"
        End Get
    End Property

#End Region


End Class
