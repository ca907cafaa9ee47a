' Drives a Windows Forms editor for one location master-file record. It loads a fixed-layout
' record from the server into text boxes and combo boxes, and on save packs the screen back into a
' PERPAY.LOCATION and M_LOCATION_EXT pair, sent as one concatenated string with an add, update or
' delete option. Load builds the lookup tables and binds the drop-downs, then fetches the record
' at the main form grid's current row; the navigation buttons and the sibling combo move that grid
' row and fetch again. _FormLoading is raised around programmatic combo changes so the sibling
' handler does not fetch twice, and Dirty drives the abandon-changes prompts and the status-strip
' marker.
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Databases
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures

Partial Public Class frmLOCMF
    Implements _IComplicatedMasterFile  ' Interface to implement for a complicated master file
#Region "Public Properties for the User Defined Control  "
    ''' <summary>
    ''' Flags whether the screen differs from the loaded record. In cModeNotSet the setter forces
    ''' False, so a form with no mode never prompts. When present, the status strip's DirtyPanel
    ''' shows "*" for True and blank for False. Until SetUpStatusStrips creates _SSManager, only the
    ''' field is set.
    ''' </summary>
    Public Property Dirty As Boolean
        Get
            Return _Dirty
        End Get
        Set(value As Boolean)
            Try
                If Mode = TELTANOREnumerations.DATA_FORM_MODE.cModeNotSet Then value = False
                _Dirty = value
                If _SSManager IsNot Nothing Then
                    If _SSManager.UpperStatusStrip.Items("DirtyPanel") IsNot Nothing Then
                        If _Dirty Then
                            _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                        Else
                            _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                        End If
                    End If
                End If

            Catch ex As Exception
            End Try
        End Set
    End Property
    ''' <summary>
    ''' Caption used by every abandon-changes prompt and, through SetUpStatusStrips, by the form
    ''' caption; the MasterFile setter fills it.
    ''' </summary>
    Public Property Title As String
        Get
            Return _MyTitle
        End Get
        Set(value As String)
            _MyTitle = value
        End Set
    End Property
    ''' <summary>
    ''' When True in add mode, Load skips fetching the grid's current record, so the form opens
    ''' without preloaded values.
    ''' </summary>
    Public Property ModeAddNoPreload As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return _ModeAddNoPreload
        End Get
        Set(value As Boolean)
            _ModeAddNoPreload = value
        End Set
    End Property
    Public Property InitialRow As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(value As Integer)
            _InitialRow = value
        End Set
    End Property
#End Region
#Region "Class Routines"
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Save and its menu item share this handler. The wait-cursor test at the top guards against
    ''' reentry in every handler here: while one handler is working, further clicks are ignored. An
    ''' Exit Sub inside the Try still passes through Finally, so the cursor is always restored.
    ''' </summary>
    Private Sub tsbSave_Click(sender As Object, e As EventArgs) Handles tsbSave.Click, mnuSave.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.cModeNotSet Then Exit Sub
            ' Clears any earlier status text so that SaveData's own message, success or failure,
            ' is the only one shown.
            DisplayMessage("")
            SaveData()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' The prompt appears only when the form is dirty in add or update mode, and answering No
    ''' cancels the close. SaveSettings runs either way, including when the close is cancelled.
    ''' </summary>
    Private Sub frmLOCMF_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Dirty Then
            If Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.cModeAdd Or Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.cModeUpdate Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        e.Cancel = True
                    End If
                End If
            End If
        End If
        SaveSettings()
    End Sub
    ''' <summary>
    ''' Order matters. The tables are built before the combos are bound to them, and the record is
    ''' loaded last so that Setdata finds every combo already bound to its list.
    ''' </summary>
    Private Sub frmLOCMF_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Requested first because LoadSettings and LoadHardCodedDropDowns both walk
        ' _OrgLevelFormats to label and hide the org-level controls.
        GlobalServerCalls.GetOrgLevelFormats(Me.Name)
        LoadSettings()
        SetUpStatusStrips()
        SetupIcons()
        ' Creates the columns and fixed rows of _Type, _State and _Selection, which the next two
        ' calls bind and extend.
        BuildDataTables()
        LoadHardCodedDropDowns()
        GetStateLevels()
        If Mode = TELTANOREnumerations.DATA_FORM_MODE.cModeAdd Then
            If Me.ModeAddNoPreload Then
            End If
        End If
        ' Add mode with ModeAddNoPreload opens empty; every other case loads the record at the
        ' main grid's current row.
        If Mode = TELTANOREnumerations.DATA_FORM_MODE.cModeAdd AndAlso Me.ModeAddNoPreload Then
        Else
            GetComplicatedMasterFileRecord()
        End If

        EnableDisableFields()
        ' The removal option and the last allowable use date are editable only with the selection
        ' permission from USERSEC_LOFILTER.
        If UserSecurityManager.USERSEC_LOFILTER.AllowSelection Then
            cmbSelection.Enabled = True
            dtpLastAllowableUseDate.Enabled = True
        Else
            cmbSelection.Enabled = False
            dtpLastAllowableUseDate.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Delete reuses SaveData: _boofromDelete turns the save option into MF_OPTION_DELETE. The
    ''' record still has to pass VerifyData, so a screen that fails validation cannot be deleted.
    ''' SaveData catches its own exceptions, so the flag reset after the call is reached.
    ''' </summary>
    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles tsbDelete.Click, mnuDelete.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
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
    ''' First, Previous, Next and Last follow one pattern. They confirm abandoning unsaved add or
    ''' update changes, ask the main form to move its grid, and, if it returns a non-blank code,
    ''' select that code in cboSiblings and reload. _FormLoading is held True so that selecting the
    ''' code does not also fire the sibling handler's reload; Finally clears it.
    ''' </summary>
    Private Sub tsbFirst_Click(sender As Object, e As EventArgs) Handles tsbFirst.Click, mnuFirst.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.cModeAdd Or Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.cModeUpdate Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _FormLoading = True
            Dim strCurrentRow As String = EntryPoint._mainForm.GoToFirstRow(0)
            ' A blank code means the main form did not move, so the screen is left as it was.
            If strCurrentRow.Trim <> "" Then
                cboSiblings.SelectedValue = strCurrentRow
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as tsbFirst_Click, moving one row back.
    ''' </summary>
    Private Sub tsbPrevious_Click(sender As Object, e As EventArgs) Handles tsbPrevious.Click, mnuPrevious.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.cModeAdd Or Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.cModeUpdate Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _FormLoading = True
            Dim strCurrentRow As String = EntryPoint._mainForm.GoToPreviousRow(0)
            If strCurrentRow.Trim <> "" Then
                cboSiblings.SelectedValue = strCurrentRow
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as tsbFirst_Click, moving one row forward.
    ''' </summary>
    Private Sub tsbNext_Click(sender As Object, e As EventArgs) Handles tsbNext.Click, mnuNext.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.cModeAdd Or Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.cModeUpdate Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _FormLoading = True
            Dim strCurrentRow As String = EntryPoint._mainForm.GoToNextRow(0)
            If strCurrentRow.Trim <> "" Then
                cboSiblings.SelectedValue = strCurrentRow
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as tsbFirst_Click, moving to the last row.
    ''' </summary>
    Private Sub tsbLast_Click(sender As Object, e As EventArgs) Handles tsbLast.Click, mnuLast.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.cModeAdd Or Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.cModeUpdate Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _FormLoading = True
            Dim strCurrentRow As String = EntryPoint._mainForm.GoToLastRow(0)
            If strCurrentRow.Trim <> "" Then
                cboSiblings.SelectedValue = strCurrentRow
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' Closing goes through frmLOCMF_FormClosing, so the abandon-changes prompt and the settings
    ''' save still apply.
    ''' </summary>
    Private Sub tsbExit_Click(sender As Object, e As EventArgs) Handles tsbExit.Click, mnuExit.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.Close()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Clearing only blanks controls; it changes neither Dirty nor the mode.
    ''' </summary>
    Private Sub tsbClear_Click(sender As Object, e As EventArgs) Handles tsbClear.Click, mnuClear.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ClearScreen()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub tsbPrintScreen_Click(sender As Object, e As EventArgs) Handles tsbPrintScreen.Click, mnuPrintScreen.Click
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
    ''' Fires for user selections and for programmatic changes. It returns early while _FormLoading
    ''' is set, and in add mode so the entry in progress is kept. Otherwise it confirms abandoning
    ''' unsaved changes, moves the main grid to the chosen code and reloads from that row.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSiblings.SelectedIndexChanged
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            If _FormLoading Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            Dim intCurrentRow As Integer = 0
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.cModeAdd Then Exit Sub
            If Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.cModeAdd Or Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.cModeUpdate Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            ' GetComplicatedMasterFileRecord reads its key from the main grid's current row, so
            ' the grid has to be moved before the reload.
            EntryPoint._mainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString, intCurrentRow)
            GetComplicatedMasterFileRecord()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' A failure to save settings is ignored, so it never blocks closing.
    ''' </summary>
    Private Sub SaveSettings()
        Try
            SaveCustomSettings.SaveFormSettings(Me, "")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Restores the saved form settings, then names the org-level labels in order: format row 1
    ''' labels lblOrgLevel1, row 2 labels lblOrgLevel2, and so on, each with that row's Description.
    ''' </summary>
    Private Sub LoadSettings()
        Try
            SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")
        Catch ex As Exception
        End Try
        Dim intCount As Integer = 1
        For Each drOrgLevelFormats As DataRow In _OrgLevelFormats.Rows
            Dim strOrgLevelName As String = "lblOrgLevel" & intCount.ToString
            CType(qgrpBxAction.Controls.Item(strOrgLevelName), Label).Text = drOrgLevelFormats("Description").ToString
            intCount += 1
        Next
    End Sub
    ''' <summary>
    ''' Runs once per form, from Load. DataTable.Clear removes rows but not columns, so the columns
    ''' here are meant to be added only on that single call.
    ''' </summary>
    Private Sub BuildDataTables()
        ' Use flags bound to cmbType; LoadHardCodedDropDowns preselects "W".
        With _Type
            .Clear()
            .Columns.Add("Value", GetType(System.String))
            .Columns.Add("Description", GetType(System.String))
            Dim dr As DataRow = .NewRow()
            dr("Value") = "W"
            dr("Description") = "Work, Pay, Absence Interface"
            .Rows.Add(dr)
            dr = .NewRow()
            dr("Value") = "A"
            dr("Description") = "Absence Interface Only"
            .Rows.Add(dr)
            dr = .NewRow()
            dr("Value") = "P"
            dr("Description") = "Pay Only"
            .Rows.Add(dr)
        End With
        ' Starts with one blank row so that cmbState can show no state. GetStateLevels appends the
        ' real states after it and selects the blank one.
        With _State
            .Clear()
            .Columns.Add("Value", GetType(System.String))
            .Columns.Add("Description", GetType(System.String))
            Dim dr As DataRow = .NewRow()
            dr("Value") = ""
            dr("Description") = ""
            .Rows.Add(dr)
        End With
        ' A single space means Full Use and is always offered. Each removal option is added only
        ' when its USERSEC_LOFILTER permission is set; for example, a user without UseLast gets no
        ' "D" row.
        With _Selection
            .Clear()
            .Columns.Add("Value", GetType(System.String))
            .Columns.Add("Description", GetType(System.String))
            Dim dr As DataRow
            dr = .NewRow()
            dr("Value") = " "
            dr("Description") = "Full Use"
            .Rows.Add(dr)
            If UserSecurityManager.USERSEC_LOFILTER.AllowExisting Then
                dr = .NewRow()
                dr("Value") = "E"
                dr("Description") = "Remove - Allow Existing"
                .Rows.Add(dr)
            End If
            If UserSecurityManager.USERSEC_LOFILTER.ForceChange Then
                dr = .NewRow()
                dr("Value") = "C"
                dr("Description") = "Remove - Force Change"
                .Rows.Add(dr)
            End If
            If UserSecurityManager.USERSEC_LOFILTER.UseLast Then
                dr = .NewRow()
                dr("Value") = "D"
                dr("Description") = "Remove - Use Last Allowable date"
                .Rows.Add(dr)
            End If

        End With
    End Sub
    ''' <summary>
    ''' Binds the fixed tables and the shared _OrgLevels table. Each org combo shows a different
    ''' Desc column of the same rows. Because the combos share one DataSource in the form's binding
    ''' context, they share one position, and lblOrgLevelDesc, bound to OverallDesc, follows that
    ''' position too. Always returns an empty string.
    ''' </summary>
    Private Function LoadHardCodedDropDowns() As String

        With cmbSelection
            .DataSource = _Selection
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .SelectedValue = " "
        End With
        With cmbType
            .DataSource = _Type
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .SelectedValue = "W"
        End With
        With cmbOrglevel1
            .DataSource = _OrgLevels
            .DisplayMember = "Desc1"
            .ValueMember = "Value"
        End With
        With cmbOrglevel2
            .DataSource = _OrgLevels
            .DisplayMember = "Desc2"
            .ValueMember = "Value"
        End With
        With cmbOrglevel3
            .DataSource = _OrgLevels
            .DisplayMember = "Desc3"
            .ValueMember = "Value"
        End With
        With cmbOrglevel4
            .DataSource = _OrgLevels
            .DisplayMember = "Desc4"
            .ValueMember = "Value"
        End With
        With cmbOrglevel5
            .DataSource = _OrgLevels
            .DisplayMember = "Desc5"
            .ValueMember = "Value"
        End With
        lblOrgLevelDesc.DataBindings.Add("Text", _OrgLevels, "OverallDesc")
        ' Selecting a value on level 1 moves the shared position, so the other four combos and the
        ' description label change with it.
        cmbOrglevel1.SelectedValue = ""
        ' Hides the levels beyond the configured count. With three format rows, combos and labels
        ' 4 and 5 are hidden; with five or more rows the loop does not run.
        For OrgLevelCount As Integer = _OrgLevelFormats.Rows.Count + 1 To 5
            Dim strComboName As String = "cmbOrglevel" & OrgLevelCount.ToString
            CType(qgrpBxAction.Controls.Item(strComboName), TELTANORComboBox).Visible = False
            strComboName = "lblOrgLevel" & OrgLevelCount.ToString
            CType(qgrpBxAction.Controls.Item(strComboName), Label).Visible = False
        Next
        Return ""
    End Function
    ''' <summary>
    ''' Appends one row per entry of _CountryStateDictionary to _State, with the code as Value and
    ''' "code - name" as Description. The test admits every entry whose trimmed Kind is not "CO",
    ''' since "ST" also passes its second half. It must run after BuildDataTables, which creates the
    ''' columns and the leading blank row.
    ''' </summary>
    Private Function GetStateLevels() As String
        Dim drState As DataRow
        Dim countryState As New PERPAY.M_COUNTRY_STATE

        For Each kvpState As KeyValuePair(Of String, IMasterfileRetriever) In _CountryStateDictionary
            countryState = CType(kvpState.Value, PERPAY.M_COUNTRY_STATE)
            If Trim(countryState.Kind) = "ST" Or
                    Trim(countryState.Kind) <> "CO" Then
                With _State
                    drState = .NewRow()
                    drState("Value") = countryState.Code
                    drState("Description") = countryState.Code & " - " & countryState.Name
                    .Rows.Add(drState)
                End With
            End If

        Next
        With cmbState
            .DataSource = _State
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .SelectedValue = ""
        End With


        Return ""
    End Function
#End Region
#Region "Interface Implentations"

    ''' <summary>
    ''' Validates the screen, packs it into _Location and _LocationExt, and sends both with an add,
    ''' update or delete option. Returns True only when the server save succeeds; any exception is
    ''' shown in the status bar and returns False. In update and delete mode _Location still holds
    ''' the loaded record, so its fields that are not on the screen, such as the audit values, are
    ''' sent back as loaded.
    ''' </summary>
    Private Function SaveData() As Object Implements _IComplicatedMasterFile.Save
        Try
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.cModeNotSet Then Return False
            Dim strPhoneNumbers As String
            Dim strSaveOption As GlobalServerCalls.MFOption
            Dim strVerifyMsg As String = ""
            If VerifyData(strVerifyMsg) = False Then
                Return False
            End If
            ' The duplicate check applies to adds only. The trimmed code is matched against the
            ' Key column of _Siblings, with single quotes doubled so they stay literal inside the
            ' Select filter.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.cModeAdd Then
                ' perform a search in the table of where the new key equals what is being added. 
                Dim dataRowList() As DataRow = _Siblings.Select("Key = '" & Trim(txtCode.Text).Replace("'", "''") & "'")
                If Not dataRowList Is Nothing AndAlso dataRowList.Length > 0 Then
                    ' row found!
                    DisplayMessage(txtCode.Text & " already exists")
                    txtCode.Focus()
                    Return False
                End If
                ' Adds start from fresh records. LoeOrgLevel gets a six-element array, indexes 0
                ' to 5, and the org-level step below writes indexes 0 to 4.
                _Location = New PERPAY.LOCATION
                _LocationExt = New PERPAY.M_LOCATION_EXT
                _LocationExt.LoeOrgLevel = New String(5) {}
                _Location.AuditId = ""

            End If
            With _Location
                .DiNo = TELTANORClass.UserDiNo
                ' The code is left-padded with zeros to four characters, so "12" is stored as
                ' "0012".
                .No = txtCode.Text.PadLeft(4, "0"c)
                .NameAbbr = qtxtAbbr.Text
                .Name = txtName.Text
                .Street = txtAddress.Text
                .City = txtCity.Text
                .State = cmbState.SelectedValue.ToString
                .ZipCode = txtZIP.Text
                ' An empty extension is stored as "0"; Setdata turns "0" back into an empty box.
                If mskExtensionWork.Text = "" Then
                    .PhoneExt = "0"
                Else
                    .PhoneExt = mskExtensionWork.Text
                End If
                ' The result is split on "#": part 0 becomes AreaCode and part 1 becomes PhoneNo.
                strPhoneNumbers = ParseMaskedPhoneValue(mskPhoneContact.Text)
                Try
                    ' The literal is the phone mask with no digits typed, which stores zeros. When
                    ' a part does not parse, TryParse leaves 0; a result with no second part
                    ' throws inside this Try, which also stores zeros.
                    If mskPhoneContact.Text = "(   )    -" Then
                        .AreaCode = 0
                        .PhoneNo = 0
                    Else
                        Integer.TryParse(Split(strPhoneNumbers, "#")(0), .AreaCode)
                        Integer.TryParse(Split(strPhoneNumbers, "#")(1), .PhoneNo)
                    End If
                Catch ex As Exception
                    .AreaCode = 0
                    .PhoneNo = 0
                End Try
                .Contact = txtContactPerson.Text
                .UseFlag = cmbType.SelectedValue.ToString
                ' With no item selected, the loaded removal option is kept.
                If cmbSelection.SelectedValue IsNot Nothing Then
                    .Filler = cmbSelection.SelectedValue.ToString
                End If
                ' A zero date on the picker is stored as Date.MinValue.
                If isZeroDate(dtpLastAllowableUseDate.DateOnScreen) = False Then
                    .LastAllowableUseDate = dtpLastAllowableUseDate.DateOnScreen
                Else
                    .LastAllowableUseDate = Date.MinValue
                End If


            End With
            With _LocationExt
                .LoeDiNo = _Location.DiNo
                .LoeLoNo = _Location.No
                Dim strOrgLevelValue As String
                Dim intOrgLevels As Integer
                ' Only cmbOrglevel1 is read. All five org combos share the _OrgLevels source, and
                ' so one list position, so its value stands for the whole selection. Slots 0 to 4
                ' above the computed count are set to spaces.
                If cmbOrglevel1.SelectedValue IsNot Nothing Then
                    For intCount As Integer = 0 To 4
                        .LoeOrgLevel(intCount) = Space(4)
                    Next

                    strOrgLevelValue = cmbOrglevel1.SelectedValue.ToString
                    ' Rounds the length up to whole four-character slots. For "ABCDEFG", length 7
                    ' gives 7 / 4 = 1 and the remainder 3 adds one, so two slots. Padded to
                    ' "ABCDEFG ", slot 0 is "ABCD", slot 1 is "EFG " and slots 2 to 4 stay as
                    ' spaces.
                    intOrgLevels = CInt(Int(strOrgLevelValue.Length / 4))
                    If strOrgLevelValue.Length Mod 4 > 0 Then
                        intOrgLevels = intOrgLevels + 1
                    End If
                    strOrgLevelValue = strOrgLevelValue.PadRight(4 * intOrgLevels, " "c)
                    For intCount As Integer = 1 To intOrgLevels
                        .LoeOrgLevel(intCount - 1) = Mid(strOrgLevelValue, 1 + ((intCount - 1) * 4), 4)
                    Next
                End If
            End With
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.cModeAdd Then
                strSaveOption = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                strSaveOption = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If
            ' Delete overrides the mode-based choice, so a delete from update mode sends
            ' MF_OPTION_DELETE.
            If _boofromDelete Then
                strSaveOption = GlobalServerCalls.MFOption.MF_OPTION_DELETE
            End If

            Dim acomplexsave As New ComplexMasterFileData
            With acomplexsave
                ' Padding fixes the widths: the ID is space-padded to 4, district and year are
                ' zero-padded to 2, and the code to 4. District "5" with code "12" gives MFKey
                ' "050012".
                .mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " "c)
                .mstrDistrict = TELTANORClass.UserDiNo.PadLeft(2, "0"c)
                .mstrFY = TELTANORClass.UserYear.PadLeft(2, "0"c)
                .code = txtCode.Text.PadLeft(4, "0"c)
                .MFKey = .mstrDistrict & .code
                ' The record is the LOCATION string followed directly by the M_LOCATION_EXT
                ' string, the same order and sizes that GetComplicatedMasterFileRecord uses to
                ' split a fetched record.
                .mstrRecordToSave = _Location.AsString(EntryPoint._MySocketProxy.ServerDataType) & _LocationExt.AsString(EntryPoint._MySocketProxy.ServerDataType)
                ' A False result returns before Dirty is cleared, so the abandon-changes prompts
                ' still guard the edits.
                If .SaveRecord(strSaveOption, MasterFile, Me) = False Then
                    Return False
                End If
            End With


            If Mode = TELTANOREnumerations.DATA_FORM_MODE.cModeAdd Then
                DisplayMessage("Add complete.")
            ElseIf _boofromDelete = True Then
                DisplayMessage("Delete complete.")
            Else
                DisplayMessage("Update complete.")
            End If
            ' Clearing Dirty after success lets navigation and closing go ahead without a prompt.
            ' The mode does not change, so after an add the form stays in add mode.
            Dirty = False
            Return True
        Catch ex As Exception
            DisplayMessage(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Checks run in order: code present, code numeric, code range against district, name,
    ''' abbreviation. The first failure shows its message, focuses the control and returns False. An
    ''' exception, for example a district number that CInt cannot convert, returns False with no
    ''' message.
    ''' </summary>
    Private Function VerifyData(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        Try
            If txtCode.Text.Length = 0 Then
                DisplayMessage("Code is required")
                txtCode.Focus()
                Return False
            End If
            If Not IsNumeric(txtCode.Text) Then
                DisplayMessage("Code must be numeric")
                txtCode.Focus()
                Return False
            End If
            ' For example, code 9000 with district "00" passes, while any other district fails.
            If CInt(txtCode.Text) >= 9000 AndAlso CInt(TELTANORClass.UserDiNo) <> 0 Then
                DisplayMessage("Code numbers 9000 - 9999 may only be used by distring 00")
                txtCode.Focus()
                Return False
            End If

            If txtName.Text.Length = 0 Then
                DisplayMessage("Name is required")
                txtName.Focus()
                Return False
            End If

            If qtxtAbbr.Text.Length = 0 Then
                DisplayMessage("Abbreviation is required")
                qtxtAbbr.Focus()
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Blanks controls by exact type name. Only the form's direct children are visited, so controls
    ''' inside containers keep their values, and txtFY is never cleared.
    ''' </summary>
    Private Sub ClearScreen()
        Try
            Dim ctl As Control
            For Each ctl In Me.Controls
                Select Case TypeName(ctl)
                    Case "MaskedTextBox"
                        ctl.Text = ""
                    Case "TELTANORTextBox"
                        If ctl.Name <> "txtFY" Then
                            ctl.Text = ""
                        End If
                    Case "TELTANORComboBox"
                        ' Each combo tries "", then " ", then "0", stopping at the first value
                        ' that leaves SelectedValue set, because the lists use different blank
                        ' values; _Selection, for example, uses " " for Full Use.
                        Dim cboClear As TELTANORComboBox = CType(ctl, TELTANORComboBox)
                        Try
                            cboClear.SelectedValue = ""
                        Catch ex As Exception
                        End Try
                        If cboClear.SelectedValue Is Nothing Then
                            Try
                                cboClear.SelectedValue = " "
                            Catch ex As Exception
                            End Try
                            If cboClear.SelectedValue Is Nothing Then
                                Try
                                    cboClear.SelectedValue = "0"
                                Catch ex As Exception
                                End Try
                            End If
                        End If
                    Case "TELTANORCheckBox"
                        CType(ctl, TELTANORCheckBox).Checked = False
                End Select
            Next
            ctl = Nothing
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sets toolbar and menu availability for the mode. Add disables delete and all navigation and
    ''' allows Clear. Update disables Clear and enables navigation from the main form's position: on
    ''' its first row First and Previous are off, on its last row Next and Last are off. NotSet also
    ''' disables save, delete, clear and every direct child control except tool strips and menu
    ''' strips, leaving navigation usable. Items not named in a case keep their current state.
    ''' </summary>
    Private Sub EnableDisableFields()
        Try
            Select Case Mode
                Case TELTANOREnumerations.DATA_FORM_MODE.cModeAdd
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
                Case TELTANOREnumerations.DATA_FORM_MODE.cModeUpdate
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow()
                Case TELTANOREnumerations.DATA_FORM_MODE.cModeNotSet
                    mnuSave.Enabled = False
                    tsbSave.Enabled = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    For Each ctl As Control In Me.Controls
                        If Not TypeOf ctl Is ToolStrip AndAlso Not TypeOf ctl Is MenuStrip Then
                            ctl.Enabled = False
                        End If
                    Next
            End Select
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Shows the mode's text in the status strip, ignoring a failure such as a missing _SSManager,
    ''' and clears Dirty when switching to cModeNotSet. It does not set Mode itself.
    ''' </summary>
    Private Sub SetFormMode(datamode As TELTANOREnumerations.DATA_FORM_MODE)
        Try
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception
        End Try
        If datamode = TELTANOREnumerations.DATA_FORM_MODE.cModeNotSet Then
            Dirty = False
        End If
    End Sub
    ''' <summary>
    ''' Has to run before anything that shows Dirty or the mode, since those read _SSManager. The
    ''' caption uses _MyTitle as it stands at this point, so MasterFile has to be assigned before
    ''' Load for the title to appear.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, TELTANOREnumerations.TELTANORStatusStripMode.Normal, Mode)
        ssStatus.BringToFront()
        CoreRoutines.SetupFormCaption(Me, _MyTitle, TELTANORClass.UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub
    ''' <summary>
    ''' Each menu item and its toolbar button get the same icon; the tooltips name the shortcut
    ''' keys.
    ''' </summary>
    Private Sub SetupIcons()
        Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")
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
    ''' <summary>
    ''' Builds "id-date-time" for the audit label from the trimmed id, the text
    ''' getMMDDYYYYDateFromDate returns for the date, and the time zero-padded to eight digits
    ''' before formatting, so 93015 becomes "00093015". Any failure returns an empty string.
    ''' </summary>
    Friend Function CreateAuditInfo(strID As String, strDate As Date, strTime As Integer) As String
        Dim strAuditInfo As String = ""
        Try
            strAuditInfo = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))
        Catch ex As Exception
        End Try
        Return strAuditInfo
    End Function
    ''' <summary>
    ''' Status-bar text used for every validation, save and load message; an empty string clears it.
    ''' </summary>
    Private Sub DisplayMessage(pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            If tslStatus Is Nothing Then Exit Sub
            tslStatus.Text = pstrMessage
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Fetches the record whose key is in the main grid's last column at the current row, sending a
    ''' blank key when that cell is missing, and splits the reply into _Location and _LocationExt.
    ''' EnableDisableFields runs after the Try, so the buttons are refreshed even when the fetch
    ''' fails.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Try
            Dim rcMasterFile As New GlobalServerCalls.RecordCall
            _Location = New PERPAY.LOCATION
            Dim strResult As String
            With rcMasterFile
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                If Not IsNothing(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(EntryPoint._mainForm.qgrdMasterFileData.GetTotalColumns() - 1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow())) Then
                    .MFKey = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(EntryPoint._mainForm.qgrdMasterFileData.GetTotalColumns() - 1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString
                Else
                    .MFKey = ""
                End If
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With
            strResult = GlobalServerCalls.CallForMasterfileRecord(rcMasterFile, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)
            ' "03" is the only result that loads data. On any other result, or one that cannot be
            ' read, _Location is still the empty record created at the top, its DiNo is Nothing,
            ' and Setdata is skipped, so the screen keeps what it showed.
            Select Case strResult
                Case "03"
                    Try
                        _Location = New PERPAY.LOCATION
                        _LocationExt = New PERPAY.M_LOCATION_EXT
                        ' _LastMFRecord holds the LOCATION text followed by the M_LOCATION_EXT
                        ' text. Each part is cut at the size its type reports for the server's
                        ' data type.
                        _Location = _Location.FromString(GlobalServerCalls._LastMFRecord.Substring(0, PERPAY.LOCATION.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                        _LocationExt = _LocationExt.FromString(GlobalServerCalls._LastMFRecord.Substring(PERPAY.LOCATION.GetSize(EntryPoint._MySocketProxy.ServerDataType), PERPAY.M_LOCATION_EXT.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                    Catch ex As Exception
                        DisplayMessage("Unable to read the location: " & ex.Message)
                    End Try
                Case "04"
                    DisplayMessage("Server did not respond")
                Case Else
                    DisplayMessage("Server did not respond")
            End Select
            If Not IsNothing(_Location.DiNo) Then
                Setdata(Nothing)
            End If
        Catch ex As Exception
        End Try
        EnableDisableFields()
    End Sub
    ''' <summary>
    ''' Rebuilds the sibling list from fixed-width strings. Characters 1 to 30 are the key and 31 to
    ''' 60 the name, each right-trimmed, and the display reads "key - name". _FormLoading stays set
    ''' while the combo is rebound so the selection changes do not trigger a reload. The combo then
    ''' selects the main grid's first column at its current row; if that fails, the default
    ''' selection stays.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Try
            _FormLoading = True
            _Siblings = New DataTable
            With _Siblings
                .Clear()
                .Columns.Add("Key", GetType(System.String))
                .Columns.Add("Description", GetType(System.String))
                Dim dr As DataRow
                Dim strSibling As String
                For intSibling As Integer = 0 To UBound(pstrSibs)
                    strSibling = pstrSibs(intSibling)
                    dr = .NewRow()
                    dr("Key") = RTrim(Mid(strSibling, 1, 30))
                    dr("Description") = RTrim(Mid(strSibling, 1, 30)) & " - " & RTrim(Mid(strSibling, 31, 30))
                    .Rows.Add(dr)
                Next
            End With
            With cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    .SelectedValue = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString.Trim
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
    ''' Copies _Location and _LocationExt to the screen; pvarData is not read. In add mode the name,
    ''' code and abbreviation keep what was typed. Finally clears Dirty and _FormLoading, so the
    ''' form counts as unchanged even if an assignment fails partway.
    ''' </summary>
    Public Sub Setdata(pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Try
            _FormLoading = True
            Dim strPhone As String
            With _Location
                If Mode <> TELTANOREnumerations.DATA_FORM_MODE.cModeAdd Then
                    txtName.Text = .Name
                    txtCode.Text = .No
                    qtxtAbbr.Text = .NameAbbr
                End If
                txtAddress.Text = .Street
                txtCity.Text = .City
                cmbState.SelectedValue = .State
                txtZIP.Text = .ZipCode
                ' The phone shows only as a full ten digits: the area code padded to 3 plus the
                ' number padded to 7, so area 12 and number 3456 give "0120003456". A zero number
                ' clears the box, and a longer result leaves the box unchanged.
                strPhone = ""
                strPhone = .AreaCode.ToString.PadLeft(3, "0"c)
                If IsNumeric(.PhoneNo) AndAlso .PhoneNo <> 0 Then
                    strPhone &= .PhoneNo.ToString.PadLeft(7, "0"c)
                Else
                    strPhone = ""
                End If
                If strPhone.Length = 0 OrElse strPhone.Length = 10 Then
                    mskPhoneContact.Text = strPhone
                End If
                If .PhoneExt <> "0" Then
                    mskExtensionWork.Text = .PhoneExt
                Else
                    mskExtensionWork.Text = ""
                End If
                txtContactPerson.Text = .Contact
                cmbType.SelectedValue = .UseFlag
                cmbSelection.SelectedValue = .Filler
                Try
                    dtpLastAllowableUseDate.Value = .LastAllowableUseDate
                Catch ex As Exception
                    dtpLastAllowableUseDate.ClearDate()
                End Try
                tslAudit.Text = CreateAuditInfo(.AuditId, .AuditDate, .AuditTime)
            End With
            With _LocationExt
                Dim strOrgLevel As String = ""
                ' Joins the five four-character slots and trims them, the reverse of SaveData's
                ' split, so slots "ABCD" and "EFG " give "ABCDEFG". Selecting that value on
                ' cmbOrglevel1 moves all five combos through their shared position.
                For intLevel As Integer = 0 To 4
                    strOrgLevel &= .LoeOrgLevel(intLevel).PadRight(4, " "c)
                Next
                cmbOrglevel1.SelectedValue = Trim(strOrgLevel)
            End With
        Catch ex As Exception
        Finally
            Dirty = False
            _FormLoading = False
        End Try
    End Sub

#End Region
#Region "Not Implemented"
#End Region
#Region "Class Level Data Definitions"
    ''' <summary>
    ''' cboSiblings_SelectedIndexChanged returns at once while this is True; navigation,
    ''' LoadSiblings and Setdata set it around their programmatic changes.
    ''' </summary>
    Private _FormLoading As Boolean = False ' Used for informing other logic pieces that the form is initiating itself and 
    Private _MasterFile As CMasterfile
    Private _SSManager As TELTANORStatusStripManager
    Private _Mode As TELTANOREnumerations.DATA_FORM_MODE
    Private _Dirty As Boolean
    ''' <summary>
    ''' Setting this also sets Title to "description (ID)" from the trimmed values when SecurityID
    ''' is not Nothing. SecurityID is also the MFID sent when fetching and, padded, the ID sent when
    ''' saving.
    ''' </summary>
    Friend Property MasterFile As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(value As CMasterfile)
            _MasterFile = value
            If value.SecurityID IsNot Nothing Then
                Me.Title = Trim(value.Description) & " (" & Trim(value.SecurityID) & ")"
            End If
        End Set
    End Property
    ''' <summary>
    ''' Plain storage: changing Mode refreshes neither the buttons nor the status strip, which
    ''' EnableDisableFields and SetFormMode update.
    ''' </summary>
    Friend Property Mode As TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(value As TELTANOREnumerations.DATA_FORM_MODE)
            _Mode = value
        End Set
    End Property
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSocketProxy
    Private _MyTitle As String
    Private _ModeAddNoPreload As Boolean = False
    Private _InitialRow As Integer
#End Region
#Region "Me Specific"
    Private msmfMasterFile As SimpleMasterFileData
#End Region
#Region "Not IEdit"
    Private _LastVerifyError As String = ""
    ''' <summary>
    ''' Key and Description table built by LoadSiblings; SaveData searches it for duplicate codes.
    ''' </summary>
    Private _Siblings As DataTable
    Private _CurrentFormat As String = ""
    ''' <summary>
    ''' Record being edited. It is replaced on each fetch and on add, and in update mode it carries
    ''' fields that are not on the screen back to the server unchanged.
    ''' </summary>
    Private _Location As PERPAY.LOCATION = New PERPAY.LOCATION
    Private _LocationExt As PERPAY.M_LOCATION_EXT = New PERPAY.M_LOCATION_EXT
    ''' <summary>
    ''' Lookup tables filled by BuildDataTables and GetStateLevels and bound as combo data sources.
    ''' </summary>
    Private _Type As DataTable = New DataTable("_Type")
    Private _State As DataTable = New DataTable("_State")
    Private _Selection As DataTable = New DataTable("_Selection")
    ''' <summary>
    ''' Set only around tsbDelete_Click's SaveData call, which turns that save into a delete.
    ''' </summary>
    Private _boofromDelete As Boolean = False
#End Region
End Class
