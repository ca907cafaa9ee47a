' Formats copy-request parameters as fixed-width text fields and joins them into one record
' string. Each property setter stores the raw value untouched, and each getter formats it on every
' read. Blank or non-numeric input becomes a run of spaces; other input is passed, trimmed, to
' GetFixedLengthString with a length constant and a pad character. CopyScheduleCall.AsString reads
' the header properties in a fixed order and then, only for action codes V and C, appends one
' block chosen by CopyRule. Setters can be called in any order before AsString, but a field's
' place in the record depends only on the order of appends and the widths before it.
' CopyDistrictAuthorizedPositionParms holds its own widths and raw values and formats them through
' the same helper.
Imports System.Text
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines

Partial Public NotInheritable Class GlobalServerCalls

#Region "Classes"

    Partial Public Class CopyScheduleCall

#Region "Schedule Copy Variables"

        ''' <summary>
        ''' Schedule field for SS group 5. BlankStringValue decides between two outputs: an empty
        ''' slot gives exactly C_SSFROMSCHEDULE_5_LEN spaces, so the group keeps its width in the
        ''' record. A value is zero-padded through GetFixedLengthString with the same length
        ''' constant.
        ''' </summary>
        Public Property SSFromSchedule_5() As String
            Set(ByVal Value As String)
                ' The raw value is kept as given; width and padding are applied only in the
                ' getter, so a later read always reflects the latest assignment.
                _SSFromSchedule_5 = Value
            End Set
            Get
                If BlankStringValue(_SSFromSchedule_5) Then
                    Return Space(C_SSFROMSCHEDULE_5_LEN)
                Else
                    ' CStr on a String changes nothing. TrimEnd removes only trailing spaces, so
                    ' leading spaces reach GetFixedLengthString and count toward the width.
                    Return GetFixedLengthString(CStr(_SSFromSchedule_5).TrimEnd(), C_SSFROMSCHEDULE_5_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' The model field is checked for blank separately from the schedule. A schedule with no
        ''' model gives a zero-padded schedule followed by C_SSFROMMODEL_5_LEN spaces.
        ''' </summary>
        Public Property SSFromModel_5() As String
            Set(ByVal Value As String)
                _SSFromModel_5 = Value
            End Set
            Get
                If BlankStringValue(_SSFromModel_5) Then
                    Return Space(C_SSFROMMODEL_5_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSFromModel_5).TrimEnd(), C_SSFROMMODEL_5_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Year fields have no blank test. Even an empty value goes straight to
        ''' GetFixedLengthString with a space pad and flag True, instead of being replaced by a
        ''' Space() call as schedule and model are.
        ''' </summary>
        Public Property SSToYear4_5() As String
            Set(ByVal Value As String)
                _SSToYear4_5 = Value
            End Set
            Get
                Return GetFixedLengthString(CStr(_SSToYear4_5).TrimEnd(), C_SSTOYEAR4_5_LEN, " ", True)
            End Get
        End Property

        ''' <summary>
        ''' Destination schedule for group 5. It follows the same blank-to-spaces and zero-pad rule
        ''' as the source schedule, with its own length constant.
        ''' </summary>
        Public Property SSToSchedule_5() As String
            Set(ByVal Value As String)
                _SSToSchedule_5 = Value
            End Set
            Get
                If BlankStringValue(_SSToSchedule_5) Then
                    Return Space(C_SSTOSCHEDULE_5_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSToSchedule_5).TrimEnd(), C_SSTOSCHEDULE_5_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Destination model for group 5, formatted independently of the destination schedule.
        ''' </summary>
        Public Property SSToModel_5() As String
            Set(ByVal Value As String)
                _SSToModel_5 = Value
            End Set
            Get
                If BlankStringValue(_SSToModel_5) Then
                    Return Space(C_SSTOMODEL_5_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSToModel_5).TrimEnd(), C_SSTOMODEL_5_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' The amount uses IsNumeric rather than BlankStringValue. Any value that does not parse as
        ''' a number becomes C_SSPROJECTIONAMT_5_LEN spaces, not just empty ones.
        ''' </summary>
        Public Property SSProjectionAmt_5() As String
            Set(ByVal Value As String)
                _SSProjectionAmt_5 = Value
            End Set
            Get
                ' Worked cases: "" and "12a" fail IsNumeric and yield spaces. "125" passes and is
                ' zero-padded. "-3" and "1.5" also pass, so the sign or decimal point is carried
                ' into the zero-padded field.
                If Not IsNumeric(_SSProjectionAmt_5) Then
                    Return Space(C_SSPROJECTIONAMT_5_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSProjectionAmt_5).TrimEnd(), C_SSPROJECTIONAMT_5_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' The type is tied to the amount of the same group. Its blank decision tests
        ''' _SSProjectionAmt_5, not _SSProjectionType_5, so amount and type are emitted together or
        ''' blanked together.
        ''' </summary>
        Public Property SSProjectionType_5() As String
            Set(ByVal Value As String)
                _SSProjectionType_5 = Value
            End Set
            Get
                ' Trace: amount "" with type "P" gives spaces for both fields. Amount "10" with
                ' type "P" gives a zero-padded amount and a space-padded type. A stored type
                ' therefore never reaches the record without a numeric amount.
                If Not IsNumeric(_SSProjectionAmt_5) Then
                    Return Space(C_SSPROJECTIONTYPE_5_LEN)
                Else
                    ' The type is padded with spaces and flag True, the same call shape as the
                    ' year fields, unlike the zero-padded amount.
                    Return GetFixedLengthString(CStr(_SSProjectionType_5).TrimEnd(), C_SSPROJECTIONTYPE_5_LEN, " ", True)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Group 6 begins here. AsString emits each group's eight fields in this order: from-year,
        ''' from-schedule, from-model, to-year, to-schedule, to-model, amount, type. That append
        ''' order, not the order of the properties in the class, fixes their positions.
        ''' </summary>
        Public Property SSFromYear4_6() As String
            Set(ByVal Value As String)
                _SSFromYear4_6 = Value
            End Set
            Get
                Return GetFixedLengthString(CStr(_SSFromYear4_6).TrimEnd(), C_SSFROMYEAR4_6_LEN, " ", True)
            End Get
        End Property

        ''' <summary>
        ''' Each group has its own length constant, so changing a group 6 width moves only the
        ''' fields appended after it.
        ''' </summary>
        Public Property SSFromSchedule_6() As String
            Set(ByVal Value As String)
                _SSFromSchedule_6 = Value
            End Set
            Get
                If BlankStringValue(_SSFromSchedule_6) Then
                    Return Space(C_SSFROMSCHEDULE_6_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSFromSchedule_6).TrimEnd(), C_SSFROMSCHEDULE_6_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Blank model in group 6 gives C_SSFROMMODEL_6_LEN spaces; otherwise the trailing-trimmed
        ''' value is zero-padded.
        ''' </summary>
        Public Property SSFromModel_6() As String
            Set(ByVal Value As String)
                _SSFromModel_6 = Value
            End Set
            Get
                If BlankStringValue(_SSFromModel_6) Then
                    Return Space(C_SSFROMMODEL_6_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSFromModel_6).TrimEnd(), C_SSFROMMODEL_6_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' No blank test here either; the destination year is always space-padded to
        ''' C_SSTOYEAR4_6_LEN via GetFixedLengthString.
        ''' </summary>
        Public Property SSToYear4_6() As String
            Set(ByVal Value As String)
                _SSToYear4_6 = Value
            End Set
            Get
                Return GetFixedLengthString(CStr(_SSToYear4_6).TrimEnd(), C_SSTOYEAR4_6_LEN, " ", True)
            End Get
        End Property

        ''' <summary>
        ''' Destination schedule for group 6, using the same rule as the other schedule fields.
        ''' </summary>
        Public Property SSToSchedule_6() As String
            Set(ByVal Value As String)
                _SSToSchedule_6 = Value
            End Set
            Get
                If BlankStringValue(_SSToSchedule_6) Then
                    Return Space(C_SSTOSCHEDULE_6_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSToSchedule_6).TrimEnd(), C_SSTOSCHEDULE_6_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Destination model for group 6, using the same rule as the other model fields.
        ''' </summary>
        Public Property SSToModel_6() As String
            Set(ByVal Value As String)
                _SSToModel_6 = Value
            End Set
            Get
                If BlankStringValue(_SSToModel_6) Then
                    Return Space(C_SSTOMODEL_6_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSToModel_6).TrimEnd(), C_SSTOMODEL_6_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' A group 6 amount left at a non-numeric value blanks this field and, through the type
        ''' getter below, the group 6 type as well.
        ''' </summary>
        Public Property SSProjectionAmt_6() As String
            Set(ByVal Value As String)
                _SSProjectionAmt_6 = Value
            End Set
            Get
                If Not IsNumeric(_SSProjectionAmt_6) Then
                    Return Space(C_SSPROJECTIONAMT_6_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSProjectionAmt_6).TrimEnd(), C_SSPROJECTIONAMT_6_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Because the test runs on read, setting the group 6 type before or after its amount gives
        ''' the same output; only the amount's value at AsString time matters.
        ''' </summary>
        Public Property SSProjectionType_6() As String
            Set(ByVal Value As String)
                _SSProjectionType_6 = Value
            End Set
            Get
                ' Tests amount 6 rather than type 6, keeping the pairing rule described for group
                ' 5.
                If Not IsNumeric(_SSProjectionAmt_6) Then
                    Return Space(C_SSPROJECTIONTYPE_6_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSProjectionType_6).TrimEnd(), C_SSPROJECTIONTYPE_6_LEN, " ", True)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Group 7 starts with its from-year, space-padded with no blank check.
        ''' </summary>
        Public Property SSFromYear4_7() As String
            Set(ByVal Value As String)
                _SSFromYear4_7 = Value
            End Set
            Get
                Return GetFixedLengthString(CStr(_SSFromYear4_7).TrimEnd(), C_SSFROMYEAR4_7_LEN, " ", True)
            End Get
        End Property

        ''' <summary>
        ''' Group 7 source schedule, using the blank-to-spaces rule.
        ''' </summary>
        Public Property SSFromSchedule_7() As String
            Set(ByVal Value As String)
                _SSFromSchedule_7 = Value
            End Set
            Get
                If BlankStringValue(_SSFromSchedule_7) Then
                    Return Space(C_SSFROMSCHEDULE_7_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSFromSchedule_7).TrimEnd(), C_SSFROMSCHEDULE_7_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Group 7 source model, checked for blank separately from the schedule.
        ''' </summary>
        Public Property SSFromModel_7() As String
            Set(ByVal Value As String)
                _SSFromModel_7 = Value
            End Set
            Get
                If BlankStringValue(_SSFromModel_7) Then
                    Return Space(C_SSFROMMODEL_7_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSFromModel_7).TrimEnd(), C_SSFROMMODEL_7_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Group 7 destination year, always passed to GetFixedLengthString.
        ''' </summary>
        Public Property SSToYear4_7() As String
            Set(ByVal Value As String)
                _SSToYear4_7 = Value
            End Set
            Get
                Return GetFixedLengthString(CStr(_SSToYear4_7).TrimEnd(), C_SSTOYEAR4_7_LEN, " ", True)
            End Get
        End Property

        ''' <summary>
        ''' Group 7 destination schedule.
        ''' </summary>
        Public Property SSToSchedule_7() As String
            Set(ByVal Value As String)
                _SSToSchedule_7 = Value
            End Set
            Get
                If BlankStringValue(_SSToSchedule_7) Then
                    Return Space(C_SSTOSCHEDULE_7_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSToSchedule_7).TrimEnd(), C_SSTOSCHEDULE_7_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Group 7 destination model.
        ''' </summary>
        Public Property SSToModel_7() As String
            Set(ByVal Value As String)
                _SSToModel_7 = Value
            End Set
            Get
                If BlankStringValue(_SSToModel_7) Then
                    Return Space(C_SSTOMODEL_7_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSToModel_7).TrimEnd(), C_SSTOMODEL_7_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' A value made only of spaces is not numeric, so it yields C_SSPROJECTIONAMT_7_LEN spaces
        ''' rather than zeros.
        ''' </summary>
        Public Property SSProjectionAmt_7() As String
            Set(ByVal Value As String)
                _SSProjectionAmt_7 = Value
            End Set
            Get
                If Not IsNumeric(_SSProjectionAmt_7) Then
                    Return Space(C_SSPROJECTIONAMT_7_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSProjectionAmt_7).TrimEnd(), C_SSPROJECTIONAMT_7_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' If amount 7 is later cleared, type 7 also drops to spaces, even though
        ''' _SSProjectionType_7 still holds its earlier value.
        ''' </summary>
        Public Property SSProjectionType_7() As String
            Set(ByVal Value As String)
                _SSProjectionType_7 = Value
            End Set
            Get
                If Not IsNumeric(_SSProjectionAmt_7) Then
                    Return Space(C_SSPROJECTIONTYPE_7_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSProjectionType_7).TrimEnd(), C_SSPROJECTIONTYPE_7_LEN, " ", True)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Group 8 from-year, formatted like the other year fields.
        ''' </summary>
        Public Property SSFromYear4_8() As String
            Set(ByVal Value As String)
                _SSFromYear4_8 = Value
            End Set
            Get
                Return GetFixedLengthString(CStr(_SSFromYear4_8).TrimEnd(), C_SSFROMYEAR4_8_LEN, " ", True)
            End Get
        End Property

        ''' <summary>
        ''' Group 8 source schedule, zero-padded unless blank.
        ''' </summary>
        Public Property SSFromSchedule_8() As String
            Set(ByVal Value As String)
                _SSFromSchedule_8 = Value
            End Set
            Get
                If BlankStringValue(_SSFromSchedule_8) Then
                    Return Space(C_SSFROMSCHEDULE_8_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSFromSchedule_8).TrimEnd(), C_SSFROMSCHEDULE_8_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Group 8 source model, zero-padded unless blank.
        ''' </summary>
        Public Property SSFromModel_8() As String
            Set(ByVal Value As String)
                _SSFromModel_8 = Value
            End Set
            Get
                If BlankStringValue(_SSFromModel_8) Then
                    Return Space(C_SSFROMMODEL_8_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSFromModel_8).TrimEnd(), C_SSFROMMODEL_8_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Group 8 destination year.
        ''' </summary>
        Public Property SSToYear4_8() As String
            Set(ByVal Value As String)
                _SSToYear4_8 = Value
            End Set
            Get
                Return GetFixedLengthString(CStr(_SSToYear4_8).TrimEnd(), C_SSTOYEAR4_8_LEN, " ", True)
            End Get
        End Property

        ''' <summary>
        ''' Group 8 destination schedule.
        ''' </summary>
        Public Property SSToSchedule_8() As String
            Set(ByVal Value As String)
                _SSToSchedule_8 = Value
            End Set
            Get
                If BlankStringValue(_SSToSchedule_8) Then
                    Return Space(C_SSTOSCHEDULE_8_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSToSchedule_8).TrimEnd(), C_SSTOSCHEDULE_8_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Group 8 destination model.
        ''' </summary>
        Public Property SSToModel_8() As String
            Set(ByVal Value As String)
                _SSToModel_8 = Value
            End Set
            Get
                If BlankStringValue(_SSToModel_8) Then
                    Return Space(C_SSTOMODEL_8_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSToModel_8).TrimEnd(), C_SSTOMODEL_8_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Group 8 amount: IsNumeric decides between spaces and the zero-padded value.
        ''' </summary>
        Public Property SSProjectionAmt_8() As String
            Set(ByVal Value As String)
                _SSProjectionAmt_8 = Value
            End Set
            Get
                If Not IsNumeric(_SSProjectionAmt_8) Then
                    Return Space(C_SSPROJECTIONAMT_8_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSProjectionAmt_8).TrimEnd(), C_SSPROJECTIONAMT_8_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Group 8 type, gated on amount 8.
        ''' </summary>
        Public Property SSProjectionType_8() As String
            Set(ByVal Value As String)
                _SSProjectionType_8 = Value
            End Set
            Get
                If Not IsNumeric(_SSProjectionAmt_8) Then
                    Return Space(C_SSPROJECTIONTYPE_8_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSProjectionType_8).TrimEnd(), C_SSPROJECTIONTYPE_8_LEN, " ", True)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Group 9 from-year.
        ''' </summary>
        Public Property SSFromYear4_9() As String
            Set(ByVal Value As String)
                _SSFromYear4_9 = Value
            End Set
            Get
                Return GetFixedLengthString(CStr(_SSFromYear4_9).TrimEnd(), C_SSFROMYEAR4_9_LEN, " ", True)
            End Get
        End Property

        ''' <summary>
        ''' Group 9 source schedule.
        ''' </summary>
        Public Property SSFromSchedule_9() As String
            Set(ByVal Value As String)
                _SSFromSchedule_9 = Value
            End Set
            Get
                If BlankStringValue(_SSFromSchedule_9) Then
                    Return Space(C_SSFROMSCHEDULE_9_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSFromSchedule_9).TrimEnd(), C_SSFROMSCHEDULE_9_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Group 9 source model.
        ''' </summary>
        Public Property SSFromModel_9() As String
            Set(ByVal Value As String)
                _SSFromModel_9 = Value
            End Set
            Get
                If BlankStringValue(_SSFromModel_9) Then
                    Return Space(C_SSFROMMODEL_9_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSFromModel_9).TrimEnd(), C_SSFROMMODEL_9_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Group 9 destination year.
        ''' </summary>
        Public Property SSToYear4_9() As String
            Set(ByVal Value As String)
                _SSToYear4_9 = Value
            End Set
            Get
                Return GetFixedLengthString(CStr(_SSToYear4_9).TrimEnd(), C_SSTOYEAR4_9_LEN, " ", True)
            End Get
        End Property

        ''' <summary>
        ''' Group 9 destination schedule.
        ''' </summary>
        Public Property SSToSchedule_9() As String
            Set(ByVal Value As String)
                _SSToSchedule_9 = Value
            End Set
            Get
                If BlankStringValue(_SSToSchedule_9) Then
                    Return Space(C_SSTOSCHEDULE_9_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSToSchedule_9).TrimEnd(), C_SSTOSCHEDULE_9_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Group 9 destination model.
        ''' </summary>
        Public Property SSToModel_9() As String
            Set(ByVal Value As String)
                _SSToModel_9 = Value
            End Set
            Get
                If BlankStringValue(_SSToModel_9) Then
                    Return Space(C_SSTOMODEL_9_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSToModel_9).TrimEnd(), C_SSTOMODEL_9_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Group 9 amount, numeric test as above.
        ''' </summary>
        Public Property SSProjectionAmt_9() As String
            Set(ByVal Value As String)
                _SSProjectionAmt_9 = Value
            End Set
            Get
                If Not IsNumeric(_SSProjectionAmt_9) Then
                    Return Space(C_SSPROJECTIONAMT_9_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSProjectionAmt_9).TrimEnd(), C_SSPROJECTIONAMT_9_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Group 9 type, blank unless amount 9 is numeric.
        ''' </summary>
        Public Property SSProjectionType_9() As String
            Set(ByVal Value As String)
                _SSProjectionType_9 = Value
            End Set
            Get
                If Not IsNumeric(_SSProjectionAmt_9) Then
                    Return Space(C_SSPROJECTIONTYPE_9_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSProjectionType_9).TrimEnd(), C_SSPROJECTIONTYPE_9_LEN, " ", True)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Group 10 is the last SS group; its eight fields close the rule S block in AsString.
        ''' </summary>
        Public Property SSFromYear4_10() As String
            Set(ByVal Value As String)
                _SSFromYear4_10 = Value
            End Set
            Get
                Return GetFixedLengthString(CStr(_SSFromYear4_10).TrimEnd(), C_SSFROMYEAR4_10_LEN, " ", True)
            End Get
        End Property

        ''' <summary>
        ''' Group 10 source schedule.
        ''' </summary>
        Public Property SSFromSchedule_10() As String
            Set(ByVal Value As String)
                _SSFromSchedule_10 = Value
            End Set
            Get
                If BlankStringValue(_SSFromSchedule_10) Then
                    Return Space(C_SSFROMSCHEDULE_10_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSFromSchedule_10).TrimEnd(), C_SSFROMSCHEDULE_10_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Group 10 source model.
        ''' </summary>
        Public Property SSFromModel_10() As String
            Set(ByVal Value As String)
                _SSFromModel_10 = Value
            End Set
            Get
                If BlankStringValue(_SSFromModel_10) Then
                    Return Space(C_SSFROMMODEL_10_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSFromModel_10).TrimEnd(), C_SSFROMMODEL_10_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Group 10 destination year.
        ''' </summary>
        Public Property SSToYear4_10() As String
            Set(ByVal Value As String)
                _SSToYear4_10 = Value
            End Set
            Get
                Return GetFixedLengthString(CStr(_SSToYear4_10).TrimEnd(), C_SSTOYEAR4_10_LEN, " ", True)
            End Get
        End Property

        ''' <summary>
        ''' Group 10 destination schedule.
        ''' </summary>
        Public Property SSToSchedule_10() As String
            Set(ByVal Value As String)
                _SSToSchedule_10 = Value
            End Set
            Get
                If BlankStringValue(_SSToSchedule_10) Then
                    Return Space(C_SSTOSCHEDULE_10_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSToSchedule_10).TrimEnd(), C_SSTOSCHEDULE_10_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Group 10 destination model.
        ''' </summary>
        Public Property SSToModel_10() As String
            Set(ByVal Value As String)
                _SSToModel_10 = Value
            End Set
            Get
                If BlankStringValue(_SSToModel_10) Then
                    Return Space(C_SSTOMODEL_10_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSToModel_10).TrimEnd(), C_SSTOMODEL_10_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Group 10 amount.
        ''' </summary>
        Public Property SSProjectionAmt_10() As String
            Set(ByVal Value As String)
                _SSProjectionAmt_10 = Value
            End Set
            Get
                If Not IsNumeric(_SSProjectionAmt_10) Then
                    Return Space(C_SSPROJECTIONAMT_10_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSProjectionAmt_10).TrimEnd(), C_SSPROJECTIONAMT_10_LEN, "0", False)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Group 10 type, gated on amount 10 like every other group's type.
        ''' </summary>
        Public Property SSProjectionType_10() As String
            Set(ByVal Value As String)
                _SSProjectionType_10 = Value
            End Set
            Get
                If Not IsNumeric(_SSProjectionAmt_10) Then
                    Return Space(C_SSPROJECTIONTYPE_10_LEN)
                Else
                    Return GetFixedLengthString(CStr(_SSProjectionType_10).TrimEnd(), C_SSPROJECTIONTYPE_10_LEN, " ", True)
                End If
            End Get
        End Property

#End Region

        ''' <summary>
        ''' Builds the record by concatenating property getters, so every field is re-formatted on
        ''' each call. The result is a fixed header, optionally followed by one rule block. Field
        ''' positions depend on each getter returning its field at its set width.
        ''' </summary>
        Public Function AsString() As String

            Dim SSB As New StringBuilder

            ' These eight header items are appended for every action code, including those that
            ' add no block.
            SSB.Append(MFID)
            SSB.Append(Di)
            SSB.Append(FY)
            SSB.Append(CopyRule)
            SSB.Append(Increase)
            SSB.Append(IncreaseType)
            SSB.Append(ActionCode)
            ' ALLFiller sits between the header and the rule block, so block fields start after
            ' it.
            SSB.Append(ALLFiller)

            ' Only action codes "V" and "C" get a rule block. Any other code produces the header
            ' alone.
            Select Case ActionCode
                Case "V", "C"
                    ' Exactly one block is chosen. For a CopyRule other than A, B or S, even a V
                    ' or C record carries only the header.
                    Select Case CopyRule
                        Case "A"
                            ' Rule A adds just two year fields.
                            SSB.Append(ALLFromYear4)
                            SSB.Append(ALLToYear4)
                        Case "B"
                            ' Rule B adds ten BU groups of six fields each, 60 appends in all.
                            ' Within each group the order is from-year, from-BU, to-year, to-BU,
                            ' amount, type.
                            SSB.Append(BUFromYear4_1)
                            SSB.Append(BUFromBU_1)
                            SSB.Append(BUToYear4_1)
                            SSB.Append(BUToBU_1)
                            SSB.Append(BUProjectionAmt_1)
                            SSB.Append(BUProjectionType_1)
                            SSB.Append(BUFromYear4_2)
                            SSB.Append(BUFromBU_2)
                            SSB.Append(BUToYear4_2)
                            SSB.Append(BUToBU_2)
                            SSB.Append(BUProjectionAmt_2)
                            SSB.Append(BUProjectionType_2)
                            SSB.Append(BUFromYear4_3)
                            SSB.Append(BUFromBU_3)
                            SSB.Append(BUToYear4_3)
                            SSB.Append(BUToBU_3)
                            SSB.Append(BUProjectionAmt_3)
                            SSB.Append(BUProjectionType_3)
                            SSB.Append(BUFromYear4_4)
                            SSB.Append(BUFromBU_4)
                            SSB.Append(BUToYear4_4)
                            SSB.Append(BUToBU_4)
                            SSB.Append(BUProjectionAmt_4)
                            SSB.Append(BUProjectionType_4)
                            SSB.Append(BUFromYear4_5)
                            SSB.Append(BUFromBU_5)
                            SSB.Append(BUToYear4_5)
                            SSB.Append(BUToBU_5)
                            SSB.Append(BUProjectionAmt_5)
                            SSB.Append(BUProjectionType_5)
                            SSB.Append(BUFromYear4_6)
                            SSB.Append(BUFromBU_6)
                            SSB.Append(BUToYear4_6)
                            SSB.Append(BUToBU_6)
                            SSB.Append(BUProjectionAmt_6)
                            SSB.Append(BUProjectionType_6)
                            SSB.Append(BUFromYear4_7)
                            SSB.Append(BUFromBU_7)
                            SSB.Append(BUToYear4_7)
                            SSB.Append(BUToBU_7)
                            SSB.Append(BUProjectionAmt_7)
                            SSB.Append(BUProjectionType_7)
                            SSB.Append(BUFromYear4_8)
                            SSB.Append(BUFromBU_8)
                            SSB.Append(BUToYear4_8)
                            SSB.Append(BUToBU_8)
                            SSB.Append(BUProjectionAmt_8)
                            SSB.Append(BUProjectionType_8)
                            SSB.Append(BUFromYear4_9)
                            SSB.Append(BUFromBU_9)
                            SSB.Append(BUToYear4_9)
                            SSB.Append(BUToBU_9)
                            SSB.Append(BUProjectionAmt_9)
                            SSB.Append(BUProjectionType_9)
                            SSB.Append(BUFromYear4_10)
                            SSB.Append(BUFromBU_10)
                            SSB.Append(BUToYear4_10)
                            SSB.Append(BUToBU_10)
                            SSB.Append(BUProjectionAmt_10)
                            SSB.Append(BUProjectionType_10)
                        Case "S"
                            ' Rule S adds ten SS groups of eight fields each, 80 appends in all.
                            ' An unused group still contributes its spaces or padded empty years,
                            ' so later groups stay at fixed offsets.
                            SSB.Append(SSFromYear4_1)
                            SSB.Append(SSFromSchedule_1)
                            SSB.Append(SSFromModel_1)
                            SSB.Append(SSToYear4_1)
                            SSB.Append(SSToSchedule_1)
                            SSB.Append(SSToModel_1)
                            SSB.Append(SSProjectionAmt_1)
                            SSB.Append(SSProjectionType_1)
                            SSB.Append(SSFromYear4_2)
                            SSB.Append(SSFromSchedule_2)
                            SSB.Append(SSFromModel_2)
                            SSB.Append(SSToYear4_2)
                            SSB.Append(SSToSchedule_2)
                            SSB.Append(SSToModel_2)
                            SSB.Append(SSProjectionAmt_2)
                            SSB.Append(SSProjectionType_2)
                            SSB.Append(SSFromYear4_3)
                            SSB.Append(SSFromSchedule_3)
                            SSB.Append(SSFromModel_3)
                            SSB.Append(SSToYear4_3)
                            SSB.Append(SSToSchedule_3)
                            SSB.Append(SSToModel_3)
                            SSB.Append(SSProjectionAmt_3)
                            SSB.Append(SSProjectionType_3)
                            SSB.Append(SSFromYear4_4)
                            SSB.Append(SSFromSchedule_4)
                            SSB.Append(SSFromModel_4)
                            SSB.Append(SSToYear4_4)
                            SSB.Append(SSToSchedule_4)
                            SSB.Append(SSToModel_4)
                            SSB.Append(SSProjectionAmt_4)
                            SSB.Append(SSProjectionType_4)
                            ' Groups 5 to 10 read the getters defined in this class, including the
                            ' amount-gated type fields.
                            SSB.Append(SSFromYear4_5)
                            SSB.Append(SSFromSchedule_5)
                            SSB.Append(SSFromModel_5)
                            SSB.Append(SSToYear4_5)
                            SSB.Append(SSToSchedule_5)
                            SSB.Append(SSToModel_5)
                            SSB.Append(SSProjectionAmt_5)
                            SSB.Append(SSProjectionType_5)
                            SSB.Append(SSFromYear4_6)
                            SSB.Append(SSFromSchedule_6)
                            SSB.Append(SSFromModel_6)
                            SSB.Append(SSToYear4_6)
                            SSB.Append(SSToSchedule_6)
                            SSB.Append(SSToModel_6)
                            SSB.Append(SSProjectionAmt_6)
                            SSB.Append(SSProjectionType_6)
                            SSB.Append(SSFromYear4_7)
                            SSB.Append(SSFromSchedule_7)
                            SSB.Append(SSFromModel_7)
                            SSB.Append(SSToYear4_7)
                            SSB.Append(SSToSchedule_7)
                            SSB.Append(SSToModel_7)
                            SSB.Append(SSProjectionAmt_7)
                            SSB.Append(SSProjectionType_7)
                            SSB.Append(SSFromYear4_8)
                            SSB.Append(SSFromSchedule_8)
                            SSB.Append(SSFromModel_8)
                            SSB.Append(SSToYear4_8)
                            SSB.Append(SSToSchedule_8)
                            SSB.Append(SSToModel_8)
                            SSB.Append(SSProjectionAmt_8)
                            SSB.Append(SSProjectionType_8)
                            SSB.Append(SSFromYear4_9)
                            SSB.Append(SSFromSchedule_9)
                            SSB.Append(SSFromModel_9)
                            SSB.Append(SSToYear4_9)
                            SSB.Append(SSToSchedule_9)
                            SSB.Append(SSToModel_9)
                            SSB.Append(SSProjectionAmt_9)
                            SSB.Append(SSProjectionType_9)
                            SSB.Append(SSFromYear4_10)
                            SSB.Append(SSFromSchedule_10)
                            SSB.Append(SSFromModel_10)
                            SSB.Append(SSToYear4_10)
                            SSB.Append(SSToSchedule_10)
                            SSB.Append(SSToModel_10)
                            SSB.Append(SSProjectionAmt_10)
                            SSB.Append(SSProjectionType_10)
                    End Select
            End Select

            ' Nothing is cached. Calling AsString again after changing any setter returns the
            ' updated record.
            Return SSB.ToString

        End Function

    End Class

    Partial Public Class CopyDistrictAuthorizedPositionParms

#Region "Constants"

        ''' <summary>
        ''' Field widths for the district position copy parameters. Together these twelve constants
        ''' add up to 64 characters: 4+2+2+30+3+4+6+4+6+1+1+1.
        ''' </summary>
        Const _C_MFID_LEN As Integer = 4

        Const _C_DI_LEN As Integer = 2

        Const _C_FY_LEN As Integer = 2

        ''' <summary>
        ''' The 30-character filler is the widest field and is written through the read-only Blank
        ''' property.
        ''' </summary>
        Const _C_BLANK_LEN As Integer = 30

        ''' <summary>
        ''' The district code is 3 characters wide.
        ''' </summary>
        Const _C_DISTRICT_LEN As Integer = 3

        Const _C_YEARFROM_LEN As Integer = 4

        ''' <summary>
        ''' Source and destination positions share a width of 6, and source and destination years
        ''' share a width of 4.
        ''' </summary>
        Const _C_POSITIONFROM_LEN As Integer = 6

        Const _C_YEARTO_LEN As Integer = 4

        Const _C_POSITIONTO_LEN As Integer = 6

        ''' <summary>
        ''' The three copy flags each take a single character.
        ''' </summary>
        Const _C_COPYDESCRIPTIONFLAG_LEN As Integer = 1

        Const _C_COPYREQUIREMENTSFLAG_LEN As Integer = 1

        Const _C_COPYACCOUNTSFLAG_LEN As Integer = 1

#End Region

#Region "Variables"

        ''' <summary>
        ''' Every raw field starts as an empty string, so getters return padded output even before
        ''' any setter runs.
        ''' </summary>
        Private _MFID As String = ""

        Private _Di As String = ""

        Private _FY As String = ""

        ''' <summary>
        ''' _Blank has no setter in this class. Starting from "", it feeds the Blank getter below.
        ''' </summary>
        Private _Blank As String = ""

        Private _District As String = ""

        Private _YearFrom As String = ""

        Private _PositionFrom As String = ""

        Private _YearTo As String = ""

        Private _PositionTo As String = ""

        Private _CopyDescriptionFlag As String = ""

        Private _CopyRequirementsFlag As String = ""

        Private _CopyAccountsFlag As String = ""

#End Region


        ''' <summary>
        ''' CopyCount is a plain Integer with no width or padding applied, and it defaults to 0.
        ''' </summary>
        Public Property CopyCount() As Integer
            Get
                Return _CopyCount
            End Get
            Set(ByVal Value As Integer)
                _CopyCount = Value
            End Set
        End Property
        ''' <summary>
        ''' Backing field for CopyCount.
        ''' </summary>
        Private _CopyCount As Integer

        ''' <summary>
        ''' MFID uses Trim, which removes both leading and trailing spaces, then pads with spaces
        ''' and flag True to 4 characters.
        ''' </summary>
        Public Property MFID() As String
            Set(ByVal Value As String)
                _MFID = Value
            End Set
            Get
                ' Because Trim runs first, "  AB " is reduced to "AB" before padding.
                Return GetFixedLengthString(Trim(_MFID), _C_MFID_LEN, " ", True)
            End Get
        End Property

        ''' <summary>
        ''' Di is trimmed and then zero-padded to 2 characters, the same call FY uses.
        ''' </summary>
        Public Property Di() As String
            Set(ByVal Value As String)
                _Di = Value
            End Set
            Get
                Return GetFixedLengthString(Trim(_Di), _C_DI_LEN, "0", False)
            End Get
        End Property

        ''' <summary>
        ''' Set/get fiscal year from UI control for move to CopyParms record
        ''' </summary>
        ''' <value>
        ''' 2-digit fiscal year (e.g. 03 for FY2003)
        ''' </value>
        ''' <returns>
        ''' 2-digit numeric string representing fiscal year
        ''' </returns>
        Public Property FY() As String
            Set(ByVal Value As String)
                ' Stored as given; Trim in the getter means " 3 " is handled the same as "3".
                _FY = Value
            End Set
            Get
                ' Same zero-pad call as Di, with a width of 2 from _C_FY_LEN.
                Return GetFixedLengthString(Trim(_FY), _C_FY_LEN, "0", False)
            End Get
        End Property

        ''' <summary>
        ''' Read-only filler. Trim of the empty backing value gives "", which is then space-padded
        ''' to 30 characters.
        ''' </summary>
        Public ReadOnly Property Blank() As String
            Get
                Return GetFixedLengthString(Trim(_Blank), _C_BLANK_LEN, " ", True)
            End Get
        End Property  ' To be written directly to the transaction 'Not A Field'

    End Class

#End Region

End Class
