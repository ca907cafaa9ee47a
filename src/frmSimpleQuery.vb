' Shows one record of a simple master file (code, name, abbreviation and a configurable number of
' additional fields) and lets the user view, add, edit, delete or bulk-import such records. The
' constructor takes the sibling codes and the current record from the main master-file form, fills
' the sibling combo box, and builds the extra text boxes and labels at run time. Navigation goes
' through the main form (EntryPoint._mainForm): it moves the main grid, then this form fetches
' that grid's current record and reloads its controls. Saves and deletes send a fixed-width packet
' through GlobalServerCalls, then refresh the main grid and the combo. The _FormLoading flag and
' the wait cursor stop programmatic changes from marking the form dirty or re-entering handlers.
Option Strict On
Option Explicit On
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORFormPrinter
Imports TELTANORSystem.GUI.Controls
Partial Public Class frmSimpleQuery
#Region "Member Variables"
    Private _MasterFile As CMasterfile
    ''' <summary>
    ''' Created in SetUpStatusStrips during Load; until then it is Nothing, so the Dirty setter only
    ''' stores the flag and leaves the status strip alone.
    ''' </summary>
    Private _SSManager As TELTANORStatusStripManager
    ''' <summary>
    ''' Chosen by the constructor's caller. It decides which buttons are enabled, whether saving is
    ''' allowed, and whether SaveData adds or updates.
    ''' </summary>
    Private _Mode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE
    ''' <summary>
    ''' Backing field for Dirty. It is true only after a user edit in Add or Edit mode; LoadData,
    ''' BulkImport and the Delete handler reset it.
    ''' </summary>
    Private _Dirty As Boolean
    Private _MyTitle As String
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSocketProxy
#End Region
#Region "Public properties"
    ''' <summary>
    ''' Read by nearly every handler to pick its behaviour. Changing it after Load has no visible
    ''' effect until EnableDisableFields runs again, which LoadData does.
    ''' </summary>
    Public Property Mode() As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE
        Get
            Return _Mode
        End Get
        Set(ByVal Value As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
            _Mode = Value
        End Set
    End Property
    ''' <summary>
    ''' Tracks unsaved user edits and mirrors them on the status strip. The FormClosing handler and
    ''' the navigation handlers check it before throwing edits away.
    ''' </summary>
    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal Value As Boolean)
            Try
                ' In dmModeNone the form can't save, so the flag is forced false whatever the
                ' caller passes, and the closing prompt never appears.
                If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeNone Then
                    Value = False
                End If
                _Dirty = Value
                ' The panel is looked up by the key "DirtyPanel". If the strip manager or that
                ' item is missing, the flag is still stored and only the display update is
                ' skipped.
                If _SSManager Is Nothing Then Exit Property
                If _SSManager.UpperStatusStrip.Items("DirtyPanel") Is Nothing Then Exit Property
                If _Dirty = True Then
                    ' "*" marks unsaved changes and an empty text clears the mark. Any exception
                    ' here is caught and ignored, so a display problem never blocks the assignment
                    ' above.
                    _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                Else
                    _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                End If
            Catch ex As Exception
            End Try
        End Set
    End Property
    Public Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(ByVal Value As String)
            _MyTitle = Value
        End Set
    End Property
    ''' <summary>
    ''' Data source of cboSiblings, with a "Key" column (trimmed code) and a "Description" column
    ''' ("code - name"). RemoveRowFromSiblings and ChangeRowInSiblings edit it in place so the combo
    ''' follows deletes and updates.
    ''' </summary>
    Private _Siblings As DataTable
#End Region


    ''' <summary>
    ''' The record currently shown. Navigation replaces it with the main form's current record, and
    ''' SaveData and DeleteData copy the text box values into it before building the server packet.
    ''' </summary>
    Private msmfMasterFile As SimpleMasterFileData
    ''' <summary>
    ''' While true, the text-changed and combo-selection handlers return at once, so loading values
    ''' from code neither marks the form dirty nor starts a navigation.
    ''' </summary>
    Private _FormLoading As Boolean = False
    ''' <summary>
    ''' Holds the reason the last VerifyData or add call failed. BulkImport records it as the
    ''' per-row message when a row can't be saved.
    ''' </summary>
    Private _LastVerifyError As String = ""
    ''' <summary>
    ''' Parallel to MsgArray: entry i holds the 1-based import row number whose problem is described
    ''' in MsgArray(i). Both grow one slot at a time with ReDim Preserve.
    ''' </summary>
    Friend ErrArray() As String
    Friend MsgArray() As String
    ''' <summary>
    ''' Sized rows by columns for each import. Each cell holds the value as it stood in the form's
    ''' text box after assignment, so a code cell holds the ValidateCode-padded form.
    ''' </summary>
    Friend ImportedDataMatrix(,) As String
    ''' <summary>
    ''' One entry per import column: index 0 Code, 1 Name, 2 Abbreviation, then one per additional
    ''' field in definition order.
    ''' </summary>
    Friend ImportSpecs() As ImportSpec

#Region "Contructors"
    ''' <summary>
    ''' Creates an instance of the simple query form
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Creates an instance of the simple query form, loads up the combobox and populates it based on
    ''' the selected code in the master file form (frmMain)
    ''' </summary>
    ''' <param name="LoadedCodes">string array of the codes currently loaded for the specified master file on the masterfile form</param>
    ''' <param name="MasterFileData">SimpleMasterFile record of the code that is currently selected on the masterfile form.</param>
    ''' <param name="NewMode">Mode the form is being opened in.</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal LoadedCodes() As String, _
                         ByVal MasterFileData As SimpleMasterFileData, _
                         ByVal NewMode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)

        ' Runs InitializeComponent first so that every designer control exists before the code
        ' below sets its properties.
        Me.New()
        ' Must be assigned before LoadDropdownValues, which reads msmfMasterFile.code to choose
        ' the initially selected sibling.
        msmfMasterFile = MasterFileData
        Mode = NewMode

        LoadDropdownValues(LoadedCodes)

        Try
            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeAdd Then
                ' Shows the code's format only when adding. For example, a field length of 6 with
                ' KeyType "N" gives "Code length: 6 Numeric"; any other key type gives "Code
                ' length: 6 Type: Alpha/Numeric".
                lblAdd.Text = String.Concat("Code length: ", CStr(msmfMasterFile.CodeFieldMetaData.FieldLength))
                If msmfMasterFile.Masterfile.KeyType = "N" Then
                    lblAdd.Text &= " Numeric"
                Else
                    lblAdd.Text &= " Type: Alpha/Numeric"
                End If
            Else
                lblAdd.Text = ""
            End If

            'Set Data validation for code textbox
            txtCode.EnforceUpperCase = True
            ' Limits typing to the stored field length. ValidateCode later uses the same MaxLength
            ' as its padding width, so both follow the metadata.
            txtCode.MaxLength = CInt(msmfMasterFile.CodeFieldMetaData.FieldLength)
            If msmfMasterFile.Masterfile.KeyType = "N" Then
                txtCode.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numeric
            Else
                txtCode.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AlphaNumeric
            End If
            'Set Data validation for abbreviation textbox
            txtAbbrev.MaxLength = CInt(msmfMasterFile.AbbrFieldMetaData.FieldLength)
            'Set Data validation for name textbox
            txtName.MaxLength = CInt(msmfMasterFile.NameFieldMetaData.FieldLength)
            ' Both conditions must hold. The same HasAdditionalFields check guards the loops in
            ' SaveData, DeleteData, LoadData and ReturnAllAddtlData, which look the boxes up by
            ' the names built here.
            If msmfMasterFile.Masterfile.HasAdditionalFields AndAlso msmfMasterFile.NumberOfAdditionalFields > 0 Then
                Dim increaseInHeight As Integer
                ' Each additional field takes one 26-pixel row. For example, 3 fields make the
                ' form 78 pixels taller so the new boxes fit below the designer controls.
                increaseInHeight = 26 * msmfMasterFile.NumberOfAdditionalFields
                Me.Height += increaseInHeight
                For intfield As Integer = 0 To msmfMasterFile.NumberOfAdditionalFields - 1
                    'Create and place an additional text box if we have additional fields
                    Dim txtAddlFields As New TELTANORTextBox
                    ' The name "txtAdditional" plus the zero-based index is the only link back to
                    ' this box. FindControlByName uses exactly this pattern elsewhere, so renaming
                    ' here would break loading, saving and importing.
                    txtAddlFields.Name = String.Concat("txtAdditional", CStr(intfield))
                    ' Puts the extra boxes in tab order right after the abbreviation box, one step
                    ' per field.
                    txtAddlFields.TabIndex = txtAbbrev.TabIndex + intfield + 1
                    txtAddlFields.Text = ""
                    txtAddlFields.Editable = True
                    txtAddlFields.Enabled = True
                    txtAddlFields.MaxLength = msmfMasterFile.GetAddlDataRec(intfield).FieldLength
                    ' Width grows with the field's length at 14 pixels per character. For example,
                    ' a 10-character field gives a 140-pixel box.
                    Dim addlwidth As Integer = msmfMasterFile.GetAddlDataRec(intfield).FieldLength * 14
                    txtAddlFields.Size = New System.Drawing.Size(addlwidth, 20)
                    ' Rows start below the designer-placed controls. Index 0 sits at y = 26 * 1 +
                    ' 201 = 227 and index 1 at 253.
                    Dim txtBoxLocation As Integer = 26 * (intfield + 1) + 201
                    txtAddlFields.Location = New Point(172, txtBoxLocation)
                    Me.Controls.Add(txtAddlFields)
                    ' Attached by hand because these boxes don't exist at design time. The handler
                    ' follows the same dirty rules as the designer text boxes.
                    AddHandler txtAddlFields.TextChanged, AddressOf AdditionalFieldsChanged

                    'Create and place an additional label for the additional field we added
                    Dim lblAddlField As New TELTANORLabel
                    lblAddlField.Name = String.Concat("lblAdditional", CStr(intfield))
                    lblAddlField.Text = msmfMasterFile.GetAddlDataRec(intfield).Label
                    lblAddlField.TextAlign = ContentAlignment.MiddleRight
                    ' Three pixels lower than the matching text box (230 against 227 for index 0),
                    ' which lines the 13-pixel label up with the 20-pixel box.
                    Dim lblYLocation As Integer = 26 * (intfield + 1) + 204
                    lblAddlField.Location = New Point(10, lblYLocation)
                    lblAddlField.Size = New System.Drawing.Size(157, 13)
                    Me.Controls.Add(lblAddlField)
                Next
            End If
        Catch ex As Exception
        End Try


    End Sub
#End Region
#Region "Form Events"
    ''' <summary>
    ''' Asks the user for confirmation before closing the form if the form is in "Edit" mode and
    ''' the data on the form has been changed.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmSimpleQuery_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Prompts only in Edit mode. Unsaved typing in Add mode is discarded without asking.
        If Dirty = True AndAlso Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeEdit Then
            ' Answering No cancels the close and keeps the edits. Yes lets the form close without
            ' saving.
            If Dirty AndAlso MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, Trim(msmfMasterFile.Masterfile.Name)) = MsgBoxResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Order matters here. The status strip must exist before ClearScreen and LoadData touch Dirty,
    ''' and LoadData fills the controls before EnableDisableFields sets which ones are enabled
    ''' (LoadData also calls it).
    ''' </summary>
    Private Sub frmSimpleQuery_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        SetUpStatusStrips()
        SetupIcons()
        ClearScreen()
        LoadData()
        EnableDisableFields()
    End Sub
    ''' <summary>
    ''' Shared by the code, name and abbreviation boxes. Only user typing outside dmModeNone sets
    ''' Dirty; changes made while _FormLoading is true are ignored.
    ''' </summary>
    Private Sub txtCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.TextChanged, txtName.TextChanged, txtAbbrev.TextChanged
        Try
            If _FormLoading Then Exit Sub
            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeNone Then Exit Sub
            Dirty = True
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Lets the user jump to another record through the combo box. It moves the main grid first,
    ''' then loads that grid's current record.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSiblings.SelectedIndexChanged
        ' The navigation handlers set the wait cursor before assigning cboSiblings.SelectedValue.
        ' This check makes the selection event raised by that assignment return at once instead of
        ' loading the record a second time.
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            If _FormLoading Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' In Add mode the combo is hidden and selecting does nothing. Because this exit is
            ' inside the Try, the Finally block still restores the cursor.
            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeAdd Then
                Exit Sub
            End If
            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeEdit AndAlso Dirty Then
                ' Answering No keeps the edits, but the combo still shows the newly chosen entry
                ' while the form keeps the old record.
                If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, Trim(msmfMasterFile.Masterfile.Name)) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            Dim frmParent As frmMain = EntryPoint._mainForm
            ' Finds the row for the selected key in the main grid and makes it current.
            ' GetMasterFileRecord then reads that current row back as a record.
            frmParent.GoToRowForCode(cboSiblings.SelectedValue.ToString, 0)
            msmfMasterFile = frmParent.GetMasterFileRecord(False, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeNone, False)
            LoadData()
            frmParent = Nothing
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region
#Region "Toolbar/Menu clicks"
    ''' <summary>
    ''' Does nothing in dmModeNone. Otherwise it clears the status message so that SaveData's own
    ''' success or failure text is what remains.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click, mnuSave.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Not Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeNone Then
                DisplayMessage("")
                SaveData()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub tsbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExit.Click, mnuExit.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor

            ' Closing raises FormClosing, which may ask about unsaved edits and cancel the close.
            Me.Close()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub tsbClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClear.Click, mnuClear.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Blanks every direct child text box but leaves the current record and Dirty alone;
            ' the blanking fires the text-changed handlers, which can set Dirty.
            ClearScreen()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    Private Sub tsbBulkImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBulkImport.Click, mnuBulkImport.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            BulkImport()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub
    ''' <summary>
    ''' Deletes the shown record. When the main grid has no rows left afterwards, the form closes.
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuDelete.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If DeleteData() Then
                If EntryPoint._mainForm.qgrdMasterFileData.RowCount = 0 Then
                    'user has deleted all the records
                    Dirty = False
                    Me.Close()
                End If
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub tsbFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFirst.Click, mnuFirst.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Same prompt as in the other navigation handlers. Answering No leaves the record and
            ' position as they are.
            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeEdit AndAlso Dirty Then
                If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, Trim(msmfMasterFile.Masterfile.Name)) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            Dim frmParent As frmMain = EntryPoint._mainForm
            Dim sRet As String
            ' The main form returns the code of the row it moved to. A blank result means no move
            ' happened, so nothing is reloaded.
            sRet = frmParent.GoToFirstRow(0)
            If sRet.Trim <> "" Then
                ' The wait cursor set above makes the combo's selection handler return early, so
                ' the record is loaded only once, below.
                cboSiblings.SelectedValue = sRet
                msmfMasterFile = frmParent.GetMasterFileRecord(False, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeNone, False)
                LoadData()
            End If
            frmParent = Nothing
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub tsbPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrevious.Click, mnuPrevious.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor

            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeEdit AndAlso Dirty Then
                If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, Trim(msmfMasterFile.Masterfile.Name)) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            Dim frmParent As frmMain = EntryPoint._mainForm
            Dim sRet As String
            ' Works like the First handler, moving one row back in the main grid. A blank code
            ' means no move was made.
            sRet = frmParent.GoToPreviousRow(0)
            If sRet.Trim <> "" Then
                cboSiblings.SelectedValue = sRet
                msmfMasterFile = frmParent.GetMasterFileRecord(False, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeNone, False)
                LoadData()
            End If
            frmParent = Nothing
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub tsbNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNext.Click, mnuNext.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor

            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeEdit AndAlso Dirty Then
                If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, Trim(msmfMasterFile.Masterfile.Name)) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            Dim frmParent As frmMain = EntryPoint._mainForm
            Dim sRet As String
            ' Works like the First handler, moving one row forward in the main grid. A blank code
            ' means no move was made.
            sRet = frmParent.GoToNextRow(0)
            If sRet.Trim <> "" Then
                cboSiblings.SelectedValue = sRet
                msmfMasterFile = frmParent.GetMasterFileRecord(False, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeNone, False)
                LoadData()
            End If
            frmParent = Nothing
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub tsbLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLast.Click, mnuLast.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeEdit AndAlso Dirty Then
                If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, Trim(msmfMasterFile.Masterfile.Name)) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            Dim frmParent As frmMain = EntryPoint._mainForm
            Dim sRet As String
            ' Works like the First handler, jumping to the final row of the main grid. A blank
            ' code means no move was made.
            sRet = frmParent.GoToLastRow(0)
            If sRet.Trim <> "" Then
                cboSiblings.SelectedValue = sRet
                msmfMasterFile = frmParent.GetMasterFileRecord(False, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeNone, False)
                LoadData()
            End If
            frmParent = Nothing
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub tsbPrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrintScreen.Click, mnuPrintScreen.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Prints an image of this form through the form printer helper, passing two True
            ' options to it.
            TELTANORFormPrinter.PrintForm(Me, True, True)
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region
#Region "Datentry/validation methods"
    ''' <summary>
    ''' Imports many records in one go. It describes the expected columns to a grid import helper,
    ''' lets the user supply the data, then writes each row into the form's text boxes and saves it
    ''' through SaveData. Failures are collected per row in ErrArray and MsgArray, and an
    ''' error-status form reports the totals at the end.
    ''' </summary>
    Private Function BulkImport() As Boolean
        Try
            DisplayMessage("Importing Data...")
            Dim iColumns As Integer = 0
            Dim grdTest As New TELTANORGridNET
            Dim irows As Integer = 0, columns As Integer = 0
            Dim iErrArrayIndx As Integer = -1

            Dim iTotalRowsSaved As Integer = 0
            Dim refVal As String = ""

            grdTest.FileSaveLocation = TELTANORGlobal.TELTANORPathDataQCCUser & "\temp\"
            ' Three fixed columns (code, name, abbreviation) plus one per additional field. For
            ' example, 2 additional fields give 5 columns, indices 0 to 4.
            iColumns = 3 + (msmfMasterFile.NumberOfAdditionalFields)

            ReDim ImportSpecs(iColumns - 1)
            'Create array of expected data values
            For ixx As Integer = 0 To iColumns - 1
                ImportSpecs(ixx) = New ImportSpec
            Next
            ImportSpecs(0).ColumnHeader = "Code"
            ImportSpecs(0).ColumnRequired = True
            ImportSpecs(0).ColumnLength = msmfMasterFile.CodeFieldMetaData.FieldLength
            ' A numeric key makes the grid treat the code column as a number; any other key type
            ' imports it as text.
            If msmfMasterFile.Masterfile.KeyType = "N" Then
                ImportSpecs(0).ColumnType = TELTANORGridNET.ColumnImportType.gxctNumeric
            Else
                ImportSpecs(0).ColumnType = TELTANORGridNET.ColumnImportType.gxctText
            End If
            ImportSpecs(1).ColumnHeader = "Name"
            ImportSpecs(1).ColumnRequired = True
            ImportSpecs(1).ColumnLength = msmfMasterFile.NameFieldMetaData.FieldLength

            ImportSpecs(2).ColumnHeader = "Abbreviation"
            ImportSpecs(2).ColumnRequired = True
            ImportSpecs(2).ColumnLength = msmfMasterFile.AbbrFieldMetaData.FieldLength
            If msmfMasterFile.Masterfile.HasAdditionalFields AndAlso msmfMasterFile.NumberOfAdditionalFields > 0 Then
                Dim iLoad As Integer = 2
                For inx As Integer = 0 To (msmfMasterFile.NumberOfAdditionalFields - 1)
                    iLoad += 1
                    ImportSpecs(iLoad).ColumnHeader = msmfMasterFile.GetAddlDataRec(inx).Label

                    ' any additional data that is required will have a special handling in field label
                    If msmfMasterFile.Masterfile.SecurityID = "IE  " Then
                        ImportSpecs(iLoad).ColumnRequired = True
                    End If
                    ImportSpecs(iLoad).ColumnLength = msmfMasterFile.GetAddlDataRec(inx).FieldLength
                Next
            End If

            ' Each column is described to the grid by index with its header, required flag, type,
            ' length limits and a data name "Column0", "Column1", and so on. Those names are used
            ' to read cell values back below.
            grdTest.ImportColumns = iColumns
            For ikx As Integer = 0 To UBound(ImportSpecs)
                Dim sColumnData As String


                With grdTest
                    .ImportColumnHeader(ikx) = ImportSpecs(ikx).ColumnHeader
                    .ImportColumnRequired(ikx) = ImportSpecs(ikx).ColumnRequired
                    .ImportColumnType(ikx) = ImportSpecs(ikx).ColumnType
                    .ImportColumnMaxLen(ikx) = ImportSpecs(ikx).ColumnLength
                    .ImportColumnMinLen(ikx) = 1
                    If ImportSpecs(ikx).ColumnType = TELTANORGridNET.ColumnImportType.gxctNumeric Then
                        ' A zero-filled format as wide as the field. For example, a length of 4
                        ' gives "0000", so numeric codes keep their leading zeros.
                        .ImportColumnFormat(ikx) = New String("0"c, ImportSpecs(ikx).ColumnLength)
                    End If
                    sColumnData = "Column" & ikx.ToString
                    .ImportColumnDataName(ikx) = sColumnData
                End With
            Next

            With grdTest
                ' True when the user supplied data. A False result skips the whole row loop and
                ' the status dialog.
                If .ImportUserData Then
                    irows = grdTest.ImportRows
                    columns = grdTest.ImportColumns
                    ' Sized from the row and column counts reported by the grid. Rejected cells
                    ' stay Nothing.
                    ReDim ImportedDataMatrix(irows - 1, columns - 1)
                    For iRow As Integer = 0 To irows - 1
                        Try
                            For icol As Integer = 0 To columns - 1
                                Dim sColumnData As String
                                sColumnData = "Column" & icol.ToString
                                refVal = grdTest.ImportGetCellData(iRow, sColumnData)
                                If icol = 0 Then
                                    ' Only the code column gets the numeric check, and only when
                                    ' the key type is numeric. Every other column is checked for
                                    ' length only.
                                    If ImportSpecs(0).ColumnType = TELTANORGridNET.ColumnImportType.gxctNumeric Then
                                        'check for non-numeric data here
                                        If Not IsNumeric(refVal) Then
                                            ' Records the 1-based row number and a message.
                                            ' Continue For then moves to the next column of the
                                            ' same row, so this cell's text box keeps the previous
                                            ' row's value.
                                            iErrArrayIndx += 1
                                            ReDim Preserve ErrArray(iErrArrayIndx)
                                            ReDim Preserve MsgArray(iErrArrayIndx)
                                            ErrArray(iErrArrayIndx) = CStr(iRow + 1)
                                            MsgArray(iErrArrayIndx) = "Non-numeric entry for " & ImportSpecs(0).ColumnHeader
                                            Continue For
                                        Else
                                            If Len(refVal) > ImportSpecs(0).ColumnLength Then
                                                iErrArrayIndx += 1
                                                ReDim Preserve ErrArray(iErrArrayIndx)
                                                ReDim Preserve MsgArray(iErrArrayIndx)
                                                ErrArray(iErrArrayIndx) = CStr(iRow + 1)
                                                MsgArray(iErrArrayIndx) = ImportSpecs(0).ColumnHeader & " length exceeds the valid limit"

                                                Continue For
                                            End If
                                        End If
                                    End If
                                Else
                                    If Len(refVal) > ImportSpecs(icol).ColumnLength Then
                                        iErrArrayIndx += 1
                                        ReDim Preserve ErrArray(iErrArrayIndx)
                                        ReDim Preserve MsgArray(iErrArrayIndx)
                                        ErrArray(iErrArrayIndx) = CStr(iRow + 1)
                                        MsgArray(iErrArrayIndx) = ImportSpecs(icol).ColumnHeader & " length exceeds the valid limit"

                                        Continue For
                                    End If
                                End If
                                If icol = 0 Then
                                    ' The code goes through the form's own text box and
                                    ' ValidateCode, so the stored value is already padded. For
                                    ' example, "7" in a 4-digit numeric field is stored as "0007".
                                    txtCode.Text = refVal
                                    ValidateCode()
                                    ImportedDataMatrix(iRow, icol) = txtCode.Text

                                End If
                                If icol = 1 Then
                                    txtName.Text = refVal
                                    ImportedDataMatrix(iRow, icol) = txtName.Text

                                End If
                                If icol = 2 Then
                                    txtAbbrev.Text = refVal
                                    ImportedDataMatrix(iRow, icol) = txtAbbrev.Text

                                End If
                                If icol > 2 Then

                                    ' Column 3 maps to txtAdditional0, column 4 to txtAdditional1,
                                    ' and so on. If no such box was created, the cell is left
                                    ' empty.
                                    Dim txt As TELTANORTextBox = TryCast(FindControlByName(Me, "txtAdditional" & CStr(icol - 3)), TELTANORTextBox)
                                    If txt IsNot Nothing Then
                                        txt.Text = refVal
                                        ImportedDataMatrix(iRow, icol) = txt.Text
                                    End If
                                End If
                            Next
                            DisplayMessage("Saving row " & (iRow + 1).ToString & "...")


                            ' SaveData runs the full verification and server call for whatever the
                            ' text boxes now hold, including the duplicate check when in Add mode.
                            If SaveData() Then
                                iTotalRowsSaved += 1
                            Else
                                iErrArrayIndx += 1
                                ReDim Preserve ErrArray(iErrArrayIndx)
                                ReDim Preserve MsgArray(iErrArrayIndx)
                                ErrArray(iErrArrayIndx) = CStr(iRow + 1)
                                ' _LastVerifyError is set when verification fails and when an add
                                ' call fails.
                                MsgArray(iErrArrayIndx) = _LastVerifyError
                            End If


                        Catch ex As Exception

                        End Try

                    Next
                    ' The boxes still hold the last row's values, so the form is marked clean and
                    ' cleared before the summary is shown.
                    Dirty = False
                    ClearScreen()

                    Try
                        ' Receives this form, the number of rows read, the number saved and the
                        ' number of logged errors (iErrArrayIndx + 1).
                        Dim objimportProgress As New frmErrStatus(Me, irows, iTotalRowsSaved, iErrArrayIndx + 1)
                        objimportProgress.ShowDialog()
                    Catch ex As Exception

                    End Try

                End If
            End With
            DisplayMessage("")
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Process field values entered by the user.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ValidateCode()
        Try
            Dim newValue As String
            If msmfMasterFile.Masterfile.KeyType = "N" Then
                Dim strFmt As String
                strFmt = "D" & txtCode.MaxLength.ToString
                ' For example, MaxLength 5 gives the format "D5", so "42" becomes "00042". Text
                ' that CInt can't convert throws, and the box is left unchanged.
                newValue = CInt(txtCode.Text).ToString(strFmt)
            Else
                ' For example, "AB " with MaxLength 4 is first trimmed to "AB" and then padded to
                ' "AB  ". Text already at or beyond MaxLength is not padded.
                newValue = RTrim(txtCode.Text)
                If txtCode.MaxLength > Len(newValue) Then
                    newValue = newValue & New String(" "c, txtCode.MaxLength - Len(newValue))
                End If
            End If
            txtCode.Text = newValue
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Asks for confirmation, sends a delete packet for the current record, then removes it from
    ''' the main grid and the sibling combo. It returns True only when every step completed.
    ''' </summary>
    Private Function DeleteData() As Boolean
        Try
            If MsgBox("Are you sure you wish to delete record " & txtCode.Text, MsgBoxStyle.YesNo, "TELTANOR") <> MsgBoxResult.Yes Then Return False
            With msmfMasterFile
                ' Copies the screen values into the record so the packet carries them. MFKey is
                ' not set here, so the key sent is the one loaded with the record.
                .code = txtCode.Text
                .Abbr = txtAbbrev.Text
                .name = txtName.Text
                Dim txt As TELTANORTextBox
                If msmfMasterFile.Masterfile.HasAdditionalFields Then
                    For ic As Integer = 0 To .NumberOfAdditionalFields - 1
                        txt = TryCast(FindControlByName(Me, String.Concat("txtAdditional", CStr(ic))), TELTANORTextBox)
                        ' Every additional box is looked up by name and passed to the record by
                        ' its field number, so ReturnAllAddtlData below can read the values back.
                        .AddDataToAdditionalField(msmfMasterFile.AdditionalFieldsDefinition(ic).FieldNum, txt.Text)
                    Next
                End If

            End With

            Dim pstrDetail As String = ""
            Dim pstrSendPacket As String = ""
            With msmfMasterFile
                ' Fixed-width detail: key 30, name 30, abbreviation 8, audit ID 4, the audit date
                ' as CCYYMMDD, then audit time 4. PadRight only pads, so a longer value widens the
                ' record instead of being cut.
                pstrDetail = .MFKey.PadRight(30, " "c) & .name.PadRight(30, " "c) & .Abbr.PadRight(8, " "c) & _
                                    .AuditID.PadRight(4, " "c) & getCCYYMMDDStringFromDate(.AuditDate) & .AuditTime.PadRight(4, " "c)

            End With
            pstrDetail = pstrDetail & ReturnAllAddtlData()
            ' The packet header is the security ID (4 characters), then the current value from
            ' CurDi zero-padded to 2 (for example "5" becomes "05"), then the user year
            ' zero-padded to 2, then the 30-character key, followed by the detail.
            pstrSendPacket = msmfMasterFile.Masterfile.SecurityID.PadRight(4, " "c) & _
                             EntryPoint._mainForm.CurDi.PadLeft(2, "0"c) & _
                             TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear.PadLeft(2, "0"c) & _
                             msmfMasterFile.MFKey.PadRight(30, " "c) & pstrDetail
            ' On failure the server's last error text is shown, and the grid and combo stay as
            ' they were.
            If GlobalServerCalls.SendMasterFileRecord(GlobalServerCalls.MFOption.MF_OPTION_DELETE, pstrSendPacket) = False Then
                DisplayMessage("Delete operation failed")
                MsgBox("Error from server: " & Trim(GlobalServerCalls._LastErrorInfo), MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical)
                Return False
            End If

            Dim strCode As String
            strCode = txtCode.Text
            ' Removes the row from the main grid using the code as shown on screen. That is the
            ' padded text from LoadData, which trimmed it.
            EntryPoint._mainForm.DeleteRecord(strCode, 0)
            ClearScreen()

            ' since this is a delete operation simply remove the row from the Siblings combobox
            RemoveRowFromSiblings(strCode)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Removes the entry whose trimmed key matches, then moves the form to the first remaining
    ''' sibling, or clears the screen when none remain.
    ''' </summary>
    Private Sub RemoveRowFromSiblings(ByVal CodeValue As String)
        Try
            If _Siblings.Rows.Count > 0 Then
                For iRow As Integer = 0 To _Siblings.Rows.Count - 1
                    If RTrim(_Siblings.Rows(iRow)("Key").ToString) = RTrim(CodeValue) Then
                        ' Delete only marks the row as deleted. AcceptChanges below removes it
                        ' from the table so the count and indexes shrink.
                        _Siblings.Rows(iRow).Delete()
                        Exit For
                    End If
                Next
            End If
            _Siblings.AcceptChanges()
            If _Siblings.Rows.Count = 0 Then
                ClearScreen()
                Exit Sub
            Else
                'set the selected index to 0 and then execute a "go to row " for that select row
                cboSiblings.SelectedIndex = 0
                Dim frmParent As frmMain = EntryPoint._mainForm
                frmParent.GoToRowForCode(cboSiblings.SelectedValue.ToString, 0)
                msmfMasterFile = EntryPoint._mainForm.GetMasterFileRecord(False, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeNone, False)
                LoadData()
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Verifies the screen, sends an add or update packet, and on success re-reads the record from
    ''' the server into the main grid. It returns False in dmModeNone, on a failed check and on a
    ''' server error.
    ''' </summary>
    Private Function SaveData() As Boolean
        Try
            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeNone Then Return False
            ' VerifyData also runs ValidateCode, so the code copied below is already padded to the
            ' key format.
            If VerifyData() = False Then Return False
            With msmfMasterFile
                .code = txtCode.Text
                .Abbr = txtAbbrev.Text
                ' MFKey is taken from the code box, so the key in the packet is the padded code
                ' just validated.
                .MFKey = txtCode.Text
                .name = txtName.Text
                Dim txt As TELTANORTextBox
                If msmfMasterFile.Masterfile.HasAdditionalFields Then
                    For ic As Integer = 0 To .NumberOfAdditionalFields - 1
                        txt = TryCast(FindControlByName(Me, String.Concat("txtAdditional", CStr(ic))), TELTANORTextBox)
                        .AddDataToAdditionalField(msmfMasterFile.AdditionalFieldsDefinition(ic).FieldNum, txt.Text)
                    Next
                End If

            End With
            Dim pmfApi As GlobalServerCalls.MFOption
            ' Mode alone chooses the server action: Add mode adds a record and every other mode
            ' that reaches here updates one.
            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeAdd Then
                pmfApi = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                pmfApi = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If

            Dim pstrDetail As String = ""
            Dim pstrSendPacket As String = ""
            With msmfMasterFile
                pstrDetail = .MFKey.PadRight(30, " "c) & .name.PadRight(30, " "c) & .Abbr.PadRight(8, " "c) & _
                                    .AuditID.PadRight(4, " "c) & getCCYYMMDDStringFromDate(.AuditDate) & .AuditTime.PadRight(4, " "c)
            End With
            pstrDetail = pstrDetail & ReturnAllAddtlData()
            pstrSendPacket = msmfMasterFile.Masterfile.SecurityID.PadRight(4, " "c) & _
                             EntryPoint._mainForm.CurDi.PadLeft(2, "0"c) & _
                             TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear.PadLeft(2, "0"c) & _
                             msmfMasterFile.MFKey.PadRight(30, " "c) & pstrDetail
            ' On failure the user sees a message box. In Add mode _LastVerifyError is also set so
            ' BulkImport can log the row.
            If GlobalServerCalls.SendMasterFileRecord(pmfApi, pstrSendPacket) = False Then
                If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeAdd Then
                    DisplayMessage("Add operation failed")
                    _LastVerifyError = "Add operation failed on db call"
                    MsgBox("The Add operation failed. " & vbCrLf & Trim(GlobalServerCalls._LastErrorInfo), MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical)
                Else
                    DisplayMessage("Update operation failed")
                    MsgBox("Error from server: " & Trim(GlobalServerCalls._LastErrorInfo), MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical)
                End If
                Return False
            End If
            Dim rgstrRequestedData() As String
            ' Re-reads the saved record by its code so the main grid shows what the server
            ' actually stored.
            rgstrRequestedData = GlobalServerCalls.CallForMasterFileData _
                                       (msmfMasterFile.Masterfile.SecurityID, EntryPoint._mainForm.CurDi.PadLeft(2, "0"c), _
                                        EntryPoint._mainForm.CurDi.PadLeft(2, "0"c), "", txtCode.Text, "", "", False)
            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeEdit Then
                ' In Edit mode the matching grid row is replaced and the combo text is updated. In
                ' Add mode the record is appended and the main grid is moved to it.
                EntryPoint._mainForm.LoadSimpleRecordToMasterFileGrid(rgstrRequestedData, True, txtCode.Text)

                ' update the Siblings combobox with the changed record
                ChangeRowInSiblings(txtCode.Text, txtName.Text)
                DisplayMessage("Record Updated")
            Else
                EntryPoint._mainForm.LoadSimpleRecordToMasterFileGrid(rgstrRequestedData, False, "")
                EntryPoint._mainForm.GoToRowForCode(txtCode.Text, 0)
                DisplayMessage("Record Added")
            End If
            ' Reloads the controls from msmfMasterFile, which also clears Dirty and re-applies the
            ' enabled states. The form stays in the same mode, so in Add mode it is ready for the
            ' next entry.
            LoadData()

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Finds the sibling whose trimmed key matches and rewrites its key and its "code - name"
    ''' description. For example, code "A1  " with name "Alpha" gives key "A1" and description "A1 -
    ''' Alpha".
    ''' </summary>
    Private Sub ChangeRowInSiblings(ByVal CodeValue As String, ByVal Description As String)
        Try
            If _Siblings.Rows.Count > 0 Then
                For iRow As Integer = 0 To _Siblings.Rows.Count - 1
                    If RTrim(_Siblings.Rows(iRow)("Key").ToString) = RTrim(CodeValue) Then
                        _Siblings.Rows(iRow)("Key") = RTrim(CodeValue)
                        _Siblings.Rows(iRow)("Description") = RTrim(CodeValue) & " - " & RTrim(Description)
                        Exit For
                    End If
                Next
            End If
            _Siblings.AcceptChanges()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Joins the stored values of every additional field in definition order and pads the result to
    ''' 500 characters. For example, values "10" and "Y" give "10Y" followed by 497 spaces. With no
    ''' additional fields the result is 500 spaces.
    ''' </summary>
    Private Function ReturnAllAddtlData() As String
        Dim datarec As String = ""
        If msmfMasterFile.Masterfile.HasAdditionalFields Then
            Try
                For dx As Integer = 0 To msmfMasterFile.NumberOfAdditionalFields - 1
                    datarec &= msmfMasterFile.GetAddlDataRec(dx).value
                Next
            Catch Ex As Exception

            End Try
        End If

        ' PadRight never truncates, so values totalling more than 500 characters make the packet
        ' longer.
        Return datarec.PadRight(500, " "c)
    End Function
    ''' <summary>
    ''' Checks the screen in this order: code present, code unique (Add mode only), name present,
    ''' abbreviation present, then the extra rule for one security ID. It stops at the first failure
    ''' and records the reason on the status line and in _LastVerifyError.
    ''' </summary>
    Private Function VerifyData() As Boolean
        Try
            ' Make sure required fields are filled in
            ' Check for an empty code field 
            If txtCode.Text.Trim = "" Then
                DisplayMessage("Code value is empty")
                _LastVerifyError = "Code value is empty"
                Return False
            End If
            ' The code is padded before the duplicate check, so the lookup key matches the stored
            ' format.
            ValidateCode()
            'Check for duplicate record
            'We check for duplicate only if we are in ADD mode
            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeAdd Then
                ' The lookup key is the security ID, CurDi and user year joined and padded to 8,
                ' then the code padded to 30. Unlike the save packet, CurDi and the year are not
                ' zero-padded here.
                If GlobalServerCalls.DoesRecordExist((msmfMasterFile.Masterfile.SecurityID & EntryPoint._mainForm.CurDi & TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear).PadRight(8, " "c) & txtCode.Text.ToString.PadRight(30, " "c)) = True Then
                    DisplayMessage("Code already exists")
                    _LastVerifyError = "Code already exists"
                    Return False
                End If
            End If
            If txtName.Text.Trim = "" Then
                DisplayMessage("Name value is empty")
                _LastVerifyError = "Name value is empty"
                Return False
            End If

            If txtAbbrev.Text.Trim = "" Then
                DisplayMessage("Abbreviation value is empty")
                _LastVerifyError = "Abbreviation value is empty"
                Return False
            End If
            ' For this security ID the first additional field must be present and numeric. For
            ' example, "12.5" passes and "abc" fails.
            If msmfMasterFile.Masterfile.SecurityID = "IE  " Then
                'this checking here is a hack, but it personal hours data is required
                'we must have a max limit for earner/deductions and code must not be empty
                Dim txt As TELTANORTextBox = TryCast(FindControlByName(Me, "txtAdditional0"), TELTANORTextBox)
                If txt.Text.Trim = "" Then
                    DisplayMessage("Max Hours value is empty")
                    _LastVerifyError = "Max Hours value is empty"
                    Return False
                End If
                If Not IsNumeric(txt.Text.Trim) Then
                    DisplayMessage("Max Hours value must be numeric")
                    _LastVerifyError = "Max Hours value must be numeric"
                    Return False
                End If

            End If
        Catch ex As Exception
            ' Any exception during verification, such as a missing additional box, counts as a
            ' failed check, and its message is kept for BulkImport.
            DisplayMessage("Unable to verify entry: " & ex.Message)
            _LastVerifyError = "Unable to verify entry: " & ex.Message
            Return False
        End Try
        Return True
    End Function
#End Region
#Region "Misc Routines"
    Private Sub ClearScreen()
        Try
            ' Loop thru the controls on the form and clear the appropriate ones 
            For Each ctrlControl As Control In Me.Controls
                Dim strControlType As String
                ' TypeName matches the exact type name only, so a control derived from
                ' TELTANORTextBox would not be cleared. Only direct children of the form are
                ' visited, which includes the additional-field boxes.
                strControlType = TypeName(ctrlControl)
                Select Case strControlType
                    Case "TELTANORTextBox"
                        CType(ctrlControl, TELTANORTextBox).Text = ""
                    Case Else
                        'nothing for now.
                End Select
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sets enabled and visible states from Mode. In Edit and dmModeNone the navigation buttons
    ''' depend on the main form's position, so LoadData calls this again after each move.
    ''' </summary>
    Private Sub EnableDisableFields()
        Try
            Select Case Mode
                Case TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeAdd
                    'Enable every textbox on the form and hide the navigation-related controls
                    DisableEnableAllTextBoxes(True)
                    cboSiblings.Visible = False
                    lblSiblings.Visible = False
                    tslAudit.Visible = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuBulkImport.Enabled = True
                    tsbBulkImport.Enabled = True
                    mnuFirst.Enabled = False
                    tsbFirst.Enabled = False
                    mnuPrevious.Enabled = False
                    tsbPrevious.Enabled = False
                    mnuNext.Enabled = False
                    tsbNext.Enabled = False
                    mnuLast.Enabled = False
                    tsbLast.Enabled = False
                    mnuClear.Enabled = True
                    tsbClear.Enabled = True
                Case TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeEdit
                    'Disable those textboxes that cannot be modified
                    DisableEnableAllTextBoxes(True)
                    ' The code is the record key, so it stays locked while editing; only name,
                    ' abbreviation and the additional fields can change.
                    txtCode.Enabled = False
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuBulkImport.Enabled = False
                    tsbBulkImport.Enabled = False
                    ' First and Previous are off on the first row of the main grid, and Next and
                    ' Last are off on its last row.
                    mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow
                    tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow
                Case TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeNone
                    'we disable every control on the form when the form is not in any mode for update
                    'in general though this would happen in a simple query, a form in this mode would have been
                    'no access
                    DisableEnableAllTextBoxes(False)
                    'Set the appropriate controls to disabled
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuBulkImport.Enabled = False
                    tsbBulkImport.Enabled = False
                    mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow
                    tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow
            End Select
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sets Enabled on every direct child of the form whose type name is exactly that of the custom
    ''' text box, which includes the run-time additional boxes.
    ''' </summary>
    Private Sub DisableEnableAllTextBoxes(ByVal pblnEnable As Boolean)
        Try
            For Each ctrlControl As Control In Me.Controls
                Dim strControlType As String
                strControlType = TypeName(ctrlControl)
                Select Case strControlType
                    Case "TELTANORTextBox"
                        ctrlControl.Enabled = pblnEnable
                    Case Else
                        'nothing for now.
                End Select
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Shows the mode's display text on the status strip. For dmModeNone it also clears Dirty,
    ''' which in that mode is forced false anyway.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
        Try
            ' Set the statusstrip's data access mode panel .. 
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception
        End Try
        If datamode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeNone Then
            'If the mode is set to none, (in general could also be a readonly) we hide the dirtypanel label
            'as dirty shouldn't be set to true for the form.
            Dirty = False
        End If
    End Sub
    ''' <summary>
    ''' Must run before anything that reads _SSManager, which is why the Load handler calls it
    ''' first.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        'Set up the statusstrip for the forms. StatusStrip is docked higher up than the regular toolstrip, thereby 
        'imparting the statusstrip more priority
        _SSManager = New TELTANORStatusStripManager(Me)
        ' Statustrip panels are in the following order : [chkNumber][chkPageNumber][chkRecordNumber][chkDirtyPanel][chkDataAccessMode][chkCurrentUser][chkCurrentDI][chkCurrentYear][chkPrinter]
        ' To display the appropriate information on the statusstrip, set the value of chkNumber and so on, as required. For example the TELTANORDataEntry sets these values to false
        ' This order is critical only so much as you should be aware of this when supplying any arguments to the method as all arguments have a particular display of name and value.
        ' If some only arguments are to be given, specify the value name and value. All others that are not part of the function signature will have the default values specified.
        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, Nothing, Mode)
        ' Sends the statusstrip to the front so that it displays properly.
        ssStatus.BringToFront()
        ' Setting up the look for the caption
        SetupFormCaption(Me, msmfMasterFile.Masterfile.Name.Trim, EntryPoint._mainForm.CurDi & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub
    Private Sub SetupIcons()
        ' Each icon is loaded by key and turned into a bitmap, and the matching menu item and
        ' toolbar button share it. The tooltips name shortcut keys; no key handling appears in
        ' this file.
        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")
        mnuSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.ToolTipText = "Save - [F9]"

        mnuExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        tsbExit.ToolTipText = "Close/Cancel - [F12]"
        tsbExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap


        mnuClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        tsbClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap

        mnuBulkImport.Image = TELTANORGlobal.GetTELTANORIcon("icoQUICKADD24").ToBitmap
        tsbBulkImport.ToolTipText = "Bulk Import - [Ctrl + Shift + F8]"
        tsbBulkImport.Image = TELTANORGlobal.GetTELTANORIcon("icoQUICKADD24").ToBitmap

        mnuDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap

        mnuFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap
        tsbFirst.ToolTipText = "First - [Shift + F5]"
        tsbFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap

        mnuNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap
        tsbNext.ToolTipText = "Next - [F6]"
        tsbNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap

        mnuPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        tsbPrevious.ToolTipText = "Previous - [F5]"
        tsbPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap

        mnuLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap
        tsbLast.ToolTipText = "Last - [Shift + F6]"
        tsbLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap

        mnuPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap

    End Sub
    ''' <summary>
    ''' Builds _Siblings from fixed-width strings and binds it to the combo. Characters 1 to 30 are
    ''' the key and 31 to 60 the name. For example, "A1" padded to 30 followed by "Alpha" gives key
    ''' "A1" and description "A1 - Alpha".
    ''' </summary>
    Private Sub LoadDropdownValues(ByRef pstrSibs() As String)
        Try
            ' Later on we could send the data in with a pipe separating keys, so all I will do here is split the datarows on the the pipe and assign them to the Value and Member fields
            _FormLoading = True
            _Siblings = New DataTable
            With _Siblings
                .Clear()
                .Columns.Add("Key", System.Type.GetType("System.String"))
                .Columns.Add("Description", System.Type.GetType("System.String"))
                Dim drSibling As DataRow
                ' An empty array has UBound -1, so no rows are added.
                For ix As Integer = 0 To UBound(pstrSibs)
                    Dim rstrSibling As String
                    rstrSibling = pstrSibs(ix)
                    drSibling = .NewRow
                    drSibling("Key") = Trim(Mid(rstrSibling, 1, 30))
                    drSibling("Description") = RTrim(Mid(rstrSibling, 1, 30)) & " - " & RTrim(Mid(rstrSibling, 31, 30))
                    .Rows.Add(drSibling)
                Next
            End With
            With Me.cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    ' Selects the record the main form had selected. When the record's code is
                    ' blank, the first sibling is selected instead; if that index doesn't exist,
                    ' the inner Catch ignores the error.
                    If (Trim(msmfMasterFile.code) <> "") Then
                        .SelectedValue = Trim(msmfMasterFile.code)
                    Else
                        .SelectedIndex = 0
                    End If
                Catch ex As Exception
                End Try
            End With
        Catch ex As Exception
        Finally
            _FormLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' Copies msmfMasterFile into the controls with surrounding spaces trimmed. It always ends by
    ''' clearing Dirty and refreshing the enabled states, even when the record is Nothing or an
    ''' error occurs.
    ''' </summary>
    Private Sub LoadData()
        Try
            _FormLoading = True ' We are starting to populate the data on the form
            If Not msmfMasterFile Is Nothing Then
                With msmfMasterFile
                    txtCode.Text = Trim(.code)
                    txtName.Text = Trim(.name)
                    txtAbbrev.Text = Trim(.Abbr)
                    ' The audit label is built from the record's audit ID, date and time by
                    ' CreateAuditInfo.
                    tslAudit.Text = CreateAuditInfo(.AuditID, .AuditDate, .AuditTime)
                    If .Masterfile.HasAdditionalFields Then
                        Try
                            For dx As Integer = 0 To .NumberOfAdditionalFields - 1
                                Dim txt As TELTANORTextBox
                                txt = TryCast(FindControlByName(Me, "txtAdditional" & CStr(dx)), TELTANORTextBox)
                                ' Each box gets the stored value of the same index. A missing box
                                ' throws, which stops filling the remaining boxes.
                                txt.Text = .GetAddlDataRec(dx).value
                            Next
                        Catch Ex As Exception

                        End Try
                    End If


                End With
            End If
        Catch ex As Exception
        Finally
            ' Runs after _FormLoading is still true for the fills above, so those fills never set
            ' Dirty. Clearing the flag here makes the loaded record count as unchanged.
            Dirty = False
            _FormLoading = False
            EnableDisableFields()
        End Try
    End Sub
    ''' <summary>
    ''' Formats an audit stamp as ID, date and hours:minutes. For example, ID "AB  " and time "1435"
    ''' give "AB-", then the date from getMMDDYYYYDateFromDate, then "-14:35". Any error yields an
    ''' empty string.
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As DateTime, ByVal strTime As String) As String
        Dim strAudit As String = ""
        Try
            strAudit = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & Mid(strTime, 1, 2) & ":" & Mid(strTime, 3, 2)

        Catch ex As Exception
        End Try

        Return strAudit
    End Function
    ''' <summary>
    ''' Writes to the status label used for progress and validation messages. An empty string clears
    ''' it.
    ''' </summary>
    Private Sub DisplayMessage(ByVal pstrMessage As String)
        Try
            If Me.tslStatus Is Nothing Then Exit Sub
            Me.tslStatus.Text = pstrMessage
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Attached in the constructor to every run-time additional box. It follows the same rules as
    ''' the designer text boxes: no dirty flag while loading or in dmModeNone.
    ''' </summary>
    Private Sub AdditionalFieldsChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If _FormLoading Then Exit Sub
            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dmModeNone Then Exit Sub
            Dirty = True
        Catch ex As Exception
        End Try
    End Sub
#End Region
End Class
