' Defines fixed-width text layouts for salary schedule ranges and steps, and the class that
' exchanges them with a server. Request buffer classes pad their fields into one string of known
' length, and record classes cut reply strings back into fields at fixed offsets. A record built
' with a MESSAGE_COMMAND calls GetDataFromDB, which hands that command to DataManager.
' ExecuteQueryCommand sends it through the shared EntryPoint._SCB callback object and spins until
' ProcessData or HandleTimeout clears _IsProcessing. It then returns the reply strings, which
' become one record each. The wait flag, error flag and result array are DataManager fields
' written by the event handlers and read by the sending method once the wait ends.
Imports System.Text
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports VelriLia.DataManager

Partial Public NotInheritable Class GlobalServerCalls

    Partial Public Class ValidateRangeStep

        Public Property StepValidFlag As String
            Get
                ' Read back trimmed and then padded to _C_STEPVALIDFLAG_LEN, so AsString gets a
                ' value sized by that constant whatever the setter stored.
                Return GetFixedLengthString(Trim(_StepValidFlag), _C_STEPVALIDFLAG_LEN, " "c, True)
            End Get
            Set(value As String)
                _StepValidFlag = value
            End Set
        End Property

        Public Property StepAmounts As String
            Get
                ' Unlike the flag and Rfu, the amounts are not trimmed before padding, so leading
                ' spaces inside each 14-character slot survive and the offsets StepArray reads
                ' stay in place.
                Return GetFixedLengthString(_StepAmounts, _C_STEPAMOUNTS_LEN, " "c, True)
            End Get
            Set(value As String)
                _StepAmounts = value
            End Set
        End Property

        ''' <summary>
        ''' There is no setter, so FromString fills this through the _Rfu field.
        ''' </summary>
        Public ReadOnly Property Rfu As String
            Get
                Return GetFixedLengthString(Trim(_Rfu), _C_RFU_LEN, " "c, True)
            End Get
        End Property

        ''' <summary>
        ''' Views StepAmounts as 60 decimals, each parsed from its own 14-character slot; slot i
        ''' starts at i*14, so slot 2 covers characters 28 to 41. The getter needs StepAmounts to
        ''' hold at least 840 characters.
        ''' </summary>
        Public Property StepArray() As Decimal()
            Get
                Dim s = Me.StepAmounts
                Dim dec As Decimal = 0.0
                Dim theArray(59) As Decimal

                For i As Integer = 0 To 59
                    ' TryParse writes 0 into dec when a slot is blank or not a number, so such a
                    ' slot reads as 0 instead of keeping the previous slot's value.
                    Decimal.TryParse(s.Substring(i * 14, 14), dec)
                    theArray(i) = dec
                Next

                Return theArray
            End Get
            Set(ByVal theArray As Decimal())
                ' Arrays that are Nothing or not exactly 60 long are ignored without error,
                ' leaving StepAmounts unchanged.
                If theArray IsNot Nothing AndAlso theArray.Length = 60 Then
                    Dim dec As Decimal = 0.0
                    Dim sb As New StringBuilder(_C_STEPAMOUNTS_LEN)

                    For i As Integer = 0 To 59
                        dec = theArray(i)
                        ' Each amount's default ToString text is fitted into 14 characters, so the
                        ' rebuilt string lines up with the slots the getter reads.
                        sb.Append(GetFixedLengthString(dec.ToString(), 14, " "c, False))
                    Next

                    Me.StepAmounts = sb.ToString()
                End If
            End Set
        End Property

        ''' <summary>
        ''' Fills this instance from one record string and returns it for chaining. Nothing is
        ''' treated as a blank record of LENGTH spaces. Any other wrong length returns Nothing and
        ''' leaves the fields as they were. Mid is 1-based, so i starts at 1: the flag is character
        ''' 1, the amounts start at 2, and Rfu follows right after them.
        ''' </summary>
        Public Function FromString(ByVal s As String) As ValidateRangeStep
            Dim i As Integer = 1

            If s Is Nothing Then
                s = Space(ValidateRangeStep.LENGTH)
            End If

            If s.Length <> ValidateRangeStep.LENGTH Then
                Return Nothing
            End If

            StepValidFlag = Mid(s, i, 1)
            i += 1
            StepAmounts = Mid(s, i, _C_STEPAMOUNTS_LEN)
            i += _C_STEPAMOUNTS_LEN
            _Rfu = Mid(s, i, _C_RFU_LEN)
            i += _C_RFU_LEN

            Return Me
        End Function

        ''' <summary>
        ''' Appends the fields in the same order FromString reads them, each through its padding
        ''' getter, so every piece comes out at the width its getter produces.
        ''' </summary>
        Public Function AsString() As String
            Dim sb As New StringBuilder

            sb.Append(StepValidFlag)
            sb.Append(StepAmounts)
            sb.Append(Rfu)

            Return sb.ToString()
        End Function
    End Class

    ''' <summary>
    ''' Holds the key fields of a ranges request and lays them out as DINO 2, FY 2, schedule 2 and
    ''' control mode 1, followed by 20 spaces: 27 characters, matching BUFFERSIZE.
    ''' </summary>
    Public Class SALARY_SCHEDULE_RANGES_REQUEST_BUFFER

        Private _theDINO As String
        Private _theFY As String
        Private _theSalaryScheduleNo As String
        Private _theControlMode As String

        Private _RFU As String

        Public Shared ReadOnly BUFFERSIZE As Integer = 27

        Public Sub New(ByVal theDINO As String, ByVal theFY As String, ByVal theSalaryScheduleNo As String, ByVal theControlMode As String)
            _theDINO = theDINO
            _theFY = theFY
            _theSalaryScheduleNo = theSalaryScheduleNo
            _theControlMode = theControlMode
        End Sub

        Public Overrides Function ToString() As String
            ' BUFFERSIZE only sets the builder's starting capacity; the real length comes from the
            ' widths appended below.
            Dim dataBuffer As New StringBuilder(SALARY_SCHEDULE_RANGES_REQUEST_BUFFER.BUFFERSIZE)

            dataBuffer.Append(GetFixedLengthString(_theDINO, 2, Space(1), False))
            dataBuffer.Append(GetFixedLengthString(_theFY, 2, Space(1), False))
            dataBuffer.Append(GetFixedLengthString(_theSalaryScheduleNo, 2, Space(1), False))
            dataBuffer.Append(GetFixedLengthString(_theControlMode, 1, Space(1), False))

            '20
            dataBuffer.Append(Space(20))

            Return dataBuffer.ToString()
        End Function

    End Class


    ' ************************************************************************************************
    ' * Class for returning data from the database
    ' ************************************************************************************************
    Public Class SALARY_SCHEDULE_RANGES_RECORD

        Private _ID As String
        Private _Description As String
        Private _Abbreviation As String
        Private _RFU As String
        ''' <summary>
        ''' Set only by the MESSAGE_COMMAND constructor and used by GetDataFromDB; records built
        ''' from a string leave it Nothing.
        ''' </summary>
        Private _MC As MESSAGE_COMMAND

        ''' <summary>
        ''' A full record is at least 50 characters. At 0-based offsets it holds ID 0-3, description
        ''' 4-33 and abbreviation 34-41; characters 42 to 49 are not read. A string of exactly 4
        ''' characters is taken as an ID-only reply.
        ''' </summary>
        Public Shared ReadOnly BUFFERSIZE As Integer = 50
        Public Shared ReadOnly BUFFERSIZEPO As Integer = 4

        ''' <summary>
        ''' Resets this instance's fields to empty strings. The string constructor does not call it,
        ''' so a record built from a blank or short string keeps its fields as Nothing.
        ''' </summary>
        Private Sub Initialize()
            _ID = ""
            _Description = ""
            _Abbreviation = ""
            _RFU = ""
        End Sub

        Public Sub New(ByVal MC As MESSAGE_COMMAND)
            _MC = MC
        End Sub

        Public Sub New(ByVal theString As String)
            GetDataFromString(theString)
        End Sub

        ' ************************************************************************************************
        ' * Fills the fields from the data string
        ' ************************************************************************************************
        Private Sub GetDataFromString(ByVal theString As String)
            Dim data As String
            data = theString

            ' Blank input leaves every field untouched.
            If String.IsNullOrEmpty(Trim(data)) Then
                Exit Sub
            End If

            ' An exact 4-character string sets only the ID. Longer strings under 50 are rejected
            ' by the next check, so a 20-character string leaves every field unset.
            If data.Length = SALARY_SCHEDULE_RANGES_RECORD.BUFFERSIZEPO Then
                _ID = data.Substring(0, 4).Trim()
                Exit Sub
            End If

            If data.Length < SALARY_SCHEDULE_RANGES_RECORD.BUFFERSIZE Then
                Exit Sub
            End If

            _ID = data.Substring(0, 4).Trim()
            _Description = data.Substring(4, 30).Trim()
            _Abbreviation = data.Substring(34, 8).Trim()

            ' RFU is not taken from the data; it is always set to 8 spaces.
            _RFU = Space(8)
        End Sub

        ''' <summary>
        ''' Runs the query described by _MC and wraps each returned string in a new record. Returns
        ''' Nothing when the query fails or returns no strings. Initialize resets this calling
        ''' instance, not the records returned.
        ''' </summary>
        Public Function GetDataFromDB() As SALARY_SCHEDULE_RANGES_RECORD()
            Initialize()

            Dim DM As DataManager.DataManager = New DataManager.DataManager(_MC)
            Dim DataRecords() As SALARY_SCHEDULE_RANGES_RECORD = Nothing
            Dim records As String() = Nothing

            If DM.ExecuteQueryCommand(records) Then
                If (records IsNot Nothing) AndAlso (records.Length > 0) Then
                    Dim i As Integer

                    ' ReDim to UBound gives exactly one slot per reply string; for example, 3
                    ' strings give indices 0 to 2.
                    ReDim DataRecords(UBound(records))

                    i = 0

                    For Each r As String In records
                        DataRecords(i) = New SALARY_SCHEDULE_RANGES_RECORD(r)
                        i += 1
                    Next

                End If
            End If

            Return DataRecords
        End Function

        Public Property ID As String
            Get
                Return _ID
            End Get
            Set(ByVal value As String)
                _ID = value
            End Set
        End Property


        Public Property Description As String
            Get
                Return _Description
            End Get
            Set(ByVal value As String)
                _Description = value
            End Set
        End Property

        Public Property Abbreviation As String
            Get
                Return _Abbreviation
            End Get
            Set(ByVal value As String)
                _Abbreviation = value
            End Set
        End Property

        Public Property RFU As String
            Get
                Return _RFU
            End Get
            Set(ByVal value As String)
                _RFU = value
            End Set
        End Property

    End Class

    ' ************************************************************************************************
    ' * Request buffer for Salary Schedule Steps
    ' ************************************************************************************************
    Public Class SALARY_SCHEDULE_STEPS_REQUEST_BUFFER

        Private _theDINO As String
        Private _theFY As String
        Private _theSalaryScheduleNo As String
        Private _theRangeNo As String
        Private _theStepNo As String
        Private _theControlMode As String

        Private _RFU As String

        ''' <summary>
        ''' Layout is DINO 2, FY 2, schedule 2, range 4, step 2 and control mode 1, then 20 spaces:
        ''' 33 characters in total.
        ''' </summary>
        Public Shared ReadOnly BUFFERSIZE As Integer = 33

        Public Sub New(ByVal theDINO As String, ByVal theFY As String, ByVal theSalaryScheduleNo As String, ByVal theRangeNo As String, ByVal theStepNo As String, ByVal theControlMode As String)
            _theDINO = theDINO
            _theFY = theFY
            _theSalaryScheduleNo = theSalaryScheduleNo
            _theRangeNo = theRangeNo
            _theStepNo = theStepNo
            _theControlMode = theControlMode
        End Sub

        Public Overrides Function ToString() As String
            Dim dataBuffer As New StringBuilder(SALARY_SCHEDULE_STEPS_REQUEST_BUFFER.BUFFERSIZE)

            dataBuffer.Append(GetFixedLengthString(_theDINO, 2, Space(1), False))
            dataBuffer.Append(GetFixedLengthString(_theFY, 2, Space(1), False))
            dataBuffer.Append(GetFixedLengthString(_theSalaryScheduleNo, 2, Space(1), False))
            dataBuffer.Append(GetFixedLengthString(_theRangeNo, 4, Space(1), False))
            ' The step number is padded with "0" rather than a space, unlike every other field in
            ' this buffer.
            dataBuffer.Append(GetFixedLengthString(_theStepNo, 2, "0"c, False))
            dataBuffer.Append(GetFixedLengthString(_theControlMode, 1, Space(1), False))

            '20
            dataBuffer.Append(Space(20))

            Return dataBuffer.ToString()
        End Function

    End Class


    ' ************************************************************************************************
    ' * For getting Salary Schedule Steps
    ' ************************************************************************************************
    Public Class SALARY_SCHEDULE_STEPS_RECORD

        Private _Valid As String
        ''' <summary>
        ''' Declared with upper bound 60, which gives 61 empty slots. A string of full length
        ''' replaces it with the split result.
        ''' </summary>
        Private _Amounts(60) As String
        Private _RFU As String
        Private _MC As MESSAGE_COMMAND

        ''' <summary>
        ''' 861 = 1 valid flag + 840 amount characters (60 amounts of 14) + 20 trailing characters.
        ''' </summary>
        Public Shared ReadOnly BUFFERSIZE As Integer = 861

        Private Sub Initialize()
            _Valid = ""
            _RFU = ""
        End Sub

        Public Sub New(ByVal MC As MESSAGE_COMMAND)
            _MC = MC
        End Sub

        Public Sub New(ByVal theString As String)
            GetDataFromString(theString)
        End Sub

        ' ************************************************************************************************
        ' * Fills the fields from the data string
        ' ************************************************************************************************
        Private Sub GetDataFromString(ByVal theString As String)
            Dim data As String
            data = theString

            If String.IsNullOrEmpty(Trim(data)) Then
                Exit Sub
            End If

            ' A string shorter than 861 leaves the fields unset, and _Amounts keeps its empty
            ' 61-slot array.
            If data.Length < SALARY_SCHEDULE_STEPS_RECORD.BUFFERSIZE Then
                Exit Sub
            End If

            _Valid = data.Substring(0, 1).Trim()
            ' Characters 1 to 840 are split at a width of 14, the same slot layout that
            ' ValidateRangeStep.StepArray reads.
            _Amounts = SplitStringIntoFixedSizeStringArray(data.Substring(1, 840), 14)
            ' RFU is not read from the data; it is always set to 20 spaces.
            _RFU = Space(20)

        End Sub

        ''' <summary>
        ''' Same flow as the ranges record: query through DataManager with _MC, build one record per
        ''' reply string, and return Nothing when there is nothing to return.
        ''' </summary>
        Public Function GetDataFromDB() As SALARY_SCHEDULE_STEPS_RECORD()
            Initialize()

            Dim DM As DataManager.DataManager = New DataManager.DataManager(_MC)
            Dim DataRecords() As SALARY_SCHEDULE_STEPS_RECORD = Nothing
            Dim records As String() = Nothing

            If DM.ExecuteQueryCommand(records) Then
                If (records IsNot Nothing) AndAlso (records.Length > 0) Then
                    Dim i As Integer

                    ReDim DataRecords(UBound(records))

                    i = 0

                    For Each r As String In records
                        DataRecords(i) = New SALARY_SCHEDULE_STEPS_RECORD(r)
                        i += 1
                    Next

                End If
            End If


            Return DataRecords
        End Function

        Public Property Valid As String
            Get
                Return _Valid
            End Get
            Set(ByVal value As String)
                _Valid = value
            End Set
        End Property

        Public Property Amounts As String()
            Get
                Return _Amounts
            End Get
            Set(ByVal value() As String)
                _Amounts = value
            End Set
        End Property

        Public Property RFU As String
            Get
                Return _RFU
            End Get
            Set(ByVal value As String)
                _RFU = value
            End Set
        End Property


    End Class


    ''' <summary>
    ''' Values start at 1 and count up: GET 1, UPDATE 2, DELETE 3, ADD 4.
    ''' </summary>
    Public Enum MFOption
        MF_OPTION_GET = 1
        MF_OPTION_UPDATE
        MF_OPTION_DELETE
        MF_OPTION_ADD
    End Enum

End Class

Namespace DataManager
''' <summary>
''' Sends one server command over a TELTANORSocketProxy and waits for its reply through events on
''' EntryPoint._SCB. Settings come from the constructor, SetServerCommand or the properties, and
''' stay in fields until they are replaced.
''' </summary>
Public Class DataManager
    Private _Application As String
    Private _Module As String
    Private _Task As String
    Private _SearchSocket As TELTANORSocketProxy
    Private _RequestBuffer As String
    Private _MessageCommand As String
    Private _MessageOption As String
    Private _MessageStatusPass As String
    Private _MessageStatusFail As String
    Private _RecordSize As Integer

    Private _MC As MESSAGE_COMMAND

    ''' <summary>
    ''' Defaults are application HRE, module HRPPMN, task GENERAL, pass status 03 and fail status
    ''' 04. SearchSocket stays Nothing and must be set before either execute method, because both
    ''' use it directly.
    ''' </summary>
    Public Sub New()
        _Application = "HRE"
        _Module = "HRPPMN"
        _Task = "GENERAL"
        _SearchSocket = Nothing
        _RequestBuffer = ""
        _RecordSize = 0
        _MessageCommand = ""
        _MessageOption = ""
        _MessageStatusPass = "03"
        _MessageStatusFail = "04"
    End Sub

    Public Sub New(ByVal command As MESSAGE_COMMAND)
        Me.PrepareServerCommand(command)
    End Sub

    ''' <summary>
    ''' Copies every setting from the command. When Application, Module, Task or a status code is
    ''' Nothing, it falls back to the same defaults as the parameterless constructor. IIf evaluates
    ''' both branches, which here only reads properties.
    ''' </summary>
    Private Sub PrepareServerCommand(ByVal command As MESSAGE_COMMAND)
        _MC = command

        _Application = IIf(command.Application Is Nothing, "HRE", command.Application).ToString()
        _Module = IIf(command.Module Is Nothing, "HRPPMN", command.Module).ToString()
        _Task = IIf(command.Task Is Nothing, "GENERAL", command.Task).ToString()

        _SearchSocket = command.SearchSocket
        ' Stored as its ToString text; the request buffer classes in this file produce their
        ' fixed-width layout from ToString.
        _RequestBuffer = command.RequestBuffer.ToString()
        _RecordSize = command.RecordSize

        _MessageCommand = command.MessageCommand
        _MessageOption = command.MessageOption

        _MessageStatusPass = IIf(command.MessageStatusPass Is Nothing, "03", command.MessageStatusPass).ToString()
        _MessageStatusFail = IIf(command.MessageStatusFail Is Nothing, "04", command.MessageStatusFail).ToString()
    End Sub

    Public Sub SetServerCommand(ByVal command As MESSAGE_COMMAND)
        Me.PrepareServerCommand(command)
    End Sub

    ''' <summary>
    ''' Sends the command and reports only pass or fail; no records are returned.
    ''' </summary>
    Public Function ExecuteNonQueryCommand() As Boolean
        Return Me.GetCommandStatus()
    End Function

    ' ************************************************************************************************
    ' * PROPERTY: MC()
    ' * PURPOSE:  Return the Message Command
    ' ************************************************************************************************
    ReadOnly Property MC() As MESSAGE_COMMAND
        Get
            Return _MC
        End Get
    End Property

    ' ************************************************************************************************
    ' * Module
    ' * Purpose: Let the user get/set the dm module.
    ' ************************************************************************************************
    Public Property [Module]() As String
        Get
            [Module] = _Module
        End Get
        Set(ByVal value As String)
            _Module = value
        End Set
    End Property

    ' ************************************************************************************************
    ' * PROPERTY: Application
    ' * PURPOSE:  Property for getting/setting the Application field.
    ' ************************************************************************************************
    Public Property Application() As String
        Get
            Application = _Application
        End Get
        Set(ByVal Value As String)
            _Application = Value
        End Set
    End Property

    ' ************************************************************************************************
    ' * Property: MessageCommand()
    ' * Purpose:  Let the user get/set the dm _MessageCommand
    ' ************************************************************************************************
    Public Property MessageCommand() As String
        Get
            MessageCommand = _MessageCommand
        End Get
        Set(ByVal value As String)
            _MessageCommand = value
        End Set
    End Property

    ' ************************************************************************************************
    ' * Property: MessageOption()
    ' * Purpose:  Let the user get/set the dm _MessageOption
    ' ************************************************************************************************
    Public Property MessageOption() As String
        Get
            MessageOption = _MessageOption
        End Get
        Set(ByVal value As String)
            _MessageOption = value
        End Set
    End Property

    ' ************************************************************************************************
    ' * Property: MessageStatusPass()
    ' * Purpose:  Let the user get/set the dm _MessageStatusPass
    ' ************************************************************************************************
    Public Property MessageStatusPass() As String
        Get
            MessageStatusPass = _MessageStatusPass
        End Get
        Set(ByVal value As String)
            _MessageStatusPass = value
        End Set
    End Property

    ' ************************************************************************************************
    ' * Property: MessageStatusFail()
    ' * Purpose:  Let the user get/set the dm _MessageStatusFail
    ' ************************************************************************************************
    Public Property MessageStatusFail() As String
        Get
            MessageStatusFail = _MessageStatusFail
        End Get
        Set(ByVal value As String)
            _MessageStatusFail = value
        End Set
    End Property

    ' ************************************************************************************************
    ' * Property: RequestBuffer()
    ' * Purpose:  Let the user get the dm _RequestBuffer
    ' ************************************************************************************************
    ReadOnly Property RequestBuffer()
        Get
            RequestBuffer = _RequestBuffer
        End Get
    End Property

    ' ************************************************************************************************
    ' * Property: SearchSocket()
    ' * Purpose:  Let the user get/set the dm search socket.
    ' ************************************************************************************************
    Public Property SearchSocket() As TELTANORSocketProxy
        Get
            SearchSocket = _SearchSocket
        End Get
        Set(ByVal value As TELTANORSocketProxy)
            _SearchSocket = value
        End Set
    End Property

    ' ************************************************************************************************
    ' * Property: Task()
    ' * Purpose:  Let the user get/set the dm task.
    ' ************************************************************************************************
    Public Property Task() As String
        Get
            Task = _Task
        End Get
        Set(ByVal value As String)
            _Task = value
        End Set
    End Property

    ' ************************************************************************************************
    ' * Property: RecordSize()
    ' * Purpose:  Let the user get/set the dm _RecordSize
    ' ************************************************************************************************
    Public Property RecordSize() As Integer
        Get
            RecordSize = _RecordSize
        End Get
        Set(ByVal value As Integer)
            _RecordSize = value
        End Set
    End Property

    ' ************************************************************************************************
    ' * FUNCTION: ExecuteQueryCommand()
    ' * PURPOSE:  Query the search socket with the current search string.  Returns True on success
    ' ************************************************************************************************
    Public Function ExecuteQueryCommand(ByRef records As String()) As Boolean
        ' Returns the reply strings through records, and True unless a handler set _Error. records
        ' is Nothing after a fail reply or a timeout, because _DataRecords is cleared before
        ' sending and again at the start of ProcessData.
        Dim theSearchString As String
        Dim serverCommand As ServerCommandInfo

        ' ********************************************************************************
        ' * Setup... 
        ' ********************************************************************************
        theSearchString = _RequestBuffer.ToString()

        ' EntryPoint._SCB is one shared object, so its caching mode, cached records and status
        ' suppression are set again for each call, and ProcessData later reads this reply's
        ' records from it.
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        EntryPoint._SCB.SuppressStatus = True

        ' Handlers are attached before the command is sent. Whichever handler ends the wait
        ' removes them, and the clean-up below removes them again.
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessData
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        ' ********************************************************************************
        ' * Build the command...
        ' ********************************************************************************
        SearchSocket.TaskInfo = New ServerTaskInfo(_Application, _Module, _Task)
        serverCommand = New ServerCommandInfo(SearchSocket.TaskInfo, _MessageCommand, _MessageOption, "00", "N", theSearchString)

        ' ********************************************************************************
        ' * Asynchronous; wait for complete...
        ' ********************************************************************************
        _IsProcessing = True

        ' Clearing the results before sending keeps data from an earlier call from being returned
        ' when this one fails or times out.
        _DataRecords = Nothing
        __ErrorMessage = ""

        With SearchSocket
            .CommandInfo = serverCommand
            .SendCommand(.TaskInfo, .CommandInfo)
        End With

        ' Spins on the calling thread and pumps Windows messages with DoEvents until ProcessData
        ' or HandleTimeout clears _IsProcessing. If neither event fires, the method does not
        ' return.
        While _IsProcessing
            System.Windows.Forms.Application.DoEvents()

        End While

        ' ********************************************************************************
        ' * Clean up...
        ' ********************************************************************************
        Try
            ' Removing again covers the timeout path, where HandleTimeout removes only its own
            ' handler. Errors during removal are ignored.
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessData
        Catch ex As Exception
        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception
        End Try

        records = _DataRecords
        Return Not _Error

    End Function

    ' ************************************************************************************************
    ' * SUB: ProcessData
    ' * PURPOSE: Process the incoming message
    ' ************************************************************************************************
    Private Sub ProcessData(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Dim records() As String
        Dim m_strStatus As String
        Dim command As String

        ' Cleared on every event, including replies for other commands, before the filter below.
        _DataRecords = Nothing

        command = MH.strCmd
        m_strStatus = MH.strStatus

        ' Replies for another command or option are ignored and do not end the wait.
        If command <> _MessageCommand OrElse MH.strOption <> _MessageOption Then
            Exit Sub
        End If

        Try
            Select Case m_strStatus
                Case _MessageStatusPass
                    RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessData
                    RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

                    ' The records come from the shared callback's cache, not from strInfo.
                    records = EntryPoint._SCB.Records

                    ' When the first cached entry holds data, the cache is split into records of
                    ' _RecordSize. If that yields Nothing, the raw cached strings are returned as
                    ' they are.
                    If records(LBound(records)) IsNot Nothing Then
                        _DataRecords = SplitRecords(records, _RecordSize, False)
                    End If

                    If _DataRecords Is Nothing And records IsNot Nothing Then
                        _DataRecords = records
                    End If
                    _Error = False
                Case _MessageStatusFail
                    RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessData
                    RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

                    _Error = True

            End Select
        Catch ex As Exception
            ' Any exception while reading the reply counts as failure.
            _Error = True
        Finally
            ' Ends the wait for every reply that matches the command and option. A reply whose
            ' status is neither the pass code nor the fail code still ends the wait and leaves
            ' _Error as it was.
            _IsProcessing = False
        End Try

    End Sub

    ' ************************************************************************************************
    ' * FUNCTION: GetCommandStatus()
    ' * PURPOSE: Send the current command to the search socket.  Returns True on success
    ' ************************************************************************************************
    Private Function GetCommandStatus() As Boolean
        ' Same send-and-wait sequence as ExecuteQueryCommand, but ProcessStatus is the receive
        ' handler and _DataRecords is left untouched.
        Dim theSearchString As String
        Dim serverCommand As ServerCommandInfo


        ' ********************************************************************************
        ' * Setup... 
        ' ********************************************************************************
        theSearchString = _RequestBuffer.ToString()

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        EntryPoint._SCB.SuppressStatus = True

        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessStatus
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        ' ********************************************************************************
        ' * Build the command...
        ' ********************************************************************************
        SearchSocket.TaskInfo = New ServerTaskInfo(_Application, _Module, _Task)
        serverCommand = New ServerCommandInfo(SearchSocket.TaskInfo, _MessageCommand, _MessageOption, "00", "N", theSearchString)

        ' ********************************************************************************
        ' * Asynchronous; wait for complete...
        ' ********************************************************************************
        _IsProcessing = True

        With SearchSocket
            .CommandInfo = serverCommand
            .SendCommand(.TaskInfo, .CommandInfo)
        End With

        While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While

        ' ********************************************************************************
        ' * Clean up...
        ' ********************************************************************************
        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessStatus
        Catch ex As Exception
        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception
        End Try

        Return Not _Error

    End Function

    ' ************************************************************************************************
    ' * SUB: ProcessStatus
    ' * PURPOSE: Process the incoming message
    ' ************************************************************************************************
    Private Sub ProcessStatus(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Dim m_strStatus As String
        Dim command As String

        command = MH.strCmd
        m_strStatus = MH.strStatus

        If command <> _MessageCommand OrElse MH.strOption <> _MessageOption Then
            Exit Sub
        End If

        Try
            Select Case m_strStatus
                Case _MessageStatusPass
                    RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessStatus
                    RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

                    _Error = False
                Case _MessageStatusFail
                    ' On failure, the server's info text is kept in __ErrorMessage for the caller.
                    __ErrorMessage = strInfo
                    RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessStatus
                    RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

                    _Error = True
            End Select
        Catch ex As Exception
            _Error = True
        Finally
            _IsProcessing = False
        End Try

    End Sub

    ' ************************************************************************************************
    ' * SUB: HandleTimeout
    ' * PURPOSE: Handle search timeouts
    ' ************************************************************************************************
    Private Sub HandleTimeout(ByVal sender As Object)
        ' Marks failure and ends the wait. Only the timeout handler is removed here; the receive
        ' handler is removed by the sending method's clean-up.
        Try
            _Error = True

            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception
        Finally
            _IsProcessing = False
        End Try
    End Sub

    ''' <summary>
    ''' State shared between the sending methods and the handlers: the handlers write results and
    ''' _Error and clear _IsProcessing, and the sender spins on _IsProcessing before reading the
    ''' others.
    ''' </summary>
    Private _DataRecords() As String
    Private _IsProcessing As Boolean
    Private _Error As Boolean

End Class
End Namespace
