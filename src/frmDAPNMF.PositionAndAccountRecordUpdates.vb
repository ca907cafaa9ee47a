' Sends add, update and delete requests for a position record (with its required record) and add
' and update requests for a list of account records to the server, then waits for the reply. Each
' request method resets _SCB, lays out a fixed-column text buffer from _PositionRecord,
' _RequiredRecord or _AccountRecord, attaches a matching reply handler and HandleTimeout to _SCB,
' sends the command through _SearchSocket and spins in a DoEvents loop. Each handler drops replies
' whose task, command and option differ from its own, then works through the status code.
' _IsProcessing links the two: the sender sets it and the final statuses clear it. Success is
' reported through _booPositionRecordUpdated, _booRecordDeleted or _booAccountRecordUpdated rather
' than through the return value.
#Region "Imports"
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Utilities
Imports TELTANORSystem.TELTANORNetBase
#End Region

Partial Public Class frmDAPNMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Deletions"
#End Region

#Region "Add Position Record"
    ''' <summary>
    ''' Builds and sends the position add command, with option "04" and fourth argument "01", and
    ''' blocks until a reply handler ends the exchange. The outcome is left in
    ''' _booPositionRecordUpdated, which ProcessAddPositionRecord sets. A failure while building the
    ''' buffer shows the error and returns before any handler is attached or anything is sent.
    ''' </summary>
    Private Function AddPositionRecord() As String()
        'initialize caching
        _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        ' The callback object is put back into a known state before each request, so nothing from
        ' an earlier exchange carries into this one.
        _SCB.ResetRecords()
        _SCB.SuppressStatus = False


        Dim strSendBuf As String = ""
        Dim s As ServerCommandInfo

        Try
            ' DAPN MMYY MMYY 9999999 9999999999999999999999999999999999 999999999999999999999999
            strSendBuf = strSendBuf.PadRight(2000, " "c)
            'Set Task and Module
            Mid$(strSendBuf, 1, 4) = "DAPN"
            ' Mid$ writes into the padded buffer in place and never changes its length. For
            ' example, Dist 3 becomes "03" in columns 5-6. A three-digit value is not shortened by
            ' PadLeft, but Mid$ copies only its first two characters.
            Mid$(strSendBuf, 5, 2) = _PositionRecord.Dist.ToString.PadLeft(2, "0"c)
            Mid$(strSendBuf, 7, 2) = _PositionRecord.Year.ToString.PadLeft(2, "0"c)
            ' The district and year pair is written a second time in columns 9-12. With Dist 3 and
            ' Year 9, the buffer starts "DAPN03090309".
            Mid$(strSendBuf, 9, 2) = _PositionRecord.Dist.ToString.PadLeft(2, "0"c)
            Mid$(strSendBuf, 11, 2) = _PositionRecord.Year.ToString.PadLeft(2, "0"c)
            'look for PointerKey

            If _PositionRecord.Code = 0 And _UseOdometer Then
                ' With a zero code and _UseOdometer set, the key columns are sent blank rather
                ' than "000000". The reply handler then reads the key the server returns after
                ' "KEY:" and stores it back into _PositionRecord.Code.
                Mid$(strSendBuf, 13, 6) = Space(6)
            Else
                ' The code is zero-padded to six columns, so 123 is sent as "000123". Mid$ keeps
                ' only the first six characters of a longer value.
                Mid$(strSendBuf, 13, 6) = _PositionRecord.Code.ToString.PadLeft(6, "0"c)
            End If

            ' Both record lengths depend on the server's data type. They are measured with the
            ' same ServerDataType that is used to serialise the records on the next lines.
            Dim iItemLen As Integer = D_PC_POSITION.GetSize(_MySocketProxy.ServerDataType)
            Dim iItemLen1 As Integer = D_PC_POS_REQ.GetSize(_MySocketProxy.ServerDataType)
            Dim strItemData As String = _PositionRecord.AsString(_MySocketProxy.ServerDataType)
            Dim strItemData1 As String = _RequiredRecord.AsString(_MySocketProxy.ServerDataType)
            ' The two serialised records are placed back to back from column 39, leaving columns
            ' 19-38 as spaces. Mid$ replaces at most the stated length and stops at the buffer's
            ' end, so no more than 1962 characters, from column 39 to 2000, can be carried.
            Mid$(strSendBuf, 39, iItemLen + iItemLen1) = strItemData & strItemData1

        Catch ex As Exception
            MessageBox.Show(ex.Message, TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            _booPositionRecordUpdated = False
            ' Returns before AddHandler and SendCommand, so a buffer that could not be built is
            ' never sent and no handler is left attached.
            Return Nothing
        End Try

        'register delegate
        DisplayMessage("Registering Callback Delegate..")
        ' The handlers are attached before SendCommand. An event raised with no subscriber does
        ' nothing, so attaching them afterwards could lose an early reply.
        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessAddPositionRecord
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        DisplayMessage("Sending update to server..")
        _SearchSocket = _MySocketProxy

        _SearchSocket.TaskInfo = New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' Command "05" with option "04" marks this as an add. ProcessAddPositionRecord accepts
        ' only replies carrying the same app, module, task, command and option.
        s = New ServerCommandInfo(_SearchSocket.TaskInfo, "05", "04", "01", "N", strSendBuf)

        'start processing
        _IsProcessing = True

        With _SearchSocket
            .CommandInfo = s
            .SendCommand(.TaskInfo, .CommandInfo)
        End With

        'do not allow user to do anything until they 
        'get results from the server        
        DisplayMessage("Waiting for server..")

        ' DoEvents keeps the form pumping messages so the reply and timeout events can run. The
        ' loop ends only when something clears _IsProcessing, such as the final statuses in the
        ' reply handler.
        While (_IsProcessing)
            System.Windows.Forms.Application.DoEvents()
        End While

    End Function


    'Method to receive results from server and take appropriate action        
    Private Sub ProcessAddPositionRecord(ByVal sender As Object, _
                                         ByRef MH As TELTANORSocketProxy.MessageHeaderNET, _
                                         ByVal strInfo As String, _
                                         ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        ' The expected reply identity is built from the same values passed to ServerTaskInfo and
        ' ServerCommandInfo in AddPositionRecord. The header fields are trimmed before comparing,
        ' so space padding in the header does not cause a mismatch.
        Dim strTaskID As String = "HRE" & "." & "HRMFMN2" & "." & "GENERAL" & "." & "05" & "." & "04"

        ' A reply for any other task, command or option is ignored and leaves _IsProcessing
        ' unchanged, so the waiting loop keeps running.
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption <> strTaskID Then Exit Sub

        If MH.strCmd <> "05" Then Exit Sub
        If Not MH.strOption = "04" Then Exit Sub

        ' CInt raises an error if these header fields are not numeric text. Such a reply ends the
        ' handler before the status switch is reached.
        Dim iRecSize As Integer = CInt(MH.strRec_Size)
        Dim iNumRecs As Integer = CInt(MH.strNum_Recs)

        ' The status decides whether the exchange goes on. "01" and "02" keep _IsProcessing True
        ' so the sender keeps waiting, while "03", "04" and any other value detach handlers and
        ' end the wait.
        Select Case MH.strStatus
            Case "01"
                _IsProcessing = True
                _booPositionRecordUpdated = False
                Exit Sub
            Case "02"
                ' On "02" the new key is taken from the text after "KEY:", with the first four
                ' characters of that text then skipped. For example, "... KEY: 0523000123" yields
                ' "0523000123", then "000123", and CInt gives 123. If "KEY:" is absent, InStr
                ' gives 0 and reading starts at the fourth character.
                Dim strNewPointer As String = Trim(strInfo)
                Dim i As Integer = InStr(strNewPointer, "KEY:")
                strNewPointer = Trim(Mid$(strNewPointer, i + 4))
                strNewPointer = Mid$(strNewPointer, 5)
                ' The parsed key is stored only in odometer mode. The reply text decides which
                ' record receives it: the position code or the required record's position.
                If _UseOdometer Then
                    If (strInfo.Contains("D-PC-POSITION")) Then
                        _PositionRecord.Code = CInt(strNewPointer)
                    ElseIf (strInfo.Contains("D-PC-POS-REQ")) Then
                        _RequiredRecord.Position = CInt(strNewPointer)
                    End If

                End If
                ' An acknowledged record does not end the wait. _IsProcessing stays True until a
                ' "03" arrives.
                _IsProcessing = True
                _booPositionRecordUpdated = True
                Exit Sub
            ' "03" ends the exchange. It leaves the success flag as set by earlier statuses,
            ' detaches the handlers through remDatabaseEventHandles and releases the waiting loop.
            Case "03"
                DisplayMessage("")
                remDatabaseEventHandles()
                _IsProcessing = False
                Exit Sub
            ' "04" shows the server's text and ends the wait. It does not reset
            ' _booPositionRecordUpdated, which keeps whatever an earlier status set.
            Case "04" 'error ocurred and command failed                
                DisplayMessage("Add failed.")
                MessageBox.Show(strInfo, TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                remDatabaseEventHandles()
                _IsProcessing = False
                Exit Sub
            Case Else
                DisplayMessage("Unknown error ocurred..")
                remDatabaseEventHandles()
                _IsProcessing = False
                Exit Sub

        End Select

    End Sub
#End Region

#Region "Update Position Record"
    ''' <summary>
    ''' Works like AddPositionRecord but uses option "02". The key is always written as a
    ''' zero-padded code, because an update targets an existing record and has no blank-key case.
    ''' </summary>
    Private Function UpdatePositionRecord() As String()
        'initialize caching
        _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        _SCB.ResetRecords()
        _SCB.SuppressStatus = False


        Dim strSendBuf As String = ""
        Dim s As ServerCommandInfo

        Try
            ' DAPN MMYY MMYY 9999999 9999999999999999999999999999999999 999999999999999999999999
            strSendBuf = strSendBuf.PadRight(2000, " "c)
            'Set Task and Module
            Mid$(strSendBuf, 1, 4) = "DAPN"
            Mid$(strSendBuf, 5, 2) = _PositionRecord.Dist.ToString.PadLeft(2, "0"c)
            Mid$(strSendBuf, 7, 2) = _PositionRecord.Year.ToString.PadLeft(2, "0"c)
            Mid$(strSendBuf, 9, 2) = _PositionRecord.Dist.ToString.PadLeft(2, "0"c)
            Mid$(strSendBuf, 11, 2) = _PositionRecord.Year.ToString.PadLeft(2, "0"c)
            ' There is no odometer branch here, so a zero code is sent as "000000" rather than
            ' blank.
            Mid$(strSendBuf, 13, 6) = _PositionRecord.Code.ToString.PadLeft(6, "0"c)
            Dim iItemLen As Integer = D_PC_POSITION.GetSize(_MySocketProxy.ServerDataType)
            Dim iItemLen1 As Integer = D_PC_POS_REQ.GetSize(_MySocketProxy.ServerDataType)
            Dim strItemData As String = _PositionRecord.AsString(_MySocketProxy.ServerDataType)
            Dim strItemData1 As String = _RequiredRecord.AsString(_MySocketProxy.ServerDataType)
            Mid$(strSendBuf, 39, iItemLen + iItemLen1) = strItemData & strItemData1

        Catch ex As Exception
            MessageBox.Show(ex.Message, TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            _booPositionRecordUpdated = False
            Return Nothing
        End Try

        'register delegate
        DisplayMessage("Registering Callback Delegate..")
        ' Only the handler differs from the add path. ProcessUpdatePositionRecord filters on
        ' option "02", so replies to an add request are ignored here.
        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessUpdatePositionRecord
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        DisplayMessage("Sending update to server..")
        _SearchSocket = _MySocketProxy

        _SearchSocket.TaskInfo = New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' The fourth argument "01" matches the position add request, while option "02" separates
        ' update from add.
        s = New ServerCommandInfo(_SearchSocket.TaskInfo, "05", "02", "01", "N", strSendBuf)

        'start processing
        _IsProcessing = True

        With _SearchSocket
            .CommandInfo = s
            .SendCommand(.TaskInfo, .CommandInfo)
        End With

        'do not allow user to do anything until they 
        'get results from the server        
        DisplayMessage("Waiting for server..")

        While (_IsProcessing)
            System.Windows.Forms.Application.DoEvents()
        End While

    End Function


    'Method to receive results from server and take appropriate action        
    Private Sub ProcessUpdatePositionRecord(ByVal sender As Object, _
                                         ByRef MH As TELTANORSocketProxy.MessageHeaderNET, _
                                         ByVal strInfo As String, _
                                         ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        ' The same filtering as the add handler, keyed on option "02".
        Dim strTaskID As String = "HRE" & "." & "HRMFMN2" & "." & "GENERAL" & "." & "05" & "." & "02"

        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption <> strTaskID Then Exit Sub

        If MH.strCmd <> "05" Then Exit Sub
        If Not MH.strOption = "02" Then Exit Sub

        Dim iRecSize As Integer = CInt(MH.strRec_Size)
        Dim iNumRecs As Integer = CInt(MH.strNum_Recs)

        Select Case MH.strStatus
            Case "01"
                _IsProcessing = True
                _booPositionRecordUpdated = False
                Exit Sub
            ' Unlike the add handler, "02" reads no key from the reply. It only marks the update
            ' as acknowledged and keeps waiting for "03".
            Case "02"
                _IsProcessing = True
                _booPositionRecordUpdated = True
                Exit Sub
            ' The wait ends here on success. _booPositionRecordUpdated keeps the value set by the
            ' last "01" or "02".
            Case "03"
                DisplayMessage("")
                remDatabaseEventHandles()
                _IsProcessing = False
                Exit Sub
            Case "04" 'error ocurred and command failed                
                DisplayMessage("Update failed.")
                MessageBox.Show(strInfo, TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                remDatabaseEventHandles()
                _IsProcessing = False
                Exit Sub
            Case Else
                DisplayMessage("Unknown error ocurred..")
                remDatabaseEventHandles()
                _IsProcessing = False
                Exit Sub

        End Select

    End Sub
#End Region

#Region "Delete Position Record"
    ''' <summary>
    ''' Sends a delete for the position whose key is the first six characters of the
    ''' cboSelectPosition text. It uses option "03" and fourth argument "00", with an 18-character
    ''' buffer and no record data. The outcome is left in _booRecordDeleted.
    ''' </summary>
    Private Function DeletePositionRecord() As String()
        'initialize caching
        _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        _SCB.ResetRecords()
        _SCB.SuppressStatus = False


        Dim strSendBuf As String = ""
        Dim strKey As String
        Dim s As ServerCommandInfo

        Try
            ' DAPN MMYY MMYY 9999999
            strSendBuf = strSendBuf.PadRight(18, " "c)
            'Set Task and Module
            Mid$(strSendBuf, 1, 4) = "DAPN"
            ' District and year come from CurrentDistrict and CurrentYear2Digits as they stand,
            ' with no padding. Mid$ copies at most two characters each, and a one-character value
            ' leaves the second column a space.
            Mid$(strSendBuf, 5, 2) = CurrentDistrict
            Mid$(strSendBuf, 7, 2) = CurrentYear2Digits
            Mid$(strSendBuf, 9, 2) = CurrentDistrict
            Mid$(strSendBuf, 11, 2) = CurrentYear2Digits
            'look for PointerKey
            strKey = Strings.Left(cboSelectPosition.Text, 6)
            ' Strings.Left returns the whole text when it is shorter than six characters. For
            ' example, "1234" fills columns 13-16 and leaves 17-18 as spaces.
            Mid$(strSendBuf, 13, 6) = strKey
        Catch ex As Exception
            MessageBox.Show(ex.Message, TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Clears _booRecordDeleted before returning, so a stale True from an earlier delete is
            ' not read as success.
            _booRecordDeleted = False
            Return Nothing
        End Try

        'register delegate
        DisplayMessage("Deleting Position Record: Registering Callback Delegate...")
        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessDeletePositionRecord
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        'send delete record command to server
        DisplayMessage("Deleting Position Record: Sending query to server...")
        _SearchSocket = _MySocketProxy

        _SearchSocket.TaskInfo = New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' Option "03" identifies the delete to ProcessDeletePositionRecord.
        s = New ServerCommandInfo(_SearchSocket.TaskInfo, "05", "03", "00", "N", strSendBuf)

        'start processing
        _IsProcessing = True

        With _SearchSocket
            .CommandInfo = s
            .SendCommand(.TaskInfo, .CommandInfo)
        End With

        'do not allow user to do anything until they 
        'get results from the server        
        DisplayMessage("Deleting Position Record: Query sent; waiting for server...")
        While (_IsProcessing)
            System.Windows.Forms.Application.DoEvents()
        End While

    End Function


    'Method to receive results from server and take appropriate action        
    Private Sub ProcessDeletePositionRecord(ByVal sender As Object, _
                                         ByRef MH As TELTANORSocketProxy.MessageHeaderNET, _
                                         ByVal strInfo As String, _
                                         ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        ' The same reply filtering as the other handlers, keyed on option "03".
        Dim strTaskID As String = "HRE" & "." & "HRMFMN2" & "." & "GENERAL" & "." & "05" & "." & "03"

        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption <> strTaskID Then Exit Sub

        If MH.strCmd <> "05" Then Exit Sub
        If Not MH.strOption = "03" Then Exit Sub

        Dim iRecSize As Integer = CInt(MH.strRec_Size)
        Dim iNumRecs As Integer = CInt(MH.strNum_Recs)

        Select Case MH.strStatus
            Case "01"
                _IsProcessing = True
                _booRecordDeleted = False
                Exit Sub
            Case "02"
                _IsProcessing = True
                _booRecordDeleted = True
                ' A confirmed delete also clears Dirty, so the form no longer counts the removed
                ' record as having unsaved changes.
                Dirty = False
                Exit Sub
            Case "03"
                Call DisplayMessage("")
                remDatabaseEventHandles()
                _IsProcessing = False
                Exit Sub
            Case "04" 'error ocurred and command failed
                DisplayMessage("")
                MessageBox.Show(strInfo, TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                remDatabaseEventHandles()
                _IsProcessing = False
                Exit Sub
            Case Else
                DisplayMessage("Processing Delete Position Record: Unknown error ocurred.")
                remDatabaseEventHandles()
                _IsProcessing = False
                Exit Sub
        End Select

    End Sub

#End Region

#Region "Add Account Record"
    ''' <summary>
    ''' Sends every entry of _AccountRecord as fixed 82-character items after the position key, with
    ''' option "04" and fourth argument "02". Success is read from _booAccountRecordUpdated.
    ''' </summary>
    Private Function AddAccountRecord() As String()
        'initialize caching
        _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        _SCB.ResetRecords()
        _SCB.SuppressStatus = False

        ' The money control is used only as a formatter. It is set for two decimals, no sign, no
        ' dollar sign, no commas and a five-character unformatted form, so each percent fills
        ' columns 1-5 of an item.
        With internalMoneyControl
            .DisplayZeroWhenEmpty = False
            .DisplayDollarSign = False
            .DisplayCommas = False
            .MoneyPrecision = 2
            .AllowNegativeNumbers = False
            .UnformattedLength = 5
        End With
        Dim strSendBuf As String = ""
        Dim s As ServerCommandInfo

        Try
            ' DAPN MMYY MMYY 9999999 99999 9999999 9999 999 99999999 99999999 99999999
            ' DAPN MMYY MMYY 9999999 99999 9999999 9999 999 99999999 99999999 99999999
            ' DAPN MMYY MMYY 9999999 99999 9999999 9999 999 99999999 99999999 99999999
            ' DAPN MMYY MMYY 9999999 99999 9999999 9999 999 99999999 99999999 99999999
            ' DAPN MMYY MMYY 9999999 99999 9999999 9999 999 99999999 99999999 99999999
            ' DAPN MMYY MMYY 9999999 99999 9999999 9999 999 99999999 99999999 99999999

            strSendBuf = strSendBuf.PadRight(2006, " "c)
            'Set Task and Module
            Mid$(strSendBuf, 1, 4) = "DAPN"
            Mid$(strSendBuf, 5, 2) = _PositionRecord.Dist.ToString.PadLeft(2, "0"c)
            Mid$(strSendBuf, 7, 2) = _PositionRecord.Year.ToString.PadLeft(2, "0"c)
            Mid$(strSendBuf, 9, 2) = _PositionRecord.Dist.ToString.PadLeft(2, "0"c)
            Mid$(strSendBuf, 11, 2) = _PositionRecord.Year.ToString.PadLeft(2, "0"c)
            Mid$(strSendBuf, 13, 6) = _PositionRecord.Code.ToString.PadLeft(6, "0"c)
            ' The buffer is 2006 characters and items start at column 39, which leaves 1968
            ' columns. That fits exactly 24 items of 82 (24 × 82 = 1968). Mid$ cuts off anything
            ' beyond the buffer's end.
            Dim iItemLen As Integer = 82
            Dim iTotalLen As Integer = 0
            Dim Itemdata As String = ""
            Dim i As Integer = 0
            ' There is no Nothing check here. If _AccountRecord is Nothing, UBound throws into the
            ' Catch, which reports the error and returns without sending anything.
            Dim iArrayUBound As Integer = UBound(_AccountRecord)
            ' Each item is laid out as percent in 1-5, account class in 6-65, flag in 66, start
            ' date in 67-74 and end date in 75-82.
            For i = 0 To iArrayUBound
                iTotalLen += iItemLen
                Dim strItemData As String = ""
                strItemData = strItemData.PadRight(82, " "c)
                ' The percent is passed through ClipText, and the control's UnformattedValue is
                ' what is written into the item.
                internalMoneyControl.ClipText = _AccountRecord(i).Percent.ToString
                Mid$(strItemData, 1, 5) = internalMoneyControl.UnformattedValue
                ' The account class is padded to 60 characters. A longer value is cut to 60 by
                ' Mid$, so it cannot spill into the flag column.
                Mid$(strItemData, 6, 60) = _AccountRecord(i).Acctclass.ToString.PadRight(60, " "c)
                Mid$(strItemData, 66, 1) = _AccountRecord(i).WkLocFlag.ToString.PadRight(1, " "c)
                ' Zero dates are left as spaces instead of being formatted. Other dates are
                ' written as eight-character CCYYMMDD strings.
                If Not isZeroDate(_AccountRecord(i).DateStart) Then Mid$(strItemData, 67, 8) = getCCYYMMDDStringFromDate(_AccountRecord(i).DateStart)
                If Not isZeroDate(_AccountRecord(i).DateEnd) Then Mid$(strItemData, 75, 8) = getCCYYMMDDStringFromDate(_AccountRecord(i).DateEnd)
                Itemdata &= strItemData
            Next
            ' iTotalLen equals 82 times the entry count. For example, three entries give 246,
            ' filling columns 39-284.
            Mid$(strSendBuf, 39, iTotalLen) = Itemdata
        Catch ex As Exception
            MessageBox.Show(ex.Message, TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            _booAccountRecordUpdated = False
            Return Nothing
        End Try

        'register delegate
        DisplayMessage("Registering Callback Delegate..")

        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessAddAccountRecord
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        DisplayMessage("Sending update to server..")
        _SearchSocket = _MySocketProxy

        _SearchSocket.TaskInfo = New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' The command and option match AddPositionRecord ("05", "04"). The fourth argument "02"
        ' distinguishes an account-record request.
        s = New ServerCommandInfo(_SearchSocket.TaskInfo, "05", "04", "02", "N", strSendBuf)

        'start processing
        _IsProcessing = True

        With _SearchSocket
            .CommandInfo = s
            .SendCommand(.TaskInfo, .CommandInfo)
        End With

        'do not allow user to do anything until they 
        'get results from the server        
        DisplayMessage("Waiting for server..")

        While (_IsProcessing)
            System.Windows.Forms.Application.DoEvents()
        End While


    End Function


    'Method to receive results from server and take appropriate action        
    Private Sub ProcessAddAccountRecord(ByVal sender As Object, _
                                         ByRef MH As TELTANORSocketProxy.MessageHeaderNET, _
                                         ByVal strInfo As String, _
                                         ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        ' The filter is the same "05.04" identity used by ProcessAddPositionRecord. Only the
        ' handler that is attached decides which one handles the reply.
        Dim strTaskID As String = "HRE" & "." & "HRMFMN2" & "." & "GENERAL" & "." & "05" & "." & "04"

        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption <> strTaskID Then Exit Sub

        If MH.strCmd <> "05" Then Exit Sub
        If Not MH.strOption = "04" Then Exit Sub

        Dim iRecSize As Integer = CInt(MH.strRec_Size)
        Dim iNumRecs As Integer = CInt(MH.strNum_Recs)

        Select Case MH.strStatus
            Case "01"
                _IsProcessing = True
                _booAccountRecordUpdated = False
                Exit Sub
            Case "02"
                _IsProcessing = True
                _booAccountRecordUpdated = True
                Exit Sub
            ' Unlike the position handlers, "03" here sets _booAccountRecordUpdated to True even
            ' if no "02" arrived first.
            Case "03"
                _booAccountRecordUpdated = True
                DisplayMessage("")
                remDatabaseEventHandles()
                _IsProcessing = False
                Exit Sub
            Case "04" 'error ocurred and command failed                
                DisplayMessage("Add failed.")
                MessageBox.Show(strInfo, TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                remDatabaseEventHandles()
                _IsProcessing = False
                Exit Sub
            Case Else
                DisplayMessage("Unknown error ocurred..")
                remDatabaseEventHandles()
                _IsProcessing = False
                Exit Sub

        End Select

    End Sub
#End Region

#Region "Update Account Record"
    ''' <summary>
    ''' Works like AddAccountRecord but uses option "02". When _AccountRecord is Nothing, only the
    ''' position key is sent and the item columns stay blank.
    ''' </summary>
    Private Function UpdateAccountRecord() As String()
        'initialize caching
        _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        _SCB.ResetRecords()
        _SCB.SuppressStatus = False
        With internalMoneyControl
            .DisplayZeroWhenEmpty = False
            .DisplayDollarSign = False
            .DisplayCommas = False
            .MoneyPrecision = 2
            .AllowNegativeNumbers = False
            .UnformattedLength = 5
        End With
        Dim strSendBuf As String = ""
        Dim s As ServerCommandInfo

        Try
            ' DAPN MMYY MMYY 9999999 99999 9999999 9999 999 99999999 99999999 99999999
            ' DAPN MMYY MMYY 9999999 99999 9999999 9999 999 99999999 99999999 99999999
            ' DAPN MMYY MMYY 9999999 99999 9999999 9999 999 99999999 99999999 99999999
            ' DAPN MMYY MMYY 9999999 99999 9999999 9999 999 99999999 99999999 99999999
            ' DAPN MMYY MMYY 9999999 99999 9999999 9999 999 99999999 99999999 99999999
            ' DAPN MMYY MMYY 9999999 99999 9999999 9999 999 99999999 99999999 99999999

            strSendBuf = strSendBuf.PadRight(2006, " "c)
            'Set Task and Module
            Mid$(strSendBuf, 1, 4) = "DAPN"
            Mid$(strSendBuf, 5, 2) = _PositionRecord.Dist.ToString.PadLeft(2, "0"c)
            Mid$(strSendBuf, 7, 2) = _PositionRecord.Year.ToString.PadLeft(2, "0"c)
            Mid$(strSendBuf, 9, 2) = _PositionRecord.Dist.ToString.PadLeft(2, "0"c)
            Mid$(strSendBuf, 11, 2) = _PositionRecord.Year.ToString.PadLeft(2, "0"c)
            Mid$(strSendBuf, 13, 6) = _PositionRecord.Code.ToString.PadLeft(6, "0"c)
            ' The IsNothing guard skips the item loop, so UBound is never called on a missing
            ' array and the send still goes ahead.
            If Not IsNothing(_AccountRecord) Then
                Dim iItemLen As Integer = 82
                Dim iTotalLen As Integer = 0
                Dim Itemdata As String = ""
                Dim i As Integer = 0
                Dim iArrayUBound As Integer = UBound(_AccountRecord)
                For i = 0 To iArrayUBound
                    iTotalLen += iItemLen



                    Dim strItemData As String = ""
                    strItemData = strItemData.PadRight(82, " "c)
                    internalMoneyControl.ClipText = _AccountRecord(i).Percent.ToString
                    Mid$(strItemData, 1, 5) = internalMoneyControl.UnformattedValue
                    Mid$(strItemData, 6, 60) = _AccountRecord(i).Acctclass.ToString.PadRight(60, " "c)
                    Mid$(strItemData, 66, 1) = _AccountRecord(i).WkLocFlag.ToString.PadRight(1, " "c)
                    If Not isZeroDate(_AccountRecord(i).DateStart) Then Mid$(strItemData, 67, 8) = getCCYYMMDDStringFromDate(_AccountRecord(i).DateStart)
                    If Not isZeroDate(_AccountRecord(i).DateEnd) Then Mid$(strItemData, 75, 8) = getCCYYMMDDStringFromDate(_AccountRecord(i).DateEnd)
                    Itemdata &= strItemData
                Next
                ' As in the add path, up to 24 items fit between column 39 and the 2006-character
                ' end.
                Mid$(strSendBuf, 39, iTotalLen) = Itemdata
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            _booAccountRecordUpdated = False
            Return Nothing
        End Try

        'register delegate
        DisplayMessage("Registering Callback Delegate..")
        ' Attaches ProcessUpdateAccountRecord, which receives the reply instead of the add
        ' handler.
        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessUpdateAccountRecord
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        DisplayMessage("Sending update to server..")
        _SearchSocket = _MySocketProxy

        _SearchSocket.TaskInfo = New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' Option "02" with fourth argument "02" marks this as the account-record update.
        s = New ServerCommandInfo(_SearchSocket.TaskInfo, "05", "02", "02", "N", strSendBuf)

        'start processing
        _IsProcessing = True

        With _SearchSocket
            .CommandInfo = s
            .SendCommand(.TaskInfo, .CommandInfo)
        End With

        'do not allow user to do anything until they 
        'get results from the server        
        DisplayMessage("Waiting for server..")

        ' As in the other senders, this loop keeps the form responsive but returns only once
        ' _IsProcessing is cleared.
        While (_IsProcessing)
            System.Windows.Forms.Application.DoEvents()
        End While

    End Function

#End Region


End Class
