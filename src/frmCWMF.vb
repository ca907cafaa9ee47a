' Edits one master file record, an M_CRED_MASTERS header plus numbered description lines of up to
' 60 characters, chosen from the grid on _mainForm, and sends adds, updates and deletes back
' through ComplexMasterFileData.SaveRecord. GetComplicatedMasterFileRecord asks the server for the
' record keyed by the grid's current row, splits the reply into the header and 62-character
' description rows, and Setdata copies them onto the controls. On save the comments box is wrapped
' into lines by LoadCommentsIntoArray, numbered by PopulateExpDescArray and joined to the header
' by GetData. Navigation buttons and the sibling combo box move _mainForm's grid first and then
' reload; _FormLoading keeps the combo's change handler from fetching a second time, and Dirty
' guards each step that would drop unsaved edits.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.TELTANORNetBase.SQLConstAndStruc
Imports TELTANORSystem.TELTANORNetBase.Numbers
Imports TELTANORSystem.TELTANORNetBase.DateTimeManagement
Imports TELTANORSystem.TELTANORNetBase.STRING_ROUTINES
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.TELTANORNetBase.GlobalServerCalls
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.TELTANORNetBase.SaveCustomSettings
Imports TELTANORSystem.GUI.Controls
Partial Public Class frmCWMF
    Implements _IComplicatedMasterFile
    ''' <summary>
    ''' Its SecurityID is sent as MFID when fetching and, padded to four characters, as the
    ''' masterfile ID when saving; assigning it also builds Title.
    ''' </summary>
    Private _MasterFile As CMasterfile
    Private _SSManager As TELTANORStatusStripManager
    Private _Mode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE
    Private _Dirty As Boolean
    Private _MyTitle As String
    Shared _IsProcessing As Boolean
    Shared _SearchSocket As TELTANORSocketProxy
    ''' <summary>
    ''' Set to True while code fills controls or changes the combo selection, so
    ''' cboSiblings_SelectedIndexChanged returns early instead of loading a record a second time.
    ''' </summary>
    Private _FormLoading As Boolean = False 'Has loading been completed?
    Private _ModeAddNoPreload As Boolean = False
    Private _InitialRow As Integer
    Private msmfMasterFile As SimpleMasterFileData
    Private _LastVerifyError As String = "" 'Holds error from verify routine
    ''' <summary>
    ''' Rows of Key and Description built by LoadSiblings; bound to cboSiblings and searched by
    ''' SaveData to reject an added code that already exists.
    ''' </summary>
    Private _Siblings As DataTable
    Private _CurrentFormat As String = "" 'Current upload format
    ''' <summary>
    ''' Header of the record on screen. Replaced by a fresh instance on each fetch and filled from
    ''' the controls on each save, so fields the form does not show (audit data, flags) carry over
    ''' from the last fetch.
    ''' </summary>
    Private mCredMasters As M_CRED_MASTERS = New M_CRED_MASTERS
    ''' <summary>
    ''' Description rows: after a fetch one slot per 62-character row of the reply, after
    ''' PopulateExpDescArray 97 slots where slot 0 is left at its default and slots 1 to 96 hold the
    ''' wrapped lines.
    ''' </summary>
    Private mCredExpDesc() As D_CRED_EXP_DESC
    ''' <summary>
    ''' Output of LoadCommentsIntoArray, one wrapped comment line per entry, read by
    ''' PopulateExpDescArray.
    ''' </summary>
    Private strHoldArray() As String
    ''' <summary>
    ''' True only during tsbDelete_Click; makes SaveData send a delete instead of an add or update.
    ''' </summary>
    Private _boofromDelete As Boolean = False

    ''' <summary>
    ''' Whether the controls differ from the last loaded or saved record. Setting it also shows "*"
    ''' or nothing in the status strip panel named DirtyPanel.
    ''' </summary>
    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(value As Boolean)
            Try
                ' With no mode nothing can be saved, so the form is never reported as changed.
                If Mode = DATA_FORM_MODE.ModeNone Then
                    value = False
                End If

                _Dirty = value
                If _SSManager IsNot Nothing Then
                    ' The panel exists only after SetUpStatusStrips has run; before that
                    ' _SSManager is Nothing and only the field changes. Any error here is
                    ' swallowed.
                    If _SSManager.UpperStatusStrip.Items.Item("DirtyPanel") IsNot Nothing Then
                        If _Dirty Then
                            _SSManager.UpperStatusStrip.Items.Item("DirtyPanel").Text = "*"
                        Else
                            _SSManager.UpperStatusStrip.Items.Item("DirtyPanel").Text = ""
                        End If

                    End If
                End If
            Catch ex As Exception

            End Try
        End Set

    End Property
    Public Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(value As String)
            _MyTitle = value
        End Set
    End Property
    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return _ModeAddNoPreload
        End Get
        Set(value As Boolean)
            _ModeAddNoPreload = value
        End Set
    End Property
    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(value As Integer)
            _InitialRow = value
        End Set
    End Property
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(value As CMasterfile)
            _MasterFile = value
            ' Title changes only when SecurityID is set. Example: Description "Pay " and
            ' SecurityID "AB " give "Pay (AB)".
            If value.SecurityID IsNot Nothing Then
                Title = Trim(value.Description) + " (" + Trim(value.SecurityID) + ")"
            End If

        End Set
    End Property
    Friend Property Mode() As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(value As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
            _Mode = value
        End Set
    End Property
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' In Add or Edit mode with unsaved changes, answering No cancels the close. The form settings
    ''' are saved whether or not the close is cancelled.
    ''' </summary>
    Private Sub frmCWMF_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If Dirty Then
            If Mode = DATA_FORM_MODE.ModeEdit OrElse Mode = DATA_FORM_MODE.ModeAdd Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." + vbNewLine + "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    e.Cancel = True
                End If
            End If
        End If
        'Save the current form configuration
        SaveSettings()

    End Sub

    Private Sub frmCWMF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Settings are loaded before the status strips and icons are set up and before any record
        ' is fetched.
        Me.LoadSettings()

        SetUpStatusStrips()
        SetupIcons()
        ' In Add mode with preloading, the record at the grid's current row is fetched as a
        ' starting point; Setdata then keeps code, name and abbreviation empty but copies the lock
        ' flag and comments, hence the label change.
        If Mode = DATA_FORM_MODE.ModeAdd AndAlso ModeAddNoPreload = False Then
            lblSiblings.Text = "Using Code:"
        End If
        ' Fetches in every case except Add mode with ModeAddNoPreload set, where the form starts
        ' empty.
        If Mode <> DATA_FORM_MODE.ModeAdd OrElse ModeAddNoPreload = False Then
            GetComplicatedMasterFileRecord()
        End If

        ' Also run at the end of GetComplicatedMasterFileRecord; repeated here so the
        ' Add-without-preload path, which skips the fetch, still sets the controls.
        EnableDisableFields()

    End Sub
    Private Sub tsbSave_Click(sender As Object, e As EventArgs) Handles tsbSave.Click, mnuSave.Click
        ' The wait cursor serves as a busy flag: a second click while an action is running is
        ' ignored. Each handler resets it in Finally, including on an early Exit Sub.
        If Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Cursor = Cursors.WaitCursor
            If Mode <> DATA_FORM_MODE.ModeNone Then
                DisplayMessage("")
                ' SaveData reports its own outcome through DisplayMessage, so its return value is
                ' not checked here.
                SaveData()
            End If
        Catch ex As Exception

        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbExit_Click(sender As Object, e As EventArgs) Handles tsbExit.Click, mnuExit.Click
        If Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If

        Try
            Cursor = Cursors.WaitCursor
            ' Closing raises FormClosing, which may cancel it if the user keeps unsaved changes.
            Me.Close()
        Catch ex As Exception

        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub tsbClear_Click(sender As Object, e As EventArgs) Handles tsbClear.Click, mnuClear.Click
        If Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Cursor = Cursors.WaitCursor
            ' ClearScreen changes text boxes, which raises TextChanged and marks the form dirty.
            ClearScreen()
        Catch ex As Exception

        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles tsbDelete.Click, mnuDelete.Click
        If Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Cursor = Cursors.WaitCursor
            ' The flag is read only inside SaveData and cleared right after it returns, whatever
            ' the result. SaveData still runs VerifyData first, so a delete needs a non-empty code
            ' and name on screen.
            _boofromDelete = True
            SaveData()
            _boofromDelete = False
        Catch ex As Exception

        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern is used by Previous, Next and Last: confirm abandoning changes, move the grid
    ''' on _mainForm, select the returned code in the combo and fetch that record.
    ''' </summary>
    Private Sub tsbFirst_Click(sender As Object, e As EventArgs) Handles tsbFirst.Click, mnuFirst.Click
        If Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.ModeEdit OrElse Mode = DATA_FORM_MODE.ModeAdd Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." + vbNewLine + "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            ' Keeps the SelectedValue change below from triggering
            ' cboSiblings_SelectedIndexChanged, which would fetch the same record again.
            _FormLoading = True

            ' Returns the code of the row moved to; an empty or blank result means nothing is
            ' loaded and the screen stays as it was.
            Dim strCode As String = _mainForm.GoToFirstRow(1)
            If strCode.Trim <> "" Then
                cboSiblings.SelectedValue = strCode
                'Retreive the record
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' As tsbFirst_Click, moving the grid one row back.
    ''' </summary>
    Private Sub tsbPrevious_Click(sender As Object, e As EventArgs) Handles tsbPrevious.Click, mnuPrevious.Click
        If Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.ModeEdit OrElse Mode = DATA_FORM_MODE.ModeAdd Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." + vbNewLine + "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            _FormLoading = True
            Dim strCode As String = _mainForm.GoToPreviousRow(1)
            If strCode.Trim <> "" Then
                cboSiblings.SelectedValue = strCode
                'Retreive the record
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
            _FormLoading = False
        End Try

    End Sub
    ''' <summary>
    ''' As tsbFirst_Click, moving the grid one row forward.
    ''' </summary>
    Private Sub tsbNext_Click(sender As Object, e As EventArgs) Handles tsbNext.Click, mnuNext.Click
        If Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.ModeEdit OrElse Mode = DATA_FORM_MODE.ModeAdd Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." + vbNewLine + "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            _FormLoading = True
            Dim strCode As String = _mainForm.GoToNextRow(1)
            If strCode.Trim <> "" Then
                cboSiblings.SelectedValue = strCode
                'Retreive the record
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' As tsbFirst_Click, moving the grid to its last row.
    ''' </summary>
    Private Sub tsbLast_Click(sender As Object, e As EventArgs) Handles tsbLast.Click, mnuLast.Click
        If Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.ModeEdit OrElse Mode = DATA_FORM_MODE.ModeAdd Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." + vbNewLine + "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            _FormLoading = True
            Dim strCode As String = _mainForm.GoToLastRow(1)
            If strCode.Trim <> "" Then
                cboSiblings.SelectedValue = strCode
                'Retreive the record
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub
    Private Sub tsbPrintScreen_Click(sender As Object, e As EventArgs) Handles tsbPrintScreen.Click, mnuPrintScreen.Click
        If Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Cursor = Cursors.WaitCursor
            ' Prints an image of this form; any error is ignored.
            TELTANORSystem.TELTANORNetBase.TELTANORFormPrinter.PrintForm(Me, True, True)
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Runs only for user selections: programmatic changes made while _FormLoading is True return
    ''' at once, and in Add mode choosing a code does not replace the entry being made.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSiblings.SelectedIndexChanged
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            If _FormLoading Then Exit Sub
            Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.ModeAdd Then
                Exit Sub
            End If
            If Mode = DATA_FORM_MODE.ModeEdit OrElse Mode = DATA_FORM_MODE.ModeAdd Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." + vbNewLine + "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            'Go index to selected code
            Dim mloIndex As Integer = 0
            ' Moves _mainForm's grid to the chosen code first, because
            ' GetComplicatedMasterFileRecord reads the key from the grid's current row, not from
            ' the combo.
            _mainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString(), mloIndex)
            'Retreive the record
            GetComplicatedMasterFileRecord()
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Errors while saving the window layout are ignored so that closing is never blocked by them.
    ''' </summary>
    Private Sub SaveSettings()
        Try
            Dim mloform As Form = Me
            TELTANORSystem.TELTANORNetBase.SaveCustomSettings.SaveFormSettings(mloform, "")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Errors while restoring the window layout are ignored; the form then opens with its designer
    ''' layout.
    ''' </summary>
    Private Sub LoadSettings()
        Try
            Dim mloform As Form = Me
            TELTANORSystem.TELTANORNetBase.SaveCustomSettings.LoadFormSettings(mloform, 890, 700, "")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when verification passes, an added code is not a duplicate and SaveRecord
    ''' reports success; the status strip shows "Add complete.", "Delete complete." or "Update
    ''' complete." accordingly.
    ''' </summary>
    Private Function SaveData() As Object Implements _IComplicatedMasterFile.Save
        Try
            Dim mlstrData As String
            'If there is no current mode then nothing can be saved
            If Mode = DATA_FORM_MODE.ModeNone Then
                Return False
            End If
            'If data does not verify false
            Dim mlstrErrMessage As String = ""
            If Not VerifyData(mlstrErrMessage) Then
                Return False
            End If
            'var to store records we find
            Dim mlrowData() As DataRow
            If Mode = DATA_FORM_MODE.ModeAdd Then
                ' DataTable.Select filter on the trimmed code with single quotes doubled, so a
                ' code O'NEIL becomes the filter Key = 'O''NEIL'.
                mlrowData = _Siblings.Select("Key = '" + Replace(Trim(txtCode.Text), "'", "''") + "'")
                If mlrowData IsNot Nothing Then
                    If mlrowData.Length > 0 Then
                        DisplayMessage(txtCode.Text + " already exists")
                        txtCode.Focus()
                        Return False
                    End If
                End If
            End If
            'Load the currentmasterfile.Data with data from the form
            With mCredMasters
                .CrmCode = txtCode.Text
                .CrmNameAbbr = qtxtAbbr.Text
                .CrmName = txtName.Text
                ' The lock check box is stored as "Y" or "N"; Setdata treats any value other than
                ' "Y" as unchecked.
                .CrmLockNameFlag = IIf(qchkLock.Checked = True, "Y", "N").ToString()
                'set blanks
                If .CrmAutoLoadFlag Is Nothing Then .CrmAutoLoadFlag = ""
                If .CrmLockNameFlag Is Nothing Then .CrmLockNameFlag = ""
                If .CrmRfuFlag Is Nothing Then .CrmRfuFlag = ""
                ' The record type is fixed to "RE" and the same prefix starts MFKey below.
                .CrmType = "RE"
            End With

            ' add the long description here
            Call PopulateExpDescArray(Me.txtComments.Text)


            Dim mloOptions As GlobalServerCalls.MFOption
            ' Add or update follows the mode; a delete request overrides both.
            If Mode = DATA_FORM_MODE.ModeAdd Then
                mloOptions = MFOption.MF_OPTION_ADD
            Else
                mloOptions = MFOption.MF_OPTION_UPDATE
            End If
            If _boofromDelete = True Then
                mloOptions = MFOption.MF_OPTION_DELETE
            End If

            Dim mlsmfMasterfile As ComplexMasterFileData = New ComplexMasterFileData()
            ' Field widths sent to the server: ID padded right to 4 characters, district and year
            ' padded left with zeros to 2, for example "5" becomes "05".
            mlsmfMasterfile.mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " "c)
            mlsmfMasterfile.mstrDistrict = UserDiNo.PadLeft(2, "0"c)
            mlsmfMasterfile.mstrFY = UserYear.PadLeft(2, "0"c)
            mlsmfMasterfile.code = txtCode.Text
            mlsmfMasterfile.MFKey = "RE" & txtCode.Text
            mlsmfMasterfile.mstrRecordToSave = GetData()
            ' On failure the mode, the data and Dirty are left unchanged so the user can retry.
            If Not mlsmfMasterfile.SaveRecord(mloOptions, MasterFile, Me) Then
                Return False
            End If
            If Mode = DATA_FORM_MODE.ModeAdd Then
                DisplayMessage("Add complete.")
            Else
                If _boofromDelete = True Then
                    DisplayMessage("Delete complete.")
                Else
                    DisplayMessage("Update complete.")
                End If
            End If
            ' Marks the screen as matching the stored record so navigation and closing no longer
            ' ask to abandon changes.
            Dirty = False
            Return True
        Catch ex As Exception
            ' Every failure returns False. An unexpected error is shown through DisplayMessage.
            DisplayMessage("Save failed: " + ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Builds the save string: the header text from mCredMasters, then for each description slot
    ''' with text a 2-digit sequence and the text padded to 60. Example: with three comment lines
    ''' the result is the header followed by 3 × 62 = 186 characters.
    ''' </summary>
    Private Function GetData() As String
        Dim mlstrHoldString As String

        ' The header layout depends on the server's data type, which
        ' GetComplicatedMasterFileRecord also uses when reading it back.
        mlstrHoldString = mCredMasters.AsString(_MySocketProxy.ServerDataType)
        'Loop thru the array
        For x As Integer = 0 To 96
            Try
                ' Slots whose CdedDesc is Nothing, such as slot 0 and any slot beyond the last
                ' line, add nothing; an error on one slot is swallowed and that slot skipped.
                If mCredExpDesc(x).CdedDesc IsNot Nothing Then
                    mlstrHoldString = mlstrHoldString + mCredExpDesc(x).CdedSeqNo.ToString.PadLeft(2, "0"c)
                    mlstrHoldString = mlstrHoldString + mCredExpDesc(x).CdedDesc.ToString.PadRight(60, " "c)
                End If
            Catch e As Exception

            End Try
        Next
        Return mlstrHoldString
    End Function
    ''' <summary>
    ''' Resets the description slots and, when the text is not blank, fills slots 1 onward from the
    ''' wrapped lines. Blank text leaves every slot empty, so the save carries no description rows.
    ''' </summary>
    Private Sub PopulateExpDescArray(ipExpDesc As String)
        ' ReDim with 96 gives 97 slots, 0 to 96, matching the loop bounds in GetData.
        ReDim mCredExpDesc(96)
        'load the data to the array
        If Trim(ipExpDesc) <> "" Then
            Call LoadCommentsIntoArray()
            For iCtr As Integer = LBound(strHoldArray) To UBound(strHoldArray)
                ' At most 96 lines are kept; lines past index 95 in strHoldArray are dropped.
                If iCtr > 95 Then Exit For
                mCredExpDesc(iCtr + 1) = New D_CRED_EXP_DESC
                With mCredExpDesc(iCtr + 1)
                    ' Line index 0 becomes sequence "1", written by GetData as "01".
                    .CdedSeqNo = (iCtr + 1).ToString()
                    .CdedDesc = strHoldArray(iCtr)
                End With
            Next
        End If

    End Sub
    ''' <summary>
    ''' Reads txtComments directly; the text passed to PopulateExpDescArray is only used there to
    ''' decide whether to call this.
    ''' </summary>
    Private Function LoadCommentsIntoArray() As String
        Dim strHold As String
        Dim strLine As String = ""
        Dim intLine As Integer = 0
        Dim lngLineLength As Long = 0
        Dim strTmp As String
        Dim blnProcess As Boolean = False
        Dim X As Integer
        Dim d As Integer
        Dim strNextPart As String
        ReDim strHoldArray(0)

        strHold = txtComments.Text
        intLine = 0
        lngLineLength = 0
        ' Turns txtComments.Text into strHoldArray, one entry per stored description line of at
        ' most 60 characters. A CR ends the current line, LF is ignored, and text longer
        ' than 60 wraps at the last space. The return value is always an empty string; callers
        ' read strHoldArray instead.
        For X = 1 To Len(strHold)
            'Pick out one character at a time
            strTmp = Mid(strHold, X, 1)
            'See if we have to treat this as a line
            If strTmp = vbCr Then
                ' A CR ends the line only if at least two characters follow it. Text saved by
                ' Setdata ends with CR LF, so the final CR is not used here and the last line is
                ' added after the loop instead; this avoids an extra empty entry.
                If Len(strHold) - X > 1 Then
                    blnProcess = True
                End If
            ElseIf strTmp = vbLf Then

            Else
                strLine = strLine + strTmp
                lngLineLength = lngLineLength + 1
            End If

            strNextPart = ""

            ' A line reaches 61 characters only one character at a time, so this runs when exactly
            ' one character too many has been added.
            If lngLineLength > 60 Then
                ' Finds the last space to wrap at; a space at position 61 itself counts.
                d = InStrRev(strLine, " ")
                If d = 0 Then
                    ' No space: the line is cut hard after 60 characters and character 61 starts
                    ' the next line.
                    strNextPart = Mid(strLine, 61, 1)
                    strLine = Mid(strLine, 1, 60)
                    blnProcess = True
                Else
                    ' Example: with the last space at position 50, characters 51 to 61 (11 of
                    ' them) move to the next line and the stored line keeps characters 1 to 50,
                    ' including the space.
                    strNextPart = Mid(strLine, d + 1, 61 - d)
                    strLine = Mid(strLine, 1, Math.Min(d, 60))
                    blnProcess = True
                End If
            End If

            If blnProcess = True Then

                ' Empty lines from consecutive CRs are stored as empty entries and so become empty
                ' description rows.
                ReDim Preserve strHoldArray(intLine)
                strHoldArray(intLine) = strLine
                intLine = intLine + 1
                lngLineLength = 0
                blnProcess = False
                strLine = ""
            End If

            ' The carried-over text starts the next line with its length, so wrapping continues to
            ' count correctly.
            If BlankStringValue(strNextPart) = False Then
                strLine = strNextPart
                lngLineLength = Len(strNextPart)
            End If

        Next X

        ' Stores whatever text followed the last processed break; a final part made only of spaces
        ' is dropped.
        If BlankStringValue(strLine) = False Then
            ReDim Preserve strHoldArray(intLine)
            strHoldArray(intLine) = strLine
            intLine = intLine + 1
        End If

        Dim strData As String
        strData = ""
        LoadCommentsIntoArray = strData
    End Function
    ''' <summary>
    ''' True for Nothing, an empty string or only spaces, since Trim turns each of these into a
    ''' zero-length string.
    ''' </summary>
    Public Function BlankStringValue(strValue As String) As Boolean
        Dim blnResult As Boolean = False
        If Len(Trim(strValue)) < 1 Then
            blnResult = True
        End If

        Return blnResult
    End Function
    ''' <summary>
    ''' Only the code and name are required. The check is on length, so a value of spaces passes.
    ''' The first missing field gets focus and a status message.
    ''' </summary>
    Private Function VerifyData(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        Try
            If txtCode.Text.Length = 0 Then
                DisplayMessage("Code is required")
                txtCode.Focus()
                Return False
            End If
            If txtName.Text.Length = 0 Then
                DisplayMessage("Name is required")
                txtName.Focus()
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    Private Sub ClearScreen()
        Try
            ' Only direct children of the form are visited. txtComments inside grpLongPV and the
            ' lock check box are cleared after the loop. Clearing text boxes marks the form dirty.
            For Each ctl As Control In Controls
                Select Case TypeName(ctl)
                    Case "TELTANORTextBox"
                        ctl.Text = ""
                    Case "TELTANORComboBox"
                        Dim qso As TELTANORComboBox
                        qso = CType(ctl, TELTANORComboBox)
                        Try
                            ' Setting an empty value can throw for a bound combo box; the error is
                            ' ignored for that control so the loop continues.
                            qso.SelectedValue = ""
                        Catch ex As Exception
                        End Try
                    Case Else

                End Select
            Next
            txtComments.Text = ""
            qchkLock.Checked = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sets only the controls each mode needs; anything not set in a branch keeps the state the
    ''' designer or an earlier call gave it.
    ''' </summary>
    Private Sub EnableDisableFields()
        Try
            Select Case Mode
                ' A new record has no grid position and nothing stored to delete, so navigation
                ' and delete are off and the code can be typed.
                Case DATA_FORM_MODE.ModeAdd
                    tslAudit.Visible = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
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
                    txtCode.Enabled = True
                ' The code is the record key and cannot change while editing; navigation follows
                ' the grid position on _mainForm.
                Case DATA_FORM_MODE.ModeEdit
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not _mainForm.OnFirstRow()
                    tsbFirst.Enabled = Not _mainForm.OnFirstRow()
                    mnuPrevious.Enabled = Not _mainForm.OnFirstRow()
                    tsbPrevious.Enabled = Not _mainForm.OnFirstRow()
                    mnuNext.Enabled = Not _mainForm.OnLastRow()
                    tsbNext.Enabled = Not _mainForm.OnLastRow()
                    mnuLast.Enabled = Not _mainForm.OnLastRow()
                    tsbLast.Enabled = Not _mainForm.OnLastRow()
                    txtCode.Enabled = False
                ' Read-only view: every control except tool strips and menu strips is disabled,
                ' leaving only navigation, print and exit usable.
                Case DATA_FORM_MODE.ModeNone
                    mnuSave.Enabled = False
                    tsbSave.Enabled = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not _mainForm.OnFirstRow()
                    tsbFirst.Enabled = Not _mainForm.OnFirstRow()
                    mnuPrevious.Enabled = Not _mainForm.OnFirstRow()
                    tsbPrevious.Enabled = Not _mainForm.OnFirstRow()
                    mnuNext.Enabled = Not _mainForm.OnLastRow()
                    tsbNext.Enabled = Not _mainForm.OnLastRow()
                    mnuLast.Enabled = Not _mainForm.OnLastRow()
                    tsbLast.Enabled = Not _mainForm.OnLastRow()

                    For Each mobj As Control In Controls
                        If TypeOf (mobj) Is ToolStrip Then
                            Continue For
                        End If
                        If TypeOf (mobj) Is MenuStrip Then
                            Continue For
                        End If
                        mobj.Enabled = False
                    Next
            End Select
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Shows the mode's name in the status strip; a failure there is ignored. Leaving to no mode
    ''' also clears Dirty.
    ''' </summary>
    Private Sub SetFormMode(datamode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
        Try
            _SSManager.DataAccessModePanel.Text = modGlobal.ModeString(datamode)
        Catch ex As Exception

        End Try
        If datamode = DATA_FORM_MODE.ModeNone Then
            Dirty = False
        End If
    End Sub
    ''' <summary>
    ''' Creates the status strip manager that the Dirty setter, DisplayMessage and SetFormMode write
    ''' to, so it must run before those can show anything.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me)

        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, TELTANORStatusStripMode.Complex, Mode)

        ssStatus.BringToFront()
        ' Caption uses the title, the user's district number and the current district's name.
        SetupFormCaption(Me, _MyTitle, TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo + " - " + CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub
    Private Sub SetupIcons()
        Icon = GetTELTANORIcon("icoQSSPERSONNEL24")
        mnuSave.Image = GetTELTANORIcon("icoDISJ24").ToBitmap()
        tsbSave.Image = GetTELTANORIcon("icoDISJ24").ToBitmap()
        tsbSave.ToolTipText = "Save - [F9]"


        mnuExit.Image = GetTELTANORIcon("icoEXITS24").ToBitmap()
        tsbExit.ToolTipText = "Close/Cancel - [F12]"
        tsbExit.Image = GetTELTANORIcon("icoEXITS24").ToBitmap()

        mnuClear.Image = GetTELTANORIcon("icoERASE24").ToBitmap()
        tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        tsbClear.Image = GetTELTANORIcon("icoERASE24").ToBitmap()

        mnuDelete.Image = GetTELTANORIcon("icoDELETE24").ToBitmap()
        tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        tsbDelete.Image = GetTELTANORIcon("icoDELETE24").ToBitmap()

        mnuFirst.Image = GetTELTANORIcon("icoSTART24").ToBitmap()
        tsbFirst.ToolTipText = "First - [Shift + F5]"
        tsbFirst.Image = GetTELTANORIcon("icoSTART24").ToBitmap()

        mnuNext.Image = GetTELTANORIcon("icoNEXT24").ToBitmap()
        tsbNext.ToolTipText = "Next - [F6]"
        tsbNext.Image = GetTELTANORIcon("icoNEXT24").ToBitmap()

        mnuPrevious.Image = GetTELTANORIcon("icoPREVIOUS24").ToBitmap()
        tsbPrevious.ToolTipText = "Previous - [F5]"
        tsbPrevious.Image = GetTELTANORIcon("icoPREVIOUS24").ToBitmap()

        mnuLast.Image = GetTELTANORIcon("icoLAST24").ToBitmap()
        tsbLast.ToolTipText = "Last - [Shift + F6]"
        tsbLast.Image = GetTELTANORIcon("icoLAST24").ToBitmap()

        mnuPrintScreen.Image = GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap()
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap()


    End Sub
    ''' <summary>
    ''' Returns "ID-date-time" for the audit label, or an empty string if any part fails. The time
    ''' integer is padded to 8 digits before formatting, so 93015 becomes "00093015".
    ''' </summary>
    Friend Function CreateAuditInfo(strID As String, strDate As Date, strTime As Integer) As String
        Dim result As String

        result = ""

        Try
            result = strID.Trim + "-" + getMMDDYYYYDateFromDate(strDate) + "-" + GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))
        Catch ex As Exception

        End Try


        Return result

    End Function
    ''' <summary>
    ''' Writes to the status label; does nothing if the label is not created yet.
    ''' </summary>
    Private Sub DisplayMessage(pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            If tslStatus Is Nothing Then
                Exit Sub
            Else
                tslStatus.Text = pstrMessage
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loads the record at _mainForm's current grid row into mCredMasters and mCredExpDesc and
    ''' shows it; the status strip says when the server does not answer.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Try
            Dim mlrcGrid As New GlobalServerCalls.RecordCall
            Dim mlstrResult As String
            ' A fresh, empty record and description are created before the call. If the reply is
            ' not "03", or cannot be read, CrmCode stays Nothing and Setdata is skipped.
            mCredMasters = New M_CRED_MASTERS
            mCredExpDesc = New D_CRED_EXP_DESC() {}
            With mlrcGrid
                .District = UserDiNo
                .FY = UserYear
                ' The key is taken from the last grid column of the current row; an empty value
                ' gives an empty key.
                If Not IsNothing(_mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns - 1, _mainForm.qgrdMasterFileData.GetCurrentRow)) Then
                    .MFKey = _mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns - 1, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString()
                Else
                    .MFKey = ""
                End If
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With
            ' "03" marks a record returned in _LastMFRecord; "04" and any other code are shown as
            ' no response.
            mlstrResult = CallForMasterfileRecord(mlrcGrid, MFOption.MF_OPTION_GET, 0, 0)
            Select Case mlstrResult
                Case "03"
                    Try
                        'Get the record information from the response
                        mCredMasters = New M_CRED_MASTERS
                        ' The first GetSize characters of the reply hold the header; the rest are
                        ' 62-character description rows.
                        mCredMasters = mCredMasters.FromString(_LastMFRecord.Substring(0, M_CRED_MASTERS.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)
                        ' Example: a reply 124 characters longer than the header gives 2 rows.
                        ' CInt rounds the quotient, so a partial row may add or drop one.
                        Dim NoRowMF As Double = (_LastMFRecord.Length - M_CRED_MASTERS.GetSize(_MySocketProxy.ServerDataType)) / 62
                        ' ReDim gives one slot more than the row count; the loop fills slots 0 to
                        ' count minus 1 and the last stays at its default.
                        ReDim mCredExpDesc(CInt(NoRowMF))
                        Dim mlsrow As String = ""
                        For xctr As Integer = 0 To CInt(NoRowMF) - 1 Step 1

                            If _MySocketProxy.ServerDataType <> "QDBI" Then
                                ' Mid is 1-based, so row n starts at header size + 1 + 62 × n. A
                                ' prefix of spaces, 12 wide for "QDBI" and 10 otherwise, is added
                                ' before FromString parses the row.
                                mlsrow = Space(10) + Mid(_LastMFRecord, M_CRED_MASTERS.GetSize(_MySocketProxy.ServerDataType) + 1 + 62 * xctr, _LastMFRecordSize)
                            Else
                                mlsrow = Space(12) + Mid(_LastMFRecord, M_CRED_MASTERS.GetSize(_MySocketProxy.ServerDataType) + 1 + 62 * xctr, _LastMFRecordSize)
                            End If
                            mCredExpDesc(xctr) = mCredExpDesc(xctr).FromString(mlsrow, _MySocketProxy.ServerDataType)
                        Next xctr
                    Catch ex As Exception
                        DisplayMessage("Unable to read the credential master: " & ex.Message)
                    End Try
                Case "04"
                    DisplayMessage("Server did not respond")
                Case Else
                    DisplayMessage("Server did not respond")
            End Select
            ' Setdata runs only when a header was parsed; otherwise the controls keep their
            ' previous values.
            If Not IsNothing(mCredMasters.CrmCode) Then Setdata(Nothing)
        Catch ex As Exception

        End Try
        ' Runs after every fetch, successful or not, so the buttons match the grid position
        ' reached.
        EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Each entry holds the code in characters 1 to 30 and the name in 31 to 60. Example: "AB"
    ''' padded to 30 followed by "Alpha" gives Key "AB" and Description "AB - Alpha". Errors, such
    ''' as a Nothing array, are swallowed.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Try
            ' Binding and selecting below change the combo's index; this keeps that from fetching
            ' a record.
            _FormLoading = True
            _Siblings = New DataTable
            Dim mloSiblings As DataTable = _Siblings
            mloSiblings.Clear()
            mloSiblings.Columns.Add("Key", Type.GetType("System.String"))
            mloSiblings.Columns.Add("Description", Type.GetType("System.String"))
            Dim mlRowData As DataRow
            Dim i As Integer
            For i = 0 To UBound(pstrSibs)
                Dim mstrStr As String = pstrSibs(i)
                mlRowData = mloSiblings.NewRow()
                mlRowData.Item("Key") = RTrim(Mid(mstrStr, 1, 30))  'code
                mlRowData.Item("Description") = RTrim(Mid(mstrStr, 1, 30)) + " - " + RTrim(Mid(mstrStr, 31, 30)) 'name
                mloSiblings.Rows.Add(mlRowData)
            Next
            mloSiblings = Nothing
            With cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    ' Selects the code in the first grid column of the current row; if it cannot
                    ' be read or matched, the selection is left as binding set it.
                    .SelectedValue = _mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow()).ToString().Trim()
                Catch ex As Exception
                End Try
            End With
        Catch ex As Exception
        Finally
            _FormLoading = False
        End Try
    End Sub
    Public Sub RemoveARecord(pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
    End Sub
    ''' <summary>
    ''' Copies mCredMasters and mCredExpDesc onto the controls and clears Dirty. In Add mode code,
    ''' name and abbreviation are left as typed so a fetched record only supplies the other values.
    ''' </summary>
    Public Sub Setdata(pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Try
            _FormLoading = True
            With mCredMasters
                If Mode <> DATA_FORM_MODE.ModeAdd Then
                    txtName.Text = .CrmName
                    txtCode.Text = .CrmCode
                    qtxtAbbr.Text = .CrmNameAbbr
                End If
                ' Only "Y" checks the box; any other value, including Nothing, leaves it
                ' unchecked.
                qchkLock.Checked = IIf(.CrmLockNameFlag = "Y", True, False)
            End With
            'retrieve the long description info
            txtComments.Text = ""
            ' Each non-empty row is followed by a CR LF, which LoadCommentsIntoArray splits on
            ' when the record is saved again.
            For ictr As Integer = 0 To mCredExpDesc.Length - 1
                If mCredExpDesc(ictr).CdedDesc IsNot Nothing Then
                    txtComments.Text = txtComments.Text & mCredExpDesc(ictr).CdedDesc & vbNewLine
                End If
            Next


            tslAudit.Text = CreateAuditInfo(mCredMasters.CrmAuditId, mCredMasters.CrmAuditDate, mCredMasters.CrmAuditTime)

        Catch ex As Exception

        Finally
            ' Setting the controls raises their change events, which set Dirty; clearing it here
            ' afterwards makes the loaded record count as unchanged.
            Dirty = False
            _FormLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' Any edit, typed or set by code, to these five controls marks the form dirty.
    ''' </summary>
    Private Sub txtName_TextChanged(sender As Object, e As EventArgs) Handles txtName.TextChanged, qtxtAbbr.TextChanged, txtCode.TextChanged,
                                                                                txtComments.TextChanged, qchkLock.CheckedChanged
        Dirty = True
    End Sub
    Private Sub txtCode_Validated(sender As Object, e As EventArgs) Handles txtCode.Validated
        ' Codes are stored in upper case; this assignment raises TextChanged, so it also marks the
        ' form dirty.
        txtCode.Text = txtCode.Text.ToUpper()
    End Sub
End Class
