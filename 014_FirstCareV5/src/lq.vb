''' <summary>一件ずつ渡して処理させる手続き（例：リストへの Add）。</summary>
Public Delegate Sub lq(Of T)(ByVal item As T)
