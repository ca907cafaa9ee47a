' Validates a tiered table of ten rows (indexes 0 to 9) on the form, and rewrites parts of that
' table in place before returning any error text. VerifyWHSNew first finds the last row whose 'But
' Not Over' value reaches dblamtedit. It zeroes every row after that one, links each row's 'Over'
' field to the previous row's 'But Not Over' value, and copies those fields into labels. It then
' checks that the 'But Not Over' limits and the tax base amounts rise strictly from row to row.
' The returned StringBuilder holds at most one line per rule and is empty when the table passes or
' is blank.
Imports TELTANORSystem.SharedSub
Imports QSSNETShared.SharedSub
Imports QSSNETHRDatabase.SharedSub
Imports VelriLia.Shared
Partial Public Class frmTT01MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    'Share Class Level Variables

#Region "Complicated Verifys"
    ''' <summary>
    ''' Builds the error text for the table rather than raising errors, so the caller decides what
    ''' to do with a non-empty result. The method also changes the form's fields while validating,
    ''' so calling it is not free of side effects.
    ''' </summary>
    Private Function VerifyWHSNew() As System.Text.StringBuilder

        Dim sbErrors As New System.Text.StringBuilder
        Dim sMessage As String = ""

        ' A blank table returns the empty builder at once, so no row is cleared, linked or checked
        ' in that case.
        If IsWHSNewEmpty() Then
            Return sbErrors
        End If

        'get level
        Dim iLvl As Integer = -1
        ' The search runs from row 9 down to row 0, and the first match wins, so iLvl becomes the
        ' highest row index whose value reaches dblamtedit. The "0" prefix turns a blank field
        ' into "0" instead of an empty string before the string is compared with the number. For
        ' example, if rows 8 and 9 fall short but row 7 reaches it, iLvl is 7.
        If "0" & Me.qmb20WCNotOver9.Text >= dblamtedit Then
            iLvl = 9
        ElseIf "0" & Me.qmb20WCNotOver8.Text >= dblamtedit Then
            iLvl = 8
        ElseIf "0" & Me.qmb20WCNotOver7.Text >= dblamtedit Then
            iLvl = 7
        ElseIf "0" & Me.qmb20WCNotOver6.Text >= dblamtedit Then
            iLvl = 6
        ElseIf "0" & Me.qmb20WCNotOver5.Text >= dblamtedit Then
            iLvl = 5
        ElseIf "0" & Me.qmb20WCNotOver4.Text >= dblamtedit Then
            iLvl = 4
        ElseIf "0" & Me.qmb20WCNotOver3.Text >= dblamtedit Then
            iLvl = 3
        ElseIf "0" & Me.qmb20WCNotOver2.Text >= dblamtedit Then
            iLvl = 2
        ElseIf "0" & Me.qmb20WCNotOver1.Text >= dblamtedit Then
            iLvl = 1
        ElseIf "0" & Me.qmb20WCNotOver0.Text >= dblamtedit Then
            iLvl = 0
        End If
        ' iLvl stays -1 when no row reaches dblamtedit. In that case only the final-entry message
        ' is added: nothing is cleared or linked, and both increase checks below are skipped
        ' because each needs iLvl of at least 1.
        If iLvl = -1 Then
            ' The wording depends on the server data type. "QDBI" servers accept any final value
            ' at or above the limit, while other types are told it must equal the limit.
            If EntryPoint._MySocketProxy.ServerDataType = "QDBI" Then
                sbErrors.AppendLine("The final table entry value must be greater than or equal to: 999,999!")
            Else
                sbErrors.AppendLine("The final table entry value must be: 999,999!")
            End If
        Else
            'need to clear items above level
            Select Case iLvl
                ' Each case zeroes the NotOver, TaxBase and TaxPct fields of every row after iLvl.
                ' For example, iLvl 2 clears rows 3 to 9. There is no case for 9, so a full table
                ' is left as is. In every case the TaxBase clearing starts at row 2, so TaxBase1
                ' is never zeroed here, though TaxPct1 is cleared when iLvl is 0.
                Case 0
                    Me.qmb20WCNotOver1.ClipText = "0"
                    Me.qmb20WCNotOver2.ClipText = "0"
                    Me.qmb20WCNotOver3.ClipText = "0"
                    Me.qmb20WCNotOver4.ClipText = "0"
                    Me.qmb20WCNotOver5.ClipText = "0"
                    Me.qmb20WCNotOver6.ClipText = "0"
                    Me.qmb20WCNotOver7.ClipText = "0"
                    Me.qmb20WCNotOver8.ClipText = "0"
                    Me.qmb20WCNotOver9.ClipText = "0"
                    Me.qmb20WCTaxBase2.ClipText = "0"
                    Me.qmb20WCTaxBase3.ClipText = "0"
                    Me.qmb20WCTaxBase4.ClipText = "0"
                    Me.qmb20WCTaxBase5.ClipText = "0"
                    Me.qmb20WCTaxBase6.ClipText = "0"
                    Me.qmb20WCTaxBase7.ClipText = "0"
                    Me.qmb20WCTaxBase8.ClipText = "0"
                    Me.qmb20WCTaxBase9.ClipText = "0"
                    Me.qmb20WCTaxPct1.ClipText = "0"
                    Me.qmb20WCTaxPct2.ClipText = "0"
                    Me.qmb20WCTaxPct3.ClipText = "0"
                    Me.qmb20WCTaxPct4.ClipText = "0"
                    Me.qmb20WCTaxPct5.ClipText = "0"
                    Me.qmb20WCTaxPct6.ClipText = "0"
                    Me.qmb20WCTaxPct7.ClipText = "0"
                    Me.qmb20WCTaxPct8.ClipText = "0"
                    Me.qmb20WCTaxPct9.ClipText = "0"
                Case 1
                    Me.qmb20WCNotOver2.ClipText = "0"
                    Me.qmb20WCNotOver3.ClipText = "0"
                    Me.qmb20WCNotOver4.ClipText = "0"
                    Me.qmb20WCNotOver5.ClipText = "0"
                    Me.qmb20WCNotOver6.ClipText = "0"
                    Me.qmb20WCNotOver7.ClipText = "0"
                    Me.qmb20WCNotOver8.ClipText = "0"
                    Me.qmb20WCNotOver9.ClipText = "0"
                    Me.qmb20WCTaxBase2.ClipText = "0"
                    Me.qmb20WCTaxBase3.ClipText = "0"
                    Me.qmb20WCTaxBase4.ClipText = "0"
                    Me.qmb20WCTaxBase5.ClipText = "0"
                    Me.qmb20WCTaxBase6.ClipText = "0"
                    Me.qmb20WCTaxBase7.ClipText = "0"
                    Me.qmb20WCTaxBase8.ClipText = "0"
                    Me.qmb20WCTaxBase9.ClipText = "0"
                    Me.qmb20WCTaxPct2.ClipText = "0"
                    Me.qmb20WCTaxPct3.ClipText = "0"
                    Me.qmb20WCTaxPct4.ClipText = "0"
                    Me.qmb20WCTaxPct5.ClipText = "0"
                    Me.qmb20WCTaxPct6.ClipText = "0"
                    Me.qmb20WCTaxPct7.ClipText = "0"
                    Me.qmb20WCTaxPct8.ClipText = "0"
                    Me.qmb20WCTaxPct9.ClipText = "0"
                Case 2
                    Me.qmb20WCNotOver3.ClipText = "0"
                    Me.qmb20WCNotOver4.ClipText = "0"
                    Me.qmb20WCNotOver5.ClipText = "0"
                    Me.qmb20WCNotOver6.ClipText = "0"
                    Me.qmb20WCNotOver7.ClipText = "0"
                    Me.qmb20WCNotOver8.ClipText = "0"
                    Me.qmb20WCNotOver9.ClipText = "0"
                    Me.qmb20WCTaxBase3.ClipText = "0"
                    Me.qmb20WCTaxBase4.ClipText = "0"
                    Me.qmb20WCTaxBase5.ClipText = "0"
                    Me.qmb20WCTaxBase6.ClipText = "0"
                    Me.qmb20WCTaxBase7.ClipText = "0"
                    Me.qmb20WCTaxBase8.ClipText = "0"
                    Me.qmb20WCTaxBase9.ClipText = "0"
                    Me.qmb20WCTaxPct3.ClipText = "0"
                    Me.qmb20WCTaxPct4.ClipText = "0"
                    Me.qmb20WCTaxPct5.ClipText = "0"
                    Me.qmb20WCTaxPct6.ClipText = "0"
                    Me.qmb20WCTaxPct7.ClipText = "0"
                    Me.qmb20WCTaxPct8.ClipText = "0"
                    Me.qmb20WCTaxPct9.ClipText = "0"
                Case 3
                    Me.qmb20WCNotOver4.ClipText = "0"
                    Me.qmb20WCNotOver5.ClipText = "0"
                    Me.qmb20WCNotOver6.ClipText = "0"
                    Me.qmb20WCNotOver7.ClipText = "0"
                    Me.qmb20WCNotOver8.ClipText = "0"
                    Me.qmb20WCNotOver9.ClipText = "0"
                    Me.qmb20WCTaxBase4.ClipText = "0"
                    Me.qmb20WCTaxBase5.ClipText = "0"
                    Me.qmb20WCTaxBase6.ClipText = "0"
                    Me.qmb20WCTaxBase7.ClipText = "0"
                    Me.qmb20WCTaxBase8.ClipText = "0"
                    Me.qmb20WCTaxBase9.ClipText = "0"
                    Me.qmb20WCTaxPct4.ClipText = "0"
                    Me.qmb20WCTaxPct5.ClipText = "0"
                    Me.qmb20WCTaxPct6.ClipText = "0"
                    Me.qmb20WCTaxPct7.ClipText = "0"
                    Me.qmb20WCTaxPct8.ClipText = "0"
                    Me.qmb20WCTaxPct9.ClipText = "0"
                Case 4
                    Me.qmb20WCNotOver5.ClipText = "0"
                    Me.qmb20WCNotOver6.ClipText = "0"
                    Me.qmb20WCNotOver7.ClipText = "0"
                    Me.qmb20WCNotOver8.ClipText = "0"
                    Me.qmb20WCNotOver9.ClipText = "0"
                    Me.qmb20WCTaxBase5.ClipText = "0"
                    Me.qmb20WCTaxBase6.ClipText = "0"
                    Me.qmb20WCTaxBase7.ClipText = "0"
                    Me.qmb20WCTaxBase8.ClipText = "0"
                    Me.qmb20WCTaxBase9.ClipText = "0"
                    Me.qmb20WCTaxPct5.ClipText = "0"
                    Me.qmb20WCTaxPct6.ClipText = "0"
                    Me.qmb20WCTaxPct7.ClipText = "0"
                    Me.qmb20WCTaxPct8.ClipText = "0"
                    Me.qmb20WCTaxPct9.ClipText = "0"
                Case 5
                    Me.qmb20WCNotOver6.ClipText = "0"
                    Me.qmb20WCNotOver7.ClipText = "0"
                    Me.qmb20WCNotOver8.ClipText = "0"
                    Me.qmb20WCNotOver9.ClipText = "0"
                    Me.qmb20WCTaxBase6.ClipText = "0"
                    Me.qmb20WCTaxBase7.ClipText = "0"
                    Me.qmb20WCTaxBase8.ClipText = "0"
                    Me.qmb20WCTaxBase9.ClipText = "0"
                    Me.qmb20WCTaxPct6.ClipText = "0"
                    Me.qmb20WCTaxPct7.ClipText = "0"
                    Me.qmb20WCTaxPct8.ClipText = "0"
                    Me.qmb20WCTaxPct9.ClipText = "0"
                Case 6
                    Me.qmb20WCNotOver7.ClipText = "0"
                    Me.qmb20WCNotOver8.ClipText = "0"
                    Me.qmb20WCNotOver9.ClipText = "0"
                    Me.qmb20WCTaxBase7.ClipText = "0"
                    Me.qmb20WCTaxBase8.ClipText = "0"
                    Me.qmb20WCTaxBase9.ClipText = "0"
                    Me.qmb20WCTaxPct7.ClipText = "0"
                    Me.qmb20WCTaxPct8.ClipText = "0"
                    Me.qmb20WCTaxPct9.ClipText = "0"
                Case 7
                    Me.qmb20WCNotOver8.ClipText = "0"
                    Me.qmb20WCNotOver9.ClipText = "0"
                    Me.qmb20WCTaxBase8.ClipText = "0"
                    Me.qmb20WCTaxBase9.ClipText = "0"
                    Me.qmb20WCTaxPct8.ClipText = "0"
                    Me.qmb20WCTaxPct9.ClipText = "0"
                Case 8
                    Me.qmb20WCNotOver9.ClipText = "0"
                    Me.qmb20WCTaxBase9.ClipText = "0"
                    Me.qmb20WCTaxPct9.ClipText = "0"
            End Select

            'now move the values from one level to the next for the "move" to fields
            If iLvl > 0 Then
                ' For each row n from 1 up to iLvl, 'Over' takes the previous row's 'But Not Over'
                ' text, so each band starts where the one before it ended. For example, iLvl 3
                ' sets Over1, Over2 and Over3 from NotOver0, NotOver1 and NotOver2. Over fields
                ' after iLvl are not written, so they keep their earlier contents.
                Me.qmb20WCOver1.ClipText = Me.qmb20WCNotOver0.Text
            End If
            If iLvl > 1 Then
                Me.qmb20WCOver2.ClipText = Me.qmb20WCNotOver1.Text
            End If
            If iLvl > 2 Then
                Me.qmb20WCOver3.ClipText = Me.qmb20WCNotOver2.Text
            End If
            If iLvl > 3 Then
                Me.qmb20WCOver4.ClipText = Me.qmb20WCNotOver3.Text
            End If
            If iLvl > 4 Then
                Me.qmb20WCOver5.ClipText = Me.qmb20WCNotOver4.Text
            End If
            If iLvl > 5 Then
                Me.qmb20WCOver6.ClipText = Me.qmb20WCNotOver5.Text
            End If
            If iLvl > 6 Then
                Me.qmb20WCOver7.ClipText = Me.qmb20WCNotOver6.Text
            End If
            If iLvl > 7 Then
                Me.qmb20WCOver8.ClipText = Me.qmb20WCNotOver7.Text
            End If
            If iLvl > 8 Then
                Me.qmb20WCOver9.ClipText = Me.qmb20WCNotOver8.Text
            End If

            ' All nine labels are refreshed from their Over boxes, including rows after iLvl whose
            ' boxes were not rewritten above.
            Me.ql20WCOver1.Text = Me.qmb20WCOver1.Text
            Me.ql20WCOver2.Text = Me.qmb20WCOver2.Text
            Me.ql20WCOver3.Text = Me.qmb20WCOver3.Text
            Me.ql20WCOver4.Text = Me.qmb20WCOver4.Text
            Me.ql20WCOver5.Text = Me.qmb20WCOver5.Text
            Me.ql20WCOver6.Text = Me.qmb20WCOver6.Text
            Me.ql20WCOver7.Text = Me.qmb20WCOver7.Text
            Me.ql20WCOver8.Text = Me.qmb20WCOver8.Text
            Me.ql20WCOver9.Text = Me.qmb20WCOver9.Text
        End If

        ' These checks run after the clearing, so zeroed rows past iLvl are never compared. The
        ' ElseIf chain stops at the first out-of-order pair, so the message is added at most once.
        sMessage = "'But Not Over-' must INCREASE in value as you move down the table!"
        ' The comparison uses <=, so equal neighbours also fail. For example, NotOver0 = 100 and
        ' NotOver1 = 100 with iLvl of at least 1 adds the message. The "0" prefix lets CDbl read a
        ' blank field as zero.
        If iLvl > 0 AndAlso CDbl("0" & Me.qmb20WCNotOver1.Text) <= CDbl("0" & Me.qmb20WCNotOver0.Text) Then
            sbErrors.AppendLine(sMessage)
        ElseIf iLvl > 1 AndAlso CDbl("0" & Me.qmb20WCNotOver2.Text) <= CDbl("0" & Me.qmb20WCNotOver1.Text) Then
            sbErrors.AppendLine(sMessage)
        ElseIf iLvl > 2 AndAlso CDbl("0" & Me.qmb20WCNotOver3.Text) <= CDbl("0" & Me.qmb20WCNotOver2.Text) Then
            sbErrors.AppendLine(sMessage)
        ElseIf iLvl > 3 AndAlso CDbl("0" & Me.qmb20WCNotOver4.Text) <= CDbl("0" & Me.qmb20WCNotOver3.Text) Then
            sbErrors.AppendLine(sMessage)
        ElseIf iLvl > 4 AndAlso CDbl("0" & Me.qmb20WCNotOver5.Text) <= CDbl("0" & Me.qmb20WCNotOver4.Text) Then
            sbErrors.AppendLine(sMessage)
        ElseIf iLvl > 5 AndAlso CDbl("0" & Me.qmb20WCNotOver6.Text) <= CDbl("0" & Me.qmb20WCNotOver5.Text) Then
            sbErrors.AppendLine(sMessage)
        ElseIf iLvl > 6 AndAlso CDbl("0" & Me.qmb20WCNotOver7.Text) <= CDbl("0" & Me.qmb20WCNotOver6.Text) Then
            sbErrors.AppendLine(sMessage)
        ElseIf iLvl > 7 AndAlso CDbl("0" & Me.qmb20WCNotOver8.Text) <= CDbl("0" & Me.qmb20WCNotOver7.Text) Then
            sbErrors.AppendLine(sMessage)
        ElseIf iLvl > 8 AndAlso CDbl("0" & Me.qmb20WCNotOver9.Text) <= CDbl("0" & Me.qmb20WCNotOver8.Text) Then
            sbErrors.AppendLine(sMessage)
        End If

        ' Tax bases are checked from row 2 only: row 2 must be positive, and each row from 3 up to
        ' iLvl must exceed the row before it. TaxBase0 and TaxBase1 are not compared.
        sMessage = "Tax amounts must INCREASE in value as you move down the table!"
        ' The prefixed text is compared with the number 0, so a blank or zero TaxBase2 fails
        ' whenever iLvl is above 1.
        If iLvl > 1 AndAlso "0" & Me.qmb20WCTaxBase2.Text <= 0 Then
            sbErrors.AppendLine(sMessage)
        ElseIf iLvl > 2 AndAlso CDbl("0" & Me.qmb20WCTaxBase3.Text) <= CDbl("0" & Me.qmb20WCTaxBase2.Text) Then
            sbErrors.AppendLine(sMessage)
        ElseIf iLvl > 3 AndAlso CDbl("0" & Me.qmb20WCTaxBase4.Text) <= CDbl("0" & Me.qmb20WCTaxBase3.Text) Then
            sbErrors.AppendLine(sMessage)
        ElseIf iLvl > 4 AndAlso CDbl("0" & Me.qmb20WCTaxBase5.Text) <= CDbl("0" & Me.qmb20WCTaxBase4.Text) Then
            sbErrors.AppendLine(sMessage)
        ElseIf iLvl > 5 AndAlso CDbl("0" & Me.qmb20WCTaxBase6.Text) <= CDbl("0" & Me.qmb20WCTaxBase5.Text) Then
            sbErrors.AppendLine(sMessage)
        ElseIf iLvl > 6 AndAlso CDbl("0" & Me.qmb20WCTaxBase7.Text) <= CDbl("0" & Me.qmb20WCTaxBase6.Text) Then
            sbErrors.AppendLine(sMessage)
        ElseIf iLvl > 7 AndAlso CDbl("0" & Me.qmb20WCTaxBase8.Text) <= CDbl("0" & Me.qmb20WCTaxBase7.Text) Then
            sbErrors.AppendLine(sMessage)
        ElseIf iLvl > 8 AndAlso CDbl("0" & Me.qmb20WCTaxBase9.Text) <= CDbl("0" & Me.qmb20WCTaxBase8.Text) Then
            sbErrors.AppendLine(sMessage)
        End If
        ' The clearing and linking above have already been applied to the form even when errors
        ' are returned.
        Return sbErrors
    End Function
#End Region
End Class
