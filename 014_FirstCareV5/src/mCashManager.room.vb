' Written from the callers of mCashManager.mRoom, mRoomDate, Get部屋情報 and Load部屋情報 (Run.vb, the room views), following the masters of mCashManager.frame.vb.
Imports FirstCareV5

Namespace Global.FCLib

    ''' <summary>
    ''' The rooms of the residential (居住) mode (M_登録情報_部屋). K_管理情報 holds no stamp for them: they
    ''' are read on the first look-up and again when the room registration screen opens or saves
    ''' (Load部屋情報 with isRefresh); mRoomDate is when they were read on this terminal.
    ''' </summary>
    Partial Public Module mCashManager

        ''' <summary>All rooms in コード order (read the first time it is asked for).</summary>
        Public ReadOnly Property mRoom() As cデータ_NewType_登録_部屋情報()
            Get
                If Not mIs部屋Loaded Then Load部屋情報(False, Date.MinValue)
                Return mRoomArray
            End Get
        End Property
        Private mRoomArray() As cデータ_NewType_登録_部屋情報 = {}
        Private mDicRoom As New Dictionary(Of String, cデータ_NewType_登録_部屋情報)
        Private mIs部屋Loaded As Boolean
        ''' <summary>when the rooms were last read on this terminal</summary>
        Public mRoomDate As Date

        ''' <summary>Reads M_登録情報_部屋 when asked to (isRefresh) or not read yet.</summary>
        Public Sub Load部屋情報(ByVal isRefresh As Boolean, ByVal since As DateTime)
            If Not isRefresh AndAlso mIs部屋Loaded Then Exit Sub
            Dim adoObj As cAdo = fc.__キャッシュ読込み専用_AdoObj
            Dim list As New List(Of cデータ_NewType_登録_部屋情報)
            Dim dic As New Dictionary(Of String, cデータ_NewType_登録_部屋情報)
            adoObj.GetRs_SelectAll(cデータ_NewType_登録_部屋情報.TBL_NAME, "", "[コード]")
            Do While Not adoObj.EOF
                Dim w As New cデータ_NewType_登録_部屋情報
                w.LoadData_Ado(adoObj)
                If w.コード IsNot Nothing AndAlso "" <> w.コード AndAlso Not dic.ContainsKey(w.コード) Then
                    w.表示用通番 = list.Count + 1
                    dic.Add(w.コード, w)
                    list.Add(w)
                End If
                adoObj.MoveNext()
            Loop
            mDicRoom = dic
            mRoomArray = list.ToArray()
            mIs部屋Loaded = True
            mRoomDate = Date.Now
        End Sub

        ''' <summary>
        ''' The room of a room code or of a reservation's FK_部屋コード (room code, "." and bed number);
        ''' an empty room when there is none.
        ''' </summary>
        Public Function Get部屋情報(ByVal iFK_部屋コード As String) As cデータ_NewType_登録_部屋情報
            If Not mIs部屋Loaded Then Load部屋情報(False, Date.MinValue)
            Dim v As cデータ_NewType_登録_部屋情報 = Nothing
            If iFK_部屋コード Is Nothing Then Return New cデータ_NewType_登録_部屋情報
            If mDicRoom.TryGetValue(iFK_部屋コード, v) Then Return v
            Dim i As Integer = InStrRev(iFK_部屋コード, ".")
            If 0 < i AndAlso mDicRoom.TryGetValue(Left(iFK_部屋コード, i - 1), v) Then Return v
            Return New cデータ_NewType_登録_部屋情報
        End Function

    End Module

End Namespace
