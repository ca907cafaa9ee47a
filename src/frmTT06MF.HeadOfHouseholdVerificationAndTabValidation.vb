' Validates and tidies the tax-bracket tables on this form's tab pages, reading and writing the
' masked-box controls directly. VerifyPage4 finds where the page-4 table ends (rows 20 to 29) and
' zeroes every row after that end. It then fills each row's "Over" amount from the previous row's
' "But Not Over" amount and checks that amounts rise down the table, collecting messages in a
' StringBuilder. The tab Validating handlers call VerifyTaxTable and keep the user on a tab while
' it reports a failure. IsPage2Empty tests whether the page-2 entry fields all read as zero.
#Region " TT06MF Imports "

Imports TELTANORSystem.ConstantsAndStructures
Imports System.Math
Imports QSSNETShared.MathFunctions
Imports QSSNETShared.DateTimeFunctions

#End Region ' TT06MF Imports

Partial Public Class frmTT06MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region " Data Entry Verification "

#Region " Page 4 (Privileged, Local... ) "

    ''' <summary>
    ''' Returns a StringBuilder of error lines; zero length means page 4 passed. It also changes the
    ''' form: it zeroes the rows past the table end and rewrites the derived "Over" boxes and
    ''' labels, so it should only run when those edits are wanted. Rows are numbered 0 to 9 in
    ''' intLastRow, standing for controls 20 to 29.
    ''' </summary>
    Private Function VerifyPage4() As System.Text.StringBuilder

        ' Returned as-is when the page is empty, so callers always get an object to test, never
        ' Nothing.
        Dim sbResult As New System.Text.StringBuilder
        Dim strThisTot As String = ""

        ' 1. If the page is empty; do not display a message and return.
        If IsPage4Empty() Then Return sbResult

        ' Locate table end (entry of max value).
        Dim intLastRow As Integer = -1
        If CDbl("0" & qmbTxsit05NotOver29.Text) = OVER_NOTOVER_MAX Then intLastRow = 9
        If CDbl("0" & qmbTxsit05NotOver28.Text) = OVER_NOTOVER_MAX Then intLastRow = 8
        If CDbl("0" & qmbTxsit05NotOver27.Text) = OVER_NOTOVER_MAX Then intLastRow = 7
        If CDbl("0" & qmbTxsit05NotOver26.Text) = OVER_NOTOVER_MAX Then intLastRow = 6
        If CDbl("0" & qmbTxsit05NotOver25.Text) = OVER_NOTOVER_MAX Then intLastRow = 5
        If CDbl("0" & qmbTxsit05NotOver24.Text) = OVER_NOTOVER_MAX Then intLastRow = 4
        If CDbl("0" & qmbTxsit05NotOver23.Text) = OVER_NOTOVER_MAX Then intLastRow = 3
        If CDbl("0" & qmbTxsit05NotOver22.Text) = OVER_NOTOVER_MAX Then intLastRow = 2
        If CDbl("0" & qmbTxsit05NotOver21.Text) = OVER_NOTOVER_MAX Then intLastRow = 1
        If CDbl("0" & qmbTxsit05NotOver20.Text) = OVER_NOTOVER_MAX Then intLastRow = 0

        ' No row reached the maximum, so no clearing or "Over" derivation is done. Every later
        ' check needs intLastRow > 0, so this message is the only one produced in that case.
        If intLastRow = -1 Then
            sbResult.AppendLine("The final table entry value must be: 999,999!")
        Else
            ' Clear the rows after the table end.
            Select Case intLastRow
                ' Each case zeroes the NotOver, TaxBase and TaxPct boxes of every row after the
                ' end row; rows up to and including it are kept. Case 0 keeps only row 20. There
                ' is no case 9 because row 29 has nothing after it.
                Case 0
                    qmbTxsit05NotOver21.ClipText = "0"
                    qmbTxsit05NotOver22.ClipText = "0"
                    qmbTxsit05NotOver23.ClipText = "0"
                    qmbTxsit05NotOver24.ClipText = "0"
                    qmbTxsit05NotOver25.ClipText = "0"
                    qmbTxsit05NotOver26.ClipText = "0"
                    qmbTxsit05NotOver27.ClipText = "0"
                    qmbTxsit05NotOver28.ClipText = "0"
                    qmbTxsit05NotOver29.ClipText = "0"
                    qmbTxsit05TaxBase21.ClipText = "0"
                    qmbTxsit05TaxBase22.ClipText = "0"
                    qmbTxsit05TaxBase23.ClipText = "0"
                    qmbTxsit05TaxBase24.ClipText = "0"
                    qmbTxsit05TaxBase25.ClipText = "0"
                    qmbTxsit05TaxBase26.ClipText = "0"
                    qmbTxsit05TaxBase27.ClipText = "0"
                    qmbTxsit05TaxBase28.ClipText = "0"
                    qmbTxsit05TaxBase29.ClipText = "0"
                    qmbTxsit05TaxPct21.ClipText = "0"
                    qmbTxsit05TaxPct22.ClipText = "0"
                    qmbTxsit05TaxPct23.ClipText = "0"
                    qmbTxsit05TaxPct24.ClipText = "0"
                    qmbTxsit05TaxPct25.ClipText = "0"
                    qmbTxsit05TaxPct26.ClipText = "0"
                    qmbTxsit05TaxPct27.ClipText = "0"
                    qmbTxsit05TaxPct28.ClipText = "0"
                    qmbTxsit05TaxPct29.ClipText = "0"
                Case 1
                    qmbTxsit05NotOver22.ClipText = "0"
                    qmbTxsit05NotOver23.ClipText = "0"
                    qmbTxsit05NotOver24.ClipText = "0"
                    qmbTxsit05NotOver25.ClipText = "0"
                    qmbTxsit05NotOver26.ClipText = "0"
                    qmbTxsit05NotOver27.ClipText = "0"
                    qmbTxsit05NotOver28.ClipText = "0"
                    qmbTxsit05NotOver29.ClipText = "0"
                    qmbTxsit05TaxBase22.ClipText = "0"
                    qmbTxsit05TaxBase23.ClipText = "0"
                    qmbTxsit05TaxBase24.ClipText = "0"
                    qmbTxsit05TaxBase25.ClipText = "0"
                    qmbTxsit05TaxBase26.ClipText = "0"
                    qmbTxsit05TaxBase27.ClipText = "0"
                    qmbTxsit05TaxBase28.ClipText = "0"
                    qmbTxsit05TaxBase29.ClipText = "0"
                    qmbTxsit05TaxPct22.ClipText = "0"
                    qmbTxsit05TaxPct23.ClipText = "0"
                    qmbTxsit05TaxPct24.ClipText = "0"
                    qmbTxsit05TaxPct25.ClipText = "0"
                    qmbTxsit05TaxPct26.ClipText = "0"
                    qmbTxsit05TaxPct27.ClipText = "0"
                    qmbTxsit05TaxPct28.ClipText = "0"
                    qmbTxsit05TaxPct29.ClipText = "0"
                Case 2
                    qmbTxsit05NotOver23.ClipText = "0"
                    qmbTxsit05NotOver24.ClipText = "0"
                    qmbTxsit05NotOver25.ClipText = "0"
                    qmbTxsit05NotOver26.ClipText = "0"
                    qmbTxsit05NotOver27.ClipText = "0"
                    qmbTxsit05NotOver28.ClipText = "0"
                    qmbTxsit05NotOver29.ClipText = "0"
                    qmbTxsit05TaxBase23.ClipText = "0"
                    qmbTxsit05TaxBase24.ClipText = "0"
                    qmbTxsit05TaxBase25.ClipText = "0"
                    qmbTxsit05TaxBase26.ClipText = "0"
                    qmbTxsit05TaxBase27.ClipText = "0"
                    qmbTxsit05TaxBase28.ClipText = "0"
                    qmbTxsit05TaxBase29.ClipText = "0"
                    qmbTxsit05TaxPct23.ClipText = "0"
                    qmbTxsit05TaxPct24.ClipText = "0"
                    qmbTxsit05TaxPct25.ClipText = "0"
                    qmbTxsit05TaxPct26.ClipText = "0"
                    qmbTxsit05TaxPct27.ClipText = "0"
                    qmbTxsit05TaxPct28.ClipText = "0"
                    qmbTxsit05TaxPct29.ClipText = "0"
                Case 3
                    qmbTxsit05NotOver24.ClipText = "0"
                    qmbTxsit05NotOver25.ClipText = "0"
                    qmbTxsit05NotOver26.ClipText = "0"
                    qmbTxsit05NotOver27.ClipText = "0"
                    qmbTxsit05NotOver28.ClipText = "0"
                    qmbTxsit05NotOver29.ClipText = "0"
                    qmbTxsit05TaxBase24.ClipText = "0"
                    qmbTxsit05TaxBase25.ClipText = "0"
                    qmbTxsit05TaxBase26.ClipText = "0"
                    qmbTxsit05TaxBase27.ClipText = "0"
                    qmbTxsit05TaxBase28.ClipText = "0"
                    qmbTxsit05TaxBase29.ClipText = "0"
                    qmbTxsit05TaxPct24.ClipText = "0"
                    qmbTxsit05TaxPct25.ClipText = "0"
                    qmbTxsit05TaxPct26.ClipText = "0"
                    qmbTxsit05TaxPct27.ClipText = "0"
                    qmbTxsit05TaxPct28.ClipText = "0"
                    qmbTxsit05TaxPct29.ClipText = "0"
                Case 4
                    qmbTxsit05NotOver25.ClipText = "0"
                    qmbTxsit05NotOver26.ClipText = "0"
                    qmbTxsit05NotOver27.ClipText = "0"
                    qmbTxsit05NotOver28.ClipText = "0"
                    qmbTxsit05NotOver29.ClipText = "0"
                    qmbTxsit05TaxBase25.ClipText = "0"
                    qmbTxsit05TaxBase26.ClipText = "0"
                    qmbTxsit05TaxBase27.ClipText = "0"
                    qmbTxsit05TaxBase28.ClipText = "0"
                    qmbTxsit05TaxBase29.ClipText = "0"
                    qmbTxsit05TaxPct25.ClipText = "0"
                    qmbTxsit05TaxPct26.ClipText = "0"
                    qmbTxsit05TaxPct27.ClipText = "0"
                    qmbTxsit05TaxPct28.ClipText = "0"
                    qmbTxsit05TaxPct29.ClipText = "0"
                Case 5
                    qmbTxsit05NotOver26.ClipText = "0"
                    qmbTxsit05NotOver27.ClipText = "0"
                    qmbTxsit05NotOver28.ClipText = "0"
                    qmbTxsit05NotOver29.ClipText = "0"
                    qmbTxsit05TaxBase26.ClipText = "0"
                    qmbTxsit05TaxBase27.ClipText = "0"
                    qmbTxsit05TaxBase28.ClipText = "0"
                    qmbTxsit05TaxBase29.ClipText = "0"
                    qmbTxsit05TaxPct26.ClipText = "0"
                    qmbTxsit05TaxPct27.ClipText = "0"
                    qmbTxsit05TaxPct28.ClipText = "0"
                    qmbTxsit05TaxPct29.ClipText = "0"
                Case 6
                    qmbTxsit05NotOver27.ClipText = "0"
                    qmbTxsit05NotOver28.ClipText = "0"
                    qmbTxsit05NotOver29.ClipText = "0"
                    qmbTxsit05TaxBase27.ClipText = "0"
                    qmbTxsit05TaxBase28.ClipText = "0"
                    qmbTxsit05TaxBase29.ClipText = "0"
                    qmbTxsit05TaxPct27.ClipText = "0"
                    qmbTxsit05TaxPct28.ClipText = "0"
                    qmbTxsit05TaxPct29.ClipText = "0"
                Case 7
                    qmbTxsit05NotOver28.ClipText = "0"
                    qmbTxsit05NotOver29.ClipText = "0"
                    qmbTxsit05TaxBase28.ClipText = "0"
                    qmbTxsit05TaxBase29.ClipText = "0"
                    qmbTxsit05TaxPct28.ClipText = "0"
                    qmbTxsit05TaxPct29.ClipText = "0"
                Case 8
                    qmbTxsit05NotOver29.ClipText = "0"
                    qmbTxsit05TaxBase29.ClipText = "0"
                    qmbTxsit05TaxPct29.ClipText = "0"
            End Select

            ' Fill in the "Over" amounts from the previous row.
            If intLastRow > 0 Then
                ' Each row's "Over" is the "But Not Over" of the row before it, but only inside
                ' the table. For intLastRow = 3, Over21 to Over23 take NotOver20 to NotOver22, and
                ' Over24 to Over29 are set to "0". Row 20 has no earlier row, so its Over box is
                ' not touched here.
                qmbTxsit05Over21.ClipText = qmbTxsit05NotOver20.Text
            Else
                qmbTxsit05Over21.ClipText = "0"
            End If
            If intLastRow > 1 Then
                qmbTxsit05Over22.ClipText = qmbTxsit05NotOver21.Text
            Else
                qmbTxsit05Over22.ClipText = "0"
            End If
            If intLastRow > 2 Then
                qmbTxsit05Over23.ClipText = qmbTxsit05NotOver22.Text
            Else
                qmbTxsit05Over23.ClipText = "0"
            End If
            If intLastRow > 3 Then
                qmbTxsit05Over24.ClipText = qmbTxsit05NotOver23.Text
            Else
                qmbTxsit05Over24.ClipText = "0"
            End If
            If intLastRow > 4 Then
                qmbTxsit05Over25.ClipText = qmbTxsit05NotOver24.Text
            Else
                qmbTxsit05Over25.ClipText = "0"
            End If
            If intLastRow > 5 Then
                qmbTxsit05Over26.ClipText = qmbTxsit05NotOver25.Text
            Else
                qmbTxsit05Over26.ClipText = "0"
            End If
            If intLastRow > 6 Then
                qmbTxsit05Over27.ClipText = qmbTxsit05NotOver26.Text
            Else
                qmbTxsit05Over27.ClipText = "0"
            End If
            If intLastRow > 7 Then
                qmbTxsit05Over28.ClipText = qmbTxsit05NotOver27.Text
            Else
                qmbTxsit05Over28.ClipText = "0"
            End If
            If intLastRow > 8 Then
                qmbTxsit05Over29.ClipText = qmbTxsit05NotOver28.Text
            Else
                qmbTxsit05Over29.ClipText = "0"
            End If

            ' Copies each derived Over box into its matching label so the shown value follows the
            ' box just rewritten.
            qlTxsit05Over21.Text = qmbTxsit05Over21.Text
            qlTxsit05Over22.Text = qmbTxsit05Over22.Text
            qlTxsit05Over23.Text = qmbTxsit05Over23.Text
            qlTxsit05Over24.Text = qmbTxsit05Over24.Text
            qlTxsit05Over25.Text = qmbTxsit05Over25.Text
            qlTxsit05Over26.Text = qmbTxsit05Over26.Text
            qlTxsit05Over27.Text = qmbTxsit05Over27.Text
            qlTxsit05Over28.Text = qmbTxsit05Over28.Text
            qlTxsit05Over29.Text = qmbTxsit05Over29.Text
        End If

        ' One message is shared by every branch of the following ElseIf chain.
        strThisTot = "'But Not Over-' must INCREASE in value as you move down the table!"

        '--------------------------------------------------------------------------------
        ' Verify entries pertains to "But Not Over" amounts.
        '--------------------------------------------------------------------------------
        If intLastRow > 0 AndAlso CDbl("0" & qmbTxsit05NotOver21.Text) <= CDbl("0" & qmbTxsit05NotOver20.Text) Then
            ' The chain stops at the first pair that is out of order, so at most one "But Not
            ' Over" message is added, however many pairs fail. The test uses <=, so equal
            ' neighbours also fail: NotOver20 = 10000 and NotOver21 = 10000 adds the message. Only
            ' pairs inside the table are compared, since each branch needs intLastRow above the
            ' lower row's index.
            sbResult.AppendLine(strThisTot)
        ElseIf intLastRow > 1 AndAlso CDbl("0" & qmbTxsit05NotOver22.Text) <= CDbl("0" & qmbTxsit05NotOver21.Text) Then
            sbResult.AppendLine(strThisTot)
        ElseIf intLastRow > 2 AndAlso CDbl("0" & qmbTxsit05NotOver23.Text) <= CDbl("0" & qmbTxsit05NotOver22.Text) Then
            sbResult.AppendLine(strThisTot)
        ElseIf intLastRow > 3 AndAlso CDbl("0" & qmbTxsit05NotOver24.Text) <= CDbl("0" & qmbTxsit05NotOver23.Text) Then
            sbResult.AppendLine(strThisTot)
        ElseIf intLastRow > 4 AndAlso CDbl("0" & qmbTxsit05NotOver25.Text) <= CDbl("0" & qmbTxsit05NotOver24.Text) Then
            sbResult.AppendLine(strThisTot)
        ElseIf intLastRow > 5 AndAlso CDbl("0" & qmbTxsit05NotOver26.Text) <= CDbl("0" & qmbTxsit05NotOver25.Text) Then
            sbResult.AppendLine(strThisTot)
        ElseIf intLastRow > 6 AndAlso CDbl("0" & qmbTxsit05NotOver27.Text) <= CDbl("0" & qmbTxsit05NotOver26.Text) Then
            sbResult.AppendLine(strThisTot)
        ElseIf intLastRow > 7 AndAlso CDbl("0" & qmbTxsit05NotOver28.Text) <= CDbl("0" & qmbTxsit05NotOver27.Text) Then
            sbResult.AppendLine(strThisTot)
        ElseIf intLastRow > 8 AndAlso CDbl("0" & qmbTxsit05NotOver29.Text) <= CDbl("0" & qmbTxsit05NotOver28.Text) Then
            sbResult.AppendLine(strThisTot)
        End If

        ' Verify tax amounts.
        strThisTot = "Tax amounts must INCREASE in value as you move down the table!"

        ' Same stepwise rule for the TaxBase column, starting from TaxBase20 and again adding at
        ' most one message. The TaxPct column is not compared here. With intLastRow = 0 no pair
        ' qualifies, so a one-row table passes both checks.
        If intLastRow > 0 AndAlso CDbl("0" & qmbTxsit05TaxBase21.Text) <= CDbl("0" & qmbTxsit05TaxBase20.Text) Then
            sbResult.AppendLine(strThisTot)
        ElseIf intLastRow > 1 AndAlso CDbl("0" & qmbTxsit05TaxBase22.Text) <= CDbl("0" & qmbTxsit05TaxBase21.Text) Then
            sbResult.AppendLine(strThisTot)
        ElseIf intLastRow > 2 AndAlso CDbl("0" & qmbTxsit05TaxBase23.Text) <= CDbl("0" & qmbTxsit05TaxBase22.Text) Then
            sbResult.AppendLine(strThisTot)
        ElseIf intLastRow > 3 AndAlso CDbl("0" & qmbTxsit05TaxBase24.Text) <= CDbl("0" & qmbTxsit05TaxBase23.Text) Then
            sbResult.AppendLine(strThisTot)
        ElseIf intLastRow > 4 AndAlso CDbl("0" & qmbTxsit05TaxBase25.Text) <= CDbl("0" & qmbTxsit05TaxBase24.Text) Then
            sbResult.AppendLine(strThisTot)
        ElseIf intLastRow > 5 AndAlso CDbl("0" & qmbTxsit05TaxBase26.Text) <= CDbl("0" & qmbTxsit05TaxBase25.Text) Then
            sbResult.AppendLine(strThisTot)
        ElseIf intLastRow > 6 AndAlso CDbl("0" & qmbTxsit05TaxBase27.Text) <= CDbl("0" & qmbTxsit05TaxBase26.Text) Then
            sbResult.AppendLine(strThisTot)
        ElseIf intLastRow > 7 AndAlso CDbl("0" & qmbTxsit05TaxBase28.Text) <= CDbl("0" & qmbTxsit05TaxBase27.Text) Then
            sbResult.AppendLine(strThisTot)
        ElseIf intLastRow > 8 AndAlso CDbl("0" & qmbTxsit05TaxBase29.Text) <= CDbl("0" & qmbTxsit05TaxBase28.Text) Then
            sbResult.AppendLine(strThisTot)
        End If

        ' Return error message (if any).
        Return sbResult
    End Function

#End Region ' Page 4

#End Region ' Data Entry Verification

#Region " Tax Table Control Validation "

    ''' <summary>
    ''' Runs when focus leaves tab page 2. If VerifyTaxTable returns False, it shows the message and
    ''' sets e.Cancel, which keeps the user on the tab until the data passes. VerifyTaxTable is
    ''' given "Page2" and fills message ByRef with the text to show.
    ''' </summary>
    Private Sub TabPage2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TabPage2.Validating

        ' In display mode nothing is editable, so validation is skipped and e.Cancel stays False,
        ' letting the tab change.
        If Me.Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ModeDisplay Then Return

        Dim message As String = ""
        Dim strPAGE As String = "Page2"

        ' Shows a status text first, so the user sees activity while VerifyTaxTable runs.
        DisplayMessage("Validating Page 2 ...")

        ' 2. Check data entries and ask the user to correct the data entries if he/she tries to move away from the tabpage.
        If Not VerifyTaxTable(strPAGE, message) Then
            MessageBox.Show(message)
            e.Cancel = True
        End If
        ' Runs whether or not the check failed, replacing the "Validating" status. Carriage-return
        ' and line-feed pairs become two spaces so a multi-line message fits one line; on success
        ' the status shows whatever message VerifyTaxTable left, which may be empty.
        DisplayMessage(Replace(message, Microsoft.VisualBasic.ChrW(13) & Microsoft.VisualBasic.ChrW(10), "  "))

    End Sub

    ''' <summary>
    ''' Same flow as the page-2 handler, passing "Page3" to VerifyTaxTable.
    ''' </summary>
    Private Sub TabPage3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TabPage3.Validating

        ' Display mode skips validation and leaves e.Cancel False.
        If Me.Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ModeDisplay Then Return
        Dim message As String = ""
        Dim strPAGE As String = "Page3"

        DisplayMessage("Validating Page 3 ...")

        ' 2. Check data entries and ask the user to correct the data entries if he/she tries to move away from this page.
        If Not VerifyTaxTable(strPAGE, message) Then
            MessageBox.Show(message)
            DisplayMessage(Replace(message, Microsoft.VisualBasic.ChrW(13) & Microsoft.VisualBasic.ChrW(10), ".  "))
            e.Cancel = True
        End If
        ' Last status update for page 3, made on success and failure alike.
        DisplayMessage(Replace(message, Microsoft.VisualBasic.ChrW(13) & Microsoft.VisualBasic.ChrW(10), "  "))

    End Sub

    ''' <summary>
    ''' Same flow as the page-3 handler, passing "Page4" to VerifyTaxTable.
    ''' </summary>
    Private Sub TabPage4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TabPage4.Validating

        ' Display mode skips validation and leaves e.Cancel False.
        If Me.Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ModeDisplay Then Return
        Dim message As String = ""
        Dim strPAGE As String = "Page4"

        DisplayMessage("Validating Page 4 ...")

        ' 2. Check data entries and ask the user to correct the data entries if he/she tries to move away from this page.
        If Not VerifyTaxTable(strPAGE, message) Then
            MessageBox.Show(message)
            DisplayMessage(Replace(message, Microsoft.VisualBasic.ChrW(13) & Microsoft.VisualBasic.ChrW(10), ".  "))
            e.Cancel = True
        End If
        ' Last status update for page 4, made whether or not the check failed.
        DisplayMessage(Replace(message, Microsoft.VisualBasic.ChrW(13) & Microsoft.VisualBasic.ChrW(10), "  "))

    End Sub

#End Region ' Tax Table Control Validation

#Region " Entry Field Validation "

#Region " Page 2: Computed values "

    ''' <summary>
    ''' Returns True only when every field it tests reads as zero: NotOver0 to NotOver9, TaxBase2 to
    ''' TaxBase9 and TaxPct1 to TaxPct9. Blank text counts as zero because of the "0" in front. The
    ''' first nonzero field ends the nesting and falls through to Return False. Fields outside those
    ''' ranges on the page are not read.
    ''' </summary>
    Private Function IsPage2Empty() As Boolean
        ' Returns True if all of the tables on the specified page are empty.

        If CDbl("0" & qmbTxsit05NotOver0.Text) = 0 Then
            ' Each level is entered only when the field above it was zero, so the order of nesting
            ' does not change the result, only how many fields are read.
            If CDbl("0" & qmbTxsit05NotOver1.Text) = 0 Then
                If CDbl("0" & qmbTxsit05NotOver2.Text) = 0 Then
                    If CDbl("0" & qmbTxsit05NotOver3.Text) = 0 Then
                        If CDbl("0" & qmbTxsit05NotOver4.Text) = 0 Then
                            If CDbl("0" & qmbTxsit05NotOver5.Text) = 0 Then
                                If CDbl("0" & qmbTxsit05NotOver6.Text) = 0 Then
                                    If CDbl("0" & qmbTxsit05NotOver7.Text) = 0 Then
                                        If CDbl("0" & qmbTxsit05NotOver8.Text) = 0 Then
                                            If CDbl("0" & qmbTxsit05NotOver9.Text) = 0 Then
                                                ' Taxable Base Validation
                                                If CDbl("0" & qmbTxsit05TaxBase2.Text) = 0 Then
                                                    ' TaxBase2 was tested just above; the TaxBase checks
                                                    ' go up to TaxBase9 and leave out TaxBase0 and
                                                    ' TaxBase1.
                                                    If CDbl("0" & qmbTxsit05TaxBase3.Text) = 0 Then
                                                        If CDbl("0" & qmbTxsit05TaxBase4.Text) = 0 Then
                                                            If CDbl("0" & qmbTxsit05TaxBase5.Text) = 0 Then
                                                                If CDbl("0" & qmbTxsit05TaxBase6.Text) = 0 Then
                                                                    If CDbl("0" & qmbTxsit05TaxBase7.Text) = 0 Then
                                                                        If CDbl("0" & qmbTxsit05TaxBase8.Text) = 0 Then
                                                                            If CDbl("0" & qmbTxsit05TaxBase9.Text) = 0 Then
                                                                                ' The percentage checks start at TaxPct1; TaxPct0 is
                                                                                ' not examined.
                                                                                If CDbl("0" & qmbTxsit05TaxPct1.Text) = 0 Then
                                                                                    If CDbl("0" & qmbTxsit05TaxPct2.Text) = 0 Then
                                                                                        If CDbl("0" & qmbTxsit05TaxPct3.Text) = 0 Then
                                                                                            If CDbl("0" & qmbTxsit05TaxPct4.Text) = 0 Then
                                                                                                If CDbl("0" & qmbTxsit05TaxPct5.Text) = 0 Then
                                                                                                    If CDbl("0" & qmbTxsit05TaxPct6.Text) = 0 Then
                                                                                                        If CDbl("0" & qmbTxsit05TaxPct7.Text) = 0 Then
                                                                                                            If CDbl("0" & qmbTxsit05TaxPct8.Text) = 0 Then
                                                                                                                If CDbl("0" & qmbTxsit05TaxPct9.Text) = 0 Then
                                                                                                                    ' Reached only after all 27 tested fields read as
                                                                                                                    ' zero.
                                                                                                                    Return True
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
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' The page is not empty.
        Return False
    End Function

#End Region ' Page 2

#End Region ' Entry Field Validation

End Class
