' Looks up position account, position requirement, auto-number, duplicate-position and
' employee-list data from the HRE/HRMFMN2/GENERAL server task. It uses the shared EntryPoint._SCB
' callback object and EntryPoint._MySocketProxy for all of these requests. Each Get/Is method
' prepares _SCB, builds a fixed-width key, registers its Process handler plus HandleTimeout, and
' sends a command. It then spins Application.DoEvents until a handler or the timeout clears
' _IsProcessing. Each handler filters replies by task, command and option, and stores its outcome
' in form fields such as _AccountRecord, _RequiredRecord, _UseOdometer and _booDuplicatePosition.
' Because every request shares _IsProcessing and _SCB, only one request can be in flight at a
' time.
Option Strict Off
Option Explicit On
Imports TELTANORSystem
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Databases
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures

Imports System.Data.SqlClient
Partial Public Class frmDAPMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile


    ''' <summary>
    ''' Blocks until the reply is handled; the records land in _AccountRecord, and the return value
    ''' is always Nothing. The 10-character key is the district in columns 1-2, the two-digit year
    ''' in 3-4 and the first six characters of the position combo in 5-10. For example, district
    ''' "05", year "24" and combo "001234 Clerk" give "0524001234".
    ''' </summary>
    Private Function GetPositionAccountRecord() As String()

        ' CACHE_RECORDS makes _SCB collect the returned rows so the handler can read them from
        ' _SCB.Records, and ResetRecords drops rows left over from an earlier request.
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        EntryPoint._SCB.SuppressStatus = True       'Do not show status of updating records
        ' Cleared first so that a reply with no rows, a failure status or a timeout leaves the
        ' caller with Nothing rather than the previous position's data.
        _AccountRecord = Nothing
        Dim strKeyData As String = ""


        'Set up the command string to get the Account Record                   
        Try
            strKeyData = strKeyData.PadRight(10, " ")
            ' The Mid statement writes at most the stated width, so a longer district is cut to
            ' its first two characters and a shorter one leaves the padding spaces in place.
            Mid(strKeyData, 1, 2) = CurrentDistrict
            Mid(strKeyData, 3, 2) = _CurrentYear2Digits
            ' Left returns the whole text when the combo holds fewer than six characters, so the
            ' remaining key columns stay as spaces.
            Mid(strKeyData, 5, 6) = Microsoft.VisualBasic.Left(cboSelectPosition.Text, 6)
        Catch ex As Exception
            'Do nothing user has not entered enough info
        End Try
        ' Other replies on the shared callback also reach this handler, which ignores them by
        ' checking the command string.
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessAccountRecord
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        ' Set before SendCommand so that a fast reply clearing the flag cannot be overwritten
        ' afterwards.
        _IsProcessing = True

        _SearchSocket = EntryPoint._MySocketProxy
        Dim ti As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        ' Command "12", option "11" is the pair ProcessAccountRecord checks for.
        _SearchSocket.SendCommand(ti, New ServerCommandInfo(ti, "12", "11", "00", "N", strKeyData))
        ' DoEvents keeps the message pump running so the callback or HandleTimeout can clear
        ' _IsProcessing; the loop ends only when one of them does.
        Do While _IsProcessing
            Application.DoEvents()
        Loop

        Return Nothing


    End Function

    Private Sub ProcessAccountRecord(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Dim strCheckCom As String = "HRE.HRMFMN2.GENERAL.12.11"

        ' The joined string must read exactly "HRE.HRMFMN2.GENERAL.12.11". The task parts are
        ' trimmed, but command and option are not, so they must be exactly two characters.
        If (String.Concat(MH.strTask_App.Trim, ".", MH.strTask_Module.Trim, ".", MH.strTask_Task.Trim, ".", MH.strCmd, ".", MH.strOption) = strCheckCom) AndAlso (MH.strCmd = "12" And MH.strOption = "11") Then
            remDatabaseEventHandles()

            Dim str_Recs() As String = EntryPoint._SCB.Records
            ' A Nothing first element is how an empty result shows up; the handler returns before
            ' the status is examined.
            If str_Recs(LBound(str_Recs)) Is Nothing Then 'The first cell is nothing then we have no records,display error info and return
                DisplayMessage("No account records found...")
                _AccountRecord = Nothing
                _IsProcessing = False
                Return
            End If
            'We have records so, split them into the record array
            Dim strRecs() As String = EntryPoint.SplitRecords(str_Recs, CInt(MH.strRec_Size), False)

            Try
                Select Case MH.strStatus
                    Case "03" 'Success
                        ' Each row is trimmed to the structure's size for the server's data type
                        ' before FromString parses it, so any trailing bytes in a row are ignored.
                        Dim iSize As Integer = PERPAY.D_POSITION_ACCT.GetSize(EntryPoint._MySocketProxy.ServerDataType)
                        ' The array is sized to the row count, giving one D_POSITION_ACCT per
                        ' returned row, in server order.
                        ReDim _AccountRecord(UBound(strRecs))
                        For i As Integer = 0 To UBound(strRecs)
                            Dim strTmp As New PERPAY.D_POSITION_ACCT
                            strTmp = strTmp.FromString(Mid(strRecs(i), 1, iSize), EntryPoint._MySocketProxy.ServerDataType)
                            _AccountRecord(i) = strTmp
                        Next i
                        DisplayMessage("")
                    Case "04" 'Fail
                        _AccountRecord = Nothing
                    ' Status "05", and any status not listed, leave _AccountRecord as Nothing,
                    ' since GetPositionAccountRecord cleared it before sending.
                    Case "05" 'Error
                        'Do nothing
                End Select
            Catch ex As Exception
                ' A row that fails to parse discards the whole result rather than leaving a partly
                ' filled array.
                _AccountRecord = Nothing
            End Try
            ' Reached on every path past the command filter, which releases the wait loop in
            ' GetPositionAccountRecord.
            _IsProcessing = False
        End If
    End Sub

    ''' <summary>
    ''' Same flow and key layout as GetPositionAccountRecord, but it sends option "10", and the
    ''' result goes to the single _RequiredRecord.
    ''' </summary>
    Private Function GetPositionRequiredRecord() As String()

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        EntryPoint._SCB.SuppressStatus = True       'Do not show status of updating records
        _RequiredRecord = Nothing
        Dim strKeyData As String = ""

        'Set up the command string to get the Required Record                   
        Try
            strKeyData = strKeyData.PadRight(10, " ")
            Mid(strKeyData, 1, 2) = CurrentDistrict
            Mid(strKeyData, 3, 2) = _CurrentYear2Digits
            Mid(strKeyData, 5, 6) = Microsoft.VisualBasic.Left(cboSelectPosition.Text, 6)
        Catch ex As Exception
            'Do nothing user has not entered enough info
        End Try
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessRequiredRecord
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True

        _SearchSocket = EntryPoint._MySocketProxy
        Dim ti As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        _SearchSocket.SendCommand(ti, New ServerCommandInfo(ti, "12", "10", "00", "N", strKeyData))
        Do While _IsProcessing
            Application.DoEvents()
        Loop

        Return Nothing


    End Function

    Private Sub ProcessRequiredRecord(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Dim strCheckCom As String = "HRE.HRMFMN2.GENERAL.12.10"

        If (String.Concat(MH.strTask_App.Trim, ".", MH.strTask_Module.Trim, ".", MH.strTask_Task.Trim, ".", MH.strCmd, ".", MH.strOption) = strCheckCom) AndAlso (MH.strCmd = "12" And MH.strOption = "10") Then
            remDatabaseEventHandles()

            Dim str_Recs() As String = EntryPoint._SCB.Records
            If str_Recs(LBound(str_Recs)) Is Nothing Then 'The first cell is nothing then we have no records,display error info and return
                ' The same message text as the account lookup is shown when no requirement rows
                ' come back.
                DisplayMessage("No account records found...")
                _RequiredRecord = Nothing
                _IsProcessing = False
                Return
            End If
            'We have records so, split them into the record array
            Dim strRecs() As String = EntryPoint.SplitRecords(str_Recs, CInt(MH.strRec_Size), False)

            Try
                Select Case MH.strStatus
                    Case "03" 'Success
                        Dim iSize As Integer = PERPAY.D_PC_POS_REQ.GetSize(EntryPoint._MySocketProxy.ServerDataType)
                        For i As Integer = 0 To UBound(strRecs)
                            Dim strTmp As New PERPAY.D_PC_POS_REQ
                            strTmp = strTmp.FromString(Mid(strRecs(i), 1, iSize), EntryPoint._MySocketProxy.ServerDataType)
                            ' Each pass overwrites _RequiredRecord, so when several rows arrive
                            ' only the last one is kept.
                            _RequiredRecord = strTmp
                        Next i
                        DisplayMessage("")
                    Case "04" 'Fail
                        _RequiredRecord = Nothing
                    Case "05" 'Error
                        'Do nothing
                End Select
            Catch ex As Exception
                _RequiredRecord = Nothing
            End Try
            _IsProcessing = False
        End If
    End Sub

    ''' <summary>
    ''' Asks the server whether an automatic position number can be issued for the district and
    ''' year, and reports the answer only through _UseOdometer. The 9-character key is the district
    ''' zero-padded to three digits, the four-digit year, then "DP". For example, district "5" and
    ''' year "2024" give "0052024DP".
    ''' </summary>
    Private Function GetAutoPositionNumber() As String()
        AutoPositionNumber = ""
        _UseOdometer = False
        'Set caching mode  
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        EntryPoint._SCB.ResetRecords()
        EntryPoint._SCB.SuppressStatus = False 'Show the server sent message

        Dim strKeyData As String = ""

        Try
            strKeyData = strKeyData.PadRight(9, " ")
            Mid(strKeyData, 1, 3) = CurrentDistrict.PadLeft(3, "0")
            Mid(strKeyData, 4, 4) = _CurrentYear4Digits
            Mid(strKeyData, 8, 2) = "DP"
        Catch ex As Exception
            'Do nothing user has not entered enough info
        End Try

        'Add handling for notification of server data being received
        DisplayMessage("Registering Callback Delegate..")
        ' RemoveHandler on a delegate that is not registered does nothing in VB, so removing
        ' before adding keeps repeated calls from attaching the handler twice.
        RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessAutoNumberReturn
        ' NotifyProcessCommand is used instead of NotifyReceiveComplete, so the handler also sees
        ' the interim statuses "01" and "02".
        AddHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessAutoNumberReturn
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout


        DisplayMessage("Sending query to server..")
        _SearchSocket = EntryPoint._MySocketProxy
        Dim ti As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL") 'set TI values
        Dim ci As New ServerCommandInfo(ti, "12", "29", "00", "N", strKeyData)

        _IsProcessing = True
        _SearchSocket.SendCommand(ti, ci)
        DisplayMessage("Query sent waiting for server ...")
        Do While _IsProcessing
            Application.DoEvents()
        Loop
        DisplayMessage("")
        Return Nothing


    End Function

    Private Sub ProcessAutoNumberReturn(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        Dim strCheckCom As String = "HRE.HRMFMN2.GENERAL.12.29"
        If (String.Concat(MH.strTask_App.Trim, ".", MH.strTask_Module.Trim, ".", MH.strTask_Task.Trim, ".", MH.strCmd, ".", MH.strOption) = strCheckCom) AndAlso (MH.strCmd = "12" And MH.strOption = "29") Then

            Dim iRecordSize As Integer = CInt(MH.strRec_Size)
            Dim iCount As Integer = CInt(MH.strNum_Recs)
            Select Case MH.strStatus
                ' Statuses "01" and "02" keep _IsProcessing True and leave the handlers attached,
                ' so the wait loop continues until a final status or a timeout arrives.
                Case "01" 'Record Incomplete
                    _IsProcessing = True
                    Return
                Case "02" 'Record Waiting
                    _IsProcessing = True
                    Return
                Case "03" 'Record Added
                    ' Status "03" turns on _UseOdometer, which later lets IsDuplicatePosition skip
                    ' its server check unless _OverrideOdometer is set.
                    _UseOdometer = True

                    DisplayMessage("")
                    remDatabaseEventHandles()
                    _IsProcessing = False
                    Return

                Case "04" 'Record Add Errored
                    _UseOdometer = False
                    DisplayMessage("")
                    remDatabaseEventHandles()
                    _IsProcessing = False
                    Return

                ' Any unexpected status ends the wait with _UseOdometer still False, as
                ' GetAutoPositionNumber reset it.
                Case Else
                    DisplayMessage("Unknown error ocurred..")
                    remDatabaseEventHandles()
                    _IsProcessing = False
                    Return
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when the server answers status "04". When the auto number is in use and
    ''' not overridden, no query is sent and the result is False. The 15-character key is the
    ''' district padded to three digits, the four-digit year, "DS" and the position padded to six
    ''' digits. For example, "5", "2024" and "123" give "0052024DS000123".
    ''' </summary>
    Private Function IsDuplicatePosition() As Boolean

        _booDuplicatePosition = False
        ' And evaluates both sides, which is harmless here because both operands are plain field
        ' reads.
        If _UseOdometer = True And _OverrideOdometer = False Then
            Return False
        End If

        'Set caching mode  
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        EntryPoint._SCB.ResetRecords()
        EntryPoint._SCB.SuppressStatus = False 'Show the server sent message

        Dim strKeyData As String = ""

        Try
            strKeyData = strKeyData.PadRight(15, " ")
            Mid(strKeyData, 1, 3) = CurrentDistrict.PadLeft(3, "0")
            Mid(strKeyData, 4, 4) = _CurrentYear4Digits
            Mid(strKeyData, 8, 2) = "DS"
            Mid(strKeyData, 10, 6) = txtPosition.Text.PadLeft(6, "0")
        Catch ex As Exception
            'Do nothing user has not entered enough info
        End Try

        'Add handling for notification of server data being received
        DisplayMessage("Registering Callback Delegate..")
        AddHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessDuplicateReturn
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout


        DisplayMessage("Sending query to server..")
        _SearchSocket = EntryPoint._MySocketProxy
        'Set the task information
        _SearchSocket.TaskInfo = New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim ci As New ServerCommandInfo(_SearchSocket.TaskInfo, "13", "05", "00", "N", strKeyData)
        _IsProcessing = True

        DisplayMessage("IsDuplicatePosition Query sent waiting for server..")
        With _SearchSocket
            .CommandInfo = ci

            .SendCommand(.TaskInfo, .CommandInfo)
        End With

        Do While _IsProcessing
            Application.DoEvents()
        Loop
        Return _booDuplicatePosition
    End Function

    Private Sub ProcessDuplicateReturn(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        Dim strCheckCom As String = "HRE.HRMFMN2.GENERAL.13.05"
        If (String.Concat(MH.strTask_App.Trim, ".", MH.strTask_Module.Trim, ".", MH.strTask_Task.Trim, ".", MH.strCmd, ".", MH.strOption) = strCheckCom) AndAlso (MH.strCmd = "13" And MH.strOption = "05") Then
            Dim iRecordSize As Integer = CInt(MH.strRec_Size)
            Dim iCount As Integer = CInt(MH.strNum_Recs)
            Select Case MH.strStatus
                Case "01" 'Record Incomplete
                    _IsProcessing = True
                    Return
                Case "02" 'Record Waiting
                    _IsProcessing = True
                    Return
                ' Status "03" leaves _booDuplicatePosition False, meaning the position number is
                ' not already taken.
                Case "03" 'Record Added

                    DisplayMessage("")
                    remDatabaseEventHandles()
                    _IsProcessing = False
                    Return

                Case "04" 'Record Add Errored
                    ' Status "04" is the only path that marks the position as a duplicate.
                    _booDuplicatePosition = True
                    DisplayMessage("")
                    remDatabaseEventHandles()
                    _IsProcessing = False

                    Return

                ' An unexpected status is treated as not a duplicate, because the flag was reset
                ' to False at the start of IsDuplicatePosition.
                Case Else
                    DisplayMessage("Unknown error ocurred..")
                    remDatabaseEventHandles()
                    _IsProcessing = False
                    Return
            End Select
        End If
        Return
    End Sub

    Private Structure EmployeeList
        Dim Name As String
        Dim ID As String
        Dim HireDate As String
        Dim OldDAP As String
        Dim NewDAP As String
        Dim NewFY As String
    End Structure


    ''' <summary>
    ''' Loads the employees tied to the current position and fiscal year into the form through
    ''' LoadEmployeeList, and always returns an empty string. In add mode no request is sent, and
    ''' the existing list is left untouched.
    ''' </summary>
    Private Function GetEmployeeList() As String
        'Set caching mode  
        If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
            Return ""
        End If

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        EntryPoint._SCB.SuppressStatus = True

        _EmployeeList = Nothing

        Dim strKeyData As String = ""

        Try
            ' The 21-character key is "DAP " in columns 1-4, then the two-digit district and year,
            ' the district padded to three digits, the four-digit fiscal year from cboFY and the
            ' position padded to six digits.
            strKeyData = strKeyData.PadRight(21, " ")
            Mid(strKeyData, 1, 4) = "DAP "
            Mid(strKeyData, 5, 2) = CurrentDistrict
            Mid(strKeyData, 7, 2) = _CurrentYear2Digits
            Mid(strKeyData, 9, 3) = CurrentDistrict.PadLeft(3, "0")
            ' If cboFY has no selected value, ToString throws and the Catch swallows it. The key
            ' then keeps columns 1-11 and stays blank from column 12 onward, and the request is
            ' still sent.
            Mid(strKeyData, 12, 4) = modGlobal.getFullYear(cboFY.SelectedValue.ToString)
            Mid(strKeyData, 16, 6) = txtPosition.Text.PadLeft(6, "0")
        Catch ex As Exception
            'Do nothing user has not entered enough info
        End Try

        'Add handling for notification of server data being received
        DisplayMessage("Registering Callback Delegate..")
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessEmployeeListReturn
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessEmployeeListReturn
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        DisplayMessage("Sending query to server..")
        _SearchSocket = EntryPoint._MySocketProxy
        _SearchSocket.TaskInfo = New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")

        Dim ci As New ServerCommandInfo(_SearchSocket.TaskInfo, "12", "28", "00", "N", strKeyData)
        _IsProcessing = True

        DisplayMessage("GetEmployeeList Query sent waiting for server..")
        With _SearchSocket
            .CommandInfo = ci
            .SendCommand(.TaskInfo, .CommandInfo)

        End With

        Do While _IsProcessing
            Application.DoEvents()
        Loop

        Return ""


    End Function

    Private Sub ProcessEmployeeListReturn(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        Dim strCheckCom As String = "HRE.HRMFMN2.GENERAL.12.28"
        If (String.Concat(MH.strTask_App.Trim, ".", MH.strTask_Module.Trim, ".", MH.strTask_Task.Trim, ".", MH.strCmd, ".", MH.strOption) = strCheckCom) AndAlso (MH.strCmd = "12" And MH.strOption = "28") Then
            remDatabaseEventHandles()

            Dim str_Recs() As String = EntryPoint._SCB.Records

            ' With no rows, the server's info text is shown instead of a fixed message.
            If str_Recs(LBound(str_Recs)) Is Nothing Then 'The first cell is nothing then we have no records AND pass it to displaymessage
                DisplayMessage(RTrim(strInfo))
                _EmployeeList = Nothing

                Dim emptyList() As String = Nothing
                ' Passing Nothing to LoadEmployeeList lets it handle the empty case itself.
                LoadEmployeeList(emptyList)

                _IsProcessing = False
                Return

            End If
            Dim strRecs() As String = EntryPoint.SplitRecords(str_Recs, CInt(MH.strRec_Size), False)
            Try
                Select Case MH.strStatus

                    Case "03" 'Success
                        DisplayMessage("Processing Employees ...")
                        ' On success the split rows go straight to LoadEmployeeList; this path
                        ' does not assign _EmployeeList.
                        LoadEmployeeList(strRecs)
                        _IsProcessing = False
                        DisplayMessage("")
                        Return
                    Case "04" 'Fail
                        _EmployeeList = Nothing
                    ' Status "05" and any unlisted status fall through to release the wait loop
                    ' without loading anything.
                    Case "05" 'Error
                        'Do nothing
                End Select

            Catch ex As Exception
                _EmployeeList = Nothing
            End Try
            _IsProcessing = False
        End If
    End Sub

End Class
