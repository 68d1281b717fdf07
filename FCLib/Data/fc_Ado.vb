Namespace fc
  ''' <summary>The shared data objects: one for reading (Seq), one for updating (Upd), one for the caches.</summary>
  Partial Public Module fc

    Private mAdoObj_Seq As cAdo
    Private mAdoObj_Upd As cAdo
    Private mAdoObj_Cache As cAdo

    Public ReadOnly Property AdoObj_Seq As cAdo
      Get
        If mAdoObj_Seq Is Nothing Then mAdoObj_Seq = New cAdo(True)
        Return mAdoObj_Seq
      End Get
    End Property

    Public ReadOnly Property AdoObj_Upd As cAdo
      Get
        If mAdoObj_Upd Is Nothing Then mAdoObj_Upd = New cAdo(False)
        Return mAdoObj_Upd
      End Get
    End Property

    ''' <summary>Reads for the caches, apart from the screens' reads.</summary>
    Public ReadOnly Property __キャッシュ読込み専用_AdoObj As cAdo
      Get
        If mAdoObj_Cache Is Nothing Then mAdoObj_Cache = New cAdo(True)
        Return mAdoObj_Cache
      End Get
    End Property

    ''' <summary>Closes the shared objects so that the next use connects again (after the database changed).</summary>
    Public Sub _AdoObj_ReNew(ByVal isUpdOnly As Boolean)
      If mAdoObj_Upd IsNot Nothing Then mAdoObj_Upd.Close()
      mAdoObj_Upd = Nothing
      If isUpdOnly Then Exit Sub
      If mAdoObj_Seq IsNot Nothing Then mAdoObj_Seq.Close()
      If mAdoObj_Cache IsNot Nothing Then mAdoObj_Cache.Close()
      mAdoObj_Seq = Nothing
      mAdoObj_Cache = Nothing
    End Sub

    Public Sub _AdoObj_CloseAll()
      _AdoObj_ReNew(False)
    End Sub

  End Module
End Namespace
