' What the jobs rest on in the controls, seen through the program's own forms: a tax table's money boxes as the
' form fills them from a record (Text, FormattedValue and UnformattedValue in step, within MinAmount/MaxAmount and the
' decimals) and Editable (no input in Inspect, BackColorOnUnEditable shown). frmMain's header sort: MainWindowTests J16.

<Collection("Program")>
Public Class ControlBehaviourTests

    Private ReadOnly h As ProgramHarness
    Private ReadOnly m As frmMain

    Public Sub New(harness As ProgramHarness)
        h = harness
        m = harness.Main
    End Sub

    Private Shared Function AllNodes(nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        Return nodes.Cast(Of TreeNode)().SelectMany(Function(n) {n}.Concat(AllNodes(n.Nodes)))
    End Function

    <Fact>
    Public Sub TaxTableMoneyBoxesShowTheRecordKeepTheirLimitsAndTakeNoInputInInspect()
        ' A California SUI table of its own date, through the program's own server call.
        Dim sui As New TELTANORSystem.Databases.PERPAY.TXSUI05 With {.Txsui05EffDate = #1/1/2041#, .Txsui05Comment = "CONTROLS 2041", .Txsui05Rate = 0.034, .Txsui05GrossMax = 7000, .Txsui05AuditId = ""}
        h.Ui(Function() GlobalServerCalls.CallForTXSUI05Table_UpdateAdd(TELTANORClass.UserDiNo, TELTANORClass.UserYear, "20410101", sui, True, False))
        Try
            h.Ui(Sub()
                     Dim node As TreeNode = AllNodes(m.tvMasterfiles.Nodes).First(Function(n) n.Nodes.Count = 0 AndAlso CStr(n.Tag).Trim = "TT07")
                     m.tvMasterfiles.SelectedNode = node
                     ProgramHarness.Raise(m.tvMasterfiles, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0))
                 End Sub)
            Assert.True(h.WaitFor(Function() m.qgrdMasterFileData.Rows.Cast(Of DataGridViewRow)().Any(Function(r) CStr(r.Cells(0).Value).Trim() = "01/01/2041"), 10))
            h.Ui(Sub() m.qgrdMasterFileData.CurrentCell = m.qgrdMasterFileData.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value).Trim() = "01/01/2041").Cells(0))
            h.Post(Sub() m.tsmInspect.PerformClick())
            Dim f As frmTT07MF = h.OpenForm(Of frmTT07MF)(30)
            Assert.NotNull(f)
            Assert.True(h.WaitFor(Function() f.qmbTxsui05Rate.Text.Trim <> "" AndAlso m.Cursor <> Cursors.WaitCursor, 30))
            Dim rate As QSSSystem.GUI.Controls.QSSMoneyTextBoxControl = f.qmbTxsui05Rate
            Dim gross As QSSSystem.GUI.Controls.QSSMoneyTextBoxControl = f.qmbTxsui05GrossMax
            ' Filled from the record: the four decimals of the rate, the commas of the amount.
            Assert.Equal("3.4000|3.4000|0000034000", h.Ui(Function() rate.Text & "|" & rate.FormattedValue & "|" & rate.UnformattedValue))
            Assert.Equal("7,000.00|7,000.00|0000700000", h.Ui(Function() gross.Text & "|" & gross.FormattedValue & "|" & gross.UnformattedValue))

            ' Inspect: no input, and the uneditable colour.
            Assert.False(h.Ui(Function() rate.Editable))
            Assert.Equal(h.Ui(Function() rate.BackColorOnUnEditable), h.Ui(Function() rate.BackColor))
            Dim key As New KeyPressEventArgs("9"c)
            h.Ui(Sub() ProgramHarness.Raise(rate, "OnKeyPress", key))
            Assert.True(key.Handled)
            Assert.True(h.Ui(Function() rate.ReadOnly))

            ' Change: input again, kept within the box's limits (0 to 99.9999) and its decimals.
            h.Ui(Sub() f.tsbChange.PerformClick())
            Assert.True(h.Ui(Function() rate.Editable))
            key = New KeyPressEventArgs("9"c)
            h.Ui(Sub() ProgramHarness.Raise(rate, "OnKeyPress", key))
            Assert.False(key.Handled)
            Assert.NotEqual(h.Ui(Function() rate.BackColorOnUnEditable), h.Ui(Function() rate.BackColor))
            Assert.Equal("99.9999|0000999999", h.Ui(Function()
                                                        rate.Text = "123.456"
                                                        Return rate.Text & "|" & rate.UnformattedValue
                                                    End Function))
            Assert.Equal(".0000|0000000000", h.Ui(Function()
                                                       rate.Text = "-5"
                                                       Return rate.Text & "|" & rate.UnformattedValue
                                                   End Function))
            Assert.Equal("2.1235|0000021235", h.Ui(Function()
                                                       rate.Text = "2.12345"
                                                       Return rate.FormattedValue & "|" & rate.UnformattedValue
                                                   End Function))
            ' Leave without saving.
            h.Post(Sub() f.Close())
            Dim deadline As Date = Now.AddSeconds(20)
            Do While h.Ui(Function() f.Visible) AndAlso Now < deadline
                h.Ui(Sub()
                         Dim box As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = "MessageBoxForm")
                         If box IsNot Nothing Then box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "No").PerformClick()
                     End Sub)
                Thread.Sleep(100)
            Loop
            Assert.False(h.Ui(Function() f.Visible))
        Finally
            h.Ui(Function() GlobalServerCalls.CallForTXSUI05Table_Delete(TELTANORClass.UserDiNo, TELTANORClass.UserYear, "20410101"))
        End Try
    End Sub

End Class
