' The gravest faults of the delete dialogs that a run shows, each through frmMain's Delete.

Imports TELTANORSystem.Databases.PERPAY

Partial Public Class SalaryScheduleTests

    <Fact>
    Public Sub J25_ASecondDeleteAfterARangeAsksForTheNextRangeNotTheSchedule()
        AddSchedule(FY, "26", "J25 NEXT RANGE", 1, 2)
        Click("SS")
        SelectRow("26-01")
        Dim d As frmDeleteSS = Open(Of frmDeleteSS)(m.tsmDelete)
        h.Ui(Sub() d.qddRange.SelectedIndex = 2)
        h.Post(Sub() d.tsbDelete.PerformClick())
        Assert.StartsWith("Delete Range 1" & vbCrLf & "from", Answer("OK"))
        Assert.Equal("Record Deleted", Answer("OK"))
        Assert.True(h.WaitFor(Function() d.qlRangeCount.Text = "1 Range for 26-01"))
        ' The range that moved into the deleted one's place stays selected after the refresh.
        h.Post(Sub() d.tsbDelete.PerformClick())
        Dim asked As String = Answer("Cancel")
        Close(d)
        Assert.StartsWith("Delete Range 2" & vbCrLf & "from", asked)
    End Sub

End Class
