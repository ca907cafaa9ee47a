' Fetches payroll lookup data from the server and stores it in shared tables and fields. Each
' public call resets the shared callback _SCB, attaches a receive handler and HandleTimeout, and
' sends one command built from a task triple plus command and option codes. It then pumps the
' Windows message loop with DoEvents until _IsProcessing is cleared. The matching private handler
' checks the command and option, detaches itself, treats a Nothing first record as a timeout, and
' parses fixed-width records on status "03". Since _SCB, _IsProcessing and the result fields are
' shared, these calls rely on running one at a time.
Imports TELTANORSystem
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports TELTANORSystem.Databases
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy

Partial Public NotInheritable Class GlobalServerCalls

    ''' <summary>
    ''' Runs only for the HRE.HRMFMNT.GENERAL 13/01 reply. The key is built from trimmed task
    ''' fields, so a header of "HRE ", "HRMFMNT", "GENERAL", "13", "01" still matches. On status
    ''' "03", _PayrollCodes receives the split records.
    ''' </summary>
    Private Shared Sub ProcessCallForPayrolls(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        Dim strKey As String = "HRE.HRMFMNT.GENERAL.13.01"
        Dim strCurKey As String = MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption
        If (strCurKey = strKey) AndAlso (MH.strCmd = "13" And MH.strOption = "01") Then
            ' Handlers are detached before any parsing so a later notification cannot run this
            ' code a second time.
            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForPayrolls
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            Dim RecordsArray As String() = _SCB.Records
            'Check for TimeOut
            If RecordsArray(LBound(RecordsArray)) Is Nothing Then
                ' Clearing the flag on timeout lets the caller's DoEvents wait loop end with no
                ' data stored.
                _IsProcessing = False
                Return
            End If
            ' This uses a fixed record size of 3, while the other handlers in this file pass
            ' MH.strRec_Size.
            Dim strTempArray As String() = SplitRecords(RecordsArray, 3, False)
            Try
                Select Case MH.strStatus
                    Case "03"
                        'Expected
                        _PayrollCodes = strTempArray
                    Case "04"
                        'Invalid key
                    Case STR_05
                        'Object not found
                    Case Else
                End Select
                ' The header is kept for every status, including "04" and "05", but not when
                ' parsing throws.
                _LastMessageHeader = MH
            Catch ex As Exception
            End Try
            ' Reached even after a swallowed exception, so the waiting caller is always released
            ' once the matching reply arrives.
            _IsProcessing = False
        End If
    End Sub

    ''' <summary>
    ''' Fills _PayCodeDataTable for one district and always returns "". Callers read the table
    ''' afterwards. The request goes out on SearchSocket, but the reply is collected through the
    ''' shared _SCB.
    ''' </summary>
    Public Shared Function GetPayCodeRecords(ByRef SearchSocket As TELTANORSocketProxy, ByVal District As String, Optional ByVal JobCode As String = "") As String
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        ' Columns and the Value primary key are created only on the first call. Later calls reuse
        ' them.
        If _PayCodeDataTable.Columns.Count = 0 Then
            Dim colValue As New DataColumn("Value")
            Dim colDescrCode As New DataColumn("DescriptionCode")
            Dim colDescription As New DataColumn("CodeDescription")
            Dim pk(1) As DataColumn
            With _PayCodeDataTable
                .Columns.Add(colValue)
                .Columns.Add(colDescrCode)
                .Columns.Add(colDescription)
                pk(0) = colValue
                .PrimaryKey = pk
            End With
        End If
        ' Old rows are cleared so results from a previous district do not carry over.
        _PayCodeDataTable.Rows.Clear()
        Dim drow As DataRow = _PayCodeDataTable.NewRow
        drow("Value") = ""
        drow("CodeDescription") = ""
        drow("DescriptionCode") = ""
        ' A blank row, with Value "" as its key, always heads the table, even when the server
        ' returns nothing.
        _PayCodeDataTable.Rows.Add(drow)
        Dim strKey As String = ""
        Try
            ' The key is exactly two characters. District "5" becomes "05", and "123" becomes "12"
            ' because the Mid assignment replaces only two characters. If District is Nothing,
            ' PadLeft throws and the key stays two spaces.
            strKey = strKey.PadRight(2, " "c)
            Mid(strKey, 1, 2) = District.PadLeft(2, "0"c)
        Catch ex As Exception
        End Try
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessPayCodeRecord
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True
        Dim struTask As New ServerTaskInfo("HRE", "HRPPMN", "GENERAL")
        SearchSocket.SendCommand(struTask, New ServerCommandInfo(struTask, "12", "15", STR_00, "N", strKey))
        ' No timeout of its own. The loop ends only when ProcessPayCodeRecord or the timeout
        ' handler clears _IsProcessing.
        While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While
        Return ""
    End Function
    ''' <summary>
    ''' Matches on command 12, option 15 only, without checking the task fields.
    ''' </summary>
    Private Shared Sub ProcessPayCodeRecord(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        If MH.strCmd = "12" And MH.strOption = "15" Then
            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessPayCodeRecord
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            Dim RecordsArray As String() = _SCB.Records
            'Check for TimeOut
            If RecordsArray(LBound(RecordsArray)) Is Nothing Then
                _IsProcessing = False
                Return
            End If
            Dim strTempArray As String() = SplitRecords(RecordsArray, MH.strRec_Size, False)
            Try
                Select Case MH.strStatus
                    Case "03"
                        'Expected
                        Dim iLen As Integer = PERPAY.M_PAY_CODE.GetSize(_MySocketProxy.ServerDataType)
                        For i As Integer = 0 To UBound(strTempArray)
                            Dim drow As DataRow = _PayCodeDataTable.NewRow
                            ' Characters 1-2 hold the code and 3-32 the description. The record
                            ' "07Overtime" gives Value "07", CodeDescription "07 - Overtime" and
                            ' DescriptionCode "Overtime (07)".
                            drow("Value") = Mid$(strTempArray(i), 1, 2)
                            drow("CodeDescription") = Mid$(strTempArray(i), 1, 2) & " - " & Trim$(Mid$(strTempArray(i), 3, 30))
                            drow("DescriptionCode") = Trim$(Mid$(strTempArray(i), 3, 30)) & " (" & Mid$(strTempArray(i), 1, 2) & ")"
                            ' A duplicate code, or a code of "" clashing with the blank row,
                            ' raises a constraint error. That error is swallowed, so rows added
                            ' before it stay and the rest are dropped.
                            _PayCodeDataTable.Rows.Add(drow)
                        Next i
                    Case "04"
                        'Invalid key
                    Case STR_05
                        'Object not found
                    Case Else
                End Select
            Catch ex As Exception
            End Try
            _IsProcessing = False
        End If
    End Sub
    ''' <summary>
    ''' Loads the payroll edit rule fields into _PERulesFields and returns "". The table is created
    ''' on the first call and emptied on later calls.
    ''' </summary>
    Public Shared Function CallForPayrollEditRules() As String
        If _PERulesFields.Columns.Count = 0 Then
            With _PERulesFields
                ' Columns added by name default to String, so Data_Length and Decimal_Places hold
                ' text.
                .Columns.Add("Code")
                .Columns.Add("Field_Type")
                .Columns.Add("Data_Type")
                .Columns.Add("Data_Length")
                .Columns.Add("Decimal_Places")
                .Columns.Add("Description")
                Dim keys(1) As DataColumn
                keys(0) = .Columns("Code")
                .PrimaryKey = keys
            End With
        Else
            Try
                _PERulesFields.Rows.Clear()
            Catch ex As Exception
            End Try
        End If
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        ' RemoveHandler before AddHandler keeps the handler from being attached twice if an
        ' earlier call never got its reply.
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForPayrollEditRules
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForPayrollEditRules
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True
        ' A fixed key, sent as command 15, option 01, through _MySocketProxy rather than a
        ' caller-supplied socket.
        Dim strKey As String = "PE  001"
        Dim SearchTask As New ServerTaskInfo("HRE", "HRMFMNT", "GENERAL")
        Dim SearchCommand As New ServerCommandInfo(SearchTask, "15", "01", STR_00, "N", strKey)
        _MySocketProxy.SendCommand(SearchTask, SearchCommand)
        While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While
        Return ""
    End Function
    ''' <summary>
    ''' Matches the HRE.HRMFMNT.GENERAL 15/01 reply and rebuilds _PERulesFields from its records.
    ''' </summary>
    Private Shared Sub ProcessCallForPayrollEditRules(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        Dim strKey As String = "HRE.HRMFMNT.GENERAL.15.01"
        Dim strCurKey As String = MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption
        If (strCurKey = strKey) AndAlso (MH.strCmd = "15" And MH.strOption = "01") Then
            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForPayrollEditRules
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            Dim RecordsArray As String() = _SCB.Records
            'Check for TimeOut
            If RecordsArray(LBound(RecordsArray)) Is Nothing Then
                _IsProcessing = False
                Return
            End If
            Dim strTempArray As String() = SplitRecords(RecordsArray, MH.strRec_Size, False)
            ' Add blank record
            Dim drow As DataRow = _PERulesFields.NewRow
            drow("Code") = ""
            drow("Field_Type") = ""
            drow("Data_Type") = ""
            drow("Data_Length") = 0
            drow("Decimal_Places") = 0
            drow("Description") = ""
            _PERulesFields.Rows.Add(drow)
            Try
                Select Case MH.strStatus
                    Case "03"
                        'Expected
                        For i As Integer = LBound(strTempArray) To UBound(strTempArray)
                            drow = _PERulesFields.NewRow
                            ' Layout: code at 8-11, field type at 12-15, data type at 16, length
                            ' at 17-18, decimals at 19, text at 20-87. If characters 8-15 are
                            ' "RATEHOUR", Code is "RATE" and Description starts "RATE HOUR - ".
                            drow("Code") = Trim$(Mid$(strTempArray(i), 8, 4))
                            drow("Field_Type") = Mid$(strTempArray(i), 12, 4)
                            drow("Data_Type") = Mid$(strTempArray(i), 16, 1)
                            drow("Data_Length") = Mid$(strTempArray(i), 17, 2)
                            drow("Decimal_Places") = Mid$(strTempArray(i), 19, 1)
                            ' The description uses the untrimmed code, so a short code keeps its
                            ' padding spaces there.
                            drow("Description") = Mid$(strTempArray(i), 8, 4) & " " & Mid$(strTempArray(i), 12, 4) & " - " & Trim$(Mid$(strTempArray(i), 20, 68))
                            _PERulesFields.Rows.Add(drow)
                        Next i

                        ' Sorting by Code puts the blank "" row first. ToTable creates a new table
                        ' object, so references taken before this call still point to the unsorted
                        ' original.
                        Dim dv As DataView = New DataView(_PERulesFields, Nothing, "Code ASC", DataViewRowState.CurrentRows)
                        _PERulesFields = dv.ToTable()
                        ' The key is set again because the table returned by ToTable has no
                        ' primary key. A duplicate Code earlier would skip this step, since the
                        ' exception jumps to Catch.
                        _PERulesFields.PrimaryKey = New DataColumn() {_PERulesFields.Columns("Code")}

                    Case "04"
                        'Invalid key
                    Case STR_05
                        'Object not found
                    Case Else
                End Select
                _LastMessageHeader = MH
            Catch ex As Exception
            End Try
            _IsProcessing = False
        End If
    End Sub
    ''' <summary>
    ''' Sets _SalSchedExists for the user's district, year and salary schedule. The key is UserDiNo,
    ''' strYear and strSalSched joined with nothing between them.
    ''' </summary>
    Public Shared Function CallForSalaryScheduleVerification(ByRef SearchSocket As TELTANORSocketProxy, ByVal strYear As String, ByVal strSalSched As String) As String
        ' No record caching, because only the reply status is used.
        _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        _SCB.ResetRecords()
        Dim strKey As String = ""
        Try
            strKey = UserDiNo & strYear & strSalSched
        Catch ex As Exception
        End Try
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessSalaryScheduleVerification
        ' The handler listens to both receive-complete and process-command notifications, so
        ' interim statuses reach it too.
        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessSalaryScheduleVerification
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True
        Dim struTask As New ServerTaskInfo("HRE", "HRMFMNT", "GENERAL")
        SearchSocket.SendCommand(struTask, New ServerCommandInfo(struTask, "13", "02", STR_00, "N", strKey))
        While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While
        ' Handlers are detached here, after the wait, because the handler may run several times
        ' and never detaches itself.
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessSalaryScheduleVerification
        RemoveHandler _SCB.NotifyProcessCommand, AddressOf ProcessSalaryScheduleVerification
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Return ""
    End Function
    ''' <summary>
    ''' Interprets status codes only and reads no records.
    ''' </summary>
    Private Shared Sub ProcessSalaryScheduleVerification(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        If MH.strCmd = "13" And MH.strOption = "02" Then
            Try
                Select Case MH.strStatus
                    ' "01" and "02" set the flag but keep _IsProcessing True, so the caller keeps
                    ' waiting for a final status. "03" means the schedule exists and ends the
                    ' wait. Any other status means it does not exist and also ends the wait.
                    Case "01"
                        _SalSchedExists = False
                    Case "02"
                        _SalSchedExists = True
                    Case "03"
                        _SalSchedExists = True
                        _IsProcessing = False
                    Case "04"
                        _SalSchedExists = False
                        _IsProcessing = False
                    Case STR_05
                        _SalSchedExists = False
                        _IsProcessing = False
                    Case Else
                        _SalSchedExists = False
                        _IsProcessing = False
                End Select
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Fills _ExpectedPayPeriodsDataTable the same way GetPayCodeRecords fills its table: columns
    ''' created once, rows cleared, blank row first. It sends command 12, option 32 with an empty
    ''' key.
    ''' </summary>
    Public Shared Function GetExpectedPayPeriodsCodesRecords(ByRef SearchSocket As TELTANORSocketProxy) As String
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        If _ExpectedPayPeriodsDataTable.Columns.Count = 0 Then
            Dim colValue As New DataColumn("Value")
            Dim colDescrCode As New DataColumn("DescriptionCode")
            Dim colDescription As New DataColumn("CodeDescription")
            Dim pk(1) As DataColumn
            With _ExpectedPayPeriodsDataTable
                .Columns.Add(colValue)
                .Columns.Add(colDescrCode)
                .Columns.Add(colDescription)
                pk(0) = colValue
                .PrimaryKey = pk
            End With
        End If
        _ExpectedPayPeriodsDataTable.Rows.Clear()
        Dim drow As DataRow = _ExpectedPayPeriodsDataTable.NewRow
        drow("Value") = ""
        drow("CodeDescription") = ""
        drow("DescriptionCode") = ""
        _ExpectedPayPeriodsDataTable.Rows.Add(drow)
        Dim strKey As String = ""
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessExpectedPayPeriodsRecord
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True
        Dim struTask As New ServerTaskInfo("HRE", "HRMFMNT", "GENERAL")
        SearchSocket.SendCommand(struTask, New ServerCommandInfo(struTask, "12", "32", STR_00, "N", strKey))
        While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While
        Return ""
    End Function
    Private Shared Sub ProcessExpectedPayPeriodsRecord(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        If MH.strCmd = "12" And MH.strOption = "32" Then
            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessExpectedPayPeriodsRecord
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            Dim RecordsArray As String() = _SCB.Records
            'Check for TimeOut
            If RecordsArray(LBound(RecordsArray)) Is Nothing Then
                _IsProcessing = False
                Return
            End If
            Dim strTempArray As String() = SplitRecords(RecordsArray, MH.strRec_Size, False)
            Try
                Select Case MH.strStatus
                    Case "03"
                        'Expected
                        Dim iLen As Integer = RETSYS.M_RCA_STRS_CODES.GetSize(_MySocketProxy.ServerDataType)
                        For i As Integer = 0 To UBound(strTempArray)
                            Dim drow As DataRow = _ExpectedPayPeriodsDataTable.NewRow
                            ' Characters 1-2 are skipped. The code is at 3-6 and the description
                            ' at 7-56. "XX0012Monthly" gives Value "0012" and CodeDescription
                            ' "0012 - Monthly".
                            drow("Value") = Mid$(strTempArray(i), 3, 4)
                            drow("CodeDescription") = Mid$(strTempArray(i), 3, 4) & " - " & Trim$(Mid$(strTempArray(i), 7, 50))
                            drow("DescriptionCode") = Trim$(Mid$(strTempArray(i), 7, 50)) & " (" & Mid$(strTempArray(i), 3, 4) & ")"
                            _ExpectedPayPeriodsDataTable.Rows.Add(drow)
                        Next
                    Case "04"
                        'Invalid key
                    Case STR_05
                        'Object not found
                    Case Else
                End Select
            Catch ex As Exception
            End Try
            _IsProcessing = False
        End If
    End Sub
    ''' <summary>
    ''' Timeout path for the _GLSCB callback. It clears _IsProcessing first so any wait loop can
    ''' exit, then detaches handlers.
    ''' </summary>
    Private Shared Sub HandleTimeoutGL(ByVal sender As Object)
        _IsProcessing = False
        ' Each removal sits in its own Try, so a failure in the first removal does not skip the
        ' second.
        Try
            RemoveHandler _GLSCB.NotifyReceiveComplete, AddressOf ProcessGetSoftwareDateGL
        Catch ex As Exception
        End Try
        Try
            RemoveHandler _GLSCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception
        End Try
    End Sub
End Class
