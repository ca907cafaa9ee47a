' Builds a fixed-width plain-text report of a salary schedule's copy-by-bargaining-unit settings
' for the schedule copy form. InstaPrintBU starts with the form's InstaprintHeaderString, then
' asks SetCopyScheduleCall to fill a CopyScheduleCall. On success it writes a block of column
' headings and exactly ten detail rows, one for each numbered slot (_1 to _10) of that call, in
' slot order. Each row puts the from year, from unit, to year, to unit and a projection figure at
' fixed offsets so they line up under the headings. When the call cannot be set, the result is the
' header followed by whatever sValue holds.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetServerCalls
Imports TELTANORSystem.TELTANORNetSharedRoutines

Partial Public Class frmCopySalarySchedule
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the whole report as one string. The three builders are joined only at the end, so
    ''' the column headings in sHDR always fall after the form header and before the rows, even
    ''' though they are written inside the With block. The text goes back to the caller and is not
    ''' printed here.
    ''' </summary>
    Private Function InstaPrintBU() As String
        'first part is the header for the bargaining unit copy
        'second part is the values for each bargaining unit row
        Dim sInstaPrinter As New System.Text.StringBuilder
        ' Stays empty when SetCopyScheduleCall returns False, so the failure output has no column
        ' headings.
        Dim sHDR As New System.Text.StringBuilder
        Dim sInfo As System.Text.StringBuilder

        ' Pad width for the projection column. Every row reuses it and recomputes it from the
        ' length of that row's formatted amount.
        Dim iFillIn As Integer

        'build the header part
        sInstaPrinter.Append(Me.InstaprintHeaderString)

        'now build the copy by bargaining unit list
        sInfo = New System.Text.StringBuilder
        ' Passed to SetCopyScheduleCall and appended as it stands if that call fails. On success
        ' it is reused as scratch space for each row's formatted projection.
        Dim sValue As String
        sValue = ""
        ' Starts as Nothing and has to be filled by SetCopyScheduleCall, because every member read
        ' in the With block comes from it.
        Dim oCopy As GlobalServerCalls.CopyScheduleCall = Nothing

        ' Only a True result leads into the With block. Otherwise the headings and all ten rows
        ' are skipped.
        If SetCopyScheduleCall(oCopy, sValue) Then
            With oCopy
                sHDR.AppendLine("Copy by Bargaining Unit Details:")
                ' The heading columns start at offsets 10, 20, 30, 40 and 50. The row layout below
                ' reproduces those offsets, so changing a space count in either place misaligns
                ' the report.
                sHDR.AppendLine("          From      From      To        To        Projection")
                sHDR.AppendLine("          Year      Barg      Year      Barg                ")
                sHDR.AppendLine("                    Unit                Unit                ")
                sHDR.AppendLine("          ----      ----      ----      ----      ----------")

                ' Row for slot 1. Ten spaces put the from year at offset 10, and 6 more put the
                ' from unit at 20. After the two-character unit, 8 spaces put the to year at 30, 6
                ' put the to unit at 40, and 6 more start the 12-character projection field at 48.
                ' That field ends at 59, under the last letter of "Projection". The alignment
                ' assumes four-character years and two-character units; other lengths shift
                ' everything after them.
                sInfo.Append(Space(10))
                sInfo.Append(.BUFromYear4_1)
                sInfo.Append(Space(6))
                ' A unit of "00" next to a blank year prints as two spaces, so an unused slot
                ' shows no stray zero code. A "00" next to a real year is still printed. Both
                ' operands of And are evaluated.
                If (BlankStringValue(.BUFromYear4_1) And (.BUFromBU_1 = "00")) Then
                    sInfo.Append(Space(2))
                Else
                    sInfo.Append(.BUFromBU_1)
                End If
                sInfo.Append(Space(8))
                sInfo.Append(.BUToYear4_1)
                sInfo.Append(Space(6))
                If (BlankStringValue(.BUToYear4_1) And (.BUToBU_1 = "00")) Then
                    sInfo.Append(Space(2))
                Else
                    sInfo.Append(.BUToBU_1)
                End If
                sInfo.Append(Space(6))
                ' A blank amount gets twelve spaces, so the line keeps the same width as a filled
                ' one. The type code is not checked in that case.
                If BlankStringValue(.BUProjectionAmt_1) = False Then
                    sValue = ""

                    ' Only "D" is treated as a dollar amount. Any other type code, including a
                    ' blank one, falls through to the percent format.
                    If .BUProjectionType_1 = "D" Then
                        ' CDbl raises an InvalidCastException if the amount text is not numeric,
                        ' and that ends the whole report. The grouping and decimal separators come
                        ' from the current culture.
                        sValue = Format(CDbl(.BUProjectionAmt_1), "#,##0.00")

                        ' Right-aligns the dollar figure in 11 characters after a leading "$", for
                        ' 12 in total. Example: 1500 formats as "1,500.00" (8 characters), so
                        ' iFillIn is 3 and the field becomes "$   1,500.00".
                        iFillIn = 11 - sValue.Length
                        If iFillIn > 0 Then
                            sValue = "$" & Space(iFillIn) & sValue
                        Else
                            ' Amounts whose formatted text is 11 or more characters get no
                            ' padding. At exactly 11 the field is 12 wide; longer amounts push the
                            ' row past the column.
                            sValue = "$" & sValue
                        End If
                    Else
                        ' The amount is stored in percent units. Dividing by 100 undoes the
                        ' multiplication by 100 that the "%" in the format applies. Example: 3.5
                        ' becomes 0.035 and prints as "3.5000 %".
                        sValue = Format(CDbl(.BUProjectionAmt_1) / 100, "0.0000 %")

                        ' Right-aligns the percent text in 12 characters with no prefix. "3.5000
                        ' %" is 8 long, so 4 spaces go in front. Text that is already 12 or longer
                        ' is left as it is.
                        iFillIn = 12 - sValue.Length
                        If iFillIn > 0 Then
                            sValue = Space(iFillIn) & sValue
                        End If
                    End If

                    sInfo.Append(sValue)
                Else
                    ' Same width as a formatted projection, which keeps any trailing text on the
                    ' line in place.
                    sInfo.Append(Space(12))
                End If
                ' Each slot always yields one line, even when all its values are blank, so the
                ' report has ten rows every time.
                sInfo.AppendLine()

                ' Slot 2 uses exactly the layout of slot 1. Any change to one row's offsets or
                ' formats must be repeated in all ten blocks.
                sInfo.Append(Space(10))
                sInfo.Append(.BUFromYear4_2)
                sInfo.Append(Space(6))
                If (BlankStringValue(.BUFromYear4_2) And (.BUFromBU_2 = "00")) Then
                    sInfo.Append(Space(2))
                Else
                    sInfo.Append(.BUFromBU_2)
                End If
                sInfo.Append(Space(8))
                sInfo.Append(.BUToYear4_2)
                sInfo.Append(Space(6))
                If (BlankStringValue(.BUToYear4_2) And (.BUToBU_2 = "00")) Then
                    sInfo.Append(Space(2))
                Else
                    sInfo.Append(.BUToBU_2)
                End If
                sInfo.Append(Space(6))
                If BlankStringValue(.BUProjectionAmt_2) = False Then
                    sValue = ""

                    If .BUProjectionType_2 = "D" Then
                        ' Example with a negative amount: -500 formats as "-500.00" (7
                        ' characters), so 4 spaces go in and the field reads "$    -500.00", with
                        ' the sign after the dollar sign.
                        sValue = Format(CDbl(.BUProjectionAmt_2), "#,##0.00")

                        iFillIn = 11 - sValue.Length
                        If iFillIn > 0 Then
                            sValue = "$" & Space(iFillIn) & sValue
                        Else
                            sValue = "$" & sValue
                        End If
                    Else
                        sValue = Format(CDbl(.BUProjectionAmt_2) / 100, "0.0000 %")

                        iFillIn = 12 - sValue.Length
                        If iFillIn > 0 Then
                            sValue = Space(iFillIn) & sValue
                        End If
                    End If

                    sInfo.Append(sValue)
                Else
                    sInfo.Append(Space(12))
                End If
                sInfo.AppendLine()

                ' Slot 3 uses the same offsets, blank-unit rule and projection formats as slot 1.
                sInfo.Append(Space(10))
                sInfo.Append(.BUFromYear4_3)
                sInfo.Append(Space(6))
                If (BlankStringValue(.BUFromYear4_3) And (.BUFromBU_3 = "00")) Then
                    sInfo.Append(Space(2))
                Else
                    sInfo.Append(.BUFromBU_3)
                End If
                sInfo.Append(Space(8))
                sInfo.Append(.BUToYear4_3)
                sInfo.Append(Space(6))
                If (BlankStringValue(.BUToYear4_3) And (.BUToBU_3 = "00")) Then
                    sInfo.Append(Space(2))
                Else
                    sInfo.Append(.BUToBU_3)
                End If
                sInfo.Append(Space(6))
                If BlankStringValue(.BUProjectionAmt_3) = False Then
                    sValue = ""

                    If .BUProjectionType_3 = "D" Then
                        ' Example: 250000 formats as "250,000.00" (10 characters), so iFillIn is 1
                        ' and the field is "$ 250,000.00".
                        sValue = Format(CDbl(.BUProjectionAmt_3), "#,##0.00")

                        iFillIn = 11 - sValue.Length
                        If iFillIn > 0 Then
                            sValue = "$" & Space(iFillIn) & sValue
                        Else
                            sValue = "$" & sValue
                        End If
                    Else
                        sValue = Format(CDbl(.BUProjectionAmt_3) / 100, "0.0000 %")

                        iFillIn = 12 - sValue.Length
                        If iFillIn > 0 Then
                            sValue = Space(iFillIn) & sValue
                        End If
                    End If

                    sInfo.Append(sValue)
                Else
                    sInfo.Append(Space(12))
                End If
                sInfo.AppendLine()

                ' Slot 4 uses the same layout.
                sInfo.Append(Space(10))
                sInfo.Append(.BUFromYear4_4)
                sInfo.Append(Space(6))
                If (BlankStringValue(.BUFromYear4_4) And (.BUFromBU_4 = "00")) Then
                    sInfo.Append(Space(2))
                Else
                    sInfo.Append(.BUFromBU_4)
                End If
                sInfo.Append(Space(8))
                sInfo.Append(.BUToYear4_4)
                sInfo.Append(Space(6))
                If (BlankStringValue(.BUToYear4_4) And (.BUToBU_4 = "00")) Then
                    sInfo.Append(Space(2))
                Else
                    sInfo.Append(.BUToBU_4)
                End If
                sInfo.Append(Space(6))
                If BlankStringValue(.BUProjectionAmt_4) = False Then
                    sValue = ""

                    If .BUProjectionType_4 = "D" Then
                        sValue = Format(CDbl(.BUProjectionAmt_4), "#,##0.00")

                        iFillIn = 11 - sValue.Length
                        If iFillIn > 0 Then
                            sValue = "$" & Space(iFillIn) & sValue
                        Else
                            sValue = "$" & sValue
                        End If
                    Else
                        ' Example: 12.25 becomes 0.1225 and formats as "12.2500 %" (9 characters),
                        ' so 3 spaces are added in front.
                        sValue = Format(CDbl(.BUProjectionAmt_4) / 100, "0.0000 %")

                        iFillIn = 12 - sValue.Length
                        If iFillIn > 0 Then
                            sValue = Space(iFillIn) & sValue
                        End If
                    End If

                    sInfo.Append(sValue)
                Else
                    sInfo.Append(Space(12))
                End If
                sInfo.AppendLine()

                ' Slot 5 uses the same layout.
                sInfo.Append(Space(10))
                sInfo.Append(.BUFromYear4_5)
                sInfo.Append(Space(6))
                If (BlankStringValue(.BUFromYear4_5) And (.BUFromBU_5 = "00")) Then
                    sInfo.Append(Space(2))
                Else
                    sInfo.Append(.BUFromBU_5)
                End If
                sInfo.Append(Space(8))
                sInfo.Append(.BUToYear4_5)
                sInfo.Append(Space(6))
                If (BlankStringValue(.BUToYear4_5) And (.BUToBU_5 = "00")) Then
                    sInfo.Append(Space(2))
                Else
                    sInfo.Append(.BUToBU_5)
                End If
                sInfo.Append(Space(6))
                If BlankStringValue(.BUProjectionAmt_5) = False Then
                    sValue = ""

                    If .BUProjectionType_5 = "D" Then
                        sValue = Format(CDbl(.BUProjectionAmt_5), "#,##0.00")

                        iFillIn = 11 - sValue.Length
                        If iFillIn > 0 Then
                            sValue = "$" & Space(iFillIn) & sValue
                        Else
                            ' Example of overflow: 1234567.5 formats as "1,234,567.50" (12
                            ' characters), so iFillIn is -1. The field becomes "$1,234,567.50", 13
                            ' characters, one wider than the column.
                            sValue = "$" & sValue
                        End If
                    Else
                        sValue = Format(CDbl(.BUProjectionAmt_5) / 100, "0.0000 %")

                        iFillIn = 12 - sValue.Length
                        If iFillIn > 0 Then
                            sValue = Space(iFillIn) & sValue
                        End If
                    End If

                    sInfo.Append(sValue)
                Else
                    sInfo.Append(Space(12))
                End If
                sInfo.AppendLine()

                ' Slot 6 uses the same layout.
                sInfo.Append(Space(10))
                sInfo.Append(.BUFromYear4_6)
                sInfo.Append(Space(6))
                If (BlankStringValue(.BUFromYear4_6) And (.BUFromBU_6 = "00")) Then
                    sInfo.Append(Space(2))
                Else
                    sInfo.Append(.BUFromBU_6)
                End If
                sInfo.Append(Space(8))
                sInfo.Append(.BUToYear4_6)
                sInfo.Append(Space(6))
                If (BlankStringValue(.BUToYear4_6) And (.BUToBU_6 = "00")) Then
                    sInfo.Append(Space(2))
                Else
                    sInfo.Append(.BUToBU_6)
                End If
                sInfo.Append(Space(6))
                If BlankStringValue(.BUProjectionAmt_6) = False Then
                    sValue = ""

                    If .BUProjectionType_6 = "D" Then
                        sValue = Format(CDbl(.BUProjectionAmt_6), "#,##0.00")

                        iFillIn = 11 - sValue.Length
                        If iFillIn > 0 Then
                            sValue = "$" & Space(iFillIn) & sValue
                        Else
                            sValue = "$" & sValue
                        End If
                    Else
                        ' A negative percentage keeps its sign: -2 becomes -0.02 and prints as
                        ' "-2.0000 %", 9 characters padded to 12.
                        sValue = Format(CDbl(.BUProjectionAmt_6) / 100, "0.0000 %")

                        iFillIn = 12 - sValue.Length
                        If iFillIn > 0 Then
                            sValue = Space(iFillIn) & sValue
                        End If
                    End If

                    sInfo.Append(sValue)
                Else
                    sInfo.Append(Space(12))
                End If
                sInfo.AppendLine()

                ' Slot 7 uses the same layout.
                sInfo.Append(Space(10))
                sInfo.Append(.BUFromYear4_7)
                sInfo.Append(Space(6))
                ' As in the other slots, only the pairing of a blank year with "00" hides the
                ' unit; a blank year with any other unit code still prints that code at offset 20.
                If (BlankStringValue(.BUFromYear4_7) And (.BUFromBU_7 = "00")) Then
                    sInfo.Append(Space(2))
                Else
                    sInfo.Append(.BUFromBU_7)
                End If
                sInfo.Append(Space(8))
                sInfo.Append(.BUToYear4_7)
                sInfo.Append(Space(6))
                If (BlankStringValue(.BUToYear4_7) And (.BUToBU_7 = "00")) Then
                    sInfo.Append(Space(2))
                Else
                    sInfo.Append(.BUToBU_7)
                End If
                sInfo.Append(Space(6))
                If BlankStringValue(.BUProjectionAmt_7) = False Then
                    sValue = ""

                    If .BUProjectionType_7 = "D" Then
                        sValue = Format(CDbl(.BUProjectionAmt_7), "#,##0.00")

                        iFillIn = 11 - sValue.Length
                        If iFillIn > 0 Then
                            sValue = "$" & Space(iFillIn) & sValue
                        Else
                            sValue = "$" & sValue
                        End If
                    Else
                        sValue = Format(CDbl(.BUProjectionAmt_7) / 100, "0.0000 %")

                        iFillIn = 12 - sValue.Length
                        If iFillIn > 0 Then
                            sValue = Space(iFillIn) & sValue
                        End If
                    End If

                    sInfo.Append(sValue)
                Else
                    sInfo.Append(Space(12))
                End If
                sInfo.AppendLine()

                ' Slot 8 uses the same layout.
                sInfo.Append(Space(10))
                sInfo.Append(.BUFromYear4_8)
                sInfo.Append(Space(6))
                If (BlankStringValue(.BUFromYear4_8) And (.BUFromBU_8 = "00")) Then
                    sInfo.Append(Space(2))
                Else
                    sInfo.Append(.BUFromBU_8)
                End If
                sInfo.Append(Space(8))
                sInfo.Append(.BUToYear4_8)
                sInfo.Append(Space(6))
                If (BlankStringValue(.BUToYear4_8) And (.BUToBU_8 = "00")) Then
                    sInfo.Append(Space(2))
                Else
                    sInfo.Append(.BUToBU_8)
                End If
                sInfo.Append(Space(6))
                If BlankStringValue(.BUProjectionAmt_8) = False Then
                    sValue = ""

                    If .BUProjectionType_8 = "D" Then
                        sValue = Format(CDbl(.BUProjectionAmt_8), "#,##0.00")

                        iFillIn = 11 - sValue.Length
                        If iFillIn > 0 Then
                            sValue = "$" & Space(iFillIn) & sValue
                        Else
                            sValue = "$" & sValue
                        End If
                    Else
                        sValue = Format(CDbl(.BUProjectionAmt_8) / 100, "0.0000 %")

                        iFillIn = 12 - sValue.Length
                        If iFillIn > 0 Then
                            sValue = Space(iFillIn) & sValue
                        End If
                    End If

                    sInfo.Append(sValue)
                Else
                    sInfo.Append(Space(12))
                End If
                sInfo.AppendLine()

                ' Slot 9 uses the same layout.
                sInfo.Append(Space(10))
                sInfo.Append(.BUFromYear4_9)
                sInfo.Append(Space(6))
                If (BlankStringValue(.BUFromYear4_9) And (.BUFromBU_9 = "00")) Then
                    sInfo.Append(Space(2))
                Else
                    sInfo.Append(.BUFromBU_9)
                End If
                sInfo.Append(Space(8))
                sInfo.Append(.BUToYear4_9)
                sInfo.Append(Space(6))
                If (BlankStringValue(.BUToYear4_9) And (.BUToBU_9 = "00")) Then
                    sInfo.Append(Space(2))
                Else
                    sInfo.Append(.BUToBU_9)
                End If
                sInfo.Append(Space(6))
                If BlankStringValue(.BUProjectionAmt_9) = False Then
                    sValue = ""

                    If .BUProjectionType_9 = "D" Then
                        sValue = Format(CDbl(.BUProjectionAmt_9), "#,##0.00")

                        iFillIn = 11 - sValue.Length
                        If iFillIn > 0 Then
                            sValue = "$" & Space(iFillIn) & sValue
                        Else
                            sValue = "$" & sValue
                        End If
                    Else
                        sValue = Format(CDbl(.BUProjectionAmt_9) / 100, "0.0000 %")

                        iFillIn = 12 - sValue.Length
                        If iFillIn > 0 Then
                            sValue = Space(iFillIn) & sValue
                        End If
                    End If

                    sInfo.Append(sValue)
                Else
                    sInfo.Append(Space(12))
                End If
                sInfo.AppendLine()

                ' Slot 10 is the last detail row. No eleventh slot is read, so schedules with more
                ' units than this do not show them here.
                sInfo.Append(Space(10))
                sInfo.Append(.BUFromYear4_10)
                sInfo.Append(Space(6))
                If (BlankStringValue(.BUFromYear4_10) And (.BUFromBU_10 = "00")) Then
                    sInfo.Append(Space(2))
                Else
                    sInfo.Append(.BUFromBU_10)
                End If
                sInfo.Append(Space(8))
                sInfo.Append(.BUToYear4_10)
                sInfo.Append(Space(6))
                If (BlankStringValue(.BUToYear4_10) And (.BUToBU_10 = "00")) Then
                    sInfo.Append(Space(2))
                Else
                    sInfo.Append(.BUToBU_10)
                End If
                sInfo.Append(Space(6))
                If BlankStringValue(.BUProjectionAmt_10) = False Then
                    sValue = ""

                    If .BUProjectionType_10 = "D" Then
                        sValue = Format(CDbl(.BUProjectionAmt_10), "#,##0.00")

                        iFillIn = 11 - sValue.Length
                        If iFillIn > 0 Then
                            sValue = "$" & Space(iFillIn) & sValue
                        Else
                            sValue = "$" & sValue
                        End If
                    Else
                        sValue = Format(CDbl(.BUProjectionAmt_10) / 100, "0.0000 %")

                        iFillIn = 12 - sValue.Length
                        If iFillIn > 0 Then
                            sValue = Space(iFillIn) & sValue
                        End If
                    End If

                    sInfo.Append(sValue)
                Else
                    sInfo.Append(Space(12))
                End If
                ' The final AppendLine leaves the detail section, and so the report, ending in a
                ' line break.
                sInfo.AppendLine()
            End With
        Else
            'no call returned
            sInfo.Append(sValue)
        End If

        ' On success this adds the five heading lines. On failure sHDR is empty and sInfo holds
        ' only the sValue text, so the result is the form header followed by that text.
        sInstaPrinter.Append(sHDR.ToString)
        sInstaPrinter.Append(sInfo.ToString)

        ' The result is built fresh on each call, and no form state is changed along the way.
        Return sInstaPrinter.ToString
    End Function
End Class
