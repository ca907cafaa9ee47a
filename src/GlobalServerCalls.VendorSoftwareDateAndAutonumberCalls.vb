' Wraps a set of server requests for vendor records, vendor hold messages, software dates,
' odometer and autonumber checks, and budget checks, all sent to the "GLD.GLD.GENERAL" task. Each
' public call resets a socket callback, attaches a matching Process handler and sends a command.
' It then spins on Application.DoEvents until that handler clears _IsProcessing (or _IsSearching).
' Handlers accept only replies whose task, command and option match their own, detach themselves,
' and write the result into a shared field that the caller returns. The calls share _IsProcessing
' and one callback object, so only one request can be in flight on _SCB at a time; software-date
' requests use the separate _GLSCB and _GLSocketProxy.
Option Strict On
Imports TELTANORSystem
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures

Partial Public NotInheritable Class GlobalServerCalls
#Region "Fields"

#End Region 'Fields

#Region "Methods"
    ''' <summary>
    ''' Handles the reply to command 50/21 and turns its first cached record, cut to
    ''' VendorRecord.SIZE, into _GetVendorRecordResult. Replies for any other task, command or
    ''' option return at once and leave the handler attached.
    ''' </summary>
    Private Shared Sub ProcessGetVendorRecord(ByVal sender As Object, ByRef MH As TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, strInfo As String, ServerReqStatus As TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Dim correctTaskID As String = "GLD.GLD.GENERAL.50.21"
        ' The task parts are trimmed but strCmd and strOption are not, so they must match the
        ' two-character codes exactly.
        If MH.strTask_App.Trim() & "." & MH.strTask_Module.Trim() & "." & MH.strTask_Task.Trim() & "." &
              MH.strCmd & "." & MH.strOption = correctTaskID AndAlso MH.strCmd = "50" And MH.strOption = "21" Then

            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetVendorRecord
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            ' _IsProcessing is set before _IsSearching is cleared, so a caller that waits on
            ' _IsSearching and then on _IsProcessing keeps waiting until the parse below finishes.
            _IsProcessing = True : _IsSearching = False
            Dim rcvRecords() As String
            rcvRecords = _SCB.Records
            ' An empty reply leaves _GetVendorRecordResult untouched and ends the wait.
            If rcvRecords(LBound(rcvRecords)) Is Nothing Then
                _IsProcessing = False
                Exit Sub
            End If
            Dim myRecord As String
            myRecord = SplitRecords(rcvRecords, VendorRecord.SIZE, False)(0)
            _GetVendorRecordResult = New VendorRecord(myRecord) : _IsProcessing = False
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Returns the hold text for a vendor. A yes value in MsgFlag yields the trimmed default
    ''' message; a whole number selects an entry of ProgOptionMessages; anything else yields
    ''' Nothing.
    ''' </summary>
    Friend Shared Function GetVendorHoldMessage(V As VendorRecord) As String
        If V Is Nothing Then
            Return Nothing
        End If
        ' The message info is fetched from the server once for the process, using the logged-on
        ' user's values. A failed load is not retried, because the flag is set even when the
        ' result is Nothing.
        If Not _VendorHoldMsgLoaded Then
            _VendorHoldMsgInfo = GetVendorHoldMessageInfo(_MySocketProxy, _
                                                          New VendorHoldMessageInfoRequestBuffer(TELTANORNetBase.TELTANORClass.UserDiNo, _
                                                                                                 TELTANORNetBase.TELTANORClass.UserYear))
            _VendorHoldMsgLoaded = True
        End If
        If _VendorHoldMsgInfo Is Nothing Then
            Return Nothing
        End If
        Dim V_MsgFlag As String
        V_MsgFlag = V.Value.MsgFlag
        If HPYesNoToBoolean(V_MsgFlag) = False Then
            ' IsNumeric accepts values such as "1.5", but TryParse then rejects them, so a flag of
            ' "1.5" returns Nothing. A flag of "3" reads ProgOptionMessages(3).
            If Not IsNumeric(V_MsgFlag) Then
                Return Nothing
            End If
            Dim Value As Integer = 0
            If Not Integer.TryParse(V_MsgFlag, Value) Then
                Return Nothing
            End If
            Dim holdMessage As String = Nothing
            ' An index outside ProgOptionMessages raises an exception, which is swallowed here,
            ' leaving holdMessage as Nothing.
            Try
                holdMessage = _VendorHoldMsgInfo.ProgOptionMessages(Value)
            Catch ex As Exception
            End Try
            Return holdMessage
        Else
            Return Trim(_VendorHoldMsgInfo.DefaultMessage)
        End If
    End Function
    ''' <summary>
    ''' Sends command 52/11 with the request buffer text and blocks until
    ''' ProcessGetVendorHoldMessageInfo clears _IsProcessing.
    ''' </summary>
    Public Shared Function GetVendorHoldMessageInfo(ByRef SearchSocket As TELTANORNetBase.TELTANORSocketProxy, Spec As GlobalServerCalls.VendorHoldMessageInfoRequestBuffer) As VendorHoldMessageInfo
        ' The Static flag survives across calls. After the first call, every later call returns
        ' the first result whatever Spec is passed.
        Static _isRun As Boolean
        If _isRun Then Return _GetVendorHoldMessageInfoResult
        _isRun = True
        _GetVendorHoldMessageInfoResult = Nothing
        Dim SpecString As String
        SpecString = Spec.ToString
        Dim Task As ServerTaskInfo
        ' The handlers are removed before they are added, so repeated calls never stack duplicate
        ' subscriptions on _SCB.
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS : _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetVendorHoldMessageInfo
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetVendorHoldMessageInfo
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True
        Task = New ServerTaskInfo("GLD", "GLD", "GENERAL")
        SearchSocket.SendCommand(Task, New ServerCommandInfo(Task, "52", "11", STR_00, "N", SpecString))
        ' DoEvents pumps the message queue so the receive or timeout handler can run and end this
        ' loop.
        Do While _IsProcessing : Application.DoEvents() : Loop
        Return _GetVendorHoldMessageInfoResult
    End Function
    ''' <summary>
    ''' Status "00" with text parses it into VendorHoldMessageInfo; status "04" gives Nothing. Any
    ''' other status leaves the Nothing set before the send.
    ''' </summary>
    Private Shared Sub ProcessGetVendorHoldMessageInfo(ByVal sender As Object, ByRef MH As TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, strInfo As String, ServerReqStatus As TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Dim correctTaskID As String = "GLD.GLD.GENERAL.52.11"
        If MH.strTask_App.Trim() & "." & MH.strTask_Module.Trim() & "." & MH.strTask_Task.Trim() & "." &
                          MH.strCmd & "." & MH.strOption = correctTaskID AndAlso MH.strCmd = "52" And MH.strOption = "11" Then

            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetVendorHoldMessageInfo
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            Select Case MH.strStatus
                Case STR_00
                    ' A missing payload returns early without writing a result, so the caller gets
                    ' the Nothing set before the send.
                    If strInfo Is Nothing Then
                        _IsProcessing = False
                        Exit Sub
                    End If
                    _GetVendorHoldMessageInfoResult = VendorHoldMessageInfo.Parse(strInfo)
                Case "04"
                    _GetVendorHoldMessageInfoResult = Nothing
            End Select
            _IsProcessing = False
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Sends command 50/04 and returns the shared dictionary keyed by VendorAddressNumber. The same
    ''' dictionary instance is cleared and refilled on every call, so a caller holding an earlier
    ''' result sees it change.
    ''' </summary>
    Friend Shared Function GetVendorAddtlAddressRecords(ByRef SearchSocket As TELTANORNetBase.TELTANORSocketProxy, _
                                                        Spec As GetVendorAddtlAddressRecordParms) _
                                                        As Dictionary(Of String, VendorAddtlAddressRecord)

        Dim SpecString As String
        SpecString = Spec.ToString
        Dim Task As ServerTaskInfo
        ' SuppressStatus is set here and not reset within these methods.
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS : _SCB.ResetRecords() : _SCB.SuppressStatus = True
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetVendorAddtlAddressRecords
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetVendorAddtlAddressRecords
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsSearching = True
        _GetVendorAddtlAddressRecordsResult.Clear()
        Task = New ServerTaskInfo("GLD", "GLD", "GENERAL")
        SearchSocket.SendCommand(Task, New ServerCommandInfo(Task, "50", "04", STR_00, "N", SpecString))
        ' The first loop ends when the handler starts parsing; the second waits for the parse to
        ' finish.
        Do While _IsSearching
            Application.DoEvents()
        Loop
        Do While _IsProcessing
            Application.DoEvents()
        Loop
        Return _GetVendorAddtlAddressRecordsResult
    End Function

    ''' <summary>
    ''' Splits every cached record into VendorAddtlAddressRecord.SIZE chunks and adds each one to
    ''' the result dictionary.
    ''' </summary>
    Private Shared Sub ProcessGetVendorAddtlAddressRecords(ByVal sender As Object, ByRef MH As TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, strInfo As String, ServerReqStatus As TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Dim correctTaskID As String = "GLD.GLD.GENERAL.50.04"
        If MH.strTask_App.Trim() & "." & MH.strTask_Module.Trim() & "." & MH.strTask_Task.Trim() & "." &
              MH.strCmd & "." & MH.strOption = correctTaskID AndAlso MH.strCmd = "50" And MH.strOption = "04" Then

            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetVendorAddtlAddressRecords
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            _IsProcessing = True : _IsSearching = False
            Dim rcvRecords() As String : Dim gotRecord As VendorAddtlAddressRecord
            rcvRecords = _SCB.Records
            If rcvRecords(LBound(rcvRecords)) Is Nothing Then
                _IsProcessing = False
                Exit Sub
            End If
            Dim splitRecs() As String = SplitRecords(rcvRecords, VendorAddtlAddressRecord.SIZE, False)
            For i As Integer = 0 To splitRecs.Length - 1
                gotRecord = VendorAddtlAddressRecord.FromString(splitRecs(i))
                ' Dictionary.Add throws ArgumentException if two records carry the same
                ' VendorAddressNumber; that exception is not caught here.
                _GetVendorAddtlAddressRecordsResult.Add(gotRecord.VendorAddressNumber, gotRecord)
            Next
            _IsProcessing = False
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Fetches the software date for the logon fiscal year once and caches it. GettingLoginDate
    ''' routes the handler's values into the login fields while the request runs, and is cleared
    ''' afterwards.
    ''' </summary>
    Friend Shared Function GetSoftwareDateForLogonFY() As Date
        Static _isRun As Boolean
        If _isRun Then Return _getSoftwareDateForLogonFYResult
        _isRun = True
        GettingLoginDate = True
        _getSoftwareDateForLogonFYResult = GetSoftwareDateGL(TELTANORNetBase.TELTANORClass.UserYear)
        GettingLoginDate = False
        Return _getSoftwareDateForLogonFYResult
    End Function
    Friend Shared Function GetSoftwareDate(ByVal FY As String) As Date
        Return GetSoftwareDateGL(FY)
    End Function
    ''' <summary>
    ''' Accepts any reply with command 36 and option 01, without checking the task names.
    ''' </summary>
    Private Shared Sub ProcessGetSoftwareDate(ByVal sender As Object, ByRef MH As TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, strInfo As String, ServerReqStatus As TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        If MH.strCmd = "36" And MH.strOption = "01" Then
            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetSoftwareDate
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            _IsProcessing = True
            Dim rcvRecords() As String
            Dim SoftwareDate As String
            Dim SoftwareDateFrom As String
            Dim SoftwareDateTo As String
            rcvRecords = _SCB.Records
            Try
                SoftwareDate = Mid(strInfo, 7, 2) & "/" & Mid(strInfo, 9, 2) & "/" & Mid(strInfo, 3, 4)
                SoftwareDateFrom = Mid(strInfo, 15, 2) & "/" & Mid(strInfo, 17, 2) & "/" & Mid(strInfo, 11, 4)
                SoftwareDateTo = Mid(strInfo, 23, 2) & "/" & Mid(strInfo, 25, 2) & "/" & Mid(strInfo, 19, 4)
                _getSoftwareDateResult = CDate(SoftwareDate)
                _getSoftwareDateResultFrom = CDate(SoftwareDateFrom)
                _getSoftwareDateResultTo = CDate(SoftwareDateTo)
            Catch ex As Exception
            End Try
            _IsProcessing = False
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Returns the cached date when FY matches the year stored by the last non-login reply.
    ''' Otherwise it queries record APP-DATES in GLDSYS through the GL socket.
    ''' </summary>
    Friend Shared Function GetSoftwareDateGL(ByVal FY As String) As Date
        If _FY = FY Then
            Return _getSoftwareDateResult
        End If
        Dim Task As ServerTaskInfo
        Dim ci As ServerCommandInfo
        _GLSCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS : _GLSCB.ResetRecords()
        RemoveHandler _GLSCB.NotifyReceiveComplete, AddressOf ProcessGetSoftwareDateGL
        RemoveHandler _GLSCB.NotifyServerTimeout, AddressOf HandleTimeoutGL
        AddHandler _GLSCB.NotifyReceiveComplete, AddressOf ProcessGetSoftwareDateGL
        AddHandler _GLSCB.NotifyServerTimeout, AddressOf HandleTimeoutGL
        _IsProcessing = True
        ' The result is reset to ZERO_DATE and _FY to Nothing before sending. If the reply fails
        ' to parse, the caller gets ZERO_DATE and the next call queries the server again.
        _getSoftwareDateResult = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
        _FY = Nothing
        Task = New ServerTaskInfo("GLD", "GLD", "GENERAL")
        ci = New ServerCommandInfo(Task, "36", "01", STR_00, "N", FY)
        ci.DatabaseName = "GLDSYS" : ci.RecordName = "APP-DATES"
        _GLSocketProxy.SendCommand(Task, ci)
        Dim waitingString As String = " ..."
        _mainForm.DisplayStatus("Waiting for SoftwareDate" & waitingString)
        Dim counter As Integer
        ' Every 500000 loop passes the counter resets and the status line cycles through three,
        ' four, five and six dots, then back to three.
        Do While _IsProcessing
            counter += 1
            If counter Mod 500000 = 0 Then
                counter = 0
                If waitingString = " ..." Then
                    waitingString = " ...."
                ElseIf waitingString = " ...." Then
                    waitingString = " ....."
                ElseIf waitingString = " ....." Then
                    waitingString = " ......"
                Else
                    waitingString = " ..."
                End If
                _mainForm.DisplayStatus("Waiting for SoftwareDate" & waitingString)
            End If
            Application.DoEvents()
        Loop
        _mainForm.DisplayStatus("")
        ' In login mode the handler fills only the login fields, so those are returned instead.
        If GettingLoginDate Then
            Return _getLoginSoftwareDateResult
        Else
            Return _getSoftwareDateResult
        End If
    End Function
    ''' <summary>
    ''' Reads strInfo by 1-based position: characters 1–2 are a year code, 3–10, 11–18 and 19–26 are
    ''' three CCYYMMDD dates. For example, "24" followed by three dates fills d1, d2 and d3 in that
    ''' order.
    ''' </summary>
    Private Shared Sub ProcessGetSoftwareDateGL(ByVal sender As Object, ByRef MH As TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, strInfo As String, ServerReqStatus As TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Dim correctTaskID As String = "GLD.GLD.GENERAL.36.01"
        If MH.strTask_App.Trim() & "." & MH.strTask_Module.Trim() & "." & MH.strTask_Task.Trim() & "." &
          MH.strCmd & "." & MH.strOption = correctTaskID AndAlso MH.strCmd = "36" And MH.strOption = "01" Then

            RemoveHandler _GLSCB.NotifyReceiveComplete, AddressOf ProcessGetSoftwareDateGL
            RemoveHandler _GLSCB.NotifyServerTimeout, AddressOf HandleTimeoutGL
            ' Any parse exception is swallowed. The fields keep their earlier values, and in the
            ' non-login case _FY stays Nothing so no cache hit occurs.
            _IsProcessing = True
            Try
                Dim y As String = Mid(strInfo, 1, 2)
                Dim d1 As Date = getDateFromCCYYMMDDString(Mid(strInfo, 3, 8))
                Dim d2 As Date = getDateFromCCYYMMDDString(Mid(strInfo, 11, 8))
                Dim d3 As Date = getDateFromCCYYMMDDString(Mid(strInfo, 19, 8))
                ' Login replies do not set _FY, so a later GetSoftwareDateGL for the same year
                ' still goes to the server.
                If GettingLoginDate Then
                    _getLoginSoftwareDateResult = d1
                    _getLoginSoftwareDateResultFrom = d2
                    _getLoginSoftwareDateResultTo = d3
                    _LoginFY = y
                Else
                    _getSoftwareDateResult = d1
                    _getSoftwareDateResultFrom = d2
                    _getSoftwareDateResultTo = d3
                    _FY = y
                End If
            Catch ex As Exception
            End Try
            _IsProcessing = False
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Sends command 11/15 and returns a fresh CheckOdometerResult. Its fields keep their defaults
    ''' unless the reply status is "03" or "04".
    ''' </summary>
    Public Shared Function CheckOdometer(ByRef SearchSocket As TELTANORNetBase.TELTANORSocketProxy, Spec As CheckOdometerRequestBuffer) As CheckOdometerResult
        _CheckOdometerResult = New CheckOdometerResult
        Dim SpecString As String
        SpecString = Spec.ToString
        Dim Task As ServerTaskInfo
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS : _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCheckOdometer
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCheckOdometer
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True
        Task = New ServerTaskInfo("GLD", "GLD", "GENERAL")
        SearchSocket.SendCommand(Task, New ServerCommandInfo(Task, "11", "15", STR_00, "Y", SpecString))
        Do While _IsProcessing : Application.DoEvents() : Loop
        Return _CheckOdometerResult
    End Function
    ''' <summary>
    ''' Status "03" marks the odometer as configured; status "04" marks it not configured and keeps
    ''' the trimmed reply text as the error description.
    ''' </summary>
    Private Shared Sub ProcessCheckOdometer(ByVal sender As Object, ByRef MH As TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, strInfo As String, ServerReqStatus As TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Dim correctTaskID As String = "GLD.GLD.GENERAL.11.15"
        If MH.strTask_App.Trim() & "." & MH.strTask_Module.Trim() & "." & MH.strTask_Task.Trim() & "." &
              MH.strCmd & "." & MH.strOption = correctTaskID AndAlso MH.strCmd = "11" And MH.strOption = "15" Then

            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCheckOdometer
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            Select Case MH.strStatus
                Case "03"
                    _CheckOdometerResult.IsOdometerConfigured = True
                Case "04"
                    _CheckOdometerResult.IsOdometerConfigured = False
                    _CheckOdometerResult.ErrDescription = Trim(strInfo)
            End Select
            _IsProcessing = False
        Else
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Sends command 09/04 and returns a fresh result whose IsAutonumberAllowed stays at its
    ''' default if the reply is empty or cannot be parsed.
    ''' </summary>
    Public Shared Function CheckAutonumberAllowed(ByRef SearchSocket As TELTANORNetBase.TELTANORSocketProxy, Spec As CheckAutonumberAllowedRequestBuffer) As CheckAutonumberAllowedResult

        _CheckAutonumberAllowedResult = New CheckAutonumberAllowedResult
        Dim SpecString As String
        SpecString = Spec.ToString
        Dim Task As ServerTaskInfo
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS : _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCheckAutonumberAllowed
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCheckAutonumberAllowed
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True
        Task = New ServerTaskInfo("GLD", "GLD", "GENERAL")
        SearchSocket.SendCommand(Task, New ServerCommandInfo(Task, "09", "04", STR_00, "Y", SpecString))
        Do While _IsProcessing : Application.DoEvents() : Loop
        Return _CheckAutonumberAllowedResult
    End Function
    Private Shared Sub ProcessCheckAutonumberAllowed(ByVal sender As Object, ByRef MH As TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, strInfo As String, ServerReqStatus As TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Dim correctTaskID As String = "GLD.GLD.GENERAL.09.04"
        If MH.strTask_App.Trim() & "." & MH.strTask_Module.Trim() & "." & MH.strTask_Task.Trim() & "." &
          MH.strCmd & "." & MH.strOption = correctTaskID AndAlso MH.strCmd = "09" And MH.strOption = "04" Then

            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCheckAutonumberAllowed
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            Dim rcvRecords() As String
            rcvRecords = _SCB.Records
            If rcvRecords(LBound(rcvRecords)) Is Nothing Then
                _IsProcessing = False
                Exit Sub
            End If
            Try
                ' The first cached record is read as a PROGRAM_OPTION using the main socket's data
                ' type.
                Dim PO As New TELTANORSystem.Databases.GLDSYS.PROGRAM_OPTION(CType(Nothing, String))
                PO = PO.FromString(rcvRecords(0), _MySocketProxy.ServerDataType)
                Dim data As String
                data = PO.Data
                ' Substring(1, 1) is the second character of Data, because the index is
                ' zero-based. Data shorter than two characters throws, and the catch below leaves
                ' the default in place.
                _CheckAutonumberAllowedResult.IsAutonumberAllowed = HPYesNoToBoolean(data.Substring(1, 1))
            Catch ex As Exception
            End Try
            _IsProcessing = False
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes two server round trips in sequence. Autonumbering is asked about only when the
    ''' odometer check reports it is configured for this district, year and type; otherwise it
    ''' returns False without the second request.
    ''' </summary>
    Public Shared Function IsAutonumberOn(dist As String, year As String, ipOMType As String, ipProgName As String) As Boolean
        Dim CheckOdometerSpec As New CheckOdometerRequestBuffer(dist, year, ipOMType)
        If Not CheckOdometer(_MySocketProxy, CheckOdometerSpec).IsOdometerConfigured Then
            Return False
        Else
            Dim CheckAutonumberAllowedSpec As New CheckAutonumberAllowedRequestBuffer(dist, ipProgName)
            Return CheckAutonumberAllowed(_MySocketProxy, CheckAutonumberAllowedSpec).IsAutonumberAllowed
        End If
    End Function

    ''' <summary>
    ''' Sends command 32/03 with status "03" and returns whatever ProcessPerformBudgetCheck stores
    ''' in _PerformBudgetCheckResult. The result is Nothing if that handler stores nothing.
    ''' </summary>
    Public Shared Function PerformBudgetCheck(ByRef SearchSocket As TELTANORNetBase.TELTANORSocketProxy, Spec As BudgetCheckRequestBuffer, Optional lineNumber As Integer = 0) As BudgetCheckResultInfo
        _PerformBudgetCheckResult = Nothing
        Dim SpecString As String
        SpecString = Spec.ToString
        Dim Task As ServerTaskInfo
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS : _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessPerformBudgetCheck
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessPerformBudgetCheck
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True
        Task = New ServerTaskInfo("GLD", "GLD", "GENERAL")
        Dim ci As New ServerCommandInfo(Task, "32", "03", "03", "Y", SpecString)
        ' The line number is padded to at least two digits: 7 becomes "07", and 123 stays "123"
        ' because PadLeft never truncates.
        ci.MessParm_4_2 = lineNumber.ToString.PadLeft(2, "0"c)
        SearchSocket.SendCommand(Task, ci)
        Do While _IsProcessing : Application.DoEvents() : Loop
        Return _PerformBudgetCheckResult
    End Function

#End Region 'Methods

End Class
