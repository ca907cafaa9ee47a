Imports QSSNETBase.BaseForm.BaseMasterFile
Imports QSSNETBase.ComplicatedMethods
Imports QSSNETBase.InstaprintMethods
Imports QSSNETBase.UserInterFaceEnhancements
Imports QSSNETShared.ACASubs
Imports QSSNETShared.TELTANORTimer
Imports QSSNETShared.ResourceMessages
Imports QSSNETShared.SharedDeclarations
Imports TELTANORNetDatabases.SharedDB
Imports TELTANORNetDatabases.TELTANOREnums
Imports QSSNETControls.TELTANORNumericMaskedBox
Partial Public Class frmTT01MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Instaprint Methods"

    ''' <summary>
    ''' Builds the whole printable summary as one string laid out for a 93-character line, taken
    ''' from the current Text of the on-screen fields. Nothing is parsed or checked, so an empty
    ''' field just prints as blank padding. Sections always come in this order: the two advance EIC
    ''' tables, the two pre-2020 schedules, then a standard and a checkbox schedule for each of
    ''' Single, Married Filing Jointly and Head of Household.
    ''' </summary>
    Private Function InstaprintDetailString() As String
        ' Collects finished lines. AppendLine(msWorkString.ToString) does not clear msWorkString,
        ' so every line starts with a new builder. Skipping that would repeat the previous line's
        ' text at the start of the next one.
        Dim msDetailString As New Text.StringBuilder
        Dim msWorkString As New Text.StringBuilder
        Dim miTemp As Integer = 0
        Dim msTemp As String
        ' AppendLine with no argument writes only the line terminator, so the report opens with
        ' one empty line ahead of the page label. The method only reads control Text and changes
        ' nothing on the form, so it can run again without side effects.
        msDetailString.AppendLine
        ' The page label follows the first tab's caption at run time. Renaming that tab changes
        ' both the label and the pad computed from its length on the next line.
        msTemp = "Page 1 - " & TabPage1.Text
        ' Right-aligns the page label so it ends at column 93. "Page 1 - " takes 9 characters, so
        ' the tab text must stay within 84 characters; anything longer gives Space a negative
        ' count, which throws.
        miTemp = 93 - msTemp.Length
        ' Worked example: a 10-character caption makes msTemp 19 characters long. The pad is 93 -
        ' 19 = 74 spaces, so the label fills columns 75 to 93.
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        ' ToString copies the builder's current text into the report. Only after this does the
        ' next line get a new builder.
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        ' Section titles are centred by halving the space left over from 93. The result can be
        ' fractional, which is why the assignment to miTemp rounds.
        msTemp = "Percentage Method of Advance EIC Payments (Annual Payroll Period)"
        ' VB's "/" returns a Double, and assigning it to an Integer rounds half to even. This
        ' title is 65 characters, so the pad is (93 - 65) / 2 = 14 exactly.
        miTemp = ((93 - msTemp.Length) / 2)
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        ' Writing out a new, empty builder produces a blank line. The title below is then appended
        ' to that same builder, which is still empty.
        msWorkString = New Text.StringBuilder
        ' This blank line separates the section title from table (a)'s own title below.
        msDetailString.AppendLine(msWorkString.ToString)

        ' This title is 55 characters long. The pad is (93 - 55) / 2 = 19 exactly, so no rounding
        ' happens here.
        msTemp = "(a) SINGLE or MARRIED Without Spouse Filing Certificate"
        miTemp = ((93 - msTemp.Length) / 2)
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        ' This column header is neither centred nor indented. Its 22 characters start at the left
        ' margin, with "Over-" over the 9-wide lower-bound column and "But not over-" over the
        ' 11-wide upper-bound column.
        msTemp = "  Over-  But not over-"
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        ' The first advance EIC row always starts at zero, so its lower bound is a literal rather
        ' than a field.
        msWorkString.Append("0".PadLeft(9, " "c))
        ' The first row's upper bound sits in columns 10 to 20, right-aligned. Every bound column
        ' in both EIC tables ends at 20.
        msWorkString.Append(qmbTxfit00EicAMin.Text.PadLeft(11, " "c))
        ' This rate is right-aligned in 14 after the 9 + 11 bound columns. That is the same span
        ' the amount uses in the next row, so the two line up.
        msWorkString.Append(qmbTxfit00EicAMinPct.Text.PadLeft(14, " "c))
        ' When both values fit their columns, this first row is 9 + 11 + 14 + 10 = 44 characters
        ' long.
        msWorkString.Append("% of wages")
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        ' The second row's lower bound comes from its own _Over field, not from the upper bound
        ' printed on the line above. The two columns agree only if the fields agree.
        msWorkString.Append(qmbTxfit00EicAMin_Over.Text.PadLeft(9, " "c))
        msWorkString.Append(qmbTxfit00EicAMax.Text.PadLeft(11, " "c))
        ' The maximum amount is right-aligned in the same 14-wide column as the rate above, so it
        ' ends at column 34.
        msWorkString.Append(qmbTxfit00EicAMaxAmt.Text.PadLeft(14, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        ' The phase-out row's lower bound is read from another _Over field, so each EIC row takes
        ' its lower bound from a separate control.
        msWorkString.Append(qmbTxfit00EicAMax_Over.Text.PadLeft(9, " "c))
        ' This five-character marker is padded to fill the 11-wide upper-bound column used in the
        ' row above.
        msWorkString.Append("- - -".PadLeft(11, " "c))
        ' The amount is printed a second time here, from the _Also field, in the same 14-wide
        ' column as the row above.
        msWorkString.Append(qmbTxfit00EicAMaxAmt_Also.Text.PadLeft(14, " "c))
        ' The phase-out row reads as the amount, less the given percentage of wages above the
        ' figure printed at the end of the line.
        msWorkString.Append("  less")
        ' The phase-out rate is right-aligned in 6, so a rate of up to six characters keeps "% of
        ' wages in excess of " at a fixed position.
        msWorkString.Append(qmbTxfit00EicAMaxPct.Text.PadLeft(6, " "c))
        msWorkString.Append("% of wages in excess of ")
        ' The excess figure comes from a label control rather than a masked box. With every value
        ' fitting, the line is 9 + 11 + 14 + 6 + 6 + 24 + 8 = 78 characters long.
        msWorkString.Append(qlTxfit00EicAMax_Over.Text.PadLeft(8, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        ' This underscore rule is written as its own line between table (a) and table (b). The
        ' blank line that follows gives table (b)'s title some space.
        msWorkString.Append("_____________________________________________________________________________")
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        ' Like the blank line at the top, this writes an empty builder. Its output is only the
        ' line terminator.
        msDetailString.AppendLine(msWorkString.ToString)

        msTemp = "(b) MARRIED With Both Spouses Filing Certificate"
        ' This title is 48 characters: (93 - 48) / 2 = 22.5, which becomes 22 under
        ' round-half-to-even.
        miTemp = ((93 - msTemp.Length) / 2)
        ' With the pad of 22, the 48-character title runs from column 23 to column 70.
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msTemp = "  Over-  But not over-"
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        ' Table (b) repeats table (a) line for line with the EicB fields. Any column change made
        ' in one table must be made in the other, or the two will no longer line up.
        msWorkString = New Text.StringBuilder
        msWorkString.Append("0".PadLeft(9, " "c))
        msWorkString.Append(qmbTxfit00EicBMin.Text.PadLeft(11, " "c))
        msWorkString.Append(qmbTxfit00EicBMinPct.Text.PadLeft(14, " "c))
        msWorkString.Append("% of wages")
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        ' As in table (a), this lower bound is read from its own _Over field and is not derived
        ' from the row above.
        msWorkString.Append(qmbTxfit00EicBMin_Over.Text.PadLeft(9, " "c))
        msWorkString.Append(qmbTxfit00EicBMax.Text.PadLeft(11, " "c))
        msWorkString.Append(qmbTxfit00EicBMaxAmt.Text.PadLeft(14, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msWorkString.Append(qmbTxfit00EicBMax_Over.Text.PadLeft(9, " "c))
        msWorkString.Append("- - -".PadLeft(11, " "c))
        msWorkString.Append(qmbTxfit00EicBMaxAmt_Also.Text.PadLeft(14, " "c))
        msWorkString.Append("  less")
        msWorkString.Append(qmbTxfit00EicBMaxPct.Text.PadLeft(6, " "c))
        msWorkString.Append("% of wages in excess of ")
        ' This figure is padded to 8, the same width as in table (a).
        msWorkString.Append(qlTxfit00EicBMax_Over.Text.PadLeft(8, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        ' The builder is reset before the blank line so the section title that follows starts with
        ' only its centring pad.
        msWorkString = New Text.StringBuilder
        ' AppendLine without arguments gives the blank line that separates the EIC tables from the
        ' withholding schedules.
        msDetailString.AppendLine

        msTemp = "Percentage Method of Withholding (Annual Payroll Period)"
        ' This title is 56 characters, so (93 - 56) / 2 = 18.5, which rounds to 18, not 19. With
        ' an odd leftover the title sits half a space left of true centre.
        miTemp = ((93 - msTemp.Length) / 2)
        ' With the pad of 18, the 56-character title fills columns 19 to 74.
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        ' AppendLine() with empty parentheses is the same call as AppendLine without them and only
        ' writes the line terminator.
        msDetailString.AppendLine()

        ' Sub-headings are indented a fixed 3 spaces rather than centred like the section titles.
        msTemp = "(a) SINGLE person (including head of household) pre-2020 W4"
        ' Sub-heading and "Wages" lines share this 3-space indent, so they line up with the "Not
        ' over" row below.
        miTemp = 3
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        ' This heading is a fixed literal. Its inner spaces are part of the text, so editing them
        ' moves "The amount of income tax to withhold is:" relative to the columns below.
        msTemp = "Wages                  The amount of income tax to withhold is:"
        miTemp = 3
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        ' Each schedule uses a block of ten numbered fields. The block's first number holds the
        ' no-withholding threshold, the next holds the first bracket (rate only), and the
        ' remaining eight also carry a base amount. Here the Txfit00 fields 0-9 are the single
        ' table and 10-19 the married table.
        msWorkString = New Text.StringBuilder
        ' The threshold row is built from a fixed indent, the literal "Not over", the threshold
        ' value and a fixed "$0" column. It is 3 + 8 + 8 + 7 + 2 = 28 characters long when the
        ' threshold fits in 8.
        msTemp = "Not over"
        miTemp = 3
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        ' The threshold is padded to 8 so "$0" always starts at a fixed column. That is 3 spaces +
        ' 8 for "Not over" + 8 for the amount + 7 spaces, so "$0" begins after 26 characters.
        msWorkString.Append(qmbTxfit00NotOver0.Text.PadLeft(8, " "c))
        ' The withholding shown for the threshold band is the literal "$0" and is never read from
        ' a field.
        msTemp = "$0"
        miTemp = 7
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        ' The blank line sets the threshold row apart from the bracket column header.
        msDetailString.AppendLine

        ' This header is written without the 3-space indent used by the lines above, because the
        ' bracket rows below start at the left margin too.
        msTemp = "Over-   But not over-                           of excess over-"
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        ' Bracket rows are laid out as lower bound (9 wide), then upper bound (11 wide), then the
        ' rate columns. PadLeft only adds spaces and never cuts. A value wider than its column
        ' pushes the rest of that row to the right.
        msWorkString.Append(qmbTxfit00Over1.Text.PadLeft(9, " "c))
        msWorkString.Append(qmbTxfit00NotOver1.Text.PadLeft(11, " "c))
        ' The first bracket has no base amount, so its rate is padded to 25. That is the combined
        ' width of the base (14), "plus" (5) and rate (6) columns in the rows below, so every "%"
        ' lands in the same column.
        msWorkString.Append(qmbTxfit00TaxPct1.Text.PadLeft(25, " "c))
        msWorkString.Append("%")
        ' With every value fitting, this row is 9 + 11 + 25 + 1 + 11 = 57 characters long.
        msWorkString.Append(qlTxfit00Over1.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmbTxfit00Over2.Text.PadLeft(9, " "c))
        msWorkString.Append(qmbTxfit00NotOver2.Text.PadLeft(11, " "c))
        ' Rows after the first print the base amount, the word "plus", the rate and "%", then the
        ' excess-over figure. "plus" is right-aligned in 5, which leaves one space before it.
        msWorkString.Append(qmbTxfit00TaxBase2.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmbTxfit00TaxPct2.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        ' The excess-over figure comes from a label, qlTxfit00Over2, not from a masked box. It is
        ' padded to 11 like every other bracket row.
        msWorkString.Append(qlTxfit00Over2.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmbTxfit00Over3.Text.PadLeft(9, " "c))
        msWorkString.Append(qmbTxfit00NotOver3.Text.PadLeft(11, " "c))
        msWorkString.Append(qmbTxfit00TaxBase3.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmbTxfit00TaxPct3.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(qlTxfit00Over3.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmbTxfit00Over4.Text.PadLeft(9, " "c))
        msWorkString.Append(qmbTxfit00NotOver4.Text.PadLeft(11, " "c))
        msWorkString.Append(qmbTxfit00TaxBase4.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmbTxfit00TaxPct4.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(qlTxfit00Over4.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmbTxfit00Over5.Text.PadLeft(9, " "c))
        msWorkString.Append(qmbTxfit00NotOver5.Text.PadLeft(11, " "c))
        msWorkString.Append(qmbTxfit00TaxBase5.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmbTxfit00TaxPct5.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(qlTxfit00Over5.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmbTxfit00Over6.Text.PadLeft(9, " "c))
        msWorkString.Append(qmbTxfit00NotOver6.Text.PadLeft(11, " "c))
        msWorkString.Append(qmbTxfit00TaxBase6.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmbTxfit00TaxPct6.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(qlTxfit00Over6.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmbTxfit00Over7.Text.PadLeft(9, " "c))
        msWorkString.Append(qmbTxfit00NotOver7.Text.PadLeft(11, " "c))
        msWorkString.Append(qmbTxfit00TaxBase7.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmbTxfit00TaxPct7.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(qlTxfit00Over7.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmbTxfit00Over8.Text.PadLeft(9, " "c))
        msWorkString.Append(qmbTxfit00NotOver8.Text.PadLeft(11, " "c))
        msWorkString.Append(qmbTxfit00TaxBase8.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmbTxfit00TaxPct8.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(qlTxfit00Over8.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        ' Field 9 is the last row of the single table's block of ten. The married table that
        ' follows starts again at field 10.
        msWorkString.Append(qmbTxfit00Over9.Text.PadLeft(9, " "c))
        msWorkString.Append(qmbTxfit00NotOver9.Text.PadLeft(11, " "c))
        msWorkString.Append(qmbTxfit00TaxBase9.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmbTxfit00TaxPct9.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(qlTxfit00Over9.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        ' No blank line comes before this title, so it follows the last single-table row directly.
        msWorkString = New Text.StringBuilder
        ' This title has the same text as the single schedule's title, so it gets the same
        ' 18-space pad.
        msTemp = "Percentage Method of Withholding (Annual Payroll Period)"
        miTemp = ((93 - msTemp.Length) / 2)
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msDetailString.AppendLine()

        ' Only the sub-heading text tells the two pre-2020 schedules apart. The centred title
        ' above is identical for both.
        msTemp = "(b) MARRIED person pre-2020 W4"
        miTemp = 3
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msTemp = "Wages                  The amount of income tax to withhold is:"
        miTemp = 3
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msTemp = "Not over"
        miTemp = 3
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        ' NotOver10 holds the married no-withholding threshold, the first field of the second
        ' block, just as NotOver0 does for the single table.
        msWorkString.Append(qmbTxfit00NotOver10.Text.PadLeft(8, " "c))
        msTemp = "$0"
        miTemp = 7
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msDetailString.AppendLine

        msTemp = "Over-   But not over-                           of excess over-"
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        ' Field 11 is the married table's rate-only bracket. Like field 1, it has no base amount,
        ' so its rate is padded to 25.
        msWorkString.Append(qmbTxfit00Over11.Text.PadLeft(9, " "c))
        msWorkString.Append(qmbTxfit00NotOver11.Text.PadLeft(11, " "c))
        msWorkString.Append(qmbTxfit00TaxPct11.Text.PadLeft(25, " "c))
        msWorkString.Append("%")
        msWorkString.Append(qlTxfit00Over11.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmbTxfit00Over12.Text.PadLeft(9, " "c))
        msWorkString.Append(qmbTxfit00NotOver12.Text.PadLeft(11, " "c))
        ' From field 12 onward the married rows carry a base amount, the same as single rows 2 to
        ' 9.
        msWorkString.Append(qmbTxfit00TaxBase12.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmbTxfit00TaxPct12.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(qlTxfit00Over12.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmbTxfit00Over13.Text.PadLeft(9, " "c))
        msWorkString.Append(qmbTxfit00NotOver13.Text.PadLeft(11, " "c))
        msWorkString.Append(qmbTxfit00TaxBase13.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmbTxfit00TaxPct13.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(qlTxfit00Over13.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmbTxfit00Over14.Text.PadLeft(9, " "c))
        msWorkString.Append(qmbTxfit00NotOver14.Text.PadLeft(11, " "c))
        msWorkString.Append(qmbTxfit00TaxBase14.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmbTxfit00TaxPct14.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(qlTxfit00Over14.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmbTxfit00Over15.Text.PadLeft(9, " "c))
        msWorkString.Append(qmbTxfit00NotOver15.Text.PadLeft(11, " "c))
        msWorkString.Append(qmbTxfit00TaxBase15.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmbTxfit00TaxPct15.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(qlTxfit00Over15.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmbTxfit00Over16.Text.PadLeft(9, " "c))
        msWorkString.Append(qmbTxfit00NotOver16.Text.PadLeft(11, " "c))
        msWorkString.Append(qmbTxfit00TaxBase16.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmbTxfit00TaxPct16.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(qlTxfit00Over16.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmbTxfit00Over17.Text.PadLeft(9, " "c))
        msWorkString.Append(qmbTxfit00NotOver17.Text.PadLeft(11, " "c))
        msWorkString.Append(qmbTxfit00TaxBase17.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmbTxfit00TaxPct17.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(qlTxfit00Over17.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmbTxfit00Over18.Text.PadLeft(9, " "c))
        msWorkString.Append(qmbTxfit00NotOver18.Text.PadLeft(11, " "c))
        msWorkString.Append(qmbTxfit00TaxBase18.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmbTxfit00TaxPct18.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(qlTxfit00Over18.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmbTxfit00Over19.Text.PadLeft(9, " "c))
        msWorkString.Append(qmbTxfit00NotOver19.Text.PadLeft(11, " "c))
        msWorkString.Append(qmbTxfit00TaxBase19.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmbTxfit00TaxPct19.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        ' Field 19 closes the married block, and the pre-2020 schedules end here.
        msWorkString.Append(qlTxfit00Over19.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msDetailString.AppendLine

        ' This title is 33 characters, so the pad is (93 - 33) / 2 = 30 exactly. The same text and
        ' pad appear again before the Married Filing Jointly and Head of Household standard
        ' schedules.
        msTemp = "STANDARD Witholding Rate Schedule"
        miTemp = ((93 - msTemp.Length) / 2)
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msTemp = "(a) Single"
        miTemp = 3
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msTemp = "Wages                  The amount of income tax to withhold is:"
        miTemp = 3
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        ' The 20WS fields follow the same blocks of ten: 0-9 for Single, 10-19 for Married Filing
        ' Jointly, 20-29 for Head of Household. The 20WC fields used by the checkbox schedules
        ' repeat that numbering. Adding a status means adding the next block of ten.
        msWorkString = New Text.StringBuilder
        msTemp = "Not over"
        miTemp = 3
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        ' The Single standard schedule's threshold is 20WS field 0. The matching checkbox schedule
        ' uses 20WC field 0.
        msWorkString.Append(qmb20WSNotOver0.Text.PadLeft(8, " "c))
        msTemp = "$0"
        miTemp = 7
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msDetailString.AppendLine

        msTemp = "Over-   But not over-                           of excess over-"
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        ' From here the standard schedules print 20WS controls. The rows have the same layout as
        ' the pre-2020 rows, so the 57-character width holds here too.
        msWorkString.Append(qmb20WSOver1.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WSNotOver1.Text.PadLeft(11, " "c))
        ' Field 1 of each 20WS and 20WC block is the rate-only bracket, so it uses the 25-wide
        ' rate column.
        msWorkString.Append(qmb20WSTaxPct1.Text.PadLeft(25, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WSOver1.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WSOver2.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WSNotOver2.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WSTaxBase2.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WSTaxPct2.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WSOver2.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WSOver3.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WSNotOver3.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WSTaxBase3.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WSTaxPct3.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WSOver3.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WSOver4.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WSNotOver4.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WSTaxBase4.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WSTaxPct4.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WSOver4.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WSOver5.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WSNotOver5.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WSTaxBase5.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WSTaxPct5.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WSOver5.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WSOver6.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WSNotOver6.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WSTaxBase6.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WSTaxPct6.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WSOver6.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WSOver7.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WSNotOver7.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WSTaxBase7.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WSTaxPct7.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WSOver7.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WSOver8.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WSNotOver8.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WSTaxBase8.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WSTaxPct8.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WSOver8.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WSOver9.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WSNotOver9.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WSTaxBase9.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WSTaxPct9.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WSOver9.Text.PadLeft(11, " "c))
        ' Field 9 ends the Single standard block. The Married Filing Jointly standard block starts
        ' at field 10 further down.
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msDetailString.AppendLine

        ' Each checkbox schedule is printed straight after the standard schedule for the same
        ' filing status, so the two tables for a status appear together.
        msTemp = "Form W-4, Step 2, Checkbox, Withholding Rate Schedule"
        ' This title is 53 characters, so the pad is (93 - 53) / 2 = 20 exactly.
        miTemp = ((93 - msTemp.Length) / 2)
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msTemp = "(a) Single"
        miTemp = 3
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msTemp = "Wages                  The amount of income tax to withhold is:"
        miTemp = 3
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msTemp = "Not over"
        miTemp = 3
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        ' The checkbox schedules take every value from 20WC controls. Nothing is shared with the
        ' 20WS standard schedule printed just above.
        msWorkString.Append(qmb20WCNotOver0.Text.PadLeft(8, " "c))
        msTemp = "$0"
        miTemp = 7
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msDetailString.AppendLine

        msTemp = "Over-   But not over-                           of excess over-"
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WCOver1.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver1.Text.PadLeft(11, " "c))
        ' As in the standard schedule, the checkbox table's field 1 has no base amount.
        msWorkString.Append(qmb20WCTaxPct1.Text.PadLeft(25, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver1.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WCOver2.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver2.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WCTaxBase2.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WCTaxPct2.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver2.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WCOver3.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver3.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WCTaxBase3.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WCTaxPct3.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver3.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WCOver4.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver4.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WCTaxBase4.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WCTaxPct4.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver4.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WCOver5.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver5.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WCTaxBase5.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WCTaxPct5.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver5.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WCOver6.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver6.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WCTaxBase6.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WCTaxPct6.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver6.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WCOver7.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver7.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WCTaxBase7.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WCTaxPct7.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver7.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WCOver8.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver8.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WCTaxBase8.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WCTaxPct8.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver8.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WCOver9.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver9.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WCTaxBase9.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WCTaxPct9.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver9.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msDetailString.AppendLine

        ' The Married Filing Jointly standard schedule uses 20WS fields 10-19, the second block of
        ' ten.
        msTemp = "STANDARD Witholding Rate Schedule"
        miTemp = ((93 - msTemp.Length) / 2)
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msTemp = "(b) Married Filing Jointly"
        miTemp = 3
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msTemp = "Wages                  The amount of income tax to withhold is:"
        miTemp = 3
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msTemp = "Not over"
        miTemp = 3
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        ' NotOver10 gives the Married Filing Jointly standard threshold, the first field of the
        ' 20WS second block.
        msWorkString.Append(qmb20WSNotOver10.Text.PadLeft(8, " "c))
        msTemp = "$0"
        miTemp = 7
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msDetailString.AppendLine

        msTemp = "Over-   But not over-                           of excess over-"
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WSOver11.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WSNotOver11.Text.PadLeft(11, " "c))
        ' Field 11 is the rate-only bracket of the Married Filing Jointly block, printed in the
        ' 25-wide column.
        msWorkString.Append(qmb20WSTaxPct11.Text.PadLeft(25, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WSOver11.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WSOver12.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WSNotOver12.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WSTaxBase12.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WSTaxPct12.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WSOver12.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WSOver13.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WSNotOver13.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WSTaxBase13.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WSTaxPct13.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WSOver13.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WSOver14.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WSNotOver14.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WSTaxBase14.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WSTaxPct14.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WSOver14.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WSOver15.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WSNotOver15.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WSTaxBase15.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WSTaxPct15.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WSOver15.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WSOver16.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WSNotOver16.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WSTaxBase16.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WSTaxPct16.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WSOver16.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WSOver17.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WSNotOver17.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WSTaxBase17.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WSTaxPct17.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WSOver17.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WSOver18.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WSNotOver18.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WSTaxBase18.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WSTaxPct18.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WSOver18.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WSOver19.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WSNotOver19.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WSTaxBase19.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WSTaxPct19.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WSOver19.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msDetailString.AppendLine

        msTemp = "Form W-4, Step 2, Checkbox, Withholding Rate Schedule"
        miTemp = ((93 - msTemp.Length) / 2)
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msTemp = "(b) Married Filing Jointly"
        miTemp = 3
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msTemp = "Wages                  The amount of income tax to withhold is:"
        miTemp = 3
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msTemp = "Not over"
        miTemp = 3
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        ' The Married Filing Jointly checkbox threshold is 20WC field 10, matching the standard
        ' schedule's 20WS field 10.
        msWorkString.Append(qmb20WCNotOver10.Text.PadLeft(8, " "c))
        msTemp = "$0"
        miTemp = 7
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msDetailString.AppendLine

        msTemp = "Over-   But not over-                           of excess over-"
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WCOver11.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver11.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WCTaxPct11.Text.PadLeft(25, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver11.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WCOver12.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver12.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WCTaxBase12.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WCTaxPct12.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver12.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WCOver13.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver13.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WCTaxBase13.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WCTaxPct13.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver13.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WCOver14.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver14.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WCTaxBase14.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WCTaxPct14.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver14.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WCOver15.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver15.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WCTaxBase15.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WCTaxPct15.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver15.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WCOver16.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver16.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WCTaxBase16.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WCTaxPct16.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver16.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WCOver17.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver17.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WCTaxBase17.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WCTaxPct17.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver17.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WCOver18.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver18.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WCTaxBase18.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WCTaxPct18.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver18.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WCOver19.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver19.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WCTaxBase19.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WCTaxPct19.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver19.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msDetailString.AppendLine

        ' The Head of Household standard schedule uses 20WS fields 20-29, the third block of ten.
        msTemp = "STANDARD Witholding Rate Schedule"
        miTemp = ((93 - msTemp.Length) / 2)
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msTemp = "(c) Head of Household"
        miTemp = 3
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msTemp = "Wages                  The amount of income tax to withhold is:"
        miTemp = 3
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msTemp = "Not over"
        miTemp = 3
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        ' VerifyWHCOld treats NotOver20 as row 0's limit and copies it into qmb20WSOver21. After
        ' that method has run with at least two rows in use, the threshold printed here also
        ' appears as the first Head of Household bracket's lower bound.
        msWorkString.Append(qmb20WSNotOver20.Text.PadLeft(8, " "c))
        msTemp = "$0"
        miTemp = 7
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msDetailString.AppendLine

        msTemp = "Over-   But not over-                           of excess over-"
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        ' For rows 21 to 29, VerifyWHCOld fills each qmb20WSOver box from the previous row's
        ' NotOver box. For example, a row 21 limit of 10,000 becomes row 22's "Over-" value.
        msWorkString.Append(qmb20WSOver21.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WSNotOver21.Text.PadLeft(11, " "c))
        ' TaxPct21 belongs to the Head of Household rate-only bracket. VerifyWHCOld likewise has
        ' no base box for row 21, so its tax-amount check starts at TaxBase22.
        msWorkString.Append(qmb20WSTaxPct21.Text.PadLeft(25, " "c))
        msWorkString.Append("%")
        ' VerifyWHCOld copies every ql20WSOver21 to 29 label from its qmb20WSOver box, so after
        ' validation this column repeats the row's first column.
        msWorkString.Append(ql20WSOver21.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WSOver22.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WSNotOver22.Text.PadLeft(11, " "c))
        ' VerifyWHCOld requires TaxBase22 to be above zero and each later base to be higher than
        ' the one before, up to the last used row.
        msWorkString.Append(qmb20WSTaxBase22.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WSTaxPct22.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WSOver22.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WSOver23.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WSNotOver23.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WSTaxBase23.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WSTaxPct23.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WSOver23.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WSOver24.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WSNotOver24.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WSTaxBase24.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WSTaxPct24.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WSOver24.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WSOver25.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WSNotOver25.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WSTaxBase25.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WSTaxPct25.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WSOver25.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WSOver26.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WSNotOver26.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WSTaxBase26.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WSTaxPct26.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WSOver26.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WSOver27.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WSNotOver27.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WSTaxBase27.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WSTaxPct27.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WSOver27.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WSOver28.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WSNotOver28.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WSTaxBase28.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WSTaxPct28.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WSOver28.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        ' If row 29 lies past the last used row, VerifyWHCOld sets its limit, base and rate boxes
        ' to "0" but leaves its Over box and label as they were. The printed row then shows those
        ' zeros next to the earlier lower bound.
        msWorkString.Append(qmb20WSOver29.Text.PadLeft(9, " "c))
        ' VerifyWHCOld takes row 29 as the last used row only when this limit is at least
        ' dblamtedit. Its scan starts from this field.
        msWorkString.Append(qmb20WSNotOver29.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WSTaxBase29.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WSTaxPct29.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WSOver29.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msDetailString.AppendLine

        ' The Head of Household checkbox schedule uses 20WC fields 20-29, matching the standard
        ' schedule above.
        msTemp = "Form W-4, Step 2, Checkbox, Withholding Rate Schedule"
        miTemp = ((93 - msTemp.Length) / 2)
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msTemp = "(c) Head of Household"
        miTemp = 3
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msTemp = "Wages                  The amount of income tax to withhold is:"
        miTemp = 3
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msTemp = "Not over"
        miTemp = 3
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        ' The Head of Household checkbox schedule begins with 20WC field 20. VerifyWHCOld reads
        ' only 20WS fields, so none of these 20WC values are rewritten by it.
        msWorkString.Append(qmb20WCNotOver20.Text.PadLeft(8, " "c))
        msTemp = "$0"
        miTemp = 7
        msWorkString.Append(Space(miTemp))
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        msDetailString.AppendLine

        msTemp = "Over-   But not over-                           of excess over-"
        msWorkString.Append(msTemp)
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        ' The checkbox schedule's first bracket reads Over21, whose value is not derived from the
        ' threshold anywhere in the methods shown.
        msWorkString.Append(qmb20WCOver21.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver21.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WCTaxPct21.Text.PadLeft(25, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver21.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WCOver22.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver22.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WCTaxBase22.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WCTaxPct22.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver22.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WCOver23.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver23.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WCTaxBase23.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WCTaxPct23.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver23.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WCOver24.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver24.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WCTaxBase24.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WCTaxPct24.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver24.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WCOver25.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver25.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WCTaxBase25.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WCTaxPct25.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver25.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WCOver26.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver26.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WCTaxBase26.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WCTaxPct26.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver26.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WCOver27.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver27.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WCTaxBase27.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WCTaxPct27.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver27.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        msWorkString.Append(qmb20WCOver28.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver28.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WCTaxBase28.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WCTaxPct28.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver28.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        miTemp = 3
        ' Field 29 is the last row of the third block and the last table row in the report.
        msWorkString.Append(qmb20WCOver29.Text.PadLeft(9, " "c))
        msWorkString.Append(qmb20WCNotOver29.Text.PadLeft(11, " "c))
        msWorkString.Append(qmb20WCTaxBase29.Text.PadLeft(14, " "c))
        msWorkString.Append("plus".PadLeft(5, " "c))
        msWorkString.Append(qmb20WCTaxPct29.Text.PadLeft(6, " "c))
        msWorkString.Append("%")
        msWorkString.Append(ql20WCOver29.Text.PadLeft(11, " "c))
        msDetailString.AppendLine(msWorkString.ToString)

        ' Appending an empty string still writes the line terminator, so the report ends with one
        ' blank line.
        msWorkString = New Text.StringBuilder
        msWorkString.Append("")
        ' This last blank line closes the Head of Household checkbox schedule in the same way
        ' blank lines separate every earlier schedule.
        msDetailString.AppendLine(msWorkString.ToString)

        msWorkString = New Text.StringBuilder
        ' Assigning to the function name sets the return value. Every line ends with the
        ' terminator that AppendLine adds.
        InstaprintDetailString = msDetailString.ToString
    End Function

#End Region

End Class
