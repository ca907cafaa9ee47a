' Complex masterfiles, pay files (jobs J69-J72): pay schedules with their import, pay names with the pay-code
' picker, payroll edit rules. Driven from frmMain as the user drives them; each test works on codes of its own.

Partial Public Class ComplexFileTests

    ''' <summary>The list as "code|name" from the given columns (the pay files show the fiscal year first).</summary>
    Private Function PayRows(codeColumn As Integer, nameCol As Integer) As String()
        Return h.Ui(Function() m.qgrdMasterFileData.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow AndAlso CStr(r.Cells(codeColumn).Value) <> "") _
                                .Select(Function(r) CStr(r.Cells(codeColumn).Value).Trim() & "|" & CStr(r.Cells(nameCol).Value).Trim()).ToArray())
    End Function

    Private Sub SelectPayRow(codeColumn As Integer, code As String)
        h.Ui(Sub() m.qgrdMasterFileData.CurrentCell = m.qgrdMasterFileData.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(codeColumn).Value).Trim() = code).Cells(0))
    End Sub

    ''' <summary>Job of a pay file whose list shows the fiscal year, the code, then the name: two adds (fill sets the
    ''' code and a value the list or form shows), the list, a change, First/Next/Last/Previous, a delete, the own check.</summary>
    Private Sub PayJob(Of T As Form)(mfid As String, code1 As String, code2 As String, fill As Action(Of T, String, String),
                                     codeOf As Func(Of T, String), valueOf As Func(Of T, String), values As String(), emptyCodeMessage As String,
                                     Optional nameCol As Integer = 2)
        CloseLeftForms()
        Click(mfid)
        For Each add In {code1, code2}
            Dim f As T = Open(Of T)(m.tsmAddNewDownloadDefinitionNoPreload)
            h.Ui(Sub() fill(f, add, If(add = code1, values(0), values(1))))
            Assert.Equal("Add complete.", Press(f, "tsbSave"))
            Close(f)
        Next
        Click(mfid)
        Dim shown As String() = PayRows(1, nameCol)
        Assert.Contains(shown, Function(r) r.StartsWith(code1 & "|"))
        Assert.Contains(shown, Function(r) r.StartsWith(code2 & "|"))
        ' Inspect and change the first.
        SelectPayRow(1, code1)
        Dim g As T = Open(Of T)(m.tsmChange)
        Assert.Equal(code1, h.Ui(Function() codeOf(g)))
        Assert.Equal(values(0), h.Ui(Function() valueOf(g)))
        h.Ui(Sub() fill(g, code1, values(2)))
        Assert.Equal("Update complete.", Press(g, "tsbSave"))
        Close(g)
        Click(mfid)
        SelectPayRow(1, code1)
        g = Open(Of T)(m.tsmChange)
        Assert.Equal(values(2), h.Ui(Function() valueOf(g)))
        ' Move through frmMain's list.
        Dim all As String() = PayRows(1, nameCol)
        Press(g, "tsbLast")
        Assert.Equal(all.Last().Split("|"c)(0), h.Ui(Function() codeOf(g)))
        Press(g, "tsbFirst")
        Assert.Equal(all.First().Split("|"c)(0), h.Ui(Function() codeOf(g)))
        Press(g, "tsbNext")
        Assert.Equal(all(1).Split("|"c)(0), h.Ui(Function() codeOf(g)))
        Press(g, "tsbPrevious")
        Assert.Equal(all(0).Split("|"c)(0), h.Ui(Function() codeOf(g)))
        Close(g)
        ' Delete the second.
        Click(mfid)
        SelectPayRow(1, code2)
        g = Open(Of T)(m.tsmChange)
        Assert.Equal(code2, h.Ui(Function() codeOf(g)))
        Assert.Equal("Delete complete.", Press(g, "tsbDelete"))
        Close(g)
        Click(mfid)
        Assert.DoesNotContain(PayRows(1, nameCol), Function(r) r.StartsWith(code2 & "|"))
        ' The form's own check.
        g = Open(Of T)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub() fill(g, "", values(0)))
        Assert.Equal(emptyCodeMessage, Press(g, "tsbSave"))
        Close(g)
    End Sub

    ''' <summary>A pay schedule with one payroll line (payroll, deferral, start, end, paid, days) when it has none, and the
    ''' expected pay period when one is given.</summary>
    Private Shared Sub FillSchedule(f As frmPSMF, code As String, name As String, payroll As String, Optional period As String = "")
        f.txtFY.Text = TELTANORClass.UserYear
        f.txtPaySchedule.Text = code
        f.txtName.Text = name
        f.rbRegular.Checked = True
        If period <> "" Then Pick(f.qcmbExpectedPayPeriod, period)
        If code <> "" AndAlso f.qgrdPayrolls.RowCount = 0 Then
            f.qcmdAddLine.PerformClick()
            Dim cells = f.qgrdPayrolls.Rows(0).Cells
            cells(0).Value = payroll : cells(1).Value = "N"
            cells(2).Value = "07/01/2025" : cells(3).Value = "07/31/2025" : cells(4).Value = "07/31/2025" : cells(5).Value = "22"
        End If
    End Sub

    <Fact>
    Public Sub J69_PaySchedules()
        ' The expected pay periods are the STRS earnings periods on file (HRMFMNT 12.32).
        AddRecord("SCEP", "J69E", "EPJ69E" & "J69 MONTHLY PERIOD".PadRight(30) & "J69     N 00000000    00000000")
        PayJob(Of frmPSMF)("PS", "J69A", "J69B", Sub(f, code, name) FillSchedule(f, code, name, "01", If(code = "", "", "J69E")),
            Function(f) f.txtPaySchedule.Text.Trim, Function(f) f.txtName.Text.Trim, {"FIRST J69", "SECOND J69", "CHANGED J69"},
            "Pay Schedule Code is required")
        Click("PS")
        SelectPayRow(1, "J69A")
        Dim g As frmPSMF = Open(Of frmPSMF)(m.tsmInspect)
        Assert.Equal("J69E|01", h.Ui(Function() CStr(g.qcmbExpectedPayPeriod.SelectedValue) & "|" & CStr(g.qgrdPayrolls.Rows(0).Cells(0).Value)))
        Close(g)
        ' Advance Dates moves a line a year on; a paid date that falls on a weekend moves back to the Friday.
        g = Open(Of frmPSMF)(m.tsmChange)
        h.Ui(Sub()
                 g.qgrdPayrolls.Rows(0).Cells(4).Value = "08/01/2025"
                 g.mnuAdvanceDates.PerformClick()
             End Sub)
        Assert.Equal({#7/1/2026#, #7/31/2026#}, h.Ui(Function() {2, 4}.Select(Function(c) CDate(g.qgrdPayrolls.Rows(0).Cells(c).Value)).ToArray()))
        Close(g)
    End Sub

    ''' <summary>PS, Add New No Preload, filled by FillSchedule (one payroll line), not saved.</summary>
    Private Function NewPaySchedule(code As String, name As String, Optional payroll As String = "01") As frmPSMF
        Click("PS")
        Dim f As frmPSMF = Open(Of frmPSMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub() FillSchedule(f, code, name, payroll))
        Return f
    End Function

    Private Sub AddSchedule(code As String, payroll As String)
        Dim f As frmPSMF = NewPaySchedule(code, "SCHEDULE " & code, payroll)
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Close(f)
    End Sub

    <Fact>
    Public Sub J70_ImportPayScheduleLines()
        AddSchedule("J70A", "01")
        AddSchedule("J70B", "02")
        Click("PS")
        SelectPayRow(1, "J70B")
        Dim f As frmPSMF = Open(Of frmPSMF)(m.tsmChange)
        ' Import: pick the other schedule, load its lines and put them on top of this one's.
        h.Post(Sub() f.tsbImport.PerformClick())
        Dim import As frmPSImport = h.OpenForm(Of frmPSImport)()
        Assert.NotNull(import)
        h.Ui(Sub()
                 import.qcmbPaySchedules.SelectedValue = "J70A"
                 import.qcmdLoad.PerformClick()
             End Sub)
        Assert.Equal("01", h.Ui(Function() CStr(import.qgrdPayrolls.Rows(0).Cells(1).Value)))
        h.Ui(Sub()
                 import.qcmbInsertLocation.SelectedValue = "T"
                 import.tsbSave.PerformClick()
             End Sub)
        Assert.True(h.WaitFor(Function() Not import.Visible, 10))
        Assert.Equal({"01", "02"}, h.Ui(Function() f.qgrdPayrolls.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToArray()))
        Assert.Equal("Update complete.", Press(f, "tsbSave"))
        Close(f)
        ' Both lines are kept.
        Click("PS")
        SelectPayRow(1, "J70B")
        f = Open(Of frmPSMF)(m.tsmInspect)
        Assert.Equal({"01", "02"}, h.Ui(Function() f.qgrdPayrolls.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToArray()))
        Close(f)
    End Sub

    ''' <summary>A payroll edit rule: a W4 rule with a "Q" line and an "I" line on fields the server lists (HRMFMNT 15.01).</summary>
    Private Shared Sub FillRule(f As frmPEMF, code As String, name As String)
        f.txtRuleID.Text = code : f.txtName.Text = name : f.rbSoft.Checked = True
        If code = "" Then Return
        If f.qgrdPayrollEditRules.RowCount = 0 Then
            f.qcmdAddLine.PerformClick() : f.qcmdAddLine.PerformClick()
        End If
        ' (Set again on a loaded rule: under Mono the grid's combo editor of the current cell blanks its field.)
        f.qgrdPayrollEditRules.Rows(0).SetValues("FSTS", "Q", "", "S", "", "", "", "", "")
        f.qgrdPayrollEditRules.Rows(1).SetValues("ALLW", "I", "", "1", "5", "", "", "", "")
    End Sub

    <Fact>
    Public Sub J72_PayrollEditRules()
        Job(Of frmPEMF)("PEG", "J72A", "J72B", AddressOf FillRule, Function(f) f.txtRuleID.Text.Trim, Function(f) f.txtName.Text.Trim, "Rule ID is required")
        ' The condition lines are kept.
        Click("PEG")
        SelectRow("J72A")
        Dim g As frmPEMF = Open(Of frmPEMF)(m.tsmInspect)
        Assert.Equal("ALLW|I|1|5", h.Ui(Function() String.Join("|", {0, 1, 3, 4}.Select(Function(c) CStr(g.qgrdPayrollEditRules.Rows(1).Cells(c).Value).Trim))))
        Close(g)
        ' The fields the server lists carry the rule types they serve.
        g = Open(Of frmPEMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub()
                 FillRule(g, "J72C", "PAY LINE RULE")
                 g.qcmbRuleType.SelectedValue = "PL"
             End Sub)
        Assert.Equal("FSTS is not a valid Field for this Rule Type", Press(g, "tsbSave"))
        Close(g)
    End Sub

    ''' <summary>A pay name with the schedule J71S and a first pay code (set again on a loaded record: under Mono the grid's
    ''' combo editor of the current cell blanks its schedule).</summary>
    Private Shared Sub FillPayName(f As frmPYNMF, code As String, payCode As String)
        f.txtFY.Text = TELTANORClass.UserYear
        f.txtPayrollName.Text = code
        If code = "" Then Return
        If f.qgrdPaySchedules.RowCount = 0 Then f.qcmdAddLine.PerformClick()
        f.qgrdPaySchedules.Rows(0).Cells(0).Value = "J71S  "
        f.qgrdPaySchedules.Rows(0).Cells(2).Value = payCode
    End Sub

    <Fact>
    Public Sub J71_PayNames()
        AddRecord("PC", "71", Space(30) & "J71 REGULAR".PadRight(30) & "J71REG  ")
        AddRecord("PC", "72", Space(30) & "J71 OVERTIME".PadRight(30) & "J71OVT  ")
        AddSchedule("J71S", "01")
        PayJob(Of frmPYNMF)("PYN", "J71A", "J71B", AddressOf FillPayName, Function(f) f.txtPayrollName.Text.Trim,
            Function(f) CStr(f.qgrdPaySchedules.Rows(0).Cells(2).Value), {"71", "71", "72"}, "Payroll Name is required", nameCol:=1)
        ' Pick pay codes: the picker opens from the schedule line's button and shows the line's codes.
        Click("PYN")
        SelectPayRow(1, "J71A")
        Dim g As frmPYNMF = Open(Of frmPYNMF)(m.tsmChange)
        ' The loaded schedule is the padded code its column's list holds.
        Assert.Equal("J71S  ", h.Ui(Function() CStr(g.qgrdPaySchedules.Rows(0).Cells(0).Value)))
        Assert.Contains("J71S  ", h.Ui(Function() CType(CType(g.qgrdPaySchedules.Columns(0), DataGridViewComboBoxColumn).DataSource, DataView).Cast(Of DataRowView).Select(Function(r) CStr(r("Code"))).ToArray()))
        h.Ui(Sub() FillPayName(g, "J71A", "72"))
        h.Post(Sub()
                   g.qgrdPaySchedules.CurrentCell = g.qgrdPaySchedules.Rows(0).Cells(1)
                   ProgramHarness.Raise(g.qgrdPaySchedules, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
               End Sub)
        Dim pick As frmMasterFileSelect = h.OpenForm(Of frmMasterFileSelect)()
        Assert.NotNull(pick)
        h.Ui(Sub()
                 pick.qlstBxFrom.ClearSelected()
                 pick.qlstBxFrom.SelectedValue = "71"
                 pick.btnAdd.PerformClick()
                 pick.tsbReturn.PerformClick()
             End Sub)
        Assert.True(h.WaitFor(Function() Not pick.Visible, 10))
        Assert.Equal({"72", "71", ""}, h.Ui(Function() {2, 3, 4}.Select(Function(c) CStr(g.qgrdPaySchedules.Rows(0).Cells(c).Value).Trim).ToArray()))
        Assert.Equal("Update complete.", Press(g, "tsbSave"))
        Close(g)
    End Sub

End Class
