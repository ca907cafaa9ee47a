' Builds a plain-text printout of a salary-schedule copy request for this form. InstaPrintSS
' starts with the block from InstaprintHeaderString (district, centred title, FY and the chosen
' copy option), then asks SetCopyScheduleCall to fill a CopyScheduleCall. On success it writes
' column labels and ten fixed-width rows from that object's numbered fields _1 to _10. Otherwise
' it writes the returned message string instead. CheckSelectGrid runs a cell validation on the
' selection grid when the schedules option is on, so a pending edit is checked before output.
#Region "Imports statements"

Imports System.Text
Imports QSSNETControls
Imports TELTANORSystem.DBSupport
Imports TELTANORSystem.GUI
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Forms
Imports TELTANORSystem.MappedFields
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.WPFBase
#End Region

Partial Public Class frmCopySalarySchedule
    Inherits System.Windows.Forms.Form

#Region "Instaprint Methods"

    ''' <summary>
    ''' Returns the full report text: header block, then either the detail section or a message.
    ''' Rows are written unconditionally for all ten numbered field sets, so empty slots still
    ''' produce indented rows of spaces. Any exception from CDbl on a non-numeric projection amount
    ''' is not caught here and reaches the caller.
    ''' </summary>
    Private Function InstaPrintSS() As String

        ' Left indent of each detail row; it matches the ten leading spaces of the column-label
        ' lines so the first value sits under "Year".
        Const nSpace As Short = 10
        Dim sDetail As New StringBuilder

        Dim sDetailRecord As New StringBuilder
        ' Reused for every row and reset to "" before each row's projection is built.
        Dim sProjection As String = ""
        ' Number of padding spaces needed to right-align a projection value; it may go zero or
        ' negative for wide values.
        Dim i As Integer

        ' Final output; holds the header, then the column labels (sDetail), then the rows or
        ' message (sDetailRecord), in that order.
        Dim sb As New StringBuilder

        '** Header string
        sb.Append(InstaprintHeaderString)

        ' Starts as Nothing and is read only after SetCopyScheduleCall returns True. The code
        ' relies on that call to have filled it; sProjectionAmt carries the text shown when it
        ' returns False.
        Dim hrcsdet As GlobalServerCalls.CopyScheduleCall = Nothing
        Dim sProjectionAmt As String = ""

        'Nothing indicates User cancelled
        If SetCopyScheduleCall(hrcsdet, sProjectionAmt) Then
            '** Label for the detail
            sDetail.AppendLine("Copy by Salary Schedule Details:")
            ' Each label column is 10 characters wide after the 10-space indent, so "Projection"
            ' spans columns 71–80. The row padding below reproduces this only for 4-character
            ' years and 2-character schedules and models. Indent 10, year 4+6, schedule 2+8, model
            ' 2+8, to-year 4+6, to-schedule 2+8, to-model 2+6 gives 68 characters before the
            ' projection.
            sDetail.AppendLine("          From      From      From      To        To        To        Projection")
            sDetail.AppendLine("          Year      Schedule  Model     Year      Schedule  Model               ")
            sDetail.AppendLine("          ----      --------  -----     ----      --------  -----     ----------")
            With hrcsdet

                ' Row 1: values are joined with fixed gaps, not padded to a width, so a longer or
                ' shorter value shifts every column to its right.
                sDetailRecord.Append(Space(nSpace))
                sDetailRecord.Append(.SSFromYear4_1)
                sDetailRecord.Append(Space(6))
                sDetailRecord.Append(.SSFromSchedule_1)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSFromModel_1)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSToYear4_1)
                sDetailRecord.Append(Space(6))
                sDetailRecord.Append(.SSToSchedule_1)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSToModel_1)
                sDetailRecord.Append(Space(6))
                ' A blank amount leaves the row ending in the six trailing spaces after the
                ' to-model value, with nothing under "Projection".
                If Not BlankStringValue(.SSProjectionAmt_1) Then
                    sProjection = ""
                    ' Type "D" prints a dollar amount. Any other type, including blank, is treated
                    ' as a percentage.
                    If .SSProjectionType_1 = "D" Then

                        ' Dollar values are padded to 11 characters and then prefixed with "$",
                        ' giving 12 characters that end at column 80 (68 + 12). Example: 1234.5
                        ' becomes "1,234.50" (8 characters), so i = 3 and the result is "$
                        ' 1,234.50".
                        sProjection = Format(CDbl(.SSProjectionAmt_1), "#,##0.00")
                        i = 11 - sProjection.Length
                        If i > 0 Then
                            sProjection = "$" & Space(i) & sProjection
                        Else
                            ' A formatted amount of 11 or more characters, such as "12,345,678.00"
                            ' (13), gets no padding. The "$" is simply prepended, so the value
                            ' runs past column 80.
                            sProjection = "$" & sProjection
                        End If

                    Else
                        ' The "%" format specifier multiplies by 100, so dividing first prints the
                        ' stored number as-is. Example: 3.5 becomes 0.035, which formats as
                        ' "3.5000%" (7 characters). Then i = 5, and five leading spaces bring it
                        ' to 12 characters ending at column 80.
                        sProjection = Format(CDbl(.SSProjectionAmt_1) / 100, "0.0000%")
                        i = 12 - sProjection.Length
                        ' Values already 12 characters or longer are left unpadded and extend past
                        ' the column.
                        If i > 0 Then
                            sProjection = Space(i) & sProjection
                        End If

                    End If
                    sDetailRecord.Append(sProjection)
                End If

                ' Ends row 1. Every row gets a line break even when its fields are empty.
                sDetailRecord.AppendLine()

                ' Row 2 uses the same layout as row 1 with the _2 fields. A layout change has to
                ' be repeated in all ten row blocks to keep the columns aligned.
                sDetailRecord.Append(Space(nSpace))
                sDetailRecord.Append(.SSFromYear4_2)
                sDetailRecord.Append(Space(6))
                sDetailRecord.Append(.SSFromSchedule_2)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSFromModel_2)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSToYear4_2)
                sDetailRecord.Append(Space(6))
                sDetailRecord.Append(.SSToSchedule_2)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSToModel_2)
                sDetailRecord.Append(Space(6))
                ' Same blank check and "D"/percentage choice as row 1, applied to the _2
                ' projection fields.
                If Not BlankStringValue(.SSProjectionAmt_2) Then
                    sProjection = ""
                    If .SSProjectionType_2 = "D" Then

                        sProjection = Format(CDbl(.SSProjectionAmt_2), "#,##0.00")
                        i = 11 - sProjection.Length
                        If i > 0 Then
                            sProjection = "$" & Space(i) & sProjection
                        Else
                            sProjection = "$" & sProjection
                        End If

                    Else
                        sProjection = Format(CDbl(.SSProjectionAmt_2) / 100, "0.0000%")
                        i = 12 - sProjection.Length
                        If i > 0 Then
                            sProjection = Space(i) & sProjection
                        End If

                    End If
                    sDetailRecord.Append(sProjection)
                End If

                sDetailRecord.AppendLine()

                ' Row 3, built like row 1 from the _3 fields.
                sDetailRecord.Append(Space(nSpace))
                sDetailRecord.Append(.SSFromYear4_3)
                sDetailRecord.Append(Space(6))
                sDetailRecord.Append(.SSFromSchedule_3)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSFromModel_3)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSToYear4_3)
                sDetailRecord.Append(Space(6))
                sDetailRecord.Append(.SSToSchedule_3)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSToModel_3)
                sDetailRecord.Append(Space(6))
                If Not BlankStringValue(.SSProjectionAmt_3) Then
                    sProjection = ""
                    If .SSProjectionType_3 = "D" Then

                        sProjection = Format(CDbl(.SSProjectionAmt_3), "#,##0.00")
                        i = 11 - sProjection.Length
                        If i > 0 Then
                            sProjection = "$" & Space(i) & sProjection
                        Else
                            sProjection = "$" & sProjection
                        End If

                    Else
                        sProjection = Format(CDbl(.SSProjectionAmt_3) / 100, "0.0000%")
                        i = 12 - sProjection.Length
                        If i > 0 Then
                            sProjection = Space(i) & sProjection
                        End If

                    End If
                    sDetailRecord.Append(sProjection)
                End If

                sDetailRecord.AppendLine()

                ' Row 4, built like row 1 from the _4 fields.
                sDetailRecord.Append(Space(nSpace))
                sDetailRecord.Append(.SSFromYear4_4)
                sDetailRecord.Append(Space(6))
                sDetailRecord.Append(.SSFromSchedule_4)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSFromModel_4)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSToYear4_4)
                sDetailRecord.Append(Space(6))
                sDetailRecord.Append(.SSToSchedule_4)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSToModel_4)
                sDetailRecord.Append(Space(6))
                If Not BlankStringValue(.SSProjectionAmt_4) Then
                    sProjection = ""
                    If .SSProjectionType_4 = "D" Then

                        sProjection = Format(CDbl(.SSProjectionAmt_4), "#,##0.00")
                        i = 11 - sProjection.Length
                        If i > 0 Then
                            sProjection = "$" & Space(i) & sProjection
                        Else
                            sProjection = "$" & sProjection
                        End If

                    Else
                        sProjection = Format(CDbl(.SSProjectionAmt_4) / 100, "0.0000%")
                        i = 12 - sProjection.Length
                        If i > 0 Then
                            sProjection = Space(i) & sProjection
                        End If

                    End If
                    sDetailRecord.Append(sProjection)
                End If

                sDetailRecord.AppendLine()

                ' Row 5, built like row 1 from the _5 fields.
                sDetailRecord.Append(Space(nSpace))
                sDetailRecord.Append(.SSFromYear4_5)
                sDetailRecord.Append(Space(6))
                sDetailRecord.Append(.SSFromSchedule_5)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSFromModel_5)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSToYear4_5)
                sDetailRecord.Append(Space(6))
                sDetailRecord.Append(.SSToSchedule_5)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSToModel_5)
                sDetailRecord.Append(Space(6))
                If Not BlankStringValue(.SSProjectionAmt_5) Then
                    sProjection = ""
                    If .SSProjectionType_5 = "D" Then

                        sProjection = Format(CDbl(.SSProjectionAmt_5), "#,##0.00")
                        i = 11 - sProjection.Length
                        If i > 0 Then
                            sProjection = "$" & Space(i) & sProjection
                        Else
                            sProjection = "$" & sProjection
                        End If

                    Else
                        sProjection = Format(CDbl(.SSProjectionAmt_5) / 100, "0.0000%")
                        i = 12 - sProjection.Length
                        If i > 0 Then
                            sProjection = Space(i) & sProjection
                        End If

                    End If
                    sDetailRecord.Append(sProjection)
                End If

                sDetailRecord.AppendLine()

                ' Row 6, built like row 1 from the _6 fields.
                sDetailRecord.Append(Space(nSpace))
                sDetailRecord.Append(.SSFromYear4_6)
                sDetailRecord.Append(Space(6))
                sDetailRecord.Append(.SSFromSchedule_6)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSFromModel_6)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSToYear4_6)
                sDetailRecord.Append(Space(6))
                sDetailRecord.Append(.SSToSchedule_6)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSToModel_6)
                sDetailRecord.Append(Space(6))
                If Not BlankStringValue(.SSProjectionAmt_6) Then
                    sProjection = ""
                    If .SSProjectionType_6 = "D" Then

                        sProjection = Format(CDbl(.SSProjectionAmt_6), "#,##0.00")
                        i = 11 - sProjection.Length
                        If i > 0 Then
                            sProjection = "$" & Space(i) & sProjection
                        Else
                            sProjection = "$" & sProjection
                        End If

                    Else
                        sProjection = Format(CDbl(.SSProjectionAmt_6) / 100, "0.0000%")
                        i = 12 - sProjection.Length
                        If i > 0 Then
                            sProjection = Space(i) & sProjection
                        End If

                    End If
                    sDetailRecord.Append(sProjection)
                End If

                sDetailRecord.AppendLine()

                ' Row 7, built like row 1 from the _7 fields.
                sDetailRecord.Append(Space(nSpace))
                sDetailRecord.Append(.SSFromYear4_7)
                sDetailRecord.Append(Space(6))
                sDetailRecord.Append(.SSFromSchedule_7)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSFromModel_7)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSToYear4_7)
                sDetailRecord.Append(Space(6))
                sDetailRecord.Append(.SSToSchedule_7)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSToModel_7)
                sDetailRecord.Append(Space(6))
                If Not BlankStringValue(.SSProjectionAmt_7) Then
                    sProjection = ""
                    If .SSProjectionType_7 = "D" Then

                        sProjection = Format(CDbl(.SSProjectionAmt_7), "#,##0.00")
                        i = 11 - sProjection.Length
                        If i > 0 Then
                            sProjection = "$" & Space(i) & sProjection
                        Else
                            sProjection = "$" & sProjection
                        End If

                    Else
                        sProjection = Format(CDbl(.SSProjectionAmt_7) / 100, "0.0000%")
                        i = 12 - sProjection.Length
                        If i > 0 Then
                            sProjection = Space(i) & sProjection
                        End If

                    End If
                    sDetailRecord.Append(sProjection)
                End If

                sDetailRecord.AppendLine()

                ' Row 8, built like row 1 from the _8 fields.
                sDetailRecord.Append(Space(nSpace))
                sDetailRecord.Append(.SSFromYear4_8)
                sDetailRecord.Append(Space(6))
                sDetailRecord.Append(.SSFromSchedule_8)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSFromModel_8)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSToYear4_8)
                sDetailRecord.Append(Space(6))
                sDetailRecord.Append(.SSToSchedule_8)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSToModel_8)
                sDetailRecord.Append(Space(6))
                If Not BlankStringValue(.SSProjectionAmt_8) Then
                    sProjection = ""
                    If .SSProjectionType_8 = "D" Then

                        sProjection = Format(CDbl(.SSProjectionAmt_8), "#,##0.00")
                        i = 11 - sProjection.Length
                        If i > 0 Then
                            sProjection = "$" & Space(i) & sProjection
                        Else
                            sProjection = "$" & sProjection
                        End If

                    Else
                        sProjection = Format(CDbl(.SSProjectionAmt_8) / 100, "0.0000%")
                        i = 12 - sProjection.Length
                        If i > 0 Then
                            sProjection = Space(i) & sProjection
                        End If

                    End If
                    sDetailRecord.Append(sProjection)
                End If

                sDetailRecord.AppendLine()

                ' Row 9, built like row 1 from the _9 fields.
                sDetailRecord.Append(Space(nSpace))
                sDetailRecord.Append(.SSFromYear4_9)
                sDetailRecord.Append(Space(6))
                sDetailRecord.Append(.SSFromSchedule_9)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSFromModel_9)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSToYear4_9)
                sDetailRecord.Append(Space(6))
                sDetailRecord.Append(.SSToSchedule_9)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSToModel_9)
                sDetailRecord.Append(Space(6))
                If Not BlankStringValue(.SSProjectionAmt_9) Then
                    sProjection = ""
                    If .SSProjectionType_9 = "D" Then

                        sProjection = Format(CDbl(.SSProjectionAmt_9), "#,##0.00")
                        i = 11 - sProjection.Length
                        If i > 0 Then
                            sProjection = "$" & Space(i) & sProjection
                        Else
                            sProjection = "$" & sProjection
                        End If

                    Else
                        sProjection = Format(CDbl(.SSProjectionAmt_9) / 100, "0.0000%")
                        i = 12 - sProjection.Length
                        If i > 0 Then
                            sProjection = Space(i) & sProjection
                        End If

                    End If
                    sDetailRecord.Append(sProjection)
                End If

                sDetailRecord.AppendLine()

                ' Row 10 is the last set; the CopyScheduleCall fields are read only up to _10.
                sDetailRecord.Append(Space(nSpace))
                sDetailRecord.Append(.SSFromYear4_10)
                sDetailRecord.Append(Space(6))
                sDetailRecord.Append(.SSFromSchedule_10)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSFromModel_10)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSToYear4_10)
                sDetailRecord.Append(Space(6))
                sDetailRecord.Append(.SSToSchedule_10)
                sDetailRecord.Append(Space(8))
                sDetailRecord.Append(.SSToModel_10)
                sDetailRecord.Append(Space(6))
                If Not BlankStringValue(.SSProjectionAmt_10) Then
                    sProjection = ""
                    If .SSProjectionType_10 = "D" Then

                        sProjection = Format(CDbl(.SSProjectionAmt_10), "#,##0.00")
                        i = 11 - sProjection.Length
                        If i > 0 Then
                            sProjection = "$" & Space(i) & sProjection
                        Else
                            sProjection = "$" & sProjection
                        End If

                    Else
                        sProjection = Format(CDbl(.SSProjectionAmt_10) / 100, "0.0000%")
                        i = 12 - sProjection.Length
                        If i > 0 Then
                            sProjection = Space(i) & sProjection
                        End If

                    End If
                    sDetailRecord.Append(sProjection)
                End If

                ' Trailing line break after row 10, so the report ends with a newline.
                sDetailRecord.AppendLine()

            End With
        Else
            ' Failure path: only the message from SetCopyScheduleCall is written. sDetail stays
            ' empty, so no "Copy by Salary Schedule Details" title or column labels appear.
            sDetailRecord.Append(sProjectionAmt)
        End If

        ' The header text already went into sb first, so the column labels and then the rows or
        ' message follow it.
        sb.Append(sDetail.ToString)
        sb.Append(sDetailRecord.ToString)

        Return sb.ToString

    End Function

    ''' <summary>
    ''' Builds a three-part header: a 93-character line with district on the left, centred title and
    ''' a right-aligned label, then an FY line and an option line. Blank lines separate the parts.
    ''' Any exception returns "", so InstaPrintSS still prints the details with no header.
    ''' </summary>
    Private Function InstaprintHeaderString() As String
        Dim sb As New StringBuilder
        Dim s As New StringBuilder
        Dim nLength As Integer = 0
        Dim sSpaces As String = ""
        Dim sTitle As String = "Copy Salary Schedules"
        Try
            '****HEADER LINE

            '******************
            '1234567890123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890
            '5000000000111111111112222222222333333333334444444444555555555566666666667777777777888888888899999999
            '******************
            s.Append("District: ")
            ' The district value's length decides how much padding the title gets below.
            s.Append(TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo)
            ' Centres the title on a 93-character line. The title is 21 characters, so it should
            ' start at column 37 ((93 − 21) / 2 = 36 characters before it). With a 3-character
            ' district, s is 13 characters long, giving 23 spaces.
            nLength = CInt((93 - sTitle.Length) / 2) - s.ToString.Length
            ' If the district part is longer than 36 characters, nLength is negative and PadRight
            ' throws ArgumentOutOfRangeException. The Catch then returns "".
            sSpaces = sSpaces.PadRight(nLength, " "c)
            s.Append(sSpaces)
            s.Append(sTitle)
            nLength = 0
            sSpaces = ""
            ' Right-aligns the fixed 14-character label so the line ends at column 93. After the
            ' centred title, s is 57 characters, so 93 − 57 − 14 = 22 spaces.
            nLength = (93 - s.ToString.Length - "TELTANOR/OASIS".Length)
            sSpaces = sSpaces.PadRight(nLength, " "c)
            s.Append(sSpaces)
            s.Append("TELTANOR/OASIS")

            ' Clears the working values; they are not read again below.
            nLength = 0
            sSpaces = ""

            sb.AppendLine(s.ToString())

            sb.AppendLine()
            s = New StringBuilder
            s.Append("   FY: ")
            ' Shows the FY text box value trimmed, exactly as typed, with no validation here.
            s.Append(qtbFY.Text.Trim)
            sb.AppendLine(s.ToString())

            sb.AppendLine()

            s = New StringBuilder
            s.Append("   Option Selected: ")
            ' Select Case True takes the first checked option in the listed order. If none is
            ' checked, the line shows only the "Option Selected:" label.
            Select Case True
                Case optCopyAll.Checked
                    ' Removes "&" characters from the radio-button caption, which Windows Forms
                    ' uses as access-key markers rather than printable text.
                    s.Append(Replace(optCopyAll.Text, "&", ""))
                Case optCopyBargUnits.Checked
                    s.Append(Replace(optCopyBargUnits.Text, "&", ""))
                Case optCopySchedules.Checked
                    s.Append(Replace(optCopySchedules.Text, "&", ""))
            End Select
            sb.AppendLine(s.ToString())

            sb.AppendLine()
            sb.AppendLine()

        Catch ex As Exception
            ' Discards any partly built header, so the caller gets all of it or nothing.
            Return ""
        End Try

        Return sb.ToString

    End Function
#End Region

    ''' <summary>
    ''' Called before print, save or preview so the grid's current cell gets validated even though
    ''' focus never left it. It only acts when the schedules option is selected, because only that
    ''' option uses the selection grid.
    ''' </summary>
    Private Sub CheckSelectGrid()
        '* if the last cell edited is the current cell we need to validate 
        '* that cell when the user selects print/save or preview.

        If optCopySchedules.Checked Then
            With qgSelect
                ' CurrentCell is Nothing when the grid has no current cell. AndAlso ensures the
                ' index checks run only when it exists, and the >= 0 checks exclude header
                ' positions.
                If .CurrentCell IsNot Nothing AndAlso
                    (.CurrentCell.ColumnIndex >= 0 And
                    .CurrentCell.RowIndex >= 0) Then
                    ' Passes column index first, then row index.
                    Validate_qgSelectCell(.CurrentCell.ColumnIndex, .CurrentCell.RowIndex)
                End If
            End With
        End If
    End Sub

End Class
