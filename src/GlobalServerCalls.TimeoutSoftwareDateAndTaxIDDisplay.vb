' Holds the timeout cleanup for pending server calls, shared read-only access to the software
' dates and fiscal years, and two small types for the tax-ID display request and reply. When a
' server timeout is raised, HandleTimeout detaches the long list of reply handlers from the
' NotifyReceiveComplete and NotifyProcessCommand events of EntryPoint._SCB. It then detaches
' itself from NotifyServerTimeout and finally clears _IsProcessing. The date and fiscal-year
' properties only return backing fields that are assigned elsewhere in the class. TaxIDDisplayInfo
' reads a reply string, while TaxIDDisplayInfoRequestBuffer copies the district and vendor details
' out of a VendorRecord when it is constructed.
Imports System.Drawing.Printing
Imports NetLib

Partial Public NotInheritable Class GlobalServerCalls

#Region " Utility Methods "

    ''' <summary>
    ''' Wired to NotifyServerTimeout, so it runs when a server call gets no answer. Each
    ''' RemoveHandler sits in its own Try with an empty Catch, so an exception while detaching one
    ''' handler never stops the remaining detaches. The order among the reply handlers does not
    ''' matter, but the timeout handler itself is detached last and the processing flag is reset
    ''' only after every block has run.
    ''' </summary>
    Private Shared Sub HandleTimeout(ByVal sender As Object)

        ' Do any necessary or desired cleanup

        ' unhook event here
        Try
            ' Detaching the reply handler means a reply that arrives late, after the timeout, is
            ' not passed to a processor that has already been given up on.
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessExpectedPayPeriodsRecord
        Catch ex As Exception

        End Try
        Try
            ' Every block from here on follows the same pattern, with one handler per Try and any
            ' exception discarded.
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessPayCodeRecord
        Catch ex As Exception

        End Try
        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForPayrollEditRules
        Catch ex As Exception

        End Try
        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForPayrolls
        Catch ex As Exception

        End Try
        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForUtahIncomeTaxTable
        Catch ex As Exception

        End Try
        Try
            ' The Utah income tax table has separate handlers for update/add and for delete, so
            ' both are detached in addition to the general table handler above.
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForUtahStateIncomeTaxTable_UpdateAdd
        Catch ex As Exception

        End Try
        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForUtahStateIncomeTaxTable_Delete
        Catch ex As Exception

        End Try
        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForUtahRetirementTable
        Catch ex As Exception

        End Try
        Try
            ' The retirement table works the same way, with separate update/add and delete
            ' handlers next to the general one.
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForUtahStateRetirementTable_UpdateAdd
        Catch ex As Exception

        End Try
        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForUtahStateRetirementTable_Delete
        Catch ex As Exception

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetProgOptionRecord
        Catch ex As Exception

        End Try
        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetCSSFOptionRecord
        Catch ex As Exception

        End Try
        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetAdditionalAcctClassValidationInfo
        Catch ex As Exception

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetWarrants
        Catch ex As Exception

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetBatchEnvironments
        Catch ex As Exception

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetBatchRecord
        Catch ex As Exception

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetOpenBatches
        Catch ex As Exception

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetSoftwareDate
        Catch ex As Exception

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetVendorRecord
        Catch ex As Exception

        End Try
        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessJobCodeRecord
        Catch ex As Exception

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessTestMasterRecord
        Catch ex As Exception

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessExperienceRecord
        Catch ex As Exception

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessBonusCodeRecord
        Catch ex As Exception

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessJobCategoryRecord
        Catch ex As Exception

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessLocationRecord
        Catch ex As Exception

        End Try

        Try
            ' Both position-record handlers share a single Try, so an exception from the first
            ' detach skips the second one.
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessPositionRecordOriginal
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessPositionRecordNew
        Catch ex As Exception

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessWorkCalendarRecord
        Catch ex As Exception

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCheckDuplicateInvoice
        Catch ex As Exception

        End Try
        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetVendorAddtlAddressRecords
        Catch ex As Exception

        End Try
        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetBalance
        Catch ex As Exception

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCheckTNXDoesNotExist
        Catch ex As Exception

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForTreeNodes
        Catch

        End Try
        Try
            ' This handler is removed from NotifyProcessCommand rather than NotifyReceiveComplete,
            ' as are the send-master-file-record, master-file-record, additional-field-definition
            ' and org-level-format handlers below.
            RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessDoesRecordExist
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessSendMasterFileRecord
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCheckForBenefitMgmtDatabase
        Catch

        End Try
        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForMasterFileData
        Catch

        End Try
        Try
            RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessCallForMasterfileRecord
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessCallForAdditionalFieldDef
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessGetOrgLevelFormats
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessSendRawOrgDataToServerForFormatting
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessSendReportComplex
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessSendReport
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForUserSec
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForBargUnits
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForBonusCodes
        Catch

        End Try


        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForCalendarHeaders
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForPayScheduleCodesAndNames
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForPayTypes
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForSalarySchedule
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCheckAutonumberAllowed
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCheckOdometer
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetOdometer
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetDefaultDiscountPercentage
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetDefaultReconObject
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetGoDupInvCheck
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetGoPercent
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetTaxIDDisplayInfo
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetVendorHoldMessageInfo
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessPerformBudgetCheck
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForRangeDefs
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForCellValues
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForCalcValues
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForBenefitFlags
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForBenefitNames
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForSchedMatrix
        Catch

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessCallForDSchedMatrix
        Catch

        End Try

        Try
            ' The timeout handler removes itself here, so this cleanup does not run again on a
            ' later timeout unless the handler is added again.
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch

        End Try

        ' Cleared after all the detaches, once the pending call has been abandoned.
        _IsProcessing = False

    End Sub

#End Region

#Region " public functions go here "

#Region "FY and Software Date"
#Region "Business Logic"

#End Region

#Region "Globals"

    ''' <summary>
    ''' Returns the software date captured at login. The date returned by GlobalSoftwareDate is a
    ''' separate value, so the two can differ.
    ''' </summary>
    Public Shared ReadOnly Property GlobalLoginSoftwareDate() As Date
        Get
            ' The backing field is assigned elsewhere in the class, and this property never sets
            ' it.
            Return _getLoginSoftwareDateResult
        End Get
    End Property
    ''' <summary>
    ''' Returns the globally stored Login Software Year From value
    ''' </summary>
    ''' <value>Date value representing the Year From the database was updated</value>
    ''' <returns>Date value representing the Year From the database was updated</returns>
    Public Shared ReadOnly Property GlobalLoginSoftwareDateFrom() As Date
        Get
            Return _getLoginSoftwareDateResultFrom
        End Get
    End Property

    ''' <summary>
    ''' Returns the globally stored Login Software Year To value
    ''' </summary>
    ''' <value>Date value representing the Year To the database was updated</value>
    ''' <returns>Date value representing the Year To the database was updated</returns>
    Public Shared ReadOnly Property GlobalLoginSoftwareDateTo() As Date
        Get
            Return _getLoginSoftwareDateResultTo
        End Get
    End Property
    ''' <summary>
    ''' The login fiscal year is kept as a String, apart from the current fiscal year that
    ''' GlobalSoftwareFY returns.
    ''' </summary>
    Public Shared ReadOnly Property GlobalLoginSoftwareFY() As String
        Get
            Return _LoginFY
        End Get
    End Property
    ''' <summary>
    ''' Returns the current software date, which is stored separately from the login software date.
    ''' </summary>
    Public Shared ReadOnly Property GlobalSoftwareDate() As Date
        Get
            Return _getSoftwareDateResult
        End Get
    End Property
    ''' <summary>
    ''' Returns the globally stored Current Software Year From value
    ''' </summary>
    ''' <value>Date value representing the Year From the database was updated</value>
    ''' <returns>Date value representing the Year From the database was updated</returns>
    Public Shared ReadOnly Property GlobalSoftwareDateFrom() As Date
        Get
            Return _getSoftwareDateResultFrom
        End Get
    End Property

    ''' <summary>
    ''' Returns the globally stored Current Software Year To value
    ''' </summary>
    ''' <value>Date value representing the Year To the database was updated</value>
    ''' <returns>Date value representing the Year To the database was updated</returns>
    Public Shared ReadOnly Property GlobalSoftwareDateTo() As Date
        Get
            Return _getSoftwareDateResultTo
        End Get
    End Property
    ''' <summary>
    ''' Returns the current fiscal year String from _FY. Nothing in this file assigns it.
    ''' </summary>
    Public Shared ReadOnly Property GlobalSoftwareFY() As String
        Get
            Return _FY
        End Get
    End Property
#End Region

#End Region

#End Region

#Region "Shared Class Definitions"

#Region "TaxIDDisplayInfo"
    ''' <summary>
    ''' Built from a reply string, but only the show flag is read from that string. TaxID is never
    ''' filled by Parse and stays Nothing until a caller assigns it.
    ''' </summary>
    Public Class TaxIDDisplayInfo
        Private _showTaxID As Boolean = False
        Private _taxID As String = Nothing
        ''' <summary>
        ''' Reserved padding of 50 spaces, which is not read or written by any code shown here.
        ''' </summary>
        Private _rfu As String = Space(50)

        ''' <summary>
        ''' 51 is 1 character for the show flag plus the 50 characters of reserved padding.
        ''' </summary>
        Public Shared ReadOnly SIZE As Integer = 51

#Region "Public interface"
#Region "Constructors"
        ''' <summary>
        ''' Because the parameterless constructor is private, outside code has to pass a reply
        ''' string.
        ''' </summary>
        Private Sub New()
            'reserve this constructor for internal use only - within this module
        End Sub

        Public Sub New(ByVal str As String)
            ' Parsing happens during construction, so a new instance already holds the parsed show
            ' flag.
            Parse(str)
        End Sub
#End Region

#Region "ByteStreamer data"

        Public Sub Parse(ByVal str As String)

            ' VB's Trim returns an empty string for Nothing, so a null, empty or all-space reply
            ' skips parsing and leaves _showTaxID False.
            If Not String.IsNullOrEmpty(Trim(str)) Then
                Try
                    ' Only the first character is converted, through HPYesNoToBoolean. If the
                    ' conversion throws, the exception is discarded and the flag keeps its earlier
                    ' value.
                    _showTaxID = HPYesNoToBoolean(str.Substring(0, 1))
                Catch ex As Exception

                End Try

            End If

        End Sub

#End Region

#Region "Properties"


        ''' <summary>
        ''' Read-only from outside, because only Parse sets the backing field.
        ''' </summary>
        Public ReadOnly Property ShowTaxID() As Boolean
            Get
                Return _showTaxID
            End Get
        End Property

        ''' <summary>
        ''' Writable so a caller can attach the tax ID after the reply has been parsed.
        ''' </summary>
        Public Property TaxID() As String
            Get
                Return _taxID
            End Get
            Set(ByVal value As String)
                _taxID = value
            End Set
        End Property
#End Region
#End Region
    End Class
#End Region

#Region "TaxIDDisplayInfoRequestBuffer"
    Partial Public Class TaxIDDisplayInfoRequestBuffer

#Region "Private data"
        ''' <summary>
        ''' The district, vendor number and vendor type are fixed at construction, and no code shown
        ''' here changes them afterwards.
        ''' </summary>
        Private _district As String
        Private _vendorNumber As String
        Private _vendorType As String
        ''' <summary>
        ''' The whole VendorRecord is kept along with the values copied from it.
        ''' </summary>
        Private _vendorRecord As VendorRecord = Nothing
        Private _RFU As String = Space(50)
#End Region
        ''' <summary>
        ''' Evaluates to 60. The 50 matches the length of the reserved _RFU padding.
        ''' </summary>
        Public Shared ReadOnly SIZE As Integer = 50 + 4 + 6
#Region "Constructors"
        ''' <summary>
        ''' Private, so callers must go through the overload that takes a vendor. The public
        ''' constructor chains here first, which resets every field to Nothing before the real
        ''' values are assigned.
        ''' </summary>
        Private Sub New()
            'force consumer to use one of the overloaded constructors
            _district = Nothing
            _vendorNumber = Nothing
            _vendorType = Nothing
            _vendorRecord = Nothing
        End Sub

        Public Sub New(ByVal dist As String, ByVal vendor As VendorRecord)
            Me.New()
            ' The check runs before vendor.Value is read, so a null record fails here and not with
            ' a null reference on the lines below.
            If vendor Is Nothing Then
                Throw New ArgumentNullException("The vendor record is null")
            End If

            _district = dist
            ' The vendor number and type are read from vendor.Value at construction time. If a new
            ' value is later assigned to those members of the record, _vendorNumber and
            ' _vendorType keep the old ones, even though _vendorRecord still points to the same
            ' record.
            _vendorNumber = vendor.Value.No
            _vendorType = vendor.Value.VendorType
            _vendorRecord = vendor

        End Sub

#End Region

    End Class
#End Region
#End Region
End Class
