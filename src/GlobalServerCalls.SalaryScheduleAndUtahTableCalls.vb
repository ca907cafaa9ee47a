' Reads and maintains server-side records over a socket proxy: salary schedule lists, a
' benefit-management-database flag, and the TT16 and TT15 table records, including add, update and
' delete for TT16. Every request follows one pattern: set the shared _SCB to cache records, attach
' a reply handler and HandleTimeout, set _IsProcessing, send a fixed-width key, then pump
' Application.DoEvents until the reply handler clears _IsProcessing. Each handler checks the
' reply's command and option, then branches on status "03" (data or success) and "04" (error). It
' leaves its result in shared fields that the waiting caller returns. Because _SCB, _IsProcessing
' and the result fields are shared, the code works with one request in flight at a time.
Option Explicit On

Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Databases.PERPAY

Partial Public NotInheritable Class GlobalServerCalls

    ''' <summary>
    ''' Returns the salary schedules for a district, year and placement mode. It reuses the last
    ''' result when the key matches, and otherwise asks the server and blocks until
    ''' ProcessAllSalaryScheduleRecords fills _SalSchedule.
    ''' </summary>
    Friend Shared Function GetAllSalarySchedules(ByRef SearchSocket As TELTANORSocketProxy, ByVal District As String, ByVal Year As String, ByVal Mode As PlacementMode) As SalarySchedule()
        Try
            ' The cached schedules are returned only when district, year and mode all match the
            ' last request and schedules were loaded. A failed or empty result for the same key
            ' is not reused, so the server is asked again.
            If _SalSchedule IsNot Nothing AndAlso _SalScheduleDist = District And _SalScheduleYear = Year And _SalScheduleMode = Mode Then Return _SalSchedule
        Catch ex As Exception
        End Try

        ' Record caching is switched on and the record buffer reset before sending, because the
        ' reply handler reads its data from _SCB.Records.
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        _SCB.SuppressStatus = True
        ' Cleared before sending, so a reply that stores nothing (status STR_05, or an empty
        ' reply) makes the call return Nothing.
        _SalSchedule = Nothing

        Dim SearchString As String = ""
        ' Any exception while filling the key, such as one from a Nothing District, is swallowed,
        ' and the request is still sent with whatever the key holds.
        Try
            ' Builds a 55-character blank key and overwrites its first five characters. For
            ' example, District "5", Year "24" and Enhanced mode give "05242" followed by 50
            ' spaces.
            SearchString = SearchString.PadRight(55, " "c)
            ' The Mid$ statement copies at most two characters in place, so a longer value is cut
            ' to its first two; PadLeft turns "5" into "05".
            Mid$(SearchString, 1, 2) = District.PadLeft(2, "0"c)
            Mid$(SearchString, 3, 2) = Year

            If Mode = PlacementMode.Enhanced Then
                Mid$(SearchString, 5, 1) = "2"
            Else
                Mid$(SearchString, 5, 1) = "1"
            End If
        Catch ex As Exception

        End Try

        ' Recorded before the reply arrives. The cache check at the top also requires a
        ' non-Nothing _SalSchedule, so this key alone never causes a failed result to be reused.
        _SalScheduleDist = District
        _SalScheduleYear = Year
        _SalScheduleMode = Mode

        ' These handlers are detached after the wait loop, not inside the callback.
        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessAllSalaryScheduleRecords
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True '- this will be set in the callback and when it is false we'll exit
        Dim ST As New ServerTaskInfo("HRE", "PCTSUB", "GENERAL")
        ' The callback recognises this reply only by command "12" and option "01".
        SearchSocket.SendCommand(ST, New ServerCommandInfo(ST, "12", "01", STR_00, "N", SearchString))

        ' Blocks here while keeping the window message loop running. It exits only once
        ' _IsProcessing becomes False.
        Do While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        Loop

        ' Each removal sits in its own Try so a failure in the first cannot skip the second.
        Try
            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessAllSalaryScheduleRecords
        Catch ex As Exception
        End Try

        Try
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception
        End Try

        Return _SalSchedule
    End Function

    ''' <summary>
    ''' Turns the cached reply records into SalarySchedule entries and always clears _IsProcessing
    ''' for a matching reply, which releases the caller's wait loop.
    ''' </summary>
    Private Shared Sub ProcessAllSalaryScheduleRecords(sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, strInfo As String, ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Dim Recs() As String
        Dim Temp() As String

        ' Only the command and option are compared here; the task names in the header are not
        ' checked.
        If MH.strCmd = "12" And MH.strOption = "01" Then
            Recs = _SCB.Records

            ' An empty first record means no data, so the result is Nothing and the wait ends at
            ' once.
            If Recs(LBound(Recs)) Is Nothing Then
                _SalSchedule = Nothing
                _IsProcessing = False
                Exit Sub
            End If

            Temp = modGlobal.SplitRecords(Recs, MH.strRec_Size)

            Try
                Select Case MH.strStatus
                    Case "03"
                        ' Each record is cut to 89 characters and read by fixed positions:
                        ' district 1-2, year 3-4, schedule 5-6, model 7-8, name 9-38 and type 39.
                        ' A short record yields shorter or empty fields rather than an error.
                        Dim RecSize As Integer = 89
                        ' ReDim to UBound(Temp) gives one element per split record, since indexes
                        ' run from 0.
                        ReDim _SalSchedule(UBound(Temp))
                        For i As Integer = 0 To UBound(Temp)
                            Dim Record As String = Mid(Temp(i), 1, RecSize)
                            _SalSchedule(i).District = Mid(Record, 1, 2)
                            _SalSchedule(i).Year = Mid(Record, 3, 2)
                            _SalSchedule(i).ScheduleNumber = Mid(Record, 5, 2)
                            _SalSchedule(i).ModelNumber = Mid(Record, 7, 2)
                            _SalSchedule(i).Name = Mid(Record, 9, 30)
                            _SalSchedule(i).Type = Mid(Record, 39, 1)
                        Next
                    ' Status "04" yields Nothing. STR_05 changes nothing, so the Nothing set
                    ' before sending stands.
                    Case "04"
                        _SalSchedule = Nothing
                    Case STR_05

                End Select
                _LastMessageHeader = MH
            Catch ex As Exception
                ' On any exception the result is Nothing and _LastMessageHeader keeps its previous
                ' value.
                _SalSchedule = Nothing
            End Try
            _IsProcessing = False
        End If
    End Sub
    ''' <summary>
    ''' Asks the server whether the benefit management database exists and blocks until
    ''' ProcessbenefitMgmtDatabase sets _BenefitDBExists.
    ''' </summary>
    Friend Shared Function CheckForBenefitMgmtDatabase(ByRef SearchSocket As TELTANORSocketProxy) As String

        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        _SCB.SuppressStatus = True

        Dim SearchString As String = " "

        ' Detaching first keeps repeated calls from attaching the same handler twice;
        ' RemoveHandler on a handler that is not attached does nothing.
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessbenefitMgmtDatabase
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessbenefitMgmtDatabase
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True '- this will be set in the callback and when it is false we'll exit

        Dim ST As New ServerTaskInfo("HRE", "HRMFMNT", "GENERAL")
        ' The key is a single space. The reply is matched on task HRE.HRMFMNT.GENERAL, command
        ' "12" and option STR_05.
        SearchSocket.SendCommand(ST, New ServerCommandInfo(ST, "12", STR_05, STR_00, "N", SearchString))

        Do While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        Loop

        ' The answer is left in _BenefitDBExists; this function always returns an empty string.
        Return ""

    End Function
    ''' <summary>
    ''' Sets _BenefitDBExists from the first reply that matches the full task, command and option
    ''' key, and then ends the caller's wait.
    ''' </summary>
    Private Shared Sub ProcessbenefitMgmtDatabase(sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, strInfo As String, ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = "HRE.HRMFMNT.GENERAL.12.05" Then

            If MH.strCmd = "12" And MH.strOption = STR_05 Then
                ' The handlers are detached on the first matching reply, so later replies do not
                ' reach this handler.
                RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessbenefitMgmtDatabase
                RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                Dim Recs() As String = _SCB.Records

                ' An empty reply counts as "database not present".
                If Recs(LBound(Recs)) Is Nothing Then
                    _BenefitDBExists = False
                    _IsProcessing = False
                    Exit Sub
                End If

                Dim Temp() As String = EntryPoint.SplitRecords(Recs, MH.strRec_Size)

                Try
                    Select Case MH.strStatus
                        Case "03"
                            Try
                                ' Only a leading "Y" sets the flag. Any other first character
                                ' sets it False.
                                If Mid(Temp(0), 1, 1) = "Y" Then
                                    _BenefitDBExists = True
                                Else
                                    _BenefitDBExists = False
                                End If
                            Catch ex As Exception
                                _BenefitDBExists = False
                            End Try
                        Case "04"
                            _BenefitDBExists = False
                        ' STR_05 leaves _BenefitDBExists as it was, because the caller does not
                        ' reset it before sending.
                        Case STR_05

                    End Select
                    _LastMessageHeader = MH
                Catch ex As Exception
                    _BenefitDBExists = False
                End Try
                _IsProcessing = False
            End If
        End If
    End Sub


    '***************************************************************************************************************************************************
    '***************************************************************************************************************************************************
    '***************************************************************************************************************************************************
    'benefits maintenance calls

    Public Shared Function CallForUtahRetirementTable(ByVal Di As String, ByVal FY2 As String, ByVal EffectiveDate As String) As TXUTRET

        ' CallForUtahRetirementTable reads one TT16 record through the shared _MySocketProxy and
        ' returns _TXUTRETRec once ProcessCallForUtahRetirementTable ends the wait.
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForUtahRetirementTable
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForUtahRetirementTable
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True
        Dim Table As String = "TT16"
        Dim TableDistrict As String = "000"
        Dim KeyFiller As String = "0000"

        Dim KeyPadding As String = Space(15)

        ' The key is the table code, Di, FY2, "000", "0000", EffectiveDate and 15 spaces, so its
        ' fixed parts total 26 characters. With Di "01", FY2 "25" and an 8-character
        ' EffectiveDate, the key is 38 characters long.
        Dim SearchString As String = Table & Di & FY2 & TableDistrict & KeyFiller & EffectiveDate & KeyPadding
        ' Reset before sending so a reply without usable data returns this reset value.
        _TXUTRETRec = Nothing

        Dim ST As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim SI As New ServerCommandInfo(ST, STR_05, "01", STR_00, "N", SearchString)
        _MySocketProxy.SendCommand(ST, SI)

        Do While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        Loop

        Return _TXUTRETRec

    End Function

    Private Shared Sub ProcessCallForUtahRetirementTable(sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, strInfo As String, ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        ' ProcessCallForUtahIncomeTaxTable matches the same reply key, so the record type filled
        ' depends on which handler is attached when the reply arrives.
        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = "HRE.HRMFMN2.GENERAL.05.01" Then

            If MH.strCmd = STR_05 And MH.strOption = "01" Then
                RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForUtahRetirementTable
                RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                Dim Recs() As String = _SCB.Records

                ' An empty reply with status "03" ends the wait with the record still reset. An
                ' empty reply with any other status goes on to the status branches.
                If Recs(LBound(Recs)) Is Nothing Then
                    If MH.strStatus = "03" Then
                        _IsProcessing = False
                        _LastMessageHeader = MH
                        Exit Sub
                    End If
                End If

                Try
                    Select Case MH.strStatus
                        Case "03"
                            _TXUTRETRec = Nothing
                            ' Only the first GetSize characters of the first record are parsed,
                            ' using the server's data type. A shorter record makes Substring
                            ' throw; the exception is swallowed and the record stays Nothing.
                            _TXUTRETRec = _TXUTRETRec.FromString(Recs(0).Substring(0, TXUTRET.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)
                            _LastErrorInfo = ""
                        Case "04"
                            _LastErrorInfo = strInfo
                            _TXUTRETRec = Nothing
                        Case STR_05

                    End Select
                    _LastMessageHeader = MH
                Catch ex As Exception
                End Try
                ' Cleared outside the Try, so the wait loop ends even when parsing fails.
                _IsProcessing = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds (option "04") or updates (option "02") a TT16 record. It returns the reply status, or
    ''' an error message if neither flag is set.
    ''' </summary>
    Public Shared Function CallForUtahStateRetirementTable_UpdateAdd(ByVal Di As String, ByVal FY2 As String, ByVal EffectiveDate As String, txutretrec As TXUTRET, Optional ByVal Add As Boolean = False, Optional ByVal Update As Boolean = False) As String

        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForUtahStateRetirementTable_UpdateAdd
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForUtahStateRetirementTable_UpdateAdd
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True
        Dim Table As String = "TT16"
        Dim TableDistrict As String = "000"
        Dim KeyFiller As String = "0000"

        Dim KeyPadding As String = Space(15)

        Dim SearchString As String = ""
        Dim Opt As String = ""
        ' Reset so the call returns STR_00 unless the reply handler stores a status.
        _MFStatus = STR_00
        ' If both flags are True, Add takes precedence.
        If Add Then 'only one can be used
            Opt = "04"
        ElseIf Update Then
            Opt = "02"
        Else
            ' The handlers were attached above, so they are detached here before returning the
            ' message without sending anything.
            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForUtahStateRetirementTable_UpdateAdd
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            _IsProcessing = False
            Return "CallForUtahStateRetirementTable_UpdateAdd: incorrect calling convention - must be Add or Update"
        End If

        ' The record image follows the same key layout used for reads, serialised for the server's
        ' data type.
        SearchString = Table & Di & FY2 & TableDistrict & KeyFiller & EffectiveDate & KeyPadding & txutretrec.AsString(_MySocketProxy.ServerDataType)

        Dim ST As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim SI As New ServerCommandInfo(ST, STR_05, Opt, STR_00, "N", SearchString)
        _MySocketProxy.SendCommand(ST, SI)

        Do While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        Loop

        ' The reply status, for example "03" on success or "04" with the server text in
        ' _LastErrorInfo.
        Return _MFStatus

    End Function

    ''' <summary>
    ''' Accepts either the update or the add reply key, stores the status in _MFStatus, and ends the
    ''' caller's wait.
    ''' </summary>
    Private Shared Sub ProcessCallForUtahStateRetirementTable_UpdateAdd(sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, strInfo As String, ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        Dim ReplyKey As String = Trim$(MH.strTask_App) & "." & Trim$(MH.strTask_Module) & "." &
                Trim$(MH.strTask_Task) & "." & MH.strCmd & "." & MH.strOption
        Select Case True
            Case ReplyKey = "HRE.HRMFMN2.GENERAL.05.02", ReplyKey = "HRE.HRMFMN2.GENERAL.05.04"
                If MH.strCmd = STR_05 And (MH.strOption = "02" Or MH.strOption = "04") Then
                    RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForUtahStateRetirementTable_UpdateAdd
                    RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                    Dim Recs() As String = _SCB.Records

                    ' Stored before the Try, so the status is kept even if a later step throws.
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
                    _IsProcessing = False
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Deletes the TT16 record for the key (option "03") and returns the reply status, or STR_00 if
    ''' no status was stored.
    ''' </summary>
    Public Shared Function CallForUtahStateRetirementTable_Delete(ByVal Di As String, ByVal FY2 As String, ByVal EffectiveDate As String) As String
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForUtahStateRetirementTable_Delete
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForUtahStateRetirementTable_Delete
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True
        Dim Table As String = "TT16"
        Dim TableDistrict As String = "000"
        Dim KeyFiller As String = "0000"

        Dim KeyPadding As String = Space(15)

        Dim COption As String = "03"
        _MFStatus = STR_00
        Dim SearchString As String = Table & Di & FY2 & TableDistrict & KeyFiller & EffectiveDate & KeyPadding

        Dim ST As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim SI As New ServerCommandInfo(ST, STR_05, COption, STR_00, "N", SearchString)
        _MySocketProxy.SendCommand(ST, SI)

        Do While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        Loop

        Return _MFStatus
    End Function

    ''' <summary>
    ''' Stores the status of the delete reply in _MFStatus, and the server text in _LastErrorInfo on
    ''' "04", before ending the wait.
    ''' </summary>
    Private Shared Sub ProcessCallForUtahStateRetirementTable_Delete(sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, strInfo As String, ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = "HRE.HRMFMN2.GENERAL.05.03" Then

            If MH.strCmd = STR_05 And MH.strOption = "03" Then
                RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForUtahStateRetirementTable_Delete
                RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                Dim Recs() As String = _SCB.Records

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
                _IsProcessing = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reads one TT15 record with the same key layout and flow as CallForUtahRetirementTable, and
    ''' returns _TXSIT45Rec.
    ''' </summary>
    Public Shared Function CallForUtahIncomeTaxTable(ByVal Di As String, ByVal FY2 As String, ByVal EffectiveDate As String) As TXSIT45

        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForUtahIncomeTaxTable
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForUtahIncomeTaxTable
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True
        Dim Table As String = "TT15"
        Dim TableDistrict As String = "000"
        Dim KeyFiller As String = "0000"

        Dim KeyPadding As String = Space(15)

        Dim SearchString As String = Table & Di & FY2 & TableDistrict & KeyFiller & EffectiveDate & KeyPadding
        _TXSIT45Rec = Nothing

        Dim ST As New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim SI As New ServerCommandInfo(ST, STR_05, "01", STR_00, "N", SearchString)
        _MySocketProxy.SendCommand(ST, SI)

        Do While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        Loop

        Return _TXSIT45Rec

    End Function

    ''' <summary>
    ''' Fills _TXSIT45Rec from the first reply record. It follows the same empty-reply, status and
    ''' exception rules as ProcessCallForUtahRetirementTable.
    ''' </summary>
    Private Shared Sub ProcessCallForUtahIncomeTaxTable(sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, strInfo As String, ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = "HRE.HRMFMN2.GENERAL.05.01" Then

            If MH.strCmd = STR_05 And MH.strOption = "01" Then
                RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessCallForUtahIncomeTaxTable
                RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
                Dim Recs() As String = _SCB.Records

                If Recs(LBound(Recs)) Is Nothing Then
                    If MH.strStatus = "03" Then
                        _IsProcessing = False
                        _LastMessageHeader = MH
                        Exit Sub
                    End If
                End If

                Try
                    Select Case MH.strStatus
                        Case "03"
                            _TXSIT45Rec = Nothing
                            ' Parses the first GetSize characters for the server's data type; a
                            ' shorter record throws and is swallowed, leaving Nothing.
                            _TXSIT45Rec = _TXSIT45Rec.FromString(Recs(0).Substring(0, TXSIT45.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)
                            _LastErrorInfo = ""
                        Case "04"
                            _LastErrorInfo = strInfo
                            _TXSIT45Rec = Nothing
                        Case STR_05

                    End Select
                    _LastMessageHeader = MH
                Catch ex As Exception
                End Try
                _IsProcessing = False
            End If
        End If


    End Sub

End Class
