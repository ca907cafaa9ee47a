' The work calendar: the work-calendar report (J29) from frmMain, and the mass-change settings (J66) saved
' on the server and applied again. frmWCMF itself hosts the WPF calendar, which Mono cannot load, so J66 drives
' frmMassChange as frmWCMF's Mass Change menu does (mnuMassChange_Click, ProcessMassChange).

<Collection("Program")>
Partial Public Class WorkCalendarTests

    Private ReadOnly h As ProgramHarness
    Private ReadOnly m As frmMain

    Public Sub New(harness As ProgramHarness)
        h = harness
        m = harness.Main
    End Sub

    <Fact>
    Public Sub J29_WorkCalendarReportSendsTheFormsParameters()
        h.Ui(Sub()
                 ' Picks the leaf node whose trimmed tag is "WC" (First throws if there is none),
                 ' and raising OnNodeMouseClick on it selects that masterfile as a user's click
                 ' would, so Create Report opens frmRptWC.
                 Dim node As TreeNode = AllNodes(m.tvMasterfiles.Nodes).First(Function(n) n.Nodes.Count = 0 AndAlso CStr(n.Tag).Trim = "WC")
                 ProgramHarness.Raise(m.tvMasterfiles, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0))
             End Sub)
        ' Post does not wait for the click to finish, so the report form it opens can then be
        ' fetched with OpenForm.
        h.Post(Sub() m.tsmCreateReport.PerformClick())
        Dim report As frmRptWC = h.OpenForm(Of frmRptWC)()
        h.Ui(Sub()
                 report.txtReportTitle.Text = "CALENDARS OF THE YEAR"
                 report.txtWorkCal1.Text = "12"
                 report.txtWorkCal3.Text = "7"
             End Sub)
        h.Post(Sub() report.tsbProcess.PerformClick())
        Assert.StartsWith("Report created: RPT", h.TakeMessage())
        h.Ui(Sub() report.Close())
        ' The last line of reports.txt is the request just sent by Process.
        Dim sent As String = File.ReadAllLines(Path.Combine(h.Store, "reports.txt")).Last()
        Assert.Contains(vbTab & "HRE.HRXSUB.GENERAL 04.01" & vbTab, sent)
        ' The title is padded to 30 characters, then the user year, and the calendar entries 12
        ' and 7 are sent as four-digit zero-padded numbers, 0012 and 0007.
        Assert.Contains("pp0035st.!pjsch.!pact         " & "CALENDARS OF THE YEAR".PadRight(30) & TELTANORClass.UserYear &
                        "0012" & Space(4) & "0007" & Space(28), sent)
    End Sub

    <Fact>
    Public Sub J66_MassChangeSettingsAreSavedOnTheServerAndAppliedAgain()
        ' The month 9 and year 2026 given here reappear as Month = '9' AND Year = '2026' in the
        ' applied filter below.
        Dim dialog As frmMassChange = h.Ui(Function() New frmMassChange(9, 2026))
        Dim shown As Boolean = False
        ' Shown marks the end of Load, so the test waits for it before touching the controls;
        ' ShowDialog is posted because it blocks until the dialog closes.
        AddHandler dialog.Shown, Sub() shown = True
        ' Its Load reads the saved settings from the server first.
        h.Post(Sub() dialog.ShowDialog())
        Assert.True(h.WaitFor(Function() shown))
        h.Ui(Sub()
                 dialog.btnPH.Checked = True
                 dialog.chkMon.Checked = True
                 dialog.chkFri.Checked = True
                 dialog.rbnCurrentMonth.Checked = True
             End Sub)
        h.Post(Sub() dialog.btnSaveSettings.PerformClick())
        Dim prompt As txtSettingsName = h.OpenForm(Of txtSettingsName)()
        h.Ui(Sub()
                 prompt.txtName.Text = "FALL HOLIDAYS"
                 prompt.btnOK.PerformClick()
             End Sub)
        ' The name appears in cboSettings only after the save returns.
        Assert.True(h.WaitFor(Function() dialog.cboSettings.Items.Contains("FALL HOLIDAYS")))
        h.Ui(Sub() dialog.Close())
        Assert.Contains(File.ReadAllLines(Path.Combine(h.Store, "blobs.txt")), Function(l) l.Contains("$DistrictWCMCODI01") AndAlso l.Contains("WCMASSCHANGE"))

        ' Read back from the server, then applied from the "FALL HOLIDAYS (Apply)" item as ProcessMassChange does.
        Dim applied As String = h.Ui(Function()
                                         ' Reloading from the server first means the new dialog's
                                         ' fields come from the stored settings, not from the
                                         ' first dialog.
                                         SaveMassSettings.LoadSettings()
                                         Dim result As String = Nothing
                                         Dim again As New frmMassChange(9, 2026)
                                         ' The handler records the code and filter as "code|sql";
                                         ' the checked Monday and Friday become DayOfWeek IN
                                         ' ('Monday','Friday'), and btnPH is expected to give code
                                         ' H.
                                         AddHandler again.ApplyDataInvolked, Sub(sql, code) result = code & "|" & sql
                                         again.LoadFieldsFromSettings("FALL HOLIDAYS")
                                         again.ApplyData()
                                         again.Dispose()
                                         Return result
                                     End Function)
        Assert.Equal("H|DayOfWeek IN ('Monday','Friday') AND Month = '9' AND Year = '2026'", applied)
    End Sub

    Private Shared Function AllNodes(nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        ' Flattens the tree depth-first, each node before its children.
        Return nodes.Cast(Of TreeNode)().SelectMany(Function(n) {n}.Concat(AllNodes(n.Nodes)))
    End Function

End Class
