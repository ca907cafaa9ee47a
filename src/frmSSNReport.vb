' The form collects a fiscal year, a schedule and a two-digit model, packs them into a
' fixed-layout search string, and submits a report request through SendReport, then shows the
' server's outcome. On Load, the sort choices are filled. LoadFY fills the year list from the main
' form and calls the year handler directly, and that handler queries master-file rows through
' GetSSByYear and passes them to LoadSiblings to fill the schedule list. Picking a schedule copies
' two of its characters into the model box. Toolbar buttons and menu items all route through
' RespondToToolBar. The window position is restored from settings on Load, kept inside the working
' area, and saved again on close.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations

Partial Friend Class frmSSNReport
    Inherits System.Windows.Forms.Form

#Region " Constants and Variables   "


    'Cool Toolbar Tellers
    Private Const COOL_PROCESS As Short = 0
    ''' <summary>
    ''' Action codes passed to RespondToToolBar; toolbar buttons are matched by Name, not by
    ''' position, before being turned into these codes.
    ''' </summary>
    Private Const COOL_CANCEL As Short = 1

    Private _MFID As String
    Private _MasterFileName As String
    Private _FY2 As String
    Private _FY4 As String
    ''' <summary>
    ''' When set, the selected item's tag from qddSortOption is sent as the sort argument; otherwise
    ''' an empty sort is sent.
    ''' </summary>
    Private _UseSortOption As Boolean
    ''' <summary>
    ''' Set only by the FY4 setter, so the two-digit year leads the search string only when a caller
    ''' supplied FY4.
    ''' </summary>
    Private _UseFY As Boolean
    Private _UseCustomOption1 As Boolean
    Private _UseCustomOption2 As Boolean
    Private _LinkCustom1to2 As Boolean
    Private _KeyStart1to2 As Integer
    Private _KeyLen1to2 As Integer
    Private _SSManager As TELTANORStatusStripManager
#End Region

#Region " Communication Methods "

    ''' <summary>
    ''' The null-conditional call lets this run before Load has created the status strip manager, in
    ''' which case the message is dropped.
    ''' </summary>
    Public Sub DisplayStatus(ByVal msg As String)
        _SSManager?.setStatusMessage(msg)
    End Sub
    Private Sub SetUpStatusStrips()
        'Super Classed Status Strip-Font is Microsoft Sans Serif,7pt
        _SSManager = New TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORStatusStripMode.UseFullStyle, DATA_FORM_MODE.BROWSE_MODE)
        _SSManager.DataAccessModePanel.Visible = False
    End Sub
    Public Property MFID As String
        Get
            Return _MFID
        End Get
        Set(ByVal value As String)
            _MFID = value
        End Set
    End Property
    Public Property MasterFileName As String
        Get
            Return _MasterFileName
        End Get
        Set(ByVal value As String)
            _MasterFileName = value
        End Set
    End Property

    ''' <summary>
    ''' LoadFY runs when the list is still empty and asks for schedules for the selected year, so
    ''' MFID must be set before this property. Setting this before Load also makes Load skip LoadFY.
    ''' Picking an item in code does not raise SelectionChangeCommitted, so the schedule list is
    ''' reloaded here when that picks another year than the one loaded.
    ''' </summary>
    Public WriteOnly Property FY4 As String
        Set(value As String)
            ' Because this flag is raised here and nowhere else, a form shown without setting FY4
            ' submits a search string two characters shorter.
            _UseFY = True
            _FY4 = value
            If qddSSYear.Items.Count = 0 Then
                LoadFY()
            End If
            'Set it
            Dim loadedYear As String = qddSSYear.Text
            SelectItemByString(qddSSYear, value, True, True, -1)
            If qddSSYear.Text <> loadedYear Then GetSSByYear(Strings.Right(qddSSYear.Text, 2))
        End Set
    End Property
    Public Property UseSortOption As Boolean
        Get
            Return _UseSortOption
        End Get
        Set(ByVal value As Boolean)
            _UseSortOption = value
            ' The label and dropdown are hidden together, so the sort choice is neither visible
            ' nor sent when the flag is off.
            qlSortOption.Visible = value
            qddSortOption.Visible = value
        End Set
    End Property

#End Region
    Private Sub frmSSNReport_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Activated
        ' The caption is rebuilt on every activation, so a MasterFileName changed after the form
        ' is shown appears the next time it gains focus.
        SetupFormCaption(Me, "Report for " & Trim(_MasterFileName), "", "")
    End Sub

    Private Sub frmSSNReport_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        'set up status strip
        SetUpStatusStrips()
        'assign icons
        LoadIcons()

        ' The blank first item sits at index 0, and "Code" at index 1 is preselected; the tags "1"
        ' and "2" are what Submit sends as the sort option.
        With qddSortOption
            .Clear()
            .AddItem(New TELTANORListItem(" ", " "))
            .AddItem(New TELTANORListItem("Code", "1"))
            .AddItem(New TELTANORListItem("Name", "2"))
            .SelectedIndex = 1
        End With

        'populate list box for Year
        If qddSSYear.Items.Count = 0 Then LoadFY()

        'restore the last known position, kept within the working area
        Dim intTop As Integer = CInt(QSSXDSProxy.SettingValue("GENERAL", "frmSSNReport.TOP", "0"))
        Dim intLeft As Integer = CInt(QSSXDSProxy.SettingValue("GENERAL", "frmSSNReport.LEFT", "0"))
        Dim intMaxTop As Integer = Screen.GetWorkingArea(New Point(0, 0)).Bottom - Me.Height
        Dim intMaxLeft As Integer = Screen.GetWorkingArea(New Point(0, 0)).Right - Me.Width
        Dim intMinTop As Integer = Screen.GetWorkingArea(New Point(0, 0)).Top
        Dim intMinLeft As Integer = Screen.GetWorkingArea(New Point(0, 0)).Left
        ' Clamping example: a saved top of 5000 with a working-area bottom of 1040 and a form
        ' height of 400 gives a maximum of 640, so the form opens at top 640.
        If intTop < intMinTop Then
            intTop = intMinTop
        ElseIf intTop > intMaxTop Then
            intTop = intMaxTop
        End If
        If intLeft < intMinLeft Then
            intLeft = intMinLeft
        ElseIf intLeft > intMaxLeft Then
            intLeft = intMaxLeft
        End If
        Me.Left = intLeft
        Me.Top = intTop
    End Sub
    Private Sub LoadIcons()
        'Load up the Cool Icon toolbar
        Icon = GetTELTANORIcon("icoWRITE24")
        ' These image keys must match the ImageKey and Name values set below, and
        ' Toolbar1_ButtonClick relies on those Names to pick the action.
        With imgMain.Images
            .Add("process", GetTELTANORIcon("icoEXECUTE24").ToBitmap)
            .Add("cancel", GetTELTANORIcon("icoCANCEL24").ToBitmap)
        End With
        Toolbar1.ImageList = imgMain
        With Toolbar1.Items
            Dim tbButton As ToolStripButton
            tbButton = CType(.Add(""), ToolStripButton)
            tbButton.DisplayStyle = ToolStripItemDisplayStyle.Image
            tbButton.Name = "process"
            tbButton.ImageKey = "process"
            tbButton.ToolTipText = "Submit [Ctrl+S]"
            .Add(tbButton)
            tbButton = CType(.Add(""), ToolStripButton)
            tbButton.DisplayStyle = ToolStripItemDisplayStyle.Image
            tbButton.Name = "cancel"
            tbButton.ImageKey = "cancel"
            tbButton.ToolTipText = "Cancel/Close [F12]"
            .Add(tbButton)
        End With
    End Sub

    Private Sub frmSSNReport_FormClosed(ByVal eventSender As Object, ByVal eventArgs As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Only a Normal window's coordinates are stored, so the position of a minimized or
        ' maximized form never replaces the last good one.
        If Me.WindowState = System.Windows.Forms.FormWindowState.Normal Then 'save current position in the registry
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "frmSSNReport.TOP", CStr(Me.Top), "Simple Form - Top", True)
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "frmSSNReport.LEFT", CStr(Me.Left), "Simple Form - left", False)
            QSSXDSProxy.UpdateSettings()
        End If

    End Sub

    Public Sub mnuOptionsCancel_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuOptionsCancel.Click
        RespondToToolBar(COOL_CANCEL)
    End Sub

    Public Sub mnuOptionsSendReport_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuOptionsSendReport.Click
        RespondToToolBar(COOL_PROCESS)
    End Sub

    ''' <summary>
    ''' The clicked item is identified by the Name given in LoadIcons; clicks on any other item do
    ''' nothing.
    ''' </summary>
    Private Sub Toolbar1_ButtonClick(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles Toolbar1.ItemClicked
        Dim Button As ToolStripItem = eventArgs.ClickedItem
        If Button.Name = "process" Then
            RespondToToolBar(COOL_PROCESS)
        ElseIf Button.Name = "cancel" Then
            RespondToToolBar(COOL_CANCEL)
        End If
    End Sub
    Private Sub RespondToToolBar(ByVal pintIndex As Short)
        Dim strReply As String = ""
        Select Case pintIndex
            Case COOL_PROCESS  '0   'Submit
                ' The server-response flag is cleared before sending, so the DidServerRespond
                ' check after the Try reflects this request only.
                _MySocketProxy.ResetServerRespondFlag(False)
                'NOTE we no longer check to see if there is a model identical to this because the server will notice this
                Try

                    ' The search string is built from fixed-width pieces: two year digits (only
                    ' when _UseFY), two schedule characters and two model characters. For example,
                    ' year "2024", schedule "05 : Main" and model "7" produce "24" & "05" & the
                    ' formatted model.
                    Dim SearchForData As String = ""
                    'FISCAL YEAR
                    If _UseFY Then SearchForData &= Strings.Right(qddSSYear.Text, 2)

                    'OID & REQUEST DATA
                    If qddSiblings.SelectedItem IsNot Nothing Then
                        Dim QLI As TELTANORListItem = CType(qddSiblings.SelectedItem, TELTANORListItem)
                        ' The blank first item counts as no choice. The default is two spaces (all
                        ' schedules) unless _MFID is exactly "SS" followed by two spaces, which
                        ' uses "00".
                        If (QLI Is Nothing) OrElse (BlankStringValue(QLI.ToString)) Then
                            If _MFID <> "SS  " Then
                                SearchForData &= "  " 'Default for All
                            Else
                                SearchForData &= "00" 'Default for Total SS
                            End If
                        Else
                            'Copy Forward OData Value
                            SearchForData &= Strings.Left(QLI.ToString(), 2)
                        End If
                    Else
                        'Accept Default Value
                        If _MFID = "SS  " Then
                            SearchForData &= "00" 'Default for Total SS
                        Else
                            SearchForData &= "  "
                        End If
                    End If

                    'Model
                    SearchForData &= FormatMODEL(qtbMODEL.Text)


                    If _UseSortOption Then
                        ' The tag of the selected sort item is sent; if the blank item at index 0
                        ' is chosen, its tag " " is sent.
                        strReply = SendReport(_MFID, qtbReportTitle.Text, CStr(qddSortOption.ListItemTag(qddSortOption.SelectedIndex)), SearchForData)
                    Else
                        strReply = SendReport(_MFID, qtbReportTitle.Text.Trim(), "", SearchForData)
                    End If
                Catch ex As Exception
                    DisplayStatus(ex.Message)
                    System.Windows.Forms.MessageBox.Show(ex.Message, "Report Failed", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                    Exit Sub
                End Try
                ' An exception while building or sending is shown to the user and ends the submit.
                If Not _mainForm.DidServerRespond() Then
                    DisplayStatus("Server did not respond")
                Else
                    ' Reply "03" means created and "04" means failed. NUL characters are stripped
                    ' from the server's info text before display, and any other reply changes
                    ' nothing on screen.
                    If strReply = "03" Then
                        DisplayStatus("Report created: " & Replace(_LastSuccessInfo, Chr(0), "").Trim)
                        System.Windows.Forms.MessageBox.Show("Report created: " & Replace(_LastSuccessInfo, Chr(0), "").Trim, "Report Created", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                    ElseIf strReply = "04" Then
                        DisplayStatus(Replace(_LastErrorInfo, Chr(0), "").Trim)
                        System.Windows.Forms.MessageBox.Show(Replace(_LastErrorInfo, Chr(0), "").Trim, "Report Failed", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                    End If
                End If
            Case COOL_CANCEL  '1 'Cancel
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Numeric input is trimmed and handed to GetFixedLengthString with width 2 and fill '0'.
    ''' Nothing, blank or non-numeric input becomes two spaces, so the model slot never carries
    ''' letters.
    ''' </summary>
    Private Function FormatMODEL(ByVal MODEL As String) As String
        If MODEL IsNot Nothing AndAlso IsNumeric(MODEL) Then
            FormatMODEL = GetFixedLengthString(MODEL.Trim, 2, "0"c, False)
        Else
            FormatMODEL = "  " 'SORRY, can be empty MODEL just consider blank space
        End If
    End Function

    Private Sub qtbMODEL_Validating(sender As Object, e As CancelEventArgs) Handles qtbMODEL.Validating
        ' Rewriting the text on leaving the box makes the displayed model match what Submit will
        ' append.
        qtbMODEL.Text = FormatMODEL(qtbMODEL.Text)
    End Sub

    Private Sub qtbMODEL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles qtbMODEL.KeyDown
        'Cancels any non-numeric keystrokes=========
        If (e.Alt Or e.Control) = False Then
            ' Allowed keys are digits from either the keypad or the main row, Backspace, Delete,
            ' the four arrow keys and Space; every other key has its keypress suppressed.
            If Not (e.KeyCode = Keys.NumPad0 Or e.KeyCode = Keys.NumPad1 Or e.KeyCode = Keys.NumPad2 Or e.KeyCode = Keys.NumPad3 Or e.KeyCode = Keys.NumPad4 Or e.KeyCode = Keys.NumPad5 Or e.KeyCode = Keys.NumPad6 Or e.KeyCode = Keys.NumPad7 Or e.KeyCode = Keys.NumPad8 Or e.KeyCode = Keys.NumPad9) Then
                If Not (e.KeyCode = Keys.D0 Or e.KeyCode = Keys.D1 Or e.KeyCode = Keys.D2 Or e.KeyCode = Keys.D3 Or e.KeyCode = Keys.D4 Or e.KeyCode = Keys.D5 Or e.KeyCode = Keys.D6 Or e.KeyCode = Keys.D7 Or e.KeyCode = Keys.D8 Or e.KeyCode = Keys.D9) Then
                    'THIS is for the numeric keys that are above the characters on the main portion of the keyboard
                    If Not (e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete) Then
                        If Not (e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right) Then
                            If Not (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up) Then
                                If Not e.KeyCode = Keys.Space Then
                                    e.SuppressKeyPress = True
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub qddSSYear_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles qddSSYear.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        ' The last two characters of the year text are used, e.g. "2024" gives "24". LoadFY calls
        ' this handler with Nothing arguments, so it must not use sender or e.
        Dim CurrentFY As String = Strings.Right(qddSSYear.SelectedItem.ToString, 2)
        GetSSByYear(CurrentFY)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rows are tagged by their first character. "K" and "C" header rows come before the "D" data
    ''' rows. A "C" row holds a zero-based start at characters 4–6, a width at 7–8 and a field name
    ''' from character 10. For example, "012" then "30" then "NAME" gives NameStart 13 and NameSize
    ''' 30.
    ''' </summary>
    Private Sub GetSSByYear(ByVal Year2 As String)
        'This procedure populates the Schedules dropdown for the given year

        Dim RowsOfData As String()
        Dim TotalRows As Integer

        ' The schedule query depends on _MFID, which is why MFID must be assigned before the year
        ' list is loaded.
        RowsOfData = CallForMasterFileData(_MFID, TELTANORClass.UserDiNo, Year2, "", "", "", "", True)
        TotalRows = RowsOfData.Length

        Dim CodeStart As Integer
        Dim CodeSize As Integer
        Dim NameStart As Integer
        Dim NameSize As Integer
        Dim CurrentNode As Integer

        ' TotalRows ends up as the row count minus the K and C rows seen before the first D row,
        ' which is the number of data rows when all headers come first.
        For CurrentNode = 0 To RowsOfData.Length - 1
            If Strings.Left(RowsOfData(CurrentNode), 1) = "D" Then
                'We reached the first data row. Everything else is data
                Exit For
            ElseIf Strings.Left(RowsOfData(CurrentNode), 1) = "K" Then
                TotalRows -= 1
                'Key Info ignored
            ElseIf Strings.Left(RowsOfData(CurrentNode), 1) = "C" Then
                TotalRows -= 1
                If Mid(RowsOfData(CurrentNode), 10, 2).ToUpper = "FY" Then
                    'We will ignore these items. The first field (4,3) is for code
                    Dim CodeLength As Integer = CInt(Mid(RowsOfData(CurrentNode), 4, 3)) + 1
                    Dim CodeOccurrences As Integer = CInt(Mid(RowsOfData(CurrentNode), 7, 2))
                    'Code is not used here. We default to FY for it
                ElseIf Mid(RowsOfData(CurrentNode), 10, 4).ToUpper = "CODE" Then
                    'The first call is for MODEL
                    CodeStart = CInt(Mid(RowsOfData(CurrentNode), 4, 3)) + 1
                    CodeSize = CInt(Mid(RowsOfData(CurrentNode), 7, 2))
                ElseIf Mid(RowsOfData(CurrentNode), 10, 4).ToUpper = "NAME" Then
                    'This is for description
                    NameStart = CInt(Mid(RowsOfData(CurrentNode), 4, 3)) + 1
                    NameSize = CInt(Mid(RowsOfData(CurrentNode), 7, 2))
                End If
            End If
        Next
        'At this point the rest of the data are the requested values
        Dim FinalData(TotalRows - 1) As String
        'Start from CurrentNode and process them
        Dim FinalDataNode As Integer = 0
        Dim OneCode As String
        Dim OneName As String
        ' The data loop begins just past the headers. For example, 10 rows with 3 header rows give
        ' TotalRows 7, so cnt runs from 3 to 9.
        For cnt As Integer = (RowsOfData.Length - TotalRows) To RowsOfData.Length - 1
            If Strings.Left(RowsOfData(cnt), 1) = "D" Then
                ' Code and name are cut from each data row at the offsets read from the C rows. If
                ' a CODE or NAME header is absent, its start and size stay 0.
                OneCode = Mid(RowsOfData(cnt), CodeStart, CodeSize).Trim
                OneName = Mid(RowsOfData(cnt), NameStart, NameSize).Trim
                'Add it to the final list
                FinalData(FinalDataNode) = OneCode & " : " & OneName
                FinalDataNode += 1
            End If
        Next
        'Populate the Schedules dropdown
        LoadSiblings(FinalData, True)
    End Sub

    ''' <summary>
    ''' With pblnReload, the list is cleared and a blank first item is added, which Submit treats as
    ''' the default. The label count subtracts one for that item on every call.
    ''' </summary>
    Public Sub LoadSiblings(ByRef Sibs() As String, Optional ByVal pblnReload As Boolean = False)
        Dim StillInit As String
        Dim RowSize As Integer
        Dim LI As TELTANORListItem
        With qddSiblings
            If pblnReload Then
                .Clear()
                LI = New TELTANORListItem(" ", " ")
                .Items.Add(LI)
            End If
            For intcount As Integer = 0 To UBound(Sibs)
                ' A 60-character entry is read as a 30-character code followed by a name, shown as
                ' "code : name" and tagged with the code. Any other entry is shown as given and
                ' tagged with its first five characters.
                If Sibs(intcount).Length = 60 Then
                    LI = New TELTANORListItem(Trim(Mid(Sibs(intcount), 1, 30)) & " : " & Trim(Mid(Sibs(intcount), 31)), Trim(Mid(Sibs(intcount), 1, 30)))
                Else
                    LI = New TELTANORListItem(Sibs(intcount), Mid(Sibs(intcount), 1, 5))
                End If
                .Items.Add(LI)
            Next
            'Now adjust sizes
            RowSize = GetLongestItem(qddSiblings)
            ' The dropdown only ever widens, to the longest item plus 20 pixels, so it keeps its
            ' designed width when items are short.
            If RowSize + 20 > qddSiblings.Width Then qddSiblings.Width = RowSize + 20
            StillInit = "s"
            ' Two items means the blank item plus one schedule, so the label reads "1 Schedule";
            ' any other count takes the plural.
            If (.Items.Count = 2) Then StillInit = ""
            qlSiblings.Text = (.Items.Count - 1).ToString & " Schedule" & StillInit
        End With
    End Sub
    Private Sub qddSiblings_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles qddSiblings.SelectionChangeCommitted
        If qddSiblings.SelectedItem Is Nothing Then
            qtbMODEL.Text = "  "
            Exit Sub
        End If
        ' Characters 4 and 5 of the displayed text become the model. The blank item " " is shorter
        ' than 4 characters, so Mid returns "", which FormatMODEL later turns into two spaces.
        qtbMODEL.Text = Mid(qddSiblings.SelectedItem.ToString, 4, 2)   '(-1) +1, +1 to skip the SSN portion of the dd value
    End Sub

    Private Sub LoadFY()
        'which fiscal year is selected?
        Dim strFY4s() As String
        Dim strFYSelected As String

        ' The year list and the selected year come from the main form, and _FY4 and _FY2 are
        ' overwritten with that selected year.
        strFY4s = _mainForm.FiscalYears
        strFYSelected = _mainForm.FiscalYear
        _FY4 = strFYSelected
        _FY2 = Strings.Right(_FY4, 2)

        'set it to the same FY as is on the parent form
        qddSSYear.Items.Clear()

        Dim i As Integer
        For i = 0 To UBound(strFY4s)
            qddSSYear.AddItem(strFY4s(i))
        Next

        SelectItemByString(qddSSYear, strFYSelected, True, True, -1)
        ' The handler is called directly to load the schedules for the year just selected; this
        ' needs _MFID to be set already.
        qddSSYear_SelectionChangeCommitted(Nothing, Nothing)
    End Sub

End Class
