' Sends lookup, add and update requests for pay schedule and federal tax table records to the
' HRE.HRMFMN2.GENERAL server task under command 05, and interprets the replies, including a
' general master file reply handler. Each public Call function clears the shared callback's record
' cache, attaches its own receive-complete handler plus HandleTimeout, sets _IsProcessing, sends
' the command, then pumps Windows messages with DoEvents until _IsProcessing is cleared. Each
' handler rebuilds a key from the reply header, acts only on its own command and option, and turns
' the status code into shared fields such as _LastErrorInfo, _LastMessageHeader and the typed
' record the caller returns. All of these share static fields and the one _SCB cache, so a second
' request started while another waits would reset the same cache and overwrite the same results.
#Region " Imports "

Imports System.Windows.Forms
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
#End Region

Partial Public NotInheritable Class GlobalServerCalls

#Region "Server Calls"
    ''' <summary>
    ''' Handles master file replies for options 01 to 04 of command 05, but only for the option the
    ''' caller placed in _MasterFileRecordCurrentOption. It reports through shared flags
    ''' (_GetOperationFailed, _EditOperationFailed, _DeleteOperationFailed, _AddOperationFailed,
    ''' _ResponseReceived, _IsProcessing) rather than a return value, and it does not detach itself
    ''' from _SCB.
    ''' </summary>
    Private Shared Sub ProcessCallForMasterfileRecord(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        ' Only the three task parts are trimmed; for example "HRE  ", "HRMFMN2", "GENERAL", "05",
        ' "01" gives "HRE.HRMFMN2.GENERAL.05.01". Command or option text with padding would not
        ' match any case below.
        Dim strCurrentCallInProcess As String = Trim$(MH.strTask_App) & "." & Trim$(MH.strTask_Module) & "." & Trim$(MH.strTask_Task) & "." & MH.strCmd & "." & MH.strOption

        Select Case strCurrentCallInProcess
            Case "HRE.HRMFMN2.GENERAL.05.01", "HRE.HRMFMN2.GENERAL.05.02", "HRE.HRMFMN2.GENERAL.05.03", "HRE.HRMFMN2.GENERAL.05.04"

                ' A reply for a different option than the one currently expected is ignored
                ' completely, so none of the shared flags or fields change.
                If MH.strCmd = STR_05 And MH.strOption = GlobalServerCalls._MasterFileRecordCurrentOption Then

                    Try
                        ' Status and header are stored before the status is examined, so they are
                        ' updated even for status values that no case below handles.
                        GlobalServerCalls._MFStatus = MH.strStatus
                        GlobalServerCalls._LastMessageHeader = MH

                        Select Case MH.strOption
                            Case "01"
                                Select Case MH.strStatus
                                    ' Status 01 on a get clears the previous record and error and
                                    ' marks the get as not failed, so stale data from an earlier
                                    ' request cannot be read as this reply's result.
                                    Case "01"
                                        GlobalServerCalls._LastMFRecord = ""
                                        GlobalServerCalls._LastErrorInfo = ""
                                        _LastRecordSize = MH.strRec_Size
                                        GlobalServerCalls._GetOperationFailed = False
                                    Case "02"
                                        ' Status 02 keeps the payload and the extra header
                                        ' parameters; a failure while reading those parameters is
                                        ' swallowed so the record itself is still kept.
                                        GlobalServerCalls._LastMFRecord = strInfo
                                        _LastMFRecordSize = MH.strRec_Size
                                        Try
                                            _LastMFParm4_2 = MH.strParm4_2
                                            _LastMFParm4_3 = MH.strParm4_3
                                            _LastMFParm6_1 = MH.strParm6_1
                                            _LastMFParm6_2 = MH.strParm6_2
                                            _LastMFNumRecs = MH.strNum_Recs
                                        Catch ex As Exception
                                            ' do nothing
                                        End Try
                                    ' Status 03 ends the wait: it re-enables the main form and
                                    ' clears _IsProcessing so a caller's DoEvents loop can return.
                                    Case "03"
                                        _ResponseReceived = True
                                        _mainForm.Enabled = True
                                        _IsProcessing = False
                                    Case "04"

                                        ' When _DoNotShowMessageBox is set, the box is skipped for
                                        ' this one error and the flag is reset, so the suppression
                                        ' covers a single error only.
                                        If Not _DoNotShowMessageBox Then
                                            '  Error from server: 0017HRMST
                                            If Right$(Trim$(strInfo), 4) = "0017" Then
                                                ' The last four characters of the trimmed text are
                                                ' compared; text ending in "0017" gets the not-found
                                                ' message, and any other text is shown as it
                                                ' arrived.
                                                MsgBox("No records are available for the selected code.", MsgBoxStyle.Critical, "Record not found")
                                            Else
                                                MsgBox("Error from server: " & Trim$(strInfo), MsgBoxStyle.OkOnly, "TELTANOR")
                                            End If
                                        Else
                                            _DoNotShowMessageBox = False
                                        End If
                                        ' The error path also clears the record and ends the wait,
                                        ' so a caller sees _GetOperationFailed = True with an
                                        ' empty _LastMFRecord.
                                        _GetOperationFailed = True
                                        _LastErrorInfo = strInfo
                                        _mainForm.Enabled = True
                                        GlobalServerCalls._LastMFRecord = ""
                                        _ResponseReceived = True
                                        _IsProcessing = False
                                End Select
                            ' Option 02 (edit) shows no message box; callers learn about failure
                            ' only through _EditOperationFailed and _LastErrorInfo.
                            Case "02"
                                Select Case MH.strStatus
                                    Case "01"
                                        _EditOperationFailed = False
                                        GlobalServerCalls._LastMFRecord = ""
                                        GlobalServerCalls._LastErrorInfo = ""
                                    Case "03"
                                        _ResponseReceived = True
                                        _IsProcessing = False
                                    Case "04"
                                        _EditOperationFailed = True
                                        _ResponseReceived = True
                                        _LastErrorInfo = strInfo
                                        _IsProcessing = False
                                End Select
                            ' Option 03 (delete) shows the server text in a message box on status
                            ' 04, and also stores it in _LastErrorInfo.
                            Case "03"
                                Select Case MH.strStatus
                                    Case "01"
                                        GlobalServerCalls._LastMFRecord = ""
                                        GlobalServerCalls._LastErrorInfo = ""
                                        _DeleteOperationFailed = False
                                    Case "03"
                                        _ResponseReceived = True
                                        _IsProcessing = False
                                    Case "04"
                                        _DeleteOperationFailed = True
                                        _ResponseReceived = True
                                        MsgBox("Error from server: " & Trim$(strInfo))
                                        _LastErrorInfo = strInfo
                                        _IsProcessing = False
                                End Select

                            ' Option 04 (add) may return several error lines as cached records;
                            ' status 01 clears _LastErrorInfo, and status 04 then appends one line
                            ' per record.
                            Case "04"
                                Select Case MH.strStatus
                                    Case "01"
                                        GlobalServerCalls._LastMFRecord = ""
                                        GlobalServerCalls._LastErrorInfo = ""
                                        _AddOperationFailed = False
                                    Case "03"
                                        _ResponseReceived = True
                                        _IsProcessing = False
                                    Case "04"
                                        _ResponseReceived = True
                                        _AddOperationFailed = True
                                        ' Cached records are cut into pieces of MH.strRec_Size
                                        ' characters each, which must be numeric for CInt.
                                        Dim aryRecords() As String = SplitRecords(_SCB.Records, CInt(MH.strRec_Size), False)
                                        Dim i As Integer
                                        If Not aryRecords Is Nothing AndAlso aryRecords.Length >= 1 AndAlso aryRecords(0) IsNot Nothing Then
                                            For i = 0 To aryRecords.Length - 1
                                                ' Null characters become spaces before slicing. Each
                                                ' record is read as characters 0-3 line, 4-5 error
                                                ' and 6 onward description; for example "0012E1Bad
                                                ' value" becomes "line:0012, error:E1, desc:Bad
                                                ' value".
                                                aryRecords(i) = Replace(aryRecords(i), vbNullChar, " ")
                                                ' HRMFMN2 error messages are 6 bytes
                                                _LastErrorInfo = _LastErrorInfo & "line:" & aryRecords(i).Substring(0, 4).Trim & ", error:" & aryRecords(i).Substring(4, 2).Trim & ", desc:" & aryRecords(i).Substring(6).Trim & vbCrLf
                                            Next
                                        Else
                                            ' With no cached records, the trimmed reply text
                                            ' itself becomes the error.
                                            _LastErrorInfo = strInfo.Trim
                                        End If
                                        _IsProcessing = False
                                End Select

                            Case STR_05
                                Select Case MH.strStatus
                                    Case "01"
                                        GlobalServerCalls._LastMFRecord = ""
                                        GlobalServerCalls._LastErrorInfo = ""
                                        _RecordExists = False
                                    Case "02"
                                        ' Status 02 sets _RecordExists only when the trimmed
                                        ' payload is exactly "Y"; any other payload returns early
                                        ' and leaves the value set at status 01.
                                        If Trim(strInfo) <> "Y" Then Return
                                        _RecordExists = True
                                    Case "03"
                                        _ResponseReceived = True
                                        _mainForm.Enabled = True
                                        _IsProcessing = False
                                    Case "04"
                                        _RecordExists = False
                                        _ResponseReceived = True
                                        MsgBox("Error from server: " & Trim$(strInfo))
                                        _LastErrorInfo = strInfo
                                        _mainForm.Enabled = True
                                        _IsProcessing = False
                                End Select
                        End Select

                    Catch ex As Exception
                        ' do nothing
                    End Try
                End If
        End Select

    End Sub
#End Region

#Region "Calling for PC Schedule File"
    ''' <summary>
    ''' Looks up one pay schedule record: PCData.AsString is sent as option 01 of command 05, and
    ''' the function blocks until the handler ends the wait. The result is an empty D_PC_SCHEDULE
    ''' unless a status 03 reply was parsed.
    ''' </summary>
    Public Shared Overloads Function CallForSalarySchedule(ByRef PCData As PCScheduleRecordCall) As D_PC_SCHEDULE
        ' Assume one message to be sent and handled here.
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        ' The cache is reset so that the first cached record is this request's reply. Removing
        ' before adding keeps the handlers attached exactly once, since RemoveHandler on a
        ' delegate that is not attached does nothing.
        _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForSalarySchedule
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForSalarySchedule
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        ' Set before sending so that a reply arriving quickly cannot clear the flag before it is
        ' raised.
        _IsProcessing = True
        Dim strRecord As String = PCData.AsString
        ' Preset to an empty record, so a failed or unhandled reply returns an empty record
        ' instead of the previous call's result.
        _PCScheduleRec = New D_PC_SCHEDULE

        Dim serverTaskInfo As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim serverCmdInfo As New ServerCommandInfo(serverTaskInfo, STR_05, "01", STR_00, "N", strRecord)
        _MySocketProxy.SendCommand(serverTaskInfo, serverCmdInfo)

        ' The loop ends only when something clears _IsProcessing, such as
        ' ProcessCallForSalarySchedule; DoEvents keeps the message loop running so that can happen
        ' on this thread.
        Do Until _IsProcessing = False
            Application.DoEvents()
        Loop

        Return _PCScheduleRec

    End Function

    ''' <summary>
    ''' Completes CallForSalarySchedule: it parses the first cached record into _PCScheduleRec on
    ''' status 03 and leaves an empty record on status 04.
    ''' </summary>
    Private Shared Sub ProcessCallForSalarySchedule(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        Dim strCurrentCallInProcess As String = MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption

        Select Case strCurrentCallInProcess
            Case "HRE.HRMFMN2.GENERAL.05.01"

                If MH.strCmd = STR_05 And MH.strOption = "01" Then
                    ' Detaches at once, so later replies carrying the same key are not processed
                    ' again by this handler.
                    RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForSalarySchedule
                    RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                    Dim msgs() As String = _SCB.Records
                    ' A status 03 with nothing cached ends the wait without parsing, leaving the
                    ' empty record the caller preset.
                    If msgs(LBound(msgs)) Is Nothing Then
                        If MH.strStatus = "03" Then
                            _IsProcessing = False
                            _LastMessageHeader = MH
                            Return
                        End If
                    End If
                    Try
                        ' Any status reaching this point ends the wait at the bottom, not just 03
                        ' or 04; status 05 or any other value leaves the preset empty record.
                        Select Case MH.strStatus
                            Case "03"
                                'since we changed TELTANORDefault and changed the file layout, the new Single Checkbox made the file get larger.
                                '           we need to retrieve the rec correctly at the moment
                                _PCScheduleRec = New D_PC_SCHEDULE
                                ' Only the first GetSize characters for the server's data type are
                                ' parsed, so extra trailing characters are ignored. A shorter
                                ' record makes Substring throw, which the Catch swallows, leaving
                                ' the empty record.
                                _PCScheduleRec = _PCScheduleRec.FromString(msgs(0).Substring(0, D_PC_SCHEDULE.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)
                            Case "04"
                                _PCScheduleRec = New D_PC_SCHEDULE
                            Case "05"

                        End Select
                        _LastMessageHeader = MH
                    Catch ex As Exception
                        ' do nothing
                    End Try
                    ' Cleared outside the Try, so the caller's wait ends even when parsing throws.
                    _IsProcessing = False
                End If
        End Select

    End Sub

#End Region

#Region "Calling for Original Salary Schedule File"
    ''' <summary>
    ''' Works like CallForSalarySchedule but for D_SCHEDULE, and also hands back the raw
    ''' fixed-length record text through sRec, which is "" when nothing was parsed.
    ''' </summary>
    Public Shared Overloads Function CallForSalaryScheduleOriginal(ByRef PCData As DScheduleRecordCall, ByRef sRec As String) As D_SCHEDULE
        ' Assume one message to be sent and handled here.
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForSalaryScheduleOriginal
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForSalaryScheduleOriginal
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True
        Dim strRecord As String = PCData.AsString
        ' Both results are reset before sending, so sRec and the return value describe only this
        ' call's reply.
        _DScheduleRecString = ""
        _DScheduleRec = New D_SCHEDULE

        Dim serverTaskInfo As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim serverCmdInfo As New ServerCommandInfo(serverTaskInfo, STR_05, "01", STR_00, "N", strRecord)
        _MySocketProxy.SendCommand(serverTaskInfo, serverCmdInfo)

        Do Until _IsProcessing = False
            Application.DoEvents()
        Loop

        sRec = _DScheduleRecString
        Return _DScheduleRec

    End Function

    Private Shared Sub ProcessCallForSalaryScheduleOriginal(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        Dim strCurrentCallInProcess As String = MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption

        Select Case strCurrentCallInProcess
            Case "HRE.HRMFMN2.GENERAL.05.01"

                If MH.strCmd = STR_05 And MH.strOption = "01" Then
                    RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForSalaryScheduleOriginal
                    RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                    Dim msgs() As String = _SCB.Records
                    ' Same early exit as the pay schedule handler: a status 03 with no cached
                    ' record ends the wait and leaves the caller's empty results.
                    If msgs(LBound(msgs)) Is Nothing Then
                        If MH.strStatus = "03" Then
                            _IsProcessing = False
                            _LastMessageHeader = MH
                            Return
                        End If
                    End If
                    Try
                        Select Case MH.strStatus
                            Case "03"
                                _LastErrorInfo = ""
                                _DScheduleRec = New D_SCHEDULE
                                ' The raw string and the parsed record come from the same leading
                                ' slice, so sRec matches exactly the text that FromString
                                ' consumed.
                                _DScheduleRecString = msgs(0).Substring(0, D_SCHEDULE.GetSize(_MySocketProxy.ServerDataType))
                                _DScheduleRec = _DScheduleRec.FromString(msgs(0).Substring(0, D_SCHEDULE.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)
                            Case "04"
                                ' On status 04 the server text is kept in _LastErrorInfo and an
                                ' empty record is returned; sRec stays "".
                                _LastErrorInfo = strInfo
                                _DScheduleRec = New D_SCHEDULE
                            Case "05"

                        End Select
                        _LastMessageHeader = MH
                    Catch ex As Exception
                        ' do nothing
                    End Try
                    _IsProcessing = False
                End If
        End Select

    End Sub

#End Region

#Region " Calling for MASTERFILE FEDERAL TAX TABLES  "
    ''' <summary>
    ''' Fetches one federal tax table record. The request key is built here from fixed parts and the
    ''' arguments rather than from a record object.
    ''' </summary>
    Public Shared Overloads Function CallForFederalTaxTable(ByVal Di As String, ByVal FY2 As String, ByVal EffectiveDate As String) As TXFIT00
        ' Assume one message to be sent and handled here.
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForFederalTaxTable
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForFederalTaxTable
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True
        ' construct record statement
        Dim FIT_CODE_KEY As String = "TT01" ' p1
        Dim FIT_COMP_CODE_5_7_KEY As String = "000"
        Dim FIT_DATE_1st_OF_COVERAGE_4_KEY As String = "0000"
        Dim spaces15 As String = Space(15)
        ' Parts are joined without padding, in the order code, Di, FY2, company code, coverage
        ' date, EffectiveDate, then 15 spaces. The arguments must already have the widths the
        ' server expects; with a 2-character Di and FY2, the company code starts at offset 8, and
        ' any other width shifts every later field.
        Dim strRecord As String = FIT_CODE_KEY & Di & FY2 & FIT_COMP_CODE_5_7_KEY & FIT_DATE_1st_OF_COVERAGE_4_KEY & EffectiveDate & spaces15
        ' call server
        _TXFIT00Rec = New TXFIT00
        Dim serverTaskInfo As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim serverCmdInfo As New ServerCommandInfo(serverTaskInfo, STR_05, "01", STR_00, "N", strRecord)
        _MySocketProxy.SendCommand(serverTaskInfo, serverCmdInfo)

        Do Until _IsProcessing = False
            Application.DoEvents()
        Loop

        Return _TXFIT00Rec


    End Function

    ''' <summary>
    ''' Completes CallForFederalTaxTable: status 03 parses the first cached record into _TXFIT00Rec
    ''' and clears _LastErrorInfo, and status 04 stores the server text and leaves an empty record.
    ''' </summary>
    Private Shared Sub ProcessCallForFederalTaxTable(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Dim strCurrentCallInProcess As String = MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption

        Select Case strCurrentCallInProcess
            Case "HRE.HRMFMN2.GENERAL.05.01"

                If MH.strCmd = STR_05 And MH.strOption = "01" Then
                    RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForFederalTaxTable
                    RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                    Dim msgs() As String = _SCB.Records
                    If msgs(LBound(msgs)) Is Nothing Then
                        If MH.strStatus = "03" Then
                            _IsProcessing = False
                            _LastMessageHeader = MH
                            Return
                        End If
                    End If
                    Try
                        Select Case MH.strStatus
                            Case "03"
                                _TXFIT00Rec = New TXFIT00
                                ' As with the schedule records, only the first GetSize characters
                                ' are parsed; a shorter record throws inside the Try and leaves
                                ' the empty record.
                                _TXFIT00Rec = _TXFIT00Rec.FromString(msgs(0).Substring(0, TXFIT00.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)
                                _LastErrorInfo = ""
                            Case "04"
                                _LastErrorInfo = strInfo
                                _TXFIT00Rec = New TXFIT00
                            Case "05"

                        End Select
                        _LastMessageHeader = MH
                    Catch ex As Exception
                        ' do nothing
                    End Try
                    _IsProcessing = False
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Adds or updates one federal tax table record by sending the same key as the lookup followed
    ''' by the serialized record. It returns the reply's status code, or STR_00 when no reply status
    ''' was stored.
    ''' </summary>
    Public Shared Overloads Function CallForFederalTaxTable_UpdateAdd(ByVal Di As String, ByVal FY2 As String, ByVal EffectiveDate As String, ByVal txfit00rec As TXFIT00, Optional Add As Boolean = False, Optional Update As Boolean = False) As String
        ' Assume one message to be sent and handled here.
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForFederalTaxTable_UpdateAdd
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForFederalTaxTable_UpdateAdd
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True
        ' construct record statement
        Dim FIT_CODE_KEY As String = "TT01" ' p1
        Dim FIT_COMP_CODE_5_7_KEY As String = "000"
        Dim FIT_DATE_1st_OF_COVERAGE_4_KEY As String = "0000"
        Dim spaces15 As String = Space(15)
        Dim strOption As String = ""
        ' Preset so that a call ending without a matching reply returns STR_00 rather than an
        ' earlier call's status.
        _MFStatus = STR_00

        ' Add takes priority when both flags are set. With neither set, nothing is sent: the
        ' handlers are detached, _IsProcessing is cleared and an error text is returned instead of
        ' a status code.
        If Add Then
            strOption = "04"
        ElseIf Update Then
            strOption = "02"
        Else
            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForFederalTaxTable_UpdateAdd
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            _IsProcessing = False
            Return "CallForFederalTaxTable_UpdateAdd: incorrect calling convention - must be Add or Update"
        End If

        ' The record text is appended directly after the 15 spaces, so its serialized length for
        ' the server's data type decides the total length of the request.
        Dim strRecord As String = FIT_CODE_KEY & Di & FY2 & FIT_COMP_CODE_5_7_KEY & FIT_DATE_1st_OF_COVERAGE_4_KEY & EffectiveDate & spaces15 &
             txfit00rec.AsString(_MySocketProxy.ServerDataType)
        ' call server
        Dim serverTaskInfo As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' The option chosen above ("04" to add, "02" to update) decides which reply key
        ' ProcessCallForFederalTaxTable_UpdateAdd will accept.
        Dim serverCmdInfo As New ServerCommandInfo(serverTaskInfo, STR_05, strOption, STR_00, "N", strRecord)
        _MySocketProxy.SendCommand(serverTaskInfo, serverCmdInfo)

        Do Until _IsProcessing = False
            Application.DoEvents()
        Loop

        Return _MFStatus
    End Function

    ''' <summary>
    ''' Completes CallForFederalTaxTable_UpdateAdd for both add and update replies. The reply status
    ''' becomes the caller's return value, and _LastErrorInfo is cleared on 03 or set to the server
    ''' text on 04.
    ''' </summary>
    Private Shared Sub ProcessCallForFederalTaxTable_UpdateAdd(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Dim strCurrentCallInProcess As String = Trim$(MH.strTask_App) & "." & Trim$(MH.strTask_Module) & "." & Trim$(MH.strTask_Task) & "." & MH.strCmd & "." & MH.strOption

        Select Case strCurrentCallInProcess
            Case "HRE.HRMFMN2.GENERAL.05.02", "HRE.HRMFMN2.GENERAL.05.04"

                If MH.strCmd = STR_05 And (MH.strOption = "02" Or MH.strOption = "04") Then
                    RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForFederalTaxTable_UpdateAdd
                    RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                    Dim msgs() As String = _SCB.Records
                    ' Stored before the Try, so the caller gets the status even if a later step
                    ' throws; cached records are read but not otherwise used here.
                    _MFStatus = MH.strStatus
                    Try
                        Select Case MH.strStatus
                            Case "03"
                                _LastErrorInfo = ""
                            Case "04"
                                _LastErrorInfo = strInfo
                            Case "05"

                        End Select
                        _LastMessageHeader = MH
                    Catch ex As Exception
                        ' do nothing
                    End Try
                    ' Cleared outside the Try, so the caller's wait ends for every status this
                    ' handler receives.
                    _IsProcessing = False
                End If
        End Select
    End Sub
#End Region

End Class
