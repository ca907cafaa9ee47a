' Validates and tidies a ten-row bracket table on one page of the form, where each row holds an
' upper bound (NotOver), a tax amount (TaxBase) and a percentage (TaxPct), and returns any
' problems as lines of a StringBuilder. Unless the page is empty, VerifyPage2 finds the final row,
' which is the lowest-numbered row whose upper bound equals OVER_NOTOVER_MAX. It then zeroes every
' row after that one. It fills each row's lower bound (Over) from the upper bound of the row
' before it and mirrors those lower bounds into labels. Finally it checks that the upper bounds
' and tax amounts strictly increase down to the final row. Because it writes to the form's
' controls, calling it changes what the page shows, not only what is reported.
Imports System.Text

Partial Public Class frmTT06MF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The result holds one line per warning. With no final row it holds only the missing-maximum
    ''' message. Otherwise it holds none, one or both of the two increase messages, each at most
    ''' once. An empty builder means the page passed.
    ''' </summary>
    Private Function VerifyPage2() As StringBuilder
        ' Created before the empty-page exit, so every return path hands back a builder and never
        ' Nothing.
        Dim sbWarnings As New StringBuilder
        ' Holds whichever increase message the current ElseIf chain appends. Its initial empty
        ' value is replaced before it is ever appended.
        Dim strWarning As String = ""

        ' An empty page skips every step below, so no control is changed and no warning is
        ' produced.
        If IsPage2Empty() Then Return sbWarnings

        ' -1 lies outside the row range 0 to 9, so it marks that no row holds the maximum value.
        Dim intLastRow As Integer = -1

        ' The checks run from row 9 up to row 0, and each match overwrites intLastRow, so the lowest
        ' matching row wins. If rows 3 and 7 both hold 999,999, intLastRow ends as 3 and rows 4 to 9 are
        ' cleared. Prefixing "0" makes an empty box read as 0 instead of failing the conversion.
        If CDbl("0" & qmbTxsit05NotOver9.Text) = OVER_NOTOVER_MAX Then intLastRow = 9
        If CDbl("0" & qmbTxsit05NotOver8.Text) = OVER_NOTOVER_MAX Then intLastRow = 8
        If CDbl("0" & qmbTxsit05NotOver7.Text) = OVER_NOTOVER_MAX Then intLastRow = 7
        If CDbl("0" & qmbTxsit05NotOver6.Text) = OVER_NOTOVER_MAX Then intLastRow = 6
        If CDbl("0" & qmbTxsit05NotOver5.Text) = OVER_NOTOVER_MAX Then intLastRow = 5
        If CDbl("0" & qmbTxsit05NotOver4.Text) = OVER_NOTOVER_MAX Then intLastRow = 4
        If CDbl("0" & qmbTxsit05NotOver3.Text) = OVER_NOTOVER_MAX Then intLastRow = 3
        If CDbl("0" & qmbTxsit05NotOver2.Text) = OVER_NOTOVER_MAX Then intLastRow = 2
        If CDbl("0" & qmbTxsit05NotOver1.Text) = OVER_NOTOVER_MAX Then intLastRow = 1
        If CDbl("0" & qmbTxsit05NotOver0.Text) = OVER_NOTOVER_MAX Then intLastRow = 0

        ' With no final row, nothing is cleared or filled. Every increase check below requires intLastRow
        ' to be above a row number, so this warning is then the only one returned.
        If intLastRow = -1 Then
            sbWarnings.AppendLine("The final table entry value must be: 999,999!")
        Else
            'Clear extra entries
            Select Case intLastRow
                ' Rows after intLastRow are zeroed so that values left below the final bracket do not
                ' remain in the table or reach the increase checks. A final row of 9 has nothing
                ' after it, so there is no Case 9.
                Case 0
                    ' Each Case n sets rows n+1 through 9 of all three columns to 0. Rows 0
                    ' through n are left alone, including the final row's own NotOver of 999,999.
                    ' Case 0 clears the most, leaving only row 0.
                    qmbTxsit05NotOver1.ClipText = "0"
                    qmbTxsit05NotOver2.ClipText = "0"
                    qmbTxsit05NotOver3.ClipText = "0"
                    qmbTxsit05NotOver4.ClipText = "0"
                    qmbTxsit05NotOver5.ClipText = "0"
                    qmbTxsit05NotOver6.ClipText = "0"
                    qmbTxsit05NotOver7.ClipText = "0"
                    qmbTxsit05NotOver8.ClipText = "0"
                    qmbTxsit05NotOver9.ClipText = "0"
                    ' TaxBase and TaxPct are cleared for the same rows as NotOver, so a dropped
                    ' row leaves nothing behind in any column. TaxBase0 and TaxPct0 are never
                    ' cleared.
                    qmbTxsit05TaxBase1.ClipText = "0"
                    qmbTxsit05TaxBase2.ClipText = "0"
                    qmbTxsit05TaxBase3.ClipText = "0"
                    qmbTxsit05TaxBase4.ClipText = "0"
                    qmbTxsit05TaxBase5.ClipText = "0"
                    qmbTxsit05TaxBase6.ClipText = "0"
                    qmbTxsit05TaxBase7.ClipText = "0"
                    qmbTxsit05TaxBase8.ClipText = "0"
                    qmbTxsit05TaxBase9.ClipText = "0"
                    qmbTxsit05TaxPct1.ClipText = "0"
                    qmbTxsit05TaxPct2.ClipText = "0"
                    qmbTxsit05TaxPct3.ClipText = "0"
                    qmbTxsit05TaxPct4.ClipText = "0"
                    qmbTxsit05TaxPct5.ClipText = "0"
                    qmbTxsit05TaxPct6.ClipText = "0"
                    qmbTxsit05TaxPct7.ClipText = "0"
                    qmbTxsit05TaxPct8.ClipText = "0"
                    qmbTxsit05TaxPct9.ClipText = "0"

                ' Case 1 keeps a two-row table of rows 0 and 1, where row 1's NotOver is the
                ' maximum.
                Case 1
                    qmbTxsit05NotOver2.ClipText = "0"
                    qmbTxsit05NotOver3.ClipText = "0"
                    qmbTxsit05NotOver4.ClipText = "0"
                    qmbTxsit05NotOver5.ClipText = "0"
                    qmbTxsit05NotOver6.ClipText = "0"
                    qmbTxsit05NotOver7.ClipText = "0"
                    qmbTxsit05NotOver8.ClipText = "0"
                    qmbTxsit05NotOver9.ClipText = "0"
                    qmbTxsit05TaxBase2.ClipText = "0"
                    qmbTxsit05TaxBase3.ClipText = "0"
                    qmbTxsit05TaxBase4.ClipText = "0"
                    qmbTxsit05TaxBase5.ClipText = "0"
                    qmbTxsit05TaxBase6.ClipText = "0"
                    qmbTxsit05TaxBase7.ClipText = "0"
                    qmbTxsit05TaxBase8.ClipText = "0"
                    qmbTxsit05TaxBase9.ClipText = "0"
                    qmbTxsit05TaxPct2.ClipText = "0"
                    qmbTxsit05TaxPct3.ClipText = "0"
                    qmbTxsit05TaxPct4.ClipText = "0"
                    qmbTxsit05TaxPct5.ClipText = "0"
                    qmbTxsit05TaxPct6.ClipText = "0"
                    qmbTxsit05TaxPct7.ClipText = "0"
                    qmbTxsit05TaxPct8.ClipText = "0"
                    qmbTxsit05TaxPct9.ClipText = "0"

                ' Case 2 keeps the three-row table used in the example at the Over step below,
                ' clearing rows 3 to 9.
                Case 2
                    qmbTxsit05NotOver3.ClipText = "0"
                    qmbTxsit05NotOver4.ClipText = "0"
                    qmbTxsit05NotOver5.ClipText = "0"
                    qmbTxsit05NotOver6.ClipText = "0"
                    qmbTxsit05NotOver7.ClipText = "0"
                    qmbTxsit05NotOver8.ClipText = "0"
                    qmbTxsit05NotOver9.ClipText = "0"
                    qmbTxsit05TaxBase3.ClipText = "0"
                    qmbTxsit05TaxBase4.ClipText = "0"
                    qmbTxsit05TaxBase5.ClipText = "0"
                    qmbTxsit05TaxBase6.ClipText = "0"
                    qmbTxsit05TaxBase7.ClipText = "0"
                    qmbTxsit05TaxBase8.ClipText = "0"
                    qmbTxsit05TaxBase9.ClipText = "0"
                    qmbTxsit05TaxPct3.ClipText = "0"
                    qmbTxsit05TaxPct4.ClipText = "0"
                    qmbTxsit05TaxPct5.ClipText = "0"
                    qmbTxsit05TaxPct6.ClipText = "0"
                    qmbTxsit05TaxPct7.ClipText = "0"
                    qmbTxsit05TaxPct8.ClipText = "0"
                    qmbTxsit05TaxPct9.ClipText = "0"

                Case 3
                    qmbTxsit05NotOver4.ClipText = "0"
                    qmbTxsit05NotOver5.ClipText = "0"
                    qmbTxsit05NotOver6.ClipText = "0"
                    qmbTxsit05NotOver7.ClipText = "0"
                    qmbTxsit05NotOver8.ClipText = "0"
                    qmbTxsit05NotOver9.ClipText = "0"
                    qmbTxsit05TaxBase4.ClipText = "0"
                    qmbTxsit05TaxBase5.ClipText = "0"
                    qmbTxsit05TaxBase6.ClipText = "0"
                    qmbTxsit05TaxBase7.ClipText = "0"
                    qmbTxsit05TaxBase8.ClipText = "0"
                    qmbTxsit05TaxBase9.ClipText = "0"
                    qmbTxsit05TaxPct4.ClipText = "0"
                    qmbTxsit05TaxPct5.ClipText = "0"
                    qmbTxsit05TaxPct6.ClipText = "0"
                    qmbTxsit05TaxPct7.ClipText = "0"
                    qmbTxsit05TaxPct8.ClipText = "0"
                    qmbTxsit05TaxPct9.ClipText = "0"

                Case 4
                    qmbTxsit05NotOver5.ClipText = "0"
                    qmbTxsit05NotOver6.ClipText = "0"
                    qmbTxsit05NotOver7.ClipText = "0"
                    qmbTxsit05NotOver8.ClipText = "0"
                    qmbTxsit05NotOver9.ClipText = "0"
                    qmbTxsit05TaxBase5.ClipText = "0"
                    qmbTxsit05TaxBase6.ClipText = "0"
                    qmbTxsit05TaxBase7.ClipText = "0"
                    qmbTxsit05TaxBase8.ClipText = "0"
                    qmbTxsit05TaxBase9.ClipText = "0"
                    qmbTxsit05TaxPct5.ClipText = "0"
                    qmbTxsit05TaxPct6.ClipText = "0"
                    qmbTxsit05TaxPct7.ClipText = "0"
                    qmbTxsit05TaxPct8.ClipText = "0"
                    qmbTxsit05TaxPct9.ClipText = "0"

                Case 5
                    qmbTxsit05NotOver6.ClipText = "0"
                    qmbTxsit05NotOver7.ClipText = "0"
                    qmbTxsit05NotOver8.ClipText = "0"
                    qmbTxsit05NotOver9.ClipText = "0"
                    qmbTxsit05TaxBase6.ClipText = "0"
                    qmbTxsit05TaxBase7.ClipText = "0"
                    qmbTxsit05TaxBase8.ClipText = "0"
                    qmbTxsit05TaxBase9.ClipText = "0"
                    qmbTxsit05TaxPct6.ClipText = "0"
                    qmbTxsit05TaxPct7.ClipText = "0"
                    qmbTxsit05TaxPct8.ClipText = "0"
                    qmbTxsit05TaxPct9.ClipText = "0"

                Case 6
                    qmbTxsit05NotOver7.ClipText = "0"
                    qmbTxsit05NotOver8.ClipText = "0"
                    qmbTxsit05NotOver9.ClipText = "0"
                    qmbTxsit05TaxBase7.ClipText = "0"
                    qmbTxsit05TaxBase8.ClipText = "0"
                    qmbTxsit05TaxBase9.ClipText = "0"
                    qmbTxsit05TaxPct7.ClipText = "0"
                    qmbTxsit05TaxPct8.ClipText = "0"
                    qmbTxsit05TaxPct9.ClipText = "0"

                Case 7
                    qmbTxsit05NotOver8.ClipText = "0"
                    qmbTxsit05NotOver9.ClipText = "0"
                    qmbTxsit05TaxBase8.ClipText = "0"
                    qmbTxsit05TaxBase9.ClipText = "0"
                    qmbTxsit05TaxPct8.ClipText = "0"
                    qmbTxsit05TaxPct9.ClipText = "0"

                Case 8
                    ' Case 8 clears only row 9, the single row past the final one.
                    qmbTxsit05NotOver9.ClipText = "0"
                    qmbTxsit05TaxBase9.ClipText = "0"
                    qmbTxsit05TaxPct9.ClipText = "0"
            End Select

            'Set the Over values
            If intLastRow > 0 Then
                ' Each row's lower bound is the upper bound of the row above. Over(k) takes
                ' NotOver(k-1) for rows up to intLastRow, and rows past intLastRow get 0. Example: NotOver0 =
                ' 10,000, NotOver1 = 25,000 and NotOver2 = 999,999 give intLastRow = 2, Over1 = 10,000,
                ' Over2 = 25,000, and Over3 to Over9 = 0. Row 0 has no Over box.
                qmbTxsit05Over1.ClipText = qmbTxsit05NotOver0.Text
            Else
                ' Over1 is 0 only when intLastRow is 0, the one-row table, because row 1 was just
                ' cleared and has no lower bound to show.
                qmbTxsit05Over1.ClipText = "0"
            End If

            If intLastRow > 1 Then
                ' Reads NotOver1 after the clearing above. When intLastRow is above 1 that row was
                ' not cleared, so the copied value is what was typed.
                qmbTxsit05Over2.ClipText = qmbTxsit05NotOver1.Text
            Else
                qmbTxsit05Over2.ClipText = "0"
            End If

            If intLastRow > 2 Then
                qmbTxsit05Over3.ClipText = qmbTxsit05NotOver2.Text
            Else
                qmbTxsit05Over3.ClipText = "0"
            End If

            If intLastRow > 3 Then
                qmbTxsit05Over4.ClipText = qmbTxsit05NotOver3.Text
            Else
                qmbTxsit05Over4.ClipText = "0"
            End If

            If intLastRow > 4 Then
                qmbTxsit05Over5.ClipText = qmbTxsit05NotOver4.Text
            Else
                qmbTxsit05Over5.ClipText = "0"
            End If

            If intLastRow > 5 Then
                qmbTxsit05Over6.ClipText = qmbTxsit05NotOver5.Text
            Else
                qmbTxsit05Over6.ClipText = "0"
            End If

            If intLastRow > 6 Then
                qmbTxsit05Over7.ClipText = qmbTxsit05NotOver6.Text
            Else
                qmbTxsit05Over7.ClipText = "0"
            End If

            If intLastRow > 7 Then
                qmbTxsit05Over8.ClipText = qmbTxsit05NotOver7.Text
            Else
                qmbTxsit05Over8.ClipText = "0"
            End If

            If intLastRow > 8 Then
                qmbTxsit05Over9.ClipText = qmbTxsit05NotOver8.Text
            Else
                ' Over9 gets a copy only when the final row is row 9. For intLastRow 8, Over9 is 0
                ' while Over8 takes NotOver7.
                qmbTxsit05Over9.ClipText = "0"
            End If

            ' The labels copy each Over box's Text only after all nine boxes are set, so they show
            ' the derived lower bounds. Moving these lines above the If blocks would show the
            ' previous values.
            qlTxsit05Over1.Text = qmbTxsit05Over1.Text
            qlTxsit05Over2.Text = qmbTxsit05Over2.Text
            qlTxsit05Over3.Text = qmbTxsit05Over3.Text
            qlTxsit05Over4.Text = qmbTxsit05Over4.Text
            qlTxsit05Over5.Text = qmbTxsit05Over5.Text
            qlTxsit05Over6.Text = qmbTxsit05Over6.Text
            qlTxsit05Over7.Text = qmbTxsit05Over7.Text
            qlTxsit05Over8.Text = qmbTxsit05Over8.Text
            qlTxsit05Over9.Text = qmbTxsit05Over9.Text
        End If

        strWarning = "'But Not Over-' must INCREASE in value as you move down the table!"
        ' Only pairs of rows k and k+1 with k+1 no greater than intLastRow are compared, since rows past
        ' intLastRow were just cleared to 0. The ElseIf chain stops at the first failing pair, so this
        ' message is added at most once. Equal neighbours also fail because the test is <=. A row
        ' above intLastRow typed larger than 999,999 is caught here, because the final row's value is
        ' then not greater than it.
        If intLastRow > 0 AndAlso CDbl("0" & qmbTxsit05NotOver1.Text) <= CDbl("0" & qmbTxsit05NotOver0.Text) Then
            ' Example: NotOver0 = 10,000 and NotOver1 = 10,000 fail this first pair. The message
            ' is added once, and no later pair is tested even if it also fails.
            sbWarnings.AppendLine(strWarning)
        ElseIf intLastRow > 1 AndAlso CDbl("0" & qmbTxsit05NotOver2.Text) <= CDbl("0" & qmbTxsit05NotOver1.Text) Then
            sbWarnings.AppendLine(strWarning)
        ElseIf intLastRow > 2 AndAlso CDbl("0" & qmbTxsit05NotOver3.Text) <= CDbl("0" & qmbTxsit05NotOver2.Text) Then
            sbWarnings.AppendLine(strWarning)
        ElseIf intLastRow > 3 AndAlso CDbl("0" & qmbTxsit05NotOver4.Text) <= CDbl("0" & qmbTxsit05NotOver3.Text) Then
            sbWarnings.AppendLine(strWarning)
        ElseIf intLastRow > 4 AndAlso CDbl("0" & qmbTxsit05NotOver5.Text) <= CDbl("0" & qmbTxsit05NotOver4.Text) Then
            sbWarnings.AppendLine(strWarning)
        ElseIf intLastRow > 5 AndAlso CDbl("0" & qmbTxsit05NotOver6.Text) <= CDbl("0" & qmbTxsit05NotOver5.Text) Then
            sbWarnings.AppendLine(strWarning)
        ElseIf intLastRow > 6 AndAlso CDbl("0" & qmbTxsit05NotOver7.Text) <= CDbl("0" & qmbTxsit05NotOver6.Text) Then
            sbWarnings.AppendLine(strWarning)
        ElseIf intLastRow > 7 AndAlso CDbl("0" & qmbTxsit05NotOver8.Text) <= CDbl("0" & qmbTxsit05NotOver7.Text) Then
            sbWarnings.AppendLine(strWarning)
        ElseIf intLastRow > 8 AndAlso CDbl("0" & qmbTxsit05NotOver9.Text) <= CDbl("0" & qmbTxsit05NotOver8.Text) Then
            ' The last pair, rows 8 and 9, is tested only when row 9 is the final row.
            sbWarnings.AppendLine(strWarning)
        End If

        strWarning = "Tax amounts must INCREASE in value as you move down the table!"
        ' The same rule applies to the tax amount column. Each TaxBase up to row intLastRow must be
        ' strictly greater than the one above it, and only the first failure adds a warning. The
        ' TaxPct column is not compared.
        If intLastRow > 0 AndAlso CDbl("0" & qmbTxsit05TaxBase1.Text) <= CDbl("0" & qmbTxsit05TaxBase0.Text) Then
            ' An empty TaxBase0 reads as 0, so TaxBase1 must then be above 0. Example with
            ' intLastRow 2: TaxBase0 = 0, TaxBase1 = 1,500 and TaxBase2 = 1,500 pass the first
            ' pair, fail the second and add one warning.
            sbWarnings.AppendLine(strWarning)
        ElseIf intLastRow > 1 AndAlso CDbl("0" & qmbTxsit05TaxBase2.Text) <= CDbl("0" & qmbTxsit05TaxBase1.Text) Then
            sbWarnings.AppendLine(strWarning)
        ElseIf intLastRow > 2 AndAlso CDbl("0" & qmbTxsit05TaxBase3.Text) <= CDbl("0" & qmbTxsit05TaxBase2.Text) Then
            sbWarnings.AppendLine(strWarning)
        ElseIf intLastRow > 3 AndAlso CDbl("0" & qmbTxsit05TaxBase4.Text) <= CDbl("0" & qmbTxsit05TaxBase3.Text) Then
            sbWarnings.AppendLine(strWarning)
        ElseIf intLastRow > 4 AndAlso CDbl("0" & qmbTxsit05TaxBase5.Text) <= CDbl("0" & qmbTxsit05TaxBase4.Text) Then
            sbWarnings.AppendLine(strWarning)
        ElseIf intLastRow > 5 AndAlso CDbl("0" & qmbTxsit05TaxBase6.Text) <= CDbl("0" & qmbTxsit05TaxBase5.Text) Then
            sbWarnings.AppendLine(strWarning)
        ElseIf intLastRow > 6 AndAlso CDbl("0" & qmbTxsit05TaxBase7.Text) <= CDbl("0" & qmbTxsit05TaxBase6.Text) Then
            sbWarnings.AppendLine(strWarning)
        ElseIf intLastRow > 7 AndAlso CDbl("0" & qmbTxsit05TaxBase8.Text) <= CDbl("0" & qmbTxsit05TaxBase7.Text) Then
            sbWarnings.AppendLine(strWarning)
        ElseIf intLastRow > 8 AndAlso CDbl("0" & qmbTxsit05TaxBase9.Text) <= CDbl("0" & qmbTxsit05TaxBase8.Text) Then
            ' The two chains do not depend on each other, so one page can get this message and the
            ' 'But Not Over-' message together.
            sbWarnings.AppendLine(strWarning)
        End If

        ' Holds zero to two lines when a final row exists, or exactly one line when it does not.
        Return sbWarnings
    End Function
End Class
