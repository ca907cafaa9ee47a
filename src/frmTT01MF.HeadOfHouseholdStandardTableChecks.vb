' Validates and normalizes a ten-row table held in the form's masked-edit controls. The rows are
' numbered 20 through 29 in the control names, and each has a Not Over limit, a tax base, a tax
' percent and, from row 21 on, an Over field. VerifyWHCOld skips everything when IsWHCOldEmpty
' reports nothing entered. Otherwise it finds the highest row whose Not Over reaches dblamtedit
' and treats it as the final row, zeroes the rows after it, links each used row's Over to the
' previous Not Over, and refreshes the ql20WSOver labels. It then checks that Not Over limits and
' tax bases rise down the table and returns the failures as lines in a StringBuilder.
Imports System.Text

Partial Public Class frmTT01MF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a new StringBuilder with one AppendLine per failed rule, so an empty builder means
    ''' the table passed. The method also writes to the form's controls, so the user sees cleared
    ''' and linked fields even when errors are returned. At most two messages can come back: either
    ''' the single final-entry message, or up to one Not Over message and one tax message.
    ''' </summary>
    Private Function VerifyWHCOld() As StringBuilder

        ' Returned unchanged on the early exit below, so a table left entirely blank counts as
        ' valid.
        Dim sbError As StringBuilder = New StringBuilder

        ' Reassigned before each of the two increase checks so that both can share one variable.
        Dim sMessage As String = ""

        'This sub verifies the correct entry of all possible data in
        'the table for a given Effective Date, if used.

        'If no values are entered at all, there's nothing to check.
        'Return if all blank.

        If IsWHCOldEmpty() Then Return sbError

        'Check to see last line filled and set up ability to overfill
        'lineVal - value of biggest row currently filled
        Dim lineval As Integer = -1

        'Check to see last line filled and set up ability to overfill
        If CDbl("0" & qmb20WSNotOver29.Text) >= dblamtedit Then
            ' The ElseIf chain tests from row 29 down to row 20 and stops at the first match, so
            ' lineval is the highest row offset whose Not Over reaches dblamtedit, whatever the
            ' lower rows hold. Each box is read as CDbl("0" & Text): a blank box becomes "0" and
            ' parses to 0, and "2500" becomes "02500", which is 2500. For example, if row 23 is
            ' the highest row that reaches dblamtedit, lineval is 3.
            lineval = 9
        ElseIf CDbl("0" & qmb20WSNotOver28.Text) >= dblamtedit Then
            lineval = 8
        ElseIf CDbl("0" & qmb20WSNotOver27.Text) >= dblamtedit Then
            lineval = 7
        ElseIf CDbl("0" & qmb20WSNotOver26.Text) >= dblamtedit Then
            lineval = 6
        ElseIf CDbl("0" & qmb20WSNotOver25.Text) >= dblamtedit Then
            lineval = 5
        ElseIf CDbl("0" & qmb20WSNotOver24.Text) >= dblamtedit Then
            lineval = 4
        ElseIf CDbl("0" & qmb20WSNotOver23.Text) >= dblamtedit Then
            lineval = 3
        ElseIf CDbl("0" & qmb20WSNotOver22.Text) >= dblamtedit Then
            lineval = 2
        ElseIf CDbl("0" & qmb20WSNotOver21.Text) >= dblamtedit Then
            lineval = 1
        ElseIf CDbl("0" & qmb20WSNotOver20.Text) >= dblamtedit Then
            lineval = 0
        End If

        ' No row reaches dblamtedit, so nothing is cleared or linked. Every later check needs
        ' lineval of at least 1, so this message is the only one returned.
        If lineval = -1 Then
            ' The wording of the message depends on the server data type reported by the socket
            ' proxy. For "QDBI" it asks for a final value greater than or equal to the limit, and
            ' otherwise for that exact value.
            If EntryPoint._MySocketProxy.ServerDataType = "QDBI" Then
                sbError.AppendLine("The final table entry value must be greater than or equal to: 999,999!")
            Else
                sbError.AppendLine("The final table entry value must be: 999,999!")
            End If
        Else

            ' Zeroes the fields of rows after the final row so that values beyond it are not kept.
            ' Cases 1 through 8 clear Not Over, tax base and tax percent for rows lineval+1
            ' through 29. A lineval of 9 matches no case, so nothing is cleared.
            Select Case lineval
                ' Only row 20 is in use here. Not Over and tax percent are zeroed for rows 21 to
                ' 29, and tax base for rows 22 to 29.
                Case 0
                    qmb20WSNotOver21.ClipText = "0"
                    qmb20WSNotOver22.ClipText = "0"
                    qmb20WSNotOver23.ClipText = "0"
                    qmb20WSNotOver24.ClipText = "0"
                    qmb20WSNotOver25.ClipText = "0"
                    qmb20WSNotOver26.ClipText = "0"
                    qmb20WSNotOver27.ClipText = "0"
                    qmb20WSNotOver28.ClipText = "0"
                    qmb20WSNotOver29.ClipText = "0"
                    qmb20WSTaxBase22.ClipText = "0"
                    qmb20WSTaxBase23.ClipText = "0"
                    qmb20WSTaxBase24.ClipText = "0"
                    qmb20WSTaxBase25.ClipText = "0"
                    qmb20WSTaxBase26.ClipText = "0"
                    qmb20WSTaxBase27.ClipText = "0"
                    qmb20WSTaxBase28.ClipText = "0"
                    qmb20WSTaxBase29.ClipText = "0"
                    qmb20WSTaxPct21.ClipText = "0"
                    qmb20WSTaxPct22.ClipText = "0"
                    qmb20WSTaxPct23.ClipText = "0"
                    qmb20WSTaxPct24.ClipText = "0"
                    qmb20WSTaxPct25.ClipText = "0"
                    qmb20WSTaxPct26.ClipText = "0"
                    qmb20WSTaxPct27.ClipText = "0"
                    qmb20WSTaxPct28.ClipText = "0"
                    qmb20WSTaxPct29.ClipText = "0"
                Case 1
                    qmb20WSNotOver22.ClipText = "0"
                    qmb20WSNotOver23.ClipText = "0"
                    qmb20WSNotOver24.ClipText = "0"
                    qmb20WSNotOver25.ClipText = "0"
                    qmb20WSNotOver26.ClipText = "0"
                    qmb20WSNotOver27.ClipText = "0"
                    qmb20WSNotOver28.ClipText = "0"
                    qmb20WSNotOver29.ClipText = "0"
                    qmb20WSTaxBase22.ClipText = "0"
                    qmb20WSTaxBase23.ClipText = "0"
                    qmb20WSTaxBase24.ClipText = "0"
                    qmb20WSTaxBase25.ClipText = "0"
                    qmb20WSTaxBase26.ClipText = "0"
                    qmb20WSTaxBase27.ClipText = "0"
                    qmb20WSTaxBase28.ClipText = "0"
                    qmb20WSTaxBase29.ClipText = "0"
                    qmb20WSTaxPct22.ClipText = "0"
                    qmb20WSTaxPct23.ClipText = "0"
                    qmb20WSTaxPct24.ClipText = "0"
                    qmb20WSTaxPct25.ClipText = "0"
                    qmb20WSTaxPct26.ClipText = "0"
                    qmb20WSTaxPct27.ClipText = "0"
                    qmb20WSTaxPct28.ClipText = "0"
                    qmb20WSTaxPct29.ClipText = "0"
                Case 2
                    qmb20WSNotOver23.ClipText = "0"
                    qmb20WSNotOver24.ClipText = "0"
                    qmb20WSNotOver25.ClipText = "0"
                    qmb20WSNotOver26.ClipText = "0"
                    qmb20WSNotOver27.ClipText = "0"
                    qmb20WSNotOver28.ClipText = "0"
                    qmb20WSNotOver29.ClipText = "0"
                    qmb20WSTaxBase23.ClipText = "0"
                    qmb20WSTaxBase24.ClipText = "0"
                    qmb20WSTaxBase25.ClipText = "0"
                    qmb20WSTaxBase26.ClipText = "0"
                    qmb20WSTaxBase27.ClipText = "0"
                    qmb20WSTaxBase28.ClipText = "0"
                    qmb20WSTaxBase29.ClipText = "0"
                    qmb20WSTaxPct23.ClipText = "0"
                    qmb20WSTaxPct24.ClipText = "0"
                    qmb20WSTaxPct25.ClipText = "0"
                    qmb20WSTaxPct26.ClipText = "0"
                    qmb20WSTaxPct27.ClipText = "0"
                    qmb20WSTaxPct28.ClipText = "0"
                    qmb20WSTaxPct29.ClipText = "0"
                Case 3
                    qmb20WSNotOver24.ClipText = "0"
                    qmb20WSNotOver25.ClipText = "0"
                    qmb20WSNotOver26.ClipText = "0"
                    qmb20WSNotOver27.ClipText = "0"
                    qmb20WSNotOver28.ClipText = "0"
                    qmb20WSNotOver29.ClipText = "0"
                    qmb20WSTaxBase24.ClipText = "0"
                    qmb20WSTaxBase25.ClipText = "0"
                    qmb20WSTaxBase26.ClipText = "0"
                    qmb20WSTaxBase27.ClipText = "0"
                    qmb20WSTaxBase28.ClipText = "0"
                    qmb20WSTaxBase29.ClipText = "0"
                    qmb20WSTaxPct24.ClipText = "0"
                    qmb20WSTaxPct25.ClipText = "0"
                    qmb20WSTaxPct26.ClipText = "0"
                    qmb20WSTaxPct27.ClipText = "0"
                    qmb20WSTaxPct28.ClipText = "0"
                    qmb20WSTaxPct29.ClipText = "0"
                Case 4
                    qmb20WSNotOver25.ClipText = "0"
                    qmb20WSNotOver26.ClipText = "0"
                    qmb20WSNotOver27.ClipText = "0"
                    qmb20WSNotOver28.ClipText = "0"
                    qmb20WSNotOver29.ClipText = "0"
                    qmb20WSTaxBase25.ClipText = "0"
                    qmb20WSTaxBase26.ClipText = "0"
                    qmb20WSTaxBase27.ClipText = "0"
                    qmb20WSTaxBase28.ClipText = "0"
                    qmb20WSTaxBase29.ClipText = "0"
                    qmb20WSTaxPct25.ClipText = "0"
                    qmb20WSTaxPct26.ClipText = "0"
                    qmb20WSTaxPct27.ClipText = "0"
                    qmb20WSTaxPct28.ClipText = "0"
                    qmb20WSTaxPct29.ClipText = "0"
                Case 5
                    qmb20WSNotOver26.ClipText = "0"
                    qmb20WSNotOver27.ClipText = "0"
                    qmb20WSNotOver28.ClipText = "0"
                    qmb20WSNotOver29.ClipText = "0"
                    qmb20WSTaxBase26.ClipText = "0"
                    qmb20WSTaxBase27.ClipText = "0"
                    qmb20WSTaxBase28.ClipText = "0"
                    qmb20WSTaxBase29.ClipText = "0"
                    qmb20WSTaxPct26.ClipText = "0"
                    qmb20WSTaxPct27.ClipText = "0"
                    qmb20WSTaxPct28.ClipText = "0"
                    qmb20WSTaxPct29.ClipText = "0"
                Case 6
                    qmb20WSNotOver27.ClipText = "0"
                    qmb20WSNotOver28.ClipText = "0"
                    qmb20WSNotOver29.ClipText = "0"
                    qmb20WSTaxBase27.ClipText = "0"
                    qmb20WSTaxBase28.ClipText = "0"
                    qmb20WSTaxBase29.ClipText = "0"
                    qmb20WSTaxPct27.ClipText = "0"
                    qmb20WSTaxPct28.ClipText = "0"
                    qmb20WSTaxPct29.ClipText = "0"
                Case 7
                    qmb20WSNotOver28.ClipText = "0"
                    qmb20WSNotOver29.ClipText = "0"
                    qmb20WSTaxBase28.ClipText = "0"
                    qmb20WSTaxBase29.ClipText = "0"
                    qmb20WSTaxPct28.ClipText = "0"
                    qmb20WSTaxPct29.ClipText = "0"
                ' With lineval 8 only row 29 lies beyond the final row, so just its three fields
                ' are reset.
                Case 8
                    qmb20WSNotOver29.ClipText = "0"
                    qmb20WSTaxBase29.ClipText = "0"
                    qmb20WSTaxPct29.ClipText = "0"
            End Select

            ' Each used row after row 20 takes its Over value from the previous row's Not Over, so
            ' the bands join end to end. For example, with lineval 3, Over21, Over22 and Over23
            ' receive Not Over 20, 21 and 22. Over24 to Over29 keep whatever they already held.
            If lineval > 0 Then qmb20WSOver21.ClipText = qmb20WSNotOver20.Text
            If lineval > 1 Then qmb20WSOver22.ClipText = qmb20WSNotOver21.Text
            If lineval > 2 Then qmb20WSOver23.ClipText = qmb20WSNotOver22.Text
            If lineval > 3 Then qmb20WSOver24.ClipText = qmb20WSNotOver23.Text
            If lineval > 4 Then qmb20WSOver25.ClipText = qmb20WSNotOver24.Text
            If lineval > 5 Then qmb20WSOver26.ClipText = qmb20WSNotOver25.Text
            If lineval > 6 Then qmb20WSOver27.ClipText = qmb20WSNotOver26.Text
            If lineval > 7 Then qmb20WSOver28.ClipText = qmb20WSNotOver27.Text
            If lineval > 8 Then qmb20WSOver29.ClipText = qmb20WSNotOver28.Text

            ' All nine labels are refreshed, not only those of the used rows. These lines must
            ' come after the copies above, or the labels would show the old Over values.
            ql20WSOver21.Text = qmb20WSOver21.Text
            ql20WSOver22.Text = qmb20WSOver22.Text
            ql20WSOver23.Text = qmb20WSOver23.Text
            ql20WSOver24.Text = qmb20WSOver24.Text
            ql20WSOver25.Text = qmb20WSOver25.Text
            ql20WSOver26.Text = qmb20WSOver26.Text
            ql20WSOver27.Text = qmb20WSOver27.Text
            ql20WSOver28.Text = qmb20WSOver28.Text
            ql20WSOver29.Text = qmb20WSOver29.Text

        End If

        'Check to see Not Over's increase for each line
        sMessage = "'But Not Over-' must INCREASE in value as you move down the table!"

        ' At most one message is added, because the chain stops at the first adjacent pair, top
        ' down, where the later row's Not Over is not strictly greater. Only pairs up to row
        ' lineval are compared. For example, Not Over values 1000 and 1000 with lineval 1 fail,
        ' since 1000 <= 1000. A blank box reads as 0, so a blank Not Over inside the used range
        ' also fails against a positive row above it.
        If lineval > 0 AndAlso (CDbl("0" & qmb20WSNotOver21.Text) <= CDbl("0" & qmb20WSNotOver20.Text)) Then
            sbError.AppendLine(sMessage)
        ElseIf lineval > 1 AndAlso (CDbl("0" & qmb20WSNotOver22.Text) <= CDbl("0" & qmb20WSNotOver21.Text)) Then
            sbError.AppendLine(sMessage)
        ElseIf lineval > 2 AndAlso (CDbl("0" & qmb20WSNotOver23.Text) <= CDbl("0" & qmb20WSNotOver22.Text)) Then
            sbError.AppendLine(sMessage)
        ElseIf lineval > 3 AndAlso (CDbl("0" & qmb20WSNotOver24.Text) <= CDbl("0" & qmb20WSNotOver23.Text)) Then
            sbError.AppendLine(sMessage)
        ElseIf lineval > 4 AndAlso (CDbl("0" & qmb20WSNotOver25.Text) <= CDbl("0" & qmb20WSNotOver24.Text)) Then
            sbError.AppendLine(sMessage)
        ElseIf lineval > 5 AndAlso (CDbl("0" & qmb20WSNotOver26.Text) <= CDbl("0" & qmb20WSNotOver25.Text)) Then
            sbError.AppendLine(sMessage)
        ElseIf lineval > 6 AndAlso (CDbl("0" & qmb20WSNotOver27.Text) <= CDbl("0" & qmb20WSNotOver26.Text)) Then
            sbError.AppendLine(sMessage)
        ElseIf lineval > 7 AndAlso (CDbl("0" & qmb20WSNotOver28.Text) <= CDbl("0" & qmb20WSNotOver27.Text)) Then
            sbError.AppendLine(sMessage)
        ElseIf lineval > 8 AndAlso (CDbl("0" & qmb20WSNotOver29.Text) <= CDbl("0" & qmb20WSNotOver28.Text)) Then
            sbError.AppendLine(sMessage)
        End If

        'Check to see Tax amounts increase for each line
        sMessage = "Tax amounts must INCREASE in value as you move down the table!"
        ' Row 22's tax base only has to be above zero, and the tax bases of rows 20 and 21 are
        ' never compared. From row 23 on, each tax base must strictly exceed the one before it, up
        ' to row lineval, and the chain again adds at most one message. With lineval 0 or 1
        ' nothing in this check is tested.
        If lineval > 1 AndAlso CDbl("0" & qmb20WSTaxBase22.Text) <= 0 Then
            sbError.AppendLine(sMessage)
        ElseIf lineval > 2 AndAlso (CDbl("0" & qmb20WSTaxBase23.Text) <= CDbl("0" & qmb20WSTaxBase22.Text)) Then
            sbError.AppendLine(sMessage)
        ElseIf lineval > 3 AndAlso (CDbl("0" & qmb20WSTaxBase24.Text) <= CDbl("0" & qmb20WSTaxBase23.Text)) Then
            sbError.AppendLine(sMessage)
        ElseIf lineval > 4 AndAlso (CDbl("0" & qmb20WSTaxBase25.Text) <= CDbl("0" & qmb20WSTaxBase24.Text)) Then
            sbError.AppendLine(sMessage)
        ElseIf lineval > 5 AndAlso (CDbl("0" & qmb20WSTaxBase26.Text) <= CDbl("0" & qmb20WSTaxBase25.Text)) Then
            sbError.AppendLine(sMessage)
        ElseIf lineval > 6 AndAlso (CDbl("0" & qmb20WSTaxBase27.Text) <= CDbl("0" & qmb20WSTaxBase26.Text)) Then
            sbError.AppendLine(sMessage)
        ElseIf lineval > 7 AndAlso (CDbl("0" & qmb20WSTaxBase28.Text) <= CDbl("0" & qmb20WSTaxBase27.Text)) Then
            sbError.AppendLine(sMessage)
        ElseIf lineval > 8 AndAlso (CDbl("0" & qmb20WSTaxBase29.Text) <= CDbl("0" & qmb20WSTaxBase28.Text)) Then
            sbError.AppendLine(sMessage)
        End If

        ' The builder is returned whether or not any message was added, and the control changes
        ' made above are not undone.
        Return sbError


    End Function


End Class
