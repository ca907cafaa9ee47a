' Each Get function asks the server for one kind of record and waits for the reply. It resets the
' shared _SCB record cache, builds a fixed-width key string and registers the matching Process
' handler together with HandleTimeout. It then sends a task/command/option triple and spins on
' _IsProcessing with Application.DoEvents. The handler checks the reply header against that same
' triple and unhooks itself. It splits the cached rows by record size, fills a shared field
' (_Experience, _BonusCode, _TestCodes, _ProgOption, _Positions) according to status "03" or "04",
' and clears _IsProcessing so the waiting function can return that field. All requests share _SCB,
' _IsProcessing and _LastMessageHeader, so a second request started while one is waiting would
' reuse the same flag and record cache.
Option Explicit On
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.TELTANORNetBase

Partial Public NotInheritable Class GlobalServerCalls

#Region "PC_POSITION"
    ''' <summary>
    ''' Reply handler for HRE.HRMFMN2.GENERAL command 12 option 15, turning cached rows into
    ''' D_PC_POSITION entries in _Positions.
    ''' </summary>
    Private Shared Sub ProcessPositionRecordNew(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        Dim strCompare As String = "HRE" & "." & "HRMFMN2" & "." & "GENERAL" & "." & "12" & "." & "15"

        ' The trimmed task parts and the untrimmed command and option must rebuild strCompare
        ' exactly. A header with App "HRE " still matches, but strCmd "12 " does not, and the
        ' handler then ignores the message and stays registered.
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strCompare AndAlso _
            MH.strCmd = "12" And MH.strOption = "15" Then

            ' The handler unhooks itself only once the header matches, so replies meant for other
            ' requests pass through without removing it.
            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessPositionRecordNew
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

            Dim rawRecords As String() = _SCB.Records
            ' A Nothing in the first cached slot means no rows arrived. The result becomes a
            ' one-element default array, and the flag is cleared so the caller's wait loop ends.
            If rawRecords(LBound(rawRecords)) Is Nothing Then
                _Positions = New D_PC_POSITION(0) {}
                _IsProcessing = False
                Exit Sub
            End If

            ' -- for speed, build all records in a single step and then reference them as required
            '    we are operating directly on a pointer to the _SCB.Records() array
            '    so we are not 'physically' relocating the data. This is FAR faster
            Dim recordRows() As String = SplitRecords(rawRecords, MH.strRec_Size, False)

            Try
                Select Case MH.strStatus
                    Case "03"
                        ' Each row is cut to the structure's size for the server's data type
                        ' before FromString parses it, so any trailing bytes past that size are
                        ' ignored.
                        Dim WorkUnitSize As Integer = D_PC_POSITION.GetSize(_MySocketProxy.ServerDataType)
                        ' UBound of the split rows sizes the result to exactly one entry per row.
                        ReDim _Positions(UBound(recordRows))
                        For intcnt As Integer = 0 To UBound(recordRows)
                            Dim WorkUnit As New D_PC_POSITION
                            WorkUnit = WorkUnit.FromString(Mid(recordRows(intcnt), 1, WorkUnitSize), _MySocketProxy.ServerDataType)
                            _Positions(intcnt) = WorkUnit
                        Next
                    ' Status "04" leaves a single default entry. "05" changes nothing, so whatever
                    ' _Positions held before is kept.
                    Case "04"
                        ReDim _Positions(0)
                    Case "05"
                End Select
                ' The header is kept only when parsing finished without an exception.
                _LastMessageHeader = MH
            Catch Ex As Exception
                ' Any parse failure leaves a single default entry instead of a partly filled
                ' array.
                ReDim _Positions(0)
            End Try

            ' This sits after the Try, so the waiting caller is released on the success and
            ' failure paths alike.
            _IsProcessing = False
        End If

    End Sub
#End Region

#Region "jobcodes"
    ''' <summary>
    ''' Returns experience-type records for a district, optionally narrowed to one experience type,
    ''' by blocking until ProcessExperienceRecord fills _Experience.
    ''' </summary>
    Friend Shared Function GetExperienceRecords(ByRef SearchSocket As TELTANORSocketProxy, ByVal District As String, Optional ByVal ExpType As String = "") As M_EXP_TYPE()

        ' The cache is reset before sending so rows from an earlier request cannot be split into
        ' this result.
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        _SCB.SuppressStatus = True
        ' Pre-setting the result means that if the wait ends without the handler filling it, the
        ' caller gets a one-element default array rather than the previous district's records.
        ReDim _Experience(0)

        Dim strSQL As String = ""
        ' The key is 5 characters: district left-padded with zeros in columns 1-3, type in 4-5.
        ' District "7" with type "AB" gives "007AB", and with no type gives "007  ". The Mid
        ' statement writes at most the given length, so district "1234" becomes "123" and type "A"
        ' gives "007A ". Any exception here is swallowed, and whatever strSQL holds is still sent.
        Try
            strSQL = strSQL.PadRight(5, Chr(32))
            Mid(strSQL, 1, 3) = District.PadLeft(3, "0"c)
            If ExpType.Trim <> "" Then
                Mid(strSQL, 4, 2) = ExpType
            End If

        Catch Ex As Exception

        End Try

        ' Records which district the cached _Experience belongs to.
        _ExperienceDist = District

        ' Removing before adding keeps exactly one registration, so the handler cannot run twice
        ' for one reply. Removing a handler that is not attached does nothing.
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessExperienceRecord
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessExperienceRecord
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        ' The flag is raised before sending so a fast reply that clears it is not overwritten
        ' afterwards.
        _IsProcessing = True
        Dim ts As New TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' Command 12 option 09 must match the strCompare used in ProcessExperienceRecord, or the
        ' reply is never accepted.
        SearchSocket.SendCommand(ts, New TELTANORDataStructures.ServerCommandInfo(ts, "12", "09", STR_00, "N", strSQL))

        ' The loop has no time limit of its own and ends only when something sets _IsProcessing to
        ' False. DoEvents keeps the message loop running meanwhile.
        While _IsProcessing = True
            Application.DoEvents()
        End While
        Return _Experience
    End Function

    ''' <summary>
    ''' Reply handler for command 12 option 09, filling _Experience with M_EXP_TYPE entries.
    ''' </summary>
    Private Shared Sub ProcessExperienceRecord(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        Dim strCompare As String = "HRE" & "." & "HRMFMN2" & "." & "GENERAL" & "." & "12" & "." & "09"

        ' Same matching rule as the position handler, with option 09.
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strCompare AndAlso _
                               MH.strCmd = "12" And MH.strOption = "09" Then

            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessExperienceRecord
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

            Dim rawRecords As String() = _SCB.Records
            ' An empty reply leaves a one-element default array and releases the caller.
            If rawRecords(LBound(rawRecords)) Is Nothing Then
                ReDim _Experience(0)
                _IsProcessing = False
                Exit Sub
            End If

            ' -- for speed, build all records in a single step and then reference them as required
            '    we are operating directly on a pointer to the _SCB.Records() array
            '    so we are not 'physically' relocating the data. This is FAR faster
            Dim recordRows() As String = SplitRecords(rawRecords, MH.strRec_Size, False)

            Try
                Select Case MH.strStatus
                    Case "03"
                        ' Rows are truncated to M_EXP_TYPE's size for the current server data type
                        ' before parsing.
                        Dim WorkUnitSize As Integer = M_EXP_TYPE.GetSize(_MySocketProxy.ServerDataType)
                        ReDim _Experience(UBound(recordRows))
                        For intcnt As Integer = 0 To UBound(recordRows)
                            Dim WorkUnit As New M_EXP_TYPE
                            WorkUnit = WorkUnit.FromString(Mid(recordRows(intcnt), 1, WorkUnitSize), _MySocketProxy.ServerDataType)
                            _Experience(intcnt) = WorkUnit
                        Next
                    Case "04"
                        ReDim _Experience(0)
                    Case "05"
                End Select

                _LastMessageHeader = MH
            Catch Ex As Exception
                ReDim _Experience(0)
            End Try

            _IsProcessing = False
        End If

    End Sub
#End Region

#Region "M_PC_BONUS_CODE"
    ''' <summary>
    ''' Returns bonus-code records for a district and year, blocking until ProcessBonusCodeRecord
    ''' fills _BonusCode.
    ''' </summary>
    Friend Shared Function GetBonusCodeRecords(ByRef SearchSocket As TELTANORSocketProxy, ByVal District As String, ByVal Year As String) As M_PC_BONUS_CODE()

        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        _SCB.SuppressStatus = True
        ReDim _BonusCode(0)

        Dim strSQL As String = New String("")
        Try
            ' The key is 4 characters: a 2-digit zero-padded district, then the year in columns
            ' 3-4. District "5" and year "24" give "0524". Year "2024" gives "0520", because only
            ' its first two characters fit.
            strSQL = strSQL.PadRight(4, Chr(32))
            Mid(strSQL, 1, 2) = District.PadLeft(2, "0"c)
            Mid(strSQL, 3, 2) = Year.ToString
        Catch Ex As Exception

        End Try

        ' District and year are stored as passed, unpadded.
        _BonusCodeDist = District
        _BonusCodeYear = Year

        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessBonusCodeRecord
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessBonusCodeRecord
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True
        Dim ts As New TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        SearchSocket.SendCommand(ts, New TELTANORDataStructures.ServerCommandInfo(ts, "12", "06", STR_00, "N", strSQL))

        While _IsProcessing = True
            Application.DoEvents()
        End While
        Return _BonusCode
    End Function

    ''' <summary>
    ''' Reply handler for command 12 option 06, filling _BonusCode.
    ''' </summary>
    Private Shared Sub ProcessBonusCodeRecord(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Dim strCompare As String = "HRE" & "." & "HRMFMN2" & "." & "GENERAL" & "." & "12" & "." & "06"

        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strCompare AndAlso _
                               MH.strCmd = "12" And MH.strOption = "06" Then

            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessBonusCodeRecord
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

            Dim rawRecords As String() = _SCB.Records
            ' An empty reply leaves a one-element default array and releases the caller.
            If rawRecords(LBound(rawRecords)) Is Nothing Then
                ReDim _BonusCode(0)
                _IsProcessing = False
                Exit Sub
            End If

            ' -- for speed, build all records in a single step and then reference them as required
            '    we are operating directly on a pointer to the _SCB.Records() array
            '    so we are not 'physically' relocating the data. This is FAR faster
            Dim recordRows() As String = SplitRecords(rawRecords, MH.strRec_Size, False)

            Try
                Select Case MH.strStatus
                    Case "03"
                        Dim WorkUnitSize As Integer = M_PC_BONUS_CODE.GetSize(_MySocketProxy.ServerDataType)
                        ReDim _BonusCode(UBound(recordRows))
                        For intcnt As Integer = 0 To UBound(recordRows)

                            Dim WorkUnit As New M_PC_BONUS_CODE
                            WorkUnit = WorkUnit.FromString(Mid(recordRows(intcnt), 1, WorkUnitSize), _MySocketProxy.ServerDataType)

                            _BonusCode(intcnt) = WorkUnit

                        Next
                    Case "04"
                        ReDim _BonusCode(0)
                    Case "05"
                End Select

                _LastMessageHeader = MH
            Catch Ex As Exception
                ReDim _BonusCode(0)
            End Try

            _IsProcessing = False
        End If

    End Sub
#End Region

#Region "TestMaster"
    ''' <summary>
    ''' Returns test codes for a district from a different module (HRPXMN, command 04 option 03),
    ''' blocking until ProcessTestMasterRecord fills _TestCodes.
    ''' </summary>
    Friend Shared Function GetTestMasterRecords(ByRef SearchSocket As TELTANORSocketProxy, ByVal District As String) As TestMaster()

        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        _SCB.SuppressStatus = True
        ReDim _TestCodes(0)

        Dim strSQL As String = New String("")
        Try
            ' The key is 52 characters, with only the 2-digit district set in columns 1-2 and the
            ' rest left as spaces.
            strSQL = strSQL.PadRight(52, Chr(32))
            Mid(strSQL, 1, 2) = District.PadLeft(2, "0"c)
        Catch Ex As Exception

        End Try

        ' Unlike the other district fields, this one is stored zero-padded, so "5" is kept as
        ' "05".
        _TestInfoDist = District.PadLeft(2, "0")

        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessTestMasterRecord
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessTestMasterRecord
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True
        Dim ts As New TELTANORDataStructures.ServerTaskInfo("HRE", "HRPXMN", "GENERAL")
        SearchSocket.SendCommand(ts, New TELTANORDataStructures.ServerCommandInfo(ts, "04", "03", STR_00, "N", strSQL))

        While _IsProcessing = True
            Application.DoEvents()
        End While
        Return _TestCodes
    End Function

    ''' <summary>
    ''' Reply handler for HRE.HRPXMN.GENERAL command 04 option 03, which slices rows by fixed
    ''' columns instead of calling FromString.
    ''' </summary>
    Private Shared Sub ProcessTestMasterRecord(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        Dim strCompare As String = "HRE" & "." & "HRPXMN" & "." & "GENERAL" & "." & "04" & "." & "03"

        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strCompare AndAlso _
                               MH.strCmd = "04" And MH.strOption = "03" Then

            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessTestMasterRecord
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

            Dim rawRecords As String() = _SCB.Records
            If rawRecords(LBound(rawRecords)) Is Nothing Then
                ReDim _TestCodes(0)
                _IsProcessing = False
                Exit Sub
            End If

            ' -- for speed, build all records in a single step and then reference them as required
            '    we are operating directly on a pointer to the _SCB.Records() array
            '    so we are not 'physically' relocating the data. This is FAR faster
            Dim recordRows() As String = SplitRecords(rawRecords, MH.strRec_Size, False)

            Try
                Select Case MH.strStatus
                    Case "03"
                        ' Columns: Code 1-4, Name 5-34, Abbr 35-42, RFU 43-92. Mid returns a
                        ' shorter or empty string for a short row rather than failing.
                        ReDim _TestCodes(UBound(recordRows))
                        For intcnt As Integer = 0 To UBound(recordRows)
                            _TestCodes(intcnt).Code = Mid(recordRows(intcnt), 1, 4)
                            _TestCodes(intcnt).Name = Mid(recordRows(intcnt), 5, 30)
                            _TestCodes(intcnt).Abbr = Mid(recordRows(intcnt), 35, 8)
                            _TestCodes(intcnt).RFU = Mid(recordRows(intcnt), 43, 50)
                        Next
                    Case "04"
                        ReDim _TestCodes(0)
                    Case "05"
                End Select
                _LastMessageHeader = MH
            Catch Ex As Exception
                ReDim _TestCodes(0)
            End Try
            _IsProcessing = False
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Returns a single program-option record for a district and program name, or Nothing if none
    ''' arrives.
    ''' </summary>
    Friend Shared Function GetProgramOptionRecord(ByRef SearchSocket As TELTANORSocketProxy, ByVal District As String, ByVal Program As String) As PROG_OPTION

        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        _SCB.SuppressStatus = True
        ' Starting from Nothing lets the caller tell an empty or failed reply from a found record.
        _ProgOption = Nothing

        Dim strSQL As String = New String("")
        Try
            ' The key is 52 characters: district in columns 1-2 and the program name space-padded
            ' to 8 in columns 3-10. District "5" with "PAYROLL" gives "05PAYROLL " followed by
            ' spaces.
            strSQL = strSQL.PadRight(52, Chr(32))
            Mid(strSQL, 1, 2) = District.PadLeft(2, "0"c)
            Mid(strSQL, 3, 8) = Program.PadRight(8, Chr(32))
        Catch Ex As Exception

        End Try

        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetProgOptionRecord
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetProgOptionRecord
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True
        Dim ts As New TELTANORDataStructures.ServerTaskInfo("HRE", "HRPPMN", "GENERAL")
        SearchSocket.SendCommand(ts, New TELTANORDataStructures.ServerCommandInfo(ts, "03", "01", STR_00, "N", strSQL))

        While _IsProcessing = True
            Application.DoEvents()
        End While
        Return _ProgOption
    End Function

    ''' <summary>
    ''' Reply handler for HRE.HRPPMN.GENERAL command 03 option 01, storing one PROG_OPTION in
    ''' _ProgOption.
    ''' </summary>
    Private Shared Sub ProcessGetProgOptionRecord(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        Dim strCompare As String = "HRE" & "." & "HRPPMN" & "." & "GENERAL" & "." & "03" & "." & "01"

        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strCompare AndAlso _
                               MH.strCmd = "03" And MH.strOption = "01" Then

            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetProgOptionRecord
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

            Dim rawRecords As String() = _SCB.Records
            ' Nothing is reset here, so _ProgOption keeps the Nothing set by
            ' GetProgramOptionRecord.
            If rawRecords(LBound(rawRecords)) Is Nothing Then
                _IsProcessing = False
                Exit Sub
            End If

            ' -- for speed, build all records in a single step and then reference them as required
            '    we are operating directly on a pointer to the _SCB.Records() array
            '    so we are not 'physically' relocating the data. This is FAR faster
            Dim recordRows() As String = SplitRecords(rawRecords, MH.strRec_Size, False)

            Try
                Select Case MH.strStatus
                    Case "03"
                        Dim WorkUnitSize As Integer = PROG_OPTION.GetSize(_MySocketProxy.ServerDataType)
                        ' Each row overwrites _ProgOption, so with several rows the last one is
                        ' the one returned.
                        For intcnt As Integer = 0 To UBound(recordRows)
                            Dim WorkUnit As New PROG_OPTION
                            WorkUnit = WorkUnit.FromString(Mid(recordRows(intcnt), 1, WorkUnitSize), _MySocketProxy.ServerDataType)
                            _ProgOption = WorkUnit
                        Next
                    Case "04"
                        _ProgOption = Nothing
                    Case "05"
                End Select
                _LastMessageHeader = MH
            Catch Ex As Exception
                _ProgOption = Nothing
            End Try
            _IsProcessing = False
        End If

    End Sub
    ''' <summary>
    ''' Returns the next sequence number for a district, year and 2-character module. It blocks
    ''' until ProcessGetOdometer sets _OdometerNumber, and returns "" if that never happens.
    ''' </summary>
    Public Shared Function GetOdometer(ByRef SearchSocket As TELTANORSocketProxy, ByVal Di3 As String, ByVal Yr2 As String, ByVal module2 As String) As String
        ' -- Obtains the next number in the sequence from the dispersed digit server
        _OdometerNumber = ""
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        ' Unlike the other requests, server status is not suppressed here, and progress is
        ' reported through _mainForm.DisplayStatus.
        _SCB.SuppressStatus = False
        Dim strSQL As String = ""
        Try
            ' The key is 7 characters: 3-digit district, 2-digit year and the module space-padded
            ' to 2. District "12", year "5" and module "AB" give "01205AB".
            strSQL = strSQL.PadRight(7, Chr(32))
            Mid(strSQL, 1, 3) = Di3.PadLeft(3, "0"c)
            Mid(strSQL, 4, 2) = Yr2.PadLeft(2, "0"c)
            Mid(strSQL, 6, 2) = module2.PadRight(2, Chr(32)) 'this dispersed file program name is 2 characters
        Catch Ex As Exception
        End Try
        _mainForm.DisplayStatus("Registering Callback Delegate..")
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetOdometer
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessGetOdometer
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _mainForm.DisplayStatus("Sending query to server..")
        ' The ByRef parameter is replaced with the shared _MySocketProxy, so the command goes out
        ' on that proxy and the caller's variable is left pointing to it.
        SearchSocket = _MySocketProxy
        With SearchSocket
            ' Task and command are stored on the proxy's TaskInfo and CommandInfo properties and
            ' then sent from there, rather than passed as new objects as in the other requests.
            .TaskInfo = New TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
            Dim tc As TELTANORDataStructures.ServerCommandInfo
            tc = New TELTANORDataStructures.ServerCommandInfo(SearchSocket.TaskInfo, "12", "18", "00", "N", strSQL)

            ' The flag is raised before the send for the same reason as in the other requests: a
            ' quick reply must not have its clearing overwritten.
            _IsProcessing = True
            .CommandInfo = tc
            .SendCommand(.TaskInfo, .CommandInfo)
        End With
        _mainForm.DisplayStatus("Query sent waiting for server..")
        While _IsProcessing = True
            Application.DoEvents()
        End While
        Return _OdometerNumber

    End Function

End Class
