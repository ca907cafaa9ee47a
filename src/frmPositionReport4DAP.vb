' Collects a report title, sort option and fiscal year, packs them into a fixed-width request,
' sends it to the server, and then waits for the reply on the UI thread. ProcessReport drives the
' flow. LaunchPositionReport registers the callbacks, sends the command and pumps messages with
' DoEvents until the shared _IsProcessing flag clears. ProcessLaunchPositionReport or
' HandleTimeout clears that flag, records the outcome in booReportCreated and
' _CreateReportMessage, and unhooks the callbacks, after which ProcessReport reports success or
' failure. LoadDropDowns must run before a report is sent, because the request reads both combo
' selections.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures
Imports System.ComponentModel

Partial Friend Class frmPositionReport4DAP
    Inherits System.Windows.Forms.Form

    Private _SSManager As TELTANORStatusStripManager

    Private _FYDataSet As New DataTable("FYDataSet")
    Private _SortDataSet As New DataTable("SortDataSet")

    ''' <summary>
    ''' This flag is Shared, so while any instance of this form waits for the server, ProcessReport
    ''' returns at once in every instance. The wait loop in LaunchPositionReport runs until a
    ''' callback sets it to False.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSocketProxy
    ''' <summary>
    ''' These two fields hold the outcome, written by the callbacks and read by ProcessReport after
    ''' the wait loop ends. LaunchPositionReport resets both before each send.
    ''' </summary>
    Private _CreateReportMessage As String = ""
    Private booReportCreated As Boolean = False

    Private Sub frmPositionReport4DAP_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' The caption is reapplied on every activation, not only at load.
        CoreRoutines.SetupFormCaption(Me, "Position Invalid Account Report (Standard)", "", "")
    End Sub

    Private Sub frmPositionReport4DAP_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        SetUpStatusStrips()

        LoadIcons()

        ChangeDatePickerStyle(Me, TELTANOREnumerations.TELTANORDatePickerStyle.NumericOnly)

        ClearDates(Me)

        ' This fills the year and sort combos, whose selected values LaunchPositionReport reads
        ' when building the request.
        LoadDropDowns()
    End Sub

    Public Sub mnuOptionsCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsbCancel.Click, mnuOptionsCancel.Click
        Me.Close()
    End Sub

    Public Sub mnuOptionsSendReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsbProcess.Click, mnuOptionsSendReport.Click

        ProcessReport()

    End Sub

    Private Sub LoadDropDowns()
        Dim lngLowerYear As Integer
        Dim lngStartYear As Integer

        Dim oRow As DataRow

        Dim i As Integer = 0

        _FYDataSet.Clear()
        _FYDataSet.Columns.Add("Value", Type.GetType("System.String"))
        _FYDataSet.Columns.Add("Description", Type.GetType("System.String"))

        'Get currentYear----------------------------------------------------------------------------------------
        lngLowerYear = (CInt(UserYear) - 5)

        'Convert this year to four digit number
        lngStartYear = CInt(getFullYear(UserYear)) - 5
        ' The loop adds eleven rows centred on the user's year: if getFullYear gives N, the values
        ' run from ShortYear(N-5) to ShortYear(N+5), with the same text as both value and
        ' description.
        For i = 0 To 10
            oRow = _FYDataSet.NewRow
            oRow("Value") = ShortYear(lngStartYear + i)
            oRow("Description") = ShortYear(lngStartYear + i)

            _FYDataSet.Rows.Add(oRow)
        Next i

        cboYear.DataSource = _FYDataSet
        cboYear.DisplayMember = "Description"
        cboYear.ValueMember = "Value"

        Try
            ' This preselects the user's year; any error from the assignment is swallowed so
            ' loading continues.
            cboYear.SelectedValue = UserYear
        Catch exc As Exception

        End Try

        'Load sort option------------------------------------------------------------------------
        Dim strSortColumn As String
        Dim strSortOrder As String
        Dim strSortFormat As String

        strSortColumn = ""
        strSortOrder = ""
        strSortFormat = ""
        strSortColumn = "Description"
        strSortOrder = " ASC"
        strSortFormat = "{0} {1}"


        _SortDataSet.Clear()
        _SortDataSet.Columns.Add("Value", Type.GetType("System.String"))
        _SortDataSet.Columns.Add("Description", Type.GetType("System.String"))

        oRow = _SortDataSet.NewRow
        oRow("Value") = "1"
        oRow("Description") = "1 - Position number and account"
        _SortDataSet.Rows.Add(oRow)

        oRow = _SortDataSet.NewRow
        oRow("Value") = "2"
        oRow("Description") = "2 - Position name and account"
        _SortDataSet.Rows.Add(oRow)


        Try
            ' With these settings the sort string is "Description  ASC", so option 1 lists first.
            ' The combo is bound to the table, so it shows the DefaultView order.
            _SortDataSet.DefaultView.Sort = String.Format(strSortFormat, strSortColumn, strSortOrder)
        Catch exc As Exception

        End Try

        cboSort.DataSource = _SortDataSet
        cboSort.DisplayMember = "Description"
        cboSort.ValueMember = "Value"

        SetDroppedWidth(cboSort, "Description", 0, True)

        Try
            ' The default is sorting by position number and account; a failure here is ignored.
            cboSort.SelectedValue = "1"
        Catch exc As Exception

        End Try

    End Sub

    Private Sub ProcessReport()

        ' DoEvents in the wait loop lets clicks and shortcuts run again in the middle of a
        ' request, and this guard stops a second send from nesting inside the first.
        If _IsProcessing Then Exit Sub

        If ValidData() Then
            LaunchPositionReport()
            ' booReportCreated is set only by status 03 in ProcessLaunchPositionReport. A timeout,
            ' a server error, an unknown status or a build failure all take the failure branch,
            ' each with its own message.
            If booReportCreated Then
                DisplayStatus("Report created: " & _CreateReportMessage.Trim)
                MessageBox.Show("Report created: " & _CreateReportMessage.Trim, "Report Created", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                DisplayStatus(_CreateReportMessage.Trim)
                MessageBox.Show(_CreateReportMessage.Trim, "Report Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

    End Sub

    Private Function ValidData() As Boolean


        Return True

    End Function

    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, CType(1, TELTANOREnumerations.TELTANORStatusStripMode), CType(0, TELTANOREnumerations.DATA_FORM_MODE))
        _SSManager.DataAccessModePanel.Visible = False
    End Sub

    Private Sub LoadIcons()

        Me.Icon = GetTELTANORIcon("icoWRITE24")

        tsbProcess.Image = GetTELTANORIcon("icoEXECUTE24").ToBitmap
        tsbProcess.ToolTipText = "Submit [Ctrl+S]"
        mnuOptionsSendReport.Image = GetTELTANORIcon("icoEXECUTE24").ToBitmap

        tsbCancel.Image = GetTELTANORIcon("icoCANCEL24").ToBitmap
        tsbCancel.ToolTipText = "Cancel/Close [F12]"
        mnuOptionsCancel.Image = GetTELTANORIcon("icoCANCEL24").ToBitmap

    End Sub
    Public Sub DisplayStatus(ByVal msg As String)

        ' This guards against calls made before SetUpStatusStrips has run at load.
        If _SSManager IsNot Nothing Then
            _SSManager.setStatusMessage(msg)
        End If

    End Sub

    Private Function LaunchPositionReport() As String()

        Dim strReturn() As String = Nothing

        ' The shared callback object is prepared for this request with caching off and status
        ' messages shown.
        _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        _SCB.ResetRecords()
        _SCB.SuppressStatus = False

        'Flag reset
        booReportCreated = False
        _CreateReportMessage = ""


        Dim strSendString As String = ""
        ' A missing selection makes ToString throw here; nothing is sent and the error becomes
        ' the failure message.
        Try
            ' Request layout, 1-based: columns 1-4 hold "DAP ", 5 holds "4", 6-35 the title, 36
            ' the sort value, 37-57 spaces and 58-59 the year. A Mid assignment never grows the
            ' string and copies at most the given length, so a 40-character title keeps only its
            ' first 30 characters and the string stays 59 long.
            strSendString = strSendString.PadRight(59, " "c)
            Mid(strSendString, 1, 4) = "DAP "
            Mid(strSendString, 5, 1) = "4"
            Mid(strSendString, 6, 30) = txtReportTitle.Text.PadRight(30, " "c)
            Mid(strSendString, 36, 1) = cboSort.SelectedValue.ToString
            Mid(strSendString, 58, 2) = cboYear.SelectedValue.ToString
        Catch exc As Exception
            _CreateReportMessage = exc.Message
            Return strReturn
        End Try

        DisplayStatus("Registering Callback Delegate..")

        ' The handlers are hooked for each request and unhooked by remDatabaseEventHandles on
        ' every terminal status or timeout, so they don't pile up across runs.
        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessLaunchPositionReport
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        DisplayStatus("Sending query to server..")
        _SearchSocket = _MySocketProxy

        _SearchSocket.TaskInfo = _
             New TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")

        Dim CommandInfo As TELTANORDataStructures.ServerCommandInfo = _
            New TELTANORDataStructures.ServerCommandInfo(_SearchSocket.TaskInfo, "06", "01", "00", "N", _
                                                    strSendString)
        _IsProcessing = True

        With _SearchSocket
            .CommandInfo = CommandInfo
            .SendCommand(.TaskInfo, .CommandInfo)
        End With

        DisplayStatus("Query sent waiting for server..")
        ' The loop blocks this method while still pumping window messages; only a callback setting
        ' _IsProcessing to False ends it.
        Do While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        Loop

        Return strReturn


    End Function

    Private Sub ProcessLaunchPositionReport(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Dim strCallIdentifier As String = "HRE.HRMFMN2.GENERAL.06.01"
        Dim intRecordSize As Integer
        Dim intNumRecs As Integer

        ' Replies are filtered on the full call identifier, which is built by joining task parts
        ' such as HRE, HRMFMN2, GENERAL, 06 and 01 into HRE.HRMFMN2.GENERAL.06.01. Replies to
        ' other commands on the shared callback are ignored.
        If (MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strCallIdentifier) Then
            If (MH.strCmd = "06" And MH.strOption = "01") Then
                intRecordSize = CInt(MH.strRec_Size)
                intNumRecs = CInt(MH.strNum_Recs)

                ' Statuses 01 and 02 keep the wait going. Status 03, status 04 and any other
                ' status end the wait, unhook the callbacks and leave the outcome in
                ' _CreateReportMessage.
                Select Case MH.strStatus
                    Case "01" 'OK
                        _IsProcessing = True
                        _CreateReportMessage = ""
                    Case "02" 'Data Record
                        _IsProcessing = True
                    Case "03" 'Report Creation
                        DisplayStatus("")
                        ' Only the first ten characters of the reply are kept; ProcessReport shows
                        ' them after "Report created: ".
                        _CreateReportMessage = Mid(strInfo, 1, 10)
                        booReportCreated = True
                        remDatabaseEventHandles()
                        _IsProcessing = False
                    Case "04" 'Error creation
                        DisplayStatus("")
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

    Private Sub remDatabaseEventHandles()
        ' Each removal is wrapped on its own, so a failure on one still lets the other run.
        Try
            RemoveHandler _SCB.NotifyProcessCommand, AddressOf ProcessLaunchPositionReport
        Catch ex As Exception

        End Try

        Try
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception

        End Try
    End Sub

    Private Sub HandleTimeout(ByVal sender As Object)

        ' Clearing the flag ends the wait loop. booReportCreated stays False, so ProcessReport
        ' shows this message as a failure.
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
