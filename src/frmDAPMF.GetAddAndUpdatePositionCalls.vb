' Builds fixed-width position and account requests, sends them through the shared socket proxy,
' and holds the form until a reply handler signals that it is done. Each sender pads a buffer and
' writes "DAP ", district, year and position code at fixed columns. It then registers a reply
' handler plus HandleTimeout on EntryPoint._SCB, sets _IsProcessing, sends the command and pumps
' Windows messages with DoEvents until a handler clears that flag. The reply handlers act only on
' messages whose task and command signature matches their request. They fill _PositionRecord or
' _SupPositionRecord, collect server text in _SaveMsg, and on a terminal status call
' remDatabaseEventHandles and release the wait. Every function here returns Nothing, so callers
' read results from these shared fields.
Imports VB = Microsoft.VisualBasic
Imports TELTANORSystem
Imports TELTANORSystem.Security
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.TELTANORNetBase.NetWorkTools
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.GUI
Imports TELTANORSystem.GUI.Controls
Partial Public Class frmDAPMF
    Inherits Form
    Implements _IComplicatedMasterFile


#Region "Form Variables"
#End Region    ' Form Variables

#Region "Local Variables"

#End Region

    ''' <summary>
    ''' Satisfies the interface but ignores pvarData; nothing is stored.
    ''' </summary>
    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
    End Sub

    Public Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        ' Always returns False and never writes msg.
        Verify = False
    End Function

#Region "Get Position Record"
    ' Get the Position Record.
    Private Function GetPositionRecord(Optional ByVal SupPosition As String = "", Optional ByVal SupFY As String = "") As String()

        ' Never reassigned, so the result is Nothing; the fetched record arrives through the
        ' callback in _PositionRecord or _SupPositionRecord.
        GetPositionRecord = Nothing
        ' Every request in this file first turns caching off, resets the callback's records and
        ' re-enables status display on the shared EntryPoint._SCB.
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING

        EntryPoint._SCB.ResetRecords()
        EntryPoint._SCB.SuppressStatus = False

        Dim strSendString As String = ""

        ' Any exception while building the request is swallowed, and the request is still sent
        ' with whatever columns were already written.
        Try
            ' A Mid assignment cannot lengthen a string and raises an error when its start lies
            ' past the end, so the buffer is padded to its full 18 characters first.
            strSendString = strSendString.PadRight(18, " "c)
            Mid(strSendString, 1, 4) = "DAP "

            ' Columns 5-8 and 9-12 each hold district plus two-digit year; a blank SupFY means
            ' _CurrentYear2Digits, otherwise only the first two characters of SupFY fit.
            Mid(strSendString, 5, 2) = CurrentDistrict
            If SupFY.Trim = "" Then
                Mid(strSendString, 7, 2) = _CurrentYear2Digits
            Else
                Mid(strSendString, 7, 2) = SupFY
            End If
            Mid(strSendString, 9, 2) = CurrentDistrict
            If SupFY.Trim = "" Then
                Mid(strSendString, 11, 2) = _CurrentYear2Digits
            Else
                Mid(strSendString, 11, 2) = SupFY
            End If

            If SupPosition = "" Then
                ' Without a supervising position the code is the first six characters of the combo
                ' box text, so list entries must begin with the six-character code.
                Mid(strSendString, 13, 6) = VB.Left(cboSelectPosition.Text, 6)
            Else
                ' This flag picks the reply handler registered below; this method sets it but does
                ' not clear it.
                _GettingSupPosition = True
                Mid(strSendString, 13, 6) = GetFixedLengthString(SupPosition, 6, "0"c, False)
            End If
        Catch excError As Exception

        End Try

        DisplayMessage("Getting Position Record: Registering Callback Delegate...")

        ' RemoveHandler on a delegate that is not attached does nothing, so removing before adding
        ' keeps one copy of each handler; a second copy would process every reply twice.
        If _GettingSupPosition = True Then
            RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessSupPositionRecord
            AddHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessSupPositionRecord
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
            AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
            DisplayMessage("Getting Supervising Position record: Sending query to server...")
        Else
            RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessPositionRecord
            AddHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessPositionRecord
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
            AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
            DisplayMessage("Getting Position Record: Sending query to server...")
        End If

        '   Send the record ID so we can receive back the updated record

        _SearchSocket = EntryPoint._MySocketProxy      ' Get the class object to use and initialize it 
        ' The task triple and command 05 option 01 form the signature that both position reply
        ' handlers test for.
        _SearchSocket.TaskInfo = New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim ServerCmdInfo As New ServerCommandInfo(_SearchSocket.TaskInfo, "05", "01", "00", _
                                                   "N", strSendString)

        ' The flag must be set before SendCommand, or a fast reply clearing it could be
        ' overwritten and the loop below would not end.
        _IsProcessing = True

        DisplayMessage("GetPositionRecord Query sent waiting for server..")

        With _SearchSocket
            .CommandInfo = ServerCmdInfo
            .SendCommand(.TaskInfo, .CommandInfo)
        End With

        ' DoEvents keeps the form painting and lets the callback run; the handlers in this file
        ' clear the flag only on status 03, 04 or an unknown status.
        Do Until _IsProcessing = False
            System.Windows.Forms.Application.DoEvents()
        Loop

    End Function

    ' Process the position record
    Private Sub ProcessPositionRecord(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String,
                               ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        ' The reply must carry this exact app.module.task.cmd.option string; replies for other
        ' commands pass through untouched.
        Dim _Out_CmdSignatureNoSup As String = "HRE.HRMFMN2.GENERAL.05.01"

        If _
            MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & _
            MH.strCmd & "." & MH.strOption = _Out_CmdSignatureNoSup AndAlso _
            (MH.strCmd = "05" And MH.strOption = "01") Then
            ' CInt throws on a non-numeric size or count field, so a malformed header fails before
            ' the status is examined.
            Dim intRecSize As Integer = CInt(MH.strRec_Size)
            Dim intNumRecs As Integer = CInt(MH.strNum_Recs)

            Select Case MH.strStatus
                ' Status 01 opens the reply: a new empty record replaces the old one, so nothing
                ' stale remains if no data row follows.
                Case "01"   ' OK
                    _IsProcessing = True
                    _PositionRecord = New D_DIST_POSITION

                Case "02"   ' OK...data to follow
                    _IsProcessing = True

                    ' Status 02 carries data; the record is parsed from strInfo using the proxy's
                    ' server data type only when the header counts at least one record, otherwise
                    ' the empty record from status 01 stays.
                    If intNumRecs > 0 Then
                        _PositionRecord = _PositionRecord.FromString(strInfo, EntryPoint._MySocketProxy.ServerDataType)
                    End If

                ' Statuses 03, 04 and anything else are terminal: handlers are detached and
                ' _IsProcessing cleared, which releases the wait loop in GetPositionRecord.
                Case "03"   ' End of File reached.  Done Searching  
                    DisplayMessage("")
                    remDatabaseEventHandles()
                    _IsProcessing = False

                Case "04"   ' Error encountered with Search.  Stop search 
                    DisplayMessage("")
                    remDatabaseEventHandles()
                    _IsProcessing = False

                Case Else
                    DisplayMessage("Unknown error ocurred..")
                    remDatabaseEventHandles()
                    _IsProcessing = False
            End Select
        End If
    End Sub ' ProcessPositionRecord

    ' Process the supervising position record
    Private Sub ProcessSupPositionRecord(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String,
                               ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        ' Same signature as the main position read, so which record is filled depends only on
        ' which handler GetPositionRecord registered.
        Dim _Out_CmdSignatureNoSup As String = "HRE.HRMFMN2.GENERAL.05.01"

        If _
            MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & _
            MH.strCmd & "." & MH.strOption = _Out_CmdSignatureNoSup AndAlso _
            (MH.strCmd = "05" And MH.strOption = "01") Then
            Dim intRecSize As Integer = CInt(MH.strRec_Size)
            Dim intNumRecs As Integer = CInt(MH.strNum_Recs)

            Select Case MH.strStatus
                Case "01"   ' OK
                    _IsProcessing = True
                    ' The result goes to _SupPositionRecord, leaving _PositionRecord as it was.
                    _SupPositionRecord = New D_DIST_POSITION

                Case "02"   ' OK...data to follow
                    _IsProcessing = True

                    If intNumRecs > 0 Then
                        _SupPositionRecord = _SupPositionRecord.FromString(strInfo, EntryPoint._MySocketProxy.ServerDataType)
                    End If
                Case "03"   ' End of File reached.  Done Searching  
                    DisplayMessage("")
                    remDatabaseEventHandles()
                    _IsProcessing = False

                Case "04"   ' Error encountered with Search.  Stop search 
                    DisplayMessage("")
                    remDatabaseEventHandles()
                    _IsProcessing = False

                Case Else
                    ' Unlike the main handler, an unknown status here shows the trimmed server
                    ' text.
                    DisplayMessage("Processing Position Record: Unknown error ocurred.  " & Trim(strInfo))
                    remDatabaseEventHandles()
                    _IsProcessing = False
            End Select
        End If
    End Sub ' ProcessSupPositionRecord 
#End Region


#Region "Add Position Record"
    ' Add the Position Record.
    Private Function AddPositionRecord() As String()

        ' Returns Nothing; the outcome is left in _booPositionRecordUpdated, _SaveMsg and, with
        ' the odometer on, the code written back into _PositionRecord.
        AddPositionRecord = Nothing

        ' _SaveMsg restarts with one empty slot; server messages are appended after it, so index 0
        ' stays empty.
        ReDim _SaveMsg(0)
        _SaveMsg(0) = ""

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING

        EntryPoint._SCB.ResetRecords()
        EntryPoint._SCB.SuppressStatus = False

        Dim strSendString As String = ""

        ' Errors while building are swallowed and the add is still sent.
        Try
            strSendString = strSendString.PadRight(2000, " "c)
            ' Set Record Type to be Retrieved & District and Fiscal Year for search
            Mid(strSendString, 1, 4) = "DAP "
            ' Same header layout as the read, but district and year come from the record,
            ' zero-padded: Dist 7 and Year 5 give "07" and "05"; columns 19-38 stay spaces.
            Mid(strSendString, 5, 2) = _PositionRecord.Dist.ToString.PadLeft(2, "0"c)
            Mid(strSendString, 7, 2) = _PositionRecord.Year.ToString.PadLeft(2, "0"c)
            Mid(strSendString, 9, 2) = _PositionRecord.Dist.ToString.PadLeft(2, "0"c)
            Mid(strSendString, 11, 2) = _PositionRecord.Year.ToString.PadLeft(2, "0"c)
            ' With the odometer on and no code yet, the code field is sent blank and
            ' ProcessAddPositionRecord reads the key from the reply; otherwise code 123 is sent as
            ' "000123".
            If _PositionRecord.Code = 0 And _UseOdometer = True Then
                Mid(strSendString, 13, 6) = Space(6)
            Else
                Mid(strSendString, 13, 6) = _PositionRecord.Code.ToString.PadLeft(6, "0"c)
            End If

            Dim RecordSize As Integer = D_DIST_POSITION.GetSize(EntryPoint._MySocketProxy.ServerDataType)
            Dim RecString As String = _PositionRecord.AsString(EntryPoint._MySocketProxy.ServerDataType)

            ' The serialized record starts at column 39; Mid replaces at most the shorter of
            ' RecordSize and RecString's length and never extends the 2000-character buffer.
            Mid(strSendString, 39, RecordSize) = RecString

        Catch excError As Exception

        End Try

        DisplayMessage("Registering Callback Delegate..")
        ' Added without a prior RemoveHandler, so handlers from the previous request must already
        ' be detached by remDatabaseEventHandles or a reply would be handled more than once.
        AddHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessAddPositionRecord
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        DisplayMessage("Sending update to server..")
        '   Send the record ID so we can receive back the updated record

        _SearchSocket = EntryPoint._MySocketProxy      ' Get the class object to use and initialize it 
        _SearchSocket.TaskInfo = New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' Command 05, option 04, subfunction 01 marks a position add; its reply signature ends in
        ' .05.04, the same as the account add.
        Dim ServerCmdInfo As New ServerCommandInfo(_SearchSocket.TaskInfo, "05", "04", "01", _
                                                   "N", strSendString)

        _IsProcessing = True

        With _SearchSocket
            .CommandInfo = ServerCmdInfo
            .SendCommand(.TaskInfo, .CommandInfo)
        End With


        DisplayMessage("Waiting for server..")

        Do Until _IsProcessing = False
            System.Windows.Forms.Application.DoEvents()
        Loop

    End Function ' AddPositionRecord()

    Private Sub ProcessAddPositionRecord(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String,
                               ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        ' ProcessAddAccountRecord tests the same signature, so only one of the two should be
        ' attached at a time.
        Dim _Out_CmdSignatureNoSup As String = "HRE.HRMFMN2.GENERAL.05.04"

        If _
            MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & _
            MH.strCmd & "." & MH.strOption = _Out_CmdSignatureNoSup AndAlso _
            (MH.strCmd = "05" And MH.strOption = "04") Then
            Dim intRecSize As Integer = CInt(MH.strRec_Size)
            Dim intNumRecs As Integer = CInt(MH.strNum_Recs)

            Select Case MH.strStatus
                Case "01"   ' OK
                    _IsProcessing = True
                    ' The updated flag stays False until a status-02 reply arrives.
                    _booPositionRecordUpdated = False
                Case "02"   ' OK...data to follow
                    Dim strTemp As String
                    Dim intPos As Integer

                    If Trim(strInfo).Length > 0 Then

                        ' Both branches grow the array by one slot, so each non-blank message goes
                        ' to the new last index; after the reset in AddPositionRecord the first
                        ' message lands at index 1.
                        If _SaveMsg.Length = 1 AndAlso _SaveMsg(0).Length > 0 Then
                            ReDim Preserve _SaveMsg(_SaveMsg.Length)
                        Else
                            ReDim Preserve _SaveMsg(_SaveMsg.Length)
                        End If

                        _SaveMsg(_SaveMsg.Length - 1) = strInfo.Trim
                    End If

                    ' The key is the text after "KEY:", trimmed, with its first four characters
                    ' dropped: "KEY: 0705000123" yields "000123". Without "KEY:", InStr gives 0
                    ' and slicing starts at the fourth character of the whole message.
                    strTemp = Trim(strInfo)
                    intPos = InStr(strTemp, "KEY:")
                    strTemp = Trim(Mid(strTemp, intPos + 4))
                    strTemp = Mid(strTemp, 4 + 1)
                    ' Only with the odometer on is the key written back, to _PositionRecord.Code
                    ' for D-DIST-POSITION or _RequiredRecord.Position for D-PC-POS-REQ; CInt
                    ' throws if the text is not numeric.
                    If _UseOdometer = True Then
                        If strInfo.Contains("D-DIST-POSITION") Then
                            _PositionRecord.Code = CInt(strTemp)
                        ElseIf strInfo.Contains("D-PC-POS-REQ") Then
                            _RequiredRecord.Position = CInt(strTemp)
                        End If
                    End If
                    _IsProcessing = True
                    ' Any status-02 reply marks the add as done, even when strInfo is blank.
                    _booPositionRecordUpdated = True

                Case "03"   ' End of File reached.  Done Searching  
                    DisplayMessage("")
                    remDatabaseEventHandles()
                    _IsProcessing = False

                Case "04"   ' Error encountered with Search.  Stop search 
                    ' An error reply is also kept in _SaveMsg and shown raw in a message box
                    ' before the wait ends; _booPositionRecordUpdated keeps whatever earlier
                    ' replies set.
                    If Trim(strInfo).Length > 0 Then

                        If _SaveMsg.Length = 1 AndAlso _SaveMsg(0).Length > 0 Then
                            ReDim Preserve _SaveMsg(_SaveMsg.Length)
                        Else
                            ReDim Preserve _SaveMsg(_SaveMsg.Length)
                        End If

                        _SaveMsg(_SaveMsg.Length - 1) = strInfo.Trim
                    End If
                    DisplayMessage("Add failed.")
                    System.Windows.Forms.MessageBox.Show(strInfo, ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    remDatabaseEventHandles()
                    _IsProcessing = False

                Case Else
                    DisplayMessage("Unknown error ocurred..")
                    remDatabaseEventHandles()
                    _IsProcessing = False
            End Select
        End If
    End Sub 'ProcessAddPositionRecord

    ' Add the Account Record.
    Private Function AddAccountRecord() As String()

        ' Returns Nothing; success shows in _booAccountRecordUpdated and _SaveMsg.
        AddAccountRecord = Nothing

        ' _SaveMsg is created only when Nothing, so messages left by an AddPositionRecord call
        ' just before are kept and account replies are appended after them.
        If _SaveMsg Is Nothing Then
            ReDim _SaveMsg(0)
            _SaveMsg(0) = ""
        End If

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING

        EntryPoint._SCB.ResetRecords()
        EntryPoint._SCB.SuppressStatus = False

        With internalMoneyControl
            .DisplayZeroWhenEmpty = False
            .DisplayDollarSign = False
            .DisplayCommas = False
            .MoneyPrecision = 2
            .AllowNegativeNumbers = False
            .UnformattedLength = 5
        End With

        Dim strSendString As String = ""

        Try
            ' 2006 characters leave 1968 after the 38-column header, room for 24 entries of 82
            ' characters; Mid never lengthens the buffer, so text from a 25th entry onward is cut
            ' off.
            strSendString = strSendString.PadRight(2006, " "c)
            ' Set Record Type to be Retrieved & District and Fiscal Year for search
            Mid(strSendString, 1, 4) = "DAP "
            Mid(strSendString, 5, 2) = _PositionRecord.Dist.ToString.PadLeft(2, "0"c)
            Mid(strSendString, 7, 2) = _PositionRecord.Year.ToString.PadLeft(2, "0"c)
            Mid(strSendString, 9, 2) = _PositionRecord.Dist.ToString.PadLeft(2, "0"c)
            Mid(strSendString, 11, 2) = _PositionRecord.Year.ToString.PadLeft(2, "0"c)
            ' The code is always written zero-padded, so the position must already have one, for
            ' example read back by ProcessAddPositionRecord when the odometer is on.
            Mid(strSendString, 13, 6) = _PositionRecord.Code.ToString.PadLeft(6, "0"c)

            Dim intRecSize As Integer = 82
            Dim intTotSize As Integer = 0
            Dim strRecString As String = ""
            Dim intcnt As Integer = 0
            'Now build the save string from the array.  Account records already only take up
            'the actual accounts in use.
            For intcnt = 0 To UBound(_AccountRecord)
                ' Each account becomes an 82-character entry: percent 1-5, account class 6-65,
                ' work-location flag 66, start date 67-74, end date 75-82.
                intTotSize += intRecSize
                Dim strTemp As String = ""
                strTemp = strTemp.PadRight(82, " "c)
                Me.internalMoneyControl.ClipText = _AccountRecord(intcnt).Percent.ToString
                Mid(strTemp, 1, 5) = Me.internalMoneyControl.UnformattedValue
                Mid(strTemp, 6, 60) = _AccountRecord(intcnt).Acctclass.ToString.PadRight(60)
                Mid(strTemp, 66, 1) = _AccountRecord(intcnt).WkLocFlag.ToString.PadRight(1)
                ' Dates go out as CCYYMMDD; a zero date leaves its eight columns as spaces.
                If Not isZeroDate(_AccountRecord(intcnt).DateStart) Then
                    Mid(strTemp, 67, 8) = getCCYYMMDDStringFromDate(_AccountRecord(intcnt).DateStart)
                End If
                If Not isZeroDate(_AccountRecord(intcnt).DateEnd) Then
                    Mid(strTemp, 75, 8) = getCCYYMMDDStringFromDate(_AccountRecord(intcnt).DateEnd)
                End If
                strRecString &= strTemp
            Next
            ' intTotSize is 82 per account, so three accounts fill 246 characters, columns 39-284.
            Mid(strSendString, 39, intTotSize) = strRecString
        Catch excError As Exception
            ' Unlike the other builders, a failure here, such as UBound on an unset
            ' _AccountRecord, is reported and the function exits before any handler is attached or
            ' command sent.
            _booAccountRecordUpdated = False
            DisplayMessage("Add failed.")
            System.Windows.Forms.MessageBox.Show(excError.Message, ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try

        DisplayMessage("Registering Callback Delegate..")
        AddHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessAddAccountRecord
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        DisplayMessage("Sending update to server..")
        '   Send the record ID so we can receive back the updated record

        _SearchSocket = EntryPoint._MySocketProxy      ' Get the class object to use and initialize it 
        _SearchSocket.TaskInfo = New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' Subfunction 02 sets the account add apart from the position add; both use command 05
        ' option 04.
        Dim ServerCmdInfo As New ServerCommandInfo(_SearchSocket.TaskInfo, "05", "04", "02", _
                                                   "N", strSendString)

        _IsProcessing = True

        With _SearchSocket
            .CommandInfo = ServerCmdInfo
            .SendCommand(.TaskInfo, .CommandInfo)
        End With

        DisplayMessage("Waiting for server..")

        ' Same wait as the other senders: only a terminal status in ProcessAddAccountRecord clears
        ' the flag.
        Do Until _IsProcessing = False
            System.Windows.Forms.Application.DoEvents()
        Loop

    End Function ' AddAccountRecord()

    Private Sub ProcessAddAccountRecord(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String,
                               ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        ' Matches the position-add signature too, so this handler must not be attached while
        ' ProcessAddPositionRecord is.
        Dim _Out_CmdSignatureNoSup As String = "HRE.HRMFMN2.GENERAL.05.04"

        If _
            MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & _
            MH.strCmd & "." & MH.strOption = _Out_CmdSignatureNoSup AndAlso _
            (MH.strCmd = "05" And MH.strOption = "04") Then
            Dim intRecSize As Integer = CInt(MH.strRec_Size)
            Dim intNumRecs As Integer = CInt(MH.strNum_Recs)

            Select Case MH.strStatus
                Case "01"   ' OK
                    _IsProcessing = True
                    _booAccountRecordUpdated = False
                Case "02"   ' OK...data to follow
                    If Trim(strInfo).Length > 0 Then

                        ' Grows _SaveMsg by one slot, so each non-blank message is appended after
                        ' any left by the position add.
                        If _SaveMsg.Length = 1 AndAlso _SaveMsg(0).Length > 0 Then
                            ReDim Preserve _SaveMsg(_SaveMsg.Length)
                        Else
                            ReDim Preserve _SaveMsg(_SaveMsg.Length)
                        End If

                        _SaveMsg(_SaveMsg.Length - 1) = strInfo.Trim
                    End If

                    _IsProcessing = True
                    _booAccountRecordUpdated = True

                Case "03"   ' End of File reached.  Done Searching  
                    ' End-of-file also counts as success, so the flag is True even when no
                    ' status-02 reply came.
                    _booAccountRecordUpdated = True
                    DisplayMessage("")
                    remDatabaseEventHandles()
                    _IsProcessing = False

                Case "04"   ' Error encountered with Search.  Stop search 
                    ' An error reply is stored, shown raw and ends the wait; the updated flag
                    ' keeps its earlier value.
                    If Trim(strInfo).Length > 0 Then

                        If _SaveMsg.Length = 1 AndAlso _SaveMsg(0).Length > 0 Then
                            ReDim Preserve _SaveMsg(_SaveMsg.Length)
                        Else
                            ReDim Preserve _SaveMsg(_SaveMsg.Length)
                        End If

                        _SaveMsg(_SaveMsg.Length - 1) = strInfo.Trim
                    End If
                    DisplayMessage("Add failed.")
                    System.Windows.Forms.MessageBox.Show(strInfo, ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    remDatabaseEventHandles()
                    _IsProcessing = False

                Case Else
                    DisplayMessage("Unknown error ocurred..")
                    remDatabaseEventHandles()
                    _IsProcessing = False
            End Select
        End If
    End Sub 'ProcessAddAccountRecord

#End Region

#Region "Update Position Record"
    ' Update the Position record.
    Private Function UpdatePositionRecord() As String()

        ' Returns Nothing; replies are handled by ProcessUpdatePositionRecord.
        UpdatePositionRecord = Nothing

        ' Server messages for this update start over from one empty slot.
        ReDim _SaveMsg(0)
        _SaveMsg(0) = ""

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING

        EntryPoint._SCB.ResetRecords()
        EntryPoint._SCB.SuppressStatus = False

        Dim strSendString As String = ""

        Try
            strSendString = strSendString.PadRight(2000, " "c)
            ' Set Record Type to be Retrieved & District and Fiscal Year for search
            Mid(strSendString, 1, 4) = "DAP "
            Mid(strSendString, 5, 2) = _PositionRecord.Dist.ToString.PadLeft(2, "0"c)
            Mid(strSendString, 7, 2) = _PositionRecord.Year.ToString.PadLeft(2, "0"c)
            Mid(strSendString, 9, 2) = _PositionRecord.Dist.ToString.PadLeft(2, "0"c)
            Mid(strSendString, 11, 2) = _PositionRecord.Year.ToString.PadLeft(2, "0"c)
            ' Unlike the add, the code field is always the zero-padded existing code.
            Mid(strSendString, 13, 6) = _PositionRecord.Code.ToString.PadLeft(6, "0"c)

            Dim RecordSize As Integer = D_DIST_POSITION.GetSize(EntryPoint._MySocketProxy.ServerDataType)
            Dim RecString As String = _PositionRecord.AsString(EntryPoint._MySocketProxy.ServerDataType)

            ' Same placement as the add: the record goes at column 39, limited by the
            ' 2000-character buffer.
            Mid(strSendString, 39, RecordSize) = RecString

        Catch excError As Exception

        End Try

        DisplayMessage("Registering Callback Delegate..")
        ' Added without a prior RemoveHandler, so earlier handlers must already be detached.
        AddHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessUpdatePositionRecord
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        DisplayMessage("Sending update to server..")
        '   Send the record ID so we can receive back the updated record

        _SearchSocket = EntryPoint._MySocketProxy      ' Get the class object to use and initialize it 
        _SearchSocket.TaskInfo = New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' Command 05, option 02, subfunction 01 marks a position update.
        Dim ServerCmdInfo As New ServerCommandInfo(_SearchSocket.TaskInfo, "05", "02", "01", _
                                                   "N", strSendString)

        _IsProcessing = True

        With _SearchSocket
            .CommandInfo = ServerCmdInfo
            .SendCommand(.TaskInfo, .CommandInfo)
        End With


        DisplayMessage("Waiting for server..")

        ' The loop ends only when the update reply handler clears _IsProcessing.
        Do Until _IsProcessing = False
            System.Windows.Forms.Application.DoEvents()
        Loop

    End Function

#End Region

End Class
