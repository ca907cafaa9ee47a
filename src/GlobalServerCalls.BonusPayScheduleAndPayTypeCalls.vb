Option Strict Off
Option Explicit On


Imports VelriLia.ParameterFileParametersTaxTables
Imports VelriLia.ParameterFilesEmployeeBasedTimedTables
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.Databases.TELTANORPersonnel
Imports TELTANORSystem.Databases.TELTANORGeneral

Imports System.Data.SqlClient
Imports TELTANORSystem.CommonRoutines.Routines
Imports VelriLia.ElementalTaskInformation
Imports VelriLia.employeescreens
Partial Public NotInheritable Class GlobalServerCalls

#Region "Call For Table Services"
    ''' <summary>
    ''' Deletes the TXWCMP record for one key and returns the server status string, which starts as
    ''' "00" and changes only when a matching reply arrives. The key is "TT05", then Di and FY2 as
    ''' given, then the district padded to three characters with '0', then "0000", the date and 15
    ''' spaces. With three-character Di and FY2 and a 10-character date that is 4+3+3+3+4+10+15 = 42
    ''' characters.
    ''' </summary>
    Public Shared Function CallForTXWCMPTable_Delete(ByVal Di As String, ByVal FY2 As String, ByVal TaxTableDistrict As String, ByVal EffectiveDate As String) As String
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        ' Detaching first means repeated calls never stack a second subscription of the same
        ' handler on _SCB's events.
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXWCMPTable_Delete
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXWCMPTable_Delete
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        ' Raised before SendCommand so the wait loop cannot find it already False; only the
        ' matching reply handler lowers it.
        _IsProcessing = True
        Dim TableType As String = "TT05"
        Dim TaxTableNumber As String = GetFixedLengthString(TaxTableDistrict, 3, "0"c, False)
        Dim KeyFiller As String = "0000"
        Dim KeyPadding As String = Space(15)
        Dim Action As String = "03"
        _MFStatus = STR_00

        ' Di and FY2 are not padded, so each must already have the width the server expects, or
        ' every later field shifts.
        Dim sPayload As String = TableType & Di & FY2 & TaxTableNumber & KeyFiller & EffectiveDate & KeyPadding
        Dim STI As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim SCI As New ServerCommandInfo(STI, STR_05, Action, STR_00, "N", sPayload)
        _MySocketProxy.SendCommand(STI, SCI)

        ' The call returns only once _IsProcessing is False; DoEvents keeps the message loop
        ' running in the meantime.
        While _IsProcessing
            Application.DoEvents()
        End While


        Return _MFStatus
    End Function

    ''' <summary>
    ''' Accepts only a reply whose header reads exactly "HRE.HRMFMN2.GENERAL.05.03". The task fields
    ''' are trimmed but the command and option are not, so padded values fail the test and leave the
    ''' caller waiting.
    ''' </summary>
    Private Shared Sub ProcessCallForTXWCMPTable_Delete(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        Dim CmpKey As String = "HRE.HRMFMN2.GENERAL.05.03"
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & _
                 MH.strCmd & "." & MH.strOption = CmpKey Then
            If MH.strCmd = STR_05 And MH.strOption = "03" Then
                RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForTXWCMPTable_Delete
                RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                Dim sRecs() As String = _SCB.Records
                ' The raw status goes back to the caller whatever it is. Only "03" and "04" change
                ' _LastErrorInfo; any other value, "05" included, leaves the earlier text in
                ' place.
                _MFStatus = MH.strStatus
                Try
                    Select Case MH.strStatus
                        Case "03"
                            _LastErrorInfo = ""
                        Case "04"
                            _LastErrorInfo = strInfo
                        Case STR_05
                    End Select
                    _LastMessageHeader = MH
                Catch ex As Exception

                End Try
                ' This sits outside the Try, so the caller is released even if storing the header
                ' throws.
                _IsProcessing = False

            End If
        End If
    End Sub

#End Region

#Region "Call For Bonus Codes"

    ''' <summary>
    ''' Returns the bonus codes for Di and FY from command "12", option STR_06. It also resets
    ''' _PayTypesDT: after this call that table holds only one row of empty strings.
    ''' </summary>
    Public Shared Function CallForBonusCodes(ByVal Di As String, ByVal FY As String) As M_PC_BONUS_CODE()
        SetupPayTypeDT()
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForBonusCodes
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForBonusCodes
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True
        ' Di and FY are joined without padding, so each must already be the width the server
        ' expects.
        Dim sPayload As String = Di & FY
        ' ReDim to (0) leaves a one-element array. The caller gets this back when the reply has no
        ' records, reports an error or fails to parse.
        ReDim _PCBonusCodes(0)
        _PayTypesDT.Rows.Clear()
        Dim NewRow As DataRow = _PayTypesDT.NewRow
        NewRow.Item("Code") = ""                    'Pay Type Code
        NewRow.Item("Name") = ""                    'Pay Type Name
        NewRow.Item("Description") = ""             'Pay Type Description
        _PayTypesDT.Rows.Add(NewRow)
        Dim STI As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim SCI As New ServerCommandInfo(STI, "12", STR_06, STR_00, "N", sPayload)
        _MySocketProxy.SendCommand(STI, SCI)

        While _IsProcessing
            Application.DoEvents()
        End While


        Return _PCBonusCodes

    End Function
    ''' <summary>
    ''' Matches only the header "HRE.HRMFMN2.GENERAL.12.06", with the command and option compared
    ''' untrimmed.
    ''' </summary>
    Private Shared Sub ProcessCallForBonusCodes(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        Dim CmpKey As String = "HRE.HRMFMN2.GENERAL.12.06"
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & _
     MH.strCmd & "." & MH.strOption = CmpKey Then
            If MH.strCmd = "12" And MH.strOption = STR_06 Then
                ' SetupBonusCodeDT runs on every matching reply, before the records are checked.
                SetupBonusCodeDT()
                RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForBonusCodes
                RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                Dim sRecs() As String = _SCB.Records
                ' An empty cache ends the call with a one-element array whatever the status, and
                ' leaves _LastMessageHeader at its earlier value.
                If sRecs(LBound(sRecs)) Is Nothing Then
                    ReDim _PCBonusCodes(0)
                    _IsProcessing = False
                    Exit Sub
                End If
                ' The cached records go to SplitRecords with the record size taken from the reply
                ' header; each resulting entry is parsed below as one bonus code.
                Dim sR() As String = SplitRecords(sRecs, MH.strRec_Size, False)

                Try
                    Select Case MH.strStatus
                        Case "03"
                            ' Sized to the split entries; for example, three entries give UBound 2
                            ' and indexes 0 to 2.
                            ReDim _PCBonusCodes(UBound(sR))
                            For i As Integer = 0 To UBound(sR)
                                Dim BC As New M_PC_BONUS_CODE("")
                                ' Each entry is cut to the M_PC_BONUS_CODE size for the server
                                ' data type before parsing. An entry shorter than that makes
                                ' Substring throw, which sends control to the Catch.
                                BC = BC.FromString(sR(i).Substring(0, M_PC_BONUS_CODE.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)
                                _PCBonusCodes(i) = BC
                            Next
                        Case "04"
                            ReDim _PCBonusCodes(0)
                        Case STR_05
                    End Select
                    _LastMessageHeader = MH
                Catch ex As Exception
                    ' Any exception discards the codes parsed so far and leaves a single-element
                    ' array.
                    ReDim _PCBonusCodes(0)
                End Try
                _IsProcessing = False

            End If
        End If
    End Sub
#End Region

#Region "Call For Pay Schedules Codes"
    ''' <summary>
    ''' One pay schedule, sliced by position from a fixed-width reply entry.
    ''' </summary>
    Public Structure PayScheduleCodeAndName
        Dim FY As String
        Dim Code As String
        Dim Name As String
    End Structure

    ''' <summary>
    ''' Lists pay schedule codes and names for FY through module PCTSUB, command "12", option
    ''' STR_05. The payload is FY followed by 50 spaces.
    ''' </summary>
    Public Shared Function CallForPayScheduleCodesAndNames(ByVal FY As String) As PayScheduleCodeAndName()

        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForPayScheduleCodesAndNames
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForPayScheduleCodesAndNames
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True
        Dim sPayload As String = FY & Space(50)

        ' This one-element array is returned unchanged when no records come back.
        ReDim _PayScheduleCodeAndName(0)
        Dim STI As New ServerTaskInfo("HRE", "PCTSUB", "GENERAL")
        Dim SCI As New ServerCommandInfo(STI, "12", STR_05, STR_00, "N", sPayload)
        _MySocketProxy.SendCommand(STI, SCI)

        While _IsProcessing
            Application.DoEvents()
        End While

        Return _PayScheduleCodeAndName
    End Function
    Private Shared Sub ProcessCallForPayScheduleCodesAndNames(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        Dim CmpKey As String = "HRE.PCTSUB.GENERAL.12.05"
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & _
    MH.strCmd & "." & MH.strOption = CmpKey Then
            If MH.strCmd = "12" And MH.strOption = STR_05 And MH.strTask_Module.Trim = "PCTSUB" Then
                RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForPayScheduleCodesAndNames
                RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                Dim sRecs() As String = _SCB.Records
                ' This exit leaves the array as the caller reset it and does not update
                ' _LastMessageHeader.
                If sRecs(LBound(sRecs)) Is Nothing Then
                    _IsProcessing = False
                    Exit Sub
                End If
                Dim sR() As String = SplitRecords(sRecs, MH.strRec_Size, False)

                Try
                    Select Case MH.strStatus
                        Case "03"
                            ReDim _PayScheduleCodeAndName(UBound(sR))
                            For i As Integer = 0 To UBound(sR)
                                Dim PSCAN As New PayScheduleCodeAndName
                                ' Positions are 1-based: FY is characters 1-2, Code 3-8 and Name
                                ' 9-38, so a full entry needs 38 characters. When an entry is
                                ' short, Mid returns a shorter or empty string rather than
                                ' throwing.
                                PSCAN.FY = Mid(sR(i), 1, 2)
                                PSCAN.Code = Mid(sR(i), 3, 6)
                                PSCAN.Name = Mid(sR(i), 9, 30)
                                _PayScheduleCodeAndName(i) = PSCAN
                            Next
                        Case "04"
                            ReDim _PayScheduleCodeAndName(0)
                        Case STR_05
                    End Select
                    _LastMessageHeader = MH
                Catch ex As Exception
                    ' A failure anywhere in the loop drops every entry parsed so far.
                    ReDim _PayScheduleCodeAndName(0)
                End Try
                _IsProcessing = False

            End If
        End If
    End Sub
#End Region

#Region "Call For Pay Cycle Codes"
    ''' <summary>
    ''' Returns pay schedules for FY4 through command "12", option "21". The payload is FY4 followed
    ''' by Code, which defaults to six spaces, so a four-character FY4 gives a 10-character payload.
    ''' </summary>
    Public Shared Function CallForPayCycleCodes(ByVal FY4 As String, Optional ByVal Code As String = "      ") As M_PAY_SCHEDULE()
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForPayCycleCodes
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForPayCycleCodes
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True
        Dim sPayload As String = FY4 & Code
        ReDim _PayCycleCodes(0)
        Dim STI As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim SCI As New ServerCommandInfo(STI, "12", "21", STR_00, "N", sPayload)
        _MySocketProxy.SendCommand(STI, SCI)

        While _IsProcessing
            Application.DoEvents()
        End While

        Return _PayCycleCodes
    End Function
    Private Shared Sub ProcessCallForPayCycleCodes(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        Dim CmpKey As String = "HRE.HRMFMN2.GENERAL.12.21"
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & _
    MH.strCmd & "." & MH.strOption = CmpKey Then
            If MH.strCmd = "12" And MH.strOption = "21" Then
                RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForPayCycleCodes
                RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                Dim sRecs() As String = _SCB.Records
                ' As with pay schedule names, an empty cache leaves the caller's one-element array
                ' and the previous _LastMessageHeader.
                If sRecs(LBound(sRecs)) Is Nothing Then
                    _IsProcessing = False
                    Exit Sub
                End If
                Dim sR() As String = SplitRecords(sRecs, MH.strRec_Size, False)



                Try
                    Select Case MH.strStatus
                        Case "03"
                            ReDim _PayCycleCodes(UBound(sR))
                            For i As Integer = 0 To UBound(sR)
                                Dim PC As New M_PAY_SCHEDULE("")
                                ' Unlike the bonus codes, the whole split entry is passed to
                                ' FromString without being cut to a fixed size.
                                PC = PC.FromString(sR(i), _MySocketProxy.ServerDataType)
                                _PayCycleCodes(i) = PC
                            Next
                        Case "04"
                            ReDim _PayCycleCodes(0)
                        Case STR_05
                    End Select
                    _LastMessageHeader = MH
                Catch ex As Exception
                    ReDim _PayCycleCodes(0)
                End Try
                _IsProcessing = False

            End If
        End If
    End Sub
#End Region

#Region "Call For Pay Types"

    ''' <summary>
    ''' Returns pay types for Di and FY through command "04", option "01". The payload is "PT", two
    ''' spaces, Di, FY and 90 spaces. _PayTypesDT is rebuilt alongside the array: its first row
    ''' holds empty strings, and each parsed pay type adds a row after it.
    ''' </summary>
    Public Shared Function CallForPayTypes(ByVal Di As String, ByVal FY As String) As M_PAY_TYPE()
        SetupPayTypeDT()
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForPayTypes
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForPayTypes
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True
        Dim sPayload As String = "PT  " & Di & FY & Space(90)
        ReDim _PayTypes(0)
        _PayTypesDT.Rows.Clear()
        Dim NewRow As DataRow = _PayTypesDT.NewRow
        NewRow.Item("Code") = ""                    'Pay Type Code
        NewRow.Item("Name") = ""                    'Pay Type Name
        NewRow.Item("Description") = ""             'Pay Type Description
        _PayTypesDT.Rows.Add(NewRow)
        Dim STI As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim SCI As New ServerCommandInfo(STI, "04", "01", STR_00, "N", sPayload)
        _MySocketProxy.SendCommand(STI, SCI)

        While _IsProcessing
            Application.DoEvents()
        End While

        Return _PayTypes

    End Function
    Private Shared Sub ProcessCallForPayTypes(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        Dim CmpKey As String = "HRE.HRMFMN2.GENERAL.04.01"
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & _
            MH.strCmd & "." & MH.strOption = CmpKey Then
            If MH.strCmd = "04" And MH.strOption = "01" And MH.strTask_Module.Trim = "HRMFMN2" Then
                RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForPayTypes
                RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                Dim sRecs() As String = _SCB.Records
                ' An empty cache leaves _PayTypes as one element and _PayTypesDT with only its
                ' blank row.
                If sRecs(LBound(sRecs)) Is Nothing Then
                    _IsProcessing = False
                    Exit Sub
                End If
                Dim sR() As String = SplitRecords(sRecs, MH.strRec_Size, False)

                Try
                    Select Case MH.strStatus
                        Case "03"
                            Dim Start As Integer
                            ' Finds the first entry starting with "D" and skips every entry before
                            ' it. If no entry starts with "D", the loop ends with Start =
                            ' UBound(sR) + 1, and the ReDim below gives an empty array.
                            For Start = 0 To (UBound(sR))
                                If Left(sR(Start), 1) = "D" Then
                                    Exit For
                                End If
                            Next
                            ' For example, five entries with the first "D" at index 2 give Start =
                            ' 2 and ReDim _PayTypes(2). Its three slots are filled from entries 2,
                            ' 3 and 4, and those later entries are not checked for the "D" marker.
                            ReDim _PayTypes(UBound(sR) - Start)
                            For i As Integer = 0 To UBound(_PayTypes)
                                ' Offsets are 1-based: character 1 is the marker, then Code 2-5,
                                ' Name 6-35, NameAbbr 36-43, Kind 44-45, a CCYYMMDD date 46-53 and
                                ' AuditId 54-57.
                                Dim PT As M_PAY_TYPE = Nothing
                                ' An exception on one entry leaves its _PayTypes slot unset. The
                                ' table row below is still attempted and the loop goes on.
                                Try
                                    With PT
                                        .Code = Mid(sR(i + Start), 2, 4)        'Pay Type Code
                                        .Name = Mid(sR(i + Start), 6, 30)       'Pay Type Name
                                        .NameAbbr = Mid(sR(i + Start), 36, 8)   'Pay Type Name Abbreviation
                                        .Kind = Mid(sR(i + Start), 44, 2)       'Pay Type Kind
                                        .AuditDate = getDateFromCCYYMMDDString(Mid(sR(i + Start), 46, 8))        'DateAdd Date
                                        .AuditId = Mid(sR(i + Start), 54, 4)    'Dateelete Flag & UserId
                                    End With
                                    _PayTypes(i) = PT
                                Catch ex As Exception

                                End Try
                                Try
                                    Dim newRow As DataRow = _PayTypesDT.NewRow
                                    ' The code is kept untrimmed and the name is trimmed. For
                                    ' example, code "0101" and name "REGULAR PAY" give Name
                                    ' "REGULAR PAY (0101)" and Description "0101 - REGULAR PAY".
                                    newRow.Item("Code") = Mid(sR(i + Start), 2, 4)
                                    newRow.Item("Name") = Trim(Mid(sR(i + Start), 6, 30)) & " (" & Mid(sR(i + Start), 2, 4) & ")" 'Pay Type Name
                                    newRow.Item("Description") = Mid(sR(i + Start), 2, 4) & " - " & Trim(Mid(sR(i + Start), 6, 30))             'Pay Type Description
                                    _PayTypesDT.Rows.Add(newRow)
                                Catch ex As Exception

                                End Try
                            Next
                        Case "04"
                            ' Only the array is reset here; the blank row from CallForPayTypes
                            ' stays in _PayTypesDT.
                            ReDim _PayTypes(0)
                        Case STR_05
                    End Select
                    _LastMessageHeader = MH
                Catch ex As Exception
                    ' Rows already added to _PayTypesDT stay, even though the array is cut back to
                    ' one element.
                    ReDim _PayTypes(0)
                End Try
                _IsProcessing = False

            End If
        End If
    End Sub

#End Region

#Region "Call For Barg Units"

    ''' <summary>
    ''' Requests M_BARG_UNIT records for Di and FY with the same command and option as
    ''' CallForPayTypes ("04", "01"). Only the "BU  " prefix in the payload differs, so the reply
    ''' header alone does not tell the two requests apart. The caller gets whatever
    ''' ProcessCallForBargUnits leaves in _BargUnits, or the one-element array set here.
    ''' </summary>
    Public Shared Function CallForBargUnits(ByVal Di As String, ByVal FY As String) As M_BARG_UNIT()
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForBargUnits
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForBargUnits
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True
        Dim sPayload As String = "BU  " & Di & FY & Space(90)
        ReDim _BargUnits(0)
        Dim STI As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim SCI As New ServerCommandInfo(STI, "04", "01", STR_00, "N", sPayload)
        _MySocketProxy.SendCommand(STI, SCI)

        While _IsProcessing
            Application.DoEvents()
        End While

        Return _BargUnits
    End Function
#End Region
End Class
