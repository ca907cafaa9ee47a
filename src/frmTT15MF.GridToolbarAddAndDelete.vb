' Builds and drives a tax-table maintenance form that has two bracket grids (single and married)
' and a drop-down of sibling tables keyed by effective date. BuildGrid rebinds both grids to their
' rate collections. The toolbar and menu handlers switch Mode, save through the
' verify-then-add-or-update path, step through records via the main form, add a table through a
' reused add dialog, and delete the table. The drop-down handler reloads the form only in inquire
' mode, and only when none of the flags _IgnoreQddSiblingsChange, _GettingTT15Tables or
' _FormLoading is set. This keeps selections made by code from triggering a reload.
' Save-and-return depends on _SaveSuceeded being reset before the save button's click runs.
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations

Partial Public Class frmTT15MF
    Inherits System.Windows.Forms.Form


#Region "Form level variables & Properties"
    '  Note that some variables are defined in the Designer file

#End Region

#Region "Build Grid"

    ''' <summary>
    ''' Both grids are built the same way. Each column index constant (_GRD_LOW, _GRD_HIGH, ...)
    ''' must equal the position its column gets from the Add just before it, because the column is
    ''' looked up by that index straight after being added. The function always returns an empty
    ''' string.
    ''' </summary>
    Private Function BuildGrid() As String
        '  Set the Grid namse and column names and widths
        '  Then set the data source

        ' Single
        With qgrdSingle
            ' The columns are cleared first, so rebuilding the grid does not add duplicates. The data
            ' source is let go first: its rows were just rebuilt, and clearing columns over a stale
            ' current row fails (Mono).
            .DataSource = Nothing
            .Columns.Clear()
            ' Without this, binding to the rate collection could add generated columns next to the
            ' five defined here.
            .AutoGenerateColumns = False
            ' Formatting for this grid's shared money editor: dollar sign, commas, four decimal
            ' places, blank rather than zero when empty, and no negative entries.
            With .GlobalMoneyTextBox
                .DisplayZeroWhenEmpty = False
                .DisplayDollarSign = True
                .DisplayCommas = True
                .MoneyPrecision = 4
                .GridReturnUnformatted = False
                .UnformattedLength = 15
                .AllowNegativeNumbers = False
            End With

            .Columns.Add(New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_LOW).Name = _GRD_NAME_LOW
            .Columns(_GRD_LOW).HeaderText = "Equal to or More than"
            .Columns(_GRD_LOW).Visible = True
            .Columns(_GRD_LOW).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(_GRD_LOW).Width = 75

            .Columns.Add(New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_HIGH).Name = _GRD_NAME_HIGH
            .Columns(_GRD_HIGH).HeaderText = "and Less than"
            .Columns(_GRD_HIGH).Visible = True
            .Columns(_GRD_HIGH).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(_GRD_HIGH).Width = 75

            .Columns.Add(New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_WITHHOLDING).Name = _GRD_NAME_WITHHOLDING
            .Columns(_GRD_WITHHOLDING).HeaderText = "Withholding is"
            .Columns(_GRD_WITHHOLDING).Visible = True
            .Columns(_GRD_WITHHOLDING).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(_GRD_WITHHOLDING).Width = 75

            .Columns.Add(New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_PERCENT).Name = _GRD_NAME_PERCENT
            .Columns(_GRD_PERCENT).HeaderText = "Percent"
            .Columns(_GRD_PERCENT).Visible = True
            .Columns(_GRD_PERCENT).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(_GRD_PERCENT).Width = 75

            .Columns.Add(New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_OVER).Name = _GRD_NAME_OVER
            .Columns(_GRD_OVER).HeaderText = "of amount over"
            .Columns(_GRD_OVER).Visible = True
            ' This column is bound to the low bound further down, so it only echoes the first
            ' column and must not be edited separately.
            .Columns(_GRD_OVER).ReadOnly = True
            .Columns(_GRD_OVER).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(_GRD_OVER).Width = 75

            ' The data source is attached only after all five columns exist. The DataPropertyName
            ' links that follow look the columns up by the names just given.
            .DataSource = _UtahSingleRates

            .Columns(_GRD_NAME_LOW).DataPropertyName = _GRD_NAME_LOW
            .Columns(_GRD_NAME_HIGH).DataPropertyName = _GRD_NAME_HIGH
            .Columns(_GRD_NAME_WITHHOLDING).DataPropertyName = _GRD_NAME_WITHHOLDING
            .Columns(_GRD_NAME_PERCENT).DataPropertyName = _GRD_NAME_PERCENT
            ' "of amount over" is bound to the low-bound property, not to a property of its own.
            ' For a row from 20,000 up to 30,000, both columns show 20,000.
            .Columns(_GRD_NAME_OVER).DataPropertyName = _GRD_NAME_LOW
        End With

        ' Married
        With qgrdMarried
            ' This is the same teardown as the single grid, so a rebuild starts from an empty,
            ' unbound grid.
            .DataSource = Nothing
            .Columns.Clear()
            .AutoGenerateColumns = False
            With .GlobalMoneyTextBox
                .DisplayZeroWhenEmpty = False
                .DisplayDollarSign = True
                .DisplayCommas = True
                .MoneyPrecision = 4
                .GridReturnUnformatted = False
                .UnformattedLength = 15
                .AllowNegativeNumbers = False
            End With

            .Columns.Add(New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_LOW).Name = _GRD_NAME_LOW
            .Columns(_GRD_LOW).HeaderText = "Equal to or More than"
            .Columns(_GRD_LOW).Visible = True
            .Columns(_GRD_LOW).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(_GRD_LOW).Width = 75

            .Columns.Add(New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_HIGH).Name = _GRD_NAME_HIGH
            .Columns(_GRD_HIGH).HeaderText = "and Less than"
            .Columns(_GRD_HIGH).Visible = True
            .Columns(_GRD_HIGH).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(_GRD_HIGH).Width = 75

            .Columns.Add(New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_WITHHOLDING).Name = _GRD_NAME_WITHHOLDING
            .Columns(_GRD_WITHHOLDING).HeaderText = "Withholding is"
            .Columns(_GRD_WITHHOLDING).Visible = True
            .Columns(_GRD_WITHHOLDING).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(_GRD_WITHHOLDING).Width = 75

            .Columns.Add(New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_PERCENT).Name = _GRD_NAME_PERCENT
            .Columns(_GRD_PERCENT).HeaderText = "Percent"
            .Columns(_GRD_PERCENT).Visible = True
            .Columns(_GRD_PERCENT).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(_GRD_PERCENT).Width = 75

            .Columns.Add(New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_OVER).Name = _GRD_NAME_OVER
            .Columns(_GRD_OVER).HeaderText = "of amount over"
            .Columns(_GRD_OVER).Visible = True
            .Columns(_GRD_OVER).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(_GRD_OVER).Width = 75
            ' Setting ReadOnly after Width has the same effect as the order used for the single
            ' grid.
            .Columns(_GRD_OVER).ReadOnly = True

            ' The married grid is bound to its own collection, so edits in one grid never touch
            ' the other table.
            .DataSource = _UtahMarriedRates

            .Columns(_GRD_NAME_LOW).DataPropertyName = _GRD_NAME_LOW
            .Columns(_GRD_NAME_HIGH).DataPropertyName = _GRD_NAME_HIGH
            .Columns(_GRD_NAME_WITHHOLDING).DataPropertyName = _GRD_NAME_WITHHOLDING
            .Columns(_GRD_NAME_PERCENT).DataPropertyName = _GRD_NAME_PERCENT
            ' As in the single grid, the "of amount over" column mirrors the low bound.
            .Columns(_GRD_NAME_OVER).DataPropertyName = _GRD_NAME_LOW
        End With

        '  Load the user specified widths
        SaveCustomSettings.LoadGridSettings(qgrdSingle, True, True, True, "qgrdSingle")
        ' Saved user layouts are applied after binding, so they override the default 75-pixel
        ' widths. Each grid is keyed by its own name.
        SaveCustomSettings.LoadGridSettings(qgrdMarried, True, True, True, "qgrdMarried")

        ' Because the function always returns an empty string, a caller that treats a non-empty
        ' result as an error never sees one from here.
        Return "" 'If function succeed, return an empty string

    End Function

#End Region

    ''' <summary>
    ''' The caption gets a trailing asterisk while Dirty is set, so every repaint shows whether
    ''' there are unsaved edits.
    ''' </summary>
    Private Sub frmTT15MF_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)
        If Dirty Then
            SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS *")
        Else
            SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS")
        End If
    End Sub

    Private Sub ClearForm_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles mnuOptions_ClearForm.Click, tsbClearForm.Click
        ClearForm()
    End Sub

    Private Sub Exit_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles mnuFile_Exit.Click
        Close()
    End Sub

    Private Sub SaveandReturn_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles mnuOptions_SaveAndReturn.Click, tsbSaveandReturn.Click
        ' The flag is cleared first so that a value left over from an earlier save cannot make the
        ' form close. It closes only if the save run by the button click sets the flag back to
        ' True.
        _SaveSuceeded = False
        tsbSaveandStay.PerformClick()
        If _SaveSuceeded = True Then
            Close()
        End If
    End Sub

    Private Sub SaveandStay_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles mnuOptions_SaveAndStay.Click, tsbSaveandStay.Click
        '  Make sure that each page is valid before trying to save the data.
        If VerifyPageOne() = False Then Exit Sub
        ' The checks run in page order, and the first one that fails stops the save, so nothing is
        ' written unless all four pass.
        If VerifySingle() = False Then Exit Sub
        If VerifyMarried() = False Then Exit Sub
        If VerifyPage4() = False Then Exit Sub

        '  Save the form's data
        If Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
            ' Only add and change modes write data. In inquire mode the pages are checked but
            ' nothing is saved.
            AddUtahStateTaxTable()
        ElseIf Mode = TELTANOREnumerations.DATA_FORM_MODE.CHANGE_MODE Then
            UpdateUtahStateTaxTable()
        End If

    End Sub

    Private Sub Inspect_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles mnuOptions_Inspect.Click, tsbInspect.Click
        Mode = TELTANOREnumerations.DATA_FORM_MODE.INQUIRE_MODE
        ' Switching to inquire reloads the tables from storage, which discards any edits still on
        ' screen.
        If Mode = TELTANOREnumerations.DATA_FORM_MODE.INQUIRE_MODE Then LoadUtahStateTaxTables()
    End Sub

    Private Sub Change_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles mnuOptions_Change.Click, tsbChange.Click
        Mode = TELTANOREnumerations.DATA_FORM_MODE.CHANGE_MODE
    End Sub

    Private Sub tsbAdd_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles mnuOptions_Add.Click, tsbAdd.Click
        ' The effective date is enabled only for adding. The add dialog then decides whether the
        ' new table is blank or a copy.
        Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE
        qdpTxsit45EffDate.Enabled = True
        AddTT15()
    End Sub

    Private Sub tsbFirst_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles tsbFirst.Click, mnuFirst.Click

        ' The wait cursor doubles as a busy flag, so a second click while a move is still running
        ' is ignored.
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        Else
            Try
                Me.Cursor = Cursors.WaitCursor

                '  If in a change or add mode then ask to continue
                If Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.CHANGE_MODE Then
                    If Dirty = True Then    ' --- Ask if abandoning changes is OK
                        If MsgBox("The data on the form has been changed." & vbCrLf & _
                                    "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                    End If
                End If

                ' _FormLoading stops SelectionChangeCommitted from reloading while code picks the
                ' sibling. The Finally block resets it and the cursor even after the early Exit
                ' Sub lines and after errors.
                _FormLoading = True

                ' The main form moves its current row and returns that row's key text. An empty
                ' result means there is no row to move to, and the form is left unchanged.
                Dim TaxYear As String = _mainForm.GoToFirstRow(0)
                If TaxYear.Trim = "" Then Exit Sub

                ' The sibling is selected by its text, then LoadRecord is called directly, because
                ' the change event is suppressed during this step.
                SelectItemByString(qddSiblings, TaxYear, True, True, -1)
                LoadRecord()

            Catch ex As Exception       'Error handler
                MessageBox.Show(ex.Message, _MyTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally
                Me.Cursor = Cursors.Default    ' Reset the cursor to the default for all controls.
                _FormLoading = False
            End Try    ' End of the Try block...
        End If
    End Sub

    ''' <summary>
    ''' This is the same guard, prompt and reload sequence as tsbFirst_Click, but it moves to the
    ''' previous row of the main form.
    ''' </summary>
    Private Sub tsbPrevious_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles tsbPrevious.Click, mnuPrevious.Click
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        Else
            Try
                Me.Cursor = Cursors.WaitCursor

                '  If in a change or add mode then ask to continue
                If Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.CHANGE_MODE Then
                    If Dirty = True Then    ' --- Ask if abandoning changes is OK
                        If MsgBox("The data on the form has been changed." & vbCrLf & _
                                    "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                    End If
                End If

                _FormLoading = True

                Dim TaxYear As String = _mainForm.GoToPreviousRow(0)
                If TaxYear.Trim = "" Then Exit Sub

                SelectItemByString(qddSiblings, TaxYear, True, True, -1)
                LoadRecord()

            Catch ex As Exception       'Error handler
                MessageBox.Show(ex.Message, _MyTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally
                Me.Cursor = Cursors.Default    ' Reset the cursor to the default for all controls.
                _FormLoading = False
            End Try    ' End of the Try block...
        End If
    End Sub

    ''' <summary>
    ''' This is the same sequence as tsbFirst_Click, but it moves to the next row of the main form.
    ''' </summary>
    Private Sub tsbNext_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles tsbNext.Click, mnuNext.Click
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        Else
            Try
                Me.Cursor = Cursors.WaitCursor

                '  If in a change or add mode then ask to continue
                If Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.CHANGE_MODE Then
                    If Dirty = True Then    ' --- Ask if abandoning changes is OK
                        If MsgBox("The data on the form has been changed." & vbCrLf & _
                                    "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                    End If
                End If

                _FormLoading = True

                Dim TaxYear As String = _mainForm.GoToNextRow(0)
                If TaxYear.Trim = "" Then Exit Sub

                SelectItemByString(qddSiblings, TaxYear, True, True, -1)
                LoadRecord()

            Catch ex As Exception       'Error handler
                MessageBox.Show(ex.Message, _MyTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally
                Me.Cursor = Cursors.Default    ' Reset the cursor to the default for all controls.
                _FormLoading = False
            End Try    ' End of the Try block...
        End If
    End Sub

    ''' <summary>
    ''' This is the same sequence as tsbFirst_Click, but it moves to the last row of the main form.
    ''' </summary>
    Private Sub tsbLast_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles tsbLast.Click, mnuLast.Click
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        Else
            Try
                Me.Cursor = Cursors.WaitCursor

                '  If in a change or add mode then ask to continue
                If Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.CHANGE_MODE Then
                    If Dirty = True Then    ' --- Ask if abandoning changes is OK
                        If MsgBox("The data on the form has been changed." & vbCrLf & _
                                    "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                    End If
                End If

                _FormLoading = True

                Dim TaxYear As String = _mainForm.GoToLastRow(0)
                If TaxYear.Trim = "" Then Exit Sub

                SelectItemByString(qddSiblings, TaxYear, True, True, -1)
                LoadRecord()

            Catch ex As Exception       'Error handler
                MessageBox.Show(ex.Message, _MyTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally
                Me.Cursor = Cursors.Default    ' Reset the cursor to the default for all controls.
                _FormLoading = False
            End Try    ' End of the Try block...
        End If
    End Sub

    Private Sub mnuOptions_PrintScreen_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles mnuOptions_PrintScreen.Click, tsbPrintScreen.Click
        PrintForm(Me)
    End Sub

    Private Sub Instaprint_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles mnuOptions_Instaprint.Click, tsbInstaprint.Click
        Instaprint()
    End Sub

    Private Sub qddSiblings_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles qddSiblings.KeyDown
        With qddSiblings
            ' Navigation, modifier, function, Tab, Escape, Return and Execute keys, and any key
            ' while the list is open, keep the combo's default handling.
            If (.DroppedDown OrElse e.Alt) Or e.Control _
            OrElse e.KeyCode = Keys.Tab OrElse e.KeyCode = Keys.Escape OrElse _
                e.KeyCode = Keys.Execute OrElse e.KeyCode = Keys.Return OrElse _
                IsKeyFunctionKey(e.KeyCode) Then
                '  Do the default behavior
            Else
                ' While the tables are being fetched, keystrokes are swallowed so the selection
                ' cannot change under the load.
                If _GettingTT15Tables Then
                    e.Handled = True
                    Exit Sub
                Else
                    ' Any other key opens the list instead of typing into the combo, so a value
                    ' can only be picked from its items.
                    .DroppedDown = True
                    e.Handled = True
                End If
            End If
        End With
    End Sub

    Private Sub qddSiblings_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles qddSiblings.SelectionChangeCommitted

        ' Each guard marks a selection that did not come from the user, or one that would discard
        ' edits in add or change mode.
        If _IgnoreQddSiblingsChange Then Exit Sub
        If _GettingTT15Tables Then Exit Sub

        '  Ignore this if the mode is add or change
        If Mode <> TELTANOREnumerations.DATA_FORM_MODE.INQUIRE_MODE Then
            Exit Sub
        End If

        '  Make sure the selection changed is not from code
        If _FormLoading = True Then
            Exit Sub
        End If

        LoadRecord()

    End Sub

    Private Sub LoadRecord()
        Dim HoldValue As String
        Dim TempDate As Date = Nothing
        ' InStr is 1-based, and Left keeps the characters up to and including the space before " :
        ' ". For "01/01/2015 : Annual", InStr gives 11, Left gives "01/01/2015 ", and Trim leaves
        ' the date. With no separator, InStr gives 0, the text is empty, and the form is cleared.
        HoldValue = Strings.Left(qddSiblings.Text, InStr(qddSiblings.Text, " : ")).Trim
        If IsDate(HoldValue) = False Then
            ClearForm()
            SetSiblingsLabel()
            qdpTxsit45EffDate.ClearDate()       'Set to zeros, not clearForm, so it can be deleted if necessary
            Exit Sub
        Else
            '  Load the record and display it.
            TempDate = CDate(HoldValue)
        End If
        '  Display value in the screen control
        qdpTxsit45EffDate.Value = TempDate
        '  Try to load the record
        GetUtahStateTaxTables()
    End Sub

    Private Sub AddTT15()
        DisplayMessage("")
        ' The TT06 add dialog (effective date, description, copy from) serves TT15; one is reused.
        If _frmAddTT06 Is Nothing Then _frmAddTT06 = New frmAddTT06
        With _frmAddTT06
            ' The current selection is remembered so a cancel can return to it.
            .OriginalTaxTable = Me.qddSiblings.Text
            .LoadSiblings(qddSiblings.Items, qddSiblings.Text)
            .ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' A cancelled add goes back to inquire mode and reselects the table shown before the add.
    ''' </summary>
    Private Sub _frmAddTT06_AddTT06Cancelled() Handles _frmAddTT06.AddTT06Cancelled
        Mode = TELTANOREnumerations.DATA_FORM_MODE.INQUIRE_MODE
        If qddSiblings.Items.Count > 0 Then
            '  Select the item as "from"
            _IgnoreQddSiblingsChange = False
            SelectItemByString(qddSiblings, _frmAddTT06.OriginalTaxTable, True, True, -1)
            qddSiblings_SelectionChangeCommitted(Nothing, Nothing)
        End If
    End Sub

    Private Sub _frmAddTT06_AddTT06(ByVal EffectiveDate As Date, ByVal Description As String, ByVal SourceTaxTable As String, ByVal AddFrom As Boolean, ByRef Cancel As Boolean) Handles _frmAddTT06.AddTT06

        ' An unset (zero) effective date is rejected. Setting the ByRef Cancel tells the dialog
        ' the add did not go through.
        If IsDate(EffectiveDate) = False OrElse isZeroDate(EffectiveDate) Then
            MessageBox.Show("Effective Date must be selected", "Add Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Cancel = True
            Exit Sub
        End If

        '  Find any duplicate record
        Dim aTxsit45 As TELTANORSystem.Databases.PERPAY.TXSIT45 = _
            CallForUtahIncomeTaxTable(TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo, TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear, getCCYYMMDDStringFromDate(EffectiveDate))

        ' The lookup returns a record with a zero effective date when none exists, so a non-zero
        ' date means this date is already taken.
        If isZeroDate(aTxsit45.Txsit45EffDate) = False Then
            MessageBox.Show("A Tax Table with this Effective Date already exists", "Add Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Cancel = True
            Exit Sub
        Else
            If AddFrom Then
                '  Have to read the source and put into a structure
                Dim TempEffDate As String = SourceTaxTable
                ' Only the text before the first ":" is taken as the source date. For "01/01/2015
                ' : Annual", the colon is at 12, Left takes 11, and Trim gives "01/01/2015".
                ' Without a colon the whole text is used.
                Dim SeparatorPosition As Integer = InStr(TempEffDate, ":")
                If SeparatorPosition > 0 Then
                    TempEffDate = Strings.Left(TempEffDate, SeparatorPosition - 1).Trim
                End If
                If IsDate(TempEffDate) = False OrElse isZeroDate(CDate(TempEffDate)) Then
                    MessageBox.Show("A valid source Tax Table was not provided to add from." & vbCrLf, "Add from existing Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Cancel = True
                    Exit Sub
                Else
                    Dim TempDate As Date = CDate(TempEffDate)
                    aTxsit45 = _
                        CallForUtahIncomeTaxTable(TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo, TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear, getCCYYMMDDStringFromDate(TempDate))
                    ' The source record is copied in, then only its effective date and comment are
                    ' overwritten with the new ones. Dirty is set so the copy counts as unsaved
                    ' until Save.
                    txsit45 = aTxsit45
                    _txsit45.Txsit45EffDate = EffectiveDate
                    _txsit45.Txsit45Comment = Description
                    qdpTxsit45EffDate.Value = EffectiveDate
                    qtbTxsit45Comment.Text = Description
                    Dirty = True
                End If
            Else
                '  Initialize this tax table definition
                txsit45 = Nothing
                InitTT15Structure(_txsit45)
                _txsit45.Txsit45EffDate = EffectiveDate
                _txsit45.Txsit45Comment = Description
                ClearForm()
                ' The description is written after ClearForm() so it shows in the cleared form.
                qtbTxsit45Comment.Text = Description
                Dirty = True
                Exit Sub
            End If

        End If

    End Sub

    Private Sub Delete_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles mnuOptions_Delete.Click, tsbDelete.Click
        '  Deletes this record


        Dim dbStatus As String
        ' The record to delete is identified by the date currently on screen, in CCYYMMDD form,
        ' not by the drop-down text.
        Dim DeleteDate As String = getCCYYMMDDStringFromDate(qdpTxsit45EffDate.DateOnScreen)

        '  Delete record if appropriate
        dbStatus = GlobalServerCalls.CallForUtahStateIncomeTaxTable_Delete(TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo, TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear, DeleteDate)
        ' "03" means the delete succeeded and "04" means it failed. Any other status shows no
        ' message and leaves _SaveSuceeded unchanged.
        If dbStatus = "03" Then  '  if delete succeeded
            DisplayMessage("Delete Succeeded!")
            MessageBox.Show("Delete Succeeded!", "UpdateUtahStateRetirementTable")
            _SaveSuceeded = True
            ' The deleted table leaves the list and the main grid (the same steps as the TT16 delete).
            UtahStateTaxTable_Deleted(qddSiblings.Text.Trim)
            ' The main form drops its row for this master-file key, so its grid no longer lists
            ' the deleted table.
            EntryPoint._mainForm.MFDeleted(MasterFile.Key)
        ElseIf dbStatus = "04" Then  ' otherwise tell why not
            DisplayMessage(Replace(_LastErrorInfo, vbCrLf, ""))
            MessageBox.Show(_LastErrorInfo, "Delete failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _SaveSuceeded = False
        End If


    End Sub

    ''' <summary>
    ''' When the deleted table is the one on screen, the form is reset and the item removed.
    ''' Otherwise the item is removed with change events ignored, and the current selection is
    ''' passed along to be kept.
    ''' </summary>
    Private Sub UtahStateTaxTable_Deleted(ByVal DeletedItem As String)
        '  Remove the item from the list and reset the form if necessary
        Dim SelectedItem As String = qddSiblings.Text.Trim

        If DeletedItem = SelectedItem Then
            '  Reset to inquire mode and clear all the textbox controls
            Mode = TELTANOREnumerations.DATA_FORM_MODE.INQUIRE_MODE
            ' The record is dropped before ClearForm so nothing of the deleted table stays loaded
            ' in inquire mode.
            txsit45 = Nothing
            ClearForm()
            '  Remove the item from the list
            RemoveListitem(qddSiblings, DeletedItem, "")
        Else
            '  Remove the item from the list and then Reload the list
            _IgnoreQddSiblingsChange = True
            Try
                ' Errors from the removal are swallowed so the flag below is always restored.
                RemoveListitem(qddSiblings, DeletedItem, SelectedItem)
            Catch AnExcept As Exception

            End Try
            _IgnoreQddSiblingsChange = False
        End If
        ' The siblings label is refreshed on both paths, since the list has one item fewer either
        ' way.
        SetSiblingsLabel()
    End Sub


End Class
