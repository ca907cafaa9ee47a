' A DAPN position added with its FTE multiplier switched on keeps the switch (J59), and
' a deduction schedule stores each payroll line once when its grid has more lines than one record holds (J73).

Partial Public Class PositionTests

    <Fact>
    Public Sub J59_AnAddedPositionKeepsItsFteMultiplierSwitch()
        ' The add, the read-back and the delete all run inside the InYear call for NextFY.
        InYear("DAPN", NextFY,
               Sub()
                   Dim f As frmDAPNMF = Open(Of frmDAPNMF)(m.tsmAddNewDownloadDefinition)
                   ' Fields are filled only once the form is visible and the position box is
                   ' editable.
                   Assert.True(h.WaitFor(Function() f.Visible AndAlso f.txtPosition.Editable, 30))
                   FillPosition(f, "MULTIPLIED TEACHER", "MULTI")
                   h.Ui(Sub()
                            f.txtPosition.Text = "000750"
                            f.chkMultiplierEnabled.Checked = True
                            f.txtFTEMultiplier.Text = "1.5"
                            Pick(f.cboStatus, "O - Open Position")
                            EnterAccount(f.grdMain, 0, "100.00", "01-0000-1100")
                        End Sub)
                   ' The save is posted and not run through Ui, so the message box it raises can
                   ' be read and dismissed by Answer.
                   h.Post(Sub() f.tsbSaveandStay.PerformClick())
                   Assert.Equal("Position 000750 Added", Answer("OK"))
                   h.WaitFor(Function() f.Cursor <> Cursors.WaitCursor)
                   ' Read back: Inspect, then the position picked again.
                   h.Ui(Sub() f.tsbInspect.PerformClick())
                   h.Ui(Sub() Pick(f.cboSelectPosition, "000750"))
                   h.WaitFor(Function() f.Cursor <> Cursors.WaitCursor)
                   ' Position, check box and label are joined with "|" so that one assert shows
                   ' all three; the switch must survive both in the box and in the label.
                   Assert.Equal("000750|True|FTE Multiplier Enabled: Yes", h.Ui(Function() f.txtPosition.Text & "|" & f.chkMultiplierEnabled.Checked.ToString() & "|" & f.lblEmpListMultiEnabled.Text.Trim))
                   ' The delete and its two answered messages leave no position 000750 behind for
                   ' later runs.
                   h.Post(Sub() f.tsbDelete.PerformClick())
                   Assert.Equal("Are you sure you want to delete this Position?", Answer("OK"))
                   Assert.Equal("Position 000750 was deleted.", Answer("OK"))
                   CloseForm(f)
               End Sub)
    End Sub

End Class

Partial Public Class ComplexFileTests

    <Fact>
    Public Sub J73_APayrollLineIsSavedOnceWhenTheGridHasMoreLinesThanARecord()
        ' The PYN record keyed by year and "73" is the payroll that the grid's first line names.
        AddRecord("PYN", TELTANORClass.UserYear & "73", TELTANORClass.UserYear & "0073")
        CloseLeftForms()
        Click("DS")
        Dim f As frmDSMF = Open(Of frmDSMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        ' Fourteen lines (two records of 13), the first with payroll 73, the others left blank.
        h.Ui(Sub()
                 f.txtFiscalYear.Text = TELTANORClass.UserYear : f.txtDeductionSchedule.Text = "77" : f.txtName.Text = "FOURTEEN LINES"
                 For i As Integer = 1 To 14
                     ' The click is raised fourteen times, one more than the 13 lines one record
                     ' holds, so the schedule is saved as two records.
                     ProgramHarness.Raise(f.qcmdAddLine, "OnClick", EventArgs.Empty)
                 Next
                 f.qgrdDedSchedule.Item(0, 0).Value = "73"
             End Sub)
        Assert.Equal(14, h.Ui(Function() f.qgrdDedSchedule.RowCount))
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Close(f)
        ' The stored schedule: its two records of 13 lines hold payroll 73 once.
        Dim stored() As String = File.ReadAllLines(Path.Combine(h.Store, "mf", "DS.txt")).Select(Function(l) l.Split(ControlChars.Tab)).Single(Function(p) p(2) = "00" & TELTANORClass.UserYear & "7701")
        Dim size As Integer = TELTANORSystem.Databases.PERPAY.M_DED_SCHEDULE.GetSize("QDBN")
        ' Field 8 holds the records back to back, so the chunk count is rounded up; for example, a
        ' length of 150 with a size of 100 gives two chunks, and the second is padded to 100 so it
        ' still decodes.
        Dim payrolls() As String = Enumerable.Range(0, CInt(Math.Ceiling(stored(8).Length / size))) _
            .Select(Function(i) TELTANORSystem.Databases.PERPAY.M_DED_SCHEDULE.FromString(stored(8).Substring(i * size).PadRight(size).Substring(0, size), "QDBN")) _
            .SelectMany(Function(r) r.MdsPayroll).Where(Function(x) x IsNot Nothing AndAlso x.Trim <> "").ToArray()
        ' "73" must appear once across both records, not repeated in the second.
        Assert.Equal({"73"}, payrolls)
        ' The PYN record is deleted so later tests start without it.
        h.Ui(Function() GlobalServerCalls.CallForMasterfileRecord(New GlobalServerCalls.RecordCall With {
            .MFID = "PYN", .District = "01", .FY = "", .MFKey = TELTANORClass.UserYear & "73"}, GlobalServerCalls.MFOption.MF_OPTION_DELETE))
    End Sub

End Class
