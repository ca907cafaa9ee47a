' District authorized positions DAP and position-control positions DAPN (jobs J28, J30-J34, J58-J64),
' driven from frmMain as the user drives them (node, then Inspect/Change/Add), through the stand-in server.
' The reference lists a position needs (job codes and categories, locations, work calendars, experience
' levels, tests) are added once through the program's own masterfile call, under codes of their own (9xxx).

<Collection("Program")>
Public Class PositionTests

    Private ReadOnly h As ProgramHarness
    Private ReadOnly m As frmMain
    ''' <summary>
    ''' Shared across instances, because xUnit builds a new instance for each test, so the reference
    ''' lists are added once per run.
    ''' </summary>
    Private Shared _referenceData As Boolean

    Public Sub New(harness As ProgramHarness)
        h = harness
        m = harness.Main
        If Not _referenceData Then
            ' The flag is set before adding, so tests that come later never add the lists a second
            ' time.
            _referenceData = True
            AddReferenceData()
        End If
    End Sub

#Region "Helpers"
    Private ReadOnly Property FY As String
        Get
            ' A two-digit year: the code puts "20" in front of it for full years and adds one to
            ' it for the next year.
            Return TELTANORClass.UserYear
        End Get
    End Property

    Private Sub Add(mfid As String, key As String, body As String, Optional yr As String = "")
        ' District "01" is fixed. An empty year is used for lists that are not kept by year. The
        ' call's result is not checked.
        h.Ui(Function() GlobalServerCalls.CallForMasterfileRecord(New GlobalServerCalls.RecordCall With {
            .MFID = mfid, .District = "01", .FY = yr, .MFKey = key, .RC_AdditionalData = body},
            GlobalServerCalls.MFOption.MF_OPTION_ADD))
    End Sub

    Private Sub AddReferenceData()
        ' A job code line is the key, the name padded to 30, the abbreviation padded to 8, and
        ' category 9001, all padded to the record's full size.
        Add("JC", "01900001", ("01900001" & "SCIENCE TEACHER".PadRight(30) & "SCITCH  " & "9001").PadRight(TELTANORSystem.Databases.PERPAY.M_JOB_CODE.GetSize("")))
        Add("JC", "01900002", ("01900002" & "LIBRARIAN".PadRight(30) & "LIBR    " & "9001").PadRight(TELTANORSystem.Databases.PERPAY.M_JOB_CODE.GetSize("")))
        Add("JB", "9001", Space(30) & "TEACHING STAFF".PadRight(30) & "TEACH   ")
        ' A location record is padded to the size of the location record plus its extension.
        Add("LOC", "019010", ("019010" & "NORTH CAMPUS".PadRight(30) & "NORTH   ").PadRight(TELTANORSystem.Databases.PERPAY.LOCATION.GetSize("") + TELTANORSystem.Databases.PERPAY.M_LOCATION_EXT.GetSize("")))
        Add("LOC", "019020", ("019020" & "SOUTH CAMPUS".PadRight(30) & "SOUTH   ").PadRight(TELTANORSystem.Databases.PERPAY.LOCATION.GetSize("") + TELTANORSystem.Databases.PERPAY.M_LOCATION_EXT.GetSize("")))
        ' Work calendars are added for both this year and the next, because the DAPN tests run in
        ' the next year.
        For Each yr In {FY, (CInt(FY) + 1).ToString("00")}
            Add("WC", "9001", "001" & "20" & yr & "9001" & "01" & yr & "TEACHER CALENDAR".PadRight(30), yr)
        Next
        Add("EX", "9T", Space(30) & "TEACHING YEARS".PadRight(30) & "TEACH   ")
        Add("TM", "9CBS", Space(30) & "BASIC SKILLS".PadRight(30) & "CBEST   ")
        Add("PB", "9B01", "01" & NextFY & "9B01  " & "LONGEVITY".PadRight(30) & "LONG    ", NextFY)
        ' A position-control salary schedule next year: schedule 90 model 00, steps 1-3, range A.
        Dim sched As String = "01" & NextFY & "9000"
        ' The schedule header carries "01" and "03", the step span named above.
        Add("SSN", sched, sched & "   " & "01" & "03" & "0000" & Space(12) & "TEACHER SALARY".PadRight(30) & Space(6), NextFY)
        Add("SSN", sched & "  A", sched & "A   " & "RANGE A".PadRight(30) & "RNGA    " & "00100" & "N", NextFY)
        For i As Integer = 1 To 3
            ' Step amounts are 4400000 + i × 100000, written as eleven digits with two implied
            ' decimals. Step 2 is "00004600000", which J64 reads as 46000.00.
            Add("SSN", sched & "CVA   " & i.ToString("00") & "01", sched & "01A   " & i.ToString("00") & (4400000 + i * 100000).ToString("00000000000"), NextFY)
        Next
    End Sub

    Private Function Node(mfid As String) As TreeNode
        ' Only leaf nodes are matched, on their trimmed Tag. First throws if the file has no node.
        Return AllNodes(m.tvMasterfiles.Nodes).First(Function(n) n.Nodes.Count = 0 AndAlso CStr(n.Tag).Trim = mfid)
    End Function

    Private Shared Function AllNodes(nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        Return nodes.Cast(Of TreeNode)().SelectMany(Function(n) {n}.Concat(AllNodes(n.Nodes)))
    End Function

    ''' <summary>Clicks the file's node (Auto Select lists it).</summary>
    Private Sub Click(mfid As String)
        h.Ui(Sub()
                 m.tvMasterfiles.SelectedNode = Node(mfid)
                 ' Setting SelectedNode alone would not run the tree's click handlers, so the
                 ' mouse click is raised as the user would give it.
                 ProgramHarness.Raise(m.tvMasterfiles, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(Node(mfid), MouseButtons.Left, 1, 0, 0))
             End Sub)
    End Sub

    ''' <summary>Starts a main-window command that opens a window, and gives the window of that type once loaded.</summary>
    Private Function Open(Of T As Form)(command As ToolStripMenuItem) As T
        ' The command is posted so that the window it opens, and any box shown on the way, do not
        ' block the test thread.
        h.Post(Sub() command.PerformClick())
        Dim f As T = h.OpenForm(Of T)(30)
        Assert.NotNull(f)
        ' The wait for the main window's busy cursor is not asserted: after 60 seconds the form is
        ' returned anyway.
        h.WaitFor(Function() m.Cursor <> Cursors.WaitCursor, 60)
        Return f
    End Function

    ''' <summary>Answers the program's message box with the button of that text; gives the box's text.</summary>
    Private Function Answer(button As String) As String
        Dim box As Form = Nothing
        Assert.True(h.WaitFor(Function()
                                  ' Only the program's own box type is matched, by its type name.
                                  box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                                  Return box IsNot Nothing
                              End Function, 20))
        Return h.Ui(Function()
                        ' The box's text is read from its private field by reflection before the
                        ' button closes the box.
                        Dim text As String = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                        ' Accelerator marks are ignored, so "&Yes" matches "Yes". First throws if
                        ' no button has that text.
                        box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = button).PerformClick()
                        Return text
                    End Function)
    End Function

    Private Shared Function Ctl(Of T As Control)(f As Form, name As String) As T
        ' The search covers nested containers. Indexing (0) throws if no control has the name.
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Fills what a position needs (name, abbreviation, job code, work location, calendar, start date) and
    ''' two requirements (a test with its score, experience with its years).</summary>
    Private Sub FillPosition(f As Form, name As String, abbr As String)
        h.Ui(Sub()
                 Ctl(Of TextBox)(f, "txtName").Text = name
                 Ctl(Of TextBox)(f, "txtAbbr").Text = abbr
                 Pick(Ctl(Of ComboBox)(f, "cboJobCode"), "SCIENCE TEACHER")
                 Pick(Ctl(Of ComboBox)(f, "cboLocation"), "NORTH CAMPUS")
                 Pick(Ctl(Of ComboBox)(f, "cboWorkCalendar"), "TEACHER CALENDAR")
                 ' August 15 of 2000+FY−1: for FY "26" that is 2025-08-15.
                 Ctl(Of TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2)(f, "dtpPosStart").DateOnScreen = New Date(2000 + CInt(FY) - 1, 8, 15)
                 Pick(Ctl(Of ComboBox)(f, "cboTest1"), "BASIC SKILLS")
                 ' The score "41" comes back as "0041" and the years "3" as "03", as J58 asserts.
                 Ctl(Of TextBox)(f, "txtTest1").Text = "41"
                 Pick(Ctl(Of ComboBox)(f, "cboExperience1"), "TEACHING YEARS")
                 Ctl(Of TextBox)(f, "txtYears1").Text = "3"
             End Sub)
    End Sub

    Private Sub CloseForm(f As Form)
        h.Post(Sub() f.Close())
        ' Closing may raise the unsaved-changes question, so the wait also ends as soon as a
        ' message box appears.
        h.WaitFor(Function() Not f.Visible OrElse Application.OpenForms.Cast(Of Form)().Any(Function(x) x.GetType().Name = "MessageBoxForm"), 20)
        ' "No" drops the unsaved changes, as J59's return to Inspect shows, so the form closes
        ' without saving.
        If h.Ui(Function() f.Visible) Then Answer("No")
        Assert.True(h.WaitFor(Function() Not f.Visible, 20))
    End Sub

    Private Function StoreText(mfid As String) As String
        Dim file As String = Path.Combine(h.Store, "mf", mfid & ".txt")
        ' A file with no records yet reads as "", so Contains-type asserts about it still run.
        Return If(IO.File.Exists(file), IO.File.ReadAllText(file), "")
    End Function

    ''' <summary>Picks the first item of a combo whose text holds the given text, as the user picks it.</summary>
    Private Shared Sub Pick(cbo As ComboBox, text As String)
        For i As Integer = 0 To cbo.Items.Count - 1
            ' The first item whose shown text contains the text wins, so a short text such as "02
            ' - " must not match an earlier item.
            If cbo.GetItemText(cbo.Items(i)).Contains(text) Then
                ' Setting SelectedIndex raises the combo's change events, as a user's pick does.
                cbo.SelectedIndex = i
                Return
            End If
        Next
        Throw New ArgumentException(text & " not in " & cbo.Name)
    End Sub
#End Region

#Region "J58 DAP, J59 DAPN"
    ''' <summary>The year after this one: the district does not number its positions then (12.29), the user does.</summary>
    Private ReadOnly Property NextFY As String
        Get
            ' Mod 100 wraps year "99" to "00".
            Return ((CInt(FY) + 1) Mod 100).ToString("00")
        End Get
    End Property

    ''' <summary>Lists the file in the year (frmMain's fiscal year box, Retrieve Data), runs the action, and sets
    ''' the year back.</summary>
    Private Sub InYear(mfid As String, yr As String, action As Action)
        Dim thisYear As String = h.Ui(Function() m.qcboFilter.Text)
        Try
            ' The year box takes the full year, for example "2027".
            h.Ui(Sub() m.qcboFilter.Text = "20" & yr)
            Click(mfid)
            ' Process (Retrieve Data) lists the file in the chosen year. A node click alone leaves
            ' it in the old year.
            h.Ui(Sub() m.tsmProcess.PerformClick())
            action()
        Finally
            ' Only the year box's text is set back; the file is not listed again.
            h.Ui(Sub() m.qcboFilter.Text = thisYear)
        End Try
    End Sub

    Private Sub EnterAccount(grid As DataGridView, row As Integer, percent As String, account As String)
        Dim g = CType(grid, TELTANORSystem.GUI.Controls.TELTANORGridNET)
        ' Column 1 holds the percent and column 4 the account.
        g.SetCellValue(1, row, percent)
        g.SetCellValue(4, row, account)
    End Sub

    Private Function Accounts(grid As DataGridView) As String
        Dim g = CType(grid, TELTANORSystem.GUI.Controls.TELTANORGridNET)
        ' Three rows are read. An empty row gives " ", as the asserts ending in "| " show.
        Return String.Join("|", Enumerable.Range(0, 3).Select(Function(r) CStr(g.GetCellValue(1, r)) & " " & CStr(g.GetCellValue(4, r))))
    End Function

    <Fact>
    Public Sub J58_AddChangeInspectAndDeleteADistrictPosition()
        ' This year the district numbers its positions: the server gives the number.
        Click("DAP")
        Dim f As frmDAPMF = Open(Of frmDAPMF)(m.tsmAddNewDownloadDefinition)
        Assert.True(h.WaitFor(Function() f.Visible AndAlso f.txtPosition.Text = "*AUTO*", 30))
        ' What the user can use at each step: Add opens the fields and Save, then Change, Inspect, Delete.
        Dim usable As Func(Of String) = Function() h.Ui(Function() String.Join("", {f.txtName.Editable, f.tsbSaveandStay.Enabled, f.tsbChange.Enabled, f.tsbInspect.Enabled, f.tsbDelete.Enabled}.Select(Function(b) If(b, "1", "0"))))
        FillPosition(f, "SCIENCE TEACHER NORTH", "SCINORTH")
        Assert.Equal("11010", usable())
        h.Post(Sub() f.tsbSaveandStay.PerformClick())
        Dim added As String = Answer("OK")
        Assert.Matches("^Position \d{6} Added$", added)
        ' "Position " is nine characters long, so the number is characters 10 to 15 of "Position
        ' 000123 Added".
        Dim code As String = Mid(added, 10, 6)
        ' After its message the form reloads the saved position, so the reads below wait for the
        ' busy cursor to clear.
        h.WaitFor(Function() f.Cursor <> Cursors.WaitCursor)
        Assert.Equal(code & "|SCIENCE TEACHER NORTH|0041|03", h.Ui(Function() f.txtPosition.Text & "|" & f.txtName.Text & "|" & f.txtTest1.Text & "|" & f.txtYears1.Text))
        Assert.Equal("00101", usable())

        ' Accounts are entered in Change (the Add screen keeps them closed): two lines.
        h.Ui(Sub()
                 f.tsbChange.PerformClick()
                 f.TabAddresses.SelectedTab = f.tabAccounts
                 EnterAccount(f.grdMain, 0, "60.00", "01-0000-1100")
                 ' 60 plus 40 makes the 100 percent the form requires (see J59's refused 90).
                 EnterAccount(f.grdMain, 1, "40.00", "01-0000-1200")
                 f.txtName.Text = "SCIENCE TEACHER N"
             End Sub)
        Assert.Equal("11010", usable())
        h.Post(Sub() f.tsbSaveandStay.PerformClick())
        Assert.Equal("Position " & code & " Saved", Answer("OK"))
        h.WaitFor(Function() f.Cursor <> Cursors.WaitCursor)
        h.Ui(Sub() f.tsbInspect.PerformClick())
        Assert.Equal("SCIENCE TEACHER N", h.Ui(Function() f.txtName.Text))
        ' Inspect shows the saved name and both lines; the third row is empty.
        Assert.Equal("60.00 01-0000-1100|40.00 01-0000-1200| ", h.Ui(Function() Accounts(f.grdMain)))

        h.Post(Sub() f.tsbDelete.PerformClick())
        ' The confirmation is answered first, then the done message.
        Assert.Equal("Are you sure you want to delete this Position?", Answer("OK"))
        Assert.Equal("Position " & code & " was deleted.", Answer("OK"))
        Assert.DoesNotContain("01" & FY & code, StoreText("DAP"))
        ' Deleting the position also removes its account lines.
        Assert.DoesNotContain("01" & FY & code, StoreText("DAP-ACCT"))
        CloseForm(f)
    End Sub

    <Fact>
    Public Sub J59_AddAPositionControlPositionWithAccountsRequirementsAndOwnNumber()
        ' Next year the district does not number its positions: the user types the number.
        InYear("DAPN", NextFY,
               Sub()
                   Dim f As frmDAPNMF = Open(Of frmDAPNMF)(m.tsmAddNewDownloadDefinition)
                   ' Next year the number box opens editable and empty, instead of showing *AUTO*.
                   Assert.True(h.WaitFor(Function() f.Visible AndAlso f.txtPosition.Editable, 30))
                   Assert.Equal("", h.Ui(Function() f.txtPosition.Text))
                   FillPosition(f, "LIBRARIAN SOUTH", "LIBSOUTH")
                   h.Ui(Sub()
                            f.txtPosition.Text = "000700"
                            f.TabAddresses.SelectedTab = f.tabAccounts
                            EnterAccount(f.grdMain, 0, "50.00", "01-0000-1100")
                            EnterAccount(f.grdMain, 1, "50.00", "01-0000-1300")
                        End Sub)
                   h.Post(Sub() f.tsbSaveandStay.PerformClick())
                   Assert.Equal("Position 000700 Added", Answer("OK"))
                   h.WaitFor(Function() f.Cursor <> Cursors.WaitCursor)
                   Assert.Equal("000700|LIBRARIAN SOUTH|0041|50.00 01-0000-1100|50.00 01-0000-1300| ", h.Ui(Function() f.txtPosition.Text & "|" & f.txtName.Text & "|" & f.txtTest1.Text & "|" & Accounts(f.grdMain)))
                   ' The test code 9CBS given in FillPosition is stored among the position's
                   ' requirements.
                   Assert.Contains("9CBS", StoreText("DAPN-REQ"))
                   ' Saved: the user can change, delete or add again, not save.
                   Assert.Equal("0111", h.Ui(Function() String.Join("", {f.tsbSaveandStay.Enabled, f.tsbChange.Enabled, f.tsbDelete.Enabled, f.tsbAdd.Enabled}.Select(Function(b) If(b, "1", "0")))))

                   ' The same number again is refused (13.05 finds it).
                   h.Ui(Sub() f.tsbAdd.PerformClick())
                   FillPosition(f, "LIBRARIAN TWO", "LIBTWO")
                   h.Ui(Sub()
                            f.txtPosition.Text = "000700"
                            f.TabAddresses.SelectedTab = f.tabAccounts
                            EnterAccount(f.grdMain, 0, "100.00", "01-0000-1100")
                        End Sub)
                   h.Post(Sub() f.tsbSaveandStay.PerformClick())
                   ' This second add is made in the form's Add mode, which is still open when the
                   ' next step starts.
                   Assert.Equal("The position number entered already exists.", Answer("OK"))

                   ' Back to Inspect (dropping the refused add), pick the position and delete it.
                   h.Post(Sub() f.tsbInspect.PerformClick())
                   ' Inspect with the refused add unsaved asks first, and "No" drops it.
                   Assert.StartsWith("You have unsaved changes", Answer("No"))
                   h.Ui(Sub() Pick(f.cboSelectPosition, "000700"))
                   h.Post(Sub() f.tsbDelete.PerformClick())
                   Assert.Equal("Are you sure you want to delete this Position?", Answer("OK"))
                   Assert.Equal("Position 000700 was deleted.", Answer("OK"))
                   ' Deleting the position also removes its requirements.
                   Assert.DoesNotContain("01" & NextFY & "000700", StoreText("DAPN-REQ"))
                   CloseForm(f)
               End Sub)
    End Sub

#End Region

#Region "Own checks of the position forms"
    <Fact>
    Public Sub J58_APositionWithoutAbbreviationIsRefusedByTheForm()
        Click("DAP")
        Dim f As frmDAPMF = Open(Of frmDAPMF)(m.tsmAddNewDownloadDefinition)
        Assert.True(h.WaitFor(Function() f.Visible AndAlso f.txtPosition.Text = "*AUTO*", 30))
        FillPosition(f, "NO ABBREVIATION", "")
        ' The snapshot is compared after the refusal, to prove that nothing was stored.
        Dim before As String = StoreText("DAP")
        h.Post(Sub() f.tsbSaveandStay.PerformClick())
        Assert.Equal("An Abbreviation must be entered.", Answer("OK"))
        Assert.Equal(before, StoreText("DAP"))
        CloseForm(f)
    End Sub

    <Fact>
    Public Sub J59_AccountLinesThatDoNotMakeAHundredPercentAreRefusedByTheForm()
        InYear("DAPN", NextFY,
               Sub()
                   Dim f As frmDAPNMF = Open(Of frmDAPNMF)(m.tsmAddNewDownloadDefinition)
                   Assert.True(h.WaitFor(Function() f.Visible AndAlso f.txtPosition.Editable, 30))
                   FillPosition(f, "HALF FUNDED", "HALF")
                   h.Ui(Sub()
                            f.txtPosition.Text = "000790"
                            ' 50 plus 40 is 90, short of 100. Here the lines go into the grid
                            ' without its tab being shown.
                            EnterAccount(f.grdMain, 0, "50.00", "01-0000-1100")
                            EnterAccount(f.grdMain, 1, "40.00", "01-0000-1200")
                        End Sub)
                   h.Post(Sub() f.tsbSaveandStay.PerformClick())
                   ' The message starts with a space, as the program words it.
                   Assert.Equal(" error: the total percent must equal 100%.", Answer("OK"))
                   ' The 90 percent position was not stored.
                   Assert.DoesNotContain(NextFY & "000790", StoreText("DAPN"))
                   CloseForm(f)
               End Sub)
    End Sub
#End Region

#Region "J63 pick a position, J64 salary placement"
    <Fact>
    Public Sub J63_PickTheSupervisingPositionFromTheListWithFilterSortAndRange()
        Click("DAP")
        Dim f As frmDAPMF = Open(Of frmDAPMF)(m.tsmAddNewDownloadDefinition)
        Assert.True(h.WaitFor(Function() f.Visible AndAlso f.txtPosition.Text = "*AUTO*", 30))
        Dim codes As New List(Of String)
        For Each p In {"LIBRARIAN EAST|LIBEAST", "COUNSELOR WEST|CNSWEST"}
            ' After each save, Add starts a fresh position, so the form ends in Add for the
            ' supervisor pick.
            FillPosition(f, p.Split("|"c)(0), p.Split("|"c)(1))
            h.Post(Sub() f.tsbSaveandStay.PerformClick())
            codes.Add(Mid(Answer("OK"), 10, 6))
            h.WaitFor(Function() f.Cursor <> Cursors.WaitCursor)
            h.Ui(Sub() f.tsbAdd.PerformClick())
        Next

        ' A new position's supervisor, picked from the list of this year's positions (12.22).
        ' (Mono's PerformClick skips a button it deems unselectable: the click is raised.)
        h.Post(Sub() ProgramHarness.Raise(f.UcD_Dist_Position1.Button1, "OnClick", EventArgs.Empty))
        Dim sel As frmMasterFileSelect = h.OpenForm(Of frmMasterFileSelect)(20)
        Assert.NotNull(sel)
        Dim items As Func(Of String()) = Function() h.Ui(Function() sel.qlstBxFrom.Items.Cast(Of Object)().Select(Function(x) x.ToString()).ToArray())
        ' The item shows the code, " - ", the name, 17 spaces in this case, then the abbreviation
        ' padded to eight in parentheses.
        Assert.Contains(codes(0) & " - LIBRARIAN EAST" & Space(17) & "(LIBEAST )", items())
        Assert.Contains(codes(1) & " - COUNSELOR WEST" & Space(17) & "(CNSWEST )", items())
        ' Filter: names starting with LIB.
        h.Ui(Sub()
                 sel.tsbFilterByName.PerformClick()
                 sel.tsbRangeStartsWith.PerformClick()
                 sel.tstFilterFrom.Text = "LIB"
                 sel.tsbApplyFilter.PerformClick()
             End Sub)
        ' The first six characters of each item are the position code.
        Dim codesListed As Func(Of String) = Function() String.Join(",", items().Select(Function(x) Left(x, 6)))
        ' Only LIBRARIAN EAST starts with LIB, so COUNSELOR WEST is filtered out.
        Assert.Equal(codes(0), codesListed())
        ' Range of codes: the second position only.
        h.Ui(Sub()
                 sel.tsbFilterByCode.PerformClick()
                 sel.tsbRangeNormal.PerformClick()
                 sel.tstFilterFrom.Text = codes(1)
                 sel.tstFilterTo.Text = codes(1)
                 sel.tsbApplyFilter.PerformClick()
             End Sub)
        Assert.Equal(codes(1), codesListed())
        ' No filter, sorted by name down: COUNSELOR WEST comes after LIBRARIAN EAST.
        h.Ui(Sub()
                 sel.tsbFilterOff.PerformClick()
                 sel.tsbSortbyNameDescending.PerformClick()
             End Sub)
        Dim sorted As List(Of String) = codesListed().Split(","c).ToList()
        ' Keeping only the two new codes ignores other positions of the year. In descending name
        ' order LIBRARIAN comes before COUNSELOR.
        Assert.Equal(codes(0) & "," & codes(1), String.Join(",", sorted.Where(Function(c) codes.Contains(c))))
        h.Ui(Sub()
                 ' The index in the sorted list is the item's index in the list box, because the
                 ' list shows that same order.
                 sel.qlstBxFrom.SelectedIndex = sorted.IndexOf(codes(0))
                 sel.btnAdd.PerformClick()
                 sel.tsbReturn.PerformClick()
             End Sub)
        Assert.True(h.WaitFor(Function() Not sel.Visible, 10), "select form still open")
        ' Add and Return fill the supervisor's number and name on the position form.
        Assert.Equal(codes(0) & "|LIBRARIAN EAST", h.Ui(Function() f.UcD_Dist_Position1.txtSupPosition.Text & "|" & f.UcD_Dist_Position1.txtSupPositionName.Text))
        CloseForm(f)
    End Sub

    <Fact>
    Public Sub J64_PlaceAPositionOnASalaryScheduleRangeAndStep()
        InYear("DAPN", NextFY,
               Sub()
                   Dim f As frmDAPNMF = Open(Of frmDAPNMF)(m.tsmAddNewDownloadDefinition)
                   Assert.True(h.WaitFor(Function() f.Visible AndAlso f.txtPosition.Editable, 30))
                   FillPosition(f, "PLACED TEACHER", "PLACED")
                   h.Ui(Sub()
                            f.txtPosition.Text = "000710"
                            EnterAccount(f.grdMain, 0, "100.00", "01-0000-1100")
                            Pick(f.Placement1.cboPlacementSS, "90 - TEACHER SALARY")
                            Pick(f.Placement1.cboPlacementRange, "A    - RANGE A")
                            ' "02 - " picks step 2, whose amount was stored as 4600000.
                            Pick(f.Placement1.cboPlacementStep, "02 - ")
                        End Sub)
                   ' 4600000 with two implied decimals is 46000.00.
                   Assert.Equal("46000.00", h.Ui(Function() f.Placement1.GetCellAmount()))
                   h.Post(Sub() f.tsbSaveandStay.PerformClick())
                   Assert.Equal("Position 000710 Added", Answer("OK"))
                   h.WaitFor(Function() f.Cursor <> Cursors.WaitCursor)
                   ' The range comes back padded to four characters.
                   Assert.Equal("90|A   |02", h.Ui(Function() f.Placement1.SalarySchedule & "|" & f.Placement1.Range & "|" & f.Placement1.Step))
                   ' The stored line carries the schedule 90, the range "A   " and the step 02
                   ' together.
                   Assert.Contains("01" & NextFY & "90A   02", StoreText("DAPN"))
                   CloseForm(f)
               End Sub)
    End Sub
#End Region

#Region "J61 employees of a position, J62 refresh the reference lists"
    ''' <summary>Adds a district position this year (the server numbers it); gives its number.</summary>
    Private Function AddDistrictPosition(f As frmDAPMF, name As String, abbr As String) As String
        FillPosition(f, name, abbr)
        h.Post(Sub() f.tsbSaveandStay.PerformClick())
        Dim added As String = Answer("OK")
        Assert.Matches("^Position \d{6} Added$", added)
        h.WaitFor(Function() f.Cursor <> Cursors.WaitCursor)
        ' Characters 10 to 15 of "Position nnnnnn Added" are the number.
        Return Mid(added, 10, 6)
    End Function

    <Fact>
    Public Sub J61_SearchTheEmployeesOfAPosition()
        Click("DAP")
        Dim f As frmDAPMF = Open(Of frmDAPMF)(m.tsmAddNewDownloadDefinition)
        Assert.True(h.WaitFor(Function() f.Visible AndAlso f.txtPosition.Text = "*AUTO*", 30))
        Dim code As String = AddDistrictPosition(f, "NURSE CENTRAL", "NURSEC")
        Dim log As String = Path.Combine(h.Store, "server.log")
        ' The log's length is taken before the search, so only lines written after it are looked
        ' at.
        Dim before As Integer = IO.File.ReadAllLines(log).Length
        h.Ui(Sub() f.TabAddresses.SelectedTab = f.tabList)
        Assert.True(h.Ui(Function() f.tsbSearchForEmployees.Enabled))
        h.Ui(Sub() f.tsbSearchForEmployees.PerformClick())
        ' The search asks for the employees of this district, year and position (12.28); none hold it yet.
        Dim asked As String = IO.File.ReadAllLines(log).Skip(before).First(Function(l) l.Contains("GENERAL 12.28"))
        ' The request carries district 01, the year and the new code.
        Assert.Contains("DAP 01" & FY & "00120" & FY & code, asked)
        Assert.Equal(0, h.Ui(Function() f.grdList.Rows.Count))
        ' With no employee holding the position, nothing is assigned and the whole total FTE is
        ' open.
        Assert.Equal("1.0000|.0000|1.0000", h.Ui(Function() f.txtTotalFTE.Text & "|" & f.txtAssignedFTE.Text & "|" & f.txtOpenFTE.Text))
        CloseForm(f)
    End Sub

    <Fact>
    Public Sub J62_RefreshTheJobCodeListAfterAJobCodeIsAdded()
        Click("DAP")
        Dim f As frmDAPMF = Open(Of frmDAPMF)(m.tsmAddNewDownloadDefinition)
        Assert.True(h.WaitFor(Function() f.Visible AndAlso f.txtPosition.Text = "*AUTO*", 30))
        Dim listed As Func(Of Boolean) = Function() f.cboJobCode.Items.Cast(Of Object)().Any(Function(x) f.cboJobCode.GetItemText(x).Contains("SCHOOL NURSE"))
        ' Once the form is open, a job code added on the server is not shown until the list is
        ' refreshed.
        Assert.False(h.Ui(listed))
        Add("JC", "01900003", ("01900003" & "SCHOOL NURSE".PadRight(30) & "NURSE   " & "9001").PadRight(TELTANORSystem.Databases.PERPAY.M_JOB_CODE.GetSize("")))
        ' Refresh Job Codes reloads the combo from the server.
        h.Ui(Sub() f.mnuRefreshJobCodes.PerformClick())
        Assert.True(h.Ui(listed))
        CloseForm(f)
    End Sub
#End Region

#Region "J60 function allocations"
    ''' <summary>Runs the action with the stand-in server's site keeping position-control function allocations (server
    ''' data type QDBI: frmDAPNMF then shows its Functions tab and Add Allocation).</summary>
    Private Sub AtAllocationSite(action As Action)
        Dim session = ProgramHarness.ServerSession()
        ' The previous type is kept so that the Finally can put it back for other tests.
        Dim dataType As String = session("ServerDataType")
        session("ServerDataType") = "QDBI"
        Try
            action()
        Finally
            session("ServerDataType") = dataType
        End Try
    End Sub

    ''' <summary>The position form is idle: after its save message the list's reply reloads the position and its job
    ''' functions, in wait loops that run what the test asks for inside them.</summary>
    Private Shared Function Idle(f As frmDAPNMF) As Boolean
        ' Private state is read by reflection. _IsProcessing is Shared, so it is read with
        ' GetValue(Nothing).
        Dim functions As Object = GetType(frmDAPNMF).GetField("_JobFunctionRecords", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
        Dim loading As Boolean = CBool(GetType(frmDAPNMF).GetField("_LoadingPositionData", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
        Dim waiting As Boolean = CBool(GetType(frmDAPNMF).GetField("_IsProcessing", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing))
        ' The form is idle when the job functions are loaded, no position load is running, and no
        ' server wait is open.
        Return functions IsNot Nothing AndAlso Not loading AndAlso Not waiting
    End Function

    ''' <summary>Adds an allocation through frmDAPNMF's Add Allocation dialog: the function, its percent and Monday's
    ''' hours.</summary>
    Private Sub AddAllocation(f As frmDAPNMF, func As String, percent As String, fromHour As Integer, toHour As Integer)
        ' The click is made while the form is idle (the dialog is offered only with the job functions in), again until
        ' the dialog shows.
        Dim shown As Func(Of frmDAPNAddAllocation) = Function() Application.OpenForms.OfType(Of frmDAPNAddAllocation)().FirstOrDefault(Function(x) x.Visible)
        Dim d As frmDAPNAddAllocation = Nothing
        Dim deadline As Date = Now.AddSeconds(20)
        ' Each round posts one click and then waits up to two seconds for the dialog. Rounds
        ' repeat for up to 20 seconds.
        Do While d Is Nothing AndAlso Now < deadline
            h.Post(Sub()
                       ' Checking shown() inside the posted code keeps a second dialog from
                       ' opening when an earlier click's dialog appears late.
                       If Idle(f) AndAlso shown() Is Nothing Then f.tsbAddAllocation.PerformClick()
                   End Sub)
            h.WaitFor(Function()
                          d = shown()
                          Return d IsNot Nothing
                      End Function, 2)
        Loop
        Assert.NotNull(d)
        h.Ui(Sub()
                 Pick(d.qcbFunctions, func)
                 d.qmbPercentage.Text = percent
                 ' Box 1 is Monday.
                 d.qck1.Checked = True
                 ' Only the hour matters; the date is fixed at 1900-01-01.
                 d.dtpStart1.Value = New Date(1900, 1, 1, fromHour, 0, 0)
                 d.dtpEnd1.Value = New Date(1900, 1, 1, toHour, 0, 0)
                 d.tsbSaveandReturn.PerformClick()
             End Sub)
        ' The dialog closes only when its save is accepted.
        Assert.True(h.WaitFor(Function() Not d.Visible, 10))
    End Sub

    ''' <summary>Adds a DAPN position with one account line, then changes it on its Functions tab, where allocations are
    ''' added.</summary>
    Private Function AddedPositionInChange(name As String, abbr As String, number As String) As frmDAPNMF
        Dim f As frmDAPNMF = Open(Of frmDAPNMF)(m.tsmAddNewDownloadDefinition)
        Assert.True(h.WaitFor(Function() f.Visible AndAlso f.txtPosition.Editable, 30))
        FillPosition(f, name, abbr)
        h.Ui(Sub()
                 f.txtPosition.Text = number
                 EnterAccount(f.grdMain, 0, "100.00", "01-0000-1100")
             End Sub)
        ' The posted save keeps running after its box is answered, so the handle lets the test
        ' wait for it to finish as well as for Idle.
        Dim saving As IAsyncResult = h.Post(Sub() f.tsbSaveandStay.PerformClick())
        Assert.Equal("Position " & number & " Added", Answer("OK"))
        ' Change is clicked only after the save's reload, or the form's reload could overwrite the
        ' Change state.
        h.WaitFor(Function() saving.IsCompleted AndAlso Idle(f))
        h.Ui(Sub()
                 f.tsbChange.PerformClick()
                 f.TabAddresses.SelectedTab = f.tabFunctions
             End Sub)
        ' Add Allocation must be enabled, which shows that the Functions tab's data has loaded.
        Assert.True(h.Ui(Function() f.tsbAddAllocation.Enabled))
        Return f
    End Function

    <Fact>
    Public Sub J60_AddFunctionAllocationsToAPosition()
        AtAllocationSite(
            Sub()
                InYear("DAPN", NextFY,
                       Sub()
                           ' Two functions share the position, 60 and 40 percent.
                           Dim f As frmDAPNMF = AddedPositionInChange("LIBRARY TECHNICIAN", "LIBTECH", "000720")
                           AddAllocation(f, "CLASSROOM INSTRUCTION", "60", 8, 11)
                           AddAllocation(f, "LIBRARY SERVICES", "40", 13, 15)
                           ' Both allocations are held in the form's dataset before the save.
                           Assert.Equal(2, h.Ui(Function() f.POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Rows.Count))
                           h.Post(Sub() f.tsbSaveandStay.PerformClick())
                           Assert.Equal("Position 000720 Saved", Answer("OK"))
                           h.WaitFor(Function() f.Cursor <> Cursors.WaitCursor)
                           ' Stored with the position (05.18) and read back with it (04.18).
                           Dim stored As String = StoreText("DAPN-ALLOC")
                           Assert.Contains("0100", stored)
                           ' The stored allocations carry the function codes 0100 and 0200 that
                           ' the dialog lists.
                           Assert.Contains("0200", stored)
                           ' After the save the allocations are read back in the order they were
                           ' added.
                           Assert.Equal("CLASSROOM INSTRUCTION|LIBRARY SERVICES", h.Ui(Function() String.Join("|", f.POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("PcpaFunctionName")).Trim))))
                           CloseForm(f)
                       End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub J60_AnAllocationEndingBeforeItStartsIsRefusedByTheDialog()
        AtAllocationSite(
            Sub()
                InYear("DAPN", NextFY,
                       Sub()
                           Dim f As frmDAPNMF = AddedPositionInChange("MEDIA TECHNICIAN", "MEDIA", "000730")
                           ' No Idle wait is needed here, because AddedPositionInChange has
                           ' already waited.
                           h.Post(Sub() f.tsbAddAllocation.PerformClick())
                           Dim d As frmDAPNAddAllocation = h.OpenForm(Of frmDAPNAddAllocation)(20)
                           Assert.NotNull(d)
                           ' The district's job functions (04.19) are offered.
                           Assert.Equal("0100 - CLASSROOM INSTRUCTION (INSTR)|0200 - LIBRARY SERVICES (LIBRARY)", h.Ui(Function() String.Join("|", d.qcbFunctions.Items.Cast(Of Object)().Select(Function(x) d.qcbFunctions.GetItemText(x)))))
                           h.Ui(Sub()
                                    Pick(d.qcbFunctions, "LIBRARY SERVICES")
                                    d.qck2.Checked = True
                                    d.dtpStart2.Value = New Date(1900, 1, 1, 15, 0, 0)
                                    ' Box 2 runs from 15:00 to 09:00, so it ends before it starts.
                                    d.dtpEnd2.Value = New Date(1900, 1, 1, 9, 0, 0)
                                    d.tsbSaveandReturn.PerformClick()
                                End Sub)
                           ' The refused dialog stays open.
                           Assert.True(h.Ui(Function() d.Visible))
                           ' The status text is read through the dialog's private status manager.
                           ' It ends with two spaces, as the program words it.
                           Assert.Equal("End date cannot be earlier than Start date.  ", h.Ui(Function() CType(d.GetType().GetField("_SSManager", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(d), TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager).getStatusMessage()))
                           ' No allocation reached the form.
                           Assert.Equal(0, h.Ui(Function() f.POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Rows.Count))
                           ' The dialog is closed with its own Close before the form, so the form
                           ' is not left behind an open dialog.
                           h.Ui(Sub() d.tsbClose.PerformClick())
                           CloseForm(f)
                       End Sub)
            End Sub)
    End Sub
#End Region

End Class
