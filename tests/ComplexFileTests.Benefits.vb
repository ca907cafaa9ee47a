' Benefit masterfiles (jobs J101-J103, J105-J108), driven from frmMain as the user drives them: the file's
' node, Add New / Change, the form's own buttons and First/Previous/Next/Last through frmMain's list.
' Each test works on codes of its own.

Partial Public Class ComplexFileTests

    <Fact>
    Public Sub J108_BenefitPackages()
        ' A coverage level whose whole name the level combo shows.
        AddRecord("BMLC", "01L108", New TELTANORSystem.Databases.BENMGT.M_LEVEL_CODE With {.BlcDist = "01", .BlcLevel = "L108", .BlcName = "J108 LEVEL WITH A 30-CHAR NAME"}.AsString("QDBN"))
        ' Packages 81 and 82 go through the shared job. The coverage level picked below is the
        ' 30-character name seeded above, so the combo must show it whole.
        Job(Of frmBMPKMF)("BMPK", "81", "82",
            Sub(f, code, name)
                CodeAndName(f.txtCode, f.txtName, code, name)
                f.txtAbbrev.Text = "J108"
                Pick(f.qcboCoverageLevel, "L108 - J108 LEVEL WITH A 30-CHAR NAME")
                ' The plan code goes into the first cell of the plan grid.
                f.qgrdPlanCode(0, 0).Value = "MED1"
                For Each cbo In {f.qcboCobraFlag, f.qcboAmounts, f.qcboFTE, f.qcboFTELock, f.qcboCoverageLevel, f.qcboSalary, f.qcboSalaryLock, f.qcboSect125}
                    ' Any listed combo still without a selection gets its first entry. The
                    ' coverage level picked above keeps its value.
                    If cbo.SelectedIndex < 0 Then cbo.SelectedIndex = 0
                Next
            End Sub,
            Function(f) f.txtCode.Text, Function(f) f.txtName.Text, "Code is required")
    End Sub

    <Fact>
    Public Sub J107_BenefitPackageAssignments()
        ' Two salary schedules of this year and a package to assign.
        For Each s In {"71", "72"}
            ' The key is the schedule code followed by "01". The data starts with district 01,
            ' frmMain's year, the key and a 30-character name, and the year is also passed on to
            ' AddRecord.
            AddRecord("SS", s & "01", "01" & TELTANORClass.UserYear & s & "01" & ("J107 SCHEDULE " & s).PadRight(30), TELTANORClass.UserYear)
        Next
        For Each p In {"P1", "P2"}
            ' Each package record carries district 01, its code, a 30-character name, an
            ' abbreviation and MED1 as its plan code, then fixed trailing fields.
            AddRecord("BMPK", "01" & p, "01" & p & ("J107 PACKAGE " & p).PadRight(30) & "J107".PadRight(8) & "MED1".PadRight(84) & Space(16) & "00000000    00000000")
        Next
        nameColumn = 1
        ' The variant number v chooses the package: v = 2 assigns P2 and any other v assigns P1.
        ' The expected-name function mirrors this and is compared with the package combo's value.
        JobOfVariants(Of frmBMPAMF)("BMPA", "71", "72",
            Sub(f, code, v)
                ' An empty code sets the schedule combo by index instead of picking a named
                ' schedule. The check expected for that case is "Salary Schedule is required.".
                If code <> "" Then Pick(f.qcboSalarySchedule, code & " - J107 SCHEDULE " & code) Else f.qcboSalarySchedule.SelectedIndex = 0
                Pick(f.qcboPackageCode, If(v = 2, "P2 - ", "P1 - "))
            End Sub,
            Function(f) CStr(f.qcboSalarySchedule.SelectedValue), Function(f) CStr(f.qcboPackageCode.SelectedValue),
            Function(code, v) If(v = 2, "P2", "P1"), "Salary Schedule is required.")
    End Sub

    <Fact>
    Public Sub J105_BenefitClasses()
        For Each vd In {"V051", "V052"}
            ' The vol-ded records give the class grid two deductions to name.
            AddRecord("VD", vd, vd & ("J105 DEDUCTION " & vd).PadRight(30))
        Next
        nameColumn = 1
        JobOfVariants(Of frmBMCLMF)("BMCL", "03", "04",
            Sub(f, code, v)
                ' An empty code leaves the deduction grid empty, which is the case "At least one
                ' vol-ded is required" rejects.
                If code = "" Then Return
                f.cboSiblings.SelectedValue = code
                ' v = 0 adds V051, and v = 1 and v = 2 add V052. Each click adds a row, and the
                ' deduction goes into column 0 of the new last row.
                For Each vd In If(v = 1, {"V052"}, If(v = 0, {"V051"}, {"V052"}))
                    f.qcmdAddLine.PerformClick()
                    ' The read-back concatenates column 0 of every row, so "V051V052" for v = 2
                    ' means the class still holds V051 when V052 is added.
                    f.qgrdVolDedList(0, f.qgrdVolDedList.RowCount - 1).Value = vd
                Next
            End Sub,
            Function(f) CStr(f.cboSiblings.SelectedValue),
            Function(f) String.Concat(f.qgrdVolDedList.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value).Trim())),
            Function(code, v) If(v = 0, "V051", If(v = 1, "V052", "V051V052")), "At least one vol-ded is required")
    End Sub

    <Fact>
    Public Sub J101_BenefitControl()
        ' One record per district, held from the site's installation: no add; Change All sets every district's mask,
        ' Reset puts the saved masks back.
        nameColumn = 1
        Click("BCT")
        ' Benefit control records cannot be added, so both Add New items must be disabled.
        Assert.False(h.Ui(Function() m.tsmAddNewDownloadDefinitionNoPreload.Enabled OrElse m.tsmAddNewDownloadDefinition.Enabled))
        Dim f As frmBCTMF = Open(Of frmBCTMF)(m.tsmChange)
        h.Ui(Sub()
                 f.qtxtBenName1.Text = "J101MED" : f.qtxtBenName13.Text = "J101VIS"
                 f.cboChangeAll.SelectedValue = "2"
                 f.qcmdChangeAll.PerformClick()
             End Sub)
        ' Change All must have reached every district row, and at least one row must exist.
        Assert.True(h.Ui(Function() f.qgrdDistricts.RowCount > 0 AndAlso f.qgrdDistricts.Rows.Cast(Of DataGridViewRow)().All(Function(r) CStr(r.Cells(2).Value) = "2")))
        Assert.Equal("Update complete.", Press(f, "tsbSave"))
        Close(f)
        Click("BCT")
        ' frmMain's list shows district 00 with the first benefit name just saved.
        Assert.Contains("00|J101MED", Rows())
        SelectRow("00")
        f = Open(Of frmBCTMF)(m.tsmChange)
        Assert.Equal("J101VIS", h.Ui(Function() f.qtxtBenName13.Text.Trim))
        h.Ui(Sub() f.qgrdDistricts(2, 0).Value = "5")
        h.Ui(Sub() f.qcmdReset.PerformClick())
        ' Reset puts back the saved mask 2, discarding the unsaved 5.
        Assert.Equal("2", h.Ui(Function() CStr(f.qgrdDistricts(2, 0).Value)))
        h.Ui(Sub() f.qtxtBenName1.Text = "J101DEN")
        Assert.Equal("Update complete.", Press(f, "tsbSave"))
        ' The list is checked before Close, so the save alone must refresh frmMain's list.
        Assert.Contains("00|J101DEN", Rows())
        Close(f)
    End Sub

    <Fact>
    Public Sub J106_BenefitFteTables()
        ' An employee-type table of one FTE range; the change moves 10 percent from the employee to the employer.
        nameColumn = 1
        JobOfVariants(Of frmBMFTMF)("BMFT", "61", "62",
            Sub(f, code, v)
                ' The first part of the allocation carries the code, and an empty code meets
                ' "First part of Allocation is required".
                f.qtxtAllocation1.Text = code
                f.qcboType.SelectedValue = "E"
                f.qcboAmounts.SelectedValue = "P"
                ' EndEdit commits any open cell edit before the bound row is overwritten directly.
                f.qgrdFTEAmounts.EndEdit()
                ' The row holds FTE low, FTE high, the employee and employer percents, and 1. The
                ' second variant sets 30/70 in place of 40/60.
                CType(f.qgrdFTEAmounts.DataSource, DataTable).DefaultView(0).Row.ItemArray = {"0.5000", "1.0000", If(v = 2, "30.00", "40.00"), If(v = 2, "70.00", "60.00"), "1"}
            End Sub,
            Function(f) f.qtxtAllocation1.Text.Trim, Function(f) (CDec(f.qgrdFTEAmounts(2, 0).Value) * 100).ToString("000000000000"),
            Function(code, v) If(v = 2, "000000003000", "000000004000"), "First part of Allocation is required")
        ' A loaded table's FTE Low shows in the cell editor the grid opens on (Mono's grid once left it empty).
        Click("BMFT")
        SelectRow("61")
        Dim loaded = Open(Of frmBMFTMF)(m.tsmChange)
        ' Contains matches both "0.5000" and ".5000", so either display of the loaded FTE Low
        ' passes.
        Assert.Contains(".5000", h.Ui(Function() loaded.qgrdFTEAmounts.EditingControl.Text))
        Close(loaded)
    End Sub

    <Fact>
    Public Sub J103_BenefitCaps()
        ' Caps by bargaining unit from a start date; the change moves the end date. Then Hide Inactive in frmMain's
        ' list hides a cap that has ended.
        For Each bu In {"73", "74"}
            ' The two bargaining units are listed in the unit combo as "J103 UNIT 73" and "J103
            ' UNIT 74".
            AddRecord("BU", bu, Space(30) & ("J103 UNIT " & bu).PadRight(30) & "J103    ")
        Next
        nameColumn = 2
        JobOfVariants(Of frmBMCAMF)("BMCA", "73", "74",
            Sub(f, code, v)
                ' An empty code leaves the district blank, which is what "District is required"
                ' rejects. The unit is still picked.
                f.qtxtDistrict.Text = If(code = "", "", "01")
                Pick(f.qcmbBU, "J103 UNIT " & If(code = "", "73", code))
                f.qdateStartDate.DateOnScreen = #1/1/2020#
                ' The change variant moves the end date back a year, and the read-back compares it
                ' as MM/dd/yyyy text.
                f.qdateEndDate.DateOnScreen = If(v = 2, #12/31/2098#, #12/31/2099#)
                f.qtxtCapAmount.Text = "1500.00"
            End Sub,
            Function(f) CStr(f.cboSiblings.SelectedValue).Trim, Function(f) f.qdateEndDate.DateOnScreen.ToString("MM/dd/yyyy"),
            Function(code, v) If(v = 2, "12/31/2098", "12/31/2099"), "District is required")
        ' The cap for unit 75 gets an end date that has already passed, so Hide Inactive has
        ' something to hide.
        AddRecord("BMCA", "0175    01/01/2020", "0175    2020010120201231")
        Click("BMCA")
        ' Only visible rows count, leaving out the new-row placeholder, and each gives its trimmed
        ' first cell.
        Dim shownCodes = Function() h.Ui(Function() m.qgrdMasterFileData.Rows.Cast(Of DataGridViewRow)().Where(Function(r) r.Visible AndAlso Not r.IsNewRow).Select(Function(r) CStr(r.Cells(0).Value).Trim()).ToArray())
        Assert.Contains("75", shownCodes())
        h.Ui(Sub() m.qchkHideInactive.Checked = True)
        Assert.DoesNotContain("75", shownCodes())
        Assert.Contains("73", shownCodes())
        h.Ui(Sub() m.qchkHideInactive.Checked = False)
        ' Clearing the box shows the ended cap again.
        Assert.Contains("75", shownCodes())
    End Sub

    <Fact>
    Public Sub J103_LevelsOfferedWhereCapsGoByLevel()
        ' A site whose caps go by level (BMCAP "LC") is offered the district's benefit levels, four characters wide.
        AddRecord("BMLC", "01L103", New TELTANORSystem.Databases.BENMGT.M_LEVEL_CODE With {.BlcDist = "01", .BlcLevel = "L103", .BlcName = "J103 LEVEL"}.AsString("QDBN"))
        ' The private shared field behind BaseParticipation is set by reflection to force the "LC"
        ' mode.
        Dim base As Reflection.FieldInfo = GetType(UserSecurityManager.USERSEC_BMCAP).GetField("_BaseParticipation", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
        Dim was As String = UserSecurityManager.USERSEC_BMCAP.BaseParticipation
        base.SetValue(Nothing, "LC")
        Try
            Click("BMCA")
            Dim f As frmBMCAMF = Open(Of frmBMCAMF)(m.tsmAddNewDownloadDefinitionNoPreload)
            h.Ui(Sub() Pick(f.qcmbLevel, "L103 - J103 LEVEL"))
            ' The level combo's value is the four-character level code, not the displayed text.
            Assert.Equal("L103", h.Ui(Function() CStr(f.qcmbLevel.SelectedValue)))
            Close(f)
        Finally
            ' The saved value is restored in Finally, so later tests see the mode unchanged even
            ' if an assertion fails.
            base.SetValue(Nothing, was)
        End Try
    End Sub

    ''' <summary>Row i of the rate grid: name, base type, base amount, reference number.</summary>
    Private Shared Sub BenefitRate(f As frmBPRMF, i As Integer, name As String, type As String, amount As String, ref As String)
        ' The row is written in the grid's DataTable, not through its cells. Row i must already
        ' exist.
        Dim row As DataRow = CType(f.qgrdBenefitRates.DataSource, DataTable).Rows(i)
        row("BenName") = name : row("BaseType") = type : row("BaseAmt") = amount : row("RefNum") = ref
    End Sub

    <Fact>
    Public Sub J102_BenefitRates()
        ' One rate table per year (frmMain's year): add year 1, change it and clear a rate, copy it to year 2, delete
        ' year 2. Benefit management runs at the site, so the Benefit base type is offered.
        nameColumn = 1
        ' The year comes from frmMain's year filter, and y1 is its last two digits.
        Dim thisYear As String = h.Ui(Function() m.qcboFilter.Text)
        Dim y1 As String = Right(thisYear, 2)
        ' Year 2 is seven years before year 1: y1 "26" gives "19".
        Dim y2 As String = (CInt(y1) - 7).ToString("00")
        ' Reference 1 is named by the district's benefit control record (BCT).
        Dim control As Func(Of String, String) = Function(k) k & "J102MED".PadRight(96) & New String("0"c, 202) & "00000000    00000000"
        ' The BCT record is updated straight through the server call, so the rate form can name
        ' Reference 1 from it.
        h.Ui(Function() GlobalServerCalls.CallForMasterfileRecord(New GlobalServerCalls.RecordCall With {
            .MFID = "BCT", .District = "01", .FY = "", .MFKey = "", .RC_AdditionalData = control("00") & control("01")}, GlobalServerCalls.MFOption.MF_OPTION_UPDATE))
        Try
            Click("BPR")
            Dim f As frmBPRMF = Open(Of frmBPRMF)(m.tsmAddNewDownloadDefinitionNoPreload)
            ' Column 2's combo must offer "B" among its values.
            Assert.Contains("B", h.Ui(Function() CType(CType(f.qgrdBenefitRates.Columns(2), DataGridViewComboBoxColumn).DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Value"))).ToArray()))
            h.Ui(Sub()
                     BenefitRate(f, 0, "J102 MEDICAL", "D", "1200.00", "1")
                     BenefitRate(f, 1, "J102 DENTAL", "F", "300.00", "2")
                 End Sub)
            Assert.Equal("Add complete.", Press(f, "tsbSave"))
            Close(f)
            Click("BPR")
            ' The year lists once, named after its first rate.
            Assert.Equal({y1 & "|J102 MEDICAL"}, Rows())
            SelectRow(y1)
            f = Open(Of frmBPRMF)(m.tsmChange)
            Assert.Equal("J102 DENTAL", h.Ui(Function() Convert.ToString(f.qgrdBenefitRates(1, 1).Value).Trim))
            ' Column 8 of row 0 shows the Reference 1 name from the control record.
            Assert.Equal("J102MED", h.Ui(Function() Convert.ToString(f.qgrdBenefitRates(8, 0).Value).Trim))
            h.Ui(Sub() f.qgrdBenefitRates.CurrentCell = f.qgrdBenefitRates(1, 1))
            ' Clear Rate acts on the current cell's row, which is row 1 here.
            Press(f, "tsbClearRate")
            h.Ui(Sub() CType(f.qgrdBenefitRates.DataSource, DataTable).Rows(0)("BaseAmt") = "1250.00")
            Assert.Equal("Update complete.", Press(f, "tsbSave"))
            Close(f)
            SelectRow(y1)
            f = Open(Of frmBPRMF)(m.tsmChange)
            ' The amount saved as "1250.00" is shown with a thousands separator.
            Assert.Equal("1,250.00", h.Ui(Function() Convert.ToString(f.qgrdBenefitRates(3, 0).Value).Trim))
            Assert.Equal("", h.Ui(Function() Convert.ToString(f.qgrdBenefitRates(1, 1).Value).Trim))
            Close(f)
            ' Year 2 starts as a copy of year 1.
            h.Ui(Sub() m.qcboFilter.Text = "20" & y2)
            Click("BPR")
            f = Open(Of frmBPRMF)(m.tsmAddNewDownloadDefinitionNoPreload)
            h.Ui(Sub() f.txtFYCopy.Text = y1)
            ' Copy loads year 1's rates into the new year before it is saved.
            h.Ui(Sub() f.qbtnCopy.PerformClick())
            Assert.Equal("J102 MEDICAL", h.Ui(Function() Convert.ToString(f.qgrdBenefitRates(1, 0).Value).Trim))
            Assert.Equal("Add complete.", Press(f, "tsbSave"))
            Close(f)
            Click("BPR")
            Assert.Equal({y2 & "|J102 MEDICAL"}, Rows())
            SelectRow(y2)
            f = Open(Of frmBPRMF)(m.tsmChange)
            Assert.StartsWith("Delete complete. [WARNING:  This will permanently delete the Benefit Projected Rates for Year " & y2, Press(f, "tsbDelete"))
            Close(f)
            Click("BPR")
            ' After the delete, no year is listed for this filter year.
            Assert.Empty(Rows())
            ' The form's own check: a rate with no name.
            f = Open(Of frmBPRMF)(m.tsmAddNewDownloadDefinitionNoPreload)
            h.Ui(Sub() BenefitRate(f, 0, "", "D", "10.00", "1"))
            Assert.Equal("Name is required", Press(f, "tsbSave"))
            Close(f)
        Finally
            ' The year is restored and the list reloaded in Finally, so later tests find frmMain
            ' on the original year.
            h.Ui(Sub() m.qcboFilter.Text = thisYear)
            Click("BPR")
        End Try
    End Sub

End Class
