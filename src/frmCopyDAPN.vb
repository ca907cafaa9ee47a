' Copies district authorized position records from one fiscal year into another through server
' calls, and shows each source position and the new number it received in the grid qgResults. On
' load the form fills both year lists and reads the user's right to override automatic numbering
' for the current MFID. It also asks the server whether automatic numbering (the "odometer") is
' on, which decides whether the target number is typed by the user or shown as *AUTO*, and whether
' Copy All is offered. Positions reach the grid from the list dialog's SelectionMade event, from
' validating the From position box, or from the position passed to the constructor. Copy commands
' run Verify and then Save, which builds parameters with GetData, calls the copy service and
' writes the returned numbers back through UpdateGrid. The flags _UseOdometer, _OverrideOdometer,
' _SingleSelect, _CopySingle and _PreservePositionNumber are shared by these handlers and choose
' each branch.
Partial Public Class frmCopyDAPN
    ''' <summary>
    ''' Set True when Load starts its setup and back to False when setup finishes; an exception
    ''' during Load leaves it True.
    ''' </summary>
    Private _MySetup As Boolean
    ''' <summary>
    ''' Four-character fiscal year taken from the main form by LoadFY; _FY2 holds its last two
    ''' characters.
    ''' </summary>
    Private _FY2 As String
    Private _FY4 As String
    ''' <summary>
    ''' Start equal to _FY4/_FY2 and are updated by qddFromYear_SelectionChangeCommitted each time
    ''' the user commits a From year choice.
    ''' </summary>
    Private _SelectedFY4 As String
    Private _SelectedFY2 As String
    Private _District As String
    ''' <summary>
    ''' Created by SetUpStatusStrips during Load; DisplayStatus does nothing while it is still
    ''' Nothing, so status calls made before that step are dropped.
    ''' </summary>
    Private _SSManager As TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager
    Private _MFID As String
    ''' <summary>
    ''' Declared WithEvents so that _frmDAPNList_SelectionMade receives the dialog's selections. It
    ''' is created on first use, reused while it is not disposed, and closed together with this
    ''' form.
    ''' </summary>
    Private WithEvents _frmDAPNList As frmDAPNList
    Private AutoPositionNumber As String = ""
    ''' <summary>
    ''' Busy flag for the auto-number query: GetAutoPositionNumber sets it and waits, and
    ''' ProcessAutoNumberReturn clears it on a final reply status.
    ''' </summary>
    Private _IsProcessing As Boolean
    ''' <summary>
    ''' True only after the server answers the auto-number query with status "03"; it is reset to
    ''' False at the start of every query.
    ''' </summary>
    Private _UseOdometer As Boolean
    ''' <summary>
    ''' Set from the user security object that matches the MFID; for any other MFID it keeps its
    ''' default of False, and it enables or disables the override check box.
    ''' </summary>
    Private _CanOverrideOdometer As Boolean
    ''' <summary>
    ''' Changed only in qckOverrideOdometer_CheckStateChanged, and only while the odometer is off or
    ''' the user may override it.
    ''' </summary>
    Private _OverrideOdometer As Boolean
    ''' <summary>
    ''' Number of positions picked in the list dialog in odometer mode, otherwise 1; set by
    ''' _frmDAPNList_SelectionMade.
    ''' </summary>
    Private _CountToCopy As Integer
    ''' <summary>
    ''' Last array received from the list dialog; erased before the dialog is shown again so earlier
    ''' picks do not linger.
    ''' </summary>
    Private _selections() As PositionData
    Private _MYTITLE As String = "Copy New District Authorized Positions"
    ''' <summary>
    ''' Equals (Not _UseOdometer) Or _OverrideOdometer. When True, Copy All is hidden, and Verify
    ''' and GetData use the text boxes instead of the grid rows.
    ''' </summary>
    Private _SingleSelect As Boolean
    ''' <summary>
    ''' True only while CopySinglePosition runs, so that the single-position paths in Verify and
    ''' GetData are taken even when _SingleSelect is False.
    ''' </summary>
    Private _CopySingle As Boolean
    ''' <summary>
    ''' Mirror of the Preserve Position Number check box; when set, a blank target number takes the
    ''' source number.
    ''' </summary>
    Private _PreservePositionNumber As Boolean
    ''' <summary>
    ''' Position, description and year given to the four-argument constructor; Load seeds the first
    ''' grid row from them when a position was given. The year defaults to the full form of the
    ''' user's year.
    ''' </summary>
    Private _InitialPos As String = ""
    Private _InitialDesc As String = ""
    Private _InitialYr As String = getFullYear(TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear)
    ''' <summary>
    ''' Column indexes looked up by column name in Load; every SetCellValue and GetCellValue call in
    ''' the form depends on them being set first.
    ''' </summary>
    Private cFromPos As Integer
    Private cFromYr As Integer
    Private cDesc As Integer
    Private cNewYr As Integer
    Private cNewpos As Integer


    ''' <summary>
    ''' One row picked in the list dialog. Its getters return normalised values: a 30-wide
    ''' description, a full year, and a 6-wide position number.
    ''' </summary>
    Public Class PositionData
        Private Const _C_FROMYEAR_LEN = 4
        Private Const _C_FROMPOSITIONNO_LEN = 6
        Private Const _C_DESCRIPTION_LEN = 30
        Private _FromYear As String = ""
        Private _FromPositionNo As String = ""
        Private _Description As String = ""

        Public Sub New()
        End Sub

        Public Property Description() As String
            Get
                ' Trims the stored text, then calls GetFixedLengthString with length 30 and a
                ' space fill, so the grid always gets a description of fixed width.
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(Trim$(_Description), _C_DESCRIPTION_LEN, " "c, True)
            End Get
            Set(ByVal Value As String)
                _Description = Value
            End Set
        End Property

        Public Property FromYear() As String
            Get
                ' The stored year can be in any form that getFullYear accepts; readers always get
                ' that function's full form.
                Return getFullYear(_FromYear)
            End Get
            Set(ByVal Value As String)
                _FromYear = Value
            End Set
        End Property

        Public Property FromPositionNo() As String
            Get
                ' A blank or all-space number returns six spaces and never goes through the zero
                ' fill, so an empty pick cannot turn into a numeric-looking value.
                If Trim$(_FromPositionNo) = "" Then
                    Return Space(_C_FROMPOSITIONNO_LEN)
                Else
                    ' A non-blank number is trimmed and fixed to six characters with a '0' fill,
                    ' the same form that PositionExists and GetGridRow compare against.
                    Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(Trim$(_FromPositionNo), _C_FROMPOSITIONNO_LEN, "0"c, False)
                End If
            End Get
            Set(ByVal Value As String)
                _FromPositionNo = Value
            End Set
        End Property
    End Class

    Public Property MYTITLE() As String
        Get
            Return _MYTITLE
        End Get
        Set(ByVal Value As String)
            _MYTITLE = Value
        End Set
    End Property

    Public Property MFID() As String
        Get
            Return _MFID
        End Get
        Set(ByVal Value As String)
            ' Stores the ID fixed to four characters with a space fill; GetUsersec matches this
            ' stored form against "DAP " and "DAPN". The title test uses the raw argument, so only
            ' an exact "DAPN" selects the New title.
            _MFID = TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(Value, 4, " "c, True)
            If Value = "DAPN" Then
                MYTITLE = "Copy New District Authorized Positions"
            Else
                MYTITLE = "Copy District Authorized Positions"
            End If
        End Set
    End Property

    ''' <summary>
    ''' Sets _MFID directly rather than through the MFID property, so MYTITLE keeps its field
    ''' default, which is already the New title.
    ''' </summary>
    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        _MFID = "DAPN"
    End Sub

    ''' <summary>
    ''' Chains to the default constructor and then assigns through the property, so the stored ID
    ''' and the title both follow the argument.
    ''' </summary>
    Public Sub New(ByVal MasterfileID As String)
        Me.New()
        MFID = MasterfileID
    End Sub

    ''' <summary>
    ''' A year that is not numeric falls back to the user's year; the position and description are
    ''' kept as given and used in Load.
    ''' </summary>
    Public Sub New(ByVal MasterfileID As String, ByVal Yr As String, ByVal PositionNo As String, ByVal Description As String)
        Me.New()
        MFID = MasterfileID
        _InitialPos = PositionNo
        _InitialDesc = Description
        If IsNumeric(Yr) Then
            _InitialYr = getFullYear(Yr)
        Else
            _InitialYr = getFullYear(TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear)
        End If
    End Sub

    ''' <summary>
    ''' Closes the list dialog as well, if it is still open; any exception is swallowed so the form
    ''' can still close.
    ''' </summary>
    Private Sub frmCopyDAPN_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Not _frmDAPNList Is Nothing AndAlso Not _frmDAPNList.IsDisposed Then
                _frmDAPNList.CloseForm()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: status strips come before any status message, LoadFY comes before the
    ''' initial year is chosen, and the year is chosen before GetUsersec sends its query.
    ''' </summary>
    Private Sub frmCopyDAPN_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            _MySetup = True
            With qgResults
                Me.Icon = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCOPY24")

                SetUpStatusStrips()
                SetupIcons()

                qtbDi.Text = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo

                LoadFY()
                ' The To year can only be chosen from the list, which LoadFY has already set to
                ' the user's year.
                qddToYear.Editable = False

                qtbFromPositionNo.Text = _InitialPos
                ' This runs before the odometer query, so that query uses _InitialYr.
                SelectItemByString(qddFromYear, _InitialYr, True, True, -1)

                ' Sets the copy check boxes, reads the override right, and blocks on the server's
                ' auto-number reply before deciding how the To position box behaves.
                GetUsersec()

                ' Indexes are looked up by column name, so the designer may reorder columns
                ' without breaking the SetCellValue calls below.
                cFromPos = .Columns("colFromPosition").Index
                cDesc = .Columns("colDesc").Index
                cFromYr = .Columns("colFromYear").Index
                cNewYr = .Columns("colNewYear").Index
                cNewpos = .Columns("colNewPosition").Index

                ' The copy count starts at 1; GetData replaces any non-positive or non-numeric
                ' count with 1 as well.
                qtbCopyCount.Text = "1"

                ' When a position came from the constructor, the grid holds exactly that row, with
                ' the chosen To year and a blank new number for Save to fill.
                If _InitialPos <> "" Then
                    '! we will add the first record automatically
                    .Rows.Clear()
                    .Rows.Add()
                    .SetCellValue(cFromPos, 0, _InitialPos)
                    .SetCellValue(cDesc, 0, _InitialDesc)
                    .SetCellValue(cFromYr, 0, _InitialYr)
                    .SetCellValue(cNewYr, 0, qddToYear.Text)
                    .SetCellValue(cNewpos, 0, "")
                    .GoToRow(0)
                    Application.DoEvents()
                End If
            End With

            _MySetup = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmCopyDAPN_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Try
            ' The caption is rebuilt on every paint. The district name comes from
            ' _DistrictsDictionary keyed by the user's district number; any exception from the
            ' lookup or the cast falls back to UserDiName.
            TELTANORSystem.TELTANORNetBase.CoreRoutines.SetupFormCaption(Me, MYTITLE, TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo & " - " & DirectCast(_DistrictsDictionary(TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo), TELTANORSystem.Databases.PERPAY.DISTRICT).Name, "TELTANOR/OASIS")
        Catch ex As Exception
            Try
                TELTANORSystem.TELTANORNetBase.CoreRoutines.SetupFormCaption(Me, MYTITLE, TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo & " - " & TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiName, "TELTANOR/OASIS")
            Catch ex1 As Exception
                ' Last fallback, used when even UserDiName throws: the caption shows the district
                ' number followed by " - NO NAME".
                TELTANORSystem.TELTANORNetBase.CoreRoutines.SetupFormCaption(Me, MYTITLE, TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo & " - NO NAME", "TELTANOR/OASIS")
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking a row loads its source number into the From box; a click on the header row
    ''' (index -1) is ignored.
    ''' </summary>
    Private Sub qgResults_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles qgResults.CellDoubleClick
        Try
            If e.RowIndex = -1 Then Exit Sub
            Dim val As String
            ' Format$ with an empty format string turns the cell's value into text before it is
            ' put in the text box.
            val = Format$(qgResults.Rows(e.RowIndex).Cells(cFromPos).Value, "")
            qtbFromPositionNo.Text = val
            ' The To box is only mirrored when the user supplies target numbers (no odometer, or
            ' odometer overridden) and Preserve is on; in *AUTO* mode the To box is left alone.
            If (_UseOdometer AndAlso _OverrideOdometer) OrElse Not _UseOdometer Then
                If _PreservePositionNumber Then
                    qtbToPositionNo.Text = val
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Ctrl+Enter on the grid does the same as a double-click, using the current row; nothing
    ''' happens when there is no current row.
    ''' </summary>
    Private Sub qgResults_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles qgResults.KeyUp
        Try
            If e.Control AndAlso e.KeyCode = Keys.Enter Then
                If qgResults.CurrentRow Is Nothing Then Exit Sub
                Dim rowNdx As Integer = qgResults.CurrentRow.Index
                If rowNdx < 0 Then Exit Sub

                Dim val As String = Format$(qgResults.Rows(rowNdx).Cells(cFromPos).Value, "")
                qtbFromPositionNo.Text = val
                If (_UseOdometer AndAlso _OverrideOdometer) OrElse Not _UseOdometer Then
                    If _PreservePositionNumber Then
                        qtbToPositionNo.Text = val
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Three outcomes: odometer on and may override (checked makes To editable and blank, unchecked
    ''' restores *AUTO*), odometer on and may not override (no change), odometer off (always
    ''' editable, override False).
    ''' </summary>
    Private Sub qckOverrideOdometer_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles qckOverrideOdometer.CheckStateChanged
        Try
            If _UseOdometer Then
                If _CanOverrideOdometer Then
                    If qckOverrideOdometer.Checked Then
                        _OverrideOdometer = True
                        qtbToPositionNo.Editable = True
                        qtbToPositionNo.Clear()
                    Else
                        _OverrideOdometer = False
                        qtbToPositionNo.Editable = False
                        qtbToPositionNo.Text = "*AUTO*"
                    End If
                End If
            Else
                ' Without an odometer the check state has no meaning, so override is forced False
                ' and the user types the target number.
                _OverrideOdometer = False
                qtbToPositionNo.Editable = True
                qtbToPositionNo.Clear()
            End If
        Catch ex As Exception
        End Try

        '! reset single select flag
        _SingleSelect = Not _UseOdometer Or _OverrideOdometer

        '! hide/show Copy All
        tsmCopyAll.Visible = Not _SingleSelect
        ' The menu item and the toolbar button are always set together; GetUsersec applies the
        ' same rule after the server query.
        tsbCopyAll.Visible = Not _SingleSelect
    End Sub

    Private Sub PrintScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPrintScreen.Click, tsmPrintScreen.Click
        Try
            ' Prints an image of the form through PrintForm; any error is ignored.
            PrintForm(Me)
        Catch ex As Exception
        End Try
    End Sub


    Private Sub GridOutput_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbGridOutput.Click, tsmGridOutput.Click
        Try
            ' Sends the grid's contents to the grid control's own output routine.
            qgResults.OutputGrid()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the position list as a modal dialog for the MFID and From year currently chosen. Its
    ''' SelectionMade event fills the grid before ShowDialog returns.
    ''' </summary>
    Private Sub qbtnGetPosition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qbtnGetPosition.Click
        Try
            Cursor = Cursors.WaitCursor
            Application.DoEvents()
            DisplayStatus("Showing list ...")
            ' Erase sets the array to Nothing, so a dialog closed without a pick leaves no earlier
            ' selection behind.
            Erase _selections
            If _frmDAPNList Is Nothing OrElse _frmDAPNList.IsDisposed Then
                _frmDAPNList = New frmDAPNList
                ' The title is only set when the dialog is created; MFID and Year are refreshed on
                ' every opening because the user may have changed the year.
                _frmDAPNList.MyTitle = _MYTITLE

            End If
            _frmDAPNList.MFID = _MFID
            _frmDAPNList.Year = qddFromYear.Text
            _frmDAPNList.ShowDialog()
            Me.BringToFront()
        Catch ex As Exception
        End Try
        ' Runs after the Try block, so the status text and the cursor are reset even when showing
        ' the dialog fails.
        DisplayStatus("")
        Cursor = Cursors.Default
    End Sub

    Private Sub ClearForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClearForm.Click, tsmClearForm.Click
        Try
            ' Only the grid is cleared; the text boxes, years and flags keep their values.
            qgResults.Rows.Clear()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuFile_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmExit.Click, tsbExit.Click
        Try
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the position in the From box. It returns True only when Save succeeds, and False when
    ''' verification fails or an exception occurs (the function's default value).
    ''' </summary>
    Private Function CopySinglePosition() As Boolean
        Try
            _CopySingle = True
            Me.Cursor = Cursors.WaitCursor
            '! if not using auto number, fill in the to position when preserving position numbers
            If _UseOdometer AndAlso _OverrideOdometer OrElse Not _UseOdometer Then

                If _PreservePositionNumber AndAlso qtbToPositionNo.Text.Trim = "" Then
                    qtbToPositionNo.Text = qtbFromPositionNo.Text
                End If
            End If
            ' Starting with True tells Verify to skip its confirmation prompt and tells Save not
            ' to verify a second time.
            Dim UserSaysSaveIt As Boolean = True
            If Not Verify(UserSaysSaveIt) Then Exit Try

            CopySinglePosition = Save(UserSaysSaveIt)
        Catch ex As Exception
        End Try
        Me.Cursor = Cursors.Default
        ' Reset after the Try block so later Verify and GetData calls go back to following
        ' _SingleSelect.
        _CopySingle = False
    End Function

    ''' <summary>
    ''' Copies every grid row when _SingleSelect is False; when it is True, Verify and GetData still
    ''' take the single-position path, because that flag is checked alongside _CopySingle.
    ''' </summary>
    Private Function CopyAll() As Boolean
        Try
            _CopySingle = False
            Me.Cursor = Cursors.WaitCursor
            Dim UserSaysSaveIt As Boolean = True
            If Not Verify(UserSaysSaveIt) Then Exit Try

            CopyAll = Save(UserSaysSaveIt)
        Catch ex As Exception
        End Try
        Me.Cursor = Cursors.Default
    End Function

    Private Sub CopySinglePosition_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbCopySinglePosition.Click, tsmCopySinglePosition.Click
        CopySinglePosition()
    End Sub

    Private Sub CopyAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbCopyAll.Click, tsmCopyAll.Click
        CopyAll()
    End Sub


    Private Sub tsbVerify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbVerify.Click, tsmVerify.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Starting with False makes Verify ask whether to copy; Save runs only after a Yes,
            ' and it is passed True so it does not verify a second time.
            Dim UserSaysSaveIt As Boolean = False
            If Verify(UserSaysSaveIt) Then
                If UserSaysSaveIt Then
                    Save(UserSaysSaveIt)
                End If
            End If
        Catch ex As Exception
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub qddFromYear_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles qddFromYear.SelectionChangeCommitted
        Try
            ' Keeps the committed four-character year and its last two characters; the
            ' SelectedItem text is used as it is.
            _SelectedFY4 = qddFromYear.SelectedItem.ToString
            _SelectedFY2 = Microsoft.VisualBasic.Right(_SelectedFY4, 2)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the dialog's picks, one row per pick, with the To year from the
    ''' dropdown and a blank new number for Save to fill.
    ''' </summary>
    Private Sub _frmDAPNList_SelectionMade(ByVal selections() As PositionData, ByVal FromYear As String) Handles _frmDAPNList.SelectionMade
        Dim ndx As Integer
        Try
            _selections = selections
            '--------------------------------------------------------
            With qgResults
                .Rows.Clear()
                If selections Is Nothing OrElse selections.Length = 0 Then
                    ' An empty or missing selection leaves the grid empty and the From box
                    ' unchanged.
                    Exit Sub
                Else
                    ' Adds all the rows in one call, then fills them by index; ndx starts at 0 and
                    ' follows the enumeration order.
                    .Rows.Add(selections.Length)
                    For Each ctl In selections
                        .SetCellValue(cFromPos, ndx, ctl.FromPositionNo)
                        .SetCellValue(cDesc, ndx, ctl.Description)
                        .SetCellValue(cFromYr, ndx, ctl.FromYear)
                        .SetCellValue(cNewYr, ndx, qddToYear.Text)
                        .SetCellValue(cNewpos, ndx, "")
                        ndx += 1
                        Application.DoEvents()
                    Next
                    If .Rows.Count > 0 Then
                        .GoToRow(0)
                    End If
                End If
            End With

            ' With a user-supplied number, or a single pick, the first pick goes in the From box
            ' and one copy is counted. With 3 picks under the odometer without override, the box
            ' shows "Multiple" and the count is 3.
            If Not _UseOdometer OrElse (_UseOdometer AndAlso _CanOverrideOdometer AndAlso _OverrideOdometer) OrElse selections.Length = 1 Then
                qtbFromPositionNo.Text = selections(0).FromPositionNo
                _CountToCopy = 1
            Else
                qtbFromPositionNo.Text = "Multiple"
                _CountToCopy = selections.Length
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Instaprint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbInstaprint.Click, tsmInstaprint.Click
        Try
            Instaprint()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' When no save folder is set, it falls back to the temp folder under the user data path; the
    ''' report text is built fresh on each call.
    ''' </summary>
    Private Sub Instaprint()
        Try
            If inpMain.FileSaveLocation Is Nothing OrElse inpMain.FileSaveLocation.Trim = "" Then inpMain.FileSaveLocation = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.TELTANORPathDataQCCUser & "\temp\"

            inpMain.ClearText()
            inpMain.AddLine(InspectDetailString, 0)
            inpMain.ShowInstaPrint(False)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Header first, then details; an exception returns whatever was already appended.
    ''' </summary>
    Private Function InspectDetailString() As String
        Dim sbqc As New Text.StringBuilder
        Try
            sbqc.Append(InstaprintHeaderString())
            Dim strGrid As String
            strGrid = InstaprintDetailString()
            sbqc.Append(strGrid)
        Catch ex As Exception
        End Try
        Return sbqc.ToString()
    End Function

    ''' <summary>
    ''' Builds the report heading on a 93-character line: district on the left, the title roughly
    ''' centred, and "TELTANOR/OASIS" flush right.
    ''' </summary>
    Private Function InstaprintHeaderString() As String
        Dim strHdr As String = ""
        Dim sbusr As New Text.StringBuilder
        Dim sbqcTitle As New Text.StringBuilder
        Dim MarginSize As Integer = 0
        Dim MarginString As String = ""
        Dim sText As String = MYTITLE
        Try
            sbqcTitle.Append("District: ")
            sbqcTitle.Append(TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo)
            ' Centres the title on 93 columns after the district prefix. For the 38-character
            ' title, CInt(27.5) rounds to even, giving 28; with a 3-character district the prefix
            ' is 13, so 15 spaces follow it. A negative margin makes PadRight throw, and the
            ' header comes back empty.
            MarginSize = CInt((93 - sText.Length) / 2) - (sbqcTitle.ToString.Length)
            MarginString = MarginString.PadRight(MarginSize, " "c)
            sbqcTitle.Append(MarginString)
            sbqcTitle.Append(sText)

            MarginSize = 0
            MarginString = ""

            ' Fills the rest of the 93 columns so that the 14-character label ends exactly at
            ' column 93; with the title ending at column 66, that is 13 spaces.
            MarginSize = 93 - sbqcTitle.ToString.Length - "TELTANOR/OASIS".Length
            MarginString = MarginString.PadRight(MarginSize, " "c)
            sbqcTitle.Append(MarginString)
            sbqcTitle.Append("TELTANOR/OASIS")

            MarginSize = 0
            MarginString = ""

            sbusr.AppendLine(sbqcTitle.ToString())
            sbusr.AppendLine()

            sbqcTitle = New Text.StringBuilder
            strHdr = ""
            ' With strHdr empty, 46.5 is converted to Integer, giving 46, so this yields a line of
            ' 46 spaces followed by blank lines.
            MarginSize = (93 / 2) - (strHdr.Length / 2)
            sbqcTitle.Append(Space(MarginSize))
            sbqcTitle.AppendLine(strHdr)
            sbusr.AppendLine(sbqcTitle.ToString())
            sbusr.AppendLine()
            sbqcTitle = New Text.StringBuilder
            sbqcTitle.Append("   FY: ")
            ' The FY line shows the user's year, not the From or To year chosen on the form.
            sbqcTitle.Append(TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear)
            sbusr.AppendLine(sbqcTitle.ToString())
            sbqcTitle = New Text.StringBuilder
            sbusr.AppendLine()
            sbusr.AppendLine(sbqcTitle.ToString())
            sbqcTitle = New Text.StringBuilder
            sbusr.AppendLine()
        Catch ex As Exception
            Return ""
        End Try
        Return sbusr.ToString()
    End Function

    ''' <summary>
    ''' Describes the odometer mode, the chosen years, the From and To boxes and every grid row,
    ''' using the values on screen when the report is printed.
    ''' </summary>
    Private Function InstaprintDetailString() As String
        Dim sb As New Text.StringBuilder
        Dim sbfinal As New Text.StringBuilder
        Dim MarginSize As Integer = 0
        Dim MarginString As String = ""
        Dim Value As String
        Dim formatString As String
        Try

            sbfinal.AppendLine()
            If _UseOdometer Then
                sb.Append("The Odometer is in use.  ")
                If _OverrideOdometer Then
                    sb.Append("The Odometer is being overidden by the user.")
                Else
                    Value = "1"
                    ' A copy count that is not numeric is reported as 1, matching the default that
                    ' GetData applies.
                    If IsNumeric(qtbCopyCount.Text) Then
                        Value = qtbCopyCount.Text
                    End If
                    sb.AppendLine()
                    Value = "Number of Copies to make: " & Value
                    sb.AppendLine(Value)
                End If
            Else
                sb.AppendLine()
                sb.Append("The Odometer is not in use.  ")
            End If
            sbfinal.AppendLine(sb.ToString)
            sb = New Text.StringBuilder
            sb.AppendLine()
            sb.Append("From Year: " & qddFromYear.Text & "    To Year: " & qddToYear.Text)
            sbfinal.AppendLine(sb.ToString)
            sb = New Text.StringBuilder
            sbfinal.AppendLine()
            Value = "From Position: " & qtbFromPositionNo.Text & "    To Position: " & qtbToPositionNo.Text
            sbfinal.AppendLine(Value)
            sb = New Text.StringBuilder
            sbfinal.AppendLine()
            Value = "Positions in grid:"
            sb.AppendLine(Value)
            sb.AppendLine()
            Value = "Position No. | Description                    | From Year | New Position No."
            sb.AppendLine(Value)
            Value = "------------ | ------------------------------ | --------- | ----------------"
            sb.AppendLine(Value)
            For i As Integer = 0 To qgResults.Rows.Count - 1
                ' Cells are read by fixed positions 0, 1, 2 and 4, not by the looked-up indexes,
                ' so the report headings assume the designer's column order. PadRight pads but
                ' never truncates, and an empty cell throws, which ends the table at that row.
                Value = qgResults.Rows(i).Cells(0).Value.ToString.PadRight(12) & " | "
                sb.Append(Value)
                Value = qgResults.Rows(i).Cells(1).Value.ToString.PadRight(30) & " | "
                sb.Append(Value)
                Value = qgResults.Rows(i).Cells(2).Value.ToString.PadRight(9) & " | "
                sb.Append(Value)
                Value = qgResults.Rows(i).Cells(4).Value.ToString()
                sb.Append(Value)
                sbfinal.AppendLine(sb.ToString)
                sb = New Text.StringBuilder
            Next
            sbfinal.AppendLine()
            sbfinal.AppendLine(sb.ToString)
            sb = New Text.StringBuilder


        Catch ex As Exception
        End Try

        Return sbfinal.ToString
    End Function

    ''' <summary>
    ''' Copies a grid into a DataTable bound to a ucPVInstaprint grid and adds a trailing blank row
    ''' drawn 3 high in black. It hosts that control as the single row of ccInstaPrintLines and
    ''' returns that container's ToString() text.
    ''' </summary>
    Private Function BuildInstaprintTable(ByVal qg As TELTANORSystem.GUI.Controls.TELTANORGridNET) As String
        Dim ucRRInstaprint As New ucPVInstaprint

        Dim grdRRInstaprintRows As System.Data.DataTable
        Dim RRInstaprintData As System.Data.DataTable
        Dim PositionRunStartInstantprintRowNdx As Integer = 0
        Dim PositionFontSize As Integer = 10

        Dim drRRInstaprint As DataRow
        Dim GridFont As New Font("Courier New", 8)
        Try

            RRInstaprintData = New DataTable

            ucRRInstaprint.grdPVInstaprint.ClearGrid()

            With ucRRInstaprint
                ' Replaces the table's schema with one String column per source column before any
                ' rows are copied, so the column indexes used below line up.
                BuildBindPVINSPTable(.grdPVInstaprint, qg, RRInstaprintData)

                'copy the column headings from the source grid
                For col As Integer = 0 To qg.ColumnCount - 1
                    ucRRInstaprint.grdPVInstaprint.Columns(col).Visible = qg.Columns(col).Visible
                    ucRRInstaprint.grdPVInstaprint.Columns(col).HeaderText = qg.Columns(col).HeaderText
                Next

                For i2 As Integer = 0 To qg.RowCount - 1

                    drRRInstaprint = RRInstaprintData.NewRow
                    Try

                        For i As Integer = 0 To qg.ColumnCount - 1
                            ' A failure in one cell stops the copy for that row only; the cells
                            ' not yet set keep the column default of "" and the row is still
                            ' added.
                            drRRInstaprint(i) = qg.Rows(i2).Cells(i).Value
                        Next

                    Catch ex As Exception
                    End Try
                    RRInstaprintData.Rows.Add(drRRInstaprint)
                Next


                'add one row after all posisions if needed
                drRRInstaprint = RRInstaprintData.NewRow
                RRInstaprintData.Rows.Add(drRRInstaprint)


                Dim rowHeights As New Dictionary(Of Integer, Integer)
                Dim rowcolors As New Dictionary(Of Integer, System.Drawing.Color)
                Dim rowfonts As New Dictionary(Of Integer, Font)
                Dim boldFont As Font = New Font("Courier New", 8, FontStyle.Bold)
                ' Both dictionaries are keyed by the last grid row index, so only that row gets
                ' the 3-high black style.
                rowHeights(.grdPVInstaprint.Rows.Count - 1) = 3

                rowcolors(.grdPVInstaprint.Rows.Count - 1) = Color.Black
                .SetRowHeights(rowHeights)
                .SetRowColors(rowcolors)
                .grdPVInstaprint.HeaderFont = GridFont

                .grdPVInstaprint.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


                .grdPVInstaprint.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .grdPVInstaprint.Columns(0).DefaultCellStyle.Font = GridFont

                .grdPVInstaprint.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .grdPVInstaprint.Columns(1).DefaultCellStyle.Font = GridFont
                .grdPVInstaprint.Columns(1).DefaultCellStyle.Format = "N"
                .grdPVInstaprint.Columns(1).Width = 100


                .grdPVInstaprint.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .grdPVInstaprint.Columns(2).DefaultCellStyle.Font = GridFont


                ' A fixed width of 10000, and a height that grows by 15 for each bound row, so all
                ' the rows fit.
                .Width = 10000
                .Height += (15 * (.grdPVInstaprint.Rows.Count))



                .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right


                'Add rows to the main control
                .BackColor = Color.FromArgb(221, 232, 232)
                ccInstaPrintLines.Clear()
                ccInstaPrintLines.AddRow(ucRRInstaprint)

            End With

            ccInstaPrintLines.BackColor = Color.FromArgb(184, 177, 163)
        Catch ex As Exception

        End Try
        Return ccInstaPrintLines.ToString()


    End Function
    ''' <summary>
    ''' Clears the data, the columns and the target grid, then defines one nullable String column
    ''' per source column. Each column is named after the source column, captioned with its header
    ''' and defaults to "". The grid is then bound as a read-only, full-row-select view.
    ''' </summary>
    Private Sub BuildBindPVINSPTable(ByRef gGrid As TELTANORSystem.GUI.Controls.TELTANORGridNET, ByRef qgSource As TELTANORSystem.GUI.Controls.TELTANORGridNET, ByRef dt As DataTable)
        Dim c As Integer = 0

        Try
            dt.Clear()
            dt.Columns.Clear()
            gGrid.ClearGrid()

            With dt

                For i As Integer = 0 To qgSource.Columns.Count - 1
                    Dim column = .Columns.Add(qgSource.Columns(i).Name, Type.GetType("System.String"))
                    column.Caption = qgSource.Columns(i).HeaderText
                    column.AllowDBNull = True
                    column.DefaultValue = ""
                Next
            End With

            gGrid.DataSource = dt
            gGrid.AllowAddNew = False
            gGrid.AllowUserToOrderColumns = True
            gGrid.AllowUserToResizeColumns = True
            gGrid.AllowUserToResizeRows = True
            gGrid.AllowUserToAddRows = False
            gGrid.AllowUserToDeleteRows = False
            gGrid.BackgroundColor = Me.BackColor
            gGrid.RowHeadersVisible = True
            gGrid.Editable = False
            gGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Sends the auto-number query and waits for the reply. The answer is passed back through
    ''' _UseOdometer, which ProcessAutoNumberReturn sets; the returned array is Nothing on every
    ''' path.
    ''' </summary>
    Private Function GetAutoPositionNumber() As String()
        Dim TaskInfo As TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo
        Dim CommandInfo As TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo
        Dim strKey As String
        Dim strInfo As String

        Dim mfData() As String = Nothing
        AutoPositionNumber = ""
        _UseOdometer = False
        '*** Register client callback with the server callback object
        With EntryPoint._SCB
            ' Turns caching off and clears earlier records so that the reply to this query is not
            ' answered from a cache.
            .Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
            .ResetRecords()
            .SuppressStatus = False
        End With

        '*** Build the information string for the key fields
        '*** This task only wants di, fy and mfid
        '*** and it discards anything else, even if it is in the string passed to the server
        Dim myKey As String = ""
        Try
            ' Builds a 9-character key: positions 1-3 hold the district zero-padded to 3,
            ' positions 4-7 the From year text, and positions 8-9 "DP". District 7 with year YYYY
            ' gives "007YYYYDP"; a shorter year text leaves spaces.
            myKey = myKey.PadRight(9, " "c)
            Mid(myKey, 1, 3) = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo.PadLeft(3, "0"c)
            Mid(myKey, 4, 4) = qddFromYear.Text
            Mid(myKey, 8, 2) = "DP"

        Catch ex As Exception

        End Try

        '*** Register server callback method and tell it what methods to call for what tasks
        DisplayStatus("Registering Callback Delegate..")
        ' Removing before adding keeps at most one registration, even when an earlier call left
        ' the handler attached.
        RemoveHandler EntryPoint._SCB.NotifyProcessCommand, New MySocketCallBack.NotifyProcessCommandEventHandler(AddressOf ProcessAutoNumberReturn)
        AddHandler EntryPoint._SCB.NotifyProcessCommand, New MySocketCallBack.NotifyProcessCommandEventHandler(AddressOf ProcessAutoNumberReturn)
        DisplayStatus("Sending query to server..")

        TaskInfo = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        CommandInfo = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(TaskInfo, "12", "29", "00", "N", myKey)
        _IsProcessing = True
        EntryPoint._MySocketProxy.SendCommand(TaskInfo, CommandInfo)
        DisplayStatus("Query sent waiting for server..")
        ' Keeps the UI responsive while waiting; the loop ends only when ProcessAutoNumberReturn
        ' clears _IsProcessing.
        Do While _IsProcessing
            Application.DoEvents()
        Loop

        ' Each RemoveHandler detaches one matching registration if one exists and does nothing
        ' otherwise, so repeating it cannot fail.
        RemoveHandler EntryPoint._SCB.NotifyProcessCommand, New MySocketCallBack.NotifyProcessCommandEventHandler(AddressOf ProcessAutoNumberReturn)
        RemoveHandler EntryPoint._SCB.NotifyProcessCommand, New MySocketCallBack.NotifyProcessCommandEventHandler(AddressOf ProcessAutoNumberReturn)
        RemoveHandler EntryPoint._SCB.NotifyProcessCommand, New MySocketCallBack.NotifyProcessCommandEventHandler(AddressOf ProcessAutoNumberReturn)
        RemoveHandler EntryPoint._SCB.NotifyProcessCommand, New MySocketCallBack.NotifyProcessCommandEventHandler(AddressOf ProcessAutoNumberReturn)
        RemoveHandler EntryPoint._SCB.NotifyProcessCommand, New MySocketCallBack.NotifyProcessCommandEventHandler(AddressOf ProcessAutoNumberReturn)
        RemoveHandler EntryPoint._SCB.NotifyProcessCommand, New MySocketCallBack.NotifyProcessCommandEventHandler(AddressOf ProcessAutoNumberReturn)
        RemoveHandler EntryPoint._SCB.NotifyProcessCommand, New MySocketCallBack.NotifyProcessCommandEventHandler(AddressOf ProcessAutoNumberReturn)
        RemoveHandler EntryPoint._SCB.NotifyProcessCommand, New MySocketCallBack.NotifyProcessCommandEventHandler(AddressOf ProcessAutoNumberReturn)

        Return mfData
    End Function

    ''' <summary>
    ''' Handles the socket callback for the auto-number query. It sets _UseOdometer and ends the
    ''' wait loop in GetAutoPositionNumber by clearing _IsProcessing.
    ''' </summary>
    Private Sub ProcessAutoNumberReturn(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Dim strKey As String
        Dim RunTitle As String
        Dim qg As TELTANORSystem.GUI.Controls.TELTANORGridNET

        strKey = "HRE" & "." & "HRMFMN2" & "." & "GENERAL" & "." & "12" & "." & "29"
        ' Replies for any other task, command or option are ignored and leave _IsProcessing
        ' untouched, so the wait goes on.
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strKey Then
            If MH.strCmd = "12" And MH.strOption = "29" Then
                With MH
                    Dim RECORD_LENGTH As Integer = .strRec_Size ' This will not be trimmed it is always HEX 8 bytes
                    Dim NUM_OF_RECORDS As Integer = .strNum_Recs ' This will not be trimmed it is always HEX 8 Bytes
                    ' "01" and "02" keep waiting, "03" turns the odometer on, "04" turns it off,
                    ' and any other status shows an error and stops waiting with _UseOdometer
                    ' still False.
                    Select Case .strStatus
                        Case "01"
                            '*** This is the info message that says the server is getting the data...
                            '*** You can clear the grid or combo boxes here bbut DO NOT DISPLAY ANYTHING
                            '*** When the data is ready a CBI1 will arrive that is unsolicited
                            _IsProcessing = True
                            Return
                        Case "02"
                            _IsProcessing = True
                            Return
                        Case "03"
                            '*** Data was found and auto position number generated as the current
                            '*** value from the Auto Number Table
                            _UseOdometer = True
                            DisplayStatus("")
                            _IsProcessing = False
                        Case "04"
                            '*** No auto numbering is in use
                            _UseOdometer = False
                            DisplayStatus("")
                            _IsProcessing = False
                        Case Else
                            '*** Unknown status
                            DisplayStatus("Unknown error ocurred..")
                            _IsProcessing = False
                            Return

                    End Select
                End With
            End If
        End If

    End Sub

    ''' <summary>
    ''' Turns on all three copy check boxes, reads the override right for the MFID, and runs the
    ''' blocking auto-number query. It then sets the odometer group, the To box and Copy All to
    ''' match the result.
    ''' </summary>
    Private Sub GetUsersec()
        Try
            qckAccounts.Checked = True
            qckDescription.Checked = True
            qckRequirements.Checked = True
            ' Matched against the four-character stored MFID; any other value leaves
            ' _CanOverrideOdometer at False.
            Select Case _MFID
                Case "DAP "
                    Dim myUsersec As New UserSecurityManager.USERSEC_PP0020
                    myUsersec.Initialize()
                    _CanOverrideOdometer = myUsersec.AllowAutoNumOverride

                Case "DAPN"
                    Dim myUsersec As New UserSecurityManager.USERSEC_PP0022
                    myUsersec.Initialize()
                    _CanOverrideOdometer = myUsersec.AllowAutoNumOverride
            End Select

            qckOverrideOdometer.Enabled = _CanOverrideOdometer
            ' Blocks until the server replies; the branch below reads _UseOdometer, which this
            ' call has just set.
            Dim strd() As String = GetAutoPositionNumber()

            If Not _UseOdometer Then
                grpOdometer.Visible = False
                ' When the check state changes, this fires qckOverrideOdometer_CheckStateChanged,
                ' whose no-odometer branch keeps override False and clears the To box for typing.
                qckOverrideOdometer.Checked = True
                qtbToPositionNo.Editable = True
            Else
                grpOdometer.Visible = True
                ' When the box is already unchecked, no event fires; the To box is locked and
                ' *AUTO* is set here directly.
                qckOverrideOdometer.Checked = False
                qtbToPositionNo.Editable = False
                qtbToPositionNo.Text = "*AUTO*"
            End If

            '! reset single selection flag
            _SingleSelect = Not _UseOdometer Or _OverrideOdometer
            ' The menu item and the toolbar button are hidden together whenever single selection
            ' applies.
            tsmCopyAll.Visible = Not _SingleSelect
            tsbCopyAll.Visible = Not _SingleSelect
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetUpStatusStrips()
        Try

            ' Status strips run in compact mode, and the mode panel shows Add, since this form
            ' only creates records.
            _SSManager = New TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager(Me, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.Compact, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.Add)
            _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.Compact, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.Add)

            _SSManager.DataAccessModePanel.Visible = True
            _SSManager.DataAccessModePanel.Text = ModeString(TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.Add)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetupIcons()
        Try
            ' Each toolbar button reuses its menu item's image, and its tooltip is the menu text
            ' followed by the shortcut in brackets.
            tsmExit.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap
            tsbExit.Image = tsmExit.Image
            tsbExit.ToolTipText = tsmExit.Text & " [" & tsmExit.ShortcutKeyDisplayString & "]"

            tsmCopyAll.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoSAVEALL24").ToBitmap
            tsbCopyAll.Image = tsmCopyAll.Image
            tsbCopyAll.ToolTipText = tsmCopyAll.Text & " [" & tsmCopyAll.ShortcutKeyDisplayString & "]"

            tsmCopySinglePosition.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoFLOPPY24").ToBitmap
            tsbCopySinglePosition.Image = tsmCopySinglePosition.Image
            tsbCopySinglePosition.ToolTipText = tsmCopySinglePosition.Text & " [" & tsmCopySinglePosition.ShortcutKeyDisplayString & "]"

            tsmClearForm.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
            tsbClearForm.Image = tsmClearForm.Image
            tsbClearForm.ToolTipText = tsmClearForm.Text & " [" & tsmClearForm.ShortcutKeyDisplayString & "]"

            tsmPrintScreen.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
            tsbPrintScreen.Image = tsmPrintScreen.Image
            tsbPrintScreen.ToolTipText = tsmPrintScreen.Text & " [" & tsmPrintScreen.ShortcutKeyDisplayString & "]"

            tsmGridOutput.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoTABLE24").ToBitmap
            tsbGridOutput.Image = tsmGridOutput.Image
            tsbGridOutput.ToolTipText = tsmGridOutput.Text & " [" & tsmGridOutput.ShortcutKeyDisplayString & "]"

            tsmInstaprint.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoWRITE24").ToBitmap
            tsbInstaprint.Image = tsmInstaprint.Image
            tsbInstaprint.ToolTipText = tsmInstaprint.Text & " [" & tsmInstaprint.ShortcutKeyDisplayString & "]"

            tsmVerify.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoAssignPO_24").ToBitmap
            tsbVerify.Image = tsmVerify.Image
            tsbVerify.ToolTipText = tsmVerify.Text & " [" & tsmVerify.ShortcutKeyDisplayString & "]"

            qbtnGetPosition.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoHEADING224").ToBitmap
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fills both year lists with the same 41 years, from the main form's fiscal year minus 20 to
    ''' that year plus 20. It selects the main form's year as From and the full form of the user's
    ''' year as To.
    ''' </summary>
    Private Sub LoadFY()

        Try
            qtbFY.Text = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear

            Dim x As String
            x = EntryPoint._mainForm.FiscalYear
            ' An upper bound of 40 gives indexes 0 to 40, which is exactly the 41 years the loop
            ' writes.
            Dim tmpFY(40) As String
            Dim counter As Integer = 0
            Const yearoffset As Long = 20
            ' A fiscal year that is not numeric throws here, before the lists are cleared, and the
            ' exception is swallowed.
            For i As Long = CType(EntryPoint._mainForm.FiscalYear, Long) - yearoffset To CType(EntryPoint._mainForm.FiscalYear, Long) + yearoffset
                tmpFY(counter) = i.ToString
                counter += 1
            Next
            _FY4 = x
            _FY2 = Microsoft.VisualBasic.Right(_FY4, 2)
            _SelectedFY2 = _FY2
            _SelectedFY4 = _FY4

            qddFromYear.Items.Clear()
            qddToYear.Items.Clear()
            For ndx As Integer = 0 To UBound(tmpFY)

                qddFromYear.AddItem(tmpFY(ndx))
                qddToYear.AddItem(tmpFY(ndx))
            Next
            SelectItemByString(qddFromYear, x, True, True, -1)
            SelectItemByString(qddToYear, (getFullYear(TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear)), True, True, -1)

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when the checks pass, and reports separately through UserSaysSaveIt whether
    ''' copying should go ahead; False means a check failed and a status message explains why.
    ''' </summary>
    Private Function Verify(Optional ByRef UserSaysSaveIt As Boolean = False) As Boolean
        Dim msg As String
        Dim ok As Boolean
        Try
            msg = "verifying ..."
            DisplayStatus(msg)
            ' The single path checks the text boxes and then adds the From position to the grid
            ' once; the grid path checks the rows already there.
            If _CopySingle OrElse _SingleSelect Then
                Dim desc As String = ""
                ok = VerifyCopySingle(desc)
                'If there are multiple instances of one position number from a year to copy
                'add one of each record to the grid so that you can verify that you are copying 
                'the correct one.
                'Only add one time.
                If ok Then
                    Dim p As String
                    p = qtbFromPositionNo.Text
                    ' GetGridRow compares exact text, which works because VerifyCopySingle has
                    ' already written the fixed-length number back into the box.
                    If GetGridRow(p) = -1 Then
                        Dim rowNumber As Integer = AddToGrid(p, desc, qddFromYear.Text, qddToYear.Text)
                        qgResults.GoToRow(rowNumber)
                        Application.DoEvents()
                    End If
                End If
            Else
                If Not _PreservePositionNumber Then
                    ok = VerifyGrid()
                Else
                    ok = VerifyGridPreserveNumbers()
                End If
            End If
            If Not ok Then Return False

            msg = "ok to copy"
            DisplayStatus(msg)
            ' A caller that has already decided to copy skips the prompt.
            If UserSaysSaveIt Then Return True
            UserSaysSaveIt = (MessageBox.Show("Verification was successful!" & vbCrLf & vbCrLf & _
                "Do you want to go ahead and start the copying?", _
                "Verify", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes)

        Catch ex As Exception
            ' An exception fails verification and leaves the last status message on screen.
            Return False
        End Try
        DisplayStatus("")
        Return True

    End Function

    ''' <summary>
    ''' Checks the From and To boxes against the server, writing both back in their fixed
    ''' 6-character form, and returns the source description through DescOut.
    ''' </summary>
    Private Function VerifyCopySingle(ByRef DescOut As String) As Boolean
        Dim FromPos As String = Trim$(qtbFromPositionNo.Text)
        Dim ToPos As String = Trim$(qtbToPositionNo.Text)
        Dim FromYr As String = qddFromYear.Text
        Dim ToYr As String = qddToYear.Text
        Dim FromYr2 As String = Mid$(FromYr, 3, 2)
        Dim ToYr2 As String = Mid$(ToYr, 3, 2)
        Dim descr As String = ""


        Dim descr2 As String = ""
        ' Blank text and text such as "Multiple" both fail here, since neither is numeric.
        If Not IsNumeric(FromPos) Then
            DisplayStatus("From position number must be entered")
            Return False
        End If

        FromPos = TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(FromPos, 6, "0"c, False)
        qtbFromPositionNo.Text = FromPos
        ' The From position must exist in the From year; checkTOyear False selects that year in
        ' PositionExists.
        If Not PositionExists(FromPos, False, descr) Then
            DisplayStatus("From position not found in " & FromYr)
            Return False
        End If

        DescOut = descr
        ' The To checks run only when the user supplies the number; in *AUTO* mode the server
        ' assigns it and the To box is not examined.
        If _UseOdometer AndAlso _OverrideOdometer OrElse Not _UseOdometer Then
            ' With Preserve on, a blank or non-numeric To takes the From number; when both years
            ' are the same, that number already exists, so the check below fails.
            If _PreservePositionNumber AndAlso Not IsNumeric(ToPos) Then
                ToPos = FromPos
            End If
            If Not IsNumeric(ToPos) Then
                DisplayStatus("To position number must be entered")
                Return False
            End If

            ToPos = TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(ToPos, 6, "0"c, False)
            qtbToPositionNo.Text = ToPos
            ' The target number must not exist yet in the To year; the message includes the
            ' description of the record that is already there.
            If PositionExists(ToPos, True, descr2) Then
                DisplayStatus("To position " & ToPos & " (" & Trim$(descr2) & ") " & "already exists in " & ToYr)
                Return False
            End If

            '! set number to 1 since we only do one
            qtbCopyCount.Text = "1"
        End If
        Return True

    End Function

    ''' <summary>
    ''' The grid path without Preserve only requires at least one row; the server checks the
    ''' individual positions during the copy.
    ''' </summary>
    Private Function VerifyGrid() As Boolean
        If qgResults.Rows.Count = 0 Then
            DisplayStatus("Nothing in the grid to copy")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' With Preserve on, each source number becomes its own target, so the years must differ and no
    ''' uncopied number may already exist in the To year.
    ''' </summary>
    Private Function VerifyGridPreserveNumbers() As Boolean
        If qgResults.Rows.Count = 0 Then
            DisplayStatus("Nothing in the grid to copy")
            Return False
        End If

        Dim FromYear As String = qddFromYear.Text
        Dim ToYr As String = qddToYear.Text

        Dim cnt As Integer
        Dim FromPos As String
        Dim descr2 As String = ""
        If FromYear = ToYr Then
            DisplayStatus("Cannot copy same Position number to the same year")
            Return False
        End If
        For Each row As DataGridViewRow In qgResults.Rows
            ' A row whose source cell is empty throws here; Verify catches this and fails
            ' verification.
            FromPos = row.Cells(cFromPos).Value.ToString()
            Dim FY As String = row.Cells(cFromYr).Value.ToString()
            ' Only rows whose new-number cell is set but not numeric still need copying; rows that
            ' already show a returned number, or hold Nothing, are skipped. Of 3 rows with one
            ' already copied, 2 are checked.
            If row.Cells(cNewpos).Value IsNot Nothing AndAlso Not IsNumeric(row.Cells(cNewpos).Value.ToString()) Then
                If PositionExists(FromPos, True, descr2) Then
                    DisplayStatus(FromPos & " (" & Trim$(descr2) & ") " & "already exists in year " & ToYr)
                    Return False
                End If
                cnt += 1
            End If
        Next

        ' A grid in which every row is already copied counts as having nothing to copy.
        If cnt = 0 Then
            DisplayStatus("Nothing in the grid to copy")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Runs the copy and updates the grid with the new numbers. It returns False on the first
    ''' failure; copies that completed before it are not undone.
    ''' </summary>
    Private Function Save(Optional ByVal UserSaysSaveIt As Boolean = False) As Boolean
        Dim params As GlobalServerCalls.CopyDistrictAuthorizedPositionParms()
        Dim param As GlobalServerCalls.CopyDistrictAuthorizedPositionParms
        Dim tmpStr As String = ""

        Dim resultArray() As String
        Dim result As GlobalServerCalls.CopyDistrictAuthorizedPositionResult

        Try
            ' Verifies first unless the caller has already confirmed, so a direct call cannot skip
            ' the checks.
            If Not UserSaysSaveIt AndAlso Not Verify(UserSaysSaveIt) Then Return False

            params = GetData()

            tmpStr = ""
            Application.DoEvents()

            'Must have a FROM position to do anything...
            If TELTANORSystem.TELTANORNetBase.CoreRoutines.BlankStringValue(params(0).PositionFrom) Then Return False

            For ndx As Integer = 0 To params.Length - 1
                param = params(ndx)
                ' Counts above 1 come only from the single path, since grid parameters always have
                ' a count of 1. The service is called once per copy and each returned number is
                ' collected.
                If param.CopyCount > 1 Then
                    ReDim Preserve resultArray(param.CopyCount - 1)
                    For ndxCopy As Integer = 0 To param.CopyCount - 1
                        result = GlobalServerCalls.CallForCopyDistrictAuthorizedPosition(EntryPoint._MySocketProxy, param)
                        If Not result.IsError Then
                            resultArray(ndxCopy) = result.ToPosition
                            DisplayStatus(param.PositionFrom & " copied to " & result.ToPosition)
                        Else
                            MessageBox.Show(result.ErrorMsg, "Copy Positions", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            DisplayStatus(Replace$(GlobalServerCalls._LastErrorInfo, vbCrLf, ""))
                            EntryPoint._mainForm.DisplayStatus(Replace$(GlobalServerCalls._LastErrorInfo, vbCrLf, ""))
                            ' The first failed copy stops the loop before UpdateGrid, so copies
                            ' made earlier in this batch do not appear in the grid.
                            Return False
                        End If
                    Next
                    UpdateGrid(param.PositionFrom, resultArray)
                Else
                    'New position must not exist...
                    If PositionExists(param.PositionTo, True, tmpStr) Then
                        DisplayStatus(param.PositionTo & " (" & Trim$(tmpStr) & ") " & "already exists")
                        Return False
                    End If

                    result = GlobalServerCalls.CallForCopyDistrictAuthorizedPosition(EntryPoint._MySocketProxy, param)
                    If Not result.IsError Then
                        '******* there will be new positions returned at the end
                        If result.ToPositions Is Nothing OrElse result.ToPositions.Length = 0 Then
                            DisplayStatus(param.PositionFrom & " copied to " & result.ToPosition)
                            ReDim result.ToPositions(0)
                            result.ToPositions(0) = result.ToPosition
                            UpdateGrid(param.PositionFrom, result.ToPositions)
                        Else
                            DisplayStatus(param.PositionFrom & " copied to " & result.ToPositions.Length.ToString & "new positions")
                            UpdateGrid(param.PositionFrom, result.ToPositions)
                        End If
                    Else
                        MessageBox.Show(result.ErrorMsg, "Copy Positions", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        DisplayStatus(Replace$(GlobalServerCalls._LastErrorInfo, vbCrLf, ""))
                        EntryPoint._mainForm.DisplayStatus(Replace$(GlobalServerCalls._LastErrorInfo, vbCrLf, ""))
                        Return False
                    End If
                End If
            Next

        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Builds one parameter set from the text boxes on the single path, or one per grid row
    ''' otherwise; it returns Nothing if building fails before the array is created.
    ''' </summary>
    Private Function GetData() As GlobalServerCalls.CopyDistrictAuthorizedPositionParms()
        Dim p() As GlobalServerCalls.CopyDistrictAuthorizedPositionParms = Nothing
        Try
            If _SingleSelect OrElse _CopySingle Then
                ReDim p(0)
                p(0) = New GlobalServerCalls.CopyDistrictAuthorizedPositionParms
                With p(0)
                    ' TryParse leaves 0 on failure, so "abc", "0" and "-2" all become 1, while "5"
                    ' stays 5.
                    Integer.TryParse(qtbCopyCount.Text, .CopyCount)
                    If .CopyCount <= 0 Then .CopyCount = 1
                    ' The checked state of each check box is turned into the server's flag form by
                    ' BooleanToHPYesNo.
                    .CopyAccountsFlag = BooleanToHPYesNo(qckAccounts.Checked)
                    .CopyDescriptionFlag = BooleanToHPYesNo(qckDescription.Checked)
                    .CopyRequirementsFlag = BooleanToHPYesNo(qckRequirements.Checked)
                    .Di = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo
                    .District = .Di
                    ' FY is always the user's year; the source and target years travel separately
                    ' in YearFrom and YearTo.
                    .FY = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear
                    .MFID = _MFID
                    .PositionFrom = qtbFromPositionNo.Text
                    ' The target is left blank for the server to fill under the odometer without
                    ' override, or when the To box is not numeric, as with "*AUTO*".
                    If _UseOdometer And Not _OverrideOdometer Then
                        .PositionTo = ""
                    ElseIf Not IsNumeric(qtbToPositionNo.Text) Then
                        .PositionTo = ""
                    Else
                        .PositionTo = qtbToPositionNo.Text
                    End If
                    .YearFrom = qddFromYear.Text
                    .YearTo = qddToYear.Text
                End With
            Else
                ' One parameter per grid row; an empty grid gives an empty array, which Save
                ' rejects.
                ReDim p(qgResults.Rows.Count - 1)
                For ndx As Integer = 0 To qgResults.Rows.Count - 1
                    p(ndx) = New GlobalServerCalls.CopyDistrictAuthorizedPositionParms
                    With p(ndx)
                        .CopyCount = 1 'NOTE - hypothesize that if we have a grid, then only do one copy of each position at a time
                        .CopyAccountsFlag = BooleanToHPYesNo(qckAccounts.Checked)
                        .CopyDescriptionFlag = BooleanToHPYesNo(qckDescription.Checked)
                        .CopyRequirementsFlag = BooleanToHPYesNo(qckRequirements.Checked)
                        .Di = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo
                        .District = .Di
                        .FY = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear
                        .MFID = _MFID
                        .PositionFrom = qgResults.GetCellValue(cFromPos, ndx).ToString()
                        ' Under the odometer without override the server picks the target.
                        ' Otherwise, with Preserve on, the target is the source number; with
                        ' Preserve off, PositionTo is not assigned here.
                        If _UseOdometer Then
                            If Not _OverrideOdometer Then
                                .PositionTo = ""
                            ElseIf _PreservePositionNumber Then
                                .PositionTo = .PositionFrom
                            End If

                        Else
                            If _PreservePositionNumber Then
                                .PositionTo = .PositionFrom
                            End If


                        End If

                        ' The source year comes from each row, so rows added from different years
                        ' keep their own year; every row goes to the single To year.
                        .YearFrom = qgResults.GetCellValue(cFromYr, ndx).ToString()
                        .YearTo = qddToYear.Text
                    End With
                Next
            End If

        Catch ex As Exception
        End Try
        Return p
    End Function

    ''' <summary>
    ''' Writes the returned numbers into the grid next to their source position. It fills the source
    ''' row if it has no number yet, and otherwise adds rows after that position's block.
    ''' </summary>
    Private Sub UpdateGrid(ByVal fromposition As String, ByVal topositions As String())
        Dim row As Integer
        Dim r As Integer

        Try
            ' Nothing is written when no numbers came back, or when the first one is not numeric.
            If topositions Is Nothing OrElse topositions.Length = 0 OrElse Not IsNumeric(topositions(0)) Then Return
            row = GetGridRow(fromposition)
            Dim rowscount As Integer
            ' rowNdx is the index just past the source's block of rows, or Rows.Count when the
            ' source is absent or its block runs to the end.
            Dim rowNdx As Integer = GetGridRowForNextPosition(fromposition, rowscount)
            Dim toCount As Integer
            Dim fromyr As String = qddFromYear.Text
            Dim toyr As String = qddToYear.Text
            Dim ndxTo As Integer
            Dim desc As String = ""
            toCount = topositions.Length
            With qgResults
                If row = -1 Then
                    PositionExists(fromposition, False, desc)
                Else
                    desc = .GetCellValue(cDesc, row).ToString()
                    fromyr = .GetCellValue(cFromYr, row).ToString()
                End If

                ' The source is not in the grid: toCount rows are appended and filled from rowNdx,
                ' which equals the old row count. An empty grid with 3 new numbers fills rows 0 to
                ' 2.
                If row = -1 Then
                    'We are adding more than 1 new position and the fromposition IS NOT in the grid.
                    ndxTo = 0
                    .AddRow(toCount)
                    r = rowNdx
                    PositionExists(fromposition, False, desc)
                    .SetCellValue(cFromPos, r, fromposition)
                    .SetCellValue(cDesc, r, desc)
                    .SetCellValue(cFromYr, r, fromyr)
                    .SetCellValue(cNewYr, r, toyr)
                    .SetCellValue(cNewpos, r, topositions(ndxTo))
                    .GoToRow(r)
                    Application.DoEvents()
                    ''This works for when the only thing in the grid is the position_from and position_to has multiple values.
                    For r = rowNdx + 1 To rowNdx + 1 + toCount - 2
                        ndxTo += 1
                        .SetCellValue(cFromPos, r, fromposition)
                        .SetCellValue(cDesc, r, desc)
                        .SetCellValue(cFromYr, r, fromyr)
                        .SetCellValue(cNewYr, r, toyr)
                        .SetCellValue(cNewpos, r, topositions(ndxTo))
                        .GoToRow(r)
                        Application.DoEvents()
                    Next r

                    'We are adding more than 1 new position and the fromposition IS in the last row of the grid.
                ElseIf rowNdx = qgResults.Rows.Count Then
                    ' When the source row still lacks a number, the first new number goes there
                    ' and the other toCount-1 go in appended rows. With the source as row 2 of 3
                    ' and 3 numbers, rows 2, 3 and 4 are filled.
                    If Not IsNumeric(Format$(.GetCellValue(cNewpos, row), "")) Then
                        'The row for the selected fromposition has not been populated with new position so insert the first new position here and add the other rows at the end.
                        ndxTo = 0
                        If toCount > 1 Then
                            .AddRow(toCount - 1)
                        End If
                        r = row
                        .SetCellValue(cNewpos, r, topositions(ndxTo))
                        .GoToRow(r)
                        Application.DoEvents()
                        For r = rowNdx To rowNdx + toCount - 2
                            ndxTo += 1
                            .SetCellValue(cFromPos, r, fromposition)
                            .SetCellValue(cDesc, r, desc)
                            .SetCellValue(cFromYr, r, fromyr)
                            .SetCellValue(cNewYr, r, toyr)
                            .SetCellValue(cNewpos, r, topositions(ndxTo))
                            .GoToRow(r)
                            Application.DoEvents()
                        Next r
                    Else
                        'We are adding more than 1 new position and the fromposition IS in the last row of the grid but
                        ' has already been populated with a new position so just add all the new positions at the end.
                        ndxTo = 0
                        .AddRow(toCount)
                        r = rowNdx
                        .SetCellValue(cFromPos, r, fromposition)
                        .SetCellValue(cDesc, r, desc)
                        .SetCellValue(cFromYr, r, fromyr)
                        .SetCellValue(cNewYr, r, toyr)
                        .SetCellValue(cNewpos, r, topositions(ndxTo))
                        .GoToRow(r)
                        Application.DoEvents()
                        ''This works for when the only thing in the grid is the position_from and position_to has multiple values.
                        For r = rowNdx + 1 To rowNdx + 1 + toCount - 2
                            ndxTo += 1
                            .SetCellValue(cFromPos, r, fromposition)
                            .SetCellValue(cDesc, r, desc)
                            .SetCellValue(cFromYr, r, fromyr)
                            .SetCellValue(cNewYr, r, toyr)
                            .SetCellValue(cNewpos, r, topositions(ndxTo))
                            .GoToRow(r)
                            Application.DoEvents()
                        Next r
                    End If
                Else

                    'We are adding more than 1 new position and the fromposition IS in the grid thus no need to PositionExists.
                    ndxTo = 0

                    ' When the source is in the middle and its row is still unfilled, the first
                    ' number fills that row and the rest are inserted at rowNdx, directly after
                    ' the source's block.
                    If .GetCellValue(cNewpos, row) Is Nothing OrElse _
                         Not IsNumeric(.GetCellValue(cNewpos, row).ToString()) Then
                        r = row
                        If toCount > 1 Then
                            .Rows.Insert(rowNdx, toCount - 1)
                        End If
                        .SetCellValue(cNewpos, r, topositions(ndxTo))
                        .GoToRow(r)
                        Application.DoEvents()
                        For r = rowNdx To rowNdx + toCount - 2
                            ndxTo += 1
                            .SetCellValue(cFromPos, r, fromposition)
                            .SetCellValue(cDesc, r, desc)
                            .SetCellValue(cFromYr, r, fromyr)
                            .SetCellValue(cNewYr, r, toyr)
                            .SetCellValue(cNewpos, r, topositions(ndxTo))
                            .GoToRow(r)
                            Application.DoEvents()
                        Next r

                    Else
                        Application.DoEvents()
                        ' The source row already has a number, so all toCount new rows are
                        ' inserted at rowNdx and filled; the loop bounds are computed once, from r
                        ' equal to rowNdx.
                        .Rows.Insert(rowNdx, toCount)
                        r = rowNdx
                        .SetCellValue(cFromPos, r, fromposition)
                        .SetCellValue(cDesc, r, desc)
                        .SetCellValue(cFromYr, r, fromyr)
                        .SetCellValue(cNewYr, r, toyr)
                        .SetCellValue(cNewpos, r, topositions(ndxTo))
                        .GoToRow(r)
                        Application.DoEvents()
                        For r = r + 1 To r + 1 + toCount - 2
                            ndxTo += 1
                            .SetCellValue(cFromPos, r, fromposition)
                            .SetCellValue(cDesc, r, desc)
                            .SetCellValue(cFromYr, r, fromyr)
                            .SetCellValue(cNewYr, r, toyr)
                            .SetCellValue(cNewpos, r, topositions(ndxTo))
                            .GoToRow(r)
                            Application.DoEvents()
                        Next r

                    End If
                End If


            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns the index of the first row whose source cell matches the text exactly, or -1. An
    ''' empty cell throws, which ends the search early with -1.
    ''' </summary>
    Private Function GetGridRow(ByVal fromposition As String) As Integer
        Dim row As Integer
        Try
            For row = 0 To qgResults.Rows.Count - 1
                If qgResults.GetCellValue(cFromPos, row).ToString = fromposition Then
                    Return row
                End If
            Next row
        Catch ex As Exception
        End Try
        Return -1
    End Function

    ''' <summary>
    ''' Finds the first row for the position, then returns the next row whose source cell is numeric
    ''' and different. Rows A, A, B give 2 for A, and 3 for B with posrows 1; no match gives
    ''' Rows.Count and posrows 0.
    ''' </summary>
    Private Function GetGridRowForNextPosition(ByVal fromposition As String, ByRef posrows As Integer) As Integer
        Dim row As Integer
        Dim r As Integer

        Try
            posrows = 0
            For row = 0 To qgResults.Rows.Count - 1
                If qgResults.GetCellValue(cFromPos, row).ToString = fromposition Then
                    For r = row + 1 To qgResults.Rows.Count - 1
                        ' Rows with a blank or non-numeric source cell count as part of the
                        ' current block rather than ending it.
                        If (IsNumeric(Format$(qgResults.GetCellValue(cFromPos, r), ""))) AndAlso qgResults.GetCellValue(cFromPos, r).ToString <> fromposition Then
                            Return r
                        End If
                    Next
                    ' Reached only when the block runs to the end: after the loop r equals
                    ' Rows.Count, so posrows is the number of rows from the match to the end.
                    posrows = r - row

                    Return r
                End If
            Next row
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Return qgResults.Rows.Count
    End Function

    ''' <summary>
    ''' Appends one row, fills all five columns, selects it and returns its index; it returns -1
    ''' only if adding the row fails.
    ''' </summary>
    Private Function AddToGrid(ByVal position As String, ByVal desc As String, ByVal fromyr As String, ByVal toyr As String, Optional ByVal newPosition As String = "") As Integer
        Dim row As Integer = -1
        Try
            With qgResults
                .AddRow()
                row = .Rows.Count - 1
                .SetCellValue(cFromPos, row, position)
                .SetCellValue(cDesc, row, desc)
                .SetCellValue(cFromYr, row, fromyr)
                .SetCellValue(cNewYr, row, toyr)
                .SetCellValue(cNewpos, row, newPosition)
                .GoToRow(row)
                Application.DoEvents()
            End With
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Return row
    End Function

    ''' <summary>
    ''' Asks the server for the master file record of one position in the From or To year, and
    ''' returns True with its 30-character description when a detail record matches.
    ''' </summary>
    Private Function PositionExists(ByVal position As String, ByVal checkTOyear As Boolean, ByRef descOut As String) As Boolean
        Dim year3 As String
        Dim data() As String
        Dim recs As Integer

        Try
            '---------------------------------------------------
            'find out if the position already exists in the chosen year...
            If Not IsNumeric(position) Then Return False

            If checkTOyear Then
                ' Characters 3 and 4 of the four-digit year, that is its last two digits, are what
                ' the server query takes.
                year3 = Mid$(qddToYear.Text, 3, 2)
            Else
                year3 = Mid$(qddFromYear.Text, 3, 2)
            End If

            ' The same number is passed as both the lower and the upper bound of the range, so
            ' only that position is requested.
            data = GlobalServerCalls.CallForMasterFileData(_MFID, TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo, year3,
                                               "", "", position, position, False)
            ' An empty reply shows a message about the From position, even when the To year is
            ' being checked, and is reported as not existing.
            If data Is Nothing OrElse data.Length = 0 OrElse data(0) Is Nothing Then
                DisplayStatus("There was a problem validating the existence " & _
                    "of the From Position Number.  Please try again.")
                Return False
            End If

            recs = data.Length - 1


            For i As Integer = 0 To recs
                'Look for the detail record of the exact position the user entered.
                If Mid$(data(i), 1, 1) = "D" Then
                    If Mid$(data(i), 6, 6) = position Then
                        'DISTRICT_AUTHORIZED_POSITION record type DETAIL 
                        descOut = Mid$(data(i), 12, 30)

                        Return True
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
        Return False
    End Function

    Private Sub EnableControls()
        If _UseOdometer AndAlso _OverrideOdometer Then
            If _PreservePositionNumber Then
            End If
        End If
    End Sub

    ''' <summary>
    ''' Public so that other code can post messages here; it does nothing until the status strips
    ''' exist.
    ''' </summary>
    Public Sub DisplayStatus(ByVal pstrMessage As String)
        Try
            If _SSManager Is Nothing Then Return

            _SSManager.setStatusMessage(pstrMessage)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' When focus leaves the From box, a non-numeric entry is cleared. A numeric one is written
    ''' back in its fixed 6-character form and, if it exists in the From year and is not in the grid
    ''' yet, added as a row.
    ''' </summary>
    Private Sub qtbFromPositionNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles qtbFromPositionNo.Validating
        Try
            Dim desc As String
            With qtbFromPositionNo
                Dim data As String = .Text
                If Not IsNumeric(data) Then
                    ' This also clears "Multiple" when the user leaves the box after a multiple
                    ' pick from the list.
                    .Text = ""
                    Return
                End If

                data = TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(data, 6, "0"c, False)
                .Text = data
                Dim row As Integer
                desc = ""
                If PositionExists(data, False, desc) Then
                    row = GetGridRow(data)
                    If row = -1 Then
                        'add a row
                        Dim rowNumber As Integer = AddToGrid(data, desc, qddFromYear.Text, qddToYear.Text)
                        qgResults.GoToRow(rowNumber)
                    End If
                End If
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub qtb_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qtbFromPositionNo.Enter, qtbToPositionNo.Enter, qtbCopyCount.Enter, qddFromYear.Enter
        Try
            ' Selects all text on entry to either a custom text box or the From year combo box;
            ' other control types are ignored.
            Dim ctl0 As TELTANORSystem.GUI.Controls.TELTANORTextBox = TryCast(sender, TELTANORSystem.GUI.Controls.TELTANORTextBox)
            If ctl0 IsNot Nothing Then
                ctl0.SelectAll()
            Else
                Dim ctl1 As TELTANORSystem.GUI.Controls.TELTANORComboBox = TryCast(sender, TELTANORSystem.GUI.Controls.TELTANORComboBox)
                If ctl1 IsNot Nothing Then
                    ctl1.SelectAll()
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub qtbToPositionNo_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles qtbToPositionNo.Validating
        ' Checks the typed target only when the user supplies target numbers; it warns if the
        ' number exists but never cancels, so focus can still leave the box.
        If _UseOdometer AndAlso _OverrideOdometer OrElse Not _UseOdometer Then
            Dim newPos As String = qtbToPositionNo.Text
            If IsNumeric(newPos) Then
                newPos = TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(newPos, 6, "0"c, False)
                qtbToPositionNo.Text = newPos
            End If
            Dim descOut As String = ""
            ' Non-numeric text skips the fill above, and PositionExists returns False for it, so
            ' no warning appears.
            If PositionExists(newPos, True, descOut) Then
                DisplayStatus(newPos & " (" & Trim$(descOut) & ") already exists")
            End If
        End If
    End Sub

    Private Sub qckPreservePositionNumber_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles qckPreservePositionNumber.CheckedChanged
        ' The flag is read when each handler or copy runs, so changing the box affects the next
        ' copy and the next double-click, not rows already filled.
        _PreservePositionNumber = qckPreservePositionNumber.Checked
    End Sub
End Class
