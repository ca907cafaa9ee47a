' The start and the main window (jobs J1-J22), driven through frmMain as the user drives it: menu items,
' toolbar buttons, clicks on tree nodes and grid headers, the filter boxes. All tests share one running program
' (ProgramHarness), so each works on masterfiles of its own.

<Collection("Program")>
Public Class MainWindowTests

    ''' <summary>
    ''' Every test in the "Program" collection drives the same running program through this harness;
    ''' each read or change of a control below is wrapped in h.Ui, which runs the lambda and hands
    ''' back its value.
    ''' </summary>
    Private ReadOnly h As ProgramHarness
    Private ReadOnly m As frmMain

    ''' <summary>
    ''' xUnit passes the collection's one ProgramHarness to this constructor, so m is the same main
    ''' window that the other test classes drive, and records added here stay for the tests that
    ''' follow.
    ''' </summary>
    Public Sub New(harness As ProgramHarness)
        h = harness
        m = harness.Main
    End Sub

#Region "Helpers"
    ''' <summary>Every node as "path|image key", e.g. "Personnel\Personnel Code Files\Bargaining Units (BU)|DOCOPTIONS".</summary>
    Private Function Tree() As List(Of String)
        ' The image key shows the access the user has to a file, as J02 checks: DOCOPTIONS for
        ' full access, DOCLOCKED for locked or read-only, DOCNOACCESS for none.
        Return h.Ui(Function() AllNodes(m.tvMasterfiles.Nodes).Select(Function(n) n.FullPath & "|" & n.ImageKey).ToList())
    End Function

    Private Shared Function AllNodes(nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        ' Walks depth-first, each node followed by all of its descendants. The sequence is lazy,
        ' so callers must enumerate it inside h.Ui, as Tree does with ToList and Node's callers do
        ' with First.
        Return nodes.Cast(Of TreeNode)().SelectMany(Function(n) {n}.Concat(AllNodes(n.Nodes)))
    End Function

    Private Function Node(mfid As String) As TreeNode
        ' Only leaves count, because folders have children. Tags are trimmed before the compare,
        ' so "BU" matches a tag stored as "BU  ". First throws when no file has that id.
        Return AllNodes(m.tvMasterfiles.Nodes).First(Function(n) n.Nodes.Count = 0 AndAlso CStr(n.Tag).Trim = mfid)
    End Function

    ''' <summary>A mouse click on the file's node (with Auto Select on, it lists the file).</summary>
    Private Function ClickOn(mfid As String) As Action
        ' Returned unrun so that MessageOf can post it. Raising the tree's protected
        ' OnNodeMouseClick gives frmMain the same left single click event a user's click would,
        ' without moving the mouse.
        Return Sub() ProgramHarness.Raise(m.tvMasterfiles, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(Node(mfid), MouseButtons.Left, 1, 0, 0))
    End Function

    Private Sub Click(mfid As String)
        ' Runs the click and waits for it to finish. Use MessageOf(ClickOn(...)) instead when the
        ' click opens a message box.
        h.Ui(ClickOn(mfid))
    End Sub

    ''' <summary>A click on a toolbar button: the toolbar raises ItemClicked, which frmMain handles.</summary>
    Private Sub Press(button As ToolStripItem)
        ' The toolbar's own OnItemClicked is raised with the button as the clicked item, so the
        ' handler reads which item was clicked just as it would for a real click.
        h.Ui(Sub() ProgramHarness.Raise(button.Owner, "OnItemClicked", New ToolStripItemClickedEventArgs(button)))
    End Sub

    ''' <summary>A mouse click on a column header of the list.</summary>
    Private Sub ClickHeader(col As Integer)
        h.Ui(Sub()
                 ' Row index -1 selects the header cell. A point 5 pixels in from its top-left
                 ' corner lands inside that header.
                 Dim r As Rectangle = m.qgrdMasterFileData.GetCellDisplayRectangle(col, -1, False)
                 ' Down, up, then click, in the order a real click produces, so the grid sees the
                 ' press and release on the same header before the click.
                 For Each onEvent As String In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
                     ProgramHarness.Raise(m.qgrdMasterFileData, onEvent, New MouseEventArgs(MouseButtons.Left, 1, r.X + 5, r.Y + 5, 0))
                 Next
             End Sub)
    End Sub

    ''' <summary>Starts an action that shows a message box and gives the box's text once the action is over (a node
    ''' click and Retrieve Data both end by enabling Retrieve Data again).</summary>
    Private Function MessageOf(action As Action) As String
        ' Posted, not run through Ui, because a modal message box would keep a synchronous call
        ' from returning until the box is closed.
        h.Post(action)
        Dim text As String = h.TakeMessage()
        ' The wait's result is ignored, so the text is returned even if Retrieve Data never comes
        ' back on within the wait.
        h.WaitFor(Function() m.tsmProcess.Enabled)
        Return text
    End Function

    ''' <summary>Options, Retrieve Data (F2).</summary>
    Private Sub Retrieve()
        ' PerformClick runs Retrieve Data to its end before Ui returns, so Column can be read
        ' straight after.
        h.Ui(Sub() m.tsmProcess.PerformClick())
    End Sub

    ''' <summary>The values of a grid column in the rows shown.</summary>
    Private Function Column(col As Integer) As String()
        ' The new-row placeholder and rows hidden by a filter such as Hide Inactive are left out.
        ' Values are trimmed because codes are stored padded.
        Return h.Ui(Function() m.qgrdMasterFileData.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow AndAlso r.Visible) _
                                .Select(Function(r) CStr(r.Cells(col).Value).Trim()).ToArray())
    End Function

    ''' <summary>Adds a record through the program's own server call (05.04).</summary>
    Private Sub Add(mfid As String, key As String, body As String, Optional fy As String = Nothing)
        ' Writes through the server call directly, with no form involved, always for district 01
        ' and, unless fy is given, for the session's year. The call's result is dropped.
        h.Ui(Function() GlobalServerCalls.CallForMasterfileRecord(New GlobalServerCalls.RecordCall With {
            .MFID = mfid, .District = "01", .FY = If(fy, TELTANORClass.UserYear), .MFKey = key, .RC_AdditionalData = body},
            GlobalServerCalls.MFOption.MF_OPTION_ADD))
    End Sub

    ''' <summary>A simple masterfile record: code, name, abbreviation.</summary>
    Private Sub AddSimple(mfid As String, code As String, name As String)
        ' The name must be at most 30 characters, because PadRight does not cut. For example,
        ' "BETA UNIT" becomes 30 spaces, then "BETA UNIT" and 21 spaces, then "BETA UNI".
        Add(mfid, code, Space(30) & name.PadRight(30) & Left(name, 8))
    End Sub

    Private Function NewFiles(pattern As String, before As String()) As String()
        ' before must be taken before the action runs. Except compares full paths, so only files
        ' the action wrote are left.
        Return Directory.GetFiles(h.PrintDir, pattern).Except(before).ToArray()
    End Function
#End Region

#Region "Start (J1-J3)"
    <Fact>
    Public Sub J01_StartConnectsAndLoadsTheUsersDistrict()
        ' Start must not leave a message box waiting.
        Assert.Null(h.TakeMessage(0))
        ' All four values are read in one Ui call, so they reflect the same moment.
        Dim state = h.Ui(Function() Tuple.Create(m.tvMasterfiles.Nodes.Count, m.qtbDiNo.Text, m.Text, modGlobal._booDistrictFound))
        Assert.True(state.Item1 > 0)
        Assert.Equal("01", state.Item2)
        Assert.Contains("01 - CEDAR VALLEY UNIFIED SCHOOLS", state.Item3)
        Assert.True(state.Item4)
    End Sub

    <Fact>
    Public Sub J02_TreeFollowsTheDefinitionsAndTheSecurity()
        Dim nodes As List(Of String) = Tree()
        Assert.Contains("Personnel\Personnel Code Files\Bargaining Units (BU)|DOCOPTIONS", nodes)
        Assert.Contains("Credentials\Credentials (CR/C)|DOCOPTIONS", nodes)
        Assert.Contains("Personnel\Personnel Code Files\Tests (TM)|DOCLOCKED", nodes)
        Assert.Contains("Personnel\Personnel Code Files\Experience Levels (EX)|DOCNOACCESS", nodes)
        Assert.Contains("Credentials\Credential Types (CT/C)|DOCLOCKED", nodes)
        ' Files the security hides have no node at all, not even a DOCNOACCESS one.
        Assert.DoesNotContain(nodes, Function(n) n.Contains("(SK)"))
        ' A subfolder whose files are all hidden (Payroll Tax Tables\Federal) must not stop the start; a folder whose
        ' files are all hidden (District Setup) is left out.
        Dim store As String = ProgramHarness.NewStore(Sub(f) ProgramHarness.SetFlags(f, "TT01|63|O", "TT03|63|O",
                                                          "DP  |63|O", "LO  |63|O", "LOC |63|O", "HO  |63|O"))
        ' RunAlone starts a separate copy of the program on the given store. Item1 is its exit
        ' code and Item2 the text it printed.
        Dim printed As String = ProgramHarness.RunAlone(store).Item2
        Assert.Contains("STARTED", printed)
        Assert.Contains("FOLDER:Payroll", printed)
        Assert.DoesNotContain("FOLDER:District Setup", printed)
    End Sub

    <Fact>
    Public Sub J03_WarnsWhenTheDistrictRecordOfTheYearIsAbsent()
        ' The district record is made for the seeded year; then the session moves to a year without one.
        Dim year As String = ((CInt(TELTANORClass.UserYear) + 90) Mod 100).ToString("00")
        Dim store As String = ProgramHarness.NewStore(
            Sub(f)
                Dim districts As IList(Of String) = New TELTANORSystem.StandIn.StandInServer(f).XdsTable("GLDSYS.DISTRICT")
                Dim session As String = Path.Combine(f, "session.txt")
                ' Only the UserYear line of session.txt is rewritten. With UserYear "26", the year
                ' becomes (26 + 90) Mod 100 = 16, written as "16", which has no district record.
                File.WriteAllLines(session, File.ReadAllLines(session).Select(Function(l) If(l.StartsWith("UserYear="), "UserYear=" & year, l)).ToArray())
            End Sub)
        Assert.Contains("MSG:A district record for district 01 year " & year & " was not found", ProgramHarness.RunAlone(store).Item2)
    End Sub
#End Region

#Region "Tree (J4-J7)"
    <Fact>
    Public Sub J04_CollapseExpandAndEnterOnAFolder()
        Press(m.tsbCollapseAllBranches)
        Assert.True(h.Ui(Function() m.tvMasterfiles.Nodes.Cast(Of TreeNode)().All(Function(n) Not n.IsExpanded)))
        Dim expanded As Boolean = h.Ui(Function()
                                           ' Benefits is a top-level folder. Selecting it and
                                           ' raising a key-up of Enter is how the user opens it
                                           ' from the keyboard.
                                           m.tvMasterfiles.SelectedNode = m.tvMasterfiles.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "Benefits")
                                           ProgramHarness.Raise(m.tvMasterfiles, "OnKeyUp", New KeyEventArgs(Keys.Enter))
                                           Return m.tvMasterfiles.SelectedNode.IsExpanded
                                       End Function)
        Assert.True(expanded)
        ' Collapse went through the toolbar and expand goes through the menu, so both routes are
        ' exercised.
        h.Ui(Sub() m.tsmExpandAllBranches.PerformClick())
        Assert.True(h.Ui(Function() m.tvMasterfiles.Nodes.Cast(Of TreeNode)().All(Function(n) n.IsExpanded)))
    End Sub

    <Fact>
    Public Sub J05_SearchHighlightsMatchingFilesAndOpensTheirFolders()
        ' The search control's inner TextBox fires the search when its text changes, so no key or
        ' button is needed.
        Dim box As TextBox = h.Ui(Function() m.TeltanorSearchBoxWF1.Controls.OfType(Of TextBox)().First())
        h.Ui(Sub() m.tsmCollapseAllBranches.PerformClick())
        h.Ui(Sub() box.Text = "bargain")
        ' The match opens BU's parent and grandparent but not BMCA's folder, which holds no match.
        Dim found = h.Ui(Function() Tuple.Create(Node("BU").BackColor, Node("BU").Parent.IsExpanded, Node("BU").Parent.Parent.IsExpanded, Node("BMCA").Parent.IsExpanded))
        Assert.Equal(Color.Yellow, found.Item1)
        Assert.True(found.Item2 AndAlso found.Item3)
        Assert.False(found.Item4)
        h.Ui(Sub() box.Text = "")
        ' Clearing the search puts the node back to the tree's own back colour.
        Assert.Equal(h.Ui(Function() m.tvMasterfiles.BackColor), h.Ui(Function() Node("BU").BackColor))
    End Sub

    <Fact>
    Public Sub J06_StartupOptionsComeFromTheSettingsAndExcludeEachOther()
        ' Kept as a function so each call re-reads the four values after a click.
        Dim options As Func(Of String) = Function() h.Ui(Function() String.Join(",", m.tsmExpandTreeOnStartup.Checked, m.tsmExpandTreeOnStartup.Enabled,
                                                                             m.tsmPreserveExpandedBranches.Checked, m.tsmPreserveExpandedBranches.Enabled))
        ' As read from the settings, Expand on Startup is checked and Preserve Expanded Branches
        ' is off and disabled.
        Assert.Equal("True,True,False,False", options())
        h.Ui(Sub() m.tsmExpandTreeOnStartup.PerformClick())
        h.Ui(Sub() m.tsmPreserveExpandedBranches.PerformClick())
        Assert.Equal("False,False,True,True", options())
        h.Ui(Sub() m.tsmPreserveExpandedBranches.PerformClick())
        h.Ui(Sub() m.tsmExpandTreeOnStartup.PerformClick())
        Assert.Equal("True,True,False,False", options())
    End Sub

    <Fact>
    Public Sub J07_TreeColoursComeFromTheSettingsAndThePreferences()
        ' The tree's back colour comes from the settings as Honeydew.
        Assert.Equal(Color.Honeydew.ToArgb(), h.Ui(Function() m.tvMasterfiles.BackColor.ToArgb()))
        Dim bold As Boolean = h.Ui(Function() m.tvMasterfiles.Font.Bold)
        ' Posted because the preferences dialog is modal.
        h.Post(Sub() m.tsmMainTreeColor.PerformClick())
        Dim prefs As frmPreferences = h.OpenForm(Of frmPreferences)()
        h.Ui(Sub()
                 ' The test flips whatever bold value it finds, so it works whichever value an
                 ' earlier run or test left behind.
                 prefs.chkBold.Checked = Not bold
                 prefs.btnOK.PerformClick()
             End Sub)
        Assert.True(h.WaitFor(Function() Not prefs.Visible))
        Assert.Equal(Not bold, h.Ui(Function() m.tvMasterfiles.Font.Bold))
        ' The new choice is also written back to the global setting, not just to the tree's font.
        Assert.Equal(Not bold, h.Ui(Function() modGlobal.SettingsTreeBold))
    End Sub
#End Region

#Region "File and Help menus (J8-J11)"
    <Fact>
    Public Sub J08_J10_ExitKeepsTheWindowSettingsUnlessClearSettingsIsChecked()
        ' Nothing changes the fresh store, so both runs start from the seeded settings.
        Dim store As String = ProgramHarness.NewStore(Nothing)
        Dim settings As String = Path.Combine(store, "settings.txt")
        Dim run = ProgramHarness.RunAlone(store)
        Assert.Equal(0, run.Item1)
        ' A normal exit saves the window's size under the GENERAL section.
        Assert.Contains("GENERAL|frmMain.WIDTH", File.ReadAllText(settings))
        run = ProgramHarness.RunAlone(store, clearSettings:=True)
        Assert.Equal(0, run.Item1)
        Assert.DoesNotContain("frmMain.WIDTH", File.ReadAllText(settings))
    End Sub

    <Fact>
    Public Sub J09_ShowStatusOpensTheStatusWindow()
        h.Ui(Sub() m.tsmShowStatus.PerformClick())
        ' The status window may open after the click returns, hence the wait. The window is closed
        ' before the assert, so it doesn't stay open for the tests that follow.
        Dim found As Boolean = h.WaitFor(Function() Application.OpenForms.Cast(Of Form)().Any(Function(f) f.Text = "HR Code Maintenance #2 - Status"))
        h.Ui(Sub() Application.OpenForms.Cast(Of Form)().First(Function(f) f.Text.EndsWith(" - Status")).Close())
        Assert.True(found)
    End Sub

    <Fact>
    Public Sub J11_AboutNamesTheProgram()
        ' Posted because the About box is modal, then closed by its title prefix.
        h.Post(Sub() m.tsmAbout.PerformClick())
        Assert.True(h.WaitFor(Function() Application.OpenForms.Cast(Of Form)().Any(Function(f) f.Text = "About HR Code Maintenance #2")))
        h.Ui(Sub() Application.OpenForms.Cast(Of Form)().First(Function(f) f.Text.StartsWith("About ")).Close())
    End Sub
#End Region

#Region "The list (J12-J20)"
    <Fact>
    Public Sub J12_ClickingAFileListsItsRecords()
        ' B2 is added before A1, so the list's order comes from sorting by code, not from the
        ' order the records were added.
        AddSimple("BU", "B2", "BETA UNIT")
        AddSimple("BU", "A1", "ALPHA UNIT")
        Click("BU")
        Assert.Equal({"A1", "B2"}, Column(0))
        Assert.Equal({"ALPHA UNIT", "BETA UNIT"}, Column(1))
        Assert.Equal("Bargaining Units  District Master File  (2 items)", h.Ui(Function() m.qlMasterFileInfo.Text))
    End Sub

    <Fact>
    Public Sub J12_FilesWithoutAccessOrNotEditedHereAreRefused()
        ' EX is one of the no-access files: the info label gives the reason and the grid is
        ' hidden.
        Click("EX")
        Assert.Equal("You do not have access to view this Master File (Experience Levels)", h.Ui(Function() m.qlMasterFileInfo.Text))
        Assert.False(h.Ui(Function() m.qgrdMasterFileData.Visible))
        ' CT is a locked file: the click only shows a message box pointing to the other
        ' maintenance program, so the text is taken through MessageOf.
        Dim message As String = MessageOf(ClickOn("CT"))
        Assert.Equal("Credential Types (CT/C)" & vbNewLine & "Please use QSSHRMaint to inspect, update, or add to this Masterfile.", message)
        ' Read only: listed, inspect allowed, change and add not.
        Click("TM")
        Assert.Equal("True,True,False,False", h.Ui(Function() String.Join(",", m.qgrdMasterFileData.Visible, m.tsbInspect.Enabled, m.tsbChange.Enabled, m.tsbAddNew.Enabled)))
    End Sub

    <Fact>
    Public Sub J13_FiltersNarrowTheListAndBadFiltersAreRefused()
        AddSimple("DT", "BA", "BACHELOR")
        AddSimple("DT", "MA", "MASTER")
        AddSimple("DT", "PH", "DOCTOR")
        Click("DT")
        h.Ui(Sub() m.qtbName.Text = "MAS")
        ' Only the name filter is set, and "MAS" matches only MASTER.
        Retrieve()
        Assert.Equal({"MA"}, Column(0))
        ' District 00 without the right to it is refused before the list is touched.
        h.Ui(Sub() m.qtbDiNo.Text = "00")
        ' District 00 is refused before anything is listed, so the MA list from the step before
        ' stays.
        Retrieve()
        Assert.Equal({"MA"}, Column(0))
        ' A code range with no start is refused after the list is emptied (accepted, it would list BA, MA and PH).
        h.Ui(Sub()
                 m.qtbDiNo.Text = "01"
                 m.qtbName.Text = ""
                 m.qtbCodeTo.Text = "PH"
             End Sub)
        ' A Code To value with no Code From is refused after the list has been cleared, so nothing
        ' is left.
        Retrieve()
        Assert.Empty(Column(0))
    End Sub

    <Fact>
    Public Sub J13_FiscalYearFilterListsTheChosenYear()
        ' With UserYear "26", the last year is (26 + 99) Mod 100 = 25. With "00", it wraps to
        ' "99".
        Dim lastYear As String = ((CInt(TELTANORClass.UserYear) + 99) Mod 100).ToString("00")
        Add("PB", "01" & TELTANORClass.UserYear & "B001", "01" & TELTANORClass.UserYear & "B001  CURRENT BONUS")
        Add("PB", "01" & lastYear & "B002", "01" & lastYear & "B002  LAST YEAR BONUS", lastYear)
        Click("PB")
        Assert.Equal({"B001"}, Column(1))  ' PB lists name, then code
        Dim thisYear As String = h.Ui(Function() m.qcboFilter.Text)
        ' The year box is put back in Finally, because the program and its filter are shared with
        ' later tests.
        Try
            h.Ui(Sub() m.qcboFilter.Text = "20" & lastYear)
            Retrieve()
            Assert.Equal({"B002"}, Column(1))
            h.Ui(Sub() m.qcboFilter.Text = "")
            ' An empty fiscal year is refused with a message box, so the click goes through
            ' MessageOf.
            Assert.Equal("Position Control Bonus Codes (PB)" & vbNewLine & "Please choose a fiscal year for this Masterfile.", MessageOf(Sub() m.tsmProcess.PerformClick()))
        Finally
            h.Ui(Sub() m.qcboFilter.Text = thisYear)
        End Try
    End Sub

    <Fact>
    Public Sub J14_ClearFilterEmptiesTheFilterBoxes()
        Click("SU")
        h.Ui(Sub()
                 m.qtbName.Text = "A"
                 m.qtbCode.Text = "B"
                 m.qtbCodeFrom.Text = "C"
                 m.qtbCodeTo.Text = "D"
                 m.qtbDiNo.Text = "07"
                 m.tsmClearFilter.PerformClick()
             End Sub)
        ' Clear Filter empties the four text boxes but sets the district back to 01 rather than
        ' leaving it empty.
        Assert.Equal(",,,,01", h.Ui(Function() String.Join(",", m.qtbName.Text, m.qtbCode.Text, m.qtbCodeFrom.Text, m.qtbCodeTo.Text, m.qtbDiNo.Text)))
    End Sub

    <Fact>
    Public Sub J15_WithoutAutoSelectAClickWaitsForRetrieveData()
        ' LG is listed first, so the info label names Leave Groups until something else is
        ' retrieved.
        Click("LG")
        h.Ui(Sub() m.tsmAutoSelect.PerformClick())
        Try
            ' With Auto Select off, clicking RO selects it but the label still names Leave Groups;
            ' only Retrieve Data lists Roll Codes.
            Click("RO")
            Assert.StartsWith("Leave Groups ", h.Ui(Function() m.qlMasterFileInfo.Text))
            Retrieve()
            Assert.StartsWith("Roll Codes ", h.Ui(Function() m.qlMasterFileInfo.Text))
        Finally
            ' Auto Select is turned back on through the toolbar, and the menu item's check follows
            ' it.
            Press(m.tsbAutoSelect)
        End Try
        Assert.True(h.Ui(Function() m.tsmAutoSelect.Checked))
    End Sub

    <Fact>
    Public Sub J16_HeaderClicksSortTheListUpAndDown()
        AddSimple("PG", "0003", "ZOOLOGY")
        AddSimple("PG", "0010", "ART")
        AddSimple("PG", "0200", "MUSIC")
        Click("PG")
        ' The codes are text, so "0003", "0010", "0200" is their order as listed.
        Assert.Equal({"0003", "0010", "0200"}, Column(0))
        ' frmMain keeps each column's last direction across files (a complex file lists sorted up on column 1), and a
        ' header click turns it round.
        ClickHeader(1)
        ' The first header click may sort either up or down, because the last direction for column
        ' 1 is kept across files, so both orders are accepted.
        Dim first As String() = Column(1)
        Assert.Contains(String.Join(",", first), {"ART,MUSIC,ZOOLOGY", "ZOOLOGY,MUSIC,ART"})
        ClickHeader(1)
        Assert.Equal(first.Reverse(), Column(1))
    End Sub

    <Fact>
    Public Sub J17_FocusResultsGridMovesTheFocusToTheList()
        Click("AR")
        h.Ui(Sub() m.mnuFocusResultsGrid.PerformClick())
        ' Focus may move after the menu click returns, hence the wait of up to 5 seconds.
        Assert.True(h.WaitFor(Function() m.qgrdMasterFileData.ContainsFocus, 5))
    End Sub

    <Fact>
    Public Sub J18_HideInactiveHidesExpiredCapAmounts()
        ' The body is the code, then a start date and an end date in yyyyMMdd form. OLDCAP ended
        ' on 20201231; NEWCAP runs to 20991231.
        Add("BMCA", "01OLDCAP", "01OLDCAP2020010120201231")
        Add("BMCA", "01NEWCAP", "01NEWCAP2020010120991231")
        Click("BMCA")
        Assert.True(h.Ui(Function() m.qchkHideInactive.Visible))
        h.Ui(Sub() m.qchkHideInactive.Checked = True)
        ' Checking the box alone re-filters the shown list; no Retrieve Data is needed.
        Assert.Equal({"NEWCAP"}, Column(0))
        h.Ui(Sub() m.qchkHideInactive.Checked = False)
        Assert.Equal({"NEWCAP", "OLDCAP"}, Column(0))
    End Sub

    <Fact>
    Public Sub J19_GridOutputWritesTheList()
        AddSimple("RO", "R9", "ROLL NINE")
        Click("RO")
        Dim before As String() = Directory.GetFiles(h.PrintDir, "*.csv")
        Press(m.tsbGridOutput)
        Dim written As String() = NewFiles("*.csv", before)
        ' Exactly one new CSV file is written by the press.
        Assert.Single(written)
        Assert.Contains("ROLL NINE", File.ReadAllText(written(0)))
    End Sub

    <Fact>
    Public Sub J20_PrintScreenWritesAnImageOfTheWindow()
        Dim before As String() = Directory.GetFiles(h.PrintDir, "*.png")
        Press(m.tsbPrintScreen)
        Dim written As String() = NewFiles("*.png", before)
        Assert.Single(written)
        Using picture As Image = Image.FromFile(written(0))
            ' The image is as wide as the main window, so the whole window was captured.
            Assert.Equal(h.Ui(Function() m.Width), picture.Width)
        End Using
    End Sub
#End Region

    <Fact>
    Public Sub J22_HiddenButtonsStayHiddenWithoutTheMarkerFile()
        Assert.False(h.Ui(Function() m.pnlHidden.Visible))
    End Sub

End Class
