' Turns caller values into the fixed-width text records that the host server calls expect, and
' holds what those calls report back. Most request classes store each value as given and format it
' only when read: a getter or ToString fits each field to its width and fill character, and
' AsString or ToString joins the fields in a fixed order, so that order is the record layout. The
' result classes are plain holders filled by setters or by Parse. BalanceAmt.GetBalance is the one
' method here that talks to the server: it sends three commands through EntryPoint's proxy, pumps
' messages until the shared _IsProcessing flag is False, then returns the array held in
' _BalanceAmt.
Option Strict Off
Option Explicit On

Imports System.Text
Imports System.Data.OleDb
Imports VelriLia.TELTANORClass_MySocketProxy
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures

Partial Public NotInheritable Class GlobalServerCalls

    Partial Public Class GetVendorAddtlAddressRecordParms

        ''' <summary>
        ''' Builds a 10-character key with no separators. District gets a width of 2 with '0' fill,
        ''' VendorNumber gets 6 with '0' fill, and VendorAddressNumber gets 2 with '0' fill. A blank
        ''' address number is sent as two spaces instead. Positions are 1–2, 3–8 and 9–10.
        ''' </summary>
        Public Overrides Function ToString() As String
            Dim sb = New StringBuilder(SIZE)
            With sb
                .Append(TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(District, 2, "0"c, False))
                .Append(TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(VendorNumber, 6, "0"c, False))
                ' VB's Trim turns Nothing into an empty string, so Nothing, an empty string and an
                ' all-blank address number all take the two-space branch. None of them is
                ' zero-filled.
                If Not String.IsNullOrEmpty(Trim(VendorAddressNumber)) Then
                    .Append(TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(VendorAddressNumber, 2, "0"c, False))
                Else
                    ' Two spaces keep the key at its full width, so the district and vendor number
                    ' stay at the same offsets whether or not an address number is given.
                    .Append(Space(2))
                End If

            End With

            Return sb.ToString()
        End Function

        'string District(2);
        'string VendorNumber(6);
        'string VendorAddressNumber(2);

        Public ReadOnly Property District() As String
            Get
                Return _district
            End Get
        End Property
        Public ReadOnly Property VendorAddressNumber() As String
            Get
                Return _vendorAddressNumber
            End Get
        End Property
        Public ReadOnly Property VendorNumber() As String
            Get
                Return _vendorNumber
            End Get
        End Property
    End Class

    '
    ' Class definitions to support Check Odometer Configured call
    '
    Public Class CheckOdometerRequestBuffer
        ''' <summary>
        ''' Holds the raw constructor arguments. No check or padding happens at construction;
        ''' ToString formats the values each time it is called.
        ''' </summary>
        Private _district As String
        Private _year As String
        Private _OMType As String

        Public Sub New(ByVal dist As String, ByVal year As String, ByVal omType As String)
            _district = dist
            _year = year
            _OMType = omType
        End Sub

        ''' <summary>
        ''' Produces a 6-character request: district and year each at width 2 with '0' fill, then
        ''' the OM type at width 2 with ' ' fill. The '0' fills pass False and the ' ' fill passes
        ''' True, the same pairing used for every zero and space fill in this file.
        ''' </summary>
        Public Overrides Function ToString() As String
            Dim sb As New StringBuilder()
            sb.Append(TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_district, 2, "0"c, False))
            sb.Append(TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_year, 2, "0"c, False))
            sb.Append(TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_OMType, 2, " "c, True))
            Return sb.ToString()
        End Function
    End Class

    Public Class CheckOdometerResult
        ''' <summary>
        ''' Defaults to False, so a result that is never filled in reads as not configured.
        ''' </summary>
        Private _isOdometerConfigured As Boolean = False
        ''' <summary>
        ''' Stays Nothing until a caller sets it, so code that shows it must allow for Nothing.
        ''' </summary>
        Private _errDescription As String = Nothing

        Public Property ErrDescription() As String
            Get
                Return _errDescription
            End Get
            Set(ByVal value As String)
                _errDescription = value
            End Set
        End Property

        Public Property IsOdometerConfigured() As Boolean
            Get
                Return _isOdometerConfigured
            End Get
            Set(ByVal value As Boolean)
                _isOdometerConfigured = value
            End Set
        End Property
    End Class

    Public Class CheckAutonumberAllowedRequestBuffer
        Private _district As String
        Private _programName As String

        Public Sub New(ByVal dist As String, ByVal progName As String)
            _district = dist
            _programName = progName
        End Sub

        ''' <summary>
        ''' Only the district is fitted, to width 2 with '0' fill. The program name is appended
        ''' exactly as given, so the request length grows with the name. StringBuilder.Append of a
        ''' Nothing string appends nothing, which leaves just the district.
        ''' </summary>
        Public Overrides Function ToString() As String
            Dim sb As New StringBuilder()
            sb.Append(TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_district, 2, "0"c, False))
            sb.Append(_programName)
            Return sb.ToString()
        End Function
    End Class

    Public Class CheckAutonumberAllowedResult
        ''' <summary>
        ''' Stays False until a caller sets it, so an unfilled result reports autonumbering as not
        ''' allowed.
        ''' </summary>
        Private _isAutonumberAllowed As Boolean = False
        Public Property IsAutonumberAllowed() As Boolean
            Get
                Return _isAutonumberAllowed
            End Get
            Set(ByVal value As Boolean)
                _isAutonumberAllowed = value
            End Set
        End Property
    End Class

    '
    ' Class definitions to support BusCheckClass()
    '

    Public Class BudgetCheckRequestBuffer
        ''' <summary>
        ''' The trailing comments give each field's width. The constructor fits every value to it
        ''' once, so ToString only has to concatenate.
        ''' </summary>
        Private _year As String = Nothing                           'string (4)
        Private _dist As String = Nothing                           'string (3)
        Private _unformattedAcctNumber As String = Nothing          'string (50)
        Private _paymentAmount As String = Nothing                  'string (16) number w/ 2 decimal places
        Private _budgetTypeFlag As String = Nothing                 'string (1)
        Private _programName As String = Nothing                    'string (8)

        ''' <summary>
        ''' Sum of the field widths, 3 + 4 + 50 + 16 + 1 + 8 = 82 characters. It serves as the
        ''' builder's starting capacity in ToString.
        ''' </summary>
        Public Shared ReadOnly SIZE As Integer = 3 + 4 + 50 + 16 + 1 + 8

        ''' <summary>
        ''' Private, so code outside the class can only build a buffer through the six-argument
        ''' constructor, which formats every field.
        ''' </summary>
        Private Sub New()

        End Sub

        ''' <summary>
        ''' All formatting happens here rather than in ToString. A buffer is therefore fixed once
        ''' built, and a change to an input needs a new instance.
        ''' </summary>
        Public Sub New(ByVal ip2digitYear As String, _
                       ByVal ip2charDist As String, _
                       ByVal ipUnformattedAcctNumber As String, _
                       ByVal ipPaymentAmount As String, _
                       ByVal ipBudgetTypeFlag As String, _
                       ByVal ipProgramName As String)
            Dim iDist As Integer = 0
            Dim sDist3Char As String = Nothing

            ' IsNumeric is False for Nothing, for empty strings and for text. Any of those years
            ' falls back to TELTANORClass.UserYear before getFullYear widens it.
            If Not IsNumeric(ip2digitYear) Then
                ip2digitYear = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear
            End If
            ' The field comment gives this value 4 characters, and ToString sends it right after
            ' the 3-character district.
            _year = getFullYear(ip2digitYear)

            ' TryParse leaves iDist at 0 when the district is not an integer. "AB" or Nothing
            ' therefore becomes "000", while "7" becomes 7 and then "007". Unlike the year, a bad
            ' district gets no fallback value.
            Integer.TryParse(ip2charDist, iDist)
            ' Format with "000" pads to at least three digits and never cuts. The district must
            ' stay within 0–999 to fill exactly the 3 characters that the later offsets assume.
            sDist3Char = Format(iDist, "000")
            _dist = sDist3Char

            ' The account number goes in unformatted, at width 50 with space fill.
            _unformattedAcctNumber = TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(ipUnformattedAcctNumber, 50, " "c, True)
            ' GetFormattedNumericValue first shapes the amount with 2 decimal places and width 16.
            ' The result is then fitted to 16 with '0' fill.
            _paymentAmount = TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(GetFormattedNumericValue(ipPaymentAmount, 2, 16), 16, "0"c, False)
            ' The budget type flag is 1 character and the program name 8, both with space fill.
            _budgetTypeFlag = TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(ipBudgetTypeFlag, 1, " "c, True)
            _programName = TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(ipProgramName, 8, " "c, True)
        End Sub

        ''' <summary>
        ''' Wire order is district, year, account, amount, flag, program, which differs from the
        ''' order the fields are declared in. The offsets are 0–2, 3–6, 7–56, 57–72, 73 and 74–81.
        ''' </summary>
        Public Overrides Function ToString() As String
            Dim sb As New StringBuilder(SIZE)
            sb.Append(_dist)
            sb.Append(_year)
            sb.Append(_unformattedAcctNumber)
            sb.Append(_paymentAmount)
            sb.Append(_budgetTypeFlag)
            sb.Append(_programName)
            Return sb.ToString()
        End Function
    End Class

    Public Class BudgetCheckResultInfo
        ''' <summary>
        ''' The trailing comments give the widths of a reply layout, but Parse never reads these
        ''' fields. Only the flags and StatusMessage change there; the rest keep their ResetMe
        ''' values.
        ''' </summary>
        Private _acctClass As String = Nothing                          '(4)                 
        Private _amount As Double = 0                                   '(16)number w/ 2 decimal places
        Private _budgetType As String = Nothing                         '(1)
        Private _statusCode As String = Nothing                         '(2)
        Private _overdrawnAmount As Double = 0                          '(16)number w/ 2 decimal places
        Private _balanceAmount As Double = 0                            '(16)number w/ 2 decimal places
        Private _projectName As String = Nothing                        '(8)
        ''' <summary>
        ''' _RFU starts as 50 spaces rather than Nothing, and ResetMe restores that same value.
        ''' </summary>
        Private _RFU As String = Space(50)                              '(50)filler
        Private _isWarning As Boolean
        Private _isHardError As Boolean
        Private _statusMessage As String = Nothing                      '255 chars (for obj processing error message)
        Public Shared ReadOnly SIZE As Integer = 159

        ''' <summary>
        ''' Puts every field back to its declared default, so a reused instance carries nothing over
        ''' from an earlier Parse.
        ''' </summary>
        Private Sub ResetMe()
            _acctClass = Nothing
            _amount = 0
            _budgetType = Nothing
            _statusCode = Nothing
            _overdrawnAmount = 0
            _balanceAmount = 0
            _projectName = Nothing
            _RFU = Space(50)

            _isWarning = False
            _isHardError = False
            _statusMessage = Nothing
        End Sub

        ''' <summary>
        ''' Starts from a clean state, so nothing survives from a previous reply. A blank or Nothing
        ''' str leaves StatusMessage Nothing and both flags False, whatever the status. When text is
        ''' present, only the two matched codes trim the stored message. Any other status keeps str
        ''' exactly as received, leading and trailing spaces included.
        ''' </summary>
        Public Sub Parse(ByVal str As String, ByVal status As String)
            ResetMe()

            ' Trim maps Nothing to an empty string, so this guard also covers a Nothing reply
            ' without throwing.
            If Not String.IsNullOrEmpty(Trim(str)) Then
                ' This is an equality test. "04" gives a hard error and "05" gives a warning. Any
                ' other status, including the empty string and Nothing, is unmatched.
                If status <> "04" AndAlso status <> "05" Then
                    _isHardError = False
                    _isWarning = False
                    _statusMessage = str
                Else
                    If status = "04" Then
                        _isHardError = True
                        _isWarning = False
                    Else
                        _isHardError = False
                        _isWarning = True
                    End If
                    ' Example: str "  Over budget  " with status "05" stores "Over budget" and
                    ' sets IsWarning. The same text with status "01" keeps its spaces.
                    _statusMessage = Trim(str)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Returns StatusMessage. That is Nothing after a blank reply, so callers that display or
        ''' concatenate the result must allow for Nothing.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return StatusMessage
        End Function

        Public ReadOnly Property AcctClass() As String
            Get
                Return _acctClass
            End Get
        End Property

        Public ReadOnly Property Amount() As Double
            Get
                Return _amount
            End Get
        End Property

        Public ReadOnly Property BalanceAmount() As Double
            Get
                Return _balanceAmount
            End Get
        End Property

        Public ReadOnly Property BudgetType() As String
            Get
                Return _budgetType
            End Get
        End Property

        Public ReadOnly Property IsHardError() As Boolean
            Get
                Return _isHardError
            End Get
        End Property

        Public ReadOnly Property IsWarning() As Boolean
            Get
                Return _isWarning
            End Get
        End Property

        Public ReadOnly Property OverdrawnAmount() As Double
            Get
                Return _overdrawnAmount
            End Get
        End Property

        Public ReadOnly Property ProjectName() As String
            Get
                Return _projectName
            End Get
        End Property

        Public ReadOnly Property StatusCode() As String
            Get
                Return _statusCode
            End Get
        End Property

        Public ReadOnly Property StatusMessage() As String
            Get
                Return _statusMessage
            End Get
        End Property
    End Class

    Public Class BalanceAmt
        Private _balance As Double
        Private _balanceRt() As String
        ''' <summary>
        ''' Stores and returns the array reference itself, not a copy. Arrays are reference types,
        ''' so changes made through either reference show up in both.
        ''' </summary>
        Public Property BalanceRt() As String()
            Get
                Return _balanceRt
            End Get
            Set(ByVal value As String())
                _balanceRt = value
            End Set
        End Property

        Public Property Balance() As Double
            Get
                Return _balance
            End Get
            Set(ByVal value As Double)
                _balance = value
            End Set
        End Property


        
        ''' <summary>
        ''' Requests balances for one or more accounts in one exchange of three commands. Command
        ''' "01" carries the type, "02" carries one 77-character detail record per account, and "03"
        ''' has an empty body. The method then blocks until _IsProcessing is False and returns
        ''' _BalanceAmt.BalanceRt. _detailRcdNum, _IsProcessing and _BalanceAmt are shared by every
        ''' caller rather than held per call.
        ''' </summary>
        Public Shared Function GetBalance(ByVal type As String, ByVal diNo As String, ByVal year As String, ByVal acct As String()) As String()
            Dim requestRcd As ServerCommandInfo
            Dim cDetailBuf As String
            ' PadLeft only widens, so "7" becomes "007" while a district of 3 or more characters
            ' is sent unchanged.
            diNo = diNo.PadLeft(3, "0"c)
            year = getFullYear(year)
            cDetailBuf = ""
            ' UBound is the last index, so the record count equals the array length. An empty
            ' array gives -1, a count of 0, no loop passes and an empty detail buffer. A Nothing
            ' array makes UBound throw.
            _detailRcdNum = UBound(acct) + 1
            For i = 0 To UBound(acct)
                cDetailBuf += diNo + year + acct(i)
                ' Pads the buffer to the next multiple of 77, so record i starts at 77*i. With two
                ' accounts the buffer is 154 characters and NumberOfRecords becomes "2". PadRight
                ' never truncates, so each diNo+year+acct(i) must fit in 77 characters or the
                ' later records fall off their boundaries.
                cDetailBuf = cDetailBuf.PadRight(77 * (i + 1), " "c)
            Next
            
            ' Switches the callback to record caching and clears earlier records before any
            ' command goes out, so leftovers from a previous call are not mixed with this reply.
            EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
            EntryPoint._SCB.ResetRecords()
            ' Raised before the first send. The wait loop below runs for as long as this stays
            ' True.
            _IsProcessing = True
            With EntryPoint._MySocketProxy
                ' All three commands use this same task info and the function codes "10" and "08".
                ' Only the third code, the Y/N flag and the body differ.
                Dim taskInfo = New ServerTaskInfo("GLD", "AP", "GENERAL")
                .SendCommand(taskInfo, New ServerCommandInfo(taskInfo, "10", "08", "01", "Y", type))
                requestRcd = New ServerCommandInfo(taskInfo, "10", "08", "02", "N", cDetailBuf)
                ' Both values are strings. They must match the 77-character slot size and the
                ' account count used to build cDetailBuf.
                requestRcd.RecordSize = "77"
                requestRcd.NumberOfRecords = _detailRcdNum.ToString
                .SendCommand(taskInfo, requestRcd)

                ' Removing before adding leaves exactly one subscription of each handler, even
                ' after earlier calls, because RemoveHandler on a handler that is not attached
                ' does nothing. The handlers are wired before the "03" command is sent.
                RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetBalance
                RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
                AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetBalance
                AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

                ' The body is empty. This command goes last, after the header and the detail
                ' records.
                .SendCommand(taskInfo, New ServerCommandInfo(taskInfo, "10", "08", "03", "N", ""))
                ' Waits on the calling thread. DoEvents lets queued window messages and events run
                ' meanwhile, so a handler on this thread can clear _IsProcessing. The loop has no
                ' time limit of its own; only that flag ends it.
                While _IsProcessing
                    System.Windows.Forms.Application.DoEvents()
                End While
            End With
            ' Returns whatever array the shared _BalanceAmt holds when the wait ends, not a new
            ' one.
            Return _BalanceAmt.BalanceRt
        End Function
    End Class

    Public Class RecordCall
        'ITEM OF INTEREST       TYPE            NO. OF CHAR     DEFAULT VAL     NOTES
        'MFID                   X                                               4 CHAR
        'District               9                   ?                           CHARS IN XML
        'FY                     9                                               ZEROS ??
        'MFKey                  X                                               CHARS FROM LOOKUP
        '                       X                   ?                           LOOKUP DONE FROM XML
        '                       X                   692                         FILLED WITH ZEROS EXCEPT FOR…..
        '                       X           4                       0000        ??????
        '                       X           ?                       ?           KEY # FROM LOOKUP
        '                       X           7                       ??????      ??????
        '                       X           9                       ?           ?????

        Private _MFID As String

        'District
        Private _District As String
        'FY
        Private _FY As String
        'MFKey
        Private _MFKey As String
        'This is the answer to question 8 on the Entity Config form
        Private _RC_AdditionalData As String


        ''' <summary>
        ''' Widths used by the getters: MFID 4 with space fill, District and FY 2 each with '0'
        ''' fill, and MFKey 30 with space fill.
        ''' </summary>
        Private Const C_MFID_LEN As Integer = 4
        Private Const C_DISTRICT_LEN As Integer = 2
        Private Const C_FY_LEN As Integer = 2

        'TELTANOR/128 has the size for the Key field = 19
        'TELTANOR = Pad = " "
        Private Const C_MFKEY_LEN As Integer = 30

        ''' <summary>
        ''' Each setter stores the value as given, and every getter fits it again on each read. A
        ''' property can therefore return a different string from the one that was set.
        ''' </summary>
        Public Property MFID() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_MFID, C_MFID_LEN, " "c, True)
            End Get
            Set(ByVal value As String)
                _MFID = value
            End Set
        End Property

        Public Property District() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_District, C_DISTRICT_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _District = Value
            End Set
        End Property

        Public Property FY() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_FY, C_FY_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _FY = Value
            End Set
        End Property

        'Format: X 30
        Public Property MFKey() As String
            Get
                ' The key gets a width of 30 with space fill and the True flag, like MFID.
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_MFKey, C_MFKEY_LEN, " "c, True)
            End Get
            Set(ByVal Value As String)
                _MFKey = Value
            End Set
        End Property

        ''' <summary>
        ''' Returned exactly as set, with no padding. Its length decides how much of the request
        ''' follows MFKey.
        ''' </summary>
        Public Property RC_AdditionalData() As String
            Get
                Return _RC_AdditionalData
            End Get
            Set(ByVal value As String)
                _RC_AdditionalData = value
            End Set
        End Property

        ''' <summary>
        ''' Joins the fields in order: MFID (4), District (2), FY (2), MFKey (30), then
        ''' RC_AdditionalData unchanged. The formatted part is 38 characters. The 738 passed to
        ''' StringBuilder is only a starting capacity, and the builder grows if the data runs
        ''' longer.
        ''' </summary>
        Public Function AsString() As String

            Dim sb As New System.Text.StringBuilder(738)

            sb.Append(MFID)
            sb.Append(District)
            sb.Append(FY)
            sb.Append(MFKey)
            sb.Append(RC_AdditionalData)

            'FillerArea
            Return sb.ToString()

            'Request call is 738 long.

        End Function

    End Class
    ''' <summary>
    ''' Seven fields giving 4 + 6 × 2 = 16 characters. The properties are Friend, so only code in
    ''' the same assembly can set them, while AsString is public.
    ''' </summary>
    Public Class PCScheduleRecordCall
        'ITEM OF INTEREST       TYPE            NO. OF CHAR     DEFAULT VAL     NOTES
        'MFID                   X                                               4 CHAR
        'District               9                                               CHARS IN XML
        'FY                     9                                               ZEROS ??
        'SSDI                   9                                               CHARS FROM CONFIG
        'SSF                    9                                               CHARS FOR CONFIG
        'SSNo                   9                                               CHARS FROM CONFIG
        'MODEL                  9                                  "".PadLeft   ONLY DONE FOR D MODELS

        Private _MFID As String

        'District
        Private _District As String
        'FY
        Private _FY As String
        'SSDI
        Private _SSDI As String
        'SSF
        Private _SSFY As String
        'SSNo
        Private _SSNo As String

        'Model - MODEL
        Private _MODEL As String


        ''' <summary>
        ''' Every field except MFID is 2 characters wide.
        ''' </summary>
        Private Const C_MFID_LEN As Integer = 4
        Private Const C_DISTRICT_LEN As Integer = 2
        Private Const C_FY_LEN As Integer = 2
        Private Const C_SSDI_LEN As Integer = 2
        Private Const C_SSFY_LEN As Integer = 2
        Private Const C_SSNO_LEN As Integer = 2
        Private Const C_MODEL_LEN As Integer = 2


        Friend Property MFID() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_MFID, C_MFID_LEN, " "c, True)
            End Get
            Set(ByVal Value As String)
                _MFID = Value
            End Set
        End Property

        Friend Property District() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_District, C_DISTRICT_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _District = Value
            End Set
        End Property

        Friend Property FY() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_FY, C_FY_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _FY = Value
            End Set
        End Property

        ''' <summary>
        ''' Unlike District and FY, the three schedule fields and Model use space fill with the True
        ''' flag, not '0' fill.
        ''' </summary>
        Friend Property SSDistrict() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_SSDI, C_SSDI_LEN, " "c, True)
            End Get
            Set(ByVal Value As String)
                _SSDI = Value
            End Set
        End Property

        Friend Property SSFY() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_SSFY, C_SSFY_LEN, " "c, True)
            End Get
            Set(ByVal value As String)
                _SSFY = value
            End Set
        End Property

        Friend Property SSNo() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_SSNo, C_SSNO_LEN, " "c, True)
            End Get
            Set(ByVal value As String)
                _SSNo = value
            End Set
        End Property

        Friend Property Model() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_MODEL, C_MODEL_LEN, " "c, True)
            End Get
            Set(ByVal value As String)
                _MODEL = value
            End Set
        End Property

        ''' <summary>
        ''' Order is MFID, District, FY, SSDistrict, SSFY, SSNo, Model. The 16 passed to
        ''' StringBuilder is its starting capacity, equal to the total of the widths.
        ''' </summary>
        Public Function AsString() As String

            Dim sb As New System.Text.StringBuilder(16)
            sb.Append(MFID)
            sb.Append(District)
            sb.Append(FY)
            sb.Append(SSDistrict)
            sb.Append(SSFY)
            sb.Append(SSNo)
            sb.Append(Model)

            'FillerArea
            Return sb.ToString()

            'Request call is 16 long.

        End Function

    End Class
    ''' <summary>
    ''' Same fields, widths, fill rules and order as PCScheduleRecordCall, so both produce
    ''' 16-character requests. If the two layouts must stay alike, a change to one needs the same
    ''' change in the other.
    ''' </summary>
    Public Class DScheduleRecordCall
        'ITEM OF INTEREST       TYPE            NO. OF CHAR     DEFAULT VAL     NOTES
        'MFID                   X                                               4 CHAR
        'District               9                                               CHARS IN XML
        'FY                     9                                               ZEROS ??
        'SSDI                   9                                               CHARS FROM CONFIG
        'SSF                    9                                               CHARS FOR CONFIG
        'SSNo                   9                                               CHARS FROM CONFIG
        'MODEL                  9                                               "".PadLeft   ONLY DONE FOR D MODELS


        Private _MFID As String

        'District
        Private _District As String
        'FY
        Private _FY As String
        'SSDI
        Private _SSDI As String
        'SSF
        Private _SSFY As String
        'SSNo
        Private _SSNo As String

        'Model - MODEL
        Private _MODEL As String


        Private Const C_MFID_LEN As Integer = 4
        Private Const C_DISTRICT_LEN As Integer = 2
        Private Const C_FY_LEN As Integer = 2
        Private Const C_SSDI_LEN As Integer = 2
        Private Const C_SSFY_LEN As Integer = 2
        Private Const C_SSNO_LEN As Integer = 2
        Private Const C_MODEL_LEN As Integer = 2


        Friend Property MFID() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_MFID, C_MFID_LEN, " "c, True)
            End Get
            Set(ByVal Value As String)
                _MFID = Value
            End Set
        End Property

        Friend Property District() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_District, C_DISTRICT_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _District = Value
            End Set
        End Property

        Friend Property FY() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_FY, C_FY_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _FY = Value
            End Set
        End Property

        Friend Property SSDistrict() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_SSDI, C_SSDI_LEN, " "c, True)
            End Get
            Set(ByVal Value As String)
                _SSDI = Value
            End Set
        End Property

        Friend Property SSFY() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_SSFY, C_SSFY_LEN, " "c, True)
            End Get
            Set(ByVal Value As String)
                _SSFY = Value
            End Set
        End Property

        Friend Property SSNo() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_SSNo, C_SSNO_LEN, " "c, True)
            End Get
            Set(ByVal Value As String)
                _SSNo = Value
            End Set
        End Property

        Friend Property Model() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_MODEL, C_MODEL_LEN, " "c, True)
            End Get
            Set(ByVal Value As String)
                _MODEL = Value
            End Set
        End Property

        ''' <summary>
        ''' The concatenation is identical to PCScheduleRecordCall.AsString, field for field.
        ''' </summary>
        Public Function AsString() As String

            Dim sb As New System.Text.StringBuilder(16)

            sb.Append(MFID)
            sb.Append(District)
            sb.Append(FY)
            sb.Append(SSDistrict)
            sb.Append(SSFY)
            sb.Append(SSNo)
            sb.Append(Model)

            'FillerArea
            Return sb.ToString()

            'Request call is 16 long.

        End Function

    End Class
    ''' <summary>
    ''' Builds a 12-character request: Di, FY, SchedNo and Model each at width 2 with '0' fill, then
    ''' Range at width 4.
    ''' </summary>
    Public Class PCRangeCall
        'ITEM OF INTEREST       TYPE            NO. OF CHAR   DEFAULT VAL     NOTES
        'Di                     X                                           2 CHAR
        'FY                     X                   ?                       CHARS IN XML
        'SchedNo                X                   ?                       CHARS FROM CONFIG
        'Model                  X                                           "" .PadLeft
        'Range                  X                                           "" .PadLeft

        Private _Di As String
        Private _FY As String
        Private _SchedNo As String
        Private _Model As String
        Private _Range As String

        Private Const C_DI_LEN As Integer = 2
        Private Const C_FY_LEN As Integer = 2
        Private Const C_SCHEDNO_LEN As Integer = 2
        Private Const C_MODEL_LEN As Integer = 2
        Private Const C_RANGE_LEN As Integer = 4

        'Format: X 2
        Public Property Di() As String
            Get
                ' Like the other getters, this fits the stored value on every read. The setter
                ' stores whatever it is given.
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_Di, C_DI_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _Di = Value
            End Set
        End Property

        Public Property FY() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_FY, C_FY_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _FY = Value
            End Set
        End Property

        Public Property SchedNo() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_SchedNo, C_SCHEDNO_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _SchedNo = Value
            End Set
        End Property

        Public Property Model() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_Model, C_MODEL_LEN, "0"c, False)
            End Get
            Set(ByVal value As String)
                _Model = value
            End Set
        End Property

        Public Property Range() As String
            Get
                Dim s As String

                'If it is numeric, then pad with "0"c
                If IsNumeric(_Range) Then
                    ' The fill depends on the content. IsNumeric accepts values such as "12" or
                    ' "-3", and these get '0' fill. Text, empty strings and Nothing all fail
                    ' IsNumeric and get space fill with the True flag.
                    s = TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_Range, C_RANGE_LEN, "0"c, False)
                Else
                    s = TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_Range, C_RANGE_LEN, " "c, True)
                End If

                Return s
            End Get

            Set(ByVal value As String)
                _Range = value
            End Set
        End Property

        ''' <summary>
        ''' Order is Di, FY, SchedNo, Model, Range: 2 + 2 + 2 + 2 + 4 = 12 characters.
        ''' </summary>
        Public Function AsString() As String

            Dim sb As New System.Text.StringBuilder()

            sb.Append(Di)
            sb.Append(FY)
            sb.Append(SchedNo)
            sb.Append(Model)
            sb.Append(Range)

            'FillerArea
            Return sb.ToString()

            'Request call is 12 long.

        End Function

    End Class

    ''' <summary>
    ''' Seven fields of 2, 2, 2, 2, 2, 4 and 2 characters, 16 in all. Iteration, Range and CellStep
    ''' each choose their fill by a different rule, so check the getter before changing one.
    ''' </summary>
    Public Class PCCellCall
        'ITEM OF INTEREST       TYPE            NO. OF CHAR     DEFAULT VAL     NOTES
        'Di                     X                                               2 CHAR
        'FY                     X                   ?                           CHARS IN XML
        'SchedNo                X                   ?                           CHARS FROM CONFIG
        'Model                  X                                               "" .PadLeft
        'Iteration              X                                   "  ".PadLeft "  "
        'Range                  X                                   "    "       "    "
        'CellStep               X                                   "  ".PadLeft "  "

        Private _Di As String
        Private _FY As String
        Private _SchedNo As String
        Private _Model As String
        Private _Iteration As String
        Private _Range As String
        Private _CellStep As String
        ''' <summary>
        ''' Set by the caller and never derived from the Range text. It decides only how Range is
        ''' filled.
        ''' </summary>
        Private _Numeric As Boolean

        Private Const C_DI_LEN As Integer = 2
        Private Const C_FY_LEN As Integer = 2
        Private Const C_SCHEDNO_LEN As Integer = 2
        Private Const C_MODEL_LEN As Integer = 2
        Private Const C_ITERATION_LEN As Integer = 2
        Private Const C_RANGE_LEN As Integer = 4
        Private Const C_CELLSTEP_LEN As Integer = 2

        Public Property Numeric() As Boolean
            Get
                Return _Numeric
            End Get
            Set(ByVal Value As Boolean)
                _Numeric = Value
            End Set
        End Property

        'Format: X 2
        Public Property Di() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_Di, C_DI_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _Di = Value
            End Set
        End Property

        Public Property FY() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_FY, C_FY_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _FY = Value
            End Set
        End Property

        Public Property SchedNo() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_SchedNo, C_SCHEDNO_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _SchedNo = Value
            End Set
        End Property

        Public Property Model() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_Model, C_MODEL_LEN, "0"c, False)
            End Get
            Set(ByVal value As String)
                _Model = value
            End Set
        End Property

        Public Property Iteration() As String
            Get
                Dim s As String

                'If it is numeric, then pad with "0"c
                If IsNumeric(_Iteration) Then
                    ' A numeric iteration gets width 2 with '0' fill.
                    s = TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_Iteration, C_ITERATION_LEN, "0"c, False)
                Else
                    ' Any non-numeric value, including Nothing, empty and text such as "AB", is
                    ' replaced by two spaces. Its content never reaches the request.
                    s = Space(C_ITERATION_LEN)
                End If

                Return s
            End Get

            Set(ByVal value As String)
                _Iteration = value
            End Set
        End Property

        Public Property Range() As String
            Get
                Dim s As String

                'If it is numeric, then pad with "0"c
                If Numeric Then
                    ' Tests the Numeric flag, not the content. With Numeric True a text range such
                    ' as "AB" still gets '0' fill, and with it False a range of "12" gets space
                    ' fill.
                    s = TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_Range, C_RANGE_LEN, "0"c, False)
                Else
                    s = TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_Range, C_RANGE_LEN, " "c, True)
                End If


                Return s
            End Get

            Set(ByVal value As String)
                _Range = value
            End Set

        End Property

        Public Property CellStep() As String
            Get
                Dim s As String

                'If it is numeric, then pad with "0"c
                If IsNumeric(_CellStep) Then
                    ' Tests the content, like PCRangeCall.Range. A numeric value gets '0' fill.
                    ' Anything else gets space fill but keeps its text, unlike Iteration, which
                    ' blanks it.
                    s = TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_CellStep, C_CELLSTEP_LEN, "0"c, False)
                Else
                    s = TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_CellStep, C_CELLSTEP_LEN, " "c, True)
                End If

                Return s
            End Get

            Set(ByVal value As String)
                _CellStep = value
            End Set

        End Property

        ''' <summary>
        ''' Order is Di, FY, SchedNo, Model, Iteration, Range, CellStep, adding up to the 16
        ''' characters noted below.
        ''' </summary>
        Public Function AsString() As String

            Dim sb As New System.Text.StringBuilder()
            sb.Append(Di)
            sb.Append(FY)
            sb.Append(SchedNo)
            sb.Append(Model)
            sb.Append(Iteration)
            sb.Append(Range)
            sb.Append(CellStep)
            'FillerArea
            Return sb.ToString()

            'Request call is 16 long.

        End Function

    End Class
    ''' <summary>
    ''' Same 12-character field order as PCRangeCall, but the Range fill follows the Numeric flag
    ''' and a blank numeric range is sent as spaces.
    ''' </summary>
    Public Class SchedMatrixCall

        'ITEM OF INTEREST       TYPE            NO. OF CHAR     DEFAULT VAL     NOTES
        'Di                     X                                               2 CHAR
        'FY                     X                   ?                           CHARS IN XML
        'SchedNo                X                   ?                           CHARS FROM CONFIG
        'Model                  X                                               "" .PadLeft
        'Range                  X                                           "    "

        Private _Di As String
        Private _FY As String
        Private _SchedNo As String
        Private _Model As String
        Private _Range As String

        Private Const C_DI_LEN As Integer = 2
        Private Const C_FY_LEN As Integer = 2
        Private Const C_SCHEDNO_LEN As Integer = 2
        Private Const C_MODEL_LEN As Integer = 2
        Private Const C_RANGE_LEN As Integer = 4

        Private _Numeric As Boolean
        Public Property Numeric() As Boolean
            Get
                Return _Numeric
            End Get
            Set(ByVal Value As Boolean)
                _Numeric = Value
            End Set
        End Property

        'Format: X 2
        Public Property Di() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_Di, C_DI_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _Di = Value
            End Set
        End Property

        Public Property FY() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_FY, C_FY_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _FY = Value
            End Set
        End Property

        Public Property SchedNo() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_SchedNo, C_SCHEDNO_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _SchedNo = Value
            End Set
        End Property

        Public Property Model() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_Model, C_MODEL_LEN, "0"c, False)
            End Get
            Set(ByVal value As String)
                _Model = value
            End Set
        End Property

        Public Property Range() As String
            Get
                Dim s As String

                'If it is numeric, then pad with "0"c
                If Numeric Then
                    ' With Numeric True, a range that BlankStringValue reports blank becomes four
                    ' spaces rather than going through '0' fill, so an empty entry is not sent as
                    ' zeros.
                    If TELTANORSystem.TELTANORNetBase.CoreRoutines.BlankStringValue(_Range) Then
                        s = Space(C_RANGE_LEN)
                    Else
                        s = TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_Range, C_RANGE_LEN, "0"c, False)
                    End If
                Else
                    ' With Numeric False the range always gets space fill, whatever its content.
                    s = TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_Range, C_RANGE_LEN, " "c, True)
                End If


                Return s
            End Get

            Set(ByVal value As String)
                _Range = value
            End Set

        End Property

        ''' <summary>
        ''' Order is Di, FY, SchedNo, Model, Range: 2 + 2 + 2 + 2 + 4 = 12 characters.
        ''' </summary>
        Public Function AsString() As String

            Dim sb As New System.Text.StringBuilder()
            sb.Append(Di)
            sb.Append(FY)
            sb.Append(SchedNo)
            sb.Append(Model)
            sb.Append(Range)
            'FillerArea
            Return sb.ToString()

            'Request call is 12 long.

        End Function

    End Class

    Partial Public Class CalcCall
        'ITEM OF INTEREST       TYPE            NO. OF CHAR     DEFAULT VAL     NOTES   NO. OF STARTING CHARS IN XML
        'MFID                  X                4               ' '             4

        'Di                   9              2
        'FY                   9              2
        'SSDi                 9              2
        'SSFY                 9              2
        'SSNo                 9              2 
        'Model                9              2
        'Filler               9             22               ZER0S
        'StepsType            X              1                 " "   Placeholder for Definite - Use Enum!!!
        'RangeEntered         X              1                 " "   Enum
        'StepsIncreaseType    X              1                 " "   (PERC or DOLLA)
        'StepDelta            9              7                 0'S   
        'RangeAmount         9             13                 0's
        'RangeIncrease        9              9                 0'S
        'BaseStepValue        9             11                 0's
        'RoundingStepValue    9             11                 0's                 60 casted.  Representation of STEP SET
        '  (60 times)                                                             (numeric)
        'RoundingRule         X              1                 " "   Must be enumerated
        'RfuFlags             X              4                " "
        'BeginningStepNo      X              2               " " or 0S          ??
        'EndingStepNo         X              2               " " or 0S          ??
        'PercentDeltaValues   X             12               " " Must be two decimal numbers
        '  (60 times)                                         Left for compatibility
        'PercentDollarValues  X             12               " " Must be two decimal numbers
        '  (60 times)                                         Left for compatibility

        Private _MFID As String
        'DI
        Private _Di As String
        'FY
        Private _FY As String
        'SSDi
        Private _SSDi As String
        'SSF
        Private _SSFY As String
        'SSNo
        Private _SSNo As String

        'Model - MODEL
        Private _Model As String

        ''' <summary>
        ''' A 22-character area, filled with spaces by the Filler getter.
        ''' </summary>
        Private _Filler As String

        'Steps Type: X 1
        Private _StepsType As String

        'Range Entered: X 1
        Private _RangeEntered As String

        'Set by setting RangeIncreaseChecked
        'Steps Increase Type: X 1
        Private _StepsIncreaseType As String

        'Step Delta: X 7 (f/e/f)
        Private _StepDelta As String

        'Range Amount: X 13 (f/e/f)
        Private _RangeAmount As String

        'Range Increase: 9
        Private _RangeIncrease As String

        'Base Step Value: 9
        Private _BaseStepValue As String

        ''' <summary>
        ''' The bound 59 gives indexes 0 through 59, sixty values. That matches the sixty repeated
        ''' slots in the layout comment. RoundingStepValueFormatted reads one index at a time.
        ''' </summary>
        Private _RoundingStepValues(59) As Double

        'Rounding Rule: 1 (big list--use an enum)
        Private _RoundingRule As String

        'No flags now; FFE backing store, perhaps use them to make amount format flags
        'Amount Flags: 4
        Private _RfuFlags As String

        'Beginning step number: 9
        'This is obsolete; only support after change from - may need to keep it though, since there might be stuff in the database.
        Private _BeginningStepNo As String

        'Ending step number: 9
        'This is obsolete; only support after change from - may need to keep it though, since there might be stuff in the database.
        Private _EndingStepNo As String

        'Percent Delta Values: 12
        Private _PercentDeltaValues(59) As Double

        'Percent Dollar Values: 12
        Private _PercentDollarValues(59) As Double

        'Struct CalcCall
        'string MFID(4);
        'string Di(2);
        'string FY(2);
        'string SSDi(2);
        'string SSFY(2);
        'string SSNo(2);
        'string Model(2);
        'string Filler(22);                                            Is now two bytes unused and 20 bytes that is: DiSubname, SchedSubName, FutureUse
        'char StepsType;
        'char RangeEntered;
        'char StepsIncreaseType;
        'string StepDelta(7);
        'string RangeAmount(13);
        'string RangeIncrease(9);
        'string BaseStepValue(11);
        'string RoundingStepValue[60](11);
        'char RoundingRule;
        'string RfuFlags(4);
        'string BeginningStepNo(2);
        'string EndingStepNo(2);
        'string PercentDeltaValue[60](12);                            CAN TRIM DIG 12 - 11 = 1
        'string PercentDollarValue[60](12);                           CAN TRIM DIG 12 - 11 = 1

        Private Const C_MFID_LEN As Integer = 4
        ''' <summary>
        ''' By the struct layout above, the fields before the first repeated array add up to 81
        ''' characters. That is 16 for MFID through Model, 22 of filler, three 1-character flags,
        ''' then 7, 13, 9 and 11.
        ''' </summary>
        Private Const C_DI_LEN As Integer = 2
        Private Const C_FY_LEN As Integer = 2
        Private Const C_SSDI_LEN As Integer = 2
        Private Const C_SSFY_LEN As Integer = 2
        Private Const C_SSNO_LEN As Integer = 2
        Private Const C_MODEL_LEN As Integer = 2

        Private Const C_FILLER_LEN As Integer = 22
        Private Const C_STEPSTYPE_LEN As Integer = 1
        Private Const C_RANGEENTERED_LEN As Integer = 1
        Private Const C_STEPSINCREASETYPE_LEN As Integer = 1
        Private Const C_STEPDELTA_LEN As Integer = 7
        Private Const C_RANGEAMOUNT_LEN As Integer = 13
        Private Const C_RANGEINCREASE_LEN As Integer = 9
        Private Const C_BASESTEPVALUE_LEN As Integer = 11
        Private Const C_ROUNDINGSTEPVALUE_LEN As Integer = 11
        Private Const C_ROUNDINGRULE_LEN As Integer = 1
        Private Const C_RFUFLAGS_LEN As Integer = 4
        Private Const C_BEGINNINGSTEPNO_LEN As Integer = 2
        Private Const C_ENDINGSTEPNO_LEN As Integer = 2
        Private Const C_PERCENTDELTAVALUES_LEN As Integer = 12
        Private Const C_PERCENTDOLLARVALUES_LEN As Integer = 12

        Public Property MFID() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_MFID, C_MFID_LEN, " "c, True)
            End Get
            Set(ByVal Value As String)
                _MFID = Value
            End Set
        End Property

        Public Property Di() As String
            Get
                ' Di, FY, SSDi, SSFY, Model and the four amount fields call .Trim on the stored
                ' value before fitting it. Each must be set before it is read, because a Nothing
                ' field throws NullReferenceException instead of being padded.
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_Di.Trim, C_DI_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _Di = Value
            End Set
        End Property

        Public Property FY() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_FY.Trim, C_FY_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _FY = Value
            End Set
        End Property

        Public Property SSDi() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_SSDi.Trim, C_SSDI_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _SSDi = Value
            End Set
        End Property

        Public Property SSFY() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_SSFY.Trim, C_SSFY_LEN, "0"c, False)
            End Get
            Set(ByVal value As String)
                _SSFY = value
            End Set
        End Property

        Public Property SSNo() As String
            Get
                ' SSNo chooses its fill by content: a numeric value is trimmed and gets '0' fill,
                ' anything else gets space fill. IsNumeric(Nothing) is False, so a Nothing SSNo
                ' reaches the Trim in the else branch and throws there.
                If IsNumeric(_SSNo) Then
                    Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_SSNo.Trim, C_SSNO_LEN, "0"c, False)
                Else
                    Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_SSNo.Trim, C_SSNO_LEN, " "c, True)
                End If
            End Get
            Set(ByVal Value As String)
                _SSNo = Value
            End Set
        End Property

        Public Property Model() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_Model.Trim, C_MODEL_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _Model = Value
            End Set
        End Property

        Public Property Filler() As String
            Get
                ' Filler and the three 1-character flag getters pass the raw field to
                ' GetFixedLengthString without trimming it first.
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_Filler, C_FILLER_LEN, " "c, True)
            End Get
            Set(ByVal Value As String)
                _Filler = Value
            End Set
        End Property

        Public Property StepsType() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_StepsType, C_STEPSTYPE_LEN, " "c, True)
            End Get
            Set(ByVal Value As String)
                _StepsType = Value
            End Set
        End Property

        Public Property RangeEntered() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_RangeEntered, C_RANGEENTERED_LEN, " "c, True)
            End Get
            Set(ByVal Value As String)
                _RangeEntered = Value
            End Set
        End Property

        Public Property StepsIncreaseType() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_StepsIncreaseType, C_STEPSINCREASETYPE_LEN, " "c, True)
            End Get
            Set(ByVal Value As String)
                _StepsIncreaseType = Value
            End Set
        End Property

        Public Property StepDelta() As String
            Get
                ' StepDelta, RangeAmount, RangeIncrease and BaseStepValue arrive as text the
                ' caller has already shaped. Each getter only trims and applies '0' fill at widths
                ' 7, 13, 9 and 11. No decimal placement is done here.
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_StepDelta.Trim, C_STEPDELTA_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _StepDelta = Value
            End Set
        End Property

        Public Property RangeAmount() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_RangeAmount.Trim, C_RANGEAMOUNT_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _RangeAmount = Value
            End Set
        End Property

        Public Property RangeIncrease() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_RangeIncrease.Trim, C_RANGEINCREASE_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _RangeIncrease = Value
            End Set
        End Property

        Public Property BaseStepValue() As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_BaseStepValue.Trim, C_BASESTEPVALUE_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _BaseStepValue = Value
            End Set
        End Property

        ''' <summary>
        ''' The getter and setter hand out and store the array reference itself, so edits made
        ''' through either side change what RoundingStepValueFormatted reads. An assigned array with
        ''' fewer than 60 elements makes higher indexes throw there.
        ''' </summary>
        Public Property RoundingStepValues() As Double()
            Get
                Return _RoundingStepValues
            End Get
            Set(ByVal value() As Double)
                _RoundingStepValues = value
            End Set
        End Property

        Private Function RoundingStepValueFormatted(ByVal index As Integer) As String
            'Will be formatted - the client will give a string realpart.imaginarypart. 
            'And knows the number of digits to be right of the . .
            'Digit will be chosen from a list.
            '5 dollars gets entered into the FFE as .05 imaginarypart = 5
            Dim amount As Integer
            Dim rs As String

            ' Converts to hundredths and drops any fraction. So 5 gives 500, 0.05 gives 5, 0.059
            ' gives 5, and 0.009 gives 0. CDec keeps the multiply in decimal, so 0.29 gives 29
            ' rather than the 28 a binary double would truncate to. Values above 21474836.47
            ' exceed Integer, and CInt then throws OverflowException.
            amount = CInt(Math.Truncate(CDec(RoundingStepValues(index)) * 100))
            If amount = 0 Then
                ' A zero amount, which includes anything under one hundredth, is sent as 11 spaces
                ' rather than zeros.
                rs = Space(C_ROUNDINGSTEPVALUE_LEN)
            Else
                ' A nonzero amount becomes its digit string at width 11 with '0' fill. For
                ' example, 500 becomes an 11-character field ending in 500.
                rs = TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(amount.ToString, C_ROUNDINGSTEPVALUE_LEN, "0"c, False)
            End If
            Return rs
        End Function

        Public Property RoundingRule() As String
            Get
                ' TrimEnd drops trailing spaces before the value is fitted to 1 character with
                ' space fill. A Nothing rule throws here because the trim runs first.
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_RoundingRule.TrimEnd(), C_ROUNDINGRULE_LEN, " "c, True)
            End Get
            Set(ByVal Value As String)
                _RoundingRule = Value
            End Set
        End Property

        Public Property RfuFlags() As String
            Get
                ' Only RfuFlags defaults lazily. A Nothing field is replaced by four spaces and
                ' stored, so the getter never meets Nothing and later reads return the same blank
                ' flags.
                If _RfuFlags Is Nothing Then
                    _RfuFlags = Space(C_RFUFLAGS_LEN)
                End If
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_RfuFlags.TrimEnd(), C_RFUFLAGS_LEN, " "c, True)
            End Get
            Set(ByVal Value As String)
                _RfuFlags = Value
            End Set
        End Property

        Public Property BeginningStepNo() As String
            Get
                ' Uses space fill at width 2 after TrimEnd, whether or not the value is numeric.
                ' Like RoundingRule, it must not be Nothing when read.
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_BeginningStepNo.TrimEnd(), C_BEGINNINGSTEPNO_LEN, " "c, True)
            End Get
            Set(ByVal Value As String)
                _BeginningStepNo = Value
            End Set
        End Property

    End Class

End Class
