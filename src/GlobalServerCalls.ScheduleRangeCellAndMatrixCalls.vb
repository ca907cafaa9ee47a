' Turns several server requests into blocking calls. Each public CallFor function clears and
' caches the shared socket callback's records and attaches its own receive handler plus the
' timeout handler. It then sets _IsProcessing, sends a fixed task and command with the request
' text, and pumps Windows messages until the flag drops. The matching ProcessCallFor handler
' checks the reply's message id, detaches itself, cuts the cached records into fixed-width rows
' and fills a shared array, which the caller returns. The flag, result arrays, callback and
' _LastMessageHeader are all shared, so these calls must not overlap.
Option Compare Binary
Option Explicit On
Option Strict On
Imports System.Windows.Forms.Cursor
Imports System.Windows.Interop
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Databases
Partial Public NotInheritable Class GlobalServerCalls
#Region "M_BARG_UNIT"
    ''' <summary>
    ''' Handles the reply to the bargaining-unit request (message id HRE.HRMFMN2.GENERAL.04.01) and
    ''' fills _BargUnits from fixed-column text rows. Rows before the first one starting with "D"
    ''' are skipped. When a reply is processed it clears _IsProcessing, which releases the waiting
    ''' loop of whatever caller sent the request.
    ''' </summary>
    Private Shared Sub ProcessCallForBargUnits(ByVal sender As System.Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As System.String, ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Const MSGID As String = "HRE.HRMFMN2.GENERAL.04.01"
        Dim strRecords() As String
        Dim strNewRecords() As String
        Dim ctr As Integer
        Dim lngStart As Integer

        ' The whole id is rebuilt from the trimmed header fields, so any reply for another task or
        ' command falls through without touching shared state or handlers.
        If (String.Concat(MH.strTask_App.Trim, ".", _
                         MH.strTask_Module.Trim, ".", _
                         MH.strTask_Task.Trim, ".", _
                         MH.strCmd, ".", MH.strOption) = MSGID) = True Then
            ' The command, option and module are checked again separately; a reply that fails this
            ' test leaves both handlers attached.
            If (MH.strCmd = "04") And _
                            (MH.strOption = "01") And _
                            (MH.strTask_Module.Trim = "HRMFMN2") Then
                ' Detaching here means a later reply for any other request can no longer reach
                ' this handler, and a new request can attach it again without firing twice.
                RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForBargUnits
                RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

                ' Records were cached by the callback because the request was sent in
                ' CACHE_RECORDS mode; a Nothing first entry means the server sent no data.
                strRecords = EntryPoint._SCB.Records
                ' On this path _BargUnits is left as it was, unlike the other handlers, which
                ' reset their array to one element.
                If (strRecords(LBound(strRecords)) Is Nothing) = True Then
                    _IsProcessing = False
                    Exit Sub
                End If
                ' The header's record size drives the split; CInt runs outside the Try below, so a
                ' non-numeric size is not caught here.
                strNewRecords = EntryPoint.SplitRecords(strRecords, CInt(MH.strRec_Size), False)
                Try
                    Select Case MH.strStatus
                        Case "03"
                            ' After Exit For, lngStart holds the index of the first "D" row. If no
                            ' row starts with "D", the loop runs out and lngStart ends at UBound +
                            ' 1.
                            For lngStart = 0 To UBound(strNewRecords)
                                If (Left(strNewRecords(lngStart), 1) = "D") Then
                                    Exit For
                                End If
                            Next lngStart
                            ' The array is sized from the first "D" row to the end, so later rows
                            ' are kept even if they do not start with "D". Example: rows H, D, D
                            ' give lngStart 1 and ReDim(2 - 1), which is two units. With no "D"
                            ' row at all this becomes ReDim(-1), an empty array.
                            ReDim _BargUnits(UBound(strNewRecords) - lngStart)
                            ' ctr + lngStart maps each array slot back to its source row.
                            For ctr = 0 To UBound(_BargUnits)
                                Dim newBargUnit As PERPAY.M_BARG_UNIT = Nothing
                                Try
                                    ' The columns are 1-based: column 1 is the "D" flag, then Dist
                                    ' 2–3, Code 4–5, Name 6–35 and NameAbbr 36–43. After those
                                    ' come the date at 44–51, AuditId at 52–55 and AuditTime at
                                    ' 56–63.
                                    newBargUnit.Dist = Mid(strNewRecords(ctr + lngStart), 2, 2)
                                    newBargUnit.Code = Mid(strNewRecords(ctr + lngStart), 4, 2)
                                    newBargUnit.Name = Mid(strNewRecords(ctr + lngStart), 6, 30)
                                    newBargUnit.NameAbbr = Mid(strNewRecords(ctr + lngStart), 36, 8)
                                    newBargUnit.AuditId = Mid(strNewRecords(ctr + lngStart), 52, 4)
                                    ' The date comes before AuditId in the row even though it is
                                    ' assigned after it.
                                    newBargUnit.AuditDate = getDateFromCCYYMMDDString(Mid(strNewRecords(ctr + lngStart), 44, 8))
                                    ' Val gives 0 for a blank or non-numeric slice rather than
                                    ' throwing, so only CInt overflow could fail here.
                                    newBargUnit.AuditTime = CInt(Val(Mid(strNewRecords(ctr + lngStart), 56, 8)))
                                    ' If any field above throws, this slot is never assigned and
                                    ' keeps its default value, while the loop goes on with the
                                    ' next row.
                                    _BargUnits(ctr) = newBargUnit
                                Catch ex As Exception

                                End Try
                            Next ctr
                        ' Status "04" leaves a single default element rather than an empty array,
                        ' so callers see a length of one.
                        Case "04"
                            ReDim _BargUnits(0)
                        Case STR_05
                            'do nothing for now
                    End Select
                    ' The header is saved only when parsing got this far without an exception.
                    _LastMessageHeader = MH
                Catch ex As Exception
                    ' Any exception in the outer block, including a non-numeric status path
                    ' failing, leaves a one-element default array.
                    ReDim _BargUnits(0)
                End Try
                ' Clearing the flag is what ends the caller's DoEvents loop.
                _IsProcessing = False
            End If
        End If
    End Sub

#End Region
#Region "CalendarHeaders"
    ''' <summary>
    ''' Returns the calendar headers for a district and fiscal year by sending command 12/17 to
    ''' module HRPPMN and waiting for ProcessCallForCalendarHeaders to fill _CalendarHeaders.
    ''' </summary>
    Public Shared Function CallForCalendarHeaders(ByVal Di As String, ByVal FY As String) As CalendarHeader()
        Const MSGID As String = "HRE.HRPPMN.GENERAL.12.17"
        ' Records must be cached so the handler can read the whole reply from Records once it
        ' completes.
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        ' The handlers are removed before being added, so repeated calls do not attach them twice.
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForCalendarHeaders
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForCalendarHeaders
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        ' The flag is set before sending, so a fast reply cannot clear it before the wait loop
        ' starts.
        _IsProcessing = True
        ' The request is Di followed by FY and 50 spaces; for example Di "01" and FY "24" give a
        ' 54-character string.
        Dim requestData As String = Di & FY & Space(50)
        ' This pre-sets the result to one default element, which is what the caller gets if the
        ' reply has no records or a status other than "03".
        ReDim _CalendarHeaders(0)
        Dim MyServerTask As TELTANORDataStructures.ServerTaskInfo = Nothing
        Dim MyServerCmd As TELTANORDataStructures.ServerCommandInfo = Nothing
        MyServerTask = New TELTANORDataStructures.ServerTaskInfo("HRE", "HRPPMN", "GENERAL")
        MyServerCmd = New TELTANORDataStructures.ServerCommandInfo(MyServerTask, "12", "17", STR_00, "N", requestData)
        EntryPoint._MySocketProxy.SendCommand(MyServerTask, MyServerCmd)
        ' The loop blocks this method but keeps the UI message pump running, so socket events and
        ' other UI events can still be processed while it waits.
        Do While _IsProcessing = True
            System.Windows.Forms.Application.DoEvents()
        Loop
        Return _CalendarHeaders
    End Function
    ''' <summary>
    ''' Parses the 12/17 reply into CalendarHeader objects, one for each fixed-width row, using the
    ''' same matching and detach steps as the other handlers.
    ''' </summary>
    Private Shared Sub ProcessCallForCalendarHeaders(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Const MSGID As String = "HRE.HRPPMN.GENERAL.12.17"
        Dim strRecs() As String
        Dim strNewRecs() As String
        Dim ctr As Integer

        If (String.Concat(MH.strTask_App.Trim, ".", _
                        MH.strTask_Module.Trim, ".", _
                        MH.strTask_Task.Trim, ".", _
                        MH.strCmd, ".", MH.strOption) = MSGID) = True Then
            If (MH.strCmd = "12") And _
                            (MH.strOption = "17") And _
                            (MH.strTask_Module.Trim = "HRPPMN") Then
                RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForCalendarHeaders
                RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                strRecs = EntryPoint._SCB.Records
                If (strRecs(LBound(strRecs)) Is Nothing) = True Then
                    _IsProcessing = False
                    Exit Sub
                End If
                ' Unlike the bargaining-unit handler, every row is parsed; there is no leading-row
                ' skip.
                strNewRecs = EntryPoint.SplitRecords(strRecs, CInt(MH.strRec_Size), False)
                Try
                    Select Case MH.strStatus
                        Case "03"
                            ReDim _CalendarHeaders(UBound(strNewRecs))
                            For ctr = 0 To UBound(strNewRecs)
                                Dim newHeader As CalendarHeader = New CalendarHeader()
                                ' The columns are Di 1–2, FY 3–4, Code 5–8, Name 9–38 and rfu
                                ' 39–88.
                                newHeader.Di = Mid(strNewRecs(ctr), 1, 2)
                                newHeader.FY = Mid(strNewRecs(ctr), 3, 2)
                                newHeader.Code = Mid(strNewRecs(ctr), 5, 4)
                                newHeader.Name = Mid(strNewRecs(ctr), 9, 30)
                                newHeader.rfu = Mid(strNewRecs(ctr), 39, 50)
                                _CalendarHeaders(ctr) = newHeader
                            Next ctr
                        Case "04"
                            ReDim _CalendarHeaders(0)
                        Case STR_05
                            'do nothing for now
                    End Select
                    _LastMessageHeader = MH
                Catch ex As Exception
                    ReDim _CalendarHeaders(0)
                End Try
                _IsProcessing = False
            End If
        End If
    End Sub

#End Region
#Region "Range Def"
    ''' <summary>
    ''' Returns range definitions for a schedule via command 12/07 on module HRMFMN2. A SchedNo that
    ''' is not numeric returns at once without contacting the server.
    ''' </summary>
    Public Shared Function CallForRangeDefs(ByVal rc As PCRangeCall) As PERPAY.D_PC_RANGE_DEF()
        ' For example, a SchedNo of "12A" fails IsNumeric and gives a single default element. The
        ' handlers are not touched and _IsProcessing is not set on this path.
        If (IsNumeric(rc.SchedNo) = False) Then
            ReDim _RangeDefs(0)
            Return _RangeDefs
        End If
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForRangeDefs
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForRangeDefs
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True
        ' The request text is whatever PCRangeCall.AsString produces.
        Dim requestData As String = rc.AsString()
        ReDim _RangeDefs(0)
        Dim MyServerTask As TELTANORDataStructures.ServerTaskInfo = Nothing
        Dim MyServerCmd As TELTANORDataStructures.ServerCommandInfo = Nothing
        MyServerTask = New TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        MyServerCmd = New TELTANORDataStructures.ServerCommandInfo(MyServerTask, "12", "07", STR_00, "N", requestData)
        EntryPoint._MySocketProxy.SendCommand(MyServerTask, MyServerCmd)
        Do While _IsProcessing = True
            System.Windows.Forms.Application.DoEvents()
        Loop
        Return _RangeDefs
    End Function
    ''' <summary>
    ''' Fills _RangeDefs from the 12/07 reply. Unlike the bargaining-unit handler, it does not
    ''' recheck the module name after the full id match.
    ''' </summary>
    Private Shared Sub ProcessCallForRangeDefs(ByVal sender As System.Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As System.String, ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Const MSGID As String = "HRE.HRMFMN2.GENERAL.12.07"
        Dim strRecords() As String
        Dim strNewRecords() As String
        Dim ctr As Integer

        If (String.Concat(MH.strTask_App.Trim, ".", _
                        MH.strTask_Module.Trim, ".", _
                        MH.strTask_Task.Trim, ".", _
                        MH.strCmd, ".", MH.strOption) = MSGID) = True Then
            If (MH.strCmd = "12") And _
                            (MH.strOption = "07") Then
                RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForRangeDefs
                RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

                strRecords = EntryPoint._SCB.Records
                ' An empty reply resets _RangeDefs to one default element before releasing the
                ' caller.
                If (strRecords(LBound(strRecords)) Is Nothing) = True Then
                    ReDim _RangeDefs(0)
                    _IsProcessing = False
                    Exit Sub
                End If
                strNewRecords = EntryPoint.SplitRecords(strRecords, CInt(MH.strRec_Size), False)
                Try
                    Select Case MH.strStatus
                        Case "03"
                            ReDim _RangeDefs(UBound(strNewRecords))
                            For ctr = 0 To UBound(strNewRecords)
                                Dim newRangeDef As PERPAY.D_PC_RANGE_DEF = Nothing
                                ' Each row is cut to the struct size for the server's data type
                                ' before FromString decodes it, so padding past that size is
                                ' ignored.
                                newRangeDef = newRangeDef.FromString(Mid(strNewRecords(ctr), 1, (PERPAY.D_PC_RANGE_DEF.GetSize(EntryPoint._MySocketProxy.ServerDataType))), EntryPoint._MySocketProxy.ServerDataType)
                                _RangeDefs(ctr) = newRangeDef
                            Next ctr
                        Case "04"
                            ReDim _RangeDefs(0)
                        Case STR_05
                            'do nothing for now
                    End Select
                    _LastMessageHeader = MH
                Catch ex As Exception
                    ReDim _RangeDefs(0)
                End Try
                _IsProcessing = False
            End If
        End If
    End Sub

#End Region
#Region "Cell Values"
    ''' <summary>
    ''' Returns cell values via command 12/30 and also records how long the server took to answer,
    ''' using _callstart, _callend and _callspan.
    ''' </summary>
    Public Shared Function CallForCellValues(ByVal cc As PCCellCall) As PERPAY.D_PC_CELL_VALUE()
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForCellValues
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForCellValues
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True
        Dim requestData As String = cc.AsString()
        ReDim _CellValues(0)
        Dim MyServerTask As TELTANORDataStructures.ServerTaskInfo = Nothing
        Dim MyServerCmd As TELTANORDataStructures.ServerCommandInfo = Nothing
        MyServerTask = New TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        MyServerCmd = New TELTANORDataStructures.ServerCommandInfo(MyServerTask, "12", "30", STR_00, "N", requestData)
        ' The start time is taken just before sending, so the handler setup is not counted in the
        ' span.
        _callstart = Now()
        EntryPoint._MySocketProxy.SendCommand(MyServerTask, MyServerCmd)
        Do While _IsProcessing = True
            System.Windows.Forms.Application.DoEvents()
        Loop
        Return _CellValues
    End Function
    Private Shared Sub ProcessCallForCellValues(ByVal sender As System.Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As System.String, ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Const MSGID As String = "HRE.HRMFMN2.GENERAL.12.30"
        Dim strRecords() As String
        Dim strNewRecords() As String
        Dim ctr As Integer
        If (String.Concat(MH.strTask_App.Trim, ".", _
                        MH.strTask_Module.Trim, ".", _
                        MH.strTask_Task.Trim, ".", _
                        MH.strCmd, ".", MH.strOption) = MSGID) = True Then
            If (MH.strCmd = "12") And _
                            (MH.strOption = "30") Then
                ' The end time is taken as soon as the reply is matched, before records are split
                ' or parsed.
                _callend = Now()
                ' _callspan is the time from send to matched reply; a reply for any other id
                ' leaves it unchanged.
                _callspan = (_callend - _callstart)
                RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForCellValues
                RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

                strRecords = EntryPoint._SCB.Records
                If (strRecords(LBound(strRecords)) Is Nothing) = True Then
                    ReDim _CellValues(0)
                    _IsProcessing = False
                    Exit Sub
                End If
                strNewRecords = EntryPoint.SplitRecords(strRecords, CInt(MH.strRec_Size), False)
                Try
                    Select Case MH.strStatus
                        Case "03"
                            ' The size is computed once outside the loop, because every row is cut
                            ' to the same width.
                            Dim intSize As Integer = (PERPAY.D_PC_CELL_VALUE.GetSize(EntryPoint._MySocketProxy.ServerDataType))
                            ReDim _CellValues(UBound(strNewRecords))
                            For ctr = 0 To UBound(strNewRecords)
                                Dim newCellValue As PERPAY.D_PC_CELL_VALUE = Nothing
                                newCellValue = newCellValue.FromString(Mid(strNewRecords(ctr), 1, intSize), EntryPoint._MySocketProxy.ServerDataType)
                                _CellValues(ctr) = newCellValue
                            Next ctr
                        Case "04"
                            ReDim _CellValues(0)
                        Case STR_05
                            'do nothing for now
                    End Select
                    _LastMessageHeader = MH

                Catch ex As Exception
                    ReDim _CellValues(0)
                End Try
                _IsProcessing = False
            End If
        End If
    End Sub

#End Region
#Region "PERPAY.D_SCHED_MATRIX"
    ''' <summary>
    ''' Returns schedule matrix rows via command 12/24. This shares _ScheduleMatrices with
    ''' CallForDSchedMatrix, so the two must not run at the same time.
    ''' </summary>
    Public Shared Function CallForSchedMatrix(ByVal smcall As SchedMatrixCall) As PERPAY.D_SCHED_MATRIX()
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForSchedMatrix
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForSchedMatrix
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True
        Dim requestData As String = smcall.AsString()
        ReDim _ScheduleMatrices(0)
        Dim MyServerTask As TELTANORDataStructures.ServerTaskInfo = Nothing
        Dim MyServerCmd As TELTANORDataStructures.ServerCommandInfo = Nothing
        MyServerTask = New TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        MyServerCmd = New TELTANORDataStructures.ServerCommandInfo(MyServerTask, "12", "24", STR_00, "N", requestData)
        EntryPoint._MySocketProxy.SendCommand(MyServerTask, MyServerCmd)
        Do While _IsProcessing = True
            System.Windows.Forms.Application.DoEvents()
        Loop
        Return _ScheduleMatrices
    End Function
    Private Shared Sub ProcessCallForSchedMatrix(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As System.String, ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Const MSGID As String = "HRE.HRMFMN2.GENERAL.12.24"
        Dim strRecords() As String
        Dim strNewRecords() As String
        Dim ctr As Integer
        If (String.Concat(MH.strTask_App.Trim, ".", _
                        MH.strTask_Module.Trim, ".", _
                        MH.strTask_Task.Trim, ".", _
                        MH.strCmd, ".", MH.strOption) = MSGID) = True Then
            If (MH.strCmd = "12") And _
                            (MH.strOption = "24") Then
                RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForSchedMatrix
                RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

                strRecords = EntryPoint._SCB.Records
                If (strRecords(LBound(strRecords)) Is Nothing) = True Then
                    ReDim _ScheduleMatrices(0)
                    _IsProcessing = False
                    Exit Sub
                End If
                ' In this handler the split width comes from the struct size, not from the
                ' header's record size.
                Dim intSize As Integer
                Try
                    Select Case MH.strStatus
                        Case "03"
                            intSize = (PERPAY.D_SCHED_MATRIX.GetSize(EntryPoint._MySocketProxy.ServerDataType))
                            ' The split happens inside the Try and only for status "03", so a
                            ' split failure resets the array instead of escaping the handler.
                            strNewRecords = EntryPoint.SplitRecords(strRecords, intSize, False)
                            ReDim _ScheduleMatrices(UBound(strNewRecords))
                            For ctr = 0 To UBound(strNewRecords)
                                Dim newSchedMatrix As PERPAY.D_SCHED_MATRIX = Nothing
                                newSchedMatrix = newSchedMatrix.FromString(Mid(strNewRecords(ctr), 1, intSize), EntryPoint._MySocketProxy.ServerDataType)
                                _ScheduleMatrices(ctr) = newSchedMatrix
                            Next ctr
                        Case "04"
                            ReDim _ScheduleMatrices(0)
                        Case STR_05
                            'do nothing for now
                    End Select
                    _LastMessageHeader = MH
                Catch ex As Exception
                    ReDim _ScheduleMatrices(0)
                End Try
                _IsProcessing = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow and result type as CallForSchedMatrix, but the request is sent with command STR_05
    ''' and option "02". The reply is handled by ProcessCallForDSchedMatrix.
    ''' </summary>
    Public Shared Function CallForDSchedMatrix(ByVal smcall As SchedMatrixCall) As PERPAY.D_SCHED_MATRIX()
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForDSchedMatrix
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForDSchedMatrix
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True
        Dim requestData As String = smcall.AsString()
        ReDim _ScheduleMatrices(0)
        Dim MyServerTask As TELTANORDataStructures.ServerTaskInfo = Nothing
        Dim MyServerCmd As TELTANORDataStructures.ServerCommandInfo = Nothing
        MyServerTask = New TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        MyServerCmd = New TELTANORDataStructures.ServerCommandInfo(MyServerTask, STR_05, "02", STR_00, "N", requestData)
        EntryPoint._MySocketProxy.SendCommand(MyServerTask, MyServerCmd)
        Do While _IsProcessing = True
            System.Windows.Forms.Application.DoEvents()
        Loop
        Return _ScheduleMatrices
    End Function
    ''' <summary>
    ''' Handles the STR_05/02 reply with the same struct-sized split and parse as
    ''' ProcessCallForSchedMatrix.
    ''' </summary>
    Private Shared Sub ProcessCallForDSchedMatrix(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As System.String, ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Const MSGID As String = "HRE.HRMFMN2.GENERAL.05.02"
        Dim strRecords() As String
        Dim strNewRecords() As String
        Dim ctr As Integer
        If (String.Concat(MH.strTask_App.Trim, ".", _
                        MH.strTask_Module.Trim, ".", _
                        MH.strTask_Task.Trim, ".", _
                        MH.strCmd, ".", MH.strOption) = MSGID) = True Then
            ' The id check above uses the literal "05" while this test compares against STR_05, so
            ' both must hold for the reply to be processed.
            If (MH.strCmd = STR_05) And _
                            (MH.strOption = "02") Then
                RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForDSchedMatrix
                RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                strRecords = EntryPoint._SCB.Records
                If (strRecords(LBound(strRecords)) Is Nothing) = True Then
                    ReDim _ScheduleMatrices(0)
                    _IsProcessing = False
                    Exit Sub
                End If
                Dim intSize As Integer
                Try
                    Select Case MH.strStatus
                        Case "03"
                            intSize = (PERPAY.D_SCHED_MATRIX.GetSize(EntryPoint._MySocketProxy.ServerDataType))
                            strNewRecords = EntryPoint.SplitRecords(strRecords, intSize, False)
                            ReDim _ScheduleMatrices(UBound(strNewRecords))
                            For ctr = 0 To UBound(strNewRecords)
                                Dim newSchedMatrix As PERPAY.D_SCHED_MATRIX = Nothing
                                newSchedMatrix = newSchedMatrix.FromString(Mid(strNewRecords(ctr), 1, intSize), EntryPoint._MySocketProxy.ServerDataType)
                                _ScheduleMatrices(ctr) = newSchedMatrix
                            Next ctr
                        Case "04"
                            ReDim _ScheduleMatrices(0)
                        Case STR_05
                            'do nothing for now
                    End Select
                    _LastMessageHeader = MH
                Catch ex As Exception
                    ReDim _ScheduleMatrices(0)
                End Try
                _IsProcessing = False
            End If
        End If
    End Sub

#End Region


End Class
