' Payroll tax tables TT07-TT23 (jobs J46-J53), driven through frmMain as the user drives it: the
' file's node, then Add New / Inspect / Change / Delete from the main window, then the tax-table form's own toolbar and
' its Add and Delete dialogs.

<Collection("Program")>
Public Class CaliforniaAndUtahTaxTableTests

    Private ReadOnly h As ProgramHarness
    Private ReadOnly m As frmMain
    ''' <summary>Stack depth of code the harness runs on the UI thread from its main message loop (not from a message
    ''' box's or a server wait's nested loop).</summary>
    Private Shared _idleDepth As Integer = Integer.MaxValue

    Public Sub New(harness As ProgramHarness)
        h = harness
        m = harness.Main
        _idleDepth = Math.Min(_idleDepth, h.Ui(Function() New StackTrace().FrameCount))
    End Sub

    ''' <summary>Waits until the program is back in its main message loop: the code after a message box has run.</summary>
    Private Sub Settle()
        Assert.True(h.WaitFor(Function() New StackTrace().FrameCount <= _idleDepth, 30),
                    "still open: " & String.Join(", ", h.Ui(Function() Application.OpenForms.Cast(Of Form)().Select(Function(f) f.Name & " """ & f.Text & """").ToArray())))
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

    ''' <summary>The list's rows as "effective date|description" (on the UI thread).</summary>
    Private Function Rows() As String()
        Return m.qgrdMasterFileData.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow AndAlso CStr(r.Cells(0).Value) <> "") _
                .Select(Function(r) CStr(r.Cells(0).Value).Trim() & "|" & CStr(r.Cells(1).Value).Trim()).ToArray()
    End Function

    Private Sub AssertRows(ParamArray expected() As String)
        h.WaitFor(Function() Rows().SequenceEqual(expected), 10)
        Assert.Equal(expected, h.Ui(AddressOf Rows))
    End Sub

    Private Sub SelectRow(effDate As String)
        h.Ui(Sub()
                 Dim row As DataGridViewRow = m.qgrdMasterFileData.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value).Trim() = effDate)
                 m.qgrdMasterFileData.CurrentCell = row.Cells(0)
             End Sub)
    End Sub

    ''' <summary>Starts a main-window command that opens a window, and gives the window of that type.</summary>
    Private Function Open(Of T As Form)(command As ToolStripMenuItem) As T
        Me.Command(command)
        Dim f As T = Nothing
        h.WaitFor(Function()
                      f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible AndAlso Not x.IsDisposed)
                      Return f IsNot Nothing
                  End Function, 30)
        Assert.True(f IsNot Nothing, _lastError)
        h.WaitFor(Function() m.Cursor <> Cursors.WaitCursor OrElse Application.OpenForms.Cast(Of Form)().Any(Function(x) x.Modal), 30)
        Return f
    End Function

    ''' <summary>Fills the Add dialog (effective date, description, copy from) and saves it.</summary>
    Private Sub FillAddDialog(dialog As Form, effDate As Date, description As String, Optional copyFrom As String = Nothing, Optional save As Boolean = True)
        h.Ui(Sub()
                 CType(Field(dialog, "qdpEffDate"), TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2).Value = effDate
                 CType(Field(dialog, "qtbName"), Control).Text = description
                 Dim list = CType(Field(dialog, "qddSiblings"), ComboBox)
                 If copyFrom IsNot Nothing Then list.SelectedIndex = list.FindString(copyFrom)
                 CType(Field(dialog, "qckAddFrom"), CheckBox).Checked = copyFrom IsNot Nothing
                 If save Then CType(Field(dialog, "tsbSaveandReturn"), ToolStripItem).PerformClick()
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

    Private Sub SetText(f As Form, control As String, text As String)
        h.Ui(Sub() CType(Field(f, control), Control).Text = text)
    End Sub

    Private Function GetText(f As Form, control As String) As String
        Return h.Ui(Function() CType(Field(f, control), Control).Text.Trim)
    End Function

    ''' <summary>What the last click threw (shown when the window it should open is missing).</summary>
    Private Shared _lastError As String

    ''' <summary>A click on a menu item or tool button; what it throws goes to the program's handler, as a click's does.</summary>
    Private Sub Command(item As ToolStripItem)
        h.Post(Sub()
                   Try
                       item.PerformClick()
                   Catch ex As Exception
                       _lastError = ex.ToString
                       Application.OnThreadException(ex)
                   End Try
               End Sub)
    End Sub

    Private Sub Press(f As Form, button As String)
        Command(CType(Field(f, button), ToolStripItem))
    End Sub

    ''' <summary>The form's Save and Stay; gives the message it shows.</summary>
    Private Function Save(f As Form) As String
        Press(f, "tsbSaveandStay")
        Dim text As String = h.TakeMessage(30)
        Settle()
        Return If(text, "(status) " & Status(f))
    End Function

    ''' <summary>The message on the form's status strip.</summary>
    Private Function Status(f As Form) As String
        Return h.Ui(Function() CStr(CallByName(Field(f, "SSManager"), "getStatusMessage", CallType.Get)))
    End Function

    Private Sub CloseForm(f As Form)
        h.Ui(Sub() f.Close())
        Assert.True(h.WaitFor(Function() Not Application.OpenForms.Cast(Of Form)().Contains(f)))
    End Sub

    ''' <summary>Deletes the table of that date in the Delete dialog (confirms, takes "Record Deleted").</summary>
    Private Sub DeleteIn(Of T As Form)(effDate As String)
        Dim del As T = h.OpenForm(Of T)()
        Assert.True(del IsNot Nothing, _lastError)
        h.Ui(Sub()
                 Dim list = CType(Field(del, "qddSiblings"), ComboBox)
                 list.SelectedIndex = list.FindString(effDate)
             End Sub)
        Press(del, "tsbDelete")
        Assert.StartsWith("Delete " & effDate, h.TakeMessage())
        Assert.Equal("Record Deleted", h.TakeMessage())
        ' The dialog tells its owner, then takes the table off its list.
        h.WaitFor(Function() CType(Field(del, "qddSiblings"), ComboBox).FindString(effDate) < 0)
        h.Ui(Sub() del.Close())
    End Sub

    Private Function StoreText(mfid As String) As String
        Dim file As String = Path.Combine(h.Store, "mf", mfid & ".txt")
        Return If(IO.File.Exists(file), IO.File.ReadAllText(file), "")
    End Function

    ''' <summary>The cycle every dated tax table goes through: Add New on the empty list (a blank table, rates set by
    ''' setRates), Add New copied from it, Inspect the copy (check), Change it (change) and save, delete the copy from the
    ''' form's Delete dialog and the first table from the main window's Delete.</summary>
    Private Sub DatedTableCycle(Of TForm As Form, TAdd As Form, TDelete As Form)(mfid As String, setRates As Action(Of TForm), check As Action(Of TForm), change As Action(Of TForm), changed As String, Optional dialogDeletes As Boolean = True)
        Click(mfid)
        Dim form As TForm = Open(Of TForm)(m.tsmAddNewDownloadDefinition)
        FillAddDialog(h.OpenForm(Of TAdd)(), #1/1/2031#, mfid & " 2031")
        h.Ui(Sub() setRates(form))
        Assert.Equal("Add Succeeded!", Save(form))
        AssertRows("01/01/2031|" & mfid & " 2031")
        CloseForm(form)

        SelectRow("01/01/2031")
        form = Open(Of TForm)(m.tsmAddNewDownloadDefinition)
        ' The form's own check: a table of that date is on file already; the dialog stays for another date.
        Dim add As TAdd = h.OpenForm(Of TAdd)()
        FillAddDialog(add, #1/1/2031#, mfid & " 2031", "01/01/2031", save:=False)
        Press(add, "tsbSaveandReturn")
        Assert.Equal("A Tax Table with this Effective Date already exists", h.TakeMessage())
        FillAddDialog(add, #1/1/2032#, mfid & " 2032", "01/01/2031")
        Assert.Equal("Add Succeeded!", Save(form))
        CloseForm(form)
        AssertRows("01/01/2031|" & mfid & " 2031", "01/01/2032|" & mfid & " 2032")

        SelectRow("01/01/2032")
        form = Open(Of TForm)(m.tsmInspect)
        h.Ui(Sub() check(form))
        CloseForm(form)

        form = Open(Of TForm)(m.tsmChange)
        h.Ui(Sub() change(form))
        Assert.Equal("Save Succeeded!", Save(form))
        Assert.Contains(changed, StoreText(mfid))
        Press(form, "tsbInspect")
        Assert.True(h.WaitFor(Function() CType(Field(form, "tsbDelete"), ToolStripItem).Enabled, 10))
        Press(form, "tsbDelete")
        If dialogDeletes Then
            DeleteIn(Of TDelete)("01/01/2032")
        Else
            Assert.Equal("Delete Succeeded!", h.TakeMessage())
            Settle()
        End If
        CloseForm(form)
        AssertRows("01/01/2031|" & mfid & " 2031")

        ' The node again: under Mono a modal dialog disables the main window, so the refresh that the delete made
        ' there copied a disabled Delete to its menu.
        Click(mfid)
        SelectRow("01/01/2031")
        Command(m.tsmDelete)
        If dialogDeletes Then
            DeleteIn(Of TDelete)("01/01/2031")
        Else
            Assert.StartsWith("Delete 01/01/2031?", h.TakeMessage())
        End If
        AssertRows()
        Assert.DoesNotContain(mfid & " 20", StoreText(mfid))
    End Sub
#End Region

    <Fact>
    Public Sub J46_CaliforniaSuiAddCopyInspectChangeDelete()
        DatedTableCycle(Of frmTT07MF, frmAddTT07, frmDeleteTT07)("TT07",
            Sub(f)
                f.qmbTxsui05Rate.Text = "3.4"
                f.qmbTxsui05GrossMax.Text = "7000"
            End Sub,
            Sub(f)
                Assert.Equal("3.4000", f.qmbTxsui05Rate.Text.Trim)
                Assert.Equal("7,000.00", f.qmbTxsui05GrossMax.Text.Trim)
            End Sub,
            Sub(f) f.qmbTxsui05Rate.Text = "6.2", "TT07 2032".PadRight(30) & "000000700000" & "0000062000")
    End Sub

    <Fact>
    Public Sub J47_CaliforniaPersAddCopyInspectChangeDelete()
        DatedTableCycle(Of frmTT08MF, frmAddTT08, frmDeleteTT08)("TT08",
            Sub(f)
                f.qmbTxcapersEeRate.Text = "7"
                f.qmbTxcapersErRate.Text = "7.5"
            End Sub,
            Sub(f)
                Assert.Equal("7.0000", f.qmbTxcapersEeRate.Text.Trim)
                Assert.Equal("7.5000", f.qmbTxcapersErRate.Text.Trim)
            End Sub,
            Sub(f) f.qmbTxcapersEeRate.Text = "8", "00000800000000075000")
    End Sub

    <Fact>
    Public Sub J48_CaliforniaStrsAddCopyInspectChangeDelete()
        DatedTableCycle(Of frmTT09MF, frmAddTT09, frmDeleteTT09)("TT09",
            Sub(f)
                f.qmbTxcastrsEeRate.Text = "8"
                f.qmbTxcastrsErRate.Text = "8.25"
            End Sub,
            Sub(f)
                Assert.Equal("8.0000", f.qmbTxcastrsEeRate.Text.Trim)
                Assert.Equal("8.2500", f.qmbTxcastrsErRate.Text.Trim)
            End Sub,
            Sub(f) f.qmbTxcastrsEeRate.Text = "10.25", "00001025000000082500")
    End Sub

    <Fact>
    Public Sub J50_CaliforniaSdiAddCopyInspectChangeDelete()
        DatedTableCycle(Of frmTT11MF, frmAddTT11, frmDeleteTT11)("TT11",
            Sub(f)
                f.qmbTxsdi05Rate.Text = "1.1"
                f.qmbTxsdi05GrossMax.Text = "153164"
            End Sub,
            Sub(f)
                Assert.Equal("1.1000", f.qmbTxsdi05Rate.Text.Trim)
                Assert.Equal("153,164.00", f.qmbTxsdi05GrossMax.Text.Trim)
            End Sub,
            Sub(f) f.qmbTxsdi05Rate.Text = "1.2", "TT11 2032".PadRight(30) & "000015316400" & "0000012000")
    End Sub

    <Fact>
    Public Sub J53_StrsReducedHoursAddCopyInspectChangeDelete()
        DatedTableCycle(Of frmTT23MF, frmAddTT23, frmDeleteTT23)("TT23",
            Sub(f)
                With f.qgDetails.Rows(0)
                    .Cells("TxcastrhServBeg").Value = #7/1/2030#
                    .Cells("TxcastrhServEnd").Value = #6/30/2031#
                    .Cells("TxcastrhEeRate").Value = "10.25"
                    .Cells("TxcastrhErRate").Value = "19.1"
                End With
            End Sub,
            Sub(f)
                With f.qgDetails.Rows(0)
                    Assert.Equal(#7/1/2030#, CDate(.Cells("TxcastrhServBeg").Value))
                    Assert.Equal(10.25, CDbl(.Cells("TxcastrhEeRate").Value), 6)
                    Assert.Equal(19.1, CDbl(.Cells("TxcastrhErRate").Value), 6)
                End With
            End Sub,
            Sub(f) f.qgDetails.Rows(0).Cells("TxcastrhEeRate").Value = "10.5", "0000105000")
    End Sub

    ''' <summary>Stores a PERS (TT08) or STRS (TT09) table as their forms do, for the retirement setup to pick.</summary>
    Private Sub StoreRetirementTable(mfid As String, effDate As Date, description As String)
        h.Ui(Sub()
                 Dim cd As String = effDate.ToString("yyyyMMdd")
                 Dim rc As String
                 If mfid = "TT08" Then
                     Dim t As New TELTANORSystem.Databases.PERPAY.TXCAPERS With {.TxcapersEffDate = effDate, .TxcapersComment = description}
                     rc = GlobalServerCalls.CallForTXCAPERSTable_UpdateAdd(TELTANORClass.UserDiNo, TELTANORClass.UserYear, cd, t, True, False)
                 Else
                     Dim t As New TELTANORSystem.Databases.PERPAY.TXCASTRS With {.TxcastrsEffDate = effDate, .TxcastrsComment = description}
                     rc = GlobalServerCalls.CallForTXCASTRSTable_UpdateAdd(TELTANORClass.UserDiNo, TELTANORClass.UserYear, cd, t, True, False)
                 End If
                 Assert.Equal("03", rc)
             End Sub)
    End Sub

    ''' <summary>Picks an entry of the PERS or STRS list and copies its date with the "&lt;&lt;" button.</summary>
    Private Sub Pick(list As ListBox, entry As String, button As Button)
        h.Ui(Sub()
                 list.SelectedIndex = list.FindString(entry)
                 Assert.True(list.SelectedIndex >= 0, entry)
                 button.PerformClick()
             End Sub)
    End Sub

    <Fact>
    Public Sub J49_CaliforniaRetirementSetupPicksStoredPersAndStrsDates()
        StoreRetirementTable("TT08", #7/1/2030#, "PERS 2030")
        StoreRetirementTable("TT08", #7/1/2031#, "PERS 2031")
        StoreRetirementTable("TT09", #7/1/2031#, "STRS 2031")
        Try
            RetirementSetup()
        Finally
            ' The PERS and STRS lists of J47/J48 start empty.
            h.Ui(Sub()
                     GlobalServerCalls.CallForTXCAPERSTable_Delete(TELTANORClass.UserDiNo, TELTANORClass.UserYear, "20300701")
                     GlobalServerCalls.CallForTXCAPERSTable_Delete(TELTANORClass.UserDiNo, TELTANORClass.UserYear, "20310701")
                     GlobalServerCalls.CallForTXCASTRSTable_Delete(TELTANORClass.UserDiNo, TELTANORClass.UserYear, "20310701")
                 End Sub)
        End Try
    End Sub

    Private Sub RetirementSetup()
        Click("TT10")
        ' Add New: a blank setup; its lists offer the stored PERS and STRS tables, newest first.
        Dim form As frmTT10MF = Open(Of frmTT10MF)(m.tsmAddNewDownloadDefinition)
        Assert.Equal({"07/01/2031 : PERS 2031", "07/01/2030 : PERS 2030"}, h.Ui(Function() form.lstPERS.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray()))
        h.Ui(Sub() form.qtbTxcarsComment.Text = "CA RETIREMENT")
        Pick(form.lstPERS, "07/01/2031", form.btnPERSPayroll)
        Pick(form.lstPERS, "07/01/2030", form.btnPERSReporting)
        ' The form's own check: every date must be picked.
        Assert.Equal("STRS Rate Setup: Effective date of rates for payroll/benefits: date must be entered" & vbNewLine &
                     "STRS Rate Setup: Effective date of rates for final STRS report: date must be entered" & vbNewLine, Save(form))
        Pick(form.lstSTRS, "07/01/2031", form.btnSTRSPayroll)
        Pick(form.lstSTRS, "07/01/2031", form.btnSTRSReporting)
        Assert.Equal("Add Succeeded!", Save(form))
        Assert.Contains("CA RETIREMENT".PadRight(30) & "20310701" & "20300701" & "20310701" & "20310701", StoreText("TT10"))
        CloseForm(form)

        ' Inspect opens the one setup (for change, as the form does when it is on file); a new reporting date is saved.
        form = Open(Of frmTT10MF)(m.tsmInspect)
        Assert.Equal(#7/1/2030#, h.Ui(Function() form.qdpTxcarsPersReporting.DateOnScreen))
        Pick(form.lstPERS, "07/01/2031", form.btnPERSReporting)
        Assert.Equal("Save Succeeded!", Save(form))
        Assert.Contains("CA RETIREMENT".PadRight(30) & "20310701" & "20310701", StoreText("TT10"))

        ' Delete from the form, then the form's Add: its dialog takes the description of the new setup.
        Press(form, "tsbInspect")
        Press(form, "tsbDelete")
        DeleteIn(Of frmDeleteTT10)("CA RETIREMENT")
        Press(form, "tsbAdd")
        Dim add As frmAddTT10 = h.OpenForm(Of frmAddTT10)()
        Assert.NotNull(add)
        h.Ui(Sub()
                 add.qtbName.Text = "CA RETIREMENT 2"
                 add.tsbSaveandReturn.PerformClick()
             End Sub)
        Pick(form.lstPERS, "07/01/2030", form.btnPERSPayroll)
        Pick(form.lstPERS, "07/01/2030", form.btnPERSReporting)
        Pick(form.lstSTRS, "07/01/2031", form.btnSTRSPayroll)
        Pick(form.lstSTRS, "07/01/2031", form.btnSTRSReporting)
        Assert.Equal("Add Succeeded!", Save(form))
        CloseForm(form)

        ' Delete from the main window.
        Click("TT10")
        h.Ui(Sub() m.qgrdMasterFileData.CurrentCell = m.qgrdMasterFileData.Rows(0).Cells(1))
        Command(m.tsmDelete)
        DeleteIn(Of frmDeleteTT10)("07/01/2030")
        Assert.DoesNotContain("CA RETIREMENT", StoreText("TT10"))
    End Sub

    <Fact>
    Public Sub J51_UtahIncomeTaxAddCopyInspectChangeDelete()
        DatedTableCycle(Of frmTT15MF, frmAddTT06, frmDeleteTT06)("TT15",
            Sub(f)
                f.qtxtSupRate.Text = "4.95"
                ' One bracket in each table, as the grid commits it to its bound row when it is typed in.
                For Each grid As DataGridView In {f.qgrdSingle, f.qgrdMarried}
                    Dim bracket As DataRowView = CType(grid.Rows(0).DataBoundItem, DataRowView)
                    bracket("Txsit45Over") = "0"
                    bracket("Txsit45NotOver") = "999999"
                    bracket("Txsit45TaxPct") = "2.5"
                Next
                For Each box As String In {"Withholding", "BaseAllowance", "BaseTax", "CreditWage", "CreditFactor"}
                    CType(Field(f, "qtxtPage4Single" & box), Control).Text = "1"
                    CType(Field(f, "qtxtPage4Married" & box), Control).Text = "1"
                Next
            End Sub,
            Sub(f)
                Assert.Equal("4.95", f.qtxtSupRate.Text.Trim)
                Assert.Equal(999999, CDbl(f.qgrdSingle.Item("Txsit45NotOver", 0).Value))
                Assert.Equal(2.5, CDbl(f.qgrdSingle.Item("Txsit45TaxPct", 0).Value), 6)
            End Sub,
            Sub(f) f.qtxtSupRate.Text = "4.85", "TT15 2032".PadRight(30) & "000000000000" & "000000000000" & "0000048500",
            dialogDeletes:=False)
    End Sub

    ''' <summary>TT16's Save button; gives the message it shows.</summary>
    Private Function SaveTT16(f As frmTT16MF) As String
        Press(f, "tsbSave")
        Dim text As String = h.TakeMessage(30)
        Settle()
        Return text
    End Function

    <Fact>
    Public Sub J52_UtahRetirementAddCopyInspectChangeDelete()
        Click("TT16")
        ' Add New on the empty list: a blank table; its date, description and an "01" rate row are entered.
        Dim form As frmTT16MF = Open(Of frmTT16MF)(m.tsmAddNewDownloadDefinition)
        h.Ui(Sub()
                 form.dtpEffDate.Value = #1/1/2031#
                 form.txtDescription.Text = "UTAH 2031"
                 Dim rates As DataRowView = CType(form.qgFTE.Rows(0).DataBoundItem, DataRowView)
                 rates("TxutretXRs") = "01"
                 rates("TxutretXEeRate") = "6.5"
                 rates("TxutretXErRate") = "10"
             End Sub)
        Assert.Equal("Save Succeeded!", SaveTT16(form))
        AssertRows("01/01/2031|UTAH 2031")
        CloseForm(form)

        ' Add New on that table brings its rates; under the same date the form's own check refuses it.
        SelectRow("01/01/2031")
        form = Open(Of frmTT16MF)(m.tsmAddNewDownloadDefinition)
        Assert.Equal("6.5000", h.Ui(Function() CStr(form.qgFTE.Item("TxutretXEeRate", 0).Value)))
        Assert.Equal("A Retirement Table with this Effective Date already exists", SaveTT16(form))
        h.Ui(Sub()
                 form.dtpEffDate.Value = #1/1/2032#
                 form.txtDescription.Text = "UTAH 2032"
             End Sub)
        Assert.Equal("Save Succeeded!", SaveTT16(form))
        CloseForm(form)
        AssertRows("01/01/2031|UTAH 2031", "01/01/2032|UTAH 2032")

        SelectRow("01/01/2032")
        form = Open(Of frmTT16MF)(m.tsmInspect)
        Assert.Equal("UTAH 2032", GetText(form, "txtDescription"))
        Assert.Equal("10.0000", h.Ui(Function() CStr(form.qgFTE.Item("TxutretXErRate", 0).Value)))
        CloseForm(form)

        form = Open(Of frmTT16MF)(m.tsmChange)
        h.Ui(Sub() CType(form.qgFTE.Rows(0).DataBoundItem, DataRowView)("TxutretXEeRate") = "7")
        Assert.Equal("Save Succeeded!", SaveTT16(form))
        ' Description, "**", then the rates the form sums from the "01" row: employee 7 %, employer 10 %.
        Assert.Contains("UTAH 2032".PadRight(30) & "**" & "0000000000" & "0000000000" & "0000070000" & "0000100000", StoreText("TT16"))
        Press(form, "tsbDelete")
        Assert.Equal("Delete Succeeded!", h.TakeMessage())
        Settle()
        CloseForm(form)
        AssertRows("01/01/2031|UTAH 2031")

        Click("TT16")
        SelectRow("01/01/2031")
        Command(m.tsmDelete)
        Assert.StartsWith("Delete 01/01/2031?", h.TakeMessage())
        AssertRows()
        Assert.DoesNotContain("UTAH 20", StoreText("TT16"))
    End Sub

End Class
