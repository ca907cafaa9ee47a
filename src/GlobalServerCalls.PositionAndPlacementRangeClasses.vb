' Converts between objects and the fixed-width text records that GlobalServerCalls sends and reads
' back, with one nested class for each request or reply layout. Each class keeps raw values in
' private fields, and its getters trim them and refit them to a width constant through
' GetFixedLengthString. A request builder (AsString) therefore only concatenates getters in layout
' order, and a parser (FromString) slices the text with Mid using a running 1-based index. Parsers
' check input length against the class's total width, then either return Nothing or refit the
' text, depending on the class. They return Me when they accept the input. PositionInfo links two
' classes: it cuts a reply into 200-character chunks that each become a ColumnRec, and keeps the
' records from the first one starting with "D" as detail rows.
#Region "Option Statements"

Option Strict On
Option Explicit On

#End Region

#Region "Imports Statements"

Imports System.Text
Imports TELTANOR.Utilities

Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.SharedCode
Imports TELTANORSystem.SharedCode.LocalDatabaseAccess

#End Region

Partial Public NotInheritable Class GlobalServerCalls

#Region "ETTMaint Related"

    Partial Public Class CopyDistrictAuthorizedPositionParms

#Region "Base Properties"

        ''' <summary>
        ''' The setter stores the raw value and the getter does all formatting: it trims, then
        ''' refits to the district width with "0" as the fill character. A caller may set "7" or " 7
        ''' " and gets the same output.
        ''' </summary>
        Public Property District As String
            Get
                Return GetFixedLengthString(Trim(_District), _C_DISTRICT_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _District = Value
            End Set
        End Property

        Public Property YearFrom As String
            Get
                ' No fill character is passed here, unlike District, so the year gets the helper's
                ' default padding rather than "0".
                Return GetFixedLengthString(Trim(_YearFrom), _C_YEARFROM_LEN)
            End Get
            Set(ByVal Value As String)
                _YearFrom = Value
            End Set
        End Property

        Public Property PositionFrom As String
            Get
                ' A blank or non-numeric position is sent as spaces of the full field width
                ' instead of going through the "0"-filled refit. An empty field therefore stays
                ' distinguishable from a zero position.
                If Not IsNumeric(_PositionFrom) Then Return Space(_C_POSITIONFROM_LEN)
                Return GetFixedLengthString(Trim(_PositionFrom), _C_POSITIONFROM_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _PositionFrom = Value
            End Set
        End Property


        Public Property YearTo As String
            Get
                Return GetFixedLengthString(Trim(_YearTo), _C_YEARTO_LEN)
            End Get
            Set(ByVal Value As String)
                _YearTo = Value
            End Set
        End Property


        Public Property PositionTo As String
            Get
                ' Same rule as PositionFrom: anything IsNumeric rejects goes out as spaces of the
                ' field width.
                If Not IsNumeric(_PositionTo) Then Return Space(_C_POSITIONTO_LEN)
                Return GetFixedLengthString(Trim(_PositionTo), _C_POSITIONTO_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _PositionTo = Value
            End Set
        End Property

        ''' <summary>
        ''' None of the three copy flags is checked against a set of allowed values here. Whatever
        ''' the caller set is trimmed, refitted and sent as is.
        ''' </summary>
        Public Property CopyDescriptionFlag As String
            Get
                Return GetFixedLengthString(Trim(_CopyDescriptionFlag), _C_COPYDESCRIPTIONFLAG_LEN)
            End Get
            Set(ByVal Value As String)
                _CopyDescriptionFlag = Value
            End Set
        End Property

        Public Property CopyRequirementsFlag As String
            Get
                Return GetFixedLengthString(Trim(_CopyRequirementsFlag), _C_COPYREQUIREMENTSFLAG_LEN)
            End Get
            Set(ByVal Value As String)
                _CopyRequirementsFlag = Value
            End Set
        End Property

        Public Property CopyAccountsFlag As String
            Get
                Return GetFixedLengthString(Trim(_CopyAccountsFlag), _C_COPYACCOUNTSFLAG_LEN)
            End Get
            Set(ByVal Value As String)
                _CopyAccountsFlag = Value
            End Set
        End Property

#End Region

#Region "IQSSBase Methods"

        ''' <summary>
        ''' Appends MFID, Di, FY and Blank ahead of this class's getters, in that order. The
        ''' receiver reads by position, so the request layout is fixed by this order and by each
        ''' width constant. A new field must be inserted at its exact position in this sequence.
        ''' </summary>
        Public Function AsString() As String

            Dim sb As New StringBuilder

            sb.Append(MFID)
            sb.Append(Di)
            sb.Append(FY)
            sb.Append(Blank)
            sb.Append(District)
            sb.Append(YearFrom)
            sb.Append(PositionFrom)
            sb.Append(YearTo)
            sb.Append(PositionTo)
            sb.Append(CopyDescriptionFlag)
            sb.Append(CopyRequirementsFlag)
            sb.Append(CopyAccountsFlag)

            Return sb.ToString

        End Function

#End Region

    End Class

    ''' <summary>
    ''' Holds the reply of the copy call. It is either parsed from text with FromString or built
    ''' directly with the error constructor.
    ''' </summary>
    Public Class CopyDistrictAuthorizedPositionResult

#Region "Construction"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Builds a result that carries only an error message.
        ''' </summary>
        Public Sub New(ByVal ErrorMessage As String)

            _ErrorMsg = ErrorMessage
            ' Only this constructor sets IsError. FromString never touches it, so a reply parsed
            ' into a fresh instance keeps IsError False even when ErrorMsg ends up non-empty.
            IsError = True
        End Sub

#End Region

#Region "Base Properties"

        Private Const _C_FROMYEAR_LEN As Integer = 4
        Private Const _C_FROMPOSITION_LEN As Integer = 6
        Private Const _C_TOYEAR_LEN As Integer = 4
        Private Const _C_TOPOSITION_LEN As Integer = 6
        ''' <summary>
        ''' 4 + 6 + 4 + 6 = 20 characters. FromString uses this both for the substitute it parses
        ''' when given Nothing and as the minimum accepted reply length.
        ''' </summary>
        Private Const _SIZE As Integer = _C_FROMYEAR_LEN + _C_FROMPOSITION_LEN +
                                            _C_TOYEAR_LEN + _C_TOPOSITION_LEN

        Public ReadOnly Property Size As Integer
            Get
                Return _SIZE
            End Get
        End Property

        Private _FromYear As String = ""
        Public Property FromYear As String
            Get
                Return GetFixedLengthString(Trim(_FromYear), _C_FROMYEAR_LEN)
            End Get
            Set(ByVal Value As String)
                _FromYear = Value
            End Set
        End Property

        Private _FromPosition As String = ""
        Public Property FromPosition As String
            Get
                Return GetFixedLengthString(Trim(_FromPosition), _C_FROMPOSITION_LEN,
                                            "0"c, False)
            End Get
            Set(ByVal Value As String)
                _FromPosition = Value
            End Set
        End Property

        Private _ToYear As String = ""
        Public Property ToYear As String
            Get
                Return GetFixedLengthString(Trim(_ToYear), _C_TOYEAR_LEN)
            End Get
            Set(ByVal Value As String)
                _ToYear = Value
            End Set
        End Property


        Private _ToPosition As String = ""
        Public Property ToPosition As String
            Get
                Return GetFixedLengthString(Trim(_ToPosition), _C_TOPOSITION_LEN,
                                            "0"c, False)
            End Get
            Set(ByVal Value As String)
                _ToPosition = Value
            End Set
        End Property

        Public Property ToPositions As String()

        Public Property IsError As Boolean

        Private _ErrorMsg As String = ""
        Public Property ErrorMsg As String
            Get
                Return _ErrorMsg
            End Get
            Set(ByVal Value As String)
                _ErrorMsg = Value
            End Set
        End Property


#End Region

#Region "IQSSBase Methods"

        ''' <summary>
        ''' Reads only the first six characters, into ToPosition, and takes everything after them,
        ''' trimmed, as ErrorMsg. FromYear, FromPosition and ToYear keep whatever they held before.
        ''' Example: a 26-character reply "001234" + "NOT FOUND" + 11 spaces gives ToPosition
        ''' "001234" and ErrorMsg "NOT FOUND".
        ''' </summary>
        Public Function FromString(ByVal s As String) As CopyDistrictAuthorizedPositionResult

            ' Nothing is replaced by 20 spaces. That stores six spaces in ToPosition and an empty
            ' ErrorMsg instead of failing.
            If s Is Nothing Then s = Space(Size)
            ' A reply shorter than 20 characters returns Nothing instead of Me, so callers must
            ' test the result before using it. Longer replies are accepted, because ErrorMsg takes
            ' the whole tail.
            If s.Length < Size Then Return Nothing

            Dim idx As Integer = 1

            ToPosition = Mid(s, idx, _C_TOPOSITION_LEN)
            idx += _C_TOPOSITION_LEN

            ErrorMsg = Trim(Mid(s, idx))

            Return Me
        End Function

#End Region

    End Class

#End Region

#Region "QueryCustomersServiceCalls Related"

    ''' <summary>
    ''' Describes one column of a query reply. It is parsed from a single 200-character column
    ''' record, and all its properties are read-only, filled only by FromString.
    ''' </summary>
    Public Class ColumnRec

#Region "Base Properties"

        Private Const _C_DESCRIPTOR_LEN As Integer = 1
        Private Const _C_COLUMNINDEX_LEN As Integer = 2
        Private Const _C_STARTBYTE_LEN As Integer = 3
        Private Const _C_BYTELEN_LEN As Integer = 2
        Private Const _C_DATATYPE_LEN As Integer = 1
        Private Const _C_HEADERTEXT_LEN As Integer = 50
        Private Const _C_KEYFLAG_LEN As Integer = 1
        Private Const _C_SORTBYFLAG_LEN As Integer = 1
        Private Const _C_HIDEFLAG_LEN As Integer = 1
        Private Const _C_JUSTIFYFLAG_LEN As Integer = 1
        Private Const _C_ID_LEN As Integer = 8
        Private Const _C_RFU_LEN As Integer = 129

        Private _Descriptor As String = ""
        Public ReadOnly Property Descriptor As String
            Get
                Return GetFixedLengthString(Trim(_Descriptor), _C_DESCRIPTOR_LEN)
            End Get
        End Property

        Private _ColumnIndex As String = ""
        Public ReadOnly Property ColumnIndex As String
            Get
                Return GetFixedLengthString(Trim(_ColumnIndex), _C_COLUMNINDEX_LEN)
            End Get
        End Property

        Private _StartByte As String = ""
        Public ReadOnly Property StartByte As String
            Get
                Return GetFixedLengthString(Trim(_StartByte), _C_STARTBYTE_LEN)
            End Get
        End Property

        Private _ByteLen As String = ""
        Public ReadOnly Property ByteLen As String
            Get
                Return GetFixedLengthString(Trim(_ByteLen), _C_BYTELEN_LEN)
            End Get
        End Property

        Private _DataType As String = ""
        ''' <summary> 
        ''' DataType values in common.dat are maintained in a spreadsheet 
        ''' called Common_dat_V3.xls, located in Sharepoint Excel Shared Documents/RPT
        '''Sharepoint\Documents\Department IT\Projects\UC4_Projects\TELTANOR_Report_System.
        ''' Will represent data type descriptiors of: 
        '''        1.  I for Integer  
        '''         - Right justify and pad with zeroes
        '''        2   S for Signed Integers (Shift all left 1, Move Neg Flag from mid to right)
        '''        3.  D for Decimal/Dollars
        '''        4.  L for MM/DD/CCYY 
        ''' </summary>
        Public ReadOnly Property DataType As String
            Get
                Return GetFixedLengthString(Trim(_DataType), _C_DATATYPE_LEN)
            End Get
        End Property

        Private _HeaderText As String = ""
        Public ReadOnly Property HeaderText As String
            Get
                ' Unlike the other fields, header text is only trimmed and not refitted to 50
                ' characters, so its length varies with the text.
                Return Trim(_HeaderText)
            End Get
        End Property

        Private _KeyFlag As String = ""
        Public ReadOnly Property KeyFlag As String
            Get
                ' Any stored value other than exactly "Y", blank included, reads as "N", so the
                ' flag always yields one of two values. SortByFlag and HideFlag follow the same
                ' rule.
                If _KeyFlag <> "Y" Then Return "N"
                Return "Y"
            End Get
        End Property

        Private _SortByFlag As String = ""
        Public ReadOnly Property SortByFlag As String
            Get
                If _SortByFlag <> "Y" Then Return "N"
                Return "Y"
            End Get
        End Property

        Private _HideFlag As String = ""
        Public ReadOnly Property HideFlag As String
            Get
                If _HideFlag <> "Y" Then Return "N"
                Return "Y"
            End Get
        End Property

        Private _JustifyFlag As String = ""
        Public ReadOnly Property JustifyFlag As String
            Get
                ' Only "R" and "C" are passed through. Every other value, including blank, reads
                ' as "L".
                If _JustifyFlag = "R" Then Return "R"
                If _JustifyFlag = "C" Then Return "C"
                Return "L"
            End Get
        End Property

        Private _ID As String = ""
        ''' <summary> 
        ''' Proxy field or developer.  If a column is used repeatedly within the 
        ''' system, this id identifies it to all programs that share that column. 
        ''' Will by populated by QueryCustomersService call with the value of 
        ''' LOOKUP# (2 Byte Binary contained in the first two bytes of this 8 byte ID 
        ''' field.  The last 6 bytes are reserved for future use.
        ''' </summary>
        Public ReadOnly Property ID As String
            Get
                Return GetFixedLengthString(Trim(_ID), _C_ID_LEN)
            End Get
        End Property

        Private _rfu As String = ""
        Public ReadOnly Property rfu As String
            Get
                Return GetFixedLengthString(Trim(_rfu), _C_RFU_LEN)
            End Get
        End Property

        ''' <summary>
        ''' 1+2+3+2+1+50+1+1+1+1+8+129 = 200, the same chunk width PositionInfo uses to cut column
        ''' records. If a field width changes, this total must stay 200, or every chunk fails the
        ''' exact-length check in FromString.
        ''' </summary>
        Private Const _LENGTH As Integer = _C_DESCRIPTOR_LEN + _C_COLUMNINDEX_LEN + _C_STARTBYTE_LEN +
                                          _C_BYTELEN_LEN + _C_DATATYPE_LEN +
                                          _C_HEADERTEXT_LEN + _C_KEYFLAG_LEN +
                                          _C_SORTBYFLAG_LEN + _C_HIDEFLAG_LEN +
                                          _C_JUSTIFYFLAG_LEN + _C_ID_LEN +
                                          _C_RFU_LEN

        Public ReadOnly Property Length As Integer
            Get
                Return _LENGTH
            End Get
        End Property
#End Region

#Region "IQSSBase Methods"

        ''' <summary>
        ''' Offsets follow from the constants in order: Descriptor at 1, ColumnIndex 2-3, StartByte
        ''' 4-6, ByteLen 7-8, DataType 9, HeaderText 10-59, the four flags 60-63, ID 64-71 and rfu
        ''' 72-200.
        ''' </summary>
        Public Function FromString(ByVal s As String) As ColumnRec

            If s Is Nothing Then s = Space(Length)
            ' Only an exact 200-character string is accepted. Any other length returns Nothing,
            ' and PositionInfo stores that Nothing as is in its Columns array. Nothing itself
            ' becomes 200 spaces and parses to all-space fields.
            If s.Length <> Length Then Return Nothing

            Dim idx As Integer = 1

            _Descriptor = Mid(s, idx, _C_DESCRIPTOR_LEN)
            idx += _C_DESCRIPTOR_LEN

            _ColumnIndex = Mid(s, idx, _C_COLUMNINDEX_LEN)
            idx += _C_COLUMNINDEX_LEN

            _StartByte = Mid(s, idx, _C_STARTBYTE_LEN)
            idx += _C_STARTBYTE_LEN

            _ByteLen = Mid(s, idx, _C_BYTELEN_LEN)
            idx += _C_BYTELEN_LEN

            _DataType = Mid(s, idx, _C_DATATYPE_LEN)
            idx += _C_DATATYPE_LEN

            _HeaderText = Mid(s, idx, _C_HEADERTEXT_LEN)
            idx += _C_HEADERTEXT_LEN

            _KeyFlag = Mid(s, idx, _C_KEYFLAG_LEN)
            idx += _C_KEYFLAG_LEN

            _SortByFlag = Mid(s, idx, _C_SORTBYFLAG_LEN)
            idx += _C_SORTBYFLAG_LEN

            _HideFlag = Mid(s, idx, _C_HIDEFLAG_LEN)
            idx += _C_HIDEFLAG_LEN

            _JustifyFlag = Mid(s, idx, _C_JUSTIFYFLAG_LEN)
            idx += _C_JUSTIFYFLAG_LEN

            _ID = Mid(s, idx, _C_ID_LEN)
            idx += _C_ID_LEN

            _rfu = Mid(s, idx, _C_RFU_LEN)
            idx += _C_RFU_LEN

            Return Me
        End Function

#End Region

    End Class

    ''' <summary>
    ''' Builds a 211-character request (3+4+2+2+4+6+190). It has setters and AsString but no parser.
    ''' </summary>
    Public Class PositionInfoSearchParms

#Region "Base Properties"

        Private Const _C_DINO_LEN As Integer = 3
        Private Const _C_FYREQUESTED_LEN As Integer = 4
        Private Const _C_POSITIONCONTROLMODE_LEN As Integer = 2
        Private Const _C_COMMANDVERSIONNUMBER_LEN As Integer = 2
        Private Const _C_LOCATION_LEN As Integer = 4
        Private Const _C_JOBCODE_LEN As Integer = 6
        Private Const _C_RFU_LEN As Integer = 190

        Private _DiNo As String = ""
        Public Property DiNo As String
            Get
                Return GetFixedLengthString(Trim(_DiNo), _C_DINO_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _DiNo = Value
            End Set
        End Property

        Private _FYRequested As String = ""
        Public Property FYRequested As String
            Get
                Return GetFixedLengthString(Trim(_FYRequested), _C_FYREQUESTED_LEN)
            End Get
            Set(ByVal Value As String)
                _FYRequested = Value
            End Set
        End Property


        Private _PositionControlMode As String = ""
        Public Property PositionControlMode As String
            Get
                Return GetFixedLengthString(Trim(_PositionControlMode), _C_POSITIONCONTROLMODE_LEN)
            End Get
            Set(ByVal Value As String)
                _PositionControlMode = Value
            End Set
        End Property

        Private _CommandVersionNumber As String = ""
        Public Property CommandVersionNumber As String
            Get
                ' A blank or non-numeric version falls back to "01", so the request always carries
                ' a version number. A numeric one is trimmed and refitted to two characters with
                ' "0" as fill.
                If Not IsNumeric(_CommandVersionNumber) Then Return "01"
                Return GetFixedLengthString(Trim(_CommandVersionNumber), _C_COMMANDVERSIONNUMBER_LEN,
                                            "0"c, False)
            End Get
            Set(ByVal Value As String)
                _CommandVersionNumber = Value
            End Set
        End Property


        Private _Location As String = ""
        Public Property Location As String
            Get
                ' A blank location is sent as four spaces rather than through the "0"-filled
                ' refit, keeping an empty location distinct from a zero-filled one. JobCode below
                ' follows the same rule with six spaces.
                If Trim(_Location) = "" Then Return Space(_C_LOCATION_LEN)
                Return GetFixedLengthString(Trim(_Location), _C_LOCATION_LEN,
                                                "0"c, False)
            End Get
            Set(ByVal Value As String)
                _Location = Value
            End Set
        End Property

        Private _JobCode As String = ""
        Public Property JobCode As String
            Get
                If Trim(_JobCode) = "" Then Return Space(_C_JOBCODE_LEN)
                Return GetFixedLengthString(Trim(_JobCode), _C_JOBCODE_LEN,
                                                "0"c, False)
            End Get
            Set(ByVal Value As String)
                _JobCode = Value
            End Set
        End Property

        Private _rfu As String = ""
        Public ReadOnly Property rfu As String
            Get
                Return GetFixedLengthString(Trim(_rfu), _C_RFU_LEN)
            End Get
        End Property

#End Region

#Region "IQSSBase Methods"

        ''' <summary>
        ''' Appends getters in layout order, giving DiNo at 1-3, FYRequested 4-7,
        ''' PositionControlMode 8-9, CommandVersionNumber 10-11, Location 12-15, JobCode 16-21 and
        ''' rfu 22-211.
        ''' </summary>
        Public Function AsString() As String
            Dim sb As New StringBuilder

            sb.Append(DiNo)
            sb.Append(FYRequested)
            sb.Append(PositionControlMode)
            sb.Append(CommandVersionNumber)
            sb.Append(Location)
            sb.Append(JobCode)
            sb.Append(rfu)

            Return sb.ToString()
        End Function

#End Region

    End Class

    ''' <summary>
    ''' Assembles a query reply from an array of records. The layout is a header in the first 200
    ''' characters, column descriptions after it, and data records starting with "D".
    ''' </summary>
    Public Class PositionInfo

#Region "Base Properties"

        Private Const _C_HEADERCODE_LEN As Integer = 1
        Private Const _C_OUTPUTTYPE_LEN As Integer = 1
        Private Const _C_RFU_LEN As Integer = 194
        Private Const _C_RECLEN_LEN As Integer = 4

        Private _HeaderCode As String = ""
        Public ReadOnly Property HeaderCode As String
            Get
                Return GetFixedLengthString(Trim(_HeaderCode), _C_HEADERCODE_LEN)
            End Get
        End Property

        Private _OutputType As String = ""
        Public ReadOnly Property OutputType As String
            Get
                Return GetFixedLengthString(Trim(_OutputType), _C_OUTPUTTYPE_LEN)
            End Get
        End Property

        Private _RecLen As Integer
        Public ReadOnly Property RecLen As Integer
            Get
                Return _RecLen
            End Get
        End Property

        Private _rfu As String = ""
        Public ReadOnly Property rfu As String
            Get
                Return GetFixedLengthString(Trim(_rfu), _C_RFU_LEN)
            End Get
        End Property
        Private _Columns As ColumnRec()
        Public ReadOnly Property Columns As ColumnRec()
            Get
                Return _Columns
            End Get
        End Property

        Public Property Details As String()

#End Region

#Region "IQSSBase Methods"

        ''' <summary>
        ''' recs must hold at least one element, because recs(0) is read unconditionally. Its first
        ''' 200 characters form the header, and the rest is cut into 200-character column chunks.
        ''' Example: a 600-character first record, one 200-character record not starting with "D",
        ''' then two "D" records give 2 + 1 = 3 columns, recIdx 2 and two detail records.
        ''' </summary>
        Public Function FromStringArray(ByVal recs As String()) As PositionInfo

            Dim idx As Integer = 1

            Dim s As String = recs(0)
            Dim header As String = Mid(s, 1, 200)

            'Build the total list of column records. Columns are contained at this time in
            'the header rec only, but if there is a second rec (the first data rec) it may 
            'also contain one or more column recs. Column recs are physically 200 bytes.
            Dim c As String() = SplitStringIntoFixedSizeStringArray(Mid(s, 201), 200)
            Dim lenC As Integer = c.Length

            ' Defaults to recs.Length so that, when no record starts with "D", the detail range
            ' built below comes out empty.
            Dim recIdx As Integer = recs.Length 'identifies index of first data rec in string array

            'now check all the rest of the recs to see if any are column recs. If any are,
            'need to add them to the array. Stop if find the first data rec
            For i As Integer = 1 To recs.Length - 1
                ' Only records before the first "D" record are tested. Every record after it is
                ' treated as detail, whatever it starts with.
                If recs(i).StartsWith("D") Then
                    recIdx = i
                    Exit For
                Else
                    Dim cArr As String() = SplitStringIntoFixedSizeStringArray(recs(i), 200)
                    ' Grows c by the number of new chunks and copies them in after the existing
                    ' lenC entries. It then resets lenC so the next record's chunks append after
                    ' these.
                    ReDim Preserve c(lenC + cArr.Length - 1)
                    For j As Integer = lenC To lenC + cArr.Length - 1
                        c(j) = cArr(j - lenC)
                    Next
                    lenC = c.Length
                End If
            Next

            _HeaderCode = Mid(header, idx, _C_HEADERCODE_LEN)
            idx += _C_HEADERCODE_LEN

            _OutputType = Mid(header, idx, _C_OUTPUTTYPE_LEN)
            idx += _C_OUTPUTTYPE_LEN

            ' Characters 3-6 of the header hold RecLen. CInt throws if they are not numeric, which
            ' aborts the whole parse before any ColumnRec is built.
            _RecLen = CInt(Mid(header, idx, _C_RECLEN_LEN))
            idx += _C_RECLEN_LEN


            ' Header widths 1+1+4+194 fill exactly the 200 characters taken for the header.
            _rfu = Mid(header, idx, _C_RFU_LEN)
            idx += _C_RFU_LEN

            Try : ReDim _Columns(-1) : Catch ex As Exception : End Try
            ' Sizes Columns to exactly lenC, one slot per chunk collected from the header and the
            ' records before the first "D".
            ReDim _Columns(lenC - 1)

            For i As Integer = 0 To lenC - 1
                _Columns(i) = New ColumnRec()
                ' For a chunk that is not exactly 200 characters, FromString returns Nothing, and
                ' that Nothing replaces the new ColumnRec in the slot.
                _Columns(i) = _Columns(i).FromString(c(i))
            Next

            Dim detailRecs As String()
            ' When recIdx equals recs.Length this is ReDim (-1), which leaves an empty array for
            ' SplitRecords.
            ReDim detailRecs(recs.Length - recIdx - 1)

            For i As Integer = recIdx To recs.Length - 1
                detailRecs(i - recIdx) = recs(i)
            Next

            ' RecLen from the header sets the width each detail record is cut to, so it must match
            ' the server's detail layout. A reply with no data records gives an empty array.
            Details = If(SplitRecords(detailRecs, RecLen, False), New String() {})

            Return Me
        End Function

#End Region

    End Class

    ''' <summary>
    ''' Reads and writes a 27-character record (2+2+2+1+20), with FromString and AsString using the
    ''' same field order. A string read in and written back therefore keeps its field positions,
    ''' even though values are refitted on the way out.
    ''' </summary>
    Public Class PlacementRangeSearchParms

#Region "Base Properties"

        Public Const LENGTH As Integer = 27
        Private Const _C_DINO_LEN As Integer = 2
        Private Const _C_FY_LEN As Integer = 2
        Private Const _C_SSNO_LEN As Integer = 2
        Private Const _C_POSITIONCONTROLMODE_LEN As Integer = 1
        Private Const _C_RFU_LEN As Integer = 20

        Private _DiNo As String = ""
        Public Property DiNo As String
            Get
                Return GetFixedLengthString(Trim(_DiNo), _C_DINO_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _DiNo = value
            End Set
        End Property

        Private _FY As String = ""
        Public Property FY As String
            Get
                Return GetFixedLengthString(Trim(_FY), _C_FY_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _FY = Value
            End Set
        End Property

        Private _SSNo As String = ""
        Public Property SSNo As String
            Get
                Return GetFixedLengthString(Trim(_SSNo), _C_SSNO_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _SSNo = Value
            End Set
        End Property

        Private _PositionControlMode As String = ""
        Public Property PositionControlMode As String
            Get
                Return GetFixedLengthString(Trim(_PositionControlMode), _C_POSITIONCONTROLMODE_LEN)
            End Get
            Set(ByVal Value As String)
                _PositionControlMode = Value
            End Set
        End Property


        Private _Rfu As String = ""
        Public ReadOnly Property Rfu As String
            Get
                Return GetFixedLengthString(Trim(_Rfu), _C_RFU_LEN)
            End Get
        End Property

#End Region

#Region "IQSSBase Methods"

        Public Function FromString(ByVal s As String) As PlacementRangeSearchParms

            If s Is Nothing Then s = Space(LENGTH)
            ' Any length but 27 returns Nothing, and Nothing becomes 27 spaces. Values go through
            ' the setters, so they are stored raw and formatted only when read. _Rfu is assigned
            ' directly because Rfu has no setter.
            If s.Length <> LENGTH Then Return Nothing

            Dim idx As Integer = 1

            DiNo = Mid(s, idx, _C_DINO_LEN)
            idx += _C_DINO_LEN

            FY = Mid(s, idx, _C_FY_LEN)
            idx += _C_FY_LEN

            SSNo = Mid(s, idx, _C_SSNO_LEN)
            idx += _C_SSNO_LEN

            PositionControlMode = Mid(s, idx, _C_POSITIONCONTROLMODE_LEN)
            idx += _C_POSITIONCONTROLMODE_LEN

            _Rfu = Mid(s, idx, _C_RFU_LEN)
            idx += _C_RFU_LEN

            Return Me
        End Function

        Public Function AsString() As String
            Dim sb As New StringBuilder

            sb.Append(DiNo)
            sb.Append(FY)
            sb.Append(SSNo)
            sb.Append(PositionControlMode)
            sb.Append(Rfu)

            Return sb.ToString()
        End Function

#End Region

    End Class

    Public Class PlacementRange

#Region "Base Properties"
        ''' <summary>
        ''' 4 + 30 + 8 + 8 = 50 characters.
        ''' </summary>
        Public Const LENGTH As Integer = 50
        Private Const _C_RANGEID_LEN As Integer = 4
        Private Const _C_RANGEDESCRIPTION_LEN As Integer = 30
        Private Const _C_RANGEABBREVIATION_LEN As Integer = 8
        Private Const _C_RFU_LEN As Integer = 8

        Private _RangeID As String = ""
        ''' <summary>
        ''' With NumericRange True, the ID is trimmed and refitted to four characters with "0" as
        ''' fill. Otherwise the stored text is returned exactly as set, untrimmed.
        ''' </summary>
        Public Function RangeIDFormatted(ByVal NumericRange As Boolean) As String
            If NumericRange Then
                Return GetFixedLengthString(Trim(_RangeID), _C_RANGEID_LEN, "0"c, False)
            Else
                Return _RangeID
            End If
        End Function

        ''' <summary>
        ''' RangeID is neither trimmed nor refitted in either direction, so AsString writes whatever
        ''' was set. The record stays 50 wide only when RangeID holds four characters, as it does
        ''' after FromString reads a string of 50 or more characters.
        ''' </summary>
        Public Property RangeID As String
            Get
                Return _RangeID
            End Get
            Set(ByVal Value As String)
                _RangeID = Value
            End Set
        End Property

        Private _RangeDescription As String = ""
        Public Property RangeDescription As String
            Get
                Return GetFixedLengthString(Trim(_RangeDescription), _C_RANGEDESCRIPTION_LEN)
            End Get
            Set(ByVal Value As String)
                _RangeDescription = Value
            End Set
        End Property

        Private _RangeAbbreviation As String = ""
        Public Property RangeAbbreviation As String
            Get
                Return GetFixedLengthString(Trim(_RangeAbbreviation), _C_RANGEABBREVIATION_LEN)
            End Get
            Set(ByVal Value As String)
                _RangeAbbreviation = Value
            End Set
        End Property

        Private _Rfu As String = ""
        Public Property Rfu As String
            Get
                Return GetFixedLengthString(Trim(_Rfu), _C_RFU_LEN)
            End Get
            Set(ByVal Value As String)
                _Rfu = Value
            End Set
        End Property

#End Region

#Region "IQSSBase Methods"

        Public Function FromString(ByVal s As String) As PlacementRange

            If s Is Nothing Then s = Space(LENGTH)
            ' Unlike the search-parameter classes, this one refits a short string to 50 characters
            ' instead of rejecting it. A longer one is accepted, and anything past character 50 is
            ' ignored by the Mid slices.
            If s.Length < LENGTH Then s = GetFixedLengthString(s, LENGTH)

            Dim idx As Integer = 1


            RangeID = Mid(s, idx, _C_RANGEID_LEN)
            idx += _C_RANGEID_LEN

            RangeDescription = Mid(s, idx, _C_RANGEDESCRIPTION_LEN)
            idx += _C_RANGEDESCRIPTION_LEN

            RangeAbbreviation = Mid(s, idx, _C_RANGEABBREVIATION_LEN)
            idx += _C_RANGEABBREVIATION_LEN

            _Rfu = Mid(s, idx, _C_RFU_LEN)
            idx += _C_RFU_LEN

            Return Me
        End Function

        ''' <summary>
        ''' Output positions are RangeID 1-4, RangeDescription 5-34, RangeAbbreviation 35-42 and Rfu
        ''' 43-50. Unlike the other three fields, RangeID is appended raw.
        ''' </summary>
        Public Function AsString() As String
            Dim sb As New StringBuilder

            sb.Append(RangeID)
            sb.Append(RangeDescription)
            sb.Append(RangeAbbreviation)
            sb.Append(Rfu)

            Return sb.ToString()
        End Function

#End Region

    End Class

    ''' <summary>
    ''' Uses the same parse-and-build pattern as PlacementRangeSearchParms, with RangeNo and
    ''' StepToValidate inserted after SSNo. The 33 characters (2+2+2+4+2+1+20) lie as DiNo 1-2, FY
    ''' 3-4, SSNo 5-6, RangeNo 7-10, StepToValidate 11-12, PositionControlMode 13 and rfu 14-33.
    ''' </summary>
    Public Class ValidateRangeStepSearchParms

#Region "Base Properties"

        Public Const LENGTH As Integer = 33
        Private Const _C_DINO_LEN As Integer = 2
        Private Const _C_FY_LEN As Integer = 2
        Private Const _C_SSNO_LEN As Integer = 2
        Private Const _C_RANGENO_LEN As Integer = 4
        Private Const _C_STEPTOVALIDATE_LEN As Integer = 2
        Private Const _C_POSITIONCONTROLMODE_LEN As Integer = 1
        Private Const _C_RFU_LEN As Integer = 20

        Private _DiNo As String = ""
        Public Property DiNo As String
            Get
                Return GetFixedLengthString(Trim(_DiNo), _C_DINO_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _DiNo = value
            End Set
        End Property

        Private _FY As String = ""
        Public Property FY As String
            Get
                Return GetFixedLengthString(Trim(_FY), _C_FY_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _FY = Value
            End Set
        End Property

        Private _SSNo As String = ""
        Public Property SSNo As String
            Get
                Return GetFixedLengthString(Trim(_SSNo), _C_SSNO_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _SSNo = Value
            End Set
        End Property

        Private _RangeNo As String = ""
        Public Property RangeNo As String
            Get
                Return GetFixedLengthString(Trim(_RangeNo), _C_RANGENO_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _RangeNo = Value
            End Set
        End Property

        Private _StepToValidate As String = ""
        Public Property StepToValidate As String
            Get
                Return GetFixedLengthString(Trim(_StepToValidate), _C_STEPTOVALIDATE_LEN, "0"c, False)
            End Get
            Set(ByVal Value As String)
                _StepToValidate = Value
            End Set
        End Property

        Private _PositionControlMode As String = ""
        Public Property PositionControlMode As String
            Get
                Return GetFixedLengthString(Trim(_PositionControlMode), _C_POSITIONCONTROLMODE_LEN)
            End Get
            Set(ByVal Value As String)
                _PositionControlMode = Value
            End Set
        End Property


        Private _Rfu As String = ""
        Public ReadOnly Property Rfu As String
            Get
                Return GetFixedLengthString(Trim(_Rfu), _C_RFU_LEN)
            End Get
        End Property

#End Region

#Region "IQSSBase Methods"

        Public Function FromString(ByVal s As String) As ValidateRangeStepSearchParms

            If s Is Nothing Then s = Space(LENGTH)
            ' Any length but 33 returns Nothing, and Nothing is first replaced by 33 spaces.
            If s.Length <> LENGTH Then Return Nothing

            Dim idx As Integer = 1

            DiNo = Mid(s, idx, _C_DINO_LEN)
            idx += _C_DINO_LEN

            FY = Mid(s, idx, _C_FY_LEN)
            idx += _C_FY_LEN

            SSNo = Mid(s, idx, _C_SSNO_LEN)
            idx += _C_SSNO_LEN

            RangeNo = Mid(s, idx, _C_RANGENO_LEN)
            idx += _C_RANGENO_LEN

            StepToValidate = Mid(s, idx, _C_STEPTOVALIDATE_LEN)
            idx += _C_STEPTOVALIDATE_LEN

            PositionControlMode = Mid(s, idx, _C_POSITIONCONTROLMODE_LEN)
            idx += _C_POSITIONCONTROLMODE_LEN


            _Rfu = Mid(s, idx, _C_RFU_LEN)
            idx += _C_RFU_LEN

            Return Me
        End Function

        ''' <summary>
        ''' Appends the getters in the same order FromString reads them, so each value lands back at
        ''' the position it was read from.
        ''' </summary>
        Public Function AsString() As String
            Dim sb As New StringBuilder

            sb.Append(DiNo)
            sb.Append(FY)
            sb.Append(SSNo)
            sb.Append(RangeNo)
            sb.Append(StepToValidate)
            sb.Append(PositionControlMode)
            sb.Append(Rfu)

            Return sb.ToString()
        End Function

#End Region

    End Class

    Partial Public Class ValidateRangeStep

#Region "Base Properties"

        ''' <summary>
        ''' 871 = 1 + 840 + 30: one step-valid flag character, 840 characters of step amounts and 30
        ''' of rfu.
        ''' </summary>
        Public Const LENGTH As Integer = 871
        Private Const _C_STEPVALIDFLAG_LEN As Integer = 1
        Private Const _C_STEPAMOUNTS_LEN As Integer = 840
        Private Const _C_RFU_LEN As Integer = 30

        Private _StepValidFlag As String = ""


        Private _StepAmounts As String = ""


        Private _Rfu As String = ""

#End Region

    End Class

#End Region

End Class
