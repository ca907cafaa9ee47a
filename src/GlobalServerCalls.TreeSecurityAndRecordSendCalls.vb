' Sends requests to the server through EntryPoint._MySocketProxy and blocks the caller by pumping
' Application.DoEvents until a shared flag is cleared by a matching callback on EntryPoint._SCB.
' The public calls subscribe their handler and HandleTimeout, send a task and command, then wait.
' The reply handlers check the header's app.module.task.cmd.option (or just cmd and option), store
' the outcome in a shared field and clear the flag. The requests cover budget-check and balance
' replies, transaction-number existence checks, loading master-file tree nodes followed by user
' security, record-existence checks, and adding, deleting or updating master-file records. All
' results and flags live in shared fields such as _IsProcessing, _RecordExists and
' _GetOperationFailed, so overlapping requests would share them, and CallForUserSec uses the
' _TreeRecs left by CallForTreeNodes.
Partial Public NotInheritable Class GlobalServerCalls



#Region "********* Budget Check Calls ***************"

    ''' <summary>
    ''' Handles the reply whose header joins to GLD.GLD.GENERAL.32.03. Any other reply passes
    ''' through untouched, and this handler stays subscribed for the next one.
    ''' </summary>
    Private Shared Sub ProcessPerformBudgetCheck(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, _
                                            ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Const strCallingCommand As String = "GLD.GLD.GENERAL.32.03"

        ' Only the app, module and task parts are trimmed, and the command and option are compared
        ' as sent. For example, "GLD  " with "32" and "03" joins to "GLD.GLD.GENERAL.32.03" and
        ' matches, but an option of "3" would not.
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strCallingCommand Then
            If MH.strCmd = "32" And MH.strOption = "03" Then
                ' The handler unsubscribes before reading the reply, so later replies on the same
                ' callback object no longer reach it.
                RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessPerformBudgetCheck
                RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                ' When strInfo is Nothing, _PerformBudgetCheckResult keeps whatever value it held
                ' before this reply.
                If strInfo IsNot Nothing Then
                    ' The reply is padded with spaces to BudgetCheckResultInfo.SIZE so Parse
                    ' always sees a fixed-length string. A parse error discards the partly
                    ' parsed result and leaves Nothing.
                    strInfo = TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(strInfo, BudgetCheckResultInfo.SIZE, " "c, True)
                    _PerformBudgetCheckResult = New BudgetCheckResultInfo
                    Try
                        _PerformBudgetCheckResult.Parse(strInfo, MH.strStatus)
                    Catch ex As Exception
                        _PerformBudgetCheckResult = Nothing
                    End Try
                End If
                ' Clearing the flag releases any caller waiting on _IsProcessing, whether or not
                ' parsing succeeded.
                _IsProcessing = False
            End If
        End If
    End Sub

#End Region
#Region "************* Get Balance calls ****************************"
    ''' <summary>
    ''' Handles GLD.AP.GENERAL.10.08. Status 03 reads balances out of the first cached record,
    ''' status 04 yields an empty BalanceAmt, and any other status leaves _BalanceAmt as it was.
    ''' </summary>
    Friend Shared Sub ProcessGetBalance(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, _
                ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Const strCallingCommand As String = "GLD.AP.GENERAL.10.08"

        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strCallingCommand Then
            If MH.strCmd = "10" And MH.strOption = "08" Then
                Try
                    RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetBalance
                    RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                    Select Case MH.strStatus
                        Case "03"
                            Try
                                ' Only strData(0) is read. The number of entries comes from
                                ' _detailRcdNum, which must already hold the expected count when
                                ' the reply arrives.
                                Dim strData() As String = EntryPoint._SCB.Records
                                Dim int As Integer = 57
                                Dim intSize As Integer = 77
                                _BalanceAmt = New BalanceAmt
                                ' With _detailRcdNum = 3 the array gets indices 0 to 2. With 0 it
                                ' becomes empty and the loop below does not run.
                                ReDim _BalanceAmt.BalanceRt(_detailRcdNum - 1)
                                For i As Integer = 0 To _detailRcdNum - 1
                                    ' Each balance is 20 characters inside the first record,
                                    ' starting at offset 57 and repeating every 77 characters.
                                    ' For example, entry 0 reads 57–76, entry 1 reads 134–153
                                    ' and entry 2 reads 211–230. A record too short for
                                    ' _detailRcdNum entries throws, and the partial result
                                    ' is replaced with an empty BalanceAmt.
                                    _BalanceAmt.BalanceRt(i) = strData(0).Substring(int, 20)
                                    int = int + intSize
                                Next
                            Catch ex As Exception
                                _BalanceAmt = New BalanceAmt
                            End Try
                        ' On an error status, callers get a fresh empty BalanceAmt instead of a
                        ' previous result.
                        Case "04"
                            _BalanceAmt = New BalanceAmt
                        Case Else
                            'Do nothing
                    End Select
                Catch ex As Exception
                    Console.WriteLine(ex.Message)
                Finally
                    _IsProcessing = False
                End Try
                _IsProcessing = False
            End If
        End If
    End Sub

#End Region
    ''' <summary>
    ''' Validates the type and number, then sends GLD.AP.GENERAL command 10 option 09 with a search
    ''' key and waits for ProcessCheckTNXDoesNotExist. It returns True only when the reply status
    ''' was 03. Otherwise it returns False with a reason in InfoOut. _CheckTNXDoesNotExistMsg first
    ''' carries the type and is then overwritten by the reply.
    ''' </summary>
    Public Shared Function CheckTNXDoesNotExist(ByRef SearchSocket As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy, _
                                                ByVal TNXType As String, ByVal TNXNumber As String, _
                                                ByRef InfoOut As String) As Boolean

        ' Upper-casing lets "pv" pass the check below as "PV", and the upper-cased form is what
        ' goes into the search key.
        TNXType = TNXType.ToUpper
        _CheckTNXDoesNotExistMsg = TNXType

        Select Case TNXType
            Case "PV", "TC", "CM", "LB", "RC", "EP"
                'All right
            Case Else
                InfoOut = "Invalid TNX Type (" & TNXType & ")"
                ' The shared message is cleared so an invalid type does not linger for a later
                ' call.
                _CheckTNXDoesNotExistMsg = ""
                Return False
        End Select

        If Not IsNumeric(TNXNumber) Then
            InfoOut = "Invalid TNXNumber (" & TNXNumber & ")"
            Return False
        End If
        ' Numbers shorter than six characters are zero-padded, so "42" becomes "000042". Exactly
        ' six are used as given, and "1234567" is rejected.
        If TNXNumber.Length < 6 Then
            TNXNumber = TNXNumber.PadLeft(6, CChar("0"))
        Else
            If TNXNumber.Length > 6 Then
                InfoOut = "Invalid TNXNumber (" & TNXNumber & ")"
                Return False
            End If
            'Take the string as is.
        End If

        ' The key is the user's UserDiNo and UserYear followed by the type and the six-character
        ' number, for example ending in "PV000042".
        Dim strSearchData As String = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo & _
            TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear & _
            TNXType & TNXNumber

        ' The caller waits on two flags in turn. The handler sets _IsProcessing True and
        ' _IsSearching False together, and its Finally clears both, so both loops end once a
        ' matching reply has been handled.
        _IsSearching = True
        _IsProcessing = False

        ' Removing before adding keeps exactly one subscription, even if an earlier call left the
        ' handler attached. RemoveHandler on a handler that is not attached does nothing.
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCheckTNXDoesNotExist
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCheckTNXDoesNotExist
        Console.WriteLine("CheckTNXDoesNotExist: AddHandler ProcessCheckTNXDoesNotExist")
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Console.WriteLine("CheckTNXDoesNotExist: AddHandler HandleTimeout")
        Dim objTaskInfo As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("GLD", "AP", "GENERAL")
        EntryPoint._MySocketProxy.SendCommand(objTaskInfo, _
        New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(objTaskInfo, _
        "10", "09", STR_00, "N", strSearchData))

        ' The wait ends only when some handler clears _IsSearching. DoEvents keeps the UI
        ' processing messages meanwhile.
        Do While _IsSearching = True
            Application.DoEvents()
        Loop
        Do While _IsProcessing = True
            Application.DoEvents()
        Loop
        ' Only the exact text "does not exist" returns True. Status 04 returns the server text,
        ' and any other status leaves the type itself, so InfoOut becomes for example "PV" with a
        ' False result.
        Select Case _CheckTNXDoesNotExistMsg
            Case "does not exist"
                Return True
            Case Else
                InfoOut = _CheckTNXDoesNotExistMsg
                Return False
        End Select

    End Function

    ''' <summary>
    ''' Handles GLD.AP.GENERAL.10.09 and turns the reply status into the text that
    ''' CheckTNXDoesNotExist inspects.
    ''' </summary>
    Private Shared Sub ProcessCheckTNXDoesNotExist(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, _
        ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Const strCallingCommand As String = "GLD.AP.GENERAL.10.09"
        Dim bIsValidTNXType As Boolean
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strCallingCommand Then
            If MH.strCmd = "10" And MH.strOption = "09" Then

                Select Case _CheckTNXDoesNotExistMsg
                    Case "PV", "TC", "CM", "LB", "RC", "EP"
                        bIsValidTNXType = True
                    Case Else
                        bIsValidTNXType = False
                End Select

                Console.WriteLine("ProcessCheckTNXDoesNotExist")
                Try
                    RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCheckTNXDoesNotExist
                    Console.WriteLine("ProcessCheckTNXDoesNotExist: RemoveHandler ProcessCheckTNXDoesNotExist")
                    RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                    Console.WriteLine("ProcessCheckTNXDoesNotExist: RemoveHandler HandleTimeout")
                    ' Setting these two flags together lets the caller's first loop finish. The
                    ' second loop then ends when Finally clears _IsProcessing.
                    _IsProcessing = True
                    _IsSearching = False
                    Console.WriteLine("ProcessCheckTNXDoesNotExist: _IsProcessing = True, _IsSearching = False")
                    Select Case MH.strStatus
                        Case "03"
                            _CheckTNXDoesNotExistMsg = "does not exist"

                        Case "04"
                            ' The server text is trimmed and given a trailing ". ", so "Number in
                            ' use" becomes "Number in use. ". If strInfo is Nothing, Trim throws,
                            ' the Catch runs and the message still holds the type.
                            _CheckTNXDoesNotExistMsg = strInfo.Trim & ". "

                        Case Else
                            'Do nothing
                    End Select

                Catch ex As Exception
                    _IsSearching = False
                    _IsProcessing = False
                    Console.WriteLine("ProcessCheckTNXDoesNotExist: _IsSearching = False, _IsProcessing = False ex")
                    Console.WriteLine(ex.Message)
                Finally
                    ' Both flags are cleared on every path, including exceptions, so the caller's
                    ' wait always ends once a matching reply arrives.
                    _IsSearching = False
                    _IsProcessing = False
                    Console.WriteLine("ProcessCheckTNXDoesNotExist: _IsSearching = False, _IsProcessing = False Finally")
                    Console.WriteLine("ProcessCheckTNXDoesNotExist: status " & strInfo)
                End Try
            End If
        End If
    End Sub
#Region "Get list of Master Files and User Sec Data"

    ''' <summary>
    ''' Requests the master-file tree nodes with HRE.HRMFMN2.GENERAL command 02 and waits for
    ''' ProcessCallForTreeNodes. When records arrive, it reports their count and chains straight
    ''' into CallForUserSec.
    ''' </summary>
    Public Shared Sub CallForTreeNodes()

        ' Caching makes reply records accumulate in _SCB.Records for the handler to read.
        ' ResetRecords drops anything left from an earlier request.
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForTreeNodes
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForTreeNodes
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessingTreeNodes = True
        ' Clearing _TreeRecs first means an empty or error reply leaves Nothing, which stops the
        ' chain to CallForUserSec.
        _TreeRecs = Nothing
        Dim objTaskInfo As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim objCommandInfo As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(objTaskInfo, _
       "02", STR_00, STR_00, "N", " ")
        EntryPoint._MySocketProxy.SendCommand(objTaskInfo, objCommandInfo)
        Do While _IsProcessingTreeNodes = True
            Application.DoEvents()
        Loop
        If _TreeRecs IsNot Nothing Then
            ' Builds the status text, for example "1 record received" or "3 records received".
            EntryPoint._mainForm.DisplayStatus(_TreeRecs.Length.ToString & " record" & IIf(_TreeRecs.Length = 1, "", "s").ToString & " received")
            CallForUserSec()
        End If
    End Sub

    ''' <summary>
    ''' Handles HRE.HRMFMN2.GENERAL.02.00 and fills _TreeRecs from the cached records on status 03.
    ''' </summary>
    Private Shared Sub ProcessCallForTreeNodes(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, _
        ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Const strCallingCommand As String = "HRE.HRMFMN2.GENERAL.02.00"
        Dim pstrData() As String

        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strCallingCommand Then
            If MH.strCmd = "02" And MH.strOption = STR_00 Then

                RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForTreeNodes
                RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                pstrData = EntryPoint._SCB.Records
                ' A Nothing first element means no record was cached. The wait is ended with
                ' _TreeRecs still Nothing.
                If pstrData(LBound(pstrData)) Is Nothing Then
                    _IsProcessingTreeNodes = False
                    Return
                End If
                Try
                    Select Case MH.strStatus
                        Case "03"
                            ReDim _TreeRecs(0)
                            ' The cached records are passed through SplitRecords with 100 and
                            ' False. Status 04 shows the server text and stores it in
                            ' _LastErrorInfo without touching _TreeRecs.
                            _TreeRecs = SplitRecords(pstrData, 100, False)
                        Case "04"
                            gblnResponseReceived = True
                            MsgBox("Error from server" & Trim(strInfo), , "TELTANOR")
                            _LastErrorInfo = strInfo
                        Case Else
                            'Do nothing
                    End Select
                Catch ex As Exception
                End Try
                ' The flag is cleared even when an exception was swallowed above, so
                ' CallForTreeNodes never keeps waiting after a matching reply.
                _IsProcessingTreeNodes = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends the current TreeData as the payload of HRE.HRMFMN2.GENERAL command 03 option 01 and
    ''' waits for ProcessCallForUserSec. When security records are present, it sets up the main form
    ''' with both the tree records and the security records.
    ''' </summary>
    Public Shared Sub CallForUserSec()

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForUserSec
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForUserSec
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessingUserSec = True
        Dim strMFStruct As String = TreeData
        Dim objTaskInfo As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim objCommandInfo As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(objTaskInfo, _
       "03", "01", STR_00, "N", strMFStruct)
        EntryPoint._MySocketProxy.SendCommand(objTaskInfo, objCommandInfo)
        Do While _IsProcessingUserSec = True
            Application.DoEvents()
        Loop
        ' _UserSecRecs is not cleared before this request, so a value from an earlier run is used
        ' when this reply brings none.
        If _UserSecRecs IsNot Nothing Then
            With EntryPoint._mainForm
                ' The master-file array is set up before the form is enabled and shown, and
                ' security is applied last, after the form is visible.
                .SetUpMasterFileArray(_TreeRecs)
                gblnResponseReceived = True
                .Enabled = True
                .Show()
                .SetSecurityForMasterFile(_UserSecRecs)
            End With

        End If
    End Sub

    ''' <summary>
    ''' Handles HRE.HRMFMN2.GENERAL.03.01 and fills _UserSecRecs from the cached records on status
    ''' 03.
    ''' </summary>
    Private Shared Sub ProcessCallForUserSec(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, _
        ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Const strCallingCommand As String = "HRE.HRMFMN2.GENERAL.03.01"
        Dim pstrData() As String

        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strCallingCommand Then
            If MH.strCmd = "03" And MH.strOption = "01" Then
                RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForUserSec
                RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

                pstrData = EntryPoint._SCB.Records
                ' An empty cache ends the wait without changing _UserSecRecs.
                If pstrData(LBound(pstrData)) Is Nothing Then
                    _IsProcessingUserSec = False
                    Return
                End If
                Try
                    Select Case MH.strStatus
                        Case "03"
                            ReDim _UserSecRecs(0)
                            _UserSecRecs = SplitRecords(pstrData, 100, False)
                        Case "04"
                            gblnResponseReceived = True
                            Try
                                MsgBox("Error from server" & Trim(strInfo), , "TELTANOR")
                                _LastErrorInfo = strInfo
                            Catch ex As Exception
                            End Try
                        ' These statuses, like any other status not listed, leave _UserSecRecs
                        ' unchanged.
                        Case STR_05, STR_06

                        Case Else
                            'Do nothing
                    End Select
                Catch ex As Exception

                End Try
                _IsProcessingUserSec = False
            End If
        End If
    End Sub

#End Region
#Region "Does Record Exist"

    ''' <summary>
    ''' Asks the server whether the record described by pstrData exists, using command STR_05 option
    ''' STR_05 without caching, and returns _RecordExists as set by ProcessDoesRecordExist.
    ''' </summary>
    Public Shared Function DoesRecordExist(ByVal pstrData As String) As Boolean

        ' The flag is raised before subscribing and sending, so a quick reply cannot clear it
        ' before the wait loop starts.
        _IsProcessing = True
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        EntryPoint._SCB.ResetRecords()
        EntryPoint._SCB.SuppressStatus = True
        AddHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessDoesRecordExist
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        ' The proxy is kept in the shared mySocket, and its TaskInfo and CommandInfo are set on it
        ' before SendCommand.
        mySocket = EntryPoint._MySocketProxy
        mySocket.TaskInfo = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim objCommandInfo As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(mySocket.TaskInfo, STR_05, STR_05, STR_00, "N", pstrData)
        With mySocket
            .CommandInfo = objCommandInfo
            .SendCommand(.TaskInfo, .CommandInfo)
        End With
        Do While _IsProcessing
            Application.DoEvents()
        Loop
        ' Here the caller unsubscribes after the wait, because the handler matches only command
        ' and option and can be called for several messages per request.
        RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessDoesRecordExist
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        ' _RecordExists is not reset here. It becomes False only on status 01 and True only on
        ' status 02 with "Y", so otherwise the previous value is returned.
        Return _RecordExists


    End Function

    ''' <summary>
    ''' Called for each message carrying command STR_05 option STR_05. Statuses 01 and 02 set the
    ''' answer, 03 ends the request, and 04 records a failure.
    ''' </summary>
    Private Shared Sub ProcessDoesRecordExist(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, _
        ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)

        If MH.strCmd = STR_05 And MH.strOption = STR_05 Then
            Try
                _MFStatus = MH.strStatus
                _LastMessageHeader = MH

                Select Case MH.strStatus
                    Case "01"
                        _RecordExists = False
                    Case "02"
                        If Trim(strInfo) = "Y" Then
                            _RecordExists = True
                        End If
                    Case "03" 'End of request
                        _ResponseReceived = True
                        EntryPoint._mainForm.Enabled = True
                        _IsProcessing = False
                    Case "04" 'Error returned
                        If _DoNotShowMessageBox = False Then
                            ' Trimmed texts ending in "0017" get the not-found wording. Every
                            ' other error shows the server text as received.
                            If Right(Trim(strInfo), 4) = "0017" Then
                                MsgBox("No records are available for the selected code.", MsgBoxStyle.Critical, "Record not found")
                            Else
                                MsgBox("Error from server: " & Trim(strInfo), , "TELTANOR")
                            End If
                        Else
                            ' _DoNotShowMessageBox suppresses just one error message and is reset
                            ' here, so the next error is shown again.
                            _DoNotShowMessageBox = False
                        End If
                        ' _GetOperationFailed is shared with SendMasterFileRecord, which returns
                        ' its negation.
                        _GetOperationFailed = True
                        _LastErrorInfo = strInfo
                        EntryPoint._mainForm.Enabled = True
                        _ResponseReceived = True
                        _IsProcessing = False
                    Case Else
                        'Do nothing
                End Select

            Catch ex As Exception

            End Try
        End If

    End Sub
#End Region

#Region "Send Master File Record"
    ''' <summary>
    ''' Maps the mode to option 04 for add, 03 for delete or 02 for update. It sends command STR_05
    ''' with that option and pstrData, waits for ProcessSendMasterFileRecord to clear _IsProcessing,
    ''' and reports success as Not _GetOperationFailed.
    ''' </summary>
    Public Shared Function SendMasterFileRecord(ByVal pMode As MFOption, ByVal pstrData As String) As Boolean
        Dim objCommandInfo As TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo
        ' The mode and option are kept in shared fields, where the reply handler can read them.
        _CallingMode = pMode

        Select Case _CallingMode
            Case MFOption.MF_OPTION_ADD
                _CallingOption = "04"
            Case MFOption.MF_OPTION_DELETE
                _CallingOption = "03"
            Case MFOption.MF_OPTION_UPDATE
                _CallingOption = "02"
            ' Any other mode returns False before anything is subscribed or sent.
            Case Else
                Return False
        End Select
        _IsProcessing = True
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        EntryPoint._SCB.ResetRecords()
        EntryPoint._SCB.SuppressStatus = True
        AddHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessSendMasterFileRecord
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        mySocket = EntryPoint._MySocketProxy
        mySocket.TaskInfo = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        objCommandInfo = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(mySocket.TaskInfo, STR_05, _CallingOption, STR_00, "N", pstrData)
        With mySocket
            .CommandInfo = objCommandInfo
            .SendCommand(.TaskInfo, .CommandInfo)
        End With
        Do While _IsProcessing
            Application.DoEvents()
        Loop
        RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessSendMasterFileRecord
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        ' This method does not clear _GetOperationFailed before sending, so the result reflects
        ' the flag as it stands after the wait.
        Return Not _GetOperationFailed
    End Function

    ''' <summary>
    ''' Behaves like the two-argument overload but also places two counts in the command parameters.
    ''' </summary>
    Public Shared Function SendMasterFileRecord(ByVal pMode As MFOption, ByVal pstrData As String, ByVal pstrNumRecs1 As String, ByVal pstrNumRecs2 As String) As Boolean
        Dim objCommandInfo As TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo
        _CallingMode = pMode

        Select Case _CallingMode
            Case MFOption.MF_OPTION_ADD
                _CallingOption = "04"
            Case MFOption.MF_OPTION_DELETE
                _CallingOption = "03"
            Case MFOption.MF_OPTION_UPDATE
                _CallingOption = "02"
            Case Else
                Return False
        End Select
        _IsProcessing = True
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        EntryPoint._SCB.ResetRecords()
        EntryPoint._SCB.SuppressStatus = True
        AddHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessSendMasterFileRecord
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        mySocket = EntryPoint._MySocketProxy
        mySocket.TaskInfo = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        objCommandInfo = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(mySocket.TaskInfo, STR_05, _CallingOption, STR_00, "N", pstrData)
        ' Counts are zero-padded and not truncated, so "7" becomes "0007" here and "000007" below,
        ' while a five-character value stays five characters here.
        objCommandInfo.MessParm_4_3 = pstrNumRecs1.PadLeft(4, "0"c)
        objCommandInfo.MessParm_6_2 = pstrNumRecs2.PadLeft(6, "0"c)
        With mySocket
            .CommandInfo = objCommandInfo
            .SendCommand(.TaskInfo, .CommandInfo)
        End With
        Do While _IsProcessing
            Application.DoEvents()
        Loop
        RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessSendMasterFileRecord
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        Return Not _GetOperationFailed
    End Function

#End Region

End Class
