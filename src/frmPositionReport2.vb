' Builds an employee position report request from the form's choices and sends it to the server,
' then waits in a message-pumping loop until a callback reports the outcome. On load it fills the
' fiscal year, sort and SSN combos from in-memory tables and asks the server for an organization
' level that pre-fills three org textboxes. Both server requests follow the same sequence: reset
' the shared callback object, register a result handler and a timeout handler, set _IsProcessing,
' send, and spin on Application.DoEvents until a handler clears the flag. Each handler detaches
' every handler through remDatabaseEventHandles before clearing the flag, and leaves its result in
' form fields that the caller reads once the loop ends.
Option Strict Off
Option Explicit On
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports Microsoft.VisualBasic.FileIO.FileSystem

Partial Friend Class frmPositionReport2

    ''' <summary>
    ''' Created in SetUpStatusStrips; until then it is Nothing, and DisplayStatus checks for that
    ''' before using it.
    ''' </summary>
    Private _SSManager As TELTANORStatusStripManager

    ' Drop Down DataSet 
    Private _FYDataSet As New DataTable("FYDataSet")
    ''' <summary>
    ''' Each of these tables is the DataSource of one combo, with a "Value" column bound as
    ''' ValueMember and a "Description" column bound as DisplayMember.
    ''' </summary>
    Private _SortDataSet As New DataTable("SortDataSet")
    Private _SSNDataSet As New DataTable("SSNDataSet")

    ''' <summary>
    ''' Set just before a command is sent and cleared only by a callback or the timeout handler; the
    ''' wait loops spin on it and ProcessReport refuses to start while it is set.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    'A socket needed for searching and retrieving data.
    Private Shared _SearchSocket As TELTANORSocketProxy 'Handles the search.

    ''' <summary>
    ''' Filled by ProcessOrgLevelReturn during Load and copied into all three org textboxes when it
    ''' is not blank.
    ''' </summary>
    Private _OrganizationLevel As String = ""
    ''' <summary>
    ''' Both are reset at the start of every LaunchPositionReport, so ProcessReport shows only the
    ''' result of the request it just made.
    ''' </summary>
    Private _CreateReportMessage As String = ""
    Private booReportCreated As Boolean = False

    ''' <summary>
    ''' Runs on every activation, not just the first, so the caption is set again each time the form
    ''' regains focus.
    ''' </summary>
    Private Sub frmPositionReport2_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        CoreRoutines.SetupFormCaption(Me, "Employee Position Report (Enhanced)", "", "")
    End Sub

    Private Sub frmPositionReport2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' display the TELTANOR status strip at the bottom of the form
        SetUpStatusStrips()
        ' set each control's image (icon) property
        LoadIcons()
        ' set datepicker style 
        ChangeDatePickerStyle(Me, TELTANORDatePickerStyle.Popup)
        ' show blank date in textboxes instead of 12:00am 
        ClearDates(Me)
        ' The org level request runs after the status strip exists and blocks Load until the
        ' server answers or times out, so the textboxes are filled before the form is first shown.
        LoadDropDowns()
        GetOrgLevelRecord()
        If _OrganizationLevel.Trim <> "" Then
            txtOrg1.Text = _OrganizationLevel
            txtOrg2.Text = _OrganizationLevel
            txtOrg3.Text = _OrganizationLevel
        End If
    End Sub

    Public Sub mnuOptionsCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsbCancel.Click, mnuOptionsCancel.Click
        Me.Close()
    End Sub

    Public Sub mnuOptionsSendReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsbProcess.Click, mnuOptionsSendReport.Click
        ProcessReport()
    End Sub

    ''' <summary>
    ''' Must run only once per form instance: DataTable.Clear removes rows but keeps columns, so a
    ''' second call would add the "Value" and "Description" columns again, and DataTable rejects a
    ''' duplicate column name.
    ''' </summary>
    Private Sub LoadDropDowns()

        Dim drFYRow As DataRow
        Dim intLoopCounter As Integer
        Dim intStartFiscalYear As Integer

        ' The table we will use to store our combo data
        _FYDataSet.Clear()
        _FYDataSet.Columns.Add("Value", Type.GetType("System.String"))
        _FYDataSet.Columns.Add("Description", Type.GetType("System.String"))
        intStartFiscalYear = CInt(TELTANORClass.UserYear) - 5
        intStartFiscalYear = CInt(getFullYear(TELTANORClass.UserYear)) - 5
        intLoopCounter = 0
        ' Builds eleven year rows, from five years before the user's year to five after; for
        ' example a full year of 2020 gives a start of 2015 and rows for 2015 through 2025, each
        ' passed through ShortYear.
        Do While intLoopCounter <= 10
            drFYRow = _FYDataSet.NewRow
            drFYRow("Value") = (ShortYear(intStartFiscalYear + intLoopCounter))
            drFYRow("Description") = (ShortYear(intStartFiscalYear + intLoopCounter))
            _FYDataSet.Rows.Add(drFYRow)
            intLoopCounter = intLoopCounter + 1
        Loop
        'Bind the combo to the dataset
        cboYear.DataSource = _FYDataSet
        cboYear.DisplayMember = "Description"
        cboYear.ValueMember = "Value"
        Try
            ' Only a value equal to one of the ShortYear strings can match; any exception from the
            ' assignment is ignored and the combo keeps whatever selection binding gave it.
            cboYear.SelectedValue = TELTANORClass.UserYear
        Catch ex As Exception
        End Try

        ' Sort order
        Dim SortCol As String = ""
        Dim SortDir As String = ""
        Dim SortFmt As String = ""
        SortCol = "Description"
        SortDir = " ASC"
        SortFmt = "{0} {1}"

        ' Build the table for the sort
        _SortDataSet.Clear()
        _SortDataSet.Columns.Add("Value", Type.GetType("System.String"))
        _SortDataSet.Columns.Add("Description", Type.GetType("System.String"))

        ' Add the Rows
        drFYRow = _SortDataSet.NewRow
        drFYRow("Value") = "1"
        drFYRow("Description") = "1 - Employee Name"
        _SortDataSet.Rows.Add(drFYRow)

        drFYRow = _SortDataSet.NewRow
        drFYRow("Value") = "2"
        drFYRow("Description") = "2 - Position Number"
        _SortDataSet.Rows.Add(drFYRow)

        drFYRow = _SortDataSet.NewRow
        drFYRow("Value") = "3"
        drFYRow("Description") = "3 - Location, Org Level, Name"
        _SortDataSet.Rows.Add(drFYRow)

        ' Sort the table
        Try
            ' A combo bound to a DataTable shows the table's DefaultView, so this sort decides the
            ' list order; since every description starts with its own value digit, "Description
            ' ASC" keeps the order 1, 2, 3.
            _SortDataSet.DefaultView.Sort = String.Format(SortFmt, SortCol, SortDir)
        Catch ex As Exception
        End Try

        ' Bind the combo to the dataset
        cboSort.DataSource = _SortDataSet
        cboSort.DisplayMember = "Description"
        cboSort.ValueMember = "Value"

        ' Set the droppedwidth 
        SetDroppedWidth(cboSort, "Description", 0, True)
        ' Default value
        Try
            cboSort.SelectedValue = "1"
        Catch ex As Exception
        End Try

        ' The first entry's value is "00" while its description is "0"; the SSN slot in the
        ' request is one character wide, so LaunchPositionReport writes only its first character,
        ' "0".
        _SSNDataSet.Clear()
        _SSNDataSet.Columns.Add("Value", Type.GetType("System.String"))
        _SSNDataSet.Columns.Add("Description", Type.GetType("System.String"))
        ' Create the SSN Values table 
        drFYRow = _SSNDataSet.NewRow
        drFYRow("Value") = "00"
        drFYRow("Description") = "0"
        _SSNDataSet.Rows.Add(drFYRow)
        drFYRow = _SSNDataSet.NewRow
        drFYRow("Value") = "1"
        drFYRow("Description") = "1"
        _SSNDataSet.Rows.Add(drFYRow)
        drFYRow = _SSNDataSet.NewRow
        drFYRow("Value") = "2"
        drFYRow("Description") = "2"
        _SSNDataSet.Rows.Add(drFYRow)
        drFYRow = _SSNDataSet.NewRow
        drFYRow("Value") = "3"
        drFYRow("Description") = "3"
        _SSNDataSet.Rows.Add(drFYRow)
        drFYRow = _SSNDataSet.NewRow
        drFYRow("Value") = "4"
        drFYRow("Description") = "4"
        _SSNDataSet.Rows.Add(drFYRow)
        drFYRow = _SSNDataSet.NewRow
        drFYRow("Value") = "5"
        drFYRow("Description") = "5"
        _SSNDataSet.Rows.Add(drFYRow)
        drFYRow = _SSNDataSet.NewRow
        drFYRow("Value") = "6"
        drFYRow("Description") = "6"
        _SSNDataSet.Rows.Add(drFYRow)
        drFYRow = _SSNDataSet.NewRow
        drFYRow("Value") = "7"
        drFYRow("Description") = "7"
        _SSNDataSet.Rows.Add(drFYRow)
        drFYRow = _SSNDataSet.NewRow
        drFYRow("Value") = "8"
        drFYRow("Description") = "8"
        _SSNDataSet.Rows.Add(drFYRow)
        drFYRow = _SSNDataSet.NewRow
        drFYRow("Value") = "9"
        drFYRow("Description") = "9"
        _SSNDataSet.Rows.Add(drFYRow)
        drFYRow = _SSNDataSet.NewRow
        drFYRow("Value") = "L"
        drFYRow("Description") = "L"
        _SSNDataSet.Rows.Add(drFYRow)
        drFYRow = _SSNDataSet.NewRow
        drFYRow("Value") = "R"
        drFYRow("Description") = "R"
        _SSNDataSet.Rows.Add(drFYRow)
        ' Bind the combo to the dataset
        cboSSN.DataSource = _SSNDataSet
        cboSSN.DisplayMember = "Description"
        cboSSN.ValueMember = "Value"
        ' Set the droppedwidth 
        SetDroppedWidth(cboSSN, "Description", 0, True)
        Try
            cboSSN.SelectedValue = "00"
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Entry point for both Submit controls; a click that arrives while any request is still
    ''' waiting is ignored, because the DoEvents loop can dispatch that click.
    ''' </summary>
    Private Sub ProcessReport()
        If _IsProcessing Then Exit Sub

        ' validate
        If Not ValidData() Then
            ' ValidData returns True in every case, so this exit is never taken.
            Return
        End If

        ' Returns only after a callback or the timeout handler has cleared _IsProcessing, so
        ' booReportCreated and _CreateReportMessage are final here.
        LaunchPositionReport()
        If booReportCreated Then
            DisplayStatus("Report created: " & _CreateReportMessage.Trim)
            MessageBox.Show("Report created: " & _CreateReportMessage.Trim, "Report Created", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' Reached on status "04", an unrecognised status, a timeout, or an exception while
            ' building the request; none of these sets booReportCreated.
            DisplayStatus(_CreateReportMessage.Trim)
            MessageBox.Show(_CreateReportMessage.Trim, "Report Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    Private Function ValidData() As Boolean

        ' if valid, return true
        Return True

    End Function

    Private Sub SetUpStatusStrips()

        ' setup the status mode/access mode status strips
        _SSManager = New TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, _
                    TELTANORStatusStripMode.DragDrop, _
                    DATA_FORM_MODE.Edit_Mode)

        ' hide the access mode status strip
        _SSManager.DataAccessModePanel.Visible = False

    End Sub

    Private Sub LoadIcons()

        Me.Icon = GetTELTANORIcon("icoWRITE24")
        Me.tsbProcess.Image = TELTANORGlobal.GetTELTANORIcon("icoEXECUTE24").ToBitmap()
        Me.tsbProcess.ToolTipText = "Submit [Ctrl+S]"
        Me.mnuOptionsSendReport.Image = TELTANORGlobal.GetTELTANORIcon("icoEXECUTE24").ToBitmap()

        Me.tsbCancel.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap()
        Me.tsbCancel.ToolTipText = "Cancel/Close [F12]"
        Me.mnuOptionsCancel.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap()

    End Sub

    ''' <summary>
    ''' Public, and a no-op until SetUpStatusStrips has created the manager.
    ''' </summary>
    Public Sub DisplayStatus(ByVal msg As String)

        If _SSManager IsNot Nothing Then
            _SSManager.setStatusMessage(msg)
        End If

    End Sub

#Region "Server Calls"


    ''' <summary>
    ''' Sends the report request and blocks until it finishes; the outcome is left in
    ''' booReportCreated and _CreateReportMessage for ProcessReport.
    ''' </summary>
    Private Function LaunchPositionReport() As String()

        Dim strOutput As String()
        Dim sciInfo As ServerCommandInfo

        Dim ex As Exception

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        EntryPoint._SCB.ResetRecords()
        EntryPoint._SCB.SuppressStatus = False

        ' create/launch the report
        booReportCreated = False
        _CreateReportMessage = ""

        Dim strParameters As String = ""

        ' build the command string here
        Try
            ' The request is a fixed-width 155-character record: 1-4 record type, 5 version, 6-35
            ' title, 36 sort, 37-38 year, 39 SSN, 40-95 left as spaces, then three 20-character
            ' org fields ending at 96+60-1 = 155.
            strParameters = strParameters.PadRight(155, " ")

            ' record type
            Mid(strParameters, 1, 4) = "DAPN"

            ' version
            Mid(strParameters, 5, 1) = "2"

            ' report title
            Mid(strParameters, 6, 30) = txtReportTitle.Text.PadRight(30, " ")

            ' sort option
            Mid(strParameters, 36, 1) = cboSort.SelectedValue.ToString

            ' year
            Mid(strParameters, 37, 2) = cboYear.SelectedValue.ToString

            ' ssn
            Mid(strParameters, 39, 1) = cboSSN.SelectedValue.ToString

            ' org levels
            Mid(strParameters, 96, 20) = txtOrg1.Text.PadRight(20, " ")
            ' The Mid statement never changes the string's length and writes at most the given
            ' count of characters, so an org text longer than 20 characters is cut to 20 rather
            ' than shifting the fields after it.
            Mid(strParameters, 116, 20) = txtOrg2.Text.PadRight(20, " ")
            Mid(strParameters, 136, 20) = txtOrg3.Text.PadRight(20, " ")
        Catch ex
            ' Any exception while building the record, such as a combo whose SelectedValue is
            ' Nothing, ends the request here, before handlers are registered and before
            ' _IsProcessing is set, so nothing is sent.
            _CreateReportMessage = ex.Message
            Return strOutput
        End Try



        'For the status window (Must have status window set to true).

        DisplayStatus("Registering Callback Delegate..")
        ' NotifyProcessCommand is raised on the shared EntryPoint._SCB for every reply, so the
        ' handler must check the reply's task, command and option itself.
        AddHandler EntryPoint._SCB.NotifyProcessCommand, New MySocketCallBack.NotifyProcessCommandEventHandler(AddressOf ProcessLaunchPositionReport)
        AddHandler EntryPoint._SCB.NotifyServerTimeout, New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)

        DisplayStatus("Sending query to server..")
        _SearchSocket = EntryPoint._MySocketProxy
        _SearchSocket.TaskInfo = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' The command and option codes here are the ones ProcessLaunchPositionReport compares
        ' against MH.strCmd and MH.strOption.
        sciInfo = New ServerCommandInfo(_SearchSocket.TaskInfo, "06", "01", "00", "N", strParameters)
        ' Set before SendCommand so that a reply arriving during the send is not followed by the
        ' flag being set again, which would leave the wait loop spinning.
        _IsProcessing = True
        With _SearchSocket
            .CommandInfo = sciInfo
            .SendCommand(.TaskInfo, .CommandInfo)
        End With

        DisplayStatus("Query sent waiting for server..")

        ' This blocks the caller while still pumping messages. The form stays live during the
        ' wait; a second Submit is ignored by ProcessReport. _IsProcessing is Shared, so it is
        ' common to every open instance of this form.
        While _IsProcessing
            Application.DoEvents() ' let it process events. we must wait until we hear back form the server.
        End While

        Return strOutput

    End Function

#Region "Delegate Functions"

    ''' <summary>
    ''' Handles every reply on the shared callback but acts only on the report command; each status
    ''' that ends the request detaches all handlers and clears _IsProcessing, which releases the
    ''' loop in LaunchPositionReport.
    ''' </summary>
    Private Sub ProcessLaunchPositionReport(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        Dim strAllCommands As String = "HRE.HRMFMN2.GENERAL.06.01"
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strAllCommands Then
            If MH.strCmd = "06" And MH.strOption = "01" Then ' check mh.strcmd and mh.stroption. This is the only return we're interested in.
                Dim intRecSize As Integer = CInt(MH.strRec_Size) ' length of each record (varies on each server command)
                Dim intNumRecs As Integer = CInt(MH.strNum_Recs) ' number of returned records 
                Select Case MH.strStatus
                    Case "01" ' processing message
                        _IsProcessing = True
                        _CreateReportMessage = ""
                    Case "02" ' pass
                        _IsProcessing = True
                    Case "03" ' end of record
                        DisplayStatus("")
                        ' On success only the first ten characters of the reply are kept and shown
                        ' after "Report created: ".
                        _CreateReportMessage = Mid(strInfo, 1, 10)
                        booReportCreated = True
                        remDatabaseEventHandles()
                        _IsProcessing = False
                    Case "04" ' end of file (no more data to receive)
                        DisplayStatus("")
                        ' Status "04" ends the wait with the whole reply text as the message but
                        ' leaves booReportCreated False, so ProcessReport shows it under "Report
                        ' Failed".
                        _CreateReportMessage = strInfo
                        remDatabaseEventHandles()
                        _IsProcessing = False
                    Case Else
                        DisplayStatus("Unknown error ocurred..")
                        _CreateReportMessage = "Unknown error ocurred.."
                        remDatabaseEventHandles()
                        _IsProcessing = False
                End Select
            End If
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Same send-and-wait sequence as LaunchPositionReport, with a seven-space parameter string;
    ''' the result arrives in _OrganizationLevel, not in the return value.
    ''' </summary>
    Private Function GetOrgLevelRecord() As String()
        Dim strOutput As String()
        Dim sciInfo As ServerCommandInfo

        Dim ex As Exception

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        EntryPoint._SCB.ResetRecords()
        EntryPoint._SCB.SuppressStatus = False

        Dim strParameters As String = ""

        ' build the command string here
        Try
            strParameters = strParameters.PadRight(7, " ")
        Catch ex
        End Try



        'For the status window (Must have status window set to true).

        DisplayStatus("Registering Callback Delegate..")
        AddHandler EntryPoint._SCB.NotifyProcessCommand, New MySocketCallBack.NotifyProcessCommandEventHandler(AddressOf ProcessOrgLevelReturn)
        AddHandler EntryPoint._SCB.NotifyServerTimeout, New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)

        DisplayStatus("Sending query to server..")
        _SearchSocket = EntryPoint._MySocketProxy
        _SearchSocket.TaskInfo = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        sciInfo = New ServerCommandInfo(_SearchSocket.TaskInfo, "11", "03", "00", "N", strParameters)
        _IsProcessing = True
        With _SearchSocket
            .CommandInfo = sciInfo
            .SendCommand(.TaskInfo, .CommandInfo)
        End With
        DisplayStatus("Query sent waiting for server..")

        While _IsProcessing
            Application.DoEvents() ' let it process events. we must wait until we hear back form the server.
        End While

        Return strOutput

    End Function

#Region "Delegate Functions"

    ''' <summary>
    ''' Only "02" replies with at least one record change the org level; each such reply overwrites
    ''' it with the first 20 characters of its data, so the last one wins, and a "01" reply resets
    ''' it to blank.
    ''' </summary>
    Private Sub ProcessOrgLevelReturn(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        Dim strAllCommands As String = "HRE.HRMFMN2.GENERAL.11.03"
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strAllCommands Then
            If MH.strCmd = "11" And MH.strOption = "03" Then ' check mh.strcmd and mh.stroption. This is the only return we're interested in.
                Dim intRecSize As Integer = CInt(MH.strRec_Size) ' length of each record (varies on each server command)
                Dim intNumRecs As Integer = CInt(MH.strNum_Recs) ' number of returned records 
                Select Case MH.strStatus
                    Case "01" ' processing message
                        _IsProcessing = True
                        _OrganizationLevel = ""
                    Case "02" ' pass
                        _IsProcessing = True
                        If intNumRecs > 0 Then
                            _OrganizationLevel = Mid(strInfo, 1, 20)
                        End If
                    Case "03" ' end of record
                        DisplayStatus("")
                        remDatabaseEventHandles()
                        _IsProcessing = False
                    Case "04" ' end of file (no more data to receive)
                        DisplayStatus("")
                        remDatabaseEventHandles()
                        _IsProcessing = False
                    Case Else
                        DisplayStatus("Unknown error ocurred..")
                        remDatabaseEventHandles()
                        _IsProcessing = False
                End Select
            End If
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Removes both result handlers and the timeout handler whichever request registered them; a
    ''' delegate built from the same method on this instance compares equal to the registered one,
    ''' and removing a handler that is not attached does nothing.
    ''' </summary>
    Private Sub remDatabaseEventHandles()
        Try
            RemoveHandler EntryPoint._SCB.NotifyProcessCommand, New MySocketCallBack.NotifyProcessCommandEventHandler(AddressOf ProcessOrgLevelReturn)
        Catch ex As Exception
        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyProcessCommand, New MySocketCallBack.NotifyProcessCommandEventHandler(AddressOf ProcessLaunchPositionReport)
        Catch ex As Exception
        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Detaches the handlers before clearing _IsProcessing so that a late reply cannot reach this
    ''' form after the wait loop ends; booReportCreated stays False, so ProcessReport reports
    ''' "Server timed out" as a failure.
    ''' </summary>
    Private Sub HandleTimeout(ByVal sender As Object)

        remDatabaseEventHandles()
        _IsProcessing = False
        _CreateReportMessage = "Server timed out"
        DisplayStatus("Server timed out")
        Try
            ' Any exception from closing the progress display is ignored, so the timeout still
            ' completes and the wait loop still exits.
            TELTANORGlobal.CloseProgress()
        Catch ex As Exception
        End Try

    End Sub

#End Region


End Class
