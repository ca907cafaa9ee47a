' Checks the third page of a tax-table form: a table of up to ten rows, suffixed 10 through 19,
' each with a "not over" limit, a tax base and a percentage. Problems are returned as lines in a
' StringBuilder. It first finds the row whose "not over" value equals OVER_NOTOVER_MAX and treats
' it as the table's final row. It then rewrites the form, zeroing rows after that row and filling
' each row's "over" box and label from the previous row's limit. Neighbouring rows up to the final
' row are compared only after this rewrite, and an empty builder means every check passed.
Imports System.Text
Imports QSSNETBase
Imports QSSNETControls
Imports QSSNETShared
Imports TELTANORNetDatabases
Imports TELTANORSystem.Shared

Partial Public Class frmTT06MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Utility Functions and Requirements"

    ''' <summary>
    ''' Returns at most three lines. Either it returns only the missing-final-row message, or it
    ''' returns up to one "not over" ordering message plus up to one tax base ordering message. When
    ''' IsPage3Empty is true it returns an empty builder at once and changes no field.
    ''' </summary>
    Private Function VerifyPage3() As StringBuilder
        'PURPOSE: Page 3 data verification
        '/* BEGINNING OF VerifyPage3() */

        Dim rtnValue As New StringBuilder
        ' Holds the message shared by every branch of the ordering check in progress; it is
        ' reassigned before the tax base checks.
        Dim totmessage As String = ""
        ' Index of the final row: 0 for suffix 10 through 9 for suffix 19, or -1 when no row holds
        ' OVER_NOTOVER_MAX.
        Dim LastTaxTable As Integer

        '
        ' If they told us they aren't using it...
        '
        If IsPage3Empty() Then Return rtnValue

        '
        ' Last value determines the most important entry in the table.
        ' Find it before we get into verifiying 'in between' logic because we will set the other
        ' fields before we actually get to them.
        '
        LastTaxTable = (-1)
        ' Rows are tested from 19 down to 10, and each match overwrites the one before, so the
        ' lowest-numbered row holding OVER_NOTOVER_MAX wins. For example, if rows 13 and 16 both
        ' hold it, LastTaxTable ends as 3 and row 16 is later cleared. Prefixing "0" lets an empty
        ' box read as 0 instead of making CDbl fail.
        If CDbl("0" & qmbTxsit05NotOver19.Text) = OVER_NOTOVER_MAX Then
            LastTaxTable = 9
        End If

        If CDbl("0" & qmbTxsit05NotOver18.Text) = OVER_NOTOVER_MAX Then
            LastTaxTable = 8
        End If

        If CDbl("0" & qmbTxsit05NotOver17.Text) = OVER_NOTOVER_MAX Then
            LastTaxTable = 7
        End If

        If CDbl("0" & qmbTxsit05NotOver16.Text) = OVER_NOTOVER_MAX Then
            LastTaxTable = 6
        End If

        If CDbl("0" & qmbTxsit05NotOver15.Text) = OVER_NOTOVER_MAX Then
            LastTaxTable = 5
        End If

        If CDbl("0" & qmbTxsit05NotOver14.Text) = OVER_NOTOVER_MAX Then
            LastTaxTable = 4
        End If

        If CDbl("0" & qmbTxsit05NotOver13.Text) = OVER_NOTOVER_MAX Then
            LastTaxTable = 3
        End If

        If CDbl("0" & qmbTxsit05NotOver12.Text) = OVER_NOTOVER_MAX Then
            LastTaxTable = 2
        End If

        If CDbl("0" & qmbTxsit05NotOver11.Text) = OVER_NOTOVER_MAX Then
            LastTaxTable = 1
        End If

        If CDbl("0" & qmbTxsit05NotOver10.Text) = OVER_NOTOVER_MAX Then
            LastTaxTable = 0
        End If

        ' With no final row, nothing is cleared, copied or compared, so this single message is all
        ' the caller receives.
        If LastTaxTable = (-1) Then
            rtnValue.AppendLine("The final table entry value must be: 999,999!")
        Else
            '
            ' Fixes required to the 'not over' fields before we can evaluate the lef-to-right checking logic below.
            '
            ' This section replaces the fields after the LAST 'not over' value with zeros.
            '
            Select Case LastTaxTable
                ' Each case zeroes the "not over", tax base and percentage boxes of every row
                ' after the final one; with LastTaxTable 0 that means rows 11 through 19. There is
                ' no Case 9, because row 19 has nothing after it and the whole table is kept.
                Case 0
                    ' Note that we leave the Not Over10 as 999,999
                    qmbTxsit05NotOver11.ClipText = "0"
                    qmbTxsit05NotOver12.ClipText = "0"
                    qmbTxsit05NotOver13.ClipText = "0"
                    qmbTxsit05NotOver14.ClipText = "0"
                    qmbTxsit05NotOver15.ClipText = "0"
                    qmbTxsit05NotOver16.ClipText = "0"
                    qmbTxsit05NotOver17.ClipText = "0"
                    qmbTxsit05NotOver18.ClipText = "0"
                    qmbTxsit05NotOver19.ClipText = "0"

                    ' Row 10 keeps its tax base and percentage; only rows 11 onward are cleared.
                    qmbTxsit05TaxBase11.ClipText = "0"
                    qmbTxsit05TaxBase12.ClipText = "0"
                    qmbTxsit05TaxBase13.ClipText = "0"
                    qmbTxsit05TaxBase14.ClipText = "0"
                    qmbTxsit05TaxBase15.ClipText = "0"
                    qmbTxsit05TaxBase16.ClipText = "0"
                    qmbTxsit05TaxBase17.ClipText = "0"
                    qmbTxsit05TaxBase18.ClipText = "0"
                    qmbTxsit05TaxBase19.ClipText = "0"

                    qmbTxsit05TaxPct11.ClipText = "0"
                    qmbTxsit05TaxPct12.ClipText = "0"
                    qmbTxsit05TaxPct13.ClipText = "0"
                    qmbTxsit05TaxPct14.ClipText = "0"
                    qmbTxsit05TaxPct15.ClipText = "0"
                    qmbTxsit05TaxPct16.ClipText = "0"
                    qmbTxsit05TaxPct17.ClipText = "0"
                    qmbTxsit05TaxPct18.ClipText = "0"
                    qmbTxsit05TaxPct19.ClipText = "0"

                ' With the final row at 11, rows 12 through 19 are cleared in all three columns.
                ' Each later case starts one row further down in the same way.
                Case 1
                    qmbTxsit05NotOver12.ClipText = "0"
                    qmbTxsit05NotOver13.ClipText = "0"
                    qmbTxsit05NotOver14.ClipText = "0"
                    qmbTxsit05NotOver15.ClipText = "0"
                    qmbTxsit05NotOver16.ClipText = "0"
                    qmbTxsit05NotOver17.ClipText = "0"
                    qmbTxsit05NotOver18.ClipText = "0"
                    qmbTxsit05NotOver19.ClipText = "0"

                    ' We leave the first two tax base and pct fields untouched
                    qmbTxsit05TaxBase12.ClipText = "0"
                    qmbTxsit05TaxBase13.ClipText = "0"
                    qmbTxsit05TaxBase14.ClipText = "0"
                    qmbTxsit05TaxBase15.ClipText = "0"
                    qmbTxsit05TaxBase16.ClipText = "0"
                    qmbTxsit05TaxBase17.ClipText = "0"
                    qmbTxsit05TaxBase18.ClipText = "0"
                    qmbTxsit05TaxBase19.ClipText = "0"


                    ' We leave the first two tax base and pct fields untouched
                    qmbTxsit05TaxPct12.ClipText = "0"
                    qmbTxsit05TaxPct13.ClipText = "0"
                    qmbTxsit05TaxPct14.ClipText = "0"
                    qmbTxsit05TaxPct15.ClipText = "0"
                    qmbTxsit05TaxPct16.ClipText = "0"
                    qmbTxsit05TaxPct17.ClipText = "0"
                    qmbTxsit05TaxPct18.ClipText = "0"
                    qmbTxsit05TaxPct19.ClipText = "0"

                ' The zeroes remain in the boxes after this method returns, even when ordering
                ' messages are reported below.
                Case 2
                    qmbTxsit05NotOver13.ClipText = "0"
                    qmbTxsit05NotOver14.ClipText = "0"
                    qmbTxsit05NotOver15.ClipText = "0"
                    qmbTxsit05NotOver16.ClipText = "0"
                    qmbTxsit05NotOver17.ClipText = "0"
                    qmbTxsit05NotOver18.ClipText = "0"
                    qmbTxsit05NotOver19.ClipText = "0"

                    ' We leave the first three tax base and pct fields untouched
                    qmbTxsit05TaxBase13.ClipText = "0"
                    qmbTxsit05TaxBase14.ClipText = "0"
                    qmbTxsit05TaxBase15.ClipText = "0"
                    qmbTxsit05TaxBase16.ClipText = "0"
                    qmbTxsit05TaxBase17.ClipText = "0"
                    qmbTxsit05TaxBase18.ClipText = "0"
                    qmbTxsit05TaxBase19.ClipText = "0"

                    ' We leave the first three tax base and pct fields untouched
                    qmbTxsit05TaxPct13.ClipText = "0"
                    qmbTxsit05TaxPct14.ClipText = "0"
                    qmbTxsit05TaxPct15.ClipText = "0"
                    qmbTxsit05TaxPct16.ClipText = "0"
                    qmbTxsit05TaxPct17.ClipText = "0"
                    qmbTxsit05TaxPct18.ClipText = "0"
                    qmbTxsit05TaxPct19.ClipText = "0"

                Case 3
                    qmbTxsit05NotOver14.ClipText = "0"
                    qmbTxsit05NotOver15.ClipText = "0"
                    qmbTxsit05NotOver16.ClipText = "0"
                    qmbTxsit05NotOver17.ClipText = "0"
                    qmbTxsit05NotOver18.ClipText = "0"
                    qmbTxsit05NotOver19.ClipText = "0"

                    ' We leave the first four tax base and pct fields untouched
                    qmbTxsit05TaxBase14.ClipText = "0"
                    qmbTxsit05TaxBase15.ClipText = "0"
                    qmbTxsit05TaxBase16.ClipText = "0"
                    qmbTxsit05TaxBase17.ClipText = "0"
                    qmbTxsit05TaxBase18.ClipText = "0"
                    qmbTxsit05TaxBase19.ClipText = "0"

                    ' We leave the first four tax base and pct fields untouched
                    qmbTxsit05TaxPct14.ClipText = "0"
                    qmbTxsit05TaxPct15.ClipText = "0"
                    qmbTxsit05TaxPct16.ClipText = "0"
                    qmbTxsit05TaxPct17.ClipText = "0"
                    qmbTxsit05TaxPct18.ClipText = "0"
                    qmbTxsit05TaxPct19.ClipText = "0"

                Case 4
                    qmbTxsit05NotOver15.ClipText = "0"
                    qmbTxsit05NotOver16.ClipText = "0"
                    qmbTxsit05NotOver17.ClipText = "0"
                    qmbTxsit05NotOver18.ClipText = "0"
                    qmbTxsit05NotOver19.ClipText = "0"

                    ' We leave the first five tax base and pct fields untouched
                    qmbTxsit05TaxBase15.ClipText = "0"
                    qmbTxsit05TaxBase16.ClipText = "0"
                    qmbTxsit05TaxBase17.ClipText = "0"
                    qmbTxsit05TaxBase18.ClipText = "0"
                    qmbTxsit05TaxBase19.ClipText = "0"

                    ' We leave the first five tax base and pct fields untouched
                    qmbTxsit05TaxPct15.ClipText = "0"
                    qmbTxsit05TaxPct16.ClipText = "0"
                    qmbTxsit05TaxPct17.ClipText = "0"
                    qmbTxsit05TaxPct18.ClipText = "0"
                    qmbTxsit05TaxPct19.ClipText = "0"

                Case 5
                    qmbTxsit05NotOver16.ClipText = "0"
                    qmbTxsit05NotOver17.ClipText = "0"
                    qmbTxsit05NotOver18.ClipText = "0"
                    qmbTxsit05NotOver19.ClipText = "0"

                    ' We leave the first six tax base and pct fields untouched
                    qmbTxsit05TaxBase16.ClipText = "0"
                    qmbTxsit05TaxBase17.ClipText = "0"
                    qmbTxsit05TaxBase18.ClipText = "0"
                    qmbTxsit05TaxBase19.ClipText = "0"

                    ' We leave the first six tax base and pct fields untouched
                    qmbTxsit05TaxPct16.ClipText = "0"
                    qmbTxsit05TaxPct17.ClipText = "0"
                    qmbTxsit05TaxPct18.ClipText = "0"
                    qmbTxsit05TaxPct19.ClipText = "0"

                Case 6
                    qmbTxsit05NotOver17.ClipText = "0"
                    qmbTxsit05NotOver18.ClipText = "0"
                    qmbTxsit05NotOver19.ClipText = "0"

                    ' We leave the first seven tax base and pct fields untouched
                    qmbTxsit05TaxBase17.ClipText = "0"
                    qmbTxsit05TaxBase18.ClipText = "0"
                    qmbTxsit05TaxBase19.ClipText = "0"

                    ' We leave the first seven tax base and pct fields untouched
                    qmbTxsit05TaxPct17.ClipText = "0"
                    qmbTxsit05TaxPct18.ClipText = "0"
                    qmbTxsit05TaxPct19.ClipText = "0"

                Case 7
                    qmbTxsit05NotOver18.ClipText = "0"
                    qmbTxsit05NotOver19.ClipText = "0"

                    ' We leave the first eigth tax base and pct fields untouched
                    qmbTxsit05TaxBase18.ClipText = "0"
                    qmbTxsit05TaxBase19.ClipText = "0"

                    ' We leave the first eigth tax base and pct fields untouched
                    qmbTxsit05TaxPct18.ClipText = "0"
                    qmbTxsit05TaxPct19.ClipText = "0"

                ' Only row 19 follows row 18, so it alone is cleared.
                Case 8
                    qmbTxsit05NotOver19.ClipText = "0"

                    ' We leave the first nine tax base and pct fields untouched
                    qmbTxsit05TaxBase19.ClipText = "0"
                    qmbTxsit05TaxPct19.ClipText = "0"

            End Select

            '
            ' Before we start the middle-of-the-table test, we need to set the 'over' fields
            ' in the Label controls to match the previous 'not over' values.
            '
            If LastTaxTable > 0 Then
                ' Each row up to the final one gets an "over" value copied from the previous row's
                ' "not over" text, and every row past it gets "0". With LastTaxTable 2, Over11
                ' takes NotOver10, Over12 takes NotOver11, and Over13 through Over19 become "0".
                ' Row 10's "over" box is not set here.
                qmbTxsit05Over11.ClipText = qmbTxsit05NotOver10.Text
            Else
                qmbTxsit05Over11.ClipText = "0"
            End If

            If LastTaxTable > 1 Then
                qmbTxsit05Over12.ClipText = qmbTxsit05NotOver11.Text
            Else
                qmbTxsit05Over12.ClipText = "0"
            End If

            If LastTaxTable > 2 Then
                qmbTxsit05Over13.ClipText = qmbTxsit05NotOver12.Text
            Else
                qmbTxsit05Over13.ClipText = "0"
            End If

            If LastTaxTable > 3 Then
                qmbTxsit05Over14.ClipText = qmbTxsit05NotOver13.Text
            Else
                qmbTxsit05Over14.ClipText = "0"
            End If

            If LastTaxTable > 4 Then
                qmbTxsit05Over15.ClipText = qmbTxsit05NotOver14.Text
            Else
                qmbTxsit05Over15.ClipText = "0"
            End If

            If LastTaxTable > 5 Then
                qmbTxsit05Over16.ClipText = qmbTxsit05NotOver15.Text
            Else
                qmbTxsit05Over16.ClipText = "0"
            End If

            If LastTaxTable > 6 Then
                qmbTxsit05Over17.ClipText = qmbTxsit05NotOver16.Text
            Else
                qmbTxsit05Over17.ClipText = "0"
            End If

            If LastTaxTable > 7 Then
                qmbTxsit05Over18.ClipText = qmbTxsit05NotOver17.Text
            Else
                qmbTxsit05Over18.ClipText = "0"
            End If

            ' Row 19 takes row 18's limit only when row 19 is itself the final row.
            If LastTaxTable > 8 Then
                qmbTxsit05Over19.ClipText = qmbTxsit05NotOver18.Text
            Else
                qmbTxsit05Over19.ClipText = "0"
            End If

            ' These instructions cause the 'over' labels to be updated:
            qlTxsit05Over11.Text = qmbTxsit05Over11.Text
            qlTxsit05Over12.Text = qmbTxsit05Over12.Text
            qlTxsit05Over13.Text = qmbTxsit05Over13.Text
            qlTxsit05Over14.Text = qmbTxsit05Over14.Text
            qlTxsit05Over15.Text = qmbTxsit05Over15.Text
            qlTxsit05Over16.Text = qmbTxsit05Over16.Text
            qlTxsit05Over17.Text = qmbTxsit05Over17.Text
            qlTxsit05Over18.Text = qmbTxsit05Over18.Text
            qlTxsit05Over19.Text = qmbTxsit05Over19.Text

            '
            ' See if "But not ovr xx,xxx" are increasing sequentlity AND check not over is in range
            '

            totmessage = "'But Not Over-' must INCREASE in value as you move down the table!"


            ' The chain stops at the first pair of neighbouring rows that fails, so at most one
            ' message is added, and pairs past the final row are never compared. Equal values fail
            ' because the test is <=. For example, with LastTaxTable 3, limits of 10,000, 20,000
            ' and 15,000 in rows 10 to 12, and OVER_NOTOVER_MAX in row 13: row 11 passes against
            ' row 10, row 12 fails against row 11, and row 13 is not checked.
            If LastTaxTable > 0 AndAlso (CDbl("0" & qmbTxsit05NotOver11.Text)) <=
                   CDbl("0" & qmbTxsit05NotOver10.Text) Then
                rtnValue.AppendLine(totmessage)
            ElseIf LastTaxTable > 1 AndAlso (CDbl("0" & qmbTxsit05NotOver12.Text)) <=
                   (CDbl("0" & qmbTxsit05NotOver11.Text)) Then
                rtnValue.AppendLine(totmessage)
            ElseIf LastTaxTable > 2 AndAlso (CDbl("0" & qmbTxsit05NotOver13.Text)) <=
                   (CDbl("0" & qmbTxsit05NotOver12.Text)) Then
                rtnValue.AppendLine(totmessage)
            ElseIf LastTaxTable > 3 AndAlso (CDbl("0" & qmbTxsit05NotOver14.Text)) <=
                   (CDbl("0" & qmbTxsit05NotOver13.Text)) Then
                rtnValue.AppendLine(totmessage)
            ElseIf LastTaxTable > 4 AndAlso (CDbl("0" & qmbTxsit05NotOver15.Text)) <=
                   (CDbl("0" & qmbTxsit05NotOver14.Text)) Then
                rtnValue.AppendLine(totmessage)
            ElseIf LastTaxTable > 5 AndAlso (CDbl("0" & qmbTxsit05NotOver16.Text)) <=
                   (CDbl("0" & qmbTxsit05NotOver15.Text)) Then
                rtnValue.AppendLine(totmessage)
            ElseIf LastTaxTable > 6 AndAlso (CDbl("0" & qmbTxsit05NotOver17.Text)) <=
                   (CDbl("0" & qmbTxsit05NotOver16.Text)) Then
                rtnValue.AppendLine(totmessage)
            ElseIf LastTaxTable > 7 AndAlso (CDbl("0" & qmbTxsit05NotOver18.Text)) <=
                        (CDbl("0" & qmbTxsit05NotOver17.Text)) Then
                rtnValue.AppendLine(totmessage)
            ElseIf LastTaxTable > 8 AndAlso (CDbl("0" & qmbTxsit05NotOver19.Text)) <=
                   (CDbl("0" & qmbTxsit05NotOver18.Text)) Then
                rtnValue.AppendLine(totmessage)
            End If

            '
            ' Tax base logic
            '
            totmessage = "Tax amounts must INCREASE in value as you move down the table!"


            ' Tax bases use the same first-failure chain over the same rows, so this can add its
            ' own message whatever the "not over" check found. The percentage boxes are cleared
            ' above but are never compared.
            If LastTaxTable > 0 AndAlso (CDbl("0" & qmbTxsit05TaxBase11.Text)) <=
                        (CDbl("0" & qmbTxsit05TaxBase10.Text)) Then
                rtnValue.AppendLine(totmessage)
            ElseIf LastTaxTable > 1 AndAlso (CDbl("0" & qmbTxsit05TaxBase12.Text)) <=
                        (CDbl("0" & qmbTxsit05TaxBase11.Text)) Then
                rtnValue.AppendLine(totmessage)
            ElseIf LastTaxTable > 2 AndAlso (CDbl("0" & qmbTxsit05TaxBase13.Text)) <=
                        (CDbl("0" & qmbTxsit05TaxBase12.Text)) Then
                rtnValue.AppendLine(totmessage)
            ElseIf LastTaxTable > 3 AndAlso (CDbl("0" & qmbTxsit05TaxBase14.Text)) <=
                        (CDbl("0" & qmbTxsit05TaxBase13.Text)) Then
                rtnValue.AppendLine(totmessage)
            ElseIf LastTaxTable > 4 AndAlso (CDbl("0" & qmbTxsit05TaxBase15.Text)) <=
                        (CDbl("0" & qmbTxsit05TaxBase14.Text)) Then
                rtnValue.AppendLine(totmessage)
            ElseIf LastTaxTable > 5 AndAlso (CDbl("0" & qmbTxsit05TaxBase16.Text)) <=
                        (CDbl("0" & qmbTxsit05TaxBase15.Text)) Then
                rtnValue.AppendLine(totmessage)
            ElseIf LastTaxTable > 6 AndAlso (CDbl("0" & qmbTxsit05TaxBase17.Text)) <=
                        (CDbl("0" & qmbTxsit05TaxBase16.Text)) Then
                rtnValue.AppendLine(totmessage)
            ElseIf LastTaxTable > 7 AndAlso (CDbl("0" & qmbTxsit05TaxBase18.Text)) <=
                        (CDbl("0" & qmbTxsit05TaxBase17.Text)) Then
                rtnValue.AppendLine(totmessage)

            ElseIf LastTaxTable > 8 AndAlso (CDbl("0" & qmbTxsit05TaxBase19.Text)) <=
                        (CDbl("0" & qmbTxsit05TaxBase18.Text)) Then
                rtnValue.AppendLine(totmessage)
            End If
        End If
        'end page3

        Return rtnValue
        '/* END OF VerifyPage3() */

    End Function

#End Region

End Class
