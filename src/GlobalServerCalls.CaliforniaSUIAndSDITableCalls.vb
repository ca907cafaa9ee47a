Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.ConstantsAndStructures
Imports System.Windows.Controls
Imports System.Xml.Serialization
Imports System.Windows.Forms

Partial Public NotInheritable Class GlobalServerCalls

#Region "PERPAY Vars"
    '********************* commands
    '================ TXCAPERS Records =====================
    '================ TXSDI05 Records
    '================ TXSUI05 Records
#End Region
#Region "TXSUI05"

    ''' <summary>
    ''' Fetches one TXSUI05 record for the key built from Di, FY2 and EffectiveDate, and blocks
    ''' until ProcessCallForTXSUI05Table handles the matching reply. A success reply with no cached
    ''' row, or an error reply, yields the blank TXSUI05 created before sending.
    ''' </summary>
    Public Shared Function CallForTXSUI05Table(ByVal Di As String, ByVal FY2 As String, ByVal EffectiveDate As String) As TXSUI05
        '================ Table Commands ====================
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        ' Clearing cached records before sending keeps rows from an earlier command out of what
        ' the handler later reads as Records(0).
        _SCB.ResetRecords()
        ' Removing before adding keeps exactly one subscription of each handler, even if an
        ' earlier call returned before its handler unsubscribed; otherwise one reply would run the
        ' handler twice.
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXSUI05Table
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXSUI05Table
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        ' Must be set before SendCommand so that a quick reply which clears it is not overwritten
        ' afterwards; the wait loop below spins on this shared flag.
        _IsProcessing = True

        Dim strTableType As String = "TT07"
        Dim strTableDistrict As String = "000"
        Dim strKeyFiller As String = "0000"
        Dim strKeyPadding As String = Space(15)

        ' The key is positional and fixed width: type, Di, FY2, "000", "0000", EffectiveDate, then
        ' 15 spaces. For example, a 2-character Di, a 2-character FY2 and an 8-character
        ' EffectiveDate give 4+2+2+3+4+8+15 = 38 characters. Nothing here pads or trims the
        ' inputs, so callers must pass them at the widths the server expects.
        Dim strArguments As String = strTableType & Di & FY2 & strTableDistrict & strKeyFiller & EffectiveDate & strKeyPadding

        ' Reset before sending so that if the handler exits early on an empty success, the caller
        ' gets a blank record rather than one left by a previous call.
        _TXSUI05Rec = New TXSUI05
        Dim _ServerTaskInfo As New TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim _ServerCommandInfo As New TELTANORDataStructures.ServerCommandInfo(_ServerTaskInfo, STR_05, "01", STR_00, "N", strArguments)
        _MySocketProxy.SendCommand(_ServerTaskInfo, _ServerCommandInfo)


        ' Pumps the UI message loop so socket events can be delivered while this thread waits; the
        ' loop ends only when something clears _IsProcessing, such as the handler below.
        Do While _IsProcessing
            Application.DoEvents()
        Loop

        Return _TXSUI05Rec
    End Function
    ''' <summary>
    ''' Receive handler for the read. A reply whose header names another command skips the whole
    ''' body and leaves this handler subscribed for the matching reply.
    ''' </summary>
    Private Shared Sub ProcessCallForTXSUI05Table(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        Dim strExpectedCommandInvocation As String = "HRE.HRMFMN2.GENERAL.05.01"
        ' The header is rebuilt as "App.Module.Task.Cmd.Option" from trimmed task parts, e.g.
        ' "HRE.HRMFMN2.GENERAL.05.01". The separate Cmd and Option tests check the same fields
        ' again against STR_05 and "01".
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strExpectedCommandInvocation AndAlso MH.strCmd = STR_05 And MH.strOption = "01" Then
            ' Unsubscribing as soon as the reply matches means later replies cannot run this
            ' handler again and overwrite the result.
            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXSUI05Table
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            Dim ReceivedStr() As String = _SCB.Records
            ' A status 03 reply with no first cached row ends processing at once, so the caller
            ' gets the blank TXSUI05 set before sending.
            If ReceivedStr(LBound(ReceivedStr)) Is Nothing AndAlso MH.strStatus = "03" Then
                _IsProcessing = False
                _LastMessageHeader = MH
                Exit Sub
            End If
            Try
                Select Case MH.strStatus
                    Case "03"

                        _TXSUI05Rec = New TXSUI05
                        ' Only the first GetSize characters of the first cached row are parsed,
                        ' with the proxy's ServerDataType deciding the layout. If that row is
                        ' shorter, Substring throws and the Catch takes it, _TXSUI05Rec stays the
                        ' blank instance from the line above, and _LastMessageHeader is not
                        ' updated.
                        _TXSUI05Rec = _TXSUI05Rec.FromString(ReceivedStr(0).Substring(0, TXSUI05.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)

                        _LastErrorInfo = ""
                    Case "04"

                        ' On status 04 the server's message text is kept in _LastErrorInfo for the
                        ' caller, and the returned record stays blank.
                        _LastErrorInfo = strInfo
                        _TXSUI05Rec = New TXSUI05

                    Case STR_05
                End Select
                _LastMessageHeader = MH
            Catch ex As Exception
            End Try
            ' Cleared after the Try block so the caller's wait loop ends even when parsing throws.
            _IsProcessing = False
        End If

    End Sub
    ''' <summary>
    ''' Sends one TXSUI05 record, appended to the same key, as an add (option 04) or an update
    ''' (option 02), and returns the reply status held in _MFStatus. If both flags are True, Add
    ''' wins; if neither is, nothing is sent and a message string is returned instead of a status.
    ''' </summary>
    Public Shared Function CallForTXSUI05Table_UpdateAdd(ByVal Di As String, ByVal FY2 As String, ByVal EffectiveDate As String, ByVal TXSUI05rec As TXSUI05, Optional ByVal Add As Boolean = False, Optional ByVal Update As Boolean = False) As String

        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXSUI05Table_UpdateAdd
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXSUI05Table_UpdateAdd
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True

        Dim strTableType As String = "TT07"
        Dim strTableDistrict As String = "000"
        Dim strKeyFiller As String = "0000"
        Dim strKeyPadding As String = Space(15)

        Dim strOption As String = ""
        ' Reset so that a status left by an earlier call is not returned; the handler overwrites
        ' it with this reply's status.
        _MFStatus = STR_00

        If Add = True Then
            strOption = "04"
        ElseIf Update = True Then
            strOption = "02"
        Else
            ' Both handlers were already subscribed above, so they are removed again before this
            ' early return; otherwise they would stay attached and catch a later reply.
            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXSUI05Table_UpdateAdd
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            _IsProcessing = False
            Return "CallForTXSUI05Table_UpdateAdd: incorrect calling convention - must be Add or Update"
        End If

        ' The record text follows the 15-space padding directly. AsString serializes it in the
        ' proxy's ServerDataType, the same setting FromString uses when reading it back.
        Dim strArguments As String = strTableType & Di & FY2 & strTableDistrict & strKeyFiller & EffectiveDate & strKeyPadding & TXSUI05rec.AsString(_MySocketProxy.ServerDataType)

        Dim _ServerTaskInfo As New TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim _ServerCommandInfo As New TELTANORDataStructures.ServerCommandInfo(_ServerTaskInfo, STR_05, strOption, STR_00, "N", strArguments)
        _MySocketProxy.SendCommand(_ServerTaskInfo, _ServerCommandInfo)

        Do While _IsProcessing
            Application.DoEvents()
        Loop

        ' Returns the raw reply status, e.g. "03" or "04"; for a 04 the server's text is in
        ' _LastErrorInfo.
        Return _MFStatus

    End Function
    ''' <summary>
    ''' Receive handler for add and update. It accepts either option because the caller sends only
    ''' one of them per call.
    ''' </summary>
    Private Shared Sub ProcessCallForTXSUI05Table_UpdateAdd(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        Dim LcStrCurrentDataFileInvocation As String = Trim(MH.strTask_App) & "." & Trim(MH.strTask_Module) & "." & Trim(MH.strTask_Task) & "." & MH.strCmd & "." & MH.strOption

        Select Case True
            ' Select Case True enters this branch when either comparison is True, which covers
            ' options 02 and 04.
            Case LcStrCurrentDataFileInvocation = "HRE.HRMFMN2.GENERAL.05.02", LcStrCurrentDataFileInvocation = "HRE.HRMFMN2.GENERAL.05.04"
                If MH.strCmd = STR_05 And (MH.strOption = "02" Or MH.strOption = "04") Then
                    RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXSUI05Table_UpdateAdd
                    RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                    Dim ReceivedStr() As String = _SCB.Records
                    ' Stored before the Try block so the status reaches the caller even if a later
                    ' step throws.
                    _MFStatus = MH.strStatus
                    Try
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
                    ' Cleared outside the Try block so the waiting UpdateAdd call always returns
                    ' once a matching reply arrives.
                    _IsProcessing = False
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Deletes the TXSUI05 entry for the key with option 03, with no record appended, and returns
    ''' the reply status.
    ''' </summary>
    Public Shared Function CallForTXSUI05Table_Delete(ByVal Di As String, ByVal FY2 As String, ByVal EffectiveDate As String) As String

        '================ Table Commands ====================
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXSUI05Table_Delete
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXSUI05Table_Delete
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True

        Dim strTableType As String = "TT07"
        Dim strTableDistrict As String = "000"
        Dim strKeyFiller As String = "0000"
        Dim strKeyPadding As String = Space(15)
        Dim strOption As String = "03"
        _MFStatus = STR_00

        Dim strArguments As String = strTableType & Di & FY2 & strTableDistrict & strKeyFiller & EffectiveDate & strKeyPadding

        Dim _ServerTaskInfo As New TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim _ServerCommandInfo As New TELTANORDataStructures.ServerCommandInfo(_ServerTaskInfo, STR_05, strOption, STR_00, "N", strArguments)
        _MySocketProxy.SendCommand(_ServerTaskInfo, _ServerCommandInfo)

        Do While _IsProcessing
            Application.DoEvents()
        Loop
        Return _MFStatus

    End Function
    ''' <summary>
    ''' Uses the same header matching and cleanup as the read handler, but for option 03; no record
    ''' is parsed, and only the status and error text are kept.
    ''' </summary>
    Private Shared Sub ProcessCallForTXSUI05Table_Delete(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        Dim strExpectedCommandInvocation As String = "HRE.HRMFMN2.GENERAL.05.03"
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strExpectedCommandInvocation AndAlso MH.strCmd = STR_05 And MH.strOption = "03" Then
            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXSUI05Table_Delete
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            Dim ReceivedStr() = _SCB.Records
            _MFStatus = MH.strStatus

            Try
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
            _IsProcessing = False
        End If

    End Sub
#End Region
#Region "TXSDI05"

    ''' <summary>
    ''' Follows the same flow as CallForTXSUI05Table, but with table type TT11 and the result in
    ''' _TXSDI05Rec. Its reply header, "HRE.HRMFMN2.GENERAL.05.01", is identical to the TXSUI05
    ''' read's, so only the handler currently subscribed decides which record type the reply is
    ''' parsed into.
    ''' </summary>
    Public Shared Function CallForTXSDI05Table(ByVal Di As String, ByVal FY2 As String, ByVal EffectiveDate As String) As TXSDI05
        '================ Table Commands ====================
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXSDI05Table
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXSDI05Table
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True

        Dim strTableType As String = "TT11"
        Dim strTableDistrict As String = "000"
        Dim strKeyFiller As String = "0000"
        Dim strKeyPadding As String = Space(15)

        Dim strArguments As String = strTableType & Di & FY2 & strTableDistrict & strKeyFiller & EffectiveDate & strKeyPadding

        ' Reset before sending so an empty success or an error returns a blank TXSDI05.
        _TXSDI05Rec = New TXSDI05
        Dim _ServerTaskInfo As New TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim _ServerCommandInfo As New TELTANORDataStructures.ServerCommandInfo(_ServerTaskInfo, STR_05, "01", STR_00, "N", strArguments)
        _MySocketProxy.SendCommand(_ServerTaskInfo, _ServerCommandInfo)


        Do While _IsProcessing
            Application.DoEvents()
        Loop

        Return _TXSDI05Rec
    End Function
    ''' <summary>
    ''' Handler for the TXSDI05 read. A status 03 reply with a row parses the first TXSDI05.GetSize
    ''' characters of Records(0); a status 04 reply keeps strInfo and leaves a blank record.
    ''' </summary>
    Private Shared Sub ProcessCallForTXSDI05Table(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        Dim strExpectedCommandInvocation As String = "HRE.HRMFMN2.GENERAL.05.01"
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strExpectedCommandInvocation AndAlso MH.strCmd = STR_05 And MH.strOption = "01" Then
            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXSDI05Table
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            Dim ReceivedStr() As String = _SCB.Records
            ' A success reply with no cached row ends here, and the caller keeps its blank record.
            If ReceivedStr(LBound(ReceivedStr)) Is Nothing AndAlso MH.strStatus = "03" Then
                _IsProcessing = False
                _LastMessageHeader = MH
                Exit Sub
            End If
            Try
                Select Case MH.strStatus
                    Case "03"

                        _TXSDI05Rec = New TXSDI05
                        ' A row shorter than TXSDI05.GetSize makes Substring throw, and the record
                        ' stays the blank one from the line above.
                        _TXSDI05Rec = _TXSDI05Rec.FromString(ReceivedStr(0).Substring(0, TXSDI05.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)

                        _LastErrorInfo = ""
                    Case "04"

                        _LastErrorInfo = strInfo
                        _TXSDI05Rec = New TXSDI05

                    Case STR_05
                End Select
                _LastMessageHeader = MH
            Catch ex As Exception
            End Try
            _IsProcessing = False
        End If

    End Sub
    ''' <summary>
    ''' Adds (option 04) or updates (option 02) one TXSDI05 record under table type TT11. Add takes
    ''' precedence when both flags are True; when neither is, a message string is returned and
    ''' nothing is sent.
    ''' </summary>
    Public Shared Function CallForTXSDI05Table_UpdateAdd(ByVal Di As String, ByVal FY2 As String, ByVal EffectiveDate As String, ByVal TXSDI05rec As TXSDI05, Optional ByVal Add As Boolean = False, Optional ByVal Update As Boolean = False) As String

        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXSDI05Table_UpdateAdd
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXSDI05Table_UpdateAdd
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True

        Dim strTableType As String = "TT11"
        Dim strTableDistrict As String = "000"
        Dim strKeyFiller As String = "0000"
        Dim strKeyPadding As String = Space(15)

        Dim strOption As String = ""
        _MFStatus = STR_00

        If Add = True Then
            strOption = "04"
        ElseIf Update = True Then
            strOption = "02"
        Else
            ' The handlers subscribed above are detached before returning without sending.
            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXSDI05Table_UpdateAdd
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            _IsProcessing = False
            Return "CallForTXSDI05Table_UpdateAdd: incorrect calling convention - must be Add or Update"
        End If

        ' The serialized TXSDI05 record goes straight after the 15-space padding of the TT11 key.
        Dim strArguments As String = strTableType & Di & FY2 & strTableDistrict & strKeyFiller & EffectiveDate & strKeyPadding & TXSDI05rec.AsString(_MySocketProxy.ServerDataType)

        Dim _ServerTaskInfo As New TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim _ServerCommandInfo As New TELTANORDataStructures.ServerCommandInfo(_ServerTaskInfo, STR_05, strOption, STR_00, "N", strArguments)
        _MySocketProxy.SendCommand(_ServerTaskInfo, _ServerCommandInfo)

        Do While _IsProcessing
            Application.DoEvents()
        Loop

        Return _MFStatus

    End Function
    ''' <summary>
    ''' Handler for the TXSDI05 add and update; it matches options 02 and 04 and copies the reply
    ''' status into _MFStatus before handling the error text.
    ''' </summary>
    Private Shared Sub ProcessCallForTXSDI05Table_UpdateAdd(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        Dim LcStrCurrentDataFileInvocation As String = Trim(MH.strTask_App) & "." & Trim(MH.strTask_Module) & "." & Trim(MH.strTask_Task) & "." & MH.strCmd & "." & MH.strOption

        Select Case True
            Case LcStrCurrentDataFileInvocation = "HRE.HRMFMN2.GENERAL.05.02", LcStrCurrentDataFileInvocation = "HRE.HRMFMN2.GENERAL.05.04"
                If MH.strCmd = STR_05 And (MH.strOption = "02" Or MH.strOption = "04") Then
                    RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXSDI05Table_UpdateAdd
                    RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                    Dim ReceivedStr() As String = _SCB.Records
                    _MFStatus = MH.strStatus
                    Try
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
                    _IsProcessing = False
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Deletes the TXSDI05 entry for the TT11 key with option 03 and returns the reply status,
    ''' starting from STR_00.
    ''' </summary>
    Public Shared Function CallForTXSDI05Table_Delete(ByVal Di As String, ByVal FY2 As String, ByVal EffectiveDate As String) As String

        '================ Table Commands ====================
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXSDI05Table_Delete
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXSDI05Table_Delete
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True

        Dim strTableType As String = "TT11"
        Dim strTableDistrict As String = "000"
        Dim strKeyFiller As String = "0000"
        Dim strKeyPadding As String = Space(15)
        Dim strOption As String = "03"
        _MFStatus = STR_00

        Dim strArguments As String = strTableType & Di & FY2 & strTableDistrict & strKeyFiller & EffectiveDate & strKeyPadding

        Dim _ServerTaskInfo As New TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim _ServerCommandInfo As New TELTANORDataStructures.ServerCommandInfo(_ServerTaskInfo, STR_05, strOption, STR_00, "N", strArguments)
        _MySocketProxy.SendCommand(_ServerTaskInfo, _ServerCommandInfo)

        Do While _IsProcessing
            Application.DoEvents()
        Loop
        Return _MFStatus

    End Function
    ''' <summary>
    ''' Same handling as the TXSUI05 delete handler; its header string is identical to that one's,
    ''' so the subscribed handler alone ties the reply to this call.
    ''' </summary>
    Private Shared Sub ProcessCallForTXSDI05Table_Delete(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        Dim strExpectedCommandInvocation As String = "HRE.HRMFMN2.GENERAL.05.03"
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strExpectedCommandInvocation AndAlso MH.strCmd = STR_05 And MH.strOption = "03" Then
            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXSDI05Table_Delete
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            Dim ReceivedStr() = _SCB.Records
            _MFStatus = MH.strStatus

            Try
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
            _IsProcessing = False
        End If

    End Sub
#End Region

#Region "TXCAPERS"
    ''' <summary>
    ''' Reads a TXCAPERS record with table type TT08, the same key layout and option 01. It returns
    ''' whatever ProcessCallForTXCAPERSTable leaves in _TXCAPERSRec, starting from the blank
    ''' instance set before sending.
    ''' </summary>
    Public Shared Function CallForTXCAPERSTable(ByVal Di As String, ByVal FY2 As String, ByVal EffectiveDate As String) As TXCAPERS
        '================ Table Commands ====================
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXCAPERSTable
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXCAPERSTable
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True

        Dim strTableType As String = "TT08"
        Dim strTableDistrict As String = "000"
        Dim strKeyFiller As String = "0000"
        Dim strKeyPadding As String = Space(15)

        Dim strArguments As String = strTableType & Di & FY2 & strTableDistrict & strKeyFiller & EffectiveDate & strKeyPadding

        ' Reset so the caller does not get a record from an earlier read if the reply carries
        ' none.
        _TXCAPERSRec = New TXCAPERS
        Dim _ServerTaskInfo As New TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim _ServerCommandInfo As New TELTANORDataStructures.ServerCommandInfo(_ServerTaskInfo, STR_05, "01", STR_00, "N", strArguments)
        _MySocketProxy.SendCommand(_ServerTaskInfo, _ServerCommandInfo)


        ' Waits in the same way as the other calls; it returns only after _IsProcessing has been
        ' cleared.
        Do While _IsProcessing
            Application.DoEvents()
        Loop

        Return _TXCAPERSRec
    End Function
#End Region

End Class
