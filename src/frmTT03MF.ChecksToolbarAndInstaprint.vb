Option Explicit On
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Constants
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.TELTANORNetBase.TELTANORSystem.DataAndClasses
Imports System.Text
Imports System.Windows.Forms
Imports TELTANORSystem.GUI.Controls
Partial Public Class frmTT03MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region " Private / Friend Methods "
    ''' <summary>
    ''' Inspect mode is never dirty and add mode is always dirty. Otherwise the form is dirty as
    ''' soon as one box differs from the loaded record, and later boxes are not checked.
    ''' </summary>
    Private Sub CheckDirties()
        If Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE Then
            Dirty = False
        ElseIf Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
            Dirty = True

        ElseIf qtbTxficaComment.Text.Trim <> txfica.TxficaComment.Trim Then
            Dirty = True


        ElseIf CDec("0" & qmbTxficaOasdiRateEe.Text) / 100 <> CDec(txfica.TxficaOasdiRateEe) Then
            Dirty = True
        ElseIf CDec("0" & qmbTxficaOasdiRateEr.Text) / 100 <> CDec(txfica.TxficaOasdiRateEr) Then
            Dirty = True
        ElseIf CDec("0" & qmbTxficaOasdiRateBo.Text) / 100 <> CDec(txfica.TxficaOasdiRateBo) Then
            Dirty = True
        ElseIf CDec("0" & qmbTxficaOasdiGrossMax.Text) <> txfica.TxficaOasdiGrossMax Then
            Dirty = True

        ElseIf CDec("0" & qmbTxficaMediRateEe.Text) / 100 <> CDec(txfica.TxficaMediRateEe) Then
            Dirty = True
        ElseIf CDec("0" & qmbTxficaMediRateEr.Text) / 100 <> CDec(txfica.TxficaMediRateEr) Then
            Dirty = True
        ElseIf CDec("0" & qmbTxficaMediRateBo.Text) / 100 <> CDec(txfica.TxficaMediRateBo) Then
            Dirty = True
        ElseIf CDec("0" & qmbTxficaMediGrossMax.Text) <> txfica.TxficaMediGrossMax Then
            Dirty = True

        ElseIf CDec("0" & qmbTxficaPlusMediBase.Text) <> txfica.TxficaPlusMediBase Then
            Dirty = True


        ElseIf CDec("0" & qmbTxficaPlusMediRateEE.Text) / 100 <> CDec(txfica.TxficaPlusMediRateEe) Then
            Dirty = True
        ElseIf CDec("0" & qmbTxficaPlusMediRateER.Text) / 100 <> CDec(txfica.TxficaPlusMediRateEr) Then
            Dirty = True
        ElseIf CDec("0" & qmbTxficaPlusMediRateBO.Text) / 100 <> CDec(txfica.TxficaPlusMediRateBo) Then
            Dirty = True

        Else
            Dirty = False
        End If

    End Sub

    ''' <summary>
    ''' Every check runs, so all problems are reported together. msg gets one line per problem and
    ''' is empty when the table passes. The result is True only when no problem was found.
    ''' </summary>
    Private Function VerifyTaxTable(ByRef msg As String) As Boolean
        Dim sbrMessage As New System.Text.StringBuilder
        Dim txftbl As TXFICA = FillFICATable()

        If isZeroDate(txftbl.TxficaEffDate) Then _
        sbrMessage.Append("An effective date must be entered" & vbCrLf)

        ' Wage limits must be between 0 and 999999.99.
        If txftbl.TxficaMediGrossMax < 0 Or txftbl.TxficaMediGrossMax > MAX_MEDIGROSSMAX Then _
            sbrMessage.Append("'Maximum wages subject to MEDICARE' is out of range" & vbCrLf)

        ' Buyout rates are capped at 0.9999, while tax rates allow up to 0.99999999. All values
        ' here are fractions, not the percents shown on screen.
        If CDec(txftbl.TxficaMediRateBo) < 0 Or CDec(txftbl.TxficaMediRateBo) > MAX_MEDIRATEBO Then _
            sbrMessage.Append("'MEDICARE buyout rate' is out of range" & vbCrLf)
        If CDec(txftbl.TxficaMediRateEe) < 0 Or CDec(txftbl.TxficaMediRateEe) > MAX_MEDIRATEEE Then _
            sbrMessage.Append("'MEDICARE tax rate employee' is out of range" & vbCrLf)

        ' A buyout rate of zero means none was entered. Any other value must be strictly above the
        ' employee rate, so equal rates are rejected. For example, employee 0.0145 with buyout
        ' 0.0145 fails.
        If CDec(txftbl.TxficaMediRateBo) > 0 AndAlso
            CDec(txftbl.TxficaMediRateBo) <= CDec(txftbl.TxficaMediRateEe) Then _
            sbrMessage.Append( _
                "'" & qlTxficaMediRateBo.Text.TrimEnd(":"c) & _
                "' (if entered) MUST BE larger than '" & _
                qlTxficaMediRateEe.Text.TrimEnd(":"c) & "'!" & vbCrLf)

        If CDec(txftbl.TxficaMediRateEr) < 0 Or CDec(txftbl.TxficaMediRateEr) > MAX_MEDIRATEER Then _
            sbrMessage.Append("'MEDICARE tax rate employer' is out of range" & vbCrLf)

        If txftbl.TxficaPlusMediBase < 0 Or txftbl.TxficaPlusMediBase > MAX_PLUSMEDIBASE Then _
            sbrMessage.Append("'Base wages for +MEDICARE' is out of range" & vbCrLf)

        If CDec(txftbl.TxficaPlusMediRateBo) < 0 Or CDec(txftbl.TxficaPlusMediRateBo) > MAX_PLUSMEDIRATEBO Then _
            sbrMessage.Append("'+MEDICARE buyout rate' is out of range" & vbCrLf)
        If CDec(txftbl.TxficaPlusMediRateEe) < 0 Or CDec(txftbl.TxficaPlusMediRateEe) > MAX_PLUSMEDIRATEEE Then _
            sbrMessage.Append("'+MEDICARE tax rate employee' is out of range" & vbCrLf)
        If CDec(txftbl.TxficaPlusMediRateBo) > 0 AndAlso
           CDec(txftbl.TxficaPlusMediRateBo) <= CDec(txftbl.TxficaPlusMediRateEe) Then
            sbrMessage.Append(
                "'" & qlTxficaPlusMediRateBo.Text.TrimEnd(":"c) &
                "' (if entered) MUST BE larger than '" &
                qlTxficaPlusMediRateEe.Text.TrimEnd(":"c) & "'!" & vbCrLf)
        End If
        If CDec(txftbl.TxficaPlusMediRateEr) < 0 Or CDec(txftbl.TxficaPlusMediRateEr) > MAX_PLUSMEDIRATEER Then _
            sbrMessage.Append("'+MEDICARE tax rate employer' is out of range" & vbCrLf)

        If txftbl.TxficaOasdiGrossMax < 0 Or txftbl.TxficaOasdiGrossMax > MAX_OASDIGROSSMAX Then _
            sbrMessage.Append("'Maximum wages subject to OASDI' is out of range" & vbCrLf)

        If CDec(txftbl.TxficaOasdiRateBo) < 0 Or CDec(txftbl.TxficaOasdiRateBo) > MAX_OASDIRATEBO Then _
            sbrMessage.Append("'OASDI buyout rate' is out of range" & vbCrLf)
        If CDec(txftbl.TxficaOasdiRateEe) < 0 Or CDec(txftbl.TxficaOasdiRateEe) > MAX_OASDIRATEEE Then _
            sbrMessage.Append("'OASDI tax rate employee' is out of range" & vbCrLf)

        If CDec(txftbl.TxficaOasdiRateBo) > 0 AndAlso
            CDec(txftbl.TxficaOasdiRateBo) <= CDec(txftbl.TxficaOasdiRateEe) Then _
            sbrMessage.Append( _
                "'" & qlTxficaOasdiRateBo.Text.TrimEnd(":"c) & _
                "' (if entered) MUST BE larger than '" & _
                qlTxficaOasdiRateEe.Text.TrimEnd(":"c) & "'!" & vbCrLf)
        If CDec(txftbl.TxficaOasdiRateEr) < 0 Or CDec(txftbl.TxficaOasdiRateEr) > MAX_OASDIRATEER Then _
            sbrMessage.Append("'OASDI tax rate employer' is out of range" & vbCrLf)

        msg = sbrMessage.ToString()

        Return sbrMessage.Length = 0

    End Function

#End Region

    Private Sub Inspect_Click(
            ByVal sender As Object, ByVal e As EventArgs) _
            Handles tsbInspect.Click, mnuOptions_Inspect.Click

        Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE
    End Sub

    Private Sub Change_Click(
            ByVal sender As Object, ByVal e As EventArgs) _
            Handles tsbChange.Click, mnuOptions_Change.Click

        Mode = TELTANOREnumerations.DATA_FORM_MODE.UPDATE_MODE

    End Sub

    Private Sub tsbAdd_Click(
            ByVal sender As Object, ByVal e As EventArgs) _
            Handles tsbAdd.Click, mnuOptions_Add.Click

        Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE

        AddTT03()

    End Sub

    Private Sub qddSiblings_KeyDown(
            ByVal sender As Object, ByVal e As KeyEventArgs) _
            Handles qddSiblings.KeyDown
        Dim qdd As TELTANORComboBox = qddSiblings

        ' Open lists, Alt or Ctrl combinations, navigation keys and function keys pass through
        ' untouched. Only plain typing into a closed list is intercepted.
        If Not ((qdd.DroppedDown OrElse e.Alt) Or e.Control) _
                AndAlso e.KeyCode <> Keys.Tab _
                AndAlso e.KeyCode <> Keys.Escape _
                AndAlso e.KeyCode <> Keys.Execute _
                AndAlso e.KeyCode <> Keys.Enter _
                AndAlso Not IsKeyFunctionKey(e.KeyCode) Then

            ' If a key is pressed that is NOT for something else
            ' and the drop down list is not currently dropped down,
            ' suppress ALL reactions to that key entirely
            ' 
            ' If getting tables, then don't respond to typing at all and kill the
            ' key press
            If _GettingTT03Tables Then
                e.Handled = True
            Else
                ' Otherwise, drop down the list 
                ' (Displaying the list will not fire selectionchangedcomitted eventhough
                '  the arrow keys are being pressed due to the capture of the keystroke&
                '  value change (surpression of "cuing") in keypress immediatly above
                ' 
                qdd.DroppedDown = True
                ' And finally, kill the key press
                e.Handled = True
            End If
        End If

    End Sub

    Private Sub qddSiblings_SelectionChangeCommitted(
            ByVal sender As Object, ByVal e As EventArgs) _
            Handles qddSiblings.SelectionChangeCommitted
        'If a selection change has been committed ....
        '
        If Not _IgnoreQddSiblingsChange Then
            ' No reload while tables are being fetched, because the list contents are not final
            ' yet.
            If Not _GettingTT03Tables Then
                ' Only inspect mode reloads. A selection made during change or add must not
                ' overwrite entries that have not been saved.
                If Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE Then
                    LoadRecord()
                End If
            End If
        End If

    End Sub

    Private Sub LoadRecord()
        'When a new FICA table is selected from the drop down for any reason:
        'check if an error is in the string selected
        'if no error then strip off the description to get the date
        'load the form with the data; otherwise clear the form.

        Dim dtmSelectedDate As Date
        Dim StringSelectedDate As String

        ' Items read "<date> : <description>". Taking text up to the position of " : " keeps one
        ' trailing space, which Trim removes. Text without " : " yields an empty string, which
        ' fails IsDate and clears the form.
        StringSelectedDate = Strings.Left(qddSiblings.Text,
        InStr(qddSiblings.Text, " : ")).Trim

        'Trap for error string
        If Not IsDate(StringSelectedDate) Then
            ClearForm()
            SetSiblingsLabel()
            qdpTxficaEffDate.ClearDate()
            qlTxficaEffDate.Text = ""
            Exit Sub
        End If

        ' Both the picker and the label show the selected effective date before the record is
        ' fetched for it.
        dtmSelectedDate = StringSelectedDate
        qdpTxficaEffDate.Value = dtmSelectedDate
        qlTxficaEffDate.Text = FormatTELTANORDate(dtmSelectedDate)

        'Load the form with data for selected record
        GetFICATables()

    End Sub

    Private Sub SaveAndReturn_Click(
            ByVal sender As Object, ByVal e As EventArgs) _
            Handles tsbSaveandReturn.Click, mnuOptions_SaveAndReturn.Click

        ' PerformClick runs the save handler before returning, so _SaveSuceeded below reflects
        ' this save.
        tsbSaveandStay.PerformClick()

        ' The form closes only when the save reported success. On failure it stays open with the
        ' entries intact.
        If _SaveSuceeded Then Me.Close()

    End Sub

    Private Sub SaveAndStay_Click(
            ByVal sender As Object, ByVal e As EventArgs) _
            Handles tsbSaveandStay.Click, mnuOptions_SaveAndStay.Click

        ' Inspect mode saves nothing.
        If Mode = TELTANOREnumerations.DATA_FORM_MODE.UPDATE_MODE Then
            UpdateFICATable()
            If _SaveSuceeded Then
                ' The form returns to inspect mode and reloads, so the screen shows the stored
                ' record.
                Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE
                LoadRecord()
                DisplayMessage("Save Succeeded!")
            End If
        ElseIf Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
            AddFICATable()
        End If

    End Sub

    Private Sub Exit_Click(
            ByVal sender As Object, ByVal e As EventArgs) _
            Handles mnuFile_Exit.Click
        Me.Close()
    End Sub

    Private Sub ClearForm_Click(
            ByVal sender As Object, ByVal e As EventArgs) _
            Handles tsbClearForm.Click, mnuOptions_ClearForm.Click

        ClearForm()
    End Sub

    Private Sub PrintScreen_Click(
            ByVal sender As Object, ByVal e As EventArgs) _
            Handles tsbPrintScreen.Click, mnuOptions_PrintScreen.Click

        PrintForm(Me)

    End Sub

    Private Sub TextValueChanged(
            ByVal sender As Object, ByVal e As EventArgs) _
            Handles qtbTxficaComment.TextChanged,
            qmbTxficaOasdiRateEr.TextChanged,
            qmbTxficaOasdiRateEe.TextChanged,
            qmbTxficaOasdiRateBo.TextChanged,
            qmbTxficaOasdiGrossMax.TextChanged,
            qmbTxficaMediRateEr.TextChanged,
            qmbTxficaMediRateEe.TextChanged,
            qmbTxficaMediRateBo.TextChanged,
            qmbTxficaMediGrossMax.TextChanged,
            qmbTxficaPlusMediBase.TextChanged,
            qmbTxficaPlusMediRateBO.TextChanged,
            qmbTxficaPlusMediRateER.TextChanged,
            qmbTxficaPlusMediRateEE.TextChanged

        ' Filling boxes from a fetched table raises TextChanged. Skipping the check here keeps a
        ' freshly loaded table from being marked dirty.
        If _GettingTT03Tables Then Exit Sub
        CheckDirties()
        If Dirty Then
            _SaveSuceeded = False
        End If

    End Sub

#Region " Add TT03 "

    Private Sub AddTT03()
        ' Initiate modal dialog box to select date for added table
        ' The add TT03 form will do the adding of the record to the
        ' database file.  Since it is modal this is done before this
        ' routine re-starts.  Therefore following the display of the
        ' modal form only the refreshing of the screen should be done.

        If _frmAddTT03 Is Nothing Then
            ' One dialog instance is kept for the life of this form, and its events are handled
            ' below.
            _frmAddTT03 = New frmAddTT03
        End If
        With _frmAddTT03
            ' The current item is remembered so that a cancelled add can reselect it.
            .OriginalTaxTable = qddSiblings.Text
            .LoadSiblings(qddSiblings.Items, qddSiblings.Text, True)
            .ShowDialog()
        End With

    End Sub

    Private Sub _frmAddTT03_AddTT03Cancelled() Handles _frmAddTT03.AddTT03Cancelled
        'This event should fire when a user clicks the cancel
        'button on the add TT03 form.

        'Set the screen modes back to their original states

        _Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE
        ' The backing field and the property are both set to inspect mode.
        Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE

        '10/20/05 re-select original table
        If qddSiblings.Items.Count > 0 Then
            ' The ignore flag is cleared first so the selection below is not suppressed.
            _IgnoreQddSiblingsChange = False
            SelectItemByString(qddSiblings, _frmAddTT03.OriginalTaxTable,
                               True, True, -1)
            ' LoadRecord is called directly because the item is selected in code rather than
            ' committed by the user. This only happens when the list has items to reselect.
            LoadRecord()
        End If

    End Sub

    Private Sub _frmAddTT03_AddTT03(ByVal EffectiveDate As Date,
                                    ByVal Description As String,
                                    ByVal SourceTaxTable As String,
                                    ByVal AddFrom As Boolean,
                                    ByRef Cancel As Boolean) _
                                    Handles _frmAddTT03.AddTT03
        'Thou Shalt not return a negative (Cancel = True) from this routine
        'in this version. Set cancel = True to prevent the form from closing

        'The add TT03 form is doing all of the work.  Here all we have to
        'do it set up the screen to expect a second part of a TT03 in the Drop downs

        If Not IsDate(EffectiveDate) _
        OrElse isZeroDate(EffectiveDate) Then
            ' A zero date means no effective date was chosen. Cancel keeps the dialog open so the
            ' user can correct it.
            MessageBox.Show("Effective Date must be selected",
                            "Add Tax Table",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Cancel = True
            Exit Sub
        End If

        'Check to see if this table already exists

        Dim TableExists As TXFICA = CallForFICATable(UserDiNo, UserYear,
                                                     getCCYYMMDDStringFromDate(
                                                         EffectiveDate))
        ' A lookup that finds nothing returns a record with a zero effective date. A non-zero date
        ' means this district and year already have a table for that date.
        If Not isZeroDate(TableExists.TxficaEffDate) Then
            MessageBox.Show("A Tax Table with this Effective Date already exists",
                            "Add Tax Table",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Cancel = True
            Exit Sub
        End If

        'Here we perform an add from

        'Load the source record and make the key fields the new values
        If AddFrom Then
            Dim sstt03Date As String
            Dim iintStartPosition As Integer
            sstt03Date = SourceTaxTable
            ' The source item's date is the text before the first colon. If there is no colon, the
            ' whole text is treated as the date.
            iintStartPosition = InStr(sstt03Date, ":")
            If iintStartPosition > 0 Then
                sstt03Date = Strings.Left(sstt03Date, iintStartPosition - 1).Trim
            End If
            If Not IsDate(sstt03Date) _
            OrElse isZeroDate(sstt03Date) Then
                MessageBox.Show(
                    "A valid source Tax Table was not provided to add from." & vbCrLf,
                    "Add from existing Tax Table",
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Cancel = True
                Exit Sub
            End If
            Dim DateOlddtm As Date
            DateOlddtm = sstt03Date
            TableExists = CallForFICATable(UserDiNo, UserYear, getCCYYMMDDStringFromDate(DateOlddtm))
            ' The copied record replaces the current one. The effective date and comment must be
            ' set after this line, or the source table's values would remain.
            txfica = TableExists
            'The following 2 sets must comes after getting the original table
            '(above)
            _txfica.TxficaEffDate = EffectiveDate
            _txfica.TxficaComment = Description
            qdpTxficaEffDate.Value = EffectiveDate
            qlTxficaEffDate.Text = FormatTELTANORDate(EffectiveDate)
            qtbTxficaComment.Text = Description
            ' Dirty is forced on so the copied values count as unsaved even though they match the
            ' source.
            Dirty = True
        Else
            'Here for Add from scratch or nothing
            txfica = Nothing
            ' The new key values are set on an empty record. The rate and wage boxes are then
            ' cleared for entry from scratch.
            _txfica.TxficaEffDate = EffectiveDate
            _txfica.TxficaComment = Description
            ClearForm()
            ' The comment box is filled after ClearForm, so the description stays on screen
            ' whatever ClearForm resets.
            qtbTxficaComment.Text = Description
            Dirty = True

        End If

        SetSiblingsLabel()

    End Sub

#End Region

#Region " Delete (TT03) "

    Private Sub Delete_Click(
            ByVal sender As Object, ByVal e As EventArgs) _
            Handles tsbDelete.Click, mnuOptions_Delete.Click

        ' A new dialog is created for each delete. Assigning it to the event-handling field
        ' attaches the handlers below.
        _frmDeleteFICATable = New frmDeleteTT03
        With _frmDeleteFICATable
            .Di = UserDiNo
            .FY = UserYear
            .MFID = MasterFile.SecurityID
            .LoadSiblings(qddSiblings.Items, qddSiblings.Text)
            .ShowDialog()
            .Dispose()
        End With

    End Sub

    Private Sub _frmDeleteFICATable_DeleteFailed(ByVal msg As String) _
    Handles _frmDeleteFICATable.DeleteFailed
        DisplayMessage(msg)
        _mainForm.DisplayStatus(msg)
    End Sub

    Private Sub _frmDeleteFICATable_FICATable_Deleted(
            ByVal DeletedItem As String) _
            Handles _frmDeleteFICATable.FICATable_Deleted

        '3/11/13
        _mainForm.MFDeleted(MasterFile.Key)

        ' The main form is told about the deletion before this screen updates its own list.
        FICATable_Deleted(DeletedItem)

    End Sub

    Private Sub FICATable_Deleted(ByVal DeletedItem As String)

        Dim sCurrentItem As String = qddSiblings.Text.Trim

        ' Removing the displayed table leaves nothing to show, so the form is reset to inspect
        ' mode with no record.
        If DeletedItem = sCurrentItem Then
            'Current record deleted entirely reset drop down and form
            Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE
            txfica = Nothing
            ClearForm()
            RemoveListitem(qddSiblings, DeletedItem, "")
        Else
            ' Removing some other item must not trigger a reload. The current item is passed so it
            ' stays selected.
            _IgnoreQddSiblingsChange = True
            Try
                RemoveListitem(qddSiblings, DeletedItem, sCurrentItem)
            Catch ex As Exception
            End Try
            ' The flag is cleared even when the removal throws, so later user selections still
            ' load.
            _IgnoreQddSiblingsChange = False
        End If
        SetSiblingsLabel()
    End Sub

#End Region

#Region " InstaPrint "

    Private Sub Instaprint_Click(
            ByVal sender As Object, ByVal e As EventArgs) _
            Handles tsbInstaprint.Click, mnuOptions_Instaprint.Click

        Instaprint()

    End Sub

    Private Sub Instaprint()

        'Clear the instaprint device
        If inpMain.FileSaveLocation Is Nothing _
        OrElse inpMain.FileSaveLocation.Trim = "" Then
            ' Without a save location, output goes to the user's temp folder.
            inpMain.FileSaveLocation = TELTANORPathDataQCCUser & "\temp\"
        End If
        ' Cleared first so text from an earlier print does not carry over.
        inpMain.ClearText()
        inpMain.AddLine(InspectDetailString(), 0)
        inpMain.ShowInstaPrint(False)

    End Sub
    Private Function InspectDetailString() As String
        'This method would be used if the form has detail information
        'which goes beyond one page so needs to be paged
        'note you must assume that the length of the information
        'you insert at the beginning of the detail is ONLY what you put
        'in the header string below
        Dim sbrDetail As New StringBuilder
        ' Header comes first, then the detail text.
        sbrDetail.Append(InstaprintHeaderString())

        Dim strDetail As String = InstaprintDetailString() 'real output function

        sbrDetail.Append(strDetail)

        Return sbrDetail.ToString()

    End Function
    Private Function InstaprintDetailString() As String
        'This form is small and has no "pages/loops"
        Dim strLine As New StringBuilder
        Dim strResult As New StringBuilder

        strLine.Append(qlTxficaOasdiRateEe.Text & " ")
        strLine.Append(qmbTxficaOasdiRateEe.Text)
        ' Rates are printed as shown on screen, which is as percents.
        strLine.Append("%")
        strResult.AppendLine(strLine.ToString)
        strLine = New StringBuilder

        strLine.Append(qlTxficaOasdiRateEr.Text & " ")
        strLine.Append(qmbTxficaOasdiRateEr.Text)
        strLine.Append("%")
        strResult.AppendLine(strLine.ToString)
        strLine = New StringBuilder

        strLine.Append(qlTxficaOasdiRateBo.Text & " ")
        strLine.Append(qmbTxficaOasdiRateBo.Text)
        strLine.Append("% (Optional)")
        strResult.AppendLine(strLine.ToString)
        strLine = New StringBuilder

        strLine.Append(qlTxficaOasdiGrossMax.Text & " ")
        strLine.Append(qmbTxficaOasdiGrossMax.Text)
        strResult.AppendLine(strLine.ToString)
        strResult.AppendLine()

        strLine = New StringBuilder
        strLine.Append(qlTxficaMediRateEe.Text & " ")
        strLine.Append(qmbTxficaMediRateEe.Text)
        strLine.Append("%")
        strResult.AppendLine(strLine.ToString)
        strLine = New StringBuilder

        strLine.Append(qlTxficaMediRateEr.Text & " ")
        strLine.Append(qmbTxficaMediRateEr.Text)
        strLine.Append("%")
        strResult.AppendLine(strLine.ToString)
        strLine = New StringBuilder

        strLine.Append(qlTxficaMediRateBo.Text & " ")
        strLine.Append(qmbTxficaMediRateBo.Text)
        strLine.Append("% (Optional)")
        strResult.AppendLine(strLine.ToString)
        strLine = New StringBuilder

        strLine.Append(qlTxficaMediGrossMax.Text & " ")
        strLine.Append(qmbTxficaMediGrossMax.Text)
        strResult.AppendLine(strLine.ToString)
        strResult.AppendLine()

        strLine = New StringBuilder
        strLine.Append(qlTxficaPlusMediRateEe.Text & " ")
        strLine.Append(qmbTxficaPlusMediRateEE.Text)
        strLine.Append("%")
        strResult.AppendLine(strLine.ToString)
        strLine = New StringBuilder

        strLine.Append(qlTxficaPlusMediRateEr.Text & " ")
        strLine.Append(qmbTxficaPlusMediRateER.Text)
        strLine.Append("%")
        strResult.AppendLine(strLine.ToString)
        strLine = New StringBuilder

        strLine.Append(qlTxficaPlusMediRateBo.Text & " ")
        strLine.Append(qmbTxficaPlusMediRateBO.Text)
        strLine.Append("% (Optional)")
        strResult.AppendLine(strLine.ToString)
        strLine = New StringBuilder

        strLine.Append(qlTxficaPlusMediBase.Text & " ")
        strLine.Append(qmbTxficaPlusMediBase.Text)
        strResult.AppendLine(strLine.ToString)
        strResult.AppendLine()

        Return strResult.ToString
    End Function

    Private Function InstaprintHeaderString() As String

        Const strDistrict As String = "District"

        Dim strSubTitle As String = ""
        Dim strLine As New StringBuilder
        Dim strSubLine As New StringBuilder

        ' 
        ' The Header Section is assumed to be a fixed length LESS than the entire length
        ' the extra length is used as a buffer while processing the detail section
        ' in the preview screen.
        ' 
        'NOTE on line length: The header fields can not be longer than the length of the largest
        '
        Dim iintTotalStringLength As Integer = 0
        Dim strBeginning As String = ""

        Dim strTitle As String = "Payroll Tax Rate Maintenance"

        Try
            'Put in the first line:
            strSubLine.Append(strDistrict & ": ")
            strSubLine.Append(UserDiNo)
            ' The page is 93 columns wide, and the title starts at the centre column minus half
            ' its length. For example, (93 - 28) / 2 = 32.5, which CInt rounds to 32. The
            ' "District: " prefix length is then subtracted so the title still starts at that
            ' column.
            iintTotalStringLength = CInt((93 - strTitle.Length) / 2) 'Length - Title start position
            iintTotalStringLength -= strSubLine.ToString.Length
            strBeginning = strBeginning.PadRight(iintTotalStringLength, " "c)
            strSubLine.Append(strBeginning)
            strSubLine.Append(strTitle)
            'Finished start of title
            iintTotalStringLength = 0
            strBeginning = ""
            'Start the ending of the line
            iintTotalStringLength = 93 - strSubLine.ToString.Length - "TELTANOR/OASIS".Length
            strBeginning = strBeginning.PadRight(iintTotalStringLength, " "c)
            strSubLine.Append(strBeginning)
            strSubLine.Append("TELTANOR/OASIS")
            iintTotalStringLength = 0
            strBeginning = ""
            strLine.AppendLine(strSubLine.ToString)
            strLine.AppendLine()

            strSubLine = New StringBuilder
            strSubTitle = "FICA (OASDI/Medicare) Table"
            iintTotalStringLength = 93 / 2 - strSubTitle.Length / 2
            strSubLine.Append(Space(iintTotalStringLength))
            strSubLine.AppendLine(strSubTitle)
            strLine.AppendLine(strSubLine.ToString)
            strLine.AppendLine()

            'Put in the fiscal year line
            strSubLine = New StringBuilder
            strSubLine.Append("   FY" & ": ")
            strSubLine.Append(UserYear)
            strLine.AppendLine(strSubLine.ToString)
            'Put in the effective date line
            strSubLine = New StringBuilder
            strLine.AppendLine()
            strSubLine.Append("   Effective Date" & ": ")
            If (IsDate(qdpTxficaEffDate.DateOnScreen)) _
            AndAlso (Not isZeroDate(qdpTxficaEffDate.DateOnScreen)) Then
                strSubLine.Append(FormatTELTANORDate(qdpTxficaEffDate.DateOnScreen))
            End If
            strLine.AppendLine(strSubLine.ToString)
            'Put in the description line
            strSubLine = New StringBuilder
            strSubLine.Append("   Description   : ")
            strSubLine.Append(qtbTxficaComment.Text.Trim)
            strLine.AppendLine(strSubLine.ToString)
            strLine.AppendLine()

        Catch ex As Exception
            ' If anything fails, such as padding to a negative width when the district text is
            ' longer than the gap before the title, the header is empty and only the detail
            ' prints.
            Return ""
        End Try

        Return strLine.ToString

    End Function

#End Region


End Class
