' Sends four kinds of request to the server over the shared socket proxy and waits for each reply:
' an update of a position's account rows, a validation of those rows, a delete of a position, and
' an organization level lookup for a location. Each request function resets _SCB, builds a
' fixed-width text record by writing Mid slices into a space-padded string, attaches its own
' Process handler plus HandleTimeout, sends, and then pumps DoEvents until _IsProcessing turns
' False. Each handler filters replies by a dotted app.module.task.cmd.option key, reacts to status
' codes 01 to 04, and on 03, 04 or any other code calls remDatabaseEventHandles and clears
' _IsProcessing to release the waiting function. Results come back through form fields such as
' _SaveMsg, _booAccountRecordUpdated, _booValidatedSuccessful, _booRecordDeleted and
' _OrganizationLevel, while every function returns Nothing. Because all four share _SCB,
' _SearchSocket and _IsProcessing, each request must finish before the next one starts.
Option Strict Off
Option Explicit On
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Databases.VB6.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Databases.VB6
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI.Extensions
Imports TELTANORSystem.GUI.Controls


Partial Public Class frmDAPMF
    Inherits System.Windows.Forms.Form

#Region "Declarations"


#End Region

#Region "Methods"

    ''' <summary>
    ''' Reply handler for the 05/02 update command. Status 02 stores the server text in _SaveMsg and
    ''' sets _booPositionRecordUpdated; 03 does not touch that flag, so its value after a run comes
    ''' from the last 01 or 02 message.
    ''' </summary>
    Private Sub ProcessUpdatePositionRecord(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Const _mstrCallBackIdentifier As String = "HRE.HRMFMN2.GENERAL.05.02"
        ' Only the task fields are trimmed; strCmd and strOption must already match exactly. For
        ' example, "HRE", "HRMFMN2", "GENERAL", "05", "02" joins to "HRE.HRMFMN2.GENERAL.05.02".
        If (MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption) = _mstrCallBackIdentifier Then
            If MH.strCmd = "05" And MH.strOption = "02" Then
                ' CInt throws if the header field is blank or not numeric, which ends the handler
                ' before the status is read.
                Dim strRecordSize As Integer = CInt(MH.strRec_Size)
                Dim strNumberOfRecords As Integer = CInt(MH.strNum_Recs)
                Select Case MH.strStatus
                    Case "01"   'Command Completed
                        _IsProcessing = True
                        _booPositionRecordUpdated = False
                    Case "02"   'Command In Process
                        If Trim(strInfo).Length > 0 Then
                            ' _SaveMsg must not be Nothing here. Starting from the single empty
                            ' slot, the first message fills index 0 and each later one grows the
                            ' array by one: {""} + "A" gives {"A"}, then + "B" gives {"A","B"}.
                            If _SaveMsg.Length = 1 AndAlso _SaveMsg(0).Length > 0 Then
                                ReDim Preserve _SaveMsg(_SaveMsg.Length)
                            ElseIf _SaveMsg.Length <> 1 Then
                                ReDim Preserve _SaveMsg(_SaveMsg.Length)
                            End If
                            _SaveMsg(_SaveMsg.Length - 1) = strInfo.Trim
                        End If
                        _IsProcessing = True
                        _booPositionRecordUpdated = True
                    Case "03"   'Command Completed OK
                        ' An empty message clears the status text shown while waiting.
                        DisplayMessage("")
                        remDatabaseEventHandles() 'Important to Remove the Event Handle..
                        _IsProcessing = False
                    Case "04"   'Command Failed
                        If Trim(strInfo).Length > 0 Then
                            ' Both branches grow the array, so starting from the single empty slot
                            ' the first text lands at index 1 and index 0 stays blank: {""} + "X"
                            ' gives {"", "X"}.
                            If _SaveMsg.Length = 1 AndAlso _SaveMsg(0).Length > 0 Then
                                ReDim Preserve _SaveMsg(_SaveMsg.Length)
                            Else
                                ReDim Preserve _SaveMsg(_SaveMsg.Length)
                            End If
                            _SaveMsg(_SaveMsg.Length - 1) = strInfo.Trim
                        End If
                        DisplayMessage("Update failed.")
                        ' The raw server text is shown untrimmed, even when it is blank.
                        MessageBox.Show(strInfo, ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        remDatabaseEventHandles() 'Important to Remove the Event Handle..
                        _IsProcessing = False
                    Case Else
                        DisplayMessage("Unknown error ocurred..")
                        remDatabaseEventHandles() 'Important to Remove the Event Handle..
                        _IsProcessing = False
                End Select
            End If
        End If
    End Sub


    ''' <summary>
    ''' Builds a 2006-character update record: "DAP ", then district and year twice, then the
    ''' six-digit position code in columns 13-18, with columns 19-38 left blank and account rows
    ''' starting at column 39. The result is reported through _booAccountRecordUpdated and _SaveMsg,
    ''' not through the return value.
    ''' </summary>
    Private Function UpdateAccountRecord() As String()

        Dim ReturnValue() As String = Nothing

        ' Handlers read _SaveMsg.Length and _SaveMsg(0), so the array is given one empty slot
        ' before any reply can arrive.
        If _SaveMsg Is Nothing Then
            ReDim _SaveMsg(0)
            _SaveMsg(0) = ""
        End If

        _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING 'We only need to send one record back at this time..
        _SCB.ResetRecords()
        _SCB.SuppressStatus = False


        With internalMoneyControl
            .DisplayZeroWhenEmpty = False
            .DisplayDollarSign = False
            .DisplayCommas = False
            .MoneyPrecision = 2 'Defaults to 2..
            .AllowNegativeNumbers = False
            .UnformattedLength = 5 'This is the max number of digits.., Default is 8..
        End With

        Dim strTempDataString As String = ""

        'Create the command information to send to the server
        Dim CI As TELTANORDataStructures.ServerCommandInfo

        'Build the command record
        'Client Sends:  DIST-YR-DIST-YR-LOC
        Try
            ' The Mid statement never lengthens its target, so every later field must fall within
            ' these 2006 columns. That leaves 1968 columns, room for 24 rows of 82, and any
            ' further rows are cut off.
            strTempDataString = strTempDataString.PadRight(2006, " ")
            Mid(strTempDataString, 1, 4) = "DAP "
            ' PadLeft only adds zeros. Dist 7 and Year 9 give "0709" here and again in columns
            ' 9-12, while a three-digit value is cut to its first two digits by Mid, so 123
            ' becomes "12".
            Mid(strTempDataString, 5, 2) = _PositionRecord.Dist.ToString.PadLeft(2, "0")
            Mid(strTempDataString, 7, 2) = _PositionRecord.Year.ToString.PadLeft(2, "0")
            Mid(strTempDataString, 9, 2) = _PositionRecord.Dist.ToString.PadLeft(2, "0")
            Mid(strTempDataString, 11, 2) = _PositionRecord.Year.ToString.PadLeft(2, "0")
            ' Code 42 is written as "000042".
            Mid(strTempDataString, 13, 6) = _PositionRecord.Code.ToString.PadLeft(6, "0")

            ' With no account rows, only the header is sent and the row area stays blank.
            If Not IsNothing(_AccountRecord) Then
                Dim lenData As Integer              '*** Length of Data Per Item Selected
                Dim lenTotData As Integer           '*** Accumulated Length of Data for All Selected Items
                Dim T As Integer
                Dim temp_String As String           '*** Temporary String


                ' Each row is 82 columns: percent 1-5, account class 6-65, location flag 66, start
                ' date 67-74, end date 75-82.
                lenData = 82
                lenTotData = 0


                Dim strTemp As String = ""
                ' Row T occupies columns 39 + 82*T onward in the record, so row 0 fills 39-120 and
                ' row 1 fills 121-202.
                For T = 0 To UBound(_AccountRecord)
                    lenTotData = lenTotData + lenData
                    temp_String = ""
                    temp_String = temp_String.PadRight(lenData, " ")

                    internalMoneyControl.ClipText = (_AccountRecord(T).Percent.ToString)
                    Mid(temp_String, 1, 5) = (internalMoneyControl.UnformattedValue)
                    Mid(temp_String, 6, 60) = _AccountRecord(T).Acctclass.ToString.PadRight(60, " ")
                    Mid(temp_String, 66, 1) = _AccountRecord(T).WkLocFlag.ToString.PadRight(1, " ")
                    ' A zero date leaves its eight columns as spaces; other dates are written as
                    ' CCYYMMDD.
                    If Not isZeroDate(_AccountRecord(T).DateStart) Then
                        Mid(temp_String, 67, 8) = getCCYYMMDDStringFromDate(_AccountRecord(T).DateStart)
                    End If
                    If Not isZeroDate(_AccountRecord(T).DateEnd) Then
                        Mid(temp_String, 75, 8) = getCCYYMMDDStringFromDate(_AccountRecord(T).DateEnd)
                    End If
                    strTemp = strTemp & temp_String
                Next T
                ' lenTotData is 82 times the row count, so three rows fill columns 39-284.
                Mid(strTempDataString, 39, lenTotData) = strTemp

            End If
        Catch ex As Exception
            ' A failure while building returns before any handler is attached or anything is sent.
            _booAccountRecordUpdated = False
            DisplayMessage("Update failed.")
            MessageBox.Show(ex.Message, ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ReturnValue
        End Try
        DisplayMessage("Registering Callback Delegate..")
        ' Handlers are attached only after the record is built, and the reply handler removes them
        ' through remDatabaseEventHandles once the command ends.
        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessUpdateAccountRecord
        AddHandler _SCB.NotifyServerTimeout, New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)

        DisplayMessage("Sending update to server..")

        ' _SearchSocket refers to the form's proxy, so TaskInfo and CommandInfo set below change
        ' that shared object.
        _SearchSocket = _MySocketProxy


        _SearchSocket.TaskInfo = New TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' "05" and "02" match the Cmd and Option that ProcessUpdateAccountRecord filters on.
        CI = New TELTANORDataStructures.ServerCommandInfo(_SearchSocket.TaskInfo, "05", "02", "02", "N", strTempDataString)

        ' The flag is raised before sending so that a reply handled during SendCommand, which
        ' clears it, is not overwritten afterwards and leaves the loop below spinning.
        _IsProcessing = True


        With _SearchSocket
            .CommandInfo = CI
            .SendCommand(.TaskInfo, .CommandInfo)
        End With
        DisplayMessage("Waiting for server..")
        ' The loop ends only when a handler clears _IsProcessing; it has no limit of its own.
        ' DoEvents lets socket events and the UI run meanwhile.
        Do While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        Loop

        Return ReturnValue


    End Function

    ''' <summary>
    ''' Reply handler for the 05/02 account update. _booAccountRecordUpdated is cleared on 01 and
    ''' set on 02 and 03, so a 04 after an 02 leaves it True.
    ''' </summary>
    Private Sub ProcessUpdateAccountRecord(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Const _mstrCallBackIdentifier As String = "HRE.HRMFMN2.GENERAL.05.02"
        If (MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption) = _mstrCallBackIdentifier Then
            If MH.strCmd = "05" And MH.strOption = "02" Then
                Dim strRecordSize As Integer = CInt(MH.strRec_Size)
                Dim strNumberOfRecords As Integer = CInt(MH.strNum_Recs)
                Select Case MH.strStatus
                    Case "01"   'Command Completed
                        _IsProcessing = True
                        _booAccountRecordUpdated = False
                    Case "02"   'Command In Process
                        If Trim(strInfo).Length > 0 Then
                            ' As in the failure branch, both branches grow the array, so the first
                            ' text after the initial empty slot lands at index 1.
                            If _SaveMsg.Length = 1 AndAlso _SaveMsg(0).Length > 0 Then
                                ReDim Preserve _SaveMsg(_SaveMsg.Length)
                            Else
                                ReDim Preserve _SaveMsg(_SaveMsg.Length)
                            End If
                            _SaveMsg(_SaveMsg.Length - 1) = strInfo.Trim
                        End If
                        _IsProcessing = True
                        _booAccountRecordUpdated = True
                    Case "03"   'Command Completed OK
                        _booAccountRecordUpdated = True
                        DisplayMessage("")
                        remDatabaseEventHandles() 'Important to Remove the Event Handle..
                        _IsProcessing = False
                    Case "04"   'Command Failed
                        If Trim(strInfo).Length > 0 Then
                            If _SaveMsg.Length = 1 AndAlso _SaveMsg(0).Length > 0 Then
                                ReDim Preserve _SaveMsg(_SaveMsg.Length)
                            Else
                                ReDim Preserve _SaveMsg(_SaveMsg.Length)
                            End If
                            _SaveMsg(_SaveMsg.Length - 1) = strInfo.Trim
                        End If
                        DisplayMessage("Update failed.")
                        MessageBox.Show(strInfo, ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        remDatabaseEventHandles() 'Important to Remove the Event Handle..
                        _IsProcessing = False
                    Case Else
                        DisplayMessage("Unknown error ocurred..")
                        remDatabaseEventHandles() 'Important to Remove the Event Handle..
                        _IsProcessing = False
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends the given account rows for validation as command 13/07 and waits for the verdict in
    ''' _booValidatedSuccessful and _booValidateError. The record is 2018 characters: three-digit
    ''' district, four-character year, six-digit position code, two-digit row count, blank columns
    ''' 16-50, then 82-column rows from column 51. As with the update, 24 rows fit.
    ''' </summary>
    Private Function ValidateAccountRecord(ByRef _HoldAccountRecord() As D_POSITION_ACCT) As String()

        Dim ReturnValue() As String = Nothing


        _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING 'We only need to send one record back at this time..
        _SCB.ResetRecords()
        _SCB.SuppressStatus = False


        With internalMoneyControl
            .DisplayZeroWhenEmpty = False
            .DisplayDollarSign = False
            .DisplayCommas = False
            .MoneyPrecision = 2 'Defaults to 2..
            .AllowNegativeNumbers = False
            .UnformattedLength = 5 'This is the max number of digits.., Default is 8..
        End With

        Dim strTempDataString As String = ""

        'Create the command information to send to the server
        Dim CI As TELTANORDataStructures.ServerCommandInfo

        'Build the command record
        'Client Sends:  DISTRICT-YEAR-POSITION-ACCT-TABLE
        Try
            strTempDataString = strTempDataString.PadRight(2018, " ")
            ' A district of "7" becomes "007"; a longer one is cut to three characters by Mid.
            Mid(strTempDataString, 1, 3) = CurrentDistrict.PadLeft(3, "0")
            ' The year is written as held, without padding.
            Mid(strTempDataString, 4, 4) = _CurrentYear4Digits
            Mid(strTempDataString, 8, 6) = _PositionRecord.Code.ToString.PadLeft(6, "0")
            ' The count is the array length, so three rows give "03". If the array is Nothing,
            ' UBound throws here and the Catch returns without sending, with the error for the caller.
            Mid(strTempDataString, 14, 2) = (UBound(_HoldAccountRecord) + 1).ToString.PadLeft(2, "0")

            Dim lenData As Integer              '*** Length of Data Per Item Selected
            Dim lenTotData As Integer           '*** Accumulated Length of Data for All Selected Items
            Dim T As Integer
            Dim temp_String As String           '*** Temporary String


            lenData = 82
            lenTotData = 0
            Dim strTemp As String = ""
            For T = 0 To UBound(_HoldAccountRecord)
                lenTotData = lenTotData + lenData
                temp_String = ""
                temp_String = temp_String.PadRight(lenData, " ")

                ' Rows use the same 82-column layout as UpdateAccountRecord.
                internalMoneyControl.ClipText = (_HoldAccountRecord(T).Percent.ToString)
                Mid(temp_String, 1, 5) = (internalMoneyControl.UnformattedValue)
                Mid(temp_String, 6, 60) = _HoldAccountRecord(T).Acctclass.ToString.PadRight(60, " ")
                Mid(temp_String, 66, 1) = _HoldAccountRecord(T).WkLocFlag.ToString.PadRight(1, " ")
                If Not isZeroDate(_HoldAccountRecord(T).DateStart) Then
                    Mid(temp_String, 67, 8) = getCCYYMMDDStringFromDate(_HoldAccountRecord(T).DateStart)
                End If
                If Not isZeroDate(_HoldAccountRecord(T).DateEnd) Then
                    Mid(temp_String, 75, 8) = getCCYYMMDDStringFromDate(_HoldAccountRecord(T).DateEnd)
                End If
                strTemp = strTemp & temp_String
            Next T
            ' Rows start at column 51 here, after the count field, rather than at column 39.
            Mid(strTempDataString, 51, lenTotData) = strTemp

        Catch ex As Exception
            ' Nothing is sent in this case, so the caller sees the exception text as the
            ' validation error.
            _booValidatedSuccessful = False
            _booValidateError = ex.Message
            Return ReturnValue
        End Try
        DisplayMessage("Registering Callback Delegate..")
        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessValidateAccountRecord
        AddHandler _SCB.NotifyServerTimeout, New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)

        DisplayMessage("Sending update to server..")

        _SearchSocket = _MySocketProxy


        _SearchSocket.TaskInfo = New TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' "13" and "07" match the key that ProcessValidateAccountRecord filters on.
        CI = New TELTANORDataStructures.ServerCommandInfo(_SearchSocket.TaskInfo, "13", "07", "00", "N", strTempDataString)

        _IsProcessing = True


        With _SearchSocket
            .CommandInfo = CI
            .SendCommand(.TaskInfo, .CommandInfo)
        End With
        DisplayMessage("Waiting for server..")
        Do While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        Loop

        Return ReturnValue


    End Function

    ''' <summary>
    ''' Reply handler for 13/07. Statuses 01 and 02 only keep the sender waiting, and the verdict is
    ''' set only on 03 or 04. Since the sender does not reset _booValidatedSuccessful, any other
    ''' status leaves it as it was before the call.
    ''' </summary>
    Private Sub ProcessValidateAccountRecord(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Const _mstrCallBackIdentifier As String = "HRE.HRMFMN2.GENERAL.13.07"
        If (MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption) = _mstrCallBackIdentifier Then
            If MH.strCmd = "13" And MH.strOption = "07" Then
                Dim strRecordSize As Integer = CInt(MH.strRec_Size)
                Dim strNumberOfRecords As Integer = CInt(MH.strNum_Recs)
                Select Case MH.strStatus
                    Case "01"   'Command Completed
                        _IsProcessing = True
                    Case "02"   'Command In Process
                        _IsProcessing = True
                    Case "03"   'Command Completed OK
                        _booValidatedSuccessful = True
                        DisplayMessage("")
                        remDatabaseEventHandles() 'Important to Remove the Event Handle..
                        _IsProcessing = False
                    Case "04"   'Command Failed
                        _booValidatedSuccessful = False
                        ' The server's text is kept untrimmed as the validation error.
                        _booValidateError = strInfo
                        DisplayMessage("")
                        remDatabaseEventHandles() 'Important to Remove the Event Handle..
                        _IsProcessing = False
                    Case Else
                        DisplayMessage("Unknown error ocurred..")
                        remDatabaseEventHandles() 'Important to Remove the Event Handle..
                        _IsProcessing = False
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends an 18-character delete record for the selected position and waits for the reply; the
    ''' outcome is reported in _booRecordDeleted.
    ''' </summary>
    Private Function DeletePositionRecord() As String()

        Dim ReturnValue() As String = Nothing

        _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING 'We only need to send one record back at this time..
        _SCB.ResetRecords()
        _SCB.SuppressStatus = False

        Dim strTempDataString As String = ""

        'Create the command information to send to the server
        Dim CI As TELTANORDataStructures.ServerCommandInfo

        'Build the command record
        'Client Sends:  DIST-YR-DIST-YR-POSITION
        Try
            strTempDataString = strTempDataString.PadRight(18, " ")
            Mid(strTempDataString, 1, 4) = "DAP "
            ' Values are not padded here, and Mid copies no more than the value's length: a
            ' district of "7" fills only column 5 and leaves column 6 as a space.
            Mid(strTempDataString, 5, 2) = CurrentDistrict
            Mid(strTempDataString, 7, 2) = _CurrentYear2Digits
            Mid(strTempDataString, 9, 2) = CurrentDistrict
            Mid(strTempDataString, 11, 2) = _CurrentYear2Digits
            ' The position code is taken as the first six characters of the combo box text;
            ' shorter text leaves the rest of the field blank.
            Mid(strTempDataString, 13, 6) = Strings.Left(cboSelectPosition.Text, 6)

        Catch ex As Exception

        End Try
        ' Any error while building the record is ignored, so the request is still sent with
        ' whatever columns had been filled.
        DisplayMessage("Registering Callback Delegate..")
        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessDeletePositionRecord
        AddHandler _SCB.NotifyServerTimeout, New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)

        DisplayMessage("Sending query to server..")

        _SearchSocket = _MySocketProxy


        _SearchSocket.TaskInfo = New TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' "05" and "03" match the key that ProcessDeletePositionRecord filters on.
        CI = New TELTANORDataStructures.ServerCommandInfo(_SearchSocket.TaskInfo, "05", "03", "00", "N", strTempDataString)

        _IsProcessing = True
        DisplayMessage("DeletePositionRecord Query sent waiting for server..")

        With _SearchSocket
            .CommandInfo = CI
            .SendCommand(.TaskInfo, .CommandInfo)
        End With

        Do While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        Loop

        Return ReturnValue


    End Function

    ''' <summary>
    ''' Reply handler for 05/03. The delete is recorded on status 02, which sets _booRecordDeleted
    ''' and clears Dirty, so a 01 followed by 04 leaves _booRecordDeleted False and shows the server
    ''' text as a warning.
    ''' </summary>
    Private Sub ProcessDeletePositionRecord(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Const _mstrCallBackIdentifier As String = "HRE.HRMFMN2.GENERAL.05.03"
        If (MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption) = _mstrCallBackIdentifier Then
            If MH.strCmd = "05" And MH.strOption = "03" Then
                Dim strRecordSize As Integer = CInt(MH.strRec_Size)
                Dim strNumberOfRecords As Integer = CInt(MH.strNum_Recs)
                Select Case MH.strStatus
                    Case "01"   'Command Completed
                        _IsProcessing = True
                        _booRecordDeleted = False
                    Case "02"   'Command In Process
                        _IsProcessing = True
                        _booRecordDeleted = True
                        Dirty = False
                    Case "03"   'Command Completed OK
                        DisplayMessage("")
                        remDatabaseEventHandles() 'Important to Remove the Event Handle..
                        _IsProcessing = False
                    Case "04"   'Command Failed
                        DisplayMessage("")
                        MessageBox.Show(strInfo, ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        remDatabaseEventHandles() 'Important to Remove the Event Handle..
                        _IsProcessing = False
                    Case Else
                        DisplayMessage("Unknown error ocurred..")
                        remDatabaseEventHandles() 'Important to Remove the Event Handle..
                        _IsProcessing = False
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks the server for the organization level of a location and waits; the answer is left in
    ''' _OrganizationLevel. The 7-character record holds the three-digit district and the location
    ''' padded to four columns, and a longer location is cut to four by Mid.
    ''' </summary>
    Private Function GetOrgLevelRecord(ByVal Location As String) As String()

        Dim ReturnValue() As String = Nothing


        _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING 'We only need to send one record back at this time..
        _SCB.ResetRecords()
        _SCB.SuppressStatus = False


        Dim strTempDataString As String = ""

        'Create the command information to send to the server
        Dim CI As TELTANORDataStructures.ServerCommandInfo

        'Build the command record
        'Client Sends:  DISTRICT-LOCATION
        Try
            ' If Location is Nothing, PadRight throws, the error is ignored, and the request goes
            ' out with the district and four blank columns.
            strTempDataString = strTempDataString.PadRight(7, " ")
            Mid(strTempDataString, 1, 3) = CurrentDistrict.PadLeft(3, "0")
            Mid(strTempDataString, 4, 4) = Location.PadRight(4, " ")

        Catch ex As Exception

        End Try
        DisplayMessage("Registering Callback Delegate..")
        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessOrgLevelReturn
        AddHandler _SCB.NotifyServerTimeout, New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)

        DisplayMessage("Sending query to server..")

        _SearchSocket = _MySocketProxy


        _SearchSocket.TaskInfo = New TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' "12" and "16" match the key that ProcessOrgLevelReturn filters on.
        CI = New TELTANORDataStructures.ServerCommandInfo(_SearchSocket.TaskInfo, "12", "16", "00", "N", strTempDataString)

        _IsProcessing = True
        DisplayMessage("GetOrgLevelRecord Query sent waiting for server..")

        With _SearchSocket
            .CommandInfo = CI
            .SendCommand(.TaskInfo, .CommandInfo)
        End With

        Do While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        Loop

        Return ReturnValue


    End Function

    ''' <summary>
    ''' Reply handler for 12/16. Status 01 clears _OrganizationLevel and each 02 carrying records
    ''' overwrites it, so the last data message wins; 03 and 04 keep whatever was stored.
    ''' </summary>
    Private Sub ProcessOrgLevelReturn(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Const _mstrCallBackIdentifier As String = "HRE.HRMFMN2.GENERAL.12.16"
        If (MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption) = _mstrCallBackIdentifier Then
            If MH.strCmd = "12" And MH.strOption = "16" Then
                Dim strRecordSize As Integer = CInt(MH.strRec_Size)
                Dim strNumberOfRecords As Integer = CInt(MH.strNum_Recs)
                Select Case MH.strStatus
                    Case "01"   'Command Completed
                        _IsProcessing = True
                        _OrganizationLevel = ""
                    Case "02"   'Command In Process
                        _IsProcessing = True
                        If strNumberOfRecords > 0 Then
                            ' The level is the 20 characters at columns 21-40 of the reply. A
                            ' 30-character reply yields 10 characters, and one shorter than 21
                            ' yields an empty string.
                            _OrganizationLevel = Mid(strInfo, 21, 20)
                        End If
                    Case "03"   'Command Completed OK
                        DisplayMessage("")
                        remDatabaseEventHandles() 'Important to Remove the Event Handle..
                        _IsProcessing = False
                    Case "04"   'Command Failed
                        DisplayMessage("")
                        remDatabaseEventHandles() 'Important to Remove the Event Handle..
                        _IsProcessing = False
                    Case Else
                        DisplayMessage("Unknown error ocurred..")
                        remDatabaseEventHandles() 'Important to Remove the Event Handle..
                        _IsProcessing = False
                End Select
            End If
        End If
    End Sub


#End Region

End Class
