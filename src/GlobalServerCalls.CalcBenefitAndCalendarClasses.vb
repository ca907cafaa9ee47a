' Converts calculation requests, step-value tables, benefit flags, benefit names and calendar
' headers to and from fixed-width text records. Each class stores raw values in private fields and
' formats them only when they are read: text fields are filled with spaces to a set width, and
' numeric fields are filled with zeros to a set width. Signed numbers are scaled to integers
' before they are written out. The AsString methods join the formatted properties in a fixed
' order, so the order of their Append calls is the record layout. The FromString methods check the
' exact record length first, then split the text at fixed 1-based positions or into equal-width
' fields.
Option Strict Off
Option Explicit On

Imports TELTANORSystem.TELTANORNetBase

Partial Public NotInheritable Class GlobalServerCalls

#Region "Generic Classes"
    Partial Public Class CalcCall

        ' We need an EndingStepNo read/write property with accessors to
        ' make sure that the value is always two characters in length.
        ' (Note that _EndingStepNo is used inside the class whereas
        ' EndingStepNo is the public property.)

        Public Property EndingStepNo() As String
            Get
                ' The trailing spaces are trimmed before the width is fixed. A stored value of "5
                ' " is therefore handled the same as "5" and comes out at C_ENDINGSTEPNO_LEN
                ' characters.
                Return GetFixedLengthString(_EndingStepNo.TrimEnd(), C_ENDINGSTEPNO_LEN, " ", True)
            End Get

            Set(value As String)
                ' The setter stores the value as given. All formatting happens on read, so
                ' _EndingStepNo can hold any length.
                _EndingStepNo = value
            End Set
        End Property

        ' Define other properties
        Public Property PercentDeltaValues() As Double()
            Get
                ' The getter and setter pass the array reference itself, with no copy. Changes
                ' made to the array after assignment show up in the next AsString call.
                Return _PercentDeltaValues
            End Get

            Set(value As Double())
                _PercentDeltaValues = value
            End Set
        End Property

        Public Property PercentDollarValues() As Double()
            Get
                Return _PercentDollarValues
            End Get

            Set(value As Double())
                _PercentDollarValues = value
            End Set
        End Property

        ' Create properties with private, fixed-length strings for our AsString() function
        Private Function PercentDeltaValueFormatted(index As Integer) As String
            Dim RetStr As String

            Dim NewSigValue As Integer

            ' The fraction is scaled to four implied decimals and truncated toward zero. For
            ' example, 0.12345 becomes 1234.5, then 1234. Going through Decimal avoids binary
            ' rounding noise before truncation. Convert.ToInt32 throws OverflowException when the
            ' scaled value is outside the Int32 range.
            NewSigValue = Convert.ToInt32(Math.Truncate(CDec(_PercentDeltaValues(index)) * 10000D))

            If NewSigValue < 0 Then
                ' The custom format "00000000000" writes a negative number as "-" plus 11 digits.
                ' For example, -500 becomes "-00000000500", so this branch matches the width of
                ' the "+" branch.
                RetStr = Format(NewSigValue, New String("0"c, 11))
            Else
                ' Non-negative values get an explicit "+" sign plus 11 zero-filled digits. For
                ' example, 1234 becomes "+00000001234", so every entry takes the same 12
                ' characters regardless of sign.
                RetStr = "+" & GetFixedLengthString(NewSigValue.ToString(), 11, "0", False)
            End If

            Return RetStr
        End Function

        Private Function PercentDollarValueFormatted(index As Integer) As String
            Dim RetStr As String

            Dim NewSigValue As Integer

            ' The value is scaled to cents and truncated. For example, 12.349 becomes 1234.9, then
            ' 1234. Values above about 21.4 million in dollars overflow Int32 and throw.
            NewSigValue = Convert.ToInt32(Math.Truncate(CDec(_PercentDollarValues(index)) * 100D))

            If NewSigValue < 0 Then
                RetStr = Format(NewSigValue, New String("0"c, 11))
            Else
                RetStr = "+" & GetFixedLengthString(NewSigValue.ToString(), 11, "0", False)
            End If

            Return RetStr
        End Function

        ' Finally create our AsString() function for this class
        Public Function AsString(Optional ByVal PercentDeltaCalculation As Boolean = False) As String
            ' The output is a plain concatenation with no separators. The receiver must rely on
            ' each appended property already having its fixed width.
            Dim RetBuffer As New System.Text.StringBuilder()
            Dim index As Integer

            RetBuffer.Append(MFID)
            RetBuffer.Append(Di)
            RetBuffer.Append(FY)
            RetBuffer.Append(SSDi)
            RetBuffer.Append(SSFY)
            RetBuffer.Append(SSNo)
            RetBuffer.Append(Model)
            RetBuffer.Append(Filler)

            ' The flag chooses between two record layouts that share the eight leading fields. The
            ' default False builds the step-range layout, and True builds the percent-delta
            ' layout.
            If Not PercentDeltaCalculation Then
                RetBuffer.Append(StepsType)
                RetBuffer.Append(RangeEntered)
                RetBuffer.Append(StepsIncreaseType)
                RetBuffer.Append(StepDelta)
                RetBuffer.Append(RangeAmount)
                RetBuffer.Append(RangeIncrease)
                ' A single space in StepsType means the rounding step values are sent one by one.
                ' Any other StepsType sends only BaseStepValue.
                If StepsType = " " Then
                    For index = 0 To RoundingStepValues.Length - 1
                        RetBuffer.Append(RoundingStepValueFormatted(index))
                    Next
                Else
                    RetBuffer.Append(BaseStepValue)
                End If
            Else
                ' This next section is only performed for percent delta calculations
                RetBuffer.Append(RoundingRule)
                RetBuffer.Append(RfuFlags)
                RetBuffer.Append(BeginningStepNo)
                RetBuffer.Append(EndingStepNo)
                ' Both arrays must be assigned before calling with True, because their Length is
                ' read. The number of 12-character entries written equals each array's length, so
                ' the record length depends on how the arrays were sized.
                For index = 0 To PercentDeltaValues.Length - 1
                    RetBuffer.Append(PercentDeltaValueFormatted(index))
                Next
                For index = 0 To PercentDollarValues.Length - 1
                    RetBuffer.Append(PercentDollarValueFormatted(index))
                Next
            End If

            Return RetBuffer.ToString()
        End Function
    End Class

#End Region

#Region "Classes"

#Region "CalcValue Class"

    ''' <summary>
    ''' Holds 60 amount cells and 60 percent cells. They are serialized as two 720-character blocks
    ''' of twelve-character fields, 1440 characters in total.
    ''' </summary>
    Public Class CalcValue
        Private Const _Size As Integer = 1440
        Private Const _AmountSize As Integer = 720
        Private Const _FieldSize As Integer = 12
        Private Const _StepCount As Integer = 60
        ''' <summary>
        ''' This is a 1-based position for Mid, so the percent block takes characters 721 to 1440,
        ''' right after the 720-character amount block.
        ''' </summary>
        Private Const _DeltaPos As Integer = 721
        Private _RangeNo As String

        Private _CellValue(_StepCount - 1) As Double
        Private _CellPercent(_StepCount - 1) As Double

        Function GetSize() As Integer
            GetSize = _Size
        End Function

        Property RangeNo() As String
            Get
                RangeNo = _RangeNo
            End Get
            Set(ByVal Value As String)
                _RangeNo = Value
            End Set
        End Property

        Default Property CellValue(ByVal Index As Integer) As Double
            Get
                CellValue = _CellValue(Index)
            End Get
            Set(ByVal value As Double)
                _CellValue(Index) = value
            End Set
        End Property
        Property CellPercent(ByVal Index As Integer) As Double
            Get
                CellPercent = _CellPercent(Index)
            End Get
            Set(ByVal value As Double)
                _CellPercent(Index) = value
            End Set
        End Property

        ''' <summary>
        ''' The parsed values are filled into this instance, which is also returned. Any input whose
        ''' length is not exactly 1440 returns Nothing and leaves the cells unchanged.
        ''' </summary>
        Function FromString(ByVal s As String, ByVal AsDollar As Boolean) As GlobalServerCalls.CalcValue
            Dim Index As Integer
            Dim Divisor As Double
            Dim DeltaAmounts(0) As String
            Dim PercentDeltas(0) As String
            Dim AmountItems As String()
            Dim PercentItems As String()

            FromString = Me

            If s.Length <> _Size Then
                FromString = Nothing
                Exit Function
            End If

            ' The divisor sets the implied decimals of the amount fields. With AsDollar,
            ' "000000012345" reads as 123.45. Without it, the same field reads as 1.2345.
            If AsDollar Then
                Divisor = 100
            Else
                Divisor = 10000
            End If

            DeltaAmounts(0) = Mid(s, 1, _AmountSize)
            PercentDeltas(0) = Mid(s, _DeltaPos, _AmountSize)

            ' Each block is placed in a one-element array for SplitRecords, which is called with a
            ' field width of 12.
            AmountItems = SplitRecords(DeltaAmounts, _FieldSize, True)
            PercentItems = SplitRecords(PercentDeltas, _FieldSize, True)

            ' If a field cannot be converted, or fewer than 60 items come back, the exception ends
            ' the loop quietly. Cells from that index onward keep their earlier values.
            Try
                For Index = 0 To _StepCount - 1 Step 1
                    If IsNumeric(AmountItems(Index)) Then
                        _CellValue(Index) = CDbl(AmountItems(Index)) / Divisor
                    Else
                        _CellValue(Index) = 0
                    End If
                Next Index

            Catch ex As Exception

            End Try

            Divisor = 1000000
            Try
                For Index = 0 To _StepCount - 1 Step 1
                    If IsNumeric(PercentItems(Index)) Then
                        ' Only the first 10 of the 12 characters are converted, although IsNumeric
                        ' checks all 12. For example, "000012345600" uses "0000123456" and gives
                        ' 123456 / 1000000 = 0.123456.
                        _CellPercent(Index) = CDbl(PercentItems(Index).Substring(0, 10)) / Divisor
                    Else
                        _CellPercent(Index) = 0
                    End If
                Next
            Catch ex As Exception

            End Try
        End Function

        Function AsString(ByVal AsDollar As Boolean) As String
            ' The capacity is preset to the full 1440-character record size.
            Dim RetBuffer As New System.Text.StringBuilder(_Size)
            Dim Divisor As Double
            Dim Index As Integer

            If AsDollar Then
                Divisor = 100
            Else
                Divisor = 1000
            End If

            For Index = 0 To _StepCount - 1 Step 1
                ' Each amount is multiplied by the divisor, truncated toward zero and zero-filled
                ' to 12 characters. For example, with AsDollar, 123.45 becomes 12345.
                ' Convert.ToInt64 throws only when the scaled value exceeds the Int64 range.
                RetBuffer.Append(GetFixedLengthString(Convert.ToInt64(Math.Truncate(CDec(_CellValue(Index)) * CDec(Divisor))).ToString(), _FieldSize, "0", False))
            Next

            Divisor = 100000

            For Index = 0 To _StepCount - 1 Step 1
                ' Fix truncates toward zero after scaling by 100000. For example, 0.123456 becomes
                ' 12345.6, then 12345, which is zero-filled to 12 characters.
                RetBuffer.Append(GetFixedLengthString(Fix(_CellPercent(Index) * Divisor).ToString(), _FieldSize, "0", False))
            Next

            Return RetBuffer.ToString
        End Function

    End Class

#End Region

#Region "BenefitFlag Class"

    ''' <summary>
    ''' Maps one 73-character benefit record. The 1-based start constants below are contiguous,
    ''' since each field starts where the previous one ends: for example, 11 + 14 = 25 and 66 + 8 -
    ''' 1 = 73.
    ''' </summary>
    Public Class BenefitFlag
        Private Const C_NAME_START = 1
        Private Const C_SELECTFLAG_START = 9
        Private Const C_BENEFITTYPE_START = 10
        Private Const C_BASEAMOUNT_START = 11
        Private Const C_LIMITAMOUNT_START = 25
        Private Const C_PROJECTIONTYPE_START = 37
        Private Const C_PROJECTAMOUNT_START = 38
        Private Const C_BENEFITS_NO_START = 52
        Private Const C_BENEFITS_NAME_START = 54
        Private Const C_VOL_DED_NO_START = 62
        Private Const C_VOL_DED_NAME_START = 66


        Private Const C_NAME_LEN = 8
        Private Const C_SELECTFLAG_LEN = 1
        Private Const C_BENEFITTYPE_LEN = 1
        Private Const C_BASEAMOUNT_LEN = 14
        Private Const C_LIMITAMOUNT_LEN = 12
        Private Const C_PROJECTIONTYPE_LEN = 1
        Private Const C_PROJECTAMOUNT_LEN = 14
        Private Const C_BENEFITS_NO_LEN = 2
        Private Const C_BENEFITS_NAME_LEN = 8
        Private Const C_VOL_DED_NO_LEN = 4
        Private Const C_VOL_DED_NAME_LEN = 8

        Private Const _Size = 73

        Shared Function GetSize() As Integer
            GetSize = _Size
        End Function

        ''' <summary>
        ''' None of these backing fields has an initializer, so each one starts as Nothing. Every
        ''' string property must be assigned before AsString is called, because each getter calls
        ''' TrimEnd on its field.
        ''' </summary>
        Dim _Name As String
        Property Name() As String
            Get
                Return GetFixedLengthString(_Name.TrimEnd(), C_NAME_LEN, " ", True)
            End Get
            Set(ByVal Value As String)
                _Name = Value
            End Set
        End Property

        Dim _SelectFlag As String
        Property SelectFlag() As String
            Get
                Return GetFixedLengthString(_SelectFlag.TrimEnd(), C_SELECTFLAG_LEN, " ", True)
            End Get
            Set(ByVal Value As String)
                _SelectFlag = Value
            End Set
        End Property

        Dim _BenefitType As String
        Property BenefitType() As String
            Get
                Return GetFixedLengthString(_BenefitType.TrimEnd(), C_BENEFITTYPE_LEN, " ", True)
            End Get
            Set(ByVal Value As String)
                _BenefitType = Value
            End Set
        End Property

        Dim _BaseAmount As String
        Property BaseAmount() As String
            Get
                Return GetFixedLengthString(_BaseAmount.TrimEnd(), C_BASEAMOUNT_LEN, " ", True)
            End Get
            Set(ByVal Value As String)
                _BaseAmount = Value
            End Set
        End Property

        Dim _LimitAmount As String
        Property LimitAmount() As String
            Get
                Return GetFixedLengthString(_LimitAmount.TrimEnd(), C_LIMITAMOUNT_LEN, " ", True)
            End Get
            Set(ByVal Value As String)
                _LimitAmount = Value
            End Set
        End Property

        Dim _ProjectionType As String
        Property ProjectionType() As String
            Get
                Return GetFixedLengthString(_ProjectionType.TrimEnd(), C_PROJECTIONTYPE_LEN, " ", True)
            End Get
            Set(ByVal Value As String)
                _ProjectionType = Value
            End Set
        End Property

        Dim _ProjectAmount As String
        Property ProjectAmount() As String
            Get
                Return GetFixedLengthString(_ProjectAmount.TrimEnd(), C_PROJECTAMOUNT_LEN, " ", True)
            End Get
            Set(ByVal Value As String)
                _ProjectAmount = Value
            End Set

        End Property

        Dim _Benefits_No As String
        Property Benefits_No() As String
            Get
                ' A numeric value is trimmed on both sides and zero-filled to two characters like
                ' the other numeric fields. For example, " 7" becomes "7" before it is fixed to
                ' width. Any non-numeric value is space-filled instead.
                If IsNumeric(_Benefits_No) Then
                    Return GetFixedLengthString(_Benefits_No.Trim, C_BENEFITS_NO_LEN, "0", False)
                Else
                    Return GetFixedLengthString(_Benefits_No.TrimEnd(), C_BENEFITS_NO_LEN, " ", True)
                End If
            End Get
            Set(ByVal Value As String)
                _Benefits_No = Value
            End Set
        End Property

        Dim _Benefits_Name As String
        Property Benefits_Name() As String
            Get
                Return GetFixedLengthString(_Benefits_Name.TrimEnd(), C_BENEFITS_NAME_LEN, " ", True)
            End Get
            Set(ByVal Value As String)
                _Benefits_Name = Value
            End Set
        End Property

        Dim _Vol_Ded_No As String
        Property Vol_Ded_No() As String
            Get
                Return GetFixedLengthString(_Vol_Ded_No.TrimEnd(), C_VOL_DED_NO_LEN, " ", True)
            End Get
            Set(ByVal Value As String)
                _Vol_Ded_No = Value
            End Set
        End Property

        Dim _Vol_Ded_Name As String
        Property Vol_Ded_Name() As String
            Get
                Return GetFixedLengthString(_Vol_Ded_Name.TrimEnd(), C_VOL_DED_NAME_LEN, " ", True)
            End Get
            Set(ByVal Value As String)
                _Vol_Ded_Name = Value
            End Set
        End Property

        Dim _BenefitIndex As Integer
        ''' <summary>
        ''' BenefitIndex is not part of the text record. Neither AsString nor FromString reads or
        ''' writes it.
        ''' </summary>
        Friend Property BenefitIndex() As Integer
            Get
                BenefitIndex = _BenefitIndex
            End Get
            Set(ByVal Value As Integer)
                _BenefitIndex = Value
            End Set
        End Property

        ''' <summary>
        ''' The properties are appended in the same order as the start constants. The result lines
        ''' up with the layout that FromString parses.
        ''' </summary>
        Function AsString() As String
            Dim RetStr As New System.Text.StringBuilder

            RetStr.Append(Name)
            RetStr.Append(SelectFlag)
            RetStr.Append(BenefitType)
            RetStr.Append(BaseAmount)
            RetStr.Append(LimitAmount)
            RetStr.Append(ProjectionType)
            RetStr.Append(ProjectAmount)
            RetStr.Append(Benefits_No)
            RetStr.Append(Benefits_Name)
            RetStr.Append(Vol_Ded_No)
            RetStr.Append(Vol_Ded_Name)

            AsString = RetStr.ToString
        End Function

        ''' <summary>
        ''' A successful parse returns a new BenefitFlag built from the string. The instance it is
        ''' called on stays unchanged, because the first assignment of Me is overwritten. A length
        ''' other than exactly 73 returns Nothing.
        ''' </summary>
        Function FromString(ByVal BenefitString As String) As GlobalServerCalls.BenefitFlag
            Dim Bflag As New GlobalServerCalls.BenefitFlag

            FromString = Me
            If BenefitString.Length <> _Size Then
                FromString = Nothing
                Exit Function
            End If


            ' Mid uses 1-based starts, which is why the start constants begin at 1 rather than 0.
            Bflag.Name = Mid(BenefitString, C_NAME_START, C_NAME_LEN)
            Bflag.SelectFlag = Mid(BenefitString, C_SELECTFLAG_START, C_SELECTFLAG_LEN)
            Bflag.BenefitType = Mid(BenefitString, C_BENEFITTYPE_START, C_BENEFITTYPE_LEN)
            Bflag.BaseAmount = Mid(BenefitString, C_BASEAMOUNT_START, C_BASEAMOUNT_LEN)
            Bflag.LimitAmount = Mid(BenefitString, C_LIMITAMOUNT_START, C_LIMITAMOUNT_LEN)
            Bflag.ProjectionType = Mid(BenefitString, C_PROJECTIONTYPE_START, C_PROJECTIONTYPE_LEN)
            Bflag.ProjectAmount = Mid(BenefitString, C_PROJECTAMOUNT_START, C_PROJECTAMOUNT_LEN)
            Bflag.Benefits_No = Mid(BenefitString, C_BENEFITS_NO_START, C_BENEFITS_NO_LEN)
            Bflag.Benefits_Name = Mid(BenefitString, C_BENEFITS_NAME_START, C_BENEFITS_NAME_LEN)
            Bflag.Vol_Ded_No = Mid(BenefitString, C_VOL_DED_NO_START, C_VOL_DED_NO_LEN)
            Bflag.Vol_Ded_Name = Mid(BenefitString, C_VOL_DED_NAME_START, C_VOL_DED_NAME_LEN)

            FromString = Bflag

        End Function
    End Class
#End Region

#Region "BenefitName Class"

    ''' <summary>
    ''' Holds up to 24 benefit names of eight characters each, taken from one 192-character string
    ''' (24 × 8).
    ''' </summary>
    Public Class BenefitName
        Private Const _Size As Integer = 192

        Shared Function GetSize() As Integer
            GetSize = _Size
        End Function
        Private _Names() As String

        ''' <summary>
        ''' Callers receive the array the instance itself holds. Changes they make to its elements
        ''' affect later GetName results.
        ''' </summary>
        Function Names() As String()
            Names = _Names
        End Function

        ''' <summary>
        ''' The codes are 1-based. Code "1" returns the first name, and code "24" returns the last
        ''' of 24.
        ''' </summary>
        Function GetName(ByVal code As String) As String
            Dim jx As Integer

            If Not IsNumeric(code) Then
                GetName = ""
                Exit Function
            End If

            jx = CInt(code) - 1

            ' Non-numeric codes, codes below 1, codes past the end, and a call made before any
            ' successful SetNames all return an empty string instead of throwing.
            If _Names Is Nothing OrElse jx < 0 OrElse jx > UBound(_Names) Then
                GetName = ""
            Else
                GetName = _Names(jx)
            End If
        End Function

        Sub SetNames(ByVal BenefitNameString As String)
            Dim RecordSize As Integer = 8
            Dim ValueArr(0) As String

            ' A string of the wrong length is ignored, and any names set earlier stay in place.
            If BenefitNameString.Length <> _Size Then
                Exit Sub
            End If

            ValueArr(0) = BenefitNameString

            ReDim _Names(23)
            ' The names come from SplitRecords with a record size of 8, and its result replaces
            ' the array sized by ReDim.
            _Names = SplitRecords(ValueArr, RecordSize, True)

        End Sub

    End Class
#End Region

#Region "CalendarHeader Class"

    Public Class CalendarHeader
        ' Define our private variables
        ' Note: We'll define first a letter _ and then the same variable name less the _
        ' This way, we automatically enforce the format through our property definition
        ' And the internal variables keep our data members unique.
        Private _Di As String = ""
        Private _FY As String = ""
        Private _Code As String = ""
        Private _Name As String = ""
        Private _rfu As String = ""

        ' Now that we have our private vars defined
        ' Let's create the public properties

        Property Di() As String
            Get
                ' Di and FY are zero-filled to two characters, with False as the fourth argument,
                ' following the pattern used for numeric fields in this file. Unlike BenefitFlag,
                ' these getters do not trim trailing spaces first.
                Return GetFixedLengthString(_Di, 2, "0", False)
            End Get
            Set(ByVal value As String)
                _Di = value
            End Set
        End Property

        Property FY() As String
            Get
                Return GetFixedLengthString(_FY, 2, "0", False)
            End Get
            Set(ByVal value As String)
                _FY = value
            End Set
        End Property

        Property Code() As String
            Get
                ' Code, Name and rfu are space-filled to 4, 30 and 50 characters. Together with Di
                ' and FY, the five properties total 88 characters.
                Return GetFixedLengthString(_Code, 4, " ", True)
            End Get
            Set(ByVal value As String)
                _Code = value
            End Set
        End Property

        Property Name() As String
            Get
                Return GetFixedLengthString(_Name, 30, " ", True)
            End Get
            Set(ByVal value As String)
                _Name = value
            End Set
        End Property

        Property rfu() As String
            Get
                Return GetFixedLengthString(_rfu, 50, " ", True)
            End Get
            Set(ByVal value As String)
                _rfu = value
            End Set
        End Property

    End Class

#End Region

#End Region

End Class
