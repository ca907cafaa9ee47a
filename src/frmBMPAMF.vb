' Maintains package-assignment masterfile records, each pairing a salary schedule code with a
' package code for the user's district, through a form driven by the main window's masterfile
' grid. On load it fills the two code combos from server lists. It then takes the grid's current
' code, selects it in the sibling list and fetches that record from the server into
' _PackageAssign, which Setdata copies onto the combos. Navigation buttons and the sibling combo
' move the grid row and repeat that fetch. Save and delete both go through SaveData, which
' serializes _PackageAssign and sends it with an add, update or delete option; the _FormLoading
' flag and the wait cursor keep handlers from re-entering while a record is shown or sent.
Imports TELTANORSystem.Databases
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Partial Public Class frmBMPAMF
    Implements _IComplicatedMasterFile
    'implements the data access interface

#Region "_IComplicatedMasterFile interface implementation"

    ''' <summary>
    ''' Backing field for Dirty. The combo change handler at the end of the class writes it
    ''' directly, which bypasses the lock-mode rule and the status strip indicator in the property
    ''' setter.
    ''' </summary>
    Private _Dirty As Boolean


    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal value As Boolean)
            ' Any failure while updating the status strip is swallowed, so setting Dirty never
            ' throws to the caller.
            Try
                ' In lock mode every assignment is turned into False, so a read-only form can
                ' never report unsaved changes.
                If Mode = DATA_FORM_MODE.eLockMode Then
                    'this will ensure that the dirty flag doesn't turn on when forms are loaded
                    value = False    'if the form is dirty no matter what
                End If
                _Dirty = value
                ' Until SetUpStatusStrips has created the manager, only the flag is stored and no
                ' indicator is drawn. The indexer lookup below returns Nothing when no item has
                ' the "DirtyPanel" key.
                If _SSManager Is Nothing Then Exit Property
                'mark the dirty indicator in the lower RH corner of the status strip
                If _SSManager.UpperStatusStrip.Items("DirtyPanel") Is Nothing Then Exit Property


                If _Dirty Then
                    _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                Else
                    _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                End If

            Catch ex As Exception

            End Try
        End Set
    End Property

    Private _MyTitle As String
    ''' <summary>
    ''' Besides naming the form, _MyTitle is used as the caption of every abandon-changes prompt and
    ''' is passed to SetupFormCaption.
    ''' </summary>
    Public Property Title() As String
        Get
            Title = _MyTitle
        End Get
        Set(ByVal value As String)
            _MyTitle = value
        End Set
    End Property

    '''<summary>
    ''' This variable is used to denote whether it is permissible to display any record after adding without having
    ''' to requery the server.  Normally this should be a good idea to save network traffic but you can not
    ''' set this to true for certain masterfiles that require program code to properly initialize the values and
    ''' or set subtable values properly.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Private _ModeAddNoPreload As Boolean = False

    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            ModeAddNoPreload = _ModeAddNoPreload
        End Get
        Set(ByVal value As Boolean)
            _ModeAddNoPreload = value
        End Set
    End Property


    Private _InitialRow As Integer
    ''' <summary>
    ''' Only stored and returned here; nothing in this form reads it.
    ''' </summary>
    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            InitialRow = _InitialRow
        End Get
        Set(ByVal value As Integer)
            _InitialRow = value
        End Set
    End Property

    '''<summary>Property containing a reference to the underlying masterfile object</summary>
    Private _MasterFile As CMasterfile
    ''' <summary>
    ''' The setter reads value.SecurityID, so it must never be given Nothing. The title, for example
    ''' "Packages (BMPA)", is rebuilt only when SecurityID is set.
    ''' </summary>
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            MasterFile = _MasterFile
        End Get
        Set(ByVal value As CMasterfile)
            _MasterFile = value
            If Not value.SecurityID Is Nothing Then
                Title = Trim(value.Description) & " (" & Trim(value.SecurityID) & ")"
            End If
        End Set
    End Property

    '''<summary>Contains reference to the datamode in which the form is currently running</summary>
    Private _Mode As DATA_FORM_MODE
    ''' <summary>
    ''' Read by the Dirty setter, SaveData, EnableDisableFields and the navigation handlers to
    ''' decide what is allowed. Setting it does not itself refresh the controls.
    ''' </summary>
    Friend Property Mode() As DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Mode = _Mode
        End Get
        Set(ByVal value As DATA_FORM_MODE)
            _Mode = value
        End Set
    End Property


#End Region

#Region "Class level variables used for status handling and record locking"
    Private _LastVerifyError As String = ""


#End Region

#Region "Declares used to control the form"


    ''' <summary>
    ''' True while a record or the sibling list is being loaded, so that
    ''' cboSiblings_SelectedIndexChanged ignores the selection changes those loads cause.
    ''' </summary>
    Private _FormLoading As Boolean = False
    Private _DDLoading As Boolean = False

#End Region

#Region "Loading the page and setting it up"

    ''' <summary>
    ''' Prompts only when there are unsaved changes in add or edit mode; answering No cancels the
    ''' close. SaveSettings runs even when the close is cancelled.
    ''' </summary>
    Private Sub frmBMPAMF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.Dirty = True Then
            If Mode = DATA_FORM_MODE.eAddMode Or Mode = DATA_FORM_MODE.eEditMode Then
                If Me.Dirty = True Then
                    If MsgBox("The data on the form has been changed." & ControlChars.NewLine & _
                        "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        e.Cancel = True
                    End If
                End If
            End If
        End If
        SaveSettings()
    End Sub

    ''' <summary>
    ''' Created by SetUpStatusStrips during Load. Dirty and SetFormMode both tolerate it being
    ''' Nothing before then.
    ''' </summary>
    Private _SSManager As TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager

    'Holds the Package Assignements Masterfile.
    Private _PackageAssign As TELTANORSystem.Databases.BENMGT.M_PKG_ASSIGN = Nothing

    'Holds a collection of siblings.
    Private _Siblings As DataTable

    ''' <summary>
    ''' These two tables are kept for the life of the form, so BuildDT adds their columns only once
    ''' and refills the rows on each call.
    ''' </summary>
    Private _DTSalarySchedule As New DataTable("_DTSalarySchedule")
    Private _DTPackage As New DataTable("_DTPackage")

    Private _CurrentFormat As String = ""

    ''' <summary>
    ''' The order matters. BuildDT must bind the combos before SetDropDowns selects values in them,
    ''' and SetUpStatusStrips must exist before Setdata resets Dirty, so the indicator is drawn.
    ''' </summary>
    Private Sub frmBMPAMF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BuildDT()
        LoadSettings()
        SetUpStatusStrips()
        SetupIcons()
        ' The initial record fetch is skipped only for an add that asks for no preload. Otherwise
        ' the code in column 0 of the grid's current row selects and loads the record.
        If Not (Mode = DATA_FORM_MODE.eAddMode And ModeAddNoPreload = True) Then
            Dim key As String = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString().Trim
            SetDropDowns(key)
        End If
        EnableDisableFields()


    End Sub

    'Instantiates Datatables for for use binding the ComboBoxes.
    Private Function BuildDT() As String
        ' Each table is filled with a leading blank row and then one row per server line that
        ' starts with "D". The code and description are cut from fixed positions in that line.
        Dim DR As DataRow

        Dim strHold() As String
        Dim i As Integer

        'Package Code
        If _DTPackage.Columns.Count = 0 Then
            'Create the primary key columns
            Dim pkValue As New DataColumn("Value")
            Dim pkDescription As New DataColumn("Description")
            Dim pkDescriptionCode As New DataColumn("DescriptionCode")
            Dim pkCodeDescription As New DataColumn("CodeDescription")

            Dim PK(1) As DataColumn

            'Add any missing columns to table
            _DTPackage.Columns.Add(pkValue)
            _DTPackage.Columns.Add(pkDescription)
            _DTPackage.Columns.Add(pkDescriptionCode)
            _DTPackage.Columns.Add(pkCodeDescription)

            'set array element equal to primary key column
            PK(0) = pkValue

            'add primary key constraint to table
            _DTPackage.PrimaryKey = PK
        End If

        'remove all rows from table
        _DTPackage.Rows.Clear()

        'insert leading empty row, add leading empty row
        DR = _DTPackage.NewRow()
        ' The blank row gives the combo an empty choice. Its "" value is what VerifyData treats as
        ' not selected, and it sorts first in the CodeDescription view.
        DR("Value") = ""
        DR("Description") = ""
        DR("CodeDescription") = ""
        DR("DescriptionCode") = ""
        _DTPackage.Rows.Add(DR)

        ' Each returned line is a fixed-width record. For example, a line with "D" at position 1,
        ' "07" at positions 4–5 and "Basic Plan" padded in 6–35 becomes Value "07",
        ' CodeDescription "07 - Basic Plan" and DescriptionCode "Basic Plan (07)".
        strHold = GlobalServerCalls.CallForMasterFileData("BMPK", TELTANORClass.UserDiNo, "", "", "", "", "", True)
        For i = 0 To UBound(strHold)
            If Mid$(strHold(i), 1, 1) = "D" Then
                DR = _DTPackage.NewRow()
                DR("Value") = Mid$(strHold(i), 4, 2)    'pstrinDno As String
                DR("Description") = Trim$(Mid$(strHold(i), 6, 30))
                DR("CodeDescription") = Mid$(strHold(i), 4, 2) & " - " & Trim$(Mid$(strHold(i), 6, 30))
                DR("DescriptionCode") = Trim$(Mid$(strHold(i), 6, 30)) & " (" & Mid$(strHold(i), 4, 2) & ")"
                ' Value is the primary key, so a repeated code, or a blank code colliding with the
                ' leading row, raises a constraint exception here. That exception is not caught
                ' and ends BuildDT.
                _DTPackage.Rows.Add(DR)
            End If
        Next i

        'DataBind combobox to Datatable
        qcboPackageCode.DataSource = New DataView(_DTPackage, "", "CodeDescription asc", DataViewRowState.CurrentRows)
        ' The combo stores the two-character code and shows "code - description". The view sorts
        ' on that display text, so the list is effectively ordered by code.
        qcboPackageCode.ValueMember = "Value"
        qcboPackageCode.DisplayMember = "CodeDescription"

        'Salary Schedule
        If _DTSalarySchedule.Columns.Count = 0 Then
            'Create the primary key columns
            Dim pkValue As New DataColumn("Value")
            Dim pkDescription As New DataColumn("Description")
            Dim pkDescriptionCode As New DataColumn("DescriptionCode")
            Dim pkCodeDescription As New DataColumn("CodeDescription")

            Dim PK(1) As DataColumn

            'Add any missing columns to table
            _DTSalarySchedule.Columns.Add(pkValue)
            _DTSalarySchedule.Columns.Add(pkDescription)
            _DTSalarySchedule.Columns.Add(pkDescriptionCode)
            _DTSalarySchedule.Columns.Add(pkCodeDescription)

            'set array element equal to primary key column
            PK(0) = pkValue

            'add primary key constraint to table
            _DTSalarySchedule.PrimaryKey = PK
        End If

        'remove all rows from table
        _DTSalarySchedule.Rows.Clear()

        'insert leading empty row, add leading empty row
        DR = _DTSalarySchedule.NewRow()
        DR("Value") = ""
        DR("Description") = ""
        DR("CodeDescription") = ""
        DR("DescriptionCode") = ""
        _DTSalarySchedule.Rows.Add(DR)

        ' Salary schedule lines use different positions from package lines: the code is at
        ' positions 6–7 and the description at 11–40. This list is also limited to the user's
        ' fiscal year.
        strHold = GlobalServerCalls.CallForMasterFileData("SS  ", TELTANORClass.UserDiNo, TELTANORClass.UserYear, "", "", "", "", True)
        For i = 0 To UBound(strHold)
            If Mid$(strHold(i), 1, 1) = "D" Then
                ' Unlike the package loop, a row that fails here, for example a duplicate code, is
                ' skipped and the remaining lines are still loaded.
                Try
                    DR = _DTSalarySchedule.NewRow()
                    DR("Value") = Mid$(strHold(i), 6, 2)    '_pstrSalarySchedule
                    DR("Description") = Trim$(Mid$(strHold(i), 11, 30))
                    DR("CodeDescription") = Mid$(strHold(i), 6, 2) & " - " & Trim$(Mid$(strHold(i), 11, 30))
                    DR("DescriptionCode") = Trim$(Mid$(strHold(i), 11, 30)) & " (" & Mid$(strHold(i), 6, 2) & ")"
                    _DTSalarySchedule.Rows.Add(DR)
                Catch ex As Exception

                End Try
            End If
        Next i

        'DataBind combobox to Datatable
        qcboSalarySchedule.DataSource = New DataView(_DTSalarySchedule, "", "CodeDescription asc", DataViewRowState.CurrentRows)
        qcboSalarySchedule.ValueMember = "Value"
        qcboSalarySchedule.DisplayMember = "CodeDescription"

        Return ""

    End Function



    ''' <summary>
    ''' The wait cursor doubles as a busy flag, so a second click during a save is ignored. Finally
    ''' restores the cursor even if SaveData throws.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click, tsbSave.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode <> DATA_FORM_MODE.eLockMode Then
                ' Clears any earlier status text so that only the outcome of this save is shown.
                DisplayMessage("")
                SaveData()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click, tsbExit.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.Close()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClear.Click, tsbClear.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ClearScreen()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private _boofromDelete As Boolean = False

    ''' <summary>
    ''' Deletion reuses SaveData with _boofromDelete raised, which skips verification and forces the
    ''' delete option. SaveData catches its own exceptions, so the flag is reliably lowered again.
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click, tsbDelete.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            If MessageBox.Show("Are you sure you want to delete this record?", TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.Cancel Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            _boofromDelete = True
            SaveData()
            _boofromDelete = False
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Each navigation handler follows the same pattern: confirm abandoning changes, move the main
    ''' grid, then reload the form from the code the grid returns.
    ''' </summary>
    Private Sub tsbFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFirst.Click, tsbFirst.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.eAddMode Or Mode = DATA_FORM_MODE.eEditMode Then
                If Me.Dirty = True Then
                    If MsgBox("The data on the form has been changed." & ControlChars.NewLine & _
                        "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            ' Raised before the reload so that setting cboSiblings inside SetDropDowns does not
            ' re-enter the sibling change handler. Finally lowers it on every path.
            _FormLoading = True

            'moves to the beginning of the masterfile and displays
            Dim strCurrentCode As String = EntryPoint._mainForm.GoToFirstRow(0)
            ' A blank code from the grid leaves the form showing the current record.
            If Not strCurrentCode.Trim = "" Then
                SetDropDowns(strCurrentCode)
            End If

        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub


    Private Sub tsbPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrevious.Click, tsbPrevious.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.eAddMode Or Mode = DATA_FORM_MODE.eEditMode Then
                If Me.Dirty = True Then
                    If MsgBox("The data on the form has been changed." & ControlChars.NewLine & _
                        "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            _FormLoading = True

            'moves to the previous record of the masterfile and displays
            Dim strCurrentCode As String = EntryPoint._mainForm.GoToPreviousRow(0)
            If Not strCurrentCode.Trim = "" Then
                SetDropDowns(strCurrentCode)
            End If

        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNext.Click, tsbNext.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.eAddMode Or Mode = DATA_FORM_MODE.eEditMode Then
                If Me.Dirty = True Then
                    If MsgBox("The data on the form has been changed." & ControlChars.NewLine & _
                        "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            _FormLoading = True

            'moves to the next record of the masterfile and displays
            Dim strCurrentCode As String = EntryPoint._mainForm.GoToNextRow(0)
            If Not strCurrentCode.Trim = "" Then
                SetDropDowns(strCurrentCode)
            End If

        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLast.Click, tsbLast.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.eAddMode Or Mode = DATA_FORM_MODE.eEditMode Then
                If Me.Dirty = True Then
                    If MsgBox("The data on the form has been changed." & ControlChars.NewLine & _
                        "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            _FormLoading = True

            'moves to the end of the masterfile and displays
            Dim strCurrentCode As String = EntryPoint._mainForm.GoToLastRow(0)
            If Not strCurrentCode.Trim = "" Then
                SetDropDowns(strCurrentCode)
            End If

        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbPrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintScreen.Click, tsbPrintScreen.Click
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
    ''' Fires for both user picks and programmatic selection. The wait-cursor check and _FormLoading
    ''' make it return early while another handler or a load is in progress.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSiblings.SelectedIndexChanged
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            If _FormLoading = True Then Exit Sub
            Me.Cursor = Cursors.WaitCursor

            ' Add mode exits here, so by the next check only edit mode can reach the abandon
            ' prompt.
            If Mode = DATA_FORM_MODE.eAddMode Then Exit Sub

            If Mode = DATA_FORM_MODE.eAddMode Or Mode = DATA_FORM_MODE.eEditMode Then
                If Me.Dirty = True Then
                    If MsgBox("The data on the form has been changed." & ControlChars.NewLine & _
                        "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If

            ' The grid is moved first, because GetComplicatedMasterFileRecord builds its key from
            ' the grid's current row rather than from this combo.
            EntryPoint._mainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString, 0)
            SetDropDowns(cboSiblings.SelectedValue.ToString)

        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Syncs the sibling combo to the code and then fetches the record at the grid's current row.
    ''' The grid must already point at that code. The return value is always "".
    ''' </summary>
    Private Function SetDropDowns(ByVal holdValue As String) As String

        cboSiblings.SelectedValue = holdValue 'Sets the combobox(siblings) to the code passed.
        GetComplicatedMasterFileRecord()
        Return ""

    End Function

#End Region

#Region "Saving and restoring sizes and position"
    '''<summary>
    ''' Saves the current settings in the == system.ini file located in the same
    ''' directory that as the executable.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SaveSettings()
        Try
            ' Any failure while saving layout settings is ignored, so closing the form never fails
            ' because of it.
            TELTANORSystem.TELTANORNetBase.SaveCustomSettings.SaveFormSettings(Me, "")
        Catch ex As Exception

        End Try
    End Sub

    '''<summary>
    ''' Loads settings from the == system.ini file (if not already loaded)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadSettings()
        Try
            TELTANORSystem.TELTANORNetBase.SaveCustomSettings.LoadFormSettings(Me, 518, 439, "")
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Complicated Masterfile interface implementation"


#Region "Save and verification"

    ''' <summary>
    ''' Returns a boxed Boolean. It is False for lock mode, failed verification, a duplicate add, a
    ''' failed server save or any exception; it is True when SaveRecord succeeds.
    ''' </summary>
    Private Function SaveData() As Object Implements _IComplicatedMasterFile.Save
        Dim strMFResponse As String
        Dim eTELTANORMinimumMasterFileOption As GlobalServerCalls.MFOption
        Try
            If Mode = DATA_FORM_MODE.eLockMode Then Return False
            ' Deletes skip verification, so a record can be removed even if its values would no
            ' longer pass the checks.
            If _boofromDelete = False Then
                strMFResponse = ""
                If Not VerifyData(strMFResponse) Then Return False
            End If
            'make certain that the code is not already on the folder
            Dim mstrKey As String
            If Mode = DATA_FORM_MODE.eAddMode Then
                ' The record key is the district number left-padded to two digits followed by the
                ' salary schedule code. For example, district "5" and schedule "AB" give "05AB". A
                ' null SelectedValue makes ToString throw, which ends in the "not saved" message.
                mstrKey = TELTANORClass.UserDiNo.PadLeft(2, "0"c) & qcboSalarySchedule.SelectedValue.ToString
                If DoesRecordExist(mstrKey) Then
                    Me.DisplayMessage("This record already exists")
                    Me.Cursor = Windows.Forms.Cursors.Default
                    Return False
                End If
            End If

            ' In edit mode this is the record loaded by GetComplicatedMasterFileRecord. Only the
            ' three fields below are overwritten, so its other fields, such as the audit values,
            ' go back to the server unchanged.
            If IsNothing(_PackageAssign) Then
                _PackageAssign = New TELTANORSystem.Databases.BENMGT.M_PKG_ASSIGN
            End If

            With _PackageAssign

                .BpaDiNo = TELTANORClass.UserDiNo
                .BpaPackage = qcboPackageCode.SelectedValue.ToString
                .BpaSsNo = qcboSalarySchedule.SelectedValue.ToString
            End With

            If Mode = DATA_FORM_MODE.eAddMode Then
                eTELTANORMinimumMasterFileOption = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                eTELTANORMinimumMasterFileOption = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If

            ' Delete overrides the add or update choice made above.
            If _boofromDelete = True Then
                eTELTANORMinimumMasterFileOption = GlobalServerCalls.MFOption.MF_OPTION_DELETE
            End If

            'Add information to records.
            Dim _RecInfo As New ComplexMasterFileData

            ' The masterfile ID is right-padded with spaces to four characters; district and
            ' fiscal year are left-padded with zeros to two, so "5" becomes "05".
            _RecInfo.mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " "c)
            _RecInfo.mstrDistrict = TELTANORClass.UserDiNo.PadLeft(2, "0"c)
            _RecInfo.mstrFY = TELTANORClass.UserYear.PadLeft(2, "0"c)

            _RecInfo.code = qcboSalarySchedule.SelectedValue.ToString
            _RecInfo.MFKey = TELTANORClass.UserDiNo.PadLeft(2, "0"c) & qcboSalarySchedule.SelectedValue.ToString

            ' The record is serialized in the format of the server type reported by the socket
            ' proxy, the same format GetComplicatedMasterFileRecord parses with FromString.
            _RecInfo.mstrRecordToSave = _PackageAssign.AsString(EntryPoint._MySocketProxy.ServerDataType)

            If Not _RecInfo.SaveRecord(eTELTANORMinimumMasterFileOption, MasterFile, Me) Then
                Me.Cursor = Windows.Forms.Cursors.Default
                Return False
            Else
                If Mode = DATA_FORM_MODE.eAddMode Then
                    DisplayMessage("Add complete.")
                Else
                    If _boofromDelete = True Then
                        DisplayMessage("Delete complete.")
                    Else
                        DisplayMessage("Update complete.")
                    End If
                End If
                ' Clearing Dirty here keeps the close and navigation prompts from firing after a
                ' successful save.
                Me.Dirty = False
                Me.Cursor = Windows.Forms.Cursors.Default
                Return True
            End If
        Catch ex As Exception
            DisplayMessage("The record was not saved.")
            Me.Cursor = Windows.Forms.Cursors.Default
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Checks run in order and stop at the first failure, which shows a message and focuses the
    ''' offending combo. An exception returns False with no message.
    ''' </summary>
    Private Function VerifyData(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify

        ' Runs the Validating events of the child controls before their values are read.
        Me.ValidateChildren()
        Try

            ' "" is the value of the blank row that BuildDT puts at the top of each list.
            If qcboSalarySchedule.SelectedValue.ToString = "" Then
                DisplayMessage("Salary Schedule is required.")
                qcboSalarySchedule.Focus()
                Return False
            End If

            If qcboPackageCode.SelectedValue.ToString = "" Then
                DisplayMessage("Package Code is required.")
                qcboPackageCode.Focus()
                Return False
            End If

            ' The outcome is read from _SalSchedExists, not from this call's return value, so the
            ' call must come before the test.
            GlobalServerCalls.CallForSalaryScheduleVerification(EntryPoint._MySocketProxy, TELTANORClass.UserYear, qcboSalarySchedule.SelectedValue.ToString)
            If Not _SalSchedExists Then
                DisplayMessage("Salary Schedule verification did not pass position control test.")
                qcboSalarySchedule.Focus()
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

#End Region


#End Region

#Region "Utility routines and overrides for enabling, disabling and setting the mode on the form"
    ''' <summary>
    ''' Only controls placed directly on the form are visited; controls inside containers keep their
    ''' values. Resetting the combos raises their SelectedIndexChanged handler, which marks the form
    ''' dirty.
    ''' </summary>
    Private Sub ClearScreen()
        Try
            Dim ctl As Control
            For Each ctl In Me.Controls
                Select Case TypeName(ctl)
                    Case "TELTANORTextBox"
                        ' txtFY is left as it is.
                        If ctl.Name <> "txtFY" Then
                            ctl.Text = ""
                        End If
                    Case "TELTANORComboBox"
                        Dim cbo As TELTANORComboBox
                        cbo = CType(ctl, TELTANORComboBox)
                        ' Each combo is tried with "", then " ", then "0", so it lands on
                        ' whichever blank value its list holds. Each attempt has its own Try, so
                        ' one failure does not stop the next.
                        Try : cbo.SelectedValue = "" : Catch ex As Exception : End Try
                        If cbo.SelectedValue Is Nothing Then
                            Try : cbo.SelectedValue = " " : Catch ex As Exception : End Try
                        End If
                        If cbo.SelectedValue Is Nothing Then
                            Try : cbo.SelectedValue = "0" : Catch ex As Exception : End Try
                        End If

                    Case "TELTANORCheckBox"
                        CType(ctl, TELTANORCheckBox).Checked = False
                End Select
            Next ctl
            ctl = Nothing
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets the usable actions for the current Mode. Nothing here re-enables controls that lock
    ''' mode disabled, and modes other than these three change nothing.
    ''' </summary>
    Private Sub EnableDisableFields()
        Try
            Select Case Mode
                Case DATA_FORM_MODE.eAddMode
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
                    ' The salary schedule is part of the record key, so it can be chosen only when
                    ' adding and is locked in edit mode.
                    qcboSalarySchedule.Enabled = True

                Case DATA_FORM_MODE.eEditMode
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    ' Navigation buttons follow the main grid's position. First and Previous are
                    ' disabled on the first row, Next and Last on the last row.
                    mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow
                    tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow
                    qcboSalarySchedule.Enabled = False
                Case DATA_FORM_MODE.eLockMode
                    mnuSave.Enabled = False
                    tsbSave.Enabled = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow
                    tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow

                    ' Disables every top-level control except the tool and menu strips, then
                    ' re-enables the sibling combo so the user can still move between records.
                    For Each ctl As Control In Me.Controls
                        If Not TypeOf (ctl) Is System.Windows.Forms.ToolStrip Then
                            If Not TypeOf (ctl) Is System.Windows.Forms.MenuStrip Then
                                ctl.Enabled = False
                            End If
                        End If
                    Next
                    cboSiblings.Enabled = True
            End Select
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Shows the mode name on the status strip. Lock mode also clears Dirty, matching the rule in
    ''' the Dirty setter.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
        Try
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception

        End Try
        If datamode = DATA_FORM_MODE.eLockMode Then
            Me.Dirty = False    'force the dirty mode off
        End If
    End Sub


    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager(Me)
        ' The final argument passes the form's current Mode to the manager, so Mode must already
        ' be set when Load runs.
        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.eForms, Mode)

        ssStatus.BringToFront()

        ' The caption combines the title with the user's district number and district name.
        CoreRoutines.SetupFormCaption(Me, _MyTitle, TELTANORClass.UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")

    End Sub

    Private Sub SetupIcons()
        'set a form level icon
        Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")

        ' Each action's menu item and toolbar button get the same icon. The tooltips list the
        ' keyboard shortcut for the action.
        mnuSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.ToolTipText = "Save - [F9]"

        mnuExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        tsbExit.ToolTipText = "Close/Cancel - [F12]"
        tsbExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap

        mnuClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        tsbClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap

        mnuDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap

        mnuFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap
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

        mnuPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap

    End Sub

#End Region

#Region "Other routines for handling screen presentation"

    '''<summary>Displays the passed message in the display area</summary>
    ''' <param name="pstrMessage">String containing the message to display</param>
    ''' <remarks></remarks>
    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            ' Returns quietly if the status label has not been created.
            If tslStatus Is Nothing Then Exit Sub
            tslStatus.Text = pstrMessage
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds the audit text as "ID-date-time". For example, ID "U1 " and time 93015 give "U1-",
    ''' then the formatted date, then "-" and GetTimeFormatted applied to "00093015". The time is
    ''' zero-padded to eight digits first; any failure returns "".
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String
        Dim strHold As String = ""


        Try
            strHold = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))

        Catch ex As Exception

        End Try
        Return strHold
    End Function

#End Region

#Region "Main database call outs"
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord

        Try
            Dim objRecordRequest As New GlobalServerCalls.RecordCall
            'Reset the PackageAssign object.
            _PackageAssign = Nothing

            With objRecordRequest
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear


                ' With a grid row, the key is the district number, column 0 padded with spaces to
                ' six characters, then column 1. For example, "05", "AB" and "X" give "05AB    X".
                ' Without one, the district and the selected salary schedule are used instead.
                If Not IsNothing(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow())) Then
                    .MFKey = TELTANORClass.UserDiNo & EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString().PadRight(6, " "c) & EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString()
                Else
                    .MFKey = ""
                    .MFKey = TELTANORClass.UserDiNo.PadLeft(2, "0"c) & qcboSalarySchedule.SelectedValue.ToString
                End If

                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""

            End With

            Dim strHold As String = GlobalServerCalls.CallForMasterfileRecord(objRecordRequest, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)

            ' "03" means a record came back in _LastMFRecord. Only its first GetSize characters
            ' are parsed; every other response shows the no-response message.
            Select Case strHold
                Case "03"
                    Try
                        _PackageAssign = _PackageAssign.FromString(GlobalServerCalls._LastMFRecord.Substring(0, TELTANORSystem.Databases.BENMGT.M_PKG_ASSIGN.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                    Catch ex As Exception
                        '''''did nothing.
                    End Try
                Case "04"
                    DisplayMessage("Server did not respond")
                Case Else
                    DisplayMessage("Server did not respond")
            End Select

            'Load data into place.
            If Not IsNothing(_PackageAssign.BpaDiNo) Then
                Setdata(Nothing)
            End If
        Catch ex As Exception

        End Try
        ' Runs after the Try, so navigation buttons are refreshed for the new grid position even
        ' when the fetch fails.
        EnableDisableFields()
    End Sub


    ''' <summary>
    ''' Returns True only when the server answers "03" and the returned record parses with a
    ''' non-Nothing BpaDiNo. Any other answer leaves objMonthlyHour as Nothing, and the exception
    ''' that follows returns False.
    ''' </summary>
    Public Function DoesRecordExist(ByVal key As String) As Boolean
        Try

            Dim objRecordFetch As New GlobalServerCalls.RecordCall
            Dim objMonthlyHour As New TELTANORSystem.Databases.BENMGT.M_PKG_ASSIGN

            objMonthlyHour = Nothing

            'fill the objRecordfetch packet
            With objRecordFetch
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                .MFKey = key
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            'Call the server and get the record back.
            'This fills the _LastMFRecord variable.
            Dim strHold As String = GlobalServerCalls.CallForMasterfileRecord(objRecordFetch, GlobalServerCalls.MFOption.MF_OPTION_GET, True, 0, 0)

            Select Case strHold
                Case "03"
                    Try
                        objMonthlyHour = New TELTANORSystem.Databases.BENMGT.M_PKG_ASSIGN
                        objMonthlyHour = objMonthlyHour.FromString(GlobalServerCalls._LastMFRecord.Substring(0, TELTANORSystem.Databases.BENMGT.M_PKG_ASSIGN.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                    Catch ex As Exception
                        '''''did nothing.
                    End Try
            End Select

            'Return true or false
            If Not IsNothing(objMonthlyHour.BpaDiNo) Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Return False
        End Try

    End Function

#End Region


#Region "Child Form Implementations"

    ''' <summary>
    ''' Rebuilds the sibling list from fixed-width entries, with the code at positions 1–30 and the
    ''' description at 31–60. For example, "AB" padded to 30 and then "Basic" gives key "AB" and
    ''' text "AB - Basic". An empty array gives an empty list.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Try
            ' Held for the whole rebuild, so rebinding and selecting in cboSiblings does not
            ' trigger a record load.
            _FormLoading = True
            _Siblings = New DataTable

            Dim _dt As DataTable = _Siblings

            With _dt
                .Clear()
                .Columns.Add("Key", Type.GetType("System.String")) 'Add Key
                .Columns.Add("Description", Type.GetType("System.String")) 'Add Description

            End With


            Dim upper As Integer = UBound(pstrSibs)
            For i As Integer = 0 To upper
                Dim str As String = pstrSibs(i)
                Dim _dr As DataRow
                _dr = _dt.NewRow
                _dr("Key") = RTrim(Mid(str, 1, 30))
                _dr("Description") = RTrim(Mid(str, 1, 30)) & " - " & RTrim(Mid(str, 31, 30))
                _dt.Rows.Add(_dr)
            Next

            _dt = Nothing

            With cboSiblings

                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                ' Selects the grid's current code. A grid without a current row is tolerated, and
                ' the combo is then left without that selection.
                Try : .SelectedValue = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString.Trim : Catch ex As Exception : End Try



            End With

        Catch ex As Exception

        Finally
            _FormLoading = False
        End Try
    End Sub

    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord

    End Sub


    ''' <summary>
    ''' Copies _PackageAssign onto the combos; pvarData is not read. In add mode the salary schedule
    ''' the user chose is kept and only the package is set.
    ''' </summary>
    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Try
            _FormLoading = True

            _DDLoading = True

            With _PackageAssign

                'Check if add is wanted
                If Not Mode = DATA_FORM_MODE.eAddMode Then
                    qcboSalarySchedule.SelectedValue = .BpaSsNo
                End If

                tslAudit.Text = CreateAuditInfo(.BpaAuditId, .BpaAuditDate, .BpaAuditTime)
                qcboPackageCode.SelectedValue = .BpaPackage
            End With
        Catch ex As Exception

        Finally
            ' Runs after the combos are set, clearing the dirty flag their change handler raised,
            ' so a freshly loaded record counts as unchanged.
            Me.Dirty = False
            _FormLoading = False
        End Try
    End Sub

#End Region

#Region "Shared routines"

    ''' <summary>
    ''' Shared variable which prevents multiple searches at the same time
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared _IsProcessing As Boolean
    ''' <summary>
    ''' This is the socket used for searches
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared _SearchSocket As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy

    ''' <summary>
    ''' Handles a server timeout event that might occur
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <remarks></remarks>
    Friend Shared Sub HandleTimeout(ByVal sender As Object)
        ' Detaches itself from the timeout event before clearing the flag. _IsProcessing is
        ' Shared, so this resets it for every instance of the form.
        Try
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception
        End Try
        _IsProcessing = False
    End Sub

#End Region

#Region "Unneeded routines"
    ''' <summary>
    ''' Joins the text of txtCode1 through txtCode5, each padded to four characters and skipping
    ''' missing boxes. For example, "AB" in box 1 and "C" in box 3 give "AB  C   ".
    ''' </summary>
    Private Function GetCurrentCode() As String
        Dim holdKey As String = ""
        For i As Integer = 1 To 5
            Dim strlook As String = "txtCode" & i.ToString
            If Me.Controls.ContainsKey(strlook) Then
                Dim txt As TELTANORTextBox = CType(Me.Controls(strlook), TELTANORTextBox)
                holdKey = holdKey & txt.Text.PadRight(4, " "c)
            End If
        Next
        Return holdKey

    End Function
#End Region

    'Dirty flagging when value change.
    Private Sub qcboPackageCode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles qcboPackageCode.SelectedIndexChanged, qcboSalarySchedule.SelectedIndexChanged
        ' Both combos share this handler, and it sets the field rather than the property. The flag
        ' is raised without the status-strip "*" and even in lock mode.
        _Dirty = True
    End Sub
End Class
