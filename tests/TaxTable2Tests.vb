' Payroll tax tables, part 2 (issue 11): TT07-TT23 (jobs J46-J53), driven through frmMain as the user drives it: the
' file's node, then Add New / Inspect / Change / Delete from the main window, then the tax-table form's own toolbar and
' its Add and Delete dialogs.

<Collection("Program")>
Public Class TaxTable2Tests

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
        Assert.True(h.WaitFor(Function() New StackTrace().FrameCount <= _idleDepth, 30))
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
        Dim f As T = h.OpenForm(Of T)(30)
        Assert.NotNull(f)
        h.WaitFor(Function() m.Cursor <> Cursors.WaitCursor OrElse Application.OpenForms.Cast(Of Form)().Any(Function(x) x.Modal), 30)
        Return f
    End Function

    ''' <summary>Fills the Add dialog (effective date, description, copy from) and saves it.</summary>
    Private Sub FillAddDialog(dialog As Form, effDate As Date, description As String, Optional copyFrom As String = Nothing)
        h.Ui(Sub()
                 CType(Field(dialog, "qdpEffDate"), TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2).Value = effDate
                 CType(Field(dialog, "qtbName"), Control).Text = description
                 Dim list = CType(Field(dialog, "qddSiblings"), ComboBox)
                 list.SelectedIndex = If(copyFrom Is Nothing, 0, list.FindString(copyFrom))
                 CType(Field(dialog, "qckAddFrom"), CheckBox).Checked = copyFrom IsNot Nothing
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

    Private Sub SetText(f As Form, control As String, text As String)
        h.Ui(Sub() CType(Field(f, control), Control).Text = text)
    End Sub

    Private Function GetText(f As Form, control As String) As String
        Return h.Ui(Function() CType(Field(f, control), Control).Text.Trim)
    End Function

    ''' <summary>A click on a menu item or tool button; what it throws goes to the program's handler, as a click's does.</summary>
    Private Sub Command(item As ToolStripItem)
        h.Post(Sub()
                   Try
                       item.PerformClick()
                   Catch ex As Exception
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
        Return text
    End Function

    Private Sub CloseForm(f As Form)
        h.Ui(Sub() f.Close())
        h.WaitFor(Function() Not f.Visible)
    End Sub

    ''' <summary>Deletes the table of that date in the Delete dialog (confirms, takes "Record Deleted").</summary>
    Private Sub DeleteIn(Of T As Form)(effDate As String)
        Dim del As T = h.OpenForm(Of T)()
        If del Is Nothing Then Assert.Fail(h.TakeMessage(1) & "|" & h.TakeMessage(1) & "|" & h.TakeMessage(1) & "|" & h.TakeMessage(1))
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
    Private Sub DatedTableCycle(Of TForm As Form, TAdd As Form, TDelete As Form)(mfid As String, setRates As Action(Of TForm), check As Action(Of TForm), change As Action(Of TForm), changed As String)
        Click(mfid)
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L1 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        Dim form As TForm = Open(Of TForm)(m.tsmAddNewDownloadDefinition)
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L2 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        FillAddDialog(h.OpenForm(Of TAdd)(), #1/1/2031#, mfid & " 2031")
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L3 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        h.Ui(Sub() setRates(form))
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L4 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        Assert.Equal("Add Succeeded!", Save(form))
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L5 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        AssertRows("01/01/2031|" & mfid & " 2031")
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L6 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        CloseForm(form)
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L7 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)

        SelectRow("01/01/2031")
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L9 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        form = Open(Of TForm)(m.tsmAddNewDownloadDefinition)
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L10 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        FillAddDialog(h.OpenForm(Of TAdd)(), #1/1/2032#, mfid & " 2032", "01/01/2031")
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L11 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        Assert.Equal("Add Succeeded!", Save(form))
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L12 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        CloseForm(form)
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L13 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        AssertRows("01/01/2031|" & mfid & " 2031", "01/01/2032|" & mfid & " 2032")
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L14 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)

        SelectRow("01/01/2032")
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L16 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        form = Open(Of TForm)(m.tsmInspect)
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L17 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        h.Ui(Sub() check(form))
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L18 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        CloseForm(form)
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L19 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)

        form = Open(Of TForm)(m.tsmChange)
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L21 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        h.Ui(Sub() change(form))
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L22 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        Assert.Equal("Save Succeeded!", Save(form))
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L23 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        Assert.Contains(changed, StoreText(mfid))
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L24 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        Press(form, "tsbInspect")
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L25 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        Assert.True(h.WaitFor(Function() CType(Field(form, "tsbDelete"), ToolStripItem).Enabled, 10))
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L26 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        Press(form, "tsbDelete")
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L27 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        DeleteIn(Of TDelete)("01/01/2032")
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L28 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        CloseForm(form)
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L29 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        AssertRows("01/01/2031|" & mfid & " 2031")
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L30 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)

        SelectRow("01/01/2031")
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L32 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        Command(m.tsmDelete)
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L33 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        DeleteIn(Of TDelete)("01/01/2031")
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L34 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        AssertRows()
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L35 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
        Assert.DoesNotContain(mfid & " 20", StoreText(mfid))
        IO.File.AppendAllText("/tmp/htt2-dbg.txt", Now.ToString("HH:mm:ss.fff") & " L36 " & h.Ui(Function() m.tsmDelete.Enabled.ToString & " node=" & If(m.tvMasterfiles.SelectedNode Is Nothing, "-", m.tvMasterfiles.SelectedNode.Text)) & vbLf)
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

End Class
