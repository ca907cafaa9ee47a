Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports TELTANORSystem
Imports TELTANORSystem.Databases
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures
Imports System.Xml.Serialization

Partial Public NotInheritable Class GlobalServerCalls

#Region "    Job Allocation"

    ''' <summary>
    ''' Handles the reply to command 12 option 12 and fills modGlobal._JobAllocations.
    ''' </summary>
    Private Shared Sub ProcessJobAllocationRecords(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Dim MsgHeader As String
        Dim strRecords() As String
        Dim records() As String
        Dim intX As Integer
        Dim JobAllocationsLength As Integer


        'Establish the message header set for this method
        MsgHeader = "HRE.HRMFMN2.GENERAL.12.12"

        ' The reply event is shared by every request, so this handler acts only when the joined
        ' header equals MsgHeader. On any other reply it returns with its handlers still attached
        ' and _IsProcessing unchanged. strCmd and strOption are not trimmed, so they must arrive
        ' as exactly two characters each.
        If (MH.strTask_App.Trim & "." & _
            MH.strTask_Module.Trim & "." & _
            MH.strTask_Task.Trim & "." & _
            MH.strCmd & "." & _
                MH.strOption = MsgHeader) Then


            'Make sure this is the correct option type or error
            If MH.strCmd = "12" And _
                MH.strOption = "12" Then

                ' Detaching both handlers before parsing means a later reply or timeout no longer
                ' reaches this code for this request.
                RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessJobAllocationRecords
                RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

                strRecords = EntryPoint._SCB.Records

                ' An empty cache ends the request before the status is read, so the result is the
                ' same for every status. ReDim (0) yields a one-element array holding the default
                ' value, not an empty array, so callers see a length of 1 here.
                If strRecords(LBound(strRecords)) Is Nothing Then
                    ReDim modGlobal._JobAllocations(0)
                    _IsProcessing = False
                    Exit Sub
                End If

                ' The record size comes from the reply header, not from the structure; each split
                ' piece is cut to the structure's size below.
                records = EntryPoint.SplitRecords(strRecords, CType(MH.strRec_Size, Integer), False)

                Try
                    Select Case MH.strStatus
                        Case "03" 'Success!!!

                            'get the size of the record (minus the command and option)
                            JobAllocationsLength = TELTANORSystem.Databases.PERPAY.D_PC_POS_REQ.GetSize(EntryPoint._MySocketProxy.ServerDataType)

                            ReDim modGlobal._JobAllocations(UBound(records))

                            'Process the records
                            For intX = 0 To UBound(records)
                                Dim _ja As PERPAY.D_PC_POS_REQ = Nothing
                                ' Mid keeps only the first JobAllocationsLength characters, and a
                                ' shorter record is passed whole. For example, a 120-character
                                ' record with a size of 100 loses its last 20 characters.
                                _ja = _ja.FromString(Mid(records(intX), 1, JobAllocationsLength), EntryPoint._MySocketProxy.ServerDataType)
                                modGlobal._JobAllocations(intX) = _ja
                            Next intX
                        Case "04" 'No records found.

                            'redim the array to zero for an error and empty recordset
                            ReDim modGlobal._JobAllocations(0)
                        ' Status "05" and any unlisted status leave the array as it was before
                        ' this reply.
                        Case "05" 'Cancelled by user or server.

                        Case Else
                    End Select

                    ' Reached only when the Select finishes without an exception.
                    _LastMessageHeader = MH

                Catch ex As Exception
                    'redimension the array to zero for an error and empty recordset
                    ReDim modGlobal._JobAllocations(0)
                End Try
                ' Releases the wait loop in the calling Get function. It runs after the Catch, so
                ' a parse error still unblocks the caller.
                _IsProcessing = False
            End If
        End If
    End Sub

#End Region

#Region "   Job Category"
    ''' <summary>
    ''' Gets the records of the Job Category for a selected district (and optional Job Category)
    ''' </summary>
    Friend Shared Function GetJobCategoryRecords(ByRef SearchSocket As TELTANORSocketProxy, ByVal District As String, Optional ByVal JobCategory As String = "") As PERPAY.M_JOB_CAT()
        ' Blocks until the reply is handled. The cache is reset first so that Records holds only
        ' the records of this reply.
        Dim TaskInfoString As String
        Dim CmdInfoString As String
        Dim TaskInfo As ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo
        Dim CmdInfo As ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo

        'Set the Caching Mode
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS

        'Reset the cache
        EntryPoint._SCB.ResetRecords()

        'Suppress Status Codes
        EntryPoint._SCB.SuppressStatus = True

        'Prepare the return array to 0 elements
        ReDim modGlobal._JobCategories(0)

        'Set the task information
        'District (2, No Decimals), Job Category (4, No Decimals)
        CmdInfoString = ""  'Make sure the command info var is empty
        ' Builds an 8-character key: columns 1-2 district, 3-6 job category, 7-8 blank. The Mid
        ' statement writes at most the stated length and never grows the string, so district "5"
        ' becomes "05", "123" is cut to "12", and category "7" fills "7   ". An exception leaves
        ' the key with whatever was written before it.
        Try
            CmdInfoString = CmdInfoString.PadRight(8)
            Mid(CmdInfoString, 1, 2) = District.PadLeft(2, "0")

            ' A blank category leaves columns 3-6 as spaces.
            If Not JobCategory.Trim = "" Then
                Mid(CmdInfoString, 3, 4) = JobCategory
            End If
        Catch ex As Exception
        End Try

        'Save the job category district
        modGlobal._JobCatDist = District.PadLeft(2, "0")

        'Remove Handlers
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessJobCategoryRecord
        ' Removing first means repeated calls never attach a second copy, which would run the
        ' handler twice per reply. Removing a handler that is not attached does nothing.
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        'Add Handlers
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessJobCategoryRecord
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        'Send the command
        _IsProcessing = True

        TaskInfo = New ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' Command "12" and option "13" must match MsgHeader in ProcessJobCategoryRecord, or that
        ' handler ignores the reply.
        CmdInfo = New ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(TaskInfo, "12", "13", "00", "N", CmdInfoString)

        ' _IsProcessing is set True before sending, so a reply that is handled at once cannot have
        ' its False overwritten.
        SearchSocket.SendCommand(TaskInfo, CmdInfo)

        ' Loops until a handler sets _IsProcessing to False. DoEvents keeps the form pumping
        ' messages meanwhile, so other UI events can run inside this call.
        While _IsProcessing
            Application.DoEvents()
        End While

        ' Returns the shared field itself. The next call's ReDim assigns a new array, so arrays
        ' already returned are not changed by it.
        Return modGlobal._JobCategories

    End Function

    ''' <summary>
    ''' Same flow as ProcessJobAllocationRecords, for header 12.13 into _JobCategories.
    ''' </summary>
    Private Shared Sub ProcessJobCategoryRecord(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Dim MsgHeader As String
        Dim strRecords() As String
        Dim records() As String
        Dim intX As Integer
        Dim JobCategoriesLength As Integer
        'Establish the message header set for this method
        MsgHeader = "HRE.HRMFMN2.GENERAL.12.13"

        If (MH.strTask_App.Trim & "." & _
            MH.strTask_Module.Trim & "." & _
            MH.strTask_Task.Trim & "." & _
            MH.strCmd & "." & _
                MH.strOption = MsgHeader) Then


            'Make sure this is the correct option type or error
            If MH.strCmd = "12" And _
                MH.strOption = "13" Then

                'Remove the handler for receivingrecords
                RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessJobCategoryRecord
                RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

                strRecords = EntryPoint._SCB.Records

                If strRecords(LBound(strRecords)) Is Nothing Then
                    ReDim modGlobal._JobCategories(0)
                    _IsProcessing = False
                    Exit Sub
                End If

                records = EntryPoint.SplitRecords(strRecords, CType(MH.strRec_Size, Integer), False)

                Try

                    Select Case MH.strStatus
                        Case "03" 'Success!!!

                            'get the size of the record (minus the command and option)
                            JobCategoriesLength = TELTANORSystem.Databases.PERPAY.M_JOB_CAT.GetSize(EntryPoint._MySocketProxy.ServerDataType)

                            ReDim modGlobal._JobCategories(UBound(records))

                            'Process the records
                            For intX = 0 To UBound(records)
                                Dim _jc As PERPAY.M_JOB_CAT = Nothing
                                _jc = _jc.FromString(Mid(records(intX), 1, JobCategoriesLength), EntryPoint._MySocketProxy.ServerDataType)
                                modGlobal._JobCategories(intX) = _jc
                            Next intX
                        Case "04" 'No records found.

                            'redim the array to zero for an error and empty recordset
                            ReDim modGlobal._JobCategories(0)
                        Case "05" 'Cancelled by user or server.

                        Case Else
                    End Select

                    _LastMessageHeader = MH

                Catch ex As Exception
                    'redimension the array to zero for an error and empty recordset
                    ReDim modGlobal._JobCategories(0)
                End Try
                _IsProcessing = False
            End If
        End If
    End Sub

#End Region

#Region "    Location"

    ''' <summary>
    ''' Wrapper function for getting the location records for a district. Typically 
    ''' used for display and selection of a location for a selected district.
    ''' </summary>
    ''' <param name="SearchSocket">Socket used for querying the server.</param>
    ''' <param name="District">District for which the locations should be returned.</param>
    Friend Shared Function GetLocationRecords(ByRef SearchSocket As TELTANORSocketProxy, ByVal District As String, Optional ByVal Location As String = "") As PERPAY.LOCATION()

        Dim TaskInfoString As String
        Dim CmdInfoString As String
        Dim TaskInfo As ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo
        Dim CmdInfo As ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo

        'Set the Caching Mode
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS

        'Reset the cache
        EntryPoint._SCB.ResetRecords()

        'Suppress Status Codes
        EntryPoint._SCB.SuppressStatus = True

        'Prepare the return array to 0 elements
        ReDim modGlobal._Locations(0)

        'Set the task information
        'District (2, No Decimals), Location (4, No Decimals)
        CmdInfoString = ""  'Make sure the command info var is empty
        ' Same 8-character layout as the job category key, with the location in columns 3-6.
        Try
            CmdInfoString = CmdInfoString.PadRight(8)
            Mid(CmdInfoString, 1, 2) = District.PadLeft(2, "0")

            If Not Location.Trim = "" Then
                Mid(CmdInfoString, 3, 4) = Location
            End If
        Catch ex As Exception

        End Try

        'Save the location district
        modGlobal._LocationDist = District.PadLeft(2, "0")

        'Remove Handlers
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessLocationRecord
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        'Add Handlers
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessLocationRecord
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        'Send the command
        _IsProcessing = True

        TaskInfo = New ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' Option "14" must match MsgHeader in ProcessLocationRecord.
        CmdInfo = New ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(TaskInfo, "12", "14", "00", "N", CmdInfoString)

        SearchSocket.SendCommand(TaskInfo, CmdInfo)

        While _IsProcessing
            Application.DoEvents()
        End While

        Return modGlobal._Locations

    End Function

    ''' <summary>
    ''' Same flow for header 12.14 into _Locations.
    ''' </summary>
    Private Shared Sub ProcessLocationRecord(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Dim MsgHeader As String
        Dim strRecords() As String
        Dim records() As String
        Dim intX As Integer
        Dim LocationRecordLength As Integer

        'Establish the message header set for this method
        MsgHeader = "HRE.HRMFMN2.GENERAL.12.14"

        If (MH.strTask_App.Trim & "." & _
            MH.strTask_Module.Trim & "." & _
            MH.strTask_Task.Trim & "." & _
            MH.strCmd & "." & _
                MH.strOption = MsgHeader) Then


            'Make sure this is the correct option type or error
            If MH.strCmd = "12" And _
                MH.strOption = "14" Then

                'Remove the handler for receivingrecords
                RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessLocationRecord
                RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

                strRecords = EntryPoint._SCB.Records

                If strRecords(LBound(strRecords)) Is Nothing Then
                    ReDim modGlobal._Locations(0)
                    _IsProcessing = False
                    Exit Sub
                End If

                records = EntryPoint.SplitRecords(strRecords, CType(MH.strRec_Size, Integer), False)

                Try

                    Select Case MH.strStatus
                        Case "03" 'Success!!!

                            'get the size of the record (minus the command and option)
                            LocationRecordLength = PERPAY.LOCATION.GetSize(EntryPoint._MySocketProxy.ServerDataType)

                            ReDim modGlobal._Locations(UBound(records))

                            'Process the records
                            For intX = 0 To UBound(records)
                                Dim _loc As PERPAY.LOCATION = Nothing
                                _loc = _loc.FromString(Mid(records(intX), 1, LocationRecordLength), EntryPoint._MySocketProxy.ServerDataType)
                                modGlobal._Locations(intX) = _loc
                            Next intX
                        Case "04" 'No records found.

                            'redim the array to zero for an error and empty recordset
                            ReDim modGlobal._Locations(0)
                        Case "05" 'Cancelled by user or server.

                        Case Else
                    End Select

                    _LastMessageHeader = MH

                Catch ex As Exception
                    'redimension the array to zero for an error and empty recordset
                    ReDim modGlobal._Locations(0)
                End Try
                _IsProcessing = False
            End If
        End If
    End Sub


    ''' <summary>
    ''' Gets the work calendar records for a district and year.
    ''' </summary>
    ''' <param name="SearchSocket">Socket used for querying the server.</param>
    ''' <param name="District">District for which the work calendar should be returned.</param>
    ''' <param name="Year">Year for which the work calendar should be returned.</param>
    Friend Shared Function GetWorkCalendarRecords(ByRef SearchSocket As TELTANORSocketProxy, ByVal District As String, ByVal Year As String) As PERPAY.D_CALENDAR()

        Dim TaskInfoString As String
        Dim CmdInfoString As String
        Dim TaskInfo As ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo
        Dim CmdInfo As ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo

        'Set the Caching Mode
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS

        'Reset the cache
        EntryPoint._SCB.ResetRecords()

        'Suppress Status Codes
        EntryPoint._SCB.SuppressStatus = True

        'Prepare the return array to 0 elements
        ReDim modGlobal._WorkCalendar(0)

        'Set the task information
        'District (3, No Decimals), Year (4, No Decimals)
        CmdInfoString = ""  'Make sure the command info var is empty
        ' Builds an 11-character key: columns 1-3 district zero-padded, 4-7 year, 8-11 blank.
        ' District "7" becomes "007". Year is written as given, so a shorter year leaves trailing
        ' spaces and a longer one is cut to 4 characters.
        Try
            CmdInfoString = CmdInfoString.PadRight(11)
            Mid(CmdInfoString, 1, 3) = District.PadLeft(3, "0")
            Mid(CmdInfoString, 4, 4) = Year
        Catch ex As Exception
        End Try

        'Save the Work Calendar district and year
        modGlobal._WorkCalDist = District
        ' Both values are stored as passed; the district is not zero-padded as it is in the key,
        ' unlike _JobCatDist and _LocationDist.
        modGlobal._WorkCalYear = Year

        'Remove Handlers
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessWorkCalendarRecord
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        'Add Handlers
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessWorkCalendarRecord
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        'Send the command
        _IsProcessing = True

        TaskInfo = New ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' Option "19" must match MsgHeader in ProcessWorkCalendarRecord.
        CmdInfo = New ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(TaskInfo, "12", "19", "00", "N", CmdInfoString)

        SearchSocket.SendCommand(TaskInfo, CmdInfo)


        While _IsProcessing
            Application.DoEvents()
        End While

        Return modGlobal._WorkCalendar

    End Function

    ''' <summary>
    ''' Same flow for header 12.19 into _WorkCalendar.
    ''' </summary>
    Private Shared Sub ProcessWorkCalendarRecord(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Dim MsgHeader As String
        Dim strRecords() As String
        Dim records() As String
        Dim intX As Integer
        Dim WorkCalendarLength As Integer
        'Establish the message header set for this method
        MsgHeader = "HRE.HRMFMN2.GENERAL.12.19"

        If (MH.strTask_App.Trim & "." & _
            MH.strTask_Module.Trim & "." & _
            MH.strTask_Task.Trim & "." & _
            MH.strCmd & "." & _
                MH.strOption = MsgHeader) Then


            'Make sure this is the correct option type or error
            If MH.strCmd = "12" And _
                MH.strOption = "19" Then

                RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessWorkCalendarRecord
                RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                strRecords = EntryPoint._SCB.Records
                If strRecords(LBound(strRecords)) Is Nothing Then
                    ReDim modGlobal._WorkCalendar(0)
                    _IsProcessing = False
                    Exit Sub
                End If

                records = EntryPoint.SplitRecords(strRecords, CType(MH.strRec_Size, Integer), False)

                Try

                    Select Case MH.strStatus
                        Case "03" 'Success!!!

                            'get the size of the record (minus the command and option)
                            WorkCalendarLength = PERPAY.D_CALENDAR.GetSize(EntryPoint._MySocketProxy.ServerDataType)

                            ReDim modGlobal._WorkCalendar(UBound(records))

                            'Process the records
                            For intX = 0 To UBound(records)
                                Dim _WorkCalendar As PERPAY.D_CALENDAR = Nothing
                                _WorkCalendar = _WorkCalendar.FromString(Mid(records(intX), 1, WorkCalendarLength), EntryPoint._MySocketProxy.ServerDataType)
                                modGlobal._WorkCalendar(intX) = _WorkCalendar
                            Next intX
                        Case "04" 'No records found.
                            'redim the array to zero for an error and empty recordset
                            ReDim modGlobal._WorkCalendar(0)

                        Case "05" 'Cancelled by user or server.

                        Case Else
                    End Select

                    _LastMessageHeader = MH

                Catch ex As Exception
                    'redimension the array to zero for an error and empty recordset
                    ReDim modGlobal._WorkCalendar(0)
                End Try
                _IsProcessing = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gets the positions that are active for the selected district and year and optional position id.
    ''' </summary>
    Friend Shared Function GetPositionRecordsOriginal(ByRef SearchSocket As TELTANORSocketProxy, ByVal District As String, ByVal Year As String, Optional ByVal Position As String = "") As PERPAY.D_DIST_POSITION()

        Dim TaskInfoString As String
        Dim CmdInfoString As String
        Dim TaskInfo As ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo
        Dim CmdInfo As ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo

        'Set the Caching Mode
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS

        'Reset the cache
        EntryPoint._SCB.ResetRecords()

        'Suppress Status Codes
        EntryPoint._SCB.SuppressStatus = True

        'Prepare the return array to 0 elements
        ReDim modGlobal._PositionsOriginal(0)

        'Set the task information
        'District (3, No Decimals), Year (4, No Decimals), Position (6, No Decimals)
        CmdInfoString = Space(13)  'Make sure the command info var is padded with spaces
        ' Builds a 13-character key: columns 1-3 district zero-padded, 4-7 year, 8-13 position.
        ' Space(13) gives the same blank start as PadRight does elsewhere. A blank position leaves
        ' columns 8-13 as spaces, and a longer one is cut to 6 characters.
        Try

            Mid(CmdInfoString, 1, 3) = District.PadLeft(3, "0")
            Mid(CmdInfoString, 4, 4) = Year

            'If position blank, leave empty otherwise add position to criteria
            If Not Position.Trim = "" Then
                Mid(CmdInfoString, 8, 6) = Position
            End If

        Catch ex As Exception

        End Try

        'Save the Position district and year
        modGlobal._PositionDist = District
        ' _PositionDist and _PositionYear are also set by GetPositionRecordsNew, so they hold the
        ' values from whichever call ran last.
        modGlobal._PositionYear = Year

        'Remove Handlers
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessPositionRecordOriginal
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        'Add Handlers
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessPositionRecordOriginal
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        'Send the command
        _IsProcessing = True

        TaskInfo = New ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' Option "22" must match MsgHeader in ProcessPositionRecordOriginal.
        CmdInfo = New ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(TaskInfo, "12", "22", "00", "N", CmdInfoString)

        SearchSocket.SendCommand(TaskInfo, CmdInfo)

        While _IsProcessing
            Application.DoEvents()
        End While

        ' Clears the per-record progress text left by ProcessPositionRecordOriginal.
        Call EntryPoint._mainForm.DisplayStatus("")

        Return modGlobal._PositionsOriginal
    End Function

    ''' <summary>
    ''' Same flow for header 12.22 into _PositionsOriginal, with one progress message per record.
    ''' </summary>
    Private Shared Sub ProcessPositionRecordOriginal(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Dim MsgHeader As String
        Dim strRecords() As String
        Dim records() As String
        Dim intX As Integer
        Dim PositionRecordLength As Integer

        'Establish the message header set for this method
        MsgHeader = "HRE.HRMFMN2.GENERAL.12.22"

        If (MH.strTask_App.Trim & "." & _
            MH.strTask_Module.Trim & "." & _
            MH.strTask_Task.Trim & "." & _
            MH.strCmd & "." & _
                MH.strOption = MsgHeader) Then


            'Make sure this is the correct option type or error
            If MH.strCmd = "12" And _
                MH.strOption = "22" Then

                'Remove the handler for receivingrecords
                RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessPositionRecordOriginal
                RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

                strRecords = EntryPoint._SCB.Records
                If strRecords(LBound(strRecords)) Is Nothing Then
                    ReDim modGlobal._PositionsOriginal(0)
                    _IsProcessing = False
                    Exit Sub
                End If

                records = EntryPoint.SplitRecords(strRecords, CType(MH.strRec_Size, Integer), False)

                Try

                    Select Case MH.strStatus
                        Case "03" 'Success!!!

                            'get the size of the record (minus the command and option)
                            PositionRecordLength = TELTANORSystem.Databases.PERPAY.D_DIST_POSITION.GetSize(EntryPoint._MySocketProxy.ServerDataType)


                            ReDim modGlobal._PositionsOriginal(UBound(records))

                            'Process the records
                            Dim TotalCount As Integer = records.Length
                            For intX = 0 To UBound(records)
                                ' TotalCount is records.Length, one more than UBound, so the
                                ' counter runs from 1. With 250 records the last message reads
                                ' "(250 of 250)".
                                EntryPoint._mainForm.DisplayStatus("Processing Position records (" & (intX + 1).ToString & " of " & TotalCount.ToString & ")")
                                Dim _DistPosition As PERPAY.D_DIST_POSITION = Nothing
                                _DistPosition = _DistPosition.FromString(Mid(records(intX), 1, PositionRecordLength), EntryPoint._MySocketProxy.ServerDataType)
                                modGlobal._PositionsOriginal(intX) = _DistPosition
                            Next intX
                        Case "04" 'No records found.

                            'redim the array to zero for an error and empty recordset
                            ReDim modGlobal._PositionsOriginal(0)
                        Case "05" 'Cancelled by user or server.

                        Case Else
                    End Select

                    _LastMessageHeader = MH

                Catch ex As Exception
                    'redimension the array to zero for an error and empty recordset
                    ReDim modGlobal._PositionsOriginal(0)
                End Try

                _IsProcessing = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same request flow as GetPositionRecordsOriginal with option "15", handled by
    ''' ProcessPositionRecordNew and returned from _Positions.
    ''' </summary>
    Friend Shared Function GetPositionRecordsNew(ByRef SearchSocket As TELTANORSocketProxy, ByVal District As String, ByVal Year As String, Optional ByVal Position As String = "") As PERPAY.D_PC_POSITION()
        'Returns the Position records that are associated with Position Control
        'which are also successful in passing with the filtering criteria.

        Dim TaskInfoString As String
        Dim CmdInfoString As String
        Dim TaskInfo As ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo
        Dim CmdInfo As ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo
        'Set the Caching Mode
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS

        'Reset the cache
        EntryPoint._SCB.ResetRecords()

        'Suppress Status Codes
        EntryPoint._SCB.SuppressStatus = True

        'Prepare the return array to 0 elements
        ReDim modGlobal._Positions(0)

        'Set the task information
        'District (3, No Decimals), Year (4, No Decimals), Position (6, No Decimals)
        CmdInfoString = Space(13)  'Make sure the command info var is padded with spaces
        Try

            Mid(CmdInfoString, 1, 3) = District.PadLeft(3, "0")
            Mid(CmdInfoString, 4, 4) = Year

            'If position blank, leave empty otherwise add position to criteria
            If Not Position.Trim = "" Then
                Mid(CmdInfoString, 8, 6) = Position
            End If

        Catch ex As Exception
        End Try

        'Save the Position district and year
        modGlobal._PositionDist = District
        ' These are the same shared fields that GetPositionRecordsOriginal sets.
        modGlobal._PositionYear = Year

        'Remove Handlers
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessPositionRecordNew
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        'Add Handlers
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessPositionRecordNew
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        'Send the command
        _IsProcessing = True

        TaskInfo = New ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        CmdInfo = New ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(TaskInfo, "12", "15", "00", "N", CmdInfoString)

        SearchSocket.SendCommand(TaskInfo, CmdInfo)

        While _IsProcessing
            Application.DoEvents()
        End While

        Return modGlobal._Positions

    End Function


#End Region

End Class
