' Collects a fiscal year, date range, sort choice and title, checks them, and sends them to the
' server as one fixed-width request, then reports whether a report was created. Loading the form
' builds the status strip, icons, date pickers and both combo tables. A Process click runs
' ProcessReport, then ValidData, then LaunchPositionReport, which registers two handlers on _SCB,
' sends the command and pumps messages until ProcessLaunchPositionReport or HandleTimeout clears
' the shared _IsProcessing flag. The outcome comes back through booReportCreated and
' _CreateReportMessage, and every ending path must remove both handlers.
#Region "Imports Block"

Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.TELTANORNetBase
#End Region

Partial Friend Class frmPositionReport5
    Inherits System.Windows.Forms.Form

#Region "Private Declarations"
    ''' <summary>
    ''' Stays Nothing until SetUpStatusStrips runs, which is why DisplayStatus checks it first.
    ''' </summary>
    Private _SSManager As TELTANORStatusStripManager

    ''' <summary>
    ''' Filled by LoadDropDowns, which adds its columns, so that method expects to run once per form
    ''' instance.
    ''' </summary>
    Private _FYDataSet As New DataTable("FYDataSet")
    Private _SortDataSet As New DataTable("SortDataSet")

    ' these are variables used to process the server response
    Private Shared _IsProcessing As Boolean

    ' the socket for this connection
    Private Shared _SearchSocket As TELTANORSocketProxy

    ''' <summary>
    ''' Holds the text shown after a request: an exception message, the server's error text, the
    ''' first 10 characters of a success reply, or the timeout text.
    ''' </summary>
    Private _CreateReportMessage As String = ""
    ''' <summary>
    ''' Reset at the start of each launch and set to True only when status "03" arrives.
    ''' </summary>
    Private booReportCreated As Boolean = False

#End Region

#Region "Form Level Events"
    ''' <summary>
    ''' The caption is reapplied each time the form becomes active.
    ''' </summary>
    Private Sub frmPositionReport5_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated

        SetupFormCaption(Me, "Position Account Distribution <> 100% Report (Enhanced)", "", "")

    End Sub

    ''' <summary>
    ''' Status strips come first so DisplayStatus has a manager, and dates are cleared after the
    ''' picker style is applied.
    ''' </summary>
    Private Sub frmPositionReport5_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        SetUpStatusStrips()
        LoadIcons()
        ChangeDatePickerStyle(Me, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle._QSSL_ADVANCED_STYLE)
        ClearDates(Me)
        LoadDropDowns()

    End Sub

    ''' <summary>
    ''' Shared by the menu item and the toolbar button.
    ''' </summary>
    Public Sub mnuOptionsCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptionsCancel.Click, tsbCancel.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Shared by the menu item and the toolbar button.
    ''' </summary>
    Public Sub mnuOptionsSendReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptionsSendReport.Click, tsbProcess.Click
        ProcessReport()

    End Sub

#End Region

#Region "Private and Friend Methods"

    ''' <summary>
    ''' Builds both combo tables and binds them to their combos.
    ''' </summary>
    Private Sub LoadDropDowns()

        _FYDataSet.Clear()
        _FYDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
        _FYDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
        Dim orgYear As Integer = CInt(UserYear) - 5
        ' Example: if getFullYear gives 2020, y is 2015 and the loop adds eleven rows for
        ' ShortYear(2015) through ShortYear(2025).
        Dim y As Integer = CInt(getFullYear(UserYear)) - 5
        Dim fyRow As DataRow

        For i As Integer = 0 To 10
            fyRow = _FYDataSet.NewRow
            fyRow("Value") = ShortYear(y + i)
            fyRow("Description") = ShortYear(y + i)
            _FYDataSet.Rows.Add(fyRow)
        Next

        cboYear.DataSource = _FYDataSet
        cboYear.DisplayMember = "Description"
        cboYear.ValueMember = "Value"

        ' Selecting the user's year may fail; the error is swallowed so the form still loads.
        Try
            cboYear.SelectedValue = UserYear
        Catch ex As Exception

        End Try



        Dim strColumn As String = ""
        Dim strSortText As String = ""

        Dim strSort As String = ""
        Dim strA As String = ""

        strSort = ""
        strColumn = "Description"
        strSortText = ""

        strSortText = strColumn
        strA = " ASC"
        ' The format yields "Description  ASC", with two spaces because strA already starts with
        ' one.
        strSort = "{0} {1}"

        _SortDataSet.Clear()
        _SortDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
        _SortDataSet.Columns.Add("Description", System.Type.GetType("System.String"))

        Dim xRow As DataRow

        xRow = _SortDataSet.NewRow
        xRow("Value") = "1"
        xRow("Description") = "1 - Position name/number"
        _SortDataSet.Rows.Add(xRow)

        xRow = _SortDataSet.NewRow
        xRow("Value") = "2"
        xRow("Description") = "2 - Position number"
        _SortDataSet.Rows.Add(xRow)


        Try
            ' Sorting the default view sets the order the bound combo shows; "1 - ..." already
            ' sorts before "2 - ...", so the order stays the same.
            _SortDataSet.DefaultView.Sort = String.Format(strSort, strSortText, strA)
        Catch exSort As Exception

        End Try

        cboSort.DataSource = _SortDataSet
        cboSort.DisplayMember = "Description"
        cboSort.ValueMember = "Value"

        SetDroppedWidth(Me.cboSort, "Description", 0, True)

        Try
            cboSort.SelectedValue = "1"
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ProcessReport()
        ' _IsProcessing is Shared, so a request still pending in any open instance of this form
        ' blocks a new one.
        If _IsProcessing Then Exit Sub

        If ValidData() Then
            LaunchPositionReport()
            ' When the launch ends early or the server reports an error, the flag stays False and
            ' the stored text is shown as a failure.
            If booReportCreated Then
                DisplayStatus("Report created: " & _CreateReportMessage.Trim())
                MessageBox.Show("Report created: " & _CreateReportMessage.Trim(), "Report Created", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                DisplayStatus(_CreateReportMessage.Trim())
                MessageBox.Show(_CreateReportMessage.Trim(), "Report Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Checks run in order: start date in the fiscal year, end date in the fiscal year, then end
    ''' not before start. The first failure focuses the picker at fault, and equal dates pass.
    ''' </summary>
    Private Function ValidData() As Boolean

        DisplayStatus("")

        ' Commits any typed but unconfirmed edits so DateOnScreen reads what the user sees.
        EndEditOnDatePicker(Me.dtpDateStart)
        EndEditOnDatePicker(Me.dtpDateEnd)

        Dim datStart As Date = dtpDateStart.DateOnScreen
        Dim datEnd As Date = dtpDateEnd.DateOnScreen

        If Not IsDateInFiscalYear(cboYear.SelectedValue.ToString(), datStart) Then
            DisplayStatus("Start and end dates must be in the selected fiscal year")
            FocusDatePicker(Me, Me.dtpDateStart)
            Return False
        ElseIf Not IsDateInFiscalYear(cboYear.SelectedValue.ToString(), datEnd) Then
            DisplayStatus("Start and end dates must be in the selected fiscal year")
            FocusDatePicker(Me, Me.dtpDateEnd)
            Return False
        ElseIf datEnd < datStart Then
            DisplayStatus("End date cannot be earlier than start date")
            FocusDatePicker(Me, Me.dtpDateEnd)
            Return False
        End If

        Return True

    End Function

    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANOREnumerations.TELTANORStatusStripMode._QSSPK_RECORD_MODE, TELTANOREnumerations.DATA_FORM_MODE._QSSL_NO_MODE)
        ' The data access mode panel has no use on this report form and is hidden.
        _SSManager.DataAccessModePanel.Visible = False
    End Sub

    Private Sub LoadIcons()

        Me.Icon = GetTELTANORIcon("icoWRITE24")

        tsbProcess.Image = GetTELTANORIcon("icoEXECUTE24").ToBitmap()
        tsbProcess.ToolTipText = "Submit [Ctrl+S]"
        mnuOptionsSendReport.Image = GetTELTANORIcon("icoEXECUTE24").ToBitmap()

        tsbCancel.Image = GetTELTANORIcon("icoCANCEL24").ToBitmap()
        tsbCancel.ToolTipText = "Cancel/Close [F12]"
        mnuOptionsCancel.Image = GetTELTANORIcon("icoCANCEL24").ToBitmap()

    End Sub

    Public Sub DisplayStatus(msg As String)
        If _SSManager IsNot Nothing Then
            _SSManager.setStatusMessage(msg)
        End If
    End Sub


    ''' <summary>
    ''' The result reaches the caller through booReportCreated and _CreateReportMessage.
    ''' </summary>
    Private Function LaunchPositionReport() As String()

        Dim vntArray As String() = Nothing

        ' set up global callback flags
        _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        ' The shared callback object is reset before each request so earlier records and settings
        ' do not carry over.
        _SCB.ResetRecords()
        _SCB.SuppressStatus = False
        booReportCreated = False
        _CreateReportMessage = ""

        Dim strData As String = ""

        Try
            ' Builds a 60-character space-filled buffer. Columns 1-4 hold the code, 5 the report
            ' type, 6-35 the title, 36 the sort, 37-44 the start date, 47-54 the end date and
            ' 58-59 the year; the remaining columns stay spaces.
            strData = strData.PadRight(59 + 1, " "c)
            Mid$(strData, 1, 4) = "DAPN"
            Mid$(strData, 5, 1) = "5"
            ' The Mid$ statement replaces at most the stated length and never grows the string, so
            ' a title longer than 30 characters is cut at 30.
            Mid$(strData, 6, 30) = Me.txtReportTitle.Text.PadRight(30, " "c)
            Mid$(strData, 36, 1) = cboSort.SelectedValue.ToString()
            Mid$(strData, 37, 8) = getMMDDYYYYDateNoFormatFromDate(dtpDateStart.DateOnScreen)
            Mid$(strData, 47, 8) = getMMDDYYYYDateNoFormatFromDate(dtpDateEnd.DateOnScreen)
            Mid$(strData, 58, 2) = cboYear.SelectedValue.ToString()
        Catch ex As Exception
            _CreateReportMessage = ex.Message
            Return vntArray
        End Try

        DisplayStatus("Registering Callback Delegate..")

        ' Handlers are attached before sending so a quick reply is not missed, and each ending
        ' path detaches them.
        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessLaunchPositionReport
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        DisplayStatus("Sending query to server..")

        _SearchSocket = _MySocketProxy

        ' the proxy contains the task information (hence the parameter), information about the command must be provided (command number, options, type of data, and the data string)
        _SearchSocket.TaskInfo = New TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")

        ' create command info structure
        Dim ci As New TELTANORDataStructures.ServerCommandInfo(_SearchSocket.TaskInfo, "06", "01", "00", "N", strData)

        ' this flag will remain true until the server callback event sets it to false signifying the end of processing
        _IsProcessing = True

        ' send the command (command info  is now a property of the socket)
        With _SearchSocket
            .CommandInfo = ci
            .SendCommand(.TaskInfo, .CommandInfo)
        End With

        DisplayStatus("Query sent waiting for server..")

        ' Keeps the UI responsive while waiting. The loop has no time limit of its own and ends
        ' only when a callback clears the flag.
        Do While _IsProcessing
            Application.DoEvents()
        Loop

        Return vntArray

    End Function

    ''' <summary>
    ''' Ignores replies whose task and command do not match what LaunchPositionReport sent, so those
    ''' replies leave the wait loop running.
    ''' </summary>
    Private Sub ProcessLaunchPositionReport(sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)

        Dim currentRegistrationString As String = "HRE.HRMFMN2.GENERAL.06.01"

        ' this will trap for the cmd and option from the server
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = currentRegistrationString Then

            ' command, options and data type must match
            If MH.strCmd = "06" And MH.strOption = "01" Then

                Dim intRecSize As Integer = CInt(MH.strRec_Size)
                Dim intNumRecs As Integer = CInt(MH.strNum_Recs)

                ' "01" and "02" keep waiting, while "03", "04" and any other status end the
                ' request.
                Select Case MH.strStatus

                    Case "01" ' start of data (no records are sent)

                        _IsProcessing = True
                        _CreateReportMessage = ""

                    Case "02" ' intermediate packet

                        _IsProcessing = True

                    Case "03" ' last packet

                        DisplayStatus("")
                        ' Only the first 10 characters of the reply are kept for the success
                        ' message.
                        _CreateReportMessage = Mid$(strInfo, 1, 10)
                        booReportCreated = True

                        ' remove callback and free up window resource
                        remDatabaseEventHandles()
                        _IsProcessing = False

                    Case "04" ' error condition (server often sends a message) send using msgbox instead of status bar

                        DisplayStatus("")
                        ' The full server text is kept, and booReportCreated stays False, so
                        ' ProcessReport shows it as a failure.
                        _CreateReportMessage = strInfo

                        ' remove callback and free up window resource
                        remDatabaseEventHandles()
                        _IsProcessing = False

                    Case Else ' unknown error condition

                        DisplayStatus("Unknown error ocurred..")
                        _CreateReportMessage = "Unknown error ocurred.."

                        ' remove callback and free up window resource
                        remDatabaseEventHandles()
                        _IsProcessing = False

                End Select

            End If

        End If

    End Sub

    ''' <summary>
    ''' Detaching both handlers on every ending path means the next launch attaches each one only
    ''' once. Otherwise a second request would run each handler twice per event.
    ''' </summary>
    Private Sub remDatabaseEventHandles()

        Try
            RemoveHandler _SCB.NotifyProcessCommand, AddressOf ProcessLaunchPositionReport
        Catch ex As Exception

        End Try

        Try
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Removes the handlers first so a late reply cannot overwrite the timeout message, then clears
    ''' the flag to end the wait loop.
    ''' </summary>
    Private Sub HandleTimeout(sender As Object)

        remDatabaseEventHandles()

        _CreateReportMessage = "Server timed out"
        _IsProcessing = False

        DisplayStatus("Server timed out")

        Try
            ' A failure while closing the progress display is ignored so the timeout still
            ' finishes.
            CloseProgress()
        Catch ex As Exception

        End Try

    End Sub

#End Region
End Class
