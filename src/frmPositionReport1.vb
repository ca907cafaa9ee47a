' Builds and sends an authorized-position report request. On load it fills the option drop-downs
' from in-memory tables, then asks the server for a default organization level and copies it into
' the three org boxes. On submit, the selections are packed into a fixed-width 155-character
' record and sent through the shared socket proxy. A reply handler registered on EntryPoint._SCB
' reads the reply status, and a timeout handler covers a server that never answers. Both server
' calls share the Shared _IsProcessing flag: the sender sets it and spins on DoEvents until a
' handler clears it, and only then reads the result fields.
Option Strict Off
Option Explicit On

Imports TELTANORSystem
Imports TELTANORSystem.ConstantsAndStructures

Imports TELTANORSystem.TELTANORNetBase
Partial Friend Class frmPositionReport1
    Inherits System.Windows.Forms.Form
    '***********************************************
    'Object       : Position Report.
    'Date Created : 11/10/2006.
    '***********************************************
    Private _SSManager As TELTANORNetBase.TELTANORStatusStripManager
    ''' <summary>
    ''' Each table backs one combo box as its DataSource, with string Value and Description columns;
    ''' they are filled by LoadDropDowns, which is called once from Load.
    ''' </summary>
    Private _FYDataSet As New DataTable("FYDataSet")
    Private _TypeDataSet As New DataTable("TypeDataSet")
    Private _FormatDataSet As New DataTable("FormatDataSet")
    Private _SortDataSet As New DataTable("SortDataSet")
    Private _SSNDataSet As New DataTable("SSNDataSet")
    ''' <summary>
    ''' Shared, so one flag serves every open instance of this form; it is set True just before a
    ''' command is sent, and the reply or timeout handlers clear it to end the DoEvents wait loop.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    ''' <summary>
    ''' Holds EntryPoint._MySocketProxy while a request is being sent; also Shared across instances.
    ''' </summary>
    Private Shared _SearchSocket As TELTANORSocketProxy
    ''' <summary>
    ''' Filled from the first 20 characters of an org-level reply record; stays empty if no such
    ''' record arrives.
    ''' </summary>
    Private _OrganizationLevel As String = ""
    ''' <summary>
    ''' Set by the reply handler, the timeout handler or an exception while the request record is
    ''' built, then shown by ProcessReport as the success or failure text.
    ''' </summary>
    Private _CreateReportMessage As String = ""
    Private booReportCreated As Boolean = False

    Private Sub frmPositionReport1_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Activated
        ' Runs on every activation, so the caption is reapplied each time the form regains focus.
        Call TELTANORNetBase.CoreRoutines.SetupFormCaption(Me, "Authorized Position Report (Enhanced)", "", "")
    End Sub
    Private Sub frmPositionReport1_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Load
        ' Status strips are built first so that the DisplayStatus calls made while
        ' GetOrgLevelRecord waits have a manager to write to.
        Call SetUpStatusStrips()
        Call LoadIcons()
        Call ChangeDatePickerStyle(Me, ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.QSSDATEPICKER_NOTEDITABLE)
        Call ClearDates(Me)
        Call LoadDropDowns()
        ' GetOrgLevelRecord does not return until a reply or timeout handler clears _IsProcessing,
        ' so _OrganizationLevel is final by the next line.
        Call GetOrgLevelRecord()
        ' A blank result leaves the three org boxes as designed; a non-blank one seeds all three
        ' with the same value.
        If _OrganizationLevel.Trim <> "" Then
            txtOrg1.Text = _OrganizationLevel
            txtOrg2.Text = _OrganizationLevel
            txtOrg3.Text = _OrganizationLevel
        End If

    End Sub
    Public Sub mnuOptionsCancel_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuOptionsCancel.Click, tsbCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The toolbar button and the menu item share this handler.
    ''' </summary>
    Public Sub mnuOptionsSendReport_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuOptionsSendReport.Click, tsbProcess.Click
        Call ProcessReport()
    End Sub
    Private Sub LoadDropDowns()
        Dim NewRowFY As DataRow
        Dim ControlYear As Integer
        Dim StartYear As Integer
        Dim i As Integer
        Const YearCount As Integer = 5
        _FYDataSet.Clear()
        _FYDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
        _FYDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
        ControlYear = CInt(TELTANORClass.UserYear) - YearCount
        ' StartYear is five before the full form of the user year, and the loop runs i from 0 to
        ' 10, giving eleven rows: for a full year Y the rows cover Y-5 through Y+5, each stored
        ' through ShortYear in both columns.
        StartYear = CInt(getFullYear(TELTANORClass.UserYear)) - YearCount
        For i = 0 To 10
            NewRowFY = _FYDataSet.NewRow
            NewRowFY.Item("Value") = ShortYear(StartYear + i)
            NewRowFY.Item("Description") = ShortYear(StartYear + i)
            _FYDataSet.Rows.Add(NewRowFY)
        Next i
        ''ADD FY DROP DOWN(ALSO SET CY(FY) TO REFERWE TO.
        cboYear.DataSource = _FYDataSet
        cboYear.DisplayMember = "Description"
        cboYear.ValueMember = "Value"
        Try
            ' Preselecting the user year depends on it matching one ShortYear value; any exception
            ' from the assignment is ignored and the combo keeps its default selection.
            Me.cboYear.SelectedValue = TELTANORClass.UserYear
        Catch exSet As Exception

        End Try

        '***************************************
        'NEW DROPDOWN
        '***************************************
        _TypeDataSet.Clear()
        _TypeDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
        _TypeDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
        NewRowFY = _TypeDataSet.NewRow
        NewRowFY.Item("Value") = "1"
        NewRowFY.Item("Description") = "1 - All positions"
        _TypeDataSet.Rows.Add(NewRowFY)
        ''NEW******************************
        NewRowFY = _TypeDataSet.NewRow
        NewRowFY.Item("Value") = "2"
        NewRowFY.Item("Description") = "2 - Open positions"
        _TypeDataSet.Rows.Add(NewRowFY)
        ''NEW******************************
        NewRowFY = _TypeDataSet.NewRow
        NewRowFY.Item("Value") = "3"
        NewRowFY.Item("Description") = "3 - Filled positions"
        _TypeDataSet.Rows.Add(NewRowFY)
        Dim strSortByDV As String = ""
        Dim strSortOrderDV As String = ""
        Dim strExpressionDV As String = ""

        strSortByDV = "Description"
        strSortOrderDV = " ASC"
        strExpressionDV = "{0} {1}"

        Try
            ' The format string gives "Description  ASC"; because every description begins with
            ' its code digit, the display order matches the value order 1, 2, 3.
            _TypeDataSet.DefaultView.Sort = String.Format(strExpressionDV, strSortByDV, strSortOrderDV)
        Catch ex As Exception

        End Try
        cboType.DataSource = _TypeDataSet
        cboType.DisplayMember = "Description"
        cboType.ValueMember = "Value"
        SetDroppedWidth(cboType, "Description", 0, True)
        Try
            Me.cboType.SelectedValue = "1"
        Catch exSet As Exception

        End Try

        '***************************************
        '***************************************
        _FormatDataSet.Clear()
        _FormatDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
        _FormatDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
        NewRowFY = _FormatDataSet.NewRow
        NewRowFY.Item("Value") = "1"
        NewRowFY.Item("Description") = "1 - Position information only"
        _FormatDataSet.Rows.Add(NewRowFY)
        ''NEW******************************
        NewRowFY = _FormatDataSet.NewRow
        NewRowFY.Item("Value") = "2"
        NewRowFY.Item("Description") = "2 - Position information + requirements"
        _FormatDataSet.Rows.Add(NewRowFY)
        ''NEW******************************
        NewRowFY = _FormatDataSet.NewRow
        NewRowFY.Item("Value") = "3"
        NewRowFY.Item("Description") = "3 - Position information + requirements + accounts"
        _FormatDataSet.Rows.Add(NewRowFY)
        ''NEW******************************
        NewRowFY = _FormatDataSet.NewRow
        NewRowFY.Item("Value") = "4"
        NewRowFY.Item("Description") = "4 - Position information + accounts"
        _FormatDataSet.Rows.Add(NewRowFY)
        Try
            ' Reuses the description sort strings built for the type list.
            _FormatDataSet.DefaultView.Sort = String.Format(strExpressionDV, strSortByDV, strSortOrderDV)
        Catch ex As Exception

        End Try
        cboFormat.DataSource = _FormatDataSet
        cboFormat.DisplayMember = "Description"
        cboFormat.ValueMember = "Value"
        SetDroppedWidth(cboFormat, "Description", 0, True)
        Try
            Me.cboFormat.SelectedValue = "1"
        Catch exSet As Exception

        End Try
        '***************************************
        '***************************************
        '***************************************
        _SortDataSet.Clear()
        _SortDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
        _SortDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
        NewRowFY = _SortDataSet.NewRow
        NewRowFY.Item("Value") = "1"
        NewRowFY.Item("Description") = "1 - Position"
        _SortDataSet.Rows.Add(NewRowFY)
        ''NEW******************************
        NewRowFY = _SortDataSet.NewRow
        NewRowFY.Item("Value") = "2"
        NewRowFY.Item("Description") = "2 - Organization Levels/Position"
        _SortDataSet.Rows.Add(NewRowFY)

        Try
            ' Same description sort; "1 - Position" lists before "2 - Organization
            ' Levels/Position".
            _SortDataSet.DefaultView.Sort = String.Format(strExpressionDV, strSortByDV, strSortOrderDV)
        Catch ex As Exception

        End Try
        cboSort.DataSource = _SortDataSet
        cboSort.DisplayMember = "Description"
        cboSort.ValueMember = "Value"
        SetDroppedWidth(cboSort, "Description", 0, True)
        Try
            Me.cboSort.SelectedValue = "1"
        Catch exSet As Exception

        End Try
        '***************************************
        '***************************************
        '***************************************

        _SSNDataSet.Clear()
        _SSNDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
        _SSNDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
        NewRowFY = _SSNDataSet.NewRow
        ' The first mask entry stores "00", but LaunchPositionReport writes the mask into a
        ' one-character slot with the Mid statement, which copies at most that many characters, so
        ' the request carries "0".
        NewRowFY.Item("Value") = "00"
        NewRowFY.Item("Description") = "0"
        _SSNDataSet.Rows.Add(NewRowFY)
        ''NEW******************************
        NewRowFY = _SSNDataSet.NewRow
        NewRowFY.Item("Value") = "1"
        NewRowFY.Item("Description") = "1"
        _SSNDataSet.Rows.Add(NewRowFY)
        ''NEW******************************
        NewRowFY = _SSNDataSet.NewRow
        NewRowFY.Item("Value") = "2"
        NewRowFY.Item("Description") = "2"
        _SSNDataSet.Rows.Add(NewRowFY)
        ''NEW******************************
        NewRowFY = _SSNDataSet.NewRow
        NewRowFY.Item("Value") = "3"
        NewRowFY.Item("Description") = "3"
        _SSNDataSet.Rows.Add(NewRowFY)
        ''NEW******************************
        NewRowFY = _SSNDataSet.NewRow
        NewRowFY.Item("Value") = "4"
        NewRowFY.Item("Description") = "4"
        _SSNDataSet.Rows.Add(NewRowFY)
        ''NEW******************************
        NewRowFY = _SSNDataSet.NewRow
        NewRowFY.Item("Value") = "5"
        NewRowFY.Item("Description") = "5"
        _SSNDataSet.Rows.Add(NewRowFY)
        ''NEW******************************
        NewRowFY = _SSNDataSet.NewRow
        NewRowFY.Item("Value") = "6"
        NewRowFY.Item("Description") = "6"
        _SSNDataSet.Rows.Add(NewRowFY)
        ''NEW******************************
        NewRowFY = _SSNDataSet.NewRow
        NewRowFY.Item("Value") = "7"
        NewRowFY.Item("Description") = "7"
        _SSNDataSet.Rows.Add(NewRowFY)
        ''NEW******************************
        NewRowFY = _SSNDataSet.NewRow
        NewRowFY.Item("Value") = "8"
        NewRowFY.Item("Description") = "8"
        _SSNDataSet.Rows.Add(NewRowFY)
        ''NEW******************************
        NewRowFY = _SSNDataSet.NewRow
        NewRowFY.Item("Value") = "9"
        NewRowFY.Item("Description") = "9"
        _SSNDataSet.Rows.Add(NewRowFY)
        ''NEW******************************
        NewRowFY = _SSNDataSet.NewRow
        NewRowFY.Item("Value") = "L"
        NewRowFY.Item("Description") = "L"
        _SSNDataSet.Rows.Add(NewRowFY)
        ''NEW******************************
        NewRowFY = _SSNDataSet.NewRow
        NewRowFY.Item("Value") = "R"
        NewRowFY.Item("Description") = "R"
        _SSNDataSet.Rows.Add(NewRowFY)
        cboSSN.DataSource = _SSNDataSet
        cboSSN.DisplayMember = "Description"
        cboSSN.ValueMember = "Value"
        SetDroppedWidth(cboSSN, "Description", 0, True)
        Try
            ' The "00" entry is the initial mask selection.
            Me.cboSSN.SelectedValue = "00"
        Catch exSet As Exception

        End Try

    End Sub
    Private Sub ProcessReport()
        ' Guards against re-entry: the DoEvents loop inside a request lets the user click Submit
        ' again, and a click while _IsProcessing is True (from this or any other instance) returns
        ' without sending.
        If _IsProcessing Then
            Exit Sub
        End If
        ' ValidData has already written its message to the status strip and moved focus, so
        ' nothing more is shown here.
        If Not ValidData() Then
            Exit Sub
        End If
        ' Blocks until a reply or timeout arrives; the outcome is then read from booReportCreated
        ' and _CreateReportMessage, which the handlers set.
        Call LaunchPositionReport()
        If booReportCreated Then
            Call DisplayStatus("Report created: " & _CreateReportMessage.Trim)
            MessageBox.Show("Report created: " & _CreateReportMessage.Trim, "Report Created", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Call DisplayStatus(_CreateReportMessage.Trim)
            MessageBox.Show(_CreateReportMessage.Trim, "Report Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
    Private Function ValidData() As Boolean
        Call DisplayStatus("")
        Call modGlobal.EndEditOnDatePicker(dtpAccountDate)
        Call modGlobal.EndEditOnDatePicker(dtpPositionDate)
        ' Only the position date is required; the account date is not checked and may still hold
        ' ZERO_DATE when the record is built.
        If dtpPositionDate.DateOnScreen = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE Then
            Call DisplayStatus("A position selection date must be entered.")
            modGlobal.FocusDatePicker(Me, dtpPositionDate)
            Return False
        End If
        Return True

    End Function
    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.STATUSSTRIP_MODE_METER, ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.READ_FORM_MODE)
        _SSManager.DataAccessModePanel.Visible = False
    End Sub
    Private Sub LoadIcons()
        Me.Icon = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoWRITE24")
        Me.tsbProcess.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoEXECUTE24").ToBitmap()
        Me.tsbProcess.ToolTipText = "Submit [Ctrl+S]"
        Me.mnuOptionsSendReport.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoEXECUTE24").ToBitmap()

        Me.tsbCancel.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap()
        Me.tsbCancel.ToolTipText = "Cancel/Close [F12]"
        Me.mnuOptionsCancel.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap()
    End Sub
    Public Sub DisplayStatus(ByVal msg As String)
        ' Does nothing while _SSManager is Nothing, so status calls made before SetUpStatusStrips
        ' are dropped.
        If _SSManager IsNot Nothing Then _SSManager.setStatusMessage(msg)
    End Sub
    Private Function LaunchPositionReport() As String()
        Dim SearchData() As String = Nothing
        ''INIT CACHING AND CLEAR
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        EntryPoint._SCB.ResetRecords()
        EntryPoint._SCB.SuppressStatus = False
        ' Cleared before each request so a failed run never reports an earlier success.
        booReportCreated = False
        Dim SendString As String = ""
        Dim SocketData As ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo
        '*********************************************
        'SENDING RECORD LENGHT AS 1 INSTEAD OF IT'S LENGTH TO AVOID ERRORS ON
        'THE TASK'S I/O FILE WHEN 2 FIELDS IDS ARRIVE AS IDENTICAL AND
        'THEY ARE SUPPOIST TO WRITE TO DIFFERENT FIELDS.
        'RECORD SENT * NUMBER OF TIMES FIELDS COME IDENTICAL(also is the Occurrence #)
        '*********************************************
        Try

            ' The request is a 155-character space-filled record written by 1-based position: 1-4
            ' record ID, 5 occurrence count, 6-35 title, 36 type, 37 format, 38 sort, 39-46
            ' position date, 49-56 account date, 59-60 year, 61 SSN mask, 62 CSV flag, 96-155
            ' three 20-character org levels; 47-48, 57-58 and 63-95 stay blank.
            SendString = SendString.PadRight(155, " ")
            Mid(SendString, 1, 4) = "DAPN"  'Record ID
            Mid(SendString, 5, 1) = "1"  'Number of times the field comes identical in the row
            ' The Mid statement writes at most the stated length, so a title over 30 characters is
            ' cut to its first 30, while PadRight fills short titles with spaces.
            Mid(SendString, 6, 30) = Me.txtReportTitle.Text.PadRight(30, " ")                'Report Title
            Mid(SendString, 36, 1) = Me.cboType.SelectedValue.ToString()                           'Report Type
            Mid(SendString, 37, 1) = Me.cboFormat.SelectedValue.ToString()                         'Report Format
            Mid(SendString, 38, 1) = Me.cboSort.SelectedValue.ToString()                           'Report Sort
            Mid(SendString, 39, 8) = getMMDDYYYYDateNoFormatFromDate(Me.dtpPositionDate.DateOnScreen)   'Position Selection Date
            Mid(SendString, 49, 8) = getMMDDYYYYDateNoFormatFromDate(Me.dtpAccountDate.DateOnScreen)   'Account Selection Date
            ' Two-character slot filled from the ShortYear values loaded into cboYear.
            Mid(SendString, 59, 2) = Me.cboYear.SelectedValue.ToString()                           'Year
            Mid(SendString, 61, 1) = Me.cboSSN.SelectedValue.ToString()                            'SSN mask
            Mid(SendString, 62, 1) = IIf(Me.qchkCreateCSV.Checked = True, "Y", "N").ToString                 'CREATE A CSV FILE.

            Mid(SendString, 96, 20) = Me.txtOrg1.Text.PadRight(20, " ")                             'ORG LEVEL 1
            Mid(SendString, 116, 20) = Me.txtOrg2.Text.PadRight(20, " ")                             'ORG LEVEL 2
            Mid(SendString, 136, 20) = Me.txtOrg3.Text.PadRight(20, " ")                             'ORG LEVEL 3
        Catch ex As Exception
            _CreateReportMessage = ex.Message
            Return SearchData
        End Try
        Call DisplayStatus("Registering Callback Delegate..")
        'Register the delegate and the timeout event handler.
        'Name of the method in this class for notifying if reply is success or failure
        AddHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessLaunchPositionReport
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        Call DisplayStatus("Sending query to server..")
        _SearchSocket = EntryPoint._MySocketProxy
        ' Task HRE/HRMFMN2/GENERAL with command 06 option 01 is exactly the header
        ' ProcessLaunchPositionReport accepts.
        _SearchSocket.TaskInfo = New ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        'Setting the DB server, task etc.
        SocketData = New ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(_SearchSocket.TaskInfo, "06", "01", "00", "N", SendString)
        ' Set before SendCommand, so a reply handled during the send cannot have its False
        ' overwritten by a later True.
        _IsProcessing = True
        With _SearchSocket
            .CommandInfo = SocketData
            .SendCommand(.TaskInfo, .CommandInfo)
        End With
        Call DisplayStatus("Query sent waiting for server..")
        ' Pumps the message queue so the form keeps repainting while waiting; the loop ends only
        ' when a handler sets _IsProcessing False.
        Do While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        Loop
        Return SearchData
    End Function
    Private Sub ProcessLaunchPositionReport(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Dim HeaderId As String = "HRE.HRMFMN2.GENERAL.06.01"

        ' The header is rebuilt from the reply's trimmed task fields plus the untrimmed command
        ' and option, e.g. "HRE", "HRMFMN2", "GENERAL", "06", "01" gives
        ' "HRE.HRMFMN2.GENERAL.06.01"; replies for any other request on the shared callback are
        ' ignored.
        If (MH.strTask_App.Trim() & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption) = HeaderId Then
            Dim NumReturnedRecords As Integer
            If MH.strCmd = "06" And MH.strOption = "01" Then
                ' CInt throws on a non-numeric size or count field; the outcome below depends on
                ' the status field alone.
                Dim RecLen As Integer = CInt(MH.strRec_Size)
                NumReturnedRecords = CInt(MH.strNum_Recs)

                ' Statuses 01 and 02 are intermediate and keep the wait going; 03, 04 and any
                ' other value end it and detach the handlers.
                Select Case MH.strStatus
                    Case "01"
                        ''we INITIALLY (1st rec.) PASS HERE(STILL GETTING THE NUMBER OF TOTAL RECORDS.
                        _IsProcessing = True
                        _CreateReportMessage = ""
                        Return

                    Case "02"
                        ''The NEXT (2nd or more) receives PASS HERE(AFTER 1ST REC., TOTAL RECORDS, HAVE BEEN OBTAINED.)
                        _IsProcessing = True
                        Return

                    Case "03"
                        Call DisplayStatus("")
                        ' On success the first ten characters of the reply text become the text
                        ' shown after "Report created: ".
                        _CreateReportMessage = Mid(strInfo, 1, 10)
                        booReportCreated = True
                        ' Remove event handlers
                        Call Me.remDatabaseEventHandles()
                        _IsProcessing = False
                        Return

                    Case "04"
                        ''RECORD NOT FOUND. (even if number of records is negative)
                        Call DisplayStatus("")
                        ' For not-found the whole reply text becomes the failure message.
                        _CreateReportMessage = strInfo
                        ' Remove event handlers
                        Call Me.remDatabaseEventHandles()
                        _IsProcessing = False
                        Return

                    Case Else
                        Call DisplayStatus("Unknown error ocurred..")
                        _CreateReportMessage = "Unknown error ocurred.."
                        ' Remove event handlers
                        Call Me.remDatabaseEventHandles()
                        _IsProcessing = False
                End Select
            End If
        End If
    End Sub
    ''' <summary>
    ''' Asks the server, with command 11 option 03 and a body of seven spaces, for the default
    ''' organization level. It uses the same send-and-wait pattern as LaunchPositionReport and
    ''' shares _IsProcessing and the timeout handler with it.
    ''' </summary>
    Private Function GetOrgLevelRecord() As String()
        Dim SearchData() As String = Nothing
        ''INIT CACHING AND CLEAR
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        EntryPoint._SCB.ResetRecords()
        EntryPoint._SCB.SuppressStatus = False
        Dim SendString As String = ""
        Dim SocketData As ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo
        Try
            '*********************************************
            'SENDING RECORD LENGHT AS 1 INSTEAD OF IT'S LENGTH TO AVOID ERRORS ON
            'THE TASK'S I/O FILE WHEN 2 FIELDS IDS ARRIVE AS IDENTICAL AND
            'THEY ARE SUPPOIST TO WRITE TO DIFFERENT FIELDS.
            'RECORD SENT * NUMBER OF TIMES FIELDS COME IDENTICAL(also is the Occurrence #)
            '*********************************************
            SendString = SendString.PadRight(7, " ")

        Catch ex As Exception


        End Try
        Call DisplayStatus("Registering Callback Delegate..")
        'Register the delegate and the timeout event handler.
        'Name of the method in this class for notifying if reply is success or failure
        AddHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessOrgLevelReturn
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        Call DisplayStatus("Sending query to server..")
        _SearchSocket = EntryPoint._MySocketProxy
        _SearchSocket.TaskInfo = New ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        'Setting the DB server, task etc.
        SocketData = New ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(_SearchSocket.TaskInfo, "11", "03", "00", "N", SendString)
        _IsProcessing = True
        With _SearchSocket
            .CommandInfo = SocketData
            .SendCommand(.TaskInfo, .CommandInfo)
        End With
        Call DisplayStatus("Query sent waiting for server..")
        Do While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        Loop
        Return SearchData
    End Function
    Private Sub ProcessOrgLevelReturn(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Dim HeaderId As String = "HRE.HRMFMN2.GENERAL.11.03"

        If (MH.strTask_App.Trim() & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption) = HeaderId Then
            Dim NumReturnedRecords As Integer
            If MH.strCmd = "11" And MH.strOption = "03" Then
                Dim RecLen As Integer = CInt(MH.strRec_Size)
                NumReturnedRecords = CInt(MH.strNum_Recs)

                Select Case MH.strStatus
                    Case "01"
                        ''we INITIALLY (1st rec.) PASS HERE(STILL GETTING THE NUMBER OF TOTAL RECORDS.
                        _IsProcessing = True
                        ' Reset on the first record so each lookup starts from an empty value.
                        _OrganizationLevel = ""
                        Return

                    Case "02"
                        ''The NEXT (2nd or more) receives PASS HERE(AFTER 1ST REC., TOTAL RECORDS, HAVE BEEN OBTAINED.)
                        _IsProcessing = True
                        ' Each 02 record with a positive count overwrites the value with its first
                        ' 20 characters, matching the 20-character org fields, so the last such
                        ' record wins; with a count of zero or less the Select just ends and the
                        ' wait continues.
                        If NumReturnedRecords > 0 Then
                            _OrganizationLevel = Mid(strInfo, 1, 20)
                            Return
                        End If
                    Case "03"
                        ' Completion leaves _OrganizationLevel as the 02 records set it.
                        Call DisplayStatus("")
                        ' Remove event handlers
                        Call Me.remDatabaseEventHandles()
                        _IsProcessing = False
                        Return

                    Case "04"
                        ''RECORD NOT FOUND. (even if number of records is negative)
                        Call DisplayStatus("")
                        ' Remove event handlers
                        Call Me.remDatabaseEventHandles()
                        _IsProcessing = False

                        Return

                    Case Else
                        Call DisplayStatus("Unknown error ocurred..")
                        ' Remove event handlers
                        Call Me.remDatabaseEventHandles()
                        _IsProcessing = False
                End Select
            End If
        End If
    End Sub
    ''' <summary>
    ''' Removes both reply handlers and the timeout handler, so one routine cleans up after either
    ''' request; each removal has its own Try so a failure in one does not skip the others.
    ''' </summary>
    Private Sub remDatabaseEventHandles()
        Try
            RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessOrgLevelReturn
        Catch ex As Exception

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessLaunchPositionReport
        Catch ex As Exception

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Serves both requests: clearing _IsProcessing ends whichever wait loop is running. The
    ''' message becomes the report failure text when the report request times out; during the
    ''' org-level lookup, _OrganizationLevel keeps whatever value it held.
    ''' </summary>
    Private Sub HandleTimeout(ByVal sender As Object)
        Call remDatabaseEventHandles()
        _IsProcessing = False
        _CreateReportMessage = "Server timed out"
        DisplayStatus("Server timed out")
        Try
            'Close the progress bar
            TELTANORGlobal.CloseProgress()
        Catch ex As Exception

        End Try
    End Sub

End Class
