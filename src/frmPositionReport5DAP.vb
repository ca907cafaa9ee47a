' Collects a fiscal year, date range, sort option and title, then asks a server to create the
' position distribution report and tells the user whether it worked. Load prepares the status
' strip, icons, date pickers and combo boxes. The Process button or menu runs ProcessReport, which
' validates the screen and calls LaunchPositionReport. LaunchPositionReport registers handlers on
' _SCB, sends a fixed-width command through the socket proxy and pumps messages until
' _IsProcessing is cleared. ProcessLaunchPositionReport or HandleTimeout clear that flag, remove
' the handlers and leave booReportCreated and _CreateReportMessage for ProcessReport to read.
#Region "Imports..."
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.TELTANORNetBase
#End Region

Partial Friend Class frmPositionReport5DAP

#Region "Class Variables..."
    ''' <summary>
    ''' Created in SetUpStatusStrips; until then DisplayStatus ignores every message.
    ''' </summary>
    Dim _SSManager As TELTANORStatusStripManager

    ''' <summary>
    ''' Back the year and sort combo boxes; their Value and Description columns are added in
    ''' LoadDropDowns.
    ''' </summary>
    Dim _FYDataSet As DataTable = New DataTable("FYDataSet")
    Dim _SortDataSet As DataTable = New DataTable("SortDataSet")

    ''' <summary>
    ''' Shared, so one flag covers every instance of this form; it blocks a second request and
    ''' drives the wait loop in LaunchPositionReport.
    ''' </summary>
    Shared _IsProcessing As Boolean
    Shared _SearchSocket As TELTANORSocketProxy
    ''' <summary>
    ''' Holds the server's reply text, a timeout notice or an exception message, shown by
    ''' ProcessReport after the wait ends.
    ''' </summary>
    Dim _CreateReportMessage As String = ""
    ''' <summary>
    ''' Becomes True only when the server replies with status "03".
    ''' </summary>
    Dim booReportCreated As Boolean = False
#End Region

#Region "Form Properties..."
    Private Sub frmPositionReport5DAP_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        CoreRoutines.SetupFormCaption(Me, "Position Account Distribution <> 100% Report (Standard)", "", "")
    End Sub

    ''' <summary>
    ''' Status strips are built first so DisplayStatus has a manager to write to.
    ''' </summary>
    Private Sub frmPositionReport5DAP_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Set up status strips...
        SetUpStatusStrips()

        ' Load icons for command buttons and menu items...
        LoadIcons()

        ' Set up date pickers...
        ChangeDatePickerStyle(Me, TELTANORDatePickerStyle.Enhanced)
        ClearDates(Me)

        ' Load combo boxes...
        LoadDropDowns()
    End Sub
#End Region

#Region "Form Menu Events..."
    ''' <summary>
    ''' Shared by the menu item and the toolbar button.
    ''' </summary>
    Public Sub mnuOptionsCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptionsCancel.Click, tsbCancel.Click
        Me.Close()
    End Sub

    Public Sub mnuOptionsSendReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptionsSendReport.Click, tsbProcess.Click
        ProcessReport()
    End Sub
#End Region

#Region "Local Methods and Procedures..."
    Private Sub LoadDropDowns()

        ' Set up fiscal year combo...
        _FYDataSet.Clear()
        _FYDataSet.Columns.Add("Value", Type.GetType("System.String"))
        _FYDataSet.Columns.Add("Description", Type.GetType("System.String"))
        ' Offers five years either side of the user's year, for example full year 2020 gives start
        ' 2015 and rows 2015 through 2025, eleven in all, each passed through ShortYear for both
        ' value and text.
        Dim intStart As Integer = CInt(getFullYear(TELTANORClass.UserYear)) - 5
        Dim intCount As Integer
        For intCount = 0 To 10
            Dim newRow As DataRow = _FYDataSet.NewRow()
            newRow("Value") = ShortYear(intStart + intCount)
            newRow("Description") = ShortYear(intStart + intCount)
            _FYDataSet.Rows.Add(newRow)
        Next
        cboYear.DataSource = _FYDataSet
        cboYear.DisplayMember = "Description"
        cboYear.ValueMember = "Value"
        Try
            ' If the user's year matches no value, the exception is swallowed and the selection
            ' stays as data binding left it.
            cboYear.SelectedValue = TELTANORClass.UserYear
        Catch ex As Exception
        End Try

        ' Set up sort option combo box...
        Dim strSort As String = ""
        Dim strDescDir As String = ""
        Dim strSortFormat As String = ""
        strSort = "Description"
        strDescDir = " ASC"
        strSortFormat = "{0} {1}"
        _SortDataSet.Clear()
        _SortDataSet.Columns.Add("Value", Type.GetType("System.String"))
        _SortDataSet.Columns.Add("Description", Type.GetType("System.String"))
        Dim newDataRow As DataRow = _SortDataSet.NewRow()
        newDataRow("Value") = "1"
        newDataRow("Description") = "1 - Position name/number"
        _SortDataSet.Rows.Add(newDataRow)
        newDataRow = _SortDataSet.NewRow()
        newDataRow("Value") = "2"
        newDataRow("Description") = "2 - Position number"
        _SortDataSet.Rows.Add(newDataRow)
        Try
            ' Descriptions begin with their option number, so sorting by Description ascending
            ' keeps option 1 before option 2.
            _SortDataSet.DefaultView.Sort = String.Format(strSortFormat, strSort, strDescDir)
        Catch ex As Exception
        End Try
        cboSort.DataSource = _SortDataSet
        cboSort.DisplayMember = "Description"
        cboSort.ValueMember = "Value"
        modGlobal.SetDroppedWidth(cboSort, "Description", 0, True)
        Try
            ' Defaults to sort option 1.
            cboSort.SelectedValue = "1"
        Catch ex As Exception
        End Try

    End Sub

    Private Sub ProcessReport()
        ' The wait loop pumps messages, so a second click could arrive mid-request; this flag
        ' makes it return at once.
        If _IsProcessing Then Exit Sub
        ' Validate information on screen...
        If ValidData() = False Then
            Exit Sub
        End If

        ' ****** Launch report to create data table ******

        ' Set up and send report query...
        LaunchPositionReport()
        ' These values were set by the callback, the timeout handler or the command-building
        ' catch; in the last two cases booReportCreated is still False, so the failure path runs.
        If booReportCreated Then
            DisplayStatus("Report created: " & _CreateReportMessage.Trim)
            System.Windows.Forms.MessageBox.Show("Report created: " & _CreateReportMessage.Trim, "Report Created", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Asterisk)
        Else
            DisplayStatus(_CreateReportMessage.Trim)
            System.Windows.Forms.MessageBox.Show(_CreateReportMessage.Trim, "Report Failed", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
            Exit Sub
        End If

    End Sub

    Private Function ValidData() As Boolean

        ' Starts as True; each failed check returns False after showing why and focusing the
        ' offending picker.
        ValidData = True
        DisplayStatus("")

        ' Finish any pending edits on the date pickers...
        EndEditOnDatePicker(dtpDateStart)
        ' Committing pending edits makes DateOnScreen reflect text the user typed but has not yet
        ' left.
        EndEditOnDatePicker(dtpDateEnd)

        ' Make sure date range is valid...
        Dim dteStart As Date = dtpDateStart.DateOnScreen
        Dim dteEnd As Date = dtpDateEnd.DateOnScreen
        If Not IsDateInFiscalYear(cboYear.SelectedValue.ToString, dteStart) Then
            DisplayStatus("Start and end dates must be in the selected fiscal year")
            FocusDatePicker(Me, dtpDateStart)
            Return False
        ElseIf Not IsDateInFiscalYear(cboYear.SelectedValue.ToString, dteEnd) Then
            DisplayStatus("Start and end dates must be in the selected fiscal year")
            FocusDatePicker(Me, dtpDateEnd)
            Return False
        ElseIf dteEnd < dteStart Then
            DisplayStatus("End date cannot be earlier than start date")
            FocusDatePicker(Me, dtpDateEnd)
            Return False
        End If

    End Function

    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me)
        ' The data access mode panel is hidden right after setup.
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORStatusStripMode.DatabaseAndMessage, DATA_FORM_MODE.AddMode)
        _SSManager.DataAccessModePanel.Visible = False
    End Sub

    Private Sub LoadIcons()
        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoWRITE24")
        tsbProcess.Image = TELTANORGlobal.GetTELTANORIcon("icoEXECUTE24").ToBitmap
        tsbProcess.ToolTipText = "Submit [Ctrl+S]"
        mnuOptionsSendReport.Image = TELTANORGlobal.GetTELTANORIcon("icoEXECUTE24").ToBitmap
        tsbCancel.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap
        tsbCancel.ToolTipText = "Cancel/Close [F12]"
        mnuOptionsCancel.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap
    End Sub

    Public Sub DisplayStatus(ByVal msg As String)
        If _SSManager IsNot Nothing Then
            _SSManager.setStatusMessage(msg)
        End If
    End Sub

#End Region

#Region "Create Report..."

    ''' <summary>
    ''' The return value is always Nothing; results come back through booReportCreated and
    ''' _CreateReportMessage.
    ''' </summary>
    Private Function LaunchPositionReport() As String()

        ' Launch process to create report data table...
        LaunchPositionReport = Nothing

        ' Reset callback settings...
        _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        ' Clears records and settings left on the shared callback object by an earlier request.
        _SCB.ResetRecords()
        _SCB.SuppressStatus = False

        ' Reset completion variable...
        booReportCreated = False

        ' Set server command variables...
        Dim strInfo As String = ""

        ' Builds a 60-character space-padded command: 1-4 "DAP ", 5 "5", 6-35 title, 36 sort
        ' value, 37-44 start date, 47-54 end date, 58-59 year; columns 45-46, 55-57 and 60 stay
        ' blank. The Mid statement writes at most the given length, so a longer title is cut to 30
        ' characters. Any exception here, such as a missing combo selection, stores its message
        ' and returns before anything is sent.
        Try
            ' Create first part of command message...
            strInfo = strInfo.PadRight(60, " "c)
            Mid(strInfo, 1, 4) = "DAP "

            ' Add parameter information...
            Mid(strInfo, 5, 1) = "5"
            Mid(strInfo, 6, 30) = txtReportTitle.Text.PadRight(30, " "c)
            Mid(strInfo, 36, 1) = cboSort.SelectedValue.ToString
            Mid(strInfo, 37, 8) = getMMDDYYYYDateNoFormatFromDate(dtpDateStart.DateOnScreen)
            Mid(strInfo, 47, 8) = getMMDDYYYYDateNoFormatFromDate(dtpDateEnd.DateOnScreen)
            Mid(strInfo, 58, 2) = cboYear.SelectedValue.ToString

        Catch ex As Exception
            _CreateReportMessage = ex.Message
            Exit Function
        End Try

        ' Set up and send report query...
        DisplayStatus("Registering Callback Delegate..")
        ' Handlers are attached before sending so an early reply is not missed.
        AddHandler _SCB.NotifyProcessCommand, New MySocketCallBack.NotifyProcessCommandEventHandler(AddressOf ProcessLaunchPositionReport)
        AddHandler _SCB.NotifyServerTimeout, New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)
        DisplayStatus("Sending query to server..")

        ' Next statement tells socket we are looking for events...
        _SearchSocket = _MySocketProxy
        ' App, module and task must match the first three parts of the string checked in
        ' ProcessLaunchPositionReport.
        _SearchSocket.TaskInfo = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' Command "06" and option "01" form the last two parts of that same check.
        Dim _ServerCommandInfo_p1 As TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(_SearchSocket.TaskInfo, "06", "01", "00", "N", strInfo)
        ' Set before sending, so a reply that clears the flag cannot be overwritten afterwards.
        _IsProcessing = True

        ' Send report request...
        With _SearchSocket
            .CommandInfo = _ServerCommandInfo_p1
            .SendCommand(.TaskInfo, .CommandInfo)
        End With

        ' Indicate data has been sent waiting for server to respond...
        DisplayStatus("Query sent waiting for server..")

        ' Wait for response...
        While _IsProcessing
            ' DoEvents lets socket events and the UI run; the loop ends only when the reply
            ' handler or HandleTimeout sets _IsProcessing to False.
            System.Windows.Forms.Application.DoEvents()
        End While

    End Function

    Private Sub ProcessLaunchPositionReport(ByVal sender As System.Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        ' Process launching position report process...
        Dim strCombinedCompare As String = "HRE.HRMFMN2.GENERAL.06.01"
        ' Ignores events for any other request, for example anything not matching
        ' "HRE.HRMFMN2.GENERAL.06.01", and the wait continues.
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption <> strCombinedCompare Then Exit Sub

        ' Handle the data depending on the message corresponding to the command received...
        Select Case MH.strCmd
            Case "06"   ' Launch report...
                Dim intReclen As Integer = CInt(MH.strRec_Size)
                Dim intNumrecs As Integer = CInt(MH.strNum_Recs)
                Dim strStatus As String = MH.strStatus
                Select Case MH.strOption

                    Case "01"
                        ' Statuses "01" and "02" keep waiting; "01" also clears the message. "03"
                        ' is success, "04" is failure with the server text as the message, and
                        ' anything else ends the wait as an unknown error.
                        If strStatus = "01" Then
                            ' We are processing...
                            _IsProcessing = True
                            _CreateReportMessage = ""
                        ElseIf strStatus = "02" Then
                            ' Keep processing...
                            _IsProcessing = True
                        ElseIf strStatus = "03" Then
                            ' Success...
                            DisplayStatus("")
                            ' Only the first 10 characters of the reply are kept, shown after
                            ' "Report created:".
                            _CreateReportMessage = Mid(strInfo, 1, 10)
                            booReportCreated = True
                            ' Handlers are removed before the flag is cleared, so the next request
                            ' starts with a fresh registration.
                            remDatabaseEventHandles()
                            _IsProcessing = False
                        ElseIf strStatus = "04" Then
                            ' Failure...
                            DisplayStatus("")
                            _CreateReportMessage = strInfo
                            remDatabaseEventHandles()
                            _IsProcessing = False
                        Else
                            ' Unknown reply...
                            DisplayStatus("Unknown error ocurred..")
                            _CreateReportMessage = "Unknown error ocurred.."
                            remDatabaseEventHandles()
                            _IsProcessing = False
                        End If
                End Select
        End Select

    End Sub

    Private Sub remDatabaseEventHandles()

        ' Remove event handlers...
        Try
            ' A new delegate to the same method on this instance compares equal to the one added,
            ' so RemoveHandler detaches the registered handler; the Try ignores any failure.
            RemoveHandler _SCB.NotifyProcessCommand, New MySocketCallBack.NotifyProcessCommandEventHandler(AddressOf ProcessLaunchPositionReport)
        Catch ex As Exception
        End Try

        Try
            RemoveHandler _SCB.NotifyServerTimeout, New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Ends the wait on a server timeout; booReportCreated is still False from the launch, so
    ''' ProcessReport reports the timeout as a failure.
    ''' </summary>
    Private Sub HandleTimeout(ByVal sender As System.Object)

        ' Remove event handlers...
        remDatabaseEventHandles()
        _IsProcessing = False

        ' Indicate user has timed out. Keep status message up for the user to read.
        DisplayStatus("Server timed out")
        _CreateReportMessage = "Server timed out"
        Try
            ' Any error from closing the progress display is ignored so the timeout handling still
            ' completes.
            TELTANORGlobal.CloseProgress()
        Catch ex As Exception
        End Try

    End Sub
#End Region

End Class
