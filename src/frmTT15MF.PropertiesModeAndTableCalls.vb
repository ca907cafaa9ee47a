' Provides the mode handling, caption tracking, control enabling and tax-table calls for a
' master-file form that edits one state income tax table at a time, keyed by effective date.
' Setting MasterFile clears the form, builds the caption and applies permissions. Setting Mode
' runs SetFormMode, which picks one of three EnableControls routines. Assigning the txsit45
' property either clears the form or loads it. GetUtahStateTaxTables fetches a record for the date
' on screen and assigns it there. The add and update routines fill a record from the screen, send
' it, and read result code "03" as success and "04" as failure. Most routines share _txsit45,
' _Mode, _Dirty and the _FormIsClosing guard.
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.SharedClasses

Partial Public Class frmTT15MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    Private WithEvents _frmAddTT06 As frmAddTT06
    Private WithEvents _frmDeleteTT06 As frmDeleteTT06


    Friend Property MasterFile As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set
            ' ClearForm runs before _MasterFile is replaced, so it resets the fields and grids
            ' using the effective date of the record already held in _txsit45. A Nothing value
            ' fails at Value.Name after the form has already been cleared.
            ClearForm()
            _MasterFile = Value
            ' Trimmed name and security id make a caption such as "Payroll (AB1)" from "Payroll  "
            ' and "AB1 ".
            Header = Value.Name.Trim & " (" & Value.SecurityID.Trim & ")"
            DistStr = GetDistrictName()
            SetupFormCaption(Me, Header, DistStr)
            ' Title is captured after SetupFormCaption so that Dirty later adds or removes " *" on
            ' this full caption.
            Me.Title = Me.Text 'Including the word Default to form caption.
            ' Permissions are applied last because ClearForm and the caption setup do not touch
            ' the toolbar buttons.
            SetSecurity()
        End Set
    End Property


    Friend Property Mode As DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal Value As DATA_FORM_MODE)
            Try
                ' This is reset on every assignment, including one that ends up cancelled by the
                ' prompt below.
                _AddedOnLoad = False
                ' The prompt only guards leaving add mode with unsaved edits. Example: _Mode is
                ' ADD, Value is INSPECT, Dirty is True and the user answers Yes; the property
                ' exits, _Mode stays ADD and SetFormMode is not called, so the user can still
                ' save.
                If _Mode = DATA_FORM_MODE.ADD_DATA_MODE AndAlso Value <> DATA_FORM_MODE.ADD_DATA_MODE AndAlso Dirty Then
                    If MessageBox.Show("The data on this form has been changed." & vbCrLf &
                             "Do you wish to return and save your changes?",
                             "Confirm Closing", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' Any exception from the prompt is swallowed, and the mode change then
                        ' goes ahead.
                        Exit Property
                    End If
                End If
            Catch
            End Try

            ' Assigning the same mode again still reaches SetFormMode, which reapplies control
            ' states. AddUtahStateTaxTable sets _Mode to INSPECT before assigning Mode, so the
            ' condition above is false and no prompt appears after a successful add.
            _Mode = Value
            SetFormMode(Value)
        End Set
    End Property


    Public Property ModeAddNoPreload As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return _ModeAddNoPreload
        End Get
        Set(ByVal value As Boolean)
            _ModeAddNoPreload = value
        End Set
    End Property

    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
        ' Delegates to UtahStateTaxTable_Deleted, passing the caller's code unchanged.
        UtahStateTaxTable_Deleted(pstrCode)
    End Sub

    Public Function Save() As Object Implements _IComplicatedMasterFile.Save
        Return Nothing
    End Function

    Public Sub Setdata(pvarData As Object) Implements _IComplicatedMasterFile.Setdata

    End Sub

    Public Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        Dim blnValid As Boolean
        If Not blnValid Then
            MessageBox.Show(msg)
        End If
        DisplayMessage(Replace(msg, vbCrLf, ".  "))
        Return blnValid
    End Function


    Public Property Dirty As Boolean
        Get
            Return _Dirty
        End Get

        Set(ByVal value As Boolean)
            'Don't set dirty if MySetup is true.
            If Not _MySetup Then
                ' Changes are ignored while _MySetup is True, so loading data into controls does
                ' not mark the form as edited.
                _Dirty = value
                If _Dirty = True Then
                    ' The check keeps the marker from stacking: "Tax (X)" becomes "Tax (X) *"
                    ' once, and further True assignments leave it as is.
                    If Strings.Right(Me.Text, 2) <> " *" Then Me.Text = Title & " *"
                Else
                    Me.Text = Title
                End If
            End If
        End Set
    End Property

    'Gets or Sets the title for this form.
    Public Property Title As String
        Get
            ' A blank or Nothing title is replaced by _MyDefaultTitle and stored, so later reads
            ' return the default without checking again.
            If _MyTitle Is Nothing OrElse _MyTitle.Trim = "" Then _MyTitle = _MyDefaultTitle 'May not be set.
            Return _MyTitle
        End Get

        Set(ByVal value As String)
            _MyTitle = value
            ' The setter reapplies the unsaved marker, so renaming the form keeps the " *" while
            ' Dirty is True.
            If Dirty = True Then
                Me.Text = _MyTitle & " *"
            Else
                Me.Text = _MyTitle
            End If
        End Set
    End Property

    Private Property txsit45 As TXSIT45
        Get
            Return _txsit45
        End Get
        Set(ByVal value As TXSIT45)
            ' The backing field is set first because ClearForm and LoadUtahStateTaxTables both
            ' read _txsit45. Otherwise ClearForm would show the previous record's effective date.
            _txsit45 = value

            'HACK: Utah does not store a Comment. Instead, the comment equals the first six characters of the effective date. 
            ' So we will use the txsit45Comment as an indication of whether or not a record exists.
            If _txsit45.Txsit45Comment Is Nothing Then
                ClearForm()
            Else
                LoadUtahStateTaxTables()
            End If

        End Set

    End Property


#Region " Form Routines "

    Private Sub SetUpStatusStrips()
        If Not _FormIsClosing Then
            ' SetFormMode writes to _SSManager.DataAccessModePanel, so this must run before the
            ' first Mode assignment.
            _SSManager = New TELTANORStatusStripManager(Me, TELTANORStatusStripMode.MASTERFILE_MODE, DATA_FORM_MODE.INSPECT_DATA_MODE)
            _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORStatusStripMode.MASTERFILE_MODE, DATA_FORM_MODE.INSPECT_DATA_MODE)

            _SSManager.DataAccessModePanel.Visible = True
            ' The panel starts as inspect, matching the mode the status strip manager was created
            ' with.
            _SSManager.DataAccessModePanel.Text = ModeString(DATA_FORM_MODE.INSPECT_DATA_MODE)
        End If
    End Sub

    Private Sub SetupIcons()
        'Exit if this form is closing. (1/6/2011)
        If _FormIsClosing Then Exit Sub

        ' Each toolbar button and its matching Options menu item get the same icon, and the
        ' tooltips name the shortcut keys.
        Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")
        mnuFile_Exit.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap
        tsbSaveandReturn.Image = TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap
        tsbSaveandReturn.ToolTipText = "Save All and Return [F2]"
        mnuOptions_SaveAndReturn.Image = TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap
        tsbSaveandStay.Image = TELTANORGlobal.GetTELTANORIcon("icoFLOPPY24").ToBitmap
        tsbSaveandStay.ToolTipText = "Save All and Stay [F9]"
        mnuOptions_SaveAndStay.Image = TELTANORGlobal.GetTELTANORIcon("icoFLOPPY24").ToBitmap
        tsbAdd.Image = TELTANORGlobal.GetTELTANORIcon("icoCREATE24").ToBitmap
        tsbAdd.ToolTipText = "Add New Tax Table [Ctrl+F6]"
        mnuOptions_Add.Image = TELTANORGlobal.GetTELTANORIcon("icoCREATE24").ToBitmap
        tsbDelete.ToolTipText = "Delete [Ctrl+F8]"
        tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        mnuOptions_Delete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        tsbChange.ToolTipText = "Change [Ctrl+F9]"
        tsbChange.Image = TELTANORGlobal.GetTELTANORIcon("icoUP24").ToBitmap
        mnuOptions_Change.Image = TELTANORGlobal.GetTELTANORIcon("icoUP24").ToBitmap
        tsbInspect.ToolTipText = "Inspect [Ctrl+F5]"
        tsbInspect.Image = TELTANORGlobal.GetTELTANORIcon("icoSEARCH224").ToBitmap
        mnuOptions_Inspect.Image = TELTANORGlobal.GetTELTANORIcon("icoSEARCH224").ToBitmap
        tsbClearForm.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClearForm.ToolTipText = "Clear Form [Ctrl+F1]"
        mnuOptions_ClearForm.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        mnuOptions_PrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        tsbInstaprint.Image = TELTANORGlobal.GetTELTANORIcon("icoWRITE24").ToBitmap
        tsbInstaprint.ToolTipText = "InstaPrint [Ctrl + F11]"
        mnuOptions_Instaprint.Image = TELTANORGlobal.GetTELTANORIcon("icoWRITE24").ToBitmap

        tsbFirst.ToolTipText = "First - [Shift + F5]"
        tsbFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap

        mnuNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap
        tsbNext.ToolTipText = "Next - [F5]"
        tsbNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap

        mnuPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        tsbPrevious.ToolTipText = "Previous - [F6]"
        tsbPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap

        mnuLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap
        tsbLast.ToolTipText = "Last - [Shift + F6]"
        tsbLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap
    End Sub

    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        'Exit if this form is closing. (1/6/2011)
        If _FormIsClosing Then Exit Sub

        ' The status panel text is updated before controls change, so it shows the requested mode
        ' even if EnableControls fails.
        _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        If datamode = DATA_FORM_MODE.INSPECT_DATA_MODE Then
            ' Entering inspect clears Dirty, which removes the " *" from the caption, so edits
            ' discarded by switching to inspect no longer show as pending.
            Dirty = False
        End If
        EnableControls(datamode)
    End Sub

    Private Sub EnableControls(ByVal datamode As DATA_FORM_MODE)
        'Exit if this form is closing. (1/6/2011)
        If _FormIsClosing Then Exit Sub

        Dim strSiblings As String

        Try
            If datamode = DATA_FORM_MODE.INSPECT_DATA_MODE Then
                EnableControls_Inspect()

                ' This check also treats a blank comment as no record, while the txsit45 setter
                ' only tests for Nothing.
                If _txsit45.Txsit45Comment Is Nothing OrElse BlankStringValue(_txsit45.Txsit45Comment) Then
                    ClearForm()
                Else
                    ' The combo is only repositioned when nothing is selected, so a selection the
                    ' user has already made is kept.
                    If Me.qddSiblings.SelectedIndex = -1 Then
                        ' The flag is raised around the programmatic selection so that combo
                        ' change handling can tell it apart from a user choice, and it is lowered
                        ' right after.
                        _IgnoreQddSiblingsChange = True
                        'HACK: Utah does not store a Comment. Instead, the comment equals the first six characters of the effective date.
                        ' So we will select the combo box item by the Effective Date.

                        If Not isZeroDate(_txsit45.Txsit45EffDate) Then
                            strSiblings = FormatTELTANORDate(_txsit45.Txsit45EffDate)
                            ' The match uses the formatted date followed by " : ", the same prefix
                            ' AddUtahStateTaxTable uses when it builds combo item text.
                            SelectItemByString(qddSiblings, strSiblings & " : ", True, True, -1)
                        End If
                        _IgnoreQddSiblingsChange = False
                    End If
                End If


            ElseIf datamode = DATA_FORM_MODE.CHANGE_DATA_MODE Then
                EnableControls_Change()

            ElseIf datamode = DATA_FORM_MODE.ADD_DATA_MODE Then
                EnableControls_Add()

            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub EnableControls_Inspect()

        ' Change, Add and Delete follow the permissions computed in SetSecurity. Inspect and both
        ' save buttons are off because nothing can be edited.
        Me.tsbChange.Enabled = _CanChange
        Me.tsbAdd.Enabled = _CanAdd
        Me.tsbDelete.Enabled = _CanDelete

        Me.tsbInspect.Enabled = False
        Me.tsbSaveandReturn.Enabled = False
        Me.tsbSaveandStay.Enabled = False

        ' Menu items copy the toolbar buttons so both routes always agree.
        Me.mnuOptions_Change.Enabled = Me.tsbChange.Enabled
        Me.mnuOptions_Add.Enabled = Me.tsbAdd.Enabled
        Me.mnuOptions_Delete.Enabled = Me.tsbDelete.Enabled

        Me.mnuOptions_Inspect.Enabled = False
        Me.mnuOptions_SaveAndStay.Enabled = False
        Me.mnuOptions_SaveAndReturn.Enabled = False

        '   Enable/disable controls
        Me.qddSiblings.Editable = True
        ' Only the sibling combo is editable in inspect, so the user can pick a record but not
        ' change any field.
        Me.qdpTxsit45EffDate.Editable = False
        Me.qtbTxsit45Comment.Editable = False
        Me.qtxtSupRate.Editable = False

        Me.qtxtSingleAmountPerAllowance.Editable = False
        Me.qtxtMarriedAmountPerAllowance.Editable = False


        Me.qgrdSingle.Editable = False
        Me.qgrdMarried.Editable = False

    End Sub

    Private Sub EnableControls_Change()
        'Change Mode

        Me.tsbChange.Enabled = False
        Me.tsbAdd.Enabled = False
        Me.tsbDelete.Enabled = False

        Me.tsbInspect.Enabled = True
        Me.tsbSaveandStay.Enabled = True
        Me.tsbSaveandReturn.Enabled = True

        Me.mnuOptions_Change.Enabled = False
        Me.mnuOptions_Add.Enabled = False
        Me.mnuOptions_Delete.Enabled = False

        Me.mnuOptions_Inspect.Enabled = True
        Me.mnuOptions_SaveAndStay.Enabled = True
        Me.mnuOptions_SaveAndReturn.Enabled = True

        '   Enable/Disable controls
        Me.qddSiblings.Editable = False
        ' The effective date stays read-only in change mode because UpdateUtahStateTaxTable uses
        ' the date on screen as the key of the record it updates.
        Me.qdpTxsit45EffDate.Editable = False
        Me.qtbTxsit45Comment.Editable = True
        Me.qtxtSupRate.Editable = True

        Me.qtxtSingleAmountPerAllowance.Editable = True
        Me.qtxtMarriedAmountPerAllowance.Editable = True

        Me.qgrdSingle.Editable = True
        Me.qgrdMarried.Editable = True

    End Sub

    Private Sub EnableControls_Add()
        ' Add Mode

        Me.tsbChange.Enabled = False
        Me.tsbAdd.Enabled = False
        Me.tsbDelete.Enabled = False

        Me.tsbInspect.Enabled = True
        Me.tsbSaveandStay.Enabled = True
        Me.tsbSaveandReturn.Enabled = True

        Me.mnuOptions_Change.Enabled = False
        Me.mnuOptions_Add.Enabled = False
        Me.mnuOptions_Delete.Enabled = False

        Me.mnuOptions_Inspect.Enabled = True
        Me.mnuOptions_SaveAndStay.Enabled = True
        Me.mnuOptions_SaveAndReturn.Enabled = True

        '   Enable/Disable controls
        Me.qddSiblings.Editable = False
        ' Add mode differs from change mode only in the effective date, which is editable so a new
        ' key can be entered. The combo is locked so switching records cannot discard the new
        ' entry.
        Me.qdpTxsit45EffDate.Editable = True
        Me.qtbTxsit45Comment.Editable = True
        Me.qtxtSupRate.Editable = True

        Me.qtxtSingleAmountPerAllowance.Editable = True
        Me.qtxtMarriedAmountPerAllowance.Editable = True

        Me.qgrdSingle.Editable = True
        Me.qgrdMarried.Editable = True

    End Sub

    Private Sub ClearForm()
        ' TextBox1 receives a trace label together with the last error text.
        TextBox1.Text = "ClearForm " & _LastErrorInfo

        ' The effective date is kept from the current record, or the date control is cleared when
        ' that date is zero. Comment, rates and allowances go back to empty or "0".
        If isZeroDate(_txsit45.Txsit45EffDate) Then
            Me.qdpTxsit45EffDate.ClearDate()
        Else
            Me.qdpTxsit45EffDate.Value = _txsit45.Txsit45EffDate
        End If

        Me.qtbTxsit45Comment.Text = ""
        Me.qtxtSupRate.ClipText = "0"

        Me.qtxtSingleAmountPerAllowance.ClipText = "0"
        Me.qtxtMarriedAmountPerAllowance.ClipText = "0"

        ' Each rate table is rebuilt with exactly ten blank rows. AcceptChanges marks them
        ' unchanged, so the empty rows do not count as edits. Each grid leaves its current cell
        ' before its rows go (Mono keeps a cell being edited on a removed row).
        qgrdSingle.CurrentCell = Nothing
        With _UtahSingleRates
            .Rows.Clear()
            For intCtr As Integer = 0 To 9 Step 1
                Dim drGroup As DataRow = .NewRow
                .Rows.Add(drGroup)
            Next
            .AcceptChanges()
            BuildGrid()
        End With

        qgrdMarried.CurrentCell = Nothing
        With _UtahMarriedRates
            .Rows.Clear()
            For intCtr As Integer = 0 To 9 Step 1
                Dim drGroup As DataRow = .NewRow
                .Rows.Add(drGroup)
            Next
            .AcceptChanges()
            BuildGrid()
        End With


    End Sub


    ''' <summary>
    ''' The count leaves out a leading blank item. Items {"", "A", "B"} give "2 records", {"", "A"}
    ''' gives "1 record", and an empty list gives "0 records".
    ''' </summary>
    Private Sub SetSiblingsLabel()
        Dim TextPluralI As String = "s"
        Dim HasBlankItem As Integer
        If (Me.qddSiblings.Items.Count >= 1) Then
            If (Me.qddSiblings.Items.Item(0).ToString.Trim = "") Then
                HasBlankItem = 1
            End If
        End If
        If Me.qddSiblings.Items.Count - HasBlankItem = 1 Then
            TextPluralI = ""
        End If
        Me.qlSiblings.Text = (Me.qddSiblings.Items.Count - HasBlankItem).ToString() & " record" & TextPluralI
    End Sub


    Private Sub AutoUpdateFields()

    End Sub

    Private Sub SetSecurity()
        ' Each permission comes from the enabled state of a main-form menu item. The main form's
        ' hidden panel being visible grants all three.
        _CanChange = EntryPoint._mainForm.tsmChange.Enabled Or EntryPoint._mainForm.pnlHidden.Visible
        _CanAdd = EntryPoint._mainForm.tsmAddNewDownloadDefinition.Enabled Or EntryPoint._mainForm.pnlHidden.Visible
        _CanDelete = EntryPoint._mainForm.tsmDelete.Enabled Or EntryPoint._mainForm.pnlHidden.Visible

        ' The toolbar buttons are set here as well, since EnableControls_Inspect only reads these
        ' flags when a mode is applied.
        Me.tsbChange.Enabled = _CanChange
        Me.tsbAdd.Enabled = _CanAdd
        Me.tsbDelete.Enabled = _CanDelete

    End Sub

    Private Function DoesTT15Exist(ByVal EffDate As DateTime) As Boolean
        Dim tblTT15 As TXSIT45
        ' The date is sent in CCYYMMDD form along with the user's district and year, the same key
        ' the add and update calls use.
        tblTT15 = CallForUtahIncomeTaxTable(UserDiNo, UserYear, getCCYYMMDDStringFromDate(EffDate))
        'HACK: Utah does not store a Comment so instead we'll Use the Effective Date to determine whether or not a record already exists.
        If Not isZeroDate(tblTT15.Txsit45EffDate) Then Return True
        Return False
    End Function

    Private Sub GetUtahStateTaxTables()
        Dim tblTT15 As TXSIT45
        Dim strCCYYMMDDDate As String
        Dim teff As DateTime = Me.qdpTxsit45EffDate.DateOnScreen

        ' Nothing is fetched when the date on screen is zero, so the form keeps what it currently
        ' shows.
        If IsDate(teff) Then
            If Not isZeroDate(teff) Then
                strCCYYMMDDDate = getCCYYMMDDStringFromDate(teff)
                TextBox1.Text = "GetUtahStateTaxTables()"
                ' The flag stays True through the fetch and through the txsit45 assignment below,
                ' which loads the screen. It is reset only on the normal path.
                _GettingTT15Tables = True
                tblTT15 = CallForUtahIncomeTaxTable(UserDiNo, UserYear, strCCYYMMDDDate)

                ' All 30 marital status entries are trimmed and upper-cased, and an entry is
                ' rewritten only when it differs. Example: " s" becomes "S".
                For i As Integer = 0 To 29 Step 1
                    If Trim(tblTT15.Txsit45MStat(i)) <> Trim(tblTT15.Txsit45MStat(i).ToUpper) Then
                        tblTT15.Txsit45MStat(i) = Trim(tblTT15.Txsit45MStat(i).ToUpper)
                    End If
                Next i

                ' Assigning through the property, not the field, triggers ClearForm or
                ' LoadUtahStateTaxTables.
                txsit45 = tblTT15

                _GettingTT15Tables = False
            End If
        End If

    End Sub

    Private Sub UpdateUtahStateTaxTable()
        ' The record is built from the screen before the date check, so an early exit discards it.
        Dim tsit45 As TXSIT45 = FillUtahStateTaxTable()
        Dim strCCYYMMDDDate As String
        Dim teff As DateTime = Me.qdpTxsit45EffDate.DateOnScreen
        Dim strResults As String

        If IsDate(teff) AndAlso Not isZeroDate(teff) Then
            strCCYYMMDDDate = getCCYYMMDDStringFromDate(teff)
        Else
            MessageBox.Show("Please enter an effective date.", "Change Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        TextBox1.Text = "UpdateUtahStateTaxTable()"
        ' The last two flags differ from the add call, which passes True, False.
        strResults = CallForUtahStateIncomeTaxTable_UpdateAdd(UserDiNo, UserYear, strCCYYMMDDDate, tsit45, False, True)

        ' Only "03" and "04" are handled. Any other code shows no message and leaves _SaveSuceeded
        ' at its previous value.
        If strResults = "03" Then
            DisplayMessage("Save Succeeded!")
            MessageBox.Show("Save Succeeded!", "UpdateUtahStateTaxTable")
            _SaveSuceeded = True
        ElseIf strResults = "04" Then
            DisplayMessage(Replace(_LastErrorInfo, vbCrLf, ""))
            MessageBox.Show(_LastErrorInfo, "Update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _SaveSuceeded = False
        End If

        ' The screen is reloaded from the submitted record whatever the result code, so a failed
        ' update still shows the user's values.
        txsit45 = tsit45

    End Sub

    Private Sub AddUtahStateTaxTable()
        Dim tsit45 As TXSIT45
        Dim teff As DateTime = Me.qdpTxsit45EffDate.DateOnScreen
        Dim strCCYYMMDDDate As String
        Dim strResults As String
        Dim strFullDate As String
        Dim theListItem As TELTANORListItem

        tsit45 = FillUtahStateTaxTable()

        If IsDate(teff) AndAlso Not isZeroDate(teff) Then
            strCCYYMMDDDate = getCCYYMMDDStringFromDate(teff)
        Else
            MessageBox.Show("Please enter an effective date.", "Change Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Duplicate effective dates are rejected before anything is sent, using the same lookup as
        ' GetUtahStateTaxTables.
        If DoesTT15Exist(teff) Then
            MessageBox.Show("A Tax Table with this Effective Date already exists", "Add Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        TextBox1.Text = "AddUtahStateTaxTable()"
        strResults = CallForUtahStateIncomeTaxTable_UpdateAdd(UserDiNo, UserYear, strCCYYMMDDDate, tsit45, True, False)
        If strResults = "03" Then
            DisplayMessage("Add Succeeded!")
            MessageBox.Show("Add Succeeded!")

            'Refresh the combo and select the item.
            _SaveSuceeded = True
            ' See the Mode setter: setting the field first skips the unsaved-changes prompt, and
            ' the property assignment then turns off the save buttons and clears Dirty.
            _Mode = DATA_FORM_MODE.INSPECT_DATA_MODE
            Mode = DATA_FORM_MODE.INSPECT_DATA_MODE 'Change the mode to INSPECT so that the Save Buttons are turned off.

            ' Item text is "formatted date : trimmed comment", which EnableControls matches by its
            ' date prefix.
            strFullDate = FormatTELTANORDate(tsit45.Txsit45EffDate) & " : " & tsit45.Txsit45Comment.Trim
            theListItem = New TELTANORListItem(strFullDate)


            Me.qddSiblings.AddItem(theListItem)
            ' The label is refreshed after the new item is added so the record count includes it.
            SetSiblingsLabel()
            SelectItemByString(qddSiblings, strFullDate, True)

            txsit45 = tsit45
            ' The main form is told about the new table through the master file key and the
            ' formatted effective date.
            Call EntryPoint._mainForm.MFAdded(Me.MasterFile.Key, FormatTELTANORDate(tsit45.Txsit45EffDate))
        ElseIf strResults = "04" Then
            DisplayMessage(Replace(_LastErrorInfo, vbCrLf, ""))
            MessageBox.Show(_LastErrorInfo, "Add failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' On failure the form stays in add mode with the entered values, so the user can
            ' correct them and save again.
            _SaveSuceeded = False
        End If

    End Sub


#End Region


End Class
