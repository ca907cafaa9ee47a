' Sends read, add/update and delete requests for three fixed-layout table records to the
' HRE.HRMFMN2.GENERAL server task and waits for each reply. The record kinds are keyed by table
' type TT08, TT09 and TT10. Each public function hooks a private handler to the shared _SCB
' callback, sets _IsProcessing, sends the command, then pumps messages until the handler clears
' the flag. The handler checks the reply header, unhooks itself, and leaves the outcome in shared
' fields (_MFStatus, _LastErrorInfo, _LastMessageHeader and the record fields), which the function
' then returns. Because all calls share these fields and one flag, a request only gets a correct
' result while no other request is in flight.
#Region "Imports"

Imports System.Environment
Imports System.IO
Imports Microsoft.VisualBasic.ApplicationServices

Imports TELTANORSystem
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Databases
#End Region

Partial Public NotInheritable Class GlobalServerCalls
#Region "Global Variables"

#Region "Constants"

#End Region


#End Region
#Region "Calls to Server"
#Region "Common Master File Handler Server Calls"
    ''' <summary>
    ''' Handles NotifyReceiveComplete for a TXCAPERS read. It acts only on a reply whose header
    ''' names option 01, so any other reply raised while it is subscribed passes through untouched.
    ''' On success it parses the first cached record into _TXCAPERSRec.
    ''' </summary>
    Private Shared Sub ProcessCallForTXCAPERSTable(ByVal sender As Object,
ByRef MH As TELTANORSocketProxy.MessageHeaderNET,
ByVal strInfo As String,
ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        'use concatenation below since you cannot use a "Select Case" 
        '   with only variables
        Dim strCheck As String = "HRE.HRMFMN2.GENERAL.05.01"
        ' App, module and task are trimmed before joining, but command and option are not. A
        ' padded command or option, such as "05 ", would therefore fail the match.
        If (MH.strTask_App.Trim & "." & _
            MH.strTask_Module.Trim & "." & _
            MH.strTask_Task.Trim & "." & _
        MH.strCmd & "." & _
            MH.strOption) = strCheck Then
            ' Repeats the test against the STR_05 constant, so the reply is only consumed when
            ' that constant agrees with the header text matched above.
            If MH.strCmd = STR_05 And MH.strOption = "01" Then
                'Call is total processed.  Discontinue further processing.
                '   NOTE:  THE FOLLOWING CODE MUST BE IMPLEMENTED EXACTLY 
                '   IN THIS PROCEDURE !!!  DO NOT MODIFY.  
                'THIS MUST EQUAL THE NUMBER OF RECORDS SENT TO OR RECEIVED
                '   FROM THE SERVER.  WHENEVER "Records" is called, the
                '   SocketConnection module RESETS the "Records" object.
                RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXCAPERSTable
                ' Detaching both handlers first means a later reply or timeout cannot re-enter
                ' this code once the request is settled.
                RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                Dim RecordsReceived As String() = _SCB.Records
                ' An empty first slot together with success status "03" means the server found no
                ' match. _TXCAPERSRec then keeps whatever it held, the header is still saved, and
                ' the flag is cleared before leaving.
                If RecordsReceived(LBound(RecordsReceived)) Is Nothing AndAlso
                    MH.strStatus = "03" Then
                    _IsProcessing = False
                    _LastMessageHeader = MH
                    'THERE IS NO RECORD ON THE SERVER THAT MEETS SEARCH CRITERIA
                    Exit Sub
                End If

                Try
                    'process records received
                    Select Case MH.strStatus
                        ' Status "03" carries the found record in the first cached slot.
                        Case "03"
                            _TXCAPERSRec = New Databases.PERPAY.TXCAPERS
                            ' The record length depends on ServerDataType, so the same record type
                            ' can have a different size for each server data type.
                            Dim lngRecSize As Integer = Databases.PERPAY.TXCAPERS.GetSize(_MySocketProxy.ServerDataType)
                            Dim strRecReceived As String = RecordsReceived(0)
                            ' Padding and the Substring below force the text to exactly the record
                            ' size. With a size of 200, a 180-character reply gains 20 spaces, and
                            ' a 250-character reply has its last 50 characters dropped.
                            If strRecReceived.Length < lngRecSize Then
                                strRecReceived = strRecReceived.PadRight(lngRecSize)
                            End If
                            _TXCAPERSRec = _TXCAPERSRec.FromString(strRecReceived.Substring(0, lngRecSize), _MySocketProxy.ServerDataType)
                            _LastErrorInfo = ""
                        ' Status "04" is a server-side failure: the message text is kept for the
                        ' caller and no record is returned.
                        Case "04"
                            _LastErrorInfo = strInfo
                            _TXCAPERSRec = Nothing
                        ' STR_05, like any status not listed, changes neither the record nor the
                        ' error text.
                        Case STR_05

                    End Select
                    _LastMessageHeader = MH
                Catch ex As Exception

                End Try
                ' Cleared outside the Try so the caller's wait loop ends even when parsing throws.
                _IsProcessing = False
            End If
        End If
    End Sub   'ProcessCallForTXCAPERSTable
    ''' <summary>
    ''' Adds or updates a TT08 record and returns the status the server sent back. If neither flag
    ''' is set, it returns an explanatory message instead. The record is serialised after the key in
    ''' the same request, so both travel in one message.
    ''' </summary>
    Public Shared Function CallForTXCAPERSTable_UpdateAdd(ByVal Di As String, ByVal FY2 As String, ByVal EffectiveDate As String,
                                               ByVal TXCAPERSrec As Databases.PERPAY.TXCAPERS,
                                               Optional ByVal Add As Boolean = False,
                                               Optional ByVal Update As Boolean = False) As String

        'call server to add data (use default MF Status code '00' for add)
        With _SCB
            'RESET the records collection prior to sending call.
            '   NOTE: All objects are set to nothing prior to success or failure
            '       of SendCommand process.
            'The global object, _SCB, makes this possible.
            .Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
            ' Clearing the cache before sending keeps records from an earlier request out of this
            ' reply.
            .ResetRecords()
            ' Removing before adding keeps exactly one subscription. Without it, a handler left
            ' from an earlier call would run twice per reply.
            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXCAPERSTable_UpdateAdd
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXCAPERSTable_UpdateAdd
            AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        End With

        ' Set before SendCommand. If it were set afterwards, a reply handled during the send would
        ' be overwritten, and the loop below would never end.
        _IsProcessing = True
        ' Key parts: the table type selects the record kind, and district and filler are fixed
        ' zeros for this table.
        Dim TableType As String = "TT08"
        Dim TableDistrict As String = "000"
        Dim KeyFiller As String = "0000"
        Dim KeyPadding As String = Space(15)
        Dim strMFOperator As String = ""

        ' Resetting the status means the value returned stays STR_00 if the loop ends without this
        ' call's handler running.
        _MFStatus = STR_00
        ' Add takes precedence when both flags are true; the operator becomes option 04 for add or
        ' 02 for update.
        If Add Then
            strMFOperator = "04"
        ElseIf Update Then
            strMFOperator = "02"
        Else
            ' With no operation chosen nothing is sent, so the handlers are detached and the flag
            ' cleared here. The returned text is not a status code, so callers comparing codes
            ' will see neither success nor failure.
            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXCAPERSTable_UpdateAdd
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            _IsProcessing = False
            Return "CallForTXCAPERSTable_UpdateAdd: incorrect calling convention - must be Add or Update"
        End If

        ' The key is positional. With a two-character Di and FY2 and an eight-character date, it
        ' is 4+2+2+3+4+8+15 = 38 characters, and the record text follows immediately after.
        Dim strData As String = TableType &
            Di & FY2 & TableDistrict & KeyFiller & EffectiveDate & KeyPadding &
            TXCAPERSrec.AsString(_MySocketProxy.ServerDataType)

        Dim ServerTask As New ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' Command STR_05 with the chosen operator as option, STR_00 as the initial status, "N" and
        ' the key-plus-record data.
        Dim ServerCommand As New ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(ServerTask, STR_05, strMFOperator, STR_00, "N", strData)
        _MySocketProxy.SendCommand(ServerTask, ServerCommand)
        ' DoEvents lets the socket callbacks and UI messages run on this thread while waiting. The
        ' loop itself has no time limit and ends only when a handler clears _IsProcessing.
        While _IsProcessing
            Application.DoEvents()
        End While

        ' Holds the strStatus copied by ProcessCallForTXCAPERSTable_UpdateAdd, or STR_00 if that
        ' handler did not run.
        CallForTXCAPERSTable_UpdateAdd = _MFStatus
    End Function  'CallForTXCAPERSTable_UpdateAdd
    ''' <summary>
    ''' A single handler serves both add (option 04) and update (option 02) replies for TT08. It
    ''' records the server status for CallForTXCAPERSTable_UpdateAdd to return.
    ''' </summary>
    Private Shared Sub ProcessCallForTXCAPERSTable_UpdateAdd(ByVal sender As Object,
ByRef MH As TELTANORSocketProxy.MessageHeaderNET,
ByVal strInfo As String,
ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        ' Unlike the read handler, this uses Select Case on the joined header so two option values
        ' can match one branch.
        Select Case Trim(MH.strTask_App) & "." & _
                        Trim(MH.strTask_Module) & "." & _
                        Trim(MH.strTask_Task) & "." & _
                        MH.strCmd & "." & _
                        MH.strOption
            Case "HRE.HRMFMN2.GENERAL.05.02", "HRE.HRMFMN2.GENERAL.05.04"
                If MH.strCmd = STR_05 And (MH.strOption = "02" Or MH.strOption = "04") Then
                    'Call is total processed.  Discontinue further processing.
                    RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXCAPERSTable_UpdateAdd
                    RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                    Dim RecordsReceived As String() = _SCB.Records

                    '_MFStatus is used to determine if the call
                    '   returned 'success' or 'failure'.
                    _MFStatus = MH.strStatus
                    ' Only the error text and header are stored; no record is parsed for add or
                    ' update.
                    Try
                        'process records received
                        Select Case MH.strStatus
                            ' Success clears any error text left by a previous request.
                            Case "03"
                                _LastErrorInfo = ""
                            ' Failure keeps the server's message for the caller to read after the
                            ' status is returned.
                            Case "04"
                                _LastErrorInfo = strInfo
                            Case STR_05
                        End Select
                        _LastMessageHeader = MH

                    Catch ex As Exception

                    End Try
                    ' Clearing the flag after the Try releases the caller's wait loop in every
                    ' matched case.
                    _IsProcessing = False
                End If
        End Select

    End Sub 'ProcessCallForTXCAPERSTable_UpdateAdd
    ''' <summary>
    ''' Deletes the TT08 record addressed by Di, FY2 and EffectiveDate, and returns the server
    ''' status. Only the key is sent; no record body is needed.
    ''' </summary>
    Public Shared Function CallForTXCAPERSTable_Delete(ByVal Di As String, ByVal FY2 As String, ByVal EffectiveDate As String) As String

        'call server to Delete data (use default MF Status code '00' for Delete)
        With _SCB
            'RESET the records collection prior to sending call.
            '   NOTE: All objects are set to nothing prior to success or failure
            '       of SendCommand process.
            'The global object, _SCB, makes this possible.
            .Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
            .ResetRecords()
            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXCAPERSTable_Delete
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXCAPERSTable_Delete
            AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        End With

        _IsProcessing = True
        Dim TableType As String = "TT08"
        Dim TableDistrict As String = "000"
        Dim KeyFiller As String = "0000"
        Dim KeyPadding As String = Space(15)
        ' Option 03 is the delete operator, alongside 01 for read, 02 for update and 04 for add
        ' used elsewhere here.
        Dim MFOperator As String = "03"

        _MFStatus = STR_00
        ' Same positional key as the add/update call, so a record written with a given Di, FY2 and
        ' date is deleted with the same three values.
        Dim strData As String = TableType & Di &
            FY2 & TableDistrict & KeyFiller & EffectiveDate & KeyPadding

        Dim ServerTask As New ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim ServerCommand As New ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(ServerTask, STR_05, MFOperator, STR_00, "N", strData)
        ' The reply is matched by ProcessCallForTXCAPERSTable_Delete on option 03.
        _MySocketProxy.SendCommand(ServerTask, ServerCommand)

        ' Waits for ProcessCallForTXCAPERSTable_Delete to clear the flag.
        While _IsProcessing
            Application.DoEvents()
        End While

        ' Returns STR_00 if that handler never ran; otherwise it returns the server's status.
        CallForTXCAPERSTable_Delete = _MFStatus
    End Function 'CallForTXCAPERSTable_Delete
    ''' <summary>
    ''' Handles the delete reply. It copies the server status into _MFStatus and stores the error
    ''' text on "04", then releases the waiting caller.
    ''' </summary>
    Private Shared Sub ProcessCallForTXCAPERSTable_Delete(ByVal sender As Object,
ByRef MH As TELTANORSocketProxy.MessageHeaderNET,
ByVal strInfo As String,
ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        ' Only option 03 replies are consumed, so read or add/update replies arriving while this
        ' is subscribed are ignored.
        Dim strCheck As String = "HRE.HRMFMN2.GENERAL.05.03"
        If (MH.strTask_App.Trim & "." &
            MH.strTask_Module.Trim & "." &
            MH.strTask_Task.Trim & "." &
            MH.strCmd & "." &
            MH.strOption) = strCheck Then
            If MH.strCmd = STR_05 And MH.strOption = "03" Then
                'Call is total processed.  Discontinue further processing.
                RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXCAPERSTable_Delete
                RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                Dim RecordsReceived As String() = _SCB.Records

                ' The status is copied before the Try, so the caller gets it even if the later
                ' steps fail.
                _MFStatus = MH.strStatus
                Try
                    'process records received
                    Select Case MH.strStatus
                        Case "03"
                            _LastErrorInfo = ""
                        Case "04"
                            _LastErrorInfo = strInfo
                        Case STR_05

                    End Select
                    _LastMessageHeader = MH
                Catch ex As Exception

                End Try
                ' Cleared after the Try so the wait in CallForTXCAPERSTable_Delete always ends
                ' once a matching reply arrives.
                _IsProcessing = False
            End If
        End If
    End Sub 'ProcessCallForTXCAPERSTable_Delete
    ''' <summary>
    ''' Reads one TT09 record for Di, FY2 and EffectiveDate, and returns it, or Nothing when there
    ''' is no match or on a status "04" failure.
    ''' </summary>
    Public Shared Function CallForTXCASTRSTable(ByVal Di As String, ByVal FY2 As String, ByVal EffectiveDate As String) As Databases.PERPAY.TXCASTRS

        With _SCB
            'RESET the records collection prior to sending call.
            '   NOTE:  All objects are set to nothing prior to success or failure
            '       of SendCommand process.
            'The global object, _SCB, makes this possible.
            .Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
            .ResetRecords()
            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXCASTRSTable
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXCASTRSTable
            AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        End With

        _IsProcessing = True

        ' TT09 selects the TXCASTRS record kind; the rest of the key is built exactly as for TT08.
        Dim TableType As String = "TT09"
        Dim TableDistrict As String = "000"
        Dim KeyFiller As String = "0000"
        Dim KeyPadding As String = Space(15)
        Dim strData As String = TableType & Di &
            FY2 & TableDistrict & KeyFiller & EffectiveDate & KeyPadding
        ' Cleared before sending so a "no match" reply, which leaves the field untouched, yields
        ' Nothing instead of a stale record.
        _TXCASTRSRec = Nothing
        Dim ServerTask As New ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' Option 01 is the read operator that ProcessCallForTXCASTRSTable waits for.
        Dim ServerCommand As New ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(ServerTask, STR_05, "01", STR_00, "N", strData)
        _MySocketProxy.SendCommand(ServerTask, ServerCommand)

        While _IsProcessing
            Application.DoEvents()
        End While

        ' Whatever ProcessCallForTXCASTRSTable stored, or Nothing.
        CallForTXCASTRSTable = _TXCASTRSRec
    End Function  'CallForTXCASTRSTable
    ''' <summary>
    ''' Handles the TT09 read reply in the same way the TT08 read handler does. It parses the first
    ''' cached record into _TXCASTRSRec on status "03".
    ''' </summary>
    Private Shared Sub ProcessCallForTXCASTRSTable(ByVal sender As Object,
ByRef MH As TELTANORSocketProxy.MessageHeaderNET,
ByVal strInfo As String,
ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        Dim strCheck As String = "HRE.HRMFMN2.GENERAL.05.01"
        If (MH.strTask_App.Trim & "." & _
            MH.strTask_Module.Trim & "." & _
            MH.strTask_Task.Trim & "." & _
            MH.strCmd & "." & _
            MH.strOption) = strCheck Then
            If MH.strCmd = STR_05 And MH.strOption = "01" Then
                'Call is total processed.  Discontinue further processing.
                '   NOTE:  THE FOLLOWING CODE MUST BE IMPLEMENTED EXACTLY 
                '       IN THIS PROCEDURE !!!  DO NOT MODIFY.  
                'THIS MUST EQUAL THE NUMBER OF RECORDS SENT TO OR RECEIVED
                '   FROM THE SERVER.  WHENEVER "Records" is called, the
                '   SocketConnection module RESETS the "Records" object.
                RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXCASTRSTable
                RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                Dim RecordsReceived As String() = _SCB.Records
                ' An empty first record with status "03" is the not-found case and leaves
                ' _TXCASTRSRec as Nothing, as set by the caller.
                If RecordsReceived(LBound(RecordsReceived)) Is Nothing AndAlso
                    MH.strStatus = "03" Then
                    _IsProcessing = False
                    _LastMessageHeader = MH
                    'THERE IS NO RECORD ON THE SERVER THAT MEETS SEARCH CRITERIA
                    Exit Sub
                End If

                Try
                    'process records received
                    Select Case MH.strStatus
                        Case "03"
                            _TXCASTRSRec = New Databases.PERPAY.TXCASTRS
                            ' The size comes from TXCASTRS for the current ServerDataType and is
                            ' used to pad or cut the received text.
                            Dim lngRecSize As Integer = Databases.PERPAY.TXCASTRS.GetSize(_MySocketProxy.ServerDataType)
                            Dim strRecReceived As String = RecordsReceived(0)
                            ' Short text is right-padded with spaces, so FromString always
                            ' receives exactly lngRecSize characters; longer text is truncated by
                            ' the Substring.
                            If strRecReceived.Length < lngRecSize Then
                                strRecReceived = strRecReceived.PadRight(lngRecSize)
                            End If
                            _TXCASTRSRec = _TXCASTRSRec.FromString(strRecReceived.Substring(0, lngRecSize), _MySocketProxy.ServerDataType)
                            _LastErrorInfo = ""
                        Case "04"
                            _LastErrorInfo = strInfo
                            ' A failed read returns Nothing, and the server's message is kept in
                            ' _LastErrorInfo.
                            _TXCASTRSRec = Nothing
                        Case STR_05
                    End Select
                    _LastMessageHeader = MH
                Catch ex As Exception

                End Try
                ' Always reached for a matching reply unless the not-found exit above was taken,
                ' which clears the flag itself.
                _IsProcessing = False
            End If
        End If
    End Sub   'ProcessCallForTXCASTRSTable
    ''' <summary>
    ''' Adds (option 04) or updates (option 02) a TT09 record, with Add taking precedence. It
    ''' returns the server status, or a message string when neither flag is set.
    ''' </summary>
    Public Shared Function CallForTXCASTRSTable_UpdateAdd(ByVal Di As String, ByVal FY2 As String, ByVal EffectiveDate As String,
                                               ByVal TXCASTRSrec As Databases.PERPAY.TXCASTRS,
                                               Optional ByVal Add As Boolean = False,
                                               Optional ByVal Update As Boolean = False) As String

        'call server to add data (use default MF Status code '00' for add)
        With _SCB
            'RESET the records collection prior to sending call.
            '   NOTE: All objects are set to nothing prior to success or failure
            '       of SendCommand process.
            'The global object, _SCB, makes this possible.
            .Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
            .ResetRecords()
            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXCASTRSTable_UpdateAdd
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXCASTRSTable_UpdateAdd
            AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        End With

        _IsProcessing = True
        ' TT09 key built with the same fixed district, filler and 15-space padding as the TT08
        ' calls.
        Dim TableType As String = "TT09"
        Dim TableDistrict As String = "000"
        Dim KeyFiller As String = "0000"
        Dim KeyPadding As String = Space(15)
        Dim strMFOperator As String = ""

        _MFStatus = STR_00
        ' If both Add and Update are true, only the add operator is sent.
        If Add Then
            strMFOperator = "04"
        ElseIf Update Then
            strMFOperator = "02"
        Else
            ' No request is sent here, so the handlers are unhooked and the flag reset before
            ' returning the message.
            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXCASTRSTable_UpdateAdd
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            _IsProcessing = False
            Return "CallForTXCASTRSTable_UpdateAdd: incorrect calling convention - must be Add or Update"
        End If

        Dim strData As String = TableType &
            Di & FY2 & TableDistrict & KeyFiller & EffectiveDate & KeyPadding &
            TXCASTRSrec.AsString(_MySocketProxy.ServerDataType)

        Dim ServerTask As New ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim ServerCommand As New ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(ServerTask, STR_05, strMFOperator, STR_00, "N", strData)
        _MySocketProxy.SendCommand(ServerTask, ServerCommand)
        While _IsProcessing
            Application.DoEvents()
        End While

        ' The status copied by ProcessCallForTXCASTRSTable_UpdateAdd, or STR_00 if that handler
        ' did not run.
        CallForTXCASTRSTable_UpdateAdd = _MFStatus
    End Function  'CallForTXCASTRSTable_UpdateAdd
    ''' <summary>
    ''' Matches add and update replies for TT09 and copies the server status for
    ''' CallForTXCASTRSTable_UpdateAdd.
    ''' </summary>
    Private Shared Sub ProcessCallForTXCASTRSTable_UpdateAdd(ByVal sender As Object,
ByRef MH As TELTANORSocketProxy.MessageHeaderNET,
ByVal strInfo As String,
ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        Select Case Trim(MH.strTask_App) & "." & _
                        Trim(MH.strTask_Module) & "." & _
                        Trim(MH.strTask_Task) & "." & _
                        MH.strCmd & "." & _
                        MH.strOption
            ' Either option value is accepted, since the same handler was hooked for both
            ' operations.
            Case "HRE.HRMFMN2.GENERAL.05.02", "HRE.HRMFMN2.GENERAL.05.04"
                If MH.strCmd = STR_05 And (MH.strOption = "02" Or MH.strOption = "04") Then
                    'Call is total processed.  Discontinue further processing.
                    RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXCASTRSTable_UpdateAdd
                    RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                    Dim RecordsReceived As String() = _SCB.Records

                    ' Stored before the Try so the status survives any failure in the steps that
                    ' follow.
                    _MFStatus = MH.strStatus
                    Try
                        'process records received
                        Select Case MH.strStatus
                            Case "03"
                                _LastErrorInfo = ""
                            Case "04"
                                _LastErrorInfo = strInfo
                            Case STR_05
                        End Select
                        _LastMessageHeader = MH

                    Catch ex As Exception

                    End Try
                    ' Releases the wait loop in CallForTXCASTRSTable_UpdateAdd.
                    _IsProcessing = False
                End If
        End Select

    End Sub 'ProcessCallForTXCASTRSTable_UpdateAdd
    ''' <summary>
    ''' Deletes the TT09 record for Di, FY2 and EffectiveDate with a key-only request, and returns
    ''' the server status.
    ''' </summary>
    Public Shared Function CallForTXCASTRSTable_Delete(ByVal Di As String, ByVal FY2 As String, ByVal EffectiveDate As String) As String

        'call server to Delete data (use default MF Status code '00' for Delete)
        With _SCB
            'RESET the records collection prior to sending call.
            '   NOTE: All objects are set to nothing prior to success or failure
            '       of SendCommand process.
            'The global object, _SCB, makes this possible.
            .Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
            .ResetRecords()
            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXCASTRSTable_Delete
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXCASTRSTable_Delete
            AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        End With

        _IsProcessing = True
        ' TT09 with the same fixed key parts as the read and update calls, so all three address
        ' the same record.
        Dim TableType As String = "TT09"
        Dim TableDistrict As String = "000"
        Dim KeyFiller As String = "0000"
        Dim KeyPadding As String = Space(15)
        ' Delete operator, matched by option 03 in ProcessCallForTXCASTRSTable_Delete.
        Dim MFOperator As String = "03"

        _MFStatus = STR_00
        Dim strData As String = TableType & Di &
            FY2 & TableDistrict & KeyFiller & EffectiveDate & KeyPadding

        Dim ServerTask As New ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim ServerCommand As New ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(ServerTask, STR_05, MFOperator, STR_00, "N", strData)
        _MySocketProxy.SendCommand(ServerTask, ServerCommand)

        While _IsProcessing
            Application.DoEvents()
        End While

        ' Returns STR_00 unless the delete handler replaced it with the server's status.
        CallForTXCASTRSTable_Delete = _MFStatus
    End Function 'CallForTXCASTRSTable_Delete
    ''' <summary>
    ''' Handles the TT09 delete reply: it copies the status, keeps the error text on "04", and
    ''' clears the flag.
    ''' </summary>
    Private Shared Sub ProcessCallForTXCASTRSTable_Delete(ByVal sender As Object,
ByRef MH As TELTANORSocketProxy.MessageHeaderNET,
ByVal strInfo As String,
ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        ' Replies other than option 03 are ignored, leaving this handler subscribed.
        Dim strCheck As String = "HRE.HRMFMN2.GENERAL.05.03"
        If (MH.strTask_App.Trim & "." &
            MH.strTask_Module.Trim & "." &
            MH.strTask_Task.Trim & "." &
            MH.strCmd & "." &
            MH.strOption) = strCheck Then
            If MH.strCmd = STR_05 And MH.strOption = "03" Then
                'Call is total processed.  Discontinue further processing.
                RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXCASTRSTable_Delete
                RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                Dim RecordsReceived As String() = _SCB.Records

                ' Copied before the Try so the caller gets the status regardless of what follows.
                _MFStatus = MH.strStatus
                Try
                    'process records received
                    Select Case MH.strStatus
                        Case "03"
                            _LastErrorInfo = ""
                        Case "04"
                            _LastErrorInfo = strInfo
                        Case STR_05

                    End Select
                    _LastMessageHeader = MH
                Catch ex As Exception

                End Try
                ' Ends the wait in CallForTXCASTRSTable_Delete.
                _IsProcessing = False
            End If
        End If
    End Sub 'ProcessCallForTXCASTRSTable_Delete
    ''' <summary>
    ''' Reads the TT10 record for Di and FY2. No effective date is passed, and the key uses a fixed
    ''' zero date. It returns the parsed record, or Nothing.
    ''' </summary>
    Public Shared Function CallForTXCARSTable(ByVal Di As String, ByVal FY2 As String) As Databases.PERPAY.TXCARS

        With _SCB
            'RESET the records collection prior to sending call.
            '   NOTE:  All objects are set to nothing prior to success or failure
            '       of SendCommand process.
            'The global object, _SCB, makes this possible.
            .Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
            .ResetRecords()
            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXCARSTable
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXCARSTable
            AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        End With

        _IsProcessing = True

        ' TT10 selects the TXCARS record kind.
        Dim TableType As String = "TT10"
        Dim TableDistrict As String = "000"
        Dim KeyFiller As String = "0000"
        Dim KeyPadding As String = Space(15)
        ' Eight zeros fill the date slot, so the key has the same width as the TT08 and TT09 keys.
        Dim EffDt As String = "00000000"
        ' With a two-character Di and FY2, the data is "TT10", Di, FY2, "000", "0000", eight zeros
        ' and 15 spaces: 38 characters.
        Dim strData As String = TableType & Di &
            FY2 & TableDistrict & KeyFiller & EffDt & KeyPadding
        ' Cleared first so not-found or failure replies return Nothing.
        _TXCARSRec = Nothing
        Dim ServerTask As New ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim ServerCommand As New ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(ServerTask, STR_05, "01", STR_00, "N", strData)
        _MySocketProxy.SendCommand(ServerTask, ServerCommand)

        While _IsProcessing
            Application.DoEvents()
        End While

        ' The record stored by ProcessCallForTXCARSTable, or Nothing.
        CallForTXCARSTable = _TXCARSRec
    End Function  'CallForTXCARSTable
    ''' <summary>
    ''' Handles the TT10 read reply and parses the first cached record into _TXCARSRec on status
    ''' "03".
    ''' </summary>
    Private Shared Sub ProcessCallForTXCARSTable(ByVal sender As Object,
ByRef MH As TELTANORSocketProxy.MessageHeaderNET,
ByVal strInfo As String,
ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        Dim strCheck As String = "HRE.HRMFMN2.GENERAL.05.01"
        If (MH.strTask_App.Trim & "." & _
            MH.strTask_Module.Trim & "." & _
            MH.strTask_Task.Trim & "." & _
            MH.strCmd & "." & _
            MH.strOption) = strCheck Then
            If MH.strCmd = STR_05 And MH.strOption = "01" Then
                'Call is total processed.  Discontinue further processing.
                '   NOTE:  THE FOLLOWING CODE MUST BE IMPLEMENTED EXACTLY 
                '       IN THIS PROCEDURE !!!  DO NOT MODIFY.  
                'THIS MUST EQUAL THE NUMBER OF RECORDS SENT TO OR RECEIVED
                '   FROM THE SERVER.  WHENEVER "Records" is called, the
                '   SocketConnection module RESETS the "Records" object.
                RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXCARSTable
                RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                Dim RecordsReceived As String() = _SCB.Records
                ' No record with status "03" means no match; _TXCARSRec stays Nothing and the
                ' caller is released at once.
                If RecordsReceived(LBound(RecordsReceived)) Is Nothing AndAlso
                    MH.strStatus = "03" Then
                    _IsProcessing = False
                    _LastMessageHeader = MH
                    'THERE IS NO RECORD ON THE SERVER THAT MEETS SEARCH CRITERIA
                    Exit Sub
                End If

                Try
                    'process records received
                    Select Case MH.strStatus
                        Case "03"
                            _TXCARSRec = New Databases.PERPAY.TXCARS
                            ' Size for the current ServerDataType, used to pad or truncate the
                            ' received text before parsing.
                            Dim lngRecSize As Integer = Databases.PERPAY.TXCARS.GetSize(_MySocketProxy.ServerDataType)
                            Dim strRecReceived As String = RecordsReceived(0)
                            If strRecReceived.Length < lngRecSize Then
                                strRecReceived = strRecReceived.PadRight(lngRecSize)
                            End If
                            ' Parses exactly lngRecSize characters. If FromString throws, the
                            ' Catch swallows the exception and _TXCARSRec keeps the empty instance
                            ' created above.
                            _TXCARSRec = _TXCARSRec.FromString(strRecReceived.Substring(0, lngRecSize), _MySocketProxy.ServerDataType)
                            _LastErrorInfo = ""
                        Case "04"
                            _LastErrorInfo = strInfo
                            _TXCARSRec = Nothing
                        Case STR_05
                    End Select
                    _LastMessageHeader = MH
                Catch ex As Exception

                End Try
                ' Cleared after the Try so CallForTXCARSTable stops waiting even when parsing
                ' fails.
                _IsProcessing = False
            End If
        End If
    End Sub   'ProcessCallForTXCARSTable
#End Region
#End Region

End Class
