' Copies of positions to another year (job J28: frmCopyDAPN with frmDAPNList) and the position reports
' (J30-J34: frmPositionReports, then frmPositionReport1-5 for DAPN and frmPositionReport1DAP-5DAP for DAP), driven
' from frmMain as the user drives them: the file's node, then Copy (New) District Authorized Positions or Create
' Report. The positions they work on are stored through the program's own masterfile call, under numbers of their
' own (008xxx).

Imports TELTANORSystem.Databases.PERPAY

Partial Public Class PositionTests

#Region "Helpers"
    ''' <summary>Stores a position of this year (DAPN, or DAP) through the program's masterfile call (05.04).</summary>
    Private Sub AddPosition(position As String, name As String, abbr As String, Optional mfid As String = "DAPN")
        ' The record is held as Object so that one set of late-bound property assignments serves
        ' both record types. "DAP" takes the district record, and every other mfid takes the
        ' position-control record.
        Dim p As Object = If(mfid = "DAP", CObj(D_DIST_POSITION.FromString("", "QDBN")), D_PC_POSITION.FromString("", "QDBN"))
        ' Code takes the number as an integer, so "008001" is stored as 8001. The six-character
        ' text is kept in the key below.
        p.Dist = 1 : p.Year = CInt(FY) : p.Code = CInt(position)
        p.Name = name : p.NameAbbr = abbr : p.JobCode = 900001 : p.Location = 9010
        ' The key is district, year and position. With FY "26" and position "008001" it is
        ' "0126008001".
        Dim key As String = "01" & FY & position
        ' The line sent is the mfid padded to four ("DAP " or "DAPN"), then "01" and FY, then the
        ' key padded to 30, then the record's own text. The assert requires the call to return
        ' True.
        Assert.True(h.Ui(Function() GlobalServerCalls.SendMasterFileRecord(GlobalServerCalls.MFOption.MF_OPTION_ADD,
                                                                          mfid.PadRight(4) & "01" & FY & key.PadRight(30) & CStr(p.AsString("QDBN")))))
    End Sub

    Private Sub SelectRow(code As String)
        ' Finds the first row whose second cell, trimmed, equals the code, and makes that cell
        ' current. First throws if the row is not listed, so the file's node must be clicked
        ' first.
        h.Ui(Sub() m.qgrdMasterFileData.CurrentCell = m.qgrdMasterFileData.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(1).Value).Trim() = code).Cells(1))
    End Sub

    ''' <summary>Opens the copy form from the main window's Options menu, once it has asked about numbering.</summary>
    Private Function OpenCopy() As frmCopyDAPN
        ' The click is posted rather than run with Ui, so the test thread stays free to wait for
        ' the form it opens.
        h.Post(Sub() m.tsmCopyDAPN.PerformClick())
        Dim f As frmCopyDAPN = h.OpenForm(Of frmCopyDAPN)(30)
        Assert.NotNull(f)
        ' Until the To Position box shows *AUTO* the form is still loading, and clicks made
        ' earlier could race it.
        Assert.True(h.WaitFor(Function() f.Visible AndAlso f.qtbToPositionNo.Text = "*AUTO*", 30))
        Return f
    End Function

    ''' <summary>The message on a form's status strip (run on the UI thread).</summary>
    Private Shared Function Status(f As Form) As String
        ' Only status strips placed directly on the form are searched. First throws if none holds
        ' an item named MessagePanel.
        Return f.Controls.OfType(Of StatusStrip)().SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)()).First(Function(i) i.Name = "MessagePanel").Text
    End Function

    ''' <summary>The copy grid's rows as "from|description|from year|new position".</summary>
    Private Function Copies(f As frmCopyDAPN) As String()
        ' The placeholder new row is skipped, and column 3 is left out. An empty new-position cell
        ' makes the string end in "|", as the asserts made before copying expect.
        Return h.Ui(Function() f.qgResults.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow) _
                        .Select(Function(r) String.Join("|", {0, 1, 2, 4}.Select(Function(c) CStr(r.Cells(c).Value).Trim()))).ToArray())
    End Function

#End Region

#Region "J28 copy positions"
    <Fact>
    Public Sub J28_PickPositionsFromTheListVerifyAndCopyAllThenInstaprint()
        ' Both sources are stored straight through the server call, not through a form, under
        ' numbers in the 008xxx range.
        AddPosition("008001", "COPY SOURCE ONE", "SRCONE")
        AddPosition("008002", "COPY SOURCE TWO", "SRCTWO")
        Click("DAPN")
        Dim f As frmCopyDAPN = OpenCopy()
        ' Clear Form empties the grid first. Opened from the main window, the copy form starts
        ' with the selected row in it (see the single-copy test), and that row would otherwise be
        ' copied too.
        h.Ui(Sub() f.tsbClearForm.PerformClick())

        ' Get Position: the year's positions (HR01/HRUTIL 12.01); the two are added to the selection.
        h.Post(Sub() f.qbtnGetPosition.PerformClick())
        Dim list As frmDAPNList = h.OpenForm(Of frmDAPNList)(30)
        Assert.NotNull(list)
        ' The test asks for at least two rows, not exactly two, because other tests may have added
        ' positions of the same year.
        Assert.True(h.WaitFor(Function() list.Visible AndAlso list.qgMain.Rows.Count >= 2, 30))
        h.Ui(Sub()
                 ' Any row selected by default is cleared first, so that only the two ticked
                 ' numbers reach Add.
                 list.qgMain.ClearSelection()
                 For Each row As DataGridViewRow In list.qgMain.Rows
                     If {"008001", "008002"}.Contains(CStr(row.Cells("POSNO").Value)) Then row.Selected = True
                 Next
                 list.qbtnAdd.PerformClick()
             End Sub)
        Assert.Equal({"008001 - COPY SOURCE ONE", "008002 - COPY SOURCE TWO"}, h.Ui(Function() list.lstSelected.Items.Cast(Of Object)().Select(Function(x) x.ToString()).ToArray()))
        h.Ui(Sub() list.tsbSaveAndReturn.PerformClick())
        Assert.True(h.WaitFor(Function() Not list.Visible))
        ' The list ends as a dialog: the copy form and the main window take clicks again.
        Assert.True(h.WaitFor(Function() f.Enabled AndAlso m.Enabled))
        ' Each row comes in with an empty new-position cell, and its from year is "20" followed by
        ' FY.
        Assert.Equal({"008001|COPY SOURCE ONE|20" & FY & "|", "008002|COPY SOURCE TWO|20" & FY & "|"}, Copies(f))
        ' With more than one source, the From Position box shows "Multiple" instead of a number.
        Assert.Equal("Multiple", h.Ui(Function() f.qtbFromPositionNo.Text))

        ' Verify, then Yes: each position is copied under the next number the server gives (05.06).
        h.Post(Sub() f.tsbVerify.PerformClick())
        Assert.StartsWith("Verification was successful!", Answer("Yes"))
        ' The test waits until the form is no longer busy and every row's new-position cell holds
        ' a number, which means each copy has been given its number.
        Assert.True(h.WaitFor(Function() f.Cursor <> Cursors.WaitCursor AndAlso f.qgResults.Rows.Cast(Of DataGridViewRow)().All(Function(r) IsNumeric(r.Cells(4).Value)), 30))
        Dim rows As String() = Copies(f)
        For Each row In rows
            Dim p() As String = row.Split("|"c)
            ' The copy must differ from its source.
            Assert.NotEqual(p(0), p(3))
            ' The stored line must hold the new key, then "001", the year padded to four digits,
            ' the new number, the year pair twice, and the source's number and name. For FY "26",
            ' new 008105 from 008001, this reads "0126008105" "001" "0026" "008105" "0126" "0126"
            ' "008001COPY SOURCE ONE".
            Assert.Matches("01" & FY & p(3) & "001" & FY.PadLeft(4, "0"c) & p(3) & "01" & FY & "01" & FY & p(0) & p(1), StoreText("DAPN"))
        Next

        ' Instaprint: the copy's settings and the grid, as a text file.
        Dim before As String() = Directory.GetFiles(h.PrintDir)
        h.Ui(Sub() f.tsbInstaprint.PerformClick())
        Dim printed As String() = Directory.GetFiles(h.PrintDir, "*.txt").Except(before).ToArray()
        Assert.Single(printed)
        Dim text As String = IO.File.ReadAllText(printed(0))
        Assert.Contains("From Position: Multiple", text)
        ' The printed grid is column-aligned: the number, the name and the year are each padded
        ' before their "| " separator.
        Assert.Contains("008002       | COPY SOURCE TWO                | 20" & FY & "      | " & rows(1).Split("|"c)(3), text)
        CloseForm(f)
    End Sub

    <Fact>
    Public Sub J28_CopyThePositionSelectedInTheListToANewNumber()
        ' The same number, 008011, is used in both files, and each file gets its own pass through
        ' the copy form.
        For Each mfid In {"DAPN", "DAP"}
            AddPosition("008011", "COPY SINGLE", "SINGLE", mfid)
            Click(mfid)
            ' Selecting the row in the main grid is what makes the copy form open with that
            ' position already in its grid.
            SelectRow("008011")
            Dim f As frmCopyDAPN = OpenCopy()
            Assert.Equal({"008011|COPY SINGLE|20" & FY & "|"}, Copies(f))
            Assert.Equal("008011", h.Ui(Function() f.qtbFromPositionNo.Text))

            ' Copy Single Position copies without the Verify question. It writes the new number
            ' into the grid's fifth cell.
            h.Ui(Sub() f.tsbCopySinglePosition.PerformClick())
            Dim copied As String = Copies(f)(0).Split("|"c)(3)
            Assert.Matches("^\d{6}$", copied)
            Assert.Contains("01" & FY & copied & "001" & FY.PadLeft(4, "0"c) & copied & "01" & FY & "01" & FY & "008011COPY SINGLE", StoreText(mfid))
            Assert.Equal("008011 copied to " & copied, h.Ui(Function() Status(f)))
            CloseForm(f)
        Next
    End Sub

    <Fact>
    Public Sub J28_VerifyRefusesAPositionNotOnFileAndTakesATypedInOne()
        AddPosition("008031", "COPY TYPED IN", "TYPEDIN")
        Click("DAPN")
        Dim f As frmCopyDAPN = OpenCopy()
        h.Ui(Sub()
                 f.tsbClearForm.PerformClick()
                 ' "8999" is not on file, so the form answers on its status strip and the grid
                 ' stays empty.
                 f.qtbFromPositionNo.Text = "8999"
                 f.tsbCopySinglePosition.PerformClick()
             End Sub)
        Assert.Equal("From position not found in 20" & FY, h.Ui(Function() Status(f)))
        Assert.Empty(Copies(f))
        ' A number on file: Verify puts it in the grid with its name from the list (04.01), then it is copied.
        h.Ui(Sub()
                 ' Four digits typed are taken as the six-digit number 008031, as the grid row
                 ' asserted below shows.
                 f.qtbFromPositionNo.Text = "8031"
                 f.tsbCopySinglePosition.PerformClick()
             End Sub)
        Assert.Matches("^008031\|COPY TYPED IN\|20" & FY & "\|\d{6}$", Copies(f).Single())
        CloseForm(f)
    End Sub
#End Region

#Region "J30-J34 position reports"
    Private Shared Function AllControls(c As Control) As IEnumerable(Of Control)
        ' The walk is depth first, with each control coming before its children. It reaches boxes
        ' and tool strips nested inside containers, which Controls alone would miss.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    Private Function ReportLog() As String()
        Dim file As String = Path.Combine(h.Store, "reports.txt")
        ' A missing log file counts as no lines, so the first report is measured from zero.
        Return If(IO.File.Exists(file), IO.File.ReadAllLines(file), New String() {})
    End Function

    ''' <summary>Create Report on the file's node, the report's button in frmPositionReports, the form filled and
    ''' submitted: gives the program's message and the request the server logged (its data).</summary>
    Private Function SendReport(Of T As Form)(mfid As String, button As Func(Of frmPositionReports, Button), fill As Action(Of T), Optional loaded As Func(Of T, Boolean) = Nothing) As String()
        Click(mfid)
        h.Post(Sub() m.tsmCreateReport.PerformClick())
        Dim menu As frmPositionReports = h.OpenForm(Of frmPositionReports)(30)
        Assert.NotNull(menu)
        ' The button delegate chooses which report form the menu opens.
        h.Post(Sub() button(menu).PerformClick())
        Dim f As T = h.OpenForm(Of T)(30)
        Assert.NotNull(f)
        ' Loaded: a form that asks for the organisation level (11.03) waits for it in Load, showing this status.
        Assert.True(h.WaitFor(Function() f.Visible AndAlso Status(f) <> "Query sent waiting for server.." AndAlso (loaded Is Nothing OrElse loaded(f)), 30))
        ' This count is the index of the line this submission will add to the log.
        Dim logged As Integer = ReportLog().Length
        h.Ui(Sub()
                 ' The title "POS " followed by the form's type name in upper case (for example
                 ' "POS FRMPOSITIONREPORT1") is what AssertCreated looks for in the logged data.
                 CType(AllControls(f).First(Function(c) c.Name = "txtReportTitle"), TextBox).Text = "POS " & GetType(T).Name.ToUpper
                 If fill IsNot Nothing Then fill(f)
             End Sub)
        ' Process is posted because it ends in a message box that only Answer can close.
        h.Post(Sub() AllControls(f).OfType(Of ToolStrip)().SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)()).First(Function(i) i.Name = "tsbProcess").PerformClick())
        Dim message As String = Answer("OK")
        Dim log As String() = ReportLog()
        ' The request's data is the fifth tab-separated field of the first new log line. With
        ' nothing logged it is "", and AssertCreated then fails on it.
        Dim data As String = If(log.Length > logged, log(logged).Split(ControlChars.Tab)(4), "")
        CloseForm(f)
        CloseForm(menu)
        Return {message, data}
    End Function

    ''' <summary>The report number the server gave is the line it logged.</summary>
    Private Sub AssertCreated(sent As String(), mfid As String, form As String)
        Assert.Matches("^Report created: RPT\d{7}$", sent(0))
        ' Mid(form, 18, 1) is the report's digit: it is "1" for both "frmPositionReport1" and
        ' "frmPositionReport1DAP". So the data starts, for example, "DAPN1POS FRMPOSITIONREPORT1".
        Assert.StartsWith(mfid.PadRight(4) & Mid(form, 18, 1) & "POS " & form.ToUpper, sent(1))
        ' The seven-digit number equals the count of all lines in the log. RPT0000003, for
        ' example, needs exactly three logged lines.
        Assert.Equal(CInt(Right(sent(0), 7)), ReportLog().Count(Function(l) True))
    End Sub

    Private ReadOnly Property DateInYear As Date
        Get
            ' September 1 of 1999+FY: for FY "26" that is 2025-09-01. It falls after the July 1 on
            ' which that fiscal year starts, and adding three months (December 1) stays inside it.
            Return New Date(1999 + CInt(FY), 9, 1)
        End Get
    End Property

    <Fact>
    Public Sub J30_AuthorizedPositionReportInBothForms()
        ' The user's site (0100) under division 0001: the report starts from that organisation level (11.03). The
        ' level is taken away again (the organisation-level tests list them all).
        Dim level As New GlobalServerCalls.RecordCall With {.MFID = "LO", .District = "01", .FY = "", .MFKey = "01" & "00010100".PadRight(20),
            .RC_AdditionalData = "01" & "00010100".PadRight(20) & "NORTH SITE".PadRight(30) & "NSITE   "}
        ' The level is added before the report so that the form's organisation boxes can fill. The
        ' Finally below deletes it even when the report fails.
        h.Ui(Function() GlobalServerCalls.CallForMasterfileRecord(level, GlobalServerCalls.MFOption.MF_OPTION_ADD))
        Dim org As String = ""
        Dim sent As String()
        Try
            ' The wait for txtOrg3 to be non-empty holds the fill back until Load has received the
            ' level.
            sent = SendReport(Of frmPositionReport1)("DAPN", Function(r) r.btnAuthorized,
                                                     Sub(f)
                                                         ' The org box is read inside fill, which runs on the
                                                         ' UI thread.
                                                         org = f.txtOrg1.Text
                                                         f.dtpPositionDate.DateOnScreen = DateInYear
                                                     End Sub, Function(f) f.txtOrg3.Text <> "")
        Finally
            h.Ui(Function() GlobalServerCalls.CallForMasterfileRecord(level, GlobalServerCalls.MFOption.MF_OPTION_DELETE))
        End Try
        AssertCreated(sent, "DAPN", "frmPositionReport1")
        Assert.Equal("00010100", org.Trim)
        ' Characters 36 to 46 of the data are "111" followed by the date as MMddyyyy, for example
        ' "11109012025".
        Assert.Equal("111" & DateInYear.ToString("MMddyyyy"), Mid(sent(1), 36, 11))
        ' Characters 96 to 155 hold the level padded to 20, three times over.
        Assert.Equal(String.Concat(Enumerable.Repeat("00010100".PadRight(20), 3)), Mid(sent(1), 96, 60))
        ' "01" plus the level no longer being in the LO store shows that the Finally removed it.
        Assert.DoesNotContain("0100010100", StoreText("LO"))
        ' The DAP form has no organisation boxes to wait for; it only needs the date.
        sent = SendReport(Of frmPositionReport1DAP)("DAP", Function(r) r.btnAuthorized, Sub(f) f.dtpPositionDate.DateOnScreen = DateInYear)
        AssertCreated(sent, "DAP", "frmPositionReport1DAP")
    End Sub

    <Fact>
    Public Sub J31_EmployeePositionReportInBothForms()
        ' No fill is given, so the form is submitted with only its title set.
        AssertCreated(SendReport(Of frmPositionReport2)("DAPN", Function(r) r.btnEmployee, Nothing), "DAPN", "frmPositionReport2")
        AssertCreated(SendReport(Of frmPositionReport2DAP)("DAP", Function(r) r.btnEmployee, Nothing), "DAP", "frmPositionReport2DAP")
    End Sub

    <Fact>
    Public Sub J32_AbbreviatedPositionReportInBothForms()
        AssertCreated(SendReport(Of frmPositionReport3)("DAPN", Function(r) r.btnAbbreviated,
                                                        Sub(f)
                                                            f.dtpPositionDateStart.DateOnScreen = DateInYear
                                                            ' Three months after September 1 is December 1, so
                                                            ' both dates stay within the fiscal year.
                                                            f.dtpPositionDateEnd.DateOnScreen = DateInYear.AddMonths(3)
                                                        End Sub), "DAPN", "frmPositionReport3")
        AssertCreated(SendReport(Of frmPositionReport3DAP)("DAP", Function(r) r.btnAbbreviated,
                                                           Sub(f)
                                                               f.dtpPositionDateStart.DateOnScreen = DateInYear
                                                               f.dtpPositionDateEnd.DateOnScreen = DateInYear.AddMonths(3)
                                                           End Sub), "DAP", "frmPositionReport3DAP")
    End Sub

    <Fact>
    Public Sub J33_InvalidAccountPositionReportInBothForms()
        AssertCreated(SendReport(Of frmPositionReport4)("DAPN", Function(r) r.btnAccount, Nothing), "DAPN", "frmPositionReport4")
        AssertCreated(SendReport(Of frmPositionReport4DAP)("DAP", Function(r) r.btnAccount, Nothing), "DAP", "frmPositionReport4DAP")
    End Sub

    <Fact>
    Public Sub J34_AccountDistributionNotAHundredPercentReportInBothForms()
        AssertCreated(SendReport(Of frmPositionReport5)("DAPN", Function(r) r.btnIncomplete,
                                                        Sub(f)
                                                            f.dtpDateStart.DateOnScreen = DateInYear
                                                            f.dtpDateEnd.DateOnScreen = DateInYear.AddMonths(3)
                                                        End Sub), "DAPN", "frmPositionReport5")
        AssertCreated(SendReport(Of frmPositionReport5DAP)("DAP", Function(r) r.btnIncomplete,
                                                           Sub(f)
                                                               f.dtpDateStart.DateOnScreen = DateInYear
                                                               f.dtpDateEnd.DateOnScreen = DateInYear.AddMonths(3)
                                                           End Sub), "DAP", "frmPositionReport5DAP")
    End Sub

    <Fact>
    Public Sub J34_DatesOutsideTheReportYearAreRefusedByTheForm()
        Click("DAPN")
        h.Post(Sub() m.tsmCreateReport.PerformClick())
        Dim menu As frmPositionReports = h.OpenForm(Of frmPositionReports)(30)
        h.Post(Sub() menu.btnIncomplete.PerformClick())
        Dim f As frmPositionReport5 = h.OpenForm(Of frmPositionReport5)(30)
        Assert.True(h.WaitFor(Function() f.Visible, 30))
        Dim logged As Integer = ReportLog().Length
        h.Ui(Sub()
                 ' One year earlier is September 1 of the previous fiscal year, so the start date
                 ' falls outside the year.
                 f.dtpDateStart.DateOnScreen = DateInYear.AddYears(-1)
                 f.dtpDateEnd.DateOnScreen = DateInYear
                 ' Process is clicked with Ui, not Post, because the refusal is shown on the
                 ' status strip rather than in a message box that would wait for an answer.
                 f.tsbProcess.PerformClick()
             End Sub)
        Assert.Equal("Start and end dates must be in the selected fiscal year", h.Ui(Function() Status(f)))
        ' An unchanged log count shows that no request reached the server.
        Assert.Equal(logged, ReportLog().Length)
        CloseForm(f)
        CloseForm(menu)
    End Sub
#End Region

End Class
