' Partial form logic for a payroll tax table master file, where records are keyed by effective
' date and listed in the qddSiblings dropdown. Toolbar and menu clicks set Mode, and the save, add
' and delete paths move the form through Change, Add and Inspect. Adding goes through the
' frmAddTT23 dialog, whose events validate the date and seed _TXCASTRH. Deleting goes through
' frmDeleteTT23, whose events prune the dropdown. The shared flags _GettingTT23Tables,
' _IgnoreQddSiblingsChange and _FormIsClosing stop dropdown and text events from reloading or
' dirtying the form while it is being filled, pruned or closed. Instaprint builds a fixed-width
' text header for the print preview.
Imports TELTANORSystem
Imports TELTANORSystem.Databases
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines

Partial Public Class frmTT23MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Switches the form to read-only Inspect mode from either the menu item or the toolbar button.
    ''' </summary>
    Private Sub Inspect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    mnuOptions_Inspect.Click, _
    tsbInspect.Click
        Mode = ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.teltanorInspect
    End Sub

    ''' <summary>
    ''' Switches the form to Change mode, which SaveAndStay_Click treats as an update of the
    ''' displayed table.
    ''' </summary>
    Private Sub Change_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    mnuOptions_Change.Click, _
    tsbChange.Click
        Mode = ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.teltanorChange
    End Sub

    ''' <summary>
    ''' This handler and tsbAdd_Click are wired to the same two events, so an Add click sets Mode
    ''' here and also runs AddTT23 there.
    ''' </summary>
    Private Sub mnuOptions_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    mnuOptions_Add.Click, _
    tsbAdd.Click
        Mode = ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.teltanorAdd
    End Sub

    ''' <summary>
    ''' Opens the dropdown when the user starts typing into a closed list, so keystrokes browse the
    ''' list instead of silently changing the selection.
    ''' </summary>
    Private Sub qddSiblings_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles qddSiblings.KeyDown
        With qddSiblings
            ' If the Alt key is pressed then they are attempting to open the dropdown
            ' If the dropdown is dropped down then the key the user has pressed is not the one that changes the selected item
            If Not (.DroppedDown OrElse e.Alt Or e.Control) Then
                ' If the dropdown is not already dropped down and a key other than one that changes the selected item is pressed then drop down the dropdown
                If e.KeyCode <> Keys.Tab AndAlso _
                   e.KeyCode <> Keys.Escape AndAlso _
                   e.KeyCode <> Keys.Execute AndAlso _
                   e.KeyCode <> Keys.Return AndAlso _
                   IsKeyFunctionKey(e.KeyCode) = False Then

                    ' While tables are still being fetched the key is swallowed without dropping
                    ' the list, so the selection cannot change mid-load.
                    If _GettingTT23Tables Then
                        e.Handled = True
                    Else
                        .DroppedDown = True
                        e.Handled = True
                    End If
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Reloads the chosen record only in Inspect mode. The guard flags keep programmatic changes
    ''' (closing, list pruning, table fetch) from starting a reload.
    ''' </summary>
    Private Sub qddSiblings_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qddSiblings.SelectionChangeCommitted
        If _FormIsClosing OrElse _IgnoreQddSiblingsChange OrElse _GettingTT23Tables Then
            Exit Sub
        End If

        If Mode = ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.teltanorInspect Then
            LoadRecord()
            ' A leftover success message from a save or add would be misleading once another
            ' record is shown, so it is cleared; other messages stay.
            If _SSManager.getStatusMessage = "Save Succeeded!" OrElse _SSManager.getStatusMessage = "Add Succeeded!" Then
                DisplayMessage("")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the effective date from the dropdown text, which is expected to be formatted as "date
    ''' : description", then fetches that table.
    ''' </summary>
    Private Sub LoadRecord()
        Dim dtEffDate As Date
        ' InStr is 1-based, so Left keeps everything up to and including the space before the
        ' colon, and Trim removes it. Without " : " InStr gives 0, Left gives "", and the record
        ' is treated as missing.
        Dim strEffDate As String = Microsoft.VisualBasic.Left(qddSiblings.Text, InStr(qddSiblings.Text, " : ")).Trim()
        ' An unparseable date means no record is selected, so the form, the siblings label and
        ' both date displays are blanked instead of loading stale data.
        If Not IsDate(strEffDate) Then
            ClearForm()
            SetSiblingsLabel()
            qdpTxcastrhEffDate.ClearDate()
            qlTxcastrhEffDate.Text = ""
            Exit Sub
        End If

        ' The implicit String-to-Date conversion is safe here only because IsDate passed above.
        dtEffDate = strEffDate
        qdpTxcastrhEffDate.Value = dtEffDate
        qlTxcastrhEffDate.Text = FormatTELTANORDate(dtEffDate)

        GetCASTRHTables()

    End Sub

    ''' <summary>
    ''' PerformClick runs SaveAndStay_Click synchronously, so _SaveSuceeded already reflects this
    ''' save when it is checked. The form closes only on success and otherwise stays open with its
    ''' error.
    ''' </summary>
    Private Sub SaveAndReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    mnuOptions_SaveAndReturn.Click, _
    tsbSaveandReturn.Click
        tsbSaveandStay.PerformClick()

        If _SaveSuceeded Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Change mode updates the existing table and, on success, returns to Inspect and reloads it
    ''' from storage. Add mode inserts a new one. Inspect mode does nothing.
    ''' </summary>
    Private Sub SaveAndStay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    mnuOptions_SaveAndStay.Click, _
    tsbSaveandStay.Click
        If Mode = ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.teltanorChange Then
            UpdateCASTRHTable()
            If _SaveSuceeded Then
                Mode = ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.teltanorInspect
                ' Reloading after the save shows what was actually stored rather than what was
                ' typed.
                LoadRecord()
                DisplayMessage("Save Succeeded!")
            End If
        ElseIf Mode = ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.teltanorAdd Then
            AddCASTRHTable()
        End If

    End Sub

    ''' <summary>
    ''' Setting the flag before Close stops Paint and dropdown handlers from touching the form while
    ''' it is being torn down.
    ''' </summary>
    Private Sub Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        _FormIsClosing = True
        Me.Close()
    End Sub

    Private Sub ClearForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    mnuOptions_ClearForm.Click, _
    tsbClearForm.Click
        ClearForm()
    End Sub

    Private Sub PrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    mnuOptions_PrintScreen.Click, _
    tsbPrintScreen.Click
        PrintForm(Me)
    End Sub

    Private Sub Instaprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    mnuOptions_Instaprint.Click, _
    tsbInstaprint.Click
        Instaprint()
    End Sub

    ''' <summary>
    ''' Only description edits are tracked here. Programmatic fills during a table fetch are skipped
    ''' so loading a record does not mark it dirty.
    ''' </summary>
    Private Sub TextValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    qtbTxcastrhDesc.TextChanged
        If _GettingTT23Tables Then
            Exit Sub
        End If

        CheckDirties()
    End Sub

    ''' <summary>
    ''' Prepares the form and shows the modal add dialog. The dialog reports back through its
    ''' AddTT23 and AddTT23Cancelled events, handled below.
    ''' </summary>
    Private Sub AddTT23()
        ' The dialog is created once and reused, so its WithEvents handlers stay attached across
        ' repeated adds.
        If _frmAddTT23 Is Nothing Then
            _frmAddTT23 = New frmAddTT23
        End If

        ' An empty dropdown (for example, after every table was deleted) is refilled so the dialog
        ' can offer a source table to copy from.
        If qddSiblings.Items.Count = 0 Then
            Dim SiblingsList() As String = _mainform.GetAllSiblings(1, 2, -1)
            LoadSiblings(SiblingsList, False)
        End If

        ' In case of delete of all tax tables load rows and row numbers
        If qgDetails.Rows.Count <> _ROWCOUNT Then
            ' The grid is rebuilt to exactly _ROWCOUNT rows, with numbered headers, so a new table
            ' starts with the full fixed row layout.
            qgDetails.Rows.Clear()

            qgDetails.AddRow(_ROWCOUNT)
            AddRowNumbers()
        End If

        With _frmAddTT23
            ' The current selection is remembered so that the cancel handler can reselect and
            ' reload it.
            .OriginalTaxTable = qddSiblings.Text
            .LoadSiblings(qddSiblings.Items, qddSiblings.Text, True)
            .ShowDialog()
        End With
        ' Focus returns to this form after the modal dialog closes, so keyboard input goes back
        ' here.
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Undoes the Add mode set by the click. Both the backing field and the Mode property are set
    ''' to Inspect, and then the table that was showing before the dialog opened is restored.
    ''' </summary>
    Private Sub _frmAddTT23_AddTT23Cancelled() Handles _frmAddTT23.AddTT23Cancelled
        _Mode = ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.teltanorInspect
        Me.Mode = ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.teltanorInspect
        If qddSiblings.Items.Count > 0 Then
            ' The ignore flag is cleared before reselecting so that later user selections reload
            ' normally.
            _IgnoreQddSiblingsChange = False
            SelectItemByString(qddSiblings, _frmAddTT23.OriginalTaxTable, True, True, -1)
            LoadRecord()
        End If
    End Sub

    ''' <summary>
    ''' Validates the dialog's input and seeds the form for a new table. Setting the ByRef Cancel
    ''' tells the dialog to reject the entry and stay open.
    ''' </summary>
    Private Sub _frmAddTT23_AddTT23(ByVal EffectiveDate As Date, ByVal Description As String, ByVal SourceTaxTable As String, ByVal AddFrom As Boolean, ByRef Cancel As Boolean) Handles _frmAddTT23.AddTT23
        Dim lTT23 As PERPAY.TXCASTRH

        ' A zero date counts as no selection, just like an invalid one.
        If Not IsDate(EffectiveDate) OrElse isZeroDate(EffectiveDate) Then
            MessageBox.Show("Effective Date must be selected", "Add Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Cancel = True
            Exit Sub
        End If

        ' Looks up an existing table for this fiscal year and date. A returned record with a
        ' non-zero effective date means the date is taken, because only one table may exist per
        ' effective date.
        lTT23 = CallForTXCASTRHTable("00", UserYear, getCCYYMMDDStringFromDate(EffectiveDate))
        If Not isZeroDate(lTT23.TxcastrhEffDate) Then
            MessageBox.Show("A Tax Table with this Effective Date already exists", "Add Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Cancel = True
            Exit Sub
        End If

        ' Add-from copies the full source table and then overwrites only its date and description,
        ' so the new table starts with the source's rates.
        If AddFrom Then
            Dim dtSourceEffDate As Date
            Dim strSourceEffDate As String = SourceTaxTable
            Dim intColon As Integer
            ' The source text is parsed like the dropdown: only the part before the first colon is
            ' kept and trimmed. With no colon, the whole string is tried as a date.
            intColon = InStr(strSourceEffDate, ":")
            If intColon > 0 Then
                strSourceEffDate = Microsoft.VisualBasic.Left(strSourceEffDate, intColon - 1).Trim()
            End If

            If Not IsDate(strSourceEffDate) OrElse isZeroDate(CDate(strSourceEffDate)) Then
                MessageBox.Show("A valid source Tax Table was not provided to add from." & vbCrLf, "Add from existing Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Cancel = True
                Exit Sub
            End If

            dtSourceEffDate = strSourceEffDate
            lTT23 = CallForTXCASTRHTable("00", UserYear, getCCYYMMDDStringFromDate(dtSourceEffDate))
            ' Assigning through the TXCASTRH property rather than the field presumably fills the
            ' form from the copied record. The screen date and description are then overwritten to
            ' match the new values.
            TXCASTRH = lTT23

            _TXCASTRH.TxcastrhEffDate = EffectiveDate
            _TXCASTRH.TxcastrhDesc = Description
            qdpTxcastrhEffDate.Value = EffectiveDate
            qlTxcastrhEffDate.Text = FormatTELTANORDate(EffectiveDate)
            qtbTxcastrhDesc.Text = Description

            ' Marking the form dirty makes closing without saving prompt the user, because the new
            ' table exists only on screen until saved.
            Me.Dirty = True
        Else
            ' A blank table starts from a freshly initialised structure and a cleared form, with
            ' only the chosen date and description filled in.
            TXCASTRH = New PERPAY.TXCASTRH
            initTT23Structure(_TXCASTRH)

            _TXCASTRH.TxcastrhEffDate = EffectiveDate
            _TXCASTRH.TxcastrhDesc = Description

            ClearForm()
            qtbTxcastrhDesc.Text = Description
            qdpTxcastrhEffDate.Value = _TXCASTRH.TxcastrhEffDate
            qlTxcastrhEffDate.Text = FormatTELTANORDate(_TXCASTRH.TxcastrhEffDate)
            Me.Dirty = True
        End If
    End Sub

    ''' <summary>
    ''' A new delete dialog is created for each use and disposed right after ShowDialog returns. Its
    ''' DeleteFailed and TXCASTRHTable_Deleted events fire while it is modal and are handled below.
    ''' </summary>
    Private Sub Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    mnuOptions_Delete.Click, _
    tsbDelete.Click

        _frmDeleteCASTRHTable = New frmDeleteTT23
        With _frmDeleteCASTRHTable
            .Di = UserDiNo
            .FY = UserYear
            .MFID = MasterFile.SecurityID
            .LoadSiblings(qddSiblings.Items, qddSiblings.Text)
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Shows the delete failure both on this form and in the main window's status bar.
    ''' </summary>
    Private Sub _frmDeleteCASTRHTable_DeleteFailed(ByVal msg As String) Handles _frmDeleteCASTRHTable.DeleteFailed
        DisplayMessage(msg)
        _mainform.DisplayStatus(msg)
    End Sub

    ''' <summary>
    ''' Tells the main form that this master file entry was removed, then updates the local
    ''' dropdown.
    ''' </summary>
    Private Sub _frmDeleteCASTRHTable_CASTRHTable_Deleted(ByVal DeletedItem As String) Handles _frmDeleteCASTRHTable.TXCASTRHTable_Deleted
        _mainform.MFDeleted(MasterFile.Key)
        CASTRHTable_Deleted(DeletedItem)
    End Sub

    ''' <summary>
    ''' Removes a deleted table from the dropdown. If it was the displayed one, the form is emptied.
    ''' Otherwise the current selection is kept without reloading.
    ''' </summary>
    Private Sub CASTRHTable_Deleted(ByVal DeletedItem As String)
        Dim CurrentlyDisplayedText As String = qddSiblings.Text.Trim
        ' The comparison uses the trimmed dropdown text, so DeletedItem must match the list text
        ' exactly, apart from trailing or leading spaces.
        If DeletedItem = CurrentlyDisplayedText Then
            Mode = ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.teltanorInspect
            TXCASTRH = New PERPAY.TXCASTRH
            ClearForm()
            RemoveListitem(qddSiblings, DeletedItem, "")
        Else
            ' The flag makes qddSiblings_SelectionChangeCommitted return early should removing an
            ' item re-raise it, so the displayed record is not reloaded. It is reset after the
            ' Try, even when removal throws.
            _IgnoreQddSiblingsChange = True
            Try
                RemoveListitem(qddSiblings, DeletedItem, CurrentlyDisplayedText)
            Catch ex As Exception

            End Try

            _IgnoreQddSiblingsChange = False
        End If
        ' The siblings label is refreshed in both branches so that it reflects the new list.
        SetSiblingsLabel()
    End Sub

    ''' <summary>
    ''' Falls back to the user's temp folder under the system data path when no save location is
    ''' set, then sends the report text to the preview.
    ''' </summary>
    Private Sub Instaprint()
        If inpMain.FileSaveLocation Is Nothing OrElse inpMain.FileSaveLocation.Trim = "" Then
            inpMain.FileSaveLocation = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.TELTANORPathDataQCCUser & "\temp\"
        End If
        inpMain.ClearText()
        inpMain.AddLine(InspectDetailString(), 0)
        inpMain.ShowInstaPrint(False)
    End Sub

    ''' <summary>
    ''' The report is the header block followed by the detail block.
    ''' </summary>
    Private Function InspectDetailString() As String
        Dim sb As New System.Text.StringBuilder

        sb.Append(InstaprintHeaderString)

        Dim lineC As String = InstaprintDetailString()
        sb.Append(lineC)

        Return sb.ToString
    End Function

    ''' <summary>
    ''' The detail section currently contributes a single line break.
    ''' </summary>
    Private Function InstaprintDetailString() As String
        Dim sbTally As New System.Text.StringBuilder
        Dim sb As New System.Text.StringBuilder

        sb.AppendLine()
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Builds a 93-column text header. Any formatting failure returns an empty header rather than
    ''' breaking the print.
    ''' </summary>
    Private Function InstaprintHeaderString() As String
        Dim sbCaptionRow As New System.Text.StringBuilder
        Dim sbHeader As New System.Text.StringBuilder
        Dim numSpaces As Integer = 0
        Dim strSpaces As String = ""

        Dim title As String = "Payroll Tax Rate Maintenance"

        Try

            sbHeader.Append("District: ")
            sbHeader.Append(UserDiNo)

            ' PAD TO CENTER
            numSpaces = CInt((93 - title.Length) / 2) - sbHeader.ToString.Length
            strSpaces = strSpaces.PadRight(numSpaces, " ")
            sbHeader.Append(strSpaces)
            sbHeader.Append(title)

            ' PAD TO RIGHT JUSTIFY
            numSpaces = 0
            strSpaces = ""
            ' Right-justifies the 14-character system tag. In the example above, 93 - 60 - 14 = 19
            ' spaces, so the line ends exactly at column 93.
            numSpaces = 93 - sbHeader.ToString.Length - "TELTANOR/OASIS".Length
            strSpaces = strSpaces.PadRight(numSpaces, " ")
            sbHeader.Append(strSpaces)
            sbHeader.Append("TELTANOR/OASIS")
            numSpaces = 0
            strSpaces = ""
            sbCaptionRow.AppendLine(sbHeader.ToString)
            sbCaptionRow.AppendLine()

            sbHeader = New System.Text.StringBuilder
            Dim section As String = "California STRS Table"

            ' Centres the 21-character section title: 46.5 - 10.5 gives 36 leading spaces.
            ' AppendLine on both builders leaves a blank line after it.
            numSpaces = CInt((93 / 2) - (section.Length / 2))
            sbHeader.Append(Space(numSpaces))
            sbHeader.AppendLine(section)
            sbCaptionRow.AppendLine(sbHeader.ToString)
            sbCaptionRow.AppendLine()

            'FY
            sbHeader = New System.Text.StringBuilder
            sbHeader.Append("   FY: ")
            sbHeader.Append(UserYear)
            sbCaptionRow.AppendLine(sbHeader.ToString)

            sbHeader = New System.Text.StringBuilder
            sbCaptionRow.AppendLine()
            sbHeader.Append("   Effective Date: ")

            ' The date line always prints its label. The date itself is added only when the picker
            ' holds a real, non-zero date.
            If IsDate(qdpTxcastrhEffDate.DateOnScreen) AndAlso Not isZeroDate(qdpTxcastrhEffDate.DateOnScreen) Then
                sbHeader.Append(FormatTELTANORDate(qdpTxcastrhEffDate.DateOnScreen))
            End If
            sbCaptionRow.AppendLine(sbHeader.ToString)

            sbHeader = New System.Text.StringBuilder
            sbHeader.Append("   Description   : ")
            sbHeader.Append(qtbTxcastrhDesc.Text.Trim)
            sbCaptionRow.AppendLine(sbHeader.ToString)
            sbCaptionRow.AppendLine()
        Catch ex As Exception
            Return ""
        End Try

        Return sbCaptionRow.ToString

    End Function

    ''' <summary>
    ''' Copies a grid into a print-styled grid on a ucPVInstaprint control, adds that control to
    ''' ccInstaPrintLines, and returns the container's string form.
    ''' </summary>
    Private Function BuildInstaprintTable(ByVal qg As TELTANORSystem.GUI.Controls.TELTANORGridNET) As String
        Dim ucP As New ucPVInstaprint
        Dim dt As New DataTable
        Dim f As New Font("Courier New", 8)

        ucP.grdPVInstaprint.ClearGrid()
        BuildBindPVINSPTable(ucP.grdPVInstaprint, qg, dt)
        For intIdx As Integer = 0 To qg.ColumnCount - 1
            ucP.grdPVInstaprint.Columns(intIdx).Visible = qg.Columns(intIdx).Visible
            ucP.grdPVInstaprint.Columns(intIdx).HeaderText = qg.Columns(intIdx).HeaderText
        Next
        ' Cells are copied row by row. If a cell read fails, the row is still added with whatever
        ' was copied, and the remaining columns keep the default "".
        For intRow As Integer = 0 To qg.RowCount - 1
            Dim dr As DataRow = dt.NewRow
            Try
                For intCol As Integer = 0 To qg.ColumnCount - 1
                    dr(intCol) = qg.Rows(intRow).Cells(intCol).Value
                Next
            Catch ex As Exception

            End Try
            dt.Rows.Add(dr)

        Next

        ' An extra empty row is appended after the data.
        Dim drNew As DataRow = dt.NewRow
        dt.Rows.Add(drNew)

        Dim rowHts As New Dictionary(Of Integer, Integer)
        Dim rowColor As New Dictionary(Of Integer, Color)
        Dim rowFont As New Dictionary(Of Integer, Font)
        Dim bottomFont As New Font("Courier New", 8, FontStyle.Bold)
        ' The grid's last row is given a height of 3 and coloured black, so it prints as a rule
        ' line.
        rowHts(ucP.grdPVInstaprint.Rows.Count - 1) = 3
        rowColor(ucP.grdPVInstaprint.Rows.Count - 1) = Color.Black
        ucP.SetRowHeights(rowHts)
        ucP.SetRowColors(rowColor)
        ucP.grdPVInstaprint.HeaderFont = f

        ucP.grdPVInstaprint.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ucP.grdPVInstaprint.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ucP.grdPVInstaprint.Columns(0).DefaultCellStyle.Font = f

        ucP.grdPVInstaprint.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ucP.grdPVInstaprint.Columns(1).DefaultCellStyle.Font = f
        ' Column 1 uses the "N" numeric format with a fixed width of 100. Columns 0 to 2 are
        ' assumed to exist, so a source grid with fewer columns would throw here.
        ucP.grdPVInstaprint.Columns(1).DefaultCellStyle.Format = "N"
        ucP.grdPVInstaprint.Columns(1).Width = 100

        ucP.grdPVInstaprint.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ucP.grdPVInstaprint.Columns(2).DefaultCellStyle.Font = f

        'here to adjust height and width of the instaprint lines created by grid
        ucP.Width = 10000
        ucP.Height += 15 * ucP.grdPVInstaprint.Rows.Count


        ucP.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        ucP.BackColor = Color.FromArgb(221, 232, 232)

        ccInstaPrintLines.Clear()
        ccInstaPrintLines.AddRow(ucP)
        ccInstaPrintLines.BackColor = Color.FromArgb(184, 177, 163)

        'add control of instaprint lines
        Return ccInstaPrintLines.ToString
    End Function

    ''' <summary>
    ''' Rebuilds dt with one String column per source grid column, keeping each name and header
    ''' text, and binds it to gGrid as a read-only, full-row-select grid.
    ''' </summary>
    Private Sub BuildBindPVINSPTable(ByRef gGrid As TELTANORSystem.GUI.Controls.TELTANORGridNET, ByRef qgSource As TELTANORSystem.GUI.Controls.TELTANORGridNET, ByRef dt As DataTable)
        dt.Clear()
        dt.Columns.Clear()
        gGrid.ClearGrid()

        With dt
            ' WE WILL ALWAY PERFORM COLUMNS
            ' You definitly need to tell the DataColumn what DataType You Are binding to.
            For RowIdx As Integer = 0 To qgSource.Columns.Count - 1
                Dim c As DataColumn = .Columns.Add(qgSource.Columns(RowIdx).Name, Type.GetType("System.String"))
                c.Caption = qgSource.Columns(RowIdx).HeaderText

                c.AllowDBNull = True
                ' With nullable columns defaulting to "", rows that are added without every value
                ' set still bind and display as blanks.
                c.DefaultValue = ""
                ' this DataColumn.DefaultValue property should also specified
                ' DefaultValue is so that the value you are binding to will not break the grid
            Next
        End With


        With gGrid
            ' it binds source to dt which in turn to Grid:Grid.DataSource = dt
            .DataSource = dt
            .AllowAddNew = False
            .AllowUserToOrderColumns = True
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = True
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .BackgroundColor = Me.BackColor
            .RowHeadersVisible = True
            .Editable = False ' of class TELTANOR
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With
    End Sub

    Private Sub frmTT23MF_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    ''' <summary>
    ''' Saves the grid's column widths and the window position first, then asks before discarding
    ''' unsaved changes. Answering Yes cancels the close so the user can save; No lets it close.
    ''' </summary>
    Private Sub frmTT23MF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            SaveColumnWidthsLocSize(Me, qgDetails, FRMTT23MF_ColWidths, FRMTT23MF_LocSize, Nothing, Nothing)
            Dim strReturnMessage As String = ""
            ' CheckDirties is called here so that edits made since the last check are counted.
            CheckDirties()
            If Dirty Then
                If MessageBox.Show("The data on this form has been changed." & vbCrLf & _
                    "Do you wish to return and save your changes?", "Confirm Closing " & strReturnMessage, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    e.Cancel = True
                Else
                    e.Cancel = False
                End If
            Else
                e.Cancel = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Restores saved column widths and window size, and shows TextBox1 only when the main form's
    ''' hidden panel is visible.
    ''' </summary>
    Private Sub frmTT23MF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Visible = _mainform.pnlHidden.Visible
        SetupColumnsLocSize(Me, qgDetails, FRMTT23MF_ColWidths, FRMTT23MF_LocSize, Nothing, Nothing)

        DeveloperToolStripMenuItem.Visible = False
    End Sub

    ''' <summary>
    ''' The caption is reapplied on every paint, except during closing, when the form may already be
    ''' partly torn down.
    ''' </summary>
    Private Sub frmTT23MF_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        If Not _FormIsClosing Then
            TELTANORSystem.TELTANORNetBase.CoreRoutines.SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS")
        End If
    End Sub

    ''' <summary>
    ''' Sets Add mode and opens the add dialog. The same clicks also run mnuOptions_Add_Click.
    ''' </summary>
    Private Sub tsbAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAdd.Click, mnuOptions_Add.Click
        Mode = ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.teltanorAdd
        AddTT23()
    End Sub

    ''' <summary>
    ''' Labels each row header with its 1-based position: row index 0 shows "1".
    ''' </summary>
    Private Sub AddRowNumbers()
        Try
            For Each dgvr As DataGridViewRow In qgDetails.Rows
                dgvr.HeaderCell.Value = (dgvr.Index + 1).ToString
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Classifies a detail cell as invalid parameters, null or blank, numeric, or text, and returns
    ''' the cell's text through ValueOut. If an exception occurs, the function falls through and
    ''' returns 0.
    ''' </summary>
    Private Function GetCellContentType(ByVal rowindex As Integer, ByVal colname As String, ByRef ValueOut As String) As Integer
        Try
            ValueOut = ""
            With qgDetails
                ' Rejects out-of-range rows and unknown column names before any cell access,
                ' returning CINVALIDPARMS.
                If rowindex >= .Rows.Count OrElse rowindex < 0 OrElse .Columns(colname) Is Nothing Then
                    Return CINVALIDPARMS    ' ROW or Column does not exist
                End If

                If .Rows(rowindex).Cells(colname).Value Is Nothing OrElse _
                   .Rows(rowindex).Cells(colname).Value Is DBNull.Value Then
                    Return CNULLOREMPTY    'Blank or Null
                End If

                ValueOut = .Rows(rowindex).Cells(colname).Value.ToString
                ' Numeric is checked before blank, so a value such as "0" counts as a number. Only
                ' non-numeric whitespace-only text counts as empty.
                If IsNumeric(ValueOut) Then
                    Return CNUMBER
                ElseIf BlankStringValue(ValueOut) Then
                    Return CNULLOREMPTY    'Blank or Null
                Else
                    Return CTEXT    'NonNumeric
                End If
            End With
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Fills every detail row with generated values. Column 0 gets the first of month (row index +
    ''' 1) and column 1 gets the 28th of that month; DateSerial rolls months above 12 into the next
    ''' year. The inner loop repeats the same writes twice.
    ''' </summary>
    Private Sub AddRatesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddRatesToolStripMenuItem.Click
        Try
            With qgDetails
                For Each dgvr As DataGridViewRow In .Rows
                    For i As Integer = 0 To 1
                        dgvr.Cells(0).Value = DateSerial(2013, dgvr.Index + 1, 1)
                        dgvr.Cells(1).Value = DateSerial(2013, dgvr.Index + 1, 28)

                        For c As Integer = 2 To .Columns.Count - 1
                            ' Rate cells are the row number plus (column - 1) / 100 as text. For
                            ' example, row index 0 gives "1.01" in column 2 and "1.02" in column
                            ' 3.
                            dgvr.Cells(c).Value = ((dgvr.Index + 1) + ((c - 1) / 100)).ToString
                        Next
                    Next
                Next
            End With
        Catch ex As Exception

        End Try
    End Sub
End Class
