' Edits one workers compensation table record (six rate and max-amount pairs, a comment and an
' effective date) and provides the toolbar and menu handlers for it. Toolbar clicks set Mode.
' Saving calls UpdateWCMPTable or AddWCMPTable depending on that Mode. Edits fire CheckDirties,
' which compares the screen against the loaded txwcmp struct. Records are added and deleted
' through the frmAddTT05 and frmDeleteTT05 dialogs, which report back through events handled here.
' Choosing an entry in the qddSiblings list reloads the record by the effective date parsed from
' the entry's text. Instaprint turns the current screen into fixed-width text.
Imports System.Text
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.TELTANORNetBase

Partial Public Class frmTT05MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Private Functions/Subs"
    ''' <summary>
    ''' Creates a 'filled-out' TxWcmp (Workers Compensation Table) struct from the values onscreen.
    ''' </summary>
    Private Function FillWCMPTable() As TxWcmp
        ' Builds a fresh struct straight from the controls. The audit id is left blank, and
        ' ReDim(5) gives each array six slots, indexed 0 to 5.
        FillWCMPTable = New TxWcmp
        With FillWCMPTable
            .TxwcmpAuditId = ""
            .TxwcmpComment = qtbTxwcmpComment.Text.Trim
            .TxwcmpEffDate = qdpTxwcmpEffDate.DateOnScreen
            ReDim .TxwcmpRate(5)
            ReDim .TxwcmpMaxAmt(5)
            ReDim .TxwcmpCapFlag(5)

            ' Each box's text is prefixed with "0" so that an empty box parses as zero. For
            ' example, "" becomes "0" = 0.0, and "12.5" becomes "012.5" = 12.5.
            .TxwcmpRate(0) = CDbl("0" & qmbTxwcmpRate0.Text)
            .TxwcmpRate(1) = CDbl("0" & qmbTxwcmpRate1.Text)
            .TxwcmpRate(2) = CDbl("0" & qmbTxwcmpRate2.Text)
            .TxwcmpRate(3) = CDbl("0" & qmbTxwcmpRate3.Text)
            .TxwcmpRate(4) = CDbl("0" & qmbTxwcmpRate4.Text)
            .TxwcmpRate(5) = CDbl("0" & qmbTxwcmpRate5.Text)
            .TxwcmpMaxAmt(0) = CDbl("0" & qmbTxwcmpMaxAmt0.Text)
            .TxwcmpMaxAmt(1) = CDbl("0" & qmbTxwcmpMaxAmt1.Text)
            .TxwcmpMaxAmt(2) = CDbl("0" & qmbTxwcmpMaxAmt2.Text)
            .TxwcmpMaxAmt(3) = CDbl("0" & qmbTxwcmpMaxAmt3.Text)
            .TxwcmpMaxAmt(4) = CDbl("0" & qmbTxwcmpMaxAmt4.Text)
            .TxwcmpMaxAmt(5) = CDbl("0" & qmbTxwcmpMaxAmt5.Text)

            For i As Integer = 0 To 5
                ' The cap flag is derived from the max amount alone. A max of 0 gives " " and any
                ' other value, such as 1500, gives "Y".
                If .TxwcmpMaxAmt(i) = 0.0 Then
                    ' WE MUST make us a blank cap flag for these bad boys at this point
                    'NOTE: cap flag does NOT go on screen, so we  gotta  'make one up'
                    .TxwcmpCapFlag(i) = " "
                Else
                    ' WE MUST make us a flagged  cap flag for these bad boys at this point
                    'NOTE: cap flag does NOT go on screen, so we  gotta  'make one up'
                    .TxwcmpCapFlag(i) = "Y"
                End If
            Next i
        End With
    End Function
    ''' <summary>
    ''' Enables/Disables toolstrip buttons according to the current security that the user has been assigned
    ''' </summary>
    Private Sub SetSecurity()
        ' Each permission follows the enabled state of the matching main-form menu item. A visible
        ' pnlHidden on the main form grants all three permissions regardless of the menus.
        _CanChange = (EntryPoint._mainForm.tsmChange.Enabled Or EntryPoint._mainForm.pnlHidden.Visible)
        _CanAdd = (EntryPoint._mainForm.tsmAddNewDownloadDefinition.Enabled Or EntryPoint._mainForm.pnlHidden.Visible)
        _CanDelete = (EntryPoint._mainForm.tsmDelete.Enabled Or EntryPoint._mainForm.pnlHidden.Visible)

        tsbChange.Enabled = _CanChange
        tsbAdd.Enabled = _CanAdd
        tsbDelete.Enabled = _CanDelete
    End Sub

    ''' <summary>
    ''' Checks the DB to see if a TT05 with the passed effdate and District 
    '''   in the display has already been added
    ''' </summary>
    Private Function DoesTT05Exist(ByVal EffDate As Date) As Boolean
        ' Looks up the table by the user's district number, the user's year, the district typed on
        ' screen and the date in CCYYMMDD form. A non-zero effective date in the returned struct
        ' means a record was found.
        Dim WcmpTable As TXWCMP
        Dim strDistrict As String = qtbDiNo.Text
        Dim strYear As String = TELTANORClass.UserYear

        WcmpTable = GlobalServerCalls.CallForTXWCMPTable(TELTANORClass.UserDiNo, strYear, strDistrict, getCCYYMMDDStringFromDate(EffDate))
        If Not isZeroDate(WcmpTable.TxwcmpEffDate) Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Recomputes Dirty from the mode. Inspection is never dirty, Add is always dirty, and Change
    ''' is dirty as soon as any compared value differs.
    ''' </summary>
    Private Sub CheckDirties()
        'Check to see if structure differs from form values
        If Mode = DATA_FORM_MODE.INSPECTION Then
            If Dirty Then
                Dirty = False
                Return
            End If
        ElseIf Mode = DATA_FORM_MODE.ADD_MODE Then
            Dirty = True
            Return
        Else
            ' A zero effective date means no record is loaded, so any Change-mode screen counts as
            ' unsaved.
            If isZeroDate(txwcmp.TxwcmpEffDate) Then
                Dirty = True
                Return
            End If

            If qtbTxwcmpComment.Text.Trim <> txwcmp.TxwcmpComment.Trim Then
                Dirty = True
                Exit Sub
            End If

            ' Rates are compared as Decimal, with the stored Double also converted by CDec. The
            ' first mismatch sets Dirty and stops the remaining checks.
            If CDec("0" & qmbTxwcmpRate0.Text) <> CDec(txwcmp.TxwcmpRate(0)) Then
                Dirty = True
                Exit Sub
            End If
            If CDec("0" & qmbTxwcmpRate1.Text) <> CDec(txwcmp.TxwcmpRate(1)) Then
                Dirty = True
                Exit Sub
            End If
            If CDec("0" & qmbTxwcmpRate2.Text) <> CDec(txwcmp.TxwcmpRate(2)) Then
                Dirty = True
                Exit Sub
            End If
            If CDec("0" & qmbTxwcmpRate3.Text) <> CDec(txwcmp.TxwcmpRate(3)) Then
                Dirty = True
                Exit Sub
            End If
            If CDec("0" & qmbTxwcmpRate4.Text) <> CDec(txwcmp.TxwcmpRate(4)) Then
                Dirty = True
                Exit Sub
            End If
            If CDec("0" & qmbTxwcmpRate5.Text) <> CDec(txwcmp.TxwcmpRate(5)) Then
                Dirty = True
                Exit Sub
            End If

            If CDec("0" & qmbTxwcmpMaxAmt0.Text) <> txwcmp.TxwcmpMaxAmt(0) Then
                Dirty = True
                Exit Sub
            End If
            If CDec("0" & qmbTxwcmpMaxAmt1.Text) <> txwcmp.TxwcmpMaxAmt(1) Then
                Dirty = True
                Exit Sub
            End If
            If CDec("0" & qmbTxwcmpMaxAmt2.Text) <> txwcmp.TxwcmpMaxAmt(2) Then
                Dirty = True
                Exit Sub
            End If
            If CDec("0" & qmbTxwcmpMaxAmt3.Text) <> txwcmp.TxwcmpMaxAmt(3) Then
                Dirty = True
                Exit Sub
            End If
            If CDec("0" & qmbTxwcmpMaxAmt4.Text) <> txwcmp.TxwcmpMaxAmt(4) Then
                Dirty = True
                Exit Sub
            End If
            If CDec("0" & qmbTxwcmpMaxAmt5.Text) <> txwcmp.TxwcmpMaxAmt(5) Then
                Dirty = True
                Exit Sub
            End If
            ' Reached only when the comment and all twelve numeric boxes match the stored struct.
            Dirty = False
        End If
    End Sub
    ''' <summary>
    ''' Verifies that the Tax Table values are correct. Displays an error message, and returns False if the validation fails
    ''' </summary>
    ''' <returns>
    ''' True if the effdate filled and all the fields are within range limits, False otherwise.
    ''' </returns>
    Private Function VerifyTaxTable(ByRef msg As String) As Boolean
        ' Gathers every problem instead of stopping at the first one. Each failure adds one line
        ' to msg, and the function returns True only when no line was added.
        Dim errormsg As New StringBuilder

        ' Runs before FillWCMPTable, so the values checked are whatever the boxes hold after
        ' ValidateQmbs.
        ValidateQmbs()

        Dim wcmptable As TxWcmp = FillWCMPTable()

        If isZeroDate(wcmptable.TxwcmpEffDate) Then errormsg.AppendLine("An effective date must be entered")

        ' Slots are reported 1-based, so a bad value in slot 0 is reported as "Max# 1" or
        ' "Rate#1". Both the max and the rate of one slot can add a line.
        For i As Integer = 0 To 5
            If wcmptable.TxwcmpMaxAmt(i) < 0.0# Or wcmptable.TxwcmpMaxAmt(i) > MAX_GROSSMAX Then
                errormsg.AppendLine("'Max# " & (i + 1).ToString() & "' is out of range (0 to " & MAX_GROSSMAX.ToString() & ")")
            End If
            If wcmptable.TxwcmpRate(i) < 0.0# Or wcmptable.TxwcmpRate(i) > MAX_RATE Then
                errormsg.AppendLine("'Rate#" & (i + 1).ToString() & "' is out of range (0 to " & MAX_RATE.ToString() & ")")
            End If
        Next
        msg = errormsg.ToString()
        Return errormsg.Length = 0
    End Function

#End Region

#Region "Toolbar/Menu Subs"
    ''' <summary>
    ''' Sets the Form to INSPECTION mode
    ''' </summary>
    Private Sub Inspect_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles tsbInspect.Click, mnuOptions_Inspect.Click
        Mode = DATA_FORM_MODE.INSPECTION
    End Sub
    ''' <summary>
    ''' Sets the Form to CHANGE mode
    ''' </summary>
    Private Sub Change_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles tsbChange.Click, mnuOptions_Change.Click
        Mode = DATA_FORM_MODE.CHANGE
    End Sub
    ''' <summary>
    ''' Sets the Form to ADD MODE
    ''' </summary>
    Private Sub tsbAdd_Click(ByVal sender As Object, _
                             ByVal e As System.EventArgs) Handles tsbAdd.Click, mnuOptions_Add.Click
        ' Cleared before Mode is assigned, so any logic run by the Mode setter sees it as False
        ' for a toolbar or menu add.
        _AddedOnLoad = False
        Mode = DATA_FORM_MODE.ADD_MODE
    End Sub
    ''' <summary>
    ''' Blocks the 'typing' feature, which normally highlights the first item that starts with the 
    '''   letter pressed. Enables a 'selecting' feature which allows the user to overcome this.
    ''' </summary>
    Private Sub qddSiblings_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles qddSiblings.KeyDown
        With qddSiblings
            ' Keys pass through when the list is already dropped down, when Alt or Ctrl is held,
            ' or for Tab, Escape, Execute, Enter and function keys. Every other key is swallowed,
            ' so typing cannot jump to an entry by its first letter.
            If ((.DroppedDown OrElse e.Alt) _
                        Or e.Control) _
                        OrElse (e.KeyCode = Keys.Tab) _
                        OrElse (e.KeyCode = Keys.Escape) _
                        OrElse (e.KeyCode = Keys.Execute) _
                        OrElse (e.KeyCode = Keys.Enter) _
                        OrElse (IsKeyFunctionKey(e.KeyCode)) Then
                'let all of these go through
            Else
                ' While tables are being fetched, the key is swallowed without opening the list.
                ' Otherwise the list is dropped down so the user picks an entry explicitly.
                If _GettingTT05Tables Then
                    e.Handled = True
                Else

                    .DroppedDown = True
                    e.Handled = True
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Sets up the Form to bring up a Payroll Tax Rate with the selected EffDate.
    ''' </summary>
    Private Sub qddSiblings_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles qddSiblings.SelectionChangeCommitted
        ' Reloads only on a user pick in Inspection mode when nothing is loading. A programmatic
        ' change to the list, or a pick during Change or Add, leaves the screen untouched.
        If _IgnoreQddSiblingsChange Then Exit Sub
        If _GettingTT05Tables Then Exit Sub
        If Mode <> DATA_FORM_MODE.INSPECTION Then Exit Sub
        LoadRecord()
    End Sub
    ''' <summary>
    ''' Brings up a Payroll Tax Rate with the selected EffDate.
    ''' </summary>

    Private Sub LoadRecord()
        Dim dTemp As String
        Dim dEffDate As Date

        ' InStr gives the 1-based position of " : ", and Left keeps everything up to and including
        ' its leading space. For example, with " : " at position 11, the first 11 characters are
        ' kept and trimmed. With no " : ", InStr returns 0, Left returns "", and the entry is
        ' treated as not a date.
        dTemp = Strings.Left(qddSiblings.Text, InStr(qddSiblings.Text, " : ")).Trim
        ' An entry with no parsable date clears the form, the sibling label and both effective
        ' date displays, then stops without a fetch.
        If IsDate(dTemp) = False Then
            ClearForm()
            SetSiblingsLabel()
            'clear date fields
            qdpTxwcmpEffDate.ClearDate()
            qlTxwcmpEffDate.Text = ""
            Exit Sub
        End If
        dEffDate = CDate(dTemp)
        ' The picker and label get the parsed date before GetWCMPTables runs.
        qdpTxwcmpEffDate.Value = dEffDate
        qlTxwcmpEffDate.Text = FormatTELTANORDate(dEffDate)
        GetWCMPTables()
    End Sub
    ''' <summary>
    ''' Attempts to save changes, and exits if successful.
    ''' </summary>
    Private Sub SaveAndReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSaveandReturn.Click, mnuOptions_SaveAndReturn.Click
        ' PerformClick runs SaveAndStay_Click synchronously, so _SaveSuceeded is read only after
        ' that save attempt. The form closes only if the flag is True by then. Any exception
        ' leaves the form open without a message.
        Try
            _SaveSuceeded = False
            tsbSaveandStay.PerformClick()
            If _SaveSuceeded Then
                Me.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Attempts to save changes, and stays on the form.
    ''' </summary>
    Private Sub SaveAndStay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSaveandStay.Click, mnuOptions_SaveAndStay.Click
        Try

            ' Only Change and Add modes save. In Inspection mode nothing happens, and exceptions
            ' from either save call are swallowed.
            If Mode = DATA_FORM_MODE.CHANGE Then
                UpdateWCMPTable()
            ElseIf Mode = DATA_FORM_MODE.ADD_MODE Then
                AddWCMPTable()
            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Exits the form, clears the form, prints the form
    ''' </summary>
    Private Sub Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        Me.Close()
    End Sub
    Private Sub ClearForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClearForm.Click, mnuOptions_ClearForm.Click
        ClearForm()
    End Sub
    Private Sub PrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrintScreen.Click, mnuOptions_PrintScreen.Click
        PrintForm(Me)
    End Sub
    ''' <summary>
    ''' Fires on every keystroke in the comment, the district box or any of the twelve rate and max
    ''' boxes. CheckDirties itself compares only the comment and the twelve numeric boxes.
    ''' </summary>
    Private Sub TextValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qtbTxwcmpComment.TextChanged, qmbTxwcmpMaxAmt0.TextChanged, qmbTxwcmpRate2.TextChanged, qmbTxwcmpRate1.TextChanged, qmbTxwcmpRate0.TextChanged, qtbDiNo.TextChanged, qmbTxwcmpMaxAmt5.TextChanged, qmbTxwcmpMaxAmt2.TextChanged, qmbTxwcmpMaxAmt4.TextChanged, qmbTxwcmpMaxAmt1.TextChanged, qmbTxwcmpMaxAmt3.TextChanged, qmbTxwcmpRate5.TextChanged, qmbTxwcmpRate4.TextChanged, qmbTxwcmpRate3.TextChanged
        CheckDirties()
    End Sub

    ''' <summary>
    ''' The dialog is created once and reused. It receives the current list entry, the district and
    ''' the sibling list. ShowDialog blocks, and the outcome comes back through the AddTT05 and
    ''' AddTT05Cancelled events, which are raised while the dialog is open.
    ''' </summary>
    Private Sub AddTT05()
        ' create an instance of the form if necessary
        _SaveSuceeded = False
        If _frmAddTT05 Is Nothing Then _frmAddTT05 = New frmAddTT05
        With _frmAddTT05
            .OriginalTaxTable = qddSiblings.Text
            .OriginalDistrict = qtbDiNo.Text
            .LoadSiblings(qddSiblings.Items, qddSiblings.Text, True)
            ' throw the locate form up on the screen
            .ShowDialog()

            Me.Focus()
        End With
    End Sub
    Private Sub _frmAddTT05_AddTT05Cancelled() Handles _frmAddTT05.AddTT05Cancelled
        ' The backing field is set first and then the Mode property, so both hold Inspection.
        _Mode = DATA_FORM_MODE.INSPECTION
        Mode = DATA_FORM_MODE.INSPECTION
        ' With an empty list there is nothing to reselect, and the screen is left as it is.
        ' Otherwise the entry that was current when the dialog opened is selected again and
        ' reloaded.
        If qddSiblings.Items.Count > 0 Then
            _IgnoreQddSiblingsChange = False
            SelectItemByString(qddSiblings, _frmAddTT05.OriginalTaxTable, True, True, -1)
            LoadRecord()
        End If

    End Sub
    ''' <summary>
    ''' Validates the request from the add dialog. Setting the ByRef Cancel to True reports a
    ''' rejection back to the dialog. On success, txwcmp and the screen are prepared as an unsaved
    ''' new record.
    ''' </summary>
    Private Sub _frmAddTT05_AddTT05(ByVal EffectiveDate As Date, ByVal District As String, ByVal Description As String, ByVal SourceTaxTable As String, ByVal AddFrom As Boolean, ByRef Cancel As Boolean) Handles _frmAddTT05.AddTT05
        Dim dtTest As Date
        Dim sTest As String
        Dim iPos As Integer
        Dim txwcmptable As TxWcmp

        ' A zero date stands for no date chosen and is rejected.
        If Not IsDate(EffectiveDate) OrElse isZeroDate(EffectiveDate) Then
            MessageBox.Show("Effective Date must be selected", "Add Workers Compensation Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Cancel = True
            Exit Sub
        End If
        ' The district must be numeric and between 1 and 999. It is then left-padded to at least
        ' two characters, so "5" becomes "05" while "123" is unchanged.
        If Not IsNumeric(District) Then
            MessageBox.Show("A district must be selected", "Add Workers Compensation Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Cancel = True
            Exit Sub
        ElseIf CInt(District) <= 0 OrElse CInt(District) > 999 Then
            MessageBox.Show("A district must be selected", "Add Workers Compensation Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Cancel = True
            Exit Sub
        Else
            District = District.PadLeft(2, "0"c)
        End If

        ' does a Tax Table with this effDate exist in this district?
        txwcmptable = GlobalServerCalls.CallForTXWCMPTable(TELTANORClass.UserDiNo, TELTANORClass.UserYear, District, getCCYYMMDDStringFromDate(EffectiveDate))
        ' A non-zero effective date in the returned struct means that date is already used in this
        ' district, so the add is refused.
        If isZeroDate(txwcmptable.TxwcmpEffDate) = False Then
            MessageBox.Show("A Workers Compensation Table with this Effective Date (" & FormatTELTANORDate(EffectiveDate) & ") already exists in district " & District, "Add Workers Compensation Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Cancel = True
            Exit Sub
        End If

        ' The source entry's date is the text before its first colon. For example, an entry "X :
        ' Y" has the colon at position 3, so Left takes 2 characters and trims to "X". Without a
        ' colon, the whole text is tested.
        If AddFrom Then
            'get selected TaxTable
            sTest = SourceTaxTable
            iPos = InStr(sTest, ":", vbBinaryCompare)
            If iPos > 0 Then
                sTest = Strings.Left(sTest, (iPos - 1)).Trim
            End If
            ' A source that is not a date, or is a zero date, cancels the add before any fetch.
            If IsDate(sTest) = False OrElse isZeroDate(CDate(sTest)) Then
                MessageBox.Show("A valid source Workers Compensation Table was not provided to add from." & vbCrLf, "Add from existing Workers Compensation Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Cancel = True
                Exit Sub
            End If
            dtTest = CDate(sTest)
            ' The source table is read from the district it was listed under, with the user's
            ' district and year.
            txwcmptable = GlobalServerCalls.CallForTXWCMPTable(TELTANORClass.UserDiNo, TELTANORClass.UserYear, _frmAddTT05.OriginalDistrict, getCCYYMMDDStringFromDate(dtTest))
            ' The source record's contents are kept and only its effective date and comment are
            ' replaced. The new record therefore starts with the source's rates and max amounts.
            txwcmp = txwcmptable
            _txwcmp.TxwcmpEffDate = EffectiveDate
            _txwcmp.TxwcmpComment = Description

            qdpTxwcmpEffDate.Value = EffectiveDate
            qlTxwcmpEffDate.Text = FormatTELTANORDate(EffectiveDate)

            qtbTxwcmpComment.Text = Description
            qtbDiNo.Text = District

            ' Forced to True so the copied record counts as unsaved until it is saved.
            Dirty = True
        Else
            ' Blank add: an empty, initialised struct is given the new date and comment. The
            ' comment and district are written to the screen after ClearForm, so the clearing
            ' cannot overwrite them.
            txwcmp = New TxWcmp
            InitWCMPTable()
            _txwcmp.TxwcmpEffDate = EffectiveDate
            _txwcmp.TxwcmpComment = Description
            ClearForm()

            qtbTxwcmpComment.Text = Description
            qtbDiNo.Text = District

            Dirty = True
        End If

        ' Runs after both add paths so the label reflects the new state.
        SetSiblingsLabel()
    End Sub


    ''' <summary>
    ''' Opens the delete form
    ''' </summary>
    Private Sub Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuOptions_Delete.Click
        '' the standard delete form is for 'one part' MFileset master files
        '' this main form is a two-part... GWDistrict:GWEffDate (a former three-part mfileset)
        _frmDeleteWCMPTable = New frmDeleteTT05
        ' A new delete dialog is built each time and given the user's district, year, security ID,
        ' sibling list and current entry. Its results arrive through the DeleteFailed and
        ' TXWCMPTable_Deleted events while it is shown, and it is disposed once closed.
        With _frmDeleteWCMPTable
            .Di = TELTANORClass.UserDiNo
            .FY = TELTANORClass.UserYear
            .MFID = MasterFile.SecurityID
            .LoadSiblings(Me.qddSiblings.Items, Me.qddSiblings.Text)

            .ShowDialog()
            .Dispose()
        End With
    End Sub


    Private Sub _frmDeleteWCMPTable_DeleteFailed(ByVal msg As String) Handles _frmDeleteWCMPTable.DeleteFailed
        ' The failure text is shown both in a message and on the main form's status bar.
        DisplayMessage(msg)
        EntryPoint._mainForm.DisplayStatus(msg)
    End Sub

    Private Sub _frmDeleteWCMPTable_WCMPTable_Deleted(ByVal DeletedItem As String) Handles _frmDeleteWCMPTable.TXWCMPTable_Deleted
        ' The main form is told about the deletion by master file key before this form's list is
        ' updated.
        EntryPoint._mainForm.MFDeleted(MasterFile.Key)
        WCMPTable_Deleted(DeletedItem)
    End Sub

    Private Sub WCMPTable_Deleted(ByVal DeletedItem As String)
        ' If the deleted entry is the one on screen, the form returns to Inspection mode with an
        ' empty struct and a cleared screen, and "" is passed as the entry to reselect.
        If DeletedItem = qddSiblings.Text.Trim Then
            Mode = DATA_FORM_MODE.INSPECTION
            txwcmp = New TxWcmp
            InitWCMPTable()
            ClearForm()
            RemoveListitem(qddSiblings, DeletedItem, "")
        Else
            Dim selectedtt05 As String

            ' The ignore flag is held around the removal so that any list change it causes does
            ' not reload a record. The current entry is passed so it stays selected.
            _IgnoreQddSiblingsChange = True
            selectedtt05 = qddSiblings.Text.Trim
            Try
                RemoveListitem(qddSiblings, DeletedItem, selectedtt05)
            Catch ex As Exception
                'error caught and ignored, doesn't matter
            End Try
            _IgnoreQddSiblingsChange = False
        End If
        ' The sibling label is refreshed on both paths.
        SetSiblingsLabel()
    End Sub


#End Region

#Region "InstaPrint"

    Private Sub Instaprint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbInstaprint.Click, mnuOptions_Instaprint.Click
        Instaprint()
    End Sub

    Private Sub Instaprint()
        Dim myInspectText As String

        ' With no save location set, output defaults to the temp folder under the user's data
        ' path.
        If inpMain.FileSaveLocation Is Nothing OrElse inpMain.FileSaveLocation.Trim = "" Then
            inpMain.FileSaveLocation = TELTANORGlobal.TELTANORPathDataQCCUser & "\temp\"
        End If

        ' Previous output is cleared so each print holds only the current screen.
        inpMain.ClearText()

        myInspectText = InspectDetailString()
        inpMain.AddLine(myInspectText, 0)

        inpMain.ShowInstaPrint(False)

    End Sub

    ''' <summary>
    ''' Joins the header and the six detail lines into one block that Instaprint adds as a single
    ''' line.
    ''' </summary>
    Private Function InspectDetailString() As String
        Dim sbHeader As New StringBuilder
        Dim myAllText As String

        sbHeader.Append(InstaprintHeaderString())
        myAllText = InstaprintDetailString()


        sbHeader.Append(myAllText)

        Return sbHeader.ToString
    End Function


    ''' <summary>
    ''' Prints the on-screen label and raw box text for each of the six pairs, not parsed numbers.
    ''' For example, labels "Rate 1" and "Max 1" with boxes "2.5" and "1000" give "Rate 1 2.5%   Max
    ''' 1 $1000".
    ''' </summary>
    Private Function InstaprintDetailString() As String
        Dim sbDetail As New StringBuilder
        Dim sbHold As New StringBuilder

        sbDetail.Append(qlTxwcmpRate0.Text & " ")
        sbDetail.Append(qmbTxwcmpRate0.Text)
        sbDetail.Append("%   ")
        sbDetail.Append(qlTxwcmpMaxAmt0.Text & " $")
        sbDetail.Append(qmbTxwcmpMaxAmt0.Text)
        sbHold.AppendLine(sbDetail.ToString())

        sbDetail = New StringBuilder
        sbDetail.Append(qlTxwcmpRate1.Text & " ")
        sbDetail.Append(qmbTxwcmpRate1.Text)
        sbDetail.Append("%   ")
        sbDetail.Append(qlTxwcmpMaxAmt1.Text & " $")
        sbDetail.Append(qmbTxwcmpMaxAmt1.Text)
        sbHold.AppendLine(sbDetail.ToString())

        sbDetail = New StringBuilder
        sbDetail.Append(qlTxwcmpRate2.Text & " ")
        sbDetail.Append(qmbTxwcmpRate2.Text)
        sbDetail.Append("%   ")
        sbDetail.Append(qlTxwcmpMaxAmt2.Text & " $")
        sbDetail.Append(qmbTxwcmpMaxAmt2.Text)
        sbHold.AppendLine(sbDetail.ToString())

        sbDetail = New StringBuilder
        sbDetail.Append(qlTxwcmpRate3.Text & " ")
        sbDetail.Append(qmbTxwcmpRate3.Text)
        sbDetail.Append("%   ")
        sbDetail.Append(qlTxwcmpMaxAmt3.Text & " $")
        sbDetail.Append(qmbTxwcmpMaxAmt3.Text)
        sbHold.AppendLine(sbDetail.ToString())

        sbDetail = New StringBuilder
        sbDetail.Append(qlTxwcmpRate4.Text & " ")
        sbDetail.Append(qmbTxwcmpRate4.Text)
        sbDetail.Append("%   ")
        sbDetail.Append(qlTxwcmpMaxAmt4.Text & " $")
        sbDetail.Append(qmbTxwcmpMaxAmt4.Text)
        sbHold.AppendLine(sbDetail.ToString())

        sbDetail = New StringBuilder
        sbDetail.Append(qlTxwcmpRate5.Text & " ")
        sbDetail.Append(qmbTxwcmpRate5.Text)
        sbDetail.Append("%   ")
        sbDetail.Append(qlTxwcmpMaxAmt5.Text & " $")
        sbDetail.Append(qmbTxwcmpMaxAmt5.Text)
        sbHold.AppendLine(sbDetail.ToString())

        sbDetail = New StringBuilder ' compassionate flag
        ' The detail ends with two blank lines.
        sbHold.AppendLine()
        sbDetail = New StringBuilder 'compassionate
        sbHold.AppendLine()

        Return sbHold.ToString
    End Function

    ''' <summary>
    ''' Formats the Header portion of the Instaprint
    ''' </summary>
    Private Function InstaprintHeaderString() As String
        ' Lays the header out on a 93-column page, with the district on the left, the title
        ' centred and the product name right-aligned.
        Dim sbHeader As New StringBuilder
        Dim sbHold As New StringBuilder
        Dim x As Integer = 0
        Dim TempString As String = ""
        Dim myTitle As String

        myTitle = "Payroll Tax Rate Maintenance"

        Try

            sbHold.Append("District: ")
            sbHold.Append(TELTANORClass.UserDiNo)

            ' MOVE THE CURSOR OVER SO THAT TITLE CAN CENTER ON PAGE
            x = (CInt(((93 - myTitle.Length) / 2)) - sbHold.ToString.Length)
            ' The title has 28 characters, and (93-28)/2 = 32.5, which CInt rounds to 32 under
            ' banker's rounding. With a 2-character district, "District: XX" is 12 characters, so
            ' x = 20 and the title starts at index 32. If x is negative, PadRight throws, and the
            ' catch below returns an empty header.
            TempString = TempString.PadRight(x, CChar(" "))
            sbHold.Append(TempString)

            ' ADD THE TITLE
            sbHold.Append(myTitle)

            ' MOVE THE CURSOR OVER SO THAT THE PRODUCT HEADER CAN DISPLAY ON RIGHT SIDE OF PAGE
            x = 0
            TempString = ""
            ' Pads so that "TELTANOR/OASIS" (14 characters) ends exactly at column 93.
            x = 93 - sbHold.ToString.Length - "TELTANOR/OASIS".Length
            ' The line is 32+28 = 60 characters after the title, so x = 93-60-14 = 19.
            TempString = TempString.PadRight(x, CChar(" "))
            sbHold.Append(TempString)

            ' ADD THE PRODUCT HEADER
            sbHold.Append("TELTANOR/OASIS")

            'reset
            x = 0
            TempString = ""

            sbHeader.AppendLine(sbHold.ToString())
            sbHeader.AppendLine()

            sbHold = New StringBuilder

            myTitle = "WCMP (/Medicare) Table"
            ' This title has 21 characters, so x = 46.5-10.5 = 36 spaces. Because sbHold already
            ' ends in a newline, AppendLine adds a blank line, and the next AppendLine adds a
            ' second one.
            x = CInt((46.5 - (myTitle.Length / 2)))
            sbHold.Append(Space(x))
            sbHold.AppendLine(myTitle)
            sbHeader.AppendLine(sbHold.ToString())
            sbHeader.AppendLine()

            sbHold = New StringBuilder
            sbHold.Append("   FY: ")
            sbHold.Append(TELTANORClass.UserYear)
            sbHeader.AppendLine(sbHold.ToString())

            sbHold = New StringBuilder

            sbHeader.AppendLine()

            sbHold.Append("   Effective Date: ")
            ' A zero date prints the label with nothing after it.
            If IsDate(qdpTxwcmpEffDate.DateOnScreen) AndAlso isZeroDate(qdpTxwcmpEffDate.DateOnScreen) = False Then
                sbHold.Append(FormatTELTANORDate(qdpTxwcmpEffDate.DateOnScreen))
            End If
            sbHeader.AppendLine(sbHold.ToString())

            sbHold = New StringBuilder
            sbHold.Append("   Description   : ")
            sbHold.Append(qtbTxwcmpComment.Text.Trim())
            sbHeader.AppendLine(sbHold.ToString)

            sbHeader.AppendLine()

        Catch ex As Exception

            ' Any failure yields an empty header, and the caller still appends the detail lines.
            Return ""

        End Try

        Return sbHeader.ToString()

    End Function

#End Region


End Class
