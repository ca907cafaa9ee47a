' Checks and tidies a ten-row tax table held in this form's boxes, whose rows are numbered 10 to
' 19 by their box names. VerifyWHB finds the last row whose "not over" limit reaches dblamtedit
' and zeroes every row after it. It then writes each used row's lower limit from the row above and
' shows those limits in labels. Last, it checks that limits and tax base amounts rise strictly
' down the used rows and returns any failures as text lines. The boxes are both input and output,
' so the form is changed even when errors are reported.
Imports System.Text
Partial Public Class frmTT01MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Returns a builder holding one line per failed check, and an empty builder when there is
    ''' nothing to report. Callers tell success from failure by whether any text was appended. When
    ''' intLast is found, the clearing and carry-forward steps run before either check. The fields
    ''' stay changed whatever the checks then report.
    ''' </summary>
    Private Function VerifyWHB() As StringBuilder
        ' At most two lines ever end up here: either the final-entry message alone, or at most one
        ' line from each of the two increase checks.
        Dim sbErrors As New StringBuilder
        Dim strErr As String = ""
        ' When IsWHbEmpty reports true, the empty builder is returned at once, so no box is
        ' cleared, no label is refreshed and no check runs.
        If IsWHbEmpty() Then
            Return sbErrors
        Else
            ' The value -1 means no row has reached the threshold yet. Otherwise 0 to 9 names the
            ' last row in use as row 10 plus intLast.
            Dim intLast As Integer = -1

            ' Rows are tested from the bottom up, and the first box to reach dblamtedit wins. That
            ' makes intLast the lowest row on screen that reaches the threshold, even if a row
            ' above it also does. Example: with NotOver19 and NotOver18 empty and NotOver17 at or
            ' above dblamtedit, intLast is 7. Putting "0" in front of the text lets an empty box
            ' convert to 0 instead of failing in CDbl.
            If CDbl("0" + qmbTxfit00NotOver19.Text) >= dblamtedit Then
                intLast = 9
            Else
                If CDbl("0" + qmbTxfit00NotOver18.Text) >= dblamtedit Then
                    intLast = 8
                Else
                    If CDbl("0" + qmbTxfit00NotOver17.Text) >= dblamtedit Then
                        intLast = 7
                    Else
                        If CDbl("0" + qmbTxfit00NotOver16.Text) >= dblamtedit Then
                            intLast = 6
                        Else
                            If CDbl("0" + qmbTxfit00NotOver15.Text) >= dblamtedit Then
                                intLast = 5
                            Else
                                If CDbl("0" + qmbTxfit00NotOver14.Text) >= dblamtedit Then
                                    intLast = 4
                                Else
                                    If CDbl("0" + qmbTxfit00NotOver13.Text) >= dblamtedit Then
                                        intLast = 3
                                    Else
                                        If CDbl("0" + qmbTxfit00NotOver12.Text) >= dblamtedit Then
                                            intLast = 2
                                        Else
                                            If CDbl("0" + qmbTxfit00NotOver11.Text) >= dblamtedit Then
                                                intLast = 1
                                            Else
                                                If CDbl("0" + qmbTxfit00NotOver10.Text) >= dblamtedit Then
                                                    ' Only the first row reaches the threshold here, so
                                                    ' the table has a single row and every row below it
                                                    ' will be cleared.
                                                    intLast = 0
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' When no row reaches the threshold, nothing is cleared or carried forward. Both
            ' increase checks below are then skipped too, because they need intLast above 0 or
            ' 1. The message text quotes 999,999 whatever value dblamtedit holds.
            If intLast = -1 Then
                ' Only the wording of the message depends on the server data type. Either way
                ' exactly one line is added and the method goes on to the increase checks, which
                ' are then skipped.
                If EntryPoint._MySocketProxy.ServerDataType = "QDBI" Then
                    sbErrors.AppendLine("The final table entry value must be greater than or equal to: 999,999!")
                Else
                    sbErrors.AppendLine("The final table entry value must be: 999,999!")
                End If
            Else
                ' Everything after the last bracket in use is zeroed, so leftover entries in those
                ' rows are not carried along. Example: if row 12 is the last row to reach the
                ' threshold, intLast is 2 and rows 13 to 19 are cleared. A value of 9 needs no
                ' case because row 19 is the last row. Row 10 has only an upper limit box.
                Select Case intLast
                    ' Rows 11 to 19 are cleared by writing "0" through ClipText, while every read
                    ' in this method uses Text. Tax base boxes are touched in this method only
                    ' from row 12 on. This matches the tax check below, which tests TaxBase12
                    ' against zero instead of against a row above.
                    Case 0
                        qmbTxfit00NotOver11.ClipText = "0"
                        qmbTxfit00NotOver12.ClipText = "0"
                        qmbTxfit00NotOver13.ClipText = "0"
                        qmbTxfit00NotOver14.ClipText = "0"
                        qmbTxfit00NotOver15.ClipText = "0"
                        qmbTxfit00NotOver16.ClipText = "0"
                        qmbTxfit00NotOver17.ClipText = "0"
                        qmbTxfit00NotOver18.ClipText = "0"
                        qmbTxfit00NotOver19.ClipText = "0"
                        qmbTxfit00TaxBase12.ClipText = "0"
                        qmbTxfit00TaxBase13.ClipText = "0"
                        qmbTxfit00TaxBase14.ClipText = "0"
                        qmbTxfit00TaxBase15.ClipText = "0"
                        qmbTxfit00TaxBase16.ClipText = "0"
                        qmbTxfit00TaxBase17.ClipText = "0"
                        qmbTxfit00TaxBase18.ClipText = "0"
                        qmbTxfit00TaxBase19.ClipText = "0"
                        qmbTxfit00TaxPct11.ClipText = "0"
                        qmbTxfit00TaxPct12.ClipText = "0"
                        qmbTxfit00TaxPct13.ClipText = "0"
                        qmbTxfit00TaxPct14.ClipText = "0"
                        qmbTxfit00TaxPct15.ClipText = "0"
                        qmbTxfit00TaxPct16.ClipText = "0"
                        qmbTxfit00TaxPct17.ClipText = "0"
                        qmbTxfit00TaxPct18.ClipText = "0"
                        qmbTxfit00TaxPct19.ClipText = "0"
                    ' Row 11 stays in use here, so only its upper limit and percent survive along
                    ' with row 10. Rows 12 to 19 are cleared in full.
                    Case 1
                        qmbTxfit00NotOver12.ClipText = "0"
                        qmbTxfit00NotOver13.ClipText = "0"
                        qmbTxfit00NotOver14.ClipText = "0"
                        qmbTxfit00NotOver15.ClipText = "0"
                        qmbTxfit00NotOver16.ClipText = "0"
                        qmbTxfit00NotOver17.ClipText = "0"
                        qmbTxfit00NotOver18.ClipText = "0"
                        qmbTxfit00NotOver19.ClipText = "0"
                        qmbTxfit00TaxBase12.ClipText = "0"
                        qmbTxfit00TaxBase13.ClipText = "0"
                        qmbTxfit00TaxBase14.ClipText = "0"
                        qmbTxfit00TaxBase15.ClipText = "0"
                        qmbTxfit00TaxBase16.ClipText = "0"
                        qmbTxfit00TaxBase17.ClipText = "0"
                        qmbTxfit00TaxBase18.ClipText = "0"
                        qmbTxfit00TaxBase19.ClipText = "0"
                        qmbTxfit00TaxPct12.ClipText = "0"
                        qmbTxfit00TaxPct13.ClipText = "0"
                        qmbTxfit00TaxPct14.ClipText = "0"
                        qmbTxfit00TaxPct15.ClipText = "0"
                        qmbTxfit00TaxPct16.ClipText = "0"
                        qmbTxfit00TaxPct17.ClipText = "0"
                        qmbTxfit00TaxPct18.ClipText = "0"
                        qmbTxfit00TaxPct19.ClipText = "0"
                    Case 2
                        qmbTxfit00NotOver13.ClipText = "0"
                        qmbTxfit00NotOver14.ClipText = "0"
                        qmbTxfit00NotOver15.ClipText = "0"
                        qmbTxfit00NotOver16.ClipText = "0"
                        qmbTxfit00NotOver17.ClipText = "0"
                        qmbTxfit00NotOver18.ClipText = "0"
                        qmbTxfit00NotOver19.ClipText = "0"
                        qmbTxfit00TaxBase13.ClipText = "0"
                        qmbTxfit00TaxBase14.ClipText = "0"
                        qmbTxfit00TaxBase15.ClipText = "0"
                        qmbTxfit00TaxBase16.ClipText = "0"
                        qmbTxfit00TaxBase17.ClipText = "0"
                        qmbTxfit00TaxBase18.ClipText = "0"
                        qmbTxfit00TaxBase19.ClipText = "0"
                        qmbTxfit00TaxPct13.ClipText = "0"
                        qmbTxfit00TaxPct14.ClipText = "0"
                        qmbTxfit00TaxPct15.ClipText = "0"
                        qmbTxfit00TaxPct16.ClipText = "0"
                        qmbTxfit00TaxPct17.ClipText = "0"
                        qmbTxfit00TaxPct18.ClipText = "0"
                        qmbTxfit00TaxPct19.ClipText = "0"
                    Case 3
                        qmbTxfit00NotOver14.ClipText = "0"
                        qmbTxfit00NotOver15.ClipText = "0"
                        qmbTxfit00NotOver16.ClipText = "0"
                        qmbTxfit00NotOver17.ClipText = "0"
                        qmbTxfit00NotOver18.ClipText = "0"
                        qmbTxfit00NotOver19.ClipText = "0"
                        qmbTxfit00TaxBase14.ClipText = "0"
                        qmbTxfit00TaxBase15.ClipText = "0"
                        qmbTxfit00TaxBase16.ClipText = "0"
                        qmbTxfit00TaxBase17.ClipText = "0"
                        qmbTxfit00TaxBase18.ClipText = "0"
                        qmbTxfit00TaxBase19.ClipText = "0"
                        qmbTxfit00TaxPct14.ClipText = "0"
                        qmbTxfit00TaxPct15.ClipText = "0"
                        qmbTxfit00TaxPct16.ClipText = "0"
                        qmbTxfit00TaxPct17.ClipText = "0"
                        qmbTxfit00TaxPct18.ClipText = "0"
                        qmbTxfit00TaxPct19.ClipText = "0"
                    Case 4
                        qmbTxfit00NotOver15.ClipText = "0"
                        qmbTxfit00NotOver16.ClipText = "0"
                        qmbTxfit00NotOver17.ClipText = "0"
                        qmbTxfit00NotOver18.ClipText = "0"
                        qmbTxfit00NotOver19.ClipText = "0"
                        qmbTxfit00TaxBase15.ClipText = "0"
                        qmbTxfit00TaxBase16.ClipText = "0"
                        qmbTxfit00TaxBase17.ClipText = "0"
                        qmbTxfit00TaxBase18.ClipText = "0"
                        qmbTxfit00TaxBase19.ClipText = "0"
                        qmbTxfit00TaxPct15.ClipText = "0"
                        qmbTxfit00TaxPct16.ClipText = "0"
                        qmbTxfit00TaxPct17.ClipText = "0"
                        qmbTxfit00TaxPct18.ClipText = "0"
                        qmbTxfit00TaxPct19.ClipText = "0"
                    Case 5
                        qmbTxfit00NotOver16.ClipText = "0"
                        qmbTxfit00NotOver17.ClipText = "0"
                        qmbTxfit00NotOver18.ClipText = "0"
                        qmbTxfit00NotOver19.ClipText = "0"
                        qmbTxfit00TaxBase16.ClipText = "0"
                        qmbTxfit00TaxBase17.ClipText = "0"
                        qmbTxfit00TaxBase18.ClipText = "0"
                        qmbTxfit00TaxBase19.ClipText = "0"
                        qmbTxfit00TaxPct16.ClipText = "0"
                        qmbTxfit00TaxPct17.ClipText = "0"
                        qmbTxfit00TaxPct18.ClipText = "0"
                        qmbTxfit00TaxPct19.ClipText = "0"
                    Case 6
                        qmbTxfit00NotOver17.ClipText = "0"
                        qmbTxfit00NotOver18.ClipText = "0"
                        qmbTxfit00NotOver19.ClipText = "0"
                        qmbTxfit00TaxBase17.ClipText = "0"
                        qmbTxfit00TaxBase18.ClipText = "0"
                        qmbTxfit00TaxBase19.ClipText = "0"
                        qmbTxfit00TaxPct17.ClipText = "0"
                        qmbTxfit00TaxPct18.ClipText = "0"
                        qmbTxfit00TaxPct19.ClipText = "0"
                    Case 7
                        qmbTxfit00NotOver18.ClipText = "0"
                        qmbTxfit00NotOver19.ClipText = "0"
                        qmbTxfit00TaxBase18.ClipText = "0"
                        qmbTxfit00TaxBase19.ClipText = "0"
                        qmbTxfit00TaxPct18.ClipText = "0"
                        qmbTxfit00TaxPct19.ClipText = "0"
                    ' With row 18 last in use, only row 19 is cleared. Each case clears exactly
                    ' the rows after intLast, so moving a case boundary would leave stale entries
                    ' or wipe a used row.
                    Case 8
                        qmbTxfit00NotOver19.ClipText = "0"
                        qmbTxfit00TaxBase19.ClipText = "0"
                        qmbTxfit00TaxPct19.ClipText = "0"
                End Select
                ' Each used row's lower limit is the upper limit of the row above it. Example:
                ' with NotOver10 of 10,000, NotOver11 of 30,000 and intLast 2, Over11 becomes
                ' 10,000 and Over12 becomes 30,000. Rows after intLast are not given a lower
                ' limit here.
                If intLast > 0 Then qmbTxfit00Over11.ClipText = qmbTxfit00NotOver10.Text
                If intLast > 1 Then qmbTxfit00Over12.ClipText = qmbTxfit00NotOver11.Text
                If intLast > 2 Then qmbTxfit00Over13.ClipText = qmbTxfit00NotOver12.Text
                If intLast > 3 Then qmbTxfit00Over14.ClipText = qmbTxfit00NotOver13.Text
                If intLast > 4 Then qmbTxfit00Over15.ClipText = qmbTxfit00NotOver14.Text
                If intLast > 5 Then qmbTxfit00Over16.ClipText = qmbTxfit00NotOver15.Text
                If intLast > 6 Then qmbTxfit00Over17.ClipText = qmbTxfit00NotOver16.Text
                If intLast > 7 Then qmbTxfit00Over18.ClipText = qmbTxfit00NotOver17.Text
                ' Row 19 gets a lower limit only when intLast is 9, which means NotOver19 itself
                ' reached the threshold.
                If intLast > 8 Then qmbTxfit00Over19.ClipText = qmbTxfit00NotOver18.Text
                ' The labels copy the "Over" boxes, so they must be set after the carry-forward
                ' above to show the new lower limits. All nine labels are refreshed whatever
                ' intLast is.
                qlTxfit00Over11.Text = qmbTxfit00Over11.Text
                qlTxfit00Over12.Text = qmbTxfit00Over12.Text
                qlTxfit00Over13.Text = qmbTxfit00Over13.Text
                qlTxfit00Over14.Text = qmbTxfit00Over14.Text
                qlTxfit00Over15.Text = qmbTxfit00Over15.Text
                qlTxfit00Over16.Text = qmbTxfit00Over16.Text
                qlTxfit00Over17.Text = qmbTxfit00Over17.Text
                qlTxfit00Over18.Text = qmbTxfit00Over18.Text
                qlTxfit00Over19.Text = qmbTxfit00Over19.Text
            End If

            ' The nested Else chain stops at the first pair that fails, so this message is added
            ' at most once. Example: NotOver10 of 20,000 and NotOver11 of 15,000 add the line
            ' once, and rows 12 onward are not compared.
            strErr = "'But Not Over-' must INCREASE in value as you move down the table!"
            ' The test is strict, so equal neighbours also fail. For example, 30,000 followed by
            ' 30,000 is reported. A table with intLast 0 has no pair to compare and skips this
            ' check.
            If intLast > 0 Then
                ' An empty box converts to 0, so an empty NotOver11 below a positive NotOver10
                ' counts as not increasing.
                If CDbl("0" + qmbTxfit00NotOver11.Text) <= CDbl("0" + qmbTxfit00NotOver10.Text) Then
                    sbErrors.AppendLine(strErr)
                Else
                    If intLast > 1 Then
                        If CDbl("0" + qmbTxfit00NotOver12.Text) <= CDbl("0" + qmbTxfit00NotOver11.Text) Then
                            sbErrors.AppendLine(strErr)
                        Else
                            If intLast > 2 Then
                                If CDbl("0" + qmbTxfit00NotOver13.Text) <= CDbl("0" + qmbTxfit00NotOver12.Text) Then
                                    sbErrors.AppendLine(strErr)
                                Else
                                    If intLast > 3 Then
                                        If CDbl("0" + qmbTxfit00NotOver14.Text) <= CDbl("0" + qmbTxfit00NotOver13.Text) Then
                                            sbErrors.AppendLine(strErr)
                                        Else
                                            If intLast > 4 Then
                                                If CDbl("0" + qmbTxfit00NotOver15.Text) <= CDbl("0" + qmbTxfit00NotOver14.Text) Then
                                                    sbErrors.AppendLine(strErr)
                                                Else
                                                    If intLast > 5 Then
                                                        If CDbl("0" + qmbTxfit00NotOver16.Text) <= CDbl("0" + qmbTxfit00NotOver15.Text) Then
                                                            sbErrors.AppendLine(strErr)
                                                        Else
                                                            If intLast > 6 Then
                                                                If CDbl("0" + qmbTxfit00NotOver17.Text) <= CDbl("0" + qmbTxfit00NotOver16.Text) Then
                                                                    sbErrors.AppendLine(strErr)
                                                                Else
                                                                    If intLast > 7 Then
                                                                        If CDbl("0" + qmbTxfit00NotOver18.Text) <= CDbl("0" + qmbTxfit00NotOver17.Text) Then
                                                                            sbErrors.AppendLine(strErr)
                                                                        Else
                                                                            ' Rows after intLast are never compared, which is
                                                                            ' why the zeros written into them earlier cannot
                                                                            ' trigger this message.
                                                                            If intLast > 8 Then
                                                                                If CDbl("0" + qmbTxfit00NotOver19.Text) <= CDbl("0" + qmbTxfit00NotOver18.Text) Then
                                                                                    sbErrors.AppendLine(strErr)
                                                                                End If
                                                                            End If
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' This chain runs whatever the limit check above found, so both messages can appear
            ' together.
            strErr = "Tax amounts must INCREASE in value as you move down the table!"
            ' The check starts only when row 12 is in use, since TaxBase12 is the first tax base
            ' box. That first box must be above zero rather than above a row before it. Example:
            ' an empty TaxBase12 reads as 0 and is reported.
            If intLast > 1 Then
                If CDbl("0" + qmbTxfit00TaxBase12.Text) <= 0 Then
                    sbErrors.AppendLine(strErr)
                Else
                    If intLast > 2 Then
                        ' From here on, each tax base must be strictly greater than the one above
                        ' it. As with the limits, the first failure ends the chain.
                        If CDbl("0" + qmbTxfit00TaxBase13.Text) <= CDbl("0" + qmbTxfit00TaxBase12.Text) Then
                            sbErrors.AppendLine(strErr)
                        Else
                            If intLast > 3 Then
                                If CDbl("0" + qmbTxfit00TaxBase14.Text) <= CDbl("0" + qmbTxfit00TaxBase13.Text) Then
                                    sbErrors.AppendLine(strErr)
                                Else
                                    If intLast > 4 Then
                                        If CDbl("0" + qmbTxfit00TaxBase15.Text) <= CDbl("0" + qmbTxfit00TaxBase14.Text) Then
                                            sbErrors.AppendLine(strErr)
                                        Else
                                            If intLast > 5 Then
                                                If CDbl("0" + qmbTxfit00TaxBase16.Text) <= CDbl("0" + qmbTxfit00TaxBase15.Text) Then
                                                    sbErrors.AppendLine(strErr)
                                                Else
                                                    If intLast > 6 Then
                                                        If CDbl("0" + qmbTxfit00TaxBase17.Text) <= CDbl("0" + qmbTxfit00TaxBase16.Text) Then
                                                            sbErrors.AppendLine(strErr)
                                                        Else
                                                            If intLast > 7 Then
                                                                If CDbl("0" + qmbTxfit00TaxBase18.Text) <= CDbl("0" + qmbTxfit00TaxBase17.Text) Then
                                                                    sbErrors.AppendLine(strErr)
                                                                Else
                                                                    If intLast > 8 Then
                                                                        ' This last pair is reached only when intLast is 9
                                                                        ' and every earlier tax base rose.
                                                                        If CDbl("0" + qmbTxfit00TaxBase19.Text) <= CDbl("0" + qmbTxfit00TaxBase18.Text) Then
                                                                            sbErrors.AppendLine(strErr)
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' The builder is returned with the form already changed. Rows after intLast stay
            ' zeroed and labels stay refreshed even when lines were appended.
            Return sbErrors
        End If
    End Function

End Class
