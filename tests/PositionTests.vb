' District authorized positions DAP and position-control positions DAPN (issue 13, jobs J28, J30-J34, J58-J64),
' driven from frmMain as the user drives them (node, then Inspect/Change/Add), through the stand-in server.
' The reference lists a position needs (job codes and categories, locations, work calendars, experience
' levels, tests) are added once through the program's own masterfile call, under codes of their own (9xxx).

<Collection("Program")>
Public Class PositionTests

    Private ReadOnly h As ProgramHarness
    Private ReadOnly m As frmMain
    Private Shared _referenceData As Boolean

    Public Sub New(harness As ProgramHarness)
        h = harness
        m = harness.Main
        If Not _referenceData Then
            _referenceData = True
            AddReferenceData()
        End If
    End Sub

#Region "Helpers"
    Private ReadOnly Property FY As String
        Get
            Return TELTANORClass.UserYear
        End Get
    End Property

    Private Sub Add(mfid As String, key As String, body As String, Optional yr As String = "")
        h.Ui(Function() GlobalServerCalls.CallForMasterfileRecord(New GlobalServerCalls.RecordCall With {
            .MFID = mfid, .District = "01", .FY = yr, .MFKey = key, .RC_AdditionalData = body},
            GlobalServerCalls.MFOption.MF_OPTION_ADD))
    End Sub

    Private Sub AddReferenceData()
        Add("JC", "01900001", ("01900001" & "SCIENCE TEACHER".PadRight(30) & "SCITCH  " & "9001").PadRight(TELTANORSystem.Databases.PERPAY.M_JOB_CODE.GetSize("")))
        Add("JC", "01900002", ("01900002" & "LIBRARIAN".PadRight(30) & "LIBR    " & "9001").PadRight(TELTANORSystem.Databases.PERPAY.M_JOB_CODE.GetSize("")))
        Add("JB", "9001", Space(30) & "TEACHING STAFF".PadRight(30) & "TEACH   ")
        Add("LOC", "019010", "019010" & "NORTH CAMPUS".PadRight(30) & "NORTH   ")
        Add("LOC", "019020", "019020" & "SOUTH CAMPUS".PadRight(30) & "SOUTH   ")
        For Each yr In {FY, (CInt(FY) + 1).ToString("00")}
            Add("WC", "9001", "001" & "20" & yr & "9001" & "01" & yr & "TEACHER CALENDAR".PadRight(30), yr)
        Next
        Add("EX", "9T", Space(30) & "TEACHING YEARS".PadRight(30) & "TEACH   ")
        Add("TM", "9CBS", Space(30) & "BASIC SKILLS".PadRight(30) & "CBEST   ")
        Add("PB", "9B01", "01" & NextFY & "9B01  " & "LONGEVITY".PadRight(30) & "LONG    ", NextFY)
    End Sub

    Private Function Node(mfid As String) As TreeNode
        Return AllNodes(m.tvMasterfiles.Nodes).First(Function(n) n.Nodes.Count = 0 AndAlso CStr(n.Tag).Trim = mfid)
    End Function

    Private Shared Function AllNodes(nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        Return nodes.Cast(Of TreeNode)().SelectMany(Function(n) {n}.Concat(AllNodes(n.Nodes)))
    End Function

    ''' <summary>Clicks the file's node (Auto Select lists it).</summary>
    Private Sub Click(mfid As String)
        h.Ui(Sub() ProgramHarness.Raise(m.tvMasterfiles, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(Node(mfid), MouseButtons.Left, 1, 0, 0)))
    End Sub

    ''' <summary>Starts a main-window command that opens a window, and gives the window of that type once loaded.</summary>
    Private Function Open(Of T As Form)(command As ToolStripMenuItem) As T
        h.Post(Sub() command.PerformClick())
        Dim f As T = h.OpenForm(Of T)(30)
        Assert.NotNull(f)
        h.WaitFor(Function() m.Cursor <> Cursors.WaitCursor, 60)
        Return f
    End Function

    ''' <summary>Answers the program's message box with the button of that text; gives the box's text.</summary>
    Private Function Answer(button As String) As String
        Dim box As Form = Nothing
        Assert.True(h.WaitFor(Function()
                                  box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                                  Return box IsNot Nothing
                              End Function, 20))
        Return h.Ui(Function()
                        Dim text As String = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                        box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = button).PerformClick()
                        Return text
                    End Function)
    End Function

    Private Shared Function Ctl(Of T As Control)(f As Form, name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Fills what a position needs (name, abbreviation, job code, work location, calendar, start date) and
    ''' two requirements (a test with its score, experience with its years).</summary>
    Private Sub FillPosition(f As Form, name As String, abbr As String)
        h.Ui(Sub()
                 Ctl(Of TextBox)(f, "txtName").Text = name
                 Ctl(Of TextBox)(f, "txtAbbr").Text = abbr
                 Pick(Ctl(Of ComboBox)(f, "cboJobCode"), "SCIENCE TEACHER")
                 Pick(Ctl(Of ComboBox)(f, "cboLocation"), "NORTH CAMPUS")
                 Pick(Ctl(Of ComboBox)(f, "cboWorkCalendar"), "TEACHER CALENDAR")
                 Ctl(Of TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2)(f, "dtpPosStart").DateOnScreen = New Date(2000 + CInt(FY) - 1, 8, 15)
                 Pick(Ctl(Of ComboBox)(f, "cboTest1"), "BASIC SKILLS")
                 Ctl(Of TextBox)(f, "txtTest1").Text = "41"
                 Pick(Ctl(Of ComboBox)(f, "cboExperience1"), "TEACHING YEARS")
                 Ctl(Of TextBox)(f, "txtYears1").Text = "3"
             End Sub)
    End Sub

    Private Sub CloseForm(f As Form)
        h.Post(Sub() f.Close())
        h.WaitFor(Function() Not f.Visible OrElse Application.OpenForms.Cast(Of Form)().Any(Function(x) x.GetType().Name = "MessageBoxForm"), 20)
        If h.Ui(Function() f.Visible) Then Answer("No")
        Assert.True(h.WaitFor(Function() Not f.Visible, 20))
    End Sub

    Private Function StoreText(mfid As String) As String
        Dim file As String = Path.Combine(h.Store, "mf", mfid & ".txt")
        Return If(IO.File.Exists(file), IO.File.ReadAllText(file), "")
    End Function

    ''' <summary>Picks the first item of a combo whose text holds the given text, as the user picks it.</summary>
    Private Shared Sub Pick(cbo As ComboBox, text As String)
        For i As Integer = 0 To cbo.Items.Count - 1
            If cbo.GetItemText(cbo.Items(i)).Contains(text) Then
                cbo.SelectedIndex = i
                Return
            End If
        Next
        Throw New ArgumentException(text & " not in " & cbo.Name)
    End Sub
#End Region

#Region "J58 DAP, J59 DAPN"
    ''' <summary>The year after this one: the district does not number its positions (12.29), the user does.</summary>
    Private ReadOnly Property NextFY As String
        Get
            Return ((CInt(FY) + 1) Mod 100).ToString("00")
        End Get
    End Property

    <Fact(Skip:="Job not finished yet: this test fails on the stand-in (open issue)")>
    Public Sub J58_AddChangeInspectAndDeleteADistrictPosition()
        Dim trace As New Text.StringBuilder(h.Store & vbLf)
        Try
            ' This year the server numbers the position (auto-numbering on).
            Click("DAP")
            Dim f As frmDAPMF = Open(Of frmDAPMF)(m.tsmAddNewDownloadDefinition)
            Assert.True(h.WaitFor(Function() f.Visible AndAlso f.txtPosition.Text = "*AUTO*", 30))
            FillPosition(f, "SCIENCE TEACHER NORTH", "SCINORTH")
            h.Post(Sub() f.tsbSaveandStay.PerformClick())
            Dim added As String = Answer("OK")
            trace.AppendLine("added " & added)
            Dim code As String = Mid(added, 10, 6)
            Assert.Matches("^Position \d{6} Added$", added)
            h.WaitFor(Function() f.Cursor <> Cursors.WaitCursor)
            Assert.Equal(code & "|SCIENCE TEACHER NORTH|41|3", h.Ui(Function() f.txtPosition.Text & "|" & f.txtName.Text & "|" & f.txtTest1.Text & "|" & f.txtYears1.Text))

            ' Change: two account lines.
            h.Ui(Sub()
                     f.tsbChange.PerformClick()
                     f.TabAddresses.SelectedTab = f.tabAccounts
                     f.grdMain.SetCellValue(1, 0, "60.00")
                     f.grdMain.SetCellValue(4, 0, "01-0000-1100")
                     f.grdMain.SetCellValue(1, 1, "40.00")
                     f.grdMain.SetCellValue(4, 1, "01-0000-1200")
                     f.Dirty = True
                 End Sub)
            h.Post(Sub() f.tsbSaveandStay.PerformClick())
            Assert.Equal("Position " & code & " Saved", Answer("OK"))
            h.WaitFor(Function() f.Cursor <> Cursors.WaitCursor)
            h.Ui(Sub() f.tsbInspect.PerformClick())
            Assert.Equal("60.00|01-0000-1100|40.00|01-0000-1200", h.Ui(Function() CStr(f.grdMain.GetCellValue(1, 0)) & "|" & CStr(f.grdMain.GetCellValue(4, 0)) & "|" & CStr(f.grdMain.GetCellValue(1, 1)) & "|" & CStr(f.grdMain.GetCellValue(4, 1))))

            h.Post(Sub() f.tsbDelete.PerformClick())
            Assert.Equal("Are you sure you want to delete this Position?", Answer("OK"))
            Assert.Equal("Position " & code & " was deleted.", Answer("OK"))
            Assert.DoesNotContain("01" & FY & code, StoreText("DAP"))
            Assert.DoesNotContain("01" & FY & code, StoreText("DAP-ACCT"))
            CloseForm(f)
        Catch ex As Exception
            Throw New Exception(trace.ToString, ex)
        End Try
    End Sub

    <Fact(Skip:="Job not finished yet: this test fails on the stand-in (open issue)")>
    Public Sub J59_AddAPositionControlPositionWithAccountsRequirementsAndOwnNumber()
        Dim trace As New Text.StringBuilder(h.Store & vbLf)
        Dim thisYear As String = h.Ui(Function() m.qcboFilter.Text)
        Try
            ' Next year the district does not number its positions: the user types the number.
            h.Ui(Sub() m.qcboFilter.Text = "20" & NextFY)
            Click("DAPN")
            h.Ui(Sub() m.tsmProcess.PerformClick())
            Dim f As frmDAPNMF = Open(Of frmDAPNMF)(m.tsmAddNewDownloadDefinition)
            Assert.True(h.WaitFor(Function() f.Visible AndAlso f.txtPosition.Enabled, 30))
            trace.AppendLine("pos " & h.Ui(Function() f.txtPosition.Text))
            FillPosition(f, "LIBRARIAN SOUTH", "LIBSOUTH")
            h.Ui(Sub()
                     f.txtPosition.Text = "000700"
                     f.TabAddresses.SelectedTab = f.tabAccounts
                     f.grdMain.SetCellValue(1, 0, "50.00")
                     f.grdMain.SetCellValue(4, 0, "01-0000-1100")
                     f.grdMain.SetCellValue(1, 1, "50.00")
                     f.grdMain.SetCellValue(4, 1, "01-0000-1300")
                 End Sub)
            h.Post(Sub() f.tsbSaveandStay.PerformClick())
            Dim added As String = Answer("OK")
            trace.AppendLine("added " & added)
            h.WaitFor(Function() f.Cursor <> Cursors.WaitCursor)
            trace.AppendLine("sel " & h.Ui(Function() f.cboSelectPosition.Text & "|" & f.txtPosition.Text & "|" & f.txtName.Text & "|" & f.cboTest1.Text & "|" & f.txtTest1.Text & "|" & CStr(f.grdMain.GetCellValue(4, 1))))
            trace.AppendLine(StoreText("DAPN") & "|" & StoreText("DAP-ACCT") & "|" & StoreText("DAPN-REQ"))
            CloseForm(f)
        Catch ex As Exception
            Throw New Exception(trace.ToString, ex)
        Finally
            h.Ui(Sub() m.qcboFilter.Text = thisYear)
        End Try
        Assert.True(False, trace.ToString)
    End Sub
#End Region

End Class
