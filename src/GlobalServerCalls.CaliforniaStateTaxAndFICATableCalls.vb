Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.TELTANORNetBase

Partial Public NotInheritable Class GlobalServerCalls

    '==========================================================================================
    ' Local Variables
    '==========================================================================================

#Region "Call Functions - Tables: Design: Federal Tax Table (Table 1)"

    '==========================================================================================
    ' 
    ' DESCRIPTION:
    '   This procedure will delete a federal tax table record on file. 
    '
    ' NOTES:
    '   the MessageHeader for this command is [05.03]
    '
    ' RETURN VALUE:
    '   This function returns the Status of the Update process as string
    ' 
    '==========================================================================================
    Public Shared Function CallForFederalTaxTable_Delete( _
                                                   ByVal Di As String, _
                                                   ByVal FY2 As String, _
                                                   ByVal EffectiveDate As String _
                                        ) As String

        ' Setup our Event Call backs
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        ' Records are reset before the send because the reply handler reads _SCB.Records as the
        ' rows of this request.
        _SCB.ResetRecords()
        ' Removing before adding keeps exactly one subscription per handler. RemoveHandler on an
        ' unattached handler does nothing, so this also covers an earlier call whose handler is
        ' still attached.
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForFederalTaxTable_Delete
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForFederalTaxTable_Delete
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        ' The flag is raised before the send so that a reply arriving during SendCommand cannot be
        ' cleared before the wait loop starts.
        _IsProcessing = True
        Dim STR_TABLE_TYPE As String = "TT01"
        Dim STR_TABLE_DISTRICT As String = "000"
        Dim STR_KEY_FILLER As String = "0000"
        Dim STR_KEY_PADDING As String = Space(15)
        Dim STR_OPTION As String = "03" ' Delete command request
        ' This value is returned unchanged if the wait ends without the reply handler running, so
        ' "00" alone does not show that the server answered.
        _MFStatus = STR_00 ' assume success

        ' Body layout is TT01 + Di + FY2 + "000" + "0000" + EffectiveDate + 15 spaces. Nothing is
        ' padded, so the caller fields must already be at their fixed widths; the constant parts
        ' add 4 + 3 + 4 + 15 = 26 characters.
        Dim STR_BODY As String = STR_TABLE_TYPE + Di + FY2 + STR_TABLE_DISTRICT + STR_KEY_FILLER + EffectiveDate + STR_KEY_PADDING
        '--------------------------------------------------------
        ' Build the Command object
        Dim TaskInfo As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' The option argument picks the action: "01" get, "02" update, "03" delete and "04" add.
        ' Each reply handler accepts only the option its call sent.
        Dim CmdInfo As New ServerCommandInfo(TaskInfo, STR_05, STR_OPTION, STR_00, "N", STR_BODY)
        '--------------------------------------------------------

        ' Send the command to the server
        _MySocketProxy.SendCommand(TaskInfo, CmdInfo)

        ' Wait till we get the callback complete
        Do While (_IsProcessing)
            System.Windows.Forms.Application.DoEvents()
        Loop

        ' Return finish status and any information messages
        Return _MFStatus
    End Function
    '==========================================================================================
    ' This procedure will delete a tax record from a file 
    ' 
    '==========================================================================================
    Private Shared Sub ProcessCallForFederalTaxTable_Delete( _
                            ByVal sender As Object, _
                            ByRef MH As TELTANORSocketProxy.MessageHeaderNET, _
                            ByVal strInfo As String, _
                            ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus _
                        )

        Dim STR_MH As String
        ' The reply key joins the trimmed app, module and task with the untrimmed command and
        ' option. A header whose command or option field carries padding will not match.
        STR_MH = "HRE.HRMFMN2.GENERAL.05.03"

        ' Reject messages not correct for this process
        If Not (MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = STR_MH) Then Exit Sub
        If Not (MH.strCmd = STR_05 And MH.strOption = "03") Then Exit Sub  ' Warning: Lots of things exit from here

        ' This callback routine should process only 1 time - remove this event from processing now.
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForFederalTaxTable_Delete
        ' The handlers come off on the first message that passes the header check, whatever its
        ' status. An in-process "05" therefore also ends the wait, and later messages for this
        ' request are not handled.
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        Dim TXSIT05Strings() As String  ' Array of record Strings
        TXSIT05Strings = _SCB.Records      ' Get our array of records

        ' The status is saved before the Try, so the caller gets the server status even if a later
        ' step throws.
        _MFStatus = MH.strStatus       ' Save last status from server

        Try

            Select Case MH.strStatus ' First Check the Status of message received
                Case "03" ' Completed
                    _LastErrorInfo = ""

                Case "04" ' Error message returned
                    _LastErrorInfo = strInfo ' Information about error

                Case STR_05 ' InProcess
                    ' We can handle messages here as they come from the server
                    ' Use this code if we expect multiple messages back

            End Select

            ' This should NOT be used for In process Checks
            _LastMessageHeader = MH 'save the message header from the server

        Catch ex As Exception
        End Try

        ' Release the Lock on the SendCommand Procedure
        _IsProcessing = False
    End Sub

#End Region

#Region "Call Functions - Table: CA Code Dataset Table (Table 6)"

    '==========================================================================================
    ' 
    ' DESCRIPTION:
    '   This procedure will Get a CA State tax record 
    '
    '==========================================================================================
    Public Shared Function CallForCaliforniaStateTaxTable( _
                    ByVal Di As String, _
                    ByVal FY2 As String, _
                    ByVal EffectiveDate As String _
            ) As TXSIT05

        ' Setup our Event Call backs
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForCaliforniaStateTaxTable
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForCaliforniaStateTaxTable
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        '   TL06C.DAT contains the CA Code information used by the Payroll register.

        _IsProcessing = True
        Dim STR_TABLE_TYPE As String = "TT06"
        Dim STR_TABLE_DISTRICT As String = "000"
        Dim STR_KEY_FILLER As String = "0000"
        Dim STR_KEY_PADDING As String = Space(15)

        ' The body has the same layout as the federal delete with TT06 in front. The function
        ' returns an empty record (zero date) on an error "04" or an empty completed reply, as the
        ' TT06 form tests the date without a Nothing check; Nothing only when parsing fails.
        Dim STR_BODY As String = STR_TABLE_TYPE + Di + FY2 + STR_TABLE_DISTRICT + STR_KEY_FILLER + EffectiveDate + STR_KEY_PADDING
        '--------------------------------------------------------
        ' Build the Command object
        _TXSIT05Rec = New TXSIT05   ' Empty until the call back sets it. 
        Dim TaskInfo As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' Option "01" gives the same reply key as the FICA Get. Only one of the two Get calls may
        ' be waiting at a time, or either handler could take the other's reply.
        Dim CmdInfo As New ServerCommandInfo(TaskInfo, STR_05, "01", STR_00, "N", STR_BODY)
        '--------------------------------------------------------
        ' Send the command to the server
        _MySocketProxy.SendCommand(TaskInfo, CmdInfo)

        ' Wait till we get the call back complete
        Do While (_IsProcessing)
            ' The call blocks here until the reply handler sets _IsProcessing to False. DoEvents
            ' keeps the form's message loop running meanwhile, so other event code, including
            ' another call into this class, can run during the wait.
            System.Windows.Forms.Application.DoEvents()
        Loop
        ' Now return our table setup 
        Return _TXSIT05Rec
    End Function
    '==========================================================================================
    '
    ' This procedure will retrieve our CA State Tax Table record
    ' 
    '==========================================================================================
    Private Shared Sub ProcessCallForCaliforniaStateTaxTable( _
                            ByVal sender As Object, _
                            ByRef MH As TELTANORSocketProxy.MessageHeaderNET, _
                            ByVal strInfo As String, _
                            ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus _
                        )

        Dim STR_MH As String
        ' This key is identical to the FICA Get key, so the match relies on only this handler
        ' being attached.
        STR_MH = "HRE.HRMFMN2.GENERAL.05.01"

        ' Reject messages not correct for this process
        If Not (MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = STR_MH) Then Exit Sub
        If Not (MH.strCmd = STR_05 And MH.strOption = "01") Then Exit Sub  ' Warning: Lots of things exit from here

        ' This callback routine should process only 1 time - remove this event from processing now.
        ' Since the database subs are being called from the GlobalServerCalls class the database will be in cache. 
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForCaliforniaStateTaxTable
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        Dim TXSIT05Strings() As String  ' Array of CA Tax Table Strings
        TXSIT05Strings = _SCB.Records      ' Get our array of records

        ' We could get an empty record here 
        If TXSIT05Strings(LBound(TXSIT05Strings)) Is Nothing AndAlso MH.strStatus = "03" Then
            _IsProcessing = False
            _LastMessageHeader = MH '   save the message header from the server
            Exit Sub
        End If

        Try
            Select Case MH.strStatus ' First Check the Status of message received
                Case "03" ' Completed 
                    _TXSIT05Rec = Nothing
                    ' Only the first row is parsed, cut to exactly TXSIT05.GetSize for the server
                    ' data type, and any extra text is ignored. A shorter row throws into the
                    ' Catch below, so the record stays cleared and _LastMessageHeader is not
                    ' saved.
                    _TXSIT05Rec = _TXSIT05Rec.FromString(TXSIT05Strings(0).Substring(0, TXSIT05.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)

                    _LastErrorInfo = ""

                Case "04" ' Error message returned
                    _LastErrorInfo = strInfo ' Information about error
                    _TXSIT05Rec = New TXSIT05

                Case STR_05 ' InProcess
                    ' We can handle messages here as they come from the server
                    ' Use this code if we expect multiple messages back

            End Select

            ' This should NOT be used for In process Checks
            _LastMessageHeader = MH ' Save the message header from the server

        Catch ex As Exception

        End Try

        ' Release the Lock on the SendCommand Procedure
        _IsProcessing = False
    End Sub

    '==========================================================================================
    ' 
    ' DESCRIPTION:
    '   This procedure will Update or add a record with a message from the server. 
    '
    ' NOTES:
    '   the MessageHeaders for this command are [05.02] Update and [05.04] Add
    '
    ' RETURN VALUE:
    '   This function returns the Status of the Update process
    ' 
    '==========================================================================================
    Public Shared Function CallForCaliforniaStateTaxTable_UpdateAdd( _
                ByVal Di As String, _
                ByVal FY2 As String, _
                ByVal EffectiveDate As String, _
                ByVal txsit05rec As TXSIT05, _
                Optional ByVal Add As Boolean = False, _
                Optional ByVal Update As Boolean = False _
                ) As String

        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()

        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForCaliforniaStateTaxTable_UpdateAdd
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForCaliforniaStateTaxTable_UpdateAdd
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        ' This procedure will handle the ADD or UPDATE state for a error message.
        '
        ' UPDATE a Account Record. 

        _IsProcessing = True

        Dim STR_TABLE_TYPE As String
        Dim STR_TABLE_DISTRICT As String
        Dim STR_KEY_FILLER As String
        Dim STR_KEY_PADDING As String
        Dim STR_OPTION As String

        STR_TABLE_TYPE = "TT06"
        STR_TABLE_DISTRICT = "000"
        STR_KEY_FILLER = "0000"
        STR_KEY_PADDING = Space(15)
        STR_OPTION = ""

        _MFStatus = STR_00 ' Assume success to start
        ' Add takes precedence when both flags are True. With neither flag set, the function
        ' returns an error sentence instead of a two-character status and sends nothing.
        If Add = True Then
            STR_OPTION = "04"
        ElseIf Update = True Then
            STR_OPTION = "02"
        Else
            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForCaliforniaStateTaxTable_UpdateAdd
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            _IsProcessing = False
            CallForCaliforniaStateTaxTable_UpdateAdd = "CallForCaliforniaStateTaxTable_UpdateAdd: incorrect calling convention - must be Add or Update"
            Exit Function
        End If


        Dim STR_BODY As String
        ' This is the same 26-character fixed block plus the caller fields as the other TT06
        ' calls; the record text follows it.
        STR_BODY = STR_TABLE_TYPE + Di + FY2 + STR_TABLE_DISTRICT + STR_KEY_FILLER + EffectiveDate + STR_KEY_PADDING

        ' The record is serialized with the same server data type that the Get reply handler uses
        ' to parse it.
        STR_BODY = STR_BODY + txsit05rec.AsString(_MySocketProxy.ServerDataType)
        '--------------------------------------------------------

        ' NOTE - when multi-status is in the database, make sure it is blanked appropriately!

        '--------------------------------------------------------
        ' Build the Command object
        Dim TaskInfo As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim CmdInfo As New ServerCommandInfo(TaskInfo, STR_05, STR_OPTION, STR_00, "N", STR_BODY)
        '--------------------------------------------------------

        ' Send the command to the server
        _MySocketProxy.SendCommand(TaskInfo, CmdInfo)

        ' Wait till we get the callback complete
        Do While (_IsProcessing)
            System.Windows.Forms.Application.DoEvents()
        Loop

        ' Return finish status and any information message
        Return _MFStatus

    End Function
    '==========================================================================================
    ' This procedure will Handle UPDATE a Account Record. 
    ' 
    '==========================================================================================
    Private Shared Sub ProcessCallForCaliforniaStateTaxTable_UpdateAdd( _
                            ByVal sender As Object, _
                            ByRef MH As TELTANORSocketProxy.MessageHeaderNET, _
                            ByVal strInfo As String, _
                            ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus _
                        )

        Dim STR_MH As String
        ' One handler serves both update and add, so both "05.02" and "05.04" are accepted below.
        STR_MH = Trim(MH.strTask_App) & "." & Trim(MH.strTask_Module) & "." & Trim(MH.strTask_Task) & "." & MH.strCmd & "." & MH.strOption

        ' Reject messages no correct for this proceess
        Select Case STR_MH
            Case "HRE.HRMFMN2.GENERAL.05.02"
            Case "HRE.HRMFMN2.GENERAL.05.04"
            Case Else
                Exit Sub
        End Select

        ' If wrong command / option - get outta Dodge
        If Not ((MH.strCmd = STR_05) And (MH.strOption = "02" Or MH.strOption = "04")) Then Exit Sub

        ' This callback routine should process only 1 time - remove this event from processing
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForCaliforniaStateTaxTable_UpdateAdd
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        Dim TXSIT05Strings() As String  ' Array of TXSIT05 Strings
        TXSIT05Strings = _SCB.Records      ' Get our array of records

        ' The status is saved before the Try, so the caller receives it even if a later step
        ' throws.
        _MFStatus = MH.strStatus       ' Save last status from server

        Try

            Select Case MH.strStatus ' First Check the Status of message received
                Case "03" ' Completed
                    _LastErrorInfo = "" ' No Errors Returned

                Case "04" ' Error message returned
                    _LastErrorInfo = strInfo ' Information about error

                Case STR_05 ' InProcess
                    ' We can handle messages here as they come from the server
                    ' Use this code if we expect multiple messages back

            End Select

            ' This should NOT be used for In process Checks
            _LastMessageHeader = MH 'save the message header from the server

        Catch ex As Exception

        End Try

        ' Release the Lock on the SendCommand Procedure
        _IsProcessing = False

    End Sub

    '==========================================================================================
    ' 
    ' DESCRIPTION:
    '   This procedure will delete a California State tax table record on file. 
    '
    ' NOTES:
    '   the MessageHeader for this command is [05.03]
    '
    ' RETURN VALUE:
    '   This function returns the Status of the Update process as string
    ' 
    '==========================================================================================
    Public Shared Function CallForCaliforniaStateTaxTable_Delete( _
                                                   ByVal Di As String, _
                                                   ByVal FY2 As String, _
                                                   ByVal EffectiveDate As String _
                                        ) As String
        '
        ' Setup our Event Call backs
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForCaliforniaStateTaxTable_Delete
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForCaliforniaStateTaxTable_Delete
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        ' TT06 table = Califronia State Table
        ' TT06M = Mtax - California SIT, Withhold on Multiple Jobs (input with clerical but considered payroll input) 

        _IsProcessing = True
        Dim STR_TABLE_TYPE As String = "TT06"
        Dim STR_TABLE_DISTRICT As String = "000"
        Dim STR_KEY_FILLER As String = "0000"
        Dim STR_KEY_PADDING As String = Space(15)
        Dim STR_OPTION As String = "03" ' Delete command request
        _MFStatus = STR_00 ' assume success

        ' Body layout is TT06 + Di + FY2 + "000" + "0000" + EffectiveDate + 15 spaces, with the
        ' caller fields at their fixed widths.
        Dim STR_BODY As String = STR_TABLE_TYPE + Di + FY2 + STR_TABLE_DISTRICT + STR_KEY_FILLER + EffectiveDate + STR_KEY_PADDING
        '--------------------------------------------------------
        ' Build the Command object
        Dim TaskInfo As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' Option "03" selects delete, and the reply handler accepts only "05.03".
        Dim CmdInfo As New ServerCommandInfo(TaskInfo, STR_05, STR_OPTION, STR_00, "N", STR_BODY)
        '--------------------------------------------------------

        ' Send the command to the server
        _MySocketProxy.SendCommand(TaskInfo, CmdInfo)

        ' Wait till we get the callback complete
        Do While (_IsProcessing)
            System.Windows.Forms.Application.DoEvents()
        Loop

        ' Return finish status and any information messages
        Return _MFStatus
    End Function
    '==========================================================================================
    ' This procedure will delete a tax record from a file 
    ' 
    '==========================================================================================
    Private Shared Sub ProcessCallForCaliforniaStateTaxTable_Delete( _
                            ByVal sender As Object, _
                            ByRef MH As TELTANORSocketProxy.MessageHeaderNET, _
                            ByVal strInfo As String, _
                            ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus _
                        )

        Dim STR_MH As String
        STR_MH = "HRE.HRMFMN2.GENERAL.05.03"

        ' Reject messages not correct for this process
        If Not (MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = STR_MH) Then Exit Sub
        If Not (MH.strCmd = STR_05 And MH.strOption = "03") Then Exit Sub  ' Warning: Lots of things exit from here

        ' This callback routine should process only 1 time - remove this event from processing now.
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForCaliforniaStateTaxTable_Delete
        ' The handlers are removed on the first matching message of any status, so this handler
        ' runs at most once per call.
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        Dim TXSIT05Strings() As String  ' Array of TXSIT05 Strings
        TXSIT05Strings = _SCB.Records      ' Get our array of records

        _MFStatus = MH.strStatus       ' Save last status from server

        Try

            Select Case MH.strStatus ' First Check the Status of message received
                Case "03" ' Completed
                    _LastErrorInfo = ""

                Case "04" ' Error message returned
                    _LastErrorInfo = strInfo ' Information about error

                Case STR_05 ' InProcess
                    ' We can handle messages here as they come from the server
                    ' Use this code if we expect multiple messages back

            End Select

            ' This should NOT be used for In process Checks
            _LastMessageHeader = MH 'save the message header from the server

        Catch ex As Exception
        End Try

        ' Release the Lock on the SendCommand Procedure
        _IsProcessing = False
    End Sub

#End Region

#Region "Call Functions - Table: FICA (Table 3)"

    '==========================================================================================
    ' 
    ' DESCRIPTION:
    '   This procedure will Get a federal FICA record 
    '
    '==========================================================================================
    Public Shared Function CallForFICATable( _
                    ByVal Di As String, _
                    ByVal FY2 As String, _
                    ByVal EffectiveDate As String _
            ) As TXFICA

        ' Setup our Event Call backs
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForFICATable
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForFICATable
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        '   TL03.DAT contains the FICA Tax information used by the Payroll register.

        _IsProcessing = True
        Dim STR_TABLE_TYPE As String = "TT03"
        Dim STR_TABLE_DISTRICT As String = "000"
        Dim STR_KEY_FILLER As String = "0000"
        Dim STR_KEY_PADDING As String = Space(15)

        ' Body layout is TT03 + Di + FY2 + "000" + "0000" + EffectiveDate + 15 spaces. The
        ' function returns Nothing on "04", on an empty completed reply or when parsing fails.
        Dim STR_BODY As String = STR_TABLE_TYPE + Di + FY2 + STR_TABLE_DISTRICT + STR_KEY_FILLER + EffectiveDate + STR_KEY_PADDING
        '--------------------------------------------------------
        ' Build the Command object
        _TXFICARec = Nothing    ' Set to nothing since the call back sets this value
        Dim TaskInfo As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' Option "01" shares the "05.01" reply key with the CA Get.
        Dim CmdInfo As New ServerCommandInfo(TaskInfo, STR_05, "01", STR_00, "N", STR_BODY)
        '--------------------------------------------------------
        ' Send the command to the server
        _MySocketProxy.SendCommand(TaskInfo, CmdInfo)

        ' Wait till we get the call back complete
        Do While (_IsProcessing)
            System.Windows.Forms.Application.DoEvents()
        Loop
        ' Now return our table setup 
        Return _TXFICARec
    End Function

    '==========================================================================================
    '
    ' This procedure will retrieve our FICA Tax Table Record
    ' 
    '==========================================================================================
    Private Shared Sub ProcessCallForFICATable( _
                            ByVal sender As Object, _
                            ByRef MH As TELTANORSocketProxy.MessageHeaderNET, _
                            ByVal strInfo As String, _
                            ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus _
                        )

        Dim STR_MH As String
        ' This key is identical to the CA Get key, so the match relies on only this handler being
        ' attached.
        STR_MH = "HRE.HRMFMN2.GENERAL.05.01"

        ' Reject messages not correct for this process
        If Not (MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = STR_MH) Then Exit Sub
        If Not (MH.strCmd = STR_05 And MH.strOption = "01") Then Exit Sub  ' Warning: Lots of things exit from here

        ' This callback routine should process only 1 time - remove this event from processing now.
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForFICATable
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        Dim TXFICAStrings() As String  ' Array of TXFICA Strings
        TXFICAStrings = _SCB.Records      ' Get our array of records

        ' We could get an empty record here 
        If TXFICAStrings(LBound(TXFICAStrings)) Is Nothing AndAlso MH.strStatus = "03" Then
            _IsProcessing = False
            _LastMessageHeader = MH '   save the message header from the server
            Exit Sub
        End If

        Try
            Select Case MH.strStatus ' First Check the Status of message received
                Case "03" ' Completed 
                    _TXFICARec = Nothing
                    ' Only the first row is parsed, cut to exactly TXFICA.GetSize for the server
                    ' data type. A shorter row throws into the Catch below, so the record stays
                    ' cleared and _LastMessageHeader is not saved.
                    _TXFICARec = _TXFICARec.FromString(TXFICAStrings(0).Substring(0, TXFICA.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)

                    _LastErrorInfo = ""

                Case "04" ' Error message returned
                    _LastErrorInfo = strInfo ' Information about error
                    _TXFICARec = Nothing

                Case STR_05 ' InProcess
                    ' We can handle messages here as they come from the server
                    ' Use this code if we expect multiple messages back

            End Select

            ' This should NOT be used for In process Checks
            _LastMessageHeader = MH ' Save the message header from the server

        Catch ex As Exception

        End Try

        ' Release the Lock on the SendCommand Procedure
        _IsProcessing = False
    End Sub

    '==========================================================================================
    ' 
    ' DESCRIPTION:
    '   This procedure will Update or add a record with a message from the server. 
    '
    ' NOTES:
    '   the MessageHeaders for this command are [05.02] Update and [05.04] Add
    '
    ' RETURN VALUE:
    '   This function returns the Status of the Update process
    ' 
    '==========================================================================================
    Public Shared Function CallForFICATable_UpdateAdd( _
                ByVal Di As String, _
                ByVal FY2 As String, _
                ByVal EffectiveDate As String, _
                ByVal TXFICArec As TXFICA, _
                Optional ByVal Add As Boolean = False, _
                Optional ByVal Update As Boolean = False _
                ) As String

        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()

        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForFICATable_UpdateAdd
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForFICATable_UpdateAdd
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        ' This procedure will handle the ADD or UPDATE state for a error message.
        '
        ' UPDATE a Account Record. 

        _IsProcessing = True

        Dim STR_TABLE_TYPE As String
        Dim STR_TABLE_DISTRICT As String
        Dim STR_KEY_FILLER As String
        Dim STR_KEY_PADDING As String
        Dim STR_OPTION As String

        STR_TABLE_TYPE = "TT03"
        STR_TABLE_DISTRICT = "000"
        STR_KEY_FILLER = "0000"
        STR_KEY_PADDING = Space(15)
        STR_OPTION = ""

        _MFStatus = STR_00 ' Assume success to start
        ' Add takes precedence when both flags are True. With neither flag set, the function
        ' returns an error sentence and nothing is sent.
        If Add = True Then
            STR_OPTION = "04"
        ElseIf Update = True Then
            STR_OPTION = "02"
        Else
            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForFICATable_UpdateAdd
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            _IsProcessing = False
            CallForFICATable_UpdateAdd = "CallForFICATable_UpdateAdd: incorrect calling convention - must be Add or Update"
            Exit Function
        End If


        Dim STR_BODY As String
        STR_BODY = STR_TABLE_TYPE + Di + FY2 + STR_TABLE_DISTRICT + STR_KEY_FILLER + EffectiveDate + STR_KEY_PADDING

        ' The record text follows the 26-character fixed block plus the caller fields and is
        ' serialized with the server data type used when parsing Get replies.
        STR_BODY = STR_BODY + TXFICArec.AsString(_MySocketProxy.ServerDataType)
        '--------------------------------------------------------

        ' NOTE - when multi-status is in the database, make sure it is blanked appropriately!

        '--------------------------------------------------------
        ' Build the Command object
        Dim TaskInfo As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim CmdInfo As New ServerCommandInfo(TaskInfo, STR_05, STR_OPTION, STR_00, "N", STR_BODY)
        '--------------------------------------------------------

        ' Send the command to the server
        _MySocketProxy.SendCommand(TaskInfo, CmdInfo)

        ' Wait till we get the callback complete
        Do While (_IsProcessing)
            System.Windows.Forms.Application.DoEvents()
        Loop

        ' Return finish status and any information message
        Return _MFStatus

    End Function

    '==========================================================================================
    ' This procedure will Handle UPDATE a Account Record. 
    ' 
    '==========================================================================================
    Private Shared Sub ProcessCallForFICATable_UpdateAdd( _
                            ByVal sender As Object, _
                            ByRef MH As TELTANORSocketProxy.MessageHeaderNET, _
                            ByVal strInfo As String, _
                            ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus _
                        )

        Dim STR_MH As String
        ' One handler serves both update and add, so both "05.02" and "05.04" are accepted below.
        STR_MH = Trim(MH.strTask_App) & "." & Trim(MH.strTask_Module) & "." & Trim(MH.strTask_Task) & "." & MH.strCmd & "." & MH.strOption

        ' Reject messages no correct for this proceess
        Select Case STR_MH
            Case "HRE.HRMFMN2.GENERAL.05.02"
            Case "HRE.HRMFMN2.GENERAL.05.04"
            Case Else
                Exit Sub
        End Select

        ' If wrong command / option - get outta Dodge
        If Not ((MH.strCmd = STR_05) And (MH.strOption = "02" Or MH.strOption = "04")) Then Exit Sub

        ' This callback routine should process only 1 time - remove this event from processing
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForFICATable_UpdateAdd
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        Dim TXFICAStrings() As String  ' Array of TXFICA Strings
        TXFICAStrings = _SCB.Records      ' Get our array of records

        ' The status is saved before the Try, so the caller receives it even if a later step
        ' throws.
        _MFStatus = MH.strStatus       ' Save last status from server

        Try

            Select Case MH.strStatus ' First Check the Status of message received
                Case "03" ' Completed
                    _LastErrorInfo = "" ' No Errors Returned

                Case "04" ' Error message returned
                    _LastErrorInfo = strInfo ' Information about error

                Case STR_05 ' InProcess
                    ' We can handle messages here as they come from the server
                    ' Use this code if we expect multiple messages back

            End Select

            ' This should NOT be used for In process Checks
            _LastMessageHeader = MH 'save the message header from the server

        Catch ex As Exception

        End Try

        ' Release the Lock on the SendCommand Procedure
        _IsProcessing = False

    End Sub

    '==========================================================================================
    ' 
    ' DESCRIPTION:
    '   This procedure will delete a FICA tax table record on file. 
    '
    ' NOTES:
    '   the MessageHeader for this command is [05.03]
    '
    ' RETURN VALUE:
    '   This function returns the Status of the Update process as string
    ' 
    '==========================================================================================
    Public Shared Function CallForFICATable_Delete( _
                                                   ByVal Di As String, _
                                                   ByVal FY2 As String, _
                                                   ByVal EffectiveDate As String _
                                        ) As String

        ' Setup our Event Call backs
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForFICATable_Delete
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForFICATable_Delete
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True
        Dim STR_TABLE_TYPE As String = "TT03"
        Dim STR_TABLE_DISTRICT As String = "000"
        Dim STR_KEY_FILLER As String = "0000"
        Dim STR_KEY_PADDING As String = Space(15)
        Dim STR_OPTION As String = "03" ' Delete command request
        _MFStatus = STR_00 ' assume success

        ' Body layout is TT03 + Di + FY2 + "000" + "0000" + EffectiveDate + 15 spaces, with the
        ' caller fields at their fixed widths.
        Dim STR_BODY As String = STR_TABLE_TYPE + Di + FY2 + STR_TABLE_DISTRICT + STR_KEY_FILLER + EffectiveDate + STR_KEY_PADDING
        '--------------------------------------------------------
        ' Build the Command object
        Dim TaskInfo As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' Option "03" selects delete, and the reply handler accepts only "05.03".
        Dim CmdInfo As New ServerCommandInfo(TaskInfo, STR_05, STR_OPTION, STR_00, "N", STR_BODY)
        '--------------------------------------------------------

        ' Send the command to the server
        _MySocketProxy.SendCommand(TaskInfo, CmdInfo)

        ' Wait till we get the callback complete
        Do While (_IsProcessing)
            System.Windows.Forms.Application.DoEvents()
        Loop

        ' Return finish status and any information messages
        Return _MFStatus
    End Function
    '==========================================================================================
    ' This procedure will delete a tax record from a file 
    ' 
    '==========================================================================================
    Private Shared Sub ProcessCallForFICATable_Delete( _
                            ByVal sender As Object, _
                            ByRef MH As TELTANORSocketProxy.MessageHeaderNET, _
                            ByVal strInfo As String, _
                            ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus _
                        )

        Dim STR_MH As String
        STR_MH = "HRE.HRMFMN2.GENERAL.05.03"

        ' Reject messages not correct for this process
        If Not (MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = STR_MH) Then Exit Sub
        If Not (MH.strCmd = STR_05 And MH.strOption = "03") Then Exit Sub  ' Warning: Lots of things exit from here

        ' This callback routine should process only 1 time - remove this event from processing now.
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForFICATable_Delete
        ' The handlers are removed on the first matching message of any status, so this handler
        ' runs at most once per call.
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        Dim TXFICAStrings() As String  ' Array of TXFICA Strings
        TXFICAStrings = _SCB.Records      ' Get our array of records

        _MFStatus = MH.strStatus       ' Save last status from server

        Try

            Select Case MH.strStatus ' First Check the Status of message received
                Case "03" ' Completed
                    _LastErrorInfo = ""

                Case "04" ' Error message returned
                    _LastErrorInfo = strInfo ' Information about error

                Case STR_05 ' InProcess
                    ' We can handle messages here as they come from the server
                    ' Use this code if we expect multiple messages back

            End Select

            ' This should NOT be used for In process Checks
            _LastMessageHeader = MH 'save the message header from the server

        Catch ex As Exception
        End Try

        ' Release the Lock on the SendCommand Procedure
        _IsProcessing = False
    End Sub

#End Region

End Class
