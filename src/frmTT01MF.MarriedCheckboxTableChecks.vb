' Validates a bracket table on the form whose rows use controls suffixed 10 through 19, each with
' a "But Not Over" limit, a tax base and a tax percent. The function finds the last row whose
' limit reaches the threshold in dblamtedit, zeroes the rows after it, and copies each row's limit
' into the next row's "Over" box and its label. It then checks that limits and tax bases rise down
' the table. Problems come back as lines in a StringBuilder, and an empty builder means the table
' passed or was empty. When a last row is found, the controls are rewritten before the checks run,
' so the form can change even when errors are returned.
Option Explicit On

Imports System.Text
Partial Public Class frmTT01MF
    Inherits System.Windows.Forms.Form

#Region " Local Variables "
#End Region

    ''' <summary>
    ''' Reads the form's boxes, the dblamtedit field and IsWHMNewEmpty, and returns at most two
    ''' error lines: either the final-entry message alone, or up to one ordering message for limits
    ''' plus one for tax bases.
    ''' </summary>
    Private Function VerifyWHMNew() As StringBuilder
        Dim errmsg As New StringBuilder
        ' One string is reused for the two ordering messages so each chain appends the same text
        ' from every branch.
        Dim strErr As String = ""
        ' An empty table counts as valid, so the builder comes back empty and no control is
        ' touched.
        If IsWHMNewEmpty() Then Return errmsg
        ' -1 marks that no row's limit reaches the threshold, and every later check tests LastRow
        ' against a positive bound.
        Dim LastRow As Integer = -1
        ' Rows are tested from 19 down to 10, so the highest-numbered qualifying row wins. The "0"
        ' prefix turns an empty box into "0" rather than letting CDbl fail, and "2500" becomes
        ' "02500", which is 2500. For example, limits 1000, 5000 and 999999 in rows 10 to 12 with
        ' rows 13 to 19 empty, and dblamtedit at 999999, give LastRow = 2.
        If CDbl("0" + qmb20WCNotOver19.Text) >= dblamtedit Then
            LastRow = 9
        ElseIf CDbl("0" + qmb20WCNotOver18.Text) >= dblamtedit Then
            LastRow = 8
        ElseIf CDbl("0" + qmb20WCNotOver17.Text) >= dblamtedit Then
            LastRow = 7
        ElseIf CDbl("0" + qmb20WCNotOver16.Text) >= dblamtedit Then
            LastRow = 6
        ElseIf CDbl("0" + qmb20WCNotOver15.Text) >= dblamtedit Then
            LastRow = 5
        ElseIf CDbl("0" + qmb20WCNotOver14.Text) >= dblamtedit Then
            LastRow = 4
        ElseIf CDbl("0" + qmb20WCNotOver13.Text) >= dblamtedit Then
            LastRow = 3
        ElseIf CDbl("0" + qmb20WCNotOver12.Text) >= dblamtedit Then
            LastRow = 2
        ElseIf CDbl("0" + qmb20WCNotOver11.Text) >= dblamtedit Then
            LastRow = 1
        ElseIf CDbl("0" + qmb20WCNotOver10.Text) >= dblamtedit Then
            LastRow = 0
        End If
        ' With no qualifying row, every LastRow > n guard below is false, so this is the only
        ' message and the table is left unchanged.
        If LastRow = -1 Then
            ' The wording depends on an exact, case-sensitive match of the server data type
            ' string.
            If EntryPoint._MySocketProxy.ServerDataType = "QDBI" Then
                errmsg.AppendLine("The final table entry value must be greater than or equal to: 999,999!")
            Else
                errmsg.AppendLine("The final table entry value must be: 999,999!")
            End If
        Else
            ' Each case zeroes the limit, base and percent boxes of rows after 10 + LastRow, so
            ' values typed further down are dropped before they are checked. In case 0, the base
            ' boxes are zeroed from row 12 onward. LastRow = 9 has no case, so nothing is cleared.
            Select Case LastRow
                Case 0
                    qmb20WCNotOver11.ClipText = "0"
                    qmb20WCNotOver12.ClipText = "0"
                    qmb20WCNotOver13.ClipText = "0"
                    qmb20WCNotOver14.ClipText = "0"
                    qmb20WCNotOver15.ClipText = "0"
                    qmb20WCNotOver16.ClipText = "0"
                    qmb20WCNotOver17.ClipText = "0"
                    qmb20WCNotOver18.ClipText = "0"
                    qmb20WCNotOver19.ClipText = "0"
                    qmb20WCTaxBase12.ClipText = "0"
                    qmb20WCTaxBase13.ClipText = "0"
                    qmb20WCTaxBase14.ClipText = "0"
                    qmb20WCTaxBase15.ClipText = "0"
                    qmb20WCTaxBase16.ClipText = "0"
                    qmb20WCTaxBase17.ClipText = "0"
                    qmb20WCTaxBase18.ClipText = "0"
                    qmb20WCTaxBase19.ClipText = "0"
                    qmb20WCTaxPct11.ClipText = "0"
                    qmb20WCTaxPct12.ClipText = "0"
                    qmb20WCTaxPct13.ClipText = "0"
                    qmb20WCTaxPct14.ClipText = "0"
                    qmb20WCTaxPct15.ClipText = "0"
                    qmb20WCTaxPct16.ClipText = "0"
                    qmb20WCTaxPct17.ClipText = "0"
                    qmb20WCTaxPct18.ClipText = "0"
                    qmb20WCTaxPct19.ClipText = "0"
                Case 1
                    qmb20WCNotOver12.ClipText = "0"
                    qmb20WCNotOver13.ClipText = "0"
                    qmb20WCNotOver14.ClipText = "0"
                    qmb20WCNotOver15.ClipText = "0"
                    qmb20WCNotOver16.ClipText = "0"
                    qmb20WCNotOver17.ClipText = "0"
                    qmb20WCNotOver18.ClipText = "0"
                    qmb20WCNotOver19.ClipText = "0"
                    qmb20WCTaxBase12.ClipText = "0"
                    qmb20WCTaxBase13.ClipText = "0"
                    qmb20WCTaxBase14.ClipText = "0"
                    qmb20WCTaxBase15.ClipText = "0"
                    qmb20WCTaxBase16.ClipText = "0"
                    qmb20WCTaxBase17.ClipText = "0"
                    qmb20WCTaxBase18.ClipText = "0"
                    qmb20WCTaxBase19.ClipText = "0"
                    qmb20WCTaxPct12.ClipText = "0"
                    qmb20WCTaxPct13.ClipText = "0"
                    qmb20WCTaxPct14.ClipText = "0"
                    qmb20WCTaxPct15.ClipText = "0"
                    qmb20WCTaxPct16.ClipText = "0"
                    qmb20WCTaxPct17.ClipText = "0"
                    qmb20WCTaxPct18.ClipText = "0"
                    qmb20WCTaxPct19.ClipText = "0"
                Case 2
                    qmb20WCNotOver13.ClipText = "0"
                    qmb20WCNotOver14.ClipText = "0"
                    qmb20WCNotOver15.ClipText = "0"
                    qmb20WCNotOver16.ClipText = "0"
                    qmb20WCNotOver17.ClipText = "0"
                    qmb20WCNotOver18.ClipText = "0"
                    qmb20WCNotOver19.ClipText = "0"
                    qmb20WCTaxBase13.ClipText = "0"
                    qmb20WCTaxBase14.ClipText = "0"
                    qmb20WCTaxBase15.ClipText = "0"
                    qmb20WCTaxBase16.ClipText = "0"
                    qmb20WCTaxBase17.ClipText = "0"
                    qmb20WCTaxBase18.ClipText = "0"
                    qmb20WCTaxBase19.ClipText = "0"
                    qmb20WCTaxPct13.ClipText = "0"
                    qmb20WCTaxPct14.ClipText = "0"
                    qmb20WCTaxPct15.ClipText = "0"
                    qmb20WCTaxPct16.ClipText = "0"
                    qmb20WCTaxPct17.ClipText = "0"
                    qmb20WCTaxPct18.ClipText = "0"
                    qmb20WCTaxPct19.ClipText = "0"
                Case 3
                    qmb20WCNotOver14.ClipText = "0"
                    qmb20WCNotOver15.ClipText = "0"
                    qmb20WCNotOver16.ClipText = "0"
                    qmb20WCNotOver17.ClipText = "0"
                    qmb20WCNotOver18.ClipText = "0"
                    qmb20WCNotOver19.ClipText = "0"
                    qmb20WCTaxBase14.ClipText = "0"
                    qmb20WCTaxBase15.ClipText = "0"
                    qmb20WCTaxBase16.ClipText = "0"
                    qmb20WCTaxBase17.ClipText = "0"
                    qmb20WCTaxBase18.ClipText = "0"
                    qmb20WCTaxBase19.ClipText = "0"
                    qmb20WCTaxPct14.ClipText = "0"
                    qmb20WCTaxPct15.ClipText = "0"
                    qmb20WCTaxPct16.ClipText = "0"
                    qmb20WCTaxPct17.ClipText = "0"
                    qmb20WCTaxPct18.ClipText = "0"
                    qmb20WCTaxPct19.ClipText = "0"
                Case 4
                    qmb20WCNotOver15.ClipText = "0"
                    qmb20WCNotOver16.ClipText = "0"
                    qmb20WCNotOver17.ClipText = "0"
                    qmb20WCNotOver18.ClipText = "0"
                    qmb20WCNotOver19.ClipText = "0"
                    qmb20WCTaxBase15.ClipText = "0"
                    qmb20WCTaxBase16.ClipText = "0"
                    qmb20WCTaxBase17.ClipText = "0"
                    qmb20WCTaxBase18.ClipText = "0"
                    qmb20WCTaxBase19.ClipText = "0"
                    qmb20WCTaxPct15.ClipText = "0"
                    qmb20WCTaxPct16.ClipText = "0"
                    qmb20WCTaxPct17.ClipText = "0"
                    qmb20WCTaxPct18.ClipText = "0"
                    qmb20WCTaxPct19.ClipText = "0"
                Case 5
                    qmb20WCNotOver16.ClipText = "0"
                    qmb20WCNotOver17.ClipText = "0"
                    qmb20WCNotOver18.ClipText = "0"
                    qmb20WCNotOver19.ClipText = "0"
                    qmb20WCTaxBase16.ClipText = "0"
                    qmb20WCTaxBase17.ClipText = "0"
                    qmb20WCTaxBase18.ClipText = "0"
                    qmb20WCTaxBase19.ClipText = "0"
                    qmb20WCTaxPct16.ClipText = "0"
                    qmb20WCTaxPct17.ClipText = "0"
                    qmb20WCTaxPct18.ClipText = "0"
                    qmb20WCTaxPct19.ClipText = "0"
                Case 6
                    qmb20WCNotOver17.ClipText = "0"
                    qmb20WCNotOver18.ClipText = "0"
                    qmb20WCNotOver19.ClipText = "0"
                    qmb20WCTaxBase17.ClipText = "0"
                    qmb20WCTaxBase18.ClipText = "0"
                    qmb20WCTaxBase19.ClipText = "0"
                    qmb20WCTaxPct17.ClipText = "0"
                    qmb20WCTaxPct18.ClipText = "0"
                    qmb20WCTaxPct19.ClipText = "0"
                Case 7
                    qmb20WCNotOver18.ClipText = "0"
                    qmb20WCNotOver19.ClipText = "0"
                    qmb20WCTaxBase18.ClipText = "0"
                    qmb20WCTaxBase19.ClipText = "0"
                    qmb20WCTaxPct18.ClipText = "0"
                    qmb20WCTaxPct19.ClipText = "0"
                ' Row 18 is the last kept row here, so only row 19 is zeroed.
                Case 8
                    qmb20WCNotOver19.ClipText = "0"
                    qmb20WCTaxBase19.ClipText = "0"
                    qmb20WCTaxPct19.ClipText = "0"
            End Select
            'set over
            If LastRow > 0 Then qmb20WCOver11.ClipText = qmb20WCNotOver10.Text
            ' As with the line above, each row from 11 to 10 + LastRow takes the previous row's
            ' limit as its "Over" value. For example, LastRow = 2 sets Over11 from NotOver10 and
            ' Over12 from NotOver11. Row 10's Over box is not set here.
            If LastRow > 1 Then qmb20WCOver12.ClipText = qmb20WCNotOver11.Text
            If LastRow > 2 Then qmb20WCOver13.ClipText = qmb20WCNotOver12.Text
            If LastRow > 3 Then qmb20WCOver14.ClipText = qmb20WCNotOver13.Text
            If LastRow > 4 Then qmb20WCOver15.ClipText = qmb20WCNotOver14.Text
            If LastRow > 5 Then qmb20WCOver16.ClipText = qmb20WCNotOver15.Text
            If LastRow > 6 Then qmb20WCOver17.ClipText = qmb20WCNotOver16.Text
            If LastRow > 7 Then qmb20WCOver18.ClipText = qmb20WCNotOver17.Text
            If LastRow > 8 Then qmb20WCOver19.ClipText = qmb20WCNotOver18.Text
            'fill in the label text here
            ql20WCOver11.Text = qmb20WCOver11.Text : ql20WCOver12.Text = qmb20WCOver12.Text : ql20WCOver13.Text = qmb20WCOver13.Text
            ' Together with the lines around it, all nine labels are copied from their Over boxes
            ' whatever LastRow is. The Select above never zeroes Over boxes, so labels past
            ' LastRow show whatever those boxes already held.
            ql20WCOver14.Text = qmb20WCOver14.Text : ql20WCOver15.Text = qmb20WCOver15.Text : ql20WCOver16.Text = qmb20WCOver16.Text
            ql20WCOver17.Text = qmb20WCOver17.Text : ql20WCOver18.Text = qmb20WCOver18.Text : ql20WCOver19.Text = qmb20WCOver19.Text
        End If
        'verify tax amounts  increase
        strErr = "'But Not Over-' must INCREASE in value as you move down the table!"
        ' The ElseIf chain stops at the first pair that fails, so at most one message is added,
        ' and an equal value counts as failing. Only pairs up to LastRow are compared, because
        ' later rows were just zeroed. For example, with LastRow = 3 and limits 1000, 5000 and
        ' 4000 in rows 10 to 12, the second branch fires.
        If LastRow > 0 AndAlso CDbl("0" + qmb20WCNotOver11.Text) <= CDbl("0" + qmb20WCNotOver10.Text) Then
            errmsg.AppendLine(strErr)
        ElseIf LastRow > 1 AndAlso CDbl("0" + qmb20WCNotOver12.Text) <= CDbl("0" + qmb20WCNotOver11.Text) Then
            errmsg.AppendLine(strErr)
        ElseIf LastRow > 2 AndAlso CDbl("0" + qmb20WCNotOver13.Text) <= CDbl("0" + qmb20WCNotOver12.Text) Then
            errmsg.AppendLine(strErr)
        ElseIf LastRow > 3 AndAlso CDbl("0" + qmb20WCNotOver14.Text) <= CDbl("0" + qmb20WCNotOver13.Text) Then
            errmsg.AppendLine(strErr)
        ElseIf LastRow > 4 AndAlso CDbl("0" + qmb20WCNotOver15.Text) <= CDbl("0" + qmb20WCNotOver14.Text) Then
            errmsg.AppendLine(strErr)
        ElseIf LastRow > 5 AndAlso CDbl("0" + qmb20WCNotOver16.Text) <= CDbl("0" + qmb20WCNotOver15.Text) Then
            errmsg.AppendLine(strErr)
        ElseIf LastRow > 6 AndAlso CDbl("0" + qmb20WCNotOver17.Text) <= CDbl("0" + qmb20WCNotOver16.Text) Then
            errmsg.AppendLine(strErr)
        ElseIf LastRow > 7 AndAlso CDbl("0" + qmb20WCNotOver18.Text) <= CDbl("0" + qmb20WCNotOver17.Text) Then
            errmsg.AppendLine(strErr)
        ElseIf LastRow > 8 AndAlso CDbl("0" + qmb20WCNotOver19.Text) <= CDbl("0" + qmb20WCNotOver18.Text) Then
            errmsg.AppendLine(strErr)
        End If
        ' The tax-base checks begin at row 12: TaxBase12 must be positive once LastRow > 1, and
        ' each later base must exceed the one before it, up to LastRow. The bases of rows 10 and
        ' 11 are never compared. With LastRow of 0 or 1, no tax check runs.
        strErr = "Tax amounts must INCREASE in value as you move down the table!"
        ' An empty TaxBase12 reads as 0 and fails here, even if the earlier rows hold values.
        If LastRow > 1 AndAlso CDbl("0" + qmb20WCTaxBase12.Text) <= 0 Then 'possible to have all low taxes
            errmsg.AppendLine(strErr)
        ElseIf LastRow > 2 AndAlso CDbl("0" + qmb20WCTaxBase13.Text) <= CDbl("0" + qmb20WCTaxBase12.Text) Then
            errmsg.AppendLine(strErr)
        ElseIf LastRow > 3 AndAlso CDbl("0" + qmb20WCTaxBase14.Text) <= CDbl("0" + qmb20WCTaxBase13.Text) Then
            errmsg.AppendLine(strErr)
        ElseIf LastRow > 4 AndAlso CDbl("0" + qmb20WCTaxBase15.Text) <= CDbl("0" + qmb20WCTaxBase14.Text) Then
            errmsg.AppendLine(strErr)
        ElseIf LastRow > 5 AndAlso CDbl("0" + qmb20WCTaxBase16.Text) <= CDbl("0" + qmb20WCTaxBase15.Text) Then
            errmsg.AppendLine(strErr)
        ElseIf LastRow > 6 AndAlso CDbl("0" + qmb20WCTaxBase17.Text) <= CDbl("0" + qmb20WCTaxBase16.Text) Then
            errmsg.AppendLine(strErr)
        ElseIf LastRow > 7 AndAlso CDbl("0" + qmb20WCTaxBase18.Text) <= CDbl("0" + qmb20WCTaxBase17.Text) Then
            errmsg.AppendLine(strErr)
        ElseIf LastRow > 8 AndAlso CDbl("0" + qmb20WCTaxBase19.Text) <= CDbl("0" + qmb20WCTaxBase18.Text) Then
            errmsg.AppendLine(strErr)
        End If
        ' Callers treat an empty builder as success. Otherwise, each line is one message ready to
        ' show as it stands.
        Return errmsg
    End Function
End Class
