' Sends requests to the server through a socket proxy and waits for the replies, which arrive
' through callbacks; it covers position info, placement ranges, range-step validation,
' account-class lookup from a pseudo code, and salary schedule records, and it also keeps a
' most-recently-used list of account classes for a combo box. Each public function sets the shared
' callback object (_SCB, or _GLSCB for the GL lookup) to cache records, hooks its own handler and
' the shared HandleTimeout, raises a busy flag, sends the command, and then pumps the Windows
' message loop until the handler clears the flag. Each handler checks that the reply's header
' matches its request and unhooks itself. It then parses the cached records into a shared result
' field and clears the flags, and the waiting function returns that field. The flags and result
' fields are shared, so only one request can be in flight at a time, and three of the functions
' return Nothing instead of sending when one is pending.
Partial Public NotInheritable Class GlobalServerCalls

#Region " GetOdometer"
    ''' <summary>
    ''' Handles the reply whose app, module, task, command and option, joined with dots, equal
    ''' cltTxnID; replies meant for other requests on the same callback are ignored. On status "03"
    ''' it keeps the first cached record in _OdometerNumber if that record is numeric. Every status
    ''' clears the status text, unhooks this handler and the timeout handler, and clears
    ''' _IsProcessing, so any wait loop on that flag ends.
    ''' </summary>
    Private Shared Sub ProcessGetOdometer(ByVal sender As Object,
                                              ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET,
                                              ByVal strInfo As String,
                                              ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Dim cltTxnID As String = "HRE.HRMFMN2.GENERAL.12.18"
        If (MH.strTask_App.Trim() & "." & MH.strTask_Module.Trim() & "." & MH.strTask_Task.Trim() & "." & MH.strCmd & "." & MH.strOption) = cltTxnID Then
            If MH.strCmd = "12" And MH.strOption = "18" Then
                ' CInt throws if the header field is not numeric text, and this handler has no Try
                ' block.
                Dim int32_rec_size As Integer = CInt(MH.strRec_Size)
                Dim int32_num_recs As Integer = CInt(MH.strNum_Recs)
                Select Case MH.strStatus
                    Case "03"
                        Dim arrRecs() As String = _SCB.Records
                        If arrRecs(0) IsNot Nothing AndAlso IsNumeric(arrRecs(0)) Then
                            ' Mid is 1-based and stops at the end of the string, so with
                            ' strRec_Size "6" the record "004512" stays "004512", and a shorter
                            ' record is kept whole.
                            _OdometerNumber = Mid(arrRecs(0), 1, CInt(MH.strRec_Size))
                        End If
                        _mainForm.DisplayStatus("")
                        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetOdometer
                        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                        _IsProcessing = False
                    Case "04"
                        _mainForm.DisplayStatus("")
                        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetOdometer
                        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                        _IsProcessing = False
                    Case Else
                        _mainForm.DisplayStatus("Unknown error ocurred..")
                        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetOdometer
                        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                        _IsProcessing = False
                End Select
            End If
        End If
    End Sub

#End Region

#Region "PositionInfo"

    ' Populates the current position info for the given employee
    Public Shared Function GetPositionInfo(ByRef SearchSocket As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy, ByVal parms As PositionInfoSearchParms) As PositionInfo
        ' Refuses to start while another request is awaited, because the flags and result fields
        ' are shared by every call here.
        If _IsProcessing Or _IsSearching Then Return Nothing

        Dim parmData As String
        parmData = parms.AsString

        ' Caching records lets the handler read the whole reply from _SCB.Records, and
        ' ResetRecords drops records left over from an earlier reply.
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        _SCB.SuppressStatus = True

        ' Removing before adding keeps exactly one subscription. RemoveHandler of a delegate that
        ' is not attached does nothing, while a second AddHandler would run the handler twice for
        ' one reply.
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetPositionInfo
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetPositionInfo
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        ' _IsSearching means waiting for the reply; the handler swaps it for _IsProcessing while
        ' it parses, and the two loops below wait out both phases.
        _IsProcessing = False
        _IsSearching = True

        ' Resetting the result means a "04" reply returns an empty PositionInfo rather than the
        ' previous call's data; the error text goes only to _GetPositionInfoResultErrorMsg.
        _GetPositionInfoResult = New PositionInfo
        _GetPositionInfoResultErrorMsg = ""
        Dim ServerTaskInfo As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HR01", "HRUTIL", "GENERAL")
        ' Command "12" and option "01" must stay in step with cltTxnID in ProcessGetPositionInfo,
        ' or the reply is never recognised and the wait below does not end.
        Dim CmdInfo As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(ServerTaskInfo, "12", "01", "00", "N", parmData)
        SearchSocket.SendCommand(ServerTaskInfo, CmdInfo)

        ' DoEvents lets socket callbacks and UI messages run on this thread while the call blocks;
        ' the loop ends only when something clears the flag.
        While _IsSearching
            System.Windows.Forms.Application.DoEvents()
        End While
        While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While
        Return _GetPositionInfoResult
    End Function

    Private Shared Sub ProcessGetPositionInfo(ByVal sender As Object, _
                                          ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, _
                                          ByVal strInfo As String, _
                                          ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Dim cltTxnID As String = "HR01.HRUTIL.GENERAL.12.01"
        If (MH.strTask_App.Trim() & "." & MH.strTask_Module.Trim() & "." & MH.strTask_Task.Trim() & "." & MH.strCmd & "." & MH.strOption) = cltTxnID Then
            If MH.strCmd = "12" Or MH.strOption = "01" Then
                Try
                    ' _IsProcessing is raised before _IsSearching is cleared, so the caller never
                    ' sees both flags false while parsing is still under way.
                    _IsProcessing = True
                    _IsSearching = False

                    ' Unhooking at once keeps later replies on the shared _SCB from reaching this
                    ' handler.
                    RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetPositionInfo
                    RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

                    Select Case MH.strStatus
                        Case "03"
                            Dim arrRecs() As String = _SCB.Records
                            _GetPositionInfoResult = New PositionInfo
                            ' The PositionInfo is built from all cached records at once, and the
                            ' new object replaces the empty one.
                            _GetPositionInfoResult = _GetPositionInfoResult.FromStringArray(arrRecs)

                        Case "04"
                            _GetPositionInfoResultErrorMsg = strInfo

                    End Select

                Catch ex As Exception
                Finally
                    ' Exceptions are swallowed, but clearing the flag here means the caller's wait
                    ' loop always ends; after a failure the caller gets whatever result was set
                    ' before the error.
                    _IsProcessing = False
                End Try
            End If
        End If
    End Sub

#End Region

#Region "PlacementRange"

    ' Gets placement ranges based upon parms
    Public Shared Function GetPlacementRanges(ByRef SearchSocket As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy, ByVal parms As PlacementRangeSearchParms) As PlacementRange()
        If _IsProcessing Or _IsSearching Then Return Nothing

        Dim parmData As String
        parmData = parms.AsString

        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        _SCB.SuppressStatus = True
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetPlacementRange
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetPlacementRange
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = False
        _IsSearching = True

        ' A one-element array whose element is Nothing is what the caller gets after a "04" reply
        ' or a parse failure.
        ReDim _GetPlacementRangeResults(0)
        _GetPlacementRangeResult = New PlacementRange
        _GetPlacementRangeResultErrorMsg = ""
        Dim ServerTaskInfo As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRPPMN", "GENERAL")
        ' Command "08" with option "03" must match cltTxnID in ProcessGetPlacementRange; option
        ' "04" on the same task belongs to GetValidateRangeStep.
        Dim CmdInfo As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(ServerTaskInfo, "08", "03", "00", "N", parmData)
        SearchSocket.SendCommand(ServerTaskInfo, CmdInfo)

        While _IsSearching
            System.Windows.Forms.Application.DoEvents()
        End While
        While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While
        Return _GetPlacementRangeResults
    End Function
    Private Shared Sub ProcessGetPlacementRange(ByVal sender As Object, _
                                          ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, _
                                          ByVal strInfo As String, _
                                          ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Dim cltTxnID As String = "HRE.HRPPMN.GENERAL.08.03"
        If (MH.strTask_App.Trim() & "." & MH.strTask_Module.Trim() & "." & MH.strTask_Task.Trim() & "." & MH.strCmd & "." & MH.strOption) = cltTxnID Then
            If MH.strCmd = "08" Or MH.strOption = "03" Then
                Try
                    _IsProcessing = True
                    _IsSearching = False

                    RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetPlacementRange
                    RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                    Dim recSplit() As String

                    Dim arrRecs() As String = _SCB.Records

                    Select Case MH.strStatus
                        Case "03"
                            ' A first record shorter than 50 characters means the records are used
                            ' as they are; otherwise they go through SplitRecords with a length of
                            ' 50. A Nothing first record throws here, which the Catch swallows.
                            If arrRecs(0).Length < 50 Then
                                recSplit = arrRecs
                            Else
                                recSplit = SplitRecords(arrRecs, 50)
                            End If
                            ' The array is sized to the split records, one PlacementRange per
                            ' element: three pieces fill indexes 0 to 2.
                            ReDim _GetPlacementRangeResults(recSplit.Length - 1)
                            For i As Integer = 0 To recSplit.Length - 1
                                _GetPlacementRangeResult = New PlacementRange
                                _GetPlacementRangeResult = _GetPlacementRangeResult.FromString(recSplit(i))
                                _GetPlacementRangeResults(i) = _GetPlacementRangeResult
                            Next
                        Case "04"
                            _GetPlacementRangeResultErrorMsg = strInfo

                    End Select

                Catch ex As Exception
                Finally
                    _IsProcessing = False
                End Try
            End If
        End If
    End Sub
#End Region

#Region "GetValidateRangeStep"

    ' Gets validate range step based upon parms
    Public Shared Function GetValidateRangeStep(ByRef SearchSocket As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy, ByVal parms As ValidateRangeStepSearchParms) As ValidateRangeStep
        If _IsProcessing Or _IsSearching Then Return Nothing

        Dim parmData As String
        parmData = parms.AsString

        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        _SCB.SuppressStatus = True
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetValidateRangeStep
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetValidateRangeStep
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = False
        _IsSearching = True
        ' The result is reset so a "04" reply returns an empty ValidateRangeStep rather than the
        ' previous call's.
        _GetValidateRangeStepResult = New ValidateRangeStep
        _GetValidateRangeStepResultErrorMsg = ""
        Dim ServerTaskInfo As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRPPMN", "GENERAL")
        Dim CmdInfo As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(ServerTaskInfo, "08", "04", "00", "N", parmData)
        SearchSocket.SendCommand(ServerTaskInfo, CmdInfo)

        While _IsSearching
            System.Windows.Forms.Application.DoEvents()
        End While
        While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While
        Return _GetValidateRangeStepResult
    End Function
    Private Shared Sub ProcessGetValidateRangeStep(ByVal sender As Object, _
                                          ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, _
                                          ByVal strInfo As String, _
                                          ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Dim cltTxnID As String = "HRE.HRPPMN.GENERAL.08.04"
        If (MH.strTask_App.Trim() & "." & MH.strTask_Module.Trim() & "." & MH.strTask_Task.Trim() & "." & MH.strCmd & "." & MH.strOption) = cltTxnID Then
            If MH.strCmd = "08" Or MH.strOption = "04" Then
                Try
                    _IsProcessing = True
                    _IsSearching = False

                    RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetValidateRangeStep
                    RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                    Dim arrRecs() As String = _SCB.Records

                    Select Case MH.strStatus
                        Case "03"
                            _GetValidateRangeStepResult = New ValidateRangeStep
                            ' Only the first cached record is parsed; any further records are
                            ' ignored.
                            _GetValidateRangeStepResult = _GetValidateRangeStepResult.FromString(arrRecs(0))
                        Case "04"
                            _GetValidateRangeStepResultErrorMsg = strInfo
                    End Select

                Catch ex As Exception
                Finally
                    _IsProcessing = False
                End Try
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' used to retrieve information for Account Editor Smart Lookup feature
    ''' </summary>
    ''' <param name="GLSearchSocket">GL socket</param>
    ''' <param name="dist">District</param>
    ''' <param name="Fullfy">Fiscal Year: first and second halves (e.g., "20012002")</param>
    ''' <param name="pseudoCode">Pseudocode</param>
    ''' <returns>Account class or empty string</returns>
    Public Shared Function GetResolvedAcctClassFromPseudoCode(ByRef GLSearchSocket As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy, ByVal dist As String, ByVal Fullfy As String, ByVal pseudoCode As String) As String
        ' The request string is the district fixed to 2 characters with "0" fill, then characters
        ' 2 and 3 of the getFullYear result (for example "01" from "2001"), then the pseudo code
        ' fixed to 12 characters with space fill.
        Dim ReqStr As String = TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(dist, 2, "0"c, False) & _
                               modGlobal.getFullYear(Fullfy).Substring(2, 2) & _
                               TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(pseudoCode, 12, " "c, True)

        ' Uses the GL callback object _GLSCB, not _SCB, so its records and handlers are separate
        ' from the HR requests.
        _GLSCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _GLSCB.ResetRecords()
        RemoveHandler _GLSCB.NotifyReceiveComplete, AddressOf ProcessGetResolvedAcctClassFromPseudoCode
        RemoveHandler _GLSCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _GLSCB.NotifyReceiveComplete, AddressOf ProcessGetResolvedAcctClassFromPseudoCode
        AddHandler _GLSCB.NotifyServerTimeout, AddressOf HandleTimeout

        ' Stays Nothing unless a matching reply with status STR_00 and at least 28 characters
        ' arrives, so the caller then gets Nothing.
        _getResolvedAcctClassFromPseudoCodeResult = Nothing

        ' No busy check is made here, and only _IsProcessing is raised, so the wait below watches
        ' just that flag.
        _IsProcessing = True

        Dim ServerTaskInfo As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("GLD", "GLD", "GENERAL")
        Dim ServerCmdInfo As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(ServerTaskInfo, "18", "03", "00", "N", ReqStr)
        GLSearchSocket.SendCommand(ServerTaskInfo, ServerCmdInfo)

        While _IsProcessing
            Application.DoEvents()
        End While

        Return _getResolvedAcctClassFromPseudoCodeResult

    End Function

    Private Shared Sub ProcessGetResolvedAcctClassFromPseudoCode(ByVal sender As Object, _
                                                             ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, _
                                                             ByVal strInfo As String, _
                                                             ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Dim cltTxnID As String = "GLD.GLD.GENERAL.18.03"
        ' The Trim function returns an empty string for Nothing, so missing header fields give a
        ' mismatch rather than an exception.
        If (Trim(MH.strTask_App) & "." & Trim(MH.strTask_Module) & "." & Trim(MH.strTask_Task) & "." & MH.strCmd & "." & MH.strOption) = cltTxnID Then
            Try
                RemoveHandler _GLSCB.NotifyReceiveComplete, AddressOf ProcessGetResolvedAcctClassFromPseudoCode
                RemoveHandler _GLSCB.NotifyServerTimeout, AddressOf HandleTimeout
                If MH.strStatus = STR_00 Then
                    ' The 28-character minimum keeps both Substring calls within range. For a
                    ' 30-character reply, QDBI takes the last 3 characters and other data types
                    ' take the last 6, trimmed.
                    If Not String.IsNullOrEmpty(strInfo) AndAlso strInfo.Length >= 28 Then
                        ' currently server is not handling this request in legacy mode for datatype QDBN
                        If _MySocketProxy.ServerDataType = "QDBI" Then
                            _getResolvedAcctClassFromPseudoCodeResult = Trim(strInfo.Substring(27))
                        Else
                            _getResolvedAcctClassFromPseudoCodeResult = Trim(strInfo.Substring(24))
                        End If
                    End If
                End If
            Catch ex As Exception
            Finally
                _IsProcessing = False
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Puts the formatted account at the top of the combo if neither the raw nor the formatted text
    ''' is already listed, then, unless reloading, adds it to the front of __mruAccounts. A blank
    ''' account is ignored, and any exception is swallowed.
    ''' </summary>
    Friend Sub PopulateAccountClassCombo(ByRef qac As TELTANORSystem.GUI.Controls.TELTANORAccountClass, ByVal acct As String, Optional ByVal reloading As Boolean = False)
        Dim _alreadyInList As Boolean
        If Trim(acct) <> "" Then
            Try
                Dim tmpAc As TELTANORSystem.GUI.Controls.TELTANORAccountClass = qac
                ' Comparing against both the raw and the formatted form keeps an account from
                ' being listed twice when it was typed either way.
                Dim Compacct As String = tmpAc.FormatAcct(acct)
                For i As Integer = 0 To tmpAc.Items.Count - 1
                    Dim test As TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem = TryCast(tmpAc.Items(i), TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem)
                    If test IsNot Nothing Then
                        If test.ListItemObject.ToString = acct OrElse test.ListItemObject.ToString = Compacct Then
                            _alreadyInList = True
                            Exit For
                        End If
                    End If
                Next
                If Not _alreadyInList Then
                    ' AddItem appends at the end. The loop then shifts every item down one place
                    ' and puts the appended item at index 0: [A,B] plus C becomes [A,B,C], then
                    ' [A,A,B], then [C,A,B].
                    tmpAc.AddItem(Compacct)
                    Dim top As TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem = TryCast(tmpAc.Items(tmpAc.Items.Count - 1), TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem)
                    For i As Integer = tmpAc.Items.Count - 1 To 1 Step -1
                        Dim temp As TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem = TryCast(tmpAc.Items(i - 1), TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem)
                        tmpAc.Items(i) = temp
                    Next
                    tmpAc.Items(0) = top
                End If
                ' When reloading, the account already comes from __mruAccounts, so the list is
                ' left unchanged.
                If reloading Then
                    Exit Sub
                End If
                Try
                    ' The first account creates a one-element list.
                    If __mruAccounts Is Nothing Then
                        ReDim __mruAccounts(0 To 0)
                        __mruAccounts(__mruAccounts.Length - 1) = Compacct
                    Else
                        ' An account already in the list is not moved to the front; the Sub exits
                        ' with the order unchanged.
                        For i As Integer = 0 To __mruAccounts.Length - 1
                            If __mruAccounts(i) = Compacct Then Exit Sub
                        Next
                        ' Grows the list by one, shifts every entry up, and puts the new account
                        ' first: ["B","A"] plus "C" gives ["C","B","A"].
                        ReDim Preserve __mruAccounts(0 To __mruAccounts.Length)
                        For i As Integer = __mruAccounts.Length - 1 To 1 Step -1
                            __mruAccounts(i) = __mruAccounts(i - 1)
                        Next
                        __mruAccounts(0) = Compacct
                    End If
                Catch ex As Exception
                End Try
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Replays __mruAccounts from last to first. Each new item goes to the top of the combo, so the
    ''' newest account ends up first and the combo order matches the list, while items already in
    ''' the combo keep their place.
    ''' </summary>
    Friend Sub ReloadAccountClassCombo(ByRef qac As TELTANORSystem.GUI.Controls.TELTANORAccountClass)
        Try
            If __mruAccounts Is Nothing Then Exit Sub
            For i As Integer = __mruAccounts.Length - 1 To 0 Step -1
                Call PopulateAccountClassCombo(qac, __mruAccounts(i), True)
            Next
        Catch ex As Exception
        End Try
    End Sub

    ' Get a single record based on FTY
    Friend Shared Function GetSingleSalaryScheduleRecord(ByRef SearchSocket As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy, ByVal District As String, ByVal Year As String, ByVal SalSched As String, ByVal Mode As modGlobal.PlacementMode) As TELTANORSystem.Databases.PERPAY.D_PC_SCHEDULE
        ' No busy check is made here. The handlers are added once and removed only after the wait,
        ' not inside ProcessSalaryScheduleRecord.
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        _SCB.SuppressStatus = True
        _PCSchedule = Nothing
        Dim pendingQueryData As String = ""
        Try
            ' Builds a 70-character space-filled query. Characters 1-2 hold the zero-padded
            ' district (District "7" gives "07"), 3-4 the year, 5-6 the schedule, 7-8 "00", and
            ' character 51 "E" for Enhanced or "P" otherwise. The Mid statement never changes the
            ' length, so longer values are cut to their field width.
            pendingQueryData = pendingQueryData.PadRight(70)
            Mid(pendingQueryData, 1, 2) = District.PadLeft(2, "0"c)
            Mid(pendingQueryData, 3, 2) = Year
            Mid(pendingQueryData, 5, 2) = SalSched
            Mid(pendingQueryData, 7, 2) = "00"
            If Mode = PlacementMode.Enhanced Then
                Mid(pendingQueryData, 51, 1) = "E"
            Else
                Mid(pendingQueryData, 51, 1) = "P"
            End If
        Catch ex As Exception
        End Try

        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessSalaryScheduleRecord
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        ' Only _IsProcessing is raised, and the handler clears it on every path it takes.
        _IsProcessing = True

        Dim serverTaskInfo As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRPPMN", "GENERAL")
        Dim commandInfo = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(serverTaskInfo, "04", "15", "00", "N", pendingQueryData)
        SearchSocket.SendCommand(serverTaskInfo, commandInfo)

        While _IsProcessing
            Application.DoEvents()
        End While
        ' Each removal has its own Try so that a failure in one does not skip the other.
        Try
            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessSalaryScheduleRecord
        Catch ex As Exception
        End Try
        Try
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception
        End Try
        Return _PCSchedule
    End Function

    Private Shared Sub ProcessSalaryScheduleRecord(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        ' Only the command and option are checked, so any reply on _SCB with command "04" and
        ' option "15" is taken as this request's reply.
        If MH.strCmd = "04" And MH.strOption = "15" Then
            Dim arrRecs() As String = _SCB.Records
            ' An empty first cached record means no schedule: the result is Nothing and the wait
            ' ends.
            If arrRecs(LBound(arrRecs)) Is Nothing Then
                _PCSchedule = Nothing
                _IsProcessing = False
                Exit Sub
            End If
            ' The cached records are split by the record size from the reply header.
            Dim recSplit() As String = modGlobal.SplitRecords(arrRecs, CInt(MH.strRec_Size))
            Try
                Select Case MH.strStatus
                    Case "03"
                        ' The record size depends on the server data type, and each piece is cut
                        ' to that size before parsing. Every iteration overwrites _PCSchedule, so
                        ' with three records the third is returned.
                        Dim dbSize As Integer = TELTANORSystem.Databases.PERPAY.D_PC_SCHEDULE.GetSize(_MySocketProxy.ServerDataType)
                        For i As Integer = 0 To UBound(recSplit)
                            Dim x As New TELTANORSystem.Databases.PERPAY.D_PC_SCHEDULE
                            x = x.FromString(Mid(recSplit(i), 1, dbSize), _MySocketProxy.ServerDataType)
                            _PCSchedule = x
                        Next
                    Case "04"
                        _PCSchedule = Nothing
                    ' Status STR_05 does nothing and leaves the Nothing set by the caller.
                    Case STR_05
                End Select
                ' The header is kept in _LastMessageHeader only when parsing did not throw.
                _LastMessageHeader = MH
            Catch ex As Exception
                ' A parse failure returns Nothing; _IsProcessing is still cleared below.
                _PCSchedule = Nothing
            End Try
            _IsProcessing = False
        End If
    End Sub


End Class
