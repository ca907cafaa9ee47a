' Edits one DISTRICT record of a master file: it reads the record for the main form's current grid
' row from the server, shows it in text boxes and combo boxes, and writes it back as an add,
' update or delete. Load fills the drop-down tables, then GetComplicatedMasterFileRecord fetches
' the record and Setdata copies it onto the controls. Save does the reverse, building _District
' from the controls and sending it through VelriLia.ComplexMasterFileData. Navigation buttons and
' the sibling combo move the main form's grid and reload. The _FormLoading flag silences the
' sibling combo's handler during programmatic changes, and the Dirty flag drives the
' unsaved-change prompts.
Option Explicit On

Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI.Controls
Imports VelriLia.modGlobal

Partial Public Class frmDPMF
    Implements _IComplicatedMasterFile
#Region "Members"

    ''' <summary>
    ''' Set by the parent form; its SecurityID is sent as the master file ID in both the read and
    ''' the save calls, so it must be assigned before Load runs.
    ''' </summary>
    Private _MasterFile As CMasterfile
    ''' <summary>
    ''' Created in SetUpStatusStrips during Load; until then Dirty and SetFormMode skip their status
    ''' strip updates.
    ''' </summary>
    Private _SSManager As TELTANORStatusStripManager
    Private _Mode As DATA_FORM_MODE
    ''' <summary>
    ''' Setting the master file also builds the title from its description and SecurityID, for
    ''' example "District File" and "AB12" give "District File (AB12)". The title is left unchanged
    ''' when SecurityID is Nothing.
    ''' </summary>
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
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
    ''' Changing the mode does not refresh the controls by itself; EnableDisableFields reads it on
    ''' Load and after every record fetch.
    ''' </summary>
    Friend Property Mode As DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(value As DATA_FORM_MODE)
            _Mode = value
        End Set
    End Property
    Private _Dirty As Boolean

    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSocketProxy

    ''' <summary>
    ''' True while code, not the user, changes the sibling combo or the controls;
    ''' cboSiblings_SelectedIndexChanged exits at once while it is set, so programmatic selections
    ''' do not trigger a second fetch.
    ''' </summary>
    Private _FormLoading As Boolean = False
    Private _MyTitle As String
    ''' <summary>
    ''' When True in add mode, Load neither relabels the sibling combo nor fetches a record, so the
    ''' form opens empty.
    ''' </summary>
    Private _ModeAddNoPreload As Boolean = False
    Private _InitialRow As Integer
    ''' <summary>
    ''' The record shown on the form; replaced by each fetch and overwritten from the controls by
    ''' each Save.
    ''' </summary>
    Private _District As DISTRICT = New DISTRICT
    Private msmfMasterFile As SimpleMasterFileData
    Private _LastVerifyError As String = ""
    ''' <summary>
    ''' Key and description of every code in the file, built by LoadSiblings; Save searches it in
    ''' add mode to reject a code that already exists, so LoadSiblings must run before an add is
    ''' saved.
    ''' </summary>
    Private _Siblings As DataTable
    Private _CurrentFormat As String = ""
    ''' <summary>
    ''' Raised only around the Save call in tsbDelete_Click; it makes Save skip Verify and send a
    ''' delete instead of an add or update.
    ''' </summary>
    Private _boofromDelete As Boolean = False

    ''' <summary>
    ''' Backing tables for the state and the two retirement-system combos; their columns are added
    ''' once in BuildDataTables and their rows are filled afterwards.
    ''' </summary>
    Private _State As New DataTable("_State")
    Private _RetSys1 As New DataTable("_RetSys1")
    Private _RetSys2 As New DataTable("_RetSys2")
#End Region

#Region "Properties"

    ''' <summary>
    ''' Dirty Property - if it is dirty then enable the save option otherwise disable it
    ''' </summary>
    ''' <value>Set if in update mode and the value is dirty then enable save flag</value>
    ''' <returns>TRUE if dirty</returns>
    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal value As Boolean)
            Try
                ' With no record loaded there is nothing to save, so any attempt to mark the form
                ' dirty is turned into False.
                If Mode = DATA_FORM_MODE.NO_DATA_MODE Then
                    value = False
                End If
                _Dirty = value

                ' The panel can only be updated after SetUpStatusStrips has created the manager
                ' and a "DirtyPanel" item; before that only the flag is stored.
                If _SSManager Is Nothing OrElse _SSManager.UpperStatusStrip.Items("DirtyPanel") Is Nothing Then
                    'Nada
                Else
                    If _Dirty Then
                        _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                    Else
                        _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                    End If
                End If
            Catch ex As Exception
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Title of the form from parent
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    Public Property Title As String
        Get
            ' Used as the caption of the abandon-changes message boxes and as the form caption
            ' base in SetUpStatusStrips.
            Return _MyTitle
        End Get
        Set(ByVal value As String)
            _MyTitle = value
        End Set
    End Property

    ''' <summary>
    ''' True - if mode ADD and requested not to preload form
    ''' </summary>
    ''' <value>Boolean</value>
    ''' <returns>Boolean</returns>
    Public Property ModeAddNoPreload As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return _ModeAddNoPreload
        End Get
        Set(ByVal value As Boolean)
            _ModeAddNoPreload = value
        End Set
    End Property

    ''' <summary>
    ''' Initial row from parent
    ''' </summary>
    ''' <value>Integer</value>
    ''' <returns>Integer</returns>
    Public Property InitialRow As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(ByVal value As Integer)
            _InitialRow = value
        End Set
    End Property

#End Region

#Region "Events"

    ''' <summary>
    ''' Form closing
    ''' </summary>
    Private Sub frmDPMF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt appears only for unsaved changes in add or edit mode; answering No cancels
        ' the close, and the settings below are saved whether or not the close goes ahead.
        If Me.Dirty Then
            If Me.Mode = DATA_FORM_MODE.ADD_MODE OrElse Me.Mode = DATA_FORM_MODE.EDIT_MODE Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        e.Cancel = True
                    End If
                End If
            End If
        End If

        SaveSettings()
    End Sub

    ''' <summary>
    ''' Form load
    ''' </summary>
    Private Sub frmDPMF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Order matters: the status strips must exist before Dirty can show its marker, and
        ' BuildDataTables must add the columns that LoadHardCodedDropDowns and GetStateLevels fill
        ' with rows.
        Me.LoadSettings()
        Me.SetUpStatusStrips()
        Me.SetupIcons()

        BuildDataTables()
        Me.LoadHardCodedDropDowns()
        Me.GetStateLevels()

        ' In add mode with preloading, the sibling combo labels the code whose record is loaded as
        ' the starting values for the new one.
        If Me.Mode = DATA_FORM_MODE.ADD_MODE Then
            If Not Me.ModeAddNoPreload Then
                lblSiblings.Text = "Using Code:"
            End If
        End If

        ' A record is fetched in every case except add mode without preloading;
        ' EnableDisableFields then applies the mode to the menus and fields.
        If Me.Mode <> DATA_FORM_MODE.ADD_MODE OrElse Not Me.ModeAddNoPreload Then
            Me.GetComplicatedMasterFileRecord()
        End If

        Me.EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Save button
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click, mnuSave.Click
        ' The wait cursor doubles as a busy flag, so a second click while a save is running is
        ' ignored; the Finally block always restores the normal cursor.
        If Me.Cursor = Cursors.WaitCursor Then Return

        Try
            Me.Cursor = Cursors.WaitCursor

            If Me.Mode <> DATA_FORM_MODE.NO_DATA_MODE Then
                ' Clears the previous status message so only the result of this save is shown.
                Me.DisplayMessage("")
                Me.Save()
            End If

        Catch ex As Exception
            'Do nothing

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Exit button
    ''' </summary>
    Private Sub tsbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExit.Click, mnuExit.Click
        If Me.Cursor = Cursors.WaitCursor Then Return

        Try
            Me.Cursor = Cursors.WaitCursor

            ' Closing raises FormClosing, which asks about unsaved changes and may cancel the
            ' close.
            Me.Close()

        Catch ex As Exception
            'Do nothing

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Clear button
    ''' </summary>
    Private Sub tsbClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClear.Click, mnuClear.Click
        If Me.Cursor = Cursors.WaitCursor Then Return

        Try
            Me.Cursor = Cursors.WaitCursor

            Me.ClearScreen()

        Catch ex As Exception
            'Do nothing

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Delete button
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuDelete.Click
        If Me.Cursor = Cursors.WaitCursor Then Return

        Try
            Me.Cursor = Cursors.WaitCursor

            ' Delete is carried out by Save with the delete flag raised, which skips input checks
            ' but still sends the code from txtCode; the flag is lowered again once Save returns.
            _boofromDelete = True
            Me.Save()
            _boofromDelete = False

        Catch ex As Exception
            'Do nothing

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' First row
    ''' </summary>
    Private Sub tsbFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFirst.Click, mnuFirst.Click
        If Me.Cursor = Cursors.WaitCursor Then Return

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim pstrCode As String

            ' Answering No to the prompt leaves through Exit Try, and the Finally block still
            ' restores the cursor and clears _FormLoading.
            If Me.Mode = DATA_FORM_MODE.EDIT_MODE OrElse Me.Mode = DATA_FORM_MODE.ADD_MODE Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Try
                End If
            End If

            ' Set the flag that we are processing first/last/next/previous buttons
            _FormLoading = True

            ' The main form moves its grid and returns the code of the new row; a blank code means
            ' no move took place, and the form keeps what it shows.
            pstrCode = _mainForm.GoToFirstRow(1)

            If pstrCode.Trim() <> "" Then
                cboSiblings.SelectedValue = pstrCode
                ' GetComplicatedMasterFileRecord reads the key from the main form's grid row, not
                ' from the combo, so the grid move above must come first.
                Me.GetComplicatedMasterFileRecord()
            End If

        Catch ex As Exception
            'Do nothing

        Finally
            Me.Cursor = Cursors.Default

            ' Set the flag that we are processing first/last/next/previous buttons
            _FormLoading = False

        End Try
    End Sub

    ''' <summary>
    ''' Previous row
    ''' </summary>
    Private Sub tsbPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrevious.Click, mnuPrevious.Click
        If Me.Cursor = Cursors.WaitCursor Then Return

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim pstrCode As String

            If Me.Mode = DATA_FORM_MODE.EDIT_MODE OrElse Me.Mode = DATA_FORM_MODE.ADD_MODE Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Try
                End If
            End If

            ' Set the flag that we are processing first/last/next/previous buttons
            _FormLoading = True

            ' Same flow as the First button, but the main form steps back one row.
            pstrCode = _mainForm.GoToPreviousRow(1)

            If pstrCode.Trim() <> "" Then
                cboSiblings.SelectedValue = pstrCode
                Me.GetComplicatedMasterFileRecord()
            End If

        Catch ex As Exception
            'Do nothing

        Finally
            Me.Cursor = Cursors.Default

            ' Set the flag that we are processing first/last/next/previous buttons
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Next row
    ''' </summary>
    Private Sub tsbNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNext.Click, mnuNext.Click
        If Me.Cursor = Cursors.WaitCursor Then Return

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim pstrCode As String

            If Me.Mode = DATA_FORM_MODE.EDIT_MODE OrElse Me.Mode = DATA_FORM_MODE.ADD_MODE Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Try
                End If
            End If

            ' Set the flag that we are processing first/last/next/previous buttons
            _FormLoading = True

            ' Same flow as the First button, but the main form steps forward one row.
            pstrCode = _mainForm.GoToNextRow(1)

            If pstrCode.Trim() <> "" Then
                cboSiblings.SelectedValue = pstrCode
                Me.GetComplicatedMasterFileRecord()
            End If

        Catch ex As Exception
            'Do nothing

        Finally
            Me.Cursor = Cursors.Default

            ' Set the flag that we are processing first/last/next/previous buttons
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Last row
    ''' </summary>
    Private Sub tsbLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLast.Click, mnuLast.Click
        If Me.Cursor = Cursors.WaitCursor Then Return

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim pstrCode As String

            If Me.Mode = DATA_FORM_MODE.EDIT_MODE OrElse Me.Mode = DATA_FORM_MODE.ADD_MODE Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Try
                End If
            End If

            ' Set the flag that we are processing first/last/next/previous buttons
            _FormLoading = True

            ' Same flow as the First button, but the main form moves to the final row.
            pstrCode = _mainForm.GoToLastRow(1)

            If pstrCode.Trim() <> "" Then
                cboSiblings.SelectedValue = pstrCode
                Me.GetComplicatedMasterFileRecord()
            End If

        Catch ex As Exception
            'Do nothing

        Finally
            Me.Cursor = Cursors.Default

            ' Set the flag that we are processing first/last/next/previous buttons
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Print screen
    ''' </summary>
    Private Sub tsbPrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrintScreen.Click, mnuPrintScreen.Click
        If Me.Cursor = Cursors.WaitCursor Then Return

        Try
            Me.Cursor = Cursors.WaitCursor

            ' Prints the form image through the shared printer helper; any failure is swallowed
            ' and only the cursor is restored.
            TELTANORFormPrinter.PrintForm(Me, True, True)

        Catch ex As Exception
            'Do nothing

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Switch to a different code
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSiblings.SelectedIndexChanged
        If Me.Cursor = Cursors.WaitCursor Then Return

        Try
            ' Programmatic selections from navigation, LoadSiblings or Setdata end here so they do
            ' not fetch the record a second time.
            If _FormLoading Then Exit Try
            Me.Cursor = Cursors.WaitCursor
            Dim intI As Integer = 0

            ' In add mode a new selection is ignored and no record is loaded, so whatever is typed
            ' stays on the form.
            If Me.Mode = DATA_FORM_MODE.ADD_MODE Then
                Exit Try
            ElseIf Me.Mode = DATA_FORM_MODE.EDIT_MODE OrElse Me.Mode = DATA_FORM_MODE.ADD_MODE Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Try
                End If
            End If

            ' Moves the main form's grid to the row holding the selected code, because the fetch
            ' below takes its key from that grid row.
            _mainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString, intI)

            Me.GetComplicatedMasterFileRecord()

        Catch ex As Exception
            'Do nothing

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Methods"

    Private Sub SaveSettings()
        Try
            ' Form size and position are stored under the form with an empty extra key; errors are
            ' ignored so closing is never blocked.
            SaveCustomSettings.SaveFormSettings(Me, "")
        Catch ex As Exception
            'Do nothing
        End Try
    End Sub

    Private Sub LoadSettings()
        Try
            ' Restores the saved form layout, with 890 by 700 passed as the default size when
            ' nothing is stored yet.
            SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")
        Catch ex As Exception
            'Do nothing
        End Try
    End Sub

    Private Function BuildDataTables() As String
        ' The blank first row gives the state combo an empty choice that SelectedValue = "" can
        ' select, and it sorts ahead of every state code.
        With _State
            .Clear()
            ' Columns are added here only once, on Load; the row-filling methods rely on "Value"
            ' and "Description" existing.
            .Columns.Add("Value", Type.GetType("System.String"))
            .Columns.Add("Description", Type.GetType("System.String"))

            Dim row As DataRow
            row = .NewRow
            row.Item("Value") = ""
            row.Item("Description") = ""
            .Rows.Add(row)
        End With

        With _RetSys1
            .Clear()
            .Columns.Add("Value", Type.GetType("System.String"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        Return ""

    End Function

    Private Function GetStateLevels() As String
        Dim item As M_COUNTRY_STATE
        Dim row As DataRow
        item = New M_COUNTRY_STATE
        ' Every entry whose kind is not "CO" is listed: "ST" passes, "CO" is skipped, and any
        ' other kind also passes through the second test.
        For Each item In _CountryStateDictionary.Values
            If Trim(item.Kind) = "ST" Or Trim(item.Kind) <> "CO" Then
                With _State
                    row = .NewRow
                    ' The code itself is used as both the stored value and the shown text.
                    row.Item("Value") = item.Code
                    row.Item("Description") = item.Code
                    .Rows.Add(row)
                End With
            End If
        Next
        ' The combo is bound to a sorted view, so the states appear alphabetically after the blank
        ' row while the table keeps its insertion order.
        Dim dv As DataView = New DataView(_State)
        dv.Sort = "Description asc"
        With cmbState
            .DataSource = dv
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .SelectedValue = ""
        End With

        Return ""

    End Function

    Private Function LoadHardCodedDropDowns() As String
        Dim row As DataRow
        ' The blank choice comes first so an empty retirement option can be shown and selected
        ' with SelectedValue = "".
        row = _RetSys1.NewRow
        row.Item("Value") = ""
        row.Item("Description") = "       "
        _RetSys1.Rows.Add(row)

        row = _RetSys1.NewRow
        row.Item("Value") = "P"
        row.Item("Description") = "Pickup"
        _RetSys1.Rows.Add(row)

        row = _RetSys1.NewRow
        row.Item("Value") = "B"
        row.Item("Description") = "Buyout"
        _RetSys1.Rows.Add(row)

        row = _RetSys1.NewRow
        row.Item("Value") = "X"
        row.Item("Description") = "Both"
        _RetSys1.Rows.Add(row)

        ' A separate copy is bound to the second combo because two combos bound to the same table
        ' share one position in WinForms and would always show the same choice.
        _RetSys2 = _RetSys1.Copy

        With cmbRetSystem1
            .DataSource = _RetSys1
            .ValueMember = "Value"
            .DisplayMember = "Description"
            .SelectedValue = "" 'Placed the initial load of blank value for %, Ret-system, FICA
        End With

        With cmbRetSystem2
            .DataSource = _RetSys2
            .ValueMember = "Value"
            .DisplayMember = "Description"
            .SelectedValue = "" 'Placed the initial load of blank value for %, Ret-system, FICA
        End With

        Return ""

    End Function

    Private Function Save() As Object Implements _IComplicatedMasterFile.Save
        Try
            ' With no record loaded nothing is sent and False is returned.
            If Me.Mode = DATA_FORM_MODE.NO_DATA_MODE Then
                Return False
            Else
                Dim Data As VelriLia.ComplexMasterFileData
                Dim strError As String
                ' A delete skips the input checks so an incomplete record can still be removed.
                If Not _boofromDelete Then
                    strError = ""
                    If Verify(strError) = False Then Return False
                End If

                Dim dr() As DataRow
                If Me.Mode = DATA_FORM_MODE.ADD_MODE Then
                    ' Single quotes are doubled so the code fits the filter syntax; O'NEIL becomes
                    ' 'O''NEIL'. A match means the code is already in the sibling list and the add
                    ' is refused.
                    dr = _Siblings.Select("Key = '" & Replace(Trim(txtCode.Text), "'", "''") & "'")
                    If Not dr Is Nothing AndAlso dr.Length > 0 Then
                        Me.DisplayMessage(txtCode.Text & " already exists")
                        txtCode.Focus()
                        Return False
                    End If
                End If
                With _District
                    .No = txtCode.Text
                    .Name = txtName.Text
                    .Addr1 = txtAddress1.Text
                    .Addr2 = txtAddress2.Text
                    .City = txtCity.Text
                    ' The combos always hold a value here because cmbState_SelectedValueChanged
                    ' turns a Nothing selection into the blank entry.
                    .State = cmbState.SelectedValue.ToString
                    .Zip = txtZIP.Text
                    .SuiId = txtSUIID.Text
                    .SitId = txtSITID.Text
                    .FicaId = txtFICAID.Text
                    ' A rate that is not numeric, including a blank box, is saved as 0; Verify has
                    ' already refused numeric rates above 9.9999.
                    If IsNumeric(txtWorkersCompRate.Text) Then
                        .WorkCompRate = txtWorkersCompRate.Text
                    Else
                        .WorkCompRate = 0
                    End If
                    .StrsOption = cmbRetSystem1.SelectedValue.ToString
                    .PersOption = cmbRetSystem2.SelectedValue.ToString

                    If IsNumeric(txtPercent1.Text) Then
                        ' The text is converted to a number for the test. Verify lets values up to
                        ' 9.9999 through, and anything above 9.9994 is stored as 9.999: 9.9996
                        ' gives 9.999, while 9.5 is kept as 9.5.
                        If txtPercent1.Text > 9.9994 Then
                            .StrsPercent = 9.999
                        Else
                            .StrsPercent = txtPercent1.Text
                        End If
                    Else
                        .StrsPercent = 0
                    End If

                    ' Same rule as the first percentage: non-numeric text gives 0 and values above
                    ' 9.9994 become 9.999.
                    If IsNumeric(txtPercent2.Text) Then
                        If txtPercent2.Text > 9.9994 Then
                            .PersPercent = 9.999
                        Else
                            .PersPercent = txtPercent2.Text
                        End If
                    Else
                        .PersPercent = 0
                    End If

                End With

                Dim lmfOption As GlobalServerCalls.MFOption
                ' The option starts as add or update from the mode and is then overridden to
                ' delete when the call came from the Delete button.
                If Me.Mode = DATA_FORM_MODE.ADD_MODE Then
                    lmfOption = GlobalServerCalls.MFOption.MF_OPTION_ADD
                Else
                    lmfOption = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
                End If
                If _boofromDelete Then
                    lmfOption = GlobalServerCalls.MFOption.MF_OPTION_DELETE
                End If
                Data = New VelriLia.ComplexMasterFileData
                ' Fixed widths are kept for the request: the master file ID is padded right to 4
                ' with spaces, and the district and year are padded left with zeros, so district
                ' "7" is sent as "07".
                Data.mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " "c)
                Data.mstrDistrict = TELTANORClass.UserDiNo.PadLeft(2, "0"c)
                Data.mstrFY = TELTANORClass.UserYear.PadLeft(2, "0"c)
                Data.code = txtCode.Text
                Data.MFKey = txtCode.Text
                ' The record is serialized in the layout the connected server expects, taken from
                ' the socket proxy's data type.
                Data.mstrRecordToSave = _District.AsString(_MySocketProxy.ServerDataType)
                'Save the data
                If Not Data.SaveRecord(lmfOption, MasterFile, Me) Then Return False
                If Me.Mode = DATA_FORM_MODE.ADD_MODE Then
                    Me.DisplayMessage("Add complete.")
                Else
                    If _boofromDelete Then
                        Me.DisplayMessage("Delete complete.")
                    Else
                        Me.DisplayMessage("Update complete.")
                    End If
                End If
                ' Only a successful save clears the dirty flag; every failure path returns False
                ' and keeps the user's edits marked as unsaved.
                Me.Dirty = False
                Return True
            End If
        Catch ex As Exception
            ' Any exception while building or sending the record, such as an unloaded sibling list
            ' in add mode, is shown in the status bar instead of being raised.
            Me.DisplayMessage("Save failed: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Verify user input
    ''' </summary>
    Private Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        ' Checks run in a fixed order and stop at the first failure, which is reported in the
        ' status bar and focused; the msg argument is not filled in.
        Try
            With txtCode
                If .Text.Length = 0 Then
                    Me.DisplayMessage("Code is required")
                    .Focus()
                    Return False
                End If
            End With

            With txtName
                If .Text.Length = 0 Then
                    Me.DisplayMessage("Name is required")
                    .Focus()
                    Return False
                End If
            End With

            With txtSUIID
                If .Text.Length = 0 Then
                    Me.DisplayMessage("SUI ID is required")
                    .Focus()
                    Return False
                End If
            End With

            With txtFICAID
                If .Text.Length = 0 Then
                    Me.DisplayMessage("FICA ID is required")
                    .Focus()
                    Return False
                End If
            End With

            With txtSITID
                If .Text.Length = 0 Then
                    Me.DisplayMessage("SIT ID is required")
                    .Focus()
                    Return False
                End If
            End With

            ' Only numeric text is range-checked, so a blank or non-numeric percentage passes here
            ' and Save stores it as 0.
            If IsNumeric(txtPercent1.Text) Then
                If txtPercent1.Text > 9.9999 Then
                    Me.DisplayMessage("Percent may not be higher than 9.9999")
                    txtPercent1.Focus()
                    Return False
                End If
            End If

            If IsNumeric(txtPercent2.Text) Then
                If txtPercent2.Text > 9.9999 Then
                    Me.DisplayMessage("Percent may not be higher than 9.9999")
                    txtPercent2.Focus()
                    Return False
                End If
            End If

            ' The workers comp rate has the same 9.9999 upper limit as the two percentages.
            If IsNumeric(txtWorkersCompRate.Text) Then
                If txtWorkersCompRate.Text > 9.9999 Then
                    Me.DisplayMessage("Workers Comp Rate may not be higher than 9.9999")
                    txtWorkersCompRate.Focus()
                    Return False
                End If
            End If

        Catch ex As Exception
            'Do nothing
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Clear screen of all data
    ''' </summary>
    Private Sub ClearScreen()
        Try
            Dim ctl As Control

            ' Only direct children of the form are visited, and the type name must match exactly,
            ' so controls inside containers or of other classes keep their values.
            For Each ctl In Me.Controls
                Select Case TypeName(ctl)
                    Case "TELTANORTextBox"
                        ' Clearing text fires the TextChanged handler, which marks the form dirty.
                        ctl.Text = ""

                    Case "TELTANORComboBox"
                        Dim cmb As TELTANORComboBox = CType(ctl, TELTANORComboBox)
                        Try
                            ' "" selects the blank row each combo table starts with; a combo
                            ' without such a value may throw, which is ignored so the loop
                            ' continues.
                            cmb.SelectedValue = ""
                        Catch ex As Exception
                        End Try

                    Case Else
                        'ignore it
                End Select
            Next
            ctl = Nothing

        Catch ex As Exception
            'Do Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Enable or disable fields based on mode
    ''' </summary>
    Private Sub EnableDisableFields()
        Dim ctl As Control
        Try
            Select Case Me.Mode
                Case DATA_FORM_MODE.ADD_MODE
                    ' A new record has no audit data and no stored row to delete or move from, so
                    ' the audit label, Delete and navigation are switched off and the code can be
                    ' typed.
                    tslAudit.Visible = False
                    'MenuStrip
                    mnuDelete.Enabled = False
                    mnuFirst.Enabled = False
                    mnuPrevious.Enabled = False
                    mnuNext.Enabled = False
                    mnuLast.Enabled = False
                    mnuClear.Enabled = True

                    'ToolStrip
                    tsbDelete.Enabled = False
                    tsbFirst.Enabled = False
                    tsbPrevious.Enabled = False
                    tsbNext.Enabled = False
                    tsbLast.Enabled = False
                    tsbClear.Enabled = True

                    txtCode.Enabled = True

                Case DATA_FORM_MODE.EDIT_MODE
                    'MenuStrip
                    mnuClear.Enabled = False
                    ' Navigation is enabled by the main form's grid position, so First and
                    ' Previous are off on the first row and Next and Last are off on the last.
                    mnuFirst.Enabled = Not _mainForm.OnFirstRow()
                    mnuPrevious.Enabled = Not _mainForm.OnFirstRow()
                    mnuNext.Enabled = Not _mainForm.OnLastRow()
                    mnuLast.Enabled = Not _mainForm.OnLastRow()

                    'ToolStrip
                    tsbClear.Enabled = False
                    tsbFirst.Enabled = Not _mainForm.OnFirstRow()
                    tsbPrevious.Enabled = Not _mainForm.OnFirstRow()
                    tsbNext.Enabled = Not _mainForm.OnLastRow()
                    tsbLast.Enabled = Not _mainForm.OnLastRow()

                    ' The code is the record key, so it is locked while editing an existing
                    ' record.
                    txtCode.Enabled = False

                Case DATA_FORM_MODE.NO_DATA_MODE
                    'MenuStrip
                    mnuSave.Enabled = False
                    mnuDelete.Enabled = False
                    mnuClear.Enabled = False

                    'ToolStrip
                    tsbSave.Enabled = False
                    tsbDelete.Enabled = False
                    tsbClear.Enabled = False

                    mnuFirst.Enabled = Not _mainForm.OnFirstRow()
                    mnuPrevious.Enabled = Not _mainForm.OnFirstRow()
                    mnuNext.Enabled = Not _mainForm.OnLastRow()
                    mnuLast.Enabled = Not _mainForm.OnLastRow()

                    'ToolStrip
                    tsbFirst.Enabled = Not _mainForm.OnFirstRow()
                    tsbPrevious.Enabled = Not _mainForm.OnFirstRow()
                    tsbNext.Enabled = Not _mainForm.OnLastRow()
                    tsbLast.Enabled = Not _mainForm.OnLastRow()

                    ' With no record, every top-level control except the tool strip and menu strip
                    ' is disabled, leaving only navigation, print and exit usable.
                    For Each ctl In Me.Controls
                        'Don't disable toolstrips or menustrips
                        If TypeOf ctl Is ToolStrip Then
                            'Don't mess
                        ElseIf TypeOf ctl Is MenuStrip Then
                            'Don't mess
                        Else
                            ctl.Enabled = False
                        End If
                    Next
            End Select

        Catch ex As Exception
            'Do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Set form mode and indicate when it switches to No Data Mode
    ''' </summary>
    ''' <param name="datamode">Form mode</param>
    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        Try
            ' Shows the mode text in the status strip; a missing manager is ignored. Switching to
            ' no-data mode also clears the dirty flag.
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception
        End Try

        If datamode = DATA_FORM_MODE.NO_DATA_MODE Then Me.Dirty = False
    End Sub

    ''' <summary>
    ''' Set up the status strips
    ''' </summary>
    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me)

        ' The mode passed here is read when the strips are built, so Mode must be set before Load.
        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, TELTANORStatusStripMode.ACCESSMODE, Me.Mode)
        ssStatus.BringToFront()

        ' The caption joins the form title with the user's district number and the current
        ' district's name.
        CoreRoutines.SetupFormCaption(Me, _MyTitle, TELTANORClass.UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub

    ''' <summary>
    ''' Setup IconList
    ''' </summary>
    Private Sub SetupIcons()
        'Form icon
        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")

        'Master files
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
    ''' Return value from AUDIT-INFO
    ''' </summary>
    ''' <param name="strID">Audit user ID</param>
    ''' <param name="strDate">Audit date</param>
    ''' <param name="strTime">Audit time</param>
    Friend Function CreateAuditInfo(ByVal strID As String, _
            ByVal strDate As Date, _
            ByVal strTime As Integer) As String

        Dim strFmt As String = ""

        Try
            ' Builds the audit text as the trimmed ID, the formatted date and the formatted time
            ' joined by hyphens. The time is padded with zeros to eight digits first, so 93015
            ' becomes "00093015". Any failure returns an empty string.
            strFmt = strID.Trim() & "-" & getMMDDYYYYDateFromDate(strDate) _
                            & "-" & modGlobal.GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))
        Catch ex As Exception
            'Do nothing
        End Try

        Return strFmt
    End Function

    ''' <summary>
    ''' Display a message
    ''' </summary>
    ''' <param name="pstrMessage">Message to show</param>
    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            ' Messages are dropped silently when the status label is missing, so callers never
            ' have to check for it.
            If tslStatus Is Nothing Then
                'nada
            Else
                tslStatus.Text = pstrMessage
            End If
        Catch ex As Exception
            'Do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Get the record from the server
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Try
            Dim rcRecordCall As New GlobalServerCalls.RecordCall
            Dim strRecordIn As String
            ' A fresh empty record is set up first, so the Setdata test below fails whenever the
            ' read does not succeed.
            _District = New DISTRICT()

            With rcRecordCall
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                ' The record key is taken from the last column of the main form's current grid
                ' row; an empty cell gives an empty key.
                If IsNothing(_mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns - 1, _mainForm.qgrdMasterFileData.GetCurrentRow)) = False Then
                    .MFKey = _mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns - 1, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString()
                Else
                    .MFKey = ""
                End If
                .MFID = Me._MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            ' now, issue the call
            strRecordIn = GlobalServerCalls.CallForMasterfileRecord(rcRecordCall, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)

            ' "03" is the only reply treated as success. The record is cut from the first
            ' DISTRICT.GetSize characters of the last reply. If parsing fails, or on any other
            ' reply code, _District stays a new empty DISTRICT whose No is Nothing, and Setdata
            ' is skipped so the form keeps what it showed.
            Select Case strRecordIn
                Case "03"
                    Try
                        _District = New DISTRICT
                        _District = _District.FromString(GlobalServerCalls._LastMFRecord.Substring(0, DISTRICT.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)
                    Catch ex As Exception
                        Me.DisplayMessage("Unable to read the district: " & ex.Message)
                    End Try

                Case "04"
                    Me.DisplayMessage("Server did not respond")

                Case Else
                    Me.DisplayMessage("Server did not respond")
            End Select

            'Display the record
            If Not IsNothing(_District.No) Then Me.Setdata(Nothing)

        Catch ex As Exception
            'Do nothing
        End Try

        ' Runs after every fetch, including failed ones, so the buttons follow the mode and the
        ' grid's new position.
        Me.EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Load sibling codes
    ''' </summary>
    ''' <param name="pstrSibs">Sibling records</param>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Try
            _FormLoading = True
            ' A new table is built on every call, so codes from an earlier load do not carry over.
            _Siblings = New DataTable()
            With _Siblings
                .Clear()
                .Columns.Add("Key", Type.GetType("System.String"))
                .Columns.Add("Description", Type.GetType("System.String"))

                Dim dr As DataRow
                Dim i As Integer
                ' Each entry is fixed-width: characters 1 to 30 are the key and 31 to 60 the name,
                ' trimmed on the right, so "01" padded to 30 followed by "Central" gives key "01"
                ' and text "01 - Central". An empty array adds no rows.
                For i = 0 To UBound(pstrSibs)
                    Dim str As String = pstrSibs(i)
                    dr = .NewRow
                    dr.Item("Key") = RTrim(Mid(str, 1, 30))
                    dr.Item("Description") = RTrim(Mid(str, 1, 30)) & " - " & RTrim(Mid(str, 31, 30))
                    .Rows.Add(dr)
                Next i
            End With

            With cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"

                Try
                    ' Selects the code in the first column of the main form's current grid row;
                    ' with _FormLoading set this does not trigger a fetch.
                    .SelectedValue = _mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim
                Catch ex As Exception
                    'Do nothing
                End Try
            End With

        Catch ex As Exception
            'Do nothing

        Finally
            ' Always cleared, even when the array is Nothing or the binding fails, so the sibling
            ' combo keeps responding to the user.
            _FormLoading = False
        End Try
    End Sub

    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
        'Do nothing
    End Sub

    ''' <summary>
    ''' Set data on form
    ''' </summary>
    ''' <param name="pvarData">Not used</param>
    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Try
            ' The flag keeps the sibling combo quiet while the values are assigned.
            _FormLoading = True

            With _District
                txtCode.Text = .No
                txtName.Text = .Name
                txtAddress1.Text = .Addr1
                txtAddress2.Text = .Addr2
                txtCity.Text = .City
                cmbState.SelectedValue = .State
                txtZIP.Text = .Zip
                txtSUIID.Text = .SuiId
                txtSITID.Text = .SitId
                txtFICAID.Text = .FicaId
                ' Numbers are shown with four decimals, so a rate of 0.5 appears as "0.5000".
                txtWorkersCompRate.Text = Format(.WorkCompRate, "0.0000")
                cmbRetSystem1.SelectedValue = .StrsOption
                cmbRetSystem2.SelectedValue = .PersOption
                txtPercent1.Text = Format(.StrsPercent, "0.0000")
                txtPercent2.Text = Format(.PersPercent, "0.0000")
                tslAudit.Text = CreateAuditInfo(.AuditId, .AuditDate, .AuditTime)
            End With

        Catch ex As Exception
            'Do nothing

        Finally
            ' Filling the boxes fires the TextChanged and SelectedValueChanged handlers, which
            ' mark the form dirty; resetting here makes a freshly loaded record count as
            ' unchanged.
            Me.Dirty = False
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Combo box value change sub
    ''' </summary>
    Private Sub cmbState_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbState.SelectedValueChanged, cmbRetSystem1.SelectedValueChanged, cmbRetSystem2.SelectedValueChanged
        Dim pcbxCombo As TELTANORComboBox = CType(sender, TELTANORComboBox)
        ' A value missing from the list leaves SelectedValue as Nothing; it is replaced by the
        ' blank entry so Save can always call ToString on it. This assignment fires the handler
        ' once more with a non-Nothing value.
        If pcbxCombo.SelectedValue Is Nothing Then pcbxCombo.SelectedValue = ""
        ' Any selection change marks the form dirty; the Dirty setter ignores this in no-data
        ' mode.
        Me.Dirty = True
    End Sub

    ''' <summary>
    ''' Text box data changed - set Dirty flag to true
    ''' </summary>
    Private Sub txtCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.TextChanged, txtName.TextChanged, txtAddress1.TextChanged, txtAddress2.TextChanged, txtZIP.TextChanged, txtCity.TextChanged, txtSUIID.TextChanged, txtFICAID.TextChanged, txtWorkersCompRate.TextChanged, txtSITID.TextChanged, txtPercent1.TextChanged, txtPercent2.TextChanged
        Me.Dirty = True
    End Sub

    ''' <summary>
    ''' Auto transform to upper case - on validate
    ''' </summary>
    Private Sub txtCode_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.Validated
        ' Runs when the code box loses focus, so the code is in upper case before Save checks it
        ' against the sibling list and sends it.
        txtCode.Text = txtCode.Text.ToUpper()
    End Sub

#End Region

End Class
