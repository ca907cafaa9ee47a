Imports TELTANORSystem.TELTANORNetBase.CoreRoutines

Partial Public NotInheritable Class GlobalServerCalls

#Region "analysis schedule copy from to, 4 to 10 max"

    Public Partial Class CopyScheduleCall

        ''' <summary>
        ''' Returns the To unit of BU row 4 as a fixed-width value. The result is worked out on
        ''' every read from the stored fields, so it depends on the To year held at the moment of
        ''' reading, not on the To year held when the unit was set.
        ''' </summary>
        Public Property BUToBU_4() As String
            Get
                ' The To unit is blanked by the To year, not the From year, so the From and To
                ' halves of a row can be blank independently of each other.
                If BlankStringValue(_BUToYear4_4) = True Then
                    ' Space with the length constant gives the same width whether or not a unit is
                    ' present, so a caller reading this property always gets a value of the
                    ' field's full width.
                    Return Space(C_BUTOBU_4_LEN)
                End If
                ' Units and amounts use fill "0"c with False, while years and types use " "c with
                ' True. Keep each kind of field on its own pair when adding rows.
                Return GetFixedLengthString(_BUToBU_4, C_BUTOBU_4_LEN, "0"c, False)
            End Get
            Set(value As String)
                ' The setter stores the text exactly as given, with no trimming, padding or
                ' checks. All blanking and formatting happens in the getter, so setting the unit
                ' before or after the To year gives the same output.
                _BUToBU_4 = value
            End Set
        End Property

        ''' <summary>
        ''' Amount for BU row 4. Because the blank test goes through the BUFromYear4_4 getter, each
        ''' read of the amount also runs that year's GetFixedLengthString call before the amount
        ''' itself is formatted.
        ''' </summary>
        Public Property BUProjectionAmt_4() As String
            Get
                ' The blank test reads the public BUFromYear4_4 property rather than its backing
                ' field, so it checks the year after it has been formatted to four characters. The
                ' unit fields of this row test their raw fields instead. Amount and type depend on
                ' the From year alone, so a row that has a To year but no From year still sends a
                ' blank amount and type.
                If BlankStringValue(BUFromYear4_4) = True Then
                    ' A blank From year hides the amount but does not clear _BUProjectionAmt_4.
                    ' The stored amount comes back on the next read after a From year is set.
                    Return Space(C_BUPROJECTIONAMT_4_LEN)
                End If
                ' Unlike the SS rows, the BU amount is neither checked with IsNumeric nor trimmed,
                ' so any text set here is passed to GetFixedLengthString. For example, "125" is
                ' formatted to eight characters using '0' as the fill.
                Return GetFixedLengthString(_BUProjectionAmt_4, C_BUPROJECTIONAMT_4_LEN, "0"c, False)
            End Get
            Set(value As String)
                _BUProjectionAmt_4 = value
            End Set
        End Property

        ''' <summary>
        ''' Type for BU row 4. It uses the same test as BUProjectionAmt_4, so the amount and type of
        ''' this row are either both blank or both formatted.
        ''' </summary>
        Public Property BUProjectionType_4() As String
            Get
                If BlankStringValue(BUFromYear4_4) = True Then
                    Return Space(C_BUPROJECTIONTYPE_4_LEN)
                End If
                ' The type is one character wide. A blank From year gives Space(1) so the field
                ' still occupies its full width.
                Return GetFixedLengthString(_BUProjectionType_4, C_BUPROJECTIONTYPE_4_LEN, " "c, True)
            End Get
            Set(value As String)
                ' The stored type is not cut to one character here. Any longer text is passed
                ' whole to GetFixedLengthString when the getter runs.
                _BUProjectionType_4 = value
            End Set
        End Property


        ''' <summary>
        ''' BU row 5 starts here. Rows 5 to 10 each have six properties: From year, From unit, To
        ''' year, To unit, amount and type. Each uses only its own backing fields and length
        ''' constants, so no property of one row reads a field of another row.
        ''' </summary>
        Public Property BUFromYear4_5() As String
            Get
                ' The year is never blanked and is always formatted to four characters using
                ' spaces. Its raw field decides whether this row's From unit is blank, and the
                ' formatted value decides the amount and type.
                Return GetFixedLengthString(_BUFromYear4_5, C_BUFROMYEAR4_5_LEN, " "c, True)
            End Get
            Set(value As String)
                ' Setting this field changes the output of four getters in row 5: this year,
                ' BUFromBU_5, BUProjectionAmt_5 and BUProjectionType_5.
                _BUFromYear4_5 = value
            End Set
        End Property
        ''' <summary>
        ''' From unit of row 5, blanked by the raw _BUFromYear4_5 rather than the formatted year.
        ''' For example, year "2023" with unit "7" sends "7" filled with '0' to the unit width,
        ''' while a blank year sends spaces whatever the unit holds.
        ''' </summary>
        Public Property BUFromBU_5() As String
            Get
                If BlankStringValue(_BUFromYear4_5) = True Then
                    Return Space(C_BUFROMBU_5_LEN)
                End If
                ' Trailing spaces are not trimmed here, unlike the SS schedule and model fields,
                ' so a unit stored as "7 " reaches GetFixedLengthString with its trailing space.
                Return GetFixedLengthString(_BUFromBU_5, C_BUFROMBU_5_LEN, "0"c, False)
            End Get
            Set(value As String)
                ' A unit can be stored before any year is set. It stays hidden until
                ' _BUFromYear4_5 holds a value that BlankStringValue does not treat as blank.
                _BUFromBU_5 = value
            End Set
        End Property
        Public Property BUToYear4_5() As String
            Get
                ' The To year is always formatted. It blanks only the To unit of this row, never
                ' the amount or type.
                Return GetFixedLengthString(_BUToYear4_5, C_BUTOYEAR4_5_LEN, " "c, True)
            End Get
            Set(value As String)
                ' Setting this field changes only two getters: this year and BUToBU_5.
                _BUToYear4_5 = value
            End Set
        End Property
        ''' <summary>
        ''' To unit of row 5. For example, From year "2023" with no To year gives a formatted From
        ''' unit, amount and type, but a blank To unit. A To year with no From year gives the
        ''' reverse: only the To year and To unit are filled.
        ''' </summary>
        Public Property BUToBU_5() As String
            Get
                If BlankStringValue(_BUToYear4_5) = True Then
                    Return Space(C_BUTOBU_5_LEN)
                End If
                Return GetFixedLengthString(_BUToBU_5, C_BUTOBU_5_LEN, "0"c, False)
            End Get
            Set(value As String)
                ' Like the From unit, the To unit is kept as stored while its year is blank and is
                ' not cleared by the getter.
                _BUToBU_5 = value
            End Set
        End Property

        ''' <summary>
        ''' Amount of row 5. It is formatted with the '0' fill and False, the same pair the unit
        ''' fields use.
        ''' </summary>
        Public Property BUProjectionAmt_5() As String
            Get
                ' Row 5 uses the same rule as row 4: the formatted From year decides whether the
                ' amount and type are blank.
                If BlankStringValue(BUFromYear4_5) = True Then
                    ' As in row 4, the blank result hides the amount without changing
                    ' _BUProjectionAmt_5.
                    Return Space(C_BUPROJECTIONAMT_5_LEN)
                End If
                Return GetFixedLengthString(_BUProjectionAmt_5, C_BUPROJECTIONAMT_5_LEN, "0"c, False)
            End Get
            Set(value As String)
                _BUProjectionAmt_5 = value
            End Set
        End Property

        ''' <summary>
        ''' Type of row 5. It is tested on the same formatted From year as BUProjectionAmt_5, so the
        ''' two switch between blank and formatted together.
        ''' </summary>
        Public Property BUProjectionType_5() As String
            Get
                If BlankStringValue(BUFromYear4_5) = True Then
                    Return Space(C_BUPROJECTIONTYPE_5_LEN)
                End If
                ' The type uses the " " fill with True, the pair the year fields use, not the '0'
                ' pair of the amount beside it.
                Return GetFixedLengthString(_BUProjectionType_5, C_BUPROJECTIONTYPE_5_LEN, " "c, True)
            End Get
            Set(value As String)
                _BUProjectionType_5 = value
            End Set
        End Property


        ''' <summary>
        ''' Row 6 follows row 5 exactly: the raw year fields decide whether the two units are blank,
        ''' and the formatted From year decides the amount and type.
        ''' </summary>
        Public Property BUFromYear4_6() As String
            Get
                Return GetFixedLengthString(_BUFromYear4_6, C_BUFROMYEAR4_6_LEN, " "c, True)
            End Get
            Set(value As String)
                _BUFromYear4_6 = value
            End Set
        End Property
        Public Property BUFromBU_6() As String
            Get
                ' A blank From year in row 6 leaves the To side untouched. BUToBU_6 makes its own
                ' test on _BUToYear4_6.
                If BlankStringValue(_BUFromYear4_6) = True Then
                    Return Space(C_BUFROMBU_6_LEN)
                End If
                Return GetFixedLengthString(_BUFromBU_6, C_BUFROMBU_6_LEN, "0"c, False)
            End Get
            Set(value As String)
                _BUFromBU_6 = value
            End Set
        End Property
        Public Property BUToYear4_6() As String
            Get
                ' The To year of row 6 is formatted even when the From year is blank, so a row can
                ' send a To year with no From data.
                Return GetFixedLengthString(_BUToYear4_6, C_BUTOYEAR4_6_LEN, " "c, True)
            End Get
            Set(value As String)
                _BUToYear4_6 = value
            End Set
        End Property
        Public Property BUToBU_6() As String
            Get
                If BlankStringValue(_BUToYear4_6) = True Then
                    Return Space(C_BUTOBU_6_LEN)
                End If
                Return GetFixedLengthString(_BUToBU_6, C_BUTOBU_6_LEN, "0"c, False)
            End Get
            Set(value As String)
                _BUToBU_6 = value
            End Set
        End Property

        ''' <summary>
        ''' Amount of row 6 reads the BUFromYear4_6 getter, so the year's GetFixedLengthString call
        ''' runs on every read of the amount and again on every read of the type.
        ''' </summary>
        Public Property BUProjectionAmt_6() As String
            Get
                If BlankStringValue(BUFromYear4_6) = True Then
                    Return Space(C_BUPROJECTIONAMT_6_LEN)
                End If
                Return GetFixedLengthString(_BUProjectionAmt_6, C_BUPROJECTIONAMT_6_LEN, "0"c, False)
            End Get
            Set(value As String)
                _BUProjectionAmt_6 = value
            End Set
        End Property

        Public Property BUProjectionType_6() As String
            Get
                If BlankStringValue(BUFromYear4_6) = True Then
                    Return Space(C_BUPROJECTIONTYPE_6_LEN)
                End If
                ' When the From year is present, the stored type is formatted even if it is empty.
                ' The blank test looks only at the year, never at the type itself.
                Return GetFixedLengthString(_BUProjectionType_6, C_BUPROJECTIONTYPE_6_LEN, " "c, True)
            End Get
            Set(value As String)
                _BUProjectionType_6 = value
            End Set
        End Property

        ''' <summary>
        ''' Row 7 repeats the rules of rows 5 and 6. A change to the blanking or fill rules made in
        ''' one row and not the others would make rows of the same call format differently.
        ''' </summary>
        Public Property BUFromYear4_7() As String
            Get
                Return GetFixedLengthString(_BUFromYear4_7, C_BUFROMYEAR4_7_LEN, " "c, True)
            End Get
            Set(value As String)
                _BUFromYear4_7 = value
            End Set
        End Property
        Public Property BUFromBU_7() As String
            Get
                ' The From unit of row 7 is blank only when its raw year is blank. The unit's own
                ' emptiness is not tested, so an empty unit with a year present still goes through
                ' GetFixedLengthString.
                If BlankStringValue(_BUFromYear4_7) = True Then
                    Return Space(C_BUFROMBU_7_LEN)
                End If
                Return GetFixedLengthString(_BUFromBU_7, C_BUFROMBU_7_LEN, "0"c, False)
            End Get
            Set(value As String)
                _BUFromBU_7 = value
            End Set
        End Property
        Public Property BUToYear4_7() As String
            Get
                Return GetFixedLengthString(_BUToYear4_7, C_BUTOYEAR4_7_LEN, " "c, True)
            End Get
            Set(value As String)
                _BUToYear4_7 = value
            End Set
        End Property
        Public Property BUToBU_7() As String
            Get
                ' The To side of row 7 is gated only by _BUToYear4_7 and is independent of the
                ' From year of the same row.
                If BlankStringValue(_BUToYear4_7) = True Then
                    Return Space(C_BUTOBU_7_LEN)
                End If
                Return GetFixedLengthString(_BUToBU_7, C_BUTOBU_7_LEN, "0"c, False)
            End Get
            Set(value As String)
                _BUToBU_7 = value
            End Set
        End Property

        Public Property BUProjectionAmt_7() As String
            Get
                ' In row 7, an amount present with no From year comes out as spaces, even if the
                ' To year and To unit are filled.
                If BlankStringValue(BUFromYear4_7) = True Then
                    Return Space(C_BUPROJECTIONAMT_7_LEN)
                End If
                Return GetFixedLengthString(_BUProjectionAmt_7, C_BUPROJECTIONAMT_7_LEN, "0"c, False)
            End Get
            Set(value As String)
                _BUProjectionAmt_7 = value
            End Set
        End Property

        Public Property BUProjectionType_7() As String
            Get
                If BlankStringValue(BUFromYear4_7) = True Then
                    Return Space(C_BUPROJECTIONTYPE_7_LEN)
                End If
                Return GetFixedLengthString(_BUProjectionType_7, C_BUPROJECTIONTYPE_7_LEN, " "c, True)
            End Get
            Set(value As String)
                _BUProjectionType_7 = value
            End Set
        End Property

        ''' <summary>
        ''' Row 8 follows the same layout: six properties, with the From year deciding the From
        ''' unit, amount and type, and the To year deciding only the To unit.
        ''' </summary>
        Public Property BUFromYear4_8() As String
            Get
                Return GetFixedLengthString(_BUFromYear4_8, C_BUFROMYEAR4_8_LEN, " "c, True)
            End Get
            Set(value As String)
                _BUFromYear4_8 = value
            End Set
        End Property
        Public Property BUFromBU_8() As String
            Get
                If BlankStringValue(_BUFromYear4_8) = True Then
                    Return Space(C_BUFROMBU_8_LEN)
                End If
                ' As in the other rows, the From unit is formatted with "0"c and False, and no
                ' IsNumeric check is made. Non-digit text is passed on as it stands.
                Return GetFixedLengthString(_BUFromBU_8, C_BUFROMBU_8_LEN, "0"c, False)
            End Get
            Set(value As String)
                _BUFromBU_8 = value
            End Set
        End Property
        Public Property BUToYear4_8() As String
            Get
                Return GetFixedLengthString(_BUToYear4_8, C_BUTOYEAR4_8_LEN, " "c, True)
            End Get
            Set(value As String)
                _BUToYear4_8 = value
            End Set
        End Property
        Public Property BUToBU_8() As String
            Get
                If BlankStringValue(_BUToYear4_8) = True Then
                    Return Space(C_BUTOBU_8_LEN)
                End If
                Return GetFixedLengthString(_BUToBU_8, C_BUTOBU_8_LEN, "0"c, False)
            End Get
            Set(value As String)
                _BUToBU_8 = value
            End Set
        End Property

        Public Property BUProjectionAmt_8() As String
            Get
                ' The amount of row 8 is tested on the formatted year and the From unit on the raw
                ' year. If the formatted year and the raw year were judged blank differently, the
                ' unit and the amount could disagree.
                If BlankStringValue(BUFromYear4_8) = True Then
                    Return Space(C_BUPROJECTIONAMT_8_LEN)
                End If
                Return GetFixedLengthString(_BUProjectionAmt_8, C_BUPROJECTIONAMT_8_LEN, "0"c, False)
            End Get
            Set(value As String)
                _BUProjectionAmt_8 = value
            End Set
        End Property

        Public Property BUProjectionType_8() As String
            Get
                If BlankStringValue(BUFromYear4_8) = True Then
                    Return Space(C_BUPROJECTIONTYPE_8_LEN)
                End If
                Return GetFixedLengthString(_BUProjectionType_8, C_BUPROJECTIONTYPE_8_LEN, " "c, True)
            End Get
            Set(value As String)
                _BUProjectionType_8 = value
            End Set
        End Property


        ''' <summary>
        ''' Row 9 has the same six properties and rules as the rows before it, each using its own
        ''' fields and constants.
        ''' </summary>
        Public Property BUFromYear4_9() As String
            Get
                Return GetFixedLengthString(_BUFromYear4_9, C_BUFROMYEAR4_9_LEN, " "c, True)
            End Get
            Set(value As String)
                _BUFromYear4_9 = value
            End Set
        End Property
        Public Property BUFromBU_9() As String
            Get
                If BlankStringValue(_BUFromYear4_9) = True Then
                    Return Space(C_BUFROMBU_9_LEN)
                End If
                Return GetFixedLengthString(_BUFromBU_9, C_BUFROMBU_9_LEN, "0"c, False)
            End Get
            Set(value As String)
                _BUFromBU_9 = value
            End Set
        End Property
        Public Property BUToYear4_9() As String
            Get
                Return GetFixedLengthString(_BUToYear4_9, C_BUTOYEAR4_9_LEN, " "c, True)
            End Get
            Set(value As String)
                _BUToYear4_9 = value
            End Set
        End Property
        Public Property BUToBU_9() As String
            Get
                ' The To unit of row 9 depends only on _BUToYear4_9. Setting or clearing the From
                ' year of the row does not change it.
                If BlankStringValue(_BUToYear4_9) = True Then
                    Return Space(C_BUTOBU_9_LEN)
                End If
                Return GetFixedLengthString(_BUToBU_9, C_BUTOBU_9_LEN, "0"c, False)
            End Get
            Set(value As String)
                _BUToBU_9 = value
            End Set
        End Property

        Public Property BUProjectionAmt_9() As String
            Get
                ' Blank From year in row 9: amount and type both become spaces of their own
                ' widths, while the stored values stay untouched.
                If BlankStringValue(BUFromYear4_9) = True Then
                    Return Space(C_BUPROJECTIONAMT_9_LEN)
                End If
                Return GetFixedLengthString(_BUProjectionAmt_9, C_BUPROJECTIONAMT_9_LEN, "0"c, False)
            End Get
            Set(value As String)
                _BUProjectionAmt_9 = value
            End Set
        End Property

        Public Property BUProjectionType_9() As String
            Get
                If BlankStringValue(BUFromYear4_9) = True Then
                    Return Space(C_BUPROJECTIONTYPE_9_LEN)
                End If
                Return GetFixedLengthString(_BUProjectionType_9, C_BUPROJECTIONTYPE_9_LEN, " "c, True)
            End Get
            Set(value As String)
                _BUProjectionType_9 = value
            End Set
        End Property

        ''' <summary>
        ''' Row 10 is the last BU row. The SS rows that follow use different blanking rules, so
        ''' copying a BU getter into an SS row, or an SS getter into a BU row, changes behaviour.
        ''' </summary>
        Public Property BUFromYear4_10() As String
            Get
                Return GetFixedLengthString(_BUFromYear4_10, C_BUFROMYEAR4_10_LEN, " "c, True)
            End Get
            Set(value As String)
                _BUFromYear4_10 = value
            End Set
        End Property
        Public Property BUFromBU_10() As String
            Get
                If BlankStringValue(_BUFromYear4_10) = True Then
                    Return Space(C_BUFROMBU_10_LEN)
                End If
                Return GetFixedLengthString(_BUFromBU_10, C_BUFROMBU_10_LEN, "0"c, False)
            End Get
            Set(value As String)
                _BUFromBU_10 = value
            End Set
        End Property
        Public Property BUToYear4_10() As String
            Get
                Return GetFixedLengthString(_BUToYear4_10, C_BUTOYEAR4_10_LEN, " "c, True)
            End Get
            Set(value As String)
                _BUToYear4_10 = value
            End Set
        End Property
        Public Property BUToBU_10() As String
            Get
                ' The To unit of row 10 is hidden while its year is blank, like every other BU To
                ' unit.
                If BlankStringValue(_BUToYear4_10) = True Then
                    Return Space(C_BUTOBU_10_LEN)
                End If
                Return GetFixedLengthString(_BUToBU_10, C_BUTOBU_10_LEN, "0"c, False)
            End Get
            Set(value As String)
                _BUToBU_10 = value
            End Set
        End Property

        Public Property BUProjectionAmt_10() As String
            Get
                If BlankStringValue(BUFromYear4_10) = True Then
                    Return Space(C_BUPROJECTIONAMT_10_LEN)
                End If
                ' As in every BU row, the amount is sent as stored text filled with '0'. No
                ' numeric check or trimming happens before GetFixedLengthString.
                Return GetFixedLengthString(_BUProjectionAmt_10, C_BUPROJECTIONAMT_10_LEN, "0"c, False)
            End Get
            Set(value As String)
                _BUProjectionAmt_10 = value
            End Set
        End Property

        Public Property BUProjectionType_10() As String
            Get
                If BlankStringValue(BUFromYear4_10) = True Then
                    Return Space(C_BUPROJECTIONTYPE_10_LEN)
                End If
                ' The type of row 10 is the last BU field. Its blank test, like the amount's,
                ' reads the BUFromYear4_10 getter rather than the raw field.
                Return GetFixedLengthString(_BUProjectionType_10, C_BUPROJECTIONTYPE_10_LEN, " "c, True)
            End Get
            Set(value As String)
                _BUProjectionType_10 = value
            End Set
        End Property


        ''' <summary>
        ''' SS rows differ from BU rows in three ways. Each value is trimmed at the end with TrimEnd
        ''' before formatting. Schedule and model are blanked by their own value. Amount and type
        ''' are blanked by an IsNumeric test on the amount rather than by a year.
        ''' </summary>
        Public Property SSFromYear4_1() As String
            Get
                ' There is no blank check here, and TrimEnd runs on the field directly, so this
                ' field must be set before it is read or NullReferenceException is thrown.
                ' Trailing spaces are removed before formatting, so "2024  " is handled as "2024".
                Return GetFixedLengthString(_SSFromYear4_1.TrimEnd, C_SSFROMYEAR4_1_LEN, " "c, True)
            End Get
            Set(value As String)
                ' Storing String.Empty rather than leaving the field unset lets the getter run.
                ' The empty text is then passed to GetFixedLengthString.
                _SSFromYear4_1 = value
            End Set
        End Property
        ''' <summary>
        ''' The schedule and the year of this row are independent. A schedule with no year is still
        ''' formatted, and a year with no schedule is still sent.
        ''' </summary>
        Public Property SSFromSchedule_1() As String
            Get
                ' The schedule is blanked by its own value, not by the year, unlike the unit
                ' fields of the BU rows. The check runs before TrimEnd, so TrimEnd is reached only
                ' when BlankStringValue returns False.
                If BlankStringValue(_SSFromSchedule_1) = True Then
                    Return Space(C_SSFROMSCHEDULE_1_LEN)
                End If
                ' For example, "12  " becomes "12" after TrimEnd and is then filled with '0' to
                ' the schedule width, so the trailing spaces are not passed on.
                Return GetFixedLengthString(_SSFromSchedule_1.TrimEnd, C_SSFROMSCHEDULE_1_LEN, "0"c, False)
            End Get
            Set(value As String)
                _SSFromSchedule_1 = value
            End Set
        End Property
        ''' <summary>
        ''' Model of SS row 1. It is formatted with "0"c and False, like the schedule.
        ''' </summary>
        Public Property SSFromModel_1() As String
            Get
                If BlankStringValue(_SSFromModel_1) = True Then
                    Return Space(C_SSFROMMODEL_1_LEN)
                End If
                ' The model follows the same rule as the schedule: it is blanked by its own value,
                ' and TrimEnd runs only when the value is not blank.
                Return GetFixedLengthString(_SSFromModel_1.TrimEnd, C_SSFROMMODEL_1_LEN, "0"c, False)
            End Get
            Set(value As String)
                _SSFromModel_1 = value
            End Set
        End Property
        Public Property SSToYear4_1() As String
            Get
                ' Like the From year, this To year calls TrimEnd with no guard, so it must be set
                ' before it is read.
                Return GetFixedLengthString(_SSToYear4_1.TrimEnd, C_SSTOYEAR4_1_LEN, " "c, True)
            End Get
            Set(value As String)
                _SSToYear4_1 = value
            End Set
        End Property
        ''' <summary>
        ''' The To schedule has the same rule as the From schedule. The From and To sides are
        ''' blanked separately, each by its own stored value.
        ''' </summary>
        Public Property SSToSchedule_1() As String
            Get
                If BlankStringValue(_SSToSchedule_1) = True Then
                    Return Space(C_SSTOSCHEDULE_1_LEN)
                End If
                Return GetFixedLengthString(_SSToSchedule_1.TrimEnd, C_SSTOSCHEDULE_1_LEN, "0"c, False)
            End Get
            Set(value As String)
                _SSToSchedule_1 = value
            End Set
        End Property
        Public Property SSToModel_1() As String
            Get
                If BlankStringValue(_SSToModel_1) = True Then
                    Return Space(C_SSTOMODEL_1_LEN)
                End If
                ' The To model is trimmed at the end only. Leading spaces stay and are passed to
                ' GetFixedLengthString.
                Return GetFixedLengthString(_SSToModel_1.TrimEnd, C_SSTOMODEL_1_LEN, "0"c, False)
            End Get
            Set(value As String)
                _SSToModel_1 = value
            End Set
        End Property

        ''' <summary>
        ''' Amount of SS row 1. For example, "250" passes IsNumeric and is sent as "250" filled with
        ''' '0'. "12.5" also passes and is sent with its decimal point, since the text is never
        ''' converted to a number. "n/a" gives spaces.
        ''' </summary>
        Public Property SSProjectionAmt_1() As String
            Get
                ' IsNumeric returns False for Nothing, so this test also stops TrimEnd below from
                ' running on an unset amount. Text that is empty or holds letters comes back as
                ' eight spaces. IsNumeric follows the current culture, so text with a group
                ' separator or surrounding spaces can pass. That text is then only trimmed at the
                ' end before being filled to eight characters.
                If Not IsNumeric(_SSProjectionAmt_1) Then
                    Return Space(C_SSPROJECTIONAMT_1_LEN)
                End If
                Return GetFixedLengthString(_SSProjectionAmt_1.TrimEnd, C_SSPROJECTIONAMT_1_LEN, "0"c, False)
            End Get
            Set(value As String)
                _SSProjectionAmt_1 = value
            End Set
        End Property

        ''' <summary>
        ''' For example, amount "250" with type "A " gives the amount formatted from "250" and the
        ''' type formatted from "A", because TrimEnd removes the trailing space.
        ''' </summary>
        Public Property SSProjectionType_1() As String
            Get
                ' The type is blanked when the amount is not numeric, not when the type itself is
                ' empty. A type with no numeric amount goes out as one space. When the amount is
                ' numeric and the type was never set, TrimEnd throws NullReferenceException.
                If Not IsNumeric(_SSProjectionAmt_1) Then
                    Return Space(C_SSPROJECTIONTYPE_1_LEN)
                End If
                Return GetFixedLengthString(_SSProjectionType_1.TrimEnd, C_SSPROJECTIONTYPE_1_LEN, " "c, True)
            End Get
            Set(value As String)
                _SSProjectionType_1 = value
            End Set
        End Property

        ''' <summary>
        ''' SS row 2 repeats row 1 with its own fields and length constants. The unguarded TrimEnd
        ''' on the year applies here as well.
        ''' </summary>
        Public Property SSFromYear4_2() As String
            Get
                Return GetFixedLengthString(_SSFromYear4_2.TrimEnd, C_SSFROMYEAR4_2_LEN, " "c, True)
            End Get
            Set(value As String)
                _SSFromYear4_2 = value
            End Set
        End Property
        Public Property SSFromSchedule_2() As String
            Get
                ' The schedule of row 2 is blanked by its own value alone. The year of the row
                ' plays no part in the test.
                If BlankStringValue(_SSFromSchedule_2) = True Then
                    Return Space(C_SSFROMSCHEDULE_2_LEN)
                End If
                Return GetFixedLengthString(_SSFromSchedule_2.TrimEnd, C_SSFROMSCHEDULE_2_LEN, "0"c, False)
            End Get
            Set(value As String)
                _SSFromSchedule_2 = value
            End Set
        End Property
        Public Property SSFromModel_2() As String
            Get
                If BlankStringValue(_SSFromModel_2) = True Then
                    Return Space(C_SSFROMMODEL_2_LEN)
                End If
                Return GetFixedLengthString(_SSFromModel_2.TrimEnd, C_SSFROMMODEL_2_LEN, "0"c, False)
            End Get
            Set(value As String)
                _SSFromModel_2 = value
            End Set
        End Property
        Public Property SSToYear4_2() As String
            Get
                Return GetFixedLengthString(_SSToYear4_2.TrimEnd, C_SSTOYEAR4_2_LEN, " "c, True)
            End Get
            Set(value As String)
                _SSToYear4_2 = value
            End Set
        End Property
        Public Property SSToSchedule_2() As String
            Get
                If BlankStringValue(_SSToSchedule_2) = True Then
                    Return Space(C_SSTOSCHEDULE_2_LEN)
                End If
                Return GetFixedLengthString(_SSToSchedule_2.TrimEnd, C_SSTOSCHEDULE_2_LEN, "0"c, False)
            End Get
            Set(value As String)
                _SSToSchedule_2 = value
            End Set
        End Property
        Public Property SSToModel_2() As String
            Get
                If BlankStringValue(_SSToModel_2) = True Then
                    Return Space(C_SSTOMODEL_2_LEN)
                End If
                Return GetFixedLengthString(_SSToModel_2.TrimEnd, C_SSTOMODEL_2_LEN, "0"c, False)
            End Get
            Set(value As String)
                _SSToModel_2 = value
            End Set
        End Property

        Public Property SSProjectionAmt_2() As String
            Get
                ' The amount of row 2 decides blanking for the amount and type of row 2 only,
                ' never for any other row.
                If Not IsNumeric(_SSProjectionAmt_2) Then
                    Return Space(C_SSPROJECTIONAMT_2_LEN)
                End If
                Return GetFixedLengthString(_SSProjectionAmt_2.TrimEnd, C_SSPROJECTIONAMT_2_LEN, "0"c, False)
            End Get
            Set(value As String)
                _SSProjectionAmt_2 = value
            End Set
        End Property

        Public Property SSProjectionType_2() As String
            Get
                ' A stored type with a non-numeric amount is hidden but kept, and it reappears
                ' once a numeric amount is set.
                If Not IsNumeric(_SSProjectionAmt_2) Then
                    Return Space(C_SSPROJECTIONTYPE_2_LEN)
                End If
                Return GetFixedLengthString(_SSProjectionType_2.TrimEnd, C_SSPROJECTIONTYPE_2_LEN, " "c, True)
            End Get
            Set(value As String)
                _SSProjectionType_2 = value
            End Set
        End Property

        ''' <summary>
        ''' SS row 3 follows the same rules: trimmed values, self-blanked schedule and model, and
        ''' amount and type gated by IsNumeric.
        ''' </summary>
        Public Property SSFromYear4_3() As String
            Get
                Return GetFixedLengthString(_SSFromYear4_3.TrimEnd, C_SSFROMYEAR4_3_LEN, " "c, True)
            End Get
            Set(value As String)
                _SSFromYear4_3 = value
            End Set
        End Property
        Public Property SSFromSchedule_3() As String
            Get
                If BlankStringValue(_SSFromSchedule_3) = True Then
                    Return Space(C_SSFROMSCHEDULE_3_LEN)
                End If
                Return GetFixedLengthString(_SSFromSchedule_3.TrimEnd, C_SSFROMSCHEDULE_3_LEN, "0"c, False)
            End Get
            Set(value As String)
                _SSFromSchedule_3 = value
            End Set
        End Property
        Public Property SSFromModel_3() As String
            Get
                ' An empty model is sent as spaces of the model width. A model that is not empty
                ' is trimmed at the end and filled with '0'.
                If BlankStringValue(_SSFromModel_3) = True Then
                    Return Space(C_SSFROMMODEL_3_LEN)
                End If
                Return GetFixedLengthString(_SSFromModel_3.TrimEnd, C_SSFROMMODEL_3_LEN, "0"c, False)
            End Get
            Set(value As String)
                _SSFromModel_3 = value
            End Set
        End Property
        Public Property SSToYear4_3() As String
            Get
                Return GetFixedLengthString(_SSToYear4_3.TrimEnd, C_SSTOYEAR4_3_LEN, " "c, True)
            End Get
            Set(value As String)
                _SSToYear4_3 = value
            End Set
        End Property
        Public Property SSToSchedule_3() As String
            Get
                If BlankStringValue(_SSToSchedule_3) = True Then
                    Return Space(C_SSTOSCHEDULE_3_LEN)
                End If
                Return GetFixedLengthString(_SSToSchedule_3.TrimEnd, C_SSTOSCHEDULE_3_LEN, "0"c, False)
            End Get
            Set(value As String)
                _SSToSchedule_3 = value
            End Set
        End Property
        Public Property SSToModel_3() As String
            Get
                If BlankStringValue(_SSToModel_3) = True Then
                    Return Space(C_SSTOMODEL_3_LEN)
                End If
                Return GetFixedLengthString(_SSToModel_3.TrimEnd, C_SSTOMODEL_3_LEN, "0"c, False)
            End Get
            Set(value As String)
                _SSToModel_3 = value
            End Set
        End Property

        Public Property SSProjectionAmt_3() As String
            Get
                ' The IsNumeric test runs on the stored text before trimming, so text that passes
                ' is then trimmed and formatted. Text that fails is replaced by spaces.
                If Not IsNumeric(_SSProjectionAmt_3) Then
                    Return Space(C_SSPROJECTIONAMT_3_LEN)
                End If
                Return GetFixedLengthString(_SSProjectionAmt_3.TrimEnd, C_SSPROJECTIONAMT_3_LEN, "0"c, False)
            End Get
            Set(value As String)
                _SSProjectionAmt_3 = value
            End Set
        End Property

        Public Property SSProjectionType_3() As String
            Get
                If Not IsNumeric(_SSProjectionAmt_3) Then
                    Return Space(C_SSPROJECTIONTYPE_3_LEN)
                End If
                Return GetFixedLengthString(_SSProjectionType_3.TrimEnd, C_SSPROJECTIONTYPE_3_LEN, " "c, True)
            End Get
            Set(value As String)
                _SSProjectionType_3 = value
            End Set
        End Property

        ''' <summary>
        ''' SS row 4 does not share fields with BU row 4. _BUFromYear4_4 has no effect on any SS
        ''' getter, and the SS fields have no effect on the BU getters.
        ''' </summary>
        Public Property SSFromYear4_4() As String
            Get
                Return GetFixedLengthString(_SSFromYear4_4.TrimEnd, C_SSFROMYEAR4_4_LEN, " "c, True)
            End Get
            Set(value As String)
                _SSFromYear4_4 = value
            End Set
        End Property
        Public Property SSFromSchedule_4() As String
            Get
                If BlankStringValue(_SSFromSchedule_4) = True Then
                    Return Space(C_SSFROMSCHEDULE_4_LEN)
                End If
                Return GetFixedLengthString(_SSFromSchedule_4.TrimEnd, C_SSFROMSCHEDULE_4_LEN, "0"c, False)
            End Get
            Set(value As String)
                _SSFromSchedule_4 = value
            End Set
        End Property
        Public Property SSFromModel_4() As String
            Get
                If BlankStringValue(_SSFromModel_4) = True Then
                    Return Space(C_SSFROMMODEL_4_LEN)
                End If
                ' The model of row 4 is formatted with the same fill pair as the schedule, so both
                ' are sent with '0' fill.
                Return GetFixedLengthString(_SSFromModel_4.TrimEnd, C_SSFROMMODEL_4_LEN, "0"c, False)
            End Get
            Set(value As String)
                _SSFromModel_4 = value
            End Set
        End Property
        Public Property SSToYear4_4() As String
            Get
                Return GetFixedLengthString(_SSToYear4_4.TrimEnd, C_SSTOYEAR4_4_LEN, " "c, True)
            End Get
            Set(value As String)
                _SSToYear4_4 = value
            End Set
        End Property
        Public Property SSToSchedule_4() As String
            Get
                If BlankStringValue(_SSToSchedule_4) = True Then
                    Return Space(C_SSTOSCHEDULE_4_LEN)
                End If
                Return GetFixedLengthString(_SSToSchedule_4.TrimEnd, C_SSTOSCHEDULE_4_LEN, "0"c, False)
            End Get
            Set(value As String)
                _SSToSchedule_4 = value
            End Set
        End Property
        Public Property SSToModel_4() As String
            Get
                If BlankStringValue(_SSToModel_4) = True Then
                    Return Space(C_SSTOMODEL_4_LEN)
                End If
                Return GetFixedLengthString(_SSToModel_4.TrimEnd, C_SSTOMODEL_4_LEN, "0"c, False)
            End Get
            Set(value As String)
                _SSToModel_4 = value
            End Set
        End Property

        Public Property SSProjectionAmt_4() As String
            Get
                ' An unset amount in row 4 gives spaces here and also in SSProjectionType_4,
                ' because both getters make the same IsNumeric test.
                If Not IsNumeric(_SSProjectionAmt_4) Then
                    Return Space(C_SSPROJECTIONAMT_4_LEN)
                End If
                Return GetFixedLengthString(_SSProjectionAmt_4.TrimEnd, C_SSPROJECTIONAMT_4_LEN, "0"c, False)
            End Get
            Set(value As String)
                _SSProjectionAmt_4 = value
            End Set
        End Property

        Public Property SSProjectionType_4() As String
            Get
                If Not IsNumeric(_SSProjectionAmt_4) Then
                    Return Space(C_SSPROJECTIONTYPE_4_LEN)
                End If
                Return GetFixedLengthString(_SSProjectionType_4.TrimEnd, C_SSPROJECTIONTYPE_4_LEN, " "c, True)
            End Get
            Set(value As String)
                _SSProjectionType_4 = value
            End Set
        End Property

        ''' <summary>
        ''' From year of SS row 5, the last property of the class. Like every SS year, it calls
        ''' TrimEnd with no blank test and formats with " "c and True.
        ''' </summary>
        Public Property SSFromYear4_5() As String
            Get
                Return GetFixedLengthString(_SSFromYear4_5.TrimEnd, C_SSFROMYEAR4_5_LEN, " "c, True)
            End Get
            Set(value As String)
                _SSFromYear4_5 = value
            End Set
        End Property

    End Class

#End Region

End Class
