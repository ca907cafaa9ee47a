' Collects report options on a form (year, sort order, SSN masking, title and a benefit-projection
' flag) and packs them into a fixed-width 60-character buffer. The buffer is sent through the
' shared socket proxy as command 06/01 to task HRE/HRMFMN2/GENERAL. LaunchPositionReport then
' spins on Application.DoEvents while the shared _IsProcessing flag is set.
' ProcessLaunchPositionReport or HandleTimeout clears that flag and leaves the outcome in
' booReportCreated and _CreateReportMessage, which ProcessReport shows in the status strip and a
' message box. The callback handlers are attached on each send and detached by
' remDatabaseEventHandles on every final status and on timeout.
Option Explicit On
Option Strict On
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports TELTANORSystem.GUI.Forms

Partial Friend Class frmPositionReport2DAP
    Inherits System.Windows.Forms.Form

#Region "Private Controls"
    ''' <summary>
    ''' Created in SetUpStatusStrips during Load; DisplayStatus skips the call while this is still
    ''' Nothing.
    ''' </summary>
    Private _SSManager As TELTANORStatusStripManager
#End Region

#Region "Private Data Sets"
    ''' <summary>
    ''' Backing tables for the year, sort and SSN combo boxes; each gets a string Value and
    ''' Description column in LoadDropDowns.
    ''' </summary>
    Private _FYDataSet As New DataTable("FYDataSet")
    Private _SortDataSet As New DataTable("SortDataSet")
    Private _SSNDataSet As New DataTable("SSNDataSet")
#End Region

#Region "Private Members"
    ''' <summary>
    ''' Shared by every instance of this form: while True, ProcessReport ignores new requests and
    ''' the wait loop in LaunchPositionReport keeps spinning.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy


    Private _OrganizationLevel As String = ""
    ''' <summary>
    ''' Outcome text shown to the user: the first 10 characters of the server info on success, the
    ''' server text on status 04, a fixed text on other statuses or timeout, or an exception message
    ''' if the buffer could not be built.
    ''' </summary>
    Private _CreateReportMessage As String = ""
    ''' <summary>
    ''' Set True only by status 03, so a timeout, an unknown status or an early return all count as
    ''' failure.
    ''' </summary>
    Private booReportCreated As Boolean = False

#End Region

    ' Various Form Events
    Private Sub frmPositionReport2DAP_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        SetupFormCaption(Me, "Employee Position Report (Standard)", "", "")
    End Sub
    Private Sub frmPositionReport2DAP_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetUpStatusStrips()
        LoadIcons()
        ChangeDatePickerStyle(Me, TELTANORDatePickerStyle.TELTANOR_ComboDate)
        ClearDates(Me)


        LoadDropDowns()

    End Sub
    ' Form events
#Region "Main Menu Events"

    Public Sub mnuOptionsCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptionsCancel.Click, tsbCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The menu item and the toolbar button share this handler, so both go through the re-entry
    ''' guard in ProcessReport.
    ''' </summary>
    Public Sub mnuOptionsSendReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptionsSendReport.Click, tsbProcess.Click
        ProcessReport()
    End Sub
#End Region

    Private Sub LoadDropDowns()
        Dim Desc As String
        Dim FisYear As Integer
        Dim row As DataRow
        Dim iProcessYear As Integer

        '' Fiscal Year
        _FYDataSet.Clear()
        _FYDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
        _FYDataSet.Columns.Add("Description", System.Type.GetType("System.String"))

        iProcessYear = CInt(TELTANORClass.UserYear) - 5
        ' The list holds 11 years, from five before to five after the user's full year; a full
        ' year Y gives entries Y-5 through Y+5, each passed through ShortYear for both value and
        ' text.
        FisYear = CInt(getFullYear(TELTANORClass.UserYear)) - 5

        For i As Integer = 0 To 10
            row = _FYDataSet.NewRow()
            row.Item("Value") = ShortYear(FisYear + i)
            row.Item("Description") = ShortYear(FisYear + i)
            _FYDataSet.Rows.Add(row)
        Next i

        cboYear.DataSource = _FYDataSet
        cboYear.DisplayMember = "Description"
        cboYear.ValueMember = "Value"

        Try
            ' Any exception from selecting the user's year is swallowed, leaving the combo on its
            ' bound default.
            cboYear.SelectedValue = TELTANORClass.UserYear
        Catch ex As Exception

        End Try

        Desc = ""
        Dim strCol, strOrder, strSort As String

        strCol = ""
        strOrder = ""
        strSort = ""
        strCol = "Description"
        strOrder = " ASC"
        strSort = "{0} {1}"

        '' SORT OPTION
        _SortDataSet.Clear()
        _SortDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
        _SortDataSet.Columns.Add("Description", System.Type.GetType("System.String"))


        row = _SortDataSet.NewRow()
        row.Item("Value") = "1"
        row.Item("Description") = "1 - Employee Name"
        _SortDataSet.Rows.Add(row)

        row = _SortDataSet.NewRow()
        row.Item("Value") = "2"
        row.Item("Description") = "2 - Position Number"
        _SortDataSet.Rows.Add(row)

        Try
            ' The format yields a sort on Description ascending; "1 - ..." sorts before "2 - ...",
            ' so the display order follows the values.
            _SortDataSet.DefaultView.Sort = String.Format(strSort, strCol, strOrder)
        Catch ex As Exception

        End Try

        cboSort.DataSource = _SortDataSet
        cboSort.DisplayMember = "Description"
        cboSort.ValueMember = "Value"
        SetDroppedWidth(cboSort, "Description", 0, True)

        Try
            cboSort.SelectedValue = "1"
        Catch ex As Exception

        End Try

        ' SSN masking choices; the first entry's value is "00" though it shows "0", while the
        ' others are single characters.
        _SSNDataSet.Clear()
        _SSNDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
        _SSNDataSet.Columns.Add("Description", System.Type.GetType("System.String"))

        row = _SSNDataSet.NewRow()
        row.Item("Value") = "00"
        row.Item("Description") = "0"
        _SSNDataSet.Rows.Add(row)

        row = _SSNDataSet.NewRow()
        row.Item("Value") = "1"
        row.Item("Description") = "1"
        _SSNDataSet.Rows.Add(row)

        row = _SSNDataSet.NewRow()
        row.Item("Value") = "2"
        row.Item("Description") = "2"
        _SSNDataSet.Rows.Add(row)

        row = _SSNDataSet.NewRow()
        row.Item("Value") = "3"
        row.Item("Description") = "3"
        _SSNDataSet.Rows.Add(row)

        row = _SSNDataSet.NewRow()
        row.Item("Value") = "4"
        row.Item("Description") = "4"
        _SSNDataSet.Rows.Add(row)

        row = _SSNDataSet.NewRow()
        row.Item("Value") = "5"
        row.Item("Description") = "5"
        _SSNDataSet.Rows.Add(row)

        row = _SSNDataSet.NewRow()
        row.Item("Value") = "6"
        row.Item("Description") = "6"
        _SSNDataSet.Rows.Add(row)

        row = _SSNDataSet.NewRow()
        row.Item("Value") = "7"
        row.Item("Description") = "7"
        _SSNDataSet.Rows.Add(row)

        row = _SSNDataSet.NewRow()
        row.Item("Value") = "8"
        row.Item("Description") = "8"
        _SSNDataSet.Rows.Add(row)

        row = _SSNDataSet.NewRow()
        row.Item("Value") = "9"
        row.Item("Description") = "9"
        _SSNDataSet.Rows.Add(row)

        row = _SSNDataSet.NewRow()
        row.Item("Value") = "L"
        row.Item("Description") = "L"
        _SSNDataSet.Rows.Add(row)

        row = _SSNDataSet.NewRow()
        row.Item("Value") = "R"
        row.Item("Description") = "R"
        _SSNDataSet.Rows.Add(row)

        cboSSN.DataSource = _SSNDataSet
        cboSSN.DisplayMember = "Description"
        cboSSN.ValueMember = "Value"
        SetDroppedWidth(cboSSN, "Description", 0, True)

        Try
            cboSSN.SelectedValue = "00"
        Catch ex As Exception

        End Try

    End Sub
    Private Sub ProcessReport()
        ' Re-entry guard, needed because the wait loop pumps UI events and a second click could
        ' otherwise start another send.
        If _IsProcessing Then Exit Sub

        ' ValidData currently always returns True, so every request reaches the server.
        If ValidData() Then
            ' Blocks until the callback or timeout clears _IsProcessing; if the buffer fails to
            ' build it returns at once with the exception text as the message.
            LaunchPositionReport()
            If booReportCreated = True Then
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
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORStatusStripMode.Mode_ActivityClass, DATA_FORM_MODE.QUERY_MODE)
        _SSManager.DataAccessModePanel.Visible = False

    End Sub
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
        If _SSManager IsNot Nothing Then
            _SSManager.setStatusMessage(msg)
        End If
    End Sub
    Private Function LaunchPositionReport() As String()
        ' This routine will launch the standard report 2
        Dim strArgsOut() As String = Nothing
        Dim CI As ServerCommandInfo
        Dim strBuff As String


        ' Callback state and the previous outcome are reset so a stale result cannot be reported
        ' for this request.
        _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        _SCB.ResetRecords()
        _SCB.SuppressStatus = False
        booReportCreated = False
        _CreateReportMessage = ""


        strBuff = ""
        ' If any selected value is Nothing, ToString throws here; nothing is sent and the error
        ' becomes the failure message.
        Try
            ' Layout: 1-4 "DAP ", 5 report number, 6-35 title, 36 sort, 37 benefit flag, 38-57
            ' left blank, 58-59 year, 60 SSN masking.
            strBuff = strBuff.PadRight(60, " "c)
            Mid$(strBuff, 1, 4) = "DAP "                   ' Report Type
            Mid$(strBuff, 5, 1) = "2"                      ' Report Number
            ' The Mid statement never changes the string's length, so a title longer than 30
            ' characters is cut to its first 30.
            Mid$(strBuff, 6, 30) = txtReportTitle.Text.PadRight(30, " "c)                'Report Header
            Mid$(strBuff, 36, 1) = cboSort.SelectedValue.ToString           'Sort Option
            Mid$(strBuff, 37, 1) = BooleanToHPYesNo(qchkIncludeBenefitProjection.Checked) 'Incl Benefit Projection
            Mid$(strBuff, 58, 2) = cboYear.SelectedValue.ToString          'Enter Calendar Year
            ' Only one character is written at position 60, so the "00" value sends "0".
            Mid$(strBuff, 60, 1) = cboSSN.SelectedValue.ToString              'SSN Masking

        Catch e As Exception
            _CreateReportMessage = e.Message
            Return strArgsOut
        End Try

        DisplayStatus("Registering Callback Delegate..")
        ' Attached for each request and detached once a final status or a timeout arrives, so
        ' replies are not handled twice across requests.
        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessLaunchPositionReport
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        DisplayStatus("Sending query to server..")

        _SearchSocket = _MySocketProxy

        _SearchSocket.TaskInfo = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' Command "06" option "01" is the key the callback checks before acting on a reply.
        CI = New ServerCommandInfo(_SearchSocket.TaskInfo, "06", "01", "00", "N", strBuff)

        ' The flag is set before SendCommand so that a reply clearing it is not overwritten
        ' afterwards.
        _IsProcessing = True
        With _SearchSocket
            .CommandInfo = CI
            .SendCommand(.TaskInfo, .CommandInfo)
        End With
        DisplayStatus("Query sent waiting for server..")

        ' Busy wait that keeps the form responsive; only a callback or HandleTimeout setting the
        ' flag to False ends it.
        While _IsProcessing
            Application.DoEvents()
        End While

        ' strArgsOut is never filled, so callers get Nothing; the result travels through the form
        ' fields.
        Return strArgsOut
    End Function
    Private Sub ProcessLaunchPositionReport(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        Dim strPositionReportInquiry2 As String = "HRE.HRMFMN2.GENERAL.06.01"

        ' The callback object can carry other traffic, so any message whose
        ' app.module.task.cmd.option key differs from this report's is ignored.
        If Not MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strPositionReportInquiry2 Then Exit Sub
        If MH.strCmd = "06" And MH.strOption = "01" Then
            Dim intRecSize As Integer = CInt(MH.strRec_Size)
            Dim intNumRecs As Integer = CInt(MH.strNum_Recs)
            Dim strStatus As String = MH.strStatus

            ' Statuses 01 and 02 mean keep waiting. 03 means success and 04 means failure with the
            ' server's text. Any other status is a failure with its own message.
            Select Case strStatus
                Case "01"
                    _IsProcessing = True
                    _CreateReportMessage = ""
                Case "02"
                    ' do nothing
                    _IsProcessing = True
                Case "03"
                    DisplayStatus("")
                    ' Only the first 10 characters of the reply are kept; ProcessReport prefixes
                    ' them with "Report created: ".
                    _CreateReportMessage = Mid(strInfo, 1, 10)
                    booReportCreated = True
                    remDatabaseEventHandles()
                    _IsProcessing = False
                Case "04"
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
    End Sub
    ''' <summary>
    ''' Each RemoveHandler sits in its own Try, so a failure on the first does not stop the second
    ''' from being removed.
    ''' </summary>
    Private Sub remDatabaseEventHandles()
        Try
            RemoveHandler _SCB.NotifyProcessCommand, AddressOf ProcessLaunchPositionReport
        Catch G As Exception
        End Try
        Try
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Ends the wait as a failure: booReportCreated stays False, so ProcessReport shows "Server
    ''' timed out" with a warning.
    ''' </summary>
    Private Sub HandleTimeout(ByVal sender As Object)
        ' Handle the SERVER or TASK timeout events.

        remDatabaseEventHandles()

        _CreateReportMessage = "Server timed out"
        _IsProcessing = False

        DisplayStatus("Server timed out")
        Try
            ' Any error from CloseProgress is ignored so the timeout still completes.
            CloseProgress()
        Catch ex As Exception
        End Try


    End Sub

End Class
