' Complex masterfiles (jobs J69-J87): pay, deduction, job and organisation files, driven from frmMain
' as the user drives them (the file's node, then Add New / Change / Inspect), then the form's own buttons: add two
' records, list them, change one, move First/Previous/Next/Last through frmMain, delete one, and the form's own check.
' Each test works on codes of its own.

<Collection("Program")>
Partial Public Class ComplexFileTests

    Private ReadOnly h As ProgramHarness
    Private ReadOnly m As frmMain
    Private nameColumn As Integer = 1
    Private ReadOnly Messages As New List(Of String)

    Public Sub New(harness As ProgramHarness)
        h = harness
        m = harness.Main
    End Sub

#Region "Helpers"
    Private Shared Function AllNodes(nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        Return nodes.Cast(Of TreeNode)().SelectMany(Function(n) {n}.Concat(AllNodes(n.Nodes)))
    End Function

    ''' <summary>A mouse click on the file's node: with Auto Select on, it lists the file.</summary>
    Private Sub Click(mfid As String)
        h.Ui(Sub()
                 Dim node As TreeNode = AllNodes(m.tvMasterfiles.Nodes).First(Function(n) n.Nodes.Count = 0 AndAlso CStr(n.Tag).Trim = mfid)
                 m.tvMasterfiles.SelectedNode = node
                 ProgramHarness.Raise(m.tvMasterfiles, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0))
             End Sub)
    End Sub

    ''' <summary>The list's rows as "code|name".</summary>
    Private Function Rows() As String()
        Return h.Ui(Function() m.qgrdMasterFileData.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow AndAlso CStr(r.Cells(0).Value) <> "") _
                                .Select(Function(r) CStr(r.Cells(0).Value).Trim() & "|" & CStr(r.Cells(nameColumn).Value).Trim()).ToArray())
    End Function

    Private Sub SelectRow(code As String)
        h.Ui(Sub() m.qgrdMasterFileData.CurrentCell = m.qgrdMasterFileData.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value).Trim() = code).Cells(0))
    End Sub

    ''' <summary>Starts a main-window command that opens the file's form, and gives the form once loaded.</summary>
    Private Function Open(Of T As Form)(command As ToolStripMenuItem) As T
        Dim done As Boolean
        h.Post(Sub()
                   command.PerformClick()
                   done = True
               End Sub)
        ' A message on the way (e.g. no record to preload on an empty list) is answered as the user does.
        Answered(Function() done)
        Messages.Clear()
        Dim f As T = Nothing
        h.WaitFor(Function()
                      f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                      Return f IsNot Nothing
                  End Function, 5)
        Assert.True(f IsNot Nothing, "No form: " & String.Join("; ", Messages))
        Return f
    End Function

    ''' <summary>Waits for the action to end, closing the program's messages on the way (kept in Messages).</summary>
    Private Sub Answered(isDone As Func(Of Boolean))
        Messages.Clear()
        Dim deadline As Date = Now.AddSeconds(60)
        Do Until h.Ui(isDone) OrElse Now > deadline
            ' A question (delete this record?) is answered Yes or OK.
            Dim msg As String = h.Ui(Function()
                                         Dim box As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = "MessageBoxForm")
                                         If box Is Nothing Then Return Nothing
                                         Dim text As String = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                                         Dim yes As Button = box.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes" OrElse b.Text.Replace("&", "") = "OK")
                                         If yes IsNot Nothing Then yes.PerformClick() Else box.Close()
                                         Return text
                                     End Function)
            If msg IsNot Nothing Then Messages.Add(msg) Else Thread.Sleep(100)
        Loop
        Assert.True(h.Ui(isDone), "No end: " & String.Join("; ", Messages))
    End Sub

    Private Function Status(f As Form) As String
        Return h.Ui(Function() AllItems(f).First(Function(i) i.Name = "tslStatus" OrElse i.Name = "MessagePanel").Text)
    End Function

    Private Shared Function AllItems(c As Control) As IEnumerable(Of ToolStripItem)
        Return c.Controls.OfType(Of StatusStrip)().SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)()).Concat(
               c.Controls.Cast(Of Control)().Where(Function(x) Not TypeOf x Is StatusStrip).SelectMany(Function(x) AllItems(x)))
    End Function

    ''' <summary>Clicks one of the form's toolbar buttons by name and gives the status line after it.</summary>
    Private Function Press(f As Form, button As String) As String
        Assert.True(h.Ui(Function() FindItem(f, button).Enabled), button & " is disabled")
        Return Press(f, Sub() FindItem(f, button).PerformClick())
    End Function

    ''' <summary>Does what the user does on the form (a toolbar button, a key) and gives its status and the messages answered.</summary>
    Private Function Press(f As Form, action As Action) As String
        Dim done As Boolean
        h.Post(Sub()
                   action()
                   done = True
               End Sub)
        Answered(Function() done)
        Return Status(f) & String.Concat(Messages.Where(Function(x) Not x.StartsWith("Are you sure")).Select(Function(x) " [" & x & "]"))
    End Function

    Private Shared Function FindItem(c As Control, name As String) As ToolStripItem
        For Each s In c.Controls.OfType(Of ToolStrip)()
            For Each i As ToolStripItem In s.Items
                If i.Name = name Then Return i
            Next
        Next
        For Each x As Control In c.Controls
            Dim found = FindItem(x, name)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>Closes the form; a question about unsaved changes is answered Yes (abandon them).</summary>
    Private Sub Close(f As Form)
        h.Post(Sub() f.Close())
        Dim deadline As Date = Now.AddSeconds(30)
        Do While h.Ui(Function() f.Visible) AndAlso Now < deadline
            h.Ui(Sub()
                     Dim box As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = "MessageBoxForm")
                     If box IsNot Nothing Then box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Yes").PerformClick()
                 End Sub)
            Thread.Sleep(100)
        Loop
        Assert.False(h.Ui(Function() f.Visible))
    End Sub

    ''' <summary>Stores a record of this district (of the year given, else of none) through the program's masterfile call.</summary>
    Private Sub AddRecord(mfid As String, key As String, body As String, Optional fy As String = "")
        h.Ui(Function() GlobalServerCalls.CallForMasterfileRecord(New GlobalServerCalls.RecordCall With {
            .MFID = mfid, .District = "01", .FY = fy, .MFKey = key, .RC_AdditionalData = body}, GlobalServerCalls.MFOption.MF_OPTION_ADD))
    End Sub

    ''' <summary>The common job: two adds (fill sets the fields of a code and name), the list, a change of the first
    ''' record's name, First/Next/Last/Previous, a delete of the second, and the form's own check of an empty code.</summary>
    Private Sub Job(Of T As Form)(mfid As String, code1 As String, code2 As String, fill As Action(Of T, String, String),
                                  codeOf As Func(Of T, String), nameIn As Func(Of T, String), emptyCodeMessage As String,
                                  Optional saveButton As String = "tsbSave", Optional names As String() = Nothing, Optional navigate As Boolean = True)
        names = If(names, {"FIRST ", "SECOND ", "CHANGED "})
        JobOfVariants(Of T)(mfid, code1, code2, Sub(f, code, v) fill(f, code, If(code = "", "NO CODE", names(v) & code)),
                            codeOf, nameIn, Function(code, v) names(v) & code, emptyCodeMessage, saveButton, navigate)
    End Sub

    ''' <summary>The common job for any file: fill sets a record's code and variant v (0, 1 for the two adds, 2 for the
    ''' change); shown gives what the list's nameColumn and shownOf(form) show for that code and variant. Two adds,
    ''' the list, a change of the first, First/Last/Next/Previous, a delete of the second and the form's own check
    ''' of a record with no code.</summary>
    Private Sub JobOfVariants(Of T As Form)(mfid As String, code1 As String, code2 As String, fill As Action(Of T, String, Integer),
                                            codeOf As Func(Of T, String), shownOf As Func(Of T, String), shown As Func(Of String, Integer, String),
                                            emptyCodeMessage As String, Optional saveButton As String = "tsbSave", Optional navigate As Boolean = True)
        CloseLeftForms()
        Click(mfid)
        For Each c In {code1, code2}
            Dim added As T = Open(Of T)(m.tsmAddNewDownloadDefinitionNoPreload)
            h.Ui(Sub() fill(added, c, If(c = code1, 0, 1)))
            Assert.Equal("Add complete.", Press(added, saveButton))
            Close(added)
        Next
        Click(mfid)
        Assert.Contains(code1 & "|" & shown(code1, 0), Rows())
        Assert.Contains(code2 & "|" & shown(code2, 1), Rows())
        ' Change the first record.
        SelectRow(code1)
        Dim f As T = Open(Of T)(m.tsmChange)
        Assert.Equal(code1, h.Ui(Function() codeOf(f)))
        Assert.Equal(shown(code1, 0), h.Ui(Function() shownOf(f)))
        h.Ui(Sub() fill(f, code1, 2))
        Assert.Equal("Update complete.", Press(f, saveButton))
        Dim all As String() = Rows()
        Assert.Contains(code1 & "|" & shown(code1, 2), all)
        ' Move through frmMain's list.
        If navigate Then
            Press(f, "tsbLast")
            Assert.Equal(all.Last().Split("|"c)(0), h.Ui(Function() codeOf(f)))
            Press(f, "tsbFirst")
            Assert.Equal(all.First().Split("|"c)(0), h.Ui(Function() codeOf(f)))
            Press(f, "tsbNext")
            Assert.Equal(all(1).Split("|"c)(0), h.Ui(Function() codeOf(f)))
            Press(f, "tsbPrevious")
            Assert.Equal(all(0).Split("|"c)(0), h.Ui(Function() codeOf(f)))
        End If
        Close(f)
        ' Delete the second.
        Click(mfid)
        SelectRow(code2)
        f = Open(Of T)(m.tsmChange)
        Assert.Equal(code2, h.Ui(Function() codeOf(f)))
        If TypeOf f Is frmJCMF Then Assert.Equal("8201", h.Ui(Function() CStr(CType(CObj(f), frmJCMF).cmbJobCat.SelectedValue)))  ' the category is shown again
        Assert.Equal("Delete complete.", Press(f, "tsbDelete"))
        Close(f)
        Click(mfid)
        Assert.DoesNotContain(code2 & "|" & shown(code2, 1), Rows())
        ' The form's own check.
        f = Open(Of T)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub() fill(f, "", 0))
        Assert.Equal(emptyCodeMessage, Press(f, saveButton))
        Close(f)
    End Sub

    ''' <summary>Closes a form a failed test left open.</summary>
    Private Sub CloseLeftForms()
        For Each left As Form In h.Ui(Function() Application.OpenForms.Cast(Of Form)().Where(Function(x) Not TypeOf x Is frmMain AndAlso x.Visible).ToList())
            Close(left)
        Next
    End Sub

    Private Shared Sub Pick(cbo As ComboBox, text As String)
        For i As Integer = 0 To cbo.Items.Count - 1
            If cbo.GetItemText(cbo.Items(i)).Contains(text) Then
                cbo.SelectedIndex = i
                Return
            End If
        Next
        Throw New ArgumentException(text & " not in " & cbo.Name & ": " & String.Join(";", cbo.Items.Cast(Of Object).Select(Function(o) cbo.GetItemText(o))))
    End Sub
    Private Shared Sub CodeAndName(code As Control, name As Control, c As String, n As String)
        code.Text = c
        name.Text = n
    End Sub
#End Region

    <Fact>
    Public Sub J82_JobCodes()
        AddRecord("JB", "8201", Space(30) & "J82 CATEGORY".PadRight(30) & "J82CAT  ")
        Job(Of frmJCMF)("JC", "820001", "820002",
            Sub(f, code, name)
                f.txtCode.Text = code : f.txtName.Text = name : f.qtxtAbbr.Text = "J82"
                Pick(f.cmbJobCat, "J82 CATEGORY")
            End Sub,
            Function(f) f.txtCode.Text, Function(f) f.txtName.Text, "Code is required")
    End Sub

    <Fact>
    Public Sub J83_Locations()
        Job(Of frmLOCMF)("LOC", "8301", "8302",
            Sub(f, code, name)
                f.txtCode.Text = code : f.txtName.Text = name : f.qtxtAbbr.Text = "J83"
            End Sub,
            Function(f) f.txtCode.Text, Function(f) f.txtName.Text, "Code is required")
    End Sub

    <Fact>
    Public Sub J78_VoluntaryDeductionFrequencies()
        Job(Of frmVFMF)("VF", "78", "79",
            Sub(f, code, name)
                f.txtCode.Text = code : f.qtxtName.Text = name : f.qtxtAbbr.Text = "J78"
            End Sub,
            Function(f) f.txtCode.Text, Function(f) f.qtxtName.Text, "Code is required")
    End Sub

    <Fact>
    Public Sub J79_VendorRelationships()
        Job(Of frmVRCMF)("VRC", "7901", "7902",
            Sub(f, code, name)
                f.txtCode.Text = code : f.txtName.Text = name : f.txtAbbrev.Text = "J79"
            End Sub,
            Function(f) f.txtCode.Text, Function(f) f.txtName.Text, "Code is required")
    End Sub

    <Fact>
    Public Sub J73_DeductionSchedules()
        Job(Of frmDSMF)("DS", "73", "74",
            Sub(f, code, name)
                f.txtFiscalYear.Text = TELTANORClass.UserYear : f.txtDeductionSchedule.Text = code : f.txtName.Text = name
            End Sub,
            Function(f) f.txtDeductionSchedule.Text.Trim, Function(f) f.txtName.Text.Trim, "Deduction Schedule Code is required")
    End Sub

    <Fact>
    Public Sub J73_PayrollCodesAreTheYearsPayrolls()
        ' The year's payrolls are its pay names (PYN, kept under year + code): a code that is none of them is refused.
        AddRecord("PYN", TELTANORClass.UserYear & "73", TELTANORClass.UserYear & "0073")
        Click("DS")
        Dim f As frmDSMF = Open(Of frmDSMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub()
                 f.txtFiscalYear.Text = TELTANORClass.UserYear : f.txtDeductionSchedule.Text = "75" : f.txtName.Text = "PAYROLLS 73"
                 For Each code In {"73", "74"}
                     CType(f.qgrdDedSchedule.DataSource, DataTable).Rows.Add(code, "", "", "", "", "", "")
                 Next
             End Sub)
        Assert.Contains("Please change the invalid Payroll codes marked red", Press(f, "tsbSave"))
        Assert.Equal(Color.Red, h.Ui(Function() f.qgrdDedSchedule.Rows(1).Cells(0).Style.BackColor))
        Assert.NotEqual(Color.Red, h.Ui(Function() f.qgrdDedSchedule.Rows(0).Cells(0).Style.BackColor))
        h.Ui(Sub() CType(f.qgrdDedSchedule.DataSource, DataTable).Rows(1)(0) = "")
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Close(f)
        h.Ui(Function() GlobalServerCalls.CallForMasterfileRecord(New GlobalServerCalls.RecordCall With {
            .MFID = "PYN", .District = "01", .FY = "", .MFKey = TELTANORClass.UserYear & "73"}, GlobalServerCalls.MFOption.MF_OPTION_DELETE))
    End Sub

    <Fact>
    Public Sub J75_StatutoryDeductionProfiles()
        Job(Of frmSPMF)("SP", "P7501", "P7502",
            Sub(f, code, name)
                f.txtName.Text = code : f.qtxtDesc.Text = name
            End Sub,
            Function(f) f.txtName.Text.Trim, Function(f) f.qtxtDesc.Text.Trim, "Profile Name is required")
    End Sub

    <Fact>
    Public Sub J86_PafCategories()
        Job(Of frmPAMF)("PA", "86", "87",
            Sub(f, code, name)
                f.txtCode.Text = code : f.txtName.Text = name : f.qtxtAbbr.Text = "J86"
            End Sub,
            Function(f) f.txtCode.Text, Function(f) f.txtName.Text, "Code is required")
    End Sub

    <Fact>
    Public Sub J85_PafActionCodes()
        AddRecord("PA", "0185", "0185" & "J85 CATEGORY".PadRight(30) & "J85CAT  ")
        Job(Of frmPFMF)("PF", "8501", "8502",
            Sub(f, code, name)
                f.txtCode.Text = code : f.txtName.Text = name : f.qtxtAbbr.Text = "J85"
                Pick(f.qcmbPAFCategory, "J85 CATEGORY")
            End Sub,
            Function(f) f.txtCode.Text, Function(f) f.txtName.Text, "Code is required")
    End Sub

End Class
