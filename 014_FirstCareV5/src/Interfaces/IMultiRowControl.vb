''' <summary>
''' One row control of a multi-row input panel (MultiRowControlsManager): it shows and stores one
''' data object and tells the manager when it is clicked, entered or edited.
''' </summary>
Public Interface IMultiRowControl
    Property GetDataClass As cデータ_基本
    Property RowID As Integer
    Property IsSelected As Boolean
    ReadOnly Property myControl As Control
    ReadOnly Property myPaintTargetControl As Control
    ReadOnly Property myPaintRaiseControls As Control()
    Sub Data2Screen()
    Sub Screen2Data()
    Event Click(ByVal sender As Object, ByVal e As EventArgs)
    Event TextChanged(ByVal sender As Object, ByVal e As EventArgs)
    Event Enter(ByVal sender As Object, ByVal e As EventArgs)
End Interface

''' <summary>
''' One row control of the H27 通所介護 evaluation panel: like IMultiRowControl, but the row is
''' shown for the evaluation column (SelectedRow) it belongs to.
''' </summary>
Public Interface IH27MultiRowControl
    Property GetDataClass As cデータ_基本
    Property RowID As Integer
    Property IsSelected As Boolean
    ReadOnly Property myControl As Control
    ReadOnly Property myPaintTargetControl As Control
    ReadOnly Property myPaintRaiseControls As Control()
    Sub Data2Screen(ByVal SelectedRow As Integer)
    Event Click(ByVal sender As Object, ByVal e As EventArgs)
    Event TextChanged(ByVal sender As Object, ByVal e As EventArgs)
    Event Enter(ByVal sender As Object, ByVal e As EventArgs)
End Interface
