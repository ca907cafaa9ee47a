' Salary schedules SS and SSN (jobs J25, J27, J35, J56, J57), driven through frmMain as the user drives
' them: the file's node, then Add New / Change / Delete / Copy Salary Schedules / Create Report, then the forms' own
' buttons and dialogs. Each test works on schedule numbers of its own; the copies on years of their own.

Imports TELTANORSystem.Databases.PERPAY

''' <summary>
''' The "Program" collection keeps xUnit from running these tests alongside the others in that
''' collection. All of them share the one ProgramHarness passed in, and every helper drives its main
''' window through m.
''' </summary>
<Collection("Program")>
Public Class SalaryScheduleTests

    Private ReadOnly h As ProgramHarness
    Private ReadOnly m As frmMain

    Public Sub New(harness As ProgramHarness)
        h = harness
        m = harness.Main
    End Sub

#Region "Helpers"
    ''' <summary>
    ''' The user's current year from TELTANORClass. It is the default year for records added here
    ''' and for the keys built from it. For example, yr "30" with schedule "25" and model "01" gives
    ''' the key "01302501".
    ''' </summary>
    Private ReadOnly Property FY As String
        Get
            Return TELTANORClass.UserYear
        End Get
    End Property

    ''' <summary>
    ''' Flattens the tree depth first, each node before its children, so Click can find a leaf at
    ''' any depth. A node with no children yields only itself.
    ''' </summary>
    Private Shared Function AllNodes(nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        Return nodes.Cast(Of TreeNode)().SelectMany(Function(n) {n}.Concat(AllNodes(n.Nodes)))
    End Function

    ''' <summary>A mouse click on the file's node: with Auto Select on, it lists the file's schedules.</summary>
    Private Sub Click(mfid As String)
        h.Ui(Sub()
                 ' Only leaves are matched, by their trimmed Tag, so a parent node with the same
                 ' tag is passed over. First throws if no leaf has that id.
                 Dim node As TreeNode = AllNodes(m.tvMasterfiles.Nodes).First(Function(n) n.Nodes.Count = 0 AndAlso CStr(n.Tag).Trim = mfid)
                 m.tvMasterfiles.SelectedNode = node
                 ' Setting SelectedNode alone does not run the click handling, so the protected
                 ' OnNodeMouseClick is raised through the harness as a single left click.
                 ProgramHarness.Raise(m.tvMasterfiles, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0))
             End Sub)
    End Sub

    ''' <summary>The list's rows as "code|name" (run on the UI thread, as in WaitFor).</summary>
    Private Function Rows() As String()
        ' Column 1 holds the code and column 2 the name. The new-row placeholder and rows with an
        ' empty or Nothing code are left out, and both parts are trimmed, giving for example
        ' "56-01|J56 TEACHERS".
        Return m.qgrdMasterFileData.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow AndAlso CStr(r.Cells(1).Value) <> "") _
                .Select(Function(r) CStr(r.Cells(1).Value).Trim() & "|" & CStr(r.Cells(2).Value).Trim()).ToArray()
    End Function

    Private Sub SelectRow(code As String)
        ' Makes the first row whose trimmed code matches the current cell, which is the row Change
        ' and Delete then act on. First throws if no row has that code.
        h.Ui(Sub() m.qgrdMasterFileData.CurrentCell = m.qgrdMasterFileData.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(1).Value).Trim() = code).Cells(1))
    End Sub

    ''' <summary>Starts a main-window command that opens a window, and gives the window of that type once the command
    ''' is done with it (a modal window: once it shows).</summary>
    Private Function Open(Of T As Form)(command As ToolStripMenuItem) As T
        ' done is set only once PerformClick returns. A command that shows a modal window does not
        ' return until that window closes, so the wait also ends as soon as the window found is
        ' Modal. Posting the click leaves the test thread free to look for the window.
        Dim done As Boolean
        h.Post(Sub()
                   command.PerformClick()
                   done = True
               End Sub)
        Dim f As T = h.OpenForm(Of T)(30)
        Assert.NotNull(f)
        Assert.True(h.WaitFor(Function() done OrElse f.Modal))
        Return f
    End Function

    ''' <summary>Answers the program's message box with the button of that text; gives the box's text.</summary>
    Private Function Answer(button As String) As String
        Dim box As Form = Nothing
        Assert.True(h.WaitFor(Function()
                                  ' The box is found by its type name, MessageBoxForm, among
                                  ' Application.OpenForms. The wait fails the test if no box shows
                                  ' in time.
                                  box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                                  Return box IsNot Nothing
                              End Function, 20))
        Return h.Ui(Function()
                        ' The text is read by reflection from the box's private msgbox_text field
                        ' before the click closes the box. Buttons are matched with & accelerator
                        ' marks removed, so "&OK" answers "OK".
                        Dim text As String = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                        box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = button).PerformClick()
                        Return text
                    End Function)
    End Function

    ''' <summary>The message on a form's status strip (run on the UI thread).</summary>
    Private Shared Function Status(f As Form) As String
        ' Searches every StatusStrip placed directly on the form for the item named MessagePanel.
        ' First throws if the form has no such item.
        Return f.Controls.OfType(Of StatusStrip)().SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)()).First(Function(i) i.Name = "MessagePanel").Text
    End Function

    Private Sub Close(f As Form)
        h.Ui(Sub() f.Close())
        ' Waiting until the form is hidden means the next step never finds it still open.
        Assert.True(h.WaitFor(Function() Not f.Visible))
    End Sub

    Private Sub Save(mfid As String, yr As String, key As String, record As String)
        ' Adds a record straight through the program's masterfile call with MF_OPTION_ADD for
        ' district 01, without any form. Callers lay out the key and the record text.
        h.Ui(Function() GlobalServerCalls.CallForMasterfileRecord(New GlobalServerCalls.RecordCall With {
            .MFID = mfid, .District = "01", .FY = yr, .MFKey = key, .RC_AdditionalData = record}, GlobalServerCalls.MFOption.MF_OPTION_ADD))
    End Sub

    ''' <summary>An SS schedule-model of two steps through the program's own masterfile call; range r pays r x 1000
    ''' and r x 1000 + 100.</summary>
    Private Sub AddSchedule(yr As String, sched As String, name As String, ParamArray ranges() As Integer)
        ' The model key is district, year, schedule and model. Each range's key appends two spaces
        ' and the range number, so yr "30", schedule "25", range 2 gives "01302501  2".
        Save("SS", yr, "01" & yr & sched & "01", New D_SCHEDULE With {.SsDiNo = "01", .SsYrNo = yr, .SsNo = sched, .SsModelNo = "01", .SsName = name, .SsSteps = 2}.AsString("QDBN"))
        For Each r In ranges
            Dim matrix As New D_SCHED_MATRIX With {.DiNo = "01", .YrNo = yr, .SsNo = sched, .SsModelNo = "01", .SsRange = r.ToString, .RangeNo = r.ToString("0000")}
            ' Range 2, for example, stores 2000 and 2100 as its two steps, and its RangeNo is
            ' "0002".
            matrix.SsStepAmount(0) = r * 1000
            matrix.SsStepAmount(1) = r * 1000 + 100
            Save("SS", yr, "01" & yr & sched & "01" & "  " & r.ToString, matrix.AsString("QDBN"))
        Next
    End Sub

    ''' <summary>The step amounts of an SS range as the program reads them (12.24).</summary>
    Private Function Steps(yr As String, sched As String, range As String) As String
        ' Reads the range's matrix back through the program's own call and formats the first two
        ' step amounts with two decimals, such as "1030.00 1133.00". First throws if the call
        ' returns no row.
        Return h.Ui(Function() String.Join(" ", GlobalServerCalls.CallForSchedMatrix(New GlobalServerCalls.SchedMatrixCall With {.Di = "01", .FY = yr, .SchedNo = sched, .Model = "01", .Range = range}) _
                                                .First().SsStepAmount.Take(2).Select(Function(a) a.ToString("0.00"))))
    End Function

    Private Sub Pick(combo As ComboBox, text As String)
        ' FindStringExact gives -1 when no item matches, so the selection is cleared here rather
        ' than failing at this point.
        combo.SelectedIndex = combo.FindStringExact(text)
    End Sub
#End Region

#Region "J56, J57 maintain a schedule"
    <Fact>
    Public Sub J56_AddAnOriginalScheduleWithTwoRangesChangeAStepAndReadItBack()
        Click("SS")
        ' The header is saved before any range is added, so the ranges have a schedule model to
        ' belong to.
        Dim f As frmSSMF = Open(Of frmSSMF)(m.tsmAddNewDownloadDefinition)
        h.Ui(Sub()
                 f.txtSchedule.Text = "56" : f.txtModel.Text = "01" : f.txtName.Text = "J56 TEACHERS" : f.txtSteps.Text = "3"
                 f.tsbSave.PerformClick()
             End Sub)
        ' Each array holds the range number, the delta kind (D for an amount, P for a percent),
        ' the delta and the first step. Range 1 rises 1000 a step from 40000; range 2 rises 3 %
        ' from 50000.
        For Each range In {New String() {"1", "D", "1000", "40000"}, New String() {"2", "P", "3", "50000"}}
            ' The click is posted because the range dialog it opens is filled in and saved while
            ' the click is still running.
            h.Post(Sub() f.tsbAddRange.PerformClick())
            Dim d As frmAddSSRange = h.OpenForm(Of frmAddSSRange)()
            h.Ui(Sub()
                     d.qtbRangeNo.Text = range(0)
                     d.optStepDeltaPercentForRange.Checked = range(1) = "P"
                     d.qmbStepDeltaForRange.Text = range(2)
                     d.qmbFirstStepAmount.Text = range(3)
                     d.tsbSaveandReturn.PerformClick()
                 End Sub)
            Assert.True(h.WaitFor(Function() Not d.Visible))
        Next
        ' Range 2 is shown after its add; its second step is changed and saved.
        h.Ui(Sub() f.grdSteps.Rows(1).Cells(1).Value = "51600")
        h.Ui(Sub() f.tsbSave.PerformClick())
        Assert.Equal("Update complete.", h.Ui(Function() f.tslStatus.Text))
        Close(f)

        ' Polled until the new schedule shows in the main list, so that SelectRow can find it.
        Assert.True(h.WaitFor(Function() Rows().Contains("56-01|J56 TEACHERS")))
        SelectRow("56-01")
        f = Open(Of frmSSMF)(m.tsmChange)
        Dim shown As Func(Of String) = Function() h.Ui(Function() String.Join(" ", f.grdSteps.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value))))
        Assert.Equal("J56 TEACHERS|3|2", h.Ui(Function() f.txtName.Text & "|" & f.txtSteps.Text & "|" & f.grdRanges.Rows.Count))
        ' Range 1 kept its derived steps: 40000, then plus 1000 per step.
        Assert.Equal("40000.00 41000.00 42000.00", shown())
        ' The range grid's cell click on row 1 is raised to bring range 2's steps into the step
        ' grid.
        h.Ui(Sub() ProgramHarness.Raise(f.grdRanges, "OnCellClick", New DataGridViewCellEventArgs(0, 1)))
        ' Only the edited step changed. The third step is still 50000 raised 3 % twice (51500,
        ' then 53045), not 51600 raised 3 %.
        Assert.Equal("50000.00 51600.00 53045.00", shown())
        Close(f)
    End Sub

    <Fact>
    Public Sub J57_AddAPositionControlScheduleWithTwoRangesChangeACellAndReadItBack()
        Click("SSN")
        Dim f As frmSSNMF = Open(Of frmSSNMF)(m.tsmAddNewDownloadDefinition)
        h.Ui(Sub()
                 f.txtSchedule.Text = "57" : f.txtModel.Text = "01" : f.txtName.Text = "J57 CLASSIFIED" : f.txtBegStep.Text = "01" : f.txtMaxStep.Text = "03"
                 f.tsbSave.PerformClick()
             End Sub)
        ' Range A adds 500 a step from 20000; range B adds 2 % a step from 30000.
        For Each range In {New String() {"A", "AIDES", "D", "500", "20000"}, New String() {"B", "CLERKS", "P", "2", "30000"}}
            h.Post(Sub() f.tsbAddRange.PerformClick())
            Dim d As frmAddSSNRange = h.OpenForm(Of frmAddSSNRange)()
            h.Ui(Sub()
                     d.qtbRangeNo.Text = range(0)
                     d.qtbRangeName.Text = range(1)
                     d.optStepDeltaPercentForRange.Checked = range(2) = "P"
                     d.qmbStepDeltaForRange.Text = range(3)
                     d.qmbFirstStepAmount.Text = range(4)
                     d.tsbSaveandReturn.PerformClick()
                 End Sub)
            Assert.True(h.WaitFor(Function() Not d.Visible))
        Next
        ' Row 2 is the third cell of range B, the range shown after its add. Its derived 31212
        ' (30000 x 1.02 x 1.02) is overwritten with 31500.
        h.Ui(Sub() f.grdCells.Rows(2).Cells(1).Value = "31500")
        h.Ui(Sub() f.tsbSave.PerformClick())
        Assert.Equal("Update complete.", h.Ui(Function() f.tslStatus.Text))
        Close(f)

        Assert.True(h.WaitFor(Function() Rows().Contains("57-01|J57 CLASSIFIED")))
        SelectRow("57-01")
        f = Open(Of frmSSNMF)(m.tsmChange)
        Dim shown As Func(Of String) = Function() h.Ui(Function() String.Join(" ", f.grdCells.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value))))
        ' Both ranges read back by trimmed code, in the order A, B.
        Assert.Equal("J57 CLASSIFIED|A|B", h.Ui(Function() f.txtName.Text & "|" & String.Join("|", f.grdRanges.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value).Trim))))
        Assert.Equal("20000.00 20500.00 21000.00", shown())
        h.Ui(Sub() ProgramHarness.Raise(f.grdRanges, "OnCellClick", New DataGridViewCellEventArgs(0, 1)))
        ' Range B keeps its derived second cell, 30600, and the edited third cell, 31500.
        Assert.Equal("30000.00 30600.00 31500.00", shown())
        Close(f)
    End Sub
#End Region

#Region "J25 delete"
    <Fact>
    Public Sub J25_DeleteARangeAllRangesAndTheScheduleFromTheMainWindow()
        ' Three ranges, 1 to 3, are written straight to the store, so the dialog starts with three
        ' to delete.
        AddSchedule(FY, "25", "J25 SCHEDULE", 1, 2, 3)
        Click("SS")
        SelectRow("25-01")
        Dim d As frmDeleteSS = Open(Of frmDeleteSS)(m.tsmDelete)
        ' Items are joined in list order. The first two are the whole-schedule and all-ranges
        ' choices, then one entry per range number.
        Dim ranges As Func(Of String) = Function() String.Join("|", d.qddRange.Items.Cast(Of Object)().Select(Function(i) i.ToString))
        Assert.Equal("25-01: J25 SCHEDULE", h.Ui(Function() d.qddScheduleModel.Text))
        Assert.Equal("Delete Salary Schedule|Delete All Ranges|1|2|3", h.Ui(ranges))

        ' Index 2 is the first range, range 1.
        h.Ui(Sub() d.qddRange.SelectedIndex = 2)
        h.Post(Sub() d.tsbDelete.PerformClick())
        Assert.StartsWith("Delete Range 1" & vbCrLf & "from", Answer("OK"))
        Assert.Equal("Record Deleted", Answer("OK"))
        ' After the delete, both the list and the count are refreshed to the two ranges left.
        Assert.True(h.WaitFor(Function() ranges() = "Delete Salary Schedule|Delete All Ranges|2|3" AndAlso d.qlRangeCount.Text = "2 Ranges for 25-01"))

        h.Ui(Sub() d.qddRange.SelectedIndex = 1)
        h.Post(Sub() d.tsbDelete.PerformClick())
        Assert.Equal("Delete ALL ranges from Salary Schedule 25-01?", Answer("OK"))
        Assert.Equal("All Ranges Deleted", Answer("OK"))
        Assert.True(h.WaitFor(Function() ranges() = "Delete Salary Schedule|Delete All Ranges" AndAlso d.qlRangeCount.Text = "0 Ranges for 25-01"))
        ' Nothing left: the dialog's own check.
        h.Ui(Sub() d.qddRange.SelectedIndex = 1)
        h.Post(Sub() d.tsbDelete.PerformClick())
        Assert.Equal("No ranges to delete!", Answer("OK"))

        ' Index 0 deletes the schedule model itself.
        h.Ui(Sub() d.qddRange.SelectedIndex = 0)
        h.Post(Sub() d.tsbDelete.PerformClick())
        Assert.Equal("Delete Salary Schedule 25-01?", Answer("OK"))
        Assert.Equal("Record Deleted", Answer("OK"))
        Close(d)
        Assert.True(h.WaitFor(Function() Not Rows().Any(Function(r) r.StartsWith("25-01"))))
        ' The SS store file must no longer hold a tab-led key for this year's schedule 25, model
        ' 01.
        Assert.DoesNotContain(vbTab & "01" & FY & "2501", File.ReadAllText(Path.Combine(h.Store, "mf", "SS.txt")))
    End Sub

    <Fact>
    Public Sub J25_DeleteARangeOfAPositionControlScheduleTakesItsCells()
        ' A position-control schedule gets ranges A and B. Each has a range definition keyed "2501
        ' " plus the range, and one cell value keyed "2501CV" plus the range, padding and
        ' iteration and step "0101".
        Save("SSN", FY, "01" & FY & "2501", New D_PC_SCHEDULE With {.DiNo = "01", .YrNo = FY, .No = "25", .ModelNo = "01", .Name = "J25 POSITIONS", .MaxStep = "01"}.AsString("QDBN"))
        For Each r In {"A", "B"}
            Save("SSN", FY, "01" & FY & "2501  " & r, New D_PC_RANGE_DEF With {.PraDiNo = "01", .PraYrNo = FY, .PraSsNo = "25", .PraModelNo = "01", .PraRange = r, .PraName = "RANGE " & r, .PraRankOrder = 1, .PraDeletedFlag = "N"}.AsString("QDBN"))
            Save("SSN", FY, "01" & FY & "2501CV" & r & "   0101", New D_PC_CELL_VALUE With {.PcvDiNo = "01", .PcvYrNo = FY, .PcvSsNo = "25", .PcvModelNo = "01", .PcvIteration = "01", .PcvRange = r, .PcvStep = "01", .PcvAmount = 100}.AsString("QDBN"))
        Next
        Click("SSN")
        SelectRow("25-01")
        Dim d As frmDeleteSSN = Open(Of frmDeleteSSN)(m.tsmDelete)
        ' This dialog offers no all-ranges choice, and each range shows as its padded code and
        ' name.
        Assert.Equal("Delete Salary Schedule|A    - RANGE A|B    - RANGE B", h.Ui(Function() String.Join("|", d.qddRange.Items.Cast(Of Object)().Select(Function(i) i.ToString))))
        h.Ui(Sub() d.qddRange.SelectedIndex = 1)
        h.Post(Sub() d.tsbDelete.PerformClick())
        ' The question shows the range code padded as it is stored, "A" followed by spaces.
        Assert.Equal("Delete 25-01 Range A   ?", Answer("OK"))
        Assert.Equal("Record Deleted", Answer("OK"))
        Close(d)
        ' Range and step are left empty, and the assertion expects every cell of iteration 01
        ' back. Only B's cell remains, so deleting range A also removed its cell value.
        Dim cells As String = h.Ui(Function() String.Join("|", GlobalServerCalls.CallForCellValues(New GlobalServerCalls.PCCellCall With {
            .Di = "01", .FY = FY, .SchedNo = "25", .Model = "01", .Iteration = "01", .Range = "", .CellStep = ""}).Select(Function(c) c.PcvRange)))
        Assert.Equal("B", cells)
    End Sub
#End Region

#Region "J27 copy"
    <Fact>
    Public Sub J27_VerifyThenCopyAllByBargainingUnitAndBySchedule()
        ' Years five and six ahead of FY as two digits, wrapping past 99, so the copies land away
        ' from the current year's records. For example, FY "26" gives "31" and "32".
        Dim y1 As String = ((CInt(FY) + 5) Mod 100).ToString("00")
        Dim y2 As String = ((CInt(FY) + 6) Mod 100).ToString("00")
        AddSchedule(y1, "27", "J27 ALL", 1)
        AddSchedule(y1, "28", "J27 UNIT", 1)
        Click("SS")
        Dim f As frmCopySalarySchedule = Open(Of frmCopySalarySchedule)(m.tsmCopySalarySchedules)
        ' All schedules of the year, 3 % up: Verify tells what the copy does, OK copies.
        h.Ui(Sub()
                 f.optCopyAll.Checked = True
                 f.optIncreasePercent.Checked = True
                 f.qmbIncrease.Text = "3"
                 Pick(f.qddFromYear, "20" & y1)
                 Pick(f.qddToYear, "20" & y2)
             End Sub)
        h.Post(Sub() f.tsbVerify.PerformClick())
        ' Verify lists one line per schedule of y1, and OK copies them all. Raising range 1's 1000
        ' and 1100 by 3 % gives 1030 and 1133.
        Assert.Equal("COPY 27-01 (20" & y1 & ") TO 27-01 (20" & y2 & "), 1 RANGES, +3.0000 %" & Environment.NewLine &
                     "COPY 28-01 (20" & y1 & ") TO 28-01 (20" & y2 & "), 1 RANGES, +3.0000 %" & Environment.NewLine & vbNewLine & vbNewLine &
                     "Press OK to copy or Cancel to return", Answer("OK"))
        Assert.Equal("Save Succeeded", Answer("OK"))
        Assert.Equal("1030.00 1133.00", Steps(y2, "27", "1"))

        ' By bargaining unit: unit 28's schedules to unit 29 in the same year, with the projection of the row.
        h.Ui(Sub()
                 f.optCopyBargUnits.Checked = True
                 f.qgCopyBU.CurrentCell = Nothing
                 Dim row As DataGridViewRow = f.qgCopyBU.Rows(0)
                 ' The row copies unit 28 of y1 to unit 29 of y2. Cell 4 holds the increase, and
                 ' cell 5's D makes it a dollar amount.
                 row.Cells(0).Value = y1 : row.Cells(1).Value = "28" : row.Cells(2).Value = y2 : row.Cells(3).Value = "29"
                 row.Cells(4).Value = "100" : row.Cells(5).Value = "D"
             End Sub)
        h.Post(Sub() f.tsbSaveandStay.PerformClick())
        Assert.StartsWith("COPY 28-01 (20" & y1 & ") TO 29-01 (20" & y2 & "), 1 RANGES, +$100.00", Answer("OK"))
        Assert.True(h.WaitFor(Function() Status(f).Trim = "1 SALARY SCHEDULE(S) COPIED"))
        ' Range 1 rises by 100 dollars: 1000 + 100 = 1100 and 1100 + 100 = 1200.
        Assert.Equal("1100.00 1200.00", Steps(y2, "29", "1"))

        ' By schedule: a schedule onto a copy of itself is replaced.
        h.Ui(Sub()
                 f.optCopySchedules.Checked = True
                 f.qgSelect.CurrentCell = Nothing
                 Dim row As DataGridViewRow = f.qgSelect.Rows(0)
                 row.Cells(0).Value = y1 : row.Cells(1).Value = "27" : row.Cells(2).Value = "01" : row.Cells(3).Value = y2 : row.Cells(4).Value = "27" : row.Cells(5).Value = "01"
             End Sub)
        h.Post(Sub() f.tsbSaveandStay.PerformClick())
        ' 27-01 of y2 is already on file from the first copy, so the question warns that it will
        ' be replaced.
        Assert.EndsWith("27-01 (20" & y2 & ") IS ON FILE AND WILL BE REPLACED" & Environment.NewLine & vbNewLine & vbNewLine & "Press OK to copy or Cancel to return", Answer("OK"))
        Assert.True(h.WaitFor(Function() Status(f).Trim = "1 SALARY SCHEDULE(S) COPIED"))
        ' With no increase given, the replacement brings back the unraised 1000 and 1100 over the
        ' earlier 1030 and 1133.
        Assert.Equal("1000.00 1100.00", Steps(y2, "27", "1"))
        Close(f)

        ' The copies in the list of the new year.
        Dim thisYear As String = h.Ui(Function() m.qcboFilter.Text)
        Try
            h.Ui(Sub() m.qcboFilter.Text = "20" & y2)
            Click("SS")
            Assert.Equal({"27-01|J27 ALL", "28-01|J27 UNIT", "29-01|J27 UNIT"}, h.Ui(Function() Rows()))
        Finally
            h.Ui(Sub() m.qcboFilter.Text = thisYear)
            Click("SS")
        End Try
    End Sub

    <Fact>
    Public Sub J27_CopyOfAScheduleNotOnFileIsRefusedWithTheRowToCheck()
        Click("SS")
        Dim f As frmCopySalarySchedule = Open(Of frmCopySalarySchedule)(m.tsmCopySalarySchedules)
        h.Ui(Sub()
                 f.optCopySchedules.Checked = True
                 f.qgSelect.CurrentCell = Nothing
                 Dim row As DataGridViewRow = f.qgSelect.Rows(1)
                 row.Cells(0).Value = FY : row.Cells(1).Value = "99" : row.Cells(2).Value = "01" : row.Cells(3).Value = FY : row.Cells(4).Value = "98" : row.Cells(5).Value = "01"
             End Sub)
        h.Post(Sub() f.tsbVerify.PerformClick())
        ' Schedule 99 has no records in this file's tests. The message's first part is padded to
        ' 50 characters, and the grid row is named counting from 1, so Rows(1) is "row 2".
        Assert.Equal("NO SALARY SCHEDULE ON FILE TO COPY".PadRight(50) & "NYNNNNNNNN" & vbNewLine & "Check row 2.", Answer("OK"))
        Close(f)
    End Sub

    <Fact>
    Public Sub J27_CopyByBargainingUnitWithNoRowGivesTheFormsOwnMessage()
        Click("SS")
        Dim f As frmCopySalarySchedule = Open(Of frmCopySalarySchedule)(m.tsmCopySalarySchedules)
        h.Ui(Sub() f.optCopyBargUnits.Checked = True)
        ' With no bargaining-unit row filled, Verify writes to the status strip instead of showing
        ' a box, so the click can run through Ui rather than being posted.
        h.Ui(Sub() f.tsbVerify.PerformClick())
        Assert.Equal("No valid rows.  You must select at least one Bargaining Unit to copy.  ", h.Ui(Function() Status(f)))
        Close(f)
    End Sub
#End Region

#Region "J35 report"
    <Fact>
    Public Sub J35_ReportOfOneSchedule()
        AddSchedule(FY, "35", "J35 REPORTED", 1)
        Click("SS")
        Dim f As frmSSNReport = Open(Of frmSSNReport)(m.tsmCreateReport)
        h.Ui(Sub()
                 ' FindString matches on a prefix. Setting the index raises no commit event, so
                 ' OnSelectionChangeCommitted is raised as a user's pick would raise it.
                 f.qddSiblings.SelectedIndex = f.qddSiblings.FindString("35-01")
                 ProgramHarness.Raise(f.qddSiblings, "OnSelectionChangeCommitted", EventArgs.Empty)
                 f.qtbReportTitle.Text = "J35 SCHEDULES"
             End Sub)
        ' Posted, because sending the report shows a message the test thread must take.
        h.Post(Sub() f.mnuOptionsSendReport.PerformClick())
        Assert.StartsWith("Report created: RPT", h.TakeMessage())
        Close(f)
        ' The last line of reports.txt in the harness store is the report just created. It must
        ' carry the report id, the title and the key of year plus "3501".
        Dim report As String = File.ReadAllLines(Path.Combine(h.Store, "reports.txt")).Last()
        Assert.Contains("HRE.HRMFMN2.GENERAL 06.01", report)
        Assert.Contains("J35 SCHEDULES", report)
        Assert.Contains(FY & "3501", report)
    End Sub
#End Region

End Class
