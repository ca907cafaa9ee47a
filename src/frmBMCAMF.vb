' Windows Forms editor for one cap-amount master-file record, keyed by district, a bargaining-unit
' or benefit-status code, an optional level code and a start date. The main form's grid decides
' which record is shown. The navigation buttons and the siblings combo move the grid, then
' SetDropDowns fetches the record through GetComplicatedMasterFileRecord, and Setdata copies
' _CapAmount onto the controls. Saving runs VerifyData, including overlap checks against server
' lists or the grid, and then SaveData packs the controls back into _CapAmount and sends it with
' an add, update or delete option. The user's base-participation code chooses which lists fill the
' combos, and _FormLoading must be set while code moves the siblings combo so its handler does not
' fetch again.
Imports System.Runtime.InteropServices
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.TELTANORNetBase.HelperRoutines
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports System.ComponentModel
Imports TELTANORSystem.Databases.SYSMGR
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.Databases.BENMGT
Imports TELTANORSystem.Databases.TAXMGT
Imports TELTANORNetDatabases
Imports TELTANORSystem.ConstantsAndStructures.TELTANORConstants

Partial Public Class frmBMCAMF
    Implements _IComplicatedMasterFile

#Region " General declarations "

    ''' <summary>
    ''' Created in SetUpStatusStrips during Load. Until then the Dirty setter skips the status
    ''' panel, and SetFormMode swallows the failure.
    ''' </summary>
    Private _SSManager As TELTANORStatusStripManager
    ''' <summary>
    ''' Supplied through the MasterFile property. Its SecurityID is the record ID used on fetch, on
    ''' the existence check and on save, so it must be set before any of those run.
    ''' </summary>
    Private _MasterFile As CMasterfile
    ''' <summary>
    ''' Set by the caller through Mode. EnableDisableFields, the save option, the navigation prompts
    ''' and the Dirty setter all branch on it.
    ''' </summary>
    Private _Mode As DATA_FORM_MODE
    Private _Dirty As Boolean
    Private _MyTitle As String
    ''' <summary>
    ''' Shared by every instance of this form; in this file only HandleTimeout resets it.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSocketProxy
    ''' <summary>
    ''' While True, cboSiblings_SelectedIndexChanged returns at once. This lets code-driven moves of
    ''' the siblings combo (navigation, LoadSiblings) avoid a second record fetch.
    ''' </summary>
    Private _FormLoading As Boolean = False
    Private _DDLoading As Boolean = False
    ''' <summary>
    ''' When True in Add mode, Load skips preloading the record selected on the main grid.
    ''' </summary>
    Private _ModeAddNoPreload As Boolean = False
    Private _InitialRow As Integer
    ''' <summary>
    ''' Buffer for the record being shown or saved. GetComplicatedMasterFileRecord replaces it,
    ''' Setdata reads it onto the controls, and SaveData overwrites its editable fields before
    ''' serialising it.
    ''' </summary>
    Private _CapAmount As D_CAP_AMOUNT = New D_CAP_AMOUNT

    Private _LastVerifyError As String = ""

    ''' <summary>
    ''' Sibling codes bound to cboSiblings; rebuilt as a new table on every LoadSiblings call.
    ''' </summary>
    Private _Siblings As DataTable
    ''' <summary>
    ''' All three list tables end up with the same Value/Description columns. BuildDT adds the
    ''' columns to this one and clones its schema into the other two, so BuildDT must run before
    ''' LoadMasterFiles adds rows.
    ''' </summary>
    Private _BenefitStatus As New DataTable("_BenefitStatus")
    Private _BargUnit As New DataTable("_BargUnit")
    Private _Level As New DataTable("_Level")

    Private _CurrentFormat As String = ""

    ''' <summary>
    ''' Set only by tsbDelete_Click around its SaveData call. While True, SaveData skips VerifyData
    ''' and sends a delete option instead of add or update.
    ''' </summary>
    Private _boofromDelete As Boolean = False

#End Region

#Region "Public Properties"

    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal Value As Boolean)
            Try
                ' If we are in find mode, we don't want to set value to true
                If Mode = DATA_FORM_MODE.FindMode Then
                    Value = False
                End If


                _Dirty = Value

                ' The status strip exists only after SetUpStatusStrips. These checks and the empty
                ' Catch mean that earlier calls only update the field.
                If Not _SSManager Is Nothing Then
                    If Not _SSManager.UpperStatusStrip.Items("DirtyPanel") Is Nothing Then

                        ' "*" on the DirtyPanel item marks unsaved changes; an empty text clears
                        ' the mark.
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

    Public Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(ByVal Value As String)
            _MyTitle = Value
        End Set
    End Property

    Public Property ModeAddNoPreload() As Boolean _
        Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return _ModeAddNoPreload
        End Get
        Set(ByVal Value As Boolean)
            _ModeAddNoPreload = Value
        End Set
    End Property

    Public Property InitialRow() As Integer _
        Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(ByVal Value As Integer)
            _InitialRow = Value
        End Set
    End Property

#End Region

#Region "_IComplicatedMasterFile Implementation "

    ''' <summary>
    ''' The setter builds Title only when SecurityID is not Nothing. For example, description "Caps
    ''' " with ID "ABCD" gives "Caps (ABCD)". Title feeds the form caption and every abandon-changes
    ''' prompt, so MasterFile should be set before Load.
    ''' </summary>
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(Value As CMasterfile)
            _MasterFile = Value
            If Not Value.SecurityID Is Nothing Then
                Title = Trim(Value.Description) & " (" & Trim(Value.SecurityID) & ")"
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting Mode has no side effects; the controls follow it only when EnableDisableFields next
    ''' runs, at the end of Load or after a record fetch.
    ''' </summary>
    Friend Property Mode() As DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(Value As DATA_FORM_MODE)
            _Mode = Value
        End Set
    End Property
#End Region

#Region "Constructor "

    ''' <summary>
    ''' Only the designer controls are created here. MasterFile, Mode, Title and the optional flags
    ''' must be assigned by the caller before the form loads.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        ' This call is required by Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region "General Form events "

    ''' <summary>
    ''' Prompts only when the form is dirty in Edit or Add mode, and answering No cancels the close.
    ''' SaveSettings runs afterwards in every case, even when the close was cancelled.
    ''' </summary>
    Private Sub frmBMCAMF_FormClosing( _
        ByVal sender As Object, _
        ByVal e As FormClosingEventArgs) _
        Handles Me.FormClosing

        Dim intResp As Integer

        If Me.Dirty Then
            ' Form is changed, make sure user wants to abandon it
            If Mode = DATA_FORM_MODE.EditMode _
                Or Mode = DATA_FORM_MODE.AddMode Then

                If Me.Dirty Then
                    intResp = MsgBox("The data on the form has been changed." & vbCrLf & _
                        "Do you wish to abandon your change?", _
                        MsgBoxStyle.YesNo, _MyTitle)

                    If intResp = MsgBoxResult.No Then

                        ' Do not allow form to close
                        e.Cancel = True
                    End If
                End If
            End If
        End If

        ' Save the settings for this form
        SaveSettings()

    End Sub

    Private Sub frmBMCAMF_Load(ByVal sender As Object, _
                ByVal e As EventArgs) Handles Me.Load

        ' The base-participation code decides which of the two alternative labels over qcmbBU
        ' stays visible: "BS" keeps lblBenStatus, and any other code keeps lblBargUnit.
        If UserSecurityManager.USERSEC_BMCAP.BaseParticipation = "BS" Then
            lblBargUnit.Visible = False
        Else
            lblBenStatus.Visible = False
        End If

        ' The level combo and its label show only for "LC". Other codes keep the four-space blank
        ' level that LoadMasterFiles selects, so keys still carry four level characters.
        If UserSecurityManager.USERSEC_BMCAP.BaseParticipation <> "LC" Then
            qcmbLevel.Visible = False
            lblLevel.Visible = False
        End If

        ' Without either district right the district box is locked; EnableDisableFields later also
        ' fills it with the user's own district.
        If UserSecurityManager.USERSEC_BM0010CA.CanChangeDistrict = False _
            AndAlso UserSecurityManager.USERSEC_BM0010CA.CanSaveGlobalDistrict = False Then
            qtxtDistrict.Enabled = False
        End If

        ' Both pickers start empty until a record is loaded or the user picks a date.
        qdateEndDate.ClearDate()
        qdateStartDate.ClearDate()

        ' BuildDT must create the columns before LoadMasterFiles adds rows to them. Settings,
        ' status strips and icons are all in place before the first record is fetched below.
        BuildDT()

        ' Load all the controls that come from Masterfiles (Combos, listboxes, etc.)
        LoadMasterFiles()

        ' Load settings now.
        LoadSettings()

        ' Setup the status strips
        SetUpStatusStrips()

        ' Set up the buttons with icons
        SetupIcons()

        ' Preloads the grid's current code (column 0) in any mode other than Add. In Add mode it
        ' preloads only when ModeAddNoPreload is False.
        If Mode <> DATA_FORM_MODE.AddMode OrElse ModeAddNoPreload = False Then
            Dim strSelection As String = ""

            ' Column 0 of the grid's current row holds the combined unit/status and level code
            ' that SetDropDowns selects in the siblings combo.
            strSelection = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim

            SetDropDowns(strSelection)
        End If

        ' Disable/Enable fields appropriately
        EnableDisableFields()
    End Sub

#End Region

#Region "Loading Information - DB and Form "

    ''' <summary>
    ''' Fills qcmbBU and qcmbLevel from server master-file lists chosen by the user's base
    ''' participation, and always returns an empty string.
    ''' </summary>
    Private Function LoadMasterFiles() As String

        Dim strData() As String
        Dim drowAdd As DataRow

        Dim tmpUserBaseParticipation As String
        tmpUserBaseParticipation = UserSecurityManager.USERSEC_BMCAP.BaseParticipation

        ' "BS" loads the BMBS list into _BenefitStatus and gives the level combo only its blank
        ' entry. Every other code loads the "BU  " list into _BargUnit, and only "LC" also loads
        ' the BMLC list into _Level.
        Select Case tmpUserBaseParticipation

            Case "BS"

                strData = CallForMasterFileData("BMBS", UserDiNo, "", "", "", "", "", True)

                ' With CanEnterNoBU, a four-space blank entry goes first so a record without a
                ' unit or status can be chosen. VerifyData checks the same right when the value
                ' trims to empty.
                If UserSecurityManager.USERSEC_BM0010CA.CanEnterNoBU = True Then
                    drowAdd = _BenefitStatus.NewRow()
                    drowAdd.Item("Value") = "    "
                    drowAdd.Item("Description") = ""
                    _BenefitStatus.Rows.Add(drowAdd)
                End If

                Dim intCount As Integer

                ' Only rows whose first character is "D" are list entries. Characters 4-5 are the
                ' code and 6-35 the text, so a row "D??01Example" gives Value "01" and Description
                ' "01 - Example".
                For intCount = 0 To UBound(strData)
                    If Mid(strData(intCount), 1, 1) = "D" Then
                        drowAdd = _BenefitStatus.NewRow()
                        drowAdd.Item("Value") = Mid(strData(intCount), 4, 2)
                        drowAdd.Item("Description") = Mid(strData(intCount), 4, 2) & " - " & Mid(strData(intCount), 6, 30)
                        _BenefitStatus.Rows.Add(drowAdd)
                    End If
                Next

                With qcmbBU
                    .DataSource = _BenefitStatus
                    .ValueMember = "Value"
                    .DisplayMember = "Description"
                End With

                ' The level combo still gets a data source holding the blank entry, so SaveData
                ' and VerifyData can always read its SelectedValue.
                drowAdd = _Level.NewRow()
                drowAdd.Item("Value") = "    "
                drowAdd.Item("Description") = ""
                _Level.Rows.Add(drowAdd)

                With qcmbLevel
                    .DataSource = _Level
                    .ValueMember = "Value"
                    .DisplayMember = "Description"
                    ' Selecting the four-space value makes the level part of codes and keys four
                    ' spaces when no level is used.
                    .SelectedValue = "    "
                End With

            Case Else

                ' The list ID is padded to four characters, the same width as BMBS and BMLC.
                strData = CallForMasterFileData("BU  ", UserDiNo, "", "", "", "", "", True)

                If UserSecurityManager.USERSEC_BM0010CA.CanEnterNoBU = True Then
                    drowAdd = _BargUnit.NewRow()
                    drowAdd.Item("Value") = "    "
                    drowAdd.Item("Description") = ""
                    _BargUnit.Rows.Add(drowAdd)
                End If

                Dim intCount As Integer

                ' Same row layout as the benefit-status list: "D" first, the two-character code at
                ' 4-5 and the text from 6.
                For intCount = 0 To UBound(strData)
                    If Mid(strData(intCount), 1, 1) = "D" Then
                        drowAdd = _BargUnit.NewRow()
                        drowAdd.Item("Value") = Mid(strData(intCount), 4, 2)
                        drowAdd.Item("Description") = Mid(strData(intCount), 4, 2) & " - " & Mid(strData(intCount), 6, 30)
                        _BargUnit.Rows.Add(drowAdd)
                    End If
                Next

                With qcmbBU
                    .DataSource = _BargUnit
                    .ValueMember = "Value"
                    .DisplayMember = "Description"
                End With

                drowAdd = _Level.NewRow()
                drowAdd.Item("Value") = "    "
                drowAdd.Item("Description") = ""
                _Level.Rows.Add(drowAdd)

                ' Level codes are four characters (4-7), with text from character 8. That makes
                ' BcaCode two unit/status characters followed by four level characters.
                If UserSecurityManager.USERSEC_BMCAP.BaseParticipation = "LC" Then
                    strData = CallForMasterFileData("BMLC", UserDiNo, "", "", "", "", "", True)

                    For intCount = 0 To UBound(strData)

                        If Mid(strData(intCount), 1, 1) = "D" Then
                            drowAdd = _Level.NewRow()
                            drowAdd.Item("Value") = Mid(strData(intCount), 4, 4)
                            drowAdd.Item("Description") = Mid(strData(intCount), 4, 4) & " - " & Mid(strData(intCount), 8, 30)
                            _Level.Rows.Add(drowAdd)
                        End If
                    Next
                End If

                With qcmbLevel
                    .DataSource = _Level
                    .ValueMember = "Value"
                    .DisplayMember = "Description"
                    .SelectedValue = "    "
                End With


        End Select


        Return ""

    End Function

    ''' <summary>
    ''' Gives _BenefitStatus its two columns and replaces _BargUnit and _Level with empty clones of
    ''' that schema, discarding the tables made by the field initialisers. It must run exactly once
    ''' before LoadMasterFiles, because adding the same column names again throws.
    ''' </summary>
    Private Function BuildDT() As String

        With _BenefitStatus
            .Columns.Add("Value")
            .Columns.Add("Description")
        End With

        _BargUnit = _BenefitStatus.Clone
        _Level = _BenefitStatus.Clone

        Return ""

    End Function

#End Region

#Region "ToolStrip1 - Click event handlers "

    Private Sub tsbSave_Click( _
        ByVal sender As Object, _
        ByVal e As EventArgs) _
        Handles mnuSave.Click, _
                tsbSave.Click

        ' The wait cursor doubles as a busy flag. Every toolbar and menu handler here returns at
        ' once while another is running, so a double click cannot start a second save.
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If

        Try

            Me.Cursor = Cursors.WaitCursor

            ' Exit Sub inside the Try still passes through Finally, which restores the cursor.
            If Mode = DATA_FORM_MODE.FindMode Then
                ' We can't do anything if we're in find mode
                Exit Sub
            End If

            ' Clear any current messages
            DisplayMessage("")

            ' The Boolean result is ignored; SaveData reports success or failure itself on the
            ' status panel.
            SaveData()

        Catch ex As Exception
            ' Do nothing
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub tsbExit_Click( _
        ByVal sender As Object, _
        ByVal e As EventArgs) _
        Handles mnuExit.Click, _
                tsbExit.Click

        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If

        Try

            Me.Cursor = Cursors.WaitCursor

            ' Close raises FormClosing, which may prompt and cancel; the cursor is restored either
            ' way.
            Me.Close()

        Catch ex As Exception
            ' Do nothing
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' EnableDisableFields enables Clear only in Add mode. Errors from ClearScreen are swallowed
    ''' and the cursor is reset in Finally.
    ''' </summary>
    Private Sub tsbClear_Click( _
        ByVal sender As Object, _
        ByVal e As EventArgs) _
        Handles mnuClear.Click, _
                tsbClear.Click

        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If

        Try

            Me.Cursor = Cursors.WaitCursor

            ' Clear the screen
            ClearScreen()

        Catch ex As Exception
            ' Do nothing
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub tsbDelete_Click( _
        ByVal sender As Object, _
        ByVal e As EventArgs) _
        Handles mnuDelete.Click, _
                tsbDelete.Click

        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If

        Dim intRetvalue As Integer

        Try

            ' Confirmation is asked before the wait cursor is set, so Cancel leaves the form
            ' untouched.
            intRetvalue = MessageBox.Show("Are you sure you want to delete this record?", _
                                            TELTANORGlobal.ApplicationFriendlyName, _
                                            MessageBoxButtons.OKCancel, _
                                            MessageBoxIcon.Question)
            If intRetvalue = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' The flag makes SaveData skip validation and send a delete. SaveData catches its own
            ' exceptions, so the flag is always reset after it returns.
            _boofromDelete = True

            SaveData()

            _boofromDelete = False

        Catch ex As Exception
            ' Do nothing
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Moves the main grid to its first row and shows that record, after an abandon-changes prompt
    ''' when edits are pending.
    ''' </summary>
    Private Sub tsbFirst_Click( _
        ByVal sender As Object, _
        ByVal e As EventArgs) _
        Handles mnuFirst.Click, _
                tsbFirst.Click

        Dim strMsg As String

        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If

        Try

            Me.Cursor = Cursors.WaitCursor

            'Check to see if the user is in Add Mode or Edit Mode
            If Mode = DATA_FORM_MODE.AddMode _
                Or Mode = DATA_FORM_MODE.EditMode Then

                ' If form is dirty, ask the user before leaving the record.

                If Me.Dirty Then

                    ' Form is Dirty, let the user know.
                    Dim intResp As Integer
                    intResp = MsgBox("The data on the form has been changed." & vbCrLf & _
                        "Do you wish to abandon your change?", _
                        MsgBoxStyle.YesNo, _MyTitle)

                    ' Answering No keeps the edits. Exit Sub still runs Finally, which resets the
                    ' cursor and _FormLoading.
                    If intResp = MsgBoxResult.No Then

                        ' User doesn't want to redisplay the record.
                        Exit Sub
                    End If
                End If
            End If

            ' _FormLoading is raised before the grid moves, so the SelectedValue change made by
            ' SetDropDowns does not re-enter cboSiblings_SelectedIndexChanged.
            _FormLoading = True

            ' Calling this function will display the requested record
            ' on the main form, and will also set the form to Edit mode.
            strMsg = EntryPoint._mainForm.GoToFirstRow(0)

            ' GoToFirstRow returns the code of the row now shown. Only a non-blank code is loaded;
            ' a blank one leaves the form as it is.
            If strMsg.Trim <> "" Then
                SetDropDowns(strMsg)
            End If

        Catch ex As Exception
            ' Do nothing
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as tsbFirst_Click, moving the grid to the previous row.
    ''' </summary>
    Private Sub tsbPrevious_Click( _
        ByVal sender As Object, _
        ByVal e As EventArgs) _
        Handles mnuPrevious.Click, _
                tsbPrevious.Click

        Dim strMsg As String

        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If

        Try

            Me.Cursor = Cursors.WaitCursor

            'Check to see if the user is in Add Mode or Edit Mode
            If Mode = DATA_FORM_MODE.AddMode _
                Or Mode = DATA_FORM_MODE.EditMode Then

                ' If form is dirty, ask the user before leaving the record.

                If Me.Dirty Then

                    ' Form is Dirty, let the user know.
                    Dim intResp As Integer
                    intResp = MsgBox("The data on the form has been changed." & vbCrLf & _
                        "Do you wish to abandon your change?", _
                        MsgBoxStyle.YesNo, _MyTitle)

                    If intResp = MsgBoxResult.No Then

                        ' User doesn't want to redisplay the record.
                        Exit Sub
                    End If
                End If

            End If

            _FormLoading = True

            ' Calling this function will display the requested record
            ' on the main form, and will also set the form to Edit mode.
            strMsg = EntryPoint._mainForm.GoToPreviousRow(0)

            ' A blank code from GoToPreviousRow leaves the current record on screen.
            If strMsg.Trim <> "" Then
                SetDropDowns(strMsg)
            End If

        Catch ex As Exception
            ' Do nothing
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as tsbFirst_Click, moving the grid to the next row.
    ''' </summary>
    Private Sub tsbNext_Click( _
        ByVal sender As Object, _
        ByVal e As EventArgs) _
        Handles mnuNext.Click, _
                tsbNext.Click

        Dim strMsg As String

        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If

        Try

            Me.Cursor = Cursors.WaitCursor

            'Check to see if the user is in Add Mode or Edit Mode
            If Mode = DATA_FORM_MODE.AddMode _
                Or Mode = DATA_FORM_MODE.EditMode Then

                ' If form is dirty, ask the user before leaving the record.

                If Me.Dirty Then

                    ' Form is Dirty, let the user know.
                    Dim intResp As Integer
                    intResp = MsgBox("The data on the form has been changed." & vbCrLf & _
                        "Do you wish to abandon your change?", _
                        MsgBoxStyle.YesNo, _MyTitle)

                    If intResp = MsgBoxResult.No Then

                        ' User doesn't want to redisplay the record.
                        Exit Sub
                    End If
                End If
            End If

            _FormLoading = True

            ' Calling this function will display the requested record
            ' on the main form, and will also set the form to Edit mode.
            strMsg = EntryPoint._mainForm.GoToNextRow(0)

            If strMsg.Trim <> "" Then
                SetDropDowns(strMsg)
            End If

        Catch ex As Exception
            ' Do nothing
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as tsbFirst_Click, moving the grid to the last row.
    ''' </summary>
    Private Sub tsbLast_Click( _
        ByVal sender As Object, _
        ByVal e As EventArgs) _
        Handles mnuLast.Click, _
                tsbLast.Click

        Dim strMsg As String

        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If

        Try

            Me.Cursor = Cursors.WaitCursor

            'Check to see if the user is in Add Mode or Edit Mode
            If Mode = DATA_FORM_MODE.AddMode _
                Or Mode = DATA_FORM_MODE.EditMode Then

                ' If form is dirty, ask the user before leaving the record.

                If Me.Dirty Then

                    ' Form is Dirty, let the user know.
                    Dim intResp As Integer
                    intResp = MsgBox("The data on the form has been changed." & vbCrLf & _
                        "Do you wish to abandon your change?", _
                        MsgBoxStyle.YesNo, _MyTitle)

                    If intResp = MsgBoxResult.No Then

                        ' User doesn't want to redisplay the record.
                        Exit Sub
                    End If
                End If
            End If

            _FormLoading = True

            ' Calling this function will display the requested record
            ' on the main form, and will also set the form to Edit mode.
            strMsg = EntryPoint._mainForm.GoToLastRow(0)

            If strMsg.Trim <> "" Then
                SetDropDowns(strMsg)
            End If

        Catch ex As Exception
            ' Do nothing
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try

    End Sub

    ''' <summary>
    ''' Hands this form to TELTANORFormPrinter.PrintForm. Failures are swallowed and the cursor is
    ''' restored.
    ''' </summary>
    Private Sub tsbPrintScreen_Click( _
        ByVal sender As Object, _
        ByVal e As EventArgs) _
        Handles mnuPrintScreen.Click, _
                tsbPrintScreen.Click

        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If

        Try

            Me.Cursor = Cursors.WaitCursor

            TELTANORFormPrinter.PrintForm(Me, True, True)

        Catch ex As Exception
            ' Do nothing
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

#Region "Control Event handlers "

    Private Sub cboSiblings_SelectedIndexChanged( _
            ByVal sender As Object, _
            ByVal e As EventArgs) Handles cboSiblings.SelectedIndexChanged

        Dim varAns As Integer

        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If

        Try

            ' Save as much time as possible, so only data is searched once.
            If _FormLoading = True Then
                ' Code-driven changes to the combo (navigation, LoadSiblings) set _FormLoading, so
                ' only a user's pick gets past this point.
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' In Add mode picking a sibling does nothing, so a record being entered is never
            ' replaced by a fetched one.
            If Mode = DATA_FORM_MODE.AddMode Then
                Exit Sub

            ElseIf Mode = DATA_FORM_MODE.EditMode _
                Or Mode = DATA_FORM_MODE.AddMode Then

                ' If form is dirty, ask the user before leaving the record.

                If Me.Dirty Then

                    ' Form is Dirty, let the user know.
                    varAns = MsgBox("The data on the form has been changed." & vbCrLf & _
                        "Do you wish to abandon your change?", _
                        MsgBoxStyle.YesNo, _MyTitle)

                    If varAns = MsgBoxResult.No Then

                        ' Don't wipe the record out, retain the data shown.
                        Exit Sub
                    End If
                End If
            End If

            ' Set grid to correct position
            EntryPoint._mainForm.GoToRowForCode(Me.cboSiblings.SelectedValue.ToString, 0)

            ' The grid is moved to the chosen code first because GetComplicatedMasterFileRecord
            ' builds its key from the grid's current row.
            Me.SetDropDowns(Me.cboSiblings.SelectedValue.ToString)

        Catch ex As Exception
            ' Do nothing
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Selects holdValue in the siblings combo, then fetches and displays the record for the grid's
    ''' current row. The navigation handlers set _FormLoading before calling it. It always returns
    ''' an empty string.
    ''' </summary>
    Private Function SetDropDowns(ByVal holdValue As String) As String

        Me.cboSiblings.SelectedValue = holdValue

        GetComplicatedMasterFileRecord()

        Return ""

    End Function

#End Region

#Region "Form Saving/Loading "

    ''' <summary>
    ''' Persists the form's settings through SaveCustomSettings under an empty key. Errors are
    ''' ignored, so closing never fails because of them.
    ''' </summary>
    Private Sub SaveSettings()
        ' Description: This routine will save all the settings

        Try

            ' First save the settings of this form
            SaveCustomSettings.SaveFormSettings(Me, "")

        Catch ex As Exception
            ' Nothing to do
        End Try

    End Sub

    ''' <summary>
    ''' Errors while loading are swallowed, leaving the layout set by the designer.
    ''' </summary>
    Private Sub LoadSettings()
        ' Description: This routine will be the first called when form loads.

        ' Typically the width, height and location of the form should be saved
        ' as you may want this form to appear wherever you or the user left 
        ' it the last time it was opened.  You can also load other settings
        ' such as grid column widths, user options, etc.

        Try

            ' Load the form settings.
            SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")

        Catch ex As Exception
            ' Nothing to do
        End Try

    End Sub

#End Region

#Region "Public Methods Called by the main form "

    ''' <summary>
    ''' Reached from the Save and Delete handlers and from the main form through the interface. It
    ''' returns False in Find mode, on a failed check, on a rejected save or on an exception, and
    ''' True only after SaveRecord succeeds.
    ''' </summary>
    Friend Function SaveData() As Object _
        Implements _IComplicatedMasterFile.Save

        ' Purpose:  This function is where you validate
        '           a record and save it to the database.

        Dim intOption As MFOption

        Try
            If Me.Mode = DATA_FORM_MODE.FindMode Then
                ' Mode is Find, so nothing to save.
                Return False
            End If

            If _boofromDelete = False Then
                ' We do not need to verify data if deleting because only the code is required
                Dim strMsg As String = ""

                ' VerifyData reports problems through DisplayMessage and focuses the offending
                ' control; strMsg is not filled by it.
                If VerifyData(strMsg) = False Then
                    Return False
                End If

            End If

            ' The editable fields of _CapAmount are overwritten from the controls. Any other
            ' fields, such as the audit values, keep what the last fetch loaded.
            With _CapAmount

                ' A one-digit district is zero-padded, so "5" becomes "05". The same padding is
                ' used in the key below and in DoesCodeOverlap.
                .BcaDiNo = qtxtDistrict.Text.PadLeft(2, "0"c)
                ' BcaCode is the two-character unit/status value followed by the four-character
                ' level value, for example "01" plus four spaces.
                .BcaCode = qcmbBU.SelectedValue.ToString & qcmbLevel.SelectedValue.ToString

                ' An empty picker is stored as the fixed literal date below. Setdata turns any
                ' year before 1900 back into an empty picker, so the round trip preserves "not
                ' entered".
                If isZeroDate(qdateStartDate.DateOnScreen) Then
                    .BcaDateStart = "12/31/1899"
                Else
                    .BcaDateStart = qdateStartDate.DateOnScreen
                End If

                If isZeroDate(qdateEndDate.DateOnScreen) Then
                    .BcaDateEnd = "12/31/1899"
                Else
                    .BcaDateEnd = qdateEndDate.DateOnScreen
                End If

                ' CDbl parses with the current culture, so the grouped text Setdata shows converts
                ' back to the same number. A blank box is stored as zero.
                If qtxtCapAmount.Text <> "" Then
                    .BcaCapAmount = CDbl(qtxtCapAmount.Text)
                Else
                    .BcaCapAmount = 0.0
                End If

                ' Flags are stored as "Y" or "N"; Setdata treats anything other than "Y" as
                ' unchecked.
                .BcaCashOutFlag = IIf(Me.qchkCashOut.Checked, "Y", "N").ToString
                .BcaProrateFlag = IIf(Me.qchkProRate.Checked, "Y", "N").ToString

                ' A basis such as "7" is stored as "07" and a blank one as "00", which Setdata
                ' shows as blank again.
                If qtxtBasis.Text <> "" Then
                    .BcaBillingBasis = qtxtBasis.Text.PadLeft(2, "0"c)
                Else
                    .BcaBillingBasis = "00"
                End If


            End With

            ' Set correct save option
            If Mode = DATA_FORM_MODE.AddMode Then
                intOption = MFOption.MF_OPTION_ADD
            Else
                intOption = MFOption.MF_OPTION_UPDATE
            End If

            ' A delete overrides whichever option the mode selected.
            If _boofromDelete = True Then
                intOption = MFOption.MF_OPTION_DELETE
            End If

            ' The server call is addressed by SecurityID padded to four characters and by the
            ' user's own district and fiscal year padded to two. The record's district comes from
            ' qtxtDistrict in the key below.
            Dim myParameters As New ComplexMasterFileData With {.mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " "c), _
                                                                .mstrDistrict = UserDiNo.PadLeft(2, "0"c), _
                                                                .mstrFY = UserYear.PadLeft(2, "0"c)}

            ' The key to the record: district, barg. unit/status, level and start date
            myParameters.code = _
               qtxtDistrict.Text.PadLeft(2, "0"c) & _
               qcmbBU.SelectedValue.ToString & _
               Me.qcmbLevel.SelectedValue.ToString & _
               qdateStartDate.DateOnScreen.ToString("MM/dd/yyyy")

            ' MFKey repeats the code: district, unit/status, level and start date as MM/dd/yyyy.
            ' For example, "05" + "01" + four spaces + the ten-character date makes 18 characters.
            myParameters.MFKey = qtxtDistrict.Text.PadLeft(2, "0"c) & _
               qcmbBU.SelectedValue.ToString & _
               Me.qcmbLevel.SelectedValue.ToString & _
               qdateStartDate.DateOnScreen.ToString("MM/dd/yyyy")

            ' Details, the entire record
            myParameters.mstrRecordToSave = _CapAmount.AsString(EntryPoint._MySocketProxy.ServerDataType)


            ' The common SaveRecord method.  
            ' This will save the record on the server.
            If myParameters.SaveRecord(intOption, MasterFile, Me) = False Then
                ' A rejected save leaves Dirty set, so the close and navigation prompts still warn
                ' about the pending edits.
                Me.Cursor = Cursors.Default
                Return False
            End If


            ' At this point the save was successful

            If Mode = DATA_FORM_MODE.AddMode Then
                DisplayMessage("Add complete.")
            Else
                If _boofromDelete = True Then
                    DisplayMessage("Delete complete.")
                Else
                    DisplayMessage("Update complete.")
                End If
            End If

            ' Clearing Dirty after success stops the abandon-changes prompts; the mode itself is
            ' not changed here.
            Me.Dirty = False

            Me.Cursor = Cursors.Default

            Return True


        Catch ex As Exception
            ' Tell the user the record was not saved.
            DisplayMessage("The record could not be saved: " & ex.Message)
            Me.Cursor = Cursors.Default
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Checks the fields in screen order and stops at the first failure, which shows a message and
    ''' focuses that control; an exception also yields False. ValidateChildren runs first, so the
    ''' child controls' validation handlers run before any value is read.
    ''' </summary>
    Friend Function VerifyData(Optional ByRef msg As String = "") As Boolean _
        Implements _IComplicatedMasterFile.Verify

        ' Purpose:  This function will check all the data, 
        '           returning false if the check was not good.

        Me.ValidateChildren()

        Try

            ' A blank district becomes global district "00" when the user may save global records,
            ' and is required otherwise. An explicit "00" needs the same right.
            If Trim(qtxtDistrict.Text) = "" Then
                If UserSecurityManager.USERSEC_BM0010CA.CanSaveGlobalDistrict Then
                    qtxtDistrict.Text = "00"
                Else
                    DisplayMessage("District is required")
                    qtxtDistrict.Focus()
                    Return False
                End If
            Else
                If qtxtDistrict.Text = "00" Then
                    If UserSecurityManager.USERSEC_BM0010CA.CanSaveGlobalDistrict = False Then
                        DisplayMessage("Access to the global district 00 is not allowed")
                        qtxtDistrict.Focus()
                        Return False
                    End If
                End If
            End If

            ' A blank unit/status (the four-space entry trims to empty) needs CanEnterNoBU for
            ' "BS", "BU" and "LC"; other participation codes are not checked here.
            If Trim(qcmbBU.SelectedValue.ToString) = "" Then

                Select Case UserSecurityManager.USERSEC_BMCAP.BaseParticipation
                    Case "BS"
                        If UserSecurityManager.USERSEC_BM0010CA.CanEnterNoBU = False Then
                            DisplayMessage("You're not allowed to setup global Ben Status recs.")
                            qcmbBU.Focus()
                            Return False
                        End If
                    Case "BU"
                        If UserSecurityManager.USERSEC_BM0010CA.CanEnterNoBU = False Then
                            DisplayMessage("You're not allowed to setup global barg. unit recs.")
                            qcmbBU.Focus()
                            Return False
                        End If
                    Case "LC"

                        If UserSecurityManager.USERSEC_BM0010CA.CanEnterNoBU = False Then
                            DisplayMessage("You're not allowed to setup global barg. unit recs.")
                            qcmbBU.Focus()
                            Return False
                        End If
                End Select


            End If

            ' Level is checked only for "LC", and LevelCanBeBlank allows a blank level there.
            If UserSecurityManager.USERSEC_BMCAP.BaseParticipation = "LC" Then

                If Trim(qcmbLevel.SelectedValue.ToString) = "" _
                     AndAlso UserSecurityManager.USERSEC_BM0010CA.LevelCanBeBlank = False Then

                    DisplayMessage("You're not allowed to setup global level recs.")
                    qcmbLevel.Focus()
                    Return False

                End If

            End If

            If isZeroDate(qdateStartDate.DateOnScreen) Then
                DisplayMessage("Start date is required")
                qdateStartDate.Focus()
                Return False
            End If

            If Not isZeroDate(qdateEndDate.DateOnScreen) Then

                ' An end date equal to the start passes; only an earlier end is rejected.
                If qdateEndDate.DateOnScreen < qdateStartDate.DateOnScreen Then
                    DisplayMessage("End date cannot be before the start date")
                    qdateEndDate.Focus()
                    Return False
                End If

            End If

            ' Basis may be blank or a number from 1 to 12, so "0", "13" and "x" are rejected.
            If qtxtBasis.Text <> "" Then
                If Not IsNumeric(qtxtBasis.Text) OrElse CInt(qtxtBasis.Text) < 1 OrElse CInt(qtxtBasis.Text) > 12 Then
                    DisplayMessage("Basis must be between 1 and 12 or blank")
                    qtxtBasis.Focus()
                    Return False
                End If
            End If

            ' Check for dates overlapping if they occur

            If DoesCodeOverlap() Then
                ' Error message and setting of focus all set up already in DoesCodeOverlap, just exit
                Return False
            End If

        Catch ex As Exception
            ' Any exception, such as calling ToString on a SelectedValue that is Nothing, counts
            ' as a failed check without a message.
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Returns True when the entered code's date range collides with another record for the same
    ''' code, after showing a message and focusing the date to fix. For a district other than the
    ''' main form's, that district's BMCA list is fetched and scanned. The grid rows are checked in
    ''' every case.
    ''' </summary>
    Private Function DoesCodeOverlap() As Boolean
        Dim intIndex As Integer
        Dim strCurrentCode As String
        Dim dateCurrentStartDate As Date
        Dim dateCurrentEndDate As Date

        Dim dateNewEndDate As Date

        ' Same six-character combination as BcaCode: two unit/status characters followed by four
        ' level characters.
        strCurrentCode = Me.qcmbBU.SelectedValue.ToString & Me.qcmbLevel.SelectedValue.ToString

        If Not EntryPoint._mainForm.DistrictNumber = qtxtDistrict.Text.PadLeft(2, "0"c) Then

            Dim varResult() As String = CallForMasterFileData("BMCA", qtxtDistrict.Text.PadLeft(2, "0"c), "", "", "", "", "", True)

            For Each strData As String In varResult

                ' Each data row starts with "D", then the code (characters 2-7), the start date as
                ' CCYYMMDD (8-15) and the end date as CCYYMMDD (16-23).
                If Mid(strData, 1, 1) = "D" Then

                    ' After a code match, in Edit mode the row with the same start date as the
                    ' screen is the record being edited, and it is skipped.
                    If Trim(Mid(strData, 2, 6)) = Trim(strCurrentCode) Then

                        ' Now check for date overlap

                        If Mode <> DATA_FORM_MODE.EditMode OrElse getDateFromCCYYMMDDString(Mid(strData, 8, 8)) <> qdateStartDate.DateOnScreen Then

                            ' An existing record in the database for the same Barg Unit / Level

                            If IsDate(getDateFromCCYYMMDDString(Mid(strData, 16, 8))) Then
                                dateCurrentEndDate = getDateFromCCYYMMDDString(Mid(strData, 16, 8))
                            Else
                                ' When IsDate rejects the stored end date, the far-future literal
                                ' makes the existing range open-ended.
                                dateCurrentEndDate = CDate("01/01/2999")
                            End If

                            dateCurrentStartDate = getDateFromCCYYMMDDString(Mid(strData, 8, 8))

                            ' A blank new end date becomes the same far-future date, so both
                            ' ranges compare the same way.
                            If Me.qdateEndDate.DateOnScreen = TELTANORDateTimePicker2.ZERO_DATE Then
                                dateNewEndDate = CDate("01/01/2999")
                            Else
                                dateNewEndDate = qdateEndDate.DateOnScreen
                            End If

                            ' Now check dates for overlaps
                            If qdateStartDate.DateOnScreen >= dateCurrentStartDate AndAlso qdateStartDate.DateOnScreen <= dateCurrentEndDate Then
                                ' The three tests below flag a new start inside the existing
                                ' range, a new end inside it, or an earlier start with no end or
                                ' an end after the existing start. For an existing range of days
                                ' 10-20, start 5 with no end fails the third test, while start 5
                                ' with end 9 passes all three.
                                DisplayMessage("Start date overlaps with an existing Cap Amount")
                                Me.qdateStartDate.Focus()
                                Return True
                            End If

                            If dateNewEndDate >= dateCurrentStartDate AndAlso dateNewEndDate <= dateCurrentEndDate Then
                                ' An end equal to the existing start already counts as an overlap
                                ' here.
                                DisplayMessage("End date overlaps with an existing Cap Amount")
                                Me.qdateEndDate.Focus()
                                Return True
                            End If

                            If qdateStartDate.DateOnScreen < dateCurrentStartDate Then
                                ' We need to make sure an end date has been entered for the new record
                                If Me.qdateEndDate.DateOnScreen = TELTANORDateTimePicker2.ZERO_DATE OrElse qdateEndDate.DateOnScreen > dateCurrentStartDate Then
                                    DisplayMessage("End date must be entered to prevent a conflict with a record with start date " & dateCurrentStartDate.ToString("MM/dd/yyyy"))
                                    qdateEndDate.Focus()
                                    Return True
                                End If
                            End If

                        End If

                    End If

                End If

            Next

        End If

        ' Grid columns used: 0 is the code, 1 the start date and 2 the end date (blank when open).
        ' The dates are parsed with CDate in the current culture.
        For intIndex = 0 To EntryPoint._mainForm.qgrdMasterFileData.RowCount - 1     ' For all grid entries

            ' If the row is the record we are currently editing, skip the checks but changed because we want to be able to 
            ' apply a change in end date to our current record without it overlapping itself
            If intIndex <> EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow OrElse Mode = DATA_FORM_MODE.AddMode Then

                ' In Edit mode the current row is the record itself and is skipped, so it can
                ' change its own end date. In Add mode every row is checked.
                If Trim(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, intIndex).ToString) = Trim(strCurrentCode) Then

                    ' We have a match on the grid for the same Barg Unit / Level
                    ' Now check for date overlap

                    If Trim(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(2, intIndex).ToString) <> "" Then
                        dateCurrentEndDate = CDate(Trim(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(2, intIndex).ToString))
                    Else
                        dateCurrentEndDate = CDate("01/01/2999")
                    End If

                    If Me.qdateEndDate.DateOnScreen = TELTANORDateTimePicker2.ZERO_DATE Then
                        dateNewEndDate = CDate("01/01/2999")
                    Else
                        dateNewEndDate = qdateEndDate.DateOnScreen
                    End If

                    ' Now check dates for overlaps
                    If qdateStartDate.DateOnScreen >= CDate(Trim(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, intIndex).ToString)) AndAlso qdateStartDate.DateOnScreen <= dateCurrentEndDate Then
                        ' Same three tests as the server branch, with column 1 as the existing
                        ' start.
                        DisplayMessage("Start date overlaps with an existing Cap Amount")
                        Me.qdateStartDate.Focus()
                        Return True
                    End If

                    If dateNewEndDate >= CDate(Trim(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, intIndex).ToString)) AndAlso dateNewEndDate <= dateCurrentEndDate Then
                        DisplayMessage("End date overlaps with an existing Cap Amount")
                        Me.qdateEndDate.Focus()
                        Return True
                    End If

                    If qdateStartDate.DateOnScreen < CDate(Trim(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, intIndex).ToString)) Then
                        ' We need to make sure an end date has been entered for the new record
                        If Me.qdateEndDate.DateOnScreen = TELTANORDateTimePicker2.ZERO_DATE OrElse qdateEndDate.DateOnScreen > CDate(Trim(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, intIndex).ToString)) Then
                            DisplayMessage("End date must be entered to prevent a conflict with a record with start date " & Trim(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, intIndex).ToString))
                            qdateEndDate.Focus()
                            Return True
                        End If
                    End If

                End If

            End If

        Next

        ' No conflict was found in either source.
        Return False

    End Function

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Resets only the form's direct child controls: text boxes except one named txtFY are emptied,
    ''' check boxes unchecked, and combos set to the first of "", " " or "0" they accept. Controls
    ''' nested inside containers are not visited.
    ''' </summary>
    Private Sub ClearScreen()
        Try

            ' Clear the screen
            Dim ctl As Control

            For Each ctl In Me.Controls

                ' TypeName yields the exact runtime class name, so subclasses of these controls
                ' fall to Case Else.
                Select Case TypeName(ctl)

                    Case "TELTANORTextBox"

                        If ctl.Name = "txtFY" Then
                            ' don't clear this.
                        Else
                            ctl.Text = ""
                        End If

                    Case "TELTANORComboBox"

                        Dim cbo As TELTANORComboBox = CType(ctl, TELTANORComboBox)

                        Try
                            ' The code treats a SelectedValue still Nothing after an assignment as
                            ' a miss and tries the next candidate; each attempt's exception is
                            ' swallowed.
                            cbo.SelectedValue = ""
                        Catch ex As Exception
                        End Try

                        If cbo.SelectedValue Is Nothing Then
                            Try
                                cbo.SelectedValue = " "
                            Catch ex As Exception
                            End Try

                            If cbo.SelectedValue Is Nothing Then
                                Try
                                    cbo.SelectedValue = "0"
                                Catch ex As Exception
                                End Try
                            End If
                        End If

                    Case "TELTANORCheckBox"

                        CType(ctl, TELTANORCheckBox).Checked = False

                    Case Else
                        ' Nothing to do for other types

                End Select


            Next

        Catch ex As Exception
            ' Nothing to do.
        End Try
    End Sub

    ''' <summary>
    ''' Sets menu, toolbar and key-field availability for the current Mode, then applies the
    ''' district rights last so they override the mode. It runs at the end of Load and after every
    ''' record fetch.
    ''' </summary>
    Private Sub EnableDisableFields()
        ' Purpose:  To make sure all fields are enabled/disabled
        ' according to the mode the form is in.

        Try
            Dim ctl As Control

            Select Case Mode

                Case DATA_FORM_MODE.AddMode

                    ' Set the Audit panel
                    tslAudit.Visible = False

                    ' First disable all the menu options that we don't
                    ' want the user to have available to them.
                    mnuDelete.Enabled = False
                    ' In Add mode navigation and delete are off, Clear is on and the key fields
                    ' are editable.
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

                    ' Enable the key fields
                    qtxtDistrict.Enabled = True

                    qcmbLevel.Enabled = True
                    qcmbBU.Enabled = True

                Case DATA_FORM_MODE.EditMode

                    ' In Edit mode the key fields are locked because they form the record key. The
                    ' navigation buttons follow the main form's first-row and last-row state.
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    ' First our Menu Options
                    mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow
                    tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow

                    qtxtDistrict.Enabled = False

                    qcmbLevel.Enabled = False
                    qcmbBU.Enabled = False

                Case DATA_FORM_MODE.FindMode
                    ' First our Menu Options
                    mnuSave.Enabled = False
                    ' In Find mode save, delete and clear are off. Every direct child control
                    ' except tool and menu strips is then disabled, and the siblings combo is
                    ' re-enabled so a record can still be picked.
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

                    ' loop through all the controls and disable

                    For Each ctl In Me.Controls
                        If TypeOf ctl Is ToolStrip _
                            OrElse TypeOf ctl Is MenuStrip Then
                            ' we can't do anything with these
                        Else
                            ctl.Enabled = False
                        End If
                    Next

                    Me.cboSiblings.Enabled = True

            End Select

            If UserSecurityManager.USERSEC_BM0010CA.CanChangeDistrict = False _
                AndAlso UserSecurityManager.USERSEC_BM0010CA.CanSaveGlobalDistrict = False Then
                ' Without either district right, the district is set to UserDiNo in every mode,
                ' replacing the district Setdata showed from a loaded record.
                qtxtDistrict.Enabled = False
                qtxtDistrict.Text = UserDiNo
            End If


        Catch ex As Exception
            ' Do nothing

        End Try

    End Sub

    ''' <summary>
    ''' Shows the mode name on the status strip; Find mode also clears Dirty through the property.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)

        Try
            ' Set the data entry mode
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception
            ' Nothing to do
        End Try

        If datamode = DATA_FORM_MODE.FindMode Then
            Dirty = False
        End If

    End Sub

    Private Sub SetUpStatusStrips()

        ' The manager is built with the current Mode. Title must already be set, because the
        ' caption below uses _MyTitle.
        _SSManager = New TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips( _
            True, True, True, False, True, True, True, True, True, _
            TELTANORStatusStripMode.None, Mode)

        ssStatus.BringToFront()

        ' The caption combines the title with the user's district number and that district's name.
        SetupFormCaption(Me, _MyTitle, UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")

    End Sub

    ''' <summary>
    ''' Each menu item and its toolbar twin get the same icon; the tooltips show the shortcut keys
    ''' to the user.
    ''' </summary>
    Private Sub SetupIcons()

        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")

        Me.mnuSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        Me.tsbSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.ToolTipText = "Save - [F9]"

        Me.mnuExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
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
    ''' Joins the trimmed ID, the date from getMMDDYYYYDateFromDate and the formatted time with
    ''' hyphens. The time is first zero-padded to eight digits, so 93015 becomes "00093015" before
    ''' GetTimeFormatted sees it. Any failure yields an empty string.
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, _
                                                    ByVal strDate As Date, _
                                                    ByVal strTime As Integer) As String

        Dim strAudit As String = ""

        Try
            strAudit = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) _
                    & "-" & GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))

        Catch ex As Exception
            ' Nothing to do
        End Try

        Return strAudit

    End Function

#End Region

#Region " _IComplicatedMasterFile Implementation "

    Friend Sub DisplayMessage(ByVal pstrMessage As String) _
        Implements _IComplicatedMasterFile.DisplayMessage

        Try

            ' Display the message on the status panel
            If Not Me.tslStatus Is Nothing Then
                ' All user messages in this form go through here; an empty string clears the
                ' status panel.
                Me.tslStatus.Text = pstrMessage
            End If

        Catch ex As Exception
            ' Nothing to do.
        End Try

    End Sub

    ''' <summary>
    ''' Builds a key for the current record, asks the server with a get option and, on reply "03",
    ''' parses _LastMFRecord into _CapAmount. Any other reply shows a message. EnableDisableFields
    ''' runs at the end even if something failed.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() _
        Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord

        ' Purpose:  To get the record being displayed from the server.

        Try

            Dim objRecord As RecordCall = New RecordCall
            Dim strReply As String

            ' Reset first, so a failed or unanswered fetch leaves a fresh buffer rather than the
            ' previous record's values.
            _CapAmount = New D_CAP_AMOUNT

            With objRecord
                .District = UserDiNo
                .FY = UserYear

                ' If called from the main form, the data is stored in the grid
                ' and we can get it from there...
                ' Otherwise the key is built from the fields on the screen.

                If Not IsNothing(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow)) Then
                    ' The grid key is UserDiNo, the column-0 code right-padded to six characters,
                    ' then the column-1 start date. A code "01" therefore becomes "01" plus four
                    ' spaces.
                    .MFKey = UserDiNo & _
                           EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString.PadRight(6) & _
                           EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString
                Else
                    .MFKey = ""
                    ' Fallback key built the same way as in SaveData, from the district box, both
                    ' combos and the start picker.
                    .MFKey = _
                       qtxtDistrict.Text.PadLeft(2, "0"c) & _
                       qcmbBU.SelectedValue.ToString & _
                       qcmbLevel.SelectedValue.ToString & _
                       qdateStartDate.DateOnScreen.ToString("MM/dd/yyyy")
                End If

                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""

            End With

            ' Replies other than "03" are all reported as no server response; only "03" is parsed.
            strReply = CallForMasterfileRecord(objRecord, MFOption.MF_OPTION_GET, 0, 0)

            Select Case strReply
                Case "03"
                    Try
                        ' Only the first GetSize characters of the last reply, for the server's
                        ' data type, are parsed. A parse error is swallowed and the buffer stays
                        ' fresh.
                        _CapAmount = _CapAmount.FromString(_LastMFRecord.Substring(0, D_CAP_AMOUNT.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                    Catch ex As Exception
                        ' Catch incorrect project errors
                    End Try

                Case "04"
                    DisplayMessage("Server did not respond")
                Case Else
                    DisplayMessage("Server did not respond")
            End Select

            ' Setdata runs only when the parsed record carries a district.
            If Not IsNothing(_CapAmount.BcaDiNo) Then
                ' If we found a record, load the data on the screen
                Setdata(Nothing)
            End If

        Catch ex As Exception
            ' Do nothing
        End Try

        ' Enable/Disable fields on the form accordingly
        EnableDisableFields()

    End Sub

    ''' <summary>
    ''' Fetches the record for key and returns True when a reply "03" parses into a D_RULE_HEADER
    ''' with RhdDiNo set. Any other reply, a parse error or an exception gives False.
    ''' </summary>
    Public Function DoesRecordExist(ByVal key As String) As Boolean
        ' Purpose:  Check to make sure a record with the same key
        '           doesn't already exist, since the key must be unique.

        Try

            Dim objRecord As RecordCall = New RecordCall
            Dim objHeader As D_RULE_HEADER = New D_RULE_HEADER
            Dim strReply As String

            With objRecord
                .District = UserDiNo
                .FY = UserYear
                .MFKey = key
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            strReply = CallForMasterfileRecord(objRecord, MFOption.MF_OPTION_GET, True, 0, 0)

            If strReply = "03" Then
                Try
                    objHeader = New D_RULE_HEADER
                    objHeader = objHeader.FromString(_LastMFRecord.Substring(0, D_RULE_HEADER.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                Catch ex As Exception
                    ' Catch incorrect project errors
                End Try
            End If

            If Not IsNothing(objHeader.RhdDiNo) Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
        End Try

        Return False

    End Function

    ''' <summary>
    ''' Rebuilds the siblings table from fixed-width strings, binds it to cboSiblings and selects
    ''' the grid's current code. _FormLoading stays True throughout so the rebinding does not
    ''' trigger a fetch, and Finally clears it.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal _
        pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings

        Dim dtrAdd As DataRow

        Try
            ' Set the form load flag to true so the cbo events don't act
            _FormLoading = True

            ' Create the siblings datatable
            _Siblings = New DataTable

            With _Siblings

                ' Clear the current dt contents and create
                ' the column structure.
                .Clear()
                .Columns.Add("Key", System.Type.GetType("System.String"))
                .Columns.Add("Description", System.Type.GetType("System.String"))

                ' Load the datatable with the supplied dropdown list
                Dim intIndex As Integer
                Dim pstrSib As String
                For intIndex = 0 To UBound(pstrSibs)
                    pstrSib = pstrSibs(intIndex)
                    dtrAdd = .NewRow
                    ' Characters 1-30 are the key and 31-60 the description, both right-trimmed.
                    ' "01" padded to 30 followed by "Example" gives Key "01" and Description "01 -
                    ' Example".
                    dtrAdd.Item("Key") = RTrim(Mid(pstrSib, 1, 30))
                    dtrAdd.Item("Description") = RTrim(Mid(pstrSib, 1, 30)) & " - " & RTrim(Mid(pstrSib, 31, 30))
                    .Rows.Add(dtrAdd)
                Next

            End With

            With Me.cboSiblings

                ' Clear any previous load
                .Clear()

                ' Set the DataSource to the filled DataTable
                .DataSource = _Siblings

                ' Now set the ValueMember and DisplayMember for the combo
                .ValueMember = "Key"
                .DisplayMember = "Description"

                ' Now set the default value of the combo
                Try
                    ' A grid code missing from the list is caught here and leaves the combo's
                    ' default selection.
                    .SelectedValue = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim
                Catch ex As Exception
                    ' Catch if the value is not there.
                End Try
            End With

        Catch ex As Exception
            ' Do nothing
        Finally
            ' Return the form load flag back to normal
            _FormLoading = False

        End Try

    End Sub

    ''' <summary>
    ''' Interface member with an empty body; a server-side deletion has no effect on this form.
    ''' </summary>
    Public Sub RemoveARecord(ByVal pstrCode As String) _
        Implements _IComplicatedMasterFile.RemoveARecord

        ' Purpose:  To handle when an item is deleted from the
        '           server.

    End Sub

    ''' <summary>
    ''' Copies _CapAmount onto the controls, and pvarData is not used. In Add mode the key fields
    ''' keep what the user entered, except the district, which is forced to UserDiNo without
    ''' district rights.
    ''' </summary>
    Public Sub Setdata(ByVal pvarData As Object) _
        Implements _IComplicatedMasterFile.Setdata
        ' Purpose:  Display the data of the current record.

        Try
            ' Control changes below still fire the change handlers that set _Dirty, which is why
            ' Finally resets Dirty afterwards.
            _FormLoading = True
            _DDLoading = True

            With _CapAmount

                If Mode <> DATA_FORM_MODE.AddMode Then

                    Me.qtxtDistrict.Text = .BcaDiNo

                    ' Characters 1-2 of BcaCode select the unit/status and characters 3-6 the
                    ' level, mirroring how SaveData joins them.
                    Me.qcmbBU.SelectedValue = Mid(.BcaCode, 1, 2)

                    ' Years before 1900 include the fixed date SaveData writes for an empty
                    ' picker, so such records show an empty date.
                    If .BcaDateStart.Year < 1900 Then
                        qdateStartDate.ClearDate()
                    Else
                        qdateStartDate.Value = .BcaDateStart
                    End If

                    Me.qcmbLevel.SelectedValue = Mid(.BcaCode, 3, 4)

                Else
                    If UserSecurityManager.USERSEC_BM0010CA.CanChangeDistrict = False _
                        AndAlso UserSecurityManager.USERSEC_BM0010CA.CanSaveGlobalDistrict = False Then
                        qtxtDistrict.Text = UserDiNo
                    End If

                End If

                ' The audit panel shows the stored ID, date and time in the form built by
                ' CreateAuditInfo.
                tslAudit.Text = CreateAuditInfo( _
                        .BcaAuditId, _
                        .BcaAuditDate, _
                        .BcaAuditTime)

                If .BcaDateEnd.Year < 1900 Then
                    qdateEndDate.ClearDate()
                Else
                    qdateEndDate.Value = .BcaDateEnd
                End If

                ' Zero or negative amounts show blank. Positive ones use two decimals with group
                ' separators, so 1234.5 shows as "1,234.50" in a culture with comma grouping.
                If .BcaCapAmount > 0 Then
                    Me.qtxtCapAmount.Text = .BcaCapAmount.ToString("N2")
                Else
                    Me.qtxtCapAmount.Text = ""
                End If

                Me.qchkProRate.Checked = IIf(.BcaProrateFlag = "Y", True, False)
                Me.qchkCashOut.Checked = IIf(.BcaCashOutFlag = "Y", True, False)

                ' "0" and "00" both show as blank, matching the "00" SaveData stores for an empty
                ' basis.
                If .BcaBillingBasis = "0" Or .BcaBillingBasis = "00" Then
                    Me.qtxtBasis.Text = ""
                Else
                    Me.qtxtBasis.Text = .BcaBillingBasis
                End If

            End With

        Catch ex As Exception

        Finally
            ' Clearing Dirty last discards the flags the change handlers set while the controls
            ' were filled.
            Me.Dirty = False
            _FormLoading = False
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Shared timeout callback: it unsubscribes itself from the server-timeout event and clears the
    ''' shared processing flag. A failed unsubscribe is ignored.
    ''' </summary>
    Friend Shared Sub HandleTimeout(ByVal sender As Object)
        Try
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception
            ' ok to fail
        End Try
        _IsProcessing = False
    End Sub

    ''' <summary>
    ''' Concatenates the text of controls named txtCode1 to txtCode5 found directly on the form,
    ''' each right-padded to four characters. "AB" and "C" give "AB  C   ". Missing controls are
    ''' skipped, so none found yields an empty string.
    ''' </summary>
    Private Function GetCurrentCode() As String

        Dim strKey As String
        Dim strData As String
        Dim ctl As TELTANORTextBox
        Dim Ind As Integer

        ' Returns the code constructed from the 5 textboxes
        strKey = ""

        For Ind = 1 To 5
            strData = "txtCode" & Ind.ToString
            If Me.Controls.ContainsKey(strData) Then
                ctl = CType(Me.Controls(strData), TELTANORTextBox)
                strKey += ctl.Text.PadRight(4)
            End If
        Next

        Return strKey

    End Function

    ''' <summary>
    ''' Any edit to district, basis, cap amount or dates marks the form changed.
    ''' </summary>
    Private Sub qtxtDistrict_TextChanged(sender As Object, e As EventArgs) Handles qtxtDistrict.TextChanged, qtxtBasis.TextChanged, qtxtCapAmount.TextChanged, qdateStartDate.ValueChanged, qdateEndDate.ValueChanged
        ' Sets the field directly, so the Find-mode rule and the DirtyPanel marker in the Dirty
        ' setter are not applied here.
        _Dirty = True
    End Sub

    ''' <summary>
    ''' Selection changes count as edits, including those made by code; Setdata resets Dirty after
    ''' filling the combos.
    ''' </summary>
    Private Sub qcmbBU_SelectedIndexChanged(sender As Object, e As EventArgs) Handles qcmbBU.SelectedIndexChanged, qcmbLevel.SelectedIndexChanged
        _Dirty = True
    End Sub

    ''' <summary>
    ''' Check-box changes mark the form changed the same way, including those Setdata makes.
    ''' </summary>
    Private Sub qchkCashOut_CheckedChanged(sender As Object, e As EventArgs) Handles qchkCashOut.CheckedChanged, qchkProRate.CheckedChanged
        _Dirty = True
    End Sub
End Class
