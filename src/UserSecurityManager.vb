' Reads named fixed-width permission and configuration entries through ProcessRequestForUSERSEC
' and turns each one into typed flags, modes, lists or tables that the rest of the program
' queries. Every nested type follows the same path: it builds a key, sometimes with a district,
' fiscal year, index or form ID appended, then fetches the raw text, often pads it with spaces,
' and slices it by character position in a FromString or Parse routine. Three caching styles
' appear. Structures are filled only when their Initialize method is called. Shared classes whose
' getters call Initialize reload only when the district or year argument changes, and shared
' classes with a static constructor read their entry once. Parsing errors are generally swallowed,
' so fields keep their defaults or whatever was parsed before the failure.
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines

Friend NotInheritable Class UserSecurityManager

    ''' <summary>
    ''' Holds every district number in which an SSN change is permitted; stays Nothing until
    ''' InitializeChangeSSNDistrictsArray adds at least one district, and
    ''' IsSSNChangeAllowedForDistrict treats Nothing as no districts at all.
    ''' </summary>
    Private Shared _ChangeSSNDistricts() As Integer = Nothing

    ''' <summary>
    ''' Expands each 10-character item of the GCHGSSN entries into district numbers: characters 0-1
    ''' are the first district and 3-4 the last, and every district in between is added. Example:
    ''' item "05-08" adds 5, 6, 7 and 8, while "12-12" adds only 12. A blank item, a zero or
    ''' unparsable district, or a last district below the first stops the whole scan, later entries
    ''' included, because Exit Do leaves the outer loop.
    ''' </summary>
    Friend Shared Sub InitializeChangeSSNDistrictsArray()
        'GCHGSSN0 has the districts that SSN can be changed - if you take it out of synch with ...গGID22SP (Special Processing) page then
        'the SSN is changed on the incumbent record and the transactions records in GID22, but GEN0022 is not updated so that type of transactions 
        'of GID31 will not pick it up BECAUSE IT READS GEN TO GET THE NAME ***MOST OF THE TIME***
        Dim thisUsersec As String = "GCHGSSN"
        ' usersecIndex supplies the digit appended to the key, and X counts passes so the loop
        ' ends after ten entries; both advance together, so the keys read are GCHGSSN0 through
        ' GCHGSSN9.
        Dim usersecIndex As Integer = 0
        Dim buf As String = Nothing
        ' The next free slot in the district array; because it starts at 0 and ReDim Preserve
        ' sizes the array to it, a repeat call rebuilds the list from the first slot instead of
        ' appending, while a call that finds no valid item leaves the previous array as it was.
        Dim i As Integer = 0
        Dim X As Integer = 0

        Do
            ' A blank entry ends the scan, so the GCHGSSN keys must be filled consecutively from
            ' index 0; a gap hides every later entry.
            buf = ProcessRequestForUSERSEC(thisUsersec & (usersecIndex.ToString), 1, 70)
            'GCHGSSN is ALL 000's - even though old version has the default in the program? - does NOT make sense
            'If you want to DEFAUL it - then do it in the Code not the USERSEC
            If String.IsNullOrEmpty(Trim(buf)) Then Exit Do
            ' Shorter entries go through GetFixedLengthString with a width of 60 and a space
            ' filler before being split into 10-character items.
            If buf.Length < 60 Then
                buf = GetFixedLengthString(buf, 60, Space(1), True)
            End If
            Dim V() As String = SplitStringIntoFixedSizeStringArray(buf, 10)
            'Now V is each... row of 10 characters, checking from 0 to 9
            Dim district1 As Integer = 0
            Dim district2 As Integer = 0
            For Each item As String In V
                ' A blank item marks the end of the data; Exit Do leaves both this For Each and
                ' the outer Do, so no further GCHGSSN entries are read.
                If String.IsNullOrEmpty(Trim(item)) Then Exit Do

                ' TryParse leaves 0 in the variable when the two characters are not a number,
                ' which the check below treats as the end of the data.
                Integer.TryParse(item.Substring(0, 2), district1)
                Integer.TryParse(item.Substring(3, 2), district2)
                ' A zero district or a reversed range such as "09-04" ends all parsing rather than
                ' skipping just that item.
                If (district1 = 0) OrElse (district2 = 0) OrElse (district2 < district1) Then
                    Exit Do
                End If
                ' Equal ends add one district; otherwise the inclusive range is added one slot at
                ' a time, and districts repeated across items are stored again rather than merged.
                If district1 = district2 Then
                    'just add district1 to the district array
                    ReDim Preserve _ChangeSSNDistricts(i)
                    _ChangeSSNDistricts(i) = district1
                    i = i + 1
                Else
                    'you have 2 or whatever districts first to 2nd and everything in between
                    For j As Integer = district1 To district2
                        ReDim Preserve _ChangeSSNDistricts(i)
                        _ChangeSSNDistricts(i) = j
                        i = i + 1
                    Next j
                End If
            Next
            usersecIndex += 1
            X += 1
        Loop Until X = 10
    End Sub

    ''' <summary>
    ''' Returns False before the district list exists, for text that is not an integer and for
    ''' district 0; otherwise a linear Array.IndexOf search decides. Example: "07" parses to 7 and
    ''' returns True only if 7 was loaded.
    ''' </summary>
    Friend Shared Function IsSSNChangeAllowedForDistrict(ByVal theDist As String) As Boolean

        If _ChangeSSNDistricts Is Nothing Then Return False
        Dim dist As Integer = 0
        ' A failed parse leaves dist at 0, so non-numeric input falls into the zero check below.
        Integer.TryParse(theDist, dist)
        If dist = 0 Then Return False
        'See if the DIST is in _ChangeSSNDistricts array.
        Dim idx As Integer = Array.IndexOf(_ChangeSSNDistricts, dist)
        Return idx >= 0
    End Function

    ''' <summary>
    ''' Wraps the GUIPAFCO entry: first character "Y" sets FreeText and characters 1-2 give
    ''' CommentType. Every property getter calls Initialize, so each read fetches and parses the
    ''' entry again rather than reusing a cached value.
    ''' </summary>
    Public Class USERSEC_GUIPAFCO
        Private Sub New()
        End Sub

        Private Const _ID = "GUIPAFCO"

        Private Shared _Buffer As String = Nothing

        Private Shared _FreeText As Boolean = False
        Private Shared _CommentType As String = Nothing


        Public Shared Sub Initialize()
            ' Padding to 60 keeps both Substring calls in FromString inside the string for any
            ' non-blank entry.
            _Buffer = ProcessRequestForUSERSEC(_ID, 1, 70).PadRight(60, " "c)
            FromString(_Buffer)
        End Sub
        Private Shared Sub FromString(str As String)
            ' A blank entry leaves FreeText and CommentType at whatever they held before,
            ' initially False and Nothing.
            If String.IsNullOrEmpty(Trim(str)) Then Exit Sub
            Try
                ' Any first character other than "Y" gives False, so a blank or "N" both mean no
                ' free text.
                _FreeText = (str.Substring(0, 1) = "Y")
                _CommentType = str.Substring(1, 2)
            Catch ex As Exception
            End Try
        End Sub

        Public Shared ReadOnly Property Buffer As String
            Get
                Initialize()
                Return _Buffer
            End Get
        End Property

        Public Shared ReadOnly Property FreeText As Boolean
            Get
                Initialize()
                Return _FreeText
            End Get
        End Property

        Public Shared ReadOnly Property CommentType As String
            Get
                Initialize()
                Return _CommentType
            End Get
        End Property
    End Class


#Region "GUIPAF BY DISTRICT"


    ''' <summary>
    ''' Per-district logging settings from GUIPAF followed by the two-character district. Character
    ''' 0 "Y" in either case turns on automatic PAF logging, and character 1 picks exactly one of
    ''' three form-based modes: blank or "1" disabled, "2" optional, "3" mandatory.
    ''' </summary>
    Friend Structure USERSEC_GUIPAF_DI
        Public AutoPAFLoggingEnabled As Boolean
        Public FormBasedLoggingDisabled As Boolean
        Public FormBasedLoggingOptional As Boolean
        Public FormBasedLoggingMandatory As Boolean
        Public Shared ReadOnly BUFFERSIZE As Integer = 2

        Public Sub FromString(ByVal theString As String)

            If String.IsNullOrEmpty(theString) Then Exit Sub
            ' Strings under two characters, like an unrecognised mode character, leave every flag
            ' False, so a caller may see all three form-based flags False at once.
            If theString.Length < 2 Then Exit Sub

            Me.AutoPAFLoggingEnabled = (UCase(theString.Substring(0, 1)) = "Y")
            Select Case theString.Substring(1, 1)
                Case Space(1), "1"
                    Me.FormBasedLoggingDisabled = True
                    Me.FormBasedLoggingOptional = False
                    Me.FormBasedLoggingMandatory = False
                Case "2"
                    Me.FormBasedLoggingDisabled = False
                    Me.FormBasedLoggingOptional = True
                    Me.FormBasedLoggingMandatory = False
                Case "3"
                    Me.FormBasedLoggingDisabled = False
                    Me.FormBasedLoggingOptional = False
                    Me.FormBasedLoggingMandatory = True
            End Select
        End Sub

        ''' <summary>
        ''' Returns an all-False record without reading anything when the district is null or not
        ''' two characters; otherwise reads GUIPAF plus the district, so "07" reads GUIPAF07. The
        ''' raw text is not padded, so an empty or one-character result also yields all False.
        ''' </summary>
        Public Shared Function GetForDistrict(ByVal theDistrict As String) As USERSEC_GUIPAF_DI

            Dim rec As New USERSEC_GUIPAF_DI()

            If String.IsNullOrEmpty(theDistrict) Then Return rec
            If theDistrict.Length <> 2 Then Return rec

            Dim usersecId As String = "GUIPAF" & theDistrict
            rec.FromString(ProcessRequestForUSERSEC(usersecId, 1, 70))
            Return rec
        End Function
    End Structure

    ''' <summary>
    ''' One 10-character item of a GPFL entry: characters 0-3 form ID, 4-7 PAF action code, 8 "Y" to
    ''' allow overriding the default PAF, 9 a delimiter. BUFFERSIZE is the width used to split the
    ''' entry into items.
    ''' </summary>
    Friend Structure USERSEC_GPFL_DI_NN_REC
        Public FormID As String
        Public PAFActionCode As String
        Public CanOverrideDefaultPAF As Boolean
        Public Delimiter As String
        Public Shared ReadOnly BUFFERSIZE As Integer = 10

        Public Sub FromString(ByVal theString As String)
            ' Defaults apply first: no form or action, override allowed and ";" as delimiter; any
            ' field not reached below keeps them.
            SetDefaults()
            If String.IsNullOrEmpty(theString) Then
                SetDefaults()
                Exit Sub
            End If
            ' An item shorter than ten characters makes a Substring throw; the Catch keeps the
            ' fields set before the failure, so a 6-character item sets FormID but leaves the
            ' action code Nothing.
            Try
                Me.FormID = theString.Substring(0, 4)
                Me.PAFActionCode = theString.Substring(4, 4)
                ' A blank action code stops parsing here, so that item keeps CanOverrideDefaultPAF
                ' True and the ";" delimiter whatever characters 8-9 contain.
                If Trim(Me.PAFActionCode).Length = 0 Then Exit Sub
                ' Once an action code exists the override defaults to False, and only "Y" or "y"
                ' at character 8 allows it.
                Me.CanOverrideDefaultPAF = False
                Me.CanOverrideDefaultPAF = (UCase(theString.Substring(8, 1)) = "Y")
                Me.Delimiter = theString.Substring(9, 1)
            Catch ex As Exception
            End Try
        End Sub
        Private Sub SetDefaults()
            Me.FormID = Nothing
            Me.PAFActionCode = Nothing
            Me.CanOverrideDefaultPAF = True
            Me.Delimiter = ";"
        End Sub

    End Structure

    ''' <summary>
    ''' Splits one GPFL entry into 10-character items, each parsed by USERSEC_GPFL_DI_NN_REC, and
    ''' keeps them in entry order.
    ''' </summary>
    Friend Structure USERSEC_GPFL_DI_NN
        Public Records() As USERSEC_GPFL_DI_NN_REC
        Private Sub SetDefaults()
            Me.Records = Nothing
        End Sub
        Public Sub FromString(ByVal theString As String)
            SetDefaults()

            If String.IsNullOrEmpty(theString) Then Exit Sub

            Dim ratVariousStrings() As String = SplitStringIntoFixedSizeStringArray(theString, USERSEC_GPFL_DI_NN_REC.BUFFERSIZE)

            If ratVariousStrings Is Nothing Then
                Exit Sub
            End If
            Dim upperBound As Integer = 0
            ' Records is sized to one element before the loop, so when every piece is empty the
            ' array still holds one default record whose FormID is Nothing, which
            ' GetGPFL_DI_NNRecFromDistMF treats as the end of the data.
            ReDim Me.Records(upperBound)
            For Each strARecString As String In ratVariousStrings
                If Not String.IsNullOrEmpty(strARecString) Then
                    Dim aRec As New USERSEC_GPFL_DI_NN_REC()
                    aRec.FromString(strARecString)
                    ' Each non-empty piece takes the next slot; empty pieces are skipped without
                    ' leaving a gap.
                    ReDim Preserve Me.Records(upperBound)
                    Me.Records(upperBound) = aRec
                    upperBound = upperBound + 1
                End If
            Next
        End Sub
        ''' <summary>
        ''' Looks up the record for one form in a district by reading GPFL plus the district plus a
        ''' two-digit index from 00 to 99, so district "05" reads GPFL0500, GPFL0501 and onward. The
        ''' first record whose FormID equals the four-character form ID is returned. Invalid
        ''' arguments, an entry with no records, or a record whose FormID is Nothing end the search
        ''' and return a record made with New, whose fields are Nothing or False rather than the
        ''' FromString defaults.
        ''' </summary>
        Public Shared Function GetGPFL_DI_NNRecFromDistMF _
        (ByVal theDistrict As String, _
         ByVal theMFID As String) As USERSEC_GPFL_DI_NN_REC

            Dim returnValue As New USERSEC_GPFL_DI_NN_REC()

            If String.IsNullOrEmpty(theDistrict) Then Return returnValue
            If theDistrict.Length <> 2 Then Return returnValue
            If String.IsNullOrEmpty(theMFID) Then Return returnValue
            If theMFID.Length <> 4 Then Return returnValue

            Dim i As Integer = 0
            Do
                ' The "00" format gives the zero-padded index, so index 7 becomes "07".
                Dim IndexNumber As String = Format(i, "00")
                Dim RequestString As String = "GPFL" & theDistrict & IndexNumber
                Dim aStruct As New USERSEC_GPFL_DI_NN
                Dim rawData As String = ProcessRequestForUSERSEC(RequestString, 1, 70)
                aStruct.FromString(rawData)
                If aStruct.Records Is Nothing Then Return returnValue
                For Each aRec As USERSEC_GPFL_DI_NN_REC In aStruct.Records
                    ' A record with no FormID ends the whole search, so no later entry is read.
                    If aRec.FormID Is Nothing Then Return returnValue
                    If aRec.FormID = theMFID Then
                        returnValue = aRec
                        Return returnValue
                    End If
                Next
                i = i + 1
            Loop Until i > 99
            Return returnValue
        End Function

    End Structure

    ''' <summary>
    ''' Single flag read by GetIt from the entry keyed "GPP2PTG": a first character of "Y" in either
    ''' case sets CanChange, and an empty result leaves it False.
    ''' </summary>
    Friend Structure USERSEC_GPP2TG

        Public CanChange As Boolean
        Public Sub FromString(ByVal theString As String)
            If String.IsNullOrEmpty(theString) Then
                Me.CanChange = False
                Exit Sub
            End If

            Me.CanChange = (UCase(theString.Substring(0, 1)) = "Y")
        End Sub

        Public Shared Function GetIt() As USERSEC_GPP2TG
            Dim rec As New USERSEC_GPP2TG()
            rec.FromString(ProcessRequestForUSERSEC("GPP2PTG", 1, 70))
            Return rec
        End Function

    End Structure

    'district;district;district;district;district
    '43-45;

    Friend Structure USERSEC_GPP2PTD_N_REC
        ''' <summary>
        ''' Fields follow the 6-character item layout: characters 0-1 FROMDistrict, 2 DASH, 3-4
        ''' TODistrict and 5 Delimiter; only the two districts are public.
        ''' </summary>
        Public FROMDistrict As String
        Private DASH As String
        Public TODistrict As String
        Private Delimiter As String

        Public Shared ReadOnly BUFFERSIZE As Integer = 6

        ''' <summary>
        ''' Defaults are no districts with "-" and ";" as separators.
        ''' </summary>
        Private Sub SetDefaults()
            Me.FROMDistrict = Nothing
            Me.DASH = "-"
            Me.TODistrict = Nothing
            Me.Delimiter = ";"
        End Sub

        Public Sub FromString(ByVal theString As String)
            SetDefaults()

            If String.IsNullOrEmpty(theString) Then Exit Sub

            ' An item shorter than six characters throws part-way; the Catch keeps the fields
            ' already read, so a 5-character item has both districts but the default delimiter.
            Try
                Me.FROMDistrict = theString.Substring(0, 2)
                Me.DASH = theString.Substring(2, 1)
                Me.TODistrict = theString.Substring(3, 2)
                Me.Delimiter = theString.Substring(5, 1)
            Catch ex As Exception
            End Try
        End Sub
    End Structure

    ''' <summary>
    ''' Holds the district-range items of one GPP2PTD entry, split into 6-character pieces and kept
    ''' in entry order.
    ''' </summary>
    Friend Structure USERSEC_GPP2PTD_N
        Public Records() As USERSEC_GPP2PTD_N_REC

        Private Sub SetDefaults()
            Me.Records = Nothing
        End Sub

        Public Sub FromString(ByVal theString As String)
            SetDefaults()

            If String.IsNullOrEmpty(theString) Then Exit Sub

            Dim ratVariousStrings() As String = SplitStringIntoFixedSizeStringArray(theString, USERSEC_GPP2PTD_N_REC.BUFFERSIZE)

            If ratVariousStrings Is Nothing Then
                Exit Sub
            End If
            Dim upperBound As Integer = 0

            ' As in USERSEC_GPFL_DI_NN, Records starts with one default slot, so an entry that
            ' splits into only empty pieces still yields one record whose districts are Nothing.
            ReDim Me.Records(upperBound)
            For Each strARecString As String In ratVariousStrings
                If Not String.IsNullOrEmpty(strARecString) Then
                    Dim aRec As New USERSEC_GPP2PTD_N_REC()
                    aRec.FromString(strARecString)
                    ReDim Preserve Me.Records(upperBound)
                    Me.Records(upperBound) = aRec
                    upperBound = upperBound + 1
                End If
            Next
        End Sub

        ''' <summary>
        ''' Finds the first range in GPP2PTD0 through GPP2PTD9 that contains the given two-digit
        ''' district, checking every item in stored order. Example: for district "44" and an item
        ''' "43-45;", 43 &lt;= 44 &lt;= 45, so that item is returned. If nothing matches, or the
        ''' argument is not two numeric characters, a record holding the FromString defaults is
        ''' returned.
        ''' </summary>
        Public Shared Function GetUSERSEC_GPP2PTD_N_RECFromDist _
        (ByVal theDistrict As String) As USERSEC_GPP2PTD_N_REC

            Dim returnValue As New USERSEC_GPP2PTD_N_REC()
            ' FromString(Nothing) gives the return value the defaults of Nothing districts with
            ' "-" and ";" instead of the all-Nothing fields of New.
            returnValue.FromString(Nothing)
            If String.IsNullOrEmpty(theDistrict) Then Return returnValue
            If theDistrict.Length <> 2 Then Return returnValue
            Dim iDistrict As Integer

            If Not IsNumeric(theDistrict) Then Return returnValue

            iDistrict = CType(theDistrict, Integer)

            Dim i As Integer = 0
            'Notice that we do NOT sort districts in the command line parameters…so we have to check each "D" record and all the key values within those arrays
            Do
                ' The index is one unpadded digit, so the keys run GPP2PTD0 to GPP2PTD9.
                Dim IndexNumber As String = i.ToString
                Dim RequestString As String = "GPP2PTD" & IndexNumber
                Dim aStruct As New USERSEC_GPP2PTD_N
                aStruct.FromString(ProcessRequestForUSERSEC(RequestString, 1, 70))

                ' An entry with no records stops the search, so later indexes are not read.
                If aStruct.Records Is Nothing Then Exit Do

                Dim iFromdistrict As Integer
                Dim iTodistrict As Integer

                For Each aRec As USERSEC_GPP2PTD_N_REC In aStruct.Records
                    'test to see if they are numeric - We already know that the district is.
                    Try
                        ' A district field that cannot be converted to an integer ends the whole
                        ' search with the default record instead of skipping that item.
                        iFromdistrict = CType(aRec.FROMDistrict, Integer)
                    Catch ex As Exception
                        Return returnValue
                        'Invalid number
                    End Try
                    Try
                        iTodistrict = CType(aRec.TODistrict, Integer)
                    Catch ex As Exception
                        Return returnValue
                        'Invalid number
                    End Try
                    ' Both ends of the range are inclusive.
                    If iDistrict >= iFromdistrict AndAlso iDistrict <= iTodistrict Then
                        'Found it.
                        returnValue = aRec
                        Return returnValue
                    End If
                Next
                i = i + 1
            Loop Until i > 9
            Return returnValue
        End Function
    End Structure
#End Region


    Friend Structure USERSEC_PPNCLOG
        Public WriteNameHistFlag As String
        Public WriteCommentFlag As String

        Public LogWhenLastNameChanges As Boolean
        Public LogWhenFirstNameChanges As Boolean
        Public LogWhenMiddleInitChanges As Boolean
        Public AllowNameHistoryChanges As Boolean
        Public AllowFutureLastUseDate As Boolean
        Public DefaultAnswer As Boolean

        Public Shared ReadOnly BUFFERSIZE As Integer = 8
        ''' <summary>
        ''' Reads eight one-character settings. Characters 0 and 1 are kept as raw flags, characters
        ''' 2-4 are True for "Y" or a blank, and characters 5-7 are True only for "Y".
        ''' </summary>
        Public Sub FromString(ByVal theString As String)
            ' Null or empty input changes nothing, so the fields keep their structure defaults of
            ' Nothing and False.
            If String.IsNullOrEmpty(theString) Then Exit Sub
            If theString.Length < 1 Then Exit Sub

            ' The two raw flags are set to "N" first so they have a value if the string ends
            ' early.
            Me.WriteNameHistFlag = "N"
            Me.WriteCommentFlag = "N"
            ' There is no padding, so a string shorter than eight characters throws inside the
            ' Try; fields before the short position are set and the rest keep earlier values, so a
            ' 3-character string sets the two raw flags and LogWhenLastNameChanges only.
            Try
                Me.WriteNameHistFlag = theString.Substring(0, 1)
                Me.WriteCommentFlag = theString.Substring(1, 1)
                Dim holdString As String

                holdString = theString.Substring(2, 1)
                ' A blank counts as yes for the three change-logging flags, so an unset position
                ' logs by default, while the later flags need an explicit "Y".
                Me.LogWhenLastNameChanges = (holdString = "Y") Or (holdString = Space(1))

                holdString = theString.Substring(3, 1)
                Me.LogWhenFirstNameChanges = (holdString = "Y") Or (holdString = Space(1))

                holdString = theString.Substring(4, 1)
                Me.LogWhenMiddleInitChanges = (holdString = "Y") Or (holdString = Space(1))

                holdString = theString.Substring(5, 1)
                Me.AllowNameHistoryChanges = (holdString = "Y")

                holdString = theString.Substring(6, 1)
                Me.AllowFutureLastUseDate = (holdString = "Y")

                holdString = theString.Substring(7, 1)
                Me.DefaultAnswer = (holdString = "Y")
            Catch ex As Exception

            End Try

        End Sub

    End Structure


#Region "PP0020 AND 0022"

    ''' <summary>
    ''' Permission flags from the PP0022 entry. The structure holds real values only after
    ''' Initialize: until then every Boolean reads False and Initialized is False, because
    ''' SetDefaults runs only inside FromString.
    ''' </summary>
    Friend Structure USERSEC_PP0022

        Private _AccessOK As Boolean
        Private _AddOK As Boolean
        Private _ChangeOK As Boolean
        Private _InspectOK As Boolean
        Private _DeleteOK As Boolean
        Private _CopyOK As Boolean
        Private _ListOK As Boolean
        Private _ReportOK As Boolean
        Private _AnyBoardDate As Boolean
        Private _DateWarning As Boolean
        Private _BenefitsOK As Boolean
        Private _BenefitTableOK As Boolean
        Private _DescriptionOK As Boolean
        Private _AccountScreenOK As Boolean
        Private _RequirementScreenOK As Boolean
        Private _ValidateAccount As Integer
        Private _AllowAutoNumOverride As Boolean
        Private _PositionNameMode As String
        Private _CalculateDefault As String
        Private _theStringValue As String
        Private _initialized As Boolean

        Public Sub Initialize()

            'NOTE REMEMBER ** BENEFIT TABLE IS DIFFERENT - BECAUSE IT IS IN REVERSE 
            'N = ACCESS OK
            '1-3 VALUES HERE ARE THINGS SUCH AS Y LIKE GREATER THAN TODAY

            Dim usersecBuffer As String = ProcessRequestForUSERSEC("PP0022", 1, 70).PadRight(50, " "c)
            ' Padding to 50 guarantees that every fixed Substring in FromString, up to position
            ' 18, falls inside the buffer.
            FromString(usersecBuffer)
            ' Initialized becomes True even when the entry is blank, in which case the SetDefaults
            ' values apply.
            _initialized = True
        End Sub

        ''' <summary>
        ''' Values used when the entry or a position is blank: everything allowed except
        ''' AnyBoardDate, BenefitTableOK and AllowAutoNumOverride, with account validation level 0.
        ''' </summary>
        Private Sub SetDefaults()
            _AccessOK = True
            _AddOK = True
            _ChangeOK = True
            _InspectOK = True
            _DeleteOK = True
            _CopyOK = True
            _ListOK = True
            _ReportOK = True
            _AnyBoardDate = False
            _DateWarning = True
            _BenefitsOK = True
            _BenefitTableOK = False
            _DescriptionOK = True
            _AccountScreenOK = True
            _RequirementScreenOK = True
            _ValidateAccount = 0
            _AllowAutoNumOverride = False
            _PositionNameMode = ""
            _CalculateDefault = ""
        End Sub
        ''' <summary>
        ''' Reads one character per setting at fixed 0-based positions 0-18. For most positions a
        ''' blank keeps the default, "N" clears the flag and any other character sets it. Example:
        ''' "YNY" at positions 0-2 gives AccessOK True, AddOK False and ChangeOK True.
        ''' </summary>
        Private Sub FromString(ByVal theString As String)
            'pp0022
            _theStringValue = theString
            ' Resetting the defaults on each parse means a second Initialize carries no flags over
            ' from an earlier buffer.
            SetDefaults()
            If String.IsNullOrEmpty(theString.Trim) Then Exit Sub
            If theString.Substring(0, 1).Trim <> "" Then
                If theString.Substring(0, 1) = "N" Then
                    _AccessOK = False
                Else
                    _AccessOK = True
                End If
            End If
            If theString.Substring(1, 1).Trim <> "" Then
                If theString.Substring(1, 1) = "N" Then
                    _AddOK = False
                Else
                    _AddOK = True
                End If
            End If
            If theString.Substring(2, 1).Trim <> "" Then
                If theString.Substring(2, 1) = "N" Then
                    _ChangeOK = False
                Else
                    _ChangeOK = True
                End If
            End If
            If theString.Substring(3, 1).Trim <> "" Then
                If theString.Substring(3, 1) = "N" Then
                    _InspectOK = False
                Else
                    _InspectOK = True
                End If
            End If
            If theString.Substring(4, 1).Trim <> "" Then
                If theString.Substring(4, 1) = "N" Then
                    _DeleteOK = False
                Else
                    _DeleteOK = True
                End If
            End If
            If theString.Substring(5, 1).Trim <> "" Then
                If theString.Substring(5, 1) = "N" Then
                    _CopyOK = False
                Else
                    _CopyOK = True
                End If
            End If
            If theString.Substring(6, 1).Trim <> "" Then
                If theString.Substring(6, 1) = "N" Then
                    _ListOK = False
                Else
                    _ListOK = True
                End If
            End If
            If theString.Substring(7, 1).Trim <> "" Then
                If theString.Substring(7, 1) = "N" Then
                    _ReportOK = False
                Else
                    _ReportOK = True
                End If
            End If
            ' Position 8 is inverted: "Y" clears AnyBoardDate, and any other non-blank character
            ' sets it.
            If theString.Substring(8, 1).Trim <> "" Then
                If theString.Substring(8, 1) = "Y" Then
                    _AnyBoardDate = False
                Else
                    _AnyBoardDate = True
                End If
            End If
            If theString.Substring(9, 1).Trim <> "" Then
                If theString.Substring(9, 1) = "N" Then
                    _DateWarning = False
                Else
                    _DateWarning = True
                End If
            End If
            If theString.Substring(10, 1).Trim <> "" Then
                If theString.Substring(10, 1) = "N" Then
                    _BenefitsOK = False
                Else
                    _BenefitsOK = True
                End If
            End If
            ' Position 11 follows the same inverted rule as position 8: "Y" clears BenefitTableOK,
            ' and any other non-blank character sets it.
            If theString.Substring(11, 1).Trim <> "" Then
                If theString.Substring(11, 1) = "Y" Then
                    _BenefitTableOK = False
                Else
                    _BenefitTableOK = True
                End If
            End If
            If theString.Substring(12, 1).Trim <> "" Then
                If theString.Substring(12, 1) = "N" Then
                    _DescriptionOK = False
                Else
                    _DescriptionOK = True
                End If
            End If
            If theString.Substring(13, 1).Trim <> "" Then
                If theString.Substring(13, 1) = "N" Then
                    _AccountScreenOK = False
                Else
                    _AccountScreenOK = True
                End If
            End If
            If theString.Substring(14, 1).Trim <> "" Then
                If theString.Substring(14, 1) = "N" Then
                    _RequirementScreenOK = False
                Else
                    _RequirementScreenOK = True
                End If
            End If
            'VALUES 0-3
            If theString.Substring(15, 1).Trim <> "" Then
                ' Position 15 holds an account validation level: a digit 0-3 is kept, while a
                ' non-digit or a digit above 3 becomes 0. ValidateAccount is True for levels 1-3,
                ' ValidateObject for 2-3 and UsePOCVUsersec only for 3.
                Try
                    _ValidateAccount = CInt(theString.Substring(15, 1))
                Catch ex As Exception
                    _ValidateAccount = 0
                End Try
                'FORCE TO BE WITHIN THE VALUES WE THOUGHT OF HERE
                If _ValidateAccount > 3 Or _ValidateAccount < 0 Then
                    _ValidateAccount = 0
                End If
            End If
            ' Position 16 differs from the permission flags: only "Y" sets AllowAutoNumOverride,
            ' and any other non-blank character clears it.
            If theString.Substring(16, 1).Trim <> "" Then
                If theString.Substring(16, 1) = "Y" Then
                    _AllowAutoNumOverride = True
                Else
                    _AllowAutoNumOverride = False
                End If
            End If
            ' PositionNameMode is stored untrimmed, so an unset position gives a single space,
            ' while CalculateDefault is trimmed to an empty string.
            _PositionNameMode = theString.Substring(17, 1)
            _CalculateDefault = theString.Substring(18, 1).Trim
        End Sub
        Public ReadOnly Property Initialized() As Boolean
            Get
                Return _initialized
            End Get
        End Property
        Public ReadOnly Property AccessOK() As Boolean
            Get
                Return _AccessOK
            End Get
        End Property
        Public ReadOnly Property AddOK() As Boolean
            Get
                Return _AddOK
            End Get
        End Property
        Public ReadOnly Property ChangeOK() As Boolean
            Get
                Return _ChangeOK
            End Get
        End Property
        Public ReadOnly Property InspectOK() As Boolean
            Get
                Return _InspectOK
            End Get
        End Property
        Public ReadOnly Property DeleteOK() As Boolean
            Get
                Return _DeleteOK
            End Get
        End Property
        Public ReadOnly Property CopyOK() As Boolean
            Get
                Return _CopyOK
            End Get
        End Property
        Public ReadOnly Property ListOK() As Boolean
            Get
                Return _ListOK
            End Get
        End Property
        Public ReadOnly Property ReportOK() As Boolean
            Get
                Return _ReportOK
            End Get
        End Property
        Public ReadOnly Property AnyBoardDate() As Boolean
            Get
                Return _AnyBoardDate
            End Get
        End Property
        Public ReadOnly Property DateWarning() As Boolean
            Get
                Return _DateWarning
            End Get
        End Property
        Public ReadOnly Property BenefitsOK() As Boolean
            Get
                Return _BenefitsOK
            End Get
        End Property
        Public ReadOnly Property BenefitTableOK() As Boolean
            Get
                Return _BenefitTableOK
            End Get
        End Property
        Public ReadOnly Property DescriptionOK() As Boolean
            Get
                Return _DescriptionOK
            End Get
        End Property
        Public ReadOnly Property AccountScreenOK() As Boolean
            Get
                Return _AccountScreenOK
            End Get
        End Property
        Public ReadOnly Property RequirementScreenOK() As Boolean
            Get
                Return _RequirementScreenOK
            End Get
        End Property
        Public ReadOnly Property ValidateAccount() As Boolean
            Get
                If _ValidateAccount = 1 OrElse _ValidateAccount = 2 OrElse _ValidateAccount = 3 Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property
        Public ReadOnly Property AllowAutoNumOverride() As Boolean
            Get
                Return _AllowAutoNumOverride
            End Get
        End Property
        Public ReadOnly Property PositionNameMode() As String
            Get
                Return _PositionNameMode
            End Get
        End Property
        Public ReadOnly Property CalculateDefault() As String
            Get
                Return _CalculateDefault
            End Get
        End Property
        Public ReadOnly Property ValidateObject() As Boolean
            'Open also validate once you tap into it
            Get
                If _ValidateAccount = 2 OrElse _ValidateAccount = 3 Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property
        Public ReadOnly Property UsePOCVUsersec() As Boolean
            Get
                If _ValidateAccount = 3 Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property
        ''' <summary>
        ''' Returns the padded buffer captured by the last FromString call, or Nothing before
        ''' Initialize.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return _theStringValue
        End Function

    End Structure


    ''' <summary>
    ''' Permission flags from PP0020, parsed like USERSEC_PP0022 but over positions 0-13, with the
    ''' validation level kept as a one-character string. As there, every Boolean reads False until
    ''' Initialize is called.
    ''' </summary>
    Friend Structure USERSEC_PP0020
        Private _AccessOK As Boolean
        Private _AddOK As Boolean
        Private _ChangeOK As Boolean
        Private _InspectOK As Boolean
        Private _DeleteOK As Boolean
        Private _CopyOK As Boolean
        Private _ListOK As Boolean
        Private _ReportOK As Boolean
        Private _AnyBoardDate As Boolean
        Private _DateWarning As Boolean
        Private _PositionNameMode As String
        Private _ValidateAccountFlag As String
        Private _AllowAutoNumOverride As Boolean
        Private _AccountScreenOK As Boolean
        Private _theStringValue As String
        Private _initialized As Boolean
        Public Sub Initialize()
            ' Padding to 50 keeps every Substring in FromString, up to position 13, inside the
            ' buffer.
            Dim usersecBuffer As String = ProcessRequestForUSERSEC("PP0020", 1, 70).PadRight(50, " "c)
            FromString(usersecBuffer)
            _initialized = True
        End Sub
        ''' <summary>
        ''' Unlike USERSEC_PP0022, AnyBoardDate defaults to True here, and the validation flag
        ''' defaults to the text "0".
        ''' </summary>
        Private Sub SetDefaults()
            _AccessOK = True
            _AddOK = True
            _ChangeOK = True
            _InspectOK = True
            _DeleteOK = True
            _CopyOK = True
            _ListOK = True
            _ReportOK = True
            _AnyBoardDate = True
            _DateWarning = True
            _PositionNameMode = ""
            _ValidateAccountFlag = "0"
            _AllowAutoNumOverride = False
            _AccountScreenOK = True
        End Sub
        Private Sub FromString(ByVal theString As String)
            'pp0020
            _theStringValue = theString
            SetDefaults()
            If String.IsNullOrEmpty(theString.Trim) Then Exit Sub

            If theString.Substring(0, 1).Trim <> "" Then
                If theString.Substring(0, 1) = "N" Then
                    _AccessOK = False
                Else
                    _AccessOK = True
                End If
            End If
            If theString.Substring(1, 1).Trim <> "" Then
                If theString.Substring(1, 1) = "N" Then
                    _AddOK = False
                Else
                    _AddOK = True
                End If
            End If
            If theString.Substring(2, 1).Trim <> "" Then
                If theString.Substring(2, 1) = "N" Then
                    _ChangeOK = False
                Else
                    _ChangeOK = True
                End If
            End If
            If theString.Substring(3, 1).Trim <> "" Then
                If theString.Substring(3, 1) = "N" Then
                    _InspectOK = False
                Else
                    _InspectOK = True
                End If
            End If
            If theString.Substring(4, 1).Trim <> "" Then
                If theString.Substring(4, 1) = "N" Then
                    _DeleteOK = False
                Else
                    _DeleteOK = True
                End If
            End If
            If theString.Substring(5, 1).Trim <> "" Then
                If theString.Substring(5, 1) = "N" Then
                    _CopyOK = False
                Else
                    _CopyOK = True
                End If
            End If
            If theString.Substring(6, 1).Trim <> "" Then
                If theString.Substring(6, 1) = "N" Then
                    _ListOK = False
                Else
                    _ListOK = True
                End If
            End If
            If theString.Substring(7, 1).Trim <> "" Then
                If theString.Substring(7, 1) = "N" Then
                    _ReportOK = False
                Else
                    _ReportOK = True
                End If
            End If
            ' Position 8 is inverted: "Y" clears AnyBoardDate, and any other non-blank character
            ' sets it.
            If theString.Substring(8, 1).Trim <> "" Then
                If theString.Substring(8, 1) = "Y" Then
                    _AnyBoardDate = False
                Else
                    _AnyBoardDate = True
                End If
            End If
            If theString.Substring(9, 1).Trim <> "" Then
                If theString.Substring(9, 1) = "N" Then
                    _DateWarning = False
                Else
                    _DateWarning = True
                End If
            End If
            ' Positions 10 and 11 are stored trimmed, so a blank becomes an empty string; a blank
            ' validation flag therefore replaces the "0" default with "", which the validation
            ' properties treat the same as "0".
            _PositionNameMode = theString.Substring(10, 1).Trim
            _ValidateAccountFlag = theString.Substring(11, 1).Trim
            ' Position 12: only "Y" sets AllowAutoNumOverride, and any other non-blank character
            ' clears it.
            If theString.Substring(12, 1).Trim <> "" Then
                If theString.Substring(12, 1) = "Y" Then
                    _AllowAutoNumOverride = True
                Else
                    _AllowAutoNumOverride = False
                End If
            End If
            If theString.Substring(13, 1).Trim <> "" Then
                If theString.Substring(13, 1) = "N" Then
                    _AccountScreenOK = False
                Else
                    _AccountScreenOK = True
                End If
            End If
        End Sub

        Public ReadOnly Property Initialized() As Boolean
            Get
                Return _initialized
            End Get
        End Property
        Public ReadOnly Property AccessOK() As Boolean
            Get
                Return _AccessOK
            End Get
        End Property
        Public ReadOnly Property AddOK() As Boolean
            Get
                Return _AddOK
            End Get
        End Property
        Public ReadOnly Property ChangeOK() As Boolean
            Get
                Return _ChangeOK
            End Get
        End Property
        Public ReadOnly Property InspectOK() As Boolean
            Get
                Return _InspectOK
            End Get
        End Property
        Public ReadOnly Property DeleteOK() As Boolean
            Get
                Return _DeleteOK
            End Get
        End Property
        Public ReadOnly Property CopyOK() As Boolean
            Get
                Return _CopyOK
            End Get
        End Property
        Public ReadOnly Property ListOK() As Boolean
            Get
                Return _ListOK
            End Get
        End Property
        Public ReadOnly Property ReportOK() As Boolean
            Get
                Return _ReportOK
            End Get
        End Property
        Public ReadOnly Property AnyBoardDate() As Boolean
            Get
                Return _AnyBoardDate
            End Get
        End Property
        Public ReadOnly Property DateWarning() As Boolean
            Get
                Return _DateWarning
            End Get
        End Property
        Public ReadOnly Property PositionNameMode() As String
            Get
                Return _PositionNameMode
            End Get
        End Property
        Public ReadOnly Property ValidateAccountFlag() As String
            Get
                Return _ValidateAccountFlag
            End Get
        End Property
        ''' <summary>
        ''' ValidateAccount, ValidateObject and UsePOCVUsersec compare the flag text, so any
        ''' character other than "1", "2" or "3", such as "4" or a letter, behaves as level 0.
        ''' </summary>
        Public ReadOnly Property ValidateAccount() As Boolean
            Get
                If _ValidateAccountFlag = "1" OrElse _ValidateAccountFlag = "2" OrElse _ValidateAccountFlag = "3" Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property
        Public ReadOnly Property ValidateObject() As Boolean
            'Open also validate once you tap into it
            Get
                If _ValidateAccountFlag = "2" OrElse _ValidateAccountFlag = "3" Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property
        Public ReadOnly Property UsePOCVUsersec() As Boolean
            Get
                If _ValidateAccountFlag = "3" Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property
        Public ReadOnly Property AllowAutoNumOverride() As Boolean
            Get
                Return _AllowAutoNumOverride
            End Get
        End Property
        Public ReadOnly Property AccountScreenOK() As Boolean
            Get
                Return _AccountScreenOK
            End Get
        End Property
        Public Overrides Function ToString() As String
            Return _theStringValue
        End Function
    End Structure

#End Region

    ''' <summary>
    ''' Collects the account object codes allowed for a district from up to ten PCOV entries. The
    ''' list is Shared, so every instance sees the same codes, and each Initialize call replaces the
    ''' codes loaded for any earlier district.
    ''' </summary>
    Friend Structure USERSEC_PCOVaaab
        Private _theDistrict As String
        Private _initialized As Boolean
        Private Shared _AccountObjects As New List(Of Integer)
        Public Sub Initialize(ByVal District As String)
            ' An exception, such as a Nothing district failing PadLeft after the list was already
            ' cleared, skips setting Initialized and leaves the list empty or partly filled.
            Try
                _AccountObjects.Clear()
                ' The district is left-padded to three characters, so "7" becomes "007" and the
                ' keys read are PCOV0070, PCOV0071 and onward.
                _theDistrict = District.PadLeft(3, "0"c)
                Dim i As Integer = 0
                Dim usersecBuffer As String
                Do
                    usersecBuffer = ""
                    usersecBuffer = ProcessRequestForUSERSEC("PCOV" & _theDistrict & i.ToString, 1, 70).PadRight(50, " "c)
                    ' A blank entry ends the loop, so the indexes must be filled without gaps.
                    If usersecBuffer.Trim = "" Then Exit Do
                    FromString(usersecBuffer)
                    i += 1
                Loop Until i = 10
                _initialized = True
            Catch ex As Exception
            End Try
        End Sub
        ''' <summary>
        ''' Each entry holds up to six 8-character codes at 1-based positions 1, 10, 19, 28, 37 and
        ''' 46, with one unread character between them; blank slots are skipped.
        ''' </summary>
        Private Sub FromString(ByVal theString As String)
            Try
                If String.IsNullOrEmpty(theString.Trim) Then Exit Sub
                If Mid(theString, 1, 8).Trim <> "" Then
                    AddObject(Mid(theString, 1, 8))
                End If
                If Mid(theString, 10, 8).Trim <> "" Then
                    AddObject(Mid(theString, 10, 8))
                End If
                If Mid(theString, 19, 8).Trim <> "" Then
                    AddObject(Mid(theString, 19, 8))
                End If
                If Mid(theString, 28, 8).Trim <> "" Then
                    AddObject(Mid(theString, 28, 8))
                End If
                If Mid(theString, 37, 8).Trim <> "" Then
                    AddObject(Mid(theString, 37, 8))
                End If
                If Mid(theString, 46, 8).Trim <> "" Then
                    AddObject(Mid(theString, 46, 8))
                End If

            Catch ex As Exception
            End Try
        End Sub
        ''' <summary>
        ''' Returns the shared list itself, so callers see later reloads, and any change they make
        ''' affects every instance.
        ''' </summary>
        Public ReadOnly Property ValidObjects() As List(Of Integer)
            Get
                Return _AccountObjects
            End Get
        End Property

        ''' <summary>
        ''' Converts a code with CInt and ignores any code that fails. An existing copy is removed
        ''' before inserting at the front, so the list has no duplicates and the most recently
        ''' parsed code comes first. Example: parsing 00001234, then 00005678, then 00001234 leaves
        ''' [1234, 5678].
        ''' </summary>
        Private Sub AddObject(ByVal code As String)
            Try
                Dim obj As Integer = CInt(code)
                If _AccountObjects.Contains(obj) Then
                    _AccountObjects.Remove(obj)
                End If
                _AccountObjects.Insert(0, obj)
            Catch ex As Exception

            End Try

        End Sub
        Public ReadOnly Property Initialized() As Boolean
            Get
                Return _initialized
            End Get
        End Property


    End Structure

    ''' <summary>
    ''' Overlap settings from POSOLAP: 1-based character 1 "Y" enables overlap, characters 2-3 give
    ''' the maximum days and character 4 "Y" sets UsePositionValue. Example: "Y30N" gives overlap
    ''' on, 30 days and UsePositionValue off.
    ''' </summary>
    Friend Structure USERSEC_POSOLAP
        Private _OverlapEnabled As Boolean
        Private _MaximumDays As Integer
        Private _UsePositionValue As Boolean
        Private _initialized As Boolean
        Public Sub Initialize()
            Try
                ' Defaults are reset on every Initialize because the parse only ever switches
                ' flags on, so values from an earlier read would otherwise survive.
                _OverlapEnabled = False
                _MaximumDays = 99
                _UsePositionValue = False
                Dim usersecBuffer As String = ""
                usersecBuffer = ProcessRequestForUSERSEC("POSOLAP", 1, 70).PadRight(50, " "c)
                FromString(usersecBuffer)
                _initialized = True
            Catch ex As Exception
            End Try
        End Sub
        Private Sub FromString(ByVal theString As String)
            Try
                If String.IsNullOrEmpty(theString.Trim) Then Exit Sub
                If Mid(theString, 1, 1).Trim = "Y" Then
                    _OverlapEnabled = True
                End If
                ' A blank pair keeps 99; a non-numeric pair makes CInt throw, and the inner Catch
                ' keeps 99 while parsing goes on to character 4.
                If Mid(theString, 2, 2).Trim <> "" Then
                    Try
                        _MaximumDays = CInt(Mid(theString, 2, 2))
                    Catch ex As Exception

                    End Try
                End If
                If Mid(theString, 4, 1).Trim = "Y" Then
                    _UsePositionValue = True
                End If
            Catch ex As Exception
            End Try
        End Sub
        Public ReadOnly Property Initialized() As Boolean
            Get
                Return _initialized
            End Get
        End Property
        Public ReadOnly Property OverlapEnabled() As Boolean
            Get
                Return _OverlapEnabled
            End Get
        End Property
        Public ReadOnly Property MaximumDays() As Integer
            Get
                Return _MaximumDays
            End Get
        End Property
        Public ReadOnly Property UsePositionValue() As Boolean
            Get
                Return _UsePositionValue
            End Get
        End Property

    End Structure


#Region "Pers Costing"

    ''' <summary>
    ''' Approval settings for one fiscal year from PCEAD followed by the year. State is Shared and
    ''' caches a single year: every property calls Initialize, which rereads only when the year
    ''' differs from the one last loaded, so alternating between two years rereads each time.
    ''' </summary>
    Public Class USERSEC_PCEAD
        Private Sub New()
        End Sub

        Private Const _ID = "PCEAD"

        Private Shared _Buffer As String = Nothing
        Private Shared _CurrFY As String = ""

        Public Enum AppMode
            MemoOnly
            Required
            EnteredReqired
        End Enum

        Private Shared _ApprovalMode As AppMode = AppMode.MemoOnly
        Private Shared _NumberOfApprovers As Integer = 0
        Private Shared _UsesOdometer As Boolean = False

        Public Shared Sub Initialize(ByVal FY As String)
            ' The year is recorded before reading, so if the read throws, the next call with the
            ' same year does not retry and returns the defaults set below.
            If FY <> _CurrFY Then
                _CurrFY = FY
                _ApprovalMode = AppMode.MemoOnly
                _NumberOfApprovers = 0
                _UsesOdometer = False
                ' Defaults are restored before reading, so a blank entry for the new year yields
                ' MemoOnly, 0 approvers and no odometer.
                _Buffer = ProcessRequestForUSERSEC(_ID & FY, 1, 70).PadRight(60, " "c)
                FromString(_Buffer)
            End If
        End Sub
        ''' <summary>
        ''' 1-based character 1 picks the mode ("1" Required, "2" EnteredReqired, anything else
        ''' MemoOnly), character 2 is the approver count, accepted only from 1 to 5, and character 3
        ''' "Y" or "y" enables the odometer. A count outside that range becomes 0 and forces
        ''' MemoOnly. Example: "23Y" gives EnteredReqired, 3 approvers and odometer on, while "27"
        ''' gives MemoOnly with 0 approvers.
        ''' </summary>
        Private Shared Sub FromString(str As String)
            If String.IsNullOrEmpty(Trim(str)) Then Exit Sub
            Try
                Select Case Mid(str, 1, 1)
                    Case "1"
                        _ApprovalMode = AppMode.Required
                    Case "2"
                        _ApprovalMode = AppMode.EnteredReqired
                    Case Else
                        _ApprovalMode = AppMode.MemoOnly
                End Select
                Dim cnt As Integer = 0
                Try
                    ' A character that CInt cannot convert leaves the count at 0.
                    cnt = CInt(Mid(str, 2, 1))
                Catch ex As Exception
                End Try

                If cnt < 6 And cnt > 0 Then
                    _NumberOfApprovers = cnt
                Else
                    _NumberOfApprovers = 0
                End If
                If _NumberOfApprovers = 0 Then
                    _ApprovalMode = AppMode.MemoOnly
                End If

                If Mid(str, 3, 1).ToUpper = "Y" Then
                    _UsesOdometer = True
                Else
                    _UsesOdometer = False
                End If

            Catch ex As Exception
            End Try
        End Sub

        Public Shared ReadOnly Property Buffer(ByVal FY As String) As String
            Get
                Initialize(FY)
                Return _Buffer
            End Get
        End Property
        Public Shared ReadOnly Property UsersecID(ByVal FY As String) As String
            Get
                Initialize(FY)
                Return _ID
            End Get
        End Property
        Public Shared ReadOnly Property ApprovalMode(ByVal FY As String) As AppMode
            Get
                Initialize(FY)
                Return _ApprovalMode
            End Get
        End Property
        Public Shared ReadOnly Property NumberOfApprovers(ByVal FY As String) As Integer
            Get
                Initialize(FY)
                Return _NumberOfApprovers
            End Get
        End Property
        Public Shared ReadOnly Property UsesOdometer(ByVal FY As String) As Boolean
            Get
                Initialize(FY)
                Return _UsesOdometer
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Display names for the five approval levels of a fiscal year, read from PCEAN plus the year
    ''' plus the level number, and cached for one year as in USERSEC_PCEAD.
    ''' </summary>
    Public Class USERSEC_PCEAN
        Private Sub New()
        End Sub

        Private Const _ID = "PCEAN"

        Private Shared _Buffer As String = Nothing
        Private Shared _CurrFY As String = ""

        Friend Structure NameLayout
            Public Name As String
            Public AbbrName As String
            Public MediumName As String
        End Structure

        Private Shared _ApprovalNames() As NameLayout

        Public Shared Sub Initialize(ByVal FY As String)
            If FY <> _CurrFY Then
                _CurrFY = FY
                ReDim _ApprovalNames(4)
                Dim i As Integer
                For i = 0 To 4
                    ' Arithmetic + is evaluated before &, so the key ends in the level number 1 to
                    ' 5; _Buffer is overwritten each pass and ends holding the fifth level's text.
                    _Buffer = ProcessRequestForUSERSEC(_ID & FY & i + 1, 1, 70).PadRight(60, " "c)
                    ' Each entry holds a full name at 1-based positions 1-30, an abbreviation at
                    ' 32-39 and a medium name from 41 onward; blank parts get placeholder text, so
                    ' no loaded level has an empty name.
                    _ApprovalNames(i).Name = Mid(_Buffer, 1, 30).Trim
                    If _ApprovalNames(i).Name.Trim = "" Then
                        _ApprovalNames(i).Name = " * Not Defined * "
                    End If
                    _ApprovalNames(i).AbbrName = Mid(_Buffer, 32, 8).Trim
                    If _ApprovalNames(i).AbbrName.Trim = "" Then
                        _ApprovalNames(i).AbbrName = "Not Def"
                    End If
                    _ApprovalNames(i).MediumName = Mid(_Buffer, 41, 52).Trim
                    If _ApprovalNames(i).MediumName.Trim = "" Then
                        _ApprovalNames(i).MediumName = "Not Defined"
                    End If
                Next i
            End If
        End Sub

        Public Shared ReadOnly Property UsersecID(ByVal FY As String) As String
            Get
                Initialize(FY)
                Return _ID
            End Get
        End Property
        Public Shared ReadOnly Property ApprovalNames(ByVal FY As String) As NameLayout()
            Get
                Initialize(FY)
                Return _ApprovalNames
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Approval rights for one fiscal year from PCEAC: whether adding needs approval and, for each
    ''' of five approval levels, whether the user can approve or approve and remove. Cached per year
    ''' in Shared fields as in USERSEC_PCEAD, with every mode reset to NoApproval before each
    ''' reread.
    ''' </summary>
    Public Class USERSEC_PCEAC
        Private Sub New()
        End Sub
        Private Const _ID = "PCEAC"

        Private Shared _Buffer As String = Nothing
        Private Shared _CurrFY As String = ""

        Public Enum ModeForAdd
            NoApproval
            ApprovalRequired
        End Enum
        Public Enum AppMode
            NoApproval
            CanApprove
            CanApproveAndRemove
        End Enum

        Private Shared _AddMode As ModeForAdd = ModeForAdd.NoApproval
        Private Shared _ApprovalMode1 As AppMode = AppMode.NoApproval
        Private Shared _ApprovalMode2 As AppMode = AppMode.NoApproval
        Private Shared _ApprovalMode3 As AppMode = AppMode.NoApproval
        Private Shared _ApprovalMode4 As AppMode = AppMode.NoApproval
        Private Shared _ApprovalMode5 As AppMode = AppMode.NoApproval

        Public Shared Sub Initialize(ByVal FY As String)
            If FY <> _CurrFY Then
                _CurrFY = FY
                _AddMode = ModeForAdd.NoApproval
                _ApprovalMode1 = AppMode.NoApproval
                _ApprovalMode2 = AppMode.NoApproval
                _ApprovalMode3 = AppMode.NoApproval
                _ApprovalMode4 = AppMode.NoApproval
                _ApprovalMode5 = AppMode.NoApproval
                _Buffer = ProcessRequestForUSERSEC(_ID & FY, 1, 70).PadRight(60, " "c)
                FromString(_Buffer)
            End If
        End Sub
        ''' <summary>
        ''' 1-based character 1 "1" requires approval on add; characters 2-6 map to levels 1-5, with
        ''' "1" CanApprove, "2" CanApproveAndRemove and anything else NoApproval. Example: "1210"
        ''' gives add approval required, level 1 CanApproveAndRemove, level 2 CanApprove and level 3
        ''' NoApproval, and the padded blanks leave levels 4-5 NoApproval.
        ''' </summary>
        Private Shared Sub FromString(str As String)
            If String.IsNullOrEmpty(Trim(str)) Then Exit Sub
            Try
                Dim itm As String
                itm = Mid(str, 1, 1)
                Select Case itm
                    Case "1"
                        _AddMode = ModeForAdd.ApprovalRequired
                    Case Else
                        _AddMode = ModeForAdd.NoApproval
                End Select


                itm = Mid(str, 2, 1)
                Select Case itm
                    Case "1"
                        _ApprovalMode1 = AppMode.CanApprove
                    Case "2"
                        _ApprovalMode1 = AppMode.CanApproveAndRemove
                    Case Else
                        _ApprovalMode1 = AppMode.NoApproval
                End Select

                itm = Mid(str, 3, 1)
                Select Case itm
                    Case "1"
                        _ApprovalMode2 = AppMode.CanApprove
                    Case "2"
                        _ApprovalMode2 = AppMode.CanApproveAndRemove
                    Case Else
                        _ApprovalMode2 = AppMode.NoApproval
                End Select

                itm = Mid(str, 4, 1)
                Select Case itm
                    Case "1"
                        _ApprovalMode3 = AppMode.CanApprove
                    Case "2"
                        _ApprovalMode3 = AppMode.CanApproveAndRemove
                    Case Else
                        _ApprovalMode3 = AppMode.NoApproval
                End Select

                itm = Mid(str, 5, 1)
                Select Case itm
                    Case "1"
                        _ApprovalMode4 = AppMode.CanApprove
                    Case "2"
                        _ApprovalMode4 = AppMode.CanApproveAndRemove
                    Case Else
                        _ApprovalMode4 = AppMode.NoApproval
                End Select
                itm = Mid(str, 6, 1)
                Select Case itm
                    Case "1"
                        _ApprovalMode5 = AppMode.CanApprove
                    Case "2"
                        _ApprovalMode5 = AppMode.CanApproveAndRemove
                    Case Else
                        _ApprovalMode5 = AppMode.NoApproval
                End Select


            Catch ex As Exception
            End Try
        End Sub
        Public Shared ReadOnly Property Buffer(ByVal FY As String) As String
            Get
                Initialize(FY)
                Return _Buffer
            End Get
        End Property
        Public Shared ReadOnly Property UsersecID(ByVal FY As String) As String
            Get
                Initialize(FY)
                Return _ID
            End Get
        End Property
        Public Shared ReadOnly Property AddMode(ByVal FY As String) As ModeForAdd
            Get
                Initialize(FY)
                Return _AddMode
            End Get
        End Property
        Public Shared ReadOnly Property ApprovalMode1(ByVal FY As String) As AppMode
            Get
                Initialize(FY)
                Return _ApprovalMode1
            End Get
        End Property
        Public Shared ReadOnly Property ApprovalMode2(ByVal FY As String) As AppMode
            Get
                Initialize(FY)
                Return _ApprovalMode2
            End Get
        End Property
        Public Shared ReadOnly Property ApprovalMode3(ByVal FY As String) As AppMode
            Get
                Initialize(FY)
                Return _ApprovalMode3
            End Get
        End Property
        Public Shared ReadOnly Property ApprovalMode4(ByVal FY As String) As AppMode
            Get
                Initialize(FY)
                Return _ApprovalMode4
            End Get
        End Property
        Public Shared ReadOnly Property ApprovalMode5(ByVal FY As String) As AppMode
            Get
                Initialize(FY)
                Return _ApprovalMode5
            End Get
        End Property


    End Class

    ''' <summary>
    ''' Same layout and per-year caching as USERSEC_PCEAD, read from PCSAD, except that the approver
    ''' count is accepted only from 1 to 3.
    ''' </summary>
    Public Class USERSEC_PCSAD
        Private Sub New()
        End Sub

        Private Const _ID = "PCSAD"

        Private Shared _Buffer As String = Nothing
        Private Shared _CurrFY As String = ""

        Public Enum AppMode
            MemoOnly
            Required
            EnteredReqired
        End Enum

        Private Shared _ApprovalMode As AppMode = AppMode.MemoOnly
        Private Shared _NumberOfApprovers As Integer = 0
        Private Shared _UsesOdometer As Boolean = False

        Public Shared Sub Initialize(ByVal FY As String)
            ' Unlike USERSEC_PCEAD, the fields are not reset before parsing, so when the new
            ' year's entry is blank the previous year's mode, count and odometer setting remain.
            If FY <> _CurrFY Then
                _CurrFY = FY
                _Buffer = ProcessRequestForUSERSEC(_ID & FY, 1, 70).PadRight(60, " "c)
                FromString(_Buffer)
            End If
        End Sub
        Private Shared Sub FromString(str As String)
            If String.IsNullOrEmpty(Trim(str)) Then Exit Sub
            Try
                Select Case Mid(str, 1, 1)
                    Case "1"
                        _ApprovalMode = AppMode.Required
                    Case "2"
                        _ApprovalMode = AppMode.EnteredReqired
                    Case Else
                        _ApprovalMode = AppMode.MemoOnly
                End Select
                Dim cnt As Integer = 0
                Try
                    cnt = CInt(Mid(str, 2, 1))
                Catch ex As Exception
                End Try

                ' Example: "14Y" gives Required at first, but a count of 4 is rejected, so the
                ' count becomes 0, the mode falls back to MemoOnly and the odometer is on.
                If cnt < 4 And cnt > 0 Then
                    _NumberOfApprovers = cnt
                Else
                    _NumberOfApprovers = 0
                End If
                If _NumberOfApprovers = 0 Then
                    _ApprovalMode = AppMode.MemoOnly
                End If

                If Mid(str, 3, 1).ToUpper = "Y" Then
                    _UsesOdometer = True
                Else
                    _UsesOdometer = False
                End If

            Catch ex As Exception
            End Try
        End Sub

        Public Shared ReadOnly Property Buffer(ByVal FY As String) As String
            Get
                Initialize(FY)
                Return _Buffer
            End Get
        End Property
        Public Shared ReadOnly Property UsersecID(ByVal FY As String) As String
            Get
                Initialize(FY)
                Return _ID
            End Get
        End Property
        Public Shared ReadOnly Property ApprovalMode(ByVal FY As String) As AppMode
            Get
                Initialize(FY)
                Return _ApprovalMode
            End Get
        End Property
        Public Shared ReadOnly Property NumberOfApprovers(ByVal FY As String) As Integer
            Get
                Initialize(FY)
                Return _NumberOfApprovers
            End Get
        End Property
        Public Shared ReadOnly Property UsesOdometer(ByVal FY As String) As Boolean
            Get
                Initialize(FY)
                Return _UsesOdometer
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Names for three approval levels from PCSAN plus the year plus 1-3, parsed and
    ''' placeholder-filled as in USERSEC_PCEAN and cached for one year.
    ''' </summary>
    Public Class USERSEC_PCSAN

        Private Sub New()
        End Sub

        Private Const _ID = "PCSAN"

        Private Shared _Buffer As String = Nothing
        Private Shared _CurrFY As String = ""

        Friend Structure NameLayout
            Public Name As String
            Public AbbrName As String
            Public MediumName As String
        End Structure

        Private Shared _ApprovalNames() As NameLayout

        Public Shared Sub Initialize(ByVal FY As String)
            If FY <> _CurrFY Then
                _CurrFY = FY
                ' The array has five slots but only 0-2 are loaded, so slots 3 and 4 hold
                ' NameLayout values whose fields are Nothing.
                ReDim _ApprovalNames(4)
                Dim i As Integer
                For i = 0 To 2
                    ' The key ends in 1 to 3 for the same operator-precedence reason as in
                    ' USERSEC_PCEAN.
                    _Buffer = ProcessRequestForUSERSEC(_ID & FY & i + 1, 1, 70).PadRight(60, " "c)
                    _ApprovalNames(i).Name = Mid(_Buffer, 1, 30).Trim
                    If _ApprovalNames(i).Name.Trim = "" Then
                        _ApprovalNames(i).Name = " * Not Defined * "
                    End If
                    _ApprovalNames(i).AbbrName = Mid(_Buffer, 32, 8).Trim
                    If _ApprovalNames(i).AbbrName.Trim = "" Then
                        _ApprovalNames(i).AbbrName = "Not Def"
                    End If
                    _ApprovalNames(i).MediumName = Mid(_Buffer, 41, 52).Trim
                    If _ApprovalNames(i).MediumName.Trim = "" Then
                        _ApprovalNames(i).MediumName = "Not Defined"
                    End If
                Next i
            End If
        End Sub

        Public Shared ReadOnly Property UsersecID(ByVal FY As String) As String
            Get
                Initialize(FY)
                Return _ID
            End Get
        End Property
        Public Shared ReadOnly Property ApprovalNames(ByVal FY As String) As NameLayout()
            Get
                Initialize(FY)
                Return _ApprovalNames
            End Get
        End Property

    End Class
    ''' <summary>
    ''' Approval rights from PCSAC for three levels: 1-based character 1 controls approval on add
    ''' and characters 2-4 map to levels 1-3, read with the same codes and per-year caching as
    ''' USERSEC_PCEAC.
    ''' </summary>
    Public Class USERSEC_PCSAC
        Private Sub New()
        End Sub
        Private Const _ID = "PCSAC"

        Private Shared _Buffer As String = Nothing
        Private Shared _CurrFY As String = ""

        Public Enum ModeForAdd
            NoApproval
            ApprovalRequired
        End Enum
        Public Enum AppMode
            NoApproval
            CanApprove
            CanApproveAndRemove
        End Enum

        Private Shared _AddMode As ModeForAdd = ModeForAdd.NoApproval
        Private Shared _ApprovalMode1 As AppMode = AppMode.NoApproval
        Private Shared _ApprovalMode2 As AppMode = AppMode.NoApproval
        Private Shared _ApprovalMode3 As AppMode = AppMode.NoApproval

        Public Shared Sub Initialize(ByVal FY As String)
            If FY <> _CurrFY Then
                _CurrFY = FY
                _AddMode = ModeForAdd.NoApproval
                _ApprovalMode1 = AppMode.NoApproval
                _ApprovalMode2 = AppMode.NoApproval
                _ApprovalMode3 = AppMode.NoApproval
                _Buffer = ProcessRequestForUSERSEC(_ID & FY, 1, 70).PadRight(60, " "c)
                FromString(_Buffer)
            End If
        End Sub
        Private Shared Sub FromString(str As String)
            If String.IsNullOrEmpty(Trim(str)) Then Exit Sub
            Try
                Dim itm As String
                itm = Mid(str, 1, 1)
                Select Case itm
                    Case "1"
                        _AddMode = ModeForAdd.ApprovalRequired
                    Case Else
                        _AddMode = ModeForAdd.NoApproval
                End Select


                itm = Mid(str, 2, 1)
                Select Case itm
                    Case "1"
                        _ApprovalMode1 = AppMode.CanApprove
                    Case "2"
                        _ApprovalMode1 = AppMode.CanApproveAndRemove
                    Case Else
                        _ApprovalMode1 = AppMode.NoApproval
                End Select

                itm = Mid(str, 3, 1)
                Select Case itm
                    Case "1"
                        _ApprovalMode2 = AppMode.CanApprove
                    Case "2"
                        _ApprovalMode2 = AppMode.CanApproveAndRemove
                    Case Else
                        _ApprovalMode2 = AppMode.NoApproval
                End Select

                itm = Mid(str, 4, 1)
                Select Case itm
                    Case "1"
                        _ApprovalMode3 = AppMode.CanApprove
                    Case "2"
                        _ApprovalMode3 = AppMode.CanApproveAndRemove
                    Case Else
                        _ApprovalMode3 = AppMode.NoApproval
                End Select
            Catch ex As Exception
            End Try
        End Sub
        Public Shared ReadOnly Property Buffer(ByVal FY As String) As String
            Get
                Initialize(FY)
                Return _Buffer
            End Get
        End Property
        Public Shared ReadOnly Property UsersecID(ByVal FY As String) As String
            Get
                Initialize(FY)
                Return _ID
            End Get
        End Property
        Public Shared ReadOnly Property AddMode(ByVal FY As String) As ModeForAdd
            Get
                Initialize(FY)
                Return _AddMode
            End Get
        End Property
        Public Shared ReadOnly Property ApprovalMode1(ByVal FY As String) As AppMode
            Get
                Initialize(FY)
                Return _ApprovalMode1
            End Get
        End Property
        Public Shared ReadOnly Property ApprovalMode2(ByVal FY As String) As AppMode
            Get
                Initialize(FY)
                Return _ApprovalMode2
            End Get
        End Property
        Public Shared ReadOnly Property ApprovalMode3(ByVal FY As String) As AppMode
            Get
                Initialize(FY)
                Return _ApprovalMode3
            End Get
        End Property

    End Class

#End Region

#Region "OTHER Tabled Usersecs"

    ''' <summary>
    ''' Benefit codes for a district from BENTBL followed by the district, exposed as a one-column
    ''' DataTable. Shared state caches one district: Buffer, UsersecID and BenefitTable reload on a
    ''' district change, while BenefitCopyTable returns the last copy without loading.
    ''' </summary>
    Public Class USERSEC_BENTBL
        Private Sub New()
        End Sub

        Private Const _ID = "BENTBL"

        Private Shared _Buffer As String = Nothing
        Private Shared _CurrDistrict As String = ""
        Private Shared _BenefitTable As New DataTable("_BenefitTable")
        Private Shared _BenefitCopyTable As New DataTable("_BenefitCopyTable")

        Public Shared Function Initialize(ByVal strDistrict As String) As String
            ' Returns early when the district is already loaded; the return value is always an
            ' empty string.
            If strDistrict = _CurrDistrict Then Return ""
            With _BenefitTable
                Try
                    .Clear()
                Catch ex As Exception
                End Try
                ' The Value column is added only on the first load; later loads reuse the cleared
                ' table, so a reference a caller already holds shows the new district's rows.
                If Not .Columns.Contains("Value") Then .Columns.Add("Value")
            End With
            _CurrDistrict = strDistrict
            _Buffer = ProcessRequestForUSERSEC(_ID & strDistrict, 1, 70).PadRight(60, " "c)
            FromString(_Buffer)
            Return ""
        End Function

        ''' <summary>
        ''' Rebuilds the table with a fixed first row "0" followed by one row per character of the
        ''' trimmed entry, inner spaces included. Example: an entry "AB C" gives rows "0", "A", "B",
        ''' " " and "C", and a blank entry leaves only the "0" row.
        ''' </summary>
        Private Shared Function FromString(ByVal str As String) As String
            _BenefitTable.Rows.Clear()
            Dim NewRow As DataRow = _BenefitTable.NewRow
            NewRow("Value") = "0"
            _BenefitTable.Rows.Add(NewRow)
            If String.IsNullOrEmpty(Trim(str)) Then
                ' Copy creates a new DataTable each time, so a reference taken from
                ' BenefitCopyTable earlier keeps the old district's rows.
                _BenefitCopyTable = _BenefitTable.Copy()
                Return ""
            Else
                Dim Chars As Char() = str.Trim.ToCharArray
                For Each Item As Char In Chars
                    NewRow = _BenefitTable.NewRow
                    NewRow("Value") = Item
                    _BenefitTable.Rows.Add(NewRow)
                Next
                _BenefitCopyTable = _BenefitTable.Copy()
            End If

            Return ""
        End Function

        Public Shared ReadOnly Property Buffer(ByVal strDistrict As String) As String
            Get
                Initialize(strDistrict)
                Return _Buffer
            End Get
        End Property
        Public Shared ReadOnly Property UsersecID(ByVal strDistrict As String) As String
            Get
                Initialize(strDistrict)
                Return _ID
            End Get
        End Property
        Public Shared ReadOnly Property BenefitTable(ByVal strDistrict As String) As DataTable
            Get
                Initialize(strDistrict)
                Return _BenefitTable
            End Get
        End Property
        ''' <summary>
        ''' Does not call Initialize: before another member has loaded a district it returns the
        ''' initial table, which has no columns.
        ''' </summary>
        Public Shared ReadOnly Property BenefitCopyTable(ByVal strDistrict As String) As DataTable
            Get
                Return _BenefitCopyTable
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Docking flag from ABTSUB, loaded once: after the first read _Buffer is not Nothing and
    ''' Initialize returns at once, so later changes to the entry are not seen.
    ''' </summary>
    Public Class USERSEC_ABTSUB
        Private Sub New()
        End Sub
        Private Const _ID = "ABTSUB"

        Private Shared _Buffer As String = Nothing
        Private Shared _Docking As Boolean

        Public Shared Function Initialize() As String
            If _Buffer IsNot Nothing Then Return ""
            _Buffer = ProcessRequestForUSERSEC(_ID, 1, 70).PadRight(60, " "c)
            FromString(_Buffer)
            Return ""
        End Function

        Private Shared Function FromString(ByVal str As String) As String
            ' Only "Y" in the first position turns docking on; a blank or any other character
            ' leaves it off.
            If Mid(str, 1, 1) = "Y" Then
                _Docking = True
            Else
                _Docking = False
            End If
            Return ""
        End Function

        Public Shared ReadOnly Property Buffer(ByVal strDistrict As String) As String
            Get
                Initialize()
                Return _Buffer
            End Get
        End Property
        Public Shared ReadOnly Property UsersecID As String
            Get
                Initialize()
                Return _ID
            End Get
        End Property
        Public Shared ReadOnly Property Docking As Boolean
            Get
                Initialize()
                Return _Docking
            End Get
        End Property
    End Class

#End Region


#Region "OTHER Single Char Usersecs"

    ''' <summary>
    ''' Plan-mode flag from PDMODE, read once by the shared constructor on first use of the class; a
    ''' first character of "P" in either case sets it, and anything else leaves it False.
    ''' </summary>
    Public Class USERSEC_PDMODE
        Public Const ID As String = "PDMODE"

        Private Shared _isPlanMode As Boolean = False

        Private Sub New()
        End Sub

        Shared Sub New()
            Parse(ProcessRequestForUSERSEC(ID, 1, 70))
        End Sub

        Private Shared Sub Parse(ByVal str As String)
            Try
                If String.IsNullOrEmpty(Trim(str)) Then Exit Sub
                If Mid(str.ToUpper, 1, 1) = "P" Then
                    _isPlanMode = True
                End If
            Catch ex As Exception
            End Try
        End Sub

        Public Shared ReadOnly Property isPlanMode As Boolean
            Get
                Try
                    Return _isPlanMode
                Catch ex As Exception
                    Return False
                End Try
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Exposes the raw PAYCTL entry, read once by the shared constructor and padded to 60
    ''' characters; no fields are parsed here.
    ''' </summary>
    Public Class USERSEC_PAYCTL
        Public Const ID As String = "PAYCTL"

        ''' <summary>
        ''' Starts as sixty spaces and keeps that value if the read in the shared constructor
        ''' throws.
        ''' </summary>
        Private Shared _holdBuffer As String = Space(60)

        Private Sub New()
        End Sub

        Shared Sub New()
            Try
                _holdBuffer = ProcessRequestForUSERSEC(ID, 1, 70).PadRight(60, " "c)
            Catch ex As Exception
            End Try

        End Sub

        Public Shared ReadOnly Property Buffer As String
            Get
                Try
                    Return _holdBuffer
                Catch ex As Exception
                    Return Space(60)
                End Try
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Mass-change editing flag from WCMCO plus UserDiNo left-padded to three characters, read once
    ''' by the shared constructor; a first character of "Y" in either case allows editing.
    ''' </summary>
    Public Class USERSEC_WCMCOxxx

        Private Const holdID As String = "WCMCO"
        Private Shared holdBuffer As String = Nothing
        Private Shared _AllowEditingMassChange As Boolean = False

        Private Sub New()
        End Sub

        Shared Sub New()
            ' Example: UserDiNo "12" reads WCMCO012; if that entry is blank WCMCO000 is read
            ' instead, and if both are blank the flag stays False.
            holdBuffer = ProcessRequestForUSERSEC(holdID & UserDiNo.PadLeft(3, "0"c), 1, 70).PadRight(60, " "c)
            If holdBuffer.Trim = "" Then
                holdBuffer = ProcessRequestForUSERSEC("WCMCO000", 1, 70).PadRight(60, " "c)
            End If
            Parse(holdBuffer)
        End Sub

        Private Shared Sub Parse(ByVal str As String)
            Try
                If String.IsNullOrEmpty(Trim(str)) Then Exit Sub
                If Mid(str.ToUpper, 1, 1) = "Y" Then
                    _AllowEditingMassChange = True
                End If
            Catch ex As Exception
            End Try
        End Sub
        Public Shared ReadOnly Property AllowEditingMassChange As Boolean
            Get
                Return _AllowEditingMassChange
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Four flags from BM0010CA read once by the shared constructor: "Y" in either case at 1-based
    ''' characters 1-4 sets CanChangeDistrict, CanSaveGlobalDistrict, CanEnterNoBU and
    ''' LevelCanBeBlank in that order.
    ''' </summary>
    Public Class USERSEC_BM0010CA
        Public Const ID As String = "BM0010CA"

        Private Shared _CanChangeDistrict As Boolean = False
        Private Shared _CanSaveGlobalDistrict As Boolean = False
        Private Shared _CanEnterNoBU As Boolean = False
        Private Shared _LevelCanBeBlank As Boolean = False

        Private Sub New()
        End Sub

        Shared Sub New()
            Parse(ProcessRequestForUSERSEC(ID, 1, 70))
        End Sub

        Private Shared Sub Parse(ByVal str As String)
            Try
                If String.IsNullOrEmpty(Trim(str)) Then Exit Sub
                If Mid(str.ToUpper, 1, 1) = "Y" Then
                    _CanChangeDistrict = True
                End If
                If Mid(str.ToUpper, 2, 1) = "Y" Then
                    _CanSaveGlobalDistrict = True
                End If
                If Mid(str.ToUpper, 3, 1) = "Y" Then
                    _CanEnterNoBU = True
                End If
                If Mid(str.ToUpper, 4, 1) = "Y" Then
                    _LevelCanBeBlank = True
                End If
            Catch ex As Exception
            End Try
        End Sub

        Public Shared ReadOnly Property CanChangeDistrict As Boolean
            Get
                Try
                    Return _CanChangeDistrict
                Catch ex As Exception
                    Return False
                End Try
            End Get
        End Property
        Public Shared ReadOnly Property CanSaveGlobalDistrict As Boolean
            Get
                Try
                    Return _CanSaveGlobalDistrict
                Catch ex As Exception
                    Return False
                End Try
            End Get
        End Property
        Public Shared ReadOnly Property CanEnterNoBU As Boolean
            Get
                Try
                    Return _CanEnterNoBU
                Catch ex As Exception
                    Return False
                End Try
            End Get
        End Property

        Public Shared ReadOnly Property LevelCanBeBlank As Boolean
            Get
                Try
                    Return _LevelCanBeBlank
                Catch ex As Exception
                    Return False
                End Try
            End Get
        End Property
    End Class

    ''' <summary>
    ''' BaseParticipation comes from the first two characters of BMCAP, uppercased and read once; a
    ''' wholly blank entry leaves the value Nothing.
    ''' </summary>
    Public Class USERSEC_BMCAP
        Public Const ID As String = "BMCAP"

        Private Shared _BaseParticipation As String

        Private Sub New()
        End Sub

        Shared Sub New()
            Parse(ProcessRequestForUSERSEC(ID, 1, 70))
        End Sub

        Private Shared Sub Parse(ByVal str As String)
            Try
                If String.IsNullOrEmpty(Trim(str)) Then Exit Sub
                _BaseParticipation = Mid(str.ToUpper, 1, 2)
                ' Mid keeps the two characters untrimmed, so only exactly two spaces trigger the
                ' "BU" default, while a one-character entry yields a one-character value.
                If _BaseParticipation = "  " Then
                    _BaseParticipation = "BU"
                End If
            Catch ex As Exception
            End Try
        End Sub

        Public Shared ReadOnly Property BaseParticipation As String
            Get
                Try
                    Return _BaseParticipation
                Catch ex As Exception
                    Return ""
                End Try
            End Get
        End Property
    End Class

#End Region


#Region "Input Fields"
    ''' <summary>
    ''' Input-field settings from BMFLDM read once by the shared constructor: a one-character label,
    ''' required and separate-values flags, and up to twenty two-character value codes exposed as
    ''' space-led strings and as DataTables.
    ''' </summary>
    Public Class USERSEC_BMFLDM
        Public Const ID As String = "BMFLDM"
        Private Shared _MLabel As String = ""
        Private Shared _MRequired As Boolean = False
        Private Shared _SeparateValues As Boolean = False
        Private Shared _DTFirstCharacter As New DataTable("_DTFirstCharacter")
        Private Shared _DTSecondCharacter As New DataTable("_DTSecondCharacter")
        Private Shared _DTCombined As New DataTable("_DTCombined")
        Private Shared _StrCombined As String
        Private Shared _StrFirstCharacter As String
        Private Shared _StrSecondCharacter As String
        Private Const _Value As String = "value"

        Private Sub New()
        End Sub

        Shared Sub New()
            Parse(ProcessRequestForUSERSEC(ID, 1, 70))
        End Sub
        ''' <summary>
        ''' 1-based positions: 1 is the label, 10 "Y" means required, 11 "Y" means separate values,
        ''' then twenty 2-character slots start at 14 (14-15, 16-17, through 52-53). A blank entry
        ''' leaves the tables without columns and the strings Nothing.
        ''' </summary>
        Private Shared Sub Parse(ByVal str As String)
            Try
                If String.IsNullOrEmpty(Trim(str)) Then Exit Sub
                _MLabel = Mid(str, 1, 1)
                If Mid(str.ToUpper, 10, 1) = "Y" Then
                    _MRequired = True
                End If
                If Mid(str.ToUpper, 11, 1) = "Y" Then
                    _SeparateValues = True
                End If

                With _DTFirstCharacter
                    ' The value column is added once and the other two tables are cloned from this
                    ' one, replacing the instances created with the field declarations, so all
                    ' three share the same schema.
                    .Columns.Add(_Value)
                    _DTSecondCharacter = .Clone
                    _DTCombined = .Clone
                    Dim intX As Integer = 0
                    Dim NewRow As DataRow
                    Do
                        ' Only non-blank pairs go into the combined table and string, each string
                        ' value led by a space. Example: slots "AB", "  ", "CD" give StrCombined "
                        ' AB CD".
                        If Trim(Mid(str, 14 + (intX * 2), 2)) <> "" Then
                            NewRow = _DTCombined.NewRow
                            NewRow(_Value) = Mid(str, 14 + (intX * 2), 2)
                            _DTCombined.Rows.Add(NewRow)
                            _StrCombined &= " "
                            _StrCombined &= Mid(str, 14 + (intX * 2), 2)
                        End If
                        Try
                            ' The first- and second-character tables take every slot, blanks
                            ' included, so each ends with twenty rows; slots past the end of the
                            ' entry add empty strings because Mid returns "" there. Example: slot
                            ' "AB" adds "A" and "B".
                            NewRow = _DTFirstCharacter.NewRow
                            NewRow(_Value) = Mid(str, 14 + (intX * 2), 1)
                            _DTFirstCharacter.Rows.Add(NewRow)
                            _StrFirstCharacter &= " "
                            _StrFirstCharacter &= Mid(str, 14 + (intX * 2), 1)
                        Catch ex As Exception
                        End Try
                        Try
                            NewRow = _DTSecondCharacter.NewRow
                            NewRow(_Value) = Mid(str, 14 + (intX * 2) + 1, 1)
                            _DTSecondCharacter.Rows.Add(NewRow)
                            _StrSecondCharacter &= " "
                            _StrSecondCharacter &= Mid(str, 14 + (intX * 2) + 1, 1)
                        Catch ex As Exception
                        End Try
                        intX += 1
                    Loop Until intX = 20
                End With


            Catch ex As Exception
            End Try
        End Sub
        Public Shared ReadOnly Property StrCombined As String
            Get
                Try
                    Return _StrCombined
                Catch ex As Exception
                    Return ""
                End Try
            End Get
        End Property
        Public Shared ReadOnly Property StrFirstCharacter As String
            Get
                Try
                    Return _StrFirstCharacter
                Catch ex As Exception
                    Return ""
                End Try
            End Get
        End Property
        Public Shared ReadOnly Property StrSecondCharacter As String
            Get
                Try
                    Return _StrSecondCharacter
                Catch ex As Exception
                    Return ""
                End Try
            End Get
        End Property
        Public Shared ReadOnly Property MRequired As Boolean
            Get
                Try
                    Return _MRequired
                Catch ex As Exception
                    Return False
                End Try
            End Get
        End Property
        Public Shared ReadOnly Property SeparateValues As Boolean
            Get
                Try
                    Return _SeparateValues
                Catch ex As Exception
                    Return False
                End Try
            End Get
        End Property
        Public Shared ReadOnly Property MLabel As String
            Get
                Try
                    Return _MLabel

                Catch ex As Exception
                    Return ""
                End Try
            End Get
        End Property
        Public Shared ReadOnly Property DTFirstCharacter As DataTable
            Get
                Try
                    Return _DTFirstCharacter
                Catch ex As Exception
                    Return Nothing
                End Try
            End Get
        End Property
        Public Shared ReadOnly Property DTSecondCharacter As DataTable
            Get
                Try
                    Return _DTSecondCharacter
                Catch ex As Exception
                    Return Nothing
                End Try
            End Get
        End Property
        Public Shared ReadOnly Property DTCombined As DataTable
            Get
                Try
                    Return _DTCombined
                Catch ex As Exception
                    Return Nothing
                End Try
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Settings from BMFLDD read once: a one-character label at 1-based position 1, "Y" at position
    ''' 10 for required, and up to twenty single-character valid values at positions 14-33.
    ''' </summary>
    Public Class USERSEC_BMFLDD
        Public Const ID As String = "BMFLDD"
        Private Shared _DLabel As String = ""
        Private Shared _DRequired As Boolean = False
        Private Shared _DTValid As New DataTable("_DTValid")
        Private Shared _StrValid As String
        Private Const _Value As String = "value"

        Private Sub New()
        End Sub

        Shared Sub New()
            Parse(ProcessRequestForUSERSEC(ID, 1, 70))
        End Sub
        Private Shared Sub Parse(ByVal str As String)
            Try
                If String.IsNullOrEmpty(Trim(str)) Then Exit Sub
                _DLabel = Mid(str, 1, 1)
                If Mid(str.ToUpper, 10, 1) = "Y" Then
                    _DRequired = True
                End If

                With _DTValid
                    .Columns.Add(_Value)
                    Dim intX As Integer = 0
                    Dim NewRow As DataRow
                    Do
                        ' Blank positions are skipped, so DTValid and StrValid hold only entered
                        ' characters. Example: "A B" at positions 14-16 gives rows "A" and "B" and
                        ' StrValid " A B".
                        If Trim(Mid(str, 14 + (intX), 1)) <> "" Then
                            Try
                                NewRow = .NewRow
                                NewRow(_Value) = Mid(str, 14 + (intX), 1)
                                .Rows.Add(NewRow)
                            Catch ex As Exception
                            End Try
                            _StrValid &= " "
                            _StrValid &= Mid(str, 14 + (intX), 1)

                        End If

                        intX += 1
                    Loop Until intX = 20
                End With


            Catch ex As Exception
            End Try
        End Sub
        Public Shared ReadOnly Property StrValid As String
            Get
                Try
                    Return _StrValid
                Catch ex As Exception
                    Return ""
                End Try
            End Get
        End Property
        Public Shared ReadOnly Property DLabel As String
            Get
                Try
                    Return _DLabel

                Catch ex As Exception
                    Return ""
                End Try
            End Get
        End Property
        Public Shared ReadOnly Property DRequired As Boolean
            Get
                Try
                    Return _DRequired
                Catch ex As Exception
                    Return False
                End Try
            End Get
        End Property
        Public Shared ReadOnly Property DTValid As DataTable
            Get
                Try
                    Return _DTValid
                Catch ex As Exception
                    Return Nothing
                End Try
            End Get
        End Property
    End Class

#End Region

    ''' <summary>
    ''' Preset rules from POSAPPDF read once: 1-based character 1 is the default rule and character
    ''' 2 the preset value, each a single digit.
    ''' </summary>
    Public Class USERSEC_POSAPPDF
        Public Const ID As String = "POSAPPDF"
        Private Shared _DefaultRule As Integer = 0
        Private Shared _AssignPreset As Integer = 0

        Private Sub New()
        End Sub

        Shared Sub New()
            Parse(ProcessRequestForUSERSEC(ID, 1, 70))
        End Sub
        Private Shared Sub Parse(ByVal str As String)
            Try
                If String.IsNullOrEmpty(Trim(str)) Then Exit Sub
                ' IsNumeric is checked first, so a blank or a letter falls back to 0 instead of
                ' throwing.
                If IsNumeric(Mid(str, 1, 1)) Then
                    _DefaultRule = CInt(Mid(str, 1, 1))
                Else
                    _DefaultRule = 0
                End If
                If IsNumeric(Mid(str, 2, 1)) Then
                    _AssignPreset = CInt(Mid(str, 2, 1))
                Else
                    _AssignPreset = 0
                End If

            Catch ex As Exception
            End Try
        End Sub
        ''' <summary>
        ''' Rule 1 allows assigning and overriding the preset, rule 2 allows assigning only, and any
        ''' other rule allows neither.
        ''' </summary>
        Public Shared ReadOnly Property CanAssignPreset As Boolean
            Get
                If _DefaultRule = 1 OrElse _DefaultRule = 2 Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property
        Public Shared ReadOnly Property CanOverridePreset As Boolean
            Get
                If _DefaultRule = 1 Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property
        Public Shared ReadOnly Property PresetValue As Integer
            Get
                Return _AssignPreset
            End Get
        End Property
    End Class
#Region "GLOBALS"

    ''' <summary>
    ''' Four selection flags from LOFILTER read once by the shared constructor; 1-based characters
    ''' 1-4 must be exactly "Y", since no uppercasing is applied here as it is in several
    ''' neighbouring classes.
    ''' </summary>
    Public Class USERSEC_LOFILTER
        Public Const ID As String = "LOFILTER"
        Private Shared _AllowSelection As Boolean = False
        Private Shared _AllowExisting As Boolean = False
        Private Shared _ForceChange As Boolean = False
        Private Shared _UseLast As Boolean = False

        Private Sub New()
        End Sub

        Shared Sub New()
            Parse(ProcessRequestForUSERSEC(ID, 1, 70))
        End Sub
        Private Shared Sub Parse(ByVal str As String)
            Try
                If String.IsNullOrEmpty(Trim(str)) Then Exit Sub
                If Mid(str, 1, 1) = "Y" Then
                    _AllowSelection = True
                Else
                    _AllowSelection = False
                End If
                If Mid(str, 2, 1) = "Y" Then
                    _AllowExisting = True
                Else
                    _AllowExisting = False
                End If


                If Mid(str, 3, 1) = "Y" Then
                    _ForceChange = True
                Else
                    _ForceChange = False
                End If

                If Mid(str, 4, 1) = "Y" Then
                    _UseLast = True
                Else
                    _UseLast = False
                End If
            Catch ex As Exception
            End Try
        End Sub
        Public Shared ReadOnly Property AllowSelection As Boolean
            Get
                Return _AllowSelection
            End Get
        End Property
        Public Shared ReadOnly Property AllowExisting As Boolean
            Get
                Return _AllowExisting
            End Get
        End Property
        Public Shared ReadOnly Property ForceChange As Boolean
            Get
                Return _ForceChange
            End Get
        End Property
        Public Shared ReadOnly Property UseLast As Boolean
            Get
                Return _UseLast
            End Get
        End Property
    End Class

    ''' <summary>
    ''' HRMFSV flags read once: usersecfound is True whenever the entry is not blank, and "Y" in
    ''' either case at 1-based positions 4 and 5 sets ChangeDistrict and AllowDistrictZero.
    ''' </summary>
    Public Class USERSEC_HRMFSV
        Public Const ID As String = "HRMFSV"
        Private Shared _ChangeDistrict As Boolean = False
        Private Shared _AllowDistrictZero As Boolean = False
        Private Shared _usersecfound As Boolean = False

        Private Sub New()
        End Sub

        Shared Sub New()
            Parse(ProcessRequestForUSERSEC(ID, 1, 70))
        End Sub
        Private Shared Sub Parse(ByVal str As String)
            Try
                If String.IsNullOrEmpty(Trim(str)) Then Exit Sub
                _usersecfound = True
                If Mid(str.ToUpper, 4, 1) = "Y" Then
                    _ChangeDistrict = True
                End If
                If Mid(str.ToUpper, 5, 1) = "Y" Then
                    _AllowDistrictZero = True
                End If
            Catch ex As Exception
            End Try
        End Sub
        Public Shared ReadOnly Property usersecfound As Boolean
            Get
                Try
                    Return _usersecfound
                Catch ex As Exception
                    Return False
                End Try
            End Get
        End Property
        Public Shared ReadOnly Property ChangeDistrict As Boolean
            Get
                Try
                    Return _ChangeDistrict
                Catch ex As Exception
                    Return False
                End Try
            End Get
        End Property
        Public Shared ReadOnly Property AllowDistrictZero As Boolean
            Get
                Try
                    Return _AllowDistrictZero
                Catch ex As Exception
                    Return False
                End Try
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same flags as USERSEC_HRMFSV, but keyed by an ID the caller supplies and read at 1-based
    ''' positions 1 and 2. There is no shared constructor: nothing is read until MFID is set, and
    ''' each set rereads HRMS plus the new value, so the flags always describe the most recently set
    ''' ID.
    ''' </summary>
    Public Class USERSEC_HRMSXXXX
        Public Const constID As String = "HRMS"
        Private Shared strID As String = ""

        Private Shared _usersecfound As Boolean = False
        Private Shared _ChangeDistrict As Boolean = False
        Private Shared _AllowDistrictZero As Boolean = False

        Private Sub New()
        End Sub

        Private Shared Sub Parse(ByVal str As String)
            Try
                ' All three flags are cleared first, so a blank entry for the new ID does not
                ' inherit the previous ID's settings.
                _usersecfound = False
                _ChangeDistrict = False
                _AllowDistrictZero = False
                If String.IsNullOrEmpty(Trim(str)) Then Exit Sub
                _usersecfound = True
                If Mid(str.ToUpper, 1, 1) = "Y" Then
                    _ChangeDistrict = True
                End If
                If Mid(str.ToUpper, 2, 1) = "Y" Then
                    _AllowDistrictZero = True
                End If
            Catch ex As Exception
            End Try
        End Sub
        Public Shared Property MFID As String
            Get
                Return strID
            End Get
            Set(ByVal value As String)
                strID = value
                ' Example: setting MFID to "PP20" reads HRMSPP20 and reparses the flags
                ' immediately.
                Parse(ProcessRequestForUSERSEC(constID & strID, 1, 70))
            End Set
        End Property
        Public Shared ReadOnly Property usersecfound As Boolean
            Get
                Try
                    Return _usersecfound
                Catch ex As Exception
                    Return False
                End Try
            End Get
        End Property
        Public Shared ReadOnly Property ChangeDistrict As Boolean
            Get
                Try
                    Return _ChangeDistrict
                Catch ex As Exception
                    Return False
                End Try
            End Get
        End Property
        Public Shared ReadOnly Property AllowDistrictZero As Boolean
            Get
                Try
                    Return _AllowDistrictZero
                Catch ex As Exception
                    Return False
                End Try
            End Get
        End Property
    End Class
#End Region


End Class
