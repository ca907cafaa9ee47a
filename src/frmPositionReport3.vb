' Collects a date range, fiscal year, sort order, output format and title, packs them into a
' fixed-width 60-character command, sends it to a server task, and then waits in a DoEvents loop
' until a callback or a timeout clears the shared processing flag. Load fills three
' DataTable-backed combo boxes. The Process button or menu runs ProcessReport, which validates the
' dates, calls LaunchPositionReport, and then shows the outcome that ProcessLaunchPositionReport
' or HandleTimeout left in _CreateReportMessage and booReportCreated. The _SCB handlers are
' attached for each send and detached by remDatabaseEventHandles on a final status or on timeout.
' _IsProcessing and _SearchSocket are Shared, so every instance of this form sees the same values.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy
Imports TELTANORSystem.GUI.Controls

Partial Friend Class frmPositionReport3
    Inherits System.Windows.Forms.Form
    Private _SSManager As TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager
    ''' <summary>
    ''' Backs cboYear; its columns are added in LoadDropDowns, which runs once from Load.
    ''' </summary>
    Private _FYDataSet As New DataTable("FYDataSet")
    Private _TypeDataSet As New DataTable("TypeDataSet")
    Private _SortDataSet As New DataTable("SortDataSet")
    ''' <summary>
    ''' True from just before the send until a final status or a timeout; it keeps the wait loop
    ''' spinning and blocks a second ProcessReport.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy
    ''' <summary>
    ''' Holds the server text, the exception text or the timeout text, and ProcessReport displays it
    ''' on both success and failure.
    ''' </summary>
    Private _CreateReportMessage As String = ""
    ''' <summary>
    ''' Reset to False at each launch and set True only by server status "03".
    ''' </summary>
    Private booReportCreated As Boolean = False


    Private Sub frmPositionReport3_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        CoreRoutines.SetupFormCaption(Me, "Authorized Position Report (Abbreviated Format) (Enhanced)", "", "")
    End Sub

    ''' <summary>
    ''' Status strips are created first so that DisplayStatus has a manager to write to later.
    ''' </summary>
    Private Sub frmPositionReport3_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load

        SetUpStatusStrips()
        LoadIcons()
        ChangeDatePickerStyle(Me, TELTANORDatePickerStyle.DATESTYLE)
        ClearDates(Me)
        LoadDropDowns()

    End Sub

    Public Sub mnuOptionsCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsbCancel.Click, mnuOptionsCancel.Click
        '^cancels report
        Me.Close()
    End Sub
    ''' <summary>
    ''' Both the toolbar button and the menu item route here.
    ''' </summary>
    Public Sub mnuOptionsSendReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsbProcess.Click, mnuOptionsSendReport.Click
        '^Sends report to the default printer
        ProcessReport()
    End Sub

    Private Sub LoadDropDowns()
        Dim intI As Integer

        '========fiscal year dropdown
        Dim currentYear As Integer
        Dim StartYear As Integer
        Dim rowNew As DataRow
        _FYDataSet.Clear()
        _FYDataSet.Columns.Add("Value", Type.GetType("System.String"))
        _FYDataSet.Columns.Add("Description", Type.GetType("System.String"))
        StartYear = CInt(UserYear) - 5
        ' Starts five years before the full form of UserYear; the loop from 0 To 10 is inclusive,
        ' giving eleven entries, Y-5 through Y+5.
        currentYear = CInt(getFullYear(UserYear)) - 5

        For intI = 0 To 10
            rowNew = _FYDataSet.NewRow
            ' Value and text are the same ShortYear result; SelectedValue is matched against it
            ' below, and it is later sent as the two-character year field.
            rowNew("Value") = ShortYear(currentYear + intI)
            rowNew("Description") = ShortYear(currentYear + intI)
            _FYDataSet.Rows.Add(rowNew)
        Next
        cboYear.DataSource = _FYDataSet
        cboYear.DisplayMember = "Description"
        cboYear.ValueMember = "Value"

        ' Any exception is swallowed, so the combo keeps whatever selection binding gave it.
        Try
            cboYear.SelectedValue = UserYear
        Catch ex As Exception

        End Try


        '===========type or format dropdown
        _TypeDataSet.Clear()
        _TypeDataSet.Columns.Add("Value", Type.GetType("System.String"))
        _TypeDataSet.Columns.Add("Description", Type.GetType("System.String"))

        rowNew = _TypeDataSet.NewRow
        rowNew("Value") = "1"
        rowNew("Description") = "1 - Include employee name if position is filled"
        _TypeDataSet.Rows.Add(rowNew)

        rowNew = _TypeDataSet.NewRow
        rowNew("Value") = "2"
        rowNew("Description") = "2 - Don't include employee name"
        _TypeDataSet.Rows.Add(rowNew)

        Dim strSort As String = ""
        Dim strOrder As String = ""
        Dim strQuery As String = ""

        strSort = "Description"
        strOrder = " ASC"
        strQuery = "{0} {1}"
        Try
            ' Gives "Description ASC"; each description starts with its value digit, so the
            ' display order follows the value order.
            _TypeDataSet.DefaultView.Sort = String.Format(strQuery, strSort, strOrder)
        Catch ex As Exception

        End Try
        cboFormat.DataSource = _TypeDataSet
        cboFormat.DisplayMember = "Description"
        cboFormat.ValueMember = "Value"
        modGlobal.SetDroppedWidth(cboFormat, "Description", 0, True)
        Try
            cboFormat.SelectedValue = "1"
        Catch ex As Exception

        End Try

        '===========sort dropdown
        _SortDataSet.Clear()
        _SortDataSet.Columns.Add("Value", Type.GetType("System.String"))
        _SortDataSet.Columns.Add("Description", Type.GetType("System.String"))

        rowNew = _SortDataSet.NewRow
        rowNew("Value") = "1"
        rowNew("Description") = "1 - Position"
        _SortDataSet.Rows.Add(rowNew)

        rowNew = _SortDataSet.NewRow
        rowNew("Value") = "2"
        rowNew("Description") = "2 - Organization Levels/Position"
        _SortDataSet.Rows.Add(rowNew)

        Try
            ' Reuses strQuery, strSort and strOrder from the format list, so this is also
            ' "Description ASC".
            _SortDataSet.DefaultView.Sort = String.Format(strQuery, strSort, strOrder)
        Catch ex As Exception

        End Try
        cboSort.DataSource = _SortDataSet
        cboSort.DisplayMember = "Description"
        cboSort.ValueMember = "Value"
        modGlobal.SetDroppedWidth(cboSort, "Description", 0, True)
        Try
            cboSort.SelectedValue = "1"
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ProcessReport()
        ' DoEvents in the wait loop lets clicks through, so a second click during a pending
        ' request returns here immediately.
        If _IsProcessing Then Exit Sub

        ' On invalid input ValidData has already set the status and focused the offending picker.
        If ValidData() Then

            '----commandline parameters for the report to create
            Call LaunchPositionReport()

            '----if report was created then zoom to it
            If booReportCreated = True Then
                ' On success the message is the first ten characters of the server reply.
                DisplayStatus("Report created: " & _CreateReportMessage.Trim)
                MessageBox.Show("Report created: " & _CreateReportMessage.Trim, "Report Created", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                DisplayStatus(_CreateReportMessage.Trim)
                MessageBox.Show(_CreateReportMessage.Trim, "Report Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        End If

    End Sub

    Private Function ValidData() As Boolean
        Dim booReturn As Boolean

        DisplayStatus("")
        ' Editing is ended on both pickers before their DateOnScreen values are read.
        EndEditOnDatePicker(dtpPositionDateStart)
        EndEditOnDatePicker(dtpPositionDateEnd)

        Dim date1 As Date = dtpPositionDateStart.DateOnScreen
        Dim date2 As Date = dtpPositionDateEnd.DateOnScreen

        If isZeroDate(date1) Then
            DisplayStatus("Both dates are required")
            FocusDatePicker(Me, dtpPositionDateStart)
            booReturn = False
        ElseIf isZeroDate(date2) Then
            DisplayStatus("Both dates are required")
            FocusDatePicker(Me, dtpPositionDateEnd)
            booReturn = False
        ElseIf date2 < date1 Then
            DisplayStatus("Ending date cannot be earlier than starting date")
            FocusDatePicker(Me, dtpPositionDateEnd)
            booReturn = False
        Else
            booReturn = True
        End If

        Return booReturn

    End Function

    '======set up the status strip and bind it with the toolstrip
    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORStatusStripMode.STANDARD, DATA_FORM_MODE.NONE)
        _SSManager.DataAccessModePanel.Visible = False
    End Sub
    ' Load the toolbar icons programmatically.
    Private Sub LoadIcons()

        Icon = GetTELTANORIcon("icoWRITE24")

        tsbProcess.Image = GetTELTANORIcon("icoEXECUTE24").ToBitmap
        tsbProcess.ToolTipText = "Submit [Ctrl+S]"

        mnuOptionsSendReport.Image = GetTELTANORIcon("icoEXECUTE24").ToBitmap

        tsbCancel.Image = GetTELTANORIcon("icoCANCEL24").ToBitmap
        tsbCancel.ToolTipText = "Cancel/Close [F12]"

        mnuOptionsCancel.Image = GetTELTANORIcon("icoCANCEL24").ToBitmap

    End Sub


    Public Sub DisplayStatus(ByVal msg As String)
        ' A message sent before SetUpStatusStrips has run is dropped rather than throwing.
        If _SSManager IsNot Nothing Then
            _SSManager.setStatusMessage(msg)
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing on both exit paths; ProcessReport reads the outcome from the form fields
    ''' instead.
    ''' </summary>
    Private Function LaunchPositionReport() As String()
        '^
        '   Sends the query to the server
        '_________________________________________________________________________________________
        Dim ServerQueryCommand As String
        Dim strArray() As String

        strArray = Nothing

        _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        _SCB.ResetRecords()
        _SCB.SuppressStatus = False

        ' Cleared before sending so a previous success cannot be reported for this run.
        booReportCreated = False

        '----commandline parameters for the report to create
        ServerQueryCommand = ""
        Try
            ' The layout is 1-4 report code, 5 mode, 6-35 title, 36 sort, 37 format, 38-45 start
            ' date, 48-55 end date, 58-59 year, with 46-47, 56-57 and 60 left as spaces. A Mid
            ' assignment never lengthens the string and writes at most the stated count, so a
            ' title over 30 characters is cut, and a short title is padded to blank its field.
            ServerQueryCommand = ServerQueryCommand.PadRight(60, " ")
            Mid(ServerQueryCommand, 1, 4) = "DAPN"                          'report to create
            Mid(ServerQueryCommand, 5, 1) = "3"                             'mimic normal mode
            Mid(ServerQueryCommand, 6, 30) = txtReportTitle.Text.PadRight(30, " ")
            ' A Nothing SelectedValue throws here; the catch turns that into the failure message,
            ' with booReportCreated still False.
            Mid(ServerQueryCommand, 36, 1) = cboSort.SelectedValue.ToString
            Mid(ServerQueryCommand, 37, 1) = cboFormat.SelectedValue.ToString
            Mid(ServerQueryCommand, 38, 8) = getMMDDYYYYDateNoFormatFromDate(dtpPositionDateStart.DateOnScreen)
            Mid(ServerQueryCommand, 48, 8) = getMMDDYYYYDateNoFormatFromDate(dtpPositionDateEnd.DateOnScreen)
            Mid(ServerQueryCommand, 58, 2) = cboYear.SelectedValue.ToString

        Catch ex As Exception
            ' Handlers are not attached yet and _IsProcessing is untouched, so ProcessReport
            ' simply reports this text as a failure.
            _CreateReportMessage = ex.Message
            Return strArray
        End Try

        DisplayStatus("Registering Callback Delegate..")
        ' Attached on every launch; only remDatabaseEventHandles detaches them, on a final status
        ' or a timeout.
        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessLaunchPositionReport
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        DisplayStatus("Sending query to server..")
        _SearchSocket = _MySocketProxy
        _SearchSocket.TaskInfo = New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")

        ' Command "06" and option "01" are the values ProcessLaunchPositionReport filters replies
        ' on.
        Dim ServerReportCommandInfo As New ServerCommandInfo(_SearchSocket.TaskInfo, "06", "01", "00", "N", ServerQueryCommand)

        '^sent to server, set flag then wait
        _IsProcessing = True

        With _SearchSocket
            .CommandInfo = ServerReportCommandInfo
            .SendCommand(.TaskInfo, .CommandInfo)
        End With

        DisplayStatus("Query sent waiting for server..")
        ' Pumps messages until a callback or HandleTimeout sets the flag to False; statuses "01"
        ' and "02" leave it True, so waiting continues.
        While _IsProcessing = True
            System.Windows.Forms.Application.DoEvents()
        End While

        Return strArray

    End Function

    Private Sub ProcessLaunchPositionReport(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        '^Processes server response for a individual account
        '__________________________________________________________________________________
        Dim currentCommand As String = "HRE.HRMFMN2.GENERAL.06.01"
        Dim intPtr As Integer       'first msg element
        Dim strRecSize As Integer
        Dim strNumRecs As Integer
        Dim strQuery As String

        ' Replies whose header does not compose to HRE.HRMFMN2.GENERAL.06.01 are ignored, and the
        ' wait loop keeps running.
        If (MH.strTask_App.Trim + "." + MH.strTask_Module.Trim + "." + MH.strTask_Task.Trim + "." + MH.strCmd + "." + MH.strOption) = currentCommand _
        AndAlso (MH.strCmd = "06" And MH.strOption = "01") Then

            strRecSize = CInt(MH.strRec_Size)
            strNumRecs = CInt(MH.strNum_Recs)
            strQuery = MH.strStatus
        Else
            Exit Sub
        End If

        ' "01" and "02" are intermediate: the flag stays True and the handlers stay attached.
        ' "03", "04" and any other code detach the handlers and release the loop.
        Select Case strQuery
            Case "01"           '^report creation results at end of strInfo
                _IsProcessing = True

                _CreateReportMessage = ""

                Exit Sub
            Case "02"           '^no records
                _IsProcessing = True
                Exit Sub

            Case "03"           '^success.. assumes only one record is ever returned
                DisplayStatus("")
                _CreateReportMessage = Mid(strInfo, 1, 10)
                booReportCreated = True

                remDatabaseEventHandles()

                _IsProcessing = False
                Exit Sub
            Case "04"           '^error ocurred
                DisplayStatus("")
                ' The whole reply becomes the failure message shown by ProcessReport.
                _CreateReportMessage = strInfo

                remDatabaseEventHandles()

                _IsProcessing = False
                Exit Sub

            Case Else
                DisplayStatus("Unknown error ocurred..")
                _CreateReportMessage = "Unknown error ocurred.."
                remDatabaseEventHandles()
                _IsProcessing = False
                Exit Sub
        End Select

    End Sub
    

    ''' <summary>
    ''' Called on every terminal path so that the next launch's AddHandler does not add a second
    ''' subscription to the same events.
    ''' </summary>
    Private Sub remDatabaseEventHandles()
        '^
        '   Removes the handles assigned to the server/database while 
        '   processing a CRUD operation
        '___________________________________________________________
        Try
            RemoveHandler _SCB.NotifyProcessCommand, AddressOf ProcessLaunchPositionReport
        Catch ex As Exception
            '   Do Nothing
        End Try

        Try
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception
            '   Do Nothing
        End Try

    End Sub

    ''' <summary>
    ''' booReportCreated stays False, so ProcessReport shows "Server timed out" as a failure; any
    ''' error from CloseProgress is ignored.
    ''' </summary>
    Private Sub HandleTimeout(ByVal sender As Object)
        remDatabaseEventHandles()
        _IsProcessing = False
        DisplayStatus("Server timed out")
        _CreateReportMessage = "Server timed out"
        Try
            CloseProgress()
        Catch ex As Exception

        End Try


    End Sub


End Class
