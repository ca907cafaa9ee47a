' Sends requests to a host server through a shared socket proxy and turns its fixed-width replies
' into calc values, benefit flags, benefit names, copy-schedule status and copy-district results.
' Each Call method resets the shared record buffer _SCB, attaches its own completion and timeout
' handlers, sets a busy flag and sends a command named by app, module, task, command and option.
' It then pumps the Windows message loop until the matching Process handler clears the flag. Each
' handler checks the reply header against the command, detaches itself, splits the cached records
' and fills shared fields such as _CalcValues, _MFStatus, _LastErrorInfo and _LastMessageHeader,
' which the Call method returns or callers read afterwards. Because these fields and flags are
' shared, a second request sent before the first reply arrives overwrites the same state.
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy
Imports TELTANORSystem.TELTANORNetBase.CoreRoutinesForTextFiles
Imports TELTANORSystem.TELTANORNetDatabases

Imports System.Xaml

Imports QSSNETGeneralControls
Imports QSSNETGeneralControls.ControlRoutines

Imports System.Threading.Thread

Imports VelriLia.MySocketCallBack

Partial Public NotInheritable Class GlobalServerCalls

    ''' <summary>
    ''' Returns the parsed calc values for one request, or a one-element array when the reply is not
    ''' status 03. The option code depends on the flags: PercentDeltaCalculation wins and selects
    ''' STR_06 whatever OriginalSalaryScheduleFormat is, otherwise OriginalSalaryScheduleFormat
    ''' selects "08", and with both False it is "03".
    ''' </summary>
    Public Shared Function CallForCalcValues(ByVal cc As CalcCall, ByVal AsDollar As Boolean,
    Optional ByVal PercentDeltaCalculation As Boolean = False, Optional ByVal OriginalSalaryScheduleFormat As Boolean = False) As CalcValue()
        _SCB.Caching = CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        ' Removing before adding keeps exactly one attachment of each handler, so a repeated call
        ' does not process the same reply twice; removing a handler that is not attached does
        ' nothing.
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForCalcValues
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForCalcValues
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        ' The wait loop below spins on this flag, so it must be set before the command is sent or
        ' a fast reply could clear it before the loop starts.
        _IsProcessing = True
        Dim Parms As String = cc.AsString(PercentDeltaCalculation)
        ' Resetting here means a reply with an unexpected status returns an empty one-element
        ' array rather than the results of an earlier call.
        ReDim _CalcValues(0)
    'Call from HRMFMN2 for CalcValues
    Dim CmdOption As String = "03"
    If PercentDeltaCalculation Then
      CmdOption = STR_06
    Else
      If OriginalSalaryScheduleFormat Then
        CmdOption = "08"
      Else
        CmdOption = "03"
      End If
    End If
    Dim STI As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
    Dim SCI As New ServerCommandInfo(STI, "13", CmdOption, "00", "N", Parms)
    ' Stored in a shared field because the reply handler, not this method, uses it when parsing
    ' each record.
    _CalcValuesAsDollar = AsDollar
        _MySocketProxy.SendCommand(STI, SCI)
        ' DoEvents lets socket callbacks run on this thread; the loop exits only once a handler
        ' sets _IsProcessing to False.
        While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While
        Return _CalcValues
    End Function
    Private Shared Sub ProcessCallForCalcValues(ByVal sender As Object, ByRef MH As MessageHeaderNET,
    ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
    ' Joins the trimmed task names with the command and option, giving a key such as
    ' HRE.HRMFMN2.GENERAL.13.03, so that replies for other requests sharing _SCB are ignored.
    Dim RecvCommand As String = Trim(MH.strTask_App) & "." & Trim(MH.strTask_Module) & "." & Trim(MH.strTask_Task) &
     "." & MH.strCmd & "." & MH.strOption
    Select Case RecvCommand
      ' All three option codes that CallForCalcValues can send are accepted here.
      Case "HRE.HRMFMN2.GENERAL.13.03", "HRE.HRMFMN2.GENERAL.13.06", "HRE.HRMFMN2.GENERAL.13.08"
        If MH.strCmd = "13" And (MH.strOption = "03" Or MH.strOption = STR_06 Or MH.strOption = "08") Then
          RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForCalcValues
          RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
          ' The record size comes from the reply header, so the split follows whatever length the
          ' server reports.
          Dim Records() As String = SplitRecords(_SCB.Records, MH.strRec_Size, False)
          _LastErrorInfo = ""
          ' The status is kept in _MFStatus so callers can tell 03 (records), 04 (error text
          ' in _LastErrorInfo) and other statuses apart.
          _MFStatus = MH.strStatus
          Try
            Select Case MH.strStatus
              Case "03"
                ' The array is sized to the record count, so the caller gets one CalcValue per
                ' returned record.
                ReDim _CalcValues(UBound(Records))
                For i As Integer = 0 To UBound(Records)
                  Dim CV As New CalcValue
                  ' Mid keeps only the first GetSize characters of each record, so trailing
                  ' padding beyond the CalcValue layout is dropped before parsing.
                  CV = CV.FromString(Mid(Records(i), 1, CV.GetSize), _CalcValuesAsDollar)
                  _CalcValues(i) = CV
                Next
              Case "04"
                ReDim _CalcValues(0)
                _LastErrorInfo = strInfo
              Case Else
            End Select
            ' The header is saved only after the parse succeeds; on an exception the previous
            ' header remains.
            _LastMessageHeader = MH
          Catch ex As Exception
            ' A parse failure discards partial results and leaves _LastMessageHeader from the
            ' previous reply. It is reported as status 04 with the message in _LastErrorInfo.
            ReDim _CalcValues(0)
            _MFStatus = "04"
            _LastErrorInfo = ex.Message
          End Try
          ' Placed after the Try so the waiting caller is released whether or not parsing failed.
          _IsProcessing = False
        End If
    End Select
  End Sub
    ''' <summary>
    ''' Builds the parameter string by plain concatenation, so the argument widths matter: a
    ''' 3-character district, a 4-character year and the default single-space table code give an
    ''' 8-character string.
    ''' </summary>
    Public Shared Function CallForBenefitFlags(ByVal district3bytes As String, ByVal year4bytes As String, Optional ByVal bentbl As String = " ") As BenefitFlag()
        _SCB.Caching = CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForBenefitFlags
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForBenefitFlags
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True
        Dim Parms As String = district3bytes & year4bytes & bentbl
        ' Pre-sizing to one element means every non-03 path returns a single empty flag rather
        ' than a stale array.
        ReDim _BenefitFlags(0)
    'Call to HRMFMN2 for BenefitFlags
    Dim STI As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
    Dim SCI As New ServerCommandInfo(STI, "12", "17", "01", "N", Parms)
        ' Sets the record count field of the request to 0001.
        SCI.NumberOfRecords = "0001"
        _MySocketProxy.SendCommand(STI, SCI)
        While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While
        Return _BenefitFlags
    End Function
    Private Shared Sub ProcessCallForBenefitFlags(ByVal sender As Object, ByRef MH As MessageHeaderNET,
    ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        ' Only a reply for command 12 option 17 of HRMFMN2 is handled; anything else leaves the
        ' caller waiting.
        Dim RecvCommand As String = "HRE.HRMFMN2.GENERAL.12.17"
        If (MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim &
         "." & MH.strCmd & "." & MH.strOption) = RecvCommand Then
            If MH.strCmd = "12" And MH.strOption = "17" And Trim(MH.strTask_Module) = Trim("HRMFMN2") Then
                RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForBenefitFlags
                RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                Dim RecordsToSplit() As String = _SCB.Records
                ' An empty first slot in the cache means the server sent no records, so the caller
                ' gets a one-element array and is released at once.
                If RecordsToSplit(LBound(RecordsToSplit)) Is Nothing Then
                    ReDim _BenefitFlags(0)
                    _IsProcessing = False
                    Exit Sub
                End If
                ' Here the record length comes from BenefitFlag.GetSize rather than from the reply
                ' header.
                Dim RecLength As Integer = BenefitFlag.GetSize
                Dim Records() As String = SplitRecords(RecordsToSplit, RecLength, True)
                Try
                    Select Case MH.strStatus
                        Case "03"
                            ReDim _BenefitFlags(Records.Length - 1)
                            For i As Integer = 0 To Records.Length - 1
                                Dim BF As New BenefitFlag
                                BF = BF.FromString(Mid(Records(i), 1, RecLength))
                                ' BenefitIndex records each flag's position in the reply, so the
                                ' first record gets 0, the second 1, and so on.
                                BF.BenefitIndex = i
                                _BenefitFlags(i) = BF
                            Next
                        Case "04"
                            ReDim _BenefitFlags(0)
                        Case Else
                    End Select
                    _LastMessageHeader = MH
                Catch ex As Exception
                    ' A parse failure discards any partial flags, and the error itself is not
                    ' kept.
                    ReDim _BenefitFlags(0)
                End Try
                _IsProcessing = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns a single BenefitName built from the first reply record.
    ''' </summary>
    Public Shared Function CallForBenefitNames() As BenefitName
        'This function will return the names for the benefits in use
        _SCB.Caching = CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForBenefitNames
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForBenefitNames
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True
        Dim Parms As String = ""
        ' A fresh empty object is stored before sending, so an empty, error or unparseable reply
        ' returns that empty object instead of names from an earlier call.
        _BenefitNames = New BenefitName
    'Call from HRPHMN for Benefit Names
    Dim STI As New ServerTaskInfo("HRE", "HRPHMN", "GENERAL")
    Dim SCI As New ServerCommandInfo(STI, "11", "06", "00", "N", Parms)
        SCI.NumberOfRecords = "0001"
        _MySocketProxy.SendCommand(STI, SCI)
        While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While
        Return _BenefitNames
    End Function
    Private Shared Sub ProcessCallForBenefitNames(ByVal sender As Object, ByRef MH As MessageHeaderNET,
    ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Dim RecvCommand As String = "HRE.HRPHMN.GENERAL.11.06"
        If (MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim &
         "." & MH.strCmd & "." & MH.strOption) = RecvCommand Then
            If MH.strCmd = "11" And MH.strOption = "06" Then
                RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForBenefitNames
                RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                Dim RecordsToSplit() As String = _SCB.Records
                ' With no cached records the empty object from CallForBenefitNames stays in place.
                If RecordsToSplit(LBound(RecordsToSplit)) Is Nothing Then
                    _IsProcessing = False
                    Exit Sub
                End If
                Dim RecLength As Integer = BenefitName.GetSize
                Dim Records() As String = SplitRecords(RecordsToSplit, RecLength, False)
                Try
                    Select Case MH.strStatus
                        Case "03"
                            Dim i As Integer = 0
                            Dim BN As New BenefitName
                            ' Only the first record is read, and only up to BenefitName.GetSize
                            ' characters; any further records are ignored.
                            BN.SetNames(Mid(Records(i), 1, RecLength))
                            _BenefitNames = BN
                        Case "04"
                        ' Statuses 04 and 05 leave the empty BenefitName in place but still record
                        ' the header below.
                        Case "05"
                    End Select
                    _LastMessageHeader = MH
                Catch ex As Exception
                End Try
                _IsProcessing = False
            End If
        End If
    End Sub
  ''' <summary>
  ''' Returns the status code from the reply, for example 03, 04 or 05; messages for the caller are
  ''' left in _LastWarningInfo or _LastErrorInfo.
  ''' </summary>
  Public Shared Function CallForCopySchedules(ByVal cs As CopyScheduleCall) As String
    _SCB.Caching = CACHING_MODE.CACHE_RECORDS
    _SCB.ResetRecords()
    RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForCopySchedules
    RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
    AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForCopySchedules
    AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
    _IsProcessing = True
    Dim Parms As String = cs.AsString
    'Call from HRMFMN2 for Copy Schedules
    Dim STI As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
    Dim SCI As New ServerCommandInfo(STI, "05", "06", "00", "N", Parms)
    SCI.NumberOfRecords = "0001"
    _MySocketProxy.SendCommand(STI, SCI)
    While _IsProcessing
      System.Windows.Forms.Application.DoEvents()
    End While
    Return _MFStatus
  End Function
  Private Shared Sub ProcessCallForCopySchedules(ByVal sender As Object, ByRef MH As MessageHeaderNET,
  ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
    Dim RecvCommand As String = "HRE.HRMFMN2.GENERAL.05.06"
    If (MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim &
     "." & MH.strCmd & "." & MH.strOption) = RecvCommand Then
      If MH.strCmd = "05" And MH.strOption = "06" Then
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForCopySchedules
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Dim Results() As String = _SCB.Records
        Dim RecLength As Integer = MH.strRec_Size
        Dim Records() As String = SplitRecords(Results, RecLength, False)
        Try
          ' The status is stored before the Select so it is available to the caller even if
          ' building the message text throws.
          _MFStatus = MH.strStatus
          Select Case MH.strStatus
            ' Under status 03 the non-blank records are trimmed and joined one per line as warning
            ' text, with strInfo used when no records came back.
            Case "03"
              _LastWarningInfo = ""
              If Not Records Is Nothing AndAlso Not Records(0) Is Nothing Then
                Dim sb As New Text.StringBuilder
                For i As Integer = 0 To Records.Length - 1
                  ' Blank or missing records are skipped so the joined text has no empty lines.
                  If Not Records(i) Is Nothing AndAlso Not BlankStringValue(Records(i)) Then sb.AppendLine(Records(i).Trim)
                Next
                _LastWarningInfo = sb.ToString
              Else
                _LastWarningInfo = strInfo
              End If
            ' Status 04 builds error text the same way, with strInfo used when there are no
            ' records.
            Case "04"
              _LastErrorInfo = ""
              If Not Records Is Nothing AndAlso Not Records(0) Is Nothing Then
                Dim sb As New Text.StringBuilder
                For i As Integer = 0 To Records.Length - 1
                  If Not Records(i) Is Nothing AndAlso Not BlankStringValue(Records(i)) Then sb.AppendLine(Records(i).Trim)
                Next
                _LastErrorInfo = sb.ToString
              Else
                _LastErrorInfo = strInfo
              End If
            ' Status 05 keeps only the first record, trimmed, as the warning.
            Case "05"
              _LastWarningInfo = ""
              If Not Records(0) Is Nothing Then
                _LastWarningInfo = Records(0).Trim
              End If
            Case Else
          End Select
          _LastMessageHeader = MH
        Catch ex As Exception
        End Try
        ' Released outside the Try, so a failure while building messages still ends the caller's
        ' wait.
        _IsProcessing = False
      End If
    End If
  End Sub
    ''' <summary>
    ''' Returns Nothing without sending when another request is active. Otherwise it sends through
    ''' the given SearchSocket and waits in two phases: first until the reply handler starts, then
    ''' until it finishes.
    ''' </summary>
    Public Shared Function CallForCopyDistrictAuthorizedPosition(ByRef SearchSocket As TELTANORSocketProxy,
    ByVal parms As CopyDistrictAuthorizedPositionParms) As CopyDistrictAuthorizedPositionResult
        If _IsProcessing Or _IsSearching Then Return Nothing
        Dim parmstr As String = parms.AsString
        _SCB.Caching = CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        ' SuppressStatus is set to True and is not reset anywhere in the code shown.
        _SCB.SuppressStatus = True
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForCopyDistrictAuthorizedPosition
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForCopyDistrictAuthorizedPosition
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        ' Only _IsSearching is true during the first wait, and the handler sets _IsProcessing, so
        ' the second loop covers the time the reply is being processed.
        _IsProcessing = False
        _IsSearching = True

        ' A fresh result is created before sending, so a reply with a status other than 03 or 04
        ' returns an empty result.
        _CopyDistrictAuthorizedPositionResult = New CopyDistrictAuthorizedPositionResult
        Dim STI As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim SCI As New ServerCommandInfo(STI, "05", "06", "00", "N", parmstr)
        SearchSocket.SendCommand(STI, SCI)
        While _IsSearching
            System.Windows.Forms.Application.DoEvents()
        End While
        While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While
        Return _CopyDistrictAuthorizedPositionResult
    End Function
    Private Shared Sub ProcessCallForCopyDistrictAuthorizedPosition(ByVal sender As Object, ByRef MH As MessageHeaderNET,
    ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Dim RecvCommand As String = "HRE.HRMFMN2.GENERAL.05.06"
        If (MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim &
        "." & MH.strCmd & "." & MH.strOption) = RecvCommand Then
            If MH.strCmd = "05" Or MH.strOption = "06" Then
                Try
                    ' The flags switch here: _IsSearching ends the first wait loop and
                    ' _IsProcessing holds the second until the Finally block runs.
                    _IsProcessing = True
                    _IsSearching = False
                    RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForCopyDistrictAuthorizedPosition
                    RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                    Dim Records() As String = _SCB.Records
                    Select Case MH.strStatus
                        Case "03"
                            _CopyDistrictAuthorizedPositionResult = New CopyDistrictAuthorizedPositionResult
                            ' Only the first cached record is parsed into the result.
                            _CopyDistrictAuthorizedPositionResult = _CopyDistrictAuthorizedPositionResult.FromString(Records(0))
                        Case "04"
                            ' For status 04 the result is built from the server's message text.
                            _CopyDistrictAuthorizedPositionResult = New CopyDistrictAuthorizedPositionResult(strInfo)
                        Case Else
                    End Select
                    ' Exit Sub inside the Try still runs the Finally block, so _IsProcessing is
                    ' cleared on every path.
                    Exit Sub
                Catch ex As Exception
                    ' A parse failure is returned to the caller as a result carrying the exception
                    ' message.
                    _CopyDistrictAuthorizedPositionResult = New CopyDistrictAuthorizedPositionResult(ex.Message)
                Finally
                    _IsProcessing = False
                End Try
            End If
        End If
    End Sub
  Public Shared Function GetOrgLevelFormats(ByVal FormName As String) As String
    ' Returns immediately once _OrgLevelFormats has any columns, so the tables are prepared and
    ' the request is sent only when that table has no columns.
    If Not (_OrgLevelFormats Is Nothing) AndAlso _OrgLevelFormats.Columns.Count > 0 Then Return ""
    Try
      With _OrgLevelFormats
        ' Resets the formats table to a single Description column; any exception here is swallowed
        ' and the method carries on.
        .Clear()
        .Columns.Add("Description")
      End With
    Catch ex As Exception
    End Try
    Try
      ' Rebuilds _OrgLevels with seven text columns and one row whose columns all hold empty
      ' strings.
      With _OrgLevels
        .Clear()
        .Columns.Add("Value")
        .Columns.Add("Desc1")
        .Columns.Add("Desc2")
        .Columns.Add("Desc3")
        .Columns.Add("Desc4")
        .Columns.Add("Desc5")
        .Columns.Add("OverallDesc")
        Dim Row As DataRow = .NewRow
        Row.Item("Value") = ""
        Row.Item("Desc1") = ""
        Row.Item("Desc2") = ""
        Row.Item("Desc3") = ""
        Row.Item("Desc4") = ""
        Row.Item("Desc5") = ""
        Row.Item("OverallDesc") = ""
        .Rows.Add(Row)
      End With
    Catch ex As Exception
    End Try
    ' Unlike the other calls this one turns caching off and listens on NotifyProcessCommand
    ' instead of NotifyReceiveComplete. Its handlers are attached without being removed first and
    ' are detached after the wait.
    _SCB.Caching = CACHING_MODE.NO_CACHING
    _SCB.ResetRecords()
    AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessGetOrgLevelFormats
    AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
    _IsProcessing = True
    ' The parameters are the user's district number, with the form mode and form name sent in the
    ' two MessParm_2 fields.
    Dim strParms As String = UserDiNo
    'Call from HRMFMN2 for Org Mnemonics
    Dim STI As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
    Dim SCI As New ServerCommandInfo(STI, "11", "04", "00", "N", strParms)
    SCI.MessParm_2_1 = _FormMode
    SCI.MessParm_2_2 = FormName
    _MySocketProxy.SendCommand(STI, SCI)
    ' The loop ends only when _IsProcessing is cleared, and this method itself does not clear it.
    While _IsProcessing
      System.Windows.Forms.Application.DoEvents()
    End While
    RemoveHandler _SCB.NotifyProcessCommand, AddressOf ProcessGetOrgLevelFormats
    RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
    ' An empty string is returned on both exits.
    Return ""
  End Function

End Class
