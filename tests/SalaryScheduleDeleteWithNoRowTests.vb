' Delete from the main window while no schedule row is selected (an empty list, or no current row): the delete
' dialog opens with no schedule chosen.

Partial Public Class SalaryScheduleTests

    <Fact>
    Public Sub J25_DeleteWithNoRowSelectedOpensTheDialogWithNoScheduleChosen()
        Click("SS")
        h.Ui(Sub() m.qgrdMasterFileData.CurrentCell = Nothing)
        Dim d As frmDeleteSS = Open(Of frmDeleteSS)(m.tsmDelete)
        Assert.Equal(-1, h.Ui(Function() d.qddScheduleModel.SelectedIndex))
        Close(d)

        Click("SSN")
        h.Ui(Sub() m.qgrdMasterFileData.CurrentCell = Nothing)
        Dim n As frmDeleteSSN = Open(Of frmDeleteSSN)(m.tsmDelete)
        Assert.Equal(-1, h.Ui(Function() n.qddScheduleModel.SelectedIndex))
        Close(n)
    End Sub

End Class
