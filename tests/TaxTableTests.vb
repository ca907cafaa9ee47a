' Payroll tax tables TT01-TT06 and what every tax table shares (jobs J26, J36, J38-J45, J54, J55),
' driven through frmMain as the user drives it: the file's node, then Add New / Inspect / Change / Delete / Create
' Report from the main window, then the tax-table form's own toolbar and its Add and Delete dialogs.

<Collection("Program")>
Public Class TaxTableTests

    ''' <summary>
    ''' m is the harness's main window, which every helper drives.
    ''' </summary>
    Private ReadOnly h As ProgramHarness
    Private ReadOnly m As frmMain

    Public Sub New(harness As ProgramHarness)
        h = harness
        m = harness.Main
    End Sub

#Region "Helpers"
    ''' <summary>
    ''' Depth-first flattening: each node, then all its descendants, so leaves at any depth are
    ''' found.
    ''' </summary>
    Private Shared Function AllNodes(nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        Return nodes.Cast(Of TreeNode)().SelectMany(Function(n) {n}.Concat(AllNodes(n.Nodes)))
    End Function

    ''' <summary>A mouse click on the file's node: with Auto Select on, it lists the file's tables.</summary>
    Private Sub Click(mfid As String)
        ' A click while the main window still handles one (e.g. its refresh after a save) is ignored by it.
        Dim busy As FieldInfo = GetType(frmMain).GetField("_ClickDisabled", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' The private _ClickDisabled field is read by reflection and polled until it is false; the
        ' wait's result is not checked.
        h.WaitFor(Function() Not CBool(busy.GetValue(m)))
        h.Ui(Sub()
                 ' Only leaves match, by trimmed Tag; First throws when the id is not in the tree.
                 Dim node As TreeNode = AllNodes(m.tvMasterfiles.Nodes).First(Function(n) n.Nodes.Count = 0 AndAlso CStr(n.Tag).Trim = mfid)
                 m.tvMasterfiles.SelectedNode = node
                 ' The node is made current and then OnNodeMouseClick is raised through
                 ' ProgramHarness.Raise, as a real click does both.
                 ProgramHarness.Raise(m.tvMasterfiles, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0))
             End Sub)
    End Sub

    ''' <summary>The list's rows as "effective date|description".</summary>
    Private Function Rows() As String()
        ' Skips the new row and rows with an empty first cell; each row becomes trimmed
        ' date|description, e.g. 01/01/2031|FEDERAL 2031.
        Return m.qgrdMasterFileData.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow AndAlso CStr(r.Cells(0).Value) <> "") _
                .Select(Function(r) CStr(r.Cells(0).Value).Trim() & "|" & CStr(r.Cells(1).Value).Trim()).ToArray()
    End Function

    ''' <summary>Waits for the list to show the row (the main window refreshes it after a save), then checks it.</summary>
    Private Sub AssertHasRow(row As String)
        ' The wait's result is ignored; the assert after it reports a row that never came.
        h.WaitFor(Function() Rows().Contains(row), 10)
        Assert.Contains(row, h.Ui(Function() Rows()))
    End Sub

    ''' <summary>Makes the list row of the date current (as a click on it does).</summary>
    Private Sub SelectRow(effDate As String)
        Dim found As Boolean = h.Ui(Function()
                                        ' The first row whose trimmed date cell equals the date;
                                        ' when none does, the current cell is left as it was.
                                        Dim row As DataGridViewRow = m.qgrdMasterFileData.Rows.Cast(Of DataGridViewRow)().FirstOrDefault(Function(r) CStr(r.Cells(0).Value).Trim() = effDate)
                                        If row IsNot Nothing Then m.qgrdMasterFileData.CurrentCell = row.Cells(0)
                                        Return row IsNot Nothing
                                    End Function)
        ' On failure the message lists the rows shown and the main window's info label.
        Assert.True(found, effDate & " not in " & String.Join(", ", h.Ui(Function() Rows())) & " / " & h.Ui(Function() m.qlMasterFileInfo.Text))
    End Sub

    ''' <summary>Starts a main-window command that opens a window, and gives the window of that type.</summary>
    Private Function Open(Of T As Form)(command As ToolStripMenuItem) As T
        h.Post(Sub() command.PerformClick())
        ' Waits up to 30 seconds for the form; a Nothing result fails the next assert.
        Dim f As T = h.OpenForm(Of T)(30)
        Assert.NotNull(f)
        ' Done when the main window's wait cursor goes, or when the form opens its Add dialog.
        h.WaitFor(Function() m.Cursor <> Cursors.WaitCursor OrElse Application.OpenForms.Cast(Of Form)().Any(Function(x) x.Modal), 30)
        Return f
    End Function

    ''' <summary>Fills the Add dialog (effective date, description, copy from) and saves it.</summary>
    Private Sub FillAddDialog(dialog As Form, effDate As Date, description As String, Optional copyFrom As String = Nothing)
        h.Ui(Sub()
                 ' The dialog's controls are private, so Field reads each by name through
                 ' reflection.
                 Dim picker = CType(Field(dialog, "qdpEffDate"), TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2)
                 picker.Value = effDate
                 CType(Field(dialog, "qtbName"), Control).Text = description
                 Dim list = CType(Field(dialog, "qddSiblings"), ComboBox)
                 Dim check = CType(Field(dialog, "qckAddFrom"), CheckBox)
                 ' Without copyFrom the first list entry is selected and the copy box unchecked;
                 ' with it, FindString selects the first entry starting with that date text and
                 ' the box is checked.
                 If copyFrom Is Nothing Then
                     list.SelectedIndex = 0
                     check.Checked = False
                 Else
                     list.SelectedIndex = list.FindString(copyFrom)
                     check.Checked = True
                 End If
                 ' Save and Return is clicked in the same call, after every field is set.
                 CType(Field(dialog, "tsbSaveandReturn"), ToolStripItem).PerformClick()
             End Sub)
    End Sub

    Private Shared Function Field(f As Object, name As String) As Object
        Dim t As Type = f.GetType()
        Do
            ' Tries the name with a leading underscore first, then the plain name as public or
            ' private, on this type only.
            Dim fi As FieldInfo = t.GetField("_" & name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
            If fi Is Nothing Then fi = t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
            If fi IsNot Nothing Then Return fi.GetValue(f)
            ' Walks up the base types; if none has the field, t becomes Nothing and the next
            ' GetField call throws.
            t = t.BaseType
        Loop
    End Function

    Private Sub Press(f As Form, button As String)
        ' Posted, since a toolbar button may open a message box or dialog that the test answers
        ' afterwards.
        h.Post(Sub() CType(Field(f, button), ToolStripItem).PerformClick())
    End Sub

    ''' <summary>Takes the program's message box (closes it, gives its text), then lets the program go on past it. (Under
    ''' Mono the closed box's loop runs queued calls until a window message wakes it; GoOn asks for a repaint and gives the
    ''' loop time to end before the next action.)</summary>
    Private Function Message(Optional seconds As Double = 10) As String
        ' Waits up to seconds for the box's text, then GoOn runs before the text is returned.
        Dim text As String = h.TakeMessage(seconds)
        GoOn()
        Return text
    End Function

    Private Sub GoOn()
        ' Invalidate queues a repaint of the main window; the sleep and the empty h.Ui call give
        ' the program time to handle it before the next action.
        h.Ui(Sub() m.Invalidate())
        Thread.Sleep(250)
        h.Ui(Function() True)
    End Sub

    ''' <summary>Answers the program's message box with its button of that text; gives the box's text.</summary>
    Private Function Answer(button As String, Optional seconds As Double = 10) As String
        Dim box As Form = Nothing
        ' The wait's result is not checked; Assert.NotNull reports a box that never came.
        h.WaitFor(Function()
                      box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                      Return box IsNot Nothing
                  End Function, seconds)
        Assert.NotNull(box)
        Dim text As String = h.Ui(Function()
                                      ' The button is clicked and the box's text read in the same
                                      ' call; the text comes from the box's private msgbox_text
                                      ' field.
                                      box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = button).PerformClick()
                                      Return CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                                  End Function)
        GoOn()
        Return text
    End Function

    ''' <summary>Deletes the table of the date in a Delete dialog (confirmed with Yes) and closes the dialog.</summary>
    Private Sub DeleteInDialog(dialog As Form, effDate As String)
        h.Ui(Sub()
                 Dim list = CType(Field(dialog, "qddSiblings"), ComboBox)
                 ' FindString selects the first entry whose text starts with the date.
                 list.SelectedIndex = list.FindString(effDate)
             End Sub)
        Press(dialog, "tsbDelete")
        ' The confirmation text starts with Delete and the date; Yes confirms, then the Record
        ' Deleted message is taken.
        Assert.StartsWith("Delete " & effDate, Answer("Yes"))
        Assert.Equal("Record Deleted", Message())
        ' The dialog takes the table off its list once the main window and the form have been told.
        h.WaitFor(Function() Not dialog.Visible OrElse CType(Field(dialog, "qddSiblings"), ComboBox).FindString(effDate) < 0)
        ' Closed here only if still shown, so a dialog that closed itself is left alone.
        If h.Ui(Function() dialog.Visible) Then CloseForm(dialog)
    End Sub

    ''' <summary>The record the server keeps for the table of that date (CCYYMMDD), or Nothing.</summary>
    Private Function Stored(mfid As String, effDate As String) As String
        ' Each file id has its own file under the store's mf folder.
        Dim file As String = Path.Combine(h.Store, "mf", mfid & ".txt")
        ' No file yet means no record of that file, so Nothing.
        If Not IO.File.Exists(file) Then Return Nothing
        ' Each line's last tab field is a record starting with its CCYYMMDD date; the first match
        ' is given, e.g. 20320101 finds the 2032 table.
        Return IO.File.ReadAllLines(file).Select(Function(l) l.Split(ControlChars.Tab).Last()).FirstOrDefault(Function(b) b.StartsWith(effDate))
    End Function
    ''' <summary>Closes a form as its close box does; fails when the form asks about unsaved changes.</summary>
    Private Sub CloseForm(f As Form)
        ' Gathers the failure text first: the form's Dirty value, read by CallByName only for
        ' _IComplicatedMasterFile forms, and the focused control's name.
        Dim dbg As String = h.Ui(Function() If(TypeOf f Is _IComplicatedMasterFile, CStr(CallByName(f, "Dirty", CallType.Get)), "") & " focus=" & If(f.ActiveControl IsNot Nothing, f.ActiveControl.Name, "-"))
        h.Post(Sub() f.Close())
        ' Stops waiting when the form hides or a message box appears, for up to 10 seconds.
        h.WaitFor(Function() Not f.Visible OrElse Application.OpenForms.Cast(Of Form)().Any(Function(x) x.GetType().Name = "MessageBoxForm"), 10)
        ' A form still shown has asked something; the question is answered No and the test fails
        ' with its text.
        If h.Ui(Function() f.Visible) Then Assert.Fail("Closing " & f.Name & " (" & dbg & ") asked: " & Answer("No"))
    End Sub
    ''' <summary>Answers the form's file dialog, once it shows, with the file: typed as the file name, then Open/Save.</summary>
    Private Sub AnswerFileDialog(dialog As FileDialog, file As String)
        Dim shown As Form = Nothing
        h.WaitFor(Function()
                      ' The dialog's shown window is read from CommonDialog's private form field,
                      ' polled until it is set and visible.
                      shown = CType(GetType(CommonDialog).GetField("form", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog), Form)
                      Return shown IsNot Nothing AndAlso shown.Visible
                  End Function)
        ' h.TypeFileName enters the path; GoOn then gives the program time to act on it.
        h.TypeFileName(dialog, file)
        GoOn()
    End Sub
    ''' <summary>A tax-table record as the program writes one (every amount present), of the date and description.</summary>
    Private Shared Function Table(recordType As String, effDate As Date, comment As String) As Object
        ' The record type is found by name in the assembly that holds TXFIT00, e.g. TXWCMP or
        ' TXSIT05.
        Dim t As Type = GetType(TELTANORSystem.Databases.PERPAY.TXFIT00).Assembly.GetType("TELTANORSystem.Databases.PERPAY." & recordType)
        ' GetSize is called with QDBN, the same argument FromString gets; it gives the record's
        ' length in characters.
        Dim size As Integer = CInt(t.GetMethod("GetSize").Invoke(Nothing, {"QDBN"}))
        ' Every tax-table record starts with its effective date (CCYYMMDD) and its description (30).
        Return t.GetMethod("FromString").Invoke(Nothing, {effDate.ToString("yyyyMMdd") & comment.PadRight(30) & New String("0"c, size - 38), "QDBN"})
    End Function

    ''' <summary>Waits for the list to lose the row, then checks it.</summary>
    Private Sub AssertNoRow(row As String)
        ' The mirror of AssertHasRow: waits up to 10 seconds for the row to go, then asserts it is
        ' gone.
        h.WaitFor(Function() Not Rows().Contains(row), 10)
        Assert.DoesNotContain(row, h.Ui(Function() Rows()))
    End Sub

    Private Function NewFiles(pattern As String, before As String()) As String()
        ' Files matching the pattern in the print folder minus those listed before, compared by
        ' full path.
        Return Directory.GetFiles(h.PrintDir, pattern).Except(before).ToArray()
    End Function
#End Region

#Region "TT01 federal income tax (J38, J39)"
    <Fact>
    Public Sub J38_FederalTableAddCopyInspectChangeDelete()
        Click("TT01")
        ' The first table: Add New on the empty list, a blank table.
        Dim form As frmTT01MF = Open(Of frmTT01MF)(m.tsmAddNewDownloadDefinition)
        FillAddDialog(h.OpenForm(Of frmAddTT01)(), #1/1/2031#, "FEDERAL 2031")
        ' Typed in percent; Inspect later shows the copied value as 22.00.
        h.Ui(Sub() form.qmbTxfit00SupRate.Text = "22")
        Press(form, "tsbSaveandStay")
        Assert.Equal("Add Succeeded!", Message(30))
        AssertHasRow("01/01/2031|FEDERAL 2031")
        CloseForm(form)
        ' The second: Add New on its row, copied from it.
        SelectRow("01/01/2031")
        form = Open(Of frmTT01MF)(m.tsmAddNewDownloadDefinition)
        ' Copied from the 2031 table, so the 2032 table carries the rate of 22.
        FillAddDialog(h.OpenForm(Of frmAddTT01)(), #1/1/2032#, "FEDERAL 2032", "01/01/2031")
        Press(form, "tsbSaveandStay")
        Assert.Equal("Add Succeeded!", Message(30))
        AssertHasRow("01/01/2032|FEDERAL 2032")
        CloseForm(form)
        ' Inspect shows the copied rate; Change saves a new one.
        SelectRow("01/01/2032")
        form = Open(Of frmTT01MF)(m.tsmInspect)
        Assert.Equal("22.00", h.Ui(Function() form.qmbTxfit00SupRate.Text.Trim))
        CloseForm(form)
        form = Open(Of frmTT01MF)(m.tsmChange)
        h.Ui(Sub() form.qmbTxfit00SupRate.Text = "24")
        Press(form, "tsbSaveandStay")
        Assert.Equal("Save Succeeded!", Message(30))
        ' The stored record keeps rates as fractions: 24 typed becomes 0.24.
        Assert.Equal(0.24, TELTANORSystem.Databases.PERPAY.TXFIT00.FromString(Stored("TT01", "20320101"), "QDBN").Txfit00SupRate, 6)
        ' Delete from the form: its own Delete dialog.
        Press(form, "tsbDelete")
        ' The form's Delete opens frmDeleteTT01; DeleteInDialog confirms in it and closes it.
        DeleteInDialog(h.OpenForm(Of frmDeleteTT01)(), "01/01/2032")
        CloseForm(form)
        AssertNoRow("01/01/2032|FEDERAL 2032")
        ' The server's record is gone too, not only the list row.
        Assert.Null(Stored("TT01", "20320101"))
    End Sub

    <Fact>
    Public Sub J39_FederalTableExportsToXmlAndImportsBack()
        ' A table as the program writes one: every amount present.
        Dim source = TELTANORSystem.Databases.PERPAY.TXFIT00.FromString(New String("0"c, TELTANORSystem.Databases.PERPAY.TXFIT00.GetSize("QDBN")), "QDBN")
        source.Txfit00EffDate = #1/1/2033#
        source.Txfit00Comment = "EXPORTED FEDERAL"
        source.Txfit00SupRate = 0.15
        ' The source table is written straight through the server call, then found in the list.
        Assert.Equal("03", h.Ui(Function() GlobalServerCalls.CallForFederalTaxTable_UpdateAdd(TELTANORClass.UserDiNo, TELTANORClass.UserYear, "20330101", source, True)))
        Click("TT01")
        SelectRow("01/01/2033")
        Dim form As frmTT01MF = Open(Of frmTT01MF)(m.tsmInspect)
        Dim file As String = Path.Combine(h.PrintDir, "federal.xml")
        Press(form, "tsbExport")
        AnswerFileDialog(form.fsdSave, file)
        Assert.True(h.WaitFor(Function() IO.File.Exists(file)), "nothing exported")
        ' The export writes percent values: the stored 0.15 appears as 15.00.
        Assert.Contains("<FieldValue>15.00</FieldValue>", IO.File.ReadAllText(file))
        CloseForm(form)
        ' A new table, filled from the file.
        form = Open(Of frmTT01MF)(m.tsmAddNewDownloadDefinitionNoPreload)
        FillAddDialog(h.OpenForm(Of frmAddTT01)(), #1/1/2034#, "IMPORTED FEDERAL")
        Press(form, "tsbImport")
        AnswerFileDialog(form.fsdLoad, file)
        ' The import is polled until the rate shows.
        h.WaitFor(Function() form.qmbTxfit00SupRate.Text.Trim = "15.00")
        Assert.Equal("15.00", h.Ui(Function() form.qmbTxfit00SupRate.Text.Trim))
        Press(form, "tsbSaveandStay")
        Assert.Equal("Add Succeeded!", Message(30))
        Assert.Equal(0.15, TELTANORSystem.Databases.PERPAY.TXFIT00.FromString(Stored("TT01", "20340101"), "QDBN").Txfit00SupRate, 6)
        ' The list shows EXPORTED FEDERAL, not the typed IMPORTED FEDERAL, so the import also
        ' brought the description.
        AssertHasRow("01/01/2034|EXPORTED FEDERAL")
        CloseForm(form)
    End Sub

    <Fact>
    Public Sub J38_FederalBracketsMustEndAtTheTopAmount()
        Click("TT01")
        Dim form As frmTT01MF = Open(Of frmTT01MF)(m.tsmAddNewDownloadDefinitionNoPreload)
        FillAddDialog(h.OpenForm(Of frmAddTT01)(), #1/1/2035#, "FEDERAL 2035")
        h.Ui(Sub()
                 ' The first bracket ends at 5000 while the second has a rate and no end amount.
                 form.qmbTxfit00NotOver0.Text = "5000"
                 form.qmbTxfit00TaxPct1.Text = "10"
             End Sub)
        Press(form, "tsbSaveandStay")
        ' The save is refused with the WH(a) message, and nothing is stored for 2035.
        Assert.StartsWith("WH(a): The final table entry value must be", Message(30))
        Assert.Null(Stored("TT01", "20350101"))
        ' A second bracket that ends at the top amount completes the table.
        h.Ui(Sub() form.qmbTxfit00NotOver1.Text = "999999")
        Press(form, "tsbSaveandStay")
        Assert.Equal("Add Succeeded!", Message(30))
        Dim saved = TELTANORSystem.Databases.PERPAY.TXFIT00.FromString(Stored("TT01", "20350101"), "QDBN")
        ' Both bracket ends are stored as typed; the second rate, typed as 10, is stored as 0.1.
        Assert.Equal({5000.0, 999999.0}, saved.Txfit00NotOver.Take(2))
        Assert.Equal(0.1, saved.Txfit00TaxPct(1), 6)
        CloseForm(form)
    End Sub
#End Region

#Region "TT02-TT06 (J40-J45)"
    <Fact>
    Public Sub J40_ArizonaIncomeTaxAddInspectChangeDelete()
        Click("TT02")
        Dim form As frmTT02MF = Open(Of frmTT02MF)(m.tsmAddNewDownloadDefinition)
        h.Ui(Sub()
                 ' No Add dialog is handled for TT02; date and comment are set on the form itself,
                 ' as for TT04.
                 form.qdpEffDate.Value = #1/1/2031#
                 form.qtbComment.Text = "ARIZONA 2031"
                 form.qmbA1.Text = "2.5"
             End Sub)
        Press(form, "tsbSaveandStay")
        Assert.Equal("Add Succeeded!", Message(30))
        AssertHasRow("01/01/2031|ARIZONA 2031")
        CloseForm(form)
        SelectRow("01/01/2031")
        form = Open(Of frmTT02MF)(m.tsmInspect)
        Assert.Equal("2.50", h.Ui(Function() form.qmbA1.Text.Trim))
        CloseForm(form)
        SelectRow("01/01/2031")
        form = Open(Of frmTT02MF)(m.tsmChange)
        h.Ui(Sub() form.qmbA1.Text = "3")
        Press(form, "tsbSaveandStay")
        Assert.Equal("Save Succeeded!", Message(30))
        ' 3 percent typed is stored as 0.03 in the first rate.
        Assert.Equal(0.03, TELTANORSystem.Databases.PERPAY.TXSIT03.FromString(Stored("TT02", "20310101"), "QDBN").Txsit03Rate(0), 6)
        Press(form, "tsbDelete")
        DeleteInDialog(h.OpenForm(Of frmDeleteTT02)(), "01/01/2031")
        CloseForm(form)
        AssertNoRow("01/01/2031|ARIZONA 2031")
        Assert.Null(Stored("TT02", "20310101"))
    End Sub

    <Fact>
    Public Sub J41_FicaAddInspectChangeDelete()
        Click("TT03")
        Dim form As frmTT03MF = Open(Of frmTT03MF)(m.tsmAddNewDownloadDefinition)
        FillAddDialog(h.OpenForm(Of frmAddTT03)(), #1/1/2031#, "FICA 2031")
        h.Ui(Sub() form.qmbTxficaOasdiRateEe.Text = "6.2")
        Press(form, "tsbSaveandStay")
        Assert.Equal("Add Succeeded!", Message(30))
        AssertHasRow("01/01/2031|FICA 2031")
        CloseForm(form)
        SelectRow("01/01/2031")
        form = Open(Of frmTT03MF)(m.tsmInspect)
        Assert.Equal("6.20", h.Ui(Function() form.qmbTxficaOasdiRateEe.Text.Trim))
        CloseForm(form)
        SelectRow("01/01/2031")
        form = Open(Of frmTT03MF)(m.tsmChange)
        h.Ui(Sub() form.qmbTxficaOasdiRateEe.Text = "6.4")
        Press(form, "tsbSaveandStay")
        Assert.Equal("Save Succeeded!", Message(30))
        ' 6.4 percent is stored as 0.064.
        Assert.Equal(0.064, TELTANORSystem.Databases.PERPAY.TXFICA.FromString(Stored("TT03", "20310101"), "QDBN").TxficaOasdiRateEe, 6)
        Press(form, "tsbDelete")
        DeleteInDialog(h.OpenForm(Of frmDeleteTT03)(), "01/01/2031")
        CloseForm(form)
        AssertNoRow("01/01/2031|FICA 2031")
    End Sub

    <Fact>
    Public Sub J42_ArizonaRetirementAddInspectChangeDelete()
        Click("TT04")
        Dim form As frmTT04MF = Open(Of frmTT04MF)(m.tsmAddNewDownloadDefinition)
        h.Ui(Sub()
                 form.qdpEffDate.Value = #7/1/2031#
                 form.qtbComment.Text = "ASRS 2031"
                 form.qmbEmployeeRate.Text = "12.17"
             End Sub)
        Press(form, "tsbSaveandStay")
        Assert.Equal("Add Succeeded!", Message(30))
        AssertHasRow("07/01/2031|ASRS 2031")
        CloseForm(form)
        SelectRow("07/01/2031")
        form = Open(Of frmTT04MF)(m.tsmInspect)
        Assert.Equal("12.17", h.Ui(Function() form.qmbEmployeeRate.Text.Trim))
        CloseForm(form)
        SelectRow("07/01/2031")
        form = Open(Of frmTT04MF)(m.tsmChange)
        h.Ui(Sub() form.qmbEmployeeRate.Text = "12.27")
        Press(form, "tsbSaveandStay")
        Assert.Equal("Save Succeeded!", Message(30))
        ' 12.27 typed into the employee rate box is stored in TxazretCeRate as 0.1227.
        Assert.Equal(0.1227, TELTANORSystem.Databases.PERPAY.TXAZRET.FromString(Stored("TT04", "20310701"), "QDBN").TxazretCeRate, 6)
        Press(form, "tsbDelete")
        DeleteInDialog(h.OpenForm(Of frmDeleteTT04)(), "07/01/2031")
        CloseForm(form)
        AssertNoRow("07/01/2031|ASRS 2031")
    End Sub

    <Fact>
    Public Sub J43_WorkersCompensationAddInspectChangeDelete()
        Click("TT05")
        Dim form As frmTT05MF = Open(Of frmTT05MF)(m.tsmAddNewDownloadDefinition)
        FillAddDialog(h.OpenForm(Of frmAddTT05)(), #1/1/2031#, "WORKERS COMP 2031")
        h.Ui(Sub() form.qmbTxwcmpRate0.Text = "1.5")
        Press(form, "tsbSaveandStay")
        Assert.Equal("Add Succeeded!", Message(30))
        AssertHasRow("01/01/2031|WORKERS COMP 2031")
        CloseForm(form)
        SelectRow("01/01/2031")
        form = Open(Of frmTT05MF)(m.tsmInspect)
        ' Workers' compensation rates show four decimals: 1.5 as 1.5000.
        Assert.Equal("1.5000", h.Ui(Function() form.qmbTxwcmpRate0.Text.Trim))
        CloseForm(form)
        SelectRow("01/01/2031")
        form = Open(Of frmTT05MF)(m.tsmChange)
        h.Ui(Sub() form.qmbTxwcmpRate0.Text = "1.75")
        Press(form, "tsbSaveandStay")
        Assert.Equal("Save Succeeded!", Message(30))
        ' 1.75 typed is stored as 1.75, unlike the percent rates of the other tables.
        Assert.Equal(1.75, TELTANORSystem.Databases.PERPAY.TXWCMP.FromString(Stored("TT05", "20310101"), "QDBN").TxwcmpRate(0), 6)
        Press(form, "tsbDelete")
        DeleteInDialog(h.OpenForm(Of frmDeleteTT05)(), "01/01/2031")
        CloseForm(form)
        AssertNoRow("01/01/2031|WORKERS COMP 2031")
    End Sub

    <Fact>
    Public Sub J44_CaliforniaIncomeTaxAddInspectChangeDelete()
        Click("TT06")
        Dim form As frmTT06MF = Open(Of frmTT06MF)(m.tsmAddNewDownloadDefinition)
        FillAddDialog(h.OpenForm(Of frmAddTT06)(), #1/1/2031#, "CALIFORNIA 2031")
        h.Ui(Sub() form.qmbTxsit05SupRate.Text = "6.6")
        Press(form, "tsbSaveandStay")
        Assert.Equal("Add Succeeded!", Message(30))
        AssertHasRow("01/01/2031|CALIFORNIA 2031")
        CloseForm(form)
        SelectRow("01/01/2031")
        form = Open(Of frmTT06MF)(m.tsmInspect)
        Assert.Equal("6.60", h.Ui(Function() form.qmbTxsit05SupRate.Text.Trim))
        CloseForm(form)
        SelectRow("01/01/2031")
        form = Open(Of frmTT06MF)(m.tsmChange)
        h.Ui(Sub() form.qmbTxsit05SupRate.Text = "10.23")
        Press(form, "tsbSaveandStay")
        Assert.Equal("Save Succeeded!", Message(30))
        ' 10.23 percent is stored as 0.1023.
        Assert.Equal(0.1023, TELTANORSystem.Databases.PERPAY.TXSIT05.FromString(Stored("TT06", "20310101"), "QDBN").Txsit05SupRate, 6)
        Press(form, "tsbDelete")
        DeleteInDialog(h.OpenForm(Of frmDeleteTT06)(), "01/01/2031")
        CloseForm(form)
        AssertNoRow("01/01/2031|CALIFORNIA 2031")
    End Sub
    <Fact>
    Public Sub J43_WorkersCompensationTablesAreKeptPerDistrict()
        Click("TT05")
        Dim form As frmTT05MF = Open(Of frmTT05MF)(m.tsmAddNewDownloadDefinitionNoPreload)
        Dim dialog As frmAddTT05 = h.OpenForm(Of frmAddTT05)()
        ' The dialog's district box is set to 02 before it is filled and saved.
        h.Ui(Sub() dialog.qtbDiNo.Text = "02")
        FillAddDialog(dialog, #1/1/2036#, "DISTRICT 02 COMP")
        Press(form, "tsbSaveandStay")
        Assert.Equal("Add Succeeded!", Message(30))
        CloseForm(form)
        ' Saved to district 02, the table must not show in district 01's list.
        AssertNoRow("01/01/2036|DISTRICT 02 COMP")
        h.Ui(Sub()
                 ' Setting the main window's district to 02 and retrieving lists 02's tables.
                 m.qtbDiNo.Text = "02"
                 m.tsmProcess.PerformClick()
             End Sub)
        Assert.Contains("01/01/2036|DISTRICT 02 COMP", h.Ui(Function() Rows()))
        ' The district goes back to 01 so later tests list district 01.
        h.Ui(Sub() m.qtbDiNo.Text = "01")
    End Sub

    <Fact>
    Public Sub J45_CaliforniaTableExportsToXmlAndImportsBack()
        Dim source = Table("TXSIT05", #1/1/2033#, "EXPORTED CALIFORNIA")
        ' Table returns Object, so the rate is set late-bound on the TXSIT05 record.
        source.Txsit05SupRate = 0.0663
        Assert.Equal("03", h.Ui(Function() GlobalServerCalls.CallForCaliforniaStateTaxTable_UpdateAdd(TELTANORClass.UserDiNo, TELTANORClass.UserYear, "20330101", source, True)))
        Click("TT06")
        SelectRow("01/01/2033")
        Dim form As frmTT06MF = Open(Of frmTT06MF)(m.tsmInspect)
        Dim file As String = Path.Combine(h.PrintDir, "california.xml")
        Press(form, "tsbExport")
        AnswerFileDialog(form.fsdSave, file)
        Assert.True(h.WaitFor(Function() IO.File.Exists(file)), "nothing exported")
        ' The stored 0.0663 is exported as 6.63.
        Assert.Contains("<FieldValue>6.63</FieldValue>", IO.File.ReadAllText(file))
        CloseForm(form)
        form = Open(Of frmTT06MF)(m.tsmAddNewDownloadDefinitionNoPreload)
        FillAddDialog(h.OpenForm(Of frmAddTT06)(), #1/1/2034#, "IMPORTED CALIFORNIA")
        Press(form, "tsbImport")
        AnswerFileDialog(form.fsdLoad, file)
        h.WaitFor(Function() form.qmbTxsit05SupRate.Text.Trim = "6.63")
        Assert.Equal("6.63", h.Ui(Function() form.qmbTxsit05SupRate.Text.Trim))
        Press(form, "tsbSaveandStay")
        Assert.Equal("Add Succeeded!", Message(30))
        Assert.Equal(0.0663, TELTANORSystem.Databases.PERPAY.TXSIT05.FromString(Stored("TT06", "20340101"), "QDBN").Txsit05SupRate, 6)
        CloseForm(form)
    End Sub
#End Region

#Region "What every tax table shares (J26, J36, J54, J55)"
    <Fact>
    Public Sub J26_TaxTablesAreDeletedFromTheMainWindow()
        ' Arguments shared by every add: the user's district and year, the 2030 date and its
        ' CCYYMMDD form.
        Dim u As String = TELTANORClass.UserDiNo, y As String = TELTANORClass.UserYear, day As Date = #1/1/2030#, d As String = "20300101"
        ' One server add per tax-table file, keyed by its id; TT02 and TT04 take only the date and
        ' record, TT05 also a district, here the user's.
        Dim adds As New Dictionary(Of String, Func(Of String)) From {
            {"TT01", Function() GlobalServerCalls.CallForFederalTaxTable_UpdateAdd(u, y, d, Table("TXFIT00", day, "MAIN DELETE"), True)},
            {"TT02", Function() GlobalServerCalls.CallForTXSIT03Table_UpdateAdd(d, Table("TXSIT03", day, "MAIN DELETE"), True)},
            {"TT03", Function() GlobalServerCalls.CallForFICATable_UpdateAdd(u, y, d, Table("TXFICA", day, "MAIN DELETE"), True)},
            {"TT04", Function() GlobalServerCalls.CallForTXAZRETTable_UpdateAdd(d, Table("TXAZRET", day, "MAIN DELETE"), True)},
            {"TT05", Function() GlobalServerCalls.CallForTXWCMPTable_UpdateAdd(u, y, u, d, Table("TXWCMP", day, "MAIN DELETE"), True)},
            {"TT06", Function() GlobalServerCalls.CallForCaliforniaStateTaxTable_UpdateAdd(u, y, d, Table("TXSIT05", day, "MAIN DELETE"), True)}}
        For Each added In adds
            ' Each add must return "03" before the main window's Delete is tried on it.
            Assert.Equal("03", h.Ui(added.Value))
            Click(added.Key)
            SelectRow("01/01/2030")
            h.Post(Sub() m.tsmDelete.PerformClick())
            Dim dialog As Form = Nothing
            h.WaitFor(Function()
                          ' The dialog's type name is frmDelete plus the file id, e.g.
                          ' frmDeleteTT03.
                          dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "frmDelete" & added.Key)
                          Return dialog IsNot Nothing
                      End Function)
            Assert.NotNull(dialog)
            ' The dialog comes up on the table of the selected row.
            Assert.StartsWith("01/01/2030 : MAIN DELETE", h.Ui(Function() CType(Field(dialog, "qddSiblings"), ComboBox).Text))
            DeleteInDialog(dialog, "01/01/2030")
            AssertNoRow("01/01/2030|MAIN DELETE")
            Assert.Null(Stored(added.Key, d))
        Next
    End Sub

    <Fact>
    Public Sub J36_TaxTableReportIsSentWithItsTitle()
        Click("TT06")
        Dim report As frmReport = Open(Of frmReport)(m.tsmCreateReport)
        h.Ui(Sub() report.qtbReportTitle.Text = "CA INCOME TAX TABLES")
        ' Posted because sending raises a message box that Message then takes.
        h.Post(Sub() report.mnuOptionsSendReport.PerformClick())
        ' The reply names a report numbered with exactly seven digits.
        Assert.Matches("^Report created: RPT\d{7}$", Message(30))
        CloseForm(report)
        ' The server log holds TT06, a space and the title after a tab.
        Assert.Contains(vbTab & "TT06 CA INCOME TAX TABLES", IO.File.ReadAllText(Path.Combine(h.Store, "reports.txt")))
    End Sub

    <Fact>
    Public Sub J54_TablesWithoutAFormAreNotYetSupported()
        ' TT22 and TT24 have no form; Add New shows a message instead, e.g. Tax Table 22 (TT22) is
        ' not yet supported.
        For Each table As String In {"TT22", "TT24"}
            Click(table)
            h.Post(Sub() m.tsmAddNewDownloadDefinition.PerformClick())
            Assert.Equal("Tax Table " & table.Substring(2) & " (" & table & ") is not yet supported.", Message())
        Next
    End Sub

    <Fact>
    Public Sub J55_PrintScreenAndInstaprintOfATaxTable()
        Assert.Equal("03", h.Ui(Function() GlobalServerCalls.CallForFICATable_UpdateAdd(TELTANORClass.UserDiNo, TELTANORClass.UserYear, "20290101", Table("TXFICA", #1/1/2029#, "PRINTED FICA"), True)))
        Click("TT03")
        SelectRow("01/01/2029")
        Dim form As frmTT03MF = Open(Of frmTT03MF)(m.tsmInspect)
        ' A snapshot taken before both prints, so each NewFiles call sees only files made since.
        Dim before As String() = Directory.GetFiles(h.PrintDir)
        h.Ui(Sub() form.tsbPrintScreen.PerformClick())
        Dim picture As String() = NewFiles("*.png", before)
        Assert.Single(picture)
        h.Ui(Sub() form.tsbInstaprint.PerformClick())
        ' The png from Print Screen is also new, but the *.txt pattern leaves it out.
        Dim text As String() = NewFiles("*.txt", before)
        Assert.Single(text)
        Assert.Contains("PRINTED FICA", IO.File.ReadAllText(text(0)))
        CloseForm(form)
    End Sub
#End Region

End Class
