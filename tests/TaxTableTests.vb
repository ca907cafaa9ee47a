' Payroll tax tables, part 1 (issue 10): TT01-TT06 and what every tax table shares (jobs J26, J36, J38-J45, J54, J55),
' driven through frmMain as the user drives it: the file's node, then Add New / Inspect / Change / Delete / Create
' Report from the main window, then the tax-table form's own toolbar and its Add and Delete dialogs.

<Collection("Program")>
Public Class TaxTableTests

    Private ReadOnly h As ProgramHarness
    Private ReadOnly m As frmMain

    Public Sub New(harness As ProgramHarness)
        h = harness
        m = harness.Main
    End Sub

#Region "Helpers"
    Private Shared Function AllNodes(nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        Return nodes.Cast(Of TreeNode)().SelectMany(Function(n) {n}.Concat(AllNodes(n.Nodes)))
    End Function

    ''' <summary>A mouse click on the file's node: with Auto Select on, it lists the file's tables.</summary>
    Private Sub Click(mfid As String)
        h.Ui(Sub()
                 Dim node As TreeNode = AllNodes(m.tvMasterfiles.Nodes).First(Function(n) n.Nodes.Count = 0 AndAlso CStr(n.Tag).Trim = mfid)
                 m.tvMasterfiles.SelectedNode = node
                 ProgramHarness.Raise(m.tvMasterfiles, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0))
             End Sub)
    End Sub

    ''' <summary>The list's rows as "effective date|description".</summary>
    Private Function Rows() As String()
        Return m.qgrdMasterFileData.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow AndAlso CStr(r.Cells(0).Value) <> "") _
                .Select(Function(r) CStr(r.Cells(0).Value).Trim() & "|" & CStr(r.Cells(1).Value).Trim()).ToArray()
    End Function

    ''' <summary>Waits for the list to show these rows (the main window refreshes it after a save), then checks it.</summary>
    Private Sub AssertRows(ParamArray expected() As String)
        h.WaitFor(Function() Rows().SequenceEqual(expected), 10)
        Assert.Equal(expected, h.Ui(Function() Rows()))
    End Sub

    ''' <summary>Makes the list row of the date current (as a click on it does).</summary>
    Private Sub SelectRow(effDate As String)
        h.Ui(Sub()
                 Dim row As DataGridViewRow = m.qgrdMasterFileData.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value).Trim() = effDate)
                 m.qgrdMasterFileData.CurrentCell = row.Cells(0)
             End Sub)
    End Sub

    ''' <summary>Starts a main-window command that opens a window, and gives the window of that type.</summary>
    Private Function Open(Of T As Form)(command As ToolStripMenuItem) As T
        h.Post(Sub() command.PerformClick())
        Dim f As T = h.OpenForm(Of T)(30)
        Assert.NotNull(f)
        ' Done when the main window's wait cursor goes, or when the form opens its Add dialog.
        h.WaitFor(Function() m.Cursor <> Cursors.WaitCursor OrElse Application.OpenForms.Cast(Of Form)().Any(Function(x) x.Modal), 30)
        Return f
    End Function

    ''' <summary>Fills the Add dialog (effective date, description, copy from) and saves it.</summary>
    Private Sub FillAddDialog(dialog As Form, effDate As Date, description As String, Optional copyFrom As String = Nothing)
        h.Ui(Sub()
                 Dim picker = CType(Field(dialog, "qdpEffDate"), TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2)
                 picker.Value = effDate
                 CType(Field(dialog, "qtbName"), Control).Text = description
                 Dim list = CType(Field(dialog, "qddSiblings"), ComboBox)
                 Dim check = CType(Field(dialog, "qckAddFrom"), CheckBox)
                 If copyFrom Is Nothing Then
                     list.SelectedIndex = 0
                     check.Checked = False
                 Else
                     list.SelectedIndex = list.FindString(copyFrom)
                     check.Checked = True
                 End If
                 CType(Field(dialog, "tsbSaveandReturn"), ToolStripItem).PerformClick()
             End Sub)
    End Sub

    Private Shared Function Field(f As Object, name As String) As Object
        Dim t As Type = f.GetType()
        Do
            Dim fi As FieldInfo = t.GetField("_" & name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
            If fi Is Nothing Then fi = t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
            If fi IsNot Nothing Then Return fi.GetValue(f)
            t = t.BaseType
        Loop
    End Function

    Private Sub Press(f As Form, button As String)
        h.Post(Sub() CType(Field(f, button), ToolStripItem).PerformClick())
    End Sub

    ''' <summary>Takes the program's message box (closes it, gives its text), then lets the program go on past it. (Under
    ''' Mono the closed box's loop runs queued calls until a window message wakes it; a repaint is one.)</summary>
    Private Function Message(Optional seconds As Double = 10) As String
        Dim text As String = h.TakeMessage(seconds)
        GoOn()
        Return text
    End Function

    Private Sub GoOn()
        h.Ui(Sub() m.Invalidate())
        h.Ui(Function() True)
    End Sub

    ''' <summary>Answers the program's message box with its button of that text; gives the box's text.</summary>
    Private Function Answer(button As String, Optional seconds As Double = 10) As String
        Dim box As Form = Nothing
        h.WaitFor(Function()
                      box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                      Return box IsNot Nothing
                  End Function, seconds)
        Assert.NotNull(box)
        Dim text As String = h.Ui(Function()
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
                 list.SelectedIndex = list.FindString(effDate)
             End Sub)
        Press(dialog, "tsbDelete")
        Assert.StartsWith("Delete " & effDate, Answer("Yes"))
        Assert.Equal("Record Deleted", Message())
        ' The dialog takes the table off its list once the main window and the form have been told.
        h.WaitFor(Function() Not dialog.Visible OrElse CType(Field(dialog, "qddSiblings"), ComboBox).FindString(effDate) < 0)
        If h.Ui(Function() dialog.Visible) Then CloseForm(dialog)
    End Sub

    ''' <summary>The record the server keeps for the table of that date (CCYYMMDD), or Nothing.</summary>
    Private Function Stored(mfid As String, effDate As String) As String
        Dim file As String = Path.Combine(h.Store, "mf", mfid & ".txt")
        If Not IO.File.Exists(file) Then Return Nothing
        Return IO.File.ReadAllLines(file).Select(Function(l) l.Split(ControlChars.Tab).Last()).FirstOrDefault(Function(b) b.StartsWith(effDate))
    End Function
    ''' <summary>Closes a form as its close box does; fails when the form asks about unsaved changes.</summary>
    Private Sub CloseForm(f As Form)
        Dim dbg As String = h.Ui(Function() If(TypeOf f Is _IComplicatedMasterFile, CStr(CallByName(f, "Dirty", CallType.Get)), "") & " focus=" & If(f.ActiveControl IsNot Nothing, f.ActiveControl.Name, "-"))
        h.Post(Sub() f.Close())
        h.WaitFor(Function() Not f.Visible OrElse Application.OpenForms.Cast(Of Form)().Any(Function(x) x.GetType().Name = "MessageBoxForm"), 10)
        If h.Ui(Function() f.Visible) Then Assert.Fail("Closing " & f.Name & " (" & dbg & ") asked: " & Answer("No"))
    End Sub
#End Region

#Region "TT01 federal income tax (J38, J39)"
    <Fact>
    Public Sub J38_FederalTableAddCopyInspectChangeDelete()
        Click("TT01")
        ' The first table: Add New on the empty list, a blank table.
        Dim form As frmTT01MF = Open(Of frmTT01MF)(m.tsmAddNewDownloadDefinition)
        FillAddDialog(h.OpenForm(Of frmAddTT01)(), #1/1/2031#, "FEDERAL 2031")
        h.Ui(Sub() form.qmbTxfit00SupRate.Text = "22")
        Press(form, "tsbSaveandStay")
        Assert.Equal("Add Succeeded!", Message(30))
        AssertRows("01/01/2031|FEDERAL 2031")
        CloseForm(form)
        ' The second: Add New on its row, copied from it.
        SelectRow("01/01/2031")
        form = Open(Of frmTT01MF)(m.tsmAddNewDownloadDefinition)
        FillAddDialog(h.OpenForm(Of frmAddTT01)(), #1/1/2032#, "FEDERAL 2032", "01/01/2031")
        Press(form, "tsbSaveandStay")
        Assert.Equal("Add Succeeded!", Message(30))
        AssertRows("01/01/2031|FEDERAL 2031", "01/01/2032|FEDERAL 2032")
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
        Assert.Equal(0.24, TELTANORSystem.Databases.PERPAY.TXFIT00.FromString(Stored("TT01", "20320101"), "QDBN").Txfit00SupRate, 6)
        ' Delete from the form: its own Delete dialog.
        Press(form, "tsbDelete")
        DeleteInDialog(h.OpenForm(Of frmDeleteTT01)(), "01/01/2032")
        CloseForm(form)
        AssertRows("01/01/2031|FEDERAL 2031")
        Assert.Null(Stored("TT01", "20320101"))
    End Sub
#End Region

#Region "TT02-TT06 (J40-J44)"
    <Fact>
    Public Sub J40_ArizonaIncomeTaxAddInspectChangeDelete()
        Click("TT02")
        Dim form As frmTT02MF = Open(Of frmTT02MF)(m.tsmAddNewDownloadDefinition)
        h.Ui(Sub()
                 form.qdpEffDate.Value = #1/1/2031#
                 form.qtbComment.Text = "ARIZONA 2031"
                 form.qmbA1.Text = "2.5"
             End Sub)
        Press(form, "tsbSaveandStay")
        Assert.Equal("Add Succeeded!", Message(30))
        AssertRows("01/01/2031|ARIZONA 2031")
        CloseForm(form)
        form = Open(Of frmTT02MF)(m.tsmInspect)
        Assert.Equal("2.50", h.Ui(Function() form.qmbA1.Text.Trim))
        CloseForm(form)
        form = Open(Of frmTT02MF)(m.tsmChange)
        h.Ui(Sub() form.qmbA1.Text = "3")
        Press(form, "tsbSaveandStay")
        Assert.Equal("Save Succeeded!", Message(30))
        Assert.Equal(0.03, TELTANORSystem.Databases.PERPAY.TXSIT03.FromString(Stored("TT02", "20310101"), "QDBN").Txsit03Rate(0), 6)
        Press(form, "tsbDelete")
        DeleteInDialog(h.OpenForm(Of frmDeleteTT02)(), "01/01/2031")
        CloseForm(form)
        AssertRows()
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
        AssertRows("01/01/2031|FICA 2031")
        CloseForm(form)
        form = Open(Of frmTT03MF)(m.tsmInspect)
        Assert.Equal("6.20", h.Ui(Function() form.qmbTxficaOasdiRateEe.Text.Trim))
        CloseForm(form)
        form = Open(Of frmTT03MF)(m.tsmChange)
        h.Ui(Sub() form.qmbTxficaOasdiRateEe.Text = "6.4")
        Press(form, "tsbSaveandStay")
        Assert.Equal("Save Succeeded!", Message(30))
        Assert.Equal(0.064, TELTANORSystem.Databases.PERPAY.TXFICA.FromString(Stored("TT03", "20310101"), "QDBN").TxficaOasdiRateEe, 6)
        Press(form, "tsbDelete")
        DeleteInDialog(h.OpenForm(Of frmDeleteTT03)(), "01/01/2031")
        CloseForm(form)
        AssertRows()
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
        AssertRows("07/01/2031|ASRS 2031")
        CloseForm(form)
        form = Open(Of frmTT04MF)(m.tsmInspect)
        Assert.Equal("12.17", h.Ui(Function() form.qmbEmployeeRate.Text.Trim))
        CloseForm(form)
        form = Open(Of frmTT04MF)(m.tsmChange)
        h.Ui(Sub() form.qmbEmployeeRate.Text = "12.27")
        Press(form, "tsbSaveandStay")
        Assert.Equal("Save Succeeded!", Message(30))
        Assert.Equal(0.1227, TELTANORSystem.Databases.PERPAY.TXAZRET.FromString(Stored("TT04", "20310701"), "QDBN").TxazretCeRate, 6)
        Press(form, "tsbDelete")
        DeleteInDialog(h.OpenForm(Of frmDeleteTT04)(), "07/01/2031")
        CloseForm(form)
        AssertRows()
    End Sub

    <Fact>
    Public Sub J43_WorkersCompensationAddInspectChangeDelete()
        Click("TT05")
        Dim form As frmTT05MF = Open(Of frmTT05MF)(m.tsmAddNewDownloadDefinition)
        FillAddDialog(h.OpenForm(Of frmAddTT05)(), #1/1/2031#, "WORKERS COMP 2031")
        h.Ui(Sub() form.qmbTxwcmpRate0.Text = "1.5")
        Press(form, "tsbSaveandStay")
        Assert.Equal("Add Succeeded!", Message(30))
        AssertRows("01/01/2031|WORKERS COMP 2031")
        CloseForm(form)
        form = Open(Of frmTT05MF)(m.tsmInspect)
        Assert.Equal("1.5000", h.Ui(Function() form.qmbTxwcmpRate0.Text.Trim))
        CloseForm(form)
        form = Open(Of frmTT05MF)(m.tsmChange)
        h.Ui(Sub() form.qmbTxwcmpRate0.Text = "1.75")
        Press(form, "tsbSaveandStay")
        Assert.Equal("Save Succeeded!", Message(30))
        Assert.Equal(1.75, TELTANORSystem.Databases.PERPAY.TXWCMP.FromString(Stored("TT05", "20310101"), "QDBN").TxwcmpRate(0), 6)
        Press(form, "tsbDelete")
        DeleteInDialog(h.OpenForm(Of frmDeleteTT05)(), "01/01/2031")
        CloseForm(form)
        AssertRows()
    End Sub

    <Fact>
    Public Sub J44_CaliforniaIncomeTaxAddInspectChangeDelete()
        Click("TT06")
        Dim form As frmTT06MF = Open(Of frmTT06MF)(m.tsmAddNewDownloadDefinition)
        FillAddDialog(h.OpenForm(Of frmAddTT06)(), #1/1/2031#, "CALIFORNIA 2031")
        h.Ui(Sub() form.qmbTxsit05SupRate.Text = "6.6")
        Press(form, "tsbSaveandStay")
        Assert.Equal("Add Succeeded!", Message(30))
        AssertRows("01/01/2031|CALIFORNIA 2031")
        CloseForm(form)
        form = Open(Of frmTT06MF)(m.tsmInspect)
        Assert.Equal("6.60", h.Ui(Function() form.qmbTxsit05SupRate.Text.Trim))
        CloseForm(form)
        form = Open(Of frmTT06MF)(m.tsmChange)
        h.Ui(Sub() form.qmbTxsit05SupRate.Text = "10.23")
        Press(form, "tsbSaveandStay")
        Assert.Equal("Save Succeeded!", Message(30))
        Assert.Equal(0.1023, TELTANORSystem.Databases.PERPAY.TXSIT05.FromString(Stored("TT06", "20310101"), "QDBN").Txsit05SupRate, 6)
        Press(form, "tsbDelete")
        DeleteInDialog(h.OpenForm(Of frmDeleteTT06)(), "01/01/2031")
        CloseForm(form)
        AssertRows()
    End Sub
#End Region

End Class
