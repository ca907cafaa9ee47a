Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures

''' <summary>
''' Maintenance form for one retirement edit record, addressed by an eight-character key built from
''' RS, AC, PC and CC. Mode decides what the user can do: ADD creates a record, EDIT updates or
''' deletes one, and NORMAL only displays and browses.
''' </summary>
Partial Public Class frmREMF
    Implements _IComplicatedMasterFile
#Region " Member Variables"
    Private _MasterFile As CMasterfile
    Private _SSManager As TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager
    Private _Mode As DATA_FORM_MODE
    Private _Dirty As Boolean 		                ' Is the Info on the form dirty (can't just save one part of it)
    Private _MyTitle As String
    ''' <summary>
    ''' Shared so the Shared HandleTimeout can clear it. A wait in one instance is released by any
    ''' instance's handler.
    ''' </summary>
    Private Shared _IsProcessing As Boolean 		    ' Are we actively processing a server search? This sub really isn't thread safe, hope the reentrancy works. ;)
    Private Shared _SearchSocket As TELTANORSocketProxy      ' Socket proxy for child searches. At this point (and possible forever) only one child form can be opened at a time.
    Private _FormLoading As Boolean = False 	        ' Are we in the form load event?
    Private _DDLoading As Boolean = False               ' Flag used to indicate if the dropdowns are being loaded
    Private _ModeAddNoPreload As Boolean = False        ' Add a record no pre-load
    Private _InitialRow As Integer                      ' Used to store the form's initial starting row

    Private _RetirementEdits As New TELTANORSystem.Databases.PERPAY.RET_EDITS

    Private _LastVerifyError As String = ""

    Private _Siblings As DataTable 			       ' Siblings table. Will be filled with the keys and display text from the master table so it can be used for recordlocking info.
    Private _StatDeds As DataTable = New DataTable("_StatDeds")
    Private _RS As DataTable = New DataTable("_RS")
    Private _CurrentFormat As String = ""
    Private _boofromDelete As Boolean = False
#End Region

#Region " Properties"
#Region " From the _IComplicatedMasterFile class"
    ''' <summary>
    ''' The change handlers write _Dirty directly. The NORMAL-mode rule and the "*" in DirtyPanel
    ''' therefore apply only when Dirty is assigned through this property.
    ''' </summary>
    Public Overloads Property Dirty() As Boolean

        Get
            Return Me._Dirty
        End Get

        Set(ByVal Value As Boolean)
            Try

                ' if the formmode is not Normal then the form can not be dirty
                If Mode = DATA_FORM_MODE.FORMMODE_NORMAL Then Value = False

                ' Set the member value to the incoming value.
                Me._Dirty = Value

                ' Make sure we have a DirtyPanel created. If not, don't worry about it.
                If Not (_SSManager Is Nothing) Then
                    ' Items by name returns Nothing when no panel of that name exists, so the form
                    ' works without a dirty indicator.
                    If Not _SSManager.UpperStatusStrip.Items("DirtyPanel") Is Nothing Then
                        If Me._Dirty Then
                            _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                        Else
                            _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                        End If
                    End If
                End If
            Catch ex As Exception
                ' Since this should never really happen, I am not doing anything here. Put in the exception so we can see it. (the value never goes anywhere, it is a magic 8-ball)
            End Try
        End Set
    End Property

    Public Property Title() As String
        Get
            Return Me._MyTitle
        End Get

        Set(ByVal Value As String)
            Me._MyTitle = Value
        End Set

    End Property

    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return Me._ModeAddNoPreload
        End Get

        Set(ByVal Value As Boolean)
            Me._ModeAddNoPreload = Value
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

#End Region
    ''' <summary>
    ''' Must be set before the form loads. Load builds the caption from Title, and saving and
    ''' fetching read SecurityID. Passing Nothing throws on Value.SecurityID.
    ''' </summary>
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get

        Set(ByVal Value As CMasterfile)
            Me._MasterFile = Value
            ' Title reads "Description (SecurityID)", both trimmed: "Ret Edits " and "AB12" give
            ' "Ret Edits (AB12)".
            If Not Value.SecurityID Is Nothing Then
                Me.Title = Trim(Value.Description) & " (" & Trim(Value.SecurityID) & ")"
            End If
        End Set
    End Property
    Friend Property Mode() As DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return Me._Mode
        End Get

        Set(ByVal Value As DATA_FORM_MODE)
            Me._Mode = Value

        End Set
    End Property
#End Region

#Region " Form Handling Stuff"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region


#Region "Form Events & related"

    ''' <summary>
    ''' Prompts only in ADD or EDIT mode with unsaved changes, and answering No cancels the close.
    ''' SaveSettings runs even when the close is cancelled.
    ''' </summary>
    Private Sub frmREMF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Check if there are unsaved changed before the form closes
        If Me.Dirty Then
            If Me.Mode = DATA_FORM_MODE.FORMMODE_ADD OrElse Me.Mode = DATA_FORM_MODE.FORMMODE_EDIT Then
                If Me.Dirty AndAlso MsgBox("The data on the form has been changed." + ControlChars.NewLine + "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    e.Cancel = True
                End If
            End If
        End If

        Me.SaveSettings()
    End Sub

    ''' <summary>
    ''' BuildDT adds the columns both loaders need. The deduction codes are fetched before
    ''' LoadMasterFiles binds the combos. EnableDisableFields runs last because the navigation
    ''' buttons depend on the grid row the record came from.
    ''' </summary>
    Private Sub frmREMF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Call the sub procedure to set up the hard coded arrays and collections
        BuildDT()

        GetStatDedCodeRecords(EntryPoint._MySocketProxy)
        'Load the 'Master Files' associated to the layout
        LoadMasterFiles()

        Me.LoadSettings()

        'Set up the status strip
        SetUpStatusStrips()

        'Call the procedure 'SetupIcons' to set up the application icons
        SetupIcons()

        ' Skipped only for ADD with ModeAddNoPreload True. ADD with preload, EDIT and NORMAL all
        ' load the current grid row.
        If Me.Mode <> DATA_FORM_MODE.FORMMODE_ADD OrElse Me.ModeAddNoPreload <> True Then
            Dim holdKey As String = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString

            ' This call will handle loading the master file record.
            SetDropDowns(holdKey)
        End If
        EnableDisableFields()
    End Sub
    ''' <summary>
    ''' Loads the retirement system codes. Server lines starting with "D" are data: characters 2 to
    ''' 3 are the code and 4 to 33 the description, so "DT1Sample" gives Value "T1" and Description
    ''' "T1 - Sample". All other lines are skipped.
    ''' </summary>
    Private Function LoadMasterFiles() As String

        Dim secType As String = "RS  "
        ' Retrieve the codes from the server
        Dim lstrCodes() As String = GlobalServerCalls.CallForMasterFileData(secType, TELTANORClass.UserDiNo, "", "", "", "", "", True)

        Dim intCounter As Integer
        Dim intTotal As Integer

        Dim drow As DataRow
        intTotal = UBound(lstrCodes)
        For intCounter = 0 To intTotal
            If Mid(lstrCodes(intCounter), 1, 1) = "D" Then
                drow = _RS.NewRow
                drow("Value") = Mid(lstrCodes(intCounter), 2, 2)

                drow("Description") = Mid(lstrCodes(intCounter), 2, 2) & " - " & Trim(Mid(lstrCodes(intCounter), 4, 30))
                _RS.Rows.Add(drow)
            End If
        Next

        'assign values to the dropdowns
        qcmbRS.DataSource = _RS
        qcmbRS.DisplayMember = "Description"
        qcmbRS.ValueMember = "Value"

        ' Each combo is looked up by name inside GroupBox1. Renaming a combo or moving it out of
        ' the group box leaves thisCombo Nothing, and the load stops with an exception.
        For intCounter = 1 To 7
            Dim myControl As String = "qcmbStatDed" & intCounter.ToString
            Dim thisCombo As TELTANORSystem.GUI.Controls.TELTANORComboBox = CType(GroupBox1.Controls(myControl), TELTANORSystem.GUI.Controls.TELTANORComboBox)
            ' Each combo gets its own DataView over the shared _StatDeds table. If all seven were
            ' bound to the same DataTable they would share one CurrencyManager, and picking a code
            ' in one would move the others. The Value ASC sort also lists the blank row first.
            thisCombo.DataSource = New DataView(_StatDeds, "", "Value ASC", DataViewRowState.CurrentRows)
            thisCombo.DisplayMember = "Description"
            thisCombo.ValueMember = "Value"
        Next


        Return ""

    End Function
    'this sub procedire sets up the hard coded arrays with the natively 2 columns.
    Private Function BuildDT() As String
        'fails on a second call

        With _StatDeds
            ' Columns added by name only are of type String, which matches the Mid results stored
            ' in them.
            .Columns.Add("Value")
            .Columns.Add("Description")
        End With

        With _RS
            .Columns.Add("Value")
            .Columns.Add("Description")
        End With

        Return ""

    End Function

    ''' <summary>
    ''' The wait cursor doubles as a busy flag. Every action handler returns at once while it is
    ''' showing, and Finally restores the default cursor.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSave.Click, mnuSave.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub		' To prevent double click, it kills me that I had to put this in. :)
        Try
            Me.Cursor = Cursors.WaitCursor

            If Mode <> DATA_FORM_MODE.FORMMODE_NORMAL Then
                ' Clears the previous message so the status line shows only this save's outcome.
                DisplayMessage("")
                Me.SaveData()
            End If
        Catch ex As Exception
            'my silly way of doing nothing with the error
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub tsbExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbExit.Click, mnuExit.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub		' To prevent double click, it kills me that I had to put this in. :)
        Try
            Me.Cursor = Cursors.WaitCursor
            ' FormClosing may cancel this when the user keeps unsaved changes.
            Me.Close()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClear.Click, mnuClear.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub		' To prevent double click, it kills me that I had to put this in. :)
        Try
            Me.Cursor = Cursors.WaitCursor
            ClearScreen()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuDelete.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub		' To prevent double click, it kills me that I had to put this in. :) 
        Try
            ' ALWAYS confirm a delete
            If MessageBox.Show("Are you sure you want to delete this record?", TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.Cancel Then
                Exit Sub
            End If
            ' The wait cursor is set only after the confirmation, so cancelling leaves the cursor
            ' untouched.
            Me.Cursor = Cursors.WaitCursor

            ' Tells SaveData to skip VerifyData and send MF_OPTION_DELETE. SaveData catches its
            ' own exceptions, so the reset below is always reached.
            _boofromDelete = True

            SaveData()

            _boofromDelete = False

        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbFirst.Click, mnuFirst.Click
        ' Don't let the user do two things at once.
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Dim strCode As String
        Try
            Me.Cursor = Cursors.WaitCursor

            If Me.Mode = DATA_FORM_MODE.FORMMODE_ADD OrElse Me.Mode = DATA_FORM_MODE.FORMMODE_EDIT Then
                If Me.Dirty AndAlso MsgBox("The data on the form has been changed." + ControlChars.NewLine + "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            ' Set before the grid moves, so the sibling combo change made in SetDropDowns is
            ' ignored rather than fetching the record a second time. Finally clears it on every
            ' path, including the early exit when the user keeps the changes.
            _FormLoading = True
            ' A blank code means there was no row to move to, and the form keeps its current
            ' record.
            strCode = EntryPoint._mainForm.GoToFirstRow(0)
            If strCode.Trim <> "" Then
                SetDropDowns(strCode)
            End If

        Catch ex As Exception
            ' Eat any exceptions
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPrevious.Click, mnuPrevious.Click
        ' Don't let the user do two things at once.
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Dim strCode As String

        Try
            Me.Cursor = Cursors.WaitCursor


            If Me.Mode = DATA_FORM_MODE.FORMMODE_ADD OrElse Me.Mode = DATA_FORM_MODE.FORMMODE_EDIT Then
                If Me.Dirty AndAlso MsgBox("The data on the form has been changed." + ControlChars.NewLine + "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            _FormLoading = True
            strCode = EntryPoint._mainForm.GoToPreviousRow(0)
            If strCode.Trim <> "" Then
                SetDropDowns(strCode)
            End If

        Catch ex As Exception
            ' Eat any exceptions
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub
    Private Sub tsbNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbNext.Click, mnuNext.Click
        ' Don't let the user do two things at once.
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Dim strCode As String
        Try
            Me.Cursor = Cursors.WaitCursor

            If Me.Mode = DATA_FORM_MODE.FORMMODE_ADD OrElse Me.Mode = DATA_FORM_MODE.FORMMODE_EDIT Then
                If Me.Dirty AndAlso MsgBox("The data on the form has been changed." + ControlChars.NewLine + "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            _FormLoading = True
            strCode = EntryPoint._mainForm.GoToNextRow(0)
            If strCode.Trim <> "" Then
                SetDropDowns(strCode)
            End If

        Catch ex As Exception
            ' Eat any exceptions
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub
    Private Sub tsbLast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbLast.Click, mnuLast.Click
        ' Don't let the user do two things at once.
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Dim strCode As String
        Try
            Me.Cursor = Cursors.WaitCursor

            If Me.Mode = DATA_FORM_MODE.FORMMODE_ADD OrElse Me.Mode = DATA_FORM_MODE.FORMMODE_EDIT Then
                If Me.Dirty AndAlso MsgBox("The data on the form has been changed." + ControlChars.NewLine + "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            _FormLoading = True
            strCode = EntryPoint._mainForm.GoToLastRow(0)
            If strCode.Trim <> "" Then
                SetDropDowns(strCode)
            End If

        Catch ex As Exception
            ' Eat any exceptions
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub
    Private Sub tsbPrintScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintScreen.Click, tsbPrintScreen.Click
        ' Don't let the user do two things at once.
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        ' call to print this form. Will backup data information
        Try
            Me.Cursor = Cursors.WaitCursor

            TELTANORFormPrinter.PrintForm(Me, True, True)
        Catch ex As Exception
            ' Eat any exceptions
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

#Region "Control Event Procedures"

    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSiblings.SelectedIndexChanged
        ' Exits before touching the cursor. A change made while another action holds the wait
        ' cursor, such as SetDropDowns during navigation, therefore does not start a second fetch.
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            If _FormLoading = True Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' In ADD mode, picking a sibling does not navigate.
            If Me.Mode = DATA_FORM_MODE.FORMMODE_ADD Then
                Exit Sub
            End If
            If Me.Mode = DATA_FORM_MODE.FORMMODE_ADD OrElse Me.Mode = DATA_FORM_MODE.FORMMODE_EDIT Then
                If Me.Dirty AndAlso MsgBox("The data on the form has been changed." + ControlChars.NewLine + "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            ' The grid row has to move before SetDropDowns runs. GetComplicatedMasterFileRecord
            ' takes its key from the grid's current row, not from this combo. With these two calls
            ' swapped, the form would load the record it is leaving.
            EntryPoint._mainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString(), 0)
            SetDropDowns(cboSiblings.SelectedValue.ToString())
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region


#Region "View/Form Settings Handling"
    ''' <summary>
    ''' Sets the sibling combo, then fetches the record. The fetch reads its key from column 0 of
    ''' the grid's current row, so callers move the grid first; holdValue only drives the combo.
    ''' Setting SelectedValue fires cboSiblings_SelectedIndexChanged, which does nothing while
    ''' _FormLoading is True or the wait cursor is showing.
    ''' </summary>
    Private Function SetDropDowns(ByVal holdValue As String) As String
        cboSiblings.SelectedValue = holdValue
        GetComplicatedMasterFileRecord()
        Return ""
    End Function
    ''' <summary>
    ''' Failures are ignored so they never stop the form from closing.
    ''' </summary>
    Private Sub SaveSettings()
        Try
            TELTANORSystem.TELTANORNetBase.SaveCustomSettings.SaveFormSettings(Me, "")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Failures are ignored so they never stop the form from opening.
    ''' </summary>
    Private Sub LoadSettings()
        Try
            TELTANORSystem.TELTANORNetBase.SaveCustomSettings.LoadFormSettings(Me, 870, 432, "")
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region " From the _IComplicatedMasterFile interface:"
    ''' <summary>
    ''' This sub will set a master file record up to be saved to the database file on the server.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SaveData() As Object Implements _IComplicatedMasterFile.Save
        Try

            ' If the form is in the "display only" mode then don't go thru the motions of saving it. It can't be saved. Either someone else has it in edit/add or this
            ' user does not have rights to add/update/delete this record.
            If Mode = DATA_FORM_MODE.FORMMODE_NORMAL Then
                Return False
            End If

            ' #1 Start out with a look at the data on the form to see if it is valid. If not, then exit setting the error message.

            If Not _boofromDelete Then
                Dim msg As String = ""
                If Not VerifyData(msg) Then Return False
            End If

            ' If it is a new Add record, then we must make sure that the record does not exist. The VerifyKey routine will take care of that.
            If Mode = DATA_FORM_MODE.FORMMODE_ADD Then

                ' The key is RS, AC, PC and CC, each right-padded to two characters. RS "T1", AC
                ' "5", PC "12" and CC "3" give "T15 123 ", eight characters. The same key is built
                ' for .code and .MFKey below and in GetComplicatedMasterFileRecord, and all of
                ' them must stay in step. PadRight never shortens, so each part relies on its
                ' source holding at most two characters.
                Dim keyString As String = qcmbRS.SelectedValue.ToString.PadRight(2) + _
                         txtAC.Text.PadRight(2) + txtPC.Text.PadRight(2) + txtCC.Text.PadRight(2)

                If DoesRecordExist(keyString) Then
                    DisplayMessage("This record already exists")
                    Me.Cursor = Cursors.Default
                    Return False
                End If
            End If
            ' At this point, the data on the form is considered to be valid:

            ' #3 Shove values from the form into the record data type (if needed) and get it ready for writing

            ' #4 Send it to the server file to be saved.

            ' #5 Reset the Dirty flag so that this record can be unloaded w/o a prompt

            ' Now we are ready to save the record that is on the form

            Dim iOption = GlobalServerCalls.MFOption.MF_OPTION_ADD

            Dim RecordToSave As String = ""
            With _RetirementEdits
                .Ac = txtAC.Text

                .Cc = txtCC.Text

                .Pc = txtPC.Text

                .Rs = qcmbRS.SelectedValue.ToString
    
                ' Index n-1 holds the code chosen in qcmbStatDed n; Setdata reads indices 0 to 6
                ' back into the same combos.
                ReDim .Sd(7)
                ' A combo with no selection has SelectedValue Nothing, and ToString on it throws.
                ' The outer Catch then returns False and shows a message.
                .Sd(0) = qcmbStatDed1.SelectedValue.ToString
                .Sd(1) = qcmbStatDed2.SelectedValue.ToString
                .Sd(2) = qcmbStatDed3.SelectedValue.ToString
                .Sd(3) = qcmbStatDed4.SelectedValue.ToString
                .Sd(4) = qcmbStatDed5.SelectedValue.ToString
                .Sd(5) = qcmbStatDed6.SelectedValue.ToString
                .Sd(6) = qcmbStatDed7.SelectedValue.ToString

                RecordToSave = RecordToSave & .AsString(EntryPoint._MySocketProxy.ServerDataType)
            End With
            If Mode = DATA_FORM_MODE.FORMMODE_ADD Then
                iOption = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                iOption = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If

            ' Delete overrides add or update. The delete path skips VerifyData but still builds
            ' the key and record from the controls, so it removes the record whose key is on
            ' screen.
            If _boofromDelete Then
                iOption = GlobalServerCalls.MFOption.MF_OPTION_DELETE
            End If

            Dim mstrSaveData As New ComplexMasterFileData()
            With mstrSaveData
            ' District and year are zero-padded to two digits, so "7" becomes "07".
            .mstrmasterfileID = _MasterFile.SecurityID.PadRight(4)
            .mstrDistrict = TELTANORClass.UserDiNo.PadLeft(2, "0"c)
            .mstrFY = TELTANORClass.UserYear.PadLeft(2, "0"c)
            .code = qcmbRS.SelectedValue.ToString.PadRight(2) + _
                txtAC.Text.PadRight(2) + txtPC.Text.PadRight(2) + txtCC.Text.PadRight(2)
            .MFKey = qcmbRS.SelectedValue.ToString.PadRight(2) + _
                txtAC.Text.PadRight(2) + txtPC.Text.PadRight(2) + txtCC.Text.PadRight(2)
            .mstrRecordToSave = RecordToSave
            End With

            ' On failure Dirty is left set, so closing or moving to another record still prompts
            ' about unsaved changes.
            If mstrSaveData.SaveRecord(iOption, MasterFile, Me) = False Then
                Me.Cursor = Cursors.Default
                Return False
            End If

            If Mode = DATA_FORM_MODE.FORMMODE_ADD Then
                DisplayMessage("Add complete.")
            ElseIf _boofromDelete = True Then
                DisplayMessage("Delete complete.")
            Else
                DisplayMessage("Update complete.")
            End If

            ' It saved, so the record is no longer dirty:
            Dirty = False

            ' There was a breif cursor change to wait, now change it back to default.
            Me.Cursor = Cursors.Default

            Return True

        Catch
            ' A terrible error occured
            DisplayMessage("The record was not saved.")
            Me.Cursor = Cursors.Default
            Return False
        End Try
    End Function

    ''' <summary>
    ''' To verify means that all data on the screen is properly entered according to the "REQUIRED" rules for the control that is displaying
    ''' the data. In short, if there is a control that requires data and the control does not have data, then the data is said to not be valid
    ''' for that record. If the record in its entirety is "not valid" then a MASTER FILE record can not be saved to the database file.
    ''' </summary>
    ''' <param name="msg">If there is a problem during execution of this function, msg will hold the information about the problem.</param>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public Function VerifyData(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify

        ' Runs each child's validation first, so an edit still in a focused control is committed
        ' before the checks.
        Me.ValidateChildren()

        Try
            ' Checks run in the order RS, AC, CC, PC, and the first empty field gets the message
            ' and the focus.
            If qcmbRS.SelectedValue.ToString = "" Then
                DisplayMessage("RS is required")
                qcmbRS.Focus()
                Return False
            End If

            If txtAC.Text = "" Then
                DisplayMessage("AC is required")
                txtAC.Focus()
                Return False
            End If

            If txtCC.Text = "" Then
                DisplayMessage("CC is required")
                txtCC.Focus()
                Return False
            End If

            If txtPC.Text = "" Then
                DisplayMessage("PC is required")
                txtPC.Focus()
                Return False
            End If

        Catch
            ' Any exception, such as no RS being selected, fails validation with the RS message.
            DisplayMessage("RS is required")
            Return Not Not False
        End Try

        ' Everything is ok, so...
        Return Not Not True

    End Function
#End Region

#Region " Form specific code goes Here"

#Region " ClearScreen handles running thru all the controls and clearing the textboxes and setting the comboboxes to a blank item"

    ''' <summary>
    ''' Visits only direct children of the form. The seven deduction combos sit inside GroupBox1 and
    ''' keep their selections.
    ''' </summary>
    Private Sub ClearScreen()
        Try
            ' Now to the actual clearing. If I need to clear controls, then here is the place to do it.

            Dim thisControl As System.Windows.Forms.Control
            Dim ControlType As String

            ' Look at each control on the form
            For Each thisControl In Me.Controls
                ControlType = TypeName(thisControl)

                ' To determine which control we are looking at, I have to check the TypeName of the control against the 
                '  type of controls on the form.			
                ' And then reset them in whatever way is appropriate
                Select Case ControlType
                    Case "TELTANORTextBox"
                        If thisControl.Name = "txtFY" Then Continue For
                        thisControl.Text = ""

                    Case "TELTANORComboBox"
                        Dim c As TELTANORSystem.GUI.Controls.TELTANORComboBox = CType(thisControl, TELTANORSystem.GUI.Controls.TELTANORComboBox)
                        ' Tries "", then " ", then "0", moving on only while nothing is selected.
                        ' Errors from lists without that value are ignored.
                        Try
                            c.SelectedValue = ""
                        Catch ex As Exception

                        End Try
                        If c.SelectedValue Is Nothing Then
                            Try
                                c.SelectedValue = " "
                            Catch ex As Exception

                            End Try
                        End If

                        If c.SelectedValue Is Nothing Then
                            Try
                                c.SelectedValue = "0"
                            Catch ex As Exception

                            End Try
                        End If

                    Case "TELTANORCheckBox"
                        Dim c As TELTANORSystem.GUI.Controls.TELTANORCheckBox = CType(thisControl, TELTANORSystem.GUI.Controls.TELTANORCheckBox)
                        c.Checked = False
                End Select
            Next
        Catch
        End Try
    End Sub
#End Region

#Region " Adjust the visibility & enabledness of controls on Forms and their menus"

    ''' <summary>
    ''' ADD unlocks the key fields and turns navigation off. EDIT locks the key fields, since
    ''' changing them would address a different record, and enables navigation by grid position.
    ''' </summary>
    Private Sub EnableDisableFields()

        ' Only enable these menu and toolitems that apply. Everything else gets turned off.
        Try
            ' Set whether these fields are enabled based on the mode we are in.
            Dim currentFormMode As DATA_FORM_MODE = Mode
            Select Case currentFormMode
                Case DATA_FORM_MODE.FORMMODE_ADD
                    ' Don't want the toolstrip to be visible
                    tslAudit.Visible = False

                    ' Allow the delete only if this is an existing record, which it is not.
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False

                    ' dis-allow First, Previous, Next, Last movement, while adding.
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
                    qcmbRS.Enabled = True
                    txtAC.Enabled = True
                    txtPC.Enabled = True
                    txtCC.Enabled = True

                Case DATA_FORM_MODE.FORMMODE_EDIT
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

                    qcmbRS.Enabled = False
                    txtAC.Enabled = False
                    txtPC.Enabled = False
                    txtCC.Enabled = False


                Case DATA_FORM_MODE.FORMMODE_NORMAL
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
                    ' Because the form normally sets up all the form objects when the form is loaded, 
                    '     the enabled property is not good enough to turn off the controls on the screen. They
                    '		don't change state right away (Infact, they don't visibly change ever).
                    ' In this case, we are in Display (NORMAL) mode and we need to set all the controls on the form to be disabled and read-only.
                    '     this tells windows that the user should not be able to enable the controls we are about to disable less the presence of this act.
                    Dim c As System.Windows.Forms.Control
                    For Each c In Me.Controls
                        ' StatusStrip and MenuStrip both derive from ToolStrip, so all three
                        ' strips stay enabled and only the data controls are turned off.
                        If TypeOf c IsNot ToolStrip AndAlso TypeOf c IsNot MenuStrip Then
                            c.Enabled = False
                        End If
                    Next
                    qcmbRS.Enabled = False
                    txtAC.Enabled = False
                    txtPC.Enabled = False
                    txtCC.Enabled = False
                    ' Re-enabled after the loop so a read-only record can still be browsed through
                    ' the sibling list.
                    cboSiblings.Enabled = True
            End Select
        Catch ex As Exception
        End Try
    End Sub
    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        Try
            _SSManager.DataAccessModePanel.Text = modGlobal.ModeString(datamode)
        Catch ex As Exception
        End Try
        If datamode = DATA_FORM_MODE.FORMMODE_NORMAL Then
            Dirty = False
        End If
    End Sub

#End Region

#Region " This is when you set up a StatusStrip for this Form:"

    Private Sub SetUpStatusStrips()

        ' Setup the status strips
        _SSManager = New TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, TELTANORStatusStripMode.STATUS_STRIP, Me.Mode)

        ' Bring the status stip to the top of the tool strips
        Me.ssStatus.BringToFront()

        CoreRoutines.SetupFormCaption(Me, _MyTitle, TELTANORClass.UserDiNo & " - " & modGlobal.CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub
    Private Sub SetupIcons()

        Me.Icon = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")

        Me.mnuSave.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        Me.tsbSave.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        Me.tsbSave.ToolTipText = "Save - [F9]"

        Me.mnuExit.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        Me.tsbExit.ToolTipText = "Close/Cancel - [F12]"
        Me.tsbExit.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap

        Me.mnuClear.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        Me.tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        Me.tsbClear.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap

        Me.mnuDelete.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        Me.tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        Me.tsbDelete.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap

        Me.mnuFirst.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap
        Me.tsbFirst.ToolTipText = "First - [Shift + F5]"
        Me.tsbFirst.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap

        Me.mnuNext.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap
        Me.tsbNext.ToolTipText = "Next - [F6]"
        Me.tsbNext.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap

        Me.mnuPrevious.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        Me.tsbPrevious.ToolTipText = "Previous - [F5]"
        Me.tsbPrevious.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap

        Me.mnuLast.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap
        Me.tsbLast.ToolTipText = "Last - [Shift + F6]"
        Me.tsbLast.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap

        Me.mnuPrintScreen.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        Me.tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        Me.tsbPrintScreen.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap

    End Sub

#End Region

#Region " This is where the Info from the Audit file is sent to the ToolStrip"
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String
        Dim tString As String = ""
        Try
            ' strTime is left-padded to eight digits before formatting, so 93015 becomes
            ' "00093015". Any failure returns an empty string.
            tString = (strID.Trim & "-" & modGlobal.getMMDDYYYYDateFromDate(strDate) + "-" + modGlobal.GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c)))
        Catch ex As Exception
        End Try
        Return tString
    End Function

#End Region

#Region " Display a message to the statusbar"
    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            If Me.tslStatus Is Nothing Then
                Exit Sub
            End If

            Me.tslStatus.Text = pstrMessage

        Catch ex As Exception
        End Try
    End Sub
#End Region


    ''' <summary>
    ''' Fetches and shows the record for the grid's current row. A new RET_EDITS is created first,
    ''' so a failed fetch leaves no fields from the previous record.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Try
            Dim rCall As New GlobalServerCalls.RecordCall
            ' Initialize the edit record so there is no garbage data in it.
            _RetirementEdits = New TELTANORSystem.Databases.PERPAY.RET_EDITS

            With rCall
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                If Not IsNothing(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow)) Then
                    ' Column 0 of the current row is the key, with dashes removed. When that cell
                    ' is Nothing, the key is rebuilt from the controls in the same eight-character
                    ' form SaveData uses.
                    .MFKey = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Replace("-", "")
                Else
                    .MFKey = ""
                    .MFKey = qcmbRS.SelectedValue.ToString.PadRight(2) + _
                             txtAC.Text.PadRight(2) + txtPC.Text.PadRight(2) + txtCC.Text.PadRight(2)

                End If
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            Dim strResponse As String

            strResponse = GlobalServerCalls.CallForMasterfileRecord(rCall, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)
            ' This is the confirmation and the record of the data
            ' Anything other than a "03" in position 1-2 of the return value is an error of some kind:
            Select Case strResponse
                Case "03"
                    ' This is the good one.
                    Try
                        ' Parse failures are ignored, leaving the empty record created above.
                        _RetirementEdits = _RetirementEdits.FromString(GlobalServerCalls._LastMFRecord, EntryPoint._MySocketProxy.ServerDataType)
                    Catch ex As Exception

                    End Try

                Case "04"
                    DisplayMessage("Server did not respond")

                Case Else
                    DisplayMessage("Server did not respond")
            End Select

            ' I'm going to check for what ever the server may send back
            If Not IsNothing(_RetirementEdits.Cc) Then
                ' Controls are updated only when Cc is not Nothing; otherwise they keep what they
                ' showed before.
                Setdata(Nothing)
            End If
        Catch ex As Exception

        End Try
        ' Runs on every path so the navigation buttons follow the grid's new position.
        Me.EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Asks the server for the key and parses any reply as an M_DED_SCHEDULE; a set MdsDiNo means
    ''' the key exists. Any exception returns False, which lets the add go on to the server.
    ''' </summary>
    Public Function DoesRecordExist(ByVal key As String) As Boolean
        Try
            Dim rCall As New GlobalServerCalls.RecordCall
            Dim MDSRec As New TELTANORSystem.Databases.PERPAY.M_DED_SCHEDULE
            With rCall
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                .MFKey = key
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            Dim strResponse As String

            strResponse = GlobalServerCalls.CallForMasterfileRecord(rCall, GlobalServerCalls.MFOption.MF_OPTION_GET, True, 0, 0)

            If strResponse = "03" Then 'Success
                Try
                    MDSRec = Nothing
                    MDSRec = MDSRec.FromString(GlobalServerCalls._LastMFRecord.Substring(0, TELTANORSystem.Databases.PERPAY.M_DED_SCHEDULE.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                Catch
                End Try
            End If

            ' I'm going to check for what ever the server may send back
            If Not IsNothing(MDSRec.MdsDiNo) Then
                Return True
            Else
                Return False
            End If
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the sibling list. Each item's first 30 characters, right-trimmed, serve as both key
    ''' and text, and anything past 30 is dropped. _FormLoading keeps the rebinding from firing a
    ''' record fetch.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        ' Make it so the form does not fire multiple events to call for records when the form is actually loading and not the user changing data ---------
        Try
            _FormLoading = True
            _Siblings = New DataTable
            With _Siblings
                ' Allow code to always run w/o concern about an error, albeit should never happen.
                .Clear()

                ' Set up the definition of the table.
                .Columns.Add("Key", Type.GetType("System.String"))
                .Columns.Add("Description", Type.GetType("System.String"))

                ' Populate the table with the information given by the server.
                For Each Item As String In pstrSibs
                    Dim r As DataRow
                    r = .NewRow
                    r.Item("Key") = RTrim(Mid(Item, 1, 30))
                    r.Item("Description") = RTrim(Mid(Item, 1, 30))
                    .Rows.Add(r)
                Next
            End With

            With Me.cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                ' Make sure that the current code being processed is listed as the code that is current!
                Try
                    ' Selects the grid's column-0 key. If no sibling has it, the exception is
                    ' ignored and the selection stays where binding left it.
                    .SelectedValue = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim
                Catch ex As Exception

                End Try

            End With
        Catch
            ' dump the error
        Finally
            _FormLoading = False
        End Try
        ' --------------------------------- trap the problem of constantly firing events. ----------------
    End Sub

    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
        ' No Code
    End Sub

    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Try
            _FormLoading = True
            _DDLoading = True

            '*****************************************************************************************************************************
            ' This is the current standard way to set the data into the form's controls. If you are expecting a whollydifferent type of 
            '   data structure, then your going to want to change the following:
            ' Et Viola...here is the data, it is now a structure of fields instead of a string array.
            With _RetirementEdits
                tslAudit.Text = CreateAuditInfo(.AuditId, .AuditDate, .AuditTime)
                qcmbRS.SelectedValue = .Rs
                txtAC.Text = .Ac
                txtCC.Text = .Cc
                txtPC.Text = .Pc
                qcmbStatDed1.SelectedValue = Trim(.Sd(0))
                qcmbStatDed2.SelectedValue = Trim(.Sd(1))
                qcmbStatDed3.SelectedValue = Trim(.Sd(2))
                qcmbStatDed4.SelectedValue = Trim(.Sd(3))
                qcmbStatDed5.SelectedValue = Trim(.Sd(4))
                qcmbStatDed6.SelectedValue = Trim(.Sd(5))
                qcmbStatDed7.SelectedValue = Trim(.Sd(6))

            End With

            '**********************************************************************************************************************************
        Catch ex As Exception
        Finally
            ' Pushing values into the controls fires their change handlers, which set _Dirty.
            ' Clearing Dirty in Finally keeps a freshly loaded record from counting as edited,
            ' even if one assignment throws.
            Dirty = False
            _FormLoading = False
        End Try

    End Sub
#End Region

#Region "Element to Tell the Other Forms for Child Searches that this form has been killed will go here."

    ''' <summary>
    ''' Detaches itself, then releases the wait loop after a server timeout.
    ''' </summary>
    Friend Shared Sub HandleTimeout(ByVal sender As Object)
        Try
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch
        End Try
        _IsProcessing = False

    End Sub

#End Region


#Region " General Functions for this form go here"

    Private Function GetCurrentCode() As String
        ' Make the data request happen only if all is well.
        Dim CurrentCodeRequest As String = ""
        For intCounter As Integer = 1 To 5
            Dim ControlName As String = "txtCode" & intCounter.ToString
            If Me.Controls.ContainsKey(ControlName) Then
                With CType(Me.Controls(ControlName), TELTANORSystem.GUI.Controls.TELTANORTextBox)
                    CurrentCodeRequest &= .Text.PadRight(4)
                End With
            End If
        Next
        Return CurrentCodeRequest
    End Function

#End Region

#Region " Events go after this."
    Private Sub txtPC_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtPC.TextChanged, txtAC.TextChanged, txtCC.TextChanged
        ' None of the text boxes should really do anything.
        _Dirty = True
    End Sub
#End Region

    ''' <summary>
    ''' Loads the statutory deduction code list synchronously. The handler is attached before the
    ''' command is sent, so a fast reply is not missed. The loop pumps messages until
    ''' ProcessStatDedCodeRecord or HandleTimeout sets _IsProcessing to False; nothing else in this
    ''' class clears it. Because DoEvents runs queued messages, other handlers on the form can run
    ''' during the wait.
    ''' </summary>
    Private Function GetStatDedCodeRecords(ByRef SearchSocket As TELTANORSocketProxy) As String
        ' Setup to call the server for the information needed for this screen.
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        EntryPoint._SCB.SuppressStatus = True

        _StatDeds.Rows.Clear()

        Dim dr2 As DataRow
        dr2 = _StatDeds.NewRow
        ' The blank row lets any deduction slot be left empty.
        dr2("Value") = ""
        dr2("Description") = ""
        _StatDeds.Rows.Add(dr2)
        Dim Year As String = TELTANORClass.UserDiNo

        ' After EVERYTHING is setup, I'm going to add this pointer to a process a record thing.
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessStatDedCodeRecord

        ' When this variable is set to false, it delays all other processing while executing in a loop.
        _IsProcessing = True

        Dim ServerTask As New ServerTaskInfo("HRE", "HRMFMNT", "GENERAL")
        ' Command "12" option "02" must match the filter in ProcessStatDedCodeRecord. Otherwise
        ' the reply is never handled and the wait loop keeps going.
        Dim rParams As New ServerCommandInfo(ServerTask, "12", "02", "00", "N", Year)

        SearchSocket.SendCommand(ServerTask, rParams)

        ' this will act as a brake to slow down the process.
        Do While _IsProcessing = True
            Application.DoEvents()
        Loop

        Return ""

    End Function

    Private Sub ProcessStatDedCodeRecord(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        ' Every receive-complete notification reaches this handler, but only the "12"/"02" reply
        ' is processed. The handler removes itself on that reply, so later replies do not append
        ' duplicate rows.
        If MH.strCmd = "12" And MH.strOption = "02" Then

            ' Don't need to save more records after the initial return.
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessStatDedCodeRecord

            Dim mstrRecords() As String
            mstrRecords = EntryPoint._SCB.Records
            ' An empty cache ends the wait with only the blank row in _StatDeds, so every
            ' deduction slot can only be left empty.
            If mstrRecords(LBound(mstrRecords)) Is Nothing Then
                ' I think we have a strange issue here.
                ' apparently windows can fire off this dude very quietly. like without ever incrementing the counter.
                _IsProcessing = False
                Exit Sub
            End If

            ' NOTE: Sort the records and place them in the array
            Dim X() As String = modGlobal.SplitRecords(mstrRecords, CInt(MH.strRec_Size), False)
            Try
                Select Case MH.strStatus
                    Case "03" 'Success
                        Dim TotalSize As Integer = TELTANORSystem.Databases.PERPAY.M_BONUS_CODE.GetSize(EntryPoint._MySocketProxy.ServerDataType)

                        ReDim modGlobal._PayBonusCode(UBound(X))

                        For i As Integer = 0 To UBound(X)
                            Dim dr As DataRow
                            dr = _StatDeds.NewRow
                            ' The first four characters are the code and characters 5 to 20 the
                            ' description. Value is trimmed but the display prefix is not: the
                            ' record "AB  Sample" gives Value "AB" and Description "AB   -
                            ' Sample". Setdata trims the .Sd values so they match the trimmed
                            ' Value.
                            dr("Value") = Trim(Mid(X(i), 1, 4))
                            dr("Description") = Mid(X(i), 1, 4) & " - " & Trim(Mid(X(i), 5, 16))
                            _StatDeds.Rows.Add(dr)
                        Next

                    Case "04" 'No records match
                        ' bring up a blank record for entry. Save will happen as an "ADD"
                        ' When the Form is setup, so it knows that it should add the record, not update it.

                    Case "05" 'Record Locked.
                        ' Handled in QRW
                    Case Else
                        ' Maybe I should never reach this point in the logic.

                End Select
            Catch
            End Try
            ' Cleared for every status once the matching reply arrives, which releases the wait
            ' loop in GetStatDedCodeRecords.
            _IsProcessing = False
        End If

    End Sub

    Private Sub qcmbRS_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles qcmbRS.SelectedValueChanged, qcmbStatDed1.SelectedValueChanged, qcmbStatDed2.SelectedValueChanged, qcmbStatDed3.SelectedValueChanged, qcmbStatDed4.SelectedValueChanged, qcmbStatDed5.SelectedValueChanged, qcmbStatDed6.SelectedValueChanged, qcmbStatDed7.SelectedValueChanged
        ' Also fires while bindings and Setdata assign values; Setdata clears the flag afterwards.
        _Dirty = True
    End Sub
End Class
