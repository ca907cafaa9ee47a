' Handles the toolbar and menu actions and the text printout for a form that keeps one rate table
' per effective date. The siblings drop-down lists the stored tables by "date : text" labels.
' Choosing one in view mode parses its date and calls GetCAPERSTables, and edits in the text boxes
' rerun CheckDirties against the loaded txcapers record. Adding runs through a reused modal add
' dialog whose events either copy a source table or start a blank one. Deleting runs through a
' modal delete dialog whose events prune the drop-down. Save and Return relies on _SaveSuceeded,
' which Save and Stay resets and AddCAPERSTable or UpdateCAPERSTable may set, to decide whether to
' close.
#Region "Imports"

Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
#End Region

Partial Public Class frmTT08MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Private Methods"

    ''' <summary>
    ''' Each permission is true when the matching item on the main form's menu is enabled, and all
    ''' three become true whenever the main form's hidden panel is visible.
    ''' </summary>
    Private Sub SetSecurity()
        _CanChange = _mainForm.tsmChange.Enabled Or _mainForm.pnlHidden.Visible
        _CanAdd = _mainForm.tsmAddNewDownloadDefinition.Enabled Or _mainForm.pnlHidden.Visible
        _CanDelete = _mainForm.tsmDelete.Enabled Or _mainForm.pnlHidden.Visible

        'Now set the visibility of the buttons to match
        tsbChange.Enabled = _CanChange
        tsbAdd.Enabled = _CanAdd
        tsbDelete.Enabled = _CanDelete
    End Sub

    ''' <summary>
    ''' View mode always clears Dirty and add mode always sets it. Any other mode compares the
    ''' screen with the loaded txcapers record field by field and stops at the first difference.
    ''' Prefixing "0" lets an empty box convert as zero, so "" becomes "0" and "7.5" becomes "07.5",
    ''' which is 7.5.
    ''' </summary>
    Private Sub CheckDirties()
        If Mode = DATA_FORM_MODE.ViewRecordMode Then
            If Dirty = True Then
                Dirty = False
            End If
        ElseIf Mode = DATA_FORM_MODE.AddRecordMode Then
            Dirty = True
        Else
            ' A loaded record that has no effective date yet counts as changed whatever the fields
            ' hold.
            If isZeroDate(txcapers.TxcapersEffDate) Then
                Dirty = True
            ElseIf (qtbTxcapersComment.Text.Trim <> txcapers.TxcapersComment.Trim) Then
                Dirty = True
            ElseIf (CDec("0" & qmbTxcapersEeRate.Text) / 100) <> CDec(txcapers.TxcapersEeRate) Then
                Dirty = True
            ElseIf (CDec("0" & qmbTxcapersErRate.Text) / 100) <> CDec(txcapers.TxcapersErRate) Then
                Dirty = True
            ElseIf CDec("0" & qmbTxcapersSurvBen.Text) <> CDec(txcapers.TxcapersSurvBen) Then
                Dirty = True
            ElseIf (CDec("0" & qmbTxcapersRlRate.Text) / 100) <> CDec(txcapers.TxcapersRlRate) Then
                Dirty = True
            ElseIf (CDec("0" & qmbTxcapersRlRedRate.Text) / 100) <> CDec(txcapers.TxcapersRlRedRate) Then
                Dirty = True
            ElseIf (CDec("0" & qmbTxcapersNewEeRate.Text) / 100) <> CDec(txcapers.TxcapersNewEeRate) Then
                Dirty = True
            ElseIf (CDec("0" & qmbTxcapersNewErRate.Text) / 100) <> CDec(txcapers.TxcapersNewErRate) Then
                Dirty = True
            ElseIf CDec("0" & qmbTxcapersNewSurvBen.Text) <> CDec(txcapers.TxcapersNewSurvBen) Then
                Dirty = True
            ElseIf (CDec("0" & qmbTxcapersNewRlRate.Text) / 100) <> CDec(txcapers.TxcapersNewRlRate) Then
                Dirty = True
            ElseIf (CDec("0" & qmbTxcapersNewRlRedRate.Text) / 100) <> CDec(txcapers.TxcapersNewRlRedRate) Then
                Dirty = True
            ElseIf CDec("0" & qmbTxcapersNewEEMaxOA.Text) <> CDec(txcapers.TxcapersNewEeMaxOa) Then
                Dirty = True
            ElseIf CDec("0" & qmbTxcapersNewERMaxOA.Text) <> CDec(txcapers.TxcapersNewErMaxOa) Then
                Dirty = True
            ElseIf CDec("0" & qmbTxcapersNewEEMaxNOA.Text) <> CDec(txcapers.TxcapersNewEeMaxNoa) Then
                Dirty = True
            ElseIf CDec("0" & qmbTxcapersNewERMaxNOA.Text) <> CDec(txcapers.TxcapersNewErMaxNoa) Then
                Dirty = True
            Else
                ' Reached only when every compared field matches. The three minimum and deduction
                ' fields are not part of this comparison.
                Dirty = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets every field of the caller's record, which is passed ByRef, to empty text, nulldate or
    ''' zero, and sets the version flag to its fixed marker. The Add handler uses it to start a
    ''' blank table.
    ''' </summary>
    Private Sub initTT08Structure(ByRef TT08 As TXCAPERS)
        With TT08
            .TxcapersAuditDate = nulldate
            .TxcapersAuditId = ""
            .TxcapersComment = ""
            .TxcapersEffDate = nulldate
            .TxcapersEeRate = 0R
            .TxcapersErRate = 0R
            .TxcapersSurvBen = 0R
            .TxcapersRlRate = 0R
            .TxcapersRlRedRate = 0R
            .TxcapersNewEeRate = 0R
            .TxcapersNewErRate = 0R
            .TxcapersNewSurvBen = 0R
            .TxcapersNewRlRate = 0R
            .TxcapersNewRlRedRate = 0R
            .TxcapersNewEeMaxOa = 0R
            .TxcapersNewErMaxOa = 0R
            .TxcapersNewEeMaxNoa = 0R
            .TxcapersNewErMaxNoa = 0R
            .TxcapersEeMinGross = 0R
            .TxcapersEeMinRate = 0R
            .TxcapersEeDeduct = 0R
            .TxcapersVersionFlag = "**V2"
        End With
    End Sub

    ''' <summary>
    ''' Builds a record from the screen through FillCAPERSTable and appends one CRLF-terminated
    ''' message for each failed range check. Returns True only when nothing was appended. msg always
    ''' receives the combined text, which is empty when the table is valid.
    ''' </summary>
    Private Function VerifyTaxTable(ByRef msg As String) As Boolean
        Dim sb As New System.Text.StringBuilder
        'Fill the TT08 structure s.t. validations can be done on it
        Dim TT08 As TXCAPERS = FillCAPERSTable()
        'Check for effective date
        If isZeroDate(TT08.TxcapersEffDate) Then
            sb.Append("An effective date must be entered" & vbCrLf)
        End If
        'Check that PERS employee rate is within range
        If CDec(TT08.TxcapersEeRate) < 0 Or CDbl(TT08.TxcapersEeRate) > MAX_RATE Then
            sb.Append("'PERS employee rate' is out of range" & vbCrLf)
        End If
        'Check that PERS employer rate is within range
        If CDec(TT08.TxcapersErRate) < 0 Or CDbl(TT08.TxcapersErRate) > MAX_RATE Then
            sb.Append("'PERS employer rate' is out of range" & vbCrLf)
        End If
        'Check that survivor benefit payment value is within range
        If CDec(TT08.TxcapersSurvBen) < 0 Or CDbl(TT08.TxcapersSurvBen) > MAX_GROSS Then
            sb.Append("'Survivor benefit payment' is out of range" & vbCrLf)
        End If
        'Check that revenue limit rate is within range
        If CDec(TT08.TxcapersRlRate) < 0 Or CDbl(TT08.TxcapersRlRate) > MAX_RATE Then
            sb.Append("'Revenue limit rate' is out of range" & vbCrLf)
        End If
        'Check that revenue limit reduction rate is within range
        If CDec(TT08.TxcapersRlRedRate) < 0 Or CDbl(TT08.TxcapersRlRedRate) > MAX_RATE Then
            sb.Append("'Revenue limit reduction rate' is out of range" & vbCrLf)
        End If
        'Check that new pers employee rate is within range
        If CDec(TT08.TxcapersNewEeRate) < 0 Or CDbl(TT08.TxcapersNewEeRate) > MAX_RATE Then
            sb.Append("'New PERS employee rate' is out of range" & vbCrLf)
        End If
        'Check that new pers employer rate is within range
        If CDec(TT08.TxcapersNewErRate) < 0 Or CDbl(TT08.TxcapersNewErRate) > MAX_RATE Then
            sb.Append("'New PERS employer rate' is out of range" & vbCrLf)
        End If
        'Check that new survivor benefit payment value is within range
        If CDec(TT08.TxcapersNewSurvBen) < 0 Or CDbl(TT08.TxcapersNewSurvBen) > MAX_GROSS Then
            sb.Append("'New Survivor benefit payment' is out of range" & vbCrLf)
        End If
        'Check that new revenue limit rate is within range
        If CDec(TT08.TxcapersNewRlRate) < 0 Or CDbl(TT08.TxcapersNewRlRate) > MAX_RATE Then
            sb.Append("'New Revenue limit rate' is out of range" & vbCrLf)
        End If
        'Check that new revenue limit reduction rate is within range
        If CDec(TT08.TxcapersNewRlRedRate) < 0 Or CDbl(TT08.TxcapersNewRlRedRate) > MAX_RATE Then
            sb.Append("'New Revenue limit reduction rate' is out of range" & vbCrLf)
        End If
        'Check that new pers employee max oa value is within range
        If CDec(TT08.TxcapersNewEeMaxOa) < 0 Or CDbl(TT08.TxcapersNewEeMaxOa) > MAX_GROSS Then
            sb.Append("'New PERS employee Max. subject (12)' is out of range" & vbCrLf)
        End If
        'Check that new pers employer max oa value is within range
        If CDec(TT08.TxcapersNewErMaxOa) < 0 Or CDbl(TT08.TxcapersNewErMaxOa) > MAX_GROSS Then
            sb.Append("'New PERS employer Max. subject (12)' is out of range" & vbCrLf)
        End If
        'Check that new pers employee max noa value is within range
        If CDec(TT08.TxcapersNewEeMaxNoa) < 0 Or CDbl(TT08.TxcapersNewEeMaxNoa) > MAX_GROSS Then
            sb.Append("'New PERS employee Max. subject (22)' is out of range" & vbCrLf)
        End If
        'Check that new pers employer max noa value is within range
        If CDec(TT08.TxcapersNewErMaxNoa) < 0 Or CDbl(TT08.TxcapersNewErMaxNoa) > MAX_GROSS Then
            sb.Append("'New PERS employer Max. subject (22)' is out of range" & vbCrLf)
        End If

        msg = sb.ToString

        Return (sb.Length = 0)
    End Function

    Private Sub Inspect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbInspect.Click, mnuOptions_Inspect.Click
        ' In view mode, CheckDirties always reports the form as unchanged.
        Mode = DATA_FORM_MODE.ViewRecordMode
    End Sub

    Private Sub Change_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbChange.Click, mnuOptions_Change.Click
        Mode = DATA_FORM_MODE.ChangeRecordMode
    End Sub

    Private Sub tsbAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAdd.Click, mnuOptions_Add.Click
        ' The mode is set before the dialog opens, so CheckDirties treats the new record as dirty
        ' while the dialog's events run.
        Mode = DATA_FORM_MODE.AddRecordMode
        AddTT08()
    End Sub

    ''' <summary>
    ''' Modifier keys, an open list, and Tab, Escape, Execute, Enter and function keys all fall
    ''' through the empty branches with e.Handled left false, so they behave normally. Any other key
    ''' opens the list instead of typing into it, or is just swallowed while tables are loading.
    ''' </summary>
    Private Sub qddSiblings_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles qddSiblings.KeyDown 'Called when a key is pressed
        'Allows arrow keys to act as tabs, verifies closing of combo boxes
        With qddSiblings
            If (.DroppedDown OrElse e.Alt) Or e.Control Then
            ElseIf e.KeyCode = Keys.Tab Then
            ElseIf e.KeyCode = Keys.Escape Then
            ElseIf e.KeyCode = Keys.Execute Then
            ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then
            ElseIf IsKeyFunctionKey(e.KeyCode) = True Then
            Else
                If _GettingTT08Tables Then
                    e.Handled = True
                Else
                    .DroppedDown = True
                    e.Handled = True 'This stops the beep on illegal entries and stops the information from going in the combo box if the combo box didn't automatically size to it
                End If
            End If
        End With
    End Sub

    Private Sub qddSiblings_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles qddSiblings.SelectionChangeCommitted
        ' Reloads only for user choices made in view mode. Programmatic list changes, which are
        ' flagged by _IgnoreQddSiblingsChange, are skipped, and so are changes made during
        ' loading.
        If Not _IgnoreQddSiblingsChange AndAlso Not _GettingTT08Tables Then 'If the form is not loading, update the current table information with the new information.
            If Mode = DATA_FORM_MODE.ViewRecordMode Then
                LoadRecord()   'Puts the information into the text boxes
            End If
        End If
    End Sub

    Private Sub LoadRecord()
        Dim strReturn As String
        ' InStr finds the 1-based start of " : ", and Left keeps text up to that space.
        ' "07/01/2011 : Current" gives position 11, so "07/01/2011 " becomes "07/01/2011" after
        ' Trim. With no separator, InStr returns 0, Left returns "", and the form is cleared.
        strReturn = Microsoft.VisualBasic.Left(qddSiblings.Text, InStr(qddSiblings.Text, " : ")) ' effective date value in the dropdown
        strReturn = strReturn.Trim
        If Not IsDate(strReturn) Then
            ClearForm()
            SetSiblingsLabel()
            qdpTxcapersEffDate.ClearDate()
            qlTxcapersEffDate.Text = ""
        Else
            ' The implicit string-to-Date conversion is covered by the IsDate test above.
            Dim dt As Date = strReturn
            qdpTxcapersEffDate.Value = dt
            qlTxcapersEffDate.Text = FormatTELTANORDate(dt)
            GetCAPERSTables()
        End If
    End Sub

    Private Sub SaveAndReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSaveandReturn.Click, mnuOptions_SaveAndReturn.Click
        ' PerformClick runs the Save and Stay handler before returning, so _SaveSuceeded reflects
        ' this attempt, and the form closes only on success.
        tsbSaveandStay.PerformClick()
        If _SaveSuceeded Then
            Me.Close()
        End If
    End Sub

    Private Sub SaveAndStay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSaveandStay.Click, mnuOptions_SaveAndStay.Click
        ' The flag is reset first, so a failed update, or a click in view mode, leaves it False.
        _SaveSuceeded = False
        If Mode = DATA_FORM_MODE.ChangeRecordMode Then
            UpdateCAPERSTable()
            If _SaveSuceeded Then
                Mode = DATA_FORM_MODE.ViewRecordMode
                ' After a successful update, the record is reloaded in view mode so the screen
                ' shows what was stored. In add mode, this handler calls only AddCAPERSTable and
                ' neither switches mode nor shows a message.
                LoadRecord()
                DisplayMessage("Save Succeeded!")
            End If
        ElseIf Mode = DATA_FORM_MODE.AddRecordMode Then
            AddCAPERSTable()
        End If
    End Sub

    Private Sub Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        Me.Close()
    End Sub

    Private Sub ClearForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOptions_ClearForm.Click, tsbClearForm.Click
        ClearForm()
    End Sub

    Private Sub PrintScreen_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles tsbPrintScreen.Click, mnuOptions_PrintScreen.Click
        PrintForm(Me)
    End Sub

    Private Sub Instaprint_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles tsbInstaprint.Click, mnuOptions_Instaprint.Click
        Instaprint()
    End Sub

    Private Sub TextValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qtbTxcapersComment.TextChanged, _
qmbTxcapersSurvBen.TextChanged, _
qmbTxcapersErRate.TextChanged, _
qmbTxcapersEeRate.TextChanged, _
qmbTxcapersRlRate.TextChanged, _
qmbTxcapersRlRedRate.TextChanged, _
qmbTxcapersNewEeRate.TextChanged, _
qmbTxcapersNewErRate.TextChanged, _
qmbTxcapersNewRlRate.TextChanged, _
qmbTxcapersNewRlRedRate.TextChanged, _
qmbTxcapersNewEEMaxOA.TextChanged, _
qmbTxcapersNewERMaxOA.TextChanged, _
qmbTxcapersNewEEMaxNOA.TextChanged, _
qmbTxcapersNewERMaxNOA.TextChanged, _
qmbTxcapersNewSurvBen.TextChanged
        ' Changes made while tables are loading are ignored, so filling the controls does not
        ' count as an edit. Any edit that leaves the form dirty clears _SaveSuceeded, but an edit
        ' that makes it clean does not set the flag back.
        If Not _GettingTT08Tables Then
            CheckDirties()
            If Dirty Then
                _SaveSuceeded = False
            End If
        End If
    End Sub


    '//////////////////////////////////////ADD TT08 Form////////////////////////////////////////////


    Private Sub AddTT08()
        ' The add dialog is created once and reused. The current drop-down text is kept as
        ' OriginalTaxTable, so a cancel can reselect it.
        If _frmAddTT08 Is Nothing Then
            _frmAddTT08 = New frmAddTT08
        End If

        With _frmAddTT08
            .OriginalTaxTable = qddSiblings.Text
            .LoadSiblings(qddSiblings.Items, qddSiblings.Text, True)
            ' ShowDialog blocks until the dialog closes. Meanwhile, the add and cancel handlers
            ' below respond to the events it raises.
            .ShowDialog()
        End With

        ' Returns focus to this form after the modal dialog closes.
        Me.Focus()

    End Sub

    Private Sub _frmAddTT08_AddTT08Cancelled() Handles _frmAddTT08.AddTT08Cancelled
        ' Both the backing field and the Mode property are set to view mode before the previously
        ' shown table is reselected and reloaded. This happens only when the list still has
        ' entries.
        _Mode = DATA_FORM_MODE.ViewRecordMode
        Mode = DATA_FORM_MODE.ViewRecordMode

        If qddSiblings.Items.Count > 0 Then
            _IgnoreQddSiblingsChange = False
            SelectItemByString(qddSiblings, _frmAddTT08.OriginalTaxTable, True, True, -1)
            LoadRecord()
        End If

    End Sub

    ''' <summary>
    ''' Setting the ByRef Cancel flag to True rejects the request back to the dialog. A request is
    ''' rejected when there is no effective date, when a table already exists for that date, or,
    ''' when adding from a source, when the source label holds no usable date.
    ''' </summary>
    Private Sub _frmAddTT08_AddTT08(ByVal EffectiveDate As Date, ByVal Description As String, ByVal SourceTaxTable As String, ByVal AddFrom As Boolean, ByRef Cancel As Boolean) Handles _frmAddTT08.AddTT08
        If Not IsDate(EffectiveDate) OrElse isZeroDate(EffectiveDate) Then
            MessageBox.Show("Effective Date must be selected", "Add Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Cancel = True
            Exit Sub
        End If
        Dim TT08 As TXCAPERS = CallForTXCAPERSTable(UserDiNo, UserYear, getCCYYMMDDStringFromDate(EffectiveDate))
        ' A lookup whose result carries a nonzero effective date is treated as an existing table
        ' for that date.
        If Not isZeroDate(TT08.TxcapersEffDate) Then
            MessageBox.Show("A Tax Table with this Effective Date already exists", "Add Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Cancel = True
            Exit Sub
        End If

        If AddFrom Then
            'Source Tax Table has effective date in date section, strip it out.
            Dim idx As Integer
            ' The source label has the form "date : text". For "07/01/2011 : Current", the colon
            ' is at position 12, so the first 11 characters trimmed give "07/01/2011". A label
            ' without a colon is used whole.
            Dim sDate As String = SourceTaxTable
            idx = InStr(sDate, ":")
            If idx > 0 Then
                sDate = Microsoft.VisualBasic.Left(sDate, idx - 1).Trim
            End If
            If Not IsDate(sDate) OrElse isZeroDate(CDate(sDate)) Then
                MessageBox.Show("A valid source Tax Table was not provided to add from." & vbCrLf, "Add from existing Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Cancel = True
                Exit Sub
            End If
            Dim StartDate As Date = CDate(sDate)

            TT08 = CallForTXCAPERSTable(UserDiNo, UserYear, getCCYYMMDDStringFromDate(StartDate))
            ' The source table's values are stored through txcapers, and then only its date and
            ' description are replaced. The new table therefore starts with the source's rates.
            txcapers = TT08
            _txcapers.TxcapersEffDate = EffectiveDate
            _txcapers.TxcapersComment = Description
            qdpTxcapersEffDate.Value = EffectiveDate
            qlTxcapersEffDate.Text = FormatTELTANORDate(EffectiveDate)
            qtbTxcapersComment.Text = Description
            ' Forced dirty so the copied table counts as unsaved until it is added.
            Dirty = True

        Else
            txcapers = New TXCAPERS()
            ' Starts from a fully reset record. The description is written to the box after
            ' ClearForm, so clearing does not wipe it.
            initTT08Structure(_txcapers)
            _txcapers.TxcapersEffDate = EffectiveDate
            _txcapers.TxcapersComment = Description
            ClearForm()
            qtbTxcapersComment.Text = Description
            Dirty = True

        End If

    End Sub

    Private Sub Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuOptions_Delete.Click
        ' A new delete dialog is created for each request and disposed after it closes. Its
        ' failure and deletion events are handled below while it is open.
        _frmDeleteCAPERSTable = New frmDeleteTT08
        With _frmDeleteCAPERSTable
            .Di = UserDiNo
            .FY = UserYear
            .MFID = MasterFile.SecurityID


            .LoadSiblings(qddSiblings.Items, qddSiblings.Text)
            .ShowDialog()
            .Dispose()

        End With
    End Sub

    Private Sub _frmDeleteCAPERSTable_DeleteFailed(ByVal msg As String) Handles _frmDeleteCAPERSTable.DeleteFailed
        ' A failure is shown both on this form and in the main form's status area.
        DisplayMessage(msg)
        _mainForm.DisplayStatus(msg)
    End Sub

    Private Sub _frmDeleteCAPERSTable_CAPERSTable_Deleted(ByVal DeletedItem As String) Handles _frmDeleteCAPERSTable.TXCAPERSTable_Deleted
        ' The main form is told about the deletion, using this master file's key, before the local
        ' list is pruned.
        _mainForm.MFDeleted(MasterFile.Key)

        CAPERSTable_Deleted(DeletedItem)

    End Sub

    Private Sub CAPERSTable_Deleted(ByVal DeletedItem As String)
        Dim sCurrentItem As String = qddSiblings.Text.Trim

        ' The comparison is an exact string match against the trimmed drop-down text.
        If DeletedItem = sCurrentItem Then
            ' Deleting the displayed table resets the form to view mode with an empty record. The
            ' item is then removed with no replacement selection.
            Mode = DATA_FORM_MODE.ViewRecordMode
            txcapers = New TXCAPERS
            ClearForm()

            RemoveListitem(qddSiblings, DeletedItem, "")
        Else
            ' Otherwise, the item is removed while the current selection is kept. The flag stops
            ' SelectionChangeCommitted from reloading, and it is cleared again even when the
            ' removal throws, because the Catch discards the exception.
            _IgnoreQddSiblingsChange = True

            Try
                RemoveListitem(qddSiblings, DeletedItem, sCurrentItem)
            Catch ex As Exception

            End Try

            _IgnoreQddSiblingsChange = False
        End If

        ' The siblings label is refreshed on both paths, after the list has changed.
        SetSiblingsLabel()
    End Sub

#End Region

#Region "  Instaprint "
    Private Sub Instaprint()

        'Procedure is to dump the selected record into the text stringbuilders
        If inpMain.FileSaveLocation Is Nothing OrElse inpMain.FileSaveLocation.Trim = "" Then inpMain.FileSaveLocation = TELTANORPathDataQCCUser & "\temp\"
        inpMain.ClearText()

        ' The header and the detail are added together as one block of text after the earlier
        ' content is cleared.
        inpMain.AddLine(InspectDetailString, 0)
        inpMain.ShowInstaPrint(False)

    End Sub

    ''' <summary>
    ''' The page header comes first, then the detail sections.
    ''' </summary>
    Private Function InspectDetailString() As String
        Dim sb As New System.Text.StringBuilder
        sb.Append(InstaprintHeaderString)
        Dim sb2 As String = InstaprintDetailString()
        sb.Append(sb2)
        Return sb.ToString
    End Function
    ''' <summary>
    ''' Each detail row right-aligns a caption to 32 or 34 characters, adds a space, and then
    ''' right-aligns the value as displayed. A percent sign follows rate values but not amounts.
    ''' Screen text is used rather than the txcapers record, so unsaved edits are printed.
    ''' </summary>
    Private Function InstaprintDetailString() As String
        Dim sb As System.Text.StringBuilder = New System.Text.StringBuilder
        Dim sb2 As System.Text.StringBuilder = New System.Text.StringBuilder

        'Employer District Contribution:
        sb.Append(Me.GroupBox1.Text & ":")
        sb2.AppendLine(sb.ToString)
        sb = New System.Text.StringBuilder

        ' A rate row pads its value to 13 characters, while amount rows pad to 11.
        sb.Append(qlTxcapersEeRate.Text.PadLeft(32) & " " & qmbTxcapersEeRate.Text.PadLeft(13))
        sb.Append("%")
        sb2.AppendLine(sb.ToString)

        sb = New System.Text.StringBuilder
        sb.Append(qlTxcapersErRate.Text.PadLeft(32) & " " & qmbTxcapersErRate.Text.PadLeft(13))
        sb.Append("%")
        sb2.AppendLine(sb.ToString)

        sb = New System.Text.StringBuilder

        sb.Append(qlTxcapersSurvBen.Text.PadLeft(32) & " " & qmbTxcapersSurvBen.Text.PadLeft(11))
        sb2.AppendLine(sb.ToString)

        sb = New System.Text.StringBuilder
        sb2.AppendLine()
        sb.Append(Me.GroupBox4.Text & ":")
        sb2.AppendLine(sb.ToString)

        'Pers Revenue limit:
        sb = New System.Text.StringBuilder

        sb.Append(qlTxcapersRlRate.Text.PadLeft(34) & " " & qmbTxcapersRlRate.Text.PadLeft(11))
        sb.Append("%")
        sb2.AppendLine(sb.ToString)
        sb = New System.Text.StringBuilder

        sb.Append(qlTxcapersRlRedRate.Text.PadLeft(34) & " " & qmbTxcapersRlRedRate.Text.PadLeft(11))
        sb.Append("%")
        sb2.AppendLine(sb.ToString)

        sb = New System.Text.StringBuilder
        sb2.AppendLine()

        'New PERS information (12)       (22):"
        sb.AppendLine(Me.GroupBox5.Text & ":")
        ' Column headings for the two maximum-amount columns printed on the next two rows.
        sb.AppendLine(qlNewPERSInfo.Text & "                     " & "(12)         (22)")
        ' Each row shows the rate and its percent sign, then the "(12)" and "(22)" maximums, each
        ' right-aligned to 13 characters and separated by five spaces.
        sb.AppendLine(qlTxcapersNewEeRate.Text & "      " & qmbTxcapersNewEeRate.Text.PadLeft(13) & "%       " & qlTxcapersNewEEMaxOA.Text & qmbTxcapersNewEEMaxOA.Text.PadLeft(13) & Space(5) & qmbTxcapersNewEEMaxNOA.Text.PadLeft(13))
        sb.AppendLine(qlTxcapersNewErRate.Text & "      " & qmbTxcapersNewErRate.Text.PadLeft(13) & "%       " & qlTxcapersNewERMaxOA.Text & qmbTxcapersNewERMaxOA.Text.PadLeft(13) & Space(5) & qmbTxcapersNewERMaxNOA.Text.PadLeft(13))
        ' sb already ends with a line break, so appending it with AppendLine adds one more blank
        ' line.
        sb2.AppendLine(sb.ToString)
        sb = New System.Text.StringBuilder
        sb.Append(qlTxcapersNewSurvBen.Text.PadLeft(32) & " " & qmbTxcapersNewSurvBen.Text.PadLeft(11))
        sb2.AppendLine(sb.ToString)
        sb = New System.Text.StringBuilder
        sb2.AppendLine()

        ' sb is empty at this point, so this line, together with the AppendLine calls before and
        ' after it, leaves three blank lines before the next section.
        sb2.AppendLine(sb.ToString)
        sb = New System.Text.StringBuilder

        'New Pers revenue rate:
        sb2.AppendLine()
        sb.Append(Me.GroupBox6.Text & ":")
        sb2.AppendLine(sb.ToString)

        sb = New System.Text.StringBuilder
        sb.Append(qlTxcapersNewRlRate.Text.PadLeft(34) & " " & qmbTxcapersNewRlRate.Text.PadLeft(11))
        sb.Append("%")
        sb2.AppendLine(sb.ToString)
        sb = New System.Text.StringBuilder

        sb.Append(qlTxcapersNewRlRedRate.Text.PadLeft(34) & " " & qmbTxcapersNewRlRedRate.Text.PadLeft(11))
        sb.Append("%")

        sb2.AppendLine(sb.ToString)
        sb = New System.Text.StringBuilder

        Return sb2.ToString
    End Function
    ''' <summary>
    ''' Lays out a header 93 columns wide. The first line puts the district on the left, the title
    ''' near the middle, and a fixed tag ending at column 93. Then come a centred table name, the
    ''' fiscal year, the effective date and the description.
    ''' </summary>
    Private Function InstaprintHeaderString() As String
        'A standard header for all format printing.
        Dim ReturnString As String = ""
        Dim sb As New System.Text.StringBuilder
        Dim sbl As New System.Text.StringBuilder
        Dim i As Integer = 0
        Dim blanks As String = ""
        Dim LabelString As String = "Payroll Tax Rate Maintenance"
        Try

            sbl.Append("District: ")
            sbl.Append(UserDiNo)
            ' The title is 28 characters, so (93 - 28) / 2 = 32.5, which CInt rounds to 32. With
            ' "District: " plus a 3-character district (13 characters), 19 blanks follow, and the
            ' title starts at column 33.
            i = CInt((93 - LabelString.Length) / 2) - sbl.ToString.Length
            blanks = blanks.PadRight(i, CChar(" "))
            sbl.Append(blanks)
            sbl.Append(LabelString)
            i = 0
            blanks = ""
            ' Pads so "TELTANOR/OASIS" (14 characters) ends exactly at column 93.
            i = 93 - sbl.ToString.Length - "TELTANOR/OASIS".Length
            blanks = blanks.PadRight(i, CChar(" "))
            sbl.Append(blanks)
            sbl.Append("TELTANOR/OASIS")
            i = 0
            blanks = ""
            '1:           2:         3:         4:         5:         6:         7:         8:         9:         0:
            'Example:
            ' District:                           Payroll Tax Rate Maintenance                             TELTANOR/OASIS

            sb.AppendLine(sbl.ToString)
            sb.AppendLine()

            'Tax Table Name
            sbl = New System.Text.StringBuilder
            LabelString = "California PERS Table"
            ' The name is 21 characters, so 46.5 - 10.5 = 36 leading spaces. The Double result is
            ' converted to Integer on assignment.
            i = 46.5 - (LabelString.Length / 2)

            sbl.Append(Space(i))
            ' AppendLine here, followed by AppendLine on sb, leaves a blank line after the name.
            sbl.AppendLine(LabelString)
            sb.AppendLine(sbl.ToString)
            sb.AppendLine()

            'Year
            sbl = New System.Text.StringBuilder
            sbl.Append("   FY: ")
            sbl.Append(UserYear)
            sb.AppendLine(sbl.ToString)
            sbl = New System.Text.StringBuilder
            sb.AppendLine()

            'Effective Date
            sbl.Append("   Effective Date: ")
            ' The date is printed only when the picker holds a real, nonzero date. Otherwise, the
            ' line ends after its label.
            If IsDate(qdpTxcapersEffDate.DateOnScreen) AndAlso Not isZeroDate(qdpTxcapersEffDate.DateOnScreen) Then
                sbl.Append(FormatTELTANORDate(qdpTxcapersEffDate.DateOnScreen))
            End If
            sb.AppendLine(sbl.ToString)

            'Description
            sbl = New System.Text.StringBuilder
            sbl.Append("   Description   : ")
            sbl.Append(qtbTxcapersComment.Text.Trim)
            sb.AppendLine(sbl.ToString)
            sb.AppendLine()

            'currently not printing notes/comments on the form
            ' 1:           2:         3:         4:         5:         6:         7:         8:         9:         0:
            'Example:
            '                                California PERS Table
            '   FY: 2014

            '   Effective Date: Jul  1 2011  
            '   Description   : Tax Table short description used for current year

        Catch ex As Exception
            ' Any failure while building the header yields an empty header, but the detail text is
            ' still printed.
            Return ""
        End Try


        Return sb.ToString
    End Function

#End Region

End Class
