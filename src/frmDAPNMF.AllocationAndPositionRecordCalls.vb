' Reads and writes position allocation rows, job function rows and position records through the
' form's socket proxy, with one shared callback object, _SCB. Each request method turns off
' caching, resets _SCB, builds a fixed-width query and swaps _SCB's NotifyProcessCommand handler
' to its matching Process* callback (plus HandleTimeout). It then sends the command and pumps
' DoEvents until that callback clears _IsProcessing. The callbacks read a status code from the
' message header: 01 starts a reply, 02 carries data, and 03, 04 or anything else ends the wait.
' The results land in form fields that other code reads, so these requests have to run one after
' another. GetPosAllocationRecords also chains into GetJobFunctionRecords once it finishes.
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy
Imports TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.ExtendedControls
Imports TELTANORSystem.Databases
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.Databases.TELTANOROdbc.TELTANOR_DBFields
Imports System.Text

Partial Class frmDAPNMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region " Ctrl variables "

#End Region

#Region "Private declarations"

#End Region

#Region " Interface Methods "

    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
    End Sub

    Public Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        Return False
    End Function

#End Region

#Region " Socket Retrieve Methods "

    ''' <summary>
    ''' Loads the allocation rows for the position already held in _PositionRecord, so
    ''' GetPositionRecord must run first. The method returns at once unless the server data type is
    ''' "QDBI". In that case the old array is left alone and job functions are not reloaded.
    ''' </summary>
    Private Sub GetPosAllocationRecords()
        If _MySocketProxy.ServerDataType <> "QDBI" Then Exit Sub
        ' Cleared so that the first status 02 packet starts a new array instead of appending to
        ' rows from an earlier position.
        _PosAllocationRecords = Nothing

        '''''' Set the caching mode for the _SCB object
        _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING

        '''''' Reset the _SCB object
        _SCB.ResetRecords()
        ' Lets _SCB report status for this request, because an earlier call may have left it
        ' suppressed.
        _SCB.SuppressStatus = False

        ' The query is a 3-character district, the full year, and the 6-digit position code. Any
        ' exception while building it is swallowed, and whatever part was built is still sent.
        Dim query$ = ""
        Try

            '''''' Create the query and send it to the SERVER
            query$ = query$ & GetFixedLengthString(UserDiNo, 3)
            query$ = query$ & getFullYear(CurrentYear2Digits)
            ' The code is left-padded with zeros, so position 123 becomes "000123".
            query$ = query$ & _PositionRecord.Code.ToString.PadLeft(6, "0"c)

        Catch ex As Exception
        End Try
        DisplayMessage("Getting Allocation Records: Registering Callback Delegate...")
        ' Removing before adding keeps each handler attached once. If a handler were added twice,
        ' VB would call it twice per packet and every record would be appended twice.
        RemoveHandler _SCB.NotifyProcessCommand, AddressOf ProcessGetPosAllocationRecords
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessGetPosAllocationRecords
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        DisplayMessage("Getting Allocation Records: Sending query to server...")

        _SearchSocket = _MySocketProxy
        ' The task HRE.HRPXMN.GENERAL with command 04, option 18 must match the cmpString that
        ' ProcessGetPosAllocationRecords checks, or every reply is ignored.
        _SearchSocket.TaskInfo = New ServerTaskInfo("HRE", "HRPXMN", "GENERAL")
        Dim CommandInfo As New ServerCommandInfo(_SearchSocket.TaskInfo, "04", "18", "00", "N", query)

        ' Set before sending so the wait loop below cannot exit before the reply arrives; only a
        ' callback clears it.
        _IsProcessing = True

        With _SearchSocket
            .CommandInfo = CommandInfo
            .SendCommand(.TaskInfo, .CommandInfo)
        End With

        DisplayMessage("Getting Allocation Records: Query sent; waiting for server...")
        ' Busy-waits while keeping the form responsive. Other UI events can run here, including
        ' ones that start another request on the same _SCB.
        While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While

        ' Job function rows are refreshed every time allocation rows are fetched, and only after
        ' the allocation reply has finished.
        GetJobFunctionRecords()

    End Sub

    ''' <summary>
    ''' Parses allocation reply packets into _PosAllocationRecords. Data may arrive in several
    ''' status 02 packets, and each one is appended to the array.
    ''' </summary>
    Private Sub ProcessGetPosAllocationRecords(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        ' Task parts are trimmed before comparing, but command and option are not, so "04 " would
        ' not match.
        Dim cmpString$ = "HRE.HRPXMN.GENERAL.04.18"

        '''''' Ensure this is the correct response for this method
        If (MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption) <> cmpString Then Exit Sub
        If MH.strCmd = "04" And MH.strOption = "18" Then

            '''''' Retreive the header parameters from the message
            Dim iSize As Integer = CInt(MH.strRec_Size)
            Dim iNumRecs As Integer = CInt(MH.strNum_Recs)
            Dim strValues As String() = Nothing
            Dim i As Integer

            '''''' Based on the status code, handle it accordingly
            Select Case MH.strStatus
                ' Status 01 marks the start of the reply and clears only the scratch record; the
                ' array itself was cleared by GetPosAllocationRecords.
                Case "01"
                    _IsProcessing = True
                    _PosAllocationRecord = Nothing
                Case "02"
                    _IsProcessing = True
                    ' A data packet reporting zero records is ignored, and the wait continues.
                    If iNumRecs <= 0 Then Exit Sub
                    ' The packet body is cut into pieces using the record size from the header,
                    ' and each piece is parsed separately below.
                    strValues = SplitRecords({strInfo}, iSize)
                    ' The array grows by one slot per piece, and i points at the first free slot.
                    ' For example, 5 existing rows and a 3-piece packet give i = 5 and slots 0 to
                    ' 7.
                    If _PosAllocationRecords Is Nothing Then
                        ReDim _PosAllocationRecords(strValues.Length - 1)
                        i = 0
                    Else
                        i = _PosAllocationRecords.Length
                        ReDim Preserve _PosAllocationRecords(_PosAllocationRecords.Length + strValues.Length - 1)
                    End If
                    For j = 0 To strValues.Length - 1
                        ' Blank pieces are skipped, so i counts only the rows actually parsed.
                        If Trim(strValues(j)) <> "" Then
                            ' Each piece is parsed through the scratch field _PosAllocationRecord,
                            ' according to the server data type, and then copied into the array.
                            _PosAllocationRecord = _PosAllocationRecord.FromString(strValues(j), _MySocketProxy.ServerDataType)
                            _PosAllocationRecords(i) = _PosAllocationRecord
                            i += 1
                        End If
                    Next
                    ' Shrinks the array to the rows actually parsed. With 8 slots and one blank
                    ' piece, i = 7 keeps slots 0 to 6. If every piece is blank and the array
                    ' started empty, i = 0 gives ReDim(-1), a zero-length array.
                    ReDim Preserve _PosAllocationRecords(i - 1)
                ' Status 03 is the normal end of the reply. Status 04 also ends the wait without
                ' an error message, and any other status is treated as an error; all three release
                ' the handlers and clear _IsProcessing.
                Case "03"
                    DisplayMessage("")
                    remDatabaseEventHandles()
                    _IsProcessing = False
                Case "04"
                    DisplayMessage("")
                    remDatabaseEventHandles() 'Remove the handlers before leaving the method
                    _IsProcessing = False
                Case Else                                   'Unknown command
                    DisplayMessage("Unknown error ocurred..")
                    remDatabaseEventHandles()
                    _IsProcessing = False
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Saves _PosAllocationRecords with command 05, option 18, in batches of at most 30. It returns
    ''' Nothing when there are no rows. Otherwise, the first entry holds a running success count
    ''' once any batch succeeds, and a failure message is appended after it. The first failed batch
    ''' stops the loop, so later batches are never sent.
    ''' </summary>
    Private Function AddPosAllocationRecord() As String()
        Dim retVal() As String = Nothing
        Dim i As Integer
        Dim Imax As Integer
        Dim j As Integer
        Dim Jmax As Integer
        Dim sbValues As StringBuilder
        Dim TotalCount As Integer

        _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        _SCB.SuppressStatus = False

        Dim strDistrict$ = UserDiNo
        Dim strYear$ = CurrentYear2Digits
        Dim strPosNo$ = ""
        Dim strCmnd$ = ""
        _PosAllocationupdateMsg = ""

        If _PosAllocationRecords Is Nothing OrElse _PosAllocationRecords.Length = 0 Then
            Return Nothing
        Else
            ' District, year and position for the header come only from the first row, so every
            ' row is sent under that one position.
            strDistrict = GetFixedLengthString(_PosAllocationRecords(0).PcpaDiNo, 3)
            strYear = getFullYear(_PosAllocationRecords(0).PcpaYrNo)
            strPosNo = GetFixedLengthString(_PosAllocationRecords(0).PcpaPosition, 6)
        End If

        Imax = _PosAllocationRecords.Length

        ' Example: with 65 rows, i takes the values 0, 30 and 60, and the last batch holds 5 rows.
        For i = 0 To Imax - 1 Step 30
            ' Reset for each batch; only a status 02 reply for this batch sets it to True.
            _booPosAllocationRecordUpdated = False
            sbValues = New StringBuilder

            For j = 0 To 29
                ' Stops a short final batch. At i = 60 with Imax = 65, the loop exits when j
                ' reaches 5.
                If i + j = Imax Then Exit For
                sbValues.Append(_PosAllocationRecords(i + j).AsString(_MySocketProxy.ServerDataType))
            Next
            ' After a full batch, the For loop leaves j at 30, so Jmax holds the number of rows in
            ' the batch: 30, or 5 for the last batch of 65.
            Jmax = j

            '''''' Reset the MySocketCallBack object
            _SCB.ResetRecords()

            ' The header is district, year, position, a 3-character row count and 20 spaces; the
            ' batch's row strings follow it back to back.
            strCmnd = strDistrict & strYear & strPosNo & GetFixedLengthString(Jmax.ToString, 3) & Space(20)
            strCmnd = strCmnd & sbValues.ToString

            '''''' Send data to server
            Dim iSize As Integer = PC_POS_ALLOCATION.GetSize(_MySocketProxy.ServerDataType)

            DisplayMessage("Registering Callback Delegate..")
            RemoveHandler _SCB.NotifyProcessCommand, AddressOf ProcessAddPosAllocationRecord
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessAddPosAllocationRecord
            AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

            DisplayMessage("Sending update to server..")
            _SearchSocket = _MySocketProxy
            _SearchSocket.TaskInfo = New ServerTaskInfo("HRE", "HRPXMN", "GENERAL")
            Dim CommandInfo As New ServerCommandInfo(_SearchSocket.TaskInfo, "05", "18", "00", "N", strCmnd)

            ' Must be set before the send, as in the other request methods, so that the wait below
            ' blocks until ProcessAddPosAllocationRecord clears it.
            _IsProcessing = True

            With _SearchSocket
                .CommandInfo = CommandInfo
                .SendCommand(.TaskInfo, .CommandInfo)
            End With
            DisplayMessage("Waiting for server..")

            While _IsProcessing
                System.Windows.Forms.Application.DoEvents()
            End While

            ' TotalCount adds up across batches, and slot 0 is overwritten each time. With 65 rows
            ' the message ends as "65 Position Allocation Records were updated successfully",
            ' while a count of 1 gives "Record was".
            If _booPosAllocationRecordUpdated Then
                TotalCount += Jmax
                If retVal Is Nothing Then ReDim retVal(0)
                Dim wasWere$ = IIf(TotalCount = 1, " was ", "s were ").ToString
                retVal(0) = TotalCount.ToString & " Position Allocation Record" & wasWere & "updated successfully"
            End If
            ' A failure text set by the callback is added after the success line, or becomes slot
            ' 0 if no batch had succeeded.
            If _PosAllocationupdateMsg <> "" Then
                If retVal Is Nothing Then
                    ReDim retVal(0)
                Else
                    ReDim Preserve retVal(retVal.Length)
                End If
                retVal(retVal.Length - 1) = _PosAllocationupdateMsg
                Exit For
            End If
        Next

        Return retVal
    End Function

    ''' <summary>
    ''' Handles replies to the batch save. Status 02 marks the batch as saved. Status 04 stores the
    ''' server's text in _PosAllocationupdateMsg, which AddPosAllocationRecord checks to stop
    ''' sending, and shows that text in an error box.
    ''' </summary>
    Private Sub ProcessAddPosAllocationRecord(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        Dim cmpString$ = "HRE.HRPXMN.GENERAL.05.18"

        '''''' Ensure this is the correct response for this method
        If (MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption) <> cmpString Then Exit Sub
        If MH.strCmd = "05" And MH.strOption = "18" Then

            '''''' Retreive the header parameters from the message
            Dim iSize As Integer = CInt(MH.strRec_Size)
            Dim iNumRecs As Integer = CInt(MH.strNum_Recs)

            '''''' Based on the status code, handle it accordingly
            Select Case MH.strStatus
                Case "01"
                    _IsProcessing = True
                    ' Status 01 starts a reply as not yet saved, so a reply that ends without a 02
                    ' packet counts as not updated.
                    _booPosAllocationRecordUpdated = False
                Case "02"
                    _IsProcessing = True
                    _booPosAllocationRecordUpdated = True
                Case "03"
                    DisplayMessage("")
                    remDatabaseEventHandles() 'Remove the handlers before leaving the method
                    _IsProcessing = False
                Case "04"
                    ' Clears the success flag even if a 02 packet was seen earlier in the same
                    ' reply.
                    _booPosAllocationRecordUpdated = False
                    _PosAllocationupdateMsg = "Position Allocation save failed: " & strInfo
                    DisplayMessage(_PosAllocationupdateMsg)
                    System.Windows.Forms.MessageBox.Show(strInfo, ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    remDatabaseEventHandles() 'Remove the handlers before leaving the method
                    _IsProcessing = False
                Case Else                                   'Unknown command
                    DisplayMessage("Unknown error ocurred..")
                    remDatabaseEventHandles()
                    _IsProcessing = False
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Loads job function rows for the user's district using command 04, option 19. The query is
    ''' the 3-character district followed by four spaces in place of a function code. Unlike the
    ''' allocation request, this one has no "QDBI" check.
    ''' </summary>
    Private Sub GetJobFunctionRecords()

        Dim strJFunction As String
        strJFunction = Space(4)
        ' Cleared so the callback builds a new array instead of appending to older rows.
        _JobFunctionRecords = Nothing

        '''''' Set the caching mode for the _SCB object
        _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING

        '''''' Reset the _SCB object
        _SCB.ResetRecords()
        _SCB.SuppressStatus = False

        _AddToJobFunctions = True
        Dim query$ = ""
        Try

            '''''' Create the query and send it to the SERVER
            query$ = query$ & GetFixedLengthString(UserDiNo, 3)
            query$ = query$ & strJFunction
        Catch ex As Exception
        End Try
        DisplayMessage("Getting Job Function Records: Registering Callback Delegate...")
        RemoveHandler _SCB.NotifyProcessCommand, AddressOf ProcessGetJobFunctionRecords
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessGetJobFunctionRecords
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        DisplayMessage("Getting Job Function Records: Sending query to server...")

        _SearchSocket = _MySocketProxy
        _SearchSocket.TaskInfo = New ServerTaskInfo("HRE", "HRPXMN", "GENERAL")
        Dim CommandInfo As New ServerCommandInfo(_SearchSocket.TaskInfo, "04", "19", "00", "N", query)

        _IsProcessing = True

        With _SearchSocket
            .CommandInfo = CommandInfo
            .SendCommand(.TaskInfo, .CommandInfo)
        End With

        DisplayMessage("Getting Job Function Records: Query sent; waiting for server...")
        While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While
        ' If the reply produced no rows, initJobFunctionRecord(0) is called after the wait.
        If _JobFunctionRecords Is Nothing Then
            initJobFunctionRecord(0)
        End If
        DisplayMessage("")

    End Sub

    ''' <summary>
    ''' Appends job function rows from each status 02 packet, in the same grow, parse and shrink
    ''' pattern as ProcessGetPosAllocationRecords.
    ''' </summary>
    Private Sub ProcessGetJobFunctionRecords(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        Dim cmpString$ = "HRE.HRPXMN.GENERAL.04.19"

        '''''' Ensure this is the correct response for this method
        If (MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption) <> cmpString Then Exit Sub
        If MH.strCmd = "04" And MH.strOption = "19" Then

            '''''' Retreive the header parameters from the message
            Dim iSize As Integer = CInt(MH.strRec_Size)
            Dim iNumRecs As Integer = CInt(MH.strNum_Recs)
            Dim strValues As String()
            Dim i As Integer
            Dim tempRec As JOB_FUNCTION

            '''''' Based on the status code, handle it accordingly
            Select Case MH.strStatus
                Case "01"
                    _IsProcessing = True
                Case "02"
                    _IsProcessing = True
                    If iNumRecs <= 0 Then Exit Sub
                    ' The record width comes from this packet's header, so each packet is split on
                    ' its own.
                    strValues = SplitRecords(New String() {strInfo}, iSize)
                    If _JobFunctionRecords Is Nothing Then
                        ReDim _JobFunctionRecords(strValues.Length - 1)
                        i = 0
                    Else
                        i = _JobFunctionRecords.Length
                        ' Example: 10 existing rows and a 4-piece packet give i = 10 and slots 0
                        ' to 13, trimmed later to the rows parsed.
                        ReDim Preserve _JobFunctionRecords(_JobFunctionRecords.Length + strValues.Length - 1)
                    End If
                    For j = 0 To strValues.Length - 1
                        If Trim(strValues(j)) <> "" Then
                            tempRec = Nothing
                            tempRec = tempRec.FromString(strValues(j), _MySocketProxy.ServerDataType)
                            _JobFunctionRecords(i) = tempRec
                            i += 1
                        End If
                    Next
                    ' If every piece is blank and the array started empty, i = 0 gives a
                    ' zero-length array rather than Nothing.
                    ReDim Preserve _JobFunctionRecords(i - 1)
                Case "03"
                    DisplayMessage("")
                    remDatabaseEventHandles()
                    _IsProcessing = False
                Case "04"
                    DisplayMessage("")
                    remDatabaseEventHandles() 'Remove the handlers before leaving the method
                    _IsProcessing = False
                Case Else                                   'Unknown command
                    DisplayMessage("Processing Job Function Records: Unknown error ocurred.")
                    remDatabaseEventHandles()
                    _IsProcessing = False
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Finds a job function by code, ignoring surrounding spaces and case, so " ab " matches "AB".
    ''' It returns the first match, or a new JOB_FUNCTION("") when there is no match or no rows.
    ''' </summary>
    Private Function GetFunc(ByVal func As String) As JOB_FUNCTION
        Dim tempFunc As New JOB_FUNCTION("")
        Dim tempFunc2 As JOB_FUNCTION
        Dim tmp As JOB_FUNCTION() = _JobFunctionRecords
        Dim i As Integer

        ' An empty or missing list falls through to return the blank record.
        If _JobFunctionRecords Is Nothing OrElse tmp.Length = 0 Then
        Else
            'check by code for _JobFunctionRecords
            For i = 0 To tmp.Length - 1
                tempFunc2 = _JobFunctionRecords(i)
                If Trim(tempFunc2.JbfFunction).ToUpper = Trim(func).ToUpper Then
                    tempFunc = tempFunc2
                    Exit For
                End If
            Next i
            tmp = Nothing
        End If
        Return tempFunc

    End Function

    ''' <summary>
    ''' Builds an 18-character query and fetches either the position chosen in cboSelectPosition or,
    ''' when SupPosition is given, a supervising position. SupFY, when not blank, replaces the
    ''' current year in both year slots. The Mid statement writes at most as many characters as its
    ''' source has, so a one-character district would leave a space in its slot.
    ''' </summary>
    Private Function GetPositionRecord(Optional ByVal SupPosition As String = "", Optional ByVal SupFY As String = "") As String()
        Dim retval() As String = Nothing
        Dim strPC_POSITION As String
        '**************************************************************************************
        '*                            Get Position Record
        '*  Parameters:             SupPosition, SupFY
        '*  Called Subroutines:     ProcessPositionRecord, ProcessSupPositionRecord
        '*  Description: This subroutine will retrieve the position record from the database
        '************************************************************************************
        '''''' Set the caching mode for the _SCB object
        _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING

        '''''' Reset the _SCB object
        _SCB.ResetRecords()
        _SCB.SuppressStatus = False

        Dim query$ = ""
        Try
            ' The layout is: characters 1-4 hold "DAPN", 5-6 the district, 7-8 the year, 9-10 the
            ' district again, 11-12 the year again, and 13-18 the position.
            query = query.PadRight(18, " "c)
            Mid(query, 1, 4) = "DAPN"
            Mid(query, 5, 2) = CurrentDistrict
            If SupFY.Trim = "" Then
                Mid(query, 7, 2) = CurrentYear2Digits
            Else
                Mid(query, 7, 2) = SupFY
            End If
            Mid(query, 9, 2) = CurrentDistrict
            If SupFY.Trim = "" Then
                Mid(query, 11, 2) = CurrentYear2Digits
            Else
                Mid(query, 11, 2) = SupFY
            End If
            If SupPosition = "" Then
                ' Takes the first 6 characters of the combo text and pads them with zeros, so "42
                ' Clerk" gives "42 Cle" and "12" gives "000012".
                strPC_POSITION = Strings.Left(CType(cboSelectPosition, ComboBox).Text, 6)
                Mid(query, 13, 6) = strPC_POSITION.PadLeft(6, "0"c)
            Else
                ' This flag decides below which callback receives the reply; it is reset after the
                ' wait, so the next call defaults to the main position.
                _GettingSupPosition = True
                Mid(query, 13, 6) = (SupPosition.PadLeft(6, "0"c))
            End If
        Catch ex As Exception
        End Try
        DisplayMessage("Getting Position Record: Registering Callback Delegate...")
        If _GettingSupPosition Then
            RemoveHandler _SCB.NotifyProcessCommand, AddressOf ProcessSupPositionRecord
            AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessSupPositionRecord
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            DisplayMessage("Getting Supervising Position record: Sending query to server...")
        Else
            RemoveHandler _SCB.NotifyProcessCommand, AddressOf ProcessPositionRecord
            AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessPositionRecord
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            DisplayMessage("Getting Position Record: Sending query to server...")
        End If

        _SearchSocket = _MySocketProxy
        ' Uses module HRMFMN2 with command 05, option 01; ProcessSupPositionRecord compares
        ' against exactly this string.
        _SearchSocket.TaskInfo = New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim CommandInfo As New ServerCommandInfo(_SearchSocket.TaskInfo, "05", "01", "00", "N", query)

        _IsProcessing = True

        With _SearchSocket
            .CommandInfo = CommandInfo
            .SendCommand(.TaskInfo, .CommandInfo)
        End With

        DisplayMessage("Getting Position Record: Query sent; waiting for server...")
        While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While
        _GettingSupPosition = False
        Return retval
    End Function

    ''' <summary>
    ''' Stores the single record parsed from the whole reply body in _PositionRecord. This handler
    ''' checks only command and option, not the task names.
    ''' </summary>
    Private Sub ProcessPositionRecord(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        '**************************************************************************************
        '*                             Process Position Record
        '*  Parameters:             sender      - object
        '                           MH          - MessageHeaderNET
        '                           strInfo     - String
        '                           ServerReqStatus - ServerRequestStatus
        '*  Description: This will process the socket event from the server
        '************************************************************************************
        If MH.strCmd = "05" And MH.strOption = "01" Then

            '''''' Retreive the header parameters from the message
            Dim iSize As Integer = CInt(MH.strRec_Size)
            Dim iNumRecs As Integer = CInt(MH.strNum_Recs)

            '''''' Based on the status code, handle it accordingly
            Select Case MH.strStatus
                Case "01"
                    _IsProcessing = True
                    ' Status 01 clears the previous record, so a reply with no data leaves
                    ' _PositionRecord empty.
                    _PositionRecord = Nothing
                Case "02"
                    _IsProcessing = True
                    If iNumRecs <= 0 Then Exit Sub
                    ' The whole body is parsed as one record; no splitting happens here, unlike
                    ' the list replies.
                    _PositionRecord = _PositionRecord.FromString(strInfo, _MySocketProxy.ServerDataType)
                Case "03"
                    DisplayMessage("")
                    remDatabaseEventHandles() 'Remove the handlers before leaving the method
                    _IsProcessing = False
                Case "04"
                    DisplayMessage("")
                    remDatabaseEventHandles() 'Remove the handlers before leaving the method
                    _IsProcessing = False
                Case Else                                   'Unknown command
                    DisplayMessage("Processing Position Record: Unknown error ocurred.")
                    remDatabaseEventHandles()
                    _IsProcessing = False
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Same as ProcessPositionRecord, except it checks the full task string and stores the result
    ''' in _SupPositionRecord, leaving _PositionRecord untouched.
    ''' </summary>
    Private Sub ProcessSupPositionRecord(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        Dim cmpString$ = "HRE.HRMFMN2.GENERAL.05.01"

        '''''' Ensure this is the correct response for this method
        If (MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption) <> cmpString Then Exit Sub
        If MH.strCmd = "05" And MH.strOption = "01" Then

            '''''' Retreive the header parameters from the message
            Dim iSize As Integer = CInt(MH.strRec_Size)
            Dim iNumRecs As Integer = CInt(MH.strNum_Recs)

            '''''' Based on the status code, handle it accordingly
            Select Case MH.strStatus
                Case "01"
                    _IsProcessing = True
                    _SupPositionRecord = Nothing
                Case "02"
                    _IsProcessing = True
                    If iNumRecs <= 0 Then Exit Sub
                    _SupPositionRecord = _SupPositionRecord.FromString(strInfo, _MySocketProxy.ServerDataType)
                Case "03"
                    DisplayMessage("")
                    remDatabaseEventHandles()
                    _IsProcessing = False
                Case "04"
                    DisplayMessage("")
                    remDatabaseEventHandles()
                    _IsProcessing = False
                Case Else                                   'Unknown command
                    ' Adds the server's trimmed text to the status bar message for statuses this
                    ' handler does not recognise.
                    DisplayMessage("Processing Position Record: Unknown error ocurred.  " & Trim(strInfo))
                    remDatabaseEventHandles()
                    _IsProcessing = False
            End Select
        End If

    End Sub

#End Region

End Class
