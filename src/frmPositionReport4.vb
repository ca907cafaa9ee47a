' Collects a report title, a year and a sort order, packs them into a fixed-width command, sends
' it through a shared socket proxy, and waits in a message-pumping loop until the server replies
' or times out. The Load event fills both combo boxes from in-memory DataTables. The Process
' toolbar button or menu item runs ProcessReport, which calls LaunchPositionReport to attach
' handlers to the _SCB events and send the command. ProcessLaunchPositionReport or HandleTimeout
' then detaches those handlers and sets _CreateReportMessage and booReportCreated. They also clear
' _IsProcessing, which ends the wait so ProcessReport can show the result.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures

Partial Friend Class frmPositionReport4 : Inherits System.Windows.Forms.Form
    Private _SSManager As TELTANORStatusStripManager


    Private _FYDataSet As New DataTable("FYDataSet")
    Private _SortDataSet As New DataTable("SortDataSet")

    ''' <summary>
    ''' Shared by every instance of the form, so while one request is outstanding ProcessReport
    ''' ignores new requests from any instance; the wait loop in LaunchPositionReport spins until
    ''' this is cleared.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSocketProxy

    ''' <summary>
    ''' Holds the first ten characters of the server reply on success, or the error, timeout or
    ''' exception text on failure; ProcessReport shows it either way.
    ''' </summary>
    Private _CreateReportMessage As String = ""
    Private booReportCreated As Boolean = False


    Private Sub frmPositionReport4_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Call SetupFormCaption(Me, "Position Invalid Account Report (Enhanced)", "", "")
    End Sub

    Private Sub frmPositionReport4_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Call SetUpStatusStrips()
        Call LoadIcons()
        Call ChangeDatePickerStyle(Me, TELTANORDatePickerStyle.BunifuDatePickerStyleLight)
        Call ClearDates(Me)
        Call LoadDropDowns()

    End Sub
    Public Sub mnuOptionsCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsbCancel.Click, mnuOptionsCancel.Click

        Me.Close()

    End Sub

    Public Sub mnuOptionsSendReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsbProcess.Click, mnuOptionsSendReport.Click
        Call ProcessReport()
    End Sub

    
    Private Sub LoadDropDowns()

        Dim row As DataRow
        Dim i As Integer
        Dim YearStart As Integer
        Dim CurrentYear As Integer

        'load the year combobox
        _FYDataSet.Clear()
        _FYDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
        _FYDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
        YearStart = CInt(UserYear) - 5
        ' The list runs from five years before the full year to five after: the loop below adds 11
        ' rows, so a full year Y gives Y-5 through Y+5.
        CurrentYear = CInt(getFullYear(UserYear)) - 5
        For i = 0 To 10
            row = _FYDataSet.NewRow
            row("Value") = ShortYear(CurrentYear + i)
            row("Description") = ShortYear(CurrentYear + i)
            _FYDataSet.Rows.Add(row)
        Next
        Me.cboYear.DataSource = _FYDataSet
        Me.cboYear.DisplayMember = "Description"
        Me.cboYear.ValueMember = "Value"
        ' Any exception from selecting UserYear is ignored so the form still loads with the list's
        ' default selection.
        Try
            Me.cboYear.SelectedValue = UserYear
        Catch ex As Exception

        End Try

        Dim sortColumn As String = ""
        Dim sortDirection As String = ""
        Dim sortExpression As String = ""


        sortColumn = "Description"
        sortDirection = " ASC"

        sortExpression = "{0} {1}"


        'load the sort dropdown
        _SortDataSet.Clear()
        _SortDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
        _SortDataSet.Columns.Add("Description", System.Type.GetType("System.String"))

        row = _SortDataSet.NewRow
        row("Value") = "1"
        row("Description") = "1 - Position number and account"
        _SortDataSet.Rows.Add(row)
        row = _SortDataSet.NewRow
        row("Value") = "2"
        row("Description") = "2 - Position name and account"
        _SortDataSet.Rows.Add(row)

        Try
            ' Orders the view by Description ascending; the two rows are already added in that
            ' order.
            _SortDataSet.DefaultView.Sort = String.Format(sortExpression, sortColumn, sortDirection)
        Catch ex As Exception

        End Try

        Me.cboSort.DataSource = _SortDataSet
        Me.cboSort.DisplayMember = "Description"
        Me.cboSort.ValueMember = "Value"

        SetDroppedWidth(Me.cboSort, "Description", 0, True)

        Try
            ' Sort option 1 is the default choice.
            Me.cboSort.SelectedValue = "1"

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Returns at once while a request is in flight; otherwise it blocks inside
    ''' LaunchPositionReport until the callback or timeout clears _IsProcessing. Then
    ''' booReportCreated selects the success or failure text for both the status strip and the
    ''' message box.
    ''' </summary>
    Private Sub ProcessReport()
        If _IsProcessing Then Exit Sub
        If ValidData() Then
            LaunchPositionReport()
            If booReportCreated Then
                Call DisplayStatus("Report created: " & _CreateReportMessage.Trim)
                MessageBox.Show("Report created: " & _CreateReportMessage.Trim, "Report Created", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Call DisplayStatus(_CreateReportMessage.Trim)
                MessageBox.Show(_CreateReportMessage.Trim, "Report Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    Private Function ValidData() As Boolean

        ValidData = True

    End Function

    Private Sub SetUpStatusStrips()

        _SSManager = New TELTANORStatusStripManager(Me)
        Call _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORStatusStripMode.NormalProcessing, DATA_FORM_MODE.NONE_MODE)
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

    Public Sub DisplayStatus(ByVal msg As String)
        If _SSManager IsNot Nothing Then
            _SSManager.setStatusMessage(msg)
        End If
    End Sub

    Private Function LaunchPositionReport() As String()

        Dim msg() As String
        Dim strCommand As String = ""
        Dim SCI As ServerCommandInfo

        _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        _SCB.ResetRecords()
        _SCB.SuppressStatus = False
        ' Cleared before each request so a success from an earlier run cannot be reported for this
        ' one.
        booReportCreated = False

        Try
            ' The string is padded to 38 spaces first because the Mid statement only overwrites
            ' characters in place and never lengthens the string. The layout is columns 1-4
            ' "DAPN", 5 "4", 6-35 the title, 36 the sort value and 37-38 the year value. A title
            ' longer than 30 characters is cut to 30 by the Mid statement.
            strCommand = strCommand.PadRight(38, " ")
            Mid(strCommand, 1, 4) = "DAPN"
            Mid(strCommand, 5, 1) = "4"
            Mid(strCommand, 6, 30) = Me.txtReportTitle.Text.PadRight(30, " ")
            Mid(strCommand, 36, 1) = Me.cboSort.SelectedValue.ToString
            Mid(strCommand, 37, 2) = Me.cboYear.SelectedValue.ToString
        Catch ex As Exception
            _CreateReportMessage = ex.Message
            Return msg
        End Try

        Call DisplayStatus("Registering Callback Delegate..")

        ' Handlers are attached before the command is sent so that no reply can arrive unheard;
        ' remDatabaseEventHandles detaches them on every final outcome.
        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessLaunchPositionReport
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        Call DisplayStatus("Sending query to server..")
        _SearchSocket = _MySocketProxy
        _SearchSocket.TaskInfo = New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        SCI = New ServerCommandInfo(_SearchSocket.TaskInfo, "06", "01", "00", "N", strCommand)
        ' Set before SendCommand, so a reply that clears it during the send leaves the loop below
        ' with nothing to wait for.
        _IsProcessing = True

        With _SearchSocket
            .CommandInfo = SCI
            .SendCommand(.TaskInfo, .CommandInfo)
        End With
        Call DisplayStatus("Query sent waiting for server..")
        ' Application.DoEvents keeps pumping window messages so the socket callbacks and the UI
        ' keep running. Only the callback or HandleTimeout can end this loop.
        While _IsProcessing
            Application.DoEvents()
        End While

        Return msg

    End Function


    ''' <summary>
    ''' Runs for each reply raised through _SCB. It joins the header's application, module, task,
    ''' command and option into a dotted key and ignores any message whose key differs from
    ''' Expected. Statuses 01 and 02 keep the wait going, 03 marks success, 04 carries the server's
    ''' error text, and any other status gives a generic failure. Each of the last three ends the
    ''' wait.
    ''' </summary>
    Private Sub ProcessLaunchPositionReport(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        'Fires when data is received
        Dim Expected As String = "HRE.HRMFMN2.GENERAL.06.01"
        Dim Received As String = MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption


        If Received = Expected Then
            If MH.strCmd = "06" And MH.strOption = "01" Then

                Dim recSize As Integer
                Dim NumRecs As Integer
                recSize = MH.strRec_Size
                NumRecs = MH.strNum_Recs

                Select Case MH.strStatus
                    Case "01" 'received

                        _IsProcessing = True
                        _CreateReportMessage = ""
                        Exit Sub

                    Case "02" '-- more data
                        _IsProcessing = True
                        Exit Sub

                    Case "03" 'done

                        Call DisplayStatus("")
                        ' Takes the first ten characters of the reply, or fewer if the reply is
                        ' shorter.
                        _CreateReportMessage = Mid(strInfo, 1, 10)
                        booReportCreated = True
                        ' Detached before _IsProcessing is cleared, so a later request starts with
                        ' a fresh pair of handlers rather than duplicates.
                        remDatabaseEventHandles()
                        _IsProcessing = False
                        Exit Sub

                    Case "04" 'error has occurred

                        Call DisplayStatus("")
                        _CreateReportMessage = strInfo
                        remDatabaseEventHandles()
                        _IsProcessing = False
                        Exit Sub
                    Case Else

                        Call DisplayStatus("Unknown error ocurred..")
                        _CreateReportMessage = "Unknown error ocurred.."
                        remDatabaseEventHandles()
                        _IsProcessing = False
                        Exit Sub

                End Select

            End If
        End If
    End Sub

    ''' <summary>
    ''' Each RemoveHandler sits in its own Try, so a failure detaching one event still lets the
    ''' other be detached.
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
    ''' Raised through _SCB when the server does not answer. It detaches the handlers and records
    ''' the failure text, then releases the wait loop so ProcessReport shows "Server timed out".
    ''' </summary>
    Private Sub HandleTimeout(ByVal sender As Object)

        remDatabaseEventHandles()
        _CreateReportMessage = "Server timed out"
        _IsProcessing = False
        Call DisplayStatus("Server timed out")

        Try
            ' Any error while closing the progress display is ignored so the timeout still
            ' finishes cleanly.
            TELTANORGlobal.CloseProgress()

        Catch ex As Exception

        End Try

    End Sub
End Class
