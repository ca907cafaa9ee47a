' Issues accounts-payable lookup requests to the server and blocks until each reply has been
' parsed. Each public function follows the same pattern. It points the shared callback _SCB at
' caching records and attaches its own Process handler for the reply. It then sets a busy flag,
' sends a command through the socket proxy and spins Application.DoEvents until the handler clears
' the flag. The handler checks that the reply belongs to its transaction, detaches itself, parses
' the cached records into a shared result field and clears the flag in Finally. Because _SCB, the
' busy flags and the result fields are shared, only one of these calls may be waiting at a time.
Imports System.Data.SqlClient

Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDatabaseStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports AutoPay = TELTANORSystem.ConstantsAndStructures.TELTANORDatabaseStructures.ap_autopay
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy
Imports TELTANORSystem.TELTANORNetBase.TELTANORNetErrMsgs
Imports TELTANORSystem.ConstantsAndStructures.TELTANORGlobals
Imports TELTANORSystem.ServerDefaults
Imports Scripting


Partial Public NotInheritable Class GlobalServerCalls

#Region "SaveSearchContItems"
#End Region

#Region "scBankReconFileImport"
#End Region

#Region "GetOpenBatches"
#End Region

    Public Shared Function GetCSSFOptionRecord(ByRef SearchSocket As TELTANORSocketProxy) As CSSFOptionRecord
        ' A Static local in a Shared function holds one value for the whole process, shared by
        ' every caller. It is set before the request goes out, so a second call made from an event
        ' pumped by the wait loop below returns the result field while it is still Nothing.
        Static bExecuted As Boolean

        ' The option record is fetched once per run once it has loaded. When a call ends with
        ' Nothing, because the server sent no record or parsing failed, a later call asks again.
        If bExecuted = True Then Return _getCSSFOptionRecordResult
        bExecuted = True

        Dim strRequestData As String
        Dim SI As ServerTaskInfo
        Dim SC As ServerCommandInfo

        strRequestData = ""

        ' The handler reads _SCB.Records, so records must be cached, and ResetRecords drops
        ' anything left from an earlier reply before this one arrives.
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()

        _SCB.SuppressStatus = True
        ' Removing before adding keeps the handler attached once, even if an earlier call left it
        ' subscribed because no matching reply ever came.
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetCSSFOptionRecord
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetCSSFOptionRecord
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        ' The wait loop below watches this flag, and clearing the result means any reply that
        ' yields no record makes the function return Nothing.
        _IsProcessing = True
        _getCSSFOptionRecordResult = Nothing

        ' App "GLD", module "AP", task "GENERAL", command "10" and option "03" together form the
        ' key that ProcessGetCSSFOptionRecord compares against.
        SI = New ServerTaskInfo("GLD", "AP", "GENERAL")
        SC = New ServerCommandInfo(SI, "10", "03", STR_00, "N", strRequestData)

        SearchSocket.SendCommand(SI, SC)

        ' DoEvents keeps Windows Forms messages flowing while waiting, and the loop only ends once
        ' something sets _IsProcessing to False.
        Do While _IsProcessing = True
            Application.DoEvents()
        Loop

        If _getCSSFOptionRecordResult Is Nothing Then bExecuted = False

        Return _getCSSFOptionRecordResult
    End Function

    ''' <summary>
    ''' Raised by _SCB for every completed receive, so it must ignore replies for other transactions
    ''' and leave itself attached for them.
    ''' </summary>
    Private Shared Sub ProcessGetCSSFOptionRecord(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        Const stTRANS As String = "GLD.AP.GENERAL.10.03"

        ' The first three header parts are trimmed but strCmd and strOption are not; e.g. app "GLD
        ' ", module "AP", task "GENERAL", cmd "10", option "03" joins to "GLD.AP.GENERAL.10.03"
        ' and matches.
        If (MH.strTask_App.Trim + "." + MH.strTask_Module.Trim + "." + MH.strTask_Task.Trim + "." + MH.strCmd + "." + MH.strOption = stTRANS) Then
            If (MH.strCmd = "10" And MH.strOption = "03") Then
                RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetCSSFOptionRecord
                RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

                Try
                    Select Case MH.strStatus
                        Case "03"
                            Dim aRecords As String() = _SCB.Records

                            ' An empty first cached slot means the server sent no record; Exit Sub
                            ' inside Try still runs Finally, and the result stays Nothing.
                            If (aRecords(LBound(aRecords)) Is Nothing) Then
                                _IsProcessing = False
                                Exit Sub
                            End If

                            ' SplitRecords cuts the cached data into pieces of
                            ' CSSFOptionRecord.SIZE, and only the first piece is used.
                            Dim aString() As String = modGlobal.SplitRecords(aRecords, CSSFOptionRecord.SIZE, False)

                            _getCSSFOptionRecordResult = New CSSFOptionRecord(aString(0))

                            _IsProcessing = False
                        ' Status "04" ends the wait with no record, and any other status falls
                        ' through to Finally, which does the same.
                        Case "04"
                            _IsProcessing = False
                        Case Else
                    End Select
                Catch ex As System.Exception
                Finally
                    ' Finally runs for every status, early exit and exception, so the caller's
                    ' wait loop always ends once a matching reply arrives; the empty Catch
                    ' discards parse errors and leaves the result as Nothing.
                    _IsProcessing = False
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Serializes Spec as the request body and sends command "10" with option STR_06. It returns
    ''' the validation object built by the handler, or Nothing when the reply status is neither "03"
    ''' nor "04".
    ''' </summary>
    Friend Shared Function GetAdditionalAcctClassValidationInfo(ByRef SearchSocket As TELTANORSocketProxy, ByVal Spec As AdditionalAcctClassValidationRequestBuffer) As AdditionalAcctClassValidationInfo
        Dim sBuffer As String = Spec.ToString
        Dim SI As ServerTaskInfo
        Dim SC As ServerCommandInfo

        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()

        _SCB.SuppressStatus = True
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetAdditionalAcctClassValidationInfo
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetAdditionalAcctClassValidationInfo
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True
        _GetAdditionalAcctClassValidationInfoResult = Nothing

        SI = New ServerTaskInfo("GLD", "AP", "GENERAL")
        SC = New ServerCommandInfo(SI, "10", STR_06, STR_00, "N", sBuffer)

        SearchSocket.SendCommand(SI, SC)

        Do While _IsProcessing = True
            Application.DoEvents()
        Loop

        Return _GetAdditionalAcctClassValidationInfoResult
    End Function

    Private Shared Sub ProcessGetAdditionalAcctClassValidationInfo(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        Const stTRANS As String = "GLD.AP.GENERAL.10.06"
        If (MH.strTask_App.Trim + "." + MH.strTask_Module.Trim + "." + MH.strTask_Task.Trim + "." + MH.strCmd + "." + MH.strOption = stTRANS) Then
            If (MH.strCmd = "10" And MH.strOption = STR_06) Then
                RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetAdditionalAcctClassValidationInfo
                RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

                Try
                    Select Case MH.strStatus
                        Case "03"
                            ' Status "03" yields a successful result that carries no message text.
                            _GetAdditionalAcctClassValidationInfoResult = New AdditionalAcctClassValidationInfo(Nothing, True)
                            _GetAdditionalAcctClassValidationInfoResult.Success = True
                            _IsProcessing = False
                        Case "04"
                            ' Status "04" passes the trimmed server text to the constructor and
                            ' stores the untrimmed text in ErrorMessage.
                            _GetAdditionalAcctClassValidationInfoResult = New AdditionalAcctClassValidationInfo(Trim(strInfo), False)
                            _GetAdditionalAcctClassValidationInfoResult.Success = False
                            _GetAdditionalAcctClassValidationInfoResult.ErrorMessage = strInfo
                            _IsProcessing = False
                        ' Any other status creates no result, so the caller receives Nothing.
                        Case Else

                    End Select
                Catch ex As System.Exception
                Finally
                    _IsProcessing = False
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the shared _GetWarrantsResult dictionary itself, keyed by WarrantNo. A caller
    ''' holding it from an earlier call sees it emptied and refilled on the next call.
    ''' </summary>
    Friend Shared Function GetWarrants(ByRef SearchSocket As TELTANORSocketProxy, ByVal Spec As GetWarrantsRequestBuffer) As Dictionary(Of String, WarrantInfo)
        Dim sBuffer As String = Spec.ToString
        Dim SI As ServerTaskInfo
        Dim SC As ServerCommandInfo

        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()

        _SCB.SuppressStatus = True

        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetWarrants
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetWarrants
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True

        ' The existing dictionary is cleared rather than replaced, so it is empty if the reply has
        ' no records or a non-"03" status.
        _GetWarrantsResult.Clear()

        SI = New ServerTaskInfo("GLD", "AP", "GENERAL")
        SC = New ServerCommandInfo(SI, "10", "07", STR_00, "N", sBuffer)

        SearchSocket.SendCommand(SI, SC)

        Do While _IsProcessing = True
            Application.DoEvents()
        Loop

        Return _GetWarrantsResult
    End Function

    Private Shared Sub ProcessGetWarrants(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        Const stTRANS As String = "GLD.AP.GENERAL.10.07"

        If (MH.strTask_App.Trim + "." + MH.strTask_Module.Trim + "." + MH.strTask_Task.Trim + "." + MH.strCmd + "." + MH.strOption = stTRANS) Then
            If (MH.strCmd = "10" And MH.strOption = "07") Then
                RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetWarrants
                RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                Try

                    Select Case MH.strStatus
                        Case "03"
                            Dim aRecords As String() = _SCB.Records

                            If (aRecords(LBound(aRecords)) Is Nothing) Then
                                _IsProcessing = False
                                Exit Sub
                            End If

                            Dim aString() As String = modGlobal.SplitRecords(aRecords, WarrantInfo.SIZE, False)

                            Dim warrant As WarrantInfo

                            ' Dictionary.Add throws on a repeated WarrantNo; the Catch swallows
                            ' it, so the dictionary keeps only the warrants parsed before the
                            ' duplicate.
                            For X As Integer = 0 To aString.Length - 1
                                warrant = WarrantInfo.Parse(aString(X))
                                _GetWarrantsResult.Add(warrant.WarrantNo, warrant)
                            Next X

                            _IsProcessing = False
                        Case "04"
                            _IsProcessing = False
                        Case Else
                    End Select
                Catch ex As Exception
                Finally
                    _IsProcessing = False
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Waits in two phases: _IsSearching until the reply arrives, then _IsProcessing while the
    ''' handler parses. It returns an array of BatchEnvironment, or Nothing if the reply held no
    ''' records.
    ''' </summary>
    Public Shared Function GetBatchEnvironments(ByRef SearchSocket As TELTANORSocketProxy, ByVal Spec As GetBatchEnvironmentParms) As BatchEnvironment()
        Dim sBuffer As String = Spec.ToString
        Dim SI As ServerTaskInfo
        Dim SC As ServerCommandInfo

        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()

        _SCB.SuppressStatus = True
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetBatchEnvironments
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetBatchEnvironments
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        ' Only _IsSearching is raised here; _IsProcessing is raised by the handler once the reply
        ' arrives.
        _IsSearching = True

        _GetBatchEnvironmentsResult = Nothing

        SI = New ServerTaskInfo("GLD", "AP", "GENERAL")
        SC = New ServerCommandInfo(SI, "02", "08", STR_00, "N", sBuffer)

        SearchSocket.SendCommand(SI, SC)

        Do While _IsSearching = True
            Application.DoEvents()
        Loop

        ' By the time the first loop ends, the handler has already set _IsProcessing, so this loop
        ' covers the parsing phase.
        Do While _IsProcessing = True
            Application.DoEvents()
        Loop

        Return _GetBatchEnvironmentsResult
    End Function

    ''' <summary>
    ''' Unlike the status-checking handlers, this one parses whatever records are cached without
    ''' looking at MH.strStatus.
    ''' </summary>
    Private Shared Sub ProcessGetBatchEnvironments(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        'GLD.AP.GENERAL.02.08
        Const stTRANS As String = "GLD.AP.GENERAL.02.08"

        If (MH.strTask_App.Trim + "." + MH.strTask_Module.Trim + "." + MH.strTask_Task.Trim + "." + MH.strCmd + "." + MH.strOption = stTRANS) Then
            If (MH.strCmd = "02" And MH.strOption = "08") Then
                RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetBatchEnvironments
                RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

                ' _IsProcessing is set before _IsSearching is cleared, so the caller never sees
                ' both flags False between the two phases.
                _IsProcessing = True
                _IsSearching = False
                ' With no Catch, an exception while parsing leaves the handler after Finally
                ' clears the flag, and the caller returns whatever the array held at that point.
                Try

                Dim aRecords As String() = _SCB.Records

                If (aRecords(LBound(aRecords)) Is Nothing) Then
                    _IsProcessing = False
                    Exit Sub
                End If

                Dim aString() As String = modGlobal.SplitRecords(aRecords, BatchEnvironment.SIZE, False)

                ' One slot per split record; e.g. three records of BatchEnvironment.SIZE give
                ' indices 0 to 2, filled in order by X.
                ReDim _GetBatchEnvironmentsResult(aString.Length - 1)

                Dim X As Integer = 0
                For Each sRecord As String In (aString)
                    _GetBatchEnvironmentsResult(X) = BatchEnvironment.Parse(sRecord)
                    X += 1
                Next sRecord

                Finally
                _IsProcessing = False
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends command "02" with option "01" and waits on _IsProcessing only. It returns the parsed
    ''' BatchRecord, or Nothing for an empty reply, status "04" or a parse failure.
    ''' </summary>
    Public Shared Function GetBatchRecord(ByRef SearchSocket As TELTANORSocketProxy, ByVal Spec As GetBatchRecordParms) As BatchRecord
        Dim sBuffer As String = Spec.ToString
        Dim SI As ServerTaskInfo
        Dim SC As ServerCommandInfo

        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()

        _SCB.SuppressStatus = True
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetBatchRecord
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetBatchRecord
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True

        _GetBatchRecordResult = Nothing

        SI = New ServerTaskInfo("GLD", "AP", "GENERAL")
        SC = New ServerCommandInfo(SI, "02", "01", STR_00, "N", sBuffer)

        SearchSocket.SendCommand(SI, SC)

        Do While _IsProcessing = True
            Application.DoEvents()
        Loop

        Return _GetBatchRecordResult
    End Function

    Private Shared Sub ProcessGetBatchRecord(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        'GLD.AP.GENERAL.02.01
        Const stTRANS As String = "GLD.AP.GENERAL.02.01"

        If (MH.strTask_App.Trim + "." + MH.strTask_Module.Trim + "." + MH.strTask_Task.Trim + "." + MH.strCmd + "." + MH.strOption = stTRANS) Then
            If (MH.strCmd = "02" And MH.strOption = "01") Then
                Try
                    RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetBatchRecord
                    RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

                    Select Case MH.strStatus
                        Case "03"
                            Dim aRecords As String() = _SCB.Records

                            If (aRecords(LBound(aRecords)) Is Nothing) Then
                                _IsProcessing = False
                                Exit Sub
                            End If

                            ' Parses the first cached record as a whole, without SplitRecords, so
                            ' only one batch is read even if more data was cached.
                            _GetBatchRecordResult = BatchRecord.Parse(aRecords(0))

                            _IsProcessing = False
                        Case "04"
                            _IsProcessing = False
                        Case Else
                    End Select
                Catch ex As System.Exception
                Finally
                    ' Also clears _IsSearching, though GetBatchRecord itself waits only on
                    ' _IsProcessing.
                    _IsSearching = False
                    _IsProcessing = False
                End Try
            End If
        End If
    End Sub


#Region "GetOpenBatches"
    ''' <summary>
    ''' Same two-phase wait as GetBatchEnvironments, using command "02" with option "10". It returns
    ''' BatchMetaData entries, or Nothing when no records come back.
    ''' </summary>
    Public Shared Function GetOpenBatches(ByRef SearchSocket As TELTANORSocketProxy, ByVal Spec As GetOpenBatchesParms) As BatchMetaData()
        Dim sBuffer As String = Spec.ToString
        Dim SI As ServerTaskInfo
        Dim SC As ServerCommandInfo

        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()

        _SCB.SuppressStatus = True
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetOpenBatches
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetOpenBatches
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsSearching = True

        _GetOpenBatchesResult = Nothing

        SI = New ServerTaskInfo("GLD", "AP", "GENERAL")
        SC = New ServerCommandInfo(SI, "02", "10", STR_00, "N", sBuffer)

        SearchSocket.SendCommand(SI, SC)
        Do While _IsSearching = True
            Application.DoEvents()
        Loop

        Do While _IsProcessing = True
            Application.DoEvents()
        Loop
        Return _GetOpenBatchesResult
    End Function

    Private Shared Sub ProcessGetOpenBatches(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        'GLD.AP.GENERAL.02.10
        Const stTRANS As String = "GLD.AP.GENERAL.02.10"
        If (MH.strTask_App.Trim + "." + MH.strTask_Module.Trim + "." + MH.strTask_Task.Trim + "." + MH.strCmd + "." + MH.strOption = stTRANS) Then
            If (MH.strCmd = "02" And MH.strOption = "10") Then
                RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetOpenBatches
                RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

                ' Same ordering as ProcessGetBatchEnvironments: the parse phase is flagged before
                ' the search phase ends, and the reply status is not checked.
                _IsProcessing = True
                _IsSearching = False
                Try
                Dim aRecords As String() = _SCB.Records
                If (aRecords(LBound(aRecords)) Is Nothing) Then
                    _IsProcessing = False
                    Exit Sub
                End If

                Dim aString() As String = modGlobal.SplitRecords(aRecords, BatchMetaData.SIZE, False)
                ' The array is sized to the split record count; each entry is filled in order by
                ' BatchMetaData.Parse.
                ReDim _GetOpenBatchesResult(aString.Length - 1)
                Dim X As Integer = 0
                For Each sRecord As String In (aString)
                    _GetOpenBatchesResult(X) = BatchMetaData.Parse(sRecord)
                    X += 1
                Next sRecord
                Finally
                _IsProcessing = False
                End Try
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Sends command "10" with option "02" and returns a result built from the reply text. It
    ''' returns Nothing when the status is neither "03" nor "04".
    ''' </summary>
    Protected Friend Shared Function CheckDuplicateInvoice(ByRef SearchSocket As TELTANORSocketProxy, ByVal Spec As CheckDuplicateInvoiceRequestParms) As CheckDuplicateInvoiceResult
        Dim sBuffer As String = Spec.ToString
        Dim SI As ServerTaskInfo
        Dim SC As ServerCommandInfo

        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()

        _SCB.SuppressStatus = True
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCheckDuplicateInvoice
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCheckDuplicateInvoice
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True

        _checkDuplicateInvoiceResult = Nothing

        SI = New ServerTaskInfo("GLD", "AP", "GENERAL")
        SC = New ServerCommandInfo(SI, "10", "02", STR_00, "N", sBuffer)

        SearchSocket.SendCommand(SI, SC)

        Do While _IsProcessing = True
            Application.DoEvents()
        Loop

        Return _checkDuplicateInvoiceResult
    End Function


    Private Shared Sub ProcessCheckDuplicateInvoice(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        'GLD.AP.GENERAL.10.02
        Const stTRANS As String = "GLD.AP.GENERAL.10.02"

        If (MH.strTask_App.Trim + "." + MH.strTask_Module.Trim + "." + MH.strTask_Task.Trim + "." + MH.strCmd + "." + MH.strOption = stTRANS) Then
            If (MH.strCmd = "10" And MH.strOption = "02") Then
                Try
                    RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCheckDuplicateInvoice
                    RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

                    Select Case MH.strStatus
                        Case "03"
                            ' Both statuses keep the full strInfo text and differ only in the
                            ' Boolean: False for "03", True for "04".
                            _checkDuplicateInvoiceResult = New CheckDuplicateInvoiceResult(strInfo, False)
                        Case "04"
                            _checkDuplicateInvoiceResult = New CheckDuplicateInvoiceResult(strInfo, True)
                        Case Else
                    End Select
                Catch ex As System.Exception
                Finally
                    ' The flag is cleared for every matching reply, including other statuses and
                    ' exceptions, which leave the result as Nothing.
                    _IsProcessing = False
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other lookups, this one addresses module "GLD" instead of "AP" and sends command
    ''' "50" with option "21". It returns _GetVendorRecordResult once both _IsSearching and
    ''' _IsProcessing are False.
    ''' </summary>
    Friend Shared Function GetVendorRecord(ByRef SearchSocket As TELTANORSocketProxy, ByVal Spec As GetVendorRecordParms) As VendorRecord
        Dim sBuffer As String = Spec.ToString
        Dim SI As ServerTaskInfo
        Dim SC As ServerCommandInfo

        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()

        _SCB.SuppressStatus = True
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetVendorRecord
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetVendorRecord
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsSearching = True

        _GetVendorRecordResult = Nothing

        SI = New ServerTaskInfo("GLD", "GLD", "GENERAL")
        SC = New ServerCommandInfo(SI, "50", "21", STR_00, "N", sBuffer)

        SearchSocket.SendCommand(SI, SC)

        ' This loop ends only when _IsSearching is cleared, and the second loop then waits for
        ' _IsProcessing, as in the two-phase lookups above.
        Do While _IsSearching = True
            Application.DoEvents()
        Loop

        Do While _IsProcessing = True
            Application.DoEvents()
        Loop

        Return _GetVendorRecordResult
    End Function


End Class
