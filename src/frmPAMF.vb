' Shows, adds, updates and deletes one category record from a master file: a code, a name, an
' abbreviation, a preset flag and six Y/N distribution flags. On load the form restores its
' layout, builds its status strips and, unless it is adding with no preload, fetches the record
' for the main form's current grid row, parses it into _PAFCategory and copies it to the controls
' through Setdata. The navigation buttons and the sibling combo first move the main form's grid
' row and then fetch again, so the grid row is the shared pointer to the record on screen. Save
' and Delete both run SaveData, which copies the controls back into _PAFCategory, serializes it
' and sends it with an add, update or delete option. _FormLoading keeps programmatic control
' changes from starting another fetch, and Dirty tracks unsaved edits for the abandon prompts.
Imports System.ComponentModel
Imports System.Windows.Forms.Form
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations


Partial Public Class frmPAMF
    Implements _IComplicatedMasterFile

#Region "Class Variables and Objects "
    ''' <summary>
    ''' Master file descriptor. Its SecurityID selects the record type on the fetch and, padded to
    ''' four characters, becomes the masterfile ID on save, so it must be set before the form loads.
    ''' </summary>
    Private _MasterFile As CMasterfile
    ''' <summary>
    ''' Created in SetUpStatusStrips. Dirty writes to it and checks for Nothing, because the
    ''' controls can raise change events before Load has created it.
    ''' </summary>
    Private _SSManager As TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager
    Private _Mode As DATA_FORM_MODE
    ''' <summary>
    ''' Backing field for Dirty. FormClosing also reads it directly.
    ''' </summary>
    Private _Dirty As Boolean
    Private _MyTitle As String
    ''' <summary>
    ''' Shared by every instance of the form. In this file only HandleTimeout writes it.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy
    ''' <summary>
    ''' True while code itself changes controls, so that cboSiblings' handler ignores the
    ''' SelectedValueChanged this raises instead of fetching again.
    ''' </summary>
    Private _FormLoading As Boolean = False
    ''' <summary>
    ''' When this is True in DM_ADD, Load skips the record fetch and the form starts empty.
    ''' </summary>
    Dim _ModeAddNoPreload As Boolean = False
    Private _InitialRow As Integer
    ''' <summary>
    ''' The record being edited. A fetch resets it to Nothing before loading, and add mode replaces
    ''' it with a new instance at save.
    ''' </summary>
    Private _PAFCategory As M_PAF_CATEGORIES = Nothing
    Private msmfMasterFile As SimpleMasterFileData
    Private _LastVerifyError As String = ""
    ''' <summary>
    ''' Key/Description table built by LoadSiblings. It is bound to cboSiblings and searched by the
    ''' duplicate-code check in add mode, so LoadSiblings must run before an add can be saved.
    ''' </summary>
    Private _Siblings As DataTable
    Private _Agenda As New DataTable("_Agenda")

    Dim _CurrentFormat As String = ""
    ''' <summary>
    ''' True only while tsbDelete_Click runs SaveData, which turns the save option into a delete.
    ''' </summary>
    Dim _boofromDelete As Boolean = False


#End Region

#Region "Public Properties"


    ''' <summary>
    ''' Setting Dirty also shows "*" in the DirtyPanel when it is True and clears the panel
    ''' otherwise. Errors are swallowed so that change handlers never fail.
    ''' </summary>
    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get

        Set(ByVal value As Boolean)
            Try
                ' A view-only form never counts as edited, so change events raised while loading a
                ' record cannot cause an abandon prompt.
                If Mode = DATA_FORM_MODE.DM_NONE Then
                    value = False
                End If
                _Dirty = value
                If _SSManager Is Nothing Then
                    Exit Property
                End If
                ' When the strip has no DirtyPanel item, only the flag is kept.
                If _SSManager.UpperStatusStrip.Items("DirtyPanel") Is Nothing = True Then
                    Exit Property
                End If
                If _Dirty = True Then
                    _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                Else
                    _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                End If

            Catch ex As Exception


            End Try
        End Set
    End Property

    ''' <summary>
    ''' Used as the caption of the abandon prompts and passed to SetupFormCaption.
    ''' </summary>
    Public Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(ByVal value As String)
            _MyTitle = value
        End Set
    End Property

    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return _ModeAddNoPreload
        End Get
        Set(ByVal value As Boolean)
            _ModeAddNoPreload = value
        End Set
    End Property

    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(ByVal value As Integer)
            _InitialRow = value
        End Set
    End Property
#End Region

#Region "Form Properties"
    ''' <summary>
    ''' The setter also builds the title as the trimmed Description followed by the trimmed
    ''' SecurityID in parentheses: "Categories " with "PC01" gives "Categories (PC01)". The value
    ''' itself must not be Nothing, because the setter reads its SecurityID.
    ''' </summary>
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal value As CMasterfile)
            _MasterFile = value
            If value.SecurityID Is Nothing = False Then Title = Trim(value.Description) & " (" & Trim(value.SecurityID) & ")"
        End Set
    End Property

    ''' <summary>
    ''' Supplied by the caller. Nothing in this form changes it, yet Load, SaveData, Setdata and
    ''' EnableDisableFields all branch on it.
    ''' </summary>
    Friend Property Mode() As DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal value As DATA_FORM_MODE)
            _Mode = value
        End Set
    End Property
#End Region

#Region "Form Initialization/Termination"
    ''' <summary>
    ''' Prompts only in add or update mode with unsaved changes, and answering No cancels the close.
    ''' The layout is saved even when the close is cancelled.
    ''' </summary>
    Private Sub frmPAMF_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If Dirty Then
            If Me.Mode = DATA_FORM_MODE.DM_ADD OrElse Me.Mode = DATA_FORM_MODE.DM_UPD Then
                If _Dirty = True Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        e.Cancel = True
                    End If
                End If
            End If
        End If
        SaveSettings()
    End Sub

    ''' <summary>
    ''' Status strips are built before the fetch because Setdata sets Dirty, which writes to the
    ''' strip. In add mode with preload, Setdata copies only the check boxes and the audit text from
    ''' the fetched record, so a new category starts with an existing one's flags; the label reads
    ''' "Using Code:" to show this.
    ''' </summary>
    Private Sub frmPAMF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadSettings()
        SetUpStatusStrips()
        SetupIcons()

        If Me.Mode = DATA_FORM_MODE.DM_ADD AndAlso ModeAddNoPreload = False Then
            lblSiblings.Text = "Using Code:"
        End If
        If Me.Mode <> DATA_FORM_MODE.DM_ADD OrElse ModeAddNoPreload = False Then GetComplicatedMasterFileRecord()
        EnableDisableFields()
    End Sub
#End Region

#Region "Form Control Button Events"
    ''' <summary>
    ''' Every toolbar and menu handler uses the same guard: it sets the wait cursor, does the work,
    ''' swallows errors and restores the cursor in Finally.
    ''' </summary>
    Private Sub tsbSave_Click(sender As Object, e As EventArgs) Handles mnuSave.Click, tsbSave.Click
        ' This parses as (Cursor = WaitCursor) = True, so a click that arrives while another
        ' handler still shows the wait cursor is ignored.
        If Me.Cursor = Cursors.WaitCursor = True Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            If Me.Mode = DATA_FORM_MODE.DM_NONE Then Exit Sub
            DisplayMessage("")
            SaveData()
        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Close raises FormClosing, which can still cancel the close after its abandon prompt.
    ''' </summary>
    Private Sub tsbExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click, tsbExit.Click
        If Me.Cursor = Cursors.WaitCursor = True Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            Me.Close()
        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Enabled only in add mode by EnableDisableFields.
    ''' </summary>
    Private Sub tsbClear_Click(sender As Object, e As EventArgs) Handles mnuClear.Click, tsbClear.Click
        If Me.Cursor = Cursors.WaitCursor = True Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            ClearScreen()
        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' SaveData catches its own errors, so the flag is always reset after it returns. In DM_NONE
    ''' SaveData returns at once and nothing is deleted.
    ''' </summary>
    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles mnuDelete.Click, tsbDelete.Click
        If Me.Cursor = Cursors.WaitCursor = True Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            _boofromDelete = True
            SaveData()
            _boofromDelete = False
        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Moves the main form's grid to its first row, which returns that row's key; an empty key
    ''' means there was no move. _FormLoading stops the combo assignment from fetching a second
    ''' time, and the fetch ends in EnableDisableFields, which refreshes the navigation buttons for
    ''' the new position.
    ''' </summary>
    Private Sub tsbFirst_Click(sender As Object, e As EventArgs) Handles mnuFirst.Click, tsbFirst.Click
        If Me.Cursor = Cursors.WaitCursor = True Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            If Me.Mode = DATA_FORM_MODE.DM_ADD OrElse Me.Mode = DATA_FORM_MODE.DM_UPD Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
            End If
            _FormLoading = True
            Dim strReturn As String = _mainForm.GoToFirstRow(1)
            If strReturn.Trim <> "" Then
                cboSiblings.SelectedValue = strReturn
                GetComplicatedMasterFileRecord()
            End If
        Catch
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as tsbFirst_Click, but moves to the previous grid row.
    ''' </summary>
    Private Sub tsbPrevious_Click(sender As Object, e As EventArgs) Handles mnuPrevious.Click, tsbPrevious.Click
        If Me.Cursor = Cursors.WaitCursor = True Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            If Me.Mode = DATA_FORM_MODE.DM_ADD OrElse Me.Mode = DATA_FORM_MODE.DM_UPD Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
            End If
            _FormLoading = True
            Dim strReturn As String = _mainForm.GoToPreviousRow(1)
            If strReturn.Trim <> "" Then
                cboSiblings.SelectedValue = strReturn
                GetComplicatedMasterFileRecord()
            End If
        Catch
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try

    End Sub


    ''' <summary>
    ''' Same sequence as tsbFirst_Click, but moves to the next grid row.
    ''' </summary>
    Private Sub tsbNext_Click(sender As Object, e As EventArgs) Handles mnuNext.Click, tsbNext.Click
        If Me.Cursor = Cursors.WaitCursor = True Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            If Me.Mode = DATA_FORM_MODE.DM_ADD OrElse Me.Mode = DATA_FORM_MODE.DM_UPD Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
            End If
            _FormLoading = True
            Dim strReturn As String = _mainForm.GoToNextRow(1)
            If strReturn.Trim <> "" Then
                cboSiblings.SelectedValue = strReturn
                GetComplicatedMasterFileRecord()
            End If
        Catch
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub


    ''' <summary>
    ''' Same sequence as tsbFirst_Click, but moves to the last grid row.
    ''' </summary>
    Private Sub tsbLast_Click(sender As Object, e As EventArgs) Handles mnuLast.Click, tsbLast.Click
        If Me.Cursor = Cursors.WaitCursor = True Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            If Me.Mode = DATA_FORM_MODE.DM_ADD OrElse Me.Mode = DATA_FORM_MODE.DM_UPD Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
            End If
            _FormLoading = True
            Dim strReturn As String = _mainForm.GoToLastRow(1)
            If strReturn.Trim <> "" Then
                cboSiblings.SelectedValue = strReturn
                GetComplicatedMasterFileRecord()
            End If
        Catch
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Hands the whole form to the shared form printer.
    ''' </summary>
    Private Sub tsbPrintScreen_Click(sender As Object, e As EventArgs) Handles tsbPrintScreen.Click, mnuPrintScreen.Click
        If Me.Cursor = Cursors.WaitCursor = True Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            TELTANORSystem.TELTANORNetBase.TELTANORFormPrinter.PrintForm(Me, True, True)

        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

#Region "Combo Box Events"

    ''' <summary>
    ''' Although named for SelectedIndexChanged, this handles SelectedValueChanged. In add mode a
    ''' new selection does nothing.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSiblings.SelectedValueChanged
        If Me.Cursor = Cursors.WaitCursor = True Then Exit Sub
        Try
            ' This returns before the cursor changes, so a programmatic change leaves the cursor
            ' as it was.
            If _FormLoading Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            If Me.Mode = DATA_FORM_MODE.DM_ADD Then Exit Sub
            If Me.Mode = DATA_FORM_MODE.DM_ADD OrElse Me.Mode = DATA_FORM_MODE.DM_UPD Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
            End If
            ' The grid row must move first, because GetComplicatedMasterFileRecord reads its key
            ' from the grid's current row rather than from the combo.
            _mainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString, 0)
            GetComplicatedMasterFileRecord()
        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Form Setup"
    ''' <summary>
    ''' Persists the form's layout; failures are ignored.
    ''' </summary>
    Private Sub SaveSettings()
        Try
            SaveCustomSettings.SaveFormSettings(Me, "")
        Catch
        End Try
    End Sub

    Private Sub LoadSettings()
        Try
            SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")
        Catch
        End Try
    End Sub

#End Region

#Region "Interface Functions "
    ''' <summary>
    ''' Returns a Boolean boxed as Object: True after a successful server save, and False after
    ''' failed verification, a duplicate code, a server refusal or any exception.
    ''' </summary>
    Private Function SaveData() As Object Implements _IComplicatedMasterFile.Save
        Try
            Dim strMessage As String = ""
            Dim MFOpt As GlobalServerCalls.MFOption
            If Me.Mode = DATA_FORM_MODE.DM_NONE Then Return False
            If VerifyData(strMessage) = False Then Return False

            If Me.Mode = DATA_FORM_MODE.DM_ADD Then
                ' Single quotes are doubled for the DataTable filter: a code O'NEIL becomes
                ' 'O''NEIL'. The typed code is trimmed, and the keys were right-trimmed when
                ' LoadSiblings stored them.
                Dim arrCodes() As DataRow = _Siblings.Select("Key = '" & Trim(txtCode.Text).Replace("'", "''") & "'")
                If arrCodes IsNot Nothing AndAlso arrCodes.Length > 0 Then
                    DisplayMessage(Trim(txtCode.Text) & " already exists")
                    txtCode.Focus()
                    Return False
                End If
                _PAFCategory = New M_PAF_CATEGORIES
                ' ReDim gives seven entries, indexes 0 to 6; the loop below fills 0 to 5.
                ReDim _PAFCategory.DistrList(6)
            End If

            ' In update or delete mode this is the record last loaded by
            ' GetComplicatedMasterFileRecord. If nothing was loaded it is Nothing, the outer Catch
            ' takes over, and Save shows a message and returns False.
            With _PAFCategory
                .DiNo = UserDiNo
                .NameAbbr = qtxtAbbr.Text
                .Name = txtName.Text
                .Code = txtCode.Text
                .PrintPresetDataFlag = IIf(qchkPreset.Checked, "Y", "N").ToString
                ' qchk1 to qchk6 map to DistrList(0) to DistrList(5). Only direct children of
                ' GroupBox1 are found, and an entry whose check box is missing keeps its earlier
                ' value.
                For ctr As Integer = 0 To 5
                    Dim strControlText As String = "qchk" & (ctr + 1).ToString
                    If GroupBox1.Controls.ContainsKey(strControlText) Then
                        Dim qchk As System.Windows.Forms.CheckBox = GroupBox1.Controls.Item(strControlText)
                        .DistrList(ctr) = IIf(qchk.Checked, "Y", "N").ToString
                    End If
                Next
            End With
            If Me.Mode = DATA_FORM_MODE.DM_ADD Then
                MFOpt = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                MFOpt = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If
            ' Delete overrides the option chosen from the mode.
            If _boofromDelete Then MFOpt = GlobalServerCalls.MFOption.MF_OPTION_DELETE

            Dim optMF As New ComplexMasterFileData
            With optMF
                ' The ID is padded with spaces to four characters, while the district and FY are
                ' padded with zeros to two: district "5" becomes "05", and code "ABC" then gives
                ' MFKey "05ABC".
                .mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " "c)
                .mstrDistrict = UserDiNo.PadLeft(2, "0"c)
                .mstrFY = UserYear.PadLeft(2, "0"c)
                .code = Trim(txtCode.Text)
                .MFKey = .mstrDistrict & Trim(txtCode.Text)
                ' Serialized in the server's data type, the same one GetSize and FromString use
                ' when a record is read.
                .mstrRecordToSave = _PAFCategory.AsString(_MySocketProxy.ServerDataType)
            End With

            ' SaveRecord gets the option, the master file and this form. On failure SaveData
            ' returns False without a message of its own.
            If optMF.SaveRecord(MFOpt, MasterFile, Me) = False Then
                Return False
            Else
                If Me.Mode = DATA_FORM_MODE.DM_ADD Then
                    DisplayMessage("Add complete.")
                Else
                    If _boofromDelete = True Then
                        DisplayMessage("Delete complete.")
                    Else
                        DisplayMessage("Update complete.")
                    End If
                End If
                ' Clearing Dirty stops closing or navigating from asking about changes that are
                ' now saved.
                Dirty = False
                Return True
            End If

        Catch
            DisplayMessage("The record was not saved.")
            Return False
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Checks only that the code and name are not empty. Length counts spaces, so "  " passes.
    ''' Problems are reported through DisplayMessage and focus, not through msg.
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
        Catch
            Return False
        End Try
        Return True

    End Function

#End Region

#Region "Form Level Functions"
    ''' <summary>
    ''' Visits only the form's direct children and matches them by exact runtime class name through
    ''' TypeName, so controls nested in containers such as GroupBox1 are not reached. txtFY keeps
    ''' its text.
    ''' </summary>
    Private Sub ClearScreen()
        Try
            For Each ctlObj As Control In Me.Controls
                Select Case TypeName(ctlObj)
                    Case "TELTANORTextBox"
                        If ctlObj.Name = "txtFY" Then Continue For
                        ctlObj.Text = ""
                    Case "TELTANORComboBox"
                        Dim cboControl As TELTANORSystem.GUI.Controls.TELTANORComboBox = ctlObj
                        ' Each combo is reset to the first of "", " " and "0" that leaves a
                        ' selection. Each attempt may throw when the data source has no such
                        ' value, and that is ignored.
                        Try
                            cboControl.SelectedValue = ""
                        Catch ex As Exception

                        End Try
                        If cboControl.SelectedValue Is Nothing Then
                            Try
                                cboControl.SelectedValue = " "
                            Catch ex As Exception

                            End Try
                            If cboControl.SelectedValue Is Nothing Then
                                Try
                                    cboControl.SelectedValue = "0"
                                Catch ex As Exception

                                End Try
                            End If
                        End If
                    Case "TELTANORCheckBox"
                        Dim chkControl As TELTANORSystem.GUI.Controls.TELTANORCheckBox = ctlObj
                        chkControl.Checked = False

                End Select
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Runs after every fetch as well as on load, so the navigation buttons follow the main grid's
    ''' position: First and Previous are off on the first row, Next and Last on the last.
    ''' </summary>
    Private Sub EnableDisableFields()
        Try
            Select Case Mode
                Case DATA_FORM_MODE.DM_ADD

                    ' A record being added has no audit trail to show.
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
                Case DATA_FORM_MODE.DM_UPD
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not _mainForm.OnFirstRow
                    tsbFirst.Enabled = Not _mainForm.OnFirstRow
                    mnuPrevious.Enabled = Not _mainForm.OnFirstRow
                    tsbPrevious.Enabled = Not _mainForm.OnFirstRow
                    mnuNext.Enabled = Not _mainForm.OnLastRow
                    tsbNext.Enabled = Not _mainForm.OnLastRow
                    mnuLast.Enabled = Not _mainForm.OnLastRow
                    tsbLast.Enabled = Not _mainForm.OnLastRow
                    ' The code is locked in update mode because the key sent on save is built from
                    ' it.
                    txtCode.Enabled = False
                Case DATA_FORM_MODE.DM_NONE
                    mnuSave.Enabled = False
                    tsbSave.Enabled = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not _mainForm.OnFirstRow
                    tsbFirst.Enabled = Not _mainForm.OnFirstRow
                    mnuPrevious.Enabled = Not _mainForm.OnFirstRow
                    tsbPrevious.Enabled = Not _mainForm.OnFirstRow
                    mnuNext.Enabled = Not _mainForm.OnLastRow
                    tsbNext.Enabled = Not _mainForm.OnLastRow
                    mnuLast.Enabled = Not _mainForm.OnLastRow
                    tsbLast.Enabled = Not _mainForm.OnLastRow
                    For Each ctlControl As Control In Me.Controls
                        ' Tool and menu strips stay enabled so that navigation and Exit still
                        ' work. Status strips derive from ToolStrip and also stay enabled.
                        If Not TypeOf ctlControl Is ToolStrip AndAlso Not TypeOf ctlControl Is MenuStrip Then
                            ctlControl.Enabled = False
                        End If
                    Next
            End Select

        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Writes the mode's text to the status panel, and in DM_NONE also clears Dirty.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        Try
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)

        Catch

        End Try

        If datamode = DATA_FORM_MODE.DM_NONE Then Dirty = False
    End Sub

    Private Sub SetUpStatusStrips()

        _SSManager = New TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.MODE_RTFM, Me.Mode)
        ssStatus.BringToFront()

        ' The caption joins the title with UserDiNo and the current district's name, so _MyTitle
        ' (set through MasterFile) must already be filled.
        TELTANORSystem.TELTANORNetBase.CoreRoutines.SetupFormCaption(Me, _MyTitle, UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")

    End Sub

    Private Sub SetupIcons()
        Me.Icon = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")
        mnuSave.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        ' Chr(91) and Chr(93) are the square brackets, so this tooltip reads "Save - [F9]"; the
        ' other tooltips follow the same pattern.
        tsbSave.ToolTipText = "Save - " & Chr(91) & "F9" & Chr(93)
        mnuExit.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        tsbExit.ToolTipText = "Close/Cancel - " & Chr(91) & "F12" & Chr(93)
        tsbExit.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        mnuClear.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClear.ToolTipText = "Clear Data - " & Chr(91) & "Shift + F1" & Chr(93)
        tsbClear.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        mnuDelete.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        tsbDelete.ToolTipText = "Delete Record - " & Chr(91) & "Ctrl + F8" & Chr(93)
        tsbDelete.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        mnuFirst.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap
        tsbFirst.ToolTipText = "First - " & Chr(91) & "Shift + F5" & Chr(93)
        tsbFirst.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap
        mnuNext.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap
        tsbNext.ToolTipText = "Next - " & Chr(91) & "F6" & Chr(93)
        tsbNext.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap
        mnuPrevious.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        tsbPrevious.ToolTipText = "Previous - " & Chr(91) & "F5" & Chr(93)
        tsbPrevious.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        mnuLast.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap
        tsbLast.ToolTipText = "Last - " & Chr(91) & "Shift + F6" & Chr(93)
        tsbLast.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap
        mnuPrintScreen.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        tsbPrintScreen.ToolTipText = "Print Screen " & Chr(91) & "F11" & Chr(93)
        tsbPrintScreen.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
    End Sub

#End Region

#Region "Form Audit Information "
    ''' <summary>
    ''' Builds "ID-MMDDYYYY-time". Despite their names, the date and time arrive as Date and
    ''' Integer; the time is zero-padded to eight digits before formatting, so 93015 becomes
    ''' "00093015". Any error returns "".
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String
        Dim strAudit As String = ""
        Try
            strAudit = strID.Trim() & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))
        Catch
        End Try
        Return strAudit
    End Function
#End Region

#Region "Form Message Display"
    ''' <summary>
    ''' Writes to the status label; an empty string clears it.
    ''' </summary>
    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            If tslStatus Is Nothing Then Exit Sub
            tslStatus.Text = pstrMessage

        Catch
        End Try
    End Sub
#End Region

#Region "Web Server I/O"
    ''' <summary>
    ''' Nothing is assigned to _PAFCategory first, so a failed fetch leaves no record for SaveData
    ''' to send. EnableDisableFields runs even after an exception.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Try
            Dim Rec As New GlobalServerCalls.RecordCall
            Dim strReturn As String
            _PAFCategory = Nothing
            With Rec
                .District = UserDiNo
                .FY = UserYear
                ' The record key is read from the last column of the grid's current row; if that
                ' cell is empty, an empty key is sent.
                If IsNothing(_mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns - 1, _mainForm.qgrdMasterFileData.GetCurrentRow)) = False Then
                    .MFKey = _mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns - 1, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString
                Else
                    .MFKey = ""
                End If
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With
            strReturn = GlobalServerCalls.CallForMasterfileRecord(Rec, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)
            Select Case strReturn
                ' Only "03" leads to parsing. The fixed-width record is cut to GetSize characters,
                ' and a shorter reply makes Substring throw, which shows "Record could not be
                ' read".
                Case "03" 'Record found
                    Try
                        _PAFCategory = New M_PAF_CATEGORIES
                        _PAFCategory = _PAFCategory.FromString(GlobalServerCalls._LastMFRecord.Substring(0, M_PAF_CATEGORIES.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)
                    Catch ex As Exception
                        _PAFCategory = Nothing
                        DisplayMessage("Record could not be read")
                    End Try
                Case "04" 'record not found
                    DisplayMessage("Server did not respond")
                Case Else
                    DisplayMessage("Server did not respond")
            End Select
            ' Setdata runs only after a successful parse, so the controls keep their previous
            ' values on any other reply.
            If IsNothing(_PAFCategory) = False Then
                Setdata(Nothing)
            End If

        Catch

        End Try
        EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Each entry is fixed width: characters 1 to 30 hold the key and 31 to 60 the description,
    ''' both right-trimmed. "ABC" padded to 30 and followed by "Admin" gives the Key "ABC" and the
    ''' Description "ABC - Admin". Mid returns "" past the end, so short entries still load, and an
    ''' empty array adds no rows.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Try
            _FormLoading = True
            _Siblings = New DataTable
            With _Siblings
                .Clear()
                .Columns.Add("Key", Type.GetType("System.String"))
                .Columns.Add("Description", Type.GetType("System.String"))
                Dim dRow As DataRow

                Dim valueToAdd As String
                For intLoop As Integer = 0 To UBound(pstrSibs)
                    valueToAdd = pstrSibs(intLoop)
                    dRow = .NewRow
                    dRow("Key") = RTrim(Mid(valueToAdd, 1, 30))
                    dRow("Description") = RTrim(Mid(valueToAdd, 1, 30)) & " - " & RTrim(Mid(valueToAdd, 31, 30))
                    .Rows.Add(dRow)
                Next

            End With
            With cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    ' Selects the row whose key is in the grid's first column. _FormLoading stays
                    ' True meanwhile, so binding and selecting start no fetch.
                    .SelectedValue = _mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim
                Catch
                End Try
            End With

        Catch
        Finally
            _FormLoading = False
        End Try

    End Sub

    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
        'Not Usefull for this form
    End Sub

    ''' <summary>
    ''' pvarData is ignored; the values come from _PAFCategory. In add mode the typed name, code and
    ''' abbreviation are kept, and only the flags and the audit text are copied.
    ''' </summary>
    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Try
            _FormLoading = True
            With _PAFCategory
                If Mode <> DATA_FORM_MODE.DM_ADD Then
                    txtName.Text = .Name
                    txtCode.Text = .Code
                    qtxtAbbr.Text = .NameAbbr

                End If
                qchkPreset.Checked = IIf(.PrintPresetDataFlag = "Y", True, False)
                For ctr As Integer = 0 To 5
                    Dim strControlText As String = "qchk" & (ctr + 1).ToString
                    If GroupBox1.Controls.ContainsKey(strControlText) Then
                        Dim qchk As System.Windows.Forms.CheckBox = GroupBox1.Controls.Item(strControlText)
                        qchk.Checked = IIf(.DistrList(ctr) = "Y", True, False)
                    End If
                Next
                tslAudit.Text = CreateAuditInfo(.AuditId, .AuditDate, .AuditTime)
            End With

        Catch
        Finally
            ' Filling the controls raises TextChanged and CheckedChanged, which set Dirty, so it
            ' is cleared afterwards.
            Dirty = False
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Shared, so it can be used as a delegate without an instance. It unsubscribes itself from
    ''' _SCB.NotifyServerTimeout and clears _IsProcessing, even if the unsubscribe throws.
    ''' </summary>
    Friend Shared Sub HandleTimeout(ByVal sender As Object)
        Try
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch
        End Try

        _IsProcessing = False
    End Sub
#End Region

#Region "Text Box Events"
    ''' <summary>
    ''' Any edit in the three text boxes marks the form dirty; in DM_NONE the Dirty setter turns
    ''' this back to False.
    ''' </summary>
    Private Sub txtCode_TextChanged(sender As Object, e As EventArgs) Handles txtCode.TextChanged, qtxtAbbr.TextChanged, txtName.TextChanged
        Dirty = True
    End Sub
#End Region

#Region "Controls"
    ''' <summary>
    ''' Joins txtCode1 to txtCode5, each padded to at least four characters, and skips any that are
    ''' missing: "AB" and "C" give "AB  C   ". PadRight does not truncate, so longer text is kept
    ''' whole.
    ''' </summary>
    Private Function GetCurrentCode() As String
        GetCurrentCode = ""
        For ctr As Integer = 1 To 5
            Dim controlname As String = "txtCode" & ctr.ToString
            If Me.Controls.ContainsKey(controlname) Then
                Dim txtControl As TELTANORSystem.GUI.Controls.TELTANORTextBox = Me.Controls(controlname)
                GetCurrentCode &= txtControl.Text.PadRight(4, " "c)
            End If
        Next

    End Function

    ''' <summary>
    ''' Toggling the preset box or any distribution box marks the form dirty.
    ''' </summary>
    Private Sub qchk1_CheckedChanged(sender As Object, e As EventArgs) Handles qchkPreset.CheckedChanged, qchk6.CheckedChanged, qchk5.CheckedChanged, qchk4.CheckedChanged, qchk3.CheckedChanged, qchk2.CheckedChanged, qchk1.CheckedChanged
        Dirty = True
    End Sub

#End Region

End Class
