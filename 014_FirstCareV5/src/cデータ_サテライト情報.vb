''' <summary>
''' Holds one row of the satellite table and keeps a shared in-memory list of rows that key lookups
''' and combo-box filling read from. When a new row is saved, SaveData_Ado takes the next key from
''' the table's current maximum, saves through the base class, then calls mCashManager to update
''' satellite information. The 表示用_ properties read and write the same fields as the plain members.
''' </summary>
Public Class cデータ_サテライト情報
    Inherits cデータ_基本
    Public PK_サテライト As Integer
    Public FK_事業所 As String
    Public 名称 As String
    Public サービス種類 As String
    Public 地域区分 As String
    Public 特別地域加算_算定値 As String

    Public ReadOnly Property display名称() As String
        Get
            Return 名称
        End Get
    End Property

    Public ReadOnly Property valuePK() As Integer
        Get
            Return PK_サテライト
        End Get
    End Property

    Public Property 表示用_名称 As String
        Get
            Return 名称
        End Get
        Set(ByVal value As String)
            名称 = value
        End Set
    End Property
    Public Property 表示用_地域区分 As String
        Get
            Return 地域区分
        End Get
        Set(ByVal value As String)
            地域区分 = value
        End Set
    End Property
    Public Property 表示用_特別地域加算_算定値 As String
        Get
            Return 特別地域加算_算定値
        End Get
        Set(ByVal value As String)
            特別地域加算_算定値 = value
        End Set
    End Property


    ' 現在のデータ(この行)クラスのインスタンスに対応する
    ' テーブル名のアクセサ(静的)
    Public Shared ReadOnly Property TBL_NAME As String
        Get
            Return "M_登録情報_サテライト情報"
        End Get
    End Property

    Public ReadOnly Property has特別地域加算 As Boolean
        Get
            ' The value is True only when the first character is "2", so "2" gives True and "1"
            ' gives False; Left returns an empty string for Nothing, so an unset value gives
            ' False.
            Return Left(Me.特別地域加算_算定値, 1) = "2"
        End Get
    End Property

    Public Property 編集用_削除フラグ As Boolean = False

    ''' <summary>
    ''' Shared by all instances; the setter swaps the whole list, so later lookups and combo fills
    ''' see whatever list was assigned last.
    ''' </summary>
    Private Shared _cacheList As New List(Of cデータ_サテライト情報)
    Public Shared Property cacheList() As List(Of cデータ_サテライト情報)
        Get
            Return _cacheList
        End Get
        Set(ByVal value As List(Of cデータ_サテライト情報))
            _cacheList = value
        End Set
    End Property

    Public Shared Function getSatelliteByPk(key As Integer) As cデータ_サテライト情報
        ' Returns the first row with that key, or Nothing when no row matches.
        Return cデータ_サテライト情報.cacheList.Where(Function(d) d.PK_サテライト = key).FirstOrDefault()
    End Function

    Public Shared Function getサテライト用名称(key As Integer) As String
        Dim st As cデータ_サテライト情報 = cデータ_サテライト情報.getSatelliteByPk(key)
        ' An unknown key gives String.Empty rather than Nothing, so callers can show the result
        ' directly.
        Return If(st IsNot Nothing, st.名称, String.Empty)
    End Function

    ' データ保持クラスのインスタンス自体のクラス
    ' データ保持クラスであるcデータ_***_基本(Of cデータ_***) 
    ' のジェネリクス指定型のインスタンスを返す。
    ' ※非推奨メソッド
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Overrides Function SaveData_Ado(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean
        ' The key is assigned before the base save so that the inserted row carries it.
        If (isNew) Then
            'PKの採番
            Me.PK_サテライト = getMaxNoPK(adoObj)
        End If
        ' If the save fails, the method returns False before the cache update runs.
        If Not MyBase.SaveData_Ado(adoObj, isNew) Then
            Return False
        End If

        ' キャッシュを更新する
        mCashManager.Update管理情報_サテライト情報(adoObj, True)
        Return True
    End Function

    Public Function getMaxNoPK(ByVal ado As FCLib.cAdo) As Integer
        ' The next key is the current maximum plus one, so a table whose highest key is 7 gives 8.
        ado.GetRs(String.Format("Select Max([PK_サテライト]) As [MaxNo] From [{0}]", TBL_NAME))
        If Not ado.EOF Then
            getMaxNoPK = FCLib.mAdo.Null2Int(ado.GetInt("MaxNo")) + 1
        Else
            getMaxNoPK = 1
        End If
    End Function

    Public Shared Sub makeItemsサテライト情報(cmb As ComboBox, fkJigyosyo As String, serviceNo As String)
        With cmb
            ' DataSource is cleared first because WinForms does not allow Items to be changed
            ' while the combo is data-bound.
            .DataSource = Nothing
            .Items.Clear()

            Dim satelliteList As List(Of cデータ_サテライト情報) = cデータ_サテライト情報.cacheList. _
                                Where(Function(d) d.FK_事業所 = fkJigyosyo And d.サービス種類 = serviceNo).ToList()

            If satelliteList.Count > 0 Then
                ' A blank first entry with Integer.MinValue as its value lets the user pick no
                ' satellite; it is added only when at least one row matched.
                satelliteList.Insert(0, New cデータ_サテライト情報 With {.PK_サテライト = Integer.MinValue, .名称 = String.Empty})

                .DataSource = satelliteList
                ' These strings must match the property names display名称 and valuePK exactly, or
                ' the binding fails.
                .DisplayMember = "display名称"
                .ValueMember = "valuePK"
            End If

            ' The combo is disabled only when nothing matched; when rows are bound, the blank
            ' entry makes the count at least two.
            .Enabled = (.Items.Count > 0)
        End With
    End Sub
End Class
