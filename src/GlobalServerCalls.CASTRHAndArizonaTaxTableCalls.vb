' Sends table requests for the TT10, TT23 and TT02 tables to the server task HRE/HRMFMN2/GENERAL,
' one blocking call per request. Each public function attaches its matching private handler to
' EntryPoint._SCB and sets _IsProcessing. It then builds a fixed-layout key of table type, zero
' fillers, date and 15 spaces, sometimes followed by a serialized record. It sends that key as
' command STR_05 with option 01 (read), 02 (Update), 03 (delete) or 04 (Add), then pumps Windows
' messages until _IsProcessing is cleared. The handler ignores replies whose task, command and
' option differ; otherwise it detaches itself, stores the status, error text, header and any
' parsed record in Shared fields, and clears _IsProcessing. Because every method hands results
' back through these same Shared fields, one call must finish before the next begins.
#Region "Imports"

Imports TELTANORSystem
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy
Imports TELTANORSystem.TELTANORNetBase

#End Region

Partial Public NotInheritable Class GlobalServerCalls


#Region "Declare Constants"

#End Region

#Region "Declare Module-Level Variables"

#End Region

#Region "Sub-Database and Command Functions"

    ''' <summary>
    ''' Adds or updates one TT10 record keyed by Di and FY2 and returns the reply status. If neither
    ''' flag is set, it returns a message text instead. If both Add and Update are True, Add wins
    ''' and option 04 is sent. A reply status of 03 clears _LastErrorInfo, while 04 leaves the
    ''' server's text there.
    ''' </summary>
    Public Shared Function CallForTXCARSTable_UpdateAdd(ByVal Di As String, ByVal FY2 As String, ByVal TXCARSrec As TXCARS,
                                                    Optional ByVal Add As Boolean = False, Optional ByVal Update As Boolean = False) As String
        ' Record caching is set up and the record store reset before the send, because the read
        ' handlers take the first entry of _SCB.Records as this request's reply.
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        ' Each handler is removed before it is added, so it ends up attached once even if an
        ' earlier call left it subscribed after never seeing a matching reply.
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete,
            New MySocketCallBack.NotifyReceiveCompleteEventHandler(AddressOf ProcessCallForTXCARSTable_UpdateAdd)
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout,
            New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)
        AddHandler EntryPoint._SCB.NotifyReceiveComplete,
            New MySocketCallBack.NotifyReceiveCompleteEventHandler(AddressOf ProcessCallForTXCARSTable_UpdateAdd)
        AddHandler EntryPoint._SCB.NotifyServerTimeout,
            New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)

        ' Set before the send; the wait loop below ends only when something clears it, such as the
        ' receive handler.
        _IsProcessing = True

        Dim TableType As String = "TT10"
        Dim TableDistrict As String = "000"
        Dim KeyFiller As String = "0000"
        Dim EffDt As String = "00000000"
        Dim KeyPadding As String = Space(15)

        Dim InstructionCode As String = ""
        ' Reset to STR_00 so that a status left by an earlier call is not returned if nothing sets
        ' _MFStatus during this wait.
        _MFStatus = STR_00

        If Add Then
            InstructionCode = "04"
        ElseIf Update Then
            InstructionCode = "02"
        Else
            ' Neither flag is set, so no request is sent. The handlers are detached and
            ' _IsProcessing cleared before returning, which leaves nothing subscribed.
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete,
                New MySocketCallBack.NotifyReceiveCompleteEventHandler(AddressOf ProcessCallForTXCARSTable_UpdateAdd)
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout,
                New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)
            _IsProcessing = False
            Return "CallForTXCARSTable_UpdateAdd: incorrect calling convention - must be Add or Update"
        End If

        ' The key is TT10, Di, FY2, 000, 0000, an eight-zero date and 15 spaces. With Di of d
        ' characters and FY2 of f, the record body begins at 4+d+f+3+4+8+15 = 34+d+f.
        Dim SendString As String = TableType + Di + FY2 + TableDistrict + KeyFiller + EffDt + KeyPadding + TXCARSrec.AsString(EntryPoint._MySocketProxy.ServerDataType)

        Dim TaskInfo As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' The option chosen above travels back in the reply header, and it is the only part of the
        ' reply key that tells the handlers for read, update, delete and add apart.
        Dim CmdInfo As New ServerCommandInfo(TaskInfo, STR_05, InstructionCode, STR_00, "N", SendString)

        EntryPoint._MySocketProxy.SendCommand(TaskInfo, CmdInfo)

        ' DoEvents keeps other queued events running while the thread spins here, so whatever
        ' clears _IsProcessing gets the chance to run.
        Do While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        Loop

        Return _MFStatus

    End Function
    ''' <summary>
    ''' Receive handler for the TT10 add or update. A reply that does not form
    ''' HRE.HRMFMN2.GENERAL.05.02 or .05.04 is ignored, leaving the handler attached and the caller
    ''' still waiting.
    ''' </summary>
    Private Shared Sub ProcessCallForTXCARSTable_UpdateAdd(ByVal sender As Object, ByRef MH As MessageHeaderNET,
                                                      ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)

        ' The three task fields are trimmed before joining, but command and option are joined as
        ' received, so they must arrive without padding to match.
        Dim ReplyKey As String = Trim(MH.strTask_App) & "." &
                     Trim(MH.strTask_Module) & "." &
                     Trim(MH.strTask_Task) & "." &
                     MH.strCmd & "." &
                     MH.strOption

        Select Case True
            Case ReplyKey = "HRE.HRMFMN2.GENERAL.05.02", ReplyKey = "HRE.HRMFMN2.GENERAL.05.04"
                ' Command and option are checked again on their own; only replies passing both
                ' tests reach the processing below.
                If MH.strCmd = STR_05 And (MH.strOption = "02" Or MH.strOption = "04") Then
                Else
                    Exit Sub
                End If
            Case Else
                Exit Sub
        End Select

        ' Detached before processing, so later replies or timeouts no longer reach this finished
        ' call.
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, New MySocketCallBack.NotifyReceiveCompleteEventHandler(AddressOf ProcessCallForTXCARSTable_UpdateAdd)
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)
        Dim _Records() As String = EntryPoint._SCB.Records

        ' Every reply status is handed back to the caller, not only 03 and 04.
        _MFStatus = MH.strStatus

        Try
            ' Status 03 clears the error text and 04 keeps the server's strInfo; any other status
            ' leaves _LastErrorInfo as the previous call set it.
            Select Case MH.strStatus
                Case "03"
                    _LastErrorInfo = ""
                Case "04"
                    _LastErrorInfo = strInfo
            End Select
            _LastMessageHeader = MH

        Catch ex As Exception

        End Try

        ' Cleared after the Try block, so even an exception inside it still releases the caller's
        ' wait loop.
        _IsProcessing = False

    End Sub
    ''' <summary>
    ''' Deletes the TT10 record keyed by Di and FY2 using option 03 and returns the reply status.
    ''' The key is the same one CallForTXCARSTable_UpdateAdd sends.
    ''' </summary>
    Public Shared Function CallForTXCARSTable_Delete(ByVal Di As String, ByVal FY2 As String) As String
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, New MySocketCallBack.NotifyReceiveCompleteEventHandler(AddressOf ProcessCallForTXCARSTable_Delete)
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, New MySocketCallBack.NotifyReceiveCompleteEventHandler(AddressOf ProcessCallForTXCARSTable_Delete)
        AddHandler EntryPoint._SCB.NotifyServerTimeout, New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)

        _IsProcessing = True

        Dim TableType As String = "TT10"
        Dim TableDistrict As String = "000"
        Dim KeyFiller As String = "0000"
        Dim KeyPadding As String = Space(15)
        Dim EffDt As String = "00000000"

        Dim InstructionCode As String = "03"
        _MFStatus = STR_00

        ' The same 34+d+f character key as the add or update, with no record body after it.
        Dim SendString As String = TableType + Di + FY2 + TableDistrict + KeyFiller + EffDt + KeyPadding

        Dim TaskInfo As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim CmdInfo As New ServerCommandInfo(TaskInfo, STR_05, InstructionCode, STR_00, "N", SendString)

        EntryPoint._MySocketProxy.SendCommand(TaskInfo, CmdInfo)

        Do While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        Loop

        Return _MFStatus

    End Function
    ''' <summary>
    ''' Handles only HRE.HRMFMN2.GENERAL.05.03 replies. ProcessCallForTXCASTRHTable_Delete matches
    ''' that same key, and the reply carries no table type, so only the attached handler decides
    ''' which delete a reply belongs to.
    ''' </summary>
    Private Shared Sub ProcessCallForTXCARSTable_Delete(ByVal sender As Object, ByRef MH As MessageHeaderNET,
                                                      ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)

        Dim ExpectedCommand As String = "HRE.HRMFMN2.GENERAL.05.03"
        Dim ReplyKey As String = MH.strTask_App.Trim() & "." &
                     MH.strTask_Module.Trim() & "." &
                     MH.strTask_Task.Trim() & "." &
                     MH.strCmd & "." &
                     MH.strOption

        If (ReplyKey = ExpectedCommand) Then
            If MH.strCmd = STR_05 And MH.strOption = "03" Then
            Else
                Exit Sub
            End If
        Else
            Exit Sub
        End If

        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, New MySocketCallBack.NotifyReceiveCompleteEventHandler(AddressOf ProcessCallForTXCARSTable_Delete)
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)
        Dim _Records() As String = EntryPoint._SCB.Records

        ' Stored whatever the status is, so the caller sees codes other than 03 and 04 unchanged.
        _MFStatus = MH.strStatus

        Try
            Select Case MH.strStatus
                Case "03"
                    _LastErrorInfo = ""
                Case "04"
                    _LastErrorInfo = strInfo
            End Select
            _LastMessageHeader = MH

        Catch ex As Exception

        End Try

        ' Released after the Try, so a swallowed exception cannot leave CallForTXCARSTable_Delete
        ' spinning.
        _IsProcessing = False

    End Sub

    ''' <summary>
    ''' Reads the TT23 record for Di, FY2 and EffectiveDate with option 01. It returns Nothing when
    ''' the reply is status 03 with no record, status 04, or any other status.
    ''' </summary>
    Public Shared Function CallForTXCASTRHTable(ByVal Di As String,
                                                ByVal FY2 As String,
                                                ByVal EffectiveDate As String) As TXCASTRH

        ' Records must be cached and reset here because the handler parses the first cached
        ' record.
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()

        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, New MySocketCallBack.NotifyReceiveCompleteEventHandler(AddressOf ProcessCallForTXCASTRHTable)
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, New MySocketCallBack.NotifyReceiveCompleteEventHandler(AddressOf ProcessCallForTXCASTRHTable)
        AddHandler EntryPoint._SCB.NotifyServerTimeout, New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)

        _IsProcessing = True
        Dim TableType As String = "TT23"
        Dim TableDistrict As String = "000"
        Dim KeyFiller As String = "0000"
        Dim wFill As String = Space(15)

        ' The key is TT23, Di, FY2, 000, 0000, EffectiveDate and 15 spaces. With an 8-character
        ' date it has the same 34+d+f length as the TT10 key.
        Dim SendString As String = TableType + Di + FY2 + TableDistrict + KeyFiller + EffectiveDate + wFill
        ' Cleared before the send so that a record from an earlier read is not returned when this
        ' reply carries none.
        _TXCASTRHRec = Nothing

        Dim TaskInfo As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim CmdInfo As New ServerCommandInfo(TaskInfo, STR_05, "01", STR_00, "N", SendString)

        EntryPoint._MySocketProxy.SendCommand(TaskInfo, CmdInfo)

        ' The parsed record reaches this function only through _TXCASTRHRec, which the handler
        ' sets before clearing _IsProcessing.
        Do While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        Loop

        Return _TXCASTRHRec

    End Function
    ''' <summary>
    ''' Accepts only 05.01 replies. ProcessCallForTXSIT03Table accepts the same key, so a TT23 read
    ''' and a TT02 read must not wait at the same time.
    ''' </summary>
    Private Shared Sub ProcessCallForTXCASTRHTable(ByVal sender As Object, ByRef MH As MessageHeaderNET,
                                                      ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)

        Dim ExpectedCommand As String = "HRE.HRMFMN2.GENERAL.05.01"
        Dim ReplyKey As String = MH.strTask_App.Trim() & "." &
                     MH.strTask_Module.Trim() & "." &
                     MH.strTask_Task.Trim() & "." &
                     MH.strCmd & "." &
                     MH.strOption

        If (ReplyKey = ExpectedCommand) Then
            If MH.strCmd = STR_05 And MH.strOption = "01" Then
            Else
                Exit Sub
            End If
        Else
            Exit Sub
        End If

        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, New MySocketCallBack.NotifyReceiveCompleteEventHandler(AddressOf ProcessCallForTXCASTRHTable)
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)
        Dim _Records() As String = EntryPoint._SCB.Records

        ' Status 03 with an empty first record means no record was found. The caller gets the
        ' Nothing set before the send, and _LastErrorInfo is left untouched.
        If _Records(LBound(_Records)) Is Nothing AndAlso MH.strStatus = "03" Then
            _IsProcessing = False
            _LastMessageHeader = MH
            Exit Sub
        End If

        Try

            Select Case MH.strStatus
                Case "03"
                    _TXCASTRHRec = Nothing
                    ' The record is padded or cut to exactly TXCASTRH.GetSize characters. With a
                    ' size of 100, an 80-character record gets 20 trailing spaces and a
                    ' 130-character one keeps its first 100, so Substring cannot throw.
                    Dim LSize As Integer = TXCASTRH.GetSize(EntryPoint._MySocketProxy.ServerDataType)
                    Dim RecordText As String = _Records(0)
                    If RecordText.Length < LSize Then
                        RecordText = RecordText.PadRight(LSize)
                    End If
                    ' If FromString throws, the Catch swallows the exception and _TXCASTRHRec
                    ' stays Nothing from the assignment above.
                    _TXCASTRHRec = _TXCASTRHRec.FromString(RecordText.Substring(0, LSize), EntryPoint._MySocketProxy.ServerDataType)
                    _LastErrorInfo = ""
                Case "04"
                    ' On status 04 no record is parsed, even if one was cached, and the server's
                    ' text is kept for the caller.
                    _LastErrorInfo = strInfo
                    _TXCASTRHRec = Nothing
            End Select
            _LastMessageHeader = MH

        Catch ex As Exception

        End Try

        ' Reached on every matched path except the early empty-record exit, which clears the flag
        ' itself.
        _IsProcessing = False

    End Sub

    ''' <summary>
    ''' Adds or updates the TT23 record for Di, FY2 and EffectiveDate. Add wins over Update, and
    ''' with neither flag set it returns a message text without sending. Unlike the other senders
    ''' here, it also sets the command's record size and record count.
    ''' </summary>
    Public Shared Function CallForTXCASTRHTable_UpdateAdd(ByVal Di As String, ByVal FY2 As String, ByVal EffectiveDate As String,
                                                ByVal TXCASTRHrec As TXCASTRH, Optional ByVal Add As Boolean = False, Optional ByVal Update As Boolean = False) As String
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete,
            New MySocketCallBack.NotifyReceiveCompleteEventHandler(AddressOf ProcessCallForTXCASTRHTable_UpdateAdd)
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout,
            New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)
        AddHandler EntryPoint._SCB.NotifyReceiveComplete,
            New MySocketCallBack.NotifyReceiveCompleteEventHandler(AddressOf ProcessCallForTXCASTRHTable_UpdateAdd)
        AddHandler EntryPoint._SCB.NotifyServerTimeout,
            New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)

        _IsProcessing = True

        Dim TableType As String = "TT23"
        Dim TableDistrict As String = "000"
        Dim KeyFiller As String = "0000"
        Dim KeyPadding As String = Space(15)

        Dim InstructionCode As String = ""
        ' Reset before the mode check, so a rejected call leaves _MFStatus at STR_00 as well.
        _MFStatus = STR_00

        If Add Then
            InstructionCode = "04"
        ElseIf Update Then
            InstructionCode = "02"
        Else
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete,
                New MySocketCallBack.NotifyReceiveCompleteEventHandler(AddressOf ProcessCallForTXCASTRHTable_UpdateAdd)
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout,
                New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)
            _IsProcessing = False
            Return "CallForTXCASTRHTable_UpdateAdd: incorrect calling convention - must be Add or Update"
        End If

        ' The record body begins after 26+d+f+e key characters, where e is the length of
        ' EffectiveDate.
        Dim SendString As String = TableType + Di + FY2 + TableDistrict + KeyFiller + EffectiveDate + KeyPadding + TXCASTRHrec.AsString(EntryPoint._MySocketProxy.ServerDataType)

        Dim TaskInfo As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim CmdInfo As New ServerCommandInfo(TaskInfo, STR_05, InstructionCode, STR_00, "N", SendString)
        ' RecordSize comes from the whole SendString length, key included, not just the record
        ' body; NumberOfRecords is fixed at 0001 for the single record sent.
        CmdInfo.RecordSize = GetFixedLengthString(SendString.Length, 4, "0"c, False)
        CmdInfo.NumberOfRecords = "0001"

        EntryPoint._MySocketProxy.SendCommand(TaskInfo, CmdInfo)

        ' Blocks until the handler, or another path, clears _IsProcessing; _MFStatus then holds
        ' what was stored.
        Do While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        Loop

        Return _MFStatus

    End Function
    ''' <summary>
    ''' Accepts the same two reply keys as the TT10 add or update handler, so which table a reply is
    ''' treated as depends only on which handler is attached.
    ''' </summary>
    Private Shared Sub ProcessCallForTXCASTRHTable_UpdateAdd(ByVal sender As Object, ByRef MH As MessageHeaderNET,
                                                      ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)

        Dim ReplyKey As String = Trim(MH.strTask_App) & "." &
                     Trim(MH.strTask_Module) & "." &
                     Trim(MH.strTask_Task) & "." &
                     MH.strCmd & "." &
                     MH.strOption

        Select Case True
            Case ReplyKey = "HRE.HRMFMN2.GENERAL.05.02", ReplyKey = "HRE.HRMFMN2.GENERAL.05.04"
                If MH.strCmd = STR_05 And (MH.strOption = "02" Or MH.strOption = "04") Then
                Else
                    Exit Sub
                End If
            Case Else
                Exit Sub
        End Select

        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, New MySocketCallBack.NotifyReceiveCompleteEventHandler(AddressOf ProcessCallForTXCASTRHTable_UpdateAdd)
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)
        Dim _Records() As String = EntryPoint._SCB.Records

        ' The raw status is stored before the Try, so it reaches the caller even if the later
        ' steps throw.
        _MFStatus = MH.strStatus

        Try

            Select Case MH.strStatus
                Case "03"
                    _LastErrorInfo = ""
                Case "04"
                    _LastErrorInfo = strInfo
            End Select
            _LastMessageHeader = MH

        Catch ex As Exception

        End Try

        ' Ends the wait in CallForTXCASTRHTable_UpdateAdd.
        _IsProcessing = False

    End Sub
    ''' <summary>
    ''' Deletes the TT23 record for Di, FY2 and EffectiveDate with option 03 and returns the reply
    ''' status. The key matches the one used by the read and the add or update.
    ''' </summary>
    Public Shared Function CallForTXCASTRHTable_Delete(ByVal Di As String, ByVal FY2 As String, ByVal EffectiveDate As String) As String

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, New MySocketCallBack.NotifyReceiveCompleteEventHandler(AddressOf ProcessCallForTXCASTRHTable_Delete)
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, New MySocketCallBack.NotifyReceiveCompleteEventHandler(AddressOf ProcessCallForTXCASTRHTable_Delete)
        AddHandler EntryPoint._SCB.NotifyServerTimeout, New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)

        _IsProcessing = True

        Dim TableType As String = "TT23"
        Dim TableDistrict As String = "000"
        Dim KeyFiller As String = "0000"
        Dim KeyPadding As String = Space(15)

        Dim InstructionCode As String = "03"
        _MFStatus = STR_00

        ' Key only, 26+d+f+e characters long; a delete sends no record body.
        Dim SendString As String = TableType + Di + FY2 + TableDistrict + KeyFiller + EffectiveDate + KeyPadding

        Dim TaskInfo As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim CmdInfo As New ServerCommandInfo(TaskInfo, STR_05, InstructionCode, STR_00, "N", SendString)

        EntryPoint._MySocketProxy.SendCommand(TaskInfo, CmdInfo)

        Do While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        Loop

        Return _MFStatus

    End Function
    ''' <summary>
    ''' Matches the same 05.03 key as ProcessCallForTXCARSTable_Delete, so only one of the two
    ''' deletes may be waiting at a time.
    ''' </summary>
    Private Shared Sub ProcessCallForTXCASTRHTable_Delete(ByVal sender As Object, ByRef MH As MessageHeaderNET,
                                                      ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)

        Dim ExpectedCommand As String = "HRE.HRMFMN2.GENERAL.05.03"
        Dim ReplyKey As String = MH.strTask_App.Trim() & "." &
                     MH.strTask_Module.Trim() & "." &
                     MH.strTask_Task.Trim() & "." &
                     MH.strCmd & "." &
                     MH.strOption

        If (ReplyKey = ExpectedCommand) Then
            If MH.strCmd = STR_05 And MH.strOption = "03" Then
            Else
                Exit Sub
            End If
        Else
            Exit Sub
        End If

        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, New MySocketCallBack.NotifyReceiveCompleteEventHandler(AddressOf ProcessCallForTXCASTRHTable_Delete)
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)
        Dim _Records() As String = EntryPoint._SCB.Records

        ' Any status, including ones other than 03 and 04, becomes the delete's return value.
        _MFStatus = MH.strStatus

        Try

            Select Case MH.strStatus
                Case "03"
                    _LastErrorInfo = ""
                Case "04"
                    _LastErrorInfo = strInfo
            End Select
            _LastMessageHeader = MH

        Catch ex As Exception

        End Try

        ' Releases the wait loop in CallForTXCASTRHTable_Delete.
        _IsProcessing = False

    End Sub

#End Region

#Region "TXSIT03 Database and Command Functions"

    ''' <summary>
    ''' Reads the TT02 record for EffectiveDate with option 01 and returns it, or Nothing for an
    ''' empty status 03 reply, status 04 or any other status. Unlike the TT10 and TT23 calls, its
    ''' key has no Di or FY2, only fixed zeros.
    ''' </summary>
    Public Shared Function CallForTXSIT03Table(ByVal EffectiveDate As String) As TXSIT03

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()

        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, New MySocketCallBack.NotifyReceiveCompleteEventHandler(AddressOf ProcessCallForTXSIT03Table)
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, New MySocketCallBack.NotifyReceiveCompleteEventHandler(AddressOf ProcessCallForTXSIT03Table)
        AddHandler EntryPoint._SCB.NotifyServerTimeout, New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)

        _IsProcessing = True
        Dim TableType As String = "TT02"
        Dim wFill As String = Space(15)

        ' With an 8-character date the key is 4+4+7+8+15 = 38 characters.
        Dim SendString As String = TableType + "0000" + "0000000" + EffectiveDate + wFill
        ' Cleared so that a record from a previous read cannot be returned when this reply brings
        ' none.
        _TXSIT03Rec = Nothing

        Dim TaskInfo As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim CmdInfo As New ServerCommandInfo(TaskInfo, STR_05, "01", STR_00, "N", SendString)

        EntryPoint._MySocketProxy.SendCommand(TaskInfo, CmdInfo)

        Do While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        Loop

        Return _TXSIT03Rec

    End Function
    ''' <summary>
    ''' Receive handler for the TT02 read. A reply other than HRE.HRMFMN2.GENERAL.05.01 is ignored
    ''' and the read keeps waiting.
    ''' </summary>
    Private Shared Sub ProcessCallForTXSIT03Table(ByVal sender As Object, ByRef MH As MessageHeaderNET,
                                                      ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)

        Dim ExpectedCommand As String = "HRE.HRMFMN2.GENERAL.05.01"
        Dim ReplyKey As String = MH.strTask_App.Trim() & "." &
                     MH.strTask_Module.Trim() & "." &
                     MH.strTask_Task.Trim() & "." &
                     MH.strCmd & "." &
                     MH.strOption

        If (ReplyKey = ExpectedCommand) Then
            If MH.strCmd = STR_05 And MH.strOption = "01" Then
            Else
                Exit Sub
            End If
        Else
            Exit Sub
        End If

        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, New MySocketCallBack.NotifyReceiveCompleteEventHandler(AddressOf ProcessCallForTXSIT03Table)
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)
        Dim _Records() As String = EntryPoint._SCB.Records

        ' Status 03 with no first record counts as not found: the header is kept, the record stays
        ' Nothing, and the wait ends here.
        If _Records(LBound(_Records)) Is Nothing AndAlso MH.strStatus = "03" Then
            _IsProcessing = False
            _LastMessageHeader = MH
            Exit Sub
        End If

        Try

            Select Case MH.strStatus
                Case "03"
                    _TXSIT03Rec = Nothing
                    ' Short records are padded with spaces to TXSIT03.GetSize so Substring cannot
                    ' throw.
                    _TXSIT03Rec = _TXSIT03Rec.FromString(_Records(0).PadRight(TXSIT03.GetSize(EntryPoint._MySocketProxy.ServerDataType)).Substring(0, TXSIT03.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                    _LastErrorInfo = ""
                Case "04"
                    ' Status 04 keeps the server text and leaves no record for the caller.
                    _LastErrorInfo = strInfo
                    _TXSIT03Rec = Nothing
            End Select
            _LastMessageHeader = MH

        Catch ex As Exception

        End Try

        ' Cleared after the Try, so an exception from FromString still ends the wait, with
        ' _TXSIT03Rec left as Nothing.
        _IsProcessing = False

    End Sub

    ''' <summary>
    ''' Adds or updates the TXSIT03 record for EffectiveDate, under the key its read and delete use.
    ''' </summary>
    Public Shared Function CallForTXSIT03Table_UpdateAdd(ByVal EffectiveDate As String,
                                                 ByVal TXSIT03rec As TXSIT03, Optional ByVal Add As Boolean = False,
                                                 Optional ByVal Update As Boolean = False) As String
        ' Sets up caching and resets the record store before sending, in the same order as the
        ' other senders.
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        ' Removing before adding keeps exactly one copy of ProcessCallForTXSIT03Table_UpdateAdd
        ' subscribed.
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete,
            New MySocketCallBack.NotifyReceiveCompleteEventHandler(AddressOf ProcessCallForTXSIT03Table_UpdateAdd)
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout,
            New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)
        AddHandler EntryPoint._SCB.NotifyReceiveComplete,
            New MySocketCallBack.NotifyReceiveCompleteEventHandler(AddressOf ProcessCallForTXSIT03Table_UpdateAdd)
        AddHandler EntryPoint._SCB.NotifyServerTimeout,
            New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)

        ' Set before the mode check; the rejection branch below clears it again.
        _IsProcessing = True

        Dim TableType As String = "TT02"
        Dim KeyPadding As String = Space(15)

        Dim InstructionCode As String = ""
        ' Reset so that a rejected or unanswered call does not return a status left over from an
        ' earlier call.
        _MFStatus = STR_00

        ' Add and Update send the same key, 4+4+7 zeros+date+15 spaces, as the read and the delete
        ' do, so the record body sits at 30 plus the date length.
        Dim SendString As String = TableType + "0000" + "0000000" + EffectiveDate + KeyPadding + TXSIT03rec.AsString(EntryPoint._MySocketProxy.ServerDataType)

        ' The mode is chosen after SendString is built, so AsString serializes the record even
        ' when the call is then rejected. If both flags are True, Add's option 04 is used.
        If Add Then
            InstructionCode = "04"
        ElseIf Update Then
            InstructionCode = "02"
        Else
            ' Rejected call: the handlers are detached and the flag cleared, so nothing is sent
            ' and nothing stays waiting.
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete,
                New MySocketCallBack.NotifyReceiveCompleteEventHandler(AddressOf ProcessCallForTXSIT03Table_UpdateAdd)
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout,
                New MySocketCallBack.NotifyServerTimeoutEventHandler(AddressOf HandleTimeout)
            _IsProcessing = False
            Return "CallForTXSIT03Table_UpdateAdd: incorrect calling convention - must be Add or Update"
        End If

        Dim TaskInfo As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' Unlike the TT23 add or update, no RecordSize or NumberOfRecords is set on this command.
        Dim CmdInfo As New ServerCommandInfo(TaskInfo, STR_05, InstructionCode, STR_00, "N", SendString)

        EntryPoint._MySocketProxy.SendCommand(TaskInfo, CmdInfo)

        ' Spins with DoEvents until _IsProcessing is cleared by whatever handles the reply or
        ' timeout.
        Do While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        Loop

        ' Returns whatever status was stored during the wait, or STR_00 if nothing stored one.
        Return _MFStatus

    End Function

#End Region

End Class
