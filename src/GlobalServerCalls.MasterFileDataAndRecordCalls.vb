Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports TELTANORSystem.TELTANORNetBase

Partial Public NotInheritable Class GlobalServerCalls

    '   processing can go ahead.  This allows the caller
    '   to send several commands at once and then use cmd 00
    '   to determine processing status.  '03' command tends to
    '   be sent with some kind of '00' command (delete, update,
    '   add) asynchronously

    Private Shared Sub ProcessSendMasterFileRecord(sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Dim strCmpKey As String

        strCmpKey = MH.strCmd
        ' Only command 05 replies whose option equals _CallingOption are handled, and _CallingMode
        ' picks the branch. Status 01 leaves _IsProcessing set, so the caller keeps waiting.
        If strCmpKey = STR_05 And MH.strOption = _CallingOption Then
            'The answer MUST be destined for the sender of the call, else it's bunk
            Select Case _CallingMode
                Case MFOption.MF_OPTION_UPDATE
                    Try
                        Select Case MH.strStatus
                            Case "01"   'Acknowledgement needing to send another command
                                _LastErrorInfo = ""

                            Case "03"   'Completion - no errors

                                _GetOperationFailed = False
                                _IsProcessing = False

                            Case "04"   'Error - we are done
                                _GetOperationFailed = True
                                _LastErrorInfo = strInfo
                                _IsProcessing = False
                        End Select

                    Catch e As Exception

                    End Try
                Case MFOption.MF_OPTION_DELETE
                    Try
                        Select Case MH.strStatus
                            Case "01"   'Acknowledgement needing to send another command
                                _LastErrorInfo = ""

                            Case "03"   'Completion - no errors

                                _GetOperationFailed = False
                                _IsProcessing = False

                            Case "04"   'Error - we are done
                                ' Only deletes show the server error here; update and add just
                                ' record it in _LastErrorInfo.
                                MsgBox("Error from server: " & Trim(strInfo))
                                _GetOperationFailed = True
                                _LastErrorInfo = strInfo
                                _IsProcessing = False
                        End Select

                    Catch e As Exception

                    End Try
                Case MFOption.MF_OPTION_ADD
                    Try
                        Select Case MH.strStatus
                            Case "01"   'Acknowledgement needing to send another command
                                _LastErrorInfo = ""

                            Case "03"   'Completion - no errors

                                _GetOperationFailed = False
                                _IsProcessing = False

                            Case "04"   'Error - we are done
                                _GetOperationFailed = True
                                _LastErrorInfo = strInfo
                                _IsProcessing = False
                        End Select

                    Catch e As Exception

                    End Try
            End Select
        End If
    End Sub

    Public Sub CheckForBenefitMgmtDatabase()
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()

        ' Removing first keeps exactly one subscription even if an earlier call left the handler
        ' attached. RemoveHandler on a handler that is not attached does nothing.
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCheckForBenefitMgmtDatabase
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCheckForBenefitMgmtDatabase
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _LastMFRecord = ""
        _IsProcessing = True

        Dim TI As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' This sends command 12, option 05, status 00, with a single space as data.
        ' ProcessCheckForBenefitMgmtDatabase matches only this command and option, so the two must
        ' change together.
        Dim SCI As New ServerCommandInfo(TI, "12", STR_05, STR_00, "N", " ")
        EntryPoint._MySocketProxy.SendCommand(TI, SCI)

        While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While

    End Sub

    Private Shared Sub ProcessCheckForBenefitMgmtDatabase(sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Dim strCmpKey As String
        Dim Records As String()

        ' The task fields are trimmed but the command and option are not, so both must arrive as
        ' exactly two characters, e.g. "HRE.HRMFMN2.GENERAL.12.05".
        strCmpKey = MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption
        If strCmpKey = "HRE.HRMFMN2.GENERAL.12.05" Then
            If MH.strCmd = "12" And MH.strOption = STR_05 Then
                'The answer MUST be destined for the sender of the Call, else it's bunk
                RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCheckForBenefitMgmtDatabase
                RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

                Records = EntryPoint._SCB.Records

                Try
                    Select Case MH.strStatus

                        Case "01"   'There is no access to the Benefits database for the current user

                        Case "02"   'Access is OK 

                            ' Only the first character of the reply is kept. _LastMFRecord is
                            ' cleared before sending, so on status 01, 03 or 04 it stays empty.
                            _LastMFRecord = Left(strInfo, 1)

                        Case "03"

                            gblnResponseReceived = True
                            'No benefits database found

                        Case "04"

                            gblnResponseReceived = True
                            MsgBox("Error from server" & Trim(strInfo), MsgBoxStyle.OkOnly, "TELTANOR")
                            _LastErrorInfo = strInfo

                    End Select

                Catch e As Exception

                End Try
                ' This is reached for any status once the key matches, so unlisted statuses and
                ' swallowed exceptions still release the caller's wait loop.
                _IsProcessing = False
            End If

        End If
    End Sub


    Public Shared Function CallForMasterFileData( _
        ByVal pstrMFID As String, _
        ByVal pstrDist As String, _
        ByVal pstrFY As String, _
        ByVal pstrName As String, _
        ByVal pstrCode As String, _
        ByVal pstrRangeFrom As String, _
        ByVal pstrRangeTo As String, _
        Optional ByVal pblnGettingAllRecords As Boolean = True _
    ) As String()

        Dim strGetSpecs As String           'Variable Length string
        Dim strMFNo As String               'Fixed length 4
        Dim strDist As String               'Fixed length 2
        Dim strFY As String                 'Fixed length 2
        Dim strName As String               'Fixed length 30
        Dim strCode As String               'Fixed length 20
        Dim strFromRange As String          'Fixed length 20
        Dim strToRange As String            'Fixed length 20

        If pblnGettingAllRecords Then
            _GettingAllRecords = True
        Else
            _GettingAllRecords = False
        End If

        ' The fields total 4 + 2 + 2 + 30 + 20 + 20 + 20 = 98 characters and are joined in this
        ' order, so each width fixes where every later field starts.
        strMFNo = GetFixedLengthString(pstrMFID, 4, " ", True)
        strDist = GetFixedLengthString(pstrDist, 2, "0", False)
        strFY = GetFixedLengthString(pstrFY, 2, "0", False)
        strName = GetFixedLengthString(pstrName, 30, " ", True)
        strCode = GetFixedLengthString(pstrCode, 20, " ", True)
        strFromRange = GetFixedLengthString(pstrRangeFrom, 20, " ", True)
        strToRange = GetFixedLengthString(pstrRangeTo, 20, " ", True)

        'Build the peripheral information
        strGetSpecs = strMFNo & strDist & strFY & strName & strCode & strFromRange & strToRange

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()

        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForMasterFileData
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForMasterFileData
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True

        Dim TI As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' ProcessCallForMasterFileData matches only command 04 with option 01 on this task, so
        ' these values and that check must change together.
        Dim SCI As New ServerCommandInfo(TI, "04", "01", STR_00, "N", strGetSpecs)
        EntryPoint._MySocketProxy.SendCommand(TI, SCI)

        ' This blocks the caller but keeps pumping window messages, so the socket callbacks can
        ' raise the handler. Only something outside this loop ends it by clearing _IsProcessing,
        ' and forms still respond to clicks while it waits.
        While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While

        ' _MasterFileData is not cleared before sending, so a reply with status 05 or 06, or an
        ' exception in the handler, returns the array from the previous call.
        Return _MasterFileData

    End Function

    Public Shared Function CallForMasterFileData( _
    ByVal pstrMFID As String, _
    ByVal pstrDist As String, _
    ByVal pstrFY As String, _
    ByVal pstrName As String, _
    ByVal pstrCode As String, _
    ByVal pstrRangeFrom As String, _
    ByVal pstrRangeTo As String, _
    ByVal pstrNumericFY As String, _
    Optional ByVal pblnGettingAllRecords As Boolean = True _
) As String()

        Dim strGetSpecs As String           'Variable Length string
        Dim strMFNo As String               'Fixed length 4
        Dim strDist As String               'Fixed length 2
        Dim strFY As String                 'Fixed length 2
        Dim strName As String               'Fixed length 30
        Dim strCode As String               'Fixed length 20
        Dim strFromRange As String          'Fixed length 20
        Dim strToRange As String            'Fixed length 20

        If pblnGettingAllRecords Then
            _GettingAllRecords = True
        Else
            _GettingAllRecords = False
        End If

        strMFNo = GetFixedLengthString(pstrMFID, 4, " ", True)
        strDist = GetFixedLengthString(pstrDist, 2, "0", False)
        ' Unlike the other overload, the fiscal year here is padded with spaces, not zeros.
        strFY = GetFixedLengthString(pstrFY, 2, " ", False)
        strName = GetFixedLengthString(pstrName, 30, " ", True)
        strCode = GetFixedLengthString(pstrCode, 20, " ", True)
        strFromRange = GetFixedLengthString(pstrRangeFrom, 20, " ", True)
        strToRange = GetFixedLengthString(pstrRangeTo, 20, " ", True)

        'Build the peripheral information
        strGetSpecs = strMFNo & strDist & strFY & strName & strCode & strFromRange & strToRange

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()

        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForMasterFileData
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForMasterFileData
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True

        Dim TI As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim SCI As New ServerCommandInfo(TI, "04", "01", STR_00, "N", strGetSpecs)
        EntryPoint._MySocketProxy.SendCommand(TI, SCI)

        While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While

        Return _MasterFileData

    End Function

    Private Shared Sub ProcessCallForMasterFileData(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Dim strCmpKey As String
        Dim Records() As String
        Dim strStatus As String


        strCmpKey = MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption

        If strCmpKey = "HRE.HRMFMN2.GENERAL.04.01" _
        Then
            If MH.strCmd = "04" And MH.strOption = "01" Then
                'The answer MUST be destined for the sender of the call, else it's bunk
                RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForMasterFileData
                RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

                Records = EntryPoint._SCB.Records

                Try
                    strStatus = MH.strStatus

                    Select Case strStatus
                        Case "03"
                            ' The record size comes from the reply header. A non-numeric size
                            ' makes CInt throw, the exception is swallowed, and _MasterFileData
                            ' keeps its previous value.
                            _MasterFileData = SplitRecords(Records, CInt(MH.strRec_Size), False)
                        Case "04"

                            '2005-09-30
                            '   NOTE: code was generating serious error when NO RECORDS are returned to the caller
                            '           we will, instead send out a single empty record for easier processing
                            '           and ask that the caller interpret the single record totally blank to be
                            '           "no record found"
                            ReDim _MasterFileData(0)
                            _MasterFileData(0) = ""
                            MsgBox("No record found")
                        Case STR_05, STR_06

                    End Select

                Catch e As Exception

                End Try
                _IsProcessing = False
            End If
        End If
    End Sub

    Public Shared Function CallForAdditionalFieldDef(ByRef pData As String) As String
        'This Call performs _ONE_ maintenance step and expects to be checked for completion by the caller

        '***************************************
        'MODE-05 PROTOCOL AS OF THIS POINT: (Incremental)

        '00    
        '   Client:  SendCommand
        '   Server:  Status 01, meaning that Command transfer will begin
        'XX    
        '   Client:  Send a line of information.  Repeat until no more records
        '   Server:  None (for each line of Code received)
        '05   <-- This is the branchpoint
        '   Status XX, for Preparation (WMP, usually)
        'XX    When XX is done, transfer must be respond Success
        '   ^.^  Indicates successful Completion
        '03    Client is polling for success (Repeat)
        '06    This transfer must be cancelled.
        '04    Client is requesting info status    (Must be repeated each time until 06, CANCEL, is received
        '   Client:  Respond Failure               (06 MUST be aknowledged after success)
        '   Server:  06    "              "               (These numbers might be confusing)
        '*****************************************
        'Subsequent calls will transfer line by line just for addition

        _IsProcessing = True

        ' There is no caching, and the handler is on NotifyProcessCommand, because this exchange
        ' produces intermediate statuses 01 and 02 before the final 03 or 04.
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        EntryPoint._SCB.ResetRecords()

        EntryPoint._SCB.SuppressStatus = True

        AddHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessCallForAdditionalFieldDef
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        mySocket = EntryPoint._MySocketProxy

        ' This request uses module "HRMFMNT", not "HRMFMN2" as the other calls do.
        mySocket.TaskInfo = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMNT", "GENERAL")
        mySocket.CommandInfo = New ServerCommandInfo(mySocket.TaskInfo, "03", "04", STR_00, "N", pData)
        mySocket.SendCommand(mySocket.TaskInfo, mySocket.CommandInfo)

        While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While

        ' The handlers are removed here after the loop rather than by the handler, so they stay
        ' attached through every intermediate message.
        RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessCallForAdditionalFieldDef
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        Return _MFStatus

    End Function

    Private Shared Sub ProcessCallForAdditionalFieldDef(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        ' There is no task check here. The handler is attached only while
        ' CallForAdditionalFieldDef waits, and command 03 with option 04 is enough to match.
        If MH.strCmd = "03" And MH.strOption = "04" Then
            'The answer MUST be destined for the sender of the call, else it's bunk
            Try
                _MFStatus = MH.strStatus    'Master File status just completed
                _LastMessageHeader = MH
                Select Case MH.strStatus
                    Case "01"   'Every successive call but last is the same
                        _LastMFRecord = ""
                        _LastErrorInfo = ""    'NEEDED TO BE CLEARED TO DETECT NO RECORDS ON MASTERFILE
                        _LastRecordSize = MH.strRec_Size
                        _GetOperationFailed = False

                    Case "02"   'Answer from code line
                        ' Each status 02 overwrites the previous line, so only the last line
                        ' received is kept.
                        _LastMFRecord = strInfo

                    Case "03"   'Command successful.  We can continue                        
                        _ResponseReceived = True
                        ' The main form is re-enabled on both 03 and 04, the only statuses that
                        ' end the wait.
                        EntryPoint._mainForm.Enabled = True
                        _IsProcessing = False

                    Case "04"   'Command's being aborted
                        If Not _DoNotShowMessageBox Then
                            ' A reply ending in "0017" gets the not-found message; any other text
                            ' is shown as a server error.
                            If Right(Trim(strInfo), 4) = "0017" _
                                Then
                                MsgBox("No records are available for the selected code.", MsgBoxStyle.Critical, "Record not found")
                            Else
                                MsgBox("Error from server: " & Trim(strInfo), MsgBoxStyle.OkOnly, "TELTANOR")
                            End If
                        Else
                            ' The flag suppresses one error message and is then cleared. If the
                            ' call ends with 03 instead, it stays set for the next error.
                            _DoNotShowMessageBox = False
                        End If
                        _GetOperationFailed = True
                        _LastErrorInfo = strInfo
                        EntryPoint._mainForm.Enabled = True
                        _LastMFRecord = ""

                        _ResponseReceived = True
                        _IsProcessing = False

                End Select

            Catch e As Exception

            End Try
        End If
    End Sub


    Public Shared Function CallForMasterfileRecord _
        ( _
            ByRef rdData As RecordCall, _
            ByVal pintOption As MFOption, _
            Optional ByVal iplngNumRecs1 As Integer = 0, _
            Optional ByVal iplngNumRecs2 As Integer = 0 _
        ) As String

        Dim strCmd As String
        Dim strReturnCode As String
        Dim strNumRecProg As String
        Dim strHistoryNum As String

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        EntryPoint._SCB.ResetRecords()

        AddHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessCallForMasterfileRecord
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        'Initially, there is no chosen record....
        strReturnCode = STR_00
        ' This is reset before sending, so if no reply sets a status, "00" is returned.
        _MFStatus = STR_00
        _IsProcessing = True

        Dim TI As ServerTaskInfo
        Dim SCI As ServerCommandInfo

        ' An MFOption outside these four leaves _MasterFileRecordCurrentOption from the previous
        ' call and the return code at "00".
        Select Case pintOption

            Case MFOption.MF_OPTION_GET

                _MasterFileRecordCurrentOption = "01"
                strReturnCode = STR_00

            Case MFOption.MF_OPTION_UPDATE

                _MasterFileRecordCurrentOption = "02"
                ' The return code is "01" when both counts are zero and "02" otherwise; e.g.
                ' counts 0 and 3 give "02".
                If iplngNumRecs1 = 0 And iplngNumRecs2 = 0 Then
                    'The Record to be updated is the very first/current one
                    'enforced by users by the code itself rather than a boolean parameter
                    strReturnCode = "01"
                Else
                    strReturnCode = "02"
                End If

            Case MFOption.MF_OPTION_DELETE

                _MasterFileRecordCurrentOption = "03"
                strReturnCode = STR_00

            Case MFOption.MF_OPTION_ADD

                _MasterFileRecordCurrentOption = "04"
                If iplngNumRecs1 = 0 And iplngNumRecs2 = 0 Then
                    'To add a record at the beginning of the file,
                    'gblnGettingTopRecord must be set properly
                    strReturnCode = "01"
                Else
                    strReturnCode = "02"
                End If
        End Select

        'Data
        strCmd = rdData.AsString
        'Misc
        strNumRecProg = Format(iplngNumRecs1, "0000")
        ' As in the line above, Format pads with zeros but never truncates: 42 becomes "000042",
        ' while 1234567 stays seven digits, and 12345 stays five digits in the four-wide field.
        strHistoryNum = Format(iplngNumRecs2, "000000")

        TI = New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        SCI = New ServerCommandInfo(TI, STR_05, _MasterFileRecordCurrentOption, strReturnCode, "N", strCmd)
        SCI.MessParm_4_3 = strNumRecProg
        SCI.MessParm_6_2 = strHistoryNum
        EntryPoint._MySocketProxy.SendCommand(TI, SCI)

        While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While

        RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessCallForMasterfileRecord
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        Return _MFStatus

    End Function

    Public Shared Function CallForMasterfileRecord _
       ( _
           ByRef rdData As RecordCall, _
           ByVal pintOption As MFOption, _
           ByVal boo_DoNotShowMessageBox As Boolean, _
           Optional ByVal iplngNumRecs1 As Integer = 0, _
           Optional ByVal iplngNumRecs2 As Integer = 0 _
       ) As String

        Dim strCmd As String
        Dim strReturnCode As String
        Dim strNumRecProg As String
        Dim strHistoryNum As String

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        EntryPoint._SCB.ResetRecords()

        AddHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessCallForMasterfileRecord
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        ' The flag is shared and stays as set here until ProcessCallForAdditionalFieldDef clears
        ' it after suppressing a message.
        _DoNotShowMessageBox = boo_DoNotShowMessageBox

        'Initially, there is no chosen record....
        strReturnCode = STR_00
        _MFStatus = STR_00
        _IsProcessing = True

        Dim TI As ServerTaskInfo
        Dim SCI As ServerCommandInfo

        Select Case pintOption

            Case MFOption.MF_OPTION_GET

                _MasterFileRecordCurrentOption = "01"
                strReturnCode = STR_00

            Case MFOption.MF_OPTION_UPDATE

                _MasterFileRecordCurrentOption = "02"
                If iplngNumRecs1 = 0 And iplngNumRecs2 = 0 Then
                    'The Record to be updated is the very first/current one
                    'enforced by users by the code itself rather than a boolean parameter
                    strReturnCode = "01"
                Else
                    strReturnCode = "02"
                End If

            Case MFOption.MF_OPTION_DELETE

                _MasterFileRecordCurrentOption = "03"
                strReturnCode = STR_00

            Case MFOption.MF_OPTION_ADD

                _MasterFileRecordCurrentOption = "04"
                If iplngNumRecs1 = 0 And iplngNumRecs2 = 0 Then
                    'To add a record at the beginning of the file,
                    'gblnGettingTopRecord must be set properly
                    strReturnCode = "01"
                Else
                    strReturnCode = "02"
                End If
        End Select

        'Data
        strCmd = rdData.AsString
        'Misc
        strNumRecProg = Format(iplngNumRecs1, "0000")
        strHistoryNum = Format(iplngNumRecs2, "000000")

        TI = New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        SCI = New ServerCommandInfo(TI, STR_05, _MasterFileRecordCurrentOption, strReturnCode, "N", strCmd)
        SCI.MessParm_4_3 = strNumRecProg
        SCI.MessParm_6_2 = strHistoryNum
        EntryPoint._MySocketProxy.SendCommand(TI, SCI)

        While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While

        RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessCallForMasterfileRecord
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        Return _MFStatus

    End Function

End Class
