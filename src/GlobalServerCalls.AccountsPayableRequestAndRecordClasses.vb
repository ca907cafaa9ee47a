' Holds the fixed-width request buffers sent by vendor, invoice, warrant, batch and account-class
' server calls, and the record classes that decode the fixed-width replies. Each request class
' takes its values in a constructor. Its ToString then lays them out in a set order, with numeric
' fields zero-filled and text fields space-filled, so the server must read the same positions.
' Each reply class cuts a string at fixed offsets in a shared Parse or FromString, and most return
' Nothing for blank or short input. Classes that wrap a GLDSYS record type leave the layout to
' that type and pass the server data type from EntryPoint._MySocketProxy, so that proxy must be
' set up before they are used.
Imports System.Text
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Databases

Partial Public NotInheritable Class GlobalServerCalls

    Partial Public Class TaxIDDisplayInfoRequestBuffer
        Public ReadOnly Property District() As String
            Get
                Return _district
            End Get
        End Property
        Public ReadOnly Property VendorNumber() As String
            Get
                Return _vendorNumber
            End Get
        End Property
        Public ReadOnly Property VendorRecord() As GlobalServerCalls.VendorRecord
            Get
                Return _vendorRecord
            End Get
        End Property
        Public ReadOnly Property VendorType() As String
            Get
                Return _vendorType
            End Get
        End Property
        ''' <summary>
        ''' Builds the request as district (2, zero-filled), vendor number (6, zero-filled) and
        ''' vendor type (2, space-filled), then appends _RFU unchanged. The length of _RFU therefore
        ''' sets the length of the rest of the buffer. SIZE is only the builder's starting capacity,
        ''' and the builder grows if the text is longer.
        ''' </summary>
        Public Overrides Function ToString() As String
            Dim sb As New StringBuilder(TaxIDDisplayInfoRequestBuffer.SIZE)
            sb.Append(CoreRoutines.GetFixedLengthString(District, 2, "0"c, False))
            sb.Append(CoreRoutines.GetFixedLengthString(VendorNumber, 6, "0"c, False))
            sb.Append(CoreRoutines.GetFixedLengthString(VendorType, 2, " "c, True))
            sb.Append(_RFU)
            Return sb.ToString()
        End Function
    End Class
    ''' <summary>
    ''' Wraps one GLDSYS.CSSF_OPTION record decoded from a server string, using the server data type
    ''' in effect when FromString runs.
    ''' </summary>
    Public Class CSSFOptionRecord
        ''' <summary>
        ''' This is a property, so it asks GLDSYS for the size on every read, using the proxy's
        ''' current ServerDataType. A Shared ReadOnly field would instead be fixed once when the
        ''' type is first used.
        ''' </summary>
        Public Shared ReadOnly Property SIZE() As Integer
            Get
                Return TELTANORSystem.Databases.GLDSYS.CSSF_OPTION.GetSize(VelriLia.EntryPoint._MySocketProxy.ServerDataType)
            End Get
        End Property
        ''' <summary>
        ''' Seeds _value with a record built from a Nothing string. FromString calls through the
        ''' current _value, so the string constructor chains here first to have an instance to call
        ''' on.
        ''' </summary>
        Public Sub New()
            _value = New GLDSYS.CSSF_OPTION(CType(Nothing, String))
        End Sub
        Public Sub New(ByVal theString As String)
            Me.New()
            Me.FromString(theString)
        End Sub

        ''' <summary>
        ''' The record returned by the existing value's FromString replaces _value, decoded with the
        ''' proxy's current ServerDataType. Callers holding the previous Value keep that earlier
        ''' object.
        ''' </summary>
        Public Sub FromString(ByVal theString As String)
            _value = _value.FromString(theString, EntryPoint._MySocketProxy.ServerDataType)
        End Sub


        Public ReadOnly Property Value() As GLDSYS.CSSF_OPTION
            Get
                Return _value
            End Get
        End Property

        Private _value As GLDSYS.CSSF_OPTION
    End Class
    ''' <summary>
    ''' Carries the outcome of an account-class validation call: a message and a success flag. Both
    ''' can be changed after construction. The parameterless constructor is private, so outside code
    ''' must supply both values.
    ''' </summary>
    Public Class AdditionalAcctClassValidationInfo

        Private Sub New()
            _errorMessage = Nothing
            _success = False
        End Sub
        Public Sub New(ByVal errMsg As String, ByVal ok As Boolean)
            _errorMessage = errMsg
            _success = ok
        End Sub
        Public Property ErrorMessage() As String
            Get
                Return _errorMessage
            End Get
            Set(ByVal Value As String)
                _errorMessage = Value
            End Set
        End Property
        Public Property Success() As Boolean
            Get
                Return _success
            End Get
            Set(ByVal Value As Boolean)
                _success = Value
            End Set
        End Property

        Private _errorMessage As String = Nothing
        Private _success As Boolean = False
    End Class
    ''' <summary>
    ''' Request sent to validate an account class number for a district and year. It carries the AP
    ''' record type, both as its own field and as a one-character flag derived from it at the end of
    ''' the buffer.
    ''' </summary>
    Public Class AdditionalAcctClassValidationRequestBuffer
        Public Shared ReadOnly SIZE As Integer = 56
        Private Sub New()
        End Sub
        Public Sub New(ByVal dist As String, ByVal ipYear As String, ByVal _recordType As String, ByVal unformattedAcctNo As String)
            _district = dist
            _year = ipYear
            _APRecordType = _recordType
            _UnformattedAcctClassNumber = unformattedAcctNo
        End Sub

        Public ReadOnly Property APRecordType() As String
            Get
                Return _APRecordType
            End Get
        End Property
        Public ReadOnly Property District() As String
            Get
                Return _district
            End Get
        End Property
        Public ReadOnly Property UnformattedAcctClassNumber() As String
            Get
                Return _UnformattedAcctClassNumber
            End Get
        End Property
        Public ReadOnly Property Year() As String
            Get
                Return _year
            End Get
        End Property
        ''' <summary>
        ''' Layout: district (2) and year (2), zero-filled; record type (2) and unformatted account
        ''' class number (50), space-filled; then one flag character. The flag is decided by
        ''' comparing the stored record type as given, so a padded value such as "EP " gets the
        ''' blank, not the "A".
        ''' </summary>
        Public Overrides Function ToString() As String
            Dim sb As New StringBuilder(AdditionalAcctClassValidationRequestBuffer.SIZE)
            With sb
                .Append(CoreRoutines.GetFixedLengthString(Me.District, 2, "0"c, False))
                .Append(CoreRoutines.GetFixedLengthString(Me.Year, 2, "0"c, False))
                .Append(CoreRoutines.GetFixedLengthString(Me.APRecordType, 2, " "c, True))
                .Append(CoreRoutines.GetFixedLengthString(Me.UnformattedAcctClassNumber, 50, " "c, True))
                ' The information about additional account class numbers for AP records is stored in ipcl.  Use a blank if its 
                ' the normal account class - use an A if its an "EP" record.
                If Me.APRecordType = "EP" Then
                    .Append("A")
                Else
                    .Append(" ")
                End If
            End With
            Return sb.ToString

        End Function
        Private _district As String
        Private _year As String
        ' Send the record type over so we know if this is an "EP" record.
        Private _APRecordType As String
        ' Before the API will validate an account class number, it must be
        ' unformatted (broken down into its constituent dno values). The current array 
        ' can hold 50 values.
        Private _UnformattedAcctClassNumber As String
    End Class

    ''' <summary>
    ''' One warrant taken from a 36-character slice of a server reply: warrant number (8), status
    ''' text (20) and an 8-character paid date. It can be turned back into a single display line.
    ''' </summary>
    Friend Class WarrantInfo
        Public Shared ReadOnly SIZE As Integer = 36
        ''' <summary>
        ''' Returns Nothing, not an empty string, when the warrant number is blank, so callers must
        ''' check for it. Otherwise it produces "number-status-date". For example, a blank status
        ''' and a zero paid date give the zero-filled number followed by "-&lt;Status
        ''' Unknown&gt;-&lt;Unknown Date Paid&gt;". The line has no fixed width, because the
        ''' placeholders are shorter than the 20-character status field.
        ''' </summary>
        Public Overrides Function ToString() As String
            If String.IsNullOrEmpty(Trim$(WarrantNo)) Then Return Nothing
            Dim sb As New StringBuilder
            With sb
                .Append(CoreRoutines.GetFixedLengthString(WarrantNo, 8, "0"c, False))
                .Append("-")
                If Not String.IsNullOrEmpty(Trim$(Me.WarrantStatusMessage)) Then
                    .Append(CoreRoutines.GetFixedLengthString(Me.WarrantStatusMessage, 20, " "c, True))

                Else
                    .Append("<Status Unknown>")
                End If
                .Append("-")
                If Not modGlobal.isZeroDate(DatePaid) Then
                    .Append(modGlobal.FormatTELTANORDate(DatePaid))
                Else
                    .Append("<Unknown Date Paid>")
                End If
            End With
            Return sb.ToString
        End Function
        ''' <summary>
        ''' A blank input yields Nothing. Otherwise the input is first brought to 36 characters with
        ''' trailing spaces, so a short reply still gives in-range Substring calls. The slices are
        ''' then 0–8 for the number, 8–28 for the status and 28–36 for the date, and each text field
        ''' keeps its padding.
        ''' </summary>
        Friend Shared Function Parse(ByVal str As String) As WarrantInfo
            If String.IsNullOrEmpty(Trim$(str)) Then Return Nothing
            str = CoreRoutines.GetFixedLengthString(str, WarrantInfo.SIZE, " "c, True)
            Dim wi As New WarrantInfo
            With wi
                .WarrantNo = str.Substring(0, 8)
                .WarrantStatusMessage = str.Substring(8, 20)
                .DatePaid = modGlobal.getDateFromCCYYMMDDString(str.Substring(28, 8))
            End With
            Return wi
        End Function
        Public Property DatePaid() As Date
            Get
                Return _datePaid
            End Get
            Set(ByVal Value As Date)
                _datePaid = Value
            End Set
        End Property
        Public Property WarrantNo() As String
            Get
                Return _warrantNo
            End Get
            Set(ByVal Value As String)
                _warrantNo = Value
            End Set
        End Property
        Public Property WarrantStatusMessage() As String
            Get
                Return _warrantStatusMessage
            End Get
            Set(ByVal Value As String)
                _warrantStatusMessage = Value
            End Set
        End Property
        Private _warrantNo As String
        Private _warrantStatusMessage As String
        Private _datePaid As Date
    End Class
    ''' <summary>
    ''' Request for the warrants of one AP item: district (2) and year (2) zero-filled, record type
    ''' (2) space-filled, and AP number (6) zero-filled. That adds up to the 12 characters in SIZE.
    ''' </summary>
    Friend Class GetWarrantsRequestBuffer
        Public Shared ReadOnly SIZE As Integer = 12
        Public Sub New(ByVal dist As String, ByVal ipYear As String, ByVal _recordType As String, ByVal _number As String)
            _district = dist
            _year = ipYear
            _APRecordType = _recordType
            _APNumber = _number
        End Sub

        Public ReadOnly Property APNumber() As String
            Get
                Return _APNumber
            End Get
        End Property
        Public ReadOnly Property APRecordType() As String
            Get
                Return _APRecordType
            End Get
        End Property
        Public ReadOnly Property District() As String
            Get
                Return _district
            End Get
        End Property
        Public ReadOnly Property Year() As String
            Get
                Return _year
            End Get
        End Property
        Public Overrides Function ToString() As String
            Dim sb As New StringBuilder(GetWarrantsRequestBuffer.SIZE)
            With sb
                .Append(CoreRoutines.GetFixedLengthString(Me.District, 2, "0"c, False))
                .Append(CoreRoutines.GetFixedLengthString(Me.Year, 2, "0"c, False))
                .Append(CoreRoutines.GetFixedLengthString(Me.APRecordType, 2, " "c, True))
                .Append(CoreRoutines.GetFixedLengthString(Me.APNumber, 6, "0"c, False))
            End With
            Return sb.ToString
        End Function
        Private _district As String
        Private _year As String
        Private _APRecordType As String
        Private _APNumber As String
    End Class
    ''' <summary>
    ''' Read-only view of a 50-character batch header reply. Only Parse fills the fields. An
    ''' instance from New has Nothing strings and a default date.
    ''' </summary>
    Public NotInheritable Class BatchMetaData
        Public Shared ReadOnly SIZE As Integer = 50

        Private _district As String
        Private _year As String
        Private _batchNumber As String
        Private _description As String
        Private _batchOpenDate As Date
        Private _batchAuditID As String
        ''' <summary>
        ''' Returns Nothing for a blank string or one shorter than 50. Unlike WarrantInfo.Parse, it
        ''' does not pad. The slices are district 0–2, year 2–4, batch number 4–8, description 8–38,
        ''' open date 38–46 and audit ID 46–50. Characters past 50 are ignored, and text fields keep
        ''' their padding.
        ''' </summary>
        Public Shared Function Parse(ByVal str As String) As BatchMetaData
            If String.IsNullOrEmpty(Trim(str)) Then Return Nothing
            If str.Length < SIZE Then Return Nothing
            Return New BatchMetaData With {._district = str.Substring(0, 2),
                  ._year = str.Substring(2, 2),
                  ._batchNumber = str.Substring(4, 4),
                  ._description = str.Substring(8, 30),
                  ._batchOpenDate = getDateFromCCYYMMDDString(str.Substring(38, 8)),
                  ._batchAuditID = str.Substring(46, 4)}
        End Function

        Public ReadOnly Property BatchAuditID() As String
            Get
                Return _batchAuditID
            End Get
        End Property
        Public ReadOnly Property BatchNumber() As String
            Get
                Return _batchNumber
            End Get
        End Property
        Public ReadOnly Property BatchOpenDate() As Date
            Get
                Return _batchOpenDate
            End Get
        End Property
        Public ReadOnly Property Description() As String
            Get
                Return _description
            End Get
        End Property
        Public ReadOnly Property District() As String
            Get
                Return _district
            End Get
        End Property
        Public ReadOnly Property Year() As String
            Get
                Return _year
            End Get
        End Property
        Public Sub New()
        End Sub

    End Class
    ''' <summary>
    ''' Wraps a GLDSYS.BATCH record and caches the status and batch type decoded from its Status and
    ''' Kind fields when Parse runs.
    ''' </summary>
    Public NotInheritable Class BatchRecord
        ''' <summary>
        ''' A Shared ReadOnly field, so the size is computed once, when the class is first
        ''' initialised, using the server data type at that moment. It does not follow later changes
        ''' the way VendorRecord.SIZE does.
        ''' </summary>
        Public Shared ReadOnly SIZE As Integer = TELTANORSystem.Databases.GLDSYS.BATCH.GetSize(VelriLia.EntryPoint._MySocketProxy.ServerDataType)

        Private _value As TELTANORSystem.Databases.GLDSYS.BATCH = Nothing
        ''' <summary>
        ''' These defaults remain for an instance made with New and never passed through Parse.
        ''' Assigning Value later does not recompute them either.
        ''' </summary>
        Private _batchStatus As BatchRecord.BatchStatus = BatchRecord.BatchStatus.UNKNOWN
        Private _batchType As BatchEnvironment.BatchTypes = BatchEnvironment.BatchTypes.NoBatching

        Public Sub New()
            Value = New TELTANORSystem.Databases.GLDSYS.BATCH(CType(Nothing, String))
        End Sub

        ''' <summary>
        ''' Any exception while decoding the string or mapping its codes makes Parse return Nothing,
        ''' so callers must treat Nothing as an unreadable record. On success, Status and BatchType
        ''' are derived once here from the decoded Status and Kind.
        ''' </summary>
        Public Shared Function Parse(ByVal theString As String) As BatchRecord
            Dim br As New BatchRecord
            Try
                br.Value = br.Value.FromString(theString, EntryPoint._MySocketProxy.ServerDataType)
                br._batchStatus = br.GetBatchStatusFromCode(br.Value.Status)
                br._batchType = BatchEnvironment.StringToBatchType(br.Value.Kind)
            Catch ex As Exception
                Return Nothing
            End Try
            Return br
        End Function

        ''' <summary>
        ''' Gives "No - Desc" from the wrapped record's fields as stored, with no trimming or
        ''' padding.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Value.No + " - " + Value.Desc
        End Function

        Public ReadOnly Property BatchType() As BatchEnvironment.BatchTypes
            Get
                Return _batchType
            End Get
        End Property
        Public ReadOnly Property Status() As BatchRecord.BatchStatus
            Get
                Return _batchStatus
            End Get
        End Property
        ''' <summary>
        ''' The setter only swaps the wrapped record. Status and BatchType keep whatever Parse
        ''' computed for the earlier record.
        ''' </summary>
        Public Property Value() As TELTANORSystem.Databases.GLDSYS.BATCH
            Get
                Return _value
            End Get
            Set(ByVal value As TELTANORSystem.Databases.GLDSYS.BATCH)
                _value = value
            End Set
        End Property
        ''' <summary>
        ''' A blank code maps to UNKNOWN. Otherwise the code is compared exactly as passed, without
        ''' trimming, so "R" gives RELEASED while "R " or any unlisted letter falls to UNKNOWN.
        ''' </summary>
        Private Function GetBatchStatusFromCode(ByVal code As String) As BatchRecord.BatchStatus
            If String.IsNullOrEmpty(Trim(code)) Then Return BatchStatus.UNKNOWN
            Select Case code
                Case "O"
                    Return BatchStatus.OPEN
                Case "C"
                    Return BatchStatus.CLOSED
                Case "R"
                    Return BatchStatus.RELEASED
                Case "P"
                    Return BatchStatus.PAID
                Case "H"
                    Return BatchStatus.HELD
                Case "V"
                    Return BatchStatus.VOIDED
                Case Else
                    Return BatchStatus.UNKNOWN
            End Select
        End Function

        ''' <summary>
        ''' UNKNOWN is listed first, so it is the enum's zero value and the state of an
        ''' uninitialised field.
        ''' </summary>
        Public Enum BatchStatus
            UNKNOWN
            OPEN
            CLOSED
            RELEASED
            PAID
            HELD
            VOIDED
        End Enum
    End Class
    ''' <summary>
    ''' Batch settings for one district and year, decoded from a 47-character reply, including which
    ''' batching mode is in force.
    ''' </summary>
    Public NotInheritable Class BatchEnvironment
        Public Shared ReadOnly SIZE As Integer = 47

        Private _district As String
        Private _year As String
        Private _batchType As BatchEnvironment.BatchTypes = BatchEnvironment.BatchTypes.NoBatching
        Private _description As String
        Private _batchOpenDate As Date
        Private _auditID As String
        ''' <summary>
        ''' Applies the same guards as BatchMetaData.Parse: blank or shorter than 47 gives Nothing.
        ''' The slices are district 0–2, year 2–4, a one-character batch type at 4, description
        ''' 5–35, open date 35–43 and audit ID 43–47.
        ''' </summary>
        Public Shared Function Parse(ByVal str As String) As BatchEnvironment
            If String.IsNullOrEmpty(Trim(str)) Then Return Nothing
            If str.Length < SIZE Then Return Nothing
            Return New BatchEnvironment With {._district = str.Substring(0, 2),
                  ._year = str.Substring(2, 2),
                  ._batchType = StringToBatchType(str.Substring(4, 1)),
                  ._description = str.Substring(5, 30),
                  ._batchOpenDate = getDateFromCCYYMMDDString(str.Substring(35, 8)),
                  ._auditID = str.Substring(43, 4)}
        End Function
        ''' <summary>
        ''' "S", an empty string and a single space all map to Standard, so a blank type character
        ''' counts as standard batching and not as NoBatching. "R" gives StandardRevolving, and any
        ''' other value, such as "X", gives NoBatching. BatchRecord.Parse also uses this on its Kind
        ''' field.
        ''' </summary>
        Public Shared Function StringToBatchType(ByVal str As String) As BatchEnvironment.BatchTypes
            Select Case str
                Case "S", "", " "
                    Return BatchEnvironment.BatchTypes.Standard
                Case "R"
                    Return BatchEnvironment.BatchTypes.StandardRevolving
                Case Else
                    Return BatchEnvironment.BatchTypes.NoBatching
            End Select
        End Function
        Public ReadOnly Property AuditID() As String
            Get
                Return _auditID
            End Get
        End Property
        Public ReadOnly Property BatchOpenDate() As Date
            Get
                Return _batchOpenDate
            End Get
        End Property

        Public ReadOnly Property BatchType() As BatchEnvironment.BatchTypes
            Get
                Return _batchType
            End Get
        End Property
        Public ReadOnly Property Description() As String
            Get
                Return _description
            End Get
        End Property
        Public ReadOnly Property District() As String
            Get
                Return _district
            End Get
        End Property
        Public ReadOnly Property Year() As String
            Get
                Return _year
            End Get
        End Property
        Public Sub New()
        End Sub


        ''' <summary>
        ''' NoBatching is first, so it is the zero value. A field left unset reads as no batching.
        ''' </summary>
        Public Enum BatchTypes
            NoBatching
            Standard
            StandardRevolving
        End Enum
    End Class
    ''' <summary>
    ''' Request for the batch environment: district and year, then the all-districts flag.
    ''' </summary>
    Public Class GetBatchEnvironmentParms
        Public Shared ReadOnly SIZE As Integer = 5

        Private _district As String
        Private _year As String
        Private _allDistricts As Boolean
        Public Sub New(ByVal dist As String, ByVal ipYear As String, ByVal allDists As Boolean)
            _district = dist
            _year = ipYear
            _allDistricts = allDists
        End Sub

        Public ReadOnly Property AllDistricts() As Boolean
            Get
                Return _allDistricts
            End Get
        End Property

        Public ReadOnly Property District() As String
            Get
                Return _district
            End Get
        End Property

        Public ReadOnly Property Year() As String
            Get
                Return _year
            End Get
        End Property

        ''' <summary>
        ''' District (2) and year (2) are zero-filled, and the flag is appended as BooleanToHPYesNo
        ''' returns it. SIZE of 5 allows 2 + 2 + 1.
        ''' </summary>
        Public Overrides Function ToString() As String
            Dim s As New StringBuilder(GetBatchEnvironmentParms.SIZE)
            s.Append(CoreRoutines.GetFixedLengthString(District, 2, "0"c, False))
            s.Append(CoreRoutines.GetFixedLengthString(Year, 2, "0"c, False))
            s.Append(BooleanToHPYesNo(AllDistricts))
            Return s.ToString()
        End Function

    End Class
    ''' <summary>
    ''' Request for one batch record: district (2), year (2) and batch number (4), all zero-filled,
    ''' for the 8 characters in SIZE.
    ''' </summary>
    Public Class GetBatchRecordParms
        Public Shared ReadOnly SIZE As Integer = 8

        Private _district As String
        Private _year As String
        Private _batchNumber As String
        Public Sub New(ByVal dist As String, ByVal ipYear As String, ByVal batchNo As String)
            _district = dist
            _year = ipYear
            _batchNumber = batchNo
        End Sub

        Public ReadOnly Property BatchNumber() As String
            Get
                Return _batchNumber
            End Get
        End Property

        Public ReadOnly Property District() As String
            Get
                Return _district
            End Get
        End Property

        Public ReadOnly Property Year() As String
            Get
                Return _year
            End Get
        End Property

        Public Overrides Function ToString() As String
            Dim s As New StringBuilder(GetBatchRecordParms.SIZE)
            s.Append(CoreRoutines.GetFixedLengthString(District, 2, "0"c, False))
            s.Append(CoreRoutines.GetFixedLengthString(Year, 2, "0"c, False))
            s.Append(CoreRoutines.GetFixedLengthString(BatchNumber, 4, "0"c, False))
            Return s.ToString()
        End Function
    End Class
    ''' <summary>
    ''' Request listing open batches for a district and year: two zero-filled 2-character fields, 4
    ''' characters in all.
    ''' </summary>
    Public Class GetOpenBatchesParms
        Public Shared ReadOnly SIZE As Integer = 4
        Public Sub New(ByVal dist As String, ByVal ipYear As String)
            _district = dist
            _year = ipYear
        End Sub

        Public ReadOnly Property District() As String
            Get
                Return _district
            End Get
        End Property

        Public ReadOnly Property Year() As String
            Get
                Return _year
            End Get
        End Property

        Public Overrides Function ToString() As String
            Dim s As New StringBuilder(GetOpenBatchesParms.SIZE)
            s.Append(CoreRoutines.GetFixedLengthString(District, 2, "0"c, False))
            s.Append(CoreRoutines.GetFixedLengthString(Year, 2, "0"c, False))
            Return s.ToString()
        End Function

        Private _district As String
        Private _year As String
    End Class
    ''' <summary>
    ''' Request asking the server whether an invoice already exists for a vendor. It can optionally
    ''' carry an original vendor number and invoice text alongside the current ones.
    ''' </summary>
    Public NotInheritable Class CheckDuplicateInvoiceRequestParms
        Public Shared ReadOnly SIZE As Integer = 74

        Private _district As String = Nothing
        Private _vendorNumber As String = Nothing
        Private _invoiceInfo As String = Nothing
        Private _originalVendorNumber As String = Nothing
        Private _originalInvoiceInfo As String = Nothing
        ''' <summary>
        ''' Keeping this constructor private forces callers to use an overload that supplies
        ''' district, vendor and invoice.
        ''' </summary>
        Private Sub New()
            'Private implementation to prevent accessing this, use overload.
        End Sub
        Public Sub New(ByVal dist As String, ByVal vendorNo As String, ByVal invoiceInfo As String)
            _district = dist
            _vendorNumber = vendorNo
            _invoiceInfo = invoiceInfo
            _originalVendorNumber = Nothing
            _originalInvoiceInfo = Nothing
        End Sub

        ''' <summary>
        ''' Chains to the three-argument constructor, which clears the originals, and then sets
        ''' them. The order matters, because the chained call would otherwise overwrite them.
        ''' </summary>
        Public Sub New(ByVal dist As String, ByVal vendorNo As String, ByVal invoiceInfo As String, ByVal origVendorNo As String, ByVal origInvoiceInfo As String)
            Me.New(dist, vendorNo, invoiceInfo)
            _originalVendorNumber = origVendorNo
            _originalInvoiceInfo = origInvoiceInfo
        End Sub

        Public ReadOnly Property District() As String
            Get
                Return _district
            End Get
        End Property
        Public ReadOnly Property InvoiceInfo() As String
            Get
                Return _invoiceInfo
            End Get
        End Property
        Public ReadOnly Property OriginalInvoiceInfo() As String
            Get
                Return _originalInvoiceInfo
            End Get
        End Property
        Public ReadOnly Property OriginalVendorNumber() As String
            Get
                Return _originalVendorNumber
            End Get
        End Property

        Public ReadOnly Property VendorNumber() As String
            Get
                Return _vendorNumber
            End Get
        End Property

        ''' <summary>
        ''' Layout: district 2 + vendor 6 (zero-filled) + invoice 30 (space-filled) + original
        ''' vendor 6 + original invoice 30, which gives the 74 characters in SIZE.
        ''' </summary>
        Public Overrides Function ToString() As String
            Dim sb As New StringBuilder(CheckDuplicateInvoiceRequestParms.SIZE)
            With sb
                .Append(CoreRoutines.GetFixedLengthString(District, 2, "0"c, False))
                .Append(CoreRoutines.GetFixedLengthString(VendorNumber, 6, "0"c, False))
                .Append(CoreRoutines.GetFixedLengthString(InvoiceInfo, 30, " "c, True))
                ' Only Nothing takes the all-spaces branch. An empty string goes through the
                ' zero-filled formatting instead, so an absent original vendor and an empty one
                ' are sent differently.
                If OriginalVendorNumber Is Nothing Then
                    .Append(Space(6))
                Else
                    .Append(CoreRoutines.GetFixedLengthString(OriginalVendorNumber, 6, "0"c, False))
                End If
                If OriginalInvoiceInfo Is Nothing Then
                    .Append(Space(30))
                Else
                    .Append(CoreRoutines.GetFixedLengthString(OriginalInvoiceInfo, 30, " "c, True))
                End If
            End With
            Return sb.ToString
        End Function
    End Class

    ''' <summary>
    ''' Outcome of a duplicate-invoice check: a message and a duplicate flag, both fixed at
    ''' construction.
    ''' </summary>
    Public NotInheritable Class CheckDuplicateInvoiceResult

        Private _isDuplicateInvoice As Boolean
        Private _errMessage As String
        Private Sub New()
            'Private to prevent use of this, use the overload.
        End Sub
        ''' <summary>
        ''' Leaves IsDuplicateInvoice at its default of False.
        ''' </summary>
        Public Sub New(ByVal errmsg As String)
            _errMessage = errmsg
        End Sub

        Public Sub New(ByVal errMsg As String, ByVal isDuplicate As Boolean)
            Me.New(errMsg)
            _isDuplicateInvoice = isDuplicate
        End Sub

        ''' <summary>
        ''' The whole reply becomes ErrMessage and IsDuplicateInvoice is always False here. Parsing
        ''' a reply never marks an invoice as a duplicate.
        ''' </summary>
        Public Shared Function Parse(ByVal str As String) As CheckDuplicateInvoiceResult
            Return New CheckDuplicateInvoiceResult(str, False)
        End Function

        Public ReadOnly Property ErrMessage() As String
            Get
                Return _errMessage
            End Get
        End Property

        Public ReadOnly Property IsDuplicateInvoice() As Boolean
            Get
                Return _isDuplicateInvoice
            End Get
        End Property

        ''' <summary>
        ''' Returns ErrMessage, which can be Nothing when the object was built with a Nothing
        ''' message.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return ErrMessage
        End Function
    End Class
    ''' <summary>
    ''' Wraps one GLDSYS.VENDOR record, plus a hold message that is held beside the record and not
    ''' decoded from it.
    ''' </summary>
    Public Class VendorRecord
        ''' <summary>
        ''' Recomputed on every read from the proxy's current ServerDataType, the same as
        ''' CSSFOptionRecord.SIZE.
        ''' </summary>
        Public Shared ReadOnly Property SIZE() As Integer
            Get
                Return TELTANORSystem.Databases.GLDSYS.VENDOR.GetSize(VelriLia.EntryPoint._MySocketProxy.ServerDataType)
            End Get
        End Property
        ''' <summary>
        ''' Seeds _value so FromString has an instance to call through. The string constructor
        ''' chains here for that reason.
        ''' </summary>
        Public Sub New()
            _value = New GLDSYS.VENDOR(CType(Nothing, String))
        End Sub

        Public Sub New(ByVal theString As String)
            Me.New()
            Me.FromString(theString)
        End Sub

        ''' <summary>
        ''' FromString never touches this value. It stays Nothing until a caller assigns it, for
        ''' example from VendorHoldMessageInfo.
        ''' </summary>
        Public Property HoldMessage() As String
            Get
                Return _holdMessage
            End Get
            Set(ByVal Value As String)
                _holdMessage = Value
            End Set
        End Property
        Public ReadOnly Property Value() As GLDSYS.VENDOR
            Get
                Return _value
            End Get
        End Property
        ''' <summary>
        ''' Replaces _value with the newly decoded record. HoldMessage is left as it was.
        ''' </summary>
        Public Sub FromString(ByVal theString As String)
            _value = _value.FromString(theString, EntryPoint._MySocketProxy.ServerDataType)
        End Sub
        Private _value As GLDSYS.VENDOR
        Private _holdMessage As String = Nothing
    End Class
    ''' <summary>
    ''' Request for one vendor record: district (2) and vendor number (6), both zero-filled, for the
    ''' 8 characters in SIZE.
    ''' </summary>
    Public Class GetVendorRecordParms
        Public Shared ReadOnly SIZE As Integer = 8

        Public Sub New(ByVal dist As String, ByVal ipVendorNumber As String)
            _district = dist
            _vendorNumber = ipVendorNumber
        End Sub

        Public ReadOnly Property District() As String
            Get
                Return _district
            End Get
        End Property
        Public ReadOnly Property VendorNumber() As String
            Get
                Return _vendorNumber
            End Get
        End Property

        Public Overrides Function ToString() As String
            Dim s As New StringBuilder(GetVendorRecordParms.SIZE)
            s.Append(CoreRoutines.GetFixedLengthString(District, 2, "0"c, False))
            s.Append(CoreRoutines.GetFixedLengthString(VendorNumber, 6, "0"c, False))
            Return s.ToString()
        End Function

        Private _district As String
        Private _vendorNumber As String
    End Class
    ''' <summary>
    ''' District and year settings for vendor hold messages, decoded from a 407-character reply.
    ''' </summary>
    Public Class VendorHoldMessageInfo
        Public Shared ReadOnly SIZE As Integer = 407

        Private _district As String
        Private _year As String
        Private _securityFlags As String
        Private _1099Stuff As String
        Private _defaultMessage As String
        Private _progOptionMessages() As String
        Private _objectStuff As String

        ''' <summary>
        ''' A blank input gives Nothing. Shorter input is space-padded to 407, so every Substring
        ''' stays in range, and characters past 407 are ignored. The slices are district 0–2, year
        ''' 2–4, security flags 4–35, the 1099 field 35–53, default message 53–83, a 300-character
        ''' message block 83–383 and the final 24 characters 383–407. The message block is split
        ''' with a width of 30, which divides it evenly into ten.
        ''' </summary>
        Public Shared Function Parse(ByVal str As String) As VendorHoldMessageInfo
            If String.IsNullOrEmpty(Trim(str)) Then Return Nothing
            If str.Length < VendorHoldMessageInfo.SIZE Then
                str = CoreRoutines.GetFixedLengthString(str, VendorHoldMessageInfo.SIZE, " "c, True)
            End If
            Return New VendorHoldMessageInfo With {._district = str.Substring(0, 2),
                  ._year = str.Substring(2, 2),
                  ._securityFlags = str.Substring(4, 31),
                  ._1099Stuff = str.Substring(35, 18),
                  ._defaultMessage = str.Substring(53, 30),
                  ._progOptionMessages = SplitStringIntoFixedSizeStringArray(str.Substring(83, 300), 30),
                  ._objectStuff = str.Substring(383, 24)}
        End Function

        Public ReadOnly Property DefaultMessage() As String
            Get
                Return _defaultMessage
            End Get
        End Property
        Public ReadOnly Property ObjectStuff() As String
            Get
                Return _objectStuff
            End Get
        End Property
        Public ReadOnly Property ProgOptionMessages() As String()
            Get
                Return _progOptionMessages
            End Get
        End Property
        Public ReadOnly Property The1099Stuff() As String
            Get
                Return _1099Stuff
            End Get
        End Property
        Public ReadOnly Property District() As String
            Get
                Return _district
            End Get
        End Property
        Public ReadOnly Property SecurityFlags() As String
            Get
                Return _securityFlags
            End Get
        End Property

        Public ReadOnly Property Year() As String
            Get
                Return _year
            End Get
        End Property


        Public Sub New()
            ' empty ctor
        End Sub

    End Class
    ''' <summary>
    ''' Request for vendor hold message settings: district and year, each zero-filled to two
    ''' characters. It has no SIZE, so the builder starts unsized.
    ''' </summary>
    Public Class VendorHoldMessageInfoRequestBuffer

        Public Sub New(ByVal dist As String, ByVal year As String)
            _district = dist
            _year = year
        End Sub
        Public Overrides Function ToString() As String
            Dim s As New StringBuilder
            s.Append(CoreRoutines.GetFixedLengthString(_district, 2, "0"c, False))
            s.Append(CoreRoutines.GetFixedLengthString(_year, 2, "0"c, False))
            Return s.ToString
        End Function

        Private _district As String
        Private _year As String
    End Class
    ''' <summary>
    ''' One additional vendor address decoded from a 282-character reply, with audit stamp. ToString
    ''' formats it as a mailing block.
    ''' </summary>
    Public Class VendorAddtlAddressRecord
        Public Shared ReadOnly SIZE As Integer = 282

        Private _diNo As String
        Private _vendorNumber As String
        Private _vendorAddressNumber As String
        Private _vendorName As String
        Private _vendorAddress1 As String
        Private _vendorAddress2 As String
        Private _vendorAddress3 As String
        Private _vendorCity As String
        Private _vendorState As String
        Private _vendorZIP As String
        Private _comment As String
        Private _type As String
        Private _parmData As String
        Private _auditDate As Date
        Private _auditID As String
        Private _auditTime As String
        ''' <summary>
        ''' Nothing or an empty string gives Nothing, and so does anything shorter than 282, with no
        ''' padding. There is no Trim check, so an all-space 282-character string is still parsed.
        ''' The fields follow one another with no gaps: district 0–2, vendor 2–8, address number
        ''' 8–10, name and three address lines of 30 each to 130, city 18, state 2, ZIP 10, comment
        ''' 50, type 2, parm data 50, audit date 8 and audit ID 4, ending at 274.
        ''' </summary>
        Public Shared Function FromString(ByVal theString As String) As VendorAddtlAddressRecord
            If String.IsNullOrEmpty(theString) Then Return Nothing
            If theString.Length < VendorAddtlAddressRecord.SIZE Then Return Nothing
            Dim vaa As New VendorAddtlAddressRecord With {._diNo = theString.Substring(0, 2),
                  ._vendorNumber = theString.Substring(2, 6),
                  ._vendorAddressNumber = theString.Substring(8, 2),
                  ._vendorName = theString.Substring(10, 30),
                  ._vendorAddress1 = theString.Substring(40, 30),
                  ._vendorAddress2 = theString.Substring(70, 30),
                  ._vendorAddress3 = theString.Substring(100, 30),
                  ._vendorCity = theString.Substring(130, 18),
                  ._vendorState = theString.Substring(148, 2),
                  ._vendorZIP = theString.Substring(150, 10),
                  ._comment = theString.Substring(160, 50),
                  ._type = theString.Substring(210, 2),
                  ._parmData = theString.Substring(212, 50),
                  ._auditDate = getDateFromCCYYMMDDString(theString.Substring(262, 8)),
                  ._auditID = theString.Substring(270, 4)}
            ' The last 8 characters (274–282) hold the audit time as digits. If TryParse fails,
            ' tempInt stays 0, so a non-numeric time is formatted as 0 instead of raising.
            Dim tempInt As Integer
            Integer.TryParse(theString.Substring(274, 8), tempInt)
            vaa._auditTime = HPTimetoStrMulti(tempInt, "HH:mm:ss")
            Return vaa
        End Function
        Public ReadOnly Property AuditDate() As Date
            Get
                Return _auditDate
            End Get
        End Property
        Public ReadOnly Property AuditID() As String
            Get
                Return _auditID
            End Get
        End Property
        Public ReadOnly Property AuditTime() As String
            Get
                Return _auditTime
            End Get
        End Property
        Public ReadOnly Property Comment() As String
            Get
                Return _comment
            End Get
        End Property
        Public ReadOnly Property DiNo() As String
            Get
                Return _diNo
            End Get
        End Property

        Public ReadOnly Property ParmData() As String
            Get
                Return _parmData
            End Get
        End Property
        Public ReadOnly Property Type() As String
            Get
                Return _type
            End Get
        End Property
        Public ReadOnly Property VendorAddress1() As String
            Get
                Return _vendorAddress1
            End Get
        End Property
        Public ReadOnly Property VendorAddress2() As String
            Get
                Return _vendorAddress2
            End Get
        End Property
        Public ReadOnly Property VendorAddress3() As String
            Get
                Return _vendorAddress3
            End Get
        End Property
        Public ReadOnly Property VendorAddressNumber() As String
            Get
                Return _vendorAddressNumber
            End Get
        End Property
        Public ReadOnly Property VendorCity() As String
            Get
                Return _vendorCity
            End Get
        End Property
        Public ReadOnly Property VendorName() As String
            Get
                Return _vendorName
            End Get
        End Property
        Public ReadOnly Property VendorNumber() As String
            Get
                Return _vendorNumber
            End Get
        End Property
        Public ReadOnly Property VendorState() As String
            Get
                Return _vendorState
            End Get
        End Property
        Public ReadOnly Property VendorZIP() As String
            Get
                Return _vendorZIP
            End Get
        End Property

        ''' <summary>
        ''' Fields are filled only through FromString. An instance from New has all strings Nothing.
        ''' </summary>
        Public Sub New()
            ' empty ctor        
        End Sub
        ''' <summary>
        ''' Builds a mailing block. The trimmed name goes on its own line, then each non-blank
        ''' address line trimmed on its own line. The last line is city, state and ZIP with no
        ''' trailing newline. For example, city "SPRINGFIELD", state "IL" and ZIP "62701" give
        ''' "SPRINGFIELD, IL 62701".
        ''' </summary>
        Public Overrides Function ToString() As String
            Dim sb As New StringBuilder
            With sb
                .AppendLine(Trim(VendorName))
                If Not String.IsNullOrEmpty(Trim$(VendorAddress1)) Then .AppendLine(VendorAddress1.Trim)
                If Not String.IsNullOrEmpty(Trim$(VendorAddress2)) Then .AppendLine(VendorAddress2.Trim)
                If Not String.IsNullOrEmpty(Trim$(VendorAddress3)) Then .AppendLine(VendorAddress3.Trim)
                If Not String.IsNullOrEmpty(Trim$(VendorCity)) Then
                    .Append(VendorCity.Trim)
                    .Append(", ")
                End If
                If Not String.IsNullOrEmpty(Trim$(VendorState)) Then
                    .Append(VendorState.Trim)
                    .Append(" ")
                Else
                    ' With no state, the last two characters are removed to drop the ", " left
                    ' after the city, and a single space takes their place, so "SPRINGFIELD" and
                    ' "62701" give "SPRINGFIELD 62701". The Try absorbs the exception Remove
                    ' throws when the builder holds fewer than two characters.
                    Try
                        .Remove(.Length - 2, 2)
                        .Append(" ")
                    Catch ex As Exception
                        'probably no length to the stringbuilder string
                    End Try
                End If
                If Not String.IsNullOrEmpty(Trim$(VendorZIP)) Then
                    .Append(VendorZIP.Trim)
                End If
            End With
            Return sb.ToString
        End Function
    End Class
    Partial Public Class GetVendorAddtlAddressRecordParms
        ''' <summary>
        ''' Keeps the district, vendor number and vendor address number that identify one additional
        ''' address record.
        ''' </summary>
        Public Shared ReadOnly SIZE As Integer = 8
        Public Sub New(ByVal ipDist As String, ByVal ipVendorNumber As String, ByVal ipVendorAddressNumber As String)
            _district = ipDist
            _vendorNumber = ipVendorNumber
            _vendorAddressNumber = ipVendorAddressNumber
        End Sub

        Private _district As String
        Private _vendorNumber As String
        Private _vendorAddressNumber As String
    End Class
End Class
