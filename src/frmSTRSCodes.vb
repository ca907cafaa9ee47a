' Windows form for viewing, adding, editing and deleting one kind of master-file code record:
' code, name, abbreviation, PPP flag and a use flag. The record to show comes from the current row
' of the grid on _mainForm. GetComplicatedMasterFileRecord fetches that row's record from the
' server, and Setdata copies it into the fields. SaveData checks the fields, builds a fixed-layout
' record and sends it as an add, update or delete. Navigation buttons move the grid row and then
' reload. Mode decides which commands are enabled, Dirty tracks unsaved edits, and _FormLoading
' stops the siblings combo from reloading while code changes it.
Option Strict On
Option Explicit On
Imports System.Math
Imports System.IO
Imports System.Data.OleDb
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Databases
Imports System.Runtime.InteropServices

Partial Public Class frmSTRSCodes : Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region " Master File Form Declarations"
    ''' <summary>
    ''' Set by the caller before the form loads; SecurityID and Description supply the title, the
    ''' record ID and the code type.
    ''' </summary>
    Private _MasterFile As CMasterfile
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal Value As CMasterfile)
            _MasterFile = Value
            ' Title becomes "Description (SecurityID)" with both parts trimmed, for example "Codes
            ' (RC12)". It is left alone when SecurityID is Nothing, and SetupFormCaption later
            ' reads it during Load.
            If Not Value.SecurityID Is Nothing Then
                Title = Trim(Value.Description) & " (" & Trim(Value.SecurityID) & ")"
            End If
        End Set
    End Property
    Private _SSManager As TELTANORStatusStripManager
    Private _Mode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE
    ''' <summary>
    ''' Mode is read by Load, the status strips, EnableDisableFields and SaveData, so it must be set
    ''' before the form is shown.
    ''' </summary>
    Friend Property Mode() As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal value As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
            _Mode = value
        End Set
    End Property
    Private _Dirty As Boolean
    Private _MyTitle As String
    ''' <summary>
    ''' Shared by every instance of this form; HandleTimeout clears it.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSocketProxy
    Private _FormLoading As Boolean = False
    Private _ModeAddNoPreload As Boolean = False
    ''' <summary>
    ''' Stored for the interface only; no method shown here reads it.
    ''' </summary>
    Private _InitialRow As Integer

    ''' <summary>
    ''' Working copy of the record: filled by GetComplicatedMasterFileRecord, shown by Setdata and
    ''' rebuilt from the fields by SaveData.
    ''' </summary>
    Private _STRSCodes As RETSYS.M_RCA_STRS_CODES = Nothing

#Region " Master File Form Properties and Public Data"
    Private msmfMasterFile As SimpleMasterFileData    ' Simple master file object

    Private _LastVerifyError As String = ""
    ''' <summary>
    ''' Key/Description table built by LoadSiblings. It is the combo's data source and the list
    ''' SaveData checks for duplicate codes.
    ''' </summary>
    Private _Siblings As DataTable
    Private _CurrentFormat As String = ""
    ''' <summary>
    ''' True only while the Delete command runs SaveData, so that SaveData sends a delete instead of
    ''' an add or update.
    ''' </summary>
    Private _boofromDelete As Boolean = False

#End Region

#End Region

    ''' <summary>
    ''' Marks unsaved edits for the close and navigation prompts and for the "*" in the status
    ''' strip's DirtyPanel.
    ''' </summary>
    Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal Value As Boolean)
            Try
                ' In view mode every attempt to set Dirty stores False, so edits there never
                ' trigger the abandon prompt.
                If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.VIEW_MODE Then Value = False
                _Dirty = Value
                ' Before SetUpStatusStrips runs the flag is still stored but nothing is shown.
                If _SSManager Is Nothing OrElse _SSManager.UpperStatusStrip.Items.Item("DirtyPanel") Is Nothing Then Exit Property
                If _Dirty Then
                    _SSManager.UpperStatusStrip.Items.Item("DirtyPanel").Text = "*"
                Else
                    _SSManager.UpperStatusStrip.Items.Item("DirtyPanel").Text = ""
                End If
            Catch ex As Exception
            End Try
        End Set
    End Property
    Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(ByVal Value As String)
            _MyTitle = Value
        End Set
    End Property
    Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return _ModeAddNoPreload
        End Get
        Set(ByVal Value As Boolean)
            _ModeAddNoPreload = Value
        End Set
    End Property
    Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(ByVal Value As Integer)
            _InitialRow = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Asks before closing only when there are edits in edit or add mode; answering No cancels the
    ''' close.
    ''' </summary>
    Private Sub frmSTRSCodes_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Dirty Then
            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.EDIT_MODE OrElse Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then e.Cancel = True
                End If
            End If
        End If

        ' Runs even when the close was cancelled, so the window layout is saved either way.
        SaveSettings()
    End Sub
    ''' <summary>
    ''' Order matters: saved window settings load first, and the status strips need Mode and the
    ''' title. The record load follows, and the enable state is set last from the loaded row
    ''' position.
    ''' </summary>
    Private Sub frmSTRSCodes_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LoadSettings()

        SetUpStatusStrips()

        SetupIcons()

        ' In add mode with a preload, the combo names the code whose values are copied into the
        ' new record.
        If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE AndAlso Not ModeAddNoPreload Then
            lblSiblings.Text = "Using Code:"
        End If

        ' A preloaded add still fetches the current grid row, but Setdata leaves code, name and
        ' abbreviation empty in add mode.
        If Not (Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE AndAlso ModeAddNoPreload) Then GetComplicatedMasterFileRecord()
        EnableDisableFields()
    End Sub

#Region " Menus and ToolStrips "

    Private Sub tsbSave_Click(sender As System.Object, e As System.EventArgs) Handles mnuSave.Click, tsbSave.Click
        ' The wait cursor doubles as a re-entry guard: every command handler exits while another
        ' is still busy.
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode <> TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.VIEW_MODE Then
                DisplayMessage("")
                ' In view mode Save does nothing.
                SaveData()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub tsbExit_Click(sender As System.Object, e As System.EventArgs) Handles mnuExit.Click, tsbExit.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.Close()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbClear_Click(sender As System.Object, e As System.EventArgs) Handles mnuClear.Click, tsbClear.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ClearScreen()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbDelete_Click(sender As System.Object, e As System.EventArgs) Handles mnuDelete.Click, tsbDelete.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            ' Delete goes through SaveData, so VerifyData still requires Code and Name to be
            ' filled before the delete is sent.
            If MessageBox.Show("Are you sure you want to delete this record?", TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.Cancel Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            _boofromDelete = True
            SaveData()
            ' Reset right after the call; SaveData catches its own errors, so this line is reached
            ' unless the call itself throws.
            _boofromDelete = False
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' First, Previous, Next and Last share one pattern: prompt to abandon edits, move the grid row
    ''' on _mainForm, sync the combo, then reload the record.
    ''' </summary>
    Private Sub tsbFirst_Click(sender As System.Object, e As System.EventArgs) Handles mnuFirst.Click, tsbFirst.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.EDIT_MODE OrElse Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
                If Dirty Then
                    ' Exit Sub inside Try still runs Finally, which restores the cursor and
                    ' _FormLoading.
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            ' Prevents the combo's SelectedValueChanged handler from loading the record a second
            ' time when SelectedValue is set below.
            _FormLoading = True
            Dim strCode As String = _mainForm.GoToFirstRow(0)
            cboSiblings.SelectedValue = strCode
            GetComplicatedMasterFileRecord()

        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbPrevious_Click(sender As System.Object, e As System.EventArgs) Handles mnuPrevious.Click, tsbPrevious.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.EDIT_MODE OrElse Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            _FormLoading = True
            Dim strCode As String = _mainForm.GoToPreviousRow(0)
            cboSiblings.SelectedValue = strCode
            GetComplicatedMasterFileRecord()

        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbNext_Click(sender As System.Object, e As System.EventArgs) Handles mnuNext.Click, tsbNext.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.EDIT_MODE OrElse Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            _FormLoading = True
            Dim strCode As String = _mainForm.GoToNextRow(0)
            cboSiblings.SelectedValue = strCode
            GetComplicatedMasterFileRecord()

        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbLast_Click(sender As System.Object, e As System.EventArgs) Handles mnuLast.Click, tsbLast.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.EDIT_MODE OrElse Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            _FormLoading = True
            Dim strCode As String = _mainForm.GoToLastRow(0)
            cboSiblings.SelectedValue = strCode
            GetComplicatedMasterFileRecord()

        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbPrintScreen_Click(sender As System.Object, e As System.EventArgs) Handles mnuPrintScreen.Click, tsbPrintScreen.Click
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
    ''' Choosing a code in the combo moves the grid to that code and reloads it. Changes made by
    ''' code while _FormLoading is True are ignored.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboSiblings.SelectedValueChanged
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            If _FormLoading Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' In add mode the combo only shows the chosen code, so picking another one does not
            ' reload the record.
            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then Exit Sub
            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.EDIT_MODE OrElse Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            With _mainForm
                .GoToRowForCode(cboSiblings.SelectedValue.ToString, 0)
            End With
            GetComplicatedMasterFileRecord()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Save Code Locations"

    Private Sub SaveSettings()
        Try
            SaveCustomSettings.SaveFormSettings(Me, "")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LoadSettings()
        Try
            ' 890 and 700 are passed as the width and height when no saved layout applies.
            SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")

        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region " Master File Interface Routines"
    ''' <summary>
    ''' Returns False for view mode, failed checks, a duplicate new code, a server refusal or any
    ''' exception. Returns True only after the server call succeeds, which also clears Dirty.
    ''' </summary>
    Private Function SaveData() As Object Implements _IComplicatedMasterFile.Save
        Try
            'we only want to add/edit...
            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.VIEW_MODE Then Return False
            Dim Message As String = ""
            If Not VerifyData(Message) Then Return False
            'Does this record already exist?
            Dim strAction As GlobalServerCalls.MFOption
            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
                ' Single quotes are doubled for the DataTable filter, so code O'B becomes Key =
                ' 'O''B'. If LoadSiblings has not run, _Siblings is Nothing and the exception path
                ' reports the save failure.
                Dim FoundKey() As System.Data.DataRow = _Siblings.Select("Key = '" & Replace(Trim(txtCode.Text), "'", "''") & "'")
                If Not FoundKey Is Nothing AndAlso FoundKey.Length > 0 Then
                    DisplayMessage(Trim(txtCode.Text) & " already exists")
                    txtCode.Focus()
                    Return False
                Else
                    ' A new record starts from an empty copy, so nothing from the preloaded record
                    ' is carried over except what the fields hold.
                    _STRSCodes = Nothing
                End If
            End If

            'Now go fill that bastard in!!
            With _STRSCodes
                ' Takes the two characters at index 2 and 3 of SecurityID, so "RC12" gives "12". A
                ' SecurityID shorter than 4 characters throws, and the save reports failure.
                .CodeType = _MasterFile.SecurityID.Substring(2, 2)
                .NameAbbr = txtAbbrev.Text
                .Name = txtName.Text
                .Code = txtCode.Text
                .PPPFlag = qtxtPPPFlag.Text
                ' The check box is stored as "Y" or "N".
                .UseCode = IIf(qchkUseValue.Checked = True, "Y", "N").ToString
            End With
            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
                strAction = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                strAction = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If
            ' Delete overrides the mode-based action; Delete is disabled in add mode, so this
            ' applies to existing records.
            If _boofromDelete Then
                strAction = GlobalServerCalls.MFOption.MF_OPTION_DELETE
            End If

            Dim ComplexMFD As New ComplexMasterFileData
            With ComplexMFD
                ' Keys are fixed width: the ID is padded right to 4 with spaces, and district and
                ' year are padded left to 2 with zeros, so "7" becomes "07".
                .mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " "c)
                .mstrDistrict = UserDiNo.PadLeft(2, "0"c)
                .mstrFY = UserYear.PadLeft(2, "0"c)
                .code = Trim(txtCode.Text)
                .MFKey = Trim(txtCode.Text)
                .mstrRecordToSave = _STRSCodes.AsString(_MySocketProxy.ServerDataType)
                If Not ComplexMFD.SaveRecord(strAction, MasterFile, Me) Then
                    Return False
                End If
            End With
            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
                DisplayMessage("Add complete.")
            Else
                If _boofromDelete Then
                    DisplayMessage("Delete complete.")
                Else
                    DisplayMessage("Update complete.")
                End If

            End If
            Dirty = False
            Return True
        Catch ex As Exception
            DisplayMessage("The record could not be saved: " & ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Checks Code first, then Name, and stops at the first empty one. The reason goes to the
    ''' status strip and focus moves to that field; msg is not changed.
    ''' </summary>
    Private Function VerifyData(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify

        Try
            ' Verify required fields are filled in.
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

    ''' <summary>
    ''' Only top-level controls are visited, by type name; txtFY keeps its text. Clearing the fields
    ''' fires their TextChanged handlers, which marks the form dirty.
    ''' </summary>
    Private Sub ClearScreen()
        Try
            For Each c As Control In Me.Controls
                Select Case TypeName(c)
                    Case "TELTANORTextBox"
                        If c.Name = "txtFY" Then Continue For
                        c.Text = ""

                    Case "TELTANORComboBox"
                        Dim teltanorCombobox As TELTANORSystem.GUI.Controls.TELTANORComboBox = DirectCast(c, TELTANORSystem.GUI.Controls.TELTANORComboBox)
                        Try
                            ' Combos are tried with "", then " ", then "0" until one is accepted
                            ' as a value; a failure at any step is ignored.
                            teltanorCombobox.SelectedValue = ""
                        Catch ex As Exception
                        End Try
                        If teltanorCombobox.SelectedValue Is Nothing Then
                            Try
                                teltanorCombobox.SelectedValue = " "
                            Catch ex As Exception
                            End Try
                        End If
                        If teltanorCombobox.SelectedValue Is Nothing Then
                            Try
                                teltanorCombobox.SelectedValue = "0"
                            Catch ex As Exception
                            End Try
                        End If

                    Case "TELTANORCheckBox"
                        Dim teltanorCBox As TELTANORSystem.GUI.Controls.TELTANORCheckBox = DirectCast(c, TELTANORSystem.GUI.Controls.TELTANORCheckBox)
                        teltanorCBox.Checked = False
                    Case Else
                End Select
            Next

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Enables or disables commands for the current Mode. Navigation is allowed only when _mainForm
    ''' is not already on the first or last row. The code field can be edited only in add mode,
    ''' since it is the record key.
    ''' </summary>
    Private Sub EnableDisableFields()
        Try
            Select Case Mode
                Case TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE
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

                Case TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.EDIT_MODE
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False

                    mnuFirst.Enabled = (Not _mainForm.OnFirstRow())
                    tsbFirst.Enabled = (Not _mainForm.OnFirstRow())
                    mnuPrevious.Enabled = (Not _mainForm.OnFirstRow())
                    tsbPrevious.Enabled = (Not _mainForm.OnFirstRow())
                    mnuNext.Enabled = (Not _mainForm.OnLastRow())
                    tsbNext.Enabled = (Not _mainForm.OnLastRow())
                    mnuLast.Enabled = (Not _mainForm.OnLastRow())
                    tsbLast.Enabled = (Not _mainForm.OnLastRow())

                    txtCode.Enabled = False

                Case TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.VIEW_MODE
                    mnuSave.Enabled = False
                    tsbSave.Enabled = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False

                    mnuClear.Enabled = False
                    tsbClear.Enabled = False

                    mnuFirst.Enabled = (Not _mainForm.OnFirstRow())
                    tsbFirst.Enabled = (Not _mainForm.OnFirstRow())
                    mnuPrevious.Enabled = (Not _mainForm.OnFirstRow())
                    tsbPrevious.Enabled = (Not _mainForm.OnFirstRow())
                    mnuNext.Enabled = (Not _mainForm.OnLastRow())
                    tsbNext.Enabled = (Not _mainForm.OnLastRow())
                    mnuLast.Enabled = (Not _mainForm.OnLastRow())
                    tsbLast.Enabled = (Not _mainForm.OnLastRow())

                    ' View mode disables every top-level control except tool strips and menu
                    ' strips, so navigation and Exit stay usable.
                    For Each ctlControl As Control In Me.Controls
                        If TypeOf (ctlControl) Is ToolStrip OrElse TypeOf (ctlControl) Is MenuStrip Then
                            Continue For
                        End If
                        ctlControl.Enabled = False
                    Next
            End Select

        Catch ex As Exception
        End Try

    End Sub

#Region " Screen Routines"
    ''' <summary>
    ''' Shows the mode on the status strip; switching to view mode also clears Dirty.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
        Try
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception
        End Try

        ' Runs even if the status panel could not be updated.
        If datamode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.VIEW_MODE Then
            Dirty = False
        End If
    End Sub

    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager(Me)
        ' Must run before Dirty can show "*", since the Dirty setter needs _SSManager and its
        ' DirtyPanel.
        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.Erase, Mode)
        ssStatus.BringToFront()

        SetupFormCaption(Me, _MyTitle, UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")

    End Sub

    Private Sub SetupIcons()
        ' Set up the toolstrip and tool bar icons
        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")

        mnuSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        ' The shortcut keys in these tooltips are display text only; this file does not wire them.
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
    ''' Builds "ID-date-time". The time is zero-padded to 8 digits before formatting, so 93015
    ''' becomes "00093015". Any failure returns "".
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String
        Dim strAudit As String = ""
        Try
            strAudit = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))
        Catch ex As Exception
        End Try
        Return strAudit
    End Function

    ''' <summary>
    ''' Writes to the status label; the message is dropped if the label does not exist.
    ''' </summary>
    Private Sub DisplayMessage(pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage

        Try
            If tslStatus Is Nothing Then Exit Sub
            tslStatus.Text = pstrMessage

        Catch ex As Exception
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Fetches the record for the code in column 0 of the grid's current row; an empty cell sends
    ''' an empty key. A reply of "03" means the record was found. Any other reply shows a message
    ''' and leaves the fields unchanged.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Try

            Dim RecCall As New GlobalServerCalls.RecordCall
            _STRSCodes = Nothing
            With RecCall
                .District = UserDiNo
                .FY = UserYear
                ' GetCellValue is called again below because the first call only tests for
                ' Nothing.
                If Not (IsNothing(_mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow))) Then
                    .MFKey = _mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString
                Else
                    .MFKey = ""
                End If
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            Dim sData As String
            sData = GlobalServerCalls.CallForMasterfileRecord(RecCall, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)

            Select Case sData
                Case "03"
                    'Record found!
                    Try
                        _STRSCodes = Nothing
                        ' Parses only the first GetSize characters of the reply. A parse failure
                        ' is shown and leaves the fields as they were.
                        _STRSCodes = _STRSCodes.FromString(_LastMFRecord.Substring(0, _STRSCodes.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)
                    Catch ex As Exception
                        DisplayMessage("Unable to read the STRS code: " & ex.Message)
                    End Try

                Case "04"
                    'Response we expect if record not found
                    DisplayMessage("Server did not respond")
                Case Else
                    DisplayMessage("Server did not respond")
            End Select

            ' The fields are filled only when the record has a Code value; otherwise the form
            ' keeps its current contents.
            If Not IsNothing(_STRSCodes.Code) Then
                Setdata(Nothing)
            End If
        Catch ex As Exception
        End Try
        ' Outside the Try, so the command states are refreshed even after a failed fetch.
        EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Each entry is fixed width: characters 1-30 are the key and 31-60 the description. For
    ''' example, "A1" padded to 30 followed by "Alpha" becomes Key "A1" and Description "A1 -
    ''' Alpha". _FormLoading keeps the combo handler from firing while the list is bound.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Dim oRow As DataRow
        Dim intIndex As Integer
        Try
            _FormLoading = True
            _Siblings = New DataTable
            With _Siblings
                .Clear()
                .Columns.Add("Key", Type.GetType("System.String"))
                .Columns.Add("Description", Type.GetType("System.String"))

                For intIndex = 0 To UBound(pstrSibs)
                    Dim strRow As String = pstrSibs(intIndex)
                    oRow = .NewRow
                    oRow.Item("Key") = RTrim(Mid$(strRow, 1, 30))
                    oRow.Item("Description") = RTrim(Mid$(strRow, 1, 30)) & " - " & RTrim(Mid(strRow, 31, 30))
                    .Rows.Add(oRow)
                Next intIndex
            End With

            With cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    ' Selects the grid's current code; if there is none, or it is not in the list,
                    ' the error is ignored and the selection stays as binding left it.
                    .SelectedValue = _mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim
                Catch ex As Exception
                End Try
            End With

        Catch ex As Exception
        Finally
            _FormLoading = False
        End Try
    End Sub

    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord

    End Sub

    ''' <summary>
    ''' pvarData is not read; the values always come from _STRSCodes. _FormLoading silences the
    ''' combo while the fields are filled.
    ''' </summary>
    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Try
            _FormLoading = True
            With _STRSCodes
                ' In add mode the key fields are left as they are, so a preloaded add copies only
                ' the PPP flag and the use flag.
                If Mode <> TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
                    txtName.Text = .Name.Trim
                    txtCode.Text = .Code
                    txtAbbrev.Text = .NameAbbr.Trim
                End If

                qtxtPPPFlag.Text = .PPPFlag.Trim
                ' A UseCode of Nothing, blank or "Y" means checked; any other value means
                ' unchecked.
                If .UseCode Is Nothing OrElse .UseCode = "Y" OrElse .UseCode.Trim = "" Then
                    qchkUseValue.Checked = True
                Else
                    qchkUseValue.Checked = False
                End If

                tslAudit.Text = CreateAuditInfo(.AuditId, .AuditDate, .AuditTime)
            End With
        Catch ex As Exception
        Finally
            ' Filling the fields fires TextChanged and CheckedChanged, which set Dirty; this
            ' resets it so a freshly loaded record does not count as edited.
            Dirty = False
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Shared handler that unhooks itself from _SCB.NotifyServerTimeout and clears the shared
    ''' _IsProcessing flag. Errors while unhooking are ignored.
    ''' </summary>
    Friend Shared Sub HandleTimeout(ByVal sender As Object)
        Try
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception
        End Try
        _IsProcessing = False
    End Sub
    ''' <summary>
    ''' Joins txtCode1 to txtCode5, each padded right to 4 characters and skipped if the control is
    ''' missing. For example, "AB" and "X" give "AB  X   "; longer text is not cut.
    ''' </summary>
    Private Function GetCurrentCode() As String
        GetCurrentCode = ""
        Dim t As Integer
        Dim strID As String
        For t = 1 To 5
            strID = "txtCode" & t.ToString
            If Me.Controls.ContainsKey(strID) Then
                With CType(Me.Controls(strID), TELTANORSystem.GUI.Controls.TELTANORTextBox)
                    GetCurrentCode = GetCurrentCode & .Text.PadRight(4, " "c)
                End With
            End If
        Next t
    End Function

#End Region

    ''' <summary>
    ''' Any user edit to these fields marks the form dirty; the Dirty setter still forces False in
    ''' view mode.
    ''' </summary>
    Private Sub qchkUseValue_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles qchkUseValue.CheckedChanged
        Dirty = True
    End Sub

    Private Sub qtxtPPPFlag_TextChanged(sender As System.Object, e As System.EventArgs) Handles qtxtPPPFlag.TextChanged, txtName.TextChanged, txtCode.TextChanged, txtAbbrev.TextChanged
        Dirty = True
    End Sub
End Class
