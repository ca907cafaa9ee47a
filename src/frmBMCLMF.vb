' Edits one master-file record made of a class key, picked in cboSiblings from the fixed values 01
' to 04, and a list of four-character vol-ded codes held in a grid. On load the form builds the
' grid's backing table, fills a lookup table of vol-ded codes from the server, and binds a combo
' column to that lookup. Unless the form is adding without init, it then loads the record for the
' main form's current row through SetDropDowns. Navigation moves the main form's grid first and
' then reloads, and saving packs district, class and codes into one string sent as an add, update
' or delete. The _FormLoading flag and the wait cursor keep handlers from reacting to values set
' in code or from running twice.
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.Miscellaneous
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Partial Public Class frmBMCLMF
    Implements _IComplicatedMasterFile
    ''' <summary>
    ''' Master-file descriptor. Its SecurityID is the MFID in every server call and is padded to
    ''' four characters as the master file ID on save, so it must be assigned before the form loads.
    ''' </summary>
    Private _MasterFile As CMasterfile
    Private _SSManager As TELTANORStatusStripManager
    ''' <summary>
    ''' Besides storing the value, the setter builds the title from the trimmed Description and
    ''' SecurityID, but only when SecurityID is not Nothing. For example, "Deduction Classes  " with
    ''' "X1  " gives "Deduction Classes (X1)". SetUpStatusStrips reads that title for the caption
    ''' during Load.
    ''' </summary>
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal value As CMasterfile)
            _MasterFile = value
            If Not value.SecurityID Is Nothing Then Title = Trim(value.Description) & " (" & Trim(value.SecurityID) & ")"
        End Set
    End Property
    ''' <summary>
    ''' Drives which buttons are enabled, whether Load fetches a record, and whether SaveData adds
    ''' or updates.
    ''' </summary>
    Friend Property Mode() As DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
    Private _Dirty As Boolean
    Private _MyTitle As String
    ''' <summary>
    ''' Shared by every instance of the form. HandleTimeout clears it.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSocketProxy
    ''' <summary>
    ''' True while code, rather than the user, changes cboSiblings, so that
    ''' cboSiblings_SelectedIndexChanged returns at once. Navigation, LoadSiblings and Setdata set
    ''' it and reset it in Finally blocks.
    ''' </summary>
    Private _FormLoading As Boolean = False
    Private _DDLoading As Boolean = False
    Private _ModeAddNoPreload As Boolean = False
    Private _InitialRow As Integer
    Private _LastVerifyError As String = ""
    ''' <summary>
    ''' Rebuilt by LoadSiblings as a new table each time it runs, with Key and Description columns.
    ''' </summary>
    Private _Siblings As DataTable
    ''' <summary>
    ''' The grid's DataSource. It has one column named by _GRD_VOLDED_NAME, and each row holds one
    ''' vol-ded code.
    ''' </summary>
    Private _DEDClassListGrid As New DataTable("_DEDClassListGrid")
    Private _VolDed As New DataTable("_VolDed")
    Private _CurrentFormat As String = ""
    ''' <summary>
    ''' True only while tsbDelete_Click runs SaveData. It makes SaveData skip VerifyData and send a
    ''' delete.
    ''' </summary>
    Private _boofromDelete As Boolean = False
    ''' <summary>
    ''' Set by VerifyData when at least one grid row holds a non-blank code.
    ''' </summary>
    Private _booLineEntered As Boolean = False
    Private WithEvents _importform As frmPSImport
    ''' <summary>
    ''' The setter updates the "*" marker in the upper status strip. It returns early while the
    ''' status strips are not yet built, and it swallows any error.
    ''' </summary>
    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal Value As Boolean)
            Try
                ' In AddNoInit the flag is forced to False, so the marker never shows in that
                ' mode.
                If Mode = DATA_FORM_MODE.AddNoInit Then Value = False
                _Dirty = Value
                If _SSManager Is Nothing OrElse _SSManager.UpperStatusStrip.Items("DirtyPanel") Is Nothing Then Exit Property
                If _Dirty = True Then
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
    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return _ModeAddNoPreload
        End Get
        Set(ByVal Value As Boolean)
            _ModeAddNoPreload = Value
        End Set
    End Property
    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(ByVal Value As Integer)
            _InitialRow = Value
        End Set
    End Property
    ''' <summary>
    ''' The abandon prompt appears only in AddWithInit or EditExistingData, and answering No cancels
    ''' the close. SaveSettings still runs when the close is cancelled.
    ''' </summary>
    Private Sub frmBMCLMF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Dirty = True Then
            If Mode = DATA_FORM_MODE.AddWithInit Or Mode = DATA_FORM_MODE.EditExistingData Then
                If Dirty = True Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then e.Cancel = True
                End If
            End If
        End If
        SaveSettings()
    End Sub
    Private Sub frmBMCLMF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' frmMain hands an add without preload on as ModeAddNoPreload; this form knows it as AddNoInit.
        If ModeAddNoPreload AndAlso Mode = DATA_FORM_MODE.AddWithInit Then Mode = DATA_FORM_MODE.AddNoInit
        ' The order matters. BuildDT creates the column that BuildGrid binds through
        ' DataPropertyName. LoadMasterFiles fills the table that the grid's combo column uses as
        ' its list. SetUpStatusStrips must run before SetDropDowns so that Dirty can reach the
        ' strip.
        BuildDT()
        LoadMasterFiles()
        BuildGrid()
        LoadSettings()
        SetUpStatusStrips()
        SetupIcons()
        If Mode <> DATA_FORM_MODE.AddNoInit Then
            Dim strCurrent As String
            ' The class code is read from column 1 of the main form's current row.
            strCurrent = CStr(_MainForm.qgrdMasterFileData.GetCellValue(1, _MainForm.qgrdMasterFileData.GetCurrentRow))
            Call SetDropDowns(strCurrent)
        End If
        EnableDisableFields()
    End Sub
    ''' <summary>
    ''' Refills the shared vol-ded lookup from the server on every call, but creates its schema only
    ''' once, when the table has no columns. A blank first row lets a combo cell show as empty. Each
    ''' server line starting with "D" gives a four-character code from positions 2 to 5 and a
    ''' description from positions 6 to 35. For example, "DAB12Union dues" gives Value "AB12",
    ''' CodeDescription "AB12 - Union dues" and DescriptionCode "Union dues (AB12)". Lines with any
    ''' other first character are skipped. The function always returns "".
    ''' </summary>
    Private Function LoadMasterFiles() As String
        Dim lrowNewRow As DataRow
        Dim larrData() As String
        Dim intIndex As Integer
        If _VolDedDataTable.Columns.Count = 0 Then
            Dim lcolValue As DataColumn = New DataColumn("Value")
            Dim lcolDescription As DataColumn = New DataColumn("Description")
            Dim lcolDescCode As DataColumn = New DataColumn("DescriptionCode")
            Dim lcolCodeDesc As DataColumn = New DataColumn("CodeDescription")
            Dim lcolPKey(1) As DataColumn

            _VolDedDataTable.Columns.Add(lcolValue)
            _VolDedDataTable.Columns.Add(lcolDescription)
            _VolDedDataTable.Columns.Add(lcolDescCode)
            _VolDedDataTable.Columns.Add(lcolCodeDesc)
            lcolPKey(0) = lcolValue
            ' Value is the primary key, so two server lines with the same code would make Rows.Add
            ' throw.
            _VolDedDataTable.PrimaryKey = lcolPKey
        End If
        ' Clears old rows before refilling, so repeated calls do not pile up duplicate keys.
        _VolDedDataTable.Rows.Clear()
        lrowNewRow = _VolDedDataTable.NewRow
        lrowNewRow.Item("Value") = ""
        lrowNewRow.Item("Description") = ""
        lrowNewRow.Item("CodeDescription") = ""
        lrowNewRow.Item("DescriptionCode") = ""
        _VolDedDataTable.Rows.Add(lrowNewRow)
        larrData = GlobalServerCalls.CallForMasterFileData("VD  ", TELTANORClass.UserDiNo, "", "", "", "", "", True)
        For intIndex = 0 To UBound(larrData)
            If Mid(larrData(intIndex), 1, 1) = "D" Then
                lrowNewRow = _VolDedDataTable.NewRow
                lrowNewRow.Item("Value") = Mid(larrData(intIndex), 2, 4)
                lrowNewRow.Item("Description") = Trim(Mid(larrData(intIndex), 6, 30))
                lrowNewRow.Item("CodeDescription") = Mid(larrData(intIndex), 2, 4) & " - " & Trim(Mid(larrData(intIndex), 6, 30))
                lrowNewRow.Item("DescriptionCode") = Trim(Mid(larrData(intIndex), 6, 30)) & " (" & Mid(larrData(intIndex), 2, 4) & ")"
                _VolDedDataTable.Rows.Add(lrowNewRow)
            End If
        Next
        Return ""
    End Function
    ''' <summary>
    ''' Rebuilds the grid from scratch with a single combo column bound to _DEDClassListGrid, and
    ''' always returns "".
    ''' </summary>
    Private Function BuildGrid() As String
        With qgrdVolDedList
            'Clear out grid
            .Columns.Clear()
            ' With auto-generation off, setting DataSource later adds no extra columns for the
            ' table's fields.
            .AutoGenerateColumns = False

            'Set global properties for money column
            .GlobalMoneyTextBox.DisplayZeroWhenEmpty = False
            .GlobalMoneyTextBox.DisplayDollarSign = True
            .GlobalMoneyTextBox.DisplayCommas = True
            .GlobalMoneyTextBox.MoneyPrecision = 4
            .GlobalMoneyTextBox.GridReturnUnformatted = False
            .GlobalMoneyTextBox.UnformattedLength = 15
            .GlobalMoneyTextBox.AllowNegativeNumbers = False


            Dim lcolData As New DataGridViewComboBoxColumn
            ' The list is sorted by CodeDescription. The blank row has an empty CodeDescription,
            ' so it sorts first. Cells store the four-character Value, while the list shows "code
            ' - description".
            lcolData.DataSource = New DataView(_VolDedDataTable, "", "CodeDescription asc", DataViewRowState.CurrentRows)
            lcolData.DisplayMember = "CodeDescription"
            lcolData.ValueMember = "Value"
            .Columns.Add(lcolData)

            ' Index 0 is used here because the combo column is the only column in the grid.
            .Columns(_GRD_VOLDED).Name = _GRD_VOLDED_NAME
            .Columns(_GRD_VOLDED).HeaderText = "Vol-Ded"
            .Columns(_GRD_VOLDED).ReadOnly = False
            .Columns(_GRD_VOLDED).Visible = True
            .Columns(_GRD_VOLDED).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_VOLDED).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_VOLDED).Width = 400
            ' A monospaced font keeps the fixed-width codes in line with one another.
            .Columns(_GRD_VOLDED).DefaultCellStyle.Font = New Font("Courier New", 8.25, FontStyle.Regular, GraphicsUnit.Point, 0)

            'Set the datasource to the data table
            .DataSource = _DEDClassListGrid
            ' Ties the column to the matching column created by BuildDT, so grid cells read and
            ' write _DEDClassListGrid rows.
            .Columns.Item(_GRD_VOLDED_NAME).DataPropertyName = _GRD_VOLDED_NAME
        End With

        Return ""
    End Function
    ''' <summary>
    ''' Clears the grid's rows and then accepts changes, so no deleted rows remain pending in the
    ''' table. Any error during the clear is ignored.
    ''' </summary>
    Private Sub LoadBlankGrid()
        Try
            _DEDClassListGrid.Rows.Clear()
        Catch ex As Exception
        End Try
        _DEDClassListGrid.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Adds the single VolDed column. Calling it a second time would throw on the duplicate column
    ''' name, so Load calls it only once.
    ''' </summary>
    Private Function BuildDT() As String
        With _DEDClassListGrid
            .Columns.Add(_GRD_VOLDED_NAME)
        End With
        Return ""
    End Function
    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click, mnuSave.Click
        ' A wait cursor means another handler is still running. Returning here stops clicks from
        ' running twice, and every toolbar handler uses the same guard.
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' No save is attempted in NotSet, the browse-only mode.
            If Mode <> DATA_FORM_MODE.NotSet Then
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
            ClearScreen()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuDelete.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            ' Only confirmation with OK goes on to the delete.
            If MessageBox.Show("Are you sure you want to delete this record?", TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' The flag is raised just for this SaveData call, so SaveData sends MF_OPTION_DELETE
            ' and skips VerifyData. SaveData catches its own errors, so the flag is reset
            ' afterwards.
            _boofromDelete = True
            SaveData()
            _boofromDelete = False
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' In AddWithInit or EditExistingData, asks before abandoning unsaved changes. It then moves
    ''' the main form's grid to the first row and reloads the record for the class code it returns.
    ''' _FormLoading stays True while SetDropDowns changes cboSiblings. An empty code means nothing
    ''' was loaded.
    ''' </summary>
    Private Sub tsbFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFirst.Click, mnuFirst.Click
        Dim strCurrent As String
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.AddWithInit OrElse Mode = DATA_FORM_MODE.EditExistingData Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            _FormLoading = True
            strCurrent = _MainForm.GoToFirstRow(0)
            If Not strCurrent.Trim = "" Then
                Call SetDropDowns(strCurrent)
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same flow as tsbFirst_Click, but moves the main form's grid back one row.
    ''' </summary>
    Private Sub tsbPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrevious.Click, mnuPrevious.Click
        Dim strCurrent As String
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.AddWithInit OrElse Mode = DATA_FORM_MODE.EditExistingData Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            _FormLoading = True
            strCurrent = _MainForm.GoToPreviousRow(0)
            If Not strCurrent.Trim = "" Then
                Call SetDropDowns(strCurrent)
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same flow as tsbFirst_Click, but moves the main form's grid forward one row.
    ''' </summary>
    Private Sub tsbNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNext.Click, mnuNext.Click
        Dim strCurrent As String
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.AddWithInit OrElse Mode = DATA_FORM_MODE.EditExistingData Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            _FormLoading = True
            strCurrent = _MainForm.GoToNextRow(0)
            If Not strCurrent.Trim = "" Then
                Call SetDropDowns(strCurrent)
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same flow as tsbFirst_Click, but moves the main form's grid to its last row.
    ''' </summary>
    Private Sub tsbLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLast.Click, mnuLast.Click
        Dim strCurrent As String
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.AddWithInit OrElse Mode = DATA_FORM_MODE.EditExistingData Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            _FormLoading = True
            strCurrent = _MainForm.GoToLastRow(0)
            If Not strCurrent.Trim = "" Then
                Call SetDropDowns(strCurrent)
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' In AddNoInit, a class change only checks whether the key of district plus class already
    ''' exists and reports the result. In other modes it moves the main form to the chosen code and
    ''' reloads that record.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSiblings.SelectedIndexChanged
        Dim strKey As String
        ' The wait cursor set below also blocks re-entry when SetDropDowns assigns SelectedValue
        ' again during this handler.
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            If _FormLoading = True Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.AddNoInit Then
                If cboSiblings.SelectedValue Is Nothing = False Then
                    ' The key is the district number followed by the class value. For example,
                    ' district "7" and class "02" give "702".
                    strKey = TELTANORClass.UserDiNo & cboSiblings.SelectedValue.ToString
                    If DoesRecordExist(strKey) Then
                        DisplayMessage("Class already exists")
                        cboSiblings.Focus()
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    Else
                        DisplayMessage("Class can be used")
                    End If
                End If
                Exit Sub
            Else
                If Mode = DATA_FORM_MODE.AddWithInit OrElse Mode = DATA_FORM_MODE.EditExistingData Then
                    If Dirty Then
                        If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If
                End If
                ' The main grid moves first, because GetComplicatedMasterFileRecord builds its key
                ' from the main grid's current row.
                _MainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString, 0)
                SetDropDowns(cboSiblings.SelectedValue.ToString)
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub tsbPrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrintScreen.Click, mnuPrintScreen.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            TELTANORFormPrinter.PrintForm(Me, True, True)
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Selects the class, empties the grid, then fetches and fills the record. The fetch must come
    ''' after the clear, because it adds rows to the same table. The function always returns "".
    ''' </summary>
    Private Function SetDropDowns(ByVal holdValue As String) As String
        cboSiblings.SelectedValue = holdValue
        Call LoadBlankGrid()
        GetComplicatedMasterFileRecord()
        Return ""
    End Function
    Private Sub SaveSettings()
        Try
            SaveCustomSettings.SaveFormSettings(Me, "")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LoadSettings()

    End Sub
    ''' <summary>
    ''' Returns False without saving when Mode is NotSet, when verification fails, when an add has
    ''' no class or its class already exists, or when SaveRecord fails. On success it shows a
    ''' completion message, clears Dirty and returns True.
    ''' </summary>
    Private Function SaveData() As Object Implements _IComplicatedMasterFile.Save
        Dim strCommand As String
        Dim intIcount As Integer
        Dim lenumActionToTake As GlobalServerCalls.MFOption

        Try
            If Mode = DATA_FORM_MODE.NotSet Then Return False
            'Ensure data is ok to save
            Dim VerifyMessage As String = ""
            If _boofromDelete = False Then
                If Not VerifyData(VerifyMessage) Then Return False
            End If
            Dim lstrKey As String
            If Mode = DATA_FORM_MODE.AddNoInit Then
                If cboSiblings.SelectedValue Is Nothing = False Then
                    ' The existence check for an add uses the district number without padding,
                    ' plus the selected class.
                    lstrKey = TELTANORClass.UserDiNo & cboSiblings.SelectedValue.ToString
                    If DoesRecordExist(lstrKey) Then
                        DisplayMessage("This record already exists")
                        cboSiblings.Focus()
                        Me.Cursor = Cursors.Default
                        Return False
                    End If
                Else
                    DisplayMessage("Class is required")
                    cboSiblings.Focus()
                    Me.Cursor = Cursors.Default
                    Return False
                End If
            End If
            strCommand = ""
            ' Builds the record as the district padded to two digits with zeros, then the class,
            ' then each non-blank code padded to four characters. For example, district "7", class
            ' "02" and codes "AB1" and "CD12" give "0702AB1 CD12".
            strCommand = TELTANORClass.UserDiNo.PadLeft(2, "0")
            strCommand += cboSiblings.SelectedValue.ToString
            For intIcount = 0 To qgrdVolDedList.RowCount - 1
                ' Rows whose cell is Nothing or empty are skipped, so the codes are packed in grid
                ' order with no gaps.
                If Not qgrdVolDedList.Item(_GRD_VOLDED, intIcount).Value Is Nothing Then
                    If qgrdVolDedList.Item(_GRD_VOLDED, intIcount).Value.ToString <> "" Then
                        strCommand += qgrdVolDedList.Item(_GRD_VOLDED, intIcount).Value.ToString.PadRight(4, CType(" ", Char))
                    End If
                End If
            Next
            If Mode = DATA_FORM_MODE.AddNoInit Then
                lenumActionToTake = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                lenumActionToTake = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If
            ' The delete flag overrides the add or update choice made just above.
            If _boofromDelete = True Then
                lenumActionToTake = GlobalServerCalls.MFOption.MF_OPTION_DELETE
            End If
            Dim SaveComplexMasterfileRecord As New ComplexMasterFileData
            With SaveComplexMasterfileRecord
                ' The ID is padded to four characters with spaces. The code and MFKey both use the
                ' two-digit district followed by the class.
                .mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, CType(" ", Char))
                .mstrDistrict = TELTANORClass.UserDiNo.PadLeft(2, "0")
                .mstrFY = TELTANORClass.UserYear.PadLeft(2, "0")
                .code = TELTANORClass.UserDiNo.PadLeft(2, "0") & cboSiblings.SelectedValue.ToString
                .MFKey = TELTANORClass.UserDiNo.PadLeft(2, "0") & cboSiblings.SelectedValue.ToString
                .mstrRecordToSave = strCommand
                ' SaveRecord is given the action, the master file and this form. When it returns
                ' False, this method returns False without showing a message of its own.
                If .SaveRecord(lenumActionToTake, MasterFile, Me) = False Then
                    Me.Cursor = Cursors.Default
                    Return False
                End If
            End With
            If Mode = DATA_FORM_MODE.AddNoInit Then
                DisplayMessage("Add complete.")
            ElseIf _boofromDelete = True Then
                DisplayMessage("Delete complete.")
            Else
                DisplayMessage("Update complete.")
            End If
            ' Clears Dirty through the property so that the "*" marker is removed.
            Dirty = False
            Me.Cursor = Cursors.Default
            Return True
        Catch ex As Exception
            ' Any exception during the save is reported with this single message and returns
            ' False.
            DisplayMessage("The record was not saved.")
            Me.Cursor = Cursors.Default
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Runs validation on child controls first. It then requires at least one grid row with a
    ''' non-blank code, showing a message and focusing the grid when there is none. An exception
    ''' while reading cells returns False.
    ''' </summary>
    Private Function VerifyData(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        Dim Counter As Integer
        Me.ValidateChildren()
        Try
            _booLineEntered = False
            For Counter = 0 To qgrdVolDedList.RowCount - 1
                If Trim(qgrdVolDedList.Item(_GRD_VOLDED, Counter).Value.ToString) <> "" Then
                    _booLineEntered = True
                End If
            Next
            If _booLineEntered = False Then
                DisplayMessage("At least one vol-ded is required")
                qgrdVolDedList.Focus()
                VerifyData = False
                Exit Function
            End If
        Catch
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Walks only the form's top-level controls, picking each by its type name. Text boxes other
    ''' than txtFY are emptied and check boxes are unchecked. Each combo box is set to "", then " ",
    ''' then "0", stopping at the first value that leaves SelectedValue non-Nothing. The vol-ded
    ''' grid is not cleared here.
    ''' </summary>
    Private Sub ClearScreen()
        Try
            Dim ctlField As Control
            For Each ctlField In Controls
                Select Case TypeName(ctlField)
                    Case "TELTANORTextBox"
                        If ctlField.Name = "txtFY" Then Continue For
                        ctlField.Text = ""
                    Case "TELTANORComboBox"
                        With CType(ctlField, TELTANORComboBox)
                            Try
                                .SelectedValue = ""
                            Catch ex As Exception
                            End Try
                            If .SelectedValue Is Nothing Then
                                Try
                                    .SelectedValue = " "
                                Catch ex As Exception
                                End Try
                            End If
                            If .SelectedValue Is Nothing Then
                                Try
                                    .SelectedValue = "0"
                                Catch ex As Exception
                                End Try
                            End If
                        End With
                    Case "TELTANORCheckBox" : CType(ctlField, TELTANORCheckBox).Checked = False
                End Select
            Next
            ctlField = Nothing
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sets controls by Mode. AddWithInit hides the audit label and turns off delete and
    ''' navigation. EditExistingData turns off Clear and enables navigation from the main form's row
    ''' position. NotSet turns off Save, Delete and Clear, and disables every non-strip control
    ''' except the class combo and the read-only grid, so records can still be browsed. AddNoInit
    ''' has no case, so its controls keep their designer state.
    ''' </summary>
    Private Sub EnableDisableFields()
        Try
            Dim al_controls As Control
            Select Case Mode
                Case DATA_FORM_MODE.AddWithInit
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
                Case DATA_FORM_MODE.EditExistingData
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not _MainForm.OnFirstRow()
                    tsbFirst.Enabled = Not _MainForm.OnFirstRow()
                    mnuPrevious.Enabled = Not _MainForm.OnFirstRow()
                    tsbPrevious.Enabled = Not _MainForm.OnFirstRow()
                    mnuNext.Enabled = Not _MainForm.OnLastRow()
                    tsbNext.Enabled = Not _MainForm.OnLastRow()
                    mnuLast.Enabled = Not _MainForm.OnLastRow()
                    tsbLast.Enabled = Not _MainForm.OnLastRow()
                Case DATA_FORM_MODE.NotSet
                    mnuSave.Enabled = False
                    tsbSave.Enabled = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not _MainForm.OnFirstRow()
                    tsbFirst.Enabled = Not _MainForm.OnFirstRow()
                    mnuPrevious.Enabled = Not _MainForm.OnFirstRow()
                    tsbPrevious.Enabled = Not _MainForm.OnFirstRow()
                    mnuNext.Enabled = Not _MainForm.OnLastRow()
                    tsbNext.Enabled = Not _MainForm.OnLastRow()
                    mnuLast.Enabled = Not _MainForm.OnLastRow()
                    tsbLast.Enabled = Not _MainForm.OnLastRow()
                    For Each al_controls In Controls
                        If TypeOf al_controls Is ToolStrip Then Continue For
                        If TypeOf al_controls Is MenuStrip Then Continue For
                        al_controls.Enabled = False
                    Next
                    qgrdVolDedList.Enabled = True
                    qgrdVolDedList.Editable = False
                    cboSiblings.Enabled = True
            End Select
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Shows the mode's text in the status strip, ignoring errors while the strip does not exist.
    ''' Switching to NotSet also clears Dirty.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        Try
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception
        End Try
        If datamode = DATA_FORM_MODE.NotSet Then Dirty = False
    End Sub
    ''' <summary>
    ''' Creates the status strip manager that Dirty and SetFormMode depend on. The caption uses
    ''' _MyTitle, which the MasterFile setter fills, along with the district number and name.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, TELTANORStatusStripMode.None, Mode)
        ssStatus.BringToFront()
        CoreRoutines.SetupFormCaption(Me, _MyTitle, TELTANORClass.UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub
    Private Sub SetupIcons()
        'Set the icon for the form
        Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")

        'Save
        mnuSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap()
        tsbSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap()
        tsbSave.ToolTipText = "Save - [F9]"

        'Exit Button
        mnuExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap()
        tsbExit.ToolTipText = "Close/Cancel - [F12]"
        tsbExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap()

        'Clear form data
        mnuClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap()
        tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        tsbClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap()

        'Delete
        mnuDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap()
        tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap()

        'First
        mnuFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap()
        tsbFirst.ToolTipText = "First - [Shift + F5]"
        tsbFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap()

        'Next
        mnuNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap()
        tsbNext.ToolTipText = "Next - [F5]"
        tsbNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap()

        'Previous
        mnuPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap()
        tsbPrevious.ToolTipText = "Previous - [F6]"
        tsbPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap()

        'Last
        mnuLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap()
        tsbLast.ToolTipText = "Last - [Shift + F6]"
        tsbLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap()

        'PrintScreen
        mnuPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap()
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap()

        'adds/removes line
        qcmdAddLine.Image = TELTANORGlobal.GetTELTANORIcon("icoCREATE24").ToBitmap()
        qcmdRemoveLine.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap()

    End Sub
    ''' <summary>
    ''' Joins the trimmed ID, the date from getMMDDYYYYDateFromDate and a formatted time, separated
    ''' by "-". The time is first padded with zeros to eight digits, so 93015 becomes "00093015"
    ''' before formatting. Any error returns "".
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As DateTime, ByVal strTime As Integer) As String
        Dim strAuditInfo As String = ""
        Try
            strAuditInfo = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & GetTimeFormatted(CStr(strTime).PadLeft(8, "0"))
        Catch ex As Exception
        End Try
        Return strAuditInfo
    End Function
    ''' <summary>
    ''' Returns quietly when the status label has not been created yet, and swallows errors, so it
    ''' can be called at any stage.
    ''' </summary>
    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            '* Ensure that the status strip has already been initialized
            If tslStatus Is Nothing Then Exit Sub

            '* Okay to dispay the message now
            tslStatus.Text = pstrMessage

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' When column 0 of the main form's current row has a value, the key is the district plus
    ''' columns 0 and 1. Otherwise it is the district plus the selected class. The record is fetched
    ''' with MF_OPTION_GET. On "03" the grid is rebuilt from GlobalServerCalls._LastMFRecord, and
    ''' any other code shows the no-response message.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        'Gets the record from the server and inserts them in the grid
        Try
            Dim lobjRecordCall As New GlobalServerCalls.RecordCall
            _DEDClassListGrid.Rows.Clear()
            Dim lstrReturnCode As String
            With lobjRecordCall
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                If IsNothing(_MainForm.qgrdMasterFileData.GetCellValue(0, _MainForm.qgrdMasterFileData.GetCurrentRow)) = False Then
                    .MFKey = TELTANORClass.UserDiNo & CStr(_MainForm.qgrdMasterFileData.GetCellValue(0, _MainForm.qgrdMasterFileData.GetCurrentRow)).ToString & CStr(_MainForm.qgrdMasterFileData.GetCellValue(1, _MainForm.qgrdMasterFileData.GetCurrentRow)).ToString
                Else
                    .MFKey = ""
                    .MFKey = TELTANORClass.UserDiNo & cboSiblings.SelectedValue.ToString
                End If
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With
            lstrReturnCode = GlobalServerCalls.CallForMasterfileRecord(lobjRecordCall, GlobalServerCalls.MFOption.MF_OPTION_GET, True, 0, 0)
            Select Case lstrReturnCode
                Case "03"
                    Dim i As Integer
                    'Insert a record
                    Try
                        ' Each entry in the returned record is 34 characters wide, and only its
                        ' first 4 characters, the vol-ded code, are kept. For example, a
                        ' 68-character record gives two rows, with codes read from positions 1 and
                        ' 35. A shorter last entry still gives a row.
                        For i = 0 To CInt(Math.Ceiling(GlobalServerCalls._LastMFRecord.Length / 34)) - 1
                            Dim ldrRowToAdd As DataRow
                            ldrRowToAdd = _DEDClassListGrid.NewRow
                            ldrRowToAdd.Item(_GRD_VOLDED) = Mid(GlobalServerCalls._LastMFRecord, (i * 34) + 1, 4)
                            _DEDClassListGrid.Rows.Add(ldrRowToAdd)
                        Next i
                    Catch ex As Exception
                    End Try
                Case "04"
                    'Record does not exist
                    DisplayMessage("Server did not respond")
                Case Else
                    DisplayMessage("Server did not respond")
            End Select
            ' Setdata clears Dirty, so a record that has just been loaded is not marked as
            ' changed.
            If Not IsNothing(_DEDClassListGrid) Then Call Setdata(Nothing)
        Catch ex As Exception
        End Try
        ' Runs even after an error, so the navigation buttons always match the new row position.
        EnableDisableFields()

    End Sub
    ''' <summary>
    ''' A "03" reply means the key exists. Any other reply, or any exception, returns False, so a
    ''' failed server call reads the same as a free key.
    ''' </summary>
    Function DoesRecordExist(ByVal key As String) As Boolean
        Try
            Dim result As String
            Dim objRecordCall As New GlobalServerCalls.RecordCall
            With objRecordCall
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                .MFKey = key
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With
            result = GlobalServerCalls.CallForMasterfileRecord(objRecordCall, GlobalServerCalls.MFOption.MF_OPTION_GET, True, 0, 0)
            Select Case result
                Case "03" : Return True 'Record found
                Case Else : Return False 'Either an error occured or no record found
            End Select
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Rebuilds the class list as the fixed values 01 to 04, each with the same key and
    ''' description. For example, i = 3 gives "03". _FormLoading is held True so that binding and
    ''' preselecting do not run the change handler. The selection comes from column 0 of the main
    ''' form's current row, and in AddNoInit that class's availability is checked and shown. Any
    ''' error is swallowed, and the flag is reset in Finally.
    ''' </summary>
    Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Try
            _FormLoading = True
            _Siblings = New DataTable
            With _Siblings
                Dim dataRow As DataRow
                Dim i As Integer
                .Clear()
                .Columns.Add("Key", Type.GetType("System.String"))
                .Columns.Add("Description", Type.GetType("System.String"))
                For i = 1 To 4
                    dataRow = .NewRow
                    dataRow.Item("Key") = i.ToString.PadLeft(2, CType("0", Char))
                    dataRow.Item("Description") = i.ToString.PadLeft(2, CType("0", Char))
                    .Rows.Add(dataRow)
                Next

            End With
            With cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    ' If the main grid's value is not in the list, SelectedValue stays Nothing and
                    ' the AddNoInit check is skipped.
                    .SelectedValue = CStr(_MainForm.qgrdMasterFileData.GetCellValue(0, _MainForm.qgrdMasterFileData.GetCurrentRow)).ToString.Trim
                    If Mode = DATA_FORM_MODE.AddNoInit Then
                        If .SelectedValue Is Nothing = False Then
                            Dim strKey As String
                            strKey = TELTANORClass.UserDiNo & .SelectedValue.ToString
                            If DoesRecordExist(strKey) Then
                                DisplayMessage("Class already exists")
                                cboSiblings.Focus()
                                Me.Cursor = Cursors.Default
                                Exit Try
                            Else
                                DisplayMessage("Class can be used")
                            End If
                        End If
                    End If
                Catch ex As Exception
                End Try
            End With
        Catch ex As Exception
        Finally
            _FormLoading = False
        End Try
    End Sub
    Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord

    End Sub
    ''' <summary>
    ''' Raises both loading flags, then always clears Dirty and lowers _FormLoading in Finally.
    ''' _DDLoading is left True.
    ''' </summary>
    Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Try
            _FormLoading = True
            _DDLoading = True
        Catch ex As Exception
        Finally
            Dirty = False
            _FormLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' Shared handler that detaches itself from _SCB.NotifyServerTimeout, ignoring any error while
    ''' doing so, and clears _IsProcessing.
    ''' </summary>
    Friend Shared Sub HandleTimeout(ByVal sender As Object)
        Try
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception
        End Try
        _IsProcessing = False
    End Sub
    ''' <summary>
    ''' Joins the text of txtCode1 to txtCode5, each padded to four characters. Boxes missing from
    ''' Controls are skipped, and longer text is not cut. For example, "A1" and "B" give "A1  B   ".
    ''' </summary>
    Private Function GetCurrentCode() As String
        Dim l_str_Code As String
        Dim intIndex As Integer
        Dim l_str_Ctl As String
        Dim l_txt_Ctl As TELTANORTextBox

        l_str_Code = ""
        'get code
        For intIndex = 1 To 5
            l_str_Ctl = "txtCode" & intIndex.ToString
            If Controls.ContainsKey(l_str_Ctl) Then
                l_txt_Ctl = CType(Controls.Item(l_str_Ctl), TELTANORTextBox)
                l_str_Code += l_txt_Ctl.Text.PadRight(4, CType(" ", Char))
            End If
        Next
        Return l_str_Code
    End Function
    Private Sub qgrdVolDedList_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles qgrdVolDedList.CellValueChanged
        ' Sets the field directly instead of the Dirty property, so the AddNoInit reset and the
        ' status-strip marker are not applied here.
        _Dirty = True
    End Sub
    ''' <summary>
    ''' Adds a row with an empty code to the bound table, so a new combo cell appears in the grid.
    ''' Blank rows are ignored on save.
    ''' </summary>
    Private Sub qcmdAddLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qcmdAddLine.Click, mnuAddLine.Click
        Dim ldrRowToAdd As DataRow
        ldrRowToAdd = _DEDClassListGrid.NewRow
        ldrRowToAdd.Item(0) = ""
        _DEDClassListGrid.Rows.Add(ldrRowToAdd)
        _Dirty = True
    End Sub
    Private Sub qcmdRemoveLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qcmdRemoveLine.Click, mnuDeleteLine.Click
        ' Does nothing when the grid has no current row.
        If qgrdVolDedList.CurrentRow Is Nothing = False Then
            qgrdVolDedList.RemoveRow(qgrdVolDedList.CurrentRow.Index)
            _Dirty = True
        End If
    End Sub
    ''' <summary>
    ''' Index of the single grid column, used both for grid cells and for items in _DEDClassListGrid
    ''' rows.
    ''' </summary>
    Private Const _GRD_VOLDED As Integer = 0
    ''' <summary>
    ''' Used both as the grid column's name and as the DataTable column's name, which lets
    ''' DataPropertyName bind them.
    ''' </summary>
    Private Const _GRD_VOLDED_NAME As String = "VolDed"
End Class
