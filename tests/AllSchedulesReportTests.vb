' A report request a run shows, driven through frmMain as the user drives it.

Partial Public Class SalaryScheduleTests

    <Fact>
    Public Sub J35_ReportOfAllSchedulesSendsTheTotalScheduleCode()
        Click("SS")
        Dim f As frmSSNReport = Open(Of frmSSNReport)(m.tsmCreateReport)
        h.Ui(Sub()
                 f.qddSiblings.SelectedIndex = 0
                 ' Raising the committed-selection event, not just setting the index, makes the
                 ' form react as it does to a user's pick.
                 ProgramHarness.Raise(f.qddSiblings, "OnSelectionChangeCommitted", EventArgs.Empty)
                 f.qtbReportTitle.Text = "J35 ALL SCHEDULES"
             End Sub)
        ' Posted rather than run through Ui, so the message box the send shows can be taken next.
        h.Post(Sub() f.mnuOptionsSendReport.PerformClick())
        Assert.StartsWith("Report created: RPT", h.TakeMessage())
        Close(f)
        Dim report As String = File.ReadAllLines(Path.Combine(h.Store, "reports.txt")).Last()
        ' Expected record: title padded to 30, fiscal year, schedule code "00", two spaces.
        Assert.Contains("J35 ALL SCHEDULES".PadRight(30) & FY & "00" & "  ", report)
    End Sub

End Class
