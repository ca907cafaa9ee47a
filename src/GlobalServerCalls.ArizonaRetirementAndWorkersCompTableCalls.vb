' Runs blocking request/reply exchanges with the HRE.HRMFMN2.GENERAL server task over the shared
' socket proxy: it reads, adds, updates and deletes TXAZRET and TXWCMP table entries, deletes
' TXSIT03 entries, and handles TXSIT03 add/update replies. Each public CallFor function attaches
' its own reply handler and HandleTimeout to EntryPoint._SCB, builds a fixed-position remainder
' string, sends command 05 with an option code, then loops on Application.DoEvents until
' _IsProcessing is False. The matching Process handler detaches itself, copies the reply into the
' shared fields _MFStatus, _LastErrorInfo, _LastMessageHeader and the record field, and clears
' _IsProcessing. Because these fields are shared, only one request can be in flight at a time.
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.TELTANORNetBase

Partial Public NotInheritable Class GlobalServerCalls

#Region "Shared Variables and Constants"


#End Region

#Region "TXSIT03 Table"

#Region "Update/Add TXSIT03 Table"

    ''' <summary>
    ''' Handles the reply to a TXSIT03 add (option 04) or update (option 02). Replies to any other
    ''' request are ignored, and the handler stays attached so that a later reply can still match.
    ''' </summary>
    Private Shared Sub ProcessCallForTXSIT03Table_UpdateAdd(sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET,
                                             strInfo As String, ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)

        ' Every header field is trimmed before the key is built, so padded values such as "05 "
        ' still match the case labels below.
        Dim strProcessedRequest As String = Trim(MH.strTask_App) & "." & Trim(MH.strTask_Module) & "." & Trim(MH.strTask_Task) & "." & Trim(MH.strCmd) & "." & Trim(MH.strOption)

        Select Case strProcessedRequest
            Case "HRE.HRMFMN2.GENERAL.05.02", "HRE.HRMFMN2.GENERAL.05.04"
                ' This second check compares the untrimmed fields, so a reply whose command or
                ' option carries padding passes the Select but fails here, and the caller keeps
                ' waiting.
                If MH.strCmd = "05" And (MH.strOption = "02" Or MH.strOption = "04") Then
                    ' The handler is detached on the first matching reply, so each request is
                    ' answered once and later replies do not reach it.
                    RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXSIT03Table_UpdateAdd
                    RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                    Dim strRecords() As String = EntryPoint._SCB.Records

                    ' The raw status is stored whatever its value; the caller receives it as its
                    ' return value.
                    _MFStatus = MH.strStatus
                    Try
                        ' Only status 03 (success) and 04 (error) touch _LastErrorInfo. Any other
                        ' status leaves the previous error text in place.
                        Select Case MH.strStatus
                            Case "03" 'processing Successful
                                _LastErrorInfo = ""
                            Case "04" 'an error occurred in processing
                                _LastErrorInfo = strInfo
                        End Select
                        _LastMessageHeader = MH
                    Catch Except As Exception
                        'Do nothing
                    End Try
                    ' Clearing the flag ends the DoEvents wait loop in the calling function. It
                    ' runs after the Try, so it happens even if storing the reply throws.
                    _IsProcessing = False
                End If
        End Select

    End Sub

#End Region

#Region "Delete TXSIT03 Table From Notebook Based On Date"

    ''' <summary>
    ''' Asks the server to delete the TXSIT03 (TT02) entry for EffectiveDate with option 03 and
    ''' returns the reply's status code, 03 on success and 04 on error.
    ''' </summary>
    Public Shared Function CallForTXSIT03TaxTable_Delete(EffectiveDate As String) As String
        ' Records are cached and cleared first, so the reply handler sees only the rows returned
        ' for this request.
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()   'clear the current contents of the records array
        ' Removing the handlers before adding them keeps each handler attached once. Without this,
        ' a repeated call would attach a second copy and run the reply handling twice.
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXSIT03TaxTable_Delete
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXSIT03TaxTable_Delete
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        ' The flag is raised before the command is sent, so a reply that arrives quickly cannot
        ' clear it before the wait loop starts.
        _IsProcessing = True
        '15 spaces to create index name followed by EffectiveDate
        Dim strTaxTableDistrict As String = "000"
        Dim strYear_Of_Withholding As String = "0000"
        Dim strEffectiveDate As String = EffectiveDate 'dtpEffectiveDate form format MM/dd/yyyy 
        Dim strTT_TYPE As String = "TT02"
        Dim strIndexName As String = Space(15)
        Dim strOption As String = "03"
        ' Only the reply handler sets _MFStatus. If the loop ends some other way, the caller gets
        ' STR_00.
        _MFStatus = STR_00
        ' The layout is positional: four type characters, "0000", district "000", year "0000",
        ' then the date and 15 spaces. For example, date 01/01/2020 gives 15 + 10 + 15 = 40
        ' characters. The date is passed unchanged, so its width must match what the server
        ' expects.
        Dim strRemainder As String = strTT_TYPE & "0000" & strTaxTableDistrict & strYear_Of_Withholding & strEffectiveDate & strIndexName
        Dim objTask As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim objCommand As New ServerCommandInfo(objTask, STR_05, strOption, STR_00, "N", strRemainder)
        ' The reply arrives later through NotifyReceiveComplete, not as a return value.
        EntryPoint._MySocketProxy.SendCommand(objTask, objCommand)

        ' Pumping messages keeps the form responsive while the call waits. It also lets other UI
        ' code run, and that code could start another request against the same shared fields.
        While _IsProcessing
            Application.DoEvents()
        End While

        Return _MFStatus

    End Function
    ''' <summary>
    ''' Handles the reply to a TXSIT03 delete (option 03). A reply with any other key is ignored,
    ''' and the handler stays attached.
    ''' </summary>
    Private Shared Sub ProcessCallForTXSIT03TaxTable_Delete(sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET,
                                             strInfo As String, ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Dim strProcessedRequest As String = "HRE.HRMFMN2.GENERAL.05.03"
        ' Unlike the add/update handlers, the command and option are not trimmed here, so they
        ' must match exactly.
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strProcessedRequest Then
            If MH.strCmd = "05" And MH.strOption = "03" Then
                RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXSIT03TaxTable_Delete
                RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                Dim strRecords() As String = EntryPoint._SCB.Records
                _MFStatus = MH.strStatus
                Try
                    Select Case MH.strStatus
                        Case "03" 'processing Successful
                            _LastErrorInfo = ""
                        Case "04" 'an error occurred in processing
                            _LastErrorInfo = strInfo
                    End Select
                    _LastMessageHeader = MH
                Catch Except As Exception
                    'Do nothing
                End Try
                ' Releases the caller's wait loop after any matching reply, whether the status is
                ' 03, 04 or something else.
                _IsProcessing = False
            End If
        End If
    End Sub

#End Region

#End Region

#Region "TXAZRET Table"

#Region "WC Retention Table"
    ''' <summary>
    ''' Reads the TXAZRET (TT04) entry for EffectiveDate with option 01. It returns the parsed
    ''' record, or Nothing when the server reports an error or sends no rows.
    ''' </summary>
    Public Shared Function CallForTXAZRETTable(EffectiveDate As String) As TELTANORSystem.Databases.PERPAY.TXAZRET
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()   'clear the current contents of the records array
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXAZRETTable
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXAZRETTable
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True
        ' remainder = rectype record type
        '##-##-#### EffectiveDate
        Dim strTT_TYPE As String = "TT04"
        Dim strFiller2 As String = Space(15)
        ' Uses the same 15-character prefix width as the delete request: four type characters,
        ' "0000" and seven zeros. The date and 15 spaces follow.
        Dim strRemainder As String = strTT_TYPE & "0000" & "0000000" & EffectiveDate & strFiller2
        ' Clearing the field before sending means a stale record from an earlier read is never
        ' returned.
        _TXAZRETRec = Nothing


        Dim objTask As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim objCommand As New ServerCommandInfo(objTask, STR_05, "01", STR_00, "N", strRemainder)
        EntryPoint._MySocketProxy.SendCommand(objTask, objCommand)

        While _IsProcessing
            Application.DoEvents()
        End While
        Return _TXAZRETRec

    End Function

    ''' <summary>
    ''' Parses the TXAZRET read reply into _TXAZRETRec. _MFStatus is not set here, so status is
    ''' available only through _LastMessageHeader.
    ''' </summary>
    Private Shared Sub ProcessCallForTXAZRETTable(sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET,
                                             strInfo As String, ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Dim strProcessedRequest As String = "HRE.HRMFMN2.GENERAL.05.01"
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strProcessedRequest Then
            If MH.strCmd = "05" And MH.strOption = "01" Then
                RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXAZRETTable
                RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                Dim strRecords() As String = EntryPoint._SCB.Records
                ' A successful reply with no first row ends early, leaving _TXAZRETRec as Nothing
                ' so the caller sees "not found". A status 04 reply with no rows falls through,
                ' because that case never reads the rows.
                If strRecords(LBound(strRecords)) Is Nothing Then
                    If MH.strStatus = "03" Then
                        _IsProcessing = False
                        _LastMessageHeader = MH
                        Exit Sub
                    End If
                End If
                Try
                    Select Case MH.strStatus
                        Case "03" 'processing Successful
                            _TXAZRETRec = Nothing
                            ' Only the first GetSize characters of the first row are parsed, sized
                            ' for the proxy's ServerDataType. If the row is shorter, Substring
                            ' throws and the exception is swallowed. The record then stays Nothing
                            ' and _LastMessageHeader keeps its previous value.
                            _TXAZRETRec = _TXAZRETRec.FromString(strRecords(0).Substring(0, TELTANORSystem.Databases.PERPAY.TXAZRET.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                            _LastErrorInfo = ""
                        Case "04" 'an error occurred in processing
                            _LastErrorInfo = strInfo
                            _TXAZRETRec = Nothing
                    End Select
                    _LastMessageHeader = MH
                Catch Except As Exception
                    'Do nothing
                End Try
                ' Runs after the Try, so the caller is released even if parsing failed.
                _IsProcessing = False
            End If
        End If
    End Sub
#End Region

#Region "Update/Add TXAZRET Table"

    ''' <summary>
    ''' Sends a TXAZRET record for EffectiveDate as an add (option 04) or an update (option 02). It
    ''' returns the reply status, or an explanatory message if neither flag is set.
    ''' </summary>
    Public Shared Function CallForTXAZRETTable_UpdateAdd(EffectiveDate As String,
                                                         TXAZRETrec As TELTANORSystem.Databases.PERPAY.TXAZRET, Optional Add As Boolean = False, Optional Update As Boolean = False) As String

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()   'clear the current contents of the records array
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXAZRETTable_UpdateAdd
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXAZRETTable_UpdateAdd
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True
        '15 spaces to create index name followed by EffectiveDate
        Dim strTT_Type As String = "TT04"
        Dim strIndexName As String = Space(15)
        Dim strOption As String = ""
        _MFStatus = STR_00
        'Bundle up values returned form screen
        Dim strRemainder As String = strTT_Type & "0000" & "0000000" & EffectiveDate & strIndexName & TXAZRETrec.AsString(EntryPoint._MySocketProxy.ServerDataType)
        ' If both Add and Update are True, Add wins and option 04 is sent.
        If Add = True Then
            strOption = "04"
        ElseIf Update = True Then
            strOption = "02"
        Else
            ' With neither flag set, nothing is sent. The handlers are detached and the flag
            ' cleared so that no stale state remains. The returned text is not a status code, so
            ' callers testing for "03" treat it as a failure.
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXAZRETTable_UpdateAdd
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
            _IsProcessing = False
            Return "CallForTXAZRETTable_UpdateAdd: incorrect calling convention - must be Add or Update"
        End If

        Dim objTask As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim objCommand As New ServerCommandInfo(objTask, STR_05, strOption, STR_00, "N", strRemainder)
        EntryPoint._MySocketProxy.SendCommand(objTask, objCommand)

        While _IsProcessing
            Application.DoEvents()
        End While
        Return _MFStatus

    End Function

    ''' <summary>
    ''' Handles the TXAZRET add/update reply using the same key matching and status handling as the
    ''' TXSIT03 add/update handler.
    ''' </summary>
    Private Shared Sub ProcessCallForTXAZRETTable_UpdateAdd(sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET,
                                             strInfo As String, ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Dim strProcessedRequest As String = Trim(MH.strTask_App) & "." & Trim(MH.strTask_Module) & "." & Trim(MH.strTask_Task) & "." & Trim(MH.strCmd) & "." & Trim(MH.strOption)

        Select Case strProcessedRequest
            Case "HRE.HRMFMN2.GENERAL.05.02", "HRE.HRMFMN2.GENERAL.05.04"
                If MH.strCmd = "05" And (MH.strOption = "02" Or MH.strOption = "04") Then
                    RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXAZRETTable_UpdateAdd
                    RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                    Dim strRecords() As String = EntryPoint._SCB.Records

                    _MFStatus = MH.strStatus
                    Try
                        Select Case MH.strStatus
                            Case "03" 'processing Successful
                                _LastErrorInfo = ""
                            Case "04" 'an error occurred in processing
                                _LastErrorInfo = strInfo
                        End Select
                        _LastMessageHeader = MH
                    Catch Except As Exception
                        'Do nothing
                    End Try
                    _IsProcessing = False
                End If
        End Select

    End Sub

#End Region

#Region "Delete TXAZRET Table From Notebook Based On Date"

    ''' <summary>
    ''' Deletes the TXAZRET entry for EffectiveDate with option 03. The request matches the TXSIT03
    ''' delete except for type TT04.
    ''' </summary>
    Public Shared Function CallForTXAZRETTaxTable_Delete(EffectiveDate As String) As String
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()   'clear the current contents of the records array
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXAZRETTaxTable_Delete
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXAZRETTaxTable_Delete
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True
        '15 spaces to create index name followed by EffectiveDate
        Dim strTaxTableDistrict As String = "000"
        Dim strYear_Of_Withholding As String = "0000"
        Dim strEffectiveDate As String = EffectiveDate 'dtpEffectiveDate form format MM/dd/yyyy 
        Dim strTT_TYPE As String = "TT04"
        Dim strIndexName As String = Space(15)
        Dim strOption As String = "03"
        _MFStatus = STR_00
        ' Here the 15-character prefix is built from district "000" and year "0000". The read and
        ' update requests use seven zeros in that position instead, which has the same width.
        Dim strRemainder As String = strTT_TYPE & "0000" & strTaxTableDistrict & strYear_Of_Withholding & strEffectiveDate & strIndexName
        Dim objTask As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim objCommand As New ServerCommandInfo(objTask, STR_05, strOption, STR_00, "N", strRemainder)
        EntryPoint._MySocketProxy.SendCommand(objTask, objCommand)

        While _IsProcessing
            Application.DoEvents()
        End While

        Return _MFStatus

    End Function
    ''' <summary>
    ''' Handles the TXAZRET delete reply. Command and option are compared untrimmed, so they must
    ''' match exactly.
    ''' </summary>
    Private Shared Sub ProcessCallForTXAZRETTaxTable_Delete(sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET,
                                             strInfo As String, ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Dim strProcessedRequest As String = "HRE.HRMFMN2.GENERAL.05.03"
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strProcessedRequest Then
            If MH.strCmd = "05" And MH.strOption = "03" Then
                RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXAZRETTaxTable_Delete
                RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                Dim strRecords() As String = EntryPoint._SCB.Records
                _MFStatus = MH.strStatus
                Try
                    Select Case MH.strStatus
                        Case "03" 'processing Successful
                            _LastErrorInfo = ""
                        Case "04" 'an error occurred in processing
                            _LastErrorInfo = strInfo
                    End Select
                    _LastMessageHeader = MH
                Catch Except As Exception
                    'Do nothing
                End Try
                _IsProcessing = False
            End If
        End If
    End Sub

#End Region

#End Region

#Region "TXWCMP Table"

#Region "WC Rate-Class Table"
    ''' <summary>
    ''' Reads the TXWCMP (TT05) entry keyed by Di, FY2, district and EffectiveDate. It returns the
    ''' parsed record, or Nothing on error or when no rows come back.
    ''' </summary>
    Public Shared Function CallForTXWCMPTable(Di As String, FY2 As String, TaxTableDistrict As String,
                                                           EffectiveDate As String) As TELTANORSystem.Databases.PERPAY.TXWCMP
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()   'clear the current contents of the records array
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXWCMPTable
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXWCMPTable
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True
        ' remainder = rectype record type
        ' ### DI
        ' ### FY2
        '##-##-#### EffectiveDate
        Dim strTT_TYPE As String = "TT05"
        ' The district is forced to three characters with '0' as the fill character, so short
        ' inputs still occupy their fixed slot.
        Dim strTaxTableDistrict As String = CoreRoutines.GetFixedLengthString(TaxTableDistrict, 3, "0"c, False)
        Dim strFiller1 As String = "0000"
        Dim strFiller2 As String = Space(15)
        ' Di and FY2 are inserted exactly as given, with no padding, so the caller must supply
        ' them at the width the server expects or every later field shifts.
        Dim strRemainder As String = strTT_TYPE & Di & FY2 & strTaxTableDistrict & strFiller1 & EffectiveDate & strFiller2
        _TXWCMPRec = Nothing


        Dim objTask As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim objCommand As New ServerCommandInfo(objTask, STR_05, "01", STR_00, "N", strRemainder)
        EntryPoint._MySocketProxy.SendCommand(objTask, objCommand)

        While _IsProcessing
            Application.DoEvents()
        End While
        Return _TXWCMPRec

    End Function

    ''' <summary>
    ''' Parses the TXWCMP read reply into _TXWCMPRec. It follows the same steps and edge cases as
    ''' the TXAZRET read handler.
    ''' </summary>
    Private Shared Sub ProcessCallForTXWCMPTable(sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET,
                                             strInfo As String, ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Dim strProcessedRequest As String = "HRE.HRMFMN2.GENERAL.05.01"
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strProcessedRequest Then
            If MH.strCmd = "05" And MH.strOption = "01" Then
                RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXWCMPTable
                RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                Dim strRecords() As String = EntryPoint._SCB.Records
                ' A status 03 reply with no first row leaves _TXWCMPRec as Nothing and returns at
                ' once.
                If strRecords(LBound(strRecords)) Is Nothing Then
                    If MH.strStatus = "03" Then
                        _IsProcessing = False
                        _LastMessageHeader = MH
                        Exit Sub
                    End If
                End If
                Try
                    Select Case MH.strStatus
                        Case "03" 'processing Successful
                            _TXWCMPRec = Nothing
                            ' Parses only the leading TXWCMP.GetSize characters of the first row.
                            ' A shorter row throws, the exception is swallowed, and the record is
                            ' left as Nothing.
                            _TXWCMPRec = _TXWCMPRec.FromString(strRecords(0).Substring(0, TELTANORSystem.Databases.PERPAY.TXWCMP.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                            _LastErrorInfo = ""
                        Case "04" 'an error occurred in processing
                            _LastErrorInfo = strInfo
                            _TXWCMPRec = Nothing
                    End Select
                    _LastMessageHeader = MH
                Catch Except As Exception
                    'Do nothing
                End Try
                _IsProcessing = False
            End If
        End If
    End Sub
#End Region

#Region "Update/Add TXWCMP Table"

    ''' <summary>
    ''' Sends a TXWCMP record keyed by Di, FY2, district and EffectiveDate as an add (option 04) or
    ''' an update (option 02). Add takes precedence, and if neither flag is set a message is
    ''' returned instead of a status.
    ''' </summary>
    Public Shared Function CallForTXWCMPTable_UpdateAdd(Di As String, FY2 As String, TaxTableDistrict As String, EffectiveDate As String,
                                                        TXWCMPrec As TELTANORSystem.Databases.PERPAY.TXWCMP, Optional Add As Boolean = False, Optional Update As Boolean = False) As String

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()   'clear the current contents of the records array
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXWCMPTable_UpdateAdd
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXWCMPTable_UpdateAdd
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True
        '15 spaces to create index name followed by EffectiveDate
        Dim strTT_Type As String = "TT05"
        ' Padded the same way as in the read request, so both requests address the same entry.
        Dim strTaxTableDistrict As String = CoreRoutines.GetFixedLengthString(TaxTableDistrict, 3, "0"c, False)
        Dim strFiller1 As String = "0000"
        Dim strIndexName As String = Space(15)
        Dim strOption As String = ""
        _MFStatus = STR_00
        'Bundle up values returned form screen
        Dim strRemainder As String
        If Add = True Then
            strOption = "04"
        ElseIf Update = True Then
            strOption = "02"
        Else
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXWCMPTable_UpdateAdd
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
            _IsProcessing = False
            Return "CallForTXWCMPTable_UpdateAdd: incorrect calling convention - must be Add or Update"
        End If
        ' Built only after a valid option has been chosen, so an invalid call never serializes the
        ' record.
        strRemainder = strTT_Type & Di & FY2 & strTaxTableDistrict & strFiller1 & EffectiveDate & strIndexName & TXWCMPrec.AsString(EntryPoint._MySocketProxy.ServerDataType)

        Dim objTask As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim objCommand As New ServerCommandInfo(objTask, STR_05, strOption, STR_00, "N", strRemainder)
        EntryPoint._MySocketProxy.SendCommand(objTask, objCommand)

        While _IsProcessing
            Application.DoEvents()
        End While
        Return _MFStatus

    End Function

    ''' <summary>
    ''' Handles the TXWCMP add/update reply. It matches trimmed keys 05.02 or 05.04, then stores the
    ''' status and error text and releases the caller.
    ''' </summary>
    Private Shared Sub ProcessCallForTXWCMPTable_UpdateAdd(sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET,
                                             strInfo As String, ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Dim strProcessedRequest As String = Trim(MH.strTask_App) & "." & Trim(MH.strTask_Module) & "." & Trim(MH.strTask_Task) & "." & Trim(MH.strCmd) & "." & Trim(MH.strOption)

        Select Case strProcessedRequest
            Case "HRE.HRMFMN2.GENERAL.05.02", "HRE.HRMFMN2.GENERAL.05.04"
                If MH.strCmd = "05" And (MH.strOption = "02" Or MH.strOption = "04") Then
                    RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXWCMPTable_UpdateAdd
                    RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                    Dim strRecords() As String = EntryPoint._SCB.Records

                    _MFStatus = MH.strStatus
                    Try
                        Select Case MH.strStatus
                            Case "03" 'processing Successful
                                _LastErrorInfo = ""
                            Case "04" 'an error occurred in processing
                                _LastErrorInfo = strInfo
                        End Select
                        _LastMessageHeader = MH
                    Catch Except As Exception
                        'Do nothing
                    End Try
                    _IsProcessing = False
                End If
        End Select

    End Sub

#End Region

#End Region

End Class
