' Validates and tidies a ten-row bracket table on this form, where each row holds a "But Not Over"
' limit, a tax base, a percentage and an "Over" lower bound. VerifyWHMOld skips an empty table and
' finds the last row whose limit reaches dblamtedit. It then zeroes the rows below that one,
' copies each used row's lower bound from the previous row's limit, and mirrors those bounds into
' labels. Finally it checks that limits and tax bases rise down the table. Problems come back as
' lines in a StringBuilder, so an empty result means the table passed, but the form's controls
' have been changed either way.
Partial Public Class frmTT01MF
    Inherits Form
    Implements _IComplicatedMasterFile

#Region " Locals "
#End Region

#Region "Controls"
#End Region

#Region "Class overrides"

    ''' <summary>
    ''' Returns one message line per failed rule, with at most three lines in total: the final-entry
    ''' error, one ordering error for limits and one for tax amounts. Callers should treat a
    ''' zero-length result as success.
    ''' </summary>
    Private Function VerifyWHMOld() As System.Text.StringBuilder
        ' intLast holds the zero-based index of the last used row, from 0 for row 10 to 9 for row
        ' 19. It stays -1 when no row's limit reaches dblamtedit, and that value also switches off
        ' every ordering check further down.
        Dim ErrMsg As New System.Text.StringBuilder, strErr As String = "", intLast As Integer = -1

        ' An empty table is not an error here, so the empty builder is returned before any control
        ' is read or changed.
        If (IsWHMOldEmpty()) Then
            Return ErrMsg
        End If

        'Find final table entry
        If 0 & qmb20WSNotOver19.Text >= dblamtedit Then : intLast = 9
        ElseIf 0 & qmb20WSNotOver18.Text >= dblamtedit Then : intLast = 8
        ElseIf 0 & qmb20WSNotOver17.Text >= dblamtedit Then : intLast = 7
        ElseIf 0 & qmb20WSNotOver16.Text >= dblamtedit Then : intLast = 6
        ElseIf 0 & qmb20WSNotOver15.Text >= dblamtedit Then : intLast = 5
        ElseIf 0 & qmb20WSNotOver14.Text >= dblamtedit Then : intLast = 4
        ElseIf 0 & qmb20WSNotOver13.Text >= dblamtedit Then : intLast = 3
        ElseIf 0 & qmb20WSNotOver12.Text >= dblamtedit Then : intLast = 2
        ElseIf 0 & qmb20WSNotOver11.Text >= dblamtedit Then : intLast = 1
        ElseIf 0 & qmb20WSNotOver10.Text >= dblamtedit Then : intLast = 0
        End If

        ' The If chain above scans from row 19 upward and stops at the first limit that is at
        ' least dblamtedit, so the lowest such row on the form decides intLast. Each field is read
        ' as "0" & Text, so a blank field compares as 0. For example, with rows 10 to 13 filled,
        ' row 13 at or above dblamtedit, and rows 14 to 19 blank, the blanks read as 0. If
        ' dblamtedit is positive, the scan settles on row 13 and intLast = 3.
        If intLast = -1 Then 'indicates that final entry is not greater than 999,999
            ' Only the wording differs by server data type. The "QDBI" text allows a final limit
            ' above 999,999, while the other text asks for exactly that value. Both are appended
            ' the same way.
            If (_MySocketProxy.ServerDataType = "QDBI") Then
                ErrMsg.AppendLine("The final table entry value must be greater than or equal to: 999,999!")
            Else
                ErrMsg.AppendLine("The final table entry value must be: 999,999!")
            End If
        Else 'clean up any leftover values on the form
            ' Each case zeroes the limit, tax base and percentage of every row after intLast, so
            ' stale values typed beyond the final entry are not kept. intLast = 9 has no case
            ' because row 19 is already the last row.
            Select Case intLast
                ' Row 10 is the only row in use, so rows 11 to 19 are cleared.
                Case 0
                    qmb20WSNotOver11.ClipText = "0"
                    qmb20WSNotOver12.ClipText = "0"
                    qmb20WSNotOver13.ClipText = "0"
                    qmb20WSNotOver14.ClipText = "0"
                    qmb20WSNotOver15.ClipText = "0"
                    qmb20WSNotOver16.ClipText = "0"
                    qmb20WSNotOver17.ClipText = "0"
                    qmb20WSNotOver18.ClipText = "0"
                    qmb20WSNotOver19.ClipText = "0"
                    qmb20WSTaxBase12.ClipText = "0"
                    qmb20WSTaxBase13.ClipText = "0"
                    qmb20WSTaxBase14.ClipText = "0"
                    qmb20WSTaxBase15.ClipText = "0"
                    qmb20WSTaxBase16.ClipText = "0"
                    qmb20WSTaxBase17.ClipText = "0"
                    qmb20WSTaxBase18.ClipText = "0"
                    qmb20WSTaxBase19.ClipText = "0"
                    qmb20WSTaxPct11.ClipText = "0"
                    qmb20WSTaxPct12.ClipText = "0"
                    qmb20WSTaxPct13.ClipText = "0"
                    qmb20WSTaxPct14.ClipText = "0"
                    qmb20WSTaxPct15.ClipText = "0"
                    qmb20WSTaxPct16.ClipText = "0"
                    qmb20WSTaxPct17.ClipText = "0"
                    qmb20WSTaxPct18.ClipText = "0"
                    qmb20WSTaxPct19.ClipText = "0"
                ' Case 1 keeps rows 10 and 11 and clears rows 12 to 19. Each later case moves that
                ' boundary down one row.
                Case 1
                    qmb20WSNotOver12.ClipText = "0"
                    qmb20WSNotOver13.ClipText = "0"
                    qmb20WSNotOver14.ClipText = "0"
                    qmb20WSNotOver15.ClipText = "0"
                    qmb20WSNotOver16.ClipText = "0"
                    qmb20WSNotOver17.ClipText = "0"
                    qmb20WSNotOver18.ClipText = "0"
                    qmb20WSNotOver19.ClipText = "0"
                    qmb20WSTaxBase12.ClipText = "0"
                    qmb20WSTaxBase13.ClipText = "0"
                    qmb20WSTaxBase14.ClipText = "0"
                    qmb20WSTaxBase15.ClipText = "0"
                    qmb20WSTaxBase16.ClipText = "0"
                    qmb20WSTaxBase17.ClipText = "0"
                    qmb20WSTaxBase18.ClipText = "0"
                    qmb20WSTaxBase19.ClipText = "0"
                    qmb20WSTaxPct12.ClipText = "0"
                    qmb20WSTaxPct13.ClipText = "0"
                    qmb20WSTaxPct14.ClipText = "0"
                    qmb20WSTaxPct15.ClipText = "0"
                    qmb20WSTaxPct16.ClipText = "0"
                    qmb20WSTaxPct17.ClipText = "0"
                    qmb20WSTaxPct18.ClipText = "0"
                    qmb20WSTaxPct19.ClipText = "0"
                Case 2
                    qmb20WSNotOver13.ClipText = "0"
                    qmb20WSNotOver14.ClipText = "0"
                    qmb20WSNotOver15.ClipText = "0"
                    qmb20WSNotOver16.ClipText = "0"
                    qmb20WSNotOver17.ClipText = "0"
                    qmb20WSNotOver18.ClipText = "0"
                    qmb20WSNotOver19.ClipText = "0"
                    qmb20WSTaxBase13.ClipText = "0"
                    qmb20WSTaxBase14.ClipText = "0"
                    qmb20WSTaxBase15.ClipText = "0"
                    qmb20WSTaxBase16.ClipText = "0"
                    qmb20WSTaxBase17.ClipText = "0"
                    qmb20WSTaxBase18.ClipText = "0"
                    qmb20WSTaxBase19.ClipText = "0"
                    qmb20WSTaxPct13.ClipText = "0"
                    qmb20WSTaxPct14.ClipText = "0"
                    qmb20WSTaxPct15.ClipText = "0"
                    qmb20WSTaxPct16.ClipText = "0"
                    qmb20WSTaxPct17.ClipText = "0"
                    qmb20WSTaxPct18.ClipText = "0"
                    qmb20WSTaxPct19.ClipText = "0"
                Case 3
                    qmb20WSNotOver14.ClipText = "0"
                    qmb20WSNotOver15.ClipText = "0"
                    qmb20WSNotOver16.ClipText = "0"
                    qmb20WSNotOver17.ClipText = "0"
                    qmb20WSNotOver18.ClipText = "0"
                    qmb20WSNotOver19.ClipText = "0"
                    qmb20WSTaxBase14.ClipText = "0"
                    qmb20WSTaxBase15.ClipText = "0"
                    qmb20WSTaxBase16.ClipText = "0"
                    qmb20WSTaxBase17.ClipText = "0"
                    qmb20WSTaxBase18.ClipText = "0"
                    qmb20WSTaxBase19.ClipText = "0"
                    qmb20WSTaxPct14.ClipText = "0"
                    qmb20WSTaxPct15.ClipText = "0"
                    qmb20WSTaxPct16.ClipText = "0"
                    qmb20WSTaxPct17.ClipText = "0"
                    qmb20WSTaxPct18.ClipText = "0"
                    qmb20WSTaxPct19.ClipText = "0"
                Case 4
                    qmb20WSNotOver15.ClipText = "0"
                    qmb20WSNotOver16.ClipText = "0"
                    qmb20WSNotOver17.ClipText = "0"
                    qmb20WSNotOver18.ClipText = "0"
                    qmb20WSNotOver19.ClipText = "0"
                    qmb20WSTaxBase15.ClipText = "0"
                    qmb20WSTaxBase16.ClipText = "0"
                    qmb20WSTaxBase17.ClipText = "0"
                    qmb20WSTaxBase18.ClipText = "0"
                    qmb20WSTaxBase19.ClipText = "0"
                    qmb20WSTaxPct15.ClipText = "0"
                    qmb20WSTaxPct16.ClipText = "0"
                    qmb20WSTaxPct17.ClipText = "0"
                    qmb20WSTaxPct18.ClipText = "0"
                    qmb20WSTaxPct19.ClipText = "0"
                Case 5
                    qmb20WSNotOver16.ClipText = "0"
                    qmb20WSNotOver17.ClipText = "0"
                    qmb20WSNotOver18.ClipText = "0"
                    qmb20WSNotOver19.ClipText = "0"
                    qmb20WSTaxBase16.ClipText = "0"
                    qmb20WSTaxBase17.ClipText = "0"
                    qmb20WSTaxBase18.ClipText = "0"
                    qmb20WSTaxBase19.ClipText = "0"
                    qmb20WSTaxPct16.ClipText = "0"
                    qmb20WSTaxPct17.ClipText = "0"
                    qmb20WSTaxPct18.ClipText = "0"
                    qmb20WSTaxPct19.ClipText = "0"
                Case 6
                    qmb20WSNotOver17.ClipText = "0"
                    qmb20WSNotOver18.ClipText = "0"
                    qmb20WSNotOver19.ClipText = "0"
                    qmb20WSTaxBase17.ClipText = "0"
                    qmb20WSTaxBase18.ClipText = "0"
                    qmb20WSTaxBase19.ClipText = "0"
                    qmb20WSTaxPct17.ClipText = "0"
                    qmb20WSTaxPct18.ClipText = "0"
                    qmb20WSTaxPct19.ClipText = "0"
                Case 7
                    qmb20WSNotOver18.ClipText = "0"
                    qmb20WSNotOver19.ClipText = "0"
                    qmb20WSTaxBase18.ClipText = "0"
                    qmb20WSTaxBase19.ClipText = "0"
                    qmb20WSTaxPct18.ClipText = "0"
                    qmb20WSTaxPct19.ClipText = "0"
                ' Only row 19 lies past the final entry here, so only its three fields are reset.
                Case 8
                    qmb20WSNotOver19.ClipText = "0"
                    qmb20WSTaxBase19.ClipText = "0"
                    qmb20WSTaxPct19.ClipText = "0"
            End Select
            ' Each used row's lower bound is set from the limit of the row above it, so the
            ' brackets join with no gap. With intLast = 3, Over11, Over12 and Over13 receive
            ' NotOver10, NotOver11 and NotOver12, and Over14 to Over19 are left as they were. Row
            ' 10 has no row above and is never assigned here.
            If intLast > 0 Then
                qmb20WSOver11.ClipText = qmb20WSNotOver10.Text
            End If
            If intLast > 1 Then
                qmb20WSOver12.ClipText = qmb20WSNotOver11.Text
            End If
            If intLast > 2 Then
                qmb20WSOver13.ClipText = qmb20WSNotOver12.Text
            End If
            If intLast > 3 Then
                qmb20WSOver14.ClipText = qmb20WSNotOver13.Text
            End If
            If intLast > 4 Then
                qmb20WSOver15.ClipText = qmb20WSNotOver14.Text
            End If
            If intLast > 5 Then
                qmb20WSOver16.ClipText = qmb20WSNotOver15.Text
            End If
            If intLast > 6 Then
                qmb20WSOver17.ClipText = qmb20WSNotOver16.Text
            End If
            If intLast > 7 Then
                qmb20WSOver18.ClipText = qmb20WSNotOver17.Text
            End If
            If intLast > 8 Then
                qmb20WSOver19.ClipText = qmb20WSNotOver18.Text
            End If
            ' The labels are refreshed for all nine rows, whatever intLast is. Each label takes
            ' its value from the masked box after the assignments above, so a row past the final
            ' entry shows whatever its Over box already held.
            ql20WSOver11.Text = qmb20WSOver11.Text
            ql20WSOver12.Text = qmb20WSOver12.Text
            ql20WSOver13.Text = qmb20WSOver13.Text
            ql20WSOver14.Text = qmb20WSOver14.Text
            ql20WSOver15.Text = qmb20WSOver15.Text
            ql20WSOver16.Text = qmb20WSOver16.Text
            ql20WSOver17.Text = qmb20WSOver17.Text
            ql20WSOver18.Text = qmb20WSOver18.Text
            ql20WSOver19.Text = qmb20WSOver19.Text
        End If

        ' The ElseIf chain stops at the first pair that does not strictly increase, so at most one
        ' copy of this message is added, however many rows are out of order. Each branch is
        ' guarded by intLast, so rows after the final entry, which were just zeroed, are never
        ' compared.
        strErr = "'But Not Over-' must INCREASE in value as you move down the table!"
        ' Prefixing "0" lets CDbl turn a blank field into 0 instead of failing. Equal neighbours
        ' fail as well as falling ones. For example, a limit of 5000 followed by 5000 adds the
        ' message.
        If intLast > 0 AndAlso (CDbl(0 & qmb20WSNotOver11.Text) <= CDbl(0 & qmb20WSNotOver10.Text)) Then
            ErrMsg.AppendLine(strErr)
        ElseIf intLast > 1 AndAlso (CDbl(0 & qmb20WSNotOver12.Text) <= CDbl(0 & qmb20WSNotOver11.Text)) Then
            ErrMsg.AppendLine(strErr)
        ElseIf intLast > 2 AndAlso (CDbl(0 & qmb20WSNotOver13.Text) <= CDbl(0 & qmb20WSNotOver12.Text)) Then
            ErrMsg.AppendLine(strErr)
        ElseIf intLast > 3 AndAlso (CDbl(0 & qmb20WSNotOver14.Text) <= CDbl(0 & qmb20WSNotOver13.Text)) Then
            ErrMsg.AppendLine(strErr)
        ElseIf intLast > 4 AndAlso (CDbl(0 & qmb20WSNotOver15.Text) <= CDbl(0 & qmb20WSNotOver14.Text)) Then
            ErrMsg.AppendLine(strErr)
        ElseIf intLast > 5 AndAlso (CDbl(0 & qmb20WSNotOver16.Text) <= CDbl(0 & qmb20WSNotOver15.Text)) Then
            ErrMsg.AppendLine(strErr)
        ElseIf intLast > 6 AndAlso (CDbl(0 & qmb20WSNotOver17.Text) <= CDbl(0 & qmb20WSNotOver16.Text)) Then
            ErrMsg.AppendLine(strErr)
        ElseIf intLast > 7 AndAlso (CDbl(0 & qmb20WSNotOver18.Text) <= CDbl(0 & qmb20WSNotOver17.Text)) Then
            ErrMsg.AppendLine(strErr)
        ElseIf intLast > 8 AndAlso (CDbl(0 & qmb20WSNotOver19.Text) <= CDbl(0 & qmb20WSNotOver18.Text)) Then
            ErrMsg.AppendLine(strErr)
        End If

        ' Tax bases are checked the same way, at most once, and only for rows up to intLast. Row
        ' 11's tax base is never compared; the chain starts at row 12.
        strErr = "Tax amounts must INCREASE in value as you move down the table!"
        ' Row 12's tax base is checked against zero, not against row 11, so the second used row
        ' must carry a positive amount. If intLast is 0 or 1, this whole chain is skipped.
        If intLast > 1 AndAlso (CDbl(0 & qmb20WSTaxBase12.Text) <= 0) Then
            ErrMsg.AppendLine(strErr)
        ElseIf intLast > 2 AndAlso (CDbl(0 & qmb20WSTaxBase13.Text) <= CDbl(0 & qmb20WSTaxBase12.Text)) Then
            ErrMsg.AppendLine(strErr)
        ElseIf intLast > 3 AndAlso (CDbl(0 & qmb20WSTaxBase14.Text) <= CDbl(0 & qmb20WSTaxBase13.Text)) Then
            ErrMsg.AppendLine(strErr)
        ElseIf intLast > 4 AndAlso (CDbl(0 & qmb20WSTaxBase15.Text) <= CDbl(0 & qmb20WSTaxBase14.Text)) Then
            ErrMsg.AppendLine(strErr)
        ElseIf intLast > 5 AndAlso (CDbl(0 & qmb20WSTaxBase16.Text) <= CDbl(0 & qmb20WSTaxBase15.Text)) Then
            ErrMsg.AppendLine(strErr)
        ElseIf intLast > 6 AndAlso (CDbl(0 & qmb20WSTaxBase17.Text) <= CDbl(0 & qmb20WSTaxBase16.Text)) Then
            ErrMsg.AppendLine(strErr)
        ElseIf intLast > 7 AndAlso (CDbl(0 & qmb20WSTaxBase18.Text) <= CDbl(0 & qmb20WSTaxBase17.Text)) Then
            ErrMsg.AppendLine(strErr)
        ElseIf intLast > 8 AndAlso (CDbl(0 & qmb20WSTaxBase19.Text) <= CDbl(0 & qmb20WSTaxBase18.Text)) Then
            ErrMsg.AppendLine(strErr)
        End If

        ' The builder is returned whether or not messages were added, and the control changes made
        ' above stay in place even when validation fails.
        Return ErrMsg
    End Function

#End Region

End Class
