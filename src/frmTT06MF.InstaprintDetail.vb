' Builds a plain-text report, 93 characters wide, of the values the form currently shows across
' its four tab pages. Each value is read directly from the Text of its control, not from any
' stored record. The one routine builds each line in a scratch builder, then copies it into an
' outer builder, which it returns as a single string. It prints nothing and changes nothing. Each
' page section opens with a right-aligned caption built from the tab's Text, and some sections add
' a centered title. These are followed by labeled value lines or by ten rows of bracket figures.
Partial Public Class frmTT06MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Print routines"

    ''' <summary>
    ''' The report's lines are joined with Environment.NewLine, the terminator
    ''' StringBuilder.AppendLine writes. Values are copied exactly as typed, so blank or oddly
    ''' formatted control text appears as-is; nothing here validates, parses or reformats a value.
    ''' </summary>
    Private Function InstaprintDetailString() As String
        ' Scratch buffer for one output line. It is replaced with a new builder after each line is
        ' copied into sMsg, so the next line starts empty instead of carrying the previous line's
        ' text.
        Dim s As New Text.StringBuilder
        ' Collects the finished lines in order; only this builder's contents are returned.
        Dim sMsg As New Text.StringBuilder
        ' Number of leading spaces for the current heading, recomputed before each heading from
        ' that heading's length.
        Dim nSpc As Integer = 0
        ' Holds each heading so its length can be measured before the padding is worked out.
        Dim sHead As String

        ' Left margin shared by the bracket-table header lines and data rows, so the header words
        ' and the padded figures sit in the same columns.
        Dim sIndent As String = "          " ' 10 spaces - good for indentation

        ' Leading blank line, placed ahead of the first page caption.
        sMsg.AppendLine()

        sHead = "Page 1 - " & Me.TabPage1.Text
        ' Right-aligns the caption: the padding is 93 minus the heading length, so the last
        ' character falls in column 93. For example, a 20-character tab caption makes sHead 29
        ' characters, and 64 spaces go in front. A caption that pushes sHead past 93 characters
        ' makes the count negative, and Space throws an ArgumentException for a negative length.
        nSpc = 93 - sHead.Length
        ' The padding and heading are assembled in s first, and then copied into sMsg as one
        ' complete line.
        s.Append(Space(nSpc)) : s.Append(sHead)
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        ' 93 character line, line is centered
        sHead = "Tables 1/2 - Low Income Exemption Table / Estimated Deduction Table (Annual)"
        ' Centering halves the leftover width. The division yields a Double, and CInt rounds exact
        ' halves to the even integer. This title is 76 characters, so (93 - 76) / 2 = 8.5, which
        ' rounds to 8 leading spaces. That leaves the extra space on the right.
        nSpc = CInt((93 - sHead.Length) / 2)
        s.Append(Space(nSpc)) : s.Append(sHead)
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        ' Every label in this block is exactly 40 characters, so the colons line up. Each value is
        ' then right-aligned in a 9-character field ending at column 49; for example, a
        ' 5-character value gets 4 spaces in front. PadLeft never truncates, so a value longer
        ' than 9 characters runs past column 49. The CType cast throws InvalidCastException if the
        ' control is not a TextBox.
        s.Append("                                Single: ") : s.Append(CType(Me.qmbTxsit05LowIncS, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        ' The leading spaces pad this label to the same 40 characters as the Single line, keeping
        ' its value under the one above.
        s.Append("     Married with '0' or '1' allowance: ") : s.Append(CType(Me.qmbTxsit05LowIncM1, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append("   Married with '2' or more allowances: ") : s.Append(CType(Me.qmbTxsit05LowIncM2, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append("           Unmarried head of household: ") : s.Append(CType(Me.qmbTxsit05LowIncH, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        ' This line reads a different control from the four status lines above it, but keeps the
        ' same 40-character label and 9-character value layout.
        s.Append("   Amount for '1' additional allowance: ") : s.Append(CType(Me.qmbTxsit05EstDed, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        ' Blank separator between the two table blocks.
        sMsg.AppendLine()
        s = New Text.StringBuilder

        sHead = "Tables 3/4 - Standard Deduction Table / Personal Exemption Credit  (Annual)"
        ' Same centering rule as above. This title is 75 characters, so (93 - 75) / 2 = 9 exactly,
        ' leaving 9 spaces on each side.
        nSpc = CInt((93 - sHead.Length) / 2)
        s.Append(Space(nSpc)) : s.Append(sHead)
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        ' This block repeats the label text and layout of the first block, but each line reads the
        ' matching control for this table. The labels must stay 40 characters wide for these
        ' values to line up with those printed above.
        s.Append("                                Single: ") : s.Append(CType(Me.qmbTxsit05StdDedS, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append("     Married with '0' or '1' allowance: ") : s.Append(CType(Me.qmbTxsit05StdDedM1, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append("   Married with '2' or more allowances: ") : s.Append(CType(Me.qmbTxsit05StdDedM2, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append("           Unmarried head of household: ") : s.Append(CType(Me.qmbTxsit05StdDedH, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        ' Last value line of the page 1 section; its label is also padded to 40 characters before
        ' the 9-character value.
        s.Append("    Amount of credit for '1' allowance: ") : s.Append(CType(Me.qmbTxsit05TaxCredit, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        ' pg 2 --
        sMsg.AppendLine()

        ' Page 2 caption, right-aligned by the same rule and subject to the same 93-character
        ' limit as page 1.
        sHead = "Page 2 - " & Me.TabPage2.Text
        nSpc = 93 - sHead.Length
        s.Append(Space(nSpc)) : s.Append(sHead)
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        sHead = "Method B---Exact Calculation Method (Annual Payroll Period)"
        ' This title is 59 characters, so (93 - 59) / 2 = 17 spaces go before it.
        nSpc = CInt((93 - sHead.Length) / 2)
        s.Append(Space(nSpc)) : s.Append(sHead)
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        sMsg.AppendLine()

        ' Group heading for the first ten bracket rows. It uses a fixed three-space indent rather
        ' than sIndent, so it starts left of the table columns.
        s.Append("   SINGLE persons, dual income married, or married with multiple employers")
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        ' These three header lines are fixed text whose word positions match the field widths in
        ' the data rows below. Changing any row width means respacing these headers to keep the
        ' columns aligned.
        s.Append(sIndent & "If taxable             The computed tax is...")
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        ' The dashes sit over the two right-hand columns, which together describe the computed
        ' amount.
        s.Append(sIndent & "income is...           -----------------------------")
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        ' The data rows under this line lay out their fields as follows: the Over value in 7
        ' characters, a 2-space gap, then the upper limit in 7. A 7-space gap follows, then the
        ' percentage in 5 and the literal "%   ". Next comes the Over value again in 7, the
        ' literal " +  ", and the base amount in 9.
        s.Append(sIndent & "Over    But not over   Of amount over..    Plus")
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        ' Each bracket row reads one numbered set of controls; this row uses suffix 0, and page 2
        ' uses suffixes 0 through 9. The same Over control fills both the first column and the "Of
        ' amount over.." column, so one value appears twice per row. With the 10-space margin, a
        ' row is 10+7+2+7+7+5+4+7+4+9 = 62 characters when no value overflows its field.
        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over0, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver0, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        ' The percent sign is literal text appended after the value, so whatever the control holds
        ' is printed followed by "%". A 5-character field fits a value such as 12.34 without
        ' pushing later columns right.
        s.Append(CType(Me.qmbTxsit05TaxPct0, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over0, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase0, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        ' Each later row follows the same pattern with the next suffix. A new row must change all
        ' five suffixes, including the second Over reference, or it will print another row's
        ' figures.
        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over1, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver1, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct1, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over1, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase1, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over2, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver2, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct2, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over2, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase2, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over3, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver3, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct3, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over3, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase3, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over4, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver4, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct4, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over4, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase4, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over5, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver5, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct5, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over5, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase5, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over6, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver6, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct6, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over6, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase6, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over7, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver7, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct7, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over7, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase7, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over8, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver8, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct8, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over8, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase8, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        ' Suffix 9 is the last row on page 2; suffix 10 starts the rows on the next page.
        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over9, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver9, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct9, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over9, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase9, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        ' Blank line closing page 2's rows before the page 3 caption.
        sMsg.AppendLine()

        ' pg 3 --
        sHead = "Page 3 - " & Me.TabPage3.Text
        ' Page 3 caption, right-aligned by the same 93-column rule and the same length limit.
        nSpc = 93 - sHead.Length
        s.Append(Space(nSpc)) : s.Append(sHead)
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        ' Unlike page 2, this section has no centered title and no blank line between the caption
        ' and the group heading.
        s.Append("   MARRIED persons")
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        ' These header lines repeat page 2's text exactly, so the columns match from page to page.
        s.Append(sIndent & "If taxable             The computed tax is...")
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent & "income is...           -----------------------------")
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent & "Over    But not over   Of amount over..    Plus")
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        ' Page 3 rows read suffixes 10 through 19, with the same field widths and the repeated
        ' Over column as page 2.
        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over10, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver10, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct10, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over10, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase10, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over11, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver11, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct11, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over11, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase11, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over12, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver12, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct12, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over12, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase12, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over13, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver13, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct13, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over13, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase13, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over14, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver14, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct14, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over14, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase14, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over15, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver15, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct15, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over15, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase15, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over16, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver16, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct16, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over16, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase16, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over17, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver17, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct17, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over17, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase17, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over18, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver18, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct18, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over18, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase18, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        ' Suffix 19 is the last row for page 3; suffix 20 starts page 4.
        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over19, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver19, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct19, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over19, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase19, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        ' Blank separator before the page 4 caption.
        sMsg.AppendLine()

        ' pg 4
        sHead = "Page 4 - " & Me.TabPage4.Text
        ' Page 4 caption, right-aligned by the same 93-column rule and the same length limit.
        nSpc = 93 - sHead.Length
        s.Append(Space(nSpc)) : s.Append(sHead)
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        ' Group heading for the last ten rows, again with a three-space indent and no centered
        ' title above it.
        s.Append("   Head of Household")
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        ' Same three fixed header lines as pages 2 and 3, so all three bracket tables share column
        ' positions.
        s.Append(sIndent & "If taxable             The computed tax is...")
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent & "income is...           -----------------------------")
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent & "Over    But not over   Of amount over..    Plus")
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        ' Page 4 rows read suffixes 20 through 29, with the same widths and the same repeated Over
        ' value in the fourth column.
        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over20, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver20, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct20, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over20, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase20, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over21, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver21, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct21, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over21, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase21, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over22, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver22, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct22, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over22, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase22, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over23, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver23, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct23, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over23, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase23, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over24, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver24, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct24, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over24, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase24, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over25, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver25, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct25, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over25, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase25, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over26, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver26, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct26, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over26, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase26, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over27, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver27, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct27, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over27, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase27, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over28, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver28, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct28, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over28, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase28, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        ' Suffix 29 is the final bracket row in the report.
        s.Append(sIndent) : s.Append(CType(Me.qmbTxsit05Over29, TextBox).Text.PadLeft(7, " "c)) : s.Append("  ")
        s.Append(CType(Me.qmbTxsit05NotOver29, TextBox).Text.PadLeft(7, " "c)) : s.Append("       ")
        s.Append(CType(Me.qmbTxsit05TaxPct29, TextBox).Text.PadLeft(5, " "c)) : s.Append("%   ")
        s.Append(CType(Me.qmbTxsit05Over29, TextBox).Text.PadLeft(7, " "c)) : s.Append(" +  ")
        s.Append(CType(Me.qmbTxsit05TaxBase29, TextBox).Text.PadLeft(9, " "c))
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        ' Appending an empty string adds nothing, so the next line writes one trailing blank line
        ' to end the report.
        s.Append("")
        sMsg.AppendLine(s.ToString)
        s = New Text.StringBuilder

        ' Only sMsg is returned; the fresh builder left in s is empty and is simply discarded.
        Return sMsg.ToString
    End Function

#End Region

End Class
