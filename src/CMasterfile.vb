' Holds one masterfile definition parsed from two fixed-column text records.
' CreateMasterFileDataFromString reads the description record and builds Key, and
' AddSecurityFromString reads the security record into the remaining fields. Setters store values
' as given, with three exceptions: Cat1 and Cat2 are normalised to four characters, and
' GlobalSecurityFlag may be downgraded to R. Most string getters pass the stored value to
' GetFixedLengthString with a width equal to the column width its parser slices. CodeBegin,
' CodeLength, the Boolean flags and Key are returned as stored.
Option Strict Off
Option Explicit On


Imports System.Drawing.Drawing2D
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal

Public Class CMasterfile
    ''' <summary>
    ''' Key has no initializer, so it stays Nothing until CreateMasterFileDataFromString or a caller
    ''' sets it; unlike the other string fields, its getter applies no width.
    ''' </summary>
    Private _Key As String

    Private _RecordType As String = ""
    Private _Description As String = ""
    Private _Version As String = ""
    Private _Cat1 As String = ""
    Private _Cat2 As String = ""
    Private _Cat3 As String = ""
    Private _SecurityID As String = ""
    Private _RFUbyte100 As String = ""
    Private _DataSetName As String = ""
    Private _KeyLength As String = ""
    Private _KeyType As String = ""
    Private _MasterfileType As String = ""
    Private _Line As String = ""
    Private _AuditPos As String = ""
    Private _Name As String = ""
    Private _SecurityFlag As String = ""
    Private _GlobalSecurityFlag As String = ""
    Private _CodeType As String = ""
    Private _CodeBegin As Int16
    Private _CodeLength As Int16
    Private _FileComplexity As String = ""
    Private _EditInHRM2 As Boolean
    Private _HasAdditionalFields As Boolean
    Private _HasFY As Boolean

    Public Property RecordType() As String
        Get
            RecordType = GetFixedLengthString(_RecordType, 1)
        End Get
        Set(ByVal RecordType As String)
            _RecordType = RecordType
        End Set
    End Property


    Public Property Description() As String
        Get
            Description = GetFixedLengthString(_Description, 50)
        End Get
        Set(ByVal Description As String)
            _Description = Description
        End Set
    End Property


    Public Property Version() As String
        Get
            Version = (GetFixedLengthString(_Version, 2))
        End Get
        Set(ByVal ParamVal As String)
            _Version = ParamVal
        End Set
    End Property


    Public Property Cat1() As String
        Get
            Cat1 = GetFixedLengthString(_Cat1, 4)
        End Get
        Set(ByVal Cat As String)
            ' A blank or all-space category is stored as "" rather than "____"; anything else goes
            ' through AddUnderscores, so "AB " is stored as "AB__". Cat2 follows the same rule.
            If Trim(Cat) <> "" Then
                _Cat1 = AddUnderscores(Cat)
            Else
                _Cat1 = ""
            End If
        End Set
    End Property


    Public Property Cat2() As String
        Get
            Cat2 = GetFixedLengthString(_Cat2, 4)
        End Get
        Set(ByVal CatTwo As String)
            If Trim(CatTwo) <> "" Then
                _Cat2 = AddUnderscores(CatTwo)
            Else
                _Cat2 = ""
            End If
        End Set
    End Property

    Public Property Cat3() As String
        Get
            Cat3 = GetFixedLengthString(_Cat3, 4)
        End Get
        Set(ByVal CatThree As String)
            ' Unlike Cat1 and Cat2, Cat3 is stored exactly as passed, with no trimming or
            ' underscore fill.
            _Cat3 = CatThree
        End Set
    End Property

    Public Property SecurityID() As String
        Get
            SecurityID = (GetFixedLengthString(_SecurityID, 4))
        End Get
        Set(ByVal pstrSecurityID As String)
            _SecurityID = pstrSecurityID
        End Set
    End Property

    Property RFUbyte100() As String
        Get
            RFUbyte100 = GetFixedLengthString(_RFUbyte100, 1)
        End Get
        Set(ByVal Value As String)
            _RFUbyte100 = Value
        End Set
    End Property


    Public Property DataSetName() As String
        Get
            DataSetName = (GetFixedLengthString(_DataSetName, 16))
        End Get
        Set(ByVal Value As String)
            _DataSetName = Value
        End Set
    End Property

    Public Property KeyLength() As String
        Get
            KeyLength = GetFixedLengthString(_KeyLength, 2)
        End Get
        Set(ByVal Value As String)
            _KeyLength = Value
        End Set
    End Property


    Public Property KeyType() As String
        Get
            KeyType = GetFixedLengthString(_KeyType, 1)
        End Get
        Set(ByVal Value As String)
            _KeyType = Value
        End Set
    End Property

    Public Property MasterfileType() As String
        Get
            MasterfileType = (GetFixedLengthString(_MasterfileType, 1))
        End Get
        Set(ByVal Value As String)
            _MasterfileType = Value
        End Set
    End Property

    Public Property Line() As String
        Get
            Line = (GetFixedLengthString(_Line, 2))
        End Get
        Set(ByVal Value As String)
            _Line = Value
        End Set
    End Property

    Public Property AuditPosition() As String
        Get
            AuditPosition = GetFixedLengthString(_AuditPos, 4)
        End Get
        Set(ByVal Value As String)
            _AuditPos = Value
        End Set
    End Property


    Public Property Name() As String
        Get
            Name = GetFixedLengthString(_Name, 30)
        End Get
        Set(ByVal Value As String)
            _Name = Value
        End Set
    End Property


    Public Property SecurityFlag() As String
        Get
            SecurityFlag = GetFixedLengthString(_SecurityFlag, 1)
        End Get
        Set(ByVal Value As String)
            _SecurityFlag = Value
        End Set
    End Property


    Public Property GlobalSecurityFlag() As String
        Get
            GlobalSecurityFlag = GetFixedLengthString(_GlobalSecurityFlag, 1)
        End Get
        Set(ByVal Value As String)
            ' When GlobalWriteAccess is False, "w", " W" or a blank flag is replaced by "R"; any
            ' other value, or any value when GlobalWriteAccess is True, is stored unchanged.
            If Trim(Value).ToUpper = "W" OrElse Trim(Value) = "" Then
                If GlobalWriteAccess = False Then Value = "R"
            End If
            _GlobalSecurityFlag = Value
        End Set
    End Property

    Public Property CodeType() As String
        Get
            CodeType = GetFixedLengthString(_CodeType, 2)
        End Get
        Set(ByVal Value As String)
            _CodeType = Value
        End Set
    End Property


    Public Property FileComplexity() As String
        Get
            FileComplexity = GetFixedLengthString(_FileComplexity, 1)
        End Get
        Set(ByVal Value As String)
            _FileComplexity = Value
        End Set
    End Property

    Public Property CodeBegin() As Short
        Get
            CodeBegin = _CodeBegin
        End Get
        Set(ByVal Value As Short)
            _CodeBegin = Value
        End Set
    End Property


    Public Property CodeLength() As Short
        Get
            CodeLength = _CodeLength
        End Get
        Set(ByVal Value As Short)
            _CodeLength = Value
        End Set
    End Property


    Public Property HasFY() As Boolean
        Get
            HasFY = _HasFY
        End Get
        Set(ByVal Value As Boolean)
            _HasFY = Value
        End Set
    End Property

    Public Property HasAdditionalFields() As Boolean
        Get
            HasAdditionalFields = _HasAdditionalFields
        End Get
        Set(ByVal Value As Boolean)
            _HasAdditionalFields = Value
        End Set
    End Property

    Public Property Key() As String
        Get
            Key = _Key
        End Get
        Set(ByVal Value As String)
            _Key = Value
        End Set
    End Property


    Public Property EditInHRM2() As Boolean
        Get
            Return _EditInHRM2
        End Get
        Set(ByVal Value As Boolean)
            _EditInHRM2 = Value
        End Set
    End Property

    ''' <summary>
    ''' Parses a description record by 1-based columns: type 1, security ID 2-5, description 6-55,
    ''' version 56-57, and categories 58-61, 62-65 and 66-69. Mid returns "" when a slice starts
    ''' past the end, so a short record leaves the trailing fields blank.
    ''' </summary>
    Public Sub CreateMasterFileDataFromString(ByVal pstrdata As String)
        RecordType = Left(pstrdata, 1)
        SecurityID = Mid(pstrdata, 2, 4)
        Description = Mid(pstrdata, 6, 50)
        Version = Mid(pstrdata, 56, 2)
        Cat1 = Mid(pstrdata, 58, 4)
        Cat2 = Mid(pstrdata, 62, 4)
        Cat3 = Mid(pstrdata, 66, 4)

        ' RecordType must be assigned before this test because the key rule reads it. Type G gives
        ' the trimmed join of the three category getters, so Cat1 "AB__" and Cat2 "CD__" start the
        ' key as "AB__CD__"; any other type appends the result of GetUniqueNumber() to that join.
        If RecordType = "G" Then
            Key = Trim(Cat1 & Cat2 & Cat3)
        Else
            Key = Trim(Cat1 & Cat2 & Cat3) & GetUniqueNumber()
        End If
    End Sub


    Public Sub AddSecurityFromString(ByVal pstrSecurityData As String)
        DataSetName = Mid(pstrSecurityData, 2, 16)
        KeyLength = Mid(pstrSecurityData, 22, 2)
        KeyType = Mid(pstrSecurityData, 24, 1)
        MasterfileType = Mid(pstrSecurityData, 25, 1)
        Line = Mid(pstrSecurityData, 26, 2)
        AuditPosition = Mid(pstrSecurityData, 29, 4)
        Name = Mid(pstrSecurityData, 33, 30)
        SecurityFlag = Mid(pstrSecurityData, 63, 1)
        ' Val reads leading digits and gives 0 for blank or non-numeric text, so "12 " gives 12
        ' and "   " gives 0. The Double result is implicitly narrowed to Short under Option Strict
        ' Off.
        CodeBegin = Val(Mid(pstrSecurityData, 64, 3))
        CodeLength = Val(Mid(pstrSecurityData, 67, 2))
        ' The FY value in columns 89-91 only matters as positive or not: "007" sets HasFY True,
        ' while "000", "-1", blanks or non-numeric text set it False.
        If IsNumeric(Trim(Mid(pstrSecurityData, 89, 3))) Then
            If CShort(Val(Trim(Mid(pstrSecurityData, 89, 3)))) > 0 Then HasFY = True Else HasFY = False
        Else
            HasFY = False
        End If

        ' Columns 92-93 hold the code type and columns 96-100 the single-character flags; columns
        ' 94-95 are not read. HasAdditionalFields is True only for an uppercase Y in column 97.
        CodeType = Mid(pstrSecurityData, 92, 2)
        FileComplexity = Mid(pstrSecurityData, 96, 1)
        HasAdditionalFields = (Mid(pstrSecurityData, 97, 1) = "Y")
        ' This assignment goes through the setter, so a W or blank read here becomes R when
        ' GlobalWriteAccess is False. A Y or E in column 99 then sets EditInHRM2. This method only
        ' ever sets that flag to True, so an object reused for a later record keeps an earlier
        ' True.
        GlobalSecurityFlag = Mid(pstrSecurityData, 98, 1)

        ' check if masterfile is to be edited in MF
        If Mid(pstrSecurityData, 99, 1) = "Y" Or Mid(pstrSecurityData, 99, 1) = "E" Then EditInHRM2 = True

        RFUbyte100 = Mid(pstrSecurityData, 100, 1)
    End Sub

    ''' <summary>
    ''' Appends underscores, then cuts the result to four characters: "AB" gives "AB__", "ABCDE"
    ''' gives "ABCD" and "" gives "____". Only leading and trailing spaces are trimmed, so "A B"
    ''' gives "A B_".
    ''' </summary>
    Private Function AddUnderscores(ByVal pstrString As String) As String
        'if cat is empty then it is ok for it to end up being nothing, but if it
        'is set to something else then it must be correct lenght with spaces
        'replaced with underscores
        AddUnderscores = Left((Trim(pstrString) & "____"), 4)
    End Function
End Class
