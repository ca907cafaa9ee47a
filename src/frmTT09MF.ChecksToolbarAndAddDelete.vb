' Handles the toolbar and menu commands, dirty tracking, validation and the add and delete flows
' of a master-file form that edits one rate table per effective date. FillCASTRSTable turns the
' screen into a TXCASTRS record, and VerifyTaxTable checks that record, while CheckDirties
' compares the screen against the loaded record held in txcastrs to set Dirty. The qddSiblings
' dropdown lists the tables as text starting with a date and " : ", and LoadRecord parses that
' date to load one. Adding goes through a frmAddTT09 dialog whose AddTT09 or AddTT09Cancelled
' events run while it is shown, and deleting works the same way through frmDeleteTT09. The flags
' _GettingTT09Tables, _IgnoreQddSiblingsChange and _FormIsClosing suppress handlers while the form
' changes its own controls, and _SaveSuceeded carries the save result between the two save
' commands.
Imports System.Text
Imports QSSNETControls
Imports System.ComponentModel
Imports TELTANORSystem.GUI
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Databases.PERPAY


Partial Public Class frmTT09MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Utility Functions"
    ''' <summary>
    ''' Builds a new record from the screen values, starting from initTT09Structure defaults so the
    ''' audit and version fields are set even though no control feeds them.
    ''' </summary>
    Private Function FillCASTRSTable() As TXCASTRS
        Dim newCASTRS As TXCASTRS : newCASTRS = New TXCASTRS

        initTT09Structure(newCASTRS)

        newCASTRS.TxcastrsComment = qtbTxcastrsComment.Text.Trim
        newCASTRS.TxcastrsEffDate = qdpTxcastrsEffDate.DateOnScreen

        ' Rates are entered as percentages and stored as fractions, and the "0" prefix lets an
        ' empty box parse as zero: "" becomes "0", giving 0, and "5.5" becomes "05.5", giving 5.5
        ' / 100 = 0.055.
        newCASTRS.TxcastrsEeRate = CDec("0" & qmbTxcastrsEeRate.Text) / 100
        newCASTRS.TxcastrsErRate = CDec("0" & qmbTxcastrsErRate.Text) / 100
        newCASTRS.TxcastrsRwRate = CDec("0" & qmbTxcastrsRwRate.Text) / 100
        newCASTRS.TxcastrsEoRate = CDec("0" & qmbTxcastrsEORate.Text) / 100

        newCASTRS.TxcastrsDbsEeRate = CDec("0" & qmbTxcastrsDBSEERate.Text) / 100
        newCASTRS.TxcastrsDbsErRate = CDec("0" & qmbTxcastrsDBSERRate.Text) / 100

        newCASTRS.TxcastrsNewEeRate = CDec("0" & qmbTxcastrsNEWEeRate.Text) / 100
        newCASTRS.TxcastrsNewErRate = CDec("0" & qmbTxcastrsNEWErRate.Text) / 100
        newCASTRS.TxcastrsNewRwRate = CDec("0" & qmbTxcastrsNEWRwRate.Text) / 100
        newCASTRS.TxcastrsNewEoRate = CDec("0" & qmbTxcastrsNEWEORate.Text) / 100

        newCASTRS.TxcastrsNewDbsEeRate = CDec("0" & qmbTxcastrsNEWDBSEERate.Text) / 100
        newCASTRS.TxcastrsNewDbsErRate = CDec("0" & qmbTxcastrsNEWDBSERRate.Text) / 100

        ' The two maximum amounts are stored as entered, without the division by 100 used for the
        ' rates.
        newCASTRS.TxcastrsNewEeMax = CDec("0" & qmbTxcastrsNewEeMax.Text)
        newCASTRS.TxcastrsNewErMax = CDec("0" & qmbTxcastrsNewErMax.Text)

        Return newCASTRS
    End Function

    ''' <summary>
    ''' Asks the server for the table with this effective date in the user's DI number and year,
    ''' passing the date as a CCYYMMDD string, and treats a non-zero effective date in the reply as
    ''' proof that the table exists.
    ''' </summary>
    Private Function DoesTT09Exist(ByVal EffDate As Date) As Boolean
        Dim Work As TXCASTRS = GlobalServerCalls.CallForTXCASTRSTable(TELTANORClass.UserDiNo, TELTANORClass.UserYear, getCCYYMMDDStringFromDate(EffDate))
        Return Not isZeroDate(Work.TxcastrsEffDate)
    End Function

    ''' <summary>
    ''' Copies the enabled state of the main form's Change, Add and Delete menu items into the
    ''' form's permission flags and toolbar buttons; a visible pnlHidden on the main form enables
    ''' all three.
    ''' </summary>
    Private Sub SetSecurity()
        _CanChange = EntryPoint._mainForm.tsmChange.Enabled Or EntryPoint._mainForm.pnlHidden.Visible
        _CanAdd = EntryPoint._mainForm.tsmAddNewDownloadDefinition.Enabled Or EntryPoint._mainForm.pnlHidden.Visible
        _CanDelete = EntryPoint._mainForm.tsmDelete.Enabled Or EntryPoint._mainForm.pnlHidden.Visible
        Me.tsbChange.Enabled = _CanChange
        Me.tsbAdd.Enabled = _CanAdd
        Me.tsbDelete.Enabled = _CanDelete

    End Sub

    ''' <summary>
    ''' Sets Dirty to show whether the screen differs from the loaded record and stops at the first
    ''' mismatch. Each screen value is scaled exactly as FillCASTRSTable scales it, so a stored
    ''' EeRate of 0.055 matches a screen value of "5.5"; if the two methods ever scale differently,
    ''' every record will look changed.
    ''' </summary>
    Private Sub CheckDirties()
        ' View mode can never be dirty, and add mode is always dirty because there is no stored
        ' record to compare against.
        If Mode = DATA_FORM_MODE.ViewRecordMode Then
            If Dirty Then
                Dirty = False
            End If
            Exit Sub
        End If
        If Mode = DATA_FORM_MODE.AddRecMode Then
            Dirty = True
            Exit Sub
        End If

        ' A loaded record with a zero effective date has never been saved, so it counts as
        ' changed.
        If isZeroDate(txcastrs.TxcastrsEffDate) Then
            Dirty = True
            Exit Sub
        End If

        ' Both sides are trimmed so that leading or trailing spaces alone do not mark the form
        ' dirty.
        If qtbTxcastrsComment.Text.Trim <> txcastrs.TxcastrsComment.Trim Then
            Dirty = True
            Exit Sub
        End If

        If CDec("0" & qmbTxcastrsEeRate.Text) / 100 <> txcastrs.TxcastrsEeRate Then
            Dirty = True
            Exit Sub
        End If

        If CDec("0" & qmbTxcastrsErRate.Text) / 100 <> txcastrs.TxcastrsErRate Then
            Dirty = True
            Exit Sub
        End If

        If CDec("0" & qmbTxcastrsRwRate.Text) / 100 <> txcastrs.TxcastrsRwRate Then
            Dirty = True
            Exit Sub
        End If

        If CDec("0" & qmbTxcastrsEORate.Text) / 100 <> txcastrs.TxcastrsEoRate Then
            Dirty = True
            Exit Sub
        End If

        If CDec("0" & qmbTxcastrsDBSEERate.Text) / 100 <> txcastrs.TxcastrsDbsEeRate Then
            Dirty = True
            Exit Sub
        End If

        If CDec("0" & qmbTxcastrsDBSERRate.Text) / 100 <> txcastrs.TxcastrsDbsErRate Then
            Dirty = True
            Exit Sub
        End If

        If CDec("0" & qmbTxcastrsNEWEeRate.Text) / 100 <> txcastrs.TxcastrsNewEeRate Then
            Dirty = True
            Exit Sub
        End If

        If CDec("0" & qmbTxcastrsNEWErRate.Text) / 100 <> txcastrs.TxcastrsNewErRate Then
            Dirty = True
            Exit Sub
        End If

        If CDec("0" & qmbTxcastrsNEWRwRate.Text) / 100 <> txcastrs.TxcastrsNewRwRate Then
            Dirty = True
            Exit Sub
        End If

        If CDec("0" & qmbTxcastrsNEWEORate.Text) / 100 <> txcastrs.TxcastrsNewEoRate Then
            Dirty = True
            Exit Sub
        End If

        ' The maximum amounts are compared unscaled, matching how FillCASTRSTable stores them.
        If CDec("0" & qmbTxcastrsNewEeMax.Text) <> txcastrs.TxcastrsNewEeMax Then
            Dirty = True
            Exit Sub
        End If

        If CDec("0" & qmbTxcastrsNewErMax.Text) <> txcastrs.TxcastrsNewErMax Then
            Dirty = True
            Exit Sub
        End If

        If CDec("0" & qmbTxcastrsNEWDBSEERate.Text) / 100 <> txcastrs.TxcastrsNewDbsEeRate Then
            Dirty = True
            Exit Sub
        End If

        If CDec("0" & qmbTxcastrsNEWDBSERRate.Text) / 100 <> txcastrs.TxcastrsNewDbsErRate Then
            Dirty = True
            Exit Sub
        End If

        ' This line is reached only when every field matches the loaded record.
        Me.Dirty = False
    End Sub

    ''' <summary>
    ''' Resets the record passed ByRef to a null effective date, empty text, zero rates and
    ''' maximums, and the fixed version flag value.
    ''' </summary>
    Private Sub initTT09Structure(ByRef TT09 As TXCASTRS)
        TT09.TxcastrsAuditDate = nulldate : TT09.TxcastrsAuditId = ""
        TT09.TxcastrsComment = "" : TT09.TxcastrsEffDate = nulldate
        TT09.TxcastrsEeRate = 0D : TT09.TxcastrsErRate = 0D : TT09.TxcastrsRwRate = 0D : TT09.TxcastrsEoRate = 0D
        TT09.TxcastrsNewEeRate = 0D : TT09.TxcastrsNewErRate = 0D : TT09.TxcastrsNewRwRate = 0D : TT09.TxcastrsNewEoRate = 0D
        TT09.TxcastrsNewEeMax = 0 : TT09.TxcastrsNewErMax = 0
        TT09.TxcastrsVersionFlag = "**V3"
    End Sub

    ''' <summary>
    ''' Validates the screen as FillCASTRSTable would save it. Every failed check appends one line
    ''' to msg, and the function returns True only when no lines were added. Rates are checked
    ''' against 0 to MAX_RATE after the division by 100, and the maximums against 0 to MAX_GROSS.
    ''' Messages quote the field's label caption, with "New " placed before the new-value fields.
    ''' </summary>
    Private Function VerifyTaxTable(ByRef msg As String) As Boolean
        Dim MsgSB As New StringBuilder
        Dim Work As TXCASTRS : Work = FillCASTRSTable()

        If isZeroDate(Work.TxcastrsEffDate) Then
            MsgSB.Append("An effective date must be entered" & vbCrLf)
        End If
        If CDec(Work.TxcastrsEeRate) < 0 Or CDbl(Work.TxcastrsEeRate) > MAX_RATE Then MsgSB.Append("'" & qlTxcastrsEeRate.Text & "' is out of range" & vbCrLf)
        If CDec(Work.TxcastrsErRate) < 0 Or CDbl(Work.TxcastrsErRate) > MAX_RATE Then MsgSB.Append("'" & qlTxcastrsErRate.Text & "' is out of range" & vbCrLf)
        If CDec(Work.TxcastrsRwRate) < 0 Or CDbl(Work.TxcastrsRwRate) > MAX_RATE Then MsgSB.Append("'" & qlTxcastrsRwRate.Text & "' is out of range" & vbCrLf)
        If CDec(Work.TxcastrsEoRate) < 0 Or CDbl(Work.TxcastrsEoRate) > MAX_RATE Then MsgSB.Append("'" & qlTxcastrsEORate.Text & "' is out of range" & vbCrLf)

        If CDec(Work.TxcastrsNewEeRate) < 0 Or CDbl(Work.TxcastrsNewEeRate) > MAX_RATE Then MsgSB.Append("'" & "New " & qlTxcastrsNEWEeRate.Text & "' is out of range" & vbCrLf)
        If CDec(Work.TxcastrsNewErRate) < 0 Or CDbl(Work.TxcastrsNewErRate) > MAX_RATE Then MsgSB.Append("'" & "New " & qlTxcastrsNEWErRate.Text & "' is out of range" & vbCrLf)
        If CDec(Work.TxcastrsNewRwRate) < 0 Or CDbl(Work.TxcastrsNewRwRate) > MAX_RATE Then MsgSB.Append("'" & "New " & qlTxcastrsNEWRwRate.Text & "' is out of range" & vbCrLf)
        If CDec(Work.TxcastrsNewEoRate) < 0 Or CDbl(Work.TxcastrsNewEoRate) > MAX_RATE Then MsgSB.Append("'" & "New " & qlTxcastrsNEWEORate.Text & "' is out of range" & vbCrLf)

        If CDec(Work.TxcastrsNewEeMax) < 0 Or CDbl(Work.TxcastrsNewEeMax) > MAX_GROSS Then MsgSB.Append("'" & "New " & qlTxcastrsNewEeMax.Text & "' is out of range" & vbCrLf)
        If CDec(Work.TxcastrsNewErMax) < 0 Or CDbl(Work.TxcastrsNewErMax) > MAX_GROSS Then MsgSB.Append("'" & "New " & qlTxcastrsNewErMax.Text & "' is out of range" & vbCrLf)

        msg = MsgSB.ToString

        Return MsgSB.Length = 0
    End Function
#End Region
#Region "Event Handlers"
    Private Sub Inspect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbInspect.Click, mnuOptions_Inspect.Click
        Me.Mode = DATA_FORM_MODE.ViewRecordMode
    End Sub

    Private Sub Change_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbChange.Click, mnuOptions_Change.Click
        Me.Mode = DATA_FORM_MODE.ChangeRecMode
    End Sub

    ''' <summary>
    ''' The form enters add mode before the dialog opens, so CheckDirties already treats the form as
    ''' changed while the dialog's events run.
    ''' </summary>
    Private Sub tsbAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAdd.Click, mnuOptions_Add.Click
        Me.Mode = DATA_FORM_MODE.AddRecMode

        AddTT09()
    End Sub

    ''' <summary>
    ''' Opens the dropdown when a plain key is typed instead of letting the key change the
    ''' selection. Navigation, modifier and function keys pass through, and while tables are
    ''' loading, keys are swallowed so the selection cannot move.
    ''' </summary>
    Private Sub qddSiblings_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles qddSiblings.KeyDown
        With qddSiblings
            If (.DroppedDown OrElse e.Alt) Or e.Control Then Exit Sub
            If e.KeyCode = Keys.Tab Then Exit Sub
            If e.KeyCode = Keys.Escape Then Exit Sub
            If e.KeyCode = Keys.Execute Then Exit Sub
            If e.KeyCode = Keys.Return Then Exit Sub
            If IsKeyFunctionKey(e.KeyCode) Then Exit Sub

            If _GettingTT09Tables Then
                e.Handled = True
                Exit Sub
            End If

            .DroppedDown = True
            e.Handled = True
        End With
    End Sub

    ''' <summary>
    ''' Loads the chosen table only in view mode and only when the change comes from the user. The
    ''' form's own list changes, a form that is closing and a load already in progress are all
    ''' ignored.
    ''' </summary>
    Private Sub qddSiblings_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles qddSiblings.SelectionChangeCommitted
        If _FormIsClosing Then Exit Sub
        If _IgnoreQddSiblingsChange Then Exit Sub
        If _GettingTT09Tables Then Exit Sub
        If Mode <> DATA_FORM_MODE.ViewRecordMode Then Exit Sub

        LoadRecord()
        ' Clears a "Save Succeeded!" status left over from the save that caused this reload.
        If _SSManager.getStatusMessage = "Save Succeeded!" Then
            DisplayMessage("")
        End If
    End Sub

    Private Sub LoadRecord()
        ' Takes the dropdown text up to the " : " separator. InStr gives the 1-based position of
        ' the separator, so Left keeps the date plus one space, which Trim removes. If there is no
        ' separator, InStr returns 0, Left returns "", and the not-a-date branch below clears the
        ' form.
        Dim EffDate As String : EffDate = Strings.Left(qddSiblings.Text, InStr(qddSiblings.Text, " : ")).Trim
        Dim workdate As Date

        If IsDate(EffDate) = False Then
            ClearForm()
            SetSiblingsLabel()
            qdpTxcastrsEffDate.ClearDate()
            qlTxcastrsEffDate.Text = ""
            Exit Sub
        End If

        ' The date picker and its label are set before GetCASTRSTables is called.
        workdate = CDate(EffDate)
        qdpTxcastrsEffDate.Value = workdate
        qlTxcastrsEffDate.Text = FormatTELTANORDate(workdate)
        GetCASTRSTables()
    End Sub

    ''' <summary>
    ''' Reuses the Save and Stay logic through PerformClick and closes only when that save set
    ''' _SaveSuceeded.
    ''' </summary>
    Private Sub SaveAndReturn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSaveandReturn.Click, mnuOptions_SaveAndReturn.Click
        Me.tsbSaveandStay.PerformClick()
        If _SaveSuceeded Then
            Me.Close()
        End If
    End Sub

    Private Sub SaveAndStay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSaveandStay.Click, mnuOptions_SaveAndStay.Click
        ' The flag is reset first so that a success from an earlier save cannot close the form
        ' after this one fails.
        _SaveSuceeded = False
        ' After a successful change, the form returns to view mode and reloads, so the screen
        ' shows the table as stored. Add mode leaves all follow-up work to AddCASTRSTable, and in
        ' any other mode nothing is saved.
        If Mode = DATA_FORM_MODE.ChangeRecMode Then
            UpdateCASTRSTable()
            If _SaveSuceeded Then
                Mode = DATA_FORM_MODE.ViewRecordMode
                LoadRecord()
                DisplayMessage("Save Succeeded!")
            End If
            Exit Sub
        End If
        If Mode = DATA_FORM_MODE.AddRecMode Then
            AddCASTRSTable()
            Exit Sub
        End If
    End Sub

    Private Sub Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        ' The closing flag is set before Close so that any selection events raised during shutdown
        ' are ignored.
        _FormIsClosing = True
        Me.Close()
    End Sub

    Private Sub ClearForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClearForm.Click, mnuOptions_ClearForm.Click
        ClearForm()
    End Sub

    Private Sub PrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrintScreen.Click, mnuOptions_PrintScreen.Click
        PrintForm(Me)
    End Sub

    Private Sub Instaprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbInstaprint.Click, mnuOptions_Instaprint.Click
        Instaprint()
    End Sub


    ''' <summary>
    ''' Any edit to a value box reruns the dirty check, except while tables are being loaded into
    ''' the controls. Once the form is dirty, an earlier save no longer counts as having succeeded.
    ''' </summary>
    Private Sub TextValueChanged(sender As Object, e As EventArgs) Handles qmbTxcastrsEeRate.TextChanged _
                             , qmbTxcastrsErRate.TextChanged _
                             , qmbTxcastrsRwRate.TextChanged _
                             , qmbTxcastrsEORate.TextChanged _
                             , qmbTxcastrsNEWEORate.TextChanged _
                             , qmbTxcastrsNEWErRate.TextChanged _
                             , qmbTxcastrsNEWEeRate.TextChanged _
                             , qmbTxcastrsNEWRwRate.TextChanged _
                             , qmbTxcastrsNewErMax.TextChanged _
                             , qmbTxcastrsNewEeMax.TextChanged _
                             , qmbTxcastrsDBSEERate.TextChanged _
                             , qmbTxcastrsDBSERRate.TextChanged _
                             , qmbTxcastrsNEWDBSEERate.TextChanged _
                             , qmbTxcastrsNEWDBSERRate.TextChanged _
                             , qtbTxcastrsComment.TextChanged

        If Not _GettingTT09Tables Then
            CheckDirties()
            If Dirty Then
                _SaveSuceeded = False
            End If
        End If
    End Sub
#End Region

#Region "CallBacks"
    ''' <summary>
    ''' Creates the add dialog on first use and reuses it afterwards, passing it the current
    ''' selection and the sibling list. ShowDialog blocks, and the dialog's AddTT09 or
    ''' AddTT09Cancelled event is handled below while it is open.
    ''' </summary>
    Private Sub AddTT09()
        If _frmAddTT09 Is Nothing Then _frmAddTT09 = New frmAddTT09

        With _frmAddTT09
            .OriginalTaxTable = qddSiblings.Text
            .LoadSiblings(qddSiblings.Items, qddSiblings.Text, True)
            .ShowDialog()
            Me.Focus()
        End With
    End Sub

    ''' <summary>
    ''' Returns to view mode by setting both the backing field and the Mode property, then reselects
    ''' the table that was current before the add started and reloads it. This happens only when the
    ''' list has entries.
    ''' </summary>
    Private Sub _frmAddTT09_AddTT09Cancelled() Handles _frmAddTT09.AddTT09Cancelled
        _Mode = DATA_FORM_MODE.ViewRecordMode
        Mode = DATA_FORM_MODE.ViewRecordMode

        If qddSiblings.Items.Count > 0 Then
            _IgnoreQddSiblingsChange = False
            SelectItemByString(qddSiblings, _frmAddTT09.OriginalTaxTable, True, True, -1)
            LoadRecord()
        End If
    End Sub

    ''' <summary>
    ''' Accepts or rejects a new table asked for by the add dialog; setting Cancel to True reports
    ''' the rejection back to the dialog. The effective date must be non-zero and must not already
    ''' exist on the server. AddFrom copies the values of an existing table, and otherwise the
    ''' record starts blank. Either way the new date and description replace the copied or blank
    ''' ones.
    ''' </summary>
    Private Sub _frmAddTT09_AddTT09(ByVal EffectiveDate As Date _
                                       , ByVal Description As String _
                                       , ByVal SourceTaxTable As String _
                                       , ByVal AddFrom As Boolean _
                                       , ByRef Cancel As Boolean) Handles _frmAddTT09.AddTT09
        Dim TT09Changes As TXCASTRS

        If IsDate(EffectiveDate) = False OrElse isZeroDate(EffectiveDate) Then
            MessageBox.Show("Effective Date must be selected", "Add Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Cancel = True
            Exit Sub
        End If

        TT09Changes = GlobalServerCalls.CallForTXCASTRSTable(TELTANORClass.UserDiNo, TELTANORClass.UserYear, getCCYYMMDDStringFromDate(EffectiveDate))
        If Not isZeroDate(TT09Changes.TxcastrsEffDate) Then
            MessageBox.Show("A Tax Table with this Effective Date already exists", "Add Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Cancel = True
            Exit Sub
        End If

        If AddFrom Then
            Dim Work As String, i As Integer
            Dim SourceDate As Date

            Work = SourceTaxTable
            ' The source text uses the same "date : ..." form as the dropdown, so everything
            ' before the first colon is treated as the date.
            i = InStr(Work, ":")
            If i > 0 Then Work = Strings.Left(Work, i - 1).Trim

            If IsDate(Work) = False OrElse isZeroDate(CDate(Work)) Then
                MessageBox.Show("A valid source Tax Table was not provided to add from." & vbCrLf, "Add from existing Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Cancel = True
                Exit Sub
            End If

            SourceDate = CDate(Work)
            TT09Changes = GlobalServerCalls.CallForTXCASTRSTable(TELTANORClass.UserDiNo, TELTANORClass.UserYear, getCCYYMMDDStringFromDate(SourceDate))
            ' The source table's values become the working record, and only its date and comment
            ' are changed, so every rate carries over to the new table.
            txcastrs = TT09Changes
            _txcastrs.TxcastrsEffDate = EffectiveDate
            _txcastrs.TxcastrsComment = Description

            qdpTxcastrsEffDate.Value = EffectiveDate
            qlTxcastrsEffDate.Text = FormatTELTANORDate(EffectiveDate)
            qtbTxcastrsComment.Text = Description
        Else
            txcastrs = New TXCASTRS

            initTT09Structure(_txcastrs)
            _txcastrs.TxcastrsEffDate = EffectiveDate
            _txcastrs.TxcastrsComment = Description
            ClearForm()
            qtbTxcastrsComment.Text = Description
        End If

        ' The new table exists only on screen until it is saved, so it is marked dirty.
        Dirty = True

    End Sub

    ''' <summary>
    ''' A new delete dialog is created each time and disposed when it closes. Its DeleteFailed and
    ''' TXCASTRSTable_Deleted events run while ShowDialog is blocking.
    ''' </summary>
    Private Sub Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuOptions_Delete.Click
        _frmDeleteCASTRSTable = New frmDeleteTT09

        With _frmDeleteCASTRSTable
            .Di = TELTANORClass.UserDiNo
            .FY = TELTANORClass.UserYear
            .MFID = MasterFile.SecurityID
            .LoadSiblings(qddSiblings.Items, qddSiblings.Text)
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub _frmDeleteCASTRSTable_DeleteFailed(msg As String) Handles _frmDeleteCASTRSTable.DeleteFailed
        DisplayMessage(msg)
        EntryPoint._mainForm.DisplayStatus(msg)
    End Sub

    ''' <summary>
    ''' The main form is told about the deletion first, and then this form's list is updated.
    ''' </summary>
    Private Sub _frmDeleteCASTRSTable_CASTRSTable_Deleted(ByVal DeletedItem As String) Handles _frmDeleteCASTRSTable.TXCASTRSTable_Deleted
        EntryPoint._mainForm.MFDeleted(MasterFile.Key)
        CASTRSTable_Deleted(DeletedItem)
    End Sub

    ''' <summary>
    ''' If the deleted table is the one on screen, the form goes back to view mode, the record and
    ''' form are cleared, and the list item is removed with nothing reselected. Otherwise the item
    ''' is removed while keeping the current selection, and _IgnoreQddSiblingsChange stops that list
    ''' change from triggering a load.
    ''' </summary>
    Private Sub CASTRSTable_Deleted(ByVal DeletedItem As String)
        Dim CurrentTT09 As String

        CurrentTT09 = qddSiblings.Text.Trim

        If DeletedItem = CurrentTT09 Then
            Mode = DATA_FORM_MODE.ViewRecordMode
            txcastrs = New TXCASTRS
            ClearForm()
            RemoveListitem(qddSiblings, DeletedItem, "")
        Else
            _IgnoreQddSiblingsChange = True

            Try
                ' Any exception from the removal is discarded, so the suppress flag is always
                ' reset afterwards.
                RemoveListitem(qddSiblings, DeletedItem, CurrentTT09)
            Catch ex As Exception

            End Try

            _IgnoreQddSiblingsChange = False
        End If

        SetSiblingsLabel()
    End Sub
#End Region
#Region "Main Logic"
    Private Sub Instaprint()
        ' When no save folder is set, the instaprint output goes to the temp folder under the
        ' user's data path.
        If inpMain.FileSaveLocation Is Nothing OrElse inpMain.FileSaveLocation.Trim = "" Then inpMain.FileSaveLocation = TELTANORGlobal.TELTANORPathDataQCCUser & "\temp\"
        inpMain.ClearText()
        inpMain.AddLine(InspectDetailString, 0)
        inpMain.ShowInstaPrint(False)
    End Sub

    ''' <summary>
    ''' Joins the instaprint header and the detail text into the single string that Instaprint
    ''' prints.
    ''' </summary>
    Private Function InspectDetailString() As String
        Dim detailStr As String
        Dim strRtn As New StringBuilder

        strRtn.Append(InstaprintHeaderString())

        detailStr = InstaprintDetailString()
        strRtn.Append(detailStr)

        Return strRtn.ToString
    End Function
#End Region
End Class
