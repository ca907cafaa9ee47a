' Collects a position date range, fiscal year, sort order and output format, packs them into a
' 60-character fixed-width record and sends it to a server task, then waits for the server's
' reply. Load sets up the status strip, icons, date pickers and the three combo boxes. The send
' button or menu runs ProcessReport, which validates the dates and calls LaunchPositionReport;
' that method registers callbacks on _SCB, sends the command and pumps window messages until
' ProcessLaunchPositionReport or HandleTimeout clears _IsProcessing. Those handlers leave the
' outcome in _CreateReportMessage and booReportCreated, which ProcessReport then shows to the
' user.
Option Strict Off
Option Explicit On
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.TELTANORNetBase

Partial Friend Class frmPositionReport3DAP
	Inherits System.Windows.Forms.Form
	
	Private _SSManager As TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager
	Private _FYDataSet As New DataTable("FYDataSet")
	Private _TypeDataSet As New DataTable("TypeDataSet")
	Private _SortDataSet As New DataTable("SortDataSet")
	''' <summary>
	''' Being Shared, this busy flag is common to every instance of this form, so a request pending
	''' in one window makes ProcessReport return at once in any other; it is also the condition of
	''' the wait loop in LaunchPositionReport.
	''' </summary>
	Private Shared _IsProcessing As Boolean
	Private Shared _SearchSocket As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy
	''' <summary>
	''' Outcome text set by the callback or timeout handler and read by ProcessReport; on success it
	''' holds the text shown after "Report created: ", otherwise the failure text.
	''' </summary>
	Private _CreateReportMessage As String = ""
	''' <summary>
	''' Set True only by status "03" in ProcessLaunchPositionReport; LaunchPositionReport resets it
	''' before each request.
	''' </summary>
	Private booReportCreated As Boolean = False
	
	Private Sub frmPositionReport3DAP_Activated(sender As Object, e As System.EventArgs) Handles MyBase.Activated
		SetupFormCaption(Me, "Authorized Position Report (Abbreviated Format) (Standard)", "", "")
	End Sub
	
	Private Sub frmPositionReport3DAP_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		SetUpStatusStrips()
		LoadIcons()
		ChangeDatePickerStyle(Me, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.teltanorDateCurrent)
		ClearDates(Me)

		LoadDropDowns()
	End Sub
	
	Public Sub mnuOptionsCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsbCancel.Click, mnuOptionsCancel.Click
		Me.Close()
	End Sub
	
	Public Sub mnuOptionsSendReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsbProcess.Click, mnuOptionsSendReport.Click
		ProcessReport()
	End Sub

	Private Sub LoadDropDowns()
		Dim dr As DataRow
		Dim intCtr As Integer
		Dim intYear As Integer
		Dim strSort As String
		Dim strDir As String
		Dim strSortFormat As String
		
		_FYDataSet.Clear()
		_FYDataSet.Columns.Add("Value", Type.GetType("System.String"))
		_FYDataSet.Columns.Add("Description", Type.GetType("System.String"))
		
		intYear = CInt(TELTANORClass.UserYear) - 5
		' The list spans the full user year minus 5 through plus 5, eleven entries from intCtr 0
		' to 10, each stored and shown as ShortYear of that year.
		intYear = CInt(getFullYear(TELTANORClass.UserYear)) - 5
		For intCtr = 0 To 10
			dr = _FYDataSet.NewRow
			dr.Item("Value") = ShortYear(intYear + intCtr)
			dr.Item("Description") = ShortYear(intYear + intCtr)
			_FYDataSet.Rows.Add(dr)
		Next intCtr
		cboYear.DataSource = _FYDataSet
		cboYear.DisplayMember = "Description"
		cboYear.ValueMember = "Value"
		Try
			' Any exception from selecting the user's year is ignored, leaving the combo on
			' whatever row binding selected.
			cboYear.SelectedValue = TELTANORClass.UserYear
		Catch ex As Exception
		End Try
		
		_TypeDataSet.Clear()
		_TypeDataSet.Columns.Add("Value", Type.GetType("System.String"))
		_TypeDataSet.Columns.Add("Description", Type.GetType("System.String"))
		
		dr = _TypeDataSet.NewRow
		dr.Item("Value") = "1"
		dr.Item("Description") = "1 - Include employee name if position is filled"
		_TypeDataSet.Rows.Add(dr)
		
		dr = _TypeDataSet.NewRow
		dr.Item("Value") = "2"
		dr.Item("Description") = "2 - Don't include employee name"
		_TypeDataSet.Rows.Add(dr)
		
		strSort = ""
		strDir = ""
		strSortFormat = ""
		strSort = "Description"
		strDir = " ASC"
		strSortFormat = "{0} {1}"
		Try
			' The format yields "Description  ASC"; every description starts with its value digit,
			' so ordering by description also orders by value.
			_TypeDataSet.DefaultView.Sort = String.Format(strSortFormat, strSort, strDir)
		Catch ex As Exception
		End Try
		cboFormat.DataSource = _TypeDataSet
		cboFormat.DisplayMember = "Description"
		cboFormat.ValueMember = "Value"
		SetDroppedWidth(cboFormat, "Description", 0, True)
		Try
			' Defaults to format 1, which includes employee names.
			cboFormat.SelectedValue = "1"
		Catch ex As Exception
		End Try
		
		_SortDataSet.Clear()
		_SortDataSet.Columns.Add("Value", Type.GetType("System.String"))
		_SortDataSet.Columns.Add("Description", Type.GetType("System.String"))
		
		dr = _SortDataSet.NewRow
		dr.Item("Value") = "1"
		dr.Item("Description") = "1 - Position Number"
		_SortDataSet.Rows.Add(dr)
		
		dr = _SortDataSet.NewRow
		dr.Item("Value") = "2"
		dr.Item("Description") = "2 - Position Name"
		_SortDataSet.Rows.Add(dr)
		
		Try
			' Reuses the same sort string, so the sort options are also ordered by Description.
			_SortDataSet.DefaultView.Sort = String.Format(strSortFormat, strSort, strDir)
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
	End Sub
	
	Private Sub ProcessReport()
		' Application.DoEvents in LaunchPositionReport can deliver further clicks while a request
		' is pending; this check makes those clicks do nothing.
		If _IsProcessing Then Exit Sub
		If ValidData() = True Then
			LaunchPositionReport()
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
		Dim DateFrom As DateTime
		Dim DateThru As DateTime
		
		' Clears any earlier validation message before the checks run.
		DisplayStatus("")
		EndEditOnDatePicker(dtpPositionDateStart)
		EndEditOnDatePicker(dtpPositionDateEnd)
		
		DateFrom = dtpPositionDateStart.DateOnScreen
		DateThru = dtpPositionDateEnd.DateOnScreen
		
		' Checks run in order (start missing, end missing, end before start) and only the first
		' failure is shown, with focus moved to the offending picker; equal dates pass.
		If isZeroDate(DateFrom) Then
			DisplayStatus("Both dates are required")
			FocusDatePicker(Me, dtpPositionDateStart)
			ValidData = False
		ElseIf isZeroDate(DateThru) Then 
			DisplayStatus("Both dates are required")
			FocusDatePicker(Me, dtpPositionDateEnd)
			ValidData = False
		ElseIf DateThru < DateFrom Then 
			DisplayStatus("Ending date cannot be earlier than starting date")
			FocusDatePicker(Me, dtpPositionDateEnd)
			ValidData = False
		Else
			ValidData = True
		End If
	End Function
	
	Private Sub SetUpStatusStrips()
		_SSManager = New TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager(Me)
		_SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANOREnumerations.TELTANORStatusStripMode.STD_PROGRESS, TELTANOREnumerations.DATA_FORM_MODE.READ_MODE)
		_SSManager.DataAccessModePanel.Visible = False
	End Sub
	
	Private Sub LoadIcons()
		Me.Icon = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoWRITE24")
		Me.tsbProcess.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoEXECUTE24").ToBitmap
		Me.tsbProcess.ToolTipText = "Submit [Ctrl+S]"
		Me.mnuOptionsSendReport.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoEXECUTE24").ToBitmap
		
		Me.tsbCancel.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap
		Me.tsbCancel.ToolTipText = "Cancel/Close [F12]"
		Me.mnuOptionsCancel.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap
	End Sub
	
	Sub DisplayStatus(ByVal msg As String)
		' _SSManager is created in Load, so a message sent before then is silently dropped.
		If _SSManager IsNot Nothing Then
			_SSManager.setStatusMessage(msg)
		End If
	End Sub

	Private Function LaunchPositionReport() As String()
		Dim arrResults() As String = Nothing

		' Caching is turned off and the records are reset so results from an earlier request
		' cannot leak into this one.
		_SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
		_SCB.ResetRecords()
		_SCB.SuppressStatus = False
		booReportCreated = False
		_CreateReportMessage = ""

		Dim strSpacedText As String = ""
		Dim sinfo As TELTANORDataStructures.ServerCommandInfo

		Try
			'Spaced Data Rec (60 Bytes)
			'20080311 - Initial Version

			strSpacedText = strSpacedText.PadRight(60, Chr(32))
			Mid(strSpacedText, 1, 4) = "DAP "
			Mid(strSpacedText, 5, 1) = "3"
			' The Mid statement never changes the string's length and writes at most 30 characters
			' here, so a longer title is cut to 30.
			Mid(strSpacedText, 6, 30) = txtReportTitle.Text.PadRight(30, Chr(32))
			Mid(strSpacedText, 36, 1) = cboSort.SelectedValue.ToString
			Mid(strSpacedText, 37, 1) = cboFormat.SelectedValue.ToString
			Mid(strSpacedText, 38, 8) = getMMDDYYYYDateNoFormatFromDate(dtpPositionDateStart.DateOnScreen)
			Mid(strSpacedText, 48, 8) = getMMDDYYYYDateNoFormatFromDate(dtpPositionDateEnd.DateOnScreen)
			Mid(strSpacedText, 58, 2) = cboYear.SelectedValue.ToString
		Catch ex As Exception
			' A failure while building the record, such as a combo with no selected value, becomes
			' the failure text; no handler is registered yet and ProcessReport reports it.
			_CreateReportMessage = ex.Message
			Return arrResults
		End Try

		DisplayStatus("Registering Callback Delegate..")
        ' Handlers are attached before the command is sent so that no reply can arrive unheard;
        ' remDatabaseEventHandles detaches them on a final status or a timeout.
        AddHandler _SCB.NotifyProcessCommand, AddressOf Me.ProcessLaunchPositionReport
		AddHandler _SCB.NotifyServerTimeout, AddressOf Me.HandleTimeout

		DisplayStatus("Sending query to server..")
		_SearchSocket = _MySocketProxy
		_SearchSocket.TaskInfo = New TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
		' Command "06" and option "01" under task HRE/HRMFMN2/GENERAL must match the filter in
		' ProcessLaunchPositionReport, or replies are ignored.
		sinfo = New TELTANORDataStructures.ServerCommandInfo(_SearchSocket.TaskInfo, "06", "01", "00", "N", strSpacedText)
		' The flag is raised before SendCommand, so a reply that clears it during the send is not
		' overwritten afterwards.
		_IsProcessing = True
		With _SearchSocket
			.CommandInfo = sinfo
			.SendCommand(.TaskInfo, .CommandInfo)
		End With
		DisplayStatus("Query sent waiting for server..")

		'Keep the Windows Messages Flowing until the Callback flag is flipped to notify us that
		'the server has finished the report request
		Do While _IsProcessing = True
			' Busy-waits while letting the form and the socket callbacks run; the loop ends only
			' when a handler sets _IsProcessing to False.
			Application.DoEvents()
		Loop

		LaunchPositionReport = arrResults
	End Function


    Private Sub ProcessLaunchPositionReport(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Dim strAppModTask As String = "HRE.HRMFMN2.GENERAL.06.01"
        Dim intRecSize As Integer
        Dim intNumRecs As Integer

        ' Replies for other tasks or commands can reach this handler through _SCB; the joined
        ' header fields must equal strAppModTask exactly, with only the app, module and task parts
        ' trimmed.
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strAppModTask Then
            If MH.strCmd = "06" And MH.strOption = "01" Then
                intRecSize = CInt(MH.strRec_Size)
                intNumRecs = CInt(MH.strNum_Recs)
                ' "01" and "02" keep the wait going, "01" also clearing the message; "03" is
                ' success and "04" a server-reported failure, both ending the wait.
                Select Case MH.strStatus
                    Case "01"
                        _IsProcessing = True
                        _CreateReportMessage = ""
                        Exit Sub
                    Case "02"
                        _IsProcessing = True
                        Exit Sub
                    Case "03"
                        DisplayStatus("")
                        ' Only the first 10 characters of the reply are kept for the success
                        ' message.
                        _CreateReportMessage = Mid(strInfo, 1, 10)
                        booReportCreated = True
                        ' Handlers are detached before the flag is cleared, so nothing more
                        ' reaches this form once the wait ends.
                        remDatabaseEventHandles()
                        _IsProcessing = False
                        Exit Sub
                    Case "04"
                        DisplayStatus("")
                        _CreateReportMessage = strInfo
                        remDatabaseEventHandles()
                        _IsProcessing = False
                        Exit Sub
                    ' An unknown status leaves booReportCreated False, so ProcessReport reports
                    ' a failure with this text.
                    Case Else
                        DisplayStatus("Unknown error ocurred..")
                        _CreateReportMessage = "Unknown error ocurred.."
                        remDatabaseEventHandles()
                        _IsProcessing = False
                        Exit Sub
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Called on each path that ends a request; each RemoveHandler is wrapped on its own so one
    ''' failure does not skip the other.
    ''' </summary>
    Private Sub remDatabaseEventHandles()
        Try
            RemoveHandler _SCB.NotifyProcessCommand, AddressOf Me.ProcessLaunchPositionReport
        Catch ex As Exception
        End Try
        Try
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' booReportCreated stays False from the reset in LaunchPositionReport, so the timeout is
    ''' reported as the failure.
    ''' </summary>
    Private Sub HandleTimeout(ByVal sender As Object)
		remDatabaseEventHandles()
		' Clearing the flag lets the wait loop in LaunchPositionReport return, and ProcessReport
		' then shows this message as a failure.
		_IsProcessing = False
		_CreateReportMessage = "Server timed out"
		DisplayStatus("Server timed out")

		Try
			' Any exception from CloseProgress is swallowed so the timeout path always finishes.
			TELTANORSystem.TELTANORNetBase.TELTANORGlobal.CloseProgress()
		Catch ex As Exception
		End Try
	End Sub
End Class
