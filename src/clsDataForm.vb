''' <summary>
''' Holds one fixed-width master-file record and checks account classes against district and option
''' records. SimpleMasterFileData pads its text fields to set widths and keeps a growable array of
''' additional-field definitions. SendRecord joins these into one flat string, with the additional
''' values ordered by field number. ValidateAccount is shared-only: each call resets and then fills
''' shared result fields, which callers read afterwards through ValidAccount, ErrorMessage and the
''' account properties. Whole-class checks go to the server through the shared socket proxy and
''' wait, pumping UI messages, until ProcessCheckAccount stores the reply or HandleTimeout gives up.
''' </summary>
Public Class SimpleMasterFileData

    Private mmfMasterfile As CMasterfile
    ''' <summary>
    ''' Text fields start as spaces at their record width, so an unset field still fills its slot in
    ''' SendRecord. mstrCode alone starts as Nothing.
    ''' </summary>
    Private mstrMFKey As New String(" "c, 30)
    Private mstrName As New String(" "c, 30)
    Private mstrCode As String
    Private mstrAbbr As New String(" "c, 8)
    Private mstrAuditID As New String(" "c, 4)
    Private mdatAuditDate As Date
    Private mstrAuditTime As New String(" "c, 4)
    ''' <summary>
    ''' Additional-field definitions in the order they were added; Nothing until the first
    ''' AddAdditionalField call, then one slot longer per call.
    ''' </summary>
    Private madData As AdditionalData()
    ''' <summary>
    ''' Five metadata slots, indexes 0 to 4, each exposed by one of the FieldMetaData properties
    ''' below.
    ''' </summary>
    Private mcdData(4) As ColumnData
    Private _NumberOfAdditionalFields As Integer

    Friend Property CodeFieldMetaData As ColumnData
        Get
            Return mcdData(0)
        End Get
        Set(ByVal value As ColumnData)
            mcdData(0) = value
        End Set
    End Property

    Friend ReadOnly Property AdditionalFieldsDefinition As AdditionalData()
        Get
            Return madData
        End Get
    End Property

    Friend Property NameFieldMetaData As ColumnData
        Get
            Return mcdData(1)
        End Get
        Set(ByVal value As ColumnData)
            mcdData(1) = value
        End Set
    End Property
    Friend Property AbbrFieldMetaData As ColumnData
        Get
            Return mcdData(2)
        End Get
        Set(ByVal value As ColumnData)
            mcdData(2) = value
        End Set
    End Property
    Friend Property AuditDateFieldMetaData As ColumnData
        Get
            Return mcdData(3)
        End Get
        Set(ByVal value As ColumnData)
            mcdData(3) = value
        End Set
    End Property
    Friend Property AuditIDFieldMetaData As ColumnData
        Get
            Return mcdData(4)
        End Get
        Set(ByVal value As ColumnData)
            mcdData(4) = value
        End Set
    End Property


    ''' <summary>
    ''' Unlike the other text properties, code is stored as given with no padding, and SendRecord
    ''' leaves it out.
    ''' </summary>
    Public Property code As String
        Get
            code = mstrCode
        End Get
        Set(ByVal Value As String)
            mstrCode = Value
        End Set
    End Property

    ''' <summary>
    ''' Padded to 30 on both set and get, like MFKey, Abbr, AuditID and AuditTime at their own
    ''' widths. PadRight never shortens, so a longer value keeps its length and widens SendRecord's
    ''' output. Setting Nothing raises NullReferenceException.
    ''' </summary>
    Public Property name As String
        Get
            name = mstrName.PadRight(30)
        End Get
        Set(ByVal Value As String)
            mstrName = Value.PadRight(30)
        End Set
    End Property

    Public Property Masterfile As CMasterfile
        Get
            Return mmfMasterfile
        End Get
        Set(ByVal Value As CMasterfile)
            mmfMasterfile = Value
        End Set
    End Property

    Public Property MFKey As String
        Get
            MFKey = mstrMFKey.PadRight(30)
        End Get
        Set(ByVal Value As String)
            mstrMFKey = Value.PadRight(30)
        End Set
    End Property

    Public Property Abbr As String
        Get
            Abbr = mstrAbbr.PadRight(8)
        End Get
        Set(ByVal Value As String)
            mstrAbbr = Value.PadRight(8)
        End Set
    End Property

    Public Property AuditID As String
        Get
            AuditID = mstrAuditID.PadRight(4)
        End Get
        Set(ByVal Value As String)
            mstrAuditID = Value.PadRight(4)
        End Set
    End Property

    Public Property AuditDate As Date
        Get
            Return mdatAuditDate
        End Get
        Set(ByVal Value As Date)
            mdatAuditDate = Value
        End Set
    End Property

    Public Property AuditTime As String
        Get
            AuditTime = mstrAuditTime.PadRight(4)
        End Get
        Set(ByVal Value As String)
            mstrAuditTime = Value.PadRight(4)
        End Set
    End Property

    Public ReadOnly Property NumberOfAdditionalFields As Integer
        Get
            NumberOfAdditionalFields = _NumberOfAdditionalFields
        End Get
    End Property


    ''' <summary>
    ''' Appends one definition, growing madData by one with ReDim Preserve, and stores the initial
    ''' value cut or padded to exactly pintLength. With pintLength 5, "AB" becomes "AB   " and
    ''' "ABCDEFG" becomes "ABCDE". An empty value is stored as "" rather than spaces. Any exception
    ''' inside is caught and not raised.
    ''' </summary>
    Public Sub AddAdditionalField(ByVal pintFieldNum As Integer, ByVal pstrLabel As String, ByVal pintLength As Integer, ByVal pstrValidation As String, Optional ByRef pstrvalue As String = "")
        Try
            Dim intPrevSize As Integer = 0
            If IsNothing(madData) = False Then
                ' One past the last index is both the slot for the new entry and the old count.
                intPrevSize = UBound(madData) + 1
            End If

            _NumberOfAdditionalFields = intPrevSize + 1
            ReDim Preserve madData(intPrevSize)
            madData(intPrevSize).FieldLength = pintLength
            madData(intPrevSize).FieldNum = pintFieldNum
            madData(intPrevSize).FieldValidations = pstrValidation
            madData(intPrevSize).Label = pstrLabel
            If pstrvalue <> "" Then
                madData(intPrevSize).value = Left(pstrvalue & Space(pintLength), pintLength)
            Else
                madData(intPrevSize).value = ""
            End If

        Catch ex As Exception


        End Try
    End Sub

    ''' <summary>
    ''' Replaces the value at array position pintFieldNum, which follows the order of
    ''' AddAdditionalField calls rather than each entry's FieldNum. The value is cut or padded to
    ''' that entry's FieldLength. A position outside the array, or madData still Nothing, raises an
    ''' exception that is caught, leaving nothing changed.
    ''' </summary>
    Public Sub AddDataToAdditionalField(ByVal pintFieldNum As Integer, ByVal pstrdata As String)
        Try
            madData(pintFieldNum).value = Left(pstrdata & Space(madData(pintFieldNum).FieldLength), madData(pintFieldNum).FieldLength)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Parses consecutive 85-character definition blocks and adds one definition per block. Each
    ''' block holds the field number in columns 1-2, the label in 3-32, the length in 33-35 and the
    ''' validation text in 36-85. Parsing stops at the first all-space block, including the padded
    ''' empty block read past the end, so a 170-character input yields two definitions. A
    ''' non-numeric number or length raises InvalidCastException to the caller.
    ''' </summary>
    Public Sub CreateAddtlFieldDefsFromString(ByVal pstrdata As String)
        Dim strfield As New String(" "c, 85)
        Dim intCheckPos As Integer = 1
        strfield = Left(pstrdata.PadRight(85), 85)
        Dim strFieldLabel As String
        Dim intFieldLength As Short
        Dim intFieldNo As Integer
        Dim strFieldValidation As String

        While Len(Trim(strfield)) > 0
            ' The stored FieldNum is one less than the block's two digits, so "01" becomes 0,
            ' matching the 0-based order ReturnAllAddtlData walks.
            intFieldNo = CShort(Left(strfield, 2)) - 1
            strFieldLabel = Mid(strfield, 3, 30)
            intFieldLength = CShort(Mid(strfield, 33, 3))
            strFieldValidation = Right(strfield, 50)

            AddAdditionalField(intFieldNo, strFieldLabel, intFieldLength, strFieldValidation)

            'Get next field from pstrdata
            strfield = Mid(pstrdata, (intCheckPos * 85) + 1, 85).PadRight(85)
            ' intCheckPos counts blocks already read, so the next block starts at intCheckPos * 85
            ' + 1: 86 for the second block, 171 for the third.
            intCheckPos += 1
        End While
    End Sub

    ''' <summary>
    ''' Layout: MFKey 30, name 30, Abbr 8, AuditID 4, audit date 8, AuditTime 4 and additional data
    ''' 500. That totals 584 characters when no value exceeds its width.
    ''' </summary>
    Public Function SendRecord() As String

        Dim strdate As New String(" "c, 8)
        strdate = getCCYYMMDDStringFromDate(mdatAuditDate).PadRight(8)
        Return MFKey & name & Abbr & AuditID & strdate & AuditTime & ReturnAllAddtlData()

    End Function

    ''' <summary>
    ''' Concatenates additional values in FieldNum order: for each number from 0 to the last array
    ''' index, it takes the first entry with that FieldNum. Entries {1, "AB"} and {0, "XYZ"} give
    ''' "XYZAB" followed by 495 spaces. A missing number adds nothing, and a FieldNum outside 0 to
    ''' count-1 is never included.
    ''' </summary>
    Private Function ReturnAllAddtlData() As String
        Dim strdata As New String(" "c, 500)
        Dim StrbuildAddtlFields As String = ""
        Dim intCnt As Integer
        Dim intCnt2 As Integer

        Try
            For intCnt = 0 To UBound(madData)
                For intCnt2 = 0 To UBound(madData)
                    If madData(intCnt2).FieldNum = intCnt Then
                        StrbuildAddtlFields = StrbuildAddtlFields & madData(intCnt2).value
                        Exit For
                    End If
                Next


            Next
        Catch ex As Exception

        End Try
        ' With madData Nothing, UBound throws, the catch swallows it, and the result is 500
        ' spaces. PadRight does not trim, so values totalling more than 500 characters come back
        ' longer.
        Return StrbuildAddtlFields.PadRight(500)

    End Function

    ''' <summary>
    ''' Returns the definition at array position pintRecNo. It returns Nothing when the position is
    ''' out of range, or when madData is Nothing and the Length access throws and is caught.
    ''' </summary>
    Friend Function GetAddlDataRec(ByVal pintRecNo As Integer) As AdditionalData
        Try
            If pintRecNo > -1 And pintRecNo < madData.Length Then
                Return madData(pintRecNo)
            End If

        Catch ex As Exception

        End Try

        Return Nothing
    End Function
End Class

''' <summary>
''' The private constructor prevents instances. Every result lives in the shared fields below, so
''' each call overwrites the previous call's results.
''' </summary>
Public Class ValidateAccount
    Private Sub New()

    End Sub

    '  **************************************************************************************************************
    '  Function:    ValidateAccountObject
    '
    '***************************************************************************************************************
    Friend Shared Function ValidateAccountObject(ByVal strCurDist As String, ByVal strCurYear As String, ByVal AcctClass As String,
                                                ByVal UsePOCVUsersec As Boolean) As String

        Dim currdist As New TELTANORSystem.Databases.GLDSYS.DISTRICT
        Dim currYear As New TELTANORSystem.Databases.GLDSYS.CSSF_OPTION

        Dim boolDistrictYrFound As Boolean
        Dim boolCSSFOPTIONfound As Boolean

        Dim NewAcct As New TELTANORSystem.GUI.Controls.TELTANORAccountClassEditingControl
        ' OCAData is loaded only when UsePOCVUsersec is set, and its ValidObjects are consulted
        ' only in that case.
        Dim OCAData As New UserSecurityManager.USERSEC_PCOVaaab

        'load district record and CSSFOPTION record for user... this will be used when
        'we valid the account
        boolDistrictYrFound = False

        If UsePOCVUsersec = True Then
            OCAData.Initialize(strCurDist)
        End If

        _ValidAccount = True
        _ErrorMessage = ""
        ' District and year are zero-padded to two characters, so "5" matches a district record
        ' numbered "05".
        _AcctDist = strCurDist.PadLeft(2, "0"c)
        _AcctYear = strCurYear.PadLeft(2, "0"c)
        _AcctClass = AcctClass
        _FormattedAccount = ""
        _NoFormattingAcct = ""

        ' Linear search over the district records. currdist keeps the match, which supplies the
        ' account layout and object position used below.
        For Each item In _DistrictDictionary
            currdist = CType(item.Value, TELTANORSystem.Databases.GLDSYS.DISTRICT)
            If currdist.No = _AcctDist AndAlso currdist.YrNo = _AcctYear Then
                boolDistrictYrFound = True
                Exit For
            End If
        Next

        If boolDistrictYrFound = False Then
            _ValidAccount = False
            _ErrorMessage = "Account not on file: District Year error has occured."
            ValidateAccountObject = ""
            Exit Function
        End If

        boolCSSFOPTIONfound = False
        ' Only the CSSF_OPTION entry with Key "00" is used; its PyLiab, PayBeg and PayEnd set the
        ' object limits.
        For Each d In _CSSFDictionary
            currYear = CType(d.Value, TELTANORSystem.Databases.GLDSYS.CSSF_OPTION)
            If currYear.Key = "00" Then
                boolCSSFOPTIONfound = True
                Exit For
            End If
        Next

        If boolCSSFOPTIONfound = False Then
            _ValidAccount = False
            _ErrorMessage = "Account not on file: The CSSF-OPTION record does not exist."
            ValidateAccountObject = ""
            Exit Function
        End If

        SetupAcct(NewAcct, currdist)

        NewAcct.Text = AcctClass
        _FormattedAccount = NewAcct.FormattedText
        ' The object digits are cut from this unformatted ClipText, so field start positions refer
        ' to it rather than to the formatted text.
        _NoFormattingAcct = NewAcct.ClipText

        With NewAcct
            Dim intStartObject As Integer = 0
            Try
                ' ObjectLoc is 1-based and is reduced by one to index the per-field arrays. A
                ' failed lookup or conversion ends validation with ValidAccount false.
                intStartObject = CInt(currdist.AcFieldStart(currdist.ObjectLoc - 1))
            Catch ex As Exception
                _ValidAccount = False
                _ErrorMessage = "Account not on file: Error in district record for object start location."
                ValidateAccountObject = ""
                Exit Function
            End Try
            Dim LengthObject As Integer = 0
            Try
                LengthObject = CInt(currdist.AcFieldLen(currdist.ObjectLoc - 1))
            Catch ex As Exception
                _ValidAccount = False
                _ErrorMessage = "Account not on file: Error in district record for object length."
                ValidateAccountObject = ""
                Exit Function
            End Try
            Dim intObject As Integer = 0
            Try
                ' Mid takes a 1-based start: start 5 and length 4 on "1234567890" give object
                ' 5678.
                intObject = CInt(Mid(_NoFormattingAcct, intStartObject, LengthObject))
            Catch ex As Exception
                _ValidAccount = False
                _ErrorMessage = " Invalid Account Object: Object must be numeric."
                ValidateAccountObject = ""
                Exit Function
            End Try
            Dim intObjectPreText As Integer
            Dim intObjectEndPos As Integer = 9 - LengthObject

            'Get the Object Preposting Data
            'Make End = 9 minus length of object field, so that if we look
            'at the RHS of the Obj field in the CSSFOPTION record, we will
            'get the field values.
            intObjectPreText = CInt(Mid(currYear.PyLiab, intObjectEndPos, LengthObject))
            ' With a 4-digit object, intObjectEndPos is 5 and Mid reads characters 5 to 8, so
            ' PayBeg "00001000" gives 1000. These conversions are outside any Try, so a
            ' non-numeric value raises an exception to the caller.
            Dim intObjectPayBeg As Integer = CInt(Mid(currYear.PayBeg, intObjectEndPos, LengthObject))
            Dim intObjectPayEnd As Integer = CInt(Mid(currYear.PayEnd, intObjectEndPos, LengthObject))

            'Validate that the Object number is Between Pay-Beg and Pay-End
            If intObject = intObjectPreText Or (intObject >= intObjectPayBeg And intObject <= intObjectPayEnd) Then
                _ValidAccount = True
                _ErrorMessage = ""
            Else
                If UsePOCVUsersec = True Then
                    'so let's look in the USERSEC-PCOVaaab
                    'get it's info
                    Try
                        ' A match in ValidObjects makes the account valid and returns at once.
                        ' Otherwise the message lists every allowed object zero-padded to the
                        ' object length, so 12 and 345 with length 4 read "0012, 0345".
                        For Each i In OCAData.ValidObjects
                            If intObject = i Then
                                _ValidAccount = True
                                _ErrorMessage = ""
                                ValidateAccountObject = ""
                                Exit Function
                            End If
                        Next
                        _ValidAccount = False
                        _ErrorMessage = " Invalid Account Object: Object must be between " & intObjectPayBeg & " and " & intObjectPayEnd & ", or one of the following objects:  "
                        Dim FirstTm As Boolean = True
                        For Each i In OCAData.ValidObjects
                            If FirstTm = False Then _ErrorMessage &= ", "
                            FirstTm = False
                            _ErrorMessage &= i.ToString.PadLeft(LengthObject, "0"c)
                        Next

                    Catch ex As Exception
                    End Try
                Else
                    _ValidAccount = False
                    _ErrorMessage = " Invalid Account Object: Object must be between " & intObjectPayBeg & " and " & intObjectPayEnd & "."
                End If
            End If

        End With

        ' Every path returns an empty string; the outcome is read from ValidAccount and
        ' ErrorMessage.
        ValidateAccountObject = ""
    End Function

    ''' <summary>
    ''' Checks a whole account class: finds the district layout, checks the unformatted length, asks
    ''' the server through ValidateAccountClass, and maps its status to ErrorMessage. PseudoMode
    ''' skips the length check, sends option "02" instead of "01", and changes the messages for
    ''' statuses -1, -4 and -5.
    ''' </summary>
    Friend Shared Function ValidateAccountClassOldStyle(ByVal strCurDist As String, ByVal strCurYear As String, ByVal AcctClass As String,
                                                        Optional ByVal PseudoMode As Boolean = False) As String

        Dim currdist As New TELTANORSystem.Databases.GLDSYS.DISTRICT

        Dim boolDistrictYrFound As Boolean

        Dim NewAcct As New TELTANORSystem.GUI.Controls.TELTANORAccountClassEditingControl

        _ValidAccount = True
        _ErrorMessage = ""
        _AcctDist = strCurDist.PadLeft(2, "0"c)
        _AcctYear = strCurYear.PadLeft(2, "0"c)
        ' A district or year that is not numeric after padding is replaced by UserDiNo or
        ' UserYear.
        If IsNumeric(_AcctDist) = False Then _AcctDist = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo
        If IsNumeric(_AcctYear) = False Then _AcctYear = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear
        _AcctClass = AcctClass
        _FormattedAccount = ""
        _NoFormattingAcct = ""
        'load district record and CSSFOPTION record for user... this will be used when
        'we valid the account
        boolDistrictYrFound = False
        For Each item In _DistrictDictionary
            currdist = CType(item.Value, TELTANORSystem.Databases.GLDSYS.DISTRICT)
            If currdist.No = _AcctDist AndAlso currdist.YrNo = _AcctYear Then
                boolDistrictYrFound = True
                Exit For
            End If
        Next

        If boolDistrictYrFound = False Then
            _ValidAccount = False
            _ErrorMessage = "Account not on file: District Year error has occured."
            ValidateAccountClassOldStyle = ""
            Exit Function
        End If

        SetupAcct(NewAcct, currdist)

        NewAcct.Text = AcctClass
        _FormattedAccount = NewAcct.FormattedText
        _NoFormattingAcct = NewAcct.ClipText
        If PseudoMode = False Then
            ' Outside PseudoMode, the unformatted text must have exactly AcctclassLen characters,
            ' so a partly typed class fails here before any server call.
            If Len(_NoFormattingAcct) <> currdist.AcctclassLen Then
                _ValidAccount = False
                _ErrorMessage = "Account Class does not contain enough characters."
                ValidateAccountClassOldStyle = ""
                Exit Function
            End If
        End If
        If _NoFormattingAcct.Trim <> "" Then
            ' Cleared before the request so that a true value left by an earlier call cannot pass
            ' this one.
            _booValidAcctClass = False
            ValidateAccountClass(_AcctDist & _AcctYear & _NoFormattingAcct, PseudoMode)
            If _ServerResponse Then
                If _booValidAcctClass = True Then
                Else

                    ' A status-4 reply sets intAcctStat to 0 with the class invalid; 0 falls to
                    ' Case Else and reports error 0.
                    Select Case intAcctStat
                        Case -1
                            If PseudoMode = True Then
                                _ValidAccount = False
                                _ErrorMessage = "Error returning Account info."
                                ValidateAccountClassOldStyle = ""
                                Exit Function
                            End If
                            _ValidAccount = False
                            _ErrorMessage = "Account not on file."
                            ValidateAccountClassOldStyle = ""
                            Exit Function
                        Case -2
                            _ValidAccount = False
                            _ErrorMessage = "Account not open."
                            ValidateAccountClassOldStyle = ""
                            Exit Function
                        Case -3
                            _ValidAccount = False
                            _ErrorMessage = "Pseudo-code not defined."
                            ValidateAccountClassOldStyle = ""
                            Exit Function
                        Case -4
                            Dim strFldName As String = Nothing
                            If PseudoMode = True Then
                                _ValidAccount = False
                                _ErrorMessage = "Error returning Account info."
                                ValidateAccountClassOldStyle = ""
                                Exit Function
                            End If
                            Try
                                ' Rows are indexed by intFieldErr from 0, while the district
                                ' fallback uses intFieldErr - 1. With intFieldErr 3, that is row 3
                                ' or AcFieldId(2).
                                strFldName = _dtM_Field_Master.Select()(intFieldErr)("FieldName").ToString
                            Catch ex As Exception
                            End Try
                            ' In Visual Basic, comparing a String with Nothing is also true for an
                            ' empty string, so a blank FieldName falls back to the district field
                            ' ID as well.
                            If strFldName = Nothing Then
                                strFldName = currdist.AcFieldId(intFieldErr - 1).ToString
                            End If

                            _ValidAccount = False
                            _ErrorMessage = "Account not on file: No such " & Trim(strFldName) & " on file."
                            ValidateAccountClassOldStyle = ""
                            Exit Function
                        Case -5
                            Dim strFldName As String = Nothing
                            If PseudoMode = True Then
                                _ValidAccount = False
                                _ErrorMessage = "That pseudo-code could not be resolved"
                                ValidateAccountClassOldStyle = ""
                                Exit Function
                            End If
                            Try
                                strFldName = _dtM_Field_Master.Select()(intFieldErr)("FieldName").ToString
                            Catch ex As Exception
                            End Try
                            If strFldName = Nothing Then
                                strFldName = currdist.AcFieldId(intFieldErr - 1).ToString
                            End If

                            _ValidAccount = False
                            _ErrorMessage = "Account not on file;" & Trim(strFldName) & " not mapped."
                            ValidateAccountClassOldStyle = ""
                            Exit Function
                        Case -6
                            _ValidAccount = False
                            _ErrorMessage = "Error getting ACCOUNT dataset."
                            ValidateAccountClassOldStyle = ""
                            Exit Function
                        Case Else
                            _ValidAccount = False
                            _ErrorMessage = "An unknown error has occured validating account err : " & intAcctStat & "."
                            ValidateAccountClassOldStyle = ""
                            Exit Function
                    End Select
                End If
            Else
                _ValidAccount = False
                _ErrorMessage = "Server Timed Out - Unable to Validate Account Class."
                ValidateAccountClassOldStyle = ""
                Exit Function
            End If
        Else
            _ValidAccount = False
            _ErrorMessage = "Account Class is blank."
            ValidateAccountClassOldStyle = ""
            Exit Function
        End If
        ValidateAccountClassOldStyle = ""
    End Function

    ''' <summary>
    ''' The names the position forms validate a whole account class with (grid cell, account line,
    ''' save); each does what ValidateAccountClassOldStyle does.
    ''' </summary>
    Friend Shared Function ValidateAccountFormat(ByVal strCurDist As String, ByVal strCurYear As String, ByVal AcctClass As String,
                                                 Optional ByVal PseudoMode As Boolean = False) As String
        Return ValidateAccountClassOldStyle(strCurDist, strCurYear, AcctClass, PseudoMode)
    End Function

    Friend Shared Function ValidateAccountString(ByVal strCurDist As String, ByVal strCurYear As String, ByVal AcctClass As String,
                                                 Optional ByVal PseudoMode As Boolean = False) As String
        Return ValidateAccountClassOldStyle(strCurDist, strCurYear, AcctClass, PseudoMode)
    End Function

    Friend Shared Function Validate(ByVal strCurDist As String, ByVal strCurYear As String, ByVal AcctClass As String,
                                    Optional ByVal PseudoMode As Boolean = False) As String
        Return ValidateAccountClassOldStyle(strCurDist, strCurYear, AcctClass, PseudoMode)
    End Function

    Friend Shared Function cd(ByVal strCurDist As String, ByVal strCurYear As String, ByVal AcctClass As String,
                              Optional ByVal PseudoMode As Boolean = False) As String
        Return ValidateAccountClassOldStyle(strCurDist, strCurYear, AcctClass, PseudoMode)
    End Function

    ''' <summary>
    ''' Copies the district's account layout onto the control: each field's length, delimiter and
    ''' type, with "?" as its default fill. The preset is AcctclassLen question marks, e.g.
    ''' "??????????" for length 10. Setup is called last, once every field property is set.
    ''' </summary>
    Private Shared Sub SetupAcct(theCombo As TELTANORSystem.GUI.Controls.TELTANORAccountClass, holdDist As TELTANORSystem.Databases.GLDSYS.DISTRICT)
        Dim str As String
        Dim i As Integer
        With theCombo

            .AllowQuestionMark = True
            .AllowLookUp = False
            .AllowDropList = False
            .ClearAcctInfo()
            .FldCount = holdDist.AcNoFields
            ' Runs from 0 to AcNoFields inclusive, setting AcNoFields + 1 field entries while
            ' FldCount is AcNoFields.
            For i = 0 To holdDist.AcNoFields
                .FldLen(i) = holdDist.AcFieldLen(i)
                .FldDelimiter(i) = holdDist.AcFieldDelim(i)
                .FldDefaultFillChar(i) = "?"c
                If UCase(holdDist.AcFieldType(i)) = "A" Then
                    .FldNumeric(i) = False
                Else
                    .FldNumeric(i) = True
                End If
            Next
            str = ""
            str = str.PadRight(holdDist.AcctclassLen, "?"c)
            .FldPresetAllFields = str
            .Setup()

        End With

    End Sub
    ''' <summary>
    ''' Written by ProcessCheckAccount and HandleTimeout, and read after the wait in
    ''' ValidateAccountClass and ValidateAccountClassOldStyle.
    ''' </summary>
    Private Shared _booValidAcctClass As Boolean = False
    Private Shared _ServerResponse As Boolean
    Private Shared _IsProcessing As Boolean
    Private Shared intFieldErr As Integer
    Private Shared intAcctStat As Integer
    Private Shared strRetAcct As String
    ''' <summary>
    ''' Sends one account-check command and blocks until a reply or a timeout. It attaches both
    ''' handlers, marks the request in progress, sends, loops on DoEvents until _IsProcessing is
    ''' cleared, then detaches the handlers. The outcome is left in the shared fields above.
    ''' </summary>
    Protected Friend Shared Function ValidateAccountClass(ByVal strMessage As String, ByVal PseudoMode As Boolean) As String()
        Dim Accounts() As String = Nothing
        EntryPoint._GLSCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        EntryPoint._GLSCB.ResetRecords()
        EntryPoint._GLSCB.SuppressStatus = True
        AddHandler EntryPoint._GLSCB.NotifyProcessCommand, AddressOf ProcessCheckAccount
        AddHandler EntryPoint._GLSCB.NotifyServerTimeout, AddressOf HandleTimeout
        Dim currOption As String
        If PseudoMode Then
            currOption = "02"
        Else
            currOption = "01"
        End If
        EntryPoint._GLSocketProxy.TaskInfo = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("GLD", "GLD", "GENERAL")
        Dim cmdInfo As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(EntryPoint._GLSocketProxy.TaskInfo, "18", "02", currOption, "Y", strMessage)
        ' Both flags are set before SendCommand, so a reply handled during the send is not
        ' overwritten afterwards.
        _IsProcessing = True
        _ServerResponse = False
        With EntryPoint._GLSocketProxy
            .CommandInfo = cmdInfo
            .SendCommand(.TaskInfo, .CommandInfo)
        End With

        ' DoEvents keeps window messages flowing while waiting. Only ProcessCheckAccount or
        ' HandleTimeout sets _IsProcessing false, so without either the loop never ends.
        While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While

        Try
            RemoveHandler EntryPoint._GLSCB.NotifyProcessCommand, AddressOf ProcessCheckAccount
        Catch ex As Exception
        End Try
        Try
            RemoveHandler EntryPoint._GLSCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception
        End Try

        Return Accounts
    End Function

    ''' <summary>
    ''' Acts only when the trimmed task fields, command and option join to "GLD.GLD.GENERAL.18.02";
    ''' any other message leaves the wait running.
    ''' </summary>
    Private Shared Sub ProcessCheckAccount(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Dim strCmd As String = "GLD.GLD.GENERAL.18.02"
        If (MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption) = strCmd Then
            Dim aintRecordSize As Integer = CInt(MH.strRec_Size)
            Dim aintNumberOfRecords As Integer = CInt(MH.strNum_Recs)
            Select Case MH.strCmd
                Case "18"
                    Select Case MH.strOption
                        Case "02"
                            _IsProcessing = True
                            ' Status 4 records an invalid class with zeroed error fields; any
                            ' other status is parsed from strInfo.
                            If CLng(MH.strStatus) = 4 Then
                                _booValidAcctClass = False
                                intFieldErr = 0
                                intAcctStat = 0
                                strRetAcct = ""
                            Else
                                ' strInfo has fixed columns: 1-9 field number, 10-20 status, 21-66
                                ' returned account. "000000003-0000000004" gives intFieldErr 3 and
                                ' intAcctStat -4, and only status 0 means valid.
                                intFieldErr = CInt(Left(strInfo, 9))
                                intAcctStat = CInt(Mid(strInfo, 10, 11))
                                strRetAcct = Mid(strInfo, 21, 46)
                                If intAcctStat = 0 Then
                                    _booValidAcctClass = True
                                Else
                                    _booValidAcctClass = False
                                End If
                            End If
                            _IsProcessing = False
                    End Select
            End Select
            _ServerResponse = True
        End If
    End Sub
    ''' <summary>
    ''' On a server timeout, detaches handlers and clears both flags. This ends the wait with
    ''' _ServerResponse false, so the class check reports a timeout.
    ''' </summary>
    Private Shared Sub HandleTimeout(ByVal sender As Object)
        Try
            RemoveHandler EntryPoint._GLSCB.NotifyReceiveComplete, AddressOf ProcessCheckAccount
        Catch ex As Exception
        End Try
        Try
            RemoveHandler EntryPoint._GLSCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception
        End Try
        _ServerResponse = False
        _IsProcessing = False
    End Sub
    ''' <summary>
    ''' Results of the last validation call; reset at the start of each call.
    ''' </summary>
    Private Shared _ValidAccount As Boolean = False
    Public Shared ReadOnly Property ValidAccount As Boolean
        Get
            Return _ValidAccount
        End Get
    End Property

    Private Shared _ErrorMessage As String = Nothing
    Public Shared ReadOnly Property ErrorMessage As String
        Get
            Return _ErrorMessage
        End Get
    End Property

    ''' <summary>
    ''' The two-character district and year actually used for the lookup, after zero-padding and, in
    ''' the class check, any replacement.
    ''' </summary>
    Private Shared _AcctDist As String = Nothing
    Public Shared ReadOnly Property AcctDist As String
        Get
            Return _AcctDist
        End Get
    End Property
    Private Shared _AcctYear As String = Nothing
    Public Shared ReadOnly Property AcctYear As String
        Get
            Return _AcctYear
        End Get
    End Property
    Private Shared _AcctClass As String = Nothing
    Public Shared ReadOnly Property AcctClass As String
        Get
            Return _AcctClass
        End Get
    End Property

    ''' <summary>
    ''' FormattedText and ClipText of the class; both stay empty when validation stops before the
    ''' control is set up.
    ''' </summary>
    Private Shared _FormattedAccount As String = Nothing
    Public Shared ReadOnly Property FormattedAccount As String
        Get
            Return _FormattedAccount
        End Get
    End Property
    Private Shared _NoFormattingAcct As String = Nothing
    Public Shared ReadOnly Property NoFormattingAcct As String
        Get
            Return _NoFormattingAcct
        End Get
    End Property
End Class
