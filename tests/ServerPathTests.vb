' The server path of the masterfile records: a record a form saves comes back field for field when the
' form reads it again, and a record added through the program's own server call (GlobalServerCalls.CallForMasterfileRecord,
' 05.04) comes back from its get (05.01) and from the list (04.01).

<Collection("Program")>
Public Class ServerPathTests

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

    ''' <summary>A mouse click on the file's node: with Auto Select on, it lists the file.</summary>
    Private Sub Click(mfid As String)
        h.Ui(Sub()
                 Dim node As TreeNode = AllNodes(m.tvMasterfiles.Nodes).First(Function(n) n.Nodes.Count = 0 AndAlso CStr(n.Tag).Trim = mfid)
                 m.tvMasterfiles.SelectedNode = node
                 ProgramHarness.Raise(m.tvMasterfiles, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0))
             End Sub)
    End Sub

    ''' <summary>Starts a main-window command that opens the file's form and gives the form once it is loaded.</summary>
    Private Function Open(Of T As Form)(command As ToolStripMenuItem) As T
        Dim done As Boolean
        h.Post(Sub()
                   command.PerformClick()
                   done = True
               End Sub)
        ' A message on the way is answered as the user does (closed).
        Dim messages As New List(Of String)
        Dim deadline As Date = Now.AddSeconds(60)
        Do Until h.Ui(Function() done) OrElse Now > deadline
            Dim msg As String = h.TakeMessage(0.5)
            If msg IsNot Nothing Then messages.Add(msg)
        Loop
        Assert.True(done, "Open: " & String.Join("; ", messages))
        Dim f As T = h.OpenForm(Of T)(5)
        Assert.NotNull(f)
        Return f
    End Function

    ''' <summary>Every value the user can enter in the form: text boxes, combo boxes, check boxes.</summary>
    Private Shared Function Fields(c As Control) As IEnumerable(Of String)
        Return c.Controls.Cast(Of Control)().SelectMany(
            Function(x)
                If TypeOf x Is TextBoxBase OrElse TypeOf x Is ComboBox Then Return {x.Name & "=" & x.Text.Trim}
                If TypeOf x Is CheckBox Then Return {x.Name & "=" & CType(x, CheckBox).Checked.ToString()}
                Return Fields(x)
            End Function)
    End Function

    Private Sub CloseForm(f As Form)
        h.Ui(Sub() f.Close())
        Assert.True(h.WaitFor(Function() Not f.Visible))
    End Sub

    Private Function CallForRecord(key As String, body As String, mfOption As GlobalServerCalls.MFOption) As String
        Return h.Ui(Function() GlobalServerCalls.CallForMasterfileRecord(New GlobalServerCalls.RecordCall With {
            .MFID = "JB", .District = "01", .FY = "", .MFKey = key, .RC_AdditionalData = body}, mfOption))
    End Function
#End Region

    <Fact>
    Public Sub AJobCodeTheFormSavesComesBackFieldForField()
        h.Ui(Function() GlobalServerCalls.CallForMasterfileRecord(New GlobalServerCalls.RecordCall With {
            .MFID = "JB", .District = "01", .FY = "", .MFKey = "8290", .RC_AdditionalData = Space(30) & "SERVER PATH CATEGORY".PadRight(30) & "SPCAT   "},
            GlobalServerCalls.MFOption.MF_OPTION_ADD))
        Click("JC")
        Dim f As frmJCMF = Open(Of frmJCMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        Dim saved As String() = h.Ui(Function()
                                         f.txtCode.Text = "829001" : f.txtName.Text = "ROUND TRIP" : f.qtxtAbbr.Text = "RTRIP"
                                         f.qtxtEEO1.Text = "12" : f.qtxtEEO2.Text = "34"
                                         f.qtxtYears1.Text = "1" : f.qtxtYears2.Text = "2" : f.qtxtYears3.Text = "3"
                                         f.cmbJobCat.SelectedIndex = f.cmbJobCat.FindString("8290")
                                         f.qchkSKillRequired1.Checked = True : f.qchkTIRequired3.Checked = True : f.qchkSubRequired5.Checked = True
                                         Return Fields(f).Where(Function(x) Not x.StartsWith("cboSiblings=")).ToArray()
                                     End Function)
        h.Ui(Sub() f.tsbSave.PerformClick())
        CloseForm(f)

        Click("JC")
        h.Ui(Sub() m.qgrdMasterFileData.CurrentCell = m.qgrdMasterFileData.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value).Trim() = "829001").Cells(0))
        f = Open(Of frmJCMF)(m.tsmInspect)
        Assert.Equal(saved, h.Ui(Function() Fields(f).Where(Function(x) Not x.StartsWith("cboSiblings=")).ToArray()))
        CloseForm(f)
    End Sub

    <Fact>
    Public Sub ARecordAddedComesBackFromItsGetAndFromTheList()
        Dim body As String = Space(30) & "SERVER PATH".PadRight(30) & "SRVPATH "
        Assert.Equal("03", CallForRecord("8291", body, GlobalServerCalls.MFOption.MF_OPTION_ADD))
        Assert.Equal("03", CallForRecord("8291", "", GlobalServerCalls.MFOption.MF_OPTION_GET))
        ' The record comes back with its district and code in the key area, then the fields as added.
        Dim got As String = h.Ui(Function() GlobalServerCalls._LastMFRecord)
        Assert.StartsWith("018291", got)
        Assert.Equal(body.Substring(30), got.Substring(30, body.Length - 30))
        ' The list (04.01) of the code: its data row holds the code and the name where its column rows say.
        Dim list As String() = h.Ui(Function() GlobalServerCalls.CallForMasterFileData("JB", "01", "", "", "8291", "", ""))
        Assert.Contains(list, Function(r) r.StartsWith("D") AndAlso Mid(r, 4, 4) = "8291" AndAlso Mid(r, 8, 30) = "SERVER PATH".PadRight(30))
    End Sub

End Class
