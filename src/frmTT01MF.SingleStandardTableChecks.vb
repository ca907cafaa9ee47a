' Checks and normalizes the ten-row bracket table held in the qmb20WS controls of this form.
' VerifyWHSOld finds the last row whose "not over" limit reaches dblamtedit and zeroes every row
' after it. It then copies each row's lower bound from the previous row's upper bound, mirrors
' those bounds into the ql20WSOver labels, and tests that limits and tax bases rise from row to
' row. Problems come back as lines in a StringBuilder, and an empty builder means no check failed.
' The method edits the controls before it runs the ordering checks, so calling it changes the form
' even when it reports errors.
Imports TELTANORSystem.GUI.Controls
Imports System.Text
Partial Public Class frmTT01MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Returns at most two lines. The missing-final-row message ends all later checks, while the
    ''' two ordering chains can each add one line.
    ''' </summary>
    Private Function VerifyWHSOld() As StringBuilder
        Dim strRet As New StringBuilder
        ' Reused for both ordering checks, so each chain appends its own text.
        Dim strCallerMessage As String = ""
        Dim intLastEntry As Integer
        ' An empty table skips every check and leaves every control unchanged.
        If IsWHSOldEmpty() Then
            Return strRet
        End If
        ' Always overwritten by the If chain below. A value of -1 afterwards means no row reached
        ' dblamtedit.
        intLastEntry = -1 'Add default to end on first pass
        ' Prefixing "0" lets a blank field parse as 0 instead of making CDbl throw. The scan runs
        ' from row 9 down, so the highest qualifying row wins. For example, if dblamtedit held
        ' 999999 and rows 0–2 held 10,000, 25,000 and 999,999 with rows 3–9 blank, rows 9–3 parse
        ' as 0 and fail, and row 2 sets intLastEntry to 2.
        If CDbl("0" & qmb20WSNotOver9.Text) >= dblamtedit Then
            intLastEntry = 9
        ElseIf CDbl("0" & qmb20WSNotOver8.Text) >= dblamtedit Then
            intLastEntry = 8
        ElseIf CDbl("0" & qmb20WSNotOver7.Text) >= dblamtedit Then
            intLastEntry = 7
        ElseIf CDbl("0" & qmb20WSNotOver6.Text) >= dblamtedit Then
            intLastEntry = 6
        ElseIf CDbl("0" & qmb20WSNotOver5.Text) >= dblamtedit Then
            intLastEntry = 5
        ElseIf CDbl("0" & qmb20WSNotOver4.Text) >= dblamtedit Then
            intLastEntry = 4
        ElseIf CDbl("0" & qmb20WSNotOver3.Text) >= dblamtedit Then
            intLastEntry = 3
        ElseIf CDbl("0" & qmb20WSNotOver2.Text) >= dblamtedit Then
            intLastEntry = 2
        ElseIf CDbl("0" & qmb20WSNotOver1.Text) >= dblamtedit Then
            intLastEntry = 1
        ElseIf CDbl("0" & qmb20WSNotOver0.Text) >= dblamtedit Then
            intLastEntry = 0
        Else
            intLastEntry = -1
        End If
        ' When no row qualifies, nothing is cleared or copied and intLastEntry stays -1. That
        ' makes every condition in both ordering chains false, so this message is the only one
        ' returned.
        If intLastEntry = -1 Then
            ' Only the message wording depends on the server type. The test that led here is the
            ' same for both.
            If EntryPoint._MySocketProxy.ServerDataType = "QDBI" Then
                strRet.AppendLine("The final table entry value must be greater than or equal to: 999,999!")
            Else
                strRet.AppendLine("The final table entry value must be: 999,999!")
            End If
        Else
            ' Zeroes the limit, tax base and percentage of every row after the last entry, so
            ' values beyond the final bracket are not kept. There is no Case 9 because no row
            ' follows row 9, and -1 never reaches this Select.
            Select Case intLastEntry
                Case 0
                    qmb20WSNotOver1.ClipText = "0"
                    qmb20WSNotOver2.ClipText = "0"
                    qmb20WSNotOver3.ClipText = "0"
                    qmb20WSNotOver4.ClipText = "0"
                    qmb20WSNotOver5.ClipText = "0"
                    qmb20WSNotOver6.ClipText = "0"
                    qmb20WSNotOver7.ClipText = "0"
                    qmb20WSNotOver8.ClipText = "0"
                    qmb20WSNotOver9.ClipText = "0"
                    ' Tax base clearing starts at row 2, even though percentage clearing below
                    ' starts at row 1. Row 1's tax base is therefore left as entered.
                    qmb20WSTaxBase2.ClipText = "0"
                    qmb20WSTaxBase3.ClipText = "0"
                    qmb20WSTaxBase4.ClipText = "0"
                    qmb20WSTaxBase5.ClipText = "0"
                    qmb20WSTaxBase6.ClipText = "0"
                    qmb20WSTaxBase7.ClipText = "0"
                    qmb20WSTaxBase8.ClipText = "0"
                    qmb20WSTaxBase9.ClipText = "0"
                    qmb20WSTaxPct1.ClipText = "0"
                    qmb20WSTaxPct2.ClipText = "0"
                    qmb20WSTaxPct3.ClipText = "0"
                    qmb20WSTaxPct4.ClipText = "0"
                    qmb20WSTaxPct5.ClipText = "0"
                    qmb20WSTaxPct6.ClipText = "0"
                    qmb20WSTaxPct7.ClipText = "0"
                    qmb20WSTaxPct8.ClipText = "0"
                    qmb20WSTaxPct9.ClipText = "0"
                Case 1
                    qmb20WSNotOver2.ClipText = "0"
                    qmb20WSNotOver3.ClipText = "0"
                    qmb20WSNotOver4.ClipText = "0"
                    qmb20WSNotOver5.ClipText = "0"
                    qmb20WSNotOver6.ClipText = "0"
                    qmb20WSNotOver7.ClipText = "0"
                    qmb20WSNotOver8.ClipText = "0"
                    qmb20WSNotOver9.ClipText = "0"
                    qmb20WSTaxBase2.ClipText = "0"
                    qmb20WSTaxBase3.ClipText = "0"
                    qmb20WSTaxBase4.ClipText = "0"
                    qmb20WSTaxBase5.ClipText = "0"
                    qmb20WSTaxBase6.ClipText = "0"
                    qmb20WSTaxBase7.ClipText = "0"
                    qmb20WSTaxBase8.ClipText = "0"
                    qmb20WSTaxBase9.ClipText = "0"
                    qmb20WSTaxPct2.ClipText = "0"
                    qmb20WSTaxPct3.ClipText = "0"
                    qmb20WSTaxPct4.ClipText = "0"
                    qmb20WSTaxPct5.ClipText = "0"
                    qmb20WSTaxPct6.ClipText = "0"
                    qmb20WSTaxPct7.ClipText = "0"
                    qmb20WSTaxPct8.ClipText = "0"
                    qmb20WSTaxPct9.ClipText = "0"
                Case 2
                    qmb20WSNotOver3.ClipText = "0"
                    qmb20WSNotOver4.ClipText = "0"
                    qmb20WSNotOver5.ClipText = "0"
                    qmb20WSNotOver6.ClipText = "0"
                    qmb20WSNotOver7.ClipText = "0"
                    qmb20WSNotOver8.ClipText = "0"
                    qmb20WSNotOver9.ClipText = "0"
                    qmb20WSTaxBase3.ClipText = "0"
                    qmb20WSTaxBase4.ClipText = "0"
                    qmb20WSTaxBase5.ClipText = "0"
                    qmb20WSTaxBase6.ClipText = "0"
                    qmb20WSTaxBase7.ClipText = "0"
                    qmb20WSTaxBase8.ClipText = "0"
                    qmb20WSTaxBase9.ClipText = "0"
                    qmb20WSTaxPct3.ClipText = "0"
                    qmb20WSTaxPct4.ClipText = "0"
                    qmb20WSTaxPct5.ClipText = "0"
                    qmb20WSTaxPct6.ClipText = "0"
                    qmb20WSTaxPct7.ClipText = "0"
                    qmb20WSTaxPct8.ClipText = "0"
                    qmb20WSTaxPct9.ClipText = "0"
                Case 3
                    qmb20WSNotOver4.ClipText = "0"
                    qmb20WSNotOver5.ClipText = "0"
                    qmb20WSNotOver6.ClipText = "0"
                    qmb20WSNotOver7.ClipText = "0"
                    qmb20WSNotOver8.ClipText = "0"
                    qmb20WSNotOver9.ClipText = "0"
                    qmb20WSTaxBase4.ClipText = "0"
                    qmb20WSTaxBase5.ClipText = "0"
                    qmb20WSTaxBase6.ClipText = "0"
                    qmb20WSTaxBase7.ClipText = "0"
                    qmb20WSTaxBase8.ClipText = "0"
                    qmb20WSTaxBase9.ClipText = "0"
                    qmb20WSTaxPct4.ClipText = "0"
                    qmb20WSTaxPct5.ClipText = "0"
                    qmb20WSTaxPct6.ClipText = "0"
                    qmb20WSTaxPct7.ClipText = "0"
                    qmb20WSTaxPct8.ClipText = "0"
                    qmb20WSTaxPct9.ClipText = "0"
                Case 4
                    qmb20WSNotOver5.ClipText = "0"
                    qmb20WSNotOver6.ClipText = "0"
                    qmb20WSNotOver7.ClipText = "0"
                    qmb20WSNotOver8.ClipText = "0"
                    qmb20WSNotOver9.ClipText = "0"
                    qmb20WSTaxBase5.ClipText = "0"
                    qmb20WSTaxBase6.ClipText = "0"
                    qmb20WSTaxBase7.ClipText = "0"
                    qmb20WSTaxBase8.ClipText = "0"
                    qmb20WSTaxBase9.ClipText = "0"
                    qmb20WSTaxPct5.ClipText = "0"
                    qmb20WSTaxPct6.ClipText = "0"
                    qmb20WSTaxPct7.ClipText = "0"
                    qmb20WSTaxPct8.ClipText = "0"
                    qmb20WSTaxPct9.ClipText = "0"
                Case 5
                    qmb20WSNotOver6.ClipText = "0"
                    qmb20WSNotOver7.ClipText = "0"
                    qmb20WSNotOver8.ClipText = "0"
                    qmb20WSNotOver9.ClipText = "0"
                    qmb20WSTaxBase6.ClipText = "0"
                    qmb20WSTaxBase7.ClipText = "0"
                    qmb20WSTaxBase8.ClipText = "0"
                    qmb20WSTaxBase9.ClipText = "0"
                    qmb20WSTaxPct6.ClipText = "0"
                    qmb20WSTaxPct7.ClipText = "0"
                    qmb20WSTaxPct8.ClipText = "0"
                    qmb20WSTaxPct9.ClipText = "0"
                Case 6
                    qmb20WSNotOver7.ClipText = "0"
                    qmb20WSNotOver8.ClipText = "0"
                    qmb20WSNotOver9.ClipText = "0"
                    qmb20WSTaxBase7.ClipText = "0"
                    qmb20WSTaxBase8.ClipText = "0"
                    qmb20WSTaxBase9.ClipText = "0"
                    qmb20WSTaxPct7.ClipText = "0"
                    qmb20WSTaxPct8.ClipText = "0"
                    qmb20WSTaxPct9.ClipText = "0"
                Case 7
                    qmb20WSNotOver8.ClipText = "0"
                    qmb20WSNotOver9.ClipText = "0"
                    qmb20WSTaxBase8.ClipText = "0"
                    qmb20WSTaxBase9.ClipText = "0"
                    qmb20WSTaxPct8.ClipText = "0"
                    qmb20WSTaxPct9.ClipText = "0"
                Case 8
                    qmb20WSNotOver9.ClipText = "0"
                    qmb20WSTaxBase9.ClipText = "0"
                    qmb20WSTaxPct9.ClipText = "0"
            End Select
            'Add new code to force exempt various lines
            If intLastEntry > 0 Then
                ' Chains the brackets. Each row up to intLastEntry gets its "over" value from the
                ' previous row's "not over" value, and row 0's "over" is never set here. With
                ' intLastEntry = 2, Over1 takes NotOver0 (10,000) and Over2 takes NotOver1
                ' (25,000). qmb20 and QMB20 name the same controls because Visual Basic
                ' identifiers ignore case.
                qmb20WSOver1.ClipText = QMB20WSNotOver0.Text
            End If
            If intLastEntry > 1 Then
                qmb20WSOver2.ClipText = QMB20WSNotOver1.Text
            End If
            If intLastEntry > 2 Then
                qmb20WSOver3.ClipText = QMB20WSNotOver2.Text
            End If
            If intLastEntry > 3 Then
                qmb20WSOver4.ClipText = QMB20WSNotOver3.Text
            End If
            If intLastEntry > 4 Then
                qmb20WSOver5.ClipText = QMB20WSNotOver4.Text
            End If
            If intLastEntry > 5 Then
                qmb20WSOver6.ClipText = QMB20WSNotOver5.Text
            End If
            If intLastEntry > 6 Then
                qmb20WSOver7.ClipText = QMB20WSNotOver6.Text
            End If
            If intLastEntry > 7 Then
                qmb20WSOver8.ClipText = QMB20WSNotOver7.Text
            End If
            If intLastEntry > 8 Then
                qmb20WSOver9.ClipText = QMB20WSNotOver8.Text
            End If
            ' All nine labels are refreshed whatever intLastEntry is. Rows past the last entry
            ' show whatever "over" text they still hold, since this method never clears the "over"
            ' fields.
            ql20WSOver1.Text = QMB20WSOver1.Text
            ql20WSOver2.Text = QMB20WSOver2.Text
            ql20WSOver3.Text = QMB20WSOver3.Text
            ql20WSOver4.Text = QMB20WSOver4.Text
            ql20WSOver5.Text = QMB20WSOver5.Text
            ql20WSOver6.Text = QMB20WSOver6.Text
            ql20WSOver7.Text = QMB20WSOver7.Text
            ql20WSOver8.Text = QMB20WSOver8.Text
            ql20WSOver9.Text = QMB20WSOver9.Text
        End If
        ' The ElseIf chain reports only the first out-of-order pair, so it adds at most one line.
        ' Equal neighbours fail because the test is <=. Each condition is limited to rows up to
        ' intLastEntry, so the rows just zeroed are never compared.
        strCallerMessage = "'But Not Over-' must INCREASE in value as you move down the table!"
        ' With intLastEntry = 2, only rows 1 against 0 and 2 against 1 are tested. For example,
        ' 25,000 against 10,000 and 999,999 against 25,000 both pass.
        If intLastEntry > 0 AndAlso CDbl("0" & QMB20WSNotOver1.Text) <= CDbl("0" & QMB20WSNotOver0.Text) Then
            strRet.AppendLine(strCallerMessage)
        ElseIf intLastEntry > 1 AndAlso CDbl("0" & QMB20WSNotOver2.Text) <= CDbl("0" & QMB20WSNotOver1.Text) Then
            strRet.AppendLine(strCallerMessage)
        ElseIf intLastEntry > 2 AndAlso CDbl("0" & QMB20WSNotOver3.Text) <= CDbl("0" & QMB20WSNotOver2.Text) Then
            strRet.AppendLine(strCallerMessage)
        ElseIf intLastEntry > 3 AndAlso CDbl("0" & QMB20WSNotOver4.Text) <= CDbl("0" & QMB20WSNotOver3.Text) Then
            strRet.AppendLine(strCallerMessage)
        ElseIf intLastEntry > 4 AndAlso CDbl("0" & QMB20WSNotOver5.Text) <= CDbl("0" & QMB20WSNotOver4.Text) Then
            strRet.AppendLine(strCallerMessage)
        ElseIf intLastEntry > 5 AndAlso CDbl("0" & QMB20WSNotOver6.Text) <= CDbl("0" & QMB20WSNotOver5.Text) Then
            strRet.AppendLine(strCallerMessage)
        ElseIf intLastEntry > 6 AndAlso CDbl("0" & QMB20WSNotOver7.Text) <= CDbl("0" & QMB20WSNotOver6.Text) Then
            strRet.AppendLine(strCallerMessage)
        ElseIf intLastEntry > 7 AndAlso CDbl("0" & QMB20WSNotOver8.Text) <= CDbl("0" & QMB20WSNotOver7.Text) Then
            strRet.AppendLine(strCallerMessage)
        ElseIf intLastEntry > 8 AndAlso CDbl("0" & QMB20WSNotOver9.Text) <= CDbl("0" & QMB20WSNotOver8.Text) Then
            strRet.AppendLine(strCallerMessage)
        End If
        strCallerMessage = "Tax amounts must INCREASE in value as you move down the table!"
        ' This chain starts by requiring row 2's tax base to be above zero, not above row 1. Row
        ' 1's tax base and all percentages are never compared. Like the chain above, it stops at
        ' the first failure and skips rows past intLastEntry.
        If intLastEntry > 1 AndAlso CDbl("0" & QMB20WSTaxBase2.Text) <= 0 Then
            strRet.AppendLine(strCallerMessage)
        ElseIf intLastEntry > 2 AndAlso CDbl("0" & QMB20WSTaxBase3.Text) <= CDbl("0" & QMB20WSTaxBase2.Text) Then
            strRet.AppendLine(strCallerMessage)
        ElseIf intLastEntry > 3 AndAlso CDbl("0" & QMB20WSTaxBase4.Text) <= CDbl("0" & QMB20WSTaxBase3.Text) Then
            strRet.AppendLine(strCallerMessage)
        ElseIf intLastEntry > 4 AndAlso CDbl("0" & QMB20WSTaxBase5.Text) <= CDbl("0" & QMB20WSTaxBase4.Text) Then
            strRet.AppendLine(strCallerMessage)
        ElseIf intLastEntry > 5 AndAlso CDbl("0" & QMB20WSTaxBase6.Text) <= CDbl("0" & QMB20WSTaxBase5.Text) Then
            strRet.AppendLine(strCallerMessage)
        ElseIf intLastEntry > 6 AndAlso CDbl("0" & QMB20WSTaxBase7.Text) <= CDbl("0" & QMB20WSTaxBase6.Text) Then
            strRet.AppendLine(strCallerMessage)
        ElseIf intLastEntry > 7 AndAlso CDbl("0" & QMB20WSTaxBase8.Text) <= CDbl("0" & QMB20WSTaxBase7.Text) Then
            strRet.AppendLine(strCallerMessage)
        ElseIf intLastEntry > 8 AndAlso CDbl("0" & QMB20WSTaxBase9.Text) <= CDbl("0" & QMB20WSTaxBase8.Text) Then
            strRet.AppendLine(strCallerMessage)
        End If
        ' The builder holds only the lines appended above, so an empty builder means every check
        ' passed. The control changes made earlier stay on the form whether or not errors are
        ' returned.
        Return strRet
    End Function

End Class
