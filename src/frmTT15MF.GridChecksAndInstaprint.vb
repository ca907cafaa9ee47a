' Partial form code that sets up and checks the single and married tax-bracket grids and the rate
' text boxes on four tabs, and builds a fixed-width plain-text printout of those values. The
' EditingControlShowing handlers set the money editor's format and limits for each bracket column.
' The CellValidated handlers and the Verify functions copy each row's low bound into the hidden
' _GRD_OVER column. The Verify functions stop at the first failing field, switch to its tab, point
' at the control and show one message. For printing, Instaprint asks InspectDetailString for the
' text, which joins InstaprintHeaderString and InstaprintDetailString; both lay text out on a
' 93-column line.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORNetCustomProperties
Imports TELTANORSystem.GUI.Controls

Partial Public Class frmTT15MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region " Constants"

#End Region

    ''' <summary>
    ''' Sets up the money editor for the married grid's current column each time editing begins.
    ''' Bracket bounds are whole dollars with commas, up to OVER_NOTOVER_MAX and 6 typed characters.
    ''' The withholding amount has two decimals and up to 8 characters. The percent has two decimals
    ''' and up to 5 characters. No column allows negatives. qgrdSingle_EditingControlShowing uses
    ''' the same settings, so change both together.
    ''' </summary>
    Private Sub qgrdMarried_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles qgrdMarried.EditingControlShowing
        Select Case qgrdMarried.CurrentCell.ColumnIndex
            Case _GRD_LOW, _GRD_HIGH 'Married  Over, But not over
                ' Settings are applied to the editor shown for this one edit, so other columns
                ' keep their own format.
                Dim _txtNew As TELTANORMoneyTextBoxEditingControl = TryCast(e.Control, TELTANORMoneyTextBoxEditingControl)
                With _txtNew
                    .DisplayZeroWhenEmpty = True
                    .DisplayDollarSign = False
                    .DisplayCommas = True
                    .MoneyPrecision = 0
                    .MaxAmount = OVER_NOTOVER_MAX
                    .AllowNegativeNumbers = False
                    .MaxLength = 6
                End With
            Case _GRD_WITHHOLDING 'Married Of Amount over
                Dim _txtNew As TELTANORMoneyTextBoxEditingControl = TryCast(e.Control, TELTANORMoneyTextBoxEditingControl)
                With _txtNew
                    .DisplayZeroWhenEmpty = True
                    .DisplayDollarSign = False
                    .DisplayCommas = False
                    .MoneyPrecision = 2
                    .MaxAmount = DED_CRED_BASE_MAX
                    .AllowNegativeNumbers = False
                    .MaxLength = 8
                End With
            Case _GRD_PERCENT '% over
                Dim _txtNew As TELTANORMoneyTextBoxEditingControl = TryCast(e.Control, TELTANORMoneyTextBoxEditingControl)
                With _txtNew
                    .DisplayZeroWhenEmpty = True
                    .DisplayDollarSign = False
                    .DisplayCommas = False
                    .MoneyPrecision = 2
                    .MaxAmount = PCT_MAX
                    .AllowNegativeNumbers = False
                    .MaxLength = 5
                End With
        End Select
    End Sub

    ''' <summary>
    ''' Keeps the hidden _GRD_OVER column equal to the visible low bound as soon as a single-grid
    ''' cell passes validation, so the saved value follows the edit without waiting for
    ''' VerifySingle.
    ''' </summary>
    Private Sub qgrdSingle_CellValidated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles qgrdSingle.CellValidated
        Try
            Select Case e.ColumnIndex

                Case _GRD_LOW 'Column 0 is the 'over' value and column four is the hidden column used for comparing the a virtual over from the backend to the grid.
                    ' The value is stored as text. Any exception, such as ToString on a Nothing
                    ' value, is caught and ignored, so validation goes on.
                    qgrdSingle.Item(_GRD_OVER, e.RowIndex).Value = qgrdSingle.Item(_GRD_LOW, e.RowIndex).Value.ToString
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Married-grid twin of qgrdSingle_CellValidated: copies the low bound into the hidden
    ''' _GRD_OVER column as text and ignores any exception.
    ''' </summary>
    Private Sub qgrdMarried_CellValidated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles qgrdMarried.CellValidated
        Try
            Select Case e.ColumnIndex

                Case _GRD_LOW 'Column 0 is the 'over' value and column four is the hidden column used for comparing the a virtual over from the backend to the grid.
                    qgrdMarried.Item(_GRD_OVER, e.RowIndex).Value = qgrdMarried.Item(_GRD_LOW, e.RowIndex).Value.ToString
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Single-grid twin of qgrdMarried_EditingControlShowing, with the same precision, comma,
    ''' maximum and length rules for each column.
    ''' </summary>
    Private Sub qgrdSingle_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles qgrdSingle.EditingControlShowing
        Select Case qgrdSingle.CurrentCell.ColumnIndex
            Case _GRD_LOW, _GRD_HIGH 'Single  Over, But not over
                Dim _txtNew As TELTANORMoneyTextBoxEditingControl = TryCast(e.Control, TELTANORMoneyTextBoxEditingControl)
                With _txtNew
                    .DisplayZeroWhenEmpty = True
                    .DisplayDollarSign = False
                    .DisplayCommas = True
                    .MoneyPrecision = 0
                    .MaxAmount = OVER_NOTOVER_MAX
                    .AllowNegativeNumbers = False
                    .MaxLength = 6
                End With
            Case _GRD_WITHHOLDING 'Single Of Amount over
                Dim _txtNew As TELTANORMoneyTextBoxEditingControl = TryCast(e.Control, TELTANORMoneyTextBoxEditingControl)
                With _txtNew
                    .DisplayZeroWhenEmpty = True
                    .DisplayDollarSign = False
                    .DisplayCommas = False
                    .MoneyPrecision = 2
                    .MaxAmount = DED_CRED_BASE_MAX
                    .AllowNegativeNumbers = False
                    .MaxLength = 8
                End With
            Case _GRD_PERCENT '% over
                Dim _txtNew As TELTANORMoneyTextBoxEditingControl = TryCast(e.Control, TELTANORMoneyTextBoxEditingControl)
                With _txtNew
                    .DisplayZeroWhenEmpty = True
                    .DisplayDollarSign = False
                    .DisplayCommas = False
                    .MoneyPrecision = 2
                    .MaxAmount = PCT_MAX
                    .AllowNegativeNumbers = False
                    .MaxLength = 5
                End With
        End Select
    End Sub

    ''' <summary>
    ''' Checks the three required first-tab fields in order and returns False at the first empty
    ''' one, after switching to tab 0 and focusing it. Only an exactly empty Text fails; spaces
    ''' pass.
    ''' </summary>
    Private Function VerifyPageOne() As Boolean
        ' Validates the child controls before the Text values are read, so a value still being
        ' edited is checked in its final form.
        ValidateChildren()
        If qtxtSupRate.Text = "" Then
            TabControl1.SelectedIndex = 0
            qtxtSupRate.Focus()
            DisplayMessage("Suplemental Rate is required.")
            Return False
        ElseIf qtxtSingleAmountPerAllowance.Text = "" Then
            TabControl1.SelectedIndex = 0
            qtxtSingleAmountPerAllowance.Focus()
            DisplayMessage("Single Amount per withholding allowance is required.")
            Return False
        ElseIf qtxtMarriedAmountPerAllowance.Text = "" Then
            TabControl1.SelectedIndex = 0
            qtxtMarriedAmountPerAllowance.Focus()
            DisplayMessage("Married Amount per withholding allowance is required.")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Checks the single bracket table row by row and stops at the first broken rule. A row's low
    ''' bound must be below its high bound. From the second row on, a row that is not blank or zero
    ''' must start at the previous row's high bound. If any row has a low bound, some row's high
    ''' bound must equal OVER_NOTOVER_MAX. An empty grid passes. Example: rows 0-5,000 and
    ''' 5,000-OVER_NOTOVER_MAX pass; a second row starting at 4,000 fails.
    ''' </summary>
    Private Function VerifySingle() As Boolean
        Dim _irow As Integer
        'set bable to -1 so a later check can be done to see if the max value(999,999) has been entered.
        Dim _iOverMaxRow As Integer = -1
        ' True once any row has a non-empty low bound, so a completely blank table can pass the
        ' final check.
        Dim _bHasAnyData As Boolean = False
        For _irow = 0 To qgrdSingle.RowCount - 1
            'see if the grid has entered any information, no data is an ok scenario for this page.
            If qgrdSingle.Item(_GRD_LOW, _irow).Value.ToString <> "" Then
                _bHasAnyData = True
            End If

            ' The leading "0" makes an empty cell parse as 0 instead of throwing; "500" becomes
            ' "0500", which is still 500. The last matching row index is kept, but only whether
            ' one exists (-1 or not) is used later.
            If CDbl("0" & qgrdSingle.Item(_GRD_HIGH, _irow).Value.ToString) = OVER_NOTOVER_MAX Then
                _iOverMaxRow = _irow
            End If

            ' An empty high bound parses as 0, so any filled low bound paired with an empty high
            ' bound fails here. Example: low 500 with high 500, or low "0" with an empty high,
            ' both give low >= high.
            If qgrdSingle.Item(_GRD_LOW, _irow).Value.ToString <> "" AndAlso CDbl("0" & qgrdSingle.Item(_GRD_LOW, _irow).Value.ToString) >= CDbl("0" & qgrdSingle.Item(_GRD_HIGH, _irow).Value.ToString) Then
                TabControl1.SelectedIndex = 1
                qgrdSingle.CurrentCell = qgrdSingle.Item(_GRD_LOW, _irow)
                DisplayMessage("'Equal to or more than' value must less than the 'and less than' value. (" & qgrdSingle.Item(_GRD_HIGH, _irow).Value.ToString & ")")
                Return False
            End If

            ' Row 0 has no earlier row to chain from, so the continuity check starts at row 1.
            If _irow <> 0 Then
                ' Rows whose low and high are both empty or zero are skipped, which lets blank
                ' trailing rows pass.
                If ((qgrdSingle.Item(_GRD_LOW, _irow).Value.ToString <> "" AndAlso CDbl("0" & qgrdSingle.Item(_GRD_LOW, _irow).Value.ToString) <> 0.0) OrElse (qgrdSingle.Item(_GRD_HIGH, _irow).Value.ToString <> "" AndAlso CDbl("0" & qgrdSingle.Item(_GRD_HIGH, _irow).Value.ToString) <> 0.0)) Then
                    ' Each bracket must start exactly where the previous one ends. Example: row 0
                    ' ends at 5,000, so row 1's low must parse to 5,000.
                    If CDbl("0" & qgrdSingle.Item(_GRD_LOW, _irow).Value.ToString) <> CDbl("0" & qgrdSingle.Item(_GRD_HIGH, _irow - 1).Value.ToString) Then
                        TabControl1.SelectedIndex = 1
                        qgrdSingle.CurrentCell = qgrdSingle.Item(_GRD_LOW, _irow)
                        DisplayMessage("'Equal to or more than' value must be equal to the previous 'and less than' value. (" & qgrdSingle.Item(_GRD_HIGH, _irow - 1).Value.ToString & ")")
                        Return False
                    End If
                End If
            End If
            'move the left hand number the hidden column for saving purposes. Using the hidden column to compair is used for look up column issues
            qgrdSingle.Item(_GRD_OVER, _irow).Value = qgrdSingle.Item(_GRD_LOW, _irow).Value.ToString

        Next

        'if the max value(999,999) has not been entered stop the save
        If _iOverMaxRow = -1 AndAlso _bHasAnyData <> False Then
            TabControl1.SelectedIndex = 1
            DisplayMessage("The final table entry value must be: 999,999!")
            Return False
        End If

        Return True
    End Function


    ''' <summary>
    ''' Same rules as VerifySingle applied to qgrdMarried, reporting failures on tab 2 instead of
    ''' tab 1.
    ''' </summary>
    Private Function VerifyMarried() As Boolean

        Dim _irow As Integer
        'set bable to -1 so a later check can be done to see if the max value(999,999) has been entered.
        Dim _iOverMaxRow As Integer = -1
        Dim _bHasAnyData As Boolean = False
        For _irow = 0 To qgrdMarried.RowCount - 1
            'see if the grid has entered any information, no data is an ok scenario for this page.
            If qgrdMarried.Item(_GRD_LOW, _irow).Value.ToString <> "" Then
                _bHasAnyData = True
            End If

            ' Empty high cells become 0 through the "0" prefix. Only whether any row matched
            ' OVER_NOTOVER_MAX matters after the loop.
            If CDbl("0" & qgrdMarried.Item(_GRD_HIGH, _irow).Value.ToString) = OVER_NOTOVER_MAX Then
                _iOverMaxRow = _irow
            End If

            If qgrdMarried.Item(_GRD_LOW, _irow).Value.ToString <> "" AndAlso CDbl("0" & qgrdMarried.Item(_GRD_LOW, _irow).Value.ToString) >= CDbl("0" & qgrdMarried.Item(_GRD_HIGH, _irow).Value.ToString) Then
                TabControl1.SelectedIndex = 2
                qgrdMarried.CurrentCell = qgrdMarried.Item(_GRD_LOW, _irow)
                DisplayMessage("'Equal to or more than' value must less than the 'and less than' value. (" & qgrdMarried.Item(_GRD_HIGH, _irow).Value.ToString & ")")
                Return False
            End If

            ' From row 1 on, a non-blank row's low bound must equal the previous row's high bound.
            If _irow <> 0 Then
                If ((qgrdMarried.Item(_GRD_LOW, _irow).Value.ToString <> "" AndAlso CDbl("0" & qgrdMarried.Item(_GRD_LOW, _irow).Value.ToString) <> 0.0) OrElse (qgrdMarried.Item(_GRD_HIGH, _irow).Value.ToString <> "" AndAlso CDbl("0" & qgrdMarried.Item(_GRD_HIGH, _irow).Value.ToString) <> 0.0)) Then
                    If CDbl("0" & qgrdMarried.Item(_GRD_LOW, _irow).Value.ToString) <> CDbl("0" & qgrdMarried.Item(_GRD_HIGH, _irow - 1).Value.ToString) Then
                        TabControl1.SelectedIndex = 2
                        qgrdMarried.CurrentCell = qgrdMarried.Item(_GRD_LOW, _irow)
                        DisplayMessage("'Equal to or more than' value must be equal to the previous 'and less than' value. (" & qgrdMarried.Item(_GRD_HIGH, _irow - 1).Value.ToString & ")")
                        Return False
                    End If
                End If
            End If
            'move the left hand number the hidden column for saving purposes. Using the hidden column to compair is used for look up column issues
            qgrdMarried.Item(_GRD_OVER, _irow).Value = qgrdMarried.Item(_GRD_LOW, _irow).Value.ToString
        Next

        'if the max value(999,999) has not been entered stop the save
        If _iOverMaxRow = -1 AndAlso _bHasAnyData <> False Then
            TabControl1.SelectedIndex = 2
            DisplayMessage("The final table entry value must be: 999,999!")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Checks the ten required fourth-tab fields, the five single ones and then the five married
    ''' ones. Each failure switches to tab 3, focuses the field and returns False. Unlike
    ''' VerifyPageOne, it does not call ValidateChildren first, and only an exactly empty Text
    ''' counts as missing.
    ''' </summary>
    Private Function VerifyPage4() As Boolean
        'Check to see if all controls have been filled in
        If qtxtPage4SingleWithholding.Text = "" Then
            TabControl1.SelectedIndex = 3
            qtxtPage4SingleWithholding.Focus()
            DisplayMessage("Single Amount per withholding allowance is required.")
            Return False
        ElseIf qtxtPage4SingleBaseAllowance.Text = "" Then
            TabControl1.SelectedIndex = 3
            qtxtPage4SingleBaseAllowance.Focus()
            DisplayMessage("Single Base allowance is required.")
            Return False
        ElseIf qtxtPage4SingleBaseTax.Text = "" Then
            TabControl1.SelectedIndex = 3
            qtxtPage4SingleBaseTax.Focus()
            DisplayMessage("Single Base tax is required.")
            Return False
        ElseIf qtxtPage4SingleCreditWage.Text = "" Then
            TabControl1.SelectedIndex = 3
            qtxtPage4SingleCreditWage.Focus()
            DisplayMessage("Single Credit wage base is required.")
            Return False
        ElseIf qtxtPage4SingleCreditFactor.Text = "" Then
            TabControl1.SelectedIndex = 3
            qtxtPage4SingleCreditFactor.Focus()
            DisplayMessage("Single Credit factor is required.")
            Return False
        ElseIf qtxtPage4MarriedWithholding.Text = "" Then
            TabControl1.SelectedIndex = 3
            qtxtPage4MarriedWithholding.Focus()
            DisplayMessage("Married Amount per withholding allowance is required.")
            Return False
        ElseIf qtxtPage4MarriedBaseAllowance.Text = "" Then
            TabControl1.SelectedIndex = 3
            qtxtPage4MarriedBaseAllowance.Focus()
            DisplayMessage("Married Base allowance is required.")
            Return False
        ElseIf qtxtPage4MarriedBaseTax.Text = "" Then
            TabControl1.SelectedIndex = 3
            qtxtPage4MarriedBaseTax.Focus()
            DisplayMessage("Married Base tax is required.")
            Return False
        ElseIf qtxtPage4MarriedCreditWage.Text = "" Then
            TabControl1.SelectedIndex = 3
            qtxtPage4MarriedCreditWage.Focus()
            DisplayMessage("Married Credit wage base is required.")
            Return False
        ElseIf qtxtPage4MarriedCreditFactor.Text = "" Then
            TabControl1.SelectedIndex = 3
            qtxtPage4MarriedCreditFactor.Focus()
            DisplayMessage("Married Credit factor is required.")
            Return False
        End If

        Return True
    End Function

#Region "Insta Print"

    ''' <summary>
    ''' Builds the report text and hands it to the inpMain print control.
    ''' </summary>
    Private Sub Instaprint()
        'Use the user's temp folder if FileSaveLocation is blank
        If inpMain.FileSaveLocation Is Nothing OrElse inpMain.FileSaveLocation.Trim = "" Then
            inpMain.FileSaveLocation = TELTANORGlobal.TELTANORPathDataQCCUser & "\temp\"
        End If
        ' Clears the control first, so each call shows only the current report rather than adding
        ' to text from earlier calls.
        inpMain.ClearText()
        inpMain.AddLine(InspectDetailString(), 0)
        inpMain.ShowInstaPrint(False)
    End Sub

    ''' <summary>
    ''' Joins the header block and the detail block into one string, header first.
    ''' </summary>
    Private Function InspectDetailString() As String
        Dim _strbReport As New Text.StringBuilder
        _strbReport.Append(InstaprintHeaderString())
        Dim _sDetail As String = InstaprintDetailString()
        _strbReport.Append(_sDetail)

        Return _strbReport.ToString
    End Function

    ''' <summary>
    ''' Builds the body of the report, one line for each section heading, column caption and grid
    ''' row, on a 93-column layout. Page titles are right-aligned by padding with 93 minus their
    ''' length, so "Page 1 - " plus a 5-character tab caption (14 characters) gets 79 spaces.
    ''' Subtitles are centred with (93 - length) / 2. Assigning that Double to an Integer rounds
    ''' half to even, so a 60-character subtitle gets 16 spaces, not 17.
    ''' </summary>
    Private Function InstaprintDetailString() As String
        Dim _strbReportLine As New Text.StringBuilder
        Dim _strbDetailLines As New Text.StringBuilder
        Dim _iCenter As Integer = 0
        Dim _sCenterMe As String
        ' Ten spaces that indent the column captions and grid rows under the section headings.
        Dim _sTab As String = "          "

        _strbDetailLines.AppendLine()
        _sCenterMe = "Page 1 - " & TabPage1.Text
        _iCenter = 93 - (_sCenterMe.Length)
        _strbReportLine.Append(Space(_iCenter))
        _strbReportLine.Append(_sCenterMe)
        _strbDetailLines.AppendLine(_strbReportLine.ToString)
        ' A new builder is made after each line, so text from one line never runs into the next.
        _strbReportLine = New Text.StringBuilder

        _sCenterMe = "Tables 1/2 - Low Income Exemption Table / Estimated Deduction Table (Annual)"
        _iCenter = (93 - (_sCenterMe.Length)) / 2
        _strbReportLine.Append(Space(_iCenter))
        _strbReportLine.Append(_sCenterMe)
        _strbDetailLines.AppendLine(_strbReportLine.ToString)
        _strbReportLine = New Text.StringBuilder

        ' The labels are padded so that the allowance amounts, right-aligned in 9 characters, line
        ' up under each other.
        _strbReportLine.Append("                                Single: ")
        _strbReportLine.Append(qtxtSingleAmountPerAllowance.Text.PadLeft(9, " "))
        _strbDetailLines.AppendLine(_strbReportLine.ToString)
        _strbReportLine = New Text.StringBuilder

        _strbReportLine.Append("                               Married: ")
        _strbReportLine.Append(qtxtMarriedAmountPerAllowance.Text.PadLeft(9, " "))
        _strbDetailLines.AppendLine(_strbReportLine.ToString)
        _strbReportLine = New Text.StringBuilder

        _strbDetailLines.AppendLine()

        _strbReportLine = New Text.StringBuilder

        _sCenterMe = "Page 2 - " & TabPage2.Text
        _iCenter = 93 - (_sCenterMe.Length)
        _strbReportLine.Append(Space(_iCenter))
        _strbReportLine.Append(_sCenterMe)
        _strbDetailLines.AppendLine(_strbReportLine.ToString)
        _strbReportLine = New Text.StringBuilder

        _sCenterMe = "Method B---Exact Calculation Method (Annual Payroll Period)"
        _iCenter = (93 - (_sCenterMe.Length)) / 2
        _strbReportLine.Append(Space(_iCenter))
        _strbReportLine.Append(_sCenterMe)
        _strbDetailLines.AppendLine(_strbReportLine.ToString)
        _strbReportLine = New Text.StringBuilder

        _strbDetailLines.AppendLine()

        _strbReportLine.Append("   SINGLE persons")
        _strbDetailLines.AppendLine(_strbReportLine.ToString)
        _strbReportLine = New Text.StringBuilder

        _strbReportLine.Append(_sTab & "If taxable             The computed tax is...")
        _strbDetailLines.AppendLine(_strbReportLine.ToString)
        _strbReportLine = New Text.StringBuilder

        _strbReportLine.Append(_sTab & "income is...           -----------------------------")
        _strbDetailLines.AppendLine(_strbReportLine.ToString)
        _strbReportLine = New Text.StringBuilder

        ' Column captions sized to match the PadLeft widths used for each row below: 7, 7, 5 plus
        ' "%", 7 and 9 characters.
        _strbReportLine.Append(_sTab & "Over    But not over   Of amount over..    Plus")
        _strbDetailLines.AppendLine(_strbReportLine.ToString)
        _strbReportLine = New Text.StringBuilder

        Dim _iIndex As Integer

        ' Prints every grid row, blank ones included. PadLeft never cuts text, so a value longer
        ' than its width pushes the later columns right.
        For _iIndex = 0 To qgrdSingle.RowCount - 1
            _strbReportLine.Append(_sTab & qgrdSingle.Item(_GRD_LOW, _iIndex).Value.ToString.PadLeft(7, " ") & "  ")
            _strbReportLine.Append(qgrdSingle.Item(_GRD_HIGH, _iIndex).Value.ToString.PadLeft(7, " ") & "       ")
            _strbReportLine.Append(qgrdSingle.Item(_GRD_PERCENT, _iIndex).Value.ToString.PadLeft(5, " ") & "%   ")
            ' The low bound is printed a second time as the "of amount over" figure, because the
            ' tax for a row is figured on the amount above that row's lower bound.
            _strbReportLine.Append(qgrdSingle.Item(_GRD_LOW, _iIndex).Value.ToString.PadLeft(7, " ") & " +  ")
            _strbReportLine.Append(qgrdSingle.Item(_GRD_WITHHOLDING, _iIndex).Value.ToString.PadLeft(9, " "))
            _strbDetailLines.AppendLine(_strbReportLine.ToString)
            _strbReportLine = New Text.StringBuilder
        Next

        _strbDetailLines.AppendLine()

        _sCenterMe = "Page 3 - " & TabPage3.Text
        _iCenter = 93 - (_sCenterMe.Length)
        _strbReportLine.Append(Space(_iCenter))
        _strbReportLine.Append(_sCenterMe)
        _strbDetailLines.AppendLine(_strbReportLine.ToString)
        _strbReportLine = New Text.StringBuilder

        _strbReportLine.Append("   MARRIED persons")
        _strbDetailLines.AppendLine(_strbReportLine.ToString)
        _strbReportLine = New Text.StringBuilder

        _strbReportLine.Append(_sTab & "If taxable             The computed tax is...")
        _strbDetailLines.AppendLine(_strbReportLine.ToString)
        _strbReportLine = New Text.StringBuilder

        _strbReportLine.Append(_sTab & "income is...           -----------------------------")
        _strbDetailLines.AppendLine(_strbReportLine.ToString)
        _strbReportLine = New Text.StringBuilder

        _strbReportLine.Append(_sTab & "Over    But not over   Of amount over..    Plus")
        _strbDetailLines.AppendLine(_strbReportLine.ToString)
        _strbReportLine = New Text.StringBuilder

        ' Same row layout as the single table, read from qgrdMarried.
        For _iIndex = 0 To qgrdMarried.RowCount - 1
            _strbReportLine.Append(_sTab & qgrdMarried.Item(_GRD_LOW, _iIndex).Value.ToString.PadLeft(7, " ") & "  ")
            _strbReportLine.Append(qgrdMarried.Item(_GRD_HIGH, _iIndex).Value.ToString.PadLeft(7, " ") & "       ")
            _strbReportLine.Append(qgrdMarried.Item(_GRD_PERCENT, _iIndex).Value.ToString.PadLeft(5, " ") & "%   ")
            _strbReportLine.Append(qgrdMarried.Item(_GRD_LOW, _iIndex).Value.ToString.PadLeft(7, " ") & " +  ")
            _strbReportLine.Append(qgrdMarried.Item(_GRD_WITHHOLDING, _iIndex).Value.ToString.PadLeft(9, " "))
            _strbDetailLines.AppendLine(_strbReportLine.ToString)
            _strbReportLine = New Text.StringBuilder
        Next

        _strbDetailLines.AppendLine()

        _sCenterMe = "Page 4 - " & TabPage4.Text
        _iCenter = 93 - (_sCenterMe.Length)
        _strbReportLine.Append(Space(_iCenter))
        _strbReportLine.Append(_sCenterMe)
        _strbDetailLines.AppendLine(_strbReportLine.ToString)
        _strbReportLine = New Text.StringBuilder

        ' The Page 4 section writes only this heading and two blank lines; no Page 4 field values
        ' are added.
        _strbReportLine.Append("   Head of Household")
        _strbDetailLines.AppendLine(_strbReportLine.ToString)
        _strbReportLine = New Text.StringBuilder

        _strbDetailLines.AppendLine(_strbReportLine.ToString)
        _strbReportLine = New Text.StringBuilder

        _strbReportLine.Append("")
        _strbDetailLines.AppendLine(_strbReportLine.ToString)
        _strbReportLine = New Text.StringBuilder

        Return _strbDetailLines.ToString
    End Function


    ''' <summary>
    ''' Builds the report header: a banner with the district on the left, the centred title and a
    ''' right-hand tag, then the report title, fiscal year, effective date, description and
    ''' supplemental rate. If any step throws, an empty string is returned, so the report prints
    ''' without a header while the detail still prints.
    ''' </summary>
    Private Function InstaprintHeaderString() As String
        Dim _sReportTitle As String = ""
        Dim _strbHeader As New Text.StringBuilder
        Dim _strbTab As New Text.StringBuilder
        Dim _iCenter As Integer = 0
        Dim _sCenter As String = ""
        Dim _sTitle As String = "Payroll Tax Rate Maintenance"

        Try
            '-----------------------
            '-       Banner        -
            '-----------------------
            _strbTab.Append("District: ")
            _strbTab.Append(TELTANORClass.UserDiNo)
            ' Pads so the title starts near the centre of 93 columns. The title is 28 characters:
            ' (93 - 28) / 2 = 32.5, and CInt rounds half to even, giving 32. With a 12-character
            ' district prefix, 20 spaces are added. A prefix longer than that start column gives a
            ' negative count, and PadRight then throws into the catch.
            _iCenter = CInt((93 - _sTitle.Length()) / 2) - _strbTab.ToString.Length
            _sCenter = _sCenter.PadRight(_iCenter, " ")
            _strbTab.Append(_sCenter)
            _strbTab.Append(_sTitle)
            _iCenter = 0
            _sCenter = ""
            ' Right-aligns the 14-character tag at column 93. Continuing the example, the line is
            ' 12 + 20 + 28 = 60 characters long, so 93 - 60 - 14 = 19 spaces are added.
            _iCenter = 93 - _strbTab.ToString.Length - ("TELTANOR/OASIS").Length
            _sCenter = _sCenter.PadRight(_iCenter, " ")
            _strbTab.Append(_sCenter)
            _strbTab.Append("TELTANOR/OASIS")
            _iCenter = 0
            _sCenter = ""
            _strbHeader.AppendLine(_strbTab.ToString)
            _strbHeader.AppendLine()
            _strbTab = New Text.StringBuilder


            '-----------------------
            '-     Report Title    -
            '-----------------------
            _sReportTitle = "Utah State Income Tax"
            ' Centres the title on the half-width 46.5. For this 21-character title, 46.5 - 10.5 =
            ' 36 spaces.
            _iCenter = ((46.5 - (_sReportTitle.Length / 2)))
            _strbTab.Append(Space(_iCenter))
            ' AppendLine here and again just below puts a blank line after the title, before the
            ' explicit blank line.
            _strbTab.AppendLine(_sReportTitle)
            _strbHeader.AppendLine(_strbTab.ToString)
            _strbHeader.AppendLine()
            _strbTab = New Text.StringBuilder

            '-----------------------
            '-     Fiscal Year     -
            '-----------------------
            _strbTab.Append("   FY: ")
            _strbTab.Append(TELTANORClass.UserYear)
            _strbHeader.AppendLine(_strbTab.ToString)
            _strbTab = New Text.StringBuilder

            '-----------------------
            '-   Effective Date    -
            '-----------------------
            _strbHeader.AppendLine()
            _strbTab.Append("   Effective Date       : ")
            ' The date is printed only when it parses as a date and is not the zero date;
            ' otherwise the label is left with nothing after it.
            If IsDate(qdpTxsit45EffDate.DateOnScreen) Then
                If Not isZeroDate(qdpTxsit45EffDate.DateOnScreen) Then
                    _strbTab.Append(FormatTELTANORDate(qdpTxsit45EffDate.DateOnScreen))
                End If
            End If
            _strbHeader.AppendLine(_strbTab.ToString)

            _strbTab = New Text.StringBuilder
            _strbTab.Append("   Description          : ")
            _strbTab.Append(qtbTxsit45Comment.Text.Trim())

            _strbHeader.AppendLine(_strbTab.ToString)
            _strbTab = New Text.StringBuilder

            _strbTab.Append("   Supplemental tax rate: ")
            ' The rate is right-aligned in 5 characters so the "%" stays in a fixed column for
            ' values up to that width.
            _strbTab.Append(qtxtSupRate.Text.PadLeft(5, " "))
            _strbTab.Append("%")
            _strbHeader.AppendLine(_strbTab.ToString)
            _strbTab = New Text.StringBuilder

            _strbHeader.AppendLine()

        Catch _exp As Exception
            Return ""
        End Try

        Return _strbHeader.ToString
    End Function

#End Region

End Class
