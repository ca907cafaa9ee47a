' Simple masterfiles (jobs J23, J24, J37), driven as the user drives them: select the file's node, then
' frmMain's own Inspect/Change/Add New menu items open frmSimpleQuery; its toolbar saves, clears, moves, deletes and
' imports; Create Report opens frmSimpleReport. All tests share one running program (ProgramHarness); each works on
' masterfiles of its own (PT, IE, JB, PC, PA).

<Collection("Program")>
Public Class SimpleTests

    ''' <summary>
    ''' m is the harness's main window; every helper drives its tree, grid and menu items.
    ''' </summary>
    Private ReadOnly h As ProgramHarness
    Private ReadOnly m As frmMain

    Public Sub New(harness As ProgramHarness)
        h = harness
        m = harness.Main
    End Sub

#Region "Helpers"
    ''' <summary>
    ''' Flattens the tree depth-first, each node followed by all its descendants, so a leaf is found
    ''' at any depth.
    ''' </summary>
    Private Shared Function AllNodes(nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        Return nodes.Cast(Of TreeNode)().SelectMany(Function(n) {n}.Concat(AllNodes(n.Nodes)))
    End Function

    ''' <summary>A mouse click on the file's node, then Retrieve Data (F2).</summary>
    Private Sub List(mfid As String)
        h.Ui(Sub()
                 ' Only leaves (no child nodes) are matched, by trimmed Tag; First throws when no
                 ' file has that id.
                 Dim node As TreeNode = AllNodes(m.tvMasterfiles.Nodes).First(Function(n) n.Nodes.Count = 0 AndAlso CStr(n.Tag).Trim = mfid)
                 ' The protected OnNodeMouseClick is raised through ProgramHarness.Raise, then
                 ' Retrieve Data is clicked in the same call so the grid fills with the file's
                 ' codes.
                 ProgramHarness.Raise(m.tvMasterfiles, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0))
                 m.tsmProcess.PerformClick()
             End Sub)
    End Sub

    ''' <summary>The codes listed in the grid (call on the UI thread).</summary>
    Private Function GridCodes() As String()
        ' The new-entry row is skipped and each code is its trimmed first cell, so padded codes
        ' compare equal to plain ones.
        Return m.qgrdMasterFileData.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(0).Value).Trim()).ToArray()
    End Function

    Private Function Codes() As String()
        ' Codes wraps GridCodes in h.Ui for test code; GridCodes alone is what the WaitFor
        ' condition in the delete step calls.
        Return h.Ui(AddressOf GridCodes)
    End Function

    ''' <summary>Clicks a frmMain menu item that opens frmSimpleQuery and gives the form.</summary>
    Private Function Open(item As ToolStripMenuItem) As frmSimpleQuery
        ' Posted rather than run through h.Ui, and the opened form is then found with h.OpenForm.
        h.Post(Sub() item.PerformClick())
        Return h.OpenForm(Of frmSimpleQuery)()
    End Function

    ''' <summary>Fills the boxes (code only when given), saves (F9) and gives the form's status message.</summary>
    Private Function Save(f As frmSimpleQuery, code As String, name As String, abbr As String, Optional extra As String = Nothing) As String
        Return h.Ui(Function()
                        ' Passing Nothing leaves the code box as it is: Change keeps the record's
                        ' code that way, and the add test uses it after Clear to save with no
                        ' code.
                        If code IsNot Nothing Then f.txtCode.Text = code
                        f.txtName.Text = name
                        f.txtAbbrev.Text = abbr
                        ' txtAdditional0 is looked up by name among the form's top-level controls;
                        ' it is left alone when extra is Nothing.
                        If extra IsNot Nothing Then f.Controls("txtAdditional0").Text = extra
                        f.tsbSave.PerformClick()
                        ' The status text is read in the same call as the save click, so it is
                        ' this save's result.
                        Return f.tslStatus.Text
                    End Function)
    End Function

    Private Sub Close(f As Form)
        ' The close is posted, then the form must hide within WaitFor's limit or the assert fails.
        h.Post(Sub() f.Close())
        Assert.True(h.WaitFor(Function() Not f.Visible))
    End Sub

    ''' <summary>Answers the program's message box with the button of that text.</summary>
    Private Sub Answer(button As String)
        Dim box As Form = Nothing
        Assert.True(h.WaitFor(Function()
                                  ' The box is found by its type name, MessageBoxForm, among all
                                  ' open forms, polled for up to 10 seconds.
                                  box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                                  Return box IsNot Nothing
                              End Function, 10))
        ' The & access-key marks are removed before comparing, so "Yes" matches a button shown as
        ' "&Yes".
        h.Ui(Sub() box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = button).PerformClick())
    End Sub

    ''' <summary>Chooses the file in the open-file dialog the import shows.</summary>
    Private Sub ChooseFile(file As String)
        Dim dialog As Form = Nothing
        Assert.True(h.WaitFor(Function()
                                  dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "DialogForm")
                                  Return dialog IsNot Nothing
                              End Function, 10))
        ' The FileDialog that owns the shown window is read from its private owner field and
        ' handed to h.TypeFileName with the path.
        h.TypeFileName(CType(dialog.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog), FileDialog), file)
    End Sub

    ''' <summary>The last request the server logged in reports.txt.</summary>
    Private Function LastReport() As String
        ' Only the last line is taken, so each report test reads the request it just made; callers
        ' split it on tabs.
        Return File.ReadAllLines(Path.Combine(h.Store, "reports.txt")).Last()
    End Function
#End Region

    <Fact>
    Public Sub J23_AddChangeAndDeleteRecordsOfASimpleMasterfile()
        List("PT")
        Dim f As frmSimpleQuery = Open(m.tsmAddNewDownloadDefinition)
        ' Each add fills code, name, abbreviation and the first extra field; Clear between adds
        ' starts a fresh record.
        Assert.Equal("Record Added", Save(f, "RG01", "REGULAR PAY", "REG", "01"))
        h.Ui(Sub() f.tsbClear.PerformClick())
        Assert.Equal("Record Added", Save(f, "OT01", "OVERTIME", "OT", "02"))
        h.Ui(Sub() f.tsbClear.PerformClick())
        ' After Clear the code box is empty, so this save is refused; the next one reuses RG01 and
        ' is refused as a duplicate.
        Assert.Equal("Code value is empty", Save(f, Nothing, "NO CODE", "NC", "03"))
        Assert.Equal("Code already exists", Save(f, "RG01", "AGAIN", "AG", "03"))
        Close(f)
        ' Only the two accepted adds reach the list, in the order they were added.
        Assert.Equal({"RG01", "OT01"}, Codes())

        ' Change RG01's name and pay kind, move to the next record (OT01) and delete it.
        h.Ui(Sub() m.GoToRowForCode("RG01", 0))
        f = Open(m.tsmChange)
        Assert.Equal("REGULAR PAY", h.Ui(Function() f.txtName.Text))
        ' Change keeps the code and saves a new name and extra value; Next then moves to OT01.
        Assert.Equal("Record Updated", Save(f, Nothing, "REGULAR TIME", "REG", "05"))
        h.Ui(Sub() f.tsbNext.PerformClick())
        Assert.Equal("OT01", h.Ui(Function() f.txtCode.Text))
        ' Delete is posted so its confirmation box stays open for Answer; the grid is then polled
        ' until only RG01 is left.
        h.Post(Sub() f.tsbDelete.PerformClick())
        Answer("Yes")
        Assert.True(h.WaitFor(Function() GridCodes().SequenceEqual({"RG01"})))
        Close(f)

        ' What the server keeps, read back through Inspect on the one row left.
        f = Open(m.tsmInspect)
        ' Inspect of the remaining row must show the changed name and extra value, so the change
        ' reached the server.
        Assert.Equal("RG01|REGULAR TIME|05", h.Ui(Function() f.txtCode.Text & "|" & f.txtName.Text & "|" & f.Controls("txtAdditional0").Text))
        Close(f)
    End Sub

    <Fact>
    Public Sub J24_BulkImportSavesTheGoodRowsAndDetailsTheOthers()
        Dim file As String = Path.Combine(ProgramHarness.NewFolder(), "earners.csv")
        ' Row 1 is good, row 2 has a non-numeric fourth field, row 3 repeats row 1's code.
        IO.File.WriteAllLines(file, {"E001,REGULAR EARNER,REG,40", "E002,EXTRA EARNER,EXT,ABC", "E001,AGAIN,AGN,10"})
        List("IE")
        Dim f As frmSimpleQuery = Open(m.tsmAddNewDownloadDefinition)
        h.Post(Sub() f.tsbBulkImport.PerformClick())
        ChooseFile(file)
        ' The import reports in frmErrStatus with the counts of rows read, saved and in error.
        Dim status As frmErrStatus = h.OpenForm(Of frmErrStatus)()
        Assert.Equal("Rows read: 3|Rows saved: 1|Errors: 2", h.Ui(Function() String.Join("|", status.qlRowsRead.Text, status.qlRowsSaved.Text, status.qlErrors.Text)))
        h.Post(Sub() status.btnDetails.PerformClick())
        Dim details As frmErrReport = h.OpenForm(Of frmErrReport)()
        Dim rows As String() = h.Ui(Function() details.grdMain.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow) _
                                   .Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.Value).Trim()))).ToArray())
        Assert.Equal({"2|E002|EXTRA EARNER|EXT|ABC|Max Hours value must be numeric", "3|E001|AGAIN|AGN|10|Code already exists"}, rows)
        Close(details)
        Close(status)
        Close(f)
        ' Only the first row's code is saved.
        Assert.Equal({"E001"}, Codes())
    End Sub

    <Fact>
    Public Sub J37_CreateReportSendsTheTitleAndSortToTheServer()
        List("PC")
        h.Post(Sub() m.tsmCreateReport.PerformClick())
        Dim r As frmSimpleReport = h.OpenForm(Of frmSimpleReport)()
        h.Post(Sub()
                   r.txtReportTitle.Text = "PAY CYCLES BY NAME"
                   ' SelectedValue "2" picks the second sort; the logged request's fifth field
                   ' then holds the file id, the sort digit and the title.
                   r.cboSortOption.SelectedValue = "2"
                   r.tsbSubmit.PerformClick()
               End Sub)
        Dim message As String = h.TakeMessage()
        Dim logged As String() = LastReport().Split(ControlChars.Tab)
        ' The message's number is the logged number in seven digits, e.g. 42 is shown as
        ' RPT0000042; the fourth logged field is the server call used.
        Assert.Equal("Report created: RPT" & CInt(logged(0)).ToString("0000000"), message)
        Assert.Equal("HRE.HRMFMN2.GENERAL 06.01", logged(3))
        Assert.Equal("PC  2PAY CYCLES BY NAME", logged(4).TrimEnd())
        Close(r)
    End Sub

    <Fact>
    Public Sub J37_ReportOfAFileWithAJobStreamIsSubmittedAsAJob()
        List("PA")
        h.Post(Sub() m.tsmCreateReport.PerformClick())
        Dim r As frmSimpleReport = h.OpenForm(Of frmSimpleReport)()
        h.Post(Sub()
                   r.txtReportTitle.Text = "ACTION CATEGORIES"
                   r.tsbSubmit.PerformClick()
               End Sub)
        Assert.StartsWith("Report created: RPT", h.TakeMessage())
        Dim logged As String() = LastReport().Split(ControlChars.Tab)
        Assert.Equal("HRE.HRXSUB.GENERAL 04.01", logged(3))
        ' PA goes to a different server call than PC, and its request ends with the title padded
        ' to 30 followed by PA1.
        Assert.EndsWith("pp0100st.!pjsch.!pact         " & "ACTION CATEGORIES".PadRight(30) & "PA1", logged(4).TrimEnd())
        Close(r)
    End Sub

    <Fact>
    Public Sub NumericCodesAreZeroFilledBeforeTheDuplicateCheck()
        List("JB")
        Dim f As frmSimpleQuery = Open(m.tsmAddNewDownloadDefinition)
        Assert.Equal("Record Added", Save(f, "12", "TEACHERS", "TCH"))
        ' The form zero-fills the numeric code 12 to four digits when it saves.
        Assert.Equal("0012", h.Ui(Function() f.txtCode.Text))
        h.Ui(Sub() f.tsbClear.PerformClick())
        ' 012 fills to the same 0012, so the check catches it as a duplicate of the record just
        ' added.
        Assert.Equal("Code already exists", Save(f, "012", "AGAIN", "AGN"))
        Close(f)
        Assert.Equal({"0012"}, Codes())
    End Sub

End Class
