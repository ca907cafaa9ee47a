' Slips in the program's own forms: the tax-table form's own Add (TT03 saves, TT06
' imports), the FICA Instaprint's +MEDICARE lines, the fiscal year of an added pay name. Driven through frmMain and the
' forms' own buttons with the helpers of TaxTableTests and ComplexFileTests.

Partial Public Class TaxTableTests

    <Fact>
    Public Sub J41_FicaTableAddedWithTheFormsOwnAddIsSaved()
        ' The FICA table is stored through the server call before the form opens, so the TT03 list
        ' has a 01/01/2027 row to select, and the test stops at once if the call does not return
        ' "03".
        Assert.Equal("03", h.Ui(Function() GlobalServerCalls.CallForFICATable_UpdateAdd(TELTANORClass.UserDiNo, TELTANORClass.UserYear, "20270101", Table("TXFICA", #1/1/2027#, "FICA BEFORE OWN ADD"), True)))
        Click("TT03")
        SelectRow("01/01/2027")
        Dim form As frmTT03MF = Open(Of frmTT03MF)(m.tsmInspect)
        ' Add is pressed inside the inspect form, not from the main window's menu, and it opens
        ' the add dialog that takes the new table's date and title.
        Press(form, "tsbAdd")
        FillAddDialog(h.OpenForm(Of frmAddTT03)(), #1/1/2028#, "FICA OWN ADD")
        ' The rate is typed as a percent: "6.2" must come back from the store as 6.2 / 100 =
        ' 0.062.
        h.Ui(Sub() form.qmbTxficaOasdiRateEe.Text = "6.2")
        ' Both the toolbar button and the Options menu item have to be enabled, so neither save
        ' path is left off after the form's own Add.
        Assert.True(h.Ui(Function() form.tsbSaveandStay.Enabled AndAlso form.mnuOptions_SaveAndReturn.Enabled), "Save is disabled")
        Press(form, "tsbSaveandStay")
        Assert.Equal("Add Succeeded!", Message(30))
        ' The new table is looked up under its date as yyyyMMdd, 20280101, decoded with FromString
        ' and compared to six decimal places.
        Assert.Equal(0.062, TELTANORSystem.Databases.PERPAY.TXFICA.FromString(Stored("TT03", "20280101"), "QDBN").TxficaOasdiRateEe, 6)
        CloseForm(form)
    End Sub

    <Fact>
    Public Sub J55_FicaInstaprintShowsThePlusMedicareRates()
        Dim fica = Table("TXFICA", #1/1/2026#, "PLUS MEDICARE FICA")
        fica.TxficaMediRateEe = 0.0145
        fica.TxficaPlusMediRateEe = 0.009
        Assert.Equal("03", h.Ui(Function() GlobalServerCalls.CallForFICATable_UpdateAdd(TELTANORClass.UserDiNo, TELTANORClass.UserYear, "20260101", fica, True)))
        Click("TT03")
        SelectRow("01/01/2026")
        Dim form As frmTT03MF = Open(Of frmTT03MF)(m.tsmInspect)
        ' The print folder is listed before the Instaprint, so NewFiles returns only the file it
        ' writes; Single fails if no new .txt file or more than one appears.
        Dim before As String() = Directory.GetFiles(h.PrintDir)
        h.Ui(Sub() form.tsbInstaprint.PerformClick())
        Dim printed As String = IO.File.ReadAllText(NewFiles("*.txt", before).Single())
        ' The stored fraction 0.009 is printed as a percent, 0.009 × 100 = .90, with no leading
        ' zero and two decimals.
        Assert.Contains("+MEDICARE tax rate employee: .90%", printed)
        CloseForm(form)
    End Sub

    <Fact>
    Public Sub J45_CaliforniaTableAddedAfterInspectImports()
        Dim source = Table("TXSIT05", #1/1/2027#, "CALIFORNIA TO IMPORT")
        source.Txsit05SupRate = 0.0721
        Assert.Equal("03", h.Ui(Function() GlobalServerCalls.CallForCaliforniaStateTaxTable_UpdateAdd(TELTANORClass.UserDiNo, TELTANORClass.UserYear, "20270101", source, True)))
        Click("TT06")
        SelectRow("01/01/2027")
        Dim form As frmTT06MF = Open(Of frmTT06MF)(m.tsmInspect)
        Dim file As String = Path.Combine(h.PrintDir, "california-own-add.xml")
        Press(form, "tsbExport")
        AnswerFileDialog(form.fsdSave, file)
        ' The export file must exist before Add, because the import later in this test reads it
        ' back.
        Assert.True(h.WaitFor(Function() IO.File.Exists(file)), "nothing exported")
        ' The form's own Add, then Import into the new table.
        Press(form, "tsbAdd")
        FillAddDialog(h.OpenForm(Of frmAddTT06)(), #1/1/2028#, "CALIFORNIA OWN ADD")
        ' Import must be enabled on the table just added and not yet saved.
        Assert.True(h.Ui(Function() form.tsbImport.Enabled AndAlso form.mnuImport.Enabled), "Import is disabled")
        Press(form, "tsbImport")
        AnswerFileDialog(form.fsdLoad, file)
        ' The import fills the form; 0.0721 is shown as "7.21", and the save waits for that text.
        h.WaitFor(Function() form.qmbTxsit05SupRate.Text.Trim = "7.21")
        Press(form, "tsbSaveandStay")
        Assert.Equal("Add Succeeded!", Message(30))
        Assert.Equal(0.0721, TELTANORSystem.Databases.PERPAY.TXSIT05.FromString(Stored("TT06", "20280101"), "QDBN").Txsit05SupRate, 6)
        CloseForm(form)
    End Sub

End Class

Partial Public Class ComplexFileTests

    <Fact>
    Public Sub J71_AddedPayNameTakesTheListedFiscalYear()
        ' The PC record "78" is the pay code entered in the grid below; its value is 30 spaces,
        ' the name padded to 30 and the short name padded to 8.
        AddRecord("PC", "78", Space(30) & "J71 YEAR PAY".PadRight(30) & "J71YEAR ")
        AddSchedule("J71Y", "01")
        CloseLeftForms()
        Click("PYN")
        Dim f As frmPYNMF = Open(Of frmPYNMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        ' The year the main window lists, as the field and the record hold it.
        Assert.Equal(TELTANORClass.UserYear, h.Ui(Function() f.txtFY.Text))
        h.Ui(Sub()
                 f.txtPayrollName.Text = "J71Y"
                 f.qcmdAddLine.PerformClick()
                 ' The schedule cell takes the code padded to six characters, "J71Y  ".
                 f.qgrdPaySchedules.Rows(0).Cells(0).Value = "J71Y  "
                 f.qgrdPaySchedules.Rows(0).Cells(2).Value = "78"
             End Sub)
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Close(f)
        Click("PYN")
        ' The listing shows the year and the pay name joined by "|", so the added record carries
        ' the year the field showed.
        Assert.Contains(TELTANORClass.UserYear & "|J71Y", PayRows(0, 1))
        ' Add New on the listed pay name preloads it, and the year stays in that form.
        SelectPayRow(1, "J71Y")
        ' Opened with the preloading Add New, this time on the selected row.
        f = Open(Of frmPYNMF)(m.tsmAddNewDownloadDefinition)
        Assert.Equal(TELTANORClass.UserYear, h.Ui(Function() f.txtFY.Text))
        Close(f)
    End Sub

End Class
