Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI.Controls
Imports System.Convert
Partial Public Class frmDAPNMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Server Calls for validating Account"
    ''' <summary>
    ''' Description:
    ''' This is method used to define the callback function to process b&w data from the host
    ''' </summary>
    Private Sub ProcessUpdateAccountRecord(ByVal sender As System.Object,
                                                  ByRef MH As TELTANORSocketProxy.MessageHeaderNET,
                                                  ByVal strInfo As String,
                                                  ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Dim intAcctrecordsize As Integer
        Dim intAcctNumrecords As Integer
        Dim strAcctstatus As String
        Dim strTemp As String
        Dim strStatus As String
        Dim strCommand As String

        strCommand = "HRE" & "." & "HRMFMN2" & "." & "GENERAL" & "." & "05" & "." & "02"
        ' Only the 05/02 reply is handled here. Replies to other commands on the shared callback
        ' object are ignored.
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strCommand Then
            If MH.strCmd = "05" And MH.strOption = "02" Then
                intAcctrecordsize = CInt(MH.strRec_Size)
                intAcctNumrecords = CInt(MH.strNum_Recs)
                strAcctstatus = MH.strStatus
                ' Status 01 marks the account record as not updated, while 02 and 03 mark it as
                ' updated. 04 shows the server's message text in an error box. Every status other
                ' than 01 and 02 ends the wait.
                Select Case strAcctstatus
                    Case "01"  'initial entries loading blank screen
                        _IsProcessing = True
                        _booAccountRecordUpdated = False
                    Case "02" 'get next set of records
                        _IsProcessing = True
                        _booAccountRecordUpdated = True
                    Case "03" 'Good return from Adding - added successfully
                        _booAccountRecordUpdated = True
                        Me.DisplayMessage("")
                        remDatabaseEventHandles()
                        _IsProcessing = False
                    Case "04" 'Bad return from Adding - add failed server gives error message back
                        Me.DisplayMessage("Update failed.")
                        MessageBox.Show(strInfo, TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        remDatabaseEventHandles()
                        _IsProcessing = False
                    Case Else
                        Me.DisplayMessage("Unknown error ocurred..")
                        remDatabaseEventHandles()
                        _IsProcessing = False
                End Select
            End If
        End If
    End Sub

    Private Function ValidateAccountRecord(ByRef _HoldAccountRecord() As D_POSITION_ACCT) As String()
        Dim strReturnArray() As String
        Dim strSendString As String
        Dim strQueryStr As String
        Dim strRecInfo As String
        Dim StrAccountRecordString As String
        Dim dtmTempDate As Date
        Dim intRandomId As Integer
        Dim ii As Integer
        Dim intStartPos As Integer, intSize As Integer
        ' Returns a single delimited array of strings that the calling function must parse out
        ' according to the desired usage
        GetSoftwareDateGL(CurrentYear2Digits)
        Dim strGlobalSoftwareDateTo = GlobalSoftwareDateTo
        Dim strGlobalSoftwareDateFrom = GlobalSoftwareDateFrom
        ' Clear socket call back records

        Dim intAccountCode As Integer

        ' ResetRecords drops anything left from an earlier request, so records from a previous
        ' reply cannot be read as this one's.
        With _SCB
            .Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
            .ResetRecords()
            .SuppressStatus = False
        End With

        With internalMoneyControl
            .DisplayZeroWhenEmpty = False
            .DisplayDollarSign = False
            .DisplayCommas = False
            .MoneyPrecision = 2
            .AllowNegativeNumbers = False
            .UnformattedLength = 5
        End With
        ' Process Document Control Record
        strQueryStr = ""
        ' An exception while building stops here: nothing is sent, and the caller gets the error in
        ' _booValidatedSuccessful and _booValidateError.
        Try

            ' The request is fixed width: district in columns 1-3, four-digit year in 4-7,
            ' position code in 8-13, account count in 14-15, and account entries from column 51.
            ' At 82 characters each, 24 whole entries fit in 2018 characters. A Mid assignment
            ' never lengthens the string, so anything past column 2018 is cut off.
            strQueryStr = strQueryStr.PadRight(2018, " ")
            Mid(strQueryStr, 1, 3) = CurrentDistrict.PadLeft(3, "0")
            Mid(strQueryStr, 4, 4) = CurrentYear4Digits
            Mid(strQueryStr, 8, 6) = _PositionRecord.Code.ToString.PadLeft(6, "0")
            ' The number of entries, zero-padded to two digits. Three accounts give "03".
            Mid(strQueryStr, 14, 2) = CStr(UBound(_HoldAccountRecord) + 1).PadLeft(2, "0")

            intSize = 82
            intStartPos = 0
            strSendString = ""
            For ii = 0 To UBound(_HoldAccountRecord)
                ' intStartPos holds the running total length, not a start column. After three
                ' accounts it is 246, the length of strSendString, and that length is what gets
                ' copied in at column 51.
                intStartPos = intStartPos + intSize
                strRecInfo = ""
                strRecInfo = strRecInfo.PadRight(82, " ")

                ' The money control was set up above with two decimals, no sign, no commas and a
                ' five-character unformatted value. That value fills the first five columns of the
                ' entry.
                internalMoneyControl.ClipText = _HoldAccountRecord(ii).Percent.ToString

                Mid(strRecInfo, 1, 5) = internalMoneyControl.UnformattedValue
                Mid(strRecInfo, 6, 60) = _HoldAccountRecord(ii).Acctclass.ToString.PadRight(60, " ")
                Mid(strRecInfo, 66, 1) = _HoldAccountRecord(ii).WkLocFlag.ToString.PadRight(1, " ")

                dtmTempDate = _HoldAccountRecord(ii).DateStart
                ' A zero date leaves its eight columns as spaces. Any other date is written as
                ' CCYYMMDD.
                If Not isZeroDate(dtmTempDate) Then
                    Mid(strRecInfo, 67, 8) = getCCYYMMDDStringFromDate(dtmTempDate)
                End If
                dtmTempDate = _HoldAccountRecord(ii).DateEnd
                If Not isZeroDate(dtmTempDate) Then
                    Mid(strRecInfo, 75, 8) = getCCYYMMDDStringFromDate(dtmTempDate)
                End If
                strSendString = strSendString & strRecInfo
            Next
            ' Example: three accounts fill columns 51-296. Columns 16-50 and everything after the
            ' last entry stay blank.
            Mid(strQueryStr, 51, intStartPos) = strSendString

        Catch Ex As Exception
            _booValidatedSuccessful = False
            _booValidateError = Ex.Message
            Return strReturnArray
        End Try
        DisplayMessage("Registering Callback Delegate..")
        ' Handlers are attached before the send so the reply cannot arrive unobserved. This
        ' request pairs NO_CACHING with NotifyProcessCommand, so the callback sees each status
        ' message as it comes.
        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessValidateAccountRecord
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        DisplayMessage("Sending update to server..")
        _SearchSocket = _MySocketProxy
        _SearchSocket.TaskInfo = New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim _CmdInfo As New ServerCommandInfo(_SearchSocket.TaskInfo,
                                              "13" _
                                              , "07" _
                                              , "00" _
                                              , "N" _
                                              , strQueryStr)
        ' The flag is raised before SendCommand. A reply that arrives during the send then clears
        ' it for good instead of having it set back to True, which would leave the wait loop
        ' spinning.
        _IsProcessing = True
        With _SearchSocket
            .CommandInfo = _CmdInfo
            .SendCommand(.TaskInfo, .CommandInfo)
        End With
        DisplayMessage("Waiting for server..")
        ' Application.DoEvents keeps the form painting and handling input while the reply is
        ' awaited. Other event handlers can therefore run inside this loop. The loop ends only
        ' when a callback or the timeout path clears _IsProcessing.
        Do While _IsProcessing
            Application.DoEvents()
        Loop

        Return strReturnArray
    End Function

    ''' <summary>
    ''' Processing Subs
    ''' </summary>
    Private Sub ProcessValidateAccountRecord(ByVal sender As System.Object,
                                             ByRef MH As TELTANORSocketProxy.MessageHeaderNET,
                                             ByVal strInfo As String,
                                             ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Dim intRecordSize As Integer
        Dim intNumrecords As Integer
        Dim strstatus As String
        Dim strTemp As String
        Dim strCommand As String

        strCommand = "HRE" & "." & "HRMFMN2" & "." & "GENERAL" & "." & "13" & "." & "07"
        ' _SCB is used for every request on this form, so a callback accepts only the reply whose
        ' application, module, task, command and option all match the request it was attached for.
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strCommand Then
            If MH.strCmd = "13" And MH.strOption = "07" Then
                intRecordSize = CInt(MH.strRec_Size)
                intNumrecords = CInt(MH.strNum_Recs)
                strstatus = MH.strStatus
                'This function handles the returns
                Select Case strstatus
                    Case "01"  'initial entries loading blank screen
                        _IsProcessing = True
                    Case "02" 'get next set of records
                        _IsProcessing = True
                    Case "03" 'Good return from Adding - added successfully
                        _booValidatedSuccessful = True
                        Me.DisplayMessage("")
                        remDatabaseEventHandles()
                        _IsProcessing = False
                    Case "04" 'Bad return from Adding - add failed server gives error message back
                        _booValidatedSuccessful = False
                        ' The server's own error text is kept for the caller to show.
                        _booValidateError = strInfo
                        Me.DisplayMessage("")
                        remDatabaseEventHandles()
                        _IsProcessing = False
                    Case Else
                        Me.DisplayMessage("Unknown error ocurred..")
                        remDatabaseEventHandles()
                        _IsProcessing = False
                End Select
            End If
        End If
    End Sub

#End Region

#Region "Server Calls for Display/Modify"
    Private Function GetPositionAccountRecord(Optional ByVal position As String = "") As String()
        ' Returns a single delimited array of strings that the calling function must parse out
        ' according to the desired usage
        Dim strReturnArray() As String
        Dim strSendString As String
        ' Clear socket call back records
        With _SCB
            ' This request caches the records and is handled on NotifyReceiveComplete. The
            ' callback then reads every record at once from _SCB.Records instead of one message at
            ' a time.
            .Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
            .ResetRecords()
            .SuppressStatus = True
        End With
        ' Erase local array of call back records
        _AccountRecord = Nothing
        ' Create Request String
        strSendString = ""
        Try

            ' Ten-character key: two-character district, two-digit year, then six characters of
            ' position. Mid writes no more than the given length, so a longer district or position
            ' is cut, and a shorter value leaves trailing spaces.
            strSendString = strSendString.PadRight(10, " ")
            Mid(strSendString, 1, 2) = CurrentDistrict
            Mid(strSendString, 3, 2) = CurrentYear2Digits
            ' With no position passed, the first six characters of the selected combo text are
            ' used as the position code.
            If position = "" Then
                Mid(strSendString, 5, 6) = VB.Left(cboSelectPosition.Text, 6)
            Else
                Mid(strSendString, 5, 6) = position
            End If
        Catch exp As Exception
            ' Do nothing
        End Try
        ' Process Account (Prepay Charge) Records
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessAccountRecord
        ' Created hooks for timeout errors
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True
        _SearchSocket = _MySocketProxy
        Dim m_Taskinfo As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        With _SearchSocket
            .SendCommand(m_Taskinfo,
                         New ServerCommandInfo(m_Taskinfo, "12" _
                                                         , "11" _
                                                         , "00" _
                                                         , "N" _
                                                         , strSendString
                                              ))
        End With
        Do While _IsProcessing
            Application.DoEvents()
        Loop
    End Function
    ''' <summary>
    ''' Description:
    ''' This is method used to define the callback function to process b&w data from the host
    ''' </summary>
    Private Sub ProcessAccountRecord(ByVal sender As System.Object,
                                                  ByRef MH As TELTANORSocketProxy.MessageHeaderNET,
                                                  ByVal strInfo As String,
                                                  ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Dim intAcctrecordsize As Integer
        Dim intAcctNumrecords As Integer
        Dim strAcctstatus As String
        Dim strCommand As String
        Dim intAcctRecSize As Integer
        Dim strAcctTemp() As String
        Dim strAcctInfo() As String
        Dim _AcctCallBackRecords() As String
        Dim _AcctDailyPayrollRecord As D_POSITION_ACCT
        Dim ii As Integer


        strCommand = "HRE" & "." & "HRMFMN2" & "." & "GENERAL" & "." & "12" & "." & "11"
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strCommand Then
            If MH.strCmd = "12" And MH.strOption = "11" Then
                ' Handlers are released as soon as the matching reply arrives, before its records
                ' are read.
                remDatabaseEventHandles()
                ' Pick up call back data
                _AcctCallBackRecords = _SCB.Records
                ' Check for error/empty record return
                If _AcctCallBackRecords(LBound(_AcctCallBackRecords)) Is Nothing Then
                    Me.DisplayMessage("No account records found...")
                    _AccountRecord = Nothing
                    _IsProcessing = False
                    Exit Sub
                End If
                ' Split returned records
                strAcctTemp = SplitRecords(_AcctCallBackRecords, CInt(MH.strRec_Size), False)
                ' Load local array with call back data (reformatted to string array)
                Try

                    strAcctstatus = MH.strStatus
                    'This function handles the returns
                    Select Case strAcctstatus
                        Case "03"  'get next set of records
                            'This code passes data back to host map and leaves the screen intact
                            Dim intAccountRecordSize As Integer = D_POSITION_ACCT.GetSize(_MySocketProxy.ServerDataType)
                            ' One element per split record. Each record is cut to the size
                            ' D_POSITION_ACCT reports for the server's data type before it is
                            ' parsed.
                            ReDim _AccountRecord(UBound(strAcctTemp))
                            For AA = 0 To UBound(strAcctTemp)
                                Dim tempAccountRecord As New D_POSITION_ACCT
                                tempAccountRecord = tempAccountRecord.FromString(Mid(strAcctTemp(AA), 1, intAccountRecordSize), _MySocketProxy.ServerDataType)
                                _AccountRecord(AA) = tempAccountRecord
                            Next
                            Me.DisplayMessage("")
                        Case "04" 'Bad return from Adding - add failed server gives error message back
                            _AccountRecord = Nothing
                        Case "05"
                        Case Else
                    End Select
                Catch Ex As Exception
                    ' A record that fails to parse discards the whole list rather than keeping a
                    ' partial one.
                    _AccountRecord = Nothing
                End Try
                ' Reached for every status, so any matching reply ends the wait.
                _IsProcessing = False
            End If
        End If
    End Sub

    Private Function GetOrgLevelRecord(ByVal Location As String) As String()
        ' Returns a single delimited array of strings that the calling function must parse out
        ' according to the desired usage
        Dim strReturnArray() As String
        Dim strSendString As String
        ' Clear socket call back records
        With _SCB
            .Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
            .ResetRecords()
            .SuppressStatus = False
        End With
        ' Create Request String
        strSendString = ""
        Try

            ' Seven-character key: district zero-padded to three digits (for example "7" becomes
            ' "007"), then the location padded with spaces to four.
            strSendString = strSendString.PadRight(7, " ")
            Mid(strSendString, 1, 3) = CurrentDistrict.PadLeft(3, "0")
            Mid(strSendString, 4, 4) = Location.PadRight(4, " ")

        Catch exp As Exception
            ' Do nothing
        End Try
        ' Process Org Level Record
        DisplayMessage("Getting Org Level Record: Registering Callback Delegate...")
        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessOrgLevelReturn
        ' Created hooks for timeout errors
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        ' Sending query to server
        DisplayMessage("Getting Org Level Record: Sending query to server...")
        _SearchSocket = _MySocketProxy
        _SearchSocket.TaskInfo = New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim _CmdInfo As New ServerCommandInfo(_SearchSocket.TaskInfo,
                                              "12" _
                                              , "16" _
                                              , "00" _
                                              , "N" _
                                              , strSendString)
        _IsProcessing = True
        With _SearchSocket
            .CommandInfo = _CmdInfo
            .SendCommand(.TaskInfo, .CommandInfo)
        End With
        ' Waiting for server
        DisplayMessage("Getting Org Level Record: Query sent; waiting for server...")
        Do While _IsProcessing
            Application.DoEvents()
        Loop
    End Function
    ''' <summary>
    ''' Description:
    ''' This is method used to define the callback function to process b&w data from the host
    ''' </summary>
    Private Sub ProcessOrgLevelReturn(ByVal sender As System.Object,
                                      ByRef MH As TELTANORSocketProxy.MessageHeaderNET,
                                      ByVal strInfo As String,
                                      ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Dim intRecordSize As Integer
        Dim intNumrecords As Integer
        Dim strstatus As String
        Dim strCommand As String

        strCommand = "HRE" & "." & "HRMFMN2" & "." & "GENERAL" & "." & "12" & "." & "16"
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strCommand Then
            If MH.strCmd = "12" And MH.strOption = "16" Then
                intRecordSize = CInt(MH.strRec_Size)
                intNumrecords = CInt(MH.strNum_Recs)
                strstatus = MH.strStatus
                'This function handles the returns
                Select Case strstatus
                        ' A fresh reply starts with an empty level, so a reply with no data rows
                        ' leaves it empty.
                        Case "01"  'initial entries loading blank screen
                            _IsProcessing = True
                            _OrganizationLevel = ""
                        Case "02" 'get next set of records
                            _IsProcessing = True
                            ' The level is taken from columns 21-40 of each data message. If
                            ' several 02 messages arrive, the last one wins.
                            If intNumrecords > 0 Then
                                _OrganizationLevel = Mid(strInfo, 21, 20)
                            End If
                        Case "03" 'Good return from Adding - added successfully
                            Me.DisplayMessage("")
                            remDatabaseEventHandles()
                            _IsProcessing = False
                        Case "04" 'Bad return from Adding - add failed server gives error message back
                            Me.DisplayMessage("")
                            remDatabaseEventHandles()
                            _IsProcessing = False
                        Case Else
                            Me.DisplayMessage("Processing Get Org Level Record: Unknown error ocurred.")
                            remDatabaseEventHandles()
                            _IsProcessing = False
                    End Select
            End If
        End If
    End Sub
#End Region

#Region "Get Required Record and Other initialization methods"
    Private Function GetPositionRequiredRecord() As String()
        ' Returns a single delimited array of strings that the calling function must parse out
        ' according to the desired usage
        Dim strReturnArray() As String
        Dim strSendString As String
        ' Clear socket call back records
        With _SCB
            .Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
            .ResetRecords()
            .SuppressStatus = True
        End With
        ' Erase local array of call back records
        _RequiredRecord = New D_PC_POS_REQ
        ' Create Request String
        strSendString = ""
        Try

            strSendString = strSendString.PadRight(10, " ")
            Mid(strSendString, 1, 2) = Me.CurrentDistrict
            Mid(strSendString, 3, 2) = Me.CurrentYear2Digits
            ' Same ten-character key layout as the account request, always taken from the combo
            ' selection.
            Mid(strSendString, 5, 6) = VB.Left(cboSelectPosition.Text, 6)

        Catch exp As Exception
            ' Do nothing
        End Try
        ' Process Position Required Records
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessRequiredRecord
        ' Created hooks for timeout errors
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True
        _SearchSocket = _MySocketProxy
        Dim m_Taskinfo As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        With _SearchSocket
            .SendCommand(m_Taskinfo,
                         New ServerCommandInfo(m_Taskinfo, "12" _
                                                         , "10" _
                                                         , "00" _
                                                         , "N" _
                                                         , strSendString
                                              ))
        End With
        Do While _IsProcessing
            Application.DoEvents()
        Loop
    End Function
    ''' <summary>
    ''' Description:
    ''' This is method used to define the callback function to process b&w data from the host
    ''' </summary>
    Private Sub ProcessRequiredRecord(ByVal sender As System.Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Dim intAcctrecordsize As Integer
        Dim intAcctNumrecords As Integer
        Dim strAcctstatus As String
        Dim strCommand As String
        Dim intAcctRecSize As Integer
        Dim strAcctTemp() As String
        Dim strAcctInfo() As String
        Dim _AcctCallBackRecords() As String
        Dim _AcctDailyPayrollRecord As D_PC_POS_REQ
        Dim ii As Integer

        strCommand = "HRE" & "." & "HRMFMN2" & "." & "GENERAL" & "." & "12" & "." & "10"
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strCommand Then
            If MH.strCmd = "12" And MH.strOption = "10" Then
                remDatabaseEventHandles()
                ' Pick up call back data
                _AcctCallBackRecords = _SCB.Records
                ' Check for error/empty record return
                If _AcctCallBackRecords(LBound(_AcctCallBackRecords)) Is Nothing Then
                    Me.DisplayMessage("No Required records found...")
                    _RequiredRecord = New D_PC_POS_REQ
                    _IsProcessing = False
                    Exit Sub
                End If
                ' Split returned records
                strAcctTemp = SplitRecords(_AcctCallBackRecords, CInt(MH.strRec_Size), False)

                Try

                    strAcctstatus = MH.strStatus
                    'This function handles the returns
                    Select Case strAcctstatus
                        Case "03"  'get next set of records
                            'This code passes data back to host map and leaves the screen intact
                            Dim intRequiredRecordSize As Integer = D_PC_POS_REQ.GetSize(_MySocketProxy.ServerDataType)
                            ' Each pass overwrites the previous one, so only the last returned
                            ' record is kept. Three records leave the third in _RequiredRecord.
                            For AA = 0 To UBound(strAcctTemp)
                                Dim tempRequiredRecord As New D_PC_POS_REQ
                                tempRequiredRecord = tempRequiredRecord.FromString(Mid(strAcctTemp(AA), 1, intRequiredRecordSize), _MySocketProxy.ServerDataType)
                                _RequiredRecord = tempRequiredRecord
                            Next
                            Me.DisplayMessage("")
                        Case "04" 'Bad return from Adding - add failed server gives error message back
                            _RequiredRecord = New D_PC_POS_REQ
                        Case "05"
                        Case Else
                    End Select
                Catch Ex As Exception
                    _RequiredRecord = New D_PC_POS_REQ
                End Try
                _IsProcessing = False
            End If
        End If
    End Sub

#End Region

#Region "Get Autopositioning Number"

    Private Function GetAutoPositionNumber() As String()
        ' Returns a single delimited array of strings that the calling function must parse out
        ' according to the desired usage
        Dim strReturnArray() As String
        Dim strSendString As String
        ' Both outputs are reset before sending. Any status other than 03 leaves _UseOdometer
        ' False.
        AutoPositionNumber = ""
        _UseOdometer = False
        ' Clear socket call back records
        With _SCB
            .Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
            .ResetRecords()
            .SuppressStatus = False
        End With
        ' Create Request String
        strSendString = ""
        Try
            ' Nine-character key: district zero-padded to three digits, four-digit year, then the
            ' fixed code "DP".
            strSendString = strSendString.PadRight(9, " ")
            Mid(strSendString, 1, 3) = CurrentDistrict.PadLeft(3, "0")
            Mid(strSendString, 4, 4) = CurrentYear4Digits
            Mid(strSendString, 8, 2) = "DP"

        Catch exp As Exception
            ' Do nothing
        End Try
        ' Process AutoPosition Number
        DisplayMessage("Getting AutoPosition Number: Registering Callback Delegate...")
        ' RemoveHandler does nothing when the handler is not attached. Removing first keeps
        ' repeated calls from attaching the same handler twice and running it twice per reply.
        RemoveHandler _SCB.NotifyProcessCommand, AddressOf ProcessAutoNumberReturn
        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessAutoNumberReturn
        ' Created hooks for timeout errors
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        ' Sending query to server
        DisplayMessage("Getting AutoPosition Number: Sending query to server...")
        _SearchSocket = _MySocketProxy
        Dim m_Taskinfo As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim _CmdInfo As New ServerCommandInfo(m_Taskinfo,
                                              "12" _
                                              , "29" _
                                              , "00" _
                                              , "N" _
                                              , strSendString)
        _IsProcessing = True
        With _SearchSocket
            .SendCommand(m_Taskinfo, _CmdInfo)
        End With
        ' Waiting for server
        DisplayMessage("Getting AutoPosition Number: Query sent; waiting for server...")
        Do While _IsProcessing
            Application.DoEvents()
        Loop
        ' Clears the last progress text once the reply has ended the wait.
        DisplayMessage("")
    End Function
    ''' <summary>
    ''' Description:
    ''' This is method used to define the callback function to process b&w data from the host
    ''' </summary>
    Private Sub ProcessAutoNumberReturn(ByVal sender As System.Object,
                                        ByRef MH As TELTANORSocketProxy.MessageHeaderNET,
                                        ByVal strInfo As String,
                                        ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Dim intRecordSize As Integer
        Dim intNumrecords As Integer
        Dim strstatus As String
        Dim strCommand As String

        strCommand = "HRE" & "." & "HRMFMN2" & "." & "GENERAL" & "." & "12" & "." & "29"
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = strCommand Then
            If MH.strCmd = "12" And MH.strOption = "29" Then
                intRecordSize = CInt(MH.strRec_Size)
                intNumrecords = CInt(MH.strNum_Recs)
                strstatus = MH.strStatus
                'This function handles the returns
                Select Case strstatus
                        Case "01"  'initial entries loading blank screen
                            _IsProcessing = True
                            Exit Sub
                        Case "02" 'get next set of records
                            _IsProcessing = True
                            Exit Sub
                        ' Status 03 alone turns on automatic position numbering, and 04 turns it
                        ' off. 01 and 02 return early and keep waiting.
                        Case "03" 'Good return from Adding - added successfully
                            _UseOdometer = True
                            DisplayMessage("")
                            remDatabaseEventHandles()
                            _IsProcessing = False

                        Case "04" 'Bad return from Adding - add failed server gives error message back
                            _UseOdometer = False
                            Me.DisplayMessage("")
                            remDatabaseEventHandles()
                            _IsProcessing = False
                        Case Else
                            DisplayMessage("Processing Get AutoPosition Number: Unknown error ocurred.")
                            remDatabaseEventHandles()
                            _IsProcessing = False
                            Exit Sub
                    End Select
            End If
        End If
    End Sub

#End Region
End Class
