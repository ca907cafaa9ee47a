' Wraps several server requests as blocking calls that each return one value: a default recon
' object, a Y/N flag and a percentage read from a program option record, tax ID display info, and
' a default discount percentage. Each public function sets the shared callback EntryPoint._SCB to
' cache records and clears them. It then re-subscribes its own completion handler plus
' HandleTimeout, sets _IsProcessing, sends one command through a socket proxy, and pumps Windows
' messages until _IsProcessing turns False. The paired Process handler ignores any reply whose
' task and command header does not match. On a match it unsubscribes, parses the first cached
' record into a Shared result field and clears the flag. Because the flag and results are Shared,
' a second request started during the message pump would wait on the same _IsProcessing.
Imports TELTANORSystem
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.TELTANORNetBase.QSSHPNET
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.Databases.GENLED
Imports TELTANORSystem.Databases.VF
Imports TELTANORSystem.Databases.GLDSYS
Imports System.Windows


Partial Public NotInheritable Class GlobalServerCalls

#Region "Declarations"

#Region "Master file get and return record constants"

    ''' <summary>
    ''' Master file option codes are two-digit strings, the same form as the command and option
    ''' fields placed in request headers.
    ''' </summary>
    Public Const C_MF_OPTION_GET As String = "01"

    Public Const C_MF_OPTION_UPDATE As String = "02"

    Public Const C_MF_OPTION_DELETE As String = "03"

    Public Const C_MF_OPTION_ADD As String = "04"

#End Region

#Region "Global Variables"

    ''' <summary>
    ''' Two-digit codes reused as request fields. Every call below passes STR_00 as the third
    ''' ServerCommandInfo argument. STR_05 is the option for the tax ID request and its header
    ''' check.
    ''' </summary>
    Private Const STR_00 As String = "00"
    Private Const STR_01 As String = "01"
    Private Const STR_02 As String = "02"
    Private Const STR_03 As String = "03"
    Private Const STR_04 As String = "04"
    Private Const STR_05 As String = "05"
    Private Const STR_06 As String = "06"

    Private Shared mySocket As TELTANORNetBase.TELTANORSocketProxy
    Private Shared _CallingOption As String = ""

    Private Shared _TreeRecs As String() = Nothing
    Private Shared _UserSecRecs As String() = Nothing

    Private Shared _MFStatus As String

    Private Shared _IsSearching As Boolean
    ''' <summary>
    ''' Wait flag shared by every request in this file. It is set True just before a send, and each
    ''' busy loop spins until a matching handler sets it False.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _IsProcessingTreeNodes As Boolean
    Private Shared _IsProcessingUserSec As Boolean

    Private Shared _CallingMode As MFOption

    Private Shared GettingLoginDate As Boolean
    Private Shared _getLoginSoftwareDateResult As Date
    Private Shared _getLoginSoftwareDateResultFrom As Date
    Private Shared _getLoginSoftwareDateResultTo As Date
    Private Shared _LoginFY As String
    Private Shared _getSoftwareDateResult As Date
    Private Shared _getSoftwareDateResultFrom As Date
    Private Shared _getSoftwareDateResultTo As Date
    Private Shared _FY As String

    Private Shared _CalcValuesAsDollar As Boolean

    Private Shared _CheckTNXDoesNotExistMsg As String

    Private Shared _RecordExists As Boolean

    Private Shared _GettingAllRecords As Boolean

#End Region

#Region "Set Pay Schedule (in screen D_PC_SCHEDULE) and Payroll Calendar Variables"

    Private Shared _FormMode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE
    Private Shared _ProgOption As TELTANORSystem.Databases.PERPAY.PROG_OPTION

    Private Shared _PCScheduleRec As D_PC_SCHEDULE
    Private Shared _RangeDefs() As D_PC_RANGE_DEF
    Private Shared _CellValues() As D_PC_CELL_VALUE

    Private Shared _DScheduleRec As TELTANORSystem.Databases.PERPAY.D_SCHEDULE
    Private Shared _ScheduleMatrices() As TELTANORSystem.Databases.PERPAY.D_SCHED_MATRIX

    Private Shared _DScheduleRecString As String

    Private Shared _PCBonusCodes() As M_PC_BONUS_CODE
    Private Shared _PayScheduleCodeAndName() As PayScheduleCodeAndName
    Private Shared _CalendarHeaders() As CalendarHeader
    Private Shared _PayTypes() As TELTANORSystem.Databases.PERPAY.M_PAY_TYPE
    Private Shared _BargUnits() As TELTANORSystem.Databases.PERPAY.M_BARG_UNIT
    Private Shared _CalcValues() As CalcValue
    Private Shared _BenefitFlags() As Global.VelriLia.GlobalServerCalls.BenefitFlag

    Private Shared _TXFIT00Rec As TELTANORSystem.Databases.PERPAY.TXFIT00
    Private Shared _TXFICARec As TELTANORSystem.Databases.PERPAY.TXFICA
    Private Shared _TXCAPERSRec As TELTANORSystem.Databases.PERPAY.TXCAPERS
    Private Shared _TXCARSRec As TELTANORSystem.Databases.PERPAY.TXCARS
    Private Shared _TXCASTRSRec As TELTANORSystem.Databases.PERPAY.TXCASTRS
    Private Shared _TXCASTRHRec As TELTANORSystem.Databases.PERPAY.TXCASTRH
    Private Shared _TXSDI05Rec As TELTANORSystem.Databases.PERPAY.TXSDI05
    Private Shared _TXSIT05Rec As TELTANORSystem.Databases.PERPAY.TXSIT05
    Private Shared _TXSUI05Rec As TELTANORSystem.Databases.PERPAY.TXSUI05
    Private Shared _TXWCMPRec As TELTANORSystem.Databases.PERPAY.TXWCMP
    Private Shared _TXSIT03Rec As TELTANORSystem.Databases.PERPAY.TXSIT03
    Private Shared _TXAZRETRec As TELTANORSystem.Databases.PERPAY.TXAZRET
    Private Shared _TXUTRETRec As TELTANORSystem.Databases.PERPAY.TXUTRET
    Private Shared _TXSIT45Rec As TELTANORSystem.Databases.PERPAY.TXSIT45

    Private Shared _BenefitNames As BenefitName

    Private Shared _PayCycleCodes() As TELTANORSystem.Databases.PERPAY.M_PAY_SCHEDULE

    Private Shared _PCSchedule As TELTANORSystem.Databases.PERPAY.D_PC_SCHEDULE

#End Region

#Region "Set Master File event handlers variables"

    Private Shared _MasterFileRecordCurrentOption As String

    Private Shared _LastMessageHeader As MessageHeaderNET

    Private Shared _LastRecordSize As String

    Friend Shared _LastMFRecord As String
    Friend Shared _LastMFRecordSize As String

    Friend Shared _LastMFParm4_2 As String
    Friend Shared _LastMFParm4_3 As String

    Friend Shared _LastMFParm6_1 As String
    Friend Shared _LastMFParm6_2 As String

    Friend Shared _LastMFNumRecs As String

    Private Shared _GetOperationFailed As Boolean
    Private Shared _EditOperationFailed As Boolean
    Private Shared _DeleteOperationFailed As Boolean
    Private Shared _AddOperationFailed As Boolean

    Private Shared _ResponseReceived As Boolean

    Friend Shared _DoNotShowMessageBox As Boolean

    Private Shared _MasterFileData() As String
    Private Shared _PayrollCodes() As String

#End Region

#Region "Check Odometer"

    Private Shared _CheckOdometerResult As CheckOdometerResult
    Private Shared _OdometerNumber As String

#End Region

#Region "Check Duplicate Invoice"

    Private Shared _checkDuplicateInvoiceResult As CheckDuplicateInvoiceResult

    Private Shared _callstart As Date
    Private Shared _callend As Date
    Private Shared _callspan As TimeSpan

#End Region

#Region "Server call results"

    Private Shared _GetVendorRecordResult As VendorRecord
    Private Shared _PerformBudgetCheckResult As BudgetCheckResultInfo
    Private Shared _CheckAutonumberAllowedResult As CheckAutonumberAllowedResult
    Private Shared _BalanceAmt As BalanceAmt
    Private Shared _GetOpenBatchesResult() As BatchMetaData
    Private Shared _GetVendorHoldMessageInfoResult As VendorHoldMessageInfo
    Private Shared _GetAdditionalAcctClassValidationInfoResult As AdditionalAcctClassValidationInfo
    Private Shared _getCSSFOptionRecordResult As CSSFOptionRecord
    Private Shared _getTaxIDDisplayInfoResult As TaxIDDisplayInfo
    Private Shared _VendorHoldMsgInfo As VendorHoldMessageInfo
    Private Shared _getSoftwareDateForLogonFYResult As Date
    ''' <summary>
    ''' Carries the 1-based character position chosen by GetGoDupInvCheck across to
    ''' ProcessGetGoDupInvCheck, which only receives the response header and the cached records.
    ''' </summary>
    Private Shared _byteToCheckForCommand0904Command As Integer
    ''' <summary>
    ''' Not cleared before a new request, so a matching reply with a status other than 03 leaves the
    ''' value from an earlier call in place.
    ''' </summary>
    Private Shared _getDefaultReconObjectResult As String
    Private Shared _CurrentDatatable As String
    Private Shared _GetPositionInfoResult As PositionInfo

    Public Shared _LastSuccessInfo As String
    Public Shared _LastErrorInfo As String
    Public Shared _LastWarningInfo As String
    Public Shared _GetBatchRecordResult As BatchRecord
    Public Shared _GetBatchEnvironmentsResult() As BatchEnvironment
    Public Shared _GetPositionInfoResultErrorMsg As String

    Private Shared _CopyDistrictAuthorizedPositionResult As CopyDistrictAuthorizedPositionResult
    Private Shared _DeleteAllSSRangesResult As Boolean
    Public Shared _DeleteAllSSRangesResultErrorMsg As String
    Private Shared _GetPlacementRangeResult As PlacementRange
    Private Shared _GetPlacementRangeResults() As PlacementRange
    Public Shared _GetPlacementRangeResultErrorMsg As String
    Private Shared _GetValidateRangeStepResult As ValidateRangeStep
    Public Shared _GetValidateRangeStepResultErrorMsg As String
    Private Shared _getResolvedAcctClassFromPseudoCodeResult As String

    Private Shared _GetVendorAddtlAddressRecordsResult As New Dictionary(Of String, VendorAddtlAddressRecord)
    Private Shared _GetWarrantsResult As New Dictionary(Of String, WarrantInfo)
    Private Shared _VendorHoldMsgLoaded As Boolean = False
    ''' <summary>
    ''' These stay 0 until a response is parsed. The functions that fill them keep the first
    ''' outcome, so 0 is also what later calls get if the first response could not be read.
    ''' </summary>
    Private Shared _getDefaultDiscountPercentageResult As Double = 0
    Private Shared _detailRcdNum As Integer = 0
    Private Shared _getGoPercentResult As Double = 0
    ''' <summary>
    ''' Not reset before each request, and a failed parse leaves it unchanged, so it holds the last
    ''' value successfully read.
    ''' </summary>
    Private Shared _getGoDupInvCheck As Boolean = False

#End Region

#End Region

    ''' <summary>
    ''' Private constructor: every member is Shared and the class is never instantiated.
    ''' </summary>
    Private Sub New()
    End Sub

#Region "Default Recon Object"

    ''' <summary>
    ''' Sends command 10, option 04 of task GLD.AP.GENERAL through the caller's socket rather than
    ''' EntryPoint._MySocketProxy. It then blocks until ProcessGetDefaultReconObject stores the
    ''' trimmed first record.
    ''' </summary>
    Public Shared Function GetDefaultReconObject(ByRef SearchSocket As TELTANORSocketProxy, ByVal dist As String, ByVal Fullfy As String) As String
        ' The parameter is the district run through GetFixedLengthString with length 3 and '0' as
        ' fill, followed directly by the full fiscal year with no separator.
        Dim param As String = CoreRoutines.GetFixedLengthString(dist, 3, "0"c, False) & Fullfy

        ' Records are cached and cleared before sending so the handler reads only rows belonging
        ' to this reply.
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        ' Removing before adding stops repeated calls from stacking duplicate subscriptions, even
        ' when an earlier call left its handlers attached.
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetDefaultReconObject
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetDefaultReconObject
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        ' Set before sending so that a reply arriving at any point after the send still ends the
        ' loop below.
        _IsProcessing = True
        Dim taskInfo As New ServerTaskInfo("GLD", "AP", "GENERAL")
        SearchSocket.SendCommand(taskInfo, New ServerCommandInfo(taskInfo, "10", "04", STR_00, "N", param))

        ' Pumps Windows messages so socket events and the UI keep being processed. The loop ends
        ' only once _IsProcessing is set False, which here is done by the matching handler.
        Do While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        Loop

        Return _getDefaultReconObjectResult
    End Function

    Private Shared Sub ProcessGetDefaultReconObject(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        ' The header string joins the trimmed task fields with command and option; for example,
        ' GLD, AP, GENERAL, 10 and 04 give GLD.AP.GENERAL.10.04. Replies for other tasks pass
        ' through untouched, leaving this handler attached for the right one.
        Dim expectedCommand As String = "GLD.AP.GENERAL.10.04"

        If MH.strTask_App.Trim() & "." & MH.strTask_Module.Trim() & "." & MH.strTask_Task.Trim() & "." & MH.strCmd & "." & MH.strOption = expectedCommand AndAlso (MH.strCmd = "10" And MH.strOption = "04") Then
            ' Unsubscribing on the first matching reply means later replies with the same header
            ' are not handled here.
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetDefaultReconObject
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

            ' Only status 03 sets a value, read from EntryPoint._Records rather than _SCB.Records.
            ' An empty or missing first row yields an empty string.
            If MH.strStatus = "03" Then
                If EntryPoint._Records.Length > 0 AndAlso EntryPoint._Records(0) IsNot Nothing Then
                    _getDefaultReconObjectResult = Trim(EntryPoint._Records(0))
                Else
                    _getDefaultReconObjectResult = ""
                End If
            End If

            ' Cleared for every matching reply whatever its status, so the waiting caller resumes
            ' once the header matches.
            _IsProcessing = False
        End If
    End Sub

#End Region

#Region "Go Duplicate Invoice Check"

    ''' <summary>
    ''' Reads one Y/N character from the program option record for the user's district number joined
    ''' with progName. It uses command 09, option 04 of GLD.GLD.GENERAL on the shared
    ''' EntryPoint._MySocketProxy.
    ''' </summary>
    Public Shared Function GetGoDupInvCheck(ByVal progName As String, ByVal byteToCheckForCommand0904Command As Integer) As Boolean
        ' Stored in a Shared field because the handler has no other way to learn which position to
        ' read.
        _byteToCheckForCommand0904Command = byteToCheckForCommand0904Command

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetGoDupInvCheck
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetGoDupInvCheck
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True
        Dim taskInfo As New ServerTaskInfo("GLD", "GLD", "GENERAL")
        ' The parameter is TELTANORClass.UserDiNo with progName appended directly.
        EntryPoint._MySocketProxy.SendCommand(taskInfo, New ServerCommandInfo(taskInfo, "09", "04", STR_00, "Y", TELTANORClass.UserDiNo & progName))

        Do While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        Loop

        Return _getGoDupInvCheck
    End Function

    Private Shared Sub ProcessGetGoDupInvCheck(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        Dim expectedCommand As String = "GLD.GLD.GENERAL.09.04"

        If MH.strTask_App.Trim() & "." & MH.strTask_Module.Trim() & "." & MH.strTask_Task.Trim() & "." & MH.strCmd & "." & MH.strOption = expectedCommand AndAlso (MH.strCmd = "09" And MH.strOption = "04") Then
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetGoDupInvCheck
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

            ' A null record list or an empty first slot ends the wait without touching
            ' _getGoDupInvCheck, so its previous value is returned.
            Dim records As String() = EntryPoint._SCB.Records
            If records Is Nothing Then
                _IsProcessing = False
                Return
            End If
            If records(0) Is Nothing Then
                _IsProcessing = False
                Return
            End If

            ' Any parse or range error is swallowed, leaving the result at its previous value,
            ' while the wait still ends below.
            Try
                Dim progOption As New TELTANORSystem.Databases.GLDSYS.PROGRAM_OPTION(Nothing)
                progOption = progOption.FromString(records(0), EntryPoint._MySocketProxy.ServerDataType)
                ' The position is 1-based: byteToCheckForCommand0904Command = 5 reads
                ' Data.Substring(4, 1), the fifth character, which HPYesNoToBoolean turns into the
                ' result.
                _getGoDupInvCheck = modGlobal.HPYesNoToBoolean(progOption.Data.Substring(_byteToCheckForCommand0904Command - 1, 1))
            Catch ex As Exception
            End Try

            _IsProcessing = False
        End If
    End Sub

#End Region

#Region "Go Percent"

    ''' <summary>
    ''' Caches for the life of the process. The Static flag is set before the request is sent, so
    ''' every later call returns the first result without contacting the server, whatever progName
    ''' it passes. A failed first read stays cached as 0.
    ''' </summary>
    Public Shared Function GetGoPercent(ByVal progName As String) As Double
        Static alreadyRetrieved As Boolean = False

        If alreadyRetrieved Then
            Return _getGoPercentResult
        End If

        alreadyRetrieved = True

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetGoPercent
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetGoPercent
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True
        Dim taskInfo As New ServerTaskInfo("GLD", "GLD", "GENERAL")
        ' Same command and parameter as GetGoDupInvCheck; the two differ only in how the returned
        ' record is read.
        EntryPoint._MySocketProxy.SendCommand(taskInfo, New ServerCommandInfo(taskInfo, "09", "04", STR_00, "Y", TELTANORClass.UserDiNo & progName))

        Do While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        Loop

        Return _getGoPercentResult
    End Function

    Private Shared Sub ProcessGetGoPercent(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        Dim expectedCommand As String = "GLD.GLD.GENERAL.09.04"

        ' The header is identical to the one ProcessGetGoDupInvCheck waits for, so a reply
        ' satisfies whichever of the two handlers is attached.
        If MH.strTask_App.Trim() & "." & MH.strTask_Module.Trim() & "." & MH.strTask_Task.Trim() & "." & MH.strCmd & "." & MH.strOption = expectedCommand AndAlso (MH.strCmd = "09" And MH.strOption = "04") Then
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetGoPercent
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

            Dim records As String() = EntryPoint._SCB.Records
            If records Is Nothing Then
                _IsProcessing = False
                Return
            End If
            If records(0) Is Nothing Then
                _IsProcessing = False
                Return
            End If

            Try
                Dim progOption As New TELTANORSystem.Databases.GLDSYS.PROGRAM_OPTION(Nothing)
                progOption = progOption.FromString(records(0), EntryPoint._MySocketProxy.ServerDataType)
                ' Characters 7 to 10 of the option data are passed to HPUnsignedNumToVar with 2,
                ' and the returned value is converted with CDbl. Data shorter than 10 characters
                ' throws here, and the swallowed exception leaves the result unchanged.
                _getGoPercentResult = CDbl(QSSHPNET.HPUnsignedNumToVar(progOption.Data.Substring(6, 4), 2))
            Catch ex As Exception
            End Try

            _IsProcessing = False
        End If
    End Sub

#End Region

#Region "Tax ID Display Info"

    ''' <summary>
    ''' When the vendor's Ve1099Flag is not a yes value, returns an empty TaxIDDisplayInfo without
    ''' any server call. Otherwise sends the whole request buffer, as text, as command 10 option 05
    ''' of GLD.AP.GENERAL.
    ''' </summary>
    Friend Shared Function GetTaxIDDisplayInfo(ByRef SearchSocket As TELTANORSocketProxy, ByVal Spec As TaxIDDisplayInfoRequestBuffer) As TaxIDDisplayInfo
        If Not modGlobal.HPYesNoToBoolean(Spec.VendorRecord.Value.Ve1099Flag) Then
            Return New TaxIDDisplayInfo(Nothing)
        End If

        Dim param As String = Spec.ToString()

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetTaxIDDisplayInfo
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetTaxIDDisplayInfo
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        ' Reset first so that a reply without data cannot hand back info left from an earlier
        ' vendor.
        _getTaxIDDisplayInfoResult = Nothing
        _IsProcessing = True
        Dim taskInfo As New ServerTaskInfo("GLD", "AP", "GENERAL")
        SearchSocket.SendCommand(taskInfo, New ServerCommandInfo(taskInfo, "10", STR_05, STR_00, "N", param))

        Do While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        Loop

        ' With no status 03 row the field is still Nothing, so an empty object is substituted and
        ' callers never receive Nothing.
        If _getTaxIDDisplayInfoResult Is Nothing Then
            _getTaxIDDisplayInfoResult = New TaxIDDisplayInfo(Nothing)
        End If

        ' The displayed tax ID comes from the local vendor record's IdNo. The server reply only
        ' decides, through ShowTaxID, whether it is shown.
        If _getTaxIDDisplayInfoResult.ShowTaxID Then
            _getTaxIDDisplayInfoResult.TaxID = Spec.VendorRecord.Value.IdNo
        End If

        Return _getTaxIDDisplayInfoResult
    End Function

    Private Shared Sub ProcessGetTaxIDDisplayInfo(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        Dim expectedCommand As String = "GLD.AP.GENERAL.10.05"

        If MH.strTask_App.Trim() & "." & MH.strTask_Module.Trim() & "." & MH.strTask_Task.Trim() & "." & MH.strCmd & "." & MH.strOption = expectedCommand AndAlso (MH.strCmd = "10" And MH.strOption = STR_05) Then
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetTaxIDDisplayInfo
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

            ' The Finally clears _IsProcessing for every matching reply, including unlisted
            ' statuses and exceptions while parsing, so the caller's loop ends once the header
            ' matches.
            Try
                ' Status 03 builds the info from the first row when one exists; status 04 ends the
                ' wait with no data.
                Select Case MH.strStatus
                    Case "03"
                        Dim records As String() = EntryPoint._SCB.Records
                        If records IsNot Nothing AndAlso records.Length >= 1 Then
                            _getTaxIDDisplayInfoResult = New TaxIDDisplayInfo(records(0))
                        End If
                        _IsProcessing = False
                    Case "04"
                        _IsProcessing = False
                End Select
            Catch ex As Exception
            Finally
                _IsProcessing = False
            End Try
        End If
    End Sub

#End Region

#Region "Default Discount Percentage"

    ''' <summary>
    ''' Cached like GetGoPercent: only the first call contacts the server, and later calls return
    ''' that result for any dist. The option record is requested with dist followed directly by
    ''' 'PXENCM', without the padding the recon request applies.
    ''' </summary>
    Public Shared Function GetDefaultDiscountPercentage(ByRef SearchSocket As TELTANORSocketProxy, ByVal dist As String) As Double
        Static alreadyRetrieved As Boolean = False

        If alreadyRetrieved Then
            Return _getDefaultDiscountPercentageResult
        End If

        alreadyRetrieved = True

        Dim param As String = dist & "PXENCM"

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetDefaultDiscountPercentage
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetDefaultDiscountPercentage
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsProcessing = True
        Dim taskInfo As New ServerTaskInfo("GLD", "GLD", "GENERAL")
        SearchSocket.SendCommand(taskInfo, New ServerCommandInfo(taskInfo, "09", "04", STR_00, "N", param))

        Do While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        Loop

        Return _getDefaultDiscountPercentageResult
    End Function

    Private Shared Sub ProcessGetDefaultDiscountPercentage(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        Dim expectedCommand As String = "GLD.GLD.GENERAL.09.04"

        If MH.strTask_App.Trim() & "." & MH.strTask_Module.Trim() & "." & MH.strTask_Task.Trim() & "." & MH.strCmd & "." & MH.strOption = expectedCommand AndAlso (MH.strCmd = "09" And MH.strOption = "04") Then
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetDefaultDiscountPercentage
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

            _IsProcessing = True

            Dim records As String() = EntryPoint._SCB.Records
            ' A null record list or an empty first slot ends the wait with the result still 0 from
            ' its initializer, which then stays cached.
            If records Is Nothing Then
                _IsProcessing = False
                Return
            End If
            If records(0) Is Nothing Then
                _IsProcessing = False
                Return
            End If

            Dim record As String = records(0)

            Try
                Dim progOption As New TELTANORSystem.Databases.GLDSYS.PROGRAM_OPTION(Nothing)
                progOption = progOption.FromString(record, EntryPoint._MySocketProxy.ServerDataType)
                Dim optionData As String = progOption.Data
                Dim percentText As String = Nothing

                Try
                    ' Characters 21-22 form the whole part and 23-26 the fraction: Data holding
                    ' '025000' at those positions gives '02.5000', parsed as 2.5. Data shorter
                    ' than 26 characters throws here, leaving percentText Nothing.
                    percentText = optionData.Substring(20, 2) & "." & optionData.Substring(22, 4)
                Catch ex As Exception
                End Try

                ' Double.TryParse writes 0 to the result when the text is Nothing or does not
                ' parse, so a bad record gives 0 rather than an exception.
                Double.TryParse(percentText, _getDefaultDiscountPercentageResult)
            Catch ex As Exception
            End Try

            _IsProcessing = False
        End If
    End Sub

#End Region

End Class
