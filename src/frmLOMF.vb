' Maintains the records of one master file, whose key is up to five four-character org-level
' codes, along with a name and an abbreviation for each record. During Load the form asks the
' server for the level formats and waits in a DoEvents loop until a shared callback fills
' _OrgLevelDefinitions or a timeout ends the wait. Those definitions then set the label captions,
' the text-box lengths and the required checks. The current row of the _mainForm grid picks which
' record GetComplicatedMasterFileRecord fetches into _LocOrg and Setdata shows. SaveData rebuilds
' _LocOrg from the controls and sends an add, update or delete. Load reads Mode, ModeAddNoPreload
' and the title built by the MasterFile setter, so these need to be assigned before the form is
' shown.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Databases.PERPAY

Partial Public Class frmLOMF
    Implements _IComplicatedMasterFile

#Region " Property Routines "
    ''' <summary>
    ''' The master file descriptor; its SecurityID is sent as the master file ID on every fetch and
    ''' save.
    ''' </summary>
    Private _MasterFile As CMasterfile
    ''' <summary>
    ''' Created in SetUpStatusStrips; the Dirty setter checks it for Nothing because Dirty can
    ''' change before Load has run.
    ''' </summary>
    Private _SSManager As TELTANORStatusStripManager
    Private _Mode As DATA_FORM_MODE
    ''' <summary>
    ''' Backing field for Dirty; set it through the property so the "*" panel stays in step.
    ''' </summary>
    Private _Dirty As Boolean
    Private _MyTitle As String
    ''' <summary>
    ''' Shared wait flag for the format request: GetOrgLevelFormats sets it and loops until
    ''' ProcessGetOrgLevelFormats (status 03 or 04) or HandleTimeout clears it. It is Shared because
    ''' those handlers are Shared.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSocketProxy

    ''' <summary>
    ''' While True, cboSiblings_SelectedIndexChanged ignores selection changes, so setting the combo
    ''' in code does not trigger a second fetch.
    ''' </summary>
    Private _FormLoading As Boolean = False
    ''' <summary>
    ''' When True in add mode, Load skips the initial record fetch, so the form opens empty.
    ''' </summary>
    Private _ModeAddNoPreload As Boolean = False
    Private _InitialRow As Integer
    ''' <summary>
    ''' Working copy of the record: it is filled from the server reply, shown by Setdata and rebuilt
    ''' from the controls by SaveData before it is serialised.
    ''' </summary>
    Private _LocOrg As M_ORG_LEVEL = New M_ORG_LEVEL
    Private msmfMasterFile As SimpleMasterFileData
    Private _LastVerifyError As String = ""
    ''' <summary>
    ''' Key/Description table built by LoadSiblings; it backs cboSiblings and is searched by
    ''' SaveData to reject a duplicate key in add mode.
    ''' </summary>
    Private _Siblings As DataTable
    Private _CurrentFormat As String = ""

    ''' <summary>
    ''' Makes SaveData send a delete instead of an add or update; only tsbDelete_Click sets it, and
    ''' only for the length of its SaveData call.
    ''' </summary>
    Private _boofromDelete As Boolean = False

    ''' <summary>
    ''' Format of one org level as reported by the server: the digit that becomes the text box
    ''' MaxLength, whether the level must be filled in, and the caption text.
    ''' </summary>
    Private Structure OrgLevelDefinition
        Public MaxLength As Integer
        Public Required As Boolean
        Public Label As String
    End Structure

    ''' <summary>
    ''' Shared by every instance of the form because the Shared reply handler writes it. Indexes 0
    ''' to 4 are read and written, one for each qlblCodeN/txtCodeN pair.
    ''' </summary>
    Private Shared _OrgLevelDefinitions(5) As OrgLevelDefinition

    Public Property Dirty() As Boolean
        Set(ByVal Value As Boolean)
            Try
                ' In ModeNone nothing can be saved, so any attempt to mark the form dirty is
                ' turned into False.
                If Mode = DATA_FORM_MODE.ModeNone Then
                    Value = False
                End If
                _Dirty = Value
                If _SSManager IsNot Nothing Then
                    ' The panel is looked up by name; if the status strip has no "DirtyPanel"
                    ' item, only the field changes.
                    If _SSManager.UpperStatusStrip.Items("DirtyPanel") IsNot Nothing Then
                        If _Dirty Then
                            _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                        Else
                            _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                        End If
                    End If
                End If
            Catch ex As Exception
                'Do Nothing....
            End Try
        End Set
        Get
            Return _Dirty
        End Get
    End Property

    Public Property Title() As String
        Set(ByVal Value As String)
            _MyTitle = Value
        End Set
        Get
            Return _MyTitle
        End Get
    End Property

    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Set(ByVal value As Boolean)
            _ModeAddNoPreload = value
        End Set
        Get
            Return _ModeAddNoPreload
        End Get
    End Property

    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Set(ByVal value As Integer)
            _InitialRow = value
        End Set
        Get
            Return _InitialRow
        End Get
    End Property

    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Set(ByVal value As CMasterfile)
            _MasterFile = value
            ' The title is only rebuilt when a SecurityID is present. For example, Description
            ' "ABC " and SecurityID "X1 " give "ABC (X1)".
            If value.SecurityID <> Nothing Then
                Title = Trim(value.Description) & " (" & Trim(value.SecurityID) & ")"
            End If
        End Set
        Get
            MasterFile = _MasterFile
        End Get
    End Property

    Friend Property Mode() As DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Set(ByVal value As DATA_FORM_MODE)
            _Mode = value
        End Set
        Get
            Mode = _Mode
        End Get
    End Property
#End Region

#Region " Form & Controls Event Procedures "
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()


    End Sub

    ''' <summary>
    ''' Closing is cancelled only when the form is dirty in add or edit mode and the user answers
    ''' No. Settings are saved even when the close is cancelled.
    ''' </summary>
    Private Sub frmLOMF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Dirty Then
            If Mode = DATA_FORM_MODE.AddRecMode OrElse Mode = DATA_FORM_MODE.EditRecMode Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        e.Cancel = True
                    End If
                End If
            End If
        End If
        SaveSettings()
    End Sub

    Private Sub frmLOMF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters: the status strips need Mode and _MyTitle, and the org-level formats must
        ' arrive before the record is shown and before the captions and lengths are applied.
        LoadSettings()
        SetUpStatusStrips()
        SetupIcons()
        GetOrgLevelFormats()
        ' With a preload in add mode, the sibling combo is relabelled because it shows the code of
        ' the fetched record rather than acting as a navigator.
        If Mode = DATA_FORM_MODE.AddRecMode AndAlso ModeAddNoPreload = False Then
            lblSiblings.Text = "Using Code:"
        End If
        If Not (Mode = DATA_FORM_MODE.AddRecMode AndAlso ModeAddNoPreload = True) Then
            GetComplicatedMasterFileRecord()
        End If
        ' SetLabelCaptions runs after EnableDisableFields, so a code box whose definition has an
        ' empty label ends up disabled even if add mode enabled it.
        EnableDisableFields()
        SetLabelCaptions()
    End Sub

    ''' <summary>
    ''' Copies each of the five definitions onto qlblCodeN (caption) and txtCodeN (MaxLength). A
    ''' level with no label has its text box disabled. Controls are looked up by name among the
    ''' form's direct children, and missing ones are skipped.
    ''' </summary>
    Private Sub SetLabelCaptions()
        Dim I As Integer
        For I = 0 To 4
            With _OrgLevelDefinitions(I)
                Dim stControlName As String = "qlblCode" & (I + 1).ToString
                If Me.Controls.ContainsKey(stControlName) Then
                    TryCast(Me.Controls.Item(stControlName), TELTANORLabel).Text = .Label
                End If
                If IsNumeric(.MaxLength) Then
                    stControlName = "txtCode" & (I + 1).ToString
                    If Me.Controls.ContainsKey(stControlName) Then
                        With TryCast(Me.Controls.Item(stControlName), TELTANORTextBox)
                            .MaxLength = _OrgLevelDefinitions(I).MaxLength
                            If _OrgLevelDefinitions(I).Label = "" Then
                                .Enabled = False
                            End If
                        End With
                    End If
                End If
            End With
        Next
    End Sub

    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSave.Click, tsbSave.Click
        ' The wait cursor doubles as a busy flag: a click that arrives while another action is
        ' still running (for example through Application.DoEvents) is ignored. The same guard
        ' starts every toolbar handler.
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            If Not Mode = DATA_FORM_MODE.ModeNone Then
                ' Clears the status text first, so the message left afterwards comes only from
                ' this save attempt.
                DisplayMessage("")
                SaveData()
            End If
        Catch ex As Exception
            ' Do Nothing
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExit.Click, tsbExit.Click
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.Close()
        Catch ex As Exception
            ' Do Nothing
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuClear.Click, tsbClear.Click
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            ClearScreen()
        Catch ex As Exception
            ' Do Nothing
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDelete.Click, tsbDelete.Click
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Deletion reuses SaveData with the flag set, so VerifyData still runs and a blank
            ' name stops the delete. The flag goes back to False because SaveData catches its own
            ' exceptions and always returns.
            _boofromDelete = True
            SaveData()
            _boofromDelete = False
        Catch ex As Exception
            ' Do Nothing
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFirst.Click, tsbFirst.Click
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            ' An Exit Sub inside Try still runs Finally, so answering No restores the cursor and
            ' clears _FormLoading.
            If Mode = DATA_FORM_MODE.AddRecMode OrElse Mode = DATA_FORM_MODE.EditRecMode Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & _
                              "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            ' Keeps the SelectedValue assignment below from firing the combo handler, which would
            ' fetch the record a second time.
            _FormLoading = True
            Dim stKey As String = _mainForm.GoToFirstRow(1)
            ' A blank key from the main form means no move was made, and the form is left as it
            ' is.
            If stKey.Trim = "" Then
            Else
                Me.cboSiblings.SelectedValue = stKey
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
            ' Do Nothing
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrevious.Click, tsbPrevious.Click
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.AddRecMode OrElse Mode = DATA_FORM_MODE.EditRecMode Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & _
                              "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _FormLoading = True
            Dim stKey As String = _mainForm.GoToPreviousRow(1)
            If stKey.Trim = "" Then
            Else
                Me.cboSiblings.SelectedValue = stKey
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
            ' Do Nothing
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNext.Click, tsbNext.Click
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.AddRecMode OrElse Mode = DATA_FORM_MODE.EditRecMode Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & _
                              "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _FormLoading = True
            Dim stKey As String = _mainForm.GoToNextRow(1)
            If stKey.Trim = "" Then
            Else
                Me.cboSiblings.SelectedValue = stKey
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
            ' Do Nothing
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbLast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLast.Click, tsbLast.Click
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.AddRecMode OrElse Mode = DATA_FORM_MODE.EditRecMode Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & _
                              "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _FormLoading = True
            Dim stKey As String = _mainForm.GoToLastRow(1)
            If stKey.Trim = "" Then
            Else
                Me.cboSiblings.SelectedValue = stKey
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
            ' Do Nothing
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbPrintScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintScreen.Click, tsbPrintScreen.Click
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            TELTANORFormPrinter.PrintForm(Me, True, True)
        Catch ex As Exception
            ' Do Nothing
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the user picks a sibling code: the main form grid is moved to that code and the
    ''' record is refetched from the current grid row. Add mode returns early, so a pick there loads
    ''' nothing.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSiblings.SelectedValueChanged
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            If _FormLoading Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.AddRecMode Then Exit Sub
            If Mode = DATA_FORM_MODE.AddRecMode OrElse Mode = DATA_FORM_MODE.EditRecMode Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & _
                              "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _mainForm.GoToRowForCode(Me.cboSiblings.SelectedValue.ToString, 0)
            GetComplicatedMasterFileRecord()
        Catch ex As Exception
            ' Do Nothing
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub SaveSettings()
        Try
            SaveCustomSettings.SaveFormSettings(Me, "")
        Catch ex As Exception ' Do Nothing
        End Try
    End Sub
    Private Sub LoadSettings()
        Try
            ' The numbers passed here are the size handed to the settings loader, presumably used
            ' when no saved layout exists.
            SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")
        Catch ex As Exception ' Do Nothing
        End Try
    End Sub
#End Region

#Region " MasterFile related routines "

#Region " _IComplicatedMasterFile Interface Implementations "

    ''' <summary>
    ''' Flow: verify the fields, build the 20-character code, reject a duplicate key in add mode,
    ''' copy the controls into _LocOrg, then send it with the add/update/delete option. Returns True
    ''' only after the server save succeeds; every failure returns False with a status message.
    ''' </summary>
    Private Function SaveData() As Object Implements _IComplicatedMasterFile.Save
        Try
            If Mode = DATA_FORM_MODE.ModeNone Then Return False

            Dim stMessage As String = ""
            If Not VerifyData(stMessage) Then Return False
            Dim stCode As String = GetCurrentCode()
            If Mode = DATA_FORM_MODE.AddRecMode Then
                ' The key is trimmed and single quotes are doubled so the DataTable.Select filter
                ' stays valid. For example, code "A   B   " plus trailing spaces becomes Key = 'A
                ' B', which matches a sibling key RTrimmed the same way.
                Dim rowsCurr() As DataRow = _Siblings.Select("Key = '" & Replace(Trim(stCode), "'", "''") & "'")
                If rowsCurr IsNot Nothing AndAlso rowsCurr.Length > 0 Then
                    DisplayMessage(stCode & " already exists")
                    txtCode1.Focus()
                    Return False
                Else
                    _LocOrg = Nothing
                End If
            End If
            With _LocOrg
                ' Every save overwrites the district, abbreviation, name and org-level string;
                ' other fields keep what the last fetch put in _LocOrg.
                .MolDiNo = UserDiNo
                .MolAbbr = qtxtAbbr.Text
                .MolName = txtName.Text
                .MolOrgLevels = stCode
            End With

            Dim wrk_MFOption As GlobalServerCalls.MFOption
            If Mode = DATA_FORM_MODE.AddRecMode Then
                wrk_MFOption = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                wrk_MFOption = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If
            ' The delete flag overrides the mode, so a delete from edit mode is sent as
            ' MF_OPTION_DELETE rather than as an update.
            If _boofromDelete Then
                wrk_MFOption = GlobalServerCalls.MFOption.MF_OPTION_DELETE
            End If

            Dim wrk_cm As New ComplexMasterFileData
            ' The fixed-width key fields are padded: the ID to 4 characters with spaces, and the
            ' district and year to 2 characters with leading zeros. For example, district "5"
            ' becomes "05", giving an MFKey of "05" followed by the 20-character code.
            wrk_cm.mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " "c)
            wrk_cm.mstrDistrict = UserDiNo.PadLeft(2, "0"c)
            wrk_cm.mstrFY = UserYear.PadLeft(2, "0"c)
            wrk_cm.code = stCode
            wrk_cm.MFKey = wrk_cm.mstrDistrict & stCode
            ' The record is serialised in the format the server expects, as reported by the socket
            ' proxy's ServerDataType.
            wrk_cm.mstrRecordToSave = _LocOrg.AsString(_MySocketProxy.ServerDataType)
            If Not wrk_cm.SaveRecord(wrk_MFOption, MasterFile, Me) Then
                Return False
            End If
            If Mode = DATA_FORM_MODE.AddRecMode Then
                DisplayMessage("Add complete.")
            Else
                If _boofromDelete Then
                    DisplayMessage("Delete complete.")
                Else
                    DisplayMessage("Update complete.")
                End If
            End If
            ' Clearing Dirty after a successful save lets closing or navigating go ahead without
            ' the abandon-changes prompt.
            Dirty = False
            Return True
        Catch ex As Exception
            DisplayMessage("Unable to save the record: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Checks the name first and then each level marked Required. A required level whose text box
    ''' cannot be found fails with no message, and so does any exception. Focus moves to the first
    ''' failing field.
    ''' </summary>
    Private Function VerifyData(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        Try
            If txtName.Text.Length = 0 Then
                DisplayMessage("Name is required")
                txtName.Focus()
                Return False
            End If
            Dim inx As Integer
            For inx = 0 To 4
                If _OrgLevelDefinitions(inx).Required Then
                    Dim stControlName As String = "txtCode" & (inx + 1).ToString
                    If Me.Controls.ContainsKey(stControlName) Then
                        With TryCast(Me.Controls.Item(stControlName), TELTANORTextBox)
                            If Trim(.Text) = "" Then
                                DisplayMessage("Required component missing")
                                .Focus()
                                Return False
                            End If
                        End With
                    Else
                        Return False
                    End If
                End If
            Next
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

#End Region

    ''' <summary>
    ''' Clears only the form's direct child controls, not those nested in containers. Text boxes are
    ''' emptied except txtFY, and check boxes are unchecked.
    ''' </summary>
    Private Sub ClearScreen()
        Try
            Dim varControl As Control
            For Each varControl In Me.Controls
                Select Case TypeName(varControl)
                    Case "TELTANORTextBox"
                        If varControl.Name = "txtFY" Then
                        Else
                            varControl.Text = ""
                        End If
                    Case "TELTANORComboBox"
                        With CType(varControl, TELTANORComboBox)
                            Try
                                ' Tries "", then " ", then "0" as the combo value; each fallback
                                ' is attempted only while SelectedValue is still Nothing, and
                                ' errors from values the list rejects are swallowed.
                                .SelectedValue = ""
                            Catch ex As Exception
                                ' Do nothing...
                            End Try
                            If .SelectedValue Is Nothing Then
                                Try
                                    .SelectedValue = " "
                                Catch ex As Exception
                                    ' Do nothing...
                                End Try
                            End If
                            If .SelectedValue Is Nothing Then
                                Try
                                    .SelectedValue = "0"
                                Catch ex As Exception
                                    ' Do nothing...
                                End Try
                            End If
                        End With
                    Case "TELTANORCheckBox"
                        CType(varControl, TELTANORCheckBox).Checked = False
                End Select
            Next
        Catch ex As Exception
            ' Do Nothing
        End Try
    End Sub
    Private Sub EnableDisableFields()
        Try
            Select Case Mode
                ' In add mode the key is being entered, so navigation and delete are off, and each
                ' code box with a non-blank caption is enabled.
                Case DATA_FORM_MODE.AddRecMode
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

                    If Trim(qlblCode1.Text) <> "" Then txtCode1.Enabled = True
                    If Trim(qlblCode2.Text) <> "" Then txtCode2.Enabled = True
                    If Trim(qlblCode3.Text) <> "" Then txtCode3.Enabled = True
                    If Trim(qlblCode4.Text) <> "" Then txtCode4.Enabled = True
                    If Trim(qlblCode5.Text) <> "" Then txtCode5.Enabled = True

                Case DATA_FORM_MODE.EditRecMode
                    ' In edit mode the code boxes are locked because the code forms the record
                    ' key. Navigation buttons follow the main form's first/last position, for
                    ' example First and Previous are off on the first row.
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not (_mainForm.OnFirstRow)
                    tsbFirst.Enabled = Not (_mainForm.OnFirstRow)
                    mnuPrevious.Enabled = Not (_mainForm.OnFirstRow)
                    tsbPrevious.Enabled = Not (_mainForm.OnFirstRow)
                    mnuNext.Enabled = Not (_mainForm.OnLastRow)
                    tsbNext.Enabled = Not (_mainForm.OnLastRow)
                    mnuLast.Enabled = Not (_mainForm.OnLastRow)
                    tsbLast.Enabled = Not (_mainForm.OnLastRow)

                    txtCode1.Enabled = False
                    txtCode2.Enabled = False
                    txtCode3.Enabled = False
                    txtCode4.Enabled = False
                    txtCode5.Enabled = False

                Case DATA_FORM_MODE.ModeNone
                    mnuSave.Enabled = False
                    tsbSave.Enabled = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not (_mainForm.OnFirstRow)
                    tsbFirst.Enabled = Not (_mainForm.OnFirstRow)
                    mnuPrevious.Enabled = Not (_mainForm.OnFirstRow)
                    tsbPrevious.Enabled = Not (_mainForm.OnFirstRow)
                    mnuNext.Enabled = Not (_mainForm.OnLastRow)
                    tsbNext.Enabled = Not (_mainForm.OnLastRow)
                    mnuLast.Enabled = Not (_mainForm.OnLastRow)
                    tsbLast.Enabled = Not (_mainForm.OnLastRow)
                    ' ModeNone makes the form read-only: every top-level control except the tool
                    ' and menu strips is disabled, so navigation still works.
                    For Each varcontrol As Control In Me.Controls
                        If TypeOf varcontrol Is ToolStrip Then
                        ElseIf TypeOf varcontrol Is MenuStrip Then
                        Else
                            varcontrol.Enabled = False
                        End If
                    Next
            End Select
        Catch ex As Exception
            ' Do Nothing
        End Try
    End Sub
    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        Try
            ' Status strip errors are ignored, but leaving ModeNone still clears the dirty flag
            ' below.
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception
            ' Do Nothing
        End Try
        If datamode = DATA_FORM_MODE.ModeNone Then
            Dirty = False
        End If
    End Sub
    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, _
                                     TELTANORStatusStripMode.DynamicMenuMode, Mode)
        ssStatus.BringToFront()
        ' The caption uses _MyTitle, which the MasterFile setter builds, together with the user's
        ' district number and name.
        CoreRoutines.SetupFormCaption(Me, _MyTitle, UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub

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
    ''' Builds "id-date-time", with the time padded to eight digits before formatting. For example,
    ''' 93015 becomes "00093015". Returns "" if any part throws.
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String
        Dim stTemp As String = ""
        Try
            stTemp = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))
        Catch ex As Exception
            ' Do nothing....
        End Try
        Return stTemp
    End Function

    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            ' Messages may arrive before the status label exists and are then dropped.
            If tslStatus Is Nothing Then Exit Sub
            tslStatus.Text = pstrMessage
        Catch ex As Exception
            ' Do Nothing
        End Try
    End Sub
#End Region

#Region " Compex MasterFile related routines "
    ''' <summary>
    ''' Fetches the record whose key is in the last column of the current grid row. If the fetch
    ''' fails, _LocOrg.MolDiNo stays Nothing, the controls keep their old values, and only the
    ''' status message changes.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        ' The key comes from the last grid column of the current row; an empty cell sends a blank
        ' key.
        Try
            Dim mp As New GlobalServerCalls.RecordCall
            _LocOrg = Nothing
            Dim stReturn As String
            With mp
                .District = UserDiNo
                .FY = UserYear
                If IsNothing(_mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns - 1, _mainForm.qgrdMasterFileData.GetCurrentRow)) = False Then
                    .MFKey = _mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns - 1, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString
                Else
                    .MFKey = ""
                End If
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With
            ' Only status "03" carries a record. Any other reply leaves _LocOrg reset and shows a
            ' message.
            stReturn = GlobalServerCalls.CallForMasterfileRecord(mp, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)
            Select Case stReturn
                Case "03" 'record returned
                    Try
                        _LocOrg = Nothing
                        ' Only the leading fixed-size slice of the server's record buffer is
                        ' parsed, with the size taken from M_ORG_LEVEL for the current server data
                        ' type.
                        _LocOrg = _LocOrg.FromString(GlobalServerCalls._LastMFRecord.Substring(0, M_ORG_LEVEL.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)
                    Catch ex As Exception
                        DisplayMessage("Unable to read the record returned by the server")
                    End Try
                Case "04" 'error
                    DisplayMessage("Server did not respond")
                Case Else
                    DisplayMessage("Server did not respond")
            End Select
            If Not IsNothing(_LocOrg.MolDiNo) Then
                Setdata(Nothing)
            End If
        Catch ex As Exception
            ' Do Nothing
        End Try
        ' Outside the Try, so the buttons and fields are always brought in line with the mode,
        ' even after a failed fetch.
        EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Each entry is fixed-width: columns 1–30 hold the key and 31–60 the description. For example,
    ''' "0001" padded to 30 followed by "Main" gives Key "0001" and Description "0001 - Main". An
    ''' empty array adds no rows; errors leave the combo partly built, and _FormLoading is still
    ''' reset.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Try
            _FormLoading = True
            _Siblings = New DataTable
            With _Siblings
                .Clear()
                .Columns.Add("Key", Type.GetType("System.String"))
                .Columns.Add("Description", Type.GetType("System.String"))
                Dim rowNew As DataRow
                Dim I As Integer
                For I = 0 To UBound(pstrSibs)
                    Dim strTemp As String = pstrSibs(I)
                    rowNew = .NewRow
                    rowNew("Key") = RTrim(Mid(strTemp, 1, 30))
                    rowNew("Description") = RTrim(Mid(strTemp, 1, 30)) & " - " & RTrim(Mid(strTemp, 31, 30))
                    .Rows.Add(rowNew)
                Next
            End With
            With Me.cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    ' Preselects the combo from the first grid column of the current row; if that
                    ' fails, the combo keeps its default selection.
                    .SelectedValue = _mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim
                Catch ex As Exception
                    ' Do nothing....
                End Try
            End With
        Catch ex As Exception
            ' Do nothing
        Finally
            _FormLoading = False
        End Try
    End Sub

    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord

    End Sub
    ''' <summary>
    ''' Copies _LocOrg into the controls except in add mode, where only the audit text is set. The
    ''' parameter is not read.
    ''' </summary>
    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Try
            _FormLoading = True
            With _LocOrg
                If Mode <> DATA_FORM_MODE.AddRecMode Then
                    txtName.Text = .MolName
                    txtCode1.Text = .MolOrgLevels(0)
                    qtxtAbbr.Text = .MolAbbr
                    Dim i As Integer = 1
                    Dim intStart As Integer = i
                    Dim intEnd As Integer = i + 3
                    For I = 1 To 5
                        Dim strControlName As String = "txtCode" & I.ToString
                        If Me.Controls.ContainsKey(strControlName) Then
                            With TryCast(Me.Controls.Item(strControlName), TELTANORTextBox)
                                intEnd = intStart + 3
                                ' The org-level string is cut into four-character slices, one per
                                ' code box that exists. For example, "AB  CD  " gives txtCode1 "AB
                                ' " (chars 1–4) and txtCode2 "CD  " (chars 5–8). The
                                ' first-character assignment to txtCode1 above is overwritten
                                ' here.
                                .Text = Mid(_LocOrg.MolOrgLevels, intStart, intEnd - intStart + 1)
                                intStart = intStart + 4
                            End With
                        End If
                    Next
                End If
                Me.tslAudit.Text = CreateAuditInfo(.MolAuditId, .MolAuditDate, .MolAuditTime)
            End With
        Catch ex As Exception
            ' Do Nothing
        Finally
            ' Setting the text boxes fires TextChanged, which marks the form dirty; resetting
            ' Dirty here makes a freshly loaded record count as unchanged.
            Dirty = False
            _FormLoading = False
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Called when the server does not answer: it unhooks both handlers and clears _IsProcessing,
    ''' which ends the wait loop in GetOrgLevelFormats. Each removal has its own Try so a failure in
    ''' one does not skip the other.
    ''' </summary>
    Friend Shared Sub HandleTimeout(ByVal sender As Object)
        Try
            RemoveHandler _SCB.NotifyProcessCommand, AddressOf ProcessGetOrgLevelFormats
        Catch ex As Exception
        End Try
        Try
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception
        End Try
        _IsProcessing = False
    End Sub

    Private Sub txtCode1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles txtCode1.TextChanged, txtCode5.TextChanged, txtCode4.TextChanged, txtCode3.TextChanged, _
    txtCode2.TextChanged, qtxtAbbr.TextChanged, txtName.TextChanged
        ' Any change to a key, name or abbreviation field marks the form dirty, including changes
        ' made in code; Setdata and the Dirty setter undo that where needed.
        Dirty = True
    End Sub

    ''' <summary>
    ''' Joins the five code boxes, each padded to four characters. For example, "A", "BC" and three
    ''' blanks give "A   BC          " (20 characters). PadRight does not truncate, so a value
    ''' longer than four characters is kept whole, and a missing box adds nothing.
    ''' </summary>
    Private Function GetCurrentCode() As String
        Dim str As String = ""
        For I As Integer = 1 To 5
            Dim stControlName As String = "txtCode" & I.ToString
            If Me.Controls.ContainsKey(stControlName) Then
                With TryCast(Me.Controls.Item(stControlName), TELTANORTextBox)
                    str = str & .Text.PadRight(4, " "c)
                End With
            End If
        Next
        GetCurrentCode = str
    End Function

    ''' <summary>
    ''' Sends command "11" option "04" and blocks, pumping messages, until the reply handler or the
    ''' timeout clears _IsProcessing. The handlers are attached before the send, so an early reply
    ''' is not missed. Always returns False; the result is in _OrgLevelDefinitions.
    ''' </summary>
    Private Function GetOrgLevelFormats() As Boolean
        _IsProcessing = True
        ' Caching is turned off and the stored records are reset, so the reply reflects the
        ' server's current formats.
        _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        _SCB.ResetRecords()
        _SCB.SuppressStatus = True
        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessGetOrgLevelFormats
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _SearchSocket = _MySocketProxy
        _SearchSocket.TaskInfo = New TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMNT", "GENERAL")
        Dim ciInfo As New TELTANORDataStructures.ServerCommandInfo(_SearchSocket.TaskInfo, "11", "04", "00", "N", UserDiNo)
        ciInfo.MessParm_2_1 = Mode.ToString
        ciInfo.MessParm_2_2 = Me.Name
        With _SearchSocket
            .CommandInfo = ciInfo
            .SendCommand(.TaskInfo, .CommandInfo)
        End With
        Do While _IsProcessing
            Application.DoEvents()
        Loop
        RemoveHandler _SCB.NotifyProcessCommand, AddressOf ProcessGetOrgLevelFormats
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Return False
    End Function

    Private Shared Sub ProcessGetOrgLevelFormats(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        ' Replies for other commands are ignored. Status "02" carries format data; "03" and "04"
        ' end the wait, and "01" does nothing.
        If MH.strCmd = "11" And MH.strOption = "04" Then
            Try
                Select Case MH.strStatus
                    Case "01"
                    Case "02"
                        For I As Integer = 0 To 4
                            With _OrgLevelDefinitions(I)
                                ' strInfo holds five 12-character blocks. In each block, character
                                ' 1 is the max-length digit, character 2 is "R" when the level is
                                ' required, and characters 3–12 are the label. For example,
                                ' "4RDivision  " gives MaxLength 4, Required True and Label
                                ' "Division". An all-blank block leaves that definition unchanged.
                                If Trim(Mid(strInfo, (I * 12) + 1, 12)) <> "" Then
                                    .MaxLength = CInt(Mid(strInfo, (I * 12) + 1, 1))
                                    .Required = CBool(IIf(Mid(strInfo, (I * 12) + 2, 1) = "R", True, False))
                                    .Label = Trim(Mid(strInfo, (I * 12) + 3, 10))
                                End If
                            End With
                        Next
                    Case "03"
                        _IsProcessing = False
                    Case "04"
                        _IsProcessing = False
                End Select
            Catch ex As Exception
            End Try
        End If
    End Sub

End Class
