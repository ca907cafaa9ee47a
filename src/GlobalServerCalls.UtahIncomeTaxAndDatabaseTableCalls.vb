' Sends requests to a server through the shared socket callback object and waits for each reply
' before returning. The requests add, update or delete one keyed table record, load a list of
' table names and the field lists of those tables into shared DataTables, check whether one item
' exists, and request payroll codes. Each public or friend call resets the record cache, attaches
' its own reply handler and HandleTimeout, sets _IsProcessing and sends a command. It then pumps
' the message queue until its handler sees a reply header with the matching task, command and
' option, stores the results in shared fields, detaches the handlers and clears the flag. These
' calls all share _IsProcessing, the status and result fields and the _SCB record cache, so only
' one request can be waiting at a time.
Partial Public NotInheritable Class GlobalServerCalls


    ''' <summary>
    ''' Sends an add (option "04") or update (option "02") for one record and returns the status
    ''' code from the reply header. If both flags are True, Add wins. If neither is set, nothing is
    ''' sent and a message string is returned in place of a status code, so callers comparing the
    ''' result to status codes will see neither success nor a server error.
    ''' </summary>
    Public Shared Function CallForUtahStateIncomeTaxTable_UpdateAdd(Di As String, FY2 As String, EffectiveDate As String, txsit45rec As TELTANORSystem.Databases.PERPAY.TXSIT45, Optional Add As Boolean = False, Optional Update As Boolean = False) As String

        ' Replies are cached as records and the cache is emptied first, so records left over from
        ' an earlier request cannot be read as this reply.
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()

        ' Detaching before attaching keeps the handler attached only once even if an earlier call
        ' left it attached, so one reply cannot run it twice.
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForUtahStateIncomeTaxTable_UpdateAdd
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForUtahStateIncomeTaxTable_UpdateAdd
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        ' The handler clears this flag, and the wait loop below runs until it does.
        _IsProcessing = True

        Dim TableType As String = "TT15"
        Dim TableDistrict As String = "000"
        Dim KeyFiller As String = "0000"
        Dim KeyPadding As String = Space(15)
        Dim CmdOption As String = ""
        ' Starting at STR_00 means the result is STR_00 if the wait ends without the handler
        ' storing a status.
        _MFStatus = STR_00

        ' Option codes match the ones the reply handler tests for: "04" for add and "02" for
        ' update.
        If Add Then
            CmdOption = "04"
        ElseIf Update Then
            CmdOption = "02"
        Else
            ' Undoes the handler setup above, because no request is sent and so no reply would
            ' ever detach the handlers.
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForUtahStateIncomeTaxTable_UpdateAdd
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
            _IsProcessing = False
            CallForUtahStateIncomeTaxTable_UpdateAdd = "CallForUtahStateIncomeTaxTable_UpdateAdd: incorrect calling convention - must be Add or Update"
            Exit Function
        End If

        ' Make the request to Server

        Dim requestText As String = TableType & Di & FY2 & TableDistrict & KeyFiller & EffectiveDate + KeyPadding + txsit45rec.AsString(EntryPoint._MySocketProxy.ServerDataType)

        ' The handler matches replies against these three task names plus command "05" and the
        ' option, so changing any of them here means changing the test strings in the handler too.
        Dim TaskInfo As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim CommandInfo As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(TaskInfo, STR_05, CmdOption, STR_00, "N", requestText)

        ' The request text is a fixed-width key followed by the record, so its width depends on
        ' the caller's strings. For example, with a 2-character Di, a 2-character FY2 and an
        ' 8-character EffectiveDate, the key is 4+2+2+3+4+8 = 23 characters, followed by 15
        ' spaces, so the record starts at character 39.
        EntryPoint._MySocketProxy.SendCommand(TaskInfo, CommandInfo)

        ' DoEvents lets the form's message queue keep running while this waits, so reply and
        ' timeout events handled through it can reach the handlers. It also means user input can
        ' run other code before this call returns.
        While (_IsProcessing = True)
            System.Windows.Forms.Application.DoEvents()
        End While

        ' Holds whatever status the handler copied from the reply header.
        CallForUtahStateIncomeTaxTable_UpdateAdd = _MFStatus

    End Function

    ''' <summary>
    ''' Reply handler for the add/update call. It ignores any reply whose task string is not
    ''' HRE.HRMFMN2.GENERAL with command 05 and option 02 or 04, and so leaves the caller waiting.
    ''' It stores the header status in _MFStatus, clears or fills _LastErrorInfo, and keeps the
    ''' header in _LastMessageHeader.
    ''' </summary>
    Private Shared Sub ProcessCallForUtahStateIncomeTaxTable_UpdateAdd(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)

        ' The task parts are trimmed because header fields may be space-padded, but the command
        ' and option are compared exactly as received.
        Dim TaskString As String = (Trim(MH.strTask_App) & "." & Trim(MH.strTask_Module) & "." & Trim(MH.strTask_Task) & "." & MH.strCmd & "." & MH.strOption)
        Dim bUpdate As Boolean = (TaskString = "HRE.HRMFMN2.GENERAL.05.02")
        Dim bAdd As Boolean = (TaskString = "HRE.HRMFMN2.GENERAL.05.04")

        If bUpdate = True Or bAdd = True Then
            If (MH.strCmd = "05") And (MH.strOption = "02" Or MH.strOption = "04") Then

                ' Detaches first so that a second copy of the same reply cannot run this handler
                ' again after the wait has ended.
                RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForUtahStateIncomeTaxTable_UpdateAdd
                RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

                Dim strRecs() As String = EntryPoint._SCB.Records
                _MFStatus = MH.strStatus

                Try
                    Select Case MH.strStatus
                        ' "03" clears the last error text and "04" stores the reply's info text as
                        ' the error. For "05" and any other status the error text from a previous
                        ' call is kept.
                        Case "03"
                            _LastErrorInfo = ""
                        Case "04"
                            _LastErrorInfo = strInfo
                        Case "05"
                    End Select
                    _LastMessageHeader = MH
                Catch ex As Exception
                End Try

                ' Releasing the wait loop last means the caller reads _MFStatus only after it has
                ' been set.
                _IsProcessing = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Deletes the record with the given key using option "03" and returns the reply's status code.
    ''' The key is built the same way as for add/update, but no record text follows the 15 spaces of
    ''' padding.
    ''' </summary>
    Public Shared Function CallForUtahStateIncomeTaxTable_Delete(Di As String, FY2 As String, EffectiveDate As String) As String

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()

        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForUtahStateIncomeTaxTable_Delete
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForUtahStateIncomeTaxTable_Delete
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True

        Dim TableType As String = "TT15"
        Dim TableDistrict As String = "000"
        Dim KeyFiller As String = "0000"
        Dim KeyPadding As String = Space(15)
        Dim CmdOption As String = "03"
        _MFStatus = STR_00

        ' With a 2-character Di and FY2 and an 8-character EffectiveDate, this is 23 key
        ' characters plus 15 spaces, 38 characters in all.
        Dim requestText As String = TableType & Di & FY2 & TableDistrict & KeyFiller & EffectiveDate + KeyPadding

        Dim TaskInfo As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim CommandInfo As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(TaskInfo, STR_05, CmdOption, STR_00, "N", requestText)

        EntryPoint._MySocketProxy.SendCommand(TaskInfo, CommandInfo)

        While (_IsProcessing = True)
            System.Windows.Forms.Application.DoEvents()
        End While

        Return _MFStatus

    End Function


    ''' <summary>
    ''' Reply handler for the delete call. It matches only HRE.HRMFMN2.GENERAL.05.03 and records the
    ''' status and error info the same way as the add/update handler.
    ''' </summary>
    Private Shared Sub ProcessCallForUtahStateIncomeTaxTable_Delete(sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, strInfo As String, ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)

        Dim TaskString As String = (MH.strTask_App.Trim() & "." & MH.strTask_Module.Trim() & "." & MH.strTask_Task.Trim() & "." & MH.strCmd & "." & MH.strOption)
        Dim bDelete As Boolean = (TaskString = "HRE.HRMFMN2.GENERAL.05.03")

        If bDelete = True Then
            If (MH.strCmd = "05") And (MH.strOption = "03") Then

                RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForUtahStateIncomeTaxTable_Delete
                RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

                Dim strRecs() As String = EntryPoint._SCB.Records
                _MFStatus = MH.strStatus

                Try
                    Select Case MH.strStatus
                        Case "03"
                            _LastErrorInfo = ""
                        Case "04"
                            _LastErrorInfo = strInfo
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
    ''' Loads the list of table names into _HRSPAYTables once, using command 12 option 60 with an
    ''' empty search expression. It always returns "", so callers read the result from the shared
    ''' table.
    ''' </summary>
    Friend Shared Function GetDatabaseTables(ByRef SearchSocket As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy) As String

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        ' Set before the early return, so a call that skips the request still leaves status
        ' suppression switched on.
        EntryPoint._SCB.SuppressStatus = True

        Dim SearchExpression As String = ""

        ' Columns are added only here, so once they exist the list counts as loaded and no request
        ' is sent again.
        If modGlobal._HRSPAYTables.Columns.Count > 0 Then
            Return ""
        End If

        ' Clearing first and then adding the two columns gives the reply handler the Value and
        ' Description columns it writes to.
        With modGlobal._HRSPAYTables
            .Clear()
            .Columns.Add("Value")
            .Columns.Add("Description")
        End With

        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessDatabaseTables
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessDatabaseTables
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True

        Dim SearchTask As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim SearchCommand As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(SearchTask, "12", "60", STR_00, "N", SearchExpression)

        ' Goes out on the socket the caller passes in, unlike the record calls, which use
        ' EntryPoint._MySocketProxy. Replies are still taken from EntryPoint._SCB.
        SearchSocket.SendCommand(SearchTask, SearchCommand)

        While (_IsProcessing = True)
            System.Windows.Forms.Application.DoEvents()
        End While

        Return ""

    End Function

    ''' <summary>
    ''' Reply handler for the table-name request. On status "03" it adds a blank row and a "*SC"
    ''' row, then one row per returned record, with the record's first 32 characters as both value
    ''' (trimmed) and description (untrimmed).
    ''' </summary>
    Private Shared Sub ProcessDatabaseTables(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)

        Dim TaskString As String = (MH.strTask_App.Trim() & "." & MH.strTask_Module.Trim() & "." & MH.strTask_Task.Trim() & "." & MH.strCmd & "." & MH.strOption)
        Dim bSearch As Boolean = (TaskString = "HRE.HRMFMN2.GENERAL.12.60")
        If bSearch = True Then
            If (MH.strCmd = "12") And (MH.strOption = "60") Then

                Dim strRecs() As String = EntryPoint._SCB.Records

                ' If the cache holds nothing at its first slot, the wait ends without adding rows.
                ' The columns already exist, so later calls to GetDatabaseTables will not ask
                ' again.
                If strRecs(LBound(strRecs)) Is Nothing Then
                    _IsProcessing = False
                    Exit Sub
                End If

                ' The reply header's record size is used to cut the cached data into fixed-length
                ' records. CInt throws if strRec_Size is not numeric, and that happens outside the
                ' Try below.
                Dim strResults() As String = EntryPoint.SplitRecords(strRecs, CInt(MH.strRec_Size), False)

                Try

                    Select Case MH.strStatus
                        Case "03"
                            Dim DR As DataRow

                            ' The blank row and "*SC" row come first, so a list bound to this
                            ' table starts with an empty choice followed by the "*SC" entry.
                            ' GetDatabaseTablesFields answers "*SC" locally.
                            DR = modGlobal._HRSPAYTables.NewRow()
                            DR("Value") = ""
                            DR("Description") = ""
                            modGlobal._HRSPAYTables.Rows.Add(DR)

                            DR = modGlobal._HRSPAYTables.NewRow()
                            DR("Value") = "*SC"
                            DR("Description") = "*SC"
                            modGlobal._HRSPAYTables.Rows.Add(DR)

                            For intIndex As Integer = 0 To UBound(strResults)
                                DR = modGlobal._HRSPAYTables.NewRow()
                                ' For example, a record starting with "PAYTABLE" followed by 24
                                ' spaces gives Value "PAYTABLE" and a 32-character Description.
                                DR("Value") = Trim(Mid(strResults(intIndex), 1, 32))
                                DR("Description") = Mid(strResults(intIndex), 1, 32)
                                modGlobal._HRSPAYTables.Rows.Add(DR)
                            Next

                            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessDatabaseTables
                            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                            _IsProcessing = False

                        Case "04"
                            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessDatabaseTables
                            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                            _IsProcessing = False

                        Case "05"
                            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessDatabaseTables
                            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                            _IsProcessing = False

                        Case Else
                            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessDatabaseTables
                            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                    End Select
                Catch ex As Exception
                    ReDim modGlobal._JobCodes(0)
                End Try

            End If
        End If


    End Sub

    ''' <summary>
    ''' Adds the fields of one table to _HRSPAYTablesFields with command 12 option 61, and returns
    ''' "". Rows from each call are added to those already there and tagged with the table name, so
    ''' callers filter by the Table column.
    ''' </summary>
    Friend Shared Function GetDatabaseTablesFields(ByRef SearchSocket As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy, ByVal strTable As String) As String

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        EntryPoint._SCB.SuppressStatus = True


        ' On first use this builds the five columns and seeds the "*SC" rows (a blank one plus
        ' DEGREE, HOMEPHONE and WORKPHONE). These rows are added only once because the column
        ' check skips them afterwards.
        If modGlobal._HRSPAYTablesFields.Columns Is Nothing OrElse modGlobal._HRSPAYTablesFields.Columns.Count = 0 Then

            With modGlobal._HRSPAYTablesFields
                .Clear()
                .Columns.Add("Table")
                .Columns.Add("Value")
                .Columns.Add("Description")
                .Columns.Add("Type")
                .Columns.Add("Length")
            End With

            Dim DR As DataRow

            DR = modGlobal._HRSPAYTablesFields.NewRow()
            DR("Table") = "*SC"
            DR("Value") = ""
            DR("Description") = ""
            DR("Type") = ""
            DR("Length") = ""
            modGlobal._HRSPAYTablesFields.Rows.Add(DR)

            DR = modGlobal._HRSPAYTablesFields.NewRow()
            DR("Table") = "*SC"
            DR("Value") = "DEGREE"
            DR("Description") = "DEGREE"
            DR("Type") = ""
            DR("Length") = ""
            modGlobal._HRSPAYTablesFields.Rows.Add(DR)

            DR = modGlobal._HRSPAYTablesFields.NewRow()
            DR("Table") = "*SC"
            DR("Value") = "HOMEPHONE"
            DR("Description") = "HOMEPHONE"
            DR("Type") = ""
            DR("Length") = ""
            modGlobal._HRSPAYTablesFields.Rows.Add(DR)

            DR = modGlobal._HRSPAYTablesFields.NewRow()
            DR("Table") = "*SC"
            DR("Value") = "WORKPHONE"
            DR("Description") = "WORKPHONE"
            DR("Type") = ""
            DR("Length") = ""
            modGlobal._HRSPAYTablesFields.Rows.Add(DR)
        End If

        ' Check for user-dictionary items and exit if that's what we have
        If strTable = "*SC" Then
            ' "*SC" fields come only from the seeded rows, so no server request is made for them.
            Return ""
        End If

        Dim SearchExpression As String = ""

        ' The search expression is 32 spaces followed by the table name padded to 32, 64
        ' characters for any name up to 32 long. PadRight does not shorten a longer name, so such
        ' a name makes the expression longer.
        SearchExpression = SearchExpression & Space(32)
        SearchExpression = SearchExpression & strTable.PadRight(32, " "c)

        ' The reply header does not carry the table name, so it is kept in this shared field for
        ' the handler to tag each row.
        _CurrentDatatable = strTable

        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessDatabaseTablesFields
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessDatabaseTablesFields
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True

        Dim SearchTask As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim SearchCommand As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(SearchTask, "12", "61", STR_00, "N", SearchExpression)

        SearchSocket.SendCommand(SearchTask, SearchCommand)

        While (_IsProcessing = True)
            System.Windows.Forms.Application.DoEvents()
        End While

        Return ""

    End Function

    ''' <summary>
    ''' Reply handler for the field-list request. On status "03" it adds one blank row for the table
    ''' and then one row per returned field. Each field record holds the name in characters 1-32, a
    ''' 2-character type in 33-34 and a 6-digit length in 35-40.
    ''' </summary>
    Private Shared Sub ProcessDatabaseTablesFields(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)

        Dim TaskString As String = (MH.strTask_App.Trim() & "." & MH.strTask_Module.Trim() & "." & MH.strTask_Task.Trim() & "." & MH.strCmd & "." & MH.strOption)

        Dim bSearch As Boolean = (TaskString = "HRE.HRMFMN2.GENERAL.12.61")

        If bSearch = True Then
            If (MH.strCmd = "12") And (MH.strOption = "61") Then

                Dim strRecs() As String = EntryPoint._SCB.Records

                ' An empty cache ends the wait with no rows added for this table.
                If strRecs(LBound(strRecs)) Is Nothing Then
                    _IsProcessing = False
                    Exit Sub
                End If

                Dim strResults() As String = EntryPoint.SplitRecords(strRecs, CInt(MH.strRec_Size), False)

                Try

                    Select Case MH.strStatus
                        Case "03"
                            Dim DR As DataRow

                            ' A blank row is added per table, so each table's field list offers an
                            ' empty choice first, just like the seeded "*SC" list.
                            DR = modGlobal._HRSPAYTablesFields.NewRow()
                            DR("Table") = _CurrentDatatable
                            DR("Value") = ""
                            DR("Description") = ""
                            DR("Type") = ""
                            DR("Length") = ""
                            modGlobal._HRSPAYTablesFields.Rows.Add(DR)

                            For intIndex As Integer = 0 To UBound(strResults)
                                DR = modGlobal._HRSPAYTablesFields.NewRow()
                                DR("Table") = _CurrentDatatable
                                DR("Value") = Trim(Mid(strResults(intIndex), 1, 32))
                                DR("Description") = Mid(strResults(intIndex), 1, 32)
                                DR("Type") = Mid(strResults(intIndex), 33, 2)
                                ' CInt strips leading zeros. For example, "000012" becomes "12". A
                                ' non-numeric length throws into the Catch below, which detaches
                                ' the handlers and ends the wait, and any rows added before the
                                ' bad record are kept.
                                DR("Length") = CInt(Mid(strResults(intIndex), 35, 6)).ToString()
                                modGlobal._HRSPAYTablesFields.Rows.Add(DR)
                            Next

                            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessDatabaseTablesFields
                            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                            _IsProcessing = False

                        Case "04"
                            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessDatabaseTablesFields
                            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                            _IsProcessing = False

                        Case "05"
                            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessDatabaseTablesFields
                            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                            _IsProcessing = False

                        Case Else
                            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessDatabaseTablesFields
                            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                    End Select
                Catch ex As Exception
                    ' Ends the wait on any error, so the caller is not left looping.
                    RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessDatabaseTablesFields
                    RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                    _IsProcessing = False
                End Try

            End If
        End If


    End Sub

    ''' <summary>
    ''' Asks the server whether one item exists, using command 12 option 62, and returns True only
    ''' if the reply has status "03" and its first record starts with "Y".
    ''' </summary>
    Friend Shared Function VerifySCItem(ByRef SearchSocket As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy, ByVal strItem As String) As Boolean

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        EntryPoint._SCB.SuppressStatus = True

        Dim SearchExpression As String = ""

        ' The search expression is 128 spaces followed by the item padded to 32, 160 characters
        ' for an item up to 32 long.
        SearchExpression = SearchExpression & Space(128)
        SearchExpression = SearchExpression & strItem.PadRight(32, " "c)

        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessDatabaseSCItem
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessDatabaseSCItem
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        ' Reset before sending, so an empty reply or a status other than "03" leaves the result
        ' False.
        _RecordExists = False
        _IsProcessing = True

        Dim SearchTask As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim SearchCommand As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(SearchTask, "12", "62", STR_00, "N", SearchExpression)

        SearchSocket.SendCommand(SearchTask, SearchCommand)

        While (_IsProcessing = True)
            System.Windows.Forms.Application.DoEvents()
        End While

        Return _RecordExists

    End Function

    ''' <summary>
    ''' Reply handler for the item check. It sets _RecordExists from the first character of the
    ''' first record when the status is "03".
    ''' </summary>
    Private Shared Sub ProcessDatabaseSCItem(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)

        Dim TaskString As String = (MH.strTask_App.Trim() & "." & MH.strTask_Module.Trim() & "." & MH.strTask_Task.Trim() & "." & MH.strCmd & "." & MH.strOption)
        Dim bSearch As Boolean = (TaskString = "HRE.HRMFMN2.GENERAL.12.62")

        If bSearch = True Then
            If (MH.strCmd = "12") And (MH.strOption = "62") Then

                Dim strRecs() As String = EntryPoint._SCB.Records

                ' An empty cache ends the wait with _RecordExists still False.
                If strRecs(LBound(strRecs)) Is Nothing Then
                    _IsProcessing = False
                    Exit Sub
                End If

                Dim strResults() As String = EntryPoint.SplitRecords(strRecs, CInt(MH.strRec_Size), False)

                Try

                    Select Case MH.strStatus
                        Case "03"
                            ' Only the first record's first character matters. For example, a
                            ' record "Y..." gives True, and "N" or a blank gives False.
                            If Mid(strResults(0), 1, 1) = "Y" Then
                                _RecordExists = True
                            Else
                                _RecordExists = False
                            End If

                            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessDatabaseSCItem
                            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                            _IsProcessing = False

                        Case "04"
                            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessDatabaseSCItem
                            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                            _IsProcessing = False

                        Case "05"
                            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessDatabaseSCItem
                            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                            _IsProcessing = False

                        Case Else
                            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessDatabaseSCItem
                            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                    End Select
                Catch ex As Exception
                    ReDim modGlobal._JobCodes(0)
                End Try

            End If
        End If


    End Sub

    ''' <summary>
    ''' Sends a fiscal year and a list of codes with command 13 option 01 to task
    ''' HRE.HRMFMNT.GENERAL, and returns _PayrollCodes once the reply handler clears _IsProcessing.
    ''' </summary>
    Public Shared Function CallForPayrolls(ByVal FY As String, Codes() As String) As String()

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()

        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForPayrolls
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForPayrolls
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True

        ' The codes are added straight after FY with no separators. For example, FY "24" with
        ' codes {"AB","CD"} gives "24ABCD", so the code widths decide where each one starts.
        Dim requestText As String = FY
        ' The result array is sized to the same upper bound as Codes, giving one slot per code for
        ' a zero-based array, before the request is sent.
        ReDim _PayrollCodes(UBound(Codes))

        For i As Integer = LBound(Codes) To UBound(Codes)
            requestText = requestText & Codes(i)
        Next

        Dim TaskInfo As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMNT", "GENERAL")
        Dim CommandInfo As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(TaskInfo, "13", "01", STR_00, "N", requestText)

        ' The code count goes in its own command parameter. For the example above it is "2".
        CommandInfo.MessParm_4_2 = Codes.Length.ToString
        EntryPoint._MySocketProxy.SendCommand(TaskInfo, CommandInfo)

        While (_IsProcessing = True)
            System.Windows.Forms.Application.DoEvents()
        End While

        ' Returns the shared array itself, so a later call to this method re-dimensions
        ' _PayrollCodes but leaves an array already returned to a caller unchanged.
        Return _PayrollCodes

    End Function


End Class
