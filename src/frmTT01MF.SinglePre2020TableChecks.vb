' Validates a ten-row bracket table on the form, with rows 0 to 9. Each row has a "not over"
' limit, a tax base and a tax percentage, and any problems are collected as lines of text.
' VerifyWHA finds the last row whose limit reaches dblamtedit and zeroes every row after it. It
' then copies each row's limit into the next row's "over" field and label, and checks that limits
' and tax bases rise row by row up to that last row. Because it writes to the form's controls
' while validating, a call changes the table even when it reports errors.
Partial Public Class frmTT01MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Returns a builder so each failed rule adds its own line. At most two lines come back: either
    ''' the final-row message alone, or up to one limit message plus one tax-base message.
    ''' </summary>
    Private Function VerifyWHA() As System.Text.StringBuilder
        Dim sbReturn As New System.Text.StringBuilder
        Dim strErr As String = ""
        ' Holds the index of the last row in use, or -1 when no row's limit reaches dblamtedit.
        ' Every later step is keyed off this value.
        Dim intlast As Integer
        'will return an empty string if Ok 
        If IsWHaEmpty() Then
            ' When IsWHaEmpty reports an empty table, nothing is checked or rewritten and the
            ' empty builder goes back as a pass.
            Return sbReturn
        End If
        ' Stays -1 only if every one of the ten comparisons below fails.
        intlast = -1
        ' Rows are tested from 9 down to 0, so the highest-numbered row whose limit is at least
        ' dblamtedit wins. Prepending "0" makes a blank field parse as 0 instead of failing to
        ' convert. Example: limits are 10000, 50000 and 999999 in rows 0 to 2, with blanks below,
        ' and the threshold is 999999. Rows 9 to 3 parse as 0 and fail, and row 2 gives intlast =
        ' 2.
        If CDbl("0" & qmbTxfit00NotOver9.Text) >= dblamtedit Then
            intlast = 9
        ElseIf CDbl("0" & qmbTxfit00NotOver8.Text) >= dblamtedit Then
            intlast = 8
        ElseIf CDbl("0" & qmbTxfit00NotOver7.Text) >= dblamtedit Then
            intlast = 7
        ElseIf CDbl("0" & qmbTxfit00NotOver6.Text) >= dblamtedit Then
            intlast = 6
        ElseIf CDbl("0" & qmbTxfit00NotOver5.Text) >= dblamtedit Then
            intlast = 5
        ElseIf CDbl("0" & qmbTxfit00NotOver4.Text) >= dblamtedit Then
            intlast = 4
        ElseIf CDbl("0" & qmbTxfit00NotOver3.Text) >= dblamtedit Then
            intlast = 3
        ElseIf CDbl("0" & qmbTxfit00NotOver2.Text) >= dblamtedit Then
            intlast = 2
        ElseIf CDbl("0" & qmbTxfit00NotOver1.Text) >= dblamtedit Then
            intlast = 1
        ElseIf CDbl("0" & qmbTxfit00NotOver0.Text) >= dblamtedit Then
            intlast = 0
        End If
        ' No row reaches the threshold, so the table has no final row. None of the ordering checks
        ' further down fire in this case, since each needs intlast above 0 or 1.
        If intlast = -1 Then
            ' Only the message wording depends on the server data type. The test that led here is
            ' the same comparison against dblamtedit for every type.
            If EntryPoint._MySocketProxy.ServerDataType = "QDBI" Then
                sbReturn.AppendLine("The final table entry value must be greater than or equal to: 999,999!")
            Else
                sbReturn.AppendLine("The final table entry value must be: 999,999!")
            End If
        Else
            ' Every row after intlast has its limit, tax base and percentage reset to "0", so
            ' stale entries cannot survive past the end of the table. There is no case for 9
            ' because no row follows it, and a case of n clears rows n+1 through 9.
            Select Case intlast
                ' With only row 0 in use, every field in rows 1 to 9 listed below is cleared.
                Case 0
                    qmbTxfit00NotOver1.ClipText = "0"
                    qmbTxfit00NotOver2.ClipText = "0"
                    qmbTxfit00NotOver3.ClipText = "0"
                    qmbTxfit00NotOver4.ClipText = "0"
                    qmbTxfit00NotOver5.ClipText = "0"
                    qmbTxfit00NotOver6.ClipText = "0"
                    qmbTxfit00NotOver7.ClipText = "0"
                    qmbTxfit00NotOver8.ClipText = "0"
                    qmbTxfit00NotOver9.ClipText = "0"
                    qmbTxfit00TaxBase2.ClipText = "0"
                    qmbTxfit00TaxBase3.ClipText = "0"
                    qmbTxfit00TaxBase4.ClipText = "0"
                    qmbTxfit00TaxBase5.ClipText = "0"
                    qmbTxfit00TaxBase6.ClipText = "0"
                    qmbTxfit00TaxBase7.ClipText = "0"
                    qmbTxfit00TaxBase8.ClipText = "0"
                    qmbTxfit00TaxBase9.ClipText = "0"
                    qmbTxfit00TaxPct1.ClipText = "0"
                    qmbTxfit00TaxPct2.ClipText = "0"
                    qmbTxfit00TaxPct3.ClipText = "0"
                    qmbTxfit00TaxPct4.ClipText = "0"
                    qmbTxfit00TaxPct5.ClipText = "0"
                    qmbTxfit00TaxPct6.ClipText = "0"
                    qmbTxfit00TaxPct7.ClipText = "0"
                    qmbTxfit00TaxPct8.ClipText = "0"
                    qmbTxfit00TaxPct9.ClipText = "0"
                ' Row 1 is last, so rows 2 to 9 are emptied; row 1's own values are left for the
                ' ordering checks.
                Case 1
                    qmbTxfit00NotOver2.ClipText = "0"
                    qmbTxfit00NotOver3.ClipText = "0"
                    qmbTxfit00NotOver4.ClipText = "0"
                    qmbTxfit00NotOver5.ClipText = "0"
                    qmbTxfit00NotOver6.ClipText = "0"
                    qmbTxfit00NotOver7.ClipText = "0"
                    qmbTxfit00NotOver8.ClipText = "0"
                    qmbTxfit00NotOver9.ClipText = "0"
                    qmbTxfit00TaxBase2.ClipText = "0"
                    qmbTxfit00TaxBase3.ClipText = "0"
                    qmbTxfit00TaxBase4.ClipText = "0"
                    qmbTxfit00TaxBase5.ClipText = "0"
                    qmbTxfit00TaxBase6.ClipText = "0"
                    qmbTxfit00TaxBase7.ClipText = "0"
                    qmbTxfit00TaxBase8.ClipText = "0"
                    qmbTxfit00TaxBase9.ClipText = "0"
                    qmbTxfit00TaxPct2.ClipText = "0"
                    qmbTxfit00TaxPct3.ClipText = "0"
                    qmbTxfit00TaxPct4.ClipText = "0"
                    qmbTxfit00TaxPct5.ClipText = "0"
                    qmbTxfit00TaxPct6.ClipText = "0"
                    qmbTxfit00TaxPct7.ClipText = "0"
                    qmbTxfit00TaxPct8.ClipText = "0"
                    qmbTxfit00TaxPct9.ClipText = "0"
                Case 2
                    qmbTxfit00NotOver3.ClipText = "0"
                    qmbTxfit00NotOver4.ClipText = "0"
                    qmbTxfit00NotOver5.ClipText = "0"
                    qmbTxfit00NotOver6.ClipText = "0"
                    qmbTxfit00NotOver7.ClipText = "0"
                    qmbTxfit00NotOver8.ClipText = "0"
                    qmbTxfit00NotOver9.ClipText = "0"
                    qmbTxfit00TaxBase3.ClipText = "0"
                    qmbTxfit00TaxBase4.ClipText = "0"
                    qmbTxfit00TaxBase5.ClipText = "0"
                    qmbTxfit00TaxBase6.ClipText = "0"
                    qmbTxfit00TaxBase7.ClipText = "0"
                    qmbTxfit00TaxBase8.ClipText = "0"
                    qmbTxfit00TaxBase9.ClipText = "0"
                    qmbTxfit00TaxPct3.ClipText = "0"
                    qmbTxfit00TaxPct4.ClipText = "0"
                    qmbTxfit00TaxPct5.ClipText = "0"
                    qmbTxfit00TaxPct6.ClipText = "0"
                    qmbTxfit00TaxPct7.ClipText = "0"
                    qmbTxfit00TaxPct8.ClipText = "0"
                    qmbTxfit00TaxPct9.ClipText = "0"
                Case 3
                    qmbTxfit00NotOver4.ClipText = "0"
                    qmbTxfit00NotOver5.ClipText = "0"
                    qmbTxfit00NotOver6.ClipText = "0"
                    qmbTxfit00NotOver7.ClipText = "0"
                    qmbTxfit00NotOver8.ClipText = "0"
                    qmbTxfit00NotOver9.ClipText = "0"
                    qmbTxfit00TaxBase4.ClipText = "0"
                    qmbTxfit00TaxBase5.ClipText = "0"
                    qmbTxfit00TaxBase6.ClipText = "0"
                    qmbTxfit00TaxBase7.ClipText = "0"
                    qmbTxfit00TaxBase8.ClipText = "0"
                    qmbTxfit00TaxBase9.ClipText = "0"
                    qmbTxfit00TaxPct4.ClipText = "0"
                    qmbTxfit00TaxPct5.ClipText = "0"
                    qmbTxfit00TaxPct6.ClipText = "0"
                    qmbTxfit00TaxPct7.ClipText = "0"
                    qmbTxfit00TaxPct8.ClipText = "0"
                    qmbTxfit00TaxPct9.ClipText = "0"
                Case 4
                    qmbTxfit00NotOver5.ClipText = "0"
                    qmbTxfit00NotOver6.ClipText = "0"
                    qmbTxfit00NotOver7.ClipText = "0"
                    qmbTxfit00NotOver8.ClipText = "0"
                    qmbTxfit00NotOver9.ClipText = "0"
                    qmbTxfit00TaxBase5.ClipText = "0"
                    qmbTxfit00TaxBase6.ClipText = "0"
                    qmbTxfit00TaxBase7.ClipText = "0"
                    qmbTxfit00TaxBase8.ClipText = "0"
                    qmbTxfit00TaxBase9.ClipText = "0"
                    qmbTxfit00TaxPct5.ClipText = "0"
                    qmbTxfit00TaxPct6.ClipText = "0"
                    qmbTxfit00TaxPct7.ClipText = "0"
                    qmbTxfit00TaxPct8.ClipText = "0"
                    qmbTxfit00TaxPct9.ClipText = "0"
                Case 5
                    qmbTxfit00NotOver6.ClipText = "0"
                    qmbTxfit00NotOver7.ClipText = "0"
                    qmbTxfit00NotOver8.ClipText = "0"
                    qmbTxfit00NotOver9.ClipText = "0"
                    qmbTxfit00TaxBase6.ClipText = "0"
                    qmbTxfit00TaxBase7.ClipText = "0"
                    qmbTxfit00TaxBase8.ClipText = "0"
                    qmbTxfit00TaxBase9.ClipText = "0"
                    qmbTxfit00TaxPct6.ClipText = "0"
                    qmbTxfit00TaxPct7.ClipText = "0"
                    qmbTxfit00TaxPct8.ClipText = "0"
                    qmbTxfit00TaxPct9.ClipText = "0"
                Case 6
                    qmbTxfit00NotOver7.ClipText = "0"
                    qmbTxfit00NotOver8.ClipText = "0"
                    qmbTxfit00NotOver9.ClipText = "0"
                    qmbTxfit00TaxBase7.ClipText = "0"
                    qmbTxfit00TaxBase8.ClipText = "0"
                    qmbTxfit00TaxBase9.ClipText = "0"
                    qmbTxfit00TaxPct7.ClipText = "0"
                    qmbTxfit00TaxPct8.ClipText = "0"
                    qmbTxfit00TaxPct9.ClipText = "0"
                Case 7
                    qmbTxfit00NotOver8.ClipText = "0"
                    qmbTxfit00NotOver9.ClipText = "0"
                    qmbTxfit00TaxBase8.ClipText = "0"
                    qmbTxfit00TaxBase9.ClipText = "0"
                    qmbTxfit00TaxPct8.ClipText = "0"
                    qmbTxfit00TaxPct9.ClipText = "0"
                ' Row 8 is last, leaving only row 9 to clear.
                Case 8
                    qmbTxfit00NotOver9.ClipText = "0"
                    qmbTxfit00TaxBase9.ClipText = "0"
                    qmbTxfit00TaxPct9.ClipText = "0"
            End Select
            ' Each row after the first starts where the previous row's limit ends, so Over(n)
            ' takes NotOver(n-1) for every n up to intlast. Rows beyond intlast keep whatever over
            ' value they already had. With intlast = 2, Over1 gets row 0's limit and Over2 gets
            ' row 1's, while Over3 to Over9 are untouched.
            If intlast > 0 Then qmbTxfit00Over1.ClipText = qmbTxfit00NotOver0.Text
            If intlast > 1 Then qmbTxfit00Over2.ClipText = qmbTxfit00NotOver1.Text
            If intlast > 2 Then qmbTxfit00Over3.ClipText = qmbTxfit00NotOver2.Text
            If intlast > 3 Then qmbTxfit00Over4.ClipText = qmbTxfit00NotOver3.Text
            If intlast > 4 Then qmbTxfit00Over5.ClipText = qmbTxfit00NotOver4.Text
            If intlast > 5 Then qmbTxfit00Over6.ClipText = qmbTxfit00NotOver5.Text
            If intlast > 6 Then qmbTxfit00Over7.ClipText = qmbTxfit00NotOver6.Text
            If intlast > 7 Then qmbTxfit00Over8.ClipText = qmbTxfit00NotOver7.Text
            If intlast > 8 Then qmbTxfit00Over9.ClipText = qmbTxfit00NotOver8.Text
            ' The labels mirror all nine over fields regardless of intlast, so a cleared tail row
            ' still shows whatever its over field holds.
            qlTxfit00Over1.Text = qmbTxfit00Over1.Text
            qlTxfit00Over2.Text = qmbTxfit00Over2.Text
            qlTxfit00Over3.Text = qmbTxfit00Over3.Text
            qlTxfit00Over4.Text = qmbTxfit00Over4.Text
            qlTxfit00Over5.Text = qmbTxfit00Over5.Text
            qlTxfit00Over6.Text = qmbTxfit00Over6.Text
            qlTxfit00Over7.Text = qmbTxfit00Over7.Text
            qlTxfit00Over8.Text = qmbTxfit00Over8.Text
            qlTxfit00Over9.Text = qmbTxfit00Over9.Text
        End If
        ' One shared message covers the whole limit chain, so repeated failures cannot produce
        ' repeated lines.
        strErr = "'But Not Over-' must INCREASE in value as you move down the table!"
        ' Each adjacent pair of limits up to intlast must rise strictly. The ElseIf chain stops at
        ' the first failing pair, so one line is added however many pairs fail. Example: intlast =
        ' 2 with limits 10000, 10000 and 999999. The row 1 test 10000 <= 10000 is true, so the
        ' message is added and the row 2 test is never reached.
        If intlast > 0 AndAlso CDbl("0" & qmbTxfit00NotOver1.Text) <= CDbl("0" & qmbTxfit00NotOver0.Text) Then
            sbReturn.AppendLine(strErr)
        ElseIf intlast > 1 AndAlso CDbl("0" & qmbTxfit00NotOver2.Text) <= CDbl("0" & qmbTxfit00NotOver1.Text) Then
            sbReturn.AppendLine(strErr)
        ElseIf intlast > 2 AndAlso CDbl("0" & qmbTxfit00NotOver3.Text) <= CDbl("0" & qmbTxfit00NotOver2.Text) Then
            sbReturn.AppendLine(strErr)
        ElseIf intlast > 3 AndAlso CDbl("0" & qmbTxfit00NotOver4.Text) <= CDbl("0" & qmbTxfit00NotOver3.Text) Then
            sbReturn.AppendLine(strErr)
        ElseIf intlast > 4 AndAlso CDbl("0" & qmbTxfit00NotOver5.Text) <= CDbl("0" & qmbTxfit00NotOver4.Text) Then
            sbReturn.AppendLine(strErr)
        ElseIf intlast > 5 AndAlso CDbl("0" & qmbTxfit00NotOver6.Text) <= CDbl("0" & qmbTxfit00NotOver5.Text) Then
            sbReturn.AppendLine(strErr)
        ElseIf intlast > 6 AndAlso CDbl("0" & qmbTxfit00NotOver7.Text) <= CDbl("0" & qmbTxfit00NotOver6.Text) Then
            sbReturn.AppendLine(strErr)
        ElseIf intlast > 7 AndAlso CDbl("0" & qmbTxfit00NotOver8.Text) <= CDbl("0" & qmbTxfit00NotOver7.Text) Then
            sbReturn.AppendLine(strErr)
        ElseIf intlast > 8 AndAlso CDbl("0" & qmbTxfit00NotOver9.Text) <= CDbl("0" & qmbTxfit00NotOver8.Text) Then
            sbReturn.AppendLine(strErr)
        End If
        ' Tax bases follow the same one-message, first-failure-only pattern as the limits.
        strErr = "Tax amounts must INCREASE in value as you move down the table!"
        ' The tax-base check starts at row 2, whose base must be positive, and each later base up
        ' to intlast must exceed the one above it. No base before row 2 is read here, and with
        ' intlast of 0 or 1 the whole chain is skipped. Example: intlast = 3 with bases 0, 500 and
        ' 400 in rows 2 to 4. Row 2's base of 0 fails first, so the row 4 drop is not reported.
        If intlast > 1 AndAlso CDbl("0" & qmbTxfit00TaxBase2.Text) <= 0 Then
            sbReturn.AppendLine(strErr)
        ElseIf intlast > 2 AndAlso CDbl("0" & qmbTxfit00TaxBase3.Text) <= CDbl("0" & qmbTxfit00TaxBase2.Text) Then
            sbReturn.AppendLine(strErr)
        ElseIf intlast > 3 AndAlso CDbl("0" & qmbTxfit00TaxBase4.Text) <= CDbl("0" & qmbTxfit00TaxBase3.Text) Then
            sbReturn.AppendLine(strErr)
        ElseIf intlast > 4 AndAlso CDbl("0" & qmbTxfit00TaxBase5.Text) <= CDbl("0" & qmbTxfit00TaxBase4.Text) Then
            sbReturn.AppendLine(strErr)
        ElseIf intlast > 5 AndAlso CDbl("0" & qmbTxfit00TaxBase6.Text) <= CDbl("0" & qmbTxfit00TaxBase5.Text) Then
            sbReturn.AppendLine(strErr)
        ElseIf intlast > 6 AndAlso CDbl("0" & qmbTxfit00TaxBase7.Text) <= CDbl("0" & qmbTxfit00TaxBase6.Text) Then
            sbReturn.AppendLine(strErr)
        ElseIf intlast > 7 AndAlso CDbl("0" & qmbTxfit00TaxBase8.Text) <= CDbl("0" & qmbTxfit00TaxBase7.Text) Then
            sbReturn.AppendLine(strErr)
        ElseIf intlast > 8 AndAlso CDbl("0" & qmbTxfit00TaxBase9.Text) <= CDbl("0" & qmbTxfit00TaxBase8.Text) Then
            sbReturn.AppendLine(strErr)
        End If
        ' An empty builder means every rule passed. The zeroed tail rows and copied over values
        ' stay on the form whether or not errors were returned.
        Return sbReturn

    End Function

End Class
