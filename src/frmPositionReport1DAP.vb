Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.GUI.Controls

Partial Friend Class frmPositionReport1DAP
	Inherits System.Windows.Forms.Form

#Region "Form Variable Declarations"

    '*******************************************************************************
    '   DECLARATIONS
    '*******************************************************************************
    'DataSets that contain all of the codes for each dropdown
    Dim _SSManager As TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager

    Dim _FYDataSet As New DataTable("FYDataSet")
    Dim _TypeDataSet As New DataTable("TypeDataSet")
    Dim _FormatDataSet As New DataTable("FormatDataSet")
    Dim _SortDataSet As New DataTable("SortDataSet")
    Dim _SSNDataSet As New DataTable("SSNDataSet")

    ''' <summary>
    ''' Shared, so every instance of this form waits on the same flag and uses the same socket
    ''' reference.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy

    Private _OrganizationLevel As String = ""

    Private _CreateReportMessage As String = ""
    Private booReportCreated As Boolean = False

#End Region

#Region "Form Event Procedures"



    '------------------------------------------------------------------------------------------------------
    '       Name:   frmPositionReport1DAP_Activated
    'Description:   Form-level activation event procedures
    '------------------------------------------------------------------------------------------------------
    '       NOTE:   To be placed in the form-level event procedure
    '------------------------------------------------------------------------------------------------------
    Private Sub frmPositionReport1DAP_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Activated fires each time the form regains focus, so the caption is set again every
        ' time.
        Call CoreRoutines.SetupFormCaption(Me, "Authorized Position Report (Standard)", "", "")
    End Sub


    '------------------------------------------------------------------------------------------------------
    '       Name:   frmPositionReport1DAP_Load
    'Description:   Called when the form loads.  Puts together the form.
    '------------------------------------------------------------------------------------------------------
    '       NOTE:   To be placed in the form-level event procedure
    '------------------------------------------------------------------------------------------------------
    Private Sub frmPositionReport1DAP_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load

        ' Status strips are set up first so DisplayStatus calls in later steps have somewhere to
        ' write.
        Call Me.SetUpStatusStrips()
        Call Me.LoadIcons()

        Call ChangeDatePickerStyle(Me, TELTANOREnumerations.TELTANORDatePickerStyle.MaxDateValue) ' Must be called before ClearDates() call
        Call ClearDates(Me)
        Call Me.LoadDropDowns()

    End Sub

#End Region

    ''' <summary>
    ''' Both the menu item (F12) and the toolbar button close the form.
    ''' </summary>
    Sub mnuOptionsCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptionsCancel.Click, tsbCancel.Click
        '******************************************************************************************************
        '                           CANCEL
        '******************************************************************************************************

        Me.Close()

    End Sub

    ''' <summary>
    ''' Both Ctrl+S on the menu and the toolbar button run the same submit path.
    ''' </summary>
    Public Sub mnuOptionsSendReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptionsSendReport.Click, tsbProcess.Click
        '******************************************************************************************************
        '                           PROCESS THE REPORT
        '******************************************************************************************************
        ProcessReport()

    End Sub

    Private Sub LoadDropDowns()

        Const AscendingSort As String = " ASC"
        Const SortStringFormat As String = "{0} {1}"

        Dim TempRow As DataRow
        Dim SortField As String
        Dim SortOrder As String
        Dim SortString As String
        Dim i As Integer
        Dim FYDDString As Integer
        Dim AccountingYear As Integer

        '------------------------------------------------------------------------------------------------------------------
        'START TELTANOR STANDARD DROP-DOWNS
        '------------------------------------------------------------------------------------------------------------------

        _FYDataSet.Clear()
        ' DataTable.Clear removes rows but not columns. Running LoadDropDowns twice on one
        ' instance would add "Value" again and throw DuplicateNameException. It is only meant to
        ' run once, from Load.
        _FYDataSet.Columns.Add("Value", GetType(System.String))
        _FYDataSet.Columns.Add("Description", GetType(System.String))

        AccountingYear = CInt(TELTANORClass.UserYear) - 5
        ' The list covers eleven years, five either side of the user's year. For example, a full
        ' year of 2020 gives 2015 through 2025, each passed through ShortYear.
        FYDDString = CInt(modGlobal.getFullYear(TELTANORClass.UserYear)) - 5
        For i = 0 To 10
            TempRow = _FYDataSet.NewRow
            TempRow.Item("Value") = ShortYear(FYDDString + i)
            TempRow.Item("Description") = ShortYear(FYDDString + i)
            _FYDataSet.Rows.Add(TempRow)
        Next i

        '   Assign the table to the combobox
        cboYear.DataSource = _FYDataSet
        cboYear.DisplayMember = "Description"
        cboYear.ValueMember = "Value"

        'SET TO DEFAULT ACCOUNT YEAR
        Try
            ' If UserYear matches no row's value, or setting it throws, the combo keeps whatever
            ' row the binding selected.
            cboYear.SelectedValue = TELTANORClass.UserYear
        Catch exc As Exception
            'Eat the error : user hasn't connect to Accounting yet to set this value.
        End Try

        '------------------------------------------------------------------------------------------------------------------
        '   Load the Type of Positions
        '------------------------------------------------------------------------------------------------------------------

        _TypeDataSet.Clear()
        _TypeDataSet.Columns.Add("Value", GetType(System.String))
        _TypeDataSet.Columns.Add("Description", GetType(System.String))

        TempRow = _TypeDataSet.NewRow
        TempRow.Item("Value") = "1"
        TempRow.Item("Description") = "1 - All positions"
        _TypeDataSet.Rows.Add(TempRow)

        TempRow = _TypeDataSet.NewRow
        TempRow.Item("Value") = "2"
        TempRow.Item("Description") = "2 - Open positions"
        _TypeDataSet.Rows.Add(TempRow)

        TempRow = _TypeDataSet.NewRow
        TempRow.Item("Value") = "3"
        TempRow.Item("Description") = "3 - Filled positions"
        _TypeDataSet.Rows.Add(TempRow)

        SortField = ""
        SortOrder = ""
        SortString = ""

        SortField = "Description"
        SortOrder = AscendingSort
        SortString = SortStringFormat

        Try
            ' The format gives "Description  ASC". Every description here starts with its own
            ' value digit, so this order matches the value order.
            _TypeDataSet.DefaultView.Sort = String.Format(SortString, SortField, SortOrder)
        Catch exc As Exception

        End Try

        '   Assign the table to the combobox
        cboType.DataSource = _TypeDataSet
        cboType.DisplayMember = "Description"
        cboType.ValueMember = "Value"
        ' Set dropped width to accomodate longest column entries
        SetDroppedWidth(cboType, "Description", 0, True)


        Try
            cboType.SelectedValue = "1"
        Catch exc As Exception
        End Try


        '------------------------------------------------------------------------------------------------------------------
        '   Load the Report Format
        '------------------------------------------------------------------------------------------------------------------

        _FormatDataSet.Clear()
        _FormatDataSet.Columns.Add("Value", GetType(System.String))
        _FormatDataSet.Columns.Add("Description", GetType(System.String))

        TempRow = _FormatDataSet.NewRow
        TempRow.Item("Value") = "1"
        TempRow.Item("Description") = "1 - Position information only"
        _FormatDataSet.Rows.Add(TempRow)

        TempRow = _FormatDataSet.NewRow
        TempRow.Item("Value") = "2"
        TempRow.Item("Description") = "2 - Position information + requirements"
        _FormatDataSet.Rows.Add(TempRow)

        TempRow = _FormatDataSet.NewRow
        TempRow.Item("Value") = "3"
        TempRow.Item("Description") = "3 - Position information + requirements + accounts"
        _FormatDataSet.Rows.Add(TempRow)


        TempRow = _FormatDataSet.NewRow
        TempRow.Item("Value") = "4"
        TempRow.Item("Description") = "4 - Position information + accounts"
        _FormatDataSet.Rows.Add(TempRow)

        Try
            _FormatDataSet.DefaultView.Sort = String.Format(SortString, SortField, SortOrder)
        Catch exc As Exception

        End Try

        '   Assign the table to the combobox
        cboFormat.DataSource = _FormatDataSet
        cboFormat.DisplayMember = "Description"
        cboFormat.ValueMember = "Value"
        ' Set dropped width to accomodate longest column entries
        SetDroppedWidth(cboFormat, "Description", 0, True)

        Try
            cboFormat.SelectedValue = "1"
        Catch exc As Exception
        End Try


        '------------------------------------------------------------------------------------------------------------------
        '   Load the Report Sort
        '------------------------------------------------------------------------------------------------------------------

        _SortDataSet.Clear()
        _SortDataSet.Columns.Add("Value", GetType(System.String))
        _SortDataSet.Columns.Add("Description", GetType(System.String))

        TempRow = _SortDataSet.NewRow
        TempRow.Item("Value") = "1"
        TempRow.Item("Description") = "Position"
        _SortDataSet.Rows.Add(TempRow)

        Try
            _SortDataSet.DefaultView.Sort = String.Format(SortString, SortField, SortOrder)
        Catch exc As Exception

        End Try

        '   Assign the table to the combobox
        cboSort.DataSource = _SortDataSet
        cboSort.DisplayMember = "Description"
        cboSort.ValueMember = "Value"
        ' Set dropped width to accomodate longest column entries
        SetDroppedWidth(cboSort, "Description", 0, True)

        Try
            cboSort.SelectedValue = "1"
        Catch exc As Exception
        End Try

        '------------------------------------------------------------------------------------------------------------------
        '   Load the SSN Masking Number
        '------------------------------------------------------------------------------------------------------------------

        _SSNDataSet.Clear()
        _SSNDataSet.Columns.Add("Value", GetType(System.String))
        _SSNDataSet.Columns.Add("Description", GetType(System.String))

        TempRow = _SSNDataSet.NewRow
        ' This row's value is "00" while its label is "0". Only the first character reaches the
        ' request record.
        TempRow.Item("Value") = "00"
        TempRow.Item("Description") = "0"
        _SSNDataSet.Rows.Add(TempRow)

        TempRow = _SSNDataSet.NewRow
        TempRow.Item("Value") = "1"
        TempRow.Item("Description") = "1"
        _SSNDataSet.Rows.Add(TempRow)

        TempRow = _SSNDataSet.NewRow
        TempRow.Item("Value") = "2"
        TempRow.Item("Description") = "2"
        _SSNDataSet.Rows.Add(TempRow)

        TempRow = _SSNDataSet.NewRow
        TempRow.Item("Value") = "3"
        TempRow.Item("Description") = "3"
        _SSNDataSet.Rows.Add(TempRow)

        TempRow = _SSNDataSet.NewRow
        TempRow.Item("Value") = "4"
        TempRow.Item("Description") = "4"
        _SSNDataSet.Rows.Add(TempRow)

        TempRow = _SSNDataSet.NewRow
        TempRow.Item("Value") = "5"
        TempRow.Item("Description") = "5"
        _SSNDataSet.Rows.Add(TempRow)

        TempRow = _SSNDataSet.NewRow
        TempRow.Item("Value") = "6"
        TempRow.Item("Description") = "6"
        _SSNDataSet.Rows.Add(TempRow)

        TempRow = _SSNDataSet.NewRow
        TempRow.Item("Value") = "7"
        TempRow.Item("Description") = "7"
        _SSNDataSet.Rows.Add(TempRow)

        TempRow = _SSNDataSet.NewRow
        TempRow.Item("Value") = "8"
        TempRow.Item("Description") = "8"
        _SSNDataSet.Rows.Add(TempRow)

        TempRow = _SSNDataSet.NewRow
        TempRow.Item("Value") = "9"
        TempRow.Item("Description") = "9"
        _SSNDataSet.Rows.Add(TempRow)

        TempRow = _SSNDataSet.NewRow
        TempRow.Item("Value") = "L"
        TempRow.Item("Description") = "L"
        _SSNDataSet.Rows.Add(TempRow)

        TempRow = _SSNDataSet.NewRow
        TempRow.Item("Value") = "R"
        TempRow.Item("Description") = "R"
        _SSNDataSet.Rows.Add(TempRow)

        '   Assign the table to the combobox
        cboSSN.DataSource = _SSNDataSet
        cboSSN.DisplayMember = "Description"
        cboSSN.ValueMember = "Value"
        ' Set dropped width to accomodate longest column entries
        SetDroppedWidth(cboSSN, "Description", 0, True)

        Try
            ' The default is no masking, shown as "0".
            cboSSN.SelectedValue = "00"
        Catch exc As Exception
        End Try


        '------------------------------------------------------------------------------------------------------------------
        'END TELTANOR STANDARD DROP-DOWNS
        '------------------------------------------------------------------------------------------------------------------
    End Sub


#Region "Form Procedures"


    Private Sub ProcessReport()
        If _IsProcessing Then Exit Sub
        ' The report is requested only after validation passes. The result message is shown both
        ' in the status bar and in a dialog.
        If ValidData() = True Then
            Call LaunchPositionReport()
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
        ' This clears any message left from a previous submit before validating again.
        Call DisplayStatus("")

        'Remove the date picker focus rectangle remove the mask code ______/__/____ and make sure the date is a valid date.
        EndEditOnDatePicker(dtpAccountDate)
        EndEditOnDatePicker(dtpPositionDate)

        ' Only the position date is required. The account date is sent as whatever the picker
        ' holds, even if empty.
        If dtpPositionDate.DateOnScreen = TELTANORDateTimePicker2.ZERO_DATE Then
            DisplayStatus("A position selection date must be entered.")
            FocusDatePicker(Me, dtpPositionDate)
            Return False
        End If

        Return True

    End Function

    '----------------------------------------------------------------------
    ' SetUpStatusStrips
    '   Use the Status Strip Bar Utility to handle
    '   the boilerplate coding for setting up the Status Strip
    '----------------------------------------------------------------------
    '   NOTE:   Placed in the Form Procedures Region
    '----------------------------------------------------------------------
    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager(Me)
        Call _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANOREnumerations.TELTANORStatusStripMode.STANDARD_BC, TELTANOREnumerations.DATA_FORM_MODE.NONE)
        ' The data-access-mode panel is hidden because this form is set up with
        ' DATA_FORM_MODE.NONE.
        _SSManager.DataAccessModePanel.Visible = False

    End Sub
    '------------------------------------------------------------------------------------------------------
    '       Name:   LoadIcons
    'Description:   Load each icon for this form.  The idea is to keep this separate from the load
    '               form so that at some later date, we can offer options on whether or not to display
    '               the icons or show the text messages on the buttons.
    '------------------------------------------------------------------------------------------------------
    '       NOTE:   To be placed in the form-level event procedure
    '------------------------------------------------------------------------------------------------------
    Private Sub LoadIcons()

        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoWRITE24")

        Me.tsbProcess.Image = TELTANORGlobal.GetTELTANORIcon("icoEXECUTE24").ToBitmap
        Me.tsbProcess.ToolTipText = "Submit [Ctrl+S]"
        Me.mnuOptionsSendReport.Image = TELTANORGlobal.GetTELTANORIcon("icoEXECUTE24").ToBitmap

        Me.tsbCancel.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap
        Me.tsbCancel.ToolTipText = "Cancel/Close [F12]"
        Me.mnuOptionsCancel.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap

    End Sub

    '--------------------------------------------------------------------
    ' DisplayStatus
    '   Output a status message to the end-user
    '--------------------------------------------------------------------
    '   NOTES:
    '   This is usually a string literal, unless you want the end-user
    '   to be able to see some data.
    '   (e.g.) DisplayStatus(strEmpID & " - " & strEmpName)
    '--------------------------------------------------------------------
    Public Sub DisplayStatus(ByVal msg As String)
        ' Before SetUpStatusStrips has run, messages are dropped rather than raising an error.
        If Not (_SSManager Is Nothing) Then
            _SSManager.setStatusMessage(msg)
        End If
    End Sub

    '------------------------------------------------------------------------------------------------------
    '       Name:   LaunchPositionReport()
    '------------------------------------------------------------------------------------------------------


    Private Function LaunchPositionReport() As String()

        Dim strTemp() As String = Nothing
        Dim SendString As String = ""
        Dim vstrTaskParams As TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo

        ' booReportCreated is reset to False here. A timeout or an error reply therefore sends
        ' ProcessReport down the failure branch.
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        '   Clean up any previous data that might have been in the event handler
        EntryPoint._SCB.ResetRecords()
        EntryPoint._SCB.SuppressStatus = False
        booReportCreated = False

        Try

            ' SendString is a fixed-width 61-character record. The Mid statements below overwrite
            ' positions in place and never change its length. Each one writes at most the stated
            ' count of characters, and never more characters than the value has. Layout: 1-4 "DAP
            ' ", 5 "1", 6-35 title, 36 type, 37 format, 38-45 position date, 48-55 account date,
            ' 58-59 year, 60 SSN mask, 61 CSV flag. Positions 46-47 and 56-57 stay as spaces.
            SendString = SendString.PadRight(61, " ")
            Mid(SendString, 1, 4) = "DAP "
            Mid(SendString, 5, 1) = "1" 'CodeData
            ' The title box allows at most 30 characters. Any longer text would be cut to 30 by
            ' the Mid length.
            Mid(SendString, 6, 30) = txtReportTitle.Text.PadRight(30, " ")
            Mid(SendString, 36, 1) = cboType.SelectedValue.ToString  'all/open/closed positions
            Mid(SendString, 37, 1) = cboFormat.SelectedValue.ToString
            Mid(SendString, 38, 8) = getMMDDYYYYDateNoFormatFromDate(dtpPositionDate.DateOnScreen)
            Mid(SendString, 48, 8) = getMMDDYYYYDateNoFormatFromDate(dtpAccountDate.DateOnScreen)
            ' A year value shorter than two characters leaves the rest of this slot as spaces.
            Mid(SendString, 58, 2) = cboYear.SelectedValue.ToString
            ' Only one character fits here, so the SSN row valued "00" goes out as "0".
            Mid(SendString, 60, 1) = cboSSN.SelectedValue.ToString
            Mid(SendString, 61, 1) = IIf(qchkCreateCSV.Checked = True, "Y", "N").ToString

        Catch exc As Exception
            'Just in case someone enters something really whacky.
            _CreateReportMessage = exc.Message
            Return strTemp
        End Try

        DisplayStatus("Registering Callback Delegate..")

        ' These handlers are added on every send. remDatabaseEventHandles must run on every
        ' terminal path (03, 04, other statuses, timeout). Otherwise the next send would attach a
        ' second copy, and one reply would be handled twice.
        AddHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf Me.ProcessLaunchPositionReport
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        DisplayStatus("Sending query to server..")

        _SearchSocket = EntryPoint._MySocketProxy


        ' The task names and the "06"/"01" command below must match SentCommand and the check in
        ' ProcessLaunchPositionReport. If they differ, replies are ignored and the wait loop only
        ' ends on timeout.
        _SearchSocket.TaskInfo = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")

        vstrTaskParams = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(_SearchSocket.TaskInfo, "06", "01", "00", "N", SendString)

        _IsProcessing = True 'Raised to false when Database Select returns

        ' CommandInfo is stored on the proxy before SendCommand, which is passed the proxy's own
        ' TaskInfo and CommandInfo.
        With _SearchSocket
            .CommandInfo = vstrTaskParams
            .SendCommand(.TaskInfo, .CommandInfo)
        End With

        Call DisplayStatus("Query sent waiting for server..")

        ' This blocks until the callback or the timeout handler clears _IsProcessing. Statuses 01
        ' and 02 keep it True, so the loop keeps waiting. DoEvents keeps the form pumping messages
        ' while it waits.
        While _IsProcessing = True
            Application.DoEvents()
        End While

        Return strTemp

    End Function


    '           ************************************************************
    '           Method:   ProcessLaunchPositionReport()
    ' Description:   This method executes when the server has returned from
    '               processing the subroutine HRMFMN2(1)
    '           ************************************************************
    Private Sub ProcessLaunchPositionReport(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        ' This is the callback for every server reply on the shared callback object. It acts only
        ' on replies tagged with this form's task and command.
        Dim iRecSize As Integer     'Records by the end of this routine.
        Dim iNumRecs As Integer     'Number of records returned from server
        Dim strTempStat As String
        Dim SentCommand As String = "HRE.HRMFMN2.GENERAL.06.01"  'Use form name just in case there is a send of a different form to clarification.

        '               ********************************************************
        '               Now process the instructions that have been received for
        '               processing on the client end.
        '   NOTE: REGARDLESS OF WHAT TASK YOU CALL THIS IS THE EVENT HANDLER FOR
        '   RECORDS COMING BACK FROM THE SERVER.  SO WE HAVE TO MAKE SURE THE 
        '   NAMESPACE MATCHES THE SPECIFIC REQUEST.  IF IT DIDN'T, WE WOULD
        '   GET HERE AND PROCESS THIS CODE WHEN WE ASK FOR SOMETHING, THEN 
        '   SOMEONE ELSE GETS IN THE QUEUE AND ASKS FOR SOMEHTING AND WE
        '   GET RECORDS BACK FOR SOMETHING ELSE WE ASKED FOR EARLIER.
        '               ********************************************************
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = SentCommand Then        'This is the specific task ID
            'sent in the Send Database Select Macro
            If MH.strCmd = "06" And MH.strOption = "01" Then
                iRecSize = CInt(MH.strRec_Size)
                iNumRecs = CInt(MH.strNum_Recs)
                strTempStat = MH.strStatus
                Select Case strTempStat
                    ' A "01" status clears any message from an earlier reply and keeps waiting.
                    Case "01"   'Size of next buffer if the returning data or control information
                        _IsProcessing = True
                        _CreateReportMessage = ""
                        Exit Sub
                    Case "02" 'Wait for data
                        _IsProcessing = True
                        Exit Sub
                    Case "03"   'No more data
                        DisplayStatus("")       'clear status bar
                        ' On success only the first 10 characters of strInfo are kept.
                        ' ProcessReport shows them after "Report created: ".
                        _CreateReportMessage = Mid(strInfo, 1, 10)
                        booReportCreated = True
                        Call remDatabaseEventHandles()
                        _IsProcessing = False
                        Exit Sub
                    Case "04" 'Error message
                        DisplayStatus("")       'clear status bar
                        ' On error the whole strInfo is kept and shown as the failure message.
                        _CreateReportMessage = strInfo
                        Call remDatabaseEventHandles()
                        _IsProcessing = False
                        Exit Sub
                    ' Any other status ends the wait with booReportCreated still False, so the
                    ' user sees the failure dialog.
                    Case Else
                        DisplayStatus("Unknown error ocurred..")
                        _CreateReportMessage = "Unknown error ocurred.."
                        'Reset Paramters. Another request was fetched back before this request was completed.
                        Call remDatabaseEventHandles()
                        _IsProcessing = False
                        Exit Sub
                End Select
            End If
        End If
    End Sub

    Private Sub remDatabaseEventHandles()
        ' Each RemoveHandler is wrapped separately, so a failure removing one handler still lets
        ' the other be removed.
        Try
            RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf Me.ProcessLaunchPositionReport
        Catch exc As Exception
            'Perhaps the handle was already removed
        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch exc As Exception
            'Perhaps the handle was already removed
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------
    '       Name:   HandleTimeout
    '------------------------------------------------------------------------------------------------------
    Private Sub HandleTimeout(ByVal sender As System.Object)
        'First clean them up..
        Call remDatabaseEventHandles()
        ' This ends the wait loop in LaunchPositionReport and sets the message shown on failure.
        _CreateReportMessage = "Server timed out"
        _IsProcessing = False
        DisplayStatus("Server timed out")
        ' The progress window may not be open, so any error closing it is ignored.
        Try
            TELTANORGlobal.CloseProgress()
        Catch exc As Exception

        End Try

    End Sub

#End Region

End Class
